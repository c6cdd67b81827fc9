' Runs the print-order screen of the main form, which opens on its drop list. Dragging files onto
' that list clears the lists and order panels according to the initializeList and tabChange flags,
' and only file drops are accepted. The order OK button writes the chosen category, size, surface,
' laminate and quantity into each order panel whose Name matches an index held in lstPN2_4.
' Afterwards it scans every panel to decide whether the photo run button is shown. The menu items
' and buttons open settings, memo and send-all dialogs, or cancel selection and any running FTP
' transfer.
Imports System.Drawing.Imaging
Imports System.Data.OleDb


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "パネルをドロップした際の処理"
    Private Sub lstPrntMain_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstPrntMain.DragEnter
        ' BeforePrintCount records how many entries lstPN2_6 held before any clearing below, and
        ' stays zero when that list is empty.
        BeforePrintCount = 0
        If lstPN2_6.Items.Count > 0 Then
            BeforePrintCount = lstPN2_6.Items.Count
        End If

        ' With initializeList set, every list is emptied and the order panels are removed;
        ' otherwise only the drop list is cleared. UpanelY returns to 0 so the next panel is
        ' placed from the top of pnlPrntBody.
        If initializeList = True Then

            lstPrntMain.Items.Clear()
            lstPN2_2.Items.Clear()
            lstPN2_6.Items.Clear()
            lstPN2_4.Items.Clear()

            lstEtcMain.Items.Clear()
            lst_Sclool.Items.Clear()
            lstpic.Items.Clear()

            ' More than one panel goes through orderPanel_DellAllpanel; a single panel (inisialCnt
            ' = 1) is only removed from pnlPrntBody, not disposed.
            If ctrCnt > 0 Then
                orderPanel_DellAllpanel()
                ctrCnt = 0
                UpanelY = 0
            ElseIf inisialCnt = 1 Then
                pnlPrntBody.Controls.Remove(orderPanel(0))
                UpanelY = 0
            End If

        Else
            lstPrntMain.Items.Clear()
        End If

        ' tabChange repeats the clearing, but here each panel is removed, disposed and its array
        ' slot set to Nothing directly instead of calling orderPanel_DellAllpanel.
        If tabChange = True Then
            lstPrntMain.Items.Clear()
            lstPN2_2.Items.Clear()
            lstPN2_6.Items.Clear()
            lstPN2_4.Items.Clear()
            lstEtcMain.Items.Clear()
            lst_Sclool.Items.Clear()
            lstpic.Items.Clear()
            If ctrCnt > 0 Then
                Dim dcnt As Integer = 0

                ' The bounds run from 0 through ctrCnt inclusive, so with ctrCnt = 2 the slots 0,
                ' 1 and 2 are processed.
                For dcnt = 0 To ctrCnt
                    pnlPrntBody.Controls.Remove(orderPanel(dcnt))
                    orderPanel(dcnt).Dispose()
                    orderPanel(dcnt) = Nothing
                Next

                UpanelY = 0
            ElseIf inisialCnt = 1 Then
                pnlPrntBody.Controls.Remove(orderPanel(0))
                ' Dispose is called only when slot 0 holds a panel, while the slot is set to
                ' Nothing either way.
                If orderPanel(0) IsNot Nothing Then orderPanel(0).Dispose()
                orderPanel(0) = Nothing
                UpanelY = 0
            End If
        End If

        ' Only file-drop data gets the Copy effect; any other data gets None, so WinForms will not
        ' raise DragDrop for it.
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
#End Region

#Region "パネル搬入用"
    Private Sub pnlPrntBody_AutoSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlPrntBody.AutoSizeChanged
    End Sub

    'ドラッグ時にフォームを操作
    Private Sub pnlPrntBody_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pnlPrntBody.DragEnter
        ' Entering the panel area brings the emptied drop list into view so the drop lands on it;
        ' lstPrntMain_DragLeave hides it again.
        lstPrntMain.Items.Clear()

        lstPrntMain.Visible = True
    End Sub
#End Region

#Region "複数ユーザー設定"
    Private Sub 複数ユーザー設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 複数ユーザー設定ToolStripMenuItem.Click
        Dim frmDT As New frmoffset
        frmDT.ShowDialog()
    End Sub
#End Region

#Region "ボタンを押した時の処理"
    '--プリント希望--
    Private Sub btnPrntQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrntQuit.Click
        Close()
    End Sub
#End Region

#Region "フォームからはみ出た際の滑らかな表示について"
    Private Sub lstPrntMain_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPrntMain.DragLeave

        ' Undoes pnlPrntBody_DragEnter, putting the panel area back in view when the drag leaves
        ' the list.
        lstPrntMain.Visible = False
        pnlPrntBody.Visible = True

    End Sub
#End Region

