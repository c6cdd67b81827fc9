''' <summary>
''' Asks for the optional order information sent with print, resize, other, album and CSTM orders:
''' the shooting date (spec_DATE), the studio's customer name (spec_NAME) and its own reference
''' number (spec_NUMBER). Each dialog starts empty, so nothing of an earlier order is carried over.
''' OK sets the three values; キャンセル or closing the window sets UserCancel and the caller stops.
''' </summary>
Public Class frmOption

    Private decided As Boolean = False

    Private Sub frmOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        decided = False
        DateTimePicker1.Value = DateTime.Today
        DateTimePicker1.Checked = False
        TextBox1.Text = ""
        TextBox2.Text = ""
    End Sub

    'OK
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' An unticked date is sent empty; the report writes the date entry only with a name or
        ' number.
        If DateTimePicker1.Checked = True Then
            spec_DATE = DateTimePicker1.Value.ToString("yyyy/MM/dd")
        Else
            spec_DATE = ""
        End If
        spec_NAME = TextBox1.Text.Trim
        spec_NUMBER = TextBox2.Text.Trim

        decided = True
        UserCancel = False
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    'キャンセル
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        UserCancel = True
        Me.Close()
    End Sub

    Private Sub frmOption_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If decided = False Then
            UserCancel = True
        End If
    End Sub

End Class
