Imports System.Reflection
Imports DFWave

Public Class WindowTests

    Private Shared Sub Count(ByVal f As DateCaculator.MonthForm)
        ' The private click handler is invoked by reflection, with the button as sender, so the
        ' calculation runs without a real click.
        GetType(DateCaculator.MonthForm).GetMethod("CountButton_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {f.CountButton, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub DateCaculatorComputesItsThreeModes()
        Using f As New DateCaculator.MonthForm
            f.PanCalendar1.SunDate = #6/21/2004#
            f.PanCalendar2.SunDate = #6/1/2004#
            f.DayCount.Text = "10"
            f.Option2.Checked = True
            ' Option2 adds the count to the first date and writes the result into the second: 21
            ' June plus 10 days is 1 July.
            Count(f)
            Assert.Equal(#7/1/2004#, f.PanCalendar2.SunDate.Date)
            Assert.Contains("开始日期：2004年6月21日 星期一 甲申年五月初四", f.ShowText.Text)
            Assert.Contains("间隔天数：10", f.ShowText.Text)
            f.Option1.Checked = True
            f.DayCount.Text = "30"
            ' Option1 works backwards from the second date: 1 July minus 30 days is 1 June.
            Count(f)
            Assert.Equal(#6/1/2004#, f.PanCalendar1.SunDate.Date)
            f.Option3.Checked = True
            f.PanCalendar2.SunDate = #5/31/2004#
            Count(f)
            ' Option3 computes the count from the two dates. An end one day before the start gives
            ' −1.
            Assert.Equal("-1", f.DayCount.Text)
            'a second interval, with the last one's minus sign still in the box
            f.PanCalendar2.SunDate = #5/30/2004#
            Messages.Clear()
            ' Using disposes the answering timer when the call returns. Messages must stay empty,
            ' so the leftover minus sign may not bring up an input message box.
            Using Answer(AddressOf Ok)
                Count(f)
            End Using
            Assert.Empty(Messages)
            Assert.Equal("-2", f.DayCount.Text)
            'a pasted count that is not all digits
            f.Option2.Checked = True
            f.DayCount.Text = "1a"
            Messages.Clear()
            ' The timer is not disposed here, so it is still running when the count 1a opens a
            ' message box, which Ok records and closes.
            Answer(AddressOf Ok)
            Count(f)
            Assert.EndsWith(":请输入间隔天数！", Messages.Single)
        End Using
    End Sub

    ''' <summary>
    ''' This list is shared by Ok and every test that answers dialogs, so each test clears it before
    ''' it counts messages.
    ''' </summary>
    Friend Shared Messages As New List(Of String)

    ''' <summary>
    ''' Answers the dialogs that open next as a user would, one step each: a step runs on the top
    ''' modal form once it is no longer the form the step before ran on, outside the timer's tick,
    ''' so that a message box the step opens is answered too. Steps left over when the test is done
    ''' are dropped by disposing the timer returned.
    ''' </summary>
    Friend Shared Function Answer(ByVal ParamArray Steps As Action(Of Form)()) As Timer
        ' i counts the steps started so far. last is the form the previous step ran on, so the
        ' same dialog is never answered twice.
        Dim i As Integer, last As Form = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' The last visible modal form in OpenForms is taken as the dialog
                               ' on top. Message boxes are found this way too, since Ok reads them
                               ' as Forms.
                               Dim top As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible And f.Modal)
                               ' When nothing new is on top, the tick returns, and the next step
                               ' waits for the dialog the previous step opens.
                               If top Is Nothing OrElse top Is last Then Return
                               last = top
                               i += 1
                               ' The timer stops when the last step is started, so no later dialog
                               ' is touched.
                               If i = Steps.Length Then t.Stop()
                               ' BeginInvoke queues the step to run after this tick returns. A
                               ' step that opens a message box therefore waits in that box's modal
                               ' loop, not inside the tick, and the timer keeps ticking to answer
                               ' it. For example, Fill clicks Save, a refusal box opens, and the
                               ' next tick runs Ok on it.
                               top.BeginInvoke(Steps(i - 1), top)
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Records a message box's caption and text and clicks its first button (OK, or Yes).
    ''' </summary>
    Friend Shared Sub Ok(ByVal box As Form)
        ' The record is the caption, a colon and the text, as in NoteCall:请输入提醒的名称！. The text is
        ' read from the box's private msgbox_text field.
        Messages.Add(box.Text & ":" & CStr(box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
        ' The first Button control is taken as OK, or Yes. On a Yes/No confirmation this answers
        ' Yes, which is why DeleteNote goes ahead in the change-and-delete test.
        box.Controls.OfType(Of Button).First.PerformClick()
    End Sub

    Friend Shared Function Fill(ByVal Name As String, Optional ByVal Start As Date = Nothing) As Action(Of Form)
        Return Sub(f)
                   Dim nf As NoteCall.NoteForm = CType(f, NoteCall.NoteForm)
                   nf.NoteName.Text = Name
                   ' Date and time are set, both from the same Start, only when Start is given.
                   ' Otherwise the dialog keeps what it already shows.
                   If Start <> Nothing Then
                       nf.NoteDate.SunDate = Start
                       nf.NoteDate.Time = Start
                   End If
                   ' DayOptional chooses daily repetition, which the first dialog test checks as
                   ' RepeatTypeEnum.Day in the saved row.
                   nf.DayOptional.Checked = True
                   nf.SaveButton.PerformClick()
               End Sub
    End Function

    Friend Shared Function SavedNotes() As DataRowCollection
        Dim ds As New DataSet
        ' This reads the file that WriteNotes and the dialogs write, and returns the Note rows in
        ' file order.
        ds.ReadXml(IO.Path.Combine(Application.StartupPath, "SelreRex.dat"))
        Return ds.Tables("Note").Rows
    End Function

    <Fact>
    Public Sub NewNoteSavesWhatTheDialogHolds()
        NoteCallTests.WriteNotes()
        Answer(Fill("喝水"))
        Dim nl As New NoteCall.NoteList
        ' AddNewNote shows the dialog modally. Answer's queued step fills it and saves while this
        ' call waits.
        nl.AddNewNote(True)
        Dim row As DataRow = SavedNotes(0)
        Assert.Equal("喝水", row("NoteName"))
        Assert.Equal(CInt(NoteCall.NoteClass.RepeatTypeEnum.Day), CInt(row("RepeatType")))
    End Sub

    <Fact>
    Public Sub DuplicateNameReopensTheDialogWithWhatWasEntered()
        NoteCallTests.WriteNotes(New NoteCall.NoteClass("喝水", #1/1/2030#, #9:00:00 AM#, ""))
        Messages.Clear()
        ' There are three steps: save a duplicate name with a start of 5 January 2030 at 7:45, let
        ' Ok answer the refusal, then give only a new name. The saved date and time show that the
        ' first attempt's entries were kept.
        Answer(Fill("喝水", #1/5/2030 7:45:00 AM#), AddressOf Ok, Fill("吃饭"))
        Dim nl As New NoteCall.NoteList
        nl.AddNewNote(True)
        Assert.Contains("已经存在", Messages(0))
        ' The new note is row 1, after the existing 喝水 in row 0.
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
            ' The private varNoteList property is set so that the form works on the list the test
            ' made.
            GetType(ChangeNote.mainForm).GetProperty("varNoteList", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, nl)
            nl.DataBind(f.dfDataGrid)
            f.Show()
            ' DoEvents lets the shown form lay out its grid before the menu is used.
            Application.DoEvents()
            Answer(Fill("喝水"))
            f.MenuNew.PerformClick()
            Dim maps As New List(Of String)
            ' Hidden columns have width 0, so only the visible ones are compared, in order, with
            ' the six display columns.
            For Each c As DataGridColumnStyle In f.NoteTableStyle.GridColumnStyles
                If c.Width > 0 Then maps.Add(c.MappingName)
            Next
            Assert.Equal(New String() {"NoteName", "Status", "BeginTime", "Period", "RunTimes", "MusicName"}, maps.ToArray)
            Assert.Equal("喝水", f.dfDataGrid(0, 1))
            Assert.Contains("每天", CStr(f.dfDataGrid(0, 4)))
            ' A positive cell height shows the new row is laid out on screen, not only present in
            ' the data.
            Assert.True(f.dfDataGrid.GetCellBounds(0, 1).Height > 0)
        End Using
    End Sub

    <Fact>
    Public Sub NoteFormRefusesAnEmptyNameANoCountAndAnEarlyEnd()
        NoteCallTests.WriteNotes()
        Messages.Clear()
        ' The first step sets nf, and the later steps use it directly, whatever form is passed to
        ' them.
        Dim nf As NoteCall.NoteForm = Nothing
        'the last two steps answer a refusal that 取消 would wrongly repeat
        Dim rest As Timer = Answer(Sub(f)
                                       nf = CType(f, NoteCall.NoteForm)
                                       nf.NoteName.Text = ""
                                       nf.SaveButton.PerformClick()
                                   End Sub, AddressOf Ok,
                                   Sub(f)
                                       nf.NoteName.Text = "喝水"
                                       nf.RunTimeOption1.Checked = True
                                       ' Full-width digits are refused with the same message as a
                                       ' zero count.
                                       nf.TextBoxRunTimes.Text = "１２"
                                       nf.SaveButton.PerformClick()
                                   End Sub, AddressOf Ok,
                                   Sub(f)
                                       nf.TextBoxRunTimes.Text = "0"
                                       nf.SaveButton.PerformClick()
                                   End Sub, AddressOf Ok,
                                   Sub(f)
                                       nf.RunTimeOption2.Checked = True
                                       nf.EndDate.SunDate = nf.NoteDate.SunDate.AddDays(-1)
                                       nf.SaveButton.PerformClick()
                                   End Sub, AddressOf Ok,
                                   Sub(f) nf.CancelB.PerformClick(), AddressOf Ok, Sub(f) nf.CancelB.PerformClick())
        Dim nl As New NoteCall.NoteList
        nl.AddNewNote(True)
        rest.Dispose()
        ' The four refusals come in order, and the count check below shows that nothing was saved.
        Assert.Equal(New String() {"NoteCall:请输入提醒的名称！", "NoteCall:请输入一个大于0的数字在重复次数的空格内！", "NoteCall:请输入一个大于0的数字在重复次数的空格内！", "NoteCall:请选择结束日期大于提醒的开始日期！"}, Messages.ToArray)
        Assert.Equal(0, SavedNotes.Count)
    End Sub

    <Fact>
    Public Sub ChangeNoteChangesAndDeletesTheSelectedReminder()
        Dim file As String = IO.Path.Combine(Application.StartupPath, "SelreRex.dat")
        NoteCallTests.WriteNotes(New NoteCall.NoteClass("喝水", #1/1/2030#, #9:00:00 AM#, ""), New NoteCall.NoteClass("吃饭", #1/1/2030#, #12:00:00 PM#, ""))
        Messages.Clear()
        Dim nl As New NoteCall.NoteList
        Answer(Fill("散步"))
        ' ChangeNote(1) edits the second row, 吃饭, in place, through the dialog Fill answers.
        nl.ChangeNote(1)
        Assert.Equal("散步", SavedNotes(1)("NoteName"))
        Answer(AddressOf Ok)
        ' Ok clicks the first button of the delete confirmation, so row 0 is removed.
        nl.DeleteNote(0)
        Assert.Equal(1, SavedNotes.Count)
        Assert.Equal("散步", SavedNotes(0)("NoteName"))
        NoteCallTests.WriteNotes()
        ' The write time is taken now, so the check below can show that the calls on an empty list
        ' leave the file untouched.
        Dim written As Date = IO.File.GetLastWriteTime(file)
        nl = New NoteCall.NoteList
        Answer(AddressOf Ok, AddressOf Ok)
        nl.ChangeNote(0)
        nl.DeleteNote(0)
        ' On an empty list, ChangeNote and DeleteNote each show one message and save nothing.
        Assert.Equal(New String() {"NoteCall:真的要删除喝水吗？", "NoteCall:没有提醒可以被修改！", "NoteCall:没有提醒可以被删除！"}, Messages.ToArray)
        Assert.Equal(written, IO.File.GetLastWriteTime(file))
    End Sub

    <Fact>
    Public Sub MissedRemindersAreReportedOnceAndRecorded()
        If Now.Second > 55 Then Threading.Thread.Sleep(6000)
        Dim clock As Date = Now
        Dim t As New Date(clock.Year, clock.Month, clock.Day, clock.Hour, clock.Minute, 0)
        ' 过去 runs daily four times from two days ago at this minute, so two of its occurrences are
        ' past. The paused note's two occurrences are past as well but are not reported.
        NoteCallTests.WriteNotes(New NoteCall.NoteClass("过去", t.Date.AddDays(-2), t, "", NoteCall.NoteClass.RepeatTypeEnum.Day, NoteCall.NoteClass.EndTypeEnum.FinityTime, 4), _
                                 New NoteCall.NoteClass("暂停", t.Date.AddDays(-2), t, "", NoteCall.NoteClass.RepeatTypeEnum.Day, NoteCall.NoteClass.EndTypeEnum.FinityTime, 2, , True))
        Dim passFile As String = IO.Path.Combine(Application.StartupPath, "PassData.dat")
        IO.File.Delete(passFile)
        Messages.Clear()
        ' There are four steps for two expected boxes. Any further report would be answered and
        ' counted, and the spare steps are dropped by Dispose.
        Dim rest As Timer = Answer(AddressOf Ok, AddressOf Ok, AddressOf Ok, AddressOf Ok)
        Dim nl As New NoteCall.NoteList
        nl.ShowMissNote()
        ' The second call reports nothing new, because the first recorded both occurrences in
        ' PassData.dat.
        nl.ShowMissNote()
        rest.Dispose()
        Assert.Equal(2, Messages.Count)
        Assert.StartsWith("过期提醒:提醒名称：过去" & vbNewLine & "提醒时间：" & t.AddDays(-2).ToLongDateString, Messages(0))
        Assert.StartsWith("过期提醒:提醒名称：过去" & vbNewLine & "提醒时间：" & t.AddDays(-1).ToLongDateString, Messages(1))
        Dim pass As New DataSet
        pass.ReadXml(passFile)
        Assert.Equal(2, pass.Tables("PassNote").Rows.Count)
    End Sub

    <Fact>
    Public Sub ClickedPopUpIsNotReportedAsMissed()
        ' This is yesterday at 9:00 with one repeat, so the note's single occurrence is in the
        ' past.
        Dim t As Date = Today.AddDays(-1).AddHours(9)
        NoteCallTests.WriteNotes(New NoteCall.NoteClass("喝水", t.Date, t, "", NoteCall.NoteClass.RepeatTypeEnum.Day, NoteCall.NoteClass.EndTypeEnum.FinityTime, 1))
        IO.File.Delete(IO.Path.Combine(Application.StartupPath, "PassData.dat"))
        Using f As New Note.showForm
            'what showForm's Load takes from SelreRex's -n and -T
            f.NoteLabel.Text = "喝水"
            ' The private NoteTime field takes the text form of t, converted with the current
            ' culture.
            GetType(Note.showForm).GetField("NoteTime", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, "" & t)
            Answer(AddressOf Ok)
            ' Clicking the link records the reminder as seen. Ok answers the box the click opens.
            GetType(Note.showForm).GetMethod("NoteLabel_LinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {f.NoteLabel, Nothing})
        End Using
        Messages.Clear()
        Dim rest As Timer = Answer(AddressOf Ok)
        Dim nl As New NoteCall.NoteList
        nl.ShowMissNote()
        rest.Dispose()
        ' The clicked occurrence is on record, so ShowMissNote reports nothing.
        Assert.Empty(Messages)
        'started without -T, the text alone is recorded
        Using f As New Note.showForm
            f.NoteLabel.Text = "散步"
            Answer(AddressOf Ok)
            GetType(Note.showForm).GetMethod("NoteLabel_LinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {f.NoteLabel, Nothing})
        End Using
        Dim pass As New DataSet
        pass.ReadXml(IO.Path.Combine(Application.StartupPath, "PassData.dat"))
        ' Row 1 follows the first click's row. With no time given, NoteID holds the label text
        ' alone.
        Assert.Equal("散步", pass.Tables("PassNote").Rows(1)("NoteID"))
    End Sub

    <Fact>
    Public Sub TimedShutdownCountsDownThenShutsDown()
        Using f As New SelreRex.HideForm
            Dim counts As New List(Of String)
            Dim countdown As SelreRex.SetShutDown = Nothing
            Answer(Sub(d)
                       countdown = CType(d, SelreRex.SetShutDown)
                       ' Each tick of the countdown's timer records the number shown while Mtime
                       ' is visible.
                       AddHandler countdown.Timer1.Tick, Sub() If countdown.Mtime.Visible Then counts.Add(countdown.Mtime.Text)
                       ' The shutdown is set 12 seconds ahead. The counts below show the countdown
                       ' displays the last ten seconds, from 10 to 1.
                       countdown.shutDownTime.Value = Now.AddSeconds(12)
                       countdown.ButtonOK.PerformClick()
                   End Sub)
            f.MI_Ico_ShutDown.PerformClick()
            'opened again and closed without 取消 (as by its title bar), the schedule stands
            Answer(Sub(d) d.DialogResult = DialogResult.Cancel)
            f.MI_Ico_ShutDown.PerformClick()
            ' After the second opening is closed with Cancel, the menu item stays checked.
            Assert.True(f.MI_Ico_ShutDown.Checked)
            Dim started As Date = Now
            ' Messages are pumped until 1 appears or 20 seconds pass, and the sleep keeps the loop
            ' from spinning.
            While counts.LastOrDefault <> "1" And Now < started.AddSeconds(20)
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            End While
            Assert.True(countdown.Mtime.Visible)
            Assert.Equal(New String() {"10", "9", "8", "7", "6", "5", "4", "3", "2", "1"}, counts.ToArray)
            'the item chosen while the countdown shows
            f.MI_Ico_ShutDown.PerformClick()
            Assert.True(countdown.Visible)
            ' The countdown is disposed here, before its time comes, and the icon is hidden so
            ' that it leaves the tray.
            countdown.Dispose()
            f.ClockNotifyIcon.Visible = False
        End Using
    End Sub

    <Fact>
    Public Sub TrayTooltipShowsTodayAndTheNextReminder()
        Using f As New SelreRex.HideForm
            Dim nextNote As MethodInfo = GetType(SelreRex.HideForm).GetMethod("DPNote_NextNote", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim icon As NotifyIcon = f.ClockNotifyIcon
            Dim n As New NoteCall.NoteList.NextType
            ' A default NextType with no name gives the 当前无提醒 line.
            nextNote.Invoke(f, New Object() {n})
            Dim today As New MonthCal.DFDate(Now)
            ' The tooltip has three lines: the solar date, the lunar date, and the next reminder.
            Assert.Equal(today.LongSunDate & vbCrLf & today.LongMonthDate & vbCrLf & "当前无提醒", icon.Text)
            n.NoteName = "喝水"
            n.NoteTime = #1/2/2030 9:00:00 AM#
            nextNote.Invoke(f, New Object() {n})
            ' With a name set, the name takes the third line's place.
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
            ' This is a minimal RIFF WAVE header: the RIFF size of 36 plus the data length, a
            ' 16-byte fmt chunk giving PCM format 1, one channel, 8000 Hz, 8000 bytes a second,
            ' block align 1 and 8 bits, then the data chunk.
            w.Write(Text.Encoding.ASCII.GetBytes("RIFF")) : w.Write(36 + data.Length) : w.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(8000) : w.Write(CShort(1)) : w.Write(CShort(8))
            w.Write(Text.Encoding.ASCII.GetBytes("data")) : w.Write(data.Length) : w.Write(data)
        End Using
        Dim wav As New WaveFile(file)
        AddHandler wav.PlayCompleted, Sub() Completed = True
        Dim started As Date = Now
        wav.Play()
        ' Playing asks MCI for the mode right after the play command.
        Assert.True(wav.Playing)
        ' PlayCompleted comes from a Forms timer, so the loop pumps messages, giving up after five
        ' seconds.
        While Not Completed And Now < started.AddSeconds(5)
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.True(Completed)
        Assert.False(wav.Playing)
        ' The run must last at least the clip's 0.3 seconds and stay under 2 seconds, which leaves
        ' room for the 200 ms polling.
        Assert.InRange((Now - started).TotalSeconds, 0.3, 2)
    End Sub

    <Fact>
    Public Sub MidiFileRefusesAFileThatIsNoMidi()
        Dim file As String = IO.Path.Combine(Application.StartupPath, "t.mid")
        IO.File.WriteAllText(file, "no midi")
        ' The open command fails for a text file given the sequencer type and for a missing file,
        ' so both constructors throw MediaException.
        Assert.Throws(Of MediaException)(Function() New MidiFile(file))
        Assert.Throws(Of MediaException)(Function() New MidiFile(file & ".missing"))
    End Sub

End Class