#Region "プログラムの終了"
    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click
        Me.Close()
    End Sub
#End Region

#Region "一括送信処理"
    Private Sub オーダーを全て送信ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles オーダーを全て送信ToolStripMenuItem.Click
        ' zipsavePath must be non-empty before the send-all dialog opens; when it is empty the
        ' user is told where to set it and nothing is sent.
        If zipsavePath <> "" Then
        Else
            MsgBox("テンポラリフォルダの場所が設定されていません。" & vbCr & "メインフォームの【設定】-【テンポラリーフォルダ設定】から設定してください。", MsgBoxStyle.Information, "注意")
            Exit Sub
        End If
        Dim Frm As Form7 = New Form7
        Frm.ShowDialog()
    End Sub
#End Region

#Region "ユーザー設定"
    Private Sub ユーザー設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ユーザー設定ToolStripMenuItem.Click
        Dim frmReg As New frmregister
        frmReg.ShowDialog()

        ' gUseOffice is read after the registration dialog closes, so a change made there takes
        ' effect at once: the inner panel shows, TabPage3 is selected and input goes to
        ' txtBarcode.
        If gUseOffice = True Then
            pnl_inner.Visible = True
            TabControl1.SelectedTab = TabPage3
            txtBarcode.Focus()
            lblCode.Enabled = False
            MFA_TOKRKLabel1.Enabled = False
        Else
            pnl_inner.Visible = False
        End If

    End Sub
#End Region

#Region "備考について"
    '--プリント備考--
    Private Sub btnPrntMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrntMemo.Click
        ' Using disposes the memo form once its modal dialog returns, then focus goes back to the
        ' panel area.
        Using frmMemo1 As New frmMemo
            frmMemo1.ShowDialog()
        End Using
        pnlPrntBody.Focus()
    End Sub
#End Region

