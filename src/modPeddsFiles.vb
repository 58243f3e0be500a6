''' <summary>
''' The Pedds tab: manifest, signature and disk files of a digital delivery, and the sheets of
''' a classic delivery's Index.xml.
''' </summary>
Module modPeddsFiles

    Friend Function LoadPeddsFiles() As Boolean
        Throw New NotImplementedException
    End Function

    Friend Sub PeddsExtended(ByVal Show As Boolean)
        Throw New NotImplementedException
    End Sub

    Friend Function LoadProjectIndex() As PROJECT
        Throw New NotImplementedException
    End Function

End Module
