''' <summary>
''' Works on the full ccqbiaozhuncanshu table shown in DataGridView2, where the page-1 routines use
''' the filtered ccqlsbiaozhuncanshu list. ccqbiaozhunxinghaocaozuo shows the current row's values
''' on HScrollBar2, TextBox8 and TextBox9. biaozhunxuanze copies entry i into the page-3 controls
''' and ccqdanqiansheji, switches to tab 2 and calls 页面3函数.canshujisuan. Both use the grid row
''' number directly as the table index.
''' </summary>
Module 页面2函数
    Public Sub ccqbiaozhunxinghaocaozuo()
        ' CurrentCell is read with no Nothing check and no error handler, so this routine expects
        ' DataGridView2 to have a current cell.
        If Form1.DataGridView2.CurrentCell.RowIndex <> -1 Then
            Form1.HScrollBar2.Enabled = True
            Form1.TextBox8.Enabled = True
            Form1.TextBox9.Text = Int(变量定义.ccqbiaozhuncanshu(Form1.DataGridView2.CurrentCell.RowIndex).ccqfenglang2)

            ' Uses the same ×100 scaling as page 1, so ccqfengsu1 0.5 and ccqfengsu3 2.5 give a
            ' range of 50 to 250.
            Form1.HScrollBar2.Minimum = 变量定义.ccqbiaozhuncanshu(Form1.DataGridView2.CurrentCell.RowIndex).ccqfengsu1 * 100
            Form1.HScrollBar2.Maximum = 变量定义.ccqbiaozhuncanshu(Form1.DataGridView2.CurrentCell.RowIndex).ccqfengsu3 * 100

            Form1.TextBox8.Text = 变量定义.ccqbiaozhuncanshu(Form1.DataGridView2.CurrentCell.RowIndex).ccqfengsu2
            ' There is no On Error here, so a ccqfengsu2 outside ccqfengsu1 to ccqfengsu3 raises
            ' an error out of this routine.
            Form1.HScrollBar2.Value = 变量定义.ccqbiaozhuncanshu(Form1.DataGridView2.CurrentCell.RowIndex).ccqfengsu2 * 100

            Form1.ToolStripStatusLabel3.Text = "当前列表操作 第" & Form1.DataGridView2.CurrentCell.RowIndex + 1 & "行"
        Else
            ' Uses the same reset values as the page-1 list: controls disabled, TextBox9 set to 0
            ' and TextBox8 set to 1.
            Form1.HScrollBar2.Enabled = False
            Form1.TextBox8.Enabled = False
            Form1.TextBox9.Text = 0
            Form1.TextBox8.Text = 1
        End If
    End Sub

    ''' <summary>
    ''' i indexes ccqbiaozhuncanshu directly, with no bounds check.
    ''' </summary>
    Public Sub biaozhunxuanze(i As Integer)
        Form1.TextBox12.Text = Int(变量定义.ccqbiaozhuncanshu(i).ccqfenglang2)
        ' Format gives two decimals here, so 1.5 shows as 1.50, while chaxunsheji writes
        ' ccqfengsu2 unformatted.
        Form1.TextBox10.Text = Format(变量定义.ccqbiaozhuncanshu(i).ccqfengsu2, "0.00")
        Form1.TextBox11.Text = Int(变量定义.ccqbiaozhuncanshu(i).ccqguolvmianji)


        '页面3的
        Form1.ComboBox1.Text = 变量定义.ccqbiaozhuncanshu(i).ccqlvdaizhijing
        Form1.ComboBox2.Text = 变量定义.ccqbiaozhuncanshu(i).ccqlvdaichangdu
        Form1.ComboBox5.Text = 变量定义.ccqbiaozhuncanshu(i).ccqlieshu
        Form1.ComboBox3.Text = 变量定义.ccqbiaozhuncanshu(i).ccqmianchongfshuliang
        Form1.ComboBox4.Text = 变量定义.ccqbiaozhuncanshu(i).ccqlvdaishuliang
        Form1.ComboBox6.Text = 变量定义.ccqbiaozhuncanshu(i).ccqshangxiangtishuliang
        Form1.ComboBox7.Text = 变量定义.ccqbiaozhuncanshu(i).ccqganghao
        Form1.ComboBox12.Text = 变量定义.ccqbiaozhuncanshu(i).ccqmianchongfguige

        ' Applies the same CheckBox1 rule as chaxunsheji: ccqlieshu alone when checked, otherwise
        ' ccqhuidoushul times ccqlieshu.
        If Form1.CheckBox1.Checked = True Then
            Form1.ComboBox17.Text = 变量定义.ccqbiaozhuncanshu(i).ccqlieshu
        Else
            Form1.ComboBox17.Text = 变量定义.ccqbiaozhuncanshu(i).ccqhuidoushul * 变量定义.ccqbiaozhuncanshu(i).ccqlieshu
        End If

        变量定义.ccqdanqiansheji.ccqxuhao = 变量定义.ccqbiaozhuncanshu(i).ccqxuhao
        变量定义.ccqdanqiansheji.ccqxinghao = 变量定义.ccqbiaozhuncanshu(i).ccqxinghao
        变量定义.ccqdanqiansheji.ccqfenglang1 = 变量定义.ccqbiaozhuncanshu(i).ccqfenglang1
        变量定义.ccqdanqiansheji.ccqfenglang2 = 变量定义.ccqbiaozhuncanshu(i).ccqfenglang2
        变量定义.ccqdanqiansheji.ccqfenglang3 = 变量定义.ccqbiaozhuncanshu(i).ccqfenglang3
        变量定义.ccqdanqiansheji.ccqfengsu1 = 变量定义.ccqbiaozhuncanshu(i).ccqfengsu1
        变量定义.ccqdanqiansheji.ccqfengsu2 = 变量定义.ccqbiaozhuncanshu(i).ccqfengsu2
        变量定义.ccqdanqiansheji.ccqfengsu3 = 变量定义.ccqbiaozhuncanshu(i).ccqfengsu3
        变量定义.ccqdanqiansheji.ccqguolvmianji = 变量定义.ccqbiaozhuncanshu(i).ccqguolvmianji
        变量定义.ccqdanqiansheji.ccqshangxiangtishuliang = 变量定义.ccqbiaozhuncanshu(i).ccqshangxiangtishuliang
        变量定义.ccqdanqiansheji.ccqlvdaishuliang = 变量定义.ccqbiaozhuncanshu(i).ccqlvdaishuliang
        变量定义.ccqdanqiansheji.ccqmianchongfshuliang = 变量定义.ccqbiaozhuncanshu(i).ccqmianchongfshuliang
        变量定义.ccqdanqiansheji.ccqmianchongfguige = 变量定义.ccqbiaozhuncanshu(i).ccqmianchongfguige
        变量定义.ccqdanqiansheji.ccqlvdaizhijing = 变量定义.ccqbiaozhuncanshu(i).ccqlvdaizhijing
        变量定义.ccqdanqiansheji.ccqlvdaichangdu = 变量定义.ccqbiaozhuncanshu(i).ccqlvdaichangdu
        变量定义.ccqdanqiansheji.ccqdantiaolvdaimianji = 变量定义.ccqbiaozhuncanshu(i).ccqdantiaolvdaimianji
        变量定义.ccqdanqiansheji.ccqganghao = 变量定义.ccqbiaozhuncanshu(i).ccqganghao
        变量定义.ccqdanqiansheji.ccqhuidoushul = 变量定义.ccqbiaozhuncanshu(i).ccqhuidoushul
        变量定义.ccqdanqiansheji.ccqlieshu = 变量定义.ccqbiaozhuncanshu(i).ccqlieshu

        ' The tab switch and canshujisuan run only after the controls and ccqdanqiansheji hold
        ' entry i's values.
        Form1.TabControl1.SelectedIndex = 2

        页面3函数.canshujisuan()
    End Sub
End Module
