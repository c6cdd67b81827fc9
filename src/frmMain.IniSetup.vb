Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "どのオプションが選択されているか判別するための変数"
#End Region

#Region "FTP関連変数"
    'カレントディレクトリ用の変数
#End Region

    ''' <summary>
    ''' Builds a fresh appClass_New from the in-memory globals and the current form controls, then
    ''' serializes it over SetXMLFile. read_setting in frmMain_Load reads that file back. Each
    ''' If/Else maps an empty source to "". VB string comparison treats Nothing as equal to "", so a
    ''' global that is Nothing is also saved as "" rather than Nothing. It reads optCheck and
    ''' optCodeTxt, so it must run after frmMain_Load has built those arrays; before that it would
    ''' throw.
    ''' </summary>
    Sub set_ini()
        ' The object starts new on every call, so a field this method does not assign is written
        ' with whatever value a new appClass_New holds, not the value it had in the file before.
        Dim zzzzz As New appClass_New
        If gStName <> "" Then
            zzzzz.StName = gStName
        Else
            zzzzz.StName = ""
        End If
        If gStCode <> "" Then
            zzzzz.StCode = gStCode
        Else
            zzzzz.StCode = ""
        End If
        If gemailAdress <> "" Then
            zzzzz.emailAdress = gemailAdress
        Else
            zzzzz.emailAdress = ""
        End If
        If gMacAdress <> "" Then
            zzzzz.MacAdress = gMacAdress
        Else
            zzzzz.MacAdress = ""
        End If
        If gpassword <> "" Then
            zzzzz.password = gpassword
        Else
            zzzzz.password = ""
        End If
        ' gFukuroNo of 0 is saved as "1". read_setting parses it back with Integer.TryParse, so
        ' "1" returns as 1.
        If gFukuroNo <> 0 Then
            zzzzz.FukuroNo = gFukuroNo.ToString
        Else
            zzzzz.FukuroNo = "1"
        End If
        ' Control values are trimmed before saving. Whitespace-only text such as " " passes the <>
        ' "" test, then Trim turns it into "".
        If ComboBox6.Text <> "" Then
            zzzzz.ALBUM_AL_ALBUM_ALBM_NM = ComboBox6.Text.Trim
        Else
            zzzzz.ALBUM_AL_ALBUM_ALBM_NM = ""
        End If
        If DATA_ALBUM_AL_ALBUM_CODE.Text <> "" Then
            zzzzz.ALBUM_AL_ALBUM_CODE_ALBM_CD = DATA_ALBUM_AL_ALBUM_CODE.Text.Trim
        Else
            zzzzz.ALBUM_AL_ALBUM_CODE_ALBM_CD = ""
        End If
        If DATA_ALBUM_AL_ALBUM_CODE_2.Text <> "" Then
            zzzzz.ALBUM_AL_ALBUM_CODE_RPRNT_CD = DATA_ALBUM_AL_ALBUM_CODE_2.Text.Trim
        Else
            zzzzz.ALBUM_AL_ALBUM_CODE_RPRNT_CD = ""
        End If
        If ComboBox7.Text <> "" Then
            zzzzz.ALBUM_AL_SIZE_SZ_NM = ComboBox7.Text.Trim
        Else
            zzzzz.ALBUM_AL_SIZE_SZ_NM = ""
        End If
        If ComboBox8.Text <> "" Then
            zzzzz.ALBUM_AL_PAGE_PG_NM = ComboBox8.Text.Trim
        Else
            zzzzz.ALBUM_AL_PAGE_PG_NM = ""
        End If
        If ComboBox9.Text <> "" Then
            zzzzz.ALBUM_AL_IN_UVMEN_LMNT_NM = ComboBox9.Text.Trim
        Else
            zzzzz.ALBUM_AL_IN_UVMEN_LMNT_NM = ""
        End If
        If txt_ALBUM_AL_IN_UVMEN_CODE.Text <> "" Then
            zzzzz.ALBUM_AL_IN_UVMEN_OPTION_CD = txt_ALBUM_AL_IN_UVMEN_CODE.Text.Trim
        Else
            zzzzz.ALBUM_AL_IN_UVMEN_OPTION_CD = ""
        End If
        If mensituComboBox.Text <> "" Then
            zzzzz.ALBUM_AL_IN_MEN_TXTR_NM = mensituComboBox.Text.Trim
        Else
            zzzzz.ALBUM_AL_IN_MEN_TXTR_NM = ""
        End If
        If txt_ALBUM_AL_IN_MEN_CODE.Text <> "" Then
            zzzzz.ALBUM_AL_IN_MEN_OPTION_CD = txt_ALBUM_AL_IN_MEN_CODE.Text.Trim
        Else
            zzzzz.ALBUM_AL_IN_MEN_OPTION_CD = ""
        End If
        If Hyoushi_nameComboBox.Text <> "" Then
            zzzzz.ALBUM_AL_HYOU_CVR_NM = Hyoushi_nameComboBox.Text.Trim
        Else
            zzzzz.ALBUM_AL_HYOU_CVR_NM = ""
        End If
        If txt_DATA_ALBUM_AL_HYOU.Text <> "" Then
            zzzzz.ALBUM_AL_HYOU_OPTION_CD = txt_DATA_ALBUM_AL_HYOU.Text.Trim
        Else
            zzzzz.ALBUM_AL_HYOU_OPTION_CD = ""
        End If
        If txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Text <> "" Then
            zzzzz.ALBUM_AL_HYOU_AUTO_ADD_OPTN_NM = txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Text.Trim
        Else
            zzzzz.ALBUM_AL_HYOU_AUTO_ADD_OPTN_NM = ""
        End If
        If txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.Text <> "" Then
            zzzzz.ALBUM_AL_HYOU_AUTO_ADD_OPTION_CD = txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.Text.Trim
        Else
            zzzzz.ALBUM_AL_HYOU_AUTO_ADD_OPTION_CD = ""
        End If
        If Box_nameComboBox.Text <> "" Then
            zzzzz.ALBUM_AL_BOX_BOX_NM = Box_nameComboBox.Text.Trim
        Else
            zzzzz.ALBUM_AL_BOX_BOX_NM = ""
        End If

        If txt_DATA_ALBUM_AL_BOX.Text <> "" Then
            zzzzz.ALBUM_AL_BOX_BOX_CD = txt_DATA_ALBUM_AL_BOX.Text.Trim
        Else
            zzzzz.ALBUM_AL_BOX_BOX_CD = ""
        End If
        If ComboBox11.Text <> "" Then
            zzzzz.ALBUM_AL_BOX_COL_BOX_OPTION = ComboBox11.Text.Trim
        Else
            zzzzz.ALBUM_AL_BOX_COL_BOX_OPTION = ""
        End If
        If txt_DATA_ALBUM_AL_BOX_COL.Text <> "" Then
            zzzzz.ALBUM_AL_BOX_COL_OPTION_CD = txt_DATA_ALBUM_AL_BOX_COL.Text.Trim
        Else
            zzzzz.ALBUM_AL_BOX_COL_OPTION_CD = ""
        End If
        If MinibookComboBox.Text <> "" Then
            zzzzz.ALBUM_AL_MINI_MNBK_NM = MinibookComboBox.Text.Trim
        Else
            zzzzz.ALBUM_AL_MINI_MNBK_NM = ""
        End If
        If txt_DATA_ALBUM_AL_MINI.Text <> "" Then
            zzzzz.ALBUM_AL_MINI_OPTION_CD = txt_DATA_ALBUM_AL_MINI.Text.Trim
        Else
            zzzzz.ALBUM_AL_MINI_OPTION_CD = ""
        End If
        If txt_DATA_ALBUM_AL_MINI2.Text <> "" Then
            zzzzz.ALBUM_AL_MINI_RPRNT_CD = txt_DATA_ALBUM_AL_MINI2.Text.Trim
        Else
            zzzzz.ALBUM_AL_MINI_RPRNT_CD = ""
        End If
        If ComboBox12.Text <> "" Then
            zzzzz.ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = ComboBox12.Text.Trim
        Else
            zzzzz.ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = ""
        End If
        If txt_DATA_ALBUM_AL_MINI_COL_CODE.Text <> "" Then
            zzzzz.ALBUM_AL_MINI_COL_OPTION_CD = txt_DATA_ALBUM_AL_MINI_COL_CODE.Text.Trim
        Else
            zzzzz.ALBUM_AL_MINI_COL_OPTION_CD = ""
        End If
        If ComboBox15.Text <> "" Then
            zzzzz.ALBUM_AL_HYOU_COL_CLR_NM = ComboBox15.Text.Trim
        Else
            zzzzz.ALBUM_AL_HYOU_COL_CLR_NM = ""
        End If
        If txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text <> "" Then
            zzzzz.ALBUM_AL_HYOU_COL_OPTION_CD = txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text.Trim
        Else
            zzzzz.ALBUM_AL_HYOU_COL_OPTION_CD = ""
        End If
        If ComboBox1.Text <> "" Then
            zzzzz.ALBUM_AL_HYOU_TEMP_TMP_NM = ComboBox1.Text.Trim
        Else
            zzzzz.ALBUM_AL_HYOU_TEMP_TMP_NM = ""
        End If
        If txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Text <> "" Then
            zzzzz.ALBUM_AL_HYOU_TEMP_OPTION_CD = txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Text.Trim
        Else
            zzzzz.ALBUM_AL_HYOU_TEMP_OPTION_CD = ""
        End If
        If ComboBox10.Text <> "" Then
            zzzzz.ALBUM_AL_HYOU_SECOL_BK_CLR_NM = ComboBox10.Text.Trim
        Else
            zzzzz.ALBUM_AL_HYOU_SECOL_BK_CLR_NM = ""
        End If
        If txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Text <> "" Then
            zzzzz.ALBUM_AL_HYOU_SECOL_OPTION_CD = txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Text.Trim
        Else
            zzzzz.ALBUM_AL_HYOU_SECOL_OPTION_CD = ""
        End If

        If ComboBox1.Text <> "" Then
            zzzzz.ALBUM_AL_BASE_COL_BS_COL = ComboBox1.Text.Trim
        Else
            zzzzz.ALBUM_AL_BASE_COL_BS_COL = ""
        End If

        If txt_ALBUM_AL_BASE_COL_CODE.Text <> "" Then
            zzzzz.ALBUM_AL_BASE_COL_OPTION_CD = txt_ALBUM_AL_BASE_COL_CODE.Text.Trim
        Else
            zzzzz.ALBUM_AL_BASE_COL_OPTION_CD = ""
        End If

        'オプションの全部について見る。
        Dim zo As Integer = 0
        '複数選択あり
        For zo = 0 To 11

            ' Only options that are both visible and checked are saved. Index zo matches the order
            ' of optCheck and optCodeTxt built in frmMain_Load, so ckOpt_1 maps to field _0 and
            ' ckOpt_12 maps to _11. A hidden or unchecked option leaves its NM_/CD_ pair as the
            ' new object holds it.
            If optCheck(zo).Visible = True And optCheck(zo).Checked = True Then
                Select Case zo
                    Case 0
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_NM_0 = optCheck(zo).Text.Trim
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_CD_0 = optCodeTxt(zo).Text.Trim
                    Case 1
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_NM_1 = optCheck(zo).Text.Trim
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_CD_1 = optCodeTxt(zo).Text.Trim
                    Case 2
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_NM_2 = optCheck(zo).Text.Trim
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_CD_2 = optCodeTxt(zo).Text.Trim
                    Case 3
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_NM_3 = optCheck(zo).Text.Trim
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_CD_3 = optCodeTxt(zo).Text.Trim
                    Case 4
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_NM_4 = optCheck(zo).Text.Trim
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_CD_4 = optCodeTxt(zo).Text.Trim
                    Case 5
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_NM_5 = optCheck(zo).Text.Trim
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_CD_5 = optCodeTxt(zo).Text.Trim
                    Case 6
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_NM_6 = optCheck(zo).Text.Trim
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_CD_6 = optCodeTxt(zo).Text.Trim
                    Case 7
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_NM_7 = optCheck(zo).Text.Trim
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_CD_7 = optCodeTxt(zo).Text.Trim
                    Case 8
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_NM_8 = optCheck(zo).Text.Trim
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_CD_8 = optCodeTxt(zo).Text.Trim
                    Case 9
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_NM_9 = optCheck(zo).Text.Trim
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_CD_9 = optCodeTxt(zo).Text.Trim
                    Case 10
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_NM_10 = optCheck(zo).Text.Trim
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_CD_10 = optCodeTxt(zo).Text.Trim
                    Case 11
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_NM_11 = optCheck(zo).Text.Trim
                        zzzzz.ALBUM_AL_OPT_ALBM_OPTION_CD_11 = optCodeTxt(zo).Text.Trim

                End Select
            End If
        Next

        ' The style name is saved only while its combo box is shown. A hidden combo is saved as ""
        ' even if it still has text.
        If cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True Then
            zzzzz.ALBUM_AL_BB_STYLE_STYLE_NM = cmb_DATA_ALBUM_AL_BB_STYLE.Text.Trim
        Else
            zzzzz.ALBUM_AL_BB_STYLE_STYLE_NM = ""
        End If

        If gFukuroNo <> 0 Then
            zzzzz.FukuroNo = gFukuroNo.ToString
        Else
            zzzzz.FukuroNo = "1"
        End If

        ' Only the exact strings "nomal" and "custam" are kept. Any other value, including "", is
        ' saved as "nomal", which frmMain_Load reads as the non-custom mode.
        If gOperationMode = "nomal" Then
            zzzzz.OperationMode = "nomal"
        ElseIf gOperationMode = "custam" Then
            zzzzz.OperationMode = "custam"
        Else
            zzzzz.OperationMode = "nomal"
        End If

        If zipsavePath <> "" Then
            zzzzz.zipSpath = zipsavePath
        Else
            zzzzz.zipSpath = ""
        End If

        ' The globals are copied as they are, so the file reflects the last values the rest of the
        ' form stored in them.
        If showThumb Then
            zzzzz.c_showThumb = True
        Else
            zzzzz.c_showThumb = False
        End If

        If initializeList Then
            zzzzz.c_initializeList = True
        Else
            zzzzz.c_initializeList = False
        End If


        If tar_App <> "" Then
            zzzzz.c_tar_App = (tar_App)
        Else
            zzzzz.c_tar_App = ""
        End If
        If g_p_category <> "" Then
            zzzzz.c_p_category = (g_p_category)
        Else
            zzzzz.c_p_category = ""
        End If

        If g_p_size <> "" Then
            zzzzz.c_p_size = (g_p_size)
        Else
            zzzzz.c_p_size = ""
        End If

        If g_p_surface <> "" Then
            zzzzz.c_p_surface = (g_p_surface)
        Else
            zzzzz.c_p_surface = ""
        End If
        If g_p_laminate <> "" Then
            zzzzz.c_p_laminate = (g_p_laminate)
        Else
            zzzzz.c_p_laminate = ""
        End If

        If g_p_quautity <> "" Then
            zzzzz.c_p_quautity = (g_p_quautity)
        Else
            zzzzz.c_p_quautity = ""
        End If

        If gphotoCategoly <> "" Then
            zzzzz.c_r_photoCategoly = (gphotoCategoly)
        Else
            zzzzz.c_r_photoCategoly = ""
        End If
        If gphotoHinmei <> "" Then
            zzzzz.c_r_photoHinmei = (gphotoHinmei)
        Else
            zzzzz.c_r_photoHinmei = ""
        End If
        If gphotoMenu1 <> "" Then
            zzzzz.c_r_photoMenu1 = (gphotoMenu1)
        Else
            zzzzz.c_r_photoMenu1 = ""
        End If
        If gphotoMenu2 <> "" Then
            zzzzz.c_r_photoMenu2 = (gphotoMenu2)
        Else
            zzzzz.c_r_photoMenu2 = ""
        End If
        If gphotoMensitu <> "" Then
            zzzzz.c_r_photoMensitu = (gphotoMensitu)
        Else
            zzzzz.c_r_photoMensitu = ""
        End If

        ' The school combo values are saved without Trim, unlike the album fields above.
        If cmbSchool_ctgry.Text <> "" Then
            zzzzz.c_sch_category = (cmbSchool_ctgry.Text)
        Else
            zzzzz.c_sch_category = ""
        End If

        If cmbSchool_Size.Text <> "" Then
            zzzzz.c_sch_size = cmbSchool_Size.Text
        Else
            zzzzz.c_sch_size = ""
        End If

        If cmbSchool_srfc.Text <> "" Then
            zzzzz.c_sch_surface = (cmbSchool_srfc.Text)
        Else
            zzzzz.c_sch_surface = ""
        End If

        If cmbSchool_Option.Text <> "" Then
            zzzzz.c_sch_laminate = (cmbSchool_Option.Text)
        Else
            zzzzz.c_sch_laminate = ""
        End If

        ' An empty quantity is saved as "1", so a later load always has a quantity to restore.
        If cmbSchool_Qntity.Text <> "" Then
            zzzzz.c_sch_quautity = (cmbSchool_Qntity.Text)
        Else
            zzzzz.c_sch_quautity = "1"
        End If


        ' The flag is stored as the text "True" or "False". read_setting compares HighSpLine with
        ' "True" exactly, so the casing here matters.
        If g_HighSpLine Then
            zzzzz.HighSpLine = "True"
        Else
            zzzzz.HighSpLine = "False"
        End If


        ' Both branches store gWebConfBer unchanged; 0 is written as 0.
        If gWebConfBer = 0 Then
            zzzzz.WebConfBer = 0
        Else
            zzzzz.WebConfBer = gWebConfBer
        End If

        ' Stored as "true" or "False". read_setting lowercases the value before comparing, so the
        ' differing case still reads back correctly.
        If go_Encrypt Then
            zzzzz.Encrypt = "true"
        Else
            zzzzz.Encrypt = "False"
        End If

        ' HighSpeedLine is saved from the same g_HighSpLine flag as HighSpLine, so the two fields
        ' always match in the file.
        If g_HighSpLine Then
            zzzzz.HighSpeedLine = "True"
        Else
            zzzzz.HighSpeedLine = "False"
        End If


        ' Both database version numbers are copied unchanged, including 0.
        If gdb_Ver_print = 0 Then
            zzzzz.db_ver_print = 0
        Else
            zzzzz.db_ver_print = gdb_Ver_print
        End If

        If gdb_Ver_album = 0 Then
            zzzzz.db_ver_album = 0
        Else
            zzzzz.db_ver_album = gdb_Ver_album
        End If

        If gUseCustmSP Then
            zzzzz.UseCustmSP = True

        Else
            zzzzz.UseCustmSP = False
        End If
        If gAuthWord <> "" Then
            zzzzz.AuthCher = gAuthWord
        Else
            zzzzz.AuthCher = ""
        End If

        ' TarCSTM_TokuiCode goes to c_edit_custom_Tcode, which read_setting restores into the same
        ' global.
        If TarCSTM_TokuiCode <> "" Then
            zzzzz.c_edit_custom_Tcode = TarCSTM_TokuiCode
        Else
            zzzzz.c_edit_custom_Tcode = ""
        End If

        'シリアル化するオブジェクト
        'シリアル化して書き込むファイル

        Dim xmlSer As New System.Xml.Serialization.XmlSerializer(GetType(appClass_New))
        ' FileMode.Create replaces any existing file, so if Serialize throws, the old settings are
        ' already lost. The Finally still closes the stream so the file is not left locked for
        ' read_setting.
        Dim f As New System.IO.FileStream(SetXMLFile, System.IO.FileMode.Create)
        Try
            'シリアル化する
            xmlSer.Serialize(f, zzzzz)
        Finally
            '閉じる
            f.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Opens the configured site through the shell, so it appears in the user's default browser.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Dim url As String = My.Settings.PhotolabUrl
        'アプリケーションファイルに関連づけられた形で起動する場合
        System.Diagnostics.Process.Start(url)
    End Sub

    ''' <summary>
    ''' Reports connectivity in the status bar and netwoek_Ok. When online, it shows frminformation
    ''' only if the information page on the site answers with a status below 400.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click

        'ネットワークに接続されているかどうかを確認する
        If System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable() Then
            ' netwoek_Ok is also kept current by NetworkChange_NetworkAvailabilityChanged, which
            ' frmMain_Load registers.
            ToolStripStatusLabel2.Text = "ネットワークに接続されています。"
            netwoek_Ok = True

            'メッセージオプションの取得
            Try
                '通信可能であるか調べる
                Dim fileUrl As String
                ' The page address is appended directly to the setting value, so that setting must
                ' end with "/".
                fileUrl = My.Settings.PhotolabUrl & "soft/albumkun/information/info.html"

                ' DefaultWebProxy is a process-wide static, so after this click every later
                ' WebRequest in the program also runs with no default proxy.
                System.Net.WebRequest.DefaultWebProxy = Nothing
                Dim statusCode As System.Net.HttpStatusCode
                ' GetStatusCode is given the page address; its result is compared only as a
                ' number.
                statusCode = GetStatusCode(fileUrl)
                Dim intCode As Integer = statusCode
                ' Any status of 400 or above, for example 404, returns without showing anything.
                If intCode >= 400 Then
                    Return
                End If

                ' Any exception in this block is caught and ignored, so an unreachable server
                ' simply shows no dialog.
                Dim foo As New frminformation
                foo.ShowDialog()

            Catch ex As Exception

            End Try

        Else
            ' When offline, the send button is disabled. The online branch does not re-enable it.
            ToolStripStatusLabel2.Text = "ネットワークに接続されていません。"
            netwoek_Ok = False
            ' Once disabled here, btnPrintSend stays disabled until other code enables it.
            btnPrintSend.Enabled = False

        End If

    End Sub

    'アップデータのインストーラー ダウンロード
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click

        ' Nothing is downloaded unless the user answers Yes.
        Dim result As DialogResult = _
            MessageBox.Show("setup.exeがダウンロードされます。このアプリケーションを終了してsetup.exeを起動してください。", _
                            "アップデータのダウンロード", _
                            MessageBoxButtons.YesNo, _
                            MessageBoxIcon.Question, _
                            MessageBoxDefaultButton.Button1)

        ' The download uses Ftp1, which frmMain_Load configured with host, credentials, port 21
        ' and passive mode. It changes to the folder part of G_ftp_newver_dir, then fetches the
        ' file-name part into InsTemp.
        If result = DialogResult.Yes Then
            Try
                ' The remote folder passed to SetDirectory is the folder part of G_ftp_newver_dir,
                ' "/ntordrsw/new/ver_up/dalnolor".
                Me.ToolStripStatusLabel1.Text = "接続しています"
                'Ftp接続
                Ftp1.Connect()

                'オートマティック認証　使用
                Ftp1.Authenticate()
                'カレントディレクトリを取得する
                Me.m_CurrentDirectory = Ftp1.GetDirectory
                '相対パスを指定する
                Ftp1.SetDirectory(System.IO.Path.GetDirectoryName(G_ftp_newver_dir))


                'ダウンロード　自分のPCのどこに保存するか　TEMPに保存
                Ftp1.Get(GetFilename(G_ftp_newver_dir), InsTemp & "\" & GetFilename(G_ftp_newver_dir), Dart.Ftp.Synchronize.Off)
                ' A failing Close is ignored so that Abort below still runs and releases the
                ' connection.
                Try
                    Ftp1.Close()
                Catch ex As Exception

                End Try

                ' Abort runs after Close on every successful path.
                Ftp1.Abort()

                ' Starting a folder path through the shell opens it in the file browser, so the
                ' user can run the downloaded installer.
                Process.Start(InsTemp)

            Catch ex As Exception
                ' The error shows the exception message.
                MessageBox.Show("setup.exeのダウンロードに失敗しました。" & vbCrLf & ex.Message, _
                                "アップデータのダウンロード", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
                ' If a file of that name is already in InsTemp, for example from an earlier
                ' download, the folder is still opened.
                If System.IO.File.Exists(InsTemp & "\" & GetFilename(G_ftp_newver_dir)) Then

                    'ファイルが存在しているとき
                    Process.Start(InsTemp)

                End If
                ' Abort also runs on the failure path so Ftp1 is not left connected.
                Ftp1.Abort()

            End Try
        End If
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim fo As New frmDwnload

        '設定フォームを表示する
        fo.ShowDialog()


    End Sub

    ''' <summary>
    ''' Zips every file in DName\log into an archive named after the studio code and the current
    ''' time. It uploads the archive with FTP_send_log, then deletes the local zip whether or not
    ''' the upload succeeded. Failures are recorded only as lines in lstPN2Info.
    ''' </summary>
    Private Sub ログファイルの送信ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ログファイルの送信ToolStripMenuItem1.Click
        'log送信したらデータ削除


        Dim cnt As Integer
        'zipファイル
        Dim zipFileName As String = ""

        ' entryPath holds the log folder that is zipped.
        Dim entryPath As String = ""


        ' The executable's folder is given to chackRightChar. The name on the next line is then
        ' built from DName, not from this value.
        zipFileName = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        chackRightChar(zipFileName)

        ' With gStCode "1234", the name is DName & "1234_", followed by an 8-digit date, a 6-digit
        ' time and "_log". Two sends in the same second would get the same name.
        zipFileName = DName & gStCode & "_" & Format(Today, "yyyyMMdd") & Format(Now, "HHmmss") & "_log"

        'フルパスのファイル名を取得する

        entryPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        ' As above, the folder is given to chackRightChar before DName is read.
        chackRightChar(entryPath)
        ' The log folder is DName & "log", the same path frmMain_Load stores in gLogPath and
        ' creates at startup.
        entryPath = DName & "log"

        'ファイル数　移動先
        cnt = System.IO.Directory.GetFiles(entryPath).Length


        ' GetFiles counts only files at the top level of the log folder. With 0 files nothing is
        ' zipped or sent.
        If cnt > 0 Then
            ' zipErr is reset before zip_make_log, so a failure flag left by an earlier call
            ' cannot block this send.
            zipErr = False
            ' zipErr is checked right after zip_make_log.
            Call zip_make_log(zipFileName, entryPath)
            If zipErr = False Then
                ' zipPath is the archive that is sent here and deleted below.
                FTP_send_log(zipPath)

                ' ftpTransOk is checked once FTP_send_log has returned.
                If ftpTransOk = False Then
                    lstPN2Info.Items.Add("Logの送信時にエラー発生" & Now())
                End If

                ' The zip is deleted even after a failed upload, so a retry builds a new archive
                ' from the log folder.
                If System.IO.File.Exists(zipPath) Then
                    System.IO.File.Delete(zipPath)
                End If

            Else
                ' When zipping fails, nothing is sent and the log files remain for the next
                ' attempt.
                lstPN2Info.Items.Add("zip作成時にエラー発生" & Now())

            End If
        End If

    End Sub


End Class
