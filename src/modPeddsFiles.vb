''' <summary>
''' The Pedds tab: manifest, signature and disk files of a digital delivery, and the sheets of
''' a classic delivery's Index.xml. A manifest (*.manifest) lists one delivered file a line,
''' relative to the project folder, optionally with a tab and its SHA-1; a signature file
''' (*.sig) signs the file of the same path less ".sig".
''' </summary>
Module modPeddsFiles

    Private Function isManifest(ByVal fi As IO.FileInfo) As Boolean
        Return fi.Extension.ToLower = ".manifest"
    End Function
    Private Function isSignature(ByVal fi As IO.FileInfo) As Boolean
        Return fi.Extension.ToLower = ".sig"
    End Function

    ''True when the folder holds a manifest or a signature file
    Friend Function HasPeddsFiles(ByVal Folder As String) As Boolean
        Try
            For Each f As String In IO.Directory.GetFiles(Folder, "*", IO.SearchOption.AllDirectories)
                If isManifest(New IO.FileInfo(f)) Or isSignature(New IO.FileInfo(f)) Then Return True
            Next
        Catch
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Each file that the project's manifests list (full path), with the SHA-1 listed or "".
    ''' </summary>
    Private Function ManifestEntries(ByVal Rows As ListView, ByVal RowsAll As ListView) As Dictionary(Of String, String)
        Dim listed As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each fi As IO.FileInfo In slAllProjectFiles.Values
            If Not isManifest(fi) Then Continue For
            For Each line As String In IO.File.ReadAllLines(fi.FullName)
                If line.Trim = "" Then Continue For
                Dim parts() As String = line.Split(ControlChars.Tab)
                Dim listedFile As New IO.FileInfo(IO.Path.Combine(ProjectPath, parts(0).Trim.TrimStart("\"c, "/"c)))
                Dim sha As String = If(parts.Length > 1, parts(1).Trim, "")
                listed(listedFile.FullName) = sha
                If Rows Is Nothing Then Continue For
                Dim status As String = "OK"
                If Not listedFile.Exists Then
                    status = "Not found on disk"
                ElseIf sha <> "" AndAlso Not String.Equals(sha, GetSHA(listedFile), StringComparison.OrdinalIgnoreCase) Then
                    status = "SHA-1 differs from manifest " & fi.Name
                End If
                AddPeddsRow(Rows, RowsAll, listedFile, status)
            Next
        Next
        Return listed
    End Function

    ''a row of name, type, folder and status, to All and, when not OK, red to Twin too
    Private Sub AddPeddsRow(ByVal Twin As ListView, ByVal All As ListView, ByVal fi As IO.FileInfo, ByVal Status As String)
        AddRow(Twin, All, fi, Status = "OK", Status)
    End Sub

    ''' <summary>
    ''' Fills Manifest Files, Signature Files, Disk Files and, with Pedds Extended, Not
    ''' Signed/Sealed; in a classic delivery, Index Files.
    ''' </summary>
    Friend Function LoadPeddsFiles() As Boolean
        Dim lists() As ListView = {fmain.ListViewPedds, fmain.ListViewPeddsAll, fmain.ListViewSignatureFiles, fmain.ListViewSignatureFilesAll, _
            fmain.ListViewDiskFiles, fmain.ListViewDiskFilesAll, fmain.ListViewIndexFiles, fmain.ListViewIndexFilesAll}
        For Each lv As ListView In lists
            lv.Items.Clear()
        Next
        Try
            Dim listed As Dictionary(Of String, String) = ManifestEntries(fmain.ListViewPedds, fmain.ListViewPeddsAll)
            For Each fi As IO.FileInfo In slAllProjectFiles.Values
                If isSignature(fi) Then
                    Dim signed As New IO.FileInfo(fi.FullName.Substring(0, fi.FullName.Length - 4))
                    AddPeddsRow(fmain.ListViewSignatureFiles, fmain.ListViewSignatureFilesAll, fi, If(signed.Exists, "OK", "Signed file not found, " & signed.Name))
                ElseIf Not isManifest(fi) Then
                    AddPeddsRow(fmain.ListViewDiskFiles, fmain.ListViewDiskFilesAll, fi, If(listed.ContainsKey(fi.FullName), "OK", "Not listed in a manifest"))
                End If
            Next
            If Not DigitalDelivery Then LoadIndexFiles()
            If fmain.TabControlPeddsFiles.TabPages.Contains(fmain.TabPageNotSignedSealed) Then LoadNotSignedSealed(listed)
        Catch ex As Exception
            fmain.StatusBar1.Text = ex.Message
            Return False
        End Try
        FinishLists(lists)
        Return True
    End Function

    ''each listed file without a signature file beside it
    Private Sub LoadNotSignedSealed(ByVal Listed As Dictionary(Of String, String))
        fmain.ListViewNotSignedSealed.Items.Clear()
        fmain.ListViewNotSignedSealedAll.Items.Clear()
        For Each f As String In Listed.Keys
            AddPeddsRow(fmain.ListViewNotSignedSealed, fmain.ListViewNotSignedSealedAll, New IO.FileInfo(f), If(IO.File.Exists(f & ".sig"), "OK", "Not signed or sealed"))
        Next
        FinishLists({fmain.ListViewNotSignedSealed})
    End Sub

    ''' <summary>
    ''' Options > Pedds Extended: shows the Not Signed/Sealed page and its report node, filled,
    ''' or takes them away.
    ''' </summary>
    Friend Sub PeddsExtended(ByVal Show As Boolean)
        Dim peddsNode As TreeNode = fmain.TreeViewReports.Nodes(TK.Reports.ToString).Nodes(TK.Pedds_Files.ToString)
        If Show Then
            If Not fmain.TabControlPeddsFiles.TabPages.Contains(fmain.TabPageNotSignedSealed) Then fmain.TabControlPeddsFiles.TabPages.Add(fmain.TabPageNotSignedSealed)
            If peddsNode IsNot Nothing AndAlso Not peddsNode.Nodes.ContainsKey(TK.Not_Signed_Sealed_Files.ToString) Then peddsNode.Nodes.Add(TK.Not_Signed_Sealed_Files.ToString, Titles(TK.Not_Signed_Sealed_Files))
            LoadNotSignedSealed(ManifestEntries(Nothing, Nothing))
        Else
            fmain.TabControlPeddsFiles.TabPages.Remove(fmain.TabPageNotSignedSealed)
            If peddsNode IsNot Nothing Then peddsNode.Nodes.RemoveByKey(TK.Not_Signed_Sealed_Files.ToString)
        End If
    End Sub

    ''classic delivery: the sheets of Index.xml (read when the project opened)
    Friend Function LoadProjectIndex() As PROJECT
        Dim p As New PROJECT
        If PAI Is Nothing OrElse PAI.Index Is Nothing OrElse PAI.Index.KeySheetFiles Is Nothing Then Return p
        For Each ks As ProjectFileKeySheetFiles In PAI.Index.KeySheetFiles
            If ks.DgnMetadata Is Nothing Then Continue For
            For Each dgn As ProjectFileKeySheetFilesDgnMetadata In ks.DgnMetadata
                Dim s As New PROJECT.Sheet With {.Order = p.Sheets.Count + 1, .SheetNumber = "", .Description = ""}
                If dgn.FileLocation IsNot Nothing Then s.File = IO.Path.Combine(dgn.FileLocation(0).FilePath, dgn.FileLocation(0).FileName)
                If dgn.SheetMetadata IsNot Nothing Then
                    s.SheetNumber = dgn.SheetMetadata(0).SheetNumber
                    If dgn.SheetMetadata(0).SheetDescription IsNot Nothing Then
                        s.Description = (dgn.SheetMetadata(0).SheetDescription(0).line1 & " " & dgn.SheetMetadata(0).SheetDescription(0).line2).Trim
                    End If
                End If
                p.Sheets.Add(s)
            Next
        Next
        Return p
    End Function

    ''each sheet of the index with its file, number, order and description, found on disk or not
    Private Sub LoadIndexFiles()
        For Each s As PROJECT.Sheet In fcProject.Sheets
            Dim fi As New IO.FileInfo(IO.Path.Combine(ProjectPath, If(s.File, "")))
            Dim ok As Boolean = s.File IsNot Nothing AndAlso fi.Exists
            AddRow(fmain.ListViewIndexFiles, fmain.ListViewIndexFilesAll, fi, ok, s.SheetNumber, s.Order.ToString, s.Description, If(ok, "OK", "Not found on disk"))
        Next
    End Sub

End Module
