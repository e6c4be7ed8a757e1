' Stand-in for ADO (ADODB.Connection and ADODB.Recordset) over the Jet Excel driver: a connection
' names a workbook with "data source=", and a recordset runs "select <columns> from [<sheet>$]"
' on it, taking row 1 of the sheet as the column names. The workbook is read through NPOI.
Imports System.Text.RegularExpressions
Imports NPOI.SS.UserModel

Namespace ADODB
    <ProgId("ADODB.Connection")>
    Public Class Connection
        Friend Book As IWorkbook

        Public Sub Open(connectionString As String)
            ' Only the data source is read; the provider and extended properties such as HDR=No
            ' are ignored, so row 1 is always taken as the column names, unlike the Jet driver.
            Dim source = Regex.Match(connectionString, "data source\s*=\s*([^;]+)", RegexOptions.IgnoreCase)
            If Not source.Success Then Throw New ArgumentException("ADO stand-in: no data source in the connection string")
            Using stream As New FileStream(source.Groups(1).Value.Trim(), FileMode.Open, FileAccess.Read)
                Book = WorkbookFactory.Create(stream)
            End Using
        End Sub

        Public Sub Close()
            Book = Nothing
        End Sub
    End Class

    <ProgId("ADODB.Recordset")>
    Public Class Recordset
        Private Rows As List(Of Object())
        Private FieldCount As Integer

        ''' <summary>
        ''' cursorType and lockType are ignored here.
        ''' </summary>
        Public Sub Open(source As String, activeConnection As Connection, Optional cursorType As Integer = -1, Optional lockType As Integer = -1)
            Dim query = Regex.Match(source, "^\s*select\s+(.+?)\s+from\s+\[(.+)\$\]\s*$", RegexOptions.IgnoreCase)
            If Not query.Success Then Throw New NotSupportedException("ADO stand-in: only select <columns> from [<sheet>$] is supported")
            Dim sheet = activeConnection.Book.GetSheet(query.Groups(2).Value)
            If sheet Is Nothing Then Throw New ArgumentException("ADO stand-in: no sheet " & query.Groups(2).Value)
            Dim header = sheet.GetRow(sheet.FirstRowNum)
            Dim columns As New List(Of Integer)
            For Each field In query.Groups(1).Value.Split(","c)
                Dim name = field.Trim()
                Dim found = -1
                For c As Integer = 0 To header.LastCellNum - 1
                    If header.GetCell(c) IsNot Nothing AndAlso header.GetCell(c).ToString().Trim() = name Then found = c : Exit For
                Next
                If found = -1 Then Throw New ArgumentException("ADO stand-in: no column " & name)
                columns.Add(found)
            Next
            FieldCount = columns.Count
            Rows = New List(Of Object())
            For r As Integer = sheet.FirstRowNum + 1 To sheet.LastRowNum
                Dim row = sheet.GetRow(r)
                Rows.Add(columns.Select(Function(c) CellValue(If(row Is Nothing, Nothing, row.GetCell(c)))).ToArray())
            Next
        End Sub

        Private Shared Function CellValue(cell As ICell) As Object
            If cell Is Nothing Then Return DBNull.Value
            Select Case If(cell.CellType = CellType.Formula, cell.CachedFormulaResultType, cell.CellType)
                Case CellType.Numeric : Return cell.NumericCellValue
                Case CellType.String : Return If(cell.StringCellValue = "", DBNull.Value, CObj(cell.StringCellValue))
                Case CellType.Boolean : Return cell.BooleanCellValue
                Case Else : Return DBNull.Value
            End Select
        End Function

        ''' <summary>All rows as a (field, row) array.</summary>
        Public Function GetRows() As Object(,)
            ' An empty sheet gives an array with no rows here, whereas ADO's GetRows raises an
            ' error when the recordset is at EOF.
            Dim result(FieldCount - 1, Rows.Count - 1) As Object
            For r As Integer = 0 To Rows.Count - 1
                For f As Integer = 0 To FieldCount - 1
                    result(f, r) = Rows(r)(f)
                Next
            Next
            Return result
        End Function

        Public Sub Close()
            Rows = Nothing
        End Sub
    End Class
End Namespace
