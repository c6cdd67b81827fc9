' Event handlers for a custom-album settings form. They keep dependent choices consistent with the
' album type (ComboBox6), the size (ComboBox7) and the other current selections, and they save
' entries. Each selection handler wraps combo texts in commas and filters a table of the in-memory
' ALBUM_DBDataSet with DataTable.Select. It then refills a dependent combo or set of check boxes,
' usually keeping the previous choice if it is still offered. Setting a combo's Text to one of its
' items selects it, which can raise that combo's own handler, so changes cascade from the
' inner-page material to the laminate, then the minibook, then the minibook option. ListBox1_Click
' and Button1_Click save through SaveCustomArray then SaveXML, holding WorkNow True while they
' run.
Partial Public Class frmCustomSet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refreshes two dependents of the cover-template choice: the spine-colour list (ComboBox10
    ''' inside grpOption3) and the inner-page material list (mensituComboBox). The two lookups sit
    ''' in separate Try blocks, so an exception in the first still lets the second run. Both report
    ''' errors by adding the message to frmMain.lstInfo.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        '表紙色を選択された場合の見返し色とサイズの整合性と件数のセット

        DL_XML_NEW_CSTM = False
        ComboBox1.BackColor = SystemColors.Window

        Dim myAlbNM As String
        Dim myAlbSz As String
        Dim myHyoushiCver As String
        Dim myHyoushiTemp As String
        '表紙色で選択されたアルバムタイプと見返し色を条件にサイズの整合性と件数を(仮想データベースより)得る
        '背表紙色
        Dim hyoushiColList() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow

        '見返し色
        Dim mimodoriColList() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MENRow

        ' Wrapping each value in commas lets LIKE '%,X,%' match X only as a whole entry of a
        ' comma-separated column. For example ",A," matches the column ",A,B," but not ",AB,".
        myAlbNM = ComboBox6.Text
        myAlbNM = "," & myAlbNM & ","
        myAlbSz = GetSizeCher(ComboBox7.Text)
        myAlbSz = "," & myAlbSz & ","
        myHyoushiCver = Hyoushi_nameComboBox.Text
        myHyoushiCver = "," & myHyoushiCver & ","
        myHyoushiTemp = ComboBox1.Text
        myHyoushiTemp = "," & myHyoushiTemp & ","
        Dim MaeSentak As String = ""
        Dim ExsistList As Boolean
        ExsistList = False
        Try

            If myAlbNM <> "" And myAlbSz <> "" Then
                ' A row qualifies when album, size and cover each appear in its list, or when that
                ' column holds ",0,", which acts as a match-anything entry. The template column
                ' TMP_NM is compared for equality, not with LIKE. Rows come back ordered by
                ' sortPatern.
                hyoushiColList = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.Select("(ALBM_NM LIKE '%" & myAlbNM & "%' OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" & myAlbSz & "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & myHyoushiCver & "%' OR CVR_NM = ',0,') AND (TMP_NM = '" & myHyoushiTemp & "' OR TMP_NM = ',0,')", sortPatern)
                If hyoushiColList.Length > 0 Then


                    grpOption3.Visible = True

                    Dim i2 As Integer
                    i2 = 0
                    MaeSentak = ""
                    ExsistList = False
                    ' The current spine colour is captured before the list is cleared, so a choice
                    ' that is still offered survives the refresh.
                    MaeSentak = ComboBox10.Text
                    ComboBox10.Items.Clear()

                    For i2 = 0 To hyoushiColList.Length - 1
                        ComboBox10.Items.Add(hyoushiColList(i2).BK_CLR_NM)
                        If hyoushiColList(i2).BK_CLR_NM = MaeSentak Then
                            ExsistList = True
                        End If
                    Next
                    ' The group caption comes from the first returned row's LABEL and falls back
                    ' to the default caption when that LABEL is blank.
                    If hyoushiColList(0).LABEL <> "" Then
                        grpOption3.Text = hyoushiColList(0).LABEL
                    Else
                        grpOption3.Text = "背表紙色"
                    End If
                    If ExsistList Then
                        ComboBox10.Text = MaeSentak
                    Else
                        ' There is at least one row here, so Items(0) exists when the previous
                        ' choice is no longer offered.
                        ComboBox10.Text = ComboBox10.Items(0)
                    End If
                Else
                    ' With no matching rows, the caption is reset, the list is emptied and the
                    ' group is hidden.
                    grpOption3.Text = "背表紙色"
                    ComboBox10.Items.Clear()
                    grpOption3.Visible = False
                End If

            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        Try
            If myAlbNM <> "" And myAlbSz <> "" Then
                ' ALBM_NM LIKE ',A,' has no wildcards, so it only matches a column that is exactly
                ' the wrapped album name, and there is no ",0," fallback for the album. Any cover
                ' list that contains "!" passes the filter, so the loop below can apply the
                ' exclusion. Rows are ordered by ID, newest first.
                mimodoriColList = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MEN.Select("ALBM_NM LIKE '" & myAlbNM & "' AND (SZ_NM LIKE '%" & myAlbSz & "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & myHyoushiCver & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%')", "ID DESC")
                If mimodoriColList.Length > 0 Then
                    mensituComboBox.Visible = True
                    lbl_ALBUM_AL_IN_MEN.Visible = True
                    Dim i As Integer
                    i = 0
                    mensituComboBox.Items.Clear()
                    MaeSentak = ""
                    For i = 0 To mimodoriColList.Length - 1
                        Dim SS As String
                        SS = mimodoriColList(i).CVR_NM
                        ' A row is skipped when its cover list contains ",!" followed by the
                        ' current cover name and a comma, e.g. ",!Leather," hides the row while
                        ' the cover is Leather.
                        If Not SS.Contains(",!" & Hyoushi_nameComboBox.Text & ",") Then
                            mensituComboBox.Items.Add(mimodoriColList(i).TXTR_NM)
                        End If
                    Next
                    ' The label uses the first row's LABEL even when the loop excluded that row.
                    If mimodoriColList(0).LABEL <> "" Then
                        lbl_ALBUM_AL_IN_MEN.Text = mimodoriColList(0).LABEL
                    Else
                        lbl_ALBUM_AL_IN_MEN.Text = "中面質"
                    End If
                    ' If every row was excluded, the combo stays empty and is hidden. Otherwise
                    ' the first material is selected, which can raise
                    ' mensituComboBox_SelectedIndexChanged and refill the laminate list.
                    If mensituComboBox.Items.Count > 0 Then
                        mensituComboBox.Text = mensituComboBox.Items(0)
                    Else
                        mensituComboBox.Visible = False
                    End If
                Else
                    mensituComboBox.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Shows the box quantity only when a real box type is chosen, and fills ComboBox11 with the
    ''' box options that match the album, the size and the box type.
    ''' </summary>
    Private Sub Box_nameComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Box_nameComboBox.SelectedIndexChanged
        '箱づくり機能を選択時の箱寸法を得る
        '入力[アルバム][サイズ][箱づくり]

        DL_XML_NEW_CSTM = False
        Dim MaeSentak As String = ""
        Dim ExsistList As Boolean
        ExsistList = False

        Box_nameComboBox.BackColor = SystemColors.Window

        Dim myAlbNM As String
        Dim myAlbSz As String
        Dim myAlbBoxTp As String
        '入力箇所
        Dim boxTypelist() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COLRow

        myAlbNM = ComboBox6.Text
        myAlbNM = "," & myAlbNM & ","
        myAlbSz = GetSizeCher(ComboBox7.Text)
        myAlbSz = "," & myAlbSz & ","
        myAlbBoxTp = Box_nameComboBox.Text
        myAlbBoxTp = "," & myAlbBoxTp & ","
        '箱づくり機能を選択されない場合のオプション部品選択を付加する
        If Box_nameComboBox.Text <> "" And Box_nameComboBox.Text <> "-" Then
            cmbBoxQuantity.Visible = True
            ' The quantity is reset to 1 on every change, in both branches.
            cmbBoxQuantity.Text = "1"
            Label73.Visible = True
        Else
            cmbBoxQuantity.Visible = False
            cmbBoxQuantity.Text = "1"
            Label73.Visible = False
        End If
        '箱づくり機能仮想データベースより
        Try
            If myAlbNM <> "" Then
                ' This table names its size column ALBM_SZ, not SZ_NM. BOX_NM has no ",0,"
                ' fallback, so the wrapped box name, for example ",-,", must appear in a row for
                ' that row to match.
                boxTypelist = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COL.Select("(ALBM_NM LIKE '%" & myAlbNM & "%' OR ALBM_NM = ',0,') AND (ALBM_SZ LIKE '%" & myAlbSz & "%' OR ALBM_SZ = ',0,')AND BOX_NM LIKE '%" & myAlbBoxTp & "%'", sortPatern)
                If boxTypelist.Length > 0 Then
                    Dim I As Integer
                    MaeSentak = ""
                    ExsistList = False
                    MaeSentak = ComboBox11.Text
                    ComboBox11.Items.Clear()
                    ComboBox11.Visible = True

                    For I = 0 To boxTypelist.Length - 1
                        ComboBox11.Items.Add(boxTypelist(I).BOX_OPTION)
                        If boxTypelist(I).BOX_OPTION = MaeSentak Then
                            ExsistList = True
                        End If
                    Next
                    ' Keeps the previous box option when it is still in the new list; otherwise
                    ' takes the first item, which exists because at least one row matched.
                    If ExsistList Then
                        ComboBox11.Text = MaeSentak
                    Else
                        ComboBox11.Text = ComboBox11.Items(0)
                    End If
                Else
                    ComboBox11.Items.Clear()
                    ComboBox11.Visible = False
                End If


            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Shows the minibook quantity when a real minibook is chosen, and fills ComboBox12 with that
    ''' minibook's options for the current album and size.
    ''' </summary>
    Private Sub MinibookComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MinibookComboBox.SelectedIndexChanged
        '追加付録選択時藁種委種類、サイズ
        '入力[アルバム][サイズ][ミニブック・追加付録]

        DL_XML_NEW_CSTM = False
        Dim MaeSentak As String = ""
        Dim ExsistList As Boolean
        ExsistList = False

        MinibookComboBox.BackColor = SystemColors.Window

        Dim myAlbNM As String
        Dim myAlbSz As String
        Dim myAlbHOC_NM As String
        Dim myAlbMNK_NM As String
        '検索情報
        Dim mibookList() As ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COLRow

        myAlbNM = ComboBox6.Text
        myAlbNM = "," & myAlbNM & ","
        myAlbSz = GetSizeCher(ComboBox7.Text)
        myAlbSz = "," & myAlbSz & ","
        myAlbHOC_NM = ComboBox8.Text
        myAlbHOC_NM = "," & myAlbHOC_NM & ","
        myAlbMNK_NM = MinibookComboBox.Text
        myAlbMNK_NM = "," & myAlbMNK_NM & ","
        ' As with the box, an empty name and "-" both mean no minibook, and the quantity is reset
        ' to 1 either way.
        If MinibookComboBox.Text <> "" And MinibookComboBox.Text <> "-" Then
            cmbMiniQuantity.Visible = True
            cmbMiniQuantity.Text = "1"
            Label19.Visible = True
        Else
            cmbMiniQuantity.Visible = False
            cmbMiniQuantity.Text = "1"
            Label19.Visible = False
        End If
        'ミニブック
        Try
            If myAlbNM <> "" And myAlbSz <> "" Then
                '藁種とアルバム名より読込
                mibookList = Me.ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COL.Select("ALBM_NM LIKE '%" & myAlbNM & "%' AND (ALBM_SZ LIKE '%" & myAlbSz & "%' OR ALBM_SZ = ',0,') AND MNBK_NM = '" & myAlbMNK_NM & "'", sortPatern)
                If mibookList.Length > 0 Then
                    ComboBox12.Visible = True
                    Dim i2 As Integer
                    MaeSentak = ""
                    ExsistList = False
                    MaeSentak = ComboBox12.Text
                    ComboBox12.Items.Clear()

                    For i2 = 0 To mibookList.Length - 1
                        ComboBox12.Items.Add(mibookList(i2).MNBK_OPTIN_NM)
                        If mibookList(i2).MNBK_OPTIN_NM = MaeSentak Then
                            ExsistList = True
                        End If
                    Next
                    If ExsistList Then
                        ComboBox12.Text = MaeSentak
                    Else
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

    End Sub

    ''' <summary>
    ''' When the user moves to a different list entry, first saves the entry that was shown before
    ''' (BeforListId, BeforAlbumName), then loads the newly selected entry into the controls.
    ''' </summary>
    Private Sub ListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        ' The save step runs only when TextBox1 holds a name. The load step below runs regardless.
        If TextBox1.Text <> "" Then
            WorkNow = True 'パーツ呼び出しを停止中（ほとんどこなければ不要）
            Try
                If ListBox1.SelectedIndex <> -1 And BeforAlbumName <> "" Then
                    ' The save is needed when either the name or the index differs from the stored
                    ' pair. It is skipped while the stored name is the "新規登録" placeholder, the
                    ' same text Button3_Click refuses to close on.
                    If (BeforAlbumName <> ListBox1.SelectedItem Or BeforListId <> ListBox1.SelectedIndex) And BeforAlbumName <> "新規登録" Then
                        NowListItem = ListBox1.SelectedIndex
                        ' Leaves SaveXMLFile False whatever it was before.
                        If SaveXMLFile = True Then
                            SaveXMLFile = False
                        End If
                        ' Saving happens only when ErrCnt is zero. SaveCustomArray must run before
                        ' SaveXML, with the old index and name, since the lookup loop below
                        ' overwrites them.
                        If ErrCnt = 0 Then
                            SaveCustomArray(BeforListId, BeforAlbumName)
                            SaveXML()
                            MAKECheckXML_MOTO()
                        End If
                    End If
                End If
            Catch ex As Exception
                ' An exception returns before the new entry is loaded; the Finally still resets
                ' WorkNow.
                Exit Sub
            Finally
                WorkNow = False 'パーツ呼び出しを再開

            End Try
        End If

        '入力情報を取得する
        If ListBox1.SelectedIndex <> -1 Then
            Dim I As Integer
            Dim ListCharwk As String
            ListCharwk = ""
            ' A linear search by name through c_order_New. The first match wins, so an entry with
            ' a duplicate name always loads the first one.
            For I = 0 To c_order_New.Length - 1
                ListCharwk = c_order_New(I).c_abmName
                If ListCharwk = ListBox1.SelectedItem Then
                    If ListBox1.SelectedIndex <> -1 Then
                        ' Records the selection as the "before" pair, so the next click knows
                        ' which entry to save.
                        BeforListId = ListBox1.SelectedIndex
                    End If
                    BeforAlbumName = ListBox1.SelectedItem
                    ' The album type is selected by exact text before ReadStructer is given the
                    ' same array index.
                    ComboBox6.SelectedIndex = ComboBox6.FindStringExact(c_order_New(I).c_ALBUM_AL_ALBUM_ALBM_NM)

                    'AlbumTypeを変更したら対象アルバムタイプに合わせてコンボ群を設定
                    'AlbumSizeを変更してもコンボ群を設定
                    ReadStructer(I)

                    AlertCntrl()
                    Exit For
                End If
            Next
            ' Putting the selected name in TextBox1 also makes the next click eligible for the
            ' save step.
            TextBox1.Text = ListBox1.SelectedItem
        End If
    End Sub

    ''' <summary>
    ''' Closes the form unless the name box still holds the new-entry placeholder; in that case it
    ''' asks for a product name and focuses the box.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If TextBox1.Text = "新規登録" Then
            MessageBox.Show("商品名を入力して下さい。")
            TextBox1.Focus()
            Exit Sub
        End If
        Close()

    End Sub

    ''' <summary>
    ''' Like the other trivial handlers, it only clears DL_XML_NEW_CSTM and returns the combo's
    ''' BackColor to the normal window colour.
    ''' </summary>
    Private Sub ComboBox15_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox15.SelectedIndexChanged
        DL_XML_NEW_CSTM = False
        ComboBox15.BackColor = SystemColors.Window
    End Sub

    Private Sub ComboBox10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox10.SelectedIndexChanged
        DL_XML_NEW_CSTM = False
        ComboBox10.BackColor = SystemColors.Window
    End Sub

    ''' <summary>
    ''' Refills the laminate list (ComboBox9) from the inner-page material choice, keeping the
    ''' previous laminate if it is still offered.
    ''' </summary>
    Private Sub mensituComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mensituComboBox.SelectedIndexChanged
        DL_XML_NEW_CSTM = False
        Dim MaeSentak As String = ""
        Dim ExsistList As Boolean
        ExsistList = False

        mensituComboBox.BackColor = SystemColors.Window

        Dim myAlbNM As String
        Dim myAlbSz As String
        Dim myAlbMimen As String
        Dim mimenList() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow

        myAlbNM = ComboBox6.Text
        myAlbNM = "," & myAlbNM & ","
        myAlbSz = GetSizeCher(ComboBox7.Text)
        myAlbSz = "," & myAlbSz & ","
        myAlbMimen = mensituComboBox.Text
        myAlbMimen = "," & myAlbMimen & ","

        Try

            If myAlbNM <> "" And myAlbSz <> "" Then
                ' Unlike the other lookups, ALBM_NM is compared with "=", so the album column must
                ' be exactly the single wrapped name.
                mimenList = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN.Select("ALBM_NM = '" & myAlbNM & "' AND (SZ_NM LIKE '%" & myAlbSz & "%' OR SZ_NM = ',0,') AND (TXTR_NM LIKE '%" & myAlbMimen & "%' OR TXTR_NM =',0,')", sortPatern)
                If mimenList.Length > 0 Then
                    ComboBox9.Visible = True
                    lbl_ALBUM_AL_IN_UVMEN.Visible = True
                    Dim i2 As Integer
                    i2 = 0
                    MaeSentak = ""
                    ExsistList = False
                    MaeSentak = ComboBox9.Text
                    ComboBox9.Items.Clear()
                    Dim titl As String
                    titl = ""
                    For i2 = 0 To mimenList.Length - 1
                        ComboBox9.Items.Add(mimenList(i2).LMNT_NM)
                        If mimenList(i2).LMNT_NM = MaeSentak Then
                            ExsistList = True
                        End If
                    Next
                    If mimenList(0).LABEL <> "" Then
                        lbl_ALBUM_AL_IN_UVMEN.Text = mimenList(0).LABEL
                    Else
                        lbl_ALBUM_AL_IN_UVMEN.Text = "中ページラミネート"
                    End If
                    ' Selecting a laminate here can raise ComboBox9_SelectedIndexChanged, which
                    ' rebuilds the minibook list.
                    If ExsistList Then
                        ComboBox9.Text = MaeSentak
                    Else
                        ComboBox9.Text = ComboBox9.Items(0)
                    End If
                Else
                    ' Exceptions in this handler are swallowed without any message.
                    ComboBox9.Visible = False
                    lbl_ALBUM_AL_IN_UVMEN.Visible = False
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the twelve option check boxes (optCheck) from rows of the options table, restoring
    ''' the check on every option that was checked before, matched by name.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        DL_XML_NEW_CSTM = False
        ComboBox2.BackColor = SystemColors.Window
        Dim myAlbNM As String
        Dim myAlbSz As String
        Dim myAlbHyoushiCver As String
        Dim myAlbUVmimen As String
        Dim myAlbUGmimen As String
        Dim myAlbHOCName As String
        Dim myAlbHOT As String
        Dim apaOpt4 As String
        Dim apaOptList() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow

        myAlbNM = ComboBox6.Text
        myAlbNM = "," & myAlbNM & ","
        myAlbSz = GetSizeCher(ComboBox7.Text)
        myAlbSz = "," & myAlbSz & ","
        myAlbHyoushiCver = Hyoushi_nameComboBox.Text
        myAlbHyoushiCver = "," & myAlbHyoushiCver & ","
        myAlbUVmimen = ComboBox9.Text
        myAlbUVmimen = "," & myAlbUVmimen & ","
        myAlbUGmimen = ComboBox8.Text
        myAlbUGmimen = "," & myAlbUGmimen & ","
        myAlbHOT = ComboBox2.Text
        myAlbHOT = "," & myAlbHOT & ","
        ' The cover-template text (ComboBox1) is matched against LMNT_NM and the ComboBox2 text
        ' against DODAISI_COL.
        myAlbHOCName = ComboBox1.Text
        myAlbHOCName = "," & myAlbHOCName & ","

        Try

            If myAlbNM <> "" And myAlbSz <> "" Then
                Dim SearchStr As String
                ' Six conditions, each accepting the ",0," match-anything entry. The cover
                ' condition also lets through any row whose list contains "!", so the loop can
                ' apply the ",!cover," exclusion.
                SearchStr = "(ALBM_NM LIKE '%" & myAlbNM & "%' OR ALBM_NM = ',0,') AND (ALBM_SZ LIKE '%" & myAlbSz & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & myAlbUGmimen & "%' OR PG_NM = ',0,') AND (CVR_NM LIKE '%" & myAlbHyoushiCver & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%') AND (LMNT_NM LIKE '%" & myAlbHOCName & "%' OR LMNT_NM = ',0,') AND (DODAISI_COL LIKE '%" & myAlbHOT & "%' OR DODAISI_COL = ',0,')"


                '仮想PC版


                apaOptList = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select(SearchStr, sortPatern)
                If apaOptList.Length > 0 Then

                    Dim i2 As Integer
                    Dim Ic As Integer
                    ' Old_Chek gets twelve slots. Checked names are packed from slot 0, so Ic ends
                    ' as the count of checked boxes and the later slots stay blank.
                    ReDim Old_Chek(11)
                    Ic = 0
                    For i2 = 0 To 11 Step 1
                        If optCheck(i2).Checked Then
                            Old_Chek(Ic).t_name = optCheck(i2).Text
                            Ic += 1
                        End If
                    Next
                    ' Must come after the names are captured, because the checked state is read
                    ' from optCheck.
                    AllOpt_Erase()

                    Dim I As Integer
                    Dim i3 As Integer
                    Dim i4 As Integer
                    Dim OpTxt As String
                    i4 = 0
                    I = 0
                    ' For each row with an option name, skips the name if a visible box already
                    ' shows it, and skips it if the row's cover list holds ",!" plus the current
                    ' cover name. Otherwise the name goes into the next free box, I.
                    For i2 = 0 To apaOptList.Length - 1 Step 1
                        If apaOptList(i2).ALBM_OPTION_NM <> "" Then
                            OpTxt = apaOptList(i2).CVR_NM
                            Dim OldSelect As Integer
                            OldSelect = 0
                            Dim w As Boolean
                            w = False
                            For OldSelect = 0 To 11
                                If optCheck(OldSelect).Visible = True Then
                                    If optCheck(OldSelect).Text = apaOptList(i2).ALBM_OPTION_NM Then
                                        w = True
                                        Exit For
                                    End If
                                End If
                            Next
                            If w = False Then
                                If Not OpTxt.Contains(",!" & Hyoushi_nameComboBox.Text & ",") Then


                                    optCheck(I).Visible = True
                                    optCheck(I).Text = apaOptList(i2).ALBM_OPTION_NM
                                    I += 1
                                End If
                            End If

                            ' After each row, tests the most recently filled box against the saved
                            ' names and restores its check, recording the name in optNameTxt. For
                            ' example, if "X" was checked before and this row put "X" into
                            ' optCheck(0), that box is checked again.
                            For i3 = 0 To 11
                                Dim He As String
                                He = ""
                                He = Old_Chek(i3).t_name
                                If He <> "" And I > 0 Then
                                    If optCheck(I - 1).Text = He Then
                                        optCheck(I - 1).Checked = True
                                        optNameTxt(I - 1) = He
                                        Exit For
                                    End If
                                End If
                            Next
                        End If
                    Next
                End If


            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Refills the minibook list from the rows that match the album, the size, the ComboBox8 page
    ''' text and the chosen laminate, then clears the change flag after the lookup.
    ''' </summary>
    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged
        Dim myAlbNM As String
        Dim myAlbSz As String
        Dim myAlbMinipage As String
        Dim myAlbHOT_NM As String
        Dim apaMiniPage() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow


        myAlbNM = ComboBox6.Text
        myAlbNM = "," & myAlbNM & ","
        myAlbSz = GetSizeCher(ComboBox7.Text)
        myAlbSz = "," & myAlbSz & ","
        myAlbMinipage = mensituComboBox.Text
        myAlbMinipage = "," & myAlbMinipage & ","
        myAlbHOT_NM = ComboBox8.Text
        myAlbHOT_NM = "," & myAlbHOT_NM & ","

        myAlbMinipage = ComboBox9.Text
        myAlbMinipage = "," & myAlbMinipage & ","

        Try

            If myAlbNM <> "" And myAlbSz <> "" Then
                '仮情報としてミニブックデータ検出
                apaMiniPage = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI.Select("ALBM_NM LIKE '%" & myAlbNM & "%' AND (ALBM_SZ LIKE '%" & myAlbSz & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & myAlbHOT_NM & "%'  OR PG_NM = ',0,') AND (IN_UVMEN_NM LIKE '%" & myAlbMinipage & "%' OR IN_UVMEN_NM = ',0,')", sortPatern)
                If apaMiniPage.Length > 0 Then
                    Dim i2 As Integer
                    i2 = 0

                    GroupBox4.Visible = True

                    MinibookComboBox.Items.Clear()


                    For i2 = 0 To apaMiniPage.Length - 1
                        MinibookComboBox.Items.Add(apaMiniPage(i2).MNBK_NM)

                    Next
                    ' No previous choice is kept here: the first minibook is always selected,
                    ' which can raise MinibookComboBox_SelectedIndexChanged.
                    MinibookComboBox.Text = MinibookComboBox.Items(0)

                Else
                    GroupBox4.Visible = False
                    MinibookComboBox.Items.Clear()
                    ' ComboBox12 is hidden too, because its options depend on the minibook.
                    ComboBox12.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)

        End Try
        DL_XML_NEW_CSTM = False
        ComboBox9.BackColor = SystemColors.Window
    End Sub

    Private Sub cmb_DATA_ALBUM_AL_BB_STYLE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_DATA_ALBUM_AL_BB_STYLE.SelectedIndexChanged
        DL_XML_NEW_CSTM = False
        cmb_DATA_ALBUM_AL_BB_STYLE.BackColor = SystemColors.Window
    End Sub

    ''' <summary>
    ''' Unlike most of the other handlers, this one and the next only reset the BackColor and leave
    ''' DL_XML_NEW_CSTM as it is.
    ''' </summary>
    Private Sub ComboBox11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox11.SelectedIndexChanged
        ComboBox11.BackColor = SystemColors.Window
    End Sub

    Private Sub ComboBox12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox12.SelectedIndexChanged
        ComboBox12.BackColor = SystemColors.Window
    End Sub

    ''' <summary>
    ''' Saves the typed name. If the name already exists in ListBox1, the user confirms an overwrite
    ''' at that entry's index. Otherwise the settings are stored at the selected list index under
    ''' the typed name.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text <> "" Then
            WorkNow = True 'パーツ呼び出しを停止中（ほとんどこなければ不要）
            Try
                Dim SameCheck As Boolean
                SameCheck = False
                ' With an empty list, nothing is saved and no message is shown.
                If ListBox1.Items.Count <> 0 Then
                    Dim iw2 As Integer
                    Dim ListCharwk As String
                    iw2 = 0
                    ListCharwk = ""
                    ListCharwk = TextBox1.Text
                    For iw2 = 0 To ListBox1.Items.Count - 1
                        If ListCharwk = ListBox1.Items(iw2) Then
                            NowListItem = iw2
                            Try
                                SameCheck = True
                                Dim D As DialogResult
                                ' Button2 is the default, so pressing Enter chooses No and nothing
                                ' is saved.
                                D = MessageBox.Show("同名の名称が存在します。" & vbCrLf & "設定を上書きしますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                                If D = DialogResult.No Then
                                    Exit Sub
                                ElseIf D = DialogResult.Yes Then
                                    '上書き保存
                                    '上書き保存
                                    SaveCustomArray(iw2, ListCharwk)
                                    SaveXML()
                                    ' Exit Sub from inside the inner Try still runs the outer
                                    ' Finally, so WorkNow is reset. The overwrite path does not
                                    ' call MAKECheckXML_MOTO or change EditXML and SaveXMLFile.
                                    Exit Sub
                                End If
                            Catch ex As Exception
                                ' An error during the overwrite is shown, and the scan continues.
                                ' SameCheck is already True, so no save as a new entry follows.
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    Next

                    If SameCheck = False Then
                        '新規保存

                        If ListBox1.SelectedIndex <> -1 Then


                            ' A new save needs a selected list entry; with nothing selected,
                            ' nothing is stored.
                            SaveCustomArray(ListBox1.SelectedIndex, ListCharwk)

                            'XML保存
                            SaveXML()
                            MAKECheckXML_MOTO()
                            EditXML = False
                            SaveXMLFile = True
                        End If
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                WorkNow = False 'パーツ呼び出しを再開

            End Try
        Else
            MessageBox.Show("登録するアルバム名を記入して下さい。")
        End If

    End Sub

End Class
