Option Strict On
Imports System
Imports System.ComponentModel
Imports System.Windows.Forms

Partial Class MonthForm
    ' Windows 窗体设计器生成的代码
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Option3 As System.Windows.Forms.RadioButton
    Friend WithEvents Option2 As System.Windows.Forms.RadioButton
    Friend WithEvents Option1 As System.Windows.Forms.RadioButton
    Friend WithEvents SetGroup3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents CountButton As System.Windows.Forms.Button
    Friend WithEvents ShowText As System.Windows.Forms.TextBox
    Friend WithEvents BeginLabel As System.Windows.Forms.Label
    Friend WithEvents EndLabel As System.Windows.Forms.Label
    Friend WithEvents BetweenLabel As System.Windows.Forms.Label
    Friend WithEvents DayCount As System.Windows.Forms.TextBox
    Friend WithEvents PanCalendar2 As MonthCal.DFCalControl
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents PanCalendar1 As MonthCal.DFCalControl

    ' Form 重写 dispose 以清理组件列表
    Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer
    ' 注意:  以下过程是 Windows 窗体设计器所必需的
    ' 它可以用 Windows 窗体设计器修改。  
    ' 不要使用代码编辑器修改它。   
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MonthForm))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Option3 = New System.Windows.Forms.RadioButton
        Me.Option2 = New System.Windows.Forms.RadioButton
        Me.Option1 = New System.Windows.Forms.RadioButton
        Me.SetGroup3 = New System.Windows.Forms.GroupBox
        Me.PanCalendar1 = New MonthCal.DFCalControl
        Me.PanCalendar2 = New MonthCal.DFCalControl
        Me.DayCount = New System.Windows.Forms.TextBox
        Me.BetweenLabel = New System.Windows.Forms.Label
        Me.BeginLabel = New System.Windows.Forms.Label
        Me.EndLabel = New System.Windows.Forms.Label
        Me.ShowText = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.CountButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.GroupBox1.SuspendLayout()
        Me.SetGroup3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Option3)
        Me.GroupBox1.Controls.Add(Me.Option2)
        Me.GroupBox1.Controls.Add(Me.Option1)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(112, 152)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "计算选项"
        '
        'Option3
        '
        Me.Option3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Option3.Location = New System.Drawing.Point(24, 112)
        Me.Option3.Name = "Option3"
        Me.Option3.Size = New System.Drawing.Size(80, 24)
        Me.Option3.TabIndex = 2
        Me.Option3.Text = "日期间隔"
        '
        'Option2
        '
        Me.Option2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Option2.Location = New System.Drawing.Point(24, 72)
        Me.Option2.Name = "Option2"
        Me.Option2.Size = New System.Drawing.Size(80, 24)
        Me.Option2.TabIndex = 1
        Me.Option2.Text = "结束日期"
        '
        'Option1
        '
        Me.Option1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Option1.Location = New System.Drawing.Point(24, 24)
        Me.Option1.Name = "Option1"
        Me.Option1.Size = New System.Drawing.Size(80, 24)
        Me.Option1.TabIndex = 0
        Me.Option1.Text = "开始日期"
        '
        'SetGroup3
        '
        Me.SetGroup3.Controls.Add(Me.PanCalendar1)
        Me.SetGroup3.Controls.Add(Me.PanCalendar2)
        Me.SetGroup3.Controls.Add(Me.DayCount)
        Me.SetGroup3.Controls.Add(Me.BetweenLabel)
        Me.SetGroup3.Controls.Add(Me.BeginLabel)
        Me.SetGroup3.Controls.Add(Me.EndLabel)
        Me.SetGroup3.Location = New System.Drawing.Point(136, 8)
        Me.SetGroup3.Name = "SetGroup3"
        Me.SetGroup3.Size = New System.Drawing.Size(296, 152)
        Me.SetGroup3.TabIndex = 4
        Me.SetGroup3.TabStop = False
        Me.SetGroup3.Text = "计算值设定"
        '
        'PanCalendar1
        '
        Me.PanCalendar1.AccessibleName = "DFCalControl"
        Me.PanCalendar1.Lday = "初四"
        Me.PanCalendar1.LMonth = "五月"
        Me.PanCalendar1.Location = New System.Drawing.Point(88, 24)
        Me.PanCalendar1.MaxDate = New Date(2049, 12, 31, 0, 0, 0, 0)
        Me.PanCalendar1.MinDate = New Date(1900, 1, 31, 0, 0, 0, 0)
        Me.PanCalendar1.Name = "PanCalendar1"
        Me.PanCalendar1.Size = New System.Drawing.Size(200, 48)
        Me.PanCalendar1.SunDate = New Date(2004, 6, 21, 0, 0, 0, 0)
        Me.PanCalendar1.SunDateFormat = MonthCal.DFCalControl.ShowDataType.OnlyDate
        Me.PanCalendar1.TabIndex = 20
        '
        'PanCalendar2
        '
        Me.PanCalendar2.AccessibleName = "DFCalControl"
        Me.PanCalendar2.Lday = "初三"
        Me.PanCalendar2.LMonth = "五月"
        Me.PanCalendar2.Location = New System.Drawing.Point(88, 72)
        Me.PanCalendar2.MaxDate = New Date(2049, 12, 31, 0, 0, 0, 0)
        Me.PanCalendar2.MinDate = New Date(1900, 1, 31, 0, 0, 0, 0)
        Me.PanCalendar2.Name = "PanCalendar2"
        Me.PanCalendar2.Size = New System.Drawing.Size(200, 48)
        Me.PanCalendar2.SunDate = New Date(2004, 6, 20, 0, 0, 0, 0)
        Me.PanCalendar2.SunDateFormat = MonthCal.DFCalControl.ShowDataType.OnlyDate
        Me.PanCalendar2.TabIndex = 19
        '
        'dayCount
        '
        Me.DayCount.Location = New System.Drawing.Point(88, 120)
        Me.DayCount.MaxLength = 5
        Me.DayCount.Name = "DayCount"
        Me.DayCount.Size = New System.Drawing.Size(200, 21)
        Me.DayCount.TabIndex = 17
        Me.DayCount.Text = "0"
        '
        'BetweenLabel
        '
        Me.BetweenLabel.Location = New System.Drawing.Point(8, 125)
        Me.BetweenLabel.Name = "BetweenLabel"
        Me.BetweenLabel.Size = New System.Drawing.Size(72, 16)
        Me.BetweenLabel.TabIndex = 16
        Me.BetweenLabel.Text = "间隔天数"
        '
        'BeginLabel
        '
        Me.BeginLabel.Location = New System.Drawing.Point(8, 32)
        Me.BeginLabel.Name = "BeginLabel"
        Me.BeginLabel.Size = New System.Drawing.Size(72, 16)
        Me.BeginLabel.TabIndex = 8
        Me.BeginLabel.Text = "开始日期"
        '
        'EndLabel
        '
        Me.EndLabel.Location = New System.Drawing.Point(8, 80)
        Me.EndLabel.Name = "EndLabel"
        Me.EndLabel.Size = New System.Drawing.Size(72, 16)
        Me.EndLabel.TabIndex = 6
        Me.EndLabel.Text = "结束日期"
        '
        'ShowText
        '
        Me.ShowText.BackColor = System.Drawing.Color.White
        Me.ShowText.ForeColor = System.Drawing.Color.Black
        Me.ShowText.Location = New System.Drawing.Point(16, 184)
        Me.ShowText.Multiline = True
        Me.ShowText.Name = "ShowText"
        Me.ShowText.ReadOnly = True
        Me.ShowText.Size = New System.Drawing.Size(320, 72)
        Me.ShowText.TabIndex = 5
        Me.ShowText.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "计算结果"
        '
        'CountButton
        '
        Me.CountButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CountButton.Location = New System.Drawing.Point(360, 184)
        Me.CountButton.Name = "CountButton"
        Me.CountButton.Size = New System.Drawing.Size(72, 32)
        Me.CountButton.TabIndex = 7
        Me.CountButton.Text = "计算(&B)"
        '
        'CloseButton
        '
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CloseButton.Location = New System.Drawing.Point(360, 224)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(72, 32)
        Me.CloseButton.TabIndex = 8
        Me.CloseButton.Text = "关闭(&C)"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.Location = New System.Drawing.Point(128, 168)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(192, 16)
        Me.LinkLabel1.TabIndex = 9
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "support@mail.example"
        '
        'MonthForm
        '
        Me.AcceptButton = Me.CountButton
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(442, 272)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.CountButton)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ShowText)
        Me.Controls.Add(Me.SetGroup3)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MonthForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "日期计算器"
        Me.GroupBox1.ResumeLayout(False)
        Me.SetGroup3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
