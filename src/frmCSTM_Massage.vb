''' <summary>
''' Asked before frmSendCustom_XML registers a custom set: 即時登録 (SEND_FLAG True, the set
''' replaces the customer's at once) or 待機 (SEND_FLAG False, kept as a reservation until the
''' customer takes it). The caller clears SEND_FLAG first, so closing the window means 待機.
''' </summary>
Public Class frmCSTM_Massage

    '即時登録
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SEND_FLAG = True
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    '待機
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        SEND_FLAG = False
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

End Class
