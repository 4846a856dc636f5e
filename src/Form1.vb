' Runs a small number game in which the Microsoft Agent character Merlin talks to the player in
' Italian. Ten buttons each test whether their own number is the one held in num. Correct and
' wrong answers are scored in LocalPunt, and ten correct answers mark stage 2 as done. A separate
' set of swap handlers exchanges neighbouring entries of NumList, redraws ten coloured shapes into
' PicReg, and counts how many slots already hold the value the target order wants, ascending or
' descending depending on crescente. When all ten slots match, MerlinResponse is called. Merlino
' must be loaded, either in Form1_Load or in CaricaPersonaggio, before any helper that moves it or
' makes it speak, because they all call straight through that reference.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Codice generato da Progettazione Windows Form "

    Friend WithEvents PicReg As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents B1 As System.Windows.Forms.Button
    Friend WithEvents B2 As System.Windows.Forms.Button
    Friend WithEvents B3 As System.Windows.Forms.Button
    Friend WithEvents B4 As System.Windows.Forms.Button
    Friend WithEvents B5 As System.Windows.Forms.Button
    Friend WithEvents B6 As System.Windows.Forms.Button
    Friend WithEvents B7 As System.Windows.Forms.Button
    Friend WithEvents B8 As System.Windows.Forms.Button
    Friend WithEvents B9 As System.Windows.Forms.Button
    Friend WithEvents B10 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Spelonca As System.Windows.Forms.PictureBox

