''' <summary>
''' Opens small projects through the menu and checks how the form compares their folder tree with
''' the site template. It reports which template folders are missing and which project folders are
''' extraneous or badly named. It also checks how tree nodes are coloured, how column clicks sort
''' and what is stored when the form closes. Without a site template the form warns that it uses an
''' embedded list, and each empty result list then holds a single Nothing to report row.
''' </summary>
Public Class DirectoriesTests

    ''' <summary>
    ''' The site template (stubs/site) has roadway\plans; this project lacks it and drainage,
    ''' and has an extra and a badly named folder.
    ''' </summary>
    <Fact>
    Sub OpeningThroughRecentItemListsMissingExtraAndInvalidFolders()
        ' MakeProject takes path and content pairs; a path ending in a slash with empty content
        ' makes a folder.
        Dim proj = MakeProject("Roadway/a.dwg", "x", "struct/", "", "Extra/", "", "bad name/", "")
        Using f As frmMain = NewMainForm()
            OpenThroughMenu(f, proj)
            Assert.Contains(".\roadway\plans", Texts(f.ListViewMissing))
            Assert.Contains(".\drainage", Texts(f.ListViewMissing))
            ' Folder matching ignores case, so Roadway counts as the template's roadway and only
            ' its plans child is reported missing.
            Assert.DoesNotContain(".\roadway", Texts(f.ListViewMissing))
            ' A badly named folder is also extraneous, so it shows in both lists; ordinal sorting
            ' puts upper-case E before lower-case b.
            Assert.Equal({".\Extra", ".\bad name"}, Texts(f.ListViewExtraneous).OrderBy(Function(s) s, StringComparer.Ordinal).ToArray)
            Assert.Equal({".\bad name"}, Texts(f.ListViewInvalidFolderNames))
            Assert.Equal("Invalid character(s) in name: "" """, f.ListViewInvalidFolderNames.Items(0).SubItems(1).Text)
            Dim roadway = f.TreeViewProject.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Roadway")
            Dim struct = f.TreeViewProject.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "struct")
            Assert.Equal(Color.Green, roadway.ForeColor)
            ' A template folder holding no file is marked as possibly extraneous.
            Assert.Equal(Color.Goldenrod, struct.ForeColor)
            ' A click on a column sorts on it; a second click reverses the order.
            f.TabControlFolders.SelectedTab = f.TabPageExtraneousFolders
            ' OnColumnClick is protected, so reflection raises the ColumnClick event as a header
            ' click would.
            Dim click = Sub() GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.ListViewExtraneous, {New ColumnClickEventArgs(0)})
            click()
            Assert.Equal({".\bad name", ".\Extra"}, Texts(f.ListViewExtraneous))
            click()
            Assert.Equal({".\Extra", ".\bad name"}, Texts(f.ListViewExtraneous))
        End Using
    End Sub

    <Fact>
    Sub WithoutSiteTheTemplateComesFromTheEmbeddedListAndEmptyListsSayNothingToReport()
        Dim proj = MakeProject("_meta_info/", "", "3ddeliverables/", "", "roadway/", "", "drainage/", "", "geotech/", "", "signals/", "", "signing/", "", "struct/a.dwg", "x")
        Using answers As New MessageBoxAnswerer(DialogResult.OK), f As frmMain = NewMainForm(WithSite:=False)
            ' The embedded template warning is shown while the form is built, before any project
            ' is opened.
            Assert.Contains(answers.Shown, Function(s) s.Contains("embedded"))
            OpenThroughMenu(f, proj)
            Assert.Equal({"Nothing to report"}, Texts(f.ListViewMissing))
            Assert.Equal({"Nothing to report"}, Texts(f.ListViewExtraneous))
            Assert.Equal({"Nothing to report"}, Texts(f.ListViewInvalidFolderNames))
        End Using
    End Sub

    <Fact>
    Sub ClosingKeepsTheProjectForTheNextStartAndFileMenuEnablesComments()
        Dim proj = MakeProject("roadway/", "")
        Using f As frmMain = NewMainForm()
            Popup(f.MenuItem1)
            Assert.False(f.MenuItemComments.Enabled)
            OpenThroughMenu(f, proj)
            Popup(f.MenuItem1)
            Assert.True(f.MenuItemComments.Enabled)
            f.Close()
        End Using
        ' After closing, the settings hold the project path with a trailing separator under
        ' Files/CurrentProject.
        Assert.Equal(AppendSlash(proj), GetSetting(AppName, "Files", "CurrentProject", ""))
    End Sub

End Class
