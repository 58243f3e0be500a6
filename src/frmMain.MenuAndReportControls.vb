Imports QCStandards
Imports System.Net.Mail


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ColumnHeaderQCStatus As System.Windows.Forms.ColumnHeader
    Friend WithEvents ComboBoxQCFileList As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' OpenProject checks this item when classic delivery is turned off in settings, because
    ''' digital delivery is then forced and no project type dialog is shown.
    ''' </summary>
    Friend WithEvents MenuItemDigitalDelivery As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ColumnHeader86 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader79 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader106 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItemOpenFile As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemOpenFolder As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemSeparatorReload As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemComment As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemReloadData As System.Windows.Forms.MenuItem
    Friend WithEvents ColumnHeaderMSType As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderMSStatus As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader107 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPageQaulityControlReports As System.Windows.Forms.TabPage
    Friend WithEvents ListViewQCReport As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeaderQCFilename As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderQCType As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderQCFolderPath As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderQCCritical As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderQCPercentCompliance As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderQCDateTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderQCUser As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderRuleFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPageCriticalFileReport As System.Windows.Forms.TabPage
    Friend WithEvents ListViewCriticalFileReport As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader44 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader88 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader45 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader46 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader122 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader123 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader85 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader43 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPageSheetNDX As System.Windows.Forms.TabPage
    Friend WithEvents ColumnHeader59 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader70 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader71 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader72 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader73 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader74 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader75 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader76 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader77 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader78 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader82 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader87 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader83 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader61 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader66 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader84 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderSize1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader67 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader65 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader64 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderType As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderModDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader80 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader62 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader68 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader81 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader63 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader69 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPageMiscellaneous As System.Windows.Forms.TabPage
    Friend WithEvents ListViewMiscellaneous As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader37 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader41 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader38 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader39 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader42 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader40 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader97 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderPeddsFileType As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader95 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader96 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader93 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader94 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPageIndexFiles As System.Windows.Forms.TabPage
    Friend WithEvents ColumnHeader52 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader91 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader53 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader54 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader58 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader55 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader56 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader47 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader92 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader48 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader50 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader57 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader51 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader49 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader98 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader99 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader100 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader101 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader102 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader103 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader104 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader105 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderRow As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderText As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader60 As System.Windows.Forms.ColumnHeader
    Friend WithEvents gbRegExp As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ButtonRegExpHelp As System.Windows.Forms.Button
    Friend WithEvents CheckBoxREName As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxREText As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxREType As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonReset As System.Windows.Forms.Button
    Friend WithEvents ButtonSearch As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ButtonCreateReport As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MenuItemOpenAndTestAll As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemSeparator1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemComments As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemCommentsOpen As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemCommentsSaveAs As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemSeparator3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemTestAll As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemSearch As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemReport As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemOptions As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' TabControlMain_SelectedIndexChanged disables this item on every tab change and enables it
    ''' only when the Pedds tab is selected. OpenProject hides it when classic delivery is turned
    ''' off in settings.
    ''' </summary>
    Friend WithEvents MenuItemShowSignedSealed As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemVerbose As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemPSNaming As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemPSNamingOld As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemPSNamingNew As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemPSNamingBoth As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' This is declared WithEvents so that MenuItemUserFeedback_Click can handle its Click through
    ''' a Handles clause. That handler shows the feedback form modally and disposes it after it
    ''' closes.
    ''' </summary>
    Friend WithEvents MenuItemUserFeedback As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemReadMeNotes As System.Windows.Forms.MenuItem
    Friend WithEvents OpenFileDialogComments As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' SaveComments resets this dialog on each use and then sets FileChecker.cmt in the project
    ''' folder as the default. The chosen file is replaced with one "key = value" line per comment.
    ''' </summary>
    Friend WithEvents SaveFileDialogComments As System.Windows.Forms.SaveFileDialog

    '' One row of controls per top project folder, built by LoadFileDistribution.
    Friend LabelFileFDx() As System.Windows.Forms.Label
    ''' <summary>
    ''' Indexes line up with LabelFileFDx, so slot j holds row j's bar and slot 0 stays empty. All
    ''' bars in one load share the largest child folder count as their Maximum, so the fullest
    ''' folder shows a full bar.
    ''' </summary>
    Friend ProgressBarFDx() As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' Slot j shows row j's folder as a rounded percent of all project files, and shows "&lt;1"
    ''' when that rounds to zero. For example, 3 of 400 files gives 0.75, which shows as 1.
    ''' </summary>
    Friend LabelFilePercentFDx() As System.Windows.Forms.Label
    ''' <summary>
    ''' Slot j shows the file count read from row j's tree node Tag. LoadFileDistribution disposes
    ''' the old controls and ReDims all four arrays on each load, so it does not reuse entries from
    ''' an earlier load.
    ''' </summary>
    Friend LabelFilesFDx() As System.Windows.Forms.Label
    '' The row under the mouse, set by the list views' MouseDown handlers.
    Friend SelectedListViewItem As ListViewItem
    Friend fRegExpHelp As frmRegularExpressionHelp

End Class
