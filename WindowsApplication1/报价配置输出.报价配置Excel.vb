' Builds a parts configuration table in a new Excel workbook from the checked rows of
' Form1.DataGridView4, using late-bound COM automation. It first counts the checked rows to size
' the bordered and formatted block, then writes a header at row 3 and one numbered row per checked
' grid row below it. Finally it either shows Excel to the user or saves the workbook beside the
' executable and quits Excel.
Imports System.Math
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D


Partial Module 报价配置输出
    Public Sub baojiapeizhishuchuexcel()
        Dim r As Integer
        Dim Mycount, j As Integer
        Dim xlapp, xlbook, xlsheet As Object
        xlbook = ""
        ' Error trapping covers only starting Excel and adding a workbook; if either fails, the
        ' user is told and the sub exits before any sheet access.
        On Error Resume Next
        xlapp = CreateObject("excel.Application")
        xlbook = xlapp.Workbooks.Add
        If Err.Number <> 0 Then
            MsgBox("不能运行Excel，请检查是否安装了Excel")
            Exit Sub
        End If
        On Error GoTo 0
        xlsheet = xlbook.Sheets("sheet1")
        xlsheet.Range("A2:G2").Merge()
        xlsheet.Rows("2:2").RowHeight = 26
        xlsheet.Cells(2, 1).Value = "气箱脉冲除尘器配置表"
        xlsheet.Columns("A:A").ColumnWidth = 5
        xlsheet.Columns("B:B").ColumnWidth = 18
        xlsheet.Columns("C:C").ColumnWidth = 18
        xlsheet.Columns("D:D").ColumnWidth = 4
        xlsheet.Columns("E:E").ColumnWidth = 8
        xlsheet.Columns("F:F").ColumnWidth = 10
        xlsheet.Columns("G:G").ColumnWidth = 15

        ' Mycount starts at 0 and counts rows whose column 1 value converts to True; the fill loop
        ' below repeats the same test, so the formatted block matches the rows written.
        For j = 0 To Form1.DataGridView4.RowCount - 1
            If Form1.DataGridView4.Rows(j).Cells(1).Value Then
                Mycount = Mycount + 1
            End If
        Next
        xlsheet.Range(xlsheet.Cells(2, 1), xlsheet.Cells(2, 7)).Borders(2).LineStyle = 1
        ' With 3 checked rows, Mycount + 3 = 6, so the block covers row 2 (title), row 3 (header)
        ' and rows 4 to 6 (data).
        xlsheet.Range(xlsheet.Cells(2, 1), xlsheet.Cells(Mycount + 3, 8)).Borders(1).LineStyle = 1
        xlsheet.Range(xlsheet.Cells(2, 1), xlsheet.Cells(Mycount + 3, 7)).Borders(3).LineStyle = 1
        xlsheet.Range(xlsheet.Cells(2, 1), xlsheet.Cells(Mycount + 3, 7)).Borders(4).LineStyle = 1


        xlsheet.Rows("3:" & Mycount + 3).RowHeight = 20
        xlsheet.Range(xlsheet.Cells(2, 1), xlsheet.Cells(Mycount + 3, 7)).Font.Name = "宋体"
        xlsheet.Range(xlsheet.Cells(2, 1), xlsheet.Cells(Mycount + 3, 7)).Font.Size = 12
        xlsheet.Range("A2:G2").Font.Size = 16
        ' -4108 is Excel's center constant, applied to both alignments.
        xlsheet.Range(xlsheet.Cells(2, 1), xlsheet.Cells(Mycount + 3, 7)).HorizontalAlignment = -4108
        xlsheet.Range(xlsheet.Cells(2, 1), xlsheet.Cells(Mycount + 3, 7)).VerticalAlignment = -4108
        r = 3
        xlsheet.Cells(r, 1).Value = "序号"
        xlsheet.Cells(r, 2).Value = "部件名称"
        xlsheet.Cells(r, 3).Value = "规格"
        xlsheet.Cells(r, 4).Value = "单位"
        xlsheet.Cells(r, 5).Value = "数量"
        xlsheet.Cells(r, 6).Value = "厂家"
        xlsheet.Cells(r, 7).Value = "备注"
        For j = 0 To Form1.DataGridView4.RowCount - 1
            If Form1.DataGridView4.Rows(j).Cells(1).Value Then
                r = r + 1
                ' The sequence number is r - 3, so the first data row, r = 4, is numbered 1.
                xlsheet.Cells(r, 1).Value = r - 3
                xlsheet.Cells(r, 2).Value = Form1.DataGridView4.Rows(j).Cells(2).Value
                xlsheet.Cells(r, 3).Value = Form1.DataGridView4.Rows(j).Cells(3).Value
                xlsheet.Cells(r, 4).Value = Form1.DataGridView4.Rows(j).Cells(4).Value
                ' Quantity, maker and remark come from grid columns 8, 11 and 12.
                xlsheet.Cells(r, 5).Value = Form1.DataGridView4.Rows(j).Cells(8).Value
                xlsheet.Cells(r, 6).Value = Form1.DataGridView4.Rows(j).Cells(11).Value
                xlsheet.Cells(r, 7).Value = Form1.DataGridView4.Rows(j).Cells(12).Value


            End If
        Next

        Dim result As Integer
        result = MsgBox("操作成功，是否打开Excel？", MsgBoxStyle.YesNo, "外部程序调用提示")
        If result = vbYes Then
            xlapp.Application.WindowState = 3
            xlapp.Application.Visible = True
        Else
            ' On No, the workbook is saved to the startup folder, then closed, and Excel quits so
            ' no hidden instance stays open.
            xlbook.Saveas(Application.StartupPath + "\气箱脉冲袋除尘器报价配置.xls")
            xlbook.close
            xlapp.Quit
        End If
        xlsheet = Nothing
        xlbook = Nothing
        xlapp = Nothing
        Exit Sub

    End Sub
End Module
