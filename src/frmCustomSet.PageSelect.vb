' When the page selection changes, this handler rebuilds the dependent dropdowns and option check
' boxes by filtering in-memory DataSet tables with the form's current selections. It runs its
' blocks in a fixed order: mini-book names, mini-book options, box names, box options, then album
' options. Later blocks read the text chosen by earlier ones, so that order must be kept. Each
' list keeps the user's earlier choice if it is still offered and otherwise falls back to the
' first item. Errors in a block are written to the main form's info list, and the next block still
' runs.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb

Partial Public Class frmCustomSet
    Inherits System.Windows.Forms.Form


    Private Sub ComboBox8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox8.SelectedIndexChanged
        DL_XML_NEW_CSTM = False

        ComboBox8.BackColor = SystemColors.Window

        Dim AldCheck As Boolean
        Dim Minibox_str As String = ComboBox6.Text
        ' Values are wrapped in commas so that LIKE '%,x,%' matches x only as a whole entry of a
        ' comma-separated column; for example ",20," matches ",10,20,30," but not ",120,".
        Minibox_str = "," & Minibox_str & ","
        Dim MNBK_str As String
        ' SZ_str keeps the unwrapped size so the emptiness tests below can tell whether
        ' GetSizeCher returned anything; SZ_str1 is the wrapped form used inside the filters.
        Dim SZ_str As String = GetSizeCher(ComboBox7.Text)
        Dim SZ_str1 As String = SZ_str
        SZ_str1 = "," & SZ_str1 & ","
        Dim PG_str As String = mensituComboBox.Text
        PG_str = "," & PG_str & ","
        Dim PGCHR_str As String = ComboBox8.Text
        PGCHR_str = "," & PGCHR_str & ","
        Dim ALictm_str As String = ComboBox9.Text
        ALictm_str = "," & ALictm_str & ","
        Dim CV_str As String = Hyoushi_nameComboBox.Text
        CV_str = "," & CV_str & ","
        Dim bx_str As String
        Dim tmpstr As String = ""
        Dim bl As Boolean
        AldCheck = False

        Dim pgchr_btwn As String

        Try
            ' Both a mini-box name and a size are required; otherwise this block is skipped and
            ' the mini-book list keeps its previous items.
            If ComboBox6.Text <> "" And SZ_str <> "" Then
                If PGCHR_str = "6P" Then
                    pgchr_btwn = "6P%"
                Else
                    pgchr_btwn = "%" & PGCHR_str & "%"
                End If

                Dim dt As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow()
                ' For size, page and ALictm, a row matches either by containing the wrapped value
                ' or by holding ",0,", which lets the row apply to any value. Matching rows come
                ' back in sortPatern order.
                dt = CType(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI.Select("ALBM_NM LIKE '%" & Minibox_str _
                          & "%' AND (ALBM_SZ LIKE '%" & SZ_str1 & "%' OR ALBM_SZ = ',0,')" _
                          & " AND (PG_NM LIKE '%" & PGCHR_str & "%' " _
                          & " OR PG_NM = ',0,')" _
                          & " AND (IN_UVMEN_NM LIKE '%" & ALictm_str & "%' OR IN_UVMEN_NM = ',0,')", sortPatern), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow())

                If dt.Length > 0 Then

                    Dim i As Integer = 0
                    tmpstr = ""
                    bl = False

                    ' The current text is saved before the list is cleared so the user's choice
                    ' survives if the new rows still offer it.
                    tmpstr = MinibookComboBox.Text

                    GroupBox4.Visible = True

                    MinibookComboBox.Items.Clear()

                    For i = 0 To dt.Length - 1
                        MinibookComboBox.Items.Add(dt(i).MNBK_NM)
                        If dt(i).MNBK_NM = tmpstr Then
                            bl = True
                        End If
                    Next i
                    If bl Then
                        MinibookComboBox.Text = tmpstr
                    Else
                        ' Items(0) always exists here, because dt.Length > 0 and one item was
                        ' added per row.
                        MinibookComboBox.Text = CType(MinibookComboBox.Items(0), String)
                    End If

                Else
                    ' With no mini-book the option combo is hidden too, since its contents depend
                    ' on the mini-book name.
                    GroupBox4.Visible = False
                    MinibookComboBox.Items.Clear()
                    ComboBox12.Visible = False
                End If
            End If


        Catch exp As Exception
            ' The exception is logged instead of rethrown, so the box and option blocks below
            ' still run.
            frmMain.lstInfo.Items.Add(exp.Message)
        End Try

        ' This is read after the block above so that the option filter uses the mini-book
        ' selection just rebuilt.
        MNBK_str = MinibookComboBox.Text
        MNBK_str = "," & MNBK_str & ","

        Try
            If ComboBox6.Text <> "" And SZ_str <> "" Then

                Dim dt As ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COLRow()
                ' MNBK_NM is compared with equality against the comma-wrapped name, so only rows
                ' whose stored name carries the surrounding commas match.
                dt = CType(Me.ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COL.Select("ALBM_NM LIKE '%" & Minibox_str _
                          & "%' AND (ALBM_SZ LIKE '%" & SZ_str1 & "%' OR ALBM_SZ = ',0,')" _
                          & " AND MNBK_NM = '" & MNBK_str & "'", sortPatern), ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COLRow())

                If dt.Length > 0 Then
                    ComboBox12.Visible = True
                    Dim i As Integer
                    tmpstr = ""
                    bl = False
                    tmpstr = ComboBox12.Text

                    ComboBox12.Items.Clear()
                    For i = 0 To dt.Length - 1
                        ComboBox12.Items.Add(dt(i).MNBK_OPTIN_NM)
                        If dt(i).MNBK_OPTIN_NM = tmpstr Then
                            bl = True
                        End If
                    Next i
                    If bl Then
                        ComboBox12.Text = tmpstr
                    Else
                        ComboBox12.Text = ComboBox12.Items(0)
                    End If
                Else
                    ComboBox12.Items.Clear()
                    ComboBox12.Visible = False
                End If
            End If

        Catch exp As Exception
            frmMain.lstInfo.Items.Add(exp.Message)
        End Try

        Try
            If ComboBox6.Text <> "" And SZ_str <> "" Then
                Dim dt As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOXRow()
                ' Box rows are filtered only by mini-box name and size; page and cover do not
                ' narrow them.
                dt = CType(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX.Select("ALBM_NM LIKE '%" & Minibox_str _
                          & "%' AND (ALBM_SZ LIKE '%" & SZ_str1 & "%' OR ALBM_SZ = ',0,')", sortPatern), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOXRow())

                If dt.Length > 0 Then
                    GroupBox2.Visible = True
                    Dim i As Integer
                    tmpstr = ""
                    bl = False
                    tmpstr = Box_nameComboBox.Text
                    Box_nameComboBox.Items.Clear()
                    bx_str = ""
                    For i = 0 To dt.Length - 1
                        Box_nameComboBox.Items.Add(dt(i).BOX_NM)
                        If dt(i).BOX_NM = tmpstr Then
                            bl = True
                        End If
                    Next i
                    If bl Then
                        Box_nameComboBox.Text = tmpstr
                    Else
                        Box_nameComboBox.Text = CType(Box_nameComboBox.Items(0), String)
                    End If
                Else
                    GroupBox2.Visible = False
                End If
            End If

        Catch exp As Exception
            frmMain.lstInfo.Items.Add(exp.Message)
        End Try

        Dim tmpbx_Str As String = Box_nameComboBox.Text
        tmpbx_Str = "," & tmpbx_Str & ","

        ' "-" counts as no box, so the quantity controls appear only for a real box name. The
        ' quantity is reset to "1" in both branches, so any earlier quantity is dropped on every
        ' page change.
        If Box_nameComboBox.Text <> "" And Box_nameComboBox.Text <> "-" Then
            cmbBoxQuantity.Visible = True
            cmbBoxQuantity.Text = "1"
            Label73.Visible = True
        Else
            cmbBoxQuantity.Visible = False
            cmbBoxQuantity.Text = "1"
            Label73.Visible = False
        End If

        Try
            ' Unlike the other blocks, this one needs only a mini-box name and not a size. ALBM_NM
            ' also accepts ",0," here, and the box must appear in BOX_NM as a whole
            ' comma-separated entry.
            If ComboBox6.Text <> "" Then
                Dim dt As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COLRow()
                dt = CType(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COL.Select("(ALBM_NM LIKE '%" & Minibox_str _
          & "%' OR ALBM_NM = ',0,') AND (ALBM_SZ LIKE '%" & SZ_str1 & "%' OR ALBM_SZ = ',0,')AND BOX_NM LIKE '%" & tmpbx_Str & "%'", sortPatern), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COLRow())

                If dt.Length > 0 Then
                    Dim i As Integer
                    tmpstr = ""
                    bl = False
                    tmpstr = ComboBox11.Text
                    ComboBox11.Items.Clear()
                    ComboBox11.Visible = True
                    For i = 0 To dt.Length - 1
                        ComboBox11.Items.Add(dt(i).BOX_OPTION)
                        If dt(i).BOX_OPTION = tmpstr Then
                            bl = True
                        End If
                    Next i
                    If bl Then
                        ComboBox11.Text = tmpstr
                    Else
                        ComboBox11.Text = ComboBox11.Items(0)
                    End If
                Else
                    ComboBox11.Items.Clear()
                    ComboBox11.Visible = False
                End If
            End If

        Catch exp As Exception
            frmMain.lstInfo.Items.Add(exp.Message)
        End Try

        ' The wrapped ComboBox2 value filters DODAISI_COL in the album-option query below.
        Dim HYOU_col As String = ComboBox2.Text
        HYOU_col = "," & HYOU_col & ","

        Try
            If ComboBox6.Text <> "" And SZ_str <> "" Then

                Dim pgchr_btwn_opt As String
                If PGCHR_str = "6P" Then
                    pgchr_btwn_opt = "6P%"
                Else
                    pgchr_btwn_opt = "%" & PGCHR_str & "%"
                End If

                Dim tmppstr As String
                Dim tmppstr_col As String = ComboBox1.Text
                tmppstr_col = "," & tmppstr_col & ","
                ' Each of the six conditions also accepts ",0," as a match for any value. CVR_NM
                ' further accepts any row containing "!", because such rows carry cover exclusions
                ' that the loop below checks against the chosen cover.
                tmppstr = "(ALBM_NM LIKE '%" & Minibox_str & "%' OR ALBM_NM = ',0,') AND (ALBM_SZ LIKE '%" & SZ_str1 & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & pgchr_btwn_opt & "%' OR PG_NM = ',0,')" _
                 & " AND (CVR_NM LIKE '%" & CV_str & "%' OR CVR_NM = ',0,' OR CVR_NM LIKE '%!%') AND (LMNT_NM LIKE '%" & tmppstr_col & "%' OR LMNT_NM = ',0,') AND (DODAISI_COL LIKE '%" & HYOU_col & "%' OR DODAISI_COL = ',0,')"

                Dim dt As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow()
                dt = CType(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select(tmppstr, sortPatern), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow())

                If dt.Length > 0 Then
                    ' ReDim gives 12 empty slots, one per check box. j packs the names of the
                    ' checked boxes densely from slot 0, so the earlier selection can be restored
                    ' after the boxes are rebuilt.
                    ReDim Old_Chek(11)
                    Dim j As Integer = 0
                    For i As Integer = 0 To 11
                        If optCheck(i).Checked Then
                            Old_Chek(j).t_name = optCheck(i).Text
                            j = j + 1
                        End If
                    Next
                    ' The snapshot above must be taken before this call, because the check boxes
                    ' are then refilled from slot 0 upwards.
                    AllOpt_Erase()
                    Dim k As Integer = 0
                    For i As Integer = 0 To dt.Length - 1
                        ' Rows with an empty option name add no check box.
                        If dt(i).ALBM_OPTION_NM <> "" Then

                            Dim Item_name As String = dt(i).CVR_NM
                            Dim l As Integer = 0
                            Dim e_bl As Boolean = False
                            '表紙オプション
                            For l = 0 To 11
                                ' Only visible boxes are compared, so an option name already shown
                                ' by an earlier row is not added a second time.
                                If optCheck(l).Visible = True Then
                                    If optCheck(l).Text = dt(i).ALBM_OPTION_NM Then e_bl = True : Exit For
                                End If
                            Next

                            ' A row whose CVR_NM lists the current cover with a "!" prefix is
                            ' excluded for that cover. For example, CVR_NM ",A,!B," with cover B
                            ' selected contains ",!B,", so the option is not shown. k counts the
                            ' filled boxes, so shown options occupy slots 0 to k-1 in row order.
                            If Not e_bl And Not Item_name.Contains(",!" & Hyoushi_nameComboBox.Text & ",") Then
                                optCheck(k).Visible = True
                                optCheck(k).Text = dt(i).ALBM_OPTION_NM
                                k = k + 1
                            End If

                            Dim m As Integer = 0
                            ' Only the most recently filled box, k-1, is compared with the saved
                            ' names. If it was checked before, it is checked again and its name is
                            ' stored in optNameTxt at the same index.
                            For m = 0 To 11
                                Dim old_ok As String = ""
                                old_ok = Old_Chek(m).t_name
                                If old_ok <> "" Then
                                    If k > 0 AndAlso optCheck(k - 1).Text = old_ok Then
                                        optCheck(k - 1).Checked = True
                                        optNameTxt(k - 1) = old_ok
                                        Exit For
                                    End If
                                End If
                            Next
                        End If
                    Next
                End If
            End If

        Catch exp As Exception
            frmMain.lstInfo.Items.Add(exp.Message)
        End Try
    End Sub

End Class
