''' <summary>
''' The program's name, version and what it does.
''' </summary>
Public Class frmAbout
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelAbout As New Label
    Friend WithEvents ButtonOK As New Button

    Public Sub New()
        InitDialog(Me, "About FileChecker", 400, 230)
        LabelAbout.SetBounds(10, 10, 380, 175)
        ' The name and version come from the assembly's own attributes at run time, so they follow
        ' each build without editing this text.
        LabelAbout.Text = Application.ProductName & " version " & Application.ProductVersion & vbLf & vbLf & _
            "Checks an engineering project folder against the office's standards: the folder template, " & _
            "file names, duplicate files, drawing-file names and QC reports, the PEDDS delivery files, " & _
            "a file search and a report workbook." & vbLf & vbLf & _
            "Select each main tab to run its checks; the Reports tab writes what they found."
        ButtonOK.SetBounds(310, 195, 80, 25)
        ButtonOK.Text = "OK"
        ' With DialogResult set, a click closes the dialog when it is shown modally, and
        ' AcceptButton lets Enter do the same.
        ButtonOK.DialogResult = DialogResult.OK
        Me.AcceptButton = ButtonOK
        Me.Controls.AddRange(New Control() {LabelAbout, ButtonOK})
    End Sub
End Class
