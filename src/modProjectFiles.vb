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

    ''' <summary>
    ''' Fills the Project tab's lists from slAllProjectFiles: names, duplicate names, duplicate
    ''' data and CAiCE types; in a classic delivery also the required files and Sheetndx##.htm.
    ''' Each "All" list holds every file, green when it passes; its twin holds the others.
    ''' </summary>
    Friend Function LoadProjectFiles() As Boolean
        Dim lists() As ListView = {fmain.ListViewProjectFiles, fmain.ListViewProjectFilesAll, fmain.ListViewDuplicateFileNames, _
            fmain.ListViewDuplicateFileNamesAll, fmain.ListViewDuplicateFileData, fmain.ListViewDuplicateFileDataAll, _
            fmain.ListViewMiscellaneous, fmain.ListViewRequiredEDFiles, fmain.ListViewSheetNDX, fmain.ListViewSheetNDXAll}
        For Each lv As ListView In lists
            lv.Items.Clear()
        Next
        Try
            Dim names As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
            Dim shas As New Dictionary(Of String, Integer)
            Dim sha As New Dictionary(Of String, String)
            fmain.ProgressBar1.Maximum = slAllProjectFiles.Count
            fmain.ProgressBar1.Value = 0
            fmain.ProgressBar1.Visible = True
            For Each fi As IO.FileInfo In slAllProjectFiles.Values
                fmain.ProgressBar1.Value += 1
                Application.DoEvents()
                sha(fi.FullName) = GetSHA(fi)
                names(fi.Name) = If(names.ContainsKey(fi.Name), names(fi.Name), 0) + 1
                shas(sha(fi.FullName)) = If(shas.ContainsKey(sha(fi.FullName)), shas(sha(fi.FullName)), 0) + 1
            Next
            For Each fi As IO.FileInfo In slAllProjectFiles.Values
                Dim reason As String = "OK"
                Dim valid As Boolean = Not isInValidName(fi.Name, reason, False)
                AddRow(fmain.ListViewProjectFiles, fmain.ListViewProjectFilesAll, fi, valid, FileCells(fi, reason))
                AddRow(fmain.ListViewDuplicateFileNames, fmain.ListViewDuplicateFileNamesAll, fi, names(fi.Name) = 1, FileCells(fi, sha(fi.FullName)))
                AddRow(fmain.ListViewDuplicateFileData, fmain.ListViewDuplicateFileDataAll, fi, shas(sha(fi.FullName)) = 1 Or sha(fi.FullName) = SHA_NOT_COMPUTED, FileCells(fi, sha(fi.FullName)))
                If slCAiCEFileTypes.Contains(Mid(fi.Extension, 2).ToLower) Then AddRow(fmain.ListViewMiscellaneous, Nothing, fi, True, FileCells(fi, "CAiCE file"))
                If Not DigitalDelivery AndAlso fi.Name.ToLower Like "sheetndx*.htm" Then
                    AddRow(fmain.ListViewSheetNDX, fmain.ListViewSheetNDXAll, fi, fi.Name.ToLower Like "sheetndx##.htm", FileCells(fi, sha(fi.FullName)))
                End If
            Next
            If Not DigitalDelivery Then LoadRequiredFiles()
        Catch ex As Exception
            fmain.StatusBar1.Text = ex.Message
            Return False
        Finally
            fmain.ProgressBar1.Visible = False
        End Try
        FinishLists(lists)
        Return True
    End Function

    ''' <summary>
    ''' A row of the file's name, type and folder, then Cells. It goes to All (when given),
    ''' green when OK, and red to Twin too when not; with no All, to Twin alone.
    ''' </summary>
    Friend Sub AddRow(ByVal Twin As ListView, ByVal All As ListView, ByVal fi As IO.FileInfo, ByVal OK As Boolean, ByVal ParamArray Cells() As String)
        For Each lv As ListView In {All, Twin}
            If lv Is Nothing Or (lv Is Twin And OK And All IsNot Nothing) Then Continue For
            ' A new item for each list: under Mono a clone is drawn at its original's place.
            Dim lvi As ListViewItem = lv.Items.Add(IO.Path.GetFileNameWithoutExtension(fi.Name))
            lvi.SubItems.Add(Mid(fi.Extension, 2))
            lvi.SubItems.Add(MakeRelative(fi.DirectoryName, ""))
            lvi.SubItems.AddRange(Cells)
            lvi.ForeColor = If(OK, Color.Green, Color.Red)
        Next
    End Sub

    ''a file row's size, date and Last
    Private Function FileCells(ByVal fi As IO.FileInfo, ByVal Last As String) As String()
        Return {If(fi.Exists, getSize(fi.FullName), ""), If(fi.Exists, getModDate(fi.FullName), ""), Last}
    End Function

    ''the rows' comments, and "Nothing to report" in an empty list
    Friend Sub FinishLists(ByVal Lists() As ListView)
        For Each lv As ListView In Lists
            fmain.LoadComments(lv)
            NothingToReport(lv)
        Next
    End Sub

    ''classic delivery: Index.xml and each file that its File/Info entries name, found or missing
    Private Sub LoadRequiredFiles()
        Dim required As New List(Of String) From {"Index.xml"}
        If PAI IsNot Nothing AndAlso PAI.Index IsNot Nothing AndAlso PAI.Index.File IsNot Nothing Then
            required.AddRange(PAI.Index.File.Select(Function(i) i.VALUE))
        End If
        For Each f As String In required
            Dim fi As New IO.FileInfo(IO.Path.Combine(ProjectPath, f))
            AddRow(fmain.ListViewRequiredEDFiles, Nothing, fi, fi.Exists, FileCells(fi, If(fi.Exists, "OK", "Missing")))
        Next
    End Sub

End Module
