''' <summary>
''' Shows the MonthCal about dialog modally, centred and in the taskbar, only when a -TELDEVAN
''' switch in any letter case is on the command line.
''' </summary>
Module mainModule

    <STAThread()>
    Public Sub Main()
        Dim aboutDlg As MonthCal.aboutForm
        Dim switchFound As Boolean
        For Each s As String In Environment.GetCommandLineArgs()
            If s.ToUpper = "-TELDEVAN" Then
                switchFound = True
            End If
        Next
        ' Without the switch, End stops the program before any form is created.
        If Not switchFound Then
            End
        End If
        aboutDlg = New MonthCal.aboutForm
        aboutDlg.StartPosition = FormStartPosition.CenterScreen
        aboutDlg.ShowInTaskbar = True
        aboutDlg.ShowDialog()
        aboutDlg = Nothing
    End Sub

End Module
