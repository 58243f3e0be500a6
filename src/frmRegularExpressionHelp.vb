''' <summary>
''' Sizes the form's client area to exactly match PictureBox1 on load.
''' </summary>
Public Class frmRegularExpressionHelp

    Private Sub frmRegularExpressionHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ClientSize = Me.PictureBox1.Size
    End Sub
End Class
