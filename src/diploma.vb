Option Strict On
Option Explicit On 

Imports System.Drawing.Printing


Public Class diploma
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Public Event Event1()
    Private WithEvents Agent1 As AgentObjects.Agent
    Dim ColoreScelto As Color
    'stringa per scritta dei NOMI.. 
    Dim NomeStringa As String = Nome & " " & Cognome
    'array con i nomi dei colori da colorare palloncini..
    Dim NomeColor() As String = {"White", "Red", "LightGreen", "Magenta", _
                                    "Yellow", "DarkGreen", "Black", "Maroon", _
                                    "Blue", "Orange"}
    Private WithEvents pdoc As New Printing.PrintDocument

    'parte aggiunta per mettere Merlino
    Dim Merlino As AgentObjects.IAgentCtlCharacterEx
    Const Personaggio As String = "Merlin"
    'personaggio aggiunto (PEEDY)
    Dim Peedy As AgentObjects.IAgentCtlCharacterEx
    Dim Agent2 As AgentObjects.Agent
    Const Personaggio2 As String = "Peedy"

    ''' <summary>
    ''' Each flag is a distinct power of two, so they can be combined with Or.
    ''' </summary>
    Private Const BallonOn As Integer = 1
    Private Const SizeToText As Integer = 2
    Private Const AutoHide As Integer = 4
    Private Const AutoPace As Integer = 8

    Dim MerlinRequest As AgentObjects.IAgentCtlRequest
    'porzione testo da Leggere in sintesi vocale..
    Dim PeedyRequest As AgentObjects.IAgentCtlRequest
    Dim Azione As Integer


    Private Sub CaricaPersonaggio()
        'istanzio un generico personaggio Agent Control
        Agent1 = New AgentObjects.Agent
        'lo carico
        Agent1.Connected = True
        Agent1.Characters.Load(Personaggio, "Merlin.acs") 'il file azioni deve essere nella root directory
        'istanzio l'oggetto Merlino come IAgentCtlCharacter (Define Object)
        Merlino = Agent1.Characters.Character(Personaggio)

        'istanzio l'oggetto PEEDY
        Agent2 = New AgentObjects.Agent
        Agent2.Connected = True
        Agent2.Characters.Load(Personaggio2, "Peedy.acs")
        Peedy = Agent2.Characters.Character(Personaggio2)
        'continua DefineObject
        With Merlino
            .LanguageID = &H410
            .Balloon.FontName = "Arial"
            .Balloon.FontSize = 10
        End With

        'definisco Peedy
        With Peedy
            .LanguageID = &H410
            .Balloon.FontName = "Arial"
            .Balloon.FontSize = 10
        End With
        ' Intro uses Peedy too, so Peedy must be loaded before this call.
        Intro()
    End Sub

    Private Sub MerlinCenter()
        'mette Merlino in basso a destra
        Dim larg As Short
        Dim alt As Short
        ' CType to Short throws OverflowException outside -32768..32767. With a form width of
        ' 800 and a character width of 128, larg is 647.
        larg = CType(Width - (Merlino.Width + 25), Short)
        alt = CType(Height - (Merlino.Height + 50), Short)
        Merlino.MoveTo(larg, alt)
    End Sub

    Private Sub Intro()
        PeedyRequest = Peedy.Show()
        PeedyRequest = Peedy.MoveTo(450, 300)
        PeedyRequest = Peedy.Play("LookRight")
        PeedyRequest = Peedy.Play("LookLeft")


        'qualche personalizzazione di Peedy..
        PeedyRequest = Peedy.Speak("Toh, il vecchio Mago mi lascia campo libero ...")
        PeedyRequest = Peedy.Play("Announce")
        ' \emp\ is an Agent speech tag that stresses the next word.
        PeedyRequest = Peedy.Speak("\emp\con vero piacere comunico che " & Nome)

        'aspetto che parli Peedy
        Merlino.Wait(PeedyRequest)
        'posiziono e faccio entrare Merlin
        MerlinRequest = Merlino.MoveTo(520, 300)
        MerlinRequest = Merlino.Show()
        MerlinRequest = Merlino.Play("Sad")
        MerlinRequest = Merlino.Speak("   ho fatto giusto in tempo")
        MerlinRequest = Merlino.Play("Announce")
        MerlinRequest = Merlino.Speak("Anche questo documento andrà ad arricchire il Portfolio di " & Nome & " " & Cognome)

        'questo commento serve solo per fare capire quando finisce Parla di RegCognome...
        Peedy.Wait(MerlinRequest)
        'Lo fa Scomparire appena saluta
        PeedyRequest = Peedy.Hide()

        'questo commento serve solo per fare sapere quando se ne va.. 
        Merlino.Wait(PeedyRequest)

        ' Agent raises a Bookmark event when speech reaches the \mrk=30\ tag, so this runs
        ' only after every earlier request in Merlin's queue has finished.
        Merlino.Speak("\mrk=30\")
    End Sub


   
    Private Sub pdoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdoc.PrintPage
        ' g is the form's surface, not the page. It only clears the form and measures text;
        ' the page is drawn through e.Graphics.
        Dim g As Graphics = Me.CreateGraphics()
        g.Clear(Color.White)
        'scrittura principale

        e.Graphics.DrawString("Diploma", New Font("Jokerman", 75, FontStyle.Italic), Brushes.LightSeaGreen, 300, 70)

        If Maschio Then
            e.Graphics.DrawString("SI CERTIFICA CHE L'ALUNNO", New Font("Garamond", 22, FontStyle.Regular), Brushes.Blue, 320, 250)
        Else
            e.Graphics.DrawString("SI CERTIFICA CHE L'ALUNNA", New Font("Garamond", 22, FontStyle.Regular), Brushes.Blue, 320, 250)

        End If
        e.Graphics.DrawString("HA COMPLETATO LA PROVA DEI REGOLI!", New Font("Garamond", 24, FontStyle.Regular), Brushes.Blue, 180, 445)
        e.Graphics.DrawString("GLI\LE INSEGNANTI", New Font("Garamond", 14, FontStyle.Bold), Brushes.Black, 530, 570)
        ' Day and month have no leading zeros.
        e.Graphics.DrawString(Format(Now, "d/M/yyyy"), New Font("Garamond", 14, FontStyle.Bold), Brushes.Black, 80, 600)

        ' The path is relative to the current directory; FromFile throws if the image is
        ' missing.
        e.Graphics.DrawImage(System.Drawing.Image.FromFile("./images/Merlin2.jpg"), New Rectangle(820, 120, 210, 270))

        Dim P As New Pen(Color.Black)
        For I As Integer = 0 To 9
            Dim Larghezza As Integer = 20
            ' Rods grow 20 to 200 units tall, and Y = 280 - height lines up every bottom at
            ' 280. For I = 9: X = 260, Y = 80, height 200.
            Dim Altezza As Integer = 20 * (I + 1)
            Dim X As Integer = 80 + 20 * I
            Dim Y As Integer = 280 - Altezza
            Dim B As New SolidBrush(Color.FromName(NomeColor(I)))
            Dim Rect As Rectangle = New Rectangle(X, Y, Larghezza, Altezza)
            ' Riempie ed evidenzia il contorno del rettangolo.
            e.Graphics.FillRectangle(B, Rect)
            e.Graphics.DrawRectangle(P, Rect)
            B.Dispose()
        Next
        P.Dispose()
        '' '' '' '' ''utilizzo una tecnica particolare ad incresparla: v. costrutto For...Next
        Dim NomeFont As Font
        Dim Colore1 As Brush
        Dim Colore2 As Brush
        Dim PrintWidth As Integer ' Larghezza effettiva della pagina da stampare
        Dim PrintHeight As Integer ' Altezza effettiva della pagina da stampare
        Dim LargMargineSinistro As Integer ' Larghezza del margine sinistro
        Dim AltezzaMargineSuperiore As Integer ' Altezza del margine superiore
        Colore1 = Brushes.Red
        Colore2 = Brushes.Aqua
        NomeFont = New Font("Garamond", 48, FontStyle.Regular)

        Dim Ps As PageSettings
        Ps = pdoc.DefaultPageSettings

        ' Calcola l effettiva larghezza e l'altezza della pagina utilizzabile
        ' per la stampa attraverso le proprietà PageSettings.PaperSize.Height e
        ' PageSettings.PaperSize.Width.
        PrintHeight = Ps.PaperSize.Height - Ps.Margins.Top - Ps.Margins.Bottom
        PrintWidth = Ps.PaperSize.Width - Ps.Margins.Left - Ps.Margins.Right

        ' ' ''Calcolo la posizione superiore sinistra della stampa.
        LargMargineSinistro = Ps.Margins.Left
        AltezzaMargineSuperiore = Ps.Margins.Top
        Ps = Nothing

        ' Se la carta è orientata orizzontalmente, scambio l'altezza
        ' e la larghezza.
        If pdoc.DefaultPageSettings.Landscape Then
            Dim tmp As Integer
            ' Scambio la larghezza con l'altezza.
            tmp = PrintHeight
            PrintHeight = PrintWidth
            PrintWidth = tmp
        End If
        Dim StringSize As SizeF = g.MeasureString(NomeStringa, NomeFont)
        ' Centres the name in the printable area, then moves it 50 units down.
        Dim StringX As Single = (PrintWidth - StringSize.Width) / 2
        Dim StringY As Single = (PrintHeight - StringSize.Height) / 2 + 50

        ' Six red copies from 5 down to 0 pixels left and down, with the aqua copy drawn last
        ' on top, give a raised shadow. Drawing aqua first would hide it.
        For I As Integer = 5 To 0 Step -1
            e.Graphics.DrawString(NomeStringa, NomeFont, Colore1, StringX - I, StringY + I)
        Next I
        e.Graphics.DrawString(NomeStringa, NomeFont, Colore2, StringX, StringY)
        NomeFont.Dispose()
        g.Dispose()
        ' The diploma always prints on one page.
        e.HasMorePages = False

    End Sub

    Private Sub diploma_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DaiPalloncino()

        If Maschio Then
            Label2.Text = ("SI CERTIFICA CHE L'ALUNNO")
        Else
            Label2.Text = "SI CERTIFICA CHE L'ALUNNA"
        End If
        CaricaPersonaggio()

        ' This must be set before any preview or print, because PrintPage reads it.
        pdoc.DefaultPageSettings.Landscape = True

        DaiPalloncino()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        Dim ppd As New PrintPreviewDialog
        Dim controller As PrintController = pdoc.PrintController

        Try

            ' Preview throws when no printer is reachable, and the Catch block reports it.
            ppd.Document = pdoc
            ppd.ShowDialog()

        Catch ex As Exception

            MessageBox.Show _
              ("An error occurred while trying to load the " & _
               "document for Print Preview. Make sure you currently have " & _
               "access to a printer. A printer must be connected and accessible " & _
               "for Print Preview to work.", Me.Text, _
               MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        pdoc.PrintController = controller
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim pd As New PrintDialog

        pd.Document = pdoc

        ' Prints only on OK; the dialog writes the chosen printer into pdoc.
        If pd.ShowDialog() = DialogResult.OK Then
            pdoc.Print()
        End If

    End Sub

    ''' <summary>
    ''' End stops the whole program, not just this form.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        End
    End Sub

    ''' <summary>
    ''' ID 30 matches the tag queued last in Intro; it is the only bookmark that leads to
    ''' Conclusione.
    ''' </summary>
    Private Sub Agent1_Bookmark(ByVal BookmarkID As Integer) Handles Agent1.Bookmark
        Select Case BookmarkID
            Case 30
                Conclusione()
        End Select
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        'apre la finestra dell'albo
        Dim frm As New albo

        frm.Show()
    End Sub
    
    'aggiunta aprile 2003 conclude programma e manda tutto all'albo su file albo
    Private Sub Conclusione()
        Dim path As String
        Dim Colore1 As Brush
        Dim Colore2 As Brush
        Dim NomeFont As Font
        Dim StringX, StringY As Single
        Dim sw As System.IO.StreamWriter
        Dim s As String
        Dim i As Integer
        'dirige stampa su schermo

        path = ".\albo"
        Merlino.Hide()

        Dim g As Graphics = Me.CreateGraphics()
        s = Cognome & " " & Nome & " ha completato la prova dei REGOLI" & vbCrLf
        ' AppendText creates the file if it is missing; each completion adds one line.
        sw = System.IO.File.AppendText(path)
        sw.Write(s)
        sw.Flush()
        ' Closing releases the file so the register window can read it.
        sw.Close()
        ' add stecca
        Colore1 = Brushes.Red
        Colore2 = Brushes.Aqua
        NomeFont = New Font("Garamond", 48, FontStyle.Regular)
        Dim StringSize As SizeF = g.MeasureString(NomeStringa, NomeFont)

        ' Uses the outer form size, borders included. The text is drawn directly on the form,
        ' so a repaint erases it.
        StringX = (Me.Width - StringSize.Width) / 2
        StringY = (Me.Height - StringSize.Height) / 2
        For i = 5 To 0 Step -1
            g.DrawString(NomeStringa, NomeFont, Colore1, StringX - i, StringY + i)
        Next i
        g.DrawString(NomeStringa, NomeFont, Colore2, StringX, StringY)
        g.Dispose()
    End Sub


    Private Sub DaiPalloncino()
        Dim I As Integer
        Dim R As Regolo = Nothing

        For I = 0 To 9
            R = New Regolo
            R.daiReg(Me.Pic, I, I + 1, Color.FromName(NomeColor(I)))
        Next

    End Sub
End Class
