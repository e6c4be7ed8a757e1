' Declares two record structures whose fields match, name for name, those that the facs.wtl load
' and save routines read and write one per line. It also declares a module-level table of price
' records.
Partial Module 变量定义
    '包含参数变量定义
    Structure cancanshi
        Dim ccqxinghao As String
        Dim ccqfenglang As Single
        Dim ccqlvdaizhijing As Integer
        Dim ccqlvdaichangdu As Integer
        Dim ccqdantiaolvdaimianji As Single
        Dim ccqshangxiangtishuliang As Integer
        Dim ccqlvdaishuliang As Integer
        Dim ccqlieshu As Integer
        Dim ccqguolvmianji As Single
        Dim ccqfengsu As Single
        Dim ccqmianchongfshuliang As Integer
        Dim ccqmianchongfguige As Single
        Dim ccqganghao As Integer
        Dim ccqhuidoushul As Integer
        ''' <summary>
        ''' This is the only Boolean field. It is stored as the text True or False and parsed back
        ''' with CBool.
        ''' </summary>
        Dim ccqhuidouleixing As Boolean
        Dim ccqyali As Integer
        Dim ccqnaiyadengji As Integer
        Dim ccqqinghuiyali As Single
        Dim ccqlvliaoguige As String
        Dim ccqjinkouwendu As String
        Dim ccqjinkounongdu As String
        Dim ccqchukounongdu As String
        Dim ccqloufeng As String
    End Structure
    '包含价格计算参数定义
    Structure jiagecanshi
        Dim jgbaohan As Integer
        Dim jgbujian As String
        Dim jgxinghao As String
        Dim jgdanwei As String
        Dim jgchengbenshuliang As Integer
        ''' <summary>
        ''' Prices and totals are Integer, so CInt on load rounds any fractional value in the file.
        ''' </summary>
        Dim jgchengbendanjia As Integer
        Dim jgchengbenzongjia As Integer
        Dim jgbaojiashuliang As Integer
        Dim jgbaojiadanjia As Integer
        Dim jgbaojiazongjia As Integer
        Dim jgpinpai As String
        Dim jgbeizhu As String
    End Structure
    ''' <summary>
    ''' Upper bounds of 100 give indices 0 to 100 in each dimension, which is 101 by 101 entries.
    ''' </summary>
    Public jiagecanshujisuan1(100, 100) As jiagecanshi
End Module
