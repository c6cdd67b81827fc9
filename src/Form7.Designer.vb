<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form7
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form7))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLog = New System.Windows.Forms.TextBox()
        Me.cmdAbort = New System.Windows.Forms.Button()
        Me.cmdPut = New System.Windows.Forms.Button()
        Me.txtRemoteRoot = New System.Windows.Forms.TextBox()
        Me.txtWildcard = New System.Windows.Forms.TextBox()
        Me.gbFTPServer = New System.Windows.Forms.GroupBox()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.lblPass = New System.Windows.Forms.Label()
        Me.txtPass = New System.Windows.Forms.TextBox()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.lblHost = New System.Windows.Forms.Label()
        Me.txtHost = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Ftp1 = New Dart.Ftp.Ftp(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Ftp3 = New Dart.Ftp.Ftp(Me.components)
        Me.gbFTPServer.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(418, 99)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(399, 19)
        Me.TextBox1.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(419, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 12)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "テンポラリーフォルダの場所"
        '
        'txtLog
        '
        Me.txtLog.ForeColor = System.Drawing.Color.Black
        Me.txtLog.Location = New System.Drawing.Point(12, 221)
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLog.Size = New System.Drawing.Size(370, 93)
        Me.txtLog.TabIndex = 49
        '
        'cmdAbort
        '
        Me.cmdAbort.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.cmdAbort.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdAbort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAbort.Location = New System.Drawing.Point(297, 177)
        Me.cmdAbort.Name = "cmdAbort"
        Me.cmdAbort.Size = New System.Drawing.Size(85, 38)
        Me.cmdAbort.TabIndex = 51
        Me.cmdAbort.Text = "中断"
        Me.cmdAbort.UseVisualStyleBackColor = False
        '
        'cmdPut
        '
        Me.cmdPut.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.cmdPut.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdPut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPut.Location = New System.Drawing.Point(117, 177)
        Me.cmdPut.Name = "cmdPut"
        Me.cmdPut.Size = New System.Drawing.Size(174, 38)
        Me.cmdPut.TabIndex = 50
        Me.cmdPut.Text = "送信開始"
        Me.cmdPut.UseVisualStyleBackColor = False
        '
        'txtRemoteRoot
        '
        Me.txtRemoteRoot.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRemoteRoot.Location = New System.Drawing.Point(420, 49)
        Me.txtRemoteRoot.Name = "txtRemoteRoot"
        Me.txtRemoteRoot.Size = New System.Drawing.Size(0, 19)
        Me.txtRemoteRoot.TabIndex = 53
        Me.txtRemoteRoot.Text = "/ntordrsw/upload"
        '
        'txtWildcard
        '
        Me.txtWildcard.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWildcard.Location = New System.Drawing.Point(420, 12)
        Me.txtWildcard.Name = "txtWildcard"
        Me.txtWildcard.Size = New System.Drawing.Size(0, 19)
        Me.txtWildcard.TabIndex = 52
        '
        'gbFTPServer
        '
        Me.gbFTPServer.Controls.Add(Me.lblPort)
        Me.gbFTPServer.Controls.Add(Me.txtPort)
        Me.gbFTPServer.Controls.Add(Me.lblPass)
        Me.gbFTPServer.Controls.Add(Me.txtPass)
        Me.gbFTPServer.Controls.Add(Me.lblUser)
        Me.gbFTPServer.Controls.Add(Me.txtUser)
        Me.gbFTPServer.Controls.Add(Me.lblHost)
        Me.gbFTPServer.Controls.Add(Me.txtHost)
        Me.gbFTPServer.Location = New System.Drawing.Point(420, 123)
        Me.gbFTPServer.Name = "gbFTPServer"
        Me.gbFTPServer.Size = New System.Drawing.Size(184, 128)
        Me.gbFTPServer.TabIndex = 54
        Me.gbFTPServer.TabStop = False
        Me.gbFTPServer.Text = "FTP サーバー"
        '
        'lblPort
        '
        Me.lblPort.Location = New System.Drawing.Point(16, 48)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(40, 16)
        Me.lblPort.TabIndex = 22
        Me.lblPort.Text = "ポート"
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(72, 48)
        Me.txtPort.MaxLength = 5
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(56, 19)
        Me.txtPort.TabIndex = 1
        Me.txtPort.Text = "21"
        '
        'lblPass
        '
        Me.lblPass.Location = New System.Drawing.Point(16, 94)
        Me.lblPass.Name = "lblPass"
        Me.lblPass.Size = New System.Drawing.Size(56, 16)
        Me.lblPass.TabIndex = 18
        Me.lblPass.Text = "パスワード"
        '
        'txtPass
        '
        Me.txtPass.Location = New System.Drawing.Point(72, 94)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.Size = New System.Drawing.Size(96, 19)
        Me.txtPass.TabIndex = 3
        Me.txtPass.Text = My.Settings.FtpPassword
        '
        'lblUser
        '
        Me.lblUser.Location = New System.Drawing.Point(16, 72)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(56, 16)
        Me.lblUser.TabIndex = 14
        Me.lblUser.Text = "ユーザー"
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(72, 70)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(96, 19)
        Me.txtUser.TabIndex = 2
        Me.txtUser.Text = My.Settings.FtpUser
        '
        'lblHost
        '
        Me.lblHost.Location = New System.Drawing.Point(16, 24)
        Me.lblHost.Name = "lblHost"
        Me.lblHost.Size = New System.Drawing.Size(40, 16)
        Me.lblHost.TabIndex = 10
        Me.lblHost.Text = "ホスト"
        '
        'txtHost
        '
        Me.txtHost.Location = New System.Drawing.Point(72, 24)
        Me.txtHost.Name = "txtHost"
        Me.txtHost.Size = New System.Drawing.Size(96, 19)
        Me.txtHost.TabIndex = 0
        Me.txtHost.Text = My.Settings.FtpHost
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(14, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(156, 12)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "ＺＩＰファイルを全て送信します"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(632, 80)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(137, 16)
        Me.CheckBox1.TabIndex = 56
        Me.CheckBox1.Text = "送信後ファイルを削除"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(258, 320)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(124, 23)
        Me.Button1.TabIndex = 57
        Me.Button1.Text = "閉じる"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(198, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(181, 25)
        Me.Button2.TabIndex = 58
        Me.Button2.Text = "テンポラリーフォルダの表示"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(17, 38)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.ScrollAlwaysVisible = True
        Me.ListBox1.Size = New System.Drawing.Size(361, 124)
        Me.ListBox1.TabIndex = 59
        '
        'Ftp1
        '
        Me.Ftp1.Connection.SocketOption.ReceiveTimeout = 30000
        Me.Ftp1.Connection.SocketOption.SendTimeout = 30000
        Me.Ftp1.Session.DataLocalEndPoint.Address = CType(resources.GetObject("resource.Address"), System.Net.IPAddress)
        Me.Ftp1.Session.LocalEndPoint.Address = CType(resources.GetObject("resource.Address1"), System.Net.IPAddress)
        Me.Ftp1.Session.Proxy.RemoteEndPoint.Address = CType(resources.GetObject("resource.Address2"), System.Net.IPAddress)
        Me.Ftp1.Session.RemoteEndPoint.Address = CType(resources.GetObject("resource.Address3"), System.Net.IPAddress)
        Me.Ftp1.Session.RemoteEndPoint.Port = 21
        Me.Ftp1.SynchronizingObject = Me
        Me.Ftp1.Timeout = 30000
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar1, Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 359)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(393, 22)
        Me.StatusStrip1.TabIndex = 60
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(200, 16)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(117, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'Ftp3
        '
        Me.Ftp3.Connection.SocketOption.ReceiveTimeout = 30000
        Me.Ftp3.Connection.SocketOption.SendTimeout = 30000
        Me.Ftp3.Session.DataLocalEndPoint.Address = CType(resources.GetObject("resource.Address4"), System.Net.IPAddress)
        Me.Ftp3.Session.LocalEndPoint.Address = CType(resources.GetObject("resource.Address5"), System.Net.IPAddress)
        Me.Ftp3.Session.Proxy.RemoteEndPoint.Address = CType(resources.GetObject("resource.Address6"), System.Net.IPAddress)
        Me.Ftp3.Session.RemoteEndPoint.Address = CType(resources.GetObject("resource.Address7"), System.Net.IPAddress)
        Me.Ftp3.Session.RemoteEndPoint.Port = 21
        Me.Ftp3.SynchronizingObject = Me
        Me.Ftp3.Timeout = 30000
        '
        'Form7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(393, 381)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.gbFTPServer)
        Me.Controls.Add(Me.txtRemoteRoot)
        Me.Controls.Add(Me.txtWildcard)
        Me.Controls.Add(Me.cmdAbort)
        Me.Controls.Add(Me.cmdPut)
        Me.Controls.Add(Me.txtLog)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "Form7"
        Me.Text = "まとめて送信"
        Me.gbFTPServer.ResumeLayout(False)
        Me.gbFTPServer.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLog As System.Windows.Forms.TextBox
    Friend WithEvents cmdAbort As System.Windows.Forms.Button
    Friend WithEvents cmdPut As System.Windows.Forms.Button
    Friend WithEvents txtRemoteRoot As System.Windows.Forms.TextBox
    Friend WithEvents txtWildcard As System.Windows.Forms.TextBox
    Friend WithEvents gbFTPServer As System.Windows.Forms.GroupBox
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents lblPass As System.Windows.Forms.Label
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents lblHost As System.Windows.Forms.Label
    Friend WithEvents txtHost As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Ftp1 As Dart.Ftp.Ftp
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Ftp3 As Dart.Ftp.Ftp
End Class
