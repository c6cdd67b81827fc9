' Collects the files for a photo-run order and records them in shared values that the rest of the
' program reads: a target image path (PR_Photo), a movie path (PR_Move), and a work folder of
' copied images (PR_SOUCE), together with the flags sendPhotoRun, MakePhotoRunData and
' MakePhotoRunData_Orignal. Three radio buttons switch the layout. RadioButton3 discards
' everything. RadioButton1 shows a thumbnail browser where dropped images are copied into the work
' folder. RadioButton2 shows text boxes for a target image and a movie. Load restores the layout
' from the shared values and starts the LEADTOOLS codecs, which FormClosed disposes. Button1
' validates the inputs and writes the shared values, and Button2 or the context-menu items cancel
' or remove registrations.
Imports System.IO
Imports Leadtools
Imports Leadtools.Codecs
Imports Leadtools.WinForms


Public Class frmPhotoRunOrdervb
    ''' <summary>
    ''' Created in Load after RasterCodecs.Startup and disposed in FormClosed. Used only by the
    ''' TextBox1 and TextBox3 previews, which read a stamp or the full image into
    ''' RasterImageViewer1.
    ''' </summary>
    Private codecs As RasterCodecs
    ''' <summary>
    ''' Holds the full path of the thumbnail last selected on its own. Because thumbnails are loaded
    ''' from PR_SOUCE, this points at the copy in the work folder, not at the file the user dropped.
    ''' Read by the single-file removal menu item.
    ''' </summary>
    Private selectFname As String = ""
    Private DragPath As String = ""
    ''' <summary>
    ''' True only while Load runs its CheckGoodsName block. This lets RadioButton2_CheckedChanged
    ''' tell a programmatic check apart from a user's choice, so it does not wipe the stored
    ''' registration.
    ''' </summary>
    Private loadingForm As Boolean = False

    ''' <summary>
    ''' Handles Click rather than CheckedChanged, so it runs only when the user clicks, not when
    ''' code sets Checked. It switches to the small 400x330 layout with only GroupBox1 and throws
    ''' away any work-folder registration. PR_Photo is left untouched.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        If RadioButton3.Checked Then
            Me.Size = New Size(400, 330)
            Me.GroupBox1.Visible = True
            Me.GroupBox1.Location = New Point(10, 6)
            Me.GroupBox2.Visible = False
            Me.GroupBox3.Visible = False
            Me.pnlsendData.Visible = False
            Me.pnlThumb.Visible = False
            Me.pnlCaption.Width = 392
            Me.pnlCaption.Height = 140

            ' The existence test also covers PR_SOUCE being empty, which Directory.Exists reports
            ' as false. The folder must be deleted before PR_SOUCE is cleared below, since the
            ' path is needed for the delete.
            If System.IO.Directory.Exists(PR_SOUCE) = True Then
                Call frmMain.DeleteDirectory(PR_SOUCE)
            End If
            Me.ListBox1.Items.Clear()
            Me.RasterThumbnailBrowser1.Items.Clear()
            Me.ToolStripProgressBar1.Value = 0
            sendPhotoRun = False
            MakePhotoRunData = False
            PR_Move = ""
            PR_SOUCE = ""
        End If
    End Sub

    ''' <summary>
    ''' Switches to the tall 561-pixel thumbnail layout. It clears the flags and stored paths but
    ''' leaves ListBox1 and the files on disk alone. The next drop recomputes PR_SOUCE as the fixed
    ''' work-folder path, and ListBox1's count decides whether that folder is emptied.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        If RadioButton1.Checked Then
            Me.Size = New Size(400, 561)
            Me.GroupBox2.Visible = True
            Me.GroupBox2.Location = New Point(10, 6)
            Me.GroupBox1.Visible = False
            Me.GroupBox3.Visible = False
            Me.pnlsendData.Visible = False
            Me.pnlCaption.Width = 392
            Me.pnlCaption.Height = 162
            pnlThumb.Visible = True
            pnlThumb.Dock = DockStyle.Fill
            sendPhotoRun = False
            MakePhotoRunData = False
            PR_Move = ""
            PR_SOUCE = ""
            ' The overlay panel is shown again each time this mode is chosen;
            ' pnlDoragDorp_DragEnter hides it as soon as a drag first enters it.
            pnlDoragDorp.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Handled on CheckedChanged, so it also fires when Load sets Checked in code, and again when
    ''' the button is unchecked; the Checked test skips the unchecked case.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            Me.Size = New Size(400, 475)
            Me.GroupBox3.Visible = True
            Me.GroupBox3.Location = New Point(10, 6)
            Me.GroupBox1.Visible = False
            Me.GroupBox2.Visible = False
            Me.pnlsendData.Visible = True
            pnlsendData.Dock = DockStyle.Fill
            Me.pnlThumb.Visible = False
            Me.pnlCaption.Width = 392
            Me.pnlCaption.Height = 96

            ' Clearing is skipped during Load so that a registration restored from the shared
            ' values is not deleted just because Load selected this mode.
            If Not loadingForm Then
                If System.IO.Directory.Exists(PR_SOUCE) = True Then
                    Call frmMain.DeleteDirectory(PR_SOUCE)
                End If
                Me.ListBox1.Items.Clear()
                Me.RasterThumbnailBrowser1.Items.Clear()
                Me.ToolStripProgressBar1.Value = 0
                sendPhotoRun = False
                MakePhotoRunData = False
                PR_Move = ""
                PR_SOUCE = ""
            End If

            ' The frmPRalert dialog is shown modally every time this option becomes checked,
            ' including the programmatic check made during Load.
            Dim dlg As New frmPRalert
            dlg.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Thumbnail items are cleared before the codec instances are disposed. Both instances (this
    ''' form's and the browser's) are disposed before RasterCodecs.Shutdown, mirroring the
    ''' Startup-then-construct order in Load.
    ''' </summary>
    Private Sub frmPhotoRunOrdervb_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.RasterThumbnailBrowser1.Items.Clear()
        codecs.Dispose()
        RasterThumbnailBrowser1.Codecs.Dispose()
        RasterCodecs.Shutdown()
    End Sub

    ''' <summary>
    ''' Load runs in three stages. It forces the send-data layout for certain goods names, labels
    ''' Button2 according to whether a registration exists, and starts the codecs. It then restores
    ''' one of three states from the shared values. The codecs must exist before TextBox1.Text is
    ''' set here, because that assignment triggers a preview.
    ''' </summary>
    Private Sub frmPhotoRunOrdervb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        loadingForm = True
        ' An empty CheckGoodsName skips the whole block, leaving the designer's title height and
        ' no mode preselected.
        If CheckGoodsName <> "" Then

            ' The five listed goods names all produce the same 400x395 send-data layout with a
            ' 35-pixel title. Any other non-empty name only enlarges the title to 112 and leaves
            ' the mode choice to the user.
            Select Case CheckGoodsName

                Case "ポストカード"
                    ' Setting Checked here runs RadioButton2_CheckedChanged before the form is
                    ' shown. While loading, that handler keeps the stored choice and shows
                    ' frmPRalert. The lines after it then override the window size it
                    ' set.
                    Me.RadioButton2.Checked = True
                    Me.pnlTitle.Height = 35
                    Me.Size = New Size(400, 395)
                    Me.GroupBox3.Visible = True
                    Me.GroupBox3.Location = New Point(10, 6)
                    Me.GroupBox1.Visible = False
                    Me.GroupBox2.Visible = False
                    Me.pnlsendData.Visible = True
                    pnlsendData.Dock = DockStyle.Fill
                    Me.pnlThumb.Visible = False

                Case "RAW現像"
                    Me.RadioButton2.Checked = True
                    Me.pnlTitle.Height = 35
                    Me.Size = New Size(400, 395)
                    Me.GroupBox3.Visible = True
                    Me.GroupBox3.Location = New Point(10, 6)
                    Me.GroupBox1.Visible = False
                    Me.GroupBox2.Visible = False
                    Me.pnlsendData.Visible = True
                    pnlsendData.Dock = DockStyle.Fill
                    Me.pnlThumb.Visible = False

                Case "その他"
                    Me.RadioButton2.Checked = True
                    Me.pnlTitle.Height = 35
                    Me.Size = New Size(400, 395)
                    Me.GroupBox3.Visible = True
                    Me.GroupBox3.Location = New Point(10, 6)
                    Me.GroupBox1.Visible = False
                    Me.GroupBox2.Visible = False
                    Me.pnlsendData.Visible = True
                    pnlsendData.Dock = DockStyle.Fill
                    Me.pnlThumb.Visible = False

                Case "ウェルカムボードおよび販促グッズ"
                    Me.RadioButton2.Checked = True
                    Me.pnlTitle.Height = 35
                    Me.Size = New Size(400, 395)
                    Me.GroupBox3.Visible = True
                    Me.GroupBox3.Location = New Point(10, 6)
                    Me.GroupBox1.Visible = False
                    Me.GroupBox2.Visible = False
                    Me.pnlsendData.Visible = True
                    pnlsendData.Dock = DockStyle.Fill
                    Me.pnlThumb.Visible = False

                Case "巻表紙"
                    Me.RadioButton2.Checked = True
                    Me.pnlTitle.Height = 35
                    Me.Size = New Size(400, 395)
                    Me.GroupBox3.Visible = True
                    Me.GroupBox3.Location = New Point(10, 6)
                    Me.GroupBox1.Visible = False
                    Me.GroupBox2.Visible = False
                    Me.pnlsendData.Visible = True
                    pnlsendData.Dock = DockStyle.Fill
                    Me.pnlThumb.Visible = False

                Case Else
                    ' Unlisted goods names get no preselected mode, so the user must pick one of
                    ' the radio buttons.
                    Me.pnlTitle.Height = 112
            End Select
        End If
        loadingForm = False

        ' Button2 becomes a cancel-registration button when a registration already exists;
        ' Button2_Click tests the same two flags to decide what to do.
        If sendPhotoRun Or MakePhotoRunData_Orignal Then
            Me.Button2.Text = "フォトラン登録の削除"
        Else
            Me.Button2.Text = "閉じる"
        End If
        ' Panel1, the drop target that fills TextBox3, is collapsed to zero height here, which
        ' hides it.
        Me.Panel1.Height = 0
        ' Startup must run before any RasterCodecs is constructed. Two separate instances are
        ' made: one for the previews and one owned by the thumbnail browser.
        RasterCodecs.Startup()
        codecs = New RasterCodecs()
        RasterThumbnailBrowser1.Codecs = New RasterCodecs
        ' Restores one of three states. A work folder marked by MakePhotoRunData reopens the
        ' thumbnail mode. A stored movie and photo refill the text boxes. Anything else resets
        ' every shared value, so a photo stored without a movie is discarded too. For example,
        ' with PR_SOUCE and PR_Move empty and PR_Photo set, control reaches the final Else.
        If PR_SOUCE <> "" And MakePhotoRunData = True Then
            ' Setting Checked does not raise Click, so RadioButton1_Click's resets do not run; its
            ' layout steps are repeated here instead.
            Me.RadioButton1.Checked = True
            Me.Size = New Size(400, 561)
            Me.GroupBox2.Visible = True
            Me.GroupBox2.Location = New Point(10, 6)
            Me.GroupBox1.Visible = False
            Me.GroupBox3.Visible = False
            Me.pnlsendData.Visible = False
            Me.pnlThumb.Visible = True
            pnlThumb.Dock = DockStyle.Fill
            ListBox1.Items.Clear()
            Dim myFiles As String()

            ' AllDirectories also lists files in subfolders. After a restore, ListBox1 therefore
            ' holds paths of the copies, while drops add original paths; duplicate checks compare
            ' only file names because of this mix.
            myFiles = System.IO.Directory.GetFiles(PR_SOUCE, "*", IO.SearchOption.AllDirectories)

            ListBox1.Items.AddRange(myFiles)
            RasterThumbnailBrowser1.Dock = DockStyle.Fill
            Me.RasterThumbnailBrowser1.ThumbnailSizeFlags = RasterSizeFlags.Resample
            Me.RasterThumbnailBrowser1.BeginUpdate()
            ' OnlyValidImageFiles makes the browser skip files in the folder that the codecs
            ' cannot read as images.
            Me.RasterThumbnailBrowser1.LoadThumbnails(PR_SOUCE, "*.*", RasterThumbnailBrowserLoadFlags.OnlyValidImageFiles)  'ファイル一覧作成
            Me.RasterThumbnailBrowser1.EndUpdate()
            ' Assigning TextBox1.Text raises TextChanged, which loads a preview of the stored
            ' target image.
            If PR_Photo <> "" Then
                Me.TextBox1.Text = PR_Photo
            End If

        ElseIf PR_Move <> "" And PR_Photo <> "" Then
            Me.TextBox2.Text = PR_Move
            Me.TextBox1.Text = PR_Photo
        Else
            sendPhotoRun = False
            MakePhotoRunData = False
            PR_Move = ""
            PR_Photo = ""
            PR_SOUCE = ""
            Me.TextBox1.Text = ""
            Me.ListBox1.Items.Clear()
        End If

    End Sub

    ''' <summary>
    ''' When a registration exists, the prompt defaults to No. No closes the form and keeps
    ''' everything. Yes deletes the work folder, clears every shared value (including
    ''' MakePhotoRunData_Orignal), and restores frmMain's two order buttons to their default caption
    ''' and color before closing.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If sendPhotoRun Or MakePhotoRunData_Orignal Then
            Dim dl As DialogResult = MessageBox.Show("フォトランの申し込みをキャンセルしますか？", "注意", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.DefaultDesktopOnly)
            If dl = DialogResult.No Then
                Me.Close()
            ElseIf dl = DialogResult.Yes Then

                If System.IO.Directory.Exists(PR_SOUCE) = True Then
                    Call frmMain.DeleteDirectory(PR_SOUCE)
                End If
                Me.ListBox1.Items.Clear()
                Me.RasterThumbnailBrowser1.Items.Clear()
                Me.ToolStripProgressBar1.Value = 0
                sendPhotoRun = False
                MakePhotoRunData_Orignal = False
                MakePhotoRunData = False
                PR_Move = ""
                PR_SOUCE = ""
                PR_Photo = ""
                frmMain.Button7.Text = "フォトランのお申し込み"
                frmMain.Button8.Text = "フォトランのお申し込み"
                frmMain.Button7.ForeColor = SystemColors.ControlText
                frmMain.Button8.ForeColor = SystemColors.ControlText
                Me.Close()
            End If
        Else
            Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' Copies each dropped image into a single flat work folder and lists its path in ListBox1,
    ''' then rebuilds the thumbnails from that folder. There is no Try here, so a failing
    ''' GetAttributes or Copy propagates out of the handler.
    ''' </summary>
    Private Sub RasterThumbnailBrowser1_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles RasterThumbnailBrowser1.DragDrop
        ' Every drop uses the same fixed "soucefile" subfolder of Work_temp_Folder, so all dropped
        ' images end up together in one folder.
        PR_SOUCE = Work_temp_Folder & "\" & "soucefile"
        ' Only the first drop (empty list) starts from an empty folder, deleting leftovers from
        ' earlier sessions. Later drops add to what is already there.
        If ListBox1.Items.Count = 0 Then
            If System.IO.Directory.Exists(PR_SOUCE) = False Then
                System.IO.Directory.CreateDirectory(PR_SOUCE)
            Else
                Call frmMain.DeleteDirectory(PR_SOUCE)
                System.IO.Directory.CreateDirectory(PR_SOUCE)
            End If
        End If
        ' DragEnter only allows Copy when FileDrop data is present, so this cast receives an array
        ' of full paths.
        Dim filePath() As String = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
        Dim L As Integer
        Dim I As Integer = 0
        Dim Count As Integer = 0
        L = 0
        Count = filePath.Length
        Dim dobule_Drop As Boolean
        Dim dobletmp As String = ""
        dobule_Drop = False

        ' Existing thumbnails are cleared because the reload at the end rescans the whole folder;
        ' keeping them would show earlier files twice.
        If ListBox1.Items.Count > 0 Then ' チェック
            Me.RasterThumbnailBrowser1.Items.Clear()
        End If

        ' A folder, an unsupported extension or a duplicate name stops the loop with Exit For.
        ' Files copied earlier in the same drop stay, and the reload below still shows them. For
        ' example, dropping a.jpg, b.txt, c.jpg copies a.jpg, warns about b.txt, and never reaches
        ' c.jpg.
        For L = 0 To Count - 1
            dobule_Drop = False
            dobletmp = filePath(L)
            Dim attr As System.IO.FileAttributes
            attr = System.IO.File.GetAttributes(dobletmp)
            If (attr And System.IO.FileAttributes.Directory) = System.IO.FileAttributes.Directory Then
                MessageBox.Show("ドロップ出来るのはファイルのみです。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                Exit For
            End If
            Dim Ext2 As String = ""
            Ext2 = System.IO.Path.GetExtension(dobletmp)
            Ext2 = Ext2.ToLower
            ' The extension is lower-cased first, so ".JPG" or ".Png" pass the same way as ".jpg"
            ' or ".png".
            If Ext2 <> ".jpg" And Ext2 <> ".jpeg" And Ext2 <> ".tif" And Ext2 <> ".tiff" And Ext2 <> ".psd" And Ext2 <> ".png" Then
                MessageBox.Show("処理できない種類のファイルが有ります。ファイル名 : " & System.IO.Path.GetFileName(dobletmp), "注意", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                Exit For
            End If

            If Me.ListBox1.Items.Count = 0 Then

                Me.ListBox1.Items.Add(dobletmp)
                Dim sysTimeOpen As String = ""
                sysTimeOpen = System.IO.Path.GetFileName(dobletmp)
                ' Copy is called with overwrite set to False, so it throws IOException if the work
                ' folder already holds a file of that name.
                System.IO.File.Copy(dobletmp, PR_SOUCE & "\" & sysTimeOpen, False)

            Else
                Dim listtmp As String = ""
                Dim listStr As String = ""
                listStr = System.IO.Path.GetFileName(dobletmp)
                ' The duplicate test compares file names only, because the copies share one flat
                ' folder. For example, C:\a\img.jpg and D:\b\img.jpg would collide there, so the
                ' second is rejected.
                For I = 0 To Me.ListBox1.Items.Count - 1
                    listtmp = CType(Me.ListBox1.Items(I), String)
                    listtmp = System.IO.Path.GetFileName(listtmp)
                    If listtmp = listStr Then
                        dobule_Drop = True
                        Exit For
                    End If
                Next

                If dobule_Drop = True Then
                    MessageBox.Show("同名のファイルが有ります。ご確認下さい")
                    Exit For
                Else
                    Me.ListBox1.Items.Add(dobletmp)
                    Dim sysTimeOpen As String = ""
                    sysTimeOpen = System.IO.Path.GetFileName(dobletmp)
                    System.IO.File.Copy(dobletmp, PR_SOUCE & "\" & sysTimeOpen, False)

                End If
            End If

        Next
        ' The browser is always refilled from the folder, not from ListBox1, so it shows exactly
        ' what was copied. The progress bar is then forced to 100 regardless of what LoadThumbnail
        ' reported.
        RasterThumbnailBrowser1.Dock = DockStyle.Fill
        Me.RasterThumbnailBrowser1.ThumbnailSizeFlags = RasterSizeFlags.Resample
        Me.RasterThumbnailBrowser1.BeginUpdate()
        Me.RasterThumbnailBrowser1.LoadThumbnails(PR_SOUCE, "*.*", RasterThumbnailBrowserLoadFlags.OnlyValidImageFiles)  'ファイル一覧作成
        Me.RasterThumbnailBrowser1.EndUpdate()
        Me.ToolStripProgressBar1.Value = 100
    End Sub
    Private Sub RasterThumbnailBrowser1_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles RasterThumbnailBrowser1.DragEnter
        'ドラッグされているデータがFileDrop形式か調べる
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            'ファイルのドラッグの時はEffectプロパティを変更
            e.Effect = DragDropEffects.Copy
        Else
            'ファイル以外のものならば無視する
            e.Effect = DragDropEffects.None
        End If

    End Sub

    ''' <summary>
    ''' Maps each loaded thumbnail to a percentage. Index 0 only sets the 0–100 range and reports 0,
    ''' and the last index reports 100. Other indexes use Index/Total*100, rounded by CType; for
    ''' example, Index 3 of Total 8 gives 37.5, which rounds to 38. With a single file, Index 0
    ''' takes the first branch, so that call reports 0.
    ''' </summary>
    Private Sub RasterThumbnailBrowser1_LoadThumbnail(ByVal sender As Object, ByVal e As Leadtools.WinForms.RasterThumbnailBrowserLoadThumbnailEventArgs) Handles RasterThumbnailBrowser1.LoadThumbnail
        Dim value As Integer = 0
        If (e.Index = 0) Then
            Me.ToolStripProgressBar1.Minimum = 0
            Me.ToolStripProgressBar1.Maximum = 100
        ElseIf (e.Index = (e.Total - 1)) Then
            value = 100
        Else
            Try
                ' If the conversion to Integer fails, the value falls back to 0 rather than
                ' letting the exception leave the event.
                value = CType(((CType((e.Index), Double) / CType(e.Total, Double)) * 100), Integer)
            Catch ex As Exception
                value = 0
            End Try
        End If

        Me.ToolStripProgressBar1.Value = value
    End Sub

    ''' <summary>
    ''' selectFname changes only when exactly one item is selected. Clearing the selection or
    ''' selecting several items keeps the previous path.
    ''' </summary>
    Private Sub RasterThumbnailBrowser1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RasterThumbnailBrowser1.SelectedIndexChanged
        Dim items As WinForms.RasterImageListItemCollection = RasterThumbnailBrowser1.SelectedItems
        If items IsNot Nothing Then
            If items.Count = 1 Then
                Dim item As WinForms.RasterImageListItem = items(0)
                selectFname = item.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' The confirm button. The RadioButton3 choice marks MakePhotoRunData_Orignal and wipes the
    ''' work data. Otherwise the inputs are checked, the shared values are written, and the form
    ''' closes; a failed check shows a message and keeps the form open. Any exception in the Try
    ''' exits silently without closing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If RadioButton3.Checked Then
                ' MakePhotoRunData_Orignal is one of the two flags that Load and Button2 treat as
                ' an existing registration. It is also what makes the check after the Try close
                ' the form for this branch.
                MakePhotoRunData_Orignal = True
                If System.IO.Directory.Exists(PR_SOUCE) = True Then
                    Call frmMain.DeleteDirectory(PR_SOUCE)
                End If
                Me.ListBox1.Items.Clear()
                Me.RasterThumbnailBrowser1.Items.Clear()
                Me.ToolStripProgressBar1.Value = 0
                sendPhotoRun = False
                MakePhotoRunData = False
                PR_Move = ""
                PR_SOUCE = ""
            Else
                Dim check As Boolean = True
                ' In RadioButton2 mode, the target image must name an existing file; otherwise the
                ' handler exits before looking at the movie or the thumbnails.
                If RadioButton2.Checked Then
                    If TextBox1.Text <> "" Then
                        If System.IO.File.Exists(TextBox1.Text) Then
                            PR_Photo = TextBox1.Text
                        Else
                            MessageBox.Show("ターゲット画像が有りません。ご確認ください。")
                            check = False
                            PR_Photo = ""
                            Exit Sub
                        End If
                    Else
                        MessageBox.Show("ターゲット画像を指定してください。")
                        check = False
                        sendPhotoRun = False
                        PR_Photo = ""
                        Exit Sub
                    End If
                End If
                Dim Moving As Boolean = True
                ' This block runs when either images were dropped or a movie path was typed. A
                ' movie path that does not exist (including an empty one) is acceptable only when
                ' ListBox1 has images; then MakePhotoRunData is set. For example, 3 dropped images
                ' with an empty TextBox2 give check False, then True with MakePhotoRunData True,
                ' and the form closes with sendPhotoRun True.
                If ListBox1.Items.Count > 0 Or TextBox2.Text <> "" Then
                    If Not System.IO.File.Exists(TextBox2.Text) Then
                        check = False
                    End If

                    If check = False Then
                        If ListBox1.Items.Count > 0 Then
                            MakePhotoRunData = True
                            check = True
                            PR_Move = ""
                        Else
                            MessageBox.Show("動画に使用するファイルが登録されていません。")
                            check = False
                            PR_SOUCE = ""
                            Exit Sub
                        End If
                    End If
                    If check = True Then
                        sendPhotoRun = True
                        ' PR_Move takes TextBox2's text here even on the image-folder path where
                        ' it was set to "" just above.
                        PR_Move = TextBox2.Text
                        PR_Photo = TextBox1.Text
                        Me.Close()
                    End If
                Else
                    ' With no images and no movie path, the user is asked whether to abort. No
                    ' keeps the form open. Yes clears the work data and closes; PR_Photo is kept
                    ' in this case.
                    Dim dl As DialogResult = MessageBox.Show("必要なファイルが設定されていません。" & vbCrLf & "フォトランの申し込みを中止しますか？", "注意", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.DefaultDesktopOnly)
                    If dl = DialogResult.No Then
                        Exit Sub
                    ElseIf dl = DialogResult.Yes Then
                        If System.IO.Directory.Exists(PR_SOUCE) = True Then
                            Call frmMain.DeleteDirectory(PR_SOUCE)
                        End If
                        Me.ListBox1.Items.Clear()
                        Me.RasterThumbnailBrowser1.Items.Clear()
                        Me.ToolStripProgressBar1.Value = 0
                        sendPhotoRun = False
                        MakePhotoRunData = False
                        PR_Move = ""
                        PR_SOUCE = ""
                        Me.Close()
                    End If
                End If

            End If
        Catch ex As Exception
            Exit Sub
        End Try

        ' This is where the RadioButton3 branch closes the form. If MakePhotoRunData_Orignal was
        ' already true from an earlier registration, other branches that fall through also reach
        ' this Close.
        If MakePhotoRunData_Orignal = True Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Accepts exactly one dropped file as the target image. There is no extension check;
    ''' TextBox1_TextChanged previews only the supported types, and Button1 only checks that the
    ''' file exists.
    ''' </summary>
    Private Sub pnlNTargetPic_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pnlNTargetPic.DragDrop
        Dim filePath() As String = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
        ' Sorting only reorders the array; since more than one path is rejected next, the sort has
        ' no effect on which file is used.
        Array.Sort(filePath)
        Dim L As Integer
        Dim I As Integer = 0
        Dim Count As Integer = 0
        L = 0
        Dim dobletmp As String = ""
        Count = filePath.Length
        If Count > 1 Then
            MessageBox.Show("ドロップ出来るのは1ファイルのみです。", "注意")
            Exit Sub
        Else

            dobletmp = filePath(0)
            Dim attr As System.IO.FileAttributes
            attr = System.IO.File.GetAttributes(dobletmp)
            If (attr And System.IO.FileAttributes.Directory) = System.IO.FileAttributes.Directory Then
                MessageBox.Show("ドロップ出来るのはファイルのみです。", "注意")
                Exit Sub
            End If
            TextBox1.Text = dobletmp

        End If
    End Sub

    Private Sub pnlNTargetPic_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pnlNTargetPic.DragEnter
        'ドラッグされているデータがFileDrop形式か調べる
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            'ファイルのドラッグの時はEffectプロパティを変更
            e.Effect = DragDropEffects.Copy
        Else
            'ファイル以外のものならば無視する
            e.Effect = DragDropEffects.None
        End If

    End Sub

    ''' <summary>
    ''' Same single-file rule as the target-image drop, but fills TextBox3, whose TextChanged shows
    ''' its own preview.
    ''' </summary>
    Private Sub Panel1_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Panel1.DragDrop
        Dim filePath() As String = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
        Array.Sort(filePath)
        Dim L As Integer
        Dim I As Integer = 0
        Dim Count As Integer = 0
        L = 0
        Dim dobletmp As String = ""
        Count = filePath.Length
        If Count > 1 Then
            MessageBox.Show("ドロップ出来るのは1ファイルのみです。", "注意")
            Exit Sub
        Else

            dobletmp = filePath(0)
            Dim attr As System.IO.FileAttributes
            attr = System.IO.File.GetAttributes(dobletmp)
            If (attr And System.IO.FileAttributes.Directory) = System.IO.FileAttributes.Directory Then
                MessageBox.Show("ドロップ出来るのはファイルのみです。", "注意")
                Exit Sub
            End If
            TextBox3.Text = dobletmp

        End If
    End Sub

    Private Sub Panel1_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Panel1.DragEnter
        'ドラッグされているデータがFileDrop形式か調べる
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            'ファイルのドラッグの時はEffectプロパティを変更
            e.Effect = DragDropEffects.Copy
        Else
            'ファイル以外のものならば無視する
            e.Effect = DragDropEffects.None
        End If

    End Sub

    ''' <summary>
    ''' Previews the target image when TextBox1 names an existing file with a supported extension.
    ''' It tries the embedded stamp of page 1 first, and loads the full image if there is no stamp
    ''' or the read throws. A failed fallback is ignored, leaving the previous image on screen. Each
    ''' preview is wrapped in its own Startup/Shutdown pair.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If System.IO.File.Exists(Me.TextBox1.Text) Then
            Dim ext As String = ""
            ext = System.IO.Path.GetExtension(Me.TextBox1.Text)
            If ext.ToLower = ".jpg" Or ext.ToLower = ".jpeg" Or ext.ToLower = ".tif" Or ext.ToLower = ".tiff" Or ext.ToLower = ".psd" Or ext.ToLower = ".png" Then
                Try
                    RasterCodecs.Startup()
                    ' The stamp is a small embedded thumbnail, which is cheaper to read than
                    ' decoding the whole image.
                    Dim stamp As RasterImage = codecs.ReadStamp(Me.TextBox1.Text, 1)
                    If stamp Is Nothing Then
                        Dim original As RasterImage = codecs.Load(Me.TextBox1.Text)
                        Me.RasterImageViewer1.Image = original
                    Else
                        Me.RasterImageViewer1.Image = stamp
                    End If
                Catch ex As Exception
                    Try
                        Dim original As RasterImage = codecs.Load(Me.TextBox1.Text)
                        Me.RasterImageViewer1.Image = original
                    Catch ex2 As Exception
                    End Try
                Finally
                    RasterCodecs.Shutdown()
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same preview logic as TextBox1_TextChanged, drawing into the same RasterImageViewer1, so
    ''' whichever text box changed last decides what is shown.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If System.IO.File.Exists(Me.TextBox3.Text) Then
            Dim ext As String = ""
            ext = System.IO.Path.GetExtension(Me.TextBox3.Text)
            If ext.ToLower = ".jpg" Or ext.ToLower = ".jpeg" Or ext.ToLower = ".tif" Or ext.ToLower = ".tiff" Or ext.ToLower = ".psd" Or ext.ToLower = ".png" Then
                Try
                    RasterCodecs.Startup()
                    Dim stamp As RasterImage = codecs.ReadStamp(Me.TextBox3.Text, 1)
                    If stamp Is Nothing Then
                        Dim original As RasterImage = codecs.Load(Me.TextBox3.Text)
                        Me.RasterImageViewer1.Image = original
                    Else
                        Me.RasterImageViewer1.Image = stamp
                    End If
                Catch ex As Exception
                    Try
                        Dim original As RasterImage = codecs.Load(Me.TextBox3.Text)
                        Me.RasterImageViewer1.Image = original
                    Catch ex2 As Exception
                    End Try
                Finally
                    RasterCodecs.Shutdown()
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Lets the user browse for the target image using the same four extensions the drop handler
    ''' and preview accept. Setting TextBox1.Text raises TextChanged, which shows the preview.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim ofd As New OpenFileDialog

        '上部に表示される説明
        ofd.Title = "ターゲット画像を選択してください。"
        ofd.InitialDirectory = "C:\"

        'ダイアログ表示時のフィルタの設定
        '「~Files(*.拡張子)|*.拡張子|< すべてのファイル(*.*)|*.*」の内まず左側が表示される、右側はパターンがマッチする。
        '「~Files」の箇所には例えば「テキスト」などを入れておくとよい
        '複数指定する場合は「(*.mp3;*.wav)|……」のようにする
        ofd.Filter = "JPGファイル(*.jpg;*.jpeg)|*.jpg;*.jpeg|TIFファイル(*.tif;*.tiff)|*.tif;*.tiff|PSDファイル(*.psd)|*.psd|PNGファイル(*.png)|*.png"
        'デフォルトでは「ファイルの種類」の一行目が表示されているが、
        '例えば2行目を初期表示したい場合は以下でインデックスを指定する
        ofd.FilterIndex = 1

        '前回のディレクトリを記録する設定
        ofd.RestoreDirectory = True

        '複数のファイルを選択するかどうかを決定する
        ofd.Multiselect = False

        '[ヘルプ]ボタンを表示するかどうかを決定する
        ofd.ShowHelp = True

        '読み取り専用ファイルを選択するかどうかを決定する
        ofd.ShowReadOnly = True

        '読み取り専用ファイルをデフォルトで選択状態にするかどうかを決定する
        ofd.ReadOnlyChecked = True

        'ダイアログを表示する
        If ofd.ShowDialog() = DialogResult.OK Then
            Me.TextBox1.Text = ofd.FileName
        End If

        '後始末
        ofd.Dispose()

    End Sub

    ''' <summary>
    ''' Same dialog as Button3, but the chosen path goes to TextBox3 and its preview handler.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        Dim ofd As New OpenFileDialog

        '上部に表示される説明
        ofd.Title = "ターゲット画像を選択してください。"
        ofd.InitialDirectory = "C:\"

        'ダイアログ表示時のフィルタの設定
        '「~Files(*.拡張子)|*.拡張子|< すべてのファイル(*.*)|*.*」の内まず左側が表示される、右側はパターンがマッチする。
        '「~Files」の箇所には例えば「テキスト」などを入れておくとよい
        '複数指定する場合は「(*.mp3;*.wav)|……」のようにする
        ofd.Filter = "JPGファイル(*.jpg;*.jpeg)|*.jpg;*.jpeg|TIFファイル(*.tif;*.tiff)|*.tif;*.tiff|PSDファイル(*.psd)|*.psd|PNGファイル(*.png)|*.png"
        'デフォルトでは「ファイルの種類」の一行目が表示されているが、
        '例えば2行目を初期表示したい場合は以下でインデックスを指定する
        ofd.FilterIndex = 1

        '前回のディレクトリを記録する設定
        ofd.RestoreDirectory = True

        '複数のファイルを選択するかどうかを決定する
        ofd.Multiselect = False

        '[ヘルプ]ボタンを表示するかどうかを決定する
        ofd.ShowHelp = True

        '読み取り専用ファイルを選択するかどうかを決定する
        ofd.ShowReadOnly = True

        '読み取り専用ファイルをデフォルトで選択状態にするかどうかを決定する
        ofd.ReadOnlyChecked = True

        'ダイアログを表示する
        If ofd.ShowDialog() = DialogResult.OK Then
            Me.TextBox3.Text = ofd.FileName
        End If

        '後始末
        ofd.Dispose()
    End Sub

    ''' <summary>
    ''' Browses for the movie file. FilterIndex 2 opens the dialog on the all-files entry, so any
    ''' file can be picked. Button1 later checks only that the path exists.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim ofd As New OpenFileDialog

        '上部に表示される説明
        ofd.Title = "動画ファイルを選択して下さい。"
        ofd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

        ofd.Filter = "動画 ファイル|*.mov;*.mpeg;*.mpg;*mp4;*.wmv;*.avi|すべてのファイル|*.*"

        'デフォルトでは「ファイルの種類」の一行目が表示されているが、
        '例えば2行目を初期表示したい場合は以下でインデックスを指定する
        ofd.FilterIndex = 2

        '前回のディレクトリを記録する設定
        ofd.RestoreDirectory = True

        'ダイアログを表示する
        If ofd.ShowDialog() = DialogResult.OK Then
            Me.TextBox2.Text = ofd.FileName
        End If
    End Sub

    ''' <summary>
    ''' Single-file drop for the movie path. As with the browse dialog, no extension is checked
    ''' here.
    ''' </summary>
    Private Sub pnlMovieFile_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pnlMovieFile.DragDrop
        Dim filePath() As String = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
        Array.Sort(filePath)
        Dim L As Integer
        Dim I As Integer = 0
        Dim Count As Integer = 0
        L = 0
        Dim dobletmp As String = ""
        Count = filePath.Length
        If Count > 1 Then
            MessageBox.Show("ドロップ出来るのは1ファイルのみです。", "注意")
            Exit Sub
        Else

            dobletmp = filePath(0)
            Dim attr As System.IO.FileAttributes
            attr = System.IO.File.GetAttributes(dobletmp)
            If (attr And System.IO.FileAttributes.Directory) = System.IO.FileAttributes.Directory Then
                MessageBox.Show("ドロップ出来るのはファイルのみです。", "注意")
                Exit Sub
            End If
            TextBox2.Text = dobletmp

        End If
    End Sub

    Private Sub pnlMovieFile_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pnlMovieFile.DragEnter
        'ドラッグされているデータがFileDrop形式か調べる
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            'ファイルのドラッグの時はEffectプロパティを変更
            e.Effect = DragDropEffects.Copy
        Else
            'ファイル以外のものならば無視する
            e.Effect = DragDropEffects.None
        End If

    End Sub

    ''' <summary>
    ''' Removes one image from the registration. It drops every ListBox1 entry with the selected
    ''' file name, deletes the copy in the work folder, and rebuilds the thumbnails from that
    ''' folder.
    ''' </summary>
    Private Sub 登録削除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 登録削除ToolStripMenuItem.Click
        If selectFname <> "" Then
            Dim dl As DialogResult = MessageBox.Show(System.IO.Path.GetFileName(selectFname) & "の登録を解除します。" & vbCrLf & "よろしいですか？", "注意", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.DefaultDesktopOnly)
            If dl = DialogResult.No Then
                Exit Sub
            ElseIf dl = DialogResult.Yes Then
                ' The loop runs backwards so that RemoveAt does not shift indexes not yet visited.
                ' For example, removing index 2 of 4 leaves indexes 0 and 1 unchanged.
                For I As Integer = Me.ListBox1.Items.Count - 1 To 0 Step -1
                    If System.IO.Path.GetFileName(CType(Me.ListBox1.Items(I), String)) = System.IO.Path.GetFileName(selectFname) Then
                        Me.ListBox1.Items.RemoveAt(I)
                    End If
                Next
                Me.ListBox1.Refresh()
                System.IO.File.Delete(selectFname)
                Me.RasterThumbnailBrowser1.Items.Clear()
                RasterThumbnailBrowser1.Dock = DockStyle.Fill
                Me.RasterThumbnailBrowser1.ThumbnailSizeFlags = RasterSizeFlags.Resample
                Me.RasterThumbnailBrowser1.BeginUpdate()
                Me.RasterThumbnailBrowser1.LoadThumbnails(PR_SOUCE, "*.*", RasterThumbnailBrowserLoadFlags.OnlyValidImageFiles)  'ファイル一覧作成
                Me.RasterThumbnailBrowser1.EndUpdate()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the whole registration after confirmation, including PR_Photo. Unlike the other reset
    ''' paths, it calls DeleteDirectory without first checking that PR_SOUCE exists.
    ''' </summary>
    Private Sub 全ての登録を削除するToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全ての登録を削除するToolStripMenuItem.Click
        Dim dl As DialogResult = MessageBox.Show("全ての登録を解除します。" & vbCrLf & "よろしいですか？", "注意", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.DefaultDesktopOnly)
        If dl = DialogResult.No Then
            Exit Sub
        ElseIf dl = DialogResult.Yes Then
            Call frmMain.DeleteDirectory(PR_SOUCE)
            Me.ListBox1.Items.Clear()
            Me.RasterThumbnailBrowser1.Items.Clear()
            Me.ToolStripProgressBar1.Value = 0
            sendPhotoRun = False
            MakePhotoRunData = False
            PR_Move = ""
            PR_Photo = ""
            PR_SOUCE = ""
        End If
    End Sub

    ''' <summary>
    ''' The overlay hides on the first drag that enters it, so the drag can then be dropped on what
    ''' the overlay was covering. RadioButton1_Click shows it again.
    ''' </summary>
    Private Sub pnlDoragDorp_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pnlDoragDorp.DragEnter
        Me.pnlDoragDorp.Visible = False
    End Sub

End Class
