''' <summary>
''' Form1's game is driven through its controls as a player would, on the form that Gioco opens.
''' Most tests first call Presentati, because the game controls respond only after the introduction.
''' Some then pick a tab with Scheda and play rounds by clicking Button2 and then an answer button.
''' Results are checked in three places: Merlin's lines on standard output, Form1's private fields
''' read by reflection, and pixels copied from the screen.
''' </summary>
Public Class Form1Test
    Inherits Gioco

    <Fact>
    Public Sub AllAvvioMerlinoSalutaEChiedeIlNome()
        Assert.True(f.Visible)
        Assert.True(f.Panel3.Visible)
        Assert.Contains("merlin Think: Dove sono capitato?", Detto())
        Assert.Contains("merlin Speak: Salve, sono mago Merlino", Detto())
        Assert.Contains("merlin Speak: scrivi il tuo nome", Detto())
    End Sub

    <Fact>
    Public Sub LaPresentazioneVuoleSessoENomePoiPresentaIlGioco()
        ' Clicking without choosing either radio button makes Merlin ask for the sex first.
        f.Button1.PerformClick()
        Assert.Contains("Non ho capito se sei maschio o femmina", Detto())
        f.RadioButton2.Checked = True
        ' A name made only of spaces is rejected, and the introduction panel stays visible.
        f.TextNome.Text = "   "
        f.Button1.PerformClick()
        Assert.Contains("Mi vuoi dire gentilemente come ti chiami", Detto())
        Assert.True(f.Panel3.Visible)

        ' The name is trimmed and capitalised, so "  mARIO" becomes "Mario" and "rossi" becomes
        ' "Rossi". Age 7 sets facile.
        Presentati("  mARIO", "7")
        Assert.Equal("Mario", Nome)
        Assert.Equal("Rossi", Cognome)
        Assert.True(Maschio)
        Assert.True(CBool(Campo("facile")))
        Assert.False(f.Panel3.Visible)
        Assert.Contains("avevo uno zio che si chiamava Mario", Detto())
        Assert.Contains("Bene, Mario, sono qui per presentarti il gioco dei regoli", Detto())
    End Sub

    ''' <summary>
    ''' This helper relies on the click on S(i+2) swapping rods i and i+1. Ten passes over the nine
    ''' neighbouring pairs are enough to sort ten rods.
    ''' </summary>
    Private Sub Ordina()
        Dim lista As Integer() = CType(Campo("NumList"), Integer())
        Dim crescente As Boolean = CBool(Campo("crescente"))
        For giro As Integer = 0 To 9
            For i As Integer = 0 To 8
                ' A pair is swapped when its order disagrees with the wanted direction. For an
                ' ascending row with lista(0)=5 and lista(1)=2, 5>2 equals True, so S2 is clicked.
                If (lista(i) > lista(i + 1)) = crescente Then
                    CType(f.TabPage1.Controls("S" & (i + 2)), Button).PerformClick()
                End If
            Next
        Next
    End Sub

    <Fact>
    Public Sub DueFileOrdinateDannoIlPrimoMarengo()
        Presentati("Mario", "7")
        f.Button2.PerformClick()
        Assert.True(CBool(Campo("crescente")))
        Assert.Equal(Enumerable.Range(0, 10), CType(Campo("NumList"), Integer()).OrderBy(Function(n) n))
        Ordina()
        Assert.Contains("Ottimo lavoro! Hai messo in ordine i regoli con", Detto())
        Assert.Contains("merlin Speak: Sono le ", Detto())
        ' The first sorted row gives 5 points, which is not yet enough to set done(0).
        Assert.Equal(5, CInt(Campo("LocalPunt")))
        Assert.False(done(0))

        f.Button2.PerformClick()
        Assert.False(CBool(Campo("crescente")))
        Ordina()
        Assert.Contains("Ottimo lavoro, Mario!", Detto())
        Assert.True(done(0))
        ' The solved row is drawn again, each rod outlined in its own colour: slot 1 holds the blue one.
        Dim righe As New Bitmap(f.PicReg.Width, f.PicReg.Height)
        Graphics.FromImage(righe).CopyFromScreen(f.PicReg.PointToScreen(Point.Empty), Point.Empty, righe.Size)
        ' The sample point is one tenth of the width plus 5 across, and one tenth of the height
        ' down. With a height of 200, y is 200 - 180 = 20.
        Assert.Equal(Color.Blue.ToArgb(), righe.GetPixel(f.PicReg.Width \ 10 + 5, f.PicReg.Height - CInt(f.PicReg.Height / 10 * 9)).ToArgb())
    End Sub

    <Fact>
    Public Sub DieciPalloncinoGiustiDannoIlTerzoMarengo()
        Presentati("Mario", "7")
        Scheda(2)
        Assert.Contains("rispondere alle mie domande", Detto())
        f.Button2.PerformClick()
        Dim num As Integer = CInt(Campo("num"))
        Assert.Contains("Quante volte il bianco è contenuto nel", Detto())
        ' The right answer is B(num+1), so this picks the next button and wraps around. For num=9
        ' it gives (10 Mod 10)+1 = B1 instead of B10.
        CType(f.Panel1.Controls("B" & ((num + 1) Mod 10 + 1)), Button).PerformClick()
        Assert.Contains("Non hai selezionato il numero giusto", Detto())
        ' The wrong answer leaves the score at -1.
        Assert.Equal(-1, CInt(Campo("LocalPunt")))
        ' Eleven right answers take the score from -1 to 10, and done(2) must stay False until the
        ' last of them.
        For giro As Integer = 1 To 11
            Assert.False(done(2))
            f.Button2.PerformClick()
            num = CInt(Campo("num"))
            CType(f.Panel1.Controls("B" & (num + 1)), Button).PerformClick()
            ' The answer buttons are disabled after each answer until Button2 draws again.
            Assert.False(f.B1.Enabled)
        Next
        Assert.True(done(2))
        Assert.Contains("Bene, hai conquistato un altro Marengo", Detto())
    End Sub

    <Fact>
    Public Sub IlRegoloInMezzoPortaAlQuartoMarengoEAlRiepilogo()
        Presentati("Mario", "7")
        Scheda(3)
        Assert.Contains("il colore del regolo che sta in mezzo", Detto())
        ' InMezzo(False) clicks Button(num+4), one below the right colour at Button(num+5).
        InMezzo(False)
        Assert.Contains("Non hai selezionato il colore giusto", Detto())
        For giro As Integer = 1 To 11
            Assert.False(done(3))
            InMezzo(True)
            ' num stays between 0 and 7 each round.
            Assert.InRange(CInt(Campo("num")), 0, 7)
        Next
        Assert.True(done(3))
        Assert.Contains("con la prima prova non siamo a posto", Detto())
        Assert.Contains("Non ti sei impegnato per niente", Detto())
    End Sub

    <Fact>
    Public Sub CambiareSchedaAzzeraIPuntiEMerlinoLaSpiega()
        Presentati("Mario", "7")
        Scheda(2)
        f.Button2.PerformClick()
        CType(f.Panel1.Controls("B" & (CInt(Campo("num")) + 1)), Button).PerformClick()
        Assert.Equal(1, CInt(Campo("LocalPunt")))
        ' Switching tabs resets the round's points from 1 to 0.
        Scheda(1)
        Assert.Equal(0, CInt(Campo("LocalPunt")))
        Assert.Contains("quale è il rapporto tra i due regoli", Detto())
    End Sub

    <Fact>
    Public Sub ITimerMostranoIlMucchioEIMarenghi()
        Presentati("Mario", "7")
        Scheda(2)
        For giro As Integer = 1 To 3
            f.Button2.PerformClick()
            CType(f.Panel1.Controls("B" & (CInt(Campo("num")) + 1)), Button).PerformClick()
        Next
        done(1) = True
        ' The form is moved to the origin so it lies fully on screen for the pixel copy. The 1500
        ' ms wait lets the form's timers redraw.
        f.Location = Point.Empty
        Attendi(1500)
        ' Three correct answers leave 3 in Tprec.
        Assert.Equal(3, CInt(Campo("Tprec")))
        Assert.True(f.Amp1.Visible)
        Assert.False(f.Amp0.Visible)
        Dim schermo As New Bitmap(f.PicOro.Width, f.PicOro.Height)
        Using g As Graphics = Graphics.FromImage(schermo)
            g.CopyFromScreen(f.PicOro.PointToScreen(Point.Empty), Point.Empty, schermo.Size)
        End Using
        ' The row sampled for gold is 15 pixels below seven tenths of PicOro's height. The pixel
        ' 40 above it must be chocolate.
        Dim y As Integer = (f.PicOro.Height \ 10) * 7 + 15
        Assert.Equal(Color.Gold.ToArgb(), schermo.GetPixel(50, y).ToArgb())
        Assert.Equal(Color.Chocolate.ToArgb(), schermo.GetPixel(50, y - 40).ToArgb())
    End Sub

    <Fact>
    Public Sub IlMenuRicominciaEApreLAlbo()
        IO.File.Delete("albo")
        Presentati("Mario", "7")
        done(0) = True
        ' This menu item restarts the game, clearing done and showing the introduction panel
        ' again.
        f.MenuItem2.PerformClick()
        Assert.False(done(0))
        Assert.True(f.Panel3.Visible)
        ' The register was deleted first, so the list that this menu item opens is empty.
        f.MenuItem8.PerformClick()
        Assert.Empty(Application.OpenForms.OfType(Of albo)().Single().ListBox1.Items)
    End Sub
End Class
