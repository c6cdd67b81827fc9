''' <summary>
''' Edits the order memo. The memo itself is frmMain.txtPN2_4, which the report writes as
''' Special_Instraction; TextBox1 starts from it and 登録 writes it back. After a send the callers
''' clear both txtPN2_4 and the default instance's TextBox1.
''' </summary>
Public Class frmMemo

    Private Sub frmMemo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = frmMain.txtPN2_4.Text
        TextBox1.SelectionStart = TextBox1.Text.Length
    End Sub

    '登録
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmMain.txtPN2_4.Text = TextBox1.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    'キャンセル
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
