Partial Class frmCustomSet
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.お客様情報編集ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.お客様別商品情報取得ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.お客様別商品情登録ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ast_Panel1 = New System.Windows.Forms.Panel
        Me.cmb_DATA_ALBUM_AL_BB_STYLE = New System.Windows.Forms.ComboBox
        Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL = New System.Windows.Forms.Label
        Me.ckOpt_12 = New System.Windows.Forms.CheckBox
        Me.ckOpt_11 = New System.Windows.Forms.CheckBox
        Me.ckOpt_10 = New System.Windows.Forms.CheckBox
        Me.ckOpt_9 = New System.Windows.Forms.CheckBox
        Me.ckOpt_8 = New System.Windows.Forms.CheckBox
        Me.ckOpt_7 = New System.Windows.Forms.CheckBox
        Me.ckOpt_6 = New System.Windows.Forms.CheckBox
        Me.ckOpt_5 = New System.Windows.Forms.CheckBox
        Me.ckOpt_4 = New System.Windows.Forms.CheckBox
        Me.ckOpt_3 = New System.Windows.Forms.CheckBox
        Me.ckOpt_2 = New System.Windows.Forms.CheckBox
        Me.ckOpt_1 = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.cmbBoxQuantity = New System.Windows.Forms.ComboBox
        Me.ComboBox11 = New System.Windows.Forms.ComboBox
        Me.Box_nameComboBox = New System.Windows.Forms.ComboBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cmbMiniQuantity = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.ComboBox12 = New System.Windows.Forms.ComboBox
        Me.MinibookComboBox = New System.Windows.Forms.ComboBox
        Me.grpOption3 = New System.Windows.Forms.GroupBox
        Me.ComboBox10 = New System.Windows.Forms.ComboBox
        Me.grpOption2 = New System.Windows.Forms.GroupBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.grpOption1 = New System.Windows.Forms.GroupBox
        Me.ComboBox15 = New System.Windows.Forms.ComboBox
        Me.lbl_DATA_ALBUM_AL_HYOU = New System.Windows.Forms.Label
        Me.Hyoushi_nameComboBox = New System.Windows.Forms.ComboBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.lbl_ALBUM_AL_BASE_COL = New System.Windows.Forms.Label
        Me.mensituComboBox = New System.Windows.Forms.ComboBox
        Me.lbl_ALBUM_AL_IN_MEN = New System.Windows.Forms.Label
        Me.ComboBox9 = New System.Windows.Forms.ComboBox
        Me.lbl_ALBUM_AL_IN_UVMEN = New System.Windows.Forms.Label
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT = New System.Windows.Forms.Label
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me.lbl_ALBUM_AL_PAGE = New System.Windows.Forms.Label
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.lbl_ALBUM_AL_SIZE = New System.Windows.Forms.Label
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUMBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ALBUM_DBDataSet = New DALNOLOR.ALBUM_DBDataSet
        Me.Label64 = New System.Windows.Forms.Label
        Me.ast_txt = New System.Windows.Forms.TextBox
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter
        Me.TableAdapterManager = New DALNOLOR.ALBUM_DBDataSetTableAdapters.TableAdapterManager
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter
        Me.Dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter
        Me.Dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter
        Me.Dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter
        Me.Dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter
        Me.Dbo_CSV_DATA_ALBUM_AL_MINITableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_MINITableAdapter
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter
        Me.Dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter
        Me.Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter
        Me.Dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter
        Me.Dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_BASE_COLBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_BB_STYLEBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_BOXBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_BOX_COLBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOUBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_COLBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_IDBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_MENBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_UVMENBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_MINIBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_OPTBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUABindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_PAGEBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_AL_SIZEBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_MAS_SIZEBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter
        Me.Dbo_SV_DATA_ALBUM_AL_MINI_COLBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter = New DALNOLOR.ALBUM_DBDataSetTableAdapters.dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter
        Me.Panel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ast_Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.grpOption3.SuspendLayout()
        Me.grpOption2.SuspendLayout()
        Me.grpOption1.SuspendLayout()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_ALBUMBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ALBUM_DBDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_SIZEBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_MAS_SIZEBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dbo_SV_DATA_ALBUM_AL_MINI_COLBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.ListBox1)
        Me.Panel1.Controls.Add(Me.MenuStrip1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 188)
        Me.Panel1.TabIndex = 0
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.Control
        Me.Button6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button6.Location = New System.Drawing.Point(200, 150)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(131, 23)
        Me.Button6.TabIndex = 10
        Me.Button6.Text = "旧情報閲覧"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.SystemColors.Control
        Me.Button5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button5.Location = New System.Drawing.Point(337, 120)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(143, 23)
        Me.Button5.TabIndex = 9
        Me.Button5.Text = "専用商品情報の再取得"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.Control
        Me.Button4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button4.Location = New System.Drawing.Point(200, 120)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(131, 23)
        Me.Button4.TabIndex = 7
        Me.Button4.Text = "バックアップを復元する"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button3.Location = New System.Drawing.Point(337, 150)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(143, 23)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "閉じる"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.Location = New System.Drawing.Point(337, 91)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(144, 23)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "選んだ項目を削除する"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(200, 91)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(131, 23)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "保存する"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(200, 61)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(280, 23)
        Me.TextBox1.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(200, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "編集するアルバムをリストからお選び下さい"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(7, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "登録アルバム名"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(8, 61)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.ScrollAlwaysVisible = True
        Me.ListBox1.Size = New System.Drawing.Size(184, 112)
        Me.ListBox1.TabIndex = 0
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.お客様情報編集ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(500, 24)
        Me.MenuStrip1.TabIndex = 8
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'お客様情報編集ToolStripMenuItem1
        '
        Me.お客様情報編集ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.お客様別商品情報取得ToolStripMenuItem2, Me.お客様別商品情登録ToolStripMenuItem})
        Me.お客様情報編集ToolStripMenuItem1.Name = "お客様情報編集ToolStripMenuItem1"
        Me.お客様情報編集ToolStripMenuItem1.Size = New System.Drawing.Size(99, 20)
        Me.お客様情報編集ToolStripMenuItem1.Text = "お客様情報編集"
        '
        'お客様別商品情報取得ToolStripMenuItem2
        '
        Me.お客様別商品情報取得ToolStripMenuItem2.Name = "お客様別商品情報取得ToolStripMenuItem2"
        Me.お客様別商品情報取得ToolStripMenuItem2.Size = New System.Drawing.Size(188, 22)
        Me.お客様別商品情報取得ToolStripMenuItem2.Text = "お客様別商品情報取得"
        '
        'お客様別商品情登録ToolStripMenuItem
        '
        Me.お客様別商品情登録ToolStripMenuItem.Name = "お客様別商品情登録ToolStripMenuItem"
        Me.お客様別商品情登録ToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.お客様別商品情登録ToolStripMenuItem.Text = "お客様別商品情報登録"
        '
        'ast_Panel1
        '
        Me.ast_Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.ast_Panel1.Controls.Add(Me.cmb_DATA_ALBUM_AL_BB_STYLE)
        Me.ast_Panel1.Controls.Add(Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL)
        Me.ast_Panel1.Controls.Add(Me.ckOpt_12)
        Me.ast_Panel1.Controls.Add(Me.ckOpt_11)
        Me.ast_Panel1.Controls.Add(Me.ckOpt_10)
        Me.ast_Panel1.Controls.Add(Me.ckOpt_9)
        Me.ast_Panel1.Controls.Add(Me.ckOpt_8)
        Me.ast_Panel1.Controls.Add(Me.ckOpt_7)
        Me.ast_Panel1.Controls.Add(Me.ckOpt_6)
        Me.ast_Panel1.Controls.Add(Me.ckOpt_5)
        Me.ast_Panel1.Controls.Add(Me.ckOpt_4)
        Me.ast_Panel1.Controls.Add(Me.ckOpt_3)
        Me.ast_Panel1.Controls.Add(Me.ckOpt_2)
        Me.ast_Panel1.Controls.Add(Me.ckOpt_1)
        Me.ast_Panel1.Controls.Add(Me.GroupBox2)
        Me.ast_Panel1.Controls.Add(Me.GroupBox4)
        Me.ast_Panel1.Controls.Add(Me.grpOption3)
        Me.ast_Panel1.Controls.Add(Me.grpOption2)
        Me.ast_Panel1.Controls.Add(Me.grpOption1)
        Me.ast_Panel1.Controls.Add(Me.lbl_DATA_ALBUM_AL_HYOU)
        Me.ast_Panel1.Controls.Add(Me.Hyoushi_nameComboBox)
        Me.ast_Panel1.Controls.Add(Me.ComboBox2)
        Me.ast_Panel1.Controls.Add(Me.lbl_ALBUM_AL_BASE_COL)
        Me.ast_Panel1.Controls.Add(Me.mensituComboBox)
        Me.ast_Panel1.Controls.Add(Me.lbl_ALBUM_AL_IN_MEN)
        Me.ast_Panel1.Controls.Add(Me.ComboBox9)
        Me.ast_Panel1.Controls.Add(Me.lbl_ALBUM_AL_IN_UVMEN)
        Me.ast_Panel1.Controls.Add(Me.TextBox13)
        Me.ast_Panel1.Controls.Add(Me.lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT)
        Me.ast_Panel1.Controls.Add(Me.ComboBox8)
        Me.ast_Panel1.Controls.Add(Me.lbl_ALBUM_AL_PAGE)
        Me.ast_Panel1.Controls.Add(Me.ComboBox7)
        Me.ast_Panel1.Controls.Add(Me.lbl_ALBUM_AL_SIZE)
        Me.ast_Panel1.Controls.Add(Me.ComboBox6)
        Me.ast_Panel1.Controls.Add(Me.Label64)
        Me.ast_Panel1.Controls.Add(Me.ast_txt)
        Me.ast_Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ast_Panel1.Location = New System.Drawing.Point(0, 188)
        Me.ast_Panel1.Name = "ast_Panel1"
        Me.ast_Panel1.Size = New System.Drawing.Size(500, 455)
        Me.ast_Panel1.TabIndex = 136
        '
        'cmb_DATA_ALBUM_AL_BB_STYLE
        '
        Me.cmb_DATA_ALBUM_AL_BB_STYLE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_DATA_ALBUM_AL_BB_STYLE.ForeColor = System.Drawing.Color.Black
        Me.cmb_DATA_ALBUM_AL_BB_STYLE.FormattingEnabled = True
        Me.cmb_DATA_ALBUM_AL_BB_STYLE.Location = New System.Drawing.Point(111, 326)
        Me.cmb_DATA_ALBUM_AL_BB_STYLE.Name = "cmb_DATA_ALBUM_AL_BB_STYLE"
        Me.cmb_DATA_ALBUM_AL_BB_STYLE.Size = New System.Drawing.Size(200, 20)
        Me.cmb_DATA_ALBUM_AL_BB_STYLE.TabIndex = 312
        '
        'lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL
        '
        Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.AutoSize = True
        Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.ForeColor = System.Drawing.Color.Black
        Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Location = New System.Drawing.Point(8, 330)
        Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Name = "lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL"
        Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Size = New System.Drawing.Size(71, 12)
        Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.TabIndex = 311
        Me.lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text = "製本スタイル"
        '
        'ckOpt_12
        '
        Me.ckOpt_12.AutoSize = True
        Me.ckOpt_12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckOpt_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckOpt_12.Location = New System.Drawing.Point(177, 251)
        Me.ckOpt_12.Name = "ckOpt_12"
        Me.ckOpt_12.Size = New System.Drawing.Size(86, 16)
        Me.ckOpt_12.TabIndex = 310
        Me.ckOpt_12.Text = "オプション12"
        Me.ckOpt_12.UseVisualStyleBackColor = True
        '
        'ckOpt_11
        '
        Me.ckOpt_11.AutoSize = True
        Me.ckOpt_11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckOpt_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckOpt_11.Location = New System.Drawing.Point(177, 227)
        Me.ckOpt_11.Name = "ckOpt_11"
        Me.ckOpt_11.Size = New System.Drawing.Size(86, 16)
        Me.ckOpt_11.TabIndex = 309
        Me.ckOpt_11.Text = "オプション11"
        Me.ckOpt_11.UseVisualStyleBackColor = True
        '
        'ckOpt_10
        '
        Me.ckOpt_10.AutoSize = True
        Me.ckOpt_10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckOpt_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckOpt_10.Location = New System.Drawing.Point(177, 203)
        Me.ckOpt_10.Name = "ckOpt_10"
        Me.ckOpt_10.Size = New System.Drawing.Size(86, 16)
        Me.ckOpt_10.TabIndex = 265
        Me.ckOpt_10.Text = "オプション10"
        Me.ckOpt_10.UseVisualStyleBackColor = True
        '
        'ckOpt_9
        '
        Me.ckOpt_9.AutoSize = True
        Me.ckOpt_9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckOpt_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckOpt_9.Location = New System.Drawing.Point(177, 179)
        Me.ckOpt_9.Name = "ckOpt_9"
        Me.ckOpt_9.Size = New System.Drawing.Size(79, 16)
        Me.ckOpt_9.TabIndex = 264
        Me.ckOpt_9.Text = "オプション9"
        Me.ckOpt_9.UseVisualStyleBackColor = True
        '
        'ckOpt_8
        '
        Me.ckOpt_8.AutoSize = True
        Me.ckOpt_8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckOpt_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckOpt_8.Location = New System.Drawing.Point(177, 155)
        Me.ckOpt_8.Name = "ckOpt_8"
        Me.ckOpt_8.Size = New System.Drawing.Size(79, 16)
        Me.ckOpt_8.TabIndex = 263
        Me.ckOpt_8.Text = "オプション8"
        Me.ckOpt_8.UseVisualStyleBackColor = True
        '
        'ckOpt_7
        '
        Me.ckOpt_7.AutoSize = True
        Me.ckOpt_7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckOpt_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckOpt_7.Location = New System.Drawing.Point(177, 131)
        Me.ckOpt_7.Name = "ckOpt_7"
        Me.ckOpt_7.Size = New System.Drawing.Size(79, 16)
        Me.ckOpt_7.TabIndex = 262
        Me.ckOpt_7.Text = "オプション7"
        Me.ckOpt_7.UseVisualStyleBackColor = True
        '
        'ckOpt_6
        '
        Me.ckOpt_6.AutoSize = True
        Me.ckOpt_6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckOpt_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckOpt_6.Location = New System.Drawing.Point(10, 251)
        Me.ckOpt_6.Name = "ckOpt_6"
        Me.ckOpt_6.Size = New System.Drawing.Size(79, 16)
        Me.ckOpt_6.TabIndex = 261
        Me.ckOpt_6.Text = "オプション6"
        Me.ckOpt_6.UseVisualStyleBackColor = True
        '
        'ckOpt_5
        '
        Me.ckOpt_5.AutoSize = True
        Me.ckOpt_5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckOpt_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckOpt_5.Location = New System.Drawing.Point(10, 227)
        Me.ckOpt_5.Name = "ckOpt_5"
        Me.ckOpt_5.Size = New System.Drawing.Size(79, 16)
        Me.ckOpt_5.TabIndex = 260
        Me.ckOpt_5.Text = "オプション5"
        Me.ckOpt_5.UseVisualStyleBackColor = True
        '
        'ckOpt_4
        '
        Me.ckOpt_4.AutoSize = True
        Me.ckOpt_4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckOpt_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckOpt_4.Location = New System.Drawing.Point(10, 203)
        Me.ckOpt_4.Name = "ckOpt_4"
        Me.ckOpt_4.Size = New System.Drawing.Size(79, 16)
        Me.ckOpt_4.TabIndex = 259
        Me.ckOpt_4.Text = "オプション4"
        Me.ckOpt_4.UseVisualStyleBackColor = True
        '
        'ckOpt_3
        '
        Me.ckOpt_3.AutoSize = True
        Me.ckOpt_3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckOpt_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckOpt_3.Location = New System.Drawing.Point(10, 179)
        Me.ckOpt_3.Name = "ckOpt_3"
        Me.ckOpt_3.Size = New System.Drawing.Size(79, 16)
        Me.ckOpt_3.TabIndex = 258
        Me.ckOpt_3.Text = "オプション3"
        Me.ckOpt_3.UseVisualStyleBackColor = True
        '
        'ckOpt_2
        '
        Me.ckOpt_2.AutoSize = True
        Me.ckOpt_2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckOpt_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckOpt_2.Location = New System.Drawing.Point(10, 155)
        Me.ckOpt_2.Name = "ckOpt_2"
        Me.ckOpt_2.Size = New System.Drawing.Size(79, 16)
        Me.ckOpt_2.TabIndex = 257
        Me.ckOpt_2.Text = "オプション2"
        Me.ckOpt_2.UseVisualStyleBackColor = True
        '
        'ckOpt_1
        '
        Me.ckOpt_1.AutoSize = True
        Me.ckOpt_1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ckOpt_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckOpt_1.Location = New System.Drawing.Point(10, 131)
        Me.ckOpt_1.Name = "ckOpt_1"
        Me.ckOpt_1.Size = New System.Drawing.Size(79, 16)
        Me.ckOpt_1.TabIndex = 256
        Me.ckOpt_1.Text = "オプション1"
        Me.ckOpt_1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label73)
        Me.GroupBox2.Controls.Add(Me.cmbBoxQuantity)
        Me.GroupBox2.Controls.Add(Me.ComboBox11)
        Me.GroupBox2.Controls.Add(Me.Box_nameComboBox)
        Me.GroupBox2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(8, 358)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(472, 38)
        Me.GroupBox2.TabIndex = 225
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "オプションボックスをご希望の方は▼からお選び下さい"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Black
        Me.Label73.Location = New System.Drawing.Point(305, 20)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(18, 12)
        Me.Label73.TabIndex = 106
        Me.Label73.Text = "個"
        '
        'cmbBoxQuantity
        '
        Me.cmbBoxQuantity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoxQuantity.ForeColor = System.Drawing.Color.Black
        Me.cmbBoxQuantity.FormattingEnabled = True
        Me.cmbBoxQuantity.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbBoxQuantity.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.cmbBoxQuantity.Location = New System.Drawing.Point(253, 13)
        Me.cmbBoxQuantity.Name = "cmbBoxQuantity"
        Me.cmbBoxQuantity.Size = New System.Drawing.Size(50, 20)
        Me.cmbBoxQuantity.TabIndex = 105
        '
        'ComboBox11
        '
        Me.ComboBox11.DropDownHeight = 130
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.ForeColor = System.Drawing.Color.Black
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.IntegralHeight = False
        Me.ComboBox11.Items.AddRange(New Object() {"C-1(オレンジ)", "C-2(赤)", "C-3(ピンク)", "C-4(あずき)", "C-5(あずきエンボス)", "C-6(やまぶき)", "C-11(白エンボス)", "C-12(シナモンエンボス)", "C-13(黒エンボス)", "C-16(ネイビーエンボス)", "C-17(ブルーエンボス)", "C-18(ターコイズエンボス)", "艶ありC-19(グロスレッドブラウン)", "艶ありC-20(グロスチョコブラウン)", "艶ありC-21(グロスネイビー)", "艶ありC-22(グロスモスグリーン)", "艶ありC-23(グロスボルドー)", "艶ありC-24(グロスホワイト)", "艶ありC-25(グロスブラック)", "艶ありC-26(グロスグレー)"})
        Me.ComboBox11.Location = New System.Drawing.Point(329, 11)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(135, 20)
        Me.ComboBox11.TabIndex = 102
        '
        'Box_nameComboBox
        '
        Me.Box_nameComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Box_nameComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Box_nameComboBox.ForeColor = System.Drawing.Color.Black
        Me.Box_nameComboBox.FormattingEnabled = True
        Me.Box_nameComboBox.Location = New System.Drawing.Point(9, 12)
        Me.Box_nameComboBox.Name = "Box_nameComboBox"
        Me.Box_nameComboBox.Size = New System.Drawing.Size(236, 20)
        Me.Box_nameComboBox.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmbMiniQuantity)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.ComboBox12)
        Me.GroupBox4.Controls.Add(Me.MinibookComboBox)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(8, 398)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(472, 41)
        Me.GroupBox4.TabIndex = 221
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "ミニブック"
        '
        'cmbMiniQuantity
        '
        Me.cmbMiniQuantity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMiniQuantity.ForeColor = System.Drawing.Color.Black
        Me.cmbMiniQuantity.FormattingEnabled = True
        Me.cmbMiniQuantity.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbMiniQuantity.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.cmbMiniQuantity.Location = New System.Drawing.Point(253, 11)
        Me.cmbMiniQuantity.Name = "cmbMiniQuantity"
        Me.cmbMiniQuantity.Size = New System.Drawing.Size(50, 20)
        Me.cmbMiniQuantity.TabIndex = 105
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(305, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(18, 12)
        Me.Label19.TabIndex = 104
        Me.Label19.Text = "冊"
        '
        'ComboBox12
        '
        Me.ComboBox12.DropDownHeight = 130
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.DropDownWidth = 250
        Me.ComboBox12.ForeColor = System.Drawing.Color.Black
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.IntegralHeight = False
        Me.ComboBox12.Items.AddRange(New Object() {"C-1(オレンジ)", "C-2(赤)", "C-3(ピンク)", "C-4(あずき)", "C-5(あずきエンボス)", "C-6(やまぶき)", "C-11(白エンボス)", "C-12(シナモンエンボス)", "C-13(黒エンボス)", "C-14(パウダーピンクエンボス)", "C-15(ラベンダーエンボス)", "C-16(ネイビーエンボス)", "C-17(ブルーエンボス)", "C-18(ターコイズエンボス)", "艶ありC-19(グロスレッドブラウン)", "艶ありC-20(グロスチョコブラウン)", "艶ありC-21(グロスネイビー)", "艶ありC-22(グロスモスグリーン)", "艶ありC-23(グロスボルドー)", "艶ありC-24(グロスホワイト)", "艶ありC-25(グロスブラック)", "艶ありC-26(グロスグレー)"})
        Me.ComboBox12.Location = New System.Drawing.Point(329, 12)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(135, 20)
        Me.ComboBox12.TabIndex = 103
        '
        'MinibookComboBox
        '
        Me.MinibookComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MinibookComboBox.DropDownWidth = 280
        Me.MinibookComboBox.ForeColor = System.Drawing.Color.Black
        Me.MinibookComboBox.FormattingEnabled = True
        Me.MinibookComboBox.Location = New System.Drawing.Point(8, 12)
        Me.MinibookComboBox.Name = "MinibookComboBox"
        Me.MinibookComboBox.Size = New System.Drawing.Size(237, 20)
        Me.MinibookComboBox.TabIndex = 3
        '
        'grpOption3
        '
        Me.grpOption3.Controls.Add(Me.ComboBox10)
        Me.grpOption3.ForeColor = System.Drawing.Color.Black
        Me.grpOption3.Location = New System.Drawing.Point(360, 221)
        Me.grpOption3.Name = "grpOption3"
        Me.grpOption3.Size = New System.Drawing.Size(121, 40)
        Me.grpOption3.TabIndex = 208
        Me.grpOption3.TabStop = False
        Me.grpOption3.Text = "背表紙色"
        '
        'ComboBox10
        '
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.DropDownWidth = 300
        Me.ComboBox10.ForeColor = System.Drawing.Color.Black
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Items.AddRange(New Object() {"おまかせ", "白", "黒", "青", "茶", "エンジ"})
        Me.ComboBox10.Location = New System.Drawing.Point(8, 14)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(107, 20)
        Me.ComboBox10.TabIndex = 0
        '
        'grpOption2
        '
        Me.grpOption2.Controls.Add(Me.ComboBox1)
        Me.grpOption2.ForeColor = System.Drawing.Color.Black
        Me.grpOption2.Location = New System.Drawing.Point(360, 176)
        Me.grpOption2.Name = "grpOption2"
        Me.grpOption2.Size = New System.Drawing.Size(120, 40)
        Me.grpOption2.TabIndex = 207
        Me.grpOption2.TabStop = False
        Me.grpOption2.Text = "バリエーション"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownHeight = 300
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.DropDownWidth = 300
        Me.ComboBox1.ForeColor = System.Drawing.Color.Black
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.IntegralHeight = False
        Me.ComboBox1.Location = New System.Drawing.Point(8, 13)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(107, 20)
        Me.ComboBox1.TabIndex = 0
        '
        'grpOption1
        '
        Me.grpOption1.Controls.Add(Me.ComboBox15)
        Me.grpOption1.ForeColor = System.Drawing.Color.Black
        Me.grpOption1.Location = New System.Drawing.Point(360, 131)
        Me.grpOption1.Name = "grpOption1"
        Me.grpOption1.Size = New System.Drawing.Size(120, 40)
        Me.grpOption1.TabIndex = 206
        Me.grpOption1.TabStop = False
        Me.grpOption1.Text = "テンプレート"
        '
        'ComboBox15
        '
        Me.ComboBox15.DropDownHeight = 130
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.DropDownWidth = 300
        Me.ComboBox15.ForeColor = System.Drawing.Color.Black
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.IntegralHeight = False
        Me.ComboBox15.Location = New System.Drawing.Point(8, 13)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(107, 20)
        Me.ComboBox15.TabIndex = 0
        '
        'lbl_DATA_ALBUM_AL_HYOU
        '
        Me.lbl_DATA_ALBUM_AL_HYOU.AutoSize = True
        Me.lbl_DATA_ALBUM_AL_HYOU.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_DATA_ALBUM_AL_HYOU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_DATA_ALBUM_AL_HYOU.Location = New System.Drawing.Point(6, 104)
        Me.lbl_DATA_ALBUM_AL_HYOU.Name = "lbl_DATA_ALBUM_AL_HYOU"
        Me.lbl_DATA_ALBUM_AL_HYOU.Size = New System.Drawing.Size(31, 12)
        Me.lbl_DATA_ALBUM_AL_HYOU.TabIndex = 187
        Me.lbl_DATA_ALBUM_AL_HYOU.Text = "表紙"
        '
        'Hyoushi_nameComboBox
        '
        Me.Hyoushi_nameComboBox.DropDownHeight = 500
        Me.Hyoushi_nameComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Hyoushi_nameComboBox.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Hyoushi_nameComboBox.ForeColor = System.Drawing.Color.Black
        Me.Hyoushi_nameComboBox.FormattingEnabled = True
        Me.Hyoushi_nameComboBox.IntegralHeight = False
        Me.Hyoushi_nameComboBox.Location = New System.Drawing.Point(79, 100)
        Me.Hyoushi_nameComboBox.Name = "Hyoushi_nameComboBox"
        Me.Hyoushi_nameComboBox.Size = New System.Drawing.Size(313, 23)
        Me.Hyoushi_nameComboBox.TabIndex = 186
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.ForeColor = System.Drawing.Color.Black
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"おまかせ", "白", "黒"})
        Me.ComboBox2.Location = New System.Drawing.Point(363, 275)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(118, 20)
        Me.ComboBox2.TabIndex = 184
        '
        'lbl_ALBUM_AL_BASE_COL
        '
        Me.lbl_ALBUM_AL_BASE_COL.AutoSize = True
        Me.lbl_ALBUM_AL_BASE_COL.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_ALBUM_AL_BASE_COL.ForeColor = System.Drawing.Color.Black
        Me.lbl_ALBUM_AL_BASE_COL.Location = New System.Drawing.Point(302, 278)
        Me.lbl_ALBUM_AL_BASE_COL.Name = "lbl_ALBUM_AL_BASE_COL"
        Me.lbl_ALBUM_AL_BASE_COL.Size = New System.Drawing.Size(57, 12)
        Me.lbl_ALBUM_AL_BASE_COL.TabIndex = 183
        Me.lbl_ALBUM_AL_BASE_COL.Text = "土台紙色"
        '
        'mensituComboBox
        '
        Me.mensituComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mensituComboBox.ForeColor = System.Drawing.Color.Black
        Me.mensituComboBox.FormattingEnabled = True
        Me.mensituComboBox.Location = New System.Drawing.Point(111, 275)
        Me.mensituComboBox.Name = "mensituComboBox"
        Me.mensituComboBox.Size = New System.Drawing.Size(185, 20)
        Me.mensituComboBox.TabIndex = 182
        '
        'lbl_ALBUM_AL_IN_MEN
        '
        Me.lbl_ALBUM_AL_IN_MEN.AutoSize = True
        Me.lbl_ALBUM_AL_IN_MEN.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_ALBUM_AL_IN_MEN.ForeColor = System.Drawing.Color.Black
        Me.lbl_ALBUM_AL_IN_MEN.Location = New System.Drawing.Point(6, 278)
        Me.lbl_ALBUM_AL_IN_MEN.Name = "lbl_ALBUM_AL_IN_MEN"
        Me.lbl_ALBUM_AL_IN_MEN.Size = New System.Drawing.Size(44, 12)
        Me.lbl_ALBUM_AL_IN_MEN.TabIndex = 181
        Me.lbl_ALBUM_AL_IN_MEN.Text = "中面質"
        '
        'ComboBox9
        '
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.DropDownWidth = 200
        Me.ComboBox9.ForeColor = System.Drawing.Color.Black
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Location = New System.Drawing.Point(111, 300)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(369, 20)
        Me.ComboBox9.TabIndex = 180
        '
        'lbl_ALBUM_AL_IN_UVMEN
        '
        Me.lbl_ALBUM_AL_IN_UVMEN.AutoSize = True
        Me.lbl_ALBUM_AL_IN_UVMEN.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_ALBUM_AL_IN_UVMEN.ForeColor = System.Drawing.Color.Black
        Me.lbl_ALBUM_AL_IN_UVMEN.Location = New System.Drawing.Point(6, 304)
        Me.lbl_ALBUM_AL_IN_UVMEN.Name = "lbl_ALBUM_AL_IN_UVMEN"
        Me.lbl_ALBUM_AL_IN_UVMEN.Size = New System.Drawing.Size(99, 12)
        Me.lbl_ALBUM_AL_IN_UVMEN.TabIndex = 179
        Me.lbl_ALBUM_AL_IN_UVMEN.Text = "中ページラミネート"
        '
        'TextBox13
        '
        Me.TextBox13.Enabled = False
        Me.TextBox13.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox13.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBox13.Location = New System.Drawing.Point(406, 103)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(51, 20)
        Me.TextBox13.TabIndex = 177
        Me.TextBox13.Text = "1"
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT
        '
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.AutoSize = True
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.ForeColor = System.Drawing.Color.Black
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Location = New System.Drawing.Point(462, 106)
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Name = "lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT"
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Size = New System.Drawing.Size(21, 13)
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.TabIndex = 176
        Me.lbl_DATA_ALBUM_AL_ORDER_NUM_UNIT.Text = "冊"
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownHeight = 400
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox8.ForeColor = System.Drawing.Color.Black
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.ComboBox8.IntegralHeight = False
        Me.ComboBox8.Location = New System.Drawing.Point(415, 68)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(65, 24)
        Me.ComboBox8.TabIndex = 174
        '
        'lbl_ALBUM_AL_PAGE
        '
        Me.lbl_ALBUM_AL_PAGE.AutoSize = True
        Me.lbl_ALBUM_AL_PAGE.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_ALBUM_AL_PAGE.ForeColor = System.Drawing.Color.Black
        Me.lbl_ALBUM_AL_PAGE.Location = New System.Drawing.Point(358, 74)
        Me.lbl_ALBUM_AL_PAGE.Name = "lbl_ALBUM_AL_PAGE"
        Me.lbl_ALBUM_AL_PAGE.Size = New System.Drawing.Size(51, 12)
        Me.lbl_ALBUM_AL_PAGE.TabIndex = 173
        Me.lbl_ALBUM_AL_PAGE.Text = "ページ数"
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownHeight = 200
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.DropDownWidth = 200
        Me.ComboBox7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox7.ForeColor = System.Drawing.Color.Black
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.IntegralHeight = False
        Me.ComboBox7.Location = New System.Drawing.Point(79, 68)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(273, 23)
        Me.ComboBox7.TabIndex = 172
        '
        'lbl_ALBUM_AL_SIZE
        '
        Me.lbl_ALBUM_AL_SIZE.AutoSize = True
        Me.lbl_ALBUM_AL_SIZE.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_ALBUM_AL_SIZE.ForeColor = System.Drawing.Color.Black
        Me.lbl_ALBUM_AL_SIZE.Location = New System.Drawing.Point(6, 74)
        Me.lbl_ALBUM_AL_SIZE.Name = "lbl_ALBUM_AL_SIZE"
        Me.lbl_ALBUM_AL_SIZE.Size = New System.Drawing.Size(73, 12)
        Me.lbl_ALBUM_AL_SIZE.TabIndex = 171
        Me.lbl_ALBUM_AL_SIZE.Text = "サイズ(仕様)"
        '
        'ComboBox6
        '
        Me.ComboBox6.DataSource = Me.Dbo_CSV_DATA_ALBUM_AL_ALBUMBindingSource
        Me.ComboBox6.DisplayMember = "ALBM_NM"
        Me.ComboBox6.DropDownHeight = 700
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.DropDownWidth = 500
        Me.ComboBox6.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox6.ForeColor = System.Drawing.Color.RoyalBlue
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.IntegralHeight = False
        Me.ComboBox6.Location = New System.Drawing.Point(8, 27)
        Me.ComboBox6.MaxDropDownItems = 20
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(472, 35)
        Me.ComboBox6.TabIndex = 168
        '
        'Dbo_CSV_DATA_ALBUM_AL_ALBUMBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUMBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_ALBUM"
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUMBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'ALBUM_DBDataSet
        '
        Me.ALBUM_DBDataSet.DataSetName = "ALBUM_DBDataSet"
        Me.ALBUM_DBDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.Location = New System.Drawing.Point(5, 9)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(104, 15)
        Me.Label64.TabIndex = 167
        Me.Label64.Text = "アルバムの種類"
        '
        'ast_txt
        '
        Me.ast_txt.Location = New System.Drawing.Point(1060, 467)
        Me.ast_txt.Multiline = True
        Me.ast_txt.Name = "ast_txt"
        Me.ast_txt.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.ast_txt.Size = New System.Drawing.Size(422, 112)
        Me.ast_txt.TabIndex = 0
        Me.ast_txt.WordWrap = False
        '
        'Dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_MINITableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_MINITableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATETableAdapter = Nothing
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter = Me.Dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter
        Me.TableAdapterManager.dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter = Nothing
        Me.TableAdapterManager.dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter = Nothing
        Me.TableAdapterManager.UpdateOrder = DALNOLOR.ALBUM_DBDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_MINITableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_MINITableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter.ClearBeforeFill = True
        '
        'Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE"
        Me.Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_BASE_COLBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_BASE_COLBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_BASE_COL"
        Me.Dbo_CSV_DATA_ALBUM_AL_BASE_COLBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_BB_STYLEBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_BB_STYLEBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_BB_STYLE"
        Me.Dbo_CSV_DATA_ALBUM_AL_BB_STYLEBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_BOXBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_BOXBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_BOX"
        Me.Dbo_CSV_DATA_ALBUM_AL_BOXBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_BOX_COLBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_BOX_COLBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_BOX_COL"
        Me.Dbo_CSV_DATA_ALBUM_AL_BOX_COLBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOUBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOUBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_HYOU"
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOUBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD"
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOU_COLBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_COLBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_HYOU_COL"
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_COLBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOU_IDBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_IDBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_HYOU_ID"
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_IDBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL"
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP"
        Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_IN_MENBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_MENBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_IN_MEN"
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_MENBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_IN_UVMENBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_UVMENBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_IN_UVMEN"
        Me.Dbo_CSV_DATA_ALBUM_AL_IN_UVMENBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_MINIBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_MINIBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_MINI"
        Me.Dbo_CSV_DATA_ALBUM_AL_MINIBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_OPTBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_OPTBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_OPT"
        Me.Dbo_CSV_DATA_ALBUM_AL_OPTBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU"
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU"
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUABindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUABindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA"
        Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUABindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_ORDER_NUM"
        Me.Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_PAGEBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_PAGEBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_PAGE"
        Me.Dbo_CSV_DATA_ALBUM_AL_PAGEBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_AL_SIZEBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_AL_SIZEBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_AL_SIZE"
        Me.Dbo_CSV_DATA_ALBUM_AL_SIZEBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_MAS_SIZEBindingSource
        '
        Me.Dbo_CSV_DATA_ALBUM_MAS_SIZEBindingSource.DataMember = "dbo_CSV_DATA_ALBUM_MAS_SIZE"
        Me.Dbo_CSV_DATA_ALBUM_MAS_SIZEBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter
        '
        Me.Dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter.ClearBeforeFill = True
        '
        'Dbo_SV_DATA_ALBUM_AL_MINI_COLBindingSource
        '
        Me.Dbo_SV_DATA_ALBUM_AL_MINI_COLBindingSource.DataMember = "dbo_SV_DATA_ALBUM_AL_MINI_COL"
        Me.Dbo_SV_DATA_ALBUM_AL_MINI_COLBindingSource.DataSource = Me.ALBUM_DBDataSet
        '
        'Dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter
        '
        Me.Dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter.ClearBeforeFill = True
        '
        'frmCustomSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 643)
        Me.Controls.Add(Me.ast_Panel1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmCustomSet"
        Me.Text = "お客様専用商品名編集"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ast_Panel1.ResumeLayout(False)
        Me.ast_Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.grpOption3.ResumeLayout(False)
        Me.grpOption2.ResumeLayout(False)
        Me.grpOption1.ResumeLayout(False)
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_ALBUMBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ALBUM_DBDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_BASE_COLBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_BB_STYLEBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_BOXBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_BOX_COLBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_HYOUBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_COLBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_IDBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_IN_MENBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_IN_UVMENBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_MINIBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_OPTBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUABindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_PAGEBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_AL_SIZEBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_CSV_DATA_ALBUM_MAS_SIZEBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dbo_SV_DATA_ALBUM_AL_MINI_COLBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
