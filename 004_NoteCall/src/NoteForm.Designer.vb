Partial Class NoteForm
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DayOptional As System.Windows.Forms.RadioButton
    Friend WithEvents MonthOptional As System.Windows.Forms.RadioButton
    Friend WithEvents YearOptional As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxRunTimes As System.Windows.Forms.TextBox
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents NoteName As System.Windows.Forms.TextBox
    Friend WithEvents StopCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CancelB As System.Windows.Forms.Button
    Friend WithEvents LYearOptional As System.Windows.Forms.RadioButton
    Friend WithEvents LMonthOptional As System.Windows.Forms.RadioButton
    Friend WithEvents EndDate As MonthCal.DFCalControl
    Friend WithEvents NoteDate As MonthCal.DFCalControl
    Friend WithEvents RunTimeOption3 As System.Windows.Forms.RadioButton
    Friend WithEvents RunTimeOption1 As System.Windows.Forms.RadioButton
    Friend WithEvents RunTimeOption2 As System.Windows.Forms.RadioButton
    Friend WithEvents MusicCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MusicComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents WeekOptional As System.Windows.Forms.RadioButton
    Friend WithEvents PlayMusic As System.Windows.Forms.Button

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(NoteForm))
        Me.NoteName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CancelB = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.WeekOptional = New System.Windows.Forms.RadioButton
        Me.LMonthOptional = New System.Windows.Forms.RadioButton
        Me.LYearOptional = New System.Windows.Forms.RadioButton
        Me.YearOptional = New System.Windows.Forms.RadioButton
        Me.MonthOptional = New System.Windows.Forms.RadioButton
        Me.DayOptional = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.EndDate = New MonthCal.DFCalControl
        Me.RunTimeOption3 = New System.Windows.Forms.RadioButton
        Me.TextBoxRunTimes = New System.Windows.Forms.TextBox
        Me.RunTimeOption1 = New System.Windows.Forms.RadioButton
        Me.RunTimeOption2 = New System.Windows.Forms.RadioButton
        Me.SaveButton = New System.Windows.Forms.Button
        Me.StopCheckBox = New System.Windows.Forms.CheckBox
        Me.NoteDate = New MonthCal.DFCalControl
        Me.MusicCheckBox = New System.Windows.Forms.CheckBox
        Me.MusicComboBox = New System.Windows.Forms.ComboBox
        Me.PlayMusic = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'NoteName
        '
        Me.NoteName.AccessibleDescription = resources.GetString("NoteName.AccessibleDescription")
        Me.NoteName.AccessibleName = resources.GetString("NoteName.AccessibleName")
        Me.NoteName.Anchor = CType(resources.GetObject("NoteName.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NoteName.AutoSize = CType(resources.GetObject("NoteName.AutoSize"), Boolean)
        Me.NoteName.BackgroundImage = CType(resources.GetObject("NoteName.BackgroundImage"), System.Drawing.Image)
        Me.NoteName.Dock = CType(resources.GetObject("NoteName.Dock"), System.Windows.Forms.DockStyle)
        Me.NoteName.Enabled = CType(resources.GetObject("NoteName.Enabled"), Boolean)
        Me.NoteName.Font = CType(resources.GetObject("NoteName.Font"), System.Drawing.Font)
        Me.NoteName.ImeMode = CType(resources.GetObject("NoteName.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NoteName.Location = CType(resources.GetObject("NoteName.Location"), System.Drawing.Point)
        Me.NoteName.MaxLength = CType(resources.GetObject("NoteName.MaxLength"), Integer)
        Me.NoteName.Multiline = CType(resources.GetObject("NoteName.Multiline"), Boolean)
        Me.NoteName.Name = "NoteName"
        Me.NoteName.PasswordChar = CType(resources.GetObject("NoteName.PasswordChar"), Char)
        Me.NoteName.RightToLeft = CType(resources.GetObject("NoteName.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NoteName.ScrollBars = CType(resources.GetObject("NoteName.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.NoteName.Size = CType(resources.GetObject("NoteName.Size"), System.Drawing.Size)
        Me.NoteName.TabIndex = CType(resources.GetObject("NoteName.TabIndex"), Integer)
        Me.NoteName.Text = resources.GetString("NoteName.Text")
        Me.NoteName.TextAlign = CType(resources.GetObject("NoteName.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.NoteName.Visible = CType(resources.GetObject("NoteName.Visible"), Boolean)
        Me.NoteName.WordWrap = CType(resources.GetObject("NoteName.WordWrap"), Boolean)
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = resources.GetString("Label1.AccessibleDescription")
        Me.Label1.AccessibleName = resources.GetString("Label1.AccessibleName")
        Me.Label1.Anchor = CType(resources.GetObject("Label1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = CType(resources.GetObject("Label1.AutoSize"), Boolean)
        Me.Label1.Dock = CType(resources.GetObject("Label1.Dock"), System.Windows.Forms.DockStyle)
        Me.Label1.Enabled = CType(resources.GetObject("Label1.Enabled"), Boolean)
        Me.Label1.Font = CType(resources.GetObject("Label1.Font"), System.Drawing.Font)
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = CType(resources.GetObject("Label1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label1.ImageIndex = CType(resources.GetObject("Label1.ImageIndex"), Integer)
        Me.Label1.ImeMode = CType(resources.GetObject("Label1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label1.Location = CType(resources.GetObject("Label1.Location"), System.Drawing.Point)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = CType(resources.GetObject("Label1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label1.Size = CType(resources.GetObject("Label1.Size"), System.Drawing.Size)
        Me.Label1.TabIndex = CType(resources.GetObject("Label1.TabIndex"), Integer)
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = CType(resources.GetObject("Label1.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label1.Visible = CType(resources.GetObject("Label1.Visible"), Boolean)
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = resources.GetString("Label2.AccessibleDescription")
        Me.Label2.AccessibleName = resources.GetString("Label2.AccessibleName")
        Me.Label2.Anchor = CType(resources.GetObject("Label2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = CType(resources.GetObject("Label2.AutoSize"), Boolean)
        Me.Label2.Dock = CType(resources.GetObject("Label2.Dock"), System.Windows.Forms.DockStyle)
        Me.Label2.Enabled = CType(resources.GetObject("Label2.Enabled"), Boolean)
        Me.Label2.Font = CType(resources.GetObject("Label2.Font"), System.Drawing.Font)
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.ImageAlign = CType(resources.GetObject("Label2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label2.ImageIndex = CType(resources.GetObject("Label2.ImageIndex"), Integer)
        Me.Label2.ImeMode = CType(resources.GetObject("Label2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.Point)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = CType(resources.GetObject("Label2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label2.Size = CType(resources.GetObject("Label2.Size"), System.Drawing.Size)
        Me.Label2.TabIndex = CType(resources.GetObject("Label2.TabIndex"), Integer)
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.TextAlign = CType(resources.GetObject("Label2.TextAlign"), System.Drawing.ContentAlignment)
        Me.Label2.Visible = CType(resources.GetObject("Label2.Visible"), Boolean)
        '
        'CancelB
        '
        Me.CancelB.AccessibleDescription = resources.GetString("CancelB.AccessibleDescription")
        Me.CancelB.AccessibleName = resources.GetString("CancelB.AccessibleName")
        Me.CancelB.Anchor = CType(resources.GetObject("CancelB.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CancelB.BackgroundImage = CType(resources.GetObject("CancelB.BackgroundImage"), System.Drawing.Image)
        Me.CancelB.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelB.Dock = CType(resources.GetObject("CancelB.Dock"), System.Windows.Forms.DockStyle)
        Me.CancelB.Enabled = CType(resources.GetObject("CancelB.Enabled"), Boolean)
        Me.CancelB.FlatStyle = CType(resources.GetObject("CancelB.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CancelB.Font = CType(resources.GetObject("CancelB.Font"), System.Drawing.Font)
        Me.CancelB.Image = CType(resources.GetObject("CancelB.Image"), System.Drawing.Image)
        Me.CancelB.ImageAlign = CType(resources.GetObject("CancelB.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CancelB.ImageIndex = CType(resources.GetObject("CancelB.ImageIndex"), Integer)
        Me.CancelB.ImeMode = CType(resources.GetObject("CancelB.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CancelB.Location = CType(resources.GetObject("CancelB.Location"), System.Drawing.Point)
        Me.CancelB.Name = "CancelB"
        Me.CancelB.RightToLeft = CType(resources.GetObject("CancelB.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CancelB.Size = CType(resources.GetObject("CancelB.Size"), System.Drawing.Size)
        Me.CancelB.TabIndex = CType(resources.GetObject("CancelB.TabIndex"), Integer)
        Me.CancelB.Text = resources.GetString("CancelB.Text")
        Me.CancelB.TextAlign = CType(resources.GetObject("CancelB.TextAlign"), System.Drawing.ContentAlignment)
        Me.CancelB.Visible = CType(resources.GetObject("CancelB.Visible"), Boolean)
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = resources.GetString("GroupBox1.AccessibleDescription")
        Me.GroupBox1.AccessibleName = resources.GetString("GroupBox1.AccessibleName")
        Me.GroupBox1.Anchor = CType(resources.GetObject("GroupBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackgroundImage = CType(resources.GetObject("GroupBox1.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox1.Controls.Add(Me.WeekOptional)
        Me.GroupBox1.Controls.Add(Me.LMonthOptional)
        Me.GroupBox1.Controls.Add(Me.LYearOptional)
        Me.GroupBox1.Controls.Add(Me.YearOptional)
        Me.GroupBox1.Controls.Add(Me.MonthOptional)
        Me.GroupBox1.Controls.Add(Me.DayOptional)
        Me.GroupBox1.Dock = CType(resources.GetObject("GroupBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox1.Enabled = CType(resources.GetObject("GroupBox1.Enabled"), Boolean)
        Me.GroupBox1.Font = CType(resources.GetObject("GroupBox1.Font"), System.Drawing.Font)
        Me.GroupBox1.ImeMode = CType(resources.GetObject("GroupBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox1.Location = CType(resources.GetObject("GroupBox1.Location"), System.Drawing.Point)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = CType(resources.GetObject("GroupBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox1.Size = CType(resources.GetObject("GroupBox1.Size"), System.Drawing.Size)
        Me.GroupBox1.TabIndex = CType(resources.GetObject("GroupBox1.TabIndex"), Integer)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = resources.GetString("GroupBox1.Text")
        Me.GroupBox1.Visible = CType(resources.GetObject("GroupBox1.Visible"), Boolean)
        '
        'WeekOptional
        '
        Me.WeekOptional.AccessibleDescription = resources.GetString("WeekOptional.AccessibleDescription")
        Me.WeekOptional.AccessibleName = resources.GetString("WeekOptional.AccessibleName")
        Me.WeekOptional.Anchor = CType(resources.GetObject("WeekOptional.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.WeekOptional.Appearance = CType(resources.GetObject("WeekOptional.Appearance"), System.Windows.Forms.Appearance)
        Me.WeekOptional.BackgroundImage = CType(resources.GetObject("WeekOptional.BackgroundImage"), System.Drawing.Image)
        Me.WeekOptional.CheckAlign = CType(resources.GetObject("WeekOptional.CheckAlign"), System.Drawing.ContentAlignment)
        Me.WeekOptional.Dock = CType(resources.GetObject("WeekOptional.Dock"), System.Windows.Forms.DockStyle)
        Me.WeekOptional.Enabled = CType(resources.GetObject("WeekOptional.Enabled"), Boolean)
        Me.WeekOptional.FlatStyle = CType(resources.GetObject("WeekOptional.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.WeekOptional.Font = CType(resources.GetObject("WeekOptional.Font"), System.Drawing.Font)
        Me.WeekOptional.Image = CType(resources.GetObject("WeekOptional.Image"), System.Drawing.Image)
        Me.WeekOptional.ImageAlign = CType(resources.GetObject("WeekOptional.ImageAlign"), System.Drawing.ContentAlignment)
        Me.WeekOptional.ImageIndex = CType(resources.GetObject("WeekOptional.ImageIndex"), Integer)
        Me.WeekOptional.ImeMode = CType(resources.GetObject("WeekOptional.ImeMode"), System.Windows.Forms.ImeMode)
        Me.WeekOptional.Location = CType(resources.GetObject("WeekOptional.Location"), System.Drawing.Point)
        Me.WeekOptional.Name = "WeekOptional"
        Me.WeekOptional.RightToLeft = CType(resources.GetObject("WeekOptional.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.WeekOptional.Size = CType(resources.GetObject("WeekOptional.Size"), System.Drawing.Size)
        Me.WeekOptional.TabIndex = CType(resources.GetObject("WeekOptional.TabIndex"), Integer)
        Me.WeekOptional.Text = resources.GetString("WeekOptional.Text")
        Me.WeekOptional.TextAlign = CType(resources.GetObject("WeekOptional.TextAlign"), System.Drawing.ContentAlignment)
        Me.WeekOptional.Visible = CType(resources.GetObject("WeekOptional.Visible"), Boolean)
        '
        'LMonthOptional
        '
        Me.LMonthOptional.AccessibleDescription = resources.GetString("LMonthOptional.AccessibleDescription")
        Me.LMonthOptional.AccessibleName = resources.GetString("LMonthOptional.AccessibleName")
        Me.LMonthOptional.Anchor = CType(resources.GetObject("LMonthOptional.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LMonthOptional.Appearance = CType(resources.GetObject("LMonthOptional.Appearance"), System.Windows.Forms.Appearance)
        Me.LMonthOptional.BackgroundImage = CType(resources.GetObject("LMonthOptional.BackgroundImage"), System.Drawing.Image)
        Me.LMonthOptional.CheckAlign = CType(resources.GetObject("LMonthOptional.CheckAlign"), System.Drawing.ContentAlignment)
        Me.LMonthOptional.Dock = CType(resources.GetObject("LMonthOptional.Dock"), System.Windows.Forms.DockStyle)
        Me.LMonthOptional.Enabled = CType(resources.GetObject("LMonthOptional.Enabled"), Boolean)
        Me.LMonthOptional.FlatStyle = CType(resources.GetObject("LMonthOptional.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.LMonthOptional.Font = CType(resources.GetObject("LMonthOptional.Font"), System.Drawing.Font)
        Me.LMonthOptional.Image = CType(resources.GetObject("LMonthOptional.Image"), System.Drawing.Image)
        Me.LMonthOptional.ImageAlign = CType(resources.GetObject("LMonthOptional.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LMonthOptional.ImageIndex = CType(resources.GetObject("LMonthOptional.ImageIndex"), Integer)
        Me.LMonthOptional.ImeMode = CType(resources.GetObject("LMonthOptional.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LMonthOptional.Location = CType(resources.GetObject("LMonthOptional.Location"), System.Drawing.Point)
        Me.LMonthOptional.Name = "LMonthOptional"
        Me.LMonthOptional.RightToLeft = CType(resources.GetObject("LMonthOptional.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LMonthOptional.Size = CType(resources.GetObject("LMonthOptional.Size"), System.Drawing.Size)
        Me.LMonthOptional.TabIndex = CType(resources.GetObject("LMonthOptional.TabIndex"), Integer)
        Me.LMonthOptional.Text = resources.GetString("LMonthOptional.Text")
        Me.LMonthOptional.TextAlign = CType(resources.GetObject("LMonthOptional.TextAlign"), System.Drawing.ContentAlignment)
        Me.LMonthOptional.Visible = CType(resources.GetObject("LMonthOptional.Visible"), Boolean)
        '
        'LYearOptional
        '
        Me.LYearOptional.AccessibleDescription = resources.GetString("LYearOptional.AccessibleDescription")
        Me.LYearOptional.AccessibleName = resources.GetString("LYearOptional.AccessibleName")
        Me.LYearOptional.Anchor = CType(resources.GetObject("LYearOptional.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LYearOptional.Appearance = CType(resources.GetObject("LYearOptional.Appearance"), System.Windows.Forms.Appearance)
        Me.LYearOptional.BackgroundImage = CType(resources.GetObject("LYearOptional.BackgroundImage"), System.Drawing.Image)
        Me.LYearOptional.CheckAlign = CType(resources.GetObject("LYearOptional.CheckAlign"), System.Drawing.ContentAlignment)
        Me.LYearOptional.Dock = CType(resources.GetObject("LYearOptional.Dock"), System.Windows.Forms.DockStyle)
        Me.LYearOptional.Enabled = CType(resources.GetObject("LYearOptional.Enabled"), Boolean)
        Me.LYearOptional.FlatStyle = CType(resources.GetObject("LYearOptional.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.LYearOptional.Font = CType(resources.GetObject("LYearOptional.Font"), System.Drawing.Font)
        Me.LYearOptional.Image = CType(resources.GetObject("LYearOptional.Image"), System.Drawing.Image)
        Me.LYearOptional.ImageAlign = CType(resources.GetObject("LYearOptional.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LYearOptional.ImageIndex = CType(resources.GetObject("LYearOptional.ImageIndex"), Integer)
        Me.LYearOptional.ImeMode = CType(resources.GetObject("LYearOptional.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LYearOptional.Location = CType(resources.GetObject("LYearOptional.Location"), System.Drawing.Point)
        Me.LYearOptional.Name = "LYearOptional"
        Me.LYearOptional.RightToLeft = CType(resources.GetObject("LYearOptional.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LYearOptional.Size = CType(resources.GetObject("LYearOptional.Size"), System.Drawing.Size)
        Me.LYearOptional.TabIndex = CType(resources.GetObject("LYearOptional.TabIndex"), Integer)
        Me.LYearOptional.Text = resources.GetString("LYearOptional.Text")
        Me.LYearOptional.TextAlign = CType(resources.GetObject("LYearOptional.TextAlign"), System.Drawing.ContentAlignment)
        Me.LYearOptional.Visible = CType(resources.GetObject("LYearOptional.Visible"), Boolean)
        '
        'YearOptional
        '
        Me.YearOptional.AccessibleDescription = resources.GetString("YearOptional.AccessibleDescription")
        Me.YearOptional.AccessibleName = resources.GetString("YearOptional.AccessibleName")
        Me.YearOptional.Anchor = CType(resources.GetObject("YearOptional.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.YearOptional.Appearance = CType(resources.GetObject("YearOptional.Appearance"), System.Windows.Forms.Appearance)
        Me.YearOptional.BackgroundImage = CType(resources.GetObject("YearOptional.BackgroundImage"), System.Drawing.Image)
        Me.YearOptional.CheckAlign = CType(resources.GetObject("YearOptional.CheckAlign"), System.Drawing.ContentAlignment)
        Me.YearOptional.Dock = CType(resources.GetObject("YearOptional.Dock"), System.Windows.Forms.DockStyle)
        Me.YearOptional.Enabled = CType(resources.GetObject("YearOptional.Enabled"), Boolean)
        Me.YearOptional.FlatStyle = CType(resources.GetObject("YearOptional.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.YearOptional.Font = CType(resources.GetObject("YearOptional.Font"), System.Drawing.Font)
        Me.YearOptional.Image = CType(resources.GetObject("YearOptional.Image"), System.Drawing.Image)
        Me.YearOptional.ImageAlign = CType(resources.GetObject("YearOptional.ImageAlign"), System.Drawing.ContentAlignment)
        Me.YearOptional.ImageIndex = CType(resources.GetObject("YearOptional.ImageIndex"), Integer)
        Me.YearOptional.ImeMode = CType(resources.GetObject("YearOptional.ImeMode"), System.Windows.Forms.ImeMode)
        Me.YearOptional.Location = CType(resources.GetObject("YearOptional.Location"), System.Drawing.Point)
        Me.YearOptional.Name = "YearOptional"
        Me.YearOptional.RightToLeft = CType(resources.GetObject("YearOptional.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.YearOptional.Size = CType(resources.GetObject("YearOptional.Size"), System.Drawing.Size)
        Me.YearOptional.TabIndex = CType(resources.GetObject("YearOptional.TabIndex"), Integer)
        Me.YearOptional.Text = resources.GetString("YearOptional.Text")
        Me.YearOptional.TextAlign = CType(resources.GetObject("YearOptional.TextAlign"), System.Drawing.ContentAlignment)
        Me.YearOptional.Visible = CType(resources.GetObject("YearOptional.Visible"), Boolean)
        '
        'MonthOptional
        '
        Me.MonthOptional.AccessibleDescription = resources.GetString("MonthOptional.AccessibleDescription")
        Me.MonthOptional.AccessibleName = resources.GetString("MonthOptional.AccessibleName")
        Me.MonthOptional.Anchor = CType(resources.GetObject("MonthOptional.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.MonthOptional.Appearance = CType(resources.GetObject("MonthOptional.Appearance"), System.Windows.Forms.Appearance)
        Me.MonthOptional.BackgroundImage = CType(resources.GetObject("MonthOptional.BackgroundImage"), System.Drawing.Image)
        Me.MonthOptional.CheckAlign = CType(resources.GetObject("MonthOptional.CheckAlign"), System.Drawing.ContentAlignment)
        Me.MonthOptional.Dock = CType(resources.GetObject("MonthOptional.Dock"), System.Windows.Forms.DockStyle)
        Me.MonthOptional.Enabled = CType(resources.GetObject("MonthOptional.Enabled"), Boolean)
        Me.MonthOptional.FlatStyle = CType(resources.GetObject("MonthOptional.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.MonthOptional.Font = CType(resources.GetObject("MonthOptional.Font"), System.Drawing.Font)
        Me.MonthOptional.Image = CType(resources.GetObject("MonthOptional.Image"), System.Drawing.Image)
        Me.MonthOptional.ImageAlign = CType(resources.GetObject("MonthOptional.ImageAlign"), System.Drawing.ContentAlignment)
        Me.MonthOptional.ImageIndex = CType(resources.GetObject("MonthOptional.ImageIndex"), Integer)
        Me.MonthOptional.ImeMode = CType(resources.GetObject("MonthOptional.ImeMode"), System.Windows.Forms.ImeMode)
        Me.MonthOptional.Location = CType(resources.GetObject("MonthOptional.Location"), System.Drawing.Point)
        Me.MonthOptional.Name = "MonthOptional"
        Me.MonthOptional.RightToLeft = CType(resources.GetObject("MonthOptional.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.MonthOptional.Size = CType(resources.GetObject("MonthOptional.Size"), System.Drawing.Size)
        Me.MonthOptional.TabIndex = CType(resources.GetObject("MonthOptional.TabIndex"), Integer)
        Me.MonthOptional.TabStop = True
        Me.MonthOptional.Text = resources.GetString("MonthOptional.Text")
        Me.MonthOptional.TextAlign = CType(resources.GetObject("MonthOptional.TextAlign"), System.Drawing.ContentAlignment)
        Me.MonthOptional.Visible = CType(resources.GetObject("MonthOptional.Visible"), Boolean)
        '
        'DayOptional
        '
        Me.DayOptional.AccessibleDescription = resources.GetString("DayOptional.AccessibleDescription")
        Me.DayOptional.AccessibleName = resources.GetString("DayOptional.AccessibleName")
        Me.DayOptional.Anchor = CType(resources.GetObject("DayOptional.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DayOptional.Appearance = CType(resources.GetObject("DayOptional.Appearance"), System.Windows.Forms.Appearance)
        Me.DayOptional.BackgroundImage = CType(resources.GetObject("DayOptional.BackgroundImage"), System.Drawing.Image)
        Me.DayOptional.CheckAlign = CType(resources.GetObject("DayOptional.CheckAlign"), System.Drawing.ContentAlignment)
        Me.DayOptional.Dock = CType(resources.GetObject("DayOptional.Dock"), System.Windows.Forms.DockStyle)
        Me.DayOptional.Enabled = CType(resources.GetObject("DayOptional.Enabled"), Boolean)
        Me.DayOptional.FlatStyle = CType(resources.GetObject("DayOptional.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.DayOptional.Font = CType(resources.GetObject("DayOptional.Font"), System.Drawing.Font)
        Me.DayOptional.Image = CType(resources.GetObject("DayOptional.Image"), System.Drawing.Image)
        Me.DayOptional.ImageAlign = CType(resources.GetObject("DayOptional.ImageAlign"), System.Drawing.ContentAlignment)
        Me.DayOptional.ImageIndex = CType(resources.GetObject("DayOptional.ImageIndex"), Integer)
        Me.DayOptional.ImeMode = CType(resources.GetObject("DayOptional.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DayOptional.Location = CType(resources.GetObject("DayOptional.Location"), System.Drawing.Point)
        Me.DayOptional.Name = "DayOptional"
        Me.DayOptional.RightToLeft = CType(resources.GetObject("DayOptional.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DayOptional.Size = CType(resources.GetObject("DayOptional.Size"), System.Drawing.Size)
        Me.DayOptional.TabIndex = CType(resources.GetObject("DayOptional.TabIndex"), Integer)
        Me.DayOptional.Text = resources.GetString("DayOptional.Text")
        Me.DayOptional.TextAlign = CType(resources.GetObject("DayOptional.TextAlign"), System.Drawing.ContentAlignment)
        Me.DayOptional.Visible = CType(resources.GetObject("DayOptional.Visible"), Boolean)
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = resources.GetString("GroupBox2.AccessibleDescription")
        Me.GroupBox2.AccessibleName = resources.GetString("GroupBox2.AccessibleName")
        Me.GroupBox2.Anchor = CType(resources.GetObject("GroupBox2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackgroundImage = CType(resources.GetObject("GroupBox2.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox2.Controls.Add(Me.EndDate)
        Me.GroupBox2.Controls.Add(Me.RunTimeOption3)
        Me.GroupBox2.Controls.Add(Me.TextBoxRunTimes)
        Me.GroupBox2.Controls.Add(Me.RunTimeOption1)
        Me.GroupBox2.Controls.Add(Me.RunTimeOption2)
        Me.GroupBox2.Dock = CType(resources.GetObject("GroupBox2.Dock"), System.Windows.Forms.DockStyle)
        Me.GroupBox2.Enabled = CType(resources.GetObject("GroupBox2.Enabled"), Boolean)
        Me.GroupBox2.Font = CType(resources.GetObject("GroupBox2.Font"), System.Drawing.Font)
        Me.GroupBox2.ImeMode = CType(resources.GetObject("GroupBox2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GroupBox2.Location = CType(resources.GetObject("GroupBox2.Location"), System.Drawing.Point)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = CType(resources.GetObject("GroupBox2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.GroupBox2.Size = CType(resources.GetObject("GroupBox2.Size"), System.Drawing.Size)
        Me.GroupBox2.TabIndex = CType(resources.GetObject("GroupBox2.TabIndex"), Integer)
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = resources.GetString("GroupBox2.Text")
        Me.GroupBox2.Visible = CType(resources.GetObject("GroupBox2.Visible"), Boolean)
        '
        'EndDate
        '
        Me.EndDate.AccessibleDescription = resources.GetString("EndDate.AccessibleDescription")
        Me.EndDate.AccessibleName = resources.GetString("EndDate.AccessibleName")
        Me.EndDate.Anchor = CType(resources.GetObject("EndDate.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.EndDate.AutoScroll = CType(resources.GetObject("EndDate.AutoScroll"), Boolean)
        Me.EndDate.AutoScrollMargin = CType(resources.GetObject("EndDate.AutoScrollMargin"), System.Drawing.Size)
        Me.EndDate.AutoScrollMinSize = CType(resources.GetObject("EndDate.AutoScrollMinSize"), System.Drawing.Size)
        Me.EndDate.BackgroundImage = CType(resources.GetObject("EndDate.BackgroundImage"), System.Drawing.Image)
        Me.EndDate.Dock = CType(resources.GetObject("EndDate.Dock"), System.Windows.Forms.DockStyle)
        Me.EndDate.Enabled = CType(resources.GetObject("EndDate.Enabled"), Boolean)
        Me.EndDate.Font = CType(resources.GetObject("EndDate.Font"), System.Drawing.Font)
        Me.EndDate.ImeMode = CType(resources.GetObject("EndDate.ImeMode"), System.Windows.Forms.ImeMode)
        Me.EndDate.Lday = "初三"
        Me.EndDate.LMonth = "五月"
        Me.EndDate.Location = CType(resources.GetObject("EndDate.Location"), System.Drawing.Point)
        Me.EndDate.MaxDate = New Date(2049, 12, 31, 0, 0, 0, 0)
        Me.EndDate.MinDate = New Date(1900, 1, 31, 0, 0, 0, 0)
        Me.EndDate.Name = "EndDate"
        Me.EndDate.RightToLeft = CType(resources.GetObject("EndDate.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.EndDate.Size = CType(resources.GetObject("EndDate.Size"), System.Drawing.Size)
        Me.EndDate.SunDate = New Date(2004, 6, 20, 0, 0, 0, 0)
        Me.EndDate.SunDateFormat = MonthCal.DFCalControl.ShowDataType.OnlyDate
        Me.EndDate.TabIndex = CType(resources.GetObject("EndDate.TabIndex"), Integer)
        Me.EndDate.Time = New Date(CType(0, Long))
        Me.EndDate.Visible = CType(resources.GetObject("EndDate.Visible"), Boolean)
        '
        'RunTimeOption3
        '
        Me.RunTimeOption3.AccessibleDescription = resources.GetString("RunTimeOption3.AccessibleDescription")
        Me.RunTimeOption3.AccessibleName = resources.GetString("RunTimeOption3.AccessibleName")
        Me.RunTimeOption3.Anchor = CType(resources.GetObject("RunTimeOption3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RunTimeOption3.Appearance = CType(resources.GetObject("RunTimeOption3.Appearance"), System.Windows.Forms.Appearance)
        Me.RunTimeOption3.BackgroundImage = CType(resources.GetObject("RunTimeOption3.BackgroundImage"), System.Drawing.Image)
        Me.RunTimeOption3.CheckAlign = CType(resources.GetObject("RunTimeOption3.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RunTimeOption3.Dock = CType(resources.GetObject("RunTimeOption3.Dock"), System.Windows.Forms.DockStyle)
        Me.RunTimeOption3.Enabled = CType(resources.GetObject("RunTimeOption3.Enabled"), Boolean)
        Me.RunTimeOption3.FlatStyle = CType(resources.GetObject("RunTimeOption3.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RunTimeOption3.Font = CType(resources.GetObject("RunTimeOption3.Font"), System.Drawing.Font)
        Me.RunTimeOption3.Image = CType(resources.GetObject("RunTimeOption3.Image"), System.Drawing.Image)
        Me.RunTimeOption3.ImageAlign = CType(resources.GetObject("RunTimeOption3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RunTimeOption3.ImageIndex = CType(resources.GetObject("RunTimeOption3.ImageIndex"), Integer)
        Me.RunTimeOption3.ImeMode = CType(resources.GetObject("RunTimeOption3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RunTimeOption3.Location = CType(resources.GetObject("RunTimeOption3.Location"), System.Drawing.Point)
        Me.RunTimeOption3.Name = "RunTimeOption3"
        Me.RunTimeOption3.RightToLeft = CType(resources.GetObject("RunTimeOption3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RunTimeOption3.Size = CType(resources.GetObject("RunTimeOption3.Size"), System.Drawing.Size)
        Me.RunTimeOption3.TabIndex = CType(resources.GetObject("RunTimeOption3.TabIndex"), Integer)
        Me.RunTimeOption3.Text = resources.GetString("RunTimeOption3.Text")
        Me.RunTimeOption3.TextAlign = CType(resources.GetObject("RunTimeOption3.TextAlign"), System.Drawing.ContentAlignment)
        Me.RunTimeOption3.Visible = CType(resources.GetObject("RunTimeOption3.Visible"), Boolean)
        '
        'TextBoxRunTimes
        '
        Me.TextBoxRunTimes.AccessibleDescription = resources.GetString("TextBoxRunTimes.AccessibleDescription")
        Me.TextBoxRunTimes.AccessibleName = resources.GetString("TextBoxRunTimes.AccessibleName")
        Me.TextBoxRunTimes.Anchor = CType(resources.GetObject("TextBoxRunTimes.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TextBoxRunTimes.AutoSize = CType(resources.GetObject("TextBoxRunTimes.AutoSize"), Boolean)
        Me.TextBoxRunTimes.BackgroundImage = CType(resources.GetObject("TextBoxRunTimes.BackgroundImage"), System.Drawing.Image)
        Me.TextBoxRunTimes.Dock = CType(resources.GetObject("TextBoxRunTimes.Dock"), System.Windows.Forms.DockStyle)
        Me.TextBoxRunTimes.Enabled = CType(resources.GetObject("TextBoxRunTimes.Enabled"), Boolean)
        Me.TextBoxRunTimes.Font = CType(resources.GetObject("TextBoxRunTimes.Font"), System.Drawing.Font)
        Me.TextBoxRunTimes.ImeMode = CType(resources.GetObject("TextBoxRunTimes.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TextBoxRunTimes.Location = CType(resources.GetObject("TextBoxRunTimes.Location"), System.Drawing.Point)
        Me.TextBoxRunTimes.MaxLength = CType(resources.GetObject("TextBoxRunTimes.MaxLength"), Integer)
        Me.TextBoxRunTimes.Multiline = CType(resources.GetObject("TextBoxRunTimes.Multiline"), Boolean)
        Me.TextBoxRunTimes.Name = "TextBoxRunTimes"
        Me.TextBoxRunTimes.PasswordChar = CType(resources.GetObject("TextBoxRunTimes.PasswordChar"), Char)
        Me.TextBoxRunTimes.RightToLeft = CType(resources.GetObject("TextBoxRunTimes.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TextBoxRunTimes.ScrollBars = CType(resources.GetObject("TextBoxRunTimes.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TextBoxRunTimes.Size = CType(resources.GetObject("TextBoxRunTimes.Size"), System.Drawing.Size)
        Me.TextBoxRunTimes.TabIndex = CType(resources.GetObject("TextBoxRunTimes.TabIndex"), Integer)
        Me.TextBoxRunTimes.Text = resources.GetString("TextBoxRunTimes.Text")
        Me.TextBoxRunTimes.TextAlign = CType(resources.GetObject("TextBoxRunTimes.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.TextBoxRunTimes.Visible = CType(resources.GetObject("TextBoxRunTimes.Visible"), Boolean)
        Me.TextBoxRunTimes.WordWrap = CType(resources.GetObject("TextBoxRunTimes.WordWrap"), Boolean)
        '
        'RunTimeOption1
        '
        Me.RunTimeOption1.AccessibleDescription = resources.GetString("RunTimeOption1.AccessibleDescription")
        Me.RunTimeOption1.AccessibleName = resources.GetString("RunTimeOption1.AccessibleName")
        Me.RunTimeOption1.Anchor = CType(resources.GetObject("RunTimeOption1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RunTimeOption1.Appearance = CType(resources.GetObject("RunTimeOption1.Appearance"), System.Windows.Forms.Appearance)
        Me.RunTimeOption1.BackgroundImage = CType(resources.GetObject("RunTimeOption1.BackgroundImage"), System.Drawing.Image)
        Me.RunTimeOption1.CheckAlign = CType(resources.GetObject("RunTimeOption1.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RunTimeOption1.Dock = CType(resources.GetObject("RunTimeOption1.Dock"), System.Windows.Forms.DockStyle)
        Me.RunTimeOption1.Enabled = CType(resources.GetObject("RunTimeOption1.Enabled"), Boolean)
        Me.RunTimeOption1.FlatStyle = CType(resources.GetObject("RunTimeOption1.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RunTimeOption1.Font = CType(resources.GetObject("RunTimeOption1.Font"), System.Drawing.Font)
        Me.RunTimeOption1.Image = CType(resources.GetObject("RunTimeOption1.Image"), System.Drawing.Image)
        Me.RunTimeOption1.ImageAlign = CType(resources.GetObject("RunTimeOption1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RunTimeOption1.ImageIndex = CType(resources.GetObject("RunTimeOption1.ImageIndex"), Integer)
        Me.RunTimeOption1.ImeMode = CType(resources.GetObject("RunTimeOption1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RunTimeOption1.Location = CType(resources.GetObject("RunTimeOption1.Location"), System.Drawing.Point)
        Me.RunTimeOption1.Name = "RunTimeOption1"
        Me.RunTimeOption1.RightToLeft = CType(resources.GetObject("RunTimeOption1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RunTimeOption1.Size = CType(resources.GetObject("RunTimeOption1.Size"), System.Drawing.Size)
        Me.RunTimeOption1.TabIndex = CType(resources.GetObject("RunTimeOption1.TabIndex"), Integer)
        Me.RunTimeOption1.TabStop = True
        Me.RunTimeOption1.Text = resources.GetString("RunTimeOption1.Text")
        Me.RunTimeOption1.TextAlign = CType(resources.GetObject("RunTimeOption1.TextAlign"), System.Drawing.ContentAlignment)
        Me.RunTimeOption1.Visible = CType(resources.GetObject("RunTimeOption1.Visible"), Boolean)
        '
        'RunTimeOption2
        '
        Me.RunTimeOption2.AccessibleDescription = resources.GetString("RunTimeOption2.AccessibleDescription")
        Me.RunTimeOption2.AccessibleName = resources.GetString("RunTimeOption2.AccessibleName")
        Me.RunTimeOption2.Anchor = CType(resources.GetObject("RunTimeOption2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.RunTimeOption2.Appearance = CType(resources.GetObject("RunTimeOption2.Appearance"), System.Windows.Forms.Appearance)
        Me.RunTimeOption2.BackgroundImage = CType(resources.GetObject("RunTimeOption2.BackgroundImage"), System.Drawing.Image)
        Me.RunTimeOption2.CheckAlign = CType(resources.GetObject("RunTimeOption2.CheckAlign"), System.Drawing.ContentAlignment)
        Me.RunTimeOption2.Dock = CType(resources.GetObject("RunTimeOption2.Dock"), System.Windows.Forms.DockStyle)
        Me.RunTimeOption2.Enabled = CType(resources.GetObject("RunTimeOption2.Enabled"), Boolean)
        Me.RunTimeOption2.FlatStyle = CType(resources.GetObject("RunTimeOption2.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.RunTimeOption2.Font = CType(resources.GetObject("RunTimeOption2.Font"), System.Drawing.Font)
        Me.RunTimeOption2.Image = CType(resources.GetObject("RunTimeOption2.Image"), System.Drawing.Image)
        Me.RunTimeOption2.ImageAlign = CType(resources.GetObject("RunTimeOption2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.RunTimeOption2.ImageIndex = CType(resources.GetObject("RunTimeOption2.ImageIndex"), Integer)
        Me.RunTimeOption2.ImeMode = CType(resources.GetObject("RunTimeOption2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.RunTimeOption2.Location = CType(resources.GetObject("RunTimeOption2.Location"), System.Drawing.Point)
        Me.RunTimeOption2.Name = "RunTimeOption2"
        Me.RunTimeOption2.RightToLeft = CType(resources.GetObject("RunTimeOption2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.RunTimeOption2.Size = CType(resources.GetObject("RunTimeOption2.Size"), System.Drawing.Size)
        Me.RunTimeOption2.TabIndex = CType(resources.GetObject("RunTimeOption2.TabIndex"), Integer)
        Me.RunTimeOption2.Text = resources.GetString("RunTimeOption2.Text")
        Me.RunTimeOption2.TextAlign = CType(resources.GetObject("RunTimeOption2.TextAlign"), System.Drawing.ContentAlignment)
        Me.RunTimeOption2.Visible = CType(resources.GetObject("RunTimeOption2.Visible"), Boolean)
        '
        'SaveButton
        '
        Me.SaveButton.AccessibleDescription = resources.GetString("SaveButton.AccessibleDescription")
        Me.SaveButton.AccessibleName = resources.GetString("SaveButton.AccessibleName")
        Me.SaveButton.Anchor = CType(resources.GetObject("SaveButton.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.BackgroundImage = CType(resources.GetObject("SaveButton.BackgroundImage"), System.Drawing.Image)
        Me.SaveButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SaveButton.Dock = CType(resources.GetObject("SaveButton.Dock"), System.Windows.Forms.DockStyle)
        Me.SaveButton.Enabled = CType(resources.GetObject("SaveButton.Enabled"), Boolean)
        Me.SaveButton.FlatStyle = CType(resources.GetObject("SaveButton.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.SaveButton.Font = CType(resources.GetObject("SaveButton.Font"), System.Drawing.Font)
        Me.SaveButton.Image = CType(resources.GetObject("SaveButton.Image"), System.Drawing.Image)
        Me.SaveButton.ImageAlign = CType(resources.GetObject("SaveButton.ImageAlign"), System.Drawing.ContentAlignment)
        Me.SaveButton.ImageIndex = CType(resources.GetObject("SaveButton.ImageIndex"), Integer)
        Me.SaveButton.ImeMode = CType(resources.GetObject("SaveButton.ImeMode"), System.Windows.Forms.ImeMode)
        Me.SaveButton.Location = CType(resources.GetObject("SaveButton.Location"), System.Drawing.Point)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.RightToLeft = CType(resources.GetObject("SaveButton.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SaveButton.Size = CType(resources.GetObject("SaveButton.Size"), System.Drawing.Size)
        Me.SaveButton.TabIndex = CType(resources.GetObject("SaveButton.TabIndex"), Integer)
        Me.SaveButton.Text = resources.GetString("SaveButton.Text")
        Me.SaveButton.TextAlign = CType(resources.GetObject("SaveButton.TextAlign"), System.Drawing.ContentAlignment)
        Me.SaveButton.Visible = CType(resources.GetObject("SaveButton.Visible"), Boolean)
        '
        'StopCheckBox
        '
        Me.StopCheckBox.AccessibleDescription = resources.GetString("StopCheckBox.AccessibleDescription")
        Me.StopCheckBox.AccessibleName = resources.GetString("StopCheckBox.AccessibleName")
        Me.StopCheckBox.Anchor = CType(resources.GetObject("StopCheckBox.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.StopCheckBox.Appearance = CType(resources.GetObject("StopCheckBox.Appearance"), System.Windows.Forms.Appearance)
        Me.StopCheckBox.BackgroundImage = CType(resources.GetObject("StopCheckBox.BackgroundImage"), System.Drawing.Image)
        Me.StopCheckBox.CheckAlign = CType(resources.GetObject("StopCheckBox.CheckAlign"), System.Drawing.ContentAlignment)
        Me.StopCheckBox.Dock = CType(resources.GetObject("StopCheckBox.Dock"), System.Windows.Forms.DockStyle)
        Me.StopCheckBox.Enabled = CType(resources.GetObject("StopCheckBox.Enabled"), Boolean)
        Me.StopCheckBox.FlatStyle = CType(resources.GetObject("StopCheckBox.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.StopCheckBox.Font = CType(resources.GetObject("StopCheckBox.Font"), System.Drawing.Font)
        Me.StopCheckBox.Image = CType(resources.GetObject("StopCheckBox.Image"), System.Drawing.Image)
        Me.StopCheckBox.ImageAlign = CType(resources.GetObject("StopCheckBox.ImageAlign"), System.Drawing.ContentAlignment)
        Me.StopCheckBox.ImageIndex = CType(resources.GetObject("StopCheckBox.ImageIndex"), Integer)
        Me.StopCheckBox.ImeMode = CType(resources.GetObject("StopCheckBox.ImeMode"), System.Windows.Forms.ImeMode)
        Me.StopCheckBox.Location = CType(resources.GetObject("StopCheckBox.Location"), System.Drawing.Point)
        Me.StopCheckBox.Name = "StopCheckBox"
        Me.StopCheckBox.RightToLeft = CType(resources.GetObject("StopCheckBox.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StopCheckBox.Size = CType(resources.GetObject("StopCheckBox.Size"), System.Drawing.Size)
        Me.StopCheckBox.TabIndex = CType(resources.GetObject("StopCheckBox.TabIndex"), Integer)
        Me.StopCheckBox.Text = resources.GetString("StopCheckBox.Text")
        Me.StopCheckBox.TextAlign = CType(resources.GetObject("StopCheckBox.TextAlign"), System.Drawing.ContentAlignment)
        Me.StopCheckBox.Visible = CType(resources.GetObject("StopCheckBox.Visible"), Boolean)
        '
        'NoteDate
        '
        Me.NoteDate.AccessibleDescription = resources.GetString("NoteDate.AccessibleDescription")
        Me.NoteDate.AccessibleName = resources.GetString("NoteDate.AccessibleName")
        Me.NoteDate.Anchor = CType(resources.GetObject("NoteDate.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.NoteDate.AutoScroll = CType(resources.GetObject("NoteDate.AutoScroll"), Boolean)
        Me.NoteDate.AutoScrollMargin = CType(resources.GetObject("NoteDate.AutoScrollMargin"), System.Drawing.Size)
        Me.NoteDate.AutoScrollMinSize = CType(resources.GetObject("NoteDate.AutoScrollMinSize"), System.Drawing.Size)
        Me.NoteDate.BackgroundImage = CType(resources.GetObject("NoteDate.BackgroundImage"), System.Drawing.Image)
        Me.NoteDate.Dock = CType(resources.GetObject("NoteDate.Dock"), System.Windows.Forms.DockStyle)
        Me.NoteDate.Enabled = CType(resources.GetObject("NoteDate.Enabled"), Boolean)
        Me.NoteDate.Font = CType(resources.GetObject("NoteDate.Font"), System.Drawing.Font)
        Me.NoteDate.ImeMode = CType(resources.GetObject("NoteDate.ImeMode"), System.Windows.Forms.ImeMode)
        Me.NoteDate.Lday = "初三"
        Me.NoteDate.LMonth = "五月"
        Me.NoteDate.Location = CType(resources.GetObject("NoteDate.Location"), System.Drawing.Point)
        Me.NoteDate.MaxDate = New Date(2049, 12, 31, 0, 0, 0, 0)
        Me.NoteDate.MinDate = New Date(1900, 1, 31, 0, 0, 0, 0)
        Me.NoteDate.Name = "NoteDate"
        Me.NoteDate.RightToLeft = CType(resources.GetObject("NoteDate.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.NoteDate.Size = CType(resources.GetObject("NoteDate.Size"), System.Drawing.Size)
        Me.NoteDate.SunDate = New Date(2004, 6, 20, 0, 0, 0, 0)
        Me.NoteDate.SunDateFormat = MonthCal.DFCalControl.ShowDataType.DateTime
        Me.NoteDate.TabIndex = CType(resources.GetObject("NoteDate.TabIndex"), Integer)
        Me.NoteDate.Time = New Date(CType(0, Long))
        Me.NoteDate.Visible = CType(resources.GetObject("NoteDate.Visible"), Boolean)
        '
        'MusicCheckBox
        '
        Me.MusicCheckBox.AccessibleDescription = resources.GetString("MusicCheckBox.AccessibleDescription")
        Me.MusicCheckBox.AccessibleName = resources.GetString("MusicCheckBox.AccessibleName")
        Me.MusicCheckBox.Anchor = CType(resources.GetObject("MusicCheckBox.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.MusicCheckBox.Appearance = CType(resources.GetObject("MusicCheckBox.Appearance"), System.Windows.Forms.Appearance)
        Me.MusicCheckBox.BackgroundImage = CType(resources.GetObject("MusicCheckBox.BackgroundImage"), System.Drawing.Image)
        Me.MusicCheckBox.CheckAlign = CType(resources.GetObject("MusicCheckBox.CheckAlign"), System.Drawing.ContentAlignment)
        Me.MusicCheckBox.Checked = True
        Me.MusicCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MusicCheckBox.Dock = CType(resources.GetObject("MusicCheckBox.Dock"), System.Windows.Forms.DockStyle)
        Me.MusicCheckBox.Enabled = CType(resources.GetObject("MusicCheckBox.Enabled"), Boolean)
        Me.MusicCheckBox.FlatStyle = CType(resources.GetObject("MusicCheckBox.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.MusicCheckBox.Font = CType(resources.GetObject("MusicCheckBox.Font"), System.Drawing.Font)
        Me.MusicCheckBox.Image = CType(resources.GetObject("MusicCheckBox.Image"), System.Drawing.Image)
        Me.MusicCheckBox.ImageAlign = CType(resources.GetObject("MusicCheckBox.ImageAlign"), System.Drawing.ContentAlignment)
        Me.MusicCheckBox.ImageIndex = CType(resources.GetObject("MusicCheckBox.ImageIndex"), Integer)
        Me.MusicCheckBox.ImeMode = CType(resources.GetObject("MusicCheckBox.ImeMode"), System.Windows.Forms.ImeMode)
        Me.MusicCheckBox.Location = CType(resources.GetObject("MusicCheckBox.Location"), System.Drawing.Point)
        Me.MusicCheckBox.Name = "MusicCheckBox"
        Me.MusicCheckBox.RightToLeft = CType(resources.GetObject("MusicCheckBox.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.MusicCheckBox.Size = CType(resources.GetObject("MusicCheckBox.Size"), System.Drawing.Size)
        Me.MusicCheckBox.TabIndex = CType(resources.GetObject("MusicCheckBox.TabIndex"), Integer)
        Me.MusicCheckBox.Text = resources.GetString("MusicCheckBox.Text")
        Me.MusicCheckBox.TextAlign = CType(resources.GetObject("MusicCheckBox.TextAlign"), System.Drawing.ContentAlignment)
        Me.MusicCheckBox.Visible = CType(resources.GetObject("MusicCheckBox.Visible"), Boolean)
        '
        'MusicComboBox
        '
        Me.MusicComboBox.AccessibleDescription = resources.GetString("MusicComboBox.AccessibleDescription")
        Me.MusicComboBox.AccessibleName = resources.GetString("MusicComboBox.AccessibleName")
        Me.MusicComboBox.Anchor = CType(resources.GetObject("MusicComboBox.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.MusicComboBox.BackgroundImage = CType(resources.GetObject("MusicComboBox.BackgroundImage"), System.Drawing.Image)
        Me.MusicComboBox.Dock = CType(resources.GetObject("MusicComboBox.Dock"), System.Windows.Forms.DockStyle)
        Me.MusicComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MusicComboBox.Enabled = CType(resources.GetObject("MusicComboBox.Enabled"), Boolean)
        Me.MusicComboBox.Font = CType(resources.GetObject("MusicComboBox.Font"), System.Drawing.Font)
        Me.MusicComboBox.ImeMode = CType(resources.GetObject("MusicComboBox.ImeMode"), System.Windows.Forms.ImeMode)
        Me.MusicComboBox.IntegralHeight = CType(resources.GetObject("MusicComboBox.IntegralHeight"), Boolean)
        Me.MusicComboBox.ItemHeight = CType(resources.GetObject("MusicComboBox.ItemHeight"), Integer)
        Me.MusicComboBox.Location = CType(resources.GetObject("MusicComboBox.Location"), System.Drawing.Point)
        Me.MusicComboBox.MaxDropDownItems = CType(resources.GetObject("MusicComboBox.MaxDropDownItems"), Integer)
        Me.MusicComboBox.MaxLength = CType(resources.GetObject("MusicComboBox.MaxLength"), Integer)
        Me.MusicComboBox.Name = "MusicComboBox"
        Me.MusicComboBox.RightToLeft = CType(resources.GetObject("MusicComboBox.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.MusicComboBox.Size = CType(resources.GetObject("MusicComboBox.Size"), System.Drawing.Size)
        Me.MusicComboBox.TabIndex = CType(resources.GetObject("MusicComboBox.TabIndex"), Integer)
        Me.MusicComboBox.Text = resources.GetString("MusicComboBox.Text")
        Me.MusicComboBox.Visible = CType(resources.GetObject("MusicComboBox.Visible"), Boolean)
        '
        'PlayMusic
        '
        Me.PlayMusic.AccessibleDescription = resources.GetString("PlayMusic.AccessibleDescription")
        Me.PlayMusic.AccessibleName = resources.GetString("PlayMusic.AccessibleName")
        Me.PlayMusic.Anchor = CType(resources.GetObject("PlayMusic.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PlayMusic.BackgroundImage = CType(resources.GetObject("PlayMusic.BackgroundImage"), System.Drawing.Image)
        Me.PlayMusic.Dock = CType(resources.GetObject("PlayMusic.Dock"), System.Windows.Forms.DockStyle)
        Me.PlayMusic.Enabled = CType(resources.GetObject("PlayMusic.Enabled"), Boolean)
        Me.PlayMusic.FlatStyle = CType(resources.GetObject("PlayMusic.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.PlayMusic.Font = CType(resources.GetObject("PlayMusic.Font"), System.Drawing.Font)
        Me.PlayMusic.Image = CType(resources.GetObject("PlayMusic.Image"), System.Drawing.Image)
        Me.PlayMusic.ImageAlign = CType(resources.GetObject("PlayMusic.ImageAlign"), System.Drawing.ContentAlignment)
        Me.PlayMusic.ImageIndex = CType(resources.GetObject("PlayMusic.ImageIndex"), Integer)
        Me.PlayMusic.ImeMode = CType(resources.GetObject("PlayMusic.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PlayMusic.Location = CType(resources.GetObject("PlayMusic.Location"), System.Drawing.Point)
        Me.PlayMusic.Name = "PlayMusic"
        Me.PlayMusic.RightToLeft = CType(resources.GetObject("PlayMusic.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PlayMusic.Size = CType(resources.GetObject("PlayMusic.Size"), System.Drawing.Size)
        Me.PlayMusic.TabIndex = CType(resources.GetObject("PlayMusic.TabIndex"), Integer)
        Me.PlayMusic.Text = resources.GetString("PlayMusic.Text")
        Me.PlayMusic.TextAlign = CType(resources.GetObject("PlayMusic.TextAlign"), System.Drawing.ContentAlignment)
        Me.PlayMusic.Visible = CType(resources.GetObject("PlayMusic.Visible"), Boolean)
        '
        'NoteForm
        '
        Me.AcceptButton = Me.SaveButton
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScale = False
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.CancelB
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.PlayMusic)
        Me.Controls.Add(Me.MusicComboBox)
        Me.Controls.Add(Me.MusicCheckBox)
        Me.Controls.Add(Me.NoteDate)
        Me.Controls.Add(Me.StopCheckBox)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CancelB)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.NoteName)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "NoteForm"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
