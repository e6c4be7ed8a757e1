''' <summary>
''' 关于: the program's title, version, copyright and description from My.Application.Info.
''' </summary>
Public Class Form4关于
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As New Label
    Friend WithEvents OKButton As New Button

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        ' The label at x 15, 390 wide, leaves a 15 margin on each side of the 420 width.
        ClientSize = New Size(420, 200)
        Label1.Location = New Point(15, 15)
        Label1.Size = New Size(390, 135)
        OKButton.Text = "确定"
        OKButton.Location = New Point(325, 162)
        Controls.AddRange(New Control() {Label1, OKButton})
        ' With OKButton as both the accept and cancel button, Enter and Esc each run
        ' OKButton_Click and close the form.
        AcceptButton = OKButton
        CancelButton = OKButton
    End Sub

    Private Sub Form4关于_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "关于 " & My.Application.Info.Title
        Label1.Text = My.Application.Info.Title & vbNewLine & vbNewLine & _
            "版本 " & My.Application.Info.Version.ToString & vbNewLine & _
            My.Application.Info.Copyright & vbNewLine & vbNewLine & _
            My.Application.Info.Description
    End Sub

    Private Sub OKButton_Click(sender As Object, e As EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

    Private Sub Form4关于_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' This handles every way of closing, including the title-bar close box, so Form1 is
        ' enabled again however the dialog ends.
        Form1.Enabled = True
    End Sub
End Class
