''' <summary>
''' The report workbook of the Reports tab.
''' </summary>
Module modReport
    Friend Sub CreateReport()
        Throw New NotImplementedException
    End Sub
End Module
