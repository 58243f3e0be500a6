Imports System.IO
Imports System.Windows.Forms
Imports System.Collections.Generic
Imports QCStandards

''' <summary>
''' Drawing-file checks and QC report loading for the fmain list views. Status strings use "; "
''' between parts and a "*" before the matched standard names. LoadDrawingFiles splits them at
''' the "*" into the status and affected-discipline columns.
''' </summary>
Module modDrawingFiles

    ''' <summary>
    ''' One record of a QC report. A new instance starts at each "Filename:" line, and the "Last
    ''' Modified Date:" line closes the record and adds it to the list view.
    ''' </summary>
    Private Class ReportData
        Public Property ReportDate() As DateTime
            Get
                Return Me._reportDate
            End Get
            Set(value As DateTime)
                Me._reportDate = value
            End Set
        End Property
        Dim _reportDate As New DateTime

        Public Property ReportRun() As String
            Get
                Return Me._reportRun
            End Get
            Set(value As String)
                Me._reportRun = value
            End Set
        End Property
        Dim _reportRun As String = Nothing

        Public Property FileName() As String
            Get
                Return Me._fileName
            End Get
            Set(value As String)
                Me._fileName = value
            End Set
        End Property
        Dim _fileName As String = Nothing

        Public Property Compliance() As String
            Get
                Return Me._compliance
            End Get
            Set(value As String)
                Me._compliance = value
            End Set
        End Property
        Dim _compliance As String = Nothing

        Public Property Rule() As String
            Get
                Return Me._rule
            End Get
            Set(value As String)
                Me._rule = value
            End Set
        End Property
        Dim _rule As String = Nothing

        Public Property ModifiedBy() As String
            Get
                Return Me._modifiedBy
            End Get
            Set(value As String)
                Me._modifiedBy = value
            End Set
        End Property
        Dim _modifiedBy As String = Nothing

        Public Property ModifiedDate() As DateTime
            Get
                Return Me._modifiedDate
            End Get
            Set(value As DateTime)
                Me._modifiedDate = value
            End Set
        End Property
        Dim _modifiedDate As New DateTime

        Public Property Status() As String
            Get
                Return Me._status
            End Get
            Set(value As String)
                Me._status = value
            End Set
        End Property
        Dim _status As String = Nothing
    End Class
    ' strings used for searches- should be defined in sequence of the RecordData class parameters
    Const REPORT_DATE = "Report Date:"
    ''' <summary>
    ''' Labels are matched anywhere in a line and ignore case, because the reads use
    ''' CompareMethod.Text. The value starts one character past the label.
    ''' </summary>
    Const REPORT_RUN_BY = "Report Run By:"
    Const FILENAME = "Filename:"
    Const COMPLIANCE = "Compliance:"
    Const RULE = "Rule:"
    Const MODIFIED_BY = "Last Modified By:"
    Const MODIFIED_DATE = "Last Modified Date:"

    '********Test search for qc reports
    Friend slQCRCritical As New SortedList
    '*************

    Private Function isDigitWarning(ByVal fi As FileInfo, ByRef Status As String, ByVal iColor As Color) As Color
        ' Flags names whose first character is a digit. Text is appended to Status by
        ' reference. Signals, signing and struct folders get Goldenrod; any other folder gets
        ' Red.
        Dim fc As String
        Dim rt As String
        Dim co As Color
        co = iColor

        Try
            fc = Mid(Path.GetFileNameWithoutExtension(fi.FullName), 1, 1)
            rt = ComplianceData.getRootDiscipline(fi, ProjectPath)
            ' An empty name gives an empty fc, which fails this test, so no warning is added.
            If (fc >= "0" And fc <= "9") Then
                Select Case rt.ToLower
                    Case "signals", "signing", "struct"
                        Status = Status & "Prefix digit(s) may not be allowed; "
                        co = Color.Goldenrod
                    Case Else
                        Status = Status & "Prefix digit(s) are not allowed; "
                        co = Color.Red
                End Select
            End If

        Catch ex As Exception
            Status = Status & "Unknown error processing file name; "
            co = Color.Red
        End Try

        ' Status text has already been appended at this point, even when the incoming colour
        ' is kept.
        If iColor.Equals(Color.Red) Then
            ' if we already hit on a previous warning, ignore this one
            Return iColor
        End If
        Return co
    End Function

    Friend Function LoadDrawingFiles() As Boolean
        ' Runs the QC report pass first, then checks every project file. Returns False only
        ' when the outer loop throws, which skips the remaining files.
        Dim fi As FileInfo
        Dim co As Color
        Dim lvi As ListViewItem
        Dim lvi_ck As ListViewItem
        Dim status As String = ""
        Dim r As String
        Dim qcr As Object
        Dim fs As Boolean = True
        Dim cd As New ComplianceData

        ' reset all 
        fmain.ListViewDrawingFileNames.Items.Clear()
        fmain.ListViewDrawingFileNamesAll.Items.Clear()
        fmain.ListViewCriticalFileReport.Items.Clear()
        fmain.ListViewCriticalFileReport.Items.Clear()
        Application.DoEvents()

        ' Setting Value outside 0..Maximum throws ArgumentOutOfRangeException. The empty
        ' catches keep progress display errors from stopping the work.
        Try
            fmain.ProgressBar1.Maximum = slAllProjectFiles.Count
            fmain.ProgressBar1.Value = 0
            fmain.ProgressBar1.Visible = True
        Catch ex As Exception
        End Try

        ' QC reports are processed before the drawing files, so their results exist when
        ' critical files are matched below.
        If SearchForQCReports() Then
            ' reload all qc report files into new list view- we will then check for alternate file extensions
            ' and try to detect drawing files not represented on the list
            Try
                fmain.ProgressBar1.Maximum = fmain.ComboBoxQCFileList.Items.Count
                fmain.ProgressBar1.Value = 0
            Catch ex As Exception
            End Try
            fmain.StatusBar1.Text = "Processing QC Reports"
            ' This loop only changes the selection. Any report loading happens in the
            ' selection handler.
            For Each x In fmain.ComboBoxQCFileList.Items
                Try
                    fmain.ProgressBar1.Value += 1
                Catch ex As Exception
                End Try

                ' indirectly update the QC report list view
                fmain.ComboBoxQCFileList.SelectedItem = x
            Next
            ' SearchForQCReports returns True only with at least one item, so index 0 exists
            ' here.
            fmain.ComboBoxQCFileList.SelectedIndex = 0
            fmain.StatusBar1.Text = "Ready"
        End If
        Application.DoEvents()

        Try
            fmain.ProgressBar1.Maximum = slAllProjectFiles.Count
            fmain.ProgressBar1.Value = 0
        Catch ex As Exception
        End Try

        Try
            Dim n As Integer
            Dim ec As String = ""
            Dim col As String = ""
            Dim dwgex As DictionaryEntry
            fmain.StatusBar1.Text = "Processing Drawing files"
            ' Keys of slAllProjectFiles are full file paths, since each is turned straight
            ' into a FileInfo.
            For Each dwgex In slAllProjectFiles

                Try
                    fmain.ProgressBar1.Value += 1
                Catch ex As Exception
                End Try

                Application.DoEvents()

                ' update the main drawing files list view
                fi = New FileInfo(dwgex.Key.ToString)

                ' first item will be the file info for errored files list- clear the item color just in case
                lvi_ck = New ListViewItem(Path.GetFileNameWithoutExtension(fi.Name).ToLower)
                ' Column order is name, extension without the dot, relative folder, status,
                ' affected discipline. Columns 3 and 4 are overwritten below.
                Try
                    lvi_ck.SubItems.Add(Mid(fi.Extension, 2).ToLower)
                Catch ex As Exception
                    lvi_ck.SubItems.Add("")  ' no file ext.
                End Try
                lvi_ck.SubItems.Add(MakeRelative(fi.DirectoryName, "").ToLower)
                lvi_ck.SubItems.Add("OK")
                lvi_ck.SubItems.Add("")
                lvi_ck.ForeColor = Color.Green
                ec = Path.GetFileNameWithoutExtension(fi.Name)
                ' Only .dwg files are checked. Every other extension passes through both
                ' Select blocks untouched.
                Select Case fi.Extension.ToLower
                    Case ".dwg"
                        status = ""
                        r = MakeRelative(fi.FullName, "")
                        ' Only a relative path that begins with ".\3ddeliverables" (InStr = 1)
                        ' skips the naming rules and is marked green.
                        If InStr(r.ToLower, ".\3ddeliverables") <> 1 Then
                            status = isValidMSFileName(fi, co)
                        Else
                            status = "OK - 3D Deliverables File; "
                            co = Color.Green
                        End If
                        ' The prefix-digit check runs only when the name check did not already
                        ' give Red. Its warning goes before the "*" names, into the status.
                        If co.Equals(Color.Red) Then
                            If status = "" Or status = "Verify - *" Then status = "Non-standard DGN file name; *"
                        Else
                            Dim dw As String = ""
                            co = isDigitWarning(fi, dw, co)
                            status = status.Insert(InStr(status & "*", "*") - 1, dw)
                        End If
                        lvi_ck.ForeColor = co
                        ' Example: "OK - Matched in X list; *abc; " gives col "abc" and status
                        ' "OK - Matched in X list." A trailing "*" leaves col empty, so the
                        ' length-2 Mid throws and col becomes "No Match". With no "*", col is empty.
                        n = InStr(status, "*")

                        Try
                            col = Mid(status, n + 1)
                            col = Mid(col, 1, col.Length - 2)
                        Catch ex As Exception
                            col = "No Match"
                        Finally
                            If n > 0 Then status = Mid(status, 1, n - 1) Else col = ""
                        End Try

                        Try
                            ' Drops the final "; " and ends with a period. An empty status
                            ' throws and is left empty.
                            status = Mid(status, 1, status.Length - 2) & "." ' replace the last space
                        Catch ex As Exception
                        End Try

                        ' update the selected columns
                        lvi_ck.SubItems(3).Text = status
                        ' insert the Affected discipline column and text
                        lvi_ck.SubItems(4).Text = col

                        ' look for and load the specific file names list views for easy viewing without filters
                        If Not lvi_ck.ForeColor.Equals(Color.Green) Then
                            ' A ListViewItem can belong to only one ListView, so the copy goes
                            ' to the filtered list and the original to the full list.
                            fmain.ListViewDrawingFileNames.Items.Add(CopyItem(lvi_ck))
                        End If

                        ' include this file in all 
                        fmain.ListViewDrawingFileNamesAll.Items.Add(lvi_ck)
                    Case Else
                        ' non .DWG file
                End Select

                Select Case fi.Extension.ToLower
                    Case ".dwg"
                        ' load applicable qc report data (not all files may be reported- catch those later)
                        Try
                            ' Nothing means the file has no compliance record, so it is never
                            ' listed as critical.
                            cd = ComplianceData.FindDescriptionData(fi, True)

                            ' mark all critical files
                            If Not cd Is Nothing Then
                                If cd.isCritical Then
                                    ' critical file list- FULL PATH NAME AS KEY
                                    r = (MakeRelative(fi.DirectoryName, "") & "\" & fi.Name).ToLower
                                    qcr = slQCRCritical.Item(r)

                                    If qcr Is Nothing Then
                                        ' not found
                                        ' critical file in list view so we can add QC data
                                        lvi = fmain.ListViewCriticalFileReport.Items.Add(Path.GetFileNameWithoutExtension(fi.Name).ToLower)
                                        Try
                                            lvi.SubItems.Add(Mid(fi.Extension, 2).ToLower)
                                        Catch ex As Exception
                                            lvi.SubItems.Add("")  ' no file ext.
                                        End Try
                                        lvi.SubItems.Add(MakeRelative(fi.DirectoryName, "").ToLower)
                                        lvi.SubItems.Add("Not found in QC Reports.")
                                        lvi.ForeColor = Color.Red
                                    Else
                                        ' Critical files whose status starts with "OK" are
                                        ' left out of the critical list. A status shorter than
                                        ' two characters throws here, and the catch below
                                        ' drops the file from that list.
                                        If qcr.ToString.Substring(0, 2) = "OK" Then
                                            ' critical file and OK so go on to next
                                            Continue For
                                        End If
                                        ' critical file in list view so we can add QC data
                                        lvi = fmain.ListViewCriticalFileReport.Items.Add(Path.GetFileNameWithoutExtension(fi.Name).ToLower)
                                        Try
                                            lvi.SubItems.Add(Mid(fi.Extension, 2).ToLower)
                                        Catch ex As Exception
                                            lvi.SubItems.Add("")
                                        End Try
                                        lvi.SubItems.Add(MakeRelative(fi.DirectoryName, "").ToLower)
                                        Try
                                            status = qcr.ToString
                                            ' Cuts off the trailing "Color [...]" text that
                                            ' Color.ToString adds to slQCRCritical values. When
                                            ' that text is absent, the Mid throws and the full
                                            ' text is kept.
                                            status = Mid(status, 1, InStrRev(status, "Color [", , CompareMethod.Text) - 1)
                                        Catch ex As Exception
                                        End Try
                                        lvi.SubItems.Add(status)
                                    End If

                                    ' add the QC Report result to the listview
                                    lvi.ForeColor = getColor(qcr)
                                    lvi.SubItems.Add(cd.Name.ToLower)
                                    lvi.SubItems.Add(cd.Description)
                                End If
                            End If
                        Catch ex As Exception
                        End Try
                End Select
            Next

        Catch ex As Exception
            ' Any unhandled error ends the whole pass and returns False. The Finally hides the
            ' progress bar either way.
            MsgBox(ex.Message)
            fs = False
        Finally
            fmain.ProgressBar1.Visible = False
        End Try

        fmain.LoadComments(fmain.ListViewDrawingFileNames)
        fmain.LoadComments(fmain.ListViewCriticalFileReport)
        NothingToReport(fmain.ListViewDrawingFileNames)
        NothingToReport(fmain.ListViewCriticalFileReport)
        Return fs
    End Function

    ''' <summary>
    ''' Returns problem text for one reference, or "" when none is found, and recolours lvi. A
    ''' leading "." resolves against ProjectPath, then falls back to SourcePath. "x=path"
    ''' resolves after the "=" against SourcePath. A ":" or "//" marks an absolute path.
    ''' </summary>
    Private Function CheckReference(rf As String, SourcePath As String, lvi As ListViewItem) As String
        Dim fra As FileInfo
        Dim wild As String = ""
        Dim tr As Integer
        Dim FilePath As String = ""
        Dim EC As String = ""

        Try
            If Mid(rf.Trim, 1, 1) = "." Then
                fra = New FileInfo(Path.Combine(ProjectPath, rf))
                FilePath = fra.FullName
                fra = New FileInfo(FilePath)
                ' The file was found only by name in the source folder, so the reference is
                ' kept as a Goldenrod warning, not Red.
                If Not fra.Exists Then
                    ' check for file in the local discipline folder -- if not local, then not found-- search project dir for possible match

                    ' look for file in local discipline file path
                    fra = New FileInfo(Path.Combine(SourcePath, Path.GetFileName(rf)))
                    If Not fra.Exists Then
                        EC += "Ref. file not found as, " & FilePath & "; "
                        lvi.ForeColor = Color.Red
                    Else
                        EC += "Ref. file found in discipline folder, but may be specified incorrectly; "
                        lvi.ForeColor = Color.Goldenrod
                    End If
                End If
            Else
                Try
                    Dim rf1 As String = rf.Trim
                    tr = InStr(rf1, "=")
                    If tr > 0 Then
                        wild = ""
                        Try
                            ' remove the attach code and load just the unc name
                            rf1 = Mid(rf1, tr + 1)
                            ' case of overrides (similar to Reference Editor)          
                            fra = New FileInfo(Path.Combine(SourcePath, rf1))
                            If Not fra.Exists Then wild = "Ref. file not found as " & MakeRelative(fra.FullName & "; ", "")
                        Catch ex As Exception
                            wild = "Ref. file error: " & ex.Message & " for " & rf1 & "; "
                        End Try
                        If wild <> "" Then lvi.ForeColor = Color.Red
                        EC &= wild
                    Else
                        ' case of a full path reference
                        tr = InStr(rf1, ":")
                        ' ":" catches drive-letter paths. "//" catches paths given with
                        ' forward slashes.
                        If tr = 0 Then tr = InStr(rf1, "//")

                        If tr > 0 Then
                            ' all statements with unc paths will cause the file to show unsaved changes when opened
                            ' warning for references to full path files
                            Try
                                fra = New FileInfo(rf1)
                                If Not fra.Exists Then
                                    wild = "Ref. file not found as, " & fra.FullName & "; "
                                Else
                                    wild = "Ref. file  found as, " & fra.FullName & "; "
                                End If
                            Catch ex As Exception
                                wild = "Ref. file error: " & ex.Message & " for " & rf1 & "; "
                            End Try
                            lvi.ForeColor = Color.Red
                            EC &= "Ref. file path is not relative; " & wild
                        End If
                    End If
                Catch ex As Exception
                    EC += ex.Message
                End Try
            End If

        Catch ex As Exception
            EC += "Unknown error, Please report; "
            lvi.ForeColor = Color.Red
        End Try


        Return EC

    End Function

    ''' <summary>
    ''' Same search with the digit-count result thrown away.
    ''' </summary>
    Private Function FileFound(ByVal fn As String, ByVal Index As Integer, ByRef fName As String) As Boolean
        FileFound = FileFound(fn, Index, fName, 0)
    End Function

    ''' <summary>
    ''' Searches the name list at position Index of ComplianceData.Filenames. Each key is a
    ''' pattern, and each "%" stands for one digit. Example: key "str%%" with fn "str12abc":
    ''' "str" matches at position 1, two leading digits equal two "%", so True with fName "str".
    ''' With fn "str123x", 3 ≠ 2 gives False with nStatus 2, which callers report as the wrong
    ''' digit count. nStatus stays -1 when no digits were compared.
    ''' </summary>
    Private Function FileFound(ByVal fn As String, ByVal Index As Integer, ByRef fName As String, ByRef nStatus As Integer) As Boolean
        Dim len As Integer
        Dim n As Integer
        Dim sn As SortedList

        nStatus = -1
        fName = ""
        'find to  exact match allowing prefix of 1 digit in addition to % matches
        sn = ComplianceData.Filenames.GetByIndex(Index)
        ' fa grows one slot per key and ends with one unused slot, hence the loop starts at
        ' Length - 2. An empty list gives length 1, so the loop never runs and the result is
        ' False.
        Dim fa(0) As String
        For Each drg As DictionaryEntry In sn
            fa(fa.Length - 1) = drg.Key.ToString
            ReDim Preserve fa(fa.Length)
        Next

        ' Keys are walked from last to first in sorted order, so a key that extends a shorter
        ' key is tried before it.
        For n = fa.Length - 2 To 0 Step -1
            len = InStr(fa(n), "%")
            If len > 0 Then
                Try
                    If InStr(fn, Mid(fa(n), 1, len - 1)) = 1 Then
                        ' lead in string matched
                        Dim [of], d As Short  ' number of percent positions
                        [of] = 0
                        d = 0

                        Try
                            'count digits at start of file name, if any (for structures)
                            For Each ch As Char In Mid(fn, len)
                                If ch >= "0" And ch <= "9" Then
                                    [of] += 1
                                Else
                                    Exit For
                                End If
                            Next

                            ' No leading digits means this pattern cannot match, so nStatus
                            ' stays -1 for it.
                            If [of] = 0 Then Exit Try

                            'count number of percent positions in CS name (maximum for this name)- if match len(filename) must be the same
                            For Each ch As Char In Mid(fa(n), len)
                                ' Counts every "%" from the first one on, not just an unbroken
                                ' run.
                                If ch = "%" Then d += 1
                            Next
                            nStatus = d
                            'remove hidden characters before returning
                            fName = fa(n)
                            fName = fName.Replace("%", " ").TrimEnd
                            If [of] > 0 And [of] = d Then
                                Return True
                            End If
                        Catch ex As Exception  ' unbound error
                        End Try
                    End If
                Catch ex As Exception
                End Try
            Else
                'no % so just do a straight compare
                If InStr(fn, fa(n)) = 1 Then
                    fName = fa(n)
                    fName = fName.Replace("%", " ").TrimEnd 'remove hidden characters before returning
                    Return True
                End If
            End If
        Next
        Return False

    End Function

    ''' <summary>
    ''' Only acts on names starting with "b" or "bw". It strips the prefix and leading digits,
    ''' then looks up the rest in the struct list, trying geotech first for geotech folders.
    ''' Returns True when status ends non-empty. For names not starting with "b", status is left
    ''' as passed in.
    ''' </summary>
    Private Function ProcessAllExceptions(dn As String, fname As String, name As String, names As String, ByRef co As Drawing.Color, ByRef status As String) As Boolean
        Dim n As Integer
        Dim fn As String
        Dim st As Boolean = False  ' found and set flag

        'special processing for exceptions match, etc.
        Try
            If Mid(fname, 1, 1).ToLower = "b" Then
                'allowed for beams files in roads that look like structures file names
                status = "OK - "
                fn = Mid(fname, 2)
                Dim dg() As Char = fn.ToCharArray ' point to the first digit
                If Char.IsDigit(dg(0)) Then
                    For n = 0 To dg.Length - 1
                        If Char.IsLetter(dg(n)) Then
                            fn = Mid(fn, n + 1)
                            Exit For
                        End If
                    Next
                    ' n is the index of the first letter after the prefix. Example: "b123abc"
                    ' gives n = 3, so a warning, and fn "abc". With no letter at all, n ends
                    ' at the length and fn keeps the digits.
                    If n > 2 Then
                        co = Color.Goldenrod
                        status = "Verify - Too many digits after B prefix; "
                    End If
                Else
                    'try for BW prefix
                    Try
                        If Mid(fname, 2, 1).ToLower = "w" Then
                            fn = Mid(fname, 3)
                            Dim dgw() As Char = fn.ToCharArray ' point to the first digit
                            If Char.IsDigit(dgw(0)) Then
                                For n = 0 To dgw.Length - 1
                                    If Char.IsLetter(dgw(n)) Then
                                        fn = Mid(fn, n + 1)
                                        Exit For
                                    End If
                                Next
                                If n > 2 Then
                                    co = Color.Goldenrod
                                    status = "Verify - Too many digits after BW prefix; "
                                End If
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                End If

                fname = fn
                st = False
                If dn = "geotech" Then
                    st = FileFound(fname, ComplianceData.Filenames.IndexOfKey("geotech"), name)
                    If Not st Then
                        st = FileFound(fname, ComplianceData.Filenames.IndexOfKey("struct"), name)
                        ' Forces Case Else below, so a geotech-folder file found only in the
                        ' struct list is reported as a Verify.
                        If st Then dn = "xxxxx" ' prevent possible match below
                    End If
                Else
                    st = FileFound(fname, ComplianceData.Filenames.IndexOfKey("struct"), name)
                End If
                If st Then
                    ' A struct match lifts Red to Green. Only struct and geotech folders stay
                    ' green; others become Goldenrod below.
                    If co.Equals(Color.Red) Then co = Color.Green
                    Select Case dn
                        Case "struct", "geotech"
                            status = status & "Matched as expected in " & dn.ToUpper & " discipline list; *" & name & "; "
                        Case Else
                            co = Color.Goldenrod
                            If status = "OK - " Then
                                status = "Verify - Found in STRUCT discipline list; *" & name & "; "
                            Else
                                status = status & "Found in STRUCT discipline list; *" & name & "; "
                            End If
                    End Select
                Else
                    ' An empty status makes the function return False, so callers go on to
                    ' other checks.
                    status = ""
                End If
            End If

        Catch ex As Exception
        End Try

        If status <> "" Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns "&lt;result&gt;; *&lt;matched names&gt;; " and sets co by reference: Green when
    ''' matched in its folder's list, Goldenrod for verify, Red for no match. co starts Red so
    ''' any early failure reads as non-compliant.
    ''' </summary>
    Private Function isValidMSFileName(ByVal fi As FileInfo, ByRef co As Color) As String
        Dim n As Integer
        Dim ec As String = ""
        Dim st As Boolean = False  ' found and set flag
        Dim names As String = ""
        Dim fn As String
        Dim fname As String
        Dim rtdn As String ' discipline straight from path

        rtdn = ""
        names = ""
        fn = ""
        fname = ""
        Try
            co = Color.Red
            fn = Path.GetFileNameWithoutExtension(fi.Name.ToLower)

            Try
                ' The length guard keeps Substring(0, 3) from throwing on names shorter than
                ' three characters.
                If fn.Length > 2 Then
                    If fn.Substring(0, 3).ToLower = "cm_" Then
                        co = Color.Green
                        ' The name after ";*" becomes the affected-discipline text in
                        ' LoadDrawingFiles.
                        ec = "OK - Matched as expected, County Map ;*CM_; "
                        Return ec
                    ElseIf fn.Substring(0, 3).ToLower = "cs_" Then
                        co = Color.Green
                        ec = "OK - Matched as expected, County Map ;*CS_; "
                        Return ec
                    End If
                End If
            Catch ex As Exception
            End Try

            ' The folder's discipline is looked up among the list keys. If the folder is not a
            ' key, st stays False and "Non-standard discipline folder" is added below.
            rtdn = ComplianceData.getRootDiscipline(fi, ProjectPath).ToLower
            For Each drg As DictionaryEntry In ComplianceData.Filenames
                If rtdn = drg.Key.ToString Then
                    If FileFound(fn, ComplianceData.Filenames.IndexOfKey(rtdn), fname, n) Then
                        co = Color.Green
                        ec = "OK - Matched as expected in " & rtdn.ToUpper & " discipline list; *" & fname & "; "
                        ' Exit Try skips the fallback search. The final exceptions pass runs
                        ' only while co is Red.
                        Exit Try
                    Else
                        ' n > 0 means the prefix matched but the digit count differed, and n
                        ' holds the expected count.
                        If n > 0 Then
                            ' follows project naming but wrong # digits
                            co = Color.Goldenrod
                            ec = "Verify - Found in " & rtdn.ToUpper & " discipline list, " & n.ToString & " digits expected after prefix; *" & fname & "; "
                            Exit Try
                        Else
                            ' special cases for structures, geotech
                            If rtdn = "struct" Or rtdn = "geotech" Then
                                If ProcessAllExceptions(rtdn, fn, fname, names, co, ec) Then Exit Try
                            End If
                            st = True
                            ' st marks that the folder is a known discipline. The name just
                            ' isn't in its list, so all lists are searched next.
                            Exit For
                        End If
                    End If
                End If
            Next

            ' only get here if discipline not matched
            ec = ""
            ' Reached when the folder is not a discipline or the name is missing from its
            ' list. The roadway list is tried first. Only when it fails is every list
            ' searched, and every hit is appended, so one file can name several disciplines.
            co = Color.Red
            'bypass possible errors such as wrongly named directory check
            If FileFound(fn, ComplianceData.Filenames.IndexOfKey("roadway"), fname, n) Then
                names &= fname & "; "
                co = Color.Goldenrod
                ec = "Verify - " & ec & "Found in ROADWAY discipline list; "
            Else
                Dim pre As Boolean = True
                For Each dr As DictionaryEntry In ComplianceData.Filenames
                    If FileFound(fn, ComplianceData.Filenames.IndexOfKey(dr.Key.ToString), fname, n) Then
                        names &= fname & "; "
                        co = Color.Goldenrod
                        If pre Then
                            pre = False
                            ec = "Verify - " & ec
                        End If
                        ec = ec & "Found in " & dr.Key.ToString.ToUpper & " discipline list; "
                    Else
                        If n > 0 Then
                            ' follows project naming but wrong # digits
                            names &= fname & "; "
                            co = Color.Goldenrod
                            ' pre makes sure "Verify - " is added once, before the first hit.
                            If pre Then
                                pre = False
                                ec = "Verify - " & ec
                            End If
                            ec = String.Concat(ec, "Found in ", dr.Key.ToString.ToUpper, " discipline list, ", n.ToString, " digits expected after prefix; ")
                        End If
                    End If
                Next
            End If

            ' No hit in any list. st True means the folder itself was a known discipline.
            If ec = "" Then
                ec = "Verify - Non-standard DGN file name; "
                If Not st Then ec = ec & "Non-standard discipline folder; "
            End If

            ' With no names, the text ends in "*". LoadDrawingFiles then shows "No Match" in
            ' the discipline column.
            ec &= "*" & names

        Catch ex As Exception
            ' Keeps any partial text. co is left at whatever it was set to before the error.
            ec = "Warning - " & ec & "*" & names
        End Try

        ' Last chance for Red names: a "b"/"bw" prefixed name may match the struct list. Doing
        ' so overwrites ec.
        If co.Equals(Color.Red) Then
            ProcessAllExceptions(rtdn, fn, fname, names, co, ec)
        End If

        Return ec
    End Function

    ''' <summary>
    ''' Returns True when at least one .txt project file is a QC report. Clears slQCRCritical so
    ''' stale entries from an earlier project do not remain.
    ''' </summary>
    Friend Function SearchForQCReports() As Boolean
        Dim fir As FileInfo
        Dim ddr As DictionaryEntry

        fmain.ComboBoxQCFileList.Items.Clear()
        slQCRCritical.Clear()
        fmain.StatusBar1.Text = "Searching for QC Reports"
        fmain.Refresh()

        Try
            ' look for qc report files and excel formatted files of the same name
            For Each ddr In slAllProjectFiles
                fir = New FileInfo(ddr.Key.ToString)
                If fir.Extension.ToLower = ".txt" Then
                    If isQCReport(fir) Then fmain.ComboBoxQCFileList.Items.Add(fir.FullName)
                End If
            Next

            If fmain.ComboBoxQCFileList.Items.Count = 0 Then
                fmain.ComboBoxQCFileList.Text = ""
                Return False
            Else
                fmain.ComboBoxQCFileList.SelectedItem = fmain.ComboBoxQCFileList.Items(0)
            End If

        Catch ex As Exception
            fmain.StatusBar1.Text = "Failed while locating QC Report files"
            fmain.ComboBoxQCFileList.Text = ""
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' A file counts as a QC report only if the title appears in its first four lines. rr
    ''' counts non-matching lines, and reading stops once it passes 3. A blank setting falls
    ''' back to the built-in title.
    ''' </summary>
    Private Function isQCReport(fi As FileInfo) As Boolean
        Dim sr As System.IO.StreamReader
        Dim s As String
        Dim qc As Boolean = False
        Dim rr As Integer
        Dim st As String

        ' An open failure here propagates to SearchForQCReports, whose catch stops the whole
        ' search.
        sr = New StreamReader(fi.FullName)
        ' the search title comes from My.Settings
        st = My.Settings.PELTELIN_QC_SEARCH_TITLE
        If Trim(st) = "" Then st = "PELTELIN QCInspector Status Report"
        rr = 0
        Try
            Do
                s = sr.ReadLine
                ' InStr returns a position, so any value above 0 counts as found. A Nothing
                ' line at end of file gives 0.
                If InStr(s, st) Then
                    qc = True
                    Exit Try
                Else
                    rr += 1
                End If
                If rr > 3 Then Exit Try
            Loop While Not s Is Nothing

        Catch ex As Exception
        Finally
            Try
                sr.Close()
            Catch ex As Exception

            End Try
        End Try
        Return qc
    End Function

    ''' <summary>
    ''' Header lines give the report date and runner. Each record runs from "Filename:" to "Last
    ''' Modified Date:", and the closing line adds one row and one slQCRCritical entry. Returns
    ''' False if the file cannot be read.
    ''' </summary>
    Friend Function ProcessSelectedQCReport(fname As String) As Boolean
        'process each QC report
        'File Checker Report for C:\temp\

        'Report Date
        'Report run by
        'Placed into listview columns with  exception of above

        'Filename:
        'Compliance:
        'Rule:
        'Last Modified by:
        'Last Modified Date:

        Dim InputString As String
        Dim ix As Integer
        Dim lvi As ListViewItem
        Dim rd As New ReportData
        Dim FileRoot As String = ""
        Dim sr As System.IO.StreamReader
        Dim ln As Integer = 0
        Dim pos As Integer = 0
        Dim ep As Integer = 0
        Dim ds, runBy As String
        Dim modifiedDate As String
        Dim FirstError As Boolean = True

        InputString = ""
        lvi = New ListViewItem


        Try
            sr = New StreamReader(fname)


            ' open, and locate the beginning of stream block before QC block
            fmain.ListViewQCReport.Items.Clear()

            ds = ""
            runBy = ""
            modifiedDate = ""
            Dim rr As Boolean = False ' date was found
            ' The body runs at least once. An empty file yields one Nothing line, which
            ' matches no label.
            Do
                InputString = sr.ReadLine
                ln += 1
                ' Labels are tried in this order, and GoTo finished takes only the first hit,
                ' so each line fills one field.
                ix = InStr(InputString, REPORT_DATE, CompareMethod.Text)
                If ix > 0 Then
                    ' InStr and Mid are 1-based, so Mid from pos + 1 skips the space after
                    ' the label. Example: "Rule: X" gives ix 1, pos 6, value "X"; "Rule:" gives "".
                    pos = ix + REPORT_DATE.Length
                    ds = Mid(InputString, pos + 1)
                    GoTo finished
                End If

                ix = InStr(InputString, REPORT_RUN_BY, CompareMethod.Text)
                If ix > 0 Then
                    pos = ix + REPORT_RUN_BY.Length
                    runBy = Mid(InputString, pos + 1)
                    GoTo finished
                End If

                ' new revised report template- the files are now listed as the first column in the report

                ix = InStr(InputString, FILENAME, CompareMethod.Text)       ' each record block starts with the file name 
                If ix > 0 Then
                    rd = New ReportData
                    pos = ix + FILENAME.Length
                    ' The file name stops before the last " : ", when there is one.
                    ep = InputString.LastIndexOf(" : ")
                    If ep > 0 Then
                        rd.FileName = InputString.Substring(pos, ep - pos) ' FILENAME used here
                    Else
                        rd.FileName = Mid(InputString, pos + 1) ' FILENAME used here
                    End If
                    GoTo finished
                End If

                ix = InStr(InputString, COMPLIANCE, CompareMethod.Text)
                If ix > 0 Then
                    pos = ix + COMPLIANCE.Length
                    ' The compliance value stops before the last " (", and the rest goes to
                    ' Status.
                    ep = InputString.LastIndexOf(" (")
                    If ep > 0 Then
                        rd.Compliance = InputString.Substring(pos, ep - pos)
                        rd.Status = InputString.Substring(ep) ' also available if needed
                    Else
                        rd.Compliance = Mid(InputString, pos + 1)
                    End If
                    GoTo finished
                End If

                '   then follows RULE:   then you may hit on the modified date
                ix = InStr(InputString, RULE, CompareMethod.Text)
                If ix > 0 Then
                    pos = ix + RULE.Length
                    rd.Rule = Mid(InputString, pos + 1)
                    GoTo finished
                End If

                ix = InStr(InputString, MODIFIED_BY, CompareMethod.Text)
                If ix > 0 Then
                    pos = ix + MODIFIED_BY.Length
                    rd.ModifiedBy = Mid(InputString, pos + 1)
                    GoTo finished
                End If

                ix = InStr(InputString, MODIFIED_DATE, CompareMethod.Text)
                If ix > 0 Then
                    pos = ix + MODIFIED_DATE.Length
                    modifiedDate = Mid(InputString, pos + 1)
                    ' Only the modified-date line closes a record. A report without it adds no
                    ' rows.
                    rr = True
                    GoTo finished
                End If

                ' and the last item before processing the record in the list view- the modified date is the last input in this data file
finished:
                ' An empty or unparsable date throws into the catch below, so the record is
                ' skipped and the error dialog appears.
                If rr Then
                    Try
                        rr = False
                        Dim remarks As String = ""
                        ' BEGIN QC INFO

                        rd.ReportDate = DateTime.Parse(ds)
                        rd.ModifiedDate = DateTime.Parse(modifiedDate) ' make available 

                        Dim fi As FileInfo = New FileInfo(rd.FileName)
                        Dim FileTitle As String = Path.GetFileNameWithoutExtension(fi.Name).ToLower
                        Dim DRelativePath As String = MakeRelative(fi.DirectoryName, SubstitutePath(fi.DirectoryName).ToLower)
                        lvi = fmain.ListViewQCReport.Items.Add(FileTitle)
                        Try
                            lvi.SubItems.Add(Mid(fi.Extension, 2).ToLower)  ' list extension after title
                        Catch ex As Exception
                            lvi.SubItems.Add("") ' no extension...assume all qc file data references files with extensions!
                        End Try

                        ' FILE NAME IS ALWAYS UPDATED
                        ' the report reflects the original QC drawing path, the actual file may not be there 
                        ' check to see if the file is on the local file system
                        Try
                            ' A path starting with "." is relative to ProjectPath. Example:
                            ' ".\roads" gives ProjectPath & "\roads\name.ext". Anything else
                            ' is tried as an absolute folder.
                            If Mid(DRelativePath, 1, 1) = "." Then
                                If Not New FileInfo(ProjectPath & Mid(DRelativePath, 2) & "\" & lvi.Text & "." & lvi.SubItems(1).Text).Exists Then
                                    GoTo BadPath ' file not found as report says
                                End If
                                lvi.ForeColor = Color.Green ' file found as report says
                            Else
                                If New FileInfo(DRelativePath & "\" & lvi.Text & "." & lvi.SubItems(1).Text).Exists Then
                                    lvi.ForeColor = Color.Green
                                End If
                            End If
BadPath:
                        Catch ex As Exception

                        Finally
                            ' A file not found leaves the item's default colour, so anything
                            ' not Green here ends up Red with "Not found on disk".
                            If Not lvi.ForeColor.Equals(Color.Green) Then
                                remarks &= "Not found on disk; "
                                lvi.ForeColor = Color.Red
                            End If
                        End Try

                        ' just show the directory relative part of the QC file
                        lvi.SubItems.Add(DRelativePath)    ' if green- same as source file; else check for this file


                        ' with file data documented, look for discipline records from which to match for critical status, etc.
                        Dim cd As ComplianceData = ComplianceData.FindDescriptionData(fi, False)
                        ' The False lookup is tried first, then the True one. With no record,
                        ' a placeholder keeps the row: not critical, thresholds -1, and
                        ' Goldenrod unless already Red.
                        If cd Is Nothing Then cd = ComplianceData.FindDescriptionData(fi, True)
                        If cd Is Nothing Then
                            cd = New ComplianceData("dummy")
                            cd.AddedThreshold = -1
                            cd.CompThreshold = -1
                            cd.isCritical = False
                            cd.Description = ""
                            cd.Found = False
                            remarks &= "QC data not found for discipline\file; "
                        Else
                            cd.Found = True
                        End If

                        If cd.isCritical Then
                            lvi.SubItems.Add("True")
                        Else
                            lvi.SubItems.Add("False")
                        End If
                        If Not lvi.ForeColor.Equals(Color.Red) And Not cd.Found Then lvi.ForeColor = Color.Goldenrod

                        ' check for manually entered compliance threshold
                        If cd.CompThresholdMet(rd.Compliance) Then
                            lvi.ForeColor = Color.Red
                            remarks &= "File Compliance percent < " & cd.CompThreshold & "%; " ' docs exceptions and non-compliance
                        End If

                        lvi.SubItems.Add(rd.Compliance)
                        lvi.SubItems.Add(String.Concat(rd.ModifiedDate.ToShortDateString, " ", rd.ModifiedDate.ToShortTimeString))

                        lvi.SubItems.Add(rd.ModifiedBy)  ' ** includes a user name
                        lvi.SubItems.Add(rd.Rule)

                        ' prune off last ";"
                        If Trim(remarks) <> "" Then
                            ' Drops the final "; " and adds a period. Example: "Not found on
                            ' disk; " becomes "Not found on disk.".
                            remarks = Mid(remarks, 1, Len(remarks) - 2) & "."
                        Else
                            remarks = "OK"
                        End If
                        'add on the non-compliant bits and pieces

                        lvi.SubItems.Add(remarks)
                        ' Key shape matches the critical-file key in LoadDrawingFiles:
                        ' relative folder, "\", file name, in lowercase.
                        FileRoot = (DRelativePath & "\" & fi.Name).ToLower
                        ' SortedList.Add throws on a duplicate key, so the first record for a
                        ' path wins.
                        If Not slQCRCritical.Contains(FileRoot) Then
                            ' The value is the remark followed by Color.ToString, e.g.
                            ' "OKColor [Green]". LoadDrawingFiles cuts it at "Color [".
                            slQCRCritical.Add(FileRoot, remarks & lvi.ForeColor.ToString)
                        End If
                    Catch ex As Exception
                        Dim cm As String = "FileChecker failed to correctly process this QC file: " & vbLf & vbLf & fname & vbLf & vbLf & "System error message: " & ex.Message & vbLf & vbLf & "This file may have a QC data format FileChecker does not know.  If you believe this file is correct, please report to BRIRINIX." & vbLf & vbLf & "Note: You will see this error each time FileChecker accesses this file.  This will only affect processing for this file." & vbLf & vbLf & "The following record, starting at line no. " & (ln - 1).ToString & " may have caused the problem: " & vbLf & vbLf & Chr(34) & InputString & Chr(34)
                        ' FirstError is local to this call, so the dialog shows at most once
                        ' per report load.
                        If FirstError Then
                            FirstError = False
                            Dim fm As New frmMessage()
                            fm.ShowDialog("FileChecker QC Data Error (Displays only once per QC file)", cm)
                        End If
                    End Try
                End If

            Loop While sr.Peek <> -1
            sr.Close()

        Catch ex As Exception
            If sr IsNot Nothing Then sr.Close()
            Return False
        Finally
            ' Runs in Finally so comments are loaded even when reading the report fails.
            fmain.LoadComments(fmain.ListViewQCReport)
        End Try

        Return True

    End Function

End Module
