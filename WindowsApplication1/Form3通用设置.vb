''' <summary>
''' 通用参数设置: shows the 13 settings that tongyongcanshubaocun writes to tyset.wtl, in the same
''' order, and saves the edited values with it.
''' </summary>
Public Class Form3通用设置
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each name's index is both its table row and its TextBoxes slot, so the Load and Save
    ''' mappings below depend on this order.
    ''' </summary>
    Private ReadOnly mingcheng() As String = {"型号代号", "一室清灰", "袋笼相对直径(mm)", "袋笼相对长度(mm)", "查询风量(m3/h)", "查询面积(m2)", _
        "查询偏差下限(%)", "查询偏差上限(%)", "CAD版本", "单价单位(1为万元)", "总价单位(1为万元)", "系统阻损(Pa)", "进风口风速(m/s)"}
    Friend WithEvents Table1 As New TableLayoutPanel
    Friend WithEvents CheckBox1 As New CheckBox
    Friend WithEvents Button1 As New Button
    Friend WithEvents Button2 As New Button
    ''' <summary>
    ''' The array has slots 0 to 12, but slot 1 stays Nothing because that row holds CheckBox1, so
    ''' code touching TextBoxes must skip index 1.
    ''' </summary>
    Friend TextBoxes(12) As TextBox

    Public Sub New()
        Text = "通用参数设置"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(340, 430)
        Table1.ColumnCount = 2
        Table1.Dock = DockStyle.Top
        Table1.Height = 380
        For i As Integer = 0 To 12
            Table1.Controls.Add(New Label With {.Text = mingcheng(i), .AutoSize = True, .Anchor = AnchorStyles.Left}, 0, i)
            ' Row 1 is the one yes/no setting and gets the check box. Every other row gets a text
            ' box at the same index as its label.
            If i = 1 Then
                Table1.Controls.Add(CheckBox1, 1, i)
            Else
                TextBoxes(i) = New TextBox With {.Width = 150}
                Table1.Controls.Add(TextBoxes(i), 1, i)
            End If
        Next
        Button1.Text = "保存"
        Button1.Location = New Point(150, 392)
        Button2.Text = "取消"
        Button2.Location = New Point(245, 392)
        Controls.AddRange(New Control() {Table1, Button1, Button2})
        AcceptButton = Button1
        CancelButton = Button2
    End Sub

    Private Sub Form3通用设置_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBoxes(0).Text = ccqdaihao
        CheckBox1.Checked = ccqyishiqinghui
        TextBoxes(2).Text = ccqdailongxiangduizhijing
        TextBoxes(3).Text = ccqdailongxiangduichangdu
        TextBoxes(4).Text = chaxunfengliang
        TextBoxes(5).Text = chaxunmianji
        TextBoxes(6).Text = chaxunpiancha1
        TextBoxes(7).Text = chaxunpiancha2
        TextBoxes(8).Text = nm
        TextBoxes(9).Text = danjiadanwei
        TextBoxes(10).Text = zongjiadanwei
        TextBoxes(11).Text = xitongzuli
        TextBoxes(12).Text = jinfengkoufengsu
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ccqdaihao = TextBoxes(0).Text
        ccqyishiqinghui = CheckBox1.Checked
        ' Val returns 0 for text with no leading number, so invalid numeric entries are stored as
        ' 0 rather than rejected. ccqdaihao and nm keep the raw text.
        ccqdailongxiangduizhijing = Val(TextBoxes(2).Text)
        ccqdailongxiangduichangdu = Val(TextBoxes(3).Text)
        chaxunfengliang = Val(TextBoxes(4).Text)
        chaxunmianji = Val(TextBoxes(5).Text)
        chaxunpiancha1 = Val(TextBoxes(6).Text)
        chaxunpiancha2 = Val(TextBoxes(7).Text)
        nm = TextBoxes(8).Text
        danjiadanwei = Val(TextBoxes(9).Text)
        zongjiadanwei = Val(TextBoxes(10).Text)
        xitongzuli = Val(TextBoxes(11).Text)
        jinfengkoufengsu = Val(TextBoxes(12).Text)
        ' All shared values are assigned before this call, so tongyongcanshubaocun writes the
        ' edited set. Closing afterward also triggers the FormClosed handler.
        tongyongcanshubaocun()
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Cancel leaves every shared value unchanged.
        Me.Close()
    End Sub

    Private Sub Form3通用设置_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' This runs whether the form closes by save, cancel or the close box, undoing the
        ' Me.Enabled = False set before Show.
        Form1.Enabled = True
    End Sub
End Class
