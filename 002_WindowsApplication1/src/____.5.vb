Module 变量定义
    '包含参数变量定义
    Structure cancanshi
        ''' <summary>
        ''' One collector model. The loader and the saver both move these fields to and from
        ''' facs.wtl one per line in this order, so a new field must be added to both at the same
        ''' place.
        ''' </summary>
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
    ''' <summary>
    ''' Bounds 0 to 100, so at most 101 models. A facs.wtl row count above 101 throws
    ''' IndexOutOfRangeException during loading.
    ''' </summary>
    Public liebiaocanshu(100) As cancanshi
    Public jiagecanshu(30, 30) As cancanshi
    '包含价格计算参数定义
    Structure jiagecanshi
        Dim jgbaohan As Integer
        Dim jgbujian As String
        Dim jgxinghao As String
        Dim jgdanwei As String
        Dim jgchengbenshuliang As Integer
        Dim jgchengbendanjia As Integer
        Dim jgchengbenzongjia As Integer
        Dim jgbaojiashuliang As Integer
        Dim jgbaojiadanjia As Integer
        Dim jgbaojiazongjia As Integer
        Dim jgpinpai As String
        Dim jgbeizhu As String
    End Structure
    ''' <summary>
    ''' First index is the model row, second is that model's price item. Both run 0 to 100.
    ''' </summary>
    Public jiagecanshujisuan(100, 100) As jiagecanshi
    Public jiagecanshujisuan1(100, 100) As jiagecanshi
    '包含通用参数定义
    Public ccqdaihao As String
    Public ccqyishiqinghui As Boolean
    Public ccqdailongxiangduizhijing As Integer
    Public ccqdailongxiangduichangdu As Integer
    Public chaxunfengliang As Boolean
    Public chaxunmianji As Boolean
    Public chaxunpiancha1 As Integer '均值计算修正方法
    Public chaxunpiancha2 As Integer '风粮设计设备数量修正方法
    Public nm As Boolean    '单位名称，False为中文，True为特定要求
    Public danjiadanwei As Integer '价格统一单位，0为元，1为万元
    Public zongjiadanwei As Integer '总价统一单位，0为元，1为万元
    Public xitongzuli As Boolean
    Public jinfengkoufengsu As Boolean
End Module
