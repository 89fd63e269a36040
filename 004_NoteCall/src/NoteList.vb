' Keeps the reminder list in a DataSet that is loaded from and saved back to an XML file beside
' the program, and drives both editing and scheduling from it. The constructor has to run first,
' since it loads the file and makes sure a "Note" table keyed on NoteName exists; the methods that
' touch that table rely on it. Adding, changing and deleting go through dialogs, then rewrite the
' whole file and raise NoteChanged. ShowMissNote and GetNextNote rebuild a NoteClass for each
' running row and compare its occurrence times with the current minute, reporting missed, due and
' upcoming reminders through message boxes and the ShowNote and NextNote events.
Imports System.Data
Imports System.IO
Public Class NoteList

    ''' <summary>
    ''' Carries one reminder occurrence out through the ShowNote and NextNote events.
    ''' </summary>
    Public Structure NextType
        Public NoteName As String
        Public NoteTime As Date
        Public NoteMusic As String
    End Structure

    ''' <summary>
    ''' Raised after every add and change, and after a confirmed delete, once the file has been
    ''' rewritten.
    ''' </summary>
    Public Event NoteChanged()
    ''' <summary>
    ''' Raised once for each reminder occurrence that falls exactly on the current minute, with its
    ''' name, time and music.
    ''' </summary>
    Public Event ShowNote(ByVal varNote As NextType)
    ''' <summary>
    ''' Raised once per GetNextNote call with the earliest future occurrence, or with the 12/31/2049
    ''' starting value and no name if none was found.
    ''' </summary>
    Public Event NextNote(ByVal varNextNote As NextType)
    ''' <summary>
    ''' Holds the single "Note" table, which is shared by every method.
    ''' </summary>
    Private DS As DataSet
    ''' <summary>
    ''' Collapsing a doubled backslash covers a startup path that already ends in one, for example
    ''' "C:\" gives "C:\\SelreRex.dat", which becomes "C:\SelreRex.dat".
    ''' </summary>
    Private Datafile As String = (Application.StartupPath + "\SelreRex.dat").Replace("\\", "\")
    Public Sub New()
        DS = New DataSet
        ' A missing file is not an error: the table is simply built empty below.
        If File.Exists(Datafile) Then DS.ReadXml(Datafile)
        If Not DS.Tables.Contains("Note") Then
            Dim NoteTB As DataTable = New DataTable("Note")
            With NoteTB
                ' The string columns hold display text for the grid, while the typed columns below
                ' are what NoteClass is rebuilt from.
                .Columns.Add("NoteName", Type.GetType("System.String")) '提醒名称
                .Columns.Add("Status", Type.GetType("System.String")) '提醒状态（运行/暂停）
                .Columns.Add("BeginTime", Type.GetType("System.String")) '起始时间（起始日期+开始提醒时间）
                .Columns.Add("Period", Type.GetType("System.String")) '提醒周期
                .Columns.Add("RunTimes", Type.GetType("System.String")) '运行次数（结束类型+提醒次数）
                .Columns.Add("MusicName", Type.GetType("System.String")) '音乐名

                .Columns.Add("BeginDate", Type.GetType("System.DateTime")) '起始提醒日期
                .Columns.Add("NoteTime", Type.GetType("System.DateTime")) '提醒时间
                .Columns.Add("RepeatType", Type.GetType("System.Int32")) '重复提醒类型
                .Columns.Add("EndType", Type.GetType("System.Int32")) '提醒终止方式
                .Columns.Add("RepeatTimes", Type.GetType("System.Int32")) '重复提醒次数
                .Columns.Add("EndDate", Type.GetType("System.DateTime")) '重复提醒终止日期
                .Columns.Add("Pause", Type.GetType("System.Boolean")) '提醒状态（True是暂停，False是运行）

                Dim PKs(1) As DataColumn
                ' With NoteName as primary key, a second row with the same name makes Rows.Add or
                ' an edit throw ConstraintException, which the add and change dialogs catch.
                PKs(0) = .Columns(0)
                .PrimaryKey = PKs
            End With
            DS.Tables.Add(NoteTB)
            NoteTB.Dispose()
        Else
            ' The key is set again on a table read from file, so the duplicate-name check works
            ' whichever path was taken.
            With DS.Tables("Note")
                Dim PKs(1) As DataColumn
                PKs(0) = .Columns(0)
                .PrimaryKey = PKs
            End With
        End If
    End Sub

    Public Sub DataBind(ByVal DFdatagrid As DataGrid)
        ' Bound again to the same source, Mono's DataGrid drops the table style's columns, so the
        ' list is refreshed instead: Mono's grid misses the first row added to an empty list. The
        ' list allows no new row: Mono's grid, entered while the list is empty, edits row 0 when new
        ' rows are allowed, which a read-only grid lacks.
        If DFdatagrid.DataSource IsNot DS Then DFdatagrid.DataSource = DS
        DFdatagrid.DataMember = DS.Tables("Note").TableName
        ' The binding context keyed by the same DataSet and member gives the grid's own
        ' CurrencyManager, whose list is the DataView the grid shows.
        Dim NoteRows As CurrencyManager = CType(DFdatagrid.BindingContext(DS, DFdatagrid.DataMember), CurrencyManager)
        CType(NoteRows.List, DataView).AllowNew = False
        NoteRows.Refresh()
        DFdatagrid.Refresh()
    End Sub

    ''' <summary>
    ''' FirstForm centres the dialog and shows it in the taskbar.
    ''' </summary>
    Public Sub AddNewNote(Optional ByVal FirstForm As Boolean = False)
        Dim nc As New NoteClass
        Dim noteform As New NoteForm(nc)
        If FirstForm Then
            noteform.StartPosition = FormStartPosition.CenterScreen
            noteform.ShowInTaskbar = True
        End If
        ' Cancelling ends the loop with nothing added; on OK a row is built from the NoteClass the
        ' dialog filled in.
        Do While (noteform.ShowDialog() = DialogResult.OK)
            With DS.Tables("Note")

                Dim dr As DataRow
                dr = .NewRow
                dr("NoteName") = nc.NoteName
                dr("Status") = IIf(nc.Pause, "暂停", "运行")
                dr("BeginTime") = Format(nc.BeginDate, "D") + " " + Format(nc.NoteTime, "t")
                ' Period is the text of each checked repeat option joined together, kept only for
                ' display.
                dr("Period") = IIf(noteform.DayOptional.Checked, noteform.DayOptional.Text, "") & _
                               IIf(noteform.MonthOptional.Checked, noteform.MonthOptional.Text, "") & _
                              IIf(noteform.LMonthOptional.Checked, noteform.LMonthOptional.Text, "") & _
                             IIf(noteform.YearOptional.Checked, noteform.YearOptional.Text, "") & _
                            IIf(noteform.LYearOptional.Checked, noteform.LYearOptional.Text, "") & _
                           IIf(noteform.WeekOptional.Checked, noteform.WeekOptional.Text, "")
                ' RunTimes is display text built from whichever end option is checked: a count, an
                ' end date in long date format, or the third option's own label.
                dr("RunTimes") = IIf(noteform.RunTimeOption1.Checked, "提醒" + noteform.TextBoxRunTimes.Text + "次后结束", "") & _
                                 IIf(noteform.RunTimeOption2.Checked, "结束日期" + Format(noteform.EndDate.SunDate, "D"), "") & _
                                 IIf(noteform.RunTimeOption3.Checked, noteform.RunTimeOption3.Text, "")
                dr("MusicName") = nc.MusicName
                dr("BeginDate") = nc.BeginDate
                dr("NoteTime") = nc.NoteTime
                dr("RepeatType") = CInt(nc.RepeatType)
                dr("EndType") = CInt(nc.EndType)
                dr("RepeatTimes") = nc.RepeatTimes
                dr("EndDate") = nc.EndDate
                dr("Pause") = nc.Pause
                Try
                    .Rows.Add(dr)
                Catch Ex As Data.ConstraintException
                    MsgBox("您输入的提醒名称已经存在，请重新输入！", MsgBoxStyle.Critical)
                    ' A duplicate name reopens the same dialog with the values the user entered,
                    ' so only the name needs changing.
                    Continue Do
                End Try
                Exit Do
            End With
        Loop
        noteform.Dispose()
        noteform = Nothing
        nc = Nothing
        ' The file and the event are written and raised even when the dialog was cancelled, and
        ' WriteSchema keeps the column types for the next load.
        DS.WriteXml(Datafile, XmlWriteMode.WriteSchema)
        RaiseEvent NoteChanged()

    End Sub

    ''' <summary>
    ''' RowIndex is a position in the table's Rows, not in a sorted or filtered view; an empty table
    ''' gets a message instead.
    ''' </summary>
    Public Sub ChangeNote(ByVal RowIndex As Integer)
        With DS.Tables("Note")
            If .Rows.Count > 0 Then
                With .Rows(RowIndex)
                    Dim nc As New NoteClass(.Item("NoteName"), .Item("BeginDate"), .Item("NoteTime"), CType(.Item("MusicName"), String), _
                  CType(.Item("RepeatType"), NoteClass.RepeatTypeEnum), CType(.Item("EndType"), NoteClass.EndTypeEnum), _
                CType(.Item("RepeatTimes"), Integer), CType(.Item("EndDate"), Date), CType(.Item("Pause"), Boolean))
                    Dim noteform As New NoteForm(nc)
                    ' Row fields are written in order, so a duplicate name fails at the first
                    ' assignment and the loop shows the dialog again.
                    While (noteform.ShowDialog = DialogResult.OK)
                        Try
                            .Item("NoteName") = nc.NoteName
                            .Item("Status") = IIf(nc.Pause, "暂停", "运行")
                            .Item("BeginTime") = Format(nc.BeginDate, "D") + " " + Format(nc.NoteTime, "t")
                            .Item("Period") = IIf(noteform.DayOptional.Checked, noteform.DayOptional.Text, "") & _
                                              IIf(noteform.MonthOptional.Checked, noteform.MonthOptional.Text, "") & _
                                             IIf(noteform.LMonthOptional.Checked, noteform.LMonthOptional.Text, "") & _
                                             IIf(noteform.YearOptional.Checked, noteform.YearOptional.Text, "") & _
                                             IIf(noteform.LYearOptional.Checked, noteform.LYearOptional.Text, "") & _
                                             IIf(noteform.WeekOptional.Checked, noteform.WeekOptional.Text, "")
                            .Item("RunTimes") = IIf(noteform.RunTimeOption1.Checked, "提醒" + noteform.TextBoxRunTimes.Text + "次后结束", "") & _
                                             IIf(noteform.RunTimeOption2.Checked, "结束日期" + Format(noteform.EndDate.SunDate, "D"), "") & _
                                             IIf(noteform.RunTimeOption3.Checked, noteform.RunTimeOption3.Text, "")
                            .Item("MusicName") = nc.MusicName
                            .Item("BeginDate") = nc.BeginDate
                            .Item("NoteTime") = nc.NoteTime
                            .Item("RepeatType") = CInt(nc.RepeatType)
                            .Item("EndType") = CInt(nc.EndType)
                            .Item("RepeatTimes") = nc.RepeatTimes
                            .Item("EndDate") = nc.EndDate
                            .Item("Pause") = nc.Pause
                            ' Commits the edited row so that the DataSet carries no pending
                            ' changes when it is saved.
                            DS.AcceptChanges()
                        Catch Ex As Data.ConstraintException
                            MsgBox("您输入的提醒名称已经存在，请重新输入！", MsgBoxStyle.Critical)
                            Continue While
                        End Try
                        Exit While
                    End While
                    noteform.Dispose()
                    noteform = Nothing
                    nc = Nothing
                    DS.WriteXml(Datafile, XmlWriteMode.WriteSchema)
                    RaiseEvent NoteChanged()
                End With
            Else
                MsgBox("没有提醒可以被修改！", MsgBoxStyle.Information)
            End If
        End With
    End Sub

    ''' <summary>
    ''' The user is asked to confirm by name; on Yes the row is removed, the file is rewritten and
    ''' NoteChanged is raised.
    ''' </summary>
    Public Sub DeleteNote(ByVal RowIndex As Integer)
        With DS.Tables("Note")
            If .Rows.Count > 0 Then
                If MsgBox("真的要删除" & .Rows(RowIndex).Item("NoteName") & "吗？", MsgBoxStyle.YesNo Or MsgBoxStyle.Information) = MsgBoxResult.Yes Then
                    .Rows.RemoveAt(RowIndex)
                    DS.WriteXml(Datafile, XmlWriteMode.WriteSchema)
                    RaiseEvent NoteChanged()
                End If
            Else
                MsgBox("没有提醒可以被删除！", MsgBoxStyle.Information)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reports, once only, every occurrence of a running reminder that has already passed, and
    ''' keeps a record of those already shown in a second XML file so they are not reported again on
    ''' later calls.
    ''' </summary>
    Public Sub ShowMissNote()
        With DS.Tables("Note")
            Dim dr As DataRow
            Dim nc As NoteClass
            Dim tempNoteTime, Now As Date
            Now = NowWithoutSec()
            Dim PassFile As String = (Application.StartupPath + "\PassData.dat").Replace("\\", "\")
            Dim PassDS As New Data.DataSet
            If File.Exists(PassFile) Then PassDS.ReadXml(PassFile)
            Dim PassTable As Data.DataTable
            If Not PassDS.Tables.Contains("PassNote") Then
                PassTable = New Data.DataTable("PassNote")
                PassTable.Columns.Add("NoteID", Type.GetType("System.String"))
                Dim PKs(1) As DataColumn
                PKs(0) = PassTable.Columns(0)
                PassTable.PrimaryKey = PKs
                PassDS.Tables.Add(PassTable)
                PassTable.Dispose()
            Else
                PassTable = PassDS.Tables("PassNote")
                Dim PKs(1) As DataColumn
                PKs(0) = PassTable.Columns(0)
                PassTable.PrimaryKey = PKs
            End If
            For Each dr In .Rows
                If Not CType(dr.Item("Pause"), Boolean) Then
                    nc = New NoteClass(dr.Item("NoteName"), dr.Item("BeginDate"), dr.Item("NoteTime"), CType(dr.Item("MusicName"), String), _
                  CType(dr.Item("RepeatType"), NoteClass.RepeatTypeEnum), CType(dr.Item("EndType"), NoteClass.EndTypeEnum), _
                CType(dr.Item("RepeatTimes"), Integer), CType(dr.Item("EndDate"), Date), CType(dr.Item("Pause"), Boolean))
                    ' Occurrences are checked in index order, and the scan stops at the first one
                    ' not before the current minute.
                    For i As Integer = 0 To nc.RepeatTimes - 1
                        tempNoteTime = nc.RunNoteTime(i)
                        If tempNoteTime >= Now Then Exit For
                        ' The key joins the name and the time text; single quotes are doubled only
                        ' for the filter syntax, so a name such as Tea's is searched as Tea''s but
                        ' stored unchanged.
                        If PassTable.Select("NoteID='" + (nc.NoteName + tempNoteTime.ToString).Replace("'", "''") + "'").Length <= 0 Then
                            MsgBox("提醒名称：" + nc.NoteName + vbNewLine + "提醒时间：" + tempNoteTime.ToLongDateString + tempNoteTime.ToLongTimeString + vbNewLine + "已经过期。", MsgBoxStyle.Information, "过期提醒")
                            Dim drPass As DataRow
                            drPass = PassTable.NewRow
                            drPass.Item("NoteID") = nc.NoteName + tempNoteTime.ToString
                            PassTable.Rows.Add(drPass)
                            ' The file is saved after each recorded occurrence, so those already
                            ' shown stay recorded if a later step fails.
                            PassDS.WriteXml(PassFile, XmlWriteMode.WriteSchema)
                        End If
                    Next
                End If
            Next
            PassTable = Nothing
        End With
    End Sub

    ''' <summary>
    ''' Meant to be called once a minute: it fires ShowNote for occurrences due now and reports the
    ''' nearest future one through NextNote.
    ''' </summary>
    Public Sub GetNextNote()
        With DS.Tables("Note")
            Dim dr As DataRow
            Dim nc As NoteClass
            Dim NoteTime, Now As Date
            Dim NextTime As NextType '下一个将要触发的提醒
            Now = NowWithoutSec()
            ' This starting value is later than any occurrence it is meant to beat, so the first
            ' future time found replaces it.
            NextTime.NoteTime = #12/31/2049# '取一个远大于现在的时间
            For Each dr In .Rows
                If Not CType(dr.Item("Pause"), Boolean) Then
                    nc = New NoteClass(dr.Item("NoteName"), dr.Item("BeginDate"), dr.Item("NoteTime"), CType(dr.Item("MusicName"), String), _
                  CType(dr.Item("RepeatType"), NoteClass.RepeatTypeEnum), CType(dr.Item("EndType"), NoteClass.EndTypeEnum), _
                CType(dr.Item("RepeatTimes"), Integer), CType(dr.Item("EndDate"), Date), CType(dr.Item("Pause"), Boolean))
                    Dim tmpNote As NextType
                    tmpNote.NoteName = nc.NoteName
                    For i As Integer = 0 To nc.RepeatTimes - 1
                        NoteTime = nc.RunNoteTime(i)
                        ' Both sides are whole minutes, so equality means "due in this minute";
                        ' earlier occurrences are passed over and the loop goes on.
                        If NoteTime = Now Then
                            tmpNote.NoteTime = NoteTime
                            tmpNote.NoteMusic = nc.MusicName
                            RaiseEvent ShowNote(tmpNote)
                        ElseIf NoteTime > Now Then
                            ' Only the first future occurrence of each reminder is compared; for
                            ' example, with the clock at 8:00, one at 9:05 followed by another at
                            ' 8:30 leaves 8:30 as the next.
                            If NextTime.NoteTime > NoteTime Then
                                NextTime.NoteTime = NoteTime
                                NextTime.NoteName = nc.NoteName
                            End If
                            Exit For
                        End If
                    Next
                End If
            Next
            RaiseEvent NextNote(NextTime)
        End With
    End Sub

    ''' <summary>
    ''' When the file is absent, 1/1/1900 is returned, which is earlier than any real write time.
    ''' </summary>
    Public Function NoteFileTime() As Date
        If File.Exists(Datafile) Then
            Return File.GetLastWriteTime(Datafile)
        Else
            Return #1/1/1900#
        End If
    End Function

    Private Function NowWithoutSec() As Date
        ' Seconds are zeroed so that comparisons with reminder times work per minute. The clock is
        ' read once, so the parts cannot come from both sides of a new hour or day.
        Dim Clock As Date = Now
        Return New Date(Clock.Year, Clock.Month, Clock.Day, Clock.Hour, Clock.Minute, 0)
    End Function
End Class
