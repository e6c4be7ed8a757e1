' Draws a quotation configuration table into AutoCAD model space from the ticked rows of
' Form1.DataGridView4. The routine attaches to a running AutoCAD or starts one, then asks the user
' to pick the table's top-left origin. It writes the title and seven column headers, draws one
' horizontal rule per ticked row and fills in each row's text. Last, it draws eight vertical lines
' whose length follows the row count. Form1 stops being top-most while AutoCAD has focus, and is
' set back on both the cancel path and normal completion.
Partial Module 报价配置输出
    Public Sub baojiapeizhishuchucad()
        '设置点坐标0 大为左方向 小为右方向 指向图形左下角
        On Error Resume Next
        '托管CAD应用
        Dim acad
        ' GetObject with no path attaches to an instance that is already running; only when that
        ' raises an error is a new one created with the same class name.
        acad = GetObject(, "AutoCAD.Application." & Mid(nm, 2, 2)) '定义CAD运行实例
        If Err.Number <> 0 Then '出错处理
            Err.Clear()
            acad = CreateObject("AutoCAD.Application." & Mid(nm, 2, 2))
            If Err.Number <> 0 Then
                MsgBox("不能运行AutoCAD,请检查是否安装了AutoCAD")
                Exit Sub
            End If
        End If
        ' Form1 stops being top-most so the maximized AutoCAD window (WindowState 3) can come to
        ' the front for the point pick.
        Form1.TopMost = False
        acad.Visible = True
        acad.WindowState = 3
        AppActivate(acad.Caption)                   '输入CAD标题,把它拿到前面显示 
        Dim pt1(0 To 2) As Double
        Dim origin
        pt1(0) = 0
        pt1(1) = 0
        pt1(2) = 0
        ' The error is cleared first so that only a failure of GetPoint, such as a cancelled pick,
        ' is tested below.
        Err.Clear()
        origin = acad.ActiveDocument.Utility.GetPoint(, vbCr & "请指定[报价配置表格]原点:")
        If Err.Number <> 0 Then
            ' The pick was cancelled: nothing is drawn.
            Form1.TopMost = True
            Exit Sub
        End If

        pt1(0) = origin(0)
        pt1(1) = origin(1)
        pt1(2) = origin(2)
        Dim posx As Double
        ' Header x positions are offsets from the picked x. With x0 = 100, headers sit at 101,
        ' 117, 157, 184, 202 and 224, and posx ends at x0 + 154.
        posx = origin(0) + 1
        Dim pt2(0 To 2) As Double
        Dim pt3(0 To 2) As Double
        Dim tickedRows As Integer
        pt3(0) = posx
        ' Header baselines sit 9.5 below the origin, which is 2.5 above the header band's lower
        ' rule at y0 - 12.
        pt3(1) = pt1(1) - 9.5
        pt3(2) = pt1(2)
        Dim objText
        ' Because errors are resumed, a failing AddText or Layer assignment is skipped silently
        ' and drawing carries on.
        objText = acad.ActiveDocument.ModelSpace.AddText("序号", pt3, 5.5)
        objText.Layer = "6文字层"
        posx = posx + 16
        pt3(0) = posx
        pt3(1) = pt1(1) - 9.5
        pt3(2) = pt1(2)
        objText = acad.ActiveDocument.ModelSpace.AddText("部件名称", pt3, 5.5)
        objText.Layer = "6文字层"
        posx = posx + 40
        pt3(0) = posx
        pt3(1) = pt1(1) - 9.5
        pt3(2) = pt1(2)
        objText = acad.ActiveDocument.ModelSpace.AddText("规格", pt3, 5.5)
        objText.Layer = "6文字层"
        posx = posx + 27
        pt3(0) = posx
        pt3(1) = pt1(1) - 9.5
        pt3(2) = pt1(2)
        objText = acad.ActiveDocument.ModelSpace.AddText("单位", pt3, 5.5)
        objText.Layer = "6文字层"
        posx = posx + 18
        pt3(0) = posx
        pt3(1) = pt1(1) - 9.5
        pt3(2) = pt1(2)
        objText = acad.ActiveDocument.ModelSpace.AddText("数量", pt3, 5.5)
        objText.Layer = "6文字层"
        posx = posx + 22
        pt3(0) = posx
        pt3(1) = pt1(1) - 9.5
        pt3(2) = pt1(2)
        objText = acad.ActiveDocument.ModelSpace.AddText("厂家", pt3, 5.5)
        objText.Layer = "6文字层"
        posx = posx + 30
        pt3(0) = posx
        pt3(1) = pt1(1) - 9.5
        pt3(2) = pt1(2)
        objText = acad.ActiveDocument.ModelSpace.AddText("备注", pt3, 5.5)
        objText.Layer = "6文字层"


        ' The title sits 2.5 above the top rule, 50 in from the left edge, at height 7 against 5.5
        ' for the headers.
        pt3(0) = pt1(0) + 50
        pt3(1) = pt1(1) + 2.5
        pt3(2) = pt1(2)
        objText = acad.ActiveDocument.ModelSpace.AddText("气箱脉冲除尘器配置表", pt3, 7)
        objText.Layer = "6文字层"


        ' Only pt2's y is kept from these; its x is set to the right edge next.
        pt2(0) = origin(1)
        pt2(1) = origin(1)
        pt2(2) = 0
        ' The right edge posx + 23 = x0 + 177 must equal the sum of the vertical line offsets below
        ' (12+30+40+15+20+25+35).
        pt2(0) = posx + 23

        Dim objLine
        objLine = acad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        objLine.Layer = "2细线层"

        ' This second rule closes the 12-high header band.
        pt1(0) = origin(0)
        pt1(1) = origin(1) - 12
        pt1(2) = 0

        pt2(0) = posx + 23
        pt2(1) = origin(1) - 12
        pt2(2) = 0
        objLine = acad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        objLine.Layer = "2细线层"

        Dim xh As Integer



        ' This first pass only counts the ticked rows, where Cells(1).Value is the tick, so that
        ' the rules can be drawn before any text.
        tickedRows = 0
        Dim dt As Integer
        For dt = 0 To Form1.DataGridView4.RowCount - 1
            If Form1.DataGridView4.Rows(dt).Cells(1).Value Then
                tickedRows = tickedRows + 1

            End If
        Next
        ' pt1 and pt2 carry their y from the header rule, so each pass steps down 11. With two
        ' ticked rows the rules fall at y0 - 23 and y0 - 34, and pt2(1) ends at the table bottom,
        ' y0 - 12 - 11 × rows.
        For xh = 1 To tickedRows
            pt1(0) = origin(0)
            pt1(1) = pt1(1) - 11                                                '横线
            pt1(2) = 0
            pt2(0) = posx + 23
            pt2(1) = pt2(1) - 11
            pt2(2) = 0
            objLine = acad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
            objLine.Layer = "2细线层"


        Next





        pt3(1) = origin(1) - 9.5
        pt3(0) = origin(0)
        ' tickedRows starts at 1 and is raised before drawing, so the first ticked row is numbered
        ' tickedRows - 1 = 1.
        tickedRows = 1
        For dt = 0 To Form1.DataGridView4.RowCount - 1
            If Form1.DataGridView4.Rows(dt).Cells(1).Value Then '序号


                tickedRows = tickedRows + 1
                ' Each row moves x by 4 and y by 11 from the last baseline, so the first row's
                ' text is at (x0 + 4, y0 - 20.5), 2.5 above its lower rule.
                pt3(0) = pt3(0) + 4                                              '第一列文字
                pt3(1) = pt3(1) - 11
                objText = acad.ActiveDocument.ModelSpace.AddText(tickedRows - 1, pt3, 5)
                objText.Layer = "6文字层"
                ' These steps put each cell inside its column, at x0 + 15, 45, 87, 101, 119 and
                ' 143 for grid cells 2, 3, 4, 8, 11 and 12.
                pt3(0) = pt3(0) + 11
                objText = acad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(dt).Cells(2).Value, pt3, 5)
                objText.Layer = "6文字层"
                pt3(0) = pt3(0) + 30
                objText = acad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(dt).Cells(3).Value, pt3, 5)
                objText.Layer = "6文字层"
                pt3(0) = pt3(0) + 42
                objText = acad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(dt).Cells(4).Value, pt3, 5)
                objText.Layer = "6文字层"
                pt3(0) = pt3(0) + 14
                objText = acad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(dt).Cells(8).Value, pt3, 5)
                objText.Layer = "6文字层"

                pt3(0) = pt3(0) + 18
                objText = acad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(dt).Cells(11).Value, pt3, 5)
                objText.Layer = "6文字层"
                pt3(0) = pt3(0) + 24
                objText = acad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(dt).Cells(12).Value, pt3, 5)
                objText.Layer = "6文字层"
                ' x is reset so that the next row's +4 step starts from the left edge again.
                pt3(0) = origin(0)
            End If
        Next

        Dim ptlink(2) As Integer
        ' The vertical lines run from the origin's y down to pt2(1), which still holds the last
        ' rule's y; with no ticked rows they only span the header band.
        pt1(0) = origin(0)
        pt1(1) = origin(1)
        pt2(0) = origin(0)

        objLine = acad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        objLine.Layer = "2细线层"


        ' Each further line moves both ends right by one column width, which puts the edges at x0
        ' + 0, 12, 42, 82, 97, 117, 142 and 177.
        pt1(0) = pt1(0) + 12
        pt1(1) = origin(1)

        pt2(0) = pt2(0) + 12

        objLine = acad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        objLine.Layer = "2细线层"

        pt1(0) = pt1(0) + 30
        pt1(1) = origin(1)

        pt2(0) = pt2(0) + 30

        objLine = acad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        objLine.Layer = "2细线层"


        pt1(0) = pt1(0) + 40
        pt1(1) = origin(1)

        pt2(0) = pt2(0) + 40

        objLine = acad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        objLine.Layer = "2细线层"

        pt1(0) = pt1(0) + 15
        pt1(1) = origin(1)

        pt2(0) = pt2(0) + 15

        objLine = acad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        objLine.Layer = "2细线层"

        pt1(0) = pt1(0) + 20
        pt1(1) = origin(1)

        pt2(0) = pt2(0) + 20

        objLine = acad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        objLine.Layer = "2细线层"

        pt1(0) = pt1(0) + 25
        pt1(1) = origin(1)

        pt2(0) = pt2(0) + 25

        objLine = acad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        objLine.Layer = "2细线层"

        pt1(0) = pt1(0) + 35
        pt1(1) = origin(1)

        pt2(0) = pt2(0) + 35

        objLine = acad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        objLine.Layer = "2细线层"

        ' Form1 is top-most again, ZoomExtents frames the new table, and the Beep signals that
        ' drawing is done.
        Form1.TopMost = True
        acad.ZoomExtents()
        acad = Nothing
        Beep()
    End Sub
End Module
