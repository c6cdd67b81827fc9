' Three selection-change handlers keep the album order form in step with the current category,
' size, cover, page count, texture, UV and colour choices. Each one builds a DataTable.Select
' filter over in-memory tables in ALBUM_DBDataSet. It then copies the first matching row's code
' into a text box, shows or hides dependent controls, or refills option checkboxes and combo
' lists. The list columns hold comma-wrapped values, and a row holding ",0," applies to any value.
' In CVR_NM a "!" before a cover name excludes that cover. Every lookup block catches its own
' exception and writes it to lstInfo, so a failed lookup does not stop the blocks after it.
Imports PROCESS_Renkei_DLL
Imports PRO_NET.REG
Imports PRO_NET.PubSub
Imports DALNOLOR.Files
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '親id選択時イベント
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        '/* 20140422 商品化対応後にチェック項目の値が残ってしまう不具合の対応*/
        Dim Cat_col As String = ComboBox6.Text
        ' An empty category stays "" so the guards below skip the category-based lookups;
        ' otherwise the commas make LIKE '%,X,%' match a whole list entry, so ",X," matches
        ' ",X,Y," but not ",XX,".
        If Cat_col <> "" Then Cat_col = "," + Cat_col + ","

        Dim Base_col As String = ComboBox2.Text

        'アルバム基本色必須項目
        Try
            If Not (Cat_col = "") Then
                ' Without a sort argument the rows come in table order, and only the first match's
                ' OPTION_CD is used.
                Dim BaseColRows() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COLRow = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COL.Select("ALBM_NM LIKE '%" & Cat_col & "%' AND BS_COL = '" & Base_col & "'")
                If 0 < BaseColRows.Length Then
                    txt_ALBUM_AL_BASE_COL_CODE.Text = BaseColRows(0).OPTION_CD
                Else
                    txt_ALBUM_AL_BASE_COL_CODE.Text = ""
                End If
            End If
        Catch ex As Exception
            ' The error is only shown, and the text box keeps its previous value.
            lstInfo.Items.Add(ex.Message)
        End Try

        Dim Sizecher As String = ComboBox7.Text
        ' Whatever GetSizeCher returns for the ComboBox7 text is the size token compared against
        ' the ALBM_SZ and SZ_NM lists.
        Dim SizeLike As String = GetSizeCher(Sizecher)
        Dim Size_Cher As String = SizeLike
        Size_Cher = "," + Size_Cher + ","


        Dim Cover As String = Hyoushi_nameComboBox.Text
        Cover = "," + Cover + ","

        Dim Lament As String = ComboBox1.Text
        Lament = "," + Lament + ","

        Dim Page As String = ComboBox8.Text
        Page = "," + Page + ","

        Dim Parent_col As String = ComboBox2.Text
        Parent_col = "," + Parent_col + ","

        Dim Opt_sql As String

        Dim Opt_row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow

        Try
            If Not (Cat_col = "") And Not (Size_Cher = "") Then
                ' Each clause accepts a row that lists the current value or holds the ",0,"
                ' wildcard; CVR_NM also lets through any row containing "!", and the ones
                ' excluding the current cover are dropped when checkboxes are filled.
                Opt_sql = "(ALBM_NM LIKE '%" & Cat_col & "%' OR ALBM_NM = ',0,') AND (ALBM_SZ LIKE '%" & Size_Cher & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & Page & "%' OR PG_NM = ',0,') AND (CVR_NM LIKE '%" & Cover & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%') AND (LMNT_NM LIKE '%" & Lament & "%' OR LMNT_NM = ',0,') AND (DODAISI_COL LIKE '%" & Parent_col & "%' OR DODAISI_COL = ',0,')"
                Opt_row = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select(Opt_sql, SortPater)
                If 0 < Opt_row.Length Then
                    Dim C_Cnt As Integer = 0
                    Dim CT_Cnt As Integer = 0
                    Dim Fst_Cn As Integer = 0
                    ' Twelve slots, one per option checkbox, are reset here so entries from an
                    ' earlier call cannot be restored by mistake.
                    ReDim Old_Chek(11)
                    ''過去データ取得
                    For t_fst = 0 To 11
                        ' Only pairs with both a name and a code are kept, packed from slot 0, so
                        ' they can be re-applied after AllOpt_Erase runs.
                        If optNameTxt(t_fst).Text <> "" And optCodeTxt(t_fst).Text <> "" Then
                            Old_Chek(C_Cnt).t_name = optNameTxt(t_fst).Text
                            Old_Chek(C_Cnt).t_code = optCodeTxt(t_fst).Text
                            C_Cnt += 1
                        End If
                    Next
                    AllOpt_Erase()

                    For C_Cnt = 0 To Opt_row.Length - 1
                        If Opt_row(C_Cnt).ALBM_OPTION_NM <> "" Then
                            Dim CvrItem As String = Opt_row(C_Cnt).CVR_NM     ''/*No_95_PC上で「PC上で表紙が設定されている場合」の場合にカバー裏表表記を作成する   20160112 */
                            Dim CC_Item As Integer = 0
                            Dim test_loop As Boolean = False

                            For CC_Item = 0 To 11
                                ' A name already on a visible checkbox is not given a second box,
                                ' since several rows may share one option name.
                                If optCheck(CC_Item).Visible = True AndAlso optCheck(CC_Item).Text = Opt_row(C_Cnt).ALBM_OPTION_NM Then

                                    test_loop = True

                                    Exit For
                                End If

                            Next

                            ''//No_95_0122
                            If test_loop = False AndAlso Fst_Cn <= 11 AndAlso Not CvrItem.Contains(",!" + Hyoushi_nameComboBox.Text + ",") Then
                                ' A new name takes the next free box, so at most 12 options
                                ' appear; with cover "Y", a row whose CVR_NM is ",!Y," passes the
                                ' Select through '%!%' but is skipped by the Contains test.
                                optCheck(Fst_Cn).Visible = True
                                optCheck(Fst_Cn).Text = Opt_row(C_Cnt).ALBM_OPTION_NM
                                Fst_Cn += 1
                            End If

                            For Old_ck As Integer = 0 To 11
                                Dim Ck_nm As String = ""
                                Dim Ck_cd As String = ""
                                Ck_nm = Old_Chek(Old_ck).t_name
                                Ck_cd = Old_Chek(Old_ck).t_code
                                ' Only the box filled most recently (Fst_Cn - 1) is compared, so
                                ' each option is restored right after it is placed; with Fst_Cn =
                                ' 0 nothing has been placed yet.
                                If Ck_nm <> "" AndAlso Fst_Cn > 0 Then
                                    If optCheck(Fst_Cn - 1).Text = Ck_nm Then
                                        optCheck(Fst_Cn - 1).Checked = True
                                        optNameTxt(Fst_Cn - 1).Text = Ck_nm
                                        optCodeTxt(Fst_Cn - 1).Text = Ck_cd

                                        Exit For

                                    End If
                                End If

                            Next
                        End If
                    Next
                Else
                    ' With no matching rows every option control is cleared instead of keeping
                    ' options from the previous selection.
                    AllOpt_Erase()
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

    End Sub

    'コンボ交換時の優先指定
    Private Sub mensituComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mensituComboBox.SelectedIndexChanged
        Dim Opt_Where As String
        Dim Cat_col As String = ComboBox6.Text

        If Cat_col <> "" Then Cat_col = "," + Cat_col + ","
        '20130228 modeify sizehanndou COMBOBOX7　選択法変更
        Dim Sizecher As String = ComboBox7.Text
        Dim SizeLike As String = GetSizeCher(Sizecher)
        Dim Size_Cher As String = SizeLike

        Size_Cher = "," + Size_Cher + ","
        Dim MenTxt As String = mensituComboBox.Text
        Dim HyousiNm As String = Hyoushi_nameComboBox.Text

        ''アルバム内面テクスチャー必須項目   ''*/ 20131101 内面テクスチャーのシングル選択化

        Dim Mens_CSV_row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MENRow
        Try
            If Not (Cat_col = "") Then
                ' This LIKE has no % around the category, so ALBM_NM must be exactly ",X,",
                ' whereas TXTR_NM is compared with the bare texture name.
                Mens_CSV_row = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MEN.Select("ALBM_NM LIKE '" & Cat_col & "' AND (SZ_NM LIKE '%" & Size_Cher & "%' OR SZ_NM = ',0,') AND TXTR_NM = '" & MenTxt & "'")
                If 0 < Mens_CSV_row.Length Then
                    ' Only the first match's code is taken.
                    txt_ALBUM_AL_IN_MEN_CODE.Text = Mens_CSV_row(0).OPTION_CD
                Else
                    txt_ALBUM_AL_IN_MEN_CODE.Text = ""
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try


        ''アルバム内面UV必須項目

        MenTxt = "," + MenTxt + ","
        Try
            If Not (Cat_col = "") And Not (Size_Cher = "") Then
                ' This only decides whether the UV choice is offered. The cover is matched as a
                ' whole list entry, and rows excluding the current cover are left out.
                Dim Mens_UV_row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN.Select("ALBM_NM LIKE '" & Cat_col & "' AND (SZ_NM LIKE '%" & Size_Cher & "%' OR SZ_NM = ',0,') AND (TXTR_NM LIKE '%" & MenTxt & "%' OR TXTR_NM =',0,') AND (CVR_NM LIKE '%," & HyousiNm & ",%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%') AND NOT (CVR_NM LIKE '%,!" & HyousiNm & ",%')", SortPater)
                If 0 < Mens_UV_row.Length Then
                    ComboBox9.Visible = True
                    lbl_ALBUM_AL_IN_UVMEN.Visible = True
                    Try
                        If Not (Cat_col = "") Then
                            ' The code lookup keys on the UV name currently shown in ComboBox9 as
                            ' an exact LMNT_NM, and it has no cover condition.
                            Dim Mens_UV_row_1() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN.Select("ALBM_NM LIKE '" & Cat_col & "' AND (SZ_NM LIKE '%" & Size_Cher & "%' OR SZ_NM = ',0,') AND (TXTR_NM LIKE '%" & MenTxt & "%'OR TXTR_NM = ',0,') AND LMNT_NM = '" & ComboBox9.Text & "'")
                            If 0 < Mens_UV_row_1.Length Then
                                txt_ALBUM_AL_IN_UVMEN_CODE.Text = Mens_UV_row_1(0).OPTION_CD
                            Else
                                txt_ALBUM_AL_IN_UVMEN_CODE.Text = ""
                            End If
                        End If
                    Catch ex As Exception
                        lstInfo.Items.Add(ex.Message)
                    End Try
                Else
                    ' Hiding the UV choice also clears its code so a stale code is not kept.
                    ComboBox9.Visible = False
                    lbl_ALBUM_AL_IN_UVMEN.Visible = False
                    txt_ALBUM_AL_IN_UVMEN_CODE.Text = ""
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        ''製本スタイル切替

        If Opt_Where = "" Then Opt_Where = " AND ALBM_OPTION_NM = '0'"

        Try
            If Not (Cat_col = "") And Not (Size_Cher = "") Then
                ' LMNT_NM is matched against the comma-wrapped texture here, Opt_Where adds the
                ' ALBM_OPTION_NM = '0' condition, and "ID DESC" puts the highest ID first.
                Dim BB_row() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLERow = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLE.Select("ALBM_NM LIKE '" & Cat_col & "' AND (ALBM_SZ LIKE '%" & Size_Cher & "%' OR ALBM_SZ = ',0,') AND (LMNT_NM LIKE '%" & MenTxt & "%' OR LMNT_NM =',0,') " & Opt_Where, "ID DESC")
                If 0 < BB_row.Length Then
                    cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                    lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                    Dim TCnt As Integer = 0
                    cmb_DATA_ALBUM_AL_BB_STYLE.Items.Clear()
                    For TCnt = 0 To BB_row.Length - 1
                        ' A style name is added only when CheckSameItem reports it is not yet in
                        ' the list, because several rows can share one STYLE_NM.
                        If CheckSameItem(cmb_DATA_ALBUM_AL_BB_STYLE, BB_row(TCnt).STYLE_NM) = False Then
                            cmb_DATA_ALBUM_AL_BB_STYLE.Items.Add(BB_row(TCnt).STYLE_NM)
                        End If
                    Next

                    ' The label comes from the highest-ID row; when that LABEL is blank, the
                    ' default binding-style caption is used.
                    If Not BB_row(0).LABEL = "" Then
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = BB_row(0).LABEL
                    Else
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = "製本スタイル"
                    End If

                    ' The first item comes from the highest-ID row, so that style is preselected.
                    cmb_DATA_ALBUM_AL_BB_STYLE.Text = cmb_DATA_ALBUM_AL_BB_STYLE.Items.Item(0)

                Else
                    cmb_DATA_ALBUM_AL_BB_STYLE.Visible = False
                    lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = False
                    ' When no style applies, the combo and label are hidden and the style code is
                    ' cleared.
                    txt_DATA_ALBUM_AL_BB_STYLE_code.Text = ""
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try
    End Sub


    '子id選択時イベント
    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged
        'アルバム内面UV必須項目
        Dim Cat_col As String = ComboBox6.Text
        If Cat_col <> "" Then Cat_col = "," + Cat_col + ","
        '20130228 modeify sizehanndou COMBOBOX7　選択法変更
        Dim Sizecher As String = ComboBox7.Text
        Dim SizeLike As String = GetSizeCher(Sizecher)
        Dim Size_Cher As String = SizeLike
        Size_Cher = "," + Size_Cher + ","

        ''アルバム内面テクスチャー必須項目   ''*/ 20131101 内面テクスチャーのシングル選択化
        Dim MenTxt As String = mensituComboBox.Text
        MenTxt = "," + MenTxt + ","

        ''アルバム内面UV必須項目
        Try
            If Not (Cat_col = "") Then
                ' This is the same lookup the texture handler runs, repeated so that a new UV
                ' choice updates the code at once.
                Dim Mens_UV_row_1() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN.Select("ALBM_NM LIKE '" & Cat_col & "' AND (SZ_NM LIKE '%" & Size_Cher & "%' OR SZ_NM = ',0,') AND (TXTR_NM LIKE '%" & MenTxt & "%'OR TXTR_NM = ',0,') AND LMNT_NM = '" & ComboBox9.Text & "'")
                If 0 < Mens_UV_row_1.Length Then
                    txt_ALBUM_AL_IN_UVMEN_CODE.Text = Mens_UV_row_1(0).OPTION_CD
                Else
                    txt_ALBUM_AL_IN_UVMEN_CODE.Text = ""
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        'ページ数 ComboBox8
        Dim Pages As String = ComboBox8.Text
        Pages = "," + Pages + ","

        '内面UV ComboBox9
        Dim Mouthsu As String = ComboBox9.Text

        Mouthsu = "," + Mouthsu + ","

        ' 表紙　AND
        Dim Cover As String = Hyoushi_nameComboBox.Text

        Cover = "," + Cover + ","

        ''アルバムコード
        Try
            If Not (Cat_col = "") And Not (Size_Cher = "") Then
                ' The album code depends on six choices at once, and each accepts either the exact
                ' list entry or ",0,"; the first row supplies both ALBM_CD and RPRNT_CD.
                Dim BAlbum_rows() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODERow = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.Select("ALBM_NM LIKE '" & Cat_col & "' AND (ALBM_SZ LIKE '%" & Size_Cher & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & Pages & "%' OR PG_NM = ',0,') AND (TXTR_NM LIKE '%" & MenTxt & "%' OR TXTR_NM = ',0,') AND (LMNT_NM LIKE '%" & Mouthsu & "%' OR LMNT_NM = ',0,') AND (CVR_NM LIKE '%" & Cover & "%' OR CVR_NM = ',0,')")
                If 0 < BAlbum_rows.Length Then
                    DATA_ALBUM_AL_ALBUM_CODE.Text = BAlbum_rows(0).ALBM_CD
                    DATA_ALBUM_AL_ALBUM_CODE_2.Text = BAlbum_rows(0).RPRNT_CD
                Else
                    ' Both codes are cleared together so that no stale pair is left when nothing
                    ' matches.
                    DATA_ALBUM_AL_ALBUM_CODE.Text = ""
                    DATA_ALBUM_AL_ALBUM_CODE_2.Text = ""
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        ''アルバムミニブックコード
        Try
            If Not (Cat_col = "") And Not (Size_Cher = "") Then
                ' Unlike the album-code lookup, ALBM_NM is matched with % wildcards, and "ID ASC"
                ' puts the lowest ID first.
                Dim BAlbumMini_rows() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI.Select("ALBM_NM LIKE '%" & Cat_col & "%' AND (ALBM_SZ LIKE '%" & Size_Cher & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & Pages & "%'  OR PG_NM = ',0,') AND (IN_UVMEN_NM LIKE '%" & Mouthsu & "%' OR IN_UVMEN_NM = ',0,')", "ID ASC")
                If 0 < BAlbumMini_rows.Length Then
                    Dim cnt As Integer = 0
                    GroupBox4.Visible = True
                    MinibookComboBox.Items.Clear()
                    For cnt = 0 To BAlbumMini_rows.Length - 1
                        If CheckSameItem(MinibookComboBox, BAlbumMini_rows(cnt).MNBK_NM) = False Then
                            MinibookComboBox.Items.Add(BAlbumMini_rows(cnt).MNBK_NM)
                        End If
                    Next
                    ' After duplicate names are skipped, the first distinct minibook name, from
                    ' the lowest-ID row, is selected.
                    MinibookComboBox.Text = MinibookComboBox.Items(0)
                Else
                    ' With no minibook rows the whole group is hidden, its list is emptied and
                    ' ComboBox12 is hidden too.
                    GroupBox4.Visible = False
                    MinibookComboBox.Items.Clear()
                    ComboBox12.Visible = False
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try
    End Sub

End Class
