' Shows a small note window that slides up from the bottom-right of the primary screen, then
' slides back down and closes. The command line supplies the note text (-n), a media file (-m) and
' a time (-T), and the process ends unless a fixed flag argument is present. MoveTimer moves the
' form by moveStep for 20 ticks, and the sign of moveStep picks the direction. The first tick
' plays the media file once and starts CloseTimer, which triggers the downward slide. Clicking the
' note stores text plus time in an XML file, then slides the window away.
Imports DFWave
Public Class showForm

    Private moveStep, topstep As Integer
    Private MusicFile, NoteTime As String
    <STAThread()> Public Shared Sub Main()
        Application.Run(New showForm)
    End Sub
    Private WithEvents varMid As MidiFile
    Private WithEvents varWav As WaveFile
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "窗体事件"
    Private Sub showForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Placing the top at the working-area height puts the form just below the visible area, so
        ' the upward ticks reveal it.
        Me.Top = GetScreenWorkingArea.Height() '将窗体定位到客户区的最底部
        Me.Left = Me.GetScreenWorkingArea.Width - 164 '将窗体定位到屏幕的右侧
        topstep = 0
        moveStep = -8 '设置窗体上滚
        ' Mono draws a LinkLabel aligned to the middle below its bounds, where it can be neither read
        ' nor clicked.
        NoteLabel.TextAlign = ContentAlignment.TopLeft
        Dim argCount As Integer
        Dim checkFlag As Boolean
        Dim sArgs() As String '接受命令行数组
        sArgs = System.Environment.GetCommandLineArgs()
        ' Every argument is tested against all four options, so a later match overwrites an
        ' earlier one.
        For argCount = sArgs.GetLowerBound(0) To sArgs.GetUpperBound(0)
            ' Only the two-character prefix is cut, so a "-n" or "-m" inside the value stays.
            If sArgs(argCount).StartsWith("-n") Then '命令行参数的提示信息
                NoteLabel.Text = sArgs(argCount).Substring(2)
            End If
            If sArgs(argCount).StartsWith("-m") Then '命令行参数,媒体文件路径及文件名
                MusicFile = sArgs(argCount).Substring(2)
            End If
            If sArgs(argCount).StartsWith("-T") Then '命令行参数提示时间
                ' Replace removes every "-T" in the argument, so "-T9:00" gives "9:00".
                NoteTime = sArgs(argCount).Replace("-T", "")
            End If
            If sArgs(argCount).ToUpper = "-EXAMPLEKEY" Then
                checkFlag = True '检查命令行参数
            End If
        Next
        ' Without the flag, End stops the whole application before the form is shown.
        If checkFlag = False Then
            End
        End If
    End Sub
#End Region

#Region "移动效果"
    ''' <summary>
    ''' With moveStep -8, 20 ticks lift the form 160 pixels. With +8 it drops back the same distance
    ''' before closing. topstep is reset so the next pass counts from zero.
    ''' </summary>
    Private Sub moveTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveTimer.Tick
        Me.TopMost = False '将窗口总在最顶端属性设置为否
        Me.Opacity = 0.8 '设置窗口的透明度
        Me.Top = Me.Top + moveStep
        '移动一步
        topstep = topstep + 1
        ' PlayMusic clears MusicFile after its first attempt, so later ticks return at once and
        ' the sound starts only once.
        PlayMusic()
        CloseTimer.Enabled = True
        If topstep = 20 Then '是否停留2秒
            MoveTimer.Enabled = False
            '关闭定时器
            If moveStep < 0 Then
                Me.TopMost = True '将窗口总在最顶端属性设置为是
                Me.Opacity = 100
            Else
                Me.Hide()
                Me.WindowState = FormWindowState.Minimized
                Me.Close()
            End If
            topstep = 0
        End If

    End Sub

#End Region
#Region "闭合控件所在屏幕的大小-不包括任务栏的高度"
    ''' <summary>
    ''' If no screen reports Primary, the function falls through and returns an empty Size of 0 by
    ''' 0.
    ''' </summary>
    Public Function GetScreenWorkingArea() As Size
        Dim Srcn As Screen
        For Each Srcn In Screen.AllScreens '遍历显示器
            If Srcn.Primary Then '检测控件所在的主要显示器
                Return Srcn.WorkingArea.Size '返回不包括任务栏的整个屏幕的大小
            End If
        Next
    End Function
