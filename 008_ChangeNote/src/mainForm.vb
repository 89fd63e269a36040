' Hosts the main window of a note program. It checks for a startup switch, shows today's date in
' the status bar and binds a NoteCall.NoteList to the data grid. Menu items, toolbar buttons and
' grid double-clicks pass the grid's current row index to the same NoteList add, change and delete
' calls. When the list raises NoteChanged, the grid is rebound so it shows the edit. A separate
' date calculator program is launched from the startup folder.
Imports System.IO

Public Class mainForm

    ''' <summary>
    ''' Declared WithEvents so varNoteList_NoteChanged receives its NoteChanged event; it is created
    ''' in Load, so the menu and toolbar handlers rely on Load having run first.
    ''' </summary>
    Private WithEvents varNoteList As NoteCall.NoteList

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread; Main starts the message
    ''' loop with a new mainForm.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New mainForm)
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "窗体函数"
    Private Sub mainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Var_Run As Boolean
        Dim TmpData As MonthCal.DFDate
        Dim CmdLine As String
        ' The form runs only when started with the -Teldevan switch, matched without regard to
        ' case; otherwise End stops the process before anything loads.
        For Each CmdLine In Environment.GetCommandLineArgs
            If CmdLine.ToUpper = "-TELDEVAN" Then
                Var_Run = True
            End If
        Next
        If Var_Run = False Then
            End
        End If
        '
        TmpData = New MonthCal.DFDate(Today)
        ' Panel 2 gets the long month date and panel 1 the long Sun date, both built from today's
        ' date by MonthCal.DFDate.
        DFStatus.Panels(2).Text = TmpData.LongMonthDate
        DFStatus.Panels(1).Text = TmpData.LongSunDate
        TmpData = Nothing
        ' The list must exist before DataBind fills the grid; later edits rebind through
        ' NoteChanged.
        varNoteList = New NoteCall.NoteList
        varNoteList.DataBind(dfDataGrid)
    End Sub

    Private Sub mainForm_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If Me.WindowState = FormWindowState.Minimized Then
        End If
    End Sub

    Private Sub mainForm_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Setting a WithEvents variable to Nothing also unhooks its handlers, so the list no
        ' longer raises NoteChanged into this closing form.
        varNoteList = Nothing
    End Sub
#End Region

#Region "菜单响应函数"
    Private Sub MenuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuNew.Click
        varNoteList.AddNewNote(False)
    End Sub
    Private Sub MenuChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuChange.Click
        ' CurrentRowIndex is the grid row the user is on; NoteList decides what that index refers
        ' to.
        varNoteList.ChangeNote(dfDataGrid.CurrentRowIndex)
    End Sub
    Private Sub MenuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDelete.Click
        varNoteList.DeleteNote(dfDataGrid.CurrentRowIndex)
    End Sub

    Private Sub MenuQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuQuit.Click
        Me.Close()
    End Sub
#End Region

#Region "varNoteList变量事件响应"
    Private Sub varNoteList_NoteChanged() Handles varNoteList.NoteChanged
        '当笔记发生改动时，刷新数据网格
        varNoteList.DataBind(dfDataGrid)
    End Sub
#End Region

#Region "读入时光"
    Private Sub MenuMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuMonth.Click
        RunExe("DateCaculator.exe", "-STARTKEY")
    End Sub

    Private Sub RunExe(ByVal ExeName As String, ByVal Para As String)
        Dim FileName As String
        ' Replace collapses a doubled separator. For example, a startup path of C:\ gives
        ' C:\\DateCaculator.exe, which becomes C:\DateCaculator.exe.
        FileName = (Application.StartupPath + "\" + ExeName).Replace("\\", "\")
        If File.Exists(FileName) Then
            ' The path is quoted so folders containing spaces still launch, and Para follows after
            ' a single space.
            Shell("""" + FileName + """ " + Para, AppWinStyle.NormalFocus)
        Else
            MsgBox("没有找到文件" + FileName, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "SelreRex")
        End If
    End Sub

    Private Sub MenuYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuYear.Click
    End Sub

    Private Sub MenuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
#End Region

#Region "工具栏注册"
    Private Sub dfToolBar_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles dfToolBar.ButtonClick
        ' Buttons are told apart by their image index, and indexes 0 to 4 map onto the same
        ' actions as the menu items.
        Select Case e.Button.ImageIndex
            Case 0
                varNoteList.AddNewNote(False)
            Case 1
                varNoteList.ChangeNote(dfDataGrid.CurrentRowIndex)
            Case 2
                varNoteList.DeleteNote(dfDataGrid.CurrentRowIndex)
            Case 3
                RunExe("DateCaculator.exe", "-STARTKEY")
            Case 4
                Dim varAboutForm As New MonthCal.aboutForm
                varAboutForm.ShowDialog(Me)
            Case 5

        End Select
    End Sub

#End Region

#Region "可见对象注册函数"
    Private Sub dfDataGrid_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dfDataGrid.CurrentCellChanged
        ' Selecting the current row highlights the whole row whenever the focused cell moves.
        dfDataGrid.Select(dfDataGrid.CurrentRowIndex)
    End Sub

    Private Sub dfDataGrid_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dfDataGrid.DoubleClick
        varNoteList.ChangeNote(dfDataGrid.CurrentRowIndex)
    End Sub
#End Region

End Class
