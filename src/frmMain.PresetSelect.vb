' Fills the main order form from a chosen preset and checks quantity input typed into two fields.
' Picking a name in ComboBox13 searches c_order_New for the first entry whose c_abmName matches
' and copies its album settings into the form's combo boxes, option check boxes and option groups.
' Button4 stores the current album name in a_type and opens Form8. The two TextChanged handlers
' parse the typed number, show a message when parsing fails and write default values back into the
' form.
Imports DALNOLOR.Global_Module
Imports System.Globalization

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " 共通変数 "

#End Region

    ''' <summary>
    ''' Walks c_order_New from index 0 and stops at the first name match through the Exit Sub at the
    ''' end of the block. If two entries share a name, only the earlier one is used. If nothing
    ''' matches, the form is left unchanged.
    ''' </summary>
    Private Sub ComboBox13_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox13.SelectedIndexChanged
        Dim int_loop_cnt, int_loop_cnt2, int_array_len As Integer
        Dim tx_ComboBox_ALBM_NM As String = ""
        tx_ComboBox_ALBM_NM = ComboBox13.Text

        Dim str_name_next As String = "" '検索読込変数
        int_loop_cnt = 0

        int_array_len = c_order_New.Length() '配列件数
        int_loop_cnt = 0
        Dim str_Compare As String = ""

        For int_loop_cnt = 0 To int_array_len - 1

            str_name_next = c_order_New(int_loop_cnt).c_abmName

            If tx_ComboBox_ALBM_NM = str_name_next Then

                Dim pay_ALBM_NM As String = ""

                ' ComboBox6 gets the preset's album name before Quely_ALL_ALBUM runs, so the list
                ' query happens after the new album name is already on the form.
                ComboBox6.Text = c_order_New(int_loop_cnt).c_ALBUM_AL_ALBUM_ALBM_NM

                Quely_ALL_ALBUM() '選択変更時にアルバム名リストを取得。

                pay_ALBM_NM = c_order_New(int_loop_cnt).c_ALBUM_AL_ALBUM_ALBM_NM

                ComboBox7.Text = c_order_New(int_loop_cnt).c_ALBUM_AL_SIZE_SZ_NM

                ' Selects the first cover item that equals the preset's cover name when character
                ' width is ignored. For example, full-width "ＡＢＣ" matches "ABC". If no item
                ' matches, the current selection stays.
                If Hyoushi_nameComboBox.Items.Count > 0 Then

                    int_loop_cnt2 = 0 'カウンタ初期化
                    str_Compare = "" 'カウンタ初期化

                    For int_loop_cnt2 = 0 To Hyoushi_nameComboBox.Items.Count - 1

                        Dim myCI As CompareInfo = CultureInfo.CurrentCulture.CompareInfo
                        ' Items are Objects and are converted to String here for the culture-aware
                        ' compare below.
                        str_Compare = Hyoushi_nameComboBox.Items(int_loop_cnt2)
                        '20141129表紙の名称がひらがな（あるいは一部のカタカナ）の時友の会の表紙と認められず、表紙が何も選択されず注文が読込が出来なかったので、フリガナを考慮して比較するにする。
                        If myCI.Compare(str_Compare, c_order_New(int_loop_cnt).c_ALBUM_AL_HYOU_CVR_NM, CompareOptions.IgnoreWidth) = 0 Then
                            Hyoushi_nameComboBox.SelectedIndex = int_loop_cnt2
                            Exit For
                        End If

                    Next int_loop_cnt2


                End If

                ComboBox8.Text = c_order_New(int_loop_cnt).c_ALBUM_AL_PAGE_PG_NM
                ' The base colour is overwritten only when the preset has one, so an empty value
                ' keeps what ComboBox2 already shows. ComboBox15, ComboBox1 and ComboBox10 below
                ' are cleared instead.
                If c_order_New(int_loop_cnt).c_ALBUM_AL_BASE_COL_BS_COL <> "" Then
                    ComboBox2.Text = c_order_New(int_loop_cnt).c_ALBUM_AL_BASE_COL_BS_COL
                End If

                Box_nameComboBox.Text = c_order_New(int_loop_cnt).c_ALBUM_AL_BOX_BOX_NM
                ' ComboBox11 is made visible only when a box option exists. This method never
                ' hides it again, so it can stay visible after an earlier preset.
                If c_order_New(int_loop_cnt).c_ALBUM_AL_BOX_COL_BOX_OPTION <> "" Then
                    ComboBox11.Visible = True
                    ComboBox11.Text = c_order_New(int_loop_cnt).c_ALBUM_AL_BOX_COL_BOX_OPTION
                End If

                '20140314
                If c_order_New(int_loop_cnt).c_ALBUM_AL_BOX_BOX_QUANTITY <> "" Then
                    ' An empty box quantity falls back to "1" rather than leaving the field blank.
                    cmbBoxQuantity.Text = c_order_New(int_loop_cnt).c_ALBUM_AL_BOX_BOX_QUANTITY
                Else
                    cmbBoxQuantity.Text = "1"
                End If

                If c_order_New(int_loop_cnt).c_ALBUM_AL_HYOU_COL_CLR_NM <> "" Then
                    ComboBox15.Text = c_order_New(int_loop_cnt).c_ALBUM_AL_HYOU_COL_CLR_NM
                Else
                    ComboBox15.Text = ""
                End If

                If c_order_New(int_loop_cnt).c_ALBUM_AL_HYOU_TEMP_TMP_NM <> "" Then
                    ComboBox1.Text = c_order_New(int_loop_cnt).c_ALBUM_AL_HYOU_TEMP_TMP_NM
                Else
                    ComboBox1.Text = ""
                End If


                If c_order_New(int_loop_cnt).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM <> "" Then
                    ' grpOption3 is shown when a second colour exists but is not hidden otherwise.
                    ' Only ComboBox10's text is cleared.
                    grpOption3.Visible = True
                    ComboBox10.Text = c_order_New(int_loop_cnt).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM
                Else
                    ComboBox10.Text = ""
                End If
                Dim tx_temp As String = ""
                Dim intB As Integer
                intB = 0
                ' Scans check boxes 0 to 11 and skips hidden ones. A visible box is checked when
                ' its text equals any non-empty preset option name 0 to 11. For example, if
                ' OPTION_NM_3 equals optCheck(5).Text, then optCheck(5) is checked. No box is ever
                ' unchecked here, so checks from earlier selections remain.
                For intB = 0 To 11
                    If optCheck(intB).Visible = True Then
                        tx_temp = optCheck(intB).Text

                        If c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 <> "" Then
                            If tx_temp = c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 Then
                                optCheck(intB).Checked = True
                            End If
                        End If
                        If c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 <> "" Then
                            If tx_temp = c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 Then
                                optCheck(intB).Checked = True
                            End If
                        End If
                        If c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 <> "" Then
                            If tx_temp = c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 Then
                                optCheck(intB).Checked = True
                            End If
                        End If
                        If c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 <> "" Then
                            If tx_temp = c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 Then
                                optCheck(intB).Checked = True
                            End If
                        End If
                        If c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 <> "" Then
                            If tx_temp = c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 Then
                                optCheck(intB).Checked = True
                            End If
                        End If
                        If c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 <> "" Then
                            If tx_temp = c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 Then
                                optCheck(intB).Checked = True
                            End If
                        End If
                        If c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 <> "" Then
                            If tx_temp = c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 Then
                                optCheck(intB).Checked = True
                            End If
                        End If
                        If c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 <> "" Then
                            If tx_temp = c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 Then
                                optCheck(intB).Checked = True
                            End If
                        End If
                        If c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 <> "" Then
                            If tx_temp = c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 Then
                                optCheck(intB).Checked = True
                            End If
                        End If
                        If c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 <> "" Then
                            If tx_temp = c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 Then
                                optCheck(intB).Checked = True
                            End If
                        End If
                        If c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 <> "" Then
                            If tx_temp = c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 Then
                                optCheck(intB).Checked = True
                            End If
                        End If
                        If c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 <> "" Then
                            If tx_temp = c_order_New(int_loop_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 Then
                                optCheck(intB).Checked = True
                            End If
                        End If

                    End If
                Next intB
                ComboBox9.Text = c_order_New(int_loop_cnt).c_ALBUM_AL_IN_UVMEN_LMNT_NM
                mensituComboBox.Text = c_order_New(int_loop_cnt).c_ALBUM_AL_IN_MEN_TXTR_NM

                MinibookComboBox.Text = c_order_New(int_loop_cnt).c_ALBUM_AL_MINI_MNBK_NM
                If c_order_New(int_loop_cnt).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM <> "" Then
                    ' As with ComboBox11, the mini-book option combo is only ever made visible
                    ' here.
                    ComboBox12.Visible = True
                    ComboBox12.Text = c_order_New(int_loop_cnt).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM
                End If

                '20140314
                If c_order_New(int_loop_cnt).c_ALBUM_AL_MINI_MNBK_QUANTITY <> "" Then
                    ' A missing mini-book quantity defaults to "1", the same way as the box
                    ' quantity.
                    cmbMiniQuantity_1.Text = c_order_New(int_loop_cnt).c_ALBUM_AL_MINI_MNBK_QUANTITY
                Else
                    cmbMiniQuantity_1.Text = "1"
                End If

                '20111227

                If c_order_New(int_loop_cnt).c_ALBUM_AL_BB_STYLE_STYLE_NM <> "" Then
                    ' The style is applied only when present, otherwise the previous style text
                    ' stays.
                    cmb_DATA_ALBUM_AL_BB_STYLE.Text = c_order_New(int_loop_cnt).c_ALBUM_AL_BB_STYLE_STYLE_NM
                End If

                ' Leaves after the first matching entry, so later entries with the same name are
                ' never read.
                Exit Sub
            End If
        Next

    End Sub
    ''' <summary>
    ''' Show opens Form8 without waiting for it, so a_type must be set before the call for Form8 to
    ''' see the album name.
    ''' </summary>
    Private Sub Button4_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        '修正確認パスワード実行>> 
        a_type = ComboBox6.Text

        Dim f As New Form8

        f.Show()
        '<< 修正確認パスワードを行うです。
    End Sub

    ''' <summary>
    ''' Accepts any text that Integer.Parse can read. Negative numbers such as "-2" pass through
    ''' unchanged, while "0" is replaced by "1".
    ''' </summary>
    Private Sub ComboBox4_TextChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox4.TextChanged
        Dim checkRes As Boolean
        Dim tx_susuu As String = ""
        Dim int_susuu As Integer = 0

        tx_susuu = ComboBox4.Text

        ' A blank field counts as "1", so clearing the combo does not raise the error message.
        If tx_susuu = "" Then
            tx_susuu = "1"
        End If

        Try
            checkRes = True
            ' Throws on non-numeric text, on decimals such as "3.5" and on values beyond the
            ' Integer range. All of these land in the Catch.
            int_susuu = Integer.Parse(tx_susuu)

        Catch ex As Exception
            checkRes = False
        End Try

        If checkRes = False Then
            MessageBox.Show("入力内容に不備があります。" & vbNewLine & "再度ご入力お願いいたします。")
            ' Setting Text raises TextChanged again. "1" then parses cleanly, so the second pass
            ' ends without a message.
            ComboBox4.Text = "1"
            Exit Sub
        End If

        If int_susuu = 0 Then
            ComboBox4.Text = "1"
        End If

    End Sub


    ''' <summary>
    ''' Unlike ComboBox4, this handler has no blank default, so an empty TextBox13 fails to parse
    ''' and shows the message.
    ''' </summary>
    Private Sub TextBox13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged
        Dim checkRes As Boolean
        Dim tx_susuu As String = ""
        Dim int_susuu As Integer = 0

        tx_susuu = TextBox13.Text

        Try
            checkRes = True
            int_susuu = Integer.Parse(tx_susuu)

        Catch ex As Exception
            checkRes = False
        End Try

        If checkRes = False Then
            MessageBox.Show("入力内容に不備があります。" & vbNewLine & "再度ご入力お願いいたします。")
            ' Writing "0" raises this handler again. On that pass "0" parses to zero, so
            ' cmbPrntQuantity is set to "1". For example, clearing the box leads to the message,
            ' then "0" in TextBox13, then "1" in cmbPrntQuantity.
            TextBox13.Text = "0"
            Exit Sub
        End If

        ' A zero here changes cmbPrntQuantity, not TextBox13, which keeps showing "0".
        If int_susuu = 0 Then
            cmbPrntQuantity.Text = "1"
        End If
    End Sub


End Class
