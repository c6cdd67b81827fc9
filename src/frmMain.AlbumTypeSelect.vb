' Rebuilds the album order form's dependent choices each time a product is picked in ComboBox6.
' The handler first blanks the three option groups, the code boxes and the lists. It then runs a
' fixed chain of lookups on ALBUM_DBDataSet tables: size, page count, base paper color, quantity,
' cover, auto-added option, inner paper, inner lamination, album code, binding style, cover ID,
' box, minibook, cover color, template, options, a second quantity pass and spine color. Later
' lookups read the defaults that earlier ones just selected, so the order of the blocks follows
' their dependence. Most filter columns hold comma-wrapped lists in which ',0,' means any value,
' and most blocks log their exceptions to lstInfo and let the rest of the chain run.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO
Imports Dart.PowerTCP.Ftp
Imports System.Net.NetworkInformation
Imports DALNOLOR.ALBUM_DBDataSet

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This runs on every product change, so it rebuilds the form from scratch. It blanks what the
    ''' previous product left behind, then sets the first entry of each rebuilt list as the default
    ''' that later lookups filter on.
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        'コンボボックスの数字や項目名を表示させるものとみなす
        Me.grpOption1.Visible = False
        Me.grpOption2.Visible = False
        Me.grpOption3.Visible = False
        ' Code and name boxes are blanked first. A block whose lookup finds nothing, or whose Try
        ' fails, then leaves them empty instead of showing the previous product's values.
        Me.txt_DATA_ALBUM_AL_HYOU_COL.Text = ""
        Me.txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text = ""
        Me.txt_DATA_ALBUM_AL_HYOU_TEMP.Text = ""
        Me.txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Text = ""
        Me.txt_DATA_ALBUM_AL_HYOU_SECOL.Text = ""
        Me.txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Text = ""
        Me.txt_DATA_ALBUM_AL_BOX.Text = ""
        Me.txt_DATA_ALBUM_AL_BOX_COL.Text = ""

        Me.txt_DATA_ALBUM_AL_BB_STYLE_NM.Text = ""
        Me.txt_DATA_ALBUM_AL_BB_STYLE_code.Text = ""
        Me.txt_DATA_ALBUM_AL_HYOU_ID.Text = ""
        Me.txt_ALBUM_AL_IN_MEN_CODE.Text = ""
        Me.txt_ALBUM_AL_IN_UVMEN_CODE.Text = ""
        Me.txt_ALBUM_AL_BASE_COL_CODE.Text = ""

        'アイテムを一旦消します、最初に一回消しておく
        Me.ComboBox7.Items.Clear()
        ' Most blocks clear their own list again before filling it. Clearing all of them here also
        ' empties the lists of blocks that are skipped or fail for the new product.
        Me.ComboBox8.Items.Clear()
        Me.Hyoushi_nameComboBox.Items.Clear()
        Me.mensituComboBox.Items.Clear()
        Me.ComboBox2.Items.Clear()
        Me.ComboBox9.Items.Clear()
        Me.cmb_DATA_ALBUM_AL_BB_STYLE.Items.Clear()
        Me.Box_nameComboBox.Items.Clear()
        Me.ComboBox11.Items.Clear()

        Me.MinibookComboBox.Items.Clear()
        Me.ComboBox12.Items.Clear()
        ' ComboBox12 is hidden here and again only in the minibook branch with no rows. Nothing in
        ' this handler shows it.
        Me.ComboBox12.Visible = False

        ' AllOpt_Erase runs a second time in the option block below, after the option boxes have
        ' been copied into Old_Chek.
        Call AllOpt_Erase()

        Dim temp1 As String = ComboBox6.Text '品名を取得してます
        ' The commas let the name match as a whole entry of a comma-separated list column. With
        ' product A, LIKE '%,A,%' finds ',A,B,' but not ',AB,'. Size, page, cover, texture,
        ' lamination, base color and variation are wrapped the same way below.
        temp1 = "," + temp1 + ","

        'サイズの入力ボックス

        Try
            If temp1 <> "" Then
                Dim DATA_PAGE() As dbo_CSV_DATA_ALBUM_AL_SIZERow
                ' This pattern has no % wildcards, so it only matches rows whose ALBM_NM is
                ' exactly the wrapped name, not rows that list it among others. The row order
                ' comes from SortPater.
                DATA_PAGE = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZE.Select("ALBM_NM LIKE '" + temp1 + "'", SortPater)
                If DATA_PAGE.Length > 0 Then
                    lbl_ALBUM_AL_SIZE.Visible = True
                    ComboBox7.Visible = True
                    Dim i As Integer = 0
                    Me.ComboBox7.Items.Clear()
                    Dim flgArray As String = ""
                    For i = 0 To DATA_PAGE.Length - 1
                        ' Each SZ_NM is passed through GetSizeName. CheckSameItem drops repeats,
                        ' so several rows giving the same size produce one list entry.
                        flgArray = GetSizeName(DATA_PAGE(i).SZ_NM)
                        If CheckSameItem(ComboBox7, flgArray) = False Then
                            Me.ComboBox7.Items.Add(flgArray)
                        End If
                    Next
                    ' The first entry becomes the default size. The page, cover, paper, code, box,
                    ' minibook and option filters below all depend on it.
                    ComboBox7.Text = ComboBox7.Items(0)
                Else
                    lbl_ALBUM_AL_SIZE.Visible = False
                    Me.ComboBox7.Visible = False
                End If
            Else

            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        ' The size used in the filters is derived from the displayed text by GetSizeCher and then
        ' comma-wrapped like the product name.
        Dim temp2 As String = GetSizeCher(ComboBox7.Text)
        Dim sizename As String = temp2
        sizename = "," + sizename + ","

        '*********************************************************************

        'ページのコンボボックス
        Try
            If temp1 <> "" And sizename <> "" Then
                Dim DATA_PAGE() As dbo_CSV_DATA_ALBUM_AL_PAGERow
                ' A row applies when its ALBM_NM contains the wrapped name and its SZ_NM lists the
                ' size or equals ',0,', which marks rows valid for any size. The same either-or
                ' test recurs in most later filters.
                DATA_PAGE = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGE.Select("ALBM_NM LIKE '%" + temp1 + "%' AND (SZ_NM LIKE '%" + sizename + "%' OR SZ_NM = ',0,')", SortPater)
                If DATA_PAGE.Length > 0 Then
                    Me.ComboBox8.Visible = True
                    lbl_ALBUM_AL_PAGE.Visible = True
                    Dim PageCheck As Boolean = False
                    Dim i As Integer = 0
                    Me.ComboBox8.Items.Clear()
                    Dim TempStr As String = ""
                    Dim DateFlg As Boolean = False
                    Dim DateArr As String() = New String(DATA_PAGE.Length - 1) {}
                    ' Only the first row decides which path runs. Names like '20P' would sort as
                    ' text, putting '100P' before '20P'. So the P is stripped, each name is padded
                    ' to three digits, the list is sorted and the names are rebuilt. For example,
                    ' '20P','100P','8P' become '020','100','008', sort to '008','020','100', and
                    ' are listed as 8P, 20P, 100P. Integer.Parse removes the padding. A name
                    ' holding other characters makes it throw, and the catch logs it.
                    If DATA_PAGE(0).PG_NM.Contains("P") Then
                        For i = 0 To DATA_PAGE.Length - 1
                            TempStr = DATA_PAGE(i).PG_NM

                            TempStr = TempStr.Replace("P", "")
                            TempStr = TempStr.PadLeft(3, "0")
                            DateArr(i) = TempStr
                        Next
                        Array.Sort(DateArr)
                        For i = 0 To DateArr.Length - 1
                            TempStr = Integer.Parse(DateArr(i)) & "P"
                            If CheckSameItem(ComboBox8, TempStr) = False Then Me.ComboBox8.Items.Add(TempStr)
                        Next
                    Else
                        ' Without the P form, page names keep the order given by SortPater, minus
                        ' repeats.
                        For i = 0 To DATA_PAGE.Length - 1
                            If CheckSameItem(ComboBox8, DATA_PAGE(i).PG_NM) = False Then
                                Me.ComboBox8.Items.Add(DATA_PAGE(i).PG_NM)
                            End If

                        Next

                    End If
                    ' OldPage carries the earlier page choice across product changes. It is
                    ' reselected if the new list still offers an item with the same text;
                    ' otherwise the first page is used.
                    If OldPage <> "" Then
                        i = 0

                        For i = 0 To Me.ComboBox8.Items.Count - 1
                            If Me.ComboBox8.Items(i) = OldPage Then
                                PageCheck = True
                                Exit For
                            End If
                        Next

                        If PageCheck Then
                            Me.ComboBox8.Text = OldPage
                        Else
                            Me.ComboBox8.Text = ComboBox8.Items(0)
                        End If
                    Else
                        Me.ComboBox8.Text = ComboBox8.Items(0)
                    End If
                Else
                    Me.ComboBox8.Visible = False
                    lbl_ALBUM_AL_PAGE.Visible = False
                End If
            Else
                Me.ComboBox8.Visible = False
                lbl_ALBUM_AL_PAGE.Visible = False
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        '************************************************
        Dim opText As String = ""
        ' grpOption1 was hidden at the start of this handler, so opText stays empty here. The
        ' CLR_NM test LIKE '%%' then accepts any non-null color name.
        If Me.grpOption1.Visible = True Then
            opText = ComboBox15.Text
        End If
        'ベース用紙色
        Try
            If temp1 <> "" Then
                Dim DATA_PAGE() As dbo_CSV_DATA_ALBUM_AL_BASE_COLRow
                ' Rows come in descending ID order. The highest-ID row therefore supplies the
                ' caption and, being added first, the default base color.
                DATA_PAGE = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COL.Select("ALBM_NM LIKE '%" + temp1 + "%' AND (CLR_NM LIKE '%" + opText + "%' OR CLR_NM  = '0')", "ID DESC")
                If DATA_PAGE.Length > 0 Then
                    lbl_ALBUM_AL_BASE_COL.Visible = True
                    Me.ComboBox2.Visible = True
                    Dim i As Integer = 0
                    Me.ComboBox2.Items.Clear()
                    For i = 0 To DATA_PAGE.Length - 1
                        If CheckSameItem(ComboBox2, DATA_PAGE(i).BS_COL) = False Then
                            Me.ComboBox2.Items.Add(DATA_PAGE(i).BS_COL)
                        End If

                    Next
                    ComboBox2.Text = ComboBox2.Items(0)
                    ' A non-empty Label on the first row renames the caption. Otherwise the
                    ' default caption is written back, because a previous product may have renamed
                    ' it. The later blocks follow the same pattern.
                    If DATA_PAGE(0).Label <> "" Then
                        lbl_ALBUM_AL_BASE_COL.Text = DATA_PAGE(0).Label
                    Else
                        lbl_ALBUM_AL_BASE_COL.Text = "土台紙色"
                    End If
                Else
                    Me.lbl_ALBUM_AL_BASE_COL.Visible = False
                    Me.ComboBox2.Visible = False
                    ' With no rows, the text is emptied as well as the list. temp5, read from
                    ' ComboBox2 for the option filter, then becomes ',,', and only options whose
                    ' DODAISI_COL contains ',,' or equals ',0,' qualify.
                    Me.ComboBox2.Text = ""
                    Me.txt_ALBUM_AL_BASE_COL_CODE.Text = ""
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        '*************************************************************************************

        '数量のテーブル、最大数、最小数を表示する
        Dim temp As String = ComboBox6.Text
        Try
            If temp <> "" Then
                Dim DATA_ORDER() As dbo_CSV_DATA_ALBUM_AL_ORDER_NUMRow
                ' The pattern has no wildcards, so this works as an equality test on the name.
                DATA_ORDER = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUM.Select("ALBM_NM LIKE '" + temp + "'")
                If DATA_ORDER.Length > 0 Then
                    If DATA_ORDER(0).Label <> "" Then
                        lbl_DATA_ALBUM_AL_ORDER_NUM.Text = DATA_ORDER(0).Label
                    Else
                        lbl_DATA_ALBUM_AL_ORDER_NUM.Text = "数量"
                    End If
                    If DATA_ORDER(0).UNIT_NM <> "" Then
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = DATA_ORDER(0).UNIT_NM
                    Else
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = "冊"
                    End If
                    ' TYPE picks the quantity input. Empty shows the ComboBox4 list. '1' shows
                    ' free entry preset to 1. '2' shows free entry preset to 0. '3' hides the
                    ' input and its labels. Any other value changes only the labels here. The
                    ' second pass near the end adjusts these settings again.
                    If DATA_ORDER(0).TYPE = "" Then
                        ComboBox4.Visible = True
                        TextBox13.Visible = False
                        lbl_DATA_ALBUM_AL_ORDER_NUM.Visible = True
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Visible = True

                    ElseIf DATA_ORDER(0).TYPE = "1" Then
                        ComboBox4.Visible = False
                        TextBox13.Visible = True
                        TextBox13.Text = "1"
                        lbl_DATA_ALBUM_AL_ORDER_NUM.Visible = True
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Visible = True
                    ElseIf DATA_ORDER(0).TYPE = "2" Then
                        ComboBox4.Visible = False
                        TextBox13.Visible = True
                        TextBox13.Text = "0"
                        lbl_DATA_ALBUM_AL_ORDER_NUM.Visible = True
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Visible = True
                    ElseIf DATA_ORDER(0).TYPE = "3" Then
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
            'まず表紙の設定をしてください
            '次表紙のアイテムを追加してください
            '数値を初期化します
            If temp1 <> "" And sizename <> "" Then
                Dim DATA_PAGE() As dbo_CSV_DATA_ALBUM_AL_HYOURow
                ' Covers use the same name and size tests as pages. The cover list order comes
                ' from SortPater.
                DATA_PAGE = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU.Select("ALBM_NM LIKE '%" + temp1 + "%' AND (SZ_NM LIKE '%" + sizename + "%' OR SZ_NM = ',0,')", SortPater)
                If DATA_PAGE.Length > 0 Then
                    Me.lbl_DATA_ALBUM_AL_HYOU.Visible = True

                    Me.Hyoushi_nameComboBox.Visible = True

                    Dim i As Integer = 0
                    Me.Hyoushi_nameComboBox.Items.Clear()
                    For i = 0 To DATA_PAGE.Length - 1
                        If CheckSameItem(Hyoushi_nameComboBox, DATA_PAGE(i).CVR_NM) = False Then

                            Me.Hyoushi_nameComboBox.Items.Add(DATA_PAGE(i).CVR_NM)
                        End If

                    Next

                    If DATA_PAGE(0).Label <> "" Then
                        lbl_DATA_ALBUM_AL_HYOU.Text = DATA_PAGE(0).Label
                    Else
                        lbl_DATA_ALBUM_AL_HYOU.Text = "表紙"
                    End If

                    ' The first cover becomes the default. HyouShi is built from it, and the inner
                    ' paper, lamination, album code, option, color and '!' exclusion checks all
                    ' depend on it.
                    Dim TempInt As String = Hyoushi_nameComboBox.Items(0)
                    Me.Hyoushi_nameComboBox.Text = TempInt
                Else

                    Me.Hyoushi_nameComboBox.Visible = False
                    Me.lbl_DATA_ALBUM_AL_HYOU.Visible = False
                    Me.Hyoushi_nameComboBox.Items.Clear()
                End If

            Else
                Me.Hyoushi_nameComboBox.Visible = False
                Me.lbl_DATA_ALBUM_AL_HYOU.Visible = False
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try
        Dim HyouInt As String = ComboBox8.Text
        HyouInt = "," + HyouInt + ","
        Dim HyouShi As String = Hyoushi_nameComboBox.Text
        ' HyouShi is the comma-wrapped cover. HyouInt, above, is the comma-wrapped page choice.
        HyouShi = "," + HyouShi + ","
        Try
            If temp1 <> "" Then
                Dim DATA_PAGE() As dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDRow
                ' Here the size must appear in SZ_NM, with no ',0,' alternative, and no sort order
                ' is given. The first match supplies the auto-added option's name and code; with
                ' no match both boxes are cleared.
                DATA_PAGE = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.Select("ALBM_NM LIKE '%" + temp1 + "%' AND SZ_NM LIKE '%" + sizename + "%' AND CVR_NM LIKE '%" + HyouShi + "%'")
                If DATA_PAGE.Length > 0 Then
                    Me.txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Text = DATA_PAGE(0).ADD_OPTN_NM
                    Me.txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.Text = DATA_PAGE(0).OPTION_CD
                Else
                    Me.txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Text = ""
                    Me.txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.Text = ""
                End If
            End If


        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try
        '中面
        Try
            If temp1 <> "" And sizename <> "" Then
                Dim DATA_PAGE() As dbo_CSV_DATA_ALBUM_AL_IN_MENRow
                ' ALBM_NM has no wildcards, so it must equal the wrapped name. CVR_NM may hold
                ' negated entries such as ',!X,'. Rows containing '!' are fetched whatever the
                ' cover is, and the loop filters them.
                DATA_PAGE = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MEN.Select("ALBM_NM LIKE '" + temp1 + "' AND " &
                                "(SZ_NM LIKE '%" + sizename + "%' OR SZ_NM = ',0,') AND " &
                                "(CVR_NM LIKE '%" + HyouShi + "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%')", "ID DESC")
                If DATA_PAGE.Length > 0 Then
                    Me.mensituComboBox.Visible = True
                    Me.lbl_ALBUM_AL_IN_MEN.Visible = True

                    Dim i As Integer = 0
                    Me.mensituComboBox.Items.Clear()
                    Dim flg As String = ""
                    Dim strCver As String
                    For i = 0 To DATA_PAGE.Length - 1
                        strCver = DATA_PAGE(i).CVR_NM
                        ' A row is skipped when its CVR_NM lists the current cover after '!'. For
                        ' cover Y, a row with CVR_NM ',!Y,' is dropped, while cover Z keeps the
                        ' same row because it passed the '%!%' test. A repeated texture keeps its
                        ' first appearance, which under ID DESC is the highest ID.
                        If CheckSameItem(mensituComboBox, DATA_PAGE(i).TXTR_NM) = False _
                            AndAlso strCver.Contains(",!" & Hyoushi_nameComboBox.Text & ",") = False Then
                            Me.mensituComboBox.Items.Add(DATA_PAGE(i).TXTR_NM)

                        End If

                    Next
                    If DATA_PAGE(0).Label <> "" Then
                        lbl_ALBUM_AL_IN_MEN.Text = DATA_PAGE(0).Label
                    Else
                        lbl_ALBUM_AL_IN_MEN.Text = "中面質"
                    End If
                    ' If every fetched row was excluded, the list is empty and reading Items(0)
                    ' throws. lstInfo records the error, and the later blocks still run with
                    ' whatever text the box holds.
                    mensituComboBox.Text = mensituComboBox.Items(0)

                Else
                    Me.mensituComboBox.Visible = False
                    Me.lbl_ALBUM_AL_IN_MEN.Visible = False
                    Me.txt_ALBUM_AL_IN_MEN_CODE.Text = ""
                End If
            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        Dim strMen As String = mensituComboBox.Text
        ' strMen is the comma-wrapped inner paper. The lamination, album code and binding style
        ' lookups filter on it.
        strMen = "," + strMen + ","
        '中表紙のテーブル
        Try
            If temp1 <> "" And sizename <> "" Then
                Dim DATA_PAGE() As dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow
                ' Lamination rows must match the product exactly, the size, the chosen texture and
                ' the cover, each with its ',0,' alternative. The '!' rows are filtered in the
                ' loop the same way as for inner paper.
                DATA_PAGE = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN.Select("ALBM_NM LIKE '" + temp1 + "' AND " &
                                "(SZ_NM LIKE '%" + sizename + "%' OR SZ_NM = ',0,') AND " &
                                "(TXTR_NM LIKE '%" + strMen + "%' OR TXTR_NM =',0,') AND " &
                                "(CVR_NM LIKE '%" + HyouShi + "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%')", SortPater)
                If DATA_PAGE.Length > 0 Then
                    Me.ComboBox9.Visible = True
                    Me.lbl_ALBUM_AL_IN_UVMEN.Visible = True
                    Dim i As Integer = 0
                    Me.ComboBox9.Items.Clear()
                    Dim flg As String = ""
                    Dim strCver As String
                    For i = 0 To DATA_PAGE.Length - 1
                        strCver = DATA_PAGE(i).CVR_NM
                        If CheckSameItem(ComboBox9, DATA_PAGE(i).LMNT_NM) = False _
                            AndAlso strCver.Contains(",!" & Hyoushi_nameComboBox.Text & ",") = False Then
                            Me.ComboBox9.Items.Add(DATA_PAGE(i).LMNT_NM)
                        End If
                    Next
                    If DATA_PAGE(0).Label <> "" Then
                        lbl_ALBUM_AL_IN_UVMEN.Text = DATA_PAGE(0).Label
                    Else
                        lbl_ALBUM_AL_IN_UVMEN.Text = "中ページラミネート"
                    End If
                    ' The lamination code comes from a second query on the chosen LMNT_NM. It
                    ' repeats the name, size and texture tests but has no cover test, so the first
                    ' row in SortPater order for that lamination supplies OPTION_CD.
                    Me.ComboBox9.Text = Me.ComboBox9.Items(0)
                    Try
                        If temp1 <> "" Then
                            Dim DATA_PAGE2() As dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow
                            DATA_PAGE2 = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN.Select("ALBM_NM LIKE '" + temp1 + "' AND " &
                                            "(SZ_NM LIKE '%" + sizename + "%' OR SZ_NM = ',0,') AND " &
                                            "(TXTR_NM LIKE '%" + strMen + "%'OR TXTR_NM = ',0,') AND LMNT_NM = '" + ComboBox9.Text + "'", SortPater)
                            If DATA_PAGE2.Length > 0 Then
                                Me.txt_ALBUM_AL_IN_UVMEN_CODE.Text = DATA_PAGE2(0).OPTION_CD
                            Else
                                Me.txt_ALBUM_AL_IN_UVMEN_CODE.Text = ""
                            End If
                        End If

                    Catch ex As Exception
                        lstInfo.Items.Add(ex.Message)
                    End Try
                Else
                    Me.ComboBox9.Visible = False
                    Me.lbl_ALBUM_AL_IN_UVMEN.Visible = False
                    Me.txt_ALBUM_AL_IN_UVMEN_CODE.Text = ""
                End If

            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        Dim strWEB As String = ComboBox9.Text
        ' strWEB is the comma-wrapped lamination. The album code and minibook filters use it.
        strWEB = "," + strWEB + ","

        Try

            If temp1 <> "" And sizename <> "" Then
                Dim DATA_PAGE() As dbo_CSV_DATA_ALBUM_AL_ALBUM_CODERow
                ' ALBM_NM is compared with '=' to the wrapped name. Size, page, texture,
                ' lamination and cover must each be listed or be ',0,'. The first match fills both
                ' the album code and RPRNT_CD; with none, both are cleared.
                DATA_PAGE = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.Select("ALBM_NM = '" + temp1 + "' AND " &
                                                                                       "(ALBM_SZ LIKE '%" + sizename + "%' OR ALBM_SZ = ',0,') AND " &
                                                                                       "(PG_NM LIKE '%" + HyouInt + "%' OR PG_NM = ',0,') AND " &
                                                                                       "(TXTR_NM LIKE '%" + strMen + "%' OR TXTR_NM = ',0,') AND " &
                                                                                       "(LMNT_NM LIKE '%" + strWEB + "%' OR LMNT_NM = ',0,') AND " &
                                                                                       "(CVR_NM LIKE '%" + HyouShi + "%' OR CVR_NM = ',0,')")
                If DATA_PAGE.Length > 0 Then
                    Me.DATA_ALBUM_AL_ALBUM_CODE.Text = DATA_PAGE(0).ALBM_CD
                    Me.DATA_ALBUM_AL_ALBUM_CODE_2.Text = DATA_PAGE(0).RPRNT_CD
                Else
                    Me.DATA_ALBUM_AL_ALBUM_CODE.Text = ""
                    Me.DATA_ALBUM_AL_ALBUM_CODE_2.Text = ""
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try
        'オプト
        Dim strAlbumOP As String = ""

        ' Adds one AND clause for each of option slots 0 to 11 that holds a name. With A and B, it
        ' appends ' AND (ALBM_OPTION_NM LIKE '%,A,%' OR ALBM_OPTION_NM =',0,')' and the same
        ' clause for B. Errors while reading a slot are swallowed and not logged.
        For loop_i = 0 To 11
            Dim strOp As String = "" '動的オプションの値
            '動的オプションのチェック部分です
            Dim Spacefg As Integer = 0

            Try
                If optNameTxt(loop_i).Text <> "" Then
                    strOp = optNameTxt(loop_i).Text
                    strOp = "," + strOp + ","
                    strAlbumOP = strAlbumOP + " AND (ALBM_OPTION_NM LIKE '%" + strOp + "%' OR ALBM_OPTION_NM =',0,')"

                End If
            Catch ex As Exception
            End Try

        Next
        If strAlbumOP = "" Then
            ' When no option is named, the clause requires ALBM_OPTION_NM to be exactly '0'.
            strAlbumOP = " AND ALBM_OPTION_NM = '0'"
        End If
        'BBスタイル
        Try

            If temp1 <> "" And sizename <> "" Then
                Dim DATA_PAGE() As dbo_CSV_DATA_ALBUM_AL_BB_STYLERow
                ' The LMNT_NM column is tested against the texture value strMen. The option clause
                ' is appended after the last parenthesis, so every named option must be matched or
                ' be ',0,' in the row.
                DATA_PAGE = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLE.Select("ALBM_NM LIKE '" + temp1 + "' AND " &
                                                                                     "(ALBM_SZ LIKE '%" + sizename + "%' OR ALBM_SZ = ',0,') AND " &
                                                                                     "(LMNT_NM LIKE '%" + strMen + "%' OR LMNT_NM =',0,') " & strAlbumOP, "ID DESC")
                If DATA_PAGE.Length > 0 Then
                    Me.cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                    Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                    Dim i As Integer = 0
                    Me.cmb_DATA_ALBUM_AL_BB_STYLE.Items.Clear()
                    Dim Tempfla As String = ""

                    For i = 0 To DATA_PAGE.Length - 1
                        If CheckSameItem(cmb_DATA_ALBUM_AL_BB_STYLE, DATA_PAGE(i).STYLE_NM) = False Then

                            Me.cmb_DATA_ALBUM_AL_BB_STYLE.Items.Add(DATA_PAGE(i).STYLE_NM)

                        End If

                    Next
                    If DATA_PAGE(0).Label <> "" Then
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = DATA_PAGE(0).Label
                    Else
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = "製本スタイル"
                    End If
                    ' Rows come in descending ID order, so the highest-ID style is the default and
                    ' supplies the caption.
                    cmb_DATA_ALBUM_AL_BB_STYLE.Text = cmb_DATA_ALBUM_AL_BB_STYLE.Items(0)
                Else
                    Me.cmb_DATA_ALBUM_AL_BB_STYLE.Visible = False
                    Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = False
                    Me.txt_DATA_ALBUM_AL_BB_STYLE_code.Text = ""
                End If
            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        'ALBUM_AL_HYOU_ID
        Dim temp4 As String = ""

        Try

            ' txt_DATA_ALBUM_AL_HYOU is not set by this method, so the lookup uses whatever code
            ' the box already holds. OPTION_CD must equal that comma-wrapped code exactly, and
            ' CVR_NM must list the cover. When the box is empty, the cover ID keeps the blank set
            ' at the top.
            If temp1 <> "" And txt_DATA_ALBUM_AL_HYOU.Text <> "" Then
                temp4 = txt_DATA_ALBUM_AL_HYOU.Text
                temp4 = "," + temp4 + ","
                Dim DATA_PAGE() As dbo_CSV_DATA_ALBUM_AL_HYOU_IDRow
                DATA_PAGE = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_ID.Select("OPTION_CD = '" + temp4 + "' AND CVR_NM LIKE '%" + HyouShi + "%'")
                If DATA_PAGE.Length > 0 Then
                    Me.txt_DATA_ALBUM_AL_HYOU_ID.Text = DATA_PAGE(0).CVR_ID

                Else

                    Me.txt_DATA_ALBUM_AL_HYOU_ID.Text = ""
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        'ボックス名の入力ボックス

        Try
            If temp1 <> "" And sizename <> "" Then
                Dim DATA_PAGE() As dbo_CSV_DATA_ALBUM_AL_BOXRow
                ' Boxes are read in ascending ID order, so the lowest-ID row is checked first and
                ' gives the default box.
                DATA_PAGE = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX.Select("ALBM_NM LIKE '%" + temp1 + "%' AND (ALBM_SZ LIKE '%" + sizename + "%' OR ALBM_SZ = ',0,')", "ID ASC")
                If DATA_PAGE.Length > 0 Then
                    Me.GroupBox2.Visible = True
                    Dim i As Integer = 0
                    Me.Box_nameComboBox.Items.Clear()
                    Dim flgArray As String = ""
                    ' Here i is still 0, so only the first row decides whether the list is built.
                    ' If that row's BOX_NM is blank, nothing is added even when later rows have
                    ' names, and the count check below hides GroupBox2.
                    If DATA_PAGE(i).BOX_NM <> "" Then

                        For i = 0 To DATA_PAGE.Length - 1
                            If CheckSameItem(Box_nameComboBox, DATA_PAGE(i).BOX_NM) = False Then
                                Me.Box_nameComboBox.Items.Add(DATA_PAGE(i).BOX_NM)
                            End If
                        Next
                        Me.Box_nameComboBox.Text = Me.Box_nameComboBox.Items(0)
                    End If

                    If Me.Box_nameComboBox.Items.Count = 0 Then
                        Me.Box_nameComboBox.Items.Clear()
                        Me.GroupBox2.Visible = False
                    End If

                Else
                    Me.Box_nameComboBox.Items.Clear()
                    Me.GroupBox2.Visible = False
                End If
            Else

            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try
        'ミニブック
        Try

            If temp1 <> "" And sizename <> "" Then
                Dim DATA_PAGE() As dbo_CSV_DATA_ALBUM_AL_MINIRow
                ' Minibooks filter on the page through HyouInt and on the lamination through
                ' strWEB, matched against the IN_UVMEN_NM column. Each test also accepts ',0,'.
                DATA_PAGE = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI.Select("ALBM_NM LIKE '%" + temp1 + "%' AND " &
                                                                                "(ALBM_SZ LIKE '%" + sizename + "%' OR ALBM_SZ = ',0,') AND " &
                                                                                "(PG_NM LIKE '%" + HyouInt + "%'  OR PG_NM = ',0,') AND " &
                                                                                "(IN_UVMEN_NM LIKE '%" + strWEB + "%' OR IN_UVMEN_NM = ',0,')", "ID ASC")
                If DATA_PAGE.Length > 0 Then
                    Me.GroupBox4.Visible = True
                    Dim i As Integer = 0
                    Me.MinibookComboBox.Items.Clear()
                    For i = 0 To DATA_PAGE.Length - 1


                        If CheckSameItem(MinibookComboBox, DATA_PAGE(i).MNBK_NM) = False Then
                            Me.MinibookComboBox.Items.Add(DATA_PAGE(i).MNBK_NM)

                        End If
                    Next
                    Me.MinibookComboBox.Text = Me.MinibookComboBox.Items(0)

                Else
                    Me.GroupBox4.Visible = False
                    Me.MinibookComboBox.Items.Clear()
                    Me.ComboBox12.Visible = False
                End If

            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try


        Try

            If temp1 <> "" And sizename <> "" And HyouShi <> "" Then
                Dim DATA_PAGE() As dbo_CSV_DATA_ALBUM_AL_HYOU_COLRow
                ' Unlike the earlier blocks, ALBM_NM may also be ',0,' here, so a cover color row
                ' can apply to every product. It must still match the size and the default cover.
                DATA_PAGE = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COL.Select("(ALBM_NM LIKE '%" + temp1 + "%' OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" + sizename + "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" + HyouShi + "%' OR CVR_NM = ',0,')", "ID DESC")

                If DATA_PAGE.Length > 0 Then
                    ' grpOption1 becomes visible only here, after the base color step has already
                    ' read it as hidden.
                    Me.grpOption1.Visible = True
                    Dim i As Integer = 0
                    Me.ComboBox15.Items.Clear()
                    For i = 0 To DATA_PAGE.Length - 1
                        If CheckSameItem(ComboBox15, DATA_PAGE(i).CLR_NM) = False Then
                            Me.ComboBox15.Items.Add(DATA_PAGE(i).CLR_NM)
                        End If

                    Next
                    If DATA_PAGE(0).Label <> "" Then
                        grpOption1.Text = DATA_PAGE(0).Label
                    Else
                        grpOption1.Text = "テンプレート"
                    End If
                    ComboBox15.Text = ComboBox15.Items(0)

                Else
                    ' Products without cover colors get their name and code boxes blanked and the
                    ' default caption back before the group is hidden.
                    Me.txt_DATA_ALBUM_AL_HYOU_COL.Text = ""
                    Me.txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text = ""
                    grpOption1.Text = "テンプレート"
                    Me.ComboBox15.Items.Clear()
                    Me.grpOption1.Visible = False
                End If

            Else
                Me.ComboBox15.Items.Clear()
                Me.grpOption1.Visible = False
            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        Try

            If temp1 <> "" And sizename <> "" Then

                Dim DATA_PAGE() As dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow
                ' Template rows use the same product, size and cover tests as cover colors. The
                ' first template chosen here drives the spine color filter at the end.
                DATA_PAGE = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.Select("(ALBM_NM LIKE '%" + temp1 + "%' OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" + sizename + "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" + HyouShi + "%' OR CVR_NM = ',0,')", "ID DESC")
                If DATA_PAGE.Length > 0 Then
                    Me.grpOption2.Visible = True
                    Dim i As Integer = 0

                    Me.ComboBox1.Items.Clear()
                    For i = 0 To DATA_PAGE.Length - 1

                        If CheckSameItem(ComboBox1, DATA_PAGE(i).TMP_NM) = False Then
                            Me.ComboBox1.Items.Add(DATA_PAGE(i).TMP_NM)
                        End If

                    Next
                    If DATA_PAGE(0).Label <> "" Then
                        grpOption2.Text = DATA_PAGE(0).Label

                    Else
                        grpOption2.Text = "バリエーション"
                    End If
                    ComboBox1.Text = ComboBox1.Items(0)
                Else
                    Me.txt_DATA_ALBUM_AL_HYOU_TEMP.Text = ""
                    Me.txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Text = ""
                    grpOption2.Text = "バリエーション"

                    Me.ComboBox1.Items.Clear()
                    Me.grpOption2.Visible = False
                End If
            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        Dim temp5 As String = ComboBox2.Text
        ' temp5 is the comma-wrapped base color. It is matched against DODAISI_COL in the option
        ' filter.
        temp5 = "," + temp5 + ","


        Try
            If temp1 <> "" And sizename <> "" Then
                Dim DATA_PAGE() As dbo_CSV_DATA_ALBUM_AL_OPTRow
                ' The cover test again admits '!' rows, which the loop filters. Rows come in
                ' ascending ID order, and that order sets the order of the option checkboxes.
                Dim STRSELECT As String = "(ALBM_NM LIKE '%" + temp1 + "%' OR ALBM_NM = ',0,') AND " &
                          "(ALBM_SZ LIKE '%" + sizename + "%' OR ALBM_SZ = ',0,') AND " &
                          "(PG_NM LIKE '%" + HyouInt + "%' OR PG_NM = ',0,') AND " &
                          "(CVR_NM LIKE '%" + HyouShi + "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%') AND " &
                          "(LMNT_NM LIKE '%" + strWEB + "%' OR LMNT_NM = ',0,') AND " &
                          "(DODAISI_COL LIKE '%" + temp5 + "%' OR DODAISI_COL = ',0,')"

                DATA_PAGE = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select(STRSELECT, "ID ASC")
                If DATA_PAGE.Length > 0 Then
                    ' ReDim without Preserve starts Old_Chek empty on each run. Slots whose name
                    ' and code are both filled are copied into it, packed from index 0, so the
                    ' user's choices outlive AllOpt_Erase.
                    ReDim Old_Chek(12)
                    Dim j As Integer = 0
                    For o_j = 0 To 11
                        '前の選択肢を選んだものを把握しておきたい
                        If Me.optNameTxt(o_j).Text <> "" And Me.optCodeTxt(o_j).Text <> "" Then
                            Old_Chek(j).t_name = Me.optNameTxt(o_j).Text
                            Old_Chek(j).t_code = Me.optCodeTxt(o_j).Text
                            j = j + 1
                        End If
                    Next

                    'オールイレース関数を実行すると今までのオプトが消える、良いことだが制御しないと
                    Call AllOpt_Erase()

                    'オールイレース関数を実行するとopt_i=0からになるので次のOLD_CHECKの番号に正しくいれるカウンター
                    Dim Ent_n As Integer = 0
                    ' counter is the next free checkbox slot. Slots fill from 0 in the order
                    ' options are accepted, not by row index.
                    Dim counter As Integer = 0
                    For opt_i = 0 To DATA_PAGE.Length - 1
                        If DATA_PAGE(opt_i).ALBM_OPTION_NM <> "" Then
                            Dim cver01 As String = DATA_PAGE(opt_i).CVR_NM
                            Dim f As Integer = 0
                            Dim onaji As Boolean = False
                            ' Only visible checkboxes are compared, so an option name already
                            ' shown for an earlier row is not added twice.
                            For f = 0 To 11
                                If optCheck(f).Visible Then
                                    If optCheck(f).Text = DATA_PAGE(opt_i).ALBM_OPTION_NM Then
                                        onaji = True
                                        Exit For
                                    End If
                                End If
                            Next
                            '同じじゃないなら追加する
                            If onaji = False AndAlso cver01.Contains(",!" & Hyoushi_nameComboBox.Text & ",") = False Then
                                ' A checkbox is added only when the name is new and the row's
                                ' CVR_NM does not list the current cover after '!'.
                                optCheck(counter).Visible = True
                                optCheck(counter).Text = DATA_PAGE(opt_i).ALBM_OPTION_NM
                                counter = counter + 1
                            End If


                            ' After each row, the last filled slot is checked against the saved
                            ' choices. On a name match it is checked again and its name and code
                            ' boxes are refilled. For example, with A/c1 and B/c2 saved and new
                            ' rows giving B then C: slot 0 shows B, is checked and gets c2, while
                            ' slot 1 shows C unchecked. The scan also runs when a row added
                            ' nothing, matching the same slot again.
                            Dim ko = 0
                            For ko = 0 To 11
                                Dim temp_name = "", temp_code = ""
                                temp_name = Old_Chek(ko).t_name
                                temp_code = Old_Chek(ko).t_code
                                If temp_name <> "" Then
                                    If counter > 0 AndAlso optCheck(counter - 1).Text = temp_name Then
                                        optCheck(counter - 1).Checked = True
                                        optNameTxt(counter - 1).Text = temp_name
                                        optCodeTxt(counter - 1).Text = temp_code
                                        Exit For
                                    End If
                                End If
                            Next

                        End If
                    Next

                End If


            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try
        '数量のテーブル、最大数、最小数を表示する
        Try
            ' This second pass over the quantity table runs after the first, so its settings are
            ' the ones left on screen. Empty TYPE shows ComboBox4 and hides TextBox13. "2" shows
            ' TextBox13. "1" and "3" keep the first pass's settings. Any other value falls back to
            ' ComboBox4. Labels hidden for "3" by the first pass are not shown again here. With no
            ' matching row, the defaults 数量 and 冊 are restored.
            If temp <> "" Then
                ' This pass compares ALBM_NM with '=' to the bare name.
                Dim SELECTST As String = "ALBM_NM = '" + temp + "'"
                Dim DATA_ORDER() As dbo_CSV_DATA_ALBUM_AL_ORDER_NUMRow

                DATA_ORDER = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUM.Select(SELECTST)
                If DATA_ORDER.Length > 0 Then

                    If DATA_ORDER(0).TYPE = "" Then
                        ComboBox4.Visible = True
                        TextBox13.Text = "0"
                        TextBox13.Visible = False

                    ElseIf DATA_ORDER(0).TYPE = "2" Then
                        ComboBox4.Visible = False
                        TextBox13.Text = "0"
                        TextBox13.Visible = True
                    ElseIf DATA_ORDER(0).TYPE <> "1" AndAlso DATA_ORDER(0).TYPE <> "3" Then
                        ComboBox4.Visible = True
                        TextBox13.Text = "0"
                        TextBox13.Visible = False
                    End If
                    ' With a Label, the unit is first reset to 冊 and then replaced by UNIT_NM when
                    ' that is set. With or without a label, an empty UNIT_NM leaves 冊.
                    If DATA_ORDER(0).Label <> "" Then
                        lbl_DATA_ALBUM_AL_ORDER_NUM.Text = DATA_ORDER(0).Label
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = "冊"
                    Else
                        lbl_DATA_ALBUM_AL_ORDER_NUM.Text = "数量"
                    End If
                    If DATA_ORDER(0).UNIT_NM <> "" Then
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = DATA_ORDER(0).UNIT_NM
                    Else
                        lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = "冊"
                    End If
                Else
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

        Dim temp3 As String = ComboBox1.Text
        ' temp3 is the comma-wrapped template (variation) chosen in ComboBox1 above. This is why
        ' the spine color step must run after the template block.
        temp3 = "," + temp3 + ","


        'バリエーションを変えるときに書き換える部分
        Try
            If temp1 <> "" And sizename <> "" Then
                Dim DATA_PAGE() As dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow
                ' Spine colors must match the product or ',0,', the size, the cover and the
                ' template, each also accepting ',0,'. Rows come in descending ID order, so the
                ' highest-ID row gives the caption and the default color.
                DATA_PAGE = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.Select("(ALBM_NM LIKE '%" + temp1 + "%' OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" + sizename + "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" + HyouShi + "%' OR CVR_NM = ',0,') AND (TMP_NM LIKE '%" + temp3 + "%' OR TMP_NM = ',0,')", "ID DESC")
                If DATA_PAGE.Length > 0 Then
                    Me.grpOption3.Visible = True
                    Dim i As Integer = 0

                    Me.ComboBox10.Items.Clear()
                    For i = 0 To DATA_PAGE.Length - 1


                        If CheckSameItem(ComboBox10, DATA_PAGE(i).BK_CLR_NM) = False Then
                            Me.ComboBox10.Items.Add(DATA_PAGE(i).BK_CLR_NM)

                        End If

                    Next
                    If DATA_PAGE(0).Label <> "" Then
                        grpOption3.Text = DATA_PAGE(0).Label

                    Else
                        grpOption3.Text = "背表紙色"
                    End If
                    ComboBox10.Text = ComboBox10.Items(0)

                Else
                    Me.txt_DATA_ALBUM_AL_HYOU_SECOL.Text = ""
                    Me.txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Text = ""

                    grpOption3.Text = "背表紙色"
                    Me.ComboBox10.Items.Clear()
                    Me.grpOption3.Visible = False
                End If
            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try


    End Sub
End Class
