' Rebuilds the album option controls of the custom-set form whenever the text of ComboBox6
' changes, by querying the in-memory tables of ALBUM_DBDataSet with DataTable.Select filters. The
' sections run as a fixed cascade: each reads the text now left in an earlier control (size, page
' count, cover, inner paper, lamination, box, minibook, variation, base colour), wraps it in
' commas and uses it to filter a later table, so reordering them changes which rows are offered.
' Most lists keep their previous text when the rebuilt list still contains it and otherwise fall
' back to the first item; the template, variation and spine colour lists set no text when the old
' value is gone. Most sections hide their control and label when no row matches. Each query
' section has its own Try, so an error only adds its message to frmMain.lstInfo and the later
' sections carry on with whatever text the controls hold.
Partial Public Class frmCustomSet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every text change of ComboBox6, whether typed, picked or set from code, and rebuilds
    ''' every dependent control from scratch. The order of the sections below matters, because each
    ''' later filter is built from the text an earlier section has just left in its control.
    ''' </summary>
    Private Sub ComboBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.TextChanged
        '背景色を白色に設定
        ComboBox6.BackColor = System.Drawing.SystemColors.Window

        'オプション１～４のグループボックスをロックする
        grpOption1.Visible = False
        grpOption2.Visible = False
        grpOption3.Visible = False
        ' The option groups and the two option lists start hidden, so each one is shown again only
        ' by a section below that finds matching rows for it.
        ComboBox11.Visible = False
        ComboBox12.Visible = False

        'すべてのオプションをクリアする
        AllOpt_Erase()

        'すべてのチェックをクリアする
        AllCntIni()

        Dim btFind As Boolean
        Dim sKeyAL_LMN_NM As String
        Dim sKeyAL_SZ_NM As String
        Dim sKeyAL_PG_NM As String
        Dim sKeyAL_HYOU_NM As String
        Dim sKeyAL_MENsitu_NM As String
        Dim sKeyAL_IN_UVMEN_NM As String
        Dim sKeytmp_hyou_menjou_NM As String
        Dim sKeyAL_BASE_COL As String
        Dim sKeyAL_HYOU_MEN_NM As String
        Dim sKeyAL_BOX_NM As String

        Dim sKeyAL_MNBK_NM As String 'ミニブック名のキー

        Dim strSql As String   'SQL文

        ' Every key below is wrapped in commas so that a LIKE test matches one whole entry of a
        ' comma-separated column. For example, the size "A4" becomes ",A4,", which matches
        ' ",A3,A4," through '%,A4,%' but not ",A40,"; a column holding exactly ",0," is treated by
        ' most filters as matching any value.
        btFind = False
        sKeyAL_LMN_NM = ComboBox6.Text
        sKeyAL_LMN_NM = "," & sKeyAL_LMN_NM & ","
        Dim size_row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZERow
        Dim AL_PAGE_Row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGERow
        Dim AL_BOX_Row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOXRow
        Dim AL_MINI_Row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow
        Dim tmp_AL_HYOU_COL_Row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COLRow
        Dim tmp_AL_HYOU_TEMP_Row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow
        Dim AL_OPT_Row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow
        Dim tmp_AL_HYOU_SECOL_Row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow
        Dim AL_BOX_COL_Row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COLRow
        Dim AL_BASE_COL_Row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COLRow

        Dim SV_Al_MINI_COL_Row() As ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COLRow

        Dim AL_IN_MEN_Row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MENRow
        Dim AL_IN_UVMEN_Row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow
        Dim AL_BB_STYLE_Row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLERow

        Dim tmp_AL_HYOU_Row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOURow

        Dim strSize As String

        '「製本可能サイズ」
        Try
            If sKeyAL_LMN_NM <> "" Then
                ' The album must equal the wrapped name exactly here, so a row whose ALBM_NM lists
                ' several albums, such as ",X,Y,", is not found by this section, unlike the LIKE
                ' filters used by base colour, cover and box.
                size_row = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZE.Select("ALBM_NM = '" & sKeyAL_LMN_NM & "'", sortPatern)
                If size_row.Length > 0 Then
                    lbl_ALBUM_AL_SIZE.Visible = True
                    ComboBox7.Visible = True

                    Dim sKeyCurrent As String
                    Dim flgExist As Boolean
                    Dim ii As Integer
                    Dim sTmp As String

                    sKeyCurrent = ""       '退避用変数の初期化
                    flgExist = False
                    ' The current text is saved before Items.Clear so that a size still offered
                    ' for the new album stays selected instead of jumping back to the first entry.
                    sKeyCurrent = ComboBox7.Text
                    ii = 0
                    ComboBox7.Items.Clear()
                    sTmp = ""
                    For ii = 0 To size_row.Length - 1
                        ' The list shows the GetSizeName form of each SZ_NM value, not the raw
                        ' column value; the page section turns the shown text into a key through
                        ' GetSizeCher.
                        sTmp = GetSizeName(size_row(ii).SZ_NM)
                        ComboBox7.Items.Add(sTmp)
                        If sTmp = sKeyCurrent Then
                            flgExist = True
                        End If
                    Next

                    If flgExist = True Then   '値がリストに存在したらその値をセット
                        ComboBox7.Text = sKeyCurrent
                    Else    '値がリストに存在しなければ０番目をセット
                        ' Reached only when the saved text is not among the new items; the list
                        ' has at least one item here because size_row is not empty.
                        ComboBox7.Text = ComboBox7.Items(0)
                    End If
                Else
                    lbl_ALBUM_AL_SIZE.Visible = False
                    ComboBox7.Visible = False
                End If
            End If
        Catch ex As Exception
            ' The error is only logged; the page section still runs and takes whatever text
            ' ComboBox7 now holds as the size.
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try


        '「製本可能頁数」

        strSize = GetSizeCher(ComboBox7.Text)
        ' The size key is built from the text the size section left in ComboBox7, so it already
        ' reflects the newly chosen album. If ComboBox7 was hidden, its old text is still used.
        sKeyAL_SZ_NM = strSize
        sKeyAL_SZ_NM = "," & sKeyAL_SZ_NM & ","
        Try
            If sKeyAL_LMN_NM <> "" And sKeyAL_SZ_NM <> "" Then
                ' Page rows must name this album exactly and either list the chosen size or carry
                ' ",0," in SZ_NM as a row valid for every size.
                AL_PAGE_Row = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGE.Select("ALBM_NM = '" & sKeyAL_LMN_NM & "' AND (SZ_NM LIKE '%" & sKeyAL_SZ_NM & "%' OR SZ_NM = ',0,')", sortPatern)
                If AL_PAGE_Row.Length > 0 Then
                    ComboBox8.Visible = True
                    lbl_ALBUM_AL_PAGE.Visible = True

                    Dim sKeyCurrent As String
                    Dim flgExist As Boolean
                    Dim ii As Integer
                    Dim sTmp As String

                    sKeyCurrent = ""       '退避用変数の初期化
                    flgExist = False
                    sKeyCurrent = ComboBox8.Text
                    ii = 0
                    ComboBox8.Items.Clear()
                    sTmp = ""
                    For ii = 0 To AL_PAGE_Row.Length - 1
                        ComboBox8.Items.Add(AL_PAGE_Row(ii).PG_NM)
                        ' The same keep-or-first rule as the size list: a page count still offered
                        ' stays chosen, otherwise the first row in sortPatern order is taken.
                        If AL_PAGE_Row(ii).PG_NM = sKeyCurrent Then
                            flgExist = True
                        End If
                    Next

                    If flgExist = True Then   '値がリストに存在したらその値をセット
                        ComboBox8.Text = sKeyCurrent
                    Else    '値がリストに存在しなければ０番目をセット
                        ComboBox8.Text = ComboBox8.Items(0)
                    End If

                Else
                    ComboBox8.Visible = False
                    lbl_ALBUM_AL_PAGE.Visible = False
                End If
            Else
                ComboBox8.Visible = False
                lbl_ALBUM_AL_PAGE.Visible = False
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        '「土台紙色」
        Try
            If sKeyAL_LMN_NM <> "" Then
                ' The base colour depends only on the album, matched through LIKE so a row can
                ' list several albums; its chosen text is used later as the DODAISI_COL key of the
                ' option filter.
                AL_BASE_COL_Row = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COL.Select("ALBM_NM LIKE '%" & sKeyAL_LMN_NM & "%'", sortPatern)
                If AL_BASE_COL_Row.Length > 0 Then
                    lbl_ALBUM_AL_BASE_COL.Visible = True
                    ComboBox2.Visible = True

                    Dim sKeyCurrent As String
                    Dim flgExist As Boolean
                    Dim ii As Integer


                    ii = 0
                    sKeyCurrent = ""       '退避用変数の初期化
                    flgExist = False
                    sKeyCurrent = ComboBox2.Text
                    ComboBox2.Items.Clear()
                    For ii = 0 To AL_BASE_COL_Row.Length - 1
                        ComboBox2.Items.Add(AL_BASE_COL_Row(ii).BS_COL)

                        If AL_BASE_COL_Row(ii).BS_COL = sKeyCurrent Then
                            flgExist = True
                        End If
                    Next

                    If flgExist = True Then
                        ComboBox2.Text = sKeyCurrent
                    Else
                        ComboBox2.Text = ComboBox2.Items(0)
                    End If

                    ' The caption comes from the LABEL of the first returned row, so when rows
                    ' disagree the first one in sortPatern order wins; an empty LABEL falls back
                    ' to the default caption.
                    If AL_BASE_COL_Row(0).LABEL <> "" Then
                        lbl_ALBUM_AL_BASE_COL.Text = AL_BASE_COL_Row(0).LABEL
                    Else
                        lbl_ALBUM_AL_BASE_COL.Text = "土台紙色"
                    End If

                Else
                    lbl_ALBUM_AL_BASE_COL.Visible = False
                    ComboBox2.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        ' The page key is taken after the page list is rebuilt, and is used only by the minibook
        ' and option filters further down.
        sKeyAL_PG_NM = ComboBox8.Text
        sKeyAL_PG_NM = "," & sKeyAL_PG_NM & ","
        '「表紙種類」
        Try
            If sKeyAL_LMN_NM <> "" And sKeyAL_SZ_NM <> "" Then
                ' Cover rows match the album through LIKE and the size through the size key or the
                ' ",0," any-size marker; the page count plays no part here.
                tmp_AL_HYOU_Row = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU.Select("ALBM_NM LIKE '%" & sKeyAL_LMN_NM & "%' AND (SZ_NM LIKE '%" & sKeyAL_SZ_NM & "%' OR SZ_NM = ',0,')", sortPatern)
                If tmp_AL_HYOU_Row.Length > 0 Then
                    lbl_DATA_ALBUM_AL_HYOU.Visible = True
                    Hyoushi_nameComboBox.Visible = True

                    Dim sKeyCurrent As String
                    Dim flgExist As Boolean
                    Dim ii As Integer


                    ii = 0
                    sKeyCurrent = ""       '退避用変数の初期化
                    flgExist = False
                    sKeyCurrent = Hyoushi_nameComboBox.Text
                    Hyoushi_nameComboBox.Items.Clear()
                    For ii = 0 To tmp_AL_HYOU_Row.Length - 1
                        Hyoushi_nameComboBox.Items.Add(tmp_AL_HYOU_Row(ii).CVR_NM)

                        ' The saved cover is kept when still offered, so changing the album does
                        ' not reset the cover if the new album also has it.
                        If tmp_AL_HYOU_Row(ii).CVR_NM = sKeyCurrent Then
                            flgExist = True
                        End If
                    Next

                    'COLUMNテーブル
                    If tmp_AL_HYOU_Row(0).LABEL <> "" Then
                        lbl_DATA_ALBUM_AL_HYOU.Text = tmp_AL_HYOU_Row(0).LABEL
                    Else
                        lbl_DATA_ALBUM_AL_HYOU.Text = "表紙"
                    End If

                    If flgExist = True Then   '値がリストに存在したらその値をセット
                        Hyoushi_nameComboBox.Text = sKeyCurrent
                    Else    '値がリストに存在しなければ０番目をセット
                        Hyoushi_nameComboBox.Text = Hyoushi_nameComboBox.Items(0)
                    End If
                Else
                    Hyoushi_nameComboBox.Visible = False
                    lbl_DATA_ALBUM_AL_HYOU.Visible = False
                    ' With no cover rows the list is emptied, so the cover key taken below is
                    ' built from whatever text the control still holds.
                    Hyoushi_nameComboBox.Items.Clear()
                End If
            Else
                Hyoushi_nameComboBox.Visible = False
                lbl_DATA_ALBUM_AL_HYOU.Visible = False
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        ' This key is taken after the cover list above is refilled. The inner paper lamination,
        ' binding style, template, variation, option and spine colour filters therefore match on
        ' the cover text now shown, as the inner paper and lamination loops do.
        sKeyAL_HYOU_NM = Hyoushi_nameComboBox.Text
        sKeyAL_HYOU_NM = "," & sKeyAL_HYOU_NM & ","

        '「中面紙種類」
        Try
            If sKeyAL_LMN_NM <> "" And sKeyAL_SZ_NM <> "" Then
                ' Inner paper rows must name this album exactly; the cover is not part of this
                ' filter but is applied row by row in the loop through the ",!<cover>" test.
                AL_IN_MEN_Row = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MEN.Select("ALBM_NM = '" & sKeyAL_LMN_NM & "' AND (SZ_NM LIKE '%" & sKeyAL_SZ_NM & "%' OR SZ_NM = ',0,')", sortPatern)

                If AL_IN_MEN_Row.Length > 0 Then
                    mensituComboBox.Visible = True
                    lbl_ALBUM_AL_IN_MEN.Visible = True
                    Dim sKeyCurrent As String
                    Dim flgExist As Boolean
                    Dim ii As Integer
                    Dim strTmp As String
                    ii = 0
                    sKeyCurrent = ""       '退避用変数の初期化
                    flgExist = False
                    ' The previous paper text is kept only if the same TXTR_NM survives both the
                    ' filter and the cover exclusion test.
                    sKeyCurrent = mensituComboBox.Text
                    mensituComboBox.Items.Clear()
                    strTmp = ""
                    For ii = 0 To AL_IN_MEN_Row.Length - 1

                        strTmp = AL_IN_MEN_Row(ii).CVR_NM

                        ' A CVR_NM entry of the form ",!<cover>" marks the row as not offered for
                        ' that cover. Such rows are skipped here. If every row is skipped, the
                        ' list stays empty, and below the text is cleared and the list is
                        ' hidden.
                        If strTmp.Contains(",!" & Hyoushi_nameComboBox.Text & ",") = False Then
                            mensituComboBox.Items.Add(AL_IN_MEN_Row(ii).TXTR_NM)
                            If AL_IN_MEN_Row(ii).TXTR_NM = sKeyCurrent Then
                                flgExist = True
                            End If
                        End If
                    Next

                    ' The label still comes from the first returned row even when that row was
                    ' excluded from the list by the cover test.
                    If AL_IN_MEN_Row(0).LABEL <> "" Then
                        lbl_ALBUM_AL_IN_MEN.Text = AL_IN_MEN_Row(0).LABEL
                    Else
                        lbl_ALBUM_AL_IN_MEN.Text = "中面質"
                    End If

                    If flgExist = True Then   '値がリストに存在したらその値をセット
                        mensituComboBox.Text = sKeyCurrent
                    ElseIf mensituComboBox.Items.Count = 0 Then
                        mensituComboBox.Text = ""
                        mensituComboBox.Visible = False
                        lbl_ALBUM_AL_IN_MEN.Visible = False
                    Else    '値がリストに存在しなければ０番目をセット
                        mensituComboBox.Text = mensituComboBox.Items(0)
                    End If
                Else
                    mensituComboBox.Visible = False
                    lbl_ALBUM_AL_IN_MEN.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try
        ' The paper key feeds both the lamination filter, through TXTR_NM, and the binding style
        ' filter, through its LMNT_NM column.
        sKeyAL_MENsitu_NM = mensituComboBox.Text
        sKeyAL_MENsitu_NM = "," & sKeyAL_MENsitu_NM & ","

        '「中ページUVラミ」
        Try
            If sKeyAL_LMN_NM <> "" And sKeyAL_SZ_NM <> "" Then
                ' The CVR_NM clause keeps rows that list the cover, rows marked ",0," and any row
                ' holding a "!" exclusion marker; the loop below then drops the rows that exclude
                ' the current cover. For example, with cover "Cloth" a row with CVR_NM
                ' ",!Leather," passes the filter through '%!%' and is added, while with cover
                ' "Leather" it passes the filter but is skipped.
                AL_IN_UVMEN_Row = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN.Select("ALBM_NM = '" & sKeyAL_LMN_NM & "' AND (SZ_NM LIKE '%" & sKeyAL_SZ_NM & "%' OR SZ_NM = ',0,') AND (TXTR_NM LIKE '%" & sKeyAL_MENsitu_NM & "%' OR TXTR_NM =',0,') AND (CVR_NM LIKE '%" & sKeyAL_HYOU_NM & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%')", sortPatern)
                If AL_IN_UVMEN_Row.Length > 0 Then
                    ComboBox9.Visible = True
                    lbl_ALBUM_AL_IN_UVMEN.Visible = True
                    Dim sKeyCurrent As String
                    Dim flgExist As Boolean
                    Dim ii As Integer
                    Dim strTmp As String

                    ii = 0
                    sKeyCurrent = ""       '退避用変数の初期化
                    flgExist = False
                    sKeyCurrent = ComboBox9.Text
                    ComboBox9.Items.Clear()
                    strTmp = ""
                    For ii = 0 To AL_IN_UVMEN_Row.Length - 1
                        strTmp = AL_IN_UVMEN_Row(ii).CVR_NM
                        ' The same exclusion test as the paper loop, using the cover text now
                        ' shown in Hyoushi_nameComboBox rather than the wrapped key.
                        If strTmp.Contains(",!" & Hyoushi_nameComboBox.Text & ",") = False Then
                            ComboBox9.Items.Add(AL_IN_UVMEN_Row(ii).LMNT_NM)
                            If AL_IN_UVMEN_Row(ii).LMNT_NM = sKeyCurrent Then
                                flgExist = True
                            End If
                        End If
                    Next

                    If AL_IN_UVMEN_Row(0).LABEL <> "" Then
                        lbl_ALBUM_AL_IN_UVMEN.Text = AL_IN_UVMEN_Row(0).LABEL
                    Else
                        lbl_ALBUM_AL_IN_UVMEN.Text = "中ページラミネート"
                    End If

                    If flgExist = True Then   '値がリストに存在したらその値をセット
                        ComboBox9.Text = sKeyCurrent
                    Else    '値がリストに存在しなければ０番目をセット
                        ' If every row was excluded, the list is empty at this point and this line
                        ' throws; the Catch logs the message and the lamination key below uses the
                        ' text left in ComboBox9.
                        ComboBox9.Text = ComboBox9.Items(0)
                    End If
                Else
                    lbl_ALBUM_AL_IN_UVMEN.Visible = False
                    ComboBox9.Visible = False
                End If

            End If


        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        ' The lamination key is used only by the minibook filter, through IN_UVMEN_NM.
        sKeyAL_IN_UVMEN_NM = ComboBox9.Text
        sKeyAL_IN_UVMEN_NM = "," & sKeyAL_IN_UVMEN_NM & ","

        '「製本スタイル」
        Try
            If sKeyAL_LMN_NM <> "" And sKeyAL_SZ_NM <> "" Then
                ' Binding style rows hold the size in ALBM_SZ rather than SZ_NM, and their LMNT_NM
                ' column is matched against the inner paper key. Unlike the paper and lamination
                ' loops, the loop below adds every returned row, including rows matched only
                ' through the '%!%' clause.
                AL_BB_STYLE_Row = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLE.Select("ALBM_NM = '" & sKeyAL_LMN_NM & "' AND (ALBM_SZ LIKE '%" & sKeyAL_SZ_NM & "%' OR ALBM_SZ = ',0,') AND (LMNT_NM LIKE '%" & sKeyAL_MENsitu_NM & "%' OR LMNT_NM =',0,') AND (CVR_NM LIKE '%" & sKeyAL_HYOU_NM & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%')", sortPatern)

                If AL_BB_STYLE_Row.Length > 0 Then
                    cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                    lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                    Dim sKeyCurrent As String
                    Dim flgExist As Boolean
                    Dim ii As Integer
                    Dim strTmp As String

                    ii = 0
                    sKeyCurrent = ""       '退避用変数の初期化
                    flgExist = False
                    sKeyCurrent = cmb_DATA_ALBUM_AL_BB_STYLE.Text
                    cmb_DATA_ALBUM_AL_BB_STYLE.Items.Clear()
                    strTmp = ""
                    For ii = 0 To AL_BB_STYLE_Row.Length - 1
                        cmb_DATA_ALBUM_AL_BB_STYLE.Items.Add(AL_BB_STYLE_Row(ii).STYLE_NM)
                        If AL_BB_STYLE_Row(ii).STYLE_NM = sKeyCurrent Then
                            flgExist = True
                        End If
                    Next

                    'COLUMNテーブル
                    If AL_BB_STYLE_Row(0).LABEL <> "" Then
                        ' As in the other sections, an empty LABEL on the first row leaves the
                        ' default caption in place of a table-supplied one.
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = AL_BB_STYLE_Row(0).LABEL
                    Else
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = "製本スタイル"
                    End If
                    '値がリストに存在したら
                    If flgExist = True Then
                        cmb_DATA_ALBUM_AL_BB_STYLE.Text = sKeyCurrent
                    Else
                        cmb_DATA_ALBUM_AL_BB_STYLE.Text = cmb_DATA_ALBUM_AL_BB_STYLE.Items(0)
                    End If
                Else
                    cmb_DATA_ALBUM_AL_BB_STYLE.Visible = False
                    lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = False
                End If

            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        '「ボックス名称」
        Try
            If sKeyAL_LMN_NM <> "" And sKeyAL_SZ_NM <> "" Then
                ' Box rows depend on album and size only; the whole GroupBox2 is shown or hidden
                ' rather than a single list and label.
                AL_BOX_Row = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX.Select("ALBM_NM LIKE '%" & sKeyAL_LMN_NM & "%' AND (ALBM_SZ LIKE '%" & sKeyAL_SZ_NM & "%' OR ALBM_SZ = ',0,')", sortPatern)
                If AL_BOX_Row.Length > 0 Then
                    Dim sKeyCurrent As String
                    Dim flgExist As Boolean
                    Dim ii As Integer
                    Dim sTmp As String

                    sKeyCurrent = ""       '退避用変数の初期化
                    flgExist = False
                    ' The old box text is read before GroupBox2 is shown and the list is cleared,
                    ' so a box still offered for the new album and size stays chosen.
                    sKeyCurrent = Box_nameComboBox.Text
                    GroupBox2.Visible = True

                    '最初に全てのコンポジットをクリアして
                    Box_nameComboBox.Items.Clear()
                    ii = 0
                    sTmp = ""
                    For ii = 0 To AL_BOX_Row.Length - 1
                        Box_nameComboBox.Items.Add(AL_BOX_Row(ii).BOX_NM)
                        If AL_BOX_Row(ii).BOX_NM = sKeyCurrent Then
                            flgExist = True
                        End If
                    Next

                    If flgExist = True Then
                        Box_nameComboBox.Text = sKeyCurrent
                    Else
                        Box_nameComboBox.Text = Box_nameComboBox.Items(0)
                    End If
                Else
                    ' When no box row matches, only the group is hidden; the list keeps its old
                    ' items and text, and that text still forms the box key below.
                    GroupBox2.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try
        Box_nameComboBox.BackColor = System.Drawing.SystemColors.Window '背景色を白にする
        ' The box key filters the box option section. The quantity controls are shown only when a
        ' real box is chosen, that is, text that is neither empty nor "-", and the quantity is
        ' reset to "1" in both cases, so any album change discards a previously entered box
        ' quantity.
        sKeyAL_BOX_NM = Box_nameComboBox.Text
        sKeyAL_BOX_NM = "," & sKeyAL_BOX_NM & ","

        '「ボックス数量」
        If Box_nameComboBox.Text <> "" And Box_nameComboBox.Text <> "-" Then '一番上が空白でも"-"でもない場合
            cmbBoxQuantity.Visible = True
            cmbBoxQuantity.Text = "1"
            Label73.Visible = True
        Else
            cmbBoxQuantity.Visible = False
            cmbBoxQuantity.Text = "1"
            Label73.Visible = False
        End If

        'アルバム用ボックスオプション
        Try
            If sKeyAL_LMN_NM <> "" Then
                ' Box option rows may use ",0," in ALBM_NM or ALBM_SZ to apply to every album or
                ' size, but the box name must appear in BOX_NM, with no ",0," fallback for it.
                AL_BOX_COL_Row = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COL.Select("(ALBM_NM LIKE '%" & sKeyAL_LMN_NM & "%' OR ALBM_NM = ',0,') AND (ALBM_SZ LIKE '%" & sKeyAL_SZ_NM & "%' OR ALBM_SZ = ',0,')AND BOX_NM LIKE '%" & sKeyAL_BOX_NM & "%'", sortPatern)
                If AL_BOX_COL_Row.Length > 0 Then
                    Dim sKeyCurrent As String
                    Dim flgExist As Boolean
                    Dim ii As Integer
                    sKeyCurrent = ""       '退避用変数の初期化
                    flgExist = False
                    sKeyCurrent = ComboBox11.Text

                    '最初に全てのコンポジットをクリアして
                    ComboBox11.Items.Clear()
                    ComboBox11.Visible = True
                    ii = 0
                    For ii = 0 To AL_BOX_COL_Row.Length - 1
                        ComboBox11.Items.Add(AL_BOX_COL_Row(ii).BOX_OPTION)

                        If AL_BOX_COL_Row(ii).BOX_OPTION = sKeyCurrent Then
                            flgExist = True
                        End If
                    Next
                    If flgExist = True Then
                        ComboBox11.Text = sKeyCurrent
                    Else
                        ComboBox11.Text = ComboBox11.Items(0)
                    End If
                Else
                    ' ComboBox11 was already hidden at the start of the handler; clearing its
                    ' items here also drops the old options so they cannot be restored on the next
                    ' run.
                    ComboBox11.Items.Clear()
                    ComboBox11.Visible = False
                End If

            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        '「ミニブック用」
        Try
            If sKeyAL_LMN_NM <> "" And sKeyAL_SZ_NM <> "" Then
                ' Minibook rows are filtered by album, size, the page key and the lamination key,
                ' each with its ",0," any-value fallback, so changing the page count or lamination
                ' elsewhere changes which minibooks appear.
                AL_MINI_Row = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI.Select("ALBM_NM LIKE '%" & sKeyAL_LMN_NM & "%' AND (ALBM_SZ LIKE '%" & sKeyAL_SZ_NM & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & sKeyAL_PG_NM & "%'  OR PG_NM = ',0,') AND (IN_UVMEN_NM LIKE '%" & sKeyAL_IN_UVMEN_NM & "%' OR IN_UVMEN_NM = ',0,')", sortPatern)
                If AL_MINI_Row.Length > 0 Then
                    Dim sKeyCurrent As String
                    Dim flgExist As Boolean
                    Dim ii As Integer

                    ii = 0
                    sKeyCurrent = ""       '退避用変数の初期化
                    flgExist = False
                    sKeyCurrent = MinibookComboBox.Text
                    GroupBox4.Visible = True

                    '最初に全てのコンポジットをクリアして
                    MinibookComboBox.Items.Clear()
                    For ii = 0 To AL_MINI_Row.Length - 1
                        MinibookComboBox.Items.Add(AL_MINI_Row(ii).MNBK_NM)
                        If AL_MINI_Row(ii).MNBK_NM = sKeyCurrent Then
                            flgExist = True
                        End If
                    Next
                    '値がリストに存在したら
                    If flgExist = True Then
                        MinibookComboBox.Text = sKeyCurrent
                    Else
                        MinibookComboBox.Text = MinibookComboBox.Items(0)
                    End If
                Else
                    ' Hiding ComboBox12 here with the minibook group keeps the minibook option
                    ' list out of view whenever no minibook applies.
                    GroupBox4.Visible = False
                    MinibookComboBox.Items.Clear()
                    ComboBox12.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try
        ' The minibook key feeds the minibook option filter, and the quantity controls below
        ' follow the same rule as the box quantity: shown only for text that is neither empty nor
        ' "-", and reset to "1" either way.
        sKeyAL_MNBK_NM = MinibookComboBox.Text
        sKeyAL_MNBK_NM = "," & sKeyAL_MNBK_NM & ","

        '「ミニブック数」
        If MinibookComboBox.Text <> "" And MinibookComboBox.Text <> "-" Then '一番上が空白でも"-"でもない場合
            cmbMiniQuantity.Visible = True
            cmbMiniQuantity.Text = "1"
            Label19.Visible = True
        Else
            cmbMiniQuantity.Visible = False
            cmbMiniQuantity.Text = "1"
            Label19.Visible = False
        End If

        'ミニブック用オプション
        Try
            If sKeyAL_LMN_NM <> "" And sKeyAL_SZ_NM <> "" Then
                ' MNBK_NM is compared with "=" rather than LIKE, so a row must hold exactly the
                ' one wrapped minibook name, such as ",Mini," for "Mini"; a row listing several
                ' minibooks does not match here.
                SV_Al_MINI_COL_Row = Me.ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COL.Select("ALBM_NM LIKE '%" & sKeyAL_LMN_NM & "%' AND (ALBM_SZ LIKE '%" & sKeyAL_SZ_NM & "%' OR ALBM_SZ = ',0,') AND MNBK_NM = '" & sKeyAL_MNBK_NM & "'", sortPatern)
                If SV_Al_MINI_COL_Row.Length > 0 Then
                    Dim sKeyCurrent As String
                    Dim flgExist As Boolean
                    Dim ii As Integer
                    ComboBox12.Visible = True
                    sKeyCurrent = ""       '退避用変数の初期化
                    flgExist = False
                    ' The previous option text is kept when it is still offered; otherwise the
                    ' first row's MNBK_OPTIN_NM is chosen.
                    sKeyCurrent = ComboBox12.Text

                    '最初に全てのコンポジットをクリアして
                    ComboBox12.Items.Clear()
                    ii = 0
                    For ii = 0 To SV_Al_MINI_COL_Row.Length - 1
                        ComboBox12.Items.Add(SV_Al_MINI_COL_Row(ii).MNBK_OPTIN_NM)

                        If SV_Al_MINI_COL_Row(ii).MNBK_OPTIN_NM = sKeyCurrent Then
                            flgExist = True
                        End If
                    Next
                    If flgExist = True Then '値がリストに存在したら
                        ComboBox12.Text = sKeyCurrent
                    Else '値がリストに存在しなければ
                        ComboBox12.Text = ComboBox12.Items(0)
                    End If
                Else
                    ComboBox12.Items.Clear()
                    ComboBox12.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        Try
            '　テンプレート
            If sKeyAL_LMN_NM <> "" And sKeyAL_SZ_NM <> "" And sKeyAL_HYOU_NM <> "" Then
                ' Unlike the variation section, this one also requires a non-empty cover key, and
                ' any of album, size or cover may be ",0," to match every value.
                tmp_AL_HYOU_COL_Row = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COL.Select("(ALBM_NM LIKE '%" & sKeyAL_LMN_NM & "%' OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" & sKeyAL_SZ_NM & "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & sKeyAL_HYOU_NM & "%' OR CVR_NM = ',0,')", sortPatern)
                If tmp_AL_HYOU_COL_Row.Length > 0 Then
                    grpOption1.Visible = True

                    Dim sKeyCurrent As String
                    Dim flgExist As Boolean
                    Dim ii As Integer


                    ii = 0
                    sKeyCurrent = ""       '退避用変数の初期化
                    flgExist = False
                    sKeyCurrent = ComboBox15.Text
                    ComboBox15.Items.Clear()
                    For ii = 0 To tmp_AL_HYOU_COL_Row.Length - 1
                        ComboBox15.Items.Add(tmp_AL_HYOU_COL_Row(ii).CLR_NM)

                        If tmp_AL_HYOU_COL_Row(ii).CLR_NM = sKeyCurrent Then
                            flgExist = True
                        End If
                    Next

                    'COLUMNテーブル
                    If tmp_AL_HYOU_COL_Row(0).LABEL <> "" Then
                        grpOption1.Text = tmp_AL_HYOU_COL_Row(0).LABEL
                    Else
                        grpOption1.Text = "テンプレート"
                    End If

                    ' No first-item fallback here: if the previous template is not in the new
                    ' list, no text is set, so the user must pick one.
                    If flgExist = True Then   '値がリストに存在したらその値をセット
                        ComboBox15.Text = sKeyCurrent
                    End If
                Else
                    ' The default caption is restored before hiding so a table-supplied label from
                    ' an earlier album does not linger in the group.
                    grpOption1.Text = "テンプレート"
                    ComboBox15.Items.Clear()
                    grpOption1.Visible = False
                End If
            Else
                ComboBox15.Items.Clear()
                grpOption1.Visible = False
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        Try
            '　バリエーション()
            If sKeyAL_LMN_NM <> "" And sKeyAL_SZ_NM <> "" Then
                ' Variation rows use the same album, size and cover rule as the template section;
                ' the chosen TMP_NM text then drives both the option filter and the spine colour
                ' filter.
                tmp_AL_HYOU_TEMP_Row = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.Select("(ALBM_NM LIKE '%" & sKeyAL_LMN_NM & "%' OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" & sKeyAL_SZ_NM & "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & sKeyAL_HYOU_NM & "%' OR CVR_NM = ',0,')", sortPatern)
                If tmp_AL_HYOU_TEMP_Row.Length > 0 Then
                    grpOption2.Visible = True


                    Dim sKeyCurrent As String
                    Dim flgExist As Boolean
                    Dim ii As Integer


                    ii = 0
                    sKeyCurrent = ""       '退避用変数の初期化
                    flgExist = False
                    sKeyCurrent = ComboBox1.Text
                    ComboBox1.Items.Clear()
                    For ii = 0 To tmp_AL_HYOU_TEMP_Row.Length - 1
                        ComboBox1.Items.Add(tmp_AL_HYOU_TEMP_Row(ii).TMP_NM)

                        If tmp_AL_HYOU_TEMP_Row(ii).TMP_NM = sKeyCurrent Then
                            flgExist = True
                        End If
                    Next

                    'COLUMNテーブル
                    If tmp_AL_HYOU_TEMP_Row(0).LABEL <> "" Then
                        grpOption2.Text = tmp_AL_HYOU_TEMP_Row(0).LABEL
                    Else
                        grpOption2.Text = "バリエーション"
                    End If

                    ' As with the template, a variation that is no longer offered is not replaced
                    ' by the first item.
                    If flgExist = True Then   '値がリストに存在したらその値をセット
                        ComboBox1.Text = sKeyCurrent
                    End If
                Else
                    grpOption2.Text = "バリエーション"
                    ComboBox1.Items.Clear()
                    grpOption2.Visible = False
                End If

            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        ' Both keys are read only after their sections have run, so the option filter sees the
        ' base colour chosen for the new album and the variation left after its list was rebuilt.
        sKeyAL_BASE_COL = ComboBox2.Text
        sKeyAL_BASE_COL = "," & sKeyAL_BASE_COL & ","

        sKeytmp_hyou_menjou_NM = ComboBox1.Text
        sKeytmp_hyou_menjou_NM = "," & sKeytmp_hyou_menjou_NM & ","

        Try
            If sKeyAL_LMN_NM <> "" And sKeyAL_SZ_NM <> "" Then
                ' The option filter combines album, size, page, cover, variation (through LMNT_NM)
                ' and base colour (through DODAISI_COL), each accepting ",0," as a row valid for
                ' any value.
                strSql = "(ALBM_NM LIKE '%" & sKeyAL_LMN_NM & "%' OR ALBM_NM = ',0,') AND (ALBM_SZ LIKE '%" & sKeyAL_SZ_NM & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & sKeyAL_PG_NM & "%' OR PG_NM = ',0,') AND (CVR_NM LIKE '%" & sKeyAL_HYOU_NM & "%' OR CVR_NM = ',0,') AND (LMNT_NM LIKE '%" & sKeytmp_hyou_menjou_NM & "%' OR LMNT_NM = ',0,') AND (DODAISI_COL LIKE '%" & sKeyAL_BASE_COL & "%' OR DODAISI_COL = ',0,')"
                AL_OPT_Row = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select(strSql, sortPatern)

                If AL_OPT_Row.Length > 0 Then
                    Dim ii As Integer

                    ' AllOpt_Erase runs a second time here, only when option rows were found,
                    ' before any checkbox is shown.
                    ii = 0

                    '最初に全てのコンポジットをクリアして
                    AllOpt_Erase()

                    Dim jj As Integer
                    Dim flgExist As Boolean
                    Dim kk As Integer
                    For ii = 0 To AL_OPT_Row.Length - 1
                        ' Rows with an empty ALBM_OPTION_NM are skipped, so they never take a
                        ' checkbox.
                        If AL_OPT_Row(ii).ALBM_OPTION_NM <> "" Then

                            jj = 0
                            flgExist = False


                            ' The duplicate search looks at the twelve entries optCheck(0) to
                            ' optCheck(11) and only at visible ones, so a name already shown by an
                            ' earlier row is not shown twice.
                            For kk = 0 To 11
                                If optCheck(kk).Visible = True Then
                                    If optCheck(kk).Text = AL_OPT_Row(ii).ALBM_OPTION_NM Then '値がリストに存在するなら
                                        flgExist = True
                                        Exit For
                                    End If
                                End If
                            Next
                            '値がリストに存在しなければ
                            If flgExist = False Then
                                ' The checkbox used is the one at the row's own index, not the
                                ' next free one. For example, rows "A", "B", "A" show optCheck(0)
                                ' as "A" and optCheck(1) as "B", while the third row is found as a
                                ' duplicate and optCheck(2) stays hidden.
                                optCheck(ii).Visible = True
                                optCheck(ii).Text = AL_OPT_Row(ii).ALBM_OPTION_NM

                            End If
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        ' This key is the same variation text as the option filter's LMNT_NM key, used here under
        ' the spine colour section's TMP_NM column.
        sKeyAL_HYOU_MEN_NM = ComboBox1.Text
        sKeyAL_HYOU_MEN_NM = "," & sKeyAL_HYOU_MEN_NM & ","

        Try
            If sKeyAL_LMN_NM <> "" And sKeyAL_SZ_NM <> "" Then
                ' Cover and variation are compared with "=" rather than LIKE, so a row must hold
                ' exactly the single wrapped name or ",0,"; album and size still use LIKE with the
                ' ",0," fallback.
                tmp_AL_HYOU_SECOL_Row = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.Select("(ALBM_NM LIKE '%" & sKeyAL_LMN_NM & "%' OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" & sKeyAL_SZ_NM & "%' OR SZ_NM = ',0,') AND (CVR_NM = '" & sKeyAL_HYOU_NM & "' OR CVR_NM = ',0,') AND (TMP_NM = '" & sKeyAL_HYOU_MEN_NM & "' OR TMP_NM = ',0,')", sortPatern)
                If tmp_AL_HYOU_SECOL_Row.Length > 0 Then
                    grpOption3.Visible = True

                    Dim sKeyCurrent As String
                    Dim flgExist As Boolean
                    Dim ii As Integer


                    ii = 0
                    sKeyCurrent = ""       '退避用変数の初期化
                    flgExist = False
                    sKeyCurrent = ComboBox10.Text
                    ComboBox10.Items.Clear()
                    For ii = 0 To tmp_AL_HYOU_SECOL_Row.Length - 1
                        ComboBox10.Items.Add(tmp_AL_HYOU_SECOL_Row(ii).BK_CLR_NM)

                        If tmp_AL_HYOU_SECOL_Row(ii).BK_CLR_NM = sKeyCurrent Then
                            flgExist = True
                        End If
                    Next

                    'カラーは値がリストに存在しなければ０番目をセットしない
                    If tmp_AL_HYOU_SECOL_Row(0).LABEL <> "" Then
                        grpOption3.Text = tmp_AL_HYOU_SECOL_Row(0).LABEL
                    Else
                        grpOption3.Text = "背表紙色"
                    End If

                    If flgExist = True Then   '値がリストに存在したらその値をセット
                        ' As with template and variation, a spine colour no longer offered is not
                        ' replaced by the first item, leaving the choice to the user.
                        ComboBox10.Text = sKeyCurrent
                    End If
                Else
                    grpOption3.Text = "背表紙色"
                    ComboBox10.Items.Clear()
                    grpOption3.Visible = False
                End If
            End If
        Catch ex As Exception
            ' The spine colour section is the last step, so an error here only leaves that group
            ' as it was after the earlier sections ran.
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

    End Sub

End Class
