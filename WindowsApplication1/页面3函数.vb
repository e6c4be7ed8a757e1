''' <summary>
''' Runs Form1's bag-filter parameter page. canshujisuan reads every input control into the shared
''' ccqjisuan record, derives areas, velocities, counts and sizes, writes a text report into
''' TextBox5 and unlocks the export buttons and menus. The scheme list keeps the DataGridView3 rows
''' in step with two parallel stores at the same index: liebiaocanshu(row) for parameters, and
''' jiagecanshujisuan(row, priceRow) for a copy of the DataGridView4 price table. Adding or
''' overwriting a scheme copies whatever ccqjisuan holds, so canshujisuan has to run first. Loading
''' a scheme writes it back into the controls and reruns canshujisuan.
''' </summary>
Module 页面3函数
    ''' <summary>
    ''' Shows the 1-based row of DataGridView3's current cell in the status bar. Only when RowIndex
    ''' is -1 does it enable Button4 instead, and in that case the status text is left as it was.
    ''' </summary>
    Public Sub ccqcanshufangan()
        If Not Form1.DataGridView3.CurrentCell.RowIndex = -1 Then
            Form1.ToolStripStatusLabel3.Text = "当前列表操作 第" & (Form1.DataGridView3.CurrentCell.RowIndex + 1) & "行"
        Else
            Form1.Button4.Enabled = True

        End If
    End Sub
#Region "风量计算"
    ''' <summary>
    ''' Validates, computes and reports. If any input checked below is empty, the method ends with
    ''' no state changed, so exports stay disabled and ccqjisuan keeps its previous values. Once
    ''' every input is filled, the results live in ccqjisuan and in the shared motor and outlet
    ''' values, which the scheme-list methods then copy.
    ''' </summary>
    Public Sub canshujisuan()
        If Form1.TextBox12.Text = "" Then '风量
            Exit Sub
        End If

        If Form1.TextBox10.Text = "" Then '风速
            Exit Sub
        End If
        If Form1.TextBox11.Text = "" Then '过滤面积
            Exit Sub
        End If

        If Form1.ComboBox1.Text = "" Then '滤袋直径
            Exit Sub
        End If
        If Form1.ComboBox2.Text = "" Then '滤袋长度
            Exit Sub
        End If

        If Form1.ComboBox5.Text = "" Then '滤袋总列数
            Exit Sub
        End If
        If Form1.ComboBox3.Text = "" Then '脉冲阀为直角
            Exit Sub
        End If
        If Form1.ComboBox4.Text = "" Then '单室滤袋数量
            Exit Sub
        End If

        If Form1.ComboBox6.Text = "" Then '单列箱体室数
            Exit Sub
        End If

        If Form1.ComboBox7.Text = "" Then '每平方钢耗
            Exit Sub
        End If

        If Form1.ComboBox12.Text = "" Then '脉冲阀规格
            Exit Sub
        End If
        If Form1.ComboBox17.Text = "" Then '灰斗数量
            Exit Sub
        End If
        If Form1.ComboBox16.Text = "" Then '耐压
            Exit Sub
        End If
        If Form1.ComboBox9.Text = "" Then '耐压等级
            Exit Sub
        End If
        If Form1.ComboBox8.Text = "" Then '清灰压力
            Exit Sub
        End If
        If Form1.ComboBox11.Text = "" Then '滤料规格
            Exit Sub
        End If
        If Form1.ComboBox10.Text = "" Then '进口温度
            Exit Sub
        End If
        If Form1.ComboBox14.Text = "" Then '入口粉尘浓度
            Exit Sub
        End If
        If Form1.ComboBox13.Text = "" Then '出口粉尘浓度
            Exit Sub
        End If
        ' ComboBox15 is the leakage coefficient, read into ccqloufeng further down.
        If Form1.ComboBox15.Text = "" Then
            Exit Sub
        End If
        ' Exports are unlocked only after every check above has passed.
        Form1.Button6.Enabled = True
        Form1.Button5.Enabled = True
        Form1.Button8.Enabled = True
        Form1.参数输出WrodToolStripMenuItem.Enabled = True
        Form1.参数输出ExcelToolStripMenuItem.Enabled = True
        Form1.参数输出CadToolStripMenuItem.Enabled = True
        Form1.价格输出WrodToolStripMenuItem.Enabled = True
        Form1.价格输出ExcelToolStripMenuItem.Enabled = True
        Form1.价格输出CadToolStripMenuItem.Enabled = True

        Form1.报价导出WrodToolStripMenuItem.Enabled = True
        Form1.报价导出ExcelToolStripMenuItem.Enabled = True
        Form1.报价导出CadToolStripMenuItem.Enabled = True

        Form1.尺寸导出WrodToolStripMenuItem.Enabled = True
        Form1.尺寸导出ExcelToolStripMenuItem.Enabled = True
        Form1.图形导出CadToolStripMenuItem.Enabled = True

        Form1.成本导出WordToolStripMenuItem.Enabled = True
        Form1.成本导出ExcelToolStripMenuItem.Enabled = True
        Form1.成本导出CadToolStripMenuItem.Enabled = True

        Form1.报价配置导出WrodToolStripMenuItem.Enabled = True
        Form1.报价配置导出ExcelToolStripMenuItem.Enabled = True
        Form1.报价配置导出CadToolStripMenuItem.Enabled = True

        ' Text from the controls is assigned straight into ccqjisuan fields through implicit
        ' conversion, and the arithmetic below needs these values to be numeric.
        ccqjisuan.ccqfenglang = Form1.TextBox12.Text '流量

        ccqjisuan.ccqlvdaizhijing = Form1.ComboBox1.Text   '滤袋直径
        ccqjisuan.ccqlvdaichangdu = Form1.ComboBox2.Text   '滤袋长度

        ' Bag surface is the side area π·d·L, with d and L in mm, divided by 1,000,000 to give m².
        ' Example: d=130 and L=6000 give 2,450,442/1,000,000 ≈ 2.45 m².
        ccqjisuan.ccqdantiaolvdaimianji = 3.141592653589793 * ccqjisuan.ccqlvdaizhijing * ccqjisuan.ccqlvdaichangdu / 1000000   '单个滤袋面积     m2
        ccqjisuan.ccqshangxiangtishuliang = Form1.ComboBox6.Text    '单列上箱体室数
        ccqjisuan.ccqlvdaishuliang = Form1.ComboBox4.Text '单室滤袋数量    条

        ccqjisuan.ccqlieshu = Form1.ComboBox5.Text '列数
        ' Total area = bags per chamber × area per bag × chambers per column × columns. Example:
        ' 64 bags, 4 chambers and 2 columns with 2.45 m² bags give 512 bags ≈ 1254.6 m². The
        ' velocity on the next line is m³/h ÷ m² ÷ 60 = m/min, so 36000/1254.6/60 ≈ 0.48.
        ccqjisuan.ccqguolvmianji = ccqjisuan.ccqlvdaishuliang * ccqjisuan.ccqdantiaolvdaimianji * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu

        '过滤风速
        ccqjisuan.ccqfengsu = Format(ccqjisuan.ccqfenglang / ccqjisuan.ccqguolvmianji / 60, "0.00")

        ' Repeats the area with one chamber fewer, for the one-chamber cleaning velocity. With the
        ' figures above that is 7 chambers and 448 bags ≈ 1097.8 m², so 36000/1097.8/60 ≈ 0.55
        ' m/min. With only one chamber in total, this area is zero.
        Dim qinghuiguolvmianji As Single
        qinghuiguolvmianji = ccqjisuan.ccqlvdaishuliang * ccqjisuan.ccqdantiaolvdaimianji * (ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu - 1)

        ' Format returns text rounded to two decimals, and that rounded value is what gets stored,
        ' shown and later saved.
        ccqjisuan.ccqqinghuifengsu = Format(ccqjisuan.ccqfenglang / qinghuiguolvmianji / 60, "0.00") '清灰过滤风速


        ' ComboBox3 is the valve count per chamber; the report multiplies it by the chamber count
        ' where it needs a total.
        ccqjisuan.ccqmianchongfshuliang = Form1.ComboBox3.Text '脉冲阀     直角
        ccqjisuan.ccqmianchongfguige = Form1.ComboBox12.Text  '脉冲阀规格    
        ccqjisuan.ccqganghao = Form1.ComboBox7.Text       '钢耗


        ccqjisuan.ccqhuidoushul = Form1.ComboBox17.Text '灰斗数量
        ' zairufanganliebiaocanshu uses this flag to force the hopper count to the column count
        ' when loading a scheme.
        ccqjisuan.ccqhuidouleixing = Form1.CheckBox1.Checked '是否分隔灰斗

        ccqjisuan.ccqyali = Form1.ComboBox16.Text '耐压
        ccqjisuan.ccqnaiyadengji = Form1.ComboBox9.Text '耐压等级
        ccqjisuan.ccqqinghuiyali = Form1.ComboBox8.Text '清灰压缩空气压力
        ccqjisuan.ccqlvliaoguige = Form1.ComboBox11.Text '滤料规格
        ccqjisuan.ccqjinkouwendu = Form1.ComboBox10.Text '进口温度
        ccqjisuan.ccqjinkounongdu = Form1.ComboBox14.Text '入口粉尘浓度
        ccqjisuan.ccqchukounongdu = Form1.ComboBox13.Text '出口粉尘浓度
        ccqjisuan.ccqloufeng = Form1.ComboBox15.Text '漏风系数



        ' Builds the model code. With one column it is ccqdaihao & bags-chambers, e.g. "64-4".
        ' Otherwise it is ccqdaihao & bags-columns×chambers, e.g. "64-2×4". The text is compared
        ' with 1 through implicit conversion.
        If Form1.ComboBox5.Text = 1 Then
            ccqjisuan.ccqxinghao = ccqdaihao & ccqjisuan.ccqlvdaishuliang & "-" & ccqjisuan.ccqshangxiangtishuliang

        Else
            ccqjisuan.ccqxinghao = ccqdaihao & ccqjisuan.ccqlvdaishuliang & "-" & ccqjisuan.ccqlieshu & "×" & ccqjisuan.ccqshangxiangtishuliang
        End If

        ' Must run before the report is built, because the report prints xitonggonglv, which this
        ' call sets.
        fengjigonglvjisuan()

        ' Sets chufengkouzhijin; the report below works out the same outlet diameter inline
        ' instead of reading it.
        chufengkouzhijingjisuan()

        Dim str As String
        str = ccqjisuan.ccqxinghao & vbCrLf '设备型号
        str = str & "处理风量：" & ccqjisuan.ccqfenglang & " m3/h" & vbCrLf   '处理风量
        str = str & "过滤风速：" & ccqjisuan.ccqfengsu & " m/min" & vbCrLf  '过滤风速
        str = str & "一室清灰过滤风速：" & ccqjisuan.ccqqinghuifengsu & " m/min" & vbCrLf  '清灰过滤风速

        ' Compares the integer parts of the computed and the requested area, and exactly one of
        ' the three branches applies. Example: 1254.6 computed against 1200 entered gives 1254 >
        ' 1200, so the report shows "偏大54㎡".
        If Int(ccqjisuan.ccqguolvmianji) = Int(Form1.TextBox11.Text) Then
            str = str & "过滤面积：" & Int(ccqjisuan.ccqguolvmianji) & " ㎡ (符合)" & vbCrLf
        End If

        If Int(ccqjisuan.ccqguolvmianji) > Int(Form1.TextBox11.Text) Then
            str = str & "过滤面积：" & Int(ccqjisuan.ccqguolvmianji) & " ㎡" & " (偏大" & (Int(ccqjisuan.ccqguolvmianji) - Int(Form1.TextBox11.Text)) & "㎡)" & vbCrLf
        End If
        If Int(ccqjisuan.ccqguolvmianji) < Int(Form1.TextBox11.Text) Then
            str = str & "过滤面积：" & Int(ccqjisuan.ccqguolvmianji) & " ㎡" & " (偏小" & (Int(Form1.TextBox11.Text) - Int(ccqjisuan.ccqguolvmianji)) & "㎡)" & vbCrLf
        End If


        str = str & "滤袋规格：Ф" & ccqjisuan.ccqlvdaizhijing & "×" & ccqjisuan.ccqlvdaichangdu & " mm" & vbCrLf  '滤袋规格
        ' + is evaluated before &, so each cage size is a sum with the ccqdailongxiangdui offsets,
        ' formed before it joins the text.
        str = str & "袋笼规格：Ф" & ccqjisuan.ccqlvdaizhijing + ccqdailongxiangduizhijing & "×" & ccqjisuan.ccqlvdaichangdu + ccqdailongxiangduichangdu & " mm" & vbCrLf '袋笼规格

        ' One cage per bag: bags per chamber × chambers per column × columns, e.g. 64×4×2 = 512.
        str = str & "滤袋&袋笼数量：" & (ccqjisuan.ccqlvdaishuliang * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu) & " 条" & vbCrLf '滤袋&袋笼数量
        str = str & "脉冲阀型号：" & ccqjisuan.ccqmianchongfguige & "寸 直角" & vbCrLf   '脉冲阀型号
        ' Total valves = valves per chamber × chambers × columns, e.g. 8×4×2 = 64.
        str = str & "脉冲阀数量：" & (ccqjisuan.ccqmianchongfshuliang * ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu) & " 只" & vbCrLf  '脉冲阀数量
        str = str & vbCrLf
        str = str & "单个上箱室过滤面积：" & Int(ccqjisuan.ccqdantiaolvdaimianji * ccqjisuan.ccqlvdaishuliang) & " m2" & vbCrLf '单个上箱室过滤面积
        str = str & "单条滤袋面积：" & Format(ccqjisuan.ccqdantiaolvdaimianji, "0.00") & " m2" & vbCrLf    '单条滤袋面积
        str = str & "上箱室数：" & (ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu) & " 室" & vbCrLf  '上箱室数
        ' One lifting valve per chamber, so this count equals the chamber count on the line above.
        str = str & "提升阀个数：" & (ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu) & " 个" & vbCrLf  '提升阀个数
        ' Traces the plate diameter step by step. Example: 36000 m³/h over 8 chambers is 4500.
        ' /3600 = 1.25, /8 = 0.15625, /3.14 ≈ 0.0498, ×1,000,000 ≈ 49761. The square root is ≈
        ' 223.1, and ×2 with Int gives 446 mm. ^ binds tighter than *, so the root is taken before
        ' doubling.
        str = str & "提升阀阀板直径：" & Int((((ccqjisuan.ccqfenglang / (ccqjisuan.ccqshangxiangtishuliang * ccqjisuan.ccqlieshu)) / 3600) / 8 / 3.14 * 1000000) ^ 0.5 * 2) & " mm" & vbCrLf '提升阀阀板直径
        str = str & "灰斗个数：" & ccqjisuan.ccqhuidoushul & " 个" & vbCrLf  '灰斗个数
        str = str & vbCrLf
        str = str & "滤袋材质：" & ccqjisuan.ccqlvliaoguige & vbCrLf '滤料
        str = str & "进口温度：" & ccqjisuan.ccqjinkouwendu & " ℃" & vbCrLf '进口温度
        str = str & "入口粉尘浓度：" & ccqjisuan.ccqjinkounongdu & " g/m2" & vbCrLf  '入口粉尘浓度
        str = str & "出口粉尘浓度：" & ccqjisuan.ccqchukounongdu & " mg/m2" & vbCrLf  '出口粉尘浓度
        str = str & "漏风系数：" & ccqjisuan.ccqloufeng & " %" & vbCrLf  '漏风系数
        str = str & "设备阻力：" & ccqjisuan.ccqyali & " Pa" & vbCrLf '设备压力
        str = str & "耐压等级：" & ccqjisuan.ccqnaiyadengji & " Pa" & vbCrLf '耐压等级
        ' The range runs from the stored pressure up to 1.4 times it, e.g. 0.5 gives 0.50～0.70.
        str = str & "清灰压缩空气压力：" & Format(ccqjisuan.ccqqinghuiyali, "0.00") & "～" & Format(ccqjisuan.ccqqinghuiyali * 1.4, "0.00") & " MPa" & vbCrLf   '清灰压力

        ' Air use is valve spec × 4 × 80 × valves per chamber / 1000, with an upper bound 1.5
        ' times that. Only the per-chamber valve count enters, not the total. Example: spec 3 with
        ' 8 valves gives 7.68～11.52.
        str = str & "清灰耗气量：" & ccqjisuan.ccqmianchongfguige * 4 * 80 * ccqjisuan.ccqmianchongfshuliang / 1000 & "～" & ccqjisuan.ccqmianchongfguige * 4 * 80 * ccqjisuan.ccqmianchongfshuliang / 1000 * 1.5 & " m3/min" & vbCrLf
        str = str & "除尘器耗钢量：" & ccqjisuan.ccqganghao & " Kg/m2" & vbCrLf '总耗钢量
        ' Weight in tonnes = steel use in kg/m² × filter area / 1000, e.g. 30 × 1254.6 / 1000 ≈
        ' 37.64 t.
        str = str & "除尘器重量：" & Format(ccqjisuan.ccqganghao * ccqjisuan.ccqguolvmianji / 1000, "0.00") & " t" & vbCrLf '总重量
        str = str & vbCrLf
        ' Uses the same formula as fengjigonglvjisuan, so the two must change together. Example:
        ' 36000 m³/h with xitongzuli 1500 gives 36000×1500×0.1019716/102/3600/0.8/0.95×1.1 ≈
        ' 21.70, printed as 21. The next line prints the list value chosen from that figure.
        str = str & "电机所需功率：" & Int(ccqjisuan.ccqfenglang * xitongzuli * 0.1019716 / 102 / 3600 / 0.8 / 0.95 * 1.1) & " Kw" & vbCrLf '电机所需功率
        str = str & "建议选配电机：" & xitonggonglv & " Kw" & vbCrLf '建议选配电机
        str = str & "参考计算阻损：" & xitongzuli & " Pa" & vbCrLf  '系统阻损
        ' 18.8 ≈ 2000/√(3600·π), which turns m³/h at a velocity in m/s into the diameter in mm of
        ' a round opening. Example: 36000 at 10 m/s gives 18.8×60 = 1128 mm.
        str = str & "进风口直径：" & Int(18.8 * ((ccqjisuan.ccqfenglang / jinfengkoufengsu) ^ 0.5)) & " mm" & "(风速" & jinfengkoufengsu & "m/s)" & vbCrLf  '进风口直径
        ' The outlet uses a fixed 10 m/s, the same velocity that chufengkouzhijingjisuan uses.
        str = str & "出风口直径：" & Int(18.8 * ((ccqjisuan.ccqfenglang / 10) ^ 0.5)) & " mm" & "(风速" & 10 & "m/s)" & vbCrLf  '出风口直径



        Form1.TextBox5.Text = str
        ' Only column counts 1 and 2 have a picture; any other count leaves the previous image in
        ' PictureBox2.
        If ccqjisuan.ccqlieshu = 1 Then
            Form1.PictureBox2.ImageLocation = Application.StartupPath & "\pic\danlie.jpg"
        End If

        If ccqjisuan.ccqlieshu = 2 Then
            Form1.PictureBox2.ImageLocation = Application.StartupPath & "\pic\shuanglie.jpg"
        End If

    End Sub



#End Region
#Region "设计方案列表"
    ''' <summary>
    ''' Once a DataGridView3 cell is current, enables Button4 and shows its 1-based row in the
    ''' status bar.
    ''' </summary>
    Public Sub fanganliebiaoxuanze()
        If Not Form1.DataGridView3.CurrentCell.RowIndex = -1 Then
            Form1.Button4.Enabled = True
            Form1.ToolStripStatusLabel3.Text = "当前列表操作 第" & Form1.DataGridView3.CurrentCell.RowIndex + 1 & "行"
        End If
    End Sub
    ''' <summary>
    ''' Appends the current calculation as a new scheme. i is the row count before the add, so it is
    ''' the new row's index and also its slot in liebiaocanshu and jiagecanshujisuan. Those arrays
    ''' must already be large enough to hold it.
    ''' </summary>
    Public Sub canshufanganliebiao()
        Dim i As Integer = 0
        i = Form1.DataGridView3.RowCount
        Form1.DataGridView3.Rows.Add()
        Form1.Button3.Enabled = True
        Form1.Button4.Enabled = True
        ' Every field comes from ccqjisuan, so the scheme reflects the last complete canshujisuan
        ' run, not later edits in the controls.
        liebiaocanshu(i).ccqxinghao = ccqjisuan.ccqxinghao
        liebiaocanshu(i).ccqfenglang = ccqjisuan.ccqfenglang
        liebiaocanshu(i).ccqlvdaizhijing = ccqjisuan.ccqlvdaizhijing
        liebiaocanshu(i).ccqlvdaichangdu = ccqjisuan.ccqlvdaichangdu
        liebiaocanshu(i).ccqdantiaolvdaimianji = ccqjisuan.ccqdantiaolvdaimianji
        liebiaocanshu(i).ccqshangxiangtishuliang = ccqjisuan.ccqshangxiangtishuliang
        liebiaocanshu(i).ccqlvdaishuliang = ccqjisuan.ccqlvdaishuliang
        liebiaocanshu(i).ccqlieshu = ccqjisuan.ccqlieshu
        liebiaocanshu(i).ccqguolvmianji = ccqjisuan.ccqguolvmianji
        liebiaocanshu(i).ccqfengsu = Format(ccqjisuan.ccqfengsu, "0.00")
        liebiaocanshu(i).ccqmianchongfshuliang = ccqjisuan.ccqmianchongfshuliang
        liebiaocanshu(i).ccqmianchongfguige = ccqjisuan.ccqmianchongfguige
        liebiaocanshu(i).ccqganghao = ccqjisuan.ccqganghao
        liebiaocanshu(i).ccqhuidoushul = ccqjisuan.ccqhuidoushul
        liebiaocanshu(i).ccqhuidouleixing = ccqjisuan.ccqhuidouleixing
        liebiaocanshu(i).ccqyali = ccqjisuan.ccqyali
        liebiaocanshu(i).ccqnaiyadengji = ccqjisuan.ccqnaiyadengji
        liebiaocanshu(i).ccqqinghuiyali = ccqjisuan.ccqqinghuiyali
        liebiaocanshu(i).ccqlvliaoguige = ccqjisuan.ccqlvliaoguige
        liebiaocanshu(i).ccqjinkouwendu = ccqjisuan.ccqjinkouwendu
        liebiaocanshu(i).ccqjinkounongdu = ccqjisuan.ccqjinkounongdu
        liebiaocanshu(i).ccqchukounongdu = ccqjisuan.ccqchukounongdu
        liebiaocanshu(i).ccqloufeng = ccqjisuan.ccqloufeng
        ' Column 0 holds the 1-based sequence number that the delete routine renumbers. Columns 6
        ' and 7 are the chamber and valve totals, derived from the stored counts.
        Form1.DataGridView3.Rows(i).Cells(0).Value = i + 1
        Form1.DataGridView3.Rows(i).Cells(1).Value = liebiaocanshu(i).ccqxinghao
        Form1.DataGridView3.Rows(i).Cells(2).Value = liebiaocanshu(i).ccqfenglang
        Form1.DataGridView3.Rows(i).Cells(3).Value = Format(liebiaocanshu(i).ccqfengsu, "0.00")
        Form1.DataGridView3.Rows(i).Cells(4).Value = Int(liebiaocanshu(i).ccqguolvmianji)
        Form1.DataGridView3.Rows(i).Cells(5).Value = "φ" & liebiaocanshu(i).ccqlvdaizhijing & "×" & liebiaocanshu(i).ccqlvdaichangdu
        Form1.DataGridView3.Rows(i).Cells(6).Value = liebiaocanshu(i).ccqlieshu * liebiaocanshu(i).ccqshangxiangtishuliang
        Form1.DataGridView3.Rows(i).Cells(7).Value = liebiaocanshu(i).ccqmianchongfshuliang * liebiaocanshu(i).ccqlieshu * liebiaocanshu(i).ccqshangxiangtishuliang
        Form1.DataGridView3.Rows(i).Cells(8).Value = liebiaocanshu(i).ccqmianchongfguige


        ' Snapshots every row of the current price grid DataGridView4 into jiagecanshujisuan(i,
        ' j), cells 1 to 12 in order; cell 0 of the price grid is not kept.
        For j = 0 To (Form1.DataGridView4.RowCount - 1)
            jiagecanshujisuan(i, j).jgbaohan = Form1.DataGridView4.Rows(j).Cells(1).Value
            jiagecanshujisuan(i, j).jgbujian = Form1.DataGridView4.Rows(j).Cells(2).Value
            jiagecanshujisuan(i, j).jgxinghao = Form1.DataGridView4.Rows(j).Cells(3).Value
            jiagecanshujisuan(i, j).jgdanwei = Form1.DataGridView4.Rows(j).Cells(4).Value
            jiagecanshujisuan(i, j).jgchengbenshuliang = Form1.DataGridView4.Rows(j).Cells(5).Value
            jiagecanshujisuan(i, j).jgchengbendanjia = Form1.DataGridView4.Rows(j).Cells(6).Value
            jiagecanshujisuan(i, j).jgchengbenzongjia = Form1.DataGridView4.Rows(j).Cells(7).Value
            jiagecanshujisuan(i, j).jgbaojiashuliang = Form1.DataGridView4.Rows(j).Cells(8).Value
            jiagecanshujisuan(i, j).jgbaojiadanjia = Form1.DataGridView4.Rows(j).Cells(9).Value
            jiagecanshujisuan(i, j).jgbaojiazongjia = Form1.DataGridView4.Rows(j).Cells(10).Value
            jiagecanshujisuan(i, j).jgpinpai = Form1.DataGridView4.Rows(j).Cells(11).Value
            jiagecanshujisuan(i, j).jgbeizhu = Form1.DataGridView4.Rows(j).Cells(12).Value
        Next

        ' The status shows the current cell's row, which need not be the row just added.
        Form1.ToolStripStatusLabel3.Text = "当前列表操作 第" & Form1.DataGridView3.CurrentCell.RowIndex + 1 & "行"
    End Sub
    ''' <summary>
    ''' Deletes scheme i by shifting every later grid row and both stores up one place, then
    ''' dropping the last row. This keeps the grid index and the store index equal.
    ''' </summary>
    Public Sub canshufanganliebiaoshanchu(i As Integer)
        ' Deleting the last row needs no shifting. The status then shows i, the 1-based number of
        ' the row that is now last.
        If (i + 1) = Form1.DataGridView3.RowCount Then
            Form1.DataGridView3.RowCount -= 1
            Form1.ToolStripStatusLabel3.Text = "当前列表操作 第" & i & "行"
        Else
            ' Runs from i to the second-to-last row, copying row j+1 into row j. Example: with 5
            ' rows and i=1, rows 2, 3 and 4 move to 1, 2 and 3, then the count drops to 4.
            For j = i To Form1.DataGridView3.RowCount - 2
                ' Each sequence number is taken from the next row minus one, so the numbering
                ' stays contiguous once the gap closes.
                Form1.DataGridView3.Rows.Item(j).Cells.Item(0).Value = Form1.DataGridView3.Rows.Item(j + 1).Cells.Item(0).Value - 1
                Form1.DataGridView3.Rows.Item(j).Cells.Item(1).Value = Form1.DataGridView3.Rows.Item(j + 1).Cells.Item(1).Value
                Form1.DataGridView3.Rows.Item(j).Cells.Item(2).Value = Form1.DataGridView3.Rows.Item(j + 1).Cells.Item(2).Value
                Form1.DataGridView3.Rows.Item(j).Cells.Item(3).Value = Form1.DataGridView3.Rows.Item(j + 1).Cells.Item(3).Value
                Form1.DataGridView3.Rows.Item(j).Cells.Item(4).Value = Form1.DataGridView3.Rows.Item(j + 1).Cells.Item(4).Value
                Form1.DataGridView3.Rows.Item(j).Cells.Item(5).Value = Form1.DataGridView3.Rows.Item(j + 1).Cells.Item(5).Value
                Form1.DataGridView3.Rows.Item(j).Cells.Item(6).Value = Form1.DataGridView3.Rows.Item(j + 1).Cells.Item(6).Value
                Form1.DataGridView3.Rows.Item(j).Cells.Item(7).Value = Form1.DataGridView3.Rows.Item(j + 1).Cells.Item(7).Value
                Form1.DataGridView3.Rows.Item(j).Cells.Item(8).Value = Form1.DataGridView3.Rows.Item(j + 1).Cells.Item(8).Value
                liebiaocanshu(j).ccqxinghao = liebiaocanshu(j + 1).ccqxinghao
                liebiaocanshu(j).ccqfenglang = liebiaocanshu(j + 1).ccqfenglang
                liebiaocanshu(j).ccqlvdaizhijing = liebiaocanshu(j + 1).ccqlvdaizhijing
                liebiaocanshu(j).ccqlvdaichangdu = liebiaocanshu(j + 1).ccqlvdaichangdu
                liebiaocanshu(j).ccqdantiaolvdaimianji = liebiaocanshu(j + 1).ccqdantiaolvdaimianji
                liebiaocanshu(j).ccqshangxiangtishuliang = liebiaocanshu(j + 1).ccqshangxiangtishuliang
                liebiaocanshu(j).ccqlvdaishuliang = liebiaocanshu(j + 1).ccqlvdaishuliang
                liebiaocanshu(j).ccqlieshu = liebiaocanshu(j + 1).ccqlieshu
                liebiaocanshu(j).ccqguolvmianji = liebiaocanshu(j + 1).ccqguolvmianji
                liebiaocanshu(j).ccqfengsu = liebiaocanshu(j + 1).ccqfengsu
                liebiaocanshu(j).ccqmianchongfshuliang = liebiaocanshu(j + 1).ccqmianchongfshuliang
                liebiaocanshu(j).ccqmianchongfguige = liebiaocanshu(j + 1).ccqmianchongfguige
                liebiaocanshu(j).ccqganghao = liebiaocanshu(j + 1).ccqganghao
                liebiaocanshu(j).ccqhuidoushul = liebiaocanshu(j + 1).ccqhuidoushul
                liebiaocanshu(j).ccqhuidouleixing = liebiaocanshu(j + 1).ccqhuidouleixing
                liebiaocanshu(j).ccqyali = liebiaocanshu(j + 1).ccqyali
                liebiaocanshu(j).ccqnaiyadengji = liebiaocanshu(j + 1).ccqnaiyadengji
                liebiaocanshu(j).ccqqinghuiyali = liebiaocanshu(j + 1).ccqqinghuiyali
                liebiaocanshu(j).ccqlvliaoguige = liebiaocanshu(j + 1).ccqlvliaoguige
                liebiaocanshu(j).ccqjinkouwendu = liebiaocanshu(j + 1).ccqjinkouwendu
                liebiaocanshu(j).ccqjinkounongdu = liebiaocanshu(j + 1).ccqjinkounongdu
                liebiaocanshu(j).ccqchukounongdu = liebiaocanshu(j + 1).ccqchukounongdu
                liebiaocanshu(j).ccqloufeng = liebiaocanshu(j + 1).ccqloufeng

            Next


            ' Price snapshots shift the same way, but only for as many price rows as DataGridView4
            ' holds at this moment.
            For k = i To Form1.DataGridView3.RowCount - 2
                For j = 0 To (Form1.DataGridView4.RowCount - 1)
                    jiagecanshujisuan(k, j).jgbaohan = jiagecanshujisuan(k + 1, j).jgbaohan
                    jiagecanshujisuan(k, j).jgbujian = jiagecanshujisuan(k + 1, j).jgbujian
                    jiagecanshujisuan(k, j).jgxinghao = jiagecanshujisuan(k + 1, j).jgxinghao
                    jiagecanshujisuan(k, j).jgdanwei = jiagecanshujisuan(k + 1, j).jgdanwei
                    jiagecanshujisuan(k, j).jgchengbenshuliang = jiagecanshujisuan(k + 1, j).jgchengbenshuliang
                    jiagecanshujisuan(k, j).jgchengbendanjia = jiagecanshujisuan(k + 1, j).jgchengbendanjia
                    jiagecanshujisuan(k, j).jgchengbenzongjia = jiagecanshujisuan(k + 1, j).jgchengbenzongjia
                    jiagecanshujisuan(k, j).jgbaojiashuliang = jiagecanshujisuan(k + 1, j).jgbaojiashuliang
                    jiagecanshujisuan(k, j).jgbaojiadanjia = jiagecanshujisuan(k + 1, j).jgbaojiadanjia
                    jiagecanshujisuan(k, j).jgbaojiazongjia = jiagecanshujisuan(k + 1, j).jgbaojiazongjia
                    jiagecanshujisuan(k, j).jgpinpai = jiagecanshujisuan(k + 1, j).jgpinpai
                    jiagecanshujisuan(k, j).jgbeizhu = jiagecanshujisuan(k + 1, j).jgbeizhu
                Next
            Next


            ' The grid is trimmed only after the shifts, because they read up to row RowCount-1 as
            ' the last source.
            Form1.DataGridView3.RowCount -= 1
            ' Both branches show i+1, the number of the row that moved into the deleted place;
            ' only when i>0 is that row also selected.
            If i = 0 Then
                Form1.ToolStripStatusLabel3.Text = "当前列表操作 第" & i + 1 & "行"

            Else
                Form1.ToolStripStatusLabel3.Text = "当前列表操作 第" & i + 1 & "行"
                Form1.DataGridView3.Rows.Item(i).Selected = True

            End If
        End If
        ' With no schemes left, the two buttons that canshufanganliebiao enables are turned off
        ' again.
        If Form1.DataGridView3.RowCount = 0 Then
            Form1.Button4.Enabled = False
            Form1.Button3.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Loads stored scheme i back into the input controls, then recomputes through canshujisuan.
    ''' Because that call rereads the controls, ccqjisuan and the report match the scheme
    ''' afterwards. The price grid DataGridView4 is not restored here.
    ''' </summary>
    Public Sub zairufanganliebiaocanshu(ByVal i As Integer)
        Form1.TextBox12.Text = liebiaocanshu(i).ccqfenglang '流量

        Form1.ComboBox1.Text = liebiaocanshu(i).ccqlvdaizhijing  '滤袋直径
        Form1.ComboBox2.Text = liebiaocanshu(i).ccqlvdaichangdu   '滤袋长度

        Form1.ComboBox6.Text = liebiaocanshu(i).ccqshangxiangtishuliang    '单列上箱体室数
        Form1.ComboBox4.Text = liebiaocanshu(i).ccqlvdaishuliang '单室滤袋数量    条

        Form1.ComboBox5.Text = liebiaocanshu(i).ccqlieshu '列数
        ' The requested area gets the integer part of the stored area, so the recomputed report
        ' normally marks the area as matching.
        Form1.TextBox11.Text = Int(liebiaocanshu(i).ccqguolvmianji)
        ' canshujisuan only checks that TextBox10 is non-empty; it recomputes the velocity instead
        ' of reading it from this box.
        Form1.TextBox10.Text = liebiaocanshu(i).ccqfengsu

        Form1.ComboBox3.Text = liebiaocanshu(i).ccqmianchongfshuliang '脉冲阀     直角
        Form1.ComboBox12.Text = liebiaocanshu(i).ccqmianchongfguige  '脉冲阀规格    
        Form1.ComboBox7.Text = liebiaocanshu(i).ccqganghao       '钢耗

        Form1.ComboBox17.Text = liebiaocanshu(i).ccqhuidoushul '灰斗数量
        Form1.CheckBox1.Checked = liebiaocanshu(i).ccqhuidouleixing '是否分隔灰斗

        Form1.ComboBox16.Text = liebiaocanshu(i).ccqyali '耐压
        Form1.ComboBox9.Text = liebiaocanshu(i).ccqnaiyadengji '耐压等级
        Form1.ComboBox8.Text = liebiaocanshu(i).ccqqinghuiyali '清灰压缩空气压力
        Form1.ComboBox11.Text = liebiaocanshu(i).ccqlvliaoguige '滤料规格
        Form1.ComboBox10.Text = liebiaocanshu(i).ccqjinkouwendu '进口温度
        Form1.ComboBox14.Text = liebiaocanshu(i).ccqjinkounongdu '入口粉尘浓度
        Form1.ComboBox13.Text = liebiaocanshu(i).ccqchukounongdu '出口粉尘浓度
        Form1.ComboBox15.Text = liebiaocanshu(i).ccqloufeng '漏风系数

        ' With separated hoppers, the stored hopper count just set is overwritten with the column
        ' count.
        If Form1.CheckBox1.Checked Then
            Form1.ComboBox17.Text = liebiaocanshu(i).ccqlieshu
        End If


        ' Every control has just been filled, so canshujisuan's early exits pass as long as none
        ' of the stored values is empty.
        canshujisuan()
    End Sub
    ''' <summary>
    ''' Overwrites scheme i in place with the current ccqjisuan and price grid, while column 0 keeps
    ''' its sequence number. As with adding, canshujisuan must already have run for the intended
    ''' inputs.
    ''' </summary>
    Public Sub canshufanganliebiaofugai(ByVal i As Integer)

        liebiaocanshu(i).ccqxinghao = ccqjisuan.ccqxinghao
        liebiaocanshu(i).ccqfenglang = ccqjisuan.ccqfenglang
        liebiaocanshu(i).ccqlvdaizhijing = ccqjisuan.ccqlvdaizhijing
        liebiaocanshu(i).ccqlvdaichangdu = ccqjisuan.ccqlvdaichangdu
        liebiaocanshu(i).ccqdantiaolvdaimianji = ccqjisuan.ccqdantiaolvdaimianji
        liebiaocanshu(i).ccqshangxiangtishuliang = ccqjisuan.ccqshangxiangtishuliang
        liebiaocanshu(i).ccqlvdaishuliang = ccqjisuan.ccqlvdaishuliang
        liebiaocanshu(i).ccqlieshu = ccqjisuan.ccqlieshu
        liebiaocanshu(i).ccqguolvmianji = ccqjisuan.ccqguolvmianji
        liebiaocanshu(i).ccqfengsu = ccqjisuan.ccqfengsu
        liebiaocanshu(i).ccqmianchongfshuliang = ccqjisuan.ccqmianchongfshuliang
        liebiaocanshu(i).ccqmianchongfguige = ccqjisuan.ccqmianchongfguige
        liebiaocanshu(i).ccqganghao = ccqjisuan.ccqganghao
        liebiaocanshu(i).ccqhuidoushul = ccqjisuan.ccqhuidoushul
        liebiaocanshu(i).ccqhuidouleixing = ccqjisuan.ccqhuidouleixing
        liebiaocanshu(i).ccqyali = ccqjisuan.ccqyali
        liebiaocanshu(i).ccqnaiyadengji = ccqjisuan.ccqnaiyadengji
        liebiaocanshu(i).ccqqinghuiyali = ccqjisuan.ccqqinghuiyali
        liebiaocanshu(i).ccqlvliaoguige = ccqjisuan.ccqlvliaoguige
        liebiaocanshu(i).ccqjinkouwendu = ccqjisuan.ccqjinkouwendu
        liebiaocanshu(i).ccqjinkounongdu = ccqjisuan.ccqjinkounongdu
        liebiaocanshu(i).ccqchukounongdu = ccqjisuan.ccqchukounongdu
        liebiaocanshu(i).ccqloufeng = ccqjisuan.ccqloufeng

        Form1.DataGridView3.Rows(i).Cells(1).Value = liebiaocanshu(i).ccqxinghao
        Form1.DataGridView3.Rows(i).Cells(2).Value = liebiaocanshu(i).ccqfenglang
        Form1.DataGridView3.Rows(i).Cells(3).Value = liebiaocanshu(i).ccqfengsu
        Form1.DataGridView3.Rows(i).Cells(4).Value = Int(liebiaocanshu(i).ccqguolvmianji)
        Form1.DataGridView3.Rows(i).Cells(5).Value = "φ" & liebiaocanshu(i).ccqlvdaizhijing & "×" & liebiaocanshu(i).ccqlvdaichangdu
        Form1.DataGridView3.Rows(i).Cells(6).Value = liebiaocanshu(i).ccqlieshu * liebiaocanshu(i).ccqshangxiangtishuliang
        Form1.DataGridView3.Rows(i).Cells(7).Value = liebiaocanshu(i).ccqmianchongfshuliang * liebiaocanshu(i).ccqlieshu * liebiaocanshu(i).ccqshangxiangtishuliang
        Form1.DataGridView3.Rows(i).Cells(8).Value = liebiaocanshu(i).ccqmianchongfguige

        '方案替换
        For j = 0 To (Form1.DataGridView4.RowCount - 1)
            ' Replaces scheme i's price snapshot with the current DataGridView4 rows. Entries
            ' beyond the current price row count keep their old values.
            jiagecanshujisuan(i, j).jgbaohan = Form1.DataGridView4.Rows(j).Cells(1).Value
            jiagecanshujisuan(i, j).jgbujian = Form1.DataGridView4.Rows(j).Cells(2).Value
            jiagecanshujisuan(i, j).jgxinghao = Form1.DataGridView4.Rows(j).Cells(3).Value
            jiagecanshujisuan(i, j).jgdanwei = Form1.DataGridView4.Rows(j).Cells(4).Value
            jiagecanshujisuan(i, j).jgchengbenshuliang = Form1.DataGridView4.Rows(j).Cells(5).Value
            jiagecanshujisuan(i, j).jgchengbendanjia = Form1.DataGridView4.Rows(j).Cells(6).Value
            jiagecanshujisuan(i, j).jgchengbenzongjia = Form1.DataGridView4.Rows(j).Cells(7).Value
            jiagecanshujisuan(i, j).jgbaojiashuliang = Form1.DataGridView4.Rows(j).Cells(8).Value
            jiagecanshujisuan(i, j).jgbaojiadanjia = Form1.DataGridView4.Rows(j).Cells(9).Value
            jiagecanshujisuan(i, j).jgbaojiazongjia = Form1.DataGridView4.Rows(j).Cells(10).Value
            jiagecanshujisuan(i, j).jgpinpai = Form1.DataGridView4.Rows(j).Cells(11).Value
            jiagecanshujisuan(i, j).jgbeizhu = Form1.DataGridView4.Rows(j).Cells(12).Value
        Next

    End Sub
