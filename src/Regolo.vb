' Draws bar shapes straight onto a PictureBox through a Graphics from CreateGraphics, which is
' disposed as soon as each shape is drawn. Regolo and C_Shape draw a column one tenth of the
' canvas wide, standing on the bottom edge; VertReg fills a full-width gradient bar.
Imports System.Drawing.Drawing2D

Public Class Regolo

    Private m_Pen As New Pen(Color.Black)
    Private m_Rect As Rectangle
    Private myGraphics As Graphics


    ''' <summary>
    ''' s_pos picks the column and s_tag the height in tenths. For example, a 400 by 300 canvas with
    ''' s_pos 2 and s_tag 5 gives a 40 by 150 rectangle at x 80, y 150, filled with color1 and
    ''' outlined in black.
    ''' </summary>
    Public Sub daiReg(ByVal MyCanv As System.Windows.Forms.PictureBox, ByVal s_pos As Integer, ByVal s_tag As Integer, ByVal color1 As Color)


        Dim altezza, my, mx, larghe As Integer
        Dim b As SolidBrush

        'this.e_tag -> ridotto in % per l'altezza e larghezza
        larghe = MyCanv.Width / 10
        altezza = MyCanv.Height / 10 * s_tag
        mx = MyCanv.Width / 10 * s_pos
        my = MyCanv.Height - altezza

        'ottengo un brush
        b = New SolidBrush(color1)

        m_Rect = New Rectangle(mx, my, larghe, altezza)
        myGraphics = MyCanv.CreateGraphics

        myGraphics.FillRectangle(b, m_Rect)
        myGraphics.DrawRectangle(m_Pen, m_Rect)

        myGraphics.Dispose()
        b.Dispose()

    End Sub


End Class


Public Class VertReg

    Private m_Rect As Rectangle
    Private myGraphics As Graphics

    Sub daiShape(ByVal MyCanv As System.Windows.Forms.PictureBox, ByVal altezza As Integer, ByVal color1 As Color, ByVal color2 As Color)
        Dim altezza1, my, mx, larghe As Integer
        larghe = MyCanv.Width
        ' Height grows in steps of the canvas width: width 20 and altezza 3 give a bar 80 high
        ' with its top at Height minus 80.
        altezza1 = larghe * (altezza + 1)
        mx = 0
        my = MyCanv.Height - altezza1

        m_Rect = New Rectangle(mx, my, larghe, altezza1)
        Dim MyGradient As LinearGradientBrush = New LinearGradientBrush(m_Rect, color1, color2, LinearGradientMode.BackwardDiagonal)
        myGraphics = MyCanv.CreateGraphics

        myGraphics.FillRectangle(MyGradient, m_Rect)
        myGraphics.Dispose()
        MyGradient.Dispose()


    End Sub
End Class


Public Class C_Shape

    Public Pos As Integer
    Public Valore As Integer
    Private m_Rect As Rectangle
    Private myGraphics As Graphics

    Sub daiShape(ByVal MyCanv As System.Windows.Forms.PictureBox, ByVal s_pos As Integer, ByVal s_tag As Integer, ByVal color1 As Color, ByVal color2 As Color)
        Dim altezza, larghe As Integer
        ' Rod s_pos of ten, s_tag tenths of the canvas high, standing on the bottom edge.
        larghe = MyCanv.Width / 10
        altezza = MyCanv.Height / 10 * s_tag
        m_Rect = New Rectangle(MyCanv.Width / 10 * s_pos, MyCanv.Height - altezza, larghe, altezza)
        myGraphics = MyCanv.CreateGraphics

        ' The outline uses color2, unlike Regolo's fixed black pen; the Using block disposes the
        ' brush and the pen.
        Using b As New SolidBrush(color1), p As New Pen(color2)
            myGraphics.FillRectangle(b, m_Rect)
            myGraphics.DrawRectangle(p, m_Rect)
        End Using
        myGraphics.Dispose()
    End Sub
End Class
