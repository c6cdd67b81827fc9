' Handlers that run when the album sheet, size, cover, template or option selections change. Each
' one looks up matching rows in the in-memory ALBUM_DBDataSet tables and fills the code text
' boxes, the base-colour and spine-colour combo lists and the twelve option check boxes. Every
' lookup builds a DataTable.Select filter in which each selection is wrapped in commas and tested
' with LIKE against comma-separated list columns, and rows holding ',0,' match any value. The
' twelve slots are parallel arrays optCheck, optNameTxt and optCodeTxt indexed 0 to 11:
' ComboBox1's handler rebuilds them, the check box handlers fill one slot's name and code, and
' AllOpt_Erase empties them all.
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.FileIO.FileSystem

Imports System.Io
Imports System.Environment
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web.HttpUtility

Imports ICSharpCode.SharpZipLib.Zip
Imports Dart.PowerTCP.Ftp
Imports Dart.PowerTCP.Zip
Imports Dart.Ftp

Imports Leadtools
Imports Leadtools.Codecs
Imports Leadtools.WinForms

Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices



Partial Public Class frmMain
   Inherits System.Windows.Forms.Form

#Region "CD/取出し/ｵｰﾌﾟﾝ"
   'オプション名とコードのCSV取り込み(cd)
   'sdate:2011.1.22
   '２０１２－１１－１２　クリア処理追記
   Private Sub ComboBox15_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox15.SelectedIndexChanged
      ' Resolves the cover colour code for the colour picked in ComboBox15, then rebuilds the
      ' base-paper colour list in ComboBox2 for the current sheet; each stage has its own Try, so
      ' a failure in the first still lets the second run, and errors are shown in lstInfo.
      Dim sheet As String
      'セルの取り出し
      Dim zu As String
      Dim cherminumareSize As String
      Dim hyoushi As String
      Dim col_nm As String

      ' Wrapping in commas makes LIKE '%,A4,%' match A4 only as a whole entry of a list column
      ' such as ',A4,B5,', and not as part of ',A40,'.
      sheet = ComboBox6.Text
      sheet = "," & sheet & ","
      ' The size goes through GetSizeCher before wrapping, so the filters compare its result
      ' rather than the raw ComboBox7 text.
      cherminumareSize = GetSizeCher(ComboBox7.Text)
      zu = cherminumareSize
      zu = "," & zu & ","
      hyoushi = Hyoushi_nameComboBox.Text
      hyoushi = "," & hyoushi & ","
      col_nm = ComboBox15.Text

      Try
         If sheet <> "" And zu <> "" And hyoushi <> "" Then
            Dim OptSelect() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COLRow
            ' The colour name must match CLR_NM exactly, while sheet, size and cover accept either
            ' a list entry or the ',0,' any-value marker; sorting by ID DESC makes OptSelect(0)
            ' the highest-ID row, and its OPTION_CD is the one used.
            Dim SQlFILD As String = "(ALBM_NM LIKE '%" & sheet & "%' OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" & zu & "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & hyoushi & "%' OR CVR_NM = ',0,') AND CLR_NM = '" & col_nm & "'"
            OptSelect = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COL.Select(SQlFILD, "ID DESC")
            If OptSelect.Length > 0 Then
               txt_DATA_ALBUM_AL_HYOU_COL.Text = col_nm
               txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text = OptSelect(0).OPTION_CD
            Else
               ' With no matching row, both name and code are emptied so no code from an earlier
               ' colour remains.
               txt_DATA_ALBUM_AL_HYOU_COL.Text = ""
               txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text = ""
            End If
         Else
            txt_DATA_ALBUM_AL_HYOU_COL.Text = ""
            txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text = ""
         End If
      Catch ex As Exception
         lstInfo.Items.Add(ex.Message)
      End Try
      ' The colour only narrows the base-colour search while grpOption1 is shown; otherwise
      ' c_select stays empty and CLR_NM LIKE '%%' accepts any colour value.
      Dim c_select As String
      c_select = ""
      If grpOption1.Visible = True Then
         c_select = ComboBox15.Text
      End If
      Try

         If sheet <> "" Then
            Dim OptSelect() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COLRow
            ' ALBM_NM has no ',0,' alternative here, so only rows listing this sheet qualify, and
            ' CLR_NM = '0' marks rows valid for any colour.
            Dim SQlFILD As String = "ALBM_NM LIKE '%" & sheet & "%' AND (CLR_NM LIKE '%" & c_select & "%' OR CLR_NM  = '0')"
            OptSelect = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COL.Select(SQlFILD, "ID DESC")
            Dim i As Integer = 0
            If OptSelect.Length > 0 Then
               lbl_ALBUM_AL_BASE_COL.Visible = True
               ComboBox2.Visible = True
               i = 0
               ComboBox2.Items.Clear()
               ' Each matching row's BS_COL is added in ID DESC order and the first becomes the
               ' current text; the label comes from the top row's LABEL or falls back to the fixed
               ' default text.
               For i = 0 To OptSelect.Length - 1
                  ComboBox2.Items.Add(OptSelect(i).BS_COL)
               Next
               ComboBox2.Text = ComboBox2.Items.Item(0)


               If OptSelect(0).LABEL <> "" Then
                  lbl_ALBUM_AL_BASE_COL.Text = OptSelect(0).LABEL
               Else
                  lbl_ALBUM_AL_BASE_COL.Text = "土台紙色"
               End If
            Else

               ' When the sheet has no base colours, the label and combo are hidden and the
               ' base-colour code box is emptied.
               lbl_ALBUM_AL_BASE_COL.Visible = False
               ComboBox2.Visible = False
               ComboBox2.Items.Clear()
               ComboBox2.Text = ""
               txt_ALBUM_AL_BASE_COL_CODE.Text = ""
            End If
         End If
      Catch ex As Exception
         lstInfo.Items.Add(ex.Message)

      End Try
   End Sub

   ''' <summary>
   ''' Runs three lookups for the template chosen in ComboBox1: the cover template code, the
   ''' spine-colour list, and the full rebuild of the twelve option slots, each in its own Try.
   ''' </summary>
   Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
      Dim sheet As String
      'セルの取り出し
      Dim zu As String
      Dim cherminumareSize As String
      Dim hyoushi As String
      Dim kiji As String
      Dim naiti_clr As String
      Dim menituke As String
      Dim dothou As String

      sheet = ComboBox6.Text
      sheet = "," & sheet & ","
      cherminumareSize = GetSizeCher(ComboBox7.Text)
      zu = cherminumareSize
      zu = "," & zu & ","
      hyoushi = Hyoushi_nameComboBox.Text
      hyoushi = "," & hyoushi & ","
      kiji = ComboBox1.Text
      naiti_clr = ComboBox8.Text
      naiti_clr = "," & naiti_clr & ","

      Try
         If sheet <> "" And zu <> "" Then

            Dim OptSelect() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow

            ' kiji is not comma-wrapped here, so TMP_NM LIKE '%name%' finds the template name
            ' anywhere in the column, and TMP_NM has no ',0,' alternative in this query.
            Dim SQlFILD As String = "(ALBM_NM LIKE '%" & sheet & "%' OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" & zu & "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & hyoushi & "%' OR CVR_NM = ',0,') AND (TMP_NM LIKE '%" & kiji & "%')"
            OptSelect = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.Select(SQlFILD, "ID DESC")
            ' The template code is taken from the highest-ID matching row.
            If OptSelect.Length > 0 Then
               txt_DATA_ALBUM_AL_HYOU_TEMP.Text = ComboBox1.Text
               txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Text = OptSelect(0).OPTION_CD
            Else
               txt_DATA_ALBUM_AL_HYOU_TEMP.Text = ""
               txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Text = ""

            End If
         End If
      Catch ex As Exception
         lstInfo.Items.Add(ex.Message)

      End Try
      Try
         If sheet <> "" And zu <> "" Then
            Dim i As Integer = 0
            Dim OptSelect() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow

            ' Spine colours accept template rows that either contain the name or are marked ',0,'.
            Dim SQlFILD As String = "(ALBM_NM LIKE '%" & sheet & "%' OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" & zu & "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & hyoushi & "%' OR CVR_NM = ',0,') AND (TMP_NM LIKE '%" & kiji & "%' OR TMP_NM = ',0,')"
            OptSelect = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.Select(SQlFILD, "ID DESC")
            If OptSelect.Length > 0 Then
               grpOption3.Visible = True
               i = 0
               ComboBox10.Items.Clear()

               ' CheckSameItem keeps each BK_CLR_NM once even when several rows share it; the
               ' first added item becomes the selection and the top row's LABEL, or the default
               ' text, becomes the group caption.
               For i = 0 To OptSelect.Length - 1
                  If CheckSameItem(ComboBox10, OptSelect(i).BK_CLR_NM) = False Then
                     ComboBox10.Items.Add(OptSelect(i).BK_CLR_NM)

                  End If

               Next

               If OptSelect(0).LABEL <> "" Then
                  grpOption3.Text = OptSelect(0).LABEL
               Else
                  grpOption3.Text = "背表紙色"
               End If

               ComboBox10.Text = ComboBox10.Items.Item(0)

            Else
               ' With no spine colours, the group is hidden, its list and code boxes are cleared
               ' and its caption is reset to the default.
               txt_DATA_ALBUM_AL_HYOU_SECOL.Text = ""
               txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Text = ""
               grpOption3.Text = "背表紙色"
               ComboBox10.Items.Clear()
               grpOption3.Visible = False
            End If

         End If
      Catch ex As Exception
         lstInfo.Items.Add(ex.Message)

      End Try

      ' The base colour (ComboBox2) and the template (ComboBox1) are wrapped for the option
      ' filter; naiti_clr, taken from ComboBox8 earlier, supplies the PG_NM value.
      dothou = ComboBox2.Text
      dothou = "," & dothou & ","
      menituke = ComboBox1.Text
      menituke = "," & menituke & ","

      Try
         If sheet <> "" And zu <> "" Then
            Dim selectfild As String

            ' CVR_NM also accepts any row containing '!', so cover-exclusion rows pass this filter
            ' and are screened later against the current cover name.
            selectfild = "(ALBM_NM LIKE '%" & sheet & "%' OR ALBM_NM = ',0,')" & _
                       " AND (ALBM_SZ LIKE '%" & zu & "%' OR ALBM_SZ = ',0,')" & _
                       " AND (PG_NM LIKE '%" & naiti_clr & "%' OR PG_NM = ',0,')" & _
                       " AND (CVR_NM LIKE '%" & hyoushi & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%')" & _
                       " AND (LMNT_NM LIKE '%" & menituke & "%' OR LMNT_NM = ',0,')" & _
                       " AND (DODAISI_COL LIKE '%" & dothou & "%' OR DODAISI_COL = ',0,')"

            Dim OptSelect() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow
            ' Rows arrive in SortPater order, which decides which option lands in which of the
            ' twelve slots.
            OptSelect = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select(selectfild, SortPater)
            If OptSelect.Length > 0 Then
               Dim joutai_Cnt As Integer
               ' Old_Chek is re-dimensioned to 13 entries and filled compactly with each slot that
               ' has both a name and a code. For example, if slots 2 and 5 were filled,
               ' Old_Chek(0) and Old_Chek(1) hold them and the remaining entries have no name.
               ReDim Old_Chek(12)
               joutai_Cnt = 0
               Dim Z As Integer = 0
               Dim f As Integer = 0
               For Z = 0 To 11
                  If optNameTxt(Z).Text <> "" And optCodeTxt(Z).Text <> "" Then
                     Old_Chek(joutai_Cnt).t_name = optNameTxt(Z).Text
                     Old_Chek(joutai_Cnt).t_code = optCodeTxt(Z).Text

                     joutai_Cnt = joutai_Cnt + 1
                  End If

               Next

               ' Clearing after the snapshot places the options into an empty grid, so no slot
               ' keeps a check box from the previous selection.
               AllOpt_Erase()
               Dim i As Integer = 0
               Dim cvr_name As String
               Dim vc As Integer = 0

               Dim MyFlg As Boolean
               ' f is the next free slot and advances only when a row is placed, so options are
               ' packed from slot 0 and at most twelve are shown.
               For i = 0 To OptSelect.Length - 1

                  '0チェック
                  If OptSelect(i).ALBM_OPTION_NM <> "" Then

                     cvr_name = OptSelect(i).CVR_NM
                     vc = 0
                     MyFlg = False
                     ' MyFlg detects an option name already shown in a visible slot, so several
                     ' rows for the same option produce one check box.
                     For vc = 0 To 11
                        If optCheck(vc).Visible = True Then
                           If optCheck(vc).Text = OptSelect(i).ALBM_OPTION_NM Then
                              MyFlg = True
                              Exit For
                           End If
                        End If
                     Next

                     Dim shown As Integer = -1
                     ' A CVR_NM entry of the form ',!cover,' excludes the option for that cover;
                     ' for example, CVR_NM ',!X,' with cover X skips the row even though the
                     ' filter let it through.
                     If cvr_name.Contains(",!" & Hyoushi_nameComboBox.Text & ",") = False And MyFlg = False And f < 12 Then
                        optCheck(f).Visible = True
                        optCheck(f).Text = OptSelect(i).ALBM_OPTION_NM
                        shown = f
                        f = f + 1
                     End If

                     ' If the newly placed option's name matches a saved entry, it is checked
                     ' again and its saved name and code go into the slot it now occupies, which
                     ' may differ from its slot before the rebuild; rows that were not placed keep
                     ' shown at -1 and are skipped.
                     Dim j As Integer = 0
                     Dim Old_name As String = ""
                     Dim Old_Codename As String = ""
                     For j = 0 To 11
                        Old_Codename = ""
                        Old_name = ""
                        Old_name = Old_Chek(j).t_name
                        Old_Codename = Old_Chek(j).t_code
                        If Old_name <> "" And shown >= 0 Then
                           If optCheck(shown).Text = Old_name Then
                              optCheck(shown).Checked = True
                              optNameTxt(shown).Text = Old_name
                              optCodeTxt(shown).Text = Old_Codename
                              Exit For
                           End If
                        End If
                     Next
                  End If
               Next


            Else
               ' When no option rows match the current selection, every slot is left blank and
               ' hidden.
               AllOpt_Erase()
            End If
         End If


      Catch ex As Exception
         lstInfo.Items.Add(ex.Message)

      End Try
   End Sub

   ''' <summary>
   ''' Looks up the code for the spine colour picked in ComboBox10. Unlike the list built in
   ''' ComboBox1's handler, the template here is comma-wrapped, so TMP_NM must list it as a whole
   ''' entry or be ',0,'. The colour must equal BK_CLR_NM exactly, and the highest-ID row's
   ''' OPTION_CD is used.
   ''' </summary>
   Private Sub ComboBox10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox10.SelectedIndexChanged
      Dim sheet As String
      'セルの取り出し
      Dim zu As String
      Dim cherminumareSize As String
      Dim hyoushi As String
      Dim kiji As String
      Dim header As String

      sheet = ComboBox6.Text
      sheet = "," & sheet & ","
      cherminumareSize = GetSizeCher(ComboBox7.Text)
      zu = cherminumareSize
      zu = "," & zu & ","
      hyoushi = Hyoushi_nameComboBox.Text
      hyoushi = "," & hyoushi & ","
      kiji = ComboBox1.Text
      kiji = "," & kiji & ","
      header = ComboBox10.Text

      Try
         If sheet <> "" And zu <> "" Then
            Dim OptSelect() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow

            Dim SQlFILD As String = "(ALBM_NM LIKE '%" & sheet & "%' OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" & zu & "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & hyoushi & "%' OR CVR_NM = ',0,') AND (TMP_NM LIKE '%" & kiji & "%' OR TMP_NM = ',0,') AND BK_CLR_NM = '" & header & "'"
            OptSelect = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.Select(SQlFILD, "ID DESC")
            If OptSelect.Length > 0 Then
               txt_DATA_ALBUM_AL_HYOU_SECOL.Text = header
               txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Text = OptSelect(0).OPTION_CD
            Else
               txt_DATA_ALBUM_AL_HYOU_SECOL.Text = ""
               txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Text = ""
            End If
         End If
      Catch ex As Exception
         lstInfo.Items.Add(ex.Message)

      End Try
   End Sub

   'オプションクリック時に発動
   Private Sub optCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
      'sdate:2011.6.28
      Dim i As Integer
      'シートの取り出し
      Dim shetename As String
      'セルの取り出し
      Dim zu As String
      ' Fills or clears the name and code boxes of the slot that belongs to the check box raising
      ' the event; when the box is checked, it also rebuilds the binding style list for that
      ' option.
      Dim cherminumareSize As String
      Dim hyoushi As String
      Dim mensitu As String
      Dim col_nm As String
      Dim Dothou As String
      Dim opt_cell As String
      Dim opt_check_nm As String

      shetename = ComboBox6.Text
      shetename = "," & shetename & ","

      cherminumareSize = GetSizeCher(ComboBox7.Text)
      zu = cherminumareSize
      zu = "," & zu & ","
      hyoushi = Hyoushi_nameComboBox.Text
      hyoushi = "," & hyoushi & ","
      mensitu = mensituComboBox.Text
      mensitu = "," & mensitu & ","
      col_nm = ComboBox9.Text
      col_nm = "," & col_nm & ","
      Dothou = ComboBox8.Text
      Dothou = "," & Dothou & ","
      opt_cell = ComboBox2.Text
      opt_cell = "," & opt_cell & ","


      'オプションの取り出し
      Dim opt_nm As String
      Dim sort_nm As String

      ' The slot comes from the check box Name: the text after the first underscore is parsed and
      ' reduced by one, so 'optCheck_3' gives slot 2, and a name without an underscore maps to
      ' slot 0. Integer.Parse runs outside any Try.
      opt_check_nm = CType(sender, CheckBox).Text
      sort_nm = CType(sender, CheckBox).Name
      opt_nm = ""
      'アンダーバーを０と数えて　２から文字を取り出し
      Dim findstr As String = "_"
      Dim stindex As Integer
      stindex = sort_nm.IndexOf(findstr, 0)
      Dim index_num As Integer
      If stindex >= 0 Then
         opt_nm = sort_nm.Substring(stindex + 1, sort_nm.Length - (stindex + 1))
         index_num = Integer.Parse(opt_nm)
         index_num = index_num - 1
      Else
         index_num = 0
      End If

      If CType(sender, CheckBox).Checked = True Then  '追記のしかたｖ0.3以上
         Dim opt_str As String
         'cd追記
         If opt_check_nm.Contains("超厚") Then
            ' Option names containing the fixed 超厚 text reveal the binding style label and combo,
            ' in both the checked and unchecked branches.
            lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
            cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
         End If
         Dim naiti_clr As String
         naiti_clr = ComboBox1.Text
         naiti_clr = "," & naiti_clr & ","
         Dim kome As String
         Dim serect() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow


         Try


            If shetename <> "" And zu <> "" Then
               ' Uses the same match rules as the rebuild in ComboBox1's handler, narrowed to this
               ' option's exact name; with no sort argument, the first row in table order is used.
               kome = "(ALBM_NM LIKE '%" & shetename & "%' OR ALBM_NM = ',0,') AND (ALBM_SZ LIKE '%" & zu & "%' OR ALBM_SZ = ',0,')" & _
                        " AND (PG_NM LIKE '%" & Dothou & "%' OR PG_NM = ',0,')" & _
                        " AND (CVR_NM LIKE '%" & hyoushi & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%')" & _
                        " AND (LMNT_NM LIKE '%" & naiti_clr & "%' OR LMNT_NM = ',0,')" & _
                        " AND (DODAISI_COL LIKE '%" & opt_cell & "%' OR DODAISI_COL = ',0,') AND ALBM_OPTION_NM = '" & opt_check_nm & "'"

               serect = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select(kome)
               If serect.Length > 0 Then
                  'shete名が超の後でも、表紙表名に！がないか確認
                  Dim hyou_mei As String = serect(0).CVR_NM
                  ' A row whose CVR_NM excludes the current cover with ',!name,' leaves the slot's
                  ' text boxes as they were.
                  If hyou_mei.Contains(",!" & Hyoushi_nameComboBox.Text & ",") = False Then
                     optNameTxt(index_num).Text = serect(0).ALBM_OPTION_NM
                     optCodeTxt(index_num).Text = serect(0).ALBM_OPTION_CD
                  End If

               Else
                  ' A checked box with no matching row has its name and code emptied.
                  optNameTxt(index_num).Text = ""
                  optCodeTxt(index_num).Text = ""
               End If
            End If
         Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
         End Try

         ' Binding style rows must name this option or carry '0', meaning any option.
         opt_str = ""
         opt_str = " AND (ALBM_OPTION_NM = '" & opt_check_nm & "' OR ALBM_OPTION_NM = '0')"
         If opt_str = "" Then
            opt_str = " AND ALBM_OPTION_NM = '0'"
         End If

         ' The style already showing is remembered so that rebuilding the list keeps the user's
         ' choice instead of resetting to the first item.
         Dim SelectCode As String = ""
         If cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True Then
            SelectCode = cmb_DATA_ALBUM_AL_BB_STYLE.Text
         End If

         Try

            Dim Select_Bb() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLERow

            If shetename <> "" And zu <> "" Then
               ' ALBM_NM is compared without '%' wildcards, so the column must equal ',sheet,' as
               ' a whole; LMNT_NM here is matched against mensituComboBox rather than ComboBox1.
               Select_Bb = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLE.Select("ALBM_NM LIKE '" & shetename & "' AND (ALBM_SZ LIKE '%" & zu & "%' OR ALBM_SZ = ',0,') AND (LMNT_NM LIKE '%" & mensitu & "%' OR LMNT_NM =',0,') " & opt_str, "ID DESC")

               If Select_Bb.Length > 0 Then
                  cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                  lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                  i = 0
                  cmb_DATA_ALBUM_AL_BB_STYLE.Items.Clear()

                  Dim Chk_point As String = ""
                  ' Style names are added once each in ID DESC order; the label comes from the top
                  ' row or the default text.
                  For i = 0 To Select_Bb.Length - 1
                     If CheckSameItem(cmb_DATA_ALBUM_AL_BB_STYLE, Select_Bb(i).STYLE_NM) = False Then
                        cmb_DATA_ALBUM_AL_BB_STYLE.Items.Add(Select_Bb(i).STYLE_NM)
                     End If

                  Next

                  If Select_Bb(0).LABEL <> "" Then
                     lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = Select_Bb(0).LABEL
                  Else
                     lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = "製本スタイル"
                  End If

                  ' With no remembered style, the first list item is selected.
                  If SelectCode = "" Then
                     cmb_DATA_ALBUM_AL_BB_STYLE.Text = cmb_DATA_ALBUM_AL_BB_STYLE.Items.Item(0)
                  Else
                     cmb_DATA_ALBUM_AL_BB_STYLE.Text = SelectCode
                     SelectCode = ""
                  End If

               Else
                  ' When this option has no styles, the combo and label are hidden and the style
                  ' code box is emptied.
                  cmb_DATA_ALBUM_AL_BB_STYLE.Visible = False
                  lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = False
                  txt_DATA_ALBUM_AL_BB_STYLE_code.Text = ""
               End If
            End If
         Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
         End Try
      Else
         If opt_check_nm.Contains("超厚") Then
            lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
            cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
         End If

         ' Unchecking empties this slot's name and code and leaves the binding style list as it
         ' was.
         optNameTxt(index_num).Text = ""
         optCodeTxt(index_num).Text = ""
      End If
   End Sub

   ''' <summary>
   ''' Repeats the slot lookup of the checked branch of optCheck_CheckedChanged without touching the
   ''' binding style list. Only the template and base colour are comma-wrapped here, so sheet, size,
   ''' PG_NM and cover are matched as plain substrings; for example, sheet 'A4' also matches a list
   ''' containing 'A40'.
   ''' </summary>
   Private Sub optCheck_Click(ByVal sender As Object, ByVal e As System.EventArgs)

      'シートの取り出し
      Dim shetename As String
      'セルの取り出し
      Dim zu As String
      Dim cherminumareSize As String
      Dim hyoushi As String
      Dim mensitu As String
      Dim col_nm As String
      Dim Dothou As String
      Dim opt_cell As String
      Dim opt_check_nm As String


      shetename = ComboBox6.Text

      cherminumareSize = GetSizeCher(ComboBox7.Text)
      zu = cherminumareSize
      hyoushi = Hyoushi_nameComboBox.Text
      mensitu = mensituComboBox.Text
      col_nm = ComboBox9.Text
      Dothou = ComboBox8.Text
      opt_cell = ComboBox2.Text


      'オプションの取り出し
      Dim opt_nm As String
      Dim sort_nm As String

      opt_check_nm = CType(sender, CheckBox).Text
      sort_nm = CType(sender, CheckBox).Name
      opt_nm = ""
      'アンダーバーを０と数えて　２から文字を取り出し
      Dim findstr As String = "_"
      Dim stindex As Integer
      stindex = sort_nm.IndexOf(findstr, 0)
      Dim index_num As Integer
      If stindex >= 0 Then
         opt_nm = sort_nm.Substring(stindex + 1, sort_nm.Length - (stindex + 1))
         index_num = Integer.Parse(opt_nm)
         index_num = index_num - 1
      Else
         index_num = 0
      End If

      If CType(sender, CheckBox).Checked = True Then  '追記のしかたｖ0.3以上
         'cd追記
         If opt_check_nm.Contains("超厚") Then
            lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
            cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
         End If
         Dim naiti_clr As String
         naiti_clr = ComboBox1.Text
         naiti_clr = "," & naiti_clr & ","
         Dim kome As String
         Dim serect() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow
         Try
            If shetename <> "" And zu <> "" Then
               ' opt_cell gets its commas inside the filter itself, so DODAISI_COL still needs a
               ' whole-entry match or ',0,'.
               kome = "(ALBM_NM LIKE '%" & shetename & "%' OR ALBM_NM = ',0,') AND (ALBM_SZ LIKE '%" & zu & "%' OR ALBM_SZ = ',0,')" & _
                        " AND (PG_NM LIKE '%" & Dothou & "%' OR PG_NM = ',0,')" & _
                        " AND (CVR_NM LIKE '%" & hyoushi & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%')" & _
                        " AND (LMNT_NM LIKE '%" & naiti_clr & "%' OR LMNT_NM = ',0,')" & _
                        " AND (DODAISI_COL LIKE '%," & opt_cell & ",%' OR DODAISI_COL = ',0,') AND ALBM_OPTION_NM = '" & opt_check_nm & "'"

               'cd追記
               serect = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select(kome)
               If serect.Length > 0 Then
                  'shete名が超の後でも、表紙表名に！がないか確認
                  Dim hyou_mei As String = serect(0).CVR_NM
                  ' The same ',!cover,' exclusion as the rebuild applies, and an excluded row
                  ' leaves the slot unchanged.
                  If hyou_mei.Contains(",!" & Hyoushi_nameComboBox.Text & ",") = False Then
                     optNameTxt(index_num).Text = serect(0).ALBM_OPTION_NM
                     optCodeTxt(index_num).Text = serect(0).ALBM_OPTION_CD
                  End If
               Else
                  optNameTxt(index_num).Text = ""
                  optCodeTxt(index_num).Text = ""
               End If
            End If
         Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
         End Try

      Else
         If opt_check_nm.Contains("超厚") Then
            lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
            cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
         End If

         optNameTxt(index_num).Text = ""
         optCodeTxt(index_num).Text = ""
      End If
   End Sub

   ''' <summary>
   ''' 追記のしかたｖ0.3以上
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub CheckBox_Visible_Off()
      ' Hides and unchecks all twelve check boxes but, unlike AllOpt_Erase, leaves the name and
      ' code text boxes filled.
      Dim not_i As Integer
      not_i = 0
      For not_i = 0 To 11
         optCheck(not_i).Visible = False
         optCheck(not_i).Checked = False
      Next
   End Sub

   ''' <summary>
   ''' ALLクリア　アニメーション処理及びコントロール初期化に行う処理
   ''' </summary>
   ''' <remarks>sdate.2012.4.4</remarks>
   Private Sub AllOpt_Erase()
      ' Resets every slot: name and code emptied, check box unchecked and hidden; ComboBox1's
      ' handler relies on this before it packs options again from slot 0.
      Dim iallo As Integer
      iallo = 0
      For iallo = 0 To 11
         optNameTxt(iallo).Text = ""
         optCodeTxt(iallo).Text = ""
         optCheck(iallo).Checked = False
         optCheck(iallo).Visible = False
      Next
   End Sub

   ''' <summary>
   ''' アルバムデータのコントロール初期化
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub ALL_ALBM_CTR_INI()
      ' Clears the option slots and the item lists of the selection combos; code text boxes filled
      ' by the handlers above, such as txt_DATA_ALBUM_AL_HYOU_COL_CODE, are not cleared here.
      AllOpt_Erase()
      ComboBox7.Items.Clear()
      ComboBox8.Items.Clear()
      Hyoushi_nameComboBox.Items.Clear()
      ComboBox15.Items.Clear()
      ComboBox1.Items.Clear()
      ComboBox10.Items.Clear()
      mensituComboBox.Items.Clear()
      ComboBox2.Items.Clear()
      ComboBox9.Items.Clear()
      cmb_DATA_ALBUM_AL_BB_STYLE.Items.Clear()
      Box_nameComboBox.Items.Clear()
      ComboBox11.Items.Clear()
      MinibookComboBox.Items.Clear()
      ComboBox12.Items.Clear()
   End Sub

#End Region
End Class
