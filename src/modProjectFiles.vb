''' <summary>
''' The Project tab: every project file, checked for its name, duplicates and type.
''' </summary>
Module modProjectFiles

    ''fill slAllProjectFiles (full path to FileInfo) and slAllProjectFileTypes (".ext" to "*.ext")
    Friend Sub InitProjectFiles()
        For Each f As String In IO.Directory.GetFiles(ProjectPath, "*", IO.SearchOption.AllDirectories)
            Dim fi As New IO.FileInfo(f)
            slAllProjectFiles(fi.FullName) = fi
            If fi.Extension <> "" Then slAllProjectFileTypes(fi.Extension.ToLower) = "*" & fi.Extension.ToLower
        Next
    End Sub

    Friend Function LoadProjectFiles() As Boolean
        Throw New NotImplementedException
    End Function

End Module
