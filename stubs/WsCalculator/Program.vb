' Stand-in for the airflow calculator (tool\Ws calculator.exe) that this repository lacks: it only
' opens a plain window with the program's name.
Module Program
    Sub Main()
        Application.Run(New Form With {.Text = "风量换算工具 (stand-in)", .Width = 400, .Height = 200})
    End Sub
End Module
