' Works out dates from a day count and back: the start date, the end date and the number of days
' between them, with each date held by a calendar control from MonthCal. Three option buttons
' choose what is solved for: the start date as the end date minus the count, the end date as the
' start date plus the count, or the count from the two dates. Load stops the process unless the
' program was started with a "-STARTKEY" argument. The calculate button writes the result back
' into its control and lists both dates, in solar and lunar form, with the count.
Option Strict On
Imports System
Imports System.EventArgs
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class MonthForm
    Inherits System.Windows.Forms.Form
    Const FormTitle As String = "阴历计算器"

    <STAThread()> Overloads Shared Sub Main()
        Application.Run(New MonthForm())
    End Sub

    Public Sub New()

        ' 必需的设计器初始化
        InitializeComponent()

    End Sub

#Region "窗体事件"
    ''' <summary>
    ''' Every command-line argument is compared in upper case, so "-startkey" also matches; without
    ''' a match, End terminates the program before the form is shown.
    ''' </summary>
    Private Sub MonthForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim PanFlag As Boolean
        Dim sCmd() As String
        Dim i As Integer
        sCmd = Environment.GetCommandLineArgs
        For i = sCmd.GetLowerBound(0) To sCmd.GetUpperBound(0)
            If sCmd(i).ToUpper() = "-STARTKEY" Then
                PanFlag = True
            End If
        Next i
        If PanFlag = False Then
            End
        End If
        Option2.Checked = True
    End Sub
    ''' <summary>
    ''' The control holding the value being solved for is disabled: the start calendar in the first
    ''' mode, the end calendar in the second, and the day count in the third.
    ''' </summary>
    Private Sub Option_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option3.CheckedChanged, Option2.CheckedChanged, Option1.CheckedChanged
        If Option1.Checked Then
            DayCount.Enabled = True
            PanCalendar1.Enabled = False
            PanCalendar2.Enabled = True
        ElseIf Option2.Checked Then
            DayCount.Enabled = True
            PanCalendar1.Enabled = True
            PanCalendar2.Enabled = False
        Else
            DayCount.Enabled = False
            PanCalendar1.Enabled = True
            PanCalendar2.Enabled = True
        End If
    End Sub

    Private Sub CountButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountButton.Click
        Dim OneDate, AnotherDate As System.DateTime
        Dim DateInfo As MonthCal.DFDate
        Dim I As Integer
        OneDate = PanCalendar1.SunDate
        AnotherDate = PanCalendar2.SunDate
        ' This check also runs in interval mode, where the parsed count is later overwritten. An
        ' empty box is refused, and so is a count that is no Integer, such as a pasted "1a"; the
        ' minus sign of an interval written back into the box passes.
        If Not Integer.TryParse(DayCount.Text, I) Then
            MsgBox("请输入间隔天数！", MsgBoxStyle.Information, FormTitle)
            DayCount.Focus()
            Exit Sub
        End If
        If Option1.Checked = True Then
            ' Example: an end date of 10 March with I = 5 gives a start of 5 March.
            OneDate = AnotherDate.AddDays(-I)
            PanCalendar1.SunDate = OneDate
        ElseIf Option2.Checked = True Then
            AnotherDate = OneDate.AddDays(I)
            PanCalendar2.SunDate = AnotherDate
        Else
            ' Days keeps only whole days, and an end before the start gives a negative count, so 1
            ' March back to 25 February yields -4.
            I = AnotherDate.Subtract(OneDate).Days
            DayCount.Text = CStr(I)
        End If
        DateInfo = New MonthCal.DFDate(OneDate)
        ShowText.Text = "开始日期：" & DateInfo.LongSunDate & Space(1) & DateInfo.LongMonthDate
        DateInfo = New MonthCal.DFDate(AnotherDate)
        ShowText.Text = ShowText.Text & vbCrLf & "结束日期：" & DateInfo.LongSunDate & Space(1) & DateInfo.LongMonthDate
        ShowText.Text = ShowText.Text & vbCrLf & "间隔天数：" & CStr(I)
        DateInfo = Nothing
    End Sub
    Private Sub DayCount1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DayCount.KeyPress
        ' Only digits and control keys such as Backspace get through, so no minus sign can be
        ' typed; pasted text skips this check.
        If Not (IsNumeric(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub
    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Close()
    End Sub
    Private Sub MonthForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The modal dialog is disposed explicitly, since closing a form shown with ShowDialog does
        ' not dispose it.
        Dim af As New MonthCal.aboutForm
        af.ShowDialog()
        af.Dispose()
    End Sub

    Private Sub DayCount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DayCount.LostFocus
        ' An emptied box becomes "0" when focus leaves it, so a later parse sees a valid count.
        If Len(DayCount.Text) <= 0 Then DayCount.Text = "0"
    End Sub
#End Region
End Class
