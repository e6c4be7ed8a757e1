''' <summary>
''' Converts pressure values typed into the grid on Form1 into eight units. Each of the first eight
''' rows holds one input unit in column 0, and that unit is the one whose result column gets factor
''' 1. Rows run Pa, atm, mmHg, kgf/cm², psi, mmH2O, inH2O and bar, the same order as result columns
''' 2 to 9. huansuan1 multiplies the row's input by a fixed factor per target unit and writes the
''' products back into the same row. The grid rows must exist before the call, and e picks row e - 1
''' or, with 0, every row.
''' </summary>
Module Module1

    ''' <summary>
    ''' Holds eight Double elements, indexes 0 to 7, because Visual Basic array bounds give the
    ''' upper index rather than the length.
    ''' </summary>
    Public a(7) As Double
    ''' <summary>
    ''' Recomputes columns 2 to 9 of the grid from column 0. e = 0 redoes all eight rows, e = 1 to 8
    ''' redoes only row e - 1, and any other value of e changes nothing. Columns 0 and 1 are never
    ''' written.
    ''' </summary>
    Public Sub huansuan1(ByVal e As Integer)
        ' Row index shared by all blocks, and each block sets it before use.
        Dim i As Integer
        ' Form1 here is the form's default instance, so only that instance's grid is read and
        ' written. The grid needs at least eight rows and ten columns, or the row or cell lookup
        ' throws ArgumentOutOfRangeException.
        If e = 0 Or e = 1 Then
            ' Pa input row. For example, 101325 in column 0 gives 101325 * 0.00000987 ≈ 1.0001 in
            ' the atm cell and 101325 * 0.0075 = 759.9375 in the mmHg cell.
            i = 0
            '帕(Pa)  最顶上的是标题行
            Form1.DataGridView1.Rows(i).Cells(2).Value = Form1.DataGridView1.Rows(i).Cells(0).Value / 1
            ' Each row converts only its own column 0, and the other rows' inputs are left as they
            ' are. Column 0 is read as an Object and converted at run time, so it must hold a
            ' number or numeric text, or the multiplication throws.
            Form1.DataGridView1.Rows(i).Cells(3).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.00000987
            Form1.DataGridView1.Rows(i).Cells(4).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.0075
            Form1.DataGridView1.Rows(i).Cells(5).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.0000102
            Form1.DataGridView1.Rows(i).Cells(6).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.000145
            Form1.DataGridView1.Rows(i).Cells(7).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.1019716
            Form1.DataGridView1.Rows(i).Cells(8).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.00401
            Form1.DataGridView1.Rows(i).Cells(9).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.00001
        End If
        ' The result columns run Pa, atm, mmHg, kgf/cm², psi, mmH2O, inH2O, bar. So in row i, cell
        ' i + 2 always gets factor 1 and just repeats the input.
        If e = 0 Or e = 2 Then
            i = 1
            '标准大气压
            Form1.DataGridView1.Rows(i).Cells(2).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 101325
            Form1.DataGridView1.Rows(i).Cells(3).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 1
            Form1.DataGridView1.Rows(i).Cells(4).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 760
            Form1.DataGridView1.Rows(i).Cells(5).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 1.03
            Form1.DataGridView1.Rows(i).Cells(6).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 14.7
            Form1.DataGridView1.Rows(i).Cells(7).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 10332.28
            Form1.DataGridView1.Rows(i).Cells(8).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 406
            Form1.DataGridView1.Rows(i).Cells(9).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 1.01
        End If
        If e = 0 Or e = 3 Then
            ' mmHg input row. For example, 760 in column 0 gives 760 * 133.32 = 101323.2 in the Pa
            ' cell, close to the atm row's 101325.
            i = 2
            '毫米汞柱
            Form1.DataGridView1.Rows(i).Cells(2).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 133.32
            Form1.DataGridView1.Rows(i).Cells(3).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.00132
            Form1.DataGridView1.Rows(i).Cells(4).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 1
            Form1.DataGridView1.Rows(i).Cells(5).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.00136
            Form1.DataGridView1.Rows(i).Cells(6).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.0193
            Form1.DataGridView1.Rows(i).Cells(7).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 13.5951
            Form1.DataGridView1.Rows(i).Cells(8).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.535
            Form1.DataGridView1.Rows(i).Cells(9).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.00133
        End If
        If e = 0 Or e = 4 Then
            ' kgf/cm² input row; its diagonal 1 is in cell 5.
            i = 3
            '千克力每平方厘米
            Form1.DataGridView1.Rows(i).Cells(2).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 98 * 1000
            Form1.DataGridView1.Rows(i).Cells(3).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.967
            Form1.DataGridView1.Rows(i).Cells(4).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 735.56
            Form1.DataGridView1.Rows(i).Cells(5).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 1
            Form1.DataGridView1.Rows(i).Cells(6).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 14.2
            ' 1000 * 10 = 10000 mmH2O per kgf/cm².
            Form1.DataGridView1.Rows(i).Cells(7).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 1000 * 10
            Form1.DataGridView1.Rows(i).Cells(8).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 393
            Form1.DataGridView1.Rows(i).Cells(9).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.98
        End If
        If e = 0 Or e = 5 Then
            ' psi input row. For example, 10 in column 0 gives 10 * 6895 = 68950 in the Pa cell
            ' and 10 * 0.069 = 0.69 in the bar cell.
            i = 4
            '磅力每平方英寸
            Form1.DataGridView1.Rows(i).Cells(2).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 6895
            Form1.DataGridView1.Rows(i).Cells(3).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.0681
            Form1.DataGridView1.Rows(i).Cells(4).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 51.715
            Form1.DataGridView1.Rows(i).Cells(5).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.0703
            Form1.DataGridView1.Rows(i).Cells(6).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 1
            Form1.DataGridView1.Rows(i).Cells(7).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 703.08
            Form1.DataGridView1.Rows(i).Cells(8).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 27.6
            Form1.DataGridView1.Rows(i).Cells(9).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.069
        End If
        If e = 0 Or e = 6 Then
            ' mmH2O input row. Here the factor-1 cell is column 7, and 10000 mmH2O gives 10000 *
            ' 0.0001 = 1 in the kgf/cm² cell.
            i = 5
            '毫米水柱
            Form1.DataGridView1.Rows(i).Cells(2).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 9.806
            Form1.DataGridView1.Rows(i).Cells(3).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.0000967
            Form1.DataGridView1.Rows(i).Cells(4).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.0735559
            Form1.DataGridView1.Rows(i).Cells(5).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.0001
            Form1.DataGridView1.Rows(i).Cells(6).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.0014223
            Form1.DataGridView1.Rows(i).Cells(7).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 1
            Form1.DataGridView1.Rows(i).Cells(8).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.0393
            Form1.DataGridView1.Rows(i).Cells(9).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.000098
        End If
        If e = 0 Or e = 7 Then
            ' inH2O input row. For example, 1 in column 0 gives 25.4 in the mmH2O cell and 249.09
            ' in the Pa cell.
            i = 6
            '英吋水柱
            Form1.DataGridView1.Rows(i).Cells(2).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 249.09
            Form1.DataGridView1.Rows(i).Cells(3).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.00246
            Form1.DataGridView1.Rows(i).Cells(4).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 1.87
            Form1.DataGridView1.Rows(i).Cells(5).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.00254
            Form1.DataGridView1.Rows(i).Cells(6).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.0361
            Form1.DataGridView1.Rows(i).Cells(7).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 25.4
            Form1.DataGridView1.Rows(i).Cells(8).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 1
            Form1.DataGridView1.Rows(i).Cells(9).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.00249
        End If
        If e = 0 Or e = 8 Then
            ' bar input row, and the last row touched. Any row after index 7 is never read or
            ' written here.
            i = 7
            '巴
            Form1.DataGridView1.Rows(i).Cells(2).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 100000
            Form1.DataGridView1.Rows(i).Cells(3).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 0.987
            Form1.DataGridView1.Rows(i).Cells(4).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 750.06
            Form1.DataGridView1.Rows(i).Cells(5).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 1.02
            Form1.DataGridView1.Rows(i).Cells(6).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 14.5
            Form1.DataGridView1.Rows(i).Cells(7).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 10197.16
            Form1.DataGridView1.Rows(i).Cells(8).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 401
            Form1.DataGridView1.Rows(i).Cells(9).Value = Form1.DataGridView1.Rows(i).Cells(0).Value * 1
        End If
    End Sub
End Module
