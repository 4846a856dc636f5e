Public Class albo

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ' Lists the register that diploma's Conclusione appends to, one line per completed game.
    Private Sub albo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If System.IO.File.Exists(".\albo") Then
            ListBox1.Items.AddRange(System.IO.File.ReadAllLines(".\albo"))
        End If
    End Sub

End Class
