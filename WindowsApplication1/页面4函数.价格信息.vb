''' <summary>
''' Builds a multi-line price summary for a dust collector from totals computed elsewhere, which
''' must be ready beforehand, and writes it into Form1.TextBox41.
''' </summary>
Module 页面4函数
    Public Sub jiagexinxi()

        Dim xinxi As String
        xinxi = "除尘器型号：" & ccqjisuan.ccqxinghao & vbCrLf
        xinxi = xinxi & "过滤面积" & Int(ccqjisuan.ccqguolvmianji) & " ㎡" & vbCrLf

        xinxi = xinxi & vbCrLf
        xinxi = xinxi & "成本预估重量：" & cbzhongliang & " t" & vbCrLf
        xinxi = xinxi & "报价预估重量：" & bjzhongliang & " t" & vbCrLf
        xinxi = xinxi & vbCrLf
        xinxi = xinxi & "本体部件成本价：" & cbbjhj & " 元" & vbCrLf
        ' Int floors the per-area value, e.g. 50000 yuan over 333 ㎡ shows 150.
        xinxi = xinxi & "折合：" & Int(cbbjhj / ccqjisuan.ccqguolvmianji) & " 元/㎡" & vbCrLf
        xinxi = xinxi & vbCrLf
        xinxi = xinxi & "总成本价格：" & cbhj & " 元" & vbCrLf
        xinxi = xinxi & "折合：" & Int(cbhj / ccqjisuan.ccqguolvmianji) & " 元/㎡" & vbCrLf
        xinxi = xinxi & vbCrLf
        xinxi = xinxi & "本体部件报价：" & Int(bjbjhj) & " 元" & vbCrLf
        xinxi = xinxi & "折合：" & Int(bjbjhj / ccqjisuan.ccqguolvmianji) & " 元/㎡" & vbCrLf
        xinxi = xinxi & vbCrLf
        xinxi = xinxi & "总报价：" & Int(bjhj) & " 元" & vbCrLf
        xinxi = xinxi & "折合：" & Int(bjhj / ccqjisuan.ccqguolvmianji) & " 元/㎡" & vbCrLf
        xinxi = xinxi & vbCrLf
        ' Subtraction binds tighter than &, so the floored quote minus the unfloored cost is
        ' computed before being appended.
        xinxi = xinxi & "利润：" & Int(bjhj) - cbhj & " 元" & vbCrLf
        ' Margin is measured against the quote, e.g. quote 120000 and cost 90000 give 25.0.
        xinxi = xinxi & "利润率：" & Format((bjhj - cbhj) / bjhj * 100, "0.0") & " %"
        Form1.TextBox41.Text = xinxi

    End Sub

End Module
