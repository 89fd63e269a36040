' Models a recurring reminder built from a begin date, a time of day, a repeat unit and an end
' rule. The end rule is a count (FinityTime), an end date (WithDate) or open-ended (InfinityTime).
' The setters for begin date, time, repeat type, end type, count and end date each call SetEndDate
' when they accept a changed value. SetEndDate keeps the end date and the repeat count consistent
' and raises the change events when either one moves. RunNoteTime maps an occurrence index to its
' date, and IsNoteTime scans every index below the count. The LunaMonth and LunaYear cases leave
' the calendar arithmetic to DFDate from the imported MonthCal.
Imports MonthCal

Public Class NoteClass

#Region "成员变量"

    #Region "私有变量"
        Private varNoteName As String = "DF提醒"  '提醒名称
        Private varBeginDate As Date = Today  '开始日期
        Private varNoteTime As Date = Now  '提醒时间
        Private varRepeatType As RepeatTypeEnum = RepeatTypeEnum.Week  '循环类型默认为按周
        ''' <summary>
        ''' Written only by SetRepeatData, so it stays Nothing until the begin date or the repeat
        ''' type is changed through its setter.
        ''' </summary>
        Private varRepeatData As String    '循环数据为字符串
        Private varEndType As EndTypeEnum = EndTypeEnum.WithDate  '截至类型默认为截至日期
        ''' <summary>
        ''' Paired with varEndDate: SetEndDate derives one from the other, depending on varEndType.
        ''' </summary>
        Private varRepeatTimes As Integer  '循环次数
        Private varEndDate As Date = #12/31/2049#  '日期截至
        Private varPause As Boolean = False  '暂停状态
        Private varMusicName As String = ""  '提醒曲目
    #End Region

    #Region "变量属性"
        Public Property NoteName() As String
            Get
                Return varNoteName
            End Get
            Set(ByVal Value As String)
                ' Only this exact literal is rejected; any other string, including an empty one,
                ' is accepted.
                If Not Value = "提醒" Then
                    varNoteName = Value
                Else
                    Throw New NoteClassException("用""""提醒""""作为名称")
                End If
            End Set
        End Property

        Public Property BeginDate() As Date
            Get
                ' The round trip through the long date string drops the time of day, so callers
                ' get midnight on the begin day.
                Return CDate(varBeginDate.ToLongDateString)
            End Get
            Set(ByVal Value As Date)
                If Not varBeginDate = Value Then
                    ' A value outside these bounds is ignored without an exception. Both derived
                    ' values are recomputed because the count or end date and the repeat
                    ' descriptor are measured from the begin date.
                    If Value <= #12/31/2049# And Value >= #1/31/1900# Then
                        varBeginDate = Value
                        SetEndDate()
                        SetRepeatData()
                    End If
                End If
            End Set
        End Property

        Public Property NoteTime() As Date
            Get
                Return varNoteTime
            End Get
            Set(ByVal Value As Date)
                ' Unlike the constructor, this stores the full value including date and seconds;
                ' RunNoteTime reads only the hour and minute.
                If Not DateTime.Compare(varNoteTime, Value) = 0 Then
                    varNoteTime = Value
                    SetEndDate()
                End If
            End Set
        End Property

        Public Property RepeatType() As RepeatTypeEnum
            Get
                Return varRepeatType
            End Get
            Set(ByVal Value As RepeatTypeEnum)
                If varRepeatType <> Value Then
                    varRepeatType = Value
                    ' The descriptor is refreshed before SetEndDate, so both the descriptor and
                    ' the end date or count reflect the new unit.
                    SetRepeatData()
                    SetEndDate()
                End If
            End Set
        End Property

        Public ReadOnly Property RepeatData() As String
            Get
                Return varRepeatData
            End Get
        End Property

        Public Property EndType() As EndTypeEnum
            Get
                Return varEndType
            End Get
            Set(ByVal Value As EndTypeEnum)
                If varEndType <> Value Then
                    varEndType = Value
                    ' Switching re-derives from what is already stored: FinityTime recomputes the
                    ' end from the current count, and InfinityTime pins the end to the upper
                    ' bound.
                    SetEndDate()
                End If
            End Set
        End Property

        Public Property RepeatTimes() As Integer
            Get
                Return varRepeatTimes
            End Get
            Set(ByVal Value As Integer)
                ' Zero or negative counts are ignored. Setting a count implies a count-based end,
                ' so the end type switches and the end date is re-derived; for example, Week with
                ' 3 gives an end 14 days after begin.
                If Value > 0 Then
                    If varRepeatTimes <> Value Then
                        varRepeatTimes = Value
                        varEndType = EndTypeEnum.FinityTime
                        SetEndDate()
                    End If
                End If
            End Set
        End Property

        Public Property EndDate() As Date
            Get
                Return varEndDate
            End Get
            Set(ByVal Value As Date)
                If Not DateTime.Compare(varEndDate, Value) = 0 Then
                    ' An end on or before the begin date is clamped to the begin date, which makes
                    ' SetEndDate count 1 for the Day, Week and Sun units.
                    If Value > varBeginDate Then
                        varEndDate = Value
                    Else
                        varEndDate = varBeginDate
                    End If
                    ' Setting a date implies a date-based end, so SetEndDate then recounts the
                    ' repeats.
                    varEndType = EndTypeEnum.WithDate
                    SetEndDate()
                End If
            End Set
        End Property

        Public Property Pause() As Boolean
            Get
                Return varPause
            End Get
            Set(ByVal Value As Boolean)
                varPause = Value
            End Set
        End Property

        Public Property MusicName() As String
            Get
                Return varMusicName
            End Get
            Set(ByVal Value As String)
                varMusicName = Value
            End Set
        End Property

    #End Region
#End Region

#Region "构造函数"

    ''' <summary>
    ''' With the field defaults (Week, WithDate, begin today), this derives the weekly count up to
    ''' the default end date.
    ''' </summary>
    Public Sub New()
        SetEndDate()
    End Sub

    Public Sub New(ByVal NoteName As String, ByVal BeginDate As Date, ByVal NoteTime As Date, ByVal MusicName As String, Optional ByVal RepeatType As RepeatTypeEnum = RepeatTypeEnum.Week, Optional ByVal EndType As EndTypeEnum = EndTypeEnum.WithDate, Optional ByVal RepeatTimes As Integer = 1, Optional ByVal EndDate As Date = #12/31/2049#, Optional ByVal Pause As Boolean = False)
        varNoteName = NoteName
        varBeginDate = BeginDate
        ' Only the hour and minute survive, on a fixed base day; RunNoteTime likewise builds every
        ' occurrence with zero seconds.
        varNoteTime = New Date(1, 1, 1, NoteTime.Hour, NoteTime.Minute, 0)
        varRepeatType = RepeatType
        varEndType = EndType
        ' Only the side chosen by EndType is taken from the arguments, and SetEndDate derives the
        ' other. RepeatTimes is therefore ignored for date-based ends, and EndDate is ignored for
        ' FinityTime.
        If varEndType = EndTypeEnum.FinityTime Then
            varRepeatTimes = RepeatTimes
        Else
            varEndDate = EndDate
        End If
        ' The fields are assigned directly, so the setters' name check and begin-date bounds do
        ' not apply here. No handler can be attached yet, so events raised here reach nobody.
        SetEndDate()
        varPause = Pause
        varMusicName = MusicName
    End Sub

#End Region

#Region "事件"

    ''' <summary>
    ''' Raised only from SetEndDate, after a recalculation has changed the value.
    ''' </summary>
    Public Event EndDateChanged(ByVal EndDate As Date)
    Public Event RepeatTimesChanged(ByVal RepeatTimes As Integer)

