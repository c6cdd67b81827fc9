' Copies the album specification chosen on the main form into a new entry of the shared
' c_order_New array and then opens the custom-set dialog. It also looks up option names and
' backing-board style records in the ALBUM_DBDataSet tables. Button3_Click appends one entry per
' click and uses add_custumcnt both as the next free index and as the running count, so any other
' code that reads c_order_New depends on that value. Depending on the field, a field tied to a
' hidden control is either cleared to "" or left as it was. CheckOptionName and the style handler
' build DataTable.Select filter strings with single quotes doubled, and they send any exception
' message to lstInfo instead of raising it.
Imports dartPowerTCP = Dart.PowerTCP.SecureFtp
Imports Microsoft.VisualBasic.FileIO
Imports System.Web.HttpUtility
Imports System.Drawing.Printing
Imports System.Management

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " フォーム変数定義 "

    ' オプションチェックボックスの宣言

    'フォーム変数定義

#End Region

    '**************************************************************
    '* 機能：　オプション名からオプションコードを返す
    '*
    '* 引数：　opname       : オプション名
    '*
    '* 戻り値：オプションコード
    '*
    '**************************************************************
    Private Function CheckOptionName(ByVal opname As String)
        ' The function has no declared return type, so it returns an Object. Every path puts a
        ' String in it: either "" or a name read from the table.
        CheckOptionName = ""
        Select Case opname
            ' Empty input returns "" at once and never queries the table.
            Case ""
                CheckOptionName = ""
            Case Else
                Try
                    Dim dr() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow
                    ' The % on both sides makes this a substring match. Doubling single quotes
                    ' stops a quote inside the name from ending the filter literal. For example,
                    ' "ABC" matches stored names "ABC" and "XABCY" alike.
                    dr = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select("ALBM_OPTION_NM LIKE '%" & opname.Replace("'", "''") & "%'")
                    ' Only the first returned row is used, so when several names contain the
                    ' input, the row order from Select decides the result. The value returned is
                    ' the table's stored ALBM_OPTION_NM, not the input text.
                    If dr.Length > 0 Then
                        '該当するレコードがあった場合
                        CheckOptionName = dr(0).ALBM_OPTION_NM
                    End If
                Catch ex As Exception
                    ' On any exception the result falls back to "" and the message is logged, so a
                    ' caller sees the same value for a failure as for no match.
                    CheckOptionName = ""
                    lstInfo.Items.Add(ex.Message)
                End Try
        End Select

    End Function
    '■20130627
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' These shared values are set before any entry is built, so they are already in place when
        ' the dialog opens at the end of this handler.
        hensyu = False
        coll_frm = "main"
        ' A negative count means no entry exists yet. The array is recreated with a single slot,
        ' dropping any earlier contents, and the count starts at 0.
        If add_custumcnt < 0 Then
            ReDim c_order_New(0)

            add_custumcnt = 0    '新しく追加される分
            ' The label identifies the slot as a new registration rather than an edit of an
            ' existing set.
            c_order_New(add_custumcnt).c_abmName = "新規登録"

            '■20130603
            c_order_New(add_custumcnt).c_ALBUM_AL_ALBUM_ALBM_NM = ComboBox6.Text
            ' The core specification fields are copied from the combo texts every time, even when
            ' a combo is empty.
            c_order_New(add_custumcnt).c_ALBUM_AL_SIZE_SZ_NM = ComboBox7.Text
            c_order_New(add_custumcnt).c_ALBUM_AL_PAGE_PG_NM = ComboBox8.Text
            c_order_New(add_custumcnt).c_ALBUM_AL_IN_UVMEN_LMNT_NM = ComboBox9.Text
            c_order_New(add_custumcnt).c_ALBUM_AL_IN_MEN_TXTR_NM = mensituComboBox.Text
            c_order_New(add_custumcnt).c_ALBUM_AL_BASE_COL_BS_COL = ComboBox2.Text
            c_order_New(add_custumcnt).c_ALBUM_AL_HYOU_CVR_NM = Hyoushi_nameComboBox.Text
            c_order_New(add_custumcnt).c_ALBUM_AL_BOX_BOX_NM = Box_nameComboBox.Text


            If ComboBox11.Visible = True Then
                ' The box coating, box quantity, mini-book option and mini-book quantity fields
                ' are written only while their controls are shown. In a freshly created slot, a
                ' hidden control leaves the field at its default value (Nothing for a String), not
                ' "".
                c_order_New(add_custumcnt).c_ALBUM_AL_BOX_COL_BOX_OPTION = ComboBox11.Text         'ボックスコーティング名称
            End If

            If cmbBoxQuantity.Visible = True Then
                c_order_New(add_custumcnt).c_ALBUM_AL_BOX_BOX_QUANTITY = cmbBoxQuantity.Text        'ボックス数量
            End If

            c_order_New(add_custumcnt).c_ALBUM_AL_MINI_MNBK_NM = MinibookComboBox.Text         'ミニブック

            If ComboBox12.Visible = True Then
                c_order_New(add_custumcnt).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = ComboBox12.Text       'ミニブックオプション名
            End If

            If cmbMiniQuantity_1.Visible = True Then
                c_order_New(add_custumcnt).c_ALBUM_AL_MINI_MNBK_QUANTITY = cmbMiniQuantity_1.Text       'ミニブック数量
            End If
            ' Unlike the box and mini-book fields, the cover colour, cloth and second-colour
            ' fields are set to "" when their group is hidden. This way they never carry text from
            ' a combo the user could not see.
            If grpOption1.Visible = True Then
                c_order_New(add_custumcnt).c_ALBUM_AL_HYOU_COL_CLR_NM = ComboBox15.Text       '表紙名
            Else
                c_order_New(add_custumcnt).c_ALBUM_AL_HYOU_COL_CLR_NM = ""
            End If
            If grpOption2.Visible = True Then
                c_order_New(add_custumcnt).c_ALBUM_AL_HYOU_TEMP_TMP_NM = ComboBox1.Text       'カラー布クロス名
            Else
                c_order_New(add_custumcnt).c_ALBUM_AL_HYOU_TEMP_TMP_NM = ""
            End If
            If grpOption3.Visible = True Then
                c_order_New(add_custumcnt).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = ComboBox10.Text       '表紙名
            Else
                c_order_New(add_custumcnt).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = ""
            End If

            ' The backing-board style name is saved only while its combo is shown. Otherwise it is
            ' cleared.
            If cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True Then
                c_order_New(add_custumcnt).c_ALBUM_AL_BB_STYLE_STYLE_NM = cmb_DATA_ALBUM_AL_BB_STYLE.Text       '台紙スタイル
            Else
                c_order_New(add_custumcnt).c_ALBUM_AL_BB_STYLE_STYLE_NM = ""
            End If
            'エラチェックコントロールループ
            For loop_i As Integer = 0 To 11
                'CheckBoxが表示の時
                If optCheck(loop_i).Visible = True Then
                    ' The entry structure has twelve separately named option fields, so each index
                    ' needs its own case. A visible, checked box stores its caption, a visible,
                    ' unchecked box stores "", and a hidden box leaves its field untouched. For
                    ' example, if optCheck(3) is shown and checked, OPTION_NM_3 gets its text,
                    ' while a hidden optCheck(4) leaves OPTION_NM_4 at its default.
                    Select Case loop_i
                        Case 0
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = ""       'オプション名
                            End If
                        Case 1
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = ""       'オプション名
                            End If
                        Case 2
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = ""       'オプション名
                            End If
                        Case 3
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = ""       'オプション名
                            End If
                        Case 4
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = ""       'オプション名
                            End If
                        Case 5
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = ""       'オプション名
                            End If
                        Case 6
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = ""       'オプション名
                            End If
                        Case 7
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = ""       'オプション名
                            End If
                        Case 8
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = ""       'オプション名
                            End If
                        Case 9
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = ""       'オプション名
                            End If
                        Case 10
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = ""       'オプション名
                            End If
                        Case 11
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = ""       'オプション名
                            End If
                    End Select
                End If
            Next
            ' The count becomes 1, so the next click takes the Else branch and appends instead of
            ' recreating the array.
            add_custumcnt = add_custumcnt + 1
        Else
            'オーダー数を取得する（オーダー数を決定する）
            ReDim Preserve c_order_New(add_custumcnt)

            ' Before this line, ReDim Preserve with upper bound add_custumcnt grows the array by
            ' one slot and keeps earlier entries. This holds when the upper bound was
            ' add_custumcnt - 1. For example, with a count of 2, indexes 0–1 become 0–2, index 2
            ' is filled, and the count ends at 3.
            c_order_New(add_custumcnt).c_abmName = "新規登録"    'アルバムネームのコンボボックスに表示

            '■20130603
            c_order_New(add_custumcnt).c_ALBUM_AL_ALBUM_ALBM_NM = ComboBox6.Text
            ' These are the same unconditional copies as in the first-entry branch. The two
            ' branches must be kept in step when a field is added.
            c_order_New(add_custumcnt).c_ALBUM_AL_SIZE_SZ_NM = ComboBox7.Text
            c_order_New(add_custumcnt).c_ALBUM_AL_PAGE_PG_NM = ComboBox8.Text
            c_order_New(add_custumcnt).c_ALBUM_AL_IN_UVMEN_LMNT_NM = ComboBox9.Text
            c_order_New(add_custumcnt).c_ALBUM_AL_IN_MEN_TXTR_NM = mensituComboBox.Text
            c_order_New(add_custumcnt).c_ALBUM_AL_BASE_COL_BS_COL = ComboBox2.Text
            c_order_New(add_custumcnt).c_ALBUM_AL_HYOU_CVR_NM = Hyoushi_nameComboBox.Text
            c_order_New(add_custumcnt).c_ALBUM_AL_BOX_BOX_NM = Box_nameComboBox.Text


            If ComboBox11.Visible = True Then
                ' As in the first branch, a hidden coating or quantity control leaves the new
                ' slot's field at its default value instead of "".
                c_order_New(add_custumcnt).c_ALBUM_AL_BOX_COL_BOX_OPTION = ComboBox11.Text         'ボックスコーティング名称
            End If

            If cmbBoxQuantity.Visible = True Then
                c_order_New(add_custumcnt).c_ALBUM_AL_BOX_BOX_QUANTITY = cmbBoxQuantity.Text        'ボックス数量
            End If

            c_order_New(add_custumcnt).c_ALBUM_AL_MINI_MNBK_NM = MinibookComboBox.Text         'ミニブック

            If ComboBox12.Visible = True Then
                c_order_New(add_custumcnt).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = ComboBox12.Text       'ミニブックオプション名
            End If

            If cmbMiniQuantity_1.Visible = True Then
                c_order_New(add_custumcnt).c_ALBUM_AL_MINI_MNBK_QUANTITY = cmbMiniQuantity_1.Text       'ミニブック数量
            End If

            ' 表紙
            If grpOption1.Visible = True Then
                ' The cover colour is taken from ComboBox15 only while grpOption1 is shown.
                ' Otherwise it is cleared.
                c_order_New(add_custumcnt).c_ALBUM_AL_HYOU_COL_CLR_NM = ComboBox15.Text       '表紙名
            Else
                c_order_New(add_custumcnt).c_ALBUM_AL_HYOU_COL_CLR_NM = ""
            End If
            'カラー布
            If grpOption2.Visible = True Then
                ' The cloth template name comes from ComboBox1 only while grpOption2 is shown.
                c_order_New(add_custumcnt).c_ALBUM_AL_HYOU_TEMP_TMP_NM = ComboBox1.Text       'カラー布クロス名
            Else
                c_order_New(add_custumcnt).c_ALBUM_AL_HYOU_TEMP_TMP_NM = ""
            End If
            '二色台紙
            If grpOption3.Visible = True Then
                ' The second-colour board name comes from ComboBox10 only while grpOption3 is
                ' shown.
                c_order_New(add_custumcnt).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = ComboBox10.Text       '表紙名
            Else
                c_order_New(add_custumcnt).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = ""
            End If

            If cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True Then
                c_order_New(add_custumcnt).c_ALBUM_AL_BB_STYLE_STYLE_NM = cmb_DATA_ALBUM_AL_BB_STYLE.Text       '台紙スタイル
            Else
                c_order_New(add_custumcnt).c_ALBUM_AL_BB_STYLE_STYLE_NM = ""
            End If

            'エラチェックコントロールループ
            For loop_i As Integer = 0 To 11
                'CheckBoxが表示の時
                If optCheck(loop_i).Visible = True Then
                    ' Same index-to-field mapping as above. Hidden check boxes leave the fields of
                    ' the appended slot untouched.
                    Select Case loop_i
                        Case 0
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = ""       'オプション名
                            End If
                        Case 1
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = ""       'オプション名
                            End If
                        Case 2
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = ""       'オプション名
                            End If
                        Case 3
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = ""       'オプション名
                            End If
                        Case 4
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = ""       'オプション名
                            End If
                        Case 5
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = ""       'オプション名
                            End If
                        Case 6
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = ""       'オプション名
                            End If
                        Case 7
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = ""       'オプション名
                            End If
                        Case 8
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = ""       'オプション名
                            End If
                        Case 9
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = ""       'オプション名
                            End If
                        Case 10
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = ""       'オプション名
                            End If
                        Case 11
                            If optCheck(loop_i).Checked = True Then
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = optCheck(loop_i).Text       'オプション名
                            Else
                                c_order_New(add_custumcnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = ""       'オプション名
                            End If
                    End Select
                End If
            Next
            ' After every click, add_custumcnt stays equal to the number of filled slots and to
            ' the index the next click will use.
            add_custumcnt = add_custumcnt + 1
        End If
        ' A new frmCustomSet is created only when the current instance is not showing. It is
        ' assigned to the shared variable, shown modally with this form as owner, and disposed
        ' after it closes. The handler therefore blocks until the dialog is dismissed.
        If Not frmCustomSetEdit.Visible = True Then
            frmCustomSetEdit = New frmCustomSet
            frmCustomSetEdit.ShowDialog(Me)
            frmCustomSetEdit.Dispose()

        End If
    End Sub
    '■20130604
    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click

    End Sub

    ''' <summary>
    ''' Finds the backing-board style that fits the selected album, size and surface, and fills the
    ''' style code and name boxes from the first match.
    ''' </summary>
    Private Sub cmb_DATA_ALBUM_AL_BB_STYLE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_DATA_ALBUM_AL_BB_STYLE.SelectedIndexChanged
        Dim H_name As String
        H_name = ComboBox6.Text
        ' Wrapping the value in commas lets the filter match whole comma-separated tokens in the
        ' stored lists instead of fragments of longer values.
        H_name = "," & H_name & ","
        ' The size text goes through GetSizeCher before matching, so the filter compares its
        ' result, not the combo text itself.
        Dim Size As String = GetSizeCher(ComboBox7.Text)
        Dim S_name As String = Size
        S_name = "," & S_name & ","
        'lmntが含まれていればIDを表示させとく。
        Dim lmnt_ID As String
        lmnt_ID = mensituComboBox.Text
        ' The surface combo text is wrapped the same way and is matched against the LMNT_NM list.
        lmnt_ID = "," & lmnt_ID & ","
        Try
            If H_name <> "" Then
                Dim dr() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLERow
                ' ALBM_NM must match the wrapped album name with no surrounding %, so it is
                ' compared as a whole value. ALBM_SZ and LMNT_NM must contain the wrapped token or
                ' equal ",0,", which matches any selection. For example, stored ",20,30," matches
                ' size "30" through ",30," but not size "3", because ",3," does not occur in it.
                dr = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLE.Select("ALBM_NM LIKE '" & H_name.Replace("'", "''") & "'" & " AND (" & "ALBM_SZ" & " LIKE " & "'%" & S_name.Replace("'", "''") & "%' OR ALBM_SZ = ',0,') AND " & "(LMNT_NM LIKE " & "'%" & lmnt_ID.Replace("'", "''") & "%' OR LMNT_NM =',0,')")
                If dr.Length > 0 Then
                    ' Only the first matching row is used.
                    txt_DATA_ALBUM_AL_BB_STYLE_code.Text = dr(0).OPTION_CD
                    txt_DATA_ALBUM_AL_BB_STYLE_NM.Text = dr(0).STYLE_NM
                Else
                    '該当するレコードがない場合
                    txt_DATA_ALBUM_AL_BB_STYLE_code.Text = ""
                    ' Both boxes are cleared when nothing matches, so values from an earlier
                    ' selection are not left on screen.
                    txt_DATA_ALBUM_AL_BB_STYLE_NM.Text = ""
                End If
            End If
        Catch ex As Exception
            ' On an exception the message is logged and both text boxes keep whatever they held
            ' before.
            lstInfo.Items.Add(ex.Message)
        End Try
    End Sub

End Class
