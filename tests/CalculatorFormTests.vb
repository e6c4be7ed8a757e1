Imports Calculator = WindowsApplication1

Public Class CalculatorFormTests
    <Fact>
    Public Sub Form1_is_created_with_its_controls()
        Ui.Run(Sub()
                   Using form As New Calculator.Form1()
                       Assert.Equal(5, form.TabControl1.TabPages.Count)
                       Assert.Equal(13, form.DataGridView4.ColumnCount)
                       Assert.Same(form.TabPage4, form.TabControl1.TabPages(3))
                       Assert.NotNull(form.MenuStrip1)
                       Assert.Contains(form.Button1, form.GroupBox1.Controls.Cast(Of Control))
                   End Using
               End Sub)
    End Sub
End Class
