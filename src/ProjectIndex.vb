''' <summary>
''' The classic delivery's project index (Index.xml).
''' </summary>
Public Class PROJECT
End Class

Public Class ProjectAttributeInfo
    Public Shared Function Read(ByVal pai As ProjectAttributeInfo) As Boolean
        Throw New NotImplementedException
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
