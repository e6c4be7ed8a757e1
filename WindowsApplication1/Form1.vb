' Connects the form's controls to module routines and to shared values held in 变量定义. Form1_Load
' runs 初始化函数.chushihua before anything else. Several handlers then index 变量定义 arrays by the
' current grid row, so those arrays must be filled in the same order as the rows of DataGridView1
' and DataGridView2. Double-clicking a row loads it through a 页面1函数 or 页面2函数 routine, then
' recalculates with 页面4函数.jiagejisuan. Scroll bars and three linked text boxes derive numbers and
' pass control on to 页面3函数.canshujisuan. The status strip shows the selected tab's current row and
' toggles whether the window stays on top.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Declared WithEvents so that Handles clauses can bind their events.
    ''' </summary>
    Friend WithEvents 成本配置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 价格输出WrodToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 报价配置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 价格输出ExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 价格输出CadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 报价配置导出ExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 报价配置导出WrodToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 报价配置导出CadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 成本价格ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 成本导出WordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 成本导出ExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 成本导出CadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 报价价格ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 报价导出WrodToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 报价导出ExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 报价导出CadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 勾选全部部件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 清除所有选择ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoCad2015ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Runs first, so the shared state that the later handlers read exists before any click or
    ''' scroll.
    ''' </summary>
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        初始化函数.chushihua()

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Copies four query results from 变量定义 into the text boxes; each value is converted to text
        ' when it is assigned.
        TextBox1.Text = 变量定义.chaxunfengliang
        TextBox2.Text = 变量定义.chaxunmianji
        TextBox3.Text = 变量定义.chaxunpiancha1
        TextBox4.Text = 变量定义.chaxunpiancha2
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        页面1函数.ccqchaxun()
    End Sub

    Private Sub HScrollBar1_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        ' The scroll value is divided by 100 to give a factor; a value of 150 gives 1.5.
        TextBox6.Text = HScrollBar1.Value / 100
        ' TextBox7 = Int(area of the selected row × factor × 60); an area of 2 with a factor of
        ' 1.5 gives 180. Setting TextBox6 above also fires its TextChanged handler, which computes
        ' the same figure again with Val.
        TextBox7.Text = Int(变量定义.ccqlsbiaozhuncanshu(DataGridView1.CurrentCell.RowIndex).ccqguolvmianji * TextBox6.Text * 60)
    End Sub

    Private Sub TextBox6_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox6.TextChanged
        ' Recalculates only while the box is enabled, so text written while it is disabled does
        ' not trigger the row lookup. Val turns non-numeric text into 0, which makes TextBox7 show
        ' 0.
        If TextBox6.Enabled = True Then
            TextBox7.Text = Int(变量定义.ccqlsbiaozhuncanshu(DataGridView1.CurrentCell.RowIndex).ccqguolvmianji * Val(TextBox6.Text) * 60)
        End If
    End Sub

    Private Sub DataGridView1_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        页面1函数.ccqchaxunxuanze()

    End Sub

    Private Sub DataGridView2_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        页面2函数.ccqbiaozhunxinghaocaozuo()

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' On tab 0 the row number appears only while HScrollBar1 is enabled; otherwise 0 is shown.
        ' Rows are shown 1-based, so row index 4 reads as 5.
        If TabControl1.SelectedIndex = 0 And HScrollBar1.Enabled = True Then
            If DataGridView1.CurrentCell.RowIndex <> -1 Then
                ToolStripStatusLabel3.Text = "当前列表操作 第" & DataGridView1.CurrentCell.RowIndex + 1 & "行"
            End If
        ElseIf TabControl1.SelectedIndex = 0 Then
            ToolStripStatusLabel3.Text = "当前列表操作 第" & 0 & "行"
        End If
        If TabControl1.SelectedIndex = 1 Then
            If DataGridView2.CurrentCell.RowIndex <> -1 Then
                ToolStripStatusLabel3.Text = "当前列表操作 第" & DataGridView2.CurrentCell.RowIndex + 1 & "行"
            End If
        End If
        ' Tabs 2 and 3 check RowCount first, so an empty grid shows 0 instead of reading a current
        ' cell.
        If TabControl1.SelectedIndex = 2 And DataGridView3.RowCount <> 0 Then
            If DataGridView3.CurrentCell.RowIndex <> -1 Then
                ToolStripStatusLabel3.Text = "当前列表操作 第" & DataGridView3.CurrentCell.RowIndex + 1 & "行"
            End If
        ElseIf TabControl1.SelectedIndex = 2 Then
            ToolStripStatusLabel3.Text = "当前列表操作 第" & 0 & "行"
        End If
        If TabControl1.SelectedIndex = 3 And DataGridView4.RowCount <> 0 Then
            If DataGridView4.CurrentCell.RowIndex <> -1 Then
                ToolStripStatusLabel3.Text = "当前列表操作 第" & DataGridView4.CurrentCell.RowIndex + 1 & "行"
            End If
        ElseIf TabControl1.SelectedIndex = 3 Then
            ToolStripStatusLabel3.Text = "当前列表操作 第" & 0 & "行"
        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens the link target with the system's default handler.
        System.Diagnostics.Process.Start("http://www.vendor-site.example/")
    End Sub

    Private Sub HScrollBar2_Scroll_1(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar2.Scroll
        ' Mirrors the DataGridView1 pair but reads ccqbiaozhuncanshu at DataGridView2's current
        ' row: factor = value / 100, result = Int(area × factor × 60).
        TextBox8.Text = HScrollBar2.Value / 100
        TextBox9.Text = Int(变量定义.ccqbiaozhuncanshu(DataGridView2.CurrentCell.RowIndex).ccqguolvmianji * TextBox8.Text * 60)
    End Sub

    Private Sub TextBox8_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox8.TextChanged
        If TextBox8.Enabled = True Then
            TextBox9.Text = Int(变量定义.ccqbiaozhuncanshu(DataGridView2.CurrentCell.RowIndex).ccqguolvmianji * Val(TextBox8.Text) * 60)
        End If
    End Sub

    Private Sub ToolStripStatusLabel4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripStatusLabel4.Click
        ' The label text is the only record of the state, so the two literals here must match
        ' exactly or the toggle stops switching back.
        If ToolStripStatusLabel4.Text = "窗口置顶：是" Then
            ToolStripStatusLabel4.Text = "窗口置顶：否"
            Me.TopMost = False
        Else
            ToolStripStatusLabel4.Text = "窗口置顶：是"
            Me.TopMost = True
        End If
    End Sub

    Private Sub DataGridView2_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        ' Loads the chosen row and recalculates prices, and only then sets kaishi, so code reading
        ' kaishi sees a completed selection.
        If DataGridView2.CurrentCell.RowIndex <> -1 Then
            页面2函数.biaozhunxuanze(DataGridView2.CurrentCell.RowIndex)
            页面4函数.jiagejisuan()
            变量定义.kaishi = True
        End If

    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' With On Error Resume Next, a failure inside chaxunsheji moves on to the next statement,
        ' so jiagejisuan still runs.
        On Error Resume Next
        If DataGridView1.CurrentCell.RowIndex <> -1 Then
            页面1函数.chaxunsheji(DataGridView1.CurrentCell.RowIndex)
            页面4函数.jiagejisuan()
        End If


    End Sub

    Private Sub TextBox11_DoubleClick(sender As System.Object, e As System.EventArgs) Handles TextBox11.DoubleClick
        On Error Resume Next
        ' Solves TextBox11 = Int(TextBox12 / 60 / TextBox10); with 3600 and 2 that gives 30.
        If TextBox12.Text <> "" And TextBox10.Text <> "" Then
            TextBox11.Text = Int(TextBox12.Text / 60 / TextBox10.Text)
        End If

        ' An empty TextBox10 defaults to 1, so 3600 gives 60. Both If blocks are tested in turn,
        ' and canshujisuan runs even when nothing was filled in.
        If TextBox12.Text <> "" And TextBox10.Text = "" Then
            TextBox10.Text = 1
            TextBox11.Text = Int(TextBox12.Text / 60 / TextBox10.Text)
        End If
        页面3函数.canshujisuan()
    End Sub

    Private Sub TextBox10_DoubleClick(sender As System.Object, e As System.EventArgs) Handles TextBox10.DoubleClick
        On Error Resume Next
        If TextBox12.Text <> "" And TextBox11.Text <> "" Then
            ' Solves for TextBox10 rounded to two decimals; 3600 and 30 give "2.00". Val turns a
            ' non-numeric TextBox11 into 0.
            TextBox10.Text = Format(TextBox12.Text / 60 / Val(TextBox11.Text), "0.00")
        End If
        页面3函数.canshujisuan()
    End Sub

    Private Sub TextBox12_DoubleClick(sender As System.Object, e As System.EventArgs) Handles TextBox12.DoubleClick
        On Error Resume Next
        If TextBox10.Text <> "" And TextBox11.Text <> "" Then
            ' The inverse relation: TextBox12 = Int(TextBox11 × 60 × TextBox10); 30 and 2 give
            ' 3600.
            TextBox12.Text = Int(TextBox11.Text * 60 * TextBox10.Text)
        End If

        ' As in the TextBox11 handler, an empty TextBox10 becomes 1 before the product is taken.
        If TextBox11.Text <> "" And TextBox10.Text = "" Then
            TextBox10.Text = 1
            TextBox12.Text = Int(TextBox11.Text * 60 * TextBox10.Text)
        End If
        页面3函数.canshujisuan()
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Checked shows ccqlieshu alone; unchecked shows it multiplied by ccqhuidoushul, so 4 and
        ' 3 give 12.
        If CheckBox1.Checked = True Then
            ComboBox17.Text = 变量定义.ccqdanqiansheji.ccqlieshu
        Else
            ComboBox17.Text = 变量定义.ccqdanqiansheji.ccqlieshu * 变量定义.ccqdanqiansheji.ccqhuidoushul
        End If
    End Sub
End Class
