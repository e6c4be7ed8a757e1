' Builds a cost quotation table for a pulse bag dust collector in a new Excel workbook, using the
' form's component grid and its optional cost checkboxes. The one routine starts Excel through
' late-bound COM. It counts the selected grid rows and the checked costs to size and format the
' table area first, then fills it row by row: the header, each selected component, the component
' subtotal, each checked cost and the overall total. Money cells follow the module-level unit
' flags: a value of 1 keeps yuan, and any other value divides by 10000 and formats the result to
' four decimals. At the end the user either views Excel or has the workbook saved next to the
' executable and Excel closed.
Partial Module 报价配置输出
    Public Sub chengbenjiageshuchuexcel()
        ' Errors are ignored only while Excel starts and a workbook is added; if either step
        ' fails, Err is set and the sub leaves with a message before anything is written.
        On Error Resume Next
        Dim xlsApp = CreateObject("excel.Application")
        Dim xlsBook = xlsApp.Workbooks.Add
        If Err.Number <> 0 Then
            MsgBox("不能运行Excel，请检查是否安装了Excel")
            Exit Sub
        End If
        ' Normal error raising is restored here, so a later failure while filling cells stops the
        ' routine instead of being skipped.
        On Error GoTo 0
        Dim xlssheet = xlsBook.Sheets("sheet1")
        Dim selectedRows As Integer
        selectedRows = 0
        ' The title is merged across A to I, the nine columns the table uses below.
        xlssheet.Range("A2:I2").Merge()
        xlssheet.Rows("2:2").RowHeight = 26
        xlssheet.Cells(2, 1).Value = "气箱脉冲除尘器分项成本报价表"

        xlssheet.Columns("A:A").ColumnWidth = 4
        xlssheet.Columns("B:B").ColumnWidth = 18
        xlssheet.Columns("C:C").ColumnWidth = 18
        xlssheet.Columns("D:D").ColumnWidth = 4
        xlssheet.Columns("E:E").ColumnWidth = 6
        xlssheet.Columns("F:F").ColumnWidth = 8
        xlssheet.Columns("G:G").ColumnWidth = 8
        xlssheet.Columns("H:H").ColumnWidth = 10
        xlssheet.Columns("I:I").ColumnWidth = 15
        '报表具体内容及格式定义

        For i As Integer = 0 To Form1.DataGridView4.RowCount - 1 Step 1
            ' Column 1 of the grid works as a selection flag. This test must stay the same as the
            ' one in the export loop below, or the formatted area will not match the rows actually
            ' written.
            If Form1.DataGridView4.Rows(i).Cells(1).Value Then
                selectedRows = selectedRows + 1
            End If
        Next
        ' selectedRows counts every row between the header and the total except the subtotal. The
        ' table therefore spans rows 2 to selectedRows+5: the title, the header, the components, the
        ' subtotal, the optional costs and the total. For example, 3 components and 2 checked costs
        ' end at row 10.
        If Form1.CheckBox2.Checked Then selectedRows = selectedRows + 1
        If Form1.CheckBox3.Checked Then selectedRows = selectedRows + 1
        If Form1.CheckBox4.Checked Then selectedRows = selectedRows + 1
        If Form1.CheckBox5.Checked Then selectedRows = selectedRows + 1
        If Form1.CheckBox6.Checked Then selectedRows = selectedRows + 1
        If Form1.CheckBox7.Checked Then selectedRows = selectedRows + 1

        ' Border indices 1 to 4 draw the left, right, top and bottom edge of each cell. The
        ' left-edge range below runs to column 10, so the left edges of column J close off the
        ' right side of column I.
        xlssheet.Range(xlssheet.Cells(2, 1), xlssheet.Cells(2, 9)).Borders(2).LineStyle = 1

        xlssheet.Range(xlssheet.Cells(2, 1), xlssheet.Cells(selectedRows + 5, 10)).Borders(1).LineStyle = 1
        xlssheet.Range(xlssheet.Cells(2, 1), xlssheet.Cells(selectedRows + 5, 9)).Borders(3).LineStyle = 1
        xlssheet.Range(xlssheet.Cells(2, 1), xlssheet.Cells(selectedRows + 5, 9)).Borders(4).LineStyle = 1


        ' All table rows get height 20 first; the header row is then raised to 25, so these two
        ' lines must stay in this order.
        xlssheet.Rows("3:" & selectedRows + 5).RowHeight = 20
        xlssheet.Rows("3:3").RowHeight = 25

        xlssheet.Range(xlssheet.Cells(2, 1), xlssheet.Cells(selectedRows + 5, 9)).Font.Name = "宋体"
        xlssheet.Range(xlssheet.Cells(2, 1), xlssheet.Cells(selectedRows + 5, 9)).Font.Size = 12

        xlssheet.Range("A2:I2").Font.Size = 16
        xlssheet.Range(xlssheet.Cells(2, 1), xlssheet.Cells(selectedRows + 5, 9)).HorizontalAlignment = -4108
        xlssheet.Range(xlssheet.Cells(2, 1), xlssheet.Cells(selectedRows + 5, 9)).VerticalAlignment = -4108


        ' hs is the current sheet row. It starts at header row 3 and is incremented before each
        ' new row is written.
        Dim hs As Integer = 3
        xlssheet.Cells(hs, 1).Value = "序号"
        xlssheet.Cells(hs, 2).Value = "部件名称"
        xlssheet.Cells(hs, 3).Value = "规格"
        xlssheet.Cells(hs, 4).Value = "单位"
        xlssheet.Cells(hs, 5).Value = "数量"
        ' The header label must match the conversion chosen by the same flag in the loop below, or
        ' the figures will show in the wrong unit.
        If danjiadanwei = 1 Then
            xlssheet.Cells(hs, 6).Value = "单价" & vbCrLf & "(元)"
        Else
            xlssheet.Cells(hs, 6).Value = "单价" & vbCrLf & "(万元)"
        End If
        If zongjiadanwei = 1 Then
            xlssheet.Cells(hs, 7).Value = "总价" & vbCrLf & "(元)"
        Else
            xlssheet.Cells(hs, 7).Value = "总价" & vbCrLf & "(万元)"
        End If

        xlssheet.Cells(hs, 8).Value = "厂家"
        xlssheet.Cells(hs, 9).Value = "备注"
        For i As Integer = 0 To Form1.DataGridView4.RowCount - 1 Step 1
            If Form1.DataGridView4.Rows(i).Cells(1).Value Then
                hs = hs + 1
                ' The serial number comes from the sheet row: the first component lands on row 4
                ' and gets 1.
                xlssheet.Cells(hs, 1).Value = hs - 3
                xlssheet.Cells(hs, 2).Value = Form1.DataGridView4.Rows(i).Cells(2).Value
                xlssheet.Cells(hs, 3).Value = Form1.DataGridView4.Rows(i).Cells(3).Value
                xlssheet.Cells(hs, 4).Value = Form1.DataGridView4.Rows(i).Cells(4).Value
                xlssheet.Cells(hs, 5).Value = Form1.DataGridView4.Rows(i).Cells(5).Value
                If danjiadanwei = 1 Then
                    xlssheet.Cells(hs, 6).Value = Form1.DataGridView4.Rows(i).Cells(6).Value
                Else
                    ' In ten-thousand-yuan mode a unit price of 25000 becomes "2.5000".
                    xlssheet.Cells(hs, 6).Value = Format(Form1.DataGridView4.Rows(i).Cells(6).Value / 10000, "0.0000")
                End If
                If zongjiadanwei = 1 Then
                    xlssheet.Cells(hs, 7).Value = Form1.DataGridView4.Rows(i).Cells(7).Value
                Else
                    xlssheet.Cells(hs, 7).Value = Format(Form1.DataGridView4.Rows(i).Cells(7).Value / 10000, "0.0000")
                End If

                ' Sheet columns 8 and 9 take grid cells 11 and 12; grid cells 8 to 10 are not
                ' exported.
                xlssheet.Cells(hs, 8).Value = Form1.DataGridView4.Rows(i).Cells(11).Value
                xlssheet.Cells(hs, 9).Value = Form1.DataGridView4.Rows(i).Cells(12).Value
            End If
        Next

        ' The subtotal shows the module-level cbbjhj. It is not summed from the rows written
        ' above, so it holds whatever that variable held when the export was called.
        hs = hs + 1
        xlssheet.Range(xlssheet.Cells(hs, 1), xlssheet.Cells(hs, 6)).Merge()
        xlssheet.Cells(hs, 1).Value = "部件成本合计"
        xlssheet.Cells(hs, 1).HorizontalAlignment = -4152
        If zongjiadanwei = 1 Then
            xlssheet.Cells(hs, 7).Value = cbbjhj
        Else
            xlssheet.Cells(hs, 7).Value = Format(cbbjhj / 10000, "0.0000")
        End If

        If zongjiadanwei = 1 Then
            ' The unit name sits beside the subtotal so the figure reads correctly in either mode.
            xlssheet.Cells(hs, 8).Value = "元"
        Else
            xlssheet.Cells(hs, 8).Value = "万元"
        End If
        xlssheet.Cells(hs, 8).HorizontalAlignment = -4131

        If Form1.CheckBox2.Checked Then
            hs = hs + 1
            ' The numbering goes on from the components but skips the subtotal row, hence hs - 4.
            ' With 3 components on rows 4 to 6 and the subtotal on row 7, the first checked cost
            ' is on row 8 and gets 4.
            xlssheet.Cells(hs, 1).Value = hs - 4
            xlssheet.Range(xlssheet.Cells(hs, 2), xlssheet.Cells(hs, 6)).Merge()
            xlssheet.Cells(hs, 2).Value = "加工成本"
            If zongjiadanwei = 1 Then
                ' In yuan mode the text box content goes in as typed; only the other branch parses
                ' it.
                xlssheet.Cells(hs, 7).Value = Form1.TextBox32.Text
            Else
                ' Val reads the text box, so empty or non-numeric text counts as 0.
                xlssheet.Cells(hs, 7).Value = Format(Val(Form1.TextBox32.Text) / 10000, "0.0000")
            End If

        End If
        ' Each cost block follows the same pattern. The order of the blocks sets the row order,
        ' and the checkboxes tested here must be the same ones counted when the table was sized.
        If Form1.CheckBox3.Checked Then
            hs = hs + 1
            xlssheet.Cells(hs, 1).Value = hs - 4
            xlssheet.Range(xlssheet.Cells(hs, 2), xlssheet.Cells(hs, 6)).Merge()
            xlssheet.Cells(hs, 2).Value = "运输成本"
            If zongjiadanwei = 1 Then
                xlssheet.Cells(hs, 7).Value = Form1.TextBox33.Text
            Else
                xlssheet.Cells(hs, 7).Value = Format(Val(Form1.TextBox33.Text) / 10000, "0.0000")
            End If

        End If
        If Form1.CheckBox4.Checked Then
            hs = hs + 1
            xlssheet.Cells(hs, 1).Value = hs - 4
            xlssheet.Range(xlssheet.Cells(hs, 2), xlssheet.Cells(hs, 6)).Merge()
            xlssheet.Cells(hs, 2).Value = "安装成本"
            If zongjiadanwei = 1 Then
                xlssheet.Cells(hs, 7).Value = Form1.TextBox34.Text
            Else
                xlssheet.Cells(hs, 7).Value = Format(Val(Form1.TextBox34.Text) / 10000, "0.0000")
            End If
        End If
        If Form1.CheckBox5.Checked Then
            hs = hs + 1
            xlssheet.Cells(hs, 1).Value = hs - 4
            xlssheet.Range(xlssheet.Cells(hs, 2), xlssheet.Cells(hs, 6)).Merge()
            xlssheet.Cells(hs, 2).Value = "管理成本"
            If zongjiadanwei = 1 Then
                xlssheet.Cells(hs, 7).Value = Form1.TextBox17.Text
            Else
                xlssheet.Cells(hs, 7).Value = Format(Val(Form1.TextBox17.Text) / 10000, "0.0000")
            End If

        End If


        If Form1.CheckBox6.Checked Then
            hs = hs + 1
            xlssheet.Cells(hs, 1).Value = hs - 4
            xlssheet.Range(xlssheet.Cells(hs, 2), xlssheet.Cells(hs, 6)).Merge()
            xlssheet.Cells(hs, 2).Value = "其他成本"
            If zongjiadanwei = 1 Then
                xlssheet.Cells(hs, 7).Value = Form1.TextBox19.Text
            Else
                xlssheet.Cells(hs, 7).Value = Format(Val(Form1.TextBox19.Text) / 10000, "0.0000")
            End If
        End If
        If Form1.CheckBox7.Checked Then
            hs = hs + 1
            xlssheet.Cells(hs, 1).Value = hs - 4
            xlssheet.Range(xlssheet.Cells(hs, 2), xlssheet.Cells(hs, 6)).Merge()
            xlssheet.Cells(hs, 2).Value = "税费成本"
            If zongjiadanwei = 1 Then
                xlssheet.Cells(hs, 7).Value = Form1.TextBox18.Text
            Else
                xlssheet.Cells(hs, 7).Value = Format(Val(Form1.TextBox18.Text) / 10000, "0.0000")
            End If
        End If
        hs = hs + 1
        xlssheet.Range(xlssheet.Cells(hs, 1), xlssheet.Cells(hs, 6)).Merge()
        ' The grand total shows the module-level cbhj, laid out like the subtotal row: the label
        ' is merged over A to F and aligned right.
        xlssheet.Cells(hs, 1).Value = "总成本合计"
        xlssheet.Cells(hs, 1).HorizontalAlignment = -4152
        If zongjiadanwei = 1 Then
            xlssheet.Cells(hs, 7).Value = cbhj
        Else
            xlssheet.Cells(hs, 7).Value = Format(cbhj / 10000, "0.0000")
        End If
        If zongjiadanwei = 1 Then
            xlssheet.Cells(hs, 8).Value = "元"
        Else
            xlssheet.Cells(hs, 8).Value = "万元"
        End If
        xlssheet.Cells(hs, 8).HorizontalAlignment = -4131


        ' Choosing Yes leaves Excel running, visible and maximized with the workbook unsaved.
        ' Choosing No saves it under a fixed name in the startup folder and quits Excel.
        Dim answer As Integer = MsgBox("操作成功，是否打开Excel？", vbYesNo, "外部程序调用提示")
        If answer = vbYes Then
            xlsApp.Application.WindowState = 3
            xlsApp.Application.Visible = True
        Else
            xlsBook.Saveas(Application.StartupPath & "\气箱脉冲袋除尘器成本价格表.xls")
            xlsBook.close()
            xlsApp.Quit()
        End If

        ' The references to the COM objects are cleared once the routine no longer needs them.
        xlssheet = Nothing
        xlsBook = Nothing
        xlsApp = Nothing
    End Sub
End Module
