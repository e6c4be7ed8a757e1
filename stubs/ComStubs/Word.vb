' Stand-in for Microsoft Word's automation server (Word.Application): documents with a heading
' paragraph and tables, as the calculator builds them, saved by SaveAs as a Word document (docx
' content, under the name given) through NPOI. A table cell's range carries a position from which
' Document.Range finds the cells again, for merging.
Imports NPOI.OpenXmlFormats.Wordprocessing
Imports NPOI.XWPF.UserModel

Namespace Word
    Friend Module Positions
        ''' <summary>Cell positions start here: table × PositionBase + row × 1000 + column.</summary>
        Friend Const PositionBase As Integer = 1000000
    End Module

    <ProgId("Word.Application")>
    Public Class Application
        Public ReadOnly Property Documents As Documents
        Public Property Visible As Boolean
        Public Property WindowState As Integer

        Public Sub New()
            Documents = New Documents(Me)
        End Sub

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        ''' <summary>
        ''' Quit does nothing in this stub, whereas Word's Application.Quit ends the Word
        ''' application.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class Documents
        Private ReadOnly Owner As Application

        Friend Sub New(owner As Application)
            Me.Owner = owner
        End Sub

        Public Function Add(Optional template As Object = Nothing, Optional newTemplate As Object = Nothing, Optional documentType As Object = Nothing, Optional visible As Object = Nothing) As Document
            Return New Document(Owner)
        End Function
    End Class

    Public Class Document
        Public ReadOnly Property Application As Application
        Public ReadOnly Property Tables As New Tables
        Friend ReadOnly Text As New Text.StringBuilder()
        Friend ReadOnly Heading As New Cell

        Friend Sub New(application As Application)
            Me.Application = application
        End Sub

        ''' <summary>Text positions address the heading; cell positions (see Cell.Range) address table cells.</summary>
        Public Function Range(Optional start As Object = Nothing, Optional [end] As Object = Nothing) As Range
            Dim first = If(start Is Nothing, 0, CInt(start))
            If first < PositionBase Then Return New Range(Me, first)
            Dim last = If([end] Is Nothing, first, CInt([end]))
            Dim table = Tables.Items(first \ PositionBase - 1)
            Dim row = (first Mod PositionBase) \ 1000
            Dim cells As New List(Of Cell)
            For column As Integer = first Mod 1000 To last Mod 1000
                cells.Add(table.Cell(row, column))
            Next
            Return New Range(cells)
        End Function

        Public Sub SaveAs(fileName As Object)
            Dim doc As New XWPFDocument()
            Dim title = doc.CreateParagraph()
            Heading.Format(title, Text.ToString())
            For Each table In Tables.Items
                table.Write(doc)
                doc.CreateParagraph()
            Next
            Using stream As New FileStream(CStr(fileName), FileMode.Create, FileAccess.Write)
                doc.Write(stream)
            End Using
        End Sub

        ''' <summary>
        ''' Close ignores saveChanges and does nothing here, whereas Word's Document.Close closes
        ''' the document.
        ''' </summary>
        Public Sub Close(Optional saveChanges As Object = Nothing)
        End Sub
    End Class

    ''' <summary>The heading text of a document, or some table cells.</summary>
    Public Class Range
        Private ReadOnly Doc As Document
        Private ReadOnly Position As Integer
        Friend ReadOnly Targets As List(Of Cell)

        Friend Sub New(doc As Document, position As Integer)
            Me.Doc = doc
            Me.Position = Math.Min(position, doc.Text.Length)
            Targets = New List(Of Cell) From {doc.Heading}
        End Sub

        Friend Sub New(cells As List(Of Cell))
            Targets = cells
        End Sub

        Public ReadOnly Property Start As Integer
            Get
                Return If(Doc Is Nothing, Targets(0).Position, Position)
            End Get
        End Property

        Public ReadOnly Property [End] As Integer
            Get
                Return If(Doc Is Nothing, Targets(Targets.Count - 1).Position, Position)
            End Get
        End Property

        Public Sub InsertBefore(text As Object)
            If Doc IsNot Nothing Then Doc.Text.Insert(Position, CStr(text)) Else Targets(0).Text = CStr(text) & Targets(0).Text
        End Sub

        ''' <summary>
        ''' Word's InsertAfter extends the range over the new text, so repeated calls append in
        ''' order. Here a heading range keeps its fixed Position, so each InsertAfter puts its text
        ''' before the text of the earlier calls.
        ''' </summary>
        Public Sub InsertAfter(text As Object)
            If Doc IsNot Nothing Then Doc.Text.Insert(Position, CStr(text)) Else Targets(Targets.Count - 1).Text &= CStr(text)
        End Sub

        Public ReadOnly Property Font As New Font(Me)
        Public ReadOnly Property ParagraphFormat As New ParagraphFormat(Me)

        Public ReadOnly Property Cells As RowCells
            Get
                Return New RowCells(Targets)
            End Get
        End Property
    End Class

    Public Class Font
        Private ReadOnly Target As Range

        Friend Sub New(target As Range)
            Me.Target = target
        End Sub

        Public WriteOnly Property Size As Double
            Set(value As Double)
                Target.Targets.ForEach(Sub(c) c.FontSize = value)
            End Set
        End Property
    End Class

    Public Class ParagraphFormat
        Private ReadOnly Target As Range

        Friend Sub New(target As Range)
            Me.Target = target
        End Sub

        ''' <summary>0 left, 1 centre, 2 right.</summary>
        Public WriteOnly Property Alignment As Integer
            Set(value As Integer)
                Target.Targets.ForEach(Sub(c) c.Alignment = value)
            End Set
        End Property
    End Class

    Public Class Tables
        Friend ReadOnly Items As New List(Of Table)

        ''' <summary>
        ''' The range argument is ignored. Word places the table at that range, but here SaveAs
        ''' writes the tables one after another below the heading, in the order they were added.
        ''' </summary>
        Public Function Add(range As Range, numRows As Integer, numColumns As Integer) As Table
            Dim table As New Table(Items.Count + 1, numRows, numColumns)
            Items.Add(table)
            Return table
        End Function
    End Class

    Public Class Table
        Private ReadOnly Grid(,) As Cell
        Private ReadOnly Widths() As Double
        Private ReadOnly Heights() As Double
        Public ReadOnly Property Borders As New Borders

        Friend Sub New(number As Integer, rows As Integer, columns As Integer)
            ReDim Grid(rows, columns)
            ReDim Widths(columns)
            ReDim Heights(rows)
            For r As Integer = 1 To rows
                For c As Integer = 1 To columns
                    Grid(r, c) = New Cell With {.Position = number * PositionBase + r * 1000 + c}
                Next
            Next
        End Sub

        Public Function Cell(row As Integer, column As Integer) As Cell
            Return Grid(row, column)
        End Function

        Public Function Columns(index As Integer) As Column
            Return New Column(Widths, index)
        End Function

        ''' <summary>All rows (for Alignment), or one row.</summary>
        Public Function Rows(Optional index As Object = Nothing) As Object
            If index Is Nothing Then Return New RowsAll()
            Return New Row(Me, CInt(index))
        End Function

        Friend Function RowCells(row As Integer) As List(Of Cell)
            Return Enumerable.Range(1, Grid.GetLength(1) - 1).Select(Function(c) Grid(row, c)).ToList()
        End Function

        Friend Sub SetHeight(row As Integer, value As Double)
            Heights(row) = value
        End Sub

        Friend Sub Write(doc As XWPFDocument)
            Dim rows = Grid.GetLength(0) - 1, columns = Grid.GetLength(1) - 1
            Dim table = doc.CreateTable(rows, columns)
            For r As Integer = 1 To rows
                Dim row = table.GetRow(r - 1)
                If Heights(r) > 0 Then row.Height = CInt(Heights(r) * 20)
                For c As Integer = 1 To columns
                    Dim source = Grid(r, c)
                    Dim cell = row.GetCell(c - 1)
                    Dim properties = cell.GetCTTc().AddNewTcPr()
                    If Widths(c) > 0 Then
                        Dim width = properties.AddNewTcW()
                        width.type = ST_TblWidth.dxa
                        width.w = CStr(CInt(Widths(c) * 20))
                    End If
                    If source.MergedWith IsNot Nothing Then
                        properties.AddNewHMerge().val = If(source.MergedWith Is source, ST_Merge.restart, ST_Merge.[continue])
                    End If
                    If source.VerticalAlignment = 1 Then cell.SetVerticalAlignment(XWPFTableCell.XWPFVertAlign.CENTER)
                    source.Format(cell.Paragraphs(0), source.Text)
                Next
            Next
        End Sub
    End Class

    Public Class Cell
        Friend Position As Integer
        Friend Text As String = ""
        Friend FontSize As Double
        Friend Alignment As Integer
        Friend VerticalAlignment As Integer
        Friend MergedWith As Cell

        Public ReadOnly Property Range As Range
            Get
                Return New Range(New List(Of Cell) From {Me})
            End Get
        End Property

        Friend Sub Format(paragraph As XWPFParagraph, content As String)
            paragraph.Alignment = If(Alignment = 1, ParagraphAlignment.CENTER, If(Alignment = 2, ParagraphAlignment.RIGHT, ParagraphAlignment.LEFT))
            Dim run = paragraph.CreateRun()
            run.SetText(content)
            If FontSize > 0 Then run.FontSize = CInt(FontSize)
        End Sub
    End Class

    Public Class Column
        Private ReadOnly Widths() As Double
        Private ReadOnly Index As Integer

        Friend Sub New(widths() As Double, index As Integer)
            Me.Widths = widths
            Me.Index = index
        End Sub

        Public WriteOnly Property Width As Double
            Set(value As Double)
                Widths(Index) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Alignment set on all rows is only stored. SaveAs never reads it, while Word aligns the table
    ''' rows.
    ''' </summary>
    Public Class RowsAll
        Public Property Alignment As Integer
    End Class

    Public Class Row
        Private ReadOnly Owner As Table
        Private ReadOnly Index As Integer

        Friend Sub New(owner As Table, index As Integer)
            Me.Owner = owner
            Me.Index = index
        End Sub

        Public ReadOnly Property Range As Range
            Get
                Return New Range(Owner.RowCells(Index))
            End Get
        End Property

        Public ReadOnly Property Cells As RowCells
            Get
                Return New RowCells(Owner.RowCells(Index))
            End Get
        End Property

        Public WriteOnly Property Height As Double
            Set(value As Double)
                Owner.SetHeight(Index, value)
            End Set
        End Property
    End Class

    ''' <summary>The cells of a row or of a range.</summary>
    Public Class RowCells
        Private ReadOnly Items As List(Of Cell)

        Friend Sub New(items As List(Of Cell))
            Me.Items = items
        End Sub

        Public WriteOnly Property VerticalAlignment As Integer
            Set(value As Integer)
                Items.ForEach(Sub(c) c.VerticalAlignment = value)
            End Set
        End Property

        ''' <summary>Joins the cells into the first one, their texts included.</summary>
        Public Sub Merge()
            For Each c In Items
                c.MergedWith = Items(0)
                If c IsNot Items(0) Then Items(0).Text &= c.Text : c.Text = ""
            Next
        End Sub
    End Class

    ''' <summary>
    ''' These border settings are only stored and never written by SaveAs, while Word applies them
    ''' to the table.
    ''' </summary>
    Public Class Borders
        Public Property OutsideLineStyle As Integer
        Public Property OutsideLineWidth As Integer
        Public Property InsideLineStyle As Integer
    End Class
End Namespace
