Partial Class mainForm
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

#Region "窗体可见变量"
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuNew As System.Windows.Forms.MenuItem
    Friend WithEvents MenuChange As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDelete As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuQuit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuMonth As System.Windows.Forms.MenuItem
    Friend WithEvents MenuYear As System.Windows.Forms.MenuItem
    Friend WithEvents DFStatus As System.Windows.Forms.StatusBar
    Friend WithEvents InforPanel As System.Windows.Forms.StatusBarPanel
    Friend WithEvents SunPanel As System.Windows.Forms.StatusBarPanel
    Friend WithEvents MonthPanel As System.Windows.Forms.StatusBarPanel
    Friend WithEvents dfToolBar As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents dfDataGrid As System.Windows.Forms.DataGrid
    Friend WithEvents NoteTableStyle As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents beginTime As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents NoteName As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Period As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents PeriodData As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Runtime As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents RunTimeData As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents ImageListtool As System.Windows.Forms.ImageList
    Friend WithEvents NewNote As System.Windows.Forms.ToolBarButton
    Friend WithEvents ChangeNote As System.Windows.Forms.ToolBarButton
    Friend WithEvents DeleteNote As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents MonthCAl As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Aboutform As System.Windows.Forms.ToolBarButton
    Friend WithEvents MusicName As System.Windows.Forms.DataGridTextBoxColumn
