''' <summary>
''' Asks for the staff password needed by the office studio codes (9701 and the like). It only
''' hands what was typed to gInnerPassWd; frmregister and frmoffset compare it and refuse the code
''' on a mismatch. キャンセル or closing the window leaves gInnerPassWd empty.
''' </summary>
Public Class frmPasswd

    Private decided As Boolean = False

    Private Sub frmPasswd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        decided = False
        TextBox1.Text = ""
        TextBox1.Focus()
    End Sub

    'OK
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        gInnerPassWd = TextBox1.Text
        decided = True
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    'キャンセル
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub frmPasswd_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If decided = False Then
            gInnerPassWd = ""
        End If
        TextBox1.Text = ""
    End Sub

End Class
