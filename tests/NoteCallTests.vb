Imports System.Data
Imports System.IO
Imports NoteCall
Imports NoteCall.NoteClass

Public Class NoteCallTests

    '2023-02-20 is 二月初一
    <Theory>
    <InlineData(RepeatTypeEnum.Day, "2023-02-22")>
    <InlineData(RepeatTypeEnum.Week, "2023-03-06")>
    <InlineData(RepeatTypeEnum.SunMonth, "2023-04-20")>
    <InlineData(RepeatTypeEnum.LunaMonth, "2023-04-20")>
    <InlineData(RepeatTypeEnum.SunYear, "2025-02-20")>
    <InlineData(RepeatTypeEnum.LunaYear, "2025-02-28")>
    Public Sub EndDateAndRepeatCountFollowEachOther(ByVal Repeat As RepeatTypeEnum, ByVal Expected As String)
        Dim nc As New NoteClass
        nc.BeginDate = #2/20/2023#
        nc.RepeatType = Repeat
        ' Setting RepeatTimes after BeginDate and RepeatType bounds the note by count. EndDate
        ' becomes the third occurrence, with BeginDate as the first; for Week that is 20 February,
        ' 27 February and 6 March.
        nc.RepeatTimes = 3
        Assert.Equal(EndTypeEnum.FinityTime, nc.EndType)
        ' LunaMonth matches SunMonth here only because the leap month counts: 二月初一, then 闰二月初一 on
        ' 22 March, then 三月初一 on 20 April. LunaYear's third 二月初一 falls on 28 February 2025.
        Assert.Equal(CDate(Expected), nc.EndDate)
        nc.RepeatTimes = 1
        ' Going the other way, setting EndDate switches EndType to WithDate and recomputes
        ' RepeatTimes from the span, replacing the 1 set on the line before.
        nc.EndDate = CDate(Expected)
        Assert.Equal(EndTypeEnum.WithDate, nc.EndType)
        Assert.Equal(3, nc.RepeatTimes)
    End Sub

    <Fact>
    Public Sub DailyEndDateInTheNextMonthCountsEveryDay()
        ' The days from 25 December 2026 to 3 January 2027, both counted, are seven in December
        ' and three in January, which makes 10 across a month and a year boundary.
        Dim nc As New NoteClass("n", #12/25/2026#, #9:00:00 AM#, "", RepeatTypeEnum.Day, EndTypeEnum.WithDate, 1, #1/3/2027#)
        Assert.Equal(10, nc.RepeatTimes)
    End Sub

    <Fact>
    Public Sub EndlessAndEarlyEndDates()
        Dim nc As New NoteClass("n", #1/1/2049#, #9:00:00 AM#, "", RepeatTypeEnum.Week, EndTypeEnum.InfinityTime)
        ' A weekly note with no end reports 31 December 2049 as EndDate. That is 1 January plus 52
        ' weeks (364 days), so the occurrences number 53.
        Assert.Equal(#12/31/2049#, nc.EndDate)
        Assert.Equal(53, nc.RepeatTimes)
        nc = New NoteClass("n", #1/1/2049#, #9:00:00 AM#, "", RepeatTypeEnum.Week, EndTypeEnum.WithDate, 1, #12/1/2048#)
        ' An end date before the begin date gives zero repeats, and after that, setting a name
        ' throws NoteClassException.
        Assert.Equal(0, nc.RepeatTimes)
        Assert.Throws(Of NoteClassException)(Sub() nc.NoteName = "提醒")
    End Sub

    <Fact>
    Public Sub RunNoteTimeAndIsNoteTimeKeepTheTimeOfDay()
        Dim nc As New NoteClass("n", #2/20/2023#, #8:30:00 AM#, "", RepeatTypeEnum.LunaMonth, EndTypeEnum.FinityTime, 3)
        ' RunNoteTime(i) is the i-th occurrence, where 0 is the begin date itself, with the 8:30
        ' note time added.
        Assert.Equal(#2/20/2023 8:30:00 AM#, nc.RunNoteTime(0))
        Assert.Equal(#3/22/2023 8:30:00 AM#, nc.RunNoteTime(1))
        ' IsNoteTime matches only the exact minute of an occurrence within the count. At 8:31 it
        ' is a minute off, and 19 May would be a fourth 初一 when the count is 3.
        Assert.True(nc.IsNoteTime(#4/20/2023 8:30:00 AM#))
        Assert.False(nc.IsNoteTime(#4/20/2023 8:31:00 AM#))
        Assert.False(nc.IsNoteTime(#5/19/2023 8:30:00 AM#))
    End Sub

    ''' <summary>
    ''' Writes SelreRex.dat beside the test host, as the reminder programs do.
    ''' </summary>
    Friend Shared Sub WriteNotes(ByVal ParamArray Notes As NoteClass())
        Dim ds As New DataSet
        Dim tb As DataTable = ds.Tables.Add("Note")
        ' The six text columns hold display text. This writer fills only Status, from Pause, and
        ' MusicName, and leaves the rest empty.
        For Each c As String In New String() {"NoteName", "Status", "BeginTime", "Period", "RunTimes", "MusicName"}
            tb.Columns.Add(c, GetType(String))
        Next
        tb.Columns.Add("BeginDate", GetType(Date))
        tb.Columns.Add("NoteTime", GetType(Date))
        tb.Columns.Add("RepeatType", GetType(Integer))
        tb.Columns.Add("EndType", GetType(Integer))
        tb.Columns.Add("RepeatTimes", GetType(Integer))
        tb.Columns.Add("EndDate", GetType(Date))
        tb.Columns.Add("Pause", GetType(Boolean))
        For Each nc As NoteClass In Notes
            ' The values follow the column order: the six text columns first, then the typed ones.
            ' The enums are stored as their integer values.
            tb.Rows.Add(nc.NoteName, IIf(nc.Pause, "暂停", "运行"), "", "", "", nc.MusicName, nc.BeginDate, nc.NoteTime, _
                        CInt(nc.RepeatType), CInt(nc.EndType), nc.RepeatTimes, nc.EndDate, nc.Pause)
        Next
        ' WriteSchema saves the column types with the data, so a reader gets Date, Integer and
        ' Boolean columns back. Calling this with no notes leaves an empty Note table, which later
        ' tests use as a clean start.
        ds.WriteXml(Path.Combine(Application.StartupPath, "SelreRex.dat"), XmlWriteMode.WriteSchema)
    End Sub

    ''' <summary>
    ''' These collect what NoteList raises during GetNextNote, so the assertions can read them
    ''' afterwards.
    ''' </summary>
    Private Shown As New List(Of NoteList.NextType)
    Private NextOne As NoteList.NextType

    <Fact>
    Public Sub GetNextNoteShowsTheDueReminderAndNamesTheNextOne()
        ' When fewer than five seconds remain in the minute, the test waits into the next minute,
        ' so t (truncated to the minute) is still the current minute when GetNextNote runs.
        If Now.Second > 55 Then Threading.Thread.Sleep(6000)
        Dim clock As Date = Now
        Dim t As New Date(clock.Year, clock.Month, clock.Day, clock.Hour, clock.Minute, 0)
        ' There are four notes: one due this minute with a sound; one whose time today passed five
        ' minutes ago, so its next turn is tomorrow; one paused at this minute; and one daily
        ' twice from nine days ago, already finished.
        WriteNotes(New NoteClass("到点", t.Date, t, "a.wav", RepeatTypeEnum.Day, EndTypeEnum.FinityTime, 1), _
                   New NoteClass("稍后", t.Date, t.AddMinutes(-5), "", RepeatTypeEnum.Day, EndTypeEnum.FinityTime, 3), _
                   New NoteClass("暂停", t.Date, t, "", RepeatTypeEnum.Day, EndTypeEnum.FinityTime, 3, , True), _
                   New NoteClass("过去", t.Date.AddDays(-9), t, "", RepeatTypeEnum.Day, EndTypeEnum.FinityTime, 2))
        Dim nl As New NoteList
        AddHandler nl.ShowNote, Sub(n) Shown.Add(n)
        AddHandler nl.NextNote, Sub(n) NextOne = n
        nl.GetNextNote()
        ' Only the running note due this minute is shown. The paused one at the same minute is
        ' not.
        Assert.Equal(1, Shown.Count)
        Assert.Equal("到点", Shown(0).NoteName)
        Assert.Equal("a.wav", Shown(0).NoteMusic)
        Assert.Equal("稍后", NextOne.NoteName)
        ' The next reminder is 稍后's second day, tomorrow at t minus five minutes, because 到点 had a
        ' single repeat and 稍后's time today has passed.
        Assert.Equal(t.AddDays(1).AddMinutes(-5), NextOne.NoteTime)

        WriteNotes(New NoteClass("过去", t.Date.AddDays(-9), t, "", RepeatTypeEnum.Day, EndTypeEnum.FinityTime, 2))
        nl = New NoteList
        AddHandler nl.NextNote, Sub(n) NextOne = n
        nl.GetNextNote()
        ' With only a finished note in the file, NextNote still fires, with an empty name.
        ' Otherwise NextOne would still hold 稍后 from the first run.
        Assert.True(String.IsNullOrEmpty(NextOne.NoteName))
    End Sub

End Class
