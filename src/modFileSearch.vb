''' <summary>
''' Runs a file search from the main form's controls and fills the results list view. FileSearch
''' copies the name, type and text filters and the switches into a Search object. It then picks the
''' files to search: all project files, or the files behind the rows of the previous run. It calls
''' SearchFiles and turns each returned SearchResult into one row, or into one row per match when
''' multiple records are allowed. The results stay in a module-level Collection so the next run can
''' refine them, and ExitSub resets the form when the shared StopProcessing flag is found set.
''' </summary>
Module modFileSearch

    ''search collection
    Private Results As Collection

    ''erform file search
    ''runs search engine
    Friend Sub FileSearch()
        Dim NewSearch As Search = New Search
        Dim i As Integer
        Dim Records As Integer
        Dim DispString As String
        ' Any exception while searching or filling the list ends in one message box, and the
        ' progress bar is still hidden afterwards.
        Try
            With fmain
                ''reset list view if new search is not appendd to prviois one
                If Not .CheckBoxSearchPreviousResults.Checked Then
                    ' On a fresh search the old rows go and both refine options are switched off,
                    ' since they only make sense while rows from a previous run are shown.
                    .ListViewSearchResults.Items.Clear()
                    .CheckBoxSearchCheckedFilesOnly.Checked = False
                    .CheckBoxSearchCheckedFilesOnly.Enabled = False
                    .CheckBoxSearchPreviousResults.Checked = False
                    .CheckBoxSearchPreviousResults.Enabled = False
                End If
                ''prepare the search objet
                ''name filter
                If .TextBoxNameFilter.Text.Trim = ALL_NAMES Then
                    ' The placeholder is compared after trimming, so it still counts with stray
                    ' spaces around it; an empty string is handed to Search in its place.
                    NewSearch.NameFilter = ""
                Else
                    NewSearch.NameFilter = .TextBoxNameFilter.Text
                End If
                ''type filter
                If fmain.CheckBoxREType.Checked Then
                    ' With the type regular-expression switch on, the pattern comes from the text
                    ' box and the combo box is not read at all.
                    NewSearch.TypeFilterRegExp = .TextBoxTypeFilter.Text
                ElseIf .ComboBoxTypeFilter.Text.Trim = ALL_TYPES Then
                    NewSearch.TypeFilter = ""
                Else
                    NewSearch.TypeFilter = .ComboBoxTypeFilter.Text
                End If
                ''text filter
                If .TextBoxSearchText.Text.Trim = IGNORE_TEXT Then
                    NewSearch.TextFilter = ""
                Else
                    NewSearch.TextFilter = .TextBoxSearchText.Text
                End If
                ''regexp switches
                NewSearch.RegExpName = .CheckBoxREName.Checked
                NewSearch.RegExpType = .CheckBoxREType.Checked
                NewSearch.RegExpText = .CheckBoxREText.Checked
                ''case sensitive switch
                NewSearch.CaseSensitive = .CheckBoxCaseSensitive.Checked
                ''allow multiple rcords switch
                NewSearch.AllowMultipleRecords = .CheckBoxAllowMultipleRecords.Checked
                ''either use the list of file from a previous search,
                ''or use the whole list
                If .CheckBoxSearchPreviousResults.Checked Then
                    If .CheckBoxSearchCheckedFilesOnly.Checked Then
                        ' Results is a 1-based Collection while list rows are 0-based, so row n
                        ' maps to item n + 1; checked rows 0 and 2 give items 1 and 3. This holds
                        ' only when each result made exactly one row, in result order.
                        Dim SearchList As Collection = New Collection
                        ''accumulate previois search results checked files
                        For Each li As ListViewItem In .ListViewSearchResults.CheckedItems
                            SearchList.Add(DirectCast(Results.Item(li.Index + 1), SearchResult).FileSpec)
                        Next
                        NewSearch.SearchList = SearchList
                    Else
                        Dim SearchList As Collection = New Collection
                        ''accumulate previois search results files
                        For Each li As ListViewItem In .ListViewSearchResults.Items
                            SearchList.Add(DirectCast(Results.Item(li.Index + 1), SearchResult).FileSpec)
                        Next
                        NewSearch.SearchList = SearchList
                    End If
                Else
                    ''use the whole file cjllection associated with the project
                    NewSearch.SearchList = slAllProjectFiles
                End If

                ''load the search forms with search results
                .ListViewSearchResults.Items.Clear()
                Try
                    fmain.ProgressBar1.Visible = True
                Catch
                End Try

                ' Results is overwritten here, which is why the search list had to be built from
                ' the previous Results first. Nothing comes back when no file matched.
                Results = NewSearch.SearchFiles()
                ' Leaving here skips the code at the end of this method, so ExitSub hides the
                ' progress bar itself and clears the stop flag.
                If StopProcessing Then
                    ExitSub()
                    Exit Sub
                End If

                fmain.StatusBar1.Text = "Processing search results..."
                ' DoEvents lets pending window events run so the new status text is painted before
                ' the rows are built.
                Application.DoEvents()

                Records = 0

                If Results Is Nothing Then
                    Beep()
                    .StatusBar1.Text = "No files found"
                Else
                    If StopProcessing Then
                        ExitSub()
                        Exit Sub
                    End If

                    Try
                        ' One progress step per result file; the Try blocks keep a failed progress
                        ' update from ending the search.
                        .ProgressBar1.Maximum = Results.Count
                        .ProgressBar1.Value = 0
                    Catch ex As Exception

                    End Try

                    Dim li As ListViewItem
                    Dim obj As Object
                    Dim ShortList As SearchResult
                    Dim FilePos As FilePosition
                    Dim CurrentFile As IO.FileInfo
                    For Each obj In Results
                        If StopProcessing Then
                            ExitSub()
                            Exit Sub
                        End If

                        Try
                            With .ProgressBar1
                                .Value = .Value + 1
                            End With
                        Catch
                        End Try

                        ' Each item must be a SearchResult; anything else throws and is reported
                        ' by the outer handler.
                        ShortList = DirectCast(obj, SearchResult)
                        CurrentFile = New IO.FileInfo(ShortList.FileSpec)

                        ' The item's own text, column 0, stays empty, and sub-items are added in
                        ' SearchColumn order from index 1: name, type, relative folder, size,
                        ' modified date.
                        Dim SearchLVI As ListViewItem = New ListViewItem
                        SearchLVI.SubItems.Add(IO.Path.GetFileNameWithoutExtension(CurrentFile.Name).ToLower)
                        Try
                            ' Mid from position 2 drops the leading dot, so ".DWG" becomes "dwg";
                            ' a file with no extension gives an empty string.
                            SearchLVI.SubItems.Add(Mid(CurrentFile.Extension, 2).ToLower)
                        Catch
                            SearchLVI.SubItems.Add(CurrentFile.Extension.Trim)
                        End Try
                        SearchLVI.SubItems.Add(MakeRelative(CurrentFile.DirectoryName, "").ToLower)
                        SearchLVI.SubItems.Add(getSize(CurrentFile.FullName))
                        SearchLVI.SubItems.Add(getModDate(CurrentFile.FullName))

                        fmain.StatusBar1.Text = "Processing search results - " & CurrentFile.Name

                        ''multiple records allowed
                        If .CheckBoxAllowMultipleRecords.Checked Then
                            ' Each FilePosition in the result's record list becomes its own row,
                            ' so a file matching three times shows three rows with the same file
                            ' columns.
                            For Each obj2 As Object In ShortList.Position.Records
                                If StopProcessing Then
                                    ExitSub()
                                    Exit Sub
                                End If

                                ''count number of records (x's) found
                                Try
                                    Records += DirectCast(obj2, FilePosition).Records.Count
                                Catch
                                    Records += 1
                                End Try
                                ''set up list view line
                                ' CopyItem gives each row its own copy of the file columns; adding
                                ' the same item twice would fail.
                                li = CopyItem(SearchLVI)
                                FilePos = DirectCast(obj2, FilePosition)
                                ' After the file columns come the row, the column, the search text
                                ' and the matched text.
                                li.SubItems.Add(FilePos.Row.ToString)
                                li.SubItems.Add(FilePos.Col.ToString)
                                li.SubItems.Add(ShortList.SearchText)
                                li.SubItems.Add(FilePos.Text)
                                .ListViewSearchResults.Items.Add(li)
                                Application.DoEvents()
                            Next
                        Else
                            ''single record only
                            SearchLVI.SubItems.Add(ShortList.Position.Row.ToString)
                            SearchLVI.SubItems.Add(ShortList.Position.Col.ToString)
                            SearchLVI.SubItems.Add(ShortList.SearchText)
                            SearchLVI.SubItems.Add(ShortList.Position.Text)
                            .ListViewSearchResults.Items.Add(SearchLVI)
                            Application.DoEvents()
                        End If
                    Next
                End If

                ''allow user to refine search results
                If .ListViewSearchResults.Items.Count > 0 And Not (.CheckBoxAllowMultipleRecords.Checked) Then
                    ' Refining is offered only with rows present and multiple records off, the
                    ' case in which row index + 1 still finds the matching item in Results.
                    .CheckBoxSearchPreviousResults.Enabled = True
                Else
                    .CheckBoxSearchPreviousResults.Checked = False
                    .CheckBoxSearchPreviousResults.Enabled = False
                    .CheckBoxSearchCheckedFilesOnly.Checked = False
                    .CheckBoxSearchCheckedFilesOnly.Enabled = False
                End If

                DispString = ""
                Try
                    i = .ListViewSearchResults.Items.Count
                Catch ex As Exception
                    i = 0
                End Try
                ''set search result status
                If .CheckBoxAllowMultipleRecords.Checked Then
                    ' In multiple-record mode the row count is the number of matches, so two files
                    ' matching three and two times give "5 records found in 2 files."; otherwise
                    ' only the file count is shown.
                    Try
                        i = .ListViewSearchResults.Items.Count
                    Catch ex As Exception
                        i = 0
                    End Try

                    If i = 1 Then
                        DispString = "1 record found in "
                    ElseIf i > 1 Then
                        DispString = i.ToString & " records found in "
                    Else
                        DispString = ""
                    End If
                End If
                ''found files count
                If Results IsNot Nothing Then
                    ' When Results is Nothing this is skipped and the status keeps the "No files
                    ' found" text set above.
                    If Results.Count = 1 Then
                        DispString = DispString & " 1 file."
                    Else
                        DispString = DispString & Results.Count.ToString & " files."
                    End If
                    .StatusBar1.Text = DispString
                End If
            End With
        Catch ex As Exception
            MsgBox("Unexpected termination. Reason: " & ex.Message)
        End Try

        Try
            ' Reached after normal completion and after the handled exception, but not after the
            ' early exits.
            fmain.ProgressBar1.Visible = False
        Catch
        End Try

    End Sub
    Private Sub ExitSub()
        fmain.StatusBar1.Text = "Search reset by user."
        fmain.ProgressBar1.Visible = False
        ' Clearing the flag here keeps the next long-running loop from stopping at once.
        StopProcessing = False
        fmain.ResetFileSearch()
    End Sub
End Module
