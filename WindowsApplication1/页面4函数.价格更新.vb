' Recomputes the line amounts and totals in the price grid Form1.DataGridView4. The routine walks
' each grid row and picks a rule from the row's category name in 变量定义.gzbmingcheng. It writes two
' products per row, column 5 × 6 into column 7 and column 8 × 9 into column 10, and adds them to
' shared totals in 变量定义 when the row's column-1 box is ticked. It then adds optional amounts from
' checked form boxes, shows the results divided by 10000 in text boxes, and calls jiagexinxi last.
' The six totals are zeroed at the start, so each call rebuilds them from the grid instead of
' adding to earlier results.
Partial Module 页面4函数

    ''' <summary>
    ''' Calling this twice gives the same totals, because all six are zeroed before the loop. Its
    ''' inputs are the grid and form controls only. Its outputs are grid columns 7 and 10, the
    ''' totals in 变量定义, and the text boxes.
    ''' </summary>
    Public Sub jiagegengxin()
        '更新设备价格
        变量定义.cbzhongliang = 0
        变量定义.bjzhongliang = 0
        变量定义.cbbjhj = 0
        变量定义.bjbjhj = 0
        变量定义.cbhj = 0
        变量定义.bjhj = 0
        ' Row count is forced to gzbgeshu so that grid row i lines up with entry i of
        ' gzbmingcheng, since the loop indexes both with the same i. Rows past this count are
        ' removed from the end of the grid.
        Form1.DataGridView4.RowCount = 变量定义.gzbgeshu

        ' Each row is tested against every category name with separate If blocks, not ElseIf, and
        ' the names all differ, so at most one block runs per row. A row whose name matches none
        ' keeps its old column 7 and 10 values and adds nothing to any total.
        For i = 0 To 变量定义.gzbgeshu - 1
            ' The weight totals are assigned here from this row's columns 5 and 8, not added to,
            ' and this happens whether or not the row is ticked. The later 钢梯平台 and 出口管道 blocks
            ' add on top of that value, so the final weights depend on row order.
            If 变量定义.gzbmingcheng(i, 0, 0) = "本体钢构" Then
                变量定义.cbzhongliang = Form1.DataGridView4.Rows(i).Cells(5).Value
                ' Only this category truncates its products with Int, which rounds down. For
                ' example, 2.5 × 8600 = 21500 is kept, but 1.25 × 7 = 8.75 becomes 8. The other
                ' categories keep fractions.
                Form1.DataGridView4.Rows(i).Cells(7).Value = Int(Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value)
                变量定义.bjzhongliang = Form1.DataGridView4.Rows(i).Cells(8).Value
                Form1.DataGridView4.Rows(i).Cells(10).Value = Int(Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value)
                ' Column 1 is the row's tick box. Columns 7 and 10 are recomputed for unticked
                ' rows too, so the grid always shows current line amounts, but only ticked rows
                ' count toward cbbjhj and bjbjhj.
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                    变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If

            ' For 滤袋, the amounts are computed only when column 3 equals one of the variant names
            ' gzbmingcheng(i, 1..n, 0), where n is stored in gzbmingcheng(i, 0, 1). For example,
            ' with n = 2 and variants "A" and "B", a column 3 value of "B" matches at k = 2. A
            ' value of "C" matches nothing, so the row's amounts stay as they were and it is not
            ' totalled.
            If 变量定义.gzbmingcheng(i, 0, 0) = "滤袋" Then
                ' If n is 0 the loop body never runs, and the row is skipped in the same way as an
                ' unmatched model.
                For k As Integer = 1 To 变量定义.gzbmingcheng(i, 0, 1)
                    If Form1.DataGridView4.Rows(i).Cells(3).Value = 变量定义.gzbmingcheng(i, k, 0) Then
                        Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                        Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                        If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                            变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                            变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
                        End If
                        ' Exit For stops at the first matching variant, so the row is totalled at
                        ' most once even if its variant list repeats a name.
                        Exit For
                    End If
                Next
            End If

            ' 袋笼 and the other plain categories have no variant check. Their products are always
            ' written, and they are added to the totals when the row is ticked.
            If 变量定义.gzbmingcheng(i, 0, 0) = "袋笼" Then
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                    变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            ' 脉冲阀 uses the same first-match variant check as 滤袋, so an unlisted model in column 3
            ' leaves the row untouched.
            If 变量定义.gzbmingcheng(i, 0, 0) = "脉冲阀" Then
                For k As Integer = 1 To 变量定义.gzbmingcheng(i, 0, 1)
                    If Form1.DataGridView4.Rows(i).Cells(3).Value = 变量定义.gzbmingcheng(i, k, 0) Then
                        Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                        Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                        If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                            变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                            变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
                        End If
                        Exit For
                    End If
                Next
            End If

            If 变量定义.gzbmingcheng(i, 0, 0) = "汽缸" Then
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                    变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If

            ' 储气箱 also needs column 3 to match one of its listed variants before anything is
            ' computed or totalled.
            If 变量定义.gzbmingcheng(i, 0, 0) = "储气箱" Then
                For k As Integer = 1 To 变量定义.gzbmingcheng(i, 0, 1)
                    If Form1.DataGridView4.Rows(i).Cells(3).Value = 变量定义.gzbmingcheng(i, k, 0) Then
                        Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                        Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                        If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                            变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                            变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
                        End If
                        Exit For
                    End If
                Next
            End If


            If 变量定义.gzbmingcheng(i, 0, 0) = "气路管件" Then
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                    变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If

            If 变量定义.gzbmingcheng(i, 0, 0) = "振打电机" Then
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                    变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If 变量定义.gzbmingcheng(i, 0, 0) = "热电阻" Then
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                    变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If 变量定义.gzbmingcheng(i, 0, 0) = "差压变送器" Then
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                    变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If 变量定义.gzbmingcheng(i, 0, 0) = "压力变送器" Then
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                    变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If 变量定义.gzbmingcheng(i, 0, 0) = "料位计" Then
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                    变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If 变量定义.gzbmingcheng(i, 0, 0) = "双层翻板阀" Then
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                    变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If 变量定义.gzbmingcheng(i, 0, 0) = "手动插板阀" Then
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                    变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If

            If 变量定义.gzbmingcheng(i, 0, 0) = "电动卸灰阀" Then
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                    变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If

            ' 螺旋输送机 is the last of the four categories with a variant check. Every category after
            ' it computes its amounts unconditionally.
            If 变量定义.gzbmingcheng(i, 0, 0) = "螺旋输送机" Then
                For k As Integer = 1 To 变量定义.gzbmingcheng(i, 0, 1)
                    If Form1.DataGridView4.Rows(i).Cells(3).Value = 变量定义.gzbmingcheng(i, k, 0) Then
                        Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                        Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                        If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                            变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                            变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
                        End If
                        Exit For
                    End If
                Next
            End If
            If 变量定义.gzbmingcheng(i, 0, 0) = "电控" Then
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                Dim xuanzhong As Boolean
                xuanzhong = Form1.DataGridView4.Rows(i).Cells(1).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                    变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If 变量定义.gzbmingcheng(i, 0, 0) = "电缆桥架" Then
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                    变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If 变量定义.gzbmingcheng(i, 0, 0) = "检修照明" Then
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                    变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            ' Only 钢梯平台 and 出口管道 also add their columns 5 and 8 to the weight totals, and only
            ' when ticked. For example, 本体钢构 sets cbzhongliang to 12000, and a ticked 钢梯平台 row
            ' with column 5 = 800 then brings it to 12800, provided the 本体钢构 row comes earlier in
            ' the grid.
            If 变量定义.gzbmingcheng(i, 0, 0) = "钢梯平台" Then
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                    变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
                    变量定义.cbzhongliang = 变量定义.cbzhongliang + Form1.DataGridView4.Rows(i).Cells(5).Value
                    变量定义.bjzhongliang = 变量定义.bjzhongliang + Form1.DataGridView4.Rows(i).Cells(8).Value
                End If
            End If

            ' Handled like 钢梯平台: both amounts go to the money totals and both weights go to the
            ' weight totals when ticked.
            If 变量定义.gzbmingcheng(i, 0, 0) = "出口管道" Then
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                    变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
                    变量定义.cbzhongliang = 变量定义.cbzhongliang + Form1.DataGridView4.Rows(i).Cells(5).Value
                    变量定义.bjzhongliang = 变量定义.bjzhongliang + Form1.DataGridView4.Rows(i).Cells(8).Value
                End If
            End If
            If 变量定义.gzbmingcheng(i, 0, 0) = "风机电机" Then
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                ' Each of these two single-line Ifs tests the tick box separately. Together they
                ' act like one block that adds column 7 to cbbjhj and column 10 to bjbjhj.
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then 变量定义.cbbjhj = 变量定义.cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then 变量定义.bjbjhj = 变量定义.bjbjhj + Form1.DataGridView4.Rows(i).Cells(10).Value
            End If
        Next

        ' TextBox13 shows only the ticked-row total, before any optional extras, in units of ten
        ' thousand. For example, cbbjhj = 215000 displays as 21.5.
        Form1.TextBox13.Text = 变量定义.cbbjhj / 10000
        变量定义.cbhj = 变量定义.cbbjhj
        ' Each checked box adds the number in its paired text box to cbhj. Val reads the leading
        ' number and returns 0 for text that does not start with one, so a blank box adds nothing
        ' instead of raising an error. These text boxes are in the same units as the grid totals,
        ' not in ten thousands.
        If Form1.CheckBox2.Checked = True Then 变量定义.cbhj = 变量定义.cbhj + Val(Form1.TextBox32.Text)
        If Form1.CheckBox3.Checked = True Then 变量定义.cbhj = 变量定义.cbhj + Val(Form1.TextBox33.Text)
        If Form1.CheckBox4.Checked = True Then 变量定义.cbhj = 变量定义.cbhj + Val(Form1.TextBox34.Text)
        If Form1.CheckBox5.Checked = True Then 变量定义.cbhj = 变量定义.cbhj + Val(Form1.TextBox17.Text)
        If Form1.CheckBox6.Checked = True Then 变量定义.cbhj = 变量定义.cbhj + Val(Form1.TextBox19.Text)
        If Form1.CheckBox7.Checked = True Then 变量定义.cbhj = 变量定义.cbhj + Val(Form1.TextBox18.Text)
        ' Worked example: with cbbjhj = 500000 and only CheckBox2 checked, TextBox32 holding
        ' "20000" gives cbhj = 520000, displayed as 52.
        Form1.TextBox20.Text = 变量定义.cbhj / 10000
        ' The bjbjhj side repeats the same steps with its own totals and checkbox-to-text-box
        ' pairs. The pairs are not in numeric order: CheckBox9 goes with TextBox25, and CheckBox8
        ' goes with TextBox24.
        Form1.TextBox40.Text = 变量定义.bjbjhj / 10000
        变量定义.bjhj = 变量定义.bjbjhj
        If Form1.CheckBox9.Checked = True Then 变量定义.bjhj = 变量定义.bjhj + Val(Form1.TextBox25.Text)
        If Form1.CheckBox13.Checked = True Then 变量定义.bjhj = 变量定义.bjhj + Val(Form1.TextBox23.Text)
        If Form1.CheckBox12.Checked = True Then 变量定义.bjhj = 变量定义.bjhj + Val(Form1.TextBox22.Text)
        If Form1.CheckBox11.Checked = True Then 变量定义.bjhj = 变量定义.bjhj + Val(Form1.TextBox27.Text)
        If Form1.CheckBox10.Checked = True Then 变量定义.bjhj = 变量定义.bjhj + Val(Form1.TextBox26.Text)
        If Form1.CheckBox8.Checked = True Then 变量定义.bjhj = 变量定义.bjhj + Val(Form1.TextBox24.Text)
        ' TextBox21 shows bjhj in ten thousands, just as TextBox20 does for cbhj.
        Form1.TextBox21.Text = 变量定义.bjhj / 10000
        ' jiagexinxi is called only after all six totals and the text boxes are updated, so it
        ' sees this run's values.
        jiagexinxi()

    End Sub

End Module
