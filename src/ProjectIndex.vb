''' <summary>
''' The classic delivery's sheets, as Index.xml's KeySheetFiles list them.
''' </summary>
Public Class PROJECT
    Public Class Sheet
        ''the sheet's file, relative to the project folder
        Public File As String
        Public SheetNumber As String
        Public Order As Integer
        Public Description As String
    End Class
    Public Sheets As New List(Of Sheet)
End Class

''' <summary>
''' The project's Index.xml, read by Read.
''' </summary>
Public Class ProjectAttributeInfo
    Public Index As ProjectFile

    ''reads the project folder's Index.xml into pai; False when it can't be read
    Public Shared Function Read(ByVal pai As ProjectAttributeInfo) As Boolean
        pai.Index = New ProjectFile().Read(ProjectPath & "Index.xml")
        Return pai.Index IsNot Nothing
    End Function
End Class

Public Class FolderAttributeInfo
End Class

Public Structure Point2d
    Public X As Double
    Public Y As Double
End Structure

Public Class ProjectFileKeySheetFilesDgnMetadataSheetMetadataSheetLocation

    <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
     System.Xml.Serialization.XmlArrayItemAttribute("Point", GetType(ProjectFileKeySheetFilesDgnMetadataSheetMetadataSheetLocationStatePlaneShape1Point1), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
    Public StatePlaneShape() As ProjectFileKeySheetFilesDgnMetadataSheetMetadataSheetLocationStatePlaneShape1Point1

    <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
     System.Xml.Serialization.XmlArrayItemAttribute("Point", GetType(ProjectFileKeySheetFilesDgnMetadataSheetMetadataSheetLocationPlotShapePoint), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
    Public PlotShape() As ProjectFileKeySheetFilesDgnMetadataSheetMetadataSheetLocationPlotShapePoint
End Class
