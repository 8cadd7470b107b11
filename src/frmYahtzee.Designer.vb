Partial Public Class frmYahtzee
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnThrowDice As System.Windows.Forms.Button
    Friend WithEvents tmrDice As System.Windows.Forms.Timer
    Friend WithEvents lblLargestraight As System.Windows.Forms.Label
    Friend WithEvents grpScore1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblOnesScore1 As System.Windows.Forms.Label
    Friend WithEvents lblOnes As System.Windows.Forms.Label
    Friend WithEvents grpScore2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblBonus As System.Windows.Forms.Label
    Friend WithEvents lblSixesScore1 As System.Windows.Forms.Label
    Friend WithEvents lblSmallstraightScore2 As System.Windows.Forms.Label
    Friend WithEvents lblFivesScore1 As System.Windows.Forms.Label
    Friend WithEvents lblFoursScore1 As System.Windows.Forms.Label
    Friend WithEvents lblThreesScore1 As System.Windows.Forms.Label
    Friend WithEvents lblLargestraightScore2 As System.Windows.Forms.Label
    Friend WithEvents lblTwosScore1 As System.Windows.Forms.Label
    Friend WithEvents lblSixes As System.Windows.Forms.Label
    Friend WithEvents lblFives As System.Windows.Forms.Label
    Friend WithEvents lblYahtzeeScore2 As System.Windows.Forms.Label
    Friend WithEvents lblFours As System.Windows.Forms.Label
    Friend WithEvents lblThrees As System.Windows.Forms.Label
    Friend WithEvents lblTwos As System.Windows.Forms.Label
    Friend WithEvents lblChance As System.Windows.Forms.Label
    Friend WithEvents lblChanceScore2 As System.Windows.Forms.Label
    Friend WithEvents lblYahtzee As System.Windows.Forms.Label
    Friend WithEvents lblSmallstraight As System.Windows.Forms.Label
    Friend WithEvents lblFullhouse As System.Windows.Forms.Label
    Friend WithEvents lblFullhouseScore2 As System.Windows.Forms.Label
    Friend WithEvents grpScoreTotal As System.Windows.Forms.GroupBox
    Friend WithEvents lblScorePlayer1 As System.Windows.Forms.Label
    Friend WithEvents lblScorePlayer2 As System.Windows.Forms.Label
    Friend WithEvents lblGrp1TotalScore1 As System.Windows.Forms.Label
    Friend WithEvents lblGrp1Total As System.Windows.Forms.Label
    Friend WithEvents lblBonusScore1 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents lblKind4Score2 As System.Windows.Forms.Label
    Friend WithEvents lblKind3Score2 As System.Windows.Forms.Label
    Friend WithEvents lblKind4 As System.Windows.Forms.Label
    Friend WithEvents lblKind3 As System.Windows.Forms.Label
    Friend WithEvents mnuMain As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewgame As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuQuit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOneplayer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTwoplayer As System.Windows.Forms.MenuItem
    Friend WithEvents lblYahtzeeBonus As System.Windows.Forms.Label
    Friend WithEvents lblYahtzeeBonusScore2 As System.Windows.Forms.Label
    Friend WithEvents grpHighScore As System.Windows.Forms.GroupBox
    Friend WithEvents lblHighScores As System.Windows.Forms.Label
    Friend WithEvents picDice2 As System.Windows.Forms.PictureBox
    Friend WithEvents picDice3 As System.Windows.Forms.PictureBox
    Friend WithEvents picDice5 As System.Windows.Forms.PictureBox
    Friend WithEvents picDice1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblCurrentThrow As System.Windows.Forms.Label
    Friend WithEvents picDice4 As System.Windows.Forms.PictureBox
    Friend WithEvents mnuRules As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmYahtzee))
        Me.btnThrowDice = New System.Windows.Forms.Button
        Me.tmrDice = New System.Windows.Forms.Timer(Me.components)
        Me.grpScore1 = New System.Windows.Forms.GroupBox
        Me.lblGrp1TotalScore1 = New System.Windows.Forms.Label
        Me.lblGrp1Total = New System.Windows.Forms.Label
        Me.lblBonusScore1 = New System.Windows.Forms.Label
        Me.lblBonus = New System.Windows.Forms.Label
        Me.lblSixesScore1 = New System.Windows.Forms.Label
        Me.lblFivesScore1 = New System.Windows.Forms.Label
        Me.lblFoursScore1 = New System.Windows.Forms.Label
        Me.lblThreesScore1 = New System.Windows.Forms.Label
        Me.lblTwosScore1 = New System.Windows.Forms.Label
        Me.lblOnesScore1 = New System.Windows.Forms.Label
        Me.lblSixes = New System.Windows.Forms.Label
        Me.lblFives = New System.Windows.Forms.Label
        Me.lblFours = New System.Windows.Forms.Label
        Me.lblThrees = New System.Windows.Forms.Label
        Me.lblTwos = New System.Windows.Forms.Label
        Me.lblOnes = New System.Windows.Forms.Label
        Me.grpScore2 = New System.Windows.Forms.GroupBox
        Me.lblYahtzeeBonusScore2 = New System.Windows.Forms.Label
        Me.lblYahtzeeBonus = New System.Windows.Forms.Label
        Me.lblChanceScore2 = New System.Windows.Forms.Label
        Me.lblChance = New System.Windows.Forms.Label
        Me.lblYahtzeeScore2 = New System.Windows.Forms.Label
        Me.lblLargestraightScore2 = New System.Windows.Forms.Label
        Me.lblSmallstraightScore2 = New System.Windows.Forms.Label
        Me.lblFullhouseScore2 = New System.Windows.Forms.Label
        Me.lblKind4Score2 = New System.Windows.Forms.Label
        Me.lblKind3Score2 = New System.Windows.Forms.Label
        Me.lblYahtzee = New System.Windows.Forms.Label
        Me.lblLargestraight = New System.Windows.Forms.Label
        Me.lblSmallstraight = New System.Windows.Forms.Label
        Me.lblFullhouse = New System.Windows.Forms.Label
        Me.lblKind4 = New System.Windows.Forms.Label
        Me.lblKind3 = New System.Windows.Forms.Label
        Me.grpScoreTotal = New System.Windows.Forms.GroupBox
        Me.lblScorePlayer2 = New System.Windows.Forms.Label
        Me.lblScorePlayer1 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuMain = New System.Windows.Forms.MenuItem
        Me.mnuNewgame = New System.Windows.Forms.MenuItem
        Me.mnuOneplayer = New System.Windows.Forms.MenuItem
        Me.mnuTwoplayer = New System.Windows.Forms.MenuItem
        Me.mnuRules = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.mnuQuit = New System.Windows.Forms.MenuItem
        Me.lblCaption = New System.Windows.Forms.Label
        Me.grpHighScore = New System.Windows.Forms.GroupBox
        Me.lblHighScores = New System.Windows.Forms.Label
        Me.lblCurrentThrow = New System.Windows.Forms.Label
        Me.picDice2 = New System.Windows.Forms.PictureBox
        Me.picDice3 = New System.Windows.Forms.PictureBox
        Me.picDice5 = New System.Windows.Forms.PictureBox
        Me.picDice1 = New System.Windows.Forms.PictureBox
        Me.picDice4 = New System.Windows.Forms.PictureBox
        Me.grpScore1.SuspendLayout()
        Me.grpScore2.SuspendLayout()
        Me.grpScoreTotal.SuspendLayout()
        Me.grpHighScore.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnThrowDice
        '
        Me.btnThrowDice.Enabled = False
        Me.btnThrowDice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnThrowDice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnThrowDice.Location = New System.Drawing.Point(257, 88)
        Me.btnThrowDice.Name = "btnThrowDice"
        Me.btnThrowDice.Size = New System.Drawing.Size(105, 25)
        Me.btnThrowDice.TabIndex = 0
        Me.btnThrowDice.Text = "Throw Dice"
        '
        'tmrDice
        '
        '
        'grpScore1
        '
        Me.grpScore1.BackColor = System.Drawing.Color.Transparent
        Me.grpScore1.Controls.Add(Me.lblGrp1TotalScore1)
        Me.grpScore1.Controls.Add(Me.lblGrp1Total)
        Me.grpScore1.Controls.Add(Me.lblBonusScore1)
        Me.grpScore1.Controls.Add(Me.lblBonus)
        Me.grpScore1.Controls.Add(Me.lblSixesScore1)
        Me.grpScore1.Controls.Add(Me.lblFivesScore1)
        Me.grpScore1.Controls.Add(Me.lblFoursScore1)
        Me.grpScore1.Controls.Add(Me.lblThreesScore1)
        Me.grpScore1.Controls.Add(Me.lblTwosScore1)
        Me.grpScore1.Controls.Add(Me.lblOnesScore1)
        Me.grpScore1.Controls.Add(Me.lblSixes)
        Me.grpScore1.Controls.Add(Me.lblFives)
        Me.grpScore1.Controls.Add(Me.lblFours)
        Me.grpScore1.Controls.Add(Me.lblThrees)
        Me.grpScore1.Controls.Add(Me.lblTwos)
        Me.grpScore1.Controls.Add(Me.lblOnes)
        Me.grpScore1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grpScore1.Location = New System.Drawing.Point(10, 129)
        Me.grpScore1.Name = "grpScore1"
        Me.grpScore1.Size = New System.Drawing.Size(120, 269)
        Me.grpScore1.TabIndex = 6
        Me.grpScore1.TabStop = False
        '
        'lblGrp1TotalScore1
        '
        Me.lblGrp1TotalScore1.BackColor = System.Drawing.Color.LimeGreen
        Me.lblGrp1TotalScore1.ForeColor = System.Drawing.Color.Black
        Me.lblGrp1TotalScore1.Location = New System.Drawing.Point(66, 210)
        Me.lblGrp1TotalScore1.Name = "lblGrp1TotalScore1"
        Me.lblGrp1TotalScore1.Size = New System.Drawing.Size(45, 20)
        Me.lblGrp1TotalScore1.TabIndex = 15
        Me.lblGrp1TotalScore1.Text = "0"
        Me.lblGrp1TotalScore1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGrp1Total
        '
        Me.lblGrp1Total.BackColor = System.Drawing.Color.LimeGreen
        Me.lblGrp1Total.ForeColor = System.Drawing.Color.Black
        Me.lblGrp1Total.Location = New System.Drawing.Point(10, 210)
        Me.lblGrp1Total.Name = "lblGrp1Total"
        Me.lblGrp1Total.Size = New System.Drawing.Size(45, 20)
        Me.lblGrp1Total.TabIndex = 14
        Me.lblGrp1Total.Text = "total"
        Me.lblGrp1Total.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBonusScore1
        '
        Me.lblBonusScore1.BackColor = System.Drawing.Color.LimeGreen
        Me.lblBonusScore1.ForeColor = System.Drawing.Color.Black
        Me.lblBonusScore1.Location = New System.Drawing.Point(66, 235)
        Me.lblBonusScore1.Name = "lblBonusScore1"
        Me.lblBonusScore1.Size = New System.Drawing.Size(45, 20)
        Me.lblBonusScore1.TabIndex = 13
        Me.lblBonusScore1.Text = "0"
        Me.lblBonusScore1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBonus
        '
        Me.lblBonus.BackColor = System.Drawing.Color.LimeGreen
        Me.lblBonus.ForeColor = System.Drawing.Color.Black
        Me.lblBonus.Location = New System.Drawing.Point(10, 235)
        Me.lblBonus.Name = "lblBonus"
        Me.lblBonus.Size = New System.Drawing.Size(45, 20)
        Me.lblBonus.TabIndex = 12
        Me.lblBonus.Text = "bonus"
        Me.lblBonus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSixesScore1
        '
        Me.lblSixesScore1.BackColor = System.Drawing.Color.LimeGreen
        Me.lblSixesScore1.ForeColor = System.Drawing.Color.Black
        Me.lblSixesScore1.Location = New System.Drawing.Point(66, 177)
        Me.lblSixesScore1.Name = "lblSixesScore1"
        Me.lblSixesScore1.Size = New System.Drawing.Size(45, 20)
        Me.lblSixesScore1.TabIndex = 11
        Me.lblSixesScore1.Text = "0"
        Me.lblSixesScore1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFivesScore1
        '
        Me.lblFivesScore1.BackColor = System.Drawing.Color.LimeGreen
        Me.lblFivesScore1.ForeColor = System.Drawing.Color.Black
        Me.lblFivesScore1.Location = New System.Drawing.Point(66, 147)
        Me.lblFivesScore1.Name = "lblFivesScore1"
        Me.lblFivesScore1.Size = New System.Drawing.Size(45, 20)
        Me.lblFivesScore1.TabIndex = 10
        Me.lblFivesScore1.Text = "0"
        Me.lblFivesScore1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFoursScore1
        '
        Me.lblFoursScore1.BackColor = System.Drawing.Color.LimeGreen
        Me.lblFoursScore1.ForeColor = System.Drawing.Color.Black
        Me.lblFoursScore1.Location = New System.Drawing.Point(66, 117)
        Me.lblFoursScore1.Name = "lblFoursScore1"
        Me.lblFoursScore1.Size = New System.Drawing.Size(45, 20)
        Me.lblFoursScore1.TabIndex = 9
        Me.lblFoursScore1.Text = "0"
        Me.lblFoursScore1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblThreesScore1
        '
        Me.lblThreesScore1.BackColor = System.Drawing.Color.LimeGreen
        Me.lblThreesScore1.ForeColor = System.Drawing.Color.Black
        Me.lblThreesScore1.Location = New System.Drawing.Point(66, 87)
        Me.lblThreesScore1.Name = "lblThreesScore1"
        Me.lblThreesScore1.Size = New System.Drawing.Size(45, 20)
        Me.lblThreesScore1.TabIndex = 8
        Me.lblThreesScore1.Text = "0"
        Me.lblThreesScore1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTwosScore1
        '
        Me.lblTwosScore1.BackColor = System.Drawing.Color.LimeGreen
        Me.lblTwosScore1.ForeColor = System.Drawing.Color.Black
        Me.lblTwosScore1.Location = New System.Drawing.Point(66, 57)
        Me.lblTwosScore1.Name = "lblTwosScore1"
        Me.lblTwosScore1.Size = New System.Drawing.Size(45, 20)
        Me.lblTwosScore1.TabIndex = 7
        Me.lblTwosScore1.Text = "0"
        Me.lblTwosScore1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOnesScore1
        '
        Me.lblOnesScore1.BackColor = System.Drawing.Color.LimeGreen
        Me.lblOnesScore1.ForeColor = System.Drawing.Color.Black
        Me.lblOnesScore1.Location = New System.Drawing.Point(66, 27)
        Me.lblOnesScore1.Name = "lblOnesScore1"
        Me.lblOnesScore1.Size = New System.Drawing.Size(45, 20)
        Me.lblOnesScore1.TabIndex = 6
        Me.lblOnesScore1.Text = "0"
        Me.lblOnesScore1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSixes
        '
        Me.lblSixes.BackColor = System.Drawing.Color.LimeGreen
        Me.lblSixes.ForeColor = System.Drawing.Color.Black
        Me.lblSixes.Location = New System.Drawing.Point(10, 177)
        Me.lblSixes.Name = "lblSixes"
        Me.lblSixes.Size = New System.Drawing.Size(45, 20)
        Me.lblSixes.TabIndex = 5
        Me.lblSixes.Text = "sixes"
        Me.lblSixes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFives
        '
        Me.lblFives.BackColor = System.Drawing.Color.LimeGreen
        Me.lblFives.ForeColor = System.Drawing.Color.Black
        Me.lblFives.Location = New System.Drawing.Point(10, 147)
        Me.lblFives.Name = "lblFives"
        Me.lblFives.Size = New System.Drawing.Size(45, 20)
        Me.lblFives.TabIndex = 4
        Me.lblFives.Text = "fives"
        Me.lblFives.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFours
        '
        Me.lblFours.BackColor = System.Drawing.Color.LimeGreen
        Me.lblFours.ForeColor = System.Drawing.Color.Black
        Me.lblFours.Location = New System.Drawing.Point(10, 117)
        Me.lblFours.Name = "lblFours"
        Me.lblFours.Size = New System.Drawing.Size(45, 20)
        Me.lblFours.TabIndex = 3
        Me.lblFours.Text = "fours"
        Me.lblFours.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblThrees
        '
        Me.lblThrees.BackColor = System.Drawing.Color.LimeGreen
        Me.lblThrees.ForeColor = System.Drawing.Color.Black
        Me.lblThrees.Location = New System.Drawing.Point(10, 87)
        Me.lblThrees.Name = "lblThrees"
        Me.lblThrees.Size = New System.Drawing.Size(45, 20)
        Me.lblThrees.TabIndex = 2
        Me.lblThrees.Text = "threes"
        Me.lblThrees.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTwos
        '
        Me.lblTwos.BackColor = System.Drawing.Color.LimeGreen
        Me.lblTwos.ForeColor = System.Drawing.Color.Black
        Me.lblTwos.Location = New System.Drawing.Point(10, 57)
        Me.lblTwos.Name = "lblTwos"
        Me.lblTwos.Size = New System.Drawing.Size(45, 20)
        Me.lblTwos.TabIndex = 1
        Me.lblTwos.Text = "twos"
        Me.lblTwos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOnes
        '
        Me.lblOnes.BackColor = System.Drawing.Color.LimeGreen
        Me.lblOnes.ForeColor = System.Drawing.Color.Black
        Me.lblOnes.Location = New System.Drawing.Point(10, 27)
        Me.lblOnes.Name = "lblOnes"
        Me.lblOnes.Size = New System.Drawing.Size(45, 20)
        Me.lblOnes.TabIndex = 0
        Me.lblOnes.Text = "ones"
        Me.lblOnes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpScore2
        '
        Me.grpScore2.BackColor = System.Drawing.Color.Transparent
        Me.grpScore2.Controls.Add(Me.lblYahtzeeBonusScore2)
        Me.grpScore2.Controls.Add(Me.lblYahtzeeBonus)
        Me.grpScore2.Controls.Add(Me.lblChanceScore2)
        Me.grpScore2.Controls.Add(Me.lblChance)
        Me.grpScore2.Controls.Add(Me.lblYahtzeeScore2)
        Me.grpScore2.Controls.Add(Me.lblLargestraightScore2)
        Me.grpScore2.Controls.Add(Me.lblSmallstraightScore2)
        Me.grpScore2.Controls.Add(Me.lblFullhouseScore2)
        Me.grpScore2.Controls.Add(Me.lblKind4Score2)
        Me.grpScore2.Controls.Add(Me.lblKind3Score2)
        Me.grpScore2.Controls.Add(Me.lblYahtzee)
        Me.grpScore2.Controls.Add(Me.lblLargestraight)
        Me.grpScore2.Controls.Add(Me.lblSmallstraight)
        Me.grpScore2.Controls.Add(Me.lblFullhouse)
        Me.grpScore2.Controls.Add(Me.lblKind4)
        Me.grpScore2.Controls.Add(Me.lblKind3)
        Me.grpScore2.Location = New System.Drawing.Point(137, 129)
        Me.grpScore2.Name = "grpScore2"
        Me.grpScore2.Size = New System.Drawing.Size(155, 269)
        Me.grpScore2.TabIndex = 7
        Me.grpScore2.TabStop = False
        '
        'lblYahtzeeBonusScore2
        '
        Me.lblYahtzeeBonusScore2.BackColor = System.Drawing.Color.LimeGreen
        Me.lblYahtzeeBonusScore2.Location = New System.Drawing.Point(101, 235)
        Me.lblYahtzeeBonusScore2.Name = "lblYahtzeeBonusScore2"
        Me.lblYahtzeeBonusScore2.Size = New System.Drawing.Size(45, 20)
        Me.lblYahtzeeBonusScore2.TabIndex = 15
        Me.lblYahtzeeBonusScore2.Text = "0"
        Me.lblYahtzeeBonusScore2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblYahtzeeBonus
        '
        Me.lblYahtzeeBonus.BackColor = System.Drawing.Color.LimeGreen
        Me.lblYahtzeeBonus.Location = New System.Drawing.Point(10, 235)
        Me.lblYahtzeeBonus.Name = "lblYahtzeeBonus"
        Me.lblYahtzeeBonus.Size = New System.Drawing.Size(80, 20)
        Me.lblYahtzeeBonus.TabIndex = 14
        Me.lblYahtzeeBonus.Text = "yahtzee bonus"
        Me.lblYahtzeeBonus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblChanceScore2
        '
        Me.lblChanceScore2.BackColor = System.Drawing.Color.LimeGreen
        Me.lblChanceScore2.Location = New System.Drawing.Point(101, 206)
        Me.lblChanceScore2.Name = "lblChanceScore2"
        Me.lblChanceScore2.Size = New System.Drawing.Size(45, 20)
        Me.lblChanceScore2.TabIndex = 13
        Me.lblChanceScore2.Text = "0"
        Me.lblChanceScore2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblChance
        '
        Me.lblChance.BackColor = System.Drawing.Color.LimeGreen
        Me.lblChance.Location = New System.Drawing.Point(10, 206)
        Me.lblChance.Name = "lblChance"
        Me.lblChance.Size = New System.Drawing.Size(80, 20)
        Me.lblChance.TabIndex = 12
        Me.lblChance.Text = "chance"
        Me.lblChance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblYahtzeeScore2
        '
        Me.lblYahtzeeScore2.BackColor = System.Drawing.Color.LimeGreen
        Me.lblYahtzeeScore2.Location = New System.Drawing.Point(101, 177)
        Me.lblYahtzeeScore2.Name = "lblYahtzeeScore2"
        Me.lblYahtzeeScore2.Size = New System.Drawing.Size(45, 20)
        Me.lblYahtzeeScore2.TabIndex = 11
        Me.lblYahtzeeScore2.Text = "0"
        Me.lblYahtzeeScore2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLargestraightScore2
        '
        Me.lblLargestraightScore2.BackColor = System.Drawing.Color.LimeGreen
        Me.lblLargestraightScore2.Location = New System.Drawing.Point(101, 147)
        Me.lblLargestraightScore2.Name = "lblLargestraightScore2"
        Me.lblLargestraightScore2.Size = New System.Drawing.Size(45, 20)
        Me.lblLargestraightScore2.TabIndex = 10
        Me.lblLargestraightScore2.Text = "0"
        Me.lblLargestraightScore2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSmallstraightScore2
        '
        Me.lblSmallstraightScore2.BackColor = System.Drawing.Color.LimeGreen
        Me.lblSmallstraightScore2.Location = New System.Drawing.Point(101, 117)
        Me.lblSmallstraightScore2.Name = "lblSmallstraightScore2"
        Me.lblSmallstraightScore2.Size = New System.Drawing.Size(45, 20)
        Me.lblSmallstraightScore2.TabIndex = 9
        Me.lblSmallstraightScore2.Text = "0"
        Me.lblSmallstraightScore2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFullhouseScore2
        '
        Me.lblFullhouseScore2.BackColor = System.Drawing.Color.LimeGreen
        Me.lblFullhouseScore2.Location = New System.Drawing.Point(101, 87)
        Me.lblFullhouseScore2.Name = "lblFullhouseScore2"
        Me.lblFullhouseScore2.Size = New System.Drawing.Size(45, 20)
        Me.lblFullhouseScore2.TabIndex = 8
        Me.lblFullhouseScore2.Text = "0"
        Me.lblFullhouseScore2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKind4Score2
        '
        Me.lblKind4Score2.BackColor = System.Drawing.Color.LimeGreen
        Me.lblKind4Score2.Location = New System.Drawing.Point(101, 57)
        Me.lblKind4Score2.Name = "lblKind4Score2"
        Me.lblKind4Score2.Size = New System.Drawing.Size(45, 20)
        Me.lblKind4Score2.TabIndex = 7
        Me.lblKind4Score2.Text = "0"
        Me.lblKind4Score2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKind3Score2
        '
        Me.lblKind3Score2.BackColor = System.Drawing.Color.LimeGreen
        Me.lblKind3Score2.Location = New System.Drawing.Point(101, 27)
        Me.lblKind3Score2.Name = "lblKind3Score2"
        Me.lblKind3Score2.Size = New System.Drawing.Size(45, 20)
        Me.lblKind3Score2.TabIndex = 6
        Me.lblKind3Score2.Text = "0"
        Me.lblKind3Score2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblYahtzee
        '
        Me.lblYahtzee.BackColor = System.Drawing.Color.LimeGreen
        Me.lblYahtzee.Location = New System.Drawing.Point(10, 177)
        Me.lblYahtzee.Name = "lblYahtzee"
        Me.lblYahtzee.Size = New System.Drawing.Size(80, 20)
        Me.lblYahtzee.TabIndex = 5
        Me.lblYahtzee.Text = "yahtzee"
        Me.lblYahtzee.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLargestraight
        '
        Me.lblLargestraight.BackColor = System.Drawing.Color.LimeGreen
        Me.lblLargestraight.Location = New System.Drawing.Point(10, 147)
        Me.lblLargestraight.Name = "lblLargestraight"
        Me.lblLargestraight.Size = New System.Drawing.Size(80, 20)
        Me.lblLargestraight.TabIndex = 4
        Me.lblLargestraight.Text = "large straight"
        Me.lblLargestraight.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSmallstraight
        '
        Me.lblSmallstraight.BackColor = System.Drawing.Color.LimeGreen
        Me.lblSmallstraight.Location = New System.Drawing.Point(10, 117)
        Me.lblSmallstraight.Name = "lblSmallstraight"
        Me.lblSmallstraight.Size = New System.Drawing.Size(80, 20)
        Me.lblSmallstraight.TabIndex = 3
        Me.lblSmallstraight.Text = "small straight"
        Me.lblSmallstraight.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFullhouse
        '
        Me.lblFullhouse.BackColor = System.Drawing.Color.LimeGreen
        Me.lblFullhouse.Location = New System.Drawing.Point(10, 87)
        Me.lblFullhouse.Name = "lblFullhouse"
        Me.lblFullhouse.Size = New System.Drawing.Size(80, 20)
        Me.lblFullhouse.TabIndex = 2
        Me.lblFullhouse.Text = "full house"
        Me.lblFullhouse.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKind4
        '
        Me.lblKind4.BackColor = System.Drawing.Color.LimeGreen
        Me.lblKind4.Location = New System.Drawing.Point(10, 57)
        Me.lblKind4.Name = "lblKind4"
        Me.lblKind4.Size = New System.Drawing.Size(80, 20)
        Me.lblKind4.TabIndex = 1
        Me.lblKind4.Text = "4 of a kind"
        Me.lblKind4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKind3
        '
        Me.lblKind3.BackColor = System.Drawing.Color.LimeGreen
        Me.lblKind3.Location = New System.Drawing.Point(10, 27)
        Me.lblKind3.Name = "lblKind3"
        Me.lblKind3.Size = New System.Drawing.Size(80, 20)
        Me.lblKind3.TabIndex = 0
        Me.lblKind3.Text = "3 of a kind"
        Me.lblKind3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpScoreTotal
        '
        Me.grpScoreTotal.BackColor = System.Drawing.Color.Transparent
        Me.grpScoreTotal.Controls.Add(Me.lblScorePlayer2)
        Me.grpScoreTotal.Controls.Add(Me.lblScorePlayer1)
        Me.grpScoreTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grpScoreTotal.Location = New System.Drawing.Point(299, 129)
        Me.grpScoreTotal.Name = "grpScoreTotal"
        Me.grpScoreTotal.Size = New System.Drawing.Size(128, 189)
        Me.grpScoreTotal.TabIndex = 10
        Me.grpScoreTotal.TabStop = False
        Me.grpScoreTotal.Text = "Score"
        '
        'lblScorePlayer2
        '
        Me.lblScorePlayer2.Location = New System.Drawing.Point(15, 108)
        Me.lblScorePlayer2.Name = "lblScorePlayer2"
        Me.lblScorePlayer2.Size = New System.Drawing.Size(105, 70)
        Me.lblScorePlayer2.TabIndex = 1
        '
        'lblScorePlayer1
        '
        Me.lblScorePlayer1.Location = New System.Drawing.Point(15, 30)
        Me.lblScorePlayer1.Name = "lblScorePlayer1"
        Me.lblScorePlayer1.Size = New System.Drawing.Size(105, 70)
        Me.lblScorePlayer1.TabIndex = 0
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMain})
        '
        'mnuMain
        '
        Me.mnuMain.Index = 0
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNewgame, Me.mnuRules, Me.mnuAbout, Me.mnuQuit})
        Me.mnuMain.Text = "&Menu"
        '
        'mnuNewgame
        '
        Me.mnuNewgame.Index = 0
        Me.mnuNewgame.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuOneplayer, Me.mnuTwoplayer})
        Me.mnuNewgame.Text = "&New game..."
        '
        'mnuOneplayer
        '
        Me.mnuOneplayer.Index = 0
        Me.mnuOneplayer.Text = "&One player"
        '
        'mnuTwoplayer
        '
        Me.mnuTwoplayer.Index = 1
        Me.mnuTwoplayer.Text = "&Two players"
        '
        'mnuRules
        '
        Me.mnuRules.Index = 1
        Me.mnuRules.Text = "&Rules"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 2
        Me.mnuAbout.Text = "&About"
        '
        'mnuQuit
        '
        Me.mnuQuit.Index = 3
        Me.mnuQuit.Text = "&Quit"
        '
        'lblCaption
        '
        Me.lblCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCaption.Location = New System.Drawing.Point(401, 356)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(215, 50)
        Me.lblCaption.TabIndex = 11
        Me.lblCaption.Text = "Yahtzee!"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpHighScore
        '
        Me.grpHighScore.BackColor = System.Drawing.Color.Transparent
        Me.grpHighScore.Controls.Add(Me.lblHighScores)
        Me.grpHighScore.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grpHighScore.Location = New System.Drawing.Point(434, 129)
        Me.grpHighScore.Name = "grpHighScore"
        Me.grpHighScore.Size = New System.Drawing.Size(174, 189)
        Me.grpHighScore.TabIndex = 15
        Me.grpHighScore.TabStop = False
        Me.grpHighScore.Text = "High Score"
        '
        'lblHighScores
        '
        Me.lblHighScores.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblHighScores.Location = New System.Drawing.Point(15, 30)
        Me.lblHighScores.Name = "lblHighScores"
        Me.lblHighScores.Size = New System.Drawing.Size(155, 150)
        Me.lblHighScores.TabIndex = 15
        '
        'lblCurrentThrow
        '
        Me.lblCurrentThrow.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrentThrow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCurrentThrow.Location = New System.Drawing.Point(117, 23)
        Me.lblCurrentThrow.Name = "lblCurrentThrow"
        Me.lblCurrentThrow.Size = New System.Drawing.Size(54, 20)
        Me.lblCurrentThrow.TabIndex = 16
        Me.lblCurrentThrow.Text = "Throws:"
        '
        'picDice2
        '
        Me.picDice2.Enabled = False
        Me.picDice2.Image = CType(resources.GetObject("picDice2.Image"), System.Drawing.Image)
        Me.picDice2.Location = New System.Drawing.Point(234, 23)
        Me.picDice2.Name = "picDice2"
        Me.picDice2.Size = New System.Drawing.Size(40, 45)
        Me.picDice2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDice2.TabIndex = 18
        Me.picDice2.TabStop = False
        '
        'picDice3
        '
        Me.picDice3.Enabled = False
        Me.picDice3.Image = CType(resources.GetObject("picDice3.Image"), System.Drawing.Image)
        Me.picDice3.Location = New System.Drawing.Point(289, 23)
        Me.picDice3.Name = "picDice3"
        Me.picDice3.Size = New System.Drawing.Size(40, 45)
        Me.picDice3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDice3.TabIndex = 19
        Me.picDice3.TabStop = False
        '
        'picDice5
        '
        Me.picDice5.Enabled = False
        Me.picDice5.Image = CType(resources.GetObject("picDice5.Image"), System.Drawing.Image)
        Me.picDice5.Location = New System.Drawing.Point(399, 23)
        Me.picDice5.Name = "picDice5"
        Me.picDice5.Size = New System.Drawing.Size(40, 45)
        Me.picDice5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDice5.TabIndex = 21
        Me.picDice5.TabStop = False
        '
        'picDice1
        '
        Me.picDice1.BackColor = System.Drawing.Color.Green
        Me.picDice1.Enabled = False
        Me.picDice1.Image = CType(resources.GetObject("picDice1.Image"), System.Drawing.Image)
        Me.picDice1.Location = New System.Drawing.Point(179, 23)
        Me.picDice1.Name = "picDice1"
        Me.picDice1.Size = New System.Drawing.Size(40, 45)
        Me.picDice1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDice1.TabIndex = 17
        Me.picDice1.TabStop = False
        '
        'picDice4
        '
        Me.picDice4.BackColor = System.Drawing.Color.Green
        Me.picDice4.Enabled = False
        Me.picDice4.Image = CType(resources.GetObject("picDice4.Image"), System.Drawing.Image)
        Me.picDice4.Location = New System.Drawing.Point(344, 23)
        Me.picDice4.Name = "picDice4"
        Me.picDice4.Size = New System.Drawing.Size(40, 45)
        Me.picDice4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDice4.TabIndex = 20
        Me.picDice4.TabStop = False
        '
        'frmYahtzee
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Green
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(619, 412)
        Me.Controls.Add(Me.lblCurrentThrow)
        Me.Controls.Add(Me.grpHighScore)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.grpScoreTotal)
        Me.Controls.Add(Me.grpScore2)
        Me.Controls.Add(Me.grpScore1)
        Me.Controls.Add(Me.btnThrowDice)
        Me.Controls.Add(Me.picDice1)
        Me.Controls.Add(Me.picDice2)
        Me.Controls.Add(Me.picDice3)
        Me.Controls.Add(Me.picDice4)
        Me.Controls.Add(Me.picDice5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmYahtzee"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ralmeno's Yahtzee for Obvavik - v.1.0"
        Me.grpScore1.ResumeLayout(False)
        Me.grpScore2.ResumeLayout(False)
        Me.grpScoreTotal.ResumeLayout(False)
        Me.grpHighScore.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
