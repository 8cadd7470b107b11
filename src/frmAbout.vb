Partial Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The title names the program and its version, so the dialog shows the same text as the
        ' message boxes.
        lblAbout.Text = MainTitle
    End Sub

End Class
