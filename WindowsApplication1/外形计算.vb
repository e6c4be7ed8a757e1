''' <summary>
''' Groups the parameterless routine waixingjisuan under this module.
''' </summary>
Module 外形计算

    Sub waixingjisuan()
    End Sub

End Module
