' Event handlers for the main form: they sort list views on header clicks, swap each filtered list
' view with its "All" twin, keep the file-search filter controls normalized to their placeholder
' constants, propagate check marks through the report tree, and route menu commands to project,
' file, folder and comment operations. Several handlers share form-level state.
' SelectedListViewItem is set by the MouseDown handlers and then read by the context menu, Open
' File, Open Folder and comment handlers, so a mouse press on a list must come before those
' actions. ShowNote, StopProcessing and ProjectPath are also read and written across handlers.
Option Strict On
Option Explicit On
Imports QCStandards
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Form Control Events"

#Region "Sort Listview Columns"
    ''' <summary>
    ''' Every list view named here shares one sort path: SortListview receives the list, the clicked
    ''' column index and SortOrder.None. Any exception, including a failed cast of sender, is
    ''' swallowed so a header click never raises an error dialog.
    ''' </summary>
    Private Sub ListViewsSort_ColumnClick(ByVal sender As System.Object, _
                                          ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles _
                                          ListViewProjectFiles.ColumnClick, _
                                          ListViewProjectFilesAll.ColumnClick, _
                                          ListViewDuplicateFileDataAll.ColumnClick, _
                                          ListViewDuplicateFileNamesAll.ColumnClick, _
                                          ListViewDuplicateFileNames.ColumnClick, _
                                          ListViewDuplicateFileData.ColumnClick, _
                                          ListViewRequiredEDFiles.ColumnClick, _
                                          ListViewSearchResults.ColumnClick

        Try
            Dim t As ListView = CType(sender, ListView)
            Call SortListview(t, e.Column, SortOrder.None)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' ListViewIndexFilesAll gets its own handler, but the body is the same as the shared sort
    ''' handler above.
    ''' </summary>
    Private Sub ListViewIndexFilesAll_ColumnClick(ByVal sender As System.Object, _
                                          ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListViewIndexFilesAll.ColumnClick
        Try
            Dim t As ListView = CType(sender, ListView)
            Call SortListview(t, e.Column, SortOrder.None)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' The drawing-file lists are sorted through the same SortListview call as the other groups.
    ''' </summary>
    Private Sub ListViewsSortMS_ColumnClick(ByVal sender As System.Object, _
                                          ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles _
                                          ListViewDrawingFileNames.ColumnClick,
                                          ListViewDrawingFileNamesAll.ColumnClick
        Try
            Dim t As ListView = CType(sender, ListView)
            Call SortListview(t, e.Column, SortOrder.None)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' The Pedds, signature, and disk-file list pairs use the same sort call, with exceptions
    ''' swallowed.
    ''' </summary>
    Private Sub ListViewsSortPedds_ColumnClick(ByVal sender As System.Object, _
                                              ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles _
                                              ListViewPedds.ColumnClick, ListViewSignatureFiles.ColumnClick, _
                                              ListViewPeddsAll.ColumnClick, ListViewSignatureFilesAll.ColumnClick, _
                                              ListViewDiskFiles.ColumnClick, ListViewDiskFilesAll.ColumnClick
        Try
            Dim t As ListView = CType(sender, ListView)
            Call SortListview(t, e.Column, SortOrder.None)
        Catch
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Treats the menu item's caption as the project path and opens it with False, as the
    ''' folder-browse open does; only the comment-load path passes True.
    ''' </summary>
    Private Sub MenuItemOpenFile1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles MenuItemFile1.Click
        Call OpenProject(MenuItemFile1.Text, False)
    End Sub
    Private Sub ListView_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles ListViewMissing.SizeChanged, ListViewExtraneous.SizeChanged
        Dim t As ListView = CType(sender, ListView)
        ' Stretches the single column to the list's width minus 4 pixels; for example, a 300-pixel
        ' list gets a 296-pixel column. The list must have at least one column.
        t.Columns.Item(0).Width = t.Width - 4
    End Sub
    ''' <summary>
    ''' Declared WithEvents so fNote_Closing can read the note's checkbox; each show-all handler
    ''' creates a fresh instance before showing it.
    ''' </summary>
    Private WithEvents fNote As frmNote
    ''' <summary>
    ''' Each "All" list and its filtered twin always get opposite visibility, so exactly one of each
    ''' pair is on screen.
    ''' </summary>
    Private Sub CheckBoxShowAllFiles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxShowAllFiles.CheckedChanged
        ListViewProjectFilesAll.Visible = CheckBoxShowAllFiles.Checked
        ListViewDuplicateFileNamesAll.Visible = CheckBoxShowAllFiles.Checked
        ListViewDuplicateFileDataAll.Visible = CheckBoxShowAllFiles.Checked
        ListViewSheetNDXAll.Visible = CheckBoxShowAllFiles.Checked

        ListViewProjectFiles.Visible = Not CheckBoxShowAllFiles.Checked
        ListViewDuplicateFileNames.Visible = Not CheckBoxShowAllFiles.Checked
        ListViewDuplicateFileData.Visible = Not CheckBoxShowAllFiles.Checked
        ListViewSheetNDX.Visible = Not CheckBoxShowAllFiles.Checked
        ' The note appears only when the option is being turned on and ShowNote is still true;
        ' turning it off never shows it.
        If CheckBoxShowAllFiles.Checked And ShowNote Then
            fNote = New frmNote
            ' Modal, so this handler continues only after the note has closed and fNote_Closing
            ' has updated ShowNote.
            fNote.ShowDialog(Note1)
        End If
    End Sub
    Private Sub fNote_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fNote.Closing
        ' ShowNote becomes the inverse of the note's checkbox, so a checked box suppresses the
        ' note for all three show-all checkboxes until a later close leaves it unchecked.
        ShowNote = Not fNote.CheckBoxShowThisNote.Checked
    End Sub
    ''' <summary>
    ''' Same swap-and-note pattern as CheckBoxShowAllFiles, for the drawing-file list pair.
    ''' </summary>
    Private Sub CheckBoxMSShowAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
            CheckBoxMSShowAll.CheckedChanged
        ListViewDrawingFileNamesAll.Visible = CheckBoxMSShowAll.Checked
        ListViewDrawingFileNames.Visible = Not CheckBoxMSShowAll.Checked
        If CheckBoxMSShowAll.Checked And ShowNote Then
            fNote = New frmNote
            fNote.ShowDialog(Note1)

        End If
    End Sub
    ''' <summary>
    ''' On the Pedds tab one checkbox swaps five list pairs together: Pedds, disk files, signature
    ''' files, index files and not-signed-sealed.
    ''' </summary>
    Private Sub CheckBoxPeddsShowAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
            CheckBoxPeddsShowAll.CheckedChanged
        ListViewPeddsAll.Visible = CheckBoxPeddsShowAll.Checked
        ListViewPedds.Visible = Not CheckBoxPeddsShowAll.Checked

        ListViewDiskFilesAll.Visible = CheckBoxPeddsShowAll.Checked
        ListViewDiskFiles.Visible = Not CheckBoxPeddsShowAll.Checked

        ListViewSignatureFilesAll.Visible = CheckBoxPeddsShowAll.Checked
        ListViewSignatureFiles.Visible = Not CheckBoxPeddsShowAll.Checked

        ListViewIndexFilesAll.Visible = CheckBoxPeddsShowAll.Checked
        ListViewIndexFiles.Visible = Not CheckBoxPeddsShowAll.Checked

        ListViewNotSignedSealedAll.Visible = CheckBoxPeddsShowAll.Checked
        ListViewNotSignedSealed.Visible = Not CheckBoxPeddsShowAll.Checked
        If CheckBoxPeddsShowAll.Checked And ShowNote Then
            fNote = New frmNote
            fNote.ShowDialog(Note1)
        End If
    End Sub
    ''' <summary>
    ''' Re-processes the QC report whenever the selection changes. The selected item's text is used
    ''' as a file path. QCReportStatus ends true only when that file exists and
    ''' ProcessSelectedQCReport returns true; the status bar reports the outcome.
    ''' </summary>
    Private Sub ComboBoxQCFileList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles ComboBoxQCFileList.SelectedIndexChanged
        'Users have utilized GUI to change Drawings Ref file
        QCReportStatus = True
        Dim tFile As New FileInfo(ComboBoxQCFileList.SelectedItem.ToString)
        If tFile.Exists Then
            QCReportStatus = ProcessSelectedQCReport(ComboBoxQCFileList.SelectedItem.ToString)
            If Not QCReportStatus Then
                StatusBar1.Text = "Failed to process QC Report, " & ComboBoxQCFileList.SelectedItem.ToString
            Else
                StatusBar1.Text = "Ready"
            End If
        Else
            QCReportStatus = False
            StatusBar1.Text = "Nothing to process."
        End If
    End Sub

    ''' <summary>
    ''' Hides the show-all checkbox on the Required ED Files and Miscellaneous tabs, neither of
    ''' which is among the lists CheckBoxShowAllFiles swaps. Tabs are identified by comparing
    ''' TabIndex values, not page references. Failures, such as no selected tab, are swallowed.
    ''' </summary>
    Private Sub TabControlProjectFiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControlProjectFiles.SelectedIndexChanged
        Try
            Dim s As Integer = CType(sender, TabControl).SelectedTab.TabIndex
            If s = TabPageRequiredEDFiles.TabIndex Then
                CheckBoxShowAllFiles.Visible = False
            ElseIf s = TabPageMiscellaneous.TabIndex Then
                CheckBoxShowAllFiles.Visible = False
            Else
                CheckBoxShowAllFiles.Visible = True
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the type-filter choices: ALL_TYPES first, then four fixed comma-separated extension
    ''' groups, then every value from slAllProjectFileTypes. ResetFileSearch then puts all search
    ''' controls back to their placeholders.
    ''' </summary>
    Private Sub InitFileSearch()
        Dim cd As DictionaryEntry
        With ComboBoxTypeFilter
            .Items.Clear()
            .Items.Add(ALL_TYPES)
            .Items.Add("*.dgn,*.shg,*.plg")
            .Items.Add("*.dgn,*.shg,*.plg,*.ps")
            .Items.Add("*.doc,*.txt,*.rtf")
            .Items.Add("*.inp,*.dat,*.i*")
            ' Only each entry's Value is added and keys are ignored, so the combo order follows
            ' the collection's enumerator.
            Dim myEnumeratorDicData As IDictionaryEnumerator = slAllProjectFileTypes.GetEnumerator()
            While myEnumeratorDicData.MoveNext()
                cd = CType(myEnumeratorDicData.Current, DictionaryEntry)
                .Items.Add(cd.Value.ToString)
            End While
            Call ResetFileSearch()
        End With
    End Sub

    ''' <summary>
    ''' Trims the control's text, then normalizes it. Empty text becomes the control's placeholder
    ''' constant, and text that contains the placeholder phrase in any case is replaced by the exact
    ''' constant. Later equality checks, such as ButtonSearch_Click comparing against ALL_TYPES,
    ''' depend on this. Example: "  ALL Types " trims to "ALL Types", InStr finds "all types", and
    ''' the text becomes ALL_TYPES.
    ''' </summary>
    Private Sub Text_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _
            TextBoxSearchText.Validating, TextBoxNameFilter.Validating, ComboBoxTypeFilter.Validating
        Dim cControl As Control
        cControl = CType(sender, Control)
        cControl.Text = cControl.Text.Trim
        Try
            If cControl.Text = "" Then
                ' Branches are chosen by the control's Name string, so renaming a control in the
                ' designer silently skips its normalization.
                Select Case cControl.Name
                    Case "TextBoxNameFilter"
                        cControl.Text = ALL_NAMES
                    Case "ComboBoxTypeFilter"
                        cControl.Text = ALL_TYPES
                    Case "TextBoxSearchText"
                        cControl.Text = IGNORE_TEXT
                End Select
            Else
                Select Case cControl.Name
                    Case "TextBoxNameFilter"
                        ' InStr returns a 1-based position or 0 when absent; CompareMethod.Text
                        ' makes the match ignore case.
                        If InStr(TextBoxNameFilter.Text, "all names", CompareMethod.Text) <> 0 Then
                            TextBoxNameFilter.Text = ALL_NAMES
                        End If
                    Case "ComboBoxTypeFilter"
                        If InStr(ComboBoxTypeFilter.Text, "all types", CompareMethod.Text) <> 0 Then
                            ComboBoxTypeFilter.Text = ALL_TYPES
                        End If
                    Case "TextBoxSearchText"
                        If InStr(TextBoxSearchText.Text, "ignore text", CompareMethod.Text) <> 0 Then
                            TextBoxSearchText.Text = IGNORE_TEXT
                        End If
                End Select
            End If
        Catch ex As Exception
            ' Errors during normalization are reported in a message box and do not cancel
            ' validation.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckBoxSearchPreviousResults_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles CheckBoxSearchPreviousResults.CheckedChanged
        ' Restricting to checked files is only available while searching within previous results.
        CheckBoxSearchCheckedFilesOnly.Enabled = CheckBoxSearchPreviousResults.Checked
    End Sub

    Private Sub CheckBoxSearchCheckedFilesOnly_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _
            CheckBoxSearchCheckedFilesOnly.CheckedChanged
        ' Result checkboxes are shown only in checked-files-only mode; the dedicated header column
        ' is 20 pixels wide then and 0 to hide it otherwise.
        ListViewSearchResults.CheckBoxes = CheckBoxSearchCheckedFilesOnly.Checked

        If ListViewSearchResults.CheckBoxes Then
            ColumnHeaderBoxes.Width = 20
        Else
            ColumnHeaderBoxes.Width = 0
        End If
    End Sub
    ''' <summary>
    ''' Recursively copies a node's checked state to every descendant. Each assignment raises
    ''' AfterCheck again, and the CanProcess guard in TreeViewReports_AfterCheck keeps those nested
    ''' events from re-propagating.
    ''' </summary>
    Private Sub CheckNodes(ByVal cNode As TreeNode)
        For Each aNode As TreeNode In cNode.Nodes
            aNode.Checked = cNode.Checked
            CheckNodes(aNode)
        Next
    End Sub
    ''' <summary>
    ''' Walks up to the root, checking each parent of a checked node. Because a parent just checked
    ''' is itself checked on the next pass, a checked leaf checks its parent, grandparent and root.
    ''' An unchecked start leaves ancestors alone until the walk reaches an already checked node.
    ''' </summary>
    Private Sub CheckParent(ByVal cNode As TreeNode)
        Do While Not (cNode.Parent Is Nothing)
            If cNode.Checked Then
                cNode.Parent.Checked = True
            End If
            cNode = cNode.Parent
        Loop
    End Sub

    ''' <summary>
    ''' At each level the parent is reset to unchecked and then set checked at the first checked
    ''' sibling, so it ends checked only when at least one of its children is checked. Example:
    ''' unchecking the last checked leaf under a parent unchecks that parent, and the grandparent is
    ''' then re-evaluated the same way.
    ''' </summary>
    Private Sub UnCheckParent(ByVal cNode As TreeNode)
        Do While Not (cNode.Parent Is Nothing)
            For Each aNode As TreeNode In cNode.Parent.Nodes
                cNode.Parent.Checked = False
                If aNode.Checked Then
                    cNode.Parent.Checked = True
                    Exit For
                End If
            Next
            cNode = cNode.Parent
        Loop
    End Sub

    ''' <summary>
    ''' After any check change, descendants follow the changed node and ancestors end checked only
    ''' while some child below them is checked. Create Report is enabled whenever the first root
    ''' node is checked. Nodes(0) requires the tree to have at least one root node.
    ''' </summary>
    Private Sub TreeViewReports_AfterCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewReports.AfterCheck
        Dim nTopNode As TreeNode = TreeViewReports.Nodes(0)
        Dim nSelectedNode As TreeNode = e.Node

        ' Do not allow re-entry to this routine
        Static CanProcess As Boolean = True

        If CanProcess Then
            CanProcess = False

            ' Allow self to check/uncheck children of parent
            If nSelectedNode Is nTopNode Then
                CheckNodes(nTopNode)
            Else
                CheckNodes(nSelectedNode)
            End If
            ' CheckParent must run before UnCheckParent: the first raises ancestors of a checked
            ' node, then the second recomputes each ancestor from its children, which clears them
            ' when the last checked child was unchecked.
            CheckParent(nSelectedNode)
            UnCheckParent(nSelectedNode)
            CanProcess = True
        End If

        ButtonCreateReport.Enabled = nTopNode.Checked
    End Sub
    Private Sub ButtonCreateReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCreateReport.Click
        Call CreateReport()
    End Sub
    ''' <summary>
    ''' Clears results and restores every search control to its placeholder or default. These
    ''' assignments also raise the controls' change handlers. Unchecking CheckBoxREType brings back
    ''' the combo box, resetting TextBoxSearchText disables and clears the text options, and
    ''' unchecking previous results disables checked-files-only. Searching previous results is
    ''' disabled because the results list is now empty.
    ''' </summary>
    Friend Sub ResetFileSearch()
        With Me
            .ListViewSearchResults.Items.Clear()
            .TextBoxNameFilter.Text = ALL_NAMES
            .ComboBoxTypeFilter.Text = ALL_TYPES
            .TextBoxTypeFilter.Text = ALL_TYPES
            .TextBoxSearchText.Text = IGNORE_TEXT
            .CheckBoxREName.Checked = False
            .CheckBoxREType.Checked = False
            .CheckBoxREText.Checked = False
            .CheckBoxCaseSensitive.Checked = False
            .CheckBoxSearchPreviousResults.Checked = False
            .CheckBoxSearchPreviousResults.Enabled = False
        End With

    End Sub
    ''' <summary>
    ''' Builds the path from result columns: ProjectPath, then column 3 without its first character,
    ''' a backslash, column 1 as the name, a dot and column 2 as the extension. Example: ProjectPath
    ''' "C:\P", column 3 ".\Dwg", name "A1", extension "dgn" gives "C:\P\Dwg\A1.dgn". A double-click
    ''' with nothing selected throws on SelectedItems(0), and the message goes to the status bar.
    ''' </summary>
    Private Sub ListViewSearchResults_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles ListViewSearchResults.DoubleClick
        Try
            Dim CurrentListViewItem As ListViewItem = CType(sender, ListView).SelectedItems(0)
            Dim tFile As New FileInfo(ProjectPath & Mid(CurrentListViewItem.SubItems(3).Text, 2) & "\" & CurrentListViewItem.SubItems(1).Text & "." & CurrentListViewItem.SubItems(2).Text)

            If tFile.Exists Then
                StatusBar1.Text = "External file open for, " & tFile.FullName
                ' The status returns to Ready only when OpenFileCommand reports success; otherwise
                ' the "External file open" text stays.
                If OpenFileCommand(tFile.FullName) = True Then
                    StatusBar1.Text = "Ready"
                End If
            Else
                StatusBar1.Text = "File does not exist, " & tFile.FullName
            End If
        Catch ex As Exception
            StatusBar1.Text = "Error opening file. Reason: " & ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' The button is disabled while searching so ButtonReset_Click can tell that a search is
    ''' running. It is re-enabled after the Try because the catch-all handler guarantees that line
    ''' is reached.
    ''' </summary>
    Private Sub ButtonSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSearch.Click
        Try
            Dim SearchingForAllFileTypes As Boolean = False
            ButtonSearch.Enabled = False
            ' The type filter is read from the regex text box or the combo box, depending on which
            ' mode is active.
            If CheckBoxREType.Checked Then
                If TextBoxTypeFilter.Text = ALL_TYPES Then SearchingForAllFileTypes = True
            Else
                If ComboBoxTypeFilter.Text = ALL_TYPES Then SearchingForAllFileTypes = True
            End If
            ' Warns only when search text is given and all file types are included; answering No
            ' leaves the Try without calling FileSearch.
            If TextBoxSearchText.Text <> IGNORE_TEXT And SearchingForAllFileTypes Then
                Dim BadIdea As String = "You may wish to limit your search to text document types only." & vbLf & _
                    "Searching through all file types for text, is time consuming and can" & vbLf & _
                    "generate unpredictable results." & vbLf & vbLf & _
                    "Continue searching for """ & TextBoxSearchText.Text & """ in all file types anyway?"
                If MsgBox(BadIdea, MsgBoxStyle.Information Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Try
            End If
            Call FileSearch()
        Catch ex As Exception
            MsgBox("Search error. Reason: " & ex.Message)
        End Try
        ButtonSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Reset doubles as Stop: while a search holds the Search button disabled, it sets
    ''' StopProcessing instead of clearing the form.
    ''' </summary>
    Private Sub ButtonReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReset.Click
        If ButtonSearch.Enabled Then
            Call ResetFileSearch()
        Else
            StopProcessing = True
        End If
    End Sub

    ''' <summary>
    ''' Regex type mode swaps the preset combo for an empty free-text box so the user types a
    ''' pattern; leaving the mode restores the combo and its text.
    ''' </summary>
    Private Sub CheckBoxREType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxREType.CheckedChanged
        If CheckBoxREType.Checked Then
            ComboBoxTypeFilter.Visible = False
            TextBoxTypeFilter.Visible = True
            TextBoxTypeFilter.Text = ""
            TextBoxTypeFilter.Focus()
        Else
            ComboBoxTypeFilter.Visible = True
            TextBoxTypeFilter.Visible = False
            ComboBoxTypeFilter.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reuses one help window. A NullReferenceException on first use or an ObjectDisposedException
    ''' after the user has closed it creates a new instance. Any other failure falls back to a
    ''' message box with brief anchor examples.
    ''' </summary>
    Private Sub ButtonRegExpHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRegExpHelp.Click
        Try
            fRegExpHelp.Show()
        Catch ex As NullReferenceException
            fRegExpHelp = New frmRegularExpressionHelp
            fRegExpHelp.Show()
        Catch ex As ObjectDisposedException
            fRegExpHelp = New frmRegularExpressionHelp
            fRegExpHelp.Show()
        Catch ex As Exception
            Dim tText As String = "Plain text matches anywhere in the file name." & vbLf & _
                "Example: UM matches all file names containing UM. " & vbLf & vbLf & _
    "^  Matches the beginning of the file name." & vbLf & _
    "Example: ^RD matches all file names beginning with RD. " & vbLf & vbLf & _
    "$  Matches the end of file name." & vbLf & _
    "Example: 02$ matches all file names ending with 02. "
            MsgBox(tText)
        End Try

    End Sub

    ''' <summary>
    ''' Case sensitivity and multiple records only mean something with real search text. Going back
    ''' to IGNORE_TEXT disables and clears them and also leaves regex text mode.
    ''' </summary>
    Private Sub TextBoxSearchText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles TextBoxSearchText.TextChanged
        If TextBoxSearchText.Text <> IGNORE_TEXT Then
            CheckBoxAllowMultipleRecords.Enabled = True
            CheckBoxCaseSensitive.Enabled = True
        Else
            CheckBoxAllowMultipleRecords.Enabled = False
            CheckBoxCaseSensitive.Enabled = False
            CheckBoxAllowMultipleRecords.Checked = False
            CheckBoxCaseSensitive.Checked = False
            CheckBoxREText.Checked = False
        End If
    End Sub

    Private Sub CheckBoxREName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxREName.CheckedChanged
        ' Entering regex name mode clears the placeholder so the user starts with an empty
        ' pattern.
        If CheckBoxREName.Checked Then
            TextBoxNameFilter.Text = ""
            TextBoxNameFilter.Focus()
        End If
    End Sub

    Private Sub CheckBoxREText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxREText.CheckedChanged
        ' Entering regex text mode likewise clears the placeholder search text.
        If CheckBoxREText.Checked Then
            TextBoxSearchText.Text = ""
            TextBoxSearchText.Focus()
        End If
    End Sub
    Private Sub MenuItemVerbose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Records the item under the pointer, or Nothing over blank space, for the context menu and
    ''' the open and comment handlers to act on later.
    ''' </summary>
    Private Sub ListViewAll_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
            Handles ListViewProjectFilesAll.MouseDown,
            ListViewDuplicateFileNamesAll.MouseDown,
            ListViewDuplicateFileDataAll.MouseDown,
            ListViewDrawingFileNamesAll.MouseDown,
            ListViewDiskFilesAll.MouseDown,
            ListViewPeddsAll.MouseDown, ListViewSignatureFilesAll.MouseDown
        Try
            SelectedListViewItem = CType(sender, ListView).GetItemAt(e.X, e.Y)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Same capture as the "All" lists, for the filtered lists and the report lists.
    ''' </summary>
    Private Sub ListView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
            Handles ListViewProjectFiles.MouseDown,
            ListViewDuplicateFileNames.MouseDown,
            ListViewDuplicateFileData.MouseDown,
            ListViewDrawingFileNames.MouseDown,
            ListViewDiskFiles.MouseDown,
            ListViewMissing.MouseDown,
            ListViewExtraneous.MouseDown,
            ListViewInvalidFolderNames.MouseDown,
            ListViewRequiredEDFiles.MouseDown,
            ListViewPedds.MouseDown, ListViewSignatureFiles.MouseDown,
            ListViewQCReport.MouseDown, ListViewCriticalFileReport.MouseDown,
            ListViewMiscellaneous.MouseDown, ListViewIndexFiles.MouseDown
        Try
            SelectedListViewItem = CType(sender, ListView).GetItemAt(e.X, e.Y)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Builds the path from ProjectPath, column 1 with its first two characters dropped, a
    ''' backslash, and the item text used as the full file name. Failures, including no selection,
    ''' go to the status bar.
    ''' </summary>
    Private Sub ListViewSheetInfoAll_DoubleClick( _
                                         ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            Dim CurrentListViewItem As ListViewItem = CType(sender, ListView).SelectedItems(0)
            Dim tFile As New FileInfo(ProjectPath & Mid(CurrentListViewItem.SubItems(1).Text, 3) & "\" & CurrentListViewItem.Text)

            If tFile.Exists Then
                StatusBar1.Text = "External file open for, " & tFile.FullName
                If OpenFileCommand(tFile.FullName) = True Then
                    StatusBar1.Text = "Ready"
                End If
            Else
                StatusBar1.Text = "File does not exist, " & tFile.FullName
            End If
        Catch ex As Exception
            StatusBar1.Text = "Error opening file. Reason: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Double-clicking an "All" list only shows a message; comments are edited on the filtered
    ''' lists.
    ''' </summary>
    Private Sub ListViewMiscellaneousAll_DoubleClick( _
                                        ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                                        ListViewPeddsAll.DoubleClick, ListViewSignatureFilesAll.DoubleClick,
                                        ListViewProjectFilesAll.DoubleClick,
                                        ListViewDuplicateFileNamesAll.DoubleClick,
                                        ListViewDuplicateFileDataAll.DoubleClick,
                                        ListViewDrawingFileNamesAll.DoubleClick,
                                        ListViewDiskFilesAll.DoubleClick
        MsgBox("Comments not implemented for this listview")
    End Sub

    ''' <summary>
    ''' Comments can be opened or saved only while a project is open.
    ''' </summary>
    Private Sub MenuItem1_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Popup
        ' The comments submenu is enabled only while the project tree has nodes.
        MenuItemComments.Enabled = TreeViewProject.Nodes.Count > 0
    End Sub

    Private Sub MenuItemComment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemComment.Click
        ' Delegates to the double-click handler, which uses SelectedListViewItem rather than
        ' sender, so the menu acts on the row last under the mouse.
        ListViewComments_DoubleClick(sender, e)
    End Sub

    ''' <summary>
    ''' Runs the processing of the main tab in view again.
    ''' </summary>
    Private Sub MenuItemReloadData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemReloadData.Click
        ' Select Case True runs only the first matching tab case. The directory tab reloads the
        ' whole project and returns. The three file tabs clear their flag first. Any other tab
        ' just reruns the handler.
        Select Case True
            Case TabControlMain.SelectedTab Is TabPageDirectoryStructure
                LoadProject()
                Exit Sub
            Case TabControlMain.SelectedTab Is TabPageProjectFiles
                TabProjectFiles = False
            Case TabControlMain.SelectedTab Is TabPageDrawingFiles
                TabDrawingFiles = False
            Case TabControlMain.SelectedTab Is TabPagePeddsFiles
                TabPeddsFiles = False
        End Select
        ' The tab-change handler is called directly because re-selecting the current tab raises no
        ' SelectedIndexChanged event.
        TabControlMain_SelectedIndexChanged(TabControlMain, e)
    End Sub

    Private Sub MenuItemReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemReport.Click
        TabControlMain.SelectedTab = TabPageReports
    End Sub

    ''' <summary>
    ''' Selects each main tab in turn, so that each one's processing runs, ending on Reports.
    ''' </summary>
    Private Sub MenuItemTestAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemTestAll.Click
        ' Iterates a snapshot of the pages and skips Reports inside the loop, then selects Reports
        ' last. DoEvents lets each tab's handling and painting run before the next selection.
        For Each page As TabPage In TabControlMain.TabPages.Cast(Of TabPage).ToArray
            If page IsNot TabPageReports Then TabControlMain.SelectedTab = page
            Application.DoEvents()
        Next
        TabControlMain.SelectedTab = TabPageReports
    End Sub

    Private Sub MenuItemOpenAndTestAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemOpenAndTestAll.Click
        MenuItemOpenTest()
        ' Tests run only if the tree has nodes after the dialog; if the dialog is cancelled while
        ' a project is already loaded, that project is tested.
        If TreeViewProject.Nodes.Count > 0 Then MenuItemTestAll_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the README that the build copies beside the program.
    ''' </summary>
    Private Sub MenuItemReadMeNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemReadMeNotes.Click
        ' Application.StartupPath is the folder holding the executable.
        Dim readMe As String = Path.Combine(Application.StartupPath, "README.md")
        StatusBar1.Text = "External file open for, " & readMe
        If OpenFileCommand(readMe) Then StatusBar1.Text = "Ready"
    End Sub

    Private Sub MenuItemSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSearch.Click
        TabControlMain.SelectedTab = TabPageFileSearch
    End Sub

    Private Sub MenuItemOpenTest()
        ' Passes placeholder sender and arguments, since the open handler does not read either.
        MenuItemOpen_Click(New Object, New EventArgs)
    End Sub
    Private Sub MenuItemOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles MenuItemOpen.Click
        ' If no projects folder is remembered, the current ProjectPath becomes the browse start
        ' when it exists. An invalid path makes DirectoryInfo throw, which leaves the folder
        ' empty.
        Try
            If ProjectsFolderPath = "" Then
                If New DirectoryInfo(ProjectPath).Exists Then
                    ProjectsFolderPath = ProjectPath
                End If
            End If
        Catch
            ProjectsFolderPath = ""
        End Try
        With FolderBrowserDialogProjectRoot
            .Description = "Navigate to PELTELIN project"
            If ProjectsFolderPath <> "" Then .SelectedPath = ProjectsFolderPath
            If .ShowDialog(Me) = DialogResult.OK Then
                Call OpenProject(.SelectedPath, False)
            Else
                ' Cancelling the browser sets StopProcessing.
                StopProcessing = True
            End If
        End With
    End Sub
    Private Sub ListViewComments_DoubleClick( _
                                ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        ListViewInvalidFolderNames.DoubleClick,
        ListViewExtraneous.DoubleClick,
        ListViewMissing.DoubleClick,
        ListViewProjectFiles.DoubleClick,
        ListViewDuplicateFileNames.DoubleClick,
        ListViewDuplicateFileData.DoubleClick,
        ListViewDrawingFileNames.DoubleClick,
        ListViewDiskFiles.DoubleClick,
        ListViewRequiredEDFiles.DoubleClick,
        ListViewPedds.DoubleClick,
        ListViewSignatureFiles.DoubleClick,
        ListViewQCReport.DoubleClick, ListViewCriticalFileReport.DoubleClick,
        ListViewMiscellaneous.DoubleClick, ListViewIndexFiles.DoubleClick


        ' Rows with an empty first column are parent rows and take no comments.
        ' SelectedListViewItem must already be set by a MouseDown handler.
        If SelectedListViewItem.SubItems(0).Text = "" Then 'Parent row. Comments handled on children or at Design Name level
            MsgBox("You can place a comment on this row. Design Name rows, only.")
            Exit Sub
        End If
        frmComment.ShowDialog(SelectedListViewItem)
        ' After the comment dialog closes, the edited item and its list are passed to
        ' UpdateSortedList.
        Call UpdateSortedList(SelectedListViewItem.ListView, SelectedListViewItem)
    End Sub

    Private Sub MenuItemOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemOpenFile.Click
        Try
            Dim CurrentListViewItem As ListViewItem = SelectedListViewItem
            ' Path = ProjectPath, then column 2 without its first two characters, a backslash, the
            ' item text as the name, a dot and column 1 as the extension. Example: ProjectPath
            ' "C:\P", column 2 "..\Dwg", text "A1", column 1 "dgn" gives "C:\P\Dwg\A1.dgn".
            Dim tFile As New FileInfo(ProjectPath & Mid(CurrentListViewItem.SubItems(2).Text, 3) & "\" & CurrentListViewItem.Text & "." & CurrentListViewItem.SubItems(1).Text)

            If tFile.Exists Then
                StatusBar1.Text = "External file open for, " & tFile.FullName
                If OpenFileCommand(tFile.FullName) = True Then
                    StatusBar1.Text = "Ready"
                End If
            Else
                StatusBar1.Text = "File does not exist, " & tFile.FullName
            End If
        Catch ex As Exception
            StatusBar1.Text = "Error opening file. Reason: " & ex.Message
        End Try
    End Sub

    Private Sub MenuItemOpenFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemOpenFolder.Click
        Try
            ' The folder is derived from column 2 the same way as in MenuItemOpenFile_Click,
            ' without the file name.
            Dim tDirectory As New DirectoryInfo(ProjectPath & Mid(SelectedListViewItem.SubItems(2).Text, 3))

            If tDirectory.Exists Then
                StatusBar1.Text = "External folder open for, " & tDirectory.FullName
                If OpenFileCommand(tDirectory.FullName) = True Then
                    StatusBar1.Text = "Ready"
                End If
            Else
                StatusBar1.Text = "Folder does not exist, " & tDirectory.FullName
            End If
        Catch ex As Exception
            StatusBar1.Text = "Error opening Folder. Reason: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Reset clears settings left from earlier use before the dialog is configured. Comments are
    ''' applied only when a project is open and the user confirms; the project is then reopened with
    ''' True so the loaded comments show.
    ''' </summary>
    Private Sub MenuItemCommentsOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemCommentsOpen.Click
        With OpenFileDialogComments
            .Reset()
            .DefaultExt = "cmt"
            .FileName = "FileChecker.cmt"
            .Filter = "Comment files|*.cmt|All files|*.*"
            .InitialDirectory = ProjectPath
            .Title = "Open Project Comment Data"
            .CheckFileExists = True
            If .ShowDialog(Me) = DialogResult.OK Then
                Dim tFile As New FileInfo(.FileName)
                If ProjectPath <> "" Then
                    If MsgBox("Projects must be reloaded to apply comments. Read comments and reload proiject [OK]?", MsgBoxStyle.OkCancel, "Applying Comment Data") = MsgBoxResult.Ok Then
                        Call LoadComments(tFile)
                        Call OpenProject(ProjectPath, True)
                    End If
                End If
            End If
        End With
    End Sub
    Private Sub MenuItemCommentsSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemCommentsSaveAs.Click
        ' Delegates to SaveComments with True.
        Call SaveComments(True)
    End Sub

    ''' <summary>
    ''' Hides Open File, Open Folder and their separator when the row under the pointer has empty
    ''' text, and shows them otherwise. With no row, the Text access throws, and the catch leaves
    ''' the items hidden as set just above.
    ''' </summary>
    Private Sub ContextMenu1_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenu1.Popup
        Try
            If SelectedListViewItem Is Nothing Then
                MenuItemOpenFile.Visible = False
                MenuItemOpenFolder.Visible = False
                MenuItemSeparatorReload.Visible = False
            End If
            If SelectedListViewItem.Text = "" Then
                MenuItemOpenFile.Visible = False
                MenuItemOpenFolder.Visible = False
                MenuItemSeparatorReload.Visible = False
            Else
                MenuItemOpenFile.Visible = True
                MenuItemOpenFolder.Visible = True
                MenuItemSeparatorReload.Visible = True
            End If
        Catch
        End Try
    End Sub

    Private Sub CheckBoxAllowMultipleRecords_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAllowMultipleRecords.CheckedChanged
        ' Multiple-records mode turns off and disables both previous-results options; unchecking
        ' it does not re-enable them.
        If CheckBoxAllowMultipleRecords.Checked Then
            CheckBoxSearchCheckedFilesOnly.Checked = False
            CheckBoxSearchCheckedFilesOnly.Enabled = False
            CheckBoxSearchPreviousResults.Checked = False
            CheckBoxSearchPreviousResults.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Toggles the menu check mark and passes the new state to PeddsExtended.
    ''' </summary>
    Private Sub MenuItemShowSignedSealed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemShowSignedSealed.Click
        Dim cMenuItem As MenuItem = CType(sender, MenuItem)
        cMenuItem.Checked = Not cMenuItem.Checked
        If cMenuItem.Checked Then
            Call PeddsExtended(True)
        Else
            Call PeddsExtended(False)
        End If
    End Sub

#End Region

End Class
