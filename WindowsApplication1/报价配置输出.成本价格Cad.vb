' Draws a cost price table into AutoCAD model space, anchored at a point the user picks. The table
' takes its rows from the checked parts in Form1.DataGridView4, from the optional cost lines
' chosen with CheckBox2 to CheckBox7 and their text boxes, and from the totals in cbbjhj and cbhj.
' The routine first attaches to AutoCAD or starts it, then draws in this order: header texts,
' title, horizontal rules, part rows, vertical rules, subtotal, cost rows and grand total. The row
' count is worked out before any text is written, so the rules and the text depend on the same
' grid flags and check boxes. danjiadanwei and zongjiadanwei choose between yuan and
' ten-thousand-yuan output, and every text goes on layer 6文字层 and every line on 2细线层.
Partial Module 报价配置输出
    ''' <summary>
    ''' Under On Error Resume Next, a COM call or conversion that fails is skipped and drawing
    ''' carries on. Only the two explicit Err checks below end the routine early.
    ''' </summary>
    Public Sub chengbenjiageshuchucad()
        On Error Resume Next
        Dim myacad As Object, myacaddoc As Object, Str, Arr
        ' The ProgID suffix is taken from characters 2 to 3 of nm. GetObject attaches to a running
        ' instance, and if that fails the code falls through to CreateObject to start a new one.
        myacad = GetObject(, "AutoCAD.Application." & Mid(nm, 2, 2))
        If Err.Number <> 0 Then
            Err.Clear()
            myacad = CreateObject("AutoCAD.Application." & Mid(nm, 2, 2), "")
            If Err.Number <> 0 Then
                MsgBox("不能运行AutoCAD,请检查是否安装了AutoCAD")
                Exit Sub
            End If
        End If
        ' Form1 stops being topmost so that the AutoCAD window can come to the front for the point
        ' pick. The cancel path and the normal end both set it back to True.
        Form1.TopMost = False
        myacad.Visible = True
        myacad.WindowState = 3
        AppActivate(myacad.Caption)
        Dim pt1(2) As Double
        Dim pt2(2) As Double
        Dim pt3(2) As Double
        pt1(0) = 0
        pt1(1) = 0
        pt1(2) = 0
        Dim origin
        Err.Clear()
        origin = myacad.ActiveDocument.Utility.GetPoint(, vbCr & "请指定[成本价格表格]原点:")
        If Err.Number <> 0 Then
            ' The pick was cancelled: nothing is drawn.
            Form1.TopMost = True
            Exit Sub
        End If
        ' Int rounds x and y down to whole units, for example 12.7 becomes 12 and -3.2 becomes -4.
        ' This keeps every offset below on whole or half units. z stays as picked.
        origin(0) = Int(origin(0))
        origin(1) = Int(origin(1))
        origin(1) = Int(origin(1))
        '定义点坐标变量
        pt1(0) = origin(0)
        pt1(1) = origin(1)
        pt1(2) = origin(2)
        Dim ent
        Dim layname
        Dim posx As Integer
        ' Header x positions are built as running offsets. The final posx + 23 is the table's
        ' right edge, origin(0) + 229.
        posx = origin(0) + 1
        pt3(0) = posx
        ' Header text baseline sits 1.5 above the header's bottom line at origin(1) - 11. Every data
        ' row keeps the same 1.5 offset inside its row.
        pt3(1) = origin(1) - 9.5
        pt3(2) = origin(2)
        ' Header texts use height 5.5, while body rows use 5. From origin(0) the headers sit at x
        ' = 1, 17, 57, 84, 102, 119, 145, 176 and 206.
        ent = myacad.ActiveDocument.ModelSpace.AddText("序号", pt3, 5.5)
        ent.Layer = "6文字层"
        posx = posx + 16
        pt3(0) = posx
        pt3(1) = origin(1) - 9.5
        pt3(2) = origin(2)
        ent = myacad.ActiveDocument.ModelSpace.AddText("部件名称", pt3, 5.5)
        ent.Layer = "6文字层"
        posx = posx + 40
        pt3(0) = posx
        pt3(1) = origin(1) - 9.5
        pt3(2) = origin(2)
        ent = myacad.ActiveDocument.ModelSpace.AddText("规格", pt3, 5.5)
        ent.Layer = "6文字层"
        posx = posx + 27
        pt3(0) = posx
        pt3(1) = origin(1) - 9.5
        pt3(2) = origin(2)
        ent = myacad.ActiveDocument.ModelSpace.AddText("单位", pt3, 5.5)
        ent.Layer = "6文字层"
        posx = posx + 18
        pt3(0) = posx
        pt3(1) = origin(1) - 9.5
        pt3(2) = origin(2)
        ent = myacad.ActiveDocument.ModelSpace.AddText("数量", pt3, 5.5)
        ent.Layer = "6文字层"
        posx = posx + 17
        pt3(0) = posx
        pt3(1) = origin(1) - 9.5
        pt3(2) = origin(2)
        ' When danjiadanwei = 1 the unit price column is labelled in yuan. Any other value labels
        ' it in ten-thousand yuan, and the part rows then divide the price cell by 10000 to match.
        If danjiadanwei = 1 Then
            ent = myacad.ActiveDocument.ModelSpace.AddText("单价(元)", pt3, 5.5)
        Else
            ent = myacad.ActiveDocument.ModelSpace.AddText("单价(万元)", pt3, 5.5)
        End If

        ent.Layer = "6文字层"
        posx = posx + 26
        pt3(0) = posx
        pt3(1) = origin(1) - 9.5
        pt3(2) = origin(2)
        ' zongjiadanwei labels the total column in the same way. It also controls how the
        ' subtotal, the cost rows and the grand total are written further down.
        If zongjiadanwei = 1 Then
            ent = myacad.ActiveDocument.ModelSpace.AddText("总价(元)", pt3, 5.5)
        Else
            ent = myacad.ActiveDocument.ModelSpace.AddText("总价(万元)", pt3, 5.5)
        End If

        ent.Layer = "6文字层"
        posx = posx + 31
        pt3(0) = posx
        pt3(1) = origin(1) - 9.5
        pt3(2) = origin(2)
        ent = myacad.ActiveDocument.ModelSpace.AddText("厂家", pt3, 5.5)
        ent.Layer = "6文字层"
        posx = posx + 30
        pt3(0) = posx
        pt3(1) = origin(1) - 9.5
        pt3(2) = origin(2)
        ent = myacad.ActiveDocument.ModelSpace.AddText("备注", pt3, 5.5)
        ent.Layer = "6文字层"

        '输出标头
        pt3(0) = pt1(0) + 80
        pt3(1) = pt1(1) + 2.5
        pt3(2) = pt1(2)
        ent = myacad.ActiveDocument.ModelSpace.AddText("气箱脉冲除尘器成本价格表", pt3, 7)
        ent.Layer = "6文字层"
        pt2(0) = origin(0)
        pt2(1) = origin(1)
        pt2(2) = 0
        pt2(0) = posx + 23
        ' pt1 still holds the origin here, so this is the top border running to the right edge at
        ' origin(0) + 229.
        ent = myacad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        ent.Layer = "2细线层"
        pt1(0) = origin(0)
        pt1(1) = origin(1) - 11
        pt1(2) = 0
        pt2(0) = posx + 23
        ' pt2(1) starts at the header's bottom line, and the loop below steps it down from there.
        pt2(1) = origin(1) - 11
        pt2(2) = 0
        ent = myacad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        ent.Layer = "2细线层"

        ' Both counts are fixed before any row text is drawn so that all horizontal rules can be
        ' laid down in one loop. The text passes further down must pick rows by the same tests, or
        ' the text and the rules no longer line up.
        Dim partRows = 0
        Dim costRows = 0
        Dim m As Integer = 1

        '输出已选中缆的个数
        For gridRow = 0 To Form1.DataGridView4.RowCount - 1
            ' A grid row counts only when its column 1 cell is true. The part text loop uses the
            ' same test to choose which rows it prints.
            If Form1.DataGridView4.Rows(gridRow).Cells(1).Value Then
                partRows = partRows + 1
            End If
        Next

        ' Each checked box from CheckBox2 to CheckBox7 adds one extra-cost row, so costRows ranges
        ' from 0 to 6.
        If Form1.CheckBox2.Checked Then
            costRows = costRows + 1
        End If

        If Form1.CheckBox3.Checked Then
            costRows = costRows + 1
        End If

        If Form1.CheckBox4.Checked Then
            costRows = costRows + 1
        End If

        If Form1.CheckBox5.Checked Then
            costRows = costRows + 1
        End If

        If Form1.CheckBox6.Checked Then
            costRows = costRows + 1
        End If

        If Form1.CheckBox7.Checked Then
            costRows = costRows + 1
        End If

        ' One line per row for parts, the subtotal, the extra costs and the grand total, each 11
        ' below the last, starting under the header line. The bottom ends at origin(1) - 11 *
        ' (partRows + costRows + 3).
        For m = 1 To partRows + costRows + 2
            pt1(0) = origin(0)
            pt1(1) = pt1(1) - 11
            pt1(2) = 0
            pt2(0) = posx + 23
            pt2(1) = pt2(1) - 11
            pt2(2) = 0
            ent = myacad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
            ent.Layer = "2细线层"
        Next
        ' Text starts 9.5 below the origin and moves down 11 for each printed row. The first part
        ' row's baseline therefore lands at origin(1) - 20.5.
        pt3(1) = origin(1) - 9.5
        pt3(0) = origin(0)
        ' m is increased before each printed row and m - 1 is written, so the serials run 1, 2, 3
        ' over checked rows only. After the loop m equals partRows + 1.
        m = 1
        For gridRow = 0 To Form1.DataGridView4.RowCount - 1
            If Form1.DataGridView4.Rows(gridRow).Cells(1).Value Then
                '输出电缆信息
                m = m + 1
                ' Across one row, the cell x offsets add up to 4, 15, 45, 87, 101, 120, 146, 171
                ' and 195. Each lands just right of its column line at 0, 12, 42, 82, 97, 117,
                ' 143, 170 or 192.
                pt3(0) = pt3(0) + 4
                pt3(1) = pt3(1) - 11
                ent = myacad.ActiveDocument.ModelSpace.AddText(m - 1, pt3, 5)
                ent.Layer = "6文字层"


                '输出名称信息
                pt3(0) = pt3(0) + 11
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(gridRow).Cells(2).Value, pt3, 5)
                ent.Layer = "6文字层"

                '输出规格信息
                pt3(0) = pt3(0) + 30
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(gridRow).Cells(3).Value, pt3, 5)
                ent.Layer = "6文字层"

                ' Grid column 4 is written under the 单位 header.
                pt3(0) = pt3(0) + 42
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(gridRow).Cells(4).Value, pt3, 5)
                ent.Layer = "6文字层"

                '输出数量信息
                pt3(0) = pt3(0) + 14
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(gridRow).Cells(5).Value, pt3, 5)
                ent.Layer = "6文字层"

                '输出单价
                pt3(0) = pt3(0) + 19
                If danjiadanwei = 1 Then
                    ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(gridRow).Cells(6).Value, pt3, 5)
                    ent.Layer = "6文字层"
                Else
                    ' In ten-thousand-yuan mode the value is divided and given four decimals, for
                    ' example 12500 is written as 1.2500.
                    ent = myacad.ActiveDocument.ModelSpace.AddText(Format(Form1.DataGridView4.Rows(gridRow).Cells(6).Value / 10000, "0.0000"), pt3, 5)
                    ent.Layer = "6文字层"
                End If


                '输出总价
                pt3(0) = pt3(0) + 26
                If zongjiadanwei = 1 Then
                    ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(gridRow).Cells(7).Value, pt3, 5)
                    ent.Layer = "6文字层"
                Else
                    ent = myacad.ActiveDocument.ModelSpace.AddText(Format(Form1.DataGridView4.Rows(gridRow).Cells(7).Value / 10000, "0.0000"), pt3, 5)
                    ent.Layer = "6文字层"
                End If


                ' Cells 11 and 12 fill the last two columns, under the headers 厂家 and 备注.
                pt3(0) = pt3(0) + 25
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(gridRow).Cells(11).Value, pt3, 5)
                ent.Layer = "6文字层"

                pt3(0) = pt3(0) + 24
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(gridRow).Cells(12).Value, pt3, 5)
                ent.Layer = "6文字层"


                ' Only x returns to the left edge; y keeps its value, so the next checked row
                ' steps down another 11.
                pt3(0) = origin(0)

            End If
        Next
        ' bottom(1) holds the y of the last rule drawn by the line loop, origin(1) - 11 *
        ' (partRows + costRows + 3). Every vertical rule is measured from it, and an Integer holds
        ' it exactly because origin is whole.
        Dim bottom(2) As Integer
        bottom(1) = pt2(1)
        pt1(0) = origin(0)
        pt1(1) = origin(1)
        pt2(0) = origin(0)

        ' pt2(1) still holds the bottom y from the line loop, so the left border runs the full
        ' height of the table.
        ent = myacad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        ent.Layer = "2细线层"

        pt1(0) = pt1(0) + 12
        pt1(1) = origin(1)
        pt2(0) = pt2(0) + 12
        ' Column lines at +12, +42, +82, +97 and +117 stop at the bottom of the last part row,
        ' origin(1) - 11 * (partRows + 1). Below that the subtotal and grand total labels span the
        ' merged width. Example: partRows = 3, costRows = 2 gives a bottom of origin(1) - 88 and an
        ' end of origin(1) - 44.
        pt2(1) = bottom(1) + (costRows + 2) * 11
        ent = myacad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        ent.Layer = "2细线层"

        pt1(0) = pt1(0)
        ' The serial column gets a second segment that runs from the bottom of the subtotal row to
        ' the top of the grand total row. Only the numbered extra-cost rows are divided, and the two
        ' total rows stay open. With the numbers above it runs from origin(1) - 55 to
        ' origin(1) - 77.
        pt1(1) = origin(1) - (partRows + 2) * 11
        pt2(0) = pt2(0)
        pt2(1) = bottom(1) + 11

        ent = myacad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        ent.Layer = "2细线层"

        pt1(0) = pt1(0) + 30
        pt1(1) = origin(1)
        pt2(0) = pt2(0) + 30
        pt2(1) = bottom(1) + (costRows + 2) * 11

        ent = myacad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        ent.Layer = "2细线层"

        pt1(0) = pt1(0) + 40

        pt1(1) = origin(1)
        pt2(0) = pt2(0) + 40
        pt2(1) = bottom(1) + (costRows + 2) * 11

        ent = myacad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        ent.Layer = "2细线层"


        pt1(0) = pt1(0) + 15
        pt1(1) = origin(1)
        pt2(0) = pt2(0) + 15
        pt2(1) = bottom(1) + (costRows + 2) * 11

        ent = myacad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        ent.Layer = "2细线层"

        pt1(0) = pt1(0) + 20
        pt1(1) = origin(1)
        pt2(0) = pt2(0) + 20
        pt2(1) = bottom(1) + (costRows + 2) * 11

        ent = myacad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        ent.Layer = "2细线层"

        ' From the line at +143 rightwards the vertical rules run the full height. The subtotal
        ' and grand total rows write their value between 143 and 170 and their unit between 170
        ' and 192.
        pt1(0) = pt1(0) + 26
        pt1(1) = origin(1)
        pt2(0) = pt2(0) + 26
        pt2(1) = bottom(1)

        ent = myacad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        ent.Layer = "2细线层"

        ' pt2(1) is not reset and stays at bottom(1), so these rules are also full height. The
        ' last one, at +229, is the right border.
        pt1(0) = pt1(0) + 27
        pt1(1) = origin(1)
        pt2(0) = pt2(0) + 27

        ent = myacad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        ent.Layer = "2细线层"

        pt1(0) = pt1(0) + 22
        pt1(1) = origin(1)
        pt2(0) = pt2(0) + 22

        ent = myacad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        ent.Layer = "2细线层"
        pt1(0) = pt1(0) + 37
        pt1(1) = origin(1)
        pt2(0) = pt2(0) + 37

        ent = myacad.ActiveDocument.ModelSpace.AddLine(pt1, pt2)
        ent.Layer = "2细线层"


        '输出合计项
        m = m - 1
        '输出标题
        pt3(0) = origin(0)
        ' The subtotal label starts at +110, inside the merged span that the shortened column
        ' rules leave open between +12 and +143.
        pt3(0) = pt3(0) + 110
        ' pt3(1) carries on from the last part row, so the subtotal falls in the row right after it.
        ' Its x of +146 puts the value in the total price column and the unit in the next column.
        pt3(1) = pt3(1) - 11
        ent = myacad.ActiveDocument.ModelSpace.AddText("部件成本合计", pt3, 5)
        ent.Layer = "6文字层"

        '输出单价
        pt3(0) = pt3(0) + 36
        If zongjiadanwei = 1 Then
            ' In yuan mode cbbjhj is written exactly as stored. Otherwise it is divided by 10000
            ' and given four decimals.
            ent = myacad.ActiveDocument.ModelSpace.AddText(cbbjhj, pt3, 5)
            ent.Layer = "6文字层"
        Else
            ent = myacad.ActiveDocument.ModelSpace.AddText(Format(cbbjhj / 10000, "0.0000"), pt3, 5)
            ent.Layer = "6文字层"
        End If

        pt3(0) = pt3(0) + 25
        If zongjiadanwei = 1 Then
            ent = myacad.ActiveDocument.ModelSpace.AddText("元", pt3, 5)
            ent.Layer = "6文字层"
        Else
            ent = myacad.ActiveDocument.ModelSpace.AddText("万元", pt3, 5)
            ent.Layer = "6文字层"
        End If


        ' Each optional row advances pt3(0), so x is reset to the left edge before the next one.
        pt3(0) = origin(0)

        ' Each checked cost row takes the next serial number, with its label at +64 and its amount
        ' at +146 in the total price column. The boxes are tested in the same order in which they
        ' were counted, so the rows fill the ruled space from the top down.
        If Form1.CheckBox2.Checked Then
            m = m + 1

            pt3(0) = pt3(0) + 4
            pt3(1) = pt3(1) - 11
            ent = myacad.ActiveDocument.ModelSpace.AddText(m, pt3, 5)
            ent.Layer = "6文字层"
            '输出标题
            pt3(0) = pt3(0) + 60
            ent = myacad.ActiveDocument.ModelSpace.AddText("加工成本", pt3, 5)
            ent.Layer = "6文字层"

            '输出单价
            pt3(0) = pt3(0) + 82
            If zongjiadanwei = 1 Then
                ' In yuan mode the text box content is written as typed. The other branch parses
                ' it with Val, so text that is not a number becomes 0 and is written as 0.0000.
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.TextBox32.Text, pt3, 5)
                ent.Layer = "6文字层"
            Else
                ent = myacad.ActiveDocument.ModelSpace.AddText(Format(Val(Form1.TextBox32.Text) / 10000, "0.0000"), pt3, 5)
                ent.Layer = "6文字层"
            End If
        End If
        pt3(0) = origin(0)


        ' CheckBox3 goes with TextBox33. The other pairs are CheckBox4 with TextBox34, CheckBox5
        ' with TextBox17, CheckBox6 with TextBox19 and CheckBox7 with TextBox18.
        If Form1.CheckBox3.Checked Then
            m = m + 1

            pt3(0) = pt3(0) + 4
            pt3(1) = pt3(1) - 11
            ent = myacad.ActiveDocument.ModelSpace.AddText(m, pt3, 5)
            ent.Layer = "6文字层"
            '输出标题
            pt3(0) = pt3(0) + 60
            ent = myacad.ActiveDocument.ModelSpace.AddText("运输成本", pt3, 5)
            ent.Layer = "6文字层"

            '输出单价
            pt3(0) = pt3(0) + 82
            If zongjiadanwei = 1 Then
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.TextBox33.Text, pt3, 5)
                ent.Layer = "6文字层"
            Else
                ent = myacad.ActiveDocument.ModelSpace.AddText(Format(Val(Form1.TextBox33.Text) / 10000, "0.0000"), pt3, 5)
                ent.Layer = "6文字层"
            End If
        End If

        pt3(0) = origin(0)

        If Form1.CheckBox4.Checked Then
            m = m + 1

            pt3(0) = pt3(0) + 4
            pt3(1) = pt3(1) - 11
            ent = myacad.ActiveDocument.ModelSpace.AddText(m, pt3, 5)
            ent.Layer = "6文字层"
            '输出标题
            pt3(0) = pt3(0) + 60
            ent = myacad.ActiveDocument.ModelSpace.AddText("安装成本", pt3, 5)
            ent.Layer = "6文字层"

            '输出单价
            pt3(0) = pt3(0) + 82
            If zongjiadanwei = 1 Then
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.TextBox34.Text, pt3, 5)
                ent.Layer = "6文字层"
            Else
                ent = myacad.ActiveDocument.ModelSpace.AddText(Format(Val(Form1.TextBox34.Text) / 10000, "0.0000"), pt3, 5)
                ent.Layer = "6文字层"
            End If
        End If
        pt3(0) = origin(0)

        If Form1.CheckBox5.Checked Then
            m = m + 1

            pt3(0) = pt3(0) + 4
            pt3(1) = pt3(1) - 11
            ent = myacad.ActiveDocument.ModelSpace.AddText(m, pt3, 5)
            ent.Layer = "6文字层"
            '输出标题
            pt3(0) = pt3(0) + 60
            ent = myacad.ActiveDocument.ModelSpace.AddText("管理成本", pt3, 5)
            ent.Layer = "6文字层"

            '输出单价
            pt3(0) = pt3(0) + 82
            If zongjiadanwei = 1 Then
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.TextBox17.Text, pt3, 5)
                ent.Layer = "6文字层"
            Else
                ent = myacad.ActiveDocument.ModelSpace.AddText(Format(Val(Form1.TextBox17.Text) / 10000, "0.0000"), pt3, 5)
                ent.Layer = "6文字层"
            End If
        End If

        pt3(0) = origin(0)

        If Form1.CheckBox6.Checked Then
            m = m + 1

            pt3(0) = pt3(0) + 4
            pt3(1) = pt3(1) - 11
            ent = myacad.ActiveDocument.ModelSpace.AddText(m, pt3, 5)
            ent.Layer = "6文字层"
            '输出标题
            pt3(0) = pt3(0) + 60
            ent = myacad.ActiveDocument.ModelSpace.AddText("其他成本", pt3, 5)
            ent.Layer = "6文字层"

            '输出单价
            pt3(0) = pt3(0) + 82
            If zongjiadanwei = 1 Then
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.TextBox19.Text, pt3, 5)
                ent.Layer = "6文字层"
            Else
                ent = myacad.ActiveDocument.ModelSpace.AddText(Format(Val(Form1.TextBox19.Text) / 10000, "0.0000"), pt3, 5)
                ent.Layer = "6文字层"
            End If
        End If
        pt3(0) = origin(0)

        If Form1.CheckBox7.Checked Then
            m = m + 1

            pt3(0) = pt3(0) + 4
            pt3(1) = pt3(1) - 11
            ent = myacad.ActiveDocument.ModelSpace.AddText(m, pt3, 5)
            ent.Layer = "6文字层"
            '输出标题
            pt3(0) = pt3(0) + 60
            ent = myacad.ActiveDocument.ModelSpace.AddText("税费成本", pt3, 5)
            ent.Layer = "6文字层"

            '输出单价
            pt3(0) = pt3(0) + 82
            If zongjiadanwei = 1 Then
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.TextBox18.Text, pt3, 5)
                ent.Layer = "6文字层"
            Else
                ent = myacad.ActiveDocument.ModelSpace.AddText(Format(Val(Form1.TextBox18.Text) / 10000, "0.0000"), pt3, 5)
                ent.Layer = "6文字层"
            End If
        End If
        '输出总计项

        pt3(0) = origin(0) + 110
        pt3(1) = pt3(1) - 11
        ent = myacad.ActiveDocument.ModelSpace.AddText("总成本合计", pt3, 5)
        ent.Layer = "6文字层"

        '输出单价
        pt3(0) = pt3(0) + 36
        If zongjiadanwei = 1 Then
            ' cbhj, the grand total, is written the same way as the subtotal, as raw yuan or as a
            ' four-decimal ten-thousand-yuan value.
            ent = myacad.ActiveDocument.ModelSpace.AddText(cbhj, pt3, 5)
            ent.Layer = "6文字层"
        Else
            ent = myacad.ActiveDocument.ModelSpace.AddText(Format(cbhj / 10000, "0.0000"), pt3, 5)
            ent.Layer = "6文字层"
        End If

        pt3(0) = pt3(0) + 25
        If zongjiadanwei = 1 Then
            ent = myacad.ActiveDocument.ModelSpace.AddText("元", pt3, 5)
            ent.Layer = "6文字层"
        Else
            ent = myacad.ActiveDocument.ModelSpace.AddText("万元", pt3, 5)
            ent.Layer = "6文字层"
        End If

        ' TopMost is switched back on, the view zooms to show the whole drawing, and the beep
        ' signals that the table is finished.
        Form1.TopMost = True
        myacad.ZoomExtents()
        myacad = Nothing      'Release object.
        Beep()

    End Sub
End Module
