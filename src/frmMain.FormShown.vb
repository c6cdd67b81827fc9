' When the main form is first shown, this handler deletes leftover setup.exe copies, can download
' a new installer over FTP and close the form, and then rebuilds the on-screen selections from
' module-level state. tar_App picks the tab and which print, school, resize or album choices to
' restore. The album branch first filters the size, page, base-colour and quantity controls from
' ALBUM_DBDataSet tables keyed on the album combo text. It then reapplies either the G_ALBUM_*
' globals (gOperationMode "nomal") or the first matching c_order_New entry. After the branch, the
' print, photo and school globals are written again for every tar_App, and ListBox1, the
' customer-specific tabs and flags are configured. Visible option checkboxes with repeated
' captions are hidden last.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '**************************************************************************************
    '　関数名         : frmMain_Shown
    '　機能           : フォームのShownイベント
    '　                 選択アイテムから各画面の再現を行う
    '　                 先頭のフォーカス位置の指定
    '　返り値         : なし
    '　機能説明       : なし
    '　備考           :
    '**************************************************************************************
    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Dim ftpPath As String
        Dim strPath As String
        ' Declared once so every later Catch ex reuses this variable instead of declaring a new
        ' one in each handler.
        Dim ex As Exception

        'インストールファイルの削除
        ftpPath = ""
        ' The installer left in InsTemp by an earlier download is removed first. A failed delete
        ' (file locked or access denied) is swallowed so the form still opens. ftpPath is kept
        ' because the FTP failure handlers below test it again.
        ftpPath = InsTemp & "\setup.exe"
        If System.IO.File.Exists(ftpPath) Then
            Try
                System.IO.File.Delete(ftpPath)
            Catch ex
            End Try
        End If

        strPath = ""
        ' The same cleanup is done for a setup.exe on the current user's desktop, again ignoring
        ' any delete error.
        strPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)
        strPath = strPath & "\setup.exe"
        If System.IO.File.Exists(strPath) Then
            Try
                System.IO.File.Delete(strPath)
            Catch ex
            End Try
        End If

        'アップデータをダウンロードしインストールする
        If verUp = True Then
            Dim resultMsg As DialogResult
            Dim Files As String

            ' The dialog offers only an OK button. Both branches below connect, download, clean up
            ' and close in the same way; they differ only in whether Me.Close runs before or after
            ' install.txt is removed.
            resultMsg = MessageBox.Show("最新バージョンをダウンロードしてインストーラを起動します。" _
                        , "アップデータのダウンロード", MessageBoxButtons.OK, _
                        MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

            If resultMsg = DialogResult.OK Then

                Try
                    ' Connect and Authenticate must succeed before GetDirectory. The starting
                    ' remote directory is stored in m_CurrentDirectory before switching to the
                    ' fixed update folder.
                    Call Ftp1.Connect()
                    Call Ftp1.Authenticate()
                    m_CurrentDirectory = Ftp1.GetDirectory()

                    Call Ftp1.SetDirectory("/ntordrsw/new/ver_up/dalnolor")
                    ' The remote file name comes from G_ftp_newver_dir via GetFilename, and the
                    ' file is saved in InsTemp under that same name. The transfer mode is passed
                    ' as an integer cast to Dart.Ftp.Synchronize.
                    Call Ftp1.Get(GetFilename(G_ftp_newver_dir), InsTemp & "\" & GetFilename(G_ftp_newver_dir), CType(0, Dart.Ftp.Synchronize))

                    ' Close has its own Try so that a failing Close does not skip Abort, which
                    ' then always runs to drop the connection.
                    Try
                        Call Ftp1.Close()
                    Catch ex
                    End Try
                    Call Ftp1.Abort()

                    Try
                        ' An exception from the first delete skips the second one. It is swallowed
                        ' here, so it never reaches the outer Catch and the download is still
                        ' treated as done.
                        If System.IO.File.Exists(g_dbPath & "\db\reserv_ALBUM_DB.mdb") Then
                            System.IO.File.Delete(g_dbPath & "\db\reserv_ALBUM_DB.mdb")
                        End If
                        If System.IO.File.Exists(g_dbPath_album & "\" & g_db_file_album) Then
                            System.IO.File.Delete(g_dbPath_album & "\" & g_db_file_album)
                        End If
                    Catch ex
                    End Try

                    ' Close does not leave this handler. Execution continues through the
                    ' install.txt removal and then the rest of the method below.
                    Me.Close()

                    ' Files gets the executable's folder and is handed to chackRightChar. It is
                    ' then overwritten by DName plus "install.txt", so the path that is deleted
                    ' depends on what DName holds after that call.
                    Files = System.IO.Path.GetDirectoryName(
                        System.Reflection.Assembly.GetExecutingAssembly().Location)

                    chackRightChar(Files)
                    DName = DName & "install.txt"
                    Files = DName
                    If System.IO.File.Exists(Files) Then
                        System.IO.File.Delete(Files)
                    End If
                Catch ex
                    ' Any FTP or file error aborts the connection. The form is closed only if
                    ' setup.exe exists in InsTemp at that moment; otherwise start-up goes on
                    ' normally.
                    Call Ftp1.Abort()
                    If System.IO.File.Exists(ftpPath) Then
                        Me.Close()
                    End If
                End Try
            Else

                ' Same sequence as the OK branch, except that Me.Close is called after install.txt
                ' has been deleted.
                Try

                    Call Ftp1.Connect()
                    Call Ftp1.Authenticate()
                    m_CurrentDirectory = Ftp1.GetDirectory()

                    Call Ftp1.SetDirectory("/ntordrsw/new/ver_up/dalnolor")

                    Call Ftp1.Get(GetFilename(G_ftp_newver_dir), InsTemp & "\" & GetFilename(G_ftp_newver_dir), CType(0, Dart.Ftp.Synchronize))

                    Try
                        Call Ftp1.Close()
                    Catch ex
                    End Try
                    Call Ftp1.Abort()

                    Try
                        If System.IO.File.Exists(g_dbPath & "\db\reserv_ALBUM_DB.mdb") Then
                            System.IO.File.Delete(g_dbPath & "\db\reserv_ALBUM_DB.mdb")
                        End If
                        If System.IO.File.Exists(g_dbPath_album & "\" & g_db_file_album) Then
                            System.IO.File.Delete(g_dbPath_album & "\" & g_db_file_album)
                        End If
                    Catch ex
                    End Try

                    Files = System.IO.Path.GetDirectoryName(
                        System.Reflection.Assembly.GetExecutingAssembly().Location)

                    chackRightChar(Files)
                    DName = DName & "install.txt"
                    Files = DName
                    If System.IO.File.Exists(Files) Then
                        System.IO.File.Delete(Files)
                    End If

                    Me.Close()

                Catch ex
                    ' Same failure handling as the OK branch: abort the connection, then close
                    ' only when the InsTemp installer exists.
                    Call Ftp1.Abort()
                    If System.IO.File.Exists(ftpPath) Then
                        Me.Close()

                    End If
                End Try

            End If

        End If

        ' Runs for every tar_App value, before any screen is restored, and again from the album
        ' duplication path below.
        Call Quely_ALL_ALBUM()

        '先頭のフォーカス位置の指定
        cmbPrntCategry.Text = "ポートレート"

        ' tar_App chooses the tab and which saved selections are reapplied here. Any other value
        ' leaves the current tab selected, but the shared restoration after this If still runs.
        If tar_App = "プリント" Then
            lstPrntMain.Visible = True
            TabControl1.SelectedTab = TabPage1

            ' Each saved print value replaces the combo text only when it is non-empty; otherwise
            ' the portrait default set just above stays.
            If g_p_category <> "" Then
                cmbPrntCategry.Text = g_p_category
            End If

            'カテゴリ選択
            If g_p_size <> "" Then
                cmbPrntSize.Text = g_p_size
            End If
            'サイズ選択
            '↓↓　2014/07/02 ADD（Start）　↓↓
            If g_p_surface <> "" Then
                g_p_surface = g_p_surface
            End If
            '↑↑　2014/07/02 ADD（End）　  ↑↑

            If g_p_laminate <> "" Then
                cmbPrntRami.Text = g_p_laminate
            Else
                g_p_laminate = ""
            End If
            If g_p_quautity <> "" Then
                cmbPrntQuantity.Text = g_p_quautity
            End If
            'ラミネート選択
        ElseIf tar_App = "スクール" Then
            ' In the school branch an empty global clears its combo, except the quantity, which
            ' falls back to "1".
            lst_Sclool.Visible = True
            TabControl1.SelectedTab = TabPage6
            If g_sch_category <> "" Then
                cmbSchool_ctgry.Text = g_sch_category
            Else
                cmbSchool_ctgry.Text = ""
            End If
            If g_sch_size <> "" Then
                cmbSchool_Size.Text = g_sch_size
            Else
                cmbSchool_Size.Text = ""
            End If
            If g_sch_surface <> "" Then
                cmbSchool_srfc.Text = g_sch_surface
            Else
                cmbSchool_srfc.Text = ""
            End If
            If g_sch_laminate <> "" Then
                cmbSchool_Option.Text = g_sch_laminate
            Else
                cmbSchool_Option.Text = ""
            End If


            If g_sch_quautity <> "" Then
                cmbSchool_Qntity.Text = g_sch_quautity
            Else
                cmbSchool_Qntity.Text = "1"
            End If

        ElseIf tar_App = "リサイズ" Then
            ' Resize restoration sets only the combos whose photo globals are non-empty and leaves
            ' the others untouched.
            TabControl1.SelectedTab = TabPage3
            If gphotoCategoly <> "" Then
                cmbRszCategory.Text = gphotoCategoly
            End If
            If gphotoHinmei <> "" Then
                cmbRszSize.Text = gphotoHinmei
            End If
            'サイズ選択
            If gphotoMenu1 <> "" Then
                cmbRszOption.Text = gphotoMenu1
            End If
            If gphotoMenu2 <> "" Then
                cmbRszOption2.Text = gphotoMenu2
            End If
            If gphotoMensitu <> "" Then
                cmbRszSurface.Text = gphotoMensitu
            End If
        ElseIf tar_App = "その他" Then
            'その他
            TabControl1.SelectedTab = TabPage2


        ElseIf tar_App = "アルバム" Then

            'DBを読み込んで、画面を再現する

            Try
                ' ALL_ALBM_CTR_INI must run first because ComboBox6.Text is read right after. The
                ' outer Try has an empty Catch, so any uncaught error in this block silently skips
                ' the remaining filters and goes straight to the tab selection.
                Call ALL_ALBM_CTR_INI()

                '最初が名称選択

                Dim CMB_NM As String

                CMB_NM = ComboBox6.Text
                ' The album name is wrapped in commas to match comma-delimited list columns; "A"
                ' becomes ",A,". The size query below uses no %, so it needs ALBM_NM to equal
                ' ",A," exactly. The page and base queries use %...%, so ",A," also matches inside
                ' ",B,A,C,".
                CMB_NM = "," & CMB_NM & ","
                'サイズ選択
                Try
                    If CMB_NM = "" Then
                    Else
                        ' DataTable.Select applies the filter and the SortPater sort order. The
                        ' returned DataRow array is cast to the typed row array so SZ_NM can be
                        ' read directly.
                        Dim alRows As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZERow() =
                            CType(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZE.Select("ALBM_NM LIKE '" & CMB_NM & "'", SortPater),
                                  ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZERow())

                        If alRows.Length > 0 Then
                            lbl_ALBUM_AL_SIZE.Visible = True
                            ComboBox7.Visible = True
                            Dim i As Integer = 0
                            ComboBox7.Items.Clear()
                            Dim szName As String = ""
                            ' Each SZ_NM is turned into a display name by GetSizeName.
                            ' CheckSameItem skips names already listed, so two rows that map to
                            ' the same name give one entry. The first row's name is always added,
                            ' so Items(0) exists when it is selected.
                            For i = 0 To alRows.Length - 1
                                szName = GetSizeName(alRows(i).SZ_NM)
                                If CheckSameItem(ComboBox7, szName) = False Then
                                    ComboBox7.Items.Add(szName)
                                End If
                            Next
                            ComboBox7.Text = ComboBox7.Items(0)
                        Else
                            lbl_ALBUM_AL_SIZE.Visible = False
                            ComboBox7.Visible = False
                        End If
                    End If
                Catch ex
                    lstInfo.Items.Add(ex.Message)
                End Try
                Dim SZ_NM As String
                ' The chosen size text goes through GetSizeCher and is comma-wrapped like the
                ' album name, for use in the page filter.
                SZ_NM = GetSizeCher(ComboBox7.Text)

                Dim SZ_NM2 As String
                SZ_NM2 = SZ_NM
                SZ_NM2 = "," & SZ_NM2 & ","
                'ページ選択
                Try
                    If CMB_NM = "" Or SZ_NM2 = "" Then
                    Else
                        ' Page rows must contain the album key and either contain the size key or
                        ' have SZ_NM exactly ",0,". Rows marked ",0," are therefore offered for
                        ' whatever size is selected.
                        Dim alRows As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGERow() =
                            CType(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGE.Select("ALBM_NM LIKE '%" & CMB_NM & "%' AND " &
                                    "(SZ_NM LIKE '%" & SZ_NM2 & "%' OR SZ_NM = ',0,')",
                                  SortPater), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGERow())

                        If alRows.Length > 0 Then
                            'コントロール表示
                            ComboBox8.Visible = True
                            lbl_ALBUM_AL_PAGE.Visible = True
                            Dim OldPgNm As Boolean = False
                            Dim i As Integer = 0
                            ComboBox8.Items.Clear()
                            Dim PageNm As String = ""
                            Dim SortNm As Boolean = False
                            Dim SurtNm() As String
                            ' The temporary array is sized to the row count so every row gets a
                            ' sort key before duplicates are removed.
                            ReDim SurtNm(alRows.Length - 1)


                            ' Only the first row is tested for "P"; if it has one, every row is
                            ' assumed to hold a number followed by P.
                            If alRows(0).PG_NM.Contains("P") Then
                                'Pが含まれるならソート基準があるので、それを基にソートする
                                For i = 0 To alRows.Length - 1
                                    Dim textNm As String
                                    textNm = alRows(i).PG_NM
                                    textNm = textNm.Replace("P", "")
                                    ' Removing P and left-padding to three digits makes the text
                                    ' sort numeric: "24P","8P","100P" become "024","008","100",
                                    ' sort to "008","024","100", and Integer.Parse turns them back
                                    ' into "8P","24P","100P". Values longer than three digits are
                                    ' not padded, so they sort as text. A row whose remainder is
                                    ' not numeric makes Integer.Parse throw, which ends in the
                                    ' lstInfo message below.
                                    textNm = textNm.PadLeft(3, "0"c)
                                    SurtNm(i) = textNm
                                Next
                                Array.Sort(SurtNm)
                                For i = 0 To SurtNm.Length - 1
                                    Dim textNm2 As String
                                    textNm2 = Integer.Parse(SurtNm(i)) & "P"
                                    If CheckSameItem(ComboBox8, textNm2) = False Then
                                        ComboBox8.Items.Add(textNm2)
                                    End If
                                Next

                            Else
                                'Pが無いのならソート基準が無いので元あったままで表示してしまう
                                For i = 0 To alRows.Length - 1
                                    ' Without a P marker, rows keep the SortPater order from the
                                    ' query and only duplicates are skipped.
                                    If CheckSameItem(ComboBox8, alRows(i).PG_NM) = False Then
                                        ComboBox8.Items.Add(alRows(i).PG_NM)

                                    End If
                                Next
                            End If

                            ' A page chosen earlier (OldPage) is reselected only if it is still in
                            ' the rebuilt list; otherwise the first page is chosen.
                            If OldPage <> "" Then
                                Dim n As Integer = 0
                                For n = 0 To ComboBox8.Items.Count - 1
                                    If ComboBox8.Items(n) = OldPage Then
                                        OldPgNm = True
                                        Exit For

                                    End If
                                Next
                                If OldPgNm = True Then
                                    ComboBox8.Text = OldPage
                                Else
                                    ComboBox8.Text = ComboBox8.Items(0)
                                End If
                            Else
                                ComboBox8.Text = ComboBox8.Items(0)
                            End If
                        Else
                            'コントロール表示
                            ComboBox8.Visible = False
                            lbl_ALBUM_AL_PAGE.Visible = False
                        End If
                    End If
                Catch ex
                    lstInfo.Items.Add(ex.Message)
                End Try
                Dim Op1NM As String
                Op1NM = ""
                ' The option-1 colour filters the base query only while its group is visible.
                ' Otherwise Op1NM stays empty and the pattern becomes '%%', which matches any
                ' non-null CLR_NM.
                If grpOption1.Visible = True Then
                    Op1NM = ComboBox15.Text
                End If

                '土台警告
                Try
                    If CMB_NM = "" Then
                    Else
                        ' Base-colour rows are sorted by ID descending and added without duplicate
                        ' checks. The label comes from the first row and falls back to the default
                        ' caption when that row's LABEL is empty.
                        Dim alRows As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COLRow() =
                            CType(
                                Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COL.Select(
                                    "ALBM_NM LIKE '%" & CMB_NM & "%' AND " & "(CLR_NM LIKE '%" & Op1NM & "%' OR CLR_NM  = '0')",
                                    "ID DESC"),
                                ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COLRow())
                        If alRows.Length > 0 Then

                            'コントロール表示
                            lbl_ALBUM_AL_BASE_COL.Visible = True
                            ComboBox2.Visible = True
                            Dim i As Integer = 0
                            ComboBox2.Items.Clear()
                            For i = 0 To alRows.Length - 1
                                ComboBox2.Items.Add(alRows(i).BS_COL)
                            Next
                            ComboBox2.Text = ComboBox2.Items(0)
                            'ラベル表示 
                            If alRows(0).LABEL <> "" Then
                                lbl_ALBUM_AL_BASE_COL.Text = alRows(0).LABEL
                            Else
                                lbl_ALBUM_AL_BASE_COL.Text = "土台紙色"
                            End If

                        Else

                            lbl_ALBUM_AL_BASE_COL.Visible = False
                            ComboBox2.Visible = False
                            ' When no base colour applies, the code textbox is emptied along with
                            ' hiding the combo.
                            txt_ALBUM_AL_BASE_COL_CODE.Text = "" ' コード消し込み

                        End If

                    End If
                Catch ex
                    lstInfo.Items.Add(ex.Message)
                End Try

                Dim TYPE_NM As String
                TYPE_NM = ComboBox6.Text
                '数量制限
                Try
                    If CMB_NM = "" Then
                    Else

                        ' This query uses the raw ComboBox6 text with no commas or %, so LIKE here
                        ' matches only an ALBM_NM equal to the album name.
                        Dim aaRows As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUMRow() =
                            CType(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUM.Select(
                                "ALBM_NM LIKE '" & TYPE_NM & "'"),
                                ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUMRow())

                        If aaRows.Length > 0 Then


                            'ラベル表示
                            If aaRows(0).LABEL <> "" Then
                                lbl_DATA_ALBUM_AL_ORDER_NUM.Text = aaRows(0).LABEL
                            Else
                                lbl_DATA_ALBUM_AL_ORDER_NUM.Text = "数量"
                            End If

                            '単位表示
                            If aaRows(0).UNIT_NM <> "" Then
                                lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = aaRows(0).UNIT_NM
                            Else
                                lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = "冊"
                            End If
                            '数制限は単位０:コンボボックス有、１:テキストボックス、２:テキストボックス数量0p
                            If aaRows(0).TYPE = "" Then
                                ComboBox4.Visible = True
                                TextBox13.Visible = False
                            ElseIf aaRows(0).TYPE = "1" Then
                                ComboBox4.Visible = False
                                TextBox13.Visible = True
                                TextBox13.Text = "1"
                            ElseIf aaRows(0).TYPE = "2" Then
                                ComboBox4.Visible = False
                                TextBox13.Visible = True
                                TextBox13.Text = "0"
                            End If
                        End If
                    End If
                Catch ex
                    lstInfo.Items.Add(ex.Message)
                End Try


            Catch ex

            End Try


            ' Hensyu is reused for each name that needs its characters normalised before being
            ' assigned to a combo.
            Dim Hensyu As String
            Hensyu = ""
            '初期はアルバム編集タブ
            TabControl1.SelectedTab = TabPage5
            'ver2.0.0.18 アルバム編集モードに戻った場合
            If gOperationMode = "nomal" Then
                'アルバム

                If G_ALBUM_AL_ALBUM_ALBM_NM <> "" Then
                    Hensyu = ""
                    ' Half-width parentheses are changed to full-width ones, so "A(B)" is shown as
                    ' "A（B）", to match the form of the album names in the combo.
                    Hensyu = G_ALBUM_AL_ALBUM_ALBM_NM
                    If Hensyu.Contains("(") Then
                        Hensyu = Hensyu.Replace("("c, "（"c)
                    End If
                    If Hensyu.Contains(")") Then
                        Hensyu = Hensyu.Replace(")"c, "）"c)
                    End If
                    ComboBox6.Text = Hensyu
                End If

                'サイズ

                If G_ALBUM_AL_SIZE_SZ_NM <> "" Then
                    ' Restored in the same order as on the album tab: size, page, inner layout,
                    ' inner surface, cover, box, mini-book and then options.
                    ComboBox7.Text = G_ALBUM_AL_SIZE_SZ_NM
                End If

                'ページ
                If G_ALBUM_AL_PAGE_PG_NM <> "" Then
                    'コントロール表示
                    ComboBox8.Visible = True
                    lbl_ALBUM_AL_PAGE.Visible = True
                    ComboBox8.Text = G_ALBUM_AL_PAGE_PG_NM
                End If

                '中面レイアウト
                If G_ALBUM_AL_IN_UVMEN_LMNT_NM <> "" Then

                    ComboBox9.Text = G_ALBUM_AL_IN_UVMEN_LMNT_NM
                End If

                '中面フェイス
                If G_ALBUM_AL_IN_MEN_TXTR_NM <> "" Then

                    mensituComboBox.Text = G_ALBUM_AL_IN_MEN_TXTR_NM

                End If


                '表紙名
                If G_ALBUM_AL_HYOU_CVR_NM <> "" Then
                    Hensyu = ""
                    ' The cover name gets the same parenthesis conversion plus "&" to "＆". For
                    ' example "A&B(C)" becomes "A＆B（C）".
                    Hensyu = G_ALBUM_AL_HYOU_CVR_NM
                    If Hensyu.Contains("(") Then
                        Hensyu = Hensyu.Replace("("c, "（"c)
                    End If
                    If Hensyu.Contains(")") Then
                        Hensyu = Hensyu.Replace(")"c, "）"c)
                    End If

                    '表記ゆれ対応'
                    If Hensyu.Contains("&") Then
                        Hensyu = Hensyu.Replace("&"c, "＆"c)
                    End If
                    Hyoushi_nameComboBox.Text = Hensyu
                End If

                'BOX名
                If G_ALBUM_AL_BOX_BOX_NM <> "" Then

                    Box_nameComboBox.Text = G_ALBUM_AL_BOX_BOX_NM

                End If

                'BOX色
                If G_ALBUM_AL_BOX_COL_BOX_OPTION <> "" Then
                    'コントロール表示
                    ComboBox11.Visible = True

                    ComboBox11.Text = G_ALBUM_AL_BOX_COL_BOX_OPTION
                Else
                    ' An empty BOX colour resets the global to "" and hides its combo. The
                    ' mini-book colour and the three option groups below follow the same pattern.
                    G_ALBUM_AL_BOX_COL_BOX_OPTION = ""
                    ComboBox11.Visible = False
                End If

                'mini_book名
                If G_ALBUM_AL_MINI_MNBK_NM <> "" Then

                    MinibookComboBox.Text = G_ALBUM_AL_MINI_MNBK_NM

                Else
                    G_ALBUM_AL_MINI_MNBK_NM = ""

                End If


                'mini_book色
                If G_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM <> "" Then

                    'コントロール表示
                    ComboBox12.Visible = True

                    ComboBox12.Text = G_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM
                Else
                    G_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = ""
                    ComboBox12.Visible = False
                End If

                'オプション1
                If G_ALBUM_AL_HYOU_COL_CLR_NM <> "" Then
                    grpOption1.Visible = True
                    Hensyu = ""
                    Hensyu = G_ALBUM_AL_HYOU_COL_CLR_NM
                    If Hensyu.Contains("(") Then
                        Hensyu = Hensyu.Replace("("c, "（"c)
                    End If
                    If Hensyu.Contains(")") Then
                        Hensyu = Hensyu.Replace(")"c, "）"c)
                    End If


                    ' Option 1's colour name is converted to full-width parentheses the same way
                    ' as the album and cover names before it is shown.
                    ComboBox15.Text = Hensyu
                Else
                    G_ALBUM_AL_HYOU_COL_CLR_NM = ""
                    ComboBox15.Text = ""

                    grpOption1.Visible = False
                End If

                'オプション２
                If G_ALBUM_AL_HYOU_TEMP_TMP_NM <> "" Then
                    'コントロール表示
                    grpOption2.Visible = True

                    ComboBox1.Text = G_ALBUM_AL_HYOU_TEMP_TMP_NM
                Else
                    G_ALBUM_AL_HYOU_TEMP_TMP_NM = ""
                    ComboBox1.Text = ""
                    grpOption2.Visible = False
                End If

                'オプション3
                If G_ALBUM_AL_HYOU_SECOL_BK_CLR_NM <> "" Then
                    'コントロール表示
                    grpOption3.Visible = True

                    ComboBox10.Text = G_ALBUM_AL_HYOU_SECOL_BK_CLR_NM
                Else
                    G_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = ""
                    ComboBox10.Text = ""
                    grpOption3.Visible = False
                End If

                '土台紙選択
                If G_ALBUM_AL_BASE_COL_BS_COL <> "" Then
                    ComboBox2.Text = G_ALBUM_AL_BASE_COL_BS_COL
                Else
                    G_ALBUM_AL_BASE_COL_BS_COL = ""
                    ' With no saved base colour, the combo shows the default base-paper text
                    ' instead of being left blank.
                    ComboBox2.Text = "おまかせ"
                End If

                'オプション復号(会われずをみここ0はセットされない
                Dim insSwap As Integer
                ' Each of the 12 checkboxes that is visible is checked when its caption equals any
                ' non-empty entry among the 12 saved option names. Checkboxes are never unchecked
                ' here, so earlier check states are kept.
                insSwap = 0
                Dim ct As Integer
                ct = 0
                For ct = 0 To 11
                    If optCheck(ct).Visible Then
                        Dim tempOption As String
                        tempOption = optCheck(ct).Text


                        Dim prot As Integer
                        prot = 0
                        For prot = 0 To 11
                            Dim tempOptionDB As String
                            tempOptionDB = ""
                            tempOptionDB = G_ALBUM_AL_OPT_ALBM_OPTION_NM(prot)
                            If tempOptionDB <> "" Then
                                If tempOption = tempOptionDB Then
                                    optCheck(ct).Checked = True
                                    Exit For

                                End If

                            End If


                        Next
                    End If
                Next
            Else
                'アルバム複製モードに戻った場合
                Dim temp15 As String
                temp15 = ""
                ' Duplication mode: the ComboBox13 text is compared with each entry's c_abmName.
                ' Only the first match is restored, because the loop exits after it. If nothing
                ' matches, no fields change.
                temp15 = ComboBox13.Text

                'Combobox10はvbのバグに引っかかってるので要避難。ひとまず'
                Dim count2 As Integer
                count2 = c_order_New.Length
                Dim ins As Integer
                Dim ins2 As Integer
                ins = 0
                ins2 = 0
                Dim temp16 As String
                temp16 = ""
                For ins = 0 To c_order_New.Length - 1
                    temp16 = c_order_New(ins).c_abmName
                    If temp15 = temp16 Then
                        Dim temp18 As String
                        temp18 = ""
                        ' Quely_ALL_ALBUM is called again after the album name is set and before
                        ' the size and the other fields are assigned.
                        ComboBox6.Text = c_order_New(ins).c_ALBUM_AL_ALBUM_ALBM_NM
                        'サイズ
                        Quely_ALL_ALBUM()
                        temp18 = c_order_New(ins).c_ALBUM_AL_ALBUM_ALBM_NM
                        ComboBox7.Text = c_order_New(ins).c_ALBUM_AL_SIZE_SZ_NM
                        '土台
                        If c_order_New(ins).c_ALBUM_AL_BASE_COL_BS_COL <> "" Then
                            ComboBox2.Text = c_order_New(ins).c_ALBUM_AL_BASE_COL_BS_COL


                        End If

                        '    表紙名
                        If Hyoushi_nameComboBox.Items.Count > 0 Then
                            ins2 = 0
                            Hensyu = ""
                            For ins2 = 0 To Hyoushi_nameComboBox.Items.Count - 1
                                ' Width is ignored in the comparison, so the full-width "Ａ（1）"
                                ' equals the half-width "A(1)". SelectedIndex is set to that list
                                ' item, so the item's own text is shown. If nothing matches, the
                                ' cover combo keeps its current value.
                                Dim myComparer As System.Globalization.CompareInfo =
                                    System.Globalization.CultureInfo.CurrentCulture.CompareInfo
                                Hensyu = Hyoushi_nameComboBox.Items.Item(ins2)
                                If myComparer.Compare(Hensyu, c_order_New(ins).c_ALBUM_AL_HYOU_CVR_NM _
                                              , System.Globalization.CompareOptions.IgnoreWidth) = 0 Then
                                    Hyoushi_nameComboBox.SelectedIndex = ins2
                                    Exit For

                                End If
                            Next
                        End If


                        'ページ
                        ComboBox8.Text = c_order_New(ins).c_ALBUM_AL_PAGE_PG_NM

                        '中面レイアウト
                        ComboBox9.Text = c_order_New(ins).c_ALBUM_AL_IN_UVMEN_LMNT_NM
                        '中面フェイス
                        mensituComboBox.Text = c_order_New(ins).c_ALBUM_AL_IN_MEN_TXTR_NM

                        'BOX名

                        Box_nameComboBox.Text = c_order_New(ins).c_ALBUM_AL_BOX_BOX_NM
                        '    'BOX色
                        If c_order_New(ins).c_ALBUM_AL_BOX_COL_BOX_OPTION <> "" Then
                            'コントロール表示
                            ComboBox11.Visible = True

                            ' A BOX colour shows its combo, but an empty one does not hide it
                            ' here. The mini-book colour below works the same way.
                            ComboBox11.Text = c_order_New(ins).c_ALBUM_AL_BOX_COL_BOX_OPTION
                        End If

                        'BOX数量
                        If c_order_New(ins).c_ALBUM_AL_BOX_BOX_QUANTITY <> "" Then
                            ' Empty BOX and mini-book quantities default to "1".
                            cmbBoxQuantity.Text = c_order_New(ins).c_ALBUM_AL_BOX_BOX_QUANTITY
                        Else
                            cmbBoxQuantity.Text = "1"
                        End If


                        '    'mini_book名


                        MinibookComboBox.Text = c_order_New(ins).c_ALBUM_AL_MINI_MNBK_NM

                        'mini_book色

                        If c_order_New(ins).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM <> "" Then
                            'コントロール表示
                            ComboBox12.Visible = True

                            ComboBox12.Text = c_order_New(ins).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM
                        End If

                        'MiniBook数量
                        If c_order_New(ins).c_ALBUM_AL_MINI_MNBK_QUANTITY <> "" Then
                            cmbMiniQuantity_1.Text = c_order_New(ins).c_ALBUM_AL_MINI_MNBK_QUANTITY
                        Else
                            cmbMiniQuantity_1.Text = "1"
                        End If


                        'オプション1
                        If c_order_New(ins).c_ALBUM_AL_HYOU_COL_CLR_NM <> "" Then

                            ' Option 1 and 2 texts are set or cleared; only option 3 also changes
                            ' its group's visibility.
                            ComboBox15.Text = c_order_New(ins).c_ALBUM_AL_HYOU_COL_CLR_NM


                        Else
                            ComboBox15.Text = ""


                        End If

                        'オプション２


                        If c_order_New(ins).c_ALBUM_AL_HYOU_TEMP_TMP_NM <> "" Then
                            ComboBox1.Text = c_order_New(ins).c_ALBUM_AL_HYOU_TEMP_TMP_NM
                        Else
                            ComboBox1.Text = ""
                        End If


                        'オプション3
                        If c_order_New(ins).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM <> "" Then
                            '     'コントロール表示
                            grpOption3.Visible = True


                            ComboBox10.Text = c_order_New(ins).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM
                        Else

                            grpOption3.Visible = False
                            ComboBox10.Text = ""
                        End If

                        'スタイルブック
                        If c_order_New(ins).c_ALBUM_AL_BB_STYLE_STYLE_NM <> "" Then
                            cmb_DATA_ALBUM_AL_BB_STYLE.Text = c_order_New(ins).c_ALBUM_AL_BB_STYLE_STYLE_NM
                        Else
                            cmb_DATA_ALBUM_AL_BB_STYLE.Text = ""
                        End If


                        'オプション復号(会われずをみここ0はセットされない
                        Dim ct1 As Integer
                        Dim tempOpt As String
                        tempOpt = ""

                        ct1 = 0
                        ' All 12 saved option fields are compared with each visible checkbox, so
                        ' several boxes can end up checked. The Try around each checkbox keeps one
                        ' failure from stopping the rest and logs it to lstInfo.
                        For ct1 = 0 To 11

                            Try

                                If optCheck(ct1).Visible Then
                                    tempOpt = optCheck(ct1).Text

                                    If c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 <> "" Then
                                        If tempOpt = c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 Then
                                            optCheck(ct1).Checked = True
                                        End If
                                    End If
                                    If c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 <> "" Then
                                        If tempOpt = c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 Then
                                            optCheck(ct1).Checked = True
                                        End If
                                    End If
                                    If c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 <> "" Then
                                        If tempOpt = c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 Then
                                            optCheck(ct1).Checked = True
                                        End If
                                    End If

                                    If c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 <> "" Then
                                        If tempOpt = c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 Then
                                            optCheck(ct1).Checked = True
                                        End If
                                    End If
                                    If c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 <> "" Then
                                        If tempOpt = c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 Then
                                            optCheck(ct1).Checked = True
                                        End If
                                    End If
                                    If c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 <> "" Then
                                        If tempOpt = c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 Then
                                            optCheck(ct1).Checked = True
                                        End If
                                    End If
                                    If c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 <> "" Then
                                        If tempOpt = c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 Then
                                            optCheck(ct1).Checked = True
                                        End If
                                    End If
                                    If c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 <> "" Then
                                        If tempOpt = c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 Then
                                            optCheck(ct1).Checked = True
                                        End If
                                    End If
                                    If c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 <> "" Then
                                        If tempOpt = c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 Then
                                            optCheck(ct1).Checked = True
                                        End If
                                    End If
                                    If c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 <> "" Then
                                        If tempOpt = c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 Then
                                            optCheck(ct1).Checked = True
                                        End If
                                    End If
                                    If c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 <> "" Then
                                        If tempOpt = c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 Then
                                            optCheck(ct1).Checked = True
                                        End If
                                    End If
                                    If c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 <> "" Then
                                        If tempOpt = c_order_New(ins).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 Then
                                            optCheck(ct1).Checked = True
                                        End If
                                    End If
                                    'オプションは複数選択
                                End If
                            Catch ex
                                lstInfo.Items.Add(ex.Message)

                            End Try

                        Next

                        Exit For


                    Else
                        'nop;
                    End If

                Next
            End If
        End If

        '名称の記憶
        If gStName <> "" Then

            ' The saved store name is reapplied only when non-empty. An empty list is handled
            ' further down.
            cmbStName.Text = gStName

        End If

        'プリント
        If g_p_category <> "" Then
            ' From here on, print, photo and school selections are reapplied for every tar_App,
            ' and these assignments replace the texts set in the branch above. Empty print globals
            ' show prompt texts. Non-empty ones also enable their combos.
            cmbPrntCategry.Text = g_p_category
        Else
            cmbPrntCategry.Text = "カテゴリーをお選びください"
        End If
        'サイズ選択
        If g_p_size <> "" Then
            cmbPrntSize.Text = g_p_size
            cmbPrntSize.Enabled = True
        Else
            cmbPrntSize.Text = "サイズをお選びください"
        End If

        '面質選択
        If g_p_surface <> "" Then
            cmbPrntSerface.Text = g_p_surface
            cmbPrntSerface.Enabled = True
        Else
            cmbPrntSerface.Text = "面質をお選びください"
        End If

        'ラミネート選択
        If g_p_laminate <> "" Then
            cmbPrntRami.Text = g_p_laminate
            cmbPrntRami.Enabled = True
        Else
            cmbPrntRami.Text = "ラミネートをお選び下さい"
        End If
        If g_p_quautity <> "" Then
            cmbPrntQuantity.Text = g_p_quautity
        Else
            cmbPrntQuantity.Text = "1"
        End If

        'フォト復元
        'カテゴリ
        If gphotoCategoly <> "" Then
            cmbRszCategory.Text = gphotoCategoly
        Else
            ' With no saved photo category, the display text of the first list item is used.
            cmbRszCategory.Text = cmbRszCategory.GetItemText(cmbRszCategory.Items(0))
        End If

        'サイズ
        If gphotoHinmei <> "" Then
            cmbRszSize.Text = gphotoHinmei
        Else
            cmbRszSize.Text = ""
        End If

        'オプション１
        If gphotoMenu1 <> "" Then
            cmbRszOption.Text = gphotoMenu1
        Else
            cmbRszOption.Text = ""
        End If

        'オプション2
        If gphotoMenu2 <> "" Then
            cmbRszOption2.Text = gphotoMenu2
        Else
            cmbRszOption2.Text = ""
        End If

        If gphotoMensitu <> "" Then
            cmbRszSurface.Text = gphotoMensitu
        Else
            cmbRszSurface.Text = ""
        End If

        'スクール
        lst_Sclool.Visible = True
        'カテゴリ
        If g_sch_category <> "" Then
            cmbSchool_ctgry.Text = g_sch_category
        Else
            ' With no saved school category, the display text of the first list item is used; the
            ' school quantity defaults to "1".
            cmbSchool_ctgry.Text = cmbSchool_ctgry.GetItemText(cmbSchool_ctgry.Items(0))
        End If

        'サイズ
        If g_sch_size <> "" Then
            cmbSchool_Size.Text = g_sch_size
        Else
            cmbSchool_Size.Text = ""
        End If

        '面質
        If g_sch_surface <> "" Then
            cmbSchool_srfc.Text = g_sch_surface
        Else
            cmbSchool_srfc.Text = ""
        End If

        'ラミネート
        If g_sch_laminate <> "" Then
            cmbSchool_Option.Text = g_sch_laminate
        Else
            cmbSchool_Option.Text = ""
        End If

        '数量
        If g_sch_quautity <> "" Then
            cmbSchool_Qntity.Text = g_sch_quautity
        Else
            cmbSchool_Qntity.Text = "1"
        End If
        '外部発注であれば
        If delga_send = True Or FF_send = True Then
            ' External send mode (delga_send or FF_send) opens the album tab and selects the first
            ' ListBox6 entry if there is one. ListBox1 is disabled for input and drag-drop and
            ' given a different background colour than in normal mode.
            TabControl1.SelectedTab = TabPage5
            If ListBox6.Items.Count > 0 Then
                ListBox6.SetSelected(0, True)
            End If
            ListBox1.Enabled = False
            ListBox1.AllowDrop = False
            ListBox1.ScrollAlwaysVisible = False
            ListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(186, Byte), Integer))
        Else
            ListBox1.AllowDrop = True
            ListBox1.Enabled = True
            ListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        End If
        'お客様専用商品
        If gUseCustmSP = True And ReturnNomalM = False Then

            ' Customer-specific mode applies only when gUseCustmSP is set and ReturnNomalM is
            ' False. It hides the customer-name menu items, shows tab page index 5, hides index 1,
            ' adds 14 fixed album names to CSTM_Tb_albmNameComboBox and selects TabPage7.
            Me.velnovik商品名で表示ToolStripMenuItem.Checked = False
            Me.お客様専用商品名で表示ToolStripMenuItem.Visible = False

            Me.お客様専用商品名を確認ToolStripMenuItem.Visible = False
            _tabPageManager.ChangeTabPageVisible(5, True)
            _tabPageManager.ChangeTabPageVisible(1, False)
            'アルバム名を追加していく（スリムおよびシンフォニーシリーズA5のみ）
            CSTM_Tb_albmNameComboBox.Items.Add("スリム" & "" & " スポンジ無")
            CSTM_Tb_albmNameComboBox.Items.Add("スリム" & "" & " スポンジ有")
            CSTM_Tb_albmNameComboBox.Items.Add("シンフォニー")
            CSTM_Tb_albmNameComboBox.Items.Add("" & "シンフォニー" & "" & " A5")
            CSTM_Tb_albmNameComboBox.Items.Add("" & "ジュレ")
            CSTM_Tb_albmNameComboBox.Items.Add("" & "プライム")
            CSTM_Tb_albmNameComboBox.Items.Add("" & "クレール")
            CSTM_Tb_albmNameComboBox.Items.Add("" & "シュープリーム")
            CSTM_Tb_albmNameComboBox.Items.Add("" & "シュープリーム" & "" & " " & "18SQ")

            CSTM_Tb_albmNameComboBox.Items.Add("フィーリングス" & "" & " 26cm")

            CSTM_Tb_albmNameComboBox.Items.Add("フィーリングス" & "" & " 30cm")
            CSTM_Tb_albmNameComboBox.Items.Add("" & "セレクトブック A4 タテ")
            CSTM_Tb_albmNameComboBox.Items.Add("" & "スナップ写真集 A5 ヨコ")
            CSTM_Tb_albmNameComboBox.Items.Add("" & "ＤＶＤケース")
            TabControl1.SelectedTab = TabPage7

        Else
            ' Outside customer-specific mode the menu items stay visible and tab page index 5 is
            ' hidden.
            Me.お客様専用商品名で表示ToolStripMenuItem.Visible = True
            Me.お客様専用商品名を確認ToolStripMenuItem.Visible = True
            _tabPageManager.ChangeTabPageVisible(5, False)
        End If
        'ここで Nomal通常に戻す２０１５－０６
        ReturnNomalM = False

        ' If the store-name list is still empty, gStName is added (even when it is "") and
        ' selected, so the combo always has at least one item.
        If cmbStName.Items.Count = 0 Then
            cmbStName.Items.Add(gStName)
            cmbStName.Text = cmbStName.GetItemText(cmbStName.Items(0))
        End If

        ' Cleared once start-up restoration is complete.
        firstView = False

        '<VER1.9.7>ここから
        '使用しない表記を削除します。
        Dim op3 As Integer
        op3 = 0
        ' For each visible checkbox, any later visible checkbox with the same caption is hidden,
        ' so only the first one stays. For example, if boxes 2 and 5 both read "X", box 5 is
        ' hidden. Hiding does not change Checked, so a duplicate checked during restoration stays
        ' checked while hidden. Errors for an index are swallowed and the loop goes on.
        For op3 = 0 To 11

            Try

                If optCheck(op3).Visible Then
                    Dim chekNm As String
                    chekNm = optCheck(op3).Text
                    Dim chek2 As Integer
                    Dim chek3 As Boolean
                    chek3 = False
                    chek2 = op3 + 1
                    For chek2 = op3 + 1 To 11
                        If optCheck(chek2).Visible Then
                            If optCheck(chek2).Text = chekNm Then
                                chek3 = True
                                optCheck(chek2).Visible = False

                            End If
                        End If
                    Next
                End If
            Catch ex
            End Try

        Next

        '<VER1.9.7>ここまで

    End Sub


End Class
