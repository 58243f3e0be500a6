Imports QCStandards

Public Class StartTests

    <Fact>
    Sub MainStartupLoadsTemplateCAiCETypesAndComplianceData()
        Using f As frmMain = NewMainForm()
            ' Takes the text of each child of the template tree's first root node, in tree order.
            Dim template = f.TreeViewFolderTemplate.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray
            Assert.Equal({"_meta_info", "3ddeliverables", "drainage", "geotech", "roadway", "signals", "signing", "struct"}, template)
            Assert.True(slCAiCEFileTypes.Contains("alg"))
            ' Filenames("roadway") is a SortedList keyed by file name pattern, and its values are
            ' cast to ComplianceData.
            Assert.Equal("Roadway Plan", DirectCast(DirectCast(ComplianceData.Filenames("roadway"), SortedList)("rdpl%%"), ComplianceData).Description)
        End Using
    End Sub

    <Fact>
    Sub ATemplateFolderWhoseNameHasASpaceIsAStandardFolder()
        ' Points the server variable at a new folder whose template holds one subfolder with a
        ' space in its name.
        Environment.SetEnvironmentVariable(FileCheckerMELROZO.My.MySettings.Default.PELTELIN_SERVER, MakeProject("PELTELIN Project Template/traffic studies/", ""))
        ' MainStartup appends to these lists, so they are emptied first.
        alStandardFolders.Clear()
        slCAiCEFileTypes.Clear()
        ' Answers OK to any message box, so MainStartup does not wait on one.
        Using answers As New MessageBoxAnswerer(DialogResult.OK)
            MainStartup()
        End Using
        Assert.Equal({"traffic studies"}, alStandardFolders.Cast(Of StandardFolder).Select(Function(s) s.Name).ToArray)
    End Sub

End Class
