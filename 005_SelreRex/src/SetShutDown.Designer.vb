<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetShutDown
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意，以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SetShutDown))
        Me.Label1 = New System.Windows.Forms.Label
        Me.shutDownTime = New System.Windows.Forms.DateTimePicker
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.LeastTime = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Mtime = New System.Windows.Forms.Label
        Me.SuspendLayout()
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
        'shutDownTime
        '
        Me.shutDownTime.AccessibleDescription = resources.GetString("shutDownTime.AccessibleDescription")
        Me.shutDownTime.AccessibleName = resources.GetString("shutDownTime.AccessibleName")
        Me.shutDownTime.Anchor = CType(resources.GetObject("shutDownTime.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.shutDownTime.BackgroundImage = CType(resources.GetObject("shutDownTime.BackgroundImage"), System.Drawing.Image)
        Me.shutDownTime.CalendarFont = CType(resources.GetObject("shutDownTime.CalendarFont"), System.Drawing.Font)
        Me.shutDownTime.CustomFormat = "HH点mm分ss秒"
        Me.shutDownTime.Dock = CType(resources.GetObject("shutDownTime.Dock"), System.Windows.Forms.DockStyle)
        Me.shutDownTime.DropDownAlign = CType(resources.GetObject("shutDownTime.DropDownAlign"), System.Windows.Forms.LeftRightAlignment)
        Me.shutDownTime.Enabled = CType(resources.GetObject("shutDownTime.Enabled"), Boolean)
        Me.shutDownTime.Font = CType(resources.GetObject("shutDownTime.Font"), System.Drawing.Font)
        Me.shutDownTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.shutDownTime.ImeMode = CType(resources.GetObject("shutDownTime.ImeMode"), System.Windows.Forms.ImeMode)
        Me.shutDownTime.Location = CType(resources.GetObject("shutDownTime.Location"), System.Drawing.Point)
        Me.shutDownTime.Name = "shutDownTime"
        Me.shutDownTime.RightToLeft = CType(resources.GetObject("shutDownTime.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.shutDownTime.ShowUpDown = True
        Me.shutDownTime.Size = CType(resources.GetObject("shutDownTime.Size"), System.Drawing.Size)
        Me.shutDownTime.TabIndex = CType(resources.GetObject("shutDownTime.TabIndex"), Integer)
        Me.shutDownTime.Visible = CType(resources.GetObject("shutDownTime.Visible"), Boolean)
        '
        'ButtonOK
        '
        Me.ButtonOK.AccessibleDescription = resources.GetString("ButtonOK.AccessibleDescription")
        Me.ButtonOK.AccessibleName = resources.GetString("ButtonOK.AccessibleName")
        Me.ButtonOK.Anchor = CType(resources.GetObject("ButtonOK.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ButtonOK.BackgroundImage = CType(resources.GetObject("ButtonOK.BackgroundImage"), System.Drawing.Image)
        Me.ButtonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOK.Dock = CType(resources.GetObject("ButtonOK.Dock"), System.Windows.Forms.DockStyle)
        Me.ButtonOK.Enabled = CType(resources.GetObject("ButtonOK.Enabled"), Boolean)
        Me.ButtonOK.FlatStyle = CType(resources.GetObject("ButtonOK.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.ButtonOK.Font = CType(resources.GetObject("ButtonOK.Font"), System.Drawing.Font)
        Me.ButtonOK.Image = CType(resources.GetObject("ButtonOK.Image"), System.Drawing.Image)
        Me.ButtonOK.ImageAlign = CType(resources.GetObject("ButtonOK.ImageAlign"), System.Drawing.ContentAlignment)
        Me.ButtonOK.ImageIndex = CType(resources.GetObject("ButtonOK.ImageIndex"), Integer)
        Me.ButtonOK.ImeMode = CType(resources.GetObject("ButtonOK.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ButtonOK.Location = CType(resources.GetObject("ButtonOK.Location"), System.Drawing.Point)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.RightToLeft = CType(resources.GetObject("ButtonOK.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ButtonOK.Size = CType(resources.GetObject("ButtonOK.Size"), System.Drawing.Size)
        Me.ButtonOK.TabIndex = CType(resources.GetObject("ButtonOK.TabIndex"), Integer)
        Me.ButtonOK.Text = resources.GetString("ButtonOK.Text")
        Me.ButtonOK.TextAlign = CType(resources.GetObject("ButtonOK.TextAlign"), System.Drawing.ContentAlignment)
        Me.ButtonOK.Visible = CType(resources.GetObject("ButtonOK.Visible"), Boolean)
        '
        'ButtonCancel
        '
        Me.ButtonCancel.AccessibleDescription = resources.GetString("ButtonCancel.AccessibleDescription")
        Me.ButtonCancel.AccessibleName = resources.GetString("ButtonCancel.AccessibleName")
        Me.ButtonCancel.Anchor = CType(resources.GetObject("ButtonCancel.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ButtonCancel.BackgroundImage = CType(resources.GetObject("ButtonCancel.BackgroundImage"), System.Drawing.Image)
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Dock = CType(resources.GetObject("ButtonCancel.Dock"), System.Windows.Forms.DockStyle)
        Me.ButtonCancel.Enabled = CType(resources.GetObject("ButtonCancel.Enabled"), Boolean)
        Me.ButtonCancel.FlatStyle = CType(resources.GetObject("ButtonCancel.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.ButtonCancel.Font = CType(resources.GetObject("ButtonCancel.Font"), System.Drawing.Font)
        Me.ButtonCancel.Image = CType(resources.GetObject("ButtonCancel.Image"), System.Drawing.Image)
        Me.ButtonCancel.ImageAlign = CType(resources.GetObject("ButtonCancel.ImageAlign"), System.Drawing.ContentAlignment)
        Me.ButtonCancel.ImageIndex = CType(resources.GetObject("ButtonCancel.ImageIndex"), Integer)
        Me.ButtonCancel.ImeMode = CType(resources.GetObject("ButtonCancel.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ButtonCancel.Location = CType(resources.GetObject("ButtonCancel.Location"), System.Drawing.Point)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.RightToLeft = CType(resources.GetObject("ButtonCancel.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ButtonCancel.Size = CType(resources.GetObject("ButtonCancel.Size"), System.Drawing.Size)
        Me.ButtonCancel.TabIndex = CType(resources.GetObject("ButtonCancel.TabIndex"), Integer)
        Me.ButtonCancel.Text = resources.GetString("ButtonCancel.Text")
        Me.ButtonCancel.TextAlign = CType(resources.GetObject("ButtonCancel.TextAlign"), System.Drawing.ContentAlignment)
        Me.ButtonCancel.Visible = CType(resources.GetObject("ButtonCancel.Visible"), Boolean)
        '
        'LeastTime
        '
        Me.LeastTime.AccessibleDescription = resources.GetString("LeastTime.AccessibleDescription")
        Me.LeastTime.AccessibleName = resources.GetString("LeastTime.AccessibleName")
        Me.LeastTime.Anchor = CType(resources.GetObject("LeastTime.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LeastTime.AutoSize = CType(resources.GetObject("LeastTime.AutoSize"), Boolean)
        Me.LeastTime.Dock = CType(resources.GetObject("LeastTime.Dock"), System.Windows.Forms.DockStyle)
        Me.LeastTime.Enabled = CType(resources.GetObject("LeastTime.Enabled"), Boolean)
        Me.LeastTime.Font = CType(resources.GetObject("LeastTime.Font"), System.Drawing.Font)
        Me.LeastTime.Image = CType(resources.GetObject("LeastTime.Image"), System.Drawing.Image)
        Me.LeastTime.ImageAlign = CType(resources.GetObject("LeastTime.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LeastTime.ImageIndex = CType(resources.GetObject("LeastTime.ImageIndex"), Integer)
        Me.LeastTime.ImeMode = CType(resources.GetObject("LeastTime.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LeastTime.Location = CType(resources.GetObject("LeastTime.Location"), System.Drawing.Point)
        Me.LeastTime.Name = "LeastTime"
        Me.LeastTime.RightToLeft = CType(resources.GetObject("LeastTime.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LeastTime.Size = CType(resources.GetObject("LeastTime.Size"), System.Drawing.Size)
        Me.LeastTime.TabIndex = CType(resources.GetObject("LeastTime.TabIndex"), Integer)
        Me.LeastTime.Text = resources.GetString("LeastTime.Text")
        Me.LeastTime.TextAlign = CType(resources.GetObject("LeastTime.TextAlign"), System.Drawing.ContentAlignment)
        Me.LeastTime.Visible = CType(resources.GetObject("LeastTime.Visible"), Boolean)
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Mtime
        '
        Me.Mtime.AccessibleDescription = resources.GetString("Mtime.AccessibleDescription")
        Me.Mtime.AccessibleName = resources.GetString("Mtime.AccessibleName")
        Me.Mtime.Anchor = CType(resources.GetObject("Mtime.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Mtime.AutoSize = CType(resources.GetObject("Mtime.AutoSize"), Boolean)
        Me.Mtime.Dock = CType(resources.GetObject("Mtime.Dock"), System.Windows.Forms.DockStyle)
        Me.Mtime.Enabled = CType(resources.GetObject("Mtime.Enabled"), Boolean)
        Me.Mtime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Mtime.Font = CType(resources.GetObject("Mtime.Font"), System.Drawing.Font)
        Me.Mtime.Image = CType(resources.GetObject("Mtime.Image"), System.Drawing.Image)
        Me.Mtime.ImageAlign = CType(resources.GetObject("Mtime.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Mtime.ImageIndex = CType(resources.GetObject("Mtime.ImageIndex"), Integer)
        Me.Mtime.ImeMode = CType(resources.GetObject("Mtime.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Mtime.Location = CType(resources.GetObject("Mtime.Location"), System.Drawing.Point)
        Me.Mtime.Name = "Mtime"
        Me.Mtime.RightToLeft = CType(resources.GetObject("Mtime.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Mtime.Size = CType(resources.GetObject("Mtime.Size"), System.Drawing.Size)
        Me.Mtime.TabIndex = CType(resources.GetObject("Mtime.TabIndex"), Integer)
        Me.Mtime.Text = resources.GetString("Mtime.Text")
        Me.Mtime.TextAlign = CType(resources.GetObject("Mtime.TextAlign"), System.Drawing.ContentAlignment)
        Me.Mtime.Visible = CType(resources.GetObject("Mtime.Visible"), Boolean)
        '
        'SetShutDown
        '
        Me.AcceptButton = Me.ButtonOK
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScale = False
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Controls.Add(Me.Mtime)
        Me.Controls.Add(Me.LeastTime)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.shutDownTime)
        Me.Controls.Add(Me.Label1)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "SetShutDown"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents shutDownTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents LeastTime As System.Windows.Forms.Label
    Friend WithEvents Mtime As System.Windows.Forms.Label

End Class
