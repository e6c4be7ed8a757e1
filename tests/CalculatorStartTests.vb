Imports NPOI.HSSF.UserModel
Imports Calculator = WindowsApplication1

''' <summary>The start, the lookups, the design report and pricing.</summary>
Public Class CalculatorStartTests
    ''' <summary>
    ''' The first start records the licence notice and leaves shouquan False. It lists 8 standard
    ''' models from the data file and reports which helper programs are available. It loads 22
    ''' component tables, keeps 3 tab pages, takes AutoCAD 2015 and uses the default settings. The
    ''' registration menu then reports no licence.
    ''' </summary>
    <Fact>
    Public Sub Start_loads_the_models_and_price_tables_behind_the_licence_notice()
        Dim form = DesignCalculator.Start()
        Ui.Run(Sub()
                   Assert.Contains(Ui.Shown, Function(m) m.StartsWith("请检查授权是否正确|授权使用日期到"))
                   Assert.False(Calculator.变量定义.shouquan)
                   Assert.Equal(8, form.DataGridView2.RowCount)
                   Dim row = form.DataGridView2.Rows(1)
                   Assert.Equal({"2", "32-4", "7834～9400～10967", "1～1.2～1.4", "130", "φ130×2500"},
                                Enumerable.Range(0, 6).Select(Function(c) CStr(row.Cells(c).Value)).ToArray())
                   ' The name prefix (tyset.wtl's first line) is read after this list is filled.
                   Assert.Equal("128-2×6", form.DataGridView2.Rows(7).Cells(1).Value)
                   Assert.EndsWith("AutoCad(可用)", form.Label56.Text)
                   Assert.EndsWith("Excel(可用)|Word(可用)", form.Label55.Text)
                   Assert.EndsWith("PCCAD(不适用)|", form.Label8.Text)
                   Assert.Equal("除尘器样本规格 共8种", form.ToolStripStatusLabel1.Text)
                   Assert.Equal("符合样本条件规格 共0种", form.ToolStripStatusLabel2.Text)
                   ' 22 component tables, the price and size pages removed, AutoCAD 2015 from the registry.
                   Assert.Equal(22, Calculator.变量定义.gzbgeshu)
                   Assert.Equal("滤袋", Calculator.变量定义.gzbmingcheng(1, 0, 0))
                   Assert.Equal(3, form.TabControl1.TabPages.Count)
                   Assert.True(form.AutoCad2015ToolStripMenuItem.Checked)
                   Assert.Equal("R20.0", Calculator.变量定义.nm)
                   ' Without tyset.wtl and jgset.wtl the defaults apply.
                   Assert.Equal("8500", form.TextBox1.Text)
                   ' With no jgset.wtl, the price setting bjjgbiling keeps its default of 125.
                   Assert.Equal(125, Calculator.变量定义.jiagecanshushezhi.bjjgbiling)
                   form.注册授权ToolStripMenuItem.PerformClick()
                   Assert.Contains("授权使用：无", Ui.Shown.Last())
               End Sub)
    End Sub

    ''' <summary>
    ''' jbcs.dll is read as an Excel 97 workbook through NPOI HSSF. Removing the first cell of sheet
    ''' row 3 in 除尘器标准参数 drops one model. The rest must renumber, so grid row 2 becomes number 3
    ''' with 64-4, and the last model moves to row 6.
    ''' </summary>
    <Fact>
    Public Sub A_model_row_left_empty_is_skipped_and_the_models_after_it_move_up()
        Dim data = Path.Combine(DesignCalculator.Folder, "jbcs.dll")
        ' The file's bytes are kept so the Finally block can restore them, and later tests see the
        ' unchanged models.
        Dim original = File.ReadAllBytes(data)
        Try
            Dim book As HSSFWorkbook
            Using stream = File.OpenRead(data)
                book = New HSSFWorkbook(stream)
            End Using
            Dim row = book.GetSheet("除尘器标准参数").GetRow(3)
            row.RemoveCell(row.GetCell(0))
            Using stream = File.Create(data)
                book.Write(stream)
            End Using
            Dim form = DesignCalculator.Start()
            Ui.Run(Sub()
                       Assert.Equal(7, form.DataGridView2.RowCount)
                       Assert.Equal({"3", "64-4"}, {DesignCalculator.Cell(form.DataGridView2, 2, 0), DesignCalculator.Cell(form.DataGridView2, 2, 1)})
                       Assert.Equal("128-2×6", DesignCalculator.Cell(form.DataGridView2, 6, 1))
                   End Sub)
        Finally
            ' The workbook is restored even when an assertion fails, since the Finally block runs
            ' in that case too.
            File.WriteAllBytes(data, original)
        End Try
    End Sub

    ''' <summary>
    ''' Button2 resets the query boxes to 8500 m³/h, 130 m² and -10 to +10 %, and Button1 lists the
    ''' matching models. 8500 − 10 % = 7650 falls inside 32-3's airflow range, and 130 m² ± 10 %
    ''' (117 to 143) also holds 32-4.
    ''' </summary>
    <Fact>
    Public Sub Query_lists_models_within_the_deviation()
        Dim form = DesignCalculator.Start()
        Ui.Run(Sub()
                   form.TextBox1.Text = "1" : form.TextBox2.Text = "1"
                   form.Button2.PerformClick()
                   Assert.Equal({"8500", "130", "-10", "10"}, {form.TextBox1.Text, form.TextBox2.Text, form.TextBox3.Text, form.TextBox4.Text})
                   form.Button1.PerformClick()
                   ' 32-3 by its airflow range (5875 to 8225 holds 7650), 32-4 by both.
                   Assert.Equal(2, form.DataGridView1.RowCount)
                   Assert.Equal("PPW32-3", form.DataGridView1.Rows(0).Cells(1).Value)
                   Assert.Equal("PPW32-4", form.DataGridView1.Rows(1).Cells(1).Value)
                   Assert.Equal("7834～10967", form.DataGridView1.Rows(1).Cells(2).Value)
                   Assert.Equal("符合样本条件规格 共2种", form.ToolStripStatusLabel2.Text)
                   ' By area alone: 580 ± 10 % holds only 96-5 (590 m²).
                   form.TextBox1.Text = "100" : form.TextBox2.Text = "580"
                   form.Button1.PerformClick()
                   Assert.Equal(1, form.DataGridView1.RowCount)
                   Assert.Equal("PPW96-5", form.DataGridView1.Rows(0).Cells(1).Value)
                   form.TextBox1.Text = "100" : form.TextBox2.Text = "10"
                   form.Button1.PerformClick()
                   Assert.Equal(0, form.DataGridView1.RowCount)
                   Assert.Equal("符合样本条件规格 共0种", form.ToolStripStatusLabel2.Text)
                   form.TextBox1.Text = ""
                   ' An empty airflow box makes the query throw InvalidCastException, as VB does
                   ' when converting an empty string to a number.
                   Assert.Throws(Of InvalidCastException)(Sub() form.Button1.PerformClick())
               End Sub)
    End Sub

    ''' <summary>
    ''' Clicking match 32-4 turns on HScrollBar1, which holds the speed × 100 (1 to 1.4, at 1.2).
    ''' The speed box recomputes the airflow, and a double-click designs the match and prices it on
    ''' page 2.
    ''' </summary>
    <Fact>
    Public Sub A_match_sets_the_slider_and_a_double_click_designs_and_prices_it()
        Dim form = DesignCalculator.Start()
        Ui.Run(Sub()
                   form.Button1.PerformClick()
                   form.DataGridView1.CurrentCell = form.DataGridView1.Rows(1).Cells(1)
                   Ui.Raise(form.DataGridView1, "OnCellClick", New DataGridViewCellEventArgs(1, 1))
                   Assert.True(form.HScrollBar1.Enabled)
                   Assert.Equal({100, 140, 120}, {form.HScrollBar1.Minimum, form.HScrollBar1.Maximum, form.HScrollBar1.Value})
                   Assert.Equal("9400", form.TextBox7.Text)
                   ' The speed box recomputes the airflow: area × speed × 60.
                   form.TextBox6.Text = "1.3"
                   ' For comparison, 1.2 gives 9400 and 1.3 gives 10183. An area of about 130.56
                   ' m² fits both, since 130.56 × 1.3 × 60 ≈ 10183.
                   Assert.Equal("10183", form.TextBox7.Text)
                   form.TextBox6.Text = ""
                   ' An empty speed counts as 0, so the airflow shows 0.
                   Assert.Equal("0", form.TextBox7.Text)
                   Ui.Raise(form.DataGridView1, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, 1))
                   Assert.Equal(2, form.TabControl1.SelectedIndex)
                   Assert.Equal("PPW32-4", DesignCalculator.Lines(form.TextBox5.Text)(0))
                   ' Body steel of 4.03 t at 8500 per t gives 4.03 × 8500 = 34255.
                   Assert.Equal("34255", DesignCalculator.Cell(form.DataGridView4, 0, 7))
               End Sub)
    End Sub

    ''' <summary>
    ''' Clicking standard row 5 (96-5) turns on HScrollBar2 and interpolates the airflow in TextBox9
    ''' from the speed in TextBox8. The double-click then fills the design page with the airflow,
    ''' 1.20 m/min and 590 m², and sets kaishi.
    ''' </summary>
    <Fact>
    Public Sub Standard_model_click_interpolates_and_double_click_designs_it()
        Dim form = DesignCalculator.Start()
        Ui.Run(Sub()
                   form.DataGridView2.CurrentCell = form.DataGridView2.Rows(5).Cells(1)
                   Ui.Raise(form.DataGridView2, "OnCellClick", New DataGridViewCellEventArgs(1, 5))
                   Assert.True(form.HScrollBar2.Enabled)
                   ' At speeds 1, 1.2 and 1.4 the box shows 35424, 42508 and 49593. The design
                   ' page later shows 42509 for the same model.
                   Assert.Equal("42508", form.TextBox9.Text)
                   form.TextBox8.Text = "1"
                   Assert.Equal("35424", form.TextBox9.Text)
                   form.TextBox8.Text = "1.4"
                   Assert.Equal("49593", form.TextBox9.Text)
                   form.TextBox8.Text = ""
                   Assert.Equal("0", form.TextBox9.Text)
               End Sub)
        DesignCalculator.ChooseStandardModel(form, 5)
        Ui.Run(Sub()
                   Assert.Equal("PPW96-5", DesignCalculator.Lines(form.TextBox5.Text)(0))
                   Assert.Equal({"42509", "1.20", "590"}, {form.TextBox12.Text, form.TextBox10.Text, form.TextBox11.Text})
                   Assert.True(Calculator.变量定义.kaishi)
                   Assert.Equal(2, form.TabControl1.SelectedIndex)
               End Sub)
    End Sub

    ''' <summary>
    ''' With model 1 (32-4) chosen, the report in TextBox5 states the airflow, speed and area, the
    ''' bag count, the motor power and the inlet and outlet sizes, worked out as the comments below
    ''' show.
    ''' </summary>
    <Fact>
    Public Sub The_report_follows_the_design_rules()
        Dim form = DesignCalculator.Start()
        DesignCalculator.ChooseStandardModel(form, 1)
        Ui.Run(Sub()
                   Dim report = DesignCalculator.Lines(form.TextBox5.Text)
                   Assert.Contains("处理风量：9400 m3/h", report)
                   Assert.Contains("过滤风速：1.2 m/min", report)
                   ' 32 bags × π × 0.13 m × 2.5 m × 4 chambers = 130.7 m².
                   Assert.Contains(report, Function(l) l.StartsWith("过滤面积：130 ㎡"))
                   ' 128 bags is 32 per chamber × 4 chambers.
                   Assert.Contains("滤袋&袋笼数量：128 条", report)
                   ' 9400 m³/h against 3200 Pa: 9400 × 3200 × 0.102 / 102 / 3600 / 0.8 / 0.95 × 1.1 = 12 kW.
                   Assert.Contains("电机所需功率：12 Kw", report)
                   ' 18.8 × √(9400 / 12) = 526 and 18.8 × √(9400 / 10) = 576.
                   Assert.Contains("进风口直径：526 mm(风速12m/s)", report)
                   Assert.Contains("出风口直径：576 mm(风速10m/s)", report)
               End Sub)
    End Sub

    ''' <summary>
    ''' A double-click on the area, speed or airflow box recomputes that box from the other two.
    ''' From 9400 m³/h at 1.2 m/min, the area is 130 m², and 9400 / 130 / 60 ≈ 1.205 gives a speed
    ''' of 1.21.
    ''' </summary>
    <Fact>
    Public Sub Double_clicks_derive_airflow_speed_and_area_from_the_other_two()
        Dim form = DesignCalculator.Start()
        DesignCalculator.ChooseStandardModel(form, 1)
        Ui.Run(Sub()
                   Ui.Raise(form.TextBox11, "OnDoubleClick", EventArgs.Empty)
                   Assert.Equal("130", form.TextBox11.Text)
                   Ui.Raise(form.TextBox10, "OnDoubleClick", EventArgs.Empty)
                   Assert.Equal("1.21", form.TextBox10.Text)
                   Ui.Raise(form.TextBox12, "OnDoubleClick", EventArgs.Empty)
                   ' 130 × 1.21 × 60 = 9438.
                   Assert.Equal("9438", form.TextBox12.Text)
                   ' A blank speed is taken as 1.
                   form.TextBox10.Text = ""
                   Ui.Raise(form.TextBox12, "OnDoubleClick", EventArgs.Empty)
                   ' With the speed taken as 1, the airflow is 130 × 1 × 60 = 7800, and the report
                   ' follows it.
                   Assert.Equal({"1", "7800"}, {form.TextBox10.Text, form.TextBox12.Text})
                   Assert.Contains("处理风量：7800 m3/h", DesignCalculator.Lines(form.TextBox5.Text))
               End Sub)
    End Sub

    ''' <summary>
    ''' Typing 50000 into the airflow box rewrites the report without a button press. CheckBox1
    ''' switches ComboBox17 between 10 and 2, and unticking it returns to 10.
    ''' </summary>
    <Fact>
    Public Sub Typing_the_airflow_refreshes_the_report_and_the_hull_hopper_counts_per_column()
        Dim form = DesignCalculator.Start()
        DesignCalculator.ChooseStandardModel(form, 6)
        Ui.Run(Sub()
                   DesignCalculator.Type(form.TextBox12, "50000")
                   Assert.Contains("处理风量：50000 m3/h", DesignCalculator.Lines(form.TextBox5.Text))
                   Assert.Equal("10", form.ComboBox17.Text)
                   form.CheckBox1.Checked = True
                   Assert.Equal("2", form.ComboBox17.Text)
                   form.CheckBox1.Checked = False
                   Assert.Equal("10", form.ComboBox17.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' For model 1 the price grid has 22 component rows. TextBox13 and TextBox40 must equal the
    ''' sums of columns 7 and 10 over the ticked rows, in units of 10000. TextBox20 and TextBox21
    ''' are at least those sums, since they can add the transport and installation fees.
    ''' </summary>
    <Fact>
    Public Sub Pricing_totals_add_up_the_ticked_components()
        Dim form = DesignCalculator.Start()
        DesignCalculator.ChooseStandardModel(form, 1)
        Ui.Run(Sub()
                   Dim grid = form.DataGridView4
                   Assert.Equal(22, grid.RowCount)
                   ' Body: 31 kg/m² × 130 m² = 4.03 t at 8500; bags: 128 × Int(25 × 1.02 m²).
                   Assert.Equal({"本体钢构", "4.03", "34255"}, {DesignCalculator.Cell(grid, 0, 2), DesignCalculator.Cell(grid, 0, 5), DesignCalculator.Cell(grid, 0, 7)})
                   Assert.Equal({"涤纶针刺毡", "128", "25", "3200"}, {DesignCalculator.Cell(grid, 1, 3), DesignCalculator.Cell(grid, 1, 5), DesignCalculator.Cell(grid, 1, 6), DesignCalculator.Cell(grid, 1, 7)})
                   Assert.Equal("2.5寸 直角", grid.Rows(3).Cells(3).Value)
                   Assert.Equal(True, grid.Rows(3).Cells(1).Value)
                   ' Column 1 holds each row's tick box, so only ticked rows enter the sums.
                   Dim cost = Enumerable.Range(0, 22).Where(Function(r) grid.Rows(r).Cells(1).Value = True).Sum(Function(r) CDbl(grid.Rows(r).Cells(7).Value))
                   Dim quote = Enumerable.Range(0, 22).Where(Function(r) grid.Rows(r).Cells(1).Value = True).Sum(Function(r) CDbl(grid.Rows(r).Cells(10).Value))
                   Assert.Equal(cost / 10000, CDbl(form.TextBox13.Text), 6)
                   Assert.Equal(quote / 10000, CDbl(form.TextBox40.Text), 6)
                   Assert.True(CDbl(form.TextBox20.Text) >= cost / 10000)
                   Assert.True(CDbl(form.TextBox21.Text) >= quote / 10000)
                   ' Transport and installation are priced on the weights shown beside them, × 1.1 and × 1.06.
                   Dim weight = Calculator.变量定义.bjzhongliang
                   Assert.Equal(CStr(Int(weight * 1.1 * CDbl(form.TextBox35.Text))), form.TextBox23.Text)
                   Assert.Equal(CStr(Int(weight * 1.06 * CDbl(form.TextBox28.Text))), form.TextBox22.Text)
               End Sub)
    End Sub
End Class
