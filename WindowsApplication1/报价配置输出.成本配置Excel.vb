' Exports the ticked rows of Form1's DataGridView4 into a new Excel workbook through late-bound
' COM automation, laying them out as a titled cost configuration table with a header row and
' numbered data rows. The ticked rows are counted before anything is written so the borders, fonts
' and alignment can cover the final block. The user then chooses to show Excel or to have the
' workbook saved as an .xls in the startup folder and Excel closed.
Partial Module 报价配置输出
    Public Sub chengbenpeizhishuchuexcel()
        Dim owb As Object = ""
        Dim osheet As Object
        Dim I As Integer
        Dim iRows As Integer
        Dim K1, K2 As Integer
        Dim mb As Integer
        Dim selectedRows As Integer
        Dim a1 As Object
        On Error Resume Next
        Dim xlApp = CreateObject("excel.Application")
        owb = xlApp.workbooks.add
        If Err.Number Then MsgBox("不能运行Excel，请检查是否安装了Excel") : Exit Sub
        On Error GoTo 0
        osheet = owb.Sheets("sheet1")

        ' Row 1 stays empty; the title spans A to G on row 2.
        osheet.Range("A2:G2").Merge()
        osheet.Rows("2:2").RowHeight = 26
        osheet.cells(2, 1).value = "气箱脉冲除尘器成本配置表"
        osheet.Columns("A:A").ColumnWidth = 5
        osheet.Columns("B:B").ColumnWidth = 18
        osheet.Columns("C:C").ColumnWidth = 18
        osheet.Columns("D:D").ColumnWidth = 4
        osheet.Columns("E:E").ColumnWidth = 8
        osheet.Columns("F:F").ColumnWidth = 10
        osheet.Columns("G:G").ColumnWidth = 15

        ' Count the ticked rows first so the bordered and formatted block, rows 2 to selectedRows+3,
        ' is sized before any data is written. This test must match the one in the fill loop below.
        For I = 0 To Form1.DataGridView4.RowCount - 1
            If Form1.DataGridView4.Rows(I).Cells(1).Value Then
                selectedRows += 1
            End If
        Next

        osheet.Range(osheet.Cells(2, 1), osheet.Cells(2, 7)).Borders(2).LineStyle = 1
        ' Left borders run to column 8 so column H's left edge closes the right side of G; with 5
        ' ticked rows the block covers rows 2 to 8, with the header on row 3 and data on rows 4 to
        ' 8.
        osheet.Range(osheet.Cells(2, 1), osheet.Cells(selectedRows + 3, 8)).Borders(1).LineStyle = 1
        osheet.Range(osheet.Cells(2, 1), osheet.Cells(selectedRows + 3, 7)).Borders(3).LineStyle = 1
        osheet.Range(osheet.Cells(2, 1), osheet.Cells(selectedRows + 3, 7)).Borders(4).LineStyle = 1
        osheet.Rows("3:" & selectedRows + 3).RowHeight = 20
        osheet.Range(osheet.Cells(2, 1), osheet.Cells(selectedRows + 3, 7)).Font.Name = "宋体"
        osheet.Range(osheet.Cells(2, 1), osheet.Cells(selectedRows + 3, 7)).Font.Size = 12
        osheet.Range("A2:G2").Font.Size = 16
        osheet.Range(osheet.Cells(2, 1), osheet.Cells(selectedRows + 3, 7)).HorizontalAlignment = -4108
        osheet.Range(osheet.Cells(2, 1), osheet.Cells(selectedRows + 3, 7)).VerticalAlignment = -4108

        iRows = 3
        osheet.Cells(iRows, 1).Value = "序号"
        osheet.Cells(iRows, 2).Value = "部件名称"
        osheet.Cells(iRows, 3).Value = "规格"
        osheet.Cells(iRows, 4).Value = "单位"
        osheet.Cells(iRows, 5).Value = "数量"
        osheet.Cells(iRows, 6).Value = "厂家"
        osheet.Cells(iRows, 7).Value = "备注"
        For I = 0 To Form1.DataGridView4.RowCount - 1
            If Form1.DataGridView4.Rows(I).Cells(1).Value Then
                iRows = iRows + 1
                ' iRows - 3 numbers the output rows 1, 2, 3 and so on, so the numbers stay
                ' consecutive when unticked grid rows are skipped.
                osheet.Cells(iRows, 1).Value = iRows - 3
                osheet.Cells(iRows, 2).Value = Form1.DataGridView4.Rows(I).Cells(2).Value
                osheet.Cells(iRows, 3).Value = Form1.DataGridView4.Rows(I).Cells(3).Value
                osheet.Cells(iRows, 4).Value = Form1.DataGridView4.Rows(I).Cells(4).Value
                osheet.Cells(iRows, 5).Value = Form1.DataGridView4.Rows(I).Cells(5).Value
                ' Grid columns 6 to 10 are not exported; columns 11 and 12 fill F and G.
                osheet.Cells(iRows, 6).Value = Form1.DataGridView4.Rows(I).Cells(11).Value
                osheet.Cells(iRows, 7).Value = Form1.DataGridView4.Rows(I).Cells(12).Value
            End If
        Next

        ' OkOnly adds nothing here, so the box shows Yes and No.
        Dim answer As Integer = MsgBox("操作成功，是否打开Excel？", MsgBoxStyle.YesNo + MsgBoxStyle.OkOnly, "外部程序调用提示")

        If answer = vbYes Then
            xlApp.Application.WindowState = 3
            xlApp.Application.Visible = True
        Else
            ' The file name is fixed, so each export without opening Excel targets the same path.
            owb.Saveas(Application.StartupPath & "\气箱脉冲袋除尘器成本配置" & ".xls")
            owb.close
            xlApp.Quit
        End If
        
        osheet = Nothing
        owb = Nothing
        xlApp = Nothing
    End Sub

End Module
