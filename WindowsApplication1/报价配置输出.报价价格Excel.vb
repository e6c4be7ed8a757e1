' Builds an itemized price table in a new Excel workbook, driven by late-bound COM calls, from the
' checked rows of Form1.DataGridView4 and the optional fee rows that Form1's check boxes switch
' on. It first counts the rows it will write, then uses that count to size the borders, fonts and
' alignment of the table before any values are written. The module-level flags danjiadanwei and
' zongjiadanwei choose whether prices are written as they are or divided by 10000. The totals
' bjbjhj and bjhj are read from module state and are not computed here. At the end the user either
' sees Excel or the workbook is saved next to the executable and Excel is shut down.
Partial Module 报价配置输出
    Sub baojiajiageshuchuexcel()
        Dim jishu As Integer = 0
        Dim xlbook As Object = ""
        Dim xlsheet As Object
        Dim answer As Integer
        ' The error trap covers only starting Excel and adding a workbook; if CreateObject fails,
        ' Workbooks.Add fails too, so one Err check catches both.
        On Error Resume Next
        Dim xlapplication As Object = CreateObject("excel.Application")

        xlbook = xlapplication.Workbooks.Add
        If Err.Number <> 0 Then
            MsgBox("不能运行Excel，请检查是否安装了Excel")
            Exit Sub
        End If
        ' Normal error handling is restored so later COM failures raise instead of being silently
        ' skipped.
        On Error GoTo 0

        xlsheet = xlbook.Sheets("sheet1")


        xlsheet.Range("A2:I2").Merge()
        xlsheet.Rows("2:2").RowHeight = 26
        xlsheet.Cells(2, 1).Value = "气箱脉冲除尘器分项报价表"
        xlsheet.Columns("A:A").ColumnWidth = 4
        xlsheet.Columns("B:B").ColumnWidth = 18
        xlsheet.Columns("C:C").ColumnWidth = 18
        xlsheet.Columns("D:D").ColumnWidth = 4
        xlsheet.Columns("E:E").ColumnWidth = 6
        xlsheet.Columns("F:F").ColumnWidth = 8
        xlsheet.Columns("G:G").ColumnWidth = 8
        xlsheet.Columns("H:H").ColumnWidth = 10
        xlsheet.Columns("I:I").ColumnWidth = 15

        ' jishu must count exactly the rows the later loops write, because it fixes the formatted
        ' range. Both loops therefore use the same Cells(1) truth test, and the same six check
        ' boxes are counted below.
        For i = 0 To Form1.DataGridView4.RowCount - 1
            If Form1.DataGridView4.Rows(i).Cells(1).Value Then
                jishu = jishu + 1
            End If
        Next
        If Form1.CheckBox9.Checked = True Then jishu = jishu + 1
        If Form1.CheckBox13.Checked = True Then jishu = jishu + 1
        If Form1.CheckBox12.Checked = True Then jishu = jishu + 1
        If Form1.CheckBox11.Checked = True Then jishu = jishu + 1
        If Form1.CheckBox10.Checked = True Then jishu = jishu + 1
        If Form1.CheckBox8.Checked = True Then jishu = jishu + 1

        xlsheet.Range(xlsheet.Cells(2, 1), xlsheet.Cells(2, 9)).Borders(2).LineStyle = 1
        ' The table ends at row jishu + 5: title row 2, header row 3, jishu item rows, and the
        ' parts subtotal and grand total rows. With 4 checked parts and 2 fees, jishu is 6 and the
        ' table spans rows 2 to 11.
        xlsheet.Range(xlsheet.Cells(2, 1), xlsheet.Cells(jishu + 5, 10)).Borders(1).LineStyle = 1
        xlsheet.Range(xlsheet.Cells(2, 1), xlsheet.Cells(jishu + 5, 9)).Borders(3).LineStyle = 1
        xlsheet.Range(xlsheet.Cells(2, 1), xlsheet.Cells(jishu + 5, 9)).Borders(4).LineStyle = 1
        xlsheet.Rows("3:" & (jishu + 5)).RowHeight = 20
        ' This runs after the range-wide height of 20 so that the header row, whose price headers
        ' hold a line break, ends up taller.
        xlsheet.Rows("3:3").RowHeight = 25

        xlsheet.Range(xlsheet.Cells(2, 1), xlsheet.Cells(jishu + 5, 9)).Font.Name = "宋体"
        xlsheet.Range(xlsheet.Cells(2, 1), xlsheet.Cells(jishu + 5, 9)).Font.Size = 12
        xlsheet.Range("A2:I2").Font.Size = 16
        ' -4108 is Excel's center constant; the total rows later override it with right (-4152)
        ' and left (-4131) alignment for their labels.
        xlsheet.Range(xlsheet.Cells(2, 1), xlsheet.Cells(jishu + 5, 9)).HorizontalAlignment = -4108
        xlsheet.Range(xlsheet.Cells(2, 1), xlsheet.Cells(jishu + 5, 9)).VerticalAlignment = -4108
        Dim j As Integer = 3
        xlsheet.Cells(j, 1).Value = "序号"
        xlsheet.Cells(j, 2).Value = "部件名称"
        xlsheet.Cells(j, 3).Value = "规格"
        xlsheet.Cells(j, 4).Value = "单位"
        xlsheet.Cells(j, 5).Value = "数量"
        ' When the unit flag is not 1, the header says 万元 and each value below is divided by
        ' 10000.
        If danjiadanwei = 1 Then
            xlsheet.Cells(j, 6).Value = "单价" & vbCrLf & "(元)"
        Else
            xlsheet.Cells(j, 6).Value = "单价" & vbCrLf & "(万元)"
        End If
        If zongjiadanwei = 1 Then
            xlsheet.Cells(j, 7).Value = "总价" & vbCrLf & "(元)"
        Else
            xlsheet.Cells(j, 7).Value = "总价" & vbCrLf & "(万元)"
        End If
        xlsheet.Cells(j, 8).Value = "厂家"
        xlsheet.Cells(j, 9).Value = "备注"
        For i = 0 To Form1.DataGridView4.RowCount - 1
            ' The item number is j - 3, so the first data row at sheet row 4 is numbered 1.
            If Form1.DataGridView4.Rows(i).Cells(1).Value Then
                j = j + 1
                xlsheet.Cells(j, 1).Value = j - 3
                xlsheet.Cells(j, 2).Value = Form1.DataGridView4.Rows(i).Cells(2).Value
                xlsheet.Cells(j, 3).Value = Form1.DataGridView4.Rows(i).Cells(3).Value
                xlsheet.Cells(j, 4).Value = Form1.DataGridView4.Rows(i).Cells(4).Value
                xlsheet.Cells(j, 5).Value = Form1.DataGridView4.Rows(i).Cells(8).Value
                If danjiadanwei = 1 Then
                    xlsheet.Cells(j, 6).Value = Form1.DataGridView4.Rows(i).Cells(9).Value
                Else
                    ' Format returns text with four decimals, so a unit price of 123456 is written
                    ' as the string "12.3456" rather than a number.
                    xlsheet.Cells(j, 6).Value = Format(Form1.DataGridView4.Rows(i).Cells(9).Value / 10000, "0.0000")
                End If
                If zongjiadanwei = 1 Then
                    xlsheet.Cells(j, 7).Value = Form1.DataGridView4.Rows(i).Cells(10).Value
                Else
                    xlsheet.Cells(j, 7).Value = Format(Form1.DataGridView4.Rows(i).Cells(10).Value / 10000, "0.0000")
                End If
                xlsheet.Cells(j, 8).Value = Form1.DataGridView4.Rows(i).Cells(11).Value
                xlsheet.Cells(j, 9).Value = Form1.DataGridView4.Rows(i).Cells(12).Value
            End If
        Next

        ' The parts subtotal row merges columns A to F for its label, puts the amount in G and the
        ' unit word in H.
        j = j + 1
        xlsheet.Range(xlsheet.Cells(j, 1), xlsheet.Cells(j, 6)).Merge()
        xlsheet.Cells(j, 1).Value = "部件价格合计"
        xlsheet.Cells(j, 1).HorizontalAlignment = -4152
        If zongjiadanwei = 1 Then
            xlsheet.Cells(j, 7).Value = bjbjhj
        Else
            xlsheet.Cells(j, 7).Value = Format(bjbjhj / 10000, "0.0000")
        End If
        If zongjiadanwei = 1 Then
            xlsheet.Cells(j, 8).Value = "元"
        Else
            xlsheet.Cells(j, 8).Value = "万元"
        End If
        xlsheet.Cells(j, 8).HorizontalAlignment = -4131
        If Form1.CheckBox9.Checked = True Then
            j = j + 1
            ' Fee rows are numbered j - 4 because the subtotal row sits between the parts and the
            ' fees. With 4 parts, the subtotal is at row 8 and the first fee at row 9 gets number
            ' 5.
            xlsheet.Cells(j, 1).Value = j - 4
            xlsheet.Range(xlsheet.Cells(j, 2), xlsheet.Cells(j, 6)).Merge()
            xlsheet.Cells(j, 2).Value = "加工费用"
            If zongjiadanwei = 1 Then
                ' In yuan mode the text box content is written as raw text, without Val, so it is
                ' not forced to a number.
                xlsheet.Cells(j, 7).Value = Form1.TextBox25.Text
            Else
                ' Val reads the text box, so empty or non-numeric text counts as 0.
                xlsheet.Cells(j, 7).Value = Format(Val(Form1.TextBox25.Text) / 10000, "0.0000")
            End If
        End If
        If Form1.CheckBox13.Checked = True Then
            j = j + 1
            xlsheet.Cells(j, 1).Value = j - 4
            xlsheet.Range(xlsheet.Cells(j, 2), xlsheet.Cells(j, 6)).Merge()
            xlsheet.Cells(j, 2).Value = "运输费用"
            If zongjiadanwei = 1 Then
                xlsheet.Cells(j, 7).Value = Form1.TextBox23.Text
            Else
                xlsheet.Cells(j, 7).Value = Format(Val(Form1.TextBox23.Text) / 10000, "0.0000")
            End If
        End If
        If Form1.CheckBox12.Checked = True Then
            j = j + 1
            xlsheet.Cells(j, 1).Value = j - 4
            xlsheet.Range(xlsheet.Cells(j, 2), xlsheet.Cells(j, 6)).Merge()
            xlsheet.Cells(j, 2).Value = "安装费用"
            If zongjiadanwei = 1 Then
                xlsheet.Cells(j, 7).Value = Form1.TextBox22.Text
            Else
                xlsheet.Cells(j, 7).Value = Format(Val(Form1.TextBox22.Text) / 10000, "0.0000")
            End If
        End If
        If Form1.CheckBox11.Checked = True Then
            j = j + 1
            xlsheet.Cells(j, 1).Value = j - 4
            xlsheet.Range(xlsheet.Cells(j, 2), xlsheet.Cells(j, 6)).Merge()
            xlsheet.Cells(j, 2).Value = "管理费用"
            If zongjiadanwei = 1 Then
                xlsheet.Cells(j, 7).Value = Form1.TextBox27.Text
            Else
                xlsheet.Cells(j, 7).Value = Format(Val(Form1.TextBox27.Text) / 10000, "0.0000")
            End If
        End If
        If Form1.CheckBox10.Checked = True Then
            j = j + 1
            xlsheet.Cells(j, 1).Value = j - 4
            xlsheet.Range(xlsheet.Cells(j, 2), xlsheet.Cells(j, 6)).Merge()
            xlsheet.Cells(j, 2).Value = "其他费用"
            If zongjiadanwei = 1 Then
                xlsheet.Cells(j, 7).Value = Form1.TextBox26.Text
            Else
                xlsheet.Cells(j, 7).Value = Format(Val(Form1.TextBox26.Text) / 10000, "0.0000")
            End If
        End If
        If Form1.CheckBox8.Checked = True Then
            j = j + 1
            xlsheet.Cells(j, 1).Value = j - 4
            xlsheet.Range(xlsheet.Cells(j, 2), xlsheet.Cells(j, 6)).Merge()
            xlsheet.Cells(j, 2).Value = "税费"
            If zongjiadanwei = 1 Then
                xlsheet.Cells(j, 7).Value = Form1.TextBox24.Text
            Else
                xlsheet.Cells(j, 7).Value = Format(Val(Form1.TextBox24.Text) / 10000, "0.0000")
            End If
        End If
        ' The grand total row always follows the last fee row, whichever fees are checked, and
        ' matches the row jishu + 5 used for the formatting above.
        j = j + 1
        xlsheet.Range(xlsheet.Cells(j, 1), xlsheet.Cells(j, 6)).Merge()
        xlsheet.Cells(j, 1).Value = "总价合计"
        xlsheet.Cells(j, 1).HorizontalAlignment = -4152
        If zongjiadanwei = 1 Then
            xlsheet.Cells(j, 7).Value = bjhj
        Else
            xlsheet.Cells(j, 7).Value = Format(bjhj / 10000, "0.0000")
        End If
        If zongjiadanwei = 1 Then
            xlsheet.Cells(j, 8).Value = "元"
        Else
            xlsheet.Cells(j, 8).Value = "万元"
        End If
        xlsheet.Cells(j, 8).HorizontalAlignment = -4131

        ' Choosing Yes leaves the workbook unsaved and shows Excel to the user; any other answer
        ' saves the workbook and closes Excel so no hidden Excel process is left behind.
        answer = MsgBox("操作成功，是否打开Excel？", vbYesNo, "外部程序调用提示")
        If answer = MsgBoxResult.Yes Then
            xlapplication.Application.WindowState = 3 '最大化窗体
            xlapplication.Application.Visible = True
        Else
            ' The file name is fixed and placed in the program's startup folder, so each export
            ' goes to the same path.
            xlbook.Saveas(Application.StartupPath & "\气箱脉冲袋除尘器报价价格表.xls")
            xlbook.close()
            xlapplication.Quit()
        End If

        ' Assigning vbNullString drops this procedure's references to the COM objects once the
        ' work is done.
        xlsheet = vbNullString
        xlbook = vbNullString
        xlapplication = vbNullString
    End Sub
End Module
