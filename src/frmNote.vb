''' <summary>
''' Shows a note; CheckBoxShowThisNote checked means the note is not to be shown again.
''' </summary>
Public Class frmNote
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelNote As New Label
    Friend WithEvents CheckBoxShowThisNote As New CheckBox
    Friend WithEvents ButtonOK As New Button

    Public Sub New()
        InitDialog(Me, "FileChecker - Note", 420, 170)
        LabelNote.SetBounds(10, 10, 400, 95)
        CheckBoxShowThisNote.SetBounds(10, 130, 250, 24)
        ' Checked means the note is not to be shown again, as the box's text says, whatever the
        ' control's name suggests.
        CheckBoxShowThisNote.Text = "Don't show this note again"
        ButtonOK.SetBounds(330, 130, 80, 25)
        ButtonOK.Text = "OK"
        ButtonOK.DialogResult = DialogResult.OK
        Me.AcceptButton = ButtonOK
        Me.Controls.AddRange(New Control() {LabelNote, CheckBoxShowThisNote, ButtonOK})
    End Sub

    ''' <summary>
    ''' The label takes the note before the modal show, and the check box keeps its state after the
    ''' dialog returns, so the caller can read it.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal Note As String) As DialogResult
        LabelNote.Text = Note
        Return MyBase.ShowDialog()
    End Function
End Class
