<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPhotoRunOrdervb
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlTitle = New System.Windows.Forms.Panel()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.pnlUnder = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.pnlsendData = New System.Windows.Forms.Panel()
        Me.pnlNTargetPic = New System.Windows.Forms.Panel()
        Me.RasterImageViewer1 = New Leadtools.WinForms.RasterImageViewer()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.pnlMovieFile = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.pnlThumb = New System.Windows.Forms.Panel()
        Me.RasterThumbnailBrowser1 = New Leadtools.WinForms.RasterThumbnailBrowser()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.登録削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.全ての登録を削除するToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RasterImageViewer2 = New Leadtools.WinForms.RasterImageViewer()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.pnlDoragDorp = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.pnlTitle.SuspendLayout()
        Me.pnlCaption.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.pnlUnder.SuspendLayout()
        Me.pnlsendData.SuspendLayout()
        Me.pnlNTargetPic.SuspendLayout()
        Me.pnlMovieFile.SuspendLayout()
        Me.pnlThumb.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlDoragDorp.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTitle
        '
        Me.pnlTitle.Controls.Add(Me.RadioButton3)
        Me.pnlTitle.Controls.Add(Me.RadioButton2)
        Me.pnlTitle.Controls.Add(Me.RadioButton1)
        Me.pnlTitle.Controls.Add(Me.Label1)
        Me.pnlTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTitle.Location = New System.Drawing.Point(0, 0)
        Me.pnlTitle.Name = "pnlTitle"
        Me.pnlTitle.Size = New System.Drawing.Size(392, 112)
        Me.pnlTitle.TabIndex = 0
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(28, 34)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(200, 17)
        Me.RadioButton3.TabIndex = 7
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "スライドショーの作成依頼をする"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(28, 82)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(245, 17)
        Me.RadioButton2.TabIndex = 6
        Me.RadioButton2.Text = "作成済みの動画でフォトランを入稿する"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(28, 58)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(335, 17)
        Me.RadioButton1.TabIndex = 5
        Me.RadioButton1.Text = "スライドショーの作成依頼をする（追加カットを入稿する）"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(172, 18)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "　フォトランのお申込み　"
        '
        'pnlCaption
        '
        Me.pnlCaption.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlCaption.Controls.Add(Me.GroupBox3)
        Me.pnlCaption.Controls.Add(Me.GroupBox2)
        Me.pnlCaption.Controls.Add(Me.GroupBox1)
        Me.pnlCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCaption.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnlCaption.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.pnlCaption.Location = New System.Drawing.Point(0, 112)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(392, 120)
        Me.pnlCaption.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.ForeColor = System.Drawing.Color.White
        Me.GroupBox3.Location = New System.Drawing.Point(10, 194)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(370, 81)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "説明"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(7, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(163, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "ドラッグ＆ドロップしてください"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(7, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(271, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "ターゲット画像は最終ページに使用されるものを"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(7, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "編集済の動画を登録してください。"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(10, 130)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(370, 150)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "説明"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(9, 36)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(185, 13)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "スライドショーを作成いたします。"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(10, 125)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(250, 13)
        Me.Label18.TabIndex = 8
        Me.Label18.Text = "選曲につきましては弊社おまかせとなります。"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(10, 107)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(281, 13)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "弊社が使用許可を得た音源を使用しております。"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(10, 54)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(241, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "追加カットをドラッグ＆ドロップしてください。"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(10, 90)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(294, 12)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "（画像数が 15カット ～ 40カット となるようにお願いいたします）"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(10, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(352, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "使用できる画像の種類はJPG TIF PSD PNGとなっております"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(10, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(300, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "ご注文商品に使用された画像+追加カットを使用して"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(10, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(370, 101)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "説明"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(10, 75)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(250, 13)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "選曲につきましては弊社おまかせとなります。"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(10, 56)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(281, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "弊社が使用許可を得た音源を使用しております。"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(10, 37)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(185, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "スライドショーを作成いたします。"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(10, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(306, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "ご注文いただいた商品に使用する画像のみを使用して"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 697)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(392, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(200, 16)
        '
        'pnlUnder
        '
        Me.pnlUnder.Controls.Add(Me.Button2)
        Me.pnlUnder.Controls.Add(Me.Button1)
        Me.pnlUnder.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlUnder.Location = New System.Drawing.Point(0, 653)
        Me.pnlUnder.Name = "pnlUnder"
        Me.pnlUnder.Size = New System.Drawing.Size(392, 44)
        Me.pnlUnder.TabIndex = 3
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(8, 16)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(157, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "フォトランお申込みの削除"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(238, 7)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(137, 32)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "決　　定"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'pnlsendData
        '
        Me.pnlsendData.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlsendData.Controls.Add(Me.pnlNTargetPic)
        Me.pnlsendData.Controls.Add(Me.pnlMovieFile)
        Me.pnlsendData.Location = New System.Drawing.Point(0, 233)
        Me.pnlsendData.Name = "pnlsendData"
        Me.pnlsendData.Size = New System.Drawing.Size(392, 163)
        Me.pnlsendData.TabIndex = 4
        '
        'pnlNTargetPic
        '
        Me.pnlNTargetPic.AllowDrop = True
        Me.pnlNTargetPic.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlNTargetPic.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlNTargetPic.Controls.Add(Me.RasterImageViewer1)
        Me.pnlNTargetPic.Controls.Add(Me.TextBox1)
        Me.pnlNTargetPic.Controls.Add(Me.Button3)
        Me.pnlNTargetPic.Controls.Add(Me.Label11)
        Me.pnlNTargetPic.Controls.Add(Me.Label12)
        Me.pnlNTargetPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNTargetPic.Location = New System.Drawing.Point(0, 60)
        Me.pnlNTargetPic.Name = "pnlNTargetPic"
        Me.pnlNTargetPic.Size = New System.Drawing.Size(392, 103)
        Me.pnlNTargetPic.TabIndex = 19
        '
        'RasterImageViewer1
        '
        Me.RasterImageViewer1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.RasterImageViewer1.HorizontalAlignMode = Leadtools.RasterPaintAlignMode.Center
        Me.RasterImageViewer1.Location = New System.Drawing.Point(293, 7)
        Me.RasterImageViewer1.Name = "RasterImageViewer1"
        Me.RasterImageViewer1.Size = New System.Drawing.Size(80, 80)
        Me.RasterImageViewer1.SizeMode = Leadtools.RasterPaintSizeMode.Stretch
        Me.RasterImageViewer1.TabIndex = 90
        Me.RasterImageViewer1.VerticalAlignMode = Leadtools.RasterPaintAlignMode.Center
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(6, 40)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(271, 19)
        Me.TextBox1.TabIndex = 4
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(211, 65)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(70, 23)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "参照"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(7, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(268, 12)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "またはテキストエリアにドラッグ＆ドロップしてください。"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(7, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(245, 12)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "ターゲット画像ファイルを右の「参照」より選択、"
        '
        'pnlMovieFile
        '
        Me.pnlMovieFile.AllowDrop = True
        Me.pnlMovieFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMovieFile.Controls.Add(Me.Button4)
        Me.pnlMovieFile.Controls.Add(Me.Label8)
        Me.pnlMovieFile.Controls.Add(Me.TextBox2)
        Me.pnlMovieFile.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMovieFile.ForeColor = System.Drawing.Color.White
        Me.pnlMovieFile.Location = New System.Drawing.Point(0, 0)
        Me.pnlMovieFile.Name = "pnlMovieFile"
        Me.pnlMovieFile.Size = New System.Drawing.Size(392, 60)
        Me.pnlMovieFile.TabIndex = 18
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(294, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 6
        Me.Button4.Text = "参照"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(4, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(209, 12)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "動画ファイルの選択(mov、mp4、wmv、avi)"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(5, 29)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(365, 19)
        Me.TextBox2.TabIndex = 4
        '
        'pnlThumb
        '
        Me.pnlThumb.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlThumb.Controls.Add(Me.pnlDoragDorp)
        Me.pnlThumb.Controls.Add(Me.RasterThumbnailBrowser1)
        Me.pnlThumb.Controls.Add(Me.ListBox1)
        Me.pnlThumb.Controls.Add(Me.Panel1)
        Me.pnlThumb.Location = New System.Drawing.Point(0, 397)
        Me.pnlThumb.Name = "pnlThumb"
        Me.pnlThumb.Size = New System.Drawing.Size(392, 227)
        Me.pnlThumb.TabIndex = 5
        '
        'RasterThumbnailBrowser1
        '
        Me.RasterThumbnailBrowser1.AllowDrop = True
        Me.RasterThumbnailBrowser1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.RasterThumbnailBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RasterThumbnailBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.RasterThumbnailBrowser1.Name = "RasterThumbnailBrowser1"
        Me.RasterThumbnailBrowser1.Size = New System.Drawing.Size(392, 125)
        Me.RasterThumbnailBrowser1.TabIndex = 22
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.登録削除ToolStripMenuItem, Me.全ての登録を削除するToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(178, 48)
        '
        '登録削除ToolStripMenuItem
        '
        Me.登録削除ToolStripMenuItem.Name = "登録削除ToolStripMenuItem"
        Me.登録削除ToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.登録削除ToolStripMenuItem.Text = "登録削除"
        '
        '全ての登録を削除するToolStripMenuItem
        '
        Me.全ての登録を削除するToolStripMenuItem.Name = "全ての登録を削除するToolStripMenuItem"
        Me.全ての登録を削除するToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.全ての登録を削除するToolStripMenuItem.Text = "全ての登録を削除する"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(19, 17)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.ScrollAlwaysVisible = True
        Me.ListBox1.Size = New System.Drawing.Size(214, 88)
        Me.ListBox1.TabIndex = 21
        '
        'Panel1
        '
        Me.Panel1.AllowDrop = True
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.RasterImageViewer2)
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 125)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(392, 102)
        Me.Panel1.TabIndex = 20
        '
        'RasterImageViewer2
        '
        Me.RasterImageViewer2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.RasterImageViewer2.HorizontalAlignMode = Leadtools.RasterPaintAlignMode.Center
        Me.RasterImageViewer2.Location = New System.Drawing.Point(293, 7)
        Me.RasterImageViewer2.Name = "RasterImageViewer2"
        Me.RasterImageViewer2.Size = New System.Drawing.Size(80, 80)
        Me.RasterImageViewer2.SizeMode = Leadtools.RasterPaintSizeMode.Stretch
        Me.RasterImageViewer2.TabIndex = 90
        Me.RasterImageViewer2.VerticalAlignMode = Leadtools.RasterPaintAlignMode.Center
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(6, 40)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(271, 19)
        Me.TextBox3.TabIndex = 4
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(211, 65)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(70, 23)
        Me.Button5.TabIndex = 3
        Me.Button5.Text = "参照"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(7, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(259, 12)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "またはテキストエリアにドラッグ＆ドロップしてください"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(7, 6)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(245, 12)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "ターゲット画像ファイルを右の「参照」より選択、"
        '
        'pnlDoragDorp
        '
        Me.pnlDoragDorp.AllowDrop = True
        Me.pnlDoragDorp.Controls.Add(Me.Label21)
        Me.pnlDoragDorp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDoragDorp.Location = New System.Drawing.Point(0, 0)
        Me.pnlDoragDorp.Name = "pnlDoragDorp"
        Me.pnlDoragDorp.Size = New System.Drawing.Size(392, 125)
        Me.pnlDoragDorp.TabIndex = 24
        '
        'Label21
        '
        Me.Label21.AllowDrop = True
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label21.Location = New System.Drawing.Point(45, 58)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(292, 16)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "ここにファイルをドラッグ＆ドロップして下さい"
        '
        'frmPhotoRunOrdervb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(392, 719)
        Me.Controls.Add(Me.pnlThumb)
        Me.Controls.Add(Me.pnlsendData)
        Me.Controls.Add(Me.pnlUnder)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.pnlTitle)
        Me.Name = "frmPhotoRunOrdervb"
        Me.Text = "フォトランのお申込み"
        Me.pnlTitle.ResumeLayout(False)
        Me.pnlTitle.PerformLayout()
        Me.pnlCaption.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlUnder.ResumeLayout(False)
        Me.pnlsendData.ResumeLayout(False)
        Me.pnlNTargetPic.ResumeLayout(False)
        Me.pnlNTargetPic.PerformLayout()
        Me.pnlMovieFile.ResumeLayout(False)
        Me.pnlMovieFile.PerformLayout()
        Me.pnlThumb.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlDoragDorp.ResumeLayout(False)
        Me.pnlDoragDorp.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlTitle As System.Windows.Forms.Panel
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlCaption As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pnlUnder As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents pnlsendData As System.Windows.Forms.Panel
    Friend WithEvents pnlMovieFile As System.Windows.Forms.Panel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents pnlNTargetPic As System.Windows.Forms.Panel
    Friend WithEvents RasterImageViewer1 As Leadtools.WinForms.RasterImageViewer
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents pnlThumb As System.Windows.Forms.Panel
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RasterImageViewer2 As Leadtools.WinForms.RasterImageViewer
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents RasterThumbnailBrowser1 As Leadtools.WinForms.RasterThumbnailBrowser
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 登録削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全ての登録を削除するToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents pnlDoragDorp As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label

End Class
