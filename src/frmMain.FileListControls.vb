Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports Microsoft.Win32
Imports System.Security

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ListViewDrawingFileNames and ListViewDrawingFileNamesAll work as a pair. On load the first
    ''' is shown and the second hidden, and both are docked to fill the same container. They occupy
    ''' the same space, and only one is visible at a time.
    ''' </summary>
    Friend WithEvents ListViewDrawingFileNames As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeaderMSFileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderMSFolderName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListViewDrawingFileNamesAll As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CheckBoxMSShowAll As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxShowAllFiles As System.Windows.Forms.CheckBox
    Friend WithEvents TabControlMicroStation As System.Windows.Forms.TabControl
    Friend WithEvents TabPageInvalidFilenames As System.Windows.Forms.TabPage
    Friend WithEvents TabControlFolders As System.Windows.Forms.TabControl
    Friend WithEvents CheckBoxPeddsShowAll As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' On load the not-signed-sealed page is detached from this tab control and
    ''' TabPageManifestFiles is selected. The manifest page is therefore the one shown first.
    ''' </summary>
    Friend WithEvents TabControlPeddsFiles As System.Windows.Forms.TabControl
    Friend WithEvents TabPageManifestFiles As System.Windows.Forms.TabPage
    Friend WithEvents TabPageSignatureFiles As System.Windows.Forms.TabPage
    ''' <summary>
    ''' ListViewPeddsAll starts hidden and ListViewPedds starts shown, and both are docked to fill.
    ''' Like the other list and All pairs, they overlay each other. Load's visibility settings
    ''' decide which one is seen first, whatever the designer sets here.
    ''' </summary>
    Friend WithEvents ListViewPeddsAll As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeaderPeddsFileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderPeddsFolderPath As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderPeddsStatus As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListViewPedds As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' The signature list views follow the same pattern. On load the All view is hidden, the plain
    ''' view is shown, and both fill their container.
    ''' </summary>
    Friend WithEvents ListViewSignatureFilesAll As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListViewSignatureFiles As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPageDiskFiles As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Load hides ListViewDiskFilesAll, shows ListViewDiskFiles and docks both to fill, so the two
    ''' stack in one place.
    ''' </summary>
    Friend WithEvents ListViewDiskFilesAll As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListViewDiskFiles As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPageRequiredEDFiles As System.Windows.Forms.TabPage
    ''' <summary>
    ''' This list view has no All counterpart, and load neither changes its visibility nor docks it.
    ''' Its layout stays as declared.
    ''' </summary>
    Friend WithEvents ListViewRequiredEDFiles As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPageFileSearch As System.Windows.Forms.TabPage
    Friend WithEvents ListViewSearchResults As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader32 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader33 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader34 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader35 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TextBoxSearchText As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNameFilter As System.Windows.Forms.TextBox
    ''' <summary>
    ''' On load TextBoxTypeFilter is moved to this combo box's left edge, so both controls start at
    ''' the same horizontal position. Moving this combo box also moves where the text box appears
    ''' after load.
    ''' </summary>
    Friend WithEvents ComboBoxTypeFilter As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ColumnHeader36 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CheckBoxSearchPreviousResults As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSearchCheckedFilesOnly As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Load sets this column's width to zero, which hides it while keeping it in its list. Any
    ''' width given here is overwritten when the form loads.
    ''' </summary>
    Friend WithEvents ColumnHeaderBoxes As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPageReports As System.Windows.Forms.TabPage
End Class
