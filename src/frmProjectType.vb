''' <summary>
''' Asks whether the project is a digital or a classic (EDI) delivery.
''' </summary>
Public Class frmProjectType
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButtonDigital As New RadioButton
    Friend WithEvents RadioButtonClassic As New RadioButton
    Friend WithEvents ButtonOK As New Button

    Public Sub New()
        InitDialog(Me, "FileChecker - Project Type", 300, 110)
        ' With no control box, the title bar has no close button, so OK (or Enter) is the usual
        ' way out; FormClosing runs on any close.
        Me.ControlBox = False
        RadioButtonDigital.SetBounds(15, 10, 270, 24)
        ' The ampersands make Alt+D and Alt+C access keys.
        RadioButtonDigital.Text = "&Digital Delivery"
        RadioButtonClassic.SetBounds(15, 40, 270, 24)
        RadioButtonClassic.Text = "&Classic (EDI) Delivery"
        ButtonOK.SetBounds(205, 75, 80, 25)
        ButtonOK.Text = "OK"
        ButtonOK.DialogResult = DialogResult.OK
        Me.AcceptButton = ButtonOK
        Me.Controls.AddRange(New Control() {RadioButtonDigital, RadioButtonClassic, ButtonOK})
    End Sub

    Private Sub frmProjectType_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The radios start from the shared DigitalDelivery flag and are set opposite, so exactly
        ' one is checked on opening.
        RadioButtonDigital.Checked = DigitalDelivery
        RadioButtonClassic.Checked = Not DigitalDelivery
    End Sub

    Private Sub frmProjectType_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' On every close the choice is written back, with Classic meaning not digital; the main
        ' menu then shows Show Signed/Sealed only for a classic delivery and ticks Digital
        ' Delivery to match the flag.
        DigitalDelivery = RadioButtonDigital.Checked
        fmain.MenuItemShowSignedSealed.Visible = Not DigitalDelivery
        fmain.MenuItemDigitalDelivery.Checked = DigitalDelivery
    End Sub
End Class
