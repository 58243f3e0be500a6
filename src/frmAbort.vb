''' <summary>
''' A small window shown while a long task runs; its Stop button asks the task to stop.
''' </summary>
Public Class frmAbort
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelMessage As New Label
    Friend WithEvents ButtonStop As New Button

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
        ' Manual placement makes the form use the Location that Show sets, rather than a position
        ' Windows picks.
        Me.StartPosition = FormStartPosition.Manual
        Me.ClientSize = New Size(300, 80)
        Me.ShowInTaskbar = False
        LabelMessage.SetBounds(10, 10, 280, 30)
        ButtonStop.SetBounds(110, 45, 80, 25)
        ButtonStop.Text = "&Stop"
        Me.Controls.AddRange(New Control() {LabelMessage, ButtonStop})
    End Sub

    Public Overloads Sub Show(ByVal Left As Integer, ByVal Top As Integer, ByVal Title As String, ByVal Message As String)
        Me.Location = New Point(Left, Top)
        Me.Text = Title
        LabelMessage.Text = Message
        ' The shared stop flag is cleared before the window appears, so a Stop left over from an
        ' earlier task does not end the new one at once.
        StopProcessing = False
        MyBase.Show()
        ' Refresh paints the message right away, before the long task that follows holds the
        ' thread.
        Me.Refresh()
    End Sub

    Private Sub ButtonStop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonStop.Click
        ' The task itself must read StopProcessing to end; the button only sets it.
        StopProcessing = True
    End Sub
End Class
