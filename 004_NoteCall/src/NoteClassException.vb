''' <summary>
''' Exception thrown by NoteClass on a rejected name; ToString prefixes the type name and appends
''' the stack trace.
''' </summary>
Public Class NoteClassException
    Inherits System.Exception

    Public Sub New(ByVal Message As String)
        MyBase.New(Message)
    End Sub

    Public Overrides Function ToString() As String
        Return "NoteClassException: " + Me.Message + " " + Me.StackTrace
    End Function

End Class
