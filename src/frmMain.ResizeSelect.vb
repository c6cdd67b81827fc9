' Drives the cascading selection boxes on the main form and checks the studio's download folder.
' Picking a print or resize category writes its id into a hidden id text box, and that box's
' TextChanged handler refills the size list from the typed dataset. Picking a size, goods option
' or surface then walks the link tables and moves binding sources, so that code values can be
' copied into the order code fields. Picking a studio name sets the shared studio code globals.
' Inisial_downlod_list lists the studio's FTP folder, compares the files against names logged in
' Fixd.dat and offers the download dialog when it finds a new one.
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub TabControl1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Rebuilds the print size list whenever the category id text changes, which happens when
    ''' cmbPrntCategry_SelectedIndexChanged writes a new id. It takes the tb_print_size rows whose
    ''' list_id matches, in id order, and adds each distinct, non-empty name once, so two rows with
    ''' the same size name give one entry.
    ''' </summary>
    Private Sub IdTextBox_TextChanged(sender As Object, e As System.EventArgs) Handles IdTextBox.TextChanged
        If IdTextBox.Text <> "" Then
            Dim ctgrID As Integer = 0
            Dim selectedRows() As Order_set_print.tb_print_sizeRow
            ' Integer.Parse runs outside the Try, so the text must be a whole number at this
            ' point; an empty text skips the whole handler.
            ctgrID = Integer.Parse(IdTextBox.Text)

            If ctgrID <> 0 Then
                'セットエリアIDをつかってデータを拾い出し
                Try
                    ' The id is compared as a quoted string in the filter expression, and the
                    ' second argument sorts the matching rows by id, which sets the order of the
                    ' entries in the combo box.
                    selectedRows = Order_set_print.tb_print_size.Select("list_id = '" & ctgrID & "'", "id")
                    If selectedRows.Length <> 0 Then
                        ' The surface and laminate lists are cleared together with the size list
                        ' because they belonged to the previous category; this method leaves them
                        ' empty.
                        cmbPrntSize.Items.Clear()
                        cmbPrntSerface.Items.Clear()
                        cmbPrntRami.Items.Clear()
                        Dim textDtl As String = ""
                        Dim fndSmnm As Boolean = False
                        Dim DtlIndx As Integer
                        For r = 0 To selectedRows.Length - 1
                            textDtl = selectedRows(r).name
                            ' A linear check against the items already added removes duplicates;
                            ' for rows named A, B, A the list ends as A, B.
                            If cmbPrntSize.Items.Count <> 0 Then
                                fndSmnm = False
                                For DtlIndx = 0 To cmbPrntSize.Items.Count - 1
                                    If cmbPrntSize.Items(DtlIndx) = textDtl Then
                                        fndSmnm = True
                                        Exit For
                                    End If
                                Next
                                If fndSmnm = False Then
                                    If selectedRows(r).name <> "" Then
                                        cmbPrntSize.Items.Add(selectedRows(r).name)
                                        fndSmnm = False
                                    End If
                                End If
                            Else
                                If selectedRows(r).name <> "" Then
                                    cmbPrntSize.Items.Add(selectedRows(r).name)
                                End If
                            End If
                        Next

                        ' Setting Text to the first item shows a default size; if every matched
                        ' row had an empty name, the dash placeholder is shown instead.
                        If cmbPrntSize.Items.Count <> 0 Then
                            cmbPrntSize.Text = cmbPrntSize.Items(0)
                        Else
                            cmbPrntSize.Text = "----------"
                        End If
                    End If
                Catch ex As Exception
                    'エラーが発生した時の処理
                    lstPN2Info.Items.Add(ex.Message())
                End Try
            Else
                ' An id of zero counts as no category chosen, so the user is asked to pick one and
                ' no list is cleared.
                MsgBox("カテゴリーを指定してください。", MsgBoxStyle.Information, "注意")
                Return
            End If

        End If

    End Sub
    ''' <summary>
    ''' Maps the chosen category name back to its tb_print_list row and writes that row's id into
    ''' IdTextBox, which starts the size reload in IdTextBox_TextChanged. While the prompt entry is
    ''' shown, the dependent boxes are neither enabled nor touched.
    ''' </summary>
    Private Sub cmbPrntCategry_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbPrntCategry.SelectedIndexChanged
        Dim selectedRows() As Order_set_print.tb_print_listRow
        If cmbPrntCategry.Text <> "カテゴリーをお選びください" Then
            cmbPrntSize.Enabled = True
            cmbPrntSerface.Enabled = True
            cmbPrntRami.Enabled = True

            Dim CtgryNm As String = ""
            CtgryNm = Me.cmbPrntCategry.Text
            ' Single quotes in the name are doubled so the DataTable filter string stays well
            ' formed; sorting by id means the lowest id wins when names repeat.
            selectedRows = Order_set_print.tb_print_list.Select("name = '" & CtgryNm.Replace("'", "''") & "'", "id")
            If selectedRows.Length <> 0 Then
                Try
                    IdTextBox.Text = selectedRows(0).id
                Catch ex As Exception
                    lstPN2Info.Items.Add(ex.Message())
                End Try

            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies a studio picked by name: it looks up its code in st_kind, stores the name and code
    ''' in shared globals, derives gRealSTcode and updates the window title. Nothing happens while
    ''' firstView is True.
    ''' </summary>
    Private Sub cmbStName_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbStName.SelectedIndexChanged
        If firstView = False Then
            If cmbStName.Items.Count <> 0 Then
                If cmbStName.Text <> "" Then

                    Dim SelItem As String = ""
                    Dim SelItem2 As String = ""
                    Dim Stcode As String = ""
                    Dim r As Integer

                    SelItem = cmbStName.Text
                    ' The loop does not stop at the first match, so if two entries share a name,
                    ' the last one's code and index end up in Stcode and Member_Num.
                    For r = 0 To st_kind.Length - 1
                        SelItem2 = st_kind(r).g_StudioName
                        If SelItem = SelItem2 Then
                            Stcode = st_kind(r).g_StudioCode
                            Member_Num = r
                        End If
                    Next

                    If Stcode <> "" Then
                        gStName = cmbStName.Text
                        ' gStCode briefly holds the old text box value, then the looked-up code
                        ' replaces it two lines later.
                        gStCode = txtStCode.Text
                        txtStCode.Text = Stcode
                        gStCode = Stcode
                        gRealSTcode = ""
                        Dim mySt As String = "-"
                        Dim myIx As Integer = 0
                        ' gRealSTcode is the part before the first hyphen, trimmed; for example,
                        ' "1234 -01" gives "1234". A code with no hyphen, or with a hyphen at
                        ' position 0, is kept whole.
                        myIx = gStCode.IndexOf(mySt)
                        If myIx > 0 Then
                            gRealSTcode = gStCode.Substring(0, myIx)
                            gRealSTcode = gRealSTcode.Trim()
                        Else
                            gRealSTcode = gStCode
                        End If
                        ' For the listed codes gUseOffice is set and pnl_inner is shown; any other
                        ' code leaves both as they were, so a value set by a previously chosen
                        ' studio stays in effect.
                        If gStCode = "9701" Or gStCode = "9702" Or gStCode = "9707" Or gStCode = "9711" Or gStCode = "9712" Or _
                           gStCode = "9721" Or gStCode = "9722" Or gStCode = "9723" Or gStCode = "9724" Then
                            gUseOffice = True
                            If gUseOffice = True Then
                                pnl_inner.Visible = True
                            Else
                                pnl_inner.Visible = False
                            End If

                        End If
                        Me.Text = "PRO-NET for Windows Ver:" & Application.ProductVersion & "  " & gStName & "様用"
                        Call Me.Refresh()
                    Else
                        ' An empty Stcode means no st_kind entry matched the chosen name.
                        MessageBox.Show("写真館コードを入力して保存して下さい。")
                        Return
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Checks the studio's FTP download folder and asks whether to open the download dialog when a
    ''' file is found that log\Fixd.dat does not list. gStCode must be set first because the remote
    ''' folder is /dwnld/&lt;code&gt;, and nothing runs unless netwoek_Ok is True.
    ''' </summary>
    Private Sub Inisial_downlod_list()
        D_ftp_dir = "/dwnld"
        Ftp2.Session.RemoteEndPoint.HostNameOrAddress = G_ftp_path
        Ftp2.Session.RemoteEndPoint.Port = 21
        Ftp2.Session.Username = G_ftp_user
        Ftp2.Session.Password = G_ftp_pass
        ' In active mode the server opens the data connection back to this machine; the 120000 ms
        ' timeout allows two minutes per operation.
        Ftp2.Session.ConnectType = Dart.Ftp.DataConnectType.Active
        Ftp2.Timeout = 120000


        RemoteDir = D_ftp_dir & "/" & gStCode

        Dim intCt As Integer = 0

        RemoteDir = D_ftp_dir & "/" & gStCode

        If netwoek_Ok = True Then
            Try
                '接続
                Ftp2.Connect()
                Ftp2.Authenticate()
                ' The starting directory is saved in m_CurrentDirectory before the session moves
                ' into the studio folder.
                m_CurrentDirectory = (Ftp2.GetDirectory)

                Ftp2.SetDirectory(RemoteDir)
                'コネクション　確認
                If Ftp2.Connected = False Then
                    Exit Sub
                End If

                Try
                    Dim m_listing As Dart.Ftp.Listing
                    ' The listing is read once and walked twice: first to count files so DwnldFile
                    ' can be sized exactly, then to fill it. Directories and other entry types are
                    ' skipped. A listing in Windows format skips both passes, which leaves intCt
                    ' at 0 and DwnldFile unchanged.
                    m_listing = Ftp2.List(RemoteDir, "*.*", CType(-1, Dart.Ftp.ListType))
                    If m_listing.Format <> Dart.Ftp.ListingFormat.Windows Then
                        For Each m_entry As Dart.Ftp.ListEntry In m_listing
                            If m_entry.Type = Dart.Ftp.EntryType.File Then
                                intCt = intCt + 1
                            End If
                        Next
                        ReDim DwnldFile(intCt - 1)
                        Dim ctrb As Integer = 0
                        For Each m_entry As Dart.Ftp.ListEntry In m_listing
                            If m_entry.Type = Dart.Ftp.EntryType.File Then
                                DwnldFile(ctrb) = m_entry.Name
                                ctrb = ctrb + 1
                            End If
                        Next
                    End If
                    Try
                        ' Errors from Close are ignored, and Abort follows to drop the session
                        ' whatever state Close left it in.
                        Ftp2.Close()
                    Catch ex As Exception

                    End Try

                    Ftp2.Abort()
                    ' The local log check runs only when the server listed at least one file.
                    If intCt > 0 Then
                        DfixdPath = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
                        Call chackRightChar(DfixdPath)
                        ' The log path is built from DName plus log\Fixd.dat, not from the folder
                        ' found just above.
                        DfixdPath = DName & "log\" & "Fixd.dat"

                        If Not System.IO.File.Exists(DfixdPath) Then
                            '無ければ作る
                            Dim iWrierss As System.IO.StreamWriter
                            ' A missing log is created empty in Shift_JIS, and in that branch
                            ' lstPN2_Fix is not cleared, so whatever it already holds is used in
                            ' the comparison below.
                            iWrierss = New System.IO.StreamWriter(DfixdPath, False, System.Text.Encoding.GetEncoding("shift_jis"))
                            iWrierss.Write("")
                            'データを保存したファイルを閉じる
                            iWrierss.Close()
                        Else
                            lstPN2_Fix.Items.Clear()
                            'log情報ファイルを読み込む
                            Dim sr As New System.IO.StreamReader(DfixdPath, System.Text.Encoding.Default)
                            'ファイルサイズを得る
                            Dim fi1 As New System.IO.FileInfo(DfixdPath)
                            Dim readBuff = New System.Text.StringBuilder(CInt(fi1.Length))
                            Dim tx_line As String

                            'アイテムの追加を開始する
                            lstPN2_Fix.BeginUpdate()

                            'アイテムを登録する
                            Do While sr.Peek() > -1
                                ' Empty lines are skipped so a blank line in the log never matches
                                ' a file name.
                                tx_line = sr.ReadLine()

                                If tx_line <> "" Then
                                    lstPN2_Fix.Items.Add(tx_line)
                                End If

                            Loop
                            'ファイルを閉じる
                            sr.Close()
                            'アイテムの追加を終了する
                            lstPN2_Fix.EndUpdate()
                        End If
                        'カウント
                        Dim ii As Integer = 0
                        Dim kitu As Boolean = False
                        Dim find As String = ""
                        ' kitu turns False as soon as one non-.txt remote file is missing from the
                        ' log. For remote a.jpg, b.txt and c.jpg with only a.jpg logged, c.jpg is
                        ' unmatched and the prompt appears. With an empty log list, or when every
                        ' remote file is .txt, kitu keeps its starting False and the prompt also
                        ' appears.
                        If lstPN2_Fix.Items.Count <> 0 Then
                            Dim mx As Integer = 0
                            Dim snm As String = CStr(0)
                            For mx = 0 To DwnldFile.Length - 1
                                snm = DwnldFile(mx)
                                If Path.GetExtension(snm) <> ".txt" Then
                                    kitu = False
                                    For ii = 0 To lstPN2_Fix.Items.Count - 1
                                        find = lstPN2_Fix.Items(ii)
                                        If snm = find Then
                                            kitu = True
                                            Exit For
                                        End If
                                    Next
                                    If kitu = False Then
                                        Exit For
                                    End If
                                End If
                            Next
                        End If

                        If kitu = False Then
                            ' Answering No does nothing; Yes opens frmDwnload modally, and the
                            ' method continues once that dialog closes.
                            Select Case MessageBox.Show("プロカラーからのお届け物が有ります。ダウンロードしますか？", "ダウンロード", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk)
                                Case DialogResult.No

                                Case DialogResult.Yes
                                    Try
                                        Dim patprn As New frmDwnload()
                                        patprn.ShowDialog()
                                    Catch ex As Exception
                                        Exit Sub
                                    End Try
                            End Select
                        End If
                    End If


                Catch ex As Exception
                    ' Errors during listing or log handling abort the session and show the message
                    ' on the active desktop through DefaultDesktopOnly.
                    Ftp2.Abort()

                    MessageBox.Show(ex.Message, _
                        "caption", MessageBoxButtons.OKCancel, _
                        MessageBoxIcon.Asterisk, _
                        MessageBoxDefaultButton.Button1, _
                        MessageBoxOptions.DefaultDesktopOnly)
                End Try
            Catch ex As Exception
                ' Failures while connecting, logging in or changing directory only abort the
                ' session, and no message is shown.
                Ftp2.Abort()

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Lets the user choose the temporary folder kept in zipsavePath. The dialog opens at the
    ''' current value or, when none is set, at the executable's folder. A chosen path that does not
    ''' exist is created, and Cancel leaves zipsavePath unchanged.
    ''' </summary>
    Private Sub TennporariToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TennporariToolStripMenuItem.Click
        ' FolderBrowserDialogクラスのインスタンスを作成
        Using fbd As New FolderBrowserDialog

            'ダイアログの説明を指定する
            fbd.Description = "テンポラリーフォルダを指定してください。" & vbCr & "容量に余裕のある場所を指定してください。"

            '初期選択するフォルダを指定する
            If zipsavePath <> "" Then
                fbd.SelectedPath = zipsavePath
            Else
                fbd.SelectedPath = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
            End If

            '[新しいフォルダーの作成する]ボタンを表示する
            fbd.ShowNewFolderButton = True

            'ダイアログを表示する
            If fbd.ShowDialog(Me) = DialogResult.OK Then
                'OKボタンがクリックされたとき、選択されたディレクトリを保持する
                zipsavePath = fbd.SelectedPath

                If Not System.IO.Directory.Exists(zipsavePath) Then
                    System.IO.Directory.CreateDirectory(zipsavePath)
                End If
            End If
        End Using
    End Sub

    ''' <summary>
    ''' The picture and info lists and any order panels are cleared before the data is checked, so
    ''' they are emptied even when the drag is refused. Only file drops get the Copy effect.
    ''' </summary>
    Private Sub lstpic_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs)
        lstPN2_2.Items.Clear()
        lstEtcMain.Items.Clear()
        lstpic.Items.Clear()

        Try
            If ctrCnt > 0 Then
                ' Errors from removing the panels are swallowed so that the drop effect is still
                ' set.
                Call orderPanel_DellAllpanel()
            End If
        Catch ex As Exception

        End Try

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then ' ドロップ可能
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Follows the same flow as IdTextBox_TextChanged but for the resize tables: distinct non-empty
    ''' names from the tb_resize_size rows with this list_id fill cmbRszSize, and the surface list
    ''' and both option lists are cleared. cmbRszSize_SelectedIndexChanged works from
    ''' cmbRszSize.Text, so the first item set here becomes the size it loads.
    ''' </summary>
    Private Sub IdTextBox6_TextChanged(sender As Object, e As System.EventArgs) Handles IdTextBox6.TextChanged
        If IdTextBox6.Text <> "" Then
            Dim ctgrID As Integer = 0
            Dim selectedRows() As order_set_resize.tb_resize_sizeRow
            ctgrID = Integer.Parse(IdTextBox6.Text)

            If ctgrID <> 0 Then
                'セットエリアIDをつかってデータを拾い出し
                Try
                    selectedRows = order_set_resize.tb_resize_size.Select("list_id = '" & ctgrID & "'", "id")
                    If selectedRows.Length <> 0 Then
                        cmbRszSize.Items.Clear()
                        cmbRszSurface.Items.Clear()
                        cmbRszOption.Items.Clear()
                        cmbRszOption2.Items.Clear()
                        Dim textDtl As String = ""
                        Dim fndSmnm As Boolean = False
                        Dim DtlIndx As Integer
                        For r = 0 To selectedRows.Length - 1
                            textDtl = selectedRows(r).name
                            If cmbRszSize.Items.Count <> 0 Then
                                fndSmnm = False
                                For DtlIndx = 0 To cmbRszSize.Items.Count - 1
                                    If cmbRszSize.Items(DtlIndx) = textDtl Then
                                        fndSmnm = True
                                        Exit For
                                    End If
                                Next
                                If fndSmnm = False Then
                                    If selectedRows(r).name <> "" Then
                                        cmbRszSize.Items.Add(selectedRows(r).name)
                                        fndSmnm = False
                                    End If
                                End If
                            Else
                                If selectedRows(r).name <> "" Then
                                    cmbRszSize.Items.Add(selectedRows(r).name)
                                End If
                            End If
                        Next

                        If cmbRszSize.Items.Count <> 0 Then
                            cmbRszSize.Text = cmbRszSize.Items(0)
                        Else
                            cmbRszSize.Text = "----------"
                        End If
                    End If
                Catch ex As Exception
                    'エラーが発生した時の処理
                    lstPN2Info.Items.Add(ex.Message())
                End Try
            Else
                MsgBox("カテゴリーを指定してください。", MsgBoxStyle.Information, "注意")
                Return
            End If

        End If
    End Sub

    ''' <summary>
    ''' Loads everything that depends on the chosen resize size. It finds the size row id for the
    ''' current category, positions Tb_resize_sizeBindingSource on it, copies its code and pixel
    ''' values, then fills the goods and surface boxes through the link tables. The code fields and
    ''' tarPCode are reset first so that no value from the previous size survives.
    ''' </summary>
    Private Sub cmbRszSize_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbRszSize.SelectedIndexChanged
        If cmbRszSize.Text <> "" Then
            txtSizecode.Text = ""
            txtGoodCode.Text = ""
            txtOptioncode.Text = ""
            txtSurfaceCode.Text = ""
            Dim SurfaceId As Integer = 0
            Dim RszOptnId As Integer = 0
            Dim OptionId As Integer = 0
            Dim SizeCd As Integer = 0
            tarPCode = ""

            Dim SelItem As String = ""
            Dim selectedRows() As order_set_resize.tb_resize_sizeRow

            SelItem = cmbRszSize.Text
            ' Size names can repeat across categories, so all rows with this name are fetched, and
            ' the one whose list_id equals the text of IdTextBox6 supplies SizeCd; if none
            ' matches, SizeCd stays 0.
            selectedRows = order_set_resize.tb_resize_size.Select("name = '" & SelItem.Replace("'", "''") & "'")
            If selectedRows.Length <> 0 Then
                cmbRszSurface.Items.Clear()
                cmbRszOption.Items.Clear()
                cmbRszOption2.Items.Clear()
                cmbRszSurface.Text = ""
                cmbRszOption.Text = ""
                cmbRszOption2.Text = ""

                Dim listId As String = IdTextBox6.Text
                Dim row As Integer = 0

                For row = 0 To selectedRows.Length - 1
                    Dim listIdSTR As String = ""
                    listIdSTR = CStr(selectedRows(row).list_id)
                    If listId = listIdSTR Then
                        SizeCd = selectedRows(row).id
                        Exit For
                    End If
                Next


                ' This one size gets a template for event name, event id and password in txtPN2_4;
                ' any other size clears that text.
                If cmbRszSize.Text = "e-select閲覧用(色補正付)" Then
                    txtPN2_4.Text = "イベント名 : " & vbCrLf & "イベントID : " & vbCrLf & "パスワード : "
                Else
                    txtPN2_4.Text = ""
                End If


                Try
                    Dim SizeIndx As Integer = 0

                    ' Find gives the index of the row with this id, and setting Position makes it
                    ' the current row before the code, pixel and comment text boxes are read.
                    SizeIndx = Tb_resize_sizeBindingSource.Find("id", SizeCd)
                    Tb_resize_sizeBindingSource.Position = SizeIndx

                    ' A size code of "0" is treated the same as an empty one.
                    If CodeTextBox4.Text <> "" And CodeTextBox4.Text <> "0" Then
                        txtSizecode.Text = CodeTextBox4.Text
                    Else
                        txtSizecode.Text = ""
                    End If
                    'ラボ通知PIXの取り込み
                    If Resize_pixTextBox.Text <> "" And Resize_pixTextBox.Text <> "0" Then
                        ' tarPRsaiz holds the pixel value as text, and it is "0" when none is set.
                        tarPRsaiz = Resize_pixTextBox.Text
                    Else
                        tarPRsaiz = CStr(0)
                    End If
                    If ComentTextBox.Text <> "" Then
                        ' The comment is shown in a message box only after the first view, so
                        ' loading the form does not pop it up.
                        If firstView = False Then
                            MessageBox.Show(ComentTextBox.Text)
                        End If
                    End If
                Catch ex As Exception
                    lstPN2Info.Items.Add(ex.Message())
                End Try

                'グッズ選択
                Dim selectedGoods() As order_set_resize.tb_resize_size_goods_linkRow
                ' Goods linked to SizeCd are listed in link id order, and links whose goods row is
                ' missing are skipped.
                selectedGoods = order_set_resize.tb_resize_size_goods_link.Select("size_id = " & SizeCd, "id")
                Dim strName As String
                Dim nLoop As Integer
                Dim Rowss As order_set_resize.tb_resize_goodsRow

                If selectedGoods.Length <> 0 Then
                    For nLoop = 0 To selectedGoods.Length - 1
                        strName = ""
                        OptionId = selectedGoods(nLoop).goods_id
                        Rowss = order_set_resize.tb_resize_goods.FindByid(OptionId)
                        If Not Rowss Is Nothing Then
                            strName = Rowss.name
                            cmbRszOption.Items.Add(strName)
                        End If
                    Next
                Else
                    ' With no linked goods, tarPcut becomes "1" for these two sizes and "999" for
                    ' any other; when goods exist, cmbRszOption_SelectedIndexChanged sets it
                    ' instead.
                    If cmbRszSize.Text = "セレクトインデックスプリント(A4)" Or cmbRszSize.Text = "デジタルプルーフ(89 x 127)" Then
                        tarPcut = "1"
                    Else
                        tarPcut = "999"
                    End If
                End If
                ' Without goods, both option boxes show the dash placeholder.
                If cmbRszOption.Items.Count <> 0 Then
                    cmbRszOption.Text = cmbRszOption.Items(0)
                Else
                    cmbRszOption.Text = "----------"
                    cmbRszOption2.Text = "----------"
                End If

                '表面加工
                Dim selectedSurface() As order_set_resize.tb_resize_size_surface_linkRow
                ' Surfaces follow the same pattern as goods: link rows for SizeCd in id order,
                ' with missing surface rows skipped.
                selectedSurface = order_set_resize.tb_resize_size_surface_link.Select("size_id = " & SizeCd, "id")

                If selectedSurface.Length <> 0 Then
                    For nLoop = 0 To selectedSurface.Length - 1
                        Dim strSurName As String = ""
                        SurfaceId = selectedSurface(nLoop).surface_id
                        Dim Rowsss As order_set_resize.tb_resize_surfaceRow
                        Rowsss = order_set_resize.tb_resize_surface.FindByid(SurfaceId)
                        If Not Rowsss Is Nothing Then
                            strSurName = Rowsss.name
                            cmbRszSurface.Items.Add(strSurName)
                        End If
                    Next
                End If
                If cmbRszSurface.Items.Count <> 0 Then
                    cmbRszSurface.Text = cmbRszSurface.Items(0)
                Else
                    cmbRszSurface.Text = "----------"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the chosen goods among those linked to the size id in IdTextBox8 and positions
    ''' Tb_resize_goodsBindingSource on it to read its code and cut count. It then lists the goods
    ''' options linked to the id in IdTextBox7 in cmbRszOption2. The option list is keyed by
    ''' IdTextBox7, not by the loop's goodId.
    ''' </summary>
    Private Sub cmbRszOption_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbRszOption.SelectedIndexChanged
        cmbRszOption2.Items.Clear()
        Dim SelItem As String = ""
        Dim textDtl As String = ""
        textDtl = IdTextBox8.Text
        SelItem = cmbRszOption.Text

        Dim selectedRows() As order_set_resize.tb_resize_size_goods_linkRow
        Dim selectOptn() As order_set_resize.tb_resize_goods_goods_option_linkRow
        Dim row As Integer = 0
        Dim goodId As String
        goodId = ""
        tarPCode = ""
        txtGoodCode.Text = ""

        ' The text of IdTextBox8 is placed unquoted in the filter, so size_id is compared as a
        ' number and the text must be numeric.
        selectedRows = order_set_resize.tb_resize_size_goods_link.Select("size_id = " & textDtl)
        If selectedRows.Length <> 0 Then
            For row = 0 To selectedRows.Length - 1
                Dim sitaNM As String = ""
                goodId = CStr(selectedRows(row).goods_id)
                Dim grRow As order_set_resize.tb_resize_goodsRow
                grRow = order_set_resize.tb_resize_goods.FindByid(CInt(goodId))
                If grRow IsNot Nothing Then
                    sitaNM = grRow.name
                    If sitaNM = SelItem Then
                        Try
                            Dim GoodIndx As Integer = 0
                            GoodIndx = Tb_resize_goodsBindingSource.Find("id", goodId)
                            Tb_resize_goodsBindingSource.Position = GoodIndx

                            If CodeTextBox3.Text <> "" Then
                                txtGoodCode.Text = CodeTextBox3.Text
                            Else
                                txtGoodCode.Text = ""
                            End If

                            ' A cut of "0" becomes "1"; any other text, an empty one included, is
                            ' copied to tarPcut unchanged.
                            If CutTextBox.Text <> "0" Then
                                tarPcut = CutTextBox.Text
                            Else
                                tarPcut = "1"
                            End If

                        Catch ex As Exception
                            lstPN2Info.Items.Add(ex.Message())
                        End Try
                    End If
                End If
            Next
        Else
            txtGoodCode.Text = ""
        End If

        ' Options come from the link table in link id order, and links to missing option rows are
        ' skipped.
        selectOptn = order_set_resize.tb_resize_goods_goods_option_link.Select("goods_id = " & IdTextBox7.Text.ToLower, "id")
        Dim optnID As Integer = 0

        If selectOptn.Length <> 0 Then
            For row = 0 To selectOptn.Length - 1
                Dim strName As String = ""
                optnID = selectOptn(row).goods_option_id
                Dim Rowss As order_set_resize.tb_resize_goods_optionRow
                Rowss = order_set_resize.tb_resize_goods_option.FindByid(optnID)
                If Not Rowss Is Nothing Then
                    strName = Rowss.name
                    cmbRszOption2.Items.Add(strName)
                End If
            Next
        End If
        If cmbRszOption2.Items.Count <> 0 Then
            cmbRszOption2.Text = cmbRszOption2.Items(0)
        Else
            cmbRszOption2.Text = "----------"
        End If
    End Sub

    ''' <summary>
    ''' Mirrors cmbRszOption_SelectedIndexChanged for surfaces. Among the surfaces linked to the
    ''' size id in IdTextBox8, the one whose name equals the chosen text moves
    ''' Tb_resize_surfaceBindingSource, and CodeTextBox5 supplies txtSurfaceCode. If no name
    ''' matches, txtSurfaceCode stays empty from the reset at the top.
    ''' </summary>
    Private Sub cmbRszSurface_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbRszSurface.SelectedIndexChanged
        txtSurfaceCode.Text = ""
        Dim SelItem As String = ""
        Dim textDtl As String = ""
        textDtl = IdTextBox8.Text
        SelItem = cmbRszSurface.Text
        tarPCode = ""

        Dim selectSurface() As order_set_resize.tb_resize_size_surface_linkRow
        Dim row As Integer = 0
        Dim surfaceId As String
        surfaceId = ""

        selectSurface = order_set_resize.tb_resize_size_surface_link.Select("size_id = " & textDtl)
        If selectSurface.Length <> 0 Then
            For row = 0 To selectSurface.Length - 1
                Dim sitaNM As String = ""
                surfaceId = selectSurface(row).surface_id
                Dim grRow As order_set_resize.tb_resize_surfaceRow
                grRow = order_set_resize.tb_resize_surface.FindByid(CInt(surfaceId))

                If Not grRow Is Nothing Then
                    Dim SfceIndx As Integer = 0
                    sitaNM = grRow.name
                    If sitaNM = SelItem Then
                        Try
                            SfceIndx = Tb_resize_surfaceBindingSource.Find("id", surfaceId)
                            Tb_resize_surfaceBindingSource.Position = SfceIndx
                            If CodeTextBox5.Text <> "" Then
                                txtSurfaceCode.Text = CodeTextBox5.Text
                            Else
                                txtSurfaceCode.Text = ""
                            End If

                        Catch ex As Exception
                            lstPN2Info.Items.Add(ex.Message())
                        End Try
                    End If
                End If
            Next
        Else
            txtSurfaceCode.Text = ""
        End If
    End Sub

End Class
