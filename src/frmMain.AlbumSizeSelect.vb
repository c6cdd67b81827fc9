' Rebuilds the album choice controls on the main form each time the size selection changes. The
' chosen album name and size are wrapped in commas and used in DataTable.Select filters over
' in-memory album tables, so each lookup matches a whole comma-delimited token or a ',0,' row that
' applies to every value. The sections run in a fixed order because later filters read the text
' left in combo boxes filled earlier: page and cover feed the inner paper list, which feeds the
' laminate list, and these feed the code, box, MinibookComboBox and option lookups. Each section
' has its own Try, so a failure is written to lstInfo and the remaining sections still run with
' whatever the controls then hold.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Management
Imports System.Web
Imports DALNOLOR.Global_Class

Imports Leadtools
Imports Leadtools.Codecs
Imports Leadtools.WinForms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the page, base colour, cover, inner paper, laminate and binding-style combo boxes in
    ''' turn. It then sets the two album code text boxes, the box and MinibookComboBox groups, and
    ''' the option check boxes. A section with no matching rows hides its label and combo box and,
    ''' in most cases, blanks the matching code text box.
    ''' </summary>
    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged
        Dim Opt_type As String = ""
        Dim AL_ALBM_NAME As String = ComboBox6.Text
        ' Table columns hold comma-delimited lists, so wrapping the name in commas makes LIKE
        ' '%,X,%' match only a whole entry. With ",A,AB," the filter ",A," matches, but ",B," does
        ' not match inside "AB".
        AL_ALBM_NAME = "," & AL_ALBM_NAME & ","
        Dim AL_ALBM_Size As String

        Dim AL_PG_NAME As String
        Dim Pat_In_men_name As String
        Dim Pat_In_uvmen_name As String


        Dim Pat_Cover_name As String

        Dim Base_co_name As String

        Dim Cayta_temp() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGERow
        Dim Col_temp() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COLRow
        Dim Option_temp() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow
        Dim Menshitu_temp() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MENRow
        Dim Hyoushi_temp() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOURow
        Dim Lammen_temp() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow
        Dim Album_code_temp() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODERow
        Dim Box_temp() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOXRow
        Dim MiniName_temp() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow
        Dim Hybind_temp() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLERow

        ' The size text goes through GetSizeCher before it is wrapped in commas, and only that
        ' result is used in every size filter below.
        Dim AL_SIAIZU As String = GetSizeCher(ComboBox7.Text)
        AL_ALBM_Size = AL_SIAIZU
        AL_ALBM_Size = "," & AL_ALBM_Size & ","

        ' LABEL & PATERN AL_PAGE
        Try
            ' Both strings are tested after the commas are added.
            If AL_ALBM_NAME <> "" And AL_ALBM_Size <> "" Then

                ' A row matches when its size list contains the chosen size or its size is exactly
                ' ',0,', which the filters here treat as valid for every size. SortPater supplies
                ' the sort order, so the first row returned decides which page-format branch runs.
                Cayta_temp = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGE.Select("ALBM_NM LIKE '%" & AL_ALBM_NAME & "%' AND (SZ_NM LIKE '%" & AL_ALBM_Size & "%' OR SZ_NM = ',0,')", SortPater)
                If Cayta_temp.Length > 0 Then
                    ComboBox8.Visible = True
                    lbl_ALBUM_AL_PAGE.Visible = True
                    Dim flg As Boolean = False
                    Dim i As Integer = 0
                    Dim Page As String
                    ComboBox8.Items.Clear()

                    Page = ""

                    Dim PV_flg As Boolean = False
                    ' Holds one entry per matching row, so a page that appears in several rows is
                    ' sorted in more than once. It is shown only once because CheckSameItem guards
                    ' each Add.
                    Dim Array_Page(Cayta_temp.Length - 1) As String
                    Dim SPage As String
                    ' Only the first row decides the branch. When page names carry a "P", the "P"
                    ' is stripped and the number padded to three digits so that a plain string
                    ' sort gives numeric order. For example "20P", "8P", "100P" become "020",
                    ' "008", "100", sort to "008", "020", "100", and are shown as "8P", "20P",
                    ' "100P". Duplicates are shown once, and any non-digit left after the "P" is
                    ' stripped makes Integer.Parse throw into the Catch.
                    If Cayta_temp(0).PG_NM.Contains("P") = True Then
                        For i = 0 To Cayta_temp.Length - 1
                            SPage = Cayta_temp(i).PG_NM
                            SPage = SPage.Replace("P", "")
                            SPage = SPage.PadLeft(3, "0")
                            Array_Page(i) = SPage

                        Next
                        Array.Sort(Array_Page)
                        For i = 0 To Array_Page.Length - 1
                            ' Integer.Parse drops the padding zeros, so "008" is shown again as
                            ' "8P".
                            SPage = Integer.Parse(Array_Page(i)) & "P"
                            If CheckSameItem(ComboBox8, SPage) = False Then ComboBox8.Items.Add(SPage)
                        Next
                    Else
                        For i = 0 To Cayta_temp.Length - 1
                            If CheckSameItem(ComboBox8, Cayta_temp(i).PG_NM) = False Then ComboBox8.Items.Add(Cayta_temp(i).PG_NM)
                        Next
                    End If


                    ' Keeps the page the user had before when it is still offered for the new
                    ' size. Otherwise the first listed page is taken, and an empty list makes
                    ' Items(0) throw into the Catch.
                    If OldPage <> "" Then
                        Dim chm As Integer = 0
                        For chm = 0 To ComboBox8.Items.Count - 1
                            If ComboBox8.Items(chm) = OldPage Then
                                PV_flg = True
                                Exit For
                            End If
                        Next
                        If PV_flg = True Then

                            ComboBox8.Text = OldPage
                        Else
                            ComboBox8.Text = ComboBox8.Items(0)
                        End If

                    Else
                        ComboBox8.Text = ComboBox8.Items(0)
                    End If
                Else
                    ComboBox8.Visible = False
                    lbl_ALBUM_AL_PAGE.Visible = False
                End If
            End If
        Catch ex As Exception
            ' Only the message is logged. The later sections still run and read ComboBox8.Text as
            ' it was left.
            lstInfo.Items.Add(ex.Message)
        End Try

        Base_co_name = ""


        ' Without a visible grpOption1, Base_co_name stays empty and the filter becomes LIKE '%%',
        ' which lets any colour name through.
        If grpOption1.Visible = True Then
            Base_co_name = ComboBox15.Text
        End If
        ' LABEL & PATERN AL_ALBUM_BASE_COL
        Try
            If (AL_ALBM_NAME <> "") Then

                ' Unlike the other tables, the wildcard colour row here is a bare '0' without
                ' commas. Rows come newest ID first, so the label is taken from the highest-ID
                ' match.
                Col_temp = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COL.Select("ALBM_NM LIKE '%" & AL_ALBM_NAME & "%' AND (CLR_NM LIKE '%" & Base_co_name & "%' OR CLR_NM  = '0')", "ID DESC")
                If Col_temp.Length > 0 Then
                    lbl_ALBUM_AL_BASE_COL.Visible = True
                    ComboBox2.Visible = True

                    Dim i As Integer = 0
                    ComboBox2.Items.Clear()
                    For i = 0 To Col_temp.Length - 1
                        If CheckSameItem(ComboBox2, Col_temp(i).BS_COL) = False Then ComboBox2.Items.Add(Col_temp(i).BS_COL)
                    Next
                    ComboBox2.Text = ComboBox2.Items(0)
                    ' An empty LABEL column falls back to the fixed default caption. The same
                    ' pattern is used for the cover, inner paper, laminate and binding-style
                    ' labels below.
                    If Col_temp(0).LABEL <> "" Then
                        lbl_ALBUM_AL_BASE_COL.Text = Col_temp(0).LABEL
                    Else
                        lbl_ALBUM_AL_BASE_COL.Text = "土台紙色"
                    End If
                Else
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


        ' LABEL & PATERN Hyoushi
        Try
            If (AL_ALBM_NAME <> "" And AL_ALBM_Size <> "") Then
                Dim cvor_sama As Boolean = False
                ' The cover text is saved before the list is cleared, so the earlier choice can be
                ' restored if the new size still offers it.
                Dim Save_H As String = Hyoushi_nameComboBox.Text
                Hyoushi_temp = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU.Select("ALBM_NM LIKE '%" & AL_ALBM_NAME & "%' AND (SZ_NM LIKE '%" & AL_ALBM_Size & "%' OR SZ_NM = ',0,')", SortPater)
                If Hyoushi_temp.Length > 0 Then
                    lbl_DATA_ALBUM_AL_HYOU.Visible = True
                    Hyoushi_nameComboBox.Visible = True

                    Dim i As Integer = 0
                    Hyoushi_nameComboBox.Items.Clear()
                    For i = 0 To Hyoushi_temp.Length - 1
                        If CheckSameItem(Hyoushi_nameComboBox, Hyoushi_temp(i).CVR_NM) = False Then
                            Hyoushi_nameComboBox.Items.Add(Hyoushi_temp(i).CVR_NM)
                            If Save_H = Hyoushi_temp(i).CVR_NM Then
                                cvor_sama = True
                            End If
                        End If
                    Next
                    If Hyoushi_temp(0).LABEL <> "" Then
                        lbl_DATA_ALBUM_AL_HYOU.Text = Hyoushi_temp(0).LABEL
                    Else
                        lbl_DATA_ALBUM_AL_HYOU.Text = "表紙"
                    End If
                    ' cvor_sama is set only when the saved cover was actually added to the list,
                    ' so a cover the size no longer offers falls back to the first entry.
                    If cvor_sama = True Then
                        Hyoushi_nameComboBox.Text = Save_H
                    Else
                        Hyoushi_nameComboBox.Text = Hyoushi_nameComboBox.Items(0)
                    End If
                Else
                    lbl_DATA_ALBUM_AL_HYOU.Visible = False
                    Hyoushi_nameComboBox.Visible = False
                    Hyoushi_nameComboBox.Items.Clear()
                End If
            Else
                Hyoushi_nameComboBox.Visible = False
                lbl_DATA_ALBUM_AL_HYOU.Visible = False
            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        ' These values are read now because the cover and page have just been refilled. The
        ' laminate value read here comes from ComboBox9 before that list is rebuilt.
        AL_PG_NAME = ComboBox8.Text
        AL_PG_NAME = "," & AL_PG_NAME & ","

        ' Pat_In_uvmen_name is built again after the laminate section, and only that later value
        ' reaches the filters below.
        Pat_In_uvmen_name = ComboBox9.Text
        Pat_In_uvmen_name = "," & Pat_In_uvmen_name & ","

        Pat_Cover_name = Hyoushi_nameComboBox.Text
        Pat_Cover_name = "," & Pat_Cover_name & ","

        ' LABEL & PATERN In_men
        Try
            If AL_ALBM_NAME <> "" And AL_ALBM_Size <> "" Then
                ' The album name is matched with LIKE and no '%', so ALBM_NM must equal the whole
                ' comma-wrapped name rather than just contain it. Rows whose CVR_NM contains '!'
                ' are fetched so the loop can drop the ones that exclude the current cover.
                Menshitu_temp = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MEN.Select("ALBM_NM LIKE '" & AL_ALBM_NAME & "' AND (SZ_NM LIKE '%" & AL_ALBM_Size & "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & Pat_Cover_name & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%')", "ID DESC")
                If Menshitu_temp.Length > 0 Then
                    mensituComboBox.Visible = True
                    lbl_ALBUM_AL_IN_MEN.Visible = True
                    Dim i As Integer = 0
                    mensituComboBox.Items.Clear()

                    Dim mens_save As String = ""
                    Dim Cover_save As String
                    For i = 0 To Menshitu_temp.Length - 1
                        Cover_save = Menshitu_temp(i).CVR_NM

                        If CheckSameItem(mensituComboBox, Menshitu_temp(i).TXTR_NM) = False Then
                            ' A '!' before a cover name in CVR_NM marks an exclusion. With CVR_NM
                            ' ",!Cloth," and cover Cloth the texture is skipped, but with cover
                            ' Paper it is added. If every row is excluded, the list stays empty
                            ' and Items(0) below throws into the Catch.
                            If Cover_save.Contains(",!" & Hyoushi_nameComboBox.Text & ",") = False Then
                                mensituComboBox.Items.Add(Menshitu_temp(i).TXTR_NM)
                            End If
                        End If

                    Next
                    If Menshitu_temp(0).LABEL <> "" Then
                        lbl_ALBUM_AL_IN_MEN.Text = Menshitu_temp(0).LABEL
                    Else
                        lbl_ALBUM_AL_IN_MEN.Text = "中面質"
                    End If
                    ' The first remaining texture is always selected. No earlier choice is
                    ' restored here, unlike page and cover.
                    mensituComboBox.Text = mensituComboBox.Items(0)
                Else
                    mensituComboBox.Visible = False
                    lbl_ALBUM_AL_IN_MEN.Visible = False
                    txt_ALBUM_AL_IN_MEN_CODE.Text = ""
                End If
            Else
                mensituComboBox.Visible = False
                lbl_ALBUM_AL_IN_MEN.Visible = False
                txt_ALBUM_AL_IN_MEN_CODE.Text = ""
            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try
        ' LABEL & PATERN In_uvmen
        Pat_In_men_name = mensituComboBox.Text

        ' If the inner paper section failed or hid its list, this still holds the old ComboBox
        ' text in commas. It is never empty, so the test on the next line passes.
        Pat_In_men_name = "," & Pat_In_men_name & ","
        Try
            If AL_ALBM_NAME <> "" And AL_ALBM_Size <> "" And Pat_In_men_name <> "" Then
                ' The laminate list depends on the size, the inner paper and the cover just
                ' chosen, with the same '!' cover exclusion applied in the loop.
                Lammen_temp = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN.Select("ALBM_NM LIKE '" & AL_ALBM_NAME & "' AND (SZ_NM LIKE '%" & AL_ALBM_Size & "%' OR SZ_NM = ',0,') AND (TXTR_NM LIKE '%" & Pat_In_men_name & "%' OR TXTR_NM =',0,') AND (CVR_NM LIKE '%" & Pat_Cover_name & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%')", SortPater)
                If Lammen_temp.Length > 0 Then
                    ComboBox9.Visible = True
                    lbl_ALBUM_AL_IN_UVMEN.Visible = True
                    Dim i As Integer = 0
                    ComboBox9.Items.Clear()
                    Dim mens_save As String = ""
                    Dim Cover_save As String
                    For i = 0 To Lammen_temp.Length - 1
                        Cover_save = Lammen_temp(i).CVR_NM

                        If CheckSameItem(ComboBox9, Lammen_temp(i).LMNT_NM) = False Then
                            If Cover_save.Contains(",!" & Hyoushi_nameComboBox.Text & ",") = False Then
                                ComboBox9.Items.Add(Lammen_temp(i).LMNT_NM)
                            End If
                        End If

                    Next
                    If Lammen_temp(0).LABEL <> "" Then
                        lbl_ALBUM_AL_IN_UVMEN.Text = Lammen_temp(0).LABEL
                    Else
                        lbl_ALBUM_AL_IN_UVMEN.Text = "中ページラミネート"
                    End If

                    ComboBox9.Text = ComboBox9.Items(0)
                Else
                    ComboBox9.Visible = False
                    lbl_ALBUM_AL_IN_UVMEN.Visible = False
                    txt_ALBUM_AL_IN_UVMEN_CODE.Text = ""
                End If
            Else
                ComboBox9.Visible = False
                lbl_ALBUM_AL_IN_UVMEN.Visible = False
                txt_ALBUM_AL_IN_UVMEN_CODE.Text = ""
            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        ' Rebuilt from the refreshed laminate list, so the code, MinibookComboBox and option
        ' filters use the new laminate.
        Pat_In_uvmen_name = "," & ComboBox9.Text & ","
        ' LABEL & PATERN BINDING STYLE
        If Opt_type = "" Then
            Opt_type = " AND ALBM_OPTION_NM = '0'"
        End If

        Try
            If AL_ALBM_NAME <> "" And AL_ALBM_Size <> "" Then
                ' Matches LMNT_NM against Pat_In_men_name, the inner paper value, and lists rows
                ' newest ID first.
                Hybind_temp = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLE.Select("ALBM_NM LIKE '" & AL_ALBM_NAME & "' AND (ALBM_SZ LIKE '%" & AL_ALBM_Size & "%' OR ALBM_SZ = ',0,') AND (LMNT_NM LIKE '%" & Pat_In_men_name & "%' OR LMNT_NM =',0,')" & Opt_type, "ID DESC")
                If Hybind_temp.Length > 0 Then
                    cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                    lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                    Dim i As Integer = 0
                    cmb_DATA_ALBUM_AL_BB_STYLE.Items.Clear()
                    Dim mens_save As String = ""
                    For i = 0 To Hybind_temp.Length - 1
                        If CheckSameItem(cmb_DATA_ALBUM_AL_BB_STYLE, Hybind_temp(i).STYLE_NM) = False Then cmb_DATA_ALBUM_AL_BB_STYLE.Items.Add(Hybind_temp(i).STYLE_NM)
                    Next
                    If Hybind_temp(0).LABEL <> "" Then
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = Hybind_temp(0).LABEL
                    Else
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = "製本スタイル"
                    End If

                    cmb_DATA_ALBUM_AL_BB_STYLE.Text = cmb_DATA_ALBUM_AL_BB_STYLE.Items(0)
                Else
                    cmb_DATA_ALBUM_AL_BB_STYLE.Visible = False
                    lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = False
                    txt_DATA_ALBUM_AL_BB_STYLE_code.Text = ""
                End If
            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        ' LABEL & PATERN AL_ALBUM_CODE
        Try
            If AL_ALBM_NAME <> "" And AL_ALBM_Size <> "" Then


                ' All six selections must match, each allowing a ',0,' wildcard. No sort is given,
                ' so the first row Select returns supplies both codes, and no match blanks both
                ' boxes.
                Album_code_temp = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.Select("ALBM_NM LIKE '" & AL_ALBM_NAME & "' AND (ALBM_SZ LIKE '%" & AL_ALBM_Size & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & AL_PG_NAME & "%' OR PG_NM = ',0,') AND (TXTR_NM LIKE '%" & Pat_In_men_name & "%' OR TXTR_NM = ',0,') AND (LMNT_NM LIKE '%" & Pat_In_uvmen_name & "%' OR LMNT_NM = ',0,') AND (CVR_NM LIKE '%" & Pat_Cover_name & "%' OR CVR_NM = ',0,')")
                If Album_code_temp.Length > 0 Then
                    DATA_ALBUM_AL_ALBUM_CODE.Text = Album_code_temp(0).ALBM_CD
                    DATA_ALBUM_AL_ALBUM_CODE_2.Text = Album_code_temp(0).RPRNT_CD
                Else
                    DATA_ALBUM_AL_ALBUM_CODE.Text = ""
                    DATA_ALBUM_AL_ALBUM_CODE_2.Text = ""
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        ' LABEL & PATERN BOX
        Try
            If AL_ALBM_NAME <> "" And AL_ALBM_Size <> "" Then
                ' Box names are added without a duplicate check, so a name found in several
                ' matching rows is listed several times. They are in ascending ID order.
                Box_temp = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX.Select("ALBM_NM LIKE '%" & AL_ALBM_NAME & "%' AND (ALBM_SZ LIKE '%" & AL_ALBM_Size & "%' OR ALBM_SZ = ',0,')", "ID ASC")
                If Box_temp.Length > 0 Then
                    Dim i As Integer = 0
                    GroupBox2.Visible = True
                    Box_nameComboBox.Items.Clear()
                    Dim Opt_save As String = ""
                    For i = 0 To Box_temp.Length - 1
                        Box_nameComboBox.Items.Add(Box_temp(i).BOX_NM)
                    Next
                    Box_nameComboBox.Text = Box_nameComboBox.Items(0)
                Else
                    GroupBox2.Visible = False
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        ' LABEL & PATERN MINIBOOK
        Try
            If AL_ALBM_NAME <> "" And AL_ALBM_Size <> "" Then
                ' Keyed on page and laminate as well as album and size. When nothing matches,
                ' ComboBox12 is hidden together with GroupBox4.
                MiniName_temp = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI.Select("ALBM_NM LIKE '%" & AL_ALBM_NAME & "%' AND (ALBM_SZ LIKE '%" & AL_ALBM_Size & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & AL_PG_NAME & "%'  OR PG_NM = ',0,') AND (IN_UVMEN_NM LIKE '%" & Pat_In_uvmen_name & "%' OR IN_UVMEN_NM = ',0,')", "ID ASC")
                If MiniName_temp.Length > 0 Then
                    Dim i As Integer = 0
                    GroupBox4.Visible = True
                    MinibookComboBox.Items.Clear()
                    For i = 0 To MiniName_temp.Length - 1
                        If CheckSameItem(MinibookComboBox, MiniName_temp(i).MNBK_NM) = False Then MinibookComboBox.Items.Add(MiniName_temp(i).MNBK_NM)
                    Next
                    ' Selects the first name in ascending ID order. Only MinibookComboBox is
                    ' cleared when there are no rows.
                    MinibookComboBox.Text = MinibookComboBox.Items(0)
                Else
                    GroupBox4.Visible = False
                    MinibookComboBox.Items.Clear()
                    ComboBox12.Visible = False
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        ' OPTION
        Dim Opt_Col_name As String
        ' The base colour chosen above becomes part of the option filter, so options can depend on
        ' the DODAISI_COL column.
        Opt_Col_name = ComboBox2.Text
        Opt_Col_name = "," & Opt_Col_name & ","
        Try
            If AL_ALBM_NAME <> "" And AL_ALBM_Size <> "" Then

                Dim option_Sql As String

                ' Here the album name may also be ',0,', so option rows can apply to every album.
                ' The filter combines album, size, page, cover, laminate and base colour.
                option_Sql = "(ALBM_NM LIKE '%" & AL_ALBM_NAME & "%' OR ALBM_NM = ',0,') AND (ALBM_SZ LIKE '%" & AL_ALBM_Size & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & AL_PG_NAME & "%' OR PG_NM = ',0,') AND (CVR_NM LIKE '%" & Pat_Cover_name & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%') AND (LMNT_NM LIKE '%" & Pat_In_uvmen_name & "%' OR LMNT_NM = ',0,') AND (DODAISI_COL LIKE '%" & Opt_Col_name & "%' OR DODAISI_COL = ',0,')"

                Option_temp = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select(option_Sql, "ID ASC")

                If Option_temp.Length > 0 Then
                    ' Gives 13 slots, indices 0 to 12, more than the 12 text-box pairs can fill.
                    ' Unused slots keep empty names, which the restore loop skips.
                    ReDim Old_Chek(12)
                    Dim Checki As Integer = 0
                    Dim Checkj As Integer = 0
                    ' Saves each option whose name and code boxes are both filled, packed from
                    ' slot 0 upward. The controls can then be reset while the user's entries are
                    ' kept.
                    For Checkj = 0 To 11
                        If optNameTxt(Checkj).Text <> "" And optCodeTxt(Checkj).Text <> "" Then
                            Old_Chek(Checki).t_name = optNameTxt(Checkj).Text
                            Old_Chek(Checki).t_code = optCodeTxt(Checkj).Text
                            Checki = Checki + 1
                        End If
                    Next
                    ' Called only after the previous entries are copied into Old_Chek, since the
                    ' restore step below reads them from there.
                    AllOpt_Erase()
                    Dim i As Integer = 0
                    Dim Oj As Integer = 0
                    For i = 0 To Option_temp.Length - 1
                        If Option_temp(i).ALBM_OPTION_NM <> "" Then
                            Dim Copt_save As String = Option_temp(i).CVR_NM
                            Dim OOj As Integer = 0
                            Dim Ofg As Boolean = False


                            ' Skips an option name already shown on a visible check box, so each
                            ' name takes one slot even if several rows carry it.
                            For OOj = 0 To 11
                                If optCheck(OOj).Visible = True Then
                                    If optCheck(OOj).Text = Option_temp(i).ALBM_OPTION_NM Then
                                        Ofg = True
                                        Exit For
                                    End If
                                End If
                            Next

                            ' Slots are filled in order through Oj. An option excluded for the
                            ' current cover with ",!cover," gets no check box.
                            If Ofg = False Then
                                If Copt_save.Contains(",!" & Hyoushi_nameComboBox.Text & ",") = False Then
                                    optCheck(Oj).Visible = True
                                    optCheck(Oj).Text = Option_temp(i).ALBM_OPTION_NM
                                    Oj = Oj + 1
                                End If
                            End If

                            Dim Checkh As Integer = 0
                            Dim Am_Name As String
                            Dim Am_Code As String
                            ' Compares the last filled check box with each saved option, and on a
                            ' match ticks it and puts back its name and code. This runs for every
                            ' row, even when that row added no check box.
                            For Checkh = 0 To 11
                                Am_Name = ""
                                Am_Code = ""
                                Am_Name = Old_Chek(Checkh).t_name
                                Am_Code = Old_Chek(Checkh).t_code
                                If Am_Name <> "" AndAlso Oj > 0 Then
                                    ' Only the most recently filled check box is compared. An
                                    ' earlier box is restored during the iteration that filled it,
                                    ' while it was still the last one.
                                    If optCheck(Oj - 1).Text = Am_Name Then
                                        optCheck(Oj - 1).Checked = True
                                        optNameTxt(Oj - 1).Text = Am_Name
                                        optCodeTxt(Oj - 1).Text = Am_Code
                                        Exit For
                                    End If
                                End If
                            Next
                        End If

                    Next
                Else
                    AllOpt_Erase()
                End If
            End If
        Catch ex As Exception

            lstInfo.Items.Add(ex.Message)
        End Try
    End Sub
End Class
