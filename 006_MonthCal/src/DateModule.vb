''' <summary>
''' Converts Gregorian dates between BeginDate and EndDate into lunar calendar details, and converts
''' lunar dates back. Per-year bit fields in lunarInfo supply month lengths and the leap month
''' through leapMonth, leapDays, monthDays and lYearDays. GetCNDate walks a day offset from
''' BeginDate through whole lunar years, then months, then adds the stem-branch year name, solar
''' term and festival. The overload that takes lunar year, month and day text sums the same lengths
''' back into an offset and then calls the Date overload, so both return a filled CNDate.
''' </summary>
Module DateModule

    '天干地支
    Public Const LeapChar As String = "闰"
    ''' <summary>
    ''' Ten stems, one character each; the year stem is picked by index Mod 10.
    ''' </summary>
    Private Const TianGanStr As String = "甲乙丙丁戊己庚辛壬癸"
    ''' <summary>
    ''' Twelve branches, one character each; the year branch is picked by index Mod 12.
    ''' </summary>
    Private Const DiZhiStr As String = "子丑寅卯辰巳午未申酉戌亥"
    Public Const Animals As String = "鼠牛虎兔龙蛇马羊猴鸡狗猪"
    '农历
    Private lunarInfo As Integer() = New Integer() {19416, 19168, 42352, 21717, 53856, 55632, 91476, 22176, 39632, 21970, _
            19168, 42422, 42192, 53840, 119381, 46400, 54944, 44450, 38320, 84343, _
            18800, 42160, 46261, 27216, 27968, 109396, 11104, 38256, 21234, 18800, _
            25958, 54432, 59984, 28309, 23248, 11104, 100067, 37600, 116951, 51536, _
            54432, 120998, 46416, 22176, 107956, 9680, 37584, 53938, 43344, 46423, _
            27808, 46416, 86869, 19872, 42448, 83315, 21200, 43432, 59728, 27296, _
            44710, 43856, 19296, 43748, 42352, 21088, 62051, 55632, 23383, 22176, _
            38608, 19925, 19152, 42192, 54484, 53840, 54616, 46400, 46496, 103846, _
            38320, 18864, 43380, 42160, 45690, 27216, 27968, 44870, 43872, 38256, _
            19189, 18800, 25776, 29859, 59984, 27480, 21952, 43872, 38613, 37600, _
            51552, 55636, 54432, 55888, 30034, 22176, 43959, 9680, 37584, 51893, _
            43344, 46240, 47780, 44368, 21977, 19360, 42416, 86390, 21168, 43312, _
            31060, 27296, 44368, 23378, 19296, 42726, 42208, 53856, 60005, 54576, _
            23200, 30371, 38608, 19415, 19152, 42192, 118966, 53840, 54560, 56645, _
            46496, 22224, 21938, 18864, 42359, 42160, 43600, 111189, 27936, 44448}
    Public Const BeginDate As Date = #1/31/1900#
    Public Const EndDate As Date = #12/31/2049#
    Private solarMonth As Integer() = New Integer() {31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}

    '24节气
    Public solarTerm As String = "小寒大寒立春雨水惊蛰春分清明谷雨立夏小满芒种夏至小暑大暑立秋处暑白露秋分寒露霜降立冬小雪大雪冬至"
    ''' <summary>
    ''' Minute offsets of the 24 terms within a year, in the same order as the two-character names
    ''' in solarTerm.
    ''' </summary>
    Private sTermInfo As Integer() = New Integer() {0, 21208, 42467, 63836, 85337, 107014, 128867, 150921, 173149, 195551, 218072, 240693, 263343, 285989, 308563, 331033, 353350, 375494, 397447, 419210, 440795, 462224, 483532, 504758}


    '日期表述
    Public DayStr As String = "初一,初二,初三,初四,初五,初六,初七,初八,初九,初十,十一,十二,十三,十四,十五,十六,十七,十八,十九,二十,廿一,廿二,廿三,廿四,廿五,廿六,廿七,廿八,廿九,三十,"
    Private monthName As String() = New String() {"JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC"}
    ''' <summary>
    ''' Two characters per month, so month m starts at index (m - 1) * 2.
    ''' </summary>
    Public monthNameStr As String = "正月二月三月四月五月六月七月八月九月十月冬月腊月"
    '农历节日
    Public lFtv As String() = New String() {"正月初一春节", "正月十五元宵节", "五月初五端午节", "七月初七七夕", "七月十五中元节", "八月十五中秋节", "九月初九重阳节", "腊月初八腊八节", "腊月廿三小年"}

    Public Function GetCNDate(ByVal VarDate As Date) As CNDate
        ' cd is a fixed reference point: BeginDate is lunar 1900, first month, first day, with
        ' stem index 6 and branch index 0. Offsets and the year's stem and branch are counted from
        ' it.
        Dim cd As New CNDate
        Dim CurDate As New CNDate
        CurDate.MaxDate = EndDate
        CurDate.MinDate = BeginDate
        cd.SDate = BeginDate
        cd.CWeek = WeekDayCN(cd.SDate)
        cd.DiZhi = DiZhiStr.Chars(0)
        cd.LeapMonth = leapMonth(2049)
        cd.LDay = DayStr.Substring(0, 2)
        cd.LMonth = monthNameStr.Substring(0, 2)
        cd.LunarFeastival = "春节"
        cd.LYear = "1900"
        cd.SolarTerms = ""
        cd.TianGan = TianGanStr.Chars(6)

        CurDate.SDate = VarDate
        CurDate.CWeek = WeekDayCN(VarDate)
        CurDate.IsToday = VarDate.Equals(Today)

        ' Out-of-range dates return only SDate, CWeek, IsToday and the Min/Max limits; lunar
        ' fields stay empty.
        If (VarDate < cd.SDate) Or (VarDate > EndDate) Then
            Return CurDate
        End If
        Dim i, baseDate As Integer
        Dim offset As Integer
        Dim temp As Integer
        offset = VarDate.Subtract(cd.SDate).Days
        baseDate = cd.LYear
        'Get iYear  
        i = lYearDays(baseDate)
        ' Subtract whole lunar years until the remaining offset falls inside one year; temp holds
        ' the days consumed.
        While temp + i <= offset
            temp = temp + i
            baseDate = baseDate + 1
            i = lYearDays(baseDate)
        End While
        'Get iMonth  
        Dim temp1 As Boolean
        Dim temp2 As Integer
        CurDate.LYear = baseDate
        offset = offset - temp
        temp1 = False
        temp = 0
        baseDate = 1
        'first month  
        CurDate.LeapMonth = leapMonth(CurDate.LYear)
        temp2 = monthDays(CurDate.LYear, baseDate)
        'end month by leap  
        While temp + temp2 <= offset
            'subtract each month  
            temp = temp + temp2
            If baseDate = CurDate.LeapMonth Then
                If Not temp1 Then
                    'subtract leap month  
                    temp2 = leapDays(CurDate.LYear)
                    temp1 = True
                Else
                    'to next month  
                    baseDate = baseDate + 1
                    temp2 = monthDays(CurDate.LYear, baseDate)
                End If
            Else
                'to next month  
                baseDate = baseDate + 1
                temp2 = monthDays(CurDate.LYear, baseDate)
            End If
        End While
        CurDate.LMonth = IIf(baseDate = CurDate.LeapMonth And temp1, LeapChar, "") & monthNameStr.Substring((baseDate - 1) * 2, 2)
        ' Counts months in sequence with the leap month included. With leap month 4, the leap
        ' fourth month gives 5 and the fifth month gives 6.
        CurDate.LMonthInt = IIf((baseDate > CurDate.LeapMonth And CurDate.LeapMonth > 0) Or (baseDate = CurDate.LeapMonth And CurDate.LeapMonth > 0 And temp1), baseDate + 1, baseDate)
        CurDate.LDayCount = IIf(baseDate = CurDate.LeapMonth And temp1, leapDays(CurDate.LYear), monthDays(CurDate.LYear, baseDate))
        'Get iDay  
        CurDate.LDay = DayStr.Substring((offset - temp) * 3, 2)
        CurDate.LDayInt = offset - temp + 1


        ' For example, LYear 1984 gives (84 + 6) Mod 10 = 0, the first stem; the branch is 84 Mod
        ' 12 = 0.
        baseDate = (CurDate.LYear - cd.LYear + TianGanStr.IndexOf(cd.TianGan)) Mod 10
        CurDate.TianGan = TianGanStr.Chars(IIf(baseDate > 9, 0, baseDate))
        baseDate = (CurDate.LYear - cd.LYear + DiZhiStr.IndexOf(cd.DiZhi)) Mod 12
        CurDate.DiZhi = DiZhiStr.Chars(IIf(baseDate > 11, 0, baseDate))
        baseDate = 0
        ' Tries all 24 terms of the Gregorian year and keeps the first whose calendar day equals
        ' SDate. A SDate that carries a time of day never matches.
        Do
            If (CurDate.SDate = sTerm(CurDate.SDate.Year, baseDate).Date) Then
                CurDate.SolarTerms = solarTerm.Substring(baseDate * 2, 2)
                Exit Do
            End If
            baseDate = baseDate + 1
        Loop While baseDate <= 23

        ' Matches on month and day text, such as 八月十五, and strips it to leave the festival name.
        ' Leap months carry the 闰 prefix, so they never match.
        For baseDate = 0 To lFtv.GetUpperBound(0)
            If lFtv(baseDate).StartsWith(CurDate.LMonth + CurDate.LDay) Then
                CurDate.LunarFeastival = lFtv(baseDate).Replace(CurDate.LMonth + CurDate.LDay, "")
            End If
        Next
        CurDate.LDate = CurDate.TianGan + CurDate.DiZhi + "年" + CurDate.LMonth + CurDate.LDay
        Return CurDate
    End Function

    Public Function GetCNDate(ByVal VarSyear As Integer, ByVal LMonth As String, ByVal LDay As String) As CNDate
        Dim sDate As Integer = 0
        Dim y As Integer = 1900
        Dim LeadMonth As Boolean
        Dim m As Integer
        Dim iDate As Integer
        ' Days in all whole lunar years from 1900 up to the year before VarSyear.
        For y = 1900 To VarSyear - 1
            sDate = sDate + lYearDays(y)
        Next
        LeadMonth = LMonth.StartsWith(LeapChar)
        If LeadMonth Then
            m = monthNameStr.IndexOf(LMonth.Substring(1, 2)) / 2 + 1
        Else
            m = monthNameStr.IndexOf(LMonth) / 2 + 1
        End If
        Dim LeadDay As Integer
        ' For a leap month, regular months 1..m all come first. Otherwise months 1..m-1 are added,
        ' plus the leap month's days when it falls among them.
        For iDate = 1 To IIf(LeadMonth, m, m - 1)
            sDate = sDate + monthDays(VarSyear, iDate)
            If leapMonth(VarSyear) = iDate And Not LeadMonth Then
                sDate = sDate + leapDays(VarSyear)
            End If
        Next
        Dim MaxDayCount As Integer
        MaxDayCount = IIf(LeadMonth, leapDays(VarSyear), monthDays(VarSyear, m))
        ' The day name's position / 3 + 1 gives its number. A day past the month's length is
        ' clamped to the last day, so 三十 in a 29-day month becomes day 29.
        LeadDay = DayStr.IndexOf(LDay) / 3 + 1
        If LeadDay > MaxDayCount Then
            sDate = sDate + MaxDayCount
        Else
            sDate = sDate + LeadDay
        End If
        ' sDate counts from 1, so subtract one before adding it to BeginDate.
        Return GetCNDate(BeginDate.AddDays(sDate - 1))
    End Function

    Public Function GetDateInterVal(ByVal DateBegin As CNDate, ByVal DateEnd As CNDate) As Integer
        ' Whole days from DateBegin to DateEnd; the result is negative if DateEnd is earlier.
        Return DateEnd.SDate.Subtract(DateBegin.SDate).Days
    End Function

    Private Function lYearDays(ByVal y As Integer) As Integer
        Dim i As Integer
        Dim sum As Integer
        ' 348 is 12 months × 29 days. Each set bit among masks 32768 down to 16 (twelve bits) adds
        ' a thirtieth day to one month, and then the leap month's days are added.
        sum = 348
        i = 32768
        While i > &H8
            sum = sum + IIf((lunarInfo(y - 1900) And i) <> 0, 1, 0)
            i = i >> 1
        End While
        Return sum + leapDays(y)
    End Function

    Public Function leapDays(ByVal y As Integer) As Integer
        If leapMonth(y) Then
            ' Bit &H10000 decides whether the leap month has 30 or 29 days.
            Return IIf((lunarInfo(y - 1900) And &H10000) <> 0, 30, 29)
        Else
            Return 0
        End If
    End Function

    Public Function leapMonth(ByVal y As Integer) As Integer 'return == 0 None 
        ' The low four bits hold the leap month number; 0 means the year has none.
        Return lunarInfo(y - 1900) And &HF
    End Function

    Public Function monthDays(ByVal y As Integer, ByVal m As Integer) As Integer
        ' Month m tests bit &H10000 >> m, so month 1 uses &H8000 and month 12 uses &H10. These are
        ' the same bits that lYearDays counts.
        Return IIf((lunarInfo(y - 1900) And (&H10000 >> m)) <> 0, 30, 29)
    End Function

    Private Function sTerm(ByVal y As Integer, ByVal n As Integer) As Date
        Dim d As Date
        ' Moves a fixed base instant forward by a constant number of seconds per year, then adds
        ' the term's minute offset.
        d = CDate("1900-1-6  02:05").AddSeconds(31556925.9747 * (y - 1900))
        d = d.AddSeconds(sTermInfo(n) * 60)
        Return d
    End Function

    Private Function WeekDayCN(ByVal varDate As Date) As String
        Select Case varDate.DayOfWeek
            Case DayOfWeek.Monday
                Return "星期一"
            Case DayOfWeek.Tuesday
                Return "星期二"
            Case DayOfWeek.Wednesday
                Return "星期三"
            Case DayOfWeek.Thursday
                Return "星期四"
            Case DayOfWeek.Friday
                Return "星期五"
            Case DayOfWeek.Saturday
                Return "星期六"
            Case DayOfWeek.Sunday
                Return "星期日"
        End Select
    End Function

    Public Function CNLMonth(ByVal LMonthInt As Integer, ByVal LeapMonth As Integer) As String
        Dim sMonth As String
        ' Turns a sequential month count back into a name. With LeapMonth 4, an LMonthInt of 6
        ' gives the fifth month and an LMonthInt of 5 gives 闰 plus the fourth month.
        If LeapMonth > 0 And LMonthInt > LeapMonth Then
            sMonth = monthNameStr.Substring((LMonthInt - 2) * 2, 2)
        Else
            sMonth = monthNameStr.Substring((LMonthInt - 1) * 2, 2)
        End If
        If LeapMonth > 0 And LeapMonth + 1 = LMonthInt Then sMonth = LeapChar + sMonth
        Return sMonth
    End Function

    Public Function CNLDay(ByVal LDayInt As Integer) As String
        ' LDayInt must be 1 to 30; see the three-character layout of DayStr.
        CNLDay = DayStr.Substring((LDayInt - 1) * 3, 2)
    End Function

    ''' <summary>
    ''' Holds results from GetCNDate. LMonthInt counts the leap month in sequence, LDayCount is the
    ''' current lunar month's length, and LeapMonth is 0 when the year has no leap month.
    ''' </summary>
    Public Structure CNDate
        Public IsToday As Boolean
        Public SDate As Date
        Public LYear As Integer
        Public LMonth As String
        Public LDay As String
        Public LeapMonth As Integer
        Public TianGan As String
        Public DiZhi As String
        Public LunarFeastival As String
        Public SolarTerms As String
        Public CWeek As String
        Public LDate As String
        Public MaxDate As Date
        Public MinDate As Date
        Public LDayCount As Integer
        Public LMonthInt As Integer
        Public LDayInt As Integer
    End Structure

End Module
