Imports System.IO

Public Class ConfrontoTest
    Inherits Gioco

    ' The relation button that fits the drawn rods, and the file its statements come from.
    Private Function Relazione() As String
        ' The private flags maggiore and minore pick the relation, and when neither is set the
        ' drawn rods are taken as equal.
        If CBool(Campo("maggiore")) Then Return "maggiore"
        If CBool(Campo("minore")) Then Return "minore"
        Return "uguale"
    End Function

    Private Function Pulsante(ByVal relazione As String) As Button
        Select Case relazione
            Case "maggiore" : Return f.Bmg
            Case "minore" : Return f.Bmn
            Case Else : Return f.Bug
        End Select
    End Function

    ''' <summary>
    ''' The boxes are listed in the same order as the entries of crit, so index i pairs a box with
    ''' its statement's truth value.
    ''' </summary>
    Private Function Caselle() As CheckBox()
        Return {f.CheckBox1, f.CheckBox2, f.CheckBox3, f.CheckBox4}
    End Function

    <Theory>
    <InlineData("7", "Liv_1")>
    <InlineData("10", "Liv_2")>
    Public Sub DieciConfrontiEsattiDannoIlSecondoMarengo(ByVal eta As String, ByVal livello As String)
        ' Age 7 reads the statements from the Liv_1 folder and age 10 from Liv_2, as the
        ' InlineData pairs give.
        Presentati("Mario", eta)
        Scheda(1)
        For giro As Integer = 1 To 10
            Assert.False(done(1))
            f.Button2.PerformClick()
            ' The statements file is read after Button2 has drawn a pair, because the file depends
            ' on the relation of that pair.
            Dim righe As String() = File.ReadAllLines(Path.Combine(livello, Relazione() & ".txt"))
            Dim crit As Boolean() = CType(Campo("crit"), Boolean())
            Pulsante(Relazione()).PerformClick()
            For i As Integer = 0 To 3
                ' Each file line has the form truth value, dash, statement, so a box's text must
                ' appear there paired with its crit entry. Checking a box exactly when its entry
                ' is True answers the round correctly.
                Assert.Contains(crit(i).ToString() & "-" & Caselle()(i).Text, righe)
                Caselle()(i).Checked = crit(i)
            Next
            f.Button3.PerformClick()
            Assert.False(f.Button3.Enabled)
        Next
        ' Splitting on the praise line gives one more piece than it has occurrences, so ten rounds
        ' give 11 pieces and subtracting one yields 10.
        Assert.Equal(10, Detto().Split({"merlin Speak: Tutto esatto!"}, StringSplitOptions.None).Length - 1)
        Assert.True(done(1))
    End Sub

    <Fact>
    Public Sub UnaCasellaVuotaSuUnaFraseFalsaEGiusta()
        Presentati("Mario", "7")
        Scheda(1)
        f.Button2.PerformClick()
        Dim crit As Boolean() = CType(Campo("crit"), Boolean())
        Pulsante(Relazione()).PerformClick()
        f.Button3.PerformClick()
        ' Every box is left unchecked on the right relation, so each True entry in crit counts as
        ' one error.
        Dim errori As Integer = crit.Count(Function(c) c)
        Assert.Contains(If(errori = 0, "Tutto esatto!", "Hai commesso " & errori & " errori"), Detto())

        f.Button2.PerformClick()
        crit = CType(Campo("crit"), Boolean())
        ' The chosen relation always differs from the correct one, since "uguale" maps to "minore"
        ' and anything else to "uguale".
        Pulsante(If(Relazione() = "uguale", "minore", "uguale")).PerformClick()
        For Each casella As CheckBox In Caselle()
            casella.Checked = True
        Next
        f.Button3.PerformClick()
        ' The wrong relation costs one error, and each box checked on a False statement adds one.
        ' With two False entries the expected text is "Hai commesso 3 errori".
        Assert.Contains("Hai commesso " & (1 + crit.Count(Function(c) Not c)) & " errori", Detto())
    End Sub

    ' Without its statements file the round shows the error in a box and goes on.
    <Fact>
    Public Sub SenzaLeFrasiIlGiroAvvisaEProsegue()
        Presentati("Mario", "7")
        Scheda(1)
        Dim avvisi As Integer = 0
        ' PerformClick does not return while the error box is open, so this timer counts and
        ' closes every form other than f.
        Dim chiudi As New Timer With {.Interval = 300}
        AddHandler chiudi.Tick, Sub()
                                    For Each avviso As Form In Application.OpenForms.Cast(Of Form)().Where(Function(m) m IsNot f).ToArray()
                                        avvisi += 1
                                        avviso.Close()
                                    Next
                                End Sub
        ' Renaming the folder hides the statements file, and the Finally block restores it even
        ' when the click throws.
        Directory.Move("Liv_1", "Liv_1.via")
        Try
            chiudi.Start()
            f.Button2.PerformClick()
        Finally
            chiudi.Stop()
            Directory.Move("Liv_1.via", "Liv_1")
        End Try
        Assert.Equal(1, avvisi)
        Assert.True(f.Button3.Enabled)
    End Sub
End Class