#End Region
#Region "选型计算"
    ''电机选用
    Public Sub fengjigonglvjisuan()

        ' Required power is truncated to whole kW, then replaced by the first fengjigonglv entry
        ' that is not smaller, in array order. Example: 21 against a list such as 15, 22, 30
        ' selects 22.
        xitonggonglv = Int(ccqjisuan.ccqfenglang * xitongzuli * 0.1019716 / 102 / 3600 / 0.8 / 0.95 * 1.1)  '电机所需功率
        For i = 0 To fengjigonglv.Length - 1
            If xitonggonglv <= fengjigonglv(i) Then
                xitonggonglv = fengjigonglv(i)
                Exit Sub
            End If
        Next
        ' If no entry is large enough, the power is set to 0, the report prints 0 Kw, and the
        ' message box tells the user to check the motor power themselves.
        xitonggonglv = 0
        MsgBox("默认没有与所需功率匹配的电机，请自行核算电机功率！", , "设计提示")
    End Sub


    '出风口直径计算
    '处理风量 除以 风速 等于 面积     该面积除以3.14 后开平方，得 R        2R便为直径   将单位换算为mm
    Public Sub chufengkouzhijingjisuan()
        ' Applies the area-to-diameter rule in the comment above at a fixed 10 m/s, with the m³/h
        ' and mm conversions folded into 18.8. Example: 36000 m³/h gives 18.8×√3600 = 1128 mm.
        chufengkouzhijin = Int(18.8 * ((ccqjisuan.ccqfenglang / 10) ^ 0.5)) '出风口直径  (风速为10m/s)
    End Sub
#End Region
End Module
