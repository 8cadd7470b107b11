<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives a real frmYahtzee through its own controls and Module1. Module1's state is global, so
''' each test starts from a new program's state, with the high-score file in a temporary place.
''' </summary>
Public Class GameTests
    Implements IDisposable

    ''' <summary>
    ''' The game window under test: the dialog answerer skips it, and Dispose disposes it.
    ''' </summary>
    Private Form As frmYahtzee
    ' What each dialog answered so far showed: its type, its texts and its message.
    Private ReadOnly Shown As New List(Of String)
    ''' <summary>
    ''' Texts to type into dialogs, in the order the dialogs open. Answer adds to it and each tick
    ''' takes one for every dialog that has a text box; when it is empty, a box keeps its current
    ''' text.
    ''' </summary>
    Private ReadOnly Answers As New Queue(Of String)
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread's message loop, so it still fires while the
    ''' game waits on a modal dialog. WithEvents lets the Handles clause of Answerer_Tick bind to
    ''' it.
    ''' </summary>
    Private WithEvents Answerer As New Timer With {.Interval = 100}

    ''' <summary>
    ''' Module1 keeps its state in shared globals, so every piece a test reads is reset here before
    ''' any form exists.
    ''' </summary>
    Public Sub New()
        ' GetTempFileName creates an empty file. Deleting it leaves a unique path with no file
        ' behind it, so the game starts as if it had never saved scores.
        HighScoreFile = Path.GetTempFileName()
        File.Delete(HighScoreFile)
        Array.Clear(HighScores, 0, HighScores.Length)
        Array.Clear(Dice, 0, 5)
        Array.Clear(HoldDice, 0, 5)
        Array.Clear(TotalTurns, 0, 2)
        Rolls = 0
        Throws = 0
        NumPlayers = 0
        PlayerIndex = 0
        ' The names are cleared after initializing, so any name a test sees comes from its own
        ' answers or assignments.
        sbInitializePlayers(True)
        Player(0).Name = Nothing
        Player(1).Name = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer stops first so that no tick answers a dialog while the form is being torn
        ' down.
        Answerer.Stop()
        If Form IsNot Nothing Then Form.Dispose()
        ' Lets Mono take the disposed window off the display, so no later test finds it there.
        Application.DoEvents()
        ' File.Delete does not throw when the file is absent, which covers tests that never save
        ' scores.
        File.Delete(HighScoreFile)
    End Sub

    Private Sub ShowForm()
        ' Show raises the form's Load before it returns. DoEvents then runs the pending messages,
        ' so the window is laid out before a test touches its controls.
        Form = New frmYahtzee
        Form.Show()
        Application.DoEvents()
    End Sub

    ' From now on each dialog that opens is answered: the next text is typed into its text box,
    ' where it has one, and it is confirmed with OK or closed.
    Private Sub Answer(ParamArray texts() As String)
        For Each answerText In texts
            Answers.Enqueue(answerText)
        Next
        ' Starting a running timer changes nothing. Answer() with no texts only switches on the
        ' closing of dialogs.
        Answerer.Start()
    End Sub

    Private Sub Answerer_Tick(sender As Object, e As EventArgs) Handles Answerer.Tick
        ' The list is copied because clicking OK or closing a dialog can take it out of OpenForms
        ' while the loop runs.
        For Each dialog In Application.OpenForms.Cast(Of Form)().ToList()
            If dialog Is Form OrElse Not dialog.Visible Then Continue For
            Dim controls = AllControls(dialog)
            ' Also reads the dialog's non-public string fields, so text the dialog keeps outside
            ' its controls is recorded as well.
            Dim fields = dialog.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).Where(Function(f) f.FieldType Is GetType(String))
            ' Each record reads "TypeName: control texts field values", joined by spaces. Tests
            ' check it with StartsWith on the type name and Contains on the text, and Shown.Last()
            ' is the latest dialog.
            Shown.Add(dialog.GetType().Name & ": " & String.Join(" ", controls.Select(Function(c) c.Text)) & " " &
                      String.Join(" ", fields.Select(Function(f) CStr(f.GetValue(dialog)))))
            ' Only the first text box, in the depth-first order of AllControls, receives the
            ' answer.
            Dim box = controls.OfType(Of TextBox)().FirstOrDefault()
            If box IsNot Nothing AndAlso Answers.Count > 0 Then box.Text = Answers.Dequeue()
            Dim ok = controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "OK")
            ' The match is on the exact text "OK". A dialog without such a button is simply
            ' closed.
            If ok IsNot Nothing Then ok.PerformClick() Else dialog.Close()
        Next
    End Sub

    ''' <summary>
    ''' Walks the tree depth first, adding each child before its own descendants.
    ''' </summary>
    Private Shared Function AllControls(parent As Control) As List(Of Control)
        Dim found As New List(Of Control)
        For Each child As Control In parent.Controls
            found.Add(child)
            found.AddRange(AllControls(child))
        Next
        Return found
    End Function

    ' Raises a control's own event as the mouse would, so that its Handles wiring runs.
    Private Shared Sub Raise(target As Control, name As String, Optional args As EventArgs = Nothing)
        ' OnClick, OnMouseMove and the like are protected methods on Control, so reflection is
        ' needed. Invoke dispatches virtually, so any override runs and the event reaches its
        ' handlers. A name that does not exist gives Nothing here, and the call then fails.
        GetType(Control).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {If(args, EventArgs.Empty)})
    End Sub

    Private Shared Sub MouseOver(target As Control)
        ' The pointer sits at 1,1 inside the control, with no button down, no clicks and no wheel
        ' movement.
        Raise(target, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0))
    End Sub

    Private Sub NewOnePlayerGame(name As String)
        ShowForm()
        ' The name is queued before the click because the menu handler asks for it in a dialog
        ' that the timer answers.
        Answer(name)
        Form.mnuOneplayer.PerformClick()
    End Sub

    ' Clicks Throw Dice and runs the dice timer until the dice settle.
    Private Sub ThrowDice()
        Form.btnThrowDice.PerformClick()
        ' Pumping messages lets tmrDice tick. The die animation is over once that timer turns
        ' itself off, and the assertion fails the test if it is still running after ten seconds.
        Dim deadline = Now.AddSeconds(10)
        Do While Form.tmrDice.Enabled And Now < deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.False(Form.tmrDice.Enabled)
    End Sub

    Private Shared Sub SetDice(ParamArray faces() As Short)
        ' Overwrites the global dice with the first five faces given, replacing whatever the last
        ' throw rolled.
        Array.Copy(faces, Dice, 5)
    End Sub

    Private Sub Score(category As Label, ParamArray faces() As Short)
        SetDice(faces)
        ' The category's Click handler scores the dice now in Dice.
        Raise(category, "OnClick")
    End Sub

    ' Fills all thirteen categories with 2,2,3,3,3, which scores 64 in all.
    Private Sub PlaySession()
        ' For 2,2,3,3,3 the upper section gives twos 4 and threes 9, a total of 13 with no bonus.
        ' The lower section gives three of a kind 13, full house 25 and chance 13, with the rest
        ' 0. That makes 13+13+25+13 = 64. Filling the thirteenth category ends the session.
        For Each category In {Form.lblOnesScore1, Form.lblTwosScore1, Form.lblThreesScore1, Form.lblFoursScore1,
                              Form.lblFivesScore1, Form.lblSixesScore1, Form.lblKind3Score2, Form.lblKind4Score2,
                              Form.lblFullhouseScore2, Form.lblSmallstraightScore2, Form.lblLargestraightScore2,
                              Form.lblYahtzeeScore2, Form.lblChanceScore2}
            Score(category, 2, 2, 3, 3, 3)
        Next
    End Sub

    <Fact>
    Public Sub Start_ShowsTheHighScoresReadFromTheFile()
        Player(0).Name = "Mira"
        Player(0).ScoreSession = 123
        ' Saves a one-entry table to the file, then empties the table in memory, so the list can
        ' only show this score if the game reads the file at start.
        sbProcessHighScores(False)
        Array.Clear(HighScores, 0, HighScores.Length)

        ShowForm()

        Assert.True(Form.Visible)
        ' Rank numbers are padded so that "  1." lines up with "10.", and an empty slot shows only
        ' its number.
        Assert.StartsWith("  1. 123 - Mira" & vbCrLf & "  2." & vbCrLf, Form.lblHighScores.Text)
        Assert.EndsWith(" 9." & vbCrLf & "10." & vbCrLf, Form.lblHighScores.Text)
    End Sub

    <Fact>
    Public Sub Start_WithAnUnreadableHighScoreFile_SaysSoAndOpens()
        File.WriteAllText(HighScoreFile, "not a score")
        ' Nothing is queued; the error message only needs to be dismissed. Single then proves that
        ' exactly one dialog appeared.
        Answer()

        ShowForm()

        Assert.Contains("Error reading highscore file!", Shown.Single())
        Assert.True(Form.Visible)
    End Sub

    ' Starts the game as the README does, in a process of its own on the same X display.
    Private Shared Function StartGame(folder As String) As Process
        ' Goes up four folders from the test output to the program's build output.
        Dim program = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "../../../../src/bin/Debug/net48/"))
        ' Starts the file named here with the quoted path of the .exe as its one argument. Both
        ' copies get the same working folder.
        Dim info As New ProcessStartInfo(program & "AlsaTor", """" & program & "AlsaTor.exe""") With {.WorkingDirectory = folder, .UseShellExecute = False}
        ' MONO_IOMAP=all has Mono resolve Windows-style paths, ignoring case and backslashes.
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(info)
    End Function

    ' Waits up to ten seconds for a shown window with this title and returns its id, or "" if none came.
    Private Shared Function FindWindow(title As String) As String
        Dim deadline = Now.AddSeconds(10)
        Do
            ' --onlyvisible skips hidden windows, and ^ and $ make the search match the whole
            ' title.
            Dim search = Process.Start(New ProcessStartInfo("xdotool", "search --onlyvisible --name ""^" & title & "$""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim found = search.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault()
            search.WaitForExit()
            ' Gives up after the ten-second deadline and returns ""; otherwise it searches again
            ' every 200 ms.
            If found IsNot Nothing Or Now > deadline Then Return If(found, "")
            Threading.Thread.Sleep(200)
        Loop
    End Function

    <Fact>
    Public Sub SecondCopy_SaysTheGameIsActiveAndEnds()
        ' A fresh folder with a random name, so the two copies share their working folder with
        ' nothing else.
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim first = StartGame(folder)
        Dim second As Process = Nothing
        Try
            ' The first copy's main window must be up before the second copy starts.
            Assert.NotEqual("", FindWindow("Ralmeno's Yahtzee for Obvavik - v.1.0"))
            second = StartGame(folder)

            ' The second copy shows a message box titled with MainTitle. Sending Return to it
            ' confirms the box.
            Dim message = FindWindow(MainTitle)
            Assert.NotEqual("", message)
            Process.Start("xdotool", "key --window " & message & " Return").WaitForExit()

            ' The second copy must exit within ten seconds while the first keeps running.
            Assert.True(second.WaitForExit(10000))
            Assert.False(first.HasExited)
        Finally
            ' Kills whatever copy is still alive and deletes the folder with its contents, whether
            ' or not the asserts passed.
            If second IsNot Nothing AndAlso Not second.HasExited Then second.Kill()
            If Not first.HasExited Then first.Kill()
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub NewGameOnePlayer_CutsLongNamesAndDefaultsEmptyOnes()
        ' A 22-character name is cut to its first 14 characters, and it also becomes the score
        ' group's caption.
        NewOnePlayerGame("Alexandrina Longfellow")

        Assert.Equal("Alexandrina Lo", Player(0).Name)
        Assert.Equal("Alexandrina Lo", Form.grpScore1.Text)
        Assert.True(Form.btnThrowDice.Enabled)
        Assert.Equal("Throws: 3", Form.lblCurrentThrow.Text)
        Assert.False(Form.lblScorePlayer2.Visible)

        ' An empty answer falls back to "Player 1".
        Answer("")
        Form.mnuOneplayer.PerformClick()

        Assert.Equal("Player 1", Player(0).Name)
    End Sub

    <Fact>
    Public Sub NewGameTwoPlayers_AlternatesSessions()
        ShowForm()
        ' The two answers go to the first and the second name prompt. The empty one becomes
        ' "Player 2".
        Answer("Ann", "")
        Form.mnuTwoplayer.PerformClick()
        Assert.Equal("Player 2", Player(1).Name)
        Assert.True(Form.lblScorePlayer2.Visible)

        ' After the first player fills all thirteen categories, the turn passes and the score
        ' group shows the next player's name.
        PlaySession()

        Assert.Contains("Next player is Player 2.", Shown.Last())
        Assert.Equal(1, PlayerIndex)
        Assert.Equal("Player 2", Form.grpScore1.Text)
        Assert.Equal(1, TotalTurns(0))

        PlaySession()

        Assert.Contains("Next player is Ann.", Shown.Last())
        Assert.Equal(0, PlayerIndex)
        Assert.Equal(64, Player(1).ScoreTotal)
        Assert.Equal(1, TotalTurns(1))
    End Sub

    <Fact>
    Public Sub ThrowDice_RollsAtMostThreeTimesAndEnablesThePicksOnceSettled()
        NewOnePlayerGame("Ann")

        ThrowDice()

        Assert.All(Dice, Sub(face) Assert.InRange(face, 1S, 6S))
        ' Dice(4) - 1 turns face 1..6 into an index 0..5, so the fifth picture must hold the very
        ' image object for that face.
        Assert.Same({Dice1, Dice2, Dice3, Dice4, Dice5, Dice6}(Dice(4) - 1), Form.picDice5.Image)
        Assert.Equal("Throws: 2", Form.lblCurrentThrow.Text)
        ' After the first throw the counter reads 2, the picks are enabled and a category can be
        ' scored.
        Assert.True(Form.btnThrowDice.Enabled And Form.picDice1.Enabled And Form.lblChanceScore2.Enabled)

        ThrowDice()
        ThrowDice()

        Assert.Equal("Throws: 0", Form.lblCurrentThrow.Text)
        ' After the third throw only scoring is left: throwing and holding are off, but the
        ' categories stay enabled.
        Assert.False(Form.btnThrowDice.Enabled Or Form.picDice1.Enabled)
        Assert.True(Form.lblChanceScore2.Enabled)
    End Sub

    <Fact>
    Public Sub HoldDie_KeepsItsValueUntilLetGo()
        NewOnePlayerGame("Ann")
        ThrowDice()
        ' Dice(2) is the third die, which picDice3 shows; the arrays count from 0 and the pictures
        ' from 1.
        Dim kept = Dice(2)

        Raise(Form.picDice3, "OnClick")
        ThrowDice()

        Assert.Equal(kept, Dice(2))
        Assert.Equal(BorderStyle.Fixed3D, Form.picDice3.BorderStyle)

        ' A second click lets the die go again and clears its border.
        Raise(Form.picDice3, "OnClick")

        Assert.False(HoldDice(2))
        Assert.Equal(BorderStyle.None, Form.picDice3.BorderStyle)
    End Sub

    <Fact>
    Public Sub Preview_ShowsTheScoreOfAnOpenCategoryUntilTheMouseLeaves()
        NewOnePlayerGame("Ann")
        ThrowDice()
        ' The dice are set after a real throw, so the categories are already enabled.
        SetDice(2, 2, 3, 3, 3)

        MouseOver(Form.lblFullhouseScore2)
        Assert.Equal("25", Form.lblFullhouseScore2.Text)

        Raise(Form.lblFullhouseScore2, "OnMouseLeave")
        Assert.Equal("0", Form.lblFullhouseScore2.Text)
        ' Previewing stores nothing: the category keeps -1, the value it has while not yet scored.
        Assert.Equal(-1, Player(0).Fullhouse)
    End Sub

    <Fact>
    Public Sub ScoreCategory_StoresItOnceAndStartsTheNextTurn()
        NewOnePlayerGame("Ann")
        ThrowDice()

        ' Threes counts only the threes, 3+3+3 = 9, and the upper total follows.
        Score(Form.lblThreesScore1, 3, 3, 5, 3, 1)

        Assert.Equal(9, Player(0).Threes)
        Assert.Equal(9, Player(0).ScoreSession)
        Assert.Equal("9", Form.lblThreesScore1.Text)
        Assert.Equal("9", Form.lblGrp1TotalScore1.Text)
        Assert.Equal({0S, 0S, 0S, 0S, 0S}, Dice)
        Assert.Equal("Throws: 3", Form.lblCurrentThrow.Text)
        Assert.False(Form.lblThreesScore1.Enabled)

        ' OnClick is invoked directly, even though the label is now disabled, so this checks that
        ' the handler itself keeps the first score.
        Score(Form.lblThreesScore1, 3, 3, 3, 3, 3)

        Assert.Equal(9, Player(0).Threes)
        Assert.Equal(9, Player(0).ScoreSession)
    End Sub

    <Fact>
    Public Sub UpperBonus_Adds35WhenTheUpperTotalReaches63()
        NewOnePlayerGame("Ann")
        ' Starting at 57, scoring one five gives 62, still short of 63, so Bonus stays -1. One
        ' more one gives 63 and a bonus of 35. The session counts only what was scored here:
        ' 5+1+35.
        Player(0).Grp1Total = 57

        Score(Form.lblFivesScore1, 5, 1, 2, 2, 2)
        Assert.Equal(-1, Player(0).Bonus)

        Score(Form.lblOnesScore1, 1, 2, 2, 2, 2)
        Assert.Equal(35, Player(0).Bonus)
        Assert.Equal(5 + 1 + 35, Player(0).ScoreSession)
        Assert.Equal("63", Form.lblGrp1TotalScore1.Text)
        Assert.Equal("35", Form.lblBonusScore1.Text)
    End Sub

    <Fact>
    Public Sub YahtzeeBonus_Adds100OnceForAFurtherYahtzee()
        NewOnePlayerGame("Ann")

        ' The first Yahtzee scores 50 but no bonus, and the chance of 1+2+3+4+6 adds 16.
        Score(Form.lblYahtzeeScore2, 4, 4, 4, 4, 4)
        Assert.Equal(0, Player(0).YahtzeeBonus)
        Score(Form.lblChanceScore2, 1, 2, 3, 4, 6)
        Assert.Equal(0, Player(0).YahtzeeBonus)

        ' A further Yahtzee scored as sixes gives 30 and a 100 bonus. The next one adds only its
        ' 25 as fives, for 221 in all.
        Score(Form.lblSixesScore1, 6, 6, 6, 6, 6)
        Assert.Equal(100, Player(0).YahtzeeBonus)
        Assert.Equal("100", Form.lblYahtzeeBonusScore2.Text)

        Score(Form.lblFivesScore1, 5, 5, 5, 5, 5)
        Assert.Equal(50 + 16 + 30 + 100 + 25, Player(0).ScoreSession)
    End Sub

    <Fact>
    Public Sub EndOfSession_AddsTheSessionToTheTotalAndStartsAnother()
        NewOnePlayerGame("Ann")

        PlaySession()

        Assert.Contains("Your session score is: 64.", Shown.Last())
        Assert.Equal(64, Player(0).ScoreTotal)
        Assert.Equal(1, TotalTurns(0))
        ' A new session resets every category to -1 and the session score to 0, while the total
        ' carries over.
        Assert.Equal(-1, Player(0).Ones)
        Assert.Equal(0, Player(0).ScoreSession)
        Assert.Contains("Total score: 64" & vbCrLf & "Current turn: 2", Form.lblScorePlayer1.Text)
        Assert.True(Form.btnThrowDice.Enabled)
    End Sub

    <Fact>
    Public Sub HighScores_ARankingSessionEntersTheListAndTheFile()
        ' The table holds 100, 90, ... 10. A 64 fits between 70 and 60 at rank 5, which pushes the
        ' last entry out, so 20 ends the list.
        For i = 0 To 9
            HighScores(i).Score = 100 - 10 * i
            HighScores(i).Name = "P" & i
        Next
        NewOnePlayerGame("Ann")

        PlaySession()

        Assert.Contains(" 4. 70 - P3" & vbCrLf & "  5. 64 - Ann" & vbCrLf & "  6. 60 - P4", Form.lblHighScores.Text)
        Assert.EndsWith("10. 20 - P8" & vbCrLf, Form.lblHighScores.Text)
        ' Reloading from an empty table shows that the file holds the new ranking.
        Array.Clear(HighScores, 0, HighScores.Length)
        sbProcessHighScores(True)
        Assert.Equal("Ann", HighScores(4).Name)
        Assert.Equal(64, HighScores(4).Score)
        Assert.Equal("P8", HighScores(9).Name)
    End Sub

    <Fact>
    Public Sub SixthSession_EndsTheGameNamingTheWinner()
        ShowForm()
        Answer("Ann", "Bob")
        Form.mnuTwoplayer.PerformClick()
        ' The second player plays a sixth session that ends the game. 200+64 = 264 is still below
        ' 300, so the first player wins, named in capitals.
        TotalTurns(0) = 6
        TotalTurns(1) = 5
        PlayerIndex = 1
        Player(0).ScoreTotal = 300
        Player(1).ScoreTotal = 200

        PlaySession()

        Assert.Contains("And the winner is..." & vbCrLf & vbCrLf & "ANN!", Shown.Last())
        Assert.Equal(264, Player(1).ScoreTotal)
        Assert.False(Form.btnThrowDice.Enabled)

        Answer("Cy")
        Form.mnuOneplayer.PerformClick()
        ' With five sessions done, the sixth ends the one-player game with its own message.
        TotalTurns(0) = 5

        PlaySession()

        Assert.Contains("Well done, Cy!", Shown.Last())
        Assert.False(Form.btnThrowDice.Enabled)
    End Sub

    <Fact>
    Public Sub Rules_OpensTheRulesDialog()
        ShowForm()
        Answer()

        Form.mnuRules.PerformClick()

        Dim dialog = Shown.Single()
        Assert.StartsWith("frmRules: ", dialog)
        ' Rules text held anywhere in the dialog's controls or string fields counts, since all of
        ' it is joined into the record.
        Assert.Contains("full house: 25", dialog)
        Assert.Contains("upper section (ones to sixes) reaches 63", dialog)
    End Sub

    <Fact>
    Public Sub About_NamesTheProgramAndItsVersion()
        ShowForm()
        Answer()

        Form.mnuAbout.PerformClick()

        Dim dialog = Shown.Single()
        Assert.StartsWith("frmAbout: ", dialog)
        ' The spaces around the title show it is a whole text of its own within the joined record.
        Assert.Contains(" " & MainTitle & " ", dialog)
    End Sub

    <Fact>
    Public Sub CalculateScore_ScoresEachCategoryAndItsMisses()
        ' Each case gives the faces, the category and the expected score. Small straight takes
        ' 4,2,3,2,1 despite the repeated 2, while five twos do not count as a full house.
        Dim cases = {
            ({3, 3, 5, 3, 1}, cThrees, 9), ({3, 3, 5, 3, 1}, cOnes, 1), ({3, 3, 5, 3, 1}, cSixes, 0),
            ({4, 4, 4, 2, 6}, cKind3, 20), ({4, 4, 2, 2, 6}, cKind3, 0),
            ({5, 1, 5, 5, 5}, cKind4, 21), ({4, 4, 4, 2, 6}, cKind4, 0),
            ({3, 2, 3, 2, 3}, cFullhouse, 25), ({1, 2, 2, 2, 3}, cFullhouse, 0), ({2, 2, 2, 2, 2}, cFullhouse, 0),
            ({6, 1, 3, 4, 5}, cSmallstraight, 30), ({4, 2, 3, 2, 1}, cSmallstraight, 30), ({1, 2, 3, 5, 6}, cSmallstraight, 0),
            ({6, 2, 5, 3, 4}, cLargestraight, 40), ({1, 2, 3, 4, 6}, cLargestraight, 0),
            ({4, 4, 4, 4, 4}, cYahtzee, 50), ({4, 4, 4, 4, 3}, cYahtzee, 0),
            ({1, 2, 3, 4, 6}, cChance, 16)}
        For Each c In cases
            SetDice(c.Item1.Select(Function(face) CShort(face)).ToArray())
            ' On failure the message names the faces and the category.
            Assert.True(c.Item3 = fcCalculateScore(c.Item2), String.Join(",", c.Item1) & " as " & c.Item2)
        Next
    End Sub

    <Fact>
    Public Sub HighScores_ATieRanksBelowAndTheFileIsEncoded()
        ' A new score equal to an existing one ranks below it.
        HighScores(0).Score = 50
        HighScores(0).Name = "First"
        Player(0).Name = "Second"
        Player(0).ScoreSession = 50

        sbProcessHighScores(False)

        Assert.Equal({"First", "Second"}, {HighScores(0).Name, HighScores(1).Name})
        ' The name does not appear as plain text in the file, but reading the file back restores
        ' both names and the score.
        Assert.DoesNotContain("Second", File.ReadAllText(HighScoreFile))
        Array.Clear(HighScores, 0, HighScores.Length)
        sbProcessHighScores(True)
        Assert.Equal({"First", "Second"}, {HighScores(0).Name, HighScores(1).Name})
        Assert.Equal(50, HighScores(1).Score)
    End Sub

End Class
