Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Starts Form1 as the program does, in the folder of its content files, and reads what Merlin
' says on standard output. Private state is read only where a player would see it on the screen.
Public MustInherit Class Gioco
    Implements IDisposable

    Protected ReadOnly merlin As New StringWriter
    Protected ReadOnly f As Form1

    Protected Sub New()
        Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
        Console.SetOut(merlin)
        f = New Form1
        f.Show()
    End Sub

    ' Lets pending Agent events arrive before the forms go.
    Public Sub Dispose() Implements IDisposable.Dispose
        Attendi(100)
        For Each altro As Form In Application.OpenForms.Cast(Of Form).ToArray()
            altro.Dispose()
        Next
    End Sub

    Protected Function Campo(ByVal nome As String) As Object
        Return GetType(Form1).GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    Protected Function Detto() As String
        Return merlin.ToString()
    End Function

    Protected Sub Presentati(ByVal nome As String, ByVal eta As String)
        f.TextNome.Text = nome
        f.TextCognome.Text = "rossi"
        f.RadioButton1.Checked = True
        f.ComboBox1.Text = eta
        f.Button1.PerformClick()
    End Sub

    Protected Sub Scheda(ByVal indice As Integer)
        f.TabControl1.SelectedIndex = indice
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.TabControl1, {EventArgs.Empty})
    End Sub

    ' One round of the rod in the middle: draws a pair, then picks the right colour or a wrong one.
    Protected Sub InMezzo(ByVal giusto As Boolean)
        f.Button2.PerformClick()
        Dim num As Integer = CInt(Campo("num"))
        CType(f.TabPage4.Controls("Button" & (num + If(giusto, 5, 4))), Button).PerformClick()
    End Sub

    Protected Sub Attendi(ByVal ms As Integer)
        Dim fine As Date = Now.AddMilliseconds(ms)
        Do While Now < fine
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub
End Class
