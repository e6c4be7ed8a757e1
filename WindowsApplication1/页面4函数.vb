' Builds a two-sided price sheet in DataGridView4 from the parts table gzbmingcheng, then turns
' the sheet's totals into the price and summary textboxes on Form1. Each table entry i becomes one
' grid row: columns 5–7 hold quantity, unit price and line total for the cb side, and columns 8–10
' hold the same for the bj side. Sizes and counts come from ccqjisuan, and rates and percentages
' come from jiagecanshushezhi. Only rows whose check cell (column 1) equals True are summed into
' cbbjhj and bjbjhj. The weights cbzhongliang and bjzhongliang gathered on the way drive the
' processing, freight and installation charges computed after the loop, and jiagexinxi is called
' last.
Partial Module 页面4函数
    ''' <summary>
    ''' Rebuilds the whole grid on every call, so values typed into rows by hand are lost. In
    ''' gzbmingcheng(i, j, k), (i, 0, 0) is the row's category name and (i, 0, 1) is the number of
    ''' options. For option j from 1 upward, k = 0 holds its name, k = 1 goes to column 4, k = 2 is
    ''' the cb unit price, k = 3 is the bj unit price, and k = 4 goes to column 11.
    ''' </summary>
    Public Sub jiagejisuan()
        ' All six running totals are module-level, so they are zeroed here first. Without this, a
        ' second call would add onto the previous pass's sums and weights.
        cbzhongliang = 0
        bjzhongliang = 0
        cbbjhj = 0
        bjbjhj = 0
        cbhj = 0
        bjhj = 0
        ' Clearing before setting RowCount leaves exactly gzbgeshu fresh rows. No cell, check mark
        ' or column-12 text from an earlier pass survives.
        Form1.DataGridView4.Rows.Clear()
        Form1.DataGridView4.RowCount = gzbgeshu
        Dim gzbjishuqi As Integer = 0
        ' The counter is fixed at 0, so the loop always covers rows 0 to gzbgeshu - 1, one grid
        ' row per table entry and in table order. That order matters for the weight-based rows
        ' further down.
        For i = gzbjishuqi To gzbgeshu - 1
            ' Column 0 is a 1-based serial number. Columns 2 to 11 are first filled from option 1
            ' as a fallback, so a category that no Select below matches still shows a row. That
            ' row gets quantity 1 and a line total equal to the unit price, but with no check
            ' value set it is never added to the totals.
            Form1.DataGridView4.Rows.Item(i).Cells(0).Value = i + 1
            Form1.DataGridView4.Rows.Item(i).Cells(2).Value = gzbmingcheng(i, 0, 0)
            Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
            Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, 1, 1)
            ' With quantity 1, the defaults copy the unit price straight into the total columns 7
            ' and 10. Each case below overwrites quantity, unit and total for the row it matches.
            Form1.DataGridView4.Rows.Item(i).Cells(5).Value = 1
            Form1.DataGridView4.Rows.Item(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
            Form1.DataGridView4.Rows.Item(i).Cells(7).Value = gzbmingcheng(i, 1, 2)
            Form1.DataGridView4.Rows.Item(i).Cells(8).Value = 1
            Form1.DataGridView4.Rows.Item(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
            Form1.DataGridView4.Rows.Item(i).Cells(10).Value = gzbmingcheng(i, 1, 3)
            Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, 1, 4)
            ' Each category has its own single-case Select, and every row passes through all of
            ' them. Since the case strings are all different, at most one block changes a given
            ' row.
            Select Case gzbmingcheng(i, 0, 0)
                Case "本体钢构"
                    ' The spec shown is the model from ccqjisuan rather than the table text.
                    ' Column 4 is written again with the same option-1 value the defaults already
                    ' put there.
                    Form1.DataGridView4.Rows.Item(i).Cells(3).Value = ccqjisuan.ccqxinghao
                    Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True
                    Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, 1, 1)
                    ' Weight is ccqganghao × the whole part of ccqguolvmianji ÷ 1000, formatted to
                    ' at most two decimals. For example, ccqganghao 25 and ccqguolvmianji 1200.7
                    ' give 25 × 1200 ÷ 1000 = 30. The cell holds the formatted text, not a number.
                    Form1.DataGridView4.Rows.Item(i).Cells(5).Value = Format(ccqjisuan.ccqganghao * Int(ccqjisuan.ccqguolvmianji) / 1000, "#.##")
                    ' This is a plain assignment, not an addition. If another row had already
                    ' added weight to cbzhongliang, this row resets it, so the result depends on
                    ' this row coming first in the table.
                    cbzhongliang = Form1.DataGridView4.Rows.Item(i).Cells(5).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                    ' The weight text is converted back to a number for the multiplication, and
                    ' Int drops the fraction. A weight of 30 at a unit price of 8450.6 per weight
                    ' gives Int(253518) = 253518.
                    Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Int(Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value)
                    ' The bj weight is the same product scaled by the percentage bjjgbiling. With
                    ' the figures above and bjjgbiling 110, the result is 30 × 110 ÷ 100 = 33.
                    Form1.DataGridView4.Rows.Item(i).Cells(8).Value = Format(ccqjisuan.ccqganghao * Int(ccqjisuan.ccqguolvmianji) * jiagecanshushezhi.bjjgbiling / 100 / 1000, "#.##")
                    bjzhongliang = Form1.DataGridView4.Rows.Item(i).Cells(8).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                    Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Int(Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value)
                    Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, 1, 4)
                    ' Column 1 was set to True three lines earlier, so both totals always take
                    ' this row.
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
            End Select
            Select Case gzbmingcheng(i, 0, 0)
                Case "滤袋"
                    ' The filter spec from ccqjisuan must match an option name exactly, because
                    ' the loop below compares the cell text with each option's name.
                    Form1.DataGridView4.Rows.Item(i).Cells(3).Value = ccqjisuan.ccqlvliaoguige
                    ' Options are scanned from 1 to the count held in (i, 0, 1). If none matches,
                    ' the row keeps the option-1 defaults with the new spec text, column 1 stays
                    ' unset, and nothing is added.
                    For j As Integer = 1 To gzbmingcheng(i, 0, 1)
                        If Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, j, 0) Then
                            Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True
                            Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, j, 1)
                            Form1.DataGridView4.Rows.Item(i).Cells(5).Value = ccqjisuan.ccqlvdaishuliang * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                            ' The option's price is per unit of ccqdantiaolvdaimianji, and Int
                            ' drops the fraction. A price of 18.5 and an area of 3.2 give
                            ' Int(59.2) = 59, so 192 pieces come to 11328.
                            Form1.DataGridView4.Rows.Item(i).Cells(6).Value = Int(gzbmingcheng(i, j, 2) * ccqjisuan.ccqdantiaolvdaimianji)
                            Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value
                            Form1.DataGridView4.Rows.Item(i).Cells(8).Value = ccqjisuan.ccqlvdaishuliang * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                            Form1.DataGridView4.Rows.Item(i).Cells(9).Value = Int(gzbmingcheng(i, j, 3) * ccqjisuan.ccqdantiaolvdaimianji)
                            Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value
                            Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, j, 4)
                            ' Column 12 shows the size as diameter and length, taken as they stand
                            ' from ccqlvdaizhijing and ccqlvdaichangdu.
                            Form1.DataGridView4.Rows.Item(i).Cells(12).Value = "Ф" & ccqjisuan.ccqlvdaizhijing & "×" & ccqjisuan.ccqlvdaichangdu
                            If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                            If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
                            ' Only the first option with a matching name is used, so duplicate
                            ' option names after it are never reached.
                            Exit For
                        End If
                    Next
            End Select
            Select Case gzbmingcheng(i, 0, 0)
                Case "袋笼"
                    Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True
                    ' Always option 1. There is no option loop here, so the check mark is set even
                    ' though no spec is looked up.
                    Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                    Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, 1, 1)
                    Form1.DataGridView4.Rows.Item(i).Cells(5).Value = ccqjisuan.ccqlvdaishuliang * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                    ' In VB, * binds tighter than \, so the product is formed first and then
                    ' integer-divided by 1000. A price of 12.5 and a length of 6000 give 75000 \
                    ' 1000 = 75. Int then has no fraction left to drop.
                    Form1.DataGridView4.Rows.Item(i).Cells(6).Value = Int(gzbmingcheng(i, 1, 2) * ccqjisuan.ccqlvdaichangdu \ 1000)
                    Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(8).Value = ccqjisuan.ccqlvdaishuliang * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                    Form1.DataGridView4.Rows.Item(i).Cells(9).Value = Int(gzbmingcheng(i, 1, 3) * ccqjisuan.ccqlvdaichangdu \ 1000)
                    Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, 1, 4)
                    ' The + additions bind tighter than &, so each size is summed as a number
                    ' before it is joined into the text. The offsets come from the module-level
                    ' ccqdailongxiangduizhijing and ccqdailongxiangduichangdu.
                    Form1.DataGridView4.Rows.Item(i).Cells(12).Value = "Ф" & ccqjisuan.ccqlvdaizhijing + ccqdailongxiangduizhijing & "×" & ccqjisuan.ccqlvdaichangdu + ccqdailongxiangduichangdu
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
            End Select
            Select Case gzbmingcheng(i, 0, 0)
                Case "脉冲阀"
                    ' The option name to look for is built from ccqmianchongfguige plus a fixed
                    ' suffix. A table option is chosen only when its name equals this built text
                    ' exactly.
                    Form1.DataGridView4.Rows.Item(i).Cells(3).Value = ccqjisuan.ccqmianchongfguige & "寸 直角"
                    For j As Integer = 1 To gzbmingcheng(i, 0, 1)
                        If Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, j, 0) Then
                            Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True
                            Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, j, 1)
                            ' The count uses ccqmianchongfshuliang in place of the bag count,
                            ' scaled by ccqshangxiangtishuliang × ccqlieshu. Unit prices are taken
                            ' unscaled from the matched option.
                            Form1.DataGridView4.Rows.Item(i).Cells(5).Value = ccqjisuan.ccqmianchongfshuliang * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                            Form1.DataGridView4.Rows.Item(i).Cells(6).Value = gzbmingcheng(i, j, 2)
                            Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value
                            Form1.DataGridView4.Rows.Item(i).Cells(8).Value = ccqjisuan.ccqmianchongfshuliang * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                            Form1.DataGridView4.Rows.Item(i).Cells(9).Value = gzbmingcheng(i, j, 3)
                            Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value
                            Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, j, 4)
                            If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                            If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
                            Exit For
                        End If
                    Next
            End Select
            Select Case gzbmingcheng(i, 0, 0)
                Case "汽缸"
                    Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True
                    Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                    Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, 1, 1)
                    ' One of these per ccqshangxiangtishuliang × ccqlieshu, with no per-bag
                    ' factor. For example, 2 × 3 gives 6.
                    Form1.DataGridView4.Rows.Item(i).Cells(5).Value = ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                    Form1.DataGridView4.Rows.Item(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                    Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(8).Value = ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                    Form1.DataGridView4.Rows.Item(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                    Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, 1, 4)
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
            End Select

            Select Case gzbmingcheng(i, 0, 0)
                Case "储气箱"
                    Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True
                    ' The option number follows ccqlvdaishuliang: 32 → 1, 64 → 2, 96 → 3, 128 → 4.
                    ' Any other count leaves the option-1 name from the defaults, so the loop
                    ' below settles on option 1.
                    If ccqjisuan.ccqlvdaishuliang = 32 Then
                        Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                    End If
                    If ccqjisuan.ccqlvdaishuliang = 64 Then
                        Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 2, 0)
                    End If
                    If ccqjisuan.ccqlvdaishuliang = 96 Then
                        Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 3, 0)
                    End If
                    If ccqjisuan.ccqlvdaishuliang = 128 Then
                        Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 4, 0)
                    End If
                    ' Unlike the 滤袋 and 脉冲阀 loops, this loop does not set column 1, because it was
                    ' already set True above. When no option name matches, only the defaults
                    ' remain, but they are still summed.
                    For j As Integer = 1 To gzbmingcheng(i, 0, 1)
                        If Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, j, 0) Then
                            Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, j, 1)
                            If ccqjisuan.ccqlvdaishuliang = 96 Or ccqjisuan.ccqlvdaishuliang = 128 Then
                                Form1.DataGridView4.Rows.Item(i).Cells(5).Value = 2
                            Else
                                Form1.DataGridView4.Rows.Item(i).Cells(5).Value = 1
                            End If
                            Form1.DataGridView4.Rows.Item(i).Cells(6).Value = gzbmingcheng(i, j, 2)
                            Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value
                            If ccqjisuan.ccqlvdaishuliang = 96 Or ccqjisuan.ccqlvdaishuliang = 128 Then
                                Form1.DataGridView4.Rows.Item(i).Cells(8).Value = 2
                            Else
                                Form1.DataGridView4.Rows.Item(i).Cells(8).Value = 1
                            End If
                            Form1.DataGridView4.Rows.Item(i).Cells(9).Value = gzbmingcheng(i, j, 3)
                            Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value
                            Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, j, 4)
                            If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                            If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
                            Exit For
                        End If
                    Next
            End Select
            Select Case gzbmingcheng(i, 0, 0)
                Case "气路管件"
                    Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True
                    Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                    Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, 1, 1)
                    ' Quantity stays 1 because the whole cost is folded into the unit price. For
                    ' example, an option price of 800 × 2 × 3 gives a single unit of 4800.
                    Form1.DataGridView4.Rows.Item(i).Cells(5).Value = 1
                    Form1.DataGridView4.Rows.Item(i).Cells(6).Value = gzbmingcheng(i, 1, 2) * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                    Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(8).Value = 1
                    Form1.DataGridView4.Rows.Item(i).Cells(9).Value = gzbmingcheng(i, 1, 3) * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                    Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, 1, 4)
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
            End Select

            Select Case gzbmingcheng(i, 0, 0)
                Case "振打电机"
                    Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True
                    Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                    Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, 1, 1)
                    ' The count follows ccqhuidoushul. When it is 0 or less, the quantity becomes
                    ' 0 and column 1 is set to 0, so both line totals are 0 whatever the summing
                    ' test decides.
                    If ccqjisuan.ccqhuidoushul > 0 Then
                        Form1.DataGridView4.Rows.Item(i).Cells(5).Value = ccqjisuan.ccqhuidoushul
                    Else
                        Form1.DataGridView4.Rows.Item(i).Cells(5).Value = 0
                        Form1.DataGridView4.Rows.Item(i).Cells(1).Value = 0
                    End If
                    Form1.DataGridView4.Rows.Item(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                    Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value
                    If ccqjisuan.ccqhuidoushul > 0 Then
                        Form1.DataGridView4.Rows.Item(i).Cells(8).Value = ccqjisuan.ccqhuidoushul
                    Else
                        Form1.DataGridView4.Rows.Item(i).Cells(8).Value = 0
                        Form1.DataGridView4.Rows.Item(i).Cells(1).Value = 0
                    End If
                    Form1.DataGridView4.Rows.Item(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                    Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, 1, 4)
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
            End Select

            Select Case gzbmingcheng(i, 0, 0)
                Case "热电阻"
                    ' This row is filled in but left unchecked, so this pass never adds it to
                    ' either total. The same holds for the 差压变送器, 压力变送器 and 检修照明 rows, which are
                    ' likewise fixed at quantity 1.
                    Form1.DataGridView4.Rows.Item(i).Cells(1).Value = False
                    Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                    Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, 1, 1)
                    Form1.DataGridView4.Rows.Item(i).Cells(5).Value = 1
                    Form1.DataGridView4.Rows.Item(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                    Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(8).Value = 1
                    Form1.DataGridView4.Rows.Item(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                    Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, 1, 4)
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
            End Select

            Select Case gzbmingcheng(i, 0, 0)
                Case "差压变送器"
                    Form1.DataGridView4.Rows.Item(i).Cells(1).Value = False
                    Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                    Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, 1, 1)
                    Form1.DataGridView4.Rows.Item(i).Cells(5).Value = 1
                    Form1.DataGridView4.Rows.Item(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                    Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(8).Value = 1
                    Form1.DataGridView4.Rows.Item(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                    Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, 1, 4)
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
            End Select

            Select Case gzbmingcheng(i, 0, 0)
                Case "压力变送器"
                    Form1.DataGridView4.Rows.Item(i).Cells(1).Value = False
                    Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                    Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, 1, 1)
                    Form1.DataGridView4.Rows.Item(i).Cells(5).Value = 1
                    Form1.DataGridView4.Rows.Item(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                    Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(8).Value = 1
                    Form1.DataGridView4.Rows.Item(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                    Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, 1, 4)
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
            End Select

            Select Case gzbmingcheng(i, 0, 0)
                Case "料位计"
                    ' Counted per ccqhuidoushul like 振打电机, but left unchecked, so it stays out of
                    ' both totals in this pass.
                    Form1.DataGridView4.Rows.Item(i).Cells(1).Value = False
                    Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                    Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, 1, 1)
                    If ccqjisuan.ccqhuidoushul > 0 Then
                        Form1.DataGridView4.Rows.Item(i).Cells(5).Value = ccqjisuan.ccqhuidoushul
                    Else
                        Form1.DataGridView4.Rows.Item(i).Cells(5).Value = 0
                        Form1.DataGridView4.Rows.Item(i).Cells(1).Value = 0
                    End If
                    Form1.DataGridView4.Rows.Item(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                    Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value
                    If ccqjisuan.ccqhuidoushul > 0 Then
                        Form1.DataGridView4.Rows.Item(i).Cells(8).Value = ccqjisuan.ccqhuidoushul
                    Else
                        Form1.DataGridView4.Rows.Item(i).Cells(8).Value = 0
                        Form1.DataGridView4.Rows.Item(i).Cells(1).Value = 0
                    End If
                    Form1.DataGridView4.Rows.Item(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                    Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, 1, 4)
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
            End Select

            Select Case gzbmingcheng(i, 0, 0)
                Case "双层翻板阀"
                    ' Counted per ccqhuidoushul and checked, so it is summed whenever
                    ' ccqhuidoushul is above 0.
                    Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True
                    Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                    Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, 1, 1)
                    If ccqjisuan.ccqhuidoushul > 0 Then
                        Form1.DataGridView4.Rows.Item(i).Cells(5).Value = ccqjisuan.ccqhuidoushul
                    Else
                        Form1.DataGridView4.Rows.Item(i).Cells(5).Value = 0
                        Form1.DataGridView4.Rows.Item(i).Cells(1).Value = 0
                    End If
                    Form1.DataGridView4.Rows.Item(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                    Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value
                    If ccqjisuan.ccqhuidoushul > 0 Then
                        Form1.DataGridView4.Rows.Item(i).Cells(8).Value = ccqjisuan.ccqhuidoushul
                    Else
                        Form1.DataGridView4.Rows.Item(i).Cells(8).Value = 0
                        Form1.DataGridView4.Rows.Item(i).Cells(1).Value = 0
                    End If
                    Form1.DataGridView4.Rows.Item(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                    Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, 1, 4)
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
            End Select

            Select Case gzbmingcheng(i, 0, 0)
                Case "手动插板阀"
                    ' Same count rule as 双层翻板阀, but unchecked, so neither total includes it. The
                    ' 电动卸灰阀 block below repeats this pattern.
                    Form1.DataGridView4.Rows.Item(i).Cells(1).Value = False
                    Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                    Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, 1, 1)
                    If ccqjisuan.ccqhuidoushul > 0 Then
                        Form1.DataGridView4.Rows.Item(i).Cells(5).Value = ccqjisuan.ccqhuidoushul
                    Else
                        Form1.DataGridView4.Rows.Item(i).Cells(5).Value = 0
                        Form1.DataGridView4.Rows.Item(i).Cells(1).Value = 0
                    End If
                    Form1.DataGridView4.Rows.Item(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                    Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value
                    If ccqjisuan.ccqhuidoushul > 0 Then
                        Form1.DataGridView4.Rows.Item(i).Cells(8).Value = ccqjisuan.ccqhuidoushul
                    Else
                        Form1.DataGridView4.Rows.Item(i).Cells(8).Value = 0
                        Form1.DataGridView4.Rows.Item(i).Cells(1).Value = 0
                    End If
                    Form1.DataGridView4.Rows.Item(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                    Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, 1, 4)
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
            End Select

            Select Case gzbmingcheng(i, 0, 0)
                Case "电动卸灰阀"
                    Form1.DataGridView4.Rows.Item(i).Cells(1).Value = False
                    Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                    Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, 1, 1)
                    If ccqjisuan.ccqhuidoushul > 0 Then
                        Form1.DataGridView4.Rows.Item(i).Cells(5).Value = ccqjisuan.ccqhuidoushul
                    Else
                        Form1.DataGridView4.Rows.Item(i).Cells(5).Value = 0
                        Form1.DataGridView4.Rows.Item(i).Cells(1).Value = 0
                    End If
                    Form1.DataGridView4.Rows.Item(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                    Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value
                    If ccqjisuan.ccqhuidoushul > 0 Then
                        Form1.DataGridView4.Rows.Item(i).Cells(8).Value = ccqjisuan.ccqhuidoushul
                    Else
                        Form1.DataGridView4.Rows.Item(i).Cells(8).Value = 0
                        Form1.DataGridView4.Rows.Item(i).Cells(1).Value = 0
                    End If
                    Form1.DataGridView4.Rows.Item(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                    Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, 1, 4)
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
            End Select

            Select Case gzbmingcheng(i, 0, 0)
                Case "螺旋输送机"
                    ' Here 32 and 64 share option 1, 96 maps to 2 and 128 maps to 3, one step
                    ' behind the 储气箱 mapping. Other counts keep the option-1 name from the
                    ' defaults.
                    If ccqjisuan.ccqlvdaishuliang = 32 Then
                        Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                    End If
                    If ccqjisuan.ccqlvdaishuliang = 64 Then
                        Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                    End If
                    If ccqjisuan.ccqlvdaishuliang = 96 Then
                        Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 2, 0)
                    End If
                    If ccqjisuan.ccqlvdaishuliang = 128 Then
                        Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 3, 0)
                    End If
                    For j As Integer = 1 To gzbmingcheng(i, 0, 1)
                        If Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, j, 0) Then
                            Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, j, 1)
                            ' When ccqhuidouleixing is True, the quantity is ccqlieshu. Otherwise
                            ' the quantity is 0 and column 1 is set to 0.
                            If ccqjisuan.ccqhuidouleixing = True Then
                                Form1.DataGridView4.Rows.Item(i).Cells(5).Value = ccqjisuan.ccqlieshu
                            Else
                                Form1.DataGridView4.Rows.Item(i).Cells(5).Value = 0
                                Form1.DataGridView4.Rows.Item(i).Cells(1).Value = 0
                            End If
                            ' The option price is multiplied by ccqshangxiangtishuliang. A price
                            ' of 5000 with 2 gives 10000 per unit, and 3 units (ccqlieshu) give
                            ' 30000.
                            Form1.DataGridView4.Rows.Item(i).Cells(6).Value = gzbmingcheng(i, j, 2) * ccqjisuan.ccqshangxiangtishuliang
                            Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value
                            If ccqjisuan.ccqhuidouleixing = True Then
                                Form1.DataGridView4.Rows.Item(i).Cells(8).Value = ccqjisuan.ccqlieshu
                            Else
                                Form1.DataGridView4.Rows.Item(i).Cells(8).Value = 0
                                Form1.DataGridView4.Rows.Item(i).Cells(1).Value = 0
                            End If
                            Form1.DataGridView4.Rows.Item(i).Cells(9).Value = gzbmingcheng(i, j, 3) * ccqjisuan.ccqshangxiangtishuliang
                            Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value
                            Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, j, 4)
                            If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                            If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
                            Exit For
                        End If
                    Next
            End Select

            Select Case gzbmingcheng(i, 0, 0)
                Case "电控"
                    Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True
                    Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                    Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, 1, 1)
                    Form1.DataGridView4.Rows.Item(i).Cells(5).Value = 1
                    ' As with 气路管件, quantity is 1 and the unit price carries
                    ' ccqshangxiangtishuliang × ccqlieshu. The 电缆桥架 block below repeats this and
                    ' is also checked.
                    Form1.DataGridView4.Rows.Item(i).Cells(6).Value = gzbmingcheng(i, 1, 2) * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                    Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(8).Value = 1
                    Form1.DataGridView4.Rows.Item(i).Cells(9).Value = gzbmingcheng(i, 1, 3) * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                    Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, 1, 4)
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
            End Select

            Select Case gzbmingcheng(i, 0, 0)
                Case "电缆桥架"
                    Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True
                    Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                    Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, 1, 1)
                    Form1.DataGridView4.Rows.Item(i).Cells(5).Value = 1
                    Form1.DataGridView4.Rows.Item(i).Cells(6).Value = gzbmingcheng(i, 1, 2) * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                    Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(8).Value = 1
                    Form1.DataGridView4.Rows.Item(i).Cells(9).Value = gzbmingcheng(i, 1, 3) * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                    Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, 1, 4)
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
            End Select

            Select Case gzbmingcheng(i, 0, 0)
                Case "检修照明"
                    Form1.DataGridView4.Rows.Item(i).Cells(1).Value = False
                    Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                    Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, 1, 1)
                    Form1.DataGridView4.Rows.Item(i).Cells(5).Value = 1
                    Form1.DataGridView4.Rows.Item(i).Cells(6).Value = gzbmingcheng(i, 1, 2) * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                    Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(8).Value = 1
                    Form1.DataGridView4.Rows.Item(i).Cells(9).Value = gzbmingcheng(i, 1, 3) * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                    Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, 1, 4)
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
            End Select

            Select Case gzbmingcheng(i, 0, 0)
                Case "钢梯平台"
                    Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True
                    Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                    Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, 1, 1)
                    ' This row has no cb cost or weight. Only the bj side is priced.
                    Form1.DataGridView4.Rows.Item(i).Cells(5).Value = 0
                    Form1.DataGridView4.Rows.Item(i).Cells(6).Value = 0
                    Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value
                    ' The bj weight here is 8% of bjzhongliang at this point in the loop, so it
                    ' depends on the 本体钢构 row coming earlier. With bjzhongliang 33, the weight is
                    ' 2.64.
                    Form1.DataGridView4.Rows.Item(i).Cells(8).Value = Format(bjzhongliang * 0.08, "0.00")
                    Form1.DataGridView4.Rows.Item(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                    Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, 1, 4)
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then
                        cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                        bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
                        ' Checked rows add to the running weights. cbzhongliang gains 0, while
                        ' bjzhongliang grows by this row's weight, which in turn raises the bj
                        ' processing, freight and installation charges after the loop.
                        cbzhongliang += Form1.DataGridView4.Rows.Item(i).Cells(5).Value
                        bjzhongliang += Form1.DataGridView4.Rows.Item(i).Cells(8).Value
                    End If
            End Select

            Select Case gzbmingcheng(i, 0, 0)
                Case "出口管道"
                    Form1.DataGridView4.Rows.Item(i).Cells(1).Value = False
                    Form1.DataGridView4.Rows.Item(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                    Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, 1, 1)
                    ' The cb weight is π × chufengkouzhijin × 26000 × 7.85 × 3 ÷ 10⁹, rounded to
                    ' one decimal. A value of 1000 gives about 1.92, which is shown as 1.9.
                    Form1.DataGridView4.Rows.Item(i).Cells(5).Value = Format(Math.PI * chufengkouzhijin * 26000 * 7.85 * 3 / 1000000000, "0.0")
                    Form1.DataGridView4.Rows.Item(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                    Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value
                    ' The bj side uses 30000 and 4 in the same formula. A value of 1000 gives
                    ' about 2.96, which is shown as 3.0.
                    Form1.DataGridView4.Rows.Item(i).Cells(8).Value = Format(Math.PI * chufengkouzhijin * 30000 * 7.85 * 4 / 1000000000, "0.0")
                    Form1.DataGridView4.Rows.Item(i).Cells(9).Value = gzbmingcheng(i, 1, 3)
                    Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, 1, 4)
                    Form1.DataGridView4.Rows.Item(i).Cells(12).Value = "含排气筒"
                    ' Column 1 was just set False, so this block does not run in this pass and the
                    ' duct weight stays out of both totals.
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then
                        cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                        bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
                        cbzhongliang += Form1.DataGridView4.Rows.Item(i).Cells(5).Value
                        bjzhongliang += Form1.DataGridView4.Rows.Item(i).Cells(8).Value
                    End If
            End Select

            Select Case gzbmingcheng(i, 0, 0)
                Case "风机电机"
                    Form1.DataGridView4.Rows.Item(i).Cells(1).Value = False
                    ' The spec text is built around xitonggonglv rather than taken from the table.
                    Form1.DataGridView4.Rows.Item(i).Cells(3).Value = "*-*No.*/" & xitonggonglv & "Kw"
                    Form1.DataGridView4.Rows.Item(i).Cells(4).Value = gzbmingcheng(i, 1, 1)
                    Form1.DataGridView4.Rows.Item(i).Cells(5).Value = 1
                    ' The option price is per unit of xitonggonglv, and Int drops the fraction. A
                    ' price of 350 with xitonggonglv 75 gives 26250. The row is unchecked, so it
                    ' is not summed.
                    Form1.DataGridView4.Rows.Item(i).Cells(6).Value = Int(gzbmingcheng(i, 1, 2) * xitonggonglv)
                    Form1.DataGridView4.Rows.Item(i).Cells(7).Value = Form1.DataGridView4.Rows.Item(i).Cells(5).Value * Form1.DataGridView4.Rows.Item(i).Cells(6).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(8).Value = 1
                    Form1.DataGridView4.Rows.Item(i).Cells(9).Value = Int(gzbmingcheng(i, 1, 3) * xitonggonglv)
                    Form1.DataGridView4.Rows.Item(i).Cells(10).Value = Form1.DataGridView4.Rows.Item(i).Cells(8).Value * Form1.DataGridView4.Rows.Item(i).Cells(9).Value
                    Form1.DataGridView4.Rows.Item(i).Cells(11).Value = gzbmingcheng(i, 1, 4)
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then cbbjhj += Form1.DataGridView4.Rows.Item(i).Cells(7).Value
                    If Form1.DataGridView4.Rows.Item(i).Cells(1).Value = True Then bjbjhj += Form1.DataGridView4.Rows.Item(i).Cells(10).Value
            End Select

        Next
        ' Line totals are shown divided by 10000. A sum of 253000 appears as 25.3.
        Form1.TextBox13.Text = cbbjhj / 10000
        ' Processing, freight and installation charges are based on cbzhongliang scaled by 1.05,
        ' 1.1 and 1.06. A weight of 30 gives 31.5, 33 and 31.8.
        Form1.TextBox14.Text = Format(cbzhongliang * 1.05, "#.##")
        Form1.TextBox29.Text = jiagecanshushezhi.cbjiagong
        ' The rate written to TextBox29 on the line above is read back from the text for the
        ' multiplication, so that assignment must come first. A weight of 30 at a rate of 1500
        ' gives Int(47250) = 47250.
        Form1.TextBox32.Text = Int(cbzhongliang * 1.05 * Form1.TextBox29.Text)
        Form1.TextBox15.Text = Format(cbzhongliang * 1.1, "#.##")
        Form1.TextBox30.Text = jiagecanshushezhi.cbyunshu
        Form1.TextBox33.Text = Int(cbzhongliang * 1.1 * Form1.TextBox30.Text)
        Form1.TextBox16.Text = Format(cbzhongliang * 1.06, "#.##")
        Form1.TextBox31.Text = jiagecanshushezhi.cbanzhuang
        Form1.TextBox34.Text = Int(cbzhongliang * 1.06 * Form1.TextBox31.Text)
        ' The subtotal starts from the summed line totals. Each weight-based charge is added only
        ' when its check box is ticked, using the number shown in its textbox.
        cbhj = cbbjhj
        If Form1.CheckBox2.Checked Then cbhj += Form1.TextBox32.Text
        If Form1.CheckBox3.Checked Then cbhj += Form1.TextBox33.Text
        If Form1.CheckBox4.Checked Then cbhj += Form1.TextBox34.Text
        ' All three percentage charges are taken from the same subtotal, before any of them is
        ' added. A subtotal of 500000 with cbguanli 5 gives 25000 regardless of the other two.
        Form1.TextBox17.Text = Int(cbhj * jiagecanshushezhi.cbguanli / 100)
        Form1.TextBox19.Text = Int(cbhj * jiagecanshushezhi.cbqita / 100)
        Form1.TextBox18.Text = Int(cbhj * jiagecanshushezhi.cbshuifei / 100)
        ' Each percentage charge joins the final total only if its own check box is ticked.
        ' Unticked charges are still shown but not counted.
        If Form1.CheckBox5.Checked Then cbhj += Form1.TextBox17.Text
        If Form1.CheckBox6.Checked Then cbhj += Form1.TextBox19.Text
        If Form1.CheckBox7.Checked Then cbhj += Form1.TextBox18.Text

        ' Like TextBox13, the final cb total is shown divided by 10000.
        Form1.TextBox20.Text = cbhj / 10000

        ' The bj side repeats the cb steps with the bj rates, using bjzhongliang, which includes
        ' any checked 钢梯平台 or 出口管道 weight. Its textboxes and check boxes are numbered differently
        ' from the cb set.
        Form1.TextBox40.Text = bjbjhj / 10000
        Form1.TextBox39.Text = Format(bjzhongliang * 1.05, "#.##")
        Form1.TextBox37.Text = jiagecanshushezhi.bjjiagong
        Form1.TextBox25.Text = Int(bjzhongliang * 1.05 * Form1.TextBox37.Text)
        Form1.TextBox38.Text = Format(bjzhongliang * 1.1, "#.##")
        Form1.TextBox35.Text = jiagecanshushezhi.bjyunshu
        Form1.TextBox23.Text = Int(bjzhongliang * 1.1 * Form1.TextBox35.Text)
        Form1.TextBox36.Text = Format(bjzhongliang * 1.06, "#.##")
        Form1.TextBox28.Text = jiagecanshushezhi.bjanzhuang
        Form1.TextBox22.Text = Int(bjzhongliang * 1.06 * Form1.TextBox28.Text)
        ' As on the cb side, the three weight-based charges are added first, and only when their
        ' check boxes are ticked.
        bjhj = bjbjhj
        If Form1.CheckBox9.Checked Then bjhj += Form1.TextBox25.Text
        If Form1.CheckBox13.Checked Then bjhj += Form1.TextBox23.Text
        If Form1.CheckBox12.Checked Then bjhj += Form1.TextBox22.Text
        ' The percentages use the subtotal after the weight-based charges but before any
        ' percentage is added, so they do not compound.
        Form1.TextBox27.Text = Int(bjhj * jiagecanshushezhi.bjguanli / 100)
        Form1.TextBox26.Text = Int(bjhj * jiagecanshushezhi.bjqita / 100)
        Form1.TextBox24.Text = Int(bjhj * jiagecanshushezhi.bjshuifei / 100)
        If Form1.CheckBox11.Checked Then bjhj += Form1.TextBox27.Text
        If Form1.CheckBox10.Checked Then bjhj += Form1.TextBox26.Text
        If Form1.CheckBox8.Checked Then bjhj += Form1.TextBox24.Text
        ' The final bj total is shown divided by 10000.
        Form1.TextBox21.Text = bjhj / 10000

        ' This is called only after every textbox and both totals have their values for this pass.
        Call jiagexinxi()
    End Sub

End Module
