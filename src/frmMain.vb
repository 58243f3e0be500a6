Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of these public flags starts False on every new form instance and can be read or set by
    ''' any code holding a reference to the form.
    ''' </summary>
    Public TabDirectoryStructure As Boolean = False
    Public TabProjectFiles As Boolean = False
    Public TabDrawingFiles As Boolean = False
    Public TabPeddsFiles As Boolean = False
    Public TabQCReport As Boolean = False
    Public TabFileSearch As Boolean = False
    Public TabFileDistribution As Boolean = False
    ''' <summary>
    ''' A fresh Control is built for each form instance with no parent, so it is not displayed
    ''' unless code adds it to a container's Controls collection.
    ''' </summary>
    Public cDistribution As Control = New Control

    ''' <summary>
    ''' Keys in a SortedList stay ordered by key, must be unique and cannot be Nothing, so calling
    ''' Add with an existing key throws instead of overwriting it, while assigning through the
    ''' indexer replaces the stored value.
    ''' </summary>
    Public Comments As SortedList = New SortedList
    ''' <summary>
    ''' Starts True for each new form instance, independent of the Tab flags above.
    ''' </summary>
    Public ShowNote As Boolean = True
    ''' <summary>
    ''' Doubled quotes inside the literal become single quote marks, so the text reads The "Show All
    ''' Files" checkbox; each joined piece ends in a space so words stay separated after the
    ''' concatenation.
    ''' </summary>
    Public Note1 As String = "The ""Show All Files"" checkbox, displays every file tested in this catagory. The files displayed in green are for " & _
                             "reference only. The files in other colors did not pass rules currently installed for FileChecker. You should review " & _
                             "the status of each file, particularly those in red, and determine if action is required."

    ''' <summary>
    ''' WithEvents lets handlers bind through Handles clauses, and those bindings follow the field,
    ''' so assigning another object to one of these fields detaches handlers from the old control
    ''' and attaches them to the new one; until assigned, each field is Nothing, and Friend keeps
    ''' them visible only within this assembly.
    ''' </summary>
    Friend WithEvents TabPageDirectoryStructure As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TreeViewFolderTemplate As System.Windows.Forms.TreeView
    Friend WithEvents TreeViewProject As System.Windows.Forms.TreeView
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents TabPageMissingFolders As System.Windows.Forms.TabPage
    Friend WithEvents TabPageExtraneousFolders As System.Windows.Forms.TabPage
    Friend WithEvents TabPageInvalidFolderNames As System.Windows.Forms.TabPage
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemOpen As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemAbout As System.Windows.Forms.MenuItem
    Friend WithEvents ListViewInvalidFolderNames As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeaderFolderName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderErrorMessage As System.Windows.Forms.ColumnHeader
    Friend WithEvents FolderBrowserDialogProjectRoot As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents TabPageProjectFiles As System.Windows.Forms.TabPage
    Friend WithEvents TabPageDrawingFiles As System.Windows.Forms.TabPage
    Friend WithEvents TabPagePeddsFiles As System.Windows.Forms.TabPage
    Friend WithEvents MenuItemSeparator2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemFile1 As System.Windows.Forms.MenuItem
    Friend WithEvents ListViewExtraneous As System.Windows.Forms.ListView
    Friend WithEvents ListViewMissing As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeaderMissingFolders As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderExtraneous As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabControlMain As System.Windows.Forms.TabControl
    Friend WithEvents TabControlProjectFiles As System.Windows.Forms.TabControl
    Friend WithEvents TabPageInvalidFiles As System.Windows.Forms.TabPage
    Friend WithEvents TabPageDuplicateFileNames As System.Windows.Forms.TabPage
    Friend WithEvents TabPageDuplicateFileData As System.Windows.Forms.TabPage
    Friend WithEvents ColumnHeaderFileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderFolderPath As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderFileSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderErrorMessage1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListViewProjectFiles As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeaderFileName1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderFolderPath1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderFileName2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderFolderPath2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderSHACode2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderSHA1Code As System.Windows.Forms.ColumnHeader
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListViewProjectFilesAll As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListViewDuplicateFileDataAll As System.Windows.Forms.ListView
    Friend WithEvents ListViewDuplicateFileNamesAll As System.Windows.Forms.ListView
    Friend WithEvents ListViewDuplicateFileNames As System.Windows.Forms.ListView
    Friend WithEvents ListViewDuplicateFileData As System.Windows.Forms.ListView

    ''' <summary>
    ''' Visual Basic runs the field initializers above right after MyBase.New returns, so Comments,
    ''' cDistribution and Note1 already hold values when InitializeComponent runs; setup that relies
    ''' on the controls created by InitializeComponent must be placed after that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True for an explicit Dispose call and False on the finalizer path; managed
        ' components are released only when True, because during finalization they may already
        ' have been collected.
        If disposing Then
            ' The Nothing check covers forms whose components container was never created,
            ' avoiding a null reference during disposal.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the form's own window and resources are released
        ' whether or not disposing is True.
        MyBase.Dispose(disposing)
    End Sub 'Dispose

End Class
