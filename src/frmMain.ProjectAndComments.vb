' Opens a project folder, runs the load and check pipeline, builds the file distribution tab on
' demand and keeps user comments attached to list view rows. OpenProject saves any pending
' comments, sets the delivery mode, reads the comments file into the shared Comments collection
' and then calls LoadProject, which ends by applying those comments to the result lists. Each
' comment key is the list view name joined with subitem text, with spaces turned into underscores;
' UpdateSortedList writes these keys and LoadComments(ListView) reads them. Each tab's loader runs
' once per project, guarded by the Tab* flags that OpenProject clears. CommentsNeedSaving compares
' a temporary serialization against the saved file so an unchanged set is not written again.
Option Strict Off
Option Explicit On

Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the distribution tab as one row per child folder of the project tree root, under a
    ''' template row that describes the root itself. Folder counts come from each node's Tag,
    ''' converted to Integer implicitly because Option Strict is Off. Any exception, such as a
    ''' non-numeric Tag, ends the build and returns False, so the caller leaves TabFileDistribution
    ''' unset and retries on the next visit.
    ''' </summary>
    Private Function LoadFileDistribution() As Boolean
        Dim j As Integer
        Dim FolderFiles As Integer, CurrentFolderCount As Integer
        Dim Percent As Integer, OffsetTop As Integer, OffsetLeft As Integer
        Dim sFile As New System.Drawing.Size, sProgress As System.Drawing.Size
        Dim sPercent As System.Drawing.Size, sFiles As System.Drawing.Size
        Dim NodeCount As Integer, LargestFolderFiles As Integer, oNode As TreeNode

        Try
            TabPageFileDistribution.SuspendLayout()
            ' The ToArray snapshot keeps the loop valid while disposing changes the Controls
            ' collection. The template controls read below (LabelFileFD, ProgressBarFD,
            ' LabelFilePercentFD, LabelFilesFD) must exist again after SetupDistributionTab,
            ' because every generated row copies their sizes and left edges.
            For Each c As Control In TabPageFileDistribution.Controls.Cast(Of Control).ToArray : c.Dispose() : Next
            TabPageFileDistribution.Controls.Clear()
            SetupDistributionTab()

            FolderFiles = 0
            Percent = 0
            ' Sizes are captured once so every generated row matches the template row.
            sFile = New System.Drawing.Size(LabelFileFD.Width, LabelFileFD.Height)
            sProgress = New System.Drawing.Size(ProgressBarFD.Width, ProgressBarFD.Height)
            sPercent = New System.Drawing.Size(LabelFilePercentFD.Width, LabelFilePercentFD.Height)
            sFiles = New System.Drawing.Size(LabelFilesFD.Width, LabelFilesFD.Height)

            ProgressBarFD.Minimum = 0
            ' The root bar is scaled against the whole project, while the child bars below are
            ' scaled against the largest folder. If TotalProjectFiles is zero, the percent
            ' division gives NaN, CInt throws and the method returns False.
            ProgressBarFD.Maximum = TotalProjectFiles

            FolderFiles = fmain.TreeViewProject.Nodes.Item(0).Tag.ToString
            ' CInt rounds to even, so 3 of 400 files (0.75) shows 1, 7 of 280 (2.5) shows 2, and 1
            ' of 400 (0.25) becomes 0, which is shown as "<1".
            Percent = CInt(FolderFiles * 100 / TotalProjectFiles)
            LabelFileFD.Text = ".\"
            ' Setting Value above Maximum throws, so the root count must not exceed
            ' TotalProjectFiles.
            ProgressBarFD.Value = FolderFiles
            If Percent = 0 Then
                LabelFilePercentFD.Text = "<1"
            Else
                LabelFilePercentFD.Text = Percent.ToString
            End If
            LabelFilesFD.Text = FolderFiles.ToString

            j = 1
            ' LastNode.Index + 1 is the number of child folders. The root needs at least one
            ' child, because with none LastNode is Nothing and the method returns False. The
            ' arrays get indices 0 to NodeCount; slot 0 stays empty because row 0 is the template,
            ' and rows fill 1 to NodeCount.
            NodeCount = fmain.TreeViewProject.Nodes.Item(0).LastNode.Index + 1

            ReDim LabelFileFDx(NodeCount)
            ReDim ProgressBarFDx(NodeCount)
            ReDim LabelFilePercentFDx(NodeCount)
            ReDim LabelFilesFDx(NodeCount)

            LargestFolderFiles = 0
            CurrentFolderCount = 0

            ' A first pass finds the largest child count so the biggest folder's bar is full. For
            ' counts 10, 40 and 25, every bar gets Maximum 40, and the 25-file folder fills five
            ' eighths of its bar.
            For Each oNode In fmain.TreeViewProject.Nodes.Item(0).Nodes

                Try
                    CurrentFolderCount = oNode.Tag.ToString
                    If CurrentFolderCount > LargestFolderFiles Then
                        LargestFolderFiles = CurrentFolderCount
                    End If
                Catch
                    ' If any Tag cannot be converted, scanning stops and the bars fall back to the
                    ' project total as their scale.
                    LargestFolderFiles = TotalProjectFiles
                    Exit For
                End Try
            Next

            ' Row j sits j template heights below the template row; with a 20 px label height at
            ' Top 8, row 3 lands at 68.
            OffsetTop = LabelFileFD.Top
            OffsetLeft = 0

            ' Lets pending window messages run before the loop adds many controls.
            System.Windows.Forms.Application.DoEvents()
            For Each oNode In fmain.TreeViewProject.Nodes.Item(0).Nodes

                LabelFileFDx(j) = New System.Windows.Forms.Label
                ProgressBarFDx(j) = New System.Windows.Forms.ProgressBar
                LabelFilePercentFDx(j) = New System.Windows.Forms.Label
                LabelFilesFDx(j) = New System.Windows.Forms.Label

                LabelFileFDx(j).SuspendLayout()
                ProgressBarFDx(j).SuspendLayout()
                LabelFilePercentFDx(j).SuspendLayout()
                LabelFilesFDx(j).SuspendLayout()

                ' Each control is added to the tab before it is positioned; the tab is still
                ' suspended, so no layout runs yet.
                TabPageFileDistribution.Controls.Add(LabelFileFDx(j))
                TabPageFileDistribution.Controls.Add(ProgressBarFDx(j))
                TabPageFileDistribution.Controls.Add(LabelFilePercentFDx(j))
                TabPageFileDistribution.Controls.Add(LabelFilesFDx(j))

                OffsetLeft = LabelFileFD.Left
                LabelFileFDx(j).BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
                ' Each column keeps its template's left edge, so the generated rows line up under
                ' the template columns.
                LabelFileFDx(j).Location = New System.Drawing.Point(OffsetLeft, OffsetTop + (j * sFile.Height))
                LabelFileFDx(j).Name = "LabelFileFD" & j.ToString
                LabelFileFDx(j).Size = sFile
                LabelFileFDx(j).TabStop = False
                LabelFileFDx(j).Text = ".\" & oNode.Text
                LabelFileFDx(j).TextAlign = System.Drawing.ContentAlignment.MiddleLeft

                OffsetLeft = ProgressBarFD.Left
                ProgressBarFDx(j).Location = New System.Drawing.Point(OffsetLeft, OffsetTop + (j * sFile.Height))
                ProgressBarFDx(j).Name = "ProgressBarFD" & j.ToString
                ProgressBarFDx(j).Size = sProgress
                ProgressBarFDx(j).TabStop = False
                ProgressBarFDx(j).Minimum = 0
                ProgressBarFDx(j).Maximum = LargestFolderFiles
                FolderFiles = oNode.Tag.ToString
                ' This value cannot exceed LargestFolderFiles, because the first pass saw the same
                ' Tag values.
                ProgressBarFDx(j).Value = FolderFiles

                OffsetLeft = LabelFilePercentFD.Left
                LabelFilePercentFDx(j).BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
                LabelFilePercentFDx(j).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                LabelFilePercentFDx(j).Location = New System.Drawing.Point(OffsetLeft, OffsetTop + (j * sFile.Height))
                LabelFilePercentFDx(j).Name = "LabelFilePercentFDx" & j.ToString
                LabelFilePercentFDx(j).Size = sPercent
                LabelFilePercentFDx(j).TabStop = False

                ' The percentage is relative to the whole project, not to the largest folder the
                ' bar uses, so the label and the bar length can disagree in proportion.
                Percent = CInt(FolderFiles * 100 / TotalProjectFiles)
                If Percent = 0 Then
                    LabelFilePercentFDx(j).Text = "<1"
                Else
                    LabelFilePercentFDx(j).Text = Percent.ToString
                End If
                LabelFilePercentFDx(j).TextAlign = System.Drawing.ContentAlignment.MiddleRight

                OffsetLeft = LabelFilesFD.Left
                LabelFilesFDx(j).BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
                LabelFilesFDx(j).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                LabelFilesFDx(j).Location = New System.Drawing.Point(OffsetLeft, OffsetTop + (j * sFile.Height))
                LabelFilesFDx(j).Name = "LabelFilesFDx" & j.ToString
                LabelFilesFDx(j).Size = sFiles
                LabelFilesFDx(j).TabStop = False

                LabelFilesFDx(j).Text = FolderFiles.ToString
                LabelFilesFDx(j).TextAlign = System.Drawing.ContentAlignment.MiddleRight
                j = j + 1

            Next
            ' This loop leaves j at LabelFileFDx.Length, which is NodeCount + 1, the index of the
            ' first free row below the last folder.
            For j = 1 To LabelFileFDx.Length - 1
                LabelFileFDx(j).ResumeLayout(False)
                ProgressBarFDx(j).ResumeLayout(False)
                LabelFilesFDx(j).ResumeLayout(False)
            Next j
            TabPageFileDistribution.ResumeLayout(False)

            ' The totals line sits in the row after the last folder, 3 px lower; with 4 folders, j
            ' is 5.
            LabelTotalFiles.Top = OffsetTop + (j * sFile.Height) + 3
            LabelNumFiles.Top = OffsetTop + (j * sFile.Height) + 3
            LabelNumFiles.Text = TotalProjectFiles.ToString

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Shows About as a modal dialog and disposes it afterwards, because a form shown with
    ''' ShowDialog is not disposed when it closes.
    ''' </summary>
    Private Sub frmAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemAbout.Click
        Dim frmAbout As New frmAbout

        frmAbout.ShowDialog(Me)
        frmAbout.Dispose()
    End Sub

    ''' <summary>
    ''' Same modal show-and-dispose pattern as the About dialog.
    ''' </summary>
    Private Sub MenuItemUserFeedback_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemUserFeedback.Click
        Dim frmFeedback As New frmFeedback

        frmFeedback.ShowDialog(Me)
        frmFeedback.Dispose()
    End Sub

    Private Sub MenuItemExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the project load pipeline behind a wait cursor and a progress window. The missing and
    ''' extraneous checks run only when LoadDirectoryProject returns True. Errors from the pipeline
    ''' go to a message box, and the cleanup and comment steps at the end still run.
    ''' </summary>
    Private Sub LoadProject()

        LoadDirectoryControl()
        StatusBar1.Text = "Processing - One moment please"
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            fAbort = New frmAbort()
            ' Centers the abort window on fmain. For Left 100, Width 800 and a 300-wide window,
            ' the X position is 100 + 400 - 150 = 350. A failure here is ignored so loading still
            ' proceeds.
            DirectCast(fAbort, frmAbort).Show(fmain.Left + CInt(fmain.Width / 2) - CInt(fAbort.Width / 2), fmain.Top + CInt(fmain.Height / 2) - CInt(fAbort.Height / 2), AppName, "Processing project folders...")
        Catch
        End Try
        If DigitalDelivery Then
            Me.Text = AppName & " " & ProjectPath & " - DIGITAL DELIVERY"
        Else
            Me.Text = AppName & " " & ProjectPath & " - CLASSIC (EDI) DELIVERY"
        End If
        Application.DoEvents()
        Try
            ' Stored for later use; a False result does not stop the load.
            PELTELIN2004 = LoadPELTELIN2004()
            If LoadDirectoryProject() Then
                Application.DoEvents()
                LocateMissing()
                Application.DoEvents()
                LocateExtraneous()
                ' Cleared so entries from a previously opened project do not carry into
                ' InitProjectFiles.
                slAllProjectFiles.Clear()
                slAllProjectFileTypes.Clear()
                InitProjectFiles()
                fcProject = New PROJECT
                ' For digital delivery, fcProject stays a new empty PROJECT; only classic delivery
                ' reads it from the project index.
                If Not DigitalDelivery Then
                    fcProject = LoadProjectIndex()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
        Try
            TreeViewFolderTemplate.Nodes.Item(0).EnsureVisible()
            TreeViewProject.Nodes.Item(0).EnsureVisible()
        Catch ex As Exception

        End Try

        Try
            ' Failures are ignored in case the abort window was never created or is already
            ' closed.
            fAbort.Close()
            fAbort.Dispose()
        Catch ex As Exception

        End Try
        NothingToReport(ListViewMissing)
        NothingToReport(ListViewExtraneous)
        NothingToReport(ListViewInvalidFolderNames)
        ' Comments are applied only after NothingToReport has run, so they attach to the final
        ' contents of each list.
        LoadComments(ListViewMissing)
        LoadComments(ListViewExtraneous)
        LoadComments(ListViewInvalidFolderNames)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        StatusBar1.Text = "Ready"
    End Sub

    ''' <summary>
    ''' Returns True only when Index.xml exists in the project folder and ProjectAttributeInfo.Read
    ''' succeeds; every other outcome, including exceptions, returns False. ProjectPath is joined by
    ''' plain concatenation, so it must end with a separator, as AppendSlash in OpenProject
    ''' provides.
    ''' </summary>
    Private Function LoadPELTELIN2004() As Boolean
        Try
            Dim fiPELTELIN2004 As New System.IO.FileInfo(ProjectPath & "Index.xml")
            If fiPELTELIN2004.Exists Then
                ' Set before Read, and only when Index.xml is present.
                SheetInfoFile = LocalAppData & "EDISheetInfo.xml"
                Try
                    PAI = New ProjectAttributeInfo
                    Return ProjectAttributeInfo.Read(PAI)
                Catch ex As Exception
                    Return False
                End Try
            Else
                Return False
            End If
        Catch
            Return False
        End Try
    End Function

    Private Sub OpenProject(ByVal Path As String, Optional ByVal CommentsImported As Boolean = False)

        ' Writes the outgoing project's comments while ProjectPath still points at it. When
        ' comments were just imported, this step and the later file read are both skipped so the
        ' imported set survives.
        If Not CommentsImported And TreeViewProject.Nodes.Count > 0 Then SaveComments()
        ProjectPath = AppendSlash(Path)
        ' With classic delivery disabled in settings, digital delivery is forced; otherwise the
        ' project type dialog decides.
        If My.Settings.ENABLE_CLASSIC_ELECTRONIC_DELIVERY = False Then
            DigitalDelivery = True
            MenuItemShowSignedSealed.Visible = False
            MenuItemDigitalDelivery.Checked = True
        Else
            frmProjectType.ShowDialog(Me)
        End If
        PEDDSFilesFound = HasPeddsFiles(ProjectPath)
        SetProjectType()
        ResetReportTreeView()
        '   Comment File Attributes
        Dim fiComments As New System.IO.FileInfo(System.IO.Path.Combine(ProjectPath, "FileChecker.cmt"))
        ' Must precede LoadProject, whose final LoadComments(ListView) calls read the Comments
        ' collection filled here.
        If Not CommentsImported Then LoadComments(fiComments)
        LoadProject()
        ' Clearing the flags makes each tab run its loader again for the new project the first
        ' time it is selected.
        TabDirectoryStructure = True
        TabControlMain.SelectedTab = TabPageDirectoryStructure
        TabControlMicroStation.SelectedTab = TabPageInvalidFilenames
        TabProjectFiles = False
        TabDrawingFiles = False
        TabPeddsFiles = False
        TabQCReport = False
        TabFileSearch = False
        TabFileDistribution = False

    End Sub

    ''' <summary>
    ''' Returns False when there are no comments (the temp file is empty) or when the existing
    ''' FileChecker.cmt has the same GetSHA result as the fresh serialization. Any error answers
    ''' True so the user is still offered a save. The temp file is deleted in every case.
    ''' </summary>
    Private Function CommentsNeedSaving() As Boolean
        CommentsNeedSaving = True
        Dim fiTemp As New FileInfo(Path.GetTempFileName())
        Dim sTemp As New StreamWriter(fiTemp.FullName)
        Try
            SaveComments(sTemp)
            sTemp.Close()
            Dim fiTempContent As New FileInfo(fiTemp.FullName)
            If fiTempContent.Length > 0 Then
                Dim fcComment As New System.IO.FileInfo(System.IO.Path.Combine(ProjectPath, "FileChecker.cmt"))
                If fcComment.Exists Then
                    If GetSHA(fcComment) = GetSHA(fiTemp) Then
                        CommentsNeedSaving = False
                    End If
                End If
            Else
                CommentsNeedSaving = False
            End If
        Catch
            CommentsNeedSaving = True
        Finally
            fiTemp.Delete()
        End Try

    End Function

    ''' <summary>
    ''' Unless SaveAs is True, prompting is skipped when CommentsNeedSaving reports no change.
    ''' Cancelling the dialog writes nothing.
    ''' </summary>
    Private Sub SaveComments(Optional ByVal SaveAs As Boolean = False)

        If Not SaveAs Then
            If Not CommentsNeedSaving() Then
                StatusBar1.Text = "No comments need saving."
                Exit Sub
            End If
        End If

        With Me.SaveFileDialogComments
            ' Reset clears any state left by an earlier use of the shared dialog before the
            ' defaults are applied.
            .Reset()

            '   Comment File Attributes
            .DefaultExt = "cmt"
            .FileName = "FileChecker.cmt"
            .Filter = "Comments files|*.cmt|All files|*.*"
            .InitialDirectory = ProjectPath
            .Title = "Save As Project Comment Data"
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Dim fiComments As New System.IO.FileInfo(SaveFileDialogComments.FileName)

                Try
                    Dim sw As New StreamWriter(fiComments.FullName)
                    SaveComments(sw)
                    sw.Close()
                    StatusBar1.Text = "Comments saved to " & fiComments.FullName
                Catch ex As Exception
                    StatusBar1.Text = "Error saving comments. Reason: " & ex.Message
                End Try

            End If
        End With


    End Sub
    ''' <summary>
    ''' Writes one "key = value" line per entry, which is the format LoadComments(FileInfo) splits
    ''' on '=' and trims. A write error stops the loop silently, so the output can be partial.
    ''' </summary>
    Private Sub SaveComments(ByVal sw As StreamWriter)


        Dim strLine As String = ""
        Dim oneComment As DictionaryEntry

        Try
            For Each oneComment In Comments
                strLine = oneComment.Key.ToString & " = " & oneComment.Value.ToString
                sw.WriteLine(strLine)
            Next oneComment
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Stores a row's Tag under a key made from the list view name and the row's first three
    ''' subitems, or only the first when there are two or fewer. For "ListViewMissing" with subitems
    ''' "a b", "c", "d", the key is "ListViewMissing+a_b+c+d". Rows without a Tag are ignored, and
    ''' an existing key is overwritten.
    ''' </summary>
    Private Sub UpdateSortedList(ByVal lv As ListView, ByVal lvi As ListViewItem)
        Dim strListViewItem As String = ""

        Try
            If lvi.SubItems.Count > 2 Then
                strListViewItem = lv.Name & "+" & lvi.SubItems(0).Text & "+" & lvi.SubItems(1).Text & "+" & lvi.SubItems(2).Text
            ElseIf lvi.SubItems.Count > 0 Then
                strListViewItem = lv.Name & "+" & lvi.SubItems(0).Text
            End If
            If Not lvi.Tag Is Nothing Then
                ' Uses the same space-to-underscore step as LoadComments(ListView), so keys built
                ' here match on reload.
                strListViewItem = strListViewItem.Replace(" ", "_")
                If Comments.Contains(strListViewItem) Then
                    Comments.Item(strListViewItem) = lvi.Tag
                Else
                    Comments.Add(strListViewItem, lvi.Tag)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Replaces the Comments collection with the contents of a comment file. If the file is
    ''' missing, the collection is simply left empty.
    ''' </summary>
    Private Sub LoadComments(ByVal fi As FileInfo)
        Dim sr As StreamReader
        Dim strLine As String = ""
        Dim strVars() As String

        Comments.Clear()

        If fi.Exists Then
            Try
                sr = New StreamReader(fi.FullName)
                Try
                    ' Do...Loop Until reads at least one line. For an empty file, ReadLine returns
                    ' Nothing, which VB compares equal to "", so nothing is added and Peek ends
                    ' the loop.
                    Do
                        strLine = sr.ReadLine
                        If strLine <> "" Then
                            ' Quotes are removed before splitting, and lines with no '=' are
                            ' skipped. A duplicate key makes Add throw, which ends reading at that
                            ' line but keeps the entries already loaded.
                            strVars = strLine.Replace("""", "").Split("="c)
                            If strVars.Length > 1 Then
                                Comments.Add(strVars(0).Trim, strVars(1).Trim)
                            End If
                        End If
                    Loop Until sr.Peek = -1
                Catch x As Exception

                End Try

                sr.Close()
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Restores each row's comment from the Comments collection using the same key that
    ''' UpdateSortedList builds. Rows with a comment get a light cyan background; all other rows are
    ''' reset to the list's own background, which clears highlights left from an earlier pass. Rows
    ''' whose first subitem is blank are left untouched.
    ''' </summary>
    Public Sub LoadComments(ByVal lv As ListView)
        Dim lvi As ListViewItem
        Dim strListViewItem As String = ""
        Dim Var As String

        For Each lvi In lv.Items
            Try
                If lvi.SubItems(0).Text.Trim <> "" Then
                    If lvi.SubItems.Count > 2 Then
                        strListViewItem = lv.Name & "+" & lvi.SubItems(0).Text & "+" & _
                                          lvi.SubItems(1).Text & "+" & lvi.SubItems(2).Text
                    ElseIf lvi.SubItems.Count > 0 Then
                        strListViewItem = lv.Name & "+" & lvi.SubItems(0).Text
                    Else
                        GoTo NextRecord
                    End If
                    Try
                        strListViewItem = strListViewItem.Replace(" ", "_")
                        If Comments.Contains(strListViewItem) Then
                            Var = Comments.Item(strListViewItem).ToString
                            lvi.Tag = Var.Trim
                            lvi.BackColor = System.Drawing.Color.FromArgb(255, 230, 255, 255)
                        Else
                            lvi.BackColor = lvi.ListView.BackColor
                        End If
                    Catch ex As Exception

                    End Try
                End If
            Catch ex As Exception

            End Try
NextRecord:
        Next
    End Sub

    ''' <summary>
    ''' With no project loaded, switches the sender back to the directory tab and offers to open
    ''' one. It returns True once the open command has run, and False if the user cancels.
    ''' </summary>
    Private Function ProjectIsLoaded(ByVal sender As Object) As Boolean
        If TreeViewProject.Nodes.Count = 0 Then
            DirectCast(sender, TabControl).SelectedTab = TabPageDirectoryStructure
            Me.Refresh()
            Select Case MsgBox("You must open a project folder first. Open Now?", MsgBoxStyle.OkCancel)
                Case MsgBoxResult.Ok
                    MenuItemOpen_Click(New Object, New System.EventArgs)
                    Return True
                Case Else
                    Return False
            End Select
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Dispatches on the selected page's TabIndex. Each tab's loader runs only while its flag is
    ''' False; success sets the flag so a later visit shows the existing results, and failure leaves
    ''' it False so the next visit retries.
    ''' </summary>
    Private Sub TabControlMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControlMain.SelectedIndexChanged

        Dim status As String = "Ready"
        Dim oNode As TreeNode
        MenuItemShowSignedSealed.Enabled = False
        Try
            Dim SelectedIndex As Integer = DirectCast(sender, TabControl).SelectedTab.TabIndex
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Select Case SelectedIndex
                Case TabPageDirectoryStructure.TabIndex
                    ' TabPageDirectoryStructure
                Case TabPageProjectFiles.TabIndex
                    If ProjectIsLoaded(sender) Then
                        ' Reselects the tab because ProjectIsLoaded may have switched to the
                        ' directory tab while a project was being opened.
                        DirectCast(sender, TabControl).SelectedTab = TabPageProjectFiles
                        If TabControlProjectFiles.SelectedTab Is TabPageRequiredEDFiles Then
                            CheckBoxShowAllFiles.Visible = False
                        End If
                        If Not TabProjectFiles Then
                            StatusBar1.Text = "Processing - One moment please."
                            If LoadProjectFiles() Then
                                TabProjectFiles = True
                            Else
                                TabProjectFiles = False
                                status = "Project files processing finished with error(s)."
                            End If
                        End If
                    End If

                Case TabPageFileDistribution.TabIndex
                    If ProjectIsLoaded(sender) Then
                        DirectCast(sender, TabControl).SelectedTab = TabPageFileDistribution
                        If Not TabFileDistribution Then
                            StatusBar1.Text = "Processing - One moment please."
                            If LoadFileDistribution() Then
                                TabFileDistribution = True
                            Else
                                TabFileDistribution = False
                                status = "File Distribution processing finished with error(s)."
                            End If
                        End If
                    End If
                Case TabPageDrawingFiles.TabIndex
                    If ProjectIsLoaded(sender) Then
                        DirectCast(sender, TabControl).SelectedTab = TabPageDrawingFiles
                        If Not TabDrawingFiles Then
                            StatusBar1.Text = "Processing - One moment please."
                            Refresh()
                            If LoadDrawingFiles() Then
                                TabDrawingFiles = True
                            Else
                                TabDrawingFiles = False
                                status = "Drawing files processing finished with error(s)."
                            End If
                        End If
                    End If
                Case TabPagePeddsFiles.TabIndex
                    MenuItemShowSignedSealed.Enabled = True
                    If ProjectIsLoaded(sender) Then
                        DirectCast(sender, TabControl).SelectedTab = TabPagePeddsFiles
                        If Not TabPeddsFiles Then
                            StatusBar1.Text = "Processing - One moment please."
                            If LoadPeddsFiles() Then
                                TabPeddsFiles = True
                            Else
                                TabPeddsFiles = False
                                status = "Pedds processing finished with error(s)."
                            End If
                        End If
                    End If

                Case TabPageFileSearch.TabIndex
                    If ProjectIsLoaded(sender) Then
                        DirectCast(sender, TabControl).SelectedTab = TabPageFileSearch
                        If Not TabFileSearch Then
                            StatusBar1.Text = "Initializing Search - One moment please."
                            InitFileSearch()
                            TabFileSearch = True
                            StatusBar1.Text = "Ready"
                        End If
                    End If
                Case TabPageReports.TabIndex
                    If ProjectIsLoaded(sender) Then
                        DirectCast(sender, TabControl).SelectedTab = TabPageReports
                        With TreeViewReports
                            ' Each report node's Tag records whether its data is available: the
                            ' directory structure is ready once the project tree has nodes, and
                            ' each other node follows its tab's load flag.
                            .Nodes.Item(TK.Reports.ToString).Nodes.Item(TK.Directory_Structure.ToString).Tag = (TreeViewProject.Nodes.Count > 0)
                            .Nodes.Item(TK.Reports.ToString).Nodes.Item(TK.Project_Files.ToString).Tag = TabProjectFiles
                            .Nodes.Item(TK.Reports.ToString).Nodes.Item(TK.Drawing_Files.ToString).Tag = TabDrawingFiles
                            .Nodes.Item(TK.Reports.ToString).Nodes.Item(TK.Drawing_Files.ToString).Nodes.Item(TK.Quality_Control_Reports.ToString).Checked = .Nodes.Item(TK.Reports.ToString).Nodes.Item(TK.Directory_Structure.ToString).Tag
                            ' The Pedds page may not be in TabControlMain, so its node's Tag is
                            ' updated only when the page is present.
                            If TabControlMain.TabPages.Contains(TabPagePeddsFiles) Then
                                .Nodes.Item(TK.Reports.ToString).Nodes.Item(TK.Pedds_Files.ToString).Tag = TabPeddsFiles
                            End If
                            .Nodes.Item(TK.Reports.ToString).Nodes.Item(TK.File_Search.ToString).Tag = TabFileSearch

                            ' The Reports root Tag becomes True if any child has data, and every
                            ' child with data is checked; a child without data keeps its previous
                            ' check state.
                            .Nodes.Item(TK.Reports.ToString).Tag = False
                            For Each oNode In .Nodes.Item(TK.Reports.ToString).Nodes
                                If CBool(oNode.Tag) Then
                                    .Nodes.Item(TK.Reports.ToString).Tag = True
                                    oNode.Checked = True
                                End If
                            Next
                        End With
                    End If
                Case Else

            End Select

            ' With no project open, this prompt replaces any status set above.
            If TreeViewProject.Nodes.Count = 0 Then
                status = "Please select project, Use File->Open Project, to begin."
            End If

            StatusBar1.Text = status
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        Finally

        End Try
        ' Sits outside the Try, so the cursor is restored even after an error message.
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Shared by the three result lists; SortListview sorts on the clicked column, and any sort
    ''' error is ignored.
    ''' </summary>
    Private Sub ListViewsPFSort_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListViewInvalidFolderNames.ColumnClick, ListViewExtraneous.ColumnClick, ListViewMissing.ColumnClick
        Try

            Dim lv As ListView
            lv = CType(sender, ListView)
            Call SortListview(lv, e.Column, SortOrder.None)
        Catch

        End Try
    End Sub
End Class
