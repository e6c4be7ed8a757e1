' Builds a parameter sheet for the pulse-jet dust collector in a new Excel workbook through
' late-bound COM, using values read from ccqjisuan and a few module-level settings. Excel is
' started first and the sheet is formatted. A numbered table is then written row by row with the
' counter i. Whether the table has an extra filtering-speed row decides both its last row and the
' range that gets formatted. Finally, the user either gets Excel shown or the workbook is saved
' next to the program and Excel is closed.
Partial Module 参数输出

    '气箱脉冲除尘器

    Public Sub excelshuchu()
        Dim exapp, exbook, exsheet
        Dim i, j As Integer
        exbook = ""
        ' Resume Next covers both CreateObject and Workbooks.Add, so a failure in either leaves
        ' Err set and is caught by the check below instead of raising.
        On Error Resume Next
        exapp = CreateObject("excel.Application")
        exbook = exapp.Workbooks.Add
        If Err.Number <> 0 Then
            MsgBox("不能运行Excel，请检查是否安装了Excel", vbOKOnly)
        Else
            ' Restores normal error handling, so any failure while filling the sheet raises
            ' instead of being silently skipped.
            On Error GoTo 0
            exsheet = exbook.Sheets("sheet1")
            ' Row 2 becomes a merged title across the four table columns A to D, with a larger
            ' font set further down.
            exsheet.Range("A2:D2").Merge()
            exsheet.Rows("2:2").RowHeight = 26
            exsheet.Cells(2, 1).Value = "气箱脉冲除尘器性能参数"
            exsheet.Columns("A:A").ColumnWidth = 5
            exsheet.Columns("B:B").ColumnWidth = 18

            exsheet.Columns("C:C").ColumnWidth = 7
            exsheet.Columns("D:D").ColumnWidth = 28
            ''边框线
            If ccqjisuan.ccqlieshu * ccqjisuan.ccqshangxiangtishuliang > 1 And ccqyishiqinghui Then


                ' This branch uses the same test as the optional row written later: more than one
                ' chamber and ccqyishiqinghui set. The table then ends at row 23 instead of 22, so
                ' the two tests must stay identical or borders will miss or overrun a row.
                With exsheet.Range("A2:D23").Borders(2)
                    .LineStyle = 1          '单实线
                End With

                With exsheet.Range("A2:D23").Borders(1)
                    .LineStyle = 1          '单实线
                End With

                With exsheet.Range("A2:D23").Borders(3)
                    .LineStyle = 1          '单实线
                End With

                With exsheet.Range("A2:D23").Borders(4)
                    .LineStyle = 1          '单实线
                End With

                exsheet.Rows("3:23").RowHeight = 20
                exsheet.Range("A2:D23").Font.Name = "宋体"

                exsheet.Range("A3:D23").Font.Size = 12
                exsheet.Range("A2:D2").Font.Size = 16

                exsheet.Range("A2:D23").HorizontalAlignment = -4108        '  xlcenter = -4108
                exsheet.Range("A2:D23").VerticalAlignment = -4108        '  xlcenter = -4108

            Else

                ' Without the optional row, 19 data rows follow the header at row 3: rows 4 to 22.
                With exsheet.Range("A2:D22").Borders(2)
                    .LineStyle = 1          '单实线
                End With

                With exsheet.Range("A2:D22").Borders(1)
                    .LineStyle = 1          '单实线
                End With

                With exsheet.Range("A2:D22").Borders(3)
                    .LineStyle = 1          '单实线
                End With

                With exsheet.Range("A2:D22").Borders(4)
                    .LineStyle = 1          '单实线
                End With

                exsheet.Rows("3:22").RowHeight = 20
                exsheet.Range("A2:D22").Font.Name = "宋体"

                exsheet.Range("A3:D22").Font.Size = 12
                exsheet.Range("A2:D2").Font.Size = 16

                exsheet.Range("A2:D22").HorizontalAlignment = -4108        '  xlcenter = -4108
                exsheet.Range("A2:D22").VerticalAlignment = -4108        '  xlcenter = -4108
            End If


            ' i is the sheet row being written. Each data row's serial number is i - 3, so row 4
            ' shows 1, and the numbering stays continuous whether or not the optional row is
            ' inserted.
            i = 3

            exsheet.Cells(i, 1).Value = "序号"
            exsheet.Cells(i, 2).Value = "名称"
            exsheet.Cells(i, 3).Value = "单位"
            exsheet.Cells(i, 4).Value = "参数"
            i = i + 1
            exsheet.Cells(i, 1).Value = i - 3
            exsheet.Cells(i, 2).Value = "除尘器型号"
            exsheet.Cells(i, 3).Value = " "
            exsheet.Cells(i, 4).Value = ccqjisuan.ccqxinghao

            i = i + 1
            exsheet.Cells(i, 1).Value = i - 3
            exsheet.Cells(i, 2).Value = "数量"
            exsheet.Cells(i, 3).Value = " "
            exsheet.Cells(i, 4).Value = 1

            i = i + 1
            exsheet.Cells(i, 1).Value = i - 3
            exsheet.Cells(i, 2).Value = "设备处理气量"
            exsheet.Cells(i, 3).Value = "m3/h"
            exsheet.Cells(i, 4).Value = ccqjisuan.ccqfenglang
            i = i + 1
            exsheet.Cells(i, 1).Value = i - 3
            exsheet.Cells(i, 2).Value = "过滤风速"
            exsheet.Cells(i, 3).Value = "m/min"
            exsheet.Cells(i, 4).Value = ccqjisuan.ccqfengsu

            ' Adds the filtering speed during one-chamber cleaning, and every following row shifts
            ' down by one.
            If ccqjisuan.ccqlieshu * ccqjisuan.ccqshangxiangtishuliang > 1 And ccqyishiqinghui Then
                i = i + 1
                exsheet.Cells(i, 1).Value = i - 3
                exsheet.Cells(i, 2).Value = "一室清灰时过滤风速"
                exsheet.Cells(i, 3).Value = "m/min"
                exsheet.Cells(i, 4).Value = ccqjisuan.ccqqinghuifengsu

            End If
            i = i + 1
            exsheet.Cells(i, 1).Value = i - 3
            exsheet.Cells(i, 2).Value = "入口含尘浓度"
            exsheet.Cells(i, 3).Value = "g/m3"
            exsheet.Cells(i, 4).Value = ccqjisuan.ccqjinkounongdu

            i = i + 1
            exsheet.Cells(i, 1).Value = i - 3
            exsheet.Cells(i, 2).Value = "出口含尘浓度"
            exsheet.Cells(i, 3).Value = "g/m3"
            exsheet.Cells(i, 4).Value = ccqjisuan.ccqchukounongdu

            i = i + 1
            exsheet.Cells(i, 1).Value = i - 3
            exsheet.Cells(i, 2).Value = "过滤面积"
            exsheet.Cells(i, 3).Value = "m2"
            ' Int drops the fractional part, so an area of 123.9 is shown as 123.
            exsheet.Cells(i, 4).Value = Int(ccqjisuan.ccqguolvmianji)

            i = i + 1
            exsheet.Cells(i, 1).Value = i - 3
            exsheet.Cells(i, 2).Value = "除尘器室数"
            exsheet.Cells(i, 3).Value = "个"
            ' The chamber count is the product of the two counts. For example, 2 columns by 4
            ' upper boxes give 8.
            exsheet.Cells(i, 4).Value = ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu

            i = i + 1
            exsheet.Cells(i, 1).Value = i - 3
            exsheet.Cells(i, 2).Value = "滤袋规格"
            exsheet.Cells(i, 3).Value = "mm"
            exsheet.Cells(i, 4).Value = "Ф" & ccqjisuan.ccqlvdaizhijing & "×" & ccqjisuan.ccqlvdaichangdu

            i = i + 1
            exsheet.Cells(i, 1).Value = i - 3
            exsheet.Cells(i, 2).Value = "滤袋材质"
            exsheet.Cells(i, 3).Value = " "
            exsheet.Cells(i, 4).Value = ccqjisuan.ccqlvliaoguige

            i = i + 1
            exsheet.Cells(i, 1).Value = i - 3
            exsheet.Cells(i, 2).Value = "袋笼规格"
            exsheet.Cells(i, 3).Value = "mm"
            ' Because + binds tighter than &, the bag diameter and length are each added to their
            ' offsets before joining. For example, 130 and 6 give Ф136.
            exsheet.Cells(i, 4).Value = "Ф" & ccqjisuan.ccqlvdaizhijing + ccqdailongxiangduizhijing & "×" & ccqjisuan.ccqlvdaichangdu + ccqdailongxiangduichangdu

            i = i + 1
            exsheet.Cells(i, 1).Value = i - 3
            exsheet.Cells(i, 2).Value = "脉冲阀"
            exsheet.Cells(i, 3).Value = " "
            exsheet.Cells(i, 4).Value = ccqjisuan.ccqmianchongfguige & "寸 直角"

            i = i + 1
            exsheet.Cells(i, 1).Value = i - 3
            exsheet.Cells(i, 2).Value = "进气温度"
            exsheet.Cells(i, 3).Value = "℃"
            exsheet.Cells(i, 4).Value = ccqjisuan.ccqjinkouwendu

            i = i + 1
            exsheet.Cells(i, 1).Value = i - 3
            exsheet.Cells(i, 2).Value = "漏风率"
            exsheet.Cells(i, 3).Value = "%"
            exsheet.Cells(i, 4).Value = ccqjisuan.ccqloufeng

            i = i + 1
            exsheet.Cells(i, 1).Value = i - 3
            exsheet.Cells(i, 2).Value = "除尘器阻力"
            exsheet.Cells(i, 3).Value = "Pa"
            exsheet.Cells(i, 4).Value = ccqjisuan.ccqyali
            i = i + 1
            exsheet.Cells(i, 1).Value = i - 3
            exsheet.Cells(i, 2).Value = "耐压等级"
            exsheet.Cells(i, 3).Value = "Pa"
            exsheet.Cells(i, 4).Value = ccqjisuan.ccqnaiyadengji

            i = i + 1
            exsheet.Cells(i, 1).Value = i - 3
            exsheet.Cells(i, 2).Value = "清灰压缩空气压力"
            exsheet.Cells(i, 3).Value = "MPa"
            ' The pressure is shown as a range from the set value up to 1.4 times it, both to two
            ' decimals. For example, 0.5 gives 0.50～0.70.
            exsheet.Cells(i, 4).Value = Format(ccqjisuan.ccqqinghuiyali, "0.00") & "～" & Format(ccqjisuan.ccqqinghuiyali * 1.4, "0.00")

            i = i + 1
            exsheet.Cells(i, 1).Value = i - 3
            exsheet.Cells(i, 2).Value = "清灰压缩空气耗气量"
            exsheet.Cells(i, 3).Value = "m3/min"
            ' Both ends use the same product of valve size, 4, 80 and valve count divided by 1000,
            ' and the upper end is 1.5 times the lower. For example, size 3 with 10 valves gives
            ' 9.6～14.4. Unlike the pressure row, the numbers are not formatted.
            exsheet.Cells(i, 4).Value = ccqjisuan.ccqmianchongfguige * 4 * 80 * ccqjisuan.ccqmianchongfshuliang / 1000 & "～" & ccqjisuan.ccqmianchongfguige * 4 * 80 * ccqjisuan.ccqmianchongfshuliang / 1000 * 1.5

            i = i + 1
            exsheet.Cells(i, 1).Value = i - 3
            exsheet.Cells(i, 2).Value = "清灰控制方式"
            exsheet.Cells(i, 3).Value = " "
            exsheet.Cells(i, 4).Value = "定时控制、手动控制"
            ' j holds the button the user pressed and picks between showing Excel and saving it
            ' silently.
            j = MsgBox("操作成功，是否打开Excel？", vbYesNo, "外部程序调用提示")
            If j = vbYes Then
                ' In this branch the workbook is left unsaved in a running, visible Excel, so the
                ' user decides what to do with it.
                exapp.Application.WindowState = 3                                     '程序窗口最大化 
                exapp.Application.Visible = True                                         '程序窗口可见

            Else
                ' The file goes to the program's startup folder under a fixed name. Excel is then
                ' closed so no hidden instance stays running.
                exbook.Saveas(Application.StartupPath & "\气箱脉冲袋除尘器参数.xls")           '保存文档
                exbook.close
                exapp.Quit
            End If
            ' Clearing the references releases this program's hold on the COM objects. In the Yes
            ' branch, Excel stays open for the user.
            exsheet = Nothing
            exbook = Nothing
            exapp = Nothing
        End If
    End Sub
End Module
