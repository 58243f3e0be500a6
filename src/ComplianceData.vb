Imports FileCheckerMELROZO
Imports ClosedXML.Excel

Namespace Global.QCStandards

    ''' <summary>
    ''' One standard drawing name of the site's MasterStandards.xlsx. Filenames holds every
    ''' discipline (its worksheet name) with a SortedList of its names ("%" is one digit).
    ''' </summary>
    Public Class ComplianceData

        Public Shared Filenames As SortedList = New SortedList

        Public Property Name As String
        Public Property Description As String = ""
        Public Property isCritical As Boolean
        ''compliance percent below which a QC report fails; -1 for none
        Public Property CompThreshold As Double = -1
        Public Property AddedThreshold As Double = -1
        Public Property Found As Boolean

        Public Sub New()
        End Sub
        Public Sub New(ByVal Name As String)
            Me.Name = Name
        End Sub

        ''' <summary>
        ''' Reads one worksheet per discipline: Name | Description | Critical | Compliance
        ''' Threshold, from row 2 on.
        ''' </summary>
        Public Shared Function LoadComplianceDataXLSX(ByVal FileName As String) As Boolean
            Filenames.Clear()
            Try
                Using wb As New XLWorkbook(FileName)
                    For Each ws As IXLWorksheet In wb.Worksheets
                        Dim names As New SortedList
                        For Each row As IXLRow In ws.RowsUsed()
                            Dim n As String = row.Cell(1).GetString.Trim.ToLower
                            If row.RowNumber = 1 Or n = "" Then Continue For
                            Dim cd As New ComplianceData(n)
                            cd.Description = row.Cell(2).GetString.Trim
                            cd.isCritical = row.Cell(3).GetString.Trim.ToLower = "yes"
                            If Not row.Cell(4).IsEmpty Then cd.CompThreshold = CDbl(row.Cell(4).GetString.Replace("%", ""))
                            names(n) = cd
                        Next
                        Filenames(ws.Name.ToLower) = names
                    Next
                End Using
                Return True
            Catch
                Return False
            End Try
        End Function

        ''the first folder below the project folder, "" for a file in the project folder itself
        Public Shared Function getRootDiscipline(ByVal fi As IO.FileInfo, ByVal ProjectPath As String) As String
            Dim r As String = MakeRelative(fi.DirectoryName, ProjectPath)
            If Not r.StartsWith(".\") Then Return ""
            Return r.Substring(2).Split("\"c)(0)
        End Function

        ''' <summary>
        ''' The standard that the file's name follows: in the list of the discipline folder it
        ''' lies in, or with AllDisciplines in any list. Nothing when none fits.
        ''' </summary>
        Public Shared Function FindDescriptionData(ByVal fi As IO.FileInfo, ByVal AllDisciplines As Boolean) As ComplianceData
            Dim fn As String = IO.Path.GetFileNameWithoutExtension(fi.Name).ToLower
            Dim best As ComplianceData = Nothing
            For Each discipline As DictionaryEntry In Filenames
                If Not AllDisciplines AndAlso Not InDiscipline(fi, discipline.Key.ToString) Then Continue For
                For Each std As DictionaryEntry In DirectCast(discipline.Value, SortedList)
                    Dim pattern As String = "^" & Text.RegularExpressions.Regex.Escape(std.Key.ToString).Replace("%", "\d") & "(?!\d)"
                    If Text.RegularExpressions.Regex.IsMatch(fn, pattern) Then
                        If best Is Nothing OrElse std.Key.ToString.Length > best.Name.Length Then best = DirectCast(std.Value, ComplianceData)
                    End If
                Next
            Next
            Return best
        End Function

        Private Shared Function InDiscipline(ByVal fi As IO.FileInfo, ByVal Discipline As String) As Boolean
            For Each folder As String In fi.DirectoryName.Split("\"c, "/"c)
                If folder.ToLower = Discipline Then Return True
            Next
            Return False
        End Function

        ''True when the report's compliance percent is below this standard's threshold
        Public Function CompThresholdMet(ByVal Compliance As String) As Boolean
            Dim pc As Double
            If CompThreshold < 0 Or Compliance Is Nothing Then Return False
            If Not Double.TryParse(Compliance.Replace("%", "").Trim, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, pc) Then Return False
            Return pc < CompThreshold
        End Function

    End Class

End Namespace
