''' <summary>
''' Runs as a hidden tray form that allows one instance through a named global atom, shows a splash
''' form and, once the splash is disposed, loads a note list whose events set the tray tooltip and
''' launch reminder programs. NoteTimer checks the list once a minute and rebuilds it when the file
''' time the list reports changes. Menu items start helper executables through RunExe, and the
''' shutdown item keeps a reusable SetShutDown form with a scheduled time.
''' </summary>
Public Class HideForm
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Sentinel value meaning no note file time has been recorded yet; NoteTimer_Tick treats it as
    ''' the first run.
    ''' </summary>
    Dim NoteFileTime As DateTime = New DateTime(1900, 1, 1, 0, 0, 0, 0)

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    Public Declare Function GlobalFindAtom Lib "kernel32" Alias _
        "GlobalFindAtomA" (ByVal lpString As String) As Short
    Public Declare Function GlobalAddAtom Lib "kernel32" Alias _
        "GlobalAddAtomA" (ByVal lpString As String) As Short
    Public Declare Function GlobalDeleteAtom Lib "kernel32" Alias _
        "GlobalDeleteAtom" (ByVal nAtom As Short) As Short
    Private Const AppAtom As String = "DPNote"
    ''' <summary>
    ''' Set only when this instance adds the atom, so it stays 0 in an instance that exits on
    ''' finding one.
    ''' </summary>
    Private AtomId As Short
    <STAThread()> Shared Sub Main()
        Application.Run(New HideForm)
    End Sub

    Private Sub HideForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lngAtom As Long
        ' A nonzero result means another instance has already registered the atom name.
        lngAtom = GlobalFindAtom(AppAtom)
        If lngAtom Then
            ' Windows 95 下，查找到原子就意味着已经运行了一个实例，
            ' 不管有没有显示窗体。
            ClockNotifyIcon.Visible = False
            ' The instance ends before adding its own atom, so its Disposed handler deletes
            ' nothing.
            Me.Dispose()
            End
        Else
            AtomId = GlobalAddAtom(AppAtom)
        End If
        '在 Win95 下中断，系统不能自动删除原子，需要在下面第一行定义
        ' 原子变量然后调用 GlobalDeleteAtom(AtomID)
        splashf = New MonthCal.SpashForm
        ' Note loading waits for this splash form's Disposed event rather than starting here.
        splashf.Show()
        Me.Top = 2000
        Me.Left = 0
    End Sub

    Private Sub HideForm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Deletes only the atom this instance added, leaving a running instance's atom in place.
        If AtomId Then
            GlobalDeleteAtom(AtomId)
        End If
    End Sub
    Private Sub MI_Ico_Quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Ico_Quit.Click
        If MsgBox("退出，将停止提醒，继续？", MsgBoxStyle.OKCancel Or MsgBoxStyle.Question) = MsgBoxResult.Ok Then
            ClockNotifyIcon.Visible = False
            Me.Dispose()
        End If
    End Sub
    Private WithEvents splashf As MonthCal.SpashForm
    ''' <summary>
    ''' Builds the list, shows missed notes and asks for the next note, then hides and starts the
    ''' timer. NoteFileTime keeps its sentinel, so the first tick at second 0 builds the list again
    ''' and records the time.
    ''' </summary>
    Private Sub splashf_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles splashf.Disposed
        DPNote = New NoteCall.NoteList
        DPNote.ShowMissNote()
        DPNote.GetNextNote()
        Me.WindowState = FormWindowState.Minimized
        Me.Hide()
        NoteTimer.Enabled = True
    End Sub


    ''' <summary>
    ''' Each menu handler launches a helper program beside this executable and then minimizes and
    ''' hides the form again.
    ''' </summary>
    Private Sub AboutMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenu.Click
        RunExe("aboutSelreRex.exe", "-Teldevan")
        Me.WindowState = FormWindowState.Minimized
        Me.Hide()
    End Sub

    Private Sub MI_Icon_Count_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Icon_Count.Click
        RunExe("DateCaculator.exe", "-STARTKEY")
        Me.WindowState = FormWindowState.Minimized
        Me.Hide()
    End Sub

    Private Sub MI_Icon_AddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Icon_AddNew.Click
        RunExe("NewNote.exe", "-Teldevan")
        Me.WindowState = FormWindowState.Minimized
        Me.Hide()

    End Sub

    Private Sub ClockNotifyIcon_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClockNotifyIcon.DoubleClick
        RunExe("ChangeNote.exe", "-Teldevan")
        Me.WindowState = FormWindowState.Minimized
        Me.Hide()
    End Sub

    Private Sub MI_Icon_ReadNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Icon_ReadNote.Click
        RunExe("ChangeNote.exe", "-Teldevan")
        Me.WindowState = FormWindowState.Minimized
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Closing the shutdown form by disposal clears the schedule and resets the menu text, and
    ''' dropping the reference makes the next click create a fresh form.
    ''' </summary>
    Private Sub SetForm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetForm.Disposed
        MI_Ico_ShutDown.Checked = False
        MI_Ico_ShutDown.Text = "定时关机(&E)"
        ShutDown = False
        SetForm = Nothing
    End Sub
    Private Sub newlistMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newlistMenu.Click
        System.Diagnostics.Process.Start("http://www.notestudio.example")
    End Sub

    ''' <summary>
    ''' Designer starts NoteTimer at 1000 ms. Only the tick in second 0 of each minute does the work;
    ''' a 60000 ms interval would drift past second 0 by the time each tick takes, and stop.
    ''' </summary>
    Private Sub NoteTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoteTimer.Tick
        '逢0秒才处理
        If Now.Second <> 0 Then
            Exit Sub
        End If
        ' Example: a tick at 10:05:00 records time T. At 10:06:00 the list still reports T, so
        ' only GetNextNote runs. A changed time rebuilds the list and shows missed notes again.
        If NoteFileTime = New DateTime(1900, 1, 1, 0, 0, 0, 0) Then
            '第一次启动
            DPNote = New NoteCall.NoteList
            DPNote.ShowMissNote()
            NoteFileTime = DPNote.NoteFileTime()
        ElseIf NoteFileTime <> DPNote.NoteFileTime Then
            'NoteFile被修改
            DPNote = Nothing
            DPNote = New NoteCall.NoteList
            DPNote.ShowMissNote()
            NoteFileTime = DPNote.NoteFileTime()
        End If
        DPNote.GetNextNote()
    End Sub
    Private WithEvents DPNote As NoteCall.NoteList
    Private Sub DPNote_NextNote(ByVal varNextNote As NoteCall.NoteList.NextType) Handles DPNote.NextNote
        ' NotifyIcon.Text throws ArgumentException when the string exceeds its length limit, so a
        ' long note name falls back to the short message.
        Dim varData As New MonthCal.DFDate(Now)
        Try
            Me.ClockNotifyIcon.Text = varData.LongSunDate & vbCrLf
            Me.ClockNotifyIcon.Text += varData.LongMonthDate & vbCrLf
            ' An empty name means the list has no upcoming note.
            If Len(varNextNote.NoteName) > 0 Then
                Me.ClockNotifyIcon.Text += varNextNote.NoteName & vbCrLf
                Me.ClockNotifyIcon.Text += varNextNote.NoteTime.ToLongDateString
                Me.ClockNotifyIcon.Text += varNextNote.NoteTime.ToShortTimeString
            Else
                Me.ClockNotifyIcon.Text += "当前无提醒"
            End If
        Catch ex As System.ArgumentException
            Me.ClockNotifyIcon.Text = "提醒的名称太长，无法显示..."
        End Try
        Me.WindowState = FormWindowState.Minimized
        Me.Hide()
        Exit Sub

    End Sub

    Private Sub DPNote_ShowNote(ByVal varNote As NoteCall.NoteList.NextType) Handles DPNote.ShowNote
        ' A music path is built only when the note names a file. With a StartupPath of C:\, the
        ' joined C:\\midi\ collapses to C:\midi\.
        Dim strNoteMusic As String = IIf(varNote.NoteMusic.Length() > 0, (Application.StartupPath & "\midi\" & varNote.NoteMusic).Replace("\\", "\"), "")
        ' Each argument is wrapped in quotes so names and paths with spaces stay one argument, and
        ' Chr(34) closes the final time argument.
        Dim CmdLine As String = """-n" & varNote.NoteName & """ ""-m" & strNoteMusic & """ -EXAMPLEKEY ""-T" & varNote.NoteTime & Chr(34)
        RunExe("note.exe", CmdLine)
        Me.WindowState = FormWindowState.Minimized
        Me.Hide()
    End Sub
    ''' <summary>
    ''' ShutDown and ShutDownTime hold the last schedule confirmed with OK and preload the picker on
    ''' the next open.
    ''' </summary>
    Private ShutDown As Boolean
    Private ShutDownTime As DateTime
    Private WithEvents SetForm As SetShutDown
    Private Sub MI_Ico_ShutDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Ico_ShutDown.Click
        ' A new form is made on the first click or after disposal. A visible form is only brought
        ' forward.
        If SetForm Is Nothing Then
            SetForm = New SetShutDown
        ElseIf SetForm.Visible Then
            ' The countdown shows the form already, with its 取消; it cannot also open as a dialog.
            SetForm.Activate()
            Exit Sub
        End If
        If ShutDown Then
            SetForm.shutDownTime.Value = ShutDownTime
        Else
            SetForm.shutDownTime.Value = Now
        End If
        ' The timer stays off while the dialog is open. OK turns it back on; 取消 disposes the form,
        ' which clears the schedule, and a dialog closed any other way leaves the schedule running.
        SetForm.Timer1.Enabled = False
        If SetForm.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Me.MI_Ico_ShutDown.Checked = True
            ShutDownTime = SetForm.shutDownTime.Value
            Me.MI_Ico_ShutDown.Text = "定时关机(&E)    " & ShutDownTime.ToLongTimeString
            ShutDown = True
        End If
        If ShutDown Then SetForm.Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Resolves the name against the startup folder and collapses a doubled backslash. A missing
    ''' file shows a message and runs nothing.
    ''' </summary>
    Private Sub RunExe(ByVal ExeName As String, ByVal Para As String)
        Dim strFileName As String = (Application.StartupPath & "\" & ExeName).Replace("\\", "\")
        If IO.File.Exists(strFileName) Then
            Shell(strFileName & " " & Para, AppWinStyle.NormalFocus)
        Else
            MsgBox("没有找到文件" & strFileName, MsgBoxStyle.Critical, "SelreRex")
        End If
    End Sub

End Class
