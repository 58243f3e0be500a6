''' <summary>
''' Maps a project XML document onto plain classes for XmlSerializer. ProjectFile is the root and
''' holds Info entries, named Date entries and KeySheetFiles blocks; these nest component lists and
''' per-file metadata down to sheet descriptions and point coordinates. Every leaf value is a
''' String, so numbers such as x, y and z reach callers as unparsed text, and any attribute or
''' element missing from the XML leaves its field Nothing. ProjectFile.Read opens a file and returns
''' a newly deserialized ProjectFile. NewDataSet covers a root that holds several ProjectFile
''' elements, and Fence groups four Point2d values.
''' </summary>
<System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class ProjectFile
    
    ''' <summary>
    ''' The XmlArray and XmlArrayItem pair expects a wrapper element named File that holds Info
    ''' children, for example &lt;File&gt;&lt;Info NAME="a" VALUE="b"/&gt;&lt;/File&gt;. Unqualified
    ''' means these names carry no namespace prefix, and IsNullable false leaves null entries out
    ''' when writing.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Info", GetType(ProjectFileFileInfo), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
     System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public File() As ProjectFileFileInfo
    
    <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
     System.Xml.Serialization.XmlArrayItemAttribute("Date", GetType(ProjectFileDatesDate), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
    Public Dates() As ProjectFileDatesDate
    
    ''' <summary>
    ''' XmlElement on an array works differently from the wrapper pairs above. Each KeySheetFiles
    ''' element sits directly under the root, and repeated ones are collected in document order.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("KeySheetFiles", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public KeySheetFiles() As ProjectFileKeySheetFiles
    
    ''' <summary>
    ''' Attribute names match field names case-sensitively, so only an attribute spelled NAME fills
    ''' this field.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public NAME As String

    ''' <summary>
    ''' Returns a new object rather than filling Me, so callers use the result and test it for
    ''' Nothing. Every failure path, whether opening or parsing, ends in Nothing rather than an
    ''' exception.
    ''' </summary>
    Public Function Read(fname As String) As ProjectFile
        Try
            ' If the file is missing or cannot be read, the exception goes to the outer Catch,
            ' which is empty. Control then falls through to the final Return Nothing.
            Dim fs As New System.IO.FileStream(fname, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Dim serializer As System.Xml.Serialization.XmlSerializer
            Try
                serializer = New System.Xml.Serialization.XmlSerializer(GetType(ProjectFile))
                Dim settings As New System.Xml.XmlReaderSettings()
                ' Ignore skips a DOCTYPE instead of throwing on it. Setting the resolver to
                ' Nothing means no external entity or resource is fetched while reading.
                settings.DtdProcessing = System.Xml.DtdProcessing.Ignore
                settings.XmlResolver = Nothing
                ' Deserialize throws if the root element is not an un-namespaced ProjectFile or
                ' the XML is malformed, and the inner Catch below handles this.
                Return CType(serializer.Deserialize(System.Xml.XmlReader.Create(fs, settings)), ProjectFile)
            Catch ex As Exception
                ' The Finally block still runs after this Return, so the stream is closed before
                ' Nothing reaches the caller.
                Return Nothing
            Finally
                ' This runs on both the success and the failure path, so the file handle is
                ' released whichever Return wins.
                fs.Close()
            End Try
        Catch ex As Exception

        End Try
        Return Nothing
    End Function


End Class

Public Class ProjectFileFileInfo
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public NAME As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public VALUE As String
End Class

''' <summary>
''' Maps a single point as four attributes. The order attribute is only text, and the serializer
''' keeps points in the order they appear in the document, not in the order this value gives.
''' </summary>
Public Class ProjectFileKeySheetFilesDgnMetadataSheetMetadataSheetLocationStatePlaneShape1Point1
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public order As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public x As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public y As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public z As String
End Class

Public Class ProjectFileKeySheetFilesDgnMetadataSheetMetadataSheetLocationPlotShapePoint
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public order As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public x As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public y As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public z As String
End Class

Public Class ProjectFileKeySheetFilesDgnMetadataSheetMetadataSheetComponent
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public sequence As String
    
    ''' <summary>
    ''' XmlText takes the element's inner text, so &lt;SheetComponent
    ''' sequence="1"&gt;abc&lt;/SheetComponent&gt; gives sequence "1" and Value "abc".
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()>  _
    Public Value As String
End Class

Public Class ProjectFileKeySheetFilesDgnMetadataSheetMetadataProjectDescription
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public line1 As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public line2 As String
End Class

Public Class ProjectFileKeySheetFilesDgnMetadataSheetMetadataSheetDescription
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public line1 As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public line2 As String
End Class

Public Class ProjectFileKeySheetFilesDgnMetadataSheetMetadata
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Obsolete As String
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public DigitalSignature As String
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public County1 As String
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public County2 As String
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public FPI1 As String
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public FPI2 As String
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public StateRoadNumber As String
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public SheetNumber As String
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public SheetType As String
    
    ''' <summary>
    ''' Repeated SheetDescription elements appear directly inside SheetMetadata with no wrapper.
    ''' Each element carries its two text lines as attributes.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("SheetDescription", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public SheetDescription() As ProjectFileKeySheetFilesDgnMetadataSheetMetadataSheetDescription
    
    <System.Xml.Serialization.XmlElementAttribute("ProjectDescription", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public ProjectDescription() As ProjectFileKeySheetFilesDgnMetadataSheetMetadataProjectDescription
    
    ''' <summary>
    ''' IsNullable true marks an element that has xsi:nil as a Nothing entry in the array. When
    ''' writing, a Nothing entry becomes a nil element rather than being dropped.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("SheetComponent", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
    Public SheetComponent() As ProjectFileKeySheetFilesDgnMetadataSheetMetadataSheetComponent
    
    <System.Xml.Serialization.XmlElementAttribute("SheetLocation", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public SheetLocation() As ProjectFileKeySheetFilesDgnMetadataSheetMetadataSheetLocation
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public ref_id As String
End Class

Public Class ProjectFileKeySheetFilesDgnMetadataReferenceFilesReferenceFile
    
    <System.Xml.Serialization.XmlTextAttribute()>  _
    Public Value As String
End Class

Public Class ProjectFileKeySheetFilesDgnMetadataFileLocation
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public ProjectRoot As String
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public FilePath As String
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public FileName As String
End Class

Public Class ProjectFileKeySheetFilesDgnMetadata
    
    ''' <summary>
    ''' The brackets escape the Visual Basic keyword. The XML element is still named ReadOnly.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public [ReadOnly] As String
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Dimension As String
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public WorkingUnits As String
    
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public GlobalOrigin As String
    
    ''' <summary>
    ''' FileLocation is an array of repeated child elements. Code that expects a single location has
    ''' to pick an entry, and must also handle Nothing when none are present.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("FileLocation", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public FileLocation() As ProjectFileKeySheetFilesDgnMetadataFileLocation
    
    ''' <summary>
    ''' Reference files sit inside a ReferenceFiles wrapper. Each ReferenceFile child supplies its
    ''' path text through the Value field of the item class.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
     System.Xml.Serialization.XmlArrayItemAttribute("ReferenceFile", GetType(ProjectFileKeySheetFilesDgnMetadataReferenceFilesReferenceFile), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public ReferenceFiles() As ProjectFileKeySheetFilesDgnMetadataReferenceFilesReferenceFile
    
    <System.Xml.Serialization.XmlElementAttribute("SheetMetadata", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public SheetMetadata() As ProjectFileKeySheetFilesDgnMetadataSheetMetadata


    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public ref_id As String
End Class

''' <summary>
''' Each Component inside a Components wrapper carries its ref_id and name as attributes.
''' </summary>
Public Class ProjectFileKeySheetFilesComponentMetadataComponentsComponent

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public ref_id As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public name As String
End Class

Public Class ProjectFileKeySheetFilesComponentMetadata
    
    <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
     System.Xml.Serialization.XmlArrayItemAttribute("Component", GetType(ProjectFileKeySheetFilesComponentMetadataComponentsComponent), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
    Public Components() As ProjectFileKeySheetFilesComponentMetadataComponentsComponent
    
    ''' <summary>
    ''' primary_component holds plain text. Nothing here checks that it matches the ref_id of any
    ''' listed Component.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public primary_component As String
End Class

Public Class ProjectFileKeySheetFiles
    
    <System.Xml.Serialization.XmlElementAttribute("ComponentMetadata", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public ComponentMetadata() As ProjectFileKeySheetFilesComponentMetadata
    
    <System.Xml.Serialization.XmlElementAttribute("DgnMetadata", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public DgnMetadata() As ProjectFileKeySheetFilesDgnMetadata
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public version As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public build As String
End Class

''' <summary>
''' A named date entry with two string values, read from the NAME, VALUE1 and VALUE2 attributes
''' inside the Dates wrapper. The values are never converted to date types.
''' </summary>
Public Class ProjectFileDatesDate
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public NAME As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public VALUE1 As String
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public VALUE2 As String
End Class

''' <summary>
''' A root named NewDataSet whose ProjectFile children fill Items in order. Read does not use this
''' class; it deserializes ProjectFile directly.
''' </summary>
<System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Public Class NewDataSet

    <System.Xml.Serialization.XmlElementAttribute("ProjectFile")>  _
    Public Items() As ProjectFile
End Class

''' <summary>
''' Being a Structure, a Fence is copied on assignment and when passed ByVal. Changing p1 through p4
''' on a copy leaves the original unchanged.
''' </summary>
Public Structure Fence
    Public p1 As Point2d
    Public p2 As Point2d
    Public p3 As Point2d
    Public p4 As Point2d
End Structure
