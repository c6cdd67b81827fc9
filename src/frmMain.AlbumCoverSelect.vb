' Refreshes the album order form each time a cover name is chosen. It first clears every control
' that depends on the cover. It then fills, in order, the page, inner paper, inner laminate, album
' code, box, minibook, template colour, variation, option checkboxes, spine colour and binding
' style from filtered rows of the ALBUM_DBDataSet tables. Each DataTable.Select filter is built
' from the album name, the size name from GetSizeCher, the cover name, and the text that earlier
' steps left in their combo boxes, so the steps must keep this order. Each step has its own Try
' block, which writes the exception message to lstInfo and lets the following steps still run.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports Leadtools
Imports Leadtools.Codecs
Imports System.Drawing.Printing


Partial Public Class frmMain
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads ComboBox6 as the album and ComboBox7 as the size, and rebuilds everything that hangs
    ''' off the cover selection.
    ''' </summary>
    Private Sub Hyoushi_nameComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Hyoushi_nameComboBox.SelectedIndexChanged
        ' A_COND gets no value before its check near the end, so the binding style filter always
        ' receives the fallback ALBM_OPTION_NM condition.
        Dim A_COND As String


        ' Dependent lists and code boxes are cleared first, so a step that finds no rows leaves
        ' nothing from the previous cover behind.
        Box_nameComboBox.Items.Clear()
        ComboBox11.Items.Clear()
        MinibookComboBox.Items.Clear()
        mensituComboBox.Items.Clear()
        ComboBox12.Items.Clear()
        txt_DATA_ALBUM_AL_HYOU_SECOL.Text = ""
        txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Text = ""
        grpOption1.Visible = False
        grpOption2.Visible = False
        grpOption3.Visible = False
        txt_DATA_ALBUM_AL_HYOU_COL.Text = ""
        txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text = ""
        txt_DATA_ALBUM_AL_HYOU_TEMP.Text = ""
        txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Text = ""

        txt_DATA_ALBUM_AL_HYOU_SECOL.Text = ""
        txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Text = ""
        ComboBox10.Items.Clear()

        CheckBox_Visible_Off()
        txt_DATA_ALBUM_AL_BOX.Text = ""
        txt_DATA_ALBUM_AL_BOX_COL.Text = ""
        txt_DATA_ALBUM_AL_BB_STYLE_NM.Text = ""
        txt_DATA_ALBUM_AL_BB_STYLE_code.Text = ""
        txt_DATA_ALBUM_AL_HYOU_ID.Text = ""
        AllOpt_Erase()



        Dim Album_Name As String = ComboBox6.Text
        ' Wrapping in commas turns A into ',A,', so LIKE '%,A,%' matches A only as a whole entry
        ' of a list column such as ',A,B,' and not inside ',AB,'. A column value of ',0,' is the
        ' catch-all that many filters below accept in place of a token.
        Album_Name = "," & Album_Name & ","

        ' サイズ検索用
        Dim Album_Size As String
        ' GetSizeCher turns the size combo text into the size name stored in the tables before it
        ' is wrapped the same way.
        Dim WK_SIZE_NM As String = GetSizeCher(ComboBox7.Text)
        Album_Size = WK_SIZE_NM
        Album_Size = "," & Album_Size & ","

        ' 表紙名検索用
        Dim Hyoushi_name As String
        Hyoushi_name = Hyoushi_nameComboBox.Text
        ' The wrapped cover name is used for LIKE token matches, while the raw
        ' Hyoushi_nameComboBox.Text is used for the exact CVR_NM match and for the '!' exclusion
        ' tests.
        Hyoushi_name = "," & Hyoushi_name & ","

        Dim Col_AL_outapa As String



        ' 表紙データ | 0
        Try


            If Album_Name <> "" Then

                Dim Ret_hyoushi() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOURow

                Dim Ret_hyoushi_Val() As String
                Dim temp_hyoushi_val As String

                ' Cover rows must list the album as a token, accept the size as a token or through
                ' ',0,', and have CVR_NM equal to the raw cover text. A single quote in any of
                ' these texts ends the filter literal early, so Select throws and the Catch below
                ' reports it.
                Ret_hyoushi = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU.Select("ALBM_NM LIKE '%" & _
                                                                                              Album_Name & "%' AND (" & _
                                                                                              "SZ_NM LIKE '%" & _
                                                                                              Album_Size & "%' OR SZ_NM = ',0,') AND " & _
                                                                                              "CVR_NM = '" & _
                                                                                              Hyoushi_nameComboBox.Text & "'"), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOURow())



                If Ret_hyoushi.Length > 0 Then

                    ' Only the first matching row is used; its OPTION_CD later keys the cover ID
                    ' lookup.
                    txt_DATA_ALBUM_AL_HYOU.Text = Ret_hyoushi(0).OPTION_CD

                    Col_AL_outapa = ""
                    Col_AL_outapa = Ret_hyoushi(0).PG_NM

                    ' PG_NM on the cover row either lists the allowed pages, so '20P,30P' gives
                    ' two items, or is empty or '0', in which case the page list comes from the
                    ' page table instead.
                    If Col_AL_outapa <> "" And Col_AL_outapa <> "0" Then

                        ComboBox8.Items.Clear()

                        temp_hyoushi_val = Col_AL_outapa
                        ' Split yields empty entries for leading or trailing commas, as in
                        ' ',20P,30P,'; those are skipped, and CheckSameItem keeps each page only
                        ' once.
                        Ret_hyoushi_Val = temp_hyoushi_val.Split(",")

                        For Each D_name As String In Ret_hyoushi_Val
                            If D_name <> "" Then
                                If Not CheckSameItem(ComboBox8, D_name) Then
                                    ComboBox8.Items.Add(D_name)
                                End If
                            End If
                        Next

                        ' The first listed page becomes the selection. If every entry was empty
                        ' the list is empty, Items(0) throws, and the outer Catch logs the
                        ' message.
                        ComboBox8.Text = ComboBox8.Items(0)

                    Else

                        Try

                            If Album_Name <> "" And Album_Size <> "" Then

                                Dim Ret_pager() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGERow

                                Dim ipj As Integer

                                ' Page rows for this album and size only, in SortPater order; the
                                ' cover plays no part in this lookup.
                                Ret_pager = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGE.Select("ALBM_NM LIKE '%" & _
                                                                                                Album_Name & "%' AND (" & _
                                                                                                "SZ_NM LIKE '%" & _
                                                                                                Album_Size & "%' OR SZ_NM = ',0,')", SortPater), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGERow())

                                If Ret_pager.Length > 0 Then

                                    ComboBox8.Visible = True
                                    lbl_ALBUM_AL_PAGE.Visible = True

                                    Dim SamePage As Boolean = False
                                    Dim i_pager As Integer = 0

                                    ComboBox8.Items.Clear()

                                    Dim Pager_NM As String = ""
                                    Dim hantei As Boolean = False

                                    Dim tempA(Ret_pager.Length - 1) As String
                                    ' Only the first row decides the format. When it contains 'P',
                                    ' every row is treated as '<number>P' and sorted numerically;
                                    ' otherwise rows are added in query order.
                                    If Ret_pager(0).PG_NM.Contains("P") Then

                                        For i_pager = 0 To Ret_pager.Length - 1

                                            Pager_NM = Ret_pager(i_pager).PG_NM
                                            Pager_NM = Pager_NM.Replace("P", "")
                                            ' Zero-padding makes the string sort numeric: '8P' and
                                            ' '20P' become '008' and '020', which Array.Sort puts
                                            ' in the right order, whereas unpadded '20' would sort
                                            ' before '8'.
                                            Pager_NM = Pager_NM.PadLeft(3, "0")
                                            tempA(i_pager) = Pager_NM

                                        Next

                                        Array.Sort(tempA)

                                        For i_pager = 0 To tempA.Length - 1
                                            ' Integer.Parse drops the padding and 'P' is added
                                            ' back, so '008' is shown as '8P'. A page name with
                                            ' any other non-digit character throws here and ends
                                            ' the page step.
                                            Dim Pager_NM_hyouji As String = CStr(Integer.Parse(tempA(i_pager))) + "P"
                                            If Not CheckSameItem(ComboBox8, Pager_NM_hyouji) Then ComboBox8.Items.Add(Pager_NM_hyouji)
                                        Next


                                    Else ' If Ret_pager(0).PG_NM.Contains("P") Then

                                        For i_pager = 0 To Ret_pager.Length - 1

                                            If Not CheckSameItem(ComboBox8, Ret_pager(i_pager).PG_NM) Then
                                                ComboBox8.Items.Add(Ret_pager(i_pager).PG_NM)
                                            End If


                                        Next ' For i_pager = 0 To Ret_pager.Length - 1

                                    End If 'If Ret_pager(0).PG_NM.Contains("P") Then

                                    ' If OldPage names a page that is still in the new list, it
                                    ' stays selected; otherwise, or when OldPage is empty, the
                                    ' first page is taken.
                                    If OldPage <> "" Then

                                        ipj = 0

                                        For ipj = 0 To ComboBox8.Items.Count - 1
                                            If ComboBox8.Items(ipj) = OldPage Then
                                                SamePage = True
                                                Exit For
                                            End If
                                        Next

                                        If SamePage = True Then
                                            ComboBox8.Text = OldPage
                                        Else
                                            ComboBox8.Text = ComboBox8.Items(0)
                                        End If

                                    Else ' If OldPage <> "" Then
                                        ComboBox8.Text = ComboBox8.Items(0)

                                    End If ' If OldPage <> "" Then

                                Else 'If Ret_pager.Length > 0 Then

                                    ' With no page rows the picker and its label are hidden.
                                    ' ComboBox8 keeps whatever text it already had, and that text
                                    ' feeds Col_Outapage below.
                                    ComboBox8.Visible = False
                                    lbl_ALBUM_AL_PAGE.Visible = False

                                End If 'If Ret_pager.Length > 0 Then


                            Else

                                'サイズ名、アルボ名が未選択状態。
                                ComboBox8.Visible = False
                                lbl_ALBUM_AL_PAGE.Visible = False

                            End If 'If Album_Name <> "" And Album_Size <> "" Then

                        Catch ex As Exception
                            ' A failure in the page-table lookup is logged here, and the later
                            ' steps still run.
                            lstInfo.Items.Add(ex.Message)
                        End Try

                    End If ' If Col_AL_outapa <> "" And Col_AL_outapa <> "0" Then

                Else ' If Ret_hyoushi.Length > 0 Then


                    ' With no cover row the cover code is cleared, which also makes the cover ID
                    ' step skip its lookup.
                    txt_DATA_ALBUM_AL_HYOU.Text = ""


                End If ' If Ret_hyoushi.Length > 0 Then

            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try


        ' 表紙データ追加
        Try

            If Album_Name <> "" Then

                Dim Ret_hyoushi_Autoadd() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDRow

                ' Auto-added option for this cover: unlike the cover step, the size and the cover
                ' must both appear as tokens, and the ',0,' catch-all is not accepted.
                Ret_hyoushi_Autoadd = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.Select("ALBM_NM LIKE '%" & _
                                                                              Album_Name & "%' AND SZ_NM LIKE '%" & _
                                                                              Album_Size & "%' AND CVR_NM LIKE '%" & _
                                                                              Hyoushi_name & "%'"), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDRow())


                ' The first match supplies both name and code. No match clears both, so an earlier
                ' cover's auto option does not linger.
                If Ret_hyoushi_Autoadd.Length > 0 Then
                    txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Text = Ret_hyoushi_Autoadd(0).ADD_OPTN_NM
                    txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.Text = Ret_hyoushi_Autoadd(0).OPTION_CD
                Else
                    txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Text = ""
                    txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.Text = ""
                End If

            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try


        Dim aaa_hyo As String = ""

        Try

            ' Runs only when the cover step found a code.
            If Album_Name <> "" And txt_DATA_ALBUM_AL_HYOU.Text <> "" Then


                aaa_hyo = txt_DATA_ALBUM_AL_HYOU.Text
                aaa_hyo = "," & aaa_hyo & ","

                Dim Ret() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_IDRow


                ' OPTION_CD is tested for equality, not LIKE, so the ID row matches only when it
                ' holds the code in the same wrapped form ',code,'.
                Ret = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_ID.Select("OPTION_CD = '" & _
                            aaa_hyo & "' AND CVR_NM LIKE '%" & _
                            Hyoushi_name & "%'"), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_IDRow())

                If Ret.Length > 0 Then

                    ' The first matching row gives the cover ID; no match clears it.
                    txt_DATA_ALBUM_AL_HYOU_ID.Text = Ret(0).CVR_ID

                Else
                    txt_DATA_ALBUM_AL_HYOU_ID.Text = ""
                End If

            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        ' The page now chosen, whether taken from the cover list, from the page table or left
        ' over, narrows the laminate, album code, minibook and option lookups.
        Dim Col_Outapage As String = ComboBox8.Text
        Col_Outapage = "," & Col_Outapage & ","

        Dim IN_oi_uv_outa_men As String

        Try

            If Album_Name <> "" And Album_Size <> "" Then

                Dim RetIN_MEN() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MENRow

                ' ALBM_NM uses LIKE without '%', so only a row whose ALBM_NM is exactly ',album,'
                ' matches. Rows with '!' in CVR_NM are fetched for any cover, so the loop can drop
                ' the ones that exclude this cover. ID DESC puts the highest ID first, and that
                ' row supplies the label.
                RetIN_MEN = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MEN.Select("ALBM_NM LIKE '" & _
                                                                                      Album_Name & "' AND (" & _
                                                                                      "SZ_NM LIKE '%" & _
                                                                                      Album_Size & "%' OR SZ_NM = ',0,') AND (" & _
                                                                                      "CVR_NM LIKE '%" & _
                                                                                      Hyoushi_name & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%')", "ID DESC"), _
                                                                                      ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MENRow())

                If RetIN_MEN.Length > 0 Then

                    mensituComboBox.Visible = True
                    lbl_ALBUM_AL_IN_MEN.Visible = True

                    Dim i_IN_MEN As Integer = 0

                    mensituComboBox.Items.Clear() ' コンボボックス内を消して、
                    '                            コンボボックス内にに入っているであろうレコードのリストを作成

                    Dim A_IN_MEN As String = ""
                    Dim V_IN_MEN As String


                    For i_IN_MEN = 0 To RetIN_MEN.Length - 1

                        V_IN_MEN = RetIN_MEN(i_IN_MEN).CVR_NM

                        If Not CheckSameItem(mensituComboBox, RetIN_MEN(i_IN_MEN).TXTR_NM) Then
                            ' For CVR_NM ',A,!B,', the paper is listed for cover A but not for
                            ' cover B. The same paper name can still be added from another row
                            ' that does not exclude the cover.
                            If V_IN_MEN.Contains(",!" & Hyoushi_nameComboBox.Text & ",") Then
                            Else
                                mensituComboBox.Items.Add(RetIN_MEN(i_IN_MEN).TXTR_NM)
                            End If
                        End If

                    Next

                    ' The label comes from the first row in ID DESC order, with a default text
                    ' when that row's LABEL is empty.
                    If RetIN_MEN(0).LABEL <> "" Then
                        lbl_ALBUM_AL_IN_MEN.Text = RetIN_MEN(0).LABEL
                    Else
                        lbl_ALBUM_AL_IN_MEN.Text = "中面質"
                    End If


                    ' If every fetched row was excluded, the list stays empty and Items(0) throws.
                    ' The Catch then logs it, and the picker stays visible with no items.
                    mensituComboBox.Text = mensituComboBox.Items(0)


                Else

                    ' With no rows the paper picker and its label are hidden and its code box is
                    ' cleared.
                    mensituComboBox.Visible = False
                    lbl_ALBUM_AL_IN_MEN.Visible = False
                    txt_ALBUM_AL_IN_MEN_CODE.Text = ""

                End If

            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        ' The chosen inner paper, wrapped, filters the album code lookup. mens_okaisi below reads
        ' the same combo for the option and binding style filters.
        IN_oi_uv_outa_men = mensituComboBox.Text
        IN_oi_uv_outa_men = "," & IN_oi_uv_outa_men & ","

        Dim Vaern_sInsheet As String

        Try

            If Album_Name <> "" And Album_Size <> "" And Hyoushi_name <> "" Then

                Dim v_RetUvIn_oi_val As String

                Dim RetUVIN() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow

                ' Inner laminate rows: the cover is matched against TXTR_NM and the chosen page
                ' against CVR_NM, each also accepting ',0,'. Rows with '!' in CVR_NM are fetched
                ' as well, for the exclusion test below.
                RetUVIN = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN.Select("ALBM_NM LIKE '" & _
                                                                                       Album_Name & "' AND (" & _
                                                                                       "SZ_NM LIKE '%" & _
                                                                                       Album_Size & "%' OR SZ_NM = ',0,') AND (" & _
                                                                                       "TXTR_NM LIKE '%" & _
                                                                                       Hyoushi_name & "%' OR TXTR_NM =',0,') AND (" & _
                                                                                       "CVR_NM LIKE '%" & _
                                                                                       Col_Outapage & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%')", SortPater), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow())


                If RetUVIN.Length > 0 Then


                    Dim j_Uvin_men As Integer = 0

                    ComboBox9.Visible = True
                    lbl_ALBUM_AL_IN_UVMEN.Visible = True

                    ComboBox9.Items.Clear() ' コンボボックス内を消して、
                    '                            コンボボックス内にに入っているであろうレコードのリストを作成

                    Dim Retvaern_s As String = ""

                    For j_Uvin_men = 0 To RetUVIN.Length - 1

                        v_RetUvIn_oi_val = RetUVIN(j_Uvin_men).CVR_NM

                        If Not CheckSameItem(ComboBox9, RetUVIN(j_Uvin_men).LMNT_NM) Then
                            ' This exclusion test has no surrounding commas, so '!B' also drops a
                            ' row for cover B when CVR_NM holds '!BC', unlike the ',!B,' test used
                            ' in the paper step.
                            If v_RetUvIn_oi_val.Contains("!" & Hyoushi_nameComboBox.Text) Then
                            Else
                                ComboBox9.Items.Add(RetUVIN(j_Uvin_men).LMNT_NM)
                            End If
                        End If

                    Next

                    ' The label comes from the first row in SortPater order, with a default when
                    ' it is empty.
                    If RetUVIN(0).LABEL <> "" Then
                        lbl_ALBUM_AL_IN_UVMEN.Text = RetUVIN(0).LABEL
                    Else
                        lbl_ALBUM_AL_IN_UVMEN.Text = "中ページラミネート"
                    End If

                    ' The first laminate becomes the selection; an empty list throws here and the
                    ' Catch logs it.
                    ComboBox9.Text = ComboBox9.Items(0)

                Else

                    ComboBox9.Visible = False
                    lbl_ALBUM_AL_IN_UVMEN.Visible = False
                    txt_ALBUM_AL_IN_UVMEN_CODE.Text = ""

                End If

            Else

                ' Reached when album, size or cover is missing; the laminate picker is hidden and
                ' its code is cleared.
                ComboBox9.Visible = False
                lbl_ALBUM_AL_IN_UVMEN.Visible = False
                txt_ALBUM_AL_IN_UVMEN_CODE.Text = ""

            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        ' The chosen laminate, wrapped, narrows the album code and minibook lookups.
        Vaern_sInsheet = ComboBox9.Text
        Vaern_sInsheet = "," & Vaern_sInsheet & ","

        Try

            If Album_Name <> "" And Album_Size <> "" Then

                Dim RetUvIn_oid() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODERow

                ' The album code needs every token the earlier steps produced: exact album, then
                ' size, page, paper, laminate and cover, each either matching as a token or stored
                ' as ',0,'.
                RetUvIn_oid = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.Select("ALBM_NM LIKE '" & _
                                    Album_Name & "' AND (" & _
                                    "ALBM_SZ LIKE '%" & _
                                    Album_Size & "%' OR ALBM_SZ = ',0,') AND (" & _
                                    "PG_NM LIKE '%" & _
                                    Col_Outapage & "%' OR PG_NM = ',0,') AND (" & _
                                    "TXTR_NM LIKE '%" & _
                                    IN_oi_uv_outa_men & "%' OR TXTR_NM = ',0,') AND (" & _
                                    "LMNT_NM LIKE '%" & _
                                    Vaern_sInsheet & "%' OR LMNT_NM = ',0,') AND (" & _
                                    "CVR_NM LIKE '%" & _
                                    Hyoushi_name & "%' OR CVR_NM = ',0,')"), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODERow())


                If RetUvIn_oid.Length > 0 Then
                    ' The first match gives both the album code and RPRNT_CD; no match clears
                    ' both.
                    DATA_ALBUM_AL_ALBUM_CODE.Text = RetUvIn_oid(0).ALBM_CD
                    DATA_ALBUM_AL_ALBUM_CODE_2.Text = RetUvIn_oid(0).RPRNT_CD
                Else
                    DATA_ALBUM_AL_ALBUM_CODE.Text = ""
                    DATA_ALBUM_AL_ALBUM_CODE_2.Text = ""
                End If

            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try


        Try

            If Album_Name <> "" And Album_Size <> "" Then

                Dim ArryBOX() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOXRow

                ' Box rows for this album and size in ID ASC order. Any match shows GroupBox2, and
                ' the lowest-ID box becomes the selection.
                ArryBOX = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX.Select("ALBM_NM LIKE '%" & _
                                                                                 Album_Name & "%' AND (" & _
                                                                                 "ALBM_SZ LIKE '%" & _
                                                                                 Album_Size & "%' OR ALBM_SZ = ',0,')", "ID ASC"), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOXRow())

                If ArryBOX.Length > 0 Then

                    GroupBox2.Visible = True

                    Box_nameComboBox.Items.Clear() ' コンボボックス内を消して、
                    '                            コンボボックス内にに入っているであろうレコードのリストを作成

                    Dim ibj As Integer = 0

                    Dim Col_KNO As String = ""

                    For ibj = 0 To ArryBOX.Length - 1

                        ' CheckSameItem keeps each box name once, even when several rows share it.
                        If Not CheckSameItem(Box_nameComboBox, ArryBOX(ibj).BOX_NM) Then
                            Box_nameComboBox.Items.Add(ArryBOX(ibj).BOX_NM)
                        End If

                    Next

                    Box_nameComboBox.Text = Box_nameComboBox.Items(0)

                Else

                    GroupBox2.Visible = False

                End If ' If ArryBOX.Length > 0 Then

            End If '  If Album_Name <> "" And Album_Size <> "" Then

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try


        Try

            If Album_Name <> "" And Album_Size <> "" Then

                Dim rMINI As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIDataTable
                rMINI = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI


                Dim CanRetMini() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow
                ' Minibook rows depend on the page and laminate choices as well as on album and
                ' size. ID ASC order puts the lowest ID first.
                CanRetMini = CType(rMINI.Select("ALBM_NM LIKE '%" & _
                                            Album_Name & "%' AND (" & _
                                            "ALBM_SZ LIKE '%" & _
                                            Album_Size & "%' OR ALBM_SZ = ',0,') AND (" & _
                                            "PG_NM LIKE '%" & _
                                            Col_Outapage & "%'  OR PG_NM = ',0,') AND (" & _
                                            "IN_UVMEN_NM LIKE '%" & _
                                            Vaern_sInsheet & "%' OR IN_UVMEN_NM = ',0,')", "ID ASC"), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow())

                ' ミニブック
                If CanRetMini.Length > 0 Then

                    Dim IDEC As Integer = 0


                    GroupBox4.Visible = True

                    MinibookComboBox.Items.Clear() ' コンボボックス内を消して、
                    '                            コンボボックス内にに入っているであろうレコードのリストを作成


                    For IDEC = 0 To CanRetMini.Length - 1

                        If Not CheckSameItem(MinibookComboBox, CanRetMini(IDEC).MNBK_NM) Then
                            MinibookComboBox.Items.Add(CanRetMini(IDEC).MNBK_NM)
                        End If

                    Next

                    ' The first minibook becomes the selection.
                    MinibookComboBox.Text = MinibookComboBox.Items(0)

                Else
                    ' With no minibook the group is hidden, its list is emptied and ComboBox12 is
                    ' hidden too.
                    GroupBox4.Visible = False

                    MinibookComboBox.Items.Clear()
                    ComboBox12.Visible = False

                End If

            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try


        Try

            ' This step also needs a cover. It tests the raw combo text, so an empty cover skips
            ' the lookup and hides the group.
            If Album_Name <> "" And Album_Size <> "" And Hyoushi_nameComboBox.Text <> "" Then

                Dim ArryCol() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COLRow

                ' Template colour rows may also apply to any album through ALBM_NM ',0,', which
                ' the earlier steps do not allow.
                ArryCol = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COL.Select("(" & _
                                "ALBM_NM LIKE '%" & _
                                Album_Name & "%' OR ALBM_NM = ',0,') AND (" & _
                                "SZ_NM LIKE '%" & _
                                Album_Size & "%' OR SZ_NM = ',0,') AND (" & _
                                "CVR_NM LIKE '%" & _
                                Hyoushi_name & "%' OR CVR_NM = ',0,')", "ID DESC"), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COLRow())

                If ArryCol.Length > 0 Then

                    grpOption1.Visible = True

                    Dim i4 As Integer = 0

                    ComboBox15.Items.Clear() ' テンプレートカラー
                    '                            コンボボックス内にに入っているであろうレコードのリストを作成

                    For i4 = 0 To ArryCol.Length - 1

                        If Not CheckSameItem(ComboBox15, ArryCol(i4).CLR_NM) Then
                            ComboBox15.Items.Add(ArryCol(i4).CLR_NM)
                        End If

                    Next


                    ' The group title comes from the first row in ID DESC order, or from the
                    ' default text.
                    If ArryCol(0).LABEL <> "" Then
                        grpOption1.Text = ArryCol(0).LABEL
                    Else
                        grpOption1.Text = "テンプレート"
                    End If

                    ComboBox15.Text = ComboBox15.Items(0)

                Else

                    ' With no template colour, its name and code are cleared and the default title
                    ' is restored before the group is hidden.
                    txt_DATA_ALBUM_AL_HYOU_COL.Text = ""
                    txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text = ""
                    grpOption1.Text = "テンプレート"
                    ComboBox15.Items.Clear() ' テンプレートカラー
                    grpOption1.Visible = False

                End If

            Else

                ComboBox15.Items.Clear() ' テンプレートカラー
                grpOption1.Visible = False
            End If ' If Album_Name <> "" And Album_Size <> "" And Hyoushi_name <> "" Then

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try


        Try

            If Album_Name <> "" And Album_Size <> "" Then

                Dim ArryTemp() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow

                ' Variation rows use the same album, size and cover filter. The variation chosen
                ' in ComboBox1 later narrows the spine colour step.
                ArryTemp = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.Select("(" & _
                                 "ALBM_NM LIKE '%" & _
                                 Album_Name & "%' OR ALBM_NM = ',0,') AND (" & _
                                 "SZ_NM LIKE '%" & _
                                 Album_Size & "%' OR SZ_NM = ',0,') AND (" & _
                                 "CVR_NM LIKE '%" & _
                                 Hyoushi_name & "%' OR CVR_NM = ',0,')", "ID DESC"), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow())


                If ArryTemp.Length > 0 Then

                    grpOption2.Visible = True

                    ' 本文色選択コンボボックスに内容を表示
                    Dim i5 As Integer = 0

                    ComboBox1.Items.Clear() ' コンボボックス内を消して、
                    '                            コンボボックス内にに入っているであろうレコードのリストを作成

                    For i5 = 0 To ArryTemp.Length - 1

                        If Not CheckSameItem(ComboBox1, ArryTemp(i5).TMP_NM) Then
                            ComboBox1.Items.Add(ArryTemp(i5).TMP_NM)
                        End If

                    Next

                    If ArryTemp(0).LABEL <> "" Then
                        grpOption2.Text = ArryTemp(0).LABEL
                    Else
                        grpOption2.Text = "バリエーション"
                    End If

                    ' The first variation becomes the selection, and A_hyoushi reads it below.
                    ComboBox1.Text = ComboBox1.Items(0)

                Else

                    txt_DATA_ALBUM_AL_HYOU_TEMP.Text = ""
                    txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Text = ""
                    grpOption2.Text = "バリエーション"
                    ComboBox1.Items.Clear()
                    grpOption2.Visible = False

                End If
            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try


        ' DODAISI_COL is filtered by ComboBox2's current text. mens_okaisi reuses the paper
        ' choice, but it is matched against LMNT_NM in the option and binding style filters.
        Dim select_dodai_col As String = ComboBox2.Text


        Dim mens_okaisi As String = mensituComboBox.Text


        select_dodai_col = "," & select_dodai_col & ","
        mens_okaisi = "," & mens_okaisi & ","


        Dim Getsql As String

        Try
            If Album_Name <> "" And Album_Size <> "" Then

                ' Option rows keep the '%!%' escape on CVR_NM, so options that exclude a cover can
                ' be dropped per row; every other column accepts its token or ',0,'.
                Getsql = "(ALBM_NM LIKE '%" & _
                         Album_Name & "%' OR ALBM_NM = ',0,') AND (" & _
                         "ALBM_SZ LIKE '%" & _
                         Album_Size & "%' OR ALBM_SZ = ',0,') AND (" & _
                         "PG_NM LIKE '%" & _
                         Col_Outapage & "%' OR PG_NM = ',0,') AND (" & _
                         "CVR_NM LIKE '%" & _
                         Hyoushi_name & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%') AND (" & _
                         "LMNT_NM LIKE '%" & _
                         mens_okaisi & "%' OR LMNT_NM = ',0,') AND (" & _
                         "DODAISI_COL LIKE '%" & _
                         select_dodai_col & "%' OR DODAISI_COL = ',0,')"

                Dim Ret_opts() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow

                Ret_opts = CType(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select(Getsql, SortPater), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow())

                If Ret_opts.Length > 0 Then

                    ' Old_Chek gets 13 entries, 0 to 12. It is filled from index 0 with each
                    ' option slot whose name and code are both set, and the rest stay empty so the
                    ' restore loop skips them.
                    ReDim Old_Chek(12)

                    Dim Col_Point As Integer = 0

                    ' 現在のチェック状況を記録
                    For i As Integer = 0 To 11

                        If optNameTxt(i).Text <> "" And optCodeTxt(i).Text <> "" Then

                            Old_Chek(Col_Point).t_name = optNameTxt(i).Text
                            Old_Chek(Col_Point).t_code = optCodeTxt(i).Text
                            Col_Point = Col_Point + 1

                        End If

                    Next

                    ' All option slots are reset only after the current choices are saved; doing
                    ' it first would lose which options were checked.
                    AllOpt_Erase()


                    Dim kensu As Integer = 0

                    Dim HiduriCount As Integer = 0

                    ' Each row fills the next free slot in query order. Rows 'Gloss', 'Gloss',
                    ' 'Foil' give slot 0 'Gloss' and slot 1 'Foil', because the second 'Gloss'
                    ' finds a visible checkbox with the same text.
                    For kensu = 0 To Ret_opts.Length - 1

                        If Ret_opts(kensu).ALBM_OPTION_NM <> "" Then

                            Dim hyoushi_chek As String = Ret_opts(kensu).CVR_NM

                            Dim kensu_o As Integer = 0
                            Dim NoAdd As Boolean = False

                            ' The duplicate test scans all twelve checkboxes but counts only the
                            ' visible ones.
                            For kensu_o = 0 To 11

                                If optCheck(kensu_o).Visible = True Then

                                    If optCheck(kensu_o).Text = Ret_opts(kensu).ALBM_OPTION_NM Then

                                        NoAdd = True

                                        Exit For

                                    End If

                                End If

                            Next

                            If NoAdd = False Then

                                ' The same ',!cover,' exclusion as in the paper step applies; an
                                ' excluded option takes no slot.
                                If hyoushi_chek.Contains(",!" & Hyoushi_nameComboBox.Text & ",") Then

                                Else
                                    optCheck(HiduriCount).Visible = True
                                    optCheck(HiduriCount).Text = Ret_opts(kensu).ALBM_OPTION_NM
                                    HiduriCount = HiduriCount + 1                             ' 編集で使うテキストボックスの数を追加。

                                End If


                            End If


                            ' 現行チェックだったアイテムがある場合の処理
                            Dim j6 As Integer = 0

                            Dim Old_Chek_Name As String
                            Dim Old_Chek_code As String

                            ' After each row, the newest slot is compared with every saved choice.
                            ' On a match it is checked again and its saved name and code are
                            ' copied back, so a choice survives a cover change when the same
                            ' option is offered again. When the row added nothing, the previous
                            ' slot is tested again with the same result.
                            For j6 = 0 To 11

                                Old_Chek_Name = ""
                                Old_Chek_code = ""

                                Old_Chek_Name = Old_Chek(j6).t_name
                                Old_Chek_code = Old_Chek(j6).t_code

                                If Old_Chek_Name <> "" And HiduriCount > 0 Then

                                    If optCheck(HiduriCount - 1).Text = Old_Chek_Name Then


                                        optCheck(HiduriCount - 1).Checked = True

                                        optNameTxt(HiduriCount - 1).Text = Old_Chek_Name
                                        optCodeTxt(HiduriCount - 1).Text = Old_Chek_code
                                        Exit For
                                    End If

                                End If ' If Old_Chek_Name <> "" Then

                            Next

                        End If ' If Ret_opts(kensu).ALBM_OPTION_NM <> "" Then

                    Next


                Else

                    ' With no option rows every slot is cleared, which also drops the choices
                    ' saved before.
                    AllOpt_Erase()

                End If ' If Ret_opts.Length > 0 Then

            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        ' The chosen variation, wrapped, becomes the TMP_NM filter for spine colours.
        Dim A_hyoushi As String = ComboBox1.Text

        A_hyoushi = "," & A_hyoushi & ","

        Try

            If Album_Name <> "" And Album_Size <> "" Then

                Dim ArrySecol() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow

                ' Spine colour rows match album, size, cover and variation, each also accepting
                ' ',0,'.
                ArrySecol = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.Select("(" & _
                                  "ALBM_NM LIKE '%" & _
                                  Album_Name & "%' OR ALBM_NM = ',0,') AND (" & _
                                  "SZ_NM LIKE '%" & _
                                  Album_Size & "%' OR SZ_NM = ',0,') AND (" & _
                                  "CVR_NM LIKE '%" & _
                                  Hyoushi_name & "%' OR CVR_NM = ',0,') AND (" & _
                                  "TMP_NM LIKE '%" & _
                                  A_hyoushi & "%' OR TMP_NM = ',0,')", "ID DESC"), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow())


                If ArrySecol.Length > 0 Then

                    grpOption3.Visible = True

                    ' 本文色選択コンボボックスに内容を表示
                    Dim i As Integer = 0

                    ComboBox10.Items.Clear() ' コンボボックス内を消して、
                    '                            コンボボックス内にに入っているであろうレコードのリストを作成

                    For i = 0 To ArrySecol.Length - 1

                        If Not CheckSameItem(ComboBox10, ArrySecol(i).BK_CLR_NM) Then
                            ComboBox10.Items.Add(ArrySecol(i).BK_CLR_NM)
                        End If

                    Next

                    ' The group title comes from the first row in ID DESC order, or from the
                    ' default text.
                    If ArrySecol(0).LABEL <> "" Then
                        grpOption3.Text = ArrySecol(0).LABEL
                    Else
                        grpOption3.Text = "背表紙色"
                    End If

                    ComboBox10.Text = ComboBox10.Items(0)

                Else

                    ' With no spine colour, its text boxes are cleared and the default title is
                    ' restored before the group is hidden.
                    txt_DATA_ALBUM_AL_HYOU_SECOL.Text = ""
                    txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Text = ""
                    grpOption3.Text = "背表紙色"
                    ComboBox10.Items.Clear()
                    grpOption3.Visible = False

                End If

            End If ' If Album_Name <> "" and Album_Size <> "" Then

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        '-----------------------------------------------------

        If A_COND = "" Then

            ' Since A_COND is empty at this point, this condition keeps only binding styles whose
            ' ALBM_OPTION_NM is '0'.
            A_COND = " AND ALBM_OPTION_NM = '0'"

        End If

        Try

            If Album_Name <> "" And Album_Size <> "" Then

                Dim ArryStyle() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLERow

                ' The binding style matches the album exactly, the size, and the paper choice
                ' against LMNT_NM. The A_COND clause is appended after the closing bracket, so it
                ' is ANDed with the whole filter.
                ArryStyle = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLE.Select("ALBM_NM LIKE '" & _
                                  Album_Name & "' AND (" & _
                                  "ALBM_SZ LIKE '%" & _
                                  Album_Size & "%' OR ALBM_SZ = ',0,') AND (" & _
                                  "LMNT_NM LIKE '%" & _
                                  mens_okaisi & "%' OR LMNT_NM =',0,') " & _
                                  A_COND, "ID DESC"), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLERow())


                If ArryStyle.Length > 0 Then

                    cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                    lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True

                    Dim i_box As Integer = 0

                    cmb_DATA_ALBUM_AL_BB_STYLE.Items.Clear()

                    Dim r_style_nm As String = ""

                    For i_box = 0 To ArryStyle.Length - 1

                        If Not CheckSameItem(cmb_DATA_ALBUM_AL_BB_STYLE, ArryStyle(i_box).STYLE_NM) Then
                            cmb_DATA_ALBUM_AL_BB_STYLE.Items.Add(ArryStyle(i_box).STYLE_NM)
                        End If

                    Next

                    ' The label comes from the first row in ID DESC order, or from the default
                    ' text.
                    If ArryStyle(0).LABEL <> "" Then
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = ArryStyle(0).LABEL
                    Else
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = "製本スタイル"
                    End If

                    ' The first style becomes the selection. Its code box is cleared only in the
                    ' no-rows branch.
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



    End Sub

End Class
