' Holds the program's shared state: record layouts declared as structures, plus public
' module-level variables and fixed-size arrays of those records. Module members are shared, so
' every form or routine reads and writes the same single copy, and a value one step stores is what
' the next step sees. Structures are value types, so assigning one variable from another copies
' all of its fields.
Partial Module 变量定义
    ''' <summary>
    ''' Each record keeps three ccqfenglang and three ccqfengsu values. Fields declared with Dim
    ''' inside a Structure are public.
    ''' </summary>
    Public Structure biaozhuncanshu
        Dim ccqxuhao As Integer
        Dim ccqxinghao As String
        Dim ccqfenglang1 As Single
        Dim ccqfenglang2 As Single
        Dim ccqfenglang3 As Single
        Dim ccqfengsu1 As Single
        Dim ccqfengsu2 As Single
        Dim ccqfengsu3 As Single
        Dim ccqguolvmianji As Single

        Dim ccqshangxiangtishuliang As Integer
        Dim ccqlvdaishuliang As Integer
        Dim ccqmianchongfshuliang As Integer
        Dim ccqmianchongfguige As Single

        Dim ccqlvdaizhijing As Integer
        Dim ccqlvdaichangdu As Integer
        Dim ccqdantiaolvdaimianji As Single
        Dim ccqganghao As Integer
        Dim ccqhuidoushul As Integer
        Dim ccqlieshu As Integer
    End Structure
    ''' <summary>
    ''' Unlike biaozhuncanshu, it has one ccqfenglang and one ccqfengsu and no ccqxuhao. It adds
    ''' ccqqinghuifengsu and the fields from ccqhuidouleixing onward, several of which are String,
    ''' so numbers kept there need converting before arithmetic.
    ''' </summary>
    Public Structure jisuancanshu
        Dim ccqxinghao As String
        Dim ccqfenglang As Single
        Dim ccqfengsu As Single
        Dim ccqqinghuifengsu As Single
        Dim ccqguolvmianji As Single

        Dim ccqshangxiangtishuliang As Integer
        Dim ccqlvdaishuliang As Integer
        Dim ccqmianchongfshuliang As Integer
        Dim ccqmianchongfguige As Single

        Dim ccqlvdaizhijing As Integer
        Dim ccqlvdaichangdu As Integer
        Dim ccqdantiaolvdaimianji As Single
        Dim ccqganghao As Integer
        Dim ccqhuidoushul As Integer
        Dim ccqlieshu As Integer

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
    ''' All sixteen fields are Integer and start at 0 in a new instance.
    ''' </summary>
    Public Structure waixingcanshu
        Dim LA As Integer
        Dim N As Integer
        Dim nn As Integer
        Dim RA As Integer
        Dim RB As Integer
        Dim RC As Integer
        Dim RD As Integer
        Dim RE As Integer
        Dim RF As Integer
        Dim RG As Integer
        Dim KA As Integer
        Dim KR As Integer
        Dim TA As Integer
        Dim TB As Integer
        Dim FA As Integer
        Dim FD As Integer

    End Structure
    ''' <summary>
    ''' Each cb field has a bj field with the same suffix, and bjjgbiling is the only one with no
    ''' cost counterpart.
    ''' </summary>
    Public Structure jiagecanshu

        '成本价格
        Dim cbjiagong As Integer
        Dim cbyunshu As Integer
        Dim cbanzhuang As Integer
        Dim cbguanli As Integer
        Dim cbqita As Integer
        Dim cbshuifei As Integer

        '报价价格
        Dim bjjiagong As Integer
        Dim bjyunshu As Integer
        Dim bjanzhuang As Integer
        Dim bjguanli As Integer
        Dim bjqita As Integer
        Dim bjshuifei As Integer

        Dim bjjgbiling As Integer

    End Structure

    Public Structure jiageliebiaocanshu

        Dim jgbaohan As Integer
        Dim jgbujian As String
        Dim jgxinghao As String
        Dim jgdanwei As String
        Dim jgchengbenshuliang As Integer
        ''' <summary>
        ''' Quantities, unit prices and totals are Integer, so an implicitly assigned Double is
        ''' rounded, with halves going to the even number: 2.5 becomes 2 and 3.5 becomes 4.
        ''' </summary>
        Dim jgchengbendanjia As Integer
        Dim jgchengbenzongjia As Integer

        Dim jgbaojiashuliang As Integer
        Dim jgbaojiadanjia As Integer
        Dim jgbaojiazongjia As Integer
        Dim jgpinpai As String
        Dim jgbeizhu As String
        Dim jgchengbfujian As String
        Dim jgbaojfujian As String
    End Structure
    Public ccqdanqiansheji As biaozhuncanshu
    Public ccqjisuan As jisuancanshu
    ''' <summary>
    ''' Array bounds are inclusive, so each of these arrays has 51 elements, indices 0 to 50.
    ''' </summary>
    Public ccqbiaozhuncanshu(50) As biaozhuncanshu
    Public ccqlsbiaozhuncanshu(50) As biaozhuncanshu
    Public ccqbiaozhungeshu As Integer = 0
    Public lsbiaozhun As Integer = 0
    Public kaishi As Boolean = False
    ''' <summary>
    ''' Indices 0 to 19 give 20 records.
    ''' </summary>
    Public liebiaocanshu(19) As jisuancanshu

    ''' <summary>
    ''' Dimensions of 30, 31 and 31 give 28,830 strings, each Nothing until assigned.
    ''' </summary>
    Public gzbmingcheng(29, 30, 30) As String


    Public jiagecanshushuju As jiageliebiaocanshu
    Public jiagecanshushezhi As jiagecanshu
    ''' <summary>
    ''' Thirty by 101 gives 3,030 records, with zeroed numbers and Nothing strings, created when the
    ''' module is first used.
    ''' </summary>
    Public jiagecanshujisuan(29, 100) As jiageliebiaocanshu
    ''' <summary>
    ''' Forty-seven ascending values at indices 0 to 46. Whole-number literals box as Integer and
    ''' the rest as Double, so the elements differ in type.
    ''' </summary>
    Public fengjigonglv() As Object = {0.75, 1.1, 1.5, 2.2, 3, 4, 5.5, 7.5, 11, 15, 18.5, 22, 30, 37, 45, 55, 75, 90, 110, _
                                        132, 160, 185, 200, 220, 250, 280, 315, 355, 400, 450, 500, 560, 630, 710, 800, 900, 1000, 1120, _
                                        1250, 1400, 1600, 1800, 2000, 2240, 2500, 2800, 3150}
    Public ccqdaihao As String


    Public ccqyishiqinghui As Boolean
    Public ccqdailongxiangduizhijing As Integer
    Public ccqdailongxiangduichangdu As Integer
    Public shouquan As Boolean
    Public cbzhongliang As Double
    Public bjzhongliang As Double
    Public cbbjhj As Double
    Public bjbjhj As Double
    Public cbhj As Double
    Public bjhj As Double
    Public chaxunfengliang As Integer
    Public nm As String    '单位名称，False为中文，True为特定要求

    Public chaxunmianji As Double
    Public chaxunpiancha1 As Double '均值计算修正方法
    Public chaxunpiancha2 As Double '风粮设计设备数量修正方法
    Public danjiadanwei As Integer '价格统一单位，0为元，1为万元
    Public zongjiadanwei As Integer '总价统一单位，0为元，1为万元


    Public xitongzuli As Integer
    Public jinfengkoufengsu As Integer
    Public xitonggonglv As Double
    Public chufengkouzhijin As Integer
    Public wx As waixingcanshu

    Public gzbgeshu As Integer
    ''' <summary>
    ''' Both Process objects are only constructed here, and no process runs until Start is called on
    ''' them.
    ''' </summary>
    Public proc As New Process()
    Public proc1 As New Process()
    ''' <summary>
    ''' These hold 21 and 4 elements, because the declared numbers are upper bounds.
    ''' </summary>
    Public wxliebiao(20) As waixingcanshu
    Public wxck(3) As waixingcanshu
End Module
