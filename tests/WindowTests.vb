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

    <Fact>
    Public Sub ChangeNoteGridShowsTheReminders()
        NoteCallTests.WriteNotes(New NoteCall.NoteClass("喝水", #1/1/2030#, #9:00:00 AM#, "a.mid"))
        Using f As New ChangeNote.mainForm
            Dim nl As New NoteCall.NoteList
            nl.DataBind(f.dfDataGrid)
            Dim maps As New List(Of String)
            For Each c As DataGridColumnStyle In f.dfDataGrid.TableStyles("Note").GridColumnStyles
                If c.Width > 0 Then maps.Add(c.MappingName)
            Next
            Assert.Equal(New String() {"NoteName", "Status", "BeginTime", "Period", "RunTimes", "MusicName"}, maps.ToArray)
            Assert.Equal("喝水", f.dfDataGrid(0, 1))
            Assert.Equal("a.mid", f.dfDataGrid(0, 8))
            'NoteChanged binds the grid again after every change
            nl.DataBind(f.dfDataGrid)
            Assert.Equal(9, f.NoteTableStyle.GridColumnStyles.Count)
        End Using
    End Sub

    <Fact>
    Public Sub NewNoteSavesWhatTheDialogHolds()
        NoteCallTests.WriteNotes()
        Dim fill As New Timer With {.Interval = 200}
        AddHandler fill.Tick, Sub()
                                  For Each f As Form In Application.OpenForms
                                      Dim nf As NoteCall.NoteForm = TryCast(f, NoteCall.NoteForm)
                                      If nf IsNot Nothing Then
                                          fill.Stop()
                                          nf.NoteName.Text = "喝水"
                                          nf.DayOptional.Checked = True
                                          nf.SaveButton.PerformClick()
                                          Exit For
                                      End If
                                  Next
                              End Sub
        fill.Start()
        Dim nl As New NoteCall.NoteList
        nl.AddNewNote(True)
        Dim ds As New DataSet
        ds.ReadXml(IO.Path.Combine(Application.StartupPath, "SelreRex.dat"))
        Dim row As DataRow = ds.Tables("Note").Rows(0)
        Assert.Equal("喝水", row("NoteName"))
        Assert.Equal(CInt(NoteCall.NoteClass.RepeatTypeEnum.Day), CInt(row("RepeatType")))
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
