''' <summary>
''' 通信設定: the kind of line the studio sends over. The choice is g_HighSpLine, which the
''' settings file keeps as HighSpLine / HighSpeedLine. The window also shows whether a network is
''' connected.
''' </summary>
Public Class frmNet

    Private Sub frmNet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If g_HighSpLine = True Then
            RadioButton2.Checked = True
        Else
            RadioButton1.Checked = True
        End If

        Try
            If System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable() Then
                Label1.Text = "ネットワークに接続されています。"
            Else
                Label1.Text = "ネットワークに接続されていません。"
            End If
        Catch ex As Exception
            Label1.Text = ""
        End Try
    End Sub

    'OK
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        g_HighSpLine = RadioButton2.Checked
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    'キャンセル
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