#End Region

    ''' <summary>
    ''' Target of the ten number buttons: button Bk is the right answer only when num equals k - 1,
    ''' so num is zero-based (0..9).
    ''' </summary>
    Private num As Integer
    ''' <summary>
    ''' Agent server connection that owns the Merlin character; Merlino is obtained from its
    ''' Characters collection.
    ''' </summary>
    Private agentController As AgentObjects.Agent
    ''' <summary>
    ''' Merlin character used by every move, speech and animation call; it stays Nothing until a
    ''' load routine assigns it.
    ''' </summary>
    Private Merlino As AgentObjects.IAgentCtlCharacter
    ''' <summary>
    ''' Running score of the number-button round: +1 per right pick, -1 per wrong pick, with no
    ''' lower bound, so it can go negative. Reaching 10 completes the stage.
    ''' </summary>
    Private LocalPunt As Integer
    ''' <summary>
    ''' Second character, loaded through a separate Agent connection (Agent2) under the key held in
    ''' Personaggio2.
    ''' </summary>
    Private Peedy As AgentObjects.IAgentCtlCharacterEx
    Private Agent2 As AgentObjects.Agent
    ''' <summary>
    ''' Used both as the load identifier and as the lookup key in Agent2.Characters, so both calls
    ''' must use the same string.
    ''' </summary>
    Const Personaggio2 As String = "Peedy"
    ''' <summary>
    ''' Ten slots (indexes 0..9) holding the values being ordered. Each value also indexes
    ''' NomeColor, so every entry must stay within 0..9 or the lookup throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private NumList(9) As Integer
    ''' <summary>
    ''' Known colour names passed to Color.FromName, indexed by a NumList value, so value 0 is drawn
    ''' White and value 9 Orange.
    ''' </summary>
    Private NomeColor() As String = {"White", "Red", "LightGreen", "Magenta", _
                                    "Yellow", "DarkGreen", "Black", "Maroon", _
                                    "Blue", "Orange"}
    ''' <summary>
    ''' Italian names in the same order as NomeColor; index k of both arrays refers to the same
    ''' colour.
    ''' </summary>
    Private ColorIta() As String = {"bianco", "rosso", "verde chiaro", "rosa", _
                                    "giallo", "verde scuro", "nero", "marrone", _
                                    "blu", "arancione"}
    Private facile, maggiore, minore, uguale As Boolean
    Private puntiGioc, punteggio, NumSX, NumDX, precedente, scarto, LocalNum As Integer
    ''' <summary>
    ''' Four-entry flag array (indexes 0..3).
    ''' </summary>
    Private crit(3) As Boolean
    Private frase, lastfrase As String
    ''' <summary>
    ''' Count of slots that currently satisfy the target order; it is recomputed from zero on every
    ''' swap, and a value of 10 means the sequence is solved.
    ''' </summary>
    Private cont As Integer
    ''' <summary>
    ''' Number of swaps made so far; every swap handler adds one before swapping.
    ''' </summary>
    Private mossa As Integer
    ''' <summary>
    ''' Chooses the target order: True means slot i must hold i, False means slot i must hold 9 - i.
    ''' </summary>
    Private crescente As Boolean

    ''' <summary>
    ''' Places Merlin horizontally from half the form width minus Panel1's width, and vertically
    ''' from half the form height minus Merlin's height. For example, a 800x600 form with a 200-wide
    ''' panel and a 128-high character gives left 200 and top 172.
    ''' </summary>
    Private Sub MerlinCenter()
        Dim left As Short
        Dim top As Short

        ' Integer results are narrowed into Short because MoveTo takes Short coordinates.
        left = (Me.Width \ 2) - Panel1.Width
        top = (Me.Height \ 2) - Merlino.Height
        Merlino.MoveTo(left, top)
    End Sub
    ''' <summary>
    ''' Centres Merlin across Spelonca's width and puts its top a quarter of Merlin's height below
    ''' Spelonca.Top. For example, Spelonca 300 wide at top 50 with a 128x128 character gives left
    ''' 86 and top 82.
    ''' </summary>
    Private Sub MerlinStation()
        Dim left As Short
        Dim top As Short

        left = (Spelonca.Width \ 2) - (Merlino.Width \ 2)
        ' Merlin.Height / 4 is floating-point division, so CShort rounds the sum to the nearest
        ' whole value before it is used as a coordinate.
        top = CShort(Spelonca.Top + (Merlino.Height / 4))
        Merlino.MoveTo(left, top)
    End Sub
    ''' <summary>
    ''' Loads both characters, each through its own Agent connection, then sets Italian speech and a
    ''' 10-point Arial balloon on both. Only Merlin is shown and centred; Peedy stays hidden.
    ''' </summary>
    Private Sub CaricaPersonaggio()
        ' Replaces any existing connection and character reference, so calling this after
        ' Form1_Load reloads Merlin on a fresh Agent object.
        agentController = New AgentObjects.Agent
        '/* Ensure the Agent can receive events */
        agentController.Connected = True
        '/* Load a built-in character */
        agentController.Characters.Load("merlin", "merlin.acs")
        '/* Get a reference to the character */
        Merlino = agentController.Characters.Item("merlin")

        ' Peedy gets a separate Agent object rather than sharing agentController.
        Agent2 = New AgentObjects.Agent
        Agent2.Connected = True
        Agent2.Characters.Load(Personaggio2, "Peedy.acs")
        Peedy = Agent2.Characters.Item(Personaggio2)

        With Merlino
            ' 0x0410 is the Italian language identifier, so the Italian phrases are spoken and
            ' shown with the matching language settings.
            .LanguageID = &H410
            .Balloon.FontName = "Arial"
            .Balloon.FontSize = 10
            .Show()
            ' MerlinCenter reads Merlino.Height, so it must run after Merlino has been assigned
            ' above.
            MerlinCenter()
        End With

        With Peedy
            .LanguageID = &H410
            .Balloon.FontName = "Arial"
            .Balloon.FontSize = 10
        End With
    End Sub

    ''' <summary>
    ''' Sizes the tab control, starts a new game, then loads Merlin and plays the greeting. Merlin
    ''' is only loaded after NuovaPartita, so anything in that call that uses Merlino would find it
    ''' unset on first load.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Integer division first, then multiplication, gives about 13/15 of the form width: a
        ' 800-wide form gives (800 \ 15) * 13 = 53 * 13 = 689.
        TabControl1.Width = (Me.Width \ 15) * 13
        NuovaPartita()

        '/* Create a new Agent Object */
        agentController = New AgentObjects.Agent
        '/* Ensure the Agent can receive events */
        agentController.Connected = True
        '/* Load a built-in character */
        agentController.Characters.Load("merlin", "merlin.acs")

        '/* Get a reference to the character */
        Merlino = agentController.Characters.Item("merlin")

        ' The Agent queues these requests, so the thought, the move, the three spoken lines and
        ' the gesture play one after another rather than at once.
        Merlino.Show()
        Merlino.Think("Dove sono capitato?")
        ' Centring happens after Show and Think, so Merlin first appears at its default place and
        ' then moves.
        MerlinCenter()
        Merlino.Speak("Salve, sono mago Merlino")
        Merlino.Speak("per completare le presentazioni")
        Merlino.Speak("scrivi il tuo nome")
        Merlino.Play("GestureLeft")


    End Sub

