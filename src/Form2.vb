Imports System.Drawing.Drawing2D

Partial Public Class Form2

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim c As Integer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim img As New Bitmap("./images/mucchio.png")

        'Creo una finestra dove disegnare
        Dim g As Graphics

        'altezza palloncino
        Dim spac As Integer = PicOro.Height \ 10

        g = PicOro.CreateGraphics()
        g.Clear(Color.Chocolate)
        ' c is never reset, so each click moves the image a tenth lower. The clear leaves only one
        ' copy visible.
        c = c + 1
        g.DrawImage(img, 1, spac * c)
        g.Dispose()
        img.Dispose()
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim BackImage As Image = Image.FromFile("./images/sfondo.bmp")


    End Sub


End Class
