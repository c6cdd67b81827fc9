' Rebuilds a form's dependent selection lists and code boxes from tables held in ALBUM_DBDataSet
' whenever the page, box, box option, mini-book or mini-book option combo changes. Each handler
' wraps the current selections in commas and filters rows whose columns hold comma-separated
' lists, where a stored ',0,' matches any selection. When a handler fills a combo and sets its
' text to the first item, it can raise that combo's own handler below, so a page change flows into
' box and mini-book handling and from there into their option handlers. Each lookup has its own
' Try block, so a failure is logged to lstInfo and the later lookups still run.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub ComboBox8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox8.SelectedIndexChanged
        ' The page text is kept in the form-level OldPage before any lookup runs, so it is stored
        ' even if every lookup below fails.
        OldPage = ComboBox8.Text

        Dim AlbumName As String
        Dim AlbumNameOpt As String
        Dim AlbumNamePer As String
        Dim AlbumNamePer1 As String
        Dim AlbumNamePer2 As String
        Dim AlbumNamePer3 As String
        Dim AlbumNamePer4 As String

        AlbumName = ComboBox6.Text
        ' Wrapping in commas lets LIKE '%,X,%' match X only as a whole element of a stored comma
        ' list. For example, ',A4,B5,' matches size B5, but a value 'B' does not match it.
        AlbumName = "," & AlbumName & ","

        ' nullの規定値を設定 120614
        AlbumNameOpt = Nothing

        '変更 120612
        AlbumNamePer = GetSizeCher(ComboBox7.Text)
        AlbumNamePer = "," & AlbumNamePer & ","

        AlbumNamePer1 = mensituComboBox.Text
        AlbumNamePer1 = "," & AlbumNamePer1 & ","

        AlbumNamePer2 = ComboBox8.Text
        AlbumNamePer2 = "," & AlbumNamePer2 & ","

        AlbumNamePer3 = ComboBox9.Text
        AlbumNamePer3 = "," & AlbumNamePer3 & ","

        AlbumNamePer4 = Hyoushi_nameComboBox.Text
        AlbumNamePer4 = "," & AlbumNamePer4 & ","

        '②
        If AlbumNameOpt = "" Then AlbumNameOpt = " AND ALBM_OPTION_NM = '0'"

        Dim Dr As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow()
        Dim DrB As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODERow()
        Dim DrC As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOXRow()
        Dim DrD As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow()
        Dim DrE As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLERow()

        Try
            If AlbumName <> "" And AlbumNamePer <> "" Then '変更 120613
                ' Here the album name uses LIKE with no % around it, so the stored ALBM_NM must be
                ' exactly ',name,' and not a longer list. LMNT_NM is checked against the mensitu
                ' combo's value. Sorting by ID DESC puts the newest row first.
                DrE = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLE.Select("ALBM_NM LIKE '" & AlbumName & "' AND (ALBM_SZ LIKE '%" & AlbumNamePer & "%' OR ALBM_SZ = ',0,') AND (LMNT_NM LIKE '%" & AlbumNamePer1 & "%' OR LMNT_NM =',0,')" & AlbumNameOpt, "ID DESC")

                If DrE.Length > 0 Then
                    cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                    lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True

                    Dim Icnt As Integer = 0
                    cmb_DATA_ALBUM_AL_BB_STYLE.Items.Clear()
                    Dim LABEL_str As String = ""

                    ' A style name is added only when CheckSameItem reports it is not already in
                    ' the list, so styles repeated across rows appear once.
                    For Icnt = 0 To DrE.Length - 1
                        Dim BB_STYLE_Cher As Boolean = CheckSameItem(cmb_DATA_ALBUM_AL_BB_STYLE, DrE(Icnt).STYLE_NM)
                        If BB_STYLE_Cher = False Then cmb_DATA_ALBUM_AL_BB_STYLE.Items.Add(DrE(Icnt).STYLE_NM)
                    Next

                    ' The caption comes from the first row, which is the highest ID. If that row's
                    ' LABEL is empty, a fixed default caption is used instead.
                    If DrE(0).LABEL <> "" Then
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = DrE(0).LABEL
                    Else
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = "製本スタイル"
                    End If
                    ' The combo was just cleared, so selecting item 0 here sets a fresh selection.
                    ' The loop always adds the first style, so item 0 exists.
                    cmb_DATA_ALBUM_AL_BB_STYLE.Text = cmb_DATA_ALBUM_AL_BB_STYLE.Items(0).ToString
                Else
                    cmb_DATA_ALBUM_AL_BB_STYLE.Visible = False
                    lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = False
                    ' When no style applies, the style code box is cleared along with hiding the
                    ' controls, so a stale code from an earlier page cannot remain.
                    txt_DATA_ALBUM_AL_BB_STYLE_code.Text = ""
                End If
            End If

        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        Try
            If AlbumName <> "" And AlbumNamePer <> "" Then '変更 120613
                ' All five selections must match. Page is matched against PG_NM, the mensitu value
                ' against TXTR_NM, ComboBox9 against LMNT_NM, and the cover against CVR_NM. Any
                ' column holding ',0,' accepts any value.
                DrB = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.Select("ALBM_NM LIKE '" & AlbumName & "' AND (ALBM_SZ LIKE '%" & AlbumNamePer & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & AlbumNamePer2 & "%'  OR PG_NM = ',0,') AND (TXTR_NM LIKE '%" & AlbumNamePer1 & "%' OR TXTR_NM = ',0,') AND (LMNT_NM LIKE '%" & AlbumNamePer3 & "%' OR LMNT_NM = ',0,') AND (CVR_NM LIKE '%" & AlbumNamePer4 & "%' OR CVR_NM = ',0,')")
                If DrB.Length > 0 Then
                    ' Only the first matching row supplies the album code and the reprint code.
                    ' Further matches are ignored.
                    DATA_ALBUM_AL_ALBUM_CODE.Text = DrB(0).ALBM_CD
                    DATA_ALBUM_AL_ALBUM_CODE_2.Text = DrB(0).RPRNT_CD
                Else
                    DATA_ALBUM_AL_ALBUM_CODE.Text = ""
                    DATA_ALBUM_AL_ALBUM_CODE_2.Text = ""
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        Try
            If AlbumName <> "" And AlbumNamePer <> "" Then '変更 120613
                ' Mini-book rows are matched by album, size, page and the ComboBox9 value. ID ASC
                ' makes the oldest row's name the default selection.
                DrD = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI.Select("ALBM_NM LIKE '%" & AlbumName & "%' AND (ALBM_SZ LIKE '%" & AlbumNamePer & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & AlbumNamePer2 & "%'  OR PG_NM = ',0,') AND (IN_UVMEN_NM LIKE '%" & AlbumNamePer3 & "%' OR IN_UVMEN_NM = ',0,')", "ID ASC")
                If DrD.Length > 0 Then
                    Dim Icnt As Integer = 0

                    GroupBox4.Visible = True

                    MinibookComboBox.Items.Clear()
                    For Icnt = 0 To DrD.Length - 1
                        Dim MINIBASE_NM_Cher As Boolean = CheckSameItem(MinibookComboBox, DrD(Icnt).MNBK_NM)
                        If MINIBASE_NM_Cher = False Then MinibookComboBox.Items.Add(DrD(Icnt).MNBK_NM)
                    Next
                    ' Setting the text to the first name selects it, which can raise
                    ' MinibookComboBox_SelectedIndexChanged and fill that mini-book's code and
                    ' option list.
                    MinibookComboBox.Text = MinibookComboBox.Items(0).ToString
                Else
                    GroupBox4.Visible = False

                    MinibookComboBox.Items.Clear()
                    ' With no mini-book available, the mini-book option combo is hidden as well,
                    ' because its contents depended on a mini-book selection.
                    ComboBox12.Visible = False
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        Try
            If AlbumName <> "" And AlbumNamePer <> "" Then '変更 120613
                ' Boxes depend only on album and size, not on page, so this list changes on a page
                ' change only through those shared filters.
                DrC = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX.Select("ALBM_NM LIKE '%" & AlbumName & "%' AND (ALBM_SZ LIKE '%" & AlbumNamePer & "%' OR ALBM_SZ = ',0,')", "ID ASC")
                If DrC.Length > 0 Then
                    GroupBox2.Visible = True

                    Box_nameComboBox.Items.Clear()
                    Dim Icnt As Integer = 0
                    Dim NameStr As String = ""
                    For Icnt = 0 To DrC.Length - 1
                        Dim BOX_NM_Cher As Boolean = CheckSameItem(Box_nameComboBox, DrC(Icnt).BOX_NM)
                        If BOX_NM_Cher = False Then Box_nameComboBox.Items.Add(DrC(Icnt).BOX_NM)
                    Next
                    ' Selecting the first box can raise Box_nameComboBox_SelectedIndexChanged,
                    ' which looks up the box code and its option list.
                    Box_nameComboBox.Text = Box_nameComboBox.Items(0).ToString
                Else
                    GroupBox2.Visible = False
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        Dim AlbumNamePer8 As String

        AlbumNamePer8 = ComboBox2.Text
        AlbumNamePer8 = "," & AlbumNamePer8 & ","

        Dim AlbumNamePer7 As String

        AlbumNamePer7 = ComboBox1.Text
        AlbumNamePer7 = "," & AlbumNamePer7 & ","

        Dim OptSQL As String
        Dim Iint As Integer
        Dim Icnt01 As Integer
        Dim Ipnt As Integer
        Dim Icnt02 As Integer

        Try
            If AlbumName <> "" And AlbumNamePer <> "" Then '変更 120613
                ' CVR_NM also accepts any row containing '!', so options that exclude certain
                ' covers are fetched here. They are then dropped per cover in the loop below.
                ' Lamination is taken from ComboBox1 and the base-paper colour from ComboBox2.
                OptSQL = "(ALBM_NM LIKE '%" & AlbumName & "%' OR ALBM_NM = ',0,') AND (ALBM_SZ LIKE '%" & AlbumNamePer & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & AlbumNamePer2 & "%' OR PG_NM = ',0,') AND (CVR_NM LIKE '%" & AlbumNamePer4 & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%') AND (LMNT_NM LIKE '%" & AlbumNamePer7 & "%' OR LMNT_NM = ',0,') AND (DODAISI_COL LIKE '%" & AlbumNamePer8 & "%' OR DODAISI_COL = ',0,')"
                Dr = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select(OptSQL, SortPater)

                If Dr.Length > 0 Then
                    ' Old_Chek is resized to 12 entries (indexes 0 to 11). The option boxes that
                    ' currently have both a name and a code are packed into it from index 0, so
                    ' the user's choices can be restored after the boxes are rebuilt.
                    ReDim Old_Chek(11)

                    Ipnt = 0
                    For Icnt01 = 0 To 11
                        If optNameTxt(Icnt01).Text <> "" And optCodeTxt(Icnt01).Text <> "" Then
                            Old_Chek(Ipnt).t_name = optNameTxt(Icnt01).Text
                            Old_Chek(Ipnt).t_code = optCodeTxt(Icnt01).Text
                            Ipnt = Ipnt + 1
                        End If
                    Next
                    ' Erasing happens only after the snapshot above, because it resets the option
                    ' controls the snapshot reads from.
                    AllOpt_Erase()

                    Iint = 0
                    Icnt02 = 0
                    ' Iint is the next free checkbox slot. It advances only when an option is
                    ' actually shown, so the visible checkboxes stay packed from index 0.
                    For Icnt02 = 0 To Dr.Length - 1
                        If Dr(Icnt02).ALBM_OPTION_NM <> "" Then
                            Dim COVER As String = Dr(Icnt02).CVR_NM
                            Dim CheckKEY As Integer = 0
                            Dim CheckFlg As Boolean = False
                            ' An option name that already appears on a visible checkbox is not
                            ' added again. This covers the case where several rows carry the same
                            ' option name.
                            For CheckKEY = 0 To 11
                                If optCheck(CheckKEY).Visible = True Then
                                    If optCheck(CheckKEY).Text = Dr(Icnt02).ALBM_OPTION_NM Then
                                        CheckFlg = True
                                        Exit For
                                    End If
                                End If
                            Next
                            If CheckFlg = False Then
                                ' A cover entry written as ',!X,' excludes the option for cover X.
                                ' For example, with CVR_NM ',!Leather,' and cover Leather, the
                                ' option is not shown, but it is shown for any other cover.
                                If COVER.Contains(",!" & Hyoushi_nameComboBox.Text & ",") <> True Then
                                    optCheck(Iint).Visible = True
                                    optCheck(Iint).Text = Dr(Icnt02).ALBM_OPTION_NM
                                    Iint = Iint + 1
                                End If
                            End If

                            Dim Icnt03 As Integer = 0
                            For Icnt03 = 0 To 11
                                Dim Optcode As String = ""
                                Dim Optname As String = ""
                                Optname = Old_Chek(Icnt03).t_name
                                Optcode = Old_Chek(Icnt03).t_code
                                ' The last shown checkbox is re-checked if its name matches a
                                ' saved choice, and the saved name and code are written back into
                                ' the same slot. Iint > 0 guards the Iint - 1 index before any
                                ' option has been shown.
                                If Optname <> "" AndAlso Iint > 0 AndAlso optCheck(Iint - 1).Text = Optname Then
                                    optCheck(Iint - 1).Checked = True
                                    optNameTxt(Iint - 1).Text = Optname
                                    optCodeTxt(Iint - 1).Text = Optcode
                                    Exit For
                                End If
                            Next
                        End If
                    Next
                Else
                    ' When no option rows match, all option controls are erased and no snapshot is
                    ' taken, so earlier choices are not restored later.
                    Call AllOpt_Erase()
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try
    End Sub

    Private Sub Box_nameComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Box_nameComboBox.SelectedIndexChanged
        Dim DrA As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOXRow()
        Dim DrC As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COLRow()

        Dim AlbumName As String

        AlbumName = ComboBox6.Text
        AlbumName = "," & AlbumName & ","

        Dim AlbumNamePer As String
        Dim AlbumNamePer1 As String

        AlbumNamePer = GetSizeCher(ComboBox7.Text)
        AlbumNamePer = "," & AlbumNamePer & ","

        AlbumNamePer1 = Box_nameComboBox.Text
        AlbumNamePer1 = "," & AlbumNamePer1 & ","

        Try
            ' '-' in the box combo means no box, so it is treated like an empty selection and the
            ' box controls are reset.
            If AlbumName <> "" And Not (Box_nameComboBox.Text = "-") Then
                ' BOX_NM is compared with = on the raw text, without comma wrapping, so the stored
                ' box name must equal the combo text exactly. Only the first row's BOX_CD is used.
                DrA = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX.Select("ALBM_NM LIKE '%" & AlbumName & "%' AND (ALBM_SZ LIKE '%" & AlbumNamePer & "%' OR ALBM_SZ = ',0,') AND BOX_NM = '" & Box_nameComboBox.Text & "'")
                If DrA.Length > 0 Then
                    txt_DATA_ALBUM_AL_BOX.Text = DrA(0).BOX_CD
                    cmbBoxQuantity.Visible = True
                    ' The quantity resets to 1 in every branch, so a new box choice never carries
                    ' over the previous quantity.
                    cmbBoxQuantity.Text = "1"
                    Label73.Visible = True
                Else
                    txt_DATA_ALBUM_AL_BOX.Text = ""
                    cmbBoxQuantity.Visible = False
                    cmbBoxQuantity.Text = "1"
                    Label73.Visible = False
                End If
            Else
                txt_DATA_ALBUM_AL_BOX.Text = ""
                cmbBoxQuantity.Visible = False
                cmbBoxQuantity.Text = "1"
                Label73.Visible = False
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        ' This block depends on the box code set just above, so it must run after it. If no code
        ' was found, or the code is '-', the option list is hidden and its code cleared.
        If txt_DATA_ALBUM_AL_BOX.Text <> "" And Not (txt_DATA_ALBUM_AL_BOX.Text = "-") Then
            Try
                If AlbumName <> "" Then
                    ' Unlike the box table, BOX_NM here is matched as a comma-list element with
                    ' the wrapped name. ALBM_NM also accepts ',0,' for options that apply to every
                    ' album.
                    DrC = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COL.Select("(ALBM_NM LIKE '%" & AlbumName & "%' OR ALBM_NM = ',0,') AND (ALBM_SZ LIKE '%" & AlbumNamePer & "%' OR ALBM_SZ = ',0,')AND BOX_NM LIKE '%" & AlbumNamePer1 & "%'", "ID ASC")
                    If DrC.Length > 0 Then
                        ComboBox11.Items.Clear()
                        ComboBox11.Visible = True
                        Dim Icnt As Integer = 0
                        For Icnt = 0 To DrC.Length - 1
                            Dim BOX_OPTION_Cher As Boolean = CheckSameItem(ComboBox11, DrC(Icnt).BOX_OPTION)
                            If BOX_OPTION_Cher = False Then ComboBox11.Items.Add(DrC(Icnt).BOX_OPTION)
                        Next
                        ' Selecting the first option can raise ComboBox11_SelectedIndexChanged,
                        ' which fills the option code and text boxes.
                        ComboBox11.Text = ComboBox11.Items(0).ToString
                    Else
                        ComboBox11.Items.Clear()
                        ComboBox11.Visible = False
                        txt_DATA_ALBUM_AL_BOX_COL.Text = ""
                    End If
                End If
            Catch ex As Exception
                lstInfo.Items.Add(ex.Message)
            End Try
        Else
            ComboBox11.Items.Clear()
            ComboBox11.Visible = False
            Me.txt_DATA_ALBUM_AL_BOX_COL.Text = ""
        End If
    End Sub

    Private Sub ComboBox11_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox11.SelectedIndexChanged

        Dim DrE As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COLRow()
        Dim AlbumName As String
        Dim AlbumNamePer As String
        Dim AlbumNamePer1 As String
        Dim AlbumNamePer7 As String

        AlbumName = ComboBox6.Text
        AlbumName = "," & AlbumName & ","

        AlbumNamePer = GetSizeCher(ComboBox7.Text)
        AlbumNamePer = "," & AlbumNamePer & ","

        AlbumNamePer1 = Box_nameComboBox.Text
        AlbumNamePer1 = "," & AlbumNamePer1 & ","

        ' The option text is not comma-wrapped because BOX_OPTION is compared with = below, so the
        ' stored value must equal the combo text exactly.
        AlbumNamePer7 = ComboBox11.Text

        Try
            If AlbumName <> "" Then
                DrE = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COL.Select("(ALBM_NM LIKE '%" & AlbumName & "%' OR ALBM_NM = ',0,') AND (ALBM_SZ LIKE '%" & AlbumNamePer & "%' OR ALBM_SZ = ',0,')AND BOX_NM LIKE '%" & AlbumNamePer1 & "%' AND BOX_OPTION = '" & AlbumNamePer7 & "'")
                If DrE.Length > 0 Then
                    ' The first matching row supplies both the option code and the option text
                    ' shown in the second text box.
                    txt_DATA_ALBUM_AL_BOX_COL.Text = DrE(0).OPTION_CD
                    Me.txt_txt_DATA_ALBUM_AL_BOX_COL.Text = DrE(0).BOX_OPTION
                Else
                    txt_DATA_ALBUM_AL_BOX_COL.Text = ""
                    Me.txt_txt_DATA_ALBUM_AL_BOX_COL.Text = ""
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try
    End Sub

    Private Sub MinibookComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MinibookComboBox.SelectedIndexChanged
        Dim DrA As ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COLRow()
        Dim DrB As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow()

        Dim AlbumName As String

        AlbumName = ComboBox6.Text
        AlbumName = "," & AlbumName & ","

        Dim AlbumNamePer As String
        Dim AlbumNamePer1 As String
        Dim AlbumNamePer2 As String
        Dim AlbumNamePer3 As String


        AlbumNamePer = GetSizeCher(ComboBox7.Text)
        AlbumNamePer = "," & AlbumNamePer & ","

        AlbumNamePer1 = ComboBox8.Text
        AlbumNamePer1 = "," & AlbumNamePer1 & ","

        AlbumNamePer2 = MinibookComboBox.Text
        AlbumNamePer2 = "," & AlbumNamePer2 & ","


        AlbumNamePer3 = ComboBox9.Text
        AlbumNamePer3 = "," & AlbumNamePer3 & ","

        Try
            If AlbumName <> "" And AlbumNamePer <> "" Then
                ' The mini-book name is compared with = on the raw combo text, so the stored
                ' MNBK_NM must equal it exactly. The first row supplies the option and reprint
                ' codes.
                DrB = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI.Select("ALBM_NM LIKE '%" & AlbumName & "%' AND (ALBM_SZ LIKE '%" & AlbumNamePer & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & AlbumNamePer1 & "%' OR PG_NM = ',0,') AND (IN_UVMEN_NM LIKE '%" & AlbumNamePer3 & "%' OR IN_UVMEN_NM = ',0,') AND MNBK_NM = '" & MinibookComboBox.Text & "'")
                If DrB.Length > 0 Then
                    txt_DATA_ALBUM_AL_MINI.Text = DrB(0).OPTION_CD
                    txt_DATA_ALBUM_AL_MINI2.Text = DrB(0).RPRNT_CD
                    cmbMiniQuantity_1.Visible = True
                    cmbMiniQuantity_1.Text = "1"
                    Label19.Visible = True
                Else
                    txt_DATA_ALBUM_AL_MINI.Text = ""
                    txt_DATA_ALBUM_AL_MINI2.Text = ""

                    cmbMiniQuantity_1.Visible = False
                    ' When there is no match, the quantity still resets to 1 so that a later match
                    ' starts from 1. It is also hidden so no quantity is shown for a missing
                    ' mini-book.
                    cmbMiniQuantity_1.Text = "1"
                    Label19.Visible = False
                End If
            Else
                cmbMiniQuantity_1.Visible = False
                cmbMiniQuantity_1.Text = "1"
                Label19.Visible = False
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

        Try
            If AlbumName <> "" And AlbumNamePer <> "" Then
                ' Here MNBK_NM is compared with = against the comma-wrapped name, so only a stored
                ' value of exactly ',name,' matches, not a longer list.
                DrA = ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COL.Select("ALBM_NM LIKE '%" & AlbumName & "%' AND (ALBM_SZ LIKE '%" & AlbumNamePer & "%' OR ALBM_SZ = ',0,') AND MNBK_NM = '" & AlbumNamePer2 & "'", "ID ASC")
                If DrA.Length > 0 Then
                    ComboBox12.Visible = True
                    ComboBox12.Items.Clear()
                    Dim Icnt As Integer = 0
                    For Icnt = 0 To DrA.Length - 1
                        Dim MNBK_OPTIN_NM_Cher As Boolean = CheckSameItem(ComboBox12, DrA(Icnt).MNBK_OPTIN_NM)
                        If MNBK_OPTIN_NM_Cher = False Then ComboBox12.Items.Add(DrA(Icnt).MNBK_OPTIN_NM)
                    Next
                    ' Selecting the first mini-book option can raise
                    ' ComboBox12_SelectedIndexChanged, which fills the option name and code boxes.
                    ComboBox12.Text = ComboBox12.Items(0).ToString
                Else
                    ComboBox12.Items.Clear()
                    ComboBox12.Visible = False
                    ' With no options available, both the option name and code boxes are cleared,
                    ' so no code from a previous mini-book remains.
                    Me.txt_DATA_ALBUM_AL_MINI_COL.Text = ""
                    Me.txt_DATA_ALBUM_AL_MINI_COL_CODE.Text = ""
                End If
            End If
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try

    End Sub

    Private Sub ComboBox12_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox12.SelectedIndexChanged
        Dim DrC As ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COLRow()
        Dim AlbumName As String
        Dim sizeStr As String
        Dim AlbumNamePer As String
        Dim AlbumNamePer1 As String
        Dim AlbumNamePer2 As String
        Dim AlbumNamePer4 As String

        AlbumName = ComboBox6.Text
        AlbumName = "," & AlbumName & ","

        sizeStr = GetSizeCher(ComboBox7.Text)

        AlbumNamePer = sizeStr
        AlbumNamePer = "," & AlbumNamePer & ","

        AlbumNamePer1 = ComboBox8.Text
        AlbumNamePer1 = "," & AlbumNamePer1 & ","

        AlbumNamePer2 = MinibookComboBox.Text
        AlbumNamePer2 = "," & AlbumNamePer2 & ","

        AlbumNamePer4 = ComboBox12.Text

        Try
            If AlbumName <> "" And AlbumNamePer <> "" Then
                ' This uses the same comma-wrapped mini-book match as the option list above, with
                ' the option name compared exactly. ID ASC makes the oldest matching row supply
                ' the code.
                DrC = ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COL.Select("ALBM_NM LIKE '%" & AlbumName & "%' AND (ALBM_SZ LIKE '%" & AlbumNamePer & "%' OR ALBM_SZ = ',0,')  AND MNBK_NM = '" & AlbumNamePer2 & "' AND MNBK_OPTIN_NM = '" & AlbumNamePer4 & "'", "ID ASC")
                If DrC.Length > 0 Then
                    ' The option name and its code are written together from one row, so the two
                    ' boxes always describe the same option.
                    Me.txt_DATA_ALBUM_AL_MINI_COL.Text = DrC(0).MNBK_OPTIN_NM
                    txt_DATA_ALBUM_AL_MINI_COL_CODE.Text = DrC(0).OPTION_CD
                Else
                    Me.txt_DATA_ALBUM_AL_MINI_COL.Text = ""
                    txt_DATA_ALBUM_AL_MINI_COL_CODE.Text = ""
                End If
            End If
        Catch ex As Exception
            Me.lstInfo.Items.Add(ex.Message)
        End Try

    End Sub

End Class
