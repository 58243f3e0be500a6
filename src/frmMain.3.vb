Imports QCStandards
Imports System.Net.Mail


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ColumnHeaderQCStatus As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' WithEvents lets Handles clauses bind its events; assigning a new control moves them.
    ''' </summary>
    Friend WithEvents ComboBoxQCFileList As System.Windows.Forms.ComboBox
    Friend WithEvents MenuItemDigitalDelivery As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem

End Class
