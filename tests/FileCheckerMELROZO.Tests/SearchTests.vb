''' <summary>
''' Checks the file search tab on a four-file project opened by Open, which also selects that tab.
''' Search fills the name, type and text boxes and presses the Search button. It puts the type into
''' the text box when the type regex box is ticked and into the combo box otherwise, so tests tick
''' that box before calling it. Found returns one result column, sorted. The tests cover plain and
''' regex filters, matches by line and column, case, several records per file, refining earlier or
''' checked results, and stopping a run with Reset.
''' </summary>
Public Class SearchTests

    Private Shared Function Open() As frmMain
        ' rdplan.dgn has line on both lines, twice on the second in different case; notes.txt has
        ' no match; Plan2.txt has line followed by a digit.
        Dim proj = MakeProject("roadway/rdplan.dgn", "Line one" & vbLf & "two LINE line", "roadway/notes.txt", "nothing here", _
                               "struct/Plan2.txt", "see line 2", "struct/deck.dwg", "x")
        Dim f As frmMain = NewMainForm()
        OpenThroughMenu(f, proj)
        f.MenuItemSearch.PerformClick()
        Return f
    End Function

    Private Shared Function Found(ByVal f As frmMain, Optional ByVal Column As Integer = SearchColumn.Filename) As String()
        Return Texts(f.ListViewSearchResults, Column).OrderBy(Function(s) s).ToArray
    End Function

    ''' <summary>
    ''' The defaults ALL_NAMES, ALL_TYPES and IGNORE_TEXT give an unfiltered search.
    ''' </summary>
    Private Shared Sub Search(ByVal f As frmMain, Optional ByVal Name As String = ALL_NAMES, Optional ByVal Type As String = ALL_TYPES, Optional ByVal Text As String = IGNORE_TEXT)
        f.TextBoxNameFilter.Text = Name
        If f.CheckBoxREType.Checked Then f.TextBoxTypeFilter.Text = Type Else f.ComboBoxTypeFilter.Text = Type
        f.TextBoxSearchText.Text = Text
        f.ButtonSearch.PerformClick()
    End Sub

    <Fact>
    Sub SearchTabFindsFilesByNameText()
        Using f = Open()
            Assert.Same(f.TabPageFileSearch, f.TabControlMain.SelectedTab)
            Assert.Contains("*.dgn", f.ComboBoxTypeFilter.Items.Cast(Of String))
            Search(f, Name:="plan")
            ' The name filter ignores case and matches anywhere in the name, and results are
            ' listed in lower case, so Plan2 shows as plan2.
            Assert.Equal({"plan2", "rdplan"}, Found(f))
            Assert.Equal({".\roadway", ".\struct"}, Found(f, SearchColumn.RelativePath))
            Assert.Equal("2 files.", f.StatusBar1.Text)
        End Using
    End Sub

    <Fact>
    Sub NameAndTypeFiltersTakePlainTextListsAndRegularExpressions()
        Using f = Open()
            f.CheckBoxREName.Checked = True
            Search(f, Name:="^rd|2$")
            Assert.Equal({"plan2", "rdplan"}, Found(f))
            f.CheckBoxREName.Checked = False
            ' A plain type filter is a comma-separated list of wildcard patterns.
            Search(f, Type:="*.doc,*.txt,*.rtf")
            Assert.Equal({"notes", "plan2"}, Found(f))
            f.CheckBoxREType.Checked = True
            ' The regex type filter is tested against the extension without its dot, so ^t.t$
            ' matches txt.
            Search(f, Type:="^t.t$")
            Assert.Equal({"notes", "plan2"}, Found(f))
            Search(f, Name:="zzz")
            Assert.Empty(f.ListViewSearchResults.Items)
            Assert.Equal("No files found", f.StatusBar1.Text)
        End Using
    End Sub

    <Fact>
    Sub TextIsFoundByLineWithCaseRegularExpressionsAndMultipleRecords()
        Using f = Open()
            f.CheckBoxREType.Checked = True
            Search(f, Type:="dgn|txt", Text:="line")
            Assert.Equal({"plan2", "rdplan"}, Found(f))
            Dim first = f.ListViewSearchResults.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = "rdplan")
            Assert.Equal({"1", "1", "line", "Line one"}, {first.SubItems(6).Text, first.SubItems(7).Text, first.SubItems(8).Text, first.SubItems(9).Text})
            f.CheckBoxCaseSensitive.Checked = True
            Search(f, Type:="dgn|txt", Text:="LINE")
            ' With case on, LINE occurs only in rdplan's second line.
            Assert.Equal({"2"}, Texts(f.ListViewSearchResults, 6))
            f.CheckBoxREText.Checked = True
            f.CheckBoxCaseSensitive.Checked = False
            Search(f, Type:="dgn|txt", Text:="line \d")
            Assert.Equal({"plan2"}, Found(f))
            f.CheckBoxREText.Checked = False
            f.CheckBoxAllowMultipleRecords.Checked = True
            Search(f, Type:="dgn", Text:="line")
            Assert.Equal({"1:1", "2:5", "2:10"}, f.ListViewSearchResults.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(6).Text & ":" & i.SubItems(7).Text).ToArray)
            Assert.Equal("3 records found in  1 file.", f.StatusBar1.Text)
            AssertCellsOnTheirRows(f.ListViewSearchResults)
        End Using
    End Sub

    <Fact>
    Sub SearchesCanRefinePreviousAndCheckedResults()
        Using f = Open()
            ' With every filter at its default, all four files are found.
            Search(f)
            Assert.Equal(4, f.ListViewSearchResults.Items.Count)
            f.CheckBoxSearchPreviousResults.Checked = True
            Search(f, Name:="plan")
            Assert.Equal({"plan2", "rdplan"}, Found(f))
            f.CheckBoxSearchCheckedFilesOnly.Checked = True
            f.ListViewSearchResults.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = "plan2").Checked = True
            ' With both boxes ticked, a search with default filters keeps only the checked row
            ' among the previous results.
            Search(f)
            Assert.Equal({"plan2"}, Found(f))
        End Using
    End Sub

    <Fact>
    Sub ResetStopsARunningSearch()
        Dim entries As New List(Of String)
        ' 400 files make the search run long enough for the timer to tick during it.
        For n = 1 To 400
            entries.AddRange({"roadway/f" & n & ".txt", "x"})
        Next
        Using f As frmMain = NewMainForm(), t As New Timer With {.Interval = 1}
            OpenThroughMenu(f, MakeProject(entries.ToArray))
            f.MenuItemSearch.PerformClick()
            f.CheckBoxREType.Checked = True
            ' The Search button is disabled while a search runs, so a tick in that window presses
            ' Reset.
            AddHandler t.Tick, Sub()
                                   If Not f.ButtonSearch.Enabled Then f.ButtonReset.PerformClick()
                               End Sub
            t.Start()
            Search(f, Type:="txt")
            Assert.Equal("Search reset by user.", f.StatusBar1.Text)
            Assert.Empty(f.ListViewSearchResults.Items)
            ' After the reset the shared StopProcessing flag is False again.
            Assert.False(StopProcessing)
        End Using
    End Sub

End Class
