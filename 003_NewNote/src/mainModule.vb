''' <summary>
''' Exits unless a -teldevan argument is present in any letter case, then has a NoteCall.NoteList
''' add one new note.
''' </summary>
Module mainModule

    <STAThread()> _
    Sub Main()
        Dim teldevan As Boolean
        Dim args As String() = System.Environment.GetCommandLineArgs
        For i As Integer = args.GetLowerBound(0) To args.GetUpperBound(0)
            If args(i).ToUpper = "-TELDEVAN" Then
                teldevan = True
            End If
        Next
        ' End stops the whole process at once, so nothing below runs without the flag.
        If Not teldevan Then End
        Dim tNote As NoteCall.NoteList
        tNote = New NoteCall.NoteList
        tNote.AddNewNote(True)
        tNote = Nothing
    End Sub

End Module