#End Region

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(mainForm))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuNew = New System.Windows.Forms.MenuItem
        Me.MenuChange = New System.Windows.Forms.MenuItem
        Me.MenuDelete = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuQuit = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuMonth = New System.Windows.Forms.MenuItem
        Me.MenuYear = New System.Windows.Forms.MenuItem
        Me.DFStatus = New System.Windows.Forms.StatusBar
        Me.InforPanel = New System.Windows.Forms.StatusBarPanel
        Me.SunPanel = New System.Windows.Forms.StatusBarPanel
        Me.MonthPanel = New System.Windows.Forms.StatusBarPanel
        Me.dfToolBar = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.NewNote = New System.Windows.Forms.ToolBarButton
        Me.ChangeNote = New System.Windows.Forms.ToolBarButton
        Me.DeleteNote = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.MonthCAl = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.Aboutform = New System.Windows.Forms.ToolBarButton
        Me.ImageListtool = New System.Windows.Forms.ImageList(Me.components)
        Me.dfDataGrid = New System.Windows.Forms.DataGrid
        Me.NoteTableStyle = New System.Windows.Forms.DataGridTableStyle
        Me.ID = New System.Windows.Forms.DataGridTextBoxColumn
        Me.NoteName = New System.Windows.Forms.DataGridTextBoxColumn
        Me.Status = New System.Windows.Forms.DataGridTextBoxColumn
        Me.beginTime = New System.Windows.Forms.DataGridTextBoxColumn
        Me.Period = New System.Windows.Forms.DataGridTextBoxColumn
        Me.PeriodData = New System.Windows.Forms.DataGridTextBoxColumn
        Me.Runtime = New System.Windows.Forms.DataGridTextBoxColumn
        Me.RunTimeData = New System.Windows.Forms.DataGridTextBoxColumn
        Me.MusicName = New System.Windows.Forms.DataGridTextBoxColumn
        CType(Me.InforPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SunPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MonthPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dfDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem7})
        Me.MainMenu1.RightToLeft = CType(resources.GetObject("MainMenu1.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MenuItem1
        '
        Me.MenuItem1.Enabled = CType(resources.GetObject("MenuItem1.Enabled"), Boolean)
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuNew, Me.MenuChange, Me.MenuDelete, Me.MenuItem5, Me.MenuQuit})
        Me.MenuItem1.Shortcut = CType(resources.GetObject("MenuItem1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem1.ShowShortcut = CType(resources.GetObject("MenuItem1.ShowShortcut"), Boolean)
        Me.MenuItem1.Text = resources.GetString("MenuItem1.Text")
        Me.MenuItem1.Visible = CType(resources.GetObject("MenuItem1.Visible"), Boolean)
        '
        'MenuNew
        '
        Me.MenuNew.Enabled = CType(resources.GetObject("MenuNew.Enabled"), Boolean)
        Me.MenuNew.Index = 0
        Me.MenuNew.Shortcut = CType(resources.GetObject("MenuNew.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuNew.ShowShortcut = CType(resources.GetObject("MenuNew.ShowShortcut"), Boolean)
        Me.MenuNew.Text = resources.GetString("MenuNew.Text")
        Me.MenuNew.Visible = CType(resources.GetObject("MenuNew.Visible"), Boolean)
        '
        'MenuChange
        '
        Me.MenuChange.Enabled = CType(resources.GetObject("MenuChange.Enabled"), Boolean)
        Me.MenuChange.Index = 1
        Me.MenuChange.Shortcut = CType(resources.GetObject("MenuChange.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuChange.ShowShortcut = CType(resources.GetObject("MenuChange.ShowShortcut"), Boolean)
        Me.MenuChange.Text = resources.GetString("MenuChange.Text")
        Me.MenuChange.Visible = CType(resources.GetObject("MenuChange.Visible"), Boolean)
        '
        'MenuDelete
        '
        Me.MenuDelete.Enabled = CType(resources.GetObject("MenuDelete.Enabled"), Boolean)
        Me.MenuDelete.Index = 2
        Me.MenuDelete.Shortcut = CType(resources.GetObject("MenuDelete.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuDelete.ShowShortcut = CType(resources.GetObject("MenuDelete.ShowShortcut"), Boolean)
        Me.MenuDelete.Text = resources.GetString("MenuDelete.Text")
        Me.MenuDelete.Visible = CType(resources.GetObject("MenuDelete.Visible"), Boolean)
        '
        'MenuItem5
        '
        Me.MenuItem5.Enabled = CType(resources.GetObject("MenuItem5.Enabled"), Boolean)
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Shortcut = CType(resources.GetObject("MenuItem5.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem5.ShowShortcut = CType(resources.GetObject("MenuItem5.ShowShortcut"), Boolean)
        Me.MenuItem5.Text = resources.GetString("MenuItem5.Text")
        Me.MenuItem5.Visible = CType(resources.GetObject("MenuItem5.Visible"), Boolean)
        '
        'MenuQuit
        '
        Me.MenuQuit.Enabled = CType(resources.GetObject("MenuQuit.Enabled"), Boolean)
        Me.MenuQuit.Index = 4
        Me.MenuQuit.Shortcut = CType(resources.GetObject("MenuQuit.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuQuit.ShowShortcut = CType(resources.GetObject("MenuQuit.ShowShortcut"), Boolean)
        Me.MenuQuit.Text = resources.GetString("MenuQuit.Text")
        Me.MenuQuit.Visible = CType(resources.GetObject("MenuQuit.Visible"), Boolean)
        '
        'MenuItem7
        '
        Me.MenuItem7.Enabled = CType(resources.GetObject("MenuItem7.Enabled"), Boolean)
        Me.MenuItem7.Index = 1
        Me.MenuItem7.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuMonth, Me.MenuYear})
        Me.MenuItem7.Shortcut = CType(resources.GetObject("MenuItem7.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem7.ShowShortcut = CType(resources.GetObject("MenuItem7.ShowShortcut"), Boolean)
        Me.MenuItem7.Text = resources.GetString("MenuItem7.Text")
        Me.MenuItem7.Visible = CType(resources.GetObject("MenuItem7.Visible"), Boolean)
        '
        'MenuMonth
        '
        Me.MenuMonth.Enabled = CType(resources.GetObject("MenuMonth.Enabled"), Boolean)
        Me.MenuMonth.Index = 0
        Me.MenuMonth.Shortcut = CType(resources.GetObject("MenuMonth.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuMonth.ShowShortcut = CType(resources.GetObject("MenuMonth.ShowShortcut"), Boolean)
        Me.MenuMonth.Text = resources.GetString("MenuMonth.Text")
        Me.MenuMonth.Visible = CType(resources.GetObject("MenuMonth.Visible"), Boolean)
        '
        'MenuYear
        '
        Me.MenuYear.Enabled = CType(resources.GetObject("MenuYear.Enabled"), Boolean)
        Me.MenuYear.Index = 1
        Me.MenuYear.Shortcut = CType(resources.GetObject("MenuYear.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuYear.ShowShortcut = CType(resources.GetObject("MenuYear.ShowShortcut"), Boolean)
        Me.MenuYear.Text = resources.GetString("MenuYear.Text")
        Me.MenuYear.Visible = CType(resources.GetObject("MenuYear.Visible"), Boolean)
        '
        'DFStatus
        '
        Me.DFStatus.AccessibleDescription = resources.GetString("DFStatus.AccessibleDescription")
        Me.DFStatus.AccessibleName = resources.GetString("DFStatus.AccessibleName")
        Me.DFStatus.Anchor = CType(resources.GetObject("DFStatus.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DFStatus.BackgroundImage = CType(resources.GetObject("DFStatus.BackgroundImage"), System.Drawing.Image)
        Me.DFStatus.Dock = CType(resources.GetObject("DFStatus.Dock"), System.Windows.Forms.DockStyle)
        Me.DFStatus.Enabled = CType(resources.GetObject("DFStatus.Enabled"), Boolean)
        Me.DFStatus.Font = CType(resources.GetObject("DFStatus.Font"), System.Drawing.Font)
        Me.DFStatus.ImeMode = CType(resources.GetObject("DFStatus.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DFStatus.Location = CType(resources.GetObject("DFStatus.Location"), System.Drawing.Point)
        Me.DFStatus.Name = "DFStatus"
        Me.DFStatus.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.InforPanel, Me.SunPanel, Me.MonthPanel})
        Me.DFStatus.RightToLeft = CType(resources.GetObject("DFStatus.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DFStatus.ShowPanels = True
        Me.DFStatus.Size = CType(resources.GetObject("DFStatus.Size"), System.Drawing.Size)
        Me.DFStatus.SizingGrip = False
        Me.DFStatus.TabIndex = CType(resources.GetObject("DFStatus.TabIndex"), Integer)
        Me.DFStatus.Text = resources.GetString("DFStatus.Text")
        Me.DFStatus.Visible = CType(resources.GetObject("DFStatus.Visible"), Boolean)
        '
        'InforPanel
        '
        Me.InforPanel.Alignment = CType(resources.GetObject("InforPanel.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.InforPanel.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.InforPanel.Icon = CType(resources.GetObject("InforPanel.Icon"), System.Drawing.Icon)
        Me.InforPanel.MinWidth = CType(resources.GetObject("InforPanel.MinWidth"), Integer)
        Me.InforPanel.Text = resources.GetString("InforPanel.Text")
        Me.InforPanel.ToolTipText = resources.GetString("InforPanel.ToolTipText")
        Me.InforPanel.Width = CType(resources.GetObject("InforPanel.Width"), Integer)
        '
        'SunPanel
        '
        Me.SunPanel.Alignment = CType(resources.GetObject("SunPanel.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.SunPanel.Icon = CType(resources.GetObject("SunPanel.Icon"), System.Drawing.Icon)
        Me.SunPanel.MinWidth = CType(resources.GetObject("SunPanel.MinWidth"), Integer)
        Me.SunPanel.Text = resources.GetString("SunPanel.Text")
        Me.SunPanel.ToolTipText = resources.GetString("SunPanel.ToolTipText")
        Me.SunPanel.Width = CType(resources.GetObject("SunPanel.Width"), Integer)
        '
        'MonthPanel
        '
        Me.MonthPanel.Alignment = CType(resources.GetObject("MonthPanel.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.MonthPanel.Icon = CType(resources.GetObject("MonthPanel.Icon"), System.Drawing.Icon)
        Me.MonthPanel.MinWidth = CType(resources.GetObject("MonthPanel.MinWidth"), Integer)
        Me.MonthPanel.Text = resources.GetString("MonthPanel.Text")
        Me.MonthPanel.ToolTipText = resources.GetString("MonthPanel.ToolTipText")
        Me.MonthPanel.Width = CType(resources.GetObject("MonthPanel.Width"), Integer)
        '
        'dfToolBar
        '
        Me.dfToolBar.AccessibleDescription = resources.GetString("dfToolBar.AccessibleDescription")
        Me.dfToolBar.AccessibleName = resources.GetString("dfToolBar.AccessibleName")
        Me.dfToolBar.Anchor = CType(resources.GetObject("dfToolBar.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dfToolBar.Appearance = CType(resources.GetObject("dfToolBar.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.dfToolBar.AutoSize = CType(resources.GetObject("dfToolBar.AutoSize"), Boolean)
        Me.dfToolBar.BackgroundImage = CType(resources.GetObject("dfToolBar.BackgroundImage"), System.Drawing.Image)
        Me.dfToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.NewNote, Me.ChangeNote, Me.DeleteNote, Me.ToolBarButton3, Me.MonthCAl, Me.ToolBarButton4, Me.Aboutform})
        Me.dfToolBar.ButtonSize = CType(resources.GetObject("dfToolBar.ButtonSize"), System.Drawing.Size)
        Me.dfToolBar.Dock = CType(resources.GetObject("dfToolBar.Dock"), System.Windows.Forms.DockStyle)
        Me.dfToolBar.DropDownArrows = CType(resources.GetObject("dfToolBar.DropDownArrows"), Boolean)
        Me.dfToolBar.Enabled = CType(resources.GetObject("dfToolBar.Enabled"), Boolean)
        Me.dfToolBar.Font = CType(resources.GetObject("dfToolBar.Font"), System.Drawing.Font)
        Me.dfToolBar.ImageList = Me.ImageListtool
        Me.dfToolBar.ImeMode = CType(resources.GetObject("dfToolBar.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dfToolBar.Location = CType(resources.GetObject("dfToolBar.Location"), System.Drawing.Point)
        Me.dfToolBar.Name = "dfToolBar"
        Me.dfToolBar.RightToLeft = CType(resources.GetObject("dfToolBar.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dfToolBar.ShowToolTips = CType(resources.GetObject("dfToolBar.ShowToolTips"), Boolean)
        Me.dfToolBar.Size = CType(resources.GetObject("dfToolBar.Size"), System.Drawing.Size)
        Me.dfToolBar.TabIndex = CType(resources.GetObject("dfToolBar.TabIndex"), Integer)
        Me.dfToolBar.TextAlign = CType(resources.GetObject("dfToolBar.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.dfToolBar.Visible = CType(resources.GetObject("dfToolBar.Visible"), Boolean)
        Me.dfToolBar.Wrappable = CType(resources.GetObject("dfToolBar.Wrappable"), Boolean)
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Enabled = CType(resources.GetObject("ToolBarButton1.Enabled"), Boolean)
        Me.ToolBarButton1.ImageIndex = CType(resources.GetObject("ToolBarButton1.ImageIndex"), Integer)
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton1.Text = resources.GetString("ToolBarButton1.Text")
        Me.ToolBarButton1.ToolTipText = resources.GetString("ToolBarButton1.ToolTipText")
        Me.ToolBarButton1.Visible = CType(resources.GetObject("ToolBarButton1.Visible"), Boolean)
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Enabled = CType(resources.GetObject("ToolBarButton2.Enabled"), Boolean)
        Me.ToolBarButton2.ImageIndex = CType(resources.GetObject("ToolBarButton2.ImageIndex"), Integer)
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton2.Text = resources.GetString("ToolBarButton2.Text")
        Me.ToolBarButton2.ToolTipText = resources.GetString("ToolBarButton2.ToolTipText")
        Me.ToolBarButton2.Visible = CType(resources.GetObject("ToolBarButton2.Visible"), Boolean)
        '
        'NewNote
        '
        Me.NewNote.Enabled = CType(resources.GetObject("NewNote.Enabled"), Boolean)
        Me.NewNote.ImageIndex = CType(resources.GetObject("NewNote.ImageIndex"), Integer)
        Me.NewNote.Text = resources.GetString("NewNote.Text")
        Me.NewNote.ToolTipText = resources.GetString("NewNote.ToolTipText")
        Me.NewNote.Visible = CType(resources.GetObject("NewNote.Visible"), Boolean)
        '
        'ChangeNote
        '
        Me.ChangeNote.Enabled = CType(resources.GetObject("ChangeNote.Enabled"), Boolean)
        Me.ChangeNote.ImageIndex = CType(resources.GetObject("ChangeNote.ImageIndex"), Integer)
        Me.ChangeNote.Text = resources.GetString("ChangeNote.Text")
        Me.ChangeNote.ToolTipText = resources.GetString("ChangeNote.ToolTipText")
        Me.ChangeNote.Visible = CType(resources.GetObject("ChangeNote.Visible"), Boolean)
        '
        'DeleteNote
        '
        Me.DeleteNote.Enabled = CType(resources.GetObject("DeleteNote.Enabled"), Boolean)
        Me.DeleteNote.ImageIndex = CType(resources.GetObject("DeleteNote.ImageIndex"), Integer)
        Me.DeleteNote.Text = resources.GetString("DeleteNote.Text")
        Me.DeleteNote.ToolTipText = resources.GetString("DeleteNote.ToolTipText")
        Me.DeleteNote.Visible = CType(resources.GetObject("DeleteNote.Visible"), Boolean)
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Enabled = CType(resources.GetObject("ToolBarButton3.Enabled"), Boolean)
        Me.ToolBarButton3.ImageIndex = CType(resources.GetObject("ToolBarButton3.ImageIndex"), Integer)
        Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton3.Text = resources.GetString("ToolBarButton3.Text")
        Me.ToolBarButton3.ToolTipText = resources.GetString("ToolBarButton3.ToolTipText")
        Me.ToolBarButton3.Visible = CType(resources.GetObject("ToolBarButton3.Visible"), Boolean)
        '
        'MonthCAl
        '
        Me.MonthCAl.Enabled = CType(resources.GetObject("MonthCAl.Enabled"), Boolean)
        Me.MonthCAl.ImageIndex = CType(resources.GetObject("MonthCAl.ImageIndex"), Integer)
        Me.MonthCAl.Text = resources.GetString("MonthCAl.Text")
        Me.MonthCAl.ToolTipText = resources.GetString("MonthCAl.ToolTipText")
        Me.MonthCAl.Visible = CType(resources.GetObject("MonthCAl.Visible"), Boolean)
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Enabled = CType(resources.GetObject("ToolBarButton4.Enabled"), Boolean)
        Me.ToolBarButton4.ImageIndex = CType(resources.GetObject("ToolBarButton4.ImageIndex"), Integer)
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Text = resources.GetString("ToolBarButton4.Text")
        Me.ToolBarButton4.ToolTipText = resources.GetString("ToolBarButton4.ToolTipText")
        Me.ToolBarButton4.Visible = CType(resources.GetObject("ToolBarButton4.Visible"), Boolean)
        '
        'Aboutform
        '
        Me.Aboutform.Enabled = CType(resources.GetObject("Aboutform.Enabled"), Boolean)
        Me.Aboutform.ImageIndex = CType(resources.GetObject("Aboutform.ImageIndex"), Integer)
        Me.Aboutform.Text = resources.GetString("Aboutform.Text")
        Me.Aboutform.ToolTipText = resources.GetString("Aboutform.ToolTipText")
        Me.Aboutform.Visible = CType(resources.GetObject("Aboutform.Visible"), Boolean)
        '
        'ImageListtool
        '
        Me.ImageListtool.ImageSize = CType(resources.GetObject("ImageListtool.ImageSize"), System.Drawing.Size)
        Me.ImageListtool.ImageStream = CType(resources.GetObject("ImageListtool.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListtool.TransparentColor = System.Drawing.Color.Transparent
        '
        'dfDataGrid
        '
        Me.dfDataGrid.AccessibleDescription = resources.GetString("dfDataGrid.AccessibleDescription")
        Me.dfDataGrid.AccessibleName = resources.GetString("dfDataGrid.AccessibleName")
        Me.dfDataGrid.AllowSorting = False
        Me.dfDataGrid.AlternatingBackColor = System.Drawing.SystemColors.Info
        Me.dfDataGrid.Anchor = CType(resources.GetObject("dfDataGrid.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.dfDataGrid.BackgroundColor = System.Drawing.Color.OldLace
        Me.dfDataGrid.BackgroundImage = CType(resources.GetObject("dfDataGrid.BackgroundImage"), System.Drawing.Image)
        Me.dfDataGrid.CaptionFont = CType(resources.GetObject("dfDataGrid.CaptionFont"), System.Drawing.Font)
        Me.dfDataGrid.CaptionText = resources.GetString("dfDataGrid.CaptionText")
        Me.dfDataGrid.CaptionVisible = False
        Me.dfDataGrid.DataMember = ""
        Me.dfDataGrid.Dock = CType(resources.GetObject("dfDataGrid.Dock"), System.Windows.Forms.DockStyle)
        Me.dfDataGrid.Enabled = CType(resources.GetObject("dfDataGrid.Enabled"), Boolean)
        Me.dfDataGrid.Font = CType(resources.GetObject("dfDataGrid.Font"), System.Drawing.Font)
        Me.dfDataGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dfDataGrid.ImeMode = CType(resources.GetObject("dfDataGrid.ImeMode"), System.Windows.Forms.ImeMode)
        Me.dfDataGrid.Location = CType(resources.GetObject("dfDataGrid.Location"), System.Drawing.Point)
        Me.dfDataGrid.Name = "dfDataGrid"
        Me.dfDataGrid.ParentRowsBackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dfDataGrid.ReadOnly = True
        Me.dfDataGrid.RightToLeft = CType(resources.GetObject("dfDataGrid.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.dfDataGrid.Size = CType(resources.GetObject("dfDataGrid.Size"), System.Drawing.Size)
        Me.dfDataGrid.TabIndex = CType(resources.GetObject("dfDataGrid.TabIndex"), Integer)
        Me.dfDataGrid.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.NoteTableStyle})
        Me.dfDataGrid.Visible = CType(resources.GetObject("dfDataGrid.Visible"), Boolean)
        '
        'NoteTableStyle
        '
        Me.NoteTableStyle.AllowSorting = False
        Me.NoteTableStyle.AlternatingBackColor = System.Drawing.SystemColors.Info
        Me.NoteTableStyle.DataGrid = Me.dfDataGrid
        Me.NoteTableStyle.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.ID, Me.NoteName, Me.Status, Me.beginTime, Me.Period, Me.PeriodData, Me.Runtime, Me.RunTimeData, Me.MusicName})
        Me.NoteTableStyle.GridLineColor = System.Drawing.SystemColors.Desktop
        Me.NoteTableStyle.HeaderBackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(224, Byte), CType(192, Byte))
        Me.NoteTableStyle.HeaderFont = CType(resources.GetObject("NoteTableStyle.HeaderFont"), System.Drawing.Font)
        Me.NoteTableStyle.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.NoteTableStyle.MappingName = "Note"
        Me.NoteTableStyle.PreferredColumnWidth = CType(resources.GetObject("NoteTableStyle.PreferredColumnWidth"), Integer)
        Me.NoteTableStyle.PreferredRowHeight = CType(resources.GetObject("NoteTableStyle.PreferredRowHeight"), Integer)
        Me.NoteTableStyle.RowHeaderWidth = CType(resources.GetObject("NoteTableStyle.RowHeaderWidth"), Integer)
        '
        'ID
        '
        Me.ID.Alignment = CType(resources.GetObject("ID.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.ID.Format = ""
        Me.ID.FormatInfo = Nothing
        Me.ID.HeaderText = resources.GetString("ID.HeaderText")
        Me.ID.MappingName = resources.GetString("ID.MappingName")
        Me.ID.NullText = resources.GetString("ID.NullText")
        Me.ID.Width = CType(resources.GetObject("ID.Width"), Integer)
        '
        'NoteName
        '
        Me.NoteName.Alignment = CType(resources.GetObject("NoteName.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.NoteName.Format = ""
        Me.NoteName.FormatInfo = Nothing
        Me.NoteName.HeaderText = resources.GetString("NoteName.HeaderText")
        Me.NoteName.MappingName = resources.GetString("NoteName.MappingName")
        Me.NoteName.NullText = resources.GetString("NoteName.NullText")
        Me.NoteName.Width = CType(resources.GetObject("NoteName.Width"), Integer)
        '
        'Status
        '
        Me.Status.Alignment = CType(resources.GetObject("Status.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.Status.Format = ""
        Me.Status.FormatInfo = Nothing
        Me.Status.HeaderText = resources.GetString("Status.HeaderText")
        Me.Status.MappingName = resources.GetString("Status.MappingName")
        Me.Status.NullText = resources.GetString("Status.NullText")
        Me.Status.Width = CType(resources.GetObject("Status.Width"), Integer)
        '
        'beginTime
        '
        Me.beginTime.Alignment = CType(resources.GetObject("beginTime.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.beginTime.Format = ""
        Me.beginTime.FormatInfo = Nothing
        Me.beginTime.HeaderText = resources.GetString("beginTime.HeaderText")
        Me.beginTime.MappingName = resources.GetString("beginTime.MappingName")
        Me.beginTime.NullText = resources.GetString("beginTime.NullText")
        Me.beginTime.Width = CType(resources.GetObject("beginTime.Width"), Integer)
        '
        'Period
        '
        Me.Period.Alignment = CType(resources.GetObject("Period.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.Period.Format = ""
        Me.Period.FormatInfo = Nothing
        Me.Period.HeaderText = resources.GetString("Period.HeaderText")
        Me.Period.MappingName = resources.GetString("Period.MappingName")
        Me.Period.NullText = resources.GetString("Period.NullText")
        Me.Period.Width = CType(resources.GetObject("Period.Width"), Integer)
        '
        'PeriodData
        '
        Me.PeriodData.Alignment = CType(resources.GetObject("PeriodData.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.PeriodData.Format = ""
        Me.PeriodData.FormatInfo = Nothing
        Me.PeriodData.HeaderText = resources.GetString("PeriodData.HeaderText")
        Me.PeriodData.MappingName = resources.GetString("PeriodData.MappingName")
        Me.PeriodData.NullText = resources.GetString("PeriodData.NullText")
        Me.PeriodData.Width = CType(resources.GetObject("PeriodData.Width"), Integer)
        '
        'Runtime
        '
        Me.Runtime.Alignment = CType(resources.GetObject("Runtime.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.Runtime.Format = ""
        Me.Runtime.FormatInfo = Nothing
        Me.Runtime.HeaderText = resources.GetString("Runtime.HeaderText")
        Me.Runtime.MappingName = resources.GetString("Runtime.MappingName")
        Me.Runtime.NullText = resources.GetString("Runtime.NullText")
        Me.Runtime.Width = CType(resources.GetObject("Runtime.Width"), Integer)
        '
        'RunTimeData
        '
        Me.RunTimeData.Alignment = CType(resources.GetObject("RunTimeData.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.RunTimeData.Format = ""
        Me.RunTimeData.FormatInfo = Nothing
        Me.RunTimeData.HeaderText = resources.GetString("RunTimeData.HeaderText")
        Me.RunTimeData.MappingName = resources.GetString("RunTimeData.MappingName")
        Me.RunTimeData.NullText = resources.GetString("RunTimeData.NullText")
        Me.RunTimeData.Width = CType(resources.GetObject("RunTimeData.Width"), Integer)
        '
        'MusicName
        '
        Me.MusicName.Alignment = CType(resources.GetObject("MusicName.Alignment"), System.Windows.Forms.HorizontalAlignment)
        Me.MusicName.Format = ""
        Me.MusicName.FormatInfo = Nothing
        Me.MusicName.HeaderText = resources.GetString("MusicName.HeaderText")
        Me.MusicName.MappingName = resources.GetString("MusicName.MappingName")
        Me.MusicName.NullText = resources.GetString("MusicName.NullText")
        Me.MusicName.Width = CType(resources.GetObject("MusicName.Width"), Integer)
        '
        'mainForm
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
        Me.Controls.Add(Me.dfDataGrid)
        Me.Controls.Add(Me.dfToolBar)
        Me.Controls.Add(Me.DFStatus)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.Menu = Me.MainMenu1
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "mainForm"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        CType(Me.InforPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SunPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MonthPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dfDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
