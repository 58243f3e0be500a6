''' <summary>
''' A message with a title, in a box whose text can be read and copied.
''' </summary>
Public Class frmMessage
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBoxMessage As New TextBox
    Friend WithEvents ButtonOK As New Button

    Public Sub New()
        ' The title is left empty here because ShowDialog sets it on every call; the text box and
        ' button are placed inside the 480 by 300 client area.
        InitDialog(Me, "", 480, 300)
        TextBoxMessage.SetBounds(10, 10, 460, 245)
        TextBoxMessage.Multiline = True
        ' Read-only keeps the message selectable for copying while stopping edits.
        TextBoxMessage.ReadOnly = True
        TextBoxMessage.ScrollBars = ScrollBars.Vertical
        ButtonOK.SetBounds(390, 265, 80, 25)
        ButtonOK.Text = "OK"
        ButtonOK.DialogResult = DialogResult.OK
        ' The button's OK result closes the dialog when clicked, and AcceptButton lets Enter press
        ' it.
        Me.AcceptButton = ButtonOK
        Me.Controls.AddRange(New Control() {TextBoxMessage, ButtonOK})
    End Sub

    Public Overloads Function ShowDialog(ByVal Title As String, ByVal Message As String) As DialogResult
        Me.Text = Title
        ' A lone line feed becomes CRLF so that the multiline box shows the line breaks.
        TextBoxMessage.Text = Message.Replace(vbLf, vbCrLf)
        Return MyBase.ShowDialog()
    End Function
End Class
