' Rebuilds the album customization choices on frmCustomSet from the in-memory tables of
' ALBUM_DBDataSet, one step per table, and each step filters its rows with DataTable.Select using
' the choices made in earlier steps. The album name comes from ComboBox6. The size, texture,
' laminate, page, cover, template and base colour settled by earlier steps are read back from
' their combo boxes and fed into later filters, so the order of the steps matters. Every value is
' wrapped in commas and matched against comma-separated list columns, where a stored ,0, matches
' any choice. Each step keeps the user's previous pick if it survives the refill and otherwise
' falls back to the first item; it hides its controls when no row matches, and it logs any
' exception to frmMain.lstInfo before the next step runs.
Option Explicit On

Imports PowerTCP.Ftp
Imports PowerTCP.SecureFtp
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports PerpetuumSoft.Reporting.Components
Imports LeadTools
Imports LeadTools.Codecs
Imports LeadTools.WinForms
Imports System.Web.Mail

Partial Public Class frmCustomSet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing; it reads all its inputs from the form's controls and
    ''' writes every result back to them.
    ''' </summary>
    Private Sub Quely_ALL_ALBUM()
        ' Restores the album-name box to the normal window background before the lists are
        ' re-queried.
        ComboBox6.BackColor = System.Drawing.SystemColors.Window
        ' The three option groups start hidden and are shown again only by the cover colour,
        ' template and spine colour steps, and only when those steps find rows.
        grpOption1.Visible = False
        grpOption2.Visible = False
        grpOption3.Visible = False
        ComboBox12.Visible = False
        ' Option checkboxes are cleared before any query runs, so they stay empty if the option
        ' step finds nothing or throws.
        AllOpt_Erase()
        AllCntIni()
        ' One row array per table; each holds the result of a single Select and is read only
        ' within its own step.
        Dim CSV_DATA_ALBUM_AL_SIZERow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZERow()
        Dim CSV_DATA_ALBUM_AL_PAGERow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGERow()
        Dim CSV_DATA_ALBUM_AL_BOXRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOXRow()
        Dim CSV_DATA_ALBUM_AL_MINIRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow()
        Dim CSV_DATA_ALBUM_AL_HYOU_COLRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COLRow()
        Dim CSV_DATA_ALBUM_AL_HYOU_TEMPRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow()
        Dim CSV_DATA_ALBUM_AL_OPTRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow()
        Dim CSV_DATA_ALBUM_AL_HYOU_SECOLRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow()
        Dim CSV_DATA_ALBUM_AL_BASE_COLRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COLRow()
        Dim CSV_DATA_ALBUM_AL_IN_MENRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MENRow()
        Dim CSV_DATA_ALBUM_AL_IN_UVMENRow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow()
        Dim CSV_DATA_ALBUM_AL_BB_STYLERow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLERow()
        Dim CSV_DATA_ALBUM_AL_HYOURow As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOURow()

        Dim Tmp As String = ""
        Dim cnt As Integer
        Dim SizeTmp As String
        Dim a As Boolean
        Dim BindSource As String
        Dim Str_ALBM_NM As String
        Dim cnt2, cnt3, cnt4, cnt5, cnt6, cnt7, cnt8, cnt9, cnt10 As Integer
        Dim cnt11, cnt12, cnt13 As Integer
        ' a is a flag shared by every step: it becomes True when the combo box's earlier text
        ' reappears among the refilled items, and it decides whether that text is restored.
        a = False
        'アルバム名を代入
        Str_ALBM_NM = ComboBox6.Text
        ' Wrapping in commas lets a LIKE '%...%' test match one whole entry of a comma-separated
        ' list column, and doubling apostrophes keeps the name a valid string literal in the
        ' Select filter; for example O'Neil becomes ,O''Neil, . Because of the commas the result
        ' is never an empty string, so the guards below that compare it with "" are met even when
        ' ComboBox6 is blank.
        Str_ALBM_NM = "," & Replace(Str_ALBM_NM, "'", "''") & ","
        'アルバムサイズ情報を取得
        Try
            If Str_ALBM_NM <> "" Then
                ' The size step matches ALBM_NM exactly, so only rows whose name column holds this
                ' one wrapped name count here, while several later steps use LIKE and accept lists
                ' of albums. Sorting follows sortPatern.
                CSV_DATA_ALBUM_AL_SIZERow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZE(). _
                    Select("ALBM_NM = '" & Str_ALBM_NM & "'", sortPatern), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZERow())
                If CSV_DATA_ALBUM_AL_SIZERow.Length > 0 Then

                    lbl_ALBUM_AL_SIZE.Visible = True
                    ComboBox7.Visible = True
                    cnt = 0

                    'A. ALBUM_AL_SIZE
                    Tmp = ""
                    a = False
                    ' The previous pick is saved before Items.Clear so it can be compared with the
                    ' new items and restored.
                    Tmp = ComboBox7.Text
                    ComboBox7.Items.Clear()
                    SizeTmp = ""
                    For cnt = 0 To CSV_DATA_ALBUM_AL_SIZERow.Length - 1
                        ' GetSizeName turns the stored SZ_NM into the text shown in the list, and
                        ' the saved text is compared with that shown form.
                        SizeTmp = GetSizeName(CSV_DATA_ALBUM_AL_SIZERow(cnt).SZ_NM)
                        ComboBox7.Items.Add(SizeTmp)
                        If SizeTmp = Tmp Then a = True
                    Next cnt
                    ' When the old pick is gone, item 0 is chosen; Items(0) always exists here
                    ' because the row count was checked to be above zero.
                    If a = True Then
                        ComboBox7.Text = Tmp
                    Else
                        ComboBox7.Text = ComboBox7.Items(0)
                    End If

                Else
                    ' If no size row matches, ComboBox7 is hidden but keeps its old text, and that
                    ' text still feeds the size filter below.
                    lbl_ALBUM_AL_SIZE.Visible = False
                    ComboBox7.Visible = False
                End If
            End If

        Catch ex As Exception
            ' Errors are only logged; the method goes on, and later steps use whatever the
            ' controls hold at that moment.
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try
        'アルバムページ情報を取得
        Dim sizetmp_cher As String
        ' GetSizeCher turns the size shown in ComboBox7 back into the value matched against the
        ' size columns of every later step, so the size step must run first.
        sizetmp_cher = GetSizeCher(ComboBox7.Text)
        Dim Str_ALBM_SZ As String
        Str_ALBM_SZ = sizetmp_cher
        ' Same comma wrapping as the album name. For example, a size value A4 becomes ,A4, and
        ' matches an SZ_NM of ,A4,A5, through LIKE '%,A4,%', while a row whose SZ_NM is ,0,
        ' matches every size.
        Str_ALBM_SZ = "," & Replace(Str_ALBM_SZ, "'", "''") & ","

        Try
            If Not Str_ALBM_NM = "" And Not Str_ALBM_SZ = "" Then
                ' Page rows must name this album exactly and either list the chosen size or carry
                ' ,0,.
                CSV_DATA_ALBUM_AL_PAGERow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGE(). _
                    Select("ALBM_NM = '" & Str_ALBM_NM & _
                    "' AND (SZ_NM LIKE '%" & Str_ALBM_SZ & _
                    "%' OR SZ_NM = ',0,')", sortPatern), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGERow())
                If CSV_DATA_ALBUM_AL_PAGERow.Length > 0 Then

                    ComboBox8.Visible = True
                    lbl_ALBUM_AL_PAGE.Visible = True
                    cnt2 = 0

                    'B. ALBUM_AL_PAGE
                    Tmp = ""
                    a = False
                    Tmp = ComboBox8.Text
                    ComboBox8.Items.Clear()
                    SizeTmp = ""
                    For cnt2 = 0 To CSV_DATA_ALBUM_AL_PAGERow.Length - 1
                        ' Page names are added as stored, without the display conversion used for
                        ' sizes.
                        ComboBox8.Items.Add(CSV_DATA_ALBUM_AL_PAGERow(cnt2).PG_NM)
                        If CSV_DATA_ALBUM_AL_PAGERow(cnt2).PG_NM = Tmp Then a = True
                    Next cnt2
                    If a = True Then
                        ComboBox8.Text = Tmp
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
        'アルバム簿本土台紙色情報を取得
        Try
            If Str_ALBM_NM <> "" Then
                ' Base colour rows are matched with LIKE on ALBM_NM, so one row can list several
                ' albums; they are not filtered by size.
                CSV_DATA_ALBUM_AL_BASE_COLRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COL(). _
                    Select("ALBM_NM LIKE '%" & Str_ALBM_NM & "%'", sortPatern), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COLRow())
                If CSV_DATA_ALBUM_AL_BASE_COLRow.Length > 0 Then

                    lbl_ALBUM_AL_BASE_COL.Visible = True
                    ComboBox2.Visible = True
                    cnt3 = 0

                    'C. ALBUM_AL_BASE_COL
                    Tmp = ""
                    a = False
                    Tmp = ComboBox2.Text
                    ComboBox2.Items.Clear()
                    For cnt3 = 0 To CSV_DATA_ALBUM_AL_BASE_COLRow.Length - 1
                        ComboBox2.Items.Add(CSV_DATA_ALBUM_AL_BASE_COLRow(cnt3).BS_COL)
                        If CSV_DATA_ALBUM_AL_BASE_COLRow(cnt3).BS_COL = Tmp Then a = True
                    Next cnt3
                    If a = True Then
                        ComboBox2.Text = Tmp
                    Else
                        ComboBox2.Text = ComboBox2.Items(0)
                    End If

                    ' The first row's LABEL, when not empty, replaces the field's caption;
                    ' otherwise the built-in caption is used. The texture, laminate, binding
                    ' style, cover, cover colour, template and spine colour steps follow the same
                    ' rule.
                    If CSV_DATA_ALBUM_AL_BASE_COLRow(0).LABEL <> "" Then
                        lbl_ALBUM_AL_BASE_COL.Text = CSV_DATA_ALBUM_AL_BASE_COLRow(0).LABEL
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
        '中面質情報を取得
        Try
            If Not Str_ALBM_NM = "" And Not Str_ALBM_SZ = "" Then
                ' Texture rows need the exact album and either the chosen size or ,0,.
                CSV_DATA_ALBUM_AL_IN_MENRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MEN(). _
                    Select("ALBM_NM = '" & Str_ALBM_NM & _
                    "' AND (SZ_NM LIKE '%" & Str_ALBM_SZ & _
                    "%' OR SZ_NM = ',0,')", sortPatern), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MENRow())
                If CSV_DATA_ALBUM_AL_IN_MENRow.Length > 0 Then

                    mensituComboBox.Visible = True
                    lbl_ALBUM_AL_IN_MEN.Visible = True
                    cnt7 = 0

                    'D. ALBUM_AL_IN_MEN
                    Tmp = ""
                    a = False
                    Tmp = mensituComboBox.Text
                    mensituComboBox.Items.Clear()

                    For cnt7 = 0 To CSV_DATA_ALBUM_AL_IN_MENRow.Length - 1
                        mensituComboBox.Items.Add(CSV_DATA_ALBUM_AL_IN_MENRow(cnt7).TXTR_NM)
                        If CSV_DATA_ALBUM_AL_IN_MENRow(cnt7).TXTR_NM = Tmp Then a = True
                    Next cnt7

                    If CSV_DATA_ALBUM_AL_IN_MENRow(0).LABEL <> "" Then
                        lbl_ALBUM_AL_IN_MEN.Text = CSV_DATA_ALBUM_AL_IN_MENRow(0).LABEL
                    Else
                        lbl_ALBUM_AL_IN_MEN.Text = "中面質"
                    End If

                    If a = True Then
                        mensituComboBox.Text = Tmp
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
        Dim sikisi As String
        ' The texture chosen just above becomes a filter for the laminate and binding style steps,
        ' so the texture step must run before them.
        sikisi = mensituComboBox.Text
        sikisi = "," & Replace(sikisi, "'", "''") & ","
        Try
            If Not Str_ALBM_NM = "" And Not Str_ALBM_SZ = "" Then
                ' Laminate rows must match album, size and texture, and ,0, stands for any size or
                ' texture.
                CSV_DATA_ALBUM_AL_IN_UVMENRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN(). _
                    Select("ALBM_NM = '" & Str_ALBM_NM & _
                     "' AND (SZ_NM LIKE '%" & Str_ALBM_SZ & _
                     "%' OR SZ_NM = ',0,') AND (TXTR_NM LIKE '%" & sikisi & _
                     "%' OR TXTR_NM =',0,')", sortPatern), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow())

                If CSV_DATA_ALBUM_AL_IN_UVMENRow.Length > 0 Then

                    'H. ALBUM_AL_IN_UVMEN
                    ComboBox9.Visible = True
                    lbl_ALBUM_AL_IN_UVMEN.Visible = True
                    cnt8 = 0

                    Tmp = ""
                    a = False
                    Tmp = ComboBox9.Text
                    ComboBox9.Items.Clear()
                    For cnt8 = 0 To CSV_DATA_ALBUM_AL_IN_UVMENRow.Length - 1
                        ComboBox9.Items.Add(CSV_DATA_ALBUM_AL_IN_UVMENRow(cnt8).LMNT_NM)
                        If CSV_DATA_ALBUM_AL_IN_UVMENRow(cnt8).LMNT_NM = Tmp Then a = True
                    Next cnt8

                    If CSV_DATA_ALBUM_AL_IN_UVMENRow(0).LABEL <> "" Then
                        lbl_ALBUM_AL_IN_UVMEN.Text = CSV_DATA_ALBUM_AL_IN_UVMENRow(0).LABEL
                    Else
                        lbl_ALBUM_AL_IN_UVMEN.Text = "中ページラミネート"
                    End If

                    If a = True Then
                        ComboBox9.Text = Tmp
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
        Dim namemen As String
        ' The laminate choice is kept for the minibook step further down.
        namemen = ComboBox9.Text
        namemen = "," & Replace(namemen, "'", "''") & ","

        '背貼り表示情報を取得
        Try
            If Not Str_ALBM_NM = "" And Not Str_ALBM_SZ = "" Then
                ' Binding style rows are filtered on ALBM_SZ and LMNT_NM, and the LMNT_NM column
                ' is compared with the texture value in sikisi, not with the laminate in namemen.
                CSV_DATA_ALBUM_AL_BB_STYLERow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLE(). _
                    Select("ALBM_NM = '" & Str_ALBM_NM & _
                    "' AND (ALBM_SZ LIKE '%" & Str_ALBM_SZ & _
                    "%' OR ALBM_SZ = ',0,') AND (LMNT_NM LIKE '%" & sikisi & _
                                      "%' OR LMNT_NM =',0,')", sortPatern), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLERow())
                If CSV_DATA_ALBUM_AL_BB_STYLERow.Length > 0 Then

                    cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                    lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True

                    cnt6 = 0

                    Tmp = ""
                    a = False
                    Tmp = cmb_DATA_ALBUM_AL_BB_STYLE.Text
                    cmb_DATA_ALBUM_AL_BB_STYLE.Items.Clear()
                    For cnt6 = 0 To CSV_DATA_ALBUM_AL_BB_STYLERow.Length - 1
                        cmb_DATA_ALBUM_AL_BB_STYLE.Items.Add(CSV_DATA_ALBUM_AL_BB_STYLERow(cnt6).STYLE_NM)
                        If CSV_DATA_ALBUM_AL_BB_STYLERow(cnt6).STYLE_NM = Tmp Then a = True
                    Next cnt6

                    If CSV_DATA_ALBUM_AL_BB_STYLERow(0).LABEL <> "" Then
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = CSV_DATA_ALBUM_AL_BB_STYLERow(0).LABEL
                    Else
                        lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = "製本スタイル"
                    End If

                    If a = True Then
                        cmb_DATA_ALBUM_AL_BB_STYLE.Text = Tmp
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
        'アルバム表紙情報を取得
        Dim namepage As String
        ' The page choice is read after the page step has settled ComboBox8, and it feeds the
        ' minibook and option filters.
        namepage = ComboBox8.Text
        namepage = "," & Replace(namepage, "'", "''") & ","
        Dim nameHyousi As String
        ' This is read again after the cover list below is cleared and refilled. So the cover
        ' colour, template, option and spine colour queries use the item the cover step picks.
        nameHyousi = Hyoushi_nameComboBox.Text
        nameHyousi = "," & Replace(nameHyousi, "'", "''") & ","
        Try
            If Not Str_ALBM_NM = "" And Not Str_ALBM_SZ = "" Then
                ' Cover rows use LIKE on ALBM_NM, so one row may list several albums.
                CSV_DATA_ALBUM_AL_HYOURow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU(). _
                    Select("ALBM_NM LIKE '%" & Str_ALBM_NM & _
                    "%' AND (SZ_NM LIKE '%" & Str_ALBM_SZ & _
                    "%' OR SZ_NM = ',0,')", sortPatern), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOURow())
                If CSV_DATA_ALBUM_AL_HYOURow.Length > 0 Then

                    lbl_DATA_ALBUM_AL_HYOU.Visible = True
                    Hyoushi_nameComboBox.Visible = True
                    cnt4 = 0

                    'GH. DATA_ALBUM_AL_HYOU
                    Tmp = ""
                    a = False
                    Tmp = Hyoushi_nameComboBox.Text
                    Hyoushi_nameComboBox.Items.Clear()
                    For cnt4 = 0 To CSV_DATA_ALBUM_AL_HYOURow.Length - 1
                        Hyoushi_nameComboBox.Items.Add(CSV_DATA_ALBUM_AL_HYOURow(cnt4).CVR_NM)
                        If CSV_DATA_ALBUM_AL_HYOURow(cnt4).CVR_NM = Tmp Then a = True
                    Next cnt4

                    If CSV_DATA_ALBUM_AL_HYOURow(0).LABEL <> "" Then
                        lbl_DATA_ALBUM_AL_HYOU.Text = CSV_DATA_ALBUM_AL_HYOURow(0).LABEL
                    Else
                        lbl_DATA_ALBUM_AL_HYOU.Text = "表紙"
                    End If

                    If a = True Then
                        Hyoushi_nameComboBox.Text = Tmp
                    Else
                        Hyoushi_nameComboBox.Text = Hyoushi_nameComboBox.Items(0)
                    End If

                Else
                    Hyoushi_nameComboBox.Visible = False
                    lbl_DATA_ALBUM_AL_HYOU.Visible = False
                    ' When no cover matches, the list is emptied as well as hidden.
                    Hyoushi_nameComboBox.Items.Clear()

                End If
            Else
                Hyoushi_nameComboBox.Visible = False
                lbl_DATA_ALBUM_AL_HYOU.Visible = False
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try
        nameHyousi = Hyoushi_nameComboBox.Text
        nameHyousi = "," & Replace(nameHyousi, "'", "''") & ","

        Try
            If Not Str_ALBM_NM = "" And Not Str_ALBM_SZ = "" Then
                ' Box rows depend only on album and size, not on the cover or any later choice.
                CSV_DATA_ALBUM_AL_BOXRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX(). _
                    Select("ALBM_NM LIKE '%" & Str_ALBM_NM & _
                    "%' AND (ALBM_SZ LIKE '%" & Str_ALBM_SZ & _
                    "%' OR ALBM_SZ = ',0,')", sortPatern), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOXRow())
                If CSV_DATA_ALBUM_AL_BOXRow.Length > 0 Then

                    Tmp = ""
                    a = False
                    Tmp = Box_nameComboBox.Text
                    ' The whole GroupBox2 is shown or hidden, rather than a label and combo box
                    ' pair.
                    GroupBox2.Visible = True
                    Box_nameComboBox.Items.Clear()
                    cnt11 = 0

                    For cnt11 = 0 To CSV_DATA_ALBUM_AL_BOXRow.Length - 1
                        Box_nameComboBox.Items.Add(CSV_DATA_ALBUM_AL_BOXRow(cnt11).BOX_NM)
                        If CSV_DATA_ALBUM_AL_BOXRow(cnt11).BOX_NM = Tmp Then a = True
                    Next cnt11

                    If a = True Then
                        Box_nameComboBox.Text = Tmp
                    Else
                        Box_nameComboBox.Text = Box_nameComboBox.Items(0)
                    End If

                Else
                    GroupBox2.Visible = False
                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        Try
            If Not Str_ALBM_NM = "" And Not Str_ALBM_SZ = "" Then
                ' Minibook rows must match album, size, page and laminate, and ,0, stands for any
                ' value in each of these columns.
                CSV_DATA_ALBUM_AL_MINIRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI(). _
                    Select("ALBM_NM LIKE '%" & Str_ALBM_NM & _
                    "%' AND (ALBM_SZ LIKE '%" & Str_ALBM_SZ & _
                    "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & namepage & _
                    "%'  OR PG_NM = ',0,') AND (IN_UVMEN_NM LIKE '%" & namemen & _
                    "%' OR IN_UVMEN_NM = ',0,')", sortPatern), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow())
                If CSV_DATA_ALBUM_AL_MINIRow.Length > 0 Then

                    cnt5 = 0
                    Tmp = ""
                    a = False
                    Tmp = MinibookComboBox.Text
                    GroupBox4.Visible = True

                    MinibookComboBox.Items.Clear()
                    For cnt5 = 0 To CSV_DATA_ALBUM_AL_MINIRow.Length - 1
                        MinibookComboBox.Items.Add(CSV_DATA_ALBUM_AL_MINIRow(cnt5).MNBK_NM)
                        If CSV_DATA_ALBUM_AL_MINIRow(cnt5).MNBK_NM = Tmp Then a = True
                    Next cnt5
                    If a = True Then
                        MinibookComboBox.Text = Tmp
                    Else
                        MinibookComboBox.Text = MinibookComboBox.Items(0)
                    End If

                Else
                    GroupBox4.Visible = False
                    MinibookComboBox.Items.Clear()
                    ' ComboBox12 is hidden along with the minibook group when no minibook fits.
                    ComboBox12.Visible = False

                End If
            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        Try
            ' Cover colour is filtered by album, size and the cover picked above. Here even the
            ' album column may hold ,0, so a row can apply to every album.
            If Not Str_ALBM_NM = "" And Not Str_ALBM_SZ = "" And Not nameHyousi = "" Then
                CSV_DATA_ALBUM_AL_HYOU_COLRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COL(). _
                    Select("(ALBM_NM LIKE '%" & Str_ALBM_NM & _
                     "%' OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" & Str_ALBM_SZ & _
                     "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & nameHyousi & _
                     "%' OR CVR_NM = ',0,')", sortPatern), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COLRow())

                If CSV_DATA_ALBUM_AL_HYOU_COLRow.Length > 0 Then

                    grpOption1.Visible = True
                    cnt12 = 0

                    'GHI. DATA_ALBUM_AL_HYOU_COL
                    Tmp = ""
                    a = False
                    Tmp = ComboBox15.Text
                    ComboBox15.Items.Clear()
                    For cnt12 = 0 To CSV_DATA_ALBUM_AL_HYOU_COLRow.Length - 1
                        ComboBox15.Items.Add(CSV_DATA_ALBUM_AL_HYOU_COLRow(cnt12).CLR_NM)
                        If CSV_DATA_ALBUM_AL_HYOU_COLRow(cnt12).CLR_NM = Tmp Then a = True
                    Next cnt12

                    If CSV_DATA_ALBUM_AL_HYOU_COLRow(0).LABEL <> "" Then
                        grpOption1.Text = CSV_DATA_ALBUM_AL_HYOU_COLRow(0).LABEL
                    Else
                        grpOption1.Text = "テンプレート"
                    End If

                    If a = True Then
                        ComboBox15.Text = Tmp
                    Else
                        ComboBox15.Text = ComboBox15.Items(0)
                    End If

                Else
                    ' The caption is reset to its default before the group is hidden, so a LABEL
                    ' from an earlier run does not stay.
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

        Try
            If Not Str_ALBM_NM = "" And Not Str_ALBM_SZ = "" Then
                ' Template rows use the same album, size and cover filter as the cover colour
                ' step.
                CSV_DATA_ALBUM_AL_HYOU_TEMPRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP(). _
                    Select("(ALBM_NM LIKE '%" & Str_ALBM_NM & _
                     "%' OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" & Str_ALBM_SZ & _
                     "%' OR SZ_NM = ',0,') AND (CVR_NM LIKE '%" & nameHyousi & _
                     "%' OR CVR_NM = ',0,')", sortPatern), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow())
                If CSV_DATA_ALBUM_AL_HYOU_TEMPRow.Length > 0 Then

                    grpOption2.Visible = True
                    cnt13 = 0

                    Tmp = ""
                    a = False
                    Tmp = ComboBox1.Text
                    ComboBox1.Items.Clear()
                    For cnt13 = 0 To CSV_DATA_ALBUM_AL_HYOU_TEMPRow.Length - 1
                        ComboBox1.Items.Add(CSV_DATA_ALBUM_AL_HYOU_TEMPRow(cnt13).TMP_NM)
                        If CSV_DATA_ALBUM_AL_HYOU_TEMPRow(cnt13).TMP_NM = Tmp Then a = True
                    Next cnt13

                    If CSV_DATA_ALBUM_AL_HYOU_TEMPRow(0).LABEL <> "" Then
                        grpOption2.Text = CSV_DATA_ALBUM_AL_HYOU_TEMPRow(0).LABEL
                    Else
                        grpOption2.Text = "バリエーション"
                    End If

                    If a = True Then
                        ComboBox1.Text = Tmp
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

        Dim namecol As String
        ' Base colour and template picks are read only now, after both steps have refilled their
        ' lists, and they feed the option filter.
        namecol = ComboBox2.Text
        namecol = "," & Replace(namecol, "'", "''") & ","
        Dim nametemp As String
        nametemp = ComboBox1.Text
        nametemp = "," & Replace(nametemp, "'", "''") & ","

        'optionchecks
        Try
            If Not Str_ALBM_NM = "" And Not Str_ALBM_SZ = "" Then
                ' The option filter combines six columns, each a LIKE test against a wrapped
                ' choice or ,0,. For example, a row with every column ,0, except a PG_NM of
                ' ,20,30, appears only when the page choice is 20 or 30. LMNT_NM is compared with
                ' the template choice and DODAISI_COL with the base colour.
                BindSource = "(ALBM_NM LIKE '%" & Str_ALBM_NM & _
                    "%' OR ALBM_NM = ',0,') AND (ALBM_SZ LIKE '%" & Str_ALBM_SZ & _
                    "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & namepage & _
                    "%' OR PG_NM = ',0,') AND (CVR_NM LIKE '%" & nameHyousi & _
                     "%' OR CVR_NM = ',0,') AND (LMNT_NM LIKE '%" & nametemp & _
                     "%' OR LMNT_NM = ',0,') AND (DODAISI_COL LIKE '%" & namecol & _
                     "%' OR DODAISI_COL = ',0,')"

                CSV_DATA_ALBUM_AL_OPTRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT(). _
                       Select(BindSource, sortPatern), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTRow())

                If CSV_DATA_ALBUM_AL_OPTRow.Length > 0 Then
                    ' j counts the checkboxes filled so far and is the index of the next free one.
                    Dim j As Integer = 0

                    'D. DATA_ALBUM_AL_OPT
                    AllOpt_Erase()
                    cnt10 = 0

                    ' Options go into the twelve checkboxes optCheck(0) to optCheck(11). The inner
                    ' scan stops a name already shown from being shown twice. Each new option lands
                    ' in the next free checkbox, so a skipped duplicate or a blank name leaves no
                    ' gap, and options beyond the twelfth are not shown.
                    For cnt10 = 0 To CSV_DATA_ALBUM_AL_OPTRow.Length - 1

                        ' Rows with an empty option name are skipped and take no checkbox.
                        If Not CSV_DATA_ALBUM_AL_OPTRow(cnt10).ALBM_OPTION_NM = "" Then
                            Dim tf_opt As Boolean
                            Dim tcnt As Integer = 0
                            tf_opt = False
                            For tcnt = 0 To 11
                                ' Only visible boxes are compared, so text left on a hidden box
                                ' never blocks a name.
                                If optCheck(tcnt).Visible = True Then
                                    If optCheck(tcnt).Text = CSV_DATA_ALBUM_AL_OPTRow(cnt10).ALBM_OPTION_NM Then
                                        tf_opt = True
                                        Exit For
                                    End If
                                End If
                            Next
                            ' j <= 11 keeps the index inside optCheck(0) to optCheck(11); for
                            ' example, with 14 distinct names the 13th and 14th are dropped.
                            If tf_opt = False And j <= 11 Then
                                optCheck(j).Visible = True
                                optCheck(j).Text = CSV_DATA_ALBUM_AL_OPTRow(cnt10).ALBM_OPTION_NM
                                j += 1
                            End If
                        End If
                    Next
                End If

            End If
        Catch ex As Exception
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        Dim nametemp2 As String
        ' ComboBox1 has not changed since nametemp was built, so this holds the same value.
        nametemp2 = ComboBox1.Text
        nametemp2 = "," & Replace(nametemp2, "'", "''") & ","
        Try
            If Not Str_ALBM_NM = "" And Not Str_ALBM_SZ = "" Then

                ' Unlike the LIKE tests elsewhere, cover and template are compared with =, so a
                ' row's CVR_NM must be exactly one wrapped name such as ,Leather, or else ,0,; a
                ' list such as ,Leather,Cloth, matches neither. Album and size still use LIKE.
                CSV_DATA_ALBUM_AL_HYOU_SECOLRow = CType(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL(). _
                    Select("(ALBM_NM LIKE '%" & Str_ALBM_NM & _
                     "%' OR ALBM_NM = ',0,') AND (SZ_NM LIKE '%" & Str_ALBM_SZ & _
                     "%' OR SZ_NM = ',0,') AND (CVR_NM = '" & nameHyousi & _
                     "' OR CVR_NM = ',0,') AND (TMP_NM = '" & nametemp2 & _
                     "' OR TMP_NM = ',0,')", sortPatern), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow())
                If CSV_DATA_ALBUM_AL_HYOU_SECOLRow.Length > 0 Then
                    grpOption3.Visible = True
                    cnt9 = 0

                    Tmp = ""
                    a = False
                    Tmp = ComboBox10.Text
                    ComboBox10.Items.Clear()
                    For cnt9 = 0 To CSV_DATA_ALBUM_AL_HYOU_SECOLRow.Length - 1
                        ComboBox10.Items.Add(CSV_DATA_ALBUM_AL_HYOU_SECOLRow(cnt9).BK_CLR_NM)
                        If CSV_DATA_ALBUM_AL_HYOU_SECOLRow(cnt9).BK_CLR_NM = Tmp Then a = True
                    Next cnt9

                    If CSV_DATA_ALBUM_AL_HYOU_SECOLRow(0).LABEL <> "" Then
                        grpOption3.Text = CSV_DATA_ALBUM_AL_HYOU_SECOLRow(0).LABEL
                    Else
                        grpOption3.Text = "背表紙色"
                    End If

                    If a = True Then
                        ComboBox10.Text = Tmp

                    Else

                        ComboBox10.Text = ComboBox10.Items(0)
                    End If

                Else
                    ' The caption is reset before the group is hidden, as in the other two option
                    ' groups.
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
