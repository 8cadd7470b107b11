Partial Public Class frmRules
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblRules As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblRules = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblRules
        '
        Me.lblRules.Location = New System.Drawing.Point(10, 10)
        Me.lblRules.Name = "lblRules"
        Me.lblRules.Size = New System.Drawing.Size(400, 250)
        Me.lblRules.TabIndex = 0
        Me.lblRules.Text = "Throw five dice up to three times a turn. Click a die to hold it, and click it again to let it go." & vbCrLf & vbCrLf & _
            "Then score one of the thirteen categories; each is filled once a session:" & vbCrLf & _
            "ones to sixes: the sum of that face" & vbCrLf & _
            "3 of a kind, 4 of a kind: the sum of all dice" & vbCrLf & _
            "full house: 25" & vbCrLf & _
            "small straight: 30" & vbCrLf & _
            "large straight: 40" & vbCrLf & _
            "yahtzee: 50" & vbCrLf & _
            "chance: the sum of all dice" & vbCrLf & vbCrLf & _
            "A bonus of 35 is given when the upper section (ones to sixes) reaches 63." & vbCrLf & _
            "Once the yahtzee box holds 50, a further yahtzee gives a bonus of 100." & vbCrLf & vbCrLf & _
            "One or two players play six sessions each; with two, the higher total wins." & vbCrLf & _
            "The ten best session scores are kept."
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(168, 268)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(84, 25)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'frmRules
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(420, 303)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblRules)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRules"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rules"
        Me.ResumeLayout(False)

    End Sub

End Class
