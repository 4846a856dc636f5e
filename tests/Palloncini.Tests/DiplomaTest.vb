Imports System.IO
Imports System.Drawing.Printing
Imports System.Reflection

Public Class DiplomaTest
    Inherits Gioco

    Private Function ApriDiploma() As diploma
        Presentati("mario", "7")
        f.MenuItem5.PerformClick()
        ' Single fails unless the menu item opened exactly one diploma form.
        Return Application.OpenForms.OfType(Of diploma)().Single()
    End Function

    ' How many pixels of one row of the screen have the given colour.
    Private Function Pixel(ByVal inizio As Point, ByVal larghezza As Integer, ByVal colore As Color) As Integer
        ' The width is clamped to the screen's right edge so CopyFromScreen does not read past it.
        Dim riga As New Bitmap(Math.Min(larghezza, Screen.PrimaryScreen.Bounds.Width - inizio.X), 1)
        Graphics.FromImage(riga).CopyFromScreen(inizio, Point.Empty, riga.Size)
        ' Colours are compared by ToArgb, because Color equality would also compare names and
        ' never match a named colour against a pixel.
        Return Enumerable.Range(0, riga.Width).Count(Function(x) riga.GetPixel(x, 0).ToArgb() = colore.ToArgb())
    End Function

    <Fact>
    Public Sub IlDiplomaScriveNellAlboEMostraIlNome()
        ' Deleting the register first means the file later holds only this run's line.
        File.Delete("albo")
        Dim d As diploma = ApriDiploma()
        Assert.Equal("SI CERTIFICA CHE L'ALUNNO", d.Label2.Text)
        Assert.Contains("Peedy Speak: Toh, il vecchio Mago mi lascia campo libero ...", Detto())
        Assert.Contains("Merlin Speak: Anche questo documento andrà ad arricchire il Portfolio di Mario Rossi", Detto())
        ' Right after opening, the register is not yet written. The line appears only after the
        ' message loop runs for 500 ms and the pending Agent events arrive.
        Assert.False(File.Exists("albo"))
        Attendi(500)
        ' The register line puts the capitalised surname before the name, so "mario" and "rossi"
        ' become "Rossi Mario".
        Assert.Equal({"Rossi Mario ha completato la prova dei REGOLI"}, File.ReadAllLines("albo"))
        Assert.Contains("Merlin Hide: ", Detto())
        Assert.NotEqual(0, Pixel(d.PointToScreen(New Point(0, d.Height \ 2)), d.ClientSize.Width, Color.Aqua))
    End Sub

    <Fact>
    Public Sub LAlboElencaLeRigheDelFile()
        ' The existing line ends with a line break, so the diploma's line is appended as a
        ' separate second entry.
        File.WriteAllText("albo", "Bianchi Anna ha completato la prova dei REGOLI" & vbCrLf)
        Dim d As diploma = ApriDiploma()
        Attendi(500)
        d.MenuItem6.PerformClick()
        Assert.Equal({"Bianchi Anna ha completato la prova dei REGOLI", "Rossi Mario ha completato la prova dei REGOLI"},
                     Application.OpenForms.OfType(Of albo)().Single().ListBox1.Items.Cast(Of String)())
    End Sub

    Private Function Documento(ByVal d As diploma) As PrintDocument
        ' pdoc is a non-public instance property and is read by reflection.
        Return CType(GetType(diploma).GetProperty("pdoc", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d), PrintDocument)
    End Function

    <Fact>
    Public Sub LAnteprimaDisegnaLaPaginaDelDiploma()
        Dim pdoc As PrintDocument = Documento(ApriDiploma())
        ' PreviewPrintController renders each page to an image instead of sending it to a printer,
        ' so single pixels can be checked.
        Dim anteprima As New PreviewPrintController
        pdoc.PrintController = anteprima
        pdoc.Print()
        Dim pagina As Bitmap = CType(anteprima.GetPreviewPageInfo().Single().Image, Bitmap)
        Assert.Equal(Color.Red.ToArgb(), pagina.GetPixel(110, 270).ToArgb())
        Assert.Equal(Color.Orange.ToArgb(), pagina.GetPixel(270, 90).ToArgb())
        Assert.Contains(Enumerable.Range(0, pagina.Width), Function(x) pagina.GetPixel(x, 363).ToArgb() = Color.Aqua.ToArgb())
    End Sub

    ' Stampa after the preview must reach the printer, not the preview again.
    <Fact>
    Public Sub DopoLAnteprimaLaStampaVaAllaStampante()
        Dim d As diploma = ApriDiploma()
        Dim stampa As PrintController = Documento(d).PrintController
        ' The preview dialog is modal, so a timer closes it to let PerformClick return.
        Dim chiudi As New Timer With {.Interval = 500}
        AddHandler chiudi.Tick, Sub() Application.OpenForms.OfType(Of PrintPreviewDialog)().ToList().ForEach(Sub(p) p.Close())
        chiudi.Start()
        d.MenuItem2.PerformClick()
        chiudi.Stop()
        ' Assert.Same requires the original controller object to be back in place after the
        ' preview.
        Assert.Same(stampa, Documento(d).PrintController)
    End Sub

    <Fact>
    Public Sub TrionfoApreIlDiplomaSoloConTutteLeProve()
        Presentati("Mario", "7")
        Scheda(3)
        ' done holds one flag per test, indexed 0 to 3. With index 1 still False, ten rounds give
        ' the mixed verdict and open no diploma.
        done(0) = True
        done(2) = True
        For giro As Integer = 1 To 10
            InMezzo(True)
        Next
        Assert.Contains("Hai superato la prima prova ...", Detto())
        Assert.Contains("con la seconda prova non sei a posto ...", Detto())
        Assert.Contains("Hai superato anche la terza prova ...", Detto())
        Assert.Empty(Application.OpenForms.OfType(Of diploma)())

        done(1) = True
        ' Once every flag is set, one more correct round is enough to open the diploma.
        InMezzo(True)
        Assert.Contains("merlin Speak: Hai superato egregiamente tutte le prove\mrk=10\", Detto())
        Assert.Single(Application.OpenForms.OfType(Of diploma)())
    End Sub

    <Fact>
    Public Sub IlForm2AbbassaIlMucchioAdOgniClic()
        Dim f2 As New Form2
        f2.Show()
        Attendi(300)
        f2.Button1.PerformClick()
        f2.Button1.PerformClick()
        f2.Button2.PerformClick()
        Dim inizio As Point = f2.PicOro.PointToScreen(New Point(51, 0))
        ' At x 51 of PicOro after these clicks, gold is absent 12 pixels down and present 40
        ' pixels down.
        Assert.Equal(0, Pixel(inizio + New Size(0, 12), 1, Color.Gold))
        Assert.Equal(1, Pixel(inizio + New Size(0, 40), 1, Color.Gold))
    End Sub
End Class
