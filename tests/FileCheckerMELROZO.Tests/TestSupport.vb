Imports QCStandards


<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the main form as the program does, on project folders that a test writes.
''' </summary>
Module TestSupport

    Function RepoFolder() As String
        Dim d As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until Directory.Exists(Path.Combine(d.FullName, "stubs", "site"))
            d = d.Parent
        Loop
        Return d.FullName
    End Function

    ''' <summary>
    ''' A fresh main form, shown so that its Load runs MainStartup with the site stand-in. The
    ''' lists that MainStartup appends to are emptied first, as in a new process.
    ''' </summary>
    Function NewMainForm(Optional ByVal WithSite As Boolean = True) As frmMain
        Environment.SetEnvironmentVariable(FileCheckerMELROZO.My.MySettings.Default.PELTELIN_SERVER, If(WithSite, Path.Combine(RepoFolder, "stubs", "site"), Nothing))
        FileCheckerMELROZO.My.MySettings.Default.OPEN_CURRENT_PROJECT = False
        FileCheckerMELROZO.My.MySettings.Default.ENABLE_CLASSIC_ELECTRONIC_DELIVERY = False
        alStandardFolders.Clear()
        slCAiCEFileTypes.Clear()
        StopProcessing = False
        DigitalDelivery = True
        Dim f As New frmMain
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' A new project folder holding the given files (relative path with "/", text) and folders
    ''' (a path ending in "/").
    ''' </summary>
    Function MakeProject(ParamArray Entries() As String) As String
        Dim root As String = Path.Combine(Path.GetTempPath, "fc-" & Guid.NewGuid.ToString("N").Substring(0, 8), "Proj")
        Directory.CreateDirectory(root)
        For n As Integer = 0 To Entries.Length - 1 Step 2
            Dim p As String = Path.Combine(root, Entries(n))
            If Entries(n).EndsWith("/") Then
                Directory.CreateDirectory(p)
            Else
                Directory.CreateDirectory(Path.GetDirectoryName(p))
                File.WriteAllText(p, Entries(n + 1))
            End If
        Next
        Return root
    End Function

    ''opens the folder through the recent-project item of the File menu
    Sub OpenThroughMenu(ByVal f As frmMain, ByVal Folder As String)
        f.MenuItemFile1.Text = Folder
        f.MenuItemFile1.PerformClick()
    End Sub

    ''' <summary>
    ''' Types FileName (when given) into an open or save dialog and clicks its button.
    ''' </summary>
    Sub ClickFileDialog(ByVal d As Form, ByVal Button As String, Optional ByVal FileName As String = Nothing)
        If FileName IsNot Nothing Then d.Controls.OfType(Of ComboBox).Where(Function(c) c.GetType Is GetType(ComboBox)).ElementAt(1).Text = FileName
        d.Controls.OfType(Of Button).First(Function(b) b.Text = Button).PerformClick()
    End Sub

    ''raises a menu's Popup as opening it does
    Sub Popup(ByVal m As MenuItem)
        GetType(MenuItem).GetMethod("OnPopup", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m, {EventArgs.Empty})
    End Sub

    ''each row's cells are drawn on the row itself
    Sub AssertCellsOnTheirRows(ByVal lv As ListView)
        For Each lvi As ListViewItem In lv.Items
            Assert.All(lvi.SubItems.Cast(Of ListViewItem.ListViewSubItem), Sub(s) Assert.Equal(lvi.Bounds.Top, s.Bounds.Top))
        Next
    End Sub

    Function Texts(ByVal lv As ListView, Optional ByVal Column As Integer = 0) As String()
        Return lv.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(Column).Text).ToArray
    End Function

End Module

''' <summary>
''' Answers each message box that the code shows while it is in use, and keeps their texts.
''' </summary>
Class MessageBoxAnswerer
    Implements IDisposable
    Private WithEvents Tick As New Timer With {.Interval = 50}
    Private ReadOnly Answer As DialogResult
    Private ReadOnly OnDialog As Action(Of Form)
    Public ReadOnly Shown As New List(Of String)

    ''' <summary>
    ''' OnDialog acts on any other modal form of the program, which it must close.
    ''' </summary>
    Sub New(ByVal Answer As DialogResult, Optional ByVal OnDialog As Action(Of Form) = Nothing)
        Me.Answer = Answer
        Me.OnDialog = OnDialog
        Tick.Start()
    End Sub

    Private Sub Tick_Tick(sender As Object, e As EventArgs) Handles Tick.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            If f.GetType.Name = "MessageBoxForm" Then
                Shown.Add(String.Join(" ", f.GetType.GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Where(Function(fi) fi.FieldType Is GetType(String)).Select(Function(fi) fi.GetValue(f))))
                f.DialogResult = Answer
            ElseIf f.Modal AndAlso OnDialog IsNot Nothing Then
                Shown.Add(f.Text)
                OnDialog(f)
            End If
        Next
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Tick.Stop()
    End Sub
End Class
