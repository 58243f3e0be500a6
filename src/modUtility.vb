''' <summary>
''' Path, list view and file helpers shared by the tabs. Paths may use "\" or "/" alike.
''' </summary>
Module modUtility

    Private ReadOnly Slashes() As Char = {"\"c, "/"c}

    ''add a trailing separator; an empty path stays empty
    Friend Function AppendSlash(ByVal Path As String) As String
        If Path = "" Then Return ""
        If Path.EndsWith("\") Or Path.EndsWith("/") Then Return Path
        Return Path & IO.Path.DirectorySeparatorChar
    End Function

    Friend Function StripSlash(ByVal Path As String) As String
        If Path Is Nothing Then Return ""
        Return Path.TrimEnd(Slashes)
    End Function

    ''' <summary>
    ''' Path relative to Base as ".\a\b". Base "" is the project folder. A path not under Base
    ''' comes back unchanged.
    ''' </summary>
    Friend Function MakeRelative(ByVal FullPath As String, ByVal Base As String) As String
        If Base = "" Then Base = ProjectPath
        Dim p As String = FullPath.Replace("/", "\")
        Dim b As String = StripSlash(Base).Replace("/", "\")
        If b = "" OrElse Not p.StartsWith(b, StringComparison.OrdinalIgnoreCase) Then Return FullPath
        Dim rest As String = p.Substring(b.Length)
        If rest <> "" AndAlso Not rest.StartsWith("\") Then Return FullPath
        Return "." & If(rest = "", "\", rest)
    End Function

    ''' <summary>
    ''' The part of Path up to and including the project folder's name, or "" when the name is
    ''' not in it.
    ''' </summary>
    Friend Function SubstitutePath(ByVal Path As String) As String
        Dim pname As String = IO.Path.GetFileName(StripSlash(ProjectPath))
        Dim parts() As String = Path.Split(Slashes)
        For n As Integer = parts.Length - 1 To 0 Step -1
            If pname <> "" AndAlso String.Equals(parts(n), pname, StringComparison.OrdinalIgnoreCase) Then
                Return String.Join("\", parts, 0, n + 1)
            End If
        Next
        Return ""
    End Function

    ''expand every folder above the node so that it can be seen
    Friend Sub ExpandNodes(ByVal tn As TreeNode)
        Dim pn As TreeNode = tn.Parent
        While pn IsNot Nothing
            pn.Expand()
            pn = pn.Parent
        End While
    End Sub

    Friend Sub NothingToReport(ByVal lv As ListView)
        If lv.Items.Count = 0 Then lv.Items.Add("Nothing to report").ForeColor = Color.Green
    End Sub

    ''' <summary>
    ''' Sorts on the clicked column; a second click on the same column reverses the order.
    ''' </summary>
    Friend Sub SortListview(ByVal lv As ListView, ByVal Column As Integer, ByVal Order As SortOrder)
        Dim last As ListViewColumnSorter = TryCast(lv.ListViewItemSorter, ListViewColumnSorter)
        If Order = SortOrder.None Then
            Order = SortOrder.Ascending
            If last IsNot Nothing AndAlso last.Column = Column AndAlso last.Order = SortOrder.Ascending Then Order = SortOrder.Descending
        End If
        lv.ListViewItemSorter = New ListViewColumnSorter(Column, Order)
        lv.Sort()
    End Sub

    Friend Class ListViewColumnSorter
        Implements IComparer
        Public ReadOnly Column As Integer
        Public ReadOnly Order As SortOrder
        Public Sub New(ByVal Column As Integer, ByVal Order As SortOrder)
            Me.Column = Column
            Me.Order = Order
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim r As Integer = String.Compare(CellText(x), CellText(y), StringComparison.OrdinalIgnoreCase)
            Return If(Order = SortOrder.Descending, -r, r)
        End Function
        Private Function CellText(ByVal o As Object) As String
            Dim lvi As ListViewItem = DirectCast(o, ListViewItem)
            If Column < lvi.SubItems.Count Then Return lvi.SubItems(Column).Text
            Return ""
        End Function
    End Class

    ''' <summary>
    ''' A new row with the item's texts, colours and tag, for another list: under Mono a row made
    ''' by Clone draws its cells at the original's place.
    ''' </summary>
    Friend Function CopyItem(ByVal lvi As ListViewItem) As ListViewItem
        Dim texts() As String = lvi.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray
        Return New ListViewItem(texts, -1, lvi.ForeColor, lvi.BackColor, lvi.Font) With {.Tag = lvi.Tag}
    End Function

    ''the file's SHA-1 in hex, or SHA_NOT_COMPUTED when it can't be read
    Friend Function GetSHA(ByVal fi As IO.FileInfo) As String
        Try
            Using fs As IO.FileStream = fi.OpenRead(), sha As New Security.Cryptography.SHA1Managed
                Return BitConverter.ToString(sha.ComputeHash(fs)).Replace("-", "")
            End Using
        Catch
            Return SHA_NOT_COMPUTED
        End Try
    End Function

    Friend Function getSize(ByVal FileName As String) As String
        Return New IO.FileInfo(FileName).Length.ToString
    End Function

    Friend Function getModDate(ByVal FileName As String) As String
        Dim d As DateTime = New IO.FileInfo(FileName).LastWriteTime
        Return String.Concat(d.ToShortDateString, " ", d.ToShortTimeString)
    End Function

    ''the colour named at the end of a value such as "OKColor [Green]"; red when none is named
    Friend Function getColor(ByVal Value As Object) As Color
        Dim s As String = If(Value Is Nothing, "", Value.ToString)
        Dim n As Integer = s.LastIndexOf("Color [")
        If n < 0 Then Return Color.Red
        Return Color.FromName(s.Substring(n + 7).TrimEnd("]"c))
    End Function

    ''a fixed dialog centred on the screen
    Friend Sub InitDialog(ByVal f As Form, ByVal Title As String, ByVal Width As Integer, ByVal Height As Integer)
        f.Text = Title
        f.FormBorderStyle = FormBorderStyle.FixedDialog
        f.StartPosition = FormStartPosition.CenterScreen
        f.MaximizeBox = False
        f.MinimizeBox = False
        f.ClientSize = New Size(Width, Height)
    End Sub

    ''open a file or folder with the desktop's default program: xdg-open where the platform is not Windows
    Friend Function OpenFileCommand(ByVal FileName As String) As Boolean
        Try
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                Process.Start(New ProcessStartInfo("xdg-open", """" & FileName & """") With {.UseShellExecute = False})
            Else
                Process.Start(New ProcessStartInfo(FileName) With {.UseShellExecute = True})
            End If
            Return True
        Catch
            Return False
        End Try
    End Function

End Module