#End Region

#Region "枚举"

    Public Enum RepeatTypeEnum
        Day
        Week
        SunMonth
        LunaMonth
        SunYear
        LunaYear
    End Enum

    Public Enum EndTypeEnum
        FinityTime
        WithDate
        InfinityTime
    End Enum

#End Region

#Region "函数"

    ''' <summary>
    ''' Returns occurrence number VarID, where index 0 is the begin day combined with the note's
    ''' hour and minute. For example, Week with VarID 3 adds 21 days, and SunMonth adds VarID
    ''' calendar months.
    ''' </summary>
    Public Function RunNoteTime(ByVal VarID As Integer) As Date

        Dim Result As Date
        ' This initial value is returned only if varRepeatType matches none of the cases.
        Dim Zero As New Date(1900, 1, 31)
        Dim CountDate As New Date(varBeginDate.Year, varBeginDate.Month, varBeginDate.Day, varNoteTime.Hour, varNoteTime.Minute, 0)
        Result = CountDate

        If VarID = 0 Then
            Return Result
        End If

        ' np is used only by the Luna branches.
        Dim np As New DFDate(Result)

        Select Case varRepeatType
            Case RepeatTypeEnum.Day
                Zero = Result.AddDays(VarID)
            Case RepeatTypeEnum.SunMonth
                Zero = Result.AddMonths(VarID)
            Case RepeatTypeEnum.SunYear
                Zero = Result.AddYears(VarID)
            Case RepeatTypeEnum.Week
                Zero = Result.AddDays(VarID * 7)
            Case RepeatTypeEnum.LunaMonth
                np.AddLunaMonth(VarID)
                Zero = np.SunDate
            Case RepeatTypeEnum.LunaYear
                np.AddLunaYear(VarID)
                Zero = np.SunDate
        End Select

        np = Nothing

        Return Zero

    End Function

    ''' <summary>
    ''' Compares exact Date values; occurrences have zero seconds, so a VarTime with nonzero seconds
    ''' never matches. A count of 0 checks no index and returns False, and the cost grows linearly
    ''' with the count.
    ''' </summary>
    Public Function IsNoteTime(ByVal VarTime As Date) As Boolean
        For i As Integer = 0 To varRepeatTimes - 1
            If RunNoteTime(i) = VarTime Then Return True
        Next
        Return False
    End Function

