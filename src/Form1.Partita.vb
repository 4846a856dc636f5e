' Runs the game flow for the main form: a menu item shows the Merlino agent and starts a new game,
' which clears the test flags in done, resets the score and lays out the S buttons. A timer tick
' redraws PicOro from LocalPunt and keeps that value in Tprec for the next tick. Trionfo reads the
' same done flags to decide whether Merlino congratulates and opens a Diploma window or comments
' on each test.
Imports AgentObjects
Imports microsoft.win32
Imports System.Drawing.Drawing2D
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextNome As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents S10 As System.Windows.Forms.Button
    Friend WithEvents S8 As System.Windows.Forms.Button
    Friend WithEvents S7 As System.Windows.Forms.Button
    Friend WithEvents S6 As System.Windows.Forms.Button
    Friend WithEvents S5 As System.Windows.Forms.Button
    Friend WithEvents S4 As System.Windows.Forms.Button
    Friend WithEvents S3 As System.Windows.Forms.Button
    Friend WithEvents S2 As System.Windows.Forms.Button
    Friend WithEvents S9 As System.Windows.Forms.Button
    Friend WithEvents PicOro As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Score seen on the previous timer tick; a drop below it makes the next tick clear PicOro.
    ''' </summary>
    Dim Tprec As Integer
    Dim L_done As Integer


    ''' <summary>
    ''' Checks only done(0) to done(2). Passing all three hides the agent and shows a Diploma;
    ''' otherwise each test gets an animation and then a speech.
    ''' </summary>
    Private Sub Trionfo()

        If done(0) = True And done(1) = True And done(2) = True Then
            Merlino.Play("Congratulate")
            Merlino.Speak("Hai superato egregiamente tutte le prove\mrk=10\")
            Merlino.Hide()
            Dim D As Diploma
            D = New Diploma
            D.Show()


        Else
            Merlino.Play("Congratulate_2")
            Merlino.Speak("Vediamo un po' ...")

            If done(0) = True Then
                Merlino.Play("Write")

                Merlino.Speak("Hai superato la prima prova ...")
            Else

                Merlino.Play("Decline")
                Merlino.Speak("con la prima prova non siamo a posto ...")
            End If

            ' If both the first and second tests failed, the second and third are not reported one
            ' by one.
            If done(0) = False And done(1) = False Then
                Merlino.Play("Sad")
                Merlino.Speak("Non ti sei impegnato per niente ...")
            Else

                If done(1) = True Then
                    Merlino.Play("Write")

                    Merlino.Speak("Hai superato anche la seconda prova ...")
                Else
                    Merlino.Play("Decline")
                    Merlino.Speak("con la seconda prova non sei a posto ...")
                End If

                If done(2) = True Then
                    Merlino.Play("Write")

                    Merlino.Speak("Hai superato anche la terza prova ...")
                Else
                    Merlino.Play("Decline")
                    Merlino.Speak("con la terza prova non sei a posto ...")
                End If
            End If
        End If
    End Sub


    Private Sub NuovaPartita()
        Dim j As Integer

        ' Clears all four flags, indices 0 to 3, because done has upper bound 3.
        For j = 0 To 3
            done(j) = False
        Next

        Panel3.Visible = True
        TextNome.Focus()

        LocalPunt = 0
        L_done = 0

        'imposto Altezza del Pic Registri
        PicReg.Height = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height / 10 * 6

        Dim spac As Integer


        ' Buttons are placed only while the first tab is selected. S2 starts at the tab control
        ' width \ 19, and each next button sits PicReg.Width \ 10 further right. For example,
        ' widths 950 and 800 put S2 at 50 and S10 at 690.
        If Me.TabControl1.SelectedIndex = 0 Then

            'imposto la locazione empirica dei bottoni
            spac = TabControl1.Width \ 19
            Me.S2.Left = spac
            spac = spac + PicReg.Width \ 10
            Me.S3.Left = spac
            spac = spac + PicReg.Width \ 10
            Me.S4.Left = spac
            spac = spac + PicReg.Width \ 10
            Me.S5.Left = spac
            spac = spac + PicReg.Width \ 10
            Me.S6.Left = spac
            spac = spac + PicReg.Width \ 10
            Me.S7.Left = spac
            spac = spac + PicReg.Width \ 10
            Me.S8.Left = spac
            spac = spac + PicReg.Width \ 10
            Me.S9.Left = spac
            spac = spac + PicReg.Width \ 10
            S10.Left = spac
        End If

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Merlino.Show()
        NuovaPartita()
    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim img As New Bitmap("./images/mucchio.png")

        'Creo una finestra dove disegnare
        Dim g As Graphics

        'altezza palloncino
        Dim spac As Integer = PicOro.Height \ 10

        g = PicOro.CreateGraphics()

        ' Clears only when the score fell or is zero; otherwise earlier images stay, so they pile
        ' up as the score rises.
        If LocalPunt < Tprec Or LocalPunt = 0 Then
            g.Clear(Color.Chocolate)
        End If



        Tprec = LocalPunt


        ' With PicOro 300 high, spac is 30, so LocalPunt 3 puts the image at y 210; at 10 it
        ' reaches the top.
        g.DrawImage(img, 1, spac * (10 - LocalPunt))
        g.Dispose()
        img.Dispose()

    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click

        ' Opens a diploma window directly, without the checks in Trionfo.
        Dim F As New diploma
        F.Show()
    End Sub
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Dim F As New albo
        F.Show()
    End Sub
End Class
