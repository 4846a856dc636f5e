' Runs four tabbed exercises with coloured rods, narrated by the Merlino agent character: ordering
' rods by length, comparing two rods and judging statements about them, a counting question, and
' naming the rod that lies between two others. Button2 sets up a new round for the selected tab.
' The tab's answer controls check the player's input, and MerlinResponse, keyed on the same
' selected index, speaks the outcome and updates the scores. LocalPunt is reset whenever a tab is
' clicked and collects that tab's points; reaching the tab's threshold sets its done flag, which
' Timer2 turns into a visible award. Button1 first collects name, sex and age, and the age chooses
' between the easier and harder statement files read by LeggiDati.
Option Strict Off
Option Explicit On 
Imports System.Resources
Imports AgentObjects

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reports the result of the current round for the selected tab and updates the shared score
    ''' state. Callers must set the inputs first: the tab 0 ordering is complete, DaiPunteggio has
    ''' filled puntiGioc, or LocalNum holds the keypad choice. Tab 2 has no branch here, so a call
    ''' made there does nothing.
    ''' </summary>
    Private Sub MerlinResponse()
        Dim t, ora, min As String
        Dim m As Integer
        Dim s As C_Shape
        Dim ss As C_Shape



        Select Case TabControl1.SelectedIndex
            Case 0
                If crescente = True Then
                    ' Redraws the solved row: position m (9 - m when descending) gets length m+1,
                    ' filled with its colour instead of the grey outline.
                    For m = 0 To 9
                        s = New C_Shape
                        s.daiShape(PicReg, m, m + 1, Color.FromName(NomeColor(NumList(m))), Color.FromName(NomeColor(NumList(m))))
                    Next
                Else
                    For m = 9 To 0 Step -1
                        ss = New C_Shape
                        ss.daiShape(PicReg, 9 - m, m + 1, Color.FromName(NomeColor(NumList(9 - m))), Color.FromName(NomeColor(NumList(9 - m))))
                    Next
                End If
                ' L_done counts solved orderings. The first solve adds 5 points and asks for the
                ' other direction. The second adds 5 more and sets done(0). From the third solve
                ' on no branch matches, so only the redraw happens.
                L_done += 1
                Select Case L_done
                    Case 1
                        LocalPunt += 5
                        Merlino.Play("Congratulate_2")
                        Merlino.Speak("Ottimo lavoro! Hai messo in ordine i regoli con " + CStr(mossa) + " mosse.")
                        Merlino.Play("Process")
                        Merlino.Speak("Ti ricordo che perché sia valida la prova devi ordinare sia in ordine crescente")
                        Merlino.Speak("che in ordine decrescente \pau=250\ fai clic sul pulsante")
                        Merlino.Play("GestureDown")
                        Merlino.Play("Process")
                        ' "hh" is the 12-hour clock. The leading zero is dropped so the agent says
                        ' "9" rather than "09": at 09:05, ora becomes "9" and min becomes "5", and
                        ' "00" becomes "0".
                        ora = Format(Now, "hh")
                        If ora(0) = "0" Then ora = Mid(ora, 2)
                        min = Format(Now, "mm")
                        If min(0) = "0" Then min = Mid(min, 2)
                        Merlino.Play("Sad")
                        ' With Option Strict Off the string min is converted for the comparison
                        ' with 1, so only one minute past the hour takes the singular "un minuto".
                        If min = 1 Then
                            Merlino.Speak("Sono le " + ora + "\Pau=500\  e un minuto: cosa aspetti a fare una nuova partita ? ...")
                        Else
                            Merlino.Speak("Sono le " + ora + "\Pau=500\  e " + min + " minuti: cosa aspetti a fare una nuova partita ? ...")
                        End If

                        Merlino.Play("Pleased")
                        Merlino.Play("Reading")

                    Case 2
                        LocalPunt += 5
                        Merlino.Play("Congratulate_2")
                        Merlino.Speak("Ottimo lavoro, " + Nome + "! Hai messo in ordine i regoli con " + CStr(mossa) + " mosse.")
                        'questa parte per avere afferrato le prime due prove
                        done(0) = True
                        Merlino.Play("Pleased")
                        Merlino.Speak("hai conquistato il primo Marengo d'oro")
                        Merlino.Speak("puoi passare al quadro successivo facendo clic su uno di questi pulsanti")
                        Merlino.Play("GestureLeft")
                End Select
            Case 1
                ' puntiGioc counts up to five correct answers: one from the comparison button
                ' (Bmg, Bug or Bmn) plus one per checkbox from DaiPunteggio. A value of 3, for
                ' example, gives "Hai commesso 2 errori".
                If puntiGioc = 5 Then
                    t = "Tutto esatto!"
                Else
                    t = "Hai commesso " + CStr(5 - puntiGioc) + " errori"
                End If
                Merlino.Play("Explain")
                Merlino.Speak(t)
                ' LocalPunt rises only when all four checkboxes are right (see DaiPunteggio), so
                ' ten fully correct rounds since the tab was clicked unlock done(1). The message
                ' is repeated on every later round that stays at or above the threshold.
                If LocalPunt >= 10 Then
                    done(1) = True
                    Merlino.Play("Congratulate_2")
                    Merlino.Speak("puoi andare al quadro successivo")
                    Merlino.Speak("fai clic su uno di questi pulsanti")
                    Merlino.Play("GestureLeft")
                End If
            Case 3
                ' DaiNuovoInMezzo puts num on the left and num + 2 on the right, so the expected
                ' middle rod is num + 1. With num 3, only the keypad button that sets LocalNum to
                ' 4 is accepted.
                If num + 1 = LocalNum Then
                    ' A right answer locks the keypad until Button2 draws a new pair, so one round
                    ' cannot be scored twice.
                    Button4.Enabled = False
                    Button5.Enabled = False
                    Button6.Enabled = False
                    Button7.Enabled = False
                    Button8.Enabled = False
                    Button9.Enabled = False
                    Button10.Enabled = False
                    Button11.Enabled = False
                    Button12.Enabled = False
                    Button13.Enabled = False
                    LocalPunt += 1
                    If LocalPunt >= 10 Then
                        done(3) = True
                        Trionfo()
                    Else
                        Merlino.Play("Acknowledge")
                        Merlino.Speak("Giusto!|Esatto!|il colore è quello giusto")
                        Button2.Enabled = True
                    End If

                Else
                    ' A wrong choice costs a point and leaves the keypad enabled for another try,
                    ' so LocalPunt can drop below zero.
                    LocalPunt -= 1
                    Merlino.Play("Decline")
                    Merlino.Speak("Non hai selezionato il colore giusto, riprova")
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Validates the registration panel before starting. It stops with a spoken prompt if no sex is
    ''' chosen or the name is blank, and only after both checks pass does it hide Panel3 and
    ''' introduce the first tab.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Merlino.StopAll()
        Merlino.Play("RestPose")
        If RadioButton1.Checked = False And RadioButton2.Checked = False Then
            Merlino.Speak("Non ho capito se sei maschio o femmina")
            Exit Sub
        End If

        If TextNome.Text.Trim = "" Then
            Merlino.Speak("Mi vuoi dire gentilemente come ti chiami")
            Exit Sub
        End If
        Nome = TextNome.Text.TrimStart
        ' Capitalises the first letter and lowercases the rest, so "  mARIO" becomes "Mario". The
        ' blank check above guarantees at least one character; trailing spaces are kept because
        ' only TrimStart is applied.
        Nome = Nome.Substring(0, 1).ToUpper + Nome.Substring(1, Nome.Length - 1).ToLower
        Cognome = TextCognome.Text.TrimStart
        ' The surname is optional, so it is capitalised only when it is present.
        If Cognome <> "" Then
            Cognome = Cognome.Substring(0, 1).ToUpper + Cognome.Substring(1, Cognome.Length - 1).ToLower
        End If

        If RadioButton1.Checked = True Then
            Maschio = True
            Merlino.Speak("avevo uno zio che si chiamava " + Nome)
            Merlino.Speak("anche lui mago di professione")
        ElseIf RadioButton2.Checked = True Then
            Maschio = False
            ' In Agent speech text, "|" separates alternatives, and one of them is spoken at
            ' random.
            Merlino.Speak("avevo una zia che si chiamava " + Nome + "|mia nonna si chiamava " + Nome)
            Merlino.Speak("era una brava cuoca; ricordo ancora le sue torte di mirtilli ...|era una brava sarta, mi ha cucito questo vestito")
        End If
        ' Val returns 0 for empty or non-numeric text, so a missing age counts as under 9 and
        ' selects the easier Liv_1 statement files in LeggiDati.
        anni = Val(ComboBox1.Text)
        If anni < 9 Then
            facile = True
        Else
            facile = False
        End If

        Panel3.Visible = False
        Merlino.Play("Greet")
        Merlino.Play("Explain")
        Merlino.Speak("Bene, " + Nome + ", sono qui per presentarti il gioco dei regoli")
        MerlinStation()

        Merlino.Speak("In questo quadro devi ordinare i regoli in base alla lunghezza\pau=300\")
        Merlino.Speak("Devi ripetere questa prova due volte per poter conquistare il tuo primo Marengo d'oro")
        Merlino.Play("GestureDown")
        Merlino.Speak(" fai clic su questo pulsante per iniziare ...")
        Merlino.Play("Pleased")
    End Sub


    ''' <summary>
    ''' End terminates the application at once, without raising the forms' closing events.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        End
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' Shows albo as a modal dialog, which blocks this form until the dialog closes.
        Dim f As New Palloncini.albo
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Starts a new round on the selected tab. On tab 0 it also flips the ordering direction, so
    ''' successive presses alternate between ascending and descending order.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim ok(9) As Boolean
        Dim l, v As Integer
        Dim g As Graphics
        Dim s As C_Shape
        Select Case TabControl1.SelectedIndex
            Case 0
                Merlino.Play("Pleased")
                ReDim ok(9)
                ' mossa is the move count that MerlinResponse later reads out, so it restarts at
                ' zero with every round.
                mossa = 0
                scarto = 0
                ' Starting from crescente = False, the first round asks for ascending order.
                If crescente = False Then
                    crescente = True
                    Merlino.StopAll()
                    Merlino.Play("Read")
                    lastfrase = "Ordina i regoli dal minore al maggiore|Ordina i regoli dal più piccolo al più grande"
                    Merlino.Speak(lastfrase)
                Else
                    crescente = False
                    Merlino.StopAll()
                    Merlino.Play("Read")
                    lastfrase = "Ordina i regoli dal maggiore al minore|Ordina i regoli dal più grande al più piccolo"
                    Merlino.Speak(lastfrase)
                End If

                ' Seeds Rnd from the system timer, so each run produces different rods.
                Randomize()
                g = PicReg.CreateGraphics
                g.Clear(Color.Silver)
                g.Dispose()
                For l = 0 To 9
                    ok(l) = False
                Next
                ' Builds a random permutation of 0..9 by rejection. Rnd()*9 lies in [0, 9) and
                ' assigning it to an Integer rounds it, so v covers 0..9, with 0 and 9 each half
                ' as likely as the others. Retrying until an unused value appears guarantees ten
                ' distinct entries. Slot l is drawn with length NumList(l) + 1.
                For l = 0 To 9
                    Do
                        v = Rnd() * 9
                    Loop Until ok(v) = False
                    ok(v) = True
                    NumList(l) = v
                    s = New C_Shape
                    ' Each rod starts with LightGray as its second colour; MerlinResponse redraws
                    ' it with its own colour once the row is solved.
                    s.daiShape(PicReg, l, NumList(l) + 1, Color.FromName(NomeColor(NumList(l))), Color.LightGray)
                Next
                cont = 0
            Case 1
                ' Re-enables the scoring button that Button3_Click disabled after the previous
                ' round.
                Button3.Enabled = True
                DaiNuovoConfronto()
            Case 2
                ' Re-enables the B1..B10 answer buttons before a new counting question is posed.
                B1.Enabled = True
                B2.Enabled = True
                B3.Enabled = True
                B4.Enabled = True
                B5.Enabled = True
                B6.Enabled = True
                B7.Enabled = True
                B8.Enabled = True
                B9.Enabled = True
                B10.Enabled = True
                DaiNuovoPalloncino()

            Case 3
                ' Unlocks the keypad that a correct answer in MerlinResponse disabled.
                Button4.Enabled = True
                Button5.Enabled = True
                Button6.Enabled = True
                Button7.Enabled = True
                Button8.Enabled = True
                Button9.Enabled = True
                Button10.Enabled = True
                Button11.Enabled = True
                Button12.Enabled = True
                Button13.Enabled = True
                DaiNuovoInMezzo()
        End Select
    End Sub


    ''' <summary>
    ''' Draws a new pair of rods two steps apart, num on PictSX and num + 2 on PictDX, and clears
    ''' PicCenter for the player's answer. Rnd()*7 rounds to 0..7, which keeps num + 2 within 0..9.
    ''' The loop prevents the same num from appearing twice in a row.
    ''' </summary>
    Private Sub DaiNuovoInMezzo()

        Dim s, s1 As VertReg
        Dim g1, g2, g3 As Graphics

        Merlino.StopAll()

        Randomize()
        g1 = PictSX.CreateGraphics
        g1.Clear(Color.Silver)
        g1.Dispose()
        g2 = PictDX.CreateGraphics
        g2.Clear(Color.Silver)
        g2.Dispose()
        g3 = PicCenter.CreateGraphics
        g3.Clear(Color.Silver)
        g3.Dispose()

        s = New VertReg
        s1 = New VertReg
        Do
            num = Rnd() * 7
        Loop Until num <> precedente
        precedente = num
        s.daiShape(PictSX, num, Color.FromName(NomeColor(num)), Color.LightGray)
        s1.daiShape(PictDX, num + 2, Color.FromName(NomeColor(num + 2)), Color.LightGray)
        Merlino.Play("GestureLeft")
    End Sub


    ''' <summary>
    ''' Poses a new question about one random rod. num is 0..9 and differs from the previous value;
    ''' it selects both the rod drawn on Pic and the colour name used in the spoken question.
    ''' </summary>
    Private Sub DaiNuovoPalloncino()
        Dim s As VertReg
        Dim g As Graphics


        Merlino.StopAll()

        Randomize()
        g = Pic.CreateGraphics
        g.Clear(Color.Silver)
        g.Dispose()

        ' precedente is shared with DaiNuovoInMezzo, so only an immediate repeat within the same
        ' draw sequence is avoided.
        Do
            num = Rnd() * 9
        Loop Until num <> precedente
        precedente = num
        s = New VertReg
        s.daiShape(Pic, num, Color.FromName(NomeColor(num)), Color.LightGray)
        ' Index 9 gets its own sentence so that the article reads "nell'arancione"; the other
        ' colours use "nel" with ColorIta(num).
        If num = 9 Then
            frase = "Quante volte il bianco è contenuto nell'arancione?"
        Else
            frase = "Quante volte il bianco è contenuto nel " + ColorIta(num) + "?"
        End If
        Merlino.StopAll()
        Merlino.Play("LookLeftReturn")
        Merlino.Speak(frase)
    End Sub


    ''' <summary>
    ''' Resets the comparison tab and draws two independent random rods in the range 0..9. Exactly
    ''' one of uguale, maggiore and minore becomes True, and its number is passed to LeggiDati to
    ''' load statements about that relation. The comparison buttons and DaiPunteggio later score
    ''' against these flags and crit.
    ''' </summary>
    Private Sub DaiNuovoConfronto()
        Dim s1, s2 As VertReg
        Dim g1, g2 As Graphics

        Randomize()
        puntiGioc = 0
        Label7.Text = "?"
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        CheckBox4.Checked = False
        Button1.Enabled = True
        maggiore = False
        minore = False
        uguale = False
        g1 = PicSX.CreateGraphics
        g1.Clear(Color.Silver)
        g1.Dispose()
        g2 = PicDX.CreateGraphics
        g2.Clear(Color.Silver)
        g2.Dispose()

        ' The two values are drawn independently, so NumSX and NumDX can be equal, which leads to
        ' the uguale case.
        NumSX = Rnd() * 9
        NumDX = Rnd() * 9

        If NumSX = NumDX Then
            uguale = True
            LeggiDati(1)
        End If
        If NumSX > NumDX Then
            maggiore = True
            LeggiDati(2)
        End If
        If NumSX < NumDX Then
            minore = True
            LeggiDati(3)
        End If

        s1 = New VertReg
        s1.daiShape(PicSX, NumSX, Color.FromName(NomeColor(NumSX)), Color.LightGray)

        s2 = New VertReg
        s2.daiShape(PicDX, NumDX, Color.FromName(NomeColor(NumDX)), Color.LightGray)
    End Sub

    ''' <summary>
    ''' Loads four random statements for the relation quale (1 equal, 2 greater, 3 smaller) from the
    ''' level folder chosen by facile, resolved against the working directory. Each line has the
    ''' form "flag-text": the part before the first "-" becomes crit(i) through CBool, and the rest
    ''' becomes the checkbox caption. For example, "True-some text" sets crit to True and shows
    ''' "some text". Line indices 0..9 are drawn, so each file needs at least ten lines.
    ''' </summary>
    Private Sub LeggiDati(ByVal quale As Integer)
        Dim Path As String = ".\Liv_1\uguale.txt"
        Dim path_2 As String = ".\Liv_1\maggiore.txt"
        Dim path_3 As String = ".\Liv_1\minore.txt"
        Dim infile As System.IO.StreamReader
        Dim st() As String
        Dim qua, t As Integer
        Dim vv(9) As Boolean
        Dim inputLine As String
        Dim s As String = ""
        Dim testo As String
        Dim op(3) As String
        If facile = False Then
            Path = ".\Liv_2\uguale.txt"
            path_2 = ".\Liv_2\maggiore.txt"
            path_3 = ".\Liv_2\minore.txt"
        End If
        Try
            Select Case quale
                Case 1
                    infile = System.IO.File.OpenText(Path)
                Case 2
                    infile = System.IO.File.OpenText(path_2)
                Case 3
                    infile = System.IO.File.OpenText(path_3)
            End Select
            Do
                inputLine = infile.ReadLine
                If inputLine Is Nothing Then
                    Exit Do
                End If
                ' Lines are joined with "£" so that Split can separate them again; the trailing
                ' separator leaves one empty element after the last line.
                s += inputLine + "£"
            Loop

        Catch ex As Exception
            MsgBox("File could not be opened or read." _
                   + ControlChars.NewLine + _
                     "Please verify that the filename is correct, " _
                   + "and that you have read permissions for" _
                   + " the desired directory." _
                   + ControlChars.NewLine + ControlChars.NewLine + _
                   "Exception: " + ex.Message)
            Exit Sub
        Finally
            ' infile stays Nothing if OpenText threw, which is why it is checked before closing.
            If infile IsNot Nothing Then infile.Close()
        End Try
        st = s.Split("£")
        For qua = 0 To 9
            vv(qua) = False
        Next
        ' Uses the same rejection sampling as Button2: t rounds to 0..9 and may not repeat, so the
        ' four statements come from four different lines.
        For qua = 0 To 3
            Do
                t = Rnd() * 9
            Loop Until vv(t) = False
            vv(t) = True
            op(qua) = st(t)
        Next

        Dim d As Integer
        ' IndexOf finds the first "-", so the caption itself may contain further dashes.
        d = op(0).IndexOf("-")
        crit(0) = CBool(op(0).Substring(0, d))
        testo = op(0).Substring(d + 1)
        CheckBox1.Text = testo
        d = op(1).IndexOf("-")
        crit(1) = CBool(op(1).Substring(0, d))
        testo = op(1).Substring(d + 1)
        CheckBox2.Text = testo

        d = op(2).IndexOf("-")
        crit(2) = CBool(op(2).Substring(0, d))
        testo = op(2).Substring(d + 1)
        CheckBox3.Text = testo

        d = op(3).IndexOf("-")
        crit(3) = CBool(op(3).Substring(0, d))
        testo = op(3).Substring(d + 1)
        CheckBox4.Text = testo

    End Sub


    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        ' Opens leggimi.htm with the program associated with that file type, resolving the path
        ' against the working directory.
        System.Diagnostics.Process.Start("leggimi.htm")
    End Sub

    ''' <summary>
    ''' Polls done(0..3) and shows or hides Amp0..Amp3 to match, so any code that sets a done flag
    ''' gets its award displayed on the next tick.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If done(0) = True Then
            Amp0.Visible = True
        Else
            Amp0.Visible = False
        End If
        If done(1) = True Then
            Amp1.Visible = True
        Else
            Amp1.Visible = False
        End If
        If done(2) = True Then
            Amp2.Visible = True
        Else
            Amp2.Visible = False
        End If
        If done(3) = True Then
            Amp3.Visible = True
        Else
            Amp3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Scores the four statements: a box counts as right when its checked state equals crit. With
    ''' crit True, False, True, False and boxes 1 and 2 checked, boxes 1 and 4 are right, adding 2
    ''' to puntiGioc. LocalPunt rises by one only if all four are right. puntiGioc is added to
    ''' rather than reset here, so the comparison point from Bmg, Bug or Bmn must be set before this
    ''' runs.
    ''' </summary>
    Private Sub DaiPunteggio()
        Dim risp(3) As Boolean
        Dim i As Integer
        For i = 0 To 3
            risp(i) = False
        Next
        If Me.crit(0) = True Then
            If CheckBox1.Checked = True Then
                risp(0) = True
                puntiGioc += 1
            End If
        Else
            If CheckBox1.Checked = False Then
                risp(0) = True
                puntiGioc += 1
            End If
        End If
        If Me.crit(1) = True Then
            If CheckBox2.Checked = True Then
                risp(1) = True
                puntiGioc += 1
            End If
        Else
            If CheckBox2.Checked = False Then
                risp(1) = True
                puntiGioc += 1
            End If
        End If
        If Me.crit(2) = True Then
            If CheckBox3.Checked = True Then
                risp(2) = True
                puntiGioc += 1
            End If
        Else
            If CheckBox3.Checked = False Then
                risp(2) = True
                puntiGioc += 1
            End If
        End If
        If Me.crit(3) = True Then
            If CheckBox4.Checked = True Then
                risp(3) = True
                puntiGioc += 1
            End If
        Else
            If CheckBox4.Checked = False Then
                risp(3) = True
                puntiGioc += 1
            End If
        End If
        If risp(0) = True AndAlso risp(1) = True AndAlso risp(2) = True AndAlso risp(3) = True Then
            LocalPunt += 1
        End If
        MerlinResponse()
    End Sub

    ''' <summary>
    ''' Disabling the button after scoring stops a second DaiPunteggio call from adding the same
    ''' round's checkbox points again; Button2 re-enables it.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        DaiPunteggio()
        Button3.Enabled = False
    End Sub

    ''' <summary>
    ''' Like Bug_Click and Bmn_Click, this assigns puntiGioc instead of adding to it, so pressing a
    ''' different comparison button replaces the previous choice. punteggio, by contrast, grows with
    ''' every correct press.
    ''' </summary>
    Private Sub Bmg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bmg.Click
        Label7.Text = ">"
        If maggiore = True Then
            punteggio += 1
            puntiGioc = 1
        Else
            puntiGioc = 0
        End If

    End Sub

    Private Sub Bug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bug.Click
        Label7.Text = "="
        If uguale = True Then
            punteggio += 1
            puntiGioc = 1
        Else
            puntiGioc = 0
        End If

    End Sub

    Private Sub Bmn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bmn.Click
        Label7.Text = "<"
        If minore = True Then
            punteggio += 1
            puntiGioc = 1
        Else
            puntiGioc = 0
        End If

    End Sub

    ''' <summary>
    ''' Each tab click zeroes LocalPunt, so the ten-point thresholds in MerlinResponse count only
    ''' from the most recent visit to a tab.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click

        Dim n As Integer
        Select Case TabControl1.SelectedIndex
            Case 0
                LocalPunt = 0
                ' Spaces S2..S10 one rod slot apart. The first starts at a twentieth of the tab
                ' width, and each next one adds a tenth of PicReg's width. With widths of 600 and
                ' 500, the labels sit at 30, 80, 130 and so on up to 430.
                n = TabControl1.Width \ 20
                S2.Left = n
                n += PicReg.Width \ 10
                S3.Left = n
                n += PicReg.Width \ 10
                S4.Left = n
                n += PicReg.Width \ 10
                S5.Left = n
                n += PicReg.Width \ 10
                S6.Left = n
                n += PicReg.Width \ 10
                S7.Left = n
                n += PicReg.Width \ 10
                S8.Left = n
                n += PicReg.Width \ 10
                S9.Left = n
                n += PicReg.Width \ 10
                S10.Left = n
            Case 1
                LocalPunt = 0
                Merlino.StopAll()
                MerlinCenter()
                Merlino.Play("GestureRight")
                Merlino.Speak("In questo riquadro devi stabilire quale è il rapporto tra i due regoli")
                Merlino.Play("RestPose")
                Merlino.Speak("maggioranza\pau=200\, uguaglianza\pau=200\ o minoranza")
                Merlino.Play("GestureLeft")
                Merlino.Speak("In questo riquadro devi marcare col segno di spunta le affermazioni che ritieni \emp\vere")

                Label7.Text = "?"
                MerlinStation()
            Case 2
                LocalPunt = 0
                Merlino.StopAll()
                Merlino.Play("Explain")
                Merlino.Speak("in questo quadro devi rispondere alle mie domande indicando il numero col tastierino")
                Merlino.Play("GestureLeft")
            Case 3
                LocalPunt = 0
                Merlino.StopAll()
                Merlino.Play("Explain")
                Merlino.Speak("in questo quadro devi indicare col tastierino il colore del regolo che sta in mezzo")
                Merlino.Play("RestPose")
        End Select
    End Sub

    ''' <summary>
    ''' Keypad button for index 0; Button5 through Button13 do the same for indices 1 through 9.
    ''' LocalNum is set before MerlinResponse because the tab 3 check reads it. Afterwards the
    ''' chosen rod is drawn in PicCenter whether or not the answer was right.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim s3 As VertReg
        Dim g3 As Graphics
        LocalNum = 0
        MerlinResponse()
        g3 = PicCenter.CreateGraphics
        g3.Clear(Color.Silver)
        g3.Dispose()
        s3 = New VertReg
        s3.daiShape(PicCenter, LocalNum, Color.FromName(NomeColor(LocalNum)), Color.LightGray)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim s3 As VertReg
        Dim g3 As Graphics
        LocalNum = 1
        MerlinResponse()
        g3 = PicCenter.CreateGraphics
        g3.Clear(Color.Silver)
        g3.Dispose()
        s3 = New VertReg
        s3.daiShape(PicCenter, LocalNum, Color.FromName(NomeColor(LocalNum)), Color.LightGray)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim s3 As VertReg
        Dim g3 As Graphics
        LocalNum = 2
        MerlinResponse()
        g3 = PicCenter.CreateGraphics
        g3.Clear(Color.Silver)
        g3.Dispose()
        s3 = New VertReg
        s3.daiShape(PicCenter, LocalNum, Color.FromName(NomeColor(LocalNum)), Color.LightGray)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim s3 As VertReg
        Dim g3 As Graphics
        LocalNum = 3
        MerlinResponse()
        g3 = PicCenter.CreateGraphics
        g3.Clear(Color.Silver)
        g3.Dispose()
        s3 = New VertReg
        s3.daiShape(PicCenter, LocalNum, Color.FromName(NomeColor(LocalNum)), Color.LightGray)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim s3 As VertReg
        Dim g3 As Graphics
        LocalNum = 4
        MerlinResponse()
        g3 = PicCenter.CreateGraphics
        g3.Clear(Color.Silver)
        g3.Dispose()
        s3 = New VertReg
        s3.daiShape(PicCenter, LocalNum, Color.FromName(NomeColor(LocalNum)), Color.LightGray)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim s3 As VertReg
        Dim g3 As Graphics
        LocalNum = 5
        MerlinResponse()
        g3 = PicCenter.CreateGraphics
        g3.Clear(Color.Silver)
        g3.Dispose()
        s3 = New VertReg
        s3.daiShape(PicCenter, LocalNum, Color.FromName(NomeColor(LocalNum)), Color.LightGray)
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim s3 As VertReg
        Dim g3 As Graphics
        LocalNum = 6
        MerlinResponse()
        g3 = PicCenter.CreateGraphics
        g3.Clear(Color.Silver)
        g3.Dispose()
        s3 = New VertReg
        s3.daiShape(PicCenter, LocalNum, Color.FromName(NomeColor(LocalNum)), Color.LightGray)
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim s3 As VertReg
        Dim g3 As Graphics
        LocalNum = 7
        MerlinResponse()
        g3 = PicCenter.CreateGraphics
        g3.Clear(Color.Silver)
        g3.Dispose()
        s3 = New VertReg
        s3.daiShape(PicCenter, LocalNum, Color.FromName(NomeColor(LocalNum)), Color.LightGray)
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim s3 As VertReg
        Dim g3 As Graphics
        LocalNum = 8
        MerlinResponse()
        g3 = PicCenter.CreateGraphics
        g3.Clear(Color.Silver)
        g3.Dispose()
        s3 = New VertReg
        s3.daiShape(PicCenter, LocalNum, Color.FromName(NomeColor(LocalNum)), Color.LightGray)
    End Sub

    ''' <summary>
    ''' The middle rod is num + 1 with num between 0 and 7, so only indices 1 to 8 can be correct;
    ''' this button and Button4 always take the wrong-answer path.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Dim s3 As VertReg
        Dim g3 As Graphics
        LocalNum = 9
        MerlinResponse()
        g3 = PicCenter.CreateGraphics
        g3.Clear(Color.Silver)
        g3.Dispose()
        s3 = New VertReg
        s3.daiShape(PicCenter, LocalNum, Color.FromName(NomeColor(LocalNum)), Color.LightGray)
    End Sub

End Class