#End Region

#Region "私有函数"
    ''' <summary>
    ''' Builds a string giving the begin date's position in the cycle for the current unit; for
    ''' example, SunYear gives month "/" day. Several branches assign numbers that are converted to
    ''' String implicitly.
    ''' </summary>
    Private Sub SetRepeatData()
        Dim np As New DFDate(Me.varBeginDate)
        Select Case varRepeatType
            Case RepeatTypeEnum.Day
                varRepeatData = varNoteTime.ToLongTimeString
            Case RepeatTypeEnum.LunaMonth
                varRepeatData = np.MonthDay
            Case RepeatTypeEnum.Week
                varRepeatData = np.CWeek
            Case RepeatTypeEnum.LunaYear
                varRepeatData = np.MonthMonth & np.MonthDay
            Case RepeatTypeEnum.SunMonth
                varRepeatData = np.SunDate.Day
            Case RepeatTypeEnum.SunYear
                varRepeatData = np.SunDate.Month & "/" & np.SunDate.Day
        End Select
        np = Nothing
    End Sub

    ''' <summary>
    ''' For FinityTime the end is derived from the count; otherwise the count is derived from the
    ''' end. The old values are snapshotted first, so events fire only for values that actually
    ''' change.
    ''' </summary>
    Private Sub SetEndDate()
        Dim TmpEndDate As Date = varEndDate, TmpRepeatTimes As Integer = varRepeatTimes

        Select Case varEndType
            Case EndTypeEnum.FinityTime
                If varRepeatTimes <= 0 Then
                    varEndDate = varBeginDate
                Else
                    Dim np As New DFDate(varBeginDate)
                    Select Case varRepeatType
                        Case RepeatTypeEnum.Day
                            ' The first occurrence is the begin day itself, so n repeats span n-1
                            ' units; for example, Day with 5 ends 4 days after begin.
                            varEndDate = varBeginDate.AddDays(varRepeatTimes - 1)
                        Case RepeatTypeEnum.LunaMonth
                            np.AddLunaMonth(varRepeatTimes - 1)
                            varEndDate = np.SunDate
                        Case RepeatTypeEnum.LunaYear
                            np.AddLunaYear(varRepeatTimes - 1)
                            varEndDate = np.SunDate
                        Case RepeatTypeEnum.SunMonth
                            varEndDate = varBeginDate.AddMonths(varRepeatTimes - 1)
                        Case RepeatTypeEnum.SunYear
                            varEndDate = varBeginDate.AddYears(varRepeatTimes - 1)
                        Case RepeatTypeEnum.Week
                            varEndDate = varBeginDate.AddDays(7 * (varRepeatTimes - 1))
                    End Select
                End If
            Case Else
                ' WithDate keeps the stored end; InfinityTime pins it to the upper bound so the
                ' count stays finite.
                If varEndType = EndTypeEnum.InfinityTime Then
                    varEndDate = #12/31/2049#
                End If
                If varEndDate < varBeginDate Then
                    varRepeatTimes = 0
                Else
                    Dim np As New DFDate(varEndDate)
                    Select Case varRepeatType
                        Case RepeatTypeEnum.Day
                            ' The count is inclusive: an end 9 days after begin gives 10.
                            varRepeatTimes = varEndDate.Subtract(varBeginDate).Days + 1
                        Case RepeatTypeEnum.LunaMonth
                            varRepeatTimes = np.SubtractLunaMonth(varBeginDate) + 1
                            Dim nowdfdate As New DFDate(varBeginDate)
                            ' If the end falls earlier in its luna month than the begin day does,
                            ' the last month's occurrence lies past the end and is not counted.
                            If np.IntLunaDay < nowdfdate.IntLunaDay Then
                                varRepeatTimes -= 1
                            End If
                        Case RepeatTypeEnum.LunaYear
                            varRepeatTimes = np.SubtractLunaYear(varBeginDate) + 1
                            Dim nowdfdate As New DFDate(varBeginDate)
                            ' The same rule applied per year: an end whose luna month and day
                            ' precede the begin's falls short of a full final year.
                            If np.IntLunaMonth < nowdfdate.IntLunaMonth Then
                                varRepeatTimes -= 1
                            ElseIf np.IntLunaMonth = nowdfdate.IntLunaMonth And np.IntLunaDay < nowdfdate.IntLunaDay Then
                                varRepeatTimes -= 1
                            End If
                            nowdfdate = Nothing
                        Case RepeatTypeEnum.SunMonth
                            ' Counts the calendar months touched, regardless of day of month;
                            ' begin in month 3 and end in month 5 of one year gives 3.
                            varRepeatTimes = varEndDate.Month - varBeginDate.Month + 12 * (varEndDate.Year - varBeginDate.Year) + 1
                        Case RepeatTypeEnum.SunYear
                            varRepeatTimes = varEndDate.Year - varBeginDate.Year
                            ' Subtracts one when the final anniversary lies after the end; a year
                            ' difference of 2 with that anniversary past the end gives 2-1+1=2.
                            varRepeatTimes = varRepeatTimes - IIf(varBeginDate.AddYears(varRepeatTimes) > varEndDate, 1, 0) + 1
                        Case RepeatTypeEnum.Week
                            ' Counts whole weeks by integer division: 20 days gives 20\7+1 = 3.
                            varRepeatTimes = varEndDate.Subtract(varBeginDate).Days \ 7 + 1
                    End Select
                End If
        End Select
        ' Both events fire only after the end date and count are final, so handlers see a
        ' consistent pair.
        If Not TmpEndDate = EndDate Then
            RaiseEvent EndDateChanged(varEndDate)
        End If
        If Not TmpRepeatTimes = varRepeatTimes Then
            RaiseEvent RepeatTimesChanged(varRepeatTimes)
        End If
    End Sub

#End Region
    

End Class
