' Refreshes the album order screen whenever the cover name text changes, by filtering in-memory
' tables of the typed dataset rather than querying a database. The album, size, cover and other
' selections are wrapped in commas and matched against comma-separated list columns with
' DataTable.Select LIKE filters, where a column holding ',0,' matches any value. Each section runs
' in its own Try block, so a failure is logged to lstInfo and the later sections still run. Later
' sections read controls filled by earlier ones: the ID lookup uses the cover option code, and the
' option list uses the variation just picked.
Imports System.Data.OleDb

Partial Public Class frmMain

    ''' <summary>
    ''' Runs on every edit of the cover name, including each keystroke, so every lookup below is
    ''' repeated with the partial text until it matches a row.
    ''' </summary>
    Private Sub Hyoushi_nameComboBox_TextChanged(ByVal sender As System.Object, _
 ByVal e As System.EventArgs) Handles Hyoushi_nameComboBox.TextChanged


        'アルバム台帳データセット    
        Dim daConA As OleDb.OleDbDataAdapter
        Dim dtConA As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDDataTable
        Dim drConA() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDRow
        Dim dtOptionA As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTDataTable
        Dim drOptionA() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow

        Dim daIDA As OleDb.OleDbDataAdapter
        Dim dtIDA As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_IDDataTable
        Dim drIDA() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_IDRow

        Dim daCoverA As OleDb.OleDbDataAdapter
        Dim dtCoverA As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOUDataTable
        Dim drCoverA() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOURow


        Dim daAlbumA As OleDb.OleDbDataAdapter
        Dim dtAlbumA As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEDataTable
        Dim drAlbumA() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODERow

        Dim dtBoxA As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOXDataTable
        Dim drBoxA() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOXRow

        Dim dtMiniA As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIDataTable
        Dim drMiniA() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow

        Dim dtSecolA As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COLDataTable
        Dim drSecolA() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COLRow

        Dim dtTempA As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPDataTable
        Dim drTempA() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow

        ' The box, minibook and related lists are cleared first so that choices valid for the
        ' previous cover do not stay selectable when no rows match the new one.
        Box_nameComboBox.Items.Clear()
        ComboBox11.Items.Clear()
        MinibookComboBox.Items.Clear()
        ComboBox12.Items.Clear()

        txt_DATA_ALBUM_AL_HYOU_SECOL.Text = ""
        txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Text = ""

        grpOption3.Visible = False
        ComboBox10.Items.Clear()

        CheckBox_Visible_Off()

        Dim ALBUM_Code As String
        ALBUM_Code = ComboBox6.Text

        ' Wrapping the value in commas lets a LIKE '%,x,%' filter match whole list entries only.
        ' For example, album 12 becomes ',12,', which matches ALBM_NM ',11,12,13,' but not
        ' ',120,'.
        ALBUM_Code = "," & ALBUM_Code & ","

        Dim i, j As Integer
        Dim Title As String
        Dim Size_Cher As String
        Dim ID As String
        Dim Mensitu As String 'マスターコード
        Dim Midasi As String 'マスターコード
        Dim Tokusyu As String 'マスターコード
        Dim Hyusi_NM As String
        Dim Auto_OPT As String
        Dim Auto_ADD As String
        Dim AL_Al As String

        ' The size text is mapped through GetSizeCher and then comma-wrapped in the same way, so
        ' it can be compared with the SZ_NM and ALBM_SZ lists.
        Size_Cher = GetSizeCher(ComboBox7.Text)

        Size_Cher = "," & Size_Cher & ","

        Hyusi_NM = Hyoushi_nameComboBox.Text
        Hyusi_NM = "," & Hyusi_NM & ","
        '-------表紙-------
        Try
            ' Only here is CVR_NM compared for equality with the raw cover text; the later
            ' sections match the comma-wrapped name inside a list. SZ_NM = ',0,' lets a row apply
            ' to every size.
            If Not ALBUM_Code = "" Then
                'アルバム情報データテーブルから表紙・アルバムコード取得
                drCoverA = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU.Select("ALBM_NM LIKE '%" & ALBUM_Code & "%'" & _
                    " AND (SZ_NM LIKE '%" & Size_Cher & "%'" & _
                    " OR SZ_NM = ',0,') AND CVR_NM = '" & Hyoushi_nameComboBox.Text & "'")

                ' When several rows match, only the first one's option code is used. That code
                ' feeds the ID lookup below.
                If 0 < drCoverA.Length Then
                    txt_DATA_ALBUM_AL_HYOU.Text = drCoverA(0).OPTION_CD
                Else
                    txt_DATA_ALBUM_AL_HYOU.Text = ""
                End If
            End If
        Catch Exp As System.Exception
            lstInfo.Items.Add(Exp.Message)
        End Try

        '-------表紙　自動追加-------
        Try
            If Not ALBUM_Code = "" Then
                'アルバム情報データテーブルから表紙・アルバムコード取得
                drConA = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.Select("ALBM_NM LIKE '%" & ALBUM_Code & "%'" & _
                    " AND SZ_NM LIKE '%" & Size_Cher & "%'" _
                    & " AND CVR_NM LIKE '%" & Hyusi_NM & "%'")

                If 0 < drConA.Length Then
                    txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Text = drConA(0).ADD_OPTN_NM
                    txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.Text = drConA(0).OPTION_CD
                Else
                    txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Text = ""
                    txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.Text = ""
                End If
            End If
        Catch Exp As System.Exception
            lstInfo.Items.Add(Exp.Message)
        End Try

        '表紙のIDを取得
        ID = ""
        Try
            ' This lookup needs the cover option code found above. When there is none, the ID box
            ' is cleared.
            If Not ALBUM_Code = "" And Not txt_DATA_ALBUM_AL_HYOU.Text = "" Then
                ID = txt_DATA_ALBUM_AL_HYOU.Text
                ' OPTION_CD is compared with '=', so the stored value must be exactly the
                ' comma-wrapped code, for example ',A1,', not a longer list.
                ID = "," & ID & ","

                drIDA = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_ID.Select("OPTION_CD = '" & ID & "'" & _
                    " AND CVR_NM LIKE '%" & Hyusi_NM & "%'")

                If 0 < drIDA.Length Then
                    txt_DATA_ALBUM_AL_HYOU_ID.Text = drIDA(0).CVR_ID
                Else
                    txt_DATA_ALBUM_AL_HYOU_ID.Text = ""
                End If
            Else
                txt_DATA_ALBUM_AL_HYOU_ID.Text = ""
            End If
        Catch Exp As System.Exception
            lstInfo.Items.Add(Exp.Message)
        End Try


        ' Texture, heading and special page selections are comma-wrapped like the other keys so
        ' they can be matched against their list columns below.
        Mensitu = mensituComboBox.Text
        Mensitu = "," & Mensitu & ","
        Midasi = ComboBox9.Text
        Midasi = "," & Midasi & ","
        Tokusyu = ComboBox8.Text
        Tokusyu = "," & Tokusyu & ","
        'アルバムコードを取得
        Try
            If Not ALBUM_Code = "" And Not Size_Cher = "" Then
                ' ALBM_NM uses LIKE without '%', which behaves as an exact match on the
                ' comma-wrapped code. Every other attribute accepts either a listed value or the
                ' ',0,' wildcard.
                drAlbumA = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.Select("ALBM_NM LIKE '" & ALBUM_Code & "'" & _
                    " AND (ALBM_SZ LIKE '%" & Size_Cher & "%'" & _
                    " OR ALBM_SZ = ',0,')" & _
                    " AND (PG_NM LIKE '%" & Tokusyu & "%'" & _
                    " OR PG_NM = ',0,')" & _
                    " AND (TXTR_NM LIKE '%" & Mensitu & "%'" & _
                    " OR TXTR_NM = ',0,')" & _
                    " AND (LMNT_NM LIKE '%" & Midasi & "%'" & _
                    " OR LMNT_NM = ',0,')" & _
                    " AND (CVR_NM LIKE '%" & Hyusi_NM & "%'" & _
                    " OR CVR_NM = ',0,')")

                If 0 < drAlbumA.Length Then
                    ' The first matching row supplies both the album code and the reprint code.
                    ' When nothing matches, both boxes are emptied so no stale code remains.
                    DATA_ALBUM_AL_ALBUM_CODE.Text = drAlbumA(0).ALBM_CD
                    DATA_ALBUM_AL_ALBUM_CODE_2.Text = drAlbumA(0).RPRNT_CD

                Else
                    DATA_ALBUM_AL_ALBUM_CODE.Text = ""
                    DATA_ALBUM_AL_ALBUM_CODE_2.Text = ""
                End If
            End If
        Catch Exp As System.Exception
            lstInfo.Items.Add(Exp.Message)
        End Try

        'ボックス情報データテーブルから取得
        Try
            If Not ALBUM_Code = "" And Not Size_Cher = "" Then
                drBoxA = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX.Select("ALBM_NM LIKE '%" & ALBUM_Code & "%'" & _
                    " AND (ALBM_SZ LIKE '%" & Size_Cher & "%'" & _
                    " OR ALBM_SZ = ',0,')")

                ' The box name list is rebuilt from the matching rows, skipping names already
                ' present. When no rows match, the whole box group is hidden instead.
                If 0 < drBoxA.Length Then
                    GroupBox2.Visible = True
                    Box_nameComboBox.Items.Clear()
                    Dim I5 As Integer = 0
                    Dim SBxNM As String = ""
                    For I5 = 0 To drBoxA.Length - 1
                        If CheckSameItem(Box_nameComboBox, drBoxA(I5).BOX_NM) = False Then
                            Box_nameComboBox.Items.Add(drBoxA(I5).BOX_NM)
                        End If
                    Next
                    ' The first distinct box name becomes the current selection, so the user
                    ' always sees a default when the group is shown.
                    Box_nameComboBox.Text = Box_nameComboBox.Items(0)

                Else
                    GroupBox2.Visible = False
                End If
            End If
        Catch Exp As System.Exception
            lstInfo.Items.Add(Exp.Message)
        End Try

        'ミニブックデータテーブルから取得
        Try
            If Not ALBUM_Code = "" And Not Size_Cher = "" Then
                ' The results are sorted by ID ascending, so the minibook selected by default is
                ' the one from the lowest-ID matching row.
                drMiniA = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI.Select("ALBM_NM LIKE '%" & ALBUM_Code & "%'" & _
                    " AND (ALBM_SZ LIKE '%" & Size_Cher & "%'" & _
                    " OR ALBM_SZ = ',0,')" & _
                    " AND (PG_NM LIKE '%" & Tokusyu & "%'" & _
                    "  OR PG_NM = ',0,')" & _
                    " AND (IN_UVMEN_NM LIKE '%" & Midasi & "%'" & _
                    " OR IN_UVMEN_NM = ',0,')", "ID ASC")

                If 0 < drMiniA.Length Then
                    Dim Mini_ID As Integer = 0
                    GroupBox4.Visible = True
                    MinibookComboBox.Items.Clear()
                    For i = 0 To drMiniA.Length - 1
                        If CheckSameItem(MinibookComboBox, drMiniA(i).MNBK_NM) = False Then
                            MinibookComboBox.Items.Add(drMiniA(i).MNBK_NM)
                        End If
                    Next
                    MinibookComboBox.Text = MinibookComboBox.Items(0)
                Else
                    GroupBox4.Visible = False
                    MinibookComboBox.Items.Clear()
                    ' ComboBox12 is hidden together with the minibook group when no minibook
                    ' applies to this album and size.
                    ComboBox12.Visible = False
                End If
            End If
        Catch Exp As System.Exception
            lstInfo.Items.Add(Exp.Message)
        End Try
        '-------
        '-------二次元表紙　自動追加-------
        Try
            If Not ALBUM_Code = "" And Not Size_Cher = "" And Not Hyusi_NM = "" Then
                'アルバム情報データテーブルから表紙・アルバムコード取得
                drSecolA = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COL.Select("(ALBM_NM LIKE '%" & ALBUM_Code & "%'" & _
                    " OR ALBM_NM = ',0,')" & _
                    " AND (SZ_NM LIKE '%" & Size_Cher & "%'" & _
                    " OR SZ_NM = ',0,')" & _
                    " AND (CVR_NM LIKE '%" & Hyusi_NM & "%'" & _
                    " OR CVR_NM = ',0,')")

                If 0 < drSecolA.Length Then
                    grpOption1.Visible = True
                    Dim S_ID As Integer = 0
                    ComboBox15.Items.Clear()
                    For S_ID = 0 To drSecolA.Length - 1
                        If CheckSameItem(ComboBox15, drSecolA(S_ID).CLR_NM) = False Then
                            ComboBox15.Items.Add(drSecolA(S_ID).CLR_NM)
                        End If
                    Next
                    ' The first matching row's LABEL becomes the group caption; an empty label
                    ' falls back to the default caption.
                    If Not drSecolA(0).LABEL = "" Then
                        grpOption1.Text = drSecolA(0).LABEL
                    Else
                        grpOption1.Text = "テンプレート"
                    End If

                    ' Picking the first color fills the selection right away, as the box and
                    ' minibook sections do.
                    ComboBox15.Text = ComboBox15.Items(0)

                Else
                    ' With no color rows, the result boxes are blanked and the caption reset, so a
                    ' later cover that does match starts from the default state.
                    txt_DATA_ALBUM_AL_HYOU_COL.Text = ""
                    txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text = ""
                    grpOption1.Text = "テンプレート"
                    ComboBox15.Items.Clear()
                    grpOption1.Visible = False
                End If
            Else
                ComboBox15.Items.Clear()
                grpOption1.Visible = False
            End If
        Catch Exp As System.Exception
            lstInfo.Items.Add(Exp.Message)
        End Try
        '-------
        '-------バリエーション-------
        Try
            If Not ALBUM_Code = "" And Not Size_Cher = "" Then
                'アルバム情報データテーブルからバリエーション取得
                drTempA = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.Select("(ALBM_NM LIKE '%" & ALBUM_Code & "%'" & _
                    " OR ALBM_NM = ',0,')" & _
                    " AND (SZ_NM LIKE '%" & Size_Cher & "%'" & _
                    " OR SZ_NM = ',0,')" & _
                    " AND (CVR_NM LIKE '%" & Hyusi_NM & "%'" & _
                    " OR CVR_NM = ',0,')")

                If 0 < drTempA.Length Then
                    grpOption2.Visible = True
                    Dim S_ID As Integer = 0
                    ComboBox1.Items.Clear()
                    For S_ID = 0 To drTempA.Length - 1
                        If CheckSameItem(ComboBox1, drTempA(S_ID).TMP_NM) = False Then
                            ComboBox1.Items.Add(drTempA(S_ID).TMP_NM)
                        End If
                    Next
                    If Not drTempA(0).LABEL = "" Then
                        grpOption2.Text = drTempA(0).LABEL
                    Else
                        grpOption2.Text = "バリエーション"
                    End If

                    ' This selection becomes ColorName in the option filter below.
                    ComboBox1.Text = ComboBox1.Items(0)

                Else
                    txt_DATA_ALBUM_AL_HYOU_TEMP.Text = ""
                    txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Text = ""
                    grpOption2.Text = "バリエーション"
                    ComboBox1.Items.Clear()
                    grpOption2.Visible = False
                End If
            End If
        Catch Exp As System.Exception
            lstInfo.Items.Add(Exp.Message)
        End Try
        '-------


        Dim ColorName, Lebel_Name As String
        ' Lebel_Name is used without comma wrapping, so it matches DODAISI_COL as a plain
        ' substring rather than as a whole list entry.
        Lebel_Name = ComboBox2.Text
        ColorName = ComboBox1.Text
        ' ColorName comes from the variation just chosen above, so the LMNT_NM condition in the
        ' option filter follows that variation.
        ColorName = "," + ColorName + ","

        'オプション項目テーブルからオプション取得
        Try
            If Not ALBUM_Code = "" And Not Size_Cher = "" Then
                ' Midasi is reused here to hold the filter text; its heading value is no longer
                ' needed. The CVR_NM LIKE '%!%' branch also brings in rows that carry an exclusion
                ' marker, and those are screened row by row further down.
                Midasi = "(ALBM_NM LIKE '%" & ALBUM_Code & "%'" & _
                    " OR ALBM_NM = ',0,')" & _
                    " AND (ALBM_SZ LIKE '%" & Size_Cher & "%'" & _
                    " OR ALBM_SZ = ',0,')" & _
                    " AND (PG_NM LIKE '%" & Tokusyu & "%'" & _
                    " OR PG_NM = ',0,')" & _
                    " AND (CVR_NM LIKE '%" & Hyusi_NM & "%'" & _
                    " OR CVR_NM = ',0,'" & _
                    " OR CVR_NM LIKE '%!%')" & _
                    " AND (LMNT_NM LIKE '%" & ColorName & "%'" & _
                    " OR LMNT_NM = ',0,')" & _
                    " AND (DODAISI_COL LIKE '%" & Lebel_Name & "%'" & _
                    " OR DODAISI_COL = ',0,')"

                ' SortPater gives the row order, and that order decides which options get the
                ' first checkbox slots.
                drOptionA = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select(Midasi, SortPater)

                If 0 < drOptionA.Length Then
                    '表紙のアルバムに付属するオプション群のオプション名とコードを変数に保持

                    '☆Old_Chekの項目数とdrOptionAの項目数が一致しない
                    ReDim Old_Chek(12)

                    ' I3 packs the saved pairs from index 0. For example, if only boxes 0 and 3
                    ' hold both a name and a code, they are saved to Old_Chek(0) and Old_Chek(1).
                    Dim I2 As Integer
                    Dim I3 As Integer = 0
                    For I2 = 0 To 11
                        ' A box is saved only when both its name and its code are filled; a
                        ' half-filled box is not restored.
                        If optNameTxt(I2).Text <> "" And optCodeTxt(I2).Text <> "" Then
                            Old_Chek(I3).t_name = optNameTxt(I2).Text
                            Old_Chek(I3).t_code = optCodeTxt(I2).Text
                            I3 = I3 + 1
                        End If
                    Next
                    ' Erasing comes after saving, because the restore step below reads only
                    ' Old_Chek and not the boxes.
                    AllOpt_Erase()

                    '表紙のアルバムに付属するオプション群のオプション名とコードを配列に読み込む。
                    '読み込む配列は、配列①「全てのオプションを読み込んだ配列」と配列②「予め値が登録されているオプション項目の読み込んだ配列」である。
                    '配列②を配列①に重ねて、オプションチェックボックスにチェックを入れていく　updated by 20090814_005

                    'オプション項目を表示（オプションチェックボックス）し、表紙のアルバム番号に基づいた値を入れていく
                    Dim ObjCnt As Integer = 0
                    ' optIdx packs the shown boxes from index 0 in query order and skips rows
                    ' excluded for this cover, so it can lag behind ObjCnt. Only the first twelve
                    ' shown options get a box; further rows are not shown.
                    Dim optIdx As Integer = 0 'オプションチェックボックスを表示していく時に使う位置
                    For ObjCnt = 0 To drOptionA.Length - 1
                        ' Rows with an empty option name are skipped entirely and take no slot.
                        If drOptionA(ObjCnt).ALBM_OPTION_NM <> "" Then

                            Dim hyousiItem As String
                            hyousiItem = drOptionA(ObjCnt).CVR_NM

                            'オプションチェックボックスに、該当するオプション名を探す
                            Dim op_index As Integer = 0
                            Dim existOpName As Boolean = False
                            ' Only visible boxes are searched, so the same option name listed by
                            ' several rows is shown once.
                            For op_index = 0 To 11
                                If optCheck(op_index).Visible = True Then
                                    If optCheck(op_index).Text = drOptionA(ObjCnt).ALBM_OPTION_NM Then
                                        existOpName = True
                                        Exit For 'オプションチェックボックスに該当するオプション名が見つかったタイミングでループを抜ける
                                    End If
                                End If
                            Next

                            '表紙の品名には使用できないアイテムがオプションに指定されていない場合
                            Dim shownIdx As Integer = -1
                            ' A row is excluded when its CVR_NM lists the current cover with a
                            ' leading '!'. For example, with cover A, a row with CVR_NM ',!A,B,'
                            ' is skipped, but the same row is shown for cover B.
                            If existOpName = False And hyousiItem.Contains(",!" + Hyoushi_nameComboBox.Text + ",") = False And optIdx <= 11 Then
                                optCheck(optIdx).Visible = True
                                optCheck(optIdx).Text = drOptionA(ObjCnt).ALBM_OPTION_NM
                                shownIdx = optIdx
                                optIdx = optIdx + 1
                            End If

                            '項目フィールドを取得する updated by 20090814_005
                            Dim temp_count As Integer = 0
                            Dim temp_name As String = ""
                            Dim temp_code As String = ""
                            ' Every saved entry is checked against the box just shown; the first
                            ' entry whose name matches restores the check state and the saved
                            ' code.
                            For temp_count = 0 To 11
                                temp_name = "" : temp_code = ""
                                temp_name = Old_Chek(temp_count).t_name
                                temp_code = Old_Chek(temp_count).t_code
                                ' When shownIdx is -1 (duplicate, excluded, or all twelve slots
                                ' used), no restore is attempted for this row.
                                If temp_name <> "" And shownIdx >= 0 Then
                                    ' Restoring matches by text on the box shown for this row,
                                    ' then puts back the saved name and code.
                                    If optCheck(shownIdx).Text = temp_name Then
                                        optCheck(shownIdx).Checked = True
                                        optNameTxt(shownIdx).Text = temp_name
                                        optCodeTxt(shownIdx).Text = temp_code
                                        Exit For
                                    End If
                                End If
                            Next
                        End If
                    Next ' / For ObjCnt
                Else
                    ' With no matching options, the boxes are erased without saving, so earlier
                    ' entries are not carried over to a later cover.
                    AllOpt_Erase()
                End If
            End If
        Catch Exp As System.Exception
            lstInfo.Items.Add(Exp.Message)
        End Try

    End Sub
End Class
