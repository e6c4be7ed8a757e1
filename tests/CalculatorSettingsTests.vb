Imports Calculator = WindowsApplication1

''' <summary>The design list and its file, settings, the price page, dialogs, status bar.</summary>
Public Class CalculatorSettingsTests
    ''' <summary>
    ''' Standard models 0 and 3 are added to the design list (DataGridView3) with Button6, giving
    ''' 32-3 and 64-4. With entry 1 selected, Button3 overwrites it with the current design and
    ''' Button4 deletes it.
    ''' </summary>
    <Fact>
    Public Sub Design_list_add_overwrite_select_and_delete()
        Dim form = DesignCalculator.Start()
        DesignCalculator.ChooseStandardModel(form, 0)
        Ui.Run(Sub() form.Button6.PerformClick())
        ' The first design is added in its own run before model 3 is chosen, so the list holds
        ' 32-3 and then 64-4.
        DesignCalculator.ChooseStandardModel(form, 3)
        Ui.Run(Sub()
                   form.Button6.PerformClick()
                   Dim list = form.DataGridView3
                   Assert.Equal(2, list.RowCount)
                   ' The stored model names carry the prefix ccqdaihao. Removing it leaves only
                   ' the size codes, so the check does not depend on the prefix setting.
                   Assert.Equal({"32-3", "64-4"}, {Calculator.变量定义.liebiaocanshu(0).ccqxinghao, Calculator.变量定义.liebiaocanshu(1).ccqxinghao}.Select(Function(m) m.Replace(Calculator.变量定义.ccqdaihao, "")).ToArray())
                   ' Overwrite entry 1 with the current design (64-4).
                   list.CurrentCell = list.Rows(0).Cells(1)
                   ' Setting CurrentCell does not raise CellClick in WinForms, so the test raises
                   ' OnCellClick itself. The status bar then names the entry by its 1-based row.
                   Ui.Raise(list, "OnCellClick", New DataGridViewCellEventArgs(1, 0))
                   Assert.Equal("当前列表操作 第1行", form.ToolStripStatusLabel3.Text)
                   ' 64-4 is still the current design, so after Button3 both entries hold 64-4.
                   form.Button3.PerformClick()
                   Assert.EndsWith("64-4", Calculator.变量定义.liebiaocanshu(0).ccqxinghao)
                   ' Button4 deletes the selected entry. The one left is numbered 1 in column 0,
                   ' as checked below.
                   form.Button4.PerformClick()
                   Assert.Equal(1, list.RowCount)
                   Assert.Equal("1", DesignCalculator.Cell(list, 0, 0))
               End Sub)
    End Sub

    ''' <summary>
    ''' Two designs go into the list and are saved to facs.wtl through the menu. A fresh start reads
    ''' them back. The first entry lands in the inputs and on the price page, and a double-click
    ''' loads the second, each with the body price it had before saving.
    ''' </summary>
    <Fact>
    Public Sub Designs_saved_to_facs_wtl_come_back_with_their_inputs_and_prices()
        Dim form = DesignCalculator.Start()
        DesignCalculator.ChooseStandardModel(form, 0)
        Ui.Run(Sub() form.Button6.PerformClick())
        DesignCalculator.ChooseStandardModel(form, 4)
        Dim prices As New List(Of String)
        Ui.Run(Sub()
                   form.Button6.PerformClick()
                   ' This is the body price of the second design, read while that design is
                   ' current. The double-click below loads entry 1, and its price goes to the
                   ' front, so prices follows the list order.
                   prices.Add(DesignCalculator.Cell(form.DataGridView4, 0, 7))
                   form.DataGridView3.CurrentCell = form.DataGridView3.Rows(0).Cells(1)
                   Ui.Raise(form.DataGridView3, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, 0))
                   prices.Insert(0, DesignCalculator.Cell(form.DataGridView4, 0, 7))
                   ' The queued Yes is consumed by the dialog the save raises, so the save goes
                   ' ahead without a person answering.
                   Ui.Answers.Enqueue(DialogResult.Yes)
                   form.设计参数保存ToolStripMenuItem.PerformClick()
               End Sub)
        Assert.True(File.Exists(Path.Combine(DesignCalculator.Folder, "facs.wtl")))
        ' The two prices differ, so the checks after reloading show which entry was loaded.
        Assert.NotEqual(prices(0), prices(1))
        ' The checks below depend on facs.wtl written by the first form, so this start passes
        ' keepFiles:=True.
        form = DesignCalculator.Start(keepFiles:=True)
        Ui.Run(Sub()
                   form.设计参数读取ToolStripMenuItem.PerformClick()
                   Assert.Equal(2, form.DataGridView3.RowCount)
                   ' Reading the file also switches to page 2 and loads entry 1 (32-3) into the
                   ' model boxes and the price grid.
                   Assert.Equal(2, form.TabControl1.SelectedIndex)
                   Assert.Equal({"32", "3"}, {form.ComboBox4.Text, form.ComboBox6.Text})
                   Assert.Equal(prices(0), DesignCalculator.Cell(form.DataGridView4, 0, 7))
                   ' A double-click loads entry 2 back into the inputs, with its prices.
                   form.DataGridView3.CurrentCell = form.DataGridView3.Rows(1).Cells(1)
                   Ui.Raise(form.DataGridView3, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, 1))
                   ' Entry 2 brings back the second design's inputs (64 and 6) along with its own
                   ' price.
                   Assert.Equal({"64", "6"}, {form.ComboBox4.Text, form.ComboBox6.Text})
                   Assert.Equal(prices(1), DesignCalculator.Cell(form.DataGridView4, 0, 7))
               End Sub)
    End Sub

    ''' <summary>
    ''' A directory is created at the path of facs.wtl, so writing the file fails. The save must
    ''' then record a message starting with 设计参数保存|设计参数保存失败.
    ''' </summary>
    <Fact>
    Public Sub A_save_that_cannot_write_facs_wtl_says_so()
        Dim target = Path.Combine(DesignCalculator.Folder, "facs.wtl")
        Dim form = DesignCalculator.Start()
        DesignCalculator.ChooseStandardModel(form, 0)
        ' The directory is created after Start and before the save, so only the save meets the
        ' blocked path.
        Directory.CreateDirectory(target)
        Try
            Ui.Run(Sub()
                       form.Button6.PerformClick()
                       Ui.Answers.Enqueue(DialogResult.Yes)
                       form.设计参数保存ToolStripMenuItem.PerformClick()
                   End Sub)
            Assert.Contains(Ui.Shown, Function(m) m.StartsWith("设计参数保存|设计参数保存失败"))
        Finally
            ' Directory.Delete needs an empty directory, which holds here because nothing is
            ' written into it. Deleting it lets later tests write facs.wtl again.
            Directory.Delete(target)
        End Try
    End Sub

    ''' <summary>
    ''' Choosing AutoCAD 2010 checks only that menu item and sets nm to R18.0. The code is stored in
    ''' tyset.wtl and restored on the next start, and choosing 2015 then gives R20.0.
    ''' </summary>
    <Fact>
    Public Sub The_CAD_version_chosen_is_saved_and_read_at_the_next_start()
        Dim form = DesignCalculator.Start()
        Ui.Run(Sub()
                   form.AutoCad2010ToolStripMenuItem.PerformClick()
                   Assert.True(form.AutoCad2010ToolStripMenuItem.Checked)
                   Assert.False(form.AutoCad2015ToolStripMenuItem.Checked)
                   Assert.False(form.AutoCad2004ToolStripMenuItem.Checked)
                   Assert.Equal("R18.0", Calculator.变量定义.nm)
               End Sub)
        ' The version code sits at index 8 of tyset.wtl, its ninth line.
        Assert.Equal("R18.0", File.ReadAllLines(Path.Combine(DesignCalculator.Folder, "tyset.wtl"))(8))
        form = DesignCalculator.Start(keepFiles:=True)
        Ui.Run(Sub()
                   Assert.True(form.AutoCad2010ToolStripMenuItem.Checked)
                   Assert.False(form.AutoCad2015ToolStripMenuItem.Checked)
                   form.AutoCad2015ToolStripMenuItem.PerformClick()
                   Assert.Equal("R20.0", Calculator.变量定义.nm)
               End Sub)
    End Sub

    ''' <summary>
    ''' The general settings dialog (Form3通用设置) disables the main window while it is open. Its boxes
    ''' 0, 4 and 11 hold the name prefix (default PPW), the default airflow (8500) and the system
    ''' resistance. Button1 writes all 13 lines of tyset.wtl and enables the window again.
    ''' </summary>
    <Fact>
    Public Sub General_settings_are_edited_saved_and_read_at_the_next_start()
        Dim form = DesignCalculator.Start()
        Ui.Run(Sub()
                   form.通用参数设置ToolStripMenuItem1.PerformClick()
                   Assert.False(form.Enabled)
                   Dim settings = Calculator.My.MyProject.Forms.Form3通用设置
                   Assert.Equal("PPW", settings.TextBoxes(0).Text)
                   Assert.Equal("8500", settings.TextBoxes(4).Text)
                   settings.TextBoxes(0).Text = "MC"
                   settings.TextBoxes(4).Text = "20000"
                   ' Box 11 is read back as 变量定义.xitongzuli, 2500, on the next start.
                   settings.TextBoxes(11).Text = "2500"
                   settings.Button1.PerformClick()
                   Assert.True(form.Enabled)
               End Sub)
        Dim saved = File.ReadAllLines(Path.Combine(DesignCalculator.Folder, "tyset.wtl"))
        ' The file is rewritten whole: 13 lines, with each box on its own index.
        Assert.Equal(13, saved.Length)
        Assert.Equal({"MC", "20000", "2500"}, {saved(0), saved(4), saved(11)})
        form = DesignCalculator.Start(keepFiles:=True)
        Ui.Run(Sub()
                   ' At the next start box 4 becomes the default airflow in TextBox1, and box 0
                   ' becomes the prefix of the query results.
                   Assert.Equal("20000", form.TextBox1.Text)
                   Assert.Equal(2500, Calculator.变量定义.xitongzuli)
                   form.Button1.PerformClick()
                   Assert.StartsWith("MC", DesignCalculator.Cell(form.DataGridView1, 0, 1))
               End Sub)
    End Sub

    ''' <summary>
    ''' The price menu opens TabPage4. Button7 and Button10 refresh and reset the cost total
    ''' (TextBox20) from column 7, and Button11 and Button9 do the same for the quote total
    ''' (TextBox21) from column 10. The context menu unticks or ticks every component row.
    ''' </summary>
    <Fact>
    Public Sub Price_page_shown_with_default_and_update_on_both_sides()
        Dim form = DesignCalculator.Start()
        DesignCalculator.ChooseStandardModel(form, 1)
        Ui.Run(Sub()
                   form.价格参数设置ToolStripMenuItem.PerformClick()
                   Assert.Same(form.TabPage4, form.TabControl1.SelectedTab)
                   Dim grid = form.DataGridView4
                   Dim cost = form.TextBox20.Text, quote = form.TextBox21.Text
                   ' Edited quantities are refreshed into the totals by 更新价格 and undone by 默认价格.
                   grid.Rows(1).Cells(7).Value = 0
                   form.Button7.PerformClick()
                   ' Row 1 (the bags) costs 3200 for model 1, and the totals are in units of
                   ' 10000. Zeroing that cell therefore lowers TextBox20 by 3200 / 10000 = 0.32.
                   Assert.Equal(CDbl(cost) - 0.32, CDbl(form.TextBox20.Text), 6)
                   form.Button10.PerformClick()
                   Assert.Equal(cost, form.TextBox20.Text)
                   grid.Rows(1).Cells(10).Value = 0
                   form.Button11.PerformClick()
                   Assert.True(CDbl(form.TextBox21.Text) < CDbl(quote))
                   form.Button9.PerformClick()
                   Assert.Equal(quote, form.TextBox21.Text)
                   ' 勾选全部部件 and 清除所有选择 on the context menu.
                   form.清除所有选择ToolStripMenuItem.PerformClick()
                   form.Button7.PerformClick()
                   ' With every row unticked, the ticked-cost total TextBox13 comes to 0.
                   Assert.True(CDbl(form.TextBox13.Text) = 0)
                   form.勾选全部部件ToolStripMenuItem.PerformClick()
                   form.Button7.PerformClick()
                   Assert.True(CDbl(form.TextBox13.Text) > 0)
               End Sub)
    End Sub

    ''' <summary>
    ''' Rate box TextBox35 drives the fee in TextBox23 from 变量定义.bjzhongliang, and that fee feeds
    ''' the quote total TextBox21. Rate box TextBox30 drives the fee in TextBox33 from cbzhongliang,
    ''' and that fee feeds the cost total TextBox20. Choosing the model again restores all four
    ''' boxes.
    ''' </summary>
    <Fact>
    Public Sub A_typed_rate_recomputes_its_fee_and_the_total_but_a_pricing_run_does_not_change()
        Dim form = DesignCalculator.Start()
        DesignCalculator.ChooseStandardModel(form, 1)
        Dim before As String() = Nothing
        Ui.Run(Sub()
                   form.价格参数设置ToolStripMenuItem.PerformClick()
                   before = {form.TextBox20.Text, form.TextBox21.Text, form.TextBox23.Text, form.TextBox33.Text}
                   ' Both transport fees are weight × 1.1 × rate; both are ticked.
                   DesignCalculator.Type(form.TextBox35, "2000")
                   ' Int drops the fraction, so a weight of 5, for instance, gives Int(5 × 1.1 ×
                   ' 2000) = 11000.
                   Assert.Equal(CStr(Int(Calculator.变量定义.bjzhongliang * 1.1 * 2000)), form.TextBox23.Text)
                   Assert.NotEqual(before(1), form.TextBox21.Text)
                   DesignCalculator.Type(form.TextBox30, "1000")
                   Assert.Equal(CStr(Int(Calculator.变量定义.cbzhongliang * 1.1 * 1000)), form.TextBox33.Text)
                   Assert.NotEqual(before(0), form.TextBox20.Text)
               End Sub)
        ' An emptied fee box counts as 0, when typed and when a grid edit refreshes the totals.
        Ui.Run(Sub()
                   ' The fee box is in plain money and the total is in 10000s, so emptying the box
                   ' should lower the total by fee / 10000.
                   Dim total = CDbl(form.TextBox20.Text) - CDbl(form.TextBox33.Text) / 10000
                   DesignCalculator.Type(form.TextBox33, "")
                   Assert.Equal(total, CDbl(form.TextBox20.Text), 6)
                   form.DataGridView4.CurrentCell = form.DataGridView4.Rows(1).Cells(7)
                   ' An end of edit on the grid rebuilds the totals. The result must still count
                   ' the emptied fee as 0, not bring back the old fee.
                   Ui.Raise(form.DataGridView4, "OnCellEndEdit", New DataGridViewCellEventArgs(7, 1))
                   Assert.Equal(total, CDbl(form.TextBox20.Text), 6)
               End Sub)
        ' With kaishi set, pricing the same model again gives the totals of the first run.
        DesignCalculator.ChooseStandardModel(form, 1)
        ' The four boxes must match their values from before the rates were typed, so typed rates
        ' do not carry into a new pricing run.
        Ui.Run(Sub() Assert.Equal(before, {form.TextBox20.Text, form.TextBox21.Text, form.TextBox23.Text, form.TextBox33.Text}))
    End Sub

    ''' <summary>
    ''' Setting the bag material to PPS and pressing Button8 refreshes the quote. Row 1 then shows
    ''' the new material in column 3 and the new per-bag area in column 7.
    ''' </summary>
    <Fact>
    Public Sub Update_quote_after_a_changed_parameter()
        Dim form = DesignCalculator.Start()
        DesignCalculator.ChooseStandardModel(form, 1)
        Ui.Run(Sub()
                   Dim bags = CDbl(form.DataGridView4.Rows(1).Cells(7).Value)
                   form.ComboBox11.Text = "PPS"
                   form.Button8.PerformClick()
                   Assert.Equal("PPS", form.DataGridView4.Rows(1).Cells(3).Value)
                   ' 128 bags at Int(90 × 1.02 m²) instead of Int(25 × 1.02 m²).
                   Assert.Equal(128 * 91.0, CDbl(form.DataGridView4.Rows(1).Cells(7).Value))
                   ' Before the change, column 7 was 128 × Int(25 × 1.02) = 128 × 25 = 3200.
                   Assert.True(bags < 128 * 91.0)
               End Sub)
    End Sub

    ''' <summary>
    ''' Each help menu item opens a dialog and disables the main window, and closing the dialog
    ''' enables it again. The about dialog's first label must carry 版本.
    ''' </summary>
    <Fact>
    Public Sub Help_dialogs_disable_the_window_until_closed()
        Dim form = DesignCalculator.Start()
        Ui.Run(Sub()
                   For Each item In {form.程序说明ToolStripMenuItem, form.关于ToolStripMenuItem}
                       item.PerformClick()
                       Assert.False(form.Enabled)
                       ' The dialog just opened is taken as the last entry in
                       ' Application.OpenForms.
                       Dim dialog = Application.OpenForms.Cast(Of Form).Last()
                       If item Is form.关于ToolStripMenuItem Then Assert.Contains("版本 ", dialog.Controls.OfType(Of Label).First().Text)
                       dialog.Close()
                       Assert.True(form.Enabled)
                   Next
               End Sub)
    End Sub

    ''' <summary>
    ''' Clicking status label 4 toggles TopMost and its text, and a second click restores the state.
    ''' Status label 3 shows the 1-based current row of the page selected in TabControl1.
    ''' </summary>
    <Fact>
    Public Sub Status_bar_keeps_the_window_on_top_and_tells_the_row_of_each_page()
        Dim form = DesignCalculator.Start()
        Ui.Run(Sub()
                   Dim onTop = form.TopMost
                   form.ToolStripStatusLabel4.PerformClick()
                   Assert.NotEqual(onTop, form.TopMost)
                   Assert.Equal(If(form.TopMost, "窗口置顶：是", "窗口置顶：否"), form.ToolStripStatusLabel4.Text)
                   form.ToolStripStatusLabel4.PerformClick()
                   Assert.Equal(onTop, form.TopMost)
                   form.TabControl1.SelectedIndex = 1
                   form.DataGridView2.CurrentCell = form.DataGridView2.Rows(4).Cells(1)
                   ' The lookup page reports row 0 until a match has been chosen.
                   form.TabControl1.SelectedIndex = 0
                   Assert.Equal("当前列表操作 第0行", form.ToolStripStatusLabel3.Text)
                   form.TabControl1.SelectedIndex = 1
                   ' Row index 4 of DataGridView2 is reported as 第5行, one more than the index.
                   Assert.Equal("当前列表操作 第5行", form.ToolStripStatusLabel3.Text)
               End Sub)
    End Sub
End Class
