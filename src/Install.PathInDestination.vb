Partial Public Class Install

    ''' <summary>
    ''' Throws IOException unless strRelativePath resolves to the destination itself or below it.
    ''' The two strings are joined with no separator, so "C:\App" with "\a.dll" passes, but "C:\App"
    ''' with "a.dll" gives C:\Appa.dll and fails.
    ''' </summary>
    Private Function GetPathInDestination(ByVal strDestinationPath As String, ByVal strRelativePath As String) As String
        Dim strBase As String = System.IO.Path.GetFullPath(strDestinationPath).TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar)
        Dim strFull As String = System.IO.Path.GetFullPath(strDestinationPath & strRelativePath)
        ' Case is ignored, and the separator added to the prefix keeps C:\App2 from counting as
        ' inside C:\App.
        If Not String.Equals(strFull.TrimEnd(System.IO.Path.DirectorySeparatorChar, System.IO.Path.AltDirectorySeparatorChar), strBase, StringComparison.OrdinalIgnoreCase) AndAlso Not strFull.StartsWith(strBase & System.IO.Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase) Then
            Throw New System.IO.IOException("Path outside of destination folder: " & strRelativePath)
        End If
        Return strFull
    End Function
End Class
