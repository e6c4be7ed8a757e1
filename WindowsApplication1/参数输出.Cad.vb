' Draws a dust-collector performance parameter table into the model space of AutoCAD at a point
' the user picks, reusing a running AutoCAD or starting one over COM. cadshuchu asks for the
' table's top-left corner. It then draws the title and column headings, a numbered grid of 11-unit
' rows, one row of label, unit and value per parameter, and finally the vertical column lines.
' Values are read from ccqjisuan and from module-level settings, so these must be filled before
' the call. Form1 loses TopMost while AutoCAD has focus and gets it back on both exits that follow
' the pick.
Partial Module 参数输出
    Public Sub cadshuchu()
        Dim objText As Object
        ' Every failing COM call below is skipped silently, so a missing layer does not stop the
        ' drawing; a cancelled pick ends it.
        On Error Resume Next
        Dim origin As Object, app As Object, asdf() As Integer
        Dim i As Integer, H As Integer
        Dim C As Object, l(2) As Double, q(2) As Double, W(2) As Double
        Dim txt As String
        ' A running AutoCAD is reused, and a new one is created only if none answers. The ProgID
        ' suffix is the two characters of nm starting at its second character.
        app = GetObject(, "AutoCAD.Application." & Mid(nm, 2, 2))
        If Err.Number <> 0 Then
            Err.Clear()
            ' If starting a new instance also fails, the user is told and the routine ends before
            ' the form's TopMost has been changed.
            app = CreateObject("AutoCAD.Application." & Mid(nm, 2, 2))
            If Err.Number <> 0 Then
                MsgBox("不能运行AutoCAD,请检查是否安装了AutoCAD")
                Exit Sub
            End If
        End If
        ' TopMost is dropped so the AutoCAD window can come in front of the form while the user
        ' picks the point.
        Form1.TopMost = False
        app.Visible = True
        app.WindowState = 3
        AppActivate(app.Caption)
        l(0) = 0
        l(1) = 0
        l(2) = 0
        ' Clears any error left by the activation calls above, because a stale Err.Number would
        ' otherwise be read as a cancelled pick.
        Err.Clear()
        origin = app.ActiveDocument.Utility.GetPoint(, "" & vbCr & "请指定[性能参数表格]原点:")
        If Err.Number <> 0 Then
            ' The pick was cancelled: nothing is drawn.
            Form1.TopMost = True
            Exit Sub
        End If
        l(0) = origin(0)
        l(1) = origin(1)
        l(2) = origin(2)
        ' The table is 135 units wide, and this top border runs from the picked point to the
        ' right.
        q(0) = origin(0) + 135
        q(1) = origin(1)
        q(2) = origin(2)
        C = app.ActiveDocument.ModelSpace.AddLine(l, q)
        C.Layer = "2细线层"
        ' Headings sit 9.5 below the top border, inside the 12-unit header band. Their x offsets
        ' of 1, 29, 65 and 103 fall into the columns whose edges are drawn later at 0, 15, 60, 85
        ' and 135.
        W(0) = l(0) + 1
        W(1) = l(1) - 9.5
        W(2) = l(2)
        objText = app.ActiveDocument.ModelSpace.AddText("序  号", W, 5.5)
        objText.Layer = "6文字层"
        W(0) = l(0) + 1 + 28
        W(1) = l(1) - 9.5
        W(2) = l(2)
        objText = app.ActiveDocument.ModelSpace.AddText("名  称", W, 5.5)
        objText.Layer = "6文字层"
        W(0) = l(0) + 1 + 28 + 36
        W(1) = l(1) - 9.5
        W(2) = l(2)
        objText = app.ActiveDocument.ModelSpace.AddText("单  位", W, 5.5)
        objText.Layer = "6文字层"
        W(0) = l(0) + 1 + 28 + 36 + 38
        W(1) = l(1) - 9.5
        W(2) = l(2)
        objText = app.ActiveDocument.ModelSpace.AddText("参  数", W, 5.5)
        objText.Layer = "6文字层"
        ' The title sits above the top border, in larger text of height 7.
        W(0) = l(0) + 36
        W(1) = l(1) + 2.5
        W(2) = l(2)
        objText = app.ActiveDocument.ModelSpace.AddText("除尘器技术性能参数表", W, 7)
        objText.Layer = "6文字层"
        ' This second border closes the header band 12 units below the top.
        l(0) = origin(0)
        l(1) = origin(1) - 12
        l(2) = 0
        q(0) = origin(0) + 135
        q(1) = origin(1) - 12
        q(2) = 0
        C = app.ActiveDocument.ModelSpace.AddLine(l, q)
        C.Layer = "2细线层"
        ' Row numbers start at x+4.5 and y-21, the text baseline of the first row, which spans
        ' y-12 to y-23.
        W(0) = l(0) + 4 + 0.5
        W(1) = l(1) - 9
        W(2) = l(2)
        ' H must equal the number of parameter rows drawn below: 19 fixed rows, plus the one-room
        ' cleaning speed row that is drawn under this same condition further down. Changing one
        ' test without the other puts the numbers and the rows out of step.
        If ccqjisuan.ccqlieshu * ccqjisuan.ccqshangxiangtishuliang > 1 And ccqyishiqinghui Then
            H = 20
        Else
            H = 19
        End If
        ' Each pass writes number i and draws the line under its row, moving both the text and the
        ' line down by 11. With H = 19 the last line lands at y-12-209 = y-221, and with H = 20 at
        ' y-232. q keeps that final y, and the vertical lines reuse it.
        For i = 1 To H
            objText = app.ActiveDocument.ModelSpace.AddText(i, W, 5)
            objText.Layer = "6文字层"
            W(1) = W(1) - 11

            l(0) = origin(0)
            l(1) = l(1) - 11
            l(2) = 0
            q(0) = origin(0) + 135
            q(1) = q(1) - 11
            q(2) = 0
            C = app.ActiveDocument.ModelSpace.AddLine(l, q)
            C.Layer = "2细线层"
        Next
        ' Parameter rows restart at the first row's baseline (y-21), and each later row steps W(1)
        ' down by 11 so that it tracks the numbered grid. Labels go at x+18, units at x+64 and
        ' values at x+90.
        W(0) = origin(0) + 18
        W(1) = origin(1) - 21
        objText = app.ActiveDocument.ModelSpace.AddText("除尘器型号", W, 5)
        objText.Layer = "6文字层"
        txt = ccqjisuan.ccqxinghao
        W(0) = origin(0) + 90
        objText = app.ActiveDocument.ModelSpace.AddText(txt, W, 5)
        objText.Layer = "6文字层"

        W(0) = origin(0) + 18
        W(1) = W(1) - 11
        objText = app.ActiveDocument.ModelSpace.AddText("数量", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 64

        objText = app.ActiveDocument.ModelSpace.AddText("台", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 90
        ' The integer 1 is implicitly converted to the string "1".
        txt = 1
        objText = app.ActiveDocument.ModelSpace.AddText(txt, W, 5)
        objText.Layer = "6文字层"

        W(0) = origin(0) + 18
        W(1) = W(1) - 11
        objText = app.ActiveDocument.ModelSpace.AddText("设备处理气量", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 64

        ' %%179 is the AutoCAD text code for a superscript 3, so this shows m³/h. Likewise, %%178
        ' further down gives a superscript 2.
        objText = app.ActiveDocument.ModelSpace.AddText("m%%179/h", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 90
        txt = ccqjisuan.ccqfenglang
        objText = app.ActiveDocument.ModelSpace.AddText(txt, W, 5)
        objText.Layer = "6文字层"

        W(0) = origin(0) + 18
        W(1) = W(1) - 11
        objText = app.ActiveDocument.ModelSpace.AddText("过滤风速", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 64

        objText = app.ActiveDocument.ModelSpace.AddText("m/min", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 90
        txt = ccqjisuan.ccqfengsu
        objText = app.ActiveDocument.ModelSpace.AddText(txt, W, 5)
        objText.Layer = "6文字层"
        ' This row is drawn only for more than one room with ccqyishiqinghui set, which matches
        ' the extra numbered row counted in H.
        If ccqjisuan.ccqlieshu * ccqjisuan.ccqshangxiangtishuliang > 1 And ccqyishiqinghui Then
            W(0) = origin(0) + 18
            W(1) = W(1) - 11
            objText = app.ActiveDocument.ModelSpace.AddText("一室清灰时过滤风速", W, 5)
            objText.Layer = "6文字层"
            W(0) = origin(0) + 64

            objText = app.ActiveDocument.ModelSpace.AddText("m/min", W, 5)
            objText.Layer = "6文字层"
            W(0) = origin(0) + 90
            txt = ccqjisuan.ccqqinghuifengsu
            objText = app.ActiveDocument.ModelSpace.AddText(txt, W, 5)
            objText.Layer = "6文字层"
        End If

        W(0) = origin(0) + 18
        W(1) = W(1) - 11
        objText = app.ActiveDocument.ModelSpace.AddText("入口含尘浓度", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 64

        objText = app.ActiveDocument.ModelSpace.AddText("g/m%%179", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 90
        txt = ccqjisuan.ccqjinkounongdu
        objText = app.ActiveDocument.ModelSpace.AddText(txt, W, 5)
        objText.Layer = "6文字层"

        W(0) = origin(0) + 18
        W(1) = W(1) - 11
        objText = app.ActiveDocument.ModelSpace.AddText("出口含尘浓度", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 64

        objText = app.ActiveDocument.ModelSpace.AddText("mg/m%%179", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 90
        txt = ccqjisuan.ccqchukounongdu
        objText = app.ActiveDocument.ModelSpace.AddText(txt, W, 5)
        objText.Layer = "6文字层"

        W(0) = origin(0) + 18
        W(1) = W(1) - 11
        objText = app.ActiveDocument.ModelSpace.AddText("过滤面积", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 64
        objText = app.ActiveDocument.ModelSpace.AddText("m%%178", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 90
        ' Int drops the fractional part, so an area of 123.8 is shown as 123.
        txt = Int(ccqjisuan.ccqguolvmianji)
        objText = app.ActiveDocument.ModelSpace.AddText(txt, W, 5)
        objText.Layer = "6文字层"

        W(0) = origin(0) + 18
        W(1) = W(1) - 11
        objText = app.ActiveDocument.ModelSpace.AddText("除尘器室数", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 64
        objText = app.ActiveDocument.ModelSpace.AddText("个", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 90
        ' The room count is the product of the two counts, so 2 and 3 give 6.
        txt = ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
        objText = app.ActiveDocument.ModelSpace.AddText(txt, W, 5)
        objText.Layer = "6文字层"

        W(0) = origin(0) + 18
        W(1) = W(1) - 11
        objText = app.ActiveDocument.ModelSpace.AddText("滤袋规格", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 64
        objText = app.ActiveDocument.ModelSpace.AddText("mm", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 90
        txt = "Ф" & ccqjisuan.ccqlvdaizhijing & "×" & ccqjisuan.ccqlvdaichangdu
        objText = app.ActiveDocument.ModelSpace.AddText(txt, W, 5)
        objText.Layer = "6文字层"

        W(0) = origin(0) + 18
        W(1) = W(1) - 11
        objText = app.ActiveDocument.ModelSpace.AddText("滤袋材质", W, 5)
        objText.Layer = "6文字层"
        ' No unit is written for this row, so its unit cell stays empty.
        W(0) = origin(0) + 90
        W(1) = W(1)
        txt = ccqjisuan.ccqlvliaoguige
        objText = app.ActiveDocument.ModelSpace.AddText(txt, W, 5)
        objText.Layer = "6文字层"

        W(0) = origin(0) + 18
        W(1) = W(1) - 11
        objText = app.ActiveDocument.ModelSpace.AddText("袋笼规格", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 64
        objText = app.ActiveDocument.ModelSpace.AddText("mm", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 90
        ' Because + binds tighter than & in VB, numeric operands make the cage size the bag size
        ' plus each offset. A diameter of 160 with an offset of -4 gives Ф156 before the ×.
        txt = "Ф" & ccqjisuan.ccqlvdaizhijing + ccqdailongxiangduizhijing & "×" & ccqjisuan.ccqlvdaichangdu + ccqdailongxiangduichangdu
        objText = app.ActiveDocument.ModelSpace.AddText(txt, W, 5)
        objText.Layer = "6文字层"

        W(0) = origin(0) + 18
        W(1) = W(1) - 11
        objText = app.ActiveDocument.ModelSpace.AddText("脉冲阀", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 90
        W(1) = W(1)
        ' Unlike most rows, this one has no unit entry; the size, its unit and the valve form are
        ' joined into the value cell.
        txt = ccqjisuan.ccqmianchongfguige & "寸" & " 直角"
        objText = app.ActiveDocument.ModelSpace.AddText(txt, W, 5)
        objText.Layer = "6文字层"

        W(0) = origin(0) + 18
        W(1) = W(1) - 11
        objText = app.ActiveDocument.ModelSpace.AddText("进气温度", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 64
        objText = app.ActiveDocument.ModelSpace.AddText("℃", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 90
        txt = ccqjisuan.ccqjinkouwendu
        objText = app.ActiveDocument.ModelSpace.AddText(txt, W, 5)
        objText.Layer = "6文字层"

        W(0) = origin(0) + 18
        W(1) = W(1) - 11
        objText = app.ActiveDocument.ModelSpace.AddText("漏风率", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 64
        objText = app.ActiveDocument.ModelSpace.AddText("%", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 90
        txt = ccqjisuan.ccqloufeng
        objText = app.ActiveDocument.ModelSpace.AddText(txt, W, 5)
        objText.Layer = "6文字层"

        W(0) = origin(0) + 18
        W(1) = W(1) - 11
        objText = app.ActiveDocument.ModelSpace.AddText("除尘器阻力", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 64
        objText = app.ActiveDocument.ModelSpace.AddText("Pa", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 90
        txt = ccqjisuan.ccqyali
        objText = app.ActiveDocument.ModelSpace.AddText(txt, W, 5)
        objText.Layer = "6文字层"

        W(0) = origin(0) + 18
        W(1) = W(1) - 11
        objText = app.ActiveDocument.ModelSpace.AddText("耐压等级", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 64
        objText = app.ActiveDocument.ModelSpace.AddText("Pa", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 90
        txt = ccqjisuan.ccqnaiyadengji
        objText = app.ActiveDocument.ModelSpace.AddText(txt, W, 5)
        objText.Layer = "6文字层"

        W(0) = origin(0) + 18
        W(1) = W(1) - 11
        objText = app.ActiveDocument.ModelSpace.AddText("清灰压缩空气压力", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 64
        objText = app.ActiveDocument.ModelSpace.AddText("MPa", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 90
        ' The range runs from the set pressure to 1.4 times it, both with two decimals, so 0.5
        ' gives "0.50～0.70".
        txt = "" & Format(ccqjisuan.ccqqinghuiyali, "0.00") & "～" & Format(ccqjisuan.ccqqinghuiyali * 1.4, "0.00") & ""
        objText = app.ActiveDocument.ModelSpace.AddText(txt, W, 5)
        objText.Layer = "6文字层"

        W(0) = origin(0) + 18
        W(1) = W(1) - 11
        objText = app.ActiveDocument.ModelSpace.AddText("清灰压缩空气耗气量", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 64
        objText = app.ActiveDocument.ModelSpace.AddText("m%%179/min", W, 5)
        objText.Layer = "6文字层"
        W(0) = origin(0) + 90
        ' Consumption is size × 4 × 80 × valve count / 1000, up to 1.5 times that, with no
        ' formatting. A size of 2.5 with 10 valves gives 8000/1000, shown as "8～12".
        txt = "" & ccqjisuan.ccqmianchongfguige * 4 * 80 * ccqjisuan.ccqmianchongfshuliang / 1000 & "～" & ccqjisuan.ccqmianchongfguige * 4 * 80 * ccqjisuan.ccqmianchongfshuliang / 1000 * 1.5
        objText = app.ActiveDocument.ModelSpace.AddText(txt, W, 5)
        objText.Layer = "6文字层"

        W(0) = origin(0) + 18
        W(1) = W(1) - 11
        objText = app.ActiveDocument.ModelSpace.AddText("清灰控制方式", W, 5)
        objText.Layer = "6文字层"
        ' This longer fixed text uses height 4 and is shifted 4.7 to the left so it fits inside
        ' the value column, which ends at x+135.
        W(0) = origin(0) + 90 - 4.7
        txt = "定时控制、手动控制"
        objText = app.ActiveDocument.ModelSpace.AddText(txt, W, 4)
        objText.Layer = "6文字层"

        ReDim asdf(2)
        ' l(1) is reset to the top border while q(1) still holds the bottom border's y from the
        ' loop, so each of these lines spans the whole table. The x offsets 0, 15, 60, 85 and 135
        ' set the column edges.
        l(0) = origin(0) + 0
        l(1) = origin(1)
        q(0) = origin(0) + 0
        C = app.ActiveDocument.ModelSpace.AddLine(l, q)
        C.Layer = "2细线层"
        l(0) = origin(0) + 15
        l(1) = origin(1)
        q(0) = origin(0) + 15
        C = app.ActiveDocument.ModelSpace.AddLine(l, q)
        C.Layer = "2细线层"

        l(0) = origin(0) + 60
        l(1) = origin(1)
        q(0) = origin(0) + 60
        C = app.ActiveDocument.ModelSpace.AddLine(l, q)
        C.Layer = "2细线层"

        l(0) = origin(0) + 85
        l(1) = origin(1)
        q(0) = origin(0) + 85
        C = app.ActiveDocument.ModelSpace.AddLine(l, q)
        C.Layer = "2细线层"

        l(0) = origin(0) + 135
        l(1) = origin(1)
        q(0) = origin(0) + 135
        C = app.ActiveDocument.ModelSpace.AddLine(l, q)
        C.Layer = "2细线层"

        ' ZoomExtents brings the whole drawing, table included, into view. The COM reference is
        ' then released and a beep marks completion.
        WindowsApplication1.Form1.TopMost = True
        app.ZoomExtents()
        app = Nothing
        Beep()
    End Sub
End Module
