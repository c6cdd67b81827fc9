' Handles three resize-tab events on the main form and keeps shared form state in step with them.
' Picking an option name finds that option among those linked to the goods id in IdTextBox7, moves
' the option binding source onto it, then copies the code into txtOptioncode and the resize value
' into tarPRsaiz. Toggling the no-resize checkbox asks for confirmation and sets nonRisize_check
' and the send button caption to match. The memo button can prefill txtPN2_4 with a template, then
' opens the memo dialog modally.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub cmbRszOption2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRszOption2.SelectedIndexChanged
        txtOptioncode.Text = ""
        Dim texte_op As String = ""
        Dim texte_sgid As String = ""
        texte_sgid = IdTextBox7.Text
        texte_op = cmbRszOption2.Text

        tarPCode = ""
        Dim imsi As String = ""
        Dim fnd_goodsoption() As order_set_resize.tb_resize_goods_goods_option_linkRow
        ' Each link row gives an option id, which is then looked up by primary key in the option
        ' table.
        fnd_goodsoption = Me.Order_set_resize.tb_resize_goods_goods_option_link.Select("goods_id = " & texte_sgid)
        If fnd_goodsoption.Length <> 0 Then
            Dim i_cnt As Integer
            Dim op_str As String
            For i_cnt = 0 To fnd_goodsoption.Length - 1
                Dim tmpRow As order_set_resize.tb_resize_goods_optionRow
                op_str = ""
                imsi = CStr(fnd_goodsoption(i_cnt).goods_option_id)
                tmpRow = Me.Order_set_resize.tb_resize_goods_option.FindByid(CInt(imsi))
                If tmpRow IsNot Nothing Then
                    op_str = tmpRow.name
                    ' Options are matched by name, and the loop does not stop on a match, so if
                    ' several linked options share the name, the last one decides the result.
                    If op_str = texte_op Then
                        Dim pos As Integer
                        Try
                            pos = 0
                            pos = Me.Tb_resize_goods_optionBindingSource.Find("id", imsi)
                            ' The text boxes below are read after this repositioning.
                            Me.Tb_resize_goods_optionBindingSource.Position = pos
                            If CodeTextBox6.Text <> "" Then
                                txtOptioncode.Text = CodeTextBox6.Text
                            Else
                                txtOptioncode.Text = ""
                            End If
                            ' An empty box leaves tarPRsaiz unchanged, so a value from an earlier
                            ' selection stays.
                            If Resize_pixTextBox1.Text <> "" Then

                                tarPRsaiz = Resize_pixTextBox1.Text
                            End If
                        Catch ex As Exception
                            ' Errors are listed in lstPN2Info and do not stop the loop.
                            lstPN2Info.Items.Add(ex.Message)
                        End Try
                    End If
                End If
            Next
        Else
            ' With no linked options, no option code is shown.
            txtOptioncode.Text = ""
        End If
    End Sub

    Private Sub chkNonRsz_CheckedChanged_1(sender As Object, e As EventArgs) Handles chkNonRsz.CheckedChanged
        If chkNonRsz.Checked Then
            Dim result As DialogResult
            result = MessageBox.Show("リサイズせずにファイルを送りますか？送信に時間が掛かる場合があります。", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk)
            Select Case result
                Case Windows.Forms.DialogResult.Yes
                    nonRisize_check = True
                    btnRszSend.Text = "送信"
                Case Windows.Forms.DialogResult.No
                    nonRisize_check = False
                    btnRszSend.Text = "リサイズして送信"
                Case Else
                    ' The dialog offers only Yes and No, so this leaves state unchanged.
                    Exit Sub
            End Select
        Else
            ' Unchecking restores the resize mode without asking.
            btnRszSend.Text = "リサイズして送信"
            nonRisize_check = False
        End If
    End Sub

    Private Sub btnRszMemo_Click(sender As Object, e As EventArgs) Handles btnRszMemo.Click
        ' The template is filled in only on the resize tab, when the memo box is empty and one
        ' particular category is selected.
        If Me.TabControl1.SelectedTab.Text = "リサイズ" Then
            If Me.txtPN2_4.Text = "" Then
                If cmbRszCategory.Text = "らくらくかんたんe-select" Then
                    Me.txtPN2_4.Text = "イベント名 : " & vbCrLf & "イベントID : " & vbCrLf & "パスワード : "
                End If
            End If
        End If
        Using frm As New frmMemo
            frm.ShowDialog()
        End Using
        ' Focus goes back to the print panel once the dialog has closed.
        Me.pnlPrntBody.Focus()
    End Sub

End Class
