' Handles form startup and shutdown, builds the report checklist tree and the folder trees, and
' creates the file-distribution tab's controls at run time. Main_Load sets the title, runs
' MainStartup, sets which list view of each filtered/"All" pair is shown, builds the template
' folder tree and can reopen the last project. FormClosing saves comments and remembers
' ProjectPath for the next start. LoadDirectoryProject walks the project folder through
' RecurseFolders to fill TreeViewProject and slProjectFolders and to total TotalProjectFiles,
' which then becomes ProgressBar1's maximum. LoadReportTreeView and ResetReportTreeView build and
' clear the report checklist.
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These distribution-tab controls are not created by the designer; they stay Nothing until
    ''' SetupDistributionTab runs, so nothing may touch them before that call.
    ''' </summary>
    Friend LabelFiles As System.Windows.Forms.Label
    Friend LabelRelativenumberoffiles As System.Windows.Forms.Label
    Friend LabelPercentageoffiles As System.Windows.Forms.Label
    Friend LabelNumFiles As System.Windows.Forms.Label
    Friend LabelFileFD As System.Windows.Forms.Label
    Friend ProgressBarFD As System.Windows.Forms.ProgressBar
    Friend LabelFilePercentFD As System.Windows.Forms.Label
    Friend LabelFilesFD As System.Windows.Forms.Label
    Friend LabelProjectFolder As System.Windows.Forms.Label
    Friend LabelTotalFiles As System.Windows.Forms.Label
    Friend WithEvents TreeViewReports As System.Windows.Forms.TreeView
    Friend WithEvents ListViewIndexFilesAll As System.Windows.Forms.ListView
    Friend WithEvents ListViewIndexFiles As System.Windows.Forms.ListView
    Friend WithEvents CheckBoxAllowMultipleRecords As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxTypeFilter As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxCaseSensitive As System.Windows.Forms.CheckBox
    Friend WithEvents TabPageFileDistribution As System.Windows.Forms.TabPage
    Friend WithEvents LabelReports As System.Windows.Forms.Label
    Friend WithEvents ListViewNotSignedSealedAll As System.Windows.Forms.ListView
    Friend WithEvents ListViewNotSignedSealed As System.Windows.Forms.ListView
    Friend WithEvents TabPageNotSignedSealed As System.Windows.Forms.TabPage
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ListViewSheetNDX As System.Windows.Forms.ListView
    Friend WithEvents ListViewSheetNDXAll As System.Windows.Forms.ListView

    ''' <summary>
    ''' Comments are saved only when a project is open, but the setting is always written, so an
    ''' empty ProjectPath clears the remembered project for the next start.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'If current project is open, save comments and project related values
        If ProjectPath <> "" Then
            SaveComments(False)
        End If
        'Save last project name for setting back to in Main when starting the app
        SaveSetting(AppName, "Files", "CurrentProject", ProjectPath)
    End Sub

    ''' <summary>
    ''' Startup order matters: fmain is assigned first, SetProjectType runs before
    ''' LoadDirectoryControl reads alStandardFolders, and the reopen prompt comes last, after all
    ''' controls are set up.
    ''' </summary>
    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim strVersion As String
        'Initial values
        fmain = Me
        strVersion = Application.ProductName & " v" & FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMajorPart & "." & FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMinorPart & "." & FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileBuildPart
        Me.Text = strVersion
        Me.NotifyIcon1.Text = strVersion
        'Make sure environment is set up ok
        MainStartup()
        'Set file menu to last opened project
        Try
            ' The recent-project menu entry starts hidden. It is shown only when CurrentProject is
            ' non-blank and names an existing folder. Any exception, such as a malformed path, is
            ' swallowed and leaves it hidden.
            MenuItemFile1.Visible = False
            MenuItemSeparator2.Visible = False
            If CurrentProject.Trim <> "" Then
                If New DirectoryInfo(CurrentProject).Exists Then
                    MenuItemFile1.Text = CurrentProject
                    MenuItemFile1.Visible = True
                    MenuItemSeparator2.Visible = True
                End If
            End If
        Catch
        End Try
        'Reset ability to toggle ALL tabs
        ListViewDuplicateFileData.Visible = True
        ListViewDuplicateFileDataAll.Visible = False
        ListViewSheetNDX.Visible = True
        ListViewSheetNDXAll.Visible = False
        ListViewDuplicateFileNames.Visible = True
        ListViewDuplicateFileNamesAll.Visible = False
        ListViewProjectFiles.Visible = True
        ListViewProjectFilesAll.Visible = False
        ListViewDrawingFileNames.Visible = True
        ListViewDrawingFileNamesAll.Visible = False
        ListViewPeddsAll.Visible = False
        ListViewPedds.Visible = True
        ListViewSignatureFiles.Visible = True
        ListViewSignatureFilesAll.Visible = False
        ListViewDiskFiles.Visible = True
        ListViewDiskFilesAll.Visible = False
        ListViewIndexFiles.Visible = True
        ListViewIndexFilesAll.Visible = False
        ListViewNotSignedSealed.Visible = True
        ListViewNotSignedSealedAll.Visible = False
        'Set all listviews to fill their container
        ListViewSheetNDX.Dock = DockStyle.Fill
        ListViewSheetNDXAll.Dock = DockStyle.Fill
        ListViewDuplicateFileData.Dock = DockStyle.Fill
        ListViewDuplicateFileDataAll.Dock = DockStyle.Fill
        ListViewDuplicateFileNames.Dock = DockStyle.Fill
        ListViewDuplicateFileNamesAll.Dock = DockStyle.Fill
        ListViewProjectFiles.Dock = DockStyle.Fill
        ListViewProjectFilesAll.Dock = DockStyle.Fill
        ListViewDrawingFileNames.Dock = DockStyle.Fill
        ListViewDrawingFileNamesAll.Dock = DockStyle.Fill
        ListViewPeddsAll.Dock = DockStyle.Fill
        ListViewPedds.Dock = DockStyle.Fill
        ListViewSignatureFiles.Dock = DockStyle.Fill
        ListViewSignatureFilesAll.Dock = DockStyle.Fill
        ListViewDiskFilesAll.Dock = DockStyle.Fill
        ListViewDiskFiles.Dock = DockStyle.Fill
        ListViewIndexFilesAll.Dock = DockStyle.Fill
        ListViewIndexFiles.Dock = DockStyle.Fill
        ListViewNotSignedSealedAll.Dock = DockStyle.Fill
        ListViewNotSignedSealed.Dock = DockStyle.Fill
        ' Places the text filter at the same horizontal position as the combo filter, so the two
        ' share one spot on the form.
        TextBoxTypeFilter.Left = ComboBoxTypeFilter.Left
        'Set initial visible/enable state
        CheckBoxCaseSensitive.Enabled = False
        CheckBoxAllowMultipleRecords.Enabled = False
        CheckBoxAllowMultipleRecords.Checked = False
        'Set project standards
        SetProjectType()
        ' A width of zero keeps this column in the list but hides it from view.
        ColumnHeaderBoxes.Width = 0
        LoadDirectoryControl()
        StatusBar1.Text = "Use File->Open to begin"
        LabelReports.Text = "Please note: Report selections on this page are for convenience only. You must complete processing for each report selected by selecting main tabs and allow processing to finish. Checking an item on this page only includes what every processing has finished. Please click Help->About for more information."
        ' Removing the page from the tab control hides it; the page object itself survives through
        ' its field and can be added back later.
        TabControlPeddsFiles.Controls.Remove(TabPageNotSignedSealed)
        TabControlPeddsFiles.SelectedTab = TabPageManifestFiles
        'Open last open project
        If My.Settings.OPEN_CURRENT_PROJECT Then
            If ProjectPath <> "" Then
                If MsgBox("Would you like to open the current project? [" & ProjectPath & "]", vbYesNo, "Open Current Project") = vbYes Then
                    OpenProject(ProjectPath, False)
                Else
                    ProjectPath = ""
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only descendants of each top-level node are reset. The top-level node's own Tag and Checked
    ''' keep their values.
    ''' </summary>
    Private Sub ResetReportTreeView()
        Dim objTNode As TreeNode
        For Each objTNode In TreeViewReports.Nodes
            ResetNodes(objTNode)
        Next
    End Sub
    ''' <summary>
    ''' Depth-first over the whole subtree. Each assignment to Checked raises the tree's
    ''' BeforeCheck/AfterCheck events with TreeViewAction.Unknown, so check handlers run during a
    ''' reset.
    ''' </summary>
    Private Sub ResetNodes(ByVal tn As TreeNode)
        Dim objTNode As TreeNode
        For Each objTNode In tn.Nodes
            objTNode.Tag = False
            objTNode.Checked = False
            ResetNodes(objTNode)
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds the fixed report hierarchy from scratch. Each node's key is the TK member name, so
    ''' code can find it by key, and its text comes from Titles. Tag is set to False on the root,
    ''' the group nodes and the Quality_Control_Reports node; leaf nodes keep a Nothing Tag until
    ''' ResetNodes sets them. Any exception is swallowed and can leave the tree partly built.
    ''' </summary>
    Public Sub LoadReportTreeView()
        Dim ptn, prtn, phtn As TreeNode
        Try
            With TreeViewReports
                .Nodes.Clear()
                .ShowRootLines = False
                phtn = .Nodes.Add(TK.Reports.ToString, Titles(TK.Reports))
                phtn.Tag = False
                'Directory structure
                ptn = phtn.Nodes.Add(TK.Directory_Structure.ToString, Titles(TK.Directory_Structure))
                ptn.Tag = False
                ptn.Nodes.Add(TK.Missing_Folders.ToString, Titles(TK.Missing_Folders))
                ptn.Nodes.Add(TK.Non_Standard_Folder_Names.ToString, Titles(TK.Non_Standard_Folder_Names))
                ptn.Nodes.Add(TK.Invalid_Folder_Names.ToString, Titles(TK.Invalid_Folder_Names))
                'Project Files
                ptn = phtn.Nodes.Add(TK.Project_Files.ToString, Titles(TK.Project_Files))
                ptn.Tag = False
                ptn.Nodes.Add(TK.Required_ED_Files.ToString, Titles(TK.Required_ED_Files))
                ptn.Nodes.Add(TK.SheetNDX_Files.ToString, Titles(TK.SheetNDX_Files))
                ptn.Nodes.Add(TK.Invalid_File_Names.ToString, Titles(TK.Invalid_File_Names))
                ptn.Nodes.Add(TK.Duplicate_File_Names.ToString, Titles(TK.Duplicate_File_Names))
                ptn.Nodes.Add(TK.Duplicate_File_Data.ToString, Titles(TK.Duplicate_File_Data))
                ptn.Nodes.Add(TK.Miscellaneous.ToString, Titles(TK.Miscellaneous))
                'Drawing files
                ptn = phtn.Nodes.Add(TK.Drawing_Files.ToString, Titles(TK.Drawing_Files))
                ptn.Tag = False
                ptn.Nodes.Add(TK.Non_Standard_File_Names.ToString, Titles(TK.Non_Standard_File_Names))
                ' Quality control reports get a Tag like a group node, but no child nodes are
                ' added under them here.
                prtn = ptn.Nodes.Add(TK.Quality_Control_Reports.ToString, Titles(TK.Quality_Control_Reports))
                prtn.Tag = False
                ptn.Nodes.Add(TK.Critical_Files.ToString, Titles(TK.Critical_Files))
                ptn.Nodes.Add(TK.Design_Attributes.ToString, Titles(TK.Design_Attributes))
                'PEDDS files
                ptn = phtn.Nodes.Add(TK.Pedds_Files.ToString, Titles(TK.Pedds_Files))
                ptn.Tag = False
                ptn.Nodes.Add(TK.Manifest_Files.ToString, Titles(TK.Manifest_Files))
                ptn.Nodes.Add(TK.Signature_Files.ToString, Titles(TK.Signature_Files))
                ptn.Nodes.Add(TK.Disk_Files.ToString, Titles(TK.Disk_Files))
                ptn.Nodes.Add(TK.Index_Files.ToString, Titles(TK.Index_Files))
                'SEARCH FILES
                ptn = phtn.Nodes.Add(TK.File_Search.ToString, Titles(TK.File_Search))
                ptn.Tag = False
                ' Expands the single root node and everything beneath it, so every report is
                ' visible at once.
                .Nodes.Item(0).ExpandAll()
            End With
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds the template tree from alStandardFolders in list order. An entry with Level &gt; 0
    ''' becomes a child of the node added just before it, so each such entry nests one level deeper
    ''' whatever its exact Level value. Any other entry goes back under the root. For example, A(0),
    ''' B(1), C(1), D(0) gives root/A/B/C and root/D. Sorted is set before adding, so siblings show
    ''' alphabetically.
    ''' </summary>
    Private Sub LoadDirectoryControl()
        TreeViewFolderTemplate.Nodes.Clear()
        TreeViewFolderTemplate.Sorted = True
        Dim RootNode As TreeNode
        Dim pNode As TreeNode
        Dim objStd As StandardFolder
        'Insert root node
        RootNode = TreeViewFolderTemplate.Nodes.Add(_ROOT_)
        pNode = RootNode
        For Each objStd In alStandardFolders
            If objStd.Level > 0 Then
                pNode = pNode.Nodes.Add(objStd.Name)
                pNode.ForeColor = Color.Green
            Else
                pNode = RootNode.Nodes.Add(objStd.Name)
                pNode.ForeColor = Color.Green
            End If
        Next
        RootNode.Expand()
    End Sub
    ''' <summary>
    ''' Returns False after a beep and a status message if the project folder cannot be listed.
    ''' Otherwise it rebuilds slProjectFolders, TreeViewProject and the invalid-names list from disk
    ''' and returns True.
    ''' </summary>
    Private Function LoadDirectoryProject() As Boolean
        Dim RootDir As DirectoryInfo
        Dim dirs() As DirectoryInfo, dir As DirectoryInfo
        Dim RootNode As TreeNode
        Try
            RootDir = New DirectoryInfo(ProjectPath)
            dirs = RootDir.GetDirectories
        Catch ex As Exception
            Beep()
            StatusBar1.Text = ex.Message
            Return False
        End Try
        slProjectFolders.Clear()
        'Insert root node
        TreeViewProject.Nodes.Clear()
        TreeViewProject.Sorted = True
        ListViewInvalidFolderNames.Items.Clear()
        RootNode = TreeViewProject.Nodes.Add(StripSlash(ProjectPath))
        Dim odirinfo As DirectoryInfo = New DirectoryInfo(ProjectPath)
        ' TotalProjectFiles is reset to the count of files directly in the project folder;
        ' RecurseFolders then adds each subfolder's files to it.
        TotalProjectFiles = odirinfo.GetFiles.Length
        ' The root Tag is a string holding only the top-level file count, taken before recursion.
        ' Folder nodes below get Integer totals that include their subfolders.
        RootNode.Tag = TotalProjectFiles.ToString
        For Each dir In dirs
            ' Exceptions from listing a subfolder, such as access denied, are not caught inside
            ' the recursion and leave this method uncaught.
            RecurseFolders(dir, RootNode)
        Next
        RootNode.Expand()
        ProgressBar1.Minimum = 0
        ' The progress bar's range is the file count for the whole project tree, one step per
        ' file.
        ProgressBar1.Maximum = TotalProjectFiles
        Return True

    End Function
    ''' <summary>
    ''' Returns the number of files in Folder and all folders below it and stores that count in the
    ''' folder node's Tag. It also adds the same files into TotalProjectFiles as it goes. For a
    ''' folder with 3 files and one subfolder with 2, the subfolder's call adds 2 and returns 2, and
    ''' this call adds 3 and returns 5.
    ''' </summary>
    Private Function RecurseFolders(ByVal Folder As DirectoryInfo, ByVal xNode As TreeNode) As Integer
        Dim subherefiles As Integer = 0
        Dim fname As String
        Dim dir As DirectoryInfo
        TotalProjectFiles = TotalProjectFiles + Folder.GetFiles.Length
        subherefiles = subherefiles + Folder.GetFiles.Length
        ' The node must be in the tree before the key is computed, because FullPath is built from
        ' its ancestors' text.
        xNode = xNode.Nodes.Add(Folder.Name)
        ' Mid is 1-based, so the key starts at character ProjectPath.Length of the lower-case full
        ' path. For example, with ProjectPath "C:\Proj\" (8 characters) and a root node text of
        ' "C:\Proj", the folder "Docs" gives the key "\docs".
        fname = Mid(xNode.FullPath.ToLower, ProjectPath.Length)
        ' Keys are lower-case, so folders that differ only in letter case share one entry. Add is
        ' reached only for a key not yet present.
        If Not slProjectFolders.Contains(fname) Then
            slProjectFolders.Add(fname, "1")
        End If
        isInValidName(xNode, "", True)
        For Each dir In Folder.GetDirectories
            ' Recursion depth equals folder nesting depth, and each child's total is added to this
            ' folder's count.
            subherefiles = subherefiles + RecurseFolders(dir, xNode)
        Next
        xNode.Tag = subherefiles
        Return subherefiles
    End Function
    ''' <summary>
    ''' Creates the ten distribution-tab controls and adds them to the page, then lays them out. Row
    ''' y=4 holds the headers Project Folder, Relative number of files, % and Files at x=3, 140, 524
    ''' and 560. Row y=22 holds the matching value controls at the same x and widths. Row y=234
    ''' holds the totals. Calling it again adds a second set and repoints the fields to the new
    ''' controls.
    ''' </summary>
    Private Sub SetupDistributionTab()
        'Build reports tab
        LabelFiles = New Label
        LabelRelativenumberoffiles = New Label
        LabelPercentageoffiles = New Label
        LabelNumFiles = New Label
        LabelFileFD = New Label
        ProgressBarFD = New ProgressBar
        LabelFilePercentFD = New Label
        LabelFilesFD = New Label
        LabelProjectFolder = New Label
        LabelTotalFiles = New Label
        TabPageFileDistribution.Controls.Add(LabelFiles)
        TabPageFileDistribution.Controls.Add(LabelRelativenumberoffiles)
        TabPageFileDistribution.Controls.Add(LabelPercentageoffiles)
        TabPageFileDistribution.Controls.Add(LabelNumFiles)
        TabPageFileDistribution.Controls.Add(LabelFileFD)
        TabPageFileDistribution.Controls.Add(ProgressBarFD)
        TabPageFileDistribution.Controls.Add(LabelFilePercentFD)
        TabPageFileDistribution.Controls.Add(LabelFilesFD)
        TabPageFileDistribution.Controls.Add(LabelProjectFolder)
        TabPageFileDistribution.Controls.Add(LabelTotalFiles)

        ' The current folder name cell sits under the Project Folder header, 137 pixels wide.
        LabelFileFD.BorderStyle = BorderStyle.Fixed3D
        LabelFileFD.Location = New System.Drawing.Point(3, 22)
        LabelFileFD.Name = "LabelFileFD"
        LabelFileFD.Size = New System.Drawing.Size(137, 16)
        LabelFileFD.TabStop = False
        LabelFileFD.Text = ""
        LabelFileFD.TextAlign = ContentAlignment.MiddleLeft
        '
        LabelFilesFD.BorderStyle = BorderStyle.Fixed3D
        LabelFilesFD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelFilesFD.Location = New System.Drawing.Point(560, 22)
        LabelFilesFD.Name = "LabelFilesFD"
        LabelFilesFD.Size = New System.Drawing.Size(41, 16)
        LabelFilesFD.TabStop = False
        LabelFilesFD.Text = "0"
        LabelFilesFD.TextAlign = ContentAlignment.MiddleRight
        '
        LabelFiles.BackColor = System.Drawing.Color.LightGray
        LabelFiles.BorderStyle = BorderStyle.Fixed3D
        LabelFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelFiles.Location = New System.Drawing.Point(560, 4)
        LabelFiles.Name = "LabelFiles"
        LabelFiles.Size = New System.Drawing.Size(41, 16)
        LabelFiles.TabStop = False
        LabelFiles.Text = "Files"
        LabelFiles.TextAlign = ContentAlignment.TopCenter
        '
        LabelFilePercentFD.BorderStyle = BorderStyle.Fixed3D
        LabelFilePercentFD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelFilePercentFD.Location = New System.Drawing.Point(524, 22)
        LabelFilePercentFD.Name = "LabelFilePercentFD"
        LabelFilePercentFD.Size = New System.Drawing.Size(36, 16)
        LabelFilePercentFD.TabStop = False
        LabelFilePercentFD.Text = "0"
        LabelFilePercentFD.TextAlign = ContentAlignment.MiddleRight
        '
        LabelPercentageoffiles.BackColor = System.Drawing.Color.LightGray
        LabelPercentageoffiles.BorderStyle = BorderStyle.Fixed3D
        LabelPercentageoffiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelPercentageoffiles.Location = New System.Drawing.Point(524, 4)
        LabelPercentageoffiles.Name = "LabelPercentageoffiles"
        LabelPercentageoffiles.Size = New System.Drawing.Size(36, 16)
        LabelPercentageoffiles.TabStop = False
        LabelPercentageoffiles.Text = "%"
        LabelPercentageoffiles.TextAlign = ContentAlignment.TopCenter
        '
        LabelRelativenumberoffiles.BackColor = System.Drawing.Color.LightGray
        LabelRelativenumberoffiles.BorderStyle = BorderStyle.Fixed3D
        LabelRelativenumberoffiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelRelativenumberoffiles.Location = New System.Drawing.Point(140, 4)
        LabelRelativenumberoffiles.Name = "LabelRelativenumberoffiles"
        LabelRelativenumberoffiles.Size = New System.Drawing.Size(384, 16)
        LabelRelativenumberoffiles.TabStop = False
        LabelRelativenumberoffiles.Text = "Relative number of files"
        LabelRelativenumberoffiles.TextAlign = ContentAlignment.TopCenter
        '
        LabelProjectFolder.BackColor = System.Drawing.Color.LightGray
        LabelProjectFolder.BorderStyle = BorderStyle.Fixed3D
        LabelProjectFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelProjectFolder.Location = New System.Drawing.Point(3, 4)
        LabelProjectFolder.Name = "LabelProjectFolder"
        LabelProjectFolder.Size = New System.Drawing.Size(137, 16)
        LabelProjectFolder.TabStop = False
        LabelProjectFolder.Text = "Project Folder"
        LabelProjectFolder.TextAlign = ContentAlignment.TopCenter
        '
        ProgressBarFD.Location = New System.Drawing.Point(140, 22)
        ProgressBarFD.Name = "ProgressBarFD"
        ProgressBarFD.Size = New System.Drawing.Size(384, 16)
        ProgressBarFD.Step = 1
        ProgressBarFD.TabStop = False
        '
        LabelNumFiles.BackColor = System.Drawing.Color.LightGray
        LabelNumFiles.BorderStyle = BorderStyle.Fixed3D
        LabelNumFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelNumFiles.Location = New System.Drawing.Point(560, 234)
        LabelNumFiles.Name = "LabelNumFiles"
        LabelNumFiles.Size = New System.Drawing.Size(41, 16)
        LabelNumFiles.TabStop = False
        LabelNumFiles.Text = "0"
        LabelNumFiles.TextAlign = ContentAlignment.TopRight
        '
        LabelTotalFiles.BackColor = System.Drawing.Color.LightGray
        LabelTotalFiles.BorderStyle = BorderStyle.Fixed3D
        LabelTotalFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelTotalFiles.Location = New System.Drawing.Point(3, 234)
        LabelTotalFiles.Name = "LabelTotalFiles"
        LabelTotalFiles.Size = New System.Drawing.Size(557, 16)
        LabelTotalFiles.TabStop = False
        LabelTotalFiles.Text = "Total Files"
        LabelTotalFiles.TextAlign = ContentAlignment.MiddleLeft
    End Sub


End Class
