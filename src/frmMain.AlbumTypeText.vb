' Rebuilds the album order form's dependent choices whenever the album name in ComboBox6 changes.
' It does this by filtering typed tables of ALBUM_DBDataSet with DataTable.Select and refilling
' each combo box from the matching rows. The stages run in a fixed cascade: size, page, base
' colour, quantity, cover, auto-add, texture, laminate, codes, binding style, cover ID, box,
' minibook, cover colour, template, options, a final quantity pass and spine colour. Each stage
' reads the selections left by earlier stages, so reordering them changes what later filters see.
' Most stages catch their own exceptions, log the message to lstInfo and let the next stage run.
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient

Imports Dart.Ftp
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs on any change to ComboBox6's text. The opening block hides the three option groups and
    ''' empties every dependent code box, so values from the previous album cannot reach the filters
    ''' built below.
    ''' </summary>
    Private Sub ComboBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.TextChanged
        grpOption1.Visible = False
        grpOption2.Visible = False
        grpOption3.Visible = False
        txt_DATA_ALBUM_AL_HYOU_COL.Text = ""
        txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text = ""
        txt_DATA_ALBUM_AL_HYOU_TEMP.Text = ""
        txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Text = ""
        txt_DATA_ALBUM_AL_HYOU_SECOL.Text = ""
        txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Text = ""
        txt_DATA_ALBUM_AL_BOX.Text = ""
        txt_DATA_ALBUM_AL_BOX_COL.Text = ""
        txt_DATA_ALBUM_AL_BB_STYLE_NM.Text = ""
        txt_DATA_ALBUM_AL_BB_STYLE_code.Text = ""
        txt_DATA_ALBUM_AL_HYOU_ID.Text = ""
        txt_ALBUM_AL_IN_MEN_CODE.Text = ""
        txt_ALBUM_AL_IN_UVMEN_CODE.Text = ""
        txt_ALBUM_AL_BASE_COL_CODE.Text = ""

        ' ComboBox1, ComboBox10 and ComboBox15 are not cleared here; their own stages further down
        ' clear them before refilling or when nothing matches.
        ComboBox7.Items.Clear()
        ComboBox8.Items.Clear()
        Hyoushi_nameComboBox.Items.Clear()
        mensituComboBox.Items.Clear()
        ComboBox2.Items.Clear()
        ComboBox9.Items.Clear()
        cmb_DATA_ALBUM_AL_BB_STYLE.Items.Clear()
        Box_nameComboBox.Items.Clear()
        ComboBox11.Items.Clear()
        MinibookComboBox.Items.Clear()
        ComboBox12.Items.Clear()
        ComboBox12.Visible = False
        ' The option stage near the end calls AllOpt_Erase again, but only after it has copied the
        ' option name and code boxes so their ticks can be restored.
        AllOpt_Erase()
        Dim s_Name As String = CStr(ComboBox6.Text)
        ' Wrapping in commas lets LIKE '%,Std,%' pick one entry out of a comma-separated ALBM_NM
        ' list. For ComboBox6 = "Std", ",Deluxe,Std," matches but ",Standard," does not. An empty
        ' name stays empty and makes every table lookup below skip.
        If s_Name <> "" Then s_Name = "," & s_Name & ","
        Try
            If s_Name <> "" Then
                'ALBUM_DBDataSet.DATA_ALBUM_AL_SIZEとバインドさせる
                Dim SIZERow() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZERow
                ' SortPater is a sort expression kept on the form; the row order it gives decides
                ' which size ends up at Items(0) as the default.
                SIZERow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZE.Select("ALBM_NM LIKE '%" & s_Name & "%'", _
                     SortPater), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZERow())

                If SIZERow.Length > 0 Then
                    lbl_ALBUM_AL_SIZE.Visible = True
                    ComboBox7.Visible = True
                    Dim ii As Integer = 0

                    ComboBox7.Items.Clear()
                    Dim s_SIZE_NM As String = ""
                    For ii = 0 To SIZERow.Length - 1

                        ' The list shows what GetSizeName derives from SZ_NM, but the filters
                        ' below use GetSizeCher of the displayed text, not SZ_NM itself, so the
                        ' two helpers have to agree for later lookups to find rows.
                        s_SIZE_NM = GetSizeName(SIZERow(ii).SZ_NM)


                        ' An item is added only when CheckSameItem returns False. A size shared by
                        ' several rows therefore appears once, in the position of its first row.
                        If CheckSameItem(ComboBox7, s_SIZE_NM) = False Then
                            ComboBox7.Items.Add(s_SIZE_NM)
                        End If
                    Next
                    ComboBox7.Text = ComboBox7.Items(0)
                Else
                    lbl_ALBUM_AL_SIZE.Visible = False
                    ComboBox7.Visible = False
                End If
            End If
        Catch ex As Exception
            ' A failure here is only logged. The size key below is still read from ComboBox7.Text,
            ' whatever that holds.
            lstInfo.Items.Add(ex.Message)
        End Try
        Dim s_SIZE_RES_CHER As String
        ' GetSizeCher runs outside any Try block. An exception from it leaves the whole handler
        ' instead of being logged to lstInfo.
        s_SIZE_RES_CHER = GetSizeCher(ComboBox7.Text)
        Dim s_SIZE As String
        s_SIZE = s_SIZE_RES_CHER
        ' After wrapping, s_SIZE holds at least the two commas and is never empty. The s_SIZE <>
        ' "" tests below therefore always pass, and those stages are gated by s_Name alone.
        s_SIZE = "," & s_SIZE & ","
        Try
            If s_Name <> "" And s_SIZE <> "" Then
                'ALBUM_DBDataSet.DATA_ALBUM_AL_PGとバインドさせる
                Dim PGRow() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGERow
                ' SZ_NM = ',0,' marks a page row that applies to every size, so such rows are kept
                ' alongside rows that list the chosen size.
                PGRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGE.Select("ALBM_NM LIKE '%" & s_Name & "%' AND (SZ_NM LIKE '%" & s_SIZE & "%' OR SZ_NM = ',0,')", _
                    SortPater), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGERow())

                If PGRow.Length > 0 Then
                    ComboBox8.Visible = True
                    lbl_ALBUM_AL_PAGE.Visible = True
                    Dim chk_page As Boolean = False
                    Dim iiCnt As Integer = 0
                    ComboBox8.Items.Clear()
                    Dim s_PG_NM As String = ""
                    Dim chk_NM As Boolean = False

                    Dim str_pg_nm() As String
                    ReDim str_pg_nm(0 To PGRow.Length - 1)

                    ' Only the first row decides the format. When it contains P, every name is
                    ' stripped of P and left-padded to three digits, so that a string sort gives
                    ' numeric order. For 8P, 24P and 100P the sorted keys are 008, 024 and 100,
                    ' and Integer.Parse turns them back into 8P, 24P and 100P.
                    If PGRow(0).PG_NM.Contains("P") = True Then
                        For iiCnt = 0 To PGRow.Length - 1
                            s_PG_NM = PGRow(iiCnt).PG_NM
                            s_PG_NM = s_PG_NM.Replace("P", "")
                            s_PG_NM = s_PG_NM.PadLeft(3, "0"c)
                            str_pg_nm(iiCnt) = s_PG_NM
                        Next

                        Array.Sort(str_pg_nm)

                        For iiCnt = 0 To str_pg_nm.Length - 1
                            Dim s_add_page As String
                            ' If a name is not a whole number once P is removed, Integer.Parse
                            ' raises. The Catch logs it, and ComboBox8 keeps only the items added
                            ' so far, with no default selected.
                            s_add_page = Integer.Parse(str_pg_nm(iiCnt)) & "P"
                            If CheckSameItem(ComboBox8, s_add_page) = False Then ComboBox8.Items.Add(s_add_page)

                        Next

                    Else

                        ' Without P the page names are added as they come, in SortPater order,
                        ' with no numeric sort.
                        For iiCnt = 0 To PGRow.Length - 1


                            If CheckSameItem(ComboBox8, PGRow(iiCnt).PG_NM) = False Then
                                ComboBox8.Items.Add(PGRow(iiCnt).PG_NM)
                            End If

                        Next

                    End If

                    ' OldPage holds the page chosen earlier, so switching album keeps that page
                    ' when the new list offers the same value. For example, OldPage 24P survives a
                    ' switch to an album listing 16P, 24P and 32P, but falls back to 16P if 24P is
                    ' absent.
                    If OldPage <> "" Then
                        Dim iiCh_Pg As Integer = 0
                        For iiCh_Pg = 0 To ComboBox8.Items.Count - 1
                            If ComboBox8.Items(iiCh_Pg) = OldPage Then
                                chk_page = True
                                Exit For
                            End If
                        Next
                        If chk_page = True Then
                            ComboBox8.Text = OldPage
                        Else
                            ComboBox8.Text = ComboBox8.Items(0)
                        End If
                    Else
                        ComboBox8.Text = ComboBox8.Items(0)
                    End If


                Else
                    ' The page combo is hidden but not given new text; its text still feeds s_PG
                    ' for the page filters further down.
                    ComboBox8.Visible = False
                    lbl_ALBUM_AL_PAGE.Visible = False
                End If
            Else
                ComboBox8.Visible = False
                lbl_ALBUM_AL_PAGE.Visible = False
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        ' grpOption1 was hidden at the top of this handler and is shown again only by the cover
        ' colour stage below. Unless another handler fired by the assignments above shows it,
        ' s_HYOU_CLR stays empty, and CLR_NM LIKE '%%' accepts any non-null colour.
        Dim s_HYOU_CLR As String = ""
        If grpOption1.Visible = True Then
            s_HYOU_CLR = ComboBox15.Text
        End If


        Try

            If s_Name <> "" Then
                'ALBUM_DBDataSet.DATA_ALBUM_AL_BASE_COLとバインドさせる
                Dim BSCOLRow() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COLRow
                ' Unlike the other filters, the colour is not comma-wrapped and its catch-all
                ' value is '0' rather than ',0,'. Rows come newest ID first, so the highest ID
                ' supplies both the default colour and the caption.
                BSCOLRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COL.Select _
                                 ("ALBM_NM LIKE '%" & s_Name & "%' AND (CLR_NM LIKE '%" & s_HYOU_CLR & "%' OR CLR_NM  = '0')", "ID DESC"), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COLRow())
                If BSCOLRow.Length > 0 Then
                    lbl_ALBUM_AL_BASE_COL.Visible = True
                    ComboBox2.Visible = True
                    Dim ii As Integer = 0
                    ComboBox2.Items.Clear()
                    For ii = 0 To BSCOLRow.Length - 1
                        If CheckSameItem(ComboBox2, BSCOLRow(ii).BS_COL) = False Then
                            ComboBox2.Items.Add(BSCOLRow(ii).BS_COL)
                        End If
                    Next
                    ComboBox2.Text = ComboBox2.Items(0)
                    ' An empty LABEL falls back to a fixed default caption. Every later stage
                    ' follows this same pattern with its own default text.
                    If Not BSCOLRow(0).LABEL = "" Then
                        lbl_ALBUM_AL_BASE_COL.Text = BSCOLRow(0).LABEL
                    Else
                        lbl_ALBUM_AL_BASE_COL.Text = "土台紙色"
                    End If
                Else
                    lbl_ALBUM_AL_BASE_COL.Visible = False
                    ComboBox2.Visible = False
                    ComboBox2.Text = ""
                    txt_ALBUM_AL_BASE_COL_CODE.Text = ""
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try
        Dim s_Name_Ord As String
        ' The quantity table is matched on the bare name, without comma wrapping. With no % in the
        ' pattern, the LIKE only matches when the whole ALBM_NM equals the name.
        s_Name_Ord = CStr(ComboBox6.Text)

        Try
            'ALBUM_DBDataSet.DATA_ALBUM_AL_ORDER_NUMとバインドさせる
            If s_Name_Ord <> "" Then
                Dim ORDER_NUMRow() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUMRow
                ORDER_NUMRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUM.Select("ALBM_NM LIKE '" & s_Name_Ord & "'"), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUMRow())
                If ORDER_NUMRow.Length > 0 Then
                    If Not ORDER_NUMRow(0).LABEL = "" Then
                        lbl_DATA_ALBUM_AL_ORDER_NUM.Text = ORDER_NUMRow(0).LABEL
                    Else
                        lbl_DATA_ALBUM_AL_ORDER_NUM.Text = "数量"
                    End If

                    If Not ORDER_NUMRow(0).UNIT_NM = "" Then
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = ORDER_NUMRow(0).UNIT_NM
                    Else
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = "冊"
                    End If

                    ' This first pass sets captions and control visibility. The final pass near
                    ' the end reads the same table with = and overrides the visibility and
                    ' TextBox13 value. A TYPE other than "", "1", "2" or "3" leaves the controls
                    ' as they were.
                    If ORDER_NUMRow(0).TYPE = "" Then
                        ComboBox4.Visible = True
                        TextBox13.Visible = False
                        lbl_DATA_ALBUM_AL_ORDER_NUM.Visible = True
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Visible = True
                    ElseIf ORDER_NUMRow(0).TYPE = "1" Then
                        ComboBox4.Visible = False
                        TextBox13.Visible = True
                        TextBox13.Text = "1"
                        lbl_DATA_ALBUM_AL_ORDER_NUM.Visible = True
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Visible = True
                    ElseIf ORDER_NUMRow(0).TYPE = "2" Then
                        ComboBox4.Visible = False
                        TextBox13.Visible = True
                        TextBox13.Text = "0"
                        lbl_DATA_ALBUM_AL_ORDER_NUM.Visible = True
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Visible = True
                    ElseIf ORDER_NUMRow(0).TYPE = "3" Then
                        ComboBox4.Visible = False
                        TextBox13.Visible = False
                        lbl_DATA_ALBUM_AL_ORDER_NUM.Visible = False
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Visible = False
                    End If
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try
        Try
            If s_Name <> "" And s_SIZE <> "" Then
                'ALBUM_DBDataSet.DATA_ALBUM_AL_HYOUとバインドさせる
                Dim MIZI_COLRow() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOURow
                ' Covers come from rows for this album whose SZ_NM lists the size or is the ',0,'
                ' catch-all. The first cover in SortPater order becomes the default, and its text
                ' drives every cover-dependent filter below.
                MIZI_COLRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU.Select("ALBM_NM LIKE '%" & s_Name & "%' AND (SZ_NM LIKE '%" & s_SIZE & "%' OR SZ_NM = ',0,')", _
                    SortPater), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOURow())
                If MIZI_COLRow.Length > 0 Then
                    lbl_DATA_ALBUM_AL_HYOU.Visible = True
                    Hyoushi_nameComboBox.Visible = True
                    Dim ii As Integer = 0
                    Hyoushi_nameComboBox.Items.Clear()
                    For ii = 0 To MIZI_COLRow.Length - 1
                        If CheckSameItem(Hyoushi_nameComboBox, MIZI_COLRow(ii).CVR_NM) = False Then
                            Hyoushi_nameComboBox.Items.Add(MIZI_COLRow(ii).CVR_NM)
                        End If
                    Next
                    If Not MIZI_COLRow(0).LABEL = "" Then
                        lbl_DATA_ALBUM_AL_HYOU.Text = MIZI_COLRow(0).LABEL
                    Else
                        lbl_DATA_ALBUM_AL_HYOU.Text = "表紙"
                    End If
                    Hyoushi_nameComboBox.Text = Hyoushi_nameComboBox.Items(0)
                Else
                    Hyoushi_nameComboBox.Visible = False
                    lbl_DATA_ALBUM_AL_HYOU.Visible = False
                    Hyoushi_nameComboBox.Items.Clear()
                End If
            Else
                Hyoushi_nameComboBox.Visible = False
                lbl_DATA_ALBUM_AL_HYOU.Visible = False
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try
        Dim s_PG As String

        s_PG = CStr(ComboBox8.Text)
        ' Page, cover, texture, laminate, base colour and template choices are comma-wrapped like
        ' the album name. An empty choice becomes ',,', which only matches list values containing
        ' an empty entry or rows taken by the ',0,' alternative.
        s_PG = "," & s_PG & ","

        Dim s_MIZI_COL As String
        s_MIZI_COL = CStr(Hyoushi_nameComboBox.Text)
        s_MIZI_COL = "," & s_MIZI_COL & ","

        Try
            If s_Name <> "" Then
                'ALBUM_DBDataSet.DATA_ALBUM_AL_HYOU_AUTOADDとバインドさせる
                Dim AUTOADDRow() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDRow
                ' The auto-add row must list all three of album, size and cover, with no ',0,'
                ' catch-all. Only the first matching row's option name and code are used.
                AUTOADDRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.Select("ALBM_NM LIKE '%" & s_Name & "%'" & _
                                             " AND SZ_NM LIKE '%" & s_SIZE & "%' AND CVR_NM LIKE '%" & s_MIZI_COL & _
                                             "%'"), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDRow())

                If AUTOADDRow.Length > 0 Then
                    txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Text = AUTOADDRow(0).ADD_OPTN_NM
                    txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.Text = AUTOADDRow(0).OPTION_CD
                Else
                    txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Text = ""
                    txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.Text = ""
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try
        Try
            If s_Name <> "" And s_SIZE <> "" Then
                'ALBUM_DBDataSet.DATA_ALBUM_AL_IN_MENとバインドさせる
                Dim MENRow() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MENRow
                ' Here the album name is matched whole (LIKE with no %), so ALBM_NM must be
                ' exactly ',name,'. Rows whose CVR_NM contains ! are always fetched, then filtered
                ' in the loop below.
                MENRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MEN.Select("ALBM_NM LIKE '" & s_Name & "'" & _
                                             " AND (SZ_NM LIKE '%" & s_SIZE & "%' OR SZ_NM = ',0,')" & _
                                             " AND (CVR_NM LIKE '%" & s_MIZI_COL & "%'" & _
                                              " OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%')", "ID DESC"), _
                                               ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MENRow())
                If MENRow.Length > 0 Then
                    mensituComboBox.Visible = True
                    lbl_ALBUM_AL_IN_MEN.Visible = True
                    Dim ii As Integer = 0
                    Dim s_MEN_RES As String
                    mensituComboBox.Items.Clear()
                    s_MEN_RES = ""
                    Dim s_cvr_disp As String
                    For ii = 0 To MENRow.Length - 1
                        s_cvr_disp = MENRow(ii).CVR_NM
                        If CheckSameItem(mensituComboBox, MENRow(ii).TXTR_NM) = False Then
                            ' A CVR_NM such as ',A,!B,' excludes the row's texture when the
                            ' current cover is B, because the text contains ',!B,'. The duplicate
                            ' check runs first, so a texture already added by an earlier row stays
                            ' even if a later row excludes it.
                            If s_cvr_disp.Contains(",!" & Hyoushi_nameComboBox.Text & ",") = False Then
                                mensituComboBox.Items.Add(MENRow(ii).TXTR_NM)
                            End If
                        End If

                    Next
                    If Not MENRow(0).LABEL = "" Then
                        lbl_ALBUM_AL_IN_MEN.Text = CStr(MENRow(0).LABEL)
                    Else
                        lbl_ALBUM_AL_IN_MEN.Text = "中面質"
                    End If
                    ' If every fetched row was excluded, the list is empty and Items(0) raises.
                    ' The Catch logs the message, and the combo stays visible with no choice
                    ' selected.
                    mensituComboBox.Text = CStr(mensituComboBox.Items(0))
                Else
                    mensituComboBox.Visible = False
                    lbl_ALBUM_AL_IN_MEN.Visible = False
                    txt_ALBUM_AL_IN_MEN_CODE.Text = ""
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try
        Dim s_MEN_COL As String
        s_MEN_COL = CStr(mensituComboBox.Text)
        ' s_MEN_COL carries the chosen texture into the laminate, album code and binding style
        ' filters.
        s_MEN_COL = "," & s_MEN_COL & ","

        ' ユニバーサル
        Try
            If s_Name <> "" And s_SIZE <> "" Then
                'ALBUM_DBDataSet.DATA_ALBUM_AL_IN_UVMENとバインドさせる
                Dim UVMENRow() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow
                ' Laminate rows must match the album, the size, the chosen texture or ',0,', and
                ' the cover. Cover exclusions marked with ! are handled in the loop, as for
                ' textures.
                UVMENRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN.Select("ALBM_NM LIKE '" & s_Name & "'" & _
                                             " AND (SZ_NM LIKE '%" & s_SIZE & "%' OR SZ_NM = ',0,')" & _
                                             " AND (TXTR_NM LIKE '%" & s_MEN_COL & "%' OR TXTR_NM =',0,')" & _
                                             " AND (CVR_NM LIKE '%" & s_MIZI_COL & "%' OR CVR_NM = ',0,'" & _
                                              " OR CVR_NM LIKE '%!%')", _
                                               SortPater), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow())
                If UVMENRow.Length > 0 Then
                    ComboBox9.Visible = True
                    lbl_ALBUM_AL_IN_UVMEN.Visible = True
                    Dim ii As Integer = 0
                    Dim s_UVMEN_RES As String
                    ComboBox9.Items.Clear()
                    s_UVMEN_RES = ""
                    Dim s_cvr_disp As String
                    For ii = 0 To UVMENRow.Length - 1
                        s_cvr_disp = UVMENRow(ii).CVR_NM
                        If CheckSameItem(ComboBox9, UVMENRow(ii).LMNT_NM) = False Then
                            If s_cvr_disp.Contains(",!" & Hyoushi_nameComboBox.Text & ",") = False Then
                                ComboBox9.Items.Add(UVMENRow(ii).LMNT_NM)
                            End If
                        End If
                    Next
                    If Not UVMENRow(0).LABEL = "" Then
                        lbl_ALBUM_AL_IN_UVMEN.Text = CStr(UVMENRow(0).LABEL)
                    Else
                        lbl_ALBUM_AL_IN_UVMEN.Text = "中ページラミネート"
                    End If
                    ComboBox9.Text = CStr(ComboBox9.Items(0))
                    Try
                        If s_Name <> "" Then
                            ' A second Select finds the option code for the laminate now selected.
                            ' It repeats the album, size and texture tests and requires LMNT_NM to
                            ' equal the chosen name exactly. It has no cover test and no sort
                            ' expression, so the first row in the table's own order supplies
                            ' OPTION_CD.
                            UVMENRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN.Select("ALBM_NM LIKE '" & s_Name & "'" & _
                                                                                   " AND (SZ_NM LIKE '%" & s_SIZE & "%' OR SZ_NM = ',0,')" & _
                                                                                   " AND (TXTR_NM LIKE '%" & s_MEN_COL & "%'" & _
                                                                                   "OR TXTR_NM = ',0,') AND LMNT_NM = '" & CStr(ComboBox9.Text) & "'"), _
                                                                                   ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow())
                            If UVMENRow.Length > 0 Then
                                txt_ALBUM_AL_IN_UVMEN_CODE.Text = UVMENRow(0).OPTION_CD
                            Else
                                txt_ALBUM_AL_IN_UVMEN_CODE.Text = ""
                            End If

                        End If
                    Catch ex As Exception
                        lstInfo.Items.Add(ex.Message)
                    End Try

                Else
                    ComboBox9.Visible = False
                    lbl_ALBUM_AL_IN_UVMEN.Visible = False
                    txt_ALBUM_AL_IN_UVMEN_CODE.Text = ""
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)

        End Try


        Dim s_UVMEN_COL As String


        s_UVMEN_COL = CStr(ComboBox9.Text)
        ' s_UVMEN_COL carries the laminate choice into the album code and minibook filters.
        s_UVMEN_COL = "," & s_UVMEN_COL & ","
        Try
            If s_Name <> "" And s_SIZE <> "" Then
                'ALBUM_DBDataSet.DATA_ALBUM_AL_ALBUM_CODEとバインドさせる
                Dim ALBUM_COLRow() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODERow
                ' Album and reprint codes come from the first row that fits all six choices: name,
                ' size, page, texture, laminate and cover. Each allows the ',0,' catch-all except
                ' the whole-value name match. With no sort expression, the table's own row order
                ' decides which row wins when several fit.
                ALBUM_COLRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.Select("ALBM_NM LIKE '" & s_Name & "'" & _
                                             " AND (ALBM_SZ LIKE '%" & s_SIZE & "%' OR ALBM_SZ = ',0,')" & _
                                             " AND (PG_NM LIKE '%" & s_PG & "%' OR PG_NM = ',0,')" & _
                                             " AND (TXTR_NM LIKE '%" & s_MEN_COL & "%' OR TXTR_NM = ',0,')" & _
                                             " AND (LMNT_NM LIKE '%" & s_UVMEN_COL & "%' OR LMNT_NM = ',0,')" & _
                                             " AND (CVR_NM LIKE '%" & s_MIZI_COL & "%' OR CVR_NM = ',0,')"), _
                                               ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODERow())

                If ALBUM_COLRow.Length > 0 Then
                    DATA_ALBUM_AL_ALBUM_CODE.Text = ALBUM_COLRow(0).ALBM_CD
                    DATA_ALBUM_AL_ALBUM_CODE_2.Text = ALBUM_COLRow(0).RPRNT_CD
                Else
                    DATA_ALBUM_AL_ALBUM_CODE.Text = ""
                    DATA_ALBUM_AL_ALBUM_CODE_2.Text = ""
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)

        End Try

        Dim s_BB_STYLE As String
        s_BB_STYLE = ""


        ' s_BB_STYLE is always empty at this point. The filter therefore always adds
        ' ALBM_OPTION_NM = '0', and only those binding style rows are offered.
        If s_BB_STYLE = "" Then


            s_BB_STYLE = " AND ALBM_OPTION_NM = '0'"

        End If

        Try
            If s_Name <> "" And s_SIZE <> "" Then
                'ALBUM_DBDataSet.DATA_ALBUM_AL_BB_STYLEとバインドさせる
                Dim ALBUM_COLRow() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLERow
                ' In this table LMNT_NM is compared with the chosen texture (s_MEN_COL), not the
                ' laminate. Newest ID first sets the default and the caption.
                ALBUM_COLRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLE.Select("ALBM_NM LIKE '" & s_Name & "'" & _
                                             " AND (ALBM_SZ LIKE '%" & s_SIZE & "%' OR ALBM_SZ = ',0,')" & _
                                             " AND (LMNT_NM LIKE '%" & s_MEN_COL & "%' OR LMNT_NM =',0,')" & _
                                             s_BB_STYLE, "ID DESC"), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLERow())

                If ALBUM_COLRow.Length > 0 Then
                    cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                    lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                    Dim ii As Integer = 0
                    Dim s_BB_STYLE_RES As String
                    cmb_DATA_ALBUM_AL_BB_STYLE.Items.Clear()
                    s_BB_STYLE_RES = ""
                    For ii = 0 To ALBUM_COLRow.Length - 1
                        If CheckSameItem(cmb_DATA_ALBUM_AL_BB_STYLE, ALBUM_COLRow(ii).STYLE_NM) = False Then
                            cmb_DATA_ALBUM_AL_BB_STYLE.Items.Add(ALBUM_COLRow(ii).STYLE_NM)
                        End If
                    Next
                    If Not ALBUM_COLRow(0).LABEL = "" Then
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = CStr(ALBUM_COLRow(0).LABEL)
                    Else
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = "製本スタイル"
                    End If
                    cmb_DATA_ALBUM_AL_BB_STYLE.Text = CStr(cmb_DATA_ALBUM_AL_BB_STYLE.Items(0))
                Else
                    cmb_DATA_ALBUM_AL_BB_STYLE.Visible = False
                    lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = False
                    txt_DATA_ALBUM_AL_BB_STYLE_code.Text = ""
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        Dim s_HYOUID_COL As String
        s_HYOUID_COL = ""
        Try
            ' The cover ID depends on txt_DATA_ALBUM_AL_HYOU, which this handler does not reset.
            ' When it is empty the lookup is skipped, and the ID box keeps the empty value set at
            ' the top.
            If s_Name <> "" And txt_DATA_ALBUM_AL_HYOU.Text <> "" Then
                s_HYOUID_COL = txt_DATA_ALBUM_AL_HYOU.Text
                s_HYOUID_COL = "," & s_HYOUID_COL & ","
                Dim HYOUIDRow() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_IDRow
                ' OPTION_CD must equal the comma-wrapped text exactly: text C1 needs OPTION_CD
                ' ',C1,'. The cover, by contrast, is matched as one entry of a list.
                HYOUIDRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_ID.Select("OPTION_CD = '" & s_HYOUID_COL & "'" & _
                                             " AND CVR_NM LIKE '%" & s_MIZI_COL & "%'"), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_IDRow())

                If HYOUIDRow.Length > 0 Then
                    txt_DATA_ALBUM_AL_HYOU_ID.Text = HYOUIDRow(0).CVR_ID
                Else
                    txt_DATA_ALBUM_AL_HYOU_ID.Text = ""
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        Try
            If s_Name <> "" And s_SIZE <> "" Then
                'ALBUM_DBDataSet.DATA_ALBUM_AL_BOXとバインドさせる
                Dim BOXRow() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOXRow
                ' Boxes are ordered by ascending ID, so the oldest matching row gives the default
                ' box. GroupBox2 is the only visibility switched, and with an empty album name it
                ' keeps its previous state.
                BOXRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX.Select("ALBM_NM LIKE '%" & s_Name & "%'" & _
                                             " AND (ALBM_SZ LIKE '%" & s_SIZE & "%' OR ALBM_SZ = ',0,')", "ID ASC"), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOXRow())

                If BOXRow.Length > 0 Then
                    GroupBox2.Visible = True
                    Box_nameComboBox.Items.Clear()
                    Dim ii As Integer = 0
                    Dim s_BOX_RES As String
                    s_BOX_RES = ""
                    For ii = 0 To BOXRow.Length - 1
                        If CheckSameItem(Box_nameComboBox, BOXRow(ii).BOX_NM) = False Then
                            Box_nameComboBox.Items.Add(BOXRow(ii).BOX_NM)
                        End If

                    Next
                    Box_nameComboBox.Text = CStr(Box_nameComboBox.Items(0))

                Else
                    GroupBox2.Visible = False
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        Try
            If s_Name <> "" And s_SIZE <> "" Then
                'ALBUM_DBDataSet.DATA_ALBUM_AL_MINIとバインドさせる 
                Dim MINIRow() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow
                ' Minibooks also depend on the page and laminate choices. When none match,
                ' ComboBox12 is hidden together with GroupBox4.
                MINIRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI.Select("ALBM_NM LIKE '%" & s_Name & "%'" & _
                                             " AND (ALBM_SZ LIKE '%" & s_SIZE & "%' OR ALBM_SZ = ',0,')" & _
                                             " AND (PG_NM LIKE '%" & s_PG & "%' " & _
                                             " OR PG_NM = ',0,')" & _
                                             " AND (IN_UVMEN_NM LIKE '%" & s_UVMEN_COL & "%' OR IN_UVMEN_NM = ',0,')", "ID ASC"), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow())

                If MINIRow.Length > 0 Then
                    Dim ii As Integer = 0
                    GroupBox4.Visible = True
                    MinibookComboBox.Items.Clear()
                    For ii = 0 To MINIRow.Length - 1

                        If CheckSameItem(MinibookComboBox, MINIRow(ii).MNBK_NM) = False Then
                            MinibookComboBox.Items.Add(MINIRow(ii).MNBK_NM)
                        End If

                    Next
                    MinibookComboBox.Text = CStr(MinibookComboBox.Items(0))
                Else
                    GroupBox4.Visible = False
                    MinibookComboBox.Items.Clear()
                    ComboBox12.Visible = False
                End If
            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        Try
            If s_Name <> "" And s_SIZE <> "" And s_MIZI_COL <> "" Then
                Dim HYOUCOLRow() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COLRow
                ' Since s_MIZI_COL is never empty after wrapping, this stage rests on s_Name. This
                ' table, like the template and spine colour tables, also accepts rows whose
                ' ALBM_NM is ',0,'.
                HYOUCOLRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COL.Select("(ALBM_NM LIKE '%" & s_Name & "%' OR ALBM_NM = ',0,')" & _
                                             " AND (SZ_NM LIKE '%" & s_SIZE & "%' OR SZ_NM = ',0,')" & _
                                             " AND (CVR_NM LIKE '%" & s_MIZI_COL & "%' OR CVR_NM = ',0,')", "ID DESC"), _
                                               ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COLRow())

                If HYOUCOLRow.Length > 0 Then

                    grpOption1.Visible = True
                    Dim ii As Integer = 0

                    ComboBox15.Items.Clear()
                    For ii = 0 To HYOUCOLRow.Length - 1
                        If CheckSameItem(ComboBox15, HYOUCOLRow(ii).CLR_NM) = False Then
                            ComboBox15.Items.Add(HYOUCOLRow(ii).CLR_NM)
                        End If
                    Next

                    ' Newest ID first decides the default colour and the group caption.
                    If Not HYOUCOLRow(0).LABEL = "" Then
                        grpOption1.Text = HYOUCOLRow(0).LABEL
                    Else
                        grpOption1.Text = "テンプレート"
                    End If
                    ComboBox15.Text = ComboBox15.Items(0)


                Else
                    txt_DATA_ALBUM_AL_HYOU_COL.Text = ""
                    txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text = ""
                    grpOption1.Text = "テンプレート"
                    ComboBox15.Items.Clear()
                    grpOption1.Visible = False
                End If
            Else
                ' With an empty album name this stage still clears its colour list and hides its
                ' group, whereas most stages simply skip.
                ComboBox15.Items.Clear()
                grpOption1.Visible = False
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try
        Try
            If s_Name <> "" And s_SIZE <> "" Then
                'ALBUM_DBDataSet.DATA_ALBUM_AL HYOU_TEMPとバインドさせる
                Dim TEMPRow() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow
                ' Template names feed both the option filter (compared as LMNT_NM) and the spine
                ' colour filter (compared as TMP_NM), so the default picked here shapes both of
                ' those stages.
                TEMPRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.Select("(ALBM_NM LIKE '%" & s_Name & "%'" & _
                                             " OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" & s_SIZE & "%' OR SZ_NM = ',0,')" & _
                                             " AND (CVR_NM LIKE '%" & s_MIZI_COL & "%' OR CVR_NM = ',0,')", "ID DESC"), _
                                               ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow())

                If TEMPRow.Length > 0 Then
                    grpOption2.Visible = True
                    Dim ii As Integer = 0
                    ComboBox1.Items.Clear()
                    For ii = 0 To TEMPRow.Length - 1
                        If CheckSameItem(ComboBox1, TEMPRow(ii).TMP_NM) = False Then
                            ComboBox1.Items.Add(TEMPRow(ii).TMP_NM)
                        End If
                    Next
                    If Not TEMPRow(0).LABEL = "" Then
                        grpOption2.Text = TEMPRow(0).LABEL
                    Else
                        grpOption2.Text = "バリエーション"
                    End If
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

        Dim s_BS_COL As String
        ' Base colour and template texts are read only now, after the template stage, so the
        ' option filter sees the defaults just chosen.
        s_BS_COL = CStr(ComboBox2.Text)
        s_BS_COL = "," & s_BS_COL & ","

        Dim s_TEMP As String
        s_TEMP = CStr(ComboBox1.Text)
        s_TEMP = "," & s_TEMP & ","
        Try
            If s_Name <> "" And s_SIZE <> "" Then
                'ALBUM_DBDataSet.DATA_ALBUM_AL_OPTとバインドさせる
                Dim s_sqlcmd As String
                ' An option row must fit every current choice or carry ',0,' for it, and the
                ' template is compared against LMNT_NM. Rows with ! in CVR_NM are kept so the loop
                ' can apply the cover exclusion.
                s_sqlcmd = "(ALBM_NM LIKE '%" & s_Name & "%'" & _
                                             " OR ALBM_NM = ',0,') AND (ALBM_SZ LIKE '%" & s_SIZE & "%'" & _
                                             " OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & s_PG & "%'" & _
                                             " OR PG_NM = ',0,') AND (CVR_NM LIKE '%" & s_MIZI_COL & "%'" & _
                                             " OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%')" & _
                                             " AND (LMNT_NM LIKE '%" & s_TEMP & "%'" & _
                                             " OR LMNT_NM = ',0,')" & _
                                             " AND (DODAISI_COL LIKE '%" & s_BS_COL & "%'" & _
                                             " OR DODAISI_COL = ',0,')"
                Dim OPTRow() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow
                OPTRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select(s_sqlcmd, _
                                               SortPater), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow())

                If OPTRow.Length > 0 Then
                    ' ReDim without Preserve gives a fresh array of 13 entries (0 to 12), so names
                    ' saved by an earlier run are gone. Filled name and code pairs are then copied
                    ' into consecutive entries, skipping empty slots.
                    ReDim Old_Chek(12)
                    Dim ii As Integer = 0
                    Dim iiOld As Integer
                    Dim iii As Integer = 0
                    For iii = 0 To 11
                        If optNameTxt(iii).Text <> "" And optCodeTxt(iii).Text <> "" Then
                            Old_Chek(ii).t_name = optNameTxt(iii).Text
                            Old_Chek(ii).t_code = optCodeTxt(iii).Text
                            ii = ii + 1
                        End If
                    Next
                    ' The snapshot holds whatever the option boxes contain at this point, after
                    ' the earlier AllOpt_Erase call at the top of the handler. Erasing now leaves
                    ' every slot free for the rebuild below.
                    AllOpt_Erase()

                    Dim iiCh_Opt As Integer = 0

                    ii = 0
                    For iiCh_Opt = 0 To OPTRow.Length - 1
                        ' Rows with an empty option name are ignored. A name already on a visible
                        ' checkbox is not added twice, and a row whose CVR_NM holds ',!<cover>,'
                        ' for the current cover is skipped.
                        If OPTRow(iiCh_Opt).ALBM_OPTION_NM <> "" Then
                            Dim CVR_WK As String = OPTRow(iiCh_Opt).CVR_NM

                            Dim iiCheck_Item As Integer = 0
                            Dim chk_chek As Boolean = False

                            For iiCheck_Item = 0 To 11

                                If optCheck(iiCheck_Item).Visible = True Then

                                    If optCheck(iiCheck_Item).Text = OPTRow(iiCh_Opt).ALBM_OPTION_NM Then
                                        chk_chek = True
                                        Exit For
                                    End If
                                End If
                            Next

                            If chk_chek = False AndAlso CVR_WK.Contains(",!" & Hyoushi_nameComboBox.Text & ",") = False Then
                                ' ii counts the checkboxes placed so far, so options fill slots 0,
                                ' 1, 2 and onward without gaps, in SortPater order.
                                optCheck(ii).Visible = True
                                optCheck(ii).Text = OPTRow(iiCh_Opt).ALBM_OPTION_NM
                                ii = ii + 1
                            End If

                            ' After each row, the most recently placed checkbox (slot ii - 1) is
                            ' compared with the saved names, and a match re-ticks it and restores
                            ' its texts. Example: saved Gloss/G1 and Foil/F2, with new options
                            ' Foil then Box. Slot 0 becomes Foil, ticked with code F2; slot 1
                            ' becomes Box, unticked; Gloss is dropped because it is no longer
                            ' offered.
                            iiOld = 0
                            For iiOld = 0 To 11

                                Dim s_SML_NM As String = ""
                                Dim s_SML_CD As String = ""

                                s_SML_NM = Old_Chek(iiOld).t_name
                                s_SML_CD = Old_Chek(iiOld).t_code
                                If s_SML_NM <> "" AndAlso ii > 0 AndAlso optCheck(ii - 1).Text = s_SML_NM Then

                                    optCheck(ii - 1).Checked = True

                                    optNameTxt(ii - 1).Text = s_SML_NM
                                    optCodeTxt(ii - 1).Text = s_SML_CD

                                    Exit For
                                End If

                            Next
                        End If


                    Next

                Else
                    ' With no matching options every checkbox is reset and nothing is restored, so
                    ' previously ticked options are lost.
                    AllOpt_Erase()
                End If

            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        ' Runs last and decides the final quantity control. TYPE "" shows ComboBox4, "1" shows
        ' TextBox13 at "1", "2" shows TextBox13 at "0", "3" hides both, and anything else shows ComboBox4. Label
        ' visibility is not set here, so for TYPE "3" the labels stay hidden from the first pass.
        Try
            If s_Name_Ord <> "" Then
                'ALBUM_DBDataSet.DATA_ALBUM_AL_ORDER_NUMとバインドさせる
                Dim CH_ORDER_NUMRow() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUMRow
                Dim s_CH_Name As String
                ' The bare name is compared with =, the same whole-value match the first pass got
                ' from LIKE without wildcards.
                s_CH_Name = "ALBM_NM = '" & s_Name_Ord & "'"
                CH_ORDER_NUMRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUM.Select(s_CH_Name), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUMRow())
                If CH_ORDER_NUMRow.Length > 0 Then
                    If CH_ORDER_NUMRow(0).TYPE = "" Then
                        ComboBox4.Visible = True
                        TextBox13.Text = "0"
                        TextBox13.Visible = False
                    ElseIf CH_ORDER_NUMRow(0).TYPE = "1" Then
                        ComboBox4.Visible = False
                        TextBox13.Text = "1"
                        TextBox13.Visible = True
                    ElseIf CH_ORDER_NUMRow(0).TYPE = "3" Then
                        ComboBox4.Visible = False
                        TextBox13.Text = "0"
                        TextBox13.Visible = False
                    ElseIf CH_ORDER_NUMRow(0).TYPE = "2" Then
                        ComboBox4.Visible = False
                        TextBox13.Text = "0"
                        TextBox13.Visible = True
                    Else
                        ComboBox4.Visible = True
                        TextBox13.Text = "0"
                        TextBox13.Visible = False
                    End If

                    ' When LABEL is set, the unit is first reset to its default and then replaced
                    ' by UNIT_NM if present. The captions therefore end up as in the first pass.
                    If Not CH_ORDER_NUMRow(0).LABEL = "" Then
                        lbl_DATA_ALBUM_AL_ORDER_NUM.Text = CH_ORDER_NUMRow(0).LABEL
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = "冊"
                    Else
                        lbl_DATA_ALBUM_AL_ORDER_NUM.Text = "数量"
                    End If

                    If Not CH_ORDER_NUMRow(0).UNIT_NM = "" Then
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = CH_ORDER_NUMRow(0).UNIT_NM
                    Else
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = "冊"
                    End If


                Else
                    ' With no quantity row for this album, the default captions return, ComboBox4
                    ' is shown, and TextBox13 is hidden with the value 0.
                    lbl_DATA_ALBUM_AL_ORDER_NUM.Text = "数量"
                    lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = "冊"
                    ComboBox4.Visible = True
                    TextBox13.Text = "0"
                    TextBox13.Visible = False

                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try
        Dim s_TEMP_COL As String
        s_TEMP_COL = CStr(ComboBox1.Text)
        ' The template chosen earlier is wrapped again for the spine colour filter, which is why
        ' this stage has to stay after the template stage.
        s_TEMP_COL = "," & s_TEMP_COL & ","

        Try
            If s_Name <> "" And s_SIZE <> "" Then
                'ALBUM_DBDataSet.DATA_ALBUM_AL_HYOU_SECOLとバインドさせる
                Dim SECOLRow() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow
                ' Spine colour rows must fit the album, size, cover and template, each with the
                ' ',0,' catch-all. Newest ID first sets the default colour and the group caption.
                SECOLRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.Select("(ALBM_NM LIKE '%" & s_Name & "%'" & _
                                             " OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" & s_SIZE & "%'" & _
                                             " OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & s_MIZI_COL & "%'" & _
                                             " OR CVR_NM = ',0,') AND (TMP_NM LIKE '%" & s_TEMP_COL & "%'" & _
                                             " OR TMP_NM = ',0,')", "ID DESC"), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow())

                If SECOLRow.Length > 0 Then
                    grpOption3.Visible = True
                    Dim ii As Integer = 0
                    ComboBox10.Items.Clear()
                    For ii = 0 To SECOLRow.Length - 1

                        If CheckSameItem(ComboBox10, SECOLRow(ii).BK_CLR_NM) = False Then
                            ComboBox10.Items.Add(SECOLRow(ii).BK_CLR_NM)
                        End If


                    Next

                    If (Not SECOLRow(0).LABEL = "") Then
                        grpOption3.Text = SECOLRow(0).LABEL
                    Else
                        grpOption3.Text = "背表紙色"
                    End If

                    ' The first spine colour becomes the default. As in the other stages, an empty
                    ' list would make Items(0) raise, and the Catch would log it.
                    ComboBox10.Text = ComboBox10.Items(0)

                Else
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

    End Sub



End Class
