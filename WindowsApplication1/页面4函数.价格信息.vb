Module 页面4函数
    Public Sub jiagexinxi()

        Dim aaa As String
        aaa = "除尘器型号：" & ccqjisuan.ccqxinghao & vbCrLf
        aaa = aaa & "过滤面积" & Int(ccqjisuan.ccqguolvmianji) & " ㎡" & vbCrLf

        aaa = aaa & vbCrLf
        aaa = aaa & "成本预估重量：" & cbzhongliang & " t" & vbCrLf
        aaa = aaa & "报价预估重量：" & bjzhongliang & " t" & vbCrLf
        aaa = aaa & vbCrLf
        aaa = aaa & "本体部件成本价：" & cbbjhj & " 元" & vbCrLf
        ' Int drops the fraction rather than rounding, so 50000 元 over 120 ㎡ shows 416 元/㎡.
        aaa = aaa & "折合：" & Int(cbbjhj / ccqjisuan.ccqguolvmianji) & " 元/㎡" & vbCrLf
        aaa = aaa & vbCrLf
        aaa = aaa & "总成本价格：" & cbhj & " 元" & vbCrLf
        aaa = aaa & "折合：" & Int(cbhj / ccqjisuan.ccqguolvmianji) & " 元/㎡" & vbCrLf
        aaa = aaa & vbCrLf
        aaa = aaa & "本体部件报价：" & Int(bjbjhj) & " 元" & vbCrLf
        aaa = aaa & "折合：" & Int(bjbjhj / ccqjisuan.ccqguolvmianji) & " 元/㎡" & vbCrLf
        aaa = aaa & vbCrLf
        aaa = aaa & "总报价：" & Int(bjhj) & " 元" & vbCrLf
        aaa = aaa & "折合：" & Int(bjhj / ccqjisuan.ccqguolvmianji) & " 元/㎡" & vbCrLf
        aaa = aaa & vbCrLf
        ' & binds looser than -, so the subtraction is done before concatenation.
        aaa = aaa & "利润：" & Int(bjhj) - cbhj & " 元" & vbCrLf
        ' Margin is taken against the quote, not the cost: quote 100000, cost 80000 gives 20.0 %.
        aaa = aaa & "利润率：" & Format((bjhj - cbhj) / bjhj * 100, "0.0") & " %"
        Form1.TextBox41.Text = aaa

    End Sub

End Module
