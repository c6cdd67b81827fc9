Imports System.IO
Imports System.Xml.Serialization

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '**************************************************************************************
    '　関数名         : frmMain_Load
    '　機能           : フォームのLoadイベント
    '　                 パス・設定・データベース・FTP・イベントハンドラの初期化
    '**************************************************************************************
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' firstView is set before anything else, so handlers that fire during the setup below see
        ' it as True.
        firstView = True
        ' The executable's folder is given to chackRightChar. Every path below is built by
        ' appending directly to DName, so DName must end with a separator.
        chackRightChar(Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location))
        ' g_dbPath is DName without its trailing "\". The album database is in the same folder.
        g_dbPath = DName.TrimEnd("\"c)
        g_dbPath_album = g_dbPath
        g_db_file_album = "ALBUM_DB.mdb"
        ' All setting and data files are under DName\db. set_ini and read_setting both use
        ' SetXMLFile.
        SetXMLFile = DName & "db\setting.xml"
        stsetFile = DName & "db\studio.csv"
        CustumSPpath = DName & "db\custom_sp.txt"
        custum_xml = DName & "db\new_custom.xml"
        EditCustom_XML = DName & "db\edit_custom.xml"
        NullDB = DName & "db\NullDB.mdb"
        InsTemp = DName & "temp"
        Work_temp_Folder = DName & "temp\work"
        gCSVfile = DName & "csv"
        OLD_CSVfile = DName & "csv\old"
        Temp_CSVfile = DName & "csv\temp"
        gLogPath = DName & "log"
        ' Relative entries such as "db\backup" get DName as a prefix; the full paths are used as
        ' they are. CreateDirectory also creates missing parents such as db, temp and csv, and
        ' does nothing for folders that exist. Because db exists after this loop, the studio file
        ' can be written on the next line.
        For Each d As String In {"db\backup", "log", Work_temp_Folder, OLD_CSVfile, Temp_CSVfile}
            Directory.CreateDirectory(If(d.StartsWith(DName), d, DName & d))
        Next
        ' An empty studio list is created on first run, so read_csv below always has a file to
        ' read.
        If Not File.Exists(stsetFile) Then File.WriteAllText(stsetFile, "")

        'サーバー
        ALBUM_CSV_URL = My.Settings.AlbumCsvUrl
        ' Server address and credentials come from application settings. The remote folders are
        ' fixed paths.
        G_ftp_path = My.Settings.FtpHost
        G_ftp_user = My.Settings.FtpUser
        G_ftp_pass = My.Settings.FtpPassword
        G_ftp_dir = "/ntordrsw/upload"
        RemoteDir2 = "/ntordrsw/new/db"
        G_ftp_newver_dir = "/ntordrsw/new/ver_up/dalnolor/setup.exe"
        G_ftp_log_dir = "/ntordrsw/log"
        ' Ftp1 and Ftp3 are given identical sessions: same host and user, port 21, passive data
        ' connections. The update download uses Ftp1.
        For Each f As Dart.Ftp.Ftp In {Ftp1, Ftp3}
            f.Session.RemoteEndPoint.HostNameOrAddress = G_ftp_path
            f.Session.RemoteEndPoint.Port = 21
            f.Session.Username = G_ftp_user
            f.Session.Password = G_ftp_pass
            f.Session.ConnectType = Dart.Ftp.DataConnectType.Passive
        Next

        ' Cleared before read_setting so that a missing or unreadable setting file leaves them as
        ' "" rather than Nothing.
        gStName = ""
        gStCode = ""
        gemailAdress = ""
        gVer = Application.ProductVersion
        ' WMI's address first, so that the one saved by frmregister (without colons) wins.
        Try
            ' An adapter enumeration error is only listed in lstInfo, and the load continues.
            EnumNetworkAdapters()
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try
        ' read_setting fills the globals used by the rest of this method, such as gStCode and
        ' gOperationMode.
        read_setting()
        ' The code the lab's records carry: the part before "-", as a studio choice sets it.
        gRealSTcode = If(gStCode, "")
        ' With gStCode "1234-01", IndexOf gives 4 and gRealSTcode becomes "1234". A code with no
        ' "-" (IndexOf -1) or starting with "-" (IndexOf 0) is kept whole.
        If gRealSTcode.IndexOf("-") > 0 Then gRealSTcode = gRealSTcode.Substring(0, gRealSTcode.IndexOf("-")).Trim()
        ' The name display mode as its two menu handlers (frmMain.DbProductMenus.vb) set it, without their preset loading.
        Dim custamMode As Boolean = (gOperationMode = "custam")
        ' Only the exact value "custam" selects the custom display; any other saved mode shows the
        ' normal one.
        velnovik商品名で表示ToolStripMenuItem.Checked = Not custamMode
        お客様専用商品名で表示ToolStripMenuItem.Checked = custamMode
        Button3.Enabled = Not custamMode
        ComboBox13.Visible = custamMode
        ' In custom mode, ComboBox6 keeps the visibility set in the designer.
        If Not custamMode Then ComboBox6.Visible = True

        '店舗一覧
        read_csv(stsetFile)
        ' If read_csv produced no studio list, st_kind stays Nothing and no names are added.
        If st_kind IsNot Nothing Then
            For i As Integer = 0 To st_kind.Length - 1
                cmbStName.Items.Add(st_kind(i).g_StudioName)
            Next
        End If
        stAuthFile = DName & "db\stAuth.data"
        stAuthFileENC = DName & "db\stAuth.data.enc"
        ' The encrypted file is decrypted and then read. Without it, St_Auth is left as it was,
        ' and the next step yields an empty CustomCode array when St_Auth is Nothing.
        If File.Exists(stAuthFileENC) Then
            DecryptFile(stAuthFileENC, "FILE_PASSWORD_PLACEHOLDER")
            read_Authcsv(stAuthFile)
        End If
        ' frmregister lists these codes as the ones that may ask for dedicated mode.
        CustomCode = If(St_Auth Is Nothing, New String() {}, (From a In St_Auth Where a.studioCode <> "" Select a.studioCode).ToArray())

        ' Empty arrays rather than Nothing: ReDim with -1 gives c_order_New a length of 0, so
        ' loops over Length - 1 run zero times.
        codecs = New Leadtools.Codecs.RasterCodecs()
        _tabPageManager = New TabPageManager(TabControl1)
        orderPanel = New puroduct() {}
        ReDim c_order_New(-1)

        'オプション
        optCheck = New CheckBox() {ckOpt_1, ckOpt_2, ckOpt_3, ckOpt_4, ckOpt_5, ckOpt_6, ckOpt_7, ckOpt_8, ckOpt_9, ckOpt_10, ckOpt_11, ckOpt_12}
        ' The three arrays are indexed in step: index 0 is option 1 and index 11 is option 12.
        ' set_ini and read_setting use the same order for their _0 to _11 fields.
        optNameTxt = New TextBox() {txt_DATA_ALBUM_AL_OPT_1, txt_DATA_ALBUM_AL_OPT_2, txt_DATA_ALBUM_AL_OPT_3, txt_DATA_ALBUM_AL_OPT_4, txt_DATA_ALBUM_AL_OPT_5, txt_DATA_ALBUM_AL_OPT_6, _
                                    txt_DATA_ALBUM_AL_OPT_7, txt_DATA_ALBUM_AL_OPT_8, txt_DATA_ALBUM_AL_OPT_9, txt_DATA_ALBUM_AL_OPT_10, txt_DATA_ALBUM_AL_OPT_11, txt_DATA_ALBUM_AL_OPT_12}
        optCodeTxt = New TextBox() {txt_DATA_ALBUM_AL_OPT_CODE_1, txt_DATA_ALBUM_AL_OPT_CODE_2, txt_DATA_ALBUM_AL_OPT_CODE_3, txt_DATA_ALBUM_AL_OPT_CODE_4, txt_DATA_ALBUM_AL_OPT_CODE_5, txt_DATA_ALBUM_AL_OPT_CODE_6, _
                                    txt_DATA_ALBUM_AL_OPT_CODE_7, txt_DATA_ALBUM_AL_OPT_CODE_8, txt_DATA_ALBUM_AL_OPT_CODE_9, txt_DATA_ALBUM_AL_OPT_CODE_10, txt_DATA_ALBUM_AL_OPT_CODE_11, txt_DATA_ALBUM_AL_OPT_CODE_12}
        ' Handlers are added once per check box here. Adding them again elsewhere would make each
        ' event run twice.
        For i As Integer = 0 To optCheck.Length - 1
            AddHandler optCheck(i).CheckedChanged, AddressOf optCheck_CheckedChanged
            AddHandler optCheck(i).Click, AddressOf optCheck_Click
        Next
        ' The album list's prompt, which the send checks for (frmMain.AlbumSend.vb); set once the option
        ' arrays that its TextChanged handler clears exist.
        ComboBox6.Text = "アルバムをお選び下さい"
        ' The event keeps netwoek_Ok current after startup; the next line sets its starting value.
        AddHandler System.Net.NetworkInformation.NetworkChange.NetworkAvailabilityChanged, AddressOf NetworkChange_NetworkAvailabilityChanged
        netwoek_Ok = System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()

        'データベース
        Try
            ' A failing Fill stops the rest of this block, and its message goes to lstInfo. The
            ' album tables below are in a separate Try, so they still load.
            Me.Xml_verTableAdapter.Fill(Me.Order_set_print.xml_ver)
            Me.Tb_print_sizeTableAdapter.Fill(Me.Order_set_print.tb_print_size)
            Me.Tb_print_surfaceTableAdapter.Fill(Me.Order_set_print.tb_print_surface)
            Me.Tb_print_laminateTableAdapter.Fill(Me.Order_set_print.tb_print_laminate)
            Me.Tb_print_size_surface_linkTableAdapter.Fill(Me.Order_set_print.tb_print_size_surface_link)
            Me.Tb_print_size_laminate_linkTableAdapter.Fill(Me.Order_set_print.tb_print_size_laminate_link)
            ' The list last: its first id reaches IdTextBox, whose TextChanged fills the sizes.
            Me.Tb_print_listTableAdapter.Fill(Me.Order_set_print.tb_print_list)
            ' The adapters are created only for this Fill and are not kept on the form.
            Call New order_set_resizeTableAdapters.tb_resize_sizeTableAdapter().Fill(Me.Order_set_resize.tb_resize_size)
            Call New order_set_resizeTableAdapters.tb_resize_surfaceTableAdapter().Fill(Me.Order_set_resize.tb_resize_surface)
            Call New order_set_resizeTableAdapters.tb_resize_size_surface_linkTableAdapter().Fill(Me.Order_set_resize.tb_resize_size_surface_link)
            Call New order_set_resizeTableAdapters.tb_resize_goodsTableAdapter().Fill(Me.Order_set_resize.tb_resize_goods)
            Call New order_set_resizeTableAdapters.tb_resize_size_goods_linkTableAdapter().Fill(Me.Order_set_resize.tb_resize_size_goods_link)
            Call New order_set_resizeTableAdapters.tb_resize_goods_optionTableAdapter().Fill(Me.Order_set_resize.tb_resize_goods_option)
            Call New order_set_resizeTableAdapters.tb_resize_goods_goods_option_linkTableAdapter().Fill(Me.Order_set_resize.tb_resize_goods_goods_option_link)
            ' The list last: its binding sets IdTextBox6, whose TextChanged fills the sizes from tb_resize_size.
            Call New order_set_resizeTableAdapters.tb_resize_listTableAdapter().Fill(Me.Order_set_resize.tb_resize_list)
            ' The school and custom tables are filled with the same adapter pattern.
            Call New order_set_schoolTableAdapters.tb_school_sizeTableAdapter().Fill(Me.Order_set_school.tb_school_size)
            Call New order_set_schoolTableAdapters.tb_school_surfaceTableAdapter().Fill(Me.Order_set_school.tb_school_surface)
            Call New order_set_schoolTableAdapters.tb_school_laminateTableAdapter().Fill(Me.Order_set_school.tb_school_laminate)
            Call New order_set_schoolTableAdapters.tb_school_size_surface_linkTableAdapter().Fill(Me.Order_set_school.tb_school_size_surface_link)
            Call New order_set_schoolTableAdapters.tb_school_size_laminate_linkTableAdapter().Fill(Me.Order_set_school.tb_school_size_laminate_link)
            Call New order_set_schoolTableAdapters.tb_school_listTableAdapter().Fill(Me.Order_set_school.tb_school_list)
            Call New order_set_customTableAdapters.tb_cstmTableAdapter().Fill(Me.Order_set_custom.tb_cstm)
            Call New order_set_customTableAdapters.tb_pageTableAdapter().Fill(Me.Order_set_custom.tb_page)
            Call New order_set_customTableAdapters.tb_minibookTableAdapter().Fill(Me.Order_set_custom.tb_minibook)
            Call New order_set_customTableAdapters.tb_optionTableAdapter().Fill(Me.Order_set_custom.tb_option)
            Call New order_set_customTableAdapters.tb_cstm_page_linkTableAdapter().Fill(Me.Order_set_custom.tb_cstm_page_link)
            Call New order_set_customTableAdapters.tb_cstm_minibook_linkTableAdapter().Fill(Me.Order_set_custom.tb_cstm_minibook_link)
            Call New order_set_customTableAdapters.tb_cstm_option_linkTableAdapter().Fill(Me.Order_set_custom.tb_cstm_option_link)
            Call New order_set_customTableAdapters.tb_minibook_option_linkTableAdapter().Fill(Me.Order_set_custom.tb_minibook_option_link)
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try
        ' The album tables load in their own Try, so a print or resize failure above does not
        ' leave the album combo boxes empty.
        Try
            Me.Dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM)
            Me.Dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COL)
            Me.Dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_MAS_SIZE)
            Me.Dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZE)
            Me.Dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGE)
            Me.Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUM)
            Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA)
            Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU)
            Me.Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU)
            Me.Dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT)
            Me.Dbo_CSV_DATA_ALBUM_AL_MINITableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI)
            Me.Dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN)
            Me.Dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MEN)
            Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP)
            Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL)
            Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_ID)
            Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COL)
            Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD)
            Me.Dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU)
            Me.Dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COL)
            Me.Dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX)
            Me.Dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COL)
            Me.Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE)
            ' The album list as the album download fills it (frmMain.DbProductMenus.vb); Shown restores the last choice.
            For Each r As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUMRow In Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM.Select("ALBM_NM LIKE '*'", SortPater)
                ' The filter matches every album name, sorted by SortPater. CheckSameItem skips
                ' names already in ComboBox6, so a name that appears in several rows is listed
                ' once.
                If CheckSameItem(ComboBox6, r.ALBM_NM) = False Then ComboBox6.Items.Add(r.ALBM_NM)
            Next
        Catch ex As Exception
            lstInfo.Items.Add(ex.Message)
        End Try
        ' The catalogue addresses that the last album download saved (read by Form8).
        If File.Exists(Temp_CSVfile & "\CSV_DATA_ALBUM_MAS_CATALOG.csv") Then read_URL_csv(Temp_CSVfile & "\CSV_DATA_ALBUM_MAS_CATALOG.csv")

        ' Both run after the database fills and after the settings have been read.
        resd_custumsetting_New()
        Inisial_downlod_list()
    End Sub

    ''' <summary>
    ''' Reads SetXMLFile back into the globals and check boxes: the inverse of WrigtSetting and
    ''' frmMain_FormClosing.
    ''' </summary>
    Private Sub read_setting()
        ' With no setting file, the globals keep the blank values frmMain_Load set before calling
        ' this.
        If Not File.Exists(SetXMLFile) Then Exit Sub
        Dim st As appClass_New
        Try
            Using fs As New FileStream(SetXMLFile, FileMode.Open, FileAccess.Read)
                st = CType(New XmlSerializer(GetType(appClass_New)).Deserialize(fs), appClass_New)
            End Using
        Catch ex As Exception
            ' A file that cannot be deserialized is ignored without a message, so every global
            ' keeps its earlier value.
            Exit Sub
        End Try
        gStName = st.StName
        gStCode = st.StCode
        gemailAdress = st.emailAdress
        gMacAdress = st.MacAdress
        gpassword = st.password
        ' TryParse puts 0 in gFukuroNo when FukuroNo is not a number. For example, "abc" gives 0,
        ' which set_ini saves back as "1".
        Integer.TryParse(st.FukuroNo, gFukuroNo)
        gOperationMode = st.OperationMode
        G_ALBUM_AL_ALBUM_ALBM_NM = st.ALBUM_AL_ALBUM_ALBM_NM
        G_ALBUM_AL_ALBUM_CODE_ALBM_CD = st.ALBUM_AL_ALBUM_CODE_ALBM_CD
        G_ALBUM_AL_ALBUM_CODE_RPRNT_CD = st.ALBUM_AL_ALBUM_CODE_RPRNT_CD
        G_ALBUM_AL_SIZE_SZ_NM = st.ALBUM_AL_SIZE_SZ_NM
        G_ALBUM_AL_PAGE_PG_NM = st.ALBUM_AL_PAGE_PG_NM
        G_ALBUM_AL_IN_UVMEN_LMNT_NM = st.ALBUM_AL_IN_UVMEN_LMNT_NM
        G_ALBUM_AL_IN_UVMEN_OPTION_CD = st.ALBUM_AL_IN_UVMEN_OPTION_CD
        G_ALBUM_AL_IN_MEN_TXTR_NM = st.ALBUM_AL_IN_MEN_TXTR_NM
        G_ALBUM_AL_IN_MEN_OPTION_CD = st.ALBUM_AL_IN_MEN_OPTION_CD
        G_ALBUM_AL_HYOU_CVR_NM = st.ALBUM_AL_HYOU_CVR_NM
        G_ALBUM_AL_HYOU_OPTION_CD = st.ALBUM_AL_HYOU_OPTION_CD
        G_ALBUM_AL_HYOU_AUTO_ADD_OPTN_NM = st.ALBUM_AL_HYOU_AUTO_ADD_OPTN_NM
        G_ALBUM_AL_HYOU_AUTO_ADD_OPTION_CD = st.ALBUM_AL_HYOU_AUTO_ADD_OPTION_CD
        G_ALBUM_AL_BOX_BOX_NM = st.ALBUM_AL_BOX_BOX_NM
        G_ALBUM_AL_BOX_BOX_CD = st.ALBUM_AL_BOX_BOX_CD
        ' The quantity fields are read here although set_ini does not assign them.
        G_ALBUM_AL_BOX_BOX_QUANTITY = st.ALBUM_AL_BOX_QUANTITY
        G_ALBUM_AL_BOX_COL_BOX_OPTION = st.ALBUM_AL_BOX_COL_BOX_OPTION
        G_ALBUM_AL_BOX_COL_OPTION_CD = st.ALBUM_AL_BOX_COL_OPTION_CD
        G_ALBUM_AL_MINI_MNBK_NM = st.ALBUM_AL_MINI_MNBK_NM
        G_ALBUM_AL_MINI_OPTION_CD = st.ALBUM_AL_MINI_OPTION_CD
        G_ALBUM_AL_MINI_QUANTITY = st.ALBUM_AL_MINI_QUANTITY
        G_ALBUM_AL_MINI_RPRNT_CD = st.ALBUM_AL_MINI_RPRNT_CD
        G_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = st.ALBUM_AL_MINI_COL_MNBK_OPTIN_NM
        G_ALBUM_AL_MINI_COL_OPTION_CD = st.ALBUM_AL_MINI_COL_OPTION_CD
        G_ALBUM_AL_HYOU_COL_CLR_NM = st.ALBUM_AL_HYOU_COL_CLR_NM
        G_ALBUM_AL_HYOU_COL_OPTION_CD = st.ALBUM_AL_HYOU_COL_OPTION_CD
        G_ALBUM_AL_HYOU_TEMP_TMP_NM = st.ALBUM_AL_HYOU_TEMP_TMP_NM
        G_ALBUM_AL_HYOU_TEMP_OPTION_CD = st.ALBUM_AL_HYOU_TEMP_OPTION_CD
        G_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = st.ALBUM_AL_HYOU_SECOL_BK_CLR_NM
        G_ALBUM_AL_HYOU_SECOL_OPTION_CD = st.ALBUM_AL_HYOU_SECOL_OPTION_CD
        G_ALBUM_AL_BASE_COL_BS_COL = st.ALBUM_AL_BASE_COL_BS_COL
        G_ALBUM_AL_BASE_COL_OPTION_CD = st.ALBUM_AL_BASE_COL_OPTION_CD
        G_ALBUM_AL_BB_STYLE_STYLE_NM = st.ALBUM_AL_BB_STYLE_STYLE_NM
        ' Both arrays hold exactly 12 entries in _0 to _11 order, matching optCheck, so option i's
        ' name and code are at index i.
        G_ALBUM_AL_OPT_ALBM_OPTION_NM = {st.ALBUM_AL_OPT_ALBM_OPTION_NM_0, st.ALBUM_AL_OPT_ALBM_OPTION_NM_1, st.ALBUM_AL_OPT_ALBM_OPTION_NM_2, st.ALBUM_AL_OPT_ALBM_OPTION_NM_3, _
            st.ALBUM_AL_OPT_ALBM_OPTION_NM_4, st.ALBUM_AL_OPT_ALBM_OPTION_NM_5, st.ALBUM_AL_OPT_ALBM_OPTION_NM_6, st.ALBUM_AL_OPT_ALBM_OPTION_NM_7, _
            st.ALBUM_AL_OPT_ALBM_OPTION_NM_8, st.ALBUM_AL_OPT_ALBM_OPTION_NM_9, st.ALBUM_AL_OPT_ALBM_OPTION_NM_10, st.ALBUM_AL_OPT_ALBM_OPTION_NM_11}
        G_ALBUM_AL_OPT_ALBM_OPTION_CD = {st.ALBUM_AL_OPT_ALBM_OPTION_CD_0, st.ALBUM_AL_OPT_ALBM_OPTION_CD_1, st.ALBUM_AL_OPT_ALBM_OPTION_CD_2, st.ALBUM_AL_OPT_ALBM_OPTION_CD_3, _
            st.ALBUM_AL_OPT_ALBM_OPTION_CD_4, st.ALBUM_AL_OPT_ALBM_OPTION_CD_5, st.ALBUM_AL_OPT_ALBM_OPTION_CD_6, st.ALBUM_AL_OPT_ALBM_OPTION_CD_7, _
            st.ALBUM_AL_OPT_ALBM_OPTION_CD_8, st.ALBUM_AL_OPT_ALBM_OPTION_CD_9, st.ALBUM_AL_OPT_ALBM_OPTION_CD_10, st.ALBUM_AL_OPT_ALBM_OPTION_CD_11}
        zipsavePath = st.zipSpath
        showThumb = st.c_showThumb
        ' The thumbnail setting drives both the global and the check box.
        PRINT_CheckBox18.Checked = st.c_showThumb
        initializeList = st.c_initializeList
        tar_App = st.c_tar_App
        g_p_category = st.c_p_category
        g_p_size = st.c_p_size
        g_p_surface = st.c_p_surface
        g_p_laminate = st.c_p_laminate
        g_p_quautity = st.c_p_quautity
        gphotoCategoly = st.c_r_photoCategoly
        gphotoHinmei = st.c_r_photoHinmei
        gphotoMenu1 = st.c_r_photoMenu1
        gphotoMenu2 = st.c_r_photoMenu2
        gphotoMensitu = st.c_r_photoMensitu
        g_sch_category = st.c_sch_category
        g_sch_size = st.c_sch_size
        g_sch_surface = st.c_sch_surface
        g_sch_laminate = st.c_sch_laminate
        g_sch_quautity = st.c_sch_quautity
        ' An exact "True" is required here, while Encrypt below is lowercased first, so "true" and
        ' "True" both read as on.
        g_HighSpLine = (st.HighSpLine = "True")
        gWebConfBer = st.WebConfBer
        go_Encrypt = (LCase(st.Encrypt) = "true")
        gdb_Ver_print = st.db_ver_print
        gdb_Ver_album = st.db_ver_album
        gUseCustmSP = st.UseCustmSP
        gAuthWord = st.AuthCher
        ' The check box shows the inverse of c_delete_memo.
        ETC_CheckBox18.Checked = Not st.c_delete_memo
        gInnerPassWd = st.innerpasswd
        TarCSTM_TokuiCode = st.c_edit_custom_Tcode
        ' The window title and code box change only when a studio code was saved; otherwise the
        ' designer title stays.
        If gStCode <> "" Then
            txtStCode.Text = gStCode
            Me.Text = "PRO-NET for Windows Ver:" & Application.ProductVersion & "  " & gStName & "様用"
        End If
    End Sub

End Class
