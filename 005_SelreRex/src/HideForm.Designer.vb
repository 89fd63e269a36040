Partial Class HideForm
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ClockNotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents IconContextMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MI_Ico_Quit As System.Windows.Forms.MenuItem
    Friend WithEvents NoteTimer As System.Windows.Forms.Timer
    Friend WithEvents AboutMenu As System.Windows.Forms.MenuItem
    Friend WithEvents MI_Icon_Count As System.Windows.Forms.MenuItem
    Friend WithEvents MI_Icon_AddNew As System.Windows.Forms.MenuItem
    Friend WithEvents MI_Icon_ReadNote As System.Windows.Forms.MenuItem
    Friend WithEvents MI_Ico_ShutDown As System.Windows.Forms.MenuItem
    Friend WithEvents newlistMenu As System.Windows.Forms.MenuItem

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(HideForm))
        Me.ClockNotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.IconContextMenu = New System.Windows.Forms.ContextMenu
        Me.newlistMenu = New System.Windows.Forms.MenuItem
        Me.AboutMenu = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MI_Icon_Count = New System.Windows.Forms.MenuItem
        Me.MI_Icon_AddNew = New System.Windows.Forms.MenuItem
        Me.MI_Icon_ReadNote = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MI_Ico_ShutDown = New System.Windows.Forms.MenuItem
        Me.MI_Ico_Quit = New System.Windows.Forms.MenuItem
        Me.NoteTimer = New System.Windows.Forms.Timer(Me.components)
        '
        'ClockNotifyIcon
        '
        Me.ClockNotifyIcon.ContextMenu = Me.IconContextMenu
        Me.ClockNotifyIcon.Icon = CType(resources.GetObject("ClockNotifyIcon.Icon"), System.Drawing.Icon)
        Me.ClockNotifyIcon.Text = resources.GetString("ClockNotifyIcon.Text")
        Me.ClockNotifyIcon.Visible = CType(resources.GetObject("ClockNotifyIcon.Visible"), Boolean)
        '
        'IconContextMenu
        '
        Me.IconContextMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.newlistMenu, Me.AboutMenu, Me.MenuItem3, Me.MI_Icon_Count, Me.MI_Icon_AddNew, Me.MI_Icon_ReadNote, Me.MenuItem9, Me.MI_Ico_ShutDown, Me.MI_Ico_Quit})
        Me.IconContextMenu.RightToLeft = CType(resources.GetObject("IconContextMenu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'newlistMenu
        '
        Me.newlistMenu.Enabled = CType(resources.GetObject("newlistMenu.Enabled"), Boolean)
        Me.newlistMenu.Index = 0
        Me.newlistMenu.Shortcut = CType(resources.GetObject("newlistMenu.Shortcut"), System.Windows.Forms.Shortcut)
        Me.newlistMenu.ShowShortcut = CType(resources.GetObject("newlistMenu.ShowShortcut"), Boolean)
        Me.newlistMenu.Text = resources.GetString("newlistMenu.Text")
        Me.newlistMenu.Visible = CType(resources.GetObject("newlistMenu.Visible"), Boolean)
        '
        'AboutMenu
        '
        Me.AboutMenu.Enabled = CType(resources.GetObject("AboutMenu.Enabled"), Boolean)
        Me.AboutMenu.Index = 1
        Me.AboutMenu.Shortcut = CType(resources.GetObject("AboutMenu.Shortcut"), System.Windows.Forms.Shortcut)
        Me.AboutMenu.ShowShortcut = CType(resources.GetObject("AboutMenu.ShowShortcut"), Boolean)
        Me.AboutMenu.Text = resources.GetString("AboutMenu.Text")
        Me.AboutMenu.Visible = CType(resources.GetObject("AboutMenu.Visible"), Boolean)
        '
        'MenuItem3
        '
        Me.MenuItem3.Enabled = CType(resources.GetObject("MenuItem3.Enabled"), Boolean)
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Shortcut = CType(resources.GetObject("MenuItem3.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem3.ShowShortcut = CType(resources.GetObject("MenuItem3.ShowShortcut"), Boolean)
        Me.MenuItem3.Text = resources.GetString("MenuItem3.Text")
        Me.MenuItem3.Visible = CType(resources.GetObject("MenuItem3.Visible"), Boolean)
        '
        'MI_Icon_Count
        '
        Me.MI_Icon_Count.Enabled = CType(resources.GetObject("MI_Icon_Count.Enabled"), Boolean)
        Me.MI_Icon_Count.Index = 3
        Me.MI_Icon_Count.Shortcut = CType(resources.GetObject("MI_Icon_Count.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Icon_Count.ShowShortcut = CType(resources.GetObject("MI_Icon_Count.ShowShortcut"), Boolean)
        Me.MI_Icon_Count.Text = resources.GetString("MI_Icon_Count.Text")
        Me.MI_Icon_Count.Visible = CType(resources.GetObject("MI_Icon_Count.Visible"), Boolean)
        '
        'MI_Icon_AddNew
        '
        Me.MI_Icon_AddNew.Enabled = CType(resources.GetObject("MI_Icon_AddNew.Enabled"), Boolean)
        Me.MI_Icon_AddNew.Index = 4
        Me.MI_Icon_AddNew.Shortcut = CType(resources.GetObject("MI_Icon_AddNew.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Icon_AddNew.ShowShortcut = CType(resources.GetObject("MI_Icon_AddNew.ShowShortcut"), Boolean)
        Me.MI_Icon_AddNew.Text = resources.GetString("MI_Icon_AddNew.Text")
        Me.MI_Icon_AddNew.Visible = CType(resources.GetObject("MI_Icon_AddNew.Visible"), Boolean)
        '
        'MI_Icon_ReadNote
        '
        Me.MI_Icon_ReadNote.Enabled = CType(resources.GetObject("MI_Icon_ReadNote.Enabled"), Boolean)
        Me.MI_Icon_ReadNote.Index = 5
        Me.MI_Icon_ReadNote.Shortcut = CType(resources.GetObject("MI_Icon_ReadNote.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Icon_ReadNote.ShowShortcut = CType(resources.GetObject("MI_Icon_ReadNote.ShowShortcut"), Boolean)
        Me.MI_Icon_ReadNote.Text = resources.GetString("MI_Icon_ReadNote.Text")
        Me.MI_Icon_ReadNote.Visible = CType(resources.GetObject("MI_Icon_ReadNote.Visible"), Boolean)
        '
        'MenuItem9
        '
        Me.MenuItem9.Enabled = CType(resources.GetObject("MenuItem9.Enabled"), Boolean)
        Me.MenuItem9.Index = 6
        Me.MenuItem9.Shortcut = CType(resources.GetObject("MenuItem9.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem9.ShowShortcut = CType(resources.GetObject("MenuItem9.ShowShortcut"), Boolean)
        Me.MenuItem9.Text = resources.GetString("MenuItem9.Text")
        Me.MenuItem9.Visible = CType(resources.GetObject("MenuItem9.Visible"), Boolean)
        '
        'MI_Ico_ShutDown
        '
        Me.MI_Ico_ShutDown.Enabled = CType(resources.GetObject("MI_Ico_ShutDown.Enabled"), Boolean)
        Me.MI_Ico_ShutDown.Index = 7
        Me.MI_Ico_ShutDown.Shortcut = CType(resources.GetObject("MI_Ico_ShutDown.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Ico_ShutDown.ShowShortcut = CType(resources.GetObject("MI_Ico_ShutDown.ShowShortcut"), Boolean)
        Me.MI_Ico_ShutDown.Text = resources.GetString("MI_Ico_ShutDown.Text")
        Me.MI_Ico_ShutDown.Visible = CType(resources.GetObject("MI_Ico_ShutDown.Visible"), Boolean)
        '
        'MI_Ico_Quit
        '
        Me.MI_Ico_Quit.Enabled = CType(resources.GetObject("MI_Ico_Quit.Enabled"), Boolean)
        Me.MI_Ico_Quit.Index = 8
        Me.MI_Ico_Quit.Shortcut = CType(resources.GetObject("MI_Ico_Quit.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MI_Ico_Quit.ShowShortcut = CType(resources.GetObject("MI_Ico_Quit.ShowShortcut"), Boolean)
        Me.MI_Ico_Quit.Text = resources.GetString("MI_Ico_Quit.Text")
        Me.MI_Ico_Quit.Visible = CType(resources.GetObject("MI_Ico_Quit.Visible"), Boolean)
        '
        'NoteTimer
        '
        Me.NoteTimer.Interval = 1000
        '
        'HideForm
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScale = False
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "HideForm"
        Me.Opacity = 0
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")

    End Sub

End Class
