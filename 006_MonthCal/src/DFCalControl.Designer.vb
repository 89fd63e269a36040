<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DFCalControl
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents TianDiLabel As System.Windows.Forms.Label

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LDayCB As System.Windows.Forms.ComboBox
    Friend WithEvents LMonthCB As System.Windows.Forms.ComboBox
    Friend WithEvents SDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents WeekLabel As System.Windows.Forms.Label
    Friend WithEvents FestlivalLabel As System.Windows.Forms.Label
    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DFCalControl))
        Me.SDate = New System.Windows.Forms.DateTimePicker
        Me.TianDiLabel = New System.Windows.Forms.Label
        Me.LDayCB = New System.Windows.Forms.ComboBox
        Me.LMonthCB = New System.Windows.Forms.ComboBox
        Me.WeekLabel = New System.Windows.Forms.Label
        Me.FestlivalLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'SDate
        '
        Me.SDate.AccessibleDescription = resources.GetString("SDate.AccessibleDescription")
        Me.SDate.AccessibleName = resources.GetString("SDate.AccessibleName")
        Me.SDate.Anchor = CType(resources.GetObject("SDate.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.SDate.BackgroundImage = CType(resources.GetObject("SDate.BackgroundImage"), System.Drawing.Image)
        Me.SDate.CalendarFont = CType(resources.GetObject("SDate.CalendarFont"), System.Drawing.Font)
        Me.SDate.CustomFormat = "yyyy年MM月dd日"
        Me.SDate.Dock = CType(resources.GetObject("SDate.Dock"), System.Windows.Forms.DockStyle)
        Me.SDate.DropDownAlign = CType(resources.GetObject("SDate.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.SDate.Enabled = CType(resources.GetObject("SDate.Enabled"), Boolean)
        Me.SDate.Font = CType(resources.GetObject("SDate.Font"), System.Drawing.Font)
        Me.SDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.SDate.ImeMode = CType(resources.GetObject("SDate.ImeMode"), System.Windows.Forms.ImeMode)
        Me.SDate.Location = CType(resources.GetObject("SDate.Location"), System.Drawing.Point)
        Me.SDate.MaxDate = New Date(2049, 12, 31, 0, 0, 0, 0)
        Me.SDate.MinDate = New Date(1900, 1, 31, 0, 0, 0, 0)
        Me.SDate.Name = "SDate"
        Me.SDate.RightToLeft = CType(resources.GetObject("SDate.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SDate.ShowUpDown = True
        Me.SDate.Size = CType(resources.GetObject("SDate.Size"), System.Drawing.Size)
        Me.SDate.TabIndex = CType(resources.GetObject("SDate.TabIndex"), Integer)
        Me.SDate.Visible = CType(resources.GetObject("SDate.Visible"), Boolean)
        '
        'TianDiLabel
        '
        Me.TianDiLabel.AccessibleDescription = resources.GetString("TianDiLabel.AccessibleDescription")
        Me.TianDiLabel.AccessibleName = resources.GetString("TianDiLabel.AccessibleName")
        Me.TianDiLabel.Anchor = CType(resources.GetObject("TianDiLabel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TianDiLabel.AutoSize = CType(resources.GetObject("TianDiLabel.AutoSize"), Boolean)
        Me.TianDiLabel.Dock = CType(resources.GetObject("TianDiLabel.Dock"), System.Windows.Forms.DockStyle)
        Me.TianDiLabel.Enabled = CType(resources.GetObject("TianDiLabel.Enabled"), Boolean)
        Me.TianDiLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.TianDiLabel.Font = CType(resources.GetObject("TianDiLabel.Font"), System.Drawing.Font)
        Me.TianDiLabel.Image = CType(resources.GetObject("TianDiLabel.Image"), System.Drawing.Image)
        Me.TianDiLabel.ImageAlign = CType(resources.GetObject("TianDiLabel.ImageAlign"), System.Drawing.ContentAlignment)
        Me.TianDiLabel.ImageIndex = CType(resources.GetObject("TianDiLabel.ImageIndex"), Integer)
        Me.TianDiLabel.ImeMode = CType(resources.GetObject("TianDiLabel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TianDiLabel.Location = CType(resources.GetObject("TianDiLabel.Location"), System.Drawing.Point)
        Me.TianDiLabel.Name = "TianDiLabel"
        Me.TianDiLabel.RightToLeft = CType(resources.GetObject("TianDiLabel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TianDiLabel.Size = CType(resources.GetObject("TianDiLabel.Size"), System.Drawing.Size)
        Me.TianDiLabel.TabIndex = CType(resources.GetObject("TianDiLabel.TabIndex"), Integer)
        Me.TianDiLabel.Text = resources.GetString("TianDiLabel.Text")
        Me.TianDiLabel.TextAlign = CType(resources.GetObject("TianDiLabel.TextAlign"), System.Drawing.ContentAlignment)
        Me.TianDiLabel.Visible = CType(resources.GetObject("TianDiLabel.Visible"), Boolean)
        '
        'LDayCB
        '
        Me.LDayCB.AccessibleDescription = resources.GetString("LDayCB.AccessibleDescription")
        Me.LDayCB.AccessibleName = resources.GetString("LDayCB.AccessibleName")
        Me.LDayCB.Anchor = CType(resources.GetObject("LDayCB.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LDayCB.BackgroundImage = CType(resources.GetObject("LDayCB.BackgroundImage"), System.Drawing.Image)
        Me.LDayCB.Dock = CType(resources.GetObject("LDayCB.Dock"), System.Windows.Forms.DockStyle)
        Me.LDayCB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LDayCB.Enabled = CType(resources.GetObject("LDayCB.Enabled"), Boolean)
        Me.LDayCB.Font = CType(resources.GetObject("LDayCB.Font"), System.Drawing.Font)
        Me.LDayCB.ImeMode = CType(resources.GetObject("LDayCB.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LDayCB.IntegralHeight = CType(resources.GetObject("LDayCB.IntegralHeight"), Boolean)
        Me.LDayCB.ItemHeight = CType(resources.GetObject("LDayCB.ItemHeight"), Integer)
        Me.LDayCB.Items.AddRange(New Object() {resources.GetString("LDayCB.Items"), resources.GetString("LDayCB.Items1"), resources.GetString("LDayCB.Items2"), resources.GetString("LDayCB.Items3"), resources.GetString("LDayCB.Items4"), resources.GetString("LDayCB.Items5"), resources.GetString("LDayCB.Items6"), resources.GetString("LDayCB.Items7"), resources.GetString("LDayCB.Items8"), resources.GetString("LDayCB.Items9"), resources.GetString("LDayCB.Items10"), resources.GetString("LDayCB.Items11"), resources.GetString("LDayCB.Items12"), resources.GetString("LDayCB.Items13"), resources.GetString("LDayCB.Items14"), resources.GetString("LDayCB.Items15"), resources.GetString("LDayCB.Items16"), resources.GetString("LDayCB.Items17"), resources.GetString("LDayCB.Items18"), resources.GetString("LDayCB.Items19"), resources.GetString("LDayCB.Items20"), resources.GetString("LDayCB.Items21"), resources.GetString("LDayCB.Items22"), resources.GetString("LDayCB.Items23"), resources.GetString("LDayCB.Items24"), resources.GetString("LDayCB.Items25"), resources.GetString("LDayCB.Items26"), resources.GetString("LDayCB.Items27"), resources.GetString("LDayCB.Items28"), resources.GetString("LDayCB.Items29")})
        Me.LDayCB.Location = CType(resources.GetObject("LDayCB.Location"), System.Drawing.Point)
        Me.LDayCB.MaxDropDownItems = CType(resources.GetObject("LDayCB.MaxDropDownItems"), Integer)
        Me.LDayCB.MaxLength = CType(resources.GetObject("LDayCB.MaxLength"), Integer)
        Me.LDayCB.Name = "LDayCB"
        Me.LDayCB.RightToLeft = CType(resources.GetObject("LDayCB.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LDayCB.Size = CType(resources.GetObject("LDayCB.Size"), System.Drawing.Size)
        Me.LDayCB.TabIndex = CType(resources.GetObject("LDayCB.TabIndex"), Integer)
        Me.LDayCB.Text = resources.GetString("LDayCB.Text")
        Me.LDayCB.Visible = CType(resources.GetObject("LDayCB.Visible"), Boolean)
        '
        'LMonthCB
        '
        Me.LMonthCB.AccessibleDescription = resources.GetString("LMonthCB.AccessibleDescription")
        Me.LMonthCB.AccessibleName = resources.GetString("LMonthCB.AccessibleName")
        Me.LMonthCB.Anchor = CType(resources.GetObject("LMonthCB.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LMonthCB.BackgroundImage = CType(resources.GetObject("LMonthCB.BackgroundImage"), System.Drawing.Image)
        Me.LMonthCB.Dock = CType(resources.GetObject("LMonthCB.Dock"), System.Windows.Forms.DockStyle)
        Me.LMonthCB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LMonthCB.Enabled = CType(resources.GetObject("LMonthCB.Enabled"), Boolean)
        Me.LMonthCB.Font = CType(resources.GetObject("LMonthCB.Font"), System.Drawing.Font)
        Me.LMonthCB.ImeMode = CType(resources.GetObject("LMonthCB.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LMonthCB.IntegralHeight = CType(resources.GetObject("LMonthCB.IntegralHeight"), Boolean)
        Me.LMonthCB.ItemHeight = CType(resources.GetObject("LMonthCB.ItemHeight"), Integer)
        Me.LMonthCB.Items.AddRange(New Object() {resources.GetString("LMonthCB.Items"), resources.GetString("LMonthCB.Items1"), resources.GetString("LMonthCB.Items2"), resources.GetString("LMonthCB.Items3"), resources.GetString("LMonthCB.Items4"), resources.GetString("LMonthCB.Items5"), resources.GetString("LMonthCB.Items6"), resources.GetString("LMonthCB.Items7"), resources.GetString("LMonthCB.Items8"), resources.GetString("LMonthCB.Items9"), resources.GetString("LMonthCB.Items10"), resources.GetString("LMonthCB.Items11")})
        Me.LMonthCB.Location = CType(resources.GetObject("LMonthCB.Location"), System.Drawing.Point)
        Me.LMonthCB.MaxDropDownItems = CType(resources.GetObject("LMonthCB.MaxDropDownItems"), Integer)
        Me.LMonthCB.MaxLength = CType(resources.GetObject("LMonthCB.MaxLength"), Integer)
        Me.LMonthCB.Name = "LMonthCB"
        Me.LMonthCB.RightToLeft = CType(resources.GetObject("LMonthCB.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LMonthCB.Size = CType(resources.GetObject("LMonthCB.Size"), System.Drawing.Size)
        Me.LMonthCB.TabIndex = CType(resources.GetObject("LMonthCB.TabIndex"), Integer)
        Me.LMonthCB.Text = resources.GetString("LMonthCB.Text")
        Me.LMonthCB.Visible = CType(resources.GetObject("LMonthCB.Visible"), Boolean)
        '
        'WeekLabel
        '
        Me.WeekLabel.AccessibleDescription = resources.GetString("WeekLabel.AccessibleDescription")
        Me.WeekLabel.AccessibleName = resources.GetString("WeekLabel.AccessibleName")
        Me.WeekLabel.Anchor = CType(resources.GetObject("WeekLabel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.WeekLabel.AutoSize = CType(resources.GetObject("WeekLabel.AutoSize"), Boolean)
        Me.WeekLabel.Dock = CType(resources.GetObject("WeekLabel.Dock"), System.Windows.Forms.DockStyle)
        Me.WeekLabel.Enabled = CType(resources.GetObject("WeekLabel.Enabled"), Boolean)
        Me.WeekLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.WeekLabel.Font = CType(resources.GetObject("WeekLabel.Font"), System.Drawing.Font)
        Me.WeekLabel.ForeColor = System.Drawing.SystemColors.InfoText
        Me.WeekLabel.Image = CType(resources.GetObject("WeekLabel.Image"), System.Drawing.Image)
        Me.WeekLabel.ImageAlign = CType(resources.GetObject("WeekLabel.ImageAlign"), System.Drawing.ContentAlignment)
        Me.WeekLabel.ImageIndex = CType(resources.GetObject("WeekLabel.ImageIndex"), Integer)
        Me.WeekLabel.ImeMode = CType(resources.GetObject("WeekLabel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.WeekLabel.Location = CType(resources.GetObject("WeekLabel.Location"), System.Drawing.Point)
        Me.WeekLabel.Name = "WeekLabel"
        Me.WeekLabel.RightToLeft = CType(resources.GetObject("WeekLabel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.WeekLabel.Size = CType(resources.GetObject("WeekLabel.Size"), System.Drawing.Size)
        Me.WeekLabel.TabIndex = CType(resources.GetObject("WeekLabel.TabIndex"), Integer)
        Me.WeekLabel.Text = resources.GetString("WeekLabel.Text")
        Me.WeekLabel.TextAlign = CType(resources.GetObject("WeekLabel.TextAlign"), System.Drawing.ContentAlignment)
        Me.WeekLabel.Visible = CType(resources.GetObject("WeekLabel.Visible"), Boolean)
        '
        'FestlivalLabel
        '
        Me.FestlivalLabel.AccessibleDescription = resources.GetString("FestlivalLabel.AccessibleDescription")
        Me.FestlivalLabel.AccessibleName = resources.GetString("FestlivalLabel.AccessibleName")
        Me.FestlivalLabel.Anchor = CType(resources.GetObject("FestlivalLabel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.FestlivalLabel.AutoSize = CType(resources.GetObject("FestlivalLabel.AutoSize"), Boolean)
        Me.FestlivalLabel.Dock = CType(resources.GetObject("FestlivalLabel.Dock"), System.Windows.Forms.DockStyle)
        Me.FestlivalLabel.Enabled = CType(resources.GetObject("FestlivalLabel.Enabled"), Boolean)
        Me.FestlivalLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FestlivalLabel.Font = CType(resources.GetObject("FestlivalLabel.Font"), System.Drawing.Font)
        Me.FestlivalLabel.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FestlivalLabel.Image = CType(resources.GetObject("FestlivalLabel.Image"), System.Drawing.Image)
        Me.FestlivalLabel.ImageAlign = CType(resources.GetObject("FestlivalLabel.ImageAlign"), System.Drawing.ContentAlignment)
        Me.FestlivalLabel.ImageIndex = CType(resources.GetObject("FestlivalLabel.ImageIndex"), Integer)
        Me.FestlivalLabel.ImeMode = CType(resources.GetObject("FestlivalLabel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.FestlivalLabel.Location = CType(resources.GetObject("FestlivalLabel.Location"), System.Drawing.Point)
        Me.FestlivalLabel.Name = "FestlivalLabel"
        Me.FestlivalLabel.RightToLeft = CType(resources.GetObject("FestlivalLabel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.FestlivalLabel.Size = CType(resources.GetObject("FestlivalLabel.Size"), System.Drawing.Size)
        Me.FestlivalLabel.TabIndex = CType(resources.GetObject("FestlivalLabel.TabIndex"), Integer)
        Me.FestlivalLabel.Text = resources.GetString("FestlivalLabel.Text")
        Me.FestlivalLabel.TextAlign = CType(resources.GetObject("FestlivalLabel.TextAlign"), System.Drawing.ContentAlignment)
        Me.FestlivalLabel.Visible = CType(resources.GetObject("FestlivalLabel.Visible"), Boolean)
        '
        'DFCalControl
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.WeekLabel)
        Me.Controls.Add(Me.SDate)
        Me.Controls.Add(Me.LMonthCB)
        Me.Controls.Add(Me.LDayCB)
        Me.Controls.Add(Me.TianDiLabel)
        Me.Controls.Add(Me.FestlivalLabel)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "DFCalControl"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)
        Me.ResumeLayout(False)

    End Sub

End Class
