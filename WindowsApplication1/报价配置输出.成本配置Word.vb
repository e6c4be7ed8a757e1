' Exports the checked rows of Form1.DataGridView4 into a new Word document as a cost configuration
' table, driving Word through late-bound COM objects. It first counts the checked rows to size the
' table and writes a title and a header row. It then fills one table row per checked grid row, in
' grid order, with a running serial number. At the end the user chooses between showing Word with
' the unsaved document or saving it beside the executable and closing Word.
Partial Module 报价配置输出
    Public Sub chengbenpeizhishuchuword()
        ' Errors from here on do not stop the routine. A failing Word call is skipped silently, but
        ' a failed save is reported. Only the check after Documents.Add ends early.
        On Error Resume Next
        Dim i, j, selectedrowsum As Integer
        Dim wordapp, wordTableRange, wordTable
        Dim answer As Integer
        Dim worddoc As Object
        Dim titleRange As Object
        worddoc = ""
        '生成word文档,并指定
        '并将Form表单数据传送到word文档中.
        wordapp = CreateObject("Word.Application")
        worddoc = wordapp.Documents.Add(, , , )
        If Err.Number <> 0 Then
            MsgBox("不能运行Word,请检查是否安装了Word")
            Exit Sub
        End If
        titleRange = worddoc.Range(0, 0)
        titleRange.InsertBefore("气箱脉冲除尘器成本配置表")
        titleRange.Font.Size = 16
        titleRange.ParagraphFormat.Alignment = 1
        ' The title has 12 characters, so the empty range at position 12 puts the table right
        ' after the title.
        wordTableRange = worddoc.Range(12, 12)
        selectedrowsum = 0
        ' Column 1 of the grid is read as a Boolean check flag; for example, 5 grid rows with 3
        ' checked give a table of 4 rows by 7 columns, the extra row being the header.
        For j = 0 To Form1.DataGridView4.RowCount - 1
            If Form1.DataGridView4.Rows(j).Cells(1).Value Then
                selectedrowsum = selectedrowsum + 1
            End If
        Next


        'Add Table
        wordTable = worddoc.Tables.Add(wordTableRange, selectedrowsum + 1, 7)

        '定制表格样式
        wordTable.Columns(1).Width = 40
        wordTable.Columns(2).Width = 100
        wordTable.Columns(3).Width = 100
        wordTable.Columns(4).Width = 40
        wordTable.Columns(5).Width = 40
        wordTable.Columns(6).Width = 80
        wordTable.Columns(7).Width = 100

        wordTable.Rows.Alignment = 1
        wordTable.Borders.OutsideLineStyle = 9
        wordTable.Borders.OutsideLineWidth = 12
        wordTable.Borders.InsideLineStyle = 1
        With wordTable
            ' Every row, header included, gets the body formatting first; the header's larger font
            ' and height below then override it.
            For i = 1 To selectedrowsum + 1
                .Rows(i).Range.ParagraphFormat.Alignment = 1
                .Rows(i).Cells.VerticalAlignment = 1
                .Rows(i).Range.Font.Size = 12
                .Rows(i).Height = 22
            Next
            ' i is reused as the table row cursor, so the first data row becomes row 2 with serial
            ' number i - 1 = 1.
            i = 1
            .Rows(i).Range.Font.Size = 14
            .Rows(i).Height = 25
            .Cell(i, 1).Range.InsertAfter("序号")
            .Cell(i, 2).Range.InsertAfter("部件名称")
            .Cell(i, 3).Range.InsertAfter("规格")
            .Cell(i, 4).Range.InsertAfter("单位")
            .Cell(i, 5).Range.InsertAfter("数量")
            .Cell(i, 6).Range.InsertAfter("厂家")
            .Cell(i, 7).Range.InsertAfter("备注")
        End With

        '插入内容到各个单元格.
        For j = 0 To Form1.DataGridView4.RowCount - 1
            With wordTable
                ' This test must match the counting loop above; otherwise writes would land past
                ' the table's last row and be silently skipped.
                If Form1.DataGridView4.Rows(j).Cells(1).Value Then
                    i = i + 1
                    .Cell(i, 1).Range.InsertAfter(i - 1)
                    .Cell(i, 2).Range.InsertAfter(
                                  Form1.DataGridView4.Rows(j).Cells(2).Value
                                                                 )
                    .Cell(i, 3).Range.InsertAfter(
                                  Form1.DataGridView4.Rows(j).Cells(3).Value
                                                             )
                    .Cell(i, 4).Range.InsertAfter(
                                  Form1.DataGridView4.Rows(j).Cells(4).Value
                                                            )
                    .Cell(i, 5).Range.InsertAfter(
                                  Form1.DataGridView4.Rows(j).Cells(5).Value
                                                            )
                    ' Grid columns 11 and 12 fill the last two table columns; grid columns 6 to 10
                    ' are not exported.
                    .Cell(i, 6).Range.InsertAfter(
                                  Form1.DataGridView4.Rows(j).Cells(11).Value
                                                            )
                    .Cell(i, 7).Range.InsertAfter(
                                  Form1.DataGridView4.Rows(j).Cells(12).Value
                                                             )

                End If
            End With

        Next
        answer = MsgBox("操作成功，是否打开Word？", vbYesNo, "外部程序调用提示")
        If answer = vbYes Then
            '打开word.
            worddoc.Application.WindowState = 3
            worddoc.Application.Visible = True '打开wordapp

            ' Word is left running and visible with an unsaved document, so only the references
            ' are dropped here and the user closes Word.
            wordTableRange = Nothing
            wordTable = Nothing
            worddoc = Nothing
            wordapp = Nothing
        Else
            '保存
            Err.Clear()
            ' Err.Clear above discards any earlier skipped errors, so the check below reports only
            ' failures from saving, closing or quitting.
            worddoc.SaveAs(Application.StartupPath & "\气箱脉冲除尘器成本配置表.doc")
            wordTableRange = Nothing
            wordTable = Nothing
            worddoc.Close()
            worddoc = Nothing
            wordapp.Quit()
            wordapp = Nothing '关闭word程序
            If Err.Number <> 0 Then MsgBox("文件保存失败：" & Err.Description, , "外部程序调用提示") Else Beep()
        End If
    End Sub

End Module
