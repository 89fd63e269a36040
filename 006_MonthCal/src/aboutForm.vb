''' <summary>
''' The suite's about box: its name, version and support address; one button closes it.
''' </summary>
Public Class aboutForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents NameLabel As New Label
    Friend WithEvents VersionLabel As New Label
    Friend WithEvents SupportLabel As New Label
    Friend WithEvents OKButton As New Button

    Public Sub New()
        MyBase.New()
        NameLabel.Text = "SelreRex 定时提醒"
        NameLabel.Font = New Font(Me.Font.FontFamily, 12, FontStyle.Bold)
        NameLabel.SetBounds(16, 16, 264, 24)
        ' The version comes from the assembly that holds this form's class, as set by that
        ' assembly's version attribute.
        VersionLabel.Text = "版本 " & Me.GetType.Assembly.GetName.Version.ToString
        VersionLabel.SetBounds(16, 48, 264, 20)
        SupportLabel.Text = "技术支持：support@mail.example"
        SupportLabel.SetBounds(16, 72, 264, 20)
        OKButton.Text = "确定"
        ' Because the button has a DialogResult, clicking it closes a form shown with ShowDialog
        ' and returns OK without any Click handler.
        OKButton.DialogResult = DialogResult.OK
        OKButton.SetBounds(104, 104, 88, 28)
        Me.Controls.AddRange(New Control() {NameLabel, VersionLabel, SupportLabel, OKButton})
        ' The same button is both AcceptButton and CancelButton, so Enter and Esc both close the
        ' box with OK.
        Me.AcceptButton = OKButton
        Me.CancelButton = OKButton
        Me.ClientSize = New Size(296, 144)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        ' CenterParent places the box over its owner when it is shown as a dialog.
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "关于 SelreRex"
    End Sub

End Class
