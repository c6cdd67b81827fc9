' Handles the school-mode controls on the main form: a drop list, a button that adds panels again
' for chosen entries, a thumbnail toggle, a memo dialog, cancel and exit. When something is
' dragged onto lst_Sclool, the handler records how many items lstPN2_6 held. It then clears lists
' and removes order panels according to the shared flags initializeList and tabChange, and accepts
' only file drops, as copies. When the list loses focus or the drag leaves it, the list is hidden
' and pnlSchool_Body shown again. The other-size button parses each lstPN2_4 item as a number and
' finds the order panel whose Name matches it. It then hands that panel's file name, path and
' Label17 number through shared fields to orderPanel_Addpanel_school while add_order is True.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "学校モード動作"

    Private Sub lst_Sclool_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lst_Sclool.DragEnter
        ' BeforePrintCount stays 0 for an empty lstPN2_6; otherwise it takes the count before any
        ' clearing below, e.g. 4 items give 4.
        BeforePrintCount = 0
        If lstPN2_6.Items.Count > 0 Then
            BeforePrintCount = lstPN2_6.Items.Count
        End If

        ' With initializeList set, every related list is emptied; otherwise only lst_Sclool is,
        ' and the other lists keep their items.
        If initializeList = True Then
            lst_Sclool.Items.Clear()
            lstPN2_2.Items.Clear()
            lstPN2_6.Items.Clear()
            lstPN2_4.Items.Clear()
            lstEtcMain.Items.Clear()
            lstPrntMain.Items.Clear()
            lstpic.Items.Clear()

            ' When ctrCnt is above zero, all panels go through orderPanel_DellAllpanel and the
            ' counter and UpanelY reset. When ctrCnt is zero but inisialCnt is 1, only
            ' orderPanel(0) is taken out of the container.
            If ctrCnt > 0 Then
                orderPanel_DellAllpanel()
                ctrCnt = 0
                UpanelY = 0
            Else
                If inisialCnt = 1 Then
                    pnlSchool_Body.Controls.Remove(orderPanel(0))
                    UpanelY = 0
                End If
            End If
        Else
            lst_Sclool.Items.Clear()
        End If

        If tabChange = True Then
            lst_Sclool.Items.Clear()
            lstPrntMain.Items.Clear()
            lstPN2_2.Items.Clear()
            lstPN2_6.Items.Clear()
            lstPN2_4.Items.Clear()
            lstEtcMain.Items.Clear()
            lstpic.Items.Clear()

            If ctrCnt > 0 Then
                ' The loop runs from 0 to ctrCnt inclusive, so ctrCnt 3 visits four slots. Each
                ' panel is disposed and its slot set to Nothing.
                For a As Integer = 0 To ctrCnt
                    pnlSchool_Body.Controls.Remove(orderPanel(a))
                    orderPanel(a).Dispose()
                    orderPanel(a) = Nothing
                Next
                UpanelY = 0
            Else
                If inisialCnt = 1 Then
                    pnlSchool_Body.Controls.Remove(orderPanel(0))
                    orderPanel(0) = Nothing
                    UpanelY = 0
                End If
            End If
        End If

        ''最後にドラッグされている物がファイルなら
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

    ''' <summary>
    ''' DragLeave and Leave both swap visibility back, so the list shows only while in use.
    ''' </summary>
    Private Sub lst_Sclool_DragLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_Sclool.DragLeave

        lst_Sclool.Visible = False
        pnlSchool_Body.Visible = True
    End Sub

    Private Sub lst_Sclool_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_Sclool.Leave
        lst_Sclool.Visible = False
        pnlSchool_Body.Visible = True
    End Sub

    Private Sub lst_Sclool_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_Sclool.SelectedIndexChanged

    End Sub

    Private Sub btnSchool_AnotherSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchool_AnotherSize.Click
        Try
            If lstPN2_2.Items.Count > 0 Then
                ' An empty orderPanel array jumps past the Try, and add_order is still reset at
                ' the end.
                If orderPanel.Length = 0 Then
                    Exit Try
                End If

                ' AddSousePno ends up holding the Label17 number of the last matched panel, or 0
                ' when none matched.
                AddSousePno = 0
                If lstPN2_4.Items.Count <> 0 Then

                    Cursor.Current = Cursors.WaitCursor


                    Dim itmCnt As Integer
                    Dim anoPanCnt As Integer
                    Dim sPano As String
                    Dim orderNo As Integer
                    ' The items are copied out before lstPN2_4 is cleared, so the loop walks a
                    ' fixed snapshot; items "3" and "7" give two passes.
                    Dim selNames(lstPN2_4.Items.Count - 1) As Object
                    lstPN2_4.Items.CopyTo(selNames, 0)
                    lstPN2_4.Items.Clear()
                    For itmCnt = 0 To selNames.Length - 1
                        ' Resetting per item means an unmatched number leaves uFname and uFpath
                        ' empty.
                        uFname = ""
                        uFpath = ""
                        orderNo = 0
                        anoPanCnt = 0
                        ' A non-numeric item throws here, and the Catch ends the click with
                        ' a message.
                        orderNo = Integer.Parse(selNames(itmCnt))
                        For anoPanCnt = 0 To orderPanel.Length - 1
                            sPano = orderPanel(anoPanCnt).Name
                            ' The first panel whose Name equals the number ends the inner loop, so
                            ' each item handles at most one panel.
                            If sPano = orderNo Then

                                orderPanel(anoPanCnt).Panel1.BackColor = System.Drawing.Color.White

                                orderPanel(anoPanCnt).Label1.ForeColor = System.Drawing.Color.Black
                                orderPanel(anoPanCnt).Label2.ForeColor = System.Drawing.Color.Black
                                orderPanel(anoPanCnt).Label14.ForeColor = System.Drawing.Color.Black
                                orderPanel(anoPanCnt).Label16.ForeColor = System.Drawing.Color.Black

                                orderPanel(anoPanCnt).Label12.ForeColor = System.Drawing.Color.Black
                                orderPanel(anoPanCnt).Label15.ForeColor = System.Drawing.Color.Black
                                orderPanel(anoPanCnt).BackColor = Drawing.Color.FromArgb(236, 233, 216)
                                DirectCast(orderPanel(anoPanCnt).RasterImageViewer1, Control).BackColor = Color.Silver

                                uFname = orderPanel(anoPanCnt).Label15.Text
                                uFpath = orderPanel(anoPanCnt).purint_list.tar_Fpath
                                ' add_order stays True for the rest of the items and goes back to
                                ' False only after the Try.
                                add_order = True
                                AddSousePno = CInt(orderPanel(anoPanCnt).Label17.Text)
                                orderPanel_Addpanel_school(anoPanCnt)
                                Exit For
                            End If
                        Next

                    Next
                    Cursor.Current = Cursors.Default

                Else
                    MessageBox.Show("画像を選んで下さい")
                    ' Exit Sub returns before the add_order reset, unlike the Exit Try paths.
                    Exit Sub
                End If

            Else
                MessageBox.Show("画像が登録されていません。")
                Exit Try

            End If
        Catch ex As Exception
            ' The wait cursor set above may still be active when an item fails.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
        add_order = False
    End Sub

    Private Sub chck_schoolThunb_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chck_schoolThunb.CheckedChanged
        ' Both CheckedChanged and Click copy the box state into showThumb, so the flag follows the
        ' box whichever event fires.
        If chck_schoolThunb.Checked = True Then
            showThumb = True
        Else
            showThumb = False
        End If
    End Sub

    Private Sub chck_schoolThunb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chck_schoolThunb.Click
        If chck_schoolThunb.Checked = True Then
            showThumb = True
        Else
            showThumb = False
        End If
    End Sub

    Private Sub btn_school_Memo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_school_Memo.Click

        ' ShowDialog blocks until the memo form closes; it is then disposed and focus goes back to
        ' the panel body.
        Dim frm As New frmMemo
        frm.ShowDialog()
        frm.Dispose()
        pnlSchool_Body.Focus()

    End Sub

    Private Sub btn_school_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_school_Cancel.Click

        ' Panels are unselected and canceled is raised first; AbortData is called only while
        ' ftpstart is True.
        un_select_panel()
        canceled = True

        If ftpstart Then
            Ftp1.AbortData()
        End If
    End Sub

    Private Sub btn_school_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_school_Exit.Click
        Close()
    End Sub

#End Region

End Class
