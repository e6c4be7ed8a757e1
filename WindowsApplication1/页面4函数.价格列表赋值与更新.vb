' Fills the price grid DataGridView4 from one slice of the jiagecanshujisuan results, then
' recomputes cost and quote totals from that grid. The two update methods share one pattern: they
' resize the grid to gzbgeshu rows and reset module-level sums. They then add up the rows flagged
' in column 1, add any checked extra amounts from text boxes, and show the results divided by
' 10000. Both finish by calling jiagexinxi.
Partial Module 页面4函数
    Public Sub jiageliebiaofuzhi(ByVal i As Integer) '将价格结果赋值到价格的datagrid中
        ' Walks every row the grid currently has, so jiagecanshujisuan(i, ·) must hold at least
        ' RowCount entries. Column 0 gets a 1-based row number, so row 0 shows 1.
        For hang = 0 To Form1.DataGridView4.RowCount - 1
            Form1.DataGridView4.Rows(hang).Cells(0).Value = hang + 1
            ' Column 1 takes jgbaohan, which the update methods later compare with True as the
            ' row's inclusion flag.
            Form1.DataGridView4.Rows(hang).Cells(1).Value = jiagecanshujisuan(i, hang).jgbaohan
            Form1.DataGridView4.Rows(hang).Cells(2).Value = jiagecanshujisuan(i, hang).jgbujian
            Form1.DataGridView4.Rows(hang).Cells(3).Value = jiagecanshujisuan(i, hang).jgxinghao
            Form1.DataGridView4.Rows(hang).Cells(4).Value = jiagecanshujisuan(i, hang).jgdanwei
            Form1.DataGridView4.Rows(hang).Cells(5).Value = jiagecanshujisuan(i, hang).jgchengbenshuliang
            Form1.DataGridView4.Rows(hang).Cells(6).Value = jiagecanshujisuan(i, hang).jgchengbendanjia
            Form1.DataGridView4.Rows(hang).Cells(7).Value = jiagecanshujisuan(i, hang).jgchengbenzongjia
            Form1.DataGridView4.Rows(hang).Cells(8).Value = jiagecanshujisuan(i, hang).jgbaojiashuliang
            Form1.DataGridView4.Rows(hang).Cells(9).Value = jiagecanshujisuan(i, hang).jgbaojiadanjia
            Form1.DataGridView4.Rows(hang).Cells(10).Value = jiagecanshujisuan(i, hang).jgbaojiazongjia
            Form1.DataGridView4.Rows(hang).Cells(11).Value = jiagecanshujisuan(i, hang).jgpinpai
            Form1.DataGridView4.Rows(hang).Cells(12).Value = jiagecanshujisuan(i, hang).jgbeizhu
        Next
    End Sub
    Public Sub chengbenjiagegengxin() '成本价格更新
        cbzhongliang = 0
        cbbjhj = 0
        cbhj = 0
        ' Resizes the grid before reading it, so rows beyond gzbgeshu are dropped and the loop
        ' below cannot index past the last row.
        Form1.DataGridView4.RowCount = gzbgeshu
        For i = 0 To gzbgeshu - 1
            ' Only rows whose column 1 equals True add to any sum.
            If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                ' The weight cbzhongliang counts the column 5 quantity only for the three
                ' categories named in gzbmingcheng(i, 0, 0). It is accumulated but not displayed
                ' here.
                If gzbmingcheng(i, 0, 0) = "本体钢构" Then
                    cbzhongliang += Form1.DataGridView4.Rows(i).Cells(5).Value
                End If
                If gzbmingcheng(i, 0, 0) = "钢梯平台" Then
                    cbzhongliang += Form1.DataGridView4.Rows(i).Cells(5).Value
                End If
                If gzbmingcheng(i, 0, 0) = "出口管道" Then
                    cbzhongliang += Form1.DataGridView4.Rows(i).Cells(5).Value
                End If
                ' Every included row adds its column 7 cost total, whatever its category.
                cbbjhj += Form1.DataGridView4.Rows(i).Cells(7).Value
            End If
        Next
        ' Shown in units of 10000: included totals of 25000 and 15000 give cbbjhj 40000, displayed
        ' as 4.
        Form1.TextBox13.Text = cbbjhj / 10000
        ' The grand total starts from the grid subtotal, and each checked extra amount below is
        ' added to it.
        cbhj = cbbjhj
        '除钢构
        If Form1.CheckBox2.Checked = True Then
            ' Val reads the box text, so an empty or non-numeric box counts as 0.
            cbhj += Val(Form1.TextBox32.Text)
        End If
        If Form1.CheckBox3.Checked = True Then
            cbhj += Val(Form1.TextBox33.Text)
        End If
        If Form1.CheckBox4.Checked = True Then
            cbhj += Val(Form1.TextBox34.Text)
        End If
        If Form1.CheckBox5.Checked = True Then
            cbhj += Val(Form1.TextBox17.Text)
        End If
        If Form1.CheckBox6.Checked = True Then
            cbhj += Val(Form1.TextBox19.Text)
        End If
        If Form1.CheckBox7.Checked = True Then
            cbhj += Val(Form1.TextBox18.Text)
        End If
        ' Same scale as TextBox13, now including the checked extras.
        Form1.TextBox20.Text = cbhj / 10000
        ' Runs only after both cost boxes hold their new values.
        jiagexinxi()
    End Sub
    ''' <summary>
    ''' Mirrors the cost update but reads the quote columns: 8 for weight, 10 for total. It uses its
    ''' own checkbox and text box pairs and its own bj* sums.
    ''' </summary>
    Public Sub baojiajiagegengxin() '报价价格更新
        bjzhongliang = 0
        bjbjhj = 0
        bjhj = 0
        Form1.DataGridView4.RowCount = gzbgeshu
        For i = 0 To gzbgeshu - 1
            If Form1.DataGridView4.Rows(i).Cells(1).Value = True Then
                If gzbmingcheng(i, 0, 0) = "本体钢构" Then
                    bjzhongliang += Form1.DataGridView4.Rows(i).Cells(8).Value
                End If
                If gzbmingcheng(i, 0, 0) = "钢梯平台" Then
                    bjzhongliang += Form1.DataGridView4.Rows(i).Cells(8).Value
                End If
                If gzbmingcheng(i, 0, 0) = "出口管道" Then
                    bjzhongliang += Form1.DataGridView4.Rows(i).Cells(8).Value
                End If
                bjbjhj += Form1.DataGridView4.Rows(i).Cells(10).Value
            End If
        Next
        ' The quote subtotal uses the same divide-by-10000 scaling as the cost side.
        Form1.TextBox40.Text = bjbjhj / 10000
        bjhj = bjbjhj

        '除钢构
        If Form1.CheckBox9.Checked = True Then
            bjhj += Val(Form1.TextBox25.Text)
        End If
        If Form1.CheckBox13.Checked = True Then
            bjhj += Val(Form1.TextBox23.Text)
        End If
        If Form1.CheckBox12.Checked = True Then
            bjhj += Val(Form1.TextBox22.Text)
        End If
        If Form1.CheckBox11.Checked = True Then
            bjhj += Val(Form1.TextBox27.Text)
        End If
        If Form1.CheckBox10.Checked = True Then
            bjhj += Val(Form1.TextBox26.Text)
        End If
        If Form1.CheckBox8.Checked = True Then
            bjhj += Val(Form1.TextBox24.Text)
        End If
        ' The quote grand total includes the checked extras.
        Form1.TextBox21.Text = bjhj / 10000
        jiagexinxi()
    End Sub
End Module
