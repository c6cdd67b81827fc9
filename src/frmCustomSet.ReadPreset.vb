' Fills the custom-set form from one saved order record, going field by field through album, size,
' page, cover, inner parts, twelve option slots, cover colours and template, style, box and
' minibook. Each value is matched by exact display text against a combo box's items or a visible
' option checkbox's caption, and a match selects that item or ticks that box. When a value cannot
' be matched, the combo box usually shows the raw text instead, the field in c_order_New is
' blanked (or set to "-" for box and minibook), and an entry goes into ErrCntr with ErrCnt as the
' next free slot. The steps run in a fixed order because later checks read control state that
' earlier steps set, such as the style combo box's visibility. Callers can read ErrCnt and the
' first ErrCnt entries of ErrCntr afterwards to see which fields failed to load.
Partial Public Class frmCustomSet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads c_order_New(index) into the form controls. The index is not range-checked here, so it
    ''' must point at an existing record once the array is known to be non-empty. Each field is
    ''' matched in turn, and a failure on one field does not stop the later fields from loading.
    ''' </summary>
    Private Sub ReadStructer(ByVal index As Integer)
        Dim colName As String = ""
        Dim loop_index As Integer
        Dim colVal As String = ""
        Dim fin_flag As Integer = 0
        ' Set back to True before each field. Only a found match clears it, so a loop that runs
        ' zero times or finds nothing leaves it True and the field counts as failed.
        Dim bError As Boolean = True

        ' Both are reset before the empty-order exit below, so an empty load leaves no failures
        ' from the previous order behind. New String(26) gives 27 slots (0 to 26), one for each
        ' field below that can record a failure.
        ErrCntr = New String(26) {}
        ErrCnt = 0

        If c_order_New.Length = 0 Then
            Exit Sub
        End If

        ' Taken before any control is changed, so it holds the album shown before this load. The
        ' album loop compares against it to decide whether the selection must be moved away and
        ' back.
        Dim Prev_Value As String = ComboBox6.Text

        'アルバム名
        bError = True
        colName = ""
        ' Every field below follows the same pattern: read one record field, return early or skip
        ' when it is empty, scan the control, and on a miss change both the control and the
        ' record.
        colName = c_order_New(index).c_ALBUM_AL_ALBUM_ALBM_NM
        ' Of all the fields, only the album and the cover name treat an empty value as a failure.
        ' Every other field just skips when its value is empty and is never counted.
        If colName <> "" Then
            If ComboBox6.Items.Count > 0 Then
                colVal = ""
                For loop_index = 0 To ComboBox6.Items.Count - 1
                    colVal = ComboBox6.GetItemText(ComboBox6.Items(loop_index))
                    If colName = colVal Then
                        ' Setting SelectedIndex to the value it already has does not raise
                        ' SelectedIndexChanged. When the saved album is already selected, the
                        ' selection is first moved to another item (0, or 1 when the match is item
                        ' 0) and then set back. This makes the change event fire again for the
                        ' same album. With a single item there is nothing to move to, so it is skipped.
                        If Prev_Value = colVal AndAlso ComboBox6.Items.Count > 1 Then
                            If loop_index > 0 Then
                                ComboBox6.SelectedIndex = 0
                            Else
                                ComboBox6.SelectedIndex = loop_index + 1
                            End If
                        End If
                        ComboBox6.SelectedIndex = loop_index
                        bError = False
                        Exit For
                    End If
                Next
                ' The scan found no item with this text. The raw name is typed into the combo box
                ' so the user still sees the saved value, and the record field is blanked so it no
                ' longer holds an album the list cannot show.
                If bError = True Then
                    ComboBox6.Text = colName
                    c_order_New(index).c_ALBUM_AL_ALBUM_ALBM_NM = ""
                    ' ErrCnt is both the count of failures and the next free slot. For example, a
                    ' failed album followed by a failed size leaves ErrCntr(0) = "ComboBox6",
                    ' ErrCntr(1) = "ComboBox7" and ErrCnt = 2.
                    ErrCntr(ErrCnt) = "ComboBox6"
                    ErrCnt = ErrCnt + 1
                End If
            End If
        Else
            ' An empty album name selects the first list item, calls Quely_ALL_ALBUM, and is still
            ' recorded as a ComboBox6 failure. This branch runs without the item-count check used
            ' in the non-empty branch.
            ComboBox6.SelectedIndex = 0
            Quely_ALL_ALBUM()
            ErrCntr(ErrCnt) = "ComboBox6"
            ErrCnt = ErrCnt + 1
        End If

        'サイズ名
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_SIZE_SZ_NM
        ' Size, page, box and minibook are gated on the list having items, not on visibility. An
        ' empty list skips the field without recording a failure.
        If colName <> "" AndAlso ComboBox7.Items.Count > 0 Then
            colVal = ""
            For loop_index = 0 To ComboBox7.Items.Count - 1
                colVal = ComboBox7.GetItemText(ComboBox7.Items(loop_index))
                If colName = colVal Then
                    ComboBox7.SelectedIndex = loop_index
                    bError = False
                    Exit For
                End If
            Next
            If bError = True Then
                ComboBox7.Text = colName
                c_order_New(index).c_ALBUM_AL_SIZE_SZ_NM = ""
                ErrCntr(ErrCnt) = "ComboBox7"
                ErrCnt = ErrCnt + 1
            End If
        End If


        'ページ情報
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_PAGE_PG_NM
        ' Same match as the size step, applied to the page combo box. A miss shows the raw text,
        ' blanks the page field and records "ComboBox8".
        If colName <> "" AndAlso ComboBox8.Items.Count > 0 Then
            colVal = ""
            For loop_index = 0 To ComboBox8.Items.Count - 1
                colVal = ComboBox8.GetItemText(ComboBox8.Items(loop_index))
                If colName = colVal Then
                    ComboBox8.SelectedIndex = loop_index
                    bError = False
                    Exit For
                End If
            Next
            If bError = True Then
                ComboBox8.Text = colName
                c_order_New(index).c_ALBUM_AL_PAGE_PG_NM = ""
                ErrCntr(ErrCnt) = "ComboBox8"
                ErrCnt = ErrCnt + 1
            End If
        End If

        '表紙名
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_HYOU_CVR_NM
        ' The cover name works like the album: a non-empty value is looked up only when the list
        ' has items, and an empty value is counted as a failure.
        If colName <> "" Then
            If Hyoushi_nameComboBox.Items.Count > 0 Then
                colVal = ""
                For loop_index = 0 To Hyoushi_nameComboBox.Items.Count - 1
                    colVal = Hyoushi_nameComboBox.GetItemText(Hyoushi_nameComboBox.Items(loop_index))
                    If colName = colVal Then
                        Hyoushi_nameComboBox.SelectedIndex = loop_index
                        bError = False
                        Exit For
                    End If
                Next
                If bError = True Then
                    Hyoushi_nameComboBox.Text = colName
                    c_order_New(index).c_ALBUM_AL_HYOU_CVR_NM = ""
                    ErrCntr(ErrCnt) = "Hyoushi_nameComboBox"
                    ErrCnt = ErrCnt + 1
                End If
            End If
        Else
            ' An empty cover name only records the failure. The cover combo box is left as it is,
            ' and nothing is written back to the record.
            ErrCntr(ErrCnt) = "Hyoushi_nameComboBox"
            ErrCnt = ErrCnt + 1
        End If

        '面質
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_IN_MEN_TXTR_NM
        ' From here on, most combo box fields are gated on Visible rather than on item count. A
        ' visible but empty list makes the loop run zero times, so a non-empty saved value is then
        ' recorded as a failure. A hidden control skips the field without counting it.
        If colName <> "" AndAlso mensituComboBox.Visible = True Then
            colVal = ""
            For loop_index = 0 To mensituComboBox.Items.Count - 1
                colVal = mensituComboBox.GetItemText(mensituComboBox.Items(loop_index))
                If colName = colVal Then
                    mensituComboBox.SelectedIndex = loop_index
                    bError = False
                    Exit For
                End If
            Next
            If bError = True Then
                mensituComboBox.Text = colName
                c_order_New(index).c_ALBUM_AL_IN_MEN_TXTR_NM = ""
                ErrCntr(ErrCnt) = "mensituComboBox"
                ErrCnt = ErrCnt + 1
            End If
        End If

        '基本色
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_BASE_COL_BS_COL
        ' Base colour uses the same visibility-gated match. On a miss the text is shown as typed,
        ' the colour field is cleared, and "ComboBox2" is recorded.
        If colName <> "" AndAlso ComboBox2.Visible = True Then
            colVal = ""
            For loop_index = 0 To ComboBox2.Items.Count - 1
                colVal = ComboBox2.GetItemText(ComboBox2.Items(loop_index))
                If colName = colVal Then
                    ComboBox2.SelectedIndex = loop_index
                    bError = False
                    Exit For
                End If
            Next
            If bError = True Then
                ComboBox2.Text = colName
                c_order_New(index).c_ALBUM_AL_BASE_COL_BS_COL = ""
                ErrCntr(ErrCnt) = "ComboBox2"
                ErrCnt = ErrCnt + 1
            End If
        End If

        '内面エレメント
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_IN_UVMEN_LMNT_NM
        ' Inner element follows the same rule, recording "ComboBox9" when the saved text is not
        ' among its items.
        If colName <> "" AndAlso ComboBox9.Visible = True Then
            colVal = ""
            For loop_index = 0 To ComboBox9.Items.Count - 1
                colVal = ComboBox9.GetItemText(ComboBox9.Items(loop_index))
                If colName = colVal Then
                    ComboBox9.SelectedIndex = loop_index
                    bError = False
                    Exit For
                End If
            Next
            If bError = True Then
                ComboBox9.Text = colName
                c_order_New(index).c_ALBUM_AL_IN_UVMEN_LMNT_NM = ""
                ErrCntr(ErrCnt) = "ComboBox9"
                ErrCnt = ErrCnt + 1
            End If
        End If

        'オプション
        'アルバムオプション1
        bError = True
        colName = ""
        ' Each of the twelve option fields, _0 to _11, is matched against the captions of
        ' optCheck(0) to optCheck(11). Any option field may tick any checkbox, so slot order in
        ' the record need not match checkbox order. Two fields with the same text just tick the
        ' same box twice, and neither counts as a failure.
        colName = c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0
        If colName <> "" Then
            colVal = ""
            ' The fixed bound of 11 expects optCheck to hold at least twelve entries. Hidden
            ' checkboxes are passed over, so a saved option whose checkbox is hidden counts as
            ' unmatched.
            For loop_index = 0 To 11
                If optCheck(loop_index).Visible = True Then
                    colVal = optCheck(loop_index).Text
                    If colName = colVal Then
                        optCheck(loop_index).Checked = True
                        ' Ticking an option whose caption contains this marker text makes the
                        ' style label and combo box visible. The style step further down only
                        ' loads its value when that combo box is visible, so the options must be
                        ' processed before the style.
                        If (colVal.Contains("超厚")) Then
                            lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                            cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                        End If
                        bError = False
                        Exit For
                    End If
                End If

            Next
            ' An unmatched option records its own saved text in ErrCntr, not a control name as the
            ' combo box fields do. No checkbox is changed, and the option field is blanked.
            If bError = True Then
                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = ""
                ErrCntr(ErrCnt) = colName
                ErrCnt = ErrCnt + 1
            End If
        End If

        'アルバムオプション2
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1
        If colName <> "" Then
            colVal = ""
            For loop_index = 0 To 11
                If optCheck(loop_index).Visible = True Then
                    colVal = optCheck(loop_index).Text
                    If colName = colVal Then
                        ' Here the style controls are shown before the checkbox is ticked, the
                        ' reverse of the first option slot. Both steps always run together on a
                        ' match, so the order has no effect on the result.
                        If (colVal.Contains("超厚")) Then
                            lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                            cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                        End If
                        optCheck(loop_index).Checked = True
                        bError = False
                        Exit For
                    End If
                End If
            Next
            If bError = True Then
                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = ""
                ErrCntr(ErrCnt) = colName
                ErrCnt = ErrCnt + 1
            End If
        End If

        'アルバムオプション3
        bError = True
        colName = ""
        ' Option slots three to twelve repeat the slot-two steps exactly, each clearing only its
        ' own record field on a miss.
        colName = c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2
        If colName <> "" Then
            colVal = ""
            For loop_index = 0 To 11
                If optCheck(loop_index).Visible = True Then
                    colVal = optCheck(loop_index).Text
                    If colName = colVal Then
                        If (colVal.Contains("超厚")) Then
                            lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                            cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                        End If
                        optCheck(loop_index).Checked = True
                        bError = False
                        Exit For
                    End If
                End If
            Next
            If bError = True Then
                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = ""
                ErrCntr(ErrCnt) = colName
                ErrCnt = ErrCnt + 1
            End If
        End If

        'アルバムオプション4
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3
        If colName <> "" Then
            colVal = ""
            For loop_index = 0 To 11
                If optCheck(loop_index).Visible = True Then
                    colVal = optCheck(loop_index).Text
                    If colName = colVal Then
                        If (colVal.Contains("超厚")) Then
                            lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                            cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                        End If
                        optCheck(loop_index).Checked = True
                        bError = False
                        Exit For
                    End If
                End If
            Next
            If bError = True Then
                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = ""
                ErrCntr(ErrCnt) = colName
                ErrCnt = ErrCnt + 1
            End If
        End If

        'アルバムオプション5
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4
        If colName <> "" Then
            colVal = ""
            For loop_index = 0 To 11
                If optCheck(loop_index).Visible = True Then
                    colVal = optCheck(loop_index).Text
                    If colName = colVal Then
                        If (colVal.Contains("超厚")) Then
                            lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                            cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                        End If
                        optCheck(loop_index).Checked = True
                        bError = False
                        Exit For
                    End If
                End If
            Next
            If bError = True Then
                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = ""
                ErrCntr(ErrCnt) = colName
                ErrCnt = ErrCnt + 1
            End If
        End If

        'アルバムオプション6
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5
        If colName <> "" Then
            colVal = ""
            For loop_index = 0 To 11
                If optCheck(loop_index).Visible = True Then
                    colVal = optCheck(loop_index).Text
                    If colName = colVal Then
                        If (colVal.Contains("超厚")) Then
                            lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                            cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                        End If
                        optCheck(loop_index).Checked = True
                        bError = False
                        Exit For
                    End If
                End If
            Next
            If bError = True Then
                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = ""
                ErrCntr(ErrCnt) = colName
                ErrCnt = ErrCnt + 1
            End If
        End If

        'アルバムオプション7
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6
        If colName <> "" Then
            colVal = ""
            For loop_index = 0 To 11
                If optCheck(loop_index).Visible = True Then
                    colVal = optCheck(loop_index).Text
                    If colName = colVal Then
                        If (colVal.Contains("超厚")) Then
                            lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                            cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                        End If
                        optCheck(loop_index).Checked = True
                        bError = False
                        Exit For
                    End If
                End If
            Next
            If bError = True Then
                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = ""
                ErrCntr(ErrCnt) = colName
                ErrCnt = ErrCnt + 1
            End If
        End If

        'アルバムオプション8
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7
        If colName <> "" Then
            colVal = ""
            For loop_index = 0 To 11
                If optCheck(loop_index).Visible = True Then
                    colVal = optCheck(loop_index).Text
                    If colName = colVal Then
                        If (colVal.Contains("超厚")) Then
                            lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                            cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                        End If
                        optCheck(loop_index).Checked = True
                        bError = False
                        Exit For
                    End If
                End If
            Next
            If bError = True Then
                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = ""
                ErrCntr(ErrCnt) = colName
                ErrCnt = ErrCnt + 1
            End If
        End If

        'アルバムオプション9
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8
        If colName <> "" Then
            colVal = ""
            For loop_index = 0 To 11
                If optCheck(loop_index).Visible = True Then
                    colVal = optCheck(loop_index).Text
                    If colName = colVal Then
                        If (colVal.Contains("超厚")) Then
                            lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                            cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                        End If
                        optCheck(loop_index).Checked = True
                        bError = False
                        Exit For
                    End If
                End If
            Next
            If bError = True Then
                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = ""
                ErrCntr(ErrCnt) = colName
                ErrCnt = ErrCnt + 1
            End If
        End If

        'アルバムオプション10
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9
        If colName <> "" Then
            colVal = ""
            For loop_index = 0 To 11
                If optCheck(loop_index).Visible = True Then
                    colVal = optCheck(loop_index).Text
                    If colName = colVal Then
                        If (colVal.Contains("超厚")) Then
                            lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                            cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                        End If
                        optCheck(loop_index).Checked = True
                        bError = False
                        Exit For
                    End If
                End If
            Next
            If bError = True Then
                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = ""
                ErrCntr(ErrCnt) = colName
                ErrCnt = ErrCnt + 1
            End If
        End If

        'アルバムオプション11
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10
        If colName <> "" Then
            colVal = ""
            For loop_index = 0 To 11
                If optCheck(loop_index).Visible = True Then
                    colVal = optCheck(loop_index).Text
                    If colName = colVal Then
                        If (colVal.Contains("超厚")) Then
                            lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                            cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                        End If
                        optCheck(loop_index).Checked = True
                        bError = False
                        Exit For
                    End If
                End If
            Next
            If bError = True Then
                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = ""
                ErrCntr(ErrCnt) = colName
                ErrCnt = ErrCnt + 1
            End If
        End If

        'アルバムオプション12
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11
        ' This is the last option slot. After it, every option field in the record either matches
        ' a ticked checkbox or has been blanked.
        If colName <> "" Then
            colVal = ""
            For loop_index = 0 To 11
                If optCheck(loop_index).Visible = True Then
                    colVal = optCheck(loop_index).Text
                    If colName = colVal Then
                        If (colVal.Contains("超厚")) Then
                            lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                            cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                        End If
                        optCheck(loop_index).Checked = True
                        bError = False
                        Exit For
                    End If
                End If
            Next
            If bError = True Then
                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = ""
                ErrCntr(ErrCnt) = colName
                ErrCnt = ErrCnt + 1
            End If
        End If

        '表紙基本色
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_HYOU_COL_CLR_NM
        ' Cover base colour is matched only while its combo box is visible. On a miss it records
        ' "ComboBox15" after putting the raw text in the box.
        If colName <> "" AndAlso ComboBox15.Visible = True Then
            colVal = ""
            For loop_index = 0 To ComboBox15.Items.Count - 1
                colVal = ComboBox15.GetItemText(ComboBox15.Items(loop_index))
                If colName = colVal Then
                    ComboBox15.SelectedIndex = loop_index
                    bError = False
                    Exit For
                End If
            Next
            If bError = True Then
                ComboBox15.Text = colName
                c_order_New(index).c_ALBUM_AL_HYOU_COL_CLR_NM = ""
                ErrCntr(ErrCnt) = "ComboBox15"
                ErrCnt = ErrCnt + 1
            End If
        End If

        '表紙テンプレート
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_HYOU_TEMP_TMP_NM
        ' Cover template works the same way, with "ComboBox1" as the recorded name.
        If colName <> "" AndAlso ComboBox1.Visible = True Then
            colVal = ""
            For loop_index = 0 To ComboBox1.Items.Count - 1
                colVal = ComboBox1.GetItemText(ComboBox1.Items(loop_index))
                If colName = colVal Then
                    ComboBox1.SelectedIndex = loop_index
                    bError = False
                    Exit For
                End If
            Next
            If bError = True Then
                ComboBox1.Text = colName
                c_order_New(index).c_ALBUM_AL_HYOU_TEMP_TMP_NM = ""
                ErrCntr(ErrCnt) = "ComboBox1"
                ErrCnt = ErrCnt + 1
            End If
        End If


        '表紙背景色
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM
        ' Cover background colour works the same way, with "ComboBox10" as the recorded name.
        If colName <> "" AndAlso ComboBox10.Visible = True Then
            colVal = ""
            For loop_index = 0 To ComboBox10.Items.Count - 1
                colVal = ComboBox10.GetItemText(ComboBox10.Items(loop_index))
                If colName = colVal Then
                    ComboBox10.SelectedIndex = loop_index
                    bError = False
                    Exit For
                End If
            Next
            If bError = True Then
                ComboBox10.Text = colName
                c_order_New(index).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = ""
                ErrCntr(ErrCnt) = "ComboBox10"
                ErrCnt = ErrCnt + 1
            End If
        End If

        'スタイル区分
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_BB_STYLE_STYLE_NM
        ' This step depends on the option steps above, because they are what make the style combo
        ' box visible. A saved style is loaded only if an option carrying the marker text was
        ' ticked in this load or the box was already visible.
        If colName <> "" AndAlso cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True Then
            colVal = ""
            For loop_index = 0 To cmb_DATA_ALBUM_AL_BB_STYLE.Items.Count - 1
                colVal = cmb_DATA_ALBUM_AL_BB_STYLE.GetItemText(cmb_DATA_ALBUM_AL_BB_STYLE.Items(loop_index))
                If colName = colVal Then
                    cmb_DATA_ALBUM_AL_BB_STYLE.SelectedIndex = loop_index
                    bError = False
                    Exit For
                End If
            Next
            ' Unlike the other combo box fields, a missed style leaves the combo box text
            ' unchanged and only clears the record field and records the failure.
            If bError = True Then
                c_order_New(index).c_ALBUM_AL_BB_STYLE_STYLE_NM = ""
                ErrCntr(ErrCnt) = "cmb_DATA_ALBUM_AL_BB_STYLE"
                ErrCnt = ErrCnt + 1
            End If
        End If

        'BOX
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_BOX_BOX_NM
        ' The box name is gated on item count, like size and page.
        If colName <> "" AndAlso Box_nameComboBox.Items.Count > 0 Then
            colVal = ""
            For loop_index = 0 To Box_nameComboBox.Items.Count - 1
                colVal = Box_nameComboBox.GetItemText(Box_nameComboBox.Items(loop_index))
                If colName = colVal Then
                    Box_nameComboBox.SelectedIndex = loop_index
                    bError = False
                    Exit For
                End If
            Next
            If bError = True Then
                Box_nameComboBox.Text = colName
                ' A missed box name sets the record field to "-" rather than an empty string. The
                ' minibook name below does the same.
                c_order_New(index).c_ALBUM_AL_BOX_BOX_NM = "-"
                ErrCntr(ErrCnt) = "Box_nameComboBox"
                ErrCnt = ErrCnt + 1
            End If
        End If


        'Box色
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_BOX_COL_BOX_OPTION
        ' Box colour is visibility-gated. A miss shows the raw text, clears the option field and
        ' records "ComboBox11".
        If colName <> "" AndAlso ComboBox11.Visible = True Then
            colVal = ""
            For loop_index = 0 To ComboBox11.Items.Count - 1
                colVal = ComboBox11.GetItemText(ComboBox11.Items(loop_index))
                If colName = colVal Then
                    ComboBox11.SelectedIndex = loop_index
                    bError = False
                    Exit For
                End If
            Next
            If bError = True Then
                ComboBox11.Text = colName
                c_order_New(index).c_ALBUM_AL_BOX_COL_BOX_OPTION = ""
                ErrCntr(ErrCnt) = "ComboBox11"
                ErrCnt = ErrCnt + 1
            End If
        End If


        'Box数量
        bError = True
        colName = ""
        ' Quantities are copied straight into the combo box text. They are not matched against the
        ' list and never add to ErrCntr, so any saved text, numeric or not, appears as it is.
        colName = c_order_New(index).c_ALBUM_AL_BOX_BOX_QUANTITY
        If colName <> "" Then
            cmbBoxQuantity.Text = colName
        End If


        'Minibook
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_MINI_MNBK_NM
        If colName <> "" Then
            ' Both branches run the same lookup. A value equal to "Mini_Err" is only counted as
            ' matched if the list holds an item with exactly that text; otherwise it is typed back
            ' into the box, the field becomes "-", and "MinibookComboBox" is recorded.
            If colName = "Mini_Err" Then
                If MinibookComboBox.Items.Count > 0 Then
                    colVal = ""
                    For loop_index = 0 To MinibookComboBox.Items.Count - 1
                        colVal = MinibookComboBox.GetItemText(MinibookComboBox.Items(loop_index))
                        If colName = colVal Then
                            MinibookComboBox.SelectedIndex = loop_index
                            bError = False
                            Exit For
                        End If
                    Next

                    If bError = True Then
                        MinibookComboBox.Text = colName
                        c_order_New(index).c_ALBUM_AL_MINI_MNBK_NM = "-"
                        ErrCntr(ErrCnt) = "MinibookComboBox"
                        ErrCnt = ErrCnt + 1
                    End If
                End If
            Else
                ' For any other non-empty minibook name, the name is matched against the list when
                ' the list has items. An empty list skips the field without a failure.
                If MinibookComboBox.Items.Count > 0 Then
                    colVal = ""
                    For loop_index = 0 To MinibookComboBox.Items.Count - 1
                        colVal = MinibookComboBox.GetItemText(MinibookComboBox.Items(loop_index))
                        If colName = colVal Then
                            MinibookComboBox.SelectedIndex = loop_index
                            bError = False
                            Exit For
                        End If
                    Next

                    If bError = True Then
                        MinibookComboBox.Text = colName
                        c_order_New(index).c_ALBUM_AL_MINI_MNBK_NM = "-"
                        ErrCntr(ErrCnt) = "MinibookComboBox"
                        ErrCnt = ErrCnt + 1
                    End If
                End If
            End If

        End If


        'Minibook数量
        bError = True
        colName = ""
        ' The minibook quantity is handled like the box quantity: it is copied as it is into the
        ' combo box text, and the step records no failure.
        colName = c_order_New(index).c_ALBUM_AL_MINI_MNBK_QUANTITY
        If colName <> "" Then
            cmbMiniQuantity.Text = colName
        End If

        'ミニブック色
        bError = True
        colName = ""
        colName = c_order_New(index).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM
        ' Minibook colour is the last field. It is visibility-gated like the other colour fields
        ' and records "ComboBox12" on a miss. With every failure-recording field missing, ErrCnt
        ' reaches 27, which exactly fills ErrCntr.
        If colName <> "" AndAlso ComboBox12.Visible = True Then
            colVal = ""
            For loop_index = 0 To ComboBox12.Items.Count - 1
                colVal = ComboBox12.GetItemText(ComboBox12.Items(loop_index))
                If colName = colVal Then
                    ComboBox12.SelectedIndex = loop_index
                    bError = False
                    Exit For
                End If
            Next
            If bError = True Then
                ComboBox12.Text = colName
                c_order_New(index).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = ""
                ErrCntr(ErrCnt) = "ComboBox12"
                ErrCnt = ErrCnt + 1
            End If
        End If

        Exit Sub

    End Sub

End Class
