Imports System.IO

Namespace Global.GetAllFiles

    Friend Class CustomDirectory

        ''' <summary>
        ''' The files of one folder (not its subfolders) whose names match any of the patterns,
        ''' which are separated by semicolons. count receives how many were found.
        ''' </summary>
        Friend Shared Function GetFiles(ByVal folder As String, ByVal patterns As String, ByRef count As Integer) As String()
            Dim found As New List(Of String)
            For Each pattern As String In patterns.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
                For Each file As String In Directory.GetFiles(folder, pattern.Trim())
                    If Not found.Contains(file) Then found.Add(file)
                Next
            Next
            count = found.Count
            Return found.ToArray()
        End Function

    End Class

End Namespace
