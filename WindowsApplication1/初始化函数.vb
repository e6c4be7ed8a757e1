Module 初始化函数
    Public Sub chushihua()
        ' item is an Object because it serves first as a numeric loop counter and later as a
        ' worksheet in For Each.
        Dim item, adoConn As Object
        Dim xlapp As Object

        ' These WMI objects are late-bound through Object. objItem is later reused to hold
        ' registry keys during the Office search.
        Dim objWMIService, colItems As Object
        Dim objItem As Object
        Dim dise As String
        dise = "."

        ' The "." means the local computer.
        objWMIService = CreateObject("WbemScripting.SWbemLocator").ConnectServer(dise, "root\cimv2")
        colItems = objWMIService.ExecQuery("Select * from Win32_ComputerSystem")
        ' Each returned instance overwrites shouquan, so if more than one came back the last one
        ' would decide the flag.
        For Each objItem In colItems
            ' Only a machine reporting the expected domain sets the licence flag, and any other
            ' domain clears it.
            If objItem.Domain = "EXAMPLECORP" Then
                shouquan = True
            Else
                shouquan = False
            End If
        Next
        Dim nian As Integer
        ' Takes the first four characters of the long-date text and converts them to Integer. This
        ' gives the year only when the current culture's long date begins with a four-digit year.
        ' No error handler is active yet, so text that won't convert raises an exception out of
        ' this Sub.
        nian = Microsoft.VisualBasic.Left(Format(Now(), "Long Date"), 4)
        ' This test runs after the WMI loop, so a year past the cutoff clears shouquan even on a
        ' machine in the expected domain.
        If nian > 2018 Then
            shouquan = False
            MsgBox("授权使用日期到，程序部分将限制使用！", MsgBoxStyle.OkOnly, "请检查授权是否正确")
        End If


        Dim name As String
        ' k is reused as a flag by each probe below: it starts at 1 and any recognized version
        ' sets it to 0. In the sheet loop further down it becomes the running index of the table
        ' sheets.
        Dim k, j, zm As Integer
        Dim adoRs As Object
        k = 1
        Dim reg As Microsoft.Win32.RegistryKey '建立参阅
        Dim sRK As Microsoft.Win32.RegistryKey '注册表对象
        reg = Microsoft.Win32.Registry.LocalMachine
        ' OpenSubKey with False opens the key read-only and returns Nothing when the key doesn't
        ' exist. In that case the whole scan is skipped and k stays 1.
        sRK = reg.OpenSubKey("software\Autodesk\AutoCAD\", False)
        If Not sRK Is Nothing Then
            For j = 0 To sRK.SubKeyCount - 1
                ' name is reset on each pass so that a subkey not starting with R matches none of
                ' the branches below.
                name = ""
                If Microsoft.VisualBasic.Left(sRK.GetSubKeyNames(j), 1) = "R" Then
                    ' nm, a module-level variable, receives every R-prefixed subkey name,
                    ' recognized or not. It ends up holding the last one in the order
                    ' GetSubKeyNames returns, and the label test after the loop reads it.
                    nm = sRK.GetSubKeyNames(j)
                    name = sRK.GetSubKeyNames(j)
                End If
                ' R16.0 selects AutoCad2004ToolStripMenuItem, and each later name selects the next
                ' item, up to R20.0 for AutoCad2015ToolStripMenuItem. Each branch unchecks the
                ' other version items it lists, then shows and checks its own. Visible is only
                ' ever set to True, so every recognized release found stays visible.
                If name = "R16.0" Then
                    k = 0
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2004ToolStripMenuItem.Visible = True
                    Form1.AutoCad2004ToolStripMenuItem.Checked = True
                End If
                If name = "R16.1" Then
                    k = 0
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Visible = True
                    Form1.AutoCad2005ToolStripMenuItem.Checked = True
                End If
                If name = "R16.2" Then
                    k = 0
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Visible = True
                    Form1.AutoCad2006ToolStripMenuItem.Checked = True
                End If
                If name = "R17.0" Then
                    k = 0
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Visible = True
                    Form1.AutoCad2007ToolStripMenuItem.Checked = True
                End If
                If name = "R17.1" Then
                    k = 0
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Visible = True
                    Form1.AutoCad2008ToolStripMenuItem.Checked = True
                End If
                If name = "R17.2" Then
                    k = 0
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Visible = True
                    Form1.AutoCad2009ToolStripMenuItem.Checked = True
                End If
                If name = "R18.0" Then
                    k = 0
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Visible = True
                    Form1.AutoCad2010ToolStripMenuItem.Checked = True
                End If
                If name = "R18.1" Then
                    k = 0
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Visible = True
                    Form1.AutoCad2011ToolStripMenuItem.Checked = True
                End If
                If name = "R18.2" Then
                    k = 0
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Visible = True
                    Form1.AutoCad2012ToolStripMenuItem.Checked = True
                End If
                If name = "R19.0" Then
                    k = 0
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Visible = True
                    Form1.AutoCad2013ToolStripMenuItem.Checked = True
                End If
                If name = "R19.1" Then
                    k = 0
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Visible = True
                    Form1.AutoCad2014ToolStripMenuItem.Checked = True
                End If
                If name = "R20.0" Then
                    k = 0
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Visible = True
                    Form1.AutoCad2015ToolStripMenuItem.Checked = True
                End If
            Next
        End If
        ' nm is non-empty whenever an R-prefixed subkey was found, so with the key present any
        ' such subkey gives 可用. 不适用 needs both an empty nm and no recognized release.
        If nm = "" And k = 1 Then
            ' The text is appended to the label's current text rather than replacing it.
            Form1.Label56.Text = Form1.Label56.Text + "AutoCad(不适用)|"
        Else
            Form1.Label56.Text = Form1.Label56.Text + "AutoCad(可用)"
        End If

        k = 1
        Dim sch As String
        sch = ""
        ' Same probe for a second product key. k was reset to 1 first so the CAD result doesn't
        ' carry over.
        sRK = reg.OpenSubKey("software\TianHe\PCCAD", False)
        If Not sRK Is Nothing Then
            For j = 0 To sRK.SubKeyCount - 1
                sch = ""
                ' Registry subkey names are never empty, so sch takes each subkey name in turn.
                If sRK.GetSubKeyNames(j) <> "" Then
                    sch = sRK.GetSubKeyNames(j)
                End If
                ' Any of the listed version names marks the product as recognized.
                If sch = "10.0" Then
                    k = 0
                End If
                If sch = "11.0" Then
                    k = 0

                End If
                If sch = "11.1" Then
                    k = 0
                End If
                If sch = "11.2" Then
                    k = 0
                End If
                If sch = "12.0" Then
                    k = 0
                End If
                If sch = "12.1" Then
                    k = 0
                End If
                If sch = "13.0" Then
                    k = 0
                End If
                If sch = "13.1" Then
                    k = 0
                End If
                If sch = "14.0" Then
                    k = 0
                End If
                If sch = "14.2" Then
                    k = 0
                End If
                If sch = "15.0" Then
                    k = 0
                End If
            Next
        End If
        ' sch keeps only the last subkey name visited, so this reads 不适用 only when the key is
        ' missing or has no subkeys. Any subkey at all gives 可用.
        If sch = "" And k = 1 Then
            Form1.Label8.Text = Form1.Label8.Text + "PCCAD(不适用)|"
        Else
            Form1.Label8.Text = Form1.Label8.Text + "PCCAD(可用)"
        End If

        k = 1
        ' officeVersion holds a version subkey name such as "14.0" converted to Double, and 0
        ' means no version has been found yet.
        Dim officeVersion As Double
        officeVersion = 0
        sRK = reg.OpenSubKey("software\Microsoft\Office\", False)
        ' Walks the Office version subkeys in the order GetSubKeyNames returns and stops at the
        ' first one that has an Excel\InstallRoot subkey.
        For j = 0 To sRK.SubKeyCount - 1
            objItem = reg.OpenSubKey("software\Microsoft\Office\" & sRK.GetSubKeyNames(j) & "\Excel\InstallRoot", False)
            If objItem Is Nothing = False Then
                ' The implicit conversion turns a name like "14.0" into 14.0. Only names that
                ' passed the InstallRoot test reach this line.
                officeVersion = sRK.GetSubKeyNames(j)
                Exit For
            End If
        Next

        ' Only the listed versions count as usable. For example, a found "16.0" becomes 16,
        ' matches no branch, leaves k at 1 and produces 不适用 below.
        If officeVersion = 8.0 Then
            k = 0
        End If
        If officeVersion = 9.0 Then
            k = 0
        End If
        If officeVersion = 10.0 Then
            k = 0
        End If
        If officeVersion = 11.0 Then
            k = 0
        End If
        If officeVersion = 12.0 Then
            k = 0
        End If
        If officeVersion = 14.0 Then
            k = 0
        End If
        If officeVersion = 15.0 Then
            k = 0
        End If

        ' 不适用 means either no Excel key was found or its version isn't one of those listed above.
        If officeVersion = 0 Or k = 1 Then
            Form1.Label55.Text = Form1.Label55.Text + "Excel(不适用)|"
        Else
            Form1.Label55.Text = Form1.Label55.Text + "Excel(可用)"
        End If

        ' k is reset, but officeVersion keeps the Excel result. When Excel was found, Word is judged
        ' by the Excel version, and the Word search runs only when officeVersion is 0.
        k = 1
        If officeVersion = 0 Then
            For j = 0 To sRK.SubKeyCount - 1
                ' The Word search only checks that a Word subkey exists under the version key,
                ' without the InstallRoot test used for Excel.
                objItem = reg.OpenSubKey("software\Microsoft\Office\" & sRK.GetSubKeyNames(j) & "\Word", False)
                If objItem Is Nothing = False Then
                    officeVersion = sRK.GetSubKeyNames(j)
                    Exit For
                End If
            Next
        End If

        If officeVersion = 8.0 Then
            k = 0
        End If
        If officeVersion = 9.0 Then
            k = 0
        End If
        If officeVersion = 10.0 Then
            k = 0
        End If
        If officeVersion = 11.0 Then
            k = 0
        End If
        If officeVersion = 12.0 Then
            k = 0
        End If
        If officeVersion = 14.0 Then
            k = 0
        End If
        If officeVersion = 15.0 Then
            k = 0
        End If
        If officeVersion = 0 Or k = 1 Then
            ' The leading | separates the Word text from the Excel text already appended to the
            ' same label.
            Form1.Label55.Text = Form1.Label55.Text + "|Word(不适用)"
        Else
            Form1.Label55.Text = Form1.Label55.Text + "|Word(可用)"
        End If
        ' Closes the Office key currently held in sRK.
        sRK.Close()

        ' From here to the end of the Sub every runtime error is skipped and execution continues
        ' with the next statement. The Excel start check below reads Err.Number to detect a
        ' failure.
        On Error Resume Next

        adoConn = CreateObject("adodb.connection")
        Dim sql As String
        Dim y As Object
        adoRs = CreateObject("ADODB.recordset")
        ' Without jbcs.dll the standard table isn't loaded, ccqbiaozhungeshu keeps its earlier
        ' value and DataGridView2 isn't filled.
        If System.IO.File.Exists(Application.StartupPath & "\jbcs.dll") Then
            ' The Jet provider reads jbcs.dll as an Excel 8.0 workbook regardless of its
            ' extension. IMEX=1 makes columns with mixed types come back as text.
            adoConn.Open("provider=microsoft.jet.oledb.4.0;extended properties='excel 8.0;IMEX=1;';data source= " & Application.StartupPath & "\jbcs.dll")
            ' The 18 selected columns fix the field order that the index numbers below depend on.
            ' Adding or moving a column here changes every y(n, item) mapping and the divisor 18
            ' in the loop.
            sql = "select 型号,风量1,平均风量,风量2,过滤风速1,平均风速,过滤风速2,过滤面积,上箱室数,每室滤袋数,每室脉冲数量,脉冲阀规格,滤袋直径,滤袋长度,单条面积,基本钢耗,灰斗数,列数 from [除尘器标准参数$]"
            ' The ADO constants 1 and 3 request a keyset cursor with optimistic locking.
            adoRs.Open(sql, adoConn, 1, 3)

            ' GetRows returns a two-dimensional array indexed (field, record), so y(f, r) is field
            ' f of record r.
            y = adoRs.GetRows
            sql = Nothing
            adoRs.Close()
            adoConn.Close()
            adoRs = Nothing
            adoConn = Nothing


            ' y.Length counts fields times records, so dividing by the 18 fields gives the record
            ' count. For example, 40 records give 720 elements and item runs from 0 to 39.
            For item = 0 To (y.length / 18) - 1
                ' Rows with an empty model are skipped, and each kept row takes the next slot, so
                ' slot n is grid row n.
                If y(0, item) Is DBNull.Value = False Then
                    ' ccqbiaozhungeshu is not reset in this Sub, so the count continues from
                    ' whatever it held before the call. ccqbiaozhuncanshu must have room for every
                    ' row with a model.
                    ccqbiaozhungeshu = ccqbiaozhungeshu + 1
                    ccqbiaozhuncanshu(ccqbiaozhungeshu - 1).ccqxuhao = ccqbiaozhungeshu
                    ccqbiaozhuncanshu(ccqbiaozhungeshu - 1).ccqxinghao = y(0, item)
                    ' fenglang1 to fenglang3 take 风量1, 平均风量 and 风量2 in that order. The three speed
                    ' fields below follow the same pattern, so the grid shows
                    ' first～average～second.
                    ccqbiaozhuncanshu(ccqbiaozhungeshu - 1).ccqfenglang1 = y(1, item)
                    ccqbiaozhuncanshu(ccqbiaozhungeshu - 1).ccqfenglang2 = y(2, item)
                    ccqbiaozhuncanshu(ccqbiaozhungeshu - 1).ccqfenglang3 = y(3, item)
                    ccqbiaozhuncanshu(ccqbiaozhungeshu - 1).ccqfengsu1 = y(4, item)
                    ccqbiaozhuncanshu(ccqbiaozhungeshu - 1).ccqfengsu2 = y(5, item)
                    ccqbiaozhuncanshu(ccqbiaozhungeshu - 1).ccqfengsu3 = y(6, item)
                    ccqbiaozhuncanshu(ccqbiaozhungeshu - 1).ccqguolvmianji = y(7, item)
                    ccqbiaozhuncanshu(ccqbiaozhungeshu - 1).ccqshangxiangtishuliang = y(8, item)
                    ccqbiaozhuncanshu(ccqbiaozhungeshu - 1).ccqlvdaishuliang = y(9, item)
                    ccqbiaozhuncanshu(ccqbiaozhungeshu - 1).ccqmianchongfshuliang = y(10, item)
                    ccqbiaozhuncanshu(ccqbiaozhungeshu - 1).ccqmianchongfguige = y(11, item)
                    ccqbiaozhuncanshu(ccqbiaozhungeshu - 1).ccqlvdaizhijing = y(12, item)
                    ccqbiaozhuncanshu(ccqbiaozhungeshu - 1).ccqlvdaichangdu = y(13, item)
                    ccqbiaozhuncanshu(ccqbiaozhungeshu - 1).ccqdantiaolvdaimianji = y(14, item)
                    ccqbiaozhuncanshu(ccqbiaozhungeshu - 1).ccqganghao = y(15, item)
                    ccqbiaozhuncanshu(ccqbiaozhungeshu - 1).ccqhuidoushul = y(16, item)
                    ccqbiaozhuncanshu(ccqbiaozhungeshu - 1).ccqlieshu = y(17, item)
                End If
            Next

            'ccqfenglang1，2，3，ccqfengsu1，2，3
            'ccqguolvmianji，ccqshangxiangtishuliang，ccqlvdaishuliang，ccqmianchongfshuliang，ccqmianchongfguige，ccqlvdaizhijing，ccqlvdaichangdu，ccqdantiaolvdaimianji
            'ccqganghao，ccqhuidoushul，ccqlieshu
            Form1.DataGridView2.RowCount = ccqbiaozhungeshu
            ' Writes one grid row per stored entry, in the order the rows were kept.
            For item = 0 To ccqbiaozhungeshu - 1
                Form1.DataGridView2.Rows(item).Cells(0).Value = ccqbiaozhuncanshu(item).ccqxuhao
                ' ccqdaihao is loaded from tyset.wtl only further down, so the prefix used here is
                ' the value the variable held before this call.
                Form1.DataGridView2.Rows(item).Cells(1).Value = ccqdaihao & ccqbiaozhuncanshu(item).ccqxinghao
                ' Int rounds down, so a stored 8500.7 shows as 8500. The speeds in the next column
                ' are shown without rounding.
                Form1.DataGridView2.Rows(item).Cells(2).Value = Int(ccqbiaozhuncanshu(item).ccqfenglang1) & "～" & Int(ccqbiaozhuncanshu(item).ccqfenglang2) & "～" & Int(ccqbiaozhuncanshu(item).ccqfenglang3)
                Form1.DataGridView2.Rows(item).Cells(3).Value = ccqbiaozhuncanshu(item).ccqfengsu1 & "～" & ccqbiaozhuncanshu(item).ccqfengsu2 & "～" & ccqbiaozhuncanshu(item).ccqfengsu3
                Form1.DataGridView2.Rows(item).Cells(4).Value = Int(ccqbiaozhuncanshu(item).ccqguolvmianji)
                ' Shows the bag size as φ, then the diameter, then ×, then the length.
                Form1.DataGridView2.Rows(item).Cells(5).Value = "φ" & ccqbiaozhuncanshu(item).ccqlvdaizhijing & "×" & ccqbiaozhuncanshu(item).ccqlvdaichangdu
            Next


        End If

        ' Starts Excel through COM and opens the same jbcs.dll workbook so that all of its sheets
        ' can be walked.
        xlapp = CreateObject("excel.Application")
        y = xlapp.Workbooks.Open(Application.StartupPath & "\jbcs.dll")
        ' Err.Number is set if CreateObject or Open failed. When CreateObject itself failed, xlapp
        ' is Nothing, and the Quit call just raises another error that Resume Next skips.
        If Err.Number <> 0 Then
            xlapp.Quit()
            Err.Clear()
            MsgBox("不能运行Excel，请检查是否安装了Excel")
        Else

            Dim sheetRow As Integer
            ' Subtracts the two special sheets skipped in the loop, so it matches the number of
            ' stored tables only when both sheets exist. For example, 7 worksheets give gzbgeshu =
            ' 5.
            gzbgeshu = (y.Worksheets.Count - 2)
            ' k now counts the stored table sheets and serves as the first index into
            ' gzbmingcheng.
            k = 0
            For Each item In y.Sheets
                ' Row 1 of each table sheet is never read, because data starts at row 2.
                sheetRow = 2
                If item.name <> "参数" And item.name <> "除尘器标准参数" Then
                    ' Slot 0 of each table holds the sheet name in column 0 and, after the loop,
                    ' the row marker in column 1. Data rows go to slots 1 and up.
                    gzbmingcheng(k, 0, 0) = item.name
                    ' Reading stops at the first row whose column-A cell is empty, so a blank row
                    ' ends the table even if filled rows follow it. Only columns A to E are
                    ' copied.
                    Do While item.Cells(sheetRow, 1).Value <> ""
                        gzbmingcheng(k, (sheetRow - 1), 0) = item.Cells(sheetRow, 1).Value
                        gzbmingcheng(k, (sheetRow - 1), 1) = item.Cells(sheetRow, 2).Value
                        gzbmingcheng(k, (sheetRow - 1), 2) = item.Cells(sheetRow, 3).Value
                        gzbmingcheng(k, (sheetRow - 1), 3) = item.Cells(sheetRow, 4).Value
                        gzbmingcheng(k, (sheetRow - 1), 4) = item.Cells(sheetRow, 5).Value
                        sheetRow = sheetRow + 1
                    Loop
                    ' Stores sheetRow - 1, which is one more than the number of data rows. Three
                    ' rows at sheet rows 2 to 4 leave sheetRow at 5, fill slots 1 to 3 and store
                    ' 4, while an empty sheet stores 1.
                    gzbmingcheng(k, 0, 1) = (sheetRow - 1)
                    k = k + 1
                End If
                If item.name = "参数" Then
                    ' Rows 2 to 5 of the 参数 sheet fill wxck(0) to wxck(3), taking N, FA and RG
                    ' from columns A, B and C.
                    wxck(0).N = item.Cells(2, 1).Value
                    wxck(0).FA = item.Cells(2, 2).Value
                    wxck(0).RG = item.Cells(2, 3).Value
                    wxck(1).N = item.Cells(3, 1).Value
                    wxck(1).FA = item.Cells(3, 2).Value
                    wxck(1).RG = item.Cells(3, 3).Value
                    wxck(2).N = item.Cells(4, 1).Value
                    wxck(2).FA = item.Cells(4, 2).Value
                    wxck(2).RG = item.Cells(4, 3).Value

                    wxck(3).N = item.Cells(5, 1).Value
                    wxck(3).FA = item.Cells(5, 2).Value
                    wxck(3).RG = item.Cells(5, 3).Value

                End If

            Next item
            ' Releases the workbook and quits the Excel instance started above once all sheets
            ' have been read.
            item = Nothing
            y.Close()
            y = Nothing
            xlapp.Quit()
            xlapp = Nothing
            ' DataGridView4 gets one row per table sheet, as counted at the start of the sheet
            ' loop.
            Form1.DataGridView4.RowCount = gzbgeshu
            ' ccqbiaozhungeshu is the number of standard rows kept from the Jet query. The other
            ' two status counters start at 0.
            Form1.ToolStripStatusLabel1.Text = "除尘器样本规格 共" & ccqbiaozhungeshu & "种"
            Form1.ToolStripStatusLabel2.Text = "符合样本条件规格 共" & 0 & "种"
            Form1.ToolStripStatusLabel3.Text = "当前列表操作 第" & 0 & "行"
            Form1.ComboBox16.Text = "1200"
            ' Numeric values assigned to Text are converted implicitly to their string form.
            Form1.ComboBox9.Text = -4000
            Form1.ComboBox8.Text = 0.5
            Form1.ComboBox11.Text = "涤纶针刺毡"
            Form1.ComboBox10.Text = "≤120"
            Form1.ComboBox14.Text = "≤10"
            Form1.ComboBox13.Text = "≤50"
            Form1.ComboBox15.Text = "≤3"
            ' Items are added without clearing the lists first, so a second run of this Sub would
            ' append the same values again.
            For zm = 1 To 20
                Form1.ComboBox17.Items.Add(zm)
            Next
            ' Fills 41 entries from 300 to 4300 in steps of 100: zm = 0 gives 300 and zm = 40
            ' gives 4300.
            For zm = 0 To 40
                Form1.ComboBox2.Items.Add(300 + zm * 100)
            Next

            Dim di As IO.FileStream
            Dim mysr As IO.StreamReader
            ' jgset.wtl is opened read-only as plain text with one value per line. The order of
            ' the ReadLine calls below fixes the file's line layout.
            di = New IO.FileStream(Application.StartupPath & "\jgset.wtl", IO.FileMode.Open, IO.FileAccess.Read)
            mysr = New IO.StreamReader(di)
            jiagecanshushezhi.cbjiagong = mysr.ReadLine()
            jiagecanshushezhi.cbyunshu = mysr.ReadLine()
            jiagecanshushezhi.cbanzhuang = mysr.ReadLine()
            jiagecanshushezhi.cbguanli = mysr.ReadLine()
            jiagecanshushezhi.cbqita = mysr.ReadLine()
            jiagecanshushezhi.cbshuifei = mysr.ReadLine()
            jiagecanshushezhi.bjjiagong = mysr.ReadLine()
            jiagecanshushezhi.bjyunshu = mysr.ReadLine()
            jiagecanshushezhi.bjanzhuang = mysr.ReadLine()
            jiagecanshushezhi.bjguanli = mysr.ReadLine()
            jiagecanshushezhi.bjqita = mysr.ReadLine()
            jiagecanshushezhi.bjshuifei = mysr.ReadLine()
            jiagecanshushezhi.bjjgbiling = mysr.ReadLine()
            ' Any value equal to 0 after reading is replaced by the fixed default on the next
            ' line, so 0 itself can never be kept as one of these 13 settings.
            If jiagecanshushezhi.cbjiagong = 0 Then
                jiagecanshushezhi.cbjiagong = 500
            End If
            If jiagecanshushezhi.cbyunshu = 0 Then
                jiagecanshushezhi.cbyunshu = 80
            End If
            If jiagecanshushezhi.cbanzhuang = 0 Then
                jiagecanshushezhi.cbanzhuang = 600
            End If
            If jiagecanshushezhi.cbguanli = 0 Then
                jiagecanshushezhi.cbguanli = 104
            End If
            If jiagecanshushezhi.cbqita = 0 Then
                jiagecanshushezhi.cbqita = 101
            End If
            If jiagecanshushezhi.cbshuifei = 0 Then
                jiagecanshushezhi.cbshuifei = 118
            End If
            If jiagecanshushezhi.bjjiagong = 0 Then
                jiagecanshushezhi.bjjiagong = 1400
            End If
            If jiagecanshushezhi.bjyunshu = 0 Then
                jiagecanshushezhi.bjyunshu = 200
            End If
            If jiagecanshushezhi.bjanzhuang = 0 Then
                jiagecanshushezhi.bjanzhuang = 1200
            End If
            If jiagecanshushezhi.bjguanli = 0 Then
                jiagecanshushezhi.bjguanli = 105
            End If
            If jiagecanshushezhi.bjqita = 0 Then
                jiagecanshushezhi.bjqita = 102
            End If
            If jiagecanshushezhi.bjshuifei = 0 Then
                jiagecanshushezhi.bjshuifei = 110
            End If
            If jiagecanshushezhi.bjjgbiling = 0 Then
                jiagecanshushezhi.bjjgbiling = 125
            End If
            ' Closing the reader also closes the FileStream under it, so di can be reused for the
            ' next file.
            mysr.Close()
            ' tyset.wtl uses the same one-value-per-line layout, with 13 lines in the order read
            ' below.
            di = New IO.FileStream(Application.StartupPath & "\tyset.wtl", IO.FileMode.Open, IO.FileAccess.Read)
            mysr = New IO.StreamReader(di)
            ccqdaihao = mysr.ReadLine()
            ccqyishiqinghui = mysr.ReadLine()
            ccqdailongxiangduizhijing = mysr.ReadLine()
            ccqdailongxiangduichangdu = mysr.ReadLine()
            chaxunfengliang = mysr.ReadLine()
            chaxunmianji = mysr.ReadLine()
            chaxunpiancha1 = mysr.ReadLine()
            chaxunpiancha2 = mysr.ReadLine()
            ' The ninth line overwrites the nm found in the registry scan, so the menu selection
            ' below follows the saved setting. The availability label above was already written
            ' from the registry value.
            nm = mysr.ReadLine()
            danjiadanwei = mysr.ReadLine()
            zongjiadanwei = mysr.ReadLine()
            xitongzuli = mysr.ReadLine()
            jinfengkoufengsu = mysr.ReadLine()
            ' An empty first line, or none at all, falls back to "PPW".
            If ccqdaihao = "" Then
                ccqdaihao = "PPW"
            End If
            If ccqyishiqinghui = vbFalse Then
                ccqyishiqinghui = False
            End If
            ' Zero is replaced by a negative default here, so these two settings can hold any
            ' nonzero value, positive or negative, but never 0.
            If ccqdailongxiangduizhijing = 0 Then
                ccqdailongxiangduizhijing = -5
            End If
            If ccqdailongxiangduichangdu = 0 Then
                ccqdailongxiangduichangdu = -30
            End If
            If chaxunfengliang = 0 Then
                chaxunfengliang = 8500
            End If
            If chaxunmianji = 0 Then
                chaxunmianji = 130
            End If
            If chaxunpiancha1 = 0 Then
                chaxunpiancha1 = -10
            End If
            If chaxunpiancha2 = 0 Then
                chaxunpiancha2 = 10
            End If
            ' Both price-unit settings fall back to 1 when read as 0.
            If danjiadanwei = 0 Then
                danjiadanwei = 1
            End If
            If zongjiadanwei = 0 Then
                zongjiadanwei = 1
            End If
            If xitongzuli = 0 Then
                xitongzuli = 3200
            End If
            If jinfengkoufengsu = 0 Then
                jinfengkoufengsu = 12
            End If
            mysr.Close()
            ' Shows the four query values in the text boxes after the defaults above have been
            ' applied.
            Form1.TextBox1.Text = chaxunfengliang
            Form1.TextBox2.Text = chaxunmianji
            Form1.TextBox3.Text = chaxunpiancha1
            Form1.TextBox4.Text = chaxunpiancha2
            ' An empty or unrecognized nm leaves the menu as the registry scan set it. A
            ' recognized name repeats the same item selection as the scan, without touching k.
            If nm <> "" Then
                If nm = "R16.0" Then
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2004ToolStripMenuItem.Visible = True
                    Form1.AutoCad2004ToolStripMenuItem.Checked = True
                End If
                If nm = "R16.1" Then
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Visible = True
                    Form1.AutoCad2005ToolStripMenuItem.Checked = True
                End If
                If nm = "R16.2" Then
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Visible = True
                    Form1.AutoCad2006ToolStripMenuItem.Checked = True
                End If
                If nm = "R17.0" Then
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Visible = True
                    Form1.AutoCad2007ToolStripMenuItem.Checked = True
                End If
                If nm = "R17.1" Then
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Visible = True
                    Form1.AutoCad2008ToolStripMenuItem.Checked = True
                End If
                If nm = "R17.2" Then
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Visible = True
                    Form1.AutoCad2009ToolStripMenuItem.Checked = True
                End If
                If nm = "R18.0" Then
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Visible = True
                    Form1.AutoCad2010ToolStripMenuItem.Checked = True
                End If
                If nm = "R18.1" Then
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Visible = True
                    Form1.AutoCad2011ToolStripMenuItem.Checked = True
                End If
                If nm = "R18.2" Then
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Visible = True
                    Form1.AutoCad2012ToolStripMenuItem.Checked = True
                End If
                If nm = "R19.0" Then
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Visible = True
                    Form1.AutoCad2013ToolStripMenuItem.Checked = True
                End If

                If nm = "R19.1" Then
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Visible = True
                    Form1.AutoCad2014ToolStripMenuItem.Checked = True
                End If


                If nm = "R20.0" Then
                    Form1.AutoCad2004ToolStripMenuItem.Checked = False
                    Form1.AutoCad2005ToolStripMenuItem.Checked = False
                    Form1.AutoCad2006ToolStripMenuItem.Checked = False
                    Form1.AutoCad2007ToolStripMenuItem.Checked = False
                    Form1.AutoCad2008ToolStripMenuItem.Checked = False
                    Form1.AutoCad2009ToolStripMenuItem.Checked = False
                    Form1.AutoCad2010ToolStripMenuItem.Checked = False
                    Form1.AutoCad2011ToolStripMenuItem.Checked = False
                    Form1.AutoCad2012ToolStripMenuItem.Checked = False
                    Form1.AutoCad2013ToolStripMenuItem.Checked = False
                    Form1.AutoCad2014ToolStripMenuItem.Checked = False
                    Form1.AutoCad2015ToolStripMenuItem.Visible = True
                    Form1.AutoCad2015ToolStripMenuItem.Checked = True
                End If

            End If
            ' Removing page 4 before page 3 keeps the indexes valid. Taking away page 3 first
            ' would shift the old page 5 into index 4, so that page would be removed instead.
            Form1.TabControl1.TabPages(4).Parent = Nothing
            Form1.TabControl1.TabPages(3).Parent = Nothing
        End If
    End Sub
End Module
