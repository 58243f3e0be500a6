Partial Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {""}, -1, System.Drawing.Color.Empty, System.Drawing.Color.Empty, Nothing)
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Missing Folders")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Non-Standard Folder Names")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Invalid Folder Names")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Directory Structure", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3})
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Required Files")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("SheetNDX Files")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Invalid File Names")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Duplicate File Names")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Duplicate File Data")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Miscellaneous Files")
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Project Files", New System.Windows.Forms.TreeNode() {TreeNode5, TreeNode6, TreeNode7, TreeNode8, TreeNode9, TreeNode10})
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Non-Standard File Names")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Quality Control Reports")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Critical Files")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Drawing Files", New System.Windows.Forms.TreeNode() {TreeNode12, TreeNode13, TreeNode14})
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Manifest Files")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Signature Files")
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Disk Files")
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Index Files")
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Not Signed or Sealed Files")
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Pedds Files", New System.Windows.Forms.TreeNode() {TreeNode16, TreeNode17, TreeNode18, TreeNode19, TreeNode20})
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("File Search")
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reports", New System.Windows.Forms.TreeNode() {TreeNode4, TreeNode11, TreeNode15, TreeNode21, TreeNode22})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.TabControlMain = New System.Windows.Forms.TabControl
        Me.TabPageDirectoryStructure = New System.Windows.Forms.TabPage
        Me.TabControlFolders = New System.Windows.Forms.TabControl
        Me.TabPageMissingFolders = New System.Windows.Forms.TabPage
        Me.ListViewMissing = New System.Windows.Forms.ListView
        Me.ColumnHeaderMissingFolders = New System.Windows.Forms.ColumnHeader
        Me.TabPageExtraneousFolders = New System.Windows.Forms.TabPage
        Me.ListViewExtraneous = New System.Windows.Forms.ListView
        Me.ColumnHeaderExtraneous = New System.Windows.Forms.ColumnHeader
        Me.TabPageInvalidFolderNames = New System.Windows.Forms.TabPage
        Me.ListViewInvalidFolderNames = New System.Windows.Forms.ListView
        Me.ColumnHeaderFolderName = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderErrorMessage = New System.Windows.Forms.ColumnHeader
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.TreeViewProject = New System.Windows.Forms.TreeView
        Me.TreeViewFolderTemplate = New System.Windows.Forms.TreeView
        Me.TabPageDrawingFiles = New System.Windows.Forms.TabPage
        Me.TabControlMicroStation = New System.Windows.Forms.TabControl
        Me.TabPageInvalidFilenames = New System.Windows.Forms.TabPage
        Me.ListViewDrawingFileNamesAll = New System.Windows.Forms.ListView
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader86 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader79 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader106 = New System.Windows.Forms.ColumnHeader
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItemOpenFile = New System.Windows.Forms.MenuItem
        Me.MenuItemOpenFolder = New System.Windows.Forms.MenuItem
        Me.MenuItemSeparatorReload = New System.Windows.Forms.MenuItem
        Me.MenuItemComment = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItemReloadData = New System.Windows.Forms.MenuItem
        Me.ListViewDrawingFileNames = New System.Windows.Forms.ListView
        Me.ColumnHeaderMSFileName = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderMSType = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderMSFolderName = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderMSStatus = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader107 = New System.Windows.Forms.ColumnHeader
        Me.CheckBoxMSShowAll = New System.Windows.Forms.CheckBox
        Me.TabPageQaulityControlReports = New System.Windows.Forms.TabPage
        Me.ListViewQCReport = New System.Windows.Forms.ListView
        Me.ColumnHeaderQCFilename = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderQCType = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderQCFolderPath = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderQCCritical = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderQCPercentCompliance = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderQCDateTime = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderQCUser = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderRuleFile = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderQCStatus = New System.Windows.Forms.ColumnHeader
        Me.ComboBoxQCFileList = New System.Windows.Forms.ComboBox
        Me.TabPageCriticalFileReport = New System.Windows.Forms.TabPage
        Me.ListViewCriticalFileReport = New System.Windows.Forms.ListView
        Me.ColumnHeader44 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader88 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader45 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader46 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader122 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader123 = New System.Windows.Forms.ColumnHeader
        Me.TabPageProjectFiles = New System.Windows.Forms.TabPage
        Me.TabControlProjectFiles = New System.Windows.Forms.TabControl
        Me.TabPageRequiredEDFiles = New System.Windows.Forms.TabPage
        Me.ListViewRequiredEDFiles = New System.Windows.Forms.ListView
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader85 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader43 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader
        Me.TabPageSheetNDX = New System.Windows.Forms.TabPage
        Me.ListViewSheetNDX = New System.Windows.Forms.ListView
        Me.ColumnHeader59 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader70 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader71 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader72 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader73 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader74 = New System.Windows.Forms.ColumnHeader
        Me.ListViewSheetNDXAll = New System.Windows.Forms.ListView
        Me.ColumnHeader75 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader76 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader77 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader78 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader82 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader87 = New System.Windows.Forms.ColumnHeader
        Me.TabPageDuplicateFileNames = New System.Windows.Forms.TabPage
        Me.ListViewDuplicateFileNames = New System.Windows.Forms.ListView
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader83 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader61 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader66 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ListViewDuplicateFileNamesAll = New System.Windows.Forms.ListView
        Me.ColumnHeaderFileName1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader84 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderFolderPath1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderSize1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader67 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderSHA1Code = New System.Windows.Forms.ColumnHeader
        Me.TabPageInvalidFiles = New System.Windows.Forms.TabPage
        Me.ListViewProjectFilesAll = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader65 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader64 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ListViewProjectFiles = New System.Windows.Forms.ListView
        Me.ColumnHeaderFileName = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderType = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderFolderPath = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderFileSize = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderModDate = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderErrorMessage1 = New System.Windows.Forms.ColumnHeader
        Me.TabPageDuplicateFileData = New System.Windows.Forms.TabPage
        Me.ListViewDuplicateFileData = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader80 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader62 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader68 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ListViewDuplicateFileDataAll = New System.Windows.Forms.ListView
        Me.ColumnHeaderFileName2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader81 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderFolderPath2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader63 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader69 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderSHACode2 = New System.Windows.Forms.ColumnHeader
        Me.TabPageMiscellaneous = New System.Windows.Forms.TabPage
        Me.ListViewMiscellaneous = New System.Windows.Forms.ListView
        Me.ColumnHeader37 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader41 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader38 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader39 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader42 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader40 = New System.Windows.Forms.ColumnHeader
        Me.CheckBoxShowAllFiles = New System.Windows.Forms.CheckBox
        Me.TabPageFileDistribution = New System.Windows.Forms.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabPagePeddsFiles = New System.Windows.Forms.TabPage
        Me.TabControlPeddsFiles = New System.Windows.Forms.TabControl
        Me.TabPageManifestFiles = New System.Windows.Forms.TabPage
        Me.ListViewPedds = New System.Windows.Forms.ListView
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader97 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ListViewPeddsAll = New System.Windows.Forms.ListView
        Me.ColumnHeaderPeddsFileName = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderPeddsFileType = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderPeddsFolderPath = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderPeddsStatus = New System.Windows.Forms.ColumnHeader
        Me.TabPageSignatureFiles = New System.Windows.Forms.TabPage
        Me.ListViewSignatureFiles = New System.Windows.Forms.ListView
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader95 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader
        Me.ListViewSignatureFilesAll = New System.Windows.Forms.ListView
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader96 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.TabPageDiskFiles = New System.Windows.Forms.TabPage
        Me.ListViewDiskFiles = New System.Windows.Forms.ListView
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader93 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader
        Me.ListViewDiskFilesAll = New System.Windows.Forms.ListView
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader94 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader
        Me.TabPageIndexFiles = New System.Windows.Forms.TabPage
        Me.ListViewIndexFiles = New System.Windows.Forms.ListView
        Me.ColumnHeader52 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader91 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader53 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader54 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader58 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader55 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader56 = New System.Windows.Forms.ColumnHeader
        Me.ListViewIndexFilesAll = New System.Windows.Forms.ListView
        Me.ColumnHeader47 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader92 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader48 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader50 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader57 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader51 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader49 = New System.Windows.Forms.ColumnHeader
        Me.TabPageNotSignedSealed = New System.Windows.Forms.TabPage
        Me.ListViewNotSignedSealedAll = New System.Windows.Forms.ListView
        Me.ColumnHeader98 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader99 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader100 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader101 = New System.Windows.Forms.ColumnHeader
        Me.ListViewNotSignedSealed = New System.Windows.Forms.ListView
        Me.ColumnHeader102 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader103 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader104 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader105 = New System.Windows.Forms.ColumnHeader
        Me.CheckBoxPeddsShowAll = New System.Windows.Forms.CheckBox
        Me.TabPageFileSearch = New System.Windows.Forms.TabPage
        Me.ListViewSearchResults = New System.Windows.Forms.ListView
        Me.ColumnHeaderBoxes = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader36 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderRow = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderColumn = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderText = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader60 = New System.Windows.Forms.ColumnHeader
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.gbRegExp = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ButtonRegExpHelp = New System.Windows.Forms.Button
        Me.CheckBoxREName = New System.Windows.Forms.CheckBox
        Me.CheckBoxREText = New System.Windows.Forms.CheckBox
        Me.CheckBoxREType = New System.Windows.Forms.CheckBox
        Me.CheckBoxCaseSensitive = New System.Windows.Forms.CheckBox
        Me.TextBoxTypeFilter = New System.Windows.Forms.TextBox
        Me.ComboBoxTypeFilter = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ButtonReset = New System.Windows.Forms.Button
        Me.ButtonSearch = New System.Windows.Forms.Button
        Me.CheckBoxAllowMultipleRecords = New System.Windows.Forms.CheckBox
        Me.CheckBoxSearchCheckedFilesOnly = New System.Windows.Forms.CheckBox
        Me.CheckBoxSearchPreviousResults = New System.Windows.Forms.CheckBox
        Me.TextBoxSearchText = New System.Windows.Forms.TextBox
        Me.TextBoxNameFilter = New System.Windows.Forms.TextBox
        Me.TabPageReports = New System.Windows.Forms.TabPage
        Me.Label7 = New System.Windows.Forms.Label
        Me.TreeViewReports = New System.Windows.Forms.TreeView
        Me.LabelReports = New System.Windows.Forms.Label
        Me.ButtonCreateReport = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItemOpen = New System.Windows.Forms.MenuItem
        Me.MenuItemOpenAndTestAll = New System.Windows.Forms.MenuItem
        Me.MenuItemSeparator1 = New System.Windows.Forms.MenuItem
        Me.MenuItemFile1 = New System.Windows.Forms.MenuItem
        Me.MenuItemSeparator2 = New System.Windows.Forms.MenuItem
        Me.MenuItemComments = New System.Windows.Forms.MenuItem
        Me.MenuItemCommentsOpen = New System.Windows.Forms.MenuItem
        Me.MenuItemCommentsSaveAs = New System.Windows.Forms.MenuItem
        Me.MenuItemSeparator3 = New System.Windows.Forms.MenuItem
        Me.MenuItemExit = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItemTestAll = New System.Windows.Forms.MenuItem
        Me.MenuItemSearch = New System.Windows.Forms.MenuItem
        Me.MenuItemReport = New System.Windows.Forms.MenuItem
        Me.MenuItemOptions = New System.Windows.Forms.MenuItem
        Me.MenuItemShowSignedSealed = New System.Windows.Forms.MenuItem
        Me.MenuItemVerbose = New System.Windows.Forms.MenuItem
        Me.MenuItemPSNaming = New System.Windows.Forms.MenuItem
        Me.MenuItemPSNamingOld = New System.Windows.Forms.MenuItem
        Me.MenuItemPSNamingNew = New System.Windows.Forms.MenuItem
        Me.MenuItemPSNamingBoth = New System.Windows.Forms.MenuItem
        Me.MenuItemDigitalDelivery = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItemUserFeedback = New System.Windows.Forms.MenuItem
        Me.MenuItemReadMeNotes = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItemAbout = New System.Windows.Forms.MenuItem
        Me.FolderBrowserDialogProjectRoot = New System.Windows.Forms.FolderBrowserDialog
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.OpenFileDialogComments = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialogComments = New System.Windows.Forms.SaveFileDialog
        Me.TabControlMain.SuspendLayout()
        Me.TabPageDirectoryStructure.SuspendLayout()
        Me.TabControlFolders.SuspendLayout()
        Me.TabPageMissingFolders.SuspendLayout()
        Me.TabPageExtraneousFolders.SuspendLayout()
        Me.TabPageInvalidFolderNames.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPageDrawingFiles.SuspendLayout()
        Me.TabControlMicroStation.SuspendLayout()
        Me.TabPageInvalidFilenames.SuspendLayout()
        Me.TabPageQaulityControlReports.SuspendLayout()
        Me.TabPageCriticalFileReport.SuspendLayout()
        Me.TabPageProjectFiles.SuspendLayout()
        Me.TabControlProjectFiles.SuspendLayout()
        Me.TabPageRequiredEDFiles.SuspendLayout()
        Me.TabPageSheetNDX.SuspendLayout()
        Me.TabPageDuplicateFileNames.SuspendLayout()
        Me.TabPageInvalidFiles.SuspendLayout()
        Me.TabPageDuplicateFileData.SuspendLayout()
        Me.TabPageMiscellaneous.SuspendLayout()
        Me.TabPageFileDistribution.SuspendLayout()
        Me.TabPagePeddsFiles.SuspendLayout()
        Me.TabControlPeddsFiles.SuspendLayout()
        Me.TabPageManifestFiles.SuspendLayout()
        Me.TabPageSignatureFiles.SuspendLayout()
        Me.TabPageDiskFiles.SuspendLayout()
        Me.TabPageIndexFiles.SuspendLayout()
        Me.TabPageNotSignedSealed.SuspendLayout()
        Me.TabPageFileSearch.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.gbRegExp.SuspendLayout()
        Me.TabPageReports.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControlMain
        '
        Me.TabControlMain.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControlMain.Controls.Add(Me.TabPageDirectoryStructure)
        Me.TabControlMain.Controls.Add(Me.TabPageDrawingFiles)
        Me.TabControlMain.Controls.Add(Me.TabPageProjectFiles)
        Me.TabControlMain.Controls.Add(Me.TabPageFileDistribution)
        Me.TabControlMain.Controls.Add(Me.TabPagePeddsFiles)
        Me.TabControlMain.Controls.Add(Me.TabPageFileSearch)
        Me.TabControlMain.Controls.Add(Me.TabPageReports)
        Me.TabControlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlMain.ItemSize = New System.Drawing.Size(74, 21)
        Me.TabControlMain.Location = New System.Drawing.Point(0, 16)
        Me.TabControlMain.Name = "TabControlMain"
        Me.TabControlMain.SelectedIndex = 0
        Me.TabControlMain.Size = New System.Drawing.Size(617, 538)
        Me.TabControlMain.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControlMain.TabIndex = 4
        '
        'TabPageDirectoryStructure
        '
        Me.TabPageDirectoryStructure.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPageDirectoryStructure.Controls.Add(Me.TabControlFolders)
        Me.TabPageDirectoryStructure.Controls.Add(Me.Panel1)
        Me.TabPageDirectoryStructure.Location = New System.Drawing.Point(4, 25)
        Me.TabPageDirectoryStructure.Name = "TabPageDirectoryStructure"
        Me.TabPageDirectoryStructure.Size = New System.Drawing.Size(609, 509)
        Me.TabPageDirectoryStructure.TabIndex = 0
        Me.TabPageDirectoryStructure.Text = "Directories"
        Me.TabPageDirectoryStructure.UseVisualStyleBackColor = True
        '
        'TabControlFolders
        '
        Me.TabControlFolders.Controls.Add(Me.TabPageMissingFolders)
        Me.TabControlFolders.Controls.Add(Me.TabPageExtraneousFolders)
        Me.TabControlFolders.Controls.Add(Me.TabPageInvalidFolderNames)
        Me.TabControlFolders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlFolders.Location = New System.Drawing.Point(0, 304)
        Me.TabControlFolders.Name = "TabControlFolders"
        Me.TabControlFolders.SelectedIndex = 0
        Me.TabControlFolders.Size = New System.Drawing.Size(607, 203)
        Me.TabControlFolders.TabIndex = 3
        '
        'TabPageMissingFolders
        '
        Me.TabPageMissingFolders.Controls.Add(Me.ListViewMissing)
        Me.TabPageMissingFolders.Location = New System.Drawing.Point(4, 22)
        Me.TabPageMissingFolders.Name = "TabPageMissingFolders"
        Me.TabPageMissingFolders.Size = New System.Drawing.Size(599, 177)
        Me.TabPageMissingFolders.TabIndex = 0
        Me.TabPageMissingFolders.Text = "Missing Folders"
        '
        'ListViewMissing
        '
        Me.ListViewMissing.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderMissingFolders})
        Me.ListViewMissing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListViewMissing.ForeColor = System.Drawing.Color.Red
        Me.ListViewMissing.FullRowSelect = True
        Me.ListViewMissing.GridLines = True
        Me.ListViewMissing.Location = New System.Drawing.Point(0, 0)
        Me.ListViewMissing.MultiSelect = False
        Me.ListViewMissing.Name = "ListViewMissing"
        Me.ListViewMissing.Size = New System.Drawing.Size(599, 177)
        Me.ListViewMissing.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.ListViewMissing, "Double-Click to add comments. ")
        Me.ListViewMissing.UseCompatibleStateImageBehavior = False
        Me.ListViewMissing.View = System.Windows.Forms.View.Details
        '
        'ColumnHeaderMissingFolders
        '
        Me.ColumnHeaderMissingFolders.Text = "Relative Folder Path"
        Me.ColumnHeaderMissingFolders.Width = 200
        '
        'TabPageExtraneousFolders
        '
        Me.TabPageExtraneousFolders.Controls.Add(Me.ListViewExtraneous)
        Me.TabPageExtraneousFolders.Location = New System.Drawing.Point(4, 22)
        Me.TabPageExtraneousFolders.Name = "TabPageExtraneousFolders"
        Me.TabPageExtraneousFolders.Size = New System.Drawing.Size(599, 177)
        Me.TabPageExtraneousFolders.TabIndex = 1
        Me.TabPageExtraneousFolders.Text = "Non-Standard Folder Names"
        '
        'ListViewExtraneous
        '
        Me.ListViewExtraneous.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderExtraneous})
        Me.ListViewExtraneous.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListViewExtraneous.ForeColor = System.Drawing.Color.Red
        Me.ListViewExtraneous.FullRowSelect = True
        Me.ListViewExtraneous.GridLines = True
        Me.ListViewExtraneous.Location = New System.Drawing.Point(0, 0)
        Me.ListViewExtraneous.MultiSelect = False
        Me.ListViewExtraneous.Name = "ListViewExtraneous"
        Me.ListViewExtraneous.Size = New System.Drawing.Size(599, 177)
        Me.ListViewExtraneous.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.ListViewExtraneous, "Double-Click to add comments. ")
        Me.ListViewExtraneous.UseCompatibleStateImageBehavior = False
        Me.ListViewExtraneous.View = System.Windows.Forms.View.Details
        '
        'ColumnHeaderExtraneous
        '
        Me.ColumnHeaderExtraneous.Text = "Relative Folder Path"
        Me.ColumnHeaderExtraneous.Width = 200
        '
        'TabPageInvalidFolderNames
        '
        Me.TabPageInvalidFolderNames.Controls.Add(Me.ListViewInvalidFolderNames)
        Me.TabPageInvalidFolderNames.Location = New System.Drawing.Point(4, 22)
        Me.TabPageInvalidFolderNames.Name = "TabPageInvalidFolderNames"
        Me.TabPageInvalidFolderNames.Size = New System.Drawing.Size(599, 177)
        Me.TabPageInvalidFolderNames.TabIndex = 2
        Me.TabPageInvalidFolderNames.Text = "Invalid Folder Names"
        '
        'ListViewInvalidFolderNames
        '
        Me.ListViewInvalidFolderNames.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderFolderName, Me.ColumnHeaderErrorMessage})
        Me.ListViewInvalidFolderNames.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListViewInvalidFolderNames.FullRowSelect = True
        Me.ListViewInvalidFolderNames.GridLines = True
        Me.ListViewInvalidFolderNames.Location = New System.Drawing.Point(0, 0)
        Me.ListViewInvalidFolderNames.MultiSelect = False
        Me.ListViewInvalidFolderNames.Name = "ListViewInvalidFolderNames"
        Me.ListViewInvalidFolderNames.Size = New System.Drawing.Size(599, 177)
        Me.ListViewInvalidFolderNames.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.ListViewInvalidFolderNames, "Double-Click to add comments. ")
        Me.ListViewInvalidFolderNames.UseCompatibleStateImageBehavior = False
        Me.ListViewInvalidFolderNames.View = System.Windows.Forms.View.Details
        '
        'ColumnHeaderFolderName
        '
        Me.ColumnHeaderFolderName.Text = "Relative Folder Path"
        Me.ColumnHeaderFolderName.Width = 200
        '
        'ColumnHeaderErrorMessage
        '
        Me.ColumnHeaderErrorMessage.Text = "Status"
        Me.ColumnHeaderErrorMessage.Width = 200
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Splitter1)
        Me.Panel1.Controls.Add(Me.TreeViewProject)
        Me.Panel1.Controls.Add(Me.TreeViewFolderTemplate)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(607, 304)
        Me.Panel1.TabIndex = 0
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(240, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 304)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'TreeViewProject
        '
        Me.TreeViewProject.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeViewProject.Location = New System.Drawing.Point(240, 0)
        Me.TreeViewProject.Name = "TreeViewProject"
        Me.TreeViewProject.Size = New System.Drawing.Size(367, 304)
        Me.TreeViewProject.TabIndex = 1
        '
        'TreeViewFolderTemplate
        '
        Me.TreeViewFolderTemplate.BackColor = System.Drawing.SystemColors.Window
        Me.TreeViewFolderTemplate.Dock = System.Windows.Forms.DockStyle.Left
        Me.TreeViewFolderTemplate.Location = New System.Drawing.Point(0, 0)
        Me.TreeViewFolderTemplate.Name = "TreeViewFolderTemplate"
        Me.TreeViewFolderTemplate.Size = New System.Drawing.Size(240, 304)
        Me.TreeViewFolderTemplate.TabIndex = 0
        '
        'TabPageDrawingFiles
        '
        Me.TabPageDrawingFiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPageDrawingFiles.Controls.Add(Me.TabControlMicroStation)
        Me.TabPageDrawingFiles.Location = New System.Drawing.Point(4, 25)
        Me.TabPageDrawingFiles.Name = "TabPageDrawingFiles"
        Me.TabPageDrawingFiles.Size = New System.Drawing.Size(609, 509)
        Me.TabPageDrawingFiles.TabIndex = 2
        Me.TabPageDrawingFiles.Text = "Drawing Files"
        Me.TabPageDrawingFiles.UseVisualStyleBackColor = True
        '
        'TabControlMicroStation
        '
        Me.TabControlMicroStation.Controls.Add(Me.TabPageInvalidFilenames)
        Me.TabControlMicroStation.Controls.Add(Me.TabPageQaulityControlReports)
        Me.TabControlMicroStation.Controls.Add(Me.TabPageCriticalFileReport)
        Me.TabControlMicroStation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlMicroStation.Location = New System.Drawing.Point(0, 0)
        Me.TabControlMicroStation.Name = "TabControlMicroStation"
        Me.TabControlMicroStation.SelectedIndex = 0
        Me.TabControlMicroStation.Size = New System.Drawing.Size(607, 507)
        Me.TabControlMicroStation.TabIndex = 1
        '
        'TabPageInvalidFilenames
        '
        Me.TabPageInvalidFilenames.Controls.Add(Me.ListViewDrawingFileNamesAll)
        Me.TabPageInvalidFilenames.Controls.Add(Me.ListViewDrawingFileNames)
        Me.TabPageInvalidFilenames.Controls.Add(Me.CheckBoxMSShowAll)
        Me.TabPageInvalidFilenames.Location = New System.Drawing.Point(4, 22)
        Me.TabPageInvalidFilenames.Name = "TabPageInvalidFilenames"
        Me.TabPageInvalidFilenames.Size = New System.Drawing.Size(599, 481)
        Me.TabPageInvalidFilenames.TabIndex = 0
        Me.TabPageInvalidFilenames.Text = "Non-Standard File Names"
        '
        'ListViewDrawingFileNamesAll
        '
        Me.ListViewDrawingFileNamesAll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader86, Me.ColumnHeader12, Me.ColumnHeader79, Me.ColumnHeader106})
        Me.ListViewDrawingFileNamesAll.ContextMenu = Me.ContextMenu1
        Me.ListViewDrawingFileNamesAll.FullRowSelect = True
        Me.ListViewDrawingFileNamesAll.GridLines = True
        Me.ListViewDrawingFileNamesAll.Location = New System.Drawing.Point(24, 80)
        Me.ListViewDrawingFileNamesAll.Name = "ListViewDrawingFileNamesAll"
        Me.ListViewDrawingFileNamesAll.Size = New System.Drawing.Size(464, 280)
        Me.ListViewDrawingFileNamesAll.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.ListViewDrawingFileNamesAll, "Double-Click to add comments. Right-Click for options.")
        Me.ListViewDrawingFileNamesAll.UseCompatibleStateImageBehavior = False
        Me.ListViewDrawingFileNamesAll.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Filename"
        Me.ColumnHeader11.Width = 166
        '
        'ColumnHeader86
        '
        Me.ColumnHeader86.Text = "Type"
        Me.ColumnHeader86.Width = 39
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Relative Folder Path"
        Me.ColumnHeader12.Width = 175
        '
        'ColumnHeader79
        '
        Me.ColumnHeader79.Text = "Status"
        Me.ColumnHeader79.Width = 400
        '
        'ColumnHeader106
        '
        Me.ColumnHeader106.Text = "Matched Name(s)"
        Me.ColumnHeader106.Width = 100
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemOpenFile, Me.MenuItemOpenFolder, Me.MenuItemSeparatorReload, Me.MenuItemComment, Me.MenuItem5, Me.MenuItemReloadData})
        '
        'MenuItemOpenFile
        '
        Me.MenuItemOpenFile.Index = 0
        Me.MenuItemOpenFile.Text = "&Open File"
        '
        'MenuItemOpenFolder
        '
        Me.MenuItemOpenFolder.Index = 1
        Me.MenuItemOpenFolder.Text = "Open &Folder"
        '
        'MenuItemSeparatorReload
        '
        Me.MenuItemSeparatorReload.Index = 2
        Me.MenuItemSeparatorReload.Text = "-"
        '
        'MenuItemComment
        '
        Me.MenuItemComment.Index = 3
        Me.MenuItemComment.Text = "&Comment"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.Text = "-"
        '
        'MenuItemReloadData
        '
        Me.MenuItemReloadData.Index = 5
        Me.MenuItemReloadData.Text = "&Reload Data"
        '
        'ListViewDrawingFileNames
        '
        Me.ListViewDrawingFileNames.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderMSFileName, Me.ColumnHeaderMSType, Me.ColumnHeaderMSFolderName, Me.ColumnHeaderMSStatus, Me.ColumnHeader107})
        Me.ListViewDrawingFileNames.ContextMenu = Me.ContextMenu1
        Me.ListViewDrawingFileNames.FullRowSelect = True
        Me.ListViewDrawingFileNames.GridLines = True
        Me.ListViewDrawingFileNames.Location = New System.Drawing.Point(10, 15)
        Me.ListViewDrawingFileNames.Name = "ListViewDrawingFileNames"
        Me.ListViewDrawingFileNames.Size = New System.Drawing.Size(464, 280)
        Me.ListViewDrawingFileNames.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.ListViewDrawingFileNames, "Right-Click for options.")
        Me.ListViewDrawingFileNames.UseCompatibleStateImageBehavior = False
        Me.ListViewDrawingFileNames.View = System.Windows.Forms.View.Details
        '
        'ColumnHeaderMSFileName
        '
        Me.ColumnHeaderMSFileName.Text = "Filename"
        Me.ColumnHeaderMSFileName.Width = 166
        '
        'ColumnHeaderMSType
        '
        Me.ColumnHeaderMSType.Text = "Type"
        Me.ColumnHeaderMSType.Width = 39
        '
        'ColumnHeaderMSFolderName
        '
        Me.ColumnHeaderMSFolderName.Text = "Relative Folder Path"
        Me.ColumnHeaderMSFolderName.Width = 175
        '
        'ColumnHeaderMSStatus
        '
        Me.ColumnHeaderMSStatus.Text = "Status"
        Me.ColumnHeaderMSStatus.Width = 400
        '
        'ColumnHeader107
        '
        Me.ColumnHeader107.Text = "Matched Name(s)"
        Me.ColumnHeader107.Width = 100
        '
        'CheckBoxMSShowAll
        '
        Me.CheckBoxMSShowAll.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CheckBoxMSShowAll.Location = New System.Drawing.Point(0, 465)
        Me.CheckBoxMSShowAll.Name = "CheckBoxMSShowAll"
        Me.CheckBoxMSShowAll.Size = New System.Drawing.Size(599, 16)
        Me.CheckBoxMSShowAll.TabIndex = 6
        Me.CheckBoxMSShowAll.Text = "Show All Files"
        '
        'TabPageQaulityControlReports
        '
        Me.TabPageQaulityControlReports.Controls.Add(Me.ListViewQCReport)
        Me.TabPageQaulityControlReports.Controls.Add(Me.ComboBoxQCFileList)
        Me.TabPageQaulityControlReports.Location = New System.Drawing.Point(4, 22)
        Me.TabPageQaulityControlReports.Name = "TabPageQaulityControlReports"
        Me.TabPageQaulityControlReports.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageQaulityControlReports.Size = New System.Drawing.Size(599, 481)
        Me.TabPageQaulityControlReports.TabIndex = 3
        Me.TabPageQaulityControlReports.Text = "Quality Control Reports"
        Me.TabPageQaulityControlReports.UseVisualStyleBackColor = True
        '
        'ListViewQCReport
        '
        Me.ListViewQCReport.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderQCFilename, Me.ColumnHeaderQCType, Me.ColumnHeaderQCFolderPath, Me.ColumnHeaderQCCritical, Me.ColumnHeaderQCPercentCompliance, Me.ColumnHeaderQCDateTime, Me.ColumnHeaderQCUser, Me.ColumnHeaderRuleFile, Me.ColumnHeaderQCStatus})
        Me.ListViewQCReport.ContextMenu = Me.ContextMenu1
        Me.ListViewQCReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListViewQCReport.FullRowSelect = True
        Me.ListViewQCReport.GridLines = True
        Me.ListViewQCReport.Location = New System.Drawing.Point(3, 24)
        Me.ListViewQCReport.MultiSelect = False
        Me.ListViewQCReport.Name = "ListViewQCReport"
        Me.ListViewQCReport.Size = New System.Drawing.Size(593, 454)
        Me.ListViewQCReport.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.ListViewQCReport, "Double-Click to add comments. Right-Click for options.")
        Me.ListViewQCReport.UseCompatibleStateImageBehavior = False
        Me.ListViewQCReport.View = System.Windows.Forms.View.Details
        '
        'ColumnHeaderQCFilename
        '
        Me.ColumnHeaderQCFilename.Text = "File Name"
        Me.ColumnHeaderQCFilename.Width = 100
        '
        'ColumnHeaderQCType
        '
        Me.ColumnHeaderQCType.Text = "Type"
        Me.ColumnHeaderQCType.Width = 39
        '
        'ColumnHeaderQCFolderPath
        '
        Me.ColumnHeaderQCFolderPath.Text = "Folder Path"
        Me.ColumnHeaderQCFolderPath.Width = 175
        '
        'ColumnHeaderQCCritical
        '
        Me.ColumnHeaderQCCritical.Text = "Critical"
        Me.ColumnHeaderQCCritical.Width = 50
        '
        'ColumnHeaderQCPercentCompliance
        '
        Me.ColumnHeaderQCPercentCompliance.Text = "Compliance"
        Me.ColumnHeaderQCPercentCompliance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeaderQCPercentCompliance.Width = 71
        '
        'ColumnHeaderQCDateTime
        '
        Me.ColumnHeaderQCDateTime.Text = "Date Time"
        Me.ColumnHeaderQCDateTime.Width = 131
        '
        'ColumnHeaderQCUser
        '
        Me.ColumnHeaderQCUser.Text = "User ID"
        Me.ColumnHeaderQCUser.Width = 65
        '
        'ColumnHeaderRuleFile
        '
        Me.ColumnHeaderRuleFile.Text = "Rule File"
        '
        'ColumnHeaderQCStatus
        '
        Me.ColumnHeaderQCStatus.Text = "Status"
        Me.ColumnHeaderQCStatus.Width = 400
        '
        'ComboBoxQCFileList
        '
        Me.ComboBoxQCFileList.Dock = System.Windows.Forms.DockStyle.Top
        Me.ComboBoxQCFileList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxQCFileList.Location = New System.Drawing.Point(3, 3)
        Me.ComboBoxQCFileList.Name = "ComboBoxQCFileList"
        Me.ComboBoxQCFileList.Size = New System.Drawing.Size(593, 21)
        Me.ComboBoxQCFileList.TabIndex = 2
        '
        'TabPageCriticalFileReport
        '
        Me.TabPageCriticalFileReport.Controls.Add(Me.ListViewCriticalFileReport)
        Me.TabPageCriticalFileReport.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCriticalFileReport.Name = "TabPageCriticalFileReport"
        Me.TabPageCriticalFileReport.Size = New System.Drawing.Size(599, 481)
        Me.TabPageCriticalFileReport.TabIndex = 2
        Me.TabPageCriticalFileReport.Text = "Critical File Report"
        '
        'ListViewCriticalFileReport
        '
        Me.ListViewCriticalFileReport.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader44, Me.ColumnHeader88, Me.ColumnHeader45, Me.ColumnHeader46, Me.ColumnHeader122, Me.ColumnHeader123})
        Me.ListViewCriticalFileReport.ContextMenu = Me.ContextMenu1
        Me.ListViewCriticalFileReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListViewCriticalFileReport.FullRowSelect = True
        Me.ListViewCriticalFileReport.GridLines = True
        Me.ListViewCriticalFileReport.Location = New System.Drawing.Point(0, 0)
        Me.ListViewCriticalFileReport.Name = "ListViewCriticalFileReport"
        Me.ListViewCriticalFileReport.Size = New System.Drawing.Size(599, 481)
        Me.ListViewCriticalFileReport.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.ListViewCriticalFileReport, "Double-Click to add comments. Right-Click for options.")
        Me.ListViewCriticalFileReport.UseCompatibleStateImageBehavior = False
        Me.ListViewCriticalFileReport.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader44
        '
        Me.ColumnHeader44.Text = "Filename"
        Me.ColumnHeader44.Width = 157
        '
        'ColumnHeader88
        '
        Me.ColumnHeader88.Text = "Type"
        Me.ColumnHeader88.Width = 39
        '
        'ColumnHeader45
        '
        Me.ColumnHeader45.Text = "Relative Folder Path"
        Me.ColumnHeader45.Width = 175
        '
        'ColumnHeader46
        '
        Me.ColumnHeader46.Text = "Status"
        Me.ColumnHeader46.Width = 200
        '
        'ColumnHeader122
        '
        Me.ColumnHeader122.Text = "Matched File"
        Me.ColumnHeader122.Width = 90
        '
        'ColumnHeader123
        '
        Me.ColumnHeader123.Text = "Description"
        Me.ColumnHeader123.Width = 250
        '
        'TabPageProjectFiles
        '
        Me.TabPageProjectFiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPageProjectFiles.Controls.Add(Me.TabControlProjectFiles)
        Me.TabPageProjectFiles.Controls.Add(Me.CheckBoxShowAllFiles)
        Me.TabPageProjectFiles.Location = New System.Drawing.Point(4, 25)
        Me.TabPageProjectFiles.Name = "TabPageProjectFiles"
        Me.TabPageProjectFiles.Size = New System.Drawing.Size(609, 509)
        Me.TabPageProjectFiles.TabIndex = 1
        Me.TabPageProjectFiles.Text = "Project"
        Me.TabPageProjectFiles.UseVisualStyleBackColor = True
        '
        'TabControlProjectFiles
        '
        Me.TabControlProjectFiles.Controls.Add(Me.TabPageRequiredEDFiles)
        Me.TabControlProjectFiles.Controls.Add(Me.TabPageSheetNDX)
        Me.TabControlProjectFiles.Controls.Add(Me.TabPageDuplicateFileNames)
        Me.TabControlProjectFiles.Controls.Add(Me.TabPageInvalidFiles)
        Me.TabControlProjectFiles.Controls.Add(Me.TabPageDuplicateFileData)
        Me.TabControlProjectFiles.Controls.Add(Me.TabPageMiscellaneous)
        Me.TabControlProjectFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlProjectFiles.Location = New System.Drawing.Point(0, 0)
        Me.TabControlProjectFiles.Name = "TabControlProjectFiles"
        Me.TabControlProjectFiles.SelectedIndex = 0
        Me.TabControlProjectFiles.Size = New System.Drawing.Size(607, 491)
        Me.TabControlProjectFiles.TabIndex = 1
        '
        'TabPageRequiredEDFiles
        '
        Me.TabPageRequiredEDFiles.Controls.Add(Me.ListViewRequiredEDFiles)
        Me.TabPageRequiredEDFiles.Location = New System.Drawing.Point(4, 22)
        Me.TabPageRequiredEDFiles.Name = "TabPageRequiredEDFiles"
        Me.TabPageRequiredEDFiles.Size = New System.Drawing.Size(599, 465)
        Me.TabPageRequiredEDFiles.TabIndex = 3
        Me.TabPageRequiredEDFiles.Text = "Required Files"
        '
        'ListViewRequiredEDFiles
        '
        Me.ListViewRequiredEDFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader28, Me.ColumnHeader85, Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader43, Me.ColumnHeader31})
        Me.ListViewRequiredEDFiles.ContextMenu = Me.ContextMenu1
        Me.ListViewRequiredEDFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListViewRequiredEDFiles.FullRowSelect = True
        Me.ListViewRequiredEDFiles.GridLines = True
        Me.ListViewRequiredEDFiles.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1})
        Me.ListViewRequiredEDFiles.Location = New System.Drawing.Point(0, 0)
        Me.ListViewRequiredEDFiles.MultiSelect = False
        Me.ListViewRequiredEDFiles.Name = "ListViewRequiredEDFiles"
        Me.ListViewRequiredEDFiles.Size = New System.Drawing.Size(599, 465)
        Me.ListViewRequiredEDFiles.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.ListViewRequiredEDFiles, "Double-Click to add comments. Right-Click for options.")
        Me.ListViewRequiredEDFiles.UseCompatibleStateImageBehavior = False
        Me.ListViewRequiredEDFiles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "File Name"
        Me.ColumnHeader28.Width = 150
        '
        'ColumnHeader85
        '
        Me.ColumnHeader85.Text = "Type"
        Me.ColumnHeader85.Width = 39
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "Relative Folder Path"
        Me.ColumnHeader29.Width = 175
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "Size"
        Me.ColumnHeader30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader30.Width = 65
        '
        'ColumnHeader43
        '
        Me.ColumnHeader43.Text = "Modified Date"
        Me.ColumnHeader43.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader43.Width = 135
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "Status"
        Me.ColumnHeader31.Width = 400
        '
        'TabPageSheetNDX
        '
        Me.TabPageSheetNDX.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabPageSheetNDX.Controls.Add(Me.ListViewSheetNDX)
        Me.TabPageSheetNDX.Controls.Add(Me.ListViewSheetNDXAll)
        Me.TabPageSheetNDX.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSheetNDX.Name = "TabPageSheetNDX"
        Me.TabPageSheetNDX.Size = New System.Drawing.Size(599, 465)
        Me.TabPageSheetNDX.TabIndex = 5
        Me.TabPageSheetNDX.Text = "Sheetndx##.htm"
        Me.TabPageSheetNDX.Visible = False
        '
        'ListViewSheetNDX
        '
        Me.ListViewSheetNDX.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader59, Me.ColumnHeader70, Me.ColumnHeader71, Me.ColumnHeader72, Me.ColumnHeader73, Me.ColumnHeader74})
        Me.ListViewSheetNDX.ContextMenu = Me.ContextMenu1
        Me.ListViewSheetNDX.FullRowSelect = True
        Me.ListViewSheetNDX.GridLines = True
        Me.ListViewSheetNDX.Location = New System.Drawing.Point(30, 80)
        Me.ListViewSheetNDX.MultiSelect = False
        Me.ListViewSheetNDX.Name = "ListViewSheetNDX"
        Me.ListViewSheetNDX.Size = New System.Drawing.Size(464, 280)
        Me.ListViewSheetNDX.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.ListViewSheetNDX, "Double-Click to add comments. Right-Click for options.")
        Me.ListViewSheetNDX.UseCompatibleStateImageBehavior = False
        Me.ListViewSheetNDX.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader59
        '
        Me.ColumnHeader59.Text = "File Name"
        Me.ColumnHeader59.Width = 150
        '
        'ColumnHeader70
        '
        Me.ColumnHeader70.Text = "Type"
        Me.ColumnHeader70.Width = 39
        '
        'ColumnHeader71
        '
        Me.ColumnHeader71.Text = "Relative Folder Path"
        Me.ColumnHeader71.Width = 175
        '
        'ColumnHeader72
        '
        Me.ColumnHeader72.Text = "Size"
        Me.ColumnHeader72.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader72.Width = 65
        '
        'ColumnHeader73
        '
        Me.ColumnHeader73.Text = "Modified Date"
        Me.ColumnHeader73.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader73.Width = 135
        '
        'ColumnHeader74
        '
        Me.ColumnHeader74.Text = "SHA Code"
        Me.ColumnHeader74.Width = 350
        '
        'ListViewSheetNDXAll
        '
        Me.ListViewSheetNDXAll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader75, Me.ColumnHeader76, Me.ColumnHeader77, Me.ColumnHeader78, Me.ColumnHeader82, Me.ColumnHeader87})
        Me.ListViewSheetNDXAll.ContextMenu = Me.ContextMenu1
        Me.ListViewSheetNDXAll.FullRowSelect = True
        Me.ListViewSheetNDXAll.GridLines = True
        Me.ListViewSheetNDXAll.Location = New System.Drawing.Point(10, 15)
        Me.ListViewSheetNDXAll.MultiSelect = False
        Me.ListViewSheetNDXAll.Name = "ListViewSheetNDXAll"
        Me.ListViewSheetNDXAll.Size = New System.Drawing.Size(464, 280)
        Me.ListViewSheetNDXAll.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.ListViewSheetNDXAll, "Right-Click for options.")
        Me.ListViewSheetNDXAll.UseCompatibleStateImageBehavior = False
        Me.ListViewSheetNDXAll.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader75
        '
        Me.ColumnHeader75.Text = "File Name"
        Me.ColumnHeader75.Width = 150
        '
        'ColumnHeader76
        '
        Me.ColumnHeader76.Text = "Type"
        Me.ColumnHeader76.Width = 39
        '
        'ColumnHeader77
        '
        Me.ColumnHeader77.Text = "Relative Folder Path"
        Me.ColumnHeader77.Width = 175
        '
        'ColumnHeader78
        '
        Me.ColumnHeader78.Text = "Size"
        Me.ColumnHeader78.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader78.Width = 65
        '
        'ColumnHeader82
        '
        Me.ColumnHeader82.Text = "Modified Date"
        Me.ColumnHeader82.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader82.Width = 135
        '
        'ColumnHeader87
        '
        Me.ColumnHeader87.Text = "SHA Code"
        Me.ColumnHeader87.Width = 350
        '
        'TabPageDuplicateFileNames
        '
        Me.TabPageDuplicateFileNames.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabPageDuplicateFileNames.Controls.Add(Me.ListViewDuplicateFileNames)
        Me.TabPageDuplicateFileNames.Controls.Add(Me.ListViewDuplicateFileNamesAll)
        Me.TabPageDuplicateFileNames.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDuplicateFileNames.Name = "TabPageDuplicateFileNames"
        Me.TabPageDuplicateFileNames.Size = New System.Drawing.Size(599, 465)
        Me.TabPageDuplicateFileNames.TabIndex = 1
        Me.TabPageDuplicateFileNames.Text = "Duplicate Names"
        '
        'ListViewDuplicateFileNames
        '
        Me.ListViewDuplicateFileNames.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader83, Me.ColumnHeader9, Me.ColumnHeader61, Me.ColumnHeader66, Me.ColumnHeader10})
        Me.ListViewDuplicateFileNames.ContextMenu = Me.ContextMenu1
        Me.ListViewDuplicateFileNames.FullRowSelect = True
        Me.ListViewDuplicateFileNames.GridLines = True
        Me.ListViewDuplicateFileNames.Location = New System.Drawing.Point(30, 80)
        Me.ListViewDuplicateFileNames.MultiSelect = False
        Me.ListViewDuplicateFileNames.Name = "ListViewDuplicateFileNames"
        Me.ListViewDuplicateFileNames.Size = New System.Drawing.Size(464, 280)
        Me.ListViewDuplicateFileNames.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.ListViewDuplicateFileNames, "Double-Click to add comments. Right-Click for options.")
        Me.ListViewDuplicateFileNames.UseCompatibleStateImageBehavior = False
        Me.ListViewDuplicateFileNames.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "File Name"
        Me.ColumnHeader8.Width = 150
        '
        'ColumnHeader83
        '
        Me.ColumnHeader83.Text = "Type"
        Me.ColumnHeader83.Width = 39
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Relative Folder Path"
        Me.ColumnHeader9.Width = 175
        '
        'ColumnHeader61
        '
        Me.ColumnHeader61.Text = "Size"
        Me.ColumnHeader61.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader61.Width = 65
        '
        'ColumnHeader66
        '
        Me.ColumnHeader66.Text = "Modified Date"
        Me.ColumnHeader66.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader66.Width = 135
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "SHA Code"
        Me.ColumnHeader10.Width = 350
        '
        'ListViewDuplicateFileNamesAll
        '
        Me.ListViewDuplicateFileNamesAll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderFileName1, Me.ColumnHeader84, Me.ColumnHeaderFolderPath1, Me.ColumnHeaderSize1, Me.ColumnHeader67, Me.ColumnHeaderSHA1Code})
        Me.ListViewDuplicateFileNamesAll.ContextMenu = Me.ContextMenu1
        Me.ListViewDuplicateFileNamesAll.FullRowSelect = True
        Me.ListViewDuplicateFileNamesAll.GridLines = True
        Me.ListViewDuplicateFileNamesAll.Location = New System.Drawing.Point(10, 15)
        Me.ListViewDuplicateFileNamesAll.MultiSelect = False
        Me.ListViewDuplicateFileNamesAll.Name = "ListViewDuplicateFileNamesAll"
        Me.ListViewDuplicateFileNamesAll.Size = New System.Drawing.Size(464, 280)
        Me.ListViewDuplicateFileNamesAll.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.ListViewDuplicateFileNamesAll, "Right-Click for options.")
        Me.ListViewDuplicateFileNamesAll.UseCompatibleStateImageBehavior = False
        Me.ListViewDuplicateFileNamesAll.View = System.Windows.Forms.View.Details
        '
        'ColumnHeaderFileName1
        '
        Me.ColumnHeaderFileName1.Text = "File Name"
        Me.ColumnHeaderFileName1.Width = 150
        '
        'ColumnHeader84
        '
        Me.ColumnHeader84.Text = "Type"
        Me.ColumnHeader84.Width = 39
        '
        'ColumnHeaderFolderPath1
        '
        Me.ColumnHeaderFolderPath1.Text = "Relative Folder Path"
        Me.ColumnHeaderFolderPath1.Width = 175
        '
        'ColumnHeaderSize1
        '
        Me.ColumnHeaderSize1.Text = "Size"
        Me.ColumnHeaderSize1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeaderSize1.Width = 65
        '
        'ColumnHeader67
        '
        Me.ColumnHeader67.Text = "Modified Date"
        Me.ColumnHeader67.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader67.Width = 135
        '
        'ColumnHeaderSHA1Code
        '
        Me.ColumnHeaderSHA1Code.Text = "SHA Code"
        Me.ColumnHeaderSHA1Code.Width = 350
        '
        'TabPageInvalidFiles
        '
        Me.TabPageInvalidFiles.Controls.Add(Me.ListViewProjectFilesAll)
        Me.TabPageInvalidFiles.Controls.Add(Me.ListViewProjectFiles)
        Me.TabPageInvalidFiles.Location = New System.Drawing.Point(4, 22)
        Me.TabPageInvalidFiles.Name = "TabPageInvalidFiles"
        Me.TabPageInvalidFiles.Size = New System.Drawing.Size(599, 465)
        Me.TabPageInvalidFiles.TabIndex = 0
        Me.TabPageInvalidFiles.Text = "Invalid Files/Names"
        '
        'ListViewProjectFilesAll
        '
        Me.ListViewProjectFilesAll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader65, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader64, Me.ColumnHeader4})
        Me.ListViewProjectFilesAll.ContextMenu = Me.ContextMenu1
        Me.ListViewProjectFilesAll.FullRowSelect = True
        Me.ListViewProjectFilesAll.GridLines = True
        Me.ListViewProjectFilesAll.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem2})
        Me.ListViewProjectFilesAll.Location = New System.Drawing.Point(30, 80)
        Me.ListViewProjectFilesAll.MultiSelect = False
        Me.ListViewProjectFilesAll.Name = "ListViewProjectFilesAll"
        Me.ListViewProjectFilesAll.Size = New System.Drawing.Size(464, 280)
        Me.ListViewProjectFilesAll.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.ListViewProjectFilesAll, "Double-Click to add comments. Right-Click for options.")
        Me.ListViewProjectFilesAll.UseCompatibleStateImageBehavior = False
        Me.ListViewProjectFilesAll.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "File Name"
        Me.ColumnHeader1.Width = 150
        '
        'ColumnHeader65
        '
        Me.ColumnHeader65.Text = "Type"
        Me.ColumnHeader65.Width = 39
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Relative Folder Path"
        Me.ColumnHeader2.Width = 175
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Size"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 65
        '
        'ColumnHeader64
        '
        Me.ColumnHeader64.Text = "Modified Date"
        Me.ColumnHeader64.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader64.Width = 135
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Status"
        Me.ColumnHeader4.Width = 400
        '
        'ListViewProjectFiles
        '
        Me.ListViewProjectFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderFileName, Me.ColumnHeaderType, Me.ColumnHeaderFolderPath, Me.ColumnHeaderFileSize, Me.ColumnHeaderModDate, Me.ColumnHeaderErrorMessage1})
        Me.ListViewProjectFiles.ContextMenu = Me.ContextMenu1
        Me.ListViewProjectFiles.FullRowSelect = True
        Me.ListViewProjectFiles.GridLines = True
        Me.ListViewProjectFiles.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem3})
        Me.ListViewProjectFiles.Location = New System.Drawing.Point(10, 15)
        Me.ListViewProjectFiles.MultiSelect = False
        Me.ListViewProjectFiles.Name = "ListViewProjectFiles"
        Me.ListViewProjectFiles.Size = New System.Drawing.Size(464, 280)
        Me.ListViewProjectFiles.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.ListViewProjectFiles, "Right-Click for options.")
        Me.ListViewProjectFiles.UseCompatibleStateImageBehavior = False
        Me.ListViewProjectFiles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeaderFileName
        '
        Me.ColumnHeaderFileName.Text = "File Name"
        Me.ColumnHeaderFileName.Width = 150
        '
        'ColumnHeaderType
        '
        Me.ColumnHeaderType.Text = "Type"
        Me.ColumnHeaderType.Width = 39
        '
        'ColumnHeaderFolderPath
        '
        Me.ColumnHeaderFolderPath.Text = "Relative Folder Path"
        Me.ColumnHeaderFolderPath.Width = 175
        '
        'ColumnHeaderFileSize
        '
        Me.ColumnHeaderFileSize.Text = "Size"
        Me.ColumnHeaderFileSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeaderFileSize.Width = 65
        '
        'ColumnHeaderModDate
        '
        Me.ColumnHeaderModDate.Text = "Modified Date"
        Me.ColumnHeaderModDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeaderModDate.Width = 135
        '
        'ColumnHeaderErrorMessage1
        '
        Me.ColumnHeaderErrorMessage1.Text = "Status"
        Me.ColumnHeaderErrorMessage1.Width = 400
        '
        'TabPageDuplicateFileData
        '
        Me.TabPageDuplicateFileData.Controls.Add(Me.ListViewDuplicateFileData)
        Me.TabPageDuplicateFileData.Controls.Add(Me.ListViewDuplicateFileDataAll)
        Me.TabPageDuplicateFileData.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDuplicateFileData.Name = "TabPageDuplicateFileData"
        Me.TabPageDuplicateFileData.Size = New System.Drawing.Size(599, 465)
        Me.TabPageDuplicateFileData.TabIndex = 2
        Me.TabPageDuplicateFileData.Text = "Duplicate Data"
        '
        'ListViewDuplicateFileData
        '
        Me.ListViewDuplicateFileData.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader80, Me.ColumnHeader6, Me.ColumnHeader62, Me.ColumnHeader68, Me.ColumnHeader7})
        Me.ListViewDuplicateFileData.ContextMenu = Me.ContextMenu1
        Me.ListViewDuplicateFileData.FullRowSelect = True
        Me.ListViewDuplicateFileData.GridLines = True
        Me.ListViewDuplicateFileData.Location = New System.Drawing.Point(30, 80)
        Me.ListViewDuplicateFileData.MultiSelect = False
        Me.ListViewDuplicateFileData.Name = "ListViewDuplicateFileData"
        Me.ListViewDuplicateFileData.Size = New System.Drawing.Size(464, 280)
        Me.ListViewDuplicateFileData.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.ListViewDuplicateFileData, "Double-Click to add comments. Right-Click for options.")
        Me.ListViewDuplicateFileData.UseCompatibleStateImageBehavior = False
        Me.ListViewDuplicateFileData.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "File Name"
        Me.ColumnHeader5.Width = 150
        '
        'ColumnHeader80
        '
        Me.ColumnHeader80.Text = "Type"
        Me.ColumnHeader80.Width = 39
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Relative Folder Path"
        Me.ColumnHeader6.Width = 175
        '
        'ColumnHeader62
        '
        Me.ColumnHeader62.Text = "Size"
        Me.ColumnHeader62.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader62.Width = 65
        '
        'ColumnHeader68
        '
        Me.ColumnHeader68.Text = "Modified Date"
        Me.ColumnHeader68.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader68.Width = 135
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "SHA Code"
        Me.ColumnHeader7.Width = 350
        '
        'ListViewDuplicateFileDataAll
        '
        Me.ListViewDuplicateFileDataAll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderFileName2, Me.ColumnHeader81, Me.ColumnHeaderFolderPath2, Me.ColumnHeader63, Me.ColumnHeader69, Me.ColumnHeaderSHACode2})
        Me.ListViewDuplicateFileDataAll.ContextMenu = Me.ContextMenu1
        Me.ListViewDuplicateFileDataAll.FullRowSelect = True
        Me.ListViewDuplicateFileDataAll.GridLines = True
        Me.ListViewDuplicateFileDataAll.Location = New System.Drawing.Point(10, 15)
        Me.ListViewDuplicateFileDataAll.MultiSelect = False
        Me.ListViewDuplicateFileDataAll.Name = "ListViewDuplicateFileDataAll"
        Me.ListViewDuplicateFileDataAll.Size = New System.Drawing.Size(464, 280)
        Me.ListViewDuplicateFileDataAll.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.ListViewDuplicateFileDataAll, "Right-Click for options.")
        Me.ListViewDuplicateFileDataAll.UseCompatibleStateImageBehavior = False
        Me.ListViewDuplicateFileDataAll.View = System.Windows.Forms.View.Details
        '
        'ColumnHeaderFileName2
        '
        Me.ColumnHeaderFileName2.Text = "File Name"
        Me.ColumnHeaderFileName2.Width = 150
        '
        'ColumnHeader81
        '
        Me.ColumnHeader81.Text = "Type"
        Me.ColumnHeader81.Width = 39
        '
        'ColumnHeaderFolderPath2
        '
        Me.ColumnHeaderFolderPath2.Text = "Relative Folder Path"
        Me.ColumnHeaderFolderPath2.Width = 175
        '
        'ColumnHeader63
        '
        Me.ColumnHeader63.Text = "Size"
        Me.ColumnHeader63.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader63.Width = 65
        '
        'ColumnHeader69
        '
        Me.ColumnHeader69.Text = "Modified Date"
        Me.ColumnHeader69.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader69.Width = 135
        '
        'ColumnHeaderSHACode2
        '
        Me.ColumnHeaderSHACode2.Text = "SHA Code"
        Me.ColumnHeaderSHACode2.Width = 350
        '
        'TabPageMiscellaneous
        '
        Me.TabPageMiscellaneous.Controls.Add(Me.ListViewMiscellaneous)
        Me.TabPageMiscellaneous.Location = New System.Drawing.Point(4, 22)
        Me.TabPageMiscellaneous.Name = "TabPageMiscellaneous"
        Me.TabPageMiscellaneous.Size = New System.Drawing.Size(599, 465)
        Me.TabPageMiscellaneous.TabIndex = 4
        Me.TabPageMiscellaneous.Text = "Miscellaneous "
        '
        'ListViewMiscellaneous
        '
        Me.ListViewMiscellaneous.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader37, Me.ColumnHeader41, Me.ColumnHeader38, Me.ColumnHeader39, Me.ColumnHeader42, Me.ColumnHeader40})
        Me.ListViewMiscellaneous.ContextMenu = Me.ContextMenu1
        Me.ListViewMiscellaneous.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListViewMiscellaneous.FullRowSelect = True
        Me.ListViewMiscellaneous.GridLines = True
        Me.ListViewMiscellaneous.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem4})
        Me.ListViewMiscellaneous.Location = New System.Drawing.Point(0, 0)
        Me.ListViewMiscellaneous.MultiSelect = False
        Me.ListViewMiscellaneous.Name = "ListViewMiscellaneous"
        Me.ListViewMiscellaneous.Size = New System.Drawing.Size(599, 465)
        Me.ListViewMiscellaneous.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.ListViewMiscellaneous, "Double-Click to add comments. Right-Click for options.")
        Me.ListViewMiscellaneous.UseCompatibleStateImageBehavior = False
        Me.ListViewMiscellaneous.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader37
        '
        Me.ColumnHeader37.Text = "File Name"
        Me.ColumnHeader37.Width = 150
        '
        'ColumnHeader41
        '
        Me.ColumnHeader41.Text = "Type"
        Me.ColumnHeader41.Width = 39
        '
        'ColumnHeader38
        '
        Me.ColumnHeader38.Text = "Relative Folder Path"
        Me.ColumnHeader38.Width = 175
        '
        'ColumnHeader39
        '
        Me.ColumnHeader39.Text = "Size"
        Me.ColumnHeader39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader39.Width = 65
        '
        'ColumnHeader42
        '
        Me.ColumnHeader42.Text = "Modified Date"
        Me.ColumnHeader42.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader42.Width = 135
        '
        'ColumnHeader40
        '
        Me.ColumnHeader40.Text = "Status"
        Me.ColumnHeader40.Width = 400
        '
        'CheckBoxShowAllFiles
        '
        Me.CheckBoxShowAllFiles.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CheckBoxShowAllFiles.Location = New System.Drawing.Point(0, 491)
        Me.CheckBoxShowAllFiles.Name = "CheckBoxShowAllFiles"
        Me.CheckBoxShowAllFiles.Size = New System.Drawing.Size(607, 16)
        Me.CheckBoxShowAllFiles.TabIndex = 6
        Me.CheckBoxShowAllFiles.Text = "Show All Files"
        '
        'TabPageFileDistribution
        '
        Me.TabPageFileDistribution.AutoScroll = True
        Me.TabPageFileDistribution.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPageFileDistribution.Controls.Add(Me.Label5)
        Me.TabPageFileDistribution.Location = New System.Drawing.Point(4, 25)
        Me.TabPageFileDistribution.Name = "TabPageFileDistribution"
        Me.TabPageFileDistribution.Size = New System.Drawing.Size(609, 509)
        Me.TabPageFileDistribution.TabIndex = 6
        Me.TabPageFileDistribution.Text = "Distribution"
        Me.TabPageFileDistribution.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(552, 44)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "All controls on this tab page are generated programmatically."
        Me.Label5.Visible = False
        '
        'TabPagePeddsFiles
        '
        Me.TabPagePeddsFiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPagePeddsFiles.Controls.Add(Me.TabControlPeddsFiles)
        Me.TabPagePeddsFiles.Controls.Add(Me.CheckBoxPeddsShowAll)
        Me.TabPagePeddsFiles.Location = New System.Drawing.Point(4, 25)
        Me.TabPagePeddsFiles.Name = "TabPagePeddsFiles"
        Me.TabPagePeddsFiles.Size = New System.Drawing.Size(609, 509)
        Me.TabPagePeddsFiles.TabIndex = 3
        Me.TabPagePeddsFiles.Text = "Pedds"
        Me.TabPagePeddsFiles.UseVisualStyleBackColor = True
        '
        'TabControlPeddsFiles
        '
        Me.TabControlPeddsFiles.Controls.Add(Me.TabPageManifestFiles)
        Me.TabControlPeddsFiles.Controls.Add(Me.TabPageSignatureFiles)
        Me.TabControlPeddsFiles.Controls.Add(Me.TabPageDiskFiles)
        Me.TabControlPeddsFiles.Controls.Add(Me.TabPageIndexFiles)
        Me.TabControlPeddsFiles.Controls.Add(Me.TabPageNotSignedSealed)
        Me.TabControlPeddsFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPeddsFiles.Location = New System.Drawing.Point(0, 0)
        Me.TabControlPeddsFiles.Name = "TabControlPeddsFiles"
        Me.TabControlPeddsFiles.SelectedIndex = 0
        Me.TabControlPeddsFiles.Size = New System.Drawing.Size(607, 491)
        Me.TabControlPeddsFiles.TabIndex = 10
        '
        'TabPageManifestFiles
        '
        Me.TabPageManifestFiles.Controls.Add(Me.ListViewPedds)
        Me.TabPageManifestFiles.Controls.Add(Me.ListViewPeddsAll)
        Me.TabPageManifestFiles.Location = New System.Drawing.Point(4, 22)
        Me.TabPageManifestFiles.Name = "TabPageManifestFiles"
        Me.TabPageManifestFiles.Size = New System.Drawing.Size(599, 465)
        Me.TabPageManifestFiles.TabIndex = 0
        Me.TabPageManifestFiles.Text = "Manifest Files"
        '
        'ListViewPedds
        '
        Me.ListViewPedds.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader13, Me.ColumnHeader97, Me.ColumnHeader14, Me.ColumnHeader15})
        Me.ListViewPedds.ContextMenu = Me.ContextMenu1
        Me.ListViewPedds.FullRowSelect = True
        Me.ListViewPedds.GridLines = True
        Me.ListViewPedds.Location = New System.Drawing.Point(30, 80)
        Me.ListViewPedds.Name = "ListViewPedds"
        Me.ListViewPedds.Size = New System.Drawing.Size(464, 280)
        Me.ListViewPedds.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.ListViewPedds, "Double-Click to add comments. Right-Click for options.")
        Me.ListViewPedds.UseCompatibleStateImageBehavior = False
        Me.ListViewPedds.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "File Name"
        Me.ColumnHeader13.Width = 150
        '
        'ColumnHeader97
        '
        Me.ColumnHeader97.Text = "Type"
        Me.ColumnHeader97.Width = 39
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Relative Folder Path"
        Me.ColumnHeader14.Width = 175
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Status"
        Me.ColumnHeader15.Width = 400
        '
        'ListViewPeddsAll
        '
        Me.ListViewPeddsAll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderPeddsFileName, Me.ColumnHeaderPeddsFileType, Me.ColumnHeaderPeddsFolderPath, Me.ColumnHeaderPeddsStatus})
        Me.ListViewPeddsAll.ContextMenu = Me.ContextMenu1
        Me.ListViewPeddsAll.FullRowSelect = True
        Me.ListViewPeddsAll.GridLines = True
        Me.ListViewPeddsAll.Location = New System.Drawing.Point(10, 15)
        Me.ListViewPeddsAll.Name = "ListViewPeddsAll"
        Me.ListViewPeddsAll.Size = New System.Drawing.Size(464, 280)
        Me.ListViewPeddsAll.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.ListViewPeddsAll, "Right-Click for options.")
        Me.ListViewPeddsAll.UseCompatibleStateImageBehavior = False
        Me.ListViewPeddsAll.View = System.Windows.Forms.View.Details
        '
        'ColumnHeaderPeddsFileName
        '
        Me.ColumnHeaderPeddsFileName.Text = "File Name"
        Me.ColumnHeaderPeddsFileName.Width = 150
        '
        'ColumnHeaderPeddsFileType
        '
        Me.ColumnHeaderPeddsFileType.Text = "Type"
        Me.ColumnHeaderPeddsFileType.Width = 39
        '
        'ColumnHeaderPeddsFolderPath
        '
        Me.ColumnHeaderPeddsFolderPath.Text = "Relative Folder Path"
        Me.ColumnHeaderPeddsFolderPath.Width = 175
        '
        'ColumnHeaderPeddsStatus
        '
        Me.ColumnHeaderPeddsStatus.Text = "Status"
        Me.ColumnHeaderPeddsStatus.Width = 400
        '
        'TabPageSignatureFiles
        '
        Me.TabPageSignatureFiles.Controls.Add(Me.ListViewSignatureFiles)
        Me.TabPageSignatureFiles.Controls.Add(Me.ListViewSignatureFilesAll)
        Me.TabPageSignatureFiles.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSignatureFiles.Name = "TabPageSignatureFiles"
        Me.TabPageSignatureFiles.Size = New System.Drawing.Size(599, 465)
        Me.TabPageSignatureFiles.TabIndex = 1
        Me.TabPageSignatureFiles.Text = "Signature Files"
        '
        'ListViewSignatureFiles
        '
        Me.ListViewSignatureFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader19, Me.ColumnHeader95, Me.ColumnHeader20, Me.ColumnHeader21})
        Me.ListViewSignatureFiles.ContextMenu = Me.ContextMenu1
        Me.ListViewSignatureFiles.FullRowSelect = True
        Me.ListViewSignatureFiles.GridLines = True
        Me.ListViewSignatureFiles.Location = New System.Drawing.Point(30, 80)
        Me.ListViewSignatureFiles.Name = "ListViewSignatureFiles"
        Me.ListViewSignatureFiles.Size = New System.Drawing.Size(464, 280)
        Me.ListViewSignatureFiles.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.ListViewSignatureFiles, "Double-Click to add comments. Right-Click for options.")
        Me.ListViewSignatureFiles.UseCompatibleStateImageBehavior = False
        Me.ListViewSignatureFiles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "File Name"
        Me.ColumnHeader19.Width = 150
        '
        'ColumnHeader95
        '
        Me.ColumnHeader95.Text = "Type"
        Me.ColumnHeader95.Width = 39
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Relative Folder Path"
        Me.ColumnHeader20.Width = 175
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Status"
        Me.ColumnHeader21.Width = 400
        '
        'ListViewSignatureFilesAll
        '
        Me.ListViewSignatureFilesAll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader16, Me.ColumnHeader96, Me.ColumnHeader17, Me.ColumnHeader18})
        Me.ListViewSignatureFilesAll.ContextMenu = Me.ContextMenu1
        Me.ListViewSignatureFilesAll.FullRowSelect = True
        Me.ListViewSignatureFilesAll.GridLines = True
        Me.ListViewSignatureFilesAll.Location = New System.Drawing.Point(10, 15)
        Me.ListViewSignatureFilesAll.Name = "ListViewSignatureFilesAll"
        Me.ListViewSignatureFilesAll.Size = New System.Drawing.Size(464, 280)
        Me.ListViewSignatureFilesAll.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.ListViewSignatureFilesAll, "Right-Click for options.")
        Me.ListViewSignatureFilesAll.UseCompatibleStateImageBehavior = False
        Me.ListViewSignatureFilesAll.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "File Name"
        Me.ColumnHeader16.Width = 150
        '
        'ColumnHeader96
        '
        Me.ColumnHeader96.Text = "Type"
        Me.ColumnHeader96.Width = 39
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Relative Folder Path"
        Me.ColumnHeader17.Width = 175
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Status"
        Me.ColumnHeader18.Width = 400
        '
        'TabPageDiskFiles
        '
        Me.TabPageDiskFiles.Controls.Add(Me.ListViewDiskFiles)
        Me.TabPageDiskFiles.Controls.Add(Me.ListViewDiskFilesAll)
        Me.TabPageDiskFiles.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDiskFiles.Name = "TabPageDiskFiles"
        Me.TabPageDiskFiles.Size = New System.Drawing.Size(599, 465)
        Me.TabPageDiskFiles.TabIndex = 2
        Me.TabPageDiskFiles.Text = "Disk Files"
        '
        'ListViewDiskFiles
        '
        Me.ListViewDiskFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader25, Me.ColumnHeader93, Me.ColumnHeader26, Me.ColumnHeader27})
        Me.ListViewDiskFiles.ContextMenu = Me.ContextMenu1
        Me.ListViewDiskFiles.FullRowSelect = True
        Me.ListViewDiskFiles.GridLines = True
        Me.ListViewDiskFiles.Location = New System.Drawing.Point(30, 80)
        Me.ListViewDiskFiles.Name = "ListViewDiskFiles"
        Me.ListViewDiskFiles.Size = New System.Drawing.Size(464, 280)
        Me.ListViewDiskFiles.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.ListViewDiskFiles, "Double-Click to add comments. Right-Click for options.")
        Me.ListViewDiskFiles.UseCompatibleStateImageBehavior = False
        Me.ListViewDiskFiles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "File Name"
        Me.ColumnHeader25.Width = 150
        '
        'ColumnHeader93
        '
        Me.ColumnHeader93.Text = "Type"
        Me.ColumnHeader93.Width = 39
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "Relative Folder Path"
        Me.ColumnHeader26.Width = 175
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "Status"
        Me.ColumnHeader27.Width = 400
        '
        'ListViewDiskFilesAll
        '
        Me.ListViewDiskFilesAll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader22, Me.ColumnHeader94, Me.ColumnHeader23, Me.ColumnHeader24})
        Me.ListViewDiskFilesAll.ContextMenu = Me.ContextMenu1
        Me.ListViewDiskFilesAll.FullRowSelect = True
        Me.ListViewDiskFilesAll.GridLines = True
        Me.ListViewDiskFilesAll.Location = New System.Drawing.Point(10, 15)
        Me.ListViewDiskFilesAll.Name = "ListViewDiskFilesAll"
        Me.ListViewDiskFilesAll.Size = New System.Drawing.Size(464, 280)
        Me.ListViewDiskFilesAll.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.ListViewDiskFilesAll, "Right-Click for options.")
        Me.ListViewDiskFilesAll.UseCompatibleStateImageBehavior = False
        Me.ListViewDiskFilesAll.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "File Name"
        Me.ColumnHeader22.Width = 150
        '
        'ColumnHeader94
        '
        Me.ColumnHeader94.Text = "Type"
        Me.ColumnHeader94.Width = 39
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Relative Folder Path"
        Me.ColumnHeader23.Width = 175
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Status"
        Me.ColumnHeader24.Width = 400
        '
        'TabPageIndexFiles
        '
        Me.TabPageIndexFiles.Controls.Add(Me.ListViewIndexFiles)
        Me.TabPageIndexFiles.Controls.Add(Me.ListViewIndexFilesAll)
        Me.TabPageIndexFiles.Location = New System.Drawing.Point(4, 22)
        Me.TabPageIndexFiles.Name = "TabPageIndexFiles"
        Me.TabPageIndexFiles.Size = New System.Drawing.Size(599, 465)
        Me.TabPageIndexFiles.TabIndex = 3
        Me.TabPageIndexFiles.Text = "Index Files"
        '
        'ListViewIndexFiles
        '
        Me.ListViewIndexFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader52, Me.ColumnHeader91, Me.ColumnHeader53, Me.ColumnHeader54, Me.ColumnHeader58, Me.ColumnHeader55, Me.ColumnHeader56})
        Me.ListViewIndexFiles.ContextMenu = Me.ContextMenu1
        Me.ListViewIndexFiles.FullRowSelect = True
        Me.ListViewIndexFiles.GridLines = True
        Me.ListViewIndexFiles.Location = New System.Drawing.Point(30, 80)
        Me.ListViewIndexFiles.Name = "ListViewIndexFiles"
        Me.ListViewIndexFiles.Size = New System.Drawing.Size(464, 280)
        Me.ListViewIndexFiles.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.ListViewIndexFiles, "Double-Click to add comments. Right-Click for options.")
        Me.ListViewIndexFiles.UseCompatibleStateImageBehavior = False
        Me.ListViewIndexFiles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader52
        '
        Me.ColumnHeader52.Text = "Postscript File Name"
        Me.ColumnHeader52.Width = 150
        '
        'ColumnHeader91
        '
        Me.ColumnHeader91.Text = "Type"
        Me.ColumnHeader91.Width = 39
        '
        'ColumnHeader53
        '
        Me.ColumnHeader53.Text = "Relative Folder Path"
        Me.ColumnHeader53.Width = 175
        '
        'ColumnHeader54
        '
        Me.ColumnHeader54.Text = "Sheet"
        Me.ColumnHeader54.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader54.Width = 48
        '
        'ColumnHeader58
        '
        Me.ColumnHeader58.Text = "Order"
        Me.ColumnHeader58.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader58.Width = 40
        '
        'ColumnHeader55
        '
        Me.ColumnHeader55.Text = "Description"
        Me.ColumnHeader55.Width = 123
        '
        'ColumnHeader56
        '
        Me.ColumnHeader56.Text = "Status"
        Me.ColumnHeader56.Width = 400
        '
        'ListViewIndexFilesAll
        '
        Me.ListViewIndexFilesAll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader47, Me.ColumnHeader92, Me.ColumnHeader48, Me.ColumnHeader50, Me.ColumnHeader57, Me.ColumnHeader51, Me.ColumnHeader49})
        Me.ListViewIndexFilesAll.ContextMenu = Me.ContextMenu1
        Me.ListViewIndexFilesAll.FullRowSelect = True
        Me.ListViewIndexFilesAll.GridLines = True
        Me.ListViewIndexFilesAll.Location = New System.Drawing.Point(10, 15)
        Me.ListViewIndexFilesAll.Name = "ListViewIndexFilesAll"
        Me.ListViewIndexFilesAll.Size = New System.Drawing.Size(464, 280)
        Me.ListViewIndexFilesAll.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.ListViewIndexFilesAll, "Right-Click for options.")
        Me.ListViewIndexFilesAll.UseCompatibleStateImageBehavior = False
        Me.ListViewIndexFilesAll.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader47
        '
        Me.ColumnHeader47.Text = "Postscript File Name"
        Me.ColumnHeader47.Width = 150
        '
        'ColumnHeader92
        '
        Me.ColumnHeader92.Text = "Type"
        Me.ColumnHeader92.Width = 39
        '
        'ColumnHeader48
        '
        Me.ColumnHeader48.Text = "Relative Folder Path"
        Me.ColumnHeader48.Width = 175
        '
        'ColumnHeader50
        '
        Me.ColumnHeader50.Text = "Sheet"
        Me.ColumnHeader50.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader50.Width = 48
        '
        'ColumnHeader57
        '
        Me.ColumnHeader57.Text = "Order"
        Me.ColumnHeader57.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader57.Width = 40
        '
        'ColumnHeader51
        '
        Me.ColumnHeader51.Text = "Description"
        Me.ColumnHeader51.Width = 123
        '
        'ColumnHeader49
        '
        Me.ColumnHeader49.Text = "Status"
        Me.ColumnHeader49.Width = 400
        '
        'TabPageNotSignedSealed
        '
        Me.TabPageNotSignedSealed.Controls.Add(Me.ListViewNotSignedSealedAll)
        Me.TabPageNotSignedSealed.Controls.Add(Me.ListViewNotSignedSealed)
        Me.TabPageNotSignedSealed.Location = New System.Drawing.Point(4, 22)
        Me.TabPageNotSignedSealed.Name = "TabPageNotSignedSealed"
        Me.TabPageNotSignedSealed.Size = New System.Drawing.Size(599, 465)
        Me.TabPageNotSignedSealed.TabIndex = 4
        Me.TabPageNotSignedSealed.Text = "Not Signed/Sealed"
        '
        'ListViewNotSignedSealedAll
        '
        Me.ListViewNotSignedSealedAll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader98, Me.ColumnHeader99, Me.ColumnHeader100, Me.ColumnHeader101})
        Me.ListViewNotSignedSealedAll.ContextMenu = Me.ContextMenu1
        Me.ListViewNotSignedSealedAll.FullRowSelect = True
        Me.ListViewNotSignedSealedAll.GridLines = True
        Me.ListViewNotSignedSealedAll.Location = New System.Drawing.Point(30, 80)
        Me.ListViewNotSignedSealedAll.Name = "ListViewNotSignedSealedAll"
        Me.ListViewNotSignedSealedAll.Size = New System.Drawing.Size(464, 280)
        Me.ListViewNotSignedSealedAll.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.ListViewNotSignedSealedAll, "Double-Click to add comments. Right-Click for options.")
        Me.ListViewNotSignedSealedAll.UseCompatibleStateImageBehavior = False
        Me.ListViewNotSignedSealedAll.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader98
        '
        Me.ColumnHeader98.Text = "File Name"
        Me.ColumnHeader98.Width = 150
        '
        'ColumnHeader99
        '
        Me.ColumnHeader99.Text = "Type"
        Me.ColumnHeader99.Width = 39
        '
        'ColumnHeader100
        '
        Me.ColumnHeader100.Text = "Relative Folder Path"
        Me.ColumnHeader100.Width = 175
        '
        'ColumnHeader101
        '
        Me.ColumnHeader101.Text = "Status"
        Me.ColumnHeader101.Width = 400
        '
        'ListViewNotSignedSealed
        '
        Me.ListViewNotSignedSealed.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader102, Me.ColumnHeader103, Me.ColumnHeader104, Me.ColumnHeader105})
        Me.ListViewNotSignedSealed.ContextMenu = Me.ContextMenu1
        Me.ListViewNotSignedSealed.FullRowSelect = True
        Me.ListViewNotSignedSealed.GridLines = True
        Me.ListViewNotSignedSealed.Location = New System.Drawing.Point(10, 15)
        Me.ListViewNotSignedSealed.Name = "ListViewNotSignedSealed"
        Me.ListViewNotSignedSealed.Size = New System.Drawing.Size(464, 280)
        Me.ListViewNotSignedSealed.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.ListViewNotSignedSealed, "Right-Click for options.")
        Me.ListViewNotSignedSealed.UseCompatibleStateImageBehavior = False
        Me.ListViewNotSignedSealed.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader102
        '
        Me.ColumnHeader102.Text = "File Name"
        Me.ColumnHeader102.Width = 150
        '
        'ColumnHeader103
        '
        Me.ColumnHeader103.Text = "Type"
        Me.ColumnHeader103.Width = 39
        '
        'ColumnHeader104
        '
        Me.ColumnHeader104.Text = "Relative Folder Path"
        Me.ColumnHeader104.Width = 175
        '
        'ColumnHeader105
        '
        Me.ColumnHeader105.Text = "Status"
        Me.ColumnHeader105.Width = 400
        '
        'CheckBoxPeddsShowAll
        '
        Me.CheckBoxPeddsShowAll.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CheckBoxPeddsShowAll.Location = New System.Drawing.Point(0, 491)
        Me.CheckBoxPeddsShowAll.Name = "CheckBoxPeddsShowAll"
        Me.CheckBoxPeddsShowAll.Size = New System.Drawing.Size(607, 16)
        Me.CheckBoxPeddsShowAll.TabIndex = 7
        Me.CheckBoxPeddsShowAll.Text = "Show All Files"
        '
        'TabPageFileSearch
        '
        Me.TabPageFileSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPageFileSearch.Controls.Add(Me.ListViewSearchResults)
        Me.TabPageFileSearch.Controls.Add(Me.Panel2)
        Me.TabPageFileSearch.Location = New System.Drawing.Point(4, 25)
        Me.TabPageFileSearch.Name = "TabPageFileSearch"
        Me.TabPageFileSearch.Size = New System.Drawing.Size(609, 509)
        Me.TabPageFileSearch.TabIndex = 4
        Me.TabPageFileSearch.Text = "Search"
        Me.TabPageFileSearch.UseVisualStyleBackColor = True
        '
        'ListViewSearchResults
        '
        Me.ListViewSearchResults.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderBoxes, Me.ColumnHeader32, Me.ColumnHeader36, Me.ColumnHeader33, Me.ColumnHeader34, Me.ColumnHeader35, Me.ColumnHeaderRow, Me.ColumnHeaderColumn, Me.ColumnHeaderText, Me.ColumnHeader60})
        Me.ListViewSearchResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListViewSearchResults.FullRowSelect = True
        Me.ListViewSearchResults.GridLines = True
        ListViewItem5.StateImageIndex = 0
        Me.ListViewSearchResults.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem5})
        Me.ListViewSearchResults.Location = New System.Drawing.Point(0, 128)
        Me.ListViewSearchResults.Name = "ListViewSearchResults"
        Me.ListViewSearchResults.Size = New System.Drawing.Size(607, 379)
        Me.ListViewSearchResults.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.ListViewSearchResults, "Check files for searching, Double-Click to open file with default application type")
        Me.ListViewSearchResults.UseCompatibleStateImageBehavior = False
        Me.ListViewSearchResults.View = System.Windows.Forms.View.Details
        '
        'ColumnHeaderBoxes
        '
        Me.ColumnHeaderBoxes.Text = "S"
        Me.ColumnHeaderBoxes.Width = 24
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "Name"
        Me.ColumnHeader32.Width = 87
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Text = "Type"
        Me.ColumnHeader36.Width = 43
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "Relative Folder Path"
        Me.ColumnHeader33.Width = 175
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "Size"
        Me.ColumnHeader34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader34.Width = 65
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Text = "Modified Date"
        Me.ColumnHeader35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader35.Width = 135
        '
        'ColumnHeaderRow
        '
        Me.ColumnHeaderRow.Text = "Row"
        Me.ColumnHeaderRow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeaderRow.Width = 44
        '
        'ColumnHeaderColumn
        '
        Me.ColumnHeaderColumn.Text = "Col"
        Me.ColumnHeaderColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeaderColumn.Width = 35
        '
        'ColumnHeaderText
        '
        Me.ColumnHeaderText.Text = "Search Text"
        Me.ColumnHeaderText.Width = 150
        '
        'ColumnHeader60
        '
        Me.ColumnHeader60.Text = "Text Records Found"
        Me.ColumnHeader60.Width = 600
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.gbRegExp)
        Me.Panel2.Controls.Add(Me.CheckBoxCaseSensitive)
        Me.Panel2.Controls.Add(Me.TextBoxTypeFilter)
        Me.Panel2.Controls.Add(Me.ComboBoxTypeFilter)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.ButtonReset)
        Me.Panel2.Controls.Add(Me.ButtonSearch)
        Me.Panel2.Controls.Add(Me.CheckBoxAllowMultipleRecords)
        Me.Panel2.Controls.Add(Me.CheckBoxSearchCheckedFilesOnly)
        Me.Panel2.Controls.Add(Me.CheckBoxSearchPreviousResults)
        Me.Panel2.Controls.Add(Me.TextBoxSearchText)
        Me.Panel2.Controls.Add(Me.TextBoxNameFilter)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(607, 128)
        Me.Panel2.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.Panel2, "Regular expression help")
        '
        'gbRegExp
        '
        Me.gbRegExp.Controls.Add(Me.Label6)
        Me.gbRegExp.Controls.Add(Me.ButtonRegExpHelp)
        Me.gbRegExp.Controls.Add(Me.CheckBoxREName)
        Me.gbRegExp.Controls.Add(Me.CheckBoxREText)
        Me.gbRegExp.Controls.Add(Me.CheckBoxREType)
        Me.gbRegExp.Location = New System.Drawing.Point(316, 3)
        Me.gbRegExp.Name = "gbRegExp"
        Me.gbRegExp.Size = New System.Drawing.Size(148, 89)
        Me.gbRegExp.TabIndex = 40
        Me.gbRegExp.TabStop = False
        Me.gbRegExp.Text = "Regular Expressions"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(28, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 32)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Search using regular expression rules."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButtonRegExpHelp
        '
        Me.ButtonRegExpHelp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonRegExpHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonRegExpHelp.Location = New System.Drawing.Point(44, 20)
        Me.ButtonRegExpHelp.Name = "ButtonRegExpHelp"
        Me.ButtonRegExpHelp.Size = New System.Drawing.Size(75, 23)
        Me.ButtonRegExpHelp.TabIndex = 22
        Me.ButtonRegExpHelp.Text = "Help"
        Me.ToolTip1.SetToolTip(Me.ButtonRegExpHelp, "Use regular expressions seaches for name, type and/or text searches.")
        '
        'CheckBoxREName
        '
        Me.CheckBoxREName.Location = New System.Drawing.Point(8, 15)
        Me.CheckBoxREName.Name = "CheckBoxREName"
        Me.CheckBoxREName.Size = New System.Drawing.Size(16, 16)
        Me.CheckBoxREName.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.CheckBoxREName, "Use regular expressions seaches for name.")
        '
        'CheckBoxREText
        '
        Me.CheckBoxREText.Location = New System.Drawing.Point(8, 65)
        Me.CheckBoxREText.Name = "CheckBoxREText"
        Me.CheckBoxREText.Size = New System.Drawing.Size(16, 16)
        Me.CheckBoxREText.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.CheckBoxREText, "Use regular expressions seaches for text.")
        '
        'CheckBoxREType
        '
        Me.CheckBoxREType.Location = New System.Drawing.Point(8, 40)
        Me.CheckBoxREType.Name = "CheckBoxREType"
        Me.CheckBoxREType.Size = New System.Drawing.Size(16, 16)
        Me.CheckBoxREType.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.CheckBoxREType, "Use regular expressions seaches for type.")
        '
        'CheckBoxCaseSensitive
        '
        Me.CheckBoxCaseSensitive.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxCaseSensitive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBoxCaseSensitive.Location = New System.Drawing.Point(138, 105)
        Me.CheckBoxCaseSensitive.Name = "CheckBoxCaseSensitive"
        Me.CheckBoxCaseSensitive.Size = New System.Drawing.Size(100, 16)
        Me.CheckBoxCaseSensitive.TabIndex = 23
        Me.CheckBoxCaseSensitive.Text = "Case Sensitive"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCaseSensitive, "Restrict text search  to upper/lower case also.")
        '
        'TextBoxTypeFilter
        '
        Me.TextBoxTypeFilter.Location = New System.Drawing.Point(96, 41)
        Me.TextBoxTypeFilter.Name = "TextBoxTypeFilter"
        Me.TextBoxTypeFilter.Size = New System.Drawing.Size(229, 20)
        Me.TextBoxTypeFilter.TabIndex = 14
        Me.TextBoxTypeFilter.Text = "[All Types]"
        Me.ToolTip1.SetToolTip(Me.TextBoxTypeFilter, "Enter regular expression for file type. Note: ""."" is used as a RE special charac" & _
                "ter.")
        Me.TextBoxTypeFilter.Visible = False
        '
        'ComboBoxTypeFilter
        '
        Me.ComboBoxTypeFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTypeFilter.ItemHeight = 13
        Me.ComboBoxTypeFilter.Location = New System.Drawing.Point(81, 40)
        Me.ComboBoxTypeFilter.Name = "ComboBoxTypeFilter"
        Me.ComboBoxTypeFilter.Size = New System.Drawing.Size(229, 21)
        Me.ComboBoxTypeFilter.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.ComboBoxTypeFilter, "Select file type(s)")
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 16)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Text Search"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 16)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Type Filter"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 16)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Name Filter"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonReset
        '
        Me.ButtonReset.ForeColor = System.Drawing.Color.Crimson
        Me.ButtonReset.Location = New System.Drawing.Point(518, 63)
        Me.ButtonReset.Name = "ButtonReset"
        Me.ButtonReset.Size = New System.Drawing.Size(75, 23)
        Me.ButtonReset.TabIndex = 17
        Me.ButtonReset.Text = "Reset"
        Me.ToolTip1.SetToolTip(Me.ButtonReset, "Stop processing and/or Clear results and reset to default search settings")
        '
        'ButtonSearch
        '
        Me.ButtonSearch.ForeColor = System.Drawing.Color.Green
        Me.ButtonSearch.Location = New System.Drawing.Point(518, 20)
        Me.ButtonSearch.Name = "ButtonSearch"
        Me.ButtonSearch.Size = New System.Drawing.Size(75, 23)
        Me.ButtonSearch.TabIndex = 16
        Me.ButtonSearch.Text = "Search"
        Me.ToolTip1.SetToolTip(Me.ButtonSearch, "Search through project files for given criteria")
        '
        'CheckBoxAllowMultipleRecords
        '
        Me.CheckBoxAllowMultipleRecords.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxAllowMultipleRecords.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBoxAllowMultipleRecords.Location = New System.Drawing.Point(248, 105)
        Me.CheckBoxAllowMultipleRecords.Name = "CheckBoxAllowMultipleRecords"
        Me.CheckBoxAllowMultipleRecords.Size = New System.Drawing.Size(120, 16)
        Me.CheckBoxAllowMultipleRecords.TabIndex = 24
        Me.CheckBoxAllowMultipleRecords.Text = "Multiple Instances"
        Me.CheckBoxAllowMultipleRecords.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.CheckBoxAllowMultipleRecords, "Searches all records in each file and returns multiple records per file. Disables" & _
                " ""Search Previous"".")
        '
        'CheckBoxSearchCheckedFilesOnly
        '
        Me.CheckBoxSearchCheckedFilesOnly.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxSearchCheckedFilesOnly.Enabled = False
        Me.CheckBoxSearchCheckedFilesOnly.Location = New System.Drawing.Point(4, 105)
        Me.CheckBoxSearchCheckedFilesOnly.Name = "CheckBoxSearchCheckedFilesOnly"
        Me.CheckBoxSearchCheckedFilesOnly.Size = New System.Drawing.Size(112, 16)
        Me.CheckBoxSearchCheckedFilesOnly.TabIndex = 22
        Me.CheckBoxSearchCheckedFilesOnly.Text = "Search Checked"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSearchCheckedFilesOnly, "Search checked files current listed in the window below")
        '
        'CheckBoxSearchPreviousResults
        '
        Me.CheckBoxSearchPreviousResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxSearchPreviousResults.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBoxSearchPreviousResults.Enabled = False
        Me.CheckBoxSearchPreviousResults.Location = New System.Drawing.Point(390, 105)
        Me.CheckBoxSearchPreviousResults.Name = "CheckBoxSearchPreviousResults"
        Me.CheckBoxSearchPreviousResults.Size = New System.Drawing.Size(108, 16)
        Me.CheckBoxSearchPreviousResults.TabIndex = 25
        Me.CheckBoxSearchPreviousResults.Text = "Search Previous"
        Me.CheckBoxSearchPreviousResults.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.CheckBoxSearchPreviousResults, "Search files currently listed in the results window")
        '
        'TextBoxSearchText
        '
        Me.TextBoxSearchText.Location = New System.Drawing.Point(81, 66)
        Me.TextBoxSearchText.Name = "TextBoxSearchText"
        Me.TextBoxSearchText.Size = New System.Drawing.Size(229, 20)
        Me.TextBoxSearchText.TabIndex = 15
        Me.TextBoxSearchText.Text = "[Ignore Text]"
        Me.ToolTip1.SetToolTip(Me.TextBoxSearchText, "Enter text to search for in files or clear to reset")
        '
        'TextBoxNameFilter
        '
        Me.TextBoxNameFilter.Location = New System.Drawing.Point(81, 15)
        Me.TextBoxNameFilter.Name = "TextBoxNameFilter"
        Me.TextBoxNameFilter.Size = New System.Drawing.Size(229, 20)
        Me.TextBoxNameFilter.TabIndex = 12
        Me.TextBoxNameFilter.Text = "[All Names]"
        Me.ToolTip1.SetToolTip(Me.TextBoxNameFilter, "Enter part of the file name or clear to reset")
        '
        'TabPageReports
        '
        Me.TabPageReports.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPageReports.Controls.Add(Me.Label7)
        Me.TabPageReports.Controls.Add(Me.TreeViewReports)
        Me.TabPageReports.Controls.Add(Me.LabelReports)
        Me.TabPageReports.Controls.Add(Me.ButtonCreateReport)
        Me.TabPageReports.Controls.Add(Me.Label1)
        Me.TabPageReports.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabPageReports.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPageReports.Location = New System.Drawing.Point(4, 25)
        Me.TabPageReports.Name = "TabPageReports"
        Me.TabPageReports.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPageReports.Size = New System.Drawing.Size(609, 509)
        Me.TabPageReports.TabIndex = 5
        Me.TabPageReports.Text = "Reports"
        Me.TabPageReports.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(20, 236)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(568, 74)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Note: The treeview items are for dialog design purposes. This tree structure is f" & _
            "illed at run-time."
        Me.Label7.Visible = False
        '
        'TreeViewReports
        '
        Me.TreeViewReports.BackColor = System.Drawing.SystemColors.Control
        Me.TreeViewReports.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TreeViewReports.CheckBoxes = True
        Me.TreeViewReports.Location = New System.Drawing.Point(125, 96)
        Me.TreeViewReports.Name = "TreeViewReports"
        TreeNode1.Name = ""
        TreeNode1.Text = "Missing Folders"
        TreeNode2.Name = ""
        TreeNode2.Text = "Non-Standard Folder Names"
        TreeNode3.Name = ""
        TreeNode3.Text = "Invalid Folder Names"
        TreeNode4.Name = ""
        TreeNode4.Text = "Directory Structure"
        TreeNode5.Name = ""
        TreeNode5.Text = "Required Files"
        TreeNode6.Name = ""
        TreeNode6.Text = "SheetNDX Files"
        TreeNode7.Name = ""
        TreeNode7.Text = "Invalid File Names"
        TreeNode8.Name = ""
        TreeNode8.Text = "Duplicate File Names"
        TreeNode9.Name = ""
        TreeNode9.Text = "Duplicate File Data"
        TreeNode10.Name = ""
        TreeNode10.Text = "Miscellaneous Files"
        TreeNode11.Name = ""
        TreeNode11.Text = "Project Files"
        TreeNode12.Name = ""
        TreeNode12.Text = "Non-Standard File Names"
        TreeNode13.Name = ""
        TreeNode13.Text = "Quality Control Reports"
        TreeNode14.Name = ""
        TreeNode14.Text = "Critical Files"
        TreeNode15.Name = ""
        TreeNode15.Text = "Drawing Files"
        TreeNode16.Name = ""
        TreeNode16.Text = "Manifest Files"
        TreeNode17.Name = ""
        TreeNode17.Text = "Signature Files"
        TreeNode18.Name = ""
        TreeNode18.Text = "Disk Files"
        TreeNode19.Name = ""
        TreeNode19.Text = "Index Files"
        TreeNode20.Name = ""
        TreeNode20.Text = "Not Signed or Sealed Files"
        TreeNode21.Name = ""
        TreeNode21.Text = "Pedds Files"
        TreeNode22.Name = ""
        TreeNode22.Text = "File Search"
        TreeNode23.Name = ""
        TreeNode23.Text = "Reports"
        Me.TreeViewReports.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode23})
        Me.TreeViewReports.Scrollable = False
        Me.TreeViewReports.Size = New System.Drawing.Size(274, 408)
        Me.TreeViewReports.TabIndex = 0
        '
        'LabelReports
        '
        Me.LabelReports.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelReports.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelReports.Location = New System.Drawing.Point(4, 4)
        Me.LabelReports.Name = "LabelReports"
        Me.LabelReports.Size = New System.Drawing.Size(599, 60)
        Me.LabelReports.TabIndex = 4
        Me.LabelReports.Text = "Description "
        '
        'ButtonCreateReport
        '
        Me.ButtonCreateReport.ForeColor = System.Drawing.Color.Green
        Me.ButtonCreateReport.Location = New System.Drawing.Point(424, 74)
        Me.ButtonCreateReport.Name = "ButtonCreateReport"
        Me.ButtonCreateReport.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCreateReport.TabIndex = 3
        Me.ButtonCreateReport.Text = "Create"
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(125, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(274, 30)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Select reports to be included in the output."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 554)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(617, 22)
        Me.StatusBar1.TabIndex = 5
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItemOptions, Me.MenuItem3})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemOpen, Me.MenuItemOpenAndTestAll, Me.MenuItemSeparator1, Me.MenuItemFile1, Me.MenuItemSeparator2, Me.MenuItemComments, Me.MenuItemSeparator3, Me.MenuItemExit})
        Me.MenuItem1.Text = "&File"
        '
        'MenuItemOpen
        '
        Me.MenuItemOpen.Index = 0
        Me.MenuItemOpen.Text = "&Open Project..."
        '
        'MenuItemOpenAndTestAll
        '
        Me.MenuItemOpenAndTestAll.Index = 1
        Me.MenuItemOpenAndTestAll.Text = "Open and Test &All..."
        '
        'MenuItemSeparator1
        '
        Me.MenuItemSeparator1.Index = 2
        Me.MenuItemSeparator1.Text = "-"
        '
        'MenuItemFile1
        '
        Me.MenuItemFile1.Index = 3
        Me.MenuItemFile1.Text = "File1"
        '
        'MenuItemSeparator2
        '
        Me.MenuItemSeparator2.Index = 4
        Me.MenuItemSeparator2.Text = "-"
        '
        'MenuItemComments
        '
        Me.MenuItemComments.Index = 5
        Me.MenuItemComments.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemCommentsOpen, Me.MenuItemCommentsSaveAs})
        Me.MenuItemComments.Text = "&Comments"
        '
        'MenuItemCommentsOpen
        '
        Me.MenuItemCommentsOpen.Index = 0
        Me.MenuItemCommentsOpen.Text = "&Open"
        '
        'MenuItemCommentsSaveAs
        '
        Me.MenuItemCommentsSaveAs.Index = 1
        Me.MenuItemCommentsSaveAs.Text = "&Save As"
        '
        'MenuItemSeparator3
        '
        Me.MenuItemSeparator3.Index = 6
        Me.MenuItemSeparator3.Text = "-"
        '
        'MenuItemExit
        '
        Me.MenuItemExit.Index = 7
        Me.MenuItemExit.Text = "E&xit"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemTestAll, Me.MenuItemSearch, Me.MenuItemReport})
        Me.MenuItem2.Text = "&Tools"
        '
        'MenuItemTestAll
        '
        Me.MenuItemTestAll.Index = 0
        Me.MenuItemTestAll.Text = "Test &All"
        '
        'MenuItemSearch
        '
        Me.MenuItemSearch.Index = 1
        Me.MenuItemSearch.Text = "&Search"
        '
        'MenuItemReport
        '
        Me.MenuItemReport.Index = 2
        Me.MenuItemReport.Text = "&Report"
        '
        'MenuItemOptions
        '
        Me.MenuItemOptions.Index = 2
        Me.MenuItemOptions.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemShowSignedSealed, Me.MenuItemVerbose, Me.MenuItemPSNaming, Me.MenuItemDigitalDelivery})
        Me.MenuItemOptions.Text = "&Options"
        '
        'MenuItemShowSignedSealed
        '
        Me.MenuItemShowSignedSealed.Index = 0
        Me.MenuItemShowSignedSealed.Text = "&Pedds Extended"
        '
        'MenuItemVerbose
        '
        Me.MenuItemVerbose.Checked = True
        Me.MenuItemVerbose.Enabled = False
        Me.MenuItemVerbose.Index = 1
        Me.MenuItemVerbose.Text = "&Verbose"
        Me.MenuItemVerbose.Visible = False
        '
        'MenuItemPSNaming
        '
        Me.MenuItemPSNaming.Index = 2
        Me.MenuItemPSNaming.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemPSNamingOld, Me.MenuItemPSNamingNew, Me.MenuItemPSNamingBoth})
        Me.MenuItemPSNaming.Text = "&PS Naming"
        Me.MenuItemPSNaming.Visible = False
        '
        'MenuItemPSNamingOld
        '
        Me.MenuItemPSNamingOld.Index = 0
        Me.MenuItemPSNamingOld.RadioCheck = True
        Me.MenuItemPSNamingOld.Text = "Old"
        '
        'MenuItemPSNamingNew
        '
        Me.MenuItemPSNamingNew.Index = 1
        Me.MenuItemPSNamingNew.RadioCheck = True
        Me.MenuItemPSNamingNew.Text = "New"
        '
        'MenuItemPSNamingBoth
        '
        Me.MenuItemPSNamingBoth.Checked = True
        Me.MenuItemPSNamingBoth.Index = 2
        Me.MenuItemPSNamingBoth.RadioCheck = True
        Me.MenuItemPSNamingBoth.Text = "Both"
        '
        'MenuItemDigitalDelivery
        '
        Me.MenuItemDigitalDelivery.Enabled = False
        Me.MenuItemDigitalDelivery.Index = 3
        Me.MenuItemDigitalDelivery.Text = "&Digital Delivery"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 3
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemUserFeedback, Me.MenuItemReadMeNotes, Me.MenuItem4, Me.MenuItemAbout})
        Me.MenuItem3.Text = "&Help"
        '
        'MenuItemUserFeedback
        '
        Me.MenuItemUserFeedback.Index = 0
        Me.MenuItemUserFeedback.Text = "&User Feedback"
        '
        'MenuItemReadMeNotes
        '
        Me.MenuItemReadMeNotes.Index = 1
        Me.MenuItemReadMeNotes.Text = "&ReadMe Notes"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "-"
        '
        'MenuItemAbout
        '
        Me.MenuItemAbout.Index = 3
        Me.MenuItemAbout.Text = "&About"
        '
        'FolderBrowserDialogProjectRoot
        '
        Me.FolderBrowserDialogProjectRoot.ShowNewFolderButton = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 0)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(617, 16)
        Me.ProgressBar1.Step = 6
        Me.ProgressBar1.TabIndex = 6
        Me.ProgressBar1.Visible = False
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "FileChecker v2"
        Me.NotifyIcon1.Visible = True
        '
        'OpenFileDialogComments
        '
        Me.OpenFileDialogComments.DefaultExt = "cmt"
        Me.OpenFileDialogComments.FileName = "FileChecker.cmt"
        Me.OpenFileDialogComments.Filter = "Comment files|*.cmt|All files|*.*"
        Me.OpenFileDialogComments.Title = "Open Project Comment Data"
        '
        'SaveFileDialogComments
        '
        Me.SaveFileDialogComments.DefaultExt = "cmt"
        Me.SaveFileDialogComments.FileName = "FileChecker.cmt"
        Me.SaveFileDialogComments.Filter = "Comment files|*.cmt|All files|*.*"
        Me.SaveFileDialogComments.Title = "Save Project Comment Data"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(617, 576)
        Me.Controls.Add(Me.TabControlMain)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.MinimumSize = New System.Drawing.Size(625, 610)
        Me.Name = "frmMain"
        Me.TabControlMain.ResumeLayout(False)
        Me.TabPageDirectoryStructure.ResumeLayout(False)
        Me.TabControlFolders.ResumeLayout(False)
        Me.TabPageMissingFolders.ResumeLayout(False)
        Me.TabPageExtraneousFolders.ResumeLayout(False)
        Me.TabPageInvalidFolderNames.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabPageDrawingFiles.ResumeLayout(False)
        Me.TabControlMicroStation.ResumeLayout(False)
        Me.TabPageInvalidFilenames.ResumeLayout(False)
        Me.TabPageQaulityControlReports.ResumeLayout(False)
        Me.TabPageCriticalFileReport.ResumeLayout(False)
        Me.TabPageProjectFiles.ResumeLayout(False)
        Me.TabControlProjectFiles.ResumeLayout(False)
        Me.TabPageRequiredEDFiles.ResumeLayout(False)
        Me.TabPageSheetNDX.ResumeLayout(False)
        Me.TabPageDuplicateFileNames.ResumeLayout(False)
        Me.TabPageInvalidFiles.ResumeLayout(False)
        Me.TabPageDuplicateFileData.ResumeLayout(False)
        Me.TabPageMiscellaneous.ResumeLayout(False)
        Me.TabPageFileDistribution.ResumeLayout(False)
        Me.TabPagePeddsFiles.ResumeLayout(False)
        Me.TabControlPeddsFiles.ResumeLayout(False)
        Me.TabPageManifestFiles.ResumeLayout(False)
        Me.TabPageSignatureFiles.ResumeLayout(False)
        Me.TabPageDiskFiles.ResumeLayout(False)
        Me.TabPageIndexFiles.ResumeLayout(False)
        Me.TabPageNotSignedSealed.ResumeLayout(False)
        Me.TabPageFileSearch.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.gbRegExp.ResumeLayout(False)
        Me.TabPageReports.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
