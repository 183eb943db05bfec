''' <summary>
''' File work around a download: existing files are moved aside before the new ones are written,
''' then removed, or put back when the download fails; and the installed programs are started
''' and linked. A shortcut is an Internet shortcut (.url) file to the program.
''' </summary>
Public Class FileManager

    ' Added to the name of a file moved aside until its update is through or rolled back.
    Private Const OldFileSuffix As String = ".update-old"

    Public Sub StartUpApplication(ByVal strPath As String, ByVal strParameter As String)
        Process.Start(strPath, strParameter)
    End Sub

    ''' <summary>
    ''' Moves strFile aside, if it exists. False when it could not be moved.
    ''' </summary>
    Public Function RenameFileForUpdate(ByVal strFile As String) As Boolean
        Try
            If IO.File.Exists(strFile) Then
                If IO.File.Exists(strFile & OldFileSuffix) Then IO.File.Delete(strFile & OldFileSuffix)
                IO.File.Move(strFile, strFile & OldFileSuffix)
            End If

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes every file moved aside below strFolder. False when one of them could not go.
    ''' </summary>
    Public Function DeleteAllOldFiles(ByVal strFolder As String) As Boolean
        Dim blnAllDeleted As Boolean = True

        For Each strOldFile As String In GetOldFiles(strFolder)
            Try
                IO.File.Delete(strOldFile)
            Catch ex As Exception
                blnAllDeleted = False
            End Try
        Next

        Return blnAllDeleted
    End Function

    ''' <summary>
    ''' Puts every file moved aside below strFolder back in place of its new version.
    ''' </summary>
    Public Sub RollbackRenameFile(ByVal strFolder As String)
        For Each strOldFile As String In GetOldFiles(strFolder)
            Dim strFile As String = strOldFile.Substring(0, strOldFile.Length - OldFileSuffix.Length)

            Try
                If IO.File.Exists(strFile) Then IO.File.Delete(strFile)
                IO.File.Move(strOldFile, strFile)
            Catch ex As Exception
            End Try
        Next
    End Sub

    Public Sub CreateDesktopShortCut(ByVal strExePath As String, ByVal strName As String)
        CreateShortCut(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), strExePath, strName)
    End Sub

    Public Sub CreateStartmenueShortCut(ByVal strExePath As String, ByVal strName As String)
        CreateShortCut(Environment.GetFolderPath(Environment.SpecialFolder.Programs), strExePath, strName)
    End Sub

    ' A machine without the folder (no start menu) gets no shortcut.
    Private Sub CreateShortCut(ByVal strFolder As String, ByVal strExePath As String, ByVal strName As String)
        If String.IsNullOrEmpty(strFolder) Then Exit Sub

        IO.Directory.CreateDirectory(strFolder)
        IO.File.WriteAllLines(IO.Path.Combine(strFolder, strName & ".url"), {"[InternetShortcut]", "URL=file:///" & strExePath, "IconFile=" & strExePath, "IconIndex=0"})
    End Sub

    Private Function GetOldFiles(ByVal strFolder As String) As String()
        If Not IO.Directory.Exists(strFolder) Then Return New String() {}
        Return IO.Directory.GetFiles(strFolder, "*" & OldFileSuffix, IO.SearchOption.AllDirectories)
    End Function

End Class
