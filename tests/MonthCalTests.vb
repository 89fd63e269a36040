Imports MonthCal

Public Class MonthCalTests

    <Fact>
    Public Sub DateModuleConvertsBothWays()
        ' 21 June 2004 reads as the fourth day of the fifth month of the 甲申 year. The next line
        ' converts back from year, month name and day name.
        Dim cd As CNDate = GetCNDate(#6/21/2004#)
        Assert.Equal("甲申年五月初四", cd.LDate)
        Assert.Equal(#6/21/2004#, GetCNDate(2004, "五月", "初四").SDate)
        '2023 repeats its second month
        cd = GetCNDate(#3/22/2023#)
        Assert.Equal("闰二月", cd.LMonth)
        Assert.Equal("初一", cd.LDay)
        ' The two months named 二月 in 2023 resolve separately. The leap one starts 22 March and the
        ' ordinary one 20 February, one lunar month apart.
        Assert.Equal(#3/22/2023#, GetCNDate(2023, "闰二月", "初一").SDate)
        Assert.Equal(#2/20/2023#, GetCNDate(2023, "二月", "初一").SDate)
    End Sub

    <Fact>
    Public Sub DFDateReadsTheDate()
        Dim d As New DFDate(#6/21/2004#)
        Assert.Equal("2004年6月21日 星期一", d.LongSunDate)
        Assert.Equal("甲申年五月初四", d.LongMonthDate)
        d = New DFDate(#3/22/2023#)
        Assert.Equal("闰二月", d.MonthMonth)
        ' IntLunaMonth removes the leap mark, so the leap second month gives 2, not 3.
        Assert.Equal(2, d.IntLunaMonth)
        Assert.Equal(1, d.IntLunaDay)
    End Sub

    <Fact>
    Public Sub AddLunaMonthCountsTheLeapMonthAndKeepsTheTime()
        Dim d As New DFDate(#2/20/2023 8:30:00 AM#)
        ' From 二月初一, one month lands on 闰二月初一 (22 March) because the leap month counts as a month.
        ' The next step reaches 三月初一 (20 April), and 8:30 is kept through both.
        d.AddLunaMonth(1)
        Assert.Equal(#3/22/2023 8:30:00 AM#, d.SunDate)
        d.AddLunaMonth(1)
        Assert.Equal("三月", d.MonthMonth)
        Assert.Equal(#4/20/2023 8:30:00 AM#, d.SunDate)
    End Sub

    <Fact>
    Public Sub AddLunaMonthCutsTheDayToTheMonthEnd()
        '腊月三十 of lunar 2022; 正月 2023 has 29 days
        Dim d As New DFDate(#1/21/2023#)
        Assert.Equal("三十", d.MonthDay)
        ' Day thirty, moved into a 29-day month, is cut to its last day, 廿九, which is 19 February.
        d.AddLunaMonth(1)
        Assert.Equal(#2/19/2023#, d.SunDate)
        Assert.Equal("廿九", d.MonthDay)
    End Sub

    <Fact>
    Public Sub AddLunaYearTurnsAMissingLeapMonthIntoTheOrdinaryOne()
        Dim d As New DFDate(#3/22/2023#)
        ' Lunar 2024 has no leap second month, so the leap mark is dropped and the date lands on
        ' ordinary 二月初一, 10 March 2024.
        d.AddLunaYear(1)
        Assert.Equal("二月", d.MonthMonth)
        Assert.Equal(#3/10/2024#, d.SunDate)
    End Sub

    <Fact>
    Public Sub SubtractCountsLunarMonthsAndYears()
        Assert.Equal(2, New DFDate(#4/20/2023#).SubtractLunaMonth(#2/20/2023#))
        ' Trace: 四月 of 2024 is month 4, 闰二月 of 2023 is month 3 after 正月 and 二月, and 2023 has 13
        ' months, so 4 − 3 + 13 = 14.
        Assert.Equal(14, New DFDate(#5/8/2024#).SubtractLunaMonth(#3/22/2023#))
        ' The difference is counted in lunar years only, so 1 is returned although the two dates
        ' are less than a solar year apart.
        Assert.Equal(1, New DFDate(#3/10/2024#).SubtractLunaYear(#3/22/2023#))
    End Sub

End Class
