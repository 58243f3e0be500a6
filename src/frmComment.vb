''' <summary>
''' Edits the comment of a list row, kept in the row's Tag. An empty comment clears it.
''' </summary>
Public Class frmComment
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelRow As New Label
    Friend WithEvents TextBoxComment As New TextBox
    Friend WithEvents ButtonOK As New Button
    Friend WithEvents ButtonCancel As New Button

    Public Sub New()
        InitDialog(Me, "FileChecker - Comment", 420, 200)
        LabelRow.SetBounds(10, 10, 400, 20)
        TextBoxComment.SetBounds(10, 35, 400, 120)
        TextBoxComment.Multiline = True
        ButtonOK.SetBounds(240, 165, 80, 25)
        ButtonOK.Text = "OK"
        ButtonOK.DialogResult = DialogResult.OK
        ButtonCancel.SetBounds(330, 165, 80, 25)
        ButtonCancel.Text = "Cancel"
        ButtonCancel.DialogResult = DialogResult.Cancel
        ' Esc and Cancel close with DialogResult.Cancel and leave the row untouched; OK closes
        ' through its own DialogResult.
        Me.CancelButton = ButtonCancel
        Me.Controls.AddRange(New Control() {LabelRow, TextBoxComment, ButtonOK, ButtonCancel})
    End Sub

    Public Overloads Function ShowDialog(ByVal Item As ListViewItem) As DialogResult
        LabelRow.Text = Item.Text
        ' A row with no Tag yet starts with an empty box.
        TextBoxComment.Text = If(Item.Tag Is Nothing, "", Item.Tag.ToString)
        Dim r As DialogResult = MyBase.ShowDialog()
        ' Only OK changes the row, so Cancel keeps both the old comment and the old colour.
        If r = DialogResult.OK Then
            ' One line each, as FileChecker.cmt keeps one comment a line.
            Item.Tag = TextBoxComment.Text.Replace(vbCrLf, " ").Replace(vbLf, " ").Trim
            ' A non-empty comment tints the row pale cyan, and clearing it gives back the list's
            ' own colour, so the colour shows which rows carry comments. For example,
            ' "see\r\nsheet 2 " is stored as "see sheet 2".
            Item.BackColor = If(Item.Tag.ToString = "", Item.ListView.BackColor, Color.FromArgb(230, 255, 255))
        End If
        Return r
    End Function
End Class
