''' <summary>
''' Shows eight pressure units as grid rows, each with a value in column 0 and its unit name in
''' column 1, and calls huansuan1 with a row number after load and after each edit. ResizeBegin and
''' ResizeEnd share array a to keep columns 2 through 9 at the same share of the form width, and a
''' checkbox sets always-on-top.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each row starts at value 1.
        DataGridView1.RowCount = 8
        Dim i As Integer
        For i = 0 To 7
            DataGridView1.Rows(i).Cells(0).Value = 1
        Next
        DataGridView1.Rows(0).Cells(1).Value = "Pa（N/m2）"
        DataGridView1.Rows(1).Cells(1).Value = "atm"
        DataGridView1.Rows(2).Cells(1).Value = "mmHg"
        DataGridView1.Rows(3).Cells(1).Value = "Kg·f/cm2"
        DataGridView1.Rows(4).Cells(1).Value = "PSI（lb/in2）"
        DataGridView1.Rows(5).Cells(1).Value = "mmH2O"
        DataGridView1.Rows(6).Cells(1).Value = "inH2O"
        DataGridView1.Rows(7).Cells(1).Value = "bar"
        ' Load passes 0, while edits pass the row index plus one, so editing row 0 passes 1.
        Call huansuan1(0)
    End Sub

    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        If DataGridView1.CurrentCell.RowIndex <> -1 Then
            ' huansuan1 needs a number in column 0: cleared or other text counts as 0.
            Dim input = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(0)
            ' Val reads leading digits, so "12abc" becomes 12.
            If Not IsNumeric(input.Value) Then input.Value = Val("" & input.Value)
            Call huansuan1(DataGridView1.CurrentCell.RowIndex + 1)
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://www.company.example/")
    End Sub

    Private Sub Form1_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        For i = 0 To 7
            ' ResizeEnd reapplies these fractions, so it relies on ResizeBegin having filled a
            ' first.
            a(i) = DataGridView1.Columns(i + 2).Width / (Me.Width - 150)
        Next
    End Sub

    Private Sub Form1_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        For i = 0 To 7
            DataGridView1.Columns(i + 2).Width = a(i) * (Me.Width - 150)
        Next
    End Sub

    Private Sub CheckBox1_Click(sender As Object, e As EventArgs) Handles CheckBox1.Click
        Me.TopMost = CheckBox1.Checked
    End Sub
End Class
