' Menu, toolbar and grid events on the main form, mostly handing work to routines in the rest of
' Form1: parameter, price, cost and quote output to Word, Excel or CAD, the save and load of
' design parameters, the scheme list in DataGridView3 and the price grid DataGridView4. The flag
' kaishi ties them together. Loading parameters sets it to True, and until then grid edits and
' typed price rates don't trigger any price refresh. The AutoCad menu items keep exactly one
' version checked, put its release string in nm and save it with tongyongcanshubaocun. Two helper
' programs run through the shared fields proc and proc1 and are killed when the form closes.
Imports System.Drawing.Drawing2D


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents AutoCad2005ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Price grid: column 1 holds the tick box used by the select-all and clear-all menus; columns
    ''' 7 and 10 hold Int of the products of columns 5×6 and 8×9.
    ''' </summary>
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Works from CurrentCell, not from e, so the row and column are those of the cell that has
    ''' just finished editing. Editing any other column does nothing here.
    ''' </summary>
    Private Sub DataGridView4_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellEndEdit
        Dim rowcurrent As Integer

        If DataGridView4.CurrentCell.RowIndex <> -1 Then
            rowcurrent = DataGridView4.CurrentCell.RowIndex

            If DataGridView4.CurrentCell.ColumnIndex = 5 Or DataGridView4.CurrentCell.ColumnIndex = 6 Then
                ' Int rounds down, so 3 × 2.5 gives 7 and −7.5 gives −8. The product is written
                ' even when kaishi is False; only the refresh of the price totals waits for
                ' kaishi.
                DataGridView4.Rows(rowcurrent).Cells(7).Value = Int(DataGridView4.Rows(rowcurrent).Cells(5).Value * DataGridView4.Rows(rowcurrent).Cells(6).Value)
                If kaishi = True Then
                    jiagegengxin()
                End If

            End If

            ' A value typed straight into column 7 is kept as typed; only the totals are refreshed
            ' from it.
            If DataGridView4.CurrentCell.ColumnIndex = 7 Then
                If kaishi = True Then
                    jiagegengxin()
                End If
            End If

            If DataGridView4.CurrentCell.ColumnIndex = 8 Or DataGridView4.CurrentCell.ColumnIndex = 9 Then
                ' Same rule for the second pair: column 8 × column 9, rounded down by Int, goes
                ' into column 10.
                DataGridView4.Rows(rowcurrent).Cells(10).Value = Int(DataGridView4.Rows(rowcurrent).Cells(8).Value * DataGridView4.Rows(rowcurrent).Cells(9).Value)
                If kaishi = True Then
                    jiagegengxin()
                End If

            End If

            If DataGridView4.CurrentCell.ColumnIndex = 10 Then
                If kaishi = True Then
                    jiagegengxin()
                End If

            End If

        End If

    End Sub

    Private Sub 退出ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退出ToolStripMenuItem.Click
        Me.Close()
    End Sub


    Private Sub 参数输出WrodToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 参数输出WrodToolStripMenuItem.Click

        wordshuchu()

    End Sub

    Private Sub 关于ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于ToolStripMenuItem.Click
        ' Show returns at once, so the main form stays disabled after this handler ends until it
        ' is enabled again elsewhere. The settings and help items below follow the same pattern.
        Me.Enabled = False
        Form4关于.Show()
    End Sub

    Private Sub 参数输出ExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 参数输出ExcelToolStripMenuItem.Click
        excelshuchu()

    End Sub

    Private Sub 参数输出CadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 参数输出CadToolStripMenuItem.Click

        cadshuchu()
    End Sub

    Private Sub 通用参数设置ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 通用参数设置ToolStripMenuItem1.Click
        Me.Enabled = False
        Form3通用设置.Show()

    End Sub

    Private Sub 设计参数保存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 设计参数保存ToolStripMenuItem.Click
        ' Any error in this handler is skipped and execution continues with the next statement, so
        ' a missing current cell does not stop the prompt logic. A failed save is reported.
        On Error Resume Next
        Dim MSG
        If DataGridView3.CurrentCell.RowIndex = -1 Then
            MSG = MsgBox("当前没有需要保存的设计参数！", , "设计参数保存")

        Else

            ' Nothing is saved unless Yes is chosen.
            MSG = MsgBox("将要保存设计参数，之前参数将被覆盖！", vbYesNo, "设计参数保存")
            ' Both branches of the answer check rely on MsgBox returning vbYes only for the Yes
            ' button; No leaves the stored parameters untouched.
            If MSG = vbYes Then '按下是按钮后的值
                jisuancanbaocun()
                If Err.Number <> 0 Then MsgBox("设计参数保存失败：" & Err.Description, , "设计参数保存")
            End If
        End If
    End Sub

    Private Sub 设计参数读取ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 设计参数读取ToolStripMenuItem.Click

        ' If parameters are already loaded (kaishi True) the user must confirm the overwrite; on
        ' the first load the same steps run without a prompt.
        Dim MSG As Integer
        If kaishi = True Then

            MSG = MsgBox("将要读取设计参数，当前参数将被覆盖！", vbYesNo, "设计参数读取")
            If MSG = vbYes Then '按下是按钮后的值
                jisuancanshuduqu()
                ' The load sequence is: jisuancanshuduqu, switch to the tab at index 2, then load
                ' the current DataGridView3 row into the parameters and the price list. kaishi is
                ' set only after these steps. So on a first load, the price handlers gated by
                ' kaishi stay quiet while the boxes and grid are filled.
                TabControl1.SelectedIndex = 2
                zairufanganliebiaocanshu(DataGridView3.CurrentCell.RowIndex)
                jiageliebiaofuzhi(DataGridView3.CurrentCell.RowIndex)
                kaishi = True
                ' Overwrite (Button3) and delete (Button4) act on the current scheme row, and this
                ' handler enables them.
                Button3.Enabled = True
                Button4.Enabled = True

            End If
        Else
            jisuancanshuduqu()
            TabControl1.SelectedIndex = 2
            zairufanganliebiaocanshu(DataGridView3.CurrentCell.RowIndex)
            jiageliebiaofuzhi(DataGridView3.CurrentCell.RowIndex)
            kaishi = True
            Button3.Enabled = True
            Button4.Enabled = True
        End If
    End Sub

    Private Sub 程序说明ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 程序说明ToolStripMenuItem.Click
        Me.Enabled = False
        Dialog1.Show()

    End Sub

    Private Sub 注册授权ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 注册授权ToolStripMenuItem.Click
        Dim msgs As String

        ' The flag shouquan only chooses which text is shown; nothing else is changed here.
        If shouquan = True Then

            msgs = "程序使用授权正常。"
            msgs = msgs & vbNewLine & "授权使用：已授权"
            msgs = msgs & vbNewLine & "本程序为全功能版本。"
            msgs = msgs & vbNewLine & "未经允许，不得任意传播！"


        Else

            msgs = "程序使用授权无法检测到。"
            msgs = msgs & vbNewLine & "授权使用：无"
            msgs = msgs & vbNewLine & "本程序为免费版本，CAD图形导出功能和Excel表格操作功能限制使用。"
            msgs = msgs & vbNewLine & "本程序可以在任何地方使用，盗版也不想追究！" & vbNewLine
            msgs = msgs & vbNewLine & "本程序的注册授权费用为3800元人民币！"
            msgs = msgs & vbNewLine & "请邮件联系 sales@mail.example "
        End If

        ' The box title comes from the assembly's Title attribute.
        MsgBox(msgs, , My.Application.Info.Title)
    End Sub

    Private Sub 价格输出ExcelToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 价格输出ExcelToolStripMenuItem.Click
        chengbenpeizhishuchuexcel()

    End Sub

    Private Sub 价格输出WrodToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 价格输出WrodToolStripMenuItem.Click
        chengbenpeizhishuchuword()

    End Sub

    Private Sub 价格输出CadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 价格输出CadToolStripMenuItem.Click

        chengbenpeizhishuchucad()
    End Sub

    Private Sub 报价配置导出ExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 报价配置导出ExcelToolStripMenuItem.Click
        baojiapeizhishuchuexcel()


    End Sub

    Private Sub 报价配置导出WrodToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 报价配置导出WrodToolStripMenuItem.Click
        baojiapeizhishuchuword()

    End Sub

    Private Sub 成本导出WordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 成本导出WordToolStripMenuItem.Click
        chengbenbaojiashuchuword()

    End Sub

    Private Sub 成本导出ExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 成本导出ExcelToolStripMenuItem.Click
        chengbenjiageshuchuexcel()

    End Sub

    Private Sub 成本导出CadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 成本导出CadToolStripMenuItem.Click
        chengbenjiageshuchucad()

    End Sub

    Private Sub 报价导出WrodToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 报价导出WrodToolStripMenuItem.Click
        baojiashuchuword()

    End Sub

    Private Sub 报价导出ExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 报价导出ExcelToolStripMenuItem.Click
        baojiajiageshuchuexcel()

    End Sub

    Private Sub 报价导出CadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 报价导出CadToolStripMenuItem.Click
        baojiajiageshuchucad()
    End Sub

    Private Sub 勾选全部部件ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 勾选全部部件ToolStripMenuItem.Click
        Dim i As Integer

        ' Rows 0 to gzbgeshu − 1 are ticked. gzbgeshu must not exceed the grid's row count, and a
        ' value of 0 or less ticks nothing.
        For i = 0 To gzbgeshu - 1
            DataGridView4.Rows(i).Cells(1).Value = True
        Next

    End Sub

    Private Sub 清除所有选择ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 清除所有选择ToolStripMenuItem.Click
        Dim i As Integer

        For i = 0 To gzbgeshu - 1
            DataGridView4.Rows(i).Cells(1).Value = False
        Next
    End Sub

    Private Sub 压强换算工具ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 压强换算工具ToolStripMenuItem.Click

        ' The path is rebuilt on each click from the program's start folder, under its tool
        ' subfolder.
        proc.StartInfo.FileName = Application.StartupPath & "\tool\pu converter.exe"
        proc.Start()

    End Sub

    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Process.Kill throws if the process was never started or has already ended. With errors
        ' skipped, either Kill can fail without stopping the other or blocking the close.
        On Error Resume Next
        proc.Kill()
        proc1.Kill()


    End Sub

    Private Sub 风量换算工具ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 风量换算工具ToolStripMenuItem.Click
        proc1.StartInfo.FileName = Application.StartupPath & "\tool\Ws calculator.exe"
        proc1.Start()

    End Sub

    Private Sub DataGridView4_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellContentClick

    End Sub

    Private Sub 报价配置导出CadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 报价配置导出CadToolStripMenuItem.Click
        baojiapeizhishuchucad()

    End Sub

    ''' <summary>
    ''' Unchecks every other version item so only one stays checked, then saves through
    ''' tongyongcanshubaocun so nm is stored along with the general settings.
    ''' </summary>
    Private Sub AutoCad2015ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoCad2015ToolStripMenuItem.Click
        AutoCad2004ToolStripMenuItem.Checked = False
        AutoCad2005ToolStripMenuItem.Checked = False
        AutoCad2006ToolStripMenuItem.Checked = False
        AutoCad2007ToolStripMenuItem.Checked = False
        AutoCad2008ToolStripMenuItem.Checked = False
        AutoCad2009ToolStripMenuItem.Checked = False
        AutoCad2010ToolStripMenuItem.Checked = False
        AutoCad2011ToolStripMenuItem.Checked = False
        AutoCad2012ToolStripMenuItem.Checked = False
        AutoCad2013ToolStripMenuItem.Checked = False
        AutoCad2014ToolStripMenuItem.Checked = False
        AutoCad2015ToolStripMenuItem.Checked = True
        nm = "R20.0"

        tongyongcanshubaocun()
    End Sub

    ''' <summary>
    ''' AutoCad2004 to AutoCad2014 work as AutoCad2015 does: only the clicked item is checked, and
    ''' nm takes its release and is saved.
    ''' </summary>
    Private Sub AutoCad2004ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoCad2004ToolStripMenuItem.Click, AutoCad2005ToolStripMenuItem.Click, AutoCad2006ToolStripMenuItem.Click, AutoCad2007ToolStripMenuItem.Click, AutoCad2008ToolStripMenuItem.Click, AutoCad2009ToolStripMenuItem.Click, AutoCad2010ToolStripMenuItem.Click, AutoCad2011ToolStripMenuItem.Click, AutoCad2012ToolStripMenuItem.Click, AutoCad2013ToolStripMenuItem.Click, AutoCad2014ToolStripMenuItem.Click
        ' banben and hao are parallel arrays: entry i of hao is the release for menu item i. For
        ' example, a click on AutoCad2007 (i = 3) gives nm = "R17.0". A new version needs an entry
        ' in both arrays, a raised loop bound and a Handles clause.
        Dim banben() As ToolStripMenuItem = {AutoCad2004ToolStripMenuItem, AutoCad2005ToolStripMenuItem, AutoCad2006ToolStripMenuItem, AutoCad2007ToolStripMenuItem, AutoCad2008ToolStripMenuItem, AutoCad2009ToolStripMenuItem, AutoCad2010ToolStripMenuItem, AutoCad2011ToolStripMenuItem, AutoCad2012ToolStripMenuItem, AutoCad2013ToolStripMenuItem, AutoCad2014ToolStripMenuItem}
        Dim hao() As String = {"R16.0", "R16.1", "R16.2", "R17.0", "R17.1", "R17.2", "R18.0", "R18.1", "R18.2", "R19.0", "R19.1"}
        AutoCad2015ToolStripMenuItem.Checked = False
        ' Every item is reset each pass, so the one that is sender ends up as the only checked
        ' entry.
        For i As Integer = 0 To 10
            banben(i).Checked = banben(i) Is sender
            If banben(i) Is sender Then nm = hao(i)
        Next
        tongyongcanshubaocun()
    End Sub

    Private Sub 价格参数设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 价格参数设置ToolStripMenuItem.Click
        ' TabPage4 may have been taken out of TabControl1. A Nothing Parent means it isn't there,
        ' so it is added back exactly once before it is selected.
        If TabPage4.Parent Is Nothing Then TabControl1.TabPages.Add(TabPage4)
        TabControl1.SelectedTab = TabPage4
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Quote side: Button9 restores default prices and Button11 recomputes the quote totals.
        ' Button10 and Button7 below do the same for the cost side.
        baojiajiagemoren()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        baojiajiagegengxin()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        chengbenjiagemoren()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        chengbenjiagegengxin()
    End Sub

    ''' <summary>
    ''' A rate typed on the price page recomputes its fee by jiagejisuan's rule, and a typed fee,
    ''' rate or weight refreshes the totals of its side. Only text typed into the box (it has the
    ''' focus) counts, so a pricing run that fills these boxes is not interrupted.
    ''' </summary>
    Private Sub TextBox37_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox37.TextChanged, TextBox35.TextChanged, TextBox28.TextChanged, TextBox27.TextChanged, TextBox36.TextChanged, TextBox38.TextChanged, TextBox39.TextChanged
        ' Worked example: with bjzhongliang = 1000 and "2" typed into TextBox37, TextBox25 gets
        ' Int(1000 × 1.05 × 2) = 2100. Text that Val can't read counts as 0, giving a fee of 0.
        If kaishi = True And sender.Focused Then
            If sender Is TextBox37 Then TextBox25.Text = Int(bjzhongliang * 1.05 * Val(TextBox37.Text))
            If sender Is TextBox35 Then TextBox23.Text = Int(bjzhongliang * 1.1 * Val(TextBox35.Text))
            If sender Is TextBox28 Then TextBox22.Text = Int(bjzhongliang * 1.06 * Val(TextBox28.Text))
            ' The totals are recomputed after the fee box is written, so they include the new fee.
            baojiajiagegengxin()
        End If
    End Sub

    Private Sub TextBox29_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox29.TextChanged, TextBox30.TextChanged, TextBox31.TextChanged, TextBox32.TextChanged, TextBox33.TextChanged, TextBox34.TextChanged
        ' Cost side, same scheme but based on cbzhongliang. Boxes 29–31 drive fees 32–34. The fee
        ' boxes are in the Handles list too, but they aren't focused when written here, so setting
        ' them doesn't call chengbenjiagegengxin a second time.
        If kaishi = True And sender.Focused Then
            If sender Is TextBox29 Then TextBox32.Text = Int(cbzhongliang * 1.05 * Val(TextBox29.Text))
            If sender Is TextBox30 Then TextBox33.Text = Int(cbzhongliang * 1.1 * Val(TextBox30.Text))
            If sender Is TextBox31 Then TextBox34.Text = Int(cbzhongliang * 1.06 * Val(TextBox31.Text))
            chengbenjiagegengxin()
        End If
    End Sub

    ''' <summary>
    ''' Typing the speed, area or airflow refreshes the report. The routines that fill these boxes
    ''' run canshujisuan themselves.
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged, TextBox11.TextChanged, TextBox12.TextChanged
        ' Unlike the price boxes, this doesn't check kaishi; focus alone decides.
        If sender.Focused Then canshujisuan()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        canshufanganliebiao()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Overwrites the selected scheme row with the current parameters. The row index comes from
        ' the grid's current cell, not from an argument.
        canshufanganliebiaofugai(DataGridView3.CurrentCell.RowIndex)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        canshufanganliebiaoshanchu(DataGridView3.CurrentCell.RowIndex)
    End Sub

    Private Sub DataGridView3_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellClick
        ' A single click only selects the scheme, through fanganliebiaoxuanze; loading it takes a
        ' double click.
        fanganliebiaoxuanze()
    End Sub

    Private Sub DataGridView3_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellDoubleClick
        If DataGridView3.CurrentCell.RowIndex <> -1 Then
            ' Same two load steps as the load menu, but kaishi and the Button3 and Button4 states
            ' are left as they were.
            zairufanganliebiaocanshu(DataGridView3.CurrentCell.RowIndex)
            jiageliebiaofuzhi(DataGridView3.CurrentCell.RowIndex)
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Runs the parameter calculation, then the pricing run. The boxes jiagejisuan fills aren't
        ' focused, so the price TextChanged handlers above don't react to them.
        canshujisuan()
        jiagejisuan()
    End Sub

End Class
