' Rebuilds the dependent option lists of the custom-set form whenever the size combo changes,
' using filtered Select calls on tables of ALBUM_DBDataSet. GetSizeCher turns the displayed size
' into the code stored in those tables, and GetSizeName does the reverse lookup. The handler then
' refreshes, in a fixed order, the lists for pages, base colour, cover, inner texture, inner
' laminate, binding style, box, box option, minibook and minibook option. Several later filters
' use text that an earlier step has just set, so the order of the blocks matters. Each block logs
' its own exceptions to frmMain.lstInfo, so one failing query does not stop the later ones.
Partial Public Class frmCustomSet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps a size code (SZ_NM) to its display name (REAL_SZ_NM) through the size master table. If
    ''' nothing matches, or the lookup throws, the input is returned unchanged, so a caller always
    ''' gets a usable string back.
    ''' </summary>
    Private Function GetSizeName(ByVal sizeCher As String) As String
        Dim strSize As String = ""
        Try
            ' The value is put inside single quotes in the filter expression, so a value that
            ' contains a quote makes the expression invalid; Select then throws and the catch
            ' below handles it. When several rows share the code, only the first row returned is
            ' used.
            Dim dbSize As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_MAS_SIZERow() = CType(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_MAS_SIZE.Select("SZ_NM = '" & sizeCher & "'"), DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_MAS_SIZERow())
            If dbSize.Length > 0 Then
                strSize = dbSize(0).REAL_SZ_NM
            Else
                strSize = sizeCher
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
            ' The error message is shown in the main form's info list, and the raw input is
            ' returned so that the caller can go on.
            Return sizeCher
        End Try
        Return strSize
    End Function

    ''' <summary>
    ''' Does the reverse of GetSizeName: it maps a display name (REAL_SZ_NM) back to the size code
    ''' (SZ_NM). It has the same fallbacks: on no match or on an exception, the display name itself
    ''' is returned.
    ''' </summary>
    Private Function GetSizeCher(ByVal sizename As String) As String
        Dim strSize As String = ""
        Try
            Dim dbSize As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_MAS_SIZERow() = CType(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_MAS_SIZE.Select("REAL_SZ_NM = '" & sizename & "'"), DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_MAS_SIZERow())
            If dbSize.Length > 0 Then
                strSize = dbSize(0).SZ_NM
            Else
                strSize = sizename
            End If

        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
            Return sizename
        End Try
        Return strSize
    End Function

    ''' <summary>
    ''' Runs when the size changes. Each block below follows one pattern: query a table filtered by
    ''' album and size, then show the combo and its label if rows come back, or hide them if none
    ''' do. When refilling a combo, the previous choice is kept if it is still offered; otherwise
    ''' the first entry is selected.
    ''' </summary>
    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged
        ComboBox7.BackColor = SystemColors.Window
        Dim strITEM As String = ""
        Dim exitWhile As Boolean = False
        ' This flag is cleared on every size change, before any list is rebuilt.
        DL_XML_NEW_CSTM = False

        Dim albmName As String = ComboBox6.Text
        ' Commas are added on both sides so that values can be matched against comma-separated
        ' list columns. For example, the size code S1 becomes ",S1,", and LIKE '%,S1,%' matches a
        ' column holding ",S1,S2," but not one holding ",S10,".
        albmName = "," + albmName + ","

        ' The tables store size codes rather than display text, so the combo text is converted
        ' first. An unknown name passes through as is and will then match only the ",0," wildcard
        ' rows.
        Dim subSizeNm As String = Me.GetSizeCher(ComboBox7.Text)
        Dim sizeNm As String = subSizeNm
        sizeNm = "," + sizeNm + ","

        Dim i As Integer
        Dim item As String

        Try
            If albmName <> "" And sizeNm <> "" Then
                Dim dbPage As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGERow()
                ' Pages are matched on an exact album value but on a size list. A row whose SZ_NM
                ' is ",0," applies to every size. Rows come back in the order given by sortPatern,
                ' and this order is the order of the combo items.
                dbPage = CType(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGE.Select("ALBM_NM = '" & albmName & "' AND (SZ_NM LIKE '%" & sizeNm & "%' OR SZ_NM = ',0,')", sortPatern), DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGERow())
                If dbPage.Length > 0 Then
                    ComboBox8.Visible = True
                    lbl_ALBUM_AL_PAGE.Visible = True
                    i = 0

                    strITEM = ""
                    exitWhile = False
                    ' The current choice is saved before Items.Clear, because clearing the list
                    ' would otherwise lose it. It is compared with each new item below.
                    strITEM = ComboBox8.Text
                    ComboBox8.Items.Clear()

                    item = ""
                    For i = 0 To dbPage.Length - 1
                        ComboBox8.Items.Add(dbPage(i).PG_NM)
                        If dbPage(i).PG_NM = strITEM Then
                            exitWhile = True
                        End If
                    Next
                    If exitWhile = True Then
                        ComboBox8.Text = strITEM
                    Else
                        ' The previous page is not in the new list, so the first row, in
                        ' sortPatern order, becomes the default. This branch is only reached when
                        ' dbPage has at least one row, so Items(0) exists.
                        ComboBox8.Text = ComboBox8.Items(0)
                    End If
                Else
                    ComboBox8.Visible = False
                    lbl_ALBUM_AL_PAGE.Visible = False
                End If
            End If
        Catch ex As Exception
            ' Each block has its own catch, so a failure here leaves the later lists to be rebuilt
            ' as usual.
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try


        Try
            If albmName <> "" Then
                Dim dbBaseCol As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COLRow()
                ' Base colours are filtered by album only. LIKE is used here, so ALBM_NM can hold
                ' a comma-separated list of albums.
                dbBaseCol = CType(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COL.Select("ALBM_NM LIKE '%" & albmName & "%'", sortPatern), DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COLRow())
                If dbBaseCol.Length > 0 Then
                    lbl_ALBUM_AL_BASE_COL.Visible = True
                    ComboBox2.Visible = True
                    i = 0
                    strITEM = ""
                    exitWhile = False
                    strITEM = ComboBox2.Text
                    ComboBox2.Items.Clear()

                    For i = 0 To dbBaseCol.Length - 1
                        ComboBox2.Items.Add(dbBaseCol(i).BS_COL)
                        If dbBaseCol(i).BS_COL = strITEM Then
                            exitWhile = True
                        End If
                    Next
                    If exitWhile = True Then
                        ComboBox2.Text = strITEM
                    Else
                        ComboBox2.Text = ComboBox2.Items(0)
                    End If
                    ' The caption comes from the LABEL of the first row returned; a fixed default
                    ' caption is used when that field is empty.
                    If dbBaseCol(0).LABEL <> "" Then
                        lbl_ALBUM_AL_BASE_COL.Text = dbBaseCol(0).LABEL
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

        Try
            If albmName <> "" And sizeNm <> "" Then

                Dim dbHyoou As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOURow()
                ' The cover list uses the same album-list and size-list matching. Unlike the page
                ' block, it also clears its items when nothing matches.
                dbHyoou = CType(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU.Select("ALBM_NM LIKE '%" & albmName & "%' AND (SZ_NM LIKE '%" & sizeNm & "%' OR SZ_NM = ',0,')", sortPatern), DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOURow())
                If dbHyoou.Length > 0 Then
                    lbl_DATA_ALBUM_AL_HYOU.Visible = True
                    Hyoushi_nameComboBox.Visible = True
                    i = 0

                    strITEM = ""
                    exitWhile = False
                    strITEM = Hyoushi_nameComboBox.Text
                    Hyoushi_nameComboBox.Items.Clear()

                    For i = 0 To dbHyoou.Length - 1
                        Hyoushi_nameComboBox.Items.Add(dbHyoou(i).CVR_NM)
                        If dbHyoou(i).CVR_NM = strITEM Then
                            exitWhile = True
                        End If
                    Next
                    ' The label is set before the selection is restored; both values come only
                    ' from dbHyoou.
                    If dbHyoou(0).LABEL <> "" Then
                        lbl_DATA_ALBUM_AL_HYOU.Text = dbHyoou(0).LABEL
                    Else
                        lbl_DATA_ALBUM_AL_HYOU.Text = "表紙"
                    End If
                    If exitWhile = True Then
                        Hyoushi_nameComboBox.Text = strITEM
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
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        ' These are read after the page and cover lists are rebuilt, so they hold the values
        ' chosen just above. ComboBox9 is rebuilt further down, so inmenNm is read again after
        ' that step.
        Dim pgNm As String = Me.ComboBox8.Text
        pgNm = "," + pgNm + ","
        Dim inmenNm As String = Me.ComboBox9.Text
        inmenNm = "," + inmenNm + ","
        Dim cvrNm As String = Me.Hyoushi_nameComboBox.Text
        cvrNm = "," + cvrNm + ","

        Try
            If albmName <> "" And sizeNm <> "" Then
                Dim dbInMen As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MENRow()
                ' The inner texture list uses exact album matching and the size list, with ",0,"
                ' as the any-size wildcard.
                dbInMen = CType(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MEN.Select("ALBM_NM = '" & albmName & "' AND (SZ_NM LIKE '%" & sizeNm & "%' OR SZ_NM = ',0,')", sortPatern), DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MENRow())
                If dbInMen.Length > 0 Then
                    mensituComboBox.Visible = True
                    lbl_ALBUM_AL_IN_MEN.Visible = True
                    i = 0

                    strITEM = ""
                    exitWhile = False
                    strITEM = mensituComboBox.Text
                    mensituComboBox.Items.Clear()

                    item = ""
                    For i = 0 To dbInMen.Length - 1
                        mensituComboBox.Items.Add(dbInMen(i).TXTR_NM)
                        If dbInMen(i).TXTR_NM = strITEM Then
                            exitWhile = True
                        End If
                    Next
                    If dbInMen(0).LABEL <> "" Then
                        lbl_ALBUM_AL_IN_MEN.Text = dbInMen(0).LABEL
                    Else
                        lbl_ALBUM_AL_IN_MEN.Text = "中面質"
                    End If
                    If exitWhile = True Then
                        mensituComboBox.Text = strITEM
                    Else
                        mensituComboBox.Text = mensituComboBox.Items(0)
                    End If
                Else
                    mensituComboBox.Visible = False
                    lbl_ALBUM_AL_IN_MEN.Visible = False
                End If
            Else
                mensituComboBox.Visible = False
                lbl_ALBUM_AL_IN_MEN.Visible = False
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        ' The texture chosen just above is wrapped in commas. It then narrows both the laminate
        ' list and the binding style list that follow.
        Dim lmntNmLike As String = Me.mensituComboBox.Text
        lmntNmLike = "," + lmntNmLike + ","

        Try
            If albmName <> "" And sizeNm <> "" And lmntNmLike <> "" Then
                Dim dbInMen As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow()
                ' Laminate rows must match album, size and the chosen texture. A TXTR_NM of ",0,"
                ' makes a row apply to every texture.
                dbInMen = CType(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN.Select("ALBM_NM = '" & albmName & "' AND (SZ_NM LIKE '%" & sizeNm & "%' OR SZ_NM = ',0,') AND (TXTR_NM LIKE '%" & lmntNmLike & "%' OR TXTR_NM =',0,')", sortPatern), DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow())
                If dbInMen.Length > 0 Then
                    ComboBox9.Visible = True
                    lbl_ALBUM_AL_IN_UVMEN.Visible = True
                    i = 0

                    strITEM = ""
                    exitWhile = False
                    strITEM = ComboBox9.Text
                    ComboBox9.Items.Clear()

                    item = ""
                    For i = 0 To dbInMen.Length - 1
                        ComboBox9.Items.Add(dbInMen(i).LMNT_NM)
                        If dbInMen(i).LMNT_NM = strITEM Then
                            exitWhile = True
                        End If
                    Next
                    If dbInMen(0).LABEL <> "" Then
                        lbl_ALBUM_AL_IN_UVMEN.Text = dbInMen(0).LABEL
                    Else
                        lbl_ALBUM_AL_IN_UVMEN.Text = "中ページラミネート"
                    End If
                    If exitWhile = True Then
                        ComboBox9.Text = strITEM
                    Else
                        ' This rebuild can change ComboBox9.Text after inmenNm was first read,
                        ' which is why the minibook block reads it again.
                        ComboBox9.Text = ComboBox9.Items(0)
                    End If
                Else
                    ComboBox9.Visible = False
                    lbl_ALBUM_AL_IN_UVMEN.Visible = False
                End If
            Else
                ComboBox9.Visible = False
                lbl_ALBUM_AL_IN_UVMEN.Visible = False
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        Try
            If albmName <> "" And sizeNm <> "" Then
                Dim db As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLERow()
                ' Binding style keeps its size list in ALBM_SZ rather than SZ_NM. The texture
                ' value is compared with the LMNT_NM column, and ",0," there again means any.
                db = CType(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLE.Select("ALBM_NM = '" & albmName & "' AND (ALBM_SZ LIKE '%" & sizeNm & "%' OR ALBM_SZ = ',0,') AND (LMNT_NM LIKE '%" & lmntNmLike & "%' OR LMNT_NM =',0,')", sortPatern), DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLERow())
                If db.Length > 0 Then
                    cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                    lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                    i = 0

                    strITEM = ""
                    exitWhile = False
                    strITEM = cmb_DATA_ALBUM_AL_BB_STYLE.Text
                    cmb_DATA_ALBUM_AL_BB_STYLE.Items.Clear()

                    item = ""
                    For i = 0 To db.Length - 1
                        cmb_DATA_ALBUM_AL_BB_STYLE.Items.Add(db(i).STYLE_NM)
                        If db(i).STYLE_NM = strITEM Then
                            exitWhile = True
                        End If
                    Next
                    If db(0).LABEL <> "" Then
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = db(0).LABEL
                    Else
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = "製本スタイル"
                    End If
                    If exitWhile = True Then
                        cmb_DATA_ALBUM_AL_BB_STYLE.Text = strITEM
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

        Try
            If albmName <> "" And sizeNm <> "" Then
                Dim dbbox As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOXRow()
                ' Boxes use album-list and size-list matching. The whole box group box is shown or
                ' hidden rather than a single combo.
                dbbox = CType(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX.Select("ALBM_NM LIKE '%" & albmName & "%' AND (ALBM_SZ LIKE '%" & sizeNm & "%' OR ALBM_SZ = ',0,')", sortPatern), DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOXRow())
                If dbbox.Length > 0 Then
                    i = 0

                    strITEM = ""
                    exitWhile = False
                    strITEM = Me.Box_nameComboBox.Text
                    GroupBox2.Visible = True
                    Me.Box_nameComboBox.Items.Clear()

                    item = ""
                    For i = 0 To dbbox.Length - 1
                        Me.Box_nameComboBox.Items.Add(dbbox(i).BOX_NM)
                        If dbbox(i).BOX_NM = strITEM Then
                            exitWhile = True
                        End If
                    Next
                    If exitWhile = True Then
                        Me.Box_nameComboBox.Text = strITEM
                    Else
                        Me.Box_nameComboBox.Text = Me.Box_nameComboBox.Items(0)
                    End If
                Else
                    ' Only the group is hidden here; the box combo's items and text are left as
                    ' they were.
                    GroupBox2.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        ' This is read after the box list is rebuilt, so the box option query below sees the box
        ' that is currently selected.
        Dim boxNm As String = Me.Box_nameComboBox.Text
        boxNm = "," + boxNm + ","

        ' The quantity picker is shown only for a real box choice: an empty name or "-" hides it.
        ' In both cases the quantity is reset to 1 on every size change.
        If Me.Box_nameComboBox.Text <> "" And Me.Box_nameComboBox.Text <> "-" Then
            Me.cmbBoxQuantity.Visible = True
            Me.cmbBoxQuantity.Text = "1"
            Me.Label73.Visible = True
        Else
            Me.cmbBoxQuantity.Visible = False
            Me.cmbBoxQuantity.Text = "1"
            Me.Label73.Visible = False
        End If

        Try
            If albmName <> "" Then
                Dim dbBoxCol As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COLRow()
                ' Box options also accept ",0," in ALBM_NM, meaning any album. Only this block
                ' lets album-independent rows through. The box name must appear in the BOX_NM
                ' list.
                dbBoxCol = CType(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COL.Select("(ALBM_NM LIKE '%" & albmName & "%' OR ALBM_NM = ',0,') AND (ALBM_SZ LIKE '%" & sizeNm & "%' OR ALBM_SZ = ',0,')" & "AND BOX_NM LIKE '%" & boxNm & "%'", sortPatern), DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COLRow())
                If dbBoxCol.Length > 0 Then
                    strITEM = ""
                    exitWhile = False
                    strITEM = Me.ComboBox11.Text
                    Me.ComboBox11.Items.Clear()
                    ComboBox11.Visible = True
                    i = 0
                    For i = 0 To dbBoxCol.Length - 1
                        Me.ComboBox11.Items.Add(dbBoxCol(i).BOX_OPTION)
                        If dbBoxCol(i).BOX_OPTION = strITEM Then
                            exitWhile = True
                        End If
                    Next
                    If exitWhile = True Then
                        Me.ComboBox11.Text = strITEM
                    Else
                        Me.ComboBox11.Text = Me.ComboBox11.Items(0)
                    End If
                Else
                    ' With no matching options, the items are cleared as well as hidden, so no
                    ' option from the earlier box stays selectable.
                    Me.ComboBox11.Items.Clear()
                    Me.ComboBox11.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        Try
            If albmName <> "" And sizeNm <> "" Then
                ' ComboBox9 has been rebuilt since inmenNm was first read, so the value is taken
                ' again here to filter on the current laminate.
                inmenNm = "," + Me.ComboBox9.Text + ","
                Dim dbMinBook As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow()
                ' Minibooks are filtered on four conditions: album list, size list, page list and
                ' laminate list. Each of the last three also accepts ",0," as a wildcard.
                dbMinBook = CType(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI.Select("ALBM_NM LIKE '%" & albmName & "%' AND (ALBM_SZ LIKE '%" & sizeNm & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & pgNm & "%'  OR PG_NM = ',0,') AND (IN_UVMEN_NM LIKE '%" & inmenNm & "%' OR IN_UVMEN_NM = ',0,')", sortPatern), DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow())
                If dbMinBook.Length > 0 Then
                    i = 0
                    strITEM = ""
                    exitWhile = False
                    strITEM = Me.MinibookComboBox.Text
                    Me.GroupBox4.Visible = True
                    MinibookComboBox.Items.Clear()

                    For i = 0 To dbMinBook.Length - 1
                        Me.MinibookComboBox.Items.Add(dbMinBook(i).MNBK_NM)
                        If dbMinBook(i).MNBK_NM = strITEM Then
                            exitWhile = True
                        End If
                    Next
                    If exitWhile = True Then
                        Me.MinibookComboBox.Text = strITEM
                    Else
                        Me.MinibookComboBox.Text = Me.MinibookComboBox.Items(0)
                    End If
                Else
                    Me.GroupBox4.Visible = False
                    Me.MinibookComboBox.Items.Clear()
                    ' Without a minibook, its option combo is hidden too, because the option list
                    ' depends on the minibook name.
                    Me.ComboBox12.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        ' This holds the minibook just chosen, or stays unchanged when the minibook block found
        ' nothing.
        Dim mbNm As String = Me.MinibookComboBox.Text
        mbNm = "," + mbNm + ","

        Try
            If albmName <> "" And sizeNm <> "" Then
                Dim dbMnBk_ptn As ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COLRow()
                ' Unlike the other filters, MNBK_NM is compared with "=", so a row matches only
                ' when its column holds exactly one comma-wrapped minibook name.
                dbMnBk_ptn = CType(Me.ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COL.Select("ALBM_NM LIKE '%" & albmName & "%' AND (ALBM_SZ LIKE '%" & sizeNm & "%' OR ALBM_SZ = ',0,') AND MNBK_NM = '" & mbNm & "'", sortPatern), DALNOLOR.ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COLRow())
                If dbMnBk_ptn.Length > 0 Then
                    ComboBox12.Visible = True
                    strITEM = ""
                    exitWhile = False
                    strITEM = ComboBox12.Text
                    ComboBox12.Items.Clear()
                    i = 0
                    For i = 0 To dbMnBk_ptn.Length - 1
                        ComboBox12.Items.Add(dbMnBk_ptn(i).MNBK_OPTIN_NM)
                        If dbMnBk_ptn(i).MNBK_OPTIN_NM = strITEM Then
                            exitWhile = True
                        End If
                    Next
                    If exitWhile = True Then
                        ComboBox12.Text = strITEM
                    Else
                        ComboBox12.Text = ComboBox12.Items(0)
                    End If
                Else
                    ' With no matching options, the items are cleared as well as hidden, so no
                    ' option from the earlier minibook stays selectable.
                    ComboBox12.Items.Clear()
                    ComboBox12.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

    End Sub

End Class
