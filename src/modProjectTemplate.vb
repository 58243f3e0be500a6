''' <summary>
''' Writes a depth-first list of the folders under ProjectTemplatePath to dirlist.txt in the temp
''' folder and returns that path, or an empty string when any step fails.
''' </summary>
Module modProjectTemplate
    Function WriteProjectTemplate() As String
        Try
            'first record project folders in text file
            Dim fnam As String = IO.Path.GetTempPath & "dirlist.txt"
            If WriteDirList_txt(fnam) Then Return fnam
            Return ""
        Catch
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' An existing file is deleted first and errors there are ignored; if the writer cannot be
    ''' opened, the outer Catch leaves the result at False.
    ''' </summary>
    Private Function WriteDirList_txt(ByVal fname As String) As Boolean
        Try
            Dim fi As New IO.FileInfo(fname)
            If fi.Exists Then fi.Delete()
        Catch ex As Exception
        End Try
        Try
            Dim sw As New IO.StreamWriter(fname)
            Try
                Dim di As New IO.DirectoryInfo(ProjectTemplatePath)
                RecurseFolders(di, sw, 0)
                Return True
            Catch ex As Exception
                Return False
            Finally
                sw.Close()
            End Try
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Each subfolder is written as its level and name before its own subfolders, and the starting
    ''' folder is not listed, so A holding B gives "0 A" then "1 B".
    ''' </summary>
    Private Sub RecurseFolders(ByVal di As IO.DirectoryInfo, ByVal sw As IO.StreamWriter, ByVal Level As Integer)
        For Each d As IO.DirectoryInfo In di.GetDirectories
            sw.WriteLine(Level.ToString & " " & d.Name)
            RecurseFolders(d, sw, Level + 1)
        Next
    End Sub
End Module