#Region "Pulsanti"

    ''' <summary>
    ''' Buttons B1..B10 share the same pattern: Bk checks num + 1 = k, so B1 is right only when num
    ''' is 0.
    ''' </summary>
    Private Sub B1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B1.Click
        If (num + 1 = 1) Then
            MerlinBene()
        Else : MerlinMale()
        End If
    End Sub

    Private Sub B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B2.Click
        ' B2 is right only when num is 1.
        If (num + 1 = 2) Then
            MerlinBene()
        Else : MerlinMale()
        End If
    End Sub

    Private Sub B3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B3.Click
        ' B3 is right only when num is 2.
        If (num + 1 = 3) Then
            MerlinBene()
        Else : MerlinMale()
        End If
    End Sub

    Private Sub B4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B4.Click
        ' B4 is right only when num is 3.
        If (num + 1 = 4) Then
            MerlinBene()
        Else : MerlinMale()
        End If
    End Sub

    Private Sub B5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B5.Click
        ' B5 is right only when num is 4.
        If (num + 1 = 5) Then
            MerlinBene()
        Else : MerlinMale()
        End If
    End Sub

    Private Sub B6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B6.Click
        ' B6 is right only when num is 5.
        If (num + 1 = 6) Then
            MerlinBene()
        Else : MerlinMale()
        End If
    End Sub

    Private Sub B7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B7.Click
        ' B7 is right only when num is 6.
        If (num + 1 = 7) Then
            MerlinBene()
        Else : MerlinMale()
        End If
    End Sub

    Private Sub B8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B8.Click
        ' B8 is right only when num is 7.
        If (num + 1 = 8) Then
            MerlinBene()
        Else : MerlinMale()
        End If
    End Sub

    Private Sub B9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B9.Click
        ' B9 is right only when num is 8.
        If (num + 1 = 9) Then
            MerlinBene()
        Else : MerlinMale()
        End If
    End Sub

    Private Sub B10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B10.Click
        ' B10 is right only when num is 9, the highest value the buttons can match.
        If (num + 1 = 10) Then
            MerlinBene()
        Else : MerlinMale()
        End If
    End Sub

    ''' <summary>
    ''' Handles a correct pick: it locks all ten number buttons so the round can be answered only
    ''' once, adds a point, and enables Button2 so the player can go on.
    ''' </summary>
    Private Sub MerlinBene()
        ' Disabling comes before scoring, so a second click cannot reach MerlinBene or MerlinMale
        ' again in this round.
        B1.Enabled = False
        B2.Enabled = False
        B3.Enabled = False
        B4.Enabled = False
        B5.Enabled = False
        B6.Enabled = False
        B7.Enabled = False
        B8.Enabled = False
        B9.Enabled = False
        B10.Enabled = False

        LocalPunt += 1
        ' Because wrong answers subtract points, reaching 10 needs ten more right picks than wrong
        ' ones. For example, 12 right and 2 wrong gives exactly 10.
        If LocalPunt >= 10 Then
            ' Marks entry 2 of done so the rest of the game can tell that this stage is complete.
            done(2) = True
            Merlino.Play("Congratulate_2")
            Merlino.Speak("Bene, hai conquistato un altro Marengo")
            Merlino.Speak("passa al quadro successivo")
            Merlino.Play("GestureLeft")
        Else
            Merlino.Play("Acknowledge")
            ' Merlin speaks one of the '|'-separated phrases in this string.
            Merlino.Speak("Bene! hai selezionato il numero giusto|Giusto!|Perfetto!")
        End If

        ' Button2 is enabled on every correct pick, whether or not the stage is complete.
        Button2.Enabled = True
    End Sub

    ''' <summary>
    ''' Handles a wrong pick: it takes a point away and leaves the buttons enabled so the player can
    ''' try again.
    ''' </summary>
    Private Sub MerlinMale()
        LocalPunt -= 1
        Merlino.Play("Decline")
        ' As in MerlinBene, one of the '|'-separated phrases is spoken.
        Merlino.Speak("Non hai selezionato il numero giusto, riprova|Torni indietro come un gambero!|Sbagliato! Riprova")
    End Sub

