' Holds the shared state and scoring rules for a two-seat dice game, and reads and writes an
' encoded high-score file. Dice faces are loaded from embedded resources when the module
' initializes. The five-value Dice array, the HoldDice flags and the Player records are shared by
' every routine here. A category score of -1 means "not yet filled": sbInitializePlayers sets it,
' fcKeepPlaying tests for it, and the bonus functions return it when nothing is earned.
' fcCalculateScore reads Dice directly. sbProcessHighScores keeps the ten-entry table in
' descending order and rewrites the whole file on each save.
Option Explicit On
Imports System.Drawing.Bitmap
Imports System.IO

Module Module1

    ''' <summary>
    ''' One player's score sheet, with one Short per scoring category plus running totals; the
    ''' categories hold -1 until they are scored.
    ''' </summary>
    Structure structPlayer
        Dim Name As String
        Dim Ones As Short
        Dim Twos As Short
        Dim Threes As Short
        Dim Fours As Short
        Dim Fives As Short
        Dim Sixes As Short
        Dim Grp1Total As Short
        Dim Bonus As Short
        Dim Kind3 As Short
        Dim Kind4 As Short
        Dim Fullhouse As Short
        Dim Smallstraight As Short
        Dim Largestraight As Short
        Dim Yahtzee As Short
        Dim Chance As Short
        Dim YahtzeeBonus As Short
        Dim ScoreSession As Short
        Dim ScoreTotal As Short
    End Structure

    ''' <summary>
    ''' One high-score entry, as read from and written to the high-score file.
    ''' </summary>
    Structure hScores
        Dim Score As Short
        Dim Name As String
    End Structure

    '********************** V A R I A B L E S ********************

    'Resources (Bitmaps)
    Public myAssembly As System.Reflection.Assembly = _
             System.Reflection.Assembly.GetExecutingAssembly()
    ''' <summary>
    ''' Each stream stays referenced next to its Bitmap, because GDI+ needs the source stream to
    ''' remain open for as long as the Bitmap is used.
    ''' </summary>
    Public myStream0 As Stream = myAssembly.GetManifestResourceStream("AlsaTor.Dice0.jpg")
    Public Dice0 As Bitmap = New Bitmap(myStream0)
    Public myStream1 As Stream = myAssembly.GetManifestResourceStream("AlsaTor.Dice1.jpg")
    Public Dice1 As Bitmap = New Bitmap(myStream1)
    Public myStream2 As Stream = myAssembly.GetManifestResourceStream("AlsaTor.Dice2.jpg")
    Public Dice2 As Bitmap = New Bitmap(myStream2)
    Public myStream3 As Stream = myAssembly.GetManifestResourceStream("AlsaTor.Dice3.jpg")
    Public Dice3 As Bitmap = New Bitmap(myStream3)
    Public myStream4 As Stream = myAssembly.GetManifestResourceStream("AlsaTor.Dice4.jpg")
    Public Dice4 As Bitmap = New Bitmap(myStream4)
    Public myStream5 As Stream = myAssembly.GetManifestResourceStream("AlsaTor.Dice5.jpg")
    Public Dice5 As Bitmap = New Bitmap(myStream5)
    Public myStream6 As Stream = myAssembly.GetManifestResourceStream("AlsaTor.Dice6.jpg")
    Public Dice6 As Bitmap = New Bitmap(myStream6)

    ''' <summary>
    ''' Current face values of the five dice, indexed 0 to 4; fcCalculateScore and
    ''' fcCheckYahtzeeBonus read only this array.
    ''' </summary>
    Public Dice(4) As Short
    ''' <summary>
    ''' One flag per die, flipped by sbHoldDice.
    ''' </summary>
    Public HoldDice(4) As Boolean
    Public Rolls As Short = 0
    Public Throws As Short = 0
    Public TotalTurns(1) As Short
    Public HighScores(10) As hScores
    ''' <summary>
    ''' Two score sheets; PlayerIndex selects the one that fcCheckBonus, fcKeepPlaying and the
    ''' high-score save work on.
    ''' </summary>
    Public Player(1) As structPlayer
    Public NumPlayers As Short = 0 '1 = run with 1 player. 2 = run with 2 players
    Public PlayerIndex As Short 'Current player index. Use this if NumPlayers = 2
    Public NameLen As Short = 14
    Public MainTitle As String = "Ralmeno's Yahtzee for Mira - v.1.0"
    ''' <summary>
    ''' Resolved once, from the current directory at module initialization, not at save time.
    ''' </summary>
    Public HighScoreFile As String = CurDir() & "\hscore.dat"
    ''' <summary>
    ''' Each character of the high-score file is stored as its character code XORed with this value;
    ''' the read branch applies the same XOR to undo it.
    ''' </summary>
    Public EncryptCode As Short = 1978

    '********************** C O N S T A N T S ********************
    Public Const cMaxRolls = 10                             'Number of rolls (timer ticks) in one throw
    Public Const cMaxThrows = 3                             'Maximum number of throws before skip
    Public Const cMaxTotalTurns = 6                         'Number of turns each player plays in a game
    ''' <summary>
    ''' The upper-section labels equal the face values, so fcCalculateScore compares dice to the
    ''' label directly and adds the label per match.
    ''' </summary>
    Public Const cOnes = 1
    Public Const cTwos = 2
    Public Const cThrees = 3
    Public Const cFours = 4
    Public Const cFives = 5
    Public Const cSixes = 6
    Public Const cKind3 = 7
    Public Const cKind4 = 8
    Public Const cFullhouse = 9
    Public Const cSmallstraight = 10
    Public Const cLargestraight = 11
    Public Const cYahtzee = 12
    Public Const cChance = 13
    Public Const cBonusLevel = 63
    Public Const cBonus = 35
    Public Const cYahtzeeBonus = 100
    Public DefaultName() As String = {"Player 1", "Player 2"}

    '******************** S U B s / F U N C T I O N S ***************

    Public Sub sbInitializeResource()

    End Sub

    ''' <summary>
    ''' Sets every category to -1 so that fcKeepPlaying sees it as open. Session totals are reset to
    ''' 0, and the running ScoreTotal is cleared only when AllItems is True, so it carries across
    ''' sessions otherwise.
    ''' </summary>
    Public Sub sbInitializePlayers(ByVal AllItems As Boolean)
        Dim lIndex As Short

        For lIndex = 0 To 1
            Player(lIndex).Ones = -1
            Player(lIndex).Twos = -1
            Player(lIndex).Threes = -1
            Player(lIndex).Fours = -1
            Player(lIndex).Fives = -1
            Player(lIndex).Sixes = -1
            Player(lIndex).Kind3 = -1
            Player(lIndex).Kind4 = -1
            Player(lIndex).Fullhouse = -1
            Player(lIndex).Smallstraight = -1
            Player(lIndex).Largestraight = -1
            Player(lIndex).Yahtzee = -1
            Player(lIndex).Chance = -1
            Player(lIndex).YahtzeeBonus = -1
            Player(lIndex).ScoreSession = 0
            Player(lIndex).Grp1Total = 0
            Player(lIndex).Bonus = -1
            If AllItems Then Player(lIndex).ScoreTotal = 0
        Next lIndex

    End Sub

    ''' <summary>
    ''' Flips the hold flag for one die; Index must be 0 to 4.
    ''' </summary>
    Public Sub sbHoldDice(ByVal Index As Short)

        If Not HoldDice(Index) Then
            HoldDice(Index) = True
        Else
            HoldDice(Index) = False
        End If

    End Sub

    ''' <summary>
    ''' Returns 0 when the dice do not qualify for the category, and the category's points when they
    ''' do.
    ''' </summary>
    Public Function fcCalculateScore(ByVal cLabel As Short) As Short
        'This function will check the validity of the option inside Score form
        'and calculate the score based on the rules of the game

        Dim CalcScore As Short
        Dim Success As Boolean
        Dim SumDice As Boolean
        Dim IntArray(4), IntDice(4) As Short
        Dim IntIndex, IntDupCount As Short
        Dim ValidStr(3) As String

        CalcScore = 0
        SumDice = False
        Success = False
        'Copy Dice() variables to IntVariable() for sorting ACTIONS
        If cLabel = cKind3 Or cLabel = cKind4 Or cLabel = cFullhouse Or cLabel = cSmallstraight Or cLabel = cLargestraight Or cLabel = cYahtzee Then
            ' Sorting a copy leaves Dice unchanged for the sums added later.
            Array.Copy(Dice, IntArray, 5)
            Array.Sort(IntArray)
            'Populate IntDice with 1's
            For IntIndex = 0 To 4
                IntDice(IntIndex) = 1
            Next
            'Duplicate counter
            For IntIndex = 0 To 3
                If IntArray(IntIndex) = IntArray(IntIndex + 1) Then
                    IntDice(IntDupCount) += 1
                Else
                    IntDupCount += 1
                End If
            Next
        End If

        Select Case cLabel
            ' Adds the label once per matching die; for example, dice 2,2,5,2,6 for label 2 give
            ' 6.
            Case cOnes To cSixes
                For IntIndex = 0 To 4
                    If Dice(IntIndex) = cLabel Then
                        CalcScore += cLabel
                        Success = True
                    End If
                Next
            ' Any run of three or more qualifies, and the score is the sum of all five dice, added
            ' below through SumDice.
            Case cKind3
                For IntIndex = 0 To 4
                    If IntDice(IntIndex) >= 3 Then
                        SumDice = True
                        Success = True
                        Exit For
                    End If
                Next
            Case cKind4
                For IntIndex = 0 To 4
                    If IntDice(IntIndex) >= 4 Then
                        SumDice = True
                        Success = True
                        Exit For
                    End If
                Next
            Case cFullhouse
                ' A full house is exactly two runs of sizes 2 and 3 in either order, so five equal
                ' dice (IntDice(0) = 5) do not qualify.
                If (IntDice(0) = 2 And IntDice(1) = 3) Or (IntDice(0) = 3 And IntDice(1) = 2) Then
                    CalcScore = 25
                    Success = True
                End If
            Case cSmallstraight
                ' Builds a string of the distinct sorted values. For example, 1,2,3,3,4 yields
                ' "1234", which contains "1234" and scores 30; duplicates are skipped so they
                ' cannot break a sequence.
                For IntIndex = 0 To 3
                    If IntArray(IntIndex) <> IntArray(IntIndex + 1) Then
                        ValidStr(0) = ValidStr(0) & IntArray(IntIndex)
                    End If
                Next
                ValidStr(0) = ValidStr(0) & IntArray(4)
                ValidStr(1) = "1234"
                ValidStr(2) = "2345"
                ValidStr(3) = "3456"
                For IntIndex = 1 To 3
                    If InStr(ValidStr(0), ValidStr(IntIndex)) > 0 Then
                        CalcScore = 30
                        Success = True
                        Exit For
                    End If
                Next
            Case cLargestraight
                ' Every adjacent pair must rise by exactly one; the first gap leaves the Select
                ' with Success still False, so the result is 0.
                For IntIndex = 0 To 3
                    If IntArray(IntIndex + 1) <> IntArray(IntIndex) + 1 Then
                        Exit Select
                    End If
                Next
                CalcScore = 40
                Success = True
            Case cYahtzee
                ' With all five dice equal there is one run, so the first slot counts 5.
                If IntDice(0) = 5 Then
                    CalcScore = 50
                    Success = True
                End If
            Case cChance
                SumDice = True
                Success = True
        End Select

        ' Shared by three-of-a-kind, four-of-a-kind and chance, which all score the face total.
        If SumDice Then
            For IntIndex = 0 To 4
                CalcScore += Dice(IntIndex)
            Next
        End If
        ' Guarantees a 0 result whenever no rule matched, whatever was accumulated.
        If Not Success Then
            CalcScore = 0
        End If

        Return CalcScore

    End Function

    ''' <summary>
    ''' Returns 35 once the current player's upper-section total reaches 63; otherwise it returns
    ''' -1, the "not filled" marker.
    ''' </summary>
    Public Function fcCheckBonus() As Short

        If Player(PlayerIndex).Grp1Total >= cBonusLevel Then
            Return cBonus
        Else
            Return -1
        End If

    End Function

    ''' <summary>
    ''' Counts adjacent equal pairs in the sorted dice, starting from 1, so a count of 5 means all
    ''' five faces match; for example, 4,4,4,4,4 gives 1+4 = 5. Returns 100, or -1 otherwise.
    ''' </summary>
    Public Function fcCheckYahtzeeBonus() As Short
        Dim IntIndex, IntDupCount As Short
        Dim IntArray(4) As Short

        IntDupCount = 1
        Array.Copy(Dice, IntArray, 5)
        Array.Sort(IntArray)
        For IntIndex = 0 To 3
            If IntArray(IntIndex) = IntArray(IntIndex + 1) Then
                IntDupCount += 1
            End If
        Next

        If IntDupCount = 5 Then
            Return cYahtzeeBonus
        Else
            Return -1
        End If

    End Function

    ''' <summary>
    ''' Returns True while any category of the current player still holds -1, that is, while some
    ''' category is still open.
    ''' </summary>
    Public Function fcKeepPlaying() As Boolean
        Dim Keeprolling As Boolean

        Keeprolling = False
        If Player(PlayerIndex).Ones = -1 Then
            Keeprolling = True
        End If
        If Player(PlayerIndex).Twos = -1 Then
            Keeprolling = True
        End If
        If Player(PlayerIndex).Threes = -1 Then
            Keeprolling = True
        End If
        If Player(PlayerIndex).Fours = -1 Then
            Keeprolling = True
        End If
        If Player(PlayerIndex).Fours = -1 Then
            Keeprolling = True
        End If
        If Player(PlayerIndex).Fives = -1 Then
            Keeprolling = True
        End If
        If Player(PlayerIndex).Sixes = -1 Then
            Keeprolling = True
        End If
        If Player(PlayerIndex).Kind3 = -1 Then
            Keeprolling = True
        End If
        If Player(PlayerIndex).Kind4 = -1 Then
            Keeprolling = True
        End If
        If Player(PlayerIndex).Fullhouse = -1 Then
            Keeprolling = True
        End If
        If Player(PlayerIndex).Smallstraight = -1 Then
            Keeprolling = True
        End If
        If Player(PlayerIndex).Largestraight = -1 Then
            Keeprolling = True
        End If
        If Player(PlayerIndex).Yahtzee = -1 Then
            Keeprolling = True
        End If
        If Player(PlayerIndex).Chance = -1 Then
            Keeprolling = True
        End If

        Return Keeprolling

    End Function

    ''' <summary>
    ''' With fRead True, loads up to ten entries from the file when it exists; otherwise it inserts
    ''' the current player's session score into the table and rewrites the file. Any error shows a
    ''' message box, and the file number from FreeFile is closed in every case.
    ''' </summary>
    Public Sub sbProcessHighScores(ByVal fRead As Boolean)
        Dim BufferStr As String
        Dim IntScore, IntIndex, IntSub1, BufferLen As Short
        Dim success As Boolean
        Dim HighScoreF As Integer
        Dim BufferCh As Char

        HighScoreF = FreeFile()
        If fRead Then
            If File.Exists(HighScoreFile) Then
                Try
                    FileOpen(HighScoreF, HighScoreFile, OpenMode.Input)
                    IntIndex = 0
                    ' Reads one encoded number at a time and decodes it to a character. The first
                    ' line feed completes the score text, and the second completes the name.
                    ' Reading stops at end of file or after ten entries.
                    Do While Not EOF(HighScoreF)
                        success = False
                        Do While True
                            Input(HighScoreF, IntScore)
                            BufferCh = Chr(IntScore Xor EncryptCode)
                            BufferStr &= BufferCh
                            If BufferCh = ControlChars.Lf And Not success Then
                                HighScores(IntIndex).Score = CShort(BufferStr)
                                BufferStr = ""
                                success = True
                            ElseIf BufferCh = ControlChars.Lf And success Then
                                ' Drops the last two characters, the carriage return and line feed
                                ' that the write branch appends after each name.
                                HighScores(IntIndex).Name = BufferStr.Substring(0, BufferStr.Length - 2)
                                BufferStr = ""
                                Exit Do
                            End If
                        Loop
                        IntIndex += 1
                        If IntIndex = 10 Then
                            Exit Do
                        End If
                    Loop
                Catch
                    MsgBox("Error reading highscore file!", MsgBoxStyle.Exclamation, MainTitle)
                Finally
                    FileClose(HighScoreF)
                End Try
            End If
        Else
            ' The table is descending. The new score goes before the first entry it strictly
            ' exceeds, and lower entries shift down, dropping the tenth. For example, with
            ' 200,150,100 a session of 150 lands at index 2, after the existing 150.
            For IntIndex = 0 To 9
                If Player(PlayerIndex).ScoreSession > HighScores(IntIndex).Score Then
                    For IntSub1 = 9 To IntIndex + 1 Step -1
                        HighScores(IntSub1).Score = HighScores(IntSub1 - 1).Score
                        HighScores(IntSub1).Name = HighScores(IntSub1 - 1).Name
                    Next
                    HighScores(IntIndex).Score = Player(PlayerIndex).ScoreSession
                    HighScores(IntIndex).Name = Player(PlayerIndex).Name
                    Exit For
                End If
            Next
            Try
                FileOpen(HighScoreF, HighScoreFile, OpenMode.Output)
                For IntIndex = 0 To 9
                    ' Each entry is written as the score line and then the name line, both ending
                    ' in CR LF, which matches the two line feeds the read branch waits for.
                    BufferStr = CStr(HighScores(IntIndex).Score) + vbCrLf + _
                                HighScores(IntIndex).Name + vbCrLf
                    BufferLen = BufferStr.Length
                    For IntSub1 = 0 To BufferLen - 1
                        BufferCh = CChar(BufferStr.Substring(IntSub1, 1))
                        ' Each character code is XORed with EncryptCode and printed as a number
                        ' for Input to read back.
                        Print(HighScoreF, Asc(BufferCh) Xor EncryptCode)
                    Next
                Next
            Catch
                MsgBox("Error creating highscore file!", MsgBoxStyle.Exclamation, MainTitle)
            Finally
                FileClose(HighScoreF)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Builds the end-of-game message box text from the SessionScore it is given. In a two-player
    ''' game the text is addressed to Player(1), and the winner is chosen by ScoreTotal, so a tie
    ''' names Player(1).
    ''' </summary>
    Public Sub sbTheEnd(ByVal SessionScore As Short)
        Dim StrText, StrWinner As String

        If NumPlayers = 1 Then
            StrText = Player(0).Name + "," + vbCrLf
            StrText &= "Your session score is: " & SessionScore & "."
            StrText &= vbCrLf & vbCrLf
            StrText &= "The game has ended!" & vbCrLf
            StrText &= "Well done, " & Player(0).Name & "!"
        Else
            StrText = Player(1).Name & "," & vbCrLf
            StrText &= "Your session score is: " & SessionScore & "."
            StrText &= vbCrLf & vbCrLf
            StrText &= "The game has ended!" & vbCrLf
            If Player(0).ScoreTotal > Player(1).ScoreTotal Then
                StrWinner = Player(0).Name
            Else
                StrWinner = Player(1).Name
            End If
            StrText &= "And the winner is..." + vbCrLf + vbCrLf + UCase(StrWinner) + "!"
        End If

        MsgBox(StrText, MsgBoxStyle.Exclamation, MainTitle)

    End Sub

End Module
