Imports System.Reflection
Imports DFWave

Public Class WindowTests

    Private Shared Sub Count(ByVal f As DateCaculator.MonthForm)
        GetType(DateCaculator.MonthForm).GetMethod("CountButton_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {f.CountButton, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub DateCaculatorComputesItsThreeModes()
        Using f As New DateCaculator.MonthForm
            f.PanCalendar1.SunDate = #6/21/2004#
            f.PanCalendar2.SunDate = #6/1/2004#
            f.DayCount.Text = "10"
            f.Option2.Checked = True
            Count(f)
            Assert.Equal(#7/1/2004#, f.PanCalendar2.SunDate.Date)
            Assert.Contains("开始日期：2004年6月21日 星期一 甲申年五月初四", f.ShowText.Text)
            Assert.Contains("间隔天数：10", f.ShowText.Text)
            f.Option1.Checked = True
            f.DayCount.Text = "30"
            Count(f)
            Assert.Equal(#6/1/2004#, f.PanCalendar1.SunDate.Date)
            f.Option3.Checked = True
            f.PanCalendar2.SunDate = #5/31/2004#
            Count(f)
            Assert.Equal("-1", f.DayCount.Text)
        End Using
    End Sub

    Friend Shared Messages As New List(Of String)

    ''' <summary>
    ''' Answers the dialogs that open next as a user would, one step each: a step runs on the top
    ''' modal form once it is no longer the form the step before ran on.
    ''' </summary>
    Friend Shared Sub Answer(ByVal ParamArray Steps As Action(Of Form)())
        Dim i As Integer, last As Form = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim top As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible And f.Modal)
                               If top Is Nothing OrElse top Is last Then Return
                               last = top
                               i += 1
                               If i = Steps.Length Then t.Stop()
                               Steps(i - 1)(top)
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' Records a message box's caption and text and clicks its first button (OK, or Yes).
    ''' </summary>
    Friend Shared Sub Ok(ByVal box As Form)
        Messages.Add(box.Text & ":" & CStr(box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
        box.Controls.OfType(Of Button).First.PerformClick()
    End Sub

    Friend Shared Function Fill(ByVal Name As String, Optional ByVal Start As Date = Nothing) As Action(Of Form)
        Return Sub(f)
                   Dim nf As NoteCall.NoteForm = CType(f, NoteCall.NoteForm)
                   nf.NoteName.Text = Name
                   If Start <> Nothing Then
                       nf.NoteDate.SunDate = Start
                       nf.NoteDate.Time = Start
                   End If
                   nf.DayOptional.Checked = True
                   nf.SaveButton.PerformClick()
               End Sub
    End Function

    Friend Shared Function SavedNotes() As DataRowCollection
        Dim ds As New DataSet
        ds.ReadXml(IO.Path.Combine(Application.StartupPath, "SelreRex.dat"))
        Return ds.Tables("Note").Rows
    End Function

    <Fact>
    Public Sub NewNoteSavesWhatTheDialogHolds()
        NoteCallTests.WriteNotes()
        Answer(Fill("喝水"))
        Dim nl As New NoteCall.NoteList
        nl.AddNewNote(True)
        Dim row As DataRow = SavedNotes(0)
        Assert.Equal("喝水", row("NoteName"))
        Assert.Equal(CInt(NoteCall.NoteClass.RepeatTypeEnum.Day), CInt(row("RepeatType")))
    End Sub

    <Fact>
    Public Sub DuplicateNameReopensTheDialogWithWhatWasEntered()
        NoteCallTests.WriteNotes(New NoteCall.NoteClass("喝水", #1/1/2030#, #9:00:00 AM#, ""))
        Messages.Clear()
        Answer(Fill("喝水", #1/5/2030 7:45:00 AM#), AddressOf Ok, Fill("吃饭"))
        Dim nl As New NoteCall.NoteList
        nl.AddNewNote(True)
        Assert.Contains("已经存在", Messages(0))
        Dim row As DataRow = SavedNotes(1)
        Assert.Equal("吃饭", row("NoteName"))
        Assert.Equal(#1/5/2030#, CDate(row("BeginDate")))
        Assert.Equal("07:45", CDate(row("NoteTime")).ToString("HH:mm"))
    End Sub

    <Fact>
    Public Sub ChangeNoteOpensEmptyThenShowsANewReminderInSixColumns()
        NoteCallTests.WriteNotes()
        Using f As New ChangeNote.mainForm
            'Load's switch check would end the test host, so the test joins the list as Load does
            RemoveHandler f.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), f, "mainForm_Load"), EventHandler)
            Dim nl As New NoteCall.NoteList
            GetType(ChangeNote.mainForm).GetProperty("varNoteList", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, nl)
            nl.DataBind(f.dfDataGrid)
            f.Show()
            Application.DoEvents()
            Answer(Fill("喝水"))
            f.MenuNew.PerformClick()
            Dim maps As New List(Of String)
            For Each c As DataGridColumnStyle In f.NoteTableStyle.GridColumnStyles
                If c.Width > 0 Then maps.Add(c.MappingName)
            Next
            Assert.Equal(New String() {"NoteName", "Status", "BeginTime", "Period", "RunTimes", "MusicName"}, maps.ToArray)
            Assert.Equal("喝水", f.dfDataGrid(0, 1))
            Assert.Contains("每天", CStr(f.dfDataGrid(0, 4)))
            Assert.True(f.dfDataGrid.GetCellBounds(0, 1).Height > 0)
        End Using
    End Sub

    <Fact>
    Public Sub TrayTooltipShowsTodayAndTheNextReminder()
        Using f As New SelreRex.HideForm
            Dim nextNote As MethodInfo = GetType(SelreRex.HideForm).GetMethod("DPNote_NextNote", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim icon As NotifyIcon = CType(GetType(SelreRex.HideForm).GetField("_ClockNotifyIcon", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), NotifyIcon)
            Dim n As New NoteCall.NoteList.NextType
            nextNote.Invoke(f, New Object() {n})
            Dim today As New MonthCal.DFDate(Now)
            Assert.Equal(today.LongSunDate & vbCrLf & today.LongMonthDate & vbCrLf & "当前无提醒", icon.Text)
            n.NoteName = "喝水"
            n.NoteTime = #1/2/2030 9:00:00 AM#
            nextNote.Invoke(f, New Object() {n})
            Assert.Contains(vbCrLf & "喝水" & vbCrLf, icon.Text)
            icon.Visible = False
        End Using
    End Sub

    Private Completed As Boolean

    <Fact>
    Public Sub WaveFilePlaysForItsLengthThenCompletes()
        Dim file As String = IO.Path.Combine(Application.StartupPath, "t.wav")
        Dim data(2399) As Byte '0.3 s at 8000 bytes a second
        Using w As New IO.BinaryWriter(IO.File.Create(file))
            w.Write(Text.Encoding.ASCII.GetBytes("RIFF")) : w.Write(36 + data.Length) : w.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(8000) : w.Write(CShort(1)) : w.Write(CShort(8))
            w.Write(Text.Encoding.ASCII.GetBytes("data")) : w.Write(data.Length) : w.Write(data)
        End Using
        Dim wav As New WaveFile(file)
        AddHandler wav.PlayCompleted, Sub() Completed = True
        Dim started As Date = Now
        wav.Play()
        Assert.True(wav.Playing)
        While Not Completed And Now < started.AddSeconds(5)
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.True(Completed)
        Assert.False(wav.Playing)
        Assert.InRange((Now - started).TotalSeconds, 0.3, 2)
    End Sub

    <Fact>
    Public Sub MidiFileRefusesAFileThatIsNoMidi()
        Dim file As String = IO.Path.Combine(Application.StartupPath, "t.mid")
        IO.File.WriteAllText(file, "no midi")
        Assert.Throws(Of MediaException)(Function() New MidiFile(file))
        Assert.Throws(Of MediaException)(Function() New MidiFile(file & ".missing"))
    End Sub

End Class
