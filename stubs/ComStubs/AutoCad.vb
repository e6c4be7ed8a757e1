' Plain stand-in for the AutoCAD application (AutoCAD.Application.20), not a CAD system: GetPoint
' answers 0,0,0, lines and texts are kept with their layers, and ZoomExtents writes them as a DXF
' file (Drawing1.dxf) in the program's folder.
Imports System.Globalization

Namespace AutoCAD
    <ProgId("AutoCAD.Application.20")>
    Public Class Application
        Public ReadOnly Property ActiveDocument As New Document
        ''' <summary>
        ''' Only stored: nothing is shown, unlike AutoCAD.
        ''' </summary>
        Public Property Visible As Boolean
        Public Property WindowState As Integer
        Public ReadOnly Property Caption As String = "AutoCAD (stand-in) - Drawing1.dwg"

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        ''' <summary>
        ''' AutoCAD's ZoomExtents only changes the view. This one instead writes every line and text
        ''' to Drawing1.dxf beside the program, replacing any earlier file.
        ''' </summary>
        Public Sub ZoomExtents()
            Dim folder = Path.GetDirectoryName(Path.GetFullPath(Environment.GetCommandLineArgs()(0)))
            File.WriteAllText(Path.Combine(folder, "Drawing1.dxf"), ActiveDocument.ModelSpace.ToDxf(), New Text.UTF8Encoding(False))
        End Sub
    End Class

    Public Class Document
        Public ReadOnly Property Utility As New Utility
        Public ReadOnly Property ModelSpace As New ModelSpace
    End Class

    Public Class Utility
        Public Function GetPoint(Optional point As Object = Nothing, Optional prompt As Object = Nothing) As Double()
            ' The point and prompt are ignored and nothing is picked, whereas AutoCAD's GetPoint
            ' waits for the user to pick a point.
            Return New Double() {0, 0, 0}
        End Function
    End Class

    Public Class Entity
        Public Property Layer As String = "0"
        Friend Kind As String
        Friend Points As New List(Of Double())
        Friend Height As Double
        Friend Text As String
    End Class

    Public Class ModelSpace
        Friend ReadOnly Entities As New List(Of Entity)

        Public Function AddLine(startPoint As Object, endPoint As Object) As Entity
            Dim line As New Entity With {.Kind = "LINE"}
            line.Points.Add(ToPoint(startPoint))
            line.Points.Add(ToPoint(endPoint))
            Entities.Add(line)
            Return line
        End Function

        Public Function AddText(textString As Object, insertionPoint As Object, height As Object) As Entity
            Dim text As New Entity With {.Kind = "TEXT", .Text = CStr(textString), .Height = CDbl(height)}
            text.Points.Add(ToPoint(insertionPoint))
            Entities.Add(text)
            Return text
        End Function

        Private Shared Function ToPoint(value As Object) As Double()
            Dim source = CType(value, Array)
            Return New Double() {CDbl(source.GetValue(0)), CDbl(source.GetValue(1)), CDbl(source.GetValue(2))}
        End Function

        ''' <summary>An ASCII DXF drawing: the layers used, then each line and text.</summary>
        Friend Function ToDxf() As String
            Dim dxf As New Text.StringBuilder()
            Dim pair = Sub(code As Integer, value As Object) dxf.Append(code).Append(vbLf).Append(If(TypeOf value Is Double, CDbl(value).ToString("0.######", CultureInfo.InvariantCulture), CStr(value))).Append(vbLf)
            pair(0, "SECTION") : pair(2, "HEADER") : pair(9, "$ACADVER") : pair(1, "AC1021") : pair(0, "ENDSEC")
            pair(0, "SECTION") : pair(2, "TABLES") : pair(0, "TABLE") : pair(2, "LAYER")
            For Each name In Entities.Select(Function(e) e.Layer).Distinct()
                pair(0, "LAYER") : pair(2, name) : pair(70, 0) : pair(62, 7) : pair(6, "CONTINUOUS")
            Next
            pair(0, "ENDTAB") : pair(0, "ENDSEC")
            pair(0, "SECTION") : pair(2, "ENTITIES")
            For Each e In Entities
                pair(0, e.Kind) : pair(8, e.Layer)
                For i As Integer = 0 To e.Points.Count - 1
                    pair(10 + i, e.Points(i)(0)) : pair(20 + i, e.Points(i)(1)) : pair(30 + i, e.Points(i)(2))
                Next
                If e.Kind = "TEXT" Then pair(40, e.Height) : pair(1, e.Text)
            Next
            pair(0, "ENDSEC") : pair(0, "EOF")
            Return dxf.ToString()
        End Function
    End Class
End Namespace
