' Builds a Word document holding a titled four-column parameter table for a dust collector,
' through late-bound COM calls to Word, and fills it from fields of ccqjisuan plus a few
' module-level values. The number of table rows is settled first by one condition, and the same
' condition later decides whether an extra filter-velocity row is written, so both tests must stay
' identical. After filling, the user can either show Word with the unsaved document, or have it
' saved beside the executable, after which Word is closed.
Partial Module 参数输出
    Sub wordshuchu()
        ' Every error after this line is skipped silently; only the Word startup check and the save
        ' below read Err, so a failed cell write leaves that cell blank.
        On Error Resume Next
        Dim tableRange
        Dim table As Object
        Dim titleRange
        Dim a, c As Integer
        Dim newdoc As Object
        Dim wdapp As Object
        newdoc = ""
        ' The Err test below covers both this call and Documents.Add, so a failure in either one
        ' ends up at the same message.
        wdapp = CreateObject("Word.Application")
        newdoc = wdapp.Documents.Add(System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value)
        If Err.Number <> 0 Then
            MsgBox("不能运行Word,请检查是否安装了Word")
            Exit Sub
        End If
        titleRange = newdoc.Range(0, 0)
        titleRange.InsertBefore("除尘器技术性能参数表")
        titleRange.Font.Size = 16
        titleRange.ParagraphFormat.Alignment = 1
        ' The title inserted above is 10 characters long, so position 10 places the table directly
        ' after it.
        tableRange = newdoc.Range(10, 10)
        ' With more than one chamber and ccqyishiqinghui set, the table gets 1 header row plus 20
        ' data rows; otherwise the optional row is dropped and 19 data rows remain.
        If ccqjisuan.ccqlieshu * ccqjisuan.ccqshangxiangtishuliang > 1 And ccqyishiqinghui = True Then
            c = 21
        Else
            c = 20
        End If
        table = newdoc.Tables.Add(tableRange, c, 4)
        table.columns(1).Width = 40
        table.columns(2).Width = 120
        table.columns(3).Width = 50
        table.columns(4).Width = 180
        table.Rows.Alignment = 1
        table.Borders.OutsideLineStyle = 9
        table.Borders.OutsideLineWidth = 12
        table.Borders.InsideLineStyle = 1
        ' Every row gets the body formatting first; row 1 is then enlarged for the header just
        ' below.
        For a = 1 To c
            table.Rows(a).Range.ParagraphFormat.Alignment = 1
            table.Rows(a).Cells.VerticalAlignment = 1
            table.Rows(a).Range.Font.Size = 12
            table.Rows(a).Height = 22
        Next
        a = 1
        table.Rows(a).Range.Font.Size = 14 : table.Rows(a).Height = 25
        table.Cell(a, 1).Range.InsertAfter("序号")
        table.Cell(a, 2).Range.InsertAfter("名    称")
        table.Cell(a, 3).Range.InsertAfter("单位")
        table.Cell(a, 4).Range.InsertAfter("参    数")
        a = a + 1
        ' The serial number is the row index minus the header row, so it stays consecutive whether
        ' or not the optional row is written.
        table.Cell(a, 1).Range.InsertAfter(a - 1)
        table.Cell(a, 2).Range.InsertAfter("除尘器型号")
        table.Cell(a, 4).Range.InsertAfter(ccqjisuan.ccqxinghao)
        a = a + 1
        table.Cell(a, 1).Range.InsertAfter(a - 1)
        table.Cell(a, 2).Range.InsertAfter("数量")
        table.Cell(a, 3).Range.InsertAfter("台")
        table.Cell(a, 4).Range.InsertAfter("1")
        a = a + 1
        table.Cell(a, 1).Range.InsertAfter(a - 1)
        table.Cell(a, 2).Range.InsertAfter("设备处理气量")
        table.Cell(a, 3).Range.InsertAfter("m3/h")
        table.Cell(a, 4).Range.InsertAfter(ccqjisuan.ccqfenglang)
        a = a + 1
        table.Cell(a, 1).Range.InsertAfter(a - 1)
        table.Cell(a, 2).Range.InsertAfter("过滤风速")
        table.Cell(a, 3).Range.InsertAfter("m/min")
        table.Cell(a, 4).Range.InsertAfter(ccqjisuan.ccqfengsu)
        ' This must match the sizing test above so that the row counter finishes exactly at c; if
        ' they differed, later writes would target rows that don't exist, and those errors would
        ' be skipped silently.
        If ccqjisuan.ccqlieshu * ccqjisuan.ccqshangxiangtishuliang > 1 And ccqyishiqinghui = True Then
            a = a + 1
            table.Cell(a, 1).Range.InsertAfter(a - 1)
            table.Cell(a, 2).Range.InsertAfter("一室清灰时过滤风速")
            table.Cell(a, 3).Range.InsertAfter("m/min")
            table.Cell(a, 4).Range.InsertAfter(ccqjisuan.ccqqinghuifengsu)
        End If
        a = a + 1
        table.Cell(a, 1).Range.InsertAfter(a - 1)
        table.Cell(a, 2).Range.InsertAfter("入口含尘浓度")
        table.Cell(a, 3).Range.InsertAfter("g/m3")
        table.Cell(a, 4).Range.InsertAfter(ccqjisuan.ccqjinkounongdu)
        a = a + 1
        table.Cell(a, 1).Range.InsertAfter(a - 1)
        table.Cell(a, 2).Range.InsertAfter("出口含尘浓度")
        table.Cell(a, 3).Range.InsertAfter("mg/m3")
        table.Cell(a, 4).Range.InsertAfter(ccqjisuan.ccqchukounongdu)
        a = a + 1
        table.Cell(a, 1).Range.InsertAfter(a - 1)
        table.Cell(a, 2).Range.InsertAfter("过滤面积")
        table.Cell(a, 3).Range.InsertAfter("m2")
        ' Int rounds down, so for example 123.7 is shown as 123.
        table.Cell(a, 4).Range.InsertAfter(Int(ccqjisuan.ccqguolvmianji))
        a = a + 1
        table.Cell(a, 1).Range.InsertAfter(a - 1)
        table.Cell(a, 2).Range.InsertAfter("除尘器室数")
        table.Cell(a, 3).Range.InsertAfter("个")
        table.Cell(a, 4).Range.InsertAfter(ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu)
        a = a + 1
        table.Cell(a, 1).Range.InsertAfter(a - 1)
        table.Cell(a, 2).Range.InsertAfter("滤袋规格")
        table.Cell(a, 3).Range.InsertAfter("mm")
        table.Cell(a, 4).Range.InsertAfter("Ф" & ccqjisuan.ccqlvdaizhijing & "×" & ccqjisuan.ccqlvdaichangdu)
        a = a + 1
        table.Cell(a, 1).Range.InsertAfter(a - 1)
        table.Cell(a, 2).Range.InsertAfter("滤袋材质")
        table.Cell(a, 4).Range.InsertAfter(ccqjisuan.ccqlvliaoguige)
        a = a + 1
        table.Cell(a, 1).Range.InsertAfter(a - 1)
        table.Cell(a, 2).Range.InsertAfter("袋笼规格")
        table.Cell(a, 3).Range.InsertAfter("mm")
        ' Because & binds more loosely than +, each sum is formed before the text is joined, for
        ' example 130 plus 10 gives "Ф140×…".
        table.Cell(a, 4).Range.InsertAfter("Ф" & ccqjisuan.ccqlvdaizhijing + ccqdailongxiangduizhijing & "×" & ccqjisuan.ccqlvdaichangdu + ccqdailongxiangduichangdu)
        a = a + 1
        table.Cell(a, 1).Range.InsertAfter(a - 1)
        table.Cell(a, 2).Range.InsertAfter("脉冲阀")
        table.Cell(a, 4).Range.InsertAfter(ccqjisuan.ccqmianchongfguige & "寸 直角")
        a = a + 1
        table.Cell(a, 1).Range.InsertAfter(a - 1)
        table.Cell(a, 2).Range.InsertAfter("进气温度")
        table.Cell(a, 3).Range.InsertAfter("℃")
        table.Cell(a, 4).Range.InsertAfter(ccqjisuan.ccqjinkouwendu)
        a = a + 1
        table.Cell(a, 1).Range.InsertAfter(a - 1)
        table.Cell(a, 2).Range.InsertAfter("漏风率")
        table.Cell(a, 3).Range.InsertAfter("%")
        table.Cell(a, 4).Range.InsertAfter(ccqjisuan.ccqloufeng)
        a = a + 1
        table.Cell(a, 1).Range.InsertAfter(a - 1)
        table.Cell(a, 2).Range.InsertAfter("除尘器阻力")
        table.Cell(a, 3).Range.InsertAfter("Pa")
        table.Cell(a, 4).Range.InsertAfter(ccqjisuan.ccqyali)
        a = a + 1
        table.Cell(a, 1).Range.InsertAfter(a - 1)
        table.Cell(a, 2).Range.InsertAfter("耐压等级")
        table.Cell(a, 3).Range.InsertAfter("Pa")
        table.Cell(a, 4).Range.InsertAfter(ccqjisuan.ccqnaiyadengji)
        a = a + 1
        table.Cell(a, 1).Range.InsertAfter(a - 1)
        table.Cell(a, 2).Range.InsertAfter("清灰压缩空气压力")
        table.Cell(a, 3).Range.InsertAfter("MPa")
        ' This prints a range from the set pressure to 1.4 times it, so 0.25 becomes "0.25～0.35".
        table.Cell(a, 4).Range.InsertAfter(Format(ccqjisuan.ccqqinghuiyali, "0.00") & "～" & Format(ccqjisuan.ccqqinghuiyali * 1.4, "0.00"))
        a = a + 1
        table.Cell(a, 1).Range.InsertAfter(a - 1)
        table.Cell(a, 2).Range.InsertAfter("清灰压缩空气耗气量")
        table.Cell(a, 3).Range.InsertAfter("m3/min")
        ' The lower bound is ccqmianchongfguige × 4 × 80 × ccqmianchongfshuliang / 1000 and the
        ' upper bound is 1.5 times that, so 3 and 10 give "9.6～14.4"; neither value is formatted.
        table.Cell(a, 4).Range.InsertAfter(ccqjisuan.ccqmianchongfguige * 4 * 80 * ccqjisuan.ccqmianchongfshuliang / 1000 & "～" & ccqjisuan.ccqmianchongfguige * 4 * 80 * ccqjisuan.ccqmianchongfshuliang / 1000 * 1.5)
        a = a + 1
        table.Cell(a, 1).Range.InsertAfter(a - 1)
        table.Cell(a, 2).Range.InsertAfter("清灰控制方式")
        table.Cell(a, 4).Range.InsertAfter("定时控制、手动控制")
        Dim answer As Integer
        answer = MsgBox("操作成功，是否打开Word？", vbYesNo, "外部程序调用提示")
        ' On Yes, Word is left open and visible for the user, and nothing is saved.
        If answer = vbYes Then
            newdoc.Application.WindowState = 3
            newdoc.Application.Visible = True
            tableRange = Nothing
            table = Nothing : newdoc = Nothing
            wdapp = Nothing
            Exit Sub
        End If
        ' Clearing here keeps errors skipped while the cells were filled from being reported as a
        ' save failure.
        Err.Clear()
        ' The file is written to the application's startup folder under a fixed name, and Word is
        ' quit afterwards, so a failed save also closes the document.
        newdoc.SaveAs(Application.StartupPath & "\气箱脉冲袋除尘器参数.doc") : tableRange = Nothing : table = Nothing : newdoc.Close() : newdoc = Nothing : wdapp.Quit() : wdapp = Nothing
        ' Only the save-and-quit chain is checked here; a beep signals success.
        If Err.Number <> 0 Then MsgBox("文件保存失败：" & Err.Description, , "外部程序调用提示") Else Beep()
    End Sub
End Module
