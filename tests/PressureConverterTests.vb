Imports Converter = 气压单位换算

''' <summary>
''' The pressure unit converter, through its own Form1 and huansuan1. The web link has no test:
''' this Mono never starts the browser (see README).
''' </summary>
Public Class PressureConverterTests
    ''' <summary>
    ''' Disposing the previous default instance makes My.Forms build a new Form1, so Load runs again
    ''' and refills the grid through huansuan1(0).
    ''' </summary>
    Private Shared Function Start() As Converter.Form1
        Dim form As Converter.Form1 = Nothing
        Ui.Run(Sub()
                   If Converter.My.MyProject.Forms.Form1 IsNot Nothing Then Converter.My.MyProject.Forms.Form1.Dispose()
                   form = Converter.My.MyProject.Forms.Form1
                   form.Show()
               End Sub)
        Return form
    End Function

    <Fact>
    Public Sub Start_lists_eight_units_each_converted_from_one()
        Dim form = Start()
        Ui.Run(Sub()
                   Dim grid = form.DataGridView1
                   ' Rows follow the unit order of result columns 2 to 9, so row r's own unit sits
                   ' in column r + 2.
                   Assert.Equal(8, grid.RowCount)
                   Assert.Equal({"Pa（N/m2）", "atm", "mmHg", "Kg·f/cm2", "PSI（lb/in2）", "mmH2O", "inH2O", "bar"},
                                Enumerable.Range(0, 8).Select(Function(r) CStr(grid.Rows(r).Cells(1).Value)).ToArray())
                   For r = 0 To 7
                       Assert.Equal(1, CInt(grid.Rows(r).Cells(0).Value))
                       ' The row's own unit repeats the input.
                       Assert.Equal(1.0, CDbl(grid.Rows(r).Cells(r + 2).Value))
                   Next
                   ' Column 2 is Pa and column 4 is mmHg, so row 1 gives 1 atm as 101325 Pa and
                   ' 760 mmHg; column 7 is mmH2O.
                   Assert.Equal(101325.0, CDbl(grid.Rows(1).Cells(2).Value))
                   Assert.Equal(760.0, CDbl(grid.Rows(1).Cells(4).Value))
                   Assert.Equal(100000.0, CDbl(grid.Rows(7).Cells(2).Value))
                   Assert.Equal(10000.0, CDbl(grid.Rows(3).Cells(7).Value))
               End Sub)
    End Sub

    <Fact>
    Public Sub Editing_an_input_recomputes_only_that_row()
        Dim form = Start()
        Ui.Run(Sub()
                   Dim grid = form.DataGridView1
                   grid.Rows(7).Cells(0).Value = 5
                   grid.Rows(2).Cells(0).Value = 2
                   ' The handler reads CurrentCell, not the event's row, so row 2 is made current
                   ' before OnCellEndEdit is raised; it then calls huansuan1(3).
                   grid.CurrentCell = grid.Rows(2).Cells(0)
                   Ui.Raise(grid, "OnCellEndEdit", New DataGridViewCellEventArgs(0, 2))
                   ' 2 mmHg × 133.32 = 266.64 Pa, compared to six decimals; the bar value is
                   ' compared to eight.
                   Assert.Equal(266.64, CDbl(grid.Rows(2).Cells(2).Value), 6)
                   Assert.Equal(2.0, CDbl(grid.Rows(2).Cells(4).Value))
                   Assert.Equal(0.00266, CDbl(grid.Rows(2).Cells(9).Value), 8)
                   ' Row 8's input changed without an edit event, so its results stay those of 1.
                   Assert.Equal(100000.0, CDbl(grid.Rows(7).Cells(2).Value))
                   ' The argument is the row index plus one, so 8 recomputes the bar row: 5 ×
                   ' 100000 = 500000 Pa.
                   Converter.huansuan1(8)
                   Assert.Equal(500000.0, CDbl(grid.Rows(7).Cells(2).Value))
                   ' Any other argument changes nothing.
                   grid.Rows(0).Cells(0).Value = 3
                   ' Rows run 1 to 8 only, so 9 matches none and row 0 keeps the results of input
                   ' 1 though its input is now 3.
                   Converter.huansuan1(9)
                   Assert.Equal(1.0, CDbl(grid.Rows(0).Cells(2).Value))
                   ' Text that is no number counts as 0.
                   grid.Rows(3).Cells(0).Value = "abc"
                   grid.CurrentCell = grid.Rows(3).Cells(0)
                   Ui.Raise(grid, "OnCellEndEdit", New DataGridViewCellEventArgs(0, 3))
                   ' The handler replaced the text with Val("abc") before converting.
                   Assert.Equal(0.0, CDbl(grid.Rows(3).Cells(0).Value))
                   Assert.Equal(0.0, CDbl(grid.Rows(3).Cells(2).Value))
               End Sub)
    End Sub

    <Fact>
    Public Sub The_check_box_keeps_the_window_on_top()
        Dim form = Start()
        Ui.Run(Sub()
                   ' Raising OnClick toggles Checked, then the Click handler copies Checked to
                   ' TopMost; the second click clears both.
                   Ui.Raise(form.CheckBox1, "OnClick", EventArgs.Empty)
                   Assert.True(form.CheckBox1.Checked)
                   Assert.True(form.TopMost)
                   Ui.Raise(form.CheckBox1, "OnClick", EventArgs.Empty)
                   Assert.False(form.TopMost)
               End Sub)
    End Sub

    <Fact>
    Public Sub Result_columns_keep_their_share_of_the_width()
        Dim form = Start()
        Ui.Run(Sub()
                   ' ResizeBegin stores each result column's width as a share of the form width
                   ' minus 150, and ResizeEnd reapplies it, e.g. 75 at width 842 becomes 75 / 692
                   ' × 1092 ≈ 118.4 after adding 400.
                   Dim widths = Enumerable.Range(2, 8).Select(Function(c) form.DataGridView1.Columns(c).Width).ToArray()
                   Dim before = form.Width
                   Ui.Raise(form, "OnResizeBegin", EventArgs.Empty)
                   form.Width = before + 400
                   Ui.Raise(form, "OnResizeEnd", EventArgs.Empty)
                   For c = 0 To 7
                       Dim expected = widths(c) / (before - 150) * (form.Width - 150)
                       ' The ±1 range allows for the whole-number width the column takes from the
                       ' scaled share.
                       Assert.InRange(form.DataGridView1.Columns(c + 2).Width, Int(expected) - 1, Int(expected) + 1)
                   Next
                   ' Confirms the columns actually widened rather than keeping their widths.
                   Assert.True(form.DataGridView1.Columns(2).Width > widths(0))
               End Sub)
    End Sub
End Class
