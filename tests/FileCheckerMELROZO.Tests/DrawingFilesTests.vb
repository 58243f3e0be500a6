''' <summary>
''' Opens projects holding drawings and a QC report text file, and checks the Drawing Files tab. The
''' tab shows the QC report list, the critical file list and the check of each drawing name against
''' the discipline lists. QCReport holds one block of Filename, Compliance, Rule and Last Modified
''' lines per file. Its first file exists on disk and falls short of its threshold; its second file
''' is absent. Row finds a list row by its first column and throws if none matches.
''' </summary>
Public Class DrawingFilesTests

    ''' <summary>
    ''' The Filename lines carry absolute paths, yet the expected rows report the folder relative to
    ''' the project as .\roadway.
    ''' </summary>
    Private Const QCReport As String = "PELTELIN QCInspector Status Report" & vbLf & _
        "Report Date: 2026-12-01 10:00" & vbLf & "Report Run By: jdoe" & vbLf & _
        "Filename: C:\Jobs\Proj\roadway\rdpl01.dwg : checked" & vbLf & "Compliance: 85% (Fail)" & vbLf & _
        "Rule: roadway.rul" & vbLf & "Last Modified By: jdoe" & vbLf & "Last Modified Date: 2026-11-30 09:00" & vbLf & _
        "Filename: C:\Jobs\Proj\roadway\missing01.dwg" & vbLf & "Compliance: 100%" & vbLf & _
        "Rule:" & vbLf & "Last Modified By: jdoe" & vbLf & "Last Modified Date: 2026-11-30 09:00" & vbLf

    Private Function Row(ByVal lv As ListView, ByVal Name As String) As ListViewItem
        Return lv.Items.Cast(Of ListViewItem).First(Function(i) i.Text = Name)
    End Function

    ''' <summary>
    ''' rdpl%% is critical with a 90% threshold; its QC report says 85%. gen%% is critical and
    ''' has no QC report. missing01's rule line has a label and no text.
    ''' </summary>
    <Fact>
    Sub DrawingFilesTabReadsQCReportsAndListsCriticalFiles()
        Dim proj = MakeProject("roadway/rdpl01.dwg", "x", "struct/gen01.dwg", "x", "_meta_info/qc.txt", QCReport)
        Using f As frmMain = NewMainForm()
            OpenThroughMenu(f, proj)
            f.TabControlMain.SelectedTab = f.TabPageDrawingFiles
            Assert.True(f.TabDrawingFiles)
            ' The QC file is found under _meta_info and selected in the combo box by its full
            ' path.
            Assert.Equal(Path.Combine(proj, "_meta_info", "qc.txt"), f.ComboBoxQCFileList.SelectedItem.ToString)
            Dim qc = Row(f.ListViewQCReport, "rdpl01")
            ' The first five columns are name, extension, relative folder, a True flag and the
            ' percentage taken from the report.
            Assert.Equal({"rdpl01", "dwg", ".\roadway", "True", "85%"}, qc.SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(5).Select(Function(s) s.Text).ToArray)
            ' 85 is below the 90 threshold for rdpl%%, so column 8 gives the failure reason and
            ' the row turns red.
            Assert.Equal("File Compliance percent < 90%.", qc.SubItems(8).Text)
            Assert.Equal(Color.Red, qc.ForeColor)
            Dim gone = Row(f.ListViewQCReport, "missing01")
            ' A file absent from disk whose rule line has a label but no text gets an empty column
            ' 7, with both reasons joined by a semicolon in column 8.
            Assert.Equal("Not found on disk; QC data not found for discipline\file.", gone.SubItems(8).Text)
            Assert.Equal("", gone.SubItems(7).Text)
            Assert.Equal("File Compliance percent < 90%.", Row(f.ListViewCriticalFileReport, "rdpl01").SubItems(3).Text)
            Assert.Equal(Color.Red, Row(f.ListViewCriticalFileReport, "rdpl01").ForeColor)
            Dim noQC = Row(f.ListViewCriticalFileReport, "gen01")
            ' A critical drawing with no QC report is still listed; from column 3 on it shows the
            ' reason, the matching pattern gen%% and the pattern's description.
            Assert.Equal({"Not found in QC Reports.", "gen%%", "General Notes"}, noQC.SubItems.Cast(Of ListViewItem.ListViewSubItem).Skip(3).Select(Function(s) s.Text).ToArray)
        End Using
    End Sub

    <Fact>
    Sub DrawingNamesAreCheckedAgainstTheirDisciplineAndTheOtherLists()
        Dim proj = MakeProject("roadway/rdpl01.dwg", "", "roadway/rdpl001.dwg", "", "struct/rdpr02.dwg", "", "roadway/b12gen01.dwg", "", _
                               "struct/cm_lee.dwg", "", "signals/12sig.dwg", "", "drainage/zz.dwg", "", "3ddeliverables/model.dwg", "", "roadway/notes.txt", "")
        Using f As frmMain = NewMainForm()
            OpenThroughMenu(f, proj)
            f.TabControlMain.SelectedTab = f.TabPageDrawingFiles
            ' Each name maps to its status and colour. Green marks a clean match or a 3D file,
            ' goldenrod a match with something to verify, and red a name that no list matches.
            Dim expect = New Dictionary(Of String, Tuple(Of String, Color)) From {
                {"rdpl01", Tuple.Create("OK - Matched as expected in ROADWAY discipline list.", Color.Green)},
                {"rdpl001", Tuple.Create("Verify - Found in ROADWAY discipline list, 2 digits expected after prefix.", Color.Goldenrod)},
                {"rdpr02", Tuple.Create("Verify - Found in ROADWAY discipline list.", Color.Goldenrod)},
                {"b12gen01", Tuple.Create("Verify - Found in STRUCT discipline list.", Color.Goldenrod)},
                {"cm_lee", Tuple.Create("OK - Matched as expected, County Map.", Color.Green)},
                {"12sig", Tuple.Create("OK - Matched as expected in SIGNALS discipline list; Prefix digit(s) may not be allowed.", Color.Goldenrod)},
                {"zz", Tuple.Create("Verify - Non-standard DGN file name.", Color.Red)},
                {"model", Tuple.Create("OK - 3D Deliverables File.", Color.Green)}}
            ' notes.txt is not a drawing, so the list holds only the eight drawings in expect.
            Assert.Equal(expect.Count, f.ListViewDrawingFileNamesAll.Items.Count)
            For Each e In expect
                Dim lvi = Row(f.ListViewDrawingFileNamesAll, e.Key)
                Assert.Equal(e.Value.Item1, lvi.SubItems(3).Text)
                Assert.Equal(e.Value.Item2, lvi.ForeColor)
            Next
            Assert.Equal("rdpl", Row(f.ListViewDrawingFileNamesAll, "rdpl01").SubItems(4).Text)
            ' The prefix-digit warning goes to the status, not to the matched name.
            Assert.Equal("  sig", Row(f.ListViewDrawingFileNamesAll, "12sig").SubItems(4).Text)
            ' The short list keeps the five goldenrod or red rows, including 12sig whose status
            ' begins with OK; the three green rows drop out.
            Assert.Equal(5, f.ListViewDrawingFileNames.Items.Count)
            AssertCellsOnTheirRows(f.ListViewDrawingFileNames)
        End Using
    End Sub

End Class
