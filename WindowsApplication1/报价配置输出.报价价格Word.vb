' Exports the quote on Form1 into a new Word document through late-bound COM automation: a
' centered title, then one table whose row count is worked out before the table is created. The
' table holds a header row, one row for each grid line whose column 1 is ticked, a parts subtotal
' row, one row for each ticked fee check box, and a grand total row. Prices are written either as
' stored or divided by 10000 with four decimals, chosen separately for unit and total prices by
' danjiadanwei and zongjiadanwei. At the end the user either views the document in Word, or it is
' saved beside the executable and Word is closed.
Partial Module 报价配置输出
    Public Sub baojiashuchuword()

        Dim L As Integer
        Dim selectedRows As Integer
        Dim answer As Integer
        Dim baojiatable As Object
        Dim titleRange As Object
        Dim tableRange As Object
        Dim rowtotal As Integer
        Dim worddoc As Object = ""
        Dim wordapp As Object
        ' Only starting Word and adding the document are guarded, and the single Err check below
        ' covers both; after On Error GoTo 0, any later Word failure raises a normal exception.
        On Error Resume Next
        wordapp = CreateObject("Word.Application")
        worddoc = wordapp.Documents.Add(, , , )




        If Err.Number <> 0 Then
            MsgBox("不能运行Word,请检查是否安装了Word")
            Exit Sub
        End If
        On Error GoTo 0


        titleRange = worddoc.Range(0, 0)  '不加可能会崩溃
        titleRange.InsertBefore("气箱脉冲除尘器分项报价表")
        titleRange.Font.Size = 16
        titleRange.ParagraphFormat.Alignment = 1

        ' Position 12 is just past the 12-character title inserted above, so the table lands after
        ' the heading text; changing the title's length means changing this offset too.
        tableRange = worddoc.Range(12, 12)
        ' Column 1 of each grid row is read as a tick flag, and this count must match the rows
        ' filled by the copy loop further down.
        For rowtotal = 0 To Form1.DataGridView4.RowCount - 1
            If Form1.DataGridView4.Rows(rowtotal).Cells(1).Value Then
                selectedRows = selectedRows + 1
            End If
        Next

        ' These six check boxes must be the same ones, tested the same way, as the fee blocks
        ' after the subtotal; otherwise the table ends with empty rows or runs out of rows.
        If Form1.CheckBox9.Checked Then selectedRows = selectedRows + 1
        If Form1.CheckBox13.Checked Then selectedRows = selectedRows + 1
        If Form1.CheckBox12.Checked Then selectedRows = selectedRows + 1
        If Form1.CheckBox11.Checked Then selectedRows = selectedRows + 1
        If Form1.CheckBox10.Checked Then selectedRows = selectedRows + 1
        If Form1.CheckBox8.Checked Then selectedRows = selectedRows + 1


        ' The three extra rows are the header, the parts subtotal and the grand total, so 4 ticked
        ' parts and 2 ticked fees give 9 rows.
        baojiatable = worddoc.Tables.Add(tableRange, selectedRows + 3, 9)
        ' Word column widths are in points; these nine add up to 520.
        baojiatable.Columns(1).Width = 25
        baojiatable.Columns(2).Width = 80
        baojiatable.Columns(3).Width = 80
        baojiatable.Columns(4).Width = 25
        baojiatable.Columns(5).Width = 40
        baojiatable.Columns(6).Width = 65
        baojiatable.Columns(7).Width = 70
        baojiatable.Columns(8).Width = 60
        baojiatable.Columns(9).Width = 75
        baojiatable.rows.Alignment = 1

        baojiatable.Borders.OutsideLineStyle = 9
        baojiatable.Borders.OutsideLineWidth = 12
        baojiatable.Borders.InsideLineStyle = 1
        With baojiatable
            ' Alignment 1 centers paragraphs and vertical alignment 1 centers cell content in
            ' Word's enumerations; every row gets this default first, and single cells are
            ' overridden later.
            For L = 1 To (selectedRows + 3)
                .Rows(L).Range.ParagraphFormat.Alignment = 1
                .Rows(L).Cells.VerticalAlignment = 1
                .Rows(L).Range.Font.Size = 12
                .Rows(L).Height = 22
            Next
            ' From here on, L is the current table row, and each section increments it before
            ' writing.
            L = 1

            .Rows(L).Range.Font.Size = 12
            .Rows(L).Height = 25

            .Cell(L, 1).Range.InsertAfter("序号")
            .Cell(L, 2).Range.InsertAfter("部件名称")
            .Cell(L, 3).Range.InsertAfter("规格")
            .Cell(L, 4).Range.InsertAfter("单位")
            .Cell(L, 5).Range.InsertAfter("数量")
            ' A flag value of 1 means yuan and any other value means ten-thousand yuan; the data
            ' rows and totals below use the same test, so the header always matches the figures.
            If danjiadanwei = 1 Then
                .Cell(L, 6).Range.InsertAfter("单价" & vbCrLf & "(元)")
            Else
                .Cell(L, 6).Range.InsertAfter("单价" & vbCrLf & "(万元)")
            End If

            If zongjiadanwei = 1 Then
                .Cell(L, 7).Range.InsertAfter("总价" & vbCrLf & "(元)")
            Else
                .Cell(L, 7).Range.InsertAfter("总价" & vbCrLf & "(万元)")
            End If
            .Cell(L, 8).Range.InsertAfter("厂家")
            .Cell(L, 9).Range.InsertAfter("备注")
        End With


        For rowtotal = 0 To Form1.DataGridView4.RowCount - 1
            With baojiatable
                ' Grid columns 2, 3 and 4 go to name, spec and unit, 8 to quantity, 9 to unit
                ' price, 10 to total, 11 to maker and 12 to remark; grid columns 5 to 7 are not
                ' exported.
                If Form1.DataGridView4.Rows(rowtotal).Cells(1).Value Then
                    L = L + 1
                    ' The serial number is the row minus the header, so the first part, in row 2,
                    ' is numbered 1.
                    .Cell(L, 1).Range.InsertAfter(L - 1)
                    .Cell(L, 2).Range.InsertAfter(Form1.DataGridView4.Rows(rowtotal).Cells(2).Value)
                    .Cell(L, 3).Range.InsertAfter(Form1.DataGridView4.Rows(rowtotal).Cells(3).Value)
                    .Cell(L, 4).Range.InsertAfter(Form1.DataGridView4.Rows(rowtotal).Cells(4).Value)
                    .Cell(L, 5).Range.InsertAfter(Form1.DataGridView4.Rows(rowtotal).Cells(8).Value)
                    If danjiadanwei = 1 Then
                        .Cell(L, 6).Range.InsertAfter(Form1.DataGridView4.Rows(rowtotal).Cells(9).Value)
                    Else
                        ' For example, 12500 becomes 1.2500; the cell value must convert to a
                        ' number, and a non-numeric value raises an exception here because error
                        ' trapping is off.
                        .Cell(L, 6).Range.InsertAfter(Format((Form1.DataGridView4.Rows(rowtotal).Cells(9).Value / 10000), "0.0000"))
                    End If
                    If zongjiadanwei = 1 Then
                        .Cell(L, 7).Range.InsertAfter(Form1.DataGridView4.Rows(rowtotal).Cells(10).Value)
                    Else
                        .Cell(L, 7).Range.InsertAfter(Format((Form1.DataGridView4.Rows(rowtotal).Cells(10).Value / 10000), "0.0000"))
                    End If
                    .Cell(L, 8).Range.InsertAfter(Form1.DataGridView4.Rows(rowtotal).Cells(11).Value)
                    .Cell(L, 9).Range.InsertAfter(Form1.DataGridView4.Rows(rowtotal).Cells(12).Value)
                End If
            End With
        Next
        L = L + 1

        ' Merging columns 1 to 6 leaves this row with four cells, so cell 2 now lies under the
        ' total-price column and cell 3 under the maker column, where the unit word goes.
        worddoc.Range(baojiatable.Cell(L, 1).range.start, baojiatable.Cell(L, 6).range.[end]).Cells.Merge()

        baojiatable.Cell(L, 1).Range.InsertAfter("部件价格合计")
        ' Alignment 2 right-aligns the label next to the amount; the 0 used on cell 3 left-aligns
        ' the unit word.
        baojiatable.Cell(L, 1).Range.ParagraphFormat.Alignment = 2
        If zongjiadanwei = 1 Then
            baojiatable.Cell(L, 2).Range.InsertAfter(bjbjhj)
        Else
            baojiatable.Cell(L, 2).Range.InsertAfter(Format((bjbjhj / 10000), "0.0000"))
        End If
        baojiatable.Cell(L, 2).Range.ParagraphFormat.Alignment = 1

        If zongjiadanwei = 1 Then
            baojiatable.Cell(L, 3).Range.InsertAfter("元")
        Else
            baojiatable.Cell(L, 3).Range.InsertAfter("万元")
        End If
        baojiatable.Cell(L, 3).Range.ParagraphFormat.Alignment = 0
        If Form1.CheckBox9.Checked = True Then '加工费
            L = L + 1
            ' Subtracting 2 skips the header and subtotal rows, so fee numbering continues from
            ' the parts: with 3 parts the subtotal is row 5, and the first fee, in row 6, is
            ' numbered 4.
            baojiatable.Cell(L, 1).Range.InsertAfter(L - 2)
            ' Merging columns 2 to 6 leaves five cells, so cell 3 is the total-price column that
            ' receives the fee amount.
            worddoc.Range(baojiatable.Cell(L, 2).range.start, baojiatable.Cell(L, 6).range.[end]).Cells.Merge()
            baojiatable.Cell(L, 2).Range.InsertAfter("加工费用")
            If zongjiadanwei = 1 Then
                baojiatable.Cell(L, 3).Range.InsertAfter(Form1.TextBox25.Text)
            Else
                ' In ten-thousand-yuan mode Val reads the text box, so empty or non-numeric text
                ' counts as 0. In yuan mode the text is written as typed.
                baojiatable.Cell(L, 3).Range.InsertAfter(Format(((Val(Form1.TextBox25.Text)) / 10000), "0.0000"))
            End If
        End If

        ' This block follows the same pattern as the processing fee; the order of these six blocks
        ' sets the order of the fee rows.
        If Form1.CheckBox13.Checked = True Then '运输费
            L = L + 1
            baojiatable.Cell(L, 1).Range.InsertAfter(L - 2)
            worddoc.Range(baojiatable.Cell(L, 2).range.start, baojiatable.Cell(L, 6).range.[end]).Cells.Merge()
            baojiatable.Cell(L, 2).Range.InsertAfter("运输费用")
            If zongjiadanwei = 1 Then
                baojiatable.Cell(L, 3).Range.InsertAfter(Form1.TextBox23.Text)
            Else
                baojiatable.Cell(L, 3).Range.InsertAfter(Format(((Val(Form1.TextBox23.Text)) / 10000), "0.0000"))
            End If
        End If


        If Form1.CheckBox12.Checked = True Then '安装
            L = L + 1
            baojiatable.Cell(L, 1).Range.InsertAfter(L - 2)
            worddoc.Range(baojiatable.Cell(L, 2).range.start, baojiatable.Cell(L, 6).range.[end]).Cells.Merge()
            baojiatable.Cell(L, 2).Range.InsertAfter("安装费用")
            If zongjiadanwei = 1 Then
                baojiatable.Cell(L, 3).Range.InsertAfter(Form1.TextBox22.Text)
            Else
                baojiatable.Cell(L, 3).Range.InsertAfter(Format(((Val(Form1.TextBox22.Text)) / 10000), "0.0000"))
            End If
        End If

        If Form1.CheckBox11.Checked = True Then '管理费
            L = L + 1
            baojiatable.Cell(L, 1).Range.InsertAfter(L - 2)
            worddoc.Range(baojiatable.Cell(L, 2).range.start, baojiatable.Cell(L, 6).range.[end]).Cells.Merge()
            baojiatable.Cell(L, 2).Range.InsertAfter("管理费用")
            If zongjiadanwei = 1 Then
                baojiatable.Cell(L, 3).Range.InsertAfter(Form1.TextBox27.Text)
            Else
                baojiatable.Cell(L, 3).Range.InsertAfter(Format(((Val(Form1.TextBox27.Text)) / 10000), "0.0000"))
            End If
        End If


        If Form1.CheckBox10.Checked = True Then ' 其他费
            L = L + 1
            baojiatable.Cell(L, 1).Range.InsertAfter(L - 2)
            worddoc.Range(baojiatable.Cell(L, 2).range.start, baojiatable.Cell(L, 6).range.[end]).Cells.Merge()
            baojiatable.Cell(L, 2).Range.InsertAfter("其他费用")
            If zongjiadanwei = 1 Then
                baojiatable.Cell(L, 3).Range.InsertAfter(Form1.TextBox26.Text)
            Else
                baojiatable.Cell(L, 3).Range.InsertAfter(Format(((Val(Form1.TextBox26.Text)) / 10000), "0.0000"))
            End If
        End If

        If Form1.CheckBox8.Checked = True Then ' 税费
            L = L + 1
            baojiatable.Cell(L, 1).Range.InsertAfter(L - 2)
            worddoc.Range(baojiatable.Cell(L, 2).range.start, baojiatable.Cell(L, 6).range.[end]).Cells.Merge()
            baojiatable.Cell(L, 2).Range.InsertAfter("税费")
            If zongjiadanwei = 1 Then
                baojiatable.Cell(L, 3).Range.InsertAfter(Form1.TextBox24.Text)
            Else
                baojiatable.Cell(L, 3).Range.InsertAfter(Format(((Val(Form1.TextBox24.Text)) / 10000), "0.0000"))
            End If
        End If


        L = L + 1
        ' The grand total fills the last row counted in the table size and uses the same merged
        ' layout as the parts subtotal.
        worddoc.Range(baojiatable.Cell(L, 1).range.start, baojiatable.Cell(L, 6).range.[end]).Cells.Merge()
        baojiatable.Cell(L, 1).Range.InsertAfter("总价合计")
        baojiatable.Cell(L, 1).Range.ParagraphFormat.Alignment = 2
        If zongjiadanwei = 1 Then
            baojiatable.Cell(L, 2).Range.InsertAfter(bjhj)
        Else
            baojiatable.Cell(L, 2).Range.InsertAfter(Format((bjhj / 10000), "0.0000"))
        End If
        baojiatable.Cell(L, 2).Range.ParagraphFormat.Alignment = 1

        If zongjiadanwei = 1 Then
            baojiatable.Cell(L, 3).Range.InsertAfter("元")
        Else
            baojiatable.Cell(L, 3).Range.InsertAfter("万元")
        End If
        baojiatable.Cell(L, 3).Range.ParagraphFormat.Alignment = 0
        answer = MsgBox("操作成功，是否打开Word？", MsgBoxStyle.YesNo, "外部程序调用提示")
        If answer = vbYes Then
            ' In this branch Word stays open, maximized and visible for the user, and the document
            ' is not saved; only the .NET references are released.
            worddoc.Application.WindowState = 3
            worddoc.Application.Visible = True
            tableRange = Nothing
            baojiatable = Nothing
            worddoc = Nothing
            wordapp = Nothing
        Else
            ' The file is saved beside the executable under a fixed name, and then the document is
            ' closed and Word quit, so no hidden Word instance remains.
            worddoc.SaveAs(Application.StartupPath & "\气箱脉冲除尘器报价表.doc")
            tableRange = Nothing
            baojiatable = Nothing
            worddoc.Close()
            worddoc = Nothing

            wordapp.Quit()
            wordapp = Nothing

            Beep()
        End If

    End Sub
End Module
