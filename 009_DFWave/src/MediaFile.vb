Imports System.Text

''' <summary>
''' Plays a file through Windows' MCI (winmm's mciSendString). PlayCompleted is raised on the
''' form's thread once the device's mode turns to stopped.
''' </summary>
Public MustInherit Class MediaFile

    ''' <summary>
    ''' This is the ANSI entry point. SendCommand passes Nothing and a length of 0 when it wants no
    ''' reply text, and Mode passes a 128-character buffer for the reply.
    ''' </summary>
    Private Declare Function mciSendString Lib "winmm" Alias "mciSendStringA" (ByVal lpstrCommand As String, ByVal lpstrReturnString As StringBuilder, ByVal uReturnLength As Integer, ByVal hwndCallback As IntPtr) As Integer

    Public Event PlayCompleted()

    ''' <summary>
    ''' The counter is shared by all subclasses, so every instance opens its file under its own
    ''' alias (dfwave1, dfwave2 and so on), and several files can be open at once.
    ''' </summary>
    Private Shared AliasCount As Integer
    Protected ReadOnly DeviceAlias As String
    Private WithEvents ModeTimer As New Timer

    Protected Sub New(ByVal FileName As String, ByVal DeviceType As String)
        AliasCount += 1
        DeviceAlias = "dfwave" & AliasCount
        ' The quotes keep a path with spaces as one file name. A nonzero MCI result throws
        ' MediaException here, so a file that is missing or not of the device type fails the
        ' constructor itself.
        SendCommand("open """ & FileName & """ type " & DeviceType & " alias " & DeviceAlias)
        ' Polling every 200 ms means PlayCompleted can come up to about a fifth of a second after
        ' the sound ends. The ticks need a running message loop.
        ModeTimer.Interval = 200
    End Sub

    Public Sub Play()
        SendCommand("play " & DeviceAlias)
        ' Polling starts only after play succeeded, because SendCommand throws before this line
        ' otherwise.
        ModeTimer.Enabled = True
    End Sub

    Public Sub StopPlay()
        ' The timer is disabled before the stop command, so a deliberate stop never raises
        ' PlayCompleted.
        ModeTimer.Enabled = False
        SendCommand("stop " & DeviceAlias)
    End Sub

    Public ReadOnly Property Playing() As Boolean
        Get
            Return Mode() = "playing"
        End Get
    End Property

    Private Function Mode() As String
        Dim sMode As New StringBuilder(128)
        mciSendString("status " & DeviceAlias & " mode", sMode, sMode.Capacity, IntPtr.Zero)
        Return sMode.ToString
    End Function

    Private Sub ModeTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModeTimer.Tick
        ' Only the mode word "stopped" ends the polling. Any other reply leaves the timer running.
        If Mode() = "stopped" Then
            ModeTimer.Enabled = False
            RaiseEvent PlayCompleted()
        End If
    End Sub

    Protected Sub SendCommand(ByVal Command As String)
        Dim ErrorCode As Integer = mciSendString(Command, Nothing, 0, IntPtr.Zero)
        If ErrorCode <> 0 Then
            Throw New MediaException("MCI 错误 " & ErrorCode & "：" & Command)
        End If
    End Sub

End Class

Public Class MidiFile
    Inherits MediaFile

    Public Sub New(ByVal FileName As String)
        MyBase.New(FileName, "sequencer")
    End Sub

    ''' <summary>
    ''' This releases the MCI device that was opened under this instance's alias.
    ''' </summary>
    Public Sub CloseFile()
        SendCommand("close " & DeviceAlias)
    End Sub

End Class

Public Class WaveFile
    Inherits MediaFile

    Public Sub New(ByVal FileName As String)
        MyBase.New(FileName, "waveaudio")
    End Sub

End Class

Public Class MediaException
    Inherits System.Exception

    Public Sub New(ByVal Message As String)
        MyBase.New(Message)
    End Sub

End Class
