''' <summary>
''' Template folders missing from the open project, and the folder and file name rule.
''' </summary>
Module modDirectories

    ''list each template folder that the project lacks and mark it red in the template tree
    Friend Sub LocateMissing()
        fmain.ListViewMissing.Items.Clear()
        RecurseMissing(fmain.TreeViewFolderTemplate.Nodes(0))
    End Sub

    Private Sub RecurseMissing(ByVal xNode As TreeNode)
        For Each tn As TreeNode In xNode.Nodes
            If StopProcessing Then Exit Sub
            ' Template node "root\roadway" has the same key as project folder "\roadway".
            If Not slProjectFolders.Contains(Mid(tn.FullPath.ToLower, _ROOT_.Length + 1)) Then
                fmain.ListViewMissing.Items.Add(MakeRelative(tn.FullPath, _ROOT_)).ForeColor = Color.Red
                tn.ForeColor = Color.Red
                ExpandNodes(tn)
            End If
            RecurseMissing(tn)
        Next
    End Sub

    ''' <summary>
    ''' True when the name holds a character other than a letter, a digit, "_", "-" or ".";
    ''' Reason then says which. A folder (a TreeNode with IsFolder) is also listed in Invalid
    ''' Folder Names and marked red.
    ''' </summary>
    Friend Function isInValidName(ByVal Item As Object, ByRef Reason As String, ByVal IsFolder As Boolean) As Boolean
        Dim name As String = If(TypeOf Item Is TreeNode, DirectCast(Item, TreeNode).Text, Item.ToString)
        Dim bad As String = ""
        For Each ch As Char In name
            If Not (Char.IsLetterOrDigit(ch) Or ch = "_"c Or ch = "-"c Or ch = "."c) Then
                If InStr(bad, ch) = 0 Then bad &= ch
            End If
        Next
        If bad = "" Then Return False
        Reason = "Invalid character(s) in name: """ & bad & """"
        If IsFolder AndAlso TypeOf Item Is TreeNode Then
            Dim tn As TreeNode = DirectCast(Item, TreeNode)
            Dim lvi As ListViewItem = fmain.ListViewInvalidFolderNames.Items.Add(MakeRelative(tn.FullPath, ""))
            lvi.SubItems.Add(Reason)
            lvi.ForeColor = Color.Red
            tn.ForeColor = Color.Red
            ExpandNodes(tn)
        End If
        Return True
    End Function

End Module
