' Stand-in for Microsoft Excel's automation server (Excel.Application): the workbook, sheet, cell
' and range members that the calculator calls. Workbooks are read and written as Excel 97 files
' through NPOI; formatting set on ranges is kept per cell and written with SaveAs.
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

Namespace Excel
    <ProgId("Excel.Application")>
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks
        Public Property Visible As Boolean
        Public Property WindowState As Integer

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        ''' <summary>
        ''' Empty body, unlike Excel, where Quit shuts the application down.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Public Function Open(path As String) As Workbook
            ' Only Excel 97 .xls files open here, because HSSFWorkbook reads the stream; Excel
            ' also opens .xlsx and other formats.
            Using stream As New FileStream(path, FileMode.Open, FileAccess.Read)
                Return New Workbook(New HSSFWorkbook(stream))
            End Using
        End Function

        Public Function Add() As Workbook
            Dim book As New HSSFWorkbook()
            book.CreateSheet("Sheet1")
            Return New Workbook(book)
        End Function
    End Class

    Public Class Workbook
        Friend ReadOnly Book As IWorkbook
        ''' <summary>
        ''' This is a 0-based list, while Excel's Worksheets collection counts from 1.
        ''' </summary>
        Public ReadOnly Property Worksheets As New List(Of Worksheet)

        Friend Sub New(book As IWorkbook)
            Me.Book = book
            For i As Integer = 0 To book.NumberOfSheets - 1
                Worksheets.Add(New Worksheet(book.GetSheetAt(i)))
            Next
        End Sub

        ''' <summary>All sheets, or the one with the given name (any case) or 1-based number.</summary>
        Public ReadOnly Property Sheets(Optional index As Object = Nothing) As Object
            Get
                If index Is Nothing Then Return Worksheets
                If TypeOf index Is String Then
                    ' A name that is not found gives Nothing here, where Excel raises a
                    ' subscript-out-of-range error.
                    Return Worksheets.Find(Function(s) String.Equals(s.Name, index, StringComparison.OrdinalIgnoreCase))
                End If
                Return Worksheets(CInt(index) - 1)
            End Get
        End Property

        Public Sub SaveAs(path As String)
            For Each sheet In Worksheets
                sheet.ApplyFormats(Book)
            Next
            ' The file is always written in the Excel 97 format, whatever extension the path has.
            Using stream As New FileStream(path, FileMode.Create, FileAccess.Write)
                Book.Write(stream)
            End Using
        End Sub

        ''' <summary>
        ''' Empty body, unlike Excel's Close, which closes the workbook.
        ''' </summary>
        Public Sub Close()
        End Sub
    End Class

    ''' <summary>The formatting of one cell, as the calculator sets it.</summary>
    Friend Class CellFormat
        Public FontName As String
        Public FontSize As Double
        Public Borders(4) As Boolean
        Public HorizontalAlignment As Integer
        Public VerticalAlignment As Integer

        Public Function Key() As String
            Return String.Join("|", FontName, FontSize, String.Join(",", Borders), HorizontalAlignment, VerticalAlignment)
        End Function
    End Class

    Public Class Worksheet
        Friend ReadOnly Sheet As ISheet
        Friend ReadOnly Formats As New Dictionary(Of String, CellFormat)

        Friend Sub New(sheet As ISheet)
            Me.Sheet = sheet
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return Sheet.SheetName
            End Get
        End Property

        Public ReadOnly Property Cells(row As Integer, column As Integer) As Range
            Get
                Return New Range(Me, row - 1, column - 1, row - 1, column - 1)
            End Get
        End Property

        ''' <summary>An address such as "A2:G2", or the block between two cells.</summary>
        Public ReadOnly Property Range(cell1 As Object, Optional cell2 As Object = Nothing) As Range
            Get
                If TypeOf cell1 Is String Then
                    Dim area = CellRangeAddress.ValueOf(cell1)
                    Return New Range(Me, area.FirstRow, area.FirstColumn, area.LastRow, area.LastColumn)
                End If
                Dim first As Range = cell1
                Dim last As Range = If(cell2, cell1)
                Return New Range(Me, first.FirstRow, first.FirstColumn, last.LastRow, last.LastColumn)
            End Get
        End Property

        ''' <summary>Whole rows, such as "3:7".</summary>
        Public ReadOnly Property Rows(spec As String) As Range
            Get
                Dim parts = spec.Split(":"c)
                ' Only column A is covered, so formatting set on these rows reaches just that
                ' column, while Excel's Rows spans whole rows.
                Return New Range(Me, CInt(parts(0)) - 1, 0, CInt(parts(parts.Length - 1)) - 1, 0)
            End Get
        End Property

        ''' <summary>Whole columns, such as "A:A".</summary>
        Public ReadOnly Property Columns(spec As String) As Range
            Get
                Dim parts = spec.Split(":"c)
                ' Only row 1 is covered; Excel's Columns spans whole columns.
                Return New Range(Me, 0, CellReference.ConvertColStringToIndex(parts(0)), 0, CellReference.ConvertColStringToIndex(parts(parts.Length - 1)))
            End Get
        End Property

        Friend Function Format(row As Integer, column As Integer) As CellFormat
            Dim key = row & "," & column
            If Not Formats.ContainsKey(key) Then Formats(key) = New CellFormat()
            Return Formats(key)
        End Function

        Friend Function GetCell(row As Integer, column As Integer) As ICell
            Dim r = If(Sheet.GetRow(row), Sheet.CreateRow(row))
            Return If(r.GetCell(column), r.CreateCell(column))
        End Function

        ''' <summary>Gives each formatted cell a style; cells of the same format share one.</summary>
        Friend Sub ApplyFormats(book As IWorkbook)
            Dim styles As New Dictionary(Of String, ICellStyle)
            For Each entry In Formats
                Dim f = entry.Value
                If Not styles.ContainsKey(f.Key) Then
                    Dim style = book.CreateCellStyle()
                    Dim font = book.CreateFont()
                    If f.FontName IsNot Nothing Then font.FontName = f.FontName
                    If f.FontSize > 0 Then font.FontHeightInPoints = f.FontSize
                    style.SetFont(font)
                    If f.Borders(1) Then style.BorderLeft = BorderStyle.Thin
                    If f.Borders(2) Then style.BorderRight = BorderStyle.Thin
                    If f.Borders(3) Then style.BorderTop = BorderStyle.Thin
                    If f.Borders(4) Then style.BorderBottom = BorderStyle.Thin
                    style.Alignment = HorizontalFromExcel(f.HorizontalAlignment)
                    ' Any value but centre (-4108) becomes bottom, so Excel's top alignment
                    ' (-4160) is lost.
                    style.VerticalAlignment = If(f.VerticalAlignment = -4108, NPOI.SS.UserModel.VerticalAlignment.Center, NPOI.SS.UserModel.VerticalAlignment.Bottom)
                    styles(f.Key) = style
                End If
                Dim at = entry.Key.Split(","c)
                GetCell(CInt(at(0)), CInt(at(1))).CellStyle = styles(f.Key)
            Next
        End Sub

        Private Shared Function HorizontalFromExcel(value As Integer) As NPOI.SS.UserModel.HorizontalAlignment
            Select Case value
                Case -4108 : Return NPOI.SS.UserModel.HorizontalAlignment.Center
                Case -4131 : Return NPOI.SS.UserModel.HorizontalAlignment.Left
                Case -4152 : Return NPOI.SS.UserModel.HorizontalAlignment.Right
                Case Else : Return NPOI.SS.UserModel.HorizontalAlignment.General
            End Select
        End Function
    End Class

    ''' <summary>A block of cells, 0-based and inclusive.</summary>
    Public Class Range
        Private ReadOnly Owner As Worksheet
        Friend ReadOnly FirstRow, FirstColumn, LastRow, LastColumn As Integer

        Friend Sub New(owner As Worksheet, firstRow As Integer, firstColumn As Integer, lastRow As Integer, lastColumn As Integer)
            Me.Owner = owner
            Me.FirstRow = firstRow : Me.FirstColumn = firstColumn
            Me.LastRow = lastRow : Me.LastColumn = lastColumn
        End Sub

        ''' <summary>The value of the top-left cell: a number, text, a Boolean or Nothing.</summary>
        Public Property Value As Object
            Get
                ' Only the top-left cell is read, and date cells come back as numbers; Excel
                ' returns a two-dimensional array for a multi-cell range and a Date for
                ' date-formatted cells.
                Dim row = Owner.Sheet.GetRow(FirstRow)
                Dim cell = If(row Is Nothing, Nothing, row.GetCell(FirstColumn))
                If cell Is Nothing Then Return Nothing
                Select Case If(cell.CellType = CellType.Formula, cell.CachedFormulaResultType, cell.CellType)
                    Case CellType.Numeric : Return cell.NumericCellValue
                    Case CellType.String : Return cell.StringCellValue
                    Case CellType.Boolean : Return cell.BooleanCellValue
                    Case Else : Return Nothing
                End Select
            End Get
            Set(value As Object)
                ' Only the top-left cell is written, whereas Excel fills every cell of the range.
                Dim cell = Owner.GetCell(FirstRow, FirstColumn)
                If value Is Nothing OrElse value Is DBNull.Value Then
                    cell.SetCellType(CellType.Blank)
                ElseIf TypeOf value Is Boolean Then
                    cell.SetCellValue(CBool(value))
                ElseIf TypeOf value Is String OrElse TypeOf value Is Char Then
                    cell.SetCellValue(CStr(value))
                Else
                    cell.SetCellValue(CDbl(value))
                End If
            End Set
        End Property

        Public Sub Merge()
            Owner.Sheet.AddMergedRegion(New CellRangeAddress(FirstRow, LastRow, FirstColumn, LastColumn))
        End Sub

        Public WriteOnly Property RowHeight As Double
            Set(value As Double)
                For r As Integer = FirstRow To LastRow
                    Dim row = If(Owner.Sheet.GetRow(r), Owner.Sheet.CreateRow(r))
                    row.HeightInPoints = CSng(value)
                Next
            End Set
        End Property

        Public WriteOnly Property ColumnWidth As Double
            Set(value As Double)
                For c As Integer = FirstColumn To LastColumn
                    Owner.Sheet.SetColumnWidth(c, CInt(value * 256))
                Next
            End Set
        End Property

        ''' <summary>1 left, 2 right, 3 top, 4 bottom line of every cell in the range.</summary>
        Public ReadOnly Property Borders(index As Integer) As Border
            Get
                Return New Border(Me, index)
            End Get
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        Public WriteOnly Property HorizontalAlignment As Integer
            Set(value As Integer)
                ForEachFormat(Sub(f) f.HorizontalAlignment = value)
            End Set
        End Property

        Public WriteOnly Property VerticalAlignment As Integer
            Set(value As Integer)
                ForEachFormat(Sub(f) f.VerticalAlignment = value)
            End Set
        End Property

        Friend Sub ForEachFormat(change As Action(Of CellFormat))
            For r As Integer = FirstRow To LastRow
                For c As Integer = FirstColumn To LastColumn
                    change(Owner.Format(r, c))
                Next
            Next
        End Sub
    End Class

    Public Class Border
        Private ReadOnly Cells As Range
        Private ReadOnly Index As Integer

        Friend Sub New(cells As Range, index As Integer)
            Me.Cells = cells
            Me.Index = index
        End Sub

        ''' <summary>1 draws a thin line; any other value removes it.</summary>
        Public WriteOnly Property LineStyle As Integer
            Set(value As Integer)
                ' Only xlContinuous (1) draws a line, always thin; other Excel styles, such as
                ' dashed lines, remove it here.
                Cells.ForEachFormat(Sub(f) f.Borders(Index) = (value = 1))
            End Set
        End Property
    End Class

    Public Class Font
        Private ReadOnly Cells As Range

        Friend Sub New(cells As Range)
            Me.Cells = cells
        End Sub

        Public WriteOnly Property Name As String
            Set(value As String)
                Cells.ForEachFormat(Sub(f) f.FontName = value)
            End Set
        End Property

        Public WriteOnly Property Size As Double
            Set(value As Double)
                Cells.ForEachFormat(Sub(f) f.FontSize = value)
            End Set
        End Property
    End Class
End Namespace
