''' <summary>
''' The splash shown while SelreRex starts; it closes itself after two seconds.
''' </summary>
Public Class SpashForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The label is docked to fill the form, so its centred text sits in the middle of the whole
    ''' 320 by 120 client area.
    ''' </summary>
    Friend WithEvents NameLabel As New Label
    Friend WithEvents CloseTimer As New Timer

    Public Sub New()
        MyBase.New()
        NameLabel.Text = "SelreRex 定时提醒" & vbCrLf & "正在启动……"
        NameLabel.TextAlign = ContentAlignment.MiddleCenter
        NameLabel.Font = New Font(Me.Font.FontFamily, 14, FontStyle.Bold)
        NameLabel.Dock = DockStyle.Fill
        Me.Controls.Add(NameLabel)
        Me.BackColor = Color.White
        Me.ClientSize = New Size(320, 120)
        Me.FormBorderStyle = FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.TopMost = True
        ' The timer is enabled in the constructor, so the two seconds count from when the form is
        ' built rather than from when it is shown.
        CloseTimer.Interval = 2000
        CloseTimer.Enabled = True
    End Sub

    Private Sub CloseTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseTimer.Tick
        ' The timer is stopped before Close, so the tick runs its body once.
        CloseTimer.Enabled = False
        Me.Close()
    End Sub

End Class
