Imports System.Text.RegularExpressions

''' <summary>
''' One file search: a name, type and text filter over a list of files. FileSearch sets the
''' filters and shows the results.
''' </summary>
Public Class Search
    ''text found anywhere in the file name (without its extension), or a regular expression
    Public NameFilter As String = ""
    ''a list such as "*.dgn,*.shg"
    Public TypeFilter As String = ""
    ''a regular expression on the extension (without its dot)
    Public TypeFilterRegExp As String = ""
    Public TextFilter As String = ""
    Public RegExpName As Boolean
    Public RegExpType As Boolean
    Public RegExpText As Boolean
    Public CaseSensitive As Boolean
    Public AllowMultipleRecords As Boolean
    ''the project's SortedList keyed by full path, or a Collection of paths
    Public SearchList As Object

    ''' <summary>
    ''' A Collection of SearchResult, one a file that passes every filter; Nothing when none
    ''' does. A stop ends the search with what was found so far.
    ''' </summary>
    Public Function SearchFiles() As Collection
        Dim Results As New Collection
        Dim Paths As IEnumerable = SearchList
        If TypeOf SearchList Is SortedList Then Paths = DirectCast(SearchList, SortedList).Keys
        For Each p As Object In Paths
            Application.DoEvents()
            If StopProcessing Then Exit For
            Dim fi As New IO.FileInfo(p.ToString)
            If Not NameMatches(IO.Path.GetFileNameWithoutExtension(fi.Name)) OrElse Not TypeMatches(fi) Then Continue For
            Dim pos As New FilePosition
            If TextFilter <> "" AndAlso Not FindText(fi, pos) Then Continue For
            Results.Add(New SearchResult With {.FileSpec = fi.FullName, .SearchText = TextFilter, .Position = pos})
        Next
        If Results.Count = 0 Then Return Nothing
        Return Results
    End Function

    Private Function NameMatches(ByVal Name As String) As Boolean
        If NameFilter = "" Then Return True
        If RegExpName Then Return Regex.IsMatch(Name, NameFilter, RegexOptions.IgnoreCase)
        Return Name.IndexOf(NameFilter, StringComparison.OrdinalIgnoreCase) >= 0
    End Function

    Private Function TypeMatches(ByVal fi As IO.FileInfo) As Boolean
        If RegExpType Then
            If TypeFilterRegExp = "" Or TypeFilterRegExp = ALL_TYPES Then Return True
            Return Regex.IsMatch(Mid(fi.Extension, 2), TypeFilterRegExp, RegexOptions.IgnoreCase)
        End If
        If TypeFilter = "" Then Return True
        For Each t As String In TypeFilter.Split(","c)
            If fi.Name.ToLower Like t.Trim.ToLower Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Reads the file line by line. Pos gets the first match (row and column from 1, the
    ''' line) and, with AllowMultipleRecords, every match in Records.
    ''' </summary>
    Private Function FindText(ByVal fi As IO.FileInfo, ByVal Pos As FilePosition) As Boolean
        Dim pattern As String = If(RegExpText, TextFilter, Regex.Escape(TextFilter))
        Dim re As New Regex(pattern, If(CaseSensitive, RegexOptions.None, RegexOptions.IgnoreCase))
        Dim row As Integer = 0
        Pos.Records = New Collection
        Try
            For Each line As String In IO.File.ReadLines(fi.FullName)
                row += 1
                For Each m As Match In re.Matches(line)
                    Dim found As New FilePosition With {.Row = row, .Col = m.Index + 1, .Text = line}
                    If Pos.Records.Count = 0 Then
                        Pos.Row = found.Row
                        Pos.Col = found.Col
                        Pos.Text = found.Text
                    End If
                    Pos.Records.Add(found)
                    If Not AllowMultipleRecords Then Return True
                Next
            Next
        Catch
        End Try
        Return Pos.Records.Count > 0
    End Function
End Class

Public Class SearchResult
    Public FileSpec As String
    Public SearchText As String
    Public Position As FilePosition
End Class

''' <summary>
''' Where text was found: row and column from 1 and the line. Records holds each match.
''' </summary>
Public Class FilePosition
    Public Row As Integer
    Public Col As Integer
    Public Text As String = ""
    Public Records As Collection
End Class
