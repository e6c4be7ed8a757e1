' Loads and saves facs.wtl in the application's startup folder as plain text with one value per
' line. jisuancanshuduqu reads a row count, then for each row 23 parameter lines, a price-item
' count and that many 12-line price records, filling DataGridView3 on Form1 as it goes.
' jisuancanbaocun writes the same sequence back. The two routines must keep the same fields in the
' same order for a saved file to load again.
Imports System.IO

Module 菜单函数
    ''' <summary>
    ''' A missing file, a file that ends early or a line that CInt, CSng or CBool cannot convert
    ''' throws part way through, leaving the grid partially filled.
    ''' </summary>
    Public Sub jisuancanshuduqu()
        '计算参数读取
        Dim fs As FileStream
        Dim j1, j2, j4, hangshu1 As Integer
        fs = New FileStream(Application.StartupPath & "\facs.wtl", FileMode.Open, FileAccess.Read)
        Dim fsin As StreamReader = New StreamReader(fs)
        hangshu1 = 0
        j4 = 0
        j1 = 0
        j2 = 0
        ' The first line is the row count. It sizes DataGridView3 before any row is filled, so
        ' Rows(j1) exists for every j1 below. A count of 0 skips the loop.
        hangshu1 = CInt(fsin.ReadLine)

        Form1.DataGridView3.RowCount = hangshu1
        For j1 = 0 To hangshu1 - 1
            ' CSng and CInt parse with the current culture, and the save routine writes numbers
            ' with it too, so decimal values read back correctly under the culture the file was
            ' written in.
            liebiaocanshu(j1).ccqxinghao = fsin.ReadLine
            liebiaocanshu(j1).ccqfenglang = CSng(fsin.ReadLine)
            liebiaocanshu(j1).ccqlvdaizhijing = CInt(fsin.ReadLine)
            liebiaocanshu(j1).ccqlvdaichangdu = CInt(fsin.ReadLine)
            liebiaocanshu(j1).ccqdantiaolvdaimianji = CSng(fsin.ReadLine)
            liebiaocanshu(j1).ccqshangxiangtishuliang = CInt(fsin.ReadLine)
            liebiaocanshu(j1).ccqlvdaishuliang = CInt(fsin.ReadLine)
            liebiaocanshu(j1).ccqlieshu = CInt(fsin.ReadLine)
            liebiaocanshu(j1).ccqguolvmianji = CSng(fsin.ReadLine)
            liebiaocanshu(j1).ccqfengsu = CSng(fsin.ReadLine)

            liebiaocanshu(j1).ccqmianchongfshuliang = CInt(fsin.ReadLine)
            liebiaocanshu(j1).ccqmianchongfguige = CSng(fsin.ReadLine)
            liebiaocanshu(j1).ccqganghao = CInt(fsin.ReadLine)
            liebiaocanshu(j1).ccqhuidoushul = CInt(fsin.ReadLine)
            liebiaocanshu(j1).ccqhuidouleixing = CBool(fsin.ReadLine)
            liebiaocanshu(j1).ccqyali = CInt(fsin.ReadLine)
            liebiaocanshu(j1).ccqnaiyadengji = CInt(fsin.ReadLine)
            liebiaocanshu(j1).ccqqinghuiyali = CSng(fsin.ReadLine)

            liebiaocanshu(j1).ccqlvliaoguige = fsin.ReadLine
            liebiaocanshu(j1).ccqjinkouwendu = fsin.ReadLine
            liebiaocanshu(j1).ccqjinkounongdu = fsin.ReadLine
            liebiaocanshu(j1).ccqchukounongdu = fsin.ReadLine
            liebiaocanshu(j1).ccqloufeng = fsin.ReadLine

            With Form1.DataGridView3
                .Rows(j1).Cells(0).Value = j1 + 1
                .Rows(j1).Cells(1).Value = liebiaocanshu(j1).ccqxinghao
                .Rows(j1).Cells(2).Value = liebiaocanshu(j1).ccqfenglang
                ' Shown with two decimals, e.g. 1.5 becomes "1.50".
                .Rows(j1).Cells(3).Value = Format(liebiaocanshu(j1).ccqfengsu, "0.00")
                ' Int drops the fraction, e.g. 35.8 shows as 35.
                .Rows(j1).Cells(4).Value = Int(liebiaocanshu(j1).ccqguolvmianji)
                ' Diameter and length are joined as φ130×6000 for 130 and 6000.
                .Rows(j1).Cells(5).Value = "φ" & liebiaocanshu(j1).ccqlvdaizhijing & "×" & liebiaocanshu(j1).ccqlvdaichangdu
                ' Column 6 is ccqlieshu times ccqshangxiangtishuliang, e.g. 4 × 3 = 12. Column 7
                ' multiplies that by ccqmianchongfshuliang, e.g. 12 × 10 = 120.
                .Rows(j1).Cells(6).Value = liebiaocanshu(j1).ccqlieshu * liebiaocanshu(j1).ccqshangxiangtishuliang
                .Rows(j1).Cells(7).Value = liebiaocanshu(j1).ccqmianchongfshuliang * liebiaocanshu(j1).ccqlieshu * liebiaocanshu(j1).ccqshangxiangtishuliang
                .Rows(j1).Cells(8).Value = liebiaocanshu(j1).ccqmianchongfguige
            End With

            ' Each row is followed by its own price-item count. j2 restarts at 0, so that row's
            ' records occupy jiagecanshujisuan(j1, 0) to (j1, j4 - 1).
            j4 = CInt(fsin.ReadLine)
            For j2 = 0 To j4 - 1
                jiagecanshujisuan(j1, j2).jgbaohan = CInt(fsin.ReadLine)
                jiagecanshujisuan(j1, j2).jgbujian = fsin.ReadLine
                jiagecanshujisuan(j1, j2).jgxinghao = fsin.ReadLine
                jiagecanshujisuan(j1, j2).jgdanwei = fsin.ReadLine
                jiagecanshujisuan(j1, j2).jgchengbenshuliang = CInt(fsin.ReadLine)
                jiagecanshujisuan(j1, j2).jgchengbendanjia = CInt(fsin.ReadLine)
                jiagecanshujisuan(j1, j2).jgchengbenzongjia = CInt(fsin.ReadLine)
                jiagecanshujisuan(j1, j2).jgbaojiashuliang = CInt(fsin.ReadLine)
                jiagecanshujisuan(j1, j2).jgbaojiadanjia = CInt(fsin.ReadLine)
                jiagecanshujisuan(j1, j2).jgbaojiazongjia = CInt(fsin.ReadLine)
                jiagecanshujisuan(j1, j2).jgpinpai = fsin.ReadLine
                jiagecanshujisuan(j1, j2).jgbeizhu = fsin.ReadLine
            Next
        Next
        ' Closing the reader also closes the underlying FileStream.
        fsin.Close()

    End Sub

    ''' <summary>
    ''' FileMode.Create truncates any existing facs.wtl, so the whole file is rewritten in the
    ''' layout jisuancanshuduqu expects.
    ''' </summary>
    Public Sub jisuancanbaocun()
        '计算参数保存
        Dim fs As FileStream
        Dim j1, j2, hangshu1 As Integer
        fs = New FileStream(Application.StartupPath & "\facs.wtl", FileMode.Create, FileAccess.Write)

        Dim fsout As StreamWriter = New StreamWriter(fs)
        hangshu1 = 0
        j1 = 0
        j2 = 0
        ' The row count comes from DataGridView3, so liebiaocanshu needs an entry for every row in
        ' that grid.
        hangshu1 = Form1.DataGridView3.RowCount
        fsout.WriteLine(Form1.DataGridView3.RowCount)
        For j1 = 0 To hangshu1 - 1
            fsout.WriteLine(liebiaocanshu(j1).ccqxinghao)
            fsout.WriteLine(liebiaocanshu(j1).ccqfenglang)
            fsout.WriteLine(liebiaocanshu(j1).ccqlvdaizhijing)
            fsout.WriteLine(liebiaocanshu(j1).ccqlvdaichangdu)
            fsout.WriteLine(liebiaocanshu(j1).ccqdantiaolvdaimianji)
            fsout.WriteLine(liebiaocanshu(j1).ccqshangxiangtishuliang)
            fsout.WriteLine(liebiaocanshu(j1).ccqlvdaishuliang)
            fsout.WriteLine(liebiaocanshu(j1).ccqlieshu)
            fsout.WriteLine(liebiaocanshu(j1).ccqguolvmianji)
            fsout.WriteLine(liebiaocanshu(j1).ccqfengsu)

            fsout.WriteLine(liebiaocanshu(j1).ccqmianchongfshuliang)
            fsout.WriteLine(liebiaocanshu(j1).ccqmianchongfguige)
            fsout.WriteLine(liebiaocanshu(j1).ccqganghao)
            fsout.WriteLine(liebiaocanshu(j1).ccqhuidoushul)
            ' The Boolean is written as True or False, which CBool accepts on load.
            fsout.WriteLine(liebiaocanshu(j1).ccqhuidouleixing)
            fsout.WriteLine(liebiaocanshu(j1).ccqyali)
            fsout.WriteLine(liebiaocanshu(j1).ccqnaiyadengji)
            fsout.WriteLine(liebiaocanshu(j1).ccqqinghuiyali)
            fsout.WriteLine(liebiaocanshu(j1).ccqlvliaoguige)
            fsout.WriteLine(liebiaocanshu(j1).ccqjinkouwendu)
            fsout.WriteLine(liebiaocanshu(j1).ccqjinkounongdu)
            fsout.WriteLine(liebiaocanshu(j1).ccqchukounongdu)
            fsout.WriteLine(liebiaocanshu(j1).ccqloufeng)

            ' Every row is saved with DataGridView4's current row count rather than a per-row
            ' count. Each row therefore gets the same number of price records, and the loader
            ' reads exactly that many back for each row.
            fsout.WriteLine(Form1.DataGridView4.RowCount)

            For j2 = 0 To Form1.DataGridView4.RowCount - 1
                fsout.WriteLine(jiagecanshujisuan(j1, j2).jgbaohan)
                fsout.WriteLine(jiagecanshujisuan(j1, j2).jgbujian)
                fsout.WriteLine(jiagecanshujisuan(j1, j2).jgxinghao)
                fsout.WriteLine(jiagecanshujisuan(j1, j2).jgdanwei)
                fsout.WriteLine(jiagecanshujisuan(j1, j2).jgchengbenshuliang)
                fsout.WriteLine(jiagecanshujisuan(j1, j2).jgchengbendanjia)
                fsout.WriteLine(jiagecanshujisuan(j1, j2).jgchengbenzongjia)
                fsout.WriteLine(jiagecanshujisuan(j1, j2).jgbaojiashuliang)
                fsout.WriteLine(jiagecanshujisuan(j1, j2).jgbaojiadanjia)
                fsout.WriteLine(jiagecanshujisuan(j1, j2).jgbaojiazongjia)
                fsout.WriteLine(jiagecanshujisuan(j1, j2).jgpinpai)
                fsout.WriteLine(jiagecanshujisuan(j1, j2).jgbeizhu)
            Next
        Next
        ' Closing flushes the buffered text to disk. Without it the file can be left incomplete.
        fsout.Close()
    End Sub
End Module
