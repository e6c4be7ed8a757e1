' Fills the fourth grid (Form1.DataGridView4) with a default cost sheet and derives every total
' shown beside it. gzbgeshu sets the row count. Row i takes its item kind from gzbmingcheng(i, 0,
' 0) and its variant rows from gzbmingcheng(i, j, …), where index 0 is the name, 1 the second text
' field and 2 the unit price. Quantities and prices come from sizing results in ccqjisuan and
' rates in jiagecanshushezhi. The module-level accumulators cbzhongliang (weight), cbbjhj (parts
' sum) and cbhj (running total) are reset first, filled row by row, then rolled up into the Form1
' text boxes. jiagexinxi runs only after all of those are written.
Partial Module 页面4函数
    Public Sub chengbenjiagemoren()

        ' The three accumulators are zeroed so that repeated calls do not carry totals over from a
        ' previous run.
        cbzhongliang = 0
        cbbjhj = 0
        cbhj = 0

        ' Setting RowCount grows or shrinks the grid to exactly gzbgeshu rows, so the loop below
        ' can index every row from 0 to gzbgeshu - 1.
        Form1.DataGridView4.RowCount = gzbgeshu

        For i = 0 To gzbgeshu - 1
            ' Defaults for every row are quantity 1 with price and amount both taken from the
            ' first variant's price. A row whose kind matches none of the branches below keeps
            ' these values but is never added to cbbjhj.
            Form1.DataGridView4.Rows(i).Cells(5).Value = 1
            Form1.DataGridView4.Rows(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
            Form1.DataGridView4.Rows(i).Cells(7).Value = gzbmingcheng(i, 1, 2)
            If gzbmingcheng(i, 0, 0) = "本体钢构" Then
                ' Weight is ccqganghao times the whole-number part of ccqguolvmianji, divided by
                ' 1000 and formatted as text with up to two decimals. For example, 25 and 500.7
                ' give 25 × 500 / 1000 = 12.5.
                Form1.DataGridView4.Rows(i).Cells(5).Value = Format(ccqjisuan.ccqganghao * Int(ccqjisuan.ccqguolvmianji) / 1000, "#.##")
                ' This assigns rather than adds. Any weight that earlier rows added to
                ' cbzhongliang is therefore replaced, so the steel-platform and outlet-pipe
                ' additions only count if this row comes before them in the table.
                cbzhongliang = Form1.DataGridView4.Rows(i).Cells(5).Value
                Form1.DataGridView4.Rows(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                ' The amount is the text weight times the price, truncated by Int. For example,
                ' 12.5 × 8000 gives 100000.
                Form1.DataGridView4.Rows(i).Cells(7).Value = Int(Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value)

                ' Column 1 is compared with True and acts as the include flag. Only ticked rows
                ' feed cbbjhj, and the same test is repeated in every branch.
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                End If
            End If
            If gzbmingcheng(i, 0, 0) = "滤袋" Then
                ' Column 3 is overwritten with the current filter-material spec before the variant
                ' search. The search can therefore only succeed if that spec appears among this
                ' row's variant names.
                Form1.DataGridView4.Rows(i).Cells(3).Value = ccqjisuan.ccqlvliaoguige
                ' gzbmingcheng(i, 0, 1) holds how many variants the row has. If it is 0, or no
                ' name matches column 3, the row keeps the defaults from above and adds nothing.
                For j As Integer = 1 To gzbmingcheng(i, 0, 1)
                    If Form1.DataGridView4.Rows(i).Cells(3).Value = gzbmingcheng(i, j, 0) Then
                        ' Bag count is bags per box × upper-box count × columns. For example, 64 ×
                        ' 2 × 2 gives 256.
                        Form1.DataGridView4.Rows(i).Cells(5).Value = ccqjisuan.ccqlvdaishuliang * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                        ' The unit price here is per area, so it is scaled by the single-bag area
                        ' and truncated to a whole number.
                        Form1.DataGridView4.Rows(i).Cells(6).Value = Int(gzbmingcheng(i, j, 2) * ccqjisuan.ccqdantiaolvdaimianji)
                        Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                        If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                            cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                        End If
                        ' Exit For stops at the first matching variant, so only the first of any
                        ' duplicate names is ever used.
                        Exit For
                    End If
                Next
            End If

            If gzbmingcheng(i, 0, 0) = "袋笼" Then
                Form1.DataGridView4.Rows(i).Cells(5).Value = ccqjisuan.ccqlvdaishuliang * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                ' Multiplication binds tighter than \, so this computes (price × length) \ 1000
                ' with integer division. For example, 30 × 6000 = 180000, and 180000 \ 1000 = 180.
                Form1.DataGridView4.Rows(i).Cells(6).Value = Int(gzbmingcheng(i, 1, 2) * ccqjisuan.ccqlvdaichangdu \ 1000)
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                End If
            End If

            If gzbmingcheng(i, 0, 0) = "脉冲阀" Then
                For j As Integer = 1 To gzbmingcheng(i, 0, 1)
                    ' Unlike the filter-bag branch, column 3 is not set here. The match uses
                    ' whatever value is already in the grid cell.
                    If Form1.DataGridView4.Rows(i).Cells(3).Value = gzbmingcheng(i, j, 0) Then
                        ' The count scales the valve count per box by upper boxes and columns,
                        ' mirroring the bag count.
                        Form1.DataGridView4.Rows(i).Cells(5).Value = ccqjisuan.ccqmianchongfshuliang * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                        Form1.DataGridView4.Rows(i).Cells(6).Value = gzbmingcheng(i, j, 2)
                        Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                        If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                            cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                        End If
                        Exit For
                    End If
                Next
            End If

            If gzbmingcheng(i, 0, 0) = "汽缸" Then
                ' One unit per upper box per column. For example, 3 boxes and 2 columns give 6.
                Form1.DataGridView4.Rows(i).Cells(5).Value = ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                Form1.DataGridView4.Rows(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                End If
            End If

            If gzbmingcheng(i, 0, 0) = "储气箱" Then
                For j As Integer = 1 To gzbmingcheng(i, 0, 1)
                    If Form1.DataGridView4.Rows(i).Cells(3).Value = gzbmingcheng(i, j, 0) Then
                        ' Only bag counts of exactly 96 or 128 give a quantity of 2; every other
                        ' count gives 1.
                        If (ccqjisuan.ccqlvdaishuliang = 96 Or ccqjisuan.ccqlvdaishuliang = 128) Then
                            Form1.DataGridView4.Rows(i).Cells(5).Value = 2
                        Else
                            Form1.DataGridView4.Rows(i).Cells(5).Value = 1
                        End If
                        Form1.DataGridView4.Rows(i).Cells(6).Value = gzbmingcheng(i, j, 2)
                        Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                        If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                            cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                        End If
                        Exit For
                    End If
                Next
            End If

            If gzbmingcheng(i, 0, 0) = "气路管件" Then
                Form1.DataGridView4.Rows(i).Cells(5).Value = 1
                ' For this kind and the other flat-rate kinds below, quantity stays 1 and the
                ' price itself scales. For example, a base of 800 with 3 boxes and 2 columns gives
                ' 4800.
                Form1.DataGridView4.Rows(i).Cells(6).Value = gzbmingcheng(i, 1, 2) * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                End If
            End If

            If gzbmingcheng(i, 0, 0) = "振打电机" Then
                ' Hopper-dependent items use the hopper count as quantity. With no hoppers,
                ' quantity is 0 and column 1 is cleared so the row is also excluded from the sum.
                ' The same pattern repeats for the next four hopper items.
                If ccqjisuan.ccqhuidoushul > 0 Then
                    Form1.DataGridView4.Rows(i).Cells(5).Value = ccqjisuan.ccqhuidoushul
                Else
                    Form1.DataGridView4.Rows(i).Cells(5).Value = 0
                    Form1.DataGridView4.Rows(i).Cells(1).Value = 0
                End If
                Form1.DataGridView4.Rows(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                End If
            End If

            If gzbmingcheng(i, 0, 0) = "热电阻" Then
                ' Instrument rows always show the first variant's name and second field in columns
                ' 3 and 4, regardless of what was there before.
                Form1.DataGridView4.Rows(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                Form1.DataGridView4.Rows(i).Cells(4).Value = gzbmingcheng(i, 1, 1)

                Form1.DataGridView4.Rows(i).Cells(5).Value = 1
                Form1.DataGridView4.Rows(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                End If
            End If

            If gzbmingcheng(i, 0, 0) = "差压变送器" Then
                Form1.DataGridView4.Rows(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                Form1.DataGridView4.Rows(i).Cells(4).Value = gzbmingcheng(i, 1, 1)
                Form1.DataGridView4.Rows(i).Cells(5).Value = 1
                Form1.DataGridView4.Rows(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                End If
            End If

            If gzbmingcheng(i, 0, 0) = "压力变送器" Then
                Form1.DataGridView4.Rows(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                Form1.DataGridView4.Rows(i).Cells(4).Value = gzbmingcheng(i, 1, 1)
                Form1.DataGridView4.Rows(i).Cells(5).Value = 1
                Form1.DataGridView4.Rows(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                End If
            End If

            If gzbmingcheng(i, 0, 0) = "料位计" Then
                If ccqjisuan.ccqhuidoushul > 0 Then
                    Form1.DataGridView4.Rows(i).Cells(5).Value = ccqjisuan.ccqhuidoushul
                Else
                    Form1.DataGridView4.Rows(i).Cells(5).Value = 0
                    Form1.DataGridView4.Rows(i).Cells(1).Value = 0
                End If
                Form1.DataGridView4.Rows(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                End If
            End If

            If gzbmingcheng(i, 0, 0) = "双层翻板阀" Then
                If ccqjisuan.ccqhuidoushul > 0 Then
                    Form1.DataGridView4.Rows(i).Cells(5).Value = ccqjisuan.ccqhuidoushul
                Else
                    Form1.DataGridView4.Rows(i).Cells(5).Value = 0
                    Form1.DataGridView4.Rows(i).Cells(1).Value = 0
                End If
                Form1.DataGridView4.Rows(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                End If
            End If

            If gzbmingcheng(i, 0, 0) = "手动插板阀" Then
                If ccqjisuan.ccqhuidoushul > 0 Then
                    Form1.DataGridView4.Rows(i).Cells(5).Value = ccqjisuan.ccqhuidoushul
                Else
                    Form1.DataGridView4.Rows(i).Cells(5).Value = 0
                    Form1.DataGridView4.Rows(i).Cells(1).Value = 0
                End If
                Form1.DataGridView4.Rows(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                End If
            End If

            If gzbmingcheng(i, 0, 0) = "电动卸灰阀" Then
                If ccqjisuan.ccqhuidoushul > 0 Then
                    Form1.DataGridView4.Rows(i).Cells(5).Value = ccqjisuan.ccqhuidoushul
                Else
                    Form1.DataGridView4.Rows(i).Cells(5).Value = 0
                    Form1.DataGridView4.Rows(i).Cells(1).Value = 0
                End If
                Form1.DataGridView4.Rows(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                End If
            End If

            If gzbmingcheng(i, 0, 0) = "螺旋输送机" Then
                For j As Integer = 1 To gzbmingcheng(i, 0, 1)
                    If Form1.DataGridView4.Rows(i).Cells(3).Value = gzbmingcheng(i, j, 0) Then
                        ' The conveyor is counted once per column only when ccqhuidouleixing is
                        ' true. Otherwise it is zeroed and unticked like the hopper items.
                        If ccqjisuan.ccqhuidouleixing Then
                            Form1.DataGridView4.Rows(i).Cells(5).Value = ccqjisuan.ccqlieshu
                        Else
                            Form1.DataGridView4.Rows(i).Cells(5).Value = 0
                            Form1.DataGridView4.Rows(i).Cells(1).Value = 0
                        End If
                        ' The price scales with the upper-box count, while the quantity scales
                        ' with columns.
                        Form1.DataGridView4.Rows(i).Cells(6).Value = gzbmingcheng(i, j, 2) * ccqjisuan.ccqshangxiangtishuliang
                        Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                        If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                            cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                        End If
                        Exit For
                    End If
                Next
            End If

            If gzbmingcheng(i, 0, 0) = "电控" Then

                Form1.DataGridView4.Rows(i).Cells(5).Value = 1
                Form1.DataGridView4.Rows(i).Cells(6).Value = gzbmingcheng(i, 1, 2) * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                End If
            End If
            If gzbmingcheng(i, 0, 0) = "电缆桥架" Then

                Form1.DataGridView4.Rows(i).Cells(5).Value = 1
                Form1.DataGridView4.Rows(i).Cells(6).Value = gzbmingcheng(i, 1, 2) * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                End If
            End If
            If gzbmingcheng(i, 0, 0) = "检修照明" Then

                Form1.DataGridView4.Rows(i).Cells(5).Value = 1
                Form1.DataGridView4.Rows(i).Cells(6).Value = gzbmingcheng(i, 1, 2) * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                End If
            End If
            If gzbmingcheng(i, 0, 0) = "钢梯平台" Then

                ' Quantity and price are fixed at 0, so a ticked row adds 0 both to the sum and to
                ' the weight.
                Form1.DataGridView4.Rows(i).Cells(5).Value = 0
                Form1.DataGridView4.Rows(i).Cells(6).Value = 0
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                    cbzhongliang = cbzhongliang + Form1.DataGridView4.Rows(i).Cells(5).Value
                End If

            End If
            If gzbmingcheng(i, 0, 0) = "出口管道" Then
                Form1.DataGridView4.Rows(i).Cells(3).Value = gzbmingcheng(i, 1, 0)
                ' Weight comes from the outlet diameter times fixed factors, rounded to one
                ' decimal as text. For example, a diameter of 1000 gives about 1.92, shown as 1.9.
                Form1.DataGridView4.Rows(i).Cells(5).Value = Format(Math.PI * chufengkouzhijin * 26000 * 7.85 * 3 / 1000000000, "0.0")
                Form1.DataGridView4.Rows(i).Cells(6).Value = gzbmingcheng(i, 1, 2)
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                    ' Unlike the other kinds, a ticked outlet pipe also adds its weight to
                    ' cbzhongliang, which feeds the processing, transport and installation costs
                    ' below.
                    cbzhongliang = cbzhongliang + Form1.DataGridView4.Rows(i).Cells(5).Value
                End If

            End If
            If gzbmingcheng(i, 0, 0) = "风机电机" Then
                ' The spec text embeds the system power. The price is the base price per kW times
                ' that power, truncated; for example, 500 × 37 gives 18500.
                Form1.DataGridView4.Rows(i).Cells(3).Value = "*-*No.*/" & xitonggonglv & "Kw"
                Form1.DataGridView4.Rows(i).Cells(5).Value = 1
                Form1.DataGridView4.Rows(i).Cells(6).Value = Int(gzbmingcheng(i, 1, 2) * xitonggonglv)
                Form1.DataGridView4.Rows(i).Cells(7).Value = Form1.DataGridView4.Rows(i).Cells(5).Value * Form1.DataGridView4.Rows(i).Cells(6).Value
                If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                    cbbjhj = cbbjhj + Form1.DataGridView4.Rows(i).Cells(7).Value
                End If
            End If


        Next


        ' The parts sum is displayed divided by 10000. For example, 1234500 is shown as 123.45.
        Form1.TextBox13.Text = cbbjhj / 10000
        ' cbhj starts from the parts sum and then grows by each optional cost that is ticked.
        cbhj = cbbjhj

        ' Processing, transport and installation use the same weight raised by 5%, 10% and 6%.
        ' Each shows the adjusted weight, the rate from jiagecanshushezhi, and the truncated
        ' product. For example, weight 20 gives 21 × 1500 = 31500 for processing.
        Form1.TextBox14.Text = Format(cbzhongliang * 1.05, "#.##")
        Form1.TextBox29.Text = jiagecanshushezhi.cbjiagong
        ' The rate is read back from the text box just filled. The cost therefore depends on the
        ' rate text converting to a number.
        Form1.TextBox32.Text = Int(cbzhongliang * 1.05 * Form1.TextBox29.Text)
        Form1.TextBox15.Text = Format(cbzhongliang * 1.1, "#.##")
        Form1.TextBox30.Text = jiagecanshushezhi.cbyunshu
        Form1.TextBox33.Text = Int(cbzhongliang * 1.1 * Form1.TextBox30.Text)
        Form1.TextBox16.Text = Format(cbzhongliang * 1.06, "#.##")
        Form1.TextBox31.Text = jiagecanshushezhi.cbanzhuang
        Form1.TextBox34.Text = Int(cbzhongliang * 1.06 * Form1.TextBox31.Text)

        ' CheckBox2, CheckBox3 and CheckBox4 decide whether each of the three weight-based costs
        ' enters cbhj. The text boxes are filled either way.
        If Form1.CheckBox2.Checked = True Then
            cbhj = cbhj + Form1.TextBox32.Text
        End If
        If Form1.CheckBox3.Checked = True Then
            cbhj = cbhj + Form1.TextBox33.Text
        End If
        If Form1.CheckBox4.Checked = True Then
            cbhj = cbhj + Form1.TextBox34.Text
        End If

        ' All three percentage charges are computed from the same subtotal before any of them is
        ' added, so they do not compound. For example, a subtotal of 1000000 at 5% gives 50000.
        Form1.TextBox17.Text = Int(cbhj * jiagecanshushezhi.cbguanli / 100)
        Form1.TextBox19.Text = Int(cbhj * jiagecanshushezhi.cbqita / 100)
        Form1.TextBox18.Text = Int(cbhj * jiagecanshushezhi.cbshuifei / 100)
        ' CheckBox5, CheckBox6 and CheckBox7 decide which percentage charges enter the final
        ' total. The order here is management, other, then tax, which differs from the text-box
        ' numbering.
        If Form1.CheckBox5.Checked = True Then
            cbhj = cbhj + Form1.TextBox17.Text
        End If
        If Form1.CheckBox6.Checked = True Then
            cbhj = cbhj + Form1.TextBox19.Text
        End If
        If Form1.CheckBox7.Checked = True Then
            cbhj = cbhj + Form1.TextBox18.Text
        End If
        ' The grand total is shown divided by 10000, the same scale used for the parts sum.
        Form1.TextBox20.Text = cbhj / 10000

        ' jiagexinxi is called last, so it runs only after the grid and all total boxes hold this
        ' run's values.
        Call jiagexinxi()

    End Sub
End Module
