' Hosts a date picker beside lunar month and day combo boxes, and keeps them in step with each
' other. Any change ends up as a CNDate in tCNDate, which comes from a solar date (SunDate, the
' picker) or a lunar year, month and day (the combos). SetDate then pushes that CNDate into the
' picker, combos and labels and raises DateChange. Setting picker or combo values re-enters the
' change handlers, so each handler and SetDate returns early when nothing differs. TimeChange is
' raised from SetTime.
Option Explicit On

Public Class DFCalControl
    Inherits System.Windows.Forms.UserControl

    Public Event TimeChange()
    Public Event DateChange()

    Private varMaxDate As Date = EndDate
    Private varMinDate As Date = BeginDate
    Private tCNDate As CNDate
    Private LDayCount As Integer
    Private varSunDateFormat As ShowDataType

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Same-day values are ignored, so the time part cannot be changed here. Values outside
    ''' MinDate..MaxDate are clamped to the nearer bound.
    ''' </summary>
    Public Property SunDate() As Date
        Get
            Return SDate.Value
        End Get
        Set(ByVal value As Date)
            If value.Date = SDate.Value.Date Then
                Exit Property
            End If

            If value < varMinDate Then
                tCNDate = GetCNDate(varMinDate)
                SetDate()
            ElseIf value > varMaxDate Then
                tCNDate = GetCNDate(varMaxDate)
                SetDate()
            Else
                tCNDate = GetCNDate(value.Date)
                SetDate()
            End If
        End Set
    End Property

    Public Property Time() As Date
        Get
            ' The round trip through the short time string drops the date and keeps the time only
            ' to the precision of the culture's short time format.
            Return CDate(Me.SDate.Value.ToShortTimeString)
        End Get
        Set(ByVal Value As Date)
            ' Only applied in DateTime mode; in OnlyDate mode the value is silently ignored.
            If varSunDateFormat = ShowDataType.DateTime Then
                SetTime(Value)
            End If
        End Set
    End Property

    Public Enum ShowDataType
        OnlyDate
        DateTime
    End Enum

    Public Property SunDateFormat() As ShowDataType
        Get
            Return varSunDateFormat
        End Get
        Set(ByVal Value As ShowDataType)
            If varSunDateFormat = Value Then
                Exit Property
            End If

            varSunDateFormat = Value

            If varSunDateFormat = ShowDataType.DateTime Then
                Me.SDate.CustomFormat = "yyyy年MM月dd日HH:mm"
            Else
                Me.SDate.CustomFormat = "yyyy年MM月dd日"
            End If
            Me.SDate.Refresh()
        End Set
    End Property

    Public Property LMonth() As String
        Get
            Return LMonthCB.Text
        End Get
        Set(ByVal Value As String)
            ' Selecting an index fires LMonthCB_SelectedIndexChanged, which recomputes the date. A
            ' value matching no item changes nothing, and with duplicate items the last match
            ' wins.
            If Value = LMonthCB.Text Then
                Exit Property
            End If

            Dim i As Integer
            For i = 0 To LMonthCB.Items.Count - 1
                If LMonthCB.Items(i) = Value Then
                    LMonthCB.SelectedIndex = i
                End If
            Next
        End Set
    End Property

    Public Property Lday() As String
        Get
            Return Me.LDayCB.Text
        End Get
        Set(ByVal Value As String)
            If Value = LDayCB.Text Then
                Exit Property
            End If

            Dim i As Integer
            For i = 0 To LDayCB.Items.Count - 1
                If LDayCB.Items(i) = Value Then
                    LDayCB.SelectedIndex = i
                End If
            Next
        End Set
    End Property

    Public ReadOnly Property TianGanDizhi() As String
        Get
            Return Me.TianDiLabel.Text
        End Get
    End Property

    Public ReadOnly Property ChinaFestival() As String
        Get
            Return Me.FestlivalLabel.Text
        End Get
    End Property

    Public ReadOnly Property SolaryTerm() As String
        Get
            Return tCNDate.SolarTerms
        End Get
    End Property

    Public ReadOnly Property CWeek() As String
        Get
            Return tCNDate.CWeek
        End Get
    End Property

    Public Property MaxDate() As Date
        Get
            Return varMaxDate
        End Get
        Set(ByVal Value As Date)
            ' The value must lie strictly between the current bounds, so the range can only
            ' shrink, never widen.
            If Value < varMaxDate And Value > varMinDate Then
                varMaxDate = Value
            End If
        End Set
    End Property

    Public Property MinDate() As Date
        Get
            Return varMinDate
        End Get
        Set(ByVal Value As Date)
            If Value > varMinDate And Value < varMaxDate Then
                varMinDate = Value
            End If
        End Set
    End Property

    Private Sub PanCalendar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '初始化默认值
        SDate.Value = Today.Date
    End Sub

    ''' <summary>
    ''' #1/1/1900# marks a call with no argument. That case only raises TimeChange. Otherwise the
    ''' current date is combined with the given hour and minute and seconds are zeroed, so 14:35:20
    ''' becomes 14:35:00.
    ''' </summary>
    Private Sub SetTime(Optional ByVal value As DateTime = #1/1/1900#)
        Dim Sy As Short
        Dim Sm As Short
        Dim Sd As Short
        Dim Sh As Short
        Dim Smi As Short

        Sy = CShort(Me.SunDate.Year)
        Sm = CShort(Me.SunDate.Month)
        Sd = CShort(Me.SunDate.Day)
        Sh = CShort(value.Hour)
        Smi = CShort(value.Minute)

        If value = #1/1/1900# Then
            Sh = CShort(Me.SDate.Value.Hour)
            Smi = CShort(Me.SDate.Value.Minute)
            RaiseEvent TimeChange()
        Else
            Dim dtTmp As New Date(Sy, Sm, Sd, Sh, Smi, 0)
            ' The picker is written only when the value really changes, which keeps its
            ' ValueChanged from firing needlessly.
            If dtTmp <> SDate.Value Then
                Me.SDate.Value = dtTmp
                RaiseEvent TimeChange()
            End If
            Exit Sub
        End If
    End Sub


    Private lastCNDate As CNDate
    Private Sub SetDate()
        '如果同上一次数据一样，放弃处理
        If tCNDate.SDate = lastCNDate.SDate Then
            Exit Sub
        End If
        lastCNDate = tCNDate

        '处理日期、时间
        Dim Sm As Int32
        Dim Sh As Short
        Dim Smi As Short

        Me.TianDiLabel.Text = tCNDate.TianGan & tCNDate.DiZhi & "年"

        Sh = CShort(Me.SDate.Value.Hour)
        Smi = CShort(Me.SDate.Value.Minute)

        ' The picker's hour and minute are kept while only its date moves to the lunar result.
        If SDate.Value.Date <> tCNDate.SDate Then
            Me.SDate.Value = New Date(tCNDate.SDate.Year, tCNDate.SDate.Month, tCNDate.SDate.Day, Sh, Smi, 0)
        End If

        '设置农历月
        LMonthCB.Items.Clear()
        For Sm = 1 To 12
            ' Each month name is two characters at stride two, so Sm = 3 reads offsets 4 and 5. A
            ' leap month gets an extra item right after its base month, giving 13 items.
            LMonthCB.Items.Add(monthNameStr.Substring((Sm - 1) * 2, 2))
            If tCNDate.LeapMonth = Sm Then
                LMonthCB.Items.Add(LeapChar & monthNameStr.Substring((Sm - 1) * 2, 2))
            End If
        Next Sm
        LMonthCB.Text = tCNDate.LMonth

        '设置每个月的日期数
        LDayCB.Items.Clear()
        For Sm = 0 To tCNDate.LDayCount - 1
            ' Day names are two characters at stride three, so Sm = 10 reads offsets 30 and 31.
            ' The list length follows tCNDate.LDayCount.
            LDayCB.Items.Add(DayStr.Substring(Sm * 3, 2))
        Next Sm
        LDayCB.Text = tCNDate.LDay

        Me.FestlivalLabel.Text = (tCNDate.LunarFeastival & tCNDate.SolarTerms).Trim
        Me.WeekLabel.Text = tCNDate.CWeek

        RaiseEvent DateChange()
    End Sub

    Private Sub SDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SDate.ValueChanged
        ' SetTime is called with no argument, so TimeChange is raised on every picker change,
        ' including time-only edits.
        SetTime()
        If tCNDate.SDate = SDate.Value.Date Then
            Exit Sub
        End If
        If SDate.Value < varMinDate Then
            ' Re-assigning the picker fires this handler again for the clamped value. The outer
            ' call then reaches SetDate, whose guard drops the repeat.
            SDate.Value = varMinDate
        ElseIf SDate.Value > varMaxDate Then
            SDate.Value = varMaxDate
        End If

        tCNDate = GetCNDate(SDate.Value.Date)
        SetDate()
    End Sub

    Private Sub LMonthCB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LMonthCB.SelectedIndexChanged
        If LMonthCB.Text = "" Then
            Exit Sub
        End If
        ' A zero LYear means no date has been computed yet, so the lunar values cannot be rebuilt.
        If tCNDate.LYear = 0 Then
            Exit Sub
        End If
        If LDayCB.Text = "" Then
            Exit Sub
        End If
        ' SetDate writes LMonthCB.Text itself; this check stops that write from triggering another
        ' lookup.
        If LMonthCB.Text = tCNDate.LMonth Then
            Exit Sub
        End If
        ' The month comes from the combo, while the day is the one still shown in LDayCB.
        tCNDate = GetCNDate(tCNDate.LYear, LMonthCB.Text, LDayCB.Text)
        SetDate()
    End Sub

    Private Sub LDayCB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LDayCB.SelectedIndexChanged
        If LMonthCB.Text = "" Then
            Exit Sub
        End If
        If tCNDate.LYear = 0 Then
            Exit Sub
        End If

        If LDayCB.Text = "" Then
            Exit Sub
        End If
        ' Skips the echo of SetDate writing LDayCB.Text, and skips re-selecting the same day.
        If LDayCB.Text = tCNDate.LDay Then
            Exit Sub
        End If

        tCNDate = GetCNDate(tCNDate.LYear, LMonthCB.Text, LDayCB.Text)
        SetDate()
    End Sub
End Class
