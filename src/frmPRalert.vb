''' <summary>
''' Notes on the PhotoRun (フォトラン) application, shown before the files are chosen
''' (frmPhotoRunOrdervb's finished-video option and the CSTM tab's CSTM_PHOTRUN).
''' </summary>
Public Class frmPRalert

    '確認しました
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
