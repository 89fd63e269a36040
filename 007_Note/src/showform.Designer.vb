partial class showForm
    inherits system.windows.forms.form

    'Form overrides dispose to clean up the component list.
    protected overloads overrides sub Dispose(byval disposing as boolean)
        if disposing then
            if not (components is nothing) then
                components.Dispose()
            end if
        End If
        MyBase.Dispose(disposing)
    end sub

    'Required by the Windows Form Designer
    private components as System.ComponentModel.IContainer
    Friend WithEvents NoteLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents MoveTimer As System.Windows.Forms.Timer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CloseTimer As System.Windows.Forms.Timer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(showForm))
        Me.NoteLabel = New System.Windows.Forms.LinkLabel
        Me.MoveTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.CloseTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'NoteLabel
        '
        Me.NoteLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.NoteLabel.Location = New System.Drawing.Point(96, 0)
        Me.NoteLabel.Name = "NoteLabel"
        Me.NoteLabel.Size = New System.Drawing.Size(64, 112)
        Me.NoteLabel.TabIndex = 2
        Me.NoteLabel.TabStop = True
        Me.NoteLabel.Text = "提醒"
        Me.NoteLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MoveTimer
        '
        Me.MoveTimer.Enabled = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(88, 112)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'CloseTimer
        '
        Me.CloseTimer.Interval = 50000
        '
        'showForm
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(158, 128)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.NoteLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "showForm"
        Me.Opacity = 0.8
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "提醒"
        Me.ResumeLayout(False)

    End Sub

End Class