#End Region
#Region "闭合控件所在屏幕的大小-包括任务栏"
    Public Function GetScreenSize() As Size
        Dim Srcn As Screen
        For Each Srcn In Screen.AllScreens
            If Srcn.Primary Then
                Return Srcn.Bounds.Size '返回闭合控件所在屏幕的大小
            End If
        Next
    End Function
#End Region

#Region "弹出窗体的效果"
    Private Sub NoteLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles NoteLabel.LinkClicked
        MsgBox(NoteLabel.Text, MsgBoxStyle.Information)
        '建立提示信息不再提示节点
        Dim strFileName As String = (Application.StartupPath & "\PassData.dat").Replace("\\", "\")
        Dim strNewRow As DataRow
        Dim ds As New DataSet
        If System.IO.File.Exists(strFileName) Then
            ds.ReadXml(strFileName)
        End If
        ' A new table gets NoteID as its key. A table read from the file gets the key set again,
        ' because WriteXml with IgnoreSchema saves no schema.
        If ds.Tables.Contains("PassNote") = False Then
            Dim tb As New DataTable("PassNote")
            tb.Columns.Add("NoteID", System.Type.GetType("System.String"))
            Dim pks(1) As DataColumn
            pks(0) = tb.Columns(0)
            tb.PrimaryKey = pks

            ds.Tables.Add(tb)
            tb.Dispose()
        Else
            Dim pks(1) As DataColumn
            pks(0) = ds.Tables("PassNote").Columns(0)
            ds.Tables("PassNote").PrimaryKey = pks
        End If
        strNewRow = ds.Tables("PassNote").NewRow
        ' The text and time are joined, so "Meeting" with "-T9:00" gives "Meeting9:00"; without -T
        ' the text alone.
        strNewRow("NoteID") = NoteLabel.Text & NoteTime
        ' The primary key makes a repeated NoteID raise ConstraintException, which is swallowed,
        ' so the file is not rewritten.
        Try
            ds.Tables("PassNote").Rows.Add(strNewRow)
            ds.WriteXml(strFileName, XmlWriteMode.IgnoreSchema)
        Catch conex As ConstraintException
        Finally
            ds.Dispose()
            ds = Nothing
        End Try
        ' After the click the window slides down, as CloseTimer would do.
        moveStep = 8 '设置窗体下滚
        Me.MoveTimer.Enabled = True
    End Sub
#End Region

    ''' <summary>
    ''' An empty or missing path does nothing. Only .MID and .WAV, compared case-insensitively, are
    ''' played, and other extensions are ignored.
    ''' </summary>
    Public Sub PlayMusic()
        If MusicFile = "" Then Exit Sub
        If Not System.IO.File.Exists(MusicFile) Then Exit Sub
        If System.IO.Path.GetExtension(MusicFile).ToUpper = ".MID" Then
            Try
                varMid = New MidiFile(MusicFile)
                varMid.Play()
            Catch mex As MediaException
                ' Clearing the field on failure makes the Closed handler skip this player.
                varMid = Nothing
            End Try
        ElseIf System.IO.Path.GetExtension(MusicFile).ToUpper = ".WAV" Then
            Try
                varWav = New WaveFile(MusicFile)
                varWav.Play()
            Catch mex As MediaException
                varWav = Nothing
            End Try
        End If
        MusicFile = ""
    End Sub

    ''' <summary>
    ''' Reverses the direction and restarts MoveTimer, so the form slides down and then closes.
    ''' </summary>
    Private Sub CloseTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseTimer.Tick
        moveStep = 8 '设置窗体下滚
        Me.MoveTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Stops any playback still running when the form closes. The MIDI file is also closed before
    ''' its reference is dropped.
    ''' </summary>
    Private Sub showForm_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If Not varMid Is Nothing Then
            If varMid.Playing Then
                varMid.StopPlay()
            End If
            varMid.CloseFile()
            varMid = Nothing
        End If

        If Not varWav Is Nothing Then
            If varWav.Playing Then
                varWav.StopPlay()
            End If
            varWav = Nothing
        End If
    End Sub
End Class
