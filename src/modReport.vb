Imports ClosedXML.Excel

''' <summary>
''' The report workbook of the Reports tab: "FileChecker Report.xlsx" in the project folder.
''' </summary>
Module modReport

    ''the list that a report node stands for, as the tab shows it (all files or the rest)
    Private Function SectionList(ByVal Key As String) As ListView
        With fmain
            ' Each Show All box chooses, for its own tab, between a list holding every row and its
            ' twin holding only failing rows.
            Dim allFiles As Boolean = .CheckBoxShowAllFiles.Checked
            Dim allDrawings As Boolean = .CheckBoxMSShowAll.Checked
            Dim allPedds As Boolean = .CheckBoxPeddsShowAll.Checked
            ' Key is the node's Name, a TK member's text; a key not listed falls through to
            ' Nothing, and CreateReport then skips that section.
            Select Case Key
                Case TK.Missing_Folders.ToString : Return .ListViewMissing
                Case TK.Non_Standard_Folder_Names.ToString : Return .ListViewExtraneous
                Case TK.Invalid_Folder_Names.ToString : Return .ListViewInvalidFolderNames
                Case TK.Required_ED_Files.ToString : Return .ListViewRequiredEDFiles
                ' For example, with Show All Files unchecked, the SheetNDX section exports only
                ' the failing rows.
                Case TK.SheetNDX_Files.ToString : Return If(allFiles, .ListViewSheetNDXAll, .ListViewSheetNDX)
                Case TK.Invalid_File_Names.ToString : Return If(allFiles, .ListViewProjectFilesAll, .ListViewProjectFiles)
                Case TK.Duplicate_File_Names.ToString : Return If(allFiles, .ListViewDuplicateFileNamesAll, .ListViewDuplicateFileNames)
                Case TK.Duplicate_File_Data.ToString : Return If(allFiles, .ListViewDuplicateFileDataAll, .ListViewDuplicateFileData)
                Case TK.Miscellaneous.ToString : Return .ListViewMiscellaneous
                Case TK.Non_Standard_File_Names.ToString : Return If(allDrawings, .ListViewDrawingFileNamesAll, .ListViewDrawingFileNames)
                Case TK.Quality_Control_Reports.ToString : Return .ListViewQCReport
                Case TK.Critical_Files.ToString : Return .ListViewCriticalFileReport
                Case TK.Manifest_Files.ToString : Return If(allPedds, .ListViewPeddsAll, .ListViewPedds)
                Case TK.Signature_Files.ToString : Return If(allPedds, .ListViewSignatureFilesAll, .ListViewSignatureFiles)
                Case TK.Disk_Files.ToString : Return If(allPedds, .ListViewDiskFilesAll, .ListViewDiskFiles)
                Case TK.Index_Files.ToString : Return If(allPedds, .ListViewIndexFilesAll, .ListViewIndexFiles)
                Case TK.Not_Signed_Sealed_Files.ToString : Return If(allPedds, .ListViewNotSignedSealedAll, .ListViewNotSignedSealed)
                Case TK.File_Search.ToString : Return .ListViewSearchResults
            End Select
        End With
        Return Nothing
    End Function

    ''' <summary>
    ''' One worksheet for each checked part of the report tree, with each checked section's
    ''' title, columns and rows, and a Comments worksheet.
    ''' </summary>
    Friend Sub CreateReport()
        Dim fname As String = IO.Path.Combine(ProjectPath, "FileChecker Report.xlsx")
        Try
            Using wb As New XLWorkbook
                For Each part As TreeNode In fmain.TreeViewReports.Nodes(TK.Reports.ToString).Nodes
                    If Not part.Checked Then Continue For
                    ' Each checked part gets one worksheet named by its node text; any exception,
                    ' such as a sheet name Excel rejects, ends the whole report at the Catch, and
                    ' nothing is saved.
                    Dim ws As IXLWorksheet = wb.Worksheets.Add(part.Text)
                    ' Row is one running cursor shared by every section on this worksheet.
                    Dim row As Integer = 1
                    ' A part without sections (File Search) is its own section.
                    Dim sections As IEnumerable(Of TreeNode) = If(part.Nodes.Count = 0, {part}, part.Nodes.Cast(Of TreeNode))
                    For Each section As TreeNode In sections
                        Dim lv As ListView = SectionList(section.Name)
                        ' An unchecked or unmapped section is skipped; for a part that is its own
                        ' section, the check already passed above.
                        If Not section.Checked Or lv Is Nothing Then Continue For
                        ' A section's title goes in bold, then the headers in italic, then one row
                        ' per item, then a blank row; with two items at rows 3 and 4, row 5 stays
                        ' blank and the next title goes at row 6.
                        ws.Cell(row, 1).Value = section.Text
                        ws.Cell(row, 1).Style.Font.Bold = True
                        row += 1
                        ' The headers come from the list's own columns, so the sheet matches the
                        ' tab.
                        For c As Integer = 0 To lv.Columns.Count - 1
                            ws.Cell(row, c + 1).Value = lv.Columns(c).Text
                        Next
                        ws.Row(row).Style.Font.Italic = True
                        row += 1
                        ' A list holding only the "Nothing to report" row exports that row like
                        ' any other.
                        For Each lvi As ListViewItem In lv.Items
                            For c As Integer = 0 To lvi.SubItems.Count - 1
                                ws.Cell(row, c + 1).Value = lvi.SubItems(c).Text
                            Next
                            row += 1
                        Next
                        row += 1
                    Next
                Next
                ' The Comments worksheet is always added, so with no part checked the workbook
                ' holds only it.
                Dim cs As IXLWorksheet = wb.Worksheets.Add("Comments")
                cs.Cell(1, 1).Value = "Row"
                cs.Cell(1, 2).Value = "Comment"
                Dim n As Integer = 2
                ' Each entry's key goes under Row and its value under Comment, one entry a row
                ' from row 2.
                For Each comment As DictionaryEntry In fmain.Comments
                    cs.Cell(n, 1).Value = comment.Key.ToString
                    cs.Cell(n, 2).Value = comment.Value.ToString
                    n += 1
                Next
                ' The file is written only after every sheet is built, so a failure before this
                ' point leaves no partial report.
                wb.SaveAs(fname)
            End Using
            fmain.StatusBar1.Text = "Report created, " & fname
        Catch ex As Exception
            fmain.StatusBar1.Text = "Report not created. Reason: " & ex.Message
        End Try
    End Sub

End Module
