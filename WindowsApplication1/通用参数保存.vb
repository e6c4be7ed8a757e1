' Writes the general settings to tyset.wtl in the startup folder, one value per line, replacing
' any existing file. The thirteen values go out in a fixed order that any reader of this file must
' follow.
Imports System.IO

Module 通用参数保存

    Public Sub tongyongcanshubaocun()
        '通用参数保存文件写入
        Dim fs As FileStream
        fs = New FileStream(Application.StartupPath & "\tyset.wtl", FileMode.Create, FileAccess.Write)
        Dim fsout As StreamWriter = New StreamWriter(fs)
        fsout.WriteLine(ccqdaihao)
        fsout.WriteLine(ccqyishiqinghui)
        fsout.WriteLine(ccqdailongxiangduizhijing)
        fsout.WriteLine(ccqdailongxiangduichangdu)
        fsout.WriteLine(chaxunfengliang)
        fsout.WriteLine(chaxunmianji)
        fsout.WriteLine(chaxunpiancha1)
        fsout.WriteLine(chaxunpiancha2)
        fsout.WriteLine(nm)
        fsout.WriteLine(danjiadanwei)
        fsout.WriteLine(zongjiadanwei)
        fsout.WriteLine(xitongzuli)
        fsout.WriteLine(jinfengkoufengsu)
        fsout.Close()
    End Sub
End Module
