''' <summary>
''' Checks the tab for delivered files. It compares manifest entries with disk and their SHA-1,
''' signature files with the files they sign, and disk files with the manifests. It also covers the
''' optional not signed or sealed list and the classic delivery mode built from an Index.xml. Status
''' turns each row into name.extension: last column and sorts the results, so assertions do not
''' depend on row order. Index names a sheet index, a cover file and two sheets, one of which is
''' absent from disk.
''' </summary>
Public Class PeddsTests

    Private Function Status(ByVal lv As ListView) As String()
        ' Column 1 holds the extension and the last column the status, whatever number of columns
        ' the list has.
        Return lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "." & i.SubItems(1).Text & ": " & i.SubItems(i.SubItems.Count - 1).Text).OrderBy(Function(s) s).ToArray
    End Function

    <Fact>
    Sub PeddsTabChecksManifestSignatureAndDiskFiles()
        Dim proj = MakeProject("roadway/a.pdf", "A", "roadway/b.pdf", "B", "roadway/a.pdf.sig", "s", "roadway/x.pdf.sig", "s", "roadway/extra.txt", "e")
        Dim shaA = GetSHA(New FileInfo(Path.Combine(proj, "roadway", "a.pdf")))
        ' Each manifest line is a path, a tab and a SHA-1. b.pdf gets a wrong hash, and gone.pdf
        ' has neither a hash nor a file.
        File.WriteAllText(Path.Combine(proj, "delivery.manifest"), "roadway\a.pdf" & vbTab & shaA & vbLf & "roadway\b.pdf" & vbTab & "0BAD" & vbLf & "roadway\gone.pdf" & vbLf)
        Using f As frmMain = NewMainForm()
            OpenThroughMenu(f, proj)
            Assert.True(f.TabControlMain.TabPages.Contains(f.TabPagePeddsFiles))
            f.TabControlMain.SelectedTab = f.TabPagePeddsFiles
            Assert.True(f.TabPeddsFiles)
            Assert.Equal({"a.pdf: OK", "b.pdf: SHA-1 differs from manifest delivery.manifest", "gone.pdf: Not found on disk"}, Status(f.ListViewPeddsAll))
            ' The short list keeps the two rows that are not OK, b.pdf and gone.pdf.
            Assert.Equal(2, f.ListViewPedds.Items.Count)
            ' A .sig file is OK when the file named by dropping .sig exists; there is no x.pdf.
            Assert.Equal({"a.pdf.sig: OK", "x.pdf.sig: Signed file not found, x.pdf"}, Status(f.ListViewSignatureFilesAll))
            ' The .sig files are left out of the disk list, and extra.txt is flagged because no
            ' manifest names it.
            Assert.Equal({"a.pdf: OK", "b.pdf: OK", "extra.txt: Not listed in a manifest"}, Status(f.ListViewDiskFilesAll))
            Assert.False(f.TabControlPeddsFiles.TabPages.Contains(f.TabPageNotSignedSealed))
            ' The first click adds the not signed or sealed tab and a node under Pedds_Files in
            ' the report tree; the second click removes the tab.
            f.MenuItemShowSignedSealed.PerformClick()
            Assert.True(f.TabControlPeddsFiles.TabPages.Contains(f.TabPageNotSignedSealed))
            ' Only a.pdf has a matching .sig file, so b.pdf and gone.pdf are not signed or sealed.
            Assert.Equal({"a.pdf: OK", "b.pdf: Not signed or sealed", "gone.pdf: Not signed or sealed"}, Status(f.ListViewNotSignedSealedAll))
            Assert.True(f.TreeViewReports.Nodes(0).Nodes(TK.Pedds_Files.ToString).Nodes.ContainsKey(TK.Not_Signed_Sealed_Files.ToString))
            f.MenuItemShowSignedSealed.PerformClick()
            Assert.False(f.TabControlPeddsFiles.TabPages.Contains(f.TabPageNotSignedSealed))
        End Using
    End Sub

    <Fact>
    Sub PeddsTabIsShownOnlyWhenTheProjectHasPeddsFiles()
        Using f As frmMain = NewMainForm()
            OpenThroughMenu(f, MakeProject("roadway/a.pdf", "A"))
            Assert.False(f.TabControlMain.TabPages.Contains(f.TabPagePeddsFiles))
            ' A .sig file alone is enough to show the tab, while a plain pdf is not.
            OpenThroughMenu(f, MakeProject("roadway/a.pdf.sig", "A"))
            Assert.True(f.TabControlMain.TabPages.Contains(f.TabPagePeddsFiles))
        End Using
    End Sub

    Private Const Index As String = "<?xml version=""1.0""?><ProjectFile NAME=""Proj""><File><Info NAME=""SheetIndex"" VALUE=""sheetndx01.htm"" />" & _
        "<Info NAME=""Cover"" VALUE=""roadway/cover.pdf"" /></File><KeySheetFiles version=""1"" build=""1"">" & _
        "<DgnMetadata ref_id=""1""><FileLocation><FilePath>roadway</FilePath><FileName>rdpl01.ps</FileName></FileLocation>" & _
        "<SheetMetadata><SheetNumber>7</SheetNumber><SheetDescription line1=""Roadway"" line2=""Plan"" /></SheetMetadata></DgnMetadata>" & _
        "<DgnMetadata ref_id=""2""><FileLocation><FilePath>roadway</FilePath><FileName>rdpl02.ps</FileName></FileLocation>" & _
        "<SheetMetadata><SheetNumber>8</SheetNumber></SheetMetadata></DgnMetadata></KeySheetFiles></ProjectFile>"

    <Fact>
    Sub ClassicDeliveryListsIndexSheetsRequiredFilesAndSheetIndexes()
        ' sheetndx01.htm is the sheet index that Index.xml names; sheetndx1.htm is not named and
        ' ends up in the short list.
        Dim proj = MakeProject("Index.xml", Index, "sheetndx01.htm", "s", "sheetndx1.htm", "t", "roadway/rdpl01.ps", "p")
        Using answers As New MessageBoxAnswerer(DialogResult.OK, Sub(d)
                                                                     ' The project type dialog is answered with the
                                                                     ' classic choice, so DigitalDelivery stays False.
                                                                     DirectCast(d, frmProjectType).RadioButtonClassic.Checked = True
                                                                     d.Close()
                                                                 End Sub), f As frmMain = NewMainForm()
            ' The setting enables classic delivery; it is set before the project opens so that
            ' opening can offer that choice.
            FileCheckerMELROZO.My.MySettings.Default.ENABLE_CLASSIC_ELECTRONIC_DELIVERY = True
            OpenThroughMenu(f, proj)
            Assert.False(DigitalDelivery)
            Assert.True(f.MenuItemShowSignedSealed.Visible)
            f.TabControlMain.SelectedTab = f.TabPagePeddsFiles
            Dim sheets = f.ListViewIndexFilesAll.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray
            ' Each sheet row joins name, extension, folder, sheet number, ref_id, the description
            ' lines and the status; rdpl02 has no description and no file.
            Assert.Equal({"rdpl01|ps|.\roadway|7|1|Roadway Plan|OK", "rdpl02|ps|.\roadway|8|2||Not found on disk"}, sheets)
            Assert.Equal({"rdpl02"}, Texts(f.ListViewIndexFiles))
            f.TabControlMain.SelectedTab = f.TabPageProjectFiles
            ' cover.pdf is named in Index.xml but absent, while Index.xml and the named sheet
            ' index are found.
            Assert.Equal({"cover.pdf: Missing", "Index.xml: OK", "sheetndx01.htm: OK"}, Status(f.ListViewRequiredEDFiles))
            Assert.Equal({"sheetndx1"}, Texts(f.ListViewSheetNDX))
            Assert.Equal(2, f.ListViewSheetNDXAll.Items.Count)
        End Using
    End Sub

End Class
