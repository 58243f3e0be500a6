Imports ClosedXML.Excel

Public Class ReportsTests

    <Fact>
    Sub TestAllThenCreateWritesTheCheckedSectionsToTheWorkbook()
        Dim proj = MakeProject("roadway/rdpl01.dwg", "x", "roadway/bad name.txt", "y")
        Using f As frmMain = NewMainForm()
            OpenThroughMenu(f, proj)
            ' Test All runs every tab's check and finishes on the reports tab.
            f.MenuItemTestAll.PerformClick()
            Assert.Same(f.TabPageReports, f.TabControlMain.SelectedTab)
            Assert.True(f.TabProjectFiles And f.TabDrawingFiles And f.TabFileDistribution And f.TabFileSearch)
            Dim reports = f.TreeViewReports.Nodes(TK.Reports.ToString)
            ' Unchecking a node leaves that section out: File Search loses its whole sheet, while
            ' Critical Files loses only its table within Drawing Files.
            reports.Nodes(TK.File_Search.ToString).Checked = False
            reports.Nodes(TK.Drawing_Files.ToString).Nodes(TK.Critical_Files.ToString).Checked = False
            f.ButtonCreateReport.PerformClick()
            ' The workbook is written into the project folder under a fixed name.
            Dim fname = Path.Combine(proj, "FileChecker Report.xlsx")
            Assert.Equal("Report created, " & fname, f.StatusBar1.Text)
            Using wb As New XLWorkbook(fname)
                ' Sheets follow tree order, and Comments is present although no comment was made.
                Assert.Equal({"Directory Structure", "Project Files", "Drawing Files", "Comments"}, wb.Worksheets.Select(Function(w) w.Name).ToArray)
                Dim dirs = wb.Worksheet("Directory Structure")
                ' Row 1 holds the section title, row 2 the column heading and row 3 the first
                ' missing folder.
                Assert.Equal({"Missing Folders", "Relative Folder Path", ".\_meta_info"}, {dirs.Cell(1, 1).GetString, dirs.Cell(2, 1).GetString, dirs.Cell(3, 1).GetString})
                Dim files = wb.Worksheet("Project Files").CellsUsed.Select(Function(c) c.GetString).ToList
                Assert.Contains("Invalid character(s) in name: "" """, files)
                Dim drawings = wb.Worksheet("Drawing Files").CellsUsed.Select(Function(c) c.GetString).ToList
                Assert.Contains("Quality Control Reports", drawings)
                Assert.DoesNotContain("Critical Files", drawings)
            End Using
        End Using
    End Sub

    <Fact>
    Sub ReportTreeChecksChildrenWithParentAndEnablesCreateOnlyWithACheck()
        Using f As frmMain = NewMainForm()
            OpenThroughMenu(f, MakeProject("roadway/", ""))
            f.MenuItemReport.PerformClick()
            Dim reports = f.TreeViewReports.Nodes(TK.Reports.ToString)
            Dim dirs = reports.Nodes(TK.Directory_Structure.ToString)
            ' Clearing the root clears the whole tree, which disables Create.
            reports.Checked = False
            Assert.False(f.ButtonCreateReport.Enabled)
            dirs.Checked = True
            ' Checking a node checks all its children and its parent; unchecking every child then
            ' clears the node and, with no checked child left, the root.
            Assert.True(dirs.Nodes.Cast(Of TreeNode).All(Function(n) n.Checked))
            Assert.True(reports.Checked)
            Assert.True(f.ButtonCreateReport.Enabled)
            For Each n As TreeNode In dirs.Nodes
                n.Checked = False
            Next
            Assert.False(dirs.Checked)
            Assert.False(reports.Checked)
            Assert.False(f.ButtonCreateReport.Enabled)
        End Using
    End Sub

End Class
