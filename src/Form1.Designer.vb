Partial Public Class Form1

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents PicSX As System.Windows.Forms.PictureBox
    Friend WithEvents PicDX As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Bmg As System.Windows.Forms.Button
    Friend WithEvents Bug As System.Windows.Forms.Button
    Friend WithEvents Bmn As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Pic As System.Windows.Forms.PictureBox
    Friend WithEvents PictSX As System.Windows.Forms.PictureBox
    Friend WithEvents PicCenter As System.Windows.Forms.PictureBox
    Friend WithEvents PictDX As System.Windows.Forms.PictureBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Amp0 As System.Windows.Forms.PictureBox
    Friend WithEvents Amp1 As System.Windows.Forms.PictureBox
    Friend WithEvents Amp2 As System.Windows.Forms.PictureBox
    Friend WithEvents Amp3 As System.Windows.Forms.PictureBox
    Friend WithEvents TextCognome As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.PicReg = New System.Windows.Forms.PictureBox
        Me.S2 = New System.Windows.Forms.Button
        Me.S3 = New System.Windows.Forms.Button
        Me.S4 = New System.Windows.Forms.Button
        Me.S5 = New System.Windows.Forms.Button
        Me.S6 = New System.Windows.Forms.Button
        Me.S7 = New System.Windows.Forms.Button
        Me.S8 = New System.Windows.Forms.Button
        Me.S9 = New System.Windows.Forms.Button
        Me.S10 = New System.Windows.Forms.Button
        Me.PicSX = New System.Windows.Forms.PictureBox
        Me.PicDX = New System.Windows.Forms.PictureBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Bmg = New System.Windows.Forms.Button
        Me.Bug = New System.Windows.Forms.Button
        Me.Bmn = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Pic = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.B1 = New System.Windows.Forms.Button
        Me.B2 = New System.Windows.Forms.Button
        Me.B3 = New System.Windows.Forms.Button
        Me.B4 = New System.Windows.Forms.Button
        Me.B5 = New System.Windows.Forms.Button
        Me.B6 = New System.Windows.Forms.Button
        Me.B7 = New System.Windows.Forms.Button
        Me.B8 = New System.Windows.Forms.Button
        Me.B9 = New System.Windows.Forms.Button
        Me.B10 = New System.Windows.Forms.Button
        Me.PictSX = New System.Windows.Forms.PictureBox
        Me.PicCenter = New System.Windows.Forms.PictureBox
        Me.PictDX = New System.Windows.Forms.PictureBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Spelonca = New System.Windows.Forms.PictureBox
        Me.PicOro = New System.Windows.Forms.PictureBox
        Me.Amp0 = New System.Windows.Forms.PictureBox
        Me.Amp1 = New System.Windows.Forms.PictureBox
        Me.Amp2 = New System.Windows.Forms.PictureBox
        Me.Amp3 = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.TextNome = New System.Windows.Forms.TextBox
        Me.TextCognome = New System.Windows.Forms.TextBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem6, Me.MenuItem7})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem5, Me.MenuItem3})
        Me.MenuItem1.Text = "&Gioco"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "&Nuova partita"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.Text = "&Diploma"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "&Esci"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        Me.MenuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem8})
        Me.MenuItem6.Text = "&Albo"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "&Mostra"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 1
        Me.MenuItem8.Text = "Mostra in &finestra"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 2
        Me.MenuItem7.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem10})
        Me.MenuItem7.Text = "&?"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 0
        Me.MenuItem10.Text = "&Leggimi"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.AddRange(New System.Windows.Forms.Control() {Me.TabPage1, Me.TabPage2, Me.TabPage3, Me.TabPage4})
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Size = New System.Drawing.Size(830, 700)
        Me.TabControl1.Name = "TabControl1"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.AddRange(New System.Windows.Forms.Control() {Me.PicReg, Me.S2, Me.S3, Me.S4, Me.S5, Me.S6, Me.S7, Me.S8, Me.S9, Me.S10})
        Me.TabPage1.Text = "Ordina"
        Me.TabPage1.Name = "TabPage1"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.AddRange(New System.Windows.Forms.Control() {Me.PicSX, Me.Label7, Me.PicDX, Me.Bmg, Me.Bug, Me.Bmn, Me.CheckBox1, Me.CheckBox2, Me.CheckBox3, Me.CheckBox4, Me.Button3})
        Me.TabPage2.Text = "Confronta"
        Me.TabPage2.Name = "TabPage2"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.AddRange(New System.Windows.Forms.Control() {Me.Pic, Me.Panel1})
        Me.TabPage3.Text = "Palloncini"
        Me.TabPage3.Name = "TabPage3"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.AddRange(New System.Windows.Forms.Control() {Me.PictSX, Me.PicCenter, Me.PictDX, Me.Button4, Me.Button5, Me.Button6, Me.Button7, Me.Button8, Me.Button9, Me.Button10, Me.Button11, Me.Button12, Me.Button13})
        Me.TabPage4.Text = "In mezzo"
        Me.TabPage4.Name = "TabPage4"
        '
        'PicReg
        '
        Me.PicReg.BackColor = System.Drawing.Color.Silver
        Me.PicReg.Location = New System.Drawing.Point(10, 40)
        Me.PicReg.Size = New System.Drawing.Size(500, 600)
        Me.PicReg.Name = "PicReg"
        '
        'S2
        '
        Me.S2.Location = New System.Drawing.Point(0, 8)
        Me.S2.Size = New System.Drawing.Size(30, 24)
        Me.S2.Text = "<>"
        Me.S2.Name = "S2"
        '
        'S3
        '
        Me.S3.Location = New System.Drawing.Point(0, 8)
        Me.S3.Size = New System.Drawing.Size(30, 24)
        Me.S3.Text = "<>"
        Me.S3.Name = "S3"
        '
        'S4
        '
        Me.S4.Location = New System.Drawing.Point(0, 8)
        Me.S4.Size = New System.Drawing.Size(30, 24)
        Me.S4.Text = "<>"
        Me.S4.Name = "S4"
        '
        'S5
        '
        Me.S5.Location = New System.Drawing.Point(0, 8)
        Me.S5.Size = New System.Drawing.Size(30, 24)
        Me.S5.Text = "<>"
        Me.S5.Name = "S5"
        '
        'S6
        '
        Me.S6.Location = New System.Drawing.Point(0, 8)
        Me.S6.Size = New System.Drawing.Size(30, 24)
        Me.S6.Text = "<>"
        Me.S6.Name = "S6"
        '
        'S7
        '
        Me.S7.Location = New System.Drawing.Point(0, 8)
        Me.S7.Size = New System.Drawing.Size(30, 24)
        Me.S7.Text = "<>"
        Me.S7.Name = "S7"
        '
        'S8
        '
        Me.S8.Location = New System.Drawing.Point(0, 8)
        Me.S8.Size = New System.Drawing.Size(30, 24)
        Me.S8.Text = "<>"
        Me.S8.Name = "S8"
        '
        'S9
        '
        Me.S9.Location = New System.Drawing.Point(0, 8)
        Me.S9.Size = New System.Drawing.Size(30, 24)
        Me.S9.Text = "<>"
        Me.S9.Name = "S9"
        '
        'S10
        '
        Me.S10.Location = New System.Drawing.Point(0, 8)
        Me.S10.Size = New System.Drawing.Size(30, 24)
        Me.S10.Text = "<>"
        Me.S10.Name = "S10"
        '
        'PicSX
        '
        Me.PicSX.BackColor = System.Drawing.Color.Silver
        Me.PicSX.Location = New System.Drawing.Point(40, 20)
        Me.PicSX.Size = New System.Drawing.Size(30, 400)
        Me.PicSX.Name = "PicSX"
        '
        'PicDX
        '
        Me.PicDX.BackColor = System.Drawing.Color.Silver
        Me.PicDX.Location = New System.Drawing.Point(160, 20)
        Me.PicDX.Size = New System.Drawing.Size(30, 400)
        Me.PicDX.Name = "PicDX"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 24.0!)
        Me.Label7.Location = New System.Drawing.Point(80, 150)
        Me.Label7.Size = New System.Drawing.Size(60, 40)
        Me.Label7.Text = "?"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label7.Name = "Label7"
        '
        'Bmg
        '
        Me.Bmg.Location = New System.Drawing.Point(230, 40)
        Me.Bmg.Size = New System.Drawing.Size(50, 40)
        Me.Bmg.Text = ">"
        Me.Bmg.Name = "Bmg"
        '
        'Bug
        '
        Me.Bug.Location = New System.Drawing.Point(230, 90)
        Me.Bug.Size = New System.Drawing.Size(50, 40)
        Me.Bug.Text = "="
        Me.Bug.Name = "Bug"
        '
        'Bmn
        '
        Me.Bmn.Location = New System.Drawing.Point(230, 140)
        Me.Bmn.Size = New System.Drawing.Size(50, 40)
        Me.Bmn.Text = "<"
        Me.Bmn.Name = "Bmn"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(310, 40)
        Me.CheckBox1.Size = New System.Drawing.Size(540, 40)
        Me.CheckBox1.Name = "CheckBox1"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(310, 90)
        Me.CheckBox2.Size = New System.Drawing.Size(540, 40)
        Me.CheckBox2.Name = "CheckBox2"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(310, 140)
        Me.CheckBox3.Size = New System.Drawing.Size(540, 40)
        Me.CheckBox3.Name = "CheckBox3"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(310, 190)
        Me.CheckBox4.Size = New System.Drawing.Size(540, 40)
        Me.CheckBox4.Name = "CheckBox4"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(310, 250)
        Me.Button3.Size = New System.Drawing.Size(100, 40)
        Me.Button3.Text = "Verifica"
        Me.Button3.Name = "Button3"
        '
        'Pic
        '
        Me.Pic.BackColor = System.Drawing.Color.Silver
        Me.Pic.Location = New System.Drawing.Point(40, 20)
        Me.Pic.Size = New System.Drawing.Size(30, 400)
        Me.Pic.Name = "Pic"
        '
        'Panel1
        '
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.B1, Me.B2, Me.B3, Me.B4, Me.B5, Me.B6, Me.B7, Me.B8, Me.B9, Me.B10})
        Me.Panel1.Location = New System.Drawing.Point(150, 20)
        Me.Panel1.Size = New System.Drawing.Size(320, 100)
        Me.Panel1.Name = "Panel1"
        '
        'B1
        '
        Me.B1.Location = New System.Drawing.Point(10, 5)
        Me.B1.Size = New System.Drawing.Size(50, 40)
        Me.B1.Text = "1"
        Me.B1.Name = "B1"
        '
        'B2
        '
        Me.B2.Location = New System.Drawing.Point(70, 5)
        Me.B2.Size = New System.Drawing.Size(50, 40)
        Me.B2.Text = "2"
        Me.B2.Name = "B2"
        '
        'B3
        '
        Me.B3.Location = New System.Drawing.Point(130, 5)
        Me.B3.Size = New System.Drawing.Size(50, 40)
        Me.B3.Text = "3"
        Me.B3.Name = "B3"
        '
        'B4
        '
        Me.B4.Location = New System.Drawing.Point(190, 5)
        Me.B4.Size = New System.Drawing.Size(50, 40)
        Me.B4.Text = "4"
        Me.B4.Name = "B4"
        '
        'B5
        '
        Me.B5.Location = New System.Drawing.Point(250, 5)
        Me.B5.Size = New System.Drawing.Size(50, 40)
        Me.B5.Text = "5"
        Me.B5.Name = "B5"
        '
        'B6
        '
        Me.B6.Location = New System.Drawing.Point(10, 55)
        Me.B6.Size = New System.Drawing.Size(50, 40)
        Me.B6.Text = "6"
        Me.B6.Name = "B6"
        '
        'B7
        '
        Me.B7.Location = New System.Drawing.Point(70, 55)
        Me.B7.Size = New System.Drawing.Size(50, 40)
        Me.B7.Text = "7"
        Me.B7.Name = "B7"
        '
        'B8
        '
        Me.B8.Location = New System.Drawing.Point(130, 55)
        Me.B8.Size = New System.Drawing.Size(50, 40)
        Me.B8.Text = "8"
        Me.B8.Name = "B8"
        '
        'B9
        '
        Me.B9.Location = New System.Drawing.Point(190, 55)
        Me.B9.Size = New System.Drawing.Size(50, 40)
        Me.B9.Text = "9"
        Me.B9.Name = "B9"
        '
        'B10
        '
        Me.B10.Location = New System.Drawing.Point(250, 55)
        Me.B10.Size = New System.Drawing.Size(50, 40)
        Me.B10.Text = "10"
        Me.B10.Name = "B10"
        '
        'PictSX
        '
        Me.PictSX.BackColor = System.Drawing.Color.Silver
        Me.PictSX.Location = New System.Drawing.Point(40, 20)
        Me.PictSX.Size = New System.Drawing.Size(30, 400)
        Me.PictSX.Name = "PictSX"
        '
        'PicCenter
        '
        Me.PicCenter.BackColor = System.Drawing.Color.Silver
        Me.PicCenter.Location = New System.Drawing.Point(110, 20)
        Me.PicCenter.Size = New System.Drawing.Size(30, 400)
        Me.PicCenter.Name = "PicCenter"
        '
        'PictDX
        '
        Me.PictDX.BackColor = System.Drawing.Color.Silver
        Me.PictDX.Location = New System.Drawing.Point(180, 20)
        Me.PictDX.Size = New System.Drawing.Size(30, 400)
        Me.PictDX.Name = "PictDX"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(260, 20)
        Me.Button4.Size = New System.Drawing.Size(50, 40)
        Me.Button4.Name = "Button4"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Red
        Me.Button5.Location = New System.Drawing.Point(320, 20)
        Me.Button5.Size = New System.Drawing.Size(50, 40)
        Me.Button5.Name = "Button5"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.LightGreen
        Me.Button6.Location = New System.Drawing.Point(260, 70)
        Me.Button6.Size = New System.Drawing.Size(50, 40)
        Me.Button6.Name = "Button6"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Magenta
        Me.Button7.Location = New System.Drawing.Point(320, 70)
        Me.Button7.Size = New System.Drawing.Size(50, 40)
        Me.Button7.Name = "Button7"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Yellow
        Me.Button8.Location = New System.Drawing.Point(260, 120)
        Me.Button8.Size = New System.Drawing.Size(50, 40)
        Me.Button8.Name = "Button8"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.DarkGreen
        Me.Button9.Location = New System.Drawing.Point(320, 120)
        Me.Button9.Size = New System.Drawing.Size(50, 40)
        Me.Button9.Name = "Button9"
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Black
        Me.Button10.Location = New System.Drawing.Point(260, 170)
        Me.Button10.Size = New System.Drawing.Size(50, 40)
        Me.Button10.Name = "Button10"
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Maroon
        Me.Button11.Location = New System.Drawing.Point(320, 170)
        Me.Button11.Size = New System.Drawing.Size(50, 40)
        Me.Button11.Name = "Button11"
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Blue
        Me.Button12.Location = New System.Drawing.Point(260, 220)
        Me.Button12.Size = New System.Drawing.Size(50, 40)
        Me.Button12.Name = "Button12"
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.Orange
        Me.Button13.Location = New System.Drawing.Point(320, 220)
        Me.Button13.Size = New System.Drawing.Size(50, 40)
        Me.Button13.Name = "Button13"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(850, 530)
        Me.Button2.Size = New System.Drawing.Size(100, 40)
        Me.Button2.Text = "Avanti"
        Me.Button2.Name = "Button2"
        '
        'Spelonca
        '
        Me.Spelonca.BackColor = System.Drawing.Color.DimGray
        Me.Spelonca.Location = New System.Drawing.Point(850, 8)
        Me.Spelonca.Size = New System.Drawing.Size(100, 150)
        Me.Spelonca.Name = "Spelonca"
        '
        'PicOro
        '
        Me.PicOro.BackColor = System.Drawing.Color.Chocolate
        Me.PicOro.Location = New System.Drawing.Point(850, 170)
        Me.PicOro.Size = New System.Drawing.Size(100, 200)
        Me.PicOro.Name = "PicOro"
        '
        'Amp0
        '
        Me.Amp0.BackColor = System.Drawing.Color.Gold
        Me.Amp0.Location = New System.Drawing.Point(850, 390)
        Me.Amp0.Size = New System.Drawing.Size(45, 45)
        Me.Amp0.Visible = False
        Me.Amp0.Name = "Amp0"
        '
        'Amp1
        '
        Me.Amp1.BackColor = System.Drawing.Color.Gold
        Me.Amp1.Location = New System.Drawing.Point(905, 390)
        Me.Amp1.Size = New System.Drawing.Size(45, 45)
        Me.Amp1.Visible = False
        Me.Amp1.Name = "Amp1"
        '
        'Amp2
        '
        Me.Amp2.BackColor = System.Drawing.Color.Gold
        Me.Amp2.Location = New System.Drawing.Point(850, 445)
        Me.Amp2.Size = New System.Drawing.Size(45, 45)
        Me.Amp2.Visible = False
        Me.Amp2.Name = "Amp2"
        '
        'Amp3
        '
        Me.Amp3.BackColor = System.Drawing.Color.Gold
        Me.Amp3.Location = New System.Drawing.Point(905, 445)
        Me.Amp3.Size = New System.Drawing.Size(45, 45)
        Me.Amp3.Visible = False
        Me.Amp3.Name = "Amp3"
        '
        'Panel3
        '
        Me.Panel3.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextNome, Me.TextCognome, Me.RadioButton1, Me.RadioButton2, Me.ComboBox1, Me.Button1})
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(250, 200)
        Me.Panel3.Size = New System.Drawing.Size(400, 200)
        Me.Panel3.Name = "Panel3"
        '
        'TextNome
        '
        Me.TextNome.Location = New System.Drawing.Point(20, 20)
        Me.TextNome.Size = New System.Drawing.Size(170, 20)
        Me.TextNome.Name = "TextNome"
        '
        'TextCognome
        '
        Me.TextCognome.Location = New System.Drawing.Point(210, 20)
        Me.TextCognome.Size = New System.Drawing.Size(170, 20)
        Me.TextCognome.Name = "TextCognome"
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(20, 60)
        Me.RadioButton1.Size = New System.Drawing.Size(100, 24)
        Me.RadioButton1.Text = "Maschio"
        Me.RadioButton1.Name = "RadioButton1"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(130, 60)
        Me.RadioButton2.Size = New System.Drawing.Size(100, 24)
        Me.RadioButton2.Text = "Femmina"
        Me.RadioButton2.Name = "RadioButton2"
        '
        'ComboBox1
        '
        Me.ComboBox1.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBox1.Location = New System.Drawing.Point(260, 60)
        Me.ComboBox1.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox1.Name = "ComboBox1"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(150, 130)
        Me.Button1.Size = New System.Drawing.Size(100, 40)
        Me.Button1.Text = "OK"
        Me.Button1.Name = "Button1"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 500
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(960, 720)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Panel3, Me.TabControl1, Me.Button2, Me.Spelonca, Me.PicOro, Me.Amp0, Me.Amp1, Me.Amp2, Me.Amp3})
        Me.Menu = Me.MainMenu1
        Me.Text = "Palloncini"
        Me.ResumeLayout(False)

    End Sub

End Class
