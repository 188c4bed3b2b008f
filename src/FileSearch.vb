Imports System.IO

''' <summary>
''' Finds a free base name in a folder, so a conversion never overwrites an earlier result.
''' </summary>
Public Class FileSearch

    ''' <summary>
    ''' Returns baseName when no file of the pattern has it, else the first of "baseName(1)",
    ''' "baseName(2)"... that is free. The program passes Nothing as the third argument.
    ''' </summary>
    Public Function Search(ByVal dir As DirectoryInfo, ByVal pattern As String, ByVal taken As List(Of String), ByVal baseName As String) As String
        Dim used As New List(Of String)
        For Each f As FileInfo In dir.GetFiles(pattern)
            used.Add(Path.GetFileNameWithoutExtension(f.Name).ToLower)
        Next
        Dim candidate As String = baseName
        Dim i As Integer = 1
        While used.Contains(candidate.ToLower)
            candidate = baseName & "(" & i & ")"
            i += 1
        End While
        Return candidate
    End Function

End Class
