' Holds the application-wide state shared by the other modules, and the startup sequence that
' fills it. MainStartup picks the project folder from the command line or the saved setting and
' reads the server paths from environment variables. It then loads the standard folder list, the
' compliance workbook and the file-type list, showing a message box for each one that fails. The
' path lookup has to run before the template and the workbook are loaded, since both of their
' paths come from SitePath. The project file list searched by FileSearch and the StopProcessing
' flag polled by long loops also live here.
Imports QCStandards

Module modMain
    Public fmain As frmMain

    ''' <summary>
    ''' The assembly name doubles as the application key for GetSetting, so renaming the assembly
    ''' loses the saved current project.
    ''' </summary>
    Friend AppName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name

    Friend MyAppPath As String
    Friend ProjectPath As String
    ''' <summary>
    ''' The prefix given to MakeRelative for template tree paths, so that template folders and
    ''' project folders compare in the same relative form.
    ''' </summary>
    Friend Const _ROOT_ = "root"

    Friend CurrentProject As String
    Friend TotalProjectFiles As Integer

    Friend SitePath As String = ""
    Friend ProjectTemplatePath As String = ""
    Friend ProjectsFolderPath As String = ""

    Friend fAbort As Form
    Friend SheetInfoFile As String

    ''*******************************migrated to new objects*********************************

    Friend Const vbQT = """"

    ''constant for sha values
    Friend Const SHA_NOT_COMPUTED = "SHA-1 not computed"
    ''' <summary>
    ''' The search boxes' placeholder texts: a box that shows one sets no filter.
    ''' </summary>
    Friend Const ALL_NAMES = "[All Names]"
    Friend Const ALL_TYPES = "[All Types]"
    Friend Const IGNORE_TEXT = "[Ignore Text]"

    ''all project file collection for fast search
    Friend slAllProjectFiles As SortedList = New SortedList
    ''all file types in project dictionary
    Friend slAllProjectFileTypes As SortedList = New SortedList

    ''project folders collection
    Friend slProjectFolders As SortedList = New SortedList

    ''CAiCE file types collection
    Friend slCAiCEFileTypes As SortedList = New SortedList

    ''' <summary>
    ''' The shared stop flag: long loops here and in other modules check it and leave early, and the
    ''' search's exit routine sets it back to False.
    ''' </summary>
    Friend StopProcessing As Boolean = False
    Friend LocalAppData As String = AppendSlash(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData))

    Friend PAI As ProjectAttributeInfo
    Friend fcProject As PROJECT

    ''enum for attribute indexes
    Friend Enum AttributeInfoEnum
        ''' <summary>
        ''' Values restart at 0 three times, so Comments to Type, Discipline to Description and
        ''' Created to Read index three separate attribute lists. Equal values are not
        ''' interchangeable, and ToString on a shared value may return any of its names.
        ''' </summary>
        Comments = 0
        Group = 1
        Type = 2
        Discipline = 0
        Path = 1
        Name = 2
        Extension = 3
        Size = 4
        SHA1 = 5
        Description = 6
        Created = 0
        Modified = 1
        Read = 2
    End Enum
    Friend aie As AttributeInfoEnum
    Friend alStandardFolders As ArrayList = New ArrayList
    Friend PELTELIN2004 As Boolean = False
    Friend CurrentFAI As FolderAttributeInfo = New FolderAttributeInfo

    ''Report Status flag
    Friend QCReportStatus As Boolean = True

    '''xls report sheet column index
    Friend Enum Column As Integer
        ''' <summary>
        ''' Several sheet layouts share this enum, so values repeat (Type and QFRType are both 1,
        ''' Status and QFRRelativePath are both 3); use the member named for the sheet being
        ''' written.
        ''' </summary>
        Filename = 0
        Type = 1
        QFRType = 1
        QFRRelativePath = 3
        RelativePath = 2
        SIRelativePath = 1
        Status = 3
        Names = 4
        ModDate = 4
        SHA = 5
    End Enum

    'CAiCE report file sections
    Friend Enum RFCols As Integer
        ''' <summary>
        ''' Implicit values run from 0 to 5 in declaration order, so reordering the members moves
        ''' the columns.
        ''' </summary>
        Filename
        Type
        RelativePath
        Size
        ModDate
        Status
    End Enum

    'search results columns
    Friend Enum SearchColumn As Integer
        ''' <summary>
        ''' Starts at 1 because column 0 of each search row is the item's empty text; later members
        ''' count on from there to match the sub-items FileSearch adds.
        ''' </summary>
        Filename = 1
        Type
        RelativePath
        Size
        ModDate
    End Enum

    ' ''general report sections
    Friend Enum ReportSections As Integer
        ''' <summary>
        ''' Header and DirectoryStructure share the value 0.
        ''' </summary>
        Header = 0
        DirectoryStructure = 0
        ProjectFiles = 1
        DrawingFiles = 2
        Pedds = 3
        Search = 4
        Comments = 5
    End Enum

    'report tree node keys; the value indexes Titles
    Friend Enum TK As Integer
        Missing_Folders = 0
        Non_Standard_Folder_Names = 1
        Invalid_Folder_Names = 2
        Directory_Structure = 3
        Required_ED_Files = 4
        SheetNDX_Files = 5
        Invalid_File_Names = 6
        Duplicate_File_Names = 7
        Duplicate_File_Data = 8
        Miscellaneous = 9
        Project_Files = 10
        Non_Standard_File_Names = 11
        Quality_Control_Reports = 12
        Critical_Files = 13
        Design_Attributes = 14
        Drawing_Files = 15
        Manifest_Files = 17
        Signature_Files = 18
        Disk_Files = 19
        Index_Files = 20
        Not_Signed_Sealed_Files = 21
        Pedds_Files = 22
        File_Search = 23
        Reports = 24
    End Enum
    'report tree node texts, as the designer names the same nodes; 16 has no node
    Friend Titles() As String = {"Missing Folders", "Non-Standard Folder Names", "Invalid Folder Names", "Directory Structure", _
        "Required Files", "SheetNDX Files", "Invalid File Names", "Duplicate File Names", "Duplicate File Data", "Miscellaneous Files", _
        "Project Files", "Non-Standard File Names", "Quality Control Reports", "Critical Files", "Design Attributes", "Drawing Files", _
        Nothing, "Manifest Files", "Signature Files", "Disk Files", "Index Files", "Not Signed or Sealed Files", "Pedds Files", _
        "File Search", "Reports"}

#Region "Global variables Init"
    ''end init of global variables
    '''global command line arguments
    Public Function GetCommandLineArgs() As String()
        ' Splits at every single space, so a path containing spaces is broken into pieces and
        ' repeated spaces leave empty entries.
        Dim delim As String = " "
        Dim xCommand As String = Command()
        Dim ary() As String = xCommand.Split(delim.ToCharArray)
        Return ary
    End Function

    Friend Sub MainStartup()
        ' The whole command line, less the quotes around it, is taken as one path, so a path
        ' with spaces stays in one piece.
        ProjectPath = Command()
        ProjectPath = AppendSlash(ProjectPath.Trim.Trim(""""c))
        MyAppPath = Application.StartupPath

        ' With no path on the command line, the last project saved under the Files section is
        ' used.
        If ProjectPath <> "" Then
            CurrentProject = ProjectPath
        Else
            CurrentProject = GetSetting(AppName, "Files", "CurrentProject", "")
        End If

        ' ProjectPath becomes the resolved full name only when the folder exists; otherwise it
        ' keeps the command-line value, and a bad saved path is ignored without a message.
        Try
            If CurrentProject.Trim <> "" Then
                With New IO.DirectoryInfo(CurrentProject)
                    If .Exists Then
                        ProjectPath = .FullName
                    End If

                End With
            End If
        Catch
        End Try

        ' This call fills ProjectTemplatePath, tested below, and SitePath, used for the compliance
        ' workbook, so it must come first.
        getPELTELINPaths()
        Dim errMsg As String = ""
        If Not LoadStandardFolderList() Then
            errMsg = "Could not load " & My.Settings.PELTELIN_PROJECT_TEMPLATE & "  from PELTELIN software install." & vbLf & vbLf & "Check following path value - " & vbLf & vbLf & "System environment variable: " & My.Settings.PELTELIN_SERVER
            MsgBox(errMsg, MsgBoxStyle.Critical)
        Else
            ' An empty ProjectTemplatePath means the server environment variable was not set.
            If ProjectTemplatePath = "" Then MsgBox("Default " & My.Settings.PELTELIN_PROJECT_TEMPLATE & " loaded from application embedded resourse.", MsgBoxStyle.Information)
        End If

        ' With SitePath empty, Path.Combine returns the file name alone, so the workbook is looked
        ' for relative to the current directory.
        Dim PELTELINStandardsFile As String = IO.Path.Combine(SitePath, My.Settings.PELTELIN_COMPLIANCE_DATA)
        If Not ComplianceData.LoadComplianceDataXLSX(PELTELINStandardsFile) Then
            MsgBox("Could not load file MasterStandards.xlsx.", MsgBoxStyle.Critical)
        End If

        ''load CAiCE file types data
        If Not LoadCAiCEData() Then
            MsgBox("Could not load file CAiCE.txt, in application folder.", MsgBoxStyle.Critical)
        End If

    End Sub
    Private Sub getPELTELINPaths()
        ' GetEnvironmentVariable returns Nothing for an unset variable; ProjectsFolderPath is left
        ' as Nothing in that case, unlike SitePath.
        ProjectsFolderPath = Environment.GetEnvironmentVariable(My.Settings.PELTELIN_PROJECTS)

        SitePath = Environment.GetEnvironmentVariable(My.Settings.PELTELIN_SERVER)
        If SitePath Is Nothing Then
            ProjectTemplatePath = ""
            SitePath = ""
            Exit Sub
        Else

            ProjectTemplatePath = IO.Path.Combine(SitePath, My.Settings.PELTELIN_PROJECT_TEMPLATE)

        End If

    End Sub

    ''' <summary>
    ''' Reads the folder template line by line into alStandardFolders. Each non-blank line is
    ''' lowercased and split at its first space into at most two parts. The first part is taken as
    ''' the level and the rest as the name, so "2 plans" gives StandardFolder("plans", 2). A line
    ''' with one part shows a message, and a first part that is not a number throws in CType and is
    ''' reported; in both cases reading goes on with the next line.
    ''' </summary>
    Private Function LoadStandardFolderList() As Boolean
        Dim s As String()
        ReDim s(1)
        Try
            Dim buffer As String
            Dim itemCount As Integer
            ''code reads a specially formatted text file containing directory structure definition
            ''project file structure is quailified usign level value specific to each folder name
            Dim sf As StandardFolder
            Dim ProjectDirectoryListTemplate As String = ""

            ''see if a custom project tempalte resource is avaiable
            ProjectDirectoryListTemplate = WriteProjectTemplate()

            Dim ms As IO.StreamReader
            ' A non-empty path from WriteProjectTemplate is read as a file; otherwise the list
            ' embedded in the assembly is used.
            If ProjectDirectoryListTemplate <> "" Then
                ms = New IO.StreamReader(ProjectDirectoryListTemplate)
            Else
                ms = New IO.StreamReader(System.Reflection.Assembly.GetAssembly(My.Forms.frmMain.GetType()).GetManifestResourceStream("FileCheckerMELROZO.dirlistMELROZO.txt"))
            End If

            Try
                ' The body runs once before Peek is checked, so on an empty stream ReadLine
                ' returns Nothing, Trim throws and the function returns False. Entries are
                ' appended without clearing alStandardFolders first.
                Do
                    buffer = ms.ReadLine.Trim.ToLower
                    If buffer <> "" Then
                        ''zero based array (0,1)
                        ''0 = folder name, 1 = level
                        s = buffer.Split(" ".ToCharArray, 2)
                        Try
                            itemCount = s.Length
                            If itemCount = 2 Then
                                sf = New StandardFolder(s(itemCount - 1), CType(s(itemCount - 2), Integer))
                                alStandardFolders.Add(sf)
                            Else
                                MsgBox("Check file dirlist.txt in application folder. Only 2 values per line are allowed.")
                            End If

                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Loop Until ms.Peek = -1
                Return True
            Catch
                Return False
            Finally
                ' Closes the reader on both Return paths.
                ms.Close()

            End Try
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' One template folder entry: its lowercased name and its level, as read from the template
    ''' file.
    ''' </summary>
    Public Class StandardFolder
        Private mvarName As String
        Private mvarLevel As Integer
        Public Sub New()

        End Sub
        Public Sub New(ByVal Name As String, ByVal Level As Integer)
            mvarName = Name
            mvarLevel = Level
        End Sub
        Public Property Name() As String
            Get
                Name = mvarName
            End Get
            Set(ByVal Value As String)
                mvarName = Value
            End Set
        End Property
        Public Property Level() As Integer
            Get
                Level = mvarLevel
            End Get
            Set(ByVal Value As Integer)
                mvarLevel = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Loads the file-type list from a text file in the application folder when one exists, else
    ''' from the copy embedded in the assembly; each non-blank line is lowercased and added as a
    ''' key. A read failure returns False. An exception outside the inner Try, such as a missing
    ''' resource stream making the StreamReader constructor throw, ends without a Return and so
    ''' yields the default False.
    ''' </summary>
    Private Function LoadCAiCEData() As Boolean
        Try
            Dim buffer As String
            If New IO.FileInfo(MyAppPath & "\CAiCE.txt").Exists Then
                ''*************for testing only*****************
                Using ms As New IO.StreamReader(MyAppPath & "\caice.txt")
                    Try
                        Do
                            buffer = ms.ReadLine.Trim.ToLower
                            If buffer <> "" Then
                                LoadCAiCEFileType(buffer)
                            End If
                        Loop Until ms.Peek = -1
                        Return True
                    Catch
                        Return False
                    End Try
                End Using
            Else
                Using fs As IO.Stream = System.Reflection.Assembly.GetAssembly(My.Forms.frmMain.GetType()).GetManifestResourceStream("FileCheckerMELROZO.CAiCE.txt")
                    Using ms As New IO.StreamReader(fs)
                        Try
                            Do
                                buffer = ms.ReadLine.Trim.ToLower
                                If buffer <> "" Then
                                    LoadCAiCEFileType(buffer)
                                End If
                            Loop Until ms.Peek = -1
                            Return True
                        Catch
                            Return False
                        End Try
                    End Using
                End Using
            End If
        Catch ex As Exception
        End Try
    End Function
    ''load file types dictionary
    Public Sub LoadCAiCEFileType(ByVal buffer As String)
        Try
            ' SortedList keys must be unique, so a repeated line throws ArgumentException and
            ' shows the load error, and loading goes on with the next line.
            slCAiCEFileTypes.Add(buffer, 1)
        Catch ex As Exception
            MsgBox("CAiCE file type load error!")
        End Try
    End Sub


#End Region

End Module
