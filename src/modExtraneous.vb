''' <summary>
''' Marks folders of the open project that have no match in the standard folder template.
''' </summary>
Module modExtraneous

    ''locate extraneous folders
    Friend Sub LocateExtraneous()
        Dim lvi As ListViewItem
        Dim tn As TreeNode
        fmain.ListViewExtraneous.Items.Clear()
        ' Only the first level under the project root is checked here; deeper template matches are
        ' still found by isExtraneous.
        For Each tn In fmain.TreeViewProject.Nodes(0).Nodes
            tn.ForeColor = Color.Green
            ' A stop leaves the nodes already visited recoloured and the list partly filled.
            If StopProcessing Then Exit Sub
            If isExtraneous(tn.FullPath) Then
                'extraneous folder found
                lvi = fmain.ListViewExtraneous.Items.Add(MakeRelative(tn.FullPath, ""))
                lvi.ForeColor = Color.Red
                ' Expanding the node makes the red folder visible in the project tree.
                ExpandNodes(tn)
                tn.ForeColor = Color.Red
            Else
                If DigitalDelivery Then
                    ' GetFiles counts only files directly in this folder; files in subfolders are
                    ' counted separately below.
                    If New IO.DirectoryInfo(tn.FullPath).GetFiles.Count = 0 Then
                        If tn.ForeColor = Color.Green Then
                            'if folder has subfolders with files, ok
                            If getSubfoldersFilecount(tn.FullPath) = 0 Then
                                'else no files in folder or subfolders, mark a possible extraneous folder
                                tn.ForeColor = Color.Goldenrod
                            End If
                        End If
                    End If
                End If

            End If
        Next

    End Sub

    ''' <summary>
    ''' Counts files in every folder below path, not in path itself. For example, sub A with 2 files
    ''' and A\B with 3 files gives 5.
    ''' </summary>
    Private Function getSubfoldersFilecount(ByVal path As String) As Integer
        Dim rv As Integer = 0
        Dim di As IO.DirectoryInfo
        Dim D As New IO.DirectoryInfo(path)
        For Each di In D.GetDirectories
            rv += getSubfoldersFilecount(di.FullName)
            rv += di.GetFiles.Count
        Next
        Return rv
    End Function

    ''evaluate a specific folder for extraneous condition
    ''param = full folder description
    Private Function isExtraneous(ByVal FullPath As String) As Boolean
        ' The project path is made relative with "" but template nodes with "root", so both forms
        ' must come out equal for a match. Nodes keep the folders' case, so that they can be read
        ' on a file system that tells case apart; the template is lower case.
        Dim xFolder As String = MakeRelative(FullPath, "").ToLower
        Dim tn As TreeNode
        For Each tn In fmain.TreeViewFolderTemplate.Nodes(0).Nodes
            ' Exit Function returns False here, so a stop never flags a folder as extraneous.
            If StopProcessing Then Exit Function
            If xFolder = MakeRelative(tn.FullPath, _ROOT_) Then Return False
            ' RecurseControl returns False on a match at any depth of this template branch.
            If Not RecurseControl(tn, FullPath) Then Return False
        Next
        ' True only when no template node at any level matches the folder.
        Return True
    End Function
    ''' <summary>
    ''' Walks every descendant depth first. It recurses into extraneous folders too, so folders
    ''' nested inside them are also listed.
    ''' </summary>
    Private Sub RecurseDisciplineSubFolders(ByVal xNode As TreeNode)
        Dim tn As TreeNode
        Dim di As IO.FileInfo
        Dim lvi As ListViewItem
        For Each tn In xNode.Nodes
            If StopProcessing Then Exit Sub
            If isExtraneous(tn.FullPath) Then
                lvi = fmain.ListViewExtraneous.Items.Add(MakeRelative(tn.FullPath, ""))
                ExpandNodes(tn)
                ' FileInfo is used on a folder path only to get its parent through DirectoryName.
                di = New IO.FileInfo(tn.FullPath)
                ' Red when the parent is the project root or _meta_info; goldenrod for folders
                ' deeper down.
                If di.DirectoryName.ToLower = ProjectPath Then
                    tn.ForeColor = Color.Red
                ElseIf di.DirectoryName.ToLower = (ProjectPath & "\_meta_info").ToLower Then
                    tn.ForeColor = Color.Red
                Else
                    tn.ForeColor = Color.Goldenrod
                End If
                lvi.ForeColor = tn.ForeColor
            End If
            RecurseDisciplineSubFolders(tn)
        Next
    End Sub

    ''Recursive filter for a filder
    Private Function RecurseControl(ByVal tNode As TreeNode, ByVal FullPath As String) As Boolean
        ' Returns False as soon as any node below tNode matches. A stop also returns False, which
        ' callers read as a match.
        Dim xFolder As String = MakeRelative(FullPath, "").ToLower
        Dim tn As TreeNode
        If StopProcessing Then Exit Function
        For Each tn In tNode.Nodes
            If xFolder = MakeRelative(tn.FullPath, _ROOT_) Then Return False
            If Not RecurseControl(tn, FullPath) Then Return False
        Next
        Return True
    End Function


End Module