#Region "注文OK-発注OK"
    Private Sub btnPrntOrderOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrntOrderOk.Click
        Dim iLstCnt, iCnt, iKeepLstCnt As Integer
        Dim selektItem As String
        ' The category combo still holding its prompt text means nothing has been chosen, so the
        ' order is refused with a message.
        If cmbPrntCategry.Text <> "カテゴリーをお選びください" Then


            If lstPN2_4.Items.Count <> 0 Then

                For iLstCnt = 0 To lstPN2_4.Items.Count - 1
                    ' lstPN2_4 holds panel names as integer text; each one is compared with
                    ' orderPanel(i).Name parsed as an integer. For example, an entry "3" updates
                    ' the panel named "3", and Exit For then moves on to the next entry.
                    iKeepLstCnt = Integer.Parse(lstPN2_4.Items.Item(iLstCnt))


                    For iCnt = 0 To orderPanel.Length - 1
                        selektItem = ""
                        selektItem = orderPanel(iCnt).Name

                        If iKeepLstCnt = Integer.Parse(selektItem) Then
                            ' Labels and codes are cleared first so values from an earlier
                            ' selection cannot survive when the new choice sets fewer of them.
                            orderPanel(iCnt).Label16.Text = ""
                            orderPanel(iCnt).Label2.Text = ""
                            orderPanel(iCnt).purint_list.tar_sizeCode = ""
                            orderPanel(iCnt).purint_list.tar_surfaceCode = ""
                            orderPanel(iCnt).purint_list.tar_Optionode = ""
                            orderPanel(iCnt).purint_list.target_laminate = ""
                            orderPanel(iCnt).Label2.Text = cmbPrntCategry.Text

                            orderPanel(iCnt).Label14.Text = cmbPrntSize.Text + " " + cmbPrntSerface.Text + " " + cmbPrntQuantity.Text + "枚"

                            orderPanel(iCnt).purint_list.target_category = cmbPrntCategry.Text
                            orderPanel(iCnt).purint_list.target_size = cmbPrntSize.Text
                            orderPanel(iCnt).purint_list.target_surface = cmbPrntSerface.Text
                            orderPanel(iCnt).purint_list.target_laminate = cmbPrntRami.Text
                            orderPanel(iCnt).purint_list.target_quantity = cmbPrntQuantity.Text

                            ' For the four listed category and surface pairs, CodeTextBox2 becomes
                            ' the size code with no surface code. When the surface text equals
                            ' NameTextBox2, prnt_CodeTextBox gives the size code and CodeTextBox2
                            ' the surface code; any other case uses prnt_CodeTextBox alone.
                            If cmbPrntCategry.Text = "ポートレート" And cmbPrntSerface.Text = "ディープマット" Then
                                orderPanel(iCnt).purint_list.tar_sizeCode = CodeTextBox2.Text
                                orderPanel(iCnt).purint_list.tar_surfaceCode = ""
                            ElseIf cmbPrntCategry.Text = "ポートレート" And cmbPrntSerface.Text = "メタリック" Then
                                orderPanel(iCnt).purint_list.tar_sizeCode = CodeTextBox2.Text
                                orderPanel(iCnt).purint_list.tar_surfaceCode = ""
                            ElseIf cmbPrntCategry.Text = "ポートレート" And cmbPrntSerface.Text = "キャンバス" Then
                                orderPanel(iCnt).purint_list.tar_sizeCode = CodeTextBox2.Text
                                orderPanel(iCnt).purint_list.tar_surfaceCode = ""
                            ElseIf cmbPrntCategry.Text = "デジタルスナップ" And cmbPrntSerface.Text = "ディープマット" Then
                                orderPanel(iCnt).purint_list.tar_sizeCode = CodeTextBox2.Text
                                orderPanel(iCnt).purint_list.tar_surfaceCode = ""
                            ElseIf cmbPrntSerface.Text = NameTextBox2.Text Then
                                orderPanel(iCnt).purint_list.tar_sizeCode = prnt_CodeTextBox.Text
                                orderPanel(iCnt).purint_list.tar_surfaceCode = CodeTextBox2.Text
                            Else
                                orderPanel(iCnt).purint_list.tar_sizeCode = prnt_CodeTextBox.Text
                                orderPanel(iCnt).purint_list.tar_surfaceCode = ""
                            End If
                            'code:ラミネート表示（割当の違い危険）
                            If cmbPrntRami.Text = "ラミネートをお選び下さい" Or cmbPrntRami.Text = "----------" Then

                                ' The placeholder or separator means no laminate, so
                                ' target_laminate is cleared and tar_Optionode stays empty from
                                ' the reset above.
                                orderPanel(iCnt).purint_list.target_laminate = ""
                                orderPanel(iCnt).Label16.Text = ""

                            Else


                                ' A real laminate choice goes into both target_laminate and the
                                ' Label16 caption, and its code from CodeTextBox1 into
                                ' tar_Optionode.
                                orderPanel(iCnt).purint_list.target_laminate = cmbPrntRami.Text

                                orderPanel(iCnt).Label16.Text = cmbPrntRami.Text

                                orderPanel(iCnt).purint_list.tar_Optionode = CodeTextBox1.Text
                            End If

                            ' A red Panel3 is turned DimGray once the panel has received settings;
                            ' other colours are left as they are.
                            If orderPanel(iCnt).Panel3.BackColor = Color.Red Then
                                orderPanel(iCnt).Panel3.BackColor = Color.DimGray
                            End If
                            Exit For '指定パネルを更新後終了
                        End If
                    Next
                Next

            Else
                MessageBox.Show("画像が選ばれていません。")
                Exit Sub
            End If

            Try
                If orderPanel.Length > 0 Then
                    PhotoRunVisible = False
                    ' The scan stops at the first panel whose category is one of the two photo-run
                    ' categories; finding one shows Button7.
                    For iPnlCnt As Integer = 0 To orderPanel.Length - 1
                        If orderPanel(iPnlCnt).Label2.Text = "ポストカード" Or orderPanel(iPnlCnt).Label2.Text = "ウェルカムボードおよび販促グッズ" Then
                            PhotoRunVisible = True
                            Exit For
                        End If
                    Next
                    If PhotoRunVisible = True Then
                        Button7.Visible = True
                    Else
                        Button7.Visible = False
                        ' With no photo-run category left, a pending photo run request is
                        ' withdrawn: the flag is cleared, PR_Move and PR_Photo are emptied and
                        ' both button captions return to their request text.
                        If sendPhotoRun = True Then
                            MessageBox.Show("フォトラン対応商品がない為フォトラン用データの送信はキャンセルされます。")
                            sendPhotoRun = False
                            PR_Move = ""
                            PR_Photo = ""
                            Button7.Text = "フォトランのお申し込み"
                            Button8.Text = "フォトランのお申し込み"
                        End If
                    End If
                End If
            Catch ex As Exception
                ' Any exception raised during the scan is shown as a message box; the handler then
                ' still returns focus to pnlPrntBody.
                MessageBox.Show(ex.Message)
            End Try
            pnlPrntBody.Focus()
        Else
            MsgBox("発注内容が決まっていません。ご確認ください。", MsgBoxStyle.Information, "注意")
            Exit Sub
        End If


    End Sub
#End Region

#Region "注文キャンセル"
    Private Sub btnPrntCansel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrntCansel.Click
        ' Cancel clears the panel selection through un_select_panel and sets canceled.
        un_select_panel()
        canceled = True

        ' Ftp1.AbortData is called only while ftpstart is set, that is, only when a transfer has
        ' been started.
        If ftpstart = True Then
            Ftp1.AbortData()
        End If
    End Sub
#End Region

    Private Sub 動作設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

End Class
