''' <summary>
''' 程序说明: what the program does, with an OK button.
''' </summary>
Public Class Dialog1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As New Label
    Friend WithEvents OK_Button As New Button

    Public Sub New()
        Text = "程序说明"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(460, 230)
        Label1.Location = New Point(15, 15)
        Label1.Size = New Size(430, 170)
        Label1.Text = "本程序用于气箱脉冲袋式除尘器的选型、设计计算与报价。" & vbNewLine & vbNewLine & _
            "条件查找：按风量或过滤面积及允许偏差查找标准型号。" & vbNewLine & _
            "样本选型：从标准型号表中选取型号并调整过滤风速。" & vbNewLine & _
            "参数计算：由风量、风速、面积计算设计参数，保存多个设计方案。" & vbNewLine & _
            "价格配置：按部件计算成本价格和报价。" & vbNewLine & _
            "设计菜单：将参数、配置和价格输出到Word、Excel或CAD。"
        OK_Button.Text = "确定"
        OK_Button.Location = New Point(365, 192)
        Controls.AddRange(New Control() {Label1, OK_Button})
        ' Enter and Esc both map to the same OK button, so either key closes the dialog through
        ' OK_Button_Click.
        AcceptButton = OK_Button
        CancelButton = OK_Button
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub

    Private Sub Dialog1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The main form is disabled before this dialog opens with Show, which does not block.
        ' Re-enabling it on FormClosed covers every way of closing, including the title-bar close
        ' box, not only the OK button.
        Form1.Enabled = True
    End Sub
End Class
