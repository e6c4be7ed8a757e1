''' <summary>
''' Filters the shared ccqbiaozhuncanshu table in 变量定义 into the ccqlsbiaozhuncanshu list and shows
''' the matches in DataGridView1. It then lets one listed row be inspected or taken as the current
''' design. ccqchaxun builds the list and the grid, and resets the selection controls.
''' ccqchaxunxuanze shows the grid's current row on HScrollBar1, TextBox6 and TextBox7. chaxunsheji
''' copies entry i into the page-3 controls and ccqdanqiansheji, switches tabs and calls
''' 页面3函数.canshujisuan. Both later routines index ccqlsbiaozhuncanshu by grid row, so they rely on
''' ccqchaxun having filled the list and the grid in the same order.
''' </summary>
Module 页面1函数
    Public Sub ccqchaxun()
        Dim i, m, n As Integer

        ' Starts with the selection controls disabled and TextBox7 and TextBox6 set to 0 and 1.
        ' This is the same state ccqchaxunxuanze sets when no row is current, since the rebuilt
        ' list has no row chosen yet.
        Form1.HScrollBar1.Enabled = False
        Form1.TextBox6.Enabled = False
        Form1.TextBox7.Text = 0
        Form1.TextBox6.Text = 1

        Dim ccqzuixiaomianji As Double
        Dim ccqzuidamianji As Double
        Dim ccqzuixiaofengliang As Double
        Dim ccqzuidafengliang As Double

        ' Text values convert implicitly to Double, so non-numeric input in TextBox1, TextBox3 or
        ' TextBox4 raises a conversion error. TextBox3 and TextBox4 are percentages applied to
        ' TextBox1: with 1000, -10 and 20 the two bounds are 900 and 1200.
        ccqzuixiaofengliang = Form1.TextBox1.Text * (1 + Form1.TextBox3.Text / 100)
        ccqzuidafengliang = Form1.TextBox1.Text * (1 + Form1.TextBox4.Text / 100)

        ' The same two percentages scale TextBox2. The lower bound comes from TextBox3 only, so
        ' the ccqguolvmianji test below can match only when TextBox3 is not greater than TextBox4.
        ccqzuixiaomianji = Form1.TextBox2.Text * (1 + Form1.TextBox3.Text / 100)
        ccqzuidamianji = Form1.TextBox2.Text * (1 + Form1.TextBox4.Text / 100)

        ' m counts the matches and is also the next free slot in ccqlsbiaozhuncanshu, so matches
        ' keep their order from ccqbiaozhuncanshu.
        m = 0

        For i = 0 To 变量定义.ccqbiaozhungeshu - 1
            ' And binds tighter than Or, so an entry matches when either bound lies inside its
            ' inclusive ccqfenglang1 to ccqfenglang3 range. With bounds 900 and 1200, an entry
            ' covering 800 to 1000 matches through the lower bound.
            If ccqzuixiaofengliang >= 变量定义.ccqbiaozhuncanshu(i).ccqfenglang1 And ccqzuixiaofengliang <= 变量定义.ccqbiaozhuncanshu(i).ccqfenglang3 Or ccqzuidafengliang >= 变量定义.ccqbiaozhuncanshu(i).ccqfenglang1 And ccqzuidafengliang <= 变量定义.ccqbiaozhuncanshu(i).ccqfenglang3 Then

                变量定义.ccqlsbiaozhuncanshu(m).ccqxuhao = m + 1
                变量定义.ccqlsbiaozhuncanshu(m).ccqxinghao = 变量定义.ccqbiaozhuncanshu(i).ccqxinghao
                变量定义.ccqlsbiaozhuncanshu(m).ccqfenglang1 = 变量定义.ccqbiaozhuncanshu(i).ccqfenglang1
                变量定义.ccqlsbiaozhuncanshu(m).ccqfenglang2 = 变量定义.ccqbiaozhuncanshu(i).ccqfenglang2
                变量定义.ccqlsbiaozhuncanshu(m).ccqfenglang3 = 变量定义.ccqbiaozhuncanshu(i).ccqfenglang3

                变量定义.ccqlsbiaozhuncanshu(m).ccqfengsu1 = 变量定义.ccqbiaozhuncanshu(i).ccqfengsu1
                变量定义.ccqlsbiaozhuncanshu(m).ccqfengsu2 = 变量定义.ccqbiaozhuncanshu(i).ccqfengsu2
                变量定义.ccqlsbiaozhuncanshu(m).ccqfengsu3 = 变量定义.ccqbiaozhuncanshu(i).ccqfengsu3

                变量定义.ccqlsbiaozhuncanshu(m).ccqguolvmianji = 变量定义.ccqbiaozhuncanshu(i).ccqguolvmianji
                变量定义.ccqlsbiaozhuncanshu(m).ccqshangxiangtishuliang = 变量定义.ccqbiaozhuncanshu(i).ccqshangxiangtishuliang
                变量定义.ccqlsbiaozhuncanshu(m).ccqlvdaishuliang = 变量定义.ccqbiaozhuncanshu(i).ccqlvdaishuliang
                变量定义.ccqlsbiaozhuncanshu(m).ccqmianchongfshuliang = 变量定义.ccqbiaozhuncanshu(i).ccqmianchongfshuliang
                变量定义.ccqlsbiaozhuncanshu(m).ccqmianchongfguige = 变量定义.ccqbiaozhuncanshu(i).ccqmianchongfguige
                变量定义.ccqlsbiaozhuncanshu(m).ccqlvdaizhijing = 变量定义.ccqbiaozhuncanshu(i).ccqlvdaizhijing
                变量定义.ccqlsbiaozhuncanshu(m).ccqlvdaichangdu = 变量定义.ccqbiaozhuncanshu(i).ccqlvdaichangdu
                变量定义.ccqlsbiaozhuncanshu(m).ccqdantiaolvdaimianji = 变量定义.ccqbiaozhuncanshu(i).ccqdantiaolvdaimianji
                变量定义.ccqlsbiaozhuncanshu(m).ccqganghao = 变量定义.ccqbiaozhuncanshu(i).ccqganghao
                变量定义.ccqlsbiaozhuncanshu(m).ccqhuidoushul = 变量定义.ccqbiaozhuncanshu(i).ccqhuidoushul
                变量定义.ccqlsbiaozhuncanshu(m).ccqlieshu = 变量定义.ccqbiaozhuncanshu(i).ccqlieshu

                ' ccqxuhao was set to m + 1 before this increment, so list numbers are 1-based and
                ' have no gaps.
                m = m + 1
            Else
                ' This test runs only when the range test fails, so an entry is copied at most
                ' once. Here it matches when its ccqguolvmianji lies between the two TextBox2
                ' bounds, inclusive.
                If ccqzuixiaomianji <= 变量定义.ccqbiaozhuncanshu(i).ccqguolvmianji And ccqzuidamianji >= 变量定义.ccqbiaozhuncanshu(i).ccqguolvmianji Then
                    变量定义.ccqlsbiaozhuncanshu(m).ccqxuhao = m + 1
                    变量定义.ccqlsbiaozhuncanshu(m).ccqxinghao = 变量定义.ccqbiaozhuncanshu(i).ccqxinghao
                    变量定义.ccqlsbiaozhuncanshu(m).ccqfenglang1 = 变量定义.ccqbiaozhuncanshu(i).ccqfenglang1
                    变量定义.ccqlsbiaozhuncanshu(m).ccqfenglang2 = 变量定义.ccqbiaozhuncanshu(i).ccqfenglang2
                    变量定义.ccqlsbiaozhuncanshu(m).ccqfenglang3 = 变量定义.ccqbiaozhuncanshu(i).ccqfenglang3
                    变量定义.ccqlsbiaozhuncanshu(m).ccqfengsu1 = 变量定义.ccqbiaozhuncanshu(i).ccqfengsu1
                    变量定义.ccqlsbiaozhuncanshu(m).ccqfengsu2 = 变量定义.ccqbiaozhuncanshu(i).ccqfengsu2
                    变量定义.ccqlsbiaozhuncanshu(m).ccqfengsu3 = 变量定义.ccqbiaozhuncanshu(i).ccqfengsu3

                    变量定义.ccqlsbiaozhuncanshu(m).ccqguolvmianji = 变量定义.ccqbiaozhuncanshu(i).ccqguolvmianji
                    变量定义.ccqlsbiaozhuncanshu(m).ccqshangxiangtishuliang = 变量定义.ccqbiaozhuncanshu(i).ccqshangxiangtishuliang
                    变量定义.ccqlsbiaozhuncanshu(m).ccqlvdaishuliang = 变量定义.ccqbiaozhuncanshu(i).ccqlvdaishuliang
                    变量定义.ccqlsbiaozhuncanshu(m).ccqmianchongfshuliang = 变量定义.ccqbiaozhuncanshu(i).ccqmianchongfshuliang
                    变量定义.ccqlsbiaozhuncanshu(m).ccqmianchongfguige = 变量定义.ccqbiaozhuncanshu(i).ccqmianchongfguige
                    变量定义.ccqlsbiaozhuncanshu(m).ccqlvdaizhijing = 变量定义.ccqbiaozhuncanshu(i).ccqlvdaizhijing
                    变量定义.ccqlsbiaozhuncanshu(m).ccqlvdaichangdu = 变量定义.ccqbiaozhuncanshu(i).ccqlvdaichangdu
                    变量定义.ccqlsbiaozhuncanshu(m).ccqdantiaolvdaimianji = 变量定义.ccqbiaozhuncanshu(i).ccqdantiaolvdaimianji
                    变量定义.ccqlsbiaozhuncanshu(m).ccqganghao = 变量定义.ccqbiaozhuncanshu(i).ccqganghao
                    变量定义.ccqlsbiaozhuncanshu(m).ccqhuidoushul = 变量定义.ccqbiaozhuncanshu(i).ccqhuidoushul
                    变量定义.ccqlsbiaozhuncanshu(m).ccqlieshu = 变量定义.ccqbiaozhuncanshu(i).ccqlieshu

                    m = m + 1
                End If
            End If
        Next
        ' RowCount is set to the match count, so a search with no matches leaves the grid empty
        ' and the fill loop below does nothing.
        Form1.DataGridView1.RowCount = m
        For n = 0 To m - 1
            Form1.DataGridView1.Rows.Item(n).Cells(0).Value = 变量定义.ccqlsbiaozhuncanshu(n).ccqxuhao
            ' The model text is the shared prefix ccqdaihao followed by the entry's ccqxinghao.
            Form1.DataGridView1.Rows.Item(n).Cells(1).Value = 变量定义.ccqdaihao & 变量定义.ccqlsbiaozhuncanshu(n).ccqxinghao
            ' Int drops the fraction for display only, so 850.7 shows as 850 while the list keeps
            ' the full value.
            Form1.DataGridView1.Rows.Item(n).Cells(2).Value = Int(变量定义.ccqlsbiaozhuncanshu(n).ccqfenglang1) & "～" & Int(变量定义.ccqlsbiaozhuncanshu(n).ccqfenglang3)
            Form1.DataGridView1.Rows.Item(n).Cells(3).Value = 变量定义.ccqlsbiaozhuncanshu(n).ccqfengsu1 & "～" & 变量定义.ccqlsbiaozhuncanshu(n).ccqfengsu3
            Form1.DataGridView1.Rows.Item(n).Cells(4).Value = Int(变量定义.ccqlsbiaozhuncanshu(n).ccqguolvmianji)
            Form1.DataGridView1.Rows.Item(n).Cells(5).Value = "φ" & 变量定义.ccqlsbiaozhuncanshu(n).ccqlvdaizhijing & "×" & 变量定义.ccqlsbiaozhuncanshu(n).ccqlvdaichangdu
        Next

        ' The status text shows m, the number of matching entries.
        Form1.ToolStripStatusLabel2.Text = "符合样本条件规格 共" & m & "种"
        ' Row 0 in the status text marks that no list row is selected yet; a later selection shows
        ' a 1-based row.
        Form1.ToolStripStatusLabel3.Text = "当前列表操作 第" & 0 & "行"

    End Sub

    ''' <summary>
    ''' Shows the values of the grid's current row. RowIndex selects the same position in
    ''' ccqlsbiaozhuncanshu that ccqchaxun used to fill that row.
    ''' </summary>
    Public Sub ccqchaxunxuanze()
        ' Any error is skipped and the next statement runs; with no current cell nothing changes.
        On Error Resume Next
        If Form1.DataGridView1.CurrentCell IsNot Nothing AndAlso Form1.DataGridView1.CurrentCell.RowIndex <> -1 Then
            Form1.HScrollBar1.Enabled = True
            Form1.TextBox6.Enabled = True
            Form1.TextBox7.Text = Int(变量定义.ccqlsbiaozhuncanshu(Form1.DataGridView1.CurrentCell.RowIndex).ccqfenglang2)

            ' Speeds are multiplied by 100 so the integer scroll bar keeps two decimals:
            ' ccqfengsu1 0.8 and ccqfengsu3 1.2 give a range of 80 to 120. Minimum and Maximum are
            ' set before Value, so the value is checked against this entry's range.
            Form1.HScrollBar1.Minimum = 变量定义.ccqlsbiaozhuncanshu(Form1.DataGridView1.CurrentCell.RowIndex).ccqfengsu1 * 100
            Form1.HScrollBar1.Maximum = 变量定义.ccqlsbiaozhuncanshu(Form1.DataGridView1.CurrentCell.RowIndex).ccqfengsu3 * 100

            Form1.TextBox6.Text = 变量定义.ccqlsbiaozhuncanshu(Form1.DataGridView1.CurrentCell.RowIndex).ccqfengsu2
            ' A ccqfengsu2 outside the ccqfengsu1 to ccqfengsu3 range makes this assignment fail,
            ' and On Error Resume Next skips it.
            Form1.HScrollBar1.Value = 变量定义.ccqlsbiaozhuncanshu(Form1.DataGridView1.CurrentCell.RowIndex).ccqfengsu2 * 100

            ' RowIndex is 0-based, so the status shows it plus one.
            Form1.ToolStripStatusLabel3.Text = "当前列表操作 第" & Form1.DataGridView1.CurrentCell.RowIndex + 1 & "行"
        Else
            ' No current row restores the same disabled state that ccqchaxun sets before
            ' searching.
            Form1.HScrollBar1.Enabled = False
            Form1.TextBox6.Enabled = False
            Form1.TextBox7.Text = 0
            Form1.TextBox6.Text = 1
        End If
    End Sub

    ''' <summary>
    ''' i is a position in ccqlsbiaozhuncanshu, not the 1-based ccqxuhao, and it is used without a
    ''' bounds check.
    ''' </summary>
    Public Sub chaxunsheji(i As Integer)
        Form1.TextBox12.Text = Int(变量定义.ccqlsbiaozhuncanshu(i).ccqfenglang2)
        Form1.TextBox10.Text = 变量定义.ccqlsbiaozhuncanshu(i).ccqfengsu2
        Form1.TextBox11.Text = Int(变量定义.ccqlsbiaozhuncanshu(i).ccqguolvmianji)


        '页面3的
        Form1.ComboBox1.Text = 变量定义.ccqlsbiaozhuncanshu(i).ccqlvdaizhijing
        Form1.ComboBox2.Text = 变量定义.ccqlsbiaozhuncanshu(i).ccqlvdaichangdu
        Form1.ComboBox5.Text = 变量定义.ccqlsbiaozhuncanshu(i).ccqlieshu
        Form1.ComboBox3.Text = 变量定义.ccqlsbiaozhuncanshu(i).ccqmianchongfshuliang
        Form1.ComboBox4.Text = 变量定义.ccqlsbiaozhuncanshu(i).ccqlvdaishuliang
        Form1.ComboBox6.Text = 变量定义.ccqlsbiaozhuncanshu(i).ccqshangxiangtishuliang
        Form1.ComboBox7.Text = 变量定义.ccqlsbiaozhuncanshu(i).ccqganghao
        Form1.ComboBox12.Text = 变量定义.ccqlsbiaozhuncanshu(i).ccqmianchongfguige

        ' When CheckBox1 is checked, ComboBox17 takes ccqlieshu alone. Otherwise it takes
        ' ccqhuidoushul times ccqlieshu, so 2 and 6 give 12.
        If Form1.CheckBox1.Checked = True Then
            Form1.ComboBox17.Text = 变量定义.ccqlsbiaozhuncanshu(i).ccqlieshu
        Else
            Form1.ComboBox17.Text = 变量定义.ccqlsbiaozhuncanshu(i).ccqhuidoushul * 变量定义.ccqlsbiaozhuncanshu(i).ccqlieshu
        End If

        变量定义.ccqdanqiansheji.ccqxuhao = 变量定义.ccqlsbiaozhuncanshu(i).ccqxuhao
        变量定义.ccqdanqiansheji.ccqxinghao = 变量定义.ccqlsbiaozhuncanshu(i).ccqxinghao
        变量定义.ccqdanqiansheji.ccqfenglang1 = 变量定义.ccqlsbiaozhuncanshu(i).ccqfenglang1
        变量定义.ccqdanqiansheji.ccqfenglang2 = 变量定义.ccqlsbiaozhuncanshu(i).ccqfenglang2
        变量定义.ccqdanqiansheji.ccqfenglang3 = 变量定义.ccqlsbiaozhuncanshu(i).ccqfenglang3
        变量定义.ccqdanqiansheji.ccqfengsu1 = 变量定义.ccqlsbiaozhuncanshu(i).ccqfengsu1
        变量定义.ccqdanqiansheji.ccqfengsu2 = 变量定义.ccqlsbiaozhuncanshu(i).ccqfengsu2
        变量定义.ccqdanqiansheji.ccqfengsu3 = 变量定义.ccqlsbiaozhuncanshu(i).ccqfengsu3
        变量定义.ccqdanqiansheji.ccqguolvmianji = 变量定义.ccqlsbiaozhuncanshu(i).ccqguolvmianji
        变量定义.ccqdanqiansheji.ccqshangxiangtishuliang = 变量定义.ccqlsbiaozhuncanshu(i).ccqshangxiangtishuliang
        变量定义.ccqdanqiansheji.ccqlvdaishuliang = 变量定义.ccqlsbiaozhuncanshu(i).ccqlvdaishuliang
        变量定义.ccqdanqiansheji.ccqmianchongfshuliang = 变量定义.ccqlsbiaozhuncanshu(i).ccqmianchongfshuliang
        变量定义.ccqdanqiansheji.ccqmianchongfguige = 变量定义.ccqlsbiaozhuncanshu(i).ccqmianchongfguige
        变量定义.ccqdanqiansheji.ccqlvdaizhijing = 变量定义.ccqlsbiaozhuncanshu(i).ccqlvdaizhijing
        变量定义.ccqdanqiansheji.ccqlvdaichangdu = 变量定义.ccqlsbiaozhuncanshu(i).ccqlvdaichangdu
        变量定义.ccqdanqiansheji.ccqdantiaolvdaimianji = 变量定义.ccqlsbiaozhuncanshu(i).ccqdantiaolvdaimianji
        变量定义.ccqdanqiansheji.ccqganghao = 变量定义.ccqlsbiaozhuncanshu(i).ccqganghao
        变量定义.ccqdanqiansheji.ccqhuidoushul = 变量定义.ccqlsbiaozhuncanshu(i).ccqhuidoushul
        变量定义.ccqdanqiansheji.ccqlieshu = 变量定义.ccqlsbiaozhuncanshu(i).ccqlieshu

        ' The tab switch and canshujisuan come last, after every page-3 control and every field of
        ' ccqdanqiansheji, ccqxuhao included, has been set from entry i.
        Form1.TabControl1.SelectedIndex = 2

        页面3函数.canshujisuan()

    End Sub
End Module
