Imports Calculator = WindowsApplication1

''' <summary>Starts the design calculator's Form1 as the program does, with its notice answered.</summary>
Public Module DesignCalculator
    Public ReadOnly Property Folder As String
        Get
            Return Application.StartupPath
        End Get
    End Property

    ''' <summary>
    ''' A fresh start: the previous window closed, the shared values a new process begins with,
    ''' and (unless kept) no settings or design files from an earlier test.
    ''' </summary>
    Public Function Start(Optional keepFiles As Boolean = False) As Calculator.Form1
        Dim form As Calculator.Form1 = Nothing
        Ui.Run(Sub()
                   If Calculator.My.MyProject.Forms.Form1 IsNot Nothing Then Calculator.My.MyProject.Forms.Form1.Dispose()
                   If Not keepFiles Then
                       For Each name In {"tyset.wtl", "jgset.wtl", "facs.wtl"}
                           File.Delete(Path.Combine(Folder, name))
                       Next
                   End If
                   ' The shared values start empty, as in a new process (the arrays are refilled).
                   For Each field In GetType(Calculator.变量定义).GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static)
                       If Not field.FieldType.IsArray AndAlso field.FieldType IsNot GetType(Process) Then
                           field.SetValue(Nothing, If(field.FieldType.IsValueType, Activator.CreateInstance(field.FieldType), Nothing))
                       End If
                   Next
                   Ui.Shown.Clear()
                   form = Calculator.My.MyProject.Forms.Form1
                   form.Show()
               End Sub)
        Return form
    End Function

    ''' <summary>Double-clicks a row of 样本选型: the design goes to 参数计算 and is priced.</summary>
    Public Sub ChooseStandardModel(form As Calculator.Form1, row As Integer)
        Ui.Run(Sub()
                   form.DataGridView2.CurrentCell = form.DataGridView2.Rows(row).Cells(1)
                   Ui.Raise(form.DataGridView2, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, row))
               End Sub)
    End Sub

    ''' <summary>A grid cell's value as text.</summary>
    Public Function Cell(grid As DataGridView, row As Integer, column As Integer) As String
        Return CStr(grid.Rows(row).Cells(column).Value)
    End Function

    Public Function Lines(report As String) As String()
        Return report.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>Types into a box as a user does: the box has the focus.</summary>
    Public Sub Type(box As TextBox, text As String)
        box.FindForm().Activate()
        box.Focus()
        box.Text = text
    End Sub
End Module
