Public Class SetShutDown
    ''' <summary>
    ''' Set only by ButtonOK and compared by time-of-day text, so its date part is ignored.
    ''' </summary>
    Dim ShutDownAt As Date
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.Dispose(True)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Static keeps the count between ticks; it starts at 0, so nothing counts down before a
        ' match.
        Static countTime As Integer
        Dim checkTime As Date

        ' Looking 10 seconds ahead starts the countdown early; a tick that skips that exact second
        ' never matches.
        checkTime = Now.AddSeconds(10)
        If checkTime.ToLongTimeString = ShutDownAt.ToLongTimeString Then
            Mtime.Visible = True
            LeastTime.Visible = True
            shutDownTime.Enabled = False
            ButtonOK.Visible = False
            Me.Show()
            countTime = 10
        End If
        ' Ticks show 10 down to 1; the tick showing 1 drops the count to 0 and calls ShutDownNT.
        If countTime > 0 Then
            Mtime.Text = countTime
            countTime -= 1
            If countTime = 0 Then
                ShutDownModule.ShutDownNT(True)
            End If
        End If
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ShutDownAt = shutDownTime.Value
    End Sub


End Class
