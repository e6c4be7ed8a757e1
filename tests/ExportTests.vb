Imports NPOI.HSSF.UserModel
Imports NPOI.XWPF.UserModel
Imports Calculator = WindowsApplication1

''' <summary>The fifteen exports of the 设计 menu, answered No (save), and the tools.</summary>
Public Class ExportTests
    ''' <summary>
    ''' Deletes the target so the existence check passes only if this click wrote it, then starts a
    ''' reset calculator and double-clicks row 1 of the standard models so a priced design exists.
    ''' The enabled check, the optional prepare step and the click run in one Ui.Run call on the UI
    ''' thread, where the Ui timer answers any message box with No.
    ''' </summary>
    Private Shared Function Export(item As Func(Of Calculator.Form1, ToolStripMenuItem), file As String, Optional prepare As Action(Of Calculator.Form1) = Nothing) As String
        Dim target = Path.Combine(DesignCalculator.Folder, file)
        ' Several exports share a file name, such as Drawing1.dxf, so a file left by an earlier
        ' export would otherwise satisfy the assertion.
        IO.File.Delete(target)
        Dim form = DesignCalculator.Start()
        DesignCalculator.ChooseStandardModel(form, 1)
        Ui.Run(Sub()
                   ' canshujisuan enables the item once a model is designed.
                   Assert.True(item(form).Enabled, item(form).Text & " is not enabled")
                   If prepare IsNot Nothing Then prepare(form)
                   item(form).PerformClick()
               End Sub)
        Assert.True(IO.File.Exists(target), file & " was not written")
        Return target
    End Function

    ''' <summary>A Word export whose file cannot be written (a folder stands at its path) says so.</summary>
    Private Shared Sub SaveFails(item As Func(Of Calculator.Form1, ToolStripMenuItem), file As String)
        Dim target = Path.Combine(DesignCalculator.Folder, file)
        IO.File.Delete(target)
        ' A directory at the file's path makes the program's save fail; the Finally removes it,
        ' still empty, so later exports to that name can write again.
        Directory.CreateDirectory(target)
        Try
            Dim form = DesignCalculator.Start()
            DesignCalculator.ChooseStandardModel(form, 1)
            Ui.Run(Sub() item(form).PerformClick())
            ' Ui.Shown holds each message box as its title, a bar, then its text, so a prefix
            ' match finds the save-failure notice whatever follows.
            Assert.Contains(Ui.Shown, Function(m) m.StartsWith("外部程序调用提示|文件保存失败"))
        Finally
            Directory.Delete(target)
        End Try
    End Sub

    ''' <summary>Totals in ten-thousand yuan, with a ticked fee box emptied.</summary>
    Private Shared Function TenThousandsWithEmpty(box As Func(Of Calculator.Form1, TextBox)) As Action(Of Calculator.Form1)
        ' Runs as Export's prepare step, so both changes happen after Start has reset the shared
        ' values and just before the click.
        Return Sub(f)
                   Calculator.变量定义.zongjiadanwei = 0
                   box(f).Text = ""
               End Sub
    End Function

    ''' <summary>The heading and every table cell of a saved Word document, one string each.</summary>
    Private Shared Function WordTexts(file As String) As List(Of String)
        Using stream = IO.File.OpenRead(file)
            Dim doc As New XWPFDocument(stream)
            ' Empty paragraphs are dropped so index 0 is the heading; table cells follow all
            ' paragraphs, row by row, so Contains searches both.
            Dim texts = doc.Paragraphs.Select(Function(p) p.Text).Where(Function(t) t <> "").ToList()
            For Each table In doc.Tables
                For Each row In table.Rows
                    texts.AddRange(row.GetTableCells().Select(Function(c) c.GetText()))
                Next
            Next
            Return texts
        End Using
    End Function

    ''' <summary>
    ''' Collects the first sheet's cells row by row as their ToString text; rows never created come
    ''' back as Nothing and are skipped, so index 0 is the first cell of the first present row.
    ''' </summary>
    Private Shared Function ExcelTexts(file As String) As List(Of String)
        Using stream = IO.File.OpenRead(file)
            Dim sheet = New HSSFWorkbook(stream).GetSheetAt(0)
            Dim texts As New List(Of String)
            For r = 0 To sheet.LastRowNum
                If sheet.GetRow(r) IsNot Nothing Then texts.AddRange(sheet.GetRow(r).Cells.Select(Function(c) c.ToString()))
            Next
            Return texts
        End Using
    End Function

    ''' <summary>The strings of the TEXT entities of a DXF file, read as (group code, value) pairs.</summary>
    Private Shared Function DrawingTexts(file As String) As List(Of String)
        Dim lines = IO.File.ReadAllLines(file)
        Dim texts As New List(Of String), entity = ""
        ' Lines alternate group code and value, so even indexes are codes and the Length - 2 bound
        ' keeps i + 1 in range. Code 0 names the entity the following pairs belong to; code 1
        ' inside a TEXT entity is its string.
        For i = 0 To lines.Length - 2 Step 2
            If lines(i) = "0" Then entity = lines(i + 1)
            If lines(i) = "1" AndAlso entity = "TEXT" Then texts.Add(lines(i + 1))
        Next
        Return texts
    End Function

    <Fact>
    Public Sub Parameters_to_Word_Excel_and_CAD()
        Dim word = WordTexts(Export(Function(f) f.参数输出WrodToolStripMenuItem, "气箱脉冲袋除尘器参数.doc"))
        Assert.Equal("除尘器技术性能参数表", word(0))
        Assert.Contains("PPW32-4", word)
        Assert.Contains("过滤面积", word)
        Assert.Contains("9400", word)
        Dim excel = ExcelTexts(Export(Function(f) f.参数输出ExcelToolStripMenuItem, "气箱脉冲袋除尘器参数.xls"))
        Assert.Equal("气箱脉冲除尘器性能参数", excel(0))
        Assert.Contains("PPW32-4", excel)
        Assert.Contains("过滤风速", excel)
        Dim cad = DrawingTexts(Export(Function(f) f.参数输出CadToolStripMenuItem, "Drawing1.dxf"))
        Assert.Contains("PPW32-4", cad)
        Assert.Contains("名  称", cad)
        ' Runs after the successful export of the same name, because the folder it creates blocks
        ' that name until its Finally removes it.
        SaveFails(Function(f) f.参数输出WrodToolStripMenuItem, "气箱脉冲袋除尘器参数.doc")
    End Sub

    <Fact>
    Public Sub Cost_and_quote_configurations_to_Word_Excel_and_CAD()
        Dim word = WordTexts(Export(Function(f) f.价格输出WrodToolStripMenuItem, "气箱脉冲除尘器成本配置表.doc"))
        Assert.Equal("气箱脉冲除尘器成本配置表", word(0))
        Assert.Contains("滤袋", word)
        Assert.Contains("涤纶针刺毡", word)
        word = WordTexts(Export(Function(f) f.报价配置导出WrodToolStripMenuItem, "气箱脉冲除尘器报价配置表.doc"))
        Assert.Contains("脉冲阀", word)
        Dim excel = ExcelTexts(Export(Function(f) f.价格输出ExcelToolStripMenuItem, "气箱脉冲袋除尘器成本配置.xls"))
        Assert.Equal("气箱脉冲除尘器成本配置表", excel(0))
        Assert.Contains("2.5寸 直角", excel)
        excel = ExcelTexts(Export(Function(f) f.报价配置导出ExcelToolStripMenuItem, "气箱脉冲袋除尘器报价配置.xls"))
        Assert.Equal("气箱脉冲除尘器配置表", excel(0))
        Assert.Contains("本体钢构", excel)
        ' Each CAD export writes Drawing1.dxf; Export deletes it before every click, so each read
        ' sees only that export's drawing.
        Assert.Contains("本体钢构", DrawingTexts(Export(Function(f) f.价格输出CadToolStripMenuItem, "Drawing1.dxf")))
        Assert.Contains("滤袋", DrawingTexts(Export(Function(f) f.报价配置导出CadToolStripMenuItem, "Drawing1.dxf")))
        SaveFails(Function(f) f.价格输出WrodToolStripMenuItem, "气箱脉冲除尘器成本配置表.doc")
        SaveFails(Function(f) f.报价配置导出WrodToolStripMenuItem, "气箱脉冲除尘器报价配置表.doc")
    End Sub

    <Fact>
    Public Sub Cost_and_quote_prices_to_Word_Excel_and_CAD()
        Dim word = WordTexts(Export(Function(f) f.成本导出WordToolStripMenuItem, "气箱脉冲除尘器成本报价表.doc"))
        Assert.Equal("气箱脉冲除尘器分项成本报价表", word(0))
        Assert.Contains("34255", word)
        word = WordTexts(Export(Function(f) f.报价导出WrodToolStripMenuItem, "气箱脉冲除尘器报价表.doc"))
        Assert.Equal("气箱脉冲除尘器分项报价表", word(0))
        ' The body's quote: 5.04 t at 9000.
        Assert.Contains("45360", word)
        ' The quote's own fee boxes decide its fee rows.
        word = WordTexts(Export(Function(f) f.报价导出WrodToolStripMenuItem, "气箱脉冲除尘器报价表.doc", Sub(f) f.CheckBox9.Checked = True))
        Assert.Contains("加工费用", word)
        Assert.Contains("运输费用", word)
        Dim excel = ExcelTexts(Export(Function(f) f.成本导出ExcelToolStripMenuItem, "气箱脉冲袋除尘器成本价格表.xls"))
        Assert.Equal("气箱脉冲除尘器分项成本报价表", excel(0))
        Assert.Contains("34255", excel)
        ' An emptied fee box counts as 0.
        excel = ExcelTexts(Export(Function(f) f.成本导出ExcelToolStripMenuItem, "气箱脉冲袋除尘器成本价格表.xls", TenThousandsWithEmpty(Function(f) f.TextBox33)))
        ' SkipWhile reaches the label cell, Skip(1) passes it, and the first non-empty cell after
        ' it is the fee's value, written with four decimals when totals are in ten-thousands.
        Assert.Equal("0.0000", excel.SkipWhile(Function(t) t <> "运输成本").Skip(1).First(Function(t) t <> ""))
        ' The quote prices get a file of their own, next to the cost configuration's.
        excel = ExcelTexts(Export(Function(f) f.报价导出ExcelToolStripMenuItem, "气箱脉冲袋除尘器报价价格表.xls"))
        Assert.Equal("气箱脉冲除尘器分项报价表", excel(0))
        Assert.Contains("45360", excel)
        excel = ExcelTexts(Export(Function(f) f.报价导出ExcelToolStripMenuItem, "气箱脉冲袋除尘器报价价格表.xls", TenThousandsWithEmpty(Function(f) f.TextBox23)))
        Assert.Equal("0.0000", excel.SkipWhile(Function(t) t <> "运输费用").Skip(1).First(Function(t) t <> ""))
        Assert.Contains("滤袋", DrawingTexts(Export(Function(f) f.成本导出CadToolStripMenuItem, "Drawing1.dxf")))
        Assert.Contains("滤袋", DrawingTexts(Export(Function(f) f.报价导出CadToolStripMenuItem, "Drawing1.dxf")))
    End Sub

    <Fact>
    Public Sub Tools_start_the_converter_and_the_airflow_tool_and_end_with_the_window()
        Dim form = DesignCalculator.Start()
        Ui.Run(Sub()
                   form.压强换算工具ToolStripMenuItem.PerformClick()
                   form.风量换算工具ToolStripMenuItem.PerformClick()
               End Sub)
        ' The two clicks store the started processes in the shared proc and proc1 fields, read
        ' here once Run has returned.
        Dim converter = Calculator.变量定义.proc, airflow = Calculator.变量定义.proc1
        ' The pause lets a tool that fails at startup exit before HasExited is checked.
        Threading.Thread.Sleep(2000)
        Assert.False(converter.HasExited)
        Assert.False(airflow.HasExited)
        Ui.Run(Sub() form.Close())
        ' Closing the calculator's window must end both tools; WaitForExit returns True only if
        ' each exits within five seconds.
        Assert.True(converter.WaitForExit(5000))
        Assert.True(airflow.WaitForExit(5000))
    End Sub
End Class
