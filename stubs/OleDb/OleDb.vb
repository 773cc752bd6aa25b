' Stand-in for the OLE DB provider as FrmMasterEntry.ImportDataFromExcel uses it: an OleDbConnection on an Excel
' workbook (Microsoft.Jet.OLEDB.4.0 / Microsoft.ACE.OLEDB.12.0, "Data Source" and "Extended Properties" with HDR)
' and an OleDbDataAdapter filling a table from "select * from [Sheet$A1:B10]". ExcelDataReader reads .xls and .xlsx.
Imports System.Data.Common
Imports System.IO
Imports System.Text.RegularExpressions
Imports ExcelDataReader

Public Class OleDbConnection
    Implements IDisposable

    Public Property ConnectionString As String = ""
    Private file As String, header As Boolean

    ' Opens the workbook named by Data Source; the first row of a range holds the column names unless HDR=NO.
    Public Sub Open()
        Dim b As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
        Dim source As Object = Nothing, props As Object = Nothing
        b.TryGetValue("Data Source", source)
        b.TryGetValue("Extended Properties", props)
        file = CStr(source).Trim()
        header = Not Regex.IsMatch(CStr(If(props, "")), "HDR\s*=\s*NO", RegexOptions.IgnoreCase)
        If Not IO.File.Exists(file) Then Throw New FileNotFoundException("Could not find file '" & file & "'.", file)
    End Sub

    ' The rows of one sheet, each cell from column first to column last (as far as the row goes).
    Friend Function ReadSheet(ByVal sheet As String, ByRef hasHeader As Boolean) As List(Of Object())
        If file Is Nothing Then Open()
        hasHeader = header
        Using stream = IO.File.Open(file, FileMode.Open, FileAccess.Read, FileShare.Read), reader = ExcelReaderFactory.CreateReader(stream)
            Do
                If String.Equals(reader.Name, sheet, StringComparison.OrdinalIgnoreCase) Then
                    Dim rows As New List(Of Object())
                    While reader.Read()
                        Dim cells(reader.FieldCount - 1) As Object
                        For i = 0 To reader.FieldCount - 1 : cells(i) = reader.GetValue(i) : Next
                        rows.Add(cells)
                    End While
                    Return rows
                End If
            Loop While reader.NextResult()
        End Using
        Throw New InvalidOperationException("The Microsoft Jet database engine could not find the object '" & sheet & "$'.")
    End Function

    Public Sub Close()
        file = Nothing
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Close()
    End Sub
End Class

Public Class OleDbDataAdapter
    Implements IDisposable

    Private ReadOnly query As String, connection As OleDbConnection

    Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
        query = selectCommandText
        connection = selectConnection
    End Sub

    ' Fills (or adds to) the table srcTable from the sheet and cell range the query names; returns the rows added.
    Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
        Dim m = Regex.Match(query, "from\s*\[(?<sheet>[^\]$]*)\$(?<c1>[A-Z]*)(?<r1>\d*):?(?<c2>[A-Z]*)(?<r2>\d*)\]", RegexOptions.IgnoreCase)
        If Not m.Success Then Throw New InvalidOperationException("Syntax error in FROM clause.")
        Dim hasHeader As Boolean
        Dim rows = connection.ReadSheet(m.Groups("sheet").Value, hasHeader)
        Dim col1 = ColumnIndex(m.Groups("c1").Value, 0), col2 = ColumnIndex(m.Groups("c2").Value, If(rows.Count = 0, 0, rows.Max(Function(r) r.Length) - 1))
        Dim row1 = If(m.Groups("r1").Value = "", 0, CInt(m.Groups("r1").Value) - 1), row2 = If(m.Groups("r2").Value = "", rows.Count - 1, Math.Min(rows.Count, CInt(m.Groups("r2").Value)) - 1)
        Dim cell = Function(r As Integer, c As Integer) If(c < rows(r).Length, rows(r)(c), Nothing)
        Dim table = If(dataSet.Tables.Contains(srcTable), dataSet.Tables(srcTable), dataSet.Tables.Add(srcTable))
        For c = col1 To col2
            Dim name = If(hasHeader AndAlso row1 <= row2, CStr(If(cell(row1, c), "")), "")
            If name = "" Then name = "F" & (c - col1 + 1)
            If Not table.Columns.Contains(name) Then table.Columns.Add(name, GetType(Object))
        Next
        If hasHeader Then row1 += 1
        For r = row1 To row2
            table.Rows.Add(Enumerable.Range(col1, col2 - col1 + 1).Select(Function(c) If(cell(r, c), DBNull.Value)).ToArray())
        Next
        Return Math.Max(0, row2 - row1 + 1)
    End Function

    ' "A" is 0, "Z" 25, "AA" 26; an empty name gives the default.
    Private Shared Function ColumnIndex(ByVal letters As String, ByVal [default] As Integer) As Integer
        If letters = "" Then Return [default]
        Dim n = 0
        For Each ch In letters.ToUpper() : n = n * 26 + (AscW(ch) - AscW("A"c) + 1) : Next
        Return n - 1
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class
