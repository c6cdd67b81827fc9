' Rebuilds the album option pickers each time the cover selection changes, using cascading filters
' over the tables in ALBUM_DBDataSet. Each step filters one table with DataTable.Select. It fills
' or hides one combo box or group, and the text it leaves selected becomes a filter key for later
' steps. The steps must therefore run in their written order: inner texture, UV laminate, box, box
' colour, minibook, minibook mount, cover colour, variation, option check boxes, then spine
' colour. Each step has its own Try block, so a failing step is logged to frmMain.lstInfo and the
' remaining steps still run with whatever text the earlier combo boxes hold.
Partial Public Class frmCustomSet
    Inherits System.Windows.Forms.Form

#Region "グローバル宣言"

    '外面色チェック用配列宣言

    '並ベ替えパタン

#End Region

#Region "コンボボックス"
    Private Sub Hyoushi_nameComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Hyoushi_nameComboBox.SelectedIndexChanged
        ' Cleared on every cover change, before any of the lookups below run.
        DL_XML_NEW_CSTM = False
        Me.Hyoushi_nameComboBox.BackColor = System.Drawing.SystemColors.Window
        ' The three option groups start hidden, and each is shown again only if its lookup further
        ' down returns rows.
        Me.grpOption1.Visible = False
        Me.grpOption2.Visible = False
        Me.grpOption3.Visible = False
        CheckBox_Visible_Off()

        'アルバム名
        Dim strAlb_Nm As String
        '中面質
        Dim strPage As String
        '箱の名前
        Dim strBx As String
        '中面台紙
        Dim strOptPage As String
        '表紙名
        Dim strCvr As String
        'ミニブック名
        Dim strMnBk As String
        '表紙色
        Dim strCvrColor As String
        '背表紙色
        Dim strBkClr As String
        'ミニブック台紙
        Dim strOptMnBk As String
        'サイズ
        Dim strSize As String
        '中面名(UVなし)
        Dim strMenNone As String
        '中面名(UV)
        Dim strUv As String
        'バックアップ用中面質
        Dim strBack As String
        ' The lookups share strBack and bolBack. strBack holds the text a combo box had before it
        ' was cleared, and bolBack records whether that text is still among the new items, so a
        ' selection survives a refilter when it is still valid.
        Dim bolBack As Boolean


        strBack = ""
        bolBack = False
        strAlb_Nm = Me.ComboBox6.Text
        ' Every key is wrapped in commas so that LIKE '%,key,%' matches a whole entry in a
        ' comma-separated column. For example, ",Blue," matches ",Red,Blue," but not ",Bluebird,".
        ' A blank selection becomes ",,", so these keys are never empty strings.
        strAlb_Nm = "," & strAlb_Nm & ","
        '項目選択
        '中面台紙
        Dim CSV_DATA_ALBUM_AL_OPT_Rows() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow

        '表紙色と背表紙色
        Dim CSV_DATA_ALBUM_AL_HYOU_SECOL_Rows() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow

        '箱	"ALBM_NM,ALBM_SZ"で検索
        Dim CSV_DATA_ALBUM_AL_BOX_COL_Rows() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COLRow
        'ミニブック	"ALBM_NM,ALBM_SZ,MNBK_NM"で検索
        Dim CSV_DATA_ALBUM_AL_MINI_COL_Rows() As ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COLRow

        '中面台紙	"ALBM_NM,ALBM_SZ,TXTR_NM"
        Dim CSV_DATA_ALBUM_AL_IN_MEN_Rows() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MENRow

        'ページラミネート UVあり"ALBM_NM,ALBM_SZ,TXTR_NM,LMNT_NM" 
        Dim CSV_DATA_ALBUM_AL_IN_UVMEN_Rows() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow


        '箱	"ALBM_NM,ALBM_SZ"
        Dim CSV_DATA_ALBUM_AL_BOX_Rows() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOXRow
        'ミニブック	"ALBM_NM,ALBM_SZ"
        Dim CSV_DATA_ALBUM_AL_MINI_Rows() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow

        '表紙名 "ALBM_NM,ALBM_SZ,MNBK_NM,CVR_NM"
        Dim CSV_DATA_ALBUM_AL_HYOU_COL_Rows() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COLRow
        'UV表紙名 "ALBM_NM,ALBM_SZ,CVR_NM,UV,LABEL"
        Dim CSV_DATA_ALBUM_AL_HYOU_TEMP_Rows() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow

        ' 判型
        strSize = GetSizeCher(Me.ComboBox7.Text)

        ' strPage holds the size code from GetSizeCher, not a page value, and it is matched
        ' against the SZ_NM or ALBM_SZ columns.
        strPage = strSize
        strPage = "," & strPage & ","

        strCvr = Me.Hyoushi_nameComboBox.Text
        strCvr = "," & strCvr & ","

        strOptMnBk = Me.ComboBox8.Text
        strOptMnBk = "," & strOptMnBk & ","


        '中面台紙
        Try
            ' Because every key was wrapped in commas above, these <> "" tests are true even when
            ' the source combo box is blank.
            If strAlb_Nm <> "" And strPage <> "" Then
                ' Unlike the later lookups, ALBM_NM is compared without % wildcards, so the whole
                ' column must equal the wrapped album name. A value of ',0,' in a column acts as a
                ' wildcard that matches any selection. CVR_NM LIKE '%!%' also admits exclusion
                ' rows here, so the loop below can drop them.
                CSV_DATA_ALBUM_AL_IN_MEN_Rows = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MEN.Select("ALBM_NM LIKE '" & strAlb_Nm & "' AND (" & "" & "SZ_NM LIKE '%" & strPage & "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & strCvr & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%" & "!" & "%')", sortPatern)
                If CSV_DATA_ALBUM_AL_IN_MEN_Rows.Length > 0 Then
                    '表示
                    Me.mensituComboBox.Visible = True
                    Me.lbl_ALBUM_AL_IN_MEN.Visible = True
                    Dim i As Integer = 0
                    Me.mensituComboBox.Items.Clear()
                    Dim back_txtr_nm As String = ""
                    ' The previous inner-texture choice is read before the list is rebuilt, so it
                    ' can be restored if it is still offered.
                    strBack = Me.mensituComboBox.Text

                    For i = 0 To CSV_DATA_ALBUM_AL_IN_MEN_Rows.Length - 1
                        back_txtr_nm = CSV_DATA_ALBUM_AL_IN_MEN_Rows(i).CVR_NM

                        ' A row whose CVR_NM lists ",!<cover>," is excluded for that cover. For
                        ' example, with cover Blue, CVR_NM ",!Blue," is skipped, while ",!Red," is
                        ' kept.
                        If back_txtr_nm.Contains(",!" & Me.Hyoushi_nameComboBox.Text & ",") = False Then
                            Me.mensituComboBox.Items.Add(CSV_DATA_ALBUM_AL_IN_MEN_Rows(i).TXTR_NM)

                            If CSV_DATA_ALBUM_AL_IN_MEN_Rows(i).TXTR_NM = strBack Then
                                bolBack = True
                            End If
                        End If
                    Next
                    ' The caption comes from the first matching row's LABEL, falling back to the
                    ' default caption when that field is blank.
                    If CSV_DATA_ALBUM_AL_IN_MEN_Rows(0).LABEL <> "" Then
                        Me.lbl_ALBUM_AL_IN_MEN.Text = CSV_DATA_ALBUM_AL_IN_MEN_Rows(0).LABEL
                    Else
                        Me.lbl_ALBUM_AL_IN_MEN.Text = "中面質"
                    End If

                Else
                    Me.mensituComboBox.Visible = False
                    Me.lbl_ALBUM_AL_IN_MEN.Visible = False
                    Me.mensituComboBox.Items.Clear()

                End If
                ' Restore the earlier texture if it is still in the list; otherwise select the
                ' first item, or clear the text when nothing is offered.
                If bolBack = True Then
                    Me.mensituComboBox.Text = strBack
                Else
                    '条件がかわった場合のおtの情報に変更する。
                    If Me.mensituComboBox.Items.Count > 0 Then
                        Me.mensituComboBox.Text = mensituComboBox.Items(0)
                    Else
                        Me.mensituComboBox.Text = ""
                    End If
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        ' The texture chosen above becomes the TXTR_NM key for the UV laminate lookup, so this
        ' line must come after the inner-texture step.
        strMenNone = Me.mensituComboBox.Text
        strMenNone = "," & strMenNone & ","
        'UV
        Try
            If strAlb_Nm <> "" And strPage <> "" And strCvr <> "" Then
                ' The same album, size and cover filtering applies, plus the chosen texture. A row
                ' with TXTR_NM ',0,' is offered for any texture.
                CSV_DATA_ALBUM_AL_IN_UVMEN_Rows = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN.Select("ALBM_NM LIKE '" & strAlb_Nm & "' AND (" & "" & "SZ_NM LIKE '%" & strPage & "%' OR SZ_NM = ',0,') AND (" & "" & "TXTR_NM LIKE '%" & strMenNone & "%' OR TXTR_NM =',0,') AND (" & "" & "CVR_NM LIKE '%" & strCvr & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%" & "!" & "%')", sortPatern)
                If CSV_DATA_ALBUM_AL_IN_UVMEN_Rows.Length > 0 Then
                    Me.ComboBox9.Visible = True
                    Me.lbl_ALBUM_AL_IN_UVMEN.Visible = True
                    Dim i As Integer = 0
                    Me.ComboBox9.Items.Clear()
                    Dim back_txtr_nm As String = ""
                    For i = 0 To CSV_DATA_ALBUM_AL_IN_UVMEN_Rows.Length - 1
                        back_txtr_nm = CSV_DATA_ALBUM_AL_IN_UVMEN_Rows(i).CVR_NM
                        ' This exclusion test checks for "!" directly followed by the cover text,
                        ' without the surrounding commas used in the texture and option loops.
                        If back_txtr_nm.Contains("!" & Me.Hyoushi_nameComboBox.Text) = False Then
                            Me.ComboBox9.Items.Add(CSV_DATA_ALBUM_AL_IN_UVMEN_Rows(i).LMNT_NM)
                        End If
                    Next
                    If CSV_DATA_ALBUM_AL_IN_UVMEN_Rows(0).LABEL <> "" Then
                        Me.lbl_ALBUM_AL_IN_UVMEN.Text = CSV_DATA_ALBUM_AL_IN_UVMEN_Rows(0).LABEL
                    Else
                        Me.lbl_ALBUM_AL_IN_UVMEN.Text = "中ページラミネート"
                    End If
                    ' The first laminate is always selected here, and any earlier UV choice is not
                    ' restored.
                    Me.ComboBox9.Text = Me.ComboBox9.Items(0)
                    '条件がかわった場合のおtの情報に変更する。
                Else
                    Me.ComboBox9.Visible = False
                    Me.lbl_ALBUM_AL_IN_UVMEN.Visible = False

                End If
            Else
                Me.ComboBox9.Visible = False
                Me.lbl_ALBUM_AL_IN_UVMEN.Visible = False

            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try
        ' The selected laminate becomes a key for the minibook lookup.
        strUv = Me.ComboBox9.Text
        strUv = "," & strUv & ","


        '箱
        Try
            If strAlb_Nm <> "" And strPage <> "" Then
                ' The box table keeps its size in ALBM_SZ rather than SZ_NM, and the album name is
                ' matched as one entry among several.
                CSV_DATA_ALBUM_AL_BOX_Rows = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX.Select("ALBM_NM LIKE '%" & strAlb_Nm & "%' AND (" & "" & "ALBM_SZ LIKE '%" & strPage & "%' OR ALBM_SZ = ',0,')", sortPatern)
                If CSV_DATA_ALBUM_AL_BOX_Rows.Length > 0 Then

                    strBack = ""
                    bolBack = False
                    ' Save the previous box before clearing, so the same box stays selected if the
                    ' new list still contains it.
                    strBack = Me.Box_nameComboBox.Text
                    Me.GroupBox2.Visible = True
                    Me.Box_nameComboBox.Items.Clear()
                    Dim i_1 As Integer = 0
                    Dim back_box_nm As String = ""
                    For i_1 = 0 To CSV_DATA_ALBUM_AL_BOX_Rows.Length - 1
                        Me.Box_nameComboBox.Items.Add(CSV_DATA_ALBUM_AL_BOX_Rows(i_1).BOX_NM)
                        If CSV_DATA_ALBUM_AL_BOX_Rows(i_1).BOX_NM = strBack Then
                            bolBack = True
                        End If
                    Next
                    If bolBack = True Then
                        Me.Box_nameComboBox.Text = strBack
                    Else
                        '条件がかわった場合のおtの情報に変更する。
                        Me.Box_nameComboBox.Text = Me.Box_nameComboBox.Items(0)
                    End If
                Else
                    Me.GroupBox2.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try
        ' The chosen box name feeds the box-colour filter below.
        strBx = Me.Box_nameComboBox.Text
        strBx = "," & strBx & ","

        ' The quantity picker appears only for a real box, meaning one that is not blank and not
        ' "-". The quantity is reset to 1 on every cover change in both branches.
        If Me.Box_nameComboBox.Text <> "" And Me.Box_nameComboBox.Text <> "-" Then
            Me.cmbBoxQuantity.Visible = True
            Me.cmbBoxQuantity.Text = "1"
            Me.Label73.Visible = True
        Else
            Me.cmbBoxQuantity.Visible = False
            Me.cmbBoxQuantity.Text = "1"
            Me.Label73.Visible = False
        End If
        '箱色
        Try
            If strAlb_Nm <> "" Then
                ' Box colours are filtered by album (or the ',0,' wildcard), size and the chosen
                ' box name.
                CSV_DATA_ALBUM_AL_BOX_COL_Rows = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COL.Select("(ALBM_NM LIKE '%" & strAlb_Nm & "%' OR ALBM_NM = ',0,') AND (" & "" & "ALBM_SZ LIKE '%" & strPage & "%' OR ALBM_SZ = ',0,')AND BOX_NM LIKE '%" & strBx & "%'", sortPatern)
                If CSV_DATA_ALBUM_AL_BOX_COL_Rows.Length > 0 Then
                    strBack = ""
                    bolBack = False
                    ' Keep the current colour so it can be reselected after the list is rebuilt.
                    strBack = Me.ComboBox11.Text
                    Me.ComboBox11.Items.Clear()
                    Me.ComboBox11.Visible = True
                    Dim i_1 As Integer = 0
                    For i_1 = 0 To CSV_DATA_ALBUM_AL_BOX_COL_Rows.Length - 1

                        Me.ComboBox11.Items.Add(CSV_DATA_ALBUM_AL_BOX_COL_Rows(i_1).BOX_OPTION)

                        If CSV_DATA_ALBUM_AL_BOX_COL_Rows(i_1).BOX_OPTION = strBack Then
                            bolBack = True
                        End If

                    Next
                    If bolBack = True Then
                        Me.ComboBox11.Text = strBack
                    Else
                        '条件がかわった場合のおtの情報に変更する。
                        Me.ComboBox11.Text = Me.ComboBox11.Items(0)
                    End If
                Else
                    Me.ComboBox11.Items.Clear()
                    Me.ComboBox11.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        'ミニブック
        Try
            If strAlb_Nm <> "" And strPage <> "" Then
                ' Minibooks are filtered by album, size, the ComboBox8 selection (matched against
                ' PG_NM) and the laminate chosen in the UV step. Any of these columns holding
                ' ',0,' matches all values.
                CSV_DATA_ALBUM_AL_MINI_Rows = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI.Select("ALBM_NM LIKE '%" & strAlb_Nm & "%' AND (" & "" & "ALBM_SZ LIKE '%" & strPage & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & strOptMnBk & "%'  OR PG_NM = ',0,') AND (IN_UVMEN_NM LIKE '%" & strUv & "%' OR IN_UVMEN_NM = ',0,')", sortPatern)
                If CSV_DATA_ALBUM_AL_MINI_Rows.Length > 0 Then
                    Dim i As Integer = 0
                    strBack = ""
                    bolBack = False
                    ' Keep the current minibook so it can be reselected after the list is rebuilt.
                    strBack = Me.MinibookComboBox.Text
                    Me.GroupBox4.Visible = True
                    Me.MinibookComboBox.Items.Clear()
                    For i = 0 To CSV_DATA_ALBUM_AL_MINI_Rows.Length - 1
                        Me.MinibookComboBox.Items.Add(CSV_DATA_ALBUM_AL_MINI_Rows(i).MNBK_NM)
                        If CSV_DATA_ALBUM_AL_MINI_Rows(i).MNBK_NM = strBack Then
                            bolBack = True
                        End If
                    Next
                    If bolBack = True Then
                        Me.MinibookComboBox.Text = strBack
                    Else
                        '条件がかわった場合のおtの情報に変更する。
                        Me.MinibookComboBox.Text = Me.MinibookComboBox.Items(0)
                    End If
                Else
                    Me.GroupBox4.Visible = False
                    Me.MinibookComboBox.Items.Clear()
                    ' With no minibook offered, its mount picker is hidden as well.
                    Me.ComboBox12.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try
        ' The chosen minibook keys the mount lookup next.
        strMnBk = Me.MinibookComboBox.Text
        strMnBk = "," & strMnBk & ","

        'ミニブック台紙
        Try
            If strAlb_Nm <> "" And strPage <> "" Then
                ' MNBK_NM is compared with = rather than LIKE, so the column must be exactly the
                ' single wrapped minibook name.
                CSV_DATA_ALBUM_AL_MINI_COL_Rows = ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COL.Select("ALBM_NM LIKE '%" & strAlb_Nm & "%' AND (" & "" & "ALBM_SZ LIKE '%" & strPage & "%' OR ALBM_SZ = ',0,') AND MNBK_NM = '" & strMnBk & "'", sortPatern)
                If CSV_DATA_ALBUM_AL_MINI_COL_Rows.Length > 0 Then
                    Me.ComboBox12.Visible = True
                    Dim i As Integer = 0
                    strBack = ""
                    bolBack = False
                    ' Keep the current mount so it can be reselected after the list is rebuilt.
                    strBack = Me.ComboBox12.Text
                    Me.ComboBox12.Items.Clear()
                    For i = 0 To CSV_DATA_ALBUM_AL_MINI_COL_Rows.Length - 1
                        Me.ComboBox12.Items.Add(CSV_DATA_ALBUM_AL_MINI_COL_Rows(i).MNBK_OPTIN_NM)
                        If CSV_DATA_ALBUM_AL_MINI_COL_Rows(i).MNBK_OPTIN_NM = strBack Then
                            bolBack = True
                        End If
                    Next
                    If bolBack = True Then
                        Me.ComboBox12.Text = strBack
                    Else
                        '条件がかわった場合のおtの情報に変更する。
                        Me.ComboBox12.Text = Me.ComboBox12.Items(0)
                    End If
                Else
                    Me.ComboBox12.Items.Clear()
                    Me.ComboBox12.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try


        '表紙
        Try
            If strAlb_Nm <> "" And strPage <> "" And strCvr <> "" Then
                ' Cover colours (CLR_NM) are filtered by album, size and cover, with ',0,' acting
                ' as a wildcard in each column. They go into ComboBox15 inside grpOption1.
                CSV_DATA_ALBUM_AL_HYOU_COL_Rows = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COL.Select("(ALBM_NM LIKE '%" & strAlb_Nm & "%' OR ALBM_NM = ',0,') AND (" & "" & "SZ_NM LIKE '%" & strPage & "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & strCvr & "%' OR CVR_NM = ',0,')", sortPatern)

                If CSV_DATA_ALBUM_AL_HYOU_COL_Rows.Length > 0 Then
                    Me.grpOption1.Visible = True

                    Dim i As Integer = 0
                    strBack = ""
                    bolBack = False
                    ' Keep the current cover colour so it can be reselected after the list is
                    ' rebuilt.
                    strBack = ComboBox15.Text
                    Me.ComboBox15.Items.Clear()
                    For i = 0 To CSV_DATA_ALBUM_AL_HYOU_COL_Rows.Length - 1

                        Me.ComboBox15.Items.Add(CSV_DATA_ALBUM_AL_HYOU_COL_Rows(i).CLR_NM)

                        If CSV_DATA_ALBUM_AL_HYOU_COL_Rows(i).CLR_NM = strBack Then
                            bolBack = True
                        End If
                    Next
                    'LABELの調整
                    If CSV_DATA_ALBUM_AL_HYOU_COL_Rows(0).LABEL <> "" Then
                        ' The first row's LABEL renames the group, and the default caption is used
                        ' when LABEL is blank.
                        Me.grpOption1.Text = CSV_DATA_ALBUM_AL_HYOU_COL_Rows(0).LABEL
                    Else
                        Me.grpOption1.Text = "テンプレート"
                    End If

                    '最後に選択されていた色を探す
                    If bolBack = True Then
                        Me.ComboBox15.Text = strBack
                    Else
                        '条件がかわった場合のおtの情報に変更する。
                        Me.ComboBox15.Text = Me.ComboBox15.Items(0)
                    End If
                Else
                    ' With no rows, the caption is reset to its default, so a label from a
                    ' previous cover does not linger on the hidden group.
                    Me.grpOption1.Text = "テンプレート"
                    Me.ComboBox15.Items.Clear()
                    Me.grpOption1.Visible = False
                End If
            Else
                ' When no cover key is available, the cover-colour list is emptied and its group
                ' hidden.
                Me.ComboBox15.Items.Clear()
                Me.grpOption1.Visible = False
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        'バリエーション
        Try
            If strAlb_Nm <> "" And strPage <> "" Then
                ' Variations (TMP_NM) use the same album, size and cover filter as cover colours,
                ' but go into ComboBox1 inside grpOption2.
                CSV_DATA_ALBUM_AL_HYOU_TEMP_Rows = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.Select("(ALBM_NM LIKE '%" & strAlb_Nm & "%' OR ALBM_NM = ',0,') AND (" & "" & "SZ_NM LIKE '%" & strPage & "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & strCvr & "%' OR CVR_NM = ',0,')", sortPatern)
                If CSV_DATA_ALBUM_AL_HYOU_TEMP_Rows.Length > 0 Then
                    Me.grpOption2.Visible = True
                    Dim i As Integer = 0
                    strBack = ""
                    bolBack = False
                    ' Keep the current variation so it can be reselected after the list is
                    ' rebuilt.
                    strBack = ComboBox1.Text
                    Me.ComboBox1.Items.Clear()
                    For i = 0 To CSV_DATA_ALBUM_AL_HYOU_TEMP_Rows.Length - 1
                        Me.ComboBox1.Items.Add(CSV_DATA_ALBUM_AL_HYOU_TEMP_Rows(i).TMP_NM)
                        If CSV_DATA_ALBUM_AL_HYOU_TEMP_Rows(i).TMP_NM = strBack Then
                            bolBack = True
                        End If
                    Next
                    '項目名変更
                    If CSV_DATA_ALBUM_AL_HYOU_TEMP_Rows(0).LABEL <> "" Then
                        ' The first row's LABEL renames the group, and the default caption is used
                        ' when LABEL is blank.
                        Me.grpOption2.Text = CSV_DATA_ALBUM_AL_HYOU_TEMP_Rows(0).LABEL
                    Else
                        Me.grpOption2.Text = "バリエーション"
                    End If
                    '最後に選択されていた色を探す
                    If bolBack = True Then
                        Me.ComboBox1.Text = strBack
                    Else
                        '条件がかわった場合のおtの情報に変更する。
                        Me.ComboBox1.Text = Me.ComboBox1.Items(0)
                    End If
                Else
                    Me.grpOption2.Text = "バリエーション"
                    Me.ComboBox1.Items.Clear()
                    Me.grpOption2.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try
        ' ComboBox2 is not filled in this method, so its current text is used as the DODAISI_COL
        ' key for the options.
        strOptPage = Me.ComboBox2.Text
        strOptPage = "," & strOptPage & ","

        ' The variation chosen in ComboBox1 is used as the LMNT_NM key for the options. Any
        ' earlier lookup that failed leaves this text unchanged.
        strBkClr = Me.ComboBox1.Text
        strBkClr = "," & strBkClr & ","

        'オプション
        Try
            If strAlb_Nm <> "" And strPage <> "" Then

                '文字列にコンカチする
                strSize = "(ALBM_NM LIKE '%" & strAlb_Nm & "%' OR ALBM_NM = ',0,')" & _
                            " AND (" & _
                            "" & "ALBM_SZ LIKE '%" & strPage & "%' OR ALBM_SZ = ',0,') AND" & _
                            " (PG_NM LIKE '%" & strOptMnBk & "%' OR PG_NM = ',0,') AND (" & _
                            "" & "CVR_NM LIKE '%" & strCvr & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%" & "!" & "%') AND (" & _
                            "" & "LMNT_NM LIKE '%" & strBkClr & "%' OR " & _
                            "LMNT_NM = ',0,') AND (" & _
                            "" & "DODAISI_COL LIKE '%" & strOptPage & "%' OR DODAISI_COL = ',0,')"


                ' The option filter joins the album, size, ComboBox8, cover, variation and
                ' ComboBox2 keys. Each condition also accepts ',0,', and the cover condition also
                ' accepts exclusion rows marked with "!".
                CSV_DATA_ALBUM_AL_OPT_Rows = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select(strSize, sortPatern)

                If CSV_DATA_ALBUM_AL_OPT_Rows.Length > 0 Then
                    Dim oc_index As Integer = 0
                    ' Called once at least one option row has matched, before any option check box
                    ' is assigned below.
                    AllOpt_Erase()
                    Dim i As Integer = 0
                    ' index is the next free slot among the optCheck boxes and advances only when
                    ' an option is actually shown.
                    Dim index As Integer = 0
                    For i = 0 To CSV_DATA_ALBUM_AL_OPT_Rows.Length - 1
                        ' Rows with a blank option name produce no check box.
                        If CSV_DATA_ALBUM_AL_OPT_Rows(i).ALBM_OPTION_NM <> "" Then
                            Dim back_txtr_nm As String = CSV_DATA_ALBUM_AL_OPT_Rows(i).CVR_NM
                            Dim j As Integer = 0
                            Dim chk As Boolean = False
                            ' All twelve optCheck boxes are scanned, so an option name already
                            ' shown by an earlier row is not added twice.
                            For j = 0 To 11
                                '新しく、表示設定した台紙とレコード台紙が同じであればTrue
                                If optCheck(j).Visible = True Then
                                    If optCheck(j).Text = CSV_DATA_ALBUM_AL_OPT_Rows(i).ALBM_OPTION_NM Then
                                        chk = True
                                        Exit For
                                    End If
                                End If
                            Next
                            'その台紙がまだ表示されていれば追加する
                            If chk = False Then
                                ' The same ",!<cover>," exclusion used for inner textures keeps
                                ' options excluded for the current cover off the form.
                                If back_txtr_nm.Contains(",!" & Me.Hyoushi_nameComboBox.Text & ",") = False Then
                                    optCheck(index).Visible = True
                                    ' Options fill the check boxes in the order of the sorted
                                    ' rows, starting from slot 0.
                                    optCheck(index).Text = CSV_DATA_ALBUM_AL_OPT_Rows(i).ALBM_OPTION_NM
                                    index = index + 1
                                End If
                            End If
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)

        End Try
        '表紙色と背表紙色
        strCvrColor = Me.ComboBox1.Text
        ' The variation text from ComboBox1 is reused, wrapped in commas, as the TMP_NM key for
        ' spine colours.
        strCvrColor = "," & strCvrColor & ","
        Try
            If strAlb_Nm <> "" And strPage <> "" Then
                ' TMP_NM is compared with =, so a row applies only to exactly that variation or to
                ' all variations via ',0,'.
                CSV_DATA_ALBUM_AL_HYOU_SECOL_Rows = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.Select("(ALBM_NM LIKE '%" & strAlb_Nm & "%' OR ALBM_NM = ',0,') AND (" & "" & "SZ_NM LIKE '%" & strPage & "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & strCvr & "%' OR CVR_NM = ',0,') AND (TMP_NM = '" & strCvrColor & "' OR TMP_NM = ',0,')", sortPatern)
                If CSV_DATA_ALBUM_AL_HYOU_SECOL_Rows.Length > 0 Then
                    Me.grpOption3.Visible = True
                    Dim i As Integer = 0
                    strBack = ""
                    bolBack = False
                    ' Keep the current spine colour so it can be reselected after the list is
                    ' rebuilt.
                    strBack = Me.ComboBox10.Text
                    Me.ComboBox10.Items.Clear()
                    For i = 0 To CSV_DATA_ALBUM_AL_HYOU_SECOL_Rows.Length - 1
                        Me.ComboBox10.Items.Add(CSV_DATA_ALBUM_AL_HYOU_SECOL_Rows(i).BK_CLR_NM)
                        If CSV_DATA_ALBUM_AL_HYOU_SECOL_Rows(i).BK_CLR_NM = strBack Then
                            bolBack = True
                        End If
                    Next

                    If CSV_DATA_ALBUM_AL_HYOU_SECOL_Rows(0).LABEL <> "" Then
                        ' The first row's LABEL renames the group, and the default caption is used
                        ' when LABEL is blank.
                        Me.grpOption3.Text = CSV_DATA_ALBUM_AL_HYOU_SECOL_Rows(0).LABEL
                    Else
                        Me.grpOption3.Text = "背表紙色"
                    End If
                    '最後に選択されていた色を探す
                    If bolBack = True Then
                        Me.ComboBox10.Text = strBack
                    Else
                        '条件がかわった場合のおtの情報に変更する。
                        Me.ComboBox10.Text = CSV_DATA_ALBUM_AL_HYOU_SECOL_Rows(0).BK_CLR_NM
                    End If
                Else
                    ' With no rows, the caption is reset to its default, and the list is emptied
                    ' and its group hidden.
                    Me.grpOption3.Text = "背表紙色"
                    Me.ComboBox10.Items.Clear()
                    Me.grpOption3.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)

        End Try

    End Sub

#End Region

End Class
