Imports System.Net.Mail

''' <summary>
''' Sends the user's message by mail; the server, port and sender come from the
''' system.net/mailSettings of app.config, the recipient from My.Settings.FEEDBACK_ADDRESS.
''' </summary>
Public Class frmFeedback
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBoxMessage As New TextBox
    Friend WithEvents ButtonSend As New Button
    Friend WithEvents ButtonCancel As New Button
    Friend WithEvents LabelStatus As New Label

    Public Sub New()
        InitDialog(Me, "FileChecker - User Feedback", 420, 250)
        TextBoxMessage.SetBounds(10, 10, 400, 170)
        TextBoxMessage.Multiline = True
        LabelStatus.SetBounds(10, 185, 400, 20)
        ButtonSend.SetBounds(240, 215, 80, 25)
        ButtonSend.Text = "&Send"
        ButtonCancel.SetBounds(330, 215, 80, 25)
        ButtonCancel.Text = "Cancel"
        ' Send has no DialogResult, so only a successful send in its handler closes the dialog;
        ' Cancel and Esc close it without sending.
        ButtonCancel.DialogResult = DialogResult.Cancel
        Me.CancelButton = ButtonCancel
        Me.Controls.AddRange(New Control() {TextBoxMessage, LabelStatus, ButtonSend, ButtonCancel})
    End Sub

    Private Sub ButtonSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSend.Click
        ' A blank or whitespace-only message is refused with a note and the dialog stays open.
        If TextBoxMessage.Text.Trim = "" Then
            LabelStatus.Text = "Please write a message first."
            Exit Sub
        End If
        Try
            ' A SmtpClient built with no arguments and a MailMessage with no From take server,
            ' port and sender from mailSettings; Using disposes both once the send ends.
            Using client As New SmtpClient, msg As New MailMessage
                ' A malformed address makes Add throw, and the Catch below reports it.
                msg.To.Add(My.Settings.FEEDBACK_ADDRESS)
                msg.Subject = Application.ProductName & " user feedback"
                msg.Body = TextBoxMessage.Text
                client.Send(msg)
            End Using
            ' The dialog closes with OK only when Send returns without an exception.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            ' On any failure the dialog stays open with the reason and the message text kept, so
            ' the user can try again or cancel.
            LabelStatus.Text = "Feedback not sent. Reason: " & ex.Message
        End Try
    End Sub
End Class
