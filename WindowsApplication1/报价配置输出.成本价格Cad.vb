Partial Module 报价配置输出
    Public Sub chengbenjiageshuchucad()
        ' From here on any failing statement is skipped and the next one runs, so AutoCAD errors
        ' do not stop the table.
        On Error Resume Next
        Dim myacad As Object, myacaddoc As Object, Str, Arr
        ' A running AutoCAD is used if there is one. Otherwise a new instance is started. The
        ' ProgID suffix comes from characters 2 and 3 of nm.
        myacad = GetObject(, "AutoCAD.Application." & Mid(nm, 2, 2))
        If Err.Number <> 0 Then
            Err.Clear()
            myacad = CreateObject("AutoCAD.Application." & Mid(nm, 2, 2), "")
            If Err.Number <> 0 Then
                MsgBox("不能运行AutoCAD,请检查是否安装了AutoCAD")
                Exit Sub
            End If
        End If
        ' The form is taken off always-on-top so the AutoCAD window can come forward for the point
        ' pick. It is set back at the end.
        Form1.TopMost = False
        myacad.Visible = True
        myacad.WindowState = 3
        AppActivate(myacad.Caption)
        Dim i(2) As Double
        Dim j(2) As Double
        Dim k(2) As Double
        i(0) = 0
        i(1) = 0
        i(2) = 0
        Dim a
        Err.Clear()
        a = myacad.ActiveDocument.Utility.GetPoint(, vbCr & "请指定[成本价格表格]原点:")
        If Err.Number <> 0 Then
            ' The pick was cancelled: nothing is drawn.
            Form1.TopMost = True
            Exit Sub
        End If
        ' The origin is floored to whole units, so all grid lines sit on integer coordinates.
        a(0) = Int(a(0))
        a(1) = Int(a(1))
        a(1) = Int(a(1))
        '定义点坐标变量
        i(0) = a(0)
        i(1) = a(1)
        i(2) = a(2)
        Dim ent
        Dim layname
        Dim layerinfo
        Dim posx As Integer
        ' Header x positions are built as running offsets. The final posx + 23 is the table's
        ' right edge, a(0) + 229.
        posx = a(0) + 1
        k(0) = posx
        ' Header text baseline sits 1.5 above the header's bottom line at a(1) - 11. Every data
        ' row keeps the same 1.5 offset inside its row.
        k(1) = a(1) - 9.5
        k(2) = a(2)
        ent = myacad.ActiveDocument.ModelSpace.AddText("序号", k, 5.5)
        layerinfo = ent
        ' Text goes on layer 6文字层 and lines on 2细线层. These names are only assigned here, not
        ' created.
        layerinfo.Layer = "6文字层"
        posx = posx + 16
        k(0) = posx
        k(1) = a(1) - 9.5
        k(2) = a(2)
        ent = myacad.ActiveDocument.ModelSpace.AddText("部件名称", k, 5.5)
        layerinfo = ent
        layerinfo.Layer = "6文字层"
        posx = posx + 40
        k(0) = posx
        k(1) = a(1) - 9.5
        k(2) = a(2)
        ent = myacad.ActiveDocument.ModelSpace.AddText("规格", k, 5.5)
        layerinfo = ent
        layerinfo.Layer = "6文字层"
        posx = posx + 27
        k(0) = posx
        k(1) = a(1) - 9.5
        k(2) = a(2)
        ent = myacad.ActiveDocument.ModelSpace.AddText("单位", k, 5.5)
        layerinfo = ent
        layerinfo.Layer = "6文字层"
        posx = posx + 18
        k(0) = posx
        k(1) = a(1) - 9.5
        k(2) = a(2)
        ent = myacad.ActiveDocument.ModelSpace.AddText("数量", k, 5.5)
        layerinfo = ent
        layerinfo.Layer = "6文字层"
        posx = posx + 17
        k(0) = posx
        k(1) = a(1) - 9.5
        k(2) = a(2)
        If danjiadanwei = 1 Then
            ent = myacad.ActiveDocument.ModelSpace.AddText("单价(元)", k, 5.5)
        Else
            ent = myacad.ActiveDocument.ModelSpace.AddText("单价(万元)", k, 5.5)
        End If

        layerinfo = ent
        layerinfo.Layer = "6文字层"
        posx = posx + 26
        k(0) = posx
        k(1) = a(1) - 9.5
        k(2) = a(2)
        If zongjiadanwei = 1 Then
            ent = myacad.ActiveDocument.ModelSpace.AddText("总价(元)", k, 5.5)
        Else
            ent = myacad.ActiveDocument.ModelSpace.AddText("总价(万元)", k, 5.5)
        End If

        layerinfo = ent
        layerinfo.Layer = "6文字层"
        posx = posx + 31
        k(0) = posx
        k(1) = a(1) - 9.5
        k(2) = a(2)
        ent = myacad.ActiveDocument.ModelSpace.AddText("厂家", k, 5.5)
        layerinfo = ent
        layerinfo.Layer = "6文字层"
        posx = posx + 30
        k(0) = posx
        k(1) = a(1) - 9.5
        k(2) = a(2)
        ent = myacad.ActiveDocument.ModelSpace.AddText("备注", k, 5.5)
        layerinfo = ent
        layerinfo.Layer = "6文字层"

        '输出标头
        k(0) = i(0) + 80
        k(1) = i(1) + 2.5
        k(2) = i(2)
        ' The title sits above the grid, 2.5 over the top line.
        ent = myacad.ActiveDocument.ModelSpace.AddText("气箱脉冲除尘器成本价格表", k, 7)
        layerinfo = ent
        layerinfo.Layer = "6文字层"
        j(0) = a(0)
        j(1) = a(1)
        j(2) = 0
        j(0) = posx + 23
        ent = myacad.ActiveDocument.ModelSpace.AddLine(i, j)
        layerinfo = ent
        layerinfo.Layer = "2细线层"
        i(0) = a(0)
        i(1) = a(1) - 11
        i(2) = 0
        j(0) = posx + 23
        ' j(1) starts at the header's bottom line, and the loop below steps it down from there.
        j(1) = a(1) - 11
        j(2) = 0
        ent = myacad.ActiveDocument.ModelSpace.AddLine(i, j)
        layerinfo = ent
        layerinfo.Layer = "2细线层"

        Dim long2 = 0
        Dim long3 = 0
        Dim m As Integer = 1

        '输出已选中缆的个数
        For jsoncable = 0 To Form1.DataGridView4.RowCount - 1
            ' This test must match the one in the drawing loop below. Otherwise the number of grid
            ' rows and the number of text rows no longer agree.
            If Form1.DataGridView4.Rows(jsoncable).Cells(1).Value Then
                long2 = long2 + 1
            End If
        Next

        ' Each checked cost box adds one row. These six tests must stay in step with the six
        ' optional blocks that write the rows.
        If Form1.CheckBox2.Checked Then
            long3 = long3 + 1
        End If

        If Form1.CheckBox3.Checked Then
            long3 = long3 + 1
        End If

        If Form1.CheckBox4.Checked Then
            long3 = long3 + 1
        End If

        If Form1.CheckBox5.Checked Then
            long3 = long3 + 1
        End If

        If Form1.CheckBox6.Checked Then
            long3 = long3 + 1
        End If

        If Form1.CheckBox7.Checked Then
            long3 = long3 + 1
        End If

        ' One line per row for parts, the subtotal, the extra costs and the grand total, each 11
        ' below the last, starting under the header line. The bottom ends at a(1) - 11 * (long2 +
        ' long3 + 3).
        For m = 1 To long2 + long3 + 2
            i(0) = a(0)
            i(1) = i(1) - 11
            i(2) = 0
            j(0) = posx + 23
            j(1) = j(1) - 11
            j(2) = 0
            ent = myacad.ActiveDocument.ModelSpace.AddLine(i, j)
            layerinfo = ent
            layerinfo.Layer = "2细线层"
        Next
        k(1) = a(1) - 9.5
        k(0) = a(0)
        ' m was the line counter above. It is reset here to number the part rows.
        m = 1
        For jsoncable = 0 To Form1.DataGridView4.RowCount - 1
            If Form1.DataGridView4.Rows(jsoncable).Cells(1).Value Then
                '输出电缆信息
                m = m + 1
                k(0) = k(0) + 4
                k(1) = k(1) - 11
                ent = myacad.ActiveDocument.ModelSpace.AddText(m - 1, k, 5)
                layerinfo = ent
                layerinfo.Layer = "6文字层"


                '输出名称信息
                k(0) = k(0) + 11
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(jsoncable).Cells(2).Value, k, 5)
                layerinfo = ent
                layerinfo.Layer = "6文字层"

                '输出规格信息
                k(0) = k(0) + 30
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(jsoncable).Cells(3).Value, k, 5)
                layerinfo = ent
                layerinfo.Layer = "6文字层"

                k(0) = k(0) + 42
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(jsoncable).Cells(4).Value, k, 5)
                layerinfo = ent
                layerinfo.Layer = "6文字层"

                '输出数量信息
                k(0) = k(0) + 14
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(jsoncable).Cells(5).Value, k, 5)
                layerinfo = ent
                layerinfo.Layer = "6文字层"

                '输出单价
                k(0) = k(0) + 19
                ' The unit price column follows danjiadanwei. Every other money value in the table
                ' follows zongjiadanwei.
                If danjiadanwei = 1 Then
                    ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(jsoncable).Cells(6).Value, k, 5)
                    layerinfo = ent
                    layerinfo.Layer = "6文字层"
                Else
                    ' Grid values are in yuan. Ten-thousand-yuan output divides and keeps four
                    ' decimals, so 12345 becomes "1.2345".
                    ent = myacad.ActiveDocument.ModelSpace.AddText(Format(Form1.DataGridView4.Rows(jsoncable).Cells(6).Value / 10000, "0.0000"), k, 5)
                    layerinfo = ent
                    layerinfo.Layer = "6文字层"
                End If


                '输出总价
                k(0) = k(0) + 26
                If zongjiadanwei = 1 Then
                    ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(jsoncable).Cells(7).Value, k, 5)
                    layerinfo = ent
                    layerinfo.Layer = "6文字层"
                Else
                    ent = myacad.ActiveDocument.ModelSpace.AddText(Format(Form1.DataGridView4.Rows(jsoncable).Cells(7).Value / 10000, "0.0000"), k, 5)
                    layerinfo = ent
                    layerinfo.Layer = "6文字层"
                End If


                k(0) = k(0) + 25
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(jsoncable).Cells(11).Value, k, 5)
                layerinfo = ent
                layerinfo.Layer = "6文字层"

                k(0) = k(0) + 24
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.DataGridView4.Rows(jsoncable).Cells(12).Value, k, 5)
                layerinfo = ent
                layerinfo.Layer = "6文字层"


                k(0) = a(0)

            End If
        Next
        ' Holds the y of the bottom grid line. An Integer is enough because the origin was floored
        ' and every row step is 11 units.
        Dim tempJ(2) As Integer
        tempJ(1) = j(1)
        i(0) = a(0)
        i(1) = a(1)
        j(0) = a(0)

        ent = myacad.ActiveDocument.ModelSpace.AddLine(i, j)
        layerinfo = ent
        layerinfo.Layer = "2细线层"

        i(0) = i(0) + 12
        i(1) = a(1)
        j(0) = j(0) + 12
        ' Column lines at +12, +42, +82, +97 and +117 stop at the bottom of the last part row,
        ' a(1) - 11 * (long2 + 1). Below that the subtotal and grand total labels span the merged
        ' width. Example: long2 = 3, long3 = 2 gives a bottom of a(1) - 88 and an end of a(1) -
        ' 44.
        j(1) = tempJ(1) + (long3 + 2) * 11
        ent = myacad.ActiveDocument.ModelSpace.AddLine(i, j)
        layerinfo = ent
        layerinfo.Layer = "2细线层"

        i(0) = i(0)
        ' The serial column gets a second segment that runs from the bottom of the subtotal row to
        ' the top of the grand total row. Only the numbered extra-cost rows are divided, and the
        ' two total rows stay open. With the numbers above it runs from a(1) - 55 to a(1) - 77.
        i(1) = a(1) - (long2 + 2) * 11
        j(0) = j(0)
        j(1) = tempJ(1) + 11

        ent = myacad.ActiveDocument.ModelSpace.AddLine(i, j)
        layerinfo = ent
        layerinfo.Layer = "2细线层"

        i(0) = i(0) + 30
        i(1) = a(1)
        j(0) = j(0) + 30
        j(1) = tempJ(1) + (long3 + 2) * 11

        ent = myacad.ActiveDocument.ModelSpace.AddLine(i, j)
        layerinfo = ent
        layerinfo.Layer = "2细线层"

        i(0) = i(0) + 40

        i(1) = a(1)
        j(0) = j(0) + 40
        j(1) = tempJ(1) + (long3 + 2) * 11

        ent = myacad.ActiveDocument.ModelSpace.AddLine(i, j)
        layerinfo = ent
        layerinfo.Layer = "2细线层"


        i(0) = i(0) + 15
        i(1) = a(1)
        j(0) = j(0) + 15
        j(1) = tempJ(1) + (long3 + 2) * 11

        ent = myacad.ActiveDocument.ModelSpace.AddLine(i, j)
        layerinfo = ent
        layerinfo.Layer = "2细线层"

        i(0) = i(0) + 20
        i(1) = a(1)
        j(0) = j(0) + 20
        j(1) = tempJ(1) + (long3 + 2) * 11

        ent = myacad.ActiveDocument.ModelSpace.AddLine(i, j)
        layerinfo = ent
        layerinfo.Layer = "2细线层"

        ' Lines at +143, +170 and +192 and the right edge run the full table height, because total
        ' price, maker and remark are bounded on every row.
        i(0) = i(0) + 26
        i(1) = a(1)
        j(0) = j(0) + 26
        j(1) = tempJ(1)

        ent = myacad.ActiveDocument.ModelSpace.AddLine(i, j)
        layerinfo = ent
        layerinfo.Layer = "2细线层"

        i(0) = i(0) + 27
        i(1) = a(1)
        j(0) = j(0) + 27

        ent = myacad.ActiveDocument.ModelSpace.AddLine(i, j)
        layerinfo = ent
        layerinfo.Layer = "2细线层"

        i(0) = i(0) + 22
        i(1) = a(1)
        j(0) = j(0) + 22

        ent = myacad.ActiveDocument.ModelSpace.AddLine(i, j)
        layerinfo = ent
        layerinfo.Layer = "2细线层"
        i(0) = i(0) + 37
        i(1) = a(1)
        j(0) = j(0) + 37

        ent = myacad.ActiveDocument.ModelSpace.AddLine(i, j)
        layerinfo = ent
        layerinfo.Layer = "2细线层"


        '输出合计项
        m = m - 1
        '输出标题
        k(0) = a(0)
        k(0) = k(0) + 110
        ' k(1) carries on from the last part row, so the subtotal falls in the row right after it.
        ' Its x of +146 puts the value in the total price column and the unit in the next column.
        k(1) = k(1) - 11
        ent = myacad.ActiveDocument.ModelSpace.AddText("部件成本合计", k, 5)
        layerinfo = ent
        layerinfo.Layer = "6文字层"

        '输出单价
        k(0) = k(0) + 36
        If zongjiadanwei = 1 Then
            ' The subtotal is taken from cbbjhj, not summed from the rows drawn above.
            ent = myacad.ActiveDocument.ModelSpace.AddText(cbbjhj, k, 5)
            layerinfo = ent
            layerinfo.Layer = "6文字层"
        Else
            ent = myacad.ActiveDocument.ModelSpace.AddText(Format(cbbjhj / 10000, "0.0000"), k, 5)
            layerinfo = ent
            layerinfo.Layer = "6文字层"
        End If

        k(0) = k(0) + 25
        If zongjiadanwei = 1 Then
            ent = myacad.ActiveDocument.ModelSpace.AddText("元", k, 5)
            layerinfo = ent
            layerinfo.Layer = "6文字层"
        Else
            ent = myacad.ActiveDocument.ModelSpace.AddText("万元", k, 5)
            layerinfo = ent
            layerinfo.Layer = "6文字层"
        End If


        ' Each optional row advances k(0), so x is reset to the left edge before the next one.
        k(0) = a(0)

        If Form1.CheckBox2.Checked Then
            m = m + 1

            k(0) = k(0) + 4
            k(1) = k(1) - 11
            ent = myacad.ActiveDocument.ModelSpace.AddText(m, k, 5)
            layerinfo = ent
            layerinfo.Layer = "6文字层"
            '输出标题
            k(0) = k(0) + 60
            ent = myacad.ActiveDocument.ModelSpace.AddText("加工成本", k, 5)
            layerinfo = ent
            layerinfo.Layer = "6文字层"

            '输出单价
            k(0) = k(0) + 82
            If zongjiadanwei = 1 Then
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.TextBox32.Text, k, 5)
                layerinfo = ent
                layerinfo.Layer = "6文字层"
            Else
                ent = myacad.ActiveDocument.ModelSpace.AddText(Format(Val(Form1.TextBox32.Text) / 10000, "0.0000"), k, 5)
                layerinfo = ent
                layerinfo.Layer = "6文字层"
            End If
        End If
        k(0) = a(0)


        If Form1.CheckBox3.Checked Then
            m = m + 1

            k(0) = k(0) + 4
            k(1) = k(1) - 11
            ent = myacad.ActiveDocument.ModelSpace.AddText(m, k, 5)
            layerinfo = ent
            layerinfo.Layer = "6文字层"
            '输出标题
            k(0) = k(0) + 60
            ent = myacad.ActiveDocument.ModelSpace.AddText("运输成本", k, 5)
            layerinfo = ent
            layerinfo.Layer = "6文字层"

            '输出单价
            k(0) = k(0) + 82
            If zongjiadanwei = 1 Then
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.TextBox33.Text, k, 5)
                layerinfo = ent
                layerinfo.Layer = "6文字层"
            Else
                ent = myacad.ActiveDocument.ModelSpace.AddText(Format(Val(Form1.TextBox33.Text) / 10000, "0.0000"), k, 5)
                layerinfo = ent
                layerinfo.Layer = "6文字层"
            End If
        End If

        k(0) = a(0)

        If Form1.CheckBox4.Checked Then
            m = m + 1

            k(0) = k(0) + 4
            k(1) = k(1) - 11
            ent = myacad.ActiveDocument.ModelSpace.AddText(m, k, 5)
            layerinfo = ent
            layerinfo.Layer = "6文字层"
            '输出标题
            k(0) = k(0) + 60
            ent = myacad.ActiveDocument.ModelSpace.AddText("安装成本", k, 5)
            layerinfo = ent
            layerinfo.Layer = "6文字层"

            '输出单价
            k(0) = k(0) + 82
            If zongjiadanwei = 1 Then
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.TextBox34.Text, k, 5)
                layerinfo = ent
                layerinfo.Layer = "6文字层"
            Else
                ent = myacad.ActiveDocument.ModelSpace.AddText(Format(Val(Form1.TextBox34.Text) / 10000, "0.0000"), k, 5)
                layerinfo = ent
                layerinfo.Layer = "6文字层"
            End If
        End If
        k(0) = a(0)

        If Form1.CheckBox5.Checked Then
            m = m + 1

            k(0) = k(0) + 4
            k(1) = k(1) - 11
            ent = myacad.ActiveDocument.ModelSpace.AddText(m, k, 5)
            layerinfo = ent
            layerinfo.Layer = "6文字层"
            '输出标题
            k(0) = k(0) + 60
            ent = myacad.ActiveDocument.ModelSpace.AddText("管理成本", k, 5)
            layerinfo = ent
            layerinfo.Layer = "6文字层"

            '输出单价
            k(0) = k(0) + 82
            If zongjiadanwei = 1 Then
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.TextBox17.Text, k, 5)
                layerinfo = ent
                layerinfo.Layer = "6文字层"
            Else
                ent = myacad.ActiveDocument.ModelSpace.AddText(Format(Val(Form1.TextBox17.Text) / 10000, "0.0000"), k, 5)
                layerinfo = ent
                layerinfo.Layer = "6文字层"
            End If
        End If

        k(0) = a(0)

        If Form1.CheckBox6.Checked Then
            m = m + 1

            k(0) = k(0) + 4
            k(1) = k(1) - 11
            ent = myacad.ActiveDocument.ModelSpace.AddText(m, k, 5)
            layerinfo = ent
            layerinfo.Layer = "6文字层"
            '输出标题
            k(0) = k(0) + 60
            ent = myacad.ActiveDocument.ModelSpace.AddText("其他成本", k, 5)
            layerinfo = ent
            layerinfo.Layer = "6文字层"

            '输出单价
            k(0) = k(0) + 82
            If zongjiadanwei = 1 Then
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.TextBox19.Text, k, 5)
                layerinfo = ent
                layerinfo.Layer = "6文字层"
            Else
                ent = myacad.ActiveDocument.ModelSpace.AddText(Format(Val(Form1.TextBox19.Text) / 10000, "0.0000"), k, 5)
                layerinfo = ent
                layerinfo.Layer = "6文字层"
            End If
        End If
        k(0) = a(0)

        If Form1.CheckBox7.Checked Then
            m = m + 1

            k(0) = k(0) + 4
            k(1) = k(1) - 11
            ent = myacad.ActiveDocument.ModelSpace.AddText(m, k, 5)
            layerinfo = ent
            layerinfo.Layer = "6文字层"
            '输出标题
            k(0) = k(0) + 60
            ent = myacad.ActiveDocument.ModelSpace.AddText("税费成本", k, 5)
            layerinfo = ent
            layerinfo.Layer = "6文字层"

            '输出单价
            k(0) = k(0) + 82
            If zongjiadanwei = 1 Then
                ent = myacad.ActiveDocument.ModelSpace.AddText(Form1.TextBox18.Text, k, 5)
                layerinfo = ent
                layerinfo.Layer = "6文字层"
            Else
                ent = myacad.ActiveDocument.ModelSpace.AddText(Format(Val(Form1.TextBox18.Text) / 10000, "0.0000"), k, 5)
                layerinfo = ent
                layerinfo.Layer = "6文字层"
            End If
        End If
        '输出总计项

        k(0) = a(0) + 110
        ' The grand total always goes one row below whatever row was written last, whether or not
        ' any extra costs were checked.
        k(1) = k(1) - 11
        ent = myacad.ActiveDocument.ModelSpace.AddText("总成本合计", k, 5)
        layerinfo = ent
        layerinfo.Layer = "6文字层"

        '输出单价
        k(0) = k(0) + 36
        If zongjiadanwei = 1 Then
            ' The grand total is taken from cbhj as it stands, not summed from the rows drawn
            ' here.
            ent = myacad.ActiveDocument.ModelSpace.AddText(cbhj, k, 5)
            layerinfo = ent
            layerinfo.Layer = "6文字层"
        Else
            ent = myacad.ActiveDocument.ModelSpace.AddText(Format(cbhj / 10000, "0.0000"), k, 5)
            layerinfo = ent
            layerinfo.Layer = "6文字层"
        End If

        k(0) = k(0) + 25
        If zongjiadanwei = 1 Then
            ent = myacad.ActiveDocument.ModelSpace.AddText("元", k, 5)
            layerinfo = ent
            layerinfo.Layer = "6文字层"
        Else
            ent = myacad.ActiveDocument.ModelSpace.AddText("万元", k, 5)
            layerinfo = ent
            layerinfo.Layer = "6文字层"
        End If

        ' The form is made always-on-top again now that drawing is done.
        Form1.TopMost = True
        myacad.ZoomExtents()
        myacad = Nothing      'Release object.
        Beep()

    End Sub
End Module
