''' <summary>
''' A solar date with its lunar reading from DateModule, and lunar month and year arithmetic.
''' </summary>
Public Class DFDate

    Private varSunDate As Date
    Private varCNDate As CNDate

    Public Sub New(ByVal VarDate As Date)
        SetDate(VarDate)
    End Sub

    Private Sub SetDate(ByVal VarDate As Date)
        varSunDate = VarDate
        varCNDate = GetCNDate(VarDate.Date)
    End Sub

    ''' <summary>
    ''' The solar date with the time of day it was given.
    ''' </summary>
    Public ReadOnly Property SunDate() As Date
        Get
            Return varSunDate
        End Get
    End Property

    '2004年6月21日 星期一
    Public ReadOnly Property LongSunDate() As String
        Get
            Return varSunDate.Year & "年" & varSunDate.Month & "月" & varSunDate.Day & "日 " & varCNDate.CWeek
        End Get
    End Property

    '甲申年五月初四
    Public ReadOnly Property LongMonthDate() As String
        Get
            Return varCNDate.LDate
        End Get
    End Property

    Public ReadOnly Property CWeek() As String
        Get
            Return varCNDate.CWeek
        End Get
    End Property

    Public ReadOnly Property MonthMonth() As String
        Get
            Return varCNDate.LMonth
        End Get
    End Property

    Public ReadOnly Property MonthDay() As String
        Get
            Return varCNDate.LDay
        End Get
    End Property

    Public ReadOnly Property IntLunaDay() As Integer
        Get
            Return varCNDate.LDayInt
        End Get
    End Property

    ''' <summary>
    ''' 1 to 12; a leap month takes the number of the month it repeats.
    ''' </summary>
    Public ReadOnly Property IntLunaMonth() As Integer
        Get
            Return monthNameStr.IndexOf(varCNDate.LMonth.Replace(LeapChar, "")) \ 2 + 1
        End Get
    End Property

    ''' <summary>
    ''' Moves n lunar months on, a leap month counting as a month of its own. The lunar day stays,
    ''' cut to the new month's last day, and the time of day is kept.
    ''' </summary>
    Public Sub AddLunaMonth(ByVal n As Integer)
        Dim y As Integer = varCNDate.LYear
        Dim m As Integer = varCNDate.LMonthInt + n
        While m > MonthCount(y)
            m -= MonthCount(y)
            y += 1
        End While
        MoveTo(y, CNLMonth(m, leapMonth(y)))
    End Sub

    ''' <summary>
    ''' The same lunar month and day n lunar years on. A leap month that the year lacks becomes the
    ''' ordinary month of that name.
    ''' </summary>
    Public Sub AddLunaYear(ByVal n As Integer)
        Dim y As Integer = varCNDate.LYear + n
        Dim sMonth As String = varCNDate.LMonth
        If sMonth.StartsWith(LeapChar) And leapMonth(y) <> IntLunaMonth Then
            sMonth = sMonth.Substring(1)
        End If
        MoveTo(y, sMonth)
    End Sub

    ''' <summary>
    ''' Lunar months, a leap month counted, from VarDate's lunar month to this date's; the days
    ''' are not counted.
    ''' </summary>
    Public Function SubtractLunaMonth(ByVal VarDate As Date) As Integer
        Dim cd As CNDate = GetCNDate(VarDate.Date)
        Dim Result As Integer = varCNDate.LMonthInt - cd.LMonthInt
        For y As Integer = cd.LYear To varCNDate.LYear - 1
            Result += MonthCount(y)
        Next
        Return Result
    End Function

    Public Function SubtractLunaYear(ByVal VarDate As Date) As Integer
        Return varCNDate.LYear - GetCNDate(VarDate.Date).LYear
    End Function

    Private Function MonthCount(ByVal y As Integer) As Integer
        Return IIf(leapMonth(y) > 0, 13, 12)
    End Function

    Private Sub MoveTo(ByVal y As Integer, ByVal sMonth As String)
        'GetCNDate cuts the day to the month's last day
        SetDate(GetCNDate(y, sMonth, varCNDate.LDay).SDate.Add(varSunDate.TimeOfDay))
    End Sub

End Class
