''' <summary>
''' Checks the project files and distribution tabs on small projects. The tests cover bad file
''' names, the same name in two folders, and files with identical content by SHA-1. They also cover
''' miscellaneous file types and the Show all files switch with its note dialog. The last test
''' checks per top-folder file counts with percentages of the project total.
''' </summary>
Public Class ProjectFilesTests

    <Fact>
    Sub ProjectTabListsBadNamesDuplicateNamesDuplicateDataAndCAiCEFiles()
        ' The two plan.txt files share both name and content, so they appear as duplicate names
        ' and as duplicate data; other.txt has unique content.
        Dim proj = MakeProject("bad name.dwg", "1", "roadway/plan.txt", "same", "struct/plan.txt", "same", "roadway/survey.alg", "2", "roadway/other.txt", "3")
        Using f As frmMain = NewMainForm()
            OpenThroughMenu(f, proj)
            f.TabControlMain.SelectedTab = f.TabPageProjectFiles
            Assert.True(f.TabProjectFiles)
            Assert.Equal({"bad name"}, Texts(f.ListViewProjectFiles))
            ' Column 5 gives the reason, quoting the space as the invalid character.
            Assert.Equal("Invalid character(s) in name: "" """, f.ListViewProjectFiles.Items(0).SubItems(5).Text)
            Assert.Equal(5, f.ListViewProjectFilesAll.Items.Count)
            ' Column 2 of the duplicate name list is the relative folder.
            Assert.Equal({".\roadway", ".\struct"}, Texts(f.ListViewDuplicateFileNames, 2).OrderBy(Function(s) s).ToArray)
            Assert.Equal({"plan", "plan"}, Texts(f.ListViewDuplicateFileData))
            Assert.Equal(GetSHA(New FileInfo(Path.Combine(proj, "struct", "plan.txt"))), f.ListViewDuplicateFileData.Items(0).SubItems(5).Text)
            ' In the full duplicate data list a file without a copy is green.
            Assert.Equal(Color.Green, f.ListViewDuplicateFileDataAll.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "other").ForeColor)
            ' survey.alg is the only file listed as miscellaneous.
            Assert.Equal({"survey"}, Texts(f.ListViewMiscellaneous))
        End Using
    End Sub

    <Fact>
    Sub ShowAllFilesSwitchesTheListsAndShowsTheNoteUntilTheUserDeclinesIt()
        Dim proj = MakeProject("roadway/plan.txt", "1")
        ' Ticking CheckBoxShowThisNote before closing stops the note from opening again, so the
        ' second check of Show all files shows no dialog.
        Using answers As New MessageBoxAnswerer(DialogResult.OK, Sub(d)
                                                                     DirectCast(d, frmNote).CheckBoxShowThisNote.Checked = True
                                                                     d.Close()
                                                                 End Sub), f As frmMain = NewMainForm()
            OpenThroughMenu(f, proj)
            f.TabControlMain.SelectedTab = f.TabPageProjectFiles
            f.TabControlProjectFiles.SelectedTab = f.TabPageInvalidFiles
            f.CheckBoxShowAllFiles.Checked = True
            Assert.True(f.ListViewProjectFilesAll.Visible)
            Assert.False(f.ListViewProjectFiles.Visible)
            f.CheckBoxShowAllFiles.Checked = False
            f.CheckBoxShowAllFiles.Checked = True
            Assert.Equal({"FileChecker - Note"}, answers.Shown.ToArray)
        End Using
    End Sub

    <Fact>
    Sub DistributionShowsOneRowPerTopFolderWithCountAndPercent()
        ' There are four files in all. top.txt at the root counts toward the total but gets no
        ' folder row. roadway also counts its subfolder's file, so 2 of 4 gives 50 and 1 of 4
        ' gives 25.
        Dim proj = MakeProject("top.txt", "1", "roadway/a.txt", "1", "roadway/sub/b.txt", "2", "struct/c.txt", "3")
        Using f As frmMain = NewMainForm()
            OpenThroughMenu(f, proj)
            f.TabControlMain.SelectedTab = f.TabPageFileDistribution
            Assert.True(f.TabFileDistribution)
            ' The label at index 0 of each array is skipped, and the folder rows start at index 1.
            Assert.Equal({".\roadway", ".\struct"}, f.LabelFileFDx.Skip(1).Select(Function(l) l.Text).ToArray)
            Assert.Equal({"2", "1"}, f.LabelFilesFDx.Skip(1).Select(Function(l) l.Text).ToArray)
            Assert.Equal({"50", "25"}, f.LabelFilePercentFDx.Skip(1).Select(Function(l) l.Text).ToArray)
            Assert.Equal("4", f.LabelNumFiles.Text)
        End Using
    End Sub

End Class
