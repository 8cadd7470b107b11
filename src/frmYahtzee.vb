' Runs a one- or two-player Yahtzee game on a Windows form, using shared state that the methods
' here read and write: Dice, HoldDice, Throws, Rolls, Player, PlayerIndex, TotalTurns and
' HighScores. A throw starts tmrDice, whose ticks reroll every unheld die as an animation until
' cMaxRolls ticks have passed. The scoring labels are then enabled, so hovering previews a
' category and clicking scores it into the current Player entry. Each click calls sbUpdateScore,
' which adds bonuses, resets the dice and, once fcKeepPlaying reports no open categories, closes
' the session, switches players and may end the game. The menus set the player count and names and
' then call sbInitPlayField to reset players, dice, labels and turn counters for a new game.
Partial Public Class frmYahtzee

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Setup on startup. Randomize seeds Rnd from the system timer so each run throws different
    ''' dice. The labels are disabled and reset to "0" before sbProcessHighScores(True) runs and the
    ''' high-score list is drawn.
    ''' </summary>
    Private Sub frmYahtzee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' When fcPrevInstance reports another running copy, End stops the program right after the
        ' message, so none of the setup below runs.
        If fcPrevInstance() = True Then
            MsgBox("Ralmeno's Yahtzee is already active!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, MainTitle)
            End
        End If

        Randomize()
        sbInitializeLabels(False, True)
        sbProcessHighScores(True)
        sbShowHighScores()

        Me.Show()

    End Sub

    ''' <summary>
    ''' Starts one throw. The scoring labels and the dice are disabled while the dice roll, so
    ''' nothing can be scored or held mid-animation; tmrDice_Tick enables them again. Throws is
    ''' counted after the check, so the click that makes the last allowed throw still starts the
    ''' timer: with Throws at cMaxThrows - 1 the timer starts and Throws becomes cMaxThrows.
    ''' </summary>
    Private Sub btnThrowDice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThrowDice.Click
        sbInitializeLabels(False, False)
        btnThrowDice.Enabled = False
        sbEnableDice(False)
        ' The timer only starts while fewer than three throws have been made this turn.
        If Throws < cMaxThrows Then
            tmrDice.Enabled = True
        End If
        Throws = Throws + 1
    End Sub

    Private Sub btnThrowDice_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnThrowDice.MouseMove
        btnThrowDice.Cursor = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Each tick is one animation frame of a throw. Unheld dice get a new face and all five are
    ''' redrawn, while Rolls counts the frames. Int(6 * Rnd() + 1) always yields 1 to 6 because Rnd
    ''' returns at least 0 and less than 1; for example, Rnd 0.999 gives Int(6.994) = 6, and Rnd 0
    ''' gives 1.
    ''' </summary>
    Private Sub tmrDice_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDice.Tick

        Dim k As Short

        For k = 0 To 4
            If HoldDice(k) = False Then
                Dice(k) = CShort(Int((6 * Rnd()) + 1))
            End If
        Next k

        sbDrawDice()

        Rolls = Rolls + 1
        ' After cMaxRolls frames the throw is final. The button and the dice come back only while
        ' throws remain, so after the last throw the player has to pick a category; scoring then
        ' calls sbResetDice, which enables the button again. Rolls returns to 0 so that the next
        ' throw animates the same number of frames.
        If Rolls = cMaxRolls Then
            If Throws < cMaxThrows Then
                btnThrowDice.Enabled = True
                sbEnableDice(True)
            End If
            ' Throws was already incremented by the click, so this shows the throws still left
            ' this turn.
            lblCurrentThrow.Text = "Throws: " & cMaxThrows - Throws
            ' Enabling the scoring labels is what lets their MouseMove preview and Click scoring
            ' handlers fire for this throw, because a disabled control raises no mouse events.
            sbInitializeLabels(True, False)
            tmrDice.Enabled = False
            Rolls = 0
        End If

    End Sub

    ''' <summary>
    ''' Books a category that was just scored for PlayerIndex. Groupnr 1 is the Ones to Sixes group,
    ''' which also feeds Grp1Total and the bonus check; any other value adds to the session score
    ''' only. Amount is the value the Click handler has just stored. Only an Amount of 0 or more is
    ''' processed, so a negative Amount leaves totals, dice and turn state untouched.
    ''' </summary>
    Private Sub sbUpdateScore(ByVal Groupnr As Short, ByVal Amount As Short)

        Dim intFinishedPlayer As Short
        Dim LastTurnScore As Short
        Dim ResultMessage As String
        Dim ResultTitle As String

        If Amount > -1 Then

            ' The labels are disabled without a reset, which keeps the scored value on screen but
            ' blocks further clicks until the next throw finishes.
            sbInitializeLabels(False, False)
            'update score for current Player
            Player(PlayerIndex).ScoreSession += Amount

            If Groupnr = 1 Then
                Player(PlayerIndex).Grp1Total += Amount
                lblGrp1TotalScore1.Text = Player(PlayerIndex).Grp1Total
                'check if Player is eligible for a 35 bonus
                If Player(PlayerIndex).Bonus = -1 Then
                    ' This runs only while Bonus still holds -1. Whatever fcCheckBonus returns is
                    ' stored, so any other value stops the check for the rest of the session, and
                    ' only a result equal to cBonus is added to the session score and shown.
                    Player(PlayerIndex).Bonus = fcCheckBonus()
                    If Player(PlayerIndex).Bonus = cBonus Then
                        Player(PlayerIndex).ScoreSession += cBonus
                        lblBonusScore1.Text = cBonus
                        lblBonusScore1.BackColor = Color.LightGreen
                    End If
                End If
            End If

            ' The order of this block and the next matters. If YahtzeeBonus still holds -1 on the
            ' click that scores the Yahtzee itself, this block is skipped and the next one sets
            ' YahtzeeBonus to 0. From the following scoring click on, fcCheckYahtzeeBonus is
            ' asked. Swapping the two blocks would run the check on the very click that scored the
            ' Yahtzee.
            If Player(PlayerIndex).Yahtzee = 50 And Player(PlayerIndex).YahtzeeBonus = 0 Then
                Player(PlayerIndex).YahtzeeBonus = fcCheckYahtzeeBonus()
                ' As with the upper bonus, the result is stored even when it is not cYahtzeeBonus,
                ' and any stored value other than 0 keeps this check from running again.
                If Player(PlayerIndex).YahtzeeBonus = cYahtzeeBonus Then
                    Player(PlayerIndex).ScoreSession += cYahtzeeBonus
                    lblYahtzeeBonusScore2.Text = cYahtzeeBonus
                    lblYahtzeeBonusScore2.BackColor = Color.LightGreen
                End If
            End If

            If Player(PlayerIndex).Yahtzee = 50 And Player(PlayerIndex).YahtzeeBonus = -1 Then
                Player(PlayerIndex).YahtzeeBonus = 0
            End If

            'update scores
            Call sbShowScores()
            'reset
            Call sbResetDice()

            ' Any other result hands play back to the same player, with the dice already reset
            ' above.
            If fcKeepPlaying() = 0 Then 'if zero then no more pickings, the End
                Call sbProcessHighScores(False) 'Saves high scores only if necessary!
                'If TWO players then display end score and switch turns
                If NumPlayers = 1 Then
                    'first Player only
                    ResultMessage = Player(PlayerIndex).Name & "," & vbCrLf
                    ResultMessage = ResultMessage & "Your session score is: " & Player(PlayerIndex).ScoreSession & "."
                    ResultTitle = "Next Turn"
                    'Add session score to total score
                    Player(PlayerIndex).ScoreTotal += Player(PlayerIndex).ScoreSession
                    ' In one-player mode PlayerIndex stays 0, so only TotalTurns(0) counts
                    ' sessions.
                    TotalTurns(0) += 1
                    'store LastTurnScore for high score calculation
                    LastTurnScore = Player(PlayerIndex).ScoreSession
                Else
                    ' PlayerIndex is switched on the next lines, but the message and totals must
                    ' use the player whose session just ended.
                    intFinishedPlayer = PlayerIndex
                    'Switch players
                    If PlayerIndex = 0 Then
                        ' Each player's counter rises when that player's own session ends. Between
                        ' sessions TotalTurns(0) can therefore be one ahead of TotalTurns(1), for
                        ' example 3 and 2 while player two is playing.
                        PlayerIndex = 1
                        TotalTurns(0) += 1
                    Else
                        PlayerIndex = 0
                        TotalTurns(1) += 1
                    End If
                    ResultMessage = Player(intFinishedPlayer).Name & "," & vbCrLf
                    ResultMessage = ResultMessage & "Your session score is: " & Player(intFinishedPlayer).ScoreSession & "."
                    ResultMessage += vbCrLf & vbCrLf
                    ResultMessage = ResultMessage & "Next player is " & Player(PlayerIndex).Name & "."
                    ResultTitle = "Next Turn - Switch Players"
                    'Add session score to total score
                    Player(intFinishedPlayer).ScoreTotal += Player(intFinishedPlayer).ScoreSession
                    'store LastTurnScore for high score calculation
                    LastTurnScore = Player(intFinishedPlayer).ScoreSession
                End If
                'Update screen values
                Call sbShowScores()
                'update high Score list
                Call sbShowHighScores()
                ' And binds tighter than Or, so this reads (one player and TotalTurns(0) at the
                ' limit) or (two players and TotalTurns(1) at the limit). A two-player game is
                ' judged on player two's count, so it ends only after player two finishes the last
                ' round and both players have had cMaxTotalTurns sessions.
                If NumPlayers = 1 And TotalTurns(0) = cMaxTotalTurns Or NumPlayers = 2 And TotalTurns(1) = cMaxTotalTurns Then
                    Call sbInitializeLabels(False, True)
                    ' sbResetDice above has enabled the button, so it is disabled again here to
                    ' stop play after the final session. sbTheEnd receives the score of the
                    ' session that just ended.
                    btnThrowDice.Enabled = False
                    sbTheEnd(LastTurnScore)
                Else
                    'reset screen
                    Call sbInitializeLabels(False, True)
                    MsgBox(ResultMessage, MsgBoxStyle.Information, ResultTitle)
                    ' The caption is set after the message so that it names the player who throws
                    ' next.
                    grpScore1.Text = Player(PlayerIndex).Name
                End If
                ' This runs in both branches, only after ScoreTotal and the high-score list have
                ' taken the session score; sbShowScores then redraws the panels from the state it
                ' leaves.
                Call sbInitializePlayers(False)
                Call sbShowScores()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Starts a new game after a menu handler has set NumPlayers, PlayerIndex and the names.
    ''' TotalTurns is zeroed before sbShowScores so that both panels show turn 1. The throw counter
    ''' label starts at the full cMaxThrows.
    ''' </summary>
    Private Sub sbInitPlayField()

        Call sbInitializePlayers(True)
        Call sbResetDice()
        'Screen stuff
        grpScore1.Text = Player(0).Name
        Call sbInitializeLabels(False, True) 'reset labels
        TotalTurns(0) = 0
        TotalTurns(1) = 0
        Call sbShowScores() 'show scores
        btnThrowDice.Enabled = True
        lblCurrentThrow.Text = "Throws: " & cMaxThrows


    End Sub

    ''' <summary>
    ''' Switch decides whether the thirteen scoring labels accept mouse input, and this is how
    ''' scoring is blocked during a throw. When Reset is True, every label in grpScore1 whose name
    ''' starts with "lbl" and ends with "1", and every such label in grpScore2 ending with "2", is
    ''' set to "0" and LimeGreen. That also covers total and bonus labels with those endings. When
    ''' Reset is False, all texts are left alone.
    ''' </summary>
    Private Sub sbInitializeLabels(ByVal Switch As Boolean, ByVal Reset As Boolean)

        Dim ctrlAny As System.Windows.Forms.Control
        Dim LabelName(1) As String

        'Switch on or off on click behaviour of the label
        lblOnesScore1.Enabled = Switch
        lblTwosScore1.Enabled = Switch
        lblThreesScore1.Enabled = Switch
        lblFoursScore1.Enabled = Switch
        lblFivesScore1.Enabled = Switch
        lblSixesScore1.Enabled = Switch
        lblKind3Score2.Enabled = Switch
        lblKind4Score2.Enabled = Switch
        lblFullhouseScore2.Enabled = Switch
        lblSmallstraightScore2.Enabled = Switch
        lblLargestraightScore2.Enabled = Switch
        lblYahtzeeScore2.Enabled = Switch
        lblChanceScore2.Enabled = Switch

        For Each ctrlAny In grpScore1.Controls
            ' Every control in both groups needs a name of at least three characters, or Substring
            ' throws here.
            LabelName(0) = ctrlAny.Name.Substring(0, 3)
            LabelName(1) = ctrlAny.Name.Substring(ctrlAny.Name.Length - 1, 1)
            If LabelName(0) = "lbl" And LabelName(1) = "1" Then
                If Reset = True Then
                    ctrlAny.Text = "0"
                    ctrlAny.BackColor = Color.LimeGreen
                End If
            End If
        Next ctrlAny

        For Each ctrlAny In grpScore2.Controls
            LabelName(0) = ctrlAny.Name.Substring(0, 3)
            LabelName(1) = ctrlAny.Name.Substring(ctrlAny.Name.Length - 1, 1)
            If LabelName(0) = "lbl" And LabelName(1) = "2" Then
                If Reset = True Then
                    ctrlAny.Text = "0"
                    ctrlAny.BackColor = Color.LimeGreen
                End If
            End If
        Next ctrlAny

    End Sub

    ''' <summary>
    ''' Redraws both player panels from Player and TotalTurns. "Current turn" shows the number of
    ''' the next session, so TotalTurns 4 shows turn 5. At cMaxTotalTurns it shows the limit itself
    ''' instead of one past it, and any count above the limit is written back down to the limit in
    ''' TotalTurns.
    ''' </summary>
    Private Sub sbShowScores()

        Dim i As Short
        Dim FilterNextTurn(1) As Short

        For i = 0 To 1
            If TotalTurns(i) >= cMaxTotalTurns Then
                TotalTurns(i) = cMaxTotalTurns
                FilterNextTurn(i) = TotalTurns(i)
            Else
                FilterNextTurn(i) = TotalTurns(i) + 1
            End If
        Next i

        'update screen
        lblScorePlayer1.Text = Player(0).Name & vbCrLf & "Session score: " & Player(0).ScoreSession & vbCrLf & _
        "Total score: " & Player(0).ScoreTotal & vbCrLf & "Current turn: " & FilterNextTurn(0) & vbCrLf & "Total turns: " & _
        TotalTurns(0) & " of " & cMaxTotalTurns
        ' The second panel is filled even in one-player mode; the menu handler only hides it.
        lblScorePlayer2.Text = Player(1).Name & vbCrLf & "Session score: " & Player(1).ScoreSession & vbCrLf & _
               "Total score: " & Player(1).ScoreTotal & vbCrLf & "Current turn: " & FilterNextTurn(1) & vbCrLf & "Total turns: " & _
               TotalTurns(1) & " of " & cMaxTotalTurns

    End Sub

    ''' <summary>
    ''' Lists the first ten HighScores entries as ranks 1 to 10. An entry whose Score is 0 is shown
    ''' as an empty rank with no name.
    ''' </summary>
    Private Sub sbShowHighScores()

        Dim i As Short
        Dim sMargin As String = "  "

        lblHighScores.Text = ""

        For i = 0 To 9
            ' Ranks 1 to 9 get two leading spaces and rank 10 none, to offset the extra digit of
            ' "10".
            If i > 8 Then
                sMargin = ""
            End If
            If HighScores(i).Score = 0 Then
                lblHighScores.Text &= sMargin & CStr(i + 1) & "." & vbCrLf
            Else
                lblHighScores.Text = lblHighScores.Text & sMargin & CStr(i + 1) & ". " & HighScores(i).Score & " - " & HighScores(i).Name & vbCrLf
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Prepares the next turn. Throws goes back to 0, every die is cleared to 0 and released, the
    ''' borders are redrawn, and the dice are disabled so nothing can be held before the first
    ''' throw.
    ''' </summary>
    Private Sub sbResetDice()

        Dim k As Short

        'Once more
        btnThrowDice.Enabled = True
        Throws = 0
        'Unselect all dices
        For k = 0 To 4
            Dice(k) = 0
            HoldDice(k) = False
            sbSetDiceBorder(k)
        Next k
        sbEnableDice(False)
        'reset screen
        Me.picDice1.Image = Dice0
        Me.picDice2.Image = Dice0
        Me.picDice3.Image = Dice0
        Me.picDice4.Image = Dice0
        Me.picDice5.Image = Dice0
        lblCurrentThrow.Text = "Throws: " & cMaxThrows

    End Sub

    Private Sub sbEnableDice(ByVal Switch As Boolean)

        'Enable or disable dices
        picDice1.Enabled = Switch
        picDice2.Enabled = Switch
        picDice3.Enabled = Switch
        picDice4.Enabled = Switch
        picDice5.Enabled = Switch

    End Sub

    ''' <summary>
    ''' Shows the face image for each die holding 1 to 6. Any other value, such as the 0 left by
    ''' sbResetDice, leaves that picture unchanged.
    ''' </summary>
    Private Sub sbDrawDice()

        Select Case Dice(0)
            Case 1
                picDice1.Image = Dice1
            Case 2
                picDice1.Image = Dice2
            Case 3
                picDice1.Image = Dice3
            Case 4
                picDice1.Image = Dice4
            Case 5
                picDice1.Image = Dice5
            Case 6
                picDice1.Image = Dice6
        End Select

        Select Case Dice(1)
            Case 1
                picDice2.Image = Dice1
            Case 2
                picDice2.Image = Dice2
            Case 3
                picDice2.Image = Dice3
            Case 4
                picDice2.Image = Dice4
            Case 5
                picDice2.Image = Dice5
            Case 6
                picDice2.Image = Dice6
        End Select

        Select Case Dice(2)
            Case 1
                picDice3.Image = Dice1
            Case 2
                picDice3.Image = Dice2
            Case 3
                picDice3.Image = Dice3
            Case 4
                picDice3.Image = Dice4
            Case 5
                picDice3.Image = Dice5
            Case 6
                picDice3.Image = Dice6
        End Select

        Select Case Dice(3)
            Case 1
                picDice4.Image = Dice1
            Case 2
                picDice4.Image = Dice2
            Case 3
                picDice4.Image = Dice3
            Case 4
                picDice4.Image = Dice4
            Case 5
                picDice4.Image = Dice5
            Case 6
                picDice4.Image = Dice6
        End Select

        Select Case Dice(4)
            Case 1
                picDice5.Image = Dice1
            Case 2
                picDice5.Image = Dice2
            Case 3
                picDice5.Image = Dice3
            Case 4
                picDice5.Image = Dice4
            Case 5
                picDice5.Image = Dice5
            Case 6
                picDice5.Image = Dice6
        End Select

    End Sub

    ''' <summary>
    ''' Draws a 3D border around a held die and no border around a free one. An Index outside 0 to 4
    ''' changes nothing.
    ''' </summary>
    Private Sub sbSetDiceBorder(ByVal Index As Short)

        Select Case Index
            Case 0
                If HoldDice(Index) = True Then
                    picDice1.BorderStyle = BorderStyle.Fixed3D
                Else
                    picDice1.BorderStyle = BorderStyle.None
                End If
            Case 1
                If HoldDice(Index) = True Then
                    picDice2.BorderStyle = BorderStyle.Fixed3D
                Else
                    picDice2.BorderStyle = BorderStyle.None
                End If
            Case 2
                If HoldDice(Index) = True Then
                    picDice3.BorderStyle = BorderStyle.Fixed3D
                Else
                    picDice3.BorderStyle = BorderStyle.None
                End If
            Case 3
                If HoldDice(Index) = True Then
                    picDice4.BorderStyle = BorderStyle.Fixed3D
                Else
                    picDice4.BorderStyle = BorderStyle.None
                End If
            Case 4
                If HoldDice(Index) = True Then
                    picDice5.BorderStyle = BorderStyle.Fixed3D
                Else
                    picDice5.BorderStyle = BorderStyle.None
                End If
        End Select

    End Sub

    ''' <summary>
    ''' The border is drawn after sbHoldDice so that it shows HoldDice as sbHoldDice left it. Clicks
    ''' only arrive while sbEnableDice(True) is in effect, which means between the throws of a turn.
    ''' </summary>
    Private Sub picDice1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picDice1.Click
        sbHoldDice(0)
        sbSetDiceBorder(0)
    End Sub

    Private Sub picDice1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDice1.MouseMove
        picDice1.Cursor = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Same as the first die, for index 1; the third to fifth dice follow with indexes 2 to 4.
    ''' </summary>
    Private Sub picDice2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picDice2.Click
        sbHoldDice(1)
        sbSetDiceBorder(1)
    End Sub

    Private Sub picDice2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDice2.MouseMove
        picDice2.Cursor = Cursors.Hand
    End Sub

    Private Sub picDice3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picDice3.Click
        sbHoldDice(2)
        sbSetDiceBorder(2)
    End Sub

    Private Sub picDice3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDice3.MouseMove
        picDice3.Cursor = Cursors.Hand
    End Sub

    Private Sub picDice4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picDice4.Click
        sbHoldDice(3)
        sbSetDiceBorder(3)
    End Sub

    Private Sub picDice4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDice4.MouseMove
        picDice4.Cursor = Cursors.Hand
    End Sub

    Private Sub picDice5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picDice5.Click
        sbHoldDice(4)
        sbSetDiceBorder(4)
    End Sub

    Private Sub picDice5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDice5.MouseMove
        picDice5.Cursor = Cursors.Hand
    End Sub

    ''' <summary>
    ''' A category value of -1 means not yet scored. Only then is the score computed from the
    ''' current Dice, stored, marked LightGreen and passed to sbUpdateScore as group 1. A click on a
    ''' category that is already scored does nothing.
    ''' </summary>
    Private Sub lblOnesScore1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOnesScore1.Click
        If Player(PlayerIndex).Ones = -1 Then
            Player(PlayerIndex).Ones = fcCalculateScore(cOnes)
            lblOnesScore1.Text = Player(PlayerIndex).Ones
            lblOnesScore1.BackColor = Color.LightGreen
            Call sbUpdateScore(1, Player(PlayerIndex).Ones)
        End If
    End Sub

    ''' <summary>
    ''' While the category is open, hovering shows the score the current dice would give. Only the
    ''' label is written, not Player, so nothing is committed until Click.
    ''' </summary>
    Private Sub lblOnesScore1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblOnesScore1.MouseMove
        If Player(PlayerIndex).Ones = -1 Then
            lblOnesScore1.Text = fcCalculateScore(cOnes)
            lblOnesScore1.BackColor = Color.LightGreen
            lblOnesScore1.Cursor = Cursors.Hand
        Else
            lblOnesScore1.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Undoes the preview on an open category, restoring "0" and the LimeGreen open colour; a
    ''' scored category keeps its value.
    ''' </summary>
    Private Sub lblOnesScore1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblOnesScore1.MouseLeave
        If Player(PlayerIndex).Ones = -1 Then
            lblOnesScore1.Text = "0"
            lblOnesScore1.BackColor = Color.LimeGreen
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as Ones, through group 1, so the score counts toward Grp1Total and the bonus
    ''' check.
    ''' </summary>
    Private Sub lblTwosScore1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTwosScore1.Click
        If Player(PlayerIndex).Twos = -1 Then
            Player(PlayerIndex).Twos = fcCalculateScore(cTwos)
            lblTwosScore1.Text = Player(PlayerIndex).Twos
            lblTwosScore1.BackColor = Color.LightGreen
            Call sbUpdateScore(1, Player(PlayerIndex).Twos)
        End If
    End Sub

    ''' <summary>
    ''' Preview and restore work as they do for Ones, here and for every category below.
    ''' </summary>
    Private Sub lblTwosScore1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblTwosScore1.MouseMove
        If Player(PlayerIndex).Twos = -1 Then
            lblTwosScore1.Text = fcCalculateScore(cTwos)
            lblTwosScore1.BackColor = Color.LightGreen
            lblTwosScore1.Cursor = Cursors.Hand
        Else
            lblTwosScore1.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub lblTwosScore1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTwosScore1.MouseLeave
        If Player(PlayerIndex).Twos = -1 Then
            lblTwosScore1.Text = "0"
            lblTwosScore1.BackColor = Color.LimeGreen
        End If
    End Sub

    ''' <summary>
    ''' Group 1, like Ones and Twos.
    ''' </summary>
    Private Sub lblThreesScore1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblThreesScore1.Click
        If Player(PlayerIndex).Threes = -1 Then
            Player(PlayerIndex).Threes = fcCalculateScore(cThrees)
            lblThreesScore1.Text = Player(PlayerIndex).Threes
            lblThreesScore1.BackColor = Color.LightGreen
            Call sbUpdateScore(1, Player(PlayerIndex).Threes)
        End If
    End Sub

    Private Sub lblThreesScore1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblThreesScore1.MouseMove
        If Player(PlayerIndex).Threes = -1 Then
            lblThreesScore1.Text = fcCalculateScore(cThrees)
            lblThreesScore1.BackColor = Color.LightGreen
            lblThreesScore1.Cursor = Cursors.Hand
        Else
            lblThreesScore1.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub lblThreesScore1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblThreesScore1.MouseLeave
        If Player(PlayerIndex).Threes = -1 Then
            lblThreesScore1.Text = "0"
            lblThreesScore1.BackColor = Color.LimeGreen
        End If
    End Sub

    ''' <summary>
    ''' Group 1, like Ones and Twos.
    ''' </summary>
    Private Sub lblFoursScore1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFoursScore1.Click
        If Player(PlayerIndex).Fours = -1 Then
            Player(PlayerIndex).Fours = fcCalculateScore(cFours)
            lblFoursScore1.Text = Player(PlayerIndex).Fours
            lblFoursScore1.BackColor = Color.LightGreen
            Call sbUpdateScore(1, Player(PlayerIndex).Fours)
        End If
    End Sub

    Private Sub lblFoursScore1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblFoursScore1.MouseMove
        If Player(PlayerIndex).Fours = -1 Then
            lblFoursScore1.Text = fcCalculateScore(cFours)
            lblFoursScore1.BackColor = Color.LightGreen
            lblFoursScore1.Cursor = Cursors.Hand
        Else
            lblFoursScore1.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub lblFoursScore1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFoursScore1.MouseLeave
        If Player(PlayerIndex).Fours = -1 Then
            lblFoursScore1.Text = "0"
            lblFoursScore1.BackColor = Color.LimeGreen
        End If
    End Sub

    ''' <summary>
    ''' Group 1, like Ones and Twos.
    ''' </summary>
    Private Sub lblFivesScore1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFivesScore1.Click
        If Player(PlayerIndex).Fives = -1 Then
            Player(PlayerIndex).Fives = fcCalculateScore(cFives)
            lblFivesScore1.Text = Player(PlayerIndex).Fives
            lblFivesScore1.BackColor = Color.LightGreen
            Call sbUpdateScore(1, Player(PlayerIndex).Fives)
        End If
    End Sub

    Private Sub lblFivesScore1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblFivesScore1.MouseMove
        If Player(PlayerIndex).Fives = -1 Then
            lblFivesScore1.Text = fcCalculateScore(cFives)
            lblFivesScore1.BackColor = Color.LightGreen
            lblFivesScore1.Cursor = Cursors.Hand
        Else
            lblFivesScore1.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub lblFivesScore1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFivesScore1.MouseLeave
        If Player(PlayerIndex).Fives = -1 Then
            lblFivesScore1.Text = "0"
            lblFivesScore1.BackColor = Color.LimeGreen
        End If
    End Sub

    ''' <summary>
    ''' Group 1, the last category that feeds Grp1Total and the bonus check.
    ''' </summary>
    Private Sub lblSixesScore1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSixesScore1.Click
        If Player(PlayerIndex).Sixes = -1 Then
            Player(PlayerIndex).Sixes = fcCalculateScore(cSixes)
            lblSixesScore1.Text = Player(PlayerIndex).Sixes
            lblSixesScore1.BackColor = Color.LightGreen
            Call sbUpdateScore(1, Player(PlayerIndex).Sixes)
        End If
    End Sub

    Private Sub lblSixesScore1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSixesScore1.MouseMove
        If Player(PlayerIndex).Sixes = -1 Then
            lblSixesScore1.Text = fcCalculateScore(cSixes)
            lblSixesScore1.BackColor = Color.LightGreen
            lblSixesScore1.Cursor = Cursors.Hand
        Else
            lblSixesScore1.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub lblSixesScore1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSixesScore1.MouseLeave
        If Player(PlayerIndex).Sixes = -1 Then
            lblSixesScore1.Text = "0"
            lblSixesScore1.BackColor = Color.LimeGreen
        End If
    End Sub

    ''' <summary>
    ''' Group 2 starts here: lower categories add to the session score but never to Grp1Total or the
    ''' upper bonus.
    ''' </summary>
    Private Sub lblKind3Score2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblKind3Score2.Click
        If Player(PlayerIndex).Kind3 = -1 Then
            Player(PlayerIndex).Kind3 = fcCalculateScore(cKind3)
            lblKind3Score2.Text = Player(PlayerIndex).Kind3
            lblKind3Score2.BackColor = Color.LightGreen
            Call sbUpdateScore(2, Player(PlayerIndex).Kind3)
        End If
    End Sub

    Private Sub lblKind3Score2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblKind3Score2.MouseMove
        If Player(PlayerIndex).Kind3 = -1 Then
            lblKind3Score2.Text = fcCalculateScore(cKind3)
            lblKind3Score2.BackColor = Color.LightGreen
            lblKind3Score2.Cursor = Cursors.Hand
        Else
            lblKind3Score2.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub lblKind3Score2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblKind3Score2.MouseLeave
        If Player(PlayerIndex).Kind3 = -1 Then
            lblKind3Score2.Text = "0"
            lblKind3Score2.BackColor = Color.LimeGreen
        End If
    End Sub

    ''' <summary>
    ''' Group 2, like Kind3.
    ''' </summary>
    Private Sub lblKind4Score2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblKind4Score2.Click
        If Player(PlayerIndex).Kind4 = -1 Then
            Player(PlayerIndex).Kind4 = fcCalculateScore(cKind4)
            lblKind4Score2.Text = Player(PlayerIndex).Kind4
            lblKind4Score2.BackColor = Color.LightGreen
            Call sbUpdateScore(2, Player(PlayerIndex).Kind4)
        End If
    End Sub

    Private Sub lblKind4Score2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblKind4Score2.MouseMove
        If Player(PlayerIndex).Kind4 = -1 Then
            lblKind4Score2.Text = fcCalculateScore(cKind4)
            lblKind4Score2.BackColor = Color.LightGreen
            lblKind4Score2.Cursor = Cursors.Hand
        Else
            lblKind4Score2.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub lblKind4Score2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblKind4Score2.MouseLeave
        If Player(PlayerIndex).Kind4 = -1 Then
            lblKind4Score2.Text = "0"
            lblKind4Score2.BackColor = Color.LimeGreen
        End If
    End Sub

    ''' <summary>
    ''' Group 2, like Kind3.
    ''' </summary>
    Private Sub lblFullhouseScore2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFullhouseScore2.Click
        If Player(PlayerIndex).Fullhouse = -1 Then
            Player(PlayerIndex).Fullhouse = fcCalculateScore(cFullhouse)
            lblFullhouseScore2.Text = Player(PlayerIndex).Fullhouse
            lblFullhouseScore2.BackColor = Color.LightGreen
            Call sbUpdateScore(2, Player(PlayerIndex).Fullhouse)
        End If
    End Sub

    Private Sub lblFullhouseScore2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblFullhouseScore2.MouseMove
        If Player(PlayerIndex).Fullhouse = -1 Then
            lblFullhouseScore2.Text = fcCalculateScore(cFullhouse)
            lblFullhouseScore2.BackColor = Color.LightGreen
            lblFullhouseScore2.Cursor = Cursors.Hand
        Else
            lblFullhouseScore2.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub lblFullhouseScore2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFullhouseScore2.MouseLeave
        If Player(PlayerIndex).Fullhouse = -1 Then
            lblFullhouseScore2.Text = "0"
            lblFullhouseScore2.BackColor = Color.LimeGreen
        End If
    End Sub

    ''' <summary>
    ''' Group 2, like Kind3.
    ''' </summary>
    Private Sub lblSmallstraightScore2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSmallstraightScore2.Click
        If Player(PlayerIndex).Smallstraight = -1 Then
            Player(PlayerIndex).Smallstraight = fcCalculateScore(cSmallstraight)
            lblSmallstraightScore2.Text = Player(PlayerIndex).Smallstraight
            lblSmallstraightScore2.BackColor = Color.LightGreen
            Call sbUpdateScore(2, Player(PlayerIndex).Smallstraight)
        End If
    End Sub

    Private Sub lblSmallstraightScore2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSmallstraightScore2.MouseMove
        If Player(PlayerIndex).Smallstraight = -1 Then
            lblSmallstraightScore2.Text = fcCalculateScore(cSmallstraight)
            lblSmallstraightScore2.BackColor = Color.LightGreen
            lblSmallstraightScore2.Cursor = Cursors.Hand
        Else
            lblSmallstraightScore2.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub lblSmallstraightScore2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSmallstraightScore2.MouseLeave
        If Player(PlayerIndex).Smallstraight = -1 Then
            lblSmallstraightScore2.Text = "0"
            lblSmallstraightScore2.BackColor = Color.LimeGreen
        End If
    End Sub

    ''' <summary>
    ''' Group 2, like Kind3.
    ''' </summary>
    Private Sub lblLargestraightScore2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLargestraightScore2.Click
        If Player(PlayerIndex).Largestraight = -1 Then
            Player(PlayerIndex).Largestraight = fcCalculateScore(cLargestraight)
            lblLargestraightScore2.Text = Player(PlayerIndex).Largestraight
            lblLargestraightScore2.BackColor = Color.LightGreen
            Call sbUpdateScore(2, Player(PlayerIndex).Largestraight)
        End If
    End Sub

    Private Sub lblLargestraightScore2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblLargestraightScore2.MouseMove
        If Player(PlayerIndex).Largestraight = -1 Then
            lblLargestraightScore2.Text = fcCalculateScore(cLargestraight)
            lblLargestraightScore2.BackColor = Color.LightGreen
            lblLargestraightScore2.Cursor = Cursors.Hand
        Else
            lblLargestraightScore2.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub lblLargestraightScore2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLargestraightScore2.MouseLeave
        If Player(PlayerIndex).Largestraight = -1 Then
            lblLargestraightScore2.Text = "0"
            lblLargestraightScore2.BackColor = Color.LimeGreen
        End If
    End Sub

    ''' <summary>
    ''' Besides adding to the session score, the stored Yahtzee value matters to sbUpdateScore: only
    ''' a stored 50 arms the Yahtzee bonus and lets it be checked on later scoring clicks, while any
    ''' other value, such as 0, means the bonus is never checked.
    ''' </summary>
    Private Sub lblYahtzeeScore2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblYahtzeeScore2.Click
        If Player(PlayerIndex).Yahtzee = -1 Then
            Player(PlayerIndex).Yahtzee = fcCalculateScore(cYahtzee)
            lblYahtzeeScore2.Text = Player(PlayerIndex).Yahtzee
            lblYahtzeeScore2.BackColor = Color.LightGreen
            Call sbUpdateScore(2, Player(PlayerIndex).Yahtzee)
        End If
    End Sub

    Private Sub lblYahtzeeScore2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblYahtzeeScore2.MouseMove
        If Player(PlayerIndex).Yahtzee = -1 Then
            lblYahtzeeScore2.Text = fcCalculateScore(cYahtzee)
            lblYahtzeeScore2.BackColor = Color.LightGreen
            lblYahtzeeScore2.Cursor = Cursors.Hand
        Else
            lblYahtzeeScore2.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub lblYahtzeeScore2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblYahtzeeScore2.MouseLeave
        If Player(PlayerIndex).Yahtzee = -1 Then
            lblYahtzeeScore2.Text = "0"
            lblYahtzeeScore2.BackColor = Color.LimeGreen
        End If
    End Sub

    ''' <summary>
    ''' Group 2, like Kind3.
    ''' </summary>
    Private Sub lblChanceScore2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblChanceScore2.Click
        If Player(PlayerIndex).Chance = -1 Then
            Player(PlayerIndex).Chance = fcCalculateScore(cChance)
            lblChanceScore2.Text = Player(PlayerIndex).Chance
            lblChanceScore2.BackColor = Color.LightGreen
            Call sbUpdateScore(2, Player(PlayerIndex).Chance)
        End If
    End Sub

    Private Sub lblChanceScore2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblChanceScore2.MouseMove
        If Player(PlayerIndex).Chance = -1 Then
            lblChanceScore2.Text = fcCalculateScore(cChance)
            lblChanceScore2.BackColor = Color.LightGreen
            lblChanceScore2.Cursor = Cursors.Hand
        Else
            lblChanceScore2.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub lblChanceScore2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblChanceScore2.MouseLeave
        If Player(PlayerIndex).Chance = -1 Then
            lblChanceScore2.Text = "0"
            lblChanceScore2.BackColor = Color.LimeGreen
        End If
    End Sub

    ''' <summary>
    ''' Starts a one-player game. InputBox returns an empty string when cancelled, so cancelling
    ''' also gives DefaultName(0). A name longer than NameLen is cut to its first NameLen
    ''' characters.
    ''' </summary>
    Private Sub mnuOneplayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOneplayer.Click
        Dim sQuestion As String
        NumPlayers = 1
        ' PlayerIndex is set before sbInitPlayField so that play starts with Player(0), whose name
        ' captions the score group.
        PlayerIndex = 0
        'Ask Player name
        sQuestion = "Player one, please enter your name:" & vbCrLf & "(if you omit your name, 'Player 1' will be used instead)"
        Player(0).Name = InputBox(sQuestion, MainTitle)
        If Len(Player(0).Name) > NameLen Then 'Cut name if too long
            Player(0).Name = Player(0).Name.Substring(0, NameLen)
        ElseIf Player(0).Name = "" Then 'Check if default name has to be used
            Player(0).Name = DefaultName(0)
        End If
        Call sbInitPlayField() 'Start game
        ' The second panel is hidden after sbInitPlayField has filled it.
        lblScorePlayer2.Visible = False
    End Sub

    ''' <summary>
    ''' Applies the same name rules to both players, using DefaultName(1) for the second. The second
    ''' panel is made visible again in case an earlier one-player game hid it.
    ''' </summary>
    Private Sub mnuTwoplayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTwoplayer.Click
        Dim sQuestion(1) As String

        NumPlayers = 2
        PlayerIndex = 0

        'Ask Player names 
        sQuestion(0) = "Player one, please enter your name:" & vbCrLf & "(if you omit your name, 'Player 1' will be used instead)"
        sQuestion(1) = "Player two, please enter your name:" & vbCrLf & "(if you omit your name, 'Player 2' will be used instead)"
        Player(0).Name = InputBox(sQuestion(0), MainTitle)
        If Len(Player(0).Name) > NameLen Then 'Cut name if too long
            Player(0).Name = Player(0).Name.Substring(0, NameLen)
        ElseIf Player(0).Name = "" Then 'Check if default name has to be used
            Player(0).Name = DefaultName(0)
        End If
        Player(1).Name = InputBox(sQuestion(1), MainTitle)
        If Len(Player(1).Name) > NameLen Then 'Cut name if too long
            Player(1).Name = Player(1).Name.Substring(0, NameLen)
        ElseIf Player(1).Name = "" Then 'Check if default name has to be used
            Player(1).Name = DefaultName(1)
        End If
        Call sbInitPlayField() 'Start game
        lblScorePlayer2.Visible = True
    End Sub

    Private Sub mnuRules_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRules.Click
        Dim frm As frmRules
        frm = New frmRules
        ' ShowDialog keeps the game form blocked until the rules window is closed.
        frm.ShowDialog()
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim frm As frmAbout
        frm = New frmAbout
        ' ShowDialog keeps the game form blocked until the about window is closed.
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' End stops the program at once, without raising the form's closing events.
    ''' </summary>
    Private Sub mnuQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuit.Click
        End
    End Sub

End Class
