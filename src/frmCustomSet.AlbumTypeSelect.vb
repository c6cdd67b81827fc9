' Rebuilds the dependent album-option controls of frmCustomSet whenever a different album type is
' picked in ComboBox6. The handler runs a fixed chain of filtered Select calls on ALBUM_DBDataSet
' tables: size, pages, base colour, laminate, binding style, cover, inner texture, box, box
' option, minibook, minibook option, template, variation, the twelve optCheck slots and spine
' colour. Each stage reads the text left in combos by earlier stages, so the block order is the
' dependency order, and a combo refilled later in the method is read with its earlier value. Each
' combo refill keeps the user's previous choice when it is still offered and otherwise falls back
' to the first item, while most stages hide their control and label when no rows match. Every
' stage has its own Try, so a failure is written to frmMain.lstInfo and the later stages still
' run.
Imports System.Data.SqlClient
Imports Dart.Ftp
Imports Dart.PowerTCP.SecureFtp
Imports ICSharpCode.SharpZipLib.Checksums
Imports ICSharpCode.SharpZipLib.Zip
Imports Leadtools
Imports Leadtools.Codecs
Imports Leadtools.ImageProcessing
Imports Leadtools.WinForms
Imports System.Drawing.Imaging


Partial Public Class frmCustomSet
    Inherits Form

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        ComboBox6.BackColor = SystemColors.Window
        ' The handler starts from a reset state: the three option groups and the box and minibook
        ' option combos are hidden here and are shown again only by a stage that finds rows.
        ' AllOpt_Erase and AllCntIni run before any query.
        grpOption1.Visible = False
        grpOption2.Visible = False
        grpOption3.Visible = False
        ComboBox11.Visible = False
        ComboBox12.Visible = False
        AllOpt_Erase()
        AllCntIni()
        DL_XML_NEW_CSTM = False

        Dim tmp_box_nm As String = ""

        Dim TEMPKensu As Integer
        Dim tempStr As String

        Dim chToukiOK As Boolean

        Dim ALBM_CMB2 As String
        Dim ALBM_CMB1 As String

        chToukiOK = False

        ALBM_CMB2 = ComboBox6.Text
        ' Wrapping the text in commas turns it into a whole-token pattern. A list column holding
        ' ",A,B," matches LIKE '%,A,%', but ",AB," does not. Because of the wrapping this string
        ' is never empty, so the ALBM_CMB2 <> "" guards below pass even when ComboBox6 has no
        ' text.
        ALBM_CMB2 = "," & ALBM_CMB2 & ","


        Try
            If ALBM_CMB2 <> "" Then
                Dim dr2() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZERow
                ' Unlike most later stages, the size lookup compares ALBM_NM with '=' rather than
                ' LIKE. For example, ",X," matches a row holding exactly ",X," but not one holding
                ' ",X,Y,".
                dr2 = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZE.Select("ALBM_NM = '" & ALBM_CMB2 & "'", sortPatern)
                If dr2.Length > 0 Then
                    lbl_ALBUM_AL_SIZE.Visible = True
                    ComboBox7.Visible = True
                    Dim tempData As String = ""
                    Dim tempIdx As Boolean = False
                    ' The current size text is saved before Clear so the user's size survives the
                    ' album change if the new album still offers it. Otherwise Items(0) is taken,
                    ' which exists because dr2.Length > 0.
                    tempData = ComboBox7.Text

                    Dim ctr As Integer = 0
                    ComboBox7.Items.Clear()
                    Dim tmpstr As String = ""
                    For ctr = 0 To dr2.Length - 1
                        ' The displayed entries are the GetSizeName results, not the raw SZ_NM
                        ' values, so the remembered text is compared against the converted names.
                        tmpstr = GetSizeName(dr2(ctr).SZ_NM)
                        ComboBox7.Items.Add(tmpstr)

                        If tmpstr = tempData Then tempIdx = True
                    Next

                    If tempIdx = True Then
                        ComboBox7.Text = tempData
                    Else
                        ComboBox7.Text = ComboBox7.Items(0)
                    End If
                Else
                    lbl_ALBUM_AL_SIZE.Visible = False
                    ComboBox7.Visible = False
                End If
            End If
        Catch ex As Exception
            ' On failure, ComboBox7 keeps whatever visibility and items it had at that point, and
            ' the size token below is built from that state.
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        Dim __sizename As String = ""
        ALBM_CMB1 = ""

        If ComboBox7.Visible = True Then
            ' The displayed size is passed through GetSizeCher before it is wrapped, so the later
            ' filters do not see the converted display name. When ComboBox7 is hidden, the token
            ' becomes ",,", and LIKE '%,,%' then matches only rows whose size column contains an
            ' empty entry, or rows with the ',0,' wildcard.
            __sizename = GetSizeCher(ComboBox7.Text)
            ALBM_CMB1 = __sizename
        Else
            ALBM_CMB1 = ""
        End If
        ALBM_CMB1 = "," & ALBM_CMB1 & ","
        Try
            ' ALBM_CMB1 is at least ",," here, so both parts of this guard hold once the tokens
            ' are built. A row whose SZ_NM is exactly ',0,' applies to every size.
            If ALBM_CMB2 <> "" And ALBM_CMB1 <> "" Then
                Dim dr3() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGERow
                ' Pages match the album with LIKE, so a page row can list several album names in
                ' one comma list.
                dr3 = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGE.Select("ALBM_NM LIKE '%" & ALBM_CMB2 & "%' AND (SZ_NM LIKE '%" & ALBM_CMB1 & "%' OR SZ_NM = ',0,')", sortPatern)
                If dr3.Length > 0 Then
                    ComboBox8.Visible = True
                    lbl_ALBUM_AL_PAGE.Visible = True
                    Dim tempData As String = ""
                    Dim tempIdx As Boolean = False
                    tempData = ComboBox8.Text

                    Dim ctr As Integer = 0
                    ComboBox8.Items.Clear()
                    Dim tmpstr As String = ""
                    For ctr = 0 To dr3.Length - 1
                        ComboBox8.Items.Add(dr3(ctr).PG_NM)
                        If dr3(ctr).PG_NM = tempData Then tempIdx = True
                    Next

                    If tempIdx = True Then
                        ComboBox8.Text = tempData
                    Else
                        ComboBox8.Text = ComboBox8.Items(0)
                    End If
                Else
                    ComboBox8.Visible = False
                    lbl_ALBUM_AL_PAGE.Visible = False
                End If
            Else
                ComboBox8.Visible = False
                lbl_ALBUM_AL_PAGE.Visible = False
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        Try
            If ALBM_CMB2 <> "" Then
                Dim dr1() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COLRow
                ' Base colours are filtered by album only; the chosen size plays no part in this
                ' list.
                dr1 = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COL.Select("ALBM_NM LIKE '%" & ALBM_CMB2 & "%'", sortPatern)

                If dr1.Length > 0 Then
                    lbl_ALBUM_AL_BASE_COL.Visible = True
                    ComboBox2.Visible = True
                    TEMPKensu = 0
                    Dim tempData As String = ""
                    Dim tempIdx As Boolean = False
                    tempData = ComboBox2.Text
                    ComboBox2.Items.Clear()
                    For TEMPKensu = 0 To dr1.Length - 1
                        ComboBox2.Items.Add(dr1(TEMPKensu).BS_COL)
                        If dr1(TEMPKensu).BS_COL = tempData Then tempIdx = True
                    Next
                    If tempIdx = True Then
                        ComboBox2.Text = tempData
                    Else
                        ComboBox2.Text = ComboBox2.Items(0)
                    End If
                    ' The caption comes from the first matching row's LABEL when it is filled.
                    ' Otherwise a fixed default caption is used. The later stages repeat this
                    ' pattern.
                    If dr1(0).LABEL <> "" Then
                        lbl_ALBUM_AL_BASE_COL.Text = dr1(0).LABEL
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


        Dim tmpMensitu As String

        ' mensituComboBox is refilled only by the inner-texture stage further down. This therefore
        ' reads the texture chosen before this album change, and that older value drives the
        ' laminate and binding-style filters.
        tmpMensitu = mensituComboBox.Text
        tmpMensitu = "," & tmpMensitu & ","

        '〇中面質関係
        Try
            If ALBM_CMB2 <> "" And ALBM_CMB1 <> "" Then
                Dim dr5() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow
                ' Laminate rows need an exact album match, then either the size token or ',0,',
                ' and either the texture token or ',0,'. For example, TXTR_NM ",0," applies to any
                ' texture.
                dr5 = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN.Select("ALBM_NM = '" & ALBM_CMB2 & "' AND (SZ_NM LIKE '%" & ALBM_CMB1 & "%' OR SZ_NM = ',0,') AND (TXTR_NM LIKE '%" & tmpMensitu & "%' OR TXTR_NM =',0,')", sortPatern)

                '------------------中ページＵＶのこと

                If dr5.Length > 0 Then
                    '中面質中ページUVコンボ
                    ComboBox9.Visible = True
                    lbl_ALBUM_AL_IN_UVMEN.Visible = True
                    TEMPKensu = 0
                    Dim tempData As String = ""
                    Dim tempIdx As Boolean = False
                    tempData = ComboBox9.Text

                    ComboBox9.Items.Clear()
                    tempStr = ""
                    For TEMPKensu = 0 To dr5.Length - 1
                        ComboBox9.Items.Add(dr5(TEMPKensu).LMNT_NM)
                        If dr5(TEMPKensu).LMNT_NM = tempData Then tempIdx = True
                    Next

                    If dr5(0).LABEL <> "" Then
                        lbl_ALBUM_AL_IN_UVMEN.Text = dr5(0).LABEL
                    Else
                        lbl_ALBUM_AL_IN_UVMEN.Text = "中ページラミネート"
                    End If

                    If tempIdx = True Then
                        ComboBox9.Text = tempData
                    Else
                        ComboBox9.Text = ComboBox9.Items(0)
                    End If
                Else
                    lbl_ALBUM_AL_IN_UVMEN.Visible = False
                    ComboBox9.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        '----------------ALBM_CMB3---------------------------------------------
        Dim ALBM_CMB3 As String

        ' ALBM_CMB3 carries the laminate just chosen in ComboBox9. Its only use is the IN_UVMEN_NM
        ' condition of the minibook filter.
        ALBM_CMB3 = ComboBox9.Text
        ALBM_CMB3 = "," & ALBM_CMB3 & ","
        Try
            If ALBM_CMB2 <> "" And ALBM_CMB1 <> "" Then
                Dim dr16() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLERow
                ' Binding styles use the ALBM_SZ and LMNT_NM columns. LMNT_NM is compared with the
                ' texture token tmpMensitu, not with the laminate in ALBM_CMB3.
                dr16 = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLE.Select("ALBM_NM = '" & ALBM_CMB2 & "' AND (ALBM_SZ LIKE '%" & ALBM_CMB1 & "%' OR ALBM_SZ = ',0,') AND (LMNT_NM LIKE '%" & tmpMensitu & "%' OR LMNT_NM =',0,')", sortPatern)
                If dr16.Length > 0 Then
                    cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                    lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                    Dim ctr As Integer = 0
                    Dim tempData As String = ""
                    Dim tempIdx As Boolean = False

                    tempData = cmb_DATA_ALBUM_AL_BB_STYLE.Text

                    cmb_DATA_ALBUM_AL_BB_STYLE.Items.Clear()
                    Dim tmpstr As String = ""
                    For ctr = 0 To dr16.Length - 1

                        cmb_DATA_ALBUM_AL_BB_STYLE.Items.Add(dr16(ctr).STYLE_NM)

                        If dr16(ctr).STYLE_NM = tempData Then tempIdx = True

                    Next

                    If dr16(0).LABEL <> "" Then
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = dr16(0).LABEL
                    Else
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = "製本スタイル"
                    End If
                    If tempIdx = True Then
                        cmb_DATA_ALBUM_AL_BB_STYLE.Text = tempData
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
        '-----------------------------------------------------
        '表紙関係-----------------------------------------------------------------------
        Dim Hyousi_Nm As String
        ' Hyousi_Nm takes the page choice from ComboBox8. It is matched against PG_NM in the
        ' minibook and option filters.
        Hyousi_Nm = ComboBox8.Text
        Hyousi_Nm = "," & Hyousi_Nm & ","
        Try
            If ALBM_CMB2 <> "" And ALBM_CMB1 <> "" Then
                Dim dr3() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOURow
                dr3 = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU.Select("ALBM_NM LIKE '%" & ALBM_CMB2 & "%' AND (SZ_NM LIKE '%" & ALBM_CMB1 & "%' OR SZ_NM = ',0,')", sortPatern)

                If dr3.Length > 0 Then
                    '表紙
                    lbl_DATA_ALBUM_AL_HYOU.Visible = True
                    Hyoushi_nameComboBox.Visible = True
                    Dim ctr As Integer = 0
                    Dim tempData As String = ""
                    Dim tempIdx As Boolean = False

                    tempData = Hyoushi_nameComboBox.Text

                    Hyoushi_nameComboBox.Items.Clear()
                    For ctr = 0 To dr3.Length - 1

                        Hyoushi_nameComboBox.Items.Add(dr3(ctr).CVR_NM)

                        If dr3(ctr).CVR_NM = tempData Then tempIdx = True
                    Next
                    If dr3(0).LABEL <> "" Then
                        lbl_DATA_ALBUM_AL_HYOU.Text = dr3(0).LABEL
                    Else
                        lbl_DATA_ALBUM_AL_HYOU.Text = "表紙"
                    End If

                    If tempIdx = True Then
                        Hyoushi_nameComboBox.Text = tempData
                    Else
                        Hyoushi_nameComboBox.Text = Hyoushi_nameComboBox.Items(0)
                    End If
                Else
                    Hyoushi_nameComboBox.Visible = False
                    lbl_DATA_ALBUM_AL_HYOU.Visible = False
                    ' When no cover rows match, the item list is emptied as well as hidden, so no
                    ' stale covers stay selectable.
                    Hyoushi_nameComboBox.Items.Clear()
                End If
            Else
                Hyoushi_nameComboBox.Visible = False
                lbl_DATA_ALBUM_AL_HYOU.Visible = False
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try


        '---------------中面---------------------------------------
        Dim Naimen_Nm As String
        ' Naimen_Nm takes the cover choice just set in Hyoushi_nameComboBox. It is matched against
        ' CVR_NM in the template, variation, option and spine-colour filters.
        Naimen_Nm = Hyoushi_nameComboBox.Text
        Naimen_Nm = "," & Naimen_Nm & ","

        Try
            If ALBM_CMB2 <> "" And ALBM_CMB1 <> "" Then
                Dim dr4() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MENRow
                ' This stage refills mensituComboBox after its old text was already used at the
                ' laminate and binding-style stages. The new texture only affects filters on the
                ' next run of this handler.
                dr4 = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MEN.Select("ALBM_NM = '" & ALBM_CMB2 & "' AND (SZ_NM LIKE '%" & ALBM_CMB1 & "%' OR SZ_NM = ',0,')", sortPatern)

                If dr4.Length > 0 Then

                    '中面
                    mensituComboBox.Visible = True
                    lbl_ALBUM_AL_IN_MEN.Visible = True

                    TEMPKensu = 0
                    Dim tempData As String = ""
                    Dim tempIdx As Boolean = False

                    tempData = mensituComboBox.Text

                    mensituComboBox.Items.Clear()
                    tempStr = ""
                    For TEMPKensu = 0 To dr4.Length - 1

                        mensituComboBox.Items.Add(dr4(TEMPKensu).TXTR_NM)

                        If dr4(TEMPKensu).TXTR_NM = tempData Then tempIdx = True

                    Next

                    If dr4(0).LABEL <> "" Then
                        lbl_ALBUM_AL_IN_MEN.Text = dr4(0).LABEL
                    Else
                        lbl_ALBUM_AL_IN_MEN.Text = "中面質"
                    End If

                    If tempIdx = True Then
                        mensituComboBox.Text = tempData
                    Else
                        mensituComboBox.Text = mensituComboBox.Items(0)
                    End If
                Else
                    mensituComboBox.Visible = False
                    lbl_ALBUM_AL_IN_MEN.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try
        '-----------------------------------------------------------------


        '〇アイテム
        Try
            If ALBM_CMB2 <> "" And ALBM_CMB1 <> "" Then
                Dim dr6() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOXRow
                dr6 = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX.Select("ALBM_NM LIKE '%" & ALBM_CMB2 & "%' AND (ALBM_SZ LIKE '%" & ALBM_CMB1 & "%' OR ALBM_SZ = ',0,')", sortPatern)

                If dr6.Length > 0 Then
                    Dim tempData As String = ""
                    Dim tempIdx As Boolean = False

                    tempData = Box_nameComboBox.Text

                    GroupBox2.Visible = True
                    Box_nameComboBox.Items.Clear()
                    Dim NUM1 As Integer = 0
                    tempStr = ""
                    ' Only the first row's BOX_NM is checked. If it is empty, no items are added
                    ' and the check after the block hides GroupBox2 even though rows matched.
                    If dr6(NUM1).BOX_NM <> "" Then

                        For NUM1 = 0 To dr6.Length - 1

                            Box_nameComboBox.Items.Add(dr6(NUM1).BOX_NM)

                            If dr6(NUM1).BOX_NM = tempData Then tempIdx = True

                        Next
                        If tempIdx = True Then
                            Box_nameComboBox.Text = tempData
                        Else
                            Box_nameComboBox.Text = Box_nameComboBox.Items(0)
                        End If

                    End If
                    If Box_nameComboBox.Items.Count = 0 Then Me.GroupBox2.Visible = False
                Else

                    GroupBox2.Visible = False

                End If
            End If


        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try
        Box_nameComboBox.BackColor = SystemColors.Window

        '-----------------------------------------------------------------
        '8=箱名=9
        Dim BoxName_Nm As String
        BoxName_Nm = Box_nameComboBox.Text

        BoxName_Nm = "," & BoxName_Nm & ","

        ' A box name of "-" is treated the same as no box. The quantity is set to "1" in both
        ' branches, so any earlier box quantity is discarded on an album change.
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
            If ALBM_CMB2 <> "" Then

                Dim dr8() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COLRow
                ' Box options accept the album or ',0,' and the size or ',0,', but the box name
                ' has no wildcard. The wrapped name, for example ",-," for "-", must appear in
                ' BOX_NM.
                dr8 = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COL.Select("(ALBM_NM LIKE '%" & ALBM_CMB2 & "%' OR ALBM_NM = ',0,') AND (ALBM_SZ LIKE '%" & ALBM_CMB1 & "%' OR ALBM_SZ = ',0,')AND BOX_NM LIKE '%" & BoxName_Nm & "%'", sortPatern)

                If dr8.Length > 0 Then
                    Dim tempData As String = ""
                    Dim tempIdx As Boolean = False

                    tempData = ComboBox11.Text
                    ComboBox11.Items.Clear()
                    ComboBox11.Visible = True
                    Dim tmp As Integer = 0
                    For tmp = 0 To dr8.Length - 1
                        ComboBox11.Items.Add(dr8(tmp).BOX_OPTION)
                        If dr8(tmp).BOX_OPTION = tempData Then tempIdx = True
                    Next
                    If tempIdx = True Then
                        ComboBox11.Text = tempData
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
        '------------------------------------------
        '＜Minibook＞

        Try
            If ALBM_CMB2 <> "" And ALBM_CMB1 <> "" Then
                Dim dr9() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow
                ' Minibooks are filtered on four dimensions: album, size, the page token Hyousi_Nm
                ' and the laminate token ALBM_CMB3. Each of the last three also accepts ',0,'.
                dr9 = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI.Select("ALBM_NM LIKE '%" & ALBM_CMB2 & "%' AND (ALBM_SZ LIKE '%" & ALBM_CMB1 & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & Hyousi_Nm & "%'  OR PG_NM = ',0,') AND (IN_UVMEN_NM LIKE '%" & ALBM_CMB3 & "%' OR IN_UVMEN_NM = ',0,')", sortPatern)

                If dr9.Length > 0 Then
                    Dim tempData As String = ""
                    Dim tempIdx As Boolean = False
                    TEMPKensu = 0
                    tempData = MinibookComboBox.Text

                    GroupBox4.Visible = True

                    MinibookComboBox.Items.Clear()
                    For TEMPKensu = 0 To dr9.Length - 1

                        MinibookComboBox.Items.Add(dr9(TEMPKensu).MNBK_NM)

                        If dr9(TEMPKensu).MNBK_NM = tempData Then tempIdx = True

                    Next

                    If tempIdx = True Then
                        MinibookComboBox.Text = tempData
                    Else
                        MinibookComboBox.Text = MinibookComboBox.Items(0)
                    End If

                Else
                    ' With no minibooks, the minibook option combo is hidden here too. The next
                    ' stage then decides again with an empty minibook token.
                    GroupBox4.Visible = False
                    MinibookComboBox.Items.Clear()
                    ComboBox12.Visible = False
                End If

            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try
        '-------------------------
        '6は=Minibook
        Dim MINI_NM As String
        MINI_NM = MinibookComboBox.Text
        MINI_NM = "," & MINI_NM & ","
        ' As with the box, "-" means no minibook, and the quantity is reset to "1" either way.
        If MinibookComboBox.Text <> "" And MinibookComboBox.Text <> "-" Then
            cmbMiniQuantity.Visible = True
            cmbMiniQuantity.Text = "1"
            Label19.Visible = True
        Else
            cmbMiniQuantity.Visible = False
            cmbMiniQuantity.Text = "1"
            Label19.Visible = False
        End If

        Try
            If ALBM_CMB2 <> "" And ALBM_CMB1 <> "" Then
                Dim dr10() As ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COLRow
                ' The minibook option needs MNBK_NM to equal the wrapped minibook name exactly,
                ' with no ',0,' alternative.
                dr10 = ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COL.Select("ALBM_NM LIKE '%" & ALBM_CMB2 & "%' AND (ALBM_SZ LIKE '%" & ALBM_CMB1 & "%' OR ALBM_SZ = ',0,') AND MNBK_NM = '" & MINI_NM & "'", sortPatern)

                If dr10.Length > 0 Then
                    ComboBox12.Visible = True
                    Dim tempData As String = ""
                    Dim tempIdx As Boolean = False

                    tempData = ComboBox12.Text
                    ComboBox12.Items.Clear()
                    Dim tmp As Integer = 0
                    For tmp = 0 To dr10.Length - 1
                        ComboBox12.Items.Add(dr10(tmp).MNBK_OPTIN_NM)
                        If dr10(tmp).MNBK_OPTIN_NM = tempData Then tempIdx = True
                    Next

                    If tempIdx = True Then
                        ComboBox12.Text = tempData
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
        '台紙色関係－－－－--------------------

        Try
            ' Template colours depend on album, size and the cover token. Each of these accepts
            ' the ',0,' wildcard, and the album also accepts ',0,' in ALBM_NM.
            If ALBM_CMB2 <> "" And ALBM_CMB1 <> "" And Naimen_Nm <> "" Then
                Dim dr11() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COLRow
                dr11 = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COL.Select("(ALBM_NM LIKE '%" & ALBM_CMB2 & "%' OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" & ALBM_CMB1 & "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & Naimen_Nm & "%' OR CVR_NM = ',0,')", sortPatern)
                If dr11.Length > 0 Then
                    Dim tempData As String = ""
                    Dim tempIdx As Boolean = False
                    grpOption1.Visible = True
                    TEMPKensu = 0
                    tempData = ComboBox15.Text
                    ComboBox15.Items.Clear()
                    For TEMPKensu = 0 To dr11.Length - 1
                        ComboBox15.Items.Add(dr11(TEMPKensu).CLR_NM)
                        If dr11(TEMPKensu).CLR_NM = tempData Then tempIdx = True
                    Next
                    If dr11(0).LABEL <> "" Then
                        grpOption1.Text = dr11(0).LABEL
                    Else
                        grpOption1.Text = "テンプレート"
                    End If
                    If tempIdx = True Then
                        ComboBox15.Text = tempData
                    Else
                        ComboBox15.Text = ComboBox15.Items(0)
                    End If
                Else
                    ' The caption is put back to its default when the group is hidden, so a LABEL
                    ' from an earlier album does not linger.
                    grpOption1.Text = "テンプレート"
                    ComboBox15.Items.Clear()
                    grpOption1.Visible = False
                End If
            Else
                ComboBox15.Items.Clear()
                grpOption1.Visible = False
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        '------------------------------------------------------------
        Try
            If ALBM_CMB2 <> "" And ALBM_CMB1 <> "" Then
                Dim dr12() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow
                ' Variations use the same three-way filter as the template stage, but read a
                ' different table.
                dr12 = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.Select("(ALBM_NM LIKE '%" & ALBM_CMB2 & "%' OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" & ALBM_CMB1 & "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & Naimen_Nm & "%' OR CVR_NM = ',0,')", sortPatern)

                If dr12.Length > 0 Then
                    Dim tempData As String = ""
                    Dim tempIdx As Boolean = False

                    grpOption2.Visible = True
                    TEMPKensu = 0
                    tempData = ComboBox1.Text
                    ComboBox1.Items.Clear()
                    For TEMPKensu = 0 To dr12.Length - 1
                        ComboBox1.Items.Add(dr12(TEMPKensu).TMP_NM)
                        If dr12(TEMPKensu).TMP_NM = tempData Then tempIdx = True
                    Next
                    If dr12(0).LABEL <> "" Then
                        grpOption2.Text = dr12(0).LABEL
                    Else
                        grpOption2.Text = "バリエーション"
                    End If
                    If tempIdx = True Then
                        ComboBox1.Text = tempData
                    Else
                        ComboBox1.Text = ComboBox1.Items(0)
                    End If
                Else
                    grpOption2.Text = "バリエーション"
                    ComboBox1.Items.Clear()
                    grpOption2.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try
        '-------------------------------

        Dim Daisi_Cul1 As String
        ' Daisi_Cul1 takes the base colour from ComboBox2, and BarHyouCol1 takes the variation
        ' just refilled in ComboBox1. Both become conditions of the option filter.
        Daisi_Cul1 = ComboBox2.Text
        Daisi_Cul1 = "," & Daisi_Cul1 & ","

        Dim BarHyouCol1 As String
        BarHyouCol1 = ComboBox1.Text

        BarHyouCol1 = "," & BarHyouCol1 & ","

        Try
            If ALBM_CMB2 <> "" And ALBM_CMB1 <> "" Then
                Dim tamp_string As String
                ' Options are filtered on six dimensions, and each one also accepts ',0,'. A row
                ' with ',0,' in all five non-album columns therefore applies to every page, cover,
                ' variation and base-colour combination of its album. Note that the variation
                ' token is compared with LMNT_NM.
                tamp_string = "(ALBM_NM LIKE '%" & ALBM_CMB2 & "%' OR ALBM_NM = ',0,') AND " & _
                    "(ALBM_SZ LIKE '%" & ALBM_CMB1 & "%' OR ALBM_SZ = ',0,') AND " & _
                    "(PG_NM LIKE '%" & Hyousi_Nm & "%' OR PG_NM = ',0,') AND " & _
                    "(CVR_NM LIKE '%" & Naimen_Nm & "%' OR CVR_NM = ',0,') AND " & _
                    "(LMNT_NM LIKE '%" & BarHyouCol1 & "%' OR LMNT_NM = ',0,') AND " & _
                    "(DODAISI_COL LIKE '%" & Daisi_Cul1 & "%' OR DODAISI_COL = ',0,')"
                Dim dr13() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow
                dr13 = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT.Select(tamp_string, sortPatern)

                If dr13.Length > 0 Then
                    Dim tmp As Integer = 0
                    ' The option slots are cleared again right before they are refilled from dr13,
                    ' so only this query's names end up shown.
                    AllOpt_Erase()

                    For tmp = 0 To dr13.Length - 1
                        ' Rows with an empty option name are skipped and take no slot.
                        If dr13(tmp).ALBM_OPTION_NM <> "" Then
                            Dim num_compar As Integer = 0
                            Dim chMatched As Boolean = False
                            Dim freeSlot As Integer = -1

                            num_compar = 0
                            ' The loop scans slots 0 to 11. It stops at the first visible slot
                            ' that already shows the same name, so a duplicate row is shown once.
                            ' Otherwise it remembers the first hidden slot it passed. Example:
                            ' slots 0 and 1 show "A" and "B"; a row "B" matches slot 1 and adds
                            ' nothing, while a row "C" finds freeSlot 2 and appears there.
                            Do
                                If optCheck(num_compar).Visible = True Then
                                    If optCheck(num_compar).Text = dr13(tmp).ALBM_OPTION_NM Then
                                        chMatched = True
                                        Exit Do
                                    End If
                                ElseIf freeSlot < 0 Then
                                    freeSlot = num_compar
                                End If
                                num_compar += 1
                            Loop Until num_compar > 11

                            ' The slot used is the first hidden one. When all twelve slots are
                            ' in use the name is not shown.
                            If chMatched = False And freeSlot >= 0 Then
                                optCheck(freeSlot).Visible = True
                                optCheck(freeSlot).Text = dr13(tmp).ALBM_OPTION_NM
                            End If
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        '-------------
        Dim tmp_halfmen As String
        tmp_halfmen = ComboBox1.Text
        tmp_halfmen = "," & tmp_halfmen & ","
        Try
            If ALBM_CMB2 <> "" And ALBM_CMB1 <> "" Then
                Dim dr14() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow
                ' Spine colours compare TMP_NM exactly with the wrapped variation choice or ',0,',
                ' while album, size and cover use the usual token or wildcard matching.
                dr14 = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.Select("(ALBM_NM LIKE '%" & ALBM_CMB2 & "%' OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" & ALBM_CMB1 & "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & Naimen_Nm & "%' OR CVR_NM = ',0,') AND (TMP_NM = '" & tmp_halfmen & "' OR TMP_NM = ',0,')", sortPatern)

                If dr14.Length > 0 Then
                    Dim tempData As String = ""
                    Dim tempIdx As Boolean = False
                    grpOption3.Visible = True
                    TEMPKensu = 0
                    tempData = ComboBox10.Text
                    ComboBox10.Items.Clear()
                    For TEMPKensu = 0 To dr14.Length - 1
                        ComboBox10.Items.Add(dr14(TEMPKensu).BK_CLR_NM)
                        If dr14(TEMPKensu).BK_CLR_NM = tempData Then tempIdx = True
                    Next
                    If dr14(0).LABEL <> "" Then
                        grpOption3.Text = dr14(0).LABEL
                    Else
                        grpOption3.Text = "背表紙色"
                    End If
                    If tempIdx = True Then
                        ComboBox10.Text = tempData
                    Else
                        ComboBox10.Text = ComboBox10.Items(0)
                    End If
                Else
                    ' The default caption is restored here as well, so a hidden group keeps no
                    ' LABEL from an earlier album.
                    grpOption3.Text = "背表紙色"
                    ComboBox10.Items.Clear()
                    grpOption3.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try
    End Sub
End Class
