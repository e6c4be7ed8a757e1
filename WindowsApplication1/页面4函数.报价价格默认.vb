' Fills DataGridView4 on Form1 with one row per entry of gzbmingcheng, then works out the totals
' shown in Form1's text boxes. For each row i, the label gzbmingcheng(i, 0, 0) picks a rule. The
' rule sets column 8 from ccqjisuan counts, column 9 from a stored variant value, and column 10 as
' their product. Rows whose column 1 is True add column 10 into bjbjhj, and some rows also build
' up the weight bjzhongliang. After the loop, weight-based costs and percentage surcharges from
' jiagecanshushezhi are added to make bjhj, and jiagexinxi is called last.
Partial Module 页面4函数
    ''' <summary>
    ''' Takes no arguments and returns nothing. All results are written straight into Form1 controls
    ''' and into the variables bjzhongliang, bjbjhj and bjhj.
    ''' </summary>
    Public Sub baojiajiagemoren()
        ' These three are not declared in this method, so they are reset here. Without the reset,
        ' a second call would add onto the previous call's totals.
        bjzhongliang = 0
        bjbjhj = 0
        bjhj = 0
        ' Resizes the grid so that row i lines up with index i of gzbmingcheng. Rows added by this
        ' resize start with empty cells until the loop fills them.
        Form1.DataGridView4.RowCount = gzbgeshu
        For i As Integer = 0 To gzbgeshu - 1
            ' Defaults for every row: column 8 is 1, and columns 9 and 10 hold the first variant's
            ' value. A row whose label matches none of the blocks below keeps these defaults and
            ' is never added to bjbjhj.
            Form1.DataGridView4.Rows(i).Cells(8).Value = 1
            Form1.DataGridView4.Rows(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
            Form1.DataGridView4.Rows(i).Cells(10).Value = gzbmingcheng(i, 1, 3)
            ' The blocks are separate Ifs, not ElseIf. Each label is a different string, so each
            ' row runs at most one block.
            If gzbmingcheng(i, 0, 0) = "本体钢构" Then
                ' Int drops the fraction of ccqguolvmianji before multiplying. Example: ccqganghao
                ' 20, area 500.7 becomes 500, bjjgbiling 110 gives 20*500*110/100/1000 = 11, which
                ' formats as "11".
                Form1.DataGridView4.Rows(i).Cells(8).Value = Format(ccqjisuan.ccqganghao * Int(ccqjisuan.ccqguolvmianji) * jiagecanshushezhi.bjjgbiling / 100 / 1000, "#.##")
                ' The weight is assigned, not added, whether or not column 1 is checked. So a
                ' later 钢梯平台 row builds on this row's value.
                bjzhongliang = Form1.DataGridView4.Rows(i).Cells(8).Value
                Form1.DataGridView4.Rows(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                ' Int cuts the product down to a whole number. Example: 11 * 1234.5 = 13579.5 is
                ' stored as 13579.
                Form1.DataGridView4.Rows(i).Cells(10).Value = Int(Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value)
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If gzbmingcheng(i, 0, 0) = "滤袋" Then
                ' The row's label is set from ccqlvliaoguige. The loop then looks through variants
                ' 1 to gzbmingcheng(i, 0, 1) for a label that matches exactly. If none matches, or
                ' the count is 0, the row keeps its defaults and adds nothing.
                Form1.DataGridView4.Rows(i).Cells(3).Value = ccqjisuan.ccqlvliaoguige
                For j As Integer = 1 To gzbmingcheng(i, 0, 1)
                    If Form1.DataGridView4.Rows(i).Cells(3).Value = gzbmingcheng(i, j, 0) Then
                        Form1.DataGridView4.Rows(i).Cells(8).Value = ccqjisuan.ccqlvdaishuliang * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                        ' The matched variant's value is scaled by ccqdantiaolvdaimianji and cut
                        ' to a whole number before it is multiplied by the count in column 8.
                        Form1.DataGridView4.Rows(i).Cells(9).Value = Int(gzbmingcheng(i, j, 3) * ccqjisuan.ccqdantiaolvdaimianji)
                        Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                        If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                            bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                        End If
                        ' Stops at the first matching variant, so if two variants share a label,
                        ' the earlier one wins.
                        Exit For
                    End If
                Next
            End If
            If gzbmingcheng(i, 0, 0) = "袋笼" Then
                ' Uses the same count as the 滤袋 row, but there is no variant search: column 9
                ' always uses variant 1.
                Form1.DataGridView4.Rows(i).Cells(8).Value = ccqjisuan.ccqlvdaishuliang * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                ' \ has lower precedence than *, so this is (value * ccqlvdaichangdu) \ 1000. Both
                ' operands are rounded to whole numbers and then divided as integers. Example: 30
                ' * 6000 = 180000, and 180000 \ 1000 = 180.
                Form1.DataGridView4.Rows(i).Cells(9).Value = Int(gzbmingcheng(i, 1, 3) * ccqjisuan.ccqlvdaichangdu \ 1000)
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If gzbmingcheng(i, 0, 0) = "脉冲阀" Then
                ' The search text is ccqmianchongfguige with "寸 直角" appended. A variant label must
                ' equal this whole string exactly to be picked.
                Form1.DataGridView4.Rows(i).Cells(3).Value = ccqjisuan.ccqmianchongfguige & "寸 直角"
                For j As Integer = 1 To gzbmingcheng(i, 0, 1)
                    If Form1.DataGridView4.Rows(i).Cells(3).Value = gzbmingcheng(i, j, 0) Then
                        Form1.DataGridView4.Rows(i).Cells(8).Value = ccqjisuan.ccqmianchongfshuliang * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                        Form1.DataGridView4.Rows(i).Cells(9).Value = gzbmingcheng(i, j, 3)
                        Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                        If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                            bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                        End If
                        Exit For
                    End If
                Next
            End If
            If gzbmingcheng(i, 0, 0) = "汽缸" Then
                ' The count is ccqshangxiangtishuliang times ccqlieshu, and the value always comes
                ' from variant 1.
                Form1.DataGridView4.Rows(i).Cells(8).Value = ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                Form1.DataGridView4.Rows(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If gzbmingcheng(i, 0, 0) = "储气箱" Then
                ' ccqlvdaishuliang 32, 64, 96 and 128 pick variants 1 to 4 directly. Any other
                ' value leaves column 3 as it was, so the search below may find no match.
                If ccqjisuan.ccqlvdaishuliang = 32 Then
                    Form1.DataGridView4.Rows(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                End If
                If ccqjisuan.ccqlvdaishuliang = 64 Then
                    Form1.DataGridView4.Rows(i).Cells(3).Value = gzbmingcheng(i, 2, 0)
                End If
                If ccqjisuan.ccqlvdaishuliang = 96 Then
                    Form1.DataGridView4.Rows(i).Cells(3).Value = gzbmingcheng(i, 3, 0)
                End If
                If ccqjisuan.ccqlvdaishuliang = 128 Then
                    Form1.DataGridView4.Rows(i).Cells(3).Value = gzbmingcheng(i, 4, 0)
                End If
                For j As Integer = 1 To gzbmingcheng(i, 0, 1)
                    If Form1.DataGridView4.Rows(i).Cells(3).Value = gzbmingcheng(i, j, 0) Then
                        ' The count is 2 when ccqlvdaishuliang is 96 or 128, and 1 otherwise.
                        If ccqjisuan.ccqlvdaishuliang = 96 Or ccqjisuan.ccqlvdaishuliang = 128 Then
                            Form1.DataGridView4.Rows(i).Cells(8).Value = 2
                        Else
                            Form1.DataGridView4.Rows(i).Cells(8).Value = 1
                        End If
                        Form1.DataGridView4.Rows(i).Cells(9).Value = gzbmingcheng(i, j, 3)
                        Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                        If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                            bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                        End If
                        Exit For
                    End If
                Next
            End If
            If gzbmingcheng(i, 0, 0) = "气路管件" Then
                ' The count is fixed at 1. Instead, the value in column 9 carries the scaling by
                ' ccqshangxiangtishuliang * ccqlieshu.
                Form1.DataGridView4.Rows(i).Cells(8).Value = 1
                Form1.DataGridView4.Rows(i).Cells(9).Value = gzbmingcheng(i, 1, 3) * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If gzbmingcheng(i, 0, 0) = "振打电机" Then
                ' When ccqhuidoushul is 0 or less, the count becomes 0 and column 1 is cleared.
                ' The check below then fails, so nothing is added, and the row also shows as
                ' unchecked in the grid.
                If ccqjisuan.ccqhuidoushul > 0 Then
                    Form1.DataGridView4.Rows(i).Cells(8).Value = ccqjisuan.ccqhuidoushul
                Else
                    Form1.DataGridView4.Rows(i).Cells(8).Value = 0
                    Form1.DataGridView4.Rows(i).Cells(1).Value = 0
                End If
                Form1.DataGridView4.Rows(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If gzbmingcheng(i, 0, 0) = "热电阻" Then
                ' Fixed count of 1 at the value of variant 1. The two blocks that follow use the
                ' same rule.
                Form1.DataGridView4.Rows(i).Cells(8).Value = 1
                Form1.DataGridView4.Rows(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If gzbmingcheng(i, 0, 0) = "差压变送器" Then
                Form1.DataGridView4.Rows(i).Cells(8).Value = 1
                Form1.DataGridView4.Rows(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If gzbmingcheng(i, 0, 0) = "压力变送器" Then
                Form1.DataGridView4.Rows(i).Cells(8).Value = 1
                Form1.DataGridView4.Rows(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If gzbmingcheng(i, 0, 0) = "料位计" Then
                ' Same zero-count rule as the 振打电机 row: with no positive ccqhuidoushul, the row is
                ' unchecked and left out of the sum.
                If ccqjisuan.ccqhuidoushul > 0 Then
                    Form1.DataGridView4.Rows(i).Cells(8).Value = ccqjisuan.ccqhuidoushul
                Else
                    Form1.DataGridView4.Rows(i).Cells(8).Value = 0
                    Form1.DataGridView4.Rows(i).Cells(1).Value = 0
                End If
                Form1.DataGridView4.Rows(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If gzbmingcheng(i, 0, 0) = "双层翻板阀" Then
                ' Count follows ccqhuidoushul. The same rule is repeated for the next two labels.
                If ccqjisuan.ccqhuidoushul > 0 Then
                    Form1.DataGridView4.Rows(i).Cells(8).Value = ccqjisuan.ccqhuidoushul
                Else
                    Form1.DataGridView4.Rows(i).Cells(8).Value = 0
                    Form1.DataGridView4.Rows(i).Cells(1).Value = 0
                End If
                Form1.DataGridView4.Rows(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If gzbmingcheng(i, 0, 0) = "手动插板阀" Then
                If ccqjisuan.ccqhuidoushul > 0 Then
                    Form1.DataGridView4.Rows(i).Cells(8).Value = ccqjisuan.ccqhuidoushul
                Else
                    Form1.DataGridView4.Rows(i).Cells(8).Value = 0
                    Form1.DataGridView4.Rows(i).Cells(1).Value = 0
                End If
                Form1.DataGridView4.Rows(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If gzbmingcheng(i, 0, 0) = "电动卸灰阀" Then
                If ccqjisuan.ccqhuidoushul > 0 Then
                    Form1.DataGridView4.Rows(i).Cells(8).Value = ccqjisuan.ccqhuidoushul
                Else
                    Form1.DataGridView4.Rows(i).Cells(8).Value = 0
                    Form1.DataGridView4.Rows(i).Cells(1).Value = 0
                End If
                Form1.DataGridView4.Rows(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If gzbmingcheng(i, 0, 0) = "螺旋输送机" Then
                ' Unlike 储气箱, the values 32 and 64 both map to variant 1, and 96 and 128 map to
                ' variants 2 and 3.
                If ccqjisuan.ccqlvdaishuliang = 32 Then
                    Form1.DataGridView4.Rows(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                End If
                If ccqjisuan.ccqlvdaishuliang = 64 Then
                    Form1.DataGridView4.Rows(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                End If
                If ccqjisuan.ccqlvdaishuliang = 96 Then
                    Form1.DataGridView4.Rows(i).Cells(3).Value = gzbmingcheng(i, 2, 0)
                End If
                If ccqjisuan.ccqlvdaishuliang = 128 Then
                    Form1.DataGridView4.Rows(i).Cells(3).Value = gzbmingcheng(i, 3, 0)
                End If
                For j As Integer = 1 To gzbmingcheng(i, 0, 1)
                    If Form1.DataGridView4.Rows(i).Cells(3).Value = gzbmingcheng(i, j, 0) Then
                        ' The count is ccqlieshu only when ccqhuidouleixing is True. Otherwise the
                        ' row is zeroed and unchecked, so it adds nothing.
                        If ccqjisuan.ccqhuidouleixing = True Then
                            Form1.DataGridView4.Rows(i).Cells(8).Value = ccqjisuan.ccqlieshu
                        Else
                            Form1.DataGridView4.Rows(i).Cells(8).Value = 0
                            Form1.DataGridView4.Rows(i).Cells(1).Value = 0
                        End If
                        ' The matched value is scaled by ccqshangxiangtishuliang, so column 10 =
                        ' ccqlieshu * value * ccqshangxiangtishuliang.
                        Form1.DataGridView4.Rows(i).Cells(9).Value = gzbmingcheng(i, j, 3) * ccqjisuan.ccqshangxiangtishuliang
                        Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                        If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                            bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                        End If
                        Exit For
                    End If
                Next
            End If
            If gzbmingcheng(i, 0, 0) = "电控" Then
                ' Same fixed-count rule as the 气路管件 row, with the value scaled by
                ' ccqshangxiangtishuliang * ccqlieshu. The next two labels do the same.
                Form1.DataGridView4.Rows(i).Cells(8).Value = 1
                Form1.DataGridView4.Rows(i).Cells(9).Value = gzbmingcheng(i, 1, 3) * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If gzbmingcheng(i, 0, 0) = "电缆桥架" Then
                Form1.DataGridView4.Rows(i).Cells(8).Value = 1
                Form1.DataGridView4.Rows(i).Cells(9).Value = gzbmingcheng(i, 1, 3) * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If gzbmingcheng(i, 0, 0) = "检修照明" Then
                Form1.DataGridView4.Rows(i).Cells(8).Value = 1
                Form1.DataGridView4.Rows(i).Cells(9).Value = gzbmingcheng(i, 1, 3) * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
            If gzbmingcheng(i, 0, 0) = "钢梯平台" Then
                ' Takes 8% of whatever bjzhongliang holds when this row is reached, so the result
                ' depends on row order. Example: a weight of 11 gives "0.88". If the row comes
                ' before 本体钢构, it gets 0.
                Form1.DataGridView4.Rows(i).Cells(8).Value = Format(bjzhongliang * 0.08, "0.00")
                Form1.DataGridView4.Rows(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                    ' When checked, this row's weight is added to the total, so the totals below
                    ' include it.
                    bjzhongliang += Form1.DataGridView4.Rows(i).Cells(8).Value
                End If
            End If
            If gzbmingcheng(i, 0, 0) = "出口管道" Then
                ' Traced with chufengkouzhijin = 1000: π*1000*30000*7.85*4/1e9 ≈ 2.96, which
                ' formats as "3.0".
                Form1.DataGridView4.Rows(i).Cells(8).Value = Format(Math.PI * chufengkouzhijin * 30000 * 7.85 * 4 / 1000000000, "0.0")
                Form1.DataGridView4.Rows(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                    bjzhongliang += Form1.DataGridView4.Rows(i).Cells(8).Value
                End If
            End If
            If gzbmingcheng(i, 0, 0) = "风机电机" Then
                Form1.DataGridView4.Rows(i).Cells(8).Value = 1
                ' The count is 1, and the value is variant 1 times xitonggonglv, cut to a whole
                ' number.
                Form1.DataGridView4.Rows(i).Cells(9).Value = Int(gzbmingcheng(i, 1, 3) * xitonggonglv)
                Form1.DataGridView4.Rows(i).Cells(10).Value = Form1.DataGridView4.Rows(i).Cells(8).Value * Form1.DataGridView4.Rows(i).Cells(9).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
                End If
            End If
        Next
        ' bjbjhj is the sum of column 10 over checked rows only. It is shown divided by 10000, so
        ' 1234567 displays as 123.4567.
        Form1.TextBox40.Text = bjbjhj / 10000
        Form1.TextBox39.Text = Format(bjzhongliang * 1.05, "#.##")
        Form1.TextBox37.Text = jiagecanshushezhi.bjjiagong
        ' Reads the rate back from TextBox37, which was just set, and multiplies it by the
        ' 1.05-scaled weight shown in TextBox39. Example: a weight of 11.88 and a rate of 3000
        ' give Int(12.474*3000) = 37422.
        Form1.TextBox25.Text = Int(bjzhongliang * 1.05 * Form1.TextBox37.Text)
        Form1.TextBox38.Text = Format(bjzhongliang * 1.1, "#.##")
        Form1.TextBox35.Text = jiagecanshushezhi.bjyunshu
        ' Transport cost is the 1.1-scaled weight shown in TextBox38 times the rate.
        Form1.TextBox23.Text = Int(bjzhongliang * 1.1 * Form1.TextBox35.Text)
        Form1.TextBox36.Text = Format(bjzhongliang * 1.06, "#.##")
        Form1.TextBox28.Text = jiagecanshushezhi.bjanzhuang
        ' Installation cost is the 1.06-scaled weight shown in TextBox36 times the rate.
        Form1.TextBox22.Text = Int(bjzhongliang * 1.06 * Form1.TextBox28.Text)
        ' The running total starts from the checked-row sum. Each of the three weight costs is
        ' added only if its check box is ticked.
        bjhj = bjbjhj
        If Form1.CheckBox9.Checked Then
            bjhj += Form1.TextBox25.Text
        End If
        If Form1.CheckBox13.Checked Then
            bjhj += Form1.TextBox23.Text
        End If
        If Form1.CheckBox12.Checked Then
            bjhj += Form1.TextBox22.Text
        End If
        ' The three percentages are worked out before any of them is added, so none of them
        ' compounds on another. Example: bjhj 100000 with bjguanli 5 gives 5000, whatever the
        ' other boxes add.
        Form1.TextBox27.Text = Int(bjhj * jiagecanshushezhi.bjguanli / 100)
        Form1.TextBox26.Text = Int(bjhj * jiagecanshushezhi.bjqita / 100)
        Form1.TextBox24.Text = Int(bjhj * jiagecanshushezhi.bjshuifei / 100)
        ' Each percentage surcharge enters the final total only if its check box is ticked. The
        ' text boxes show the amounts either way.
        If Form1.CheckBox11.Checked Then
            bjhj += Form1.TextBox27.Text
        End If
        If Form1.CheckBox10.Checked Then
            bjhj += Form1.TextBox26.Text
        End If
        If Form1.CheckBox8.Checked Then
            bjhj += Form1.TextBox24.Text
        End If
        ' The final total is shown divided by 10000, the same way as TextBox40.
        Form1.TextBox21.Text = bjhj / 10000
        ' Called last, so it sees every grid cell and text box already filled by this pass.
        jiagexinxi()
    End Sub


End Module