#End Region

#Region "Mosse e Risposte"


    ''' <summary>
    ''' Swaps slots 0 and 1, redraws all ten shapes, and recounts the matching slots. Each Dk /
    ''' S(k+1) pair below swaps the same two slots, k-1 and k, and then runs the identical redraw
    ''' and count.
    ''' </summary>
    Private Sub D1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim A As Integer
        Dim temp As Integer

        Dim g As Graphics
        Dim objShape As C_Shape

        ' The move counter goes up even if the swap leaves the order unchanged.
        mossa += 1
        temp = NumList(0)
        NumList(0) = NumList(1)
        NumList(1) = temp

        ' The whole picture box is wiped to Silver before redrawing, so stale shapes from the
        ' previous order never remain.
        g = PicReg.CreateGraphics
        g.Clear(Color.Silver)
        g.Dispose()
        cont = 0
        ' The loop covers every slot and cont was reset to 0 just before it, so cont ends as an
        ' exact count from 0 to 10 of the slots in place.
        For A = 0 To 9
            objShape = New C_Shape
            ' Each shape is drawn at slot A with size or label value NumList(A) + 1 (so value 0
            ' shows as 1), filled with the colour named by that value, on a LightGray second
            ' colour.
            objShape.daiShape(PicReg, A, NumList(A) + 1, Color.FromName(NomeColor(NumList(A))), Color.LightGray)
            objShape.Pos = A
            objShape.Valore = NumList(A)
            ' Descending needs position + value = 9 (slot 0 holds 9, slot 9 holds 0). Ascending
            ' needs position = value (slot 3 holds 3).
            Select Case crescente
                Case False
                    If (objShape.Pos + objShape.Valore = 9) Then
                        cont += 1
                    End If
                Case True
                    If objShape.Pos = objShape.Valore Then
                        cont += 1
                    End If
            End Select
        Next
        ' Example for ascending order: NumList = {0,1,2,3,4,5,6,7,8,9} gives Pos = Valore in all
        ' ten slots, so cont = 10 and MerlinResponse runs.
        If cont >= 10 Then MerlinResponse()
    End Sub

    ''' <summary>
    ''' Swaps slots 0 and 1, the same swap as D1_Click, then redraws and recounts.
    ''' </summary>
    Private Sub S2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S2.Click
        Dim A As Integer
        Dim temp As Integer

        Dim g As Graphics
        Dim objShape As C_Shape

        mossa += 1
        temp = NumList(1)
        NumList(1) = NumList(0)
        NumList(0) = temp

        g = PicReg.CreateGraphics
        g.Clear(Color.Silver)
        g.Dispose()
        cont = 0
        For A = 0 To 9
            objShape = New C_Shape
            objShape.daiShape(PicReg, A, NumList(A) + 1, Color.FromName(NomeColor(NumList(A))), Color.LightGray)
            objShape.Pos = A
            objShape.Valore = NumList(A)
            Select Case crescente
                Case False
                    If (objShape.Pos + objShape.Valore = 9) Then
                        cont += 1
                    End If
                Case True
                    If objShape.Pos = objShape.Valore Then
                        cont += 1
                    End If
            End Select
        Next
        ' Descending example: {9,8,7,6,5,4,3,2,1,0} gives Pos + Valore = 9 in every slot, so cont
        ' reaches 10.
        If cont >= 10 Then MerlinResponse()
    End Sub

    ''' <summary>
    ''' Swaps slots 1 and 2, then redraws and recounts.
    ''' </summary>
    Private Sub D2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim A As Integer
        Dim temp As Integer

        Dim g As Graphics
        Dim objShape As C_Shape

        mossa += 1
        temp = NumList(1)
        NumList(1) = NumList(2)
        NumList(2) = temp

        ' The Graphics object comes from CreateGraphics and is disposed right after clearing;
        ' C_Shape receives the PictureBox itself, not this object.
        g = PicReg.CreateGraphics
        g.Clear(Color.Silver)
        g.Dispose()
        cont = 0
        For A = 0 To 9
            objShape = New C_Shape
            objShape.daiShape(PicReg, A, NumList(A) + 1, Color.FromName(NomeColor(NumList(A))), Color.LightGray)
            objShape.Pos = A
            objShape.Valore = NumList(A)
            Select Case crescente
                Case False
                    If (objShape.Pos + objShape.Valore = 9) Then
                        cont += 1
                    End If
                Case True
                    If objShape.Pos = objShape.Valore Then
                        cont += 1
                    End If
            End Select
        Next
        If cont >= 10 Then MerlinResponse()
    End Sub
    ''' <summary>
    ''' Swaps slots 1 and 2, the same swap as D2_Click.
    ''' </summary>
    Private Sub S3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S3.Click
        Dim A As Integer
        Dim temp As Integer

        Dim g As Graphics
        Dim objShape As C_Shape

        ' Because mossa rises on every click, undoing a swap with the paired button still costs
        ' two moves.
        mossa += 1
        temp = NumList(1)
        NumList(1) = NumList(2)
        NumList(2) = temp

        g = PicReg.CreateGraphics
        g.Clear(Color.Silver)
        g.Dispose()
        cont = 0
        For A = 0 To 9
            objShape = New C_Shape
            objShape.daiShape(PicReg, A, NumList(A) + 1, Color.FromName(NomeColor(NumList(A))), Color.LightGray)
            objShape.Pos = A
            objShape.Valore = NumList(A)
            Select Case crescente
                Case False
                    If (objShape.Pos + objShape.Valore = 9) Then
                        cont += 1
                    End If
                Case True
                    If objShape.Pos = objShape.Valore Then
                        cont += 1
                    End If
            End Select
        Next
        If cont >= 10 Then MerlinResponse()
    End Sub
    ''' <summary>
    ''' Swaps slots 2 and 3, then redraws and recounts.
    ''' </summary>
    Private Sub D3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim A As Integer
        Dim temp As Integer

        Dim g As Graphics
        Dim objShape As C_Shape

        ' Swapping only neighbouring slots means any order of the ten values can be reached, as in
        ' a bubble sort.
        mossa += 1
        temp = NumList(2)
        NumList(2) = NumList(3)
        NumList(3) = temp

        g = PicReg.CreateGraphics
        g.Clear(Color.Silver)
        g.Dispose()
        cont = 0
        For A = 0 To 9
            objShape = New C_Shape
            objShape.daiShape(PicReg, A, NumList(A) + 1, Color.FromName(NomeColor(NumList(A))), Color.LightGray)
            objShape.Pos = A
            objShape.Valore = NumList(A)
            Select Case crescente
                Case False
                    If (objShape.Pos + objShape.Valore = 9) Then
                        cont += 1
                    End If
                Case True
                    If objShape.Pos = objShape.Valore Then
                        cont += 1
                    End If
            End Select
        Next
        If cont >= 10 Then MerlinResponse()
    End Sub
    ''' <summary>
    ''' Swaps slots 2 and 3, the same swap as D3_Click.
    ''' </summary>
    Private Sub S4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S4.Click
        Dim A As Integer
        Dim temp As Integer

        Dim g As Graphics
        Dim objShape As C_Shape

        mossa += 1
        temp = NumList(2)
        NumList(2) = NumList(3)
        NumList(3) = temp

        g = PicReg.CreateGraphics
        g.Clear(Color.Silver)
        g.Dispose()
        cont = 0
        For A = 0 To 9
            objShape = New C_Shape
            objShape.daiShape(PicReg, A, NumList(A) + 1, Color.FromName(NomeColor(NumList(A))), Color.LightGray)
            objShape.Pos = A
            objShape.Valore = NumList(A)
            Select Case crescente
                Case False
                    If (objShape.Pos + objShape.Valore = 9) Then
                        cont += 1
                    End If
                Case True
                    If objShape.Pos = objShape.Valore Then
                        cont += 1
                    End If
            End Select
        Next
        If cont >= 10 Then MerlinResponse()
    End Sub

    ''' <summary>
    ''' Swaps slots 3 and 4, then redraws and recounts.
    ''' </summary>
    Private Sub D4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim A As Integer
        Dim temp As Integer

        Dim g As Graphics
        Dim objShape As C_Shape

        mossa += 1
        temp = NumList(3)
        NumList(3) = NumList(4)
        NumList(4) = temp

        g = PicReg.CreateGraphics
        g.Clear(Color.Silver)
        g.Dispose()
        cont = 0
        ' A new C_Shape is created for every slot on every redraw; Pos and Valore are set after
        ' drawing and are only read by the match test below.
        For A = 0 To 9
            objShape = New C_Shape
            objShape.daiShape(PicReg, A, NumList(A) + 1, Color.FromName(NomeColor(NumList(A))), Color.LightGray)
            objShape.Pos = A
            objShape.Valore = NumList(A)
            Select Case crescente
                Case False
                    If (objShape.Pos + objShape.Valore = 9) Then
                        cont += 1
                    End If
                Case True
                    If objShape.Pos = objShape.Valore Then
                        cont += 1
                    End If
            End Select
        Next
        If cont >= 10 Then MerlinResponse()
    End Sub
    ''' <summary>
    ''' Swaps slots 3 and 4, the same swap as D4_Click.
    ''' </summary>
    Private Sub S5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S5.Click
        Dim A As Integer
        Dim temp As Integer

        Dim g As Graphics
        Dim objShape As C_Shape

        mossa += 1
        temp = NumList(3)
        NumList(3) = NumList(4)
        NumList(4) = temp

        g = PicReg.CreateGraphics
        g.Clear(Color.Silver)
        g.Dispose()
        cont = 0
        For A = 0 To 9
            objShape = New C_Shape
            objShape.daiShape(PicReg, A, NumList(A) + 1, Color.FromName(NomeColor(NumList(A))), Color.LightGray)
            objShape.Pos = A
            objShape.Valore = NumList(A)
            Select Case crescente
                Case False
                    If (objShape.Pos + objShape.Valore = 9) Then
                        cont += 1
                    End If
                Case True
                    If objShape.Pos = objShape.Valore Then
                        cont += 1
                    End If
            End Select
        Next
        If cont >= 10 Then MerlinResponse()
    End Sub
    ''' <summary>
    ''' Swaps slots 4 and 5, the middle pair, then redraws and recounts.
    ''' </summary>
    Private Sub D5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim A As Integer
        Dim temp As Integer

        Dim g As Graphics
        Dim objShape As C_Shape

        mossa += 1
        temp = NumList(4)
        NumList(4) = NumList(5)
        NumList(5) = temp

        g = PicReg.CreateGraphics
        g.Clear(Color.Silver)
        g.Dispose()
        cont = 0
        For A = 0 To 9
            objShape = New C_Shape
            objShape.daiShape(PicReg, A, NumList(A) + 1, Color.FromName(NomeColor(NumList(A))), Color.LightGray)
            objShape.Pos = A
            objShape.Valore = NumList(A)
            ' Because cont is recomputed over all ten slots, a swap that moves values out of place
            ' lowers the count as well as raising it.
            Select Case crescente
                Case False
                    If (objShape.Pos + objShape.Valore = 9) Then
                        cont += 1
                    End If
                Case True
                    If objShape.Pos = objShape.Valore Then
                        cont += 1
                    End If
            End Select
        Next
        If cont >= 10 Then MerlinResponse()
    End Sub
    ''' <summary>
    ''' Swaps slots 4 and 5, the same swap as D5_Click.
    ''' </summary>
    Private Sub S6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S6.Click
        Dim A As Integer
        Dim temp As Integer

        Dim g As Graphics
        Dim objShape As C_Shape

        mossa += 1
        temp = NumList(4)
        NumList(4) = NumList(5)
        NumList(5) = temp

        g = PicReg.CreateGraphics
        g.Clear(Color.Silver)
        g.Dispose()
        cont = 0
        For A = 0 To 9
            objShape = New C_Shape
            objShape.daiShape(PicReg, A, NumList(A) + 1, Color.FromName(NomeColor(NumList(A))), Color.LightGray)
            objShape.Pos = A
            objShape.Valore = NumList(A)
            Select Case crescente
                Case False
                    If (objShape.Pos + objShape.Valore = 9) Then
                        cont += 1
                    End If
                Case True
                    If objShape.Pos = objShape.Valore Then
                        cont += 1
                    End If
            End Select
        Next
        If cont >= 10 Then MerlinResponse()
    End Sub
    ''' <summary>
    ''' Swaps slots 5 and 6, then redraws and recounts.
    ''' </summary>
    Private Sub D6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim A As Integer
        Dim temp As Integer

        Dim g As Graphics
        Dim objShape As C_Shape

        mossa += 1
        temp = NumList(5)
        NumList(5) = NumList(6)
        NumList(6) = temp

        g = PicReg.CreateGraphics
        g.Clear(Color.Silver)
        g.Dispose()
        cont = 0
        For A = 0 To 9
            objShape = New C_Shape
            objShape.daiShape(PicReg, A, NumList(A) + 1, Color.FromName(NomeColor(NumList(A))), Color.LightGray)
            objShape.Pos = A
            objShape.Valore = NumList(A)
            Select Case crescente
                Case False
                    If (objShape.Pos + objShape.Valore = 9) Then
                        cont += 1
                    End If
                Case True
                    If objShape.Pos = objShape.Valore Then
                        cont += 1
                    End If
            End Select
        Next
        If cont >= 10 Then MerlinResponse()
    End Sub
    ''' <summary>
    ''' Swaps slots 5 and 6, the same swap as D6_Click.
    ''' </summary>
    Private Sub S7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S7.Click
        Dim A As Integer
        Dim temp As Integer

        Dim g As Graphics
        Dim objShape As C_Shape

        mossa += 1
        temp = NumList(5)
        NumList(5) = NumList(6)
        NumList(6) = temp

        g = PicReg.CreateGraphics
        g.Clear(Color.Silver)
        g.Dispose()
        cont = 0
        For A = 0 To 9
            objShape = New C_Shape
            objShape.daiShape(PicReg, A, NumList(A) + 1, Color.FromName(NomeColor(NumList(A))), Color.LightGray)
            objShape.Pos = A
            objShape.Valore = NumList(A)
            Select Case crescente
                Case False
                    If (objShape.Pos + objShape.Valore = 9) Then
                        cont += 1
                    End If
                Case True
                    If objShape.Pos = objShape.Valore Then
                        cont += 1
                    End If
            End Select
        Next
        If cont >= 10 Then MerlinResponse()
    End Sub
    ''' <summary>
    ''' Swaps slots 6 and 7, then redraws and recounts.
    ''' </summary>
    Private Sub D7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim A As Integer
        Dim temp As Integer

        Dim g As Graphics
        Dim objShape As C_Shape

        mossa += 1
        temp = NumList(6)
        NumList(6) = NumList(7)
        NumList(7) = temp

        g = PicReg.CreateGraphics
        g.Clear(Color.Silver)
        g.Dispose()
        cont = 0
        For A = 0 To 9
            objShape = New C_Shape
            objShape.daiShape(PicReg, A, NumList(A) + 1, Color.FromName(NomeColor(NumList(A))), Color.LightGray)
            objShape.Pos = A
            objShape.Valore = NumList(A)
            Select Case crescente
                Case False
                    If (objShape.Pos + objShape.Valore = 9) Then
                        cont += 1
                    End If
                Case True
                    If objShape.Pos = objShape.Valore Then
                        cont += 1
                    End If
            End Select
        Next
        If cont >= 10 Then MerlinResponse()
    End Sub
    ''' <summary>
    ''' Swaps slots 6 and 7, the same swap as D7_Click.
    ''' </summary>
    Private Sub S8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S8.Click
        Dim A As Integer
        Dim temp As Integer

        Dim g As Graphics
        Dim objShape As C_Shape

        mossa += 1
        temp = NumList(6)
        NumList(6) = NumList(7)
        NumList(7) = temp

        g = PicReg.CreateGraphics
        g.Clear(Color.Silver)
        g.Dispose()
        cont = 0
        For A = 0 To 9
            objShape = New C_Shape
            objShape.daiShape(PicReg, A, NumList(A) + 1, Color.FromName(NomeColor(NumList(A))), Color.LightGray)
            objShape.Pos = A
            objShape.Valore = NumList(A)
            Select Case crescente
                Case False
                    If (objShape.Pos + objShape.Valore = 9) Then
                        cont += 1
                    End If
                Case True
                    If objShape.Pos = objShape.Valore Then
                        cont += 1
                    End If
            End Select
        Next
        If cont >= 10 Then MerlinResponse()
    End Sub
    ''' <summary>
    ''' Swaps slots 7 and 8, then redraws and recounts.
    ''' </summary>
    Private Sub D8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim A As Integer
        Dim temp As Integer

        Dim g As Graphics
        Dim objShape As C_Shape

        mossa += 1
        temp = NumList(7)
        NumList(7) = NumList(8)
        NumList(8) = temp

        g = PicReg.CreateGraphics
        g.Clear(Color.Silver)
        g.Dispose()
        cont = 0
        For A = 0 To 9
            objShape = New C_Shape
            objShape.daiShape(PicReg, A, NumList(A) + 1, Color.FromName(NomeColor(NumList(A))), Color.LightGray)
            objShape.Pos = A
            objShape.Valore = NumList(A)
            Select Case crescente
                Case False
                    If (objShape.Pos + objShape.Valore = 9) Then
                        cont += 1
                    End If
                Case True
                    If objShape.Pos = objShape.Valore Then
                        cont += 1
                    End If
            End Select
        Next
        If cont >= 10 Then MerlinResponse()
    End Sub
    ''' <summary>
    ''' Swaps slots 7 and 8, the same swap as D8_Click.
    ''' </summary>
    Private Sub S9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S9.Click
        Dim A As Integer
        Dim temp As Integer

        Dim g As Graphics
        Dim objShape As C_Shape

        mossa += 1
        temp = NumList(7)
        NumList(7) = NumList(8)
        NumList(8) = temp

        g = PicReg.CreateGraphics
        g.Clear(Color.Silver)
        g.Dispose()
        cont = 0
        For A = 0 To 9
            objShape = New C_Shape
            objShape.daiShape(PicReg, A, NumList(A) + 1, Color.FromName(NomeColor(NumList(A))), Color.LightGray)
            objShape.Pos = A
            objShape.Valore = NumList(A)
            Select Case crescente
                Case False
                    If (objShape.Pos + objShape.Valore = 9) Then
                        cont += 1
                    End If
                Case True
                    If objShape.Pos = objShape.Valore Then
                        cont += 1
                    End If
            End Select
        Next
        If cont >= 10 Then MerlinResponse()
    End Sub
    ''' <summary>
    ''' Swaps slots 8 and 9, the last pair, then redraws and recounts.
    ''' </summary>
    Private Sub D9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim A As Integer
        Dim temp As Integer

        Dim g As Graphics
        Dim objShape As C_Shape

        mossa += 1
        temp = NumList(8)
        NumList(8) = NumList(9)
        NumList(9) = temp

        g = PicReg.CreateGraphics
        g.Clear(Color.Silver)
        g.Dispose()
        cont = 0
        For A = 0 To 9
            objShape = New C_Shape
            objShape.daiShape(PicReg, A, NumList(A) + 1, Color.FromName(NomeColor(NumList(A))), Color.LightGray)
            objShape.Pos = A
            objShape.Valore = NumList(A)
            Select Case crescente
                Case False
                    If (objShape.Pos + objShape.Valore = 9) Then
                        cont += 1
                    End If
                Case True
                    If objShape.Pos = objShape.Valore Then
                        cont += 1
                    End If
            End Select
        Next
        If cont >= 10 Then MerlinResponse()
    End Sub
    ''' <summary>
    ''' Swaps slots 8 and 9, the same swap as D9_Click; this is the highest pair any handler
    ''' touches.
    ''' </summary>
    Private Sub S10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S10.Click
        Dim A As Integer
        Dim temp As Integer

        Dim g As Graphics
        Dim objShape As C_Shape

        mossa += 1
        temp = NumList(8)
        NumList(8) = NumList(9)
        NumList(9) = temp

        g = PicReg.CreateGraphics
        g.Clear(Color.Silver)
        g.Dispose()
        cont = 0
        For A = 0 To 9
            objShape = New C_Shape
            objShape.daiShape(PicReg, A, NumList(A) + 1, Color.FromName(NomeColor(NumList(A))), Color.LightGray)
            objShape.Pos = A
            objShape.Valore = NumList(A)
            Select Case crescente
                Case False
                    If (objShape.Pos + objShape.Valore = 9) Then
                        cont += 1
                    End If
                Case True
                    If objShape.Pos = objShape.Valore Then
                        cont += 1
                    End If
            End Select
        Next
        ' MerlinResponse runs on every swap that leaves all ten slots in place, so further swaps
        ' that keep the solved order would call it again.
        If cont >= 10 Then MerlinResponse()
    End Sub


#End Region

End Class
