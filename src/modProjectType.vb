''' <summary>
''' Shows or hides report tab pages and their report tree nodes according to DigitalDelivery and
''' PEDDSFilesFound. SetProjectType reloads the report tree and puts the optional pages back, then
''' for digital delivery takes the ED, SheetNDX and index pages out again with their tree nodes.
''' </summary>
Module modProjectType

    Public DigitalDelivery As Boolean = True
    Public PEDDSFilesFound As Boolean = False
    Public Sub SetProjectType()
        ' Reloading first gives a full tree, so the keyed node lookups below find the nodes they
        ' remove.
        fmain.LoadReportTreeView()
        ' Putting pages back before removing any lets repeated calls follow the flags rather than
        ' what an earlier call took out.
        If Not fmain.TabControlProjectFiles.Contains(fmain.TabPageSheetNDX) Then fmain.TabControlProjectFiles.TabPages.Insert(2, fmain.TabPageSheetNDX)
        If Not fmain.TabControlMain.Contains(fmain.TabControlPeddsFiles) Then fmain.TabControlMain.TabPages.Insert(5, fmain.TabPagePeddsFiles)
        If Not fmain.TabControlPeddsFiles.Contains(fmain.TabPageIndexFiles) Then fmain.TabControlPeddsFiles.TabPages.Add(fmain.TabPageIndexFiles)
        If Not fmain.TabControlProjectFiles.Contains(frmMain.TabPageRequiredEDFiles) Then frmMain.TabControlProjectFiles.TabPages.Add(frmMain.TabPageRequiredEDFiles)
        If DigitalDelivery Then
            If fmain.TabControlProjectFiles.Contains(frmMain.TabPageRequiredEDFiles) Then
                frmMain.TabControlProjectFiles.TabPages.Remove(frmMain.TabPageRequiredEDFiles)
                fmain.TreeViewReports.Nodes(TK.Reports.ToString).Nodes(TK.Project_Files.ToString).Nodes(TK.Required_ED_Files.ToString).Remove()
            End If
            If fmain.TabControlProjectFiles.Contains(fmain.TabPageSheetNDX) Then
                fmain.TabControlProjectFiles.TabPages.Remove(fmain.TabPageSheetNDX)
                fmain.TreeViewReports.Nodes(TK.Reports.ToString).Nodes(TK.Project_Files.ToString).Nodes(TK.SheetNDX_Files.ToString).Remove()
            End If
            If fmain.TabControlPeddsFiles.Contains(fmain.TabPageIndexFiles) Then
                fmain.TabControlPeddsFiles.TabPages.Remove(fmain.TabPageIndexFiles)
                fmain.TreeViewReports.Nodes(TK.Reports.ToString).Nodes(TK.Pedds_Files.ToString).Nodes(TK.Index_Files.ToString).Remove()
            End If
            ' The whole PEDDS tab and its branch go only when no PEDDS files were found, and
            ' otherwise it stays without its index page.
            If Not PEDDSFilesFound AndAlso fmain.TabControlMain.Contains(fmain.TabPagePeddsFiles) Then
                fmain.TabControlMain.TabPages.Remove(fmain.TabPagePeddsFiles)
                fmain.TreeViewReports.Nodes(TK.Reports.ToString).Nodes(TK.Pedds_Files.ToString).Remove()
            End If
        End If
    End Sub

End Module
