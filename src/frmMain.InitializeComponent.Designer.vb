Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.IdTextBox10 = New System.Windows.Forms.TextBox()
        Me.Tb_resize_size_surface_linkBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Size_idTextBox2 = New System.Windows.Forms.TextBox()
        Me.Surface_idTextBox1 = New System.Windows.Forms.TextBox()
        Me.lblPN2_20 = New System.Windows.Forms.Label()
        Me.IdTextBox9 = New System.Windows.Forms.TextBox()
        Me.Tb_resize_surfaceBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.NameTextBox6 = New System.Windows.Forms.TextBox()
        Me.CodeTextBox5 = New System.Windows.Forms.TextBox()
        Me.lblPN2_18 = New System.Windows.Forms.Label()
        Me.IdTextBox8 = New System.Windows.Forms.TextBox()
        Me.Tb_resize_sizeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.List_idTextBox1 = New System.Windows.Forms.TextBox()
        Me.NameTextBox5 = New System.Windows.Forms.TextBox()
        Me.CodeTextBox4 = New System.Windows.Forms.TextBox()
        Me.Resize_pixTextBox = New System.Windows.Forms.TextBox()
        Me.ComentTextBox = New System.Windows.Forms.TextBox()
        Me.lblPN2_17 = New System.Windows.Forms.Label()
        Me.IdTextBox7 = New System.Windows.Forms.TextBox()
        Me.Tb_resize_goodsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.NameTextBox4 = New System.Windows.Forms.TextBox()
        Me.CutTextBox = New System.Windows.Forms.TextBox()
        Me.CodeTextBox3 = New System.Windows.Forms.TextBox()
        Me.IdTextBox6 = New System.Windows.Forms.TextBox()
        Me.Tb_resize_listBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtGoodCode = New System.Windows.Forms.TextBox()
        Me.txtSurfaceCode = New System.Windows.Forms.TextBox()
        Me.txtOptioncode = New System.Windows.Forms.TextBox()
        Me.txtSizecode = New System.Windows.Forms.TextBox()
        Me.lblPN2_34 = New System.Windows.Forms.Label()
        Me.lblPN2_24 = New System.Windows.Forms.Label()
        Me.IdTextBox2 = New System.Windows.Forms.TextBox()
        Me.txtPN2_6 = New System.Windows.Forms.TextBox()
        Me.txtPN2_7 = New System.Windows.Forms.TextBox()
        Me.lstPN2_8 = New System.Windows.Forms.ListBox()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DALNOLOR操作説明ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tb_pageBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Order_set_custom = New DALNOLOR.order_set_custom()
        Me.Tb_optionBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tb_minibook_option_linkBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tb_cstm_page_linkBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tb_cstm_option_linkBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tb_cstm_minibook_linkBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tb_cstmBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ログファイルの送信ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.通信設定ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.通信設定ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.プリント用データベースを取得ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.アルバム用データベースを取得ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.velnovik商品名で表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.お客様専用商品名で表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.お客様専用商品名を確認ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tm_ftp = New System.Windows.Forms.Timer(Me.components)
        Me.Ftp1 = New Dart.Ftp.Ftp(Me.components)
        Me.Ftp2 = New Dart.Ftp.Ftp(Me.components)
        Me.txtFTPlog = New System.Windows.Forms.TextBox()
        Me.pnl_inner = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtBarcode = New System.Windows.Forms.TextBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.FENVINIX_MASTERDataSet = New DALNOLOR.FENVINIX_MASTERDataSet()
        Me.PCTORHK_DBBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PCTORHK_DBTableAdapter = New DALNOLOR.FENVINIX_MASTERDataSetTableAdapters.PCTORHK_DBTableAdapter()
        Me.TableAdapterManager3 = New DALNOLOR.FENVINIX_MASTERDataSetTableAdapters.TableAdapterManager()
        Me.Tb_school_size_laminate_linkBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Order_set_school = New DALNOLOR.order_set_school()
        Me.Tb_school_size_surface_linkBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tb_school_laminateBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tb_school_surfaceBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tb_school_sizeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Tb_school_listBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtStCode = New System.Windows.Forms.Label()
        Me.lblCode = New System.Windows.Forms.Label()
        Me.MFA_TOKRKLabel1 = New System.Windows.Forms.Label()
        Me.LabelTextBox3 = New System.Windows.Forms.TextBox()
        Me.LabelTextBox2 = New System.Windows.Forms.TextBox()
        Me.LabelTextBox1 = New System.Windows.Forms.TextBox()
        Me.AlertTextBox1 = New System.Windows.Forms.TextBox()
        Me.txtWebConf = New System.Windows.Forms.TextBox()
        Me.Tb_minibookBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.MsChartSupport1 = New PerpetuumSoft.Reporting.MSChart.MSChartSupport(Me.components)
        Me.Ftp3 = New Dart.Ftp.Ftp(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.pnlPrntMain = New System.Windows.Forms.Panel()
        Me.pnlPrntBody = New System.Windows.Forms.Panel()
        Me.lstPrntMain = New System.Windows.Forms.ListBox()
        Me.pnlPrntTop = New System.Windows.Forms.Panel()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.cmbPrntSerface = New System.Windows.Forms.ComboBox()
        Me.lblPN2_5 = New System.Windows.Forms.Label()
        Me.btnPrntOrderOk = New System.Windows.Forms.Button()
        Me.cmbPrntQuantity = New System.Windows.Forms.ComboBox()
        Me.lblPN2_11 = New System.Windows.Forms.Label()
        Me.cmbPrntRami = New System.Windows.Forms.ComboBox()
        Me.cmbPrntSize = New System.Windows.Forms.ComboBox()
        Me.cmbPrntCategry = New System.Windows.Forms.ComboBox()
        Me.lblPN2_9 = New System.Windows.Forms.Label()
        Me.lblPN2_l8 = New System.Windows.Forms.Label()
        Me.lblPN2_7 = New System.Windows.Forms.Label()
        Me.lblPN2_6 = New System.Windows.Forms.Label()
        Me.pnlPrntUnder = New System.Windows.Forms.Panel()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.PRINT_CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.btnPrntCansel = New System.Windows.Forms.Button()
        Me.btnPrntMemo = New System.Windows.Forms.Button()
        Me.btnPrntQuit = New System.Windows.Forms.Button()
        Me.btnPrintSend = New System.Windows.Forms.Button()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.ast_Panel1 = New System.Windows.Forms.Panel()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.txt_txt_DATA_ALBUM_AL_BOX_COL = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_BB_STYLE_code = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_BB_STYLE_NM = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.cmb_DATA_ALBUM_AL_BB_STYLE = New System.Windows.Forms.ComboBox()
        Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL = New System.Windows.Forms.Label()
        Me.ckOpt_12 = New System.Windows.Forms.CheckBox()
        Me.ckOpt_11 = New System.Windows.Forms.CheckBox()
        Me.txt_DATA_ALBUM_AL_OPT_CODE_12 = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_OPT_12 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_OPT_CODE_11 = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_OPT_11 = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtLog = New System.Windows.Forms.TextBox()
        Me.lstInfo = New System.Windows.Forms.ListBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.ListBox7 = New System.Windows.Forms.ListBox()
        Me.ListBox5 = New System.Windows.Forms.ListBox()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.lstFix = New System.Windows.Forms.ListBox()
        Me.ListBox8 = New System.Windows.Forms.ListBox()
        Me.ListBox9 = New System.Windows.Forms.ListBox()
        Me.FileListBox2 = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox()
        Me.FileListBox1 = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox()
        Me.DriveListBox1 = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox()
        Me.DirListBox1 = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox()
        Me.txt_DATA_ALBUM_AL_OPT_CODE_10 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_OPT_10 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_OPT_CODE_9 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_OPT_9 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_OPT_CODE_8 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_OPT_8 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_OPT_CODE_7 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_OPT_7 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_OPT_CODE_6 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_OPT_6 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_OPT_CODE_5 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ckOpt_10 = New System.Windows.Forms.CheckBox()
        Me.ckOpt_9 = New System.Windows.Forms.CheckBox()
        Me.ckOpt_8 = New System.Windows.Forms.CheckBox()
        Me.ckOpt_7 = New System.Windows.Forms.CheckBox()
        Me.ckOpt_6 = New System.Windows.Forms.CheckBox()
        Me.ckOpt_5 = New System.Windows.Forms.CheckBox()
        Me.ckOpt_4 = New System.Windows.Forms.CheckBox()
        Me.ckOpt_3 = New System.Windows.Forms.CheckBox()
        Me.ckOpt_2 = New System.Windows.Forms.CheckBox()
        Me.ckOpt_1 = New System.Windows.Forms.CheckBox()
        Me.txt_DATA_ALBUM_AL_OPT_5 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_OPT_CODE_4 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_OPT_4 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_OPT_CODE_3 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_OPT_3 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_OPT_CODE_2 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_OPT_2 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_OPT_CODE_1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_OPT_1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_MINI_COL_CODE = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_BOX_COL = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_BOX = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_MINI = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_MINI2 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_MINI_COL = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.cmbBoxQuantity = New System.Windows.Forms.ComboBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.Box_nameComboBox = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.cmbMiniQuantity_1 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.MinibookComboBox = New System.Windows.Forms.ComboBox()
        Me.txt_DATA_ALBUM_AL_HYOU_SECOL_CODE = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_HYOU_SECOL = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_HYOU_TEMP_CODE = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_HYOU_TEMP = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_HYOU_COL_CODE = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_HYOU_COL = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.grpOption3 = New System.Windows.Forms.GroupBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.grpOption2 = New System.Windows.Forms.GroupBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.grpOption1 = New System.Windows.Forms.GroupBox()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.txt_DATA_ALBUM_AL_HYOU_ID = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txt_DATA_ALBUM_AL_HYOU = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.DATA_ALBUM_AL_ALBUM_CODE_2 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.DATA_ALBUM_AL_ALBUM_CODE = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txt_ALBUM_AL_IN_UVMEN_CODE = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txt_ALBUM_AL_IN_MEN_CODE = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txt_ALBUM_AL_BASE_COL_CODE = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.lbl_DATA_ALBUM_AL_HYOU = New System.Windows.Forms.Label()
        Me.Hyoushi_nameComboBox = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.lbl_ALBUM_AL_BASE_COL = New System.Windows.Forms.Label()
        Me.mensituComboBox = New System.Windows.Forms.ComboBox()
        Me.lbl_ALBUM_AL_IN_MEN = New System.Windows.Forms.Label()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.lbl_ALBUM_AL_IN_UVMEN = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT = New System.Windows.Forms.Label()
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM = New System.Windows.Forms.Label()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.lbl_ALBUM_AL_PAGE = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.lbl_ALBUM_AL_SIZE = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.lblTarDir = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.ast_txt = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox6 = New System.Windows.Forms.ListBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.txt_school_Optioncode = New System.Windows.Forms.TextBox()
        Me.txt_school_SurfaceCode = New System.Windows.Forms.TextBox()
        Me.txt_school_Sizecode = New System.Windows.Forms.TextBox()
        Me.IdTextBox19 = New System.Windows.Forms.TextBox()
        Me.Size_idTextBox5 = New System.Windows.Forms.TextBox()
        Me.Laminate_idTextBox1 = New System.Windows.Forms.TextBox()
        Me.IdTextBox18 = New System.Windows.Forms.TextBox()
        Me.Size_idTextBox4 = New System.Windows.Forms.TextBox()
        Me.Surface_idTextBox2 = New System.Windows.Forms.TextBox()
        Me.IdTextBox17 = New System.Windows.Forms.TextBox()
        Me.NameTextBox10 = New System.Windows.Forms.TextBox()
        Me.CodeTextBox9 = New System.Windows.Forms.TextBox()
        Me.LabelTextBox = New System.Windows.Forms.TextBox()
        Me.IdTextBox16 = New System.Windows.Forms.TextBox()
        Me.NameTextBox9 = New System.Windows.Forms.TextBox()
        Me.CodeTextBox8 = New System.Windows.Forms.TextBox()
        Me.IdTextBox15 = New System.Windows.Forms.TextBox()
        Me.List_idTextBox2 = New System.Windows.Forms.TextBox()
        Me.NameTextBox8 = New System.Windows.Forms.TextBox()
        Me.CodeTextBox7 = New System.Windows.Forms.TextBox()
        Me.AlertTextBox = New System.Windows.Forms.TextBox()
        Me.IdTextBox14 = New System.Windows.Forms.TextBox()
        Me.NameTextBox3 = New System.Windows.Forms.TextBox()
        Me.pnlSchool_Body = New System.Windows.Forms.Panel()
        Me.lst_Sclool = New System.Windows.Forms.ListBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chck_schoolThunb = New System.Windows.Forms.CheckBox()
        Me.btn_school_Cancel = New System.Windows.Forms.Button()
        Me.btn_school_Memo = New System.Windows.Forms.Button()
        Me.btn_school_Exit = New System.Windows.Forms.Button()
        Me.btn_school_Send = New System.Windows.Forms.Button()
        Me.pnlSchooltop = New System.Windows.Forms.Panel()
        Me.cmbSchool_ctgry = New System.Windows.Forms.ComboBox()
        Me.btnSchool_AnotherSize = New System.Windows.Forms.Button()
        Me.cmbSchool_srfc = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.btnSchool_SetOrder = New System.Windows.Forms.Button()
        Me.cmbSchool_Qntity = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.cmbSchool_Option = New System.Windows.Forms.ComboBox()
        Me.cmbSchool_Size = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel_re_main = New System.Windows.Forms.Panel()
        Me.lstpic = New System.Windows.Forms.ListBox()
        Me.pnlRszunder = New System.Windows.Forms.Panel()
        Me.btnRszROnly = New System.Windows.Forms.Button()
        Me.chkNonRsz = New System.Windows.Forms.CheckBox()
        Me.btnRszCancel = New System.Windows.Forms.Button()
        Me.btnRszMemo = New System.Windows.Forms.Button()
        Me.btnRszQuit = New System.Windows.Forms.Button()
        Me.btnRszSend = New System.Windows.Forms.Button()
        Me.pnlRszBody = New System.Windows.Forms.Panel()
        Me.cmbRszOption2 = New System.Windows.Forms.ComboBox()
        Me.cmbRszOption = New System.Windows.Forms.ComboBox()
        Me.cmbRszSurface = New System.Windows.Forms.ComboBox()
        Me.cmbRszSize = New System.Windows.Forms.ComboBox()
        Me.cmbRszCategory = New System.Windows.Forms.ComboBox()
        Me.lblPN2_30 = New System.Windows.Forms.Label()
        Me.lblPN2_19 = New System.Windows.Forms.Label()
        Me.lblPN2_25 = New System.Windows.Forms.Label()
        Me.cmbRszQuantity = New System.Windows.Forms.ComboBox()
        Me.lblPN2_26 = New System.Windows.Forms.Label()
        Me.lblPN2_27 = New System.Windows.Forms.Label()
        Me.lblPN2_28 = New System.Windows.Forms.Label()
        Me.lblPN2_29 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.pnlEtcBody = New System.Windows.Forms.Panel()
        Me.pnlEtcMain = New System.Windows.Forms.Panel()
        Me.lstEtcMain = New System.Windows.Forms.ListBox()
        Me.pnlEtcMemo = New System.Windows.Forms.Panel()
        Me.lblPN2_31 = New System.Windows.Forms.Label()
        Me.txtEtc_Memo = New System.Windows.Forms.TextBox()
        Me.pnlEtcUnder = New System.Windows.Forms.Panel()
        Me.ETC_CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.btnEtcCancel = New System.Windows.Forms.Button()
        Me.btnEtcQuit = New System.Windows.Forms.Button()
        Me.btnEtcSend = New System.Windows.Forms.Button()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.CSTM_CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.CSTM_CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CSTM_TextBox3 = New System.Windows.Forms.TextBox()
        Me.CSTM_Code_sampleTextBox = New System.Windows.Forms.TextBox()
        Me.CSTM_Code_increaseTextBox1 = New System.Windows.Forms.TextBox()
        Me.CSTM_CodeTextBox = New System.Windows.Forms.TextBox()
        Me.CSTM_txtLog = New System.Windows.Forms.TextBox()
        Me.CSTM_FileListBox2 = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox()
        Me.CSTM_TextBox12 = New System.Windows.Forms.TextBox()
        Me.CSTM_ListBox4 = New System.Windows.Forms.ListBox()
        Me.CSTM_ListBox3 = New System.Windows.Forms.ListBox()
        Me.CSTM_ListBox5 = New System.Windows.Forms.ListBox()
        Me.CSTM_ListBox2 = New System.Windows.Forms.ListBox()
        Me.CSTM_DirListBox1 = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox()
        Me.CSTM_DriveListBox1 = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox()
        Me.CSTM_FileListBox1 = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox()
        Me.CSTM_lstFix = New System.Windows.Forms.ListBox()
        Me.CSTM_CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CSTM_IdTextBox2 = New System.Windows.Forms.TextBox()
        Me.CSTM_NameTextBox2 = New System.Windows.Forms.TextBox()
        Me.CSTM_CodeTextBox2 = New System.Windows.Forms.TextBox()
        Me.CSTM_txtminioptionSumple = New System.Windows.Forms.TextBox()
        Me.CSTM_txtminioption = New System.Windows.Forms.TextBox()
        Me.CSTM_TextBox6 = New System.Windows.Forms.TextBox()
        Me.CSTM_TextBox5 = New System.Windows.Forms.TextBox()
        Me.Tb_optionDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tb_minibook_option_linkDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tb_cstm_page_linkDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tb_cstm_option_linkDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tb_cstm_minibook_linkDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CSTM_IdTextBox1 = New System.Windows.Forms.TextBox()
        Me.CSTM_NameTextBox1 = New System.Windows.Forms.TextBox()
        Me.CSTM_CodeTextBox1 = New System.Windows.Forms.TextBox()
        Me.CSTM_Code_sampleTextBox1 = New System.Windows.Forms.TextBox()
        Me.CSTM_IdTextBox = New System.Windows.Forms.TextBox()
        Me.CSTM_SizeTextBox = New System.Windows.Forms.TextBox()
        Me.CSTM_Code_increaseTextBox = New System.Windows.Forms.TextBox()
        Me.CSTM_TextBox1 = New System.Windows.Forms.TextBox()
        Me.CSTM_lstAuth = New System.Windows.Forms.ListBox()
        Me.CSTM_Tb_albmNameComboBox = New System.Windows.Forms.ComboBox()
        Me.CSTM_TextBox4 = New System.Windows.Forms.TextBox()
        Me.CSTM_TextBox8 = New System.Windows.Forms.TextBox()
        Me.CSTM_ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.CSTM_ListBox7 = New System.Windows.Forms.ListBox()
        Me.CSTM_CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CSTM_ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.CSTM_Label17 = New System.Windows.Forms.Label()
        Me.CSTM_Label27 = New System.Windows.Forms.Label()
        Me.CSTM_ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.CSTM_GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CSTM_CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CSTM_ComboBox19 = New System.Windows.Forms.ComboBox()
        Me.CSTM_ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.CSTM_CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CSTM_Label44 = New System.Windows.Forms.Label()
        Me.CSTM_Label45 = New System.Windows.Forms.Label()
        Me.CSTM_ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.CSTM_Label8 = New System.Windows.Forms.Label()
        Me.CSTM_Label21 = New System.Windows.Forms.Label()
        Me.CSTM_Label16 = New System.Windows.Forms.Label()
        Me.CSTM_Label14 = New System.Windows.Forms.Label()
        Me.CSTM_TextBox2 = New System.Windows.Forms.TextBox()
        Me.CSTM_Panel1 = New System.Windows.Forms.Panel()
        Me.CSTM_PHOTRUN = New System.Windows.Forms.Button()
        Me.CSTM_ListBox1 = New System.Windows.Forms.ListBox()
        Me.CSTM_Label1 = New System.Windows.Forms.Label()
        Me.CSTM_ListBox6 = New System.Windows.Forms.ListBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.ALBUM_DBDataSet = New DALNOLOR.ALBUM_DBDataSet()
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUMBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter()
        Me.TableAdapterManager1 = New DALNOLOR.ALBUM_DBDataSetTableAdapters.TableAdapterManager()
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_BASE_COLBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_BB_STYLEBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_BOXBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_BOX_COLBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOUBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_COLBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_IDBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_MENBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_UVMENBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_MINITableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_MINITableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_MINIBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_OPTBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUABindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_PAGEBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATETableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATETableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATEBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_AL_SIZEBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter()
        Me.Dbo_CSV_DATA_ALBUM_MAS_SIZEBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter()
        Me.pnlStdio = New System.Windows.Forms.Panel()
        Me.lblPN2_3 = New System.Windows.Forms.Label()
        Me.lblPN2_2 = New System.Windows.Forms.Label()
        Me.lblPN2_l1 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.lblPN2_4 = New System.Windows.Forms.Label()
        Me.cmbStName = New System.Windows.Forms.ComboBox()
        Me.FairuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lstPN2_2 = New System.Windows.Forms.ListBox()
        Me.txtPN2_2 = New System.Windows.Forms.TextBox()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lstPN2Info = New System.Windows.Forms.ListBox()
        Me.lstPN2_3 = New System.Windows.Forms.ListBox()
        Me.txtPN2Ver = New System.Windows.Forms.TextBox()
        Me.lblPN2_10 = New System.Windows.Forms.Label()
        Me.txtPN2Log = New System.Windows.Forms.TextBox()
        Me.lstPN2_4 = New System.Windows.Forms.ListBox()
        Me.設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ユーザー設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.複数ユーザー設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lstPN2_Fix = New System.Windows.Forms.ListBox()
        Me.txtPN2_4 = New System.Windows.Forms.TextBox()
        Me.オーダーを全て送信ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lstPN2_5 = New System.Windows.Forms.ListBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.lstPN2_6 = New System.Windows.Forms.ListBox()
        Me.lblPN2_16 = New System.Windows.Forms.Label()
        Me.lblPN2_15 = New System.Windows.Forms.Label()
        Me.lblPN2_14 = New System.Windows.Forms.Label()
        Me.lblPN2_13 = New System.Windows.Forms.Label()
        Me.lblPN2_12 = New System.Windows.Forms.Label()
        Me.Xml_verBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Order_set_print = New DALNOLOR.Order_set_print()
        Me.Xml_verTableAdapter = New DALNOLOR.Order_set_printTableAdapters.xml_verTableAdapter()
        Me.TableAdapterManager = New DALNOLOR.Order_set_printTableAdapters.TableAdapterManager()
        Me.Ver_dateDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Ver_noTextBox = New System.Windows.Forms.TextBox()
        Me.Tb_print_listTableAdapter = New DALNOLOR.Order_set_printTableAdapters.tb_print_listTableAdapter()
        Me.Tb_print_listBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.IdTextBox = New System.Windows.Forms.TextBox()
        Me.Tb_print_sizeTableAdapter = New DALNOLOR.Order_set_printTableAdapters.tb_print_sizeTableAdapter()
        Me.Tb_print_sizeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.IdTextBox1 = New System.Windows.Forms.TextBox()
        Me.List_idTextBox = New System.Windows.Forms.TextBox()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.prnt_CodeTextBox = New System.Windows.Forms.TextBox()
        Me.Tb_print_laminateTableAdapter = New DALNOLOR.Order_set_printTableAdapters.tb_print_laminateTableAdapter()
        Me.Tb_print_laminateBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.NameTextBox1 = New System.Windows.Forms.TextBox()
        Me.CodeTextBox1 = New System.Windows.Forms.TextBox()
        Me.Tb_print_size_laminate_linkTableAdapter = New DALNOLOR.Order_set_printTableAdapters.tb_print_size_laminate_linkTableAdapter()
        Me.Tb_print_size_laminate_linkBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.IdTextBox3 = New System.Windows.Forms.TextBox()
        Me.Size_idTextBox = New System.Windows.Forms.TextBox()
        Me.Laminate_idTextBox = New System.Windows.Forms.TextBox()
        Me.Tb_print_size_surface_linkTableAdapter = New DALNOLOR.Order_set_printTableAdapters.tb_print_size_surface_linkTableAdapter()
        Me.Tb_print_size_surface_linkBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.IdTextBox4 = New System.Windows.Forms.TextBox()
        Me.Size_idTextBox1 = New System.Windows.Forms.TextBox()
        Me.Surface_idTextBox = New System.Windows.Forms.TextBox()
        Me.Tb_print_surfaceTableAdapter = New DALNOLOR.Order_set_printTableAdapters.tb_print_surfaceTableAdapter()
        Me.Tb_print_surfaceBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.IdTextBox5 = New System.Windows.Forms.TextBox()
        Me.NameTextBox2 = New System.Windows.Forms.TextBox()
        Me.CodeTextBox2 = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TennporariToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tb_resize_listBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Order_set_resize = New DALNOLOR.order_set_resize()
        Me.IdTextBox13 = New System.Windows.Forms.TextBox()
        Me.Tb_resize_goods_optionBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.NameTextBox7 = New System.Windows.Forms.TextBox()
        Me.Resize_pixTextBox1 = New System.Windows.Forms.TextBox()
        Me.CodeTextBox6 = New System.Windows.Forms.TextBox()
        Me.CutTextBox1 = New System.Windows.Forms.TextBox()
        Me.IdTextBox12 = New System.Windows.Forms.TextBox()
        Me.Tb_resize_goods_goods_option_linkBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Goods_idTextBox1 = New System.Windows.Forms.TextBox()
        Me.Goods_option_idTextBox = New System.Windows.Forms.TextBox()
        Me.IdTextBox11 = New System.Windows.Forms.TextBox()
        Me.Tb_resize_size_goods_linkBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Size_idTextBox3 = New System.Windows.Forms.TextBox()
        Me.Goods_idTextBox = New System.Windows.Forms.TextBox()
        Me.lblPN2_21 = New System.Windows.Forms.Label()
        Me.Dbo_SV_DATA_ALBUM_AL_MINI_COLBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.lstURL = New System.Windows.Forms.ListBox()
        Me.pnl_inner.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.pnlPrntMain.SuspendLayout()
        Me.pnlPrntBody.SuspendLayout()
        Me.pnlPrntTop.SuspendLayout()
        Me.pnlPrntUnder.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.ast_Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.grpOption3.SuspendLayout()
        Me.grpOption2.SuspendLayout()
        Me.grpOption1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.pnlSchool_Body.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlSchooltop.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel_re_main.SuspendLayout()
        Me.pnlRszunder.SuspendLayout()
        Me.pnlRszBody.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.pnlEtcBody.SuspendLayout()
        Me.pnlEtcMain.SuspendLayout()
        Me.pnlEtcMemo.SuspendLayout()
        Me.pnlEtcUnder.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.CSTM_GroupBox4.SuspendLayout()
        Me.CSTM_Panel1.SuspendLayout()
        Me.pnlStdio.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.Tb_resize_size_surface_linkBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_resize_surfaceBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_resize_sizeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_resize_goodsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_resize_listBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_pageBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Order_set_custom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_optionBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_minibook_option_linkBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_cstm_page_linkBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_cstm_option_linkBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_cstm_minibook_linkBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_cstmBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FENVINIX_MASTERDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PCTORHK_DBBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_school_size_laminate_linkBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Order_set_school, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_school_size_surface_linkBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_school_laminateBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_school_surfaceBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_school_sizeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_school_listBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_minibookBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_optionDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_minibook_option_linkDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_cstm_page_linkDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_cstm_option_linkDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_cstm_minibook_linkDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ALBUM_DBDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_ALBUMBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_BASE_COLBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_BB_STYLEBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_BOXBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_BOX_COLBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_HYOUBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_COLBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_IDBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_IN_MENBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_IN_UVMENBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_MINIBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_OPTBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUABindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_PAGEBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATEBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_SIZEBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_MAS_SIZEBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Xml_verBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Order_set_print, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_print_listBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_print_sizeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_print_laminateBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_print_size_laminate_linkBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_print_size_surface_linkBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_print_surfaceBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_resize_listBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Order_set_resize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_resize_goods_optionBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_resize_goods_goods_option_linkBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tb_resize_size_goods_linkBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_SV_DATA_ALBUM_AL_MINI_COLBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IdTextBox10
        '
        Me.IdTextBox10.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_size_surface_linkBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.IdTextBox10.Location = New System.Drawing.Point(220, 114)
        Me.IdTextBox10.Name = "IdTextBox10"
        Me.IdTextBox10.Size = New System.Drawing.Size(56, 19)
        Me.IdTextBox10.TabIndex = 32
        '
        'Tb_resize_size_surface_linkBindingSource
        '
        Me.Tb_resize_size_surface_linkBindingSource.DataMember = "tb_resize_size_surface_link"
        Me.Tb_resize_size_surface_linkBindingSource.DataSource = Me.Order_set_resize
        '
        'Size_idTextBox2
        '
        Me.Size_idTextBox2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_size_surface_linkBindingSource, "size_id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.Size_idTextBox2.Location = New System.Drawing.Point(280, 114)
        Me.Size_idTextBox2.Name = "Size_idTextBox2"
        Me.Size_idTextBox2.Size = New System.Drawing.Size(56, 19)
        Me.Size_idTextBox2.TabIndex = 33
        '
        'Surface_idTextBox1
        '
        Me.Surface_idTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_size_surface_linkBindingSource, "surface_id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.Surface_idTextBox1.Location = New System.Drawing.Point(340, 114)
        Me.Surface_idTextBox1.Name = "Surface_idTextBox1"
        Me.Surface_idTextBox1.Size = New System.Drawing.Size(56, 19)
        Me.Surface_idTextBox1.TabIndex = 34
        '
        'lblPN2_20
        '
        Me.lblPN2_20.Location = New System.Drawing.Point(6, 114)
        Me.lblPN2_20.Name = "lblPN2_20"
        Me.lblPN2_20.Size = New System.Drawing.Size(30, 20)
        Me.lblPN2_20.TabIndex = 28
        Me.lblPN2_20.Text = "面質"
        Me.lblPN2_20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'IdTextBox9
        '
        Me.IdTextBox9.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_surfaceBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.IdTextBox9.Location = New System.Drawing.Point(40, 114)
        Me.IdTextBox9.Name = "IdTextBox9"
        Me.IdTextBox9.Size = New System.Drawing.Size(56, 19)
        Me.IdTextBox9.TabIndex = 29
        '
        'Tb_resize_surfaceBindingSource
        '
        Me.Tb_resize_surfaceBindingSource.DataMember = "tb_resize_surface"
        Me.Tb_resize_surfaceBindingSource.DataSource = Me.Order_set_resize
        '
        'NameTextBox6
        '
        Me.NameTextBox6.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_surfaceBindingSource, "name", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.NameTextBox6.Location = New System.Drawing.Point(100, 114)
        Me.NameTextBox6.Name = "NameTextBox6"
        Me.NameTextBox6.Size = New System.Drawing.Size(56, 19)
        Me.NameTextBox6.TabIndex = 30
        '
        'CodeTextBox5
        '
        Me.CodeTextBox5.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_surfaceBindingSource, "code", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CodeTextBox5.Location = New System.Drawing.Point(160, 114)
        Me.CodeTextBox5.Name = "CodeTextBox5"
        Me.CodeTextBox5.Size = New System.Drawing.Size(56, 19)
        Me.CodeTextBox5.TabIndex = 31
        '
        'lblPN2_18
        '
        Me.lblPN2_18.Location = New System.Drawing.Point(398, 90)
        Me.lblPN2_18.Name = "lblPN2_18"
        Me.lblPN2_18.Size = New System.Drawing.Size(42, 20)
        Me.lblPN2_18.TabIndex = 21
        Me.lblPN2_18.Text = "サイズ"
        Me.lblPN2_18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'IdTextBox8
        '
        Me.IdTextBox8.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_sizeBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.IdTextBox8.Location = New System.Drawing.Point(444, 90)
        Me.IdTextBox8.Name = "IdTextBox8"
        Me.IdTextBox8.Size = New System.Drawing.Size(56, 19)
        Me.IdTextBox8.TabIndex = 22
        '
        'Tb_resize_sizeBindingSource
        '
        Me.Tb_resize_sizeBindingSource.DataMember = "tb_resize_size"
        Me.Tb_resize_sizeBindingSource.DataSource = Me.Order_set_resize
        '
        'List_idTextBox1
        '
        Me.List_idTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_sizeBindingSource, "list_id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.List_idTextBox1.Location = New System.Drawing.Point(504, 90)
        Me.List_idTextBox1.Name = "List_idTextBox1"
        Me.List_idTextBox1.Size = New System.Drawing.Size(56, 19)
        Me.List_idTextBox1.TabIndex = 23
        '
        'NameTextBox5
        '
        Me.NameTextBox5.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_sizeBindingSource, "name", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.NameTextBox5.Location = New System.Drawing.Point(564, 90)
        Me.NameTextBox5.Name = "NameTextBox5"
        Me.NameTextBox5.Size = New System.Drawing.Size(56, 19)
        Me.NameTextBox5.TabIndex = 24
        '
        'CodeTextBox4
        '
        Me.CodeTextBox4.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_sizeBindingSource, "code", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CodeTextBox4.Location = New System.Drawing.Point(624, 90)
        Me.CodeTextBox4.Name = "CodeTextBox4"
        Me.CodeTextBox4.Size = New System.Drawing.Size(56, 19)
        Me.CodeTextBox4.TabIndex = 25
        '
        'Resize_pixTextBox
        '
        Me.Resize_pixTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_sizeBindingSource, "resize_pix", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.Resize_pixTextBox.Location = New System.Drawing.Point(684, 90)
        Me.Resize_pixTextBox.Name = "Resize_pixTextBox"
        Me.Resize_pixTextBox.Size = New System.Drawing.Size(56, 19)
        Me.Resize_pixTextBox.TabIndex = 26
        '
        'ComentTextBox
        '
        Me.ComentTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_sizeBindingSource, "coment", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.ComentTextBox.Location = New System.Drawing.Point(744, 90)
        Me.ComentTextBox.Name = "ComentTextBox"
        Me.ComentTextBox.Size = New System.Drawing.Size(56, 19)
        Me.ComentTextBox.TabIndex = 27
        '
        'lblPN2_17
        '
        Me.lblPN2_17.Location = New System.Drawing.Point(124, 90)
        Me.lblPN2_17.Name = "lblPN2_17"
        Me.lblPN2_17.Size = New System.Drawing.Size(30, 20)
        Me.lblPN2_17.TabIndex = 16
        Me.lblPN2_17.Text = "商品"
        Me.lblPN2_17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'IdTextBox7
        '
        Me.IdTextBox7.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_goodsBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.IdTextBox7.Location = New System.Drawing.Point(158, 90)
        Me.IdTextBox7.Name = "IdTextBox7"
        Me.IdTextBox7.Size = New System.Drawing.Size(56, 19)
        Me.IdTextBox7.TabIndex = 17
        '
        'Tb_resize_goodsBindingSource
        '
        Me.Tb_resize_goodsBindingSource.DataMember = "tb_resize_goods"
        Me.Tb_resize_goodsBindingSource.DataSource = Me.Order_set_resize
        '
        'NameTextBox4
        '
        Me.NameTextBox4.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_goodsBindingSource, "name", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.NameTextBox4.Location = New System.Drawing.Point(218, 90)
        Me.NameTextBox4.Name = "NameTextBox4"
        Me.NameTextBox4.Size = New System.Drawing.Size(56, 19)
        Me.NameTextBox4.TabIndex = 18
        '
        'CutTextBox
        '
        Me.CutTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_goodsBindingSource, "cut", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CutTextBox.Location = New System.Drawing.Point(278, 90)
        Me.CutTextBox.Name = "CutTextBox"
        Me.CutTextBox.Size = New System.Drawing.Size(56, 19)
        Me.CutTextBox.TabIndex = 19
        '
        'CodeTextBox3
        '
        Me.CodeTextBox3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_goodsBindingSource, "code", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CodeTextBox3.Location = New System.Drawing.Point(338, 90)
        Me.CodeTextBox3.Name = "CodeTextBox3"
        Me.CodeTextBox3.Size = New System.Drawing.Size(56, 19)
        Me.CodeTextBox3.TabIndex = 20
        '
        'IdTextBox6
        '
        Me.IdTextBox6.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_listBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.IdTextBox6.Location = New System.Drawing.Point(64, 90)
        Me.IdTextBox6.Name = "IdTextBox6"
        Me.IdTextBox6.Size = New System.Drawing.Size(56, 19)
        Me.IdTextBox6.TabIndex = 15
        '
        'Tb_resize_listBindingSource1
        '
        Me.Tb_resize_listBindingSource1.DataMember = "tb_resize_list"
        Me.Tb_resize_listBindingSource1.DataSource = Me.Order_set_resize
        '
        'txtGoodCode
        '
        Me.txtGoodCode.Location = New System.Drawing.Point(112, 34)
        Me.txtGoodCode.Name = "txtGoodCode"
        Me.txtGoodCode.Size = New System.Drawing.Size(56, 19)
        Me.txtGoodCode.TabIndex = 8
        '
        'txtSurfaceCode
        '
        Me.txtSurfaceCode.Location = New System.Drawing.Point(232, 34)
        Me.txtSurfaceCode.Name = "txtSurfaceCode"
        Me.txtSurfaceCode.Size = New System.Drawing.Size(56, 19)
        Me.txtSurfaceCode.TabIndex = 10
        '
        'txtOptioncode
        '
        Me.txtOptioncode.Location = New System.Drawing.Point(172, 34)
        Me.txtOptioncode.Name = "txtOptioncode"
        Me.txtOptioncode.Size = New System.Drawing.Size(56, 19)
        Me.txtOptioncode.TabIndex = 9
        '
        'txtSizecode
        '
        Me.txtSizecode.Location = New System.Drawing.Point(52, 34)
        Me.txtSizecode.Name = "txtSizecode"
        Me.txtSizecode.Size = New System.Drawing.Size(56, 19)
        Me.txtSizecode.TabIndex = 7
        '
        'lblPN2_34
        '
        Me.lblPN2_34.Location = New System.Drawing.Point(6, 34)
        Me.lblPN2_34.Name = "lblPN2_34"
        Me.lblPN2_34.Size = New System.Drawing.Size(42, 20)
        Me.lblPN2_34.TabIndex = 6
        Me.lblPN2_34.Text = "コード"
        Me.lblPN2_34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPN2_24
        '
        Me.lblPN2_24.Location = New System.Drawing.Point(6, 90)
        Me.lblPN2_24.Name = "lblPN2_24"
        Me.lblPN2_24.Size = New System.Drawing.Size(54, 20)
        Me.lblPN2_24.TabIndex = 14
        Me.lblPN2_24.Text = "カテゴリ"
        Me.lblPN2_24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'IdTextBox2
        '
        Me.IdTextBox2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_print_laminateBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.IdTextBox2.Location = New System.Drawing.Point(606, 34)
        Me.IdTextBox2.Name = "IdTextBox2"
        Me.IdTextBox2.Size = New System.Drawing.Size(56, 19)
        Me.IdTextBox2.TabIndex = 16
        '
        'txtPN2_6
        '
        Me.txtPN2_6.Location = New System.Drawing.Point(292, 34)
        Me.txtPN2_6.Name = "txtPN2_6"
        Me.txtPN2_6.Size = New System.Drawing.Size(56, 19)
        Me.txtPN2_6.TabIndex = 11
        '
        'txtPN2_7
        '
        Me.txtPN2_7.Location = New System.Drawing.Point(352, 34)
        Me.txtPN2_7.Name = "txtPN2_7"
        Me.txtPN2_7.Size = New System.Drawing.Size(56, 19)
        Me.txtPN2_7.TabIndex = 12
        '
        'lstPN2_8
        '
        Me.lstPN2_8.FormattingEnabled = True
        Me.lstPN2_8.HorizontalScrollbar = True
        Me.lstPN2_8.ItemHeight = 12
        Me.lstPN2_8.Location = New System.Drawing.Point(412, 34)
        Me.lstPN2_8.Name = "lstPN2_8"
        Me.lstPN2_8.Size = New System.Drawing.Size(110, 52)
        Me.lstPN2_8.TabIndex = 13
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(216, 22)
        Me.ToolStripMenuItem1.Text = "テンポラリーフォルダを開く"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TennporariToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem2.Text = "テンポラリーフォルダ"
        '
        'ヘルプToolStripMenuItem
        '
        Me.ヘルプToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DALNOLOR操作説明ToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6})
        Me.ヘルプToolStripMenuItem.Name = "ヘルプToolStripMenuItem"
        Me.ヘルプToolStripMenuItem.Size = New System.Drawing.Size(104, 22)
        Me.ヘルプToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        'DALNOLOR操作説明ToolStripMenuItem
        '
        Me.DALNOLOR操作説明ToolStripMenuItem.Name = "DALNOLOR操作説明ToolStripMenuItem"
        Me.DALNOLOR操作説明ToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.DALNOLOR操作説明ToolStripMenuItem.Text = "DALNOLOR操作説明"
        '
        'Tb_pageBindingSource
        '
        Me.Tb_pageBindingSource.DataMember = "tb_page"
        Me.Tb_pageBindingSource.DataSource = Me.Order_set_custom
        '
        'Order_set_custom
        '
        Me.Order_set_custom.DataSetName = "order_set_custom"
        '
        'Tb_optionBindingSource
        '
        Me.Tb_optionBindingSource.DataMember = "tb_option"
        Me.Tb_optionBindingSource.DataSource = Me.Order_set_custom
        '
        'Tb_minibook_option_linkBindingSource
        '
        Me.Tb_minibook_option_linkBindingSource.DataMember = "tb_minibook_option_link"
        Me.Tb_minibook_option_linkBindingSource.DataSource = Me.Order_set_custom
        '
        'Tb_cstm_page_linkBindingSource
        '
        Me.Tb_cstm_page_linkBindingSource.DataMember = "tb_cstm_page_link"
        Me.Tb_cstm_page_linkBindingSource.DataSource = Me.Order_set_custom
        '
        'Tb_cstm_option_linkBindingSource
        '
        Me.Tb_cstm_option_linkBindingSource.DataMember = "tb_cstm_option_link"
        Me.Tb_cstm_option_linkBindingSource.DataSource = Me.Order_set_custom
        '
        'Tb_cstm_minibook_linkBindingSource
        '
        Me.Tb_cstm_minibook_linkBindingSource.DataMember = "tb_cstm_minibook_link"
        Me.Tb_cstm_minibook_linkBindingSource.DataSource = Me.Order_set_custom
        '
        'Tb_cstmBindingSource
        '
        Me.Tb_cstmBindingSource.DataMember = "tb_cstm"
        Me.Tb_cstmBindingSource.DataSource = Me.Order_set_custom
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(132, 22)
        Me.ToolStripMenuItem3.Text = "ホームページ"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(108, 22)
        Me.ToolStripMenuItem5.Text = "お知らせ"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(216, 22)
        Me.ToolStripMenuItem6.Text = "アップデータのダウンロード"
        '
        'ログファイルの送信ToolStripMenuItem1
        '
        Me.ログファイルの送信ToolStripMenuItem1.Name = "ログファイルの送信ToolStripMenuItem1"
        Me.ログファイルの送信ToolStripMenuItem1.Size = New System.Drawing.Size(168, 22)
        Me.ログファイルの送信ToolStripMenuItem1.Text = "ログファイルの送信"
        '
        '通信設定ToolStripMenuItem1
        '
        Me.通信設定ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.通信設定ToolStripMenuItem2, Me.プリント用データベースを取得ToolStripMenuItem, Me.アルバム用データベースを取得ToolStripMenuItem, Me.ログファイルの送信ToolStripMenuItem1})
        Me.通信設定ToolStripMenuItem1.Name = "通信設定ToolStripMenuItem1"
        Me.通信設定ToolStripMenuItem1.Size = New System.Drawing.Size(108, 22)
        Me.通信設定ToolStripMenuItem1.Text = "通信設定"
        '
        '通信設定ToolStripMenuItem2
        '
        Me.通信設定ToolStripMenuItem2.Name = "通信設定ToolStripMenuItem2"
        Me.通信設定ToolStripMenuItem2.Size = New System.Drawing.Size(108, 22)
        Me.通信設定ToolStripMenuItem2.Text = "通信設定"
        '
        'プリント用データベースを取得ToolStripMenuItem
        '
        Me.プリント用データベースを取得ToolStripMenuItem.Name = "プリント用データベースを取得ToolStripMenuItem"
        Me.プリント用データベースを取得ToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.プリント用データベースを取得ToolStripMenuItem.Text = "プリント用データベースを取得"
        '
        'アルバム用データベースを取得ToolStripMenuItem
        '
        Me.アルバム用データベースを取得ToolStripMenuItem.Name = "アルバム用データベースを取得ToolStripMenuItem"
        Me.アルバム用データベースを取得ToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.アルバム用データベースを取得ToolStripMenuItem.Text = "アルバム用データベースを取得"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.velnovik商品名で表示ToolStripMenuItem, Me.お客様専用商品名で表示ToolStripMenuItem, Me.お客様専用商品名を確認ToolStripMenuItem})
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(116, 22)
        Me.ToolStripMenuItem9.Text = "アルバム(&A)"
        '
        'velnovik商品名で表示ToolStripMenuItem
        '
        Me.velnovik商品名で表示ToolStripMenuItem.Name = "velnovik商品名で表示ToolStripMenuItem"
        Me.velnovik商品名で表示ToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.velnovik商品名で表示ToolStripMenuItem.Text = "velnovik商品名で表示"
        Me.velnovik商品名で表示ToolStripMenuItem.Checked = True
        Me.velnovik商品名で表示ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'お客様専用商品名で表示ToolStripMenuItem
        '
        Me.お客様専用商品名で表示ToolStripMenuItem.Name = "お客様専用商品名で表示ToolStripMenuItem"
        Me.お客様専用商品名で表示ToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.お客様専用商品名で表示ToolStripMenuItem.Text = "お客様専用商品名で表示"
        '
        'お客様専用商品名を確認ToolStripMenuItem
        '
        Me.お客様専用商品名を確認ToolStripMenuItem.Name = "お客様専用商品名を確認ToolStripMenuItem"
        Me.お客様専用商品名を確認ToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.お客様専用商品名を確認ToolStripMenuItem.Text = "お客様専用商品名を確認"
        '
        'tm_ftp
        '
        Me.tm_ftp.Interval = 1000
        '
        'Ftp1
        '
        '
        'Ftp2
        '
        '
        'txtFTPlog
        '
        Me.txtFTPlog.Multiline = True
        Me.txtFTPlog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFTPlog.Location = New System.Drawing.Point(416, 662)
        Me.txtFTPlog.Name = "txtFTPlog"
        Me.txtFTPlog.Size = New System.Drawing.Size(120, 19)
        Me.txtFTPlog.TabIndex = 21
        '
        'pnl_inner
        '
        Me.pnl_inner.Controls.Add(Me.Label28)
        Me.pnl_inner.Controls.Add(Me.txtBarcode)
        Me.pnl_inner.Controls.Add(Me.Label29)
        Me.pnl_inner.Controls.Add(Me.lblCode)
        Me.pnl_inner.Controls.Add(Me.Label4)
        Me.pnl_inner.Controls.Add(Me.MFA_TOKRKLabel1)
        Me.pnl_inner.Controls.Add(Me.CheckBox18)
        Me.pnl_inner.Location = New System.Drawing.Point(470, 4)
        Me.pnl_inner.Name = "pnl_inner"
        Me.pnl_inner.Size = New System.Drawing.Size(550, 30)
        Me.pnl_inner.TabIndex = 6
        Me.pnl_inner.Visible = False
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(6, 4)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(66, 20)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "バーコード"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(170, 4)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(42, 20)
        Me.Label29.TabIndex = 2
        Me.Label29.Text = "得意先"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(280, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 20)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "名称"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBarcode
        '
        Me.txtBarcode.Location = New System.Drawing.Point(76, 4)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(90, 19)
        Me.txtBarcode.TabIndex = 1
        '
        'CheckBox18
        '
        Me.CheckBox18.Location = New System.Drawing.Point(418, 4)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(120, 20)
        Me.CheckBox18.TabIndex = 6
        Me.CheckBox18.Text = "プリンタ指定なし"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'FENVINIX_MASTERDataSet
        '
        Me.FENVINIX_MASTERDataSet.DataSetName = "FENVINIX_MASTERDataSet"
        '
        'PCTORHK_DBBindingSource
        '
        Me.PCTORHK_DBBindingSource.DataMember = "PCTORHK_DB"
        Me.PCTORHK_DBBindingSource.DataSource = Me.FENVINIX_MASTERDataSet
        '
        'PCTORHK_DBTableAdapter
        '
        Me.PCTORHK_DBTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager3
        '
        Me.TableAdapterManager3.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager3.PCTORHK_DBTableAdapter = Me.PCTORHK_DBTableAdapter
        Me.TableAdapterManager3.UpdateOrder = DALNOLOR.FENVINIX_MASTERDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'Tb_school_size_laminate_linkBindingSource
        '
        Me.Tb_school_size_laminate_linkBindingSource.DataMember = "tb_school_size_laminate_link"
        Me.Tb_school_size_laminate_linkBindingSource.DataSource = Me.Order_set_school
        '
        'Order_set_school
        '
        Me.Order_set_school.DataSetName = "order_set_school"
        '
        'Tb_school_size_surface_linkBindingSource
        '
        Me.Tb_school_size_surface_linkBindingSource.DataMember = "tb_school_size_surface_link"
        Me.Tb_school_size_surface_linkBindingSource.DataSource = Me.Order_set_school
        '
        'Tb_school_laminateBindingSource
        '
        Me.Tb_school_laminateBindingSource.DataMember = "tb_school_laminate"
        Me.Tb_school_laminateBindingSource.DataSource = Me.Order_set_school
        '
        'Tb_school_surfaceBindingSource
        '
        Me.Tb_school_surfaceBindingSource.DataMember = "tb_school_surface"
        Me.Tb_school_surfaceBindingSource.DataSource = Me.Order_set_school
        '
        'Tb_school_sizeBindingSource
        '
        Me.Tb_school_sizeBindingSource.DataMember = "tb_school_size"
        Me.Tb_school_sizeBindingSource.DataSource = Me.Order_set_school
        '
        'Tb_school_listBindingSource
        '
        Me.Tb_school_listBindingSource.DataMember = "tb_school_list"
        Me.Tb_school_listBindingSource.DataSource = Me.Order_set_school
        '
        'txtStCode
        '
        Me.txtStCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtStCode.Location = New System.Drawing.Point(338, 4)
        Me.txtStCode.Name = "txtStCode"
        Me.txtStCode.Size = New System.Drawing.Size(100, 20)
        Me.txtStCode.TabIndex = 4
        Me.txtStCode.Text = ""
        Me.txtStCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCode
        '
        Me.lblCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCode.Location = New System.Drawing.Point(216, 4)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Size = New System.Drawing.Size(60, 20)
        Me.lblCode.TabIndex = 3
        Me.lblCode.Text = ""
        Me.lblCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MFA_TOKRKLabel1
        '
        Me.MFA_TOKRKLabel1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PCTORHK_DBBindingSource, "MFA_TOKRK", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.MFA_TOKRKLabel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MFA_TOKRKLabel1.Location = New System.Drawing.Point(314, 4)
        Me.MFA_TOKRKLabel1.Name = "MFA_TOKRKLabel1"
        Me.MFA_TOKRKLabel1.Size = New System.Drawing.Size(100, 20)
        Me.MFA_TOKRKLabel1.TabIndex = 5
        Me.MFA_TOKRKLabel1.Text = ""
        Me.MFA_TOKRKLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelTextBox3
        '
        Me.LabelTextBox3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_print_laminateBindingSource, "label", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.LabelTextBox3.Location = New System.Drawing.Point(786, 34)
        Me.LabelTextBox3.Name = "LabelTextBox3"
        Me.LabelTextBox3.Size = New System.Drawing.Size(56, 19)
        Me.LabelTextBox3.TabIndex = 19
        '
        'LabelTextBox2
        '
        Me.LabelTextBox2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_print_surfaceBindingSource, "label", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.LabelTextBox2.Location = New System.Drawing.Point(546, 34)
        Me.LabelTextBox2.Name = "LabelTextBox2"
        Me.LabelTextBox2.Size = New System.Drawing.Size(56, 19)
        Me.LabelTextBox2.TabIndex = 15
        '
        'LabelTextBox1
        '
        Me.LabelTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_print_sizeBindingSource, "label", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.LabelTextBox1.Location = New System.Drawing.Point(306, 34)
        Me.LabelTextBox1.Name = "LabelTextBox1"
        Me.LabelTextBox1.Size = New System.Drawing.Size(56, 19)
        Me.LabelTextBox1.TabIndex = 11
        '
        'AlertTextBox1
        '
        Me.AlertTextBox1.Location = New System.Drawing.Point(654, 662)
        Me.AlertTextBox1.Name = "AlertTextBox1"
        Me.AlertTextBox1.Size = New System.Drawing.Size(56, 19)
        Me.AlertTextBox1.TabIndex = 23
        '
        'txtWebConf
        '
        Me.txtWebConf.Location = New System.Drawing.Point(540, 662)
        Me.txtWebConf.Name = "txtWebConf"
        Me.txtWebConf.Size = New System.Drawing.Size(110, 19)
        Me.txtWebConf.TabIndex = 22
        '
        'Tb_minibookBindingSource
        '
        Me.Tb_minibookBindingSource.DataMember = "tb_minibook"
        Me.Tb_minibookBindingSource.DataSource = Me.Order_set_custom
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(200, 16)
        '
        'MsChartSupport1
        '
        '
        'Ftp3
        '
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Location = New System.Drawing.Point(0, 64)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1084, 542)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.pnlPrntMain)
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1072, 516)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "プリント"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'pnlPrntMain
        '
        Me.pnlPrntMain.Controls.Add(Me.pnlPrntTop)
        Me.pnlPrntMain.Controls.Add(Me.lstPrntMain)
        Me.pnlPrntMain.Controls.Add(Me.pnlPrntBody)
        Me.pnlPrntMain.Controls.Add(Me.pnlPrntUnder)
        Me.pnlPrntMain.Location = New System.Drawing.Point(6, 6)
        Me.pnlPrntMain.Name = "pnlPrntMain"
        Me.pnlPrntMain.Size = New System.Drawing.Size(1064, 460)
        Me.pnlPrntMain.TabIndex = 0
        '
        'pnlPrntBody
        '
        Me.pnlPrntBody.AllowDrop = True
        Me.pnlPrntBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPrntBody.AutoScroll = True
        Me.pnlPrntBody.Location = New System.Drawing.Point(310, 68)
        Me.pnlPrntBody.Name = "pnlPrntBody"
        Me.pnlPrntBody.Size = New System.Drawing.Size(742, 300)
        Me.pnlPrntBody.TabIndex = 2
        '
        'lstPrntMain
        '
        Me.lstPrntMain.AllowDrop = True
        Me.lstPrntMain.FormattingEnabled = True
        Me.lstPrntMain.Items.AddRange(New Object() {"ご注文いただくファイルを、ここにドラッグ＆ドロップしてください"})
        Me.lstPrntMain.HorizontalScrollbar = True
        Me.lstPrntMain.ItemHeight = 12
        Me.lstPrntMain.Location = New System.Drawing.Point(6, 68)
        Me.lstPrntMain.Name = "lstPrntMain"
        Me.lstPrntMain.Size = New System.Drawing.Size(300, 300)
        Me.lstPrntMain.TabIndex = 1
        '
        'pnlPrntTop
        '
        Me.pnlPrntTop.Controls.Add(Me.lblPN2_6)
        Me.pnlPrntTop.Controls.Add(Me.cmbPrntCategry)
        Me.pnlPrntTop.Controls.Add(Me.lblPN2_7)
        Me.pnlPrntTop.Controls.Add(Me.cmbPrntSize)
        Me.pnlPrntTop.Controls.Add(Me.lblPN2_l8)
        Me.pnlPrntTop.Controls.Add(Me.cmbPrntSerface)
        Me.pnlPrntTop.Controls.Add(Me.lblPN2_9)
        Me.pnlPrntTop.Controls.Add(Me.cmbPrntRami)
        Me.pnlPrntTop.Controls.Add(Me.lblPN2_11)
        Me.pnlPrntTop.Controls.Add(Me.cmbPrntQuantity)
        Me.pnlPrntTop.Controls.Add(Me.lblPN2_5)
        Me.pnlPrntTop.Controls.Add(Me.btnPrntOrderOk)
        Me.pnlPrntTop.Controls.Add(Me.Button5)
        Me.pnlPrntTop.Location = New System.Drawing.Point(6, 4)
        Me.pnlPrntTop.Name = "pnlPrntTop"
        Me.pnlPrntTop.Size = New System.Drawing.Size(1048, 60)
        Me.pnlPrntTop.TabIndex = 0
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(486, 28)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(102, 26)
        Me.Button5.TabIndex = 12
        Me.Button5.Text = "別サイズを追加"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'cmbPrntSerface
        '
        Me.cmbPrntSerface.FormattingEnabled = True
        Me.cmbPrntSerface.Location = New System.Drawing.Point(452, 4)
        Me.cmbPrntSerface.Name = "cmbPrntSerface"
        Me.cmbPrntSerface.Size = New System.Drawing.Size(150, 20)
        Me.cmbPrntSerface.TabIndex = 5
        '
        'lblPN2_5
        '
        Me.lblPN2_5.Location = New System.Drawing.Point(328, 28)
        Me.lblPN2_5.Name = "lblPN2_5"
        Me.lblPN2_5.Size = New System.Drawing.Size(24, 20)
        Me.lblPN2_5.TabIndex = 10
        Me.lblPN2_5.Text = "枚"
        Me.lblPN2_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPrntOrderOk
        '
        Me.btnPrntOrderOk.Location = New System.Drawing.Point(356, 28)
        Me.btnPrntOrderOk.Name = "btnPrntOrderOk"
        Me.btnPrntOrderOk.Size = New System.Drawing.Size(126, 26)
        Me.btnPrntOrderOk.TabIndex = 11
        Me.btnPrntOrderOk.Text = "選択した画像に設定"
        Me.btnPrntOrderOk.UseVisualStyleBackColor = True
        '
        'cmbPrntQuantity
        '
        Me.cmbPrntQuantity.FormattingEnabled = True
        Me.cmbPrntQuantity.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbPrntQuantity.Location = New System.Drawing.Point(264, 28)
        Me.cmbPrntQuantity.Name = "cmbPrntQuantity"
        Me.cmbPrntQuantity.Size = New System.Drawing.Size(60, 20)
        Me.cmbPrntQuantity.TabIndex = 9
        '
        'lblPN2_11
        '
        Me.lblPN2_11.Location = New System.Drawing.Point(230, 28)
        Me.lblPN2_11.Name = "lblPN2_11"
        Me.lblPN2_11.Size = New System.Drawing.Size(30, 20)
        Me.lblPN2_11.TabIndex = 8
        Me.lblPN2_11.Text = "数量"
        Me.lblPN2_11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPrntRami
        '
        Me.cmbPrntRami.FormattingEnabled = True
        Me.cmbPrntRami.Location = New System.Drawing.Point(76, 28)
        Me.cmbPrntRami.Name = "cmbPrntRami"
        Me.cmbPrntRami.Size = New System.Drawing.Size(150, 20)
        Me.cmbPrntRami.TabIndex = 7
        '
        'cmbPrntSize
        '
        Me.cmbPrntSize.FormattingEnabled = True
        Me.cmbPrntSize.Location = New System.Drawing.Point(264, 4)
        Me.cmbPrntSize.Name = "cmbPrntSize"
        Me.cmbPrntSize.Size = New System.Drawing.Size(150, 20)
        Me.cmbPrntSize.TabIndex = 3
        '
        'cmbPrntCategry
        '
        Me.cmbPrntCategry.DataSource = Me.Tb_print_listBindingSource
        Me.cmbPrntCategry.DisplayMember = "name"
        Me.cmbPrntCategry.ValueMember = "id"
        Me.cmbPrntCategry.FormattingEnabled = True
        Me.cmbPrntCategry.Location = New System.Drawing.Point(64, 4)
        Me.cmbPrntCategry.Name = "cmbPrntCategry"
        Me.cmbPrntCategry.Size = New System.Drawing.Size(150, 20)
        Me.cmbPrntCategry.TabIndex = 1
        '
        'lblPN2_9
        '
        Me.lblPN2_9.Location = New System.Drawing.Point(6, 28)
        Me.lblPN2_9.Name = "lblPN2_9"
        Me.lblPN2_9.Size = New System.Drawing.Size(66, 20)
        Me.lblPN2_9.TabIndex = 6
        Me.lblPN2_9.Text = "ラミネート"
        Me.lblPN2_9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPN2_l8
        '
        Me.lblPN2_l8.Location = New System.Drawing.Point(418, 4)
        Me.lblPN2_l8.Name = "lblPN2_l8"
        Me.lblPN2_l8.Size = New System.Drawing.Size(30, 20)
        Me.lblPN2_l8.TabIndex = 4
        Me.lblPN2_l8.Text = "面質"
        Me.lblPN2_l8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPN2_7
        '
        Me.lblPN2_7.Location = New System.Drawing.Point(218, 4)
        Me.lblPN2_7.Name = "lblPN2_7"
        Me.lblPN2_7.Size = New System.Drawing.Size(42, 20)
        Me.lblPN2_7.TabIndex = 2
        Me.lblPN2_7.Text = "サイズ"
        Me.lblPN2_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPN2_6
        '
        Me.lblPN2_6.Location = New System.Drawing.Point(6, 4)
        Me.lblPN2_6.Name = "lblPN2_6"
        Me.lblPN2_6.Size = New System.Drawing.Size(54, 20)
        Me.lblPN2_6.TabIndex = 0
        Me.lblPN2_6.Text = "カテゴリ"
        Me.lblPN2_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlPrntUnder
        '
        Me.pnlPrntUnder.Controls.Add(Me.Button7)
        Me.pnlPrntUnder.Controls.Add(Me.PRINT_CheckBox18)
        Me.pnlPrntUnder.Controls.Add(Me.btnPrntMemo)
        Me.pnlPrntUnder.Controls.Add(Me.btnPrntCansel)
        Me.pnlPrntUnder.Controls.Add(Me.btnPrntQuit)
        Me.pnlPrntUnder.Controls.Add(Me.btnPrintSend)
        Me.pnlPrntUnder.Controls.Add(Me.IdTextBox)
        Me.pnlPrntUnder.Controls.Add(Me.IdTextBox1)
        Me.pnlPrntUnder.Controls.Add(Me.List_idTextBox)
        Me.pnlPrntUnder.Controls.Add(Me.NameTextBox)
        Me.pnlPrntUnder.Controls.Add(Me.prnt_CodeTextBox)
        Me.pnlPrntUnder.Controls.Add(Me.LabelTextBox1)
        Me.pnlPrntUnder.Controls.Add(Me.IdTextBox5)
        Me.pnlPrntUnder.Controls.Add(Me.NameTextBox2)
        Me.pnlPrntUnder.Controls.Add(Me.CodeTextBox2)
        Me.pnlPrntUnder.Controls.Add(Me.LabelTextBox2)
        Me.pnlPrntUnder.Controls.Add(Me.IdTextBox2)
        Me.pnlPrntUnder.Controls.Add(Me.NameTextBox1)
        Me.pnlPrntUnder.Controls.Add(Me.CodeTextBox1)
        Me.pnlPrntUnder.Controls.Add(Me.LabelTextBox3)
        Me.pnlPrntUnder.Controls.Add(Me.IdTextBox3)
        Me.pnlPrntUnder.Controls.Add(Me.Size_idTextBox)
        Me.pnlPrntUnder.Controls.Add(Me.Laminate_idTextBox)
        Me.pnlPrntUnder.Controls.Add(Me.IdTextBox4)
        Me.pnlPrntUnder.Controls.Add(Me.Size_idTextBox1)
        Me.pnlPrntUnder.Controls.Add(Me.Surface_idTextBox)
        Me.pnlPrntUnder.Controls.Add(Me.Ver_noTextBox)
        Me.pnlPrntUnder.Controls.Add(Me.Ver_dateDateTimePicker)
        Me.pnlPrntUnder.Location = New System.Drawing.Point(6, 372)
        Me.pnlPrntUnder.Name = "pnlPrntUnder"
        Me.pnlPrntUnder.Size = New System.Drawing.Size(1048, 82)
        Me.pnlPrntUnder.TabIndex = 3
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(6, 4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(150, 26)
        Me.Button7.TabIndex = 0
        Me.Button7.Text = "フォトランのお申し込み"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'PRINT_CheckBox18
        '
        Me.PRINT_CheckBox18.Location = New System.Drawing.Point(160, 4)
        Me.PRINT_CheckBox18.Name = "PRINT_CheckBox18"
        Me.PRINT_CheckBox18.Size = New System.Drawing.Size(120, 20)
        Me.PRINT_CheckBox18.TabIndex = 1
        Me.PRINT_CheckBox18.Text = "サムネイルを表示"
        Me.PRINT_CheckBox18.UseVisualStyleBackColor = True
        '
        'btnPrntCansel
        '
        Me.btnPrntCansel.Location = New System.Drawing.Point(360, 4)
        Me.btnPrntCansel.Name = "btnPrntCansel"
        Me.btnPrntCansel.Size = New System.Drawing.Size(78, 26)
        Me.btnPrntCansel.TabIndex = 3
        Me.btnPrntCansel.Text = "キャンセル"
        Me.btnPrntCansel.UseVisualStyleBackColor = True
        '
        'btnPrntMemo
        '
        Me.btnPrntMemo.Location = New System.Drawing.Point(284, 4)
        Me.btnPrntMemo.Name = "btnPrntMemo"
        Me.btnPrntMemo.Size = New System.Drawing.Size(72, 26)
        Me.btnPrntMemo.TabIndex = 2
        Me.btnPrntMemo.Text = "備考"
        Me.btnPrntMemo.UseVisualStyleBackColor = True
        '
        'btnPrntQuit
        '
        Me.btnPrntQuit.Location = New System.Drawing.Point(442, 4)
        Me.btnPrntQuit.Name = "btnPrntQuit"
        Me.btnPrntQuit.Size = New System.Drawing.Size(72, 26)
        Me.btnPrntQuit.TabIndex = 4
        Me.btnPrntQuit.Text = "終了"
        Me.btnPrntQuit.UseVisualStyleBackColor = True
        '
        'btnPrintSend
        '
        Me.btnPrintSend.Location = New System.Drawing.Point(518, 4)
        Me.btnPrintSend.Name = "btnPrintSend"
        Me.btnPrintSend.Size = New System.Drawing.Size(72, 26)
        Me.btnPrintSend.TabIndex = 5
        Me.btnPrintSend.Text = "送信"
        Me.btnPrintSend.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.ast_Panel1)
        Me.TabPage5.Controls.Add(Me.Panel1)
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1072, 516)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "アルバム"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'ast_Panel1
        '
        Me.ast_Panel1.Controls.Add(Me.Label64)
        Me.ast_Panel1.Controls.Add(Me.ComboBox6)
        Me.ast_Panel1.Controls.Add(Me.Label65)
        Me.ast_Panel1.Controls.Add(Me.ComboBox13)
        Me.ast_Panel1.Controls.Add(Me.Button3)
        Me.ast_Panel1.Controls.Add(Me.lbl_ALBUM_AL_SIZE)
        Me.ast_Panel1.Controls.Add(Me.ComboBox7)
        Me.ast_Panel1.Controls.Add(Me.lbl_ALBUM_AL_PAGE)
        Me.ast_Panel1.Controls.Add(Me.ComboBox8)
        Me.ast_Panel1.Controls.Add(Me.lbl_ALBUM_AL_IN_UVMEN)
        Me.ast_Panel1.Controls.Add(Me.ComboBox9)
        Me.ast_Panel1.Controls.Add(Me.lbl_ALBUM_AL_IN_MEN)
        Me.ast_Panel1.Controls.Add(Me.mensituComboBox)
        Me.ast_Panel1.Controls.Add(Me.lbl_ALBUM_AL_BASE_COL)
        Me.ast_Panel1.Controls.Add(Me.ComboBox2)
        Me.ast_Panel1.Controls.Add(Me.lbl_DATA_ALBUM_AL_HYOU)
        Me.ast_Panel1.Controls.Add(Me.Hyoushi_nameComboBox)
        Me.ast_Panel1.Controls.Add(Me.lbl_DATA_ALBUM_AL_ORDER_NUM)
        Me.ast_Panel1.Controls.Add(Me.ComboBox4)
        Me.ast_Panel1.Controls.Add(Me.lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT)
        Me.ast_Panel1.Controls.Add(Me.TextBox13)
        Me.ast_Panel1.Controls.Add(Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL)
        Me.ast_Panel1.Controls.Add(Me.cmb_DATA_ALBUM_AL_BB_STYLE)
        Me.ast_Panel1.Controls.Add(Me.grpOption1)
        Me.ast_Panel1.Controls.Add(Me.grpOption2)
        Me.ast_Panel1.Controls.Add(Me.grpOption3)
        Me.ast_Panel1.Controls.Add(Me.GroupBox2)
        Me.ast_Panel1.Controls.Add(Me.GroupBox4)
        Me.ast_Panel1.Controls.Add(Me.Label17)
        Me.ast_Panel1.Controls.Add(Me.lblTarDir)
        Me.ast_Panel1.Controls.Add(Me.DriveListBox1)
        Me.ast_Panel1.Controls.Add(Me.DirListBox1)
        Me.ast_Panel1.Controls.Add(Me.FileListBox1)
        Me.ast_Panel1.Controls.Add(Me.FileListBox2)
        Me.ast_Panel1.Controls.Add(Me.ListBox3)
        Me.ast_Panel1.Controls.Add(Me.ListBox4)
        Me.ast_Panel1.Controls.Add(Me.ListBox7)
        Me.ast_Panel1.Controls.Add(Me.ListBox8)
        Me.ast_Panel1.Controls.Add(Me.ListBox9)
        Me.ast_Panel1.Controls.Add(Me.lstFix)
        Me.ast_Panel1.Controls.Add(Me.ast_txt)
        Me.ast_Panel1.Location = New System.Drawing.Point(6, 6)
        Me.ast_Panel1.Name = "ast_Panel1"
        Me.ast_Panel1.Size = New System.Drawing.Size(470, 476)
        Me.ast_Panel1.TabIndex = 0
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.HorizontalScrollbar = True
        Me.ListBox2.ItemHeight = 12
        Me.ListBox2.Location = New System.Drawing.Point(208, 4)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(110, 80)
        Me.ListBox2.TabIndex = 2
        '
        'txt_txt_DATA_ALBUM_AL_BOX_COL
        '
        Me.txt_txt_DATA_ALBUM_AL_BOX_COL.Location = New System.Drawing.Point(148, 244)
        Me.txt_txt_DATA_ALBUM_AL_BOX_COL.Name = "txt_txt_DATA_ALBUM_AL_BOX_COL"
        Me.txt_txt_DATA_ALBUM_AL_BOX_COL.Size = New System.Drawing.Size(56, 19)
        Me.txt_txt_DATA_ALBUM_AL_BOX_COL.TabIndex = 95
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(114, 244)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(30, 20)
        Me.Label72.TabIndex = 94
        Me.Label72.Text = "箱色"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_BB_STYLE_code
        '
        Me.txt_DATA_ALBUM_AL_BB_STYLE_code.Location = New System.Drawing.Point(340, 268)
        Me.txt_DATA_ALBUM_AL_BB_STYLE_code.Name = "txt_DATA_ALBUM_AL_BB_STYLE_code"
        Me.txt_DATA_ALBUM_AL_BB_STYLE_code.Size = New System.Drawing.Size(56, 19)
        Me.txt_DATA_ALBUM_AL_BB_STYLE_code.TabIndex = 105
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(268, 268)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(68, 20)
        Me.Label70.TabIndex = 104
        Me.Label70.Text = "スタイルCD"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_BB_STYLE_NM
        '
        Me.txt_DATA_ALBUM_AL_BB_STYLE_NM.Location = New System.Drawing.Point(470, 268)
        Me.txt_DATA_ALBUM_AL_BB_STYLE_NM.Name = "txt_DATA_ALBUM_AL_BB_STYLE_NM"
        Me.txt_DATA_ALBUM_AL_BB_STYLE_NM.Size = New System.Drawing.Size(56, 19)
        Me.txt_DATA_ALBUM_AL_BB_STYLE_NM.TabIndex = 107
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(400, 268)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(66, 20)
        Me.Label71.TabIndex = 106
        Me.Label71.Text = "スタイル名"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmb_DATA_ALBUM_AL_BB_STYLE
        '
        Me.cmb_DATA_ALBUM_AL_BB_STYLE.FormattingEnabled = True
        Me.cmb_DATA_ALBUM_AL_BB_STYLE.Location = New System.Drawing.Point(64, 154)
        Me.cmb_DATA_ALBUM_AL_BB_STYLE.Name = "cmb_DATA_ALBUM_AL_BB_STYLE"
        Me.cmb_DATA_ALBUM_AL_BB_STYLE.Size = New System.Drawing.Size(150, 20)
        Me.cmb_DATA_ALBUM_AL_BB_STYLE.TabIndex = 22
        '
        'lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL
        '
        Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Location = New System.Drawing.Point(6, 154)
        Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Name = "lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL"
        Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Size = New System.Drawing.Size(54, 20)
        Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.TabIndex = 21
        Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = "スタイル"
        Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckOpt_12
        '
        Me.ckOpt_12.Location = New System.Drawing.Point(290, 124)
        Me.ckOpt_12.Name = "ckOpt_12"
        Me.ckOpt_12.Size = New System.Drawing.Size(98, 20)
        Me.ckOpt_12.TabIndex = 55
        Me.ckOpt_12.Text = "オプション12"
        Me.ckOpt_12.UseVisualStyleBackColor = True
        '
        'ckOpt_11
        '
        Me.ckOpt_11.Location = New System.Drawing.Point(6, 124)
        Me.ckOpt_11.Name = "ckOpt_11"
        Me.ckOpt_11.Size = New System.Drawing.Size(98, 20)
        Me.ckOpt_11.TabIndex = 50
        Me.ckOpt_11.Text = "オプション11"
        Me.ckOpt_11.UseVisualStyleBackColor = True
        '
        'txt_DATA_ALBUM_AL_OPT_CODE_12
        '
        Me.txt_DATA_ALBUM_AL_OPT_CODE_12.Location = New System.Drawing.Point(524, 124)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_12.Name = "txt_DATA_ALBUM_AL_OPT_CODE_12"
        Me.txt_DATA_ALBUM_AL_OPT_CODE_12.Size = New System.Drawing.Size(46, 19)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_12.TabIndex = 59
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(496, 124)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(24, 20)
        Me.Label66.TabIndex = 58
        Me.Label66.Text = "CD"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_OPT_12
        '
        Me.txt_DATA_ALBUM_AL_OPT_12.Location = New System.Drawing.Point(420, 124)
        Me.txt_DATA_ALBUM_AL_OPT_12.Name = "txt_DATA_ALBUM_AL_OPT_12"
        Me.txt_DATA_ALBUM_AL_OPT_12.Size = New System.Drawing.Size(72, 19)
        Me.txt_DATA_ALBUM_AL_OPT_12.TabIndex = 57
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(392, 124)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(24, 20)
        Me.Label67.TabIndex = 56
        Me.Label67.Text = "名"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_OPT_CODE_11
        '
        Me.txt_DATA_ALBUM_AL_OPT_CODE_11.Location = New System.Drawing.Point(240, 124)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_11.Name = "txt_DATA_ALBUM_AL_OPT_CODE_11"
        Me.txt_DATA_ALBUM_AL_OPT_CODE_11.Size = New System.Drawing.Size(46, 19)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_11.TabIndex = 54
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(212, 124)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(24, 20)
        Me.Label68.TabIndex = 53
        Me.Label68.Text = "CD"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_OPT_11
        '
        Me.txt_DATA_ALBUM_AL_OPT_11.Location = New System.Drawing.Point(136, 124)
        Me.txt_DATA_ALBUM_AL_OPT_11.Name = "txt_DATA_ALBUM_AL_OPT_11"
        Me.txt_DATA_ALBUM_AL_OPT_11.Size = New System.Drawing.Size(72, 19)
        Me.txt_DATA_ALBUM_AL_OPT_11.TabIndex = 52
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(108, 124)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(24, 20)
        Me.Label69.TabIndex = 51
        Me.Label69.Text = "名"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLog
        '
        Me.txtLog.Multiline = True
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLog.Location = New System.Drawing.Point(394, 88)
        Me.txtLog.Name = "txtLog"
        Me.txtLog.Size = New System.Drawing.Size(150, 70)
        Me.txtLog.TabIndex = 8
        '
        'lstInfo
        '
        Me.lstInfo.FormattingEnabled = True
        Me.lstInfo.HorizontalScrollbar = True
        Me.lstInfo.ItemHeight = 12
        Me.lstInfo.Location = New System.Drawing.Point(210, 88)
        Me.lstInfo.Name = "lstInfo"
        Me.lstInfo.Size = New System.Drawing.Size(180, 70)
        Me.lstInfo.TabIndex = 7
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.HorizontalScrollbar = True
        Me.ListBox3.ItemHeight = 12
        Me.ListBox3.Location = New System.Drawing.Point(6, 394)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(60, 36)
        Me.ListBox3.TabIndex = 34
        '
        'ListBox7
        '
        Me.ListBox7.FormattingEnabled = True
        Me.ListBox7.HorizontalScrollbar = True
        Me.ListBox7.ItemHeight = 12
        Me.ListBox7.Location = New System.Drawing.Point(134, 394)
        Me.ListBox7.Name = "ListBox7"
        Me.ListBox7.Size = New System.Drawing.Size(60, 36)
        Me.ListBox7.TabIndex = 36
        '
        'ListBox5
        '
        Me.ListBox5.FormattingEnabled = True
        Me.ListBox5.HorizontalScrollbar = True
        Me.ListBox5.ItemHeight = 12
        Me.ListBox5.Location = New System.Drawing.Point(508, 4)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(50, 80)
        Me.ListBox5.TabIndex = 5
        '
        'ListBox4
        '
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.HorizontalScrollbar = True
        Me.ListBox4.ItemHeight = 12
        Me.ListBox4.Location = New System.Drawing.Point(70, 394)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(60, 36)
        Me.ListBox4.TabIndex = 35
        '
        'lstFix
        '
        Me.lstFix.FormattingEnabled = True
        Me.lstFix.HorizontalScrollbar = True
        Me.lstFix.ItemHeight = 12
        Me.lstFix.Location = New System.Drawing.Point(326, 394)
        Me.lstFix.Name = "lstFix"
        Me.lstFix.Size = New System.Drawing.Size(60, 36)
        Me.lstFix.TabIndex = 39
        '
        'ListBox8
        '
        Me.ListBox8.FormattingEnabled = True
        Me.ListBox8.HorizontalScrollbar = True
        Me.ListBox8.ItemHeight = 12
        Me.ListBox8.Location = New System.Drawing.Point(198, 394)
        Me.ListBox8.Name = "ListBox8"
        Me.ListBox8.Size = New System.Drawing.Size(60, 36)
        Me.ListBox8.TabIndex = 37
        '
        'ListBox9
        '
        Me.ListBox9.FormattingEnabled = True
        Me.ListBox9.HorizontalScrollbar = True
        Me.ListBox9.ItemHeight = 12
        Me.ListBox9.Location = New System.Drawing.Point(262, 394)
        Me.ListBox9.Name = "ListBox9"
        Me.ListBox9.Size = New System.Drawing.Size(60, 36)
        Me.ListBox9.TabIndex = 38
        '
        'FileListBox2
        '
        Me.FileListBox2.Location = New System.Drawing.Point(338, 346)
        Me.FileListBox2.Name = "FileListBox2"
        Me.FileListBox2.Size = New System.Drawing.Size(110, 44)
        Me.FileListBox2.TabIndex = 33
        '
        'FileListBox1
        '
        Me.FileListBox1.Location = New System.Drawing.Point(224, 346)
        Me.FileListBox1.Name = "FileListBox1"
        Me.FileListBox1.Size = New System.Drawing.Size(110, 44)
        Me.FileListBox1.TabIndex = 32
        '
        'DriveListBox1
        '
        Me.DriveListBox1.Location = New System.Drawing.Point(6, 346)
        Me.DriveListBox1.Name = "DriveListBox1"
        Me.DriveListBox1.Size = New System.Drawing.Size(100, 20)
        Me.DriveListBox1.TabIndex = 30
        '
        'DirListBox1
        '
        Me.DirListBox1.Location = New System.Drawing.Point(110, 346)
        Me.DirListBox1.Name = "DirListBox1"
        Me.DirListBox1.Size = New System.Drawing.Size(110, 44)
        Me.DirListBox1.TabIndex = 31
        '
        'txt_DATA_ALBUM_AL_OPT_CODE_10
        '
        Me.txt_DATA_ALBUM_AL_OPT_CODE_10.Location = New System.Drawing.Point(524, 100)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_10.Name = "txt_DATA_ALBUM_AL_OPT_CODE_10"
        Me.txt_DATA_ALBUM_AL_OPT_CODE_10.Size = New System.Drawing.Size(46, 19)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_10.TabIndex = 49
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(496, 100)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 20)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "CD"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_OPT_10
        '
        Me.txt_DATA_ALBUM_AL_OPT_10.Location = New System.Drawing.Point(420, 100)
        Me.txt_DATA_ALBUM_AL_OPT_10.Name = "txt_DATA_ALBUM_AL_OPT_10"
        Me.txt_DATA_ALBUM_AL_OPT_10.Size = New System.Drawing.Size(72, 19)
        Me.txt_DATA_ALBUM_AL_OPT_10.TabIndex = 47
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(392, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 20)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "名"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_OPT_CODE_9
        '
        Me.txt_DATA_ALBUM_AL_OPT_CODE_9.Location = New System.Drawing.Point(240, 100)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_9.Name = "txt_DATA_ALBUM_AL_OPT_CODE_9"
        Me.txt_DATA_ALBUM_AL_OPT_CODE_9.Size = New System.Drawing.Size(46, 19)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_9.TabIndex = 44
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(212, 100)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(24, 20)
        Me.Label36.TabIndex = 43
        Me.Label36.Text = "CD"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_OPT_9
        '
        Me.txt_DATA_ALBUM_AL_OPT_9.Location = New System.Drawing.Point(136, 100)
        Me.txt_DATA_ALBUM_AL_OPT_9.Name = "txt_DATA_ALBUM_AL_OPT_9"
        Me.txt_DATA_ALBUM_AL_OPT_9.Size = New System.Drawing.Size(72, 19)
        Me.txt_DATA_ALBUM_AL_OPT_9.TabIndex = 42
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(108, 100)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(24, 20)
        Me.Label37.TabIndex = 41
        Me.Label37.Text = "名"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_OPT_CODE_8
        '
        Me.txt_DATA_ALBUM_AL_OPT_CODE_8.Location = New System.Drawing.Point(524, 76)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_8.Name = "txt_DATA_ALBUM_AL_OPT_CODE_8"
        Me.txt_DATA_ALBUM_AL_OPT_CODE_8.Size = New System.Drawing.Size(46, 19)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_8.TabIndex = 39
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(496, 76)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(24, 20)
        Me.Label38.TabIndex = 38
        Me.Label38.Text = "CD"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_OPT_8
        '
        Me.txt_DATA_ALBUM_AL_OPT_8.Location = New System.Drawing.Point(420, 76)
        Me.txt_DATA_ALBUM_AL_OPT_8.Name = "txt_DATA_ALBUM_AL_OPT_8"
        Me.txt_DATA_ALBUM_AL_OPT_8.Size = New System.Drawing.Size(72, 19)
        Me.txt_DATA_ALBUM_AL_OPT_8.TabIndex = 37
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(392, 76)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(24, 20)
        Me.Label39.TabIndex = 36
        Me.Label39.Text = "名"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_OPT_CODE_7
        '
        Me.txt_DATA_ALBUM_AL_OPT_CODE_7.Location = New System.Drawing.Point(240, 76)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_7.Name = "txt_DATA_ALBUM_AL_OPT_CODE_7"
        Me.txt_DATA_ALBUM_AL_OPT_CODE_7.Size = New System.Drawing.Size(46, 19)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_7.TabIndex = 34
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(212, 76)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(24, 20)
        Me.Label40.TabIndex = 33
        Me.Label40.Text = "CD"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_OPT_7
        '
        Me.txt_DATA_ALBUM_AL_OPT_7.Location = New System.Drawing.Point(136, 76)
        Me.txt_DATA_ALBUM_AL_OPT_7.Name = "txt_DATA_ALBUM_AL_OPT_7"
        Me.txt_DATA_ALBUM_AL_OPT_7.Size = New System.Drawing.Size(72, 19)
        Me.txt_DATA_ALBUM_AL_OPT_7.TabIndex = 32
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(108, 76)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(24, 20)
        Me.Label41.TabIndex = 31
        Me.Label41.Text = "名"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_OPT_CODE_6
        '
        Me.txt_DATA_ALBUM_AL_OPT_CODE_6.Location = New System.Drawing.Point(524, 52)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_6.Name = "txt_DATA_ALBUM_AL_OPT_CODE_6"
        Me.txt_DATA_ALBUM_AL_OPT_CODE_6.Size = New System.Drawing.Size(46, 19)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_6.TabIndex = 29
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(496, 52)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(24, 20)
        Me.Label42.TabIndex = 28
        Me.Label42.Text = "CD"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_OPT_6
        '
        Me.txt_DATA_ALBUM_AL_OPT_6.Location = New System.Drawing.Point(420, 52)
        Me.txt_DATA_ALBUM_AL_OPT_6.Name = "txt_DATA_ALBUM_AL_OPT_6"
        Me.txt_DATA_ALBUM_AL_OPT_6.Size = New System.Drawing.Size(72, 19)
        Me.txt_DATA_ALBUM_AL_OPT_6.TabIndex = 27
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(392, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 20)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "名"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_OPT_CODE_5
        '
        Me.txt_DATA_ALBUM_AL_OPT_CODE_5.Location = New System.Drawing.Point(240, 52)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_5.Name = "txt_DATA_ALBUM_AL_OPT_CODE_5"
        Me.txt_DATA_ALBUM_AL_OPT_CODE_5.Size = New System.Drawing.Size(46, 19)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_5.TabIndex = 24
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(212, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 20)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "CD"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckOpt_10
        '
        Me.ckOpt_10.Location = New System.Drawing.Point(290, 100)
        Me.ckOpt_10.Name = "ckOpt_10"
        Me.ckOpt_10.Size = New System.Drawing.Size(98, 20)
        Me.ckOpt_10.TabIndex = 45
        Me.ckOpt_10.Text = "オプション10"
        Me.ckOpt_10.UseVisualStyleBackColor = True
        '
        'ckOpt_9
        '
        Me.ckOpt_9.Location = New System.Drawing.Point(6, 100)
        Me.ckOpt_9.Name = "ckOpt_9"
        Me.ckOpt_9.Size = New System.Drawing.Size(98, 20)
        Me.ckOpt_9.TabIndex = 40
        Me.ckOpt_9.Text = "オプション9"
        Me.ckOpt_9.UseVisualStyleBackColor = True
        '
        'ckOpt_8
        '
        Me.ckOpt_8.Location = New System.Drawing.Point(290, 76)
        Me.ckOpt_8.Name = "ckOpt_8"
        Me.ckOpt_8.Size = New System.Drawing.Size(98, 20)
        Me.ckOpt_8.TabIndex = 35
        Me.ckOpt_8.Text = "オプション8"
        Me.ckOpt_8.UseVisualStyleBackColor = True
        '
        'ckOpt_7
        '
        Me.ckOpt_7.Location = New System.Drawing.Point(6, 76)
        Me.ckOpt_7.Name = "ckOpt_7"
        Me.ckOpt_7.Size = New System.Drawing.Size(98, 20)
        Me.ckOpt_7.TabIndex = 30
        Me.ckOpt_7.Text = "オプション7"
        Me.ckOpt_7.UseVisualStyleBackColor = True
        '
        'ckOpt_6
        '
        Me.ckOpt_6.Location = New System.Drawing.Point(290, 52)
        Me.ckOpt_6.Name = "ckOpt_6"
        Me.ckOpt_6.Size = New System.Drawing.Size(98, 20)
        Me.ckOpt_6.TabIndex = 25
        Me.ckOpt_6.Text = "オプション6"
        Me.ckOpt_6.UseVisualStyleBackColor = True
        '
        'ckOpt_5
        '
        Me.ckOpt_5.Location = New System.Drawing.Point(6, 52)
        Me.ckOpt_5.Name = "ckOpt_5"
        Me.ckOpt_5.Size = New System.Drawing.Size(98, 20)
        Me.ckOpt_5.TabIndex = 20
        Me.ckOpt_5.Text = "オプション5"
        Me.ckOpt_5.UseVisualStyleBackColor = True
        '
        'ckOpt_4
        '
        Me.ckOpt_4.Location = New System.Drawing.Point(290, 28)
        Me.ckOpt_4.Name = "ckOpt_4"
        Me.ckOpt_4.Size = New System.Drawing.Size(98, 20)
        Me.ckOpt_4.TabIndex = 15
        Me.ckOpt_4.Text = "オプション4"
        Me.ckOpt_4.UseVisualStyleBackColor = True
        '
        'ckOpt_3
        '
        Me.ckOpt_3.Location = New System.Drawing.Point(6, 28)
        Me.ckOpt_3.Name = "ckOpt_3"
        Me.ckOpt_3.Size = New System.Drawing.Size(98, 20)
        Me.ckOpt_3.TabIndex = 10
        Me.ckOpt_3.Text = "オプション3"
        Me.ckOpt_3.UseVisualStyleBackColor = True
        '
        'ckOpt_2
        '
        Me.ckOpt_2.Location = New System.Drawing.Point(290, 4)
        Me.ckOpt_2.Name = "ckOpt_2"
        Me.ckOpt_2.Size = New System.Drawing.Size(98, 20)
        Me.ckOpt_2.TabIndex = 5
        Me.ckOpt_2.Text = "オプション2"
        Me.ckOpt_2.UseVisualStyleBackColor = True
        '
        'ckOpt_1
        '
        Me.ckOpt_1.Location = New System.Drawing.Point(6, 4)
        Me.ckOpt_1.Name = "ckOpt_1"
        Me.ckOpt_1.Size = New System.Drawing.Size(98, 20)
        Me.ckOpt_1.TabIndex = 0
        Me.ckOpt_1.Text = "オプション1"
        Me.ckOpt_1.UseVisualStyleBackColor = True
        '
        'txt_DATA_ALBUM_AL_OPT_5
        '
        Me.txt_DATA_ALBUM_AL_OPT_5.Location = New System.Drawing.Point(136, 52)
        Me.txt_DATA_ALBUM_AL_OPT_5.Name = "txt_DATA_ALBUM_AL_OPT_5"
        Me.txt_DATA_ALBUM_AL_OPT_5.Size = New System.Drawing.Size(72, 19)
        Me.txt_DATA_ALBUM_AL_OPT_5.TabIndex = 22
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(108, 52)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 20)
        Me.Label20.TabIndex = 21
        Me.Label20.Text = "名"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_OPT_CODE_4
        '
        Me.txt_DATA_ALBUM_AL_OPT_CODE_4.Location = New System.Drawing.Point(524, 28)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_4.Name = "txt_DATA_ALBUM_AL_OPT_CODE_4"
        Me.txt_DATA_ALBUM_AL_OPT_CODE_4.Size = New System.Drawing.Size(46, 19)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_4.TabIndex = 19
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(496, 28)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(24, 20)
        Me.Label21.TabIndex = 18
        Me.Label21.Text = "CD"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_OPT_4
        '
        Me.txt_DATA_ALBUM_AL_OPT_4.Location = New System.Drawing.Point(420, 28)
        Me.txt_DATA_ALBUM_AL_OPT_4.Name = "txt_DATA_ALBUM_AL_OPT_4"
        Me.txt_DATA_ALBUM_AL_OPT_4.Size = New System.Drawing.Size(72, 19)
        Me.txt_DATA_ALBUM_AL_OPT_4.TabIndex = 17
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(392, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 20)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "名"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_OPT_CODE_3
        '
        Me.txt_DATA_ALBUM_AL_OPT_CODE_3.Location = New System.Drawing.Point(240, 28)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_3.Name = "txt_DATA_ALBUM_AL_OPT_CODE_3"
        Me.txt_DATA_ALBUM_AL_OPT_CODE_3.Size = New System.Drawing.Size(46, 19)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_3.TabIndex = 14
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(212, 28)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(24, 20)
        Me.Label23.TabIndex = 13
        Me.Label23.Text = "CD"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_OPT_3
        '
        Me.txt_DATA_ALBUM_AL_OPT_3.Location = New System.Drawing.Point(136, 28)
        Me.txt_DATA_ALBUM_AL_OPT_3.Name = "txt_DATA_ALBUM_AL_OPT_3"
        Me.txt_DATA_ALBUM_AL_OPT_3.Size = New System.Drawing.Size(72, 19)
        Me.txt_DATA_ALBUM_AL_OPT_3.TabIndex = 12
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(108, 28)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(24, 20)
        Me.Label24.TabIndex = 11
        Me.Label24.Text = "名"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_OPT_CODE_2
        '
        Me.txt_DATA_ALBUM_AL_OPT_CODE_2.Location = New System.Drawing.Point(524, 4)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_2.Name = "txt_DATA_ALBUM_AL_OPT_CODE_2"
        Me.txt_DATA_ALBUM_AL_OPT_CODE_2.Size = New System.Drawing.Size(46, 19)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_2.TabIndex = 9
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(496, 4)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(24, 20)
        Me.Label25.TabIndex = 8
        Me.Label25.Text = "CD"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_OPT_2
        '
        Me.txt_DATA_ALBUM_AL_OPT_2.Location = New System.Drawing.Point(420, 4)
        Me.txt_DATA_ALBUM_AL_OPT_2.Name = "txt_DATA_ALBUM_AL_OPT_2"
        Me.txt_DATA_ALBUM_AL_OPT_2.Size = New System.Drawing.Size(72, 19)
        Me.txt_DATA_ALBUM_AL_OPT_2.TabIndex = 7
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(392, 4)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(24, 20)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "名"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_OPT_CODE_1
        '
        Me.txt_DATA_ALBUM_AL_OPT_CODE_1.Location = New System.Drawing.Point(240, 4)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_1.Name = "txt_DATA_ALBUM_AL_OPT_CODE_1"
        Me.txt_DATA_ALBUM_AL_OPT_CODE_1.Size = New System.Drawing.Size(46, 19)
        Me.txt_DATA_ALBUM_AL_OPT_CODE_1.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(212, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 20)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "CD"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_OPT_1
        '
        Me.txt_DATA_ALBUM_AL_OPT_1.Location = New System.Drawing.Point(136, 4)
        Me.txt_DATA_ALBUM_AL_OPT_1.Name = "txt_DATA_ALBUM_AL_OPT_1"
        Me.txt_DATA_ALBUM_AL_OPT_1.Size = New System.Drawing.Size(72, 19)
        Me.txt_DATA_ALBUM_AL_OPT_1.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(108, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 20)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "名"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_MINI_COL_CODE
        '
        Me.txt_DATA_ALBUM_AL_MINI_COL_CODE.Location = New System.Drawing.Point(208, 268)
        Me.txt_DATA_ALBUM_AL_MINI_COL_CODE.Name = "txt_DATA_ALBUM_AL_MINI_COL_CODE"
        Me.txt_DATA_ALBUM_AL_MINI_COL_CODE.Size = New System.Drawing.Size(56, 19)
        Me.txt_DATA_ALBUM_AL_MINI_COL_CODE.TabIndex = 103
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(148, 268)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(56, 20)
        Me.Label30.TabIndex = 102
        Me.Label30.Text = "ミニ色CD"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_BOX_COL
        '
        Me.txt_DATA_ALBUM_AL_BOX_COL.Location = New System.Drawing.Point(54, 244)
        Me.txt_DATA_ALBUM_AL_BOX_COL.Name = "txt_DATA_ALBUM_AL_BOX_COL"
        Me.txt_DATA_ALBUM_AL_BOX_COL.Size = New System.Drawing.Size(56, 19)
        Me.txt_DATA_ALBUM_AL_BOX_COL.TabIndex = 93
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(6, 244)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(44, 20)
        Me.Label31.TabIndex = 92
        Me.Label31.Text = "箱色CD"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_BOX
        '
        Me.txt_DATA_ALBUM_AL_BOX.Location = New System.Drawing.Point(424, 220)
        Me.txt_DATA_ALBUM_AL_BOX.Name = "txt_DATA_ALBUM_AL_BOX"
        Me.txt_DATA_ALBUM_AL_BOX.Size = New System.Drawing.Size(56, 19)
        Me.txt_DATA_ALBUM_AL_BOX.TabIndex = 91
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(364, 220)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(56, 20)
        Me.Label32.TabIndex = 90
        Me.Label32.Text = "化粧箱CD"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_MINI
        '
        Me.txt_DATA_ALBUM_AL_MINI.Location = New System.Drawing.Point(292, 244)
        Me.txt_DATA_ALBUM_AL_MINI.Name = "txt_DATA_ALBUM_AL_MINI"
        Me.txt_DATA_ALBUM_AL_MINI.Size = New System.Drawing.Size(56, 19)
        Me.txt_DATA_ALBUM_AL_MINI.TabIndex = 97
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(208, 244)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(80, 20)
        Me.Label33.TabIndex = 96
        Me.Label33.Text = "ミニブックCD"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_MINI2
        '
        Me.txt_DATA_ALBUM_AL_MINI2.Location = New System.Drawing.Point(424, 244)
        Me.txt_DATA_ALBUM_AL_MINI2.Name = "txt_DATA_ALBUM_AL_MINI2"
        Me.txt_DATA_ALBUM_AL_MINI2.Size = New System.Drawing.Size(56, 19)
        Me.txt_DATA_ALBUM_AL_MINI2.TabIndex = 99
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(352, 244)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(68, 20)
        Me.Label34.TabIndex = 98
        Me.Label34.Text = "ミニ再版CD"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_MINI_COL
        '
        Me.txt_DATA_ALBUM_AL_MINI_COL.Location = New System.Drawing.Point(88, 268)
        Me.txt_DATA_ALBUM_AL_MINI_COL.Name = "txt_DATA_ALBUM_AL_MINI_COL"
        Me.txt_DATA_ALBUM_AL_MINI_COL.Size = New System.Drawing.Size(56, 19)
        Me.txt_DATA_ALBUM_AL_MINI_COL.TabIndex = 101
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(6, 268)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(78, 20)
        Me.Label35.TabIndex = 100
        Me.Label35.Text = "ミニブック色"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Box_nameComboBox)
        Me.GroupBox2.Controls.Add(Me.ComboBox11)
        Me.GroupBox2.Controls.Add(Me.Label73)
        Me.GroupBox2.Controls.Add(Me.cmbBoxQuantity)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 226)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(228, 92)
        Me.GroupBox2.TabIndex = 26
        Me.GroupBox2.Text = "化粧箱"
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(6, 66)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(30, 20)
        Me.Label73.TabIndex = 3
        Me.Label73.Text = "数量"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbBoxQuantity
        '
        Me.cmbBoxQuantity.FormattingEnabled = True
        Me.cmbBoxQuantity.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbBoxQuantity.Location = New System.Drawing.Point(40, 66)
        Me.cmbBoxQuantity.Name = "cmbBoxQuantity"
        Me.cmbBoxQuantity.Size = New System.Drawing.Size(60, 20)
        Me.cmbBoxQuantity.TabIndex = 4
        '
        'ComboBox11
        '
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Location = New System.Drawing.Point(6, 42)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(180, 20)
        Me.ComboBox11.TabIndex = 2
        '
        'Box_nameComboBox
        '
        Me.Box_nameComboBox.FormattingEnabled = True
        Me.Box_nameComboBox.Location = New System.Drawing.Point(34, 18)
        Me.Box_nameComboBox.Name = "Box_nameComboBox"
        Me.Box_nameComboBox.Size = New System.Drawing.Size(180, 20)
        Me.Box_nameComboBox.TabIndex = 1
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(6, 18)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(24, 20)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "箱"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(6, 162)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(72, 26)
        Me.Button4.TabIndex = 9
        Me.Button4.Text = "カタログ"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Multiline = True
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox2.Text = "上記以外のご注文についてはコチラにご記入下さい" & vbCrLf & "（例）" & vbCrLf & "サイズの違う2冊目以上のご注文の場合" & vbCrLf & "プレート彫刻の名前、日付など"
        Me.TextBox2.Location = New System.Drawing.Point(6, 88)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(200, 70)
        Me.TextBox2.TabIndex = 6
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.MinibookComboBox)
        Me.GroupBox4.Controls.Add(Me.ComboBox12)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.cmbMiniQuantity_1)
        Me.GroupBox4.Location = New System.Drawing.Point(238, 226)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(228, 92)
        Me.GroupBox4.TabIndex = 27
        Me.GroupBox4.Text = "ミニブック"
        '
        'ComboBox12
        '
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Location = New System.Drawing.Point(6, 42)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(180, 20)
        Me.ComboBox12.TabIndex = 1
        '
        'cmbMiniQuantity_1
        '
        Me.cmbMiniQuantity_1.FormattingEnabled = True
        Me.cmbMiniQuantity_1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbMiniQuantity_1.Location = New System.Drawing.Point(40, 66)
        Me.cmbMiniQuantity_1.Name = "cmbMiniQuantity_1"
        Me.cmbMiniQuantity_1.Size = New System.Drawing.Size(60, 20)
        Me.cmbMiniQuantity_1.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 66)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(30, 20)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "数量"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MinibookComboBox
        '
        Me.MinibookComboBox.FormattingEnabled = True
        Me.MinibookComboBox.Location = New System.Drawing.Point(6, 18)
        Me.MinibookComboBox.Name = "MinibookComboBox"
        Me.MinibookComboBox.Size = New System.Drawing.Size(180, 20)
        Me.MinibookComboBox.TabIndex = 0
        '
        'txt_DATA_ALBUM_AL_HYOU_SECOL_CODE
        '
        Me.txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Location = New System.Drawing.Point(304, 220)
        Me.txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Name = "txt_DATA_ALBUM_AL_HYOU_SECOL_CODE"
        Me.txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Size = New System.Drawing.Size(56, 19)
        Me.txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.TabIndex = 89
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(256, 220)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(44, 20)
        Me.Label18.TabIndex = 88
        Me.Label18.Text = "背色CD"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_HYOU_SECOL
        '
        Me.txt_DATA_ALBUM_AL_HYOU_SECOL.Location = New System.Drawing.Point(196, 220)
        Me.txt_DATA_ALBUM_AL_HYOU_SECOL.Name = "txt_DATA_ALBUM_AL_HYOU_SECOL"
        Me.txt_DATA_ALBUM_AL_HYOU_SECOL.Size = New System.Drawing.Size(56, 19)
        Me.txt_DATA_ALBUM_AL_HYOU_SECOL.TabIndex = 87
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(162, 220)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(30, 20)
        Me.Label15.TabIndex = 86
        Me.Label15.Text = "背色"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_HYOU_TEMP_CODE
        '
        Me.txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Location = New System.Drawing.Point(102, 220)
        Me.txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Name = "txt_DATA_ALBUM_AL_HYOU_TEMP_CODE"
        Me.txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Size = New System.Drawing.Size(56, 19)
        Me.txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.TabIndex = 85
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 220)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(92, 20)
        Me.Label14.TabIndex = 84
        Me.Label14.Text = "テンプレートCD"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_HYOU_TEMP
        '
        Me.txt_DATA_ALBUM_AL_HYOU_TEMP.Location = New System.Drawing.Point(422, 196)
        Me.txt_DATA_ALBUM_AL_HYOU_TEMP.Name = "txt_DATA_ALBUM_AL_HYOU_TEMP"
        Me.txt_DATA_ALBUM_AL_HYOU_TEMP.Size = New System.Drawing.Size(56, 19)
        Me.txt_DATA_ALBUM_AL_HYOU_TEMP.TabIndex = 83
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(340, 196)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 20)
        Me.Label13.TabIndex = 82
        Me.Label13.Text = "テンプレート"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_HYOU_COL_CODE
        '
        Me.txt_DATA_ALBUM_AL_HYOU_COL_CODE.Location = New System.Drawing.Point(280, 196)
        Me.txt_DATA_ALBUM_AL_HYOU_COL_CODE.Name = "txt_DATA_ALBUM_AL_HYOU_COL_CODE"
        Me.txt_DATA_ALBUM_AL_HYOU_COL_CODE.Size = New System.Drawing.Size(56, 19)
        Me.txt_DATA_ALBUM_AL_HYOU_COL_CODE.TabIndex = 81
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(220, 196)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 20)
        Me.Label12.TabIndex = 80
        Me.Label12.Text = "表紙色CD"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_HYOU_COL
        '
        Me.txt_DATA_ALBUM_AL_HYOU_COL.Location = New System.Drawing.Point(160, 196)
        Me.txt_DATA_ALBUM_AL_HYOU_COL.Name = "txt_DATA_ALBUM_AL_HYOU_COL"
        Me.txt_DATA_ALBUM_AL_HYOU_COL.Size = New System.Drawing.Size(56, 19)
        Me.txt_DATA_ALBUM_AL_HYOU_COL.TabIndex = 79
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(114, 196)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 20)
        Me.Label11.TabIndex = 78
        Me.Label11.Text = "表紙色"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpOption3
        '
        Me.grpOption3.Controls.Add(Me.ComboBox10)
        Me.grpOption3.Location = New System.Drawing.Point(314, 178)
        Me.grpOption3.Name = "grpOption3"
        Me.grpOption3.Size = New System.Drawing.Size(150, 44)
        Me.grpOption3.TabIndex = 25
        Me.grpOption3.Text = "背色"
        '
        'ComboBox10
        '
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Location = New System.Drawing.Point(6, 18)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(136, 20)
        Me.ComboBox10.TabIndex = 0
        '
        'grpOption2
        '
        Me.grpOption2.Controls.Add(Me.ComboBox1)
        Me.grpOption2.Location = New System.Drawing.Point(160, 178)
        Me.grpOption2.Name = "grpOption2"
        Me.grpOption2.Size = New System.Drawing.Size(150, 44)
        Me.grpOption2.TabIndex = 24
        Me.grpOption2.Text = "テンプレート"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(6, 18)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(136, 20)
        Me.ComboBox1.TabIndex = 0
        '
        'grpOption1
        '
        Me.grpOption1.Controls.Add(Me.ComboBox15)
        Me.grpOption1.Location = New System.Drawing.Point(6, 178)
        Me.grpOption1.Name = "grpOption1"
        Me.grpOption1.Size = New System.Drawing.Size(150, 44)
        Me.grpOption1.TabIndex = 23
        Me.grpOption1.Text = "表紙色"
        '
        'ComboBox15
        '
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Location = New System.Drawing.Point(6, 18)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(136, 20)
        Me.ComboBox15.TabIndex = 0
        '
        'txt_DATA_ALBUM_AL_HYOU_ID
        '
        Me.txt_DATA_ALBUM_AL_HYOU_ID.Location = New System.Drawing.Point(54, 196)
        Me.txt_DATA_ALBUM_AL_HYOU_ID.Name = "txt_DATA_ALBUM_AL_HYOU_ID"
        Me.txt_DATA_ALBUM_AL_HYOU_ID.Size = New System.Drawing.Size(56, 19)
        Me.txt_DATA_ALBUM_AL_HYOU_ID.TabIndex = 77
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(6, 196)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 20)
        Me.Label10.TabIndex = 76
        Me.Label10.Text = "表紙ID"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE
        '
        Me.txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.Location = New System.Drawing.Point(424, 172)
        Me.txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.Name = "txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE"
        Me.txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.Size = New System.Drawing.Size(56, 19)
        Me.txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.TabIndex = 75
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(352, 172)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 20)
        Me.Label9.TabIndex = 74
        Me.Label9.Text = "自動追加CD"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM
        '
        Me.txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Location = New System.Drawing.Point(292, 172)
        Me.txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Name = "txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM"
        Me.txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Size = New System.Drawing.Size(56, 19)
        Me.txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.TabIndex = 73
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(234, 172)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 20)
        Me.Label16.TabIndex = 72
        Me.Label16.Text = "自動追加"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DATA_ALBUM_AL_HYOU
        '
        Me.txt_DATA_ALBUM_AL_HYOU.Location = New System.Drawing.Point(174, 172)
        Me.txt_DATA_ALBUM_AL_HYOU.Name = "txt_DATA_ALBUM_AL_HYOU"
        Me.txt_DATA_ALBUM_AL_HYOU.Size = New System.Drawing.Size(56, 19)
        Me.txt_DATA_ALBUM_AL_HYOU.TabIndex = 71
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(126, 172)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(44, 20)
        Me.Label58.TabIndex = 70
        Me.Label58.Text = "表紙CD"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DATA_ALBUM_AL_ALBUM_CODE_2
        '
        Me.DATA_ALBUM_AL_ALBUM_CODE_2.Location = New System.Drawing.Point(186, 148)
        Me.DATA_ALBUM_AL_ALBUM_CODE_2.Name = "DATA_ALBUM_AL_ALBUM_CODE_2"
        Me.DATA_ALBUM_AL_ALBUM_CODE_2.Size = New System.Drawing.Size(56, 19)
        Me.DATA_ALBUM_AL_ALBUM_CODE_2.TabIndex = 63
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(138, 148)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(44, 20)
        Me.Label59.TabIndex = 62
        Me.Label59.Text = "再版CD"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DATA_ALBUM_AL_ALBUM_CODE
        '
        Me.DATA_ALBUM_AL_ALBUM_CODE.Location = New System.Drawing.Point(78, 148)
        Me.DATA_ALBUM_AL_ALBUM_CODE.Name = "DATA_ALBUM_AL_ALBUM_CODE"
        Me.DATA_ALBUM_AL_ALBUM_CODE.Size = New System.Drawing.Size(56, 19)
        Me.DATA_ALBUM_AL_ALBUM_CODE.TabIndex = 61
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(6, 148)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(68, 20)
        Me.Label60.TabIndex = 60
        Me.Label60.Text = "アルバムCD"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_ALBUM_AL_IN_UVMEN_CODE
        '
        Me.txt_ALBUM_AL_IN_UVMEN_CODE.Location = New System.Drawing.Point(318, 148)
        Me.txt_ALBUM_AL_IN_UVMEN_CODE.Name = "txt_ALBUM_AL_IN_UVMEN_CODE"
        Me.txt_ALBUM_AL_IN_UVMEN_CODE.Size = New System.Drawing.Size(56, 19)
        Me.txt_ALBUM_AL_IN_UVMEN_CODE.TabIndex = 65
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(246, 148)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(68, 20)
        Me.Label61.TabIndex = 64
        Me.Label61.Text = "中面加工CD"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_ALBUM_AL_IN_MEN_CODE
        '
        Me.txt_ALBUM_AL_IN_MEN_CODE.Location = New System.Drawing.Point(438, 148)
        Me.txt_ALBUM_AL_IN_MEN_CODE.Name = "txt_ALBUM_AL_IN_MEN_CODE"
        Me.txt_ALBUM_AL_IN_MEN_CODE.Size = New System.Drawing.Size(56, 19)
        Me.txt_ALBUM_AL_IN_MEN_CODE.TabIndex = 67
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(378, 148)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(56, 20)
        Me.Label62.TabIndex = 66
        Me.Label62.Text = "中面質CD"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_ALBUM_AL_BASE_COL_CODE
        '
        Me.txt_ALBUM_AL_BASE_COL_CODE.Location = New System.Drawing.Point(66, 172)
        Me.txt_ALBUM_AL_BASE_COL_CODE.Name = "txt_ALBUM_AL_BASE_COL_CODE"
        Me.txt_ALBUM_AL_BASE_COL_CODE.Size = New System.Drawing.Size(56, 19)
        Me.txt_ALBUM_AL_BASE_COL_CODE.TabIndex = 69
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(6, 172)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(56, 20)
        Me.Label63.TabIndex = 68
        Me.Label63.Text = "台紙色CD"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DATA_ALBUM_AL_HYOU
        '
        Me.lbl_DATA_ALBUM_AL_HYOU.Location = New System.Drawing.Point(206, 106)
        Me.lbl_DATA_ALBUM_AL_HYOU.Name = "lbl_DATA_ALBUM_AL_HYOU"
        Me.lbl_DATA_ALBUM_AL_HYOU.Size = New System.Drawing.Size(30, 20)
        Me.lbl_DATA_ALBUM_AL_HYOU.TabIndex = 15
        Me.lbl_DATA_ALBUM_AL_HYOU.Text = "表紙"
        Me.lbl_DATA_ALBUM_AL_HYOU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Hyoushi_nameComboBox
        '
        Me.Hyoushi_nameComboBox.FormattingEnabled = True
        Me.Hyoushi_nameComboBox.Location = New System.Drawing.Point(240, 106)
        Me.Hyoushi_nameComboBox.Name = "Hyoushi_nameComboBox"
        Me.Hyoushi_nameComboBox.Size = New System.Drawing.Size(150, 20)
        Me.Hyoushi_nameComboBox.TabIndex = 16
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(52, 106)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(150, 20)
        Me.ComboBox2.TabIndex = 14
        '
        'lbl_ALBUM_AL_BASE_COL
        '
        Me.lbl_ALBUM_AL_BASE_COL.Location = New System.Drawing.Point(6, 106)
        Me.lbl_ALBUM_AL_BASE_COL.Name = "lbl_ALBUM_AL_BASE_COL"
        Me.lbl_ALBUM_AL_BASE_COL.Size = New System.Drawing.Size(42, 20)
        Me.lbl_ALBUM_AL_BASE_COL.TabIndex = 13
        Me.lbl_ALBUM_AL_BASE_COL.Text = "台紙色"
        Me.lbl_ALBUM_AL_BASE_COL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mensituComboBox
        '
        Me.mensituComboBox.FormattingEnabled = True
        Me.mensituComboBox.Location = New System.Drawing.Point(264, 82)
        Me.mensituComboBox.Name = "mensituComboBox"
        Me.mensituComboBox.Size = New System.Drawing.Size(150, 20)
        Me.mensituComboBox.TabIndex = 12
        '
        'lbl_ALBUM_AL_IN_MEN
        '
        Me.lbl_ALBUM_AL_IN_MEN.Location = New System.Drawing.Point(218, 82)
        Me.lbl_ALBUM_AL_IN_MEN.Name = "lbl_ALBUM_AL_IN_MEN"
        Me.lbl_ALBUM_AL_IN_MEN.Size = New System.Drawing.Size(42, 20)
        Me.lbl_ALBUM_AL_IN_MEN.TabIndex = 11
        Me.lbl_ALBUM_AL_IN_MEN.Text = "中面質"
        Me.lbl_ALBUM_AL_IN_MEN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox9
        '
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Location = New System.Drawing.Point(64, 82)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(150, 20)
        Me.ComboBox9.TabIndex = 10
        '
        'lbl_ALBUM_AL_IN_UVMEN
        '
        Me.lbl_ALBUM_AL_IN_UVMEN.Location = New System.Drawing.Point(6, 82)
        Me.lbl_ALBUM_AL_IN_UVMEN.Name = "lbl_ALBUM_AL_IN_UVMEN"
        Me.lbl_ALBUM_AL_IN_UVMEN.Size = New System.Drawing.Size(54, 20)
        Me.lbl_ALBUM_AL_IN_UVMEN.TabIndex = 9
        Me.lbl_ALBUM_AL_IN_UVMEN.Text = "中面加工"
        Me.lbl_ALBUM_AL_IN_UVMEN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.ComboBox4.Location = New System.Drawing.Point(40, 130)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(60, 20)
        Me.ComboBox4.TabIndex = 18
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(132, 130)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(60, 19)
        Me.TextBox13.TabIndex = 20
        '
        'lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT
        '
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Location = New System.Drawing.Point(104, 130)
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Name = "lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT"
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Size = New System.Drawing.Size(24, 20)
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.TabIndex = 19
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = "冊"
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_DATA_ALBUM_AL_ORDER_NUM
        '
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM.Location = New System.Drawing.Point(6, 130)
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM.Name = "lbl_DATA_ALBUM_AL_ORDER_NUM"
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM.Size = New System.Drawing.Size(30, 20)
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM.TabIndex = 17
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM.Text = "数量"
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox8
        '
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Location = New System.Drawing.Point(252, 58)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(150, 20)
        Me.ComboBox8.TabIndex = 8
        '
        'lbl_ALBUM_AL_PAGE
        '
        Me.lbl_ALBUM_AL_PAGE.Location = New System.Drawing.Point(206, 58)
        Me.lbl_ALBUM_AL_PAGE.Name = "lbl_ALBUM_AL_PAGE"
        Me.lbl_ALBUM_AL_PAGE.Size = New System.Drawing.Size(42, 20)
        Me.lbl_ALBUM_AL_PAGE.TabIndex = 7
        Me.lbl_ALBUM_AL_PAGE.Text = "ページ"
        Me.lbl_ALBUM_AL_PAGE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox7
        '
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(52, 58)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(150, 20)
        Me.ComboBox7.TabIndex = 6
        '
        'lbl_ALBUM_AL_SIZE
        '
        Me.lbl_ALBUM_AL_SIZE.Location = New System.Drawing.Point(6, 58)
        Me.lbl_ALBUM_AL_SIZE.Name = "lbl_ALBUM_AL_SIZE"
        Me.lbl_ALBUM_AL_SIZE.Size = New System.Drawing.Size(42, 20)
        Me.lbl_ALBUM_AL_SIZE.TabIndex = 5
        Me.lbl_ALBUM_AL_SIZE.Text = "サイズ"
        Me.lbl_ALBUM_AL_SIZE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(292, 28)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(90, 26)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "カスタム登録"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'ComboBox13
        '
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Location = New System.Drawing.Point(88, 28)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(200, 20)
        Me.ComboBox13.TabIndex = 3
        '
        'ComboBox6
        '
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(76, 4)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(200, 20)
        Me.ComboBox6.TabIndex = 1
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(6, 4)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(66, 20)
        Me.Label64.TabIndex = 0
        Me.Label64.Text = "アルバム名"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTarDir
        '
        Me.lblTarDir.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTarDir.Location = New System.Drawing.Point(76, 322)
        Me.lblTarDir.Name = "lblTarDir"
        Me.lblTarDir.Size = New System.Drawing.Size(300, 20)
        Me.lblTarDir.TabIndex = 29
        Me.lblTarDir.Text = ""
        Me.lblTarDir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(6, 28)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(78, 20)
        Me.Label65.TabIndex = 2
        Me.Label65.Text = "カスタム設定"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ast_txt
        '
        Me.ast_txt.Multiline = True
        Me.ast_txt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ast_txt.WordWrap = False
        Me.ast_txt.Location = New System.Drawing.Point(6, 434)
        Me.ast_txt.Name = "ast_txt"
        Me.ast_txt.Size = New System.Drawing.Size(80, 36)
        Me.ast_txt.TabIndex = 40
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ckOpt_1)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_1)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_CODE_1)
        Me.Panel1.Controls.Add(Me.ckOpt_2)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_2)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_CODE_2)
        Me.Panel1.Controls.Add(Me.ckOpt_3)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_3)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_CODE_3)
        Me.Panel1.Controls.Add(Me.ckOpt_4)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_4)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_CODE_4)
        Me.Panel1.Controls.Add(Me.ckOpt_5)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_5)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_CODE_5)
        Me.Panel1.Controls.Add(Me.ckOpt_6)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_6)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_CODE_6)
        Me.Panel1.Controls.Add(Me.ckOpt_7)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_7)
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_CODE_7)
        Me.Panel1.Controls.Add(Me.ckOpt_8)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_8)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_CODE_8)
        Me.Panel1.Controls.Add(Me.ckOpt_9)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_9)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_CODE_9)
        Me.Panel1.Controls.Add(Me.ckOpt_10)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_10)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_CODE_10)
        Me.Panel1.Controls.Add(Me.ckOpt_11)
        Me.Panel1.Controls.Add(Me.Label69)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_11)
        Me.Panel1.Controls.Add(Me.Label68)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_CODE_11)
        Me.Panel1.Controls.Add(Me.ckOpt_12)
        Me.Panel1.Controls.Add(Me.Label67)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_12)
        Me.Panel1.Controls.Add(Me.Label66)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_OPT_CODE_12)
        Me.Panel1.Controls.Add(Me.Label60)
        Me.Panel1.Controls.Add(Me.DATA_ALBUM_AL_ALBUM_CODE)
        Me.Panel1.Controls.Add(Me.Label59)
        Me.Panel1.Controls.Add(Me.DATA_ALBUM_AL_ALBUM_CODE_2)
        Me.Panel1.Controls.Add(Me.Label61)
        Me.Panel1.Controls.Add(Me.txt_ALBUM_AL_IN_UVMEN_CODE)
        Me.Panel1.Controls.Add(Me.Label62)
        Me.Panel1.Controls.Add(Me.txt_ALBUM_AL_IN_MEN_CODE)
        Me.Panel1.Controls.Add(Me.Label63)
        Me.Panel1.Controls.Add(Me.txt_ALBUM_AL_BASE_COL_CODE)
        Me.Panel1.Controls.Add(Me.Label58)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_HYOU)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_HYOU_ID)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_HYOU_COL)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_HYOU_COL_CODE)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_HYOU_TEMP)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_HYOU_TEMP_CODE)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_HYOU_SECOL)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_HYOU_SECOL_CODE)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_BOX)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_BOX_COL)
        Me.Panel1.Controls.Add(Me.Label72)
        Me.Panel1.Controls.Add(Me.txt_txt_DATA_ALBUM_AL_BOX_COL)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_MINI)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_MINI2)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_MINI_COL)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_MINI_COL_CODE)
        Me.Panel1.Controls.Add(Me.Label70)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_BB_STYLE_code)
        Me.Panel1.Controls.Add(Me.Label71)
        Me.Panel1.Controls.Add(Me.txt_DATA_ALBUM_AL_BB_STYLE_NM)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Location = New System.Drawing.Point(480, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(580, 492)
        Me.Panel1.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label54)
        Me.Panel4.Controls.Add(Me.ListBox1)
        Me.Panel4.Controls.Add(Me.ListBox2)
        Me.Panel4.Controls.Add(Me.Label55)
        Me.Panel4.Controls.Add(Me.ListBox6)
        Me.Panel4.Controls.Add(Me.ListBox5)
        Me.Panel4.Controls.Add(Me.TextBox2)
        Me.Panel4.Controls.Add(Me.lstInfo)
        Me.Panel4.Controls.Add(Me.txtLog)
        Me.Panel4.Controls.Add(Me.Button4)
        Me.Panel4.Controls.Add(Me.Button8)
        Me.Panel4.Controls.Add(Me.Button2)
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Location = New System.Drawing.Point(6, 292)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(564, 194)
        Me.Panel4.TabIndex = 108
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(82, 162)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(150, 26)
        Me.Button8.TabIndex = 10
        Me.Button8.Text = "フォトランのお申し込み"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(236, 162)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(78, 26)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "キャンセル"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(318, 162)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 26)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "送信"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.AllowDrop = True
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Items.AddRange(New Object() {"ここにフォルダを", "ドラッグ&ドロップ", "してください。"})
        Me.ListBox1.HorizontalScrollbar = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(64, 4)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(140, 80)
        Me.ListBox1.TabIndex = 1
        '
        'ListBox6
        '
        Me.ListBox6.FormattingEnabled = True
        Me.ListBox6.HorizontalScrollbar = True
        Me.ListBox6.ItemHeight = 12
        Me.ListBox6.Location = New System.Drawing.Point(404, 4)
        Me.ListBox6.Name = "ListBox6"
        Me.ListBox6.Size = New System.Drawing.Size(100, 80)
        Me.ListBox6.TabIndex = 4
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(322, 4)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(78, 20)
        Me.Label55.TabIndex = 3
        Me.Label55.Text = "プロジェクト"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(6, 4)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(54, 20)
        Me.Label54.TabIndex = 0
        Me.Label54.Text = "フォルダ"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(6, 322)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(66, 20)
        Me.Label17.TabIndex = 28
        Me.Label17.Text = "元フォルダ"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.pnlSchooltop)
        Me.TabPage6.Controls.Add(Me.lst_Sclool)
        Me.TabPage6.Controls.Add(Me.pnlSchool_Body)
        Me.TabPage6.Controls.Add(Me.Panel3)
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(1072, 516)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "スクール"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'txt_school_Optioncode
        '
        Me.txt_school_Optioncode.Location = New System.Drawing.Point(126, 34)
        Me.txt_school_Optioncode.Name = "txt_school_Optioncode"
        Me.txt_school_Optioncode.Size = New System.Drawing.Size(56, 19)
        Me.txt_school_Optioncode.TabIndex = 7
        '
        'txt_school_SurfaceCode
        '
        Me.txt_school_SurfaceCode.Location = New System.Drawing.Point(66, 34)
        Me.txt_school_SurfaceCode.Name = "txt_school_SurfaceCode"
        Me.txt_school_SurfaceCode.Size = New System.Drawing.Size(56, 19)
        Me.txt_school_SurfaceCode.TabIndex = 6
        '
        'txt_school_Sizecode
        '
        Me.txt_school_Sizecode.Location = New System.Drawing.Point(6, 34)
        Me.txt_school_Sizecode.Name = "txt_school_Sizecode"
        Me.txt_school_Sizecode.Size = New System.Drawing.Size(56, 19)
        Me.txt_school_Sizecode.TabIndex = 5
        '
        'IdTextBox19
        '
        Me.IdTextBox19.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_school_size_laminate_linkBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.IdTextBox19.Location = New System.Drawing.Point(186, 57)
        Me.IdTextBox19.Name = "IdTextBox19"
        Me.IdTextBox19.Size = New System.Drawing.Size(56, 19)
        Me.IdTextBox19.TabIndex = 25
        '
        'Size_idTextBox5
        '
        Me.Size_idTextBox5.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_school_size_laminate_linkBindingSource, "size_id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.Size_idTextBox5.Location = New System.Drawing.Point(246, 57)
        Me.Size_idTextBox5.Name = "Size_idTextBox5"
        Me.Size_idTextBox5.Size = New System.Drawing.Size(56, 19)
        Me.Size_idTextBox5.TabIndex = 26
        '
        'Laminate_idTextBox1
        '
        Me.Laminate_idTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_school_size_laminate_linkBindingSource, "laminate_id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.Laminate_idTextBox1.Location = New System.Drawing.Point(306, 57)
        Me.Laminate_idTextBox1.Name = "Laminate_idTextBox1"
        Me.Laminate_idTextBox1.Size = New System.Drawing.Size(56, 19)
        Me.Laminate_idTextBox1.TabIndex = 27
        '
        'IdTextBox18
        '
        Me.IdTextBox18.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_school_size_surface_linkBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.IdTextBox18.Location = New System.Drawing.Point(6, 57)
        Me.IdTextBox18.Name = "IdTextBox18"
        Me.IdTextBox18.Size = New System.Drawing.Size(56, 19)
        Me.IdTextBox18.TabIndex = 22
        '
        'Size_idTextBox4
        '
        Me.Size_idTextBox4.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_school_size_surface_linkBindingSource, "size_id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.Size_idTextBox4.Location = New System.Drawing.Point(66, 57)
        Me.Size_idTextBox4.Name = "Size_idTextBox4"
        Me.Size_idTextBox4.Size = New System.Drawing.Size(56, 19)
        Me.Size_idTextBox4.TabIndex = 23
        '
        'Surface_idTextBox2
        '
        Me.Surface_idTextBox2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_school_size_surface_linkBindingSource, "surface_id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.Surface_idTextBox2.Location = New System.Drawing.Point(126, 57)
        Me.Surface_idTextBox2.Name = "Surface_idTextBox2"
        Me.Surface_idTextBox2.Size = New System.Drawing.Size(56, 19)
        Me.Surface_idTextBox2.TabIndex = 24
        '
        'IdTextBox17
        '
        Me.IdTextBox17.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_school_laminateBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.IdTextBox17.Location = New System.Drawing.Point(786, 34)
        Me.IdTextBox17.Name = "IdTextBox17"
        Me.IdTextBox17.Size = New System.Drawing.Size(56, 19)
        Me.IdTextBox17.TabIndex = 18
        '
        'NameTextBox10
        '
        Me.NameTextBox10.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_school_laminateBindingSource, "name", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.NameTextBox10.Location = New System.Drawing.Point(846, 34)
        Me.NameTextBox10.Name = "NameTextBox10"
        Me.NameTextBox10.Size = New System.Drawing.Size(56, 19)
        Me.NameTextBox10.TabIndex = 19
        '
        'CodeTextBox9
        '
        Me.CodeTextBox9.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_school_laminateBindingSource, "code", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CodeTextBox9.Location = New System.Drawing.Point(906, 34)
        Me.CodeTextBox9.Name = "CodeTextBox9"
        Me.CodeTextBox9.Size = New System.Drawing.Size(56, 19)
        Me.CodeTextBox9.TabIndex = 20
        '
        'LabelTextBox
        '
        Me.LabelTextBox.Location = New System.Drawing.Point(966, 34)
        Me.LabelTextBox.Name = "LabelTextBox"
        Me.LabelTextBox.Size = New System.Drawing.Size(56, 19)
        Me.LabelTextBox.TabIndex = 21
        '
        'IdTextBox16
        '
        Me.IdTextBox16.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_school_surfaceBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.IdTextBox16.Location = New System.Drawing.Point(606, 34)
        Me.IdTextBox16.Name = "IdTextBox16"
        Me.IdTextBox16.Size = New System.Drawing.Size(56, 19)
        Me.IdTextBox16.TabIndex = 15
        '
        'NameTextBox9
        '
        Me.NameTextBox9.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_school_surfaceBindingSource, "name", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.NameTextBox9.Location = New System.Drawing.Point(666, 34)
        Me.NameTextBox9.Name = "NameTextBox9"
        Me.NameTextBox9.Size = New System.Drawing.Size(56, 19)
        Me.NameTextBox9.TabIndex = 16
        '
        'CodeTextBox8
        '
        Me.CodeTextBox8.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_school_surfaceBindingSource, "code", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CodeTextBox8.Location = New System.Drawing.Point(726, 34)
        Me.CodeTextBox8.Name = "CodeTextBox8"
        Me.CodeTextBox8.Size = New System.Drawing.Size(56, 19)
        Me.CodeTextBox8.TabIndex = 17
        '
        'IdTextBox15
        '
        Me.IdTextBox15.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_school_sizeBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.IdTextBox15.Location = New System.Drawing.Point(306, 34)
        Me.IdTextBox15.Name = "IdTextBox15"
        Me.IdTextBox15.Size = New System.Drawing.Size(56, 19)
        Me.IdTextBox15.TabIndex = 10
        '
        'List_idTextBox2
        '
        Me.List_idTextBox2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_school_sizeBindingSource, "list_id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.List_idTextBox2.Location = New System.Drawing.Point(366, 34)
        Me.List_idTextBox2.Name = "List_idTextBox2"
        Me.List_idTextBox2.Size = New System.Drawing.Size(56, 19)
        Me.List_idTextBox2.TabIndex = 11
        '
        'NameTextBox8
        '
        Me.NameTextBox8.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_school_sizeBindingSource, "name", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.NameTextBox8.Location = New System.Drawing.Point(426, 34)
        Me.NameTextBox8.Name = "NameTextBox8"
        Me.NameTextBox8.Size = New System.Drawing.Size(56, 19)
        Me.NameTextBox8.TabIndex = 12
        '
        'CodeTextBox7
        '
        Me.CodeTextBox7.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_school_sizeBindingSource, "code", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CodeTextBox7.Location = New System.Drawing.Point(486, 34)
        Me.CodeTextBox7.Name = "CodeTextBox7"
        Me.CodeTextBox7.Size = New System.Drawing.Size(56, 19)
        Me.CodeTextBox7.TabIndex = 13
        '
        'AlertTextBox
        '
        Me.AlertTextBox.Location = New System.Drawing.Point(546, 34)
        Me.AlertTextBox.Name = "AlertTextBox"
        Me.AlertTextBox.Size = New System.Drawing.Size(56, 19)
        Me.AlertTextBox.TabIndex = 14
        '
        'IdTextBox14
        '
        Me.IdTextBox14.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_school_listBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.IdTextBox14.Location = New System.Drawing.Point(186, 34)
        Me.IdTextBox14.Name = "IdTextBox14"
        Me.IdTextBox14.Size = New System.Drawing.Size(56, 19)
        Me.IdTextBox14.TabIndex = 8
        '
        'NameTextBox3
        '
        Me.NameTextBox3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_school_listBindingSource, "name", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.NameTextBox3.Location = New System.Drawing.Point(246, 34)
        Me.NameTextBox3.Name = "NameTextBox3"
        Me.NameTextBox3.Size = New System.Drawing.Size(56, 19)
        Me.NameTextBox3.TabIndex = 9
        '
        'pnlSchool_Body
        '
        Me.pnlSchool_Body.AllowDrop = True
        Me.pnlSchool_Body.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSchool_Body.AutoScroll = True
        Me.pnlSchool_Body.Location = New System.Drawing.Point(310, 70)
        Me.pnlSchool_Body.Name = "pnlSchool_Body"
        Me.pnlSchool_Body.Size = New System.Drawing.Size(750, 290)
        Me.pnlSchool_Body.TabIndex = 2
        '
        'lst_Sclool
        '
        Me.lst_Sclool.AllowDrop = True
        Me.lst_Sclool.FormattingEnabled = True
        Me.lst_Sclool.Items.AddRange(New Object() {"ご注文いただくファイルを、ここにドラッグ＆ドロップしてください"})
        Me.lst_Sclool.HorizontalScrollbar = True
        Me.lst_Sclool.ItemHeight = 12
        Me.lst_Sclool.Location = New System.Drawing.Point(6, 70)
        Me.lst_Sclool.Name = "lst_Sclool"
        Me.lst_Sclool.Size = New System.Drawing.Size(300, 290)
        Me.lst_Sclool.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.chck_schoolThunb)
        Me.Panel3.Controls.Add(Me.btn_school_Memo)
        Me.Panel3.Controls.Add(Me.btn_school_Cancel)
        Me.Panel3.Controls.Add(Me.btn_school_Exit)
        Me.Panel3.Controls.Add(Me.btn_school_Send)
        Me.Panel3.Controls.Add(Me.txt_school_Sizecode)
        Me.Panel3.Controls.Add(Me.txt_school_SurfaceCode)
        Me.Panel3.Controls.Add(Me.txt_school_Optioncode)
        Me.Panel3.Controls.Add(Me.IdTextBox14)
        Me.Panel3.Controls.Add(Me.NameTextBox3)
        Me.Panel3.Controls.Add(Me.IdTextBox15)
        Me.Panel3.Controls.Add(Me.List_idTextBox2)
        Me.Panel3.Controls.Add(Me.NameTextBox8)
        Me.Panel3.Controls.Add(Me.CodeTextBox7)
        Me.Panel3.Controls.Add(Me.AlertTextBox)
        Me.Panel3.Controls.Add(Me.IdTextBox16)
        Me.Panel3.Controls.Add(Me.NameTextBox9)
        Me.Panel3.Controls.Add(Me.CodeTextBox8)
        Me.Panel3.Controls.Add(Me.IdTextBox17)
        Me.Panel3.Controls.Add(Me.NameTextBox10)
        Me.Panel3.Controls.Add(Me.CodeTextBox9)
        Me.Panel3.Controls.Add(Me.LabelTextBox)
        Me.Panel3.Controls.Add(Me.IdTextBox18)
        Me.Panel3.Controls.Add(Me.Size_idTextBox4)
        Me.Panel3.Controls.Add(Me.Surface_idTextBox2)
        Me.Panel3.Controls.Add(Me.IdTextBox19)
        Me.Panel3.Controls.Add(Me.Size_idTextBox5)
        Me.Panel3.Controls.Add(Me.Laminate_idTextBox1)
        Me.Panel3.Location = New System.Drawing.Point(6, 364)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1056, 82)
        Me.Panel3.TabIndex = 3
        '
        'chck_schoolThunb
        '
        Me.chck_schoolThunb.Location = New System.Drawing.Point(6, 4)
        Me.chck_schoolThunb.Name = "chck_schoolThunb"
        Me.chck_schoolThunb.Size = New System.Drawing.Size(120, 20)
        Me.chck_schoolThunb.TabIndex = 0
        Me.chck_schoolThunb.Text = "サムネイルを表示"
        Me.chck_schoolThunb.UseVisualStyleBackColor = True
        '
        'btn_school_Cancel
        '
        Me.btn_school_Cancel.Location = New System.Drawing.Point(206, 4)
        Me.btn_school_Cancel.Name = "btn_school_Cancel"
        Me.btn_school_Cancel.Size = New System.Drawing.Size(78, 26)
        Me.btn_school_Cancel.TabIndex = 2
        Me.btn_school_Cancel.Text = "キャンセル"
        Me.btn_school_Cancel.UseVisualStyleBackColor = True
        '
        'btn_school_Memo
        '
        Me.btn_school_Memo.Location = New System.Drawing.Point(130, 4)
        Me.btn_school_Memo.Name = "btn_school_Memo"
        Me.btn_school_Memo.Size = New System.Drawing.Size(72, 26)
        Me.btn_school_Memo.TabIndex = 1
        Me.btn_school_Memo.Text = "備考"
        Me.btn_school_Memo.UseVisualStyleBackColor = True
        '
        'btn_school_Exit
        '
        Me.btn_school_Exit.Location = New System.Drawing.Point(288, 4)
        Me.btn_school_Exit.Name = "btn_school_Exit"
        Me.btn_school_Exit.Size = New System.Drawing.Size(72, 26)
        Me.btn_school_Exit.TabIndex = 3
        Me.btn_school_Exit.Text = "終了"
        Me.btn_school_Exit.UseVisualStyleBackColor = True
        '
        'btn_school_Send
        '
        Me.btn_school_Send.Location = New System.Drawing.Point(364, 4)
        Me.btn_school_Send.Name = "btn_school_Send"
        Me.btn_school_Send.Size = New System.Drawing.Size(72, 26)
        Me.btn_school_Send.TabIndex = 4
        Me.btn_school_Send.Text = "送信"
        Me.btn_school_Send.UseVisualStyleBackColor = True
        '
        'pnlSchooltop
        '
        Me.pnlSchooltop.Controls.Add(Me.Label22)
        Me.pnlSchooltop.Controls.Add(Me.cmbSchool_ctgry)
        Me.pnlSchooltop.Controls.Add(Me.Label43)
        Me.pnlSchooltop.Controls.Add(Me.cmbSchool_Size)
        Me.pnlSchooltop.Controls.Add(Me.Label45)
        Me.pnlSchooltop.Controls.Add(Me.cmbSchool_srfc)
        Me.pnlSchooltop.Controls.Add(Me.Label44)
        Me.pnlSchooltop.Controls.Add(Me.cmbSchool_Option)
        Me.pnlSchooltop.Controls.Add(Me.Label46)
        Me.pnlSchooltop.Controls.Add(Me.cmbSchool_Qntity)
        Me.pnlSchooltop.Controls.Add(Me.Label47)
        Me.pnlSchooltop.Controls.Add(Me.btnSchool_SetOrder)
        Me.pnlSchooltop.Controls.Add(Me.btnSchool_AnotherSize)
        Me.pnlSchooltop.Location = New System.Drawing.Point(6, 6)
        Me.pnlSchooltop.Name = "pnlSchooltop"
        Me.pnlSchooltop.Size = New System.Drawing.Size(1056, 60)
        Me.pnlSchooltop.TabIndex = 0
        '
        'cmbSchool_ctgry
        '
        Me.cmbSchool_ctgry.DataSource = Me.Tb_school_listBindingSource
        Me.cmbSchool_ctgry.DisplayMember = "name"
        Me.cmbSchool_ctgry.ValueMember = "id"
        Me.cmbSchool_ctgry.FormattingEnabled = True
        Me.cmbSchool_ctgry.Location = New System.Drawing.Point(64, 4)
        Me.cmbSchool_ctgry.Name = "cmbSchool_ctgry"
        Me.cmbSchool_ctgry.Size = New System.Drawing.Size(150, 20)
        Me.cmbSchool_ctgry.TabIndex = 1
        '
        'btnSchool_AnotherSize
        '
        Me.btnSchool_AnotherSize.Location = New System.Drawing.Point(486, 28)
        Me.btnSchool_AnotherSize.Name = "btnSchool_AnotherSize"
        Me.btnSchool_AnotherSize.Size = New System.Drawing.Size(102, 26)
        Me.btnSchool_AnotherSize.TabIndex = 12
        Me.btnSchool_AnotherSize.Text = "別サイズを追加"
        Me.btnSchool_AnotherSize.UseVisualStyleBackColor = True
        '
        'cmbSchool_srfc
        '
        Me.cmbSchool_srfc.FormattingEnabled = True
        Me.cmbSchool_srfc.Location = New System.Drawing.Point(452, 4)
        Me.cmbSchool_srfc.Name = "cmbSchool_srfc"
        Me.cmbSchool_srfc.Size = New System.Drawing.Size(150, 20)
        Me.cmbSchool_srfc.TabIndex = 5
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(6, 4)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(54, 20)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "カテゴリ"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSchool_SetOrder
        '
        Me.btnSchool_SetOrder.Location = New System.Drawing.Point(356, 28)
        Me.btnSchool_SetOrder.Name = "btnSchool_SetOrder"
        Me.btnSchool_SetOrder.Size = New System.Drawing.Size(126, 26)
        Me.btnSchool_SetOrder.TabIndex = 11
        Me.btnSchool_SetOrder.Text = "選択した画像に設定"
        Me.btnSchool_SetOrder.UseVisualStyleBackColor = True
        '
        'cmbSchool_Qntity
        '
        Me.cmbSchool_Qntity.FormattingEnabled = True
        Me.cmbSchool_Qntity.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbSchool_Qntity.Location = New System.Drawing.Point(264, 28)
        Me.cmbSchool_Qntity.Name = "cmbSchool_Qntity"
        Me.cmbSchool_Qntity.Size = New System.Drawing.Size(60, 20)
        Me.cmbSchool_Qntity.TabIndex = 9
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(218, 4)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(42, 20)
        Me.Label43.TabIndex = 2
        Me.Label43.Text = "サイズ"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSchool_Option
        '
        Me.cmbSchool_Option.FormattingEnabled = True
        Me.cmbSchool_Option.Location = New System.Drawing.Point(76, 28)
        Me.cmbSchool_Option.Name = "cmbSchool_Option"
        Me.cmbSchool_Option.Size = New System.Drawing.Size(150, 20)
        Me.cmbSchool_Option.TabIndex = 7
        '
        'cmbSchool_Size
        '
        Me.cmbSchool_Size.FormattingEnabled = True
        Me.cmbSchool_Size.Location = New System.Drawing.Point(264, 4)
        Me.cmbSchool_Size.Name = "cmbSchool_Size"
        Me.cmbSchool_Size.Size = New System.Drawing.Size(150, 20)
        Me.cmbSchool_Size.TabIndex = 3
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(6, 28)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(66, 20)
        Me.Label44.TabIndex = 6
        Me.Label44.Text = "オプション"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(418, 4)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(30, 20)
        Me.Label45.TabIndex = 4
        Me.Label45.Text = "面質"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(230, 28)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(30, 20)
        Me.Label46.TabIndex = 8
        Me.Label46.Text = "数量"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(328, 28)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(24, 20)
        Me.Label47.TabIndex = 10
        Me.Label47.Text = "枚"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TabControl2)
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1072, 516)
        Me.TabPage3.TabIndex = 3
        Me.TabPage3.Text = "リサイズ"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Location = New System.Drawing.Point(4, 4)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(1060, 504)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel_re_main)
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1052, 482)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "リサイズ注文"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel_re_main
        '
        Me.Panel_re_main.Controls.Add(Me.pnlRszBody)
        Me.Panel_re_main.Controls.Add(Me.lstpic)
        Me.Panel_re_main.Controls.Add(Me.pnlRszunder)
        Me.Panel_re_main.Location = New System.Drawing.Point(6, 6)
        Me.Panel_re_main.Name = "Panel_re_main"
        Me.Panel_re_main.Size = New System.Drawing.Size(1032, 435)
        Me.Panel_re_main.TabIndex = 0
        '
        'lstpic
        '
        Me.lstpic.AllowDrop = True
        Me.lstpic.FormattingEnabled = True
        Me.lstpic.Items.AddRange(New Object() {"ご注文いただくフォルダを、ここにドラッグ＆ドロップしてください"})
        Me.lstpic.HorizontalScrollbar = True
        Me.lstpic.ItemHeight = 12
        Me.lstpic.Location = New System.Drawing.Point(6, 62)
        Me.lstpic.Name = "lstpic"
        Me.lstpic.Size = New System.Drawing.Size(1000, 200)
        Me.lstpic.TabIndex = 1
        '
        'pnlRszunder
        '
        Me.pnlRszunder.Controls.Add(Me.chkNonRsz)
        Me.pnlRszunder.Controls.Add(Me.btnRszMemo)
        Me.pnlRszunder.Controls.Add(Me.btnRszCancel)
        Me.pnlRszunder.Controls.Add(Me.btnRszQuit)
        Me.pnlRszunder.Controls.Add(Me.btnRszROnly)
        Me.pnlRszunder.Controls.Add(Me.btnRszSend)
        Me.pnlRszunder.Controls.Add(Me.lblPN2_34)
        Me.pnlRszunder.Controls.Add(Me.txtSizecode)
        Me.pnlRszunder.Controls.Add(Me.txtGoodCode)
        Me.pnlRszunder.Controls.Add(Me.txtOptioncode)
        Me.pnlRszunder.Controls.Add(Me.txtSurfaceCode)
        Me.pnlRszunder.Controls.Add(Me.txtPN2_6)
        Me.pnlRszunder.Controls.Add(Me.txtPN2_7)
        Me.pnlRszunder.Controls.Add(Me.lstPN2_8)
        Me.pnlRszunder.Controls.Add(Me.lblPN2_24)
        Me.pnlRszunder.Controls.Add(Me.IdTextBox6)
        Me.pnlRszunder.Controls.Add(Me.lblPN2_17)
        Me.pnlRszunder.Controls.Add(Me.IdTextBox7)
        Me.pnlRszunder.Controls.Add(Me.NameTextBox4)
        Me.pnlRszunder.Controls.Add(Me.CutTextBox)
        Me.pnlRszunder.Controls.Add(Me.CodeTextBox3)
        Me.pnlRszunder.Controls.Add(Me.lblPN2_18)
        Me.pnlRszunder.Controls.Add(Me.IdTextBox8)
        Me.pnlRszunder.Controls.Add(Me.List_idTextBox1)
        Me.pnlRszunder.Controls.Add(Me.NameTextBox5)
        Me.pnlRszunder.Controls.Add(Me.CodeTextBox4)
        Me.pnlRszunder.Controls.Add(Me.Resize_pixTextBox)
        Me.pnlRszunder.Controls.Add(Me.ComentTextBox)
        Me.pnlRszunder.Controls.Add(Me.lblPN2_20)
        Me.pnlRszunder.Controls.Add(Me.IdTextBox9)
        Me.pnlRszunder.Controls.Add(Me.NameTextBox6)
        Me.pnlRszunder.Controls.Add(Me.CodeTextBox5)
        Me.pnlRszunder.Controls.Add(Me.IdTextBox10)
        Me.pnlRszunder.Controls.Add(Me.Size_idTextBox2)
        Me.pnlRszunder.Controls.Add(Me.Surface_idTextBox1)
        Me.pnlRszunder.Controls.Add(Me.lblPN2_21)
        Me.pnlRszunder.Controls.Add(Me.IdTextBox11)
        Me.pnlRszunder.Controls.Add(Me.Size_idTextBox3)
        Me.pnlRszunder.Controls.Add(Me.Goods_idTextBox)
        Me.pnlRszunder.Controls.Add(Me.IdTextBox12)
        Me.pnlRszunder.Controls.Add(Me.Goods_idTextBox1)
        Me.pnlRszunder.Controls.Add(Me.Goods_option_idTextBox)
        Me.pnlRszunder.Controls.Add(Me.IdTextBox13)
        Me.pnlRszunder.Controls.Add(Me.NameTextBox7)
        Me.pnlRszunder.Controls.Add(Me.Resize_pixTextBox1)
        Me.pnlRszunder.Controls.Add(Me.CodeTextBox6)
        Me.pnlRszunder.Controls.Add(Me.CutTextBox1)
        Me.pnlRszunder.Location = New System.Drawing.Point(6, 266)
        Me.pnlRszunder.Name = "pnlRszunder"
        Me.pnlRszunder.Size = New System.Drawing.Size(1016, 163)
        Me.pnlRszunder.TabIndex = 2
        '
        'btnRszROnly
        '
        Me.btnRszROnly.Location = New System.Drawing.Point(388, 4)
        Me.btnRszROnly.Name = "btnRszROnly"
        Me.btnRszROnly.Size = New System.Drawing.Size(90, 26)
        Me.btnRszROnly.TabIndex = 4
        Me.btnRszROnly.Text = "リサイズのみ"
        Me.btnRszROnly.UseVisualStyleBackColor = True
        '
        'chkNonRsz
        '
        Me.chkNonRsz.Location = New System.Drawing.Point(6, 4)
        Me.chkNonRsz.Name = "chkNonRsz"
        Me.chkNonRsz.Size = New System.Drawing.Size(144, 20)
        Me.chkNonRsz.TabIndex = 0
        Me.chkNonRsz.Text = "リサイズしないで送信"
        Me.chkNonRsz.UseVisualStyleBackColor = True
        '
        'btnRszCancel
        '
        Me.btnRszCancel.Location = New System.Drawing.Point(230, 4)
        Me.btnRszCancel.Name = "btnRszCancel"
        Me.btnRszCancel.Size = New System.Drawing.Size(78, 26)
        Me.btnRszCancel.TabIndex = 2
        Me.btnRszCancel.Text = "キャンセル"
        Me.btnRszCancel.UseVisualStyleBackColor = True
        '
        'btnRszMemo
        '
        Me.btnRszMemo.Location = New System.Drawing.Point(154, 4)
        Me.btnRszMemo.Name = "btnRszMemo"
        Me.btnRszMemo.Size = New System.Drawing.Size(72, 26)
        Me.btnRszMemo.TabIndex = 1
        Me.btnRszMemo.Text = "備考"
        Me.btnRszMemo.UseVisualStyleBackColor = True
        '
        'btnRszQuit
        '
        Me.btnRszQuit.Location = New System.Drawing.Point(312, 4)
        Me.btnRszQuit.Name = "btnRszQuit"
        Me.btnRszQuit.Size = New System.Drawing.Size(72, 26)
        Me.btnRszQuit.TabIndex = 3
        Me.btnRszQuit.Text = "終了"
        Me.btnRszQuit.UseVisualStyleBackColor = True
        '
        'btnRszSend
        '
        Me.btnRszSend.Location = New System.Drawing.Point(482, 4)
        Me.btnRszSend.Name = "btnRszSend"
        Me.btnRszSend.Size = New System.Drawing.Size(72, 26)
        Me.btnRszSend.TabIndex = 5
        Me.btnRszSend.Text = "送信"
        Me.btnRszSend.UseVisualStyleBackColor = True
        '
        'pnlRszBody
        '
        Me.pnlRszBody.Controls.Add(Me.lblPN2_19)
        Me.pnlRszBody.Controls.Add(Me.cmbRszCategory)
        Me.pnlRszBody.Controls.Add(Me.lblPN2_25)
        Me.pnlRszBody.Controls.Add(Me.cmbRszSize)
        Me.pnlRszBody.Controls.Add(Me.lblPN2_26)
        Me.pnlRszBody.Controls.Add(Me.cmbRszSurface)
        Me.pnlRszBody.Controls.Add(Me.lblPN2_27)
        Me.pnlRszBody.Controls.Add(Me.cmbRszOption)
        Me.pnlRszBody.Controls.Add(Me.lblPN2_28)
        Me.pnlRszBody.Controls.Add(Me.cmbRszOption2)
        Me.pnlRszBody.Controls.Add(Me.lblPN2_29)
        Me.pnlRszBody.Controls.Add(Me.cmbRszQuantity)
        Me.pnlRszBody.Controls.Add(Me.lblPN2_30)
        Me.pnlRszBody.Location = New System.Drawing.Point(6, 4)
        Me.pnlRszBody.Name = "pnlRszBody"
        Me.pnlRszBody.Size = New System.Drawing.Size(1016, 54)
        Me.pnlRszBody.TabIndex = 0
        '
        'cmbRszOption2
        '
        Me.cmbRszOption2.FormattingEnabled = True
        Me.cmbRszOption2.Location = New System.Drawing.Point(290, 28)
        Me.cmbRszOption2.Name = "cmbRszOption2"
        Me.cmbRszOption2.Size = New System.Drawing.Size(150, 20)
        Me.cmbRszOption2.TabIndex = 9
        '
        'cmbRszOption
        '
        Me.cmbRszOption.FormattingEnabled = True
        Me.cmbRszOption.Location = New System.Drawing.Point(71, 28)
        Me.cmbRszOption.Name = "cmbRszOption"
        Me.cmbRszOption.Size = New System.Drawing.Size(150, 20)
        Me.cmbRszOption.TabIndex = 7
        '
        'cmbRszSurface
        '
        Me.cmbRszSurface.FormattingEnabled = True
        Me.cmbRszSurface.Location = New System.Drawing.Point(440, 4)
        Me.cmbRszSurface.Name = "cmbRszSurface"
        Me.cmbRszSurface.Size = New System.Drawing.Size(150, 20)
        Me.cmbRszSurface.TabIndex = 5
        '
        'cmbRszSize
        '
        Me.cmbRszSize.FormattingEnabled = True
        Me.cmbRszSize.Location = New System.Drawing.Point(252, 4)
        Me.cmbRszSize.Name = "cmbRszSize"
        Me.cmbRszSize.Size = New System.Drawing.Size(150, 20)
        Me.cmbRszSize.TabIndex = 3
        '
        'cmbRszCategory
        '
        Me.cmbRszCategory.DataSource = Me.Tb_resize_listBindingSource
        Me.cmbRszCategory.DisplayMember = "name"
        Me.cmbRszCategory.ValueMember = "id"
        Me.cmbRszCategory.FormattingEnabled = True
        Me.cmbRszCategory.Location = New System.Drawing.Point(64, 4)
        Me.cmbRszCategory.Name = "cmbRszCategory"
        Me.cmbRszCategory.Size = New System.Drawing.Size(150, 20)
        Me.cmbRszCategory.TabIndex = 1
        '
        'lblPN2_30
        '
        Me.lblPN2_30.Location = New System.Drawing.Point(542, 28)
        Me.lblPN2_30.Name = "lblPN2_30"
        Me.lblPN2_30.Size = New System.Drawing.Size(24, 20)
        Me.lblPN2_30.TabIndex = 12
        Me.lblPN2_30.Text = "枚"
        Me.lblPN2_30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPN2_19
        '
        Me.lblPN2_19.Location = New System.Drawing.Point(6, 4)
        Me.lblPN2_19.Name = "lblPN2_19"
        Me.lblPN2_19.Size = New System.Drawing.Size(54, 20)
        Me.lblPN2_19.TabIndex = 0
        Me.lblPN2_19.Text = "カテゴリ"
        Me.lblPN2_19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPN2_25
        '
        Me.lblPN2_25.Location = New System.Drawing.Point(218, 4)
        Me.lblPN2_25.Name = "lblPN2_25"
        Me.lblPN2_25.Size = New System.Drawing.Size(30, 20)
        Me.lblPN2_25.TabIndex = 2
        Me.lblPN2_25.Text = "品名"
        Me.lblPN2_25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbRszQuantity
        '
        Me.cmbRszQuantity.FormattingEnabled = True
        Me.cmbRszQuantity.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbRszQuantity.Location = New System.Drawing.Point(478, 28)
        Me.cmbRszQuantity.Name = "cmbRszQuantity"
        Me.cmbRszQuantity.Size = New System.Drawing.Size(60, 20)
        Me.cmbRszQuantity.TabIndex = 11
        '
        'lblPN2_26
        '
        Me.lblPN2_26.Location = New System.Drawing.Point(406, 4)
        Me.lblPN2_26.Name = "lblPN2_26"
        Me.lblPN2_26.Size = New System.Drawing.Size(30, 20)
        Me.lblPN2_26.TabIndex = 4
        Me.lblPN2_26.Text = "面質"
        Me.lblPN2_26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPN2_27
        '
        Me.lblPN2_27.Location = New System.Drawing.Point(6, 28)
        Me.lblPN2_27.Name = "lblPN2_27"
        Me.lblPN2_27.Size = New System.Drawing.Size(61, 20)
        Me.lblPN2_27.TabIndex = 6
        Me.lblPN2_27.Text = "メニュー1"
        Me.lblPN2_27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPN2_28
        '
        Me.lblPN2_28.Location = New System.Drawing.Point(225, 28)
        Me.lblPN2_28.Name = "lblPN2_28"
        Me.lblPN2_28.Size = New System.Drawing.Size(61, 20)
        Me.lblPN2_28.TabIndex = 8
        Me.lblPN2_28.Text = "メニュー2"
        Me.lblPN2_28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPN2_29
        '
        Me.lblPN2_29.Location = New System.Drawing.Point(444, 28)
        Me.lblPN2_29.Name = "lblPN2_29"
        Me.lblPN2_29.Size = New System.Drawing.Size(30, 20)
        Me.lblPN2_29.TabIndex = 10
        Me.lblPN2_29.Text = "数量"
        Me.lblPN2_29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.pnlEtcMain)
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1072, 516)
        Me.TabPage2.TabIndex = 4
        Me.TabPage2.Text = "その他"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'pnlEtcBody
        '
        Me.pnlEtcBody.Controls.Add(Me.lstEtcMain)
        Me.pnlEtcBody.Location = New System.Drawing.Point(6, 4)
        Me.pnlEtcBody.Name = "pnlEtcBody"
        Me.pnlEtcBody.Size = New System.Drawing.Size(520, 340)
        Me.pnlEtcBody.TabIndex = 0
        '
        'pnlEtcMain
        '
        Me.pnlEtcMain.Controls.Add(Me.pnlEtcBody)
        Me.pnlEtcMain.Controls.Add(Me.pnlEtcMemo)
        Me.pnlEtcMain.Controls.Add(Me.pnlEtcUnder)
        Me.pnlEtcMain.Location = New System.Drawing.Point(6, 6)
        Me.pnlEtcMain.Name = "pnlEtcMain"
        Me.pnlEtcMain.Size = New System.Drawing.Size(1056, 390)
        Me.pnlEtcMain.TabIndex = 0
        '
        'lstEtcMain
        '
        Me.lstEtcMain.AllowDrop = True
        Me.lstEtcMain.FormattingEnabled = True
        Me.lstEtcMain.Items.AddRange(New Object() {"ご注文いただくフォルダを、ここにドラッグ＆ドロップしてください"})
        Me.lstEtcMain.HorizontalScrollbar = True
        Me.lstEtcMain.ItemHeight = 12
        Me.lstEtcMain.Location = New System.Drawing.Point(6, 4)
        Me.lstEtcMain.Name = "lstEtcMain"
        Me.lstEtcMain.Size = New System.Drawing.Size(506, 330)
        Me.lstEtcMain.TabIndex = 0
        '
        'pnlEtcMemo
        '
        Me.pnlEtcMemo.Controls.Add(Me.lblPN2_31)
        Me.pnlEtcMemo.Controls.Add(Me.txtEtc_Memo)
        Me.pnlEtcMemo.Location = New System.Drawing.Point(530, 4)
        Me.pnlEtcMemo.Name = "pnlEtcMemo"
        Me.pnlEtcMemo.Size = New System.Drawing.Size(514, 334)
        Me.pnlEtcMemo.TabIndex = 1
        '
        'lblPN2_31
        '
        Me.lblPN2_31.Location = New System.Drawing.Point(6, 4)
        Me.lblPN2_31.Name = "lblPN2_31"
        Me.lblPN2_31.Size = New System.Drawing.Size(30, 20)
        Me.lblPN2_31.TabIndex = 0
        Me.lblPN2_31.Text = "備考"
        Me.lblPN2_31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEtc_Memo
        '
        Me.txtEtc_Memo.Multiline = True
        Me.txtEtc_Memo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEtc_Memo.Location = New System.Drawing.Point(6, 28)
        Me.txtEtc_Memo.Name = "txtEtc_Memo"
        Me.txtEtc_Memo.Size = New System.Drawing.Size(480, 300)
        Me.txtEtc_Memo.TabIndex = 1
        '
        'pnlEtcUnder
        '
        Me.pnlEtcUnder.Controls.Add(Me.ETC_CheckBox18)
        Me.pnlEtcUnder.Controls.Add(Me.btnEtcCancel)
        Me.pnlEtcUnder.Controls.Add(Me.btnEtcQuit)
        Me.pnlEtcUnder.Controls.Add(Me.btnEtcSend)
        Me.pnlEtcUnder.Location = New System.Drawing.Point(6, 348)
        Me.pnlEtcUnder.Name = "pnlEtcUnder"
        Me.pnlEtcUnder.Size = New System.Drawing.Size(1040, 36)
        Me.pnlEtcUnder.TabIndex = 2
        '
        'ETC_CheckBox18
        '
        Me.ETC_CheckBox18.Location = New System.Drawing.Point(6, 4)
        Me.ETC_CheckBox18.Name = "ETC_CheckBox18"
        Me.ETC_CheckBox18.Size = New System.Drawing.Size(132, 20)
        Me.ETC_CheckBox18.TabIndex = 0
        Me.ETC_CheckBox18.Text = "送信後に備考を消去"
        Me.ETC_CheckBox18.UseVisualStyleBackColor = True
        '
        'btnEtcCancel
        '
        Me.btnEtcCancel.Location = New System.Drawing.Point(142, 4)
        Me.btnEtcCancel.Name = "btnEtcCancel"
        Me.btnEtcCancel.Size = New System.Drawing.Size(78, 26)
        Me.btnEtcCancel.TabIndex = 1
        Me.btnEtcCancel.Text = "キャンセル"
        Me.btnEtcCancel.UseVisualStyleBackColor = True
        '
        'btnEtcQuit
        '
        Me.btnEtcQuit.Location = New System.Drawing.Point(224, 4)
        Me.btnEtcQuit.Name = "btnEtcQuit"
        Me.btnEtcQuit.Size = New System.Drawing.Size(72, 26)
        Me.btnEtcQuit.TabIndex = 2
        Me.btnEtcQuit.Text = "終了"
        Me.btnEtcQuit.UseVisualStyleBackColor = True
        '
        'btnEtcSend
        '
        Me.btnEtcSend.Location = New System.Drawing.Point(300, 4)
        Me.btnEtcSend.Name = "btnEtcSend"
        Me.btnEtcSend.Size = New System.Drawing.Size(72, 26)
        Me.btnEtcSend.TabIndex = 3
        Me.btnEtcSend.Text = "送信"
        Me.btnEtcSend.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.CSTM_Panel1)
        Me.TabPage7.Controls.Add(Me.GroupBox10)
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(1072, 516)
        Me.TabPage7.TabIndex = 5
        Me.TabPage7.Text = "お客様専用商品"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label56)
        Me.GroupBox10.Controls.Add(Me.CSTM_txtLog)
        Me.GroupBox10.Controls.Add(Me.CSTM_TextBox2)
        Me.GroupBox10.Controls.Add(Me.CSTM_ListBox2)
        Me.GroupBox10.Controls.Add(Me.CSTM_ListBox3)
        Me.GroupBox10.Controls.Add(Me.CSTM_ListBox4)
        Me.GroupBox10.Controls.Add(Me.CSTM_ListBox5)
        Me.GroupBox10.Controls.Add(Me.CSTM_ListBox7)
        Me.GroupBox10.Controls.Add(Me.CSTM_lstFix)
        Me.GroupBox10.Controls.Add(Me.CSTM_lstAuth)
        Me.GroupBox10.Controls.Add(Me.CSTM_FileListBox2)
        Me.GroupBox10.Controls.Add(Me.CSTM_TextBox3)
        Me.GroupBox10.Controls.Add(Me.CSTM_IdTextBox)
        Me.GroupBox10.Controls.Add(Me.CSTM_CodeTextBox)
        Me.GroupBox10.Controls.Add(Me.CSTM_SizeTextBox)
        Me.GroupBox10.Controls.Add(Me.CSTM_Code_sampleTextBox)
        Me.GroupBox10.Controls.Add(Me.CSTM_Code_increaseTextBox)
        Me.GroupBox10.Controls.Add(Me.CSTM_Code_increaseTextBox1)
        Me.GroupBox10.Controls.Add(Me.CSTM_TextBox5)
        Me.GroupBox10.Controls.Add(Me.CSTM_TextBox6)
        Me.GroupBox10.Controls.Add(Me.CSTM_IdTextBox2)
        Me.GroupBox10.Controls.Add(Me.CSTM_NameTextBox2)
        Me.GroupBox10.Controls.Add(Me.CSTM_CodeTextBox2)
        Me.GroupBox10.Controls.Add(Me.CSTM_IdTextBox1)
        Me.GroupBox10.Controls.Add(Me.CSTM_NameTextBox1)
        Me.GroupBox10.Controls.Add(Me.CSTM_CodeTextBox1)
        Me.GroupBox10.Controls.Add(Me.CSTM_Code_sampleTextBox1)
        Me.GroupBox10.Controls.Add(Me.CSTM_txtminioption)
        Me.GroupBox10.Controls.Add(Me.CSTM_txtminioptionSumple)
        Me.GroupBox10.Controls.Add(Me.CSTM_TextBox12)
        Me.GroupBox10.Controls.Add(Me.Tb_optionDataGridView)
        Me.GroupBox10.Controls.Add(Me.Tb_minibook_option_linkDataGridView)
        Me.GroupBox10.Controls.Add(Me.Tb_cstm_page_linkDataGridView)
        Me.GroupBox10.Controls.Add(Me.Tb_cstm_option_linkDataGridView)
        Me.GroupBox10.Controls.Add(Me.Tb_cstm_minibook_linkDataGridView)
        Me.GroupBox10.Location = New System.Drawing.Point(550, 6)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(510, 385)
        Me.GroupBox10.TabIndex = 1
        Me.GroupBox10.Text = "送信情報"
        '
        'CSTM_CheckBox18
        '
        Me.CSTM_CheckBox18.Location = New System.Drawing.Point(94, 18)
        Me.CSTM_CheckBox18.Name = "CSTM_CheckBox18"
        Me.CSTM_CheckBox18.Size = New System.Drawing.Size(146, 20)
        Me.CSTM_CheckBox18.TabIndex = 1
        Me.CSTM_CheckBox18.Text = "光沢表紙(メタリック)"
        Me.CSTM_CheckBox18.UseVisualStyleBackColor = True
        '
        'TextBox12
        '
        Me.TextBox12.Multiline = True
        Me.TextBox12.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox12.Location = New System.Drawing.Point(40, 358)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(200, 44)
        Me.TextBox12.TabIndex = 18
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(6, 18)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(30, 20)
        Me.Label56.TabIndex = 0
        Me.Label56.Text = "ログ"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.CSTM_CheckBox2)
        Me.GroupBox12.Controls.Add(Me.CSTM_CheckBox18)
        Me.GroupBox12.Controls.Add(Me.CSTM_CheckBox19)
        Me.GroupBox12.Controls.Add(Me.CSTM_CheckBox12)
        Me.GroupBox12.Controls.Add(Me.CSTM_Label27)
        Me.GroupBox12.Controls.Add(Me.CSTM_ComboBox18)
        Me.GroupBox12.Location = New System.Drawing.Point(6, 52)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(520, 68)
        Me.GroupBox12.TabIndex = 7
        Me.GroupBox12.Text = "オプション"
        '
        'CSTM_CheckBox19
        '
        Me.CSTM_CheckBox19.Location = New System.Drawing.Point(244, 18)
        Me.CSTM_CheckBox19.Name = "CSTM_CheckBox19"
        Me.CSTM_CheckBox19.Size = New System.Drawing.Size(84, 20)
        Me.CSTM_CheckBox19.TabIndex = 2
        Me.CSTM_CheckBox19.Text = "電子ブック"
        Me.CSTM_CheckBox19.UseVisualStyleBackColor = True
        '
        'CSTM_TextBox3
        '
        Me.CSTM_TextBox3.Location = New System.Drawing.Point(6, 110)
        Me.CSTM_TextBox3.Name = "CSTM_TextBox3"
        Me.CSTM_TextBox3.Size = New System.Drawing.Size(56, 19)
        Me.CSTM_TextBox3.TabIndex = 11
        '
        'CSTM_Code_sampleTextBox
        '
        Me.CSTM_Code_sampleTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_cstmBindingSource, "code_sample", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CSTM_Code_sampleTextBox.Location = New System.Drawing.Point(300, 110)
        Me.CSTM_Code_sampleTextBox.Name = "CSTM_Code_sampleTextBox"
        Me.CSTM_Code_sampleTextBox.Size = New System.Drawing.Size(56, 19)
        Me.CSTM_Code_sampleTextBox.TabIndex = 15
        '
        'CSTM_Code_increaseTextBox1
        '
        Me.CSTM_Code_increaseTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_minibookBindingSource, "code_increase", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CSTM_Code_increaseTextBox1.Location = New System.Drawing.Point(420, 110)
        Me.CSTM_Code_increaseTextBox1.Name = "CSTM_Code_increaseTextBox1"
        Me.CSTM_Code_increaseTextBox1.Size = New System.Drawing.Size(56, 19)
        Me.CSTM_Code_increaseTextBox1.TabIndex = 17
        '
        'CSTM_CodeTextBox
        '
        Me.CSTM_CodeTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_cstmBindingSource, "code", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CSTM_CodeTextBox.Location = New System.Drawing.Point(126, 110)
        Me.CSTM_CodeTextBox.Name = "CSTM_CodeTextBox"
        Me.CSTM_CodeTextBox.Size = New System.Drawing.Size(56, 19)
        Me.CSTM_CodeTextBox.TabIndex = 13
        '
        'CSTM_txtLog
        '
        Me.CSTM_txtLog.Multiline = True
        Me.CSTM_txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.CSTM_txtLog.Location = New System.Drawing.Point(40, 18)
        Me.CSTM_txtLog.Name = "CSTM_txtLog"
        Me.CSTM_txtLog.Size = New System.Drawing.Size(200, 44)
        Me.CSTM_txtLog.TabIndex = 1
        '
        'CSTM_FileListBox2
        '
        Me.CSTM_FileListBox2.Location = New System.Drawing.Point(426, 66)
        Me.CSTM_FileListBox2.Name = "CSTM_FileListBox2"
        Me.CSTM_FileListBox2.Size = New System.Drawing.Size(56, 40)
        Me.CSTM_FileListBox2.TabIndex = 10
        '
        'CSTM_TextBox12
        '
        Me.CSTM_TextBox12.Location = New System.Drawing.Point(186, 156)
        Me.CSTM_TextBox12.Name = "CSTM_TextBox12"
        Me.CSTM_TextBox12.Size = New System.Drawing.Size(56, 19)
        Me.CSTM_TextBox12.TabIndex = 29
        '
        'CSTM_ListBox4
        '
        Me.CSTM_ListBox4.FormattingEnabled = True
        Me.CSTM_ListBox4.HorizontalScrollbar = True
        Me.CSTM_ListBox4.ItemHeight = 12
        Me.CSTM_ListBox4.Location = New System.Drawing.Point(126, 66)
        Me.CSTM_ListBox4.Name = "CSTM_ListBox4"
        Me.CSTM_ListBox4.Size = New System.Drawing.Size(56, 40)
        Me.CSTM_ListBox4.TabIndex = 5
        '
        'CSTM_ListBox3
        '
        Me.CSTM_ListBox3.FormattingEnabled = True
        Me.CSTM_ListBox3.HorizontalScrollbar = True
        Me.CSTM_ListBox3.ItemHeight = 12
        Me.CSTM_ListBox3.Location = New System.Drawing.Point(66, 66)
        Me.CSTM_ListBox3.Name = "CSTM_ListBox3"
        Me.CSTM_ListBox3.Size = New System.Drawing.Size(56, 40)
        Me.CSTM_ListBox3.TabIndex = 4
        '
        'CSTM_ListBox5
        '
        Me.CSTM_ListBox5.FormattingEnabled = True
        Me.CSTM_ListBox5.HorizontalScrollbar = True
        Me.CSTM_ListBox5.ItemHeight = 12
        Me.CSTM_ListBox5.Location = New System.Drawing.Point(186, 66)
        Me.CSTM_ListBox5.Name = "CSTM_ListBox5"
        Me.CSTM_ListBox5.Size = New System.Drawing.Size(56, 40)
        Me.CSTM_ListBox5.TabIndex = 6
        '
        'CSTM_ListBox2
        '
        Me.CSTM_ListBox2.FormattingEnabled = True
        Me.CSTM_ListBox2.HorizontalScrollbar = True
        Me.CSTM_ListBox2.ItemHeight = 12
        Me.CSTM_ListBox2.Location = New System.Drawing.Point(6, 66)
        Me.CSTM_ListBox2.Name = "CSTM_ListBox2"
        Me.CSTM_ListBox2.Size = New System.Drawing.Size(56, 40)
        Me.CSTM_ListBox2.TabIndex = 3
        '
        'CSTM_DirListBox1
        '
        Me.CSTM_DirListBox1.Location = New System.Drawing.Point(130, 294)
        Me.CSTM_DirListBox1.Name = "CSTM_DirListBox1"
        Me.CSTM_DirListBox1.Size = New System.Drawing.Size(170, 60)
        Me.CSTM_DirListBox1.TabIndex = 15
        '
        'CSTM_DriveListBox1
        '
        Me.CSTM_DriveListBox1.Location = New System.Drawing.Point(6, 294)
        Me.CSTM_DriveListBox1.Name = "CSTM_DriveListBox1"
        Me.CSTM_DriveListBox1.Size = New System.Drawing.Size(120, 20)
        Me.CSTM_DriveListBox1.TabIndex = 14
        '
        'CSTM_FileListBox1
        '
        Me.CSTM_FileListBox1.Location = New System.Drawing.Point(304, 294)
        Me.CSTM_FileListBox1.Name = "CSTM_FileListBox1"
        Me.CSTM_FileListBox1.Size = New System.Drawing.Size(170, 60)
        Me.CSTM_FileListBox1.TabIndex = 16
        '
        'CSTM_lstFix
        '
        Me.CSTM_lstFix.FormattingEnabled = True
        Me.CSTM_lstFix.HorizontalScrollbar = True
        Me.CSTM_lstFix.ItemHeight = 12
        Me.CSTM_lstFix.Location = New System.Drawing.Point(306, 66)
        Me.CSTM_lstFix.Name = "CSTM_lstFix"
        Me.CSTM_lstFix.Size = New System.Drawing.Size(56, 40)
        Me.CSTM_lstFix.TabIndex = 8
        '
        'CSTM_CheckBox2
        '
        Me.CSTM_CheckBox2.Location = New System.Drawing.Point(6, 18)
        Me.CSTM_CheckBox2.Name = "CSTM_CheckBox2"
        Me.CSTM_CheckBox2.Size = New System.Drawing.Size(84, 20)
        Me.CSTM_CheckBox2.TabIndex = 0
        Me.CSTM_CheckBox2.Text = "オプション"
        Me.CSTM_CheckBox2.UseVisualStyleBackColor = True
        '
        'CSTM_IdTextBox2
        '
        Me.CSTM_IdTextBox2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_pageBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CSTM_IdTextBox2.Location = New System.Drawing.Point(126, 133)
        Me.CSTM_IdTextBox2.Name = "CSTM_IdTextBox2"
        Me.CSTM_IdTextBox2.Size = New System.Drawing.Size(56, 19)
        Me.CSTM_IdTextBox2.TabIndex = 20
        '
        'CSTM_NameTextBox2
        '
        Me.CSTM_NameTextBox2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_pageBindingSource, "name", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CSTM_NameTextBox2.Location = New System.Drawing.Point(186, 133)
        Me.CSTM_NameTextBox2.Name = "CSTM_NameTextBox2"
        Me.CSTM_NameTextBox2.Size = New System.Drawing.Size(56, 19)
        Me.CSTM_NameTextBox2.TabIndex = 21
        '
        'CSTM_CodeTextBox2
        '
        Me.CSTM_CodeTextBox2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_pageBindingSource, "code", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CSTM_CodeTextBox2.Location = New System.Drawing.Point(246, 133)
        Me.CSTM_CodeTextBox2.Name = "CSTM_CodeTextBox2"
        Me.CSTM_CodeTextBox2.Size = New System.Drawing.Size(56, 19)
        Me.CSTM_CodeTextBox2.TabIndex = 22
        '
        'CSTM_txtminioptionSumple
        '
        Me.CSTM_txtminioptionSumple.Location = New System.Drawing.Point(126, 156)
        Me.CSTM_txtminioptionSumple.Name = "CSTM_txtminioptionSumple"
        Me.CSTM_txtminioptionSumple.Size = New System.Drawing.Size(56, 19)
        Me.CSTM_txtminioptionSumple.TabIndex = 28
        '
        'CSTM_txtminioption
        '
        Me.CSTM_txtminioption.Location = New System.Drawing.Point(66, 156)
        Me.CSTM_txtminioption.Name = "CSTM_txtminioption"
        Me.CSTM_txtminioption.Size = New System.Drawing.Size(56, 19)
        Me.CSTM_txtminioption.TabIndex = 27
        '
        'CSTM_TextBox6
        '
        Me.CSTM_TextBox6.Location = New System.Drawing.Point(66, 133)
        Me.CSTM_TextBox6.Name = "CSTM_TextBox6"
        Me.CSTM_TextBox6.Size = New System.Drawing.Size(56, 19)
        Me.CSTM_TextBox6.TabIndex = 19
        '
        'CSTM_TextBox5
        '
        Me.CSTM_TextBox5.Location = New System.Drawing.Point(6, 133)
        Me.CSTM_TextBox5.Name = "CSTM_TextBox5"
        Me.CSTM_TextBox5.Size = New System.Drawing.Size(56, 19)
        Me.CSTM_TextBox5.TabIndex = 18
        '
        'Tb_optionDataGridView
        '
        Me.Tb_optionDataGridView.AutoGenerateColumns = False
        Me.Tb_optionDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Tb_optionDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16})
        Me.Tb_optionDataGridView.DataSource = Me.Tb_optionBindingSource
        Me.Tb_optionDataGridView.Location = New System.Drawing.Point(6, 179)
        Me.Tb_optionDataGridView.Name = "Tb_optionDataGridView"
        Me.Tb_optionDataGridView.Size = New System.Drawing.Size(230, 64)
        Me.Tb_optionDataGridView.TabIndex = 30
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "id"
        Me.DataGridViewTextBoxColumn13.HeaderText = "id"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "name"
        Me.DataGridViewTextBoxColumn14.HeaderText = "name"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "code"
        Me.DataGridViewTextBoxColumn15.HeaderText = "code"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "code_sample"
        Me.DataGridViewTextBoxColumn16.HeaderText = "code_sample"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        '
        'Tb_minibook_option_linkDataGridView
        '
        Me.Tb_minibook_option_linkDataGridView.AutoGenerateColumns = False
        Me.Tb_minibook_option_linkDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Tb_minibook_option_linkDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12})
        Me.Tb_minibook_option_linkDataGridView.DataSource = Me.Tb_minibook_option_linkBindingSource
        Me.Tb_minibook_option_linkDataGridView.Location = New System.Drawing.Point(240, 179)
        Me.Tb_minibook_option_linkDataGridView.Name = "Tb_minibook_option_linkDataGridView"
        Me.Tb_minibook_option_linkDataGridView.Size = New System.Drawing.Size(230, 64)
        Me.Tb_minibook_option_linkDataGridView.TabIndex = 31
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "id"
        Me.DataGridViewTextBoxColumn10.HeaderText = "id"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "minibook_id"
        Me.DataGridViewTextBoxColumn11.HeaderText = "minibook_id"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "option_id"
        Me.DataGridViewTextBoxColumn12.HeaderText = "option_id"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'Tb_cstm_page_linkDataGridView
        '
        Me.Tb_cstm_page_linkDataGridView.AutoGenerateColumns = False
        Me.Tb_cstm_page_linkDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Tb_cstm_page_linkDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9})
        Me.Tb_cstm_page_linkDataGridView.DataSource = Me.Tb_cstm_page_linkBindingSource
        Me.Tb_cstm_page_linkDataGridView.Location = New System.Drawing.Point(6, 247)
        Me.Tb_cstm_page_linkDataGridView.Name = "Tb_cstm_page_linkDataGridView"
        Me.Tb_cstm_page_linkDataGridView.Size = New System.Drawing.Size(230, 64)
        Me.Tb_cstm_page_linkDataGridView.TabIndex = 32
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "id"
        Me.DataGridViewTextBoxColumn7.HeaderText = "id"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "cstm_id"
        Me.DataGridViewTextBoxColumn8.HeaderText = "cstm_id"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "page_id"
        Me.DataGridViewTextBoxColumn9.HeaderText = "page_id"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'Tb_cstm_option_linkDataGridView
        '
        Me.Tb_cstm_option_linkDataGridView.AutoGenerateColumns = False
        Me.Tb_cstm_option_linkDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Tb_cstm_option_linkDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        Me.Tb_cstm_option_linkDataGridView.DataSource = Me.Tb_cstm_option_linkBindingSource
        Me.Tb_cstm_option_linkDataGridView.Location = New System.Drawing.Point(240, 247)
        Me.Tb_cstm_option_linkDataGridView.Name = "Tb_cstm_option_linkDataGridView"
        Me.Tb_cstm_option_linkDataGridView.Size = New System.Drawing.Size(230, 64)
        Me.Tb_cstm_option_linkDataGridView.TabIndex = 33
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "id"
        Me.DataGridViewTextBoxColumn4.HeaderText = "id"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "cstm_id"
        Me.DataGridViewTextBoxColumn5.HeaderText = "cstm_id"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "option_id"
        Me.DataGridViewTextBoxColumn6.HeaderText = "option_id"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'Tb_cstm_minibook_linkDataGridView
        '
        Me.Tb_cstm_minibook_linkDataGridView.AutoGenerateColumns = False
        Me.Tb_cstm_minibook_linkDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Tb_cstm_minibook_linkDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        Me.Tb_cstm_minibook_linkDataGridView.DataSource = Me.Tb_cstm_minibook_linkBindingSource
        Me.Tb_cstm_minibook_linkDataGridView.Location = New System.Drawing.Point(6, 315)
        Me.Tb_cstm_minibook_linkDataGridView.Name = "Tb_cstm_minibook_linkDataGridView"
        Me.Tb_cstm_minibook_linkDataGridView.Size = New System.Drawing.Size(230, 64)
        Me.Tb_cstm_minibook_linkDataGridView.TabIndex = 34
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "id"
        Me.DataGridViewTextBoxColumn1.HeaderText = "id"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "cstm_id"
        Me.DataGridViewTextBoxColumn2.HeaderText = "cstm_id"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "minibook_id"
        Me.DataGridViewTextBoxColumn3.HeaderText = "minibook_id"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'CSTM_IdTextBox1
        '
        Me.CSTM_IdTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_minibookBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CSTM_IdTextBox1.Location = New System.Drawing.Point(306, 133)
        Me.CSTM_IdTextBox1.Name = "CSTM_IdTextBox1"
        Me.CSTM_IdTextBox1.Size = New System.Drawing.Size(56, 19)
        Me.CSTM_IdTextBox1.TabIndex = 23
        '
        'CSTM_NameTextBox1
        '
        Me.CSTM_NameTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_minibookBindingSource, "name", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CSTM_NameTextBox1.Location = New System.Drawing.Point(366, 133)
        Me.CSTM_NameTextBox1.Name = "CSTM_NameTextBox1"
        Me.CSTM_NameTextBox1.Size = New System.Drawing.Size(56, 19)
        Me.CSTM_NameTextBox1.TabIndex = 24
        '
        'CSTM_CodeTextBox1
        '
        Me.CSTM_CodeTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_minibookBindingSource, "code", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CSTM_CodeTextBox1.Location = New System.Drawing.Point(426, 133)
        Me.CSTM_CodeTextBox1.Name = "CSTM_CodeTextBox1"
        Me.CSTM_CodeTextBox1.Size = New System.Drawing.Size(56, 19)
        Me.CSTM_CodeTextBox1.TabIndex = 25
        '
        'CSTM_Code_sampleTextBox1
        '
        Me.CSTM_Code_sampleTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_minibookBindingSource, "code_sample", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CSTM_Code_sampleTextBox1.Location = New System.Drawing.Point(6, 156)
        Me.CSTM_Code_sampleTextBox1.Name = "CSTM_Code_sampleTextBox1"
        Me.CSTM_Code_sampleTextBox1.Size = New System.Drawing.Size(56, 19)
        Me.CSTM_Code_sampleTextBox1.TabIndex = 26
        '
        'CSTM_IdTextBox
        '
        Me.CSTM_IdTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_cstmBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CSTM_IdTextBox.Location = New System.Drawing.Point(66, 110)
        Me.CSTM_IdTextBox.Name = "CSTM_IdTextBox"
        Me.CSTM_IdTextBox.Size = New System.Drawing.Size(56, 19)
        Me.CSTM_IdTextBox.TabIndex = 12
        '
        'CSTM_SizeTextBox
        '
        Me.CSTM_SizeTextBox.Location = New System.Drawing.Point(186, 110)
        Me.CSTM_SizeTextBox.Name = "CSTM_SizeTextBox"
        Me.CSTM_SizeTextBox.Size = New System.Drawing.Size(110, 19)
        Me.CSTM_SizeTextBox.TabIndex = 14
        '
        'CSTM_Code_increaseTextBox
        '
        Me.CSTM_Code_increaseTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_cstmBindingSource, "code_increase", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CSTM_Code_increaseTextBox.Location = New System.Drawing.Point(360, 110)
        Me.CSTM_Code_increaseTextBox.Name = "CSTM_Code_increaseTextBox"
        Me.CSTM_Code_increaseTextBox.Size = New System.Drawing.Size(56, 19)
        Me.CSTM_Code_increaseTextBox.TabIndex = 16
        '
        'CSTM_TextBox1
        '
        Me.CSTM_TextBox1.Location = New System.Drawing.Point(64, 196)
        Me.CSTM_TextBox1.Name = "CSTM_TextBox1"
        Me.CSTM_TextBox1.Size = New System.Drawing.Size(400, 19)
        Me.CSTM_TextBox1.TabIndex = 10
        '
        'CSTM_lstAuth
        '
        Me.CSTM_lstAuth.FormattingEnabled = True
        Me.CSTM_lstAuth.HorizontalScrollbar = True
        Me.CSTM_lstAuth.ItemHeight = 12
        Me.CSTM_lstAuth.Location = New System.Drawing.Point(366, 66)
        Me.CSTM_lstAuth.Name = "CSTM_lstAuth"
        Me.CSTM_lstAuth.Size = New System.Drawing.Size(56, 40)
        Me.CSTM_lstAuth.TabIndex = 9
        '
        'CSTM_Tb_albmNameComboBox
        '
        Me.CSTM_Tb_albmNameComboBox.FormattingEnabled = True
        Me.CSTM_Tb_albmNameComboBox.Location = New System.Drawing.Point(52, 4)
        Me.CSTM_Tb_albmNameComboBox.Name = "CSTM_Tb_albmNameComboBox"
        Me.CSTM_Tb_albmNameComboBox.Size = New System.Drawing.Size(250, 20)
        Me.CSTM_Tb_albmNameComboBox.TabIndex = 1
        '
        'CSTM_TextBox4
        '
        Me.CSTM_TextBox4.Location = New System.Drawing.Point(104, 42)
        Me.CSTM_TextBox4.Name = "CSTM_TextBox4"
        Me.CSTM_TextBox4.Size = New System.Drawing.Size(50, 19)
        Me.CSTM_TextBox4.TabIndex = 5
        '
        'CSTM_TextBox8
        '
        Me.CSTM_TextBox8.Location = New System.Drawing.Point(304, 28)
        Me.CSTM_TextBox8.Name = "CSTM_TextBox8"
        Me.CSTM_TextBox8.Size = New System.Drawing.Size(50, 19)
        Me.CSTM_TextBox8.TabIndex = 6
        '
        'CSTM_ComboBox23
        '
        Me.CSTM_ComboBox23.FormattingEnabled = True
        Me.CSTM_ComboBox23.Location = New System.Drawing.Point(52, 28)
        Me.CSTM_ComboBox23.Name = "CSTM_ComboBox23"
        Me.CSTM_ComboBox23.Size = New System.Drawing.Size(150, 20)
        Me.CSTM_ComboBox23.TabIndex = 3
        '
        'CSTM_ListBox7
        '
        Me.CSTM_ListBox7.FormattingEnabled = True
        Me.CSTM_ListBox7.HorizontalScrollbar = True
        Me.CSTM_ListBox7.ItemHeight = 12
        Me.CSTM_ListBox7.Location = New System.Drawing.Point(246, 66)
        Me.CSTM_ListBox7.Name = "CSTM_ListBox7"
        Me.CSTM_ListBox7.Size = New System.Drawing.Size(56, 40)
        Me.CSTM_ListBox7.TabIndex = 7
        '
        'CSTM_CheckBox12
        '
        Me.CSTM_CheckBox12.Location = New System.Drawing.Point(6, 42)
        Me.CSTM_CheckBox12.Name = "CSTM_CheckBox12"
        Me.CSTM_CheckBox12.Size = New System.Drawing.Size(48, 20)
        Me.CSTM_CheckBox12.TabIndex = 3
        Me.CSTM_CheckBox12.Text = "見本"
        Me.CSTM_CheckBox12.UseVisualStyleBackColor = True
        '
        'CSTM_ComboBox18
        '
        Me.CSTM_ComboBox18.FormattingEnabled = True
        Me.CSTM_ComboBox18.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.CSTM_ComboBox18.Text = "0"
        Me.CSTM_ComboBox18.Location = New System.Drawing.Point(116, 42)
        Me.CSTM_ComboBox18.Name = "CSTM_ComboBox18"
        Me.CSTM_ComboBox18.Size = New System.Drawing.Size(60, 20)
        Me.CSTM_ComboBox18.TabIndex = 5
        '
        'CSTM_Label17
        '
        Me.CSTM_Label17.Location = New System.Drawing.Point(6, 28)
        Me.CSTM_Label17.Name = "CSTM_Label17"
        Me.CSTM_Label17.Size = New System.Drawing.Size(42, 20)
        Me.CSTM_Label17.TabIndex = 2
        Me.CSTM_Label17.Text = "ページ"
        Me.CSTM_Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CSTM_Label27
        '
        Me.CSTM_Label27.Location = New System.Drawing.Point(58, 42)
        Me.CSTM_Label27.Name = "CSTM_Label27"
        Me.CSTM_Label27.Size = New System.Drawing.Size(54, 20)
        Me.CSTM_Label27.TabIndex = 4
        Me.CSTM_Label27.Text = "見本数量"
        Me.CSTM_Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CSTM_ComboBox4
        '
        Me.CSTM_ComboBox4.FormattingEnabled = True
        Me.CSTM_ComboBox4.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.CSTM_ComboBox4.Text = "0"
        Me.CSTM_ComboBox4.Location = New System.Drawing.Point(240, 28)
        Me.CSTM_ComboBox4.Name = "CSTM_ComboBox4"
        Me.CSTM_ComboBox4.Size = New System.Drawing.Size(60, 20)
        Me.CSTM_ComboBox4.TabIndex = 5
        '
        'CSTM_GroupBox4
        '
        Me.CSTM_GroupBox4.Controls.Add(Me.CSTM_Label44)
        Me.CSTM_GroupBox4.Controls.Add(Me.CSTM_ComboBox1)
        Me.CSTM_GroupBox4.Controls.Add(Me.CSTM_CheckBox1)
        Me.CSTM_GroupBox4.Controls.Add(Me.CSTM_Label45)
        Me.CSTM_GroupBox4.Controls.Add(Me.CSTM_ComboBox5)
        Me.CSTM_GroupBox4.Controls.Add(Me.CSTM_TextBox4)
        Me.CSTM_GroupBox4.Controls.Add(Me.CSTM_CheckBox13)
        Me.CSTM_GroupBox4.Controls.Add(Me.CSTM_ComboBox19)
        Me.CSTM_GroupBox4.Location = New System.Drawing.Point(6, 124)
        Me.CSTM_GroupBox4.Name = "CSTM_GroupBox4"
        Me.CSTM_GroupBox4.Size = New System.Drawing.Size(520, 68)
        Me.CSTM_GroupBox4.TabIndex = 8
        Me.CSTM_GroupBox4.Text = "ミニブック"
        '
        'CSTM_CheckBox13
        '
        Me.CSTM_CheckBox13.Location = New System.Drawing.Point(158, 42)
        Me.CSTM_CheckBox13.Name = "CSTM_CheckBox13"
        Me.CSTM_CheckBox13.Size = New System.Drawing.Size(48, 20)
        Me.CSTM_CheckBox13.TabIndex = 6
        Me.CSTM_CheckBox13.Text = "見本"
        Me.CSTM_CheckBox13.UseVisualStyleBackColor = True
        '
        'CSTM_ComboBox19
        '
        Me.CSTM_ComboBox19.FormattingEnabled = True
        Me.CSTM_ComboBox19.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.CSTM_ComboBox19.Text = "0"
        Me.CSTM_ComboBox19.Location = New System.Drawing.Point(210, 42)
        Me.CSTM_ComboBox19.Name = "CSTM_ComboBox19"
        Me.CSTM_ComboBox19.Size = New System.Drawing.Size(60, 20)
        Me.CSTM_ComboBox19.TabIndex = 7
        '
        'CSTM_ComboBox1
        '
        Me.CSTM_ComboBox1.FormattingEnabled = True
        Me.CSTM_ComboBox1.Location = New System.Drawing.Point(76, 18)
        Me.CSTM_ComboBox1.Name = "CSTM_ComboBox1"
        Me.CSTM_ComboBox1.Size = New System.Drawing.Size(180, 20)
        Me.CSTM_ComboBox1.TabIndex = 1
        '
        'CSTM_CheckBox1
        '
        Me.CSTM_CheckBox1.Location = New System.Drawing.Point(260, 18)
        Me.CSTM_CheckBox1.Name = "CSTM_CheckBox1"
        Me.CSTM_CheckBox1.Size = New System.Drawing.Size(108, 20)
        Me.CSTM_CheckBox1.TabIndex = 2
        Me.CSTM_CheckBox1.Text = "表紙オプション"
        Me.CSTM_CheckBox1.UseVisualStyleBackColor = True
        '
        'CSTM_Label44
        '
        Me.CSTM_Label44.Location = New System.Drawing.Point(6, 18)
        Me.CSTM_Label44.Name = "CSTM_Label44"
        Me.CSTM_Label44.Size = New System.Drawing.Size(66, 20)
        Me.CSTM_Label44.TabIndex = 0
        Me.CSTM_Label44.Text = "ミニブック"
        Me.CSTM_Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CSTM_Label45
        '
        Me.CSTM_Label45.Location = New System.Drawing.Point(6, 42)
        Me.CSTM_Label45.Name = "CSTM_Label45"
        Me.CSTM_Label45.Size = New System.Drawing.Size(30, 20)
        Me.CSTM_Label45.TabIndex = 3
        Me.CSTM_Label45.Text = "数量"
        Me.CSTM_Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CSTM_ComboBox5
        '
        Me.CSTM_ComboBox5.FormattingEnabled = True
        Me.CSTM_ComboBox5.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.CSTM_ComboBox5.Text = "0"
        Me.CSTM_ComboBox5.Location = New System.Drawing.Point(40, 42)
        Me.CSTM_ComboBox5.Name = "CSTM_ComboBox5"
        Me.CSTM_ComboBox5.Size = New System.Drawing.Size(60, 20)
        Me.CSTM_ComboBox5.TabIndex = 4
        '
        'CSTM_Label8
        '
        Me.CSTM_Label8.Location = New System.Drawing.Point(206, 28)
        Me.CSTM_Label8.Name = "CSTM_Label8"
        Me.CSTM_Label8.Size = New System.Drawing.Size(30, 20)
        Me.CSTM_Label8.TabIndex = 4
        Me.CSTM_Label8.Text = "数量"
        Me.CSTM_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CSTM_Label21
        '
        Me.CSTM_Label21.Location = New System.Drawing.Point(210, 220)
        Me.CSTM_Label21.Name = "CSTM_Label21"
        Me.CSTM_Label21.Size = New System.Drawing.Size(78, 20)
        Me.CSTM_Label21.TabIndex = 12
        Me.CSTM_Label21.Text = "プロジェクト"
        Me.CSTM_Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CSTM_Label16
        '
        Me.CSTM_Label16.Location = New System.Drawing.Point(6, 196)
        Me.CSTM_Label16.Name = "CSTM_Label16"
        Me.CSTM_Label16.Size = New System.Drawing.Size(54, 20)
        Me.CSTM_Label16.TabIndex = 9
        Me.CSTM_Label16.Text = "フォルダ"
        Me.CSTM_Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CSTM_Label14
        '
        Me.CSTM_Label14.Location = New System.Drawing.Point(6, 358)
        Me.CSTM_Label14.Name = "CSTM_Label14"
        Me.CSTM_Label14.Size = New System.Drawing.Size(30, 20)
        Me.CSTM_Label14.TabIndex = 17
        Me.CSTM_Label14.Text = "備考"
        Me.CSTM_Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CSTM_TextBox2
        '
        Me.CSTM_TextBox2.Multiline = True
        Me.CSTM_TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.CSTM_TextBox2.Location = New System.Drawing.Point(244, 18)
        Me.CSTM_TextBox2.Name = "CSTM_TextBox2"
        Me.CSTM_TextBox2.Size = New System.Drawing.Size(200, 44)
        Me.CSTM_TextBox2.TabIndex = 2
        '
        'CSTM_Panel1
        '
        Me.CSTM_Panel1.Controls.Add(Me.CSTM_Label1)
        Me.CSTM_Panel1.Controls.Add(Me.CSTM_Tb_albmNameComboBox)
        Me.CSTM_Panel1.Controls.Add(Me.CSTM_Label17)
        Me.CSTM_Panel1.Controls.Add(Me.CSTM_ComboBox23)
        Me.CSTM_Panel1.Controls.Add(Me.CSTM_Label8)
        Me.CSTM_Panel1.Controls.Add(Me.CSTM_ComboBox4)
        Me.CSTM_Panel1.Controls.Add(Me.CSTM_TextBox8)
        Me.CSTM_Panel1.Controls.Add(Me.GroupBox12)
        Me.CSTM_Panel1.Controls.Add(Me.CSTM_GroupBox4)
        Me.CSTM_Panel1.Controls.Add(Me.CSTM_Label16)
        Me.CSTM_Panel1.Controls.Add(Me.CSTM_TextBox1)
        Me.CSTM_Panel1.Controls.Add(Me.CSTM_ListBox1)
        Me.CSTM_Panel1.Controls.Add(Me.CSTM_Label21)
        Me.CSTM_Panel1.Controls.Add(Me.CSTM_ListBox6)
        Me.CSTM_Panel1.Controls.Add(Me.CSTM_DriveListBox1)
        Me.CSTM_Panel1.Controls.Add(Me.CSTM_DirListBox1)
        Me.CSTM_Panel1.Controls.Add(Me.CSTM_FileListBox1)
        Me.CSTM_Panel1.Controls.Add(Me.CSTM_Label14)
        Me.CSTM_Panel1.Controls.Add(Me.TextBox12)
        Me.CSTM_Panel1.Controls.Add(Me.CSTM_PHOTRUN)
        Me.CSTM_Panel1.Controls.Add(Me.Button6)
        Me.CSTM_Panel1.Controls.Add(Me.Button9)
        Me.CSTM_Panel1.Location = New System.Drawing.Point(6, 6)
        Me.CSTM_Panel1.Name = "CSTM_Panel1"
        Me.CSTM_Panel1.Size = New System.Drawing.Size(540, 438)
        Me.CSTM_Panel1.TabIndex = 0
        '
        'CSTM_PHOTRUN
        '
        Me.CSTM_PHOTRUN.Location = New System.Drawing.Point(244, 358)
        Me.CSTM_PHOTRUN.Name = "CSTM_PHOTRUN"
        Me.CSTM_PHOTRUN.Size = New System.Drawing.Size(150, 26)
        Me.CSTM_PHOTRUN.TabIndex = 19
        Me.CSTM_PHOTRUN.Text = "フォトランのお申し込み"
        Me.CSTM_PHOTRUN.UseVisualStyleBackColor = True
        '
        'CSTM_ListBox1
        '
        Me.CSTM_ListBox1.AllowDrop = True
        Me.CSTM_ListBox1.FormattingEnabled = True
        Me.CSTM_ListBox1.Items.AddRange(New Object() {"ここにフォルダを", "ドラッグ&ドロップ", "してください。"})
        Me.CSTM_ListBox1.HorizontalScrollbar = True
        Me.CSTM_ListBox1.ItemHeight = 12
        Me.CSTM_ListBox1.Location = New System.Drawing.Point(6, 220)
        Me.CSTM_ListBox1.Name = "CSTM_ListBox1"
        Me.CSTM_ListBox1.Size = New System.Drawing.Size(200, 70)
        Me.CSTM_ListBox1.TabIndex = 11
        '
        'CSTM_Label1
        '
        Me.CSTM_Label1.Location = New System.Drawing.Point(6, 4)
        Me.CSTM_Label1.Name = "CSTM_Label1"
        Me.CSTM_Label1.Size = New System.Drawing.Size(42, 20)
        Me.CSTM_Label1.TabIndex = 0
        Me.CSTM_Label1.Text = "商品名"
        Me.CSTM_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CSTM_ListBox6
        '
        Me.CSTM_ListBox6.FormattingEnabled = True
        Me.CSTM_ListBox6.HorizontalScrollbar = True
        Me.CSTM_ListBox6.ItemHeight = 12
        Me.CSTM_ListBox6.Location = New System.Drawing.Point(292, 220)
        Me.CSTM_ListBox6.Name = "CSTM_ListBox6"
        Me.CSTM_ListBox6.Size = New System.Drawing.Size(200, 70)
        Me.CSTM_ListBox6.TabIndex = 13
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(398, 358)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(78, 26)
        Me.Button6.TabIndex = 20
        Me.Button6.Text = "キャンセル"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(6, 406)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(72, 26)
        Me.Button9.TabIndex = 21
        Me.Button9.Text = "送信"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'ALBUM_DBDataSet
        '
        Me.ALBUM_DBDataSet.DataSetName = "ALBUM_DBDataSet"
        '
        'Dbo_CSV_DATA_ALBUM_AL_ALBUMBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUMBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_ALBUM"
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUMBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager1
        '
        Me.TableAdapterManager1.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_MINITableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_MINITableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATETableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATETableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter
        Me.TableAdapterManager1.dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter = Me.Dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter
        Me.TableAdapterManager1.dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter = Me.Dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter
        Me.TableAdapterManager1.UpdateOrder = DALNOLOR.ALBUM_DBDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE"
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_BASE_COLBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_BASE_COLBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_BASE_COL"
        Me.Dbo_CSV_DATA_ALBUM_AL_BASE_COLBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_BB_STYLEBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_BB_STYLEBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_BB_STYLE"
        Me.Dbo_CSV_DATA_ALBUM_AL_BB_STYLEBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_BOXBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_BOXBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_BOX"
        Me.Dbo_CSV_DATA_ALBUM_AL_BOXBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_BOX_COLBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_BOX_COLBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_BOX_COL"
        Me.Dbo_CSV_DATA_ALBUM_AL_BOX_COLBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOUBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOUBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_HYOU"
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOUBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD"
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOU_COLBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_COLBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_HYOU_COL"
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_COLBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOU_IDBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_IDBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_HYOU_ID"
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_IDBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL"
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP"
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_IN_MENBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_MENBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_IN_MEN"
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_MENBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_IN_UVMENBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_UVMENBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_IN_UVMEN"
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_UVMENBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_MINITableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_MINITableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_MINIBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_MINIBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_MINI"
        Me.Dbo_CSV_DATA_ALBUM_AL_MINIBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_OPTBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_OPTBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_OPT"
        Me.Dbo_CSV_DATA_ALBUM_AL_OPTBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU"
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU"
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUABindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUABindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA"
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUABindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_ORDER_NUM"
        Me.Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_PAGEBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_PAGEBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_PAGE"
        Me.Dbo_CSV_DATA_ALBUM_AL_PAGEBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATETableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATETableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATEBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATEBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE"
        Me.Dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATEBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_SIZEBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_SIZEBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_SIZE"
        Me.Dbo_CSV_DATA_ALBUM_AL_SIZEBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_MAS_SIZEBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_MAS_SIZEBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_MAS_SIZE"
        Me.Dbo_CSV_DATA_ALBUM_MAS_SIZEBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter
        '
        Me.Dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter.ClearBeforeFill = True
        '
        'pnlStdio
        '
        Me.pnlStdio.Controls.Add(Me.lblPN2_3)
        Me.pnlStdio.Controls.Add(Me.cmbStName)
        Me.pnlStdio.Controls.Add(Me.lblPN2_4)
        Me.pnlStdio.Controls.Add(Me.lblPN2_2)
        Me.pnlStdio.Controls.Add(Me.txtStCode)
        Me.pnlStdio.Controls.Add(Me.lblPN2_l1)
        Me.pnlStdio.Controls.Add(Me.pnl_inner)
        Me.pnlStdio.Location = New System.Drawing.Point(0, 24)
        Me.pnlStdio.Name = "pnlStdio"
        Me.pnlStdio.Size = New System.Drawing.Size(1084, 40)
        Me.pnlStdio.TabIndex = 1
        '
        'lblPN2_3
        '
        Me.lblPN2_3.Location = New System.Drawing.Point(6, 4)
        Me.lblPN2_3.Name = "lblPN2_3"
        Me.lblPN2_3.Size = New System.Drawing.Size(54, 20)
        Me.lblPN2_3.TabIndex = 0
        Me.lblPN2_3.Text = "写真館名"
        Me.lblPN2_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPN2_2
        '
        Me.lblPN2_2.Location = New System.Drawing.Point(256, 4)
        Me.lblPN2_2.Name = "lblPN2_2"
        Me.lblPN2_2.Size = New System.Drawing.Size(78, 20)
        Me.lblPN2_2.TabIndex = 3
        Me.lblPN2_2.Text = "写真館コード"
        Me.lblPN2_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPN2_l1
        '
        Me.lblPN2_l1.Location = New System.Drawing.Point(442, 4)
        Me.lblPN2_l1.Name = "lblPN2_l1"
        Me.lblPN2_l1.Size = New System.Drawing.Size(24, 20)
        Me.lblPN2_l1.TabIndex = 5
        Me.lblPN2_l1.Text = ""
        Me.lblPN2_l1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FairuToolStripMenuItem, Me.設定ToolStripMenuItem, Me.ToolStripMenuItem9, Me.ヘルプToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1084, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'lblPN2_4
        '
        Me.lblPN2_4.Location = New System.Drawing.Point(228, 4)
        Me.lblPN2_4.Name = "lblPN2_4"
        Me.lblPN2_4.Size = New System.Drawing.Size(24, 20)
        Me.lblPN2_4.TabIndex = 2
        Me.lblPN2_4.Text = "様"
        Me.lblPN2_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbStName
        '
        Me.cmbStName.FormattingEnabled = True
        Me.cmbStName.Location = New System.Drawing.Point(64, 4)
        Me.cmbStName.Name = "cmbStName"
        Me.cmbStName.Size = New System.Drawing.Size(160, 20)
        Me.cmbStName.TabIndex = 1
        '
        'FairuToolStripMenuItem
        '
        Me.FairuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.オーダーを全て送信ToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripSeparator1, Me.終了ToolStripMenuItem})
        Me.FairuToolStripMenuItem.Name = "FairuToolStripMenuItem"
        Me.FairuToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.FairuToolStripMenuItem.Text = "ファイル(&F)"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripProgressBar1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 699)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1084, 22)
        Me.StatusStrip1.TabIndex = 99
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lstPN2_2
        '
        Me.lstPN2_2.FormattingEnabled = True
        Me.lstPN2_2.HorizontalScrollbar = True
        Me.lstPN2_2.ItemHeight = 12
        Me.lstPN2_2.Location = New System.Drawing.Point(62, 608)
        Me.lstPN2_2.Name = "lstPN2_2"
        Me.lstPN2_2.Size = New System.Drawing.Size(72, 44)
        Me.lstPN2_2.TabIndex = 4
        '
        'txtPN2_2
        '
        Me.txtPN2_2.Location = New System.Drawing.Point(188, 662)
        Me.txtPN2_2.Name = "txtPN2_2"
        Me.txtPN2_2.Size = New System.Drawing.Size(110, 19)
        Me.txtPN2_2.TabIndex = 19
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Spring = True
        Me.ToolStripStatusLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(600, 17)
        Me.ToolStripStatusLabel1.Text = ""
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(150, 17)
        Me.ToolStripStatusLabel2.Text = ""
        '
        'lstPN2Info
        '
        Me.lstPN2Info.FormattingEnabled = True
        Me.lstPN2Info.HorizontalScrollbar = True
        Me.lstPN2Info.ItemHeight = 12
        Me.lstPN2Info.Location = New System.Drawing.Point(754, 608)
        Me.lstPN2Info.Name = "lstPN2Info"
        Me.lstPN2Info.Size = New System.Drawing.Size(160, 44)
        Me.lstPN2Info.TabIndex = 15
        '
        'lstPN2_3
        '
        Me.lstPN2_3.FormattingEnabled = True
        Me.lstPN2_3.HorizontalScrollbar = True
        Me.lstPN2_3.ItemHeight = 12
        Me.lstPN2_3.Location = New System.Drawing.Point(416, 608)
        Me.lstPN2_3.Name = "lstPN2_3"
        Me.lstPN2_3.Size = New System.Drawing.Size(72, 44)
        Me.lstPN2_3.TabIndex = 10
        '
        'txtPN2Ver
        '
        Me.txtPN2Ver.Location = New System.Drawing.Point(74, 662)
        Me.txtPN2Ver.Name = "txtPN2Ver"
        Me.txtPN2Ver.Size = New System.Drawing.Size(110, 19)
        Me.txtPN2Ver.TabIndex = 18
        '
        'lblPN2_10
        '
        Me.lblPN2_10.Location = New System.Drawing.Point(4, 662)
        Me.lblPN2_10.Name = "lblPN2_10"
        Me.lblPN2_10.Size = New System.Drawing.Size(66, 20)
        Me.lblPN2_10.TabIndex = 17
        Me.lblPN2_10.Text = "バージョン"
        Me.lblPN2_10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPN2Log
        '
        Me.txtPN2Log.Multiline = True
        Me.txtPN2Log.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPN2Log.Location = New System.Drawing.Point(918, 608)
        Me.txtPN2Log.Name = "txtPN2Log"
        Me.txtPN2Log.Size = New System.Drawing.Size(160, 50)
        Me.txtPN2Log.TabIndex = 16
        '
        'lstPN2_4
        '
        Me.lstPN2_4.FormattingEnabled = True
        Me.lstPN2_4.HorizontalScrollbar = True
        Me.lstPN2_4.ItemHeight = 12
        Me.lstPN2_4.Location = New System.Drawing.Point(294, 608)
        Me.lstPN2_4.Name = "lstPN2_4"
        Me.lstPN2_4.Size = New System.Drawing.Size(72, 44)
        Me.lstPN2_4.TabIndex = 8
        '
        '設定ToolStripMenuItem
        '
        Me.設定ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ユーザー設定ToolStripMenuItem, Me.複数ユーザー設定ToolStripMenuItem, Me.通信設定ToolStripMenuItem1})
        Me.設定ToolStripMenuItem.Name = "設定ToolStripMenuItem"
        Me.設定ToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.設定ToolStripMenuItem.Text = "設定(&S)"
        '
        'ユーザー設定ToolStripMenuItem
        '
        Me.ユーザー設定ToolStripMenuItem.Name = "ユーザー設定ToolStripMenuItem"
        Me.ユーザー設定ToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.ユーザー設定ToolStripMenuItem.Text = "ユーザー設定"
        '
        '複数ユーザー設定ToolStripMenuItem
        '
        Me.複数ユーザー設定ToolStripMenuItem.Name = "複数ユーザー設定ToolStripMenuItem"
        Me.複数ユーザー設定ToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.複数ユーザー設定ToolStripMenuItem.Text = "複数ユーザー設定"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(150, 17)
        Me.ToolStripStatusLabel3.Text = ""
        '
        'lstPN2_Fix
        '
        Me.lstPN2_Fix.FormattingEnabled = True
        Me.lstPN2_Fix.HorizontalScrollbar = True
        Me.lstPN2_Fix.ItemHeight = 12
        Me.lstPN2_Fix.Location = New System.Drawing.Point(602, 608)
        Me.lstPN2_Fix.Name = "lstPN2_Fix"
        Me.lstPN2_Fix.Size = New System.Drawing.Size(72, 44)
        Me.lstPN2_Fix.TabIndex = 13
        '
        'txtPN2_4
        '
        Me.txtPN2_4.Location = New System.Drawing.Point(302, 662)
        Me.txtPN2_4.Name = "txtPN2_4"
        Me.txtPN2_4.Size = New System.Drawing.Size(110, 19)
        Me.txtPN2_4.TabIndex = 20
        '
        'オーダーを全て送信ToolStripMenuItem
        '
        Me.オーダーを全て送信ToolStripMenuItem.Name = "オーダーを全て送信ToolStripMenuItem"
        Me.オーダーを全て送信ToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.オーダーを全て送信ToolStripMenuItem.Text = "オーダーを全て送信"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(200, 6)
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(84, 22)
        Me.終了ToolStripMenuItem.Text = "終了"
        '
        'lstPN2_5
        '
        Me.lstPN2_5.FormattingEnabled = True
        Me.lstPN2_5.HorizontalScrollbar = True
        Me.lstPN2_5.ItemHeight = 12
        Me.lstPN2_5.Location = New System.Drawing.Point(526, 608)
        Me.lstPN2_5.Name = "lstPN2_5"
        Me.lstPN2_5.Size = New System.Drawing.Size(72, 44)
        Me.lstPN2_5.TabIndex = 12
        '
        'BackgroundWorker1
        '
        '
        'lstPN2_6
        '
        Me.lstPN2_6.FormattingEnabled = True
        Me.lstPN2_6.HorizontalScrollbar = True
        Me.lstPN2_6.ItemHeight = 12
        Me.lstPN2_6.Location = New System.Drawing.Point(172, 608)
        Me.lstPN2_6.Name = "lstPN2_6"
        Me.lstPN2_6.Size = New System.Drawing.Size(72, 44)
        Me.lstPN2_6.TabIndex = 6
        '
        'lblPN2_16
        '
        Me.lblPN2_16.Location = New System.Drawing.Point(492, 608)
        Me.lblPN2_16.Name = "lblPN2_16"
        Me.lblPN2_16.Size = New System.Drawing.Size(30, 20)
        Me.lblPN2_16.TabIndex = 11
        Me.lblPN2_16.Text = "認証"
        Me.lblPN2_16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPN2_15
        '
        Me.lblPN2_15.Location = New System.Drawing.Point(370, 608)
        Me.lblPN2_15.Name = "lblPN2_15"
        Me.lblPN2_15.Size = New System.Drawing.Size(42, 20)
        Me.lblPN2_15.TabIndex = 9
        Me.lblPN2_15.Text = "写真館"
        Me.lblPN2_15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPN2_14
        '
        Me.lblPN2_14.Location = New System.Drawing.Point(248, 608)
        Me.lblPN2_14.Name = "lblPN2_14"
        Me.lblPN2_14.Size = New System.Drawing.Size(42, 20)
        Me.lblPN2_14.TabIndex = 7
        Me.lblPN2_14.Text = "パネル"
        Me.lblPN2_14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPN2_13
        '
        Me.lblPN2_13.Location = New System.Drawing.Point(138, 608)
        Me.lblPN2_13.Name = "lblPN2_13"
        Me.lblPN2_13.Size = New System.Drawing.Size(30, 20)
        Me.lblPN2_13.TabIndex = 5
        Me.lblPN2_13.Text = "パス"
        Me.lblPN2_13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPN2_12
        '
        Me.lblPN2_12.Location = New System.Drawing.Point(4, 608)
        Me.lblPN2_12.Name = "lblPN2_12"
        Me.lblPN2_12.Size = New System.Drawing.Size(54, 20)
        Me.lblPN2_12.TabIndex = 3
        Me.lblPN2_12.Text = "ファイル"
        Me.lblPN2_12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Xml_verBindingSource
        '
        Me.Xml_verBindingSource.DataMember = "xml_ver"
        Me.Xml_verBindingSource.DataSource = Me.Order_set_print
        '
        'Order_set_print
        '
        Me.Order_set_print.DataSetName = "Order_set_print"
        '
        'Xml_verTableAdapter
        '
        Me.Xml_verTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.xml_verTableAdapter = Me.Xml_verTableAdapter
        Me.TableAdapterManager.tb_print_listTableAdapter = Me.Tb_print_listTableAdapter
        Me.TableAdapterManager.tb_print_sizeTableAdapter = Me.Tb_print_sizeTableAdapter
        Me.TableAdapterManager.tb_print_laminateTableAdapter = Me.Tb_print_laminateTableAdapter
        Me.TableAdapterManager.tb_print_size_laminate_linkTableAdapter = Me.Tb_print_size_laminate_linkTableAdapter
        Me.TableAdapterManager.tb_print_size_surface_linkTableAdapter = Me.Tb_print_size_surface_linkTableAdapter
        Me.TableAdapterManager.tb_print_surfaceTableAdapter = Me.Tb_print_surfaceTableAdapter
        Me.TableAdapterManager.UpdateOrder = DALNOLOR.Order_set_printTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'Ver_dateDateTimePicker
        '
        Me.Ver_dateDateTimePicker.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.Xml_verBindingSource, "ver_date", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.Ver_dateDateTimePicker.Location = New System.Drawing.Point(246, 57)
        Me.Ver_dateDateTimePicker.Name = "Ver_dateDateTimePicker"
        Me.Ver_dateDateTimePicker.Size = New System.Drawing.Size(130, 19)
        Me.Ver_dateDateTimePicker.TabIndex = 27
        '
        'Ver_noTextBox
        '
        Me.Ver_noTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Xml_verBindingSource, "ver_no", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.Ver_noTextBox.Location = New System.Drawing.Point(186, 57)
        Me.Ver_noTextBox.Name = "Ver_noTextBox"
        Me.Ver_noTextBox.Size = New System.Drawing.Size(56, 19)
        Me.Ver_noTextBox.TabIndex = 26
        '
        'Tb_print_listTableAdapter
        '
        Me.Tb_print_listTableAdapter.ClearBeforeFill = True
        '
        'Tb_print_listBindingSource
        '
        Me.Tb_print_listBindingSource.DataMember = "tb_print_list"
        Me.Tb_print_listBindingSource.DataSource = Me.Order_set_print
        '
        'IdTextBox
        '
        Me.IdTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_print_listBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.IdTextBox.Location = New System.Drawing.Point(6, 34)
        Me.IdTextBox.Name = "IdTextBox"
        Me.IdTextBox.Size = New System.Drawing.Size(56, 19)
        Me.IdTextBox.TabIndex = 6
        '
        'Tb_print_sizeTableAdapter
        '
        Me.Tb_print_sizeTableAdapter.ClearBeforeFill = True
        '
        'Tb_print_sizeBindingSource
        '
        Me.Tb_print_sizeBindingSource.DataMember = "tb_print_size"
        Me.Tb_print_sizeBindingSource.DataSource = Me.Order_set_print
        '
        'IdTextBox1
        '
        Me.IdTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_print_sizeBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.IdTextBox1.Location = New System.Drawing.Point(66, 34)
        Me.IdTextBox1.Name = "IdTextBox1"
        Me.IdTextBox1.Size = New System.Drawing.Size(56, 19)
        Me.IdTextBox1.TabIndex = 7
        '
        'List_idTextBox
        '
        Me.List_idTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_print_sizeBindingSource, "list_id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.List_idTextBox.Location = New System.Drawing.Point(126, 34)
        Me.List_idTextBox.Name = "List_idTextBox"
        Me.List_idTextBox.Size = New System.Drawing.Size(56, 19)
        Me.List_idTextBox.TabIndex = 8
        '
        'NameTextBox
        '
        Me.NameTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_print_sizeBindingSource, "name", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.NameTextBox.Location = New System.Drawing.Point(186, 34)
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(56, 19)
        Me.NameTextBox.TabIndex = 9
        '
        'prnt_CodeTextBox
        '
        Me.prnt_CodeTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_print_sizeBindingSource, "code", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.prnt_CodeTextBox.Location = New System.Drawing.Point(246, 34)
        Me.prnt_CodeTextBox.Name = "prnt_CodeTextBox"
        Me.prnt_CodeTextBox.Size = New System.Drawing.Size(56, 19)
        Me.prnt_CodeTextBox.TabIndex = 10
        '
        'Tb_print_laminateTableAdapter
        '
        Me.Tb_print_laminateTableAdapter.ClearBeforeFill = True
        '
        'Tb_print_laminateBindingSource
        '
        Me.Tb_print_laminateBindingSource.DataMember = "tb_print_laminate"
        Me.Tb_print_laminateBindingSource.DataSource = Me.Order_set_print
        '
        'NameTextBox1
        '
        Me.NameTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_print_laminateBindingSource, "name", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.NameTextBox1.Location = New System.Drawing.Point(666, 34)
        Me.NameTextBox1.Name = "NameTextBox1"
        Me.NameTextBox1.Size = New System.Drawing.Size(56, 19)
        Me.NameTextBox1.TabIndex = 17
        '
        'CodeTextBox1
        '
        Me.CodeTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_print_laminateBindingSource, "code", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CodeTextBox1.Location = New System.Drawing.Point(726, 34)
        Me.CodeTextBox1.Name = "CodeTextBox1"
        Me.CodeTextBox1.Size = New System.Drawing.Size(56, 19)
        Me.CodeTextBox1.TabIndex = 18
        '
        'Tb_print_size_laminate_linkTableAdapter
        '
        Me.Tb_print_size_laminate_linkTableAdapter.ClearBeforeFill = True
        '
        'Tb_print_size_laminate_linkBindingSource
        '
        Me.Tb_print_size_laminate_linkBindingSource.DataMember = "tb_print_size_laminate_link"
        Me.Tb_print_size_laminate_linkBindingSource.DataSource = Me.Order_set_print
        '
        'IdTextBox3
        '
        Me.IdTextBox3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_print_size_laminate_linkBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.IdTextBox3.Location = New System.Drawing.Point(846, 34)
        Me.IdTextBox3.Name = "IdTextBox3"
        Me.IdTextBox3.Size = New System.Drawing.Size(56, 19)
        Me.IdTextBox3.TabIndex = 20
        '
        'Size_idTextBox
        '
        Me.Size_idTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_print_size_laminate_linkBindingSource, "size_id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.Size_idTextBox.Location = New System.Drawing.Point(906, 34)
        Me.Size_idTextBox.Name = "Size_idTextBox"
        Me.Size_idTextBox.Size = New System.Drawing.Size(56, 19)
        Me.Size_idTextBox.TabIndex = 21
        '
        'Laminate_idTextBox
        '
        Me.Laminate_idTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_print_size_laminate_linkBindingSource, "laminate_id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.Laminate_idTextBox.Location = New System.Drawing.Point(966, 34)
        Me.Laminate_idTextBox.Name = "Laminate_idTextBox"
        Me.Laminate_idTextBox.Size = New System.Drawing.Size(56, 19)
        Me.Laminate_idTextBox.TabIndex = 22
        '
        'Tb_print_size_surface_linkTableAdapter
        '
        Me.Tb_print_size_surface_linkTableAdapter.ClearBeforeFill = True
        '
        'Tb_print_size_surface_linkBindingSource
        '
        Me.Tb_print_size_surface_linkBindingSource.DataMember = "tb_print_size_surface_link"
        Me.Tb_print_size_surface_linkBindingSource.DataSource = Me.Order_set_print
        '
        'IdTextBox4
        '
        Me.IdTextBox4.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_print_size_surface_linkBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.IdTextBox4.Location = New System.Drawing.Point(6, 57)
        Me.IdTextBox4.Name = "IdTextBox4"
        Me.IdTextBox4.Size = New System.Drawing.Size(56, 19)
        Me.IdTextBox4.TabIndex = 23
        '
        'Size_idTextBox1
        '
        Me.Size_idTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_print_size_surface_linkBindingSource, "size_id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.Size_idTextBox1.Location = New System.Drawing.Point(66, 57)
        Me.Size_idTextBox1.Name = "Size_idTextBox1"
        Me.Size_idTextBox1.Size = New System.Drawing.Size(56, 19)
        Me.Size_idTextBox1.TabIndex = 24
        '
        'Surface_idTextBox
        '
        Me.Surface_idTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_print_size_surface_linkBindingSource, "surface_id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.Surface_idTextBox.Location = New System.Drawing.Point(126, 57)
        Me.Surface_idTextBox.Name = "Surface_idTextBox"
        Me.Surface_idTextBox.Size = New System.Drawing.Size(56, 19)
        Me.Surface_idTextBox.TabIndex = 25
        '
        'Tb_print_surfaceTableAdapter
        '
        Me.Tb_print_surfaceTableAdapter.ClearBeforeFill = True
        '
        'Tb_print_surfaceBindingSource
        '
        Me.Tb_print_surfaceBindingSource.DataMember = "tb_print_surface"
        Me.Tb_print_surfaceBindingSource.DataSource = Me.Order_set_print
        '
        'IdTextBox5
        '
        Me.IdTextBox5.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_print_surfaceBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.IdTextBox5.Location = New System.Drawing.Point(366, 34)
        Me.IdTextBox5.Name = "IdTextBox5"
        Me.IdTextBox5.Size = New System.Drawing.Size(56, 19)
        Me.IdTextBox5.TabIndex = 12
        '
        'NameTextBox2
        '
        Me.NameTextBox2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_print_surfaceBindingSource, "name", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.NameTextBox2.Location = New System.Drawing.Point(426, 34)
        Me.NameTextBox2.Name = "NameTextBox2"
        Me.NameTextBox2.Size = New System.Drawing.Size(56, 19)
        Me.NameTextBox2.TabIndex = 13
        '
        'CodeTextBox2
        '
        Me.CodeTextBox2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_print_surfaceBindingSource, "code", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CodeTextBox2.Location = New System.Drawing.Point(486, 34)
        Me.CodeTextBox2.Name = "CodeTextBox2"
        Me.CodeTextBox2.Size = New System.Drawing.Size(56, 19)
        Me.CodeTextBox2.TabIndex = 14
        '
        'FolderBrowserDialog1
        '
        '
        'TennporariToolStripMenuItem
        '
        Me.TennporariToolStripMenuItem.Name = "TennporariToolStripMenuItem"
        Me.TennporariToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.TennporariToolStripMenuItem.Text = "テンポラリーフォルダの指定"
        '
        'Tb_resize_listBindingSource
        '
        Me.Tb_resize_listBindingSource.DataMember = "tb_resize_list"
        Me.Tb_resize_listBindingSource.DataSource = Me.Order_set_resize
        '
        'Order_set_resize
        '
        Me.Order_set_resize.DataSetName = "order_set_resize"
        '
        'IdTextBox13
        '
        Me.IdTextBox13.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_goods_optionBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.IdTextBox13.Location = New System.Drawing.Point(806, 114)
        Me.IdTextBox13.Name = "IdTextBox13"
        Me.IdTextBox13.Size = New System.Drawing.Size(56, 19)
        Me.IdTextBox13.TabIndex = 42
        '
        'Tb_resize_goods_optionBindingSource
        '
        Me.Tb_resize_goods_optionBindingSource.DataMember = "tb_resize_goods_option"
        Me.Tb_resize_goods_optionBindingSource.DataSource = Me.Order_set_resize
        '
        'NameTextBox7
        '
        Me.NameTextBox7.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_goods_optionBindingSource, "name", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.NameTextBox7.Location = New System.Drawing.Point(866, 114)
        Me.NameTextBox7.Name = "NameTextBox7"
        Me.NameTextBox7.Size = New System.Drawing.Size(56, 19)
        Me.NameTextBox7.TabIndex = 43
        '
        'Resize_pixTextBox1
        '
        Me.Resize_pixTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_goods_optionBindingSource, "resize_pix", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.Resize_pixTextBox1.Location = New System.Drawing.Point(926, 114)
        Me.Resize_pixTextBox1.Name = "Resize_pixTextBox1"
        Me.Resize_pixTextBox1.Size = New System.Drawing.Size(56, 19)
        Me.Resize_pixTextBox1.TabIndex = 44
        '
        'CodeTextBox6
        '
        Me.CodeTextBox6.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_goods_optionBindingSource, "code", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.CodeTextBox6.Location = New System.Drawing.Point(6, 138)
        Me.CodeTextBox6.Name = "CodeTextBox6"
        Me.CodeTextBox6.Size = New System.Drawing.Size(56, 19)
        Me.CodeTextBox6.TabIndex = 45
        '
        'CutTextBox1
        '
        Me.CutTextBox1.Location = New System.Drawing.Point(66, 138)
        Me.CutTextBox1.Name = "CutTextBox1"
        Me.CutTextBox1.Size = New System.Drawing.Size(56, 19)
        Me.CutTextBox1.TabIndex = 46
        '
        'IdTextBox12
        '
        Me.IdTextBox12.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_goods_goods_option_linkBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.IdTextBox12.Location = New System.Drawing.Point(626, 114)
        Me.IdTextBox12.Name = "IdTextBox12"
        Me.IdTextBox12.Size = New System.Drawing.Size(56, 19)
        Me.IdTextBox12.TabIndex = 39
        '
        'Tb_resize_goods_goods_option_linkBindingSource
        '
        Me.Tb_resize_goods_goods_option_linkBindingSource.DataMember = "tb_resize_goods_goods_option_link"
        Me.Tb_resize_goods_goods_option_linkBindingSource.DataSource = Me.Order_set_resize
        '
        'Goods_idTextBox1
        '
        Me.Goods_idTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_goods_goods_option_linkBindingSource, "goods_id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.Goods_idTextBox1.Location = New System.Drawing.Point(686, 114)
        Me.Goods_idTextBox1.Name = "Goods_idTextBox1"
        Me.Goods_idTextBox1.Size = New System.Drawing.Size(56, 19)
        Me.Goods_idTextBox1.TabIndex = 40
        '
        'Goods_option_idTextBox
        '
        Me.Goods_option_idTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_goods_goods_option_linkBindingSource, "goods_option_id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.Goods_option_idTextBox.Location = New System.Drawing.Point(746, 114)
        Me.Goods_option_idTextBox.Name = "Goods_option_idTextBox"
        Me.Goods_option_idTextBox.Size = New System.Drawing.Size(56, 19)
        Me.Goods_option_idTextBox.TabIndex = 41
        '
        'IdTextBox11
        '
        Me.IdTextBox11.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_size_goods_linkBindingSource, "id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.IdTextBox11.Location = New System.Drawing.Point(446, 114)
        Me.IdTextBox11.Name = "IdTextBox11"
        Me.IdTextBox11.Size = New System.Drawing.Size(56, 19)
        Me.IdTextBox11.TabIndex = 36
        '
        'Tb_resize_size_goods_linkBindingSource
        '
        Me.Tb_resize_size_goods_linkBindingSource.DataMember = "tb_resize_size_goods_link"
        Me.Tb_resize_size_goods_linkBindingSource.DataSource = Me.Order_set_resize
        '
        'Size_idTextBox3
        '
        Me.Size_idTextBox3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_size_goods_linkBindingSource, "size_id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.Size_idTextBox3.Location = New System.Drawing.Point(506, 114)
        Me.Size_idTextBox3.Name = "Size_idTextBox3"
        Me.Size_idTextBox3.Size = New System.Drawing.Size(56, 19)
        Me.Size_idTextBox3.TabIndex = 37
        '
        'Goods_idTextBox
        '
        Me.Goods_idTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.Tb_resize_size_goods_linkBindingSource, "goods_id", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.Goods_idTextBox.Location = New System.Drawing.Point(566, 114)
        Me.Goods_idTextBox.Name = "Goods_idTextBox"
        Me.Goods_idTextBox.Size = New System.Drawing.Size(56, 19)
        Me.Goods_idTextBox.TabIndex = 38
        '
        'lblPN2_21
        '
        Me.lblPN2_21.Location = New System.Drawing.Point(400, 114)
        Me.lblPN2_21.Name = "lblPN2_21"
        Me.lblPN2_21.Size = New System.Drawing.Size(42, 20)
        Me.lblPN2_21.TabIndex = 35
        Me.lblPN2_21.Text = "リンク"
        Me.lblPN2_21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Dbo_SV_DATA_ALBUM_AL_MINI_COLBindingSource
        '
        Me.Dbo_SV_DATA_ALBUM_AL_MINI_COLBindingSource.DataMember = "dbo_SV_DATA_ALBUM_AL_MINI_COL"
        Me.Dbo_SV_DATA_ALBUM_AL_MINI_COLBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'lstURL
        '
        Me.lstURL.FormattingEnabled = True
        Me.lstURL.HorizontalScrollbar = True
        Me.lstURL.ItemHeight = 12
        Me.lstURL.Location = New System.Drawing.Point(678, 608)
        Me.lstURL.Name = "lstURL"
        Me.lstURL.Size = New System.Drawing.Size(72, 44)
        Me.lstURL.TabIndex = 14
        '
        'frmMain
        '
        Me.AllowDrop = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1084, 721)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.AlertTextBox1)
        Me.Controls.Add(Me.txtWebConf)
        Me.Controls.Add(Me.txtFTPlog)
        Me.Controls.Add(Me.txtPN2_4)
        Me.Controls.Add(Me.txtPN2_2)
        Me.Controls.Add(Me.txtPN2Ver)
        Me.Controls.Add(Me.lblPN2_10)
        Me.Controls.Add(Me.txtPN2Log)
        Me.Controls.Add(Me.lstPN2Info)
        Me.Controls.Add(Me.lstURL)
        Me.Controls.Add(Me.lstPN2_Fix)
        Me.Controls.Add(Me.lstPN2_5)
        Me.Controls.Add(Me.lblPN2_16)
        Me.Controls.Add(Me.lstPN2_3)
        Me.Controls.Add(Me.lblPN2_15)
        Me.Controls.Add(Me.lstPN2_4)
        Me.Controls.Add(Me.lblPN2_14)
        Me.Controls.Add(Me.lstPN2_6)
        Me.Controls.Add(Me.lblPN2_13)
        Me.Controls.Add(Me.lstPN2_2)
        Me.Controls.Add(Me.lblPN2_12)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.pnlStdio)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DALNOLOR"
        CType(Me.Dbo_SV_DATA_ALBUM_AL_MINI_COLBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_resize_size_goods_linkBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_resize_goods_goods_option_linkBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_resize_goods_optionBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Order_set_resize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_resize_listBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_print_surfaceBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_print_size_surface_linkBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_print_size_laminate_linkBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_print_laminateBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_print_sizeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_print_listBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Order_set_print, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Xml_verBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_MAS_SIZEBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_SIZEBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATEBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_PAGEBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUABindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_OPTBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_MINIBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_IN_UVMENBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_IN_MENBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_IDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_COLBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_HYOUBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_BOX_COLBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_BOXBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_BB_STYLEBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_BASE_COLBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_ALBUMBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ALBUM_DBDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_cstm_minibook_linkDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_cstm_option_linkDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_cstm_page_linkDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_minibook_option_linkDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_optionDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_minibookBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_school_listBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_school_sizeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_school_surfaceBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_school_laminateBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_school_size_surface_linkBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Order_set_school, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_school_size_laminate_linkBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PCTORHK_DBBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FENVINIX_MASTERDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_cstmBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_cstm_minibook_linkBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_cstm_option_linkBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_cstm_page_linkBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_minibook_option_linkBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_optionBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Order_set_custom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_pageBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_resize_listBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_resize_goodsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_resize_sizeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_resize_surfaceBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tb_resize_size_surface_linkBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.pnlStdio.ResumeLayout(False)
        Me.pnlStdio.PerformLayout()
        Me.CSTM_Panel1.ResumeLayout(False)
        Me.CSTM_Panel1.PerformLayout()
        Me.CSTM_GroupBox4.ResumeLayout(False)
        Me.CSTM_GroupBox4.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.pnlEtcUnder.ResumeLayout(False)
        Me.pnlEtcUnder.PerformLayout()
        Me.pnlEtcMemo.ResumeLayout(False)
        Me.pnlEtcMemo.PerformLayout()
        Me.pnlEtcMain.ResumeLayout(False)
        Me.pnlEtcMain.PerformLayout()
        Me.pnlEtcBody.ResumeLayout(False)
        Me.pnlEtcBody.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.pnlRszBody.ResumeLayout(False)
        Me.pnlRszBody.PerformLayout()
        Me.pnlRszunder.ResumeLayout(False)
        Me.pnlRszunder.PerformLayout()
        Me.Panel_re_main.ResumeLayout(False)
        Me.Panel_re_main.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.pnlSchooltop.ResumeLayout(False)
        Me.pnlSchooltop.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlSchool_Body.ResumeLayout(False)
        Me.pnlSchool_Body.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpOption1.ResumeLayout(False)
        Me.grpOption1.PerformLayout()
        Me.grpOption2.ResumeLayout(False)
        Me.grpOption2.PerformLayout()
        Me.grpOption3.ResumeLayout(False)
        Me.grpOption3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ast_Panel1.ResumeLayout(False)
        Me.ast_Panel1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.pnlPrntUnder.ResumeLayout(False)
        Me.pnlPrntUnder.PerformLayout()
        Me.pnlPrntTop.ResumeLayout(False)
        Me.pnlPrntTop.PerformLayout()
        Me.pnlPrntBody.ResumeLayout(False)
        Me.pnlPrntBody.PerformLayout()
        Me.pnlPrntMain.ResumeLayout(False)
        Me.pnlPrntMain.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.pnl_inner.ResumeLayout(False)
        Me.pnl_inner.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
