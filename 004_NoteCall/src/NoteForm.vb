' Edits one reminder in a dialog. The caller's NoteClass is handed to the constructor and becomes
' PanNote when the form loads. From then on each control's change handler writes its value
' straight into that note, and the note's EndDateChanged and RepeatTimesChanged events push values
' back into the controls. Load fills the controls from the note and lists the .mid and .wav files
' of the midi folder beside the program, and a preview button plays the chosen file through
' MidiFile or WaveFile. Closing stops any preview; only when the dialog result is OK does it check
' the name, count and end date, cancelling the close on a bad value.
Imports System
Imports System.ComponentModel
Imports DFWave
Public Class NoteForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts as a fresh note so that change handlers raised during InitializeComponent have an
    ''' object to write into before Load swaps in the caller's note. WithEvents lets the note's own
    ''' events update the end date and count controls.
    ''' </summary>
    Private WithEvents PanNote As New NoteClass  '本窗口的数据类
    ''' <summary>
    ''' Set only while a preview plays; WithEvents routes PlayCompleted to ObjMid_PlayCompleted,
    ''' which resets the preview button.
    ''' </summary>
    Private WithEvents ObjMid As MidiFile
    Private WithEvents ObjWav As WaveFile

    ''' <summary>
    ''' Keeps the note in tmpNote rather than PanNote, so controls set up inside InitializeComponent
    ''' cannot write into it; the hand-over happens in Load.
    ''' </summary>
    Public Sub New(ByRef varNote As NoteClass)
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
        tmpNote = varNote
    End Sub

    '记录原来时间
    Private tmpNote As NoteClass
    '**********************窗体载入事件*********************
    Private Sub NoteForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' From here on PanNote is the caller's object, so setting the controls below can raise
        ' their change handlers, which write the same values back into it.
        PanNote = tmpNote
        '显示控件的初始值
        NoteName.Text = PanNote.NoteName

        '时间
        NoteDate.Time = PanNote.NoteTime
        '阳历开始时间
        NoteDate.SunDate = PanNote.BeginDate
        '阳历结束时间
        EndDate.SunDate = PanNote.EndDate

        TextBoxRunTimes.Text = PanNote.RepeatTimes

        Select Case PanNote.RepeatType
            Case NoteClass.RepeatTypeEnum.Day
                DayOptional.Checked = True
            Case NoteClass.RepeatTypeEnum.LunaMonth
                LMonthOptional.Checked = True
            Case NoteClass.RepeatTypeEnum.LunaYear
                LYearOptional.Checked = True
            Case NoteClass.RepeatTypeEnum.SunMonth
                MonthOptional.Checked = True
            Case NoteClass.RepeatTypeEnum.SunYear
                YearOptional.Checked = True
            Case NoteClass.RepeatTypeEnum.Week
                WeekOptional.Checked = True
        End Select

        ' Checking a RunTimeOption raises RunTimeOption_CheckedChanged, which enables either the
        ' count box or the end date and records EndType.
        Select Case PanNote.EndType
            Case NoteClass.EndTypeEnum.FinityTime
                RunTimeOption1.Checked = True
                '想提示次数
                TextBoxRunTimes.Text = PanNote.RepeatTimes
            Case NoteClass.EndTypeEnum.WithDate
                RunTimeOption2.Checked = True
            Case NoteClass.EndTypeEnum.InfinityTime
                RunTimeOption3.Checked = True
                ' RunTimeOption3 has just disabled EndDate, so EndDate_DateChange does not write
                ' to PanNote.EndDate when the control is set here.
                EndDate.SunDate = PanNote.EndDate
        End Select

        '搜索Midi文件中的所有midi文件,并用数组返回
        Dim midFiles() As String
        ' Path.Combine joins the folder with the right separator, also where StartupPath already ends
        ' in one; Directory.GetFiles takes no "\" on Mono.
        If System.IO.Directory.Exists(System.IO.Path.Combine(Application.StartupPath, "midi")) Then
            ' Only file names are listed, and PlayMusic_Click rebuilds the path from the midi
            ' folder. The .mid files come first and the .wav files follow in the same list.
            midFiles = System.IO.Directory.GetFiles(System.IO.Path.Combine(Application.StartupPath, "midi"), "*.mid")
            '将数组赋值到combobox
            Dim i As Integer
            MusicComboBox.Items.Clear()
            For i = 0 To midFiles.Length - 1
                '显示文件名
                MusicComboBox.Items.Add(System.IO.Path.GetFileName(midFiles(i)))
            Next i

            midFiles = System.IO.Directory.GetFiles(System.IO.Path.Combine(Application.StartupPath, "midi"), "*.wav")
            '将数组赋值到combobox
            For i = 0 To midFiles.Length - 1
                '显示文件名
                MusicComboBox.Items.Add(System.IO.Path.GetFileName(midFiles(i)))
            Next i

            MusicComboBox.Text = PanNote.MusicName
        End If

        ' With files present, an empty text (no stored music name) falls back to the first file.
        ' With none, the music option is turned off and locked.
        If MusicComboBox.Items.Count > 0 Then
            If MusicComboBox.Text.Length = 0 Then MusicComboBox.SelectedIndex = 0
        Else
            MusicCheckBox.Checked = False
            MusicCheckBox.Enabled = False
        End If
        ' Including Enabled means a stored music name is ignored when there is no file to choose
        ' from.
        MusicCheckBox.Checked = PanNote.MusicName.Length > 0 And MusicCheckBox.Enabled

        StopCheckBox.Checked = PanNote.Pause
    End Sub
    '**********************窗体载入事件****************************
    '**********************窗体关闭事件*********************
    Private Sub NoteForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        '停止播放
        If Not ObjMid Is Nothing Then
            ObjMid.StopPlay()
            ObjMid.CloseFile()
            ObjMid = Nothing
        End If
        If Not ObjWav Is Nothing Then
            ObjWav.StopPlay()
            ObjWav = Nothing
        End If

        ' Closing runs for every way of leaving the form, but only Save gives it DialogResult OK. A
        ' flag set in Save's Click cannot tell: Mono raises Closing before that Click, so after a
        ' refused save the flag would still be set when 取消 closes the form.
        If DialogResult <> DialogResult.OK Then Exit Sub
        '记录标题
        If NoteName.Text.Length <= 0 Then
            ' Setting e.Cancel keeps the form open so the user can correct the field. Exit Sub
            ' skips the rest, so the note's name is not written.
            MsgBox("请输入提醒的名称！", MsgBoxStyle.Information)
            NoteName.Focus()
            e.Cancel = True
            Exit Sub
        End If
        PanNote.NoteName = NoteName.Text

        '记录所选单选钮
        If RunTimeOption1.Checked Then
            ' TryParse leaves tempInteger at 0 when it fails, so empty or pasted non-numeric text
            ' is caught by the same test as "0". The count itself reaches the note through
            ' TextBoxRunTimes_TextChanged, not here.
            Dim tempInteger As Integer
            '记录想提醒的次数时
            '如果输入的不是数字就提示用户重新输入，并阻止退出子窗体
            Integer.TryParse(TextBoxRunTimes.Text, tempInteger)
            ' Zero is rejected as well as negative counts and text that is no Integer.
            If tempInteger <= 0 Then
                MsgBox("请输入一个大于0的数字在重复次数的空格内！", _
                    MsgBoxStyle.Information)
                TextBoxRunTimes.Focus()
                TextBoxRunTimes.SelectAll()
                e.Cancel = True
            End If

        ElseIf RunTimeOption2.Checked Then
            '设定到某日时
            If EndDate.SunDate < NoteDate.SunDate Then
                ' Whole Date values are compared, so an end date equal to the start passes and
                ' only an earlier one cancels the close.
                MsgBox("请选择结束日期大于提醒的开始日期！", _
                    MsgBoxStyle.Information)
                EndDate.Focus()
                e.Cancel = True
            End If
        End If
        ' Runs whether or not a check above cancelled the close.
        If MusicCheckBox.Checked Then
            PanNote.MusicName = MusicComboBox.Text
        Else
            PanNote.MusicName = ""
        End If
        ' Saved: the handlers go back to a throwaway note, so a reopened dialog's date controls,
        ' which start at today as they load, do not overwrite the caller's note before Load.
        If Not e.Cancel Then PanNote = New NoteClass

    End Sub
    '**********************窗体关闭事件***************************

    '***********************日期时间控件变更事件****************
    Private Sub NoteDate_DateChange() Handles NoteDate.DateChange
        '显示周几
        WeekOptional.Text = "每" & NoteDate.CWeek & "重复一次"
        '显示阳历日期
        MonthOptional.Text = "每月" & NoteDate.SunDate.Day & "日重复一次"

        '显示农历
        LMonthOptional.Text = "每月" & NoteDate.Lday & "重复一次"
        ' Example: a start on 15 March gives "每年3月15日重复一次". The week and lunar labels use
        ' NoteDate's CWeek, LMonth and Lday texts as they come.
        YearOptional.Text = "每年" & NoteDate.SunDate.Month & "月" & NoteDate.SunDate.Day & "日重复一次"
        LYearOptional.Text = "每年" & NoteDate.LMonth & NoteDate.Lday & "重复一次"
        '记录开始日期
        PanNote.BeginDate = NoteDate.SunDate


    End Sub

    ''' <summary>
    ''' Stores only the time of day: ToShortTimeString drops the date and seconds, and CDate reads
    ''' the text back, so 14:30:45 becomes 14:30 with the default date part.
    ''' </summary>
    Private Sub NoteDate_TimeChange() Handles NoteDate.TimeChange
        '显示时间
        DayOptional.Text = "每天" & NoteDate.SunDate.ToShortTimeString & "重复一次"

        '记录时间
        PanNote.NoteTime = CDate(NoteDate.SunDate.ToShortTimeString)
        '************************控件日期变更事件结束***************

    End Sub
    '***************runtime单选框改变事件*********************
    Private Sub RunTimeOption_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunTimeOption1.CheckedChanged, RunTimeOption2.CheckedChanged, RunTimeOption3.CheckedChanged
        '等于2 时若用户选中“提示次数”单选钮则提示框有效，
        '并且结束日期无效灰色显示；否则提示框无效，
        '并且结束日期有效。
        TextBoxRunTimes.Enabled = RunTimeOption1.Checked
        ' The handler runs for the button being unchecked and for the one being checked. Because
        ' it recomputes from all three buttons, the order of those calls does not matter, and with
        ' none checked the note falls back to InfinityTime.
        EndDate.Enabled = RunTimeOption2.Checked
        '记录结束类型
        If RunTimeOption1.Checked Then
            PanNote.EndType = NoteClass.EndTypeEnum.FinityTime
        ElseIf RunTimeOption2.Checked Then
            PanNote.EndType = NoteClass.EndTypeEnum.WithDate
        Else
            PanNote.EndType = NoteClass.EndTypeEnum.InfinityTime
        End If
    End Sub

    ''' <summary>
    ''' Control characters such as Backspace pass, as does any character Char.IsNumber accepts.
    ''' Pasted text bypasses KeyPress, so LostFocus and the Closing check still see other input.
    ''' </summary>
    Private Sub TextBoxRunTimes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxRunTimes.KeyPress
        '只接受数字，不接受其它字符
        If Char.IsControl(e.KeyChar) = False And Char.IsNumber(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxRunTimes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxRunTimes.LostFocus
        Try
            ' Normalises the text: "007" becomes "7", while empty text or a number too big for
            ' Integer throws and is replaced by 1. The new text then reaches the note through
            ' TextChanged if the box is enabled.
            TextBoxRunTimes.Text = CInt(TextBoxRunTimes.Text)
        Catch Ex As Exception
            TextBoxRunTimes.Text = 1
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the preview button in step with the combo box, so nothing can be played while music is
    ''' off.
    ''' </summary>
    Private Sub MusicCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MusicCheckBox.CheckedChanged
        MusicComboBox.Enabled = MusicCheckBox.Checked
        PlayMusic.Enabled = MusicComboBox.Enabled
    End Sub

    Private Sub PlayMusic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayMusic.Click
        ' The button caption holds the preview state: "试听" means idle and "停止" means playing.
        If PlayMusic.Text = "试听" Then
            PlayMusic.Text = "停止"
            ' Collapsing the doubled backslash covers a StartupPath that already ends in one.
            Dim strName As String = (Application.StartupPath & "\midi\").Replace("\\", "\") & MusicComboBox.Text
            ' The last three letters pick the player: "bell.mid" or "BELL.MID" goes to MidiFile,
            ' and any other name, such as the .wav files listed in Load, goes to WaveFile.
            If strName.Substring(strName.Length - 3, 3).ToUpper = "MID" Then
                '开始播放midi
                ObjMid = New MidiFile(strName)
                ObjMid.Play()
            Else
                '开始播放wav
                ObjWav = New WaveFile(strName)
                ObjWav.Play()
            End If
        Else
            '结束试听
            PlayMusic.Text = "试听"
            If Not ObjMid Is Nothing Then
                ObjMid.StopPlay()
                ObjMid.CloseFile()
                ObjMid = Nothing
            End If
            If Not ObjWav Is Nothing Then
                ObjWav.StopPlay()
                ObjWav = Nothing
            End If
        End If
    End Sub
    ''' <summary>
    ''' Both players' PlayCompleted events end here. Clearing both references and restoring the
    ''' caption returns the button to idle for the next click.
    ''' </summary>
    Private Sub ObjMid_PlayCompleted() Handles ObjMid.PlayCompleted, ObjWav.PlayCompleted
        '播放完成
        If Not ObjMid Is Nothing Then ObjMid = Nothing
        If Not ObjWav Is Nothing Then ObjWav = Nothing
        PlayMusic.Text = "试听"
    End Sub

    ''' <summary>
    ''' A date change reaches the note only while EndDate is enabled, that is, while RunTimeOption2
    ''' is checked.
    ''' </summary>
    Private Sub EndDate_DateChange() Handles EndDate.DateChange
        '阳历结束时间
        If EndDate.Enabled Then PanNote.EndDate = EndDate.SunDate
    End Sub

    Private Sub TextBoxRunTimes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxRunTimes.TextChanged
        ' Empty text is skipped while the field is being cleared, and text that is no Integer (a
        ' full-width digit, a count past its range) until LostFocus puts it right.
        Dim Times As Integer
        ' The count is recorded only while the box is enabled, i.e. while RunTimeOption1 is
        ' checked.
        If TextBoxRunTimes.Enabled And Integer.TryParse(TextBoxRunTimes.Text, Times) Then
            PanNote.RepeatTimes = Times
        End If
    End Sub

    ''' <summary>
    ''' The parameter shadows the EndDate control, hence Me.EndDate. This mirrors a change made
    ''' inside the note back onto the control.
    ''' </summary>
    Private Sub PanNote_EndDateChanged(ByVal EndDate As Date) Handles PanNote.EndDateChanged
        Me.EndDate.SunDate = EndDate
    End Sub

    Private Sub PanNote_RepeatTimesChanged(ByVal RepeatTimes As Integer) Handles PanNote.RepeatTimesChanged
        TextBoxRunTimes.Text = RepeatTimes
    End Sub

    ''' <summary>
    ''' One handler serves all six buttons. The first checked button in this order decides, and with
    ''' none checked RepeatType keeps its previous value.
    ''' </summary>
    Private Sub RepeatOptional_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DayOptional.CheckedChanged, YearOptional.CheckedChanged, MonthOptional.CheckedChanged, LYearOptional.CheckedChanged, LMonthOptional.CheckedChanged, WeekOptional.CheckedChanged
        '按照用户所选单选钮设定提醒的重复类型
        If DayOptional.Checked Then
            PanNote.RepeatType = NoteClass.RepeatTypeEnum.Day
        ElseIf MonthOptional.Checked Then
            PanNote.RepeatType = NoteClass.RepeatTypeEnum.SunMonth
        ElseIf YearOptional.Checked Then
            PanNote.RepeatType = NoteClass.RepeatTypeEnum.SunYear
        ElseIf LMonthOptional.Checked Then
            PanNote.RepeatType = NoteClass.RepeatTypeEnum.LunaMonth
        ElseIf LYearOptional.Checked Then
            PanNote.RepeatType = NoteClass.RepeatTypeEnum.LunaYear
        ElseIf WeekOptional.Checked Then
            PanNote.RepeatType = NoteClass.RepeatTypeEnum.Week
        End If
    End Sub

    ''' <summary>
    ''' Written straight into the note like the other fields, not at save time.
    ''' </summary>
    Private Sub StopCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StopCheckBox.CheckedChanged
        '记录暂停标记
        PanNote.Pause = StopCheckBox.Checked
    End Sub
End Class
