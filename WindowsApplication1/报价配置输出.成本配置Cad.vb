' Draws a cost configuration table into AutoCAD from the rows ticked in Form1.DataGridView4. It
' first attaches to a running AutoCAD, or starts one, using characters 2–3 of nm as the version
' suffix of the ProgID. It then asks the user for an origin point. From that point it draws the
' header texts, a title, one 11-high row per ticked grid row and eight vertical lines. Errors are
' suppressed throughout, and only a failure to obtain AutoCAD shows a message.
Partial Module 报价配置输出



    ''' <summary>
    ''' On Error Resume Next makes every failing AutoCAD call fall through silently, so only the
    ''' explicit Err checks change the flow.
    ''' </summary>
    Sub chengbenpeizhishuchucad()
        '清除本次错误
        On Error Resume Next

        '验证是否执行命令
        Dim acadapp As Object

        ' 从运行的对象中得到AutoCAD
        acadapp = GetObject(, "AutoCAD.Application." & Mid(nm, 2, 2))
        ' GetObject with no path returns a running instance and raises an error when none is
        ' running, which is the case that falls back to CreateObject.
        If Err.Number <> 0 Then
            Err.Clear() ' 清除错误
            '从运行的对象中获取AutoCAD失败，创建新实例

            ' 启动一个新的AutoCAD实例
            acadapp = CreateObject("AutoCAD.Application." & Mid(nm, 2, 2), "")
            ' 检查是否发生了错误。
            If Err.Number <> 0 Then GoTo MyErrMsg
        End If
        ' Form1 stops being topmost so AutoCAD can cover it while the user picks a point; it is
        ' set back to topmost before each normal exit.
        Form1.TopMost = False
        ' 确保AutoCAD可视
        acadapp.Visible = True
        ' 用AutoCAD绘制图形.

        ' 获取插入点坐标值
        Dim des As String
        Dim origin As Object
        Dim OPs(2), La(2), tx(2) As Double
        Dim objText, objLine As Object


        '确保AutoCAD窗口在屏幕上可见
        acadapp.WindowState = 3
        ' Bringing AutoCAD to the foreground lets the GetPoint prompt reach the user.
        AppActivate(acadapp.Caption)


        '初始化变量
        OPs(0) = 0
        OPs(1) = 0
        OPs(2) = 0

        ' Clearing here means the check below reflects only GetPoint, not errors ignored while
        ' setting Visible, WindowState or activating the window.
        Err.Clear()
        origin = acadapp.ActiveDocument.Utility.GetPoint(, vbCr & "请指定[成本配置表格]原点:")
        If Err.Number <> 0 Then
            ' The pick was cancelled: nothing is drawn.
            Form1.TopMost = True
            Exit Sub
        End If

        ' The picked point is kept in origin for later offsets, while OPs is reused as the moving
        ' start point of each line.
        OPs(0) = origin(0)
        OPs(1) = origin(1)
        OPs(2) = origin(2)

        Dim posx As Double


        '序号单元格
        posx = origin(0) + 1
        ' Header baselines sit 9.5 below the top edge, inside the 12-high header band, at x =
        ' origin + 1, 17, 57, 84, 102, 124 and 154.
        tx(0) = posx
        tx(1) = OPs(1) - 9.5
        tx(2) = OPs(2)
        objText = acadapp.ActiveDocument.ModelSpace.AddText("序号", tx, 5.5)
        objText.Layer = "6文字层"

        '名称单元格
        posx = posx + 16
        tx(0) = posx
        tx(1) = OPs(1) - 9.5
        tx(2) = OPs(2)
        objText = acadapp.ActiveDocument.ModelSpace.AddText("部件名称", tx, 5.5)
        objText.Layer = "6文字层"

        '规格单元格
        posx = posx + 40
        tx(0) = posx
        tx(1) = OPs(1) - 9.5
        tx(2) = OPs(2)
        objText = acadapp.ActiveDocument.ModelSpace.AddText("规格", tx, 5.5)
        objText.Layer = "6文字层"

        '单位单元格
        posx = posx + 27
        tx(0) = posx
        tx(1) = OPs(1) - 9.5
        tx(2) = OPs(2)
        objText = acadapp.ActiveDocument.ModelSpace.AddText("单位", tx, 5.5)
        objText.Layer = "6文字层"

        '数量单元格
        posx = posx + 18
        tx(0) = posx
        tx(1) = OPs(1) - 9.5
        tx(2) = OPs(2)
        objText = acadapp.ActiveDocument.ModelSpace.AddText("数量", tx, 5.5)
        objText.Layer = "6文字层"

        '厂家单元格
        posx = posx + 22
        tx(0) = posx
        tx(1) = OPs(1) - 9.5
        tx(2) = OPs(2)
        objText = acadapp.ActiveDocument.ModelSpace.AddText("厂家", tx, 5.5)
        objText.Layer = "6文字层"

        '备注单元格
        posx = posx + 30
        tx(0) = posx
        tx(1) = OPs(1) - 9.5
        tx(2) = OPs(2)
        objText = acadapp.ActiveDocument.ModelSpace.AddText("备注", tx, 5.5)
        objText.Layer = "6文字层"

        '标题文字
        tx(0) = OPs(0) + 45
        ' The title starts 45 right of the origin and 2.5 above the top edge, with text height 7,
        ' so it sits outside the table.
        tx(1) = OPs(1) + 2.5
        tx(2) = OPs(2)
        objText = acadapp.ActiveDocument.ModelSpace.AddText("气箱脉冲除尘器成本配置表", tx, 7)
        objText.Layer = "6文字层"

        '画表格线
        '大边框
        La(0) = origin(1)
        La(1) = origin(1)
        La(2) = 0
        ' posx is now origin(0) + 1 + 16 + 40 + 27 + 18 + 22 + 30 = origin(0) + 154. Adding 23 puts
        ' the right edge at origin(0) + 177, the same x as the eighth vertical line (12 + 30 + 40 +
        ' 15 + 20 + 25 + 35).
        La(0) = posx + 23
        ' OPs still holds the picked point here, so this line is the top edge of the table.
        objLine = acadapp.ActiveDocument.ModelSpace.AddLine(OPs, La)
        objLine.Layer = "2细线层"

        '第一条横线
        OPs(0) = origin(0)
        ' This line is the bottom of the header band, 12 below the top edge.
        OPs(1) = origin(1) - 12
        OPs(2) = 0
        La(0) = posx + 23
        La(1) = origin(1) - 12
        La(2) = 0
        objLine = acadapp.ActiveDocument.ModelSpace.AddLine(OPs, La)
        objLine.Layer = "2细线层"


        ' The first pass only counts rows whose cell 1 (the tick column) is true, so that the row
        ' lines can be drawn before any data.
        Dim tickedRows As Integer
        Dim si As Integer
        For si = 0 To Form1.DataGridView4.RowCount - 1
            If Form1.DataGridView4.Rows(si).Cells(1).Value Then
                tickedRows = tickedRows + 1
            End If
        Next
        '划表格横线
        Dim sj As Integer
        ' Each pass moves both endpoints 11 lower than the previous line, for example at -23, -34
        ' and -45 for three rows. With no ticked rows the loop is skipped and La(1) stays at -12.
        For sj = 1 To tickedRows
            '添加表格线
            OPs(0) = origin(0)
            OPs(1) = OPs(1) - 11
            OPs(2) = 0
            La(0) = posx + 23
            La(1) = La(1) - 11
            La(2) = 0
            objLine = acadapp.ActiveDocument.ModelSpace.AddLine(OPs, La)
            objLine.Layer = "2细线层"
        Next

        ' The text cursor is reset to the origin x and the header baseline before the data rows
        ' are written.
        tx(1) = origin(1) - 9.5
        tx(0) = origin(0)
        '输入表格资料
        sj = 1
        For si = 0 To Form1.DataGridView4.RowCount - 1
            If Form1.DataGridView4.Rows(si).Cells(1).Value Then
                sj = sj + 1

                ' The x offsets accumulate to 4, 15, 45, 87, 101, 119 and 143. Each falls inside
                ' one column bounded by the vertical lines at 0, 12, 42, 82, 97, 117, 142 and 177.
                tx(0) = tx(0) + 4
                ' The first data baseline is origin(1) - 20.5, inside the first 11-high row below
                ' the 12-high header band.
                tx(1) = tx(1) - 11
                objText = acadapp.ActiveDocument.ModelSpace.AddText(sj - 1, tx, 5)
                objText.Layer = "6文字层"

                tx(0) = tx(0) + 11
                objText = acadapp.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(si).Cells(2).Value, tx, 5)
                objText.Layer = "6文字层"

                tx(0) = tx(0) + 30
                objText = acadapp.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(si).Cells(3).Value, tx, 5)
                objText.Layer = "6文字层"

                tx(0) = tx(0) + 42
                objText = acadapp.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(si).Cells(4).Value, tx, 5)
                objText.Layer = "6文字层"

                tx(0) = tx(0) + 14
                objText = acadapp.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(si).Cells(5).Value, tx, 5)
                objText.Layer = "6文字层"

                tx(0) = tx(0) + 18
                objText = acadapp.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(si).Cells(11).Value, tx, 5)
                objText.Layer = "6文字层"

                tx(0) = tx(0) + 24
                objText = acadapp.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(si).Cells(12).Value, tx, 5)
                objText.Layer = "6文字层"

                ' Only x is reset, so the next row restarts its column offsets while y keeps
                ' stepping down 11.
                tx(0) = origin(0)

            End If
        Next
        '竖的表格线
        Dim A_len(2) As Integer
        '第1条坚线
        OPs(0) = origin(0)
        ' Every vertical line starts at the top edge, and x advances by 12, 30, 40, 15, 20, 25 and
        ' 35 to reach 177 at the eighth line.
        OPs(1) = origin(1)
        ' La(1) still holds the y of the last horizontal line, so every vertical line runs from
        ' the top edge down to the table bottom. With 3 checked rows that is origin(1) - 12 - 33 =
        ' origin(1) - 45.
        La(0) = origin(0)
        objLine = acadapp.ActiveDocument.ModelSpace.AddLine(OPs, La)
        objLine.Layer = "2细线层"

        '第2条坚线
        OPs(0) = OPs(0) + 12
        OPs(1) = origin(1)
        La(0) = La(0) + 12
        objLine = acadapp.ActiveDocument.ModelSpace.AddLine(OPs, La)
        objLine.Layer = "2细线层"

        '第3条坚线
        OPs(0) = OPs(0) + 30
        OPs(1) = origin(1)
        La(0) = La(0) + 30
        objLine = acadapp.ActiveDocument.ModelSpace.AddLine(OPs, La)
        objLine.Layer = "2细线层"

        '第4条坚线
        OPs(0) = OPs(0) + 40
        OPs(1) = origin(1)
        La(0) = La(0) + 40
        objLine = acadapp.ActiveDocument.ModelSpace.AddLine(OPs, La)
        objLine.Layer = "2细线层"


        '第5条坚线
        OPs(0) = OPs(0) + 15
        OPs(1) = origin(1)
        La(0) = La(0) + 15
        objLine = acadapp.ActiveDocument.ModelSpace.AddLine(OPs, La)
        objLine.Layer = "2细线层"

        '第6条坚线
        OPs(0) = OPs(0) + 20
        OPs(1) = origin(1)
        La(0) = La(0) + 20
        objLine = acadapp.ActiveDocument.ModelSpace.AddLine(OPs, La)
        objLine.Layer = "2细线层"

        '第7条坚线
        OPs(0) = OPs(0) + 25
        OPs(1) = origin(1)
        La(0) = La(0) + 25
        objLine = acadapp.ActiveDocument.ModelSpace.AddLine(OPs, La)
        objLine.Layer = "2细线层"

        '第8条坚线
        OPs(0) = OPs(0) + 35
        OPs(1) = origin(1)
        La(0) = La(0) + 35
        objLine = acadapp.ActiveDocument.ModelSpace.AddLine(OPs, La)
        objLine.Layer = "2细线层"


        ' The view is zoomed to extents so that the whole new table is visible.
        Form1.TopMost = True
        '缩放视图
        acadapp.ZoomExtents()

        '清空AUTOCAD命令
        acadapp = Nothing

        '发出提示音,工作完成!
        Beep()
        ' Exit Sub keeps the normal path from falling into the error message.
        Exit Sub
' This label is reached only when both GetObject and CreateObject fail.
MyErrMsg:
        MsgBox("不能运行AutoCAD,请检查是否安装了AutoCAD")
    End Sub

End Module
