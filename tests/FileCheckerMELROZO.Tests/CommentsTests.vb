''' <summary>
''' Drives the main form through its comment menu items and answers each dialog that opens with a
''' callback, then checks how comments are keyed, saved and loaded again. Answer picks its action
''' from the dialog's type or caption. The comment dialog gets the text and OK, the dialog captioned
''' for saving comment data gets a Save click, and any other dialog gets an Open click, both with
''' the given file name. CommentOn sets the form's selected row before clicking the comment item,
''' because the item acts on that selection.
''' </summary>
Public Class CommentsTests

    Private Shared Sub Answer(ByVal d As Form, ByVal Comment As String, Optional ByVal FileName As String = Nothing)
        If TypeOf d Is frmComment Then
            DirectCast(d, frmComment).TextBoxComment.Text = Comment
            d.DialogResult = DialogResult.OK
        ElseIf d.Text = "Save As Project Comment Data" Then
            ClickFileDialog(d, "Save", FileName)
        Else
            ClickFileDialog(d, "Open", FileName)
        End If
    End Sub

    Private Shared Sub CommentOn(ByVal f As frmMain, ByVal lvi As ListViewItem)
        f.SelectedListViewItem = lvi
        f.MenuItemComment.PerformClick()
    End Sub

    <Fact>
    Sub CommentsAreSavedWhenAnotherProjectOpensAndShownWhenTheProjectReopens()
        Dim proj = MakeProject("roadway/", "", "drainage/zz 1.dwg", "x")
        Dim comment As String = "ask the designer"
        ' The lambda reads comment only when each dialog opens, so setting the variable before a
        ' later CommentOn changes the text that dialog receives.
        Using answers As New MessageBoxAnswerer(DialogResult.OK, Sub(d) Answer(d, comment)), f As frmMain = NewMainForm()
            OpenThroughMenu(f, proj)
            CommentOn(f, f.ListViewMissing.Items.Cast(Of ListViewItem).First(Function(i) i.Text = ".\struct"))
            f.TabControlMain.SelectedTab = f.TabPageDrawingFiles
            comment = "rename it"
            CommentOn(f, f.ListViewDrawingFileNames.Items(0))
            ' Opening another project is what writes FileChecker.cmt into the first project's
            ' folder. Each line is key = text, and the key joins the list view name and the row's
            ' text with +. A drawing row gives name, extension and folder, with the space in zz 1
            ' written as an underscore.
            OpenThroughMenu(f, MakeProject("x/", ""))
            Assert.Equal({"ListViewDrawingFileNames+zz_1+dwg+.\drainage = rename it", "ListViewMissing+.\struct = ask the designer"},
                         File.ReadAllLines(Path.Combine(proj, "FileChecker.cmt")))
            ' A project without FileChecker.cmt starts with no comments, and leaving it asks nothing.
            Assert.Equal(0, f.Comments.Count)
            ' Counting the dialogs shown before reopening proves that loading saved comments asks
            ' nothing.
            Dim asked = answers.Shown.Count
            OpenThroughMenu(f, proj)
            Assert.Equal(asked, answers.Shown.Count)
            Dim missing = f.ListViewMissing.Items.Cast(Of ListViewItem).First(Function(i) i.Text = ".\struct")
            Assert.Equal("ask the designer", missing.Tag)
            ' A commented row keeps its text in Tag and is tinted with the colour 230, 255, 255; a
            ' row without a comment keeps a null Tag.
            Assert.Equal(Color.FromArgb(230, 255, 255), missing.BackColor)
            Assert.Null(f.ListViewMissing.Items.Cast(Of ListViewItem).First(Function(i) i.Text = ".\geotech").Tag)
            f.TabControlMain.SelectedTab = f.TabPageDrawingFiles
            Assert.Equal("rename it", f.ListViewDrawingFileNames.Items(0).Tag)
        End Using
    End Sub

    <Fact>
    Sub CommentsCanBeSavedAsAndOpenedFromAnotherFile()
        Dim proj = MakeProject("roadway/", "")
        ' The other comment file sits beside the project folder rather than inside it.
        Dim elsewhere = Path.Combine(Path.GetDirectoryName(proj), "kept.cmt")
        Using answers As New MessageBoxAnswerer(DialogResult.OK, Sub(d) Answer(d, "keep", elsewhere)), f As frmMain = NewMainForm()
            OpenThroughMenu(f, proj)
            CommentOn(f, f.ListViewMissing.Items(0))
            Dim key = "ListViewMissing+" & f.ListViewMissing.Items(0).Text
            f.MenuItemCommentsSaveAs.PerformClick()
            Assert.Equal({key & " = keep"}, File.ReadAllLines(elsewhere))
            ' Rewriting the file with a new text under the same key and opening it shows that Open
            ' replaces the row's comment with the file's text.
            File.WriteAllText(elsewhere, key & " = changed" & vbLf)
            f.MenuItemCommentsOpen.PerformClick()
            Assert.Equal("changed", f.ListViewMissing.Items(0).Tag)
        End Using
    End Sub

End Class
