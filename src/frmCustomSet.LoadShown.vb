' Sets up the custom-setting form and drives its option checkboxes. Load fills the lookup tables
' of ALBUM_DBDataSet and gathers the twelve option checkboxes into optCheck. It wires their clicks
' to optCheck_MouseClick and sets menu and button visibility from the global address. Shown then
' lists the album names from c_order_New, selects the last one and loads the matching entry
' through ReadStructer, or disables the editing controls when there is nothing to list. A checked
' option filters the binding-style table by album, size, surface and option label and refills the
' style combo box, while small helpers reset checkboxes and combo box colours.
Partial Public Class frmCustomSet
    Inherits System.Windows.Forms.Form

#Region " 変数定義 "
    '-------------------------------------------------------------------------------
    '   変数定義Shift + Alt + F() 
    '-------------------------------------------------------------------------------
    'XMLのバージョンチェック

    '現在のオプション選択要素コントロールを格納するための配列

#End Region

    ''' <summary>
    ''' フォームを表示直後イベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmCustomSet_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ' An empty c_order_New leads to the Else branch, which disables the editing controls.
            ' A Nothing array makes Length throw, which the outer Catch turns into the same
            ' disabled state.
            If c_order_New.Length > 0 Then

                ''アルバム名がない場合して作る
                Dim albName As String
                Dim l As Integer
                Dim m As Integer


                'リストボックスのクリア
                ListBox1.Items.Clear()

                'プランデータがない場合で、登録済みのデータがある場合

                albName = ""
                ' Builds the list from the stored names in order. Only the last entry may be
                ' blank, and it then shows as "新規登録"; blank entries before it are left out.
                For l = 0 To c_order_New.Length - 1
                    albName = c_order_New(l).c_abmName

                    ' The last entry is the one that becomes the selected album below, so it
                    ' always gets a list item, even when its name is blank.
                    If l = c_order_New.Length - 1 Then
                        If albName = "" Then
                            'アルバム名が空白の場合
                            albName = "新規登録"

                            ListBox1.Items.Add(albName)
                            ' A blank last name stands for a new album, so EditXML is raised for
                            ' it.
                            EditXML = True

                        Else
                            ' Only the displayed name is trimmed. The stored c_abmName keeps its
                            ' spaces, so the name match further down trims it too.
                            albName = albName.Trim

                            ListBox1.Items.Add(albName)
                        End If

                    Else
                        ' A blank entry that is not last adds nothing. Example: names {"A ", "",
                        ' ""} give the list {"A", "新規登録"}, two items for three entries.
                        If albName <> "" Then
                            albName = albName.Trim

                            ListBox1.Items.Add(albName)
                        End If
                    End If


                Next
                ' Failures from here on are caught by this inner block, so the list stays filled
                ' and the controls stay enabled. The outer Catch is not reached for them.
                Try
                    '■■XML取得■■
                    MAKECheckXML_MOTO()

                    '----------------------------------------------------------------------
                    '最後に登録したアルバムを再表示
                    '----------------------------------------------------------------------
                    ListBox1.SelectedIndex = ListBox1.Items.Count - 1
                    ' The last list item is selected, since skipped blank entries make the list
                    ' shorter than c_order_New.
                    TextBox1.Text = ListBox1.SelectedItem

                    ' Maps the selected list text back to its array index. In the {"A ", "", ""}
                    ' example, "新規登録" matches m = 2 because only the last blank entry is renamed.
                    Dim albNm As String = ""
                    For m = 0 To c_order_New.Length - 1
                        albNm = Trim(c_order_New(m).c_abmName)
                        If albNm = "" AndAlso m = c_order_New.Length - 1 Then albNm = "新規登録"

                        ' TextBox1 holds the trimmed name or "新規登録", so the stored name is
                        ' trimmed and a blank last entry is compared as "新規登録".
                        If albNm = TextBox1.Text Then

                            '変更する前のリストコントロールのインデックスと
                            'アルバム名を記録する
                            If Not (ListBox1.SelectedIndex = -1) Then
                                ' Keeps the list index and name as they were before any edit, so
                                ' later code can tell what the selection was.
                                BeforListId = ListBox1.SelectedIndex

                                BeforAlbumName = TextBox1.Text
                            End If

                            ' Loads the matched entry by its index in c_order_New, not by its list
                            ' index, since skipped blanks make the two differ.
                            ReadStructer(m)

                            'アラートコントロール
                            AlertCntrl()

                            ' When names repeat, the first matching entry is the one loaded.
                            Exit For
                        End If
                    Next


                    ' Focus goes to the name box whether or not a match was found.
                    TextBox1.Focus()

                Catch ex As Exception

                End Try
            Else

                Me.ast_Panel1.Enabled = False
                Me.TextBox1.Enabled = False
                Me.ListBox1.Enabled = False
                Me.Button1.Enabled = False
                Me.Button2.Enabled = False
                Me.Button4.Enabled = False
                Me.Button6.Enabled = False

            End If

        Catch ex As Exception
            Me.ast_Panel1.Enabled = False
            Me.TextBox1.Enabled = False
            Me.ListBox1.Enabled = False
            Me.Button1.Enabled = False
            Me.Button2.Enabled = False
            Me.Button4.Enabled = False
            Me.Button6.Enabled = False
        End Try


    End Sub

    '-------------------------------------------------------------------------------
    '　最初の画面構成
    '-------------------------------------------------------------------------------
    ''' <summary>
    ''' チェックボックスの複数イベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub optCheck_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs)

        'チェックボックスのラベル名
        Dim sLabel As String

        ' The checkbox click clears DL_XML_NEW_CSTM before anything else.
        DL_XML_NEW_CSTM = False

        Dim albName As String
        albName = ComboBox6.Text
        ' Each value is wrapped in commas so that a LIKE test finds whole items in comma-separated
        ' columns. Example: "A" becomes ",A,", which matches ",A,B," but not ",AB,".
        albName = "," & albName & ","

        Dim sizeCheck As String
        Dim sizeCheckxxx As String
        ' The size combo text is converted by GetSizeCher before wrapping, so the size filter uses
        ' its result and not the displayed text.
        sizeCheck = GetSizeCher(ComboBox7.Text)

        sizeCheckxxx = sizeCheck
        sizeCheckxxx = "," & sizeCheckxxx & ","


        Dim HyoushiNm As String
        HyoushiNm = Hyoushi_nameComboBox.Text
        HyoushiNm = "," & HyoushiNm & ","

        Dim MenType As String
        MenType = mensituComboBox.Text
        MenType = "," & MenType & ","
        Dim BoxNm As String
        BoxNm = ComboBox9.Text
        BoxNm = "," & BoxNm & ","
        Dim MiniNm As String
        MiniNm = ComboBox8.Text
        MiniNm = "," & MiniNm & ","

        Dim KuuhakuNm As String

        KuuhakuNm = ComboBox2.Text
        KuuhakuNm = "," & albName & ","

        '全チェックボックスのON/OFF判別
        'チェックボックスのラベル名を取得
        sLabel = CType(sender, CheckBox).Text

        Dim intOut As Integer
        Dim strOut As String
        Dim substr As String = CType(sender, CheckBox).Name

        strOut = ""
        Dim delimStr As String = "_"
        ' Reads the option number from the checkbox name after the first underscore. "ckOpt_3"
        ' gives "3", and intOut becomes 2, the zero-based slot in optCheck. A name with no
        ' underscore gives 0; a non-numeric suffix makes Integer.Parse throw, and nothing here
        ' catches it.
        Dim n As Integer = substr.IndexOf(delimStr, 0)
        If n >= 0 Then

            strOut = substr.Substring(n + 1, substr.Length - (n + 1))
            intOut = Integer.Parse(strOut)
            intOut = intOut - 1
        Else

            intOut = 0
        End If

        'ON時処理。OFFなら下記いったん全体スルー
        If CType(sender, CheckBox).Checked Then

            ' For a label containing "超厚", the style controls are shown first. The lookup below
            ' can still hide them when no rows match.
            If sLabel.Contains("超厚") Then

                Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                Me.cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
            End If

            '2012/2/19 ADD START _vb\VMR_Module\Form1_XML.vbの697行目参考のため
            Dim SQL_ADDCOND_ROW As String = ""
            ' Keeps rows whose option name is the clicked label or '0'. Single quotes are doubled
            ' so a label with an apostrophe stays inside the DataTable filter string.
            SQL_ADDCOND_ROW = " AND (ALBM_OPTION_NM = '" & sLabel.Replace("'", "''") & "' OR ALBM_OPTION_NM = '0')"
            If SQL_ADDCOND_ROW = "" Then SQL_ADDCOND_ROW = " AND ALBM_OPTION_NM = '0'"
            '2012/2/19 ADD END

            Dim BB_STYLE_ROW() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLERow
            Dim ic As Integer
            Dim temp As String
            Try


                If albName <> "" And sizeCheckxxx <> "" Then
                    'よりわかりやすくデータセットからデータを取得して行を習得
                    '現ソートパターンを参照し該当するテーブル行を取得する

                    BB_STYLE_ROW = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLE.Select("ALBM_NM LIKE '" & albName.Replace("'", "''") & "' AND (ALBM_SZ LIKE '%" & sizeCheckxxx.Replace("'", "''") & "%' OR ALBM_SZ = ',0,')" & _
                                                                                             " AND (LMNT_NM LIKE '%" & MenType.Replace("'", "''") & "%' OR LMNT_NM =',0,') " & SQL_ADDCOND_ROW, sortPatern)

                    If BB_STYLE_ROW.Length > 0 Then
                        Me.cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
                        Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True

                        ic = 0
                        ' The combo box is cleared before refilling, so styles from an earlier
                        ' click do not pile up.
                        Me.cmb_DATA_ALBUM_AL_BB_STYLE.Items.Clear()
                        temp = ""

                        For ic = 0 To BB_STYLE_ROW.Length - 1
                            Me.cmb_DATA_ALBUM_AL_BB_STYLE.Items.Add(BB_STYLE_ROW(ic).STYLE_NM)
                        Next
                        ' The label text comes from the first matched row. The fixed caption is
                        ' used when that row has an empty LABEL.
                        If Not BB_STYLE_ROW(0).LABEL = "" Then
                            Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = BB_STYLE_ROW(0).LABEL
                        Else
                            Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = "製本スタイル"
                        End If
                        ' The first style is preselected, so the combo box never shows a blank
                        ' choice after a match.
                        Me.cmb_DATA_ALBUM_AL_BB_STYLE.Text = Me.cmb_DATA_ALBUM_AL_BB_STYLE.Items(0)
                    Else
                        ' With no matching rows, both style controls are hidden.
                        Me.cmb_DATA_ALBUM_AL_BB_STYLE.Visible = False
                        Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = False


                    End If
                End If

            Catch ex As Exception
                ' Errors from the filter or the refill are written to the main form's info list
                ' instead of being raised.
                frmMain.lstInfo.Items.Add(ex.Message)
            End Try
        Else

            ' Unchecking a "超厚" option leaves the style controls visible; nothing here hides or
            ' clears them.
            If sLabel.Contains("超厚") Then

                Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Visible = True
                Me.cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True
            End If

        End If


    End Sub


    '-------------------------------------------------------------------------------
    '　
    'Form_Load()全体処理
    '-------------------------------------------------------------------------------
    Private Sub frmCustomSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'XML再取得フラグ
        ReLoadXML = False

        ' Re-enables the controls that Shown disables when there are no orders, so each load
        ' starts from an editable form.
        Me.ast_Panel1.Enabled = True
        Me.TextBox1.Enabled = True
        Me.ListBox1.Enabled = True
        Me.Button1.Enabled = True
        Me.Button2.Enabled = True
        Me.Button4.Enabled = True
        Me.Button6.Enabled = True

        WorkNow = False

        '(新規)mini_col
        Me.Dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COL)

        'サイズマスタ
        Me.Dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_MAS_SIZE)
        'アルバムマスタ
        Me.Dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZE)
        'ページ数
        Me.Dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGE)
        'アルバム発注数
        Me.Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUM)
        'ページ数クォーター・オプション
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA)
        'ページ数クォーター
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU)
        'アルバム発注数クォーター
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU)
        'オプション
        Me.Dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT)

        ' fill by MINI
        Me.Dbo_CSV_DATA_ALBUM_AL_MINITableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI)
        'UvMennsituDBデータを読み込み
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN)
        'MennsituDBデータを読み込み
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MEN)
        '表紙素材補完テンプレートvb
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP)
        '表紙素材補完SECOLvb
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL)
        '表紙素材補完_idvb
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_ID)
        '表紙素材補完COLvb
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COL)
        '表紙素材補完
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD)
        '表紙メニュー
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU)
        'BOXセレクト 
        Me.Dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COL)
        ' Every table is filled before the checkboxes are wired, so the filters in
        ' optCheck_MouseClick and the combo boxes bound to these tables have rows to work with.
        Me.Dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX)
        'BB_Style
        Me.Dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLE)
        'BASE_COL
        Me.Dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COL)
        'ALBUM_CODE
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE)



        ' ReDim to 11 gives twelve slots, 0 to 11. CheckBox_Visible_Off and AllOpt_Erase loop over
        ' exactly that fixed range.
        ReDim optCheck(11)
        optCheck(0) = ckOpt_1
        optCheck(1) = ckOpt_2
        optCheck(2) = ckOpt_3
        optCheck(3) = ckOpt_4
        optCheck(4) = ckOpt_5
        optCheck(5) = ckOpt_6
        optCheck(6) = ckOpt_7
        optCheck(7) = ckOpt_8
        optCheck(8) = ckOpt_9
        optCheck(9) = ckOpt_10
        optCheck(10) = ckOpt_11
        optCheck(11) = ckOpt_12

        Dim i As Integer = 0
        'イベントハンドラの追加 
        For i = 0 To optCheck.Length - 1
            ' One shared handler serves all twelve checkboxes. It tells them apart by the sender's
            ' Text and Name.
            AddHandler optCheck(i).MouseClick, AddressOf optCheck_MouseClick
        Next i
        'ALBUM (after optCheck: its rows select ComboBox6, whose handlers clear optCheck)
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM)
        'テキストボックス空白化
        Me.TextBox1.Text = ""
        'リストボックス横のバーを表示
        Me.ListBox1.HorizontalScrollbar = True

        If TextBox1.Text = "新規登録" Then
            EditXML = True
        End If

        ' Get_GlobalIP runs before the check below, which reads globalIP.
        Get_GlobalIP()


        ' A match with one of the three fixed addresses shows the customer-information menu item
        ' and Button6. Any other value hides both and shows Button5; the matching branch leaves
        ' Button5's visibility as it was.
        If globalIP = "203.0.113.10" Or globalIP = "203.0.113.11" Or globalIP = "203.0.113.12" Then
            お客様情報編集ToolStripMenuItem1.Visible = True
            Button6.Visible = True
        Else
            お客様情報編集ToolStripMenuItem1.Visible = False
            Button6.Visible = False
            Button5.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Validate and EndEdit push pending edits from the bound controls into the data table first.
    ''' UpdateAll then writes every changed table in ALBUM_DBDataSet to the database.
    ''' </summary>
    Private Sub Dbo_CSV_DATA_ALBUM_AL_ALBUMBindingNavigatorSaveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Validate()
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUMBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.ALBUM_DBDataSet)
    End Sub

    Private Sub CheckBox_Visible_Off()
        Dim i As Integer = 0
        'チェックボックスを非表示に
        For i = 0 To 11
            ' Hides and unchecks all twelve option checkboxes. It needs optCheck to have been
            ' filled by Load, or the index throws.
            optCheck(i).Visible = False
            optCheck(i).Checked = False
        Next i
    End Sub

    '-------------------------------------------------------------------------------
    '　SZ,アルバム項目が見つからない時にオプションのチェックボックスをリセット
    '-------------------------------------------------------------------------------
    Private Sub AllOpt_Erase()

        Dim i As Integer = 0
        ' Does the same as CheckBox_Visible_Off, but unchecks each box before hiding it.
        For i = 0 To 11
            optCheck(i).Checked = False
            optCheck(i).Visible = False
        Next
    End Sub

    Private Sub AllCntIni()

        ' Restores the default window background on the album, size, cover, surface, box,
        ' mini-book and binding-style combo boxes, along with the other numbered combo boxes
        ' listed.
        ComboBox6.BackColor = System.Drawing.SystemColors.Window
        ComboBox7.BackColor = System.Drawing.SystemColors.Window
        Hyoushi_nameComboBox.BackColor = System.Drawing.SystemColors.Window
        ComboBox15.BackColor = System.Drawing.SystemColors.Window
        ComboBox1.BackColor = System.Drawing.SystemColors.Window
        ComboBox10.BackColor = System.Drawing.SystemColors.Window
        mensituComboBox.BackColor = System.Drawing.SystemColors.Window
        ComboBox2.BackColor = System.Drawing.SystemColors.Window
        ComboBox9.BackColor = System.Drawing.SystemColors.Window
        cmb_DATA_ALBUM_AL_BB_STYLE.BackColor = System.Drawing.SystemColors.Window
        Box_nameComboBox.BackColor = System.Drawing.SystemColors.Window
        ComboBox11.BackColor = System.Drawing.SystemColors.Window
        MinibookComboBox.BackColor = System.Drawing.SystemColors.Window
        ComboBox12.BackColor = System.Drawing.SystemColors.Window

    End Sub

End Class
