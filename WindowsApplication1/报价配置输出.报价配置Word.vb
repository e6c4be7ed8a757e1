' Builds a Word document through late-bound COM automation, with a centered title followed by a
' table that has a header row and one row for each checked row of Form1.DataGridView4. A first
' pass over the grid counts the checked rows so the table can be created at its final size. A
' second pass copies grid columns 2, 3, 4, 8, 11 and 12 into it. The user then chooses between
' showing Word or saving the file beside the executable and quitting Word.
Partial Module 报价配置输出
    Sub baojiapeizhishuchuword()
        ' Every later COM or grid error is skipped silently, so the checks after Documents.Add and
        ' after the save are the only places a failure is reported.
        On Error Resume Next
        Dim Row, count, tableRow As Integer
        Dim worddoc, tableRange, mytable, titleRange As Object '声明为变量
        Dim wordapp As Object
        Dim RetVal As Integer
        worddoc = ""
        wordapp = CreateObject("Word.Application")
        worddoc = wordapp.Documents.Add()
        ' This catches a failure of CreateObject or Documents.Add, the first point where a missing
        ' Word installation shows up.
        If Err.Number <> 0 Then
            MsgBox("不能运行Word,请检查是否安装了Word")
            Exit Sub
        End If
        titleRange = worddoc.Range(0, 0)
        titleRange.InsertBefore("气箱脉冲除尘器配置表")
        titleRange.Font.Size = 16
        titleRange.ParagraphFormat.Alignment = 1
        ' The title has ten characters, so offset 10 places the table right after it.
        tableRange = worddoc.Range(10, 10)
        For Row = 0 To Form1.DataGridView4.RowCount - 1
            ' Column 1 is read as a truth value, so only checked rows count toward the table size.
            If Form1.DataGridView4.Rows(Row).Cells(1).Value Then
                count = count + 1
            End If
        Next Row
        ' One extra row is reserved for the header, so three checked rows give a 4-by-7 table.
        mytable = worddoc.Tables.Add(tableRange, count + 1, 7)
        '设置文本列宽
        mytable.Columns(1).Width = 40
        mytable.Columns(2).Width = 100
        mytable.Columns(3).Width = 100
        mytable.Columns(4).Width = 40
        mytable.Columns(5).Width = 40
        mytable.Columns(6).Width = 80
        mytable.Columns(7).Width = 100
        mytable.Rows.Alignment = 1
        mytable.Borders.OutsideLineStyle = 9
        mytable.Borders.OutsideLineWidth = 12
        mytable.Borders.InsideLineStyle = 1
        With mytable
            ' All rows get the body formatting first, and the header row's larger font and height
            ' then override it.
            For tableRow = 1 To count + 1
                .Rows(tableRow).Range.ParagraphFormat.Alignment = 1
                .Rows(tableRow).Cells.VerticalAlignment = 1
                .Rows(tableRow).Range.Font.Size = 12
                .Rows(tableRow).Height = 22
            Next
            tableRow = 1
            .Rows(tableRow).Range.Font.Size = 14
            .Rows(tableRow).Height = 25
            .Cell(tableRow, 1).Range.InsertAfter("序号")
            .Cell(tableRow, 2).Range.InsertAfter("部件名称")
            .Cell(tableRow, 3).Range.InsertAfter("规格")
            .Cell(tableRow, 4).Range.InsertAfter("单位")
            .Cell(tableRow, 5).Range.InsertAfter("数量")
            .Cell(tableRow, 6).Range.InsertAfter("厂家")
            .Cell(tableRow, 7).Range.InsertAfter("备注")
        End With
        ' The test must match the counting pass, or the rows written would not match the table's
        ' size.
        For Row = 0 To Form1.DataGridView4.RowCount - 1
            With mytable
                If Form1.DataGridView4.Rows(Row).Cells(1).Value Then
                    ' tableRow is still 1 from the header, so it is incremented before writing and
                    ' data starts at row 2, numbered tableRow-1.
                    tableRow = tableRow + 1
                    .Cell(tableRow, 1).Range.InsertAfter(tableRow - 1)
                    .Cell(tableRow, 2).Range.InsertAfter(Form1.DataGridView4.Rows(Row).Cells(2).Value)
                    .Cell(tableRow, 3).Range.InsertAfter(Form1.DataGridView4.Rows(Row).Cells(3).Value)
                    .Cell(tableRow, 4).Range.InsertAfter(Form1.DataGridView4.Rows(Row).Cells(4).Value)
                    .Cell(tableRow, 5).Range.InsertAfter(Form1.DataGridView4.Rows(Row).Cells(8).Value)
                    .Cell(tableRow, 6).Range.InsertAfter(Form1.DataGridView4.Rows(Row).Cells(11).Value)
                    .Cell(tableRow, 7).Range.InsertAfter(Form1.DataGridView4.Rows(Row).Cells(12).Value)
                End If
            End With
        Next Row
        RetVal = MsgBox("操作成功，是否打开Word？", MsgBoxStyle.YesNo, "外部程序调用提示")
        If RetVal = vbYes Then
            worddoc.Application.WindowState = 3
            worddoc.Application.Visible = True
            tableRange = Nothing
            mytable = Nothing
            worddoc = Nothing
            wordapp = Nothing
        Else
            ' Errors skipped earlier are cleared, so the check below reports only failures from
            ' saving, closing or quitting.
            Err.Clear()
            worddoc.SaveAs(Application.StartupPath & "\气箱脉冲除尘器报价配置表.doc")
            tableRange = Nothing
            mytable = Nothing
            worddoc.Close()
            worddoc = Nothing
            wordapp.Quit()
            wordapp = Nothing
            If Err.Number <> 0 Then MsgBox("文件保存失败：" & Err.Description, , "外部程序调用提示") Else Beep()
        End If
    End Sub
End Module
