' Builds a cost quotation in Microsoft Word through late-bound COM automation: a centred title,
' then a nine-column table filled from Form1. Rows come from the checked rows of DataGridView4, a
' parts-cost subtotal, one row for each ticked CheckBox2–CheckBox7 extra cost, and a grand total.
' Table size is computed up front with the same conditions the filling steps use later, so the two
' must stay in step or rows will overflow the table. The module-level flags danjiadanwei and
' zongjiadanwei pick yuan when equal to 1, otherwise ten-thousand-yuan amounts rounded to four
' decimals. Finally the user either gets Word shown or the file is saved beside the program and
' Word is quit.
Partial Module 报价配置输出
    Sub chengbenbaojiashuchuword()

        Dim worddoc As Object = ""
        ' Error trapping covers both starting Word and adding the document, so either failure
        ' shows the message and leaves before any table work.
        On Error Resume Next
        Dim wordapp As Object = CreateObject("Word.Application")
        worddoc = wordapp.Documents.Add()
        If Err.Number <> 0 Then
            MsgBox("不能运行Word,请检查是否安装了Word")
            Exit Sub
        End If
        ' Later automation errors are raised normally instead of being silently skipped.
        On Error GoTo 0


        ' InsertBefore grows this empty range at the document start to cover the title, so the
        ' font and alignment set next apply to the title text.
        Dim titleRange As Object = worddoc.Range(0, 0)
        titleRange.InsertBefore("气箱脉冲除尘器分项成本报价表")
        titleRange.Font.Size = 16
        titleRange.ParagraphFormat.Alignment = 1

        ' Offset 14 is the character length of the title just inserted, placing the table right
        ' after it; changing the title text means changing this offset.
        Dim tableRange As Object = worddoc.Range(14, 14)

        Dim selectedRows As Integer
        Dim zj, i As Integer
        selectedRows = 0
        ' First pass only counts rows; column 1 of the grid is read as a Boolean selection flag.
        For i = 0 To Form1.DataGridView4.RowCount - 1

            If Form1.DataGridView4.Rows(i).Cells(1).Value Then
                selectedRows += 1
            End If

        Next

        If Form1.CheckBox2.Checked = True Then
            selectedRows += 1
        End If
        If Form1.CheckBox3.Checked = True Then
            selectedRows += 1
        End If
        If Form1.CheckBox4.Checked = True Then
            selectedRows += 1
        End If
        If Form1.CheckBox5.Checked = True Then
            selectedRows += 1
        End If
        If Form1.CheckBox6.Checked = True Then
            selectedRows += 1
        End If
        If Form1.CheckBox7.Checked = True Then
            selectedRows += 1
        End If
        ' Three fixed rows are the header, the parts subtotal and the grand total; e.g. 4 checked
        ' grid rows and 2 ticked boxes give 3 + 6 = 9 rows.
        Dim costTable As Object = worddoc.Tables.Add(tableRange, 3 + selectedRows, 9)
        costTable.columns(1).width = 25
        costTable.columns(2).width = 80
        costTable.columns(3).width = 80
        costTable.columns(4).width = 25
        costTable.columns(5).width = 40
        costTable.columns(6).width = 65
        costTable.columns(7).width = 70
        costTable.columns(8).width = 60
        costTable.columns(9).width = 75
        costTable.rows.Alignment = 1
        costTable.Borders.OutsideLineStyle = 9
        costTable.Borders.OutsideLineWidth = 12
        costTable.Borders.InsideLineStyle = 1
        With costTable
            ' Default look for every row; the header row is then given a taller height below.
            For zj = 1 To 3 + selectedRows
                .rows(zj).Range.ParagraphFormat.Alignment = 1
                .rows(zj).Cells.VerticalAlignment = 1
                .rows(zj).Range.Font.Size = 12
                .rows(zj).Height = 22
            Next

            ' The loop left zj past the last row, so it is reset here and from now on serves as
            ' the cursor for the current table row.
            zj = 1
            .rows(zj).Range.Font.Size = 12
            .rows(zj).Height = 25
            .Cell(zj, 1).Range.InsertAfter("序号")
            .Cell(zj, 2).Range.InsertAfter("部件名称")
            .Cell(zj, 3).Range.InsertAfter("规格")
            .Cell(zj, 4).Range.InsertAfter("单位")
            .Cell(zj, 5).Range.InsertAfter("数量")
            ' Any value other than 1 selects the ten-thousand-yuan heading, matching the division
            ' by 10000 used for the data below.
            If danjiadanwei = 1 Then
                .Cell(zj, 6).Range.InsertAfter("单价" & vbNewLine & "(元)")
            Else
                .Cell(zj, 6).Range.InsertAfter("单价" & vbNewLine & "(万元)")
            End If

            If zongjiadanwei = 1 Then
                .Cell(zj, 7).Range.InsertAfter("总价" & vbNewLine & "(元)")
            Else
                .Cell(zj, 7).Range.InsertAfter("总价" & vbNewLine & "(万元)")
            End If

            .Cell(zj, 8).Range.InsertAfter("厂家")
            .Cell(zj, 9).Range.InsertAfter("备注")

        End With

        ' Second pass uses the same selection test as the counting loop, so the rows written match
        ' the rows allocated.
        For i = 0 To Form1.DataGridView4.RowCount - 1
            With costTable
                If Form1.DataGridView4.Rows(i).Cells(1).Value Then
                    zj += 1
                    ' Sequence numbers start at 1 because row 1 is the header.
                    .Cell(zj, 1).Range.InsertAfter(zj - 1)
                    .Cell(zj, 2).Range.InsertAfter(Form1.DataGridView4.Rows(i).Cells(2).Value)
                    .Cell(zj, 3).Range.InsertAfter(Form1.DataGridView4.Rows(i).Cells(3).Value)
                    .Cell(zj, 4).Range.InsertAfter(Form1.DataGridView4.Rows(i).Cells(4).Value)
                    .Cell(zj, 5).Range.InsertAfter(Form1.DataGridView4.Rows(i).Cells(5).Value)

                    If danjiadanwei = 1 Then
                        .Cell(zj, 6).Range.InsertAfter(Form1.DataGridView4.Rows(i).Cells(6).Value)
                    Else
                        ' Example: a unit price of 125000 is written as 12.5000.
                        .Cell(zj, 6).Range.InsertAfter(Format((Form1.DataGridView4.Rows(i).Cells(6).Value / 10000), "0.0000"))
                    End If

                    If zongjiadanwei = 1 Then
                        .Cell(zj, 7).Range.InsertAfter(Form1.DataGridView4.Rows(i).Cells(7).Value)
                    Else
                        .Cell(zj, 7).Range.InsertAfter(Format((Form1.DataGridView4.Rows(i).Cells(7).Value / 10000), "0.0000"))
                    End If
                    ' Grid columns 8 to 10 are not written; manufacturer and remarks come from
                    ' columns 11 and 12.
                    .Cell(zj, 8).Range.InsertAfter(Form1.DataGridView4.Rows(i).Cells(11).Value)
                    .Cell(zj, 9).Range.InsertAfter(Form1.DataGridView4.Rows(i).Cells(12).Value)

                End If
            End With
        Next
        zj += 1

        ' After merging columns 1–6, the row's later cells renumber: old column 7 (total price)
        ' becomes cell 2 and old column 8 becomes cell 3, which is why the amount goes to cell 2
        ' and the unit to cell 3.
        worddoc.Range(costTable.Cell(zj, 1).range.start, costTable.Cell(zj, 6).range.end).Cells.Merge()
        costTable.Cell(zj, 1).Range.InsertAfter("部件成本合计")
        ' Right-aligned label, so it sits next to the amount.
        costTable.Cell(zj, 1).Range.ParagraphFormat.Alignment = 2
        If zongjiadanwei = 1 Then
            costTable.Cell(zj, 2).Range.InsertAfter(cbbjhj)
        Else
            costTable.Cell(zj, 2).Range.InsertAfter(Format(cbbjhj / 10000, "0.0000"))

        End If
        costTable.Cell(zj, 2).Range.ParagraphFormat.Alignment = 1
        If zongjiadanwei = 1 Then
            costTable.Cell(zj, 3).Range.InsertAfter("元")
        Else
            costTable.Cell(zj, 3).Range.InsertAfter("万元")
        End If
        costTable.Cell(zj, 3).Range.ParagraphFormat.Alignment = 0

        ' Extra cost rows number on from the parts: with 3 parts in rows 2–4 and the subtotal in
        ' row 5, this row is 6 and shows 6 - 2 = 4, since the header and subtotal carry no number.
        If Form1.CheckBox2.Checked = True Then
            With costTable
                zj += 1
                .Cell(zj, 1).Range.InsertAfter(zj - 2)
                ' Merging columns 2–6 leaves old column 7 as cell 3, so the amount lines up under
                ' the total-price heading.
                worddoc.Range(costTable.Cell(zj, 2).range.start, costTable.Cell(zj, 6).range.end).Cells.Merge()
                .Cell(zj, 2).Range.InsertAfter("加工成本")
                If zongjiadanwei = 1 Then
                    ' In yuan mode the text box content goes in as typed, with no numeric
                    ' formatting.
                    .Cell(zj, 3).Range.InsertAfter(Form1.TextBox32.Text)
                Else
                    ' In ten-thousand-yuan mode Val reads the text box, so empty or non-numeric
                    ' text counts as 0.
                    .Cell(zj, 3).Range.InsertAfter(Format(Val(Form1.TextBox32.Text) / 10000, "0.0000"))
                End If
            End With
        End If
        If Form1.CheckBox3.Checked = True Then
            With costTable
                zj += 1
                .Cell(zj, 1).Range.InsertAfter(zj - 2)
                worddoc.Range(costTable.Cell(zj, 2).range.start, costTable.Cell(zj, 6).range.end).Cells.Merge()
                .Cell(zj, 2).Range.InsertAfter("运输成本")
                If zongjiadanwei = 1 Then
                    .Cell(zj, 3).Range.InsertAfter(Form1.TextBox33.Text)
                Else
                    .Cell(zj, 3).Range.InsertAfter(Format(Val(Form1.TextBox33.Text) / 10000, "0.0000"))
                End If
            End With
        End If
        If Form1.CheckBox4.Checked = True Then
            With costTable
                zj += 1
                .Cell(zj, 1).Range.InsertAfter(zj - 2)
                worddoc.Range(costTable.Cell(zj, 2).range.start, costTable.Cell(zj, 6).range.end).Cells.Merge()
                .Cell(zj, 2).Range.InsertAfter("安装成本")
                If zongjiadanwei = 1 Then
                    .Cell(zj, 3).Range.InsertAfter(Form1.TextBox34.Text)
                Else
                    .Cell(zj, 3).Range.InsertAfter(Format(Val(Form1.TextBox34.Text) / 10000, "0.0000"))
                End If
            End With
        End If
        If Form1.CheckBox5.Checked = True Then
            With costTable
                zj += 1
                .Cell(zj, 1).Range.InsertAfter(zj - 2)
                worddoc.Range(costTable.Cell(zj, 2).range.start, costTable.Cell(zj, 6).range.end).Cells.Merge()
                .Cell(zj, 2).Range.InsertAfter("管理成本")
                If zongjiadanwei = 1 Then
                    .Cell(zj, 3).Range.InsertAfter(Form1.TextBox17.Text)
                Else
                    .Cell(zj, 3).Range.InsertAfter(Format(Val(Form1.TextBox17.Text) / 10000, "0.0000"))
                End If
            End With
        End If
        If Form1.CheckBox6.Checked = True Then
            With costTable
                zj += 1
                .Cell(zj, 1).Range.InsertAfter(zj - 2)
                worddoc.Range(costTable.Cell(zj, 2).range.start, costTable.Cell(zj, 6).range.end).Cells.Merge()
                .Cell(zj, 2).Range.InsertAfter("其他成本")
                If zongjiadanwei = 1 Then
                    .Cell(zj, 3).Range.InsertAfter(Form1.TextBox19.Text)
                Else
                    .Cell(zj, 3).Range.InsertAfter(Format(Val(Form1.TextBox19.Text) / 10000, "0.0000"))
                End If
            End With
        End If
        If Form1.CheckBox7.Checked = True Then
            With costTable
                zj += 1
                .Cell(zj, 1).Range.InsertAfter(zj - 2)
                worddoc.Range(costTable.Cell(zj, 2).range.start, costTable.Cell(zj, 6).range.end).Cells.Merge()
                .Cell(zj, 2).Range.InsertAfter("税费成本")
                If zongjiadanwei = 1 Then
                    .Cell(zj, 3).Range.InsertAfter(Form1.TextBox18.Text)
                Else
                    .Cell(zj, 3).Range.InsertAfter(Format(Val(Form1.TextBox18.Text) / 10000, "0.0000"))
                End If
            End With
        End If
        ' Grand total row, laid out like the parts subtotal row.
        zj += 1

        worddoc.Range(costTable.Cell(zj, 1).range.start, costTable.Cell(zj, 6).range.end).Cells.Merge()
        costTable.Cell(zj, 1).Range.InsertAfter("总成本合计")
        costTable.Cell(zj, 1).Range.ParagraphFormat.Alignment = 2
        If zongjiadanwei = 1 Then
            ' In yuan mode cbhj is inserted without formatting, while the other branch rounds to
            ' four decimals.
            costTable.Cell(zj, 2).Range.InsertAfter(cbhj)
        Else
            costTable.Cell(zj, 2).Range.InsertAfter(Format(cbhj / 10000, "0.0000"))

        End If

        costTable.Cell(zj, 2).Range.ParagraphFormat.Alignment = 1
        If zongjiadanwei = 1 Then
            costTable.Cell(zj, 3).Range.InsertAfter("元")
        Else
            costTable.Cell(zj, 3).Range.InsertAfter("万元")
        End If
        ' Left alignment keeps the unit next to the amount in the cell to its left.
        costTable.Cell(zj, 3).Range.ParagraphFormat.Alignment = 0

        Dim ret As Integer
        ret = MsgBox("操作成功，是否打开Word？", MsgBoxStyle.YesNo, "外部程序调用提示")
        ' Showing Word passes the document to the user; only the references held here are dropped,
        ' and Word keeps running.
        If ret = vbYes Then
            worddoc.Application.WindowState = 3
            worddoc.Application.Visible = True
            tableRange = Nothing
            costTable = Nothing
            worddoc = Nothing
            wordapp = Nothing
        Else
            ' The document is written to the program's startup folder under a fixed name, then
            ' closed and Word quit so no hidden instance remains.
            worddoc.SaveAs(Application.StartupPath & "\" & "气箱脉冲除尘器成本报价表.doc")
            tableRange = Nothing
            costTable = Nothing
            worddoc.Close()
            worddoc = Nothing
            wordapp.Quit()
            wordapp = Nothing

            ' The beep is the only sign the save finished, since Word never becomes visible on
            ' this path.
            Beep()

        End If
    End Sub

End Module
