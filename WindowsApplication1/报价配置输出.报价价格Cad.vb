' Draws a priced quotation table into AutoCAD model space from the main form's component grid and
' fee fields. The routine attaches to or starts AutoCAD and asks the user to pick the table's
' top-left corner. It then writes header text and horizontal rules, fills the component rows, and
' adds vertical column rules, a subtotal row, one row per checked fee box and a grand-total row.
' The row counts taken from the grid and the six fee check boxes size the grid before any row text
' is written, so the counting tests and the drawing tests must stay in step. Two unit flags choose
' whether prices print as stored or divided by 10000.
Imports System.Math
Partial Module 报价配置输出
    Sub baojiajiageshuchucad()
        ' Every failing call is skipped silently; only the explicit Err.Number checks after
        ' attaching to AutoCAD and after the point pick react to errors.
        On Error Resume Next


        Dim acadapp, acT, acLine As Object
        Dim i, j As Integer
        ' r1 and r2 are the start and end points of each line and r3 is the text insertion point,
        ' all three-element x, y, z arrays as AutoCAD's AddLine and AddText take.
        Dim r1(0 To 2), r2(0 To 2), r3(0 To 2) As Double
        Dim origin As Object
        Dim posx, partRows, costRows As Integer
        Dim bottom() As Integer

        ' The ProgID version suffix comes from characters 2–3 of nm; a running AutoCAD instance is
        ' reused first, and a new one is started only if none is found.
        acadapp = GetObject(, "AutoCAD.Application." & Mid(nm, 2, 2))
        If Err.Number <> 0 Then

            Err.Clear()
            acadapp = CreateObject("AutoCAD.Application." & Mid(nm, 2, 2))
            If Err.Number <> 0 Then
                MsgBox("不能运行AutoCAD,请检查是否安装了AutoCAD")
                Exit Sub

            End If

        End If
        ' Form1 gives up TopMost so the AutoCAD window can come forward for the pick; both later
        ' exits, on cancel and at the end, set it back.
        Form1.TopMost = False

        With acadapp
            .Visible = True
            ' WindowState 3 maximizes the AutoCAD window before it is activated by its caption.
            .WindowState = 3
            AppActivate(.Caption)
        End With

        r1(0) = 0
        r1(1) = 0
        r1(2) = 0

        ' Clears errors left by the earlier skipped calls, so the check below reacts only to
        ' GetPoint failing or being cancelled.
        Err.Clear()
        With acadapp.ActiveDocument.Utility
            origin = .GetPoint(, vbCr & "请指定[报价价格表格]原点:")
        End With
        If Err.Number <> 0 Then
            ' The pick was cancelled: nothing is drawn.
            Form1.TopMost = True
            Exit Sub
        End If
        ' Int floors the picked x and y to whole units, e.g. 123.7 becomes 123 and -4.2 becomes
        ' -5; z is kept as picked.
        origin(0) = Int(origin(0))
        origin(1) = Int(origin(1))
        origin(1) = Int(origin(1))
        r1(0) = origin(0)
        r1(1) = origin(1)
        r1(2) = origin(2)
        ' posx walks the header text x across the columns. It ends at origin+206, and the right
        ' edge is posx+23 = origin+229.
        posx = origin(0) + 1
        ' Header text sits on a baseline 9.5 below the top rule, which is 1.5 above the header's
        ' bottom rule at -11.
        r3(0) = posx
        r3(1) = r1(1) - 9.5
        r3(2) = r1(2)

        acT = acadapp.ActiveDocument.ModelSpace.AddText("序号", r3, 5.5)
        acT.Layer = "6文字层"
        posx = posx + 16
        r3(0) = posx
        r3(1) = r1(1) - 9.5
        r3(2) = r1(2)
        acT = acadapp.ActiveDocument.ModelSpace.AddText("部件名称", r3, 5.5)
        acT.Layer = "6文字层"
        posx = posx + 40
        r3(0) = posx
        r3(1) = r1(1) - 9.5
        r3(2) = r1(2)
        acT = acadapp.ActiveDocument.ModelSpace.AddText("规格", r3, 5.5)
        acT.Layer = "6文字层"
        posx = posx + 27
        r3(0) = posx
        r3(1) = r1(1) - 9.5
        r3(2) = r1(2)
        acT = acadapp.ActiveDocument.ModelSpace.AddText("单位", r3, 5.5)
        acT.Layer = "6文字层"
        posx = posx + 18
        r3(0) = posx
        r3(1) = r1(1) - 9.5
        r3(2) = r1(2)
        acT = acadapp.ActiveDocument.ModelSpace.AddText("数量", r3, 5.5)
        acT.Layer = "6文字层"
        posx = posx + 17
        r3(0) = posx
        r3(1) = r1(1) - 9.5
        r3(2) = r1(2)
        ' With danjiadanwei = 1 the unit-price column is labelled in yuan; otherwise it is
        ' labelled in 万元 and each row's unit price is divided by 10000 below to match.
        If danjiadanwei = 1 Then
            acT = acadapp.ActiveDocument.ModelSpace.AddText("单价(元)", r3, 5.5)
            acT.Layer = "6文字层"
        Else
            acT = acadapp.ActiveDocument.ModelSpace.AddText("单价(万元)", r3, 5.5)
            acT.Layer = "6文字层"

        End If
        posx = posx + 26
        r3(0) = posx
        r3(1) = r1(1) - 9.5
        r3(2) = r1(2)
        If zongjiadanwei = 1 Then
            acT = acadapp.ActiveDocument.ModelSpace.AddText("总价(元)", r3, 5.5)
            acT.Layer = "6文字层"
        Else
            acT = acadapp.ActiveDocument.ModelSpace.AddText("总价(万元)", r3, 5.5)
            acT.Layer = "6文字层"

        End If

        posx = posx + 31
        r3(0) = posx
        r3(1) = r1(1) - 9.5
        r3(2) = r1(2)
        acT = acadapp.ActiveDocument.ModelSpace.AddText("厂家", r3, 5.5)
        acT.Layer = "6文字层"
        posx = posx + 30
        r3(0) = posx
        r3(1) = r1(1) - 9.5
        r3(2) = r1(2)
        acT = acadapp.ActiveDocument.ModelSpace.AddText("备注", r3, 5.5)
        acT.Layer = "6文字层"

        ' The title is written above the table, 2.5 over the top rule and 80 in from the left
        ' edge, at the larger height 7.
        r3(0) = r1(0) + 80
        r3(1) = r1(1) + 2.5
        r3(2) = r1(2)
        acT = acadapp.ActiveDocument.ModelSpace.AddText("气箱脉冲除尘器配置价格表", r3, 7)
        acT.Layer = "6文字层"

        ' r2 becomes the right end of the top rule; its x is replaced by posx + 23 before the line
        ' is drawn.
        r2(0) = origin(1)
        r2(1) = origin(1)
        r2(2) = 0

        r2(0) = posx + 23
        acLine = acadapp.ActiveDocument.ModelSpace.AddLine(r1, r2)
        acLine.Layer = "2细线层"

        ' The header's bottom rule; r1 and r2 keep this y, and the loop below steps both down from
        ' it.
        r1(0) = origin(0)
        r1(1) = origin(1) - 11
        r1(2) = 0
        r2(0) = posx + 23
        r2(1) = origin(1) - 11
        r2(2) = 0
        acLine = acadapp.ActiveDocument.ModelSpace.AddLine(r1, r2)
        acLine.Layer = "2细线层"

        ' partRows counts checked component rows and costRows counts checked fee boxes. The grid and
        ' the vertical lines are sized from these counts, so they must match the rows drawn below.
        For j = 0 To Form1.DataGridView4.RowCount - 1
            ' A row counts when its Cells(1) value tests true; the same test selects the rows
            ' drawn later, so the two must agree.
            If Form1.DataGridView4.Rows(j).Cells(1).Value Then partRows = partRows + 1
        Next j
        If Form1.CheckBox9.Checked = True Then costRows = costRows + 1
        If Form1.CheckBox13.Checked = True Then costRows = costRows + 1
        If Form1.CheckBox12.Checked = True Then costRows = costRows + 1
        If Form1.CheckBox11.Checked = True Then costRows = costRows + 1
        If Form1.CheckBox10.Checked = True Then costRows = costRows + 1
        If Form1.CheckBox8.Checked = True Then costRows = costRows + 1

        ' One rule per row below the header: partRows components, the subtotal, costRows fees and
        ' the total. With 3 components and 2 fees that is 7 rules, the last at top-88, which
        ' becomes the table's bottom.
        For i = 1 To partRows + costRows + 2
            r1(0) = origin(0)
            r1(1) = r1(1) - 11
            r1(2) = 0
            r2(0) = posx + 23
            r2(1) = r2(1) - 11
            r2(2) = 0
            acLine = acadapp.ActiveDocument.ModelSpace.AddLine(r1, r2)
            acLine.Layer = "2细线层"
        Next i
        ' r3 restarts at the header baseline; each row moves it 11 down before writing, so every
        ' row's text sits 1.5 above that row's bottom rule.
        r3(1) = origin(1) - 9.5
        r3(0) = origin(0)

        ' i runs one ahead of the serial number, so serials print as i-1 starting from 1. After
        ' the loop, i = partRows+1.
        i = 1
        For j = 0 To Form1.DataGridView4.RowCount - 1
            If Form1.DataGridView4.Rows(j).Cells(1).Value Then
                i = i + 1

                ' Row text x offsets from the origin are 4, 15, 45, 87, 101, 120, 146, 171 and
                ' 195, one inside each column of the header; r3(0) is reset to the origin at the
                ' end of the row.
                r3(0) = r3(0) + 4
                r3(1) = r3(1) - 11
                acT = acadapp.ActiveDocument.ModelSpace.AddText(i - 1, r3, 5)
                acT.Layer = "6文字层"

                r3(0) = r3(0) + 11
                ' Cells 2, 3, 4 and 8 fill the second to fifth columns, in that order.
                acT = acadapp.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(j).Cells(2).Value, r3, 5)
                acT.Layer = "6文字层"

                r3(0) = r3(0) + 30
                acT = acadapp.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(j).Cells(3).Value, r3, 5)
                acT.Layer = "6文字层"

                r3(0) = r3(0) + 42
                acT = acadapp.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(j).Cells(4).Value, r3, 5)
                acT.Layer = "6文字层"

                r3(0) = r3(0) + 14
                acT = acadapp.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(j).Cells(8).Value, r3, 5)
                acT.Layer = "6文字层"
                r3(0) = r3(0) + 19
                If danjiadanwei = 1 Then
                    acT = acadapp.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(j).Cells(9).Value, r3, 5)
                    acT.Layer = "6文字层"
                Else
                    ' Divided prices are shown to four decimals, e.g. a cell value of 12345 prints
                    ' as 1.2345.
                    acT = acadapp.ActiveDocument.ModelSpace.AddText(Format(Form1.DataGridView4.Rows(j).Cells(9).Value / 10000, "0.0000"), r3, 5)
                    acT.Layer = "6文字层"

                End If

                r3(0) = r3(0) + 26
                If zongjiadanwei = 1 Then
                    acT = acadapp.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(j).Cells(10).Value, r3, 5)
                    acT.Layer = "6文字层"
                Else
                    acT = acadapp.ActiveDocument.ModelSpace.AddText(Format(Form1.DataGridView4.Rows(j).Cells(10).Value / 10000, "0.0000"), r3, 5)
                    acT.Layer = "6文字层"

                End If
                r3(0) = r3(0) + 25
                acT = acadapp.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(j).Cells(11).Value, r3, 5)
                acT.Layer = "6文字层"
                r3(0) = r3(0) + 24
                acT = acadapp.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(j).Cells(12).Value, r3, 5)
                acT.Layer = "6文字层"
                r3(0) = origin(0)
            End If


        Next j


        ' bottom(1) is taken from r2(1), which after the rule loop holds the y of the lowest rule.
        ReDim bottom(2)
        ' bottom(1) holds the bottom y used by all the vertical lines below.
        bottom(1) = r2(1)
        ' Left border from the top rule to the bottom; r2(1) still holds the bottom y.
        r1(0) = origin(0)
        r1(1) = origin(1)
        r2(0) = origin(0)

        acLine = acadapp.ActiveDocument.ModelSpace.AddLine(r1, r2)
        acLine.Layer = "2细线层"

        r1(0) = r1(0) + 12
        r1(1) = origin(1)
        r2(0) = r2(0) + 12
        ' Ends at the top of the subtotal row: bottom + (costRows+2)*11 = top - 11*(partRows+1).
        ' With 3 components and 2 fees that is top-44.
        r2(1) = bottom(1) + (costRows + 2) * 11
        acLine = acadapp.ActiveDocument.ModelSpace.AddLine(r1, r2)
        acLine.Layer = "2细线层"

        ' Second part of the serial-column divider, covering the fee rows only, so the subtotal
        ' and total rows have no divider there. With no fee boxes checked, both ends fall on
        ' top-11*(partRows+2) and the line has zero length.
        r1(0) = r1(0)
        r1(1) = origin(1) - (partRows + 2) * 11
        r2(0) = r2(0)
        r2(1) = bottom(1) + 11
        acLine = acadapp.ActiveDocument.ModelSpace.AddLine(r1, r2)
        acLine.Layer = "2细线层"

        ' The dividers at origin+42, +82, +97 and +117 also stop at the top of the subtotal row,
        ' leaving room for the subtotal and total labels written at +110.
        r1(0) = r1(0) + 30
        r1(1) = origin(1)
        r2(0) = r2(0) + 30
        r2(1) = bottom(1) + (costRows + 2) * 11
        acLine = acadapp.ActiveDocument.ModelSpace.AddLine(r1, r2)
        acLine.Layer = "2细线层"


        r1(0) = r1(0) + 40
        r1(1) = origin(1)
        r2(0) = r2(0) + 40
        r2(1) = bottom(1) + (costRows + 2) * 11
        acLine = acadapp.ActiveDocument.ModelSpace.AddLine(r1, r2)
        acLine.Layer = "2细线层"


        r1(0) = r1(0) + 15
        r1(1) = origin(1)
        r2(0) = r2(0) + 15
        r2(1) = bottom(1) + (costRows + 2) * 11
        acLine = acadapp.ActiveDocument.ModelSpace.AddLine(r1, r2)
        acLine.Layer = "2细线层"


        r1(0) = r1(0) + 20
        r1(1) = origin(1)
        r2(0) = r2(0) + 20
        r2(1) = bottom(1) + (costRows + 2) * 11
        acLine = acadapp.ActiveDocument.ModelSpace.AddLine(r1, r2)
        acLine.Layer = "2细线层"

        ' From origin+143 onward the dividers, at 143, 170, 192 and 229, run to the bottom; the
        ' three blocks after this one leave r2(1) unchanged and rely on it holding bottom(1).
        r1(0) = r1(0) + 26
        r1(1) = origin(1)
        r2(0) = r2(0) + 26
        r2(1) = bottom(1)
        acLine = acadapp.ActiveDocument.ModelSpace.AddLine(r1, r2)
        acLine.Layer = "2细线层"

        r1(0) = r1(0) + 27
        r1(1) = origin(1)
        r2(0) = r2(0) + 27
        acLine = acadapp.ActiveDocument.ModelSpace.AddLine(r1, r2)
        acLine.Layer = "2细线层"

        r1(0) = r1(0) + 22
        r1(1) = origin(1)
        r2(0) = r2(0) + 22
        acLine = acadapp.ActiveDocument.ModelSpace.AddLine(r1, r2)
        acLine.Layer = "2细线层"

        r1(0) = r1(0) + 37
        r1(1) = origin(1)
        r2(0) = r2(0) + 37
        acLine = acadapp.ActiveDocument.ModelSpace.AddLine(r1, r2)
        acLine.Layer = "2细线层"

        ' i drops back to partRows so the fee rows continue the numbering: with 3 components, the
        ' first checked fee is numbered 4.
        i = i - 1

        r3(0) = origin(0)

        ' The subtotal row is one step below the last component row; the label starts at +110, the
        ' amount at +146 in the total-price column, and the unit word at +171.
        r3(0) = r3(0) + 110
        r3(1) = r3(1) - 11
        acT = acadapp.ActiveDocument.ModelSpace.AddText("部件价格合计", r3, 5)
        acT.Layer = "6文字层"

        r3(0) = r3(0) + 36
        If zongjiadanwei = 1 Then
            acT = acadapp.ActiveDocument.ModelSpace.AddText(bjbjhj, r3, 5)
            acT.Layer = "6文字层"
        Else
            acT = acadapp.ActiveDocument.ModelSpace.AddText(Format(bjbjhj / 10000, "0.0000"), r3, 5)
            acT.Layer = "6文字层"

        End If


        r3(0) = r3(0) + 25
        If zongjiadanwei = 1 Then
            acT = acadapp.ActiveDocument.ModelSpace.AddText("元", r3, 5)
            acT.Layer = "6文字层"

        Else

            acT = acadapp.ActiveDocument.ModelSpace.AddText("万元", r3, 5)
            acT.Layer = "6文字层"
        End If
        r3(0) = origin(0)

        ' Fee blocks run in the same order and under the same tests as the costRows count. Each
        ' moves down one row and writes the serial at +4, the label at +64 and the amount at +146;
        ' r3(0) is reset before each block because the offsets add up.
        If Form1.CheckBox9.Checked = True Then
            i = i + 1
            r3(0) = r3(0) + 4
            r3(1) = r3(1) - 11
            acT = acadapp.ActiveDocument.ModelSpace.AddText(i, r3, 5)
            acT.Layer = "6文字层"
            r3(0) = r3(0) + 60
            acT = acadapp.ActiveDocument.ModelSpace.AddText("加工费用", r3, 5)
            acT.Layer = "6文字层"
            r3(0) = r3(0) + 82
            If zongjiadanwei = 1 Then
                acT = acadapp.ActiveDocument.ModelSpace.AddText(Form1.TextBox25.Text, r3, 5)
                acT.Layer = "6文字层"
            Else
                ' Val takes the leading number of the text, so text that does not start with a
                ' number prints as 0.0000; the other branch prints the text exactly as typed.
                acT = acadapp.ActiveDocument.ModelSpace.AddText(Format(Val(Form1.TextBox25.Text) / 10000, "0.0000"), r3, 5)
                acT.Layer = "6文字层"

            End If
        End If
        r3(0) = origin(0)
        If Form1.CheckBox13.Checked = True Then
            i = i + 1
            r3(0) = r3(0) + 4
            r3(1) = r3(1) - 11
            acT = acadapp.ActiveDocument.ModelSpace.AddText(i, r3, 5)
            acT.Layer = "6文字层"
            r3(0) = r3(0) + 60
            acT = acadapp.ActiveDocument.ModelSpace.AddText("运输费用", r3, 5)
            acT.Layer = "6文字层"
            r3(0) = r3(0) + 82
            If zongjiadanwei = 1 Then
                acT = acadapp.ActiveDocument.ModelSpace.AddText(Form1.TextBox23.Text, r3, 5)
                acT.Layer = "6文字层"
            Else
                acT = acadapp.ActiveDocument.ModelSpace.AddText(Format(Val(Form1.TextBox23.Text) / 10000, "0.0000"), r3, 5)
                acT.Layer = "6文字层"

            End If
        End If
        r3(0) = origin(0)
        If Form1.CheckBox12.Checked = True Then
            i = i + 1
            r3(0) = r3(0) + 4
            r3(1) = r3(1) - 11
            acT = acadapp.ActiveDocument.ModelSpace.AddText(i, r3, 5)
            acT.Layer = "6文字层"
            r3(0) = r3(0) + 60
            acT = acadapp.ActiveDocument.ModelSpace.AddText("安装费用", r3, 5)
            acT.Layer = "6文字层"
            r3(0) = r3(0) + 82

            If zongjiadanwei = 1 Then
                acT = acadapp.ActiveDocument.ModelSpace.AddText(Form1.TextBox22.Text, r3, 5)
                acT.Layer = "6文字层"

            Else
                acT = acadapp.ActiveDocument.ModelSpace.AddText(Format(Val(Form1.TextBox22.Text) / 10000, "0.0000"), r3, 5)
                acT.Layer = "6文字层"

            End If
        End If
        r3(0) = origin(0)
        If Form1.CheckBox11.Checked = True Then
            i = i + 1
            r3(0) = r3(0) + 4
            r3(1) = r3(1) - 11
            acT = acadapp.ActiveDocument.ModelSpace.AddText(i, r3, 5)
            acT.Layer = "6文字层"
            r3(0) = r3(0) + 60
            acT = acadapp.ActiveDocument.ModelSpace.AddText("管理费用", r3, 5)
            acT.Layer = "6文字层"
            r3(0) = r3(0) + 82
            If zongjiadanwei = 1 Then
                acT = acadapp.ActiveDocument.ModelSpace.AddText(Form1.TextBox27.Text, r3, 5)
                acT.Layer = "6文字层"

            Else
                acT = acadapp.ActiveDocument.ModelSpace.AddText(Format(Val(Form1.TextBox27.Text) / 10000, "0.0000"), r3, 5)
                acT.Layer = "6文字层"

            End If
        End If
        r3(0) = origin(0)
        If Form1.CheckBox10.Checked = True Then
            i = i + 1
            r3(0) = r3(0) + 4
            r3(1) = r3(1) - 11
            acT = acadapp.ActiveDocument.ModelSpace.AddText(i, r3, 5)
            acT.Layer = "6文字层"
            r3(0) = r3(0) + 60
            acT = acadapp.ActiveDocument.ModelSpace.AddText("其他费用", r3, 5)
            acT.Layer = "6文字层"
            r3(0) = r3(0) + 82
            If zongjiadanwei = 1 Then
                acT = acadapp.ActiveDocument.ModelSpace.AddText(Form1.TextBox26.Text, r3, 5)
                acT.Layer = "6文字层"

            Else
                acT = acadapp.ActiveDocument.ModelSpace.AddText(Format(Val(Form1.TextBox26.Text) / 10000, "0.0000"), r3, 5)
                acT.Layer = "6文字层"

            End If
        End If
        r3(0) = origin(0)
        If Form1.CheckBox8.Checked = True Then
            i = i + 1
            r3(0) = r3(0) + 4
            r3(1) = r3(1) - 11
            acT = acadapp.ActiveDocument.ModelSpace.AddText(i, r3, 5)
            acT.Layer = "6文字层"
            r3(0) = r3(0) + 60
            acT = acadapp.ActiveDocument.ModelSpace.AddText("税费", r3, 5)
            acT.Layer = "6文字层"
            r3(0) = r3(0) + 82
            If zongjiadanwei = 1 Then
                acT = acadapp.ActiveDocument.ModelSpace.AddText(Form1.TextBox24.Text, r3, 5)
                acT.Layer = "6文字层"

            Else
                acT = acadapp.ActiveDocument.ModelSpace.AddText(Format(Val(Form1.TextBox24.Text) / 10000, "0.0000"), r3, 5)
                acT.Layer = "6文字层"

            End If
        End If
        ' The total row is one step below the last fee row, or below the subtotal when no fee is
        ' checked, so it fills the last row above the bottom rule.
        r3(0) = origin(0) + 110
        r3(1) = r3(1) - 11
        acT = acadapp.ActiveDocument.ModelSpace.AddText("总价合计", r3, 5)
        acT.Layer = "6文字层"
        r3(0) = r3(0) + 36

        If zongjiadanwei = 1 Then
            acT = acadapp.ActiveDocument.ModelSpace.AddText(bjhj, r3, 5)
            acT.Layer = "6文字层"
        Else
            acT = acadapp.ActiveDocument.ModelSpace.AddText(Format(bjhj / 10000, "0.0000"), r3, 5)
            acT.Layer = "6文字层"

        End If
        r3(0) = r3(0) + 25
        If zongjiadanwei = 1 Then
            acT = acadapp.ActiveDocument.ModelSpace.AddText("元", r3, 5)
            acT.Layer = "6文字层"
        Else
            acT = acadapp.ActiveDocument.ModelSpace.AddText("万元", r3, 5)
            acT.Layer = "6文字层"

        End If

        ' Form1 returns to the top, the view zooms to show the whole drawing, the AutoCAD
        ' reference is dropped, and a beep marks the end of drawing.
        Form1.TopMost = True
        acadapp.ZoomExtents()
        acadapp = Nothing


        Beep()

    End Sub
End Module
