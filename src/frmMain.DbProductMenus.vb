' Event handlers for the main form's order screen: a folder drag-and-drop that collects the files
' to send, a resize-category picker, checkboxes mirrored into shared flags, menu items that
' download the print and album databases, and menu items that switch between standard and
' customer-specific product names. The drop handlers work as a pair. DragEnter clears the lists
' and order panels, so DragDrop starts from empty lists and only appends what it finds. Both
' database handlers write the shared g_db_file and keep the previous local copy under db\backup_
' so it can be restored when a step fails. The customer-name mode copies a stored order from
' c_order_New into the album selection controls.
Imports System.IO
Imports System.Globalization
Imports Dart.Ftp


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the file list for one dropped folder. Every non-hidden file below it goes into
    ''' lstPN2_2. A second pass then puts file names into lstpic and full paths into lstPN2_6, and
    ''' the folder path is stored in txtPN2_6 and gTarDir. It relies on lstpic_DragEnter1 having
    ''' cleared lstPN2_2 and lstpic, because both are only appended to here.
    ''' </summary>
    Private Sub lstpic_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstpic.DragDrop

        tarDirCnt = 0
        ' tarDir is resized to a single slot, index 0, which receives the dropped folder path.
        ReDim tarDir(tarDirCnt)
        Dim filelist2 As String()


        filelist2 = DirectCast(e.Data.GetData(DataFormats.FileDrop, False), String())

        ' Sorting makes filelist2(0), the entry kept in tarDir, the alphabetically first path.
        Array.Sort(filelist2)


        tarDir(tarDirCnt) = ""
        tarDir(tarDirCnt) = filelist2(0)
        Try

            ' More than one dropped item is refused with a notice, and lstpic gets its prompt text
            ' back. Past this check, filelist2 holds exactly one path.
            If filelist2.Length > 1 Then
                System.Windows.Forms.MessageBox.Show("ドラッグ＆ドロップ出来るのは単一フォルダのみです。" & vbCr & vbLf & _
                                                     "複数フォルダをお送りになる場合は親フォルダをドラッグ＆ドロップしてください。", _
                                                     "注意", MessageBoxButtons.OK, MessageBoxIcon.Information _
                                                     , MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                Me.lstpic.Items.Clear()
                Me.lstpic.Items.Add("ご注文いただくフォルダを、ここにドラッグ＆ドロップしてください")

                Return
            End If

        Catch ex As Exception
            tarDir(tarDirCnt) = filelist2(0)


        End Try

        Dim cnt As Integer = 0
        Dim i As Integer = 0
        cnt = filelist2.Length
        Dim f1 As String = ""

        i = 0
        ' Because of the single-item check above, this loop runs once, for the dropped path.
        For i = 0 To cnt - 1

            'メインドラッグ＆ドロップ
            f1 = filelist2(i)

            Dim atr2 As FileAttributes
            atr2 = File.GetAttributes(f1)
            ' A dropped file rather than a folder shows a message, empties lstpic and returns
            ' without touching tarDir, txtPN2_6 or gTarDir.
            If CBool(atr2 And FileAttributes.Directory) Then   '//ディレクトリ名を取得
                Dim fArray As String()
                Dim Sdir As String = ""
                Dim z As Integer = 0
                'フォルダ内のファイルをすべて取得する
                fArray = Directory.GetFiles(f1, "*", SearchOption.AllDirectories)
                ' fArray comes from a recursive search, so files in every subfolder are included.
                ' A folder with no files leaves lstPN2_2 empty.
                For z = 0 To fArray.Count - 1   'ファイルの数分だけ探す
                    Sdir = fArray(z)
                    Dim atr As FileAttributes
                    atr = File.GetAttributes(Sdir)

                    '隠しファイルでなければリストに加える
                    If Not CBool(atr And FileAttributes.Hidden) Then
                        ' Contains matches anywhere in the full path. Both a file with that text
                        ' in its name and every file inside a folder whose name contains it are
                        ' skipped.
                        If Not Sdir.Contains(".AppleDouble") Then
                            lstPN2_2.Items.Add(Sdir)
                        End If
                    End If

                Next


            Else
                'ファイルの場合
                System.Windows.Forms.MessageBox.Show("フォルダをドロップしてください。")
                Me.lstpic.Items.Clear()

                Return
            End If

        Next

        Dim j As Integer = 0
        Dim c As String = ""

        ' lstPN2_6 is rebuilt from scratch on each drop, while lstpic is only appended to here.
        lstPN2_6.Items.Clear()

        ' When lstPN2_2 is empty, both lists and the status label are skipped, and the label keeps
        ' its previous text.
        If lstPN2_2.Items.Count <> 0 Then
            For j = 0 To lstPN2_2.Items.Count - 1

                Dim atr As FileAttributes
                ' Attributes are read from disk again for each path, repeating the hidden-file
                ' test already applied while collecting.
                atr = File.GetAttributes(lstPN2_2.Items(j))

                '隠しファイルでなければリストに加える
                If Not CBool(atr And FileAttributes.Hidden) Then
                    c = lstPN2_2.Items(j)
                    c = Path.GetFileName(c)
                    Me.lstpic.Items.Add(c)

                    ' The entries added to lstpic and lstPN2_6 in this branch pair up by position:
                    ' a name in one and its full path in the other.
                    lstPN2_6.Items.Add(lstPN2_2.Items(j))
                End If
            Next
            If Me.lstPN2_6.Items.Count <> 0 Then
                ' For example, 40 files kept puts "40" followed by the found-files text in the
                ' status bar.
                ToolStripStatusLabel3.Text = CStr(Me.lstPN2_6.Items.Count) & "個の画像ファイルを発見"
            End If
        End If


        Dim d1 As String = ""
        ' tarDir(0) holds the dropped folder path, which becomes the target shown in txtPN2_6 and
        ' the shared gTarDir.
        d1 = tarDir(tarDirCnt)
        txtPN2_6.Text = d1
        gTarDir = d1

    End Sub


    ''' <summary>
    ''' Runs when a drag first enters lstpic, before anything is dropped. It clears the three lists
    ''' and, when ctrCnt shows that order panels exist, removes them all, ignoring any error from
    ''' that removal. It then accepts only FileDrop data, as a copy.
    ''' </summary>
    Private Sub lstpic_DragEnter1(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstpic.DragEnter

        lstPN2_2.Items.Clear()
        lstEtcMain.Items.Clear()
        lstpic.Items.Clear()
        Try
            If ctrCnt > 0 Then
                orderPanel_DellAllpanel()
            End If
        Catch ex As Exception

        End Try


        ' データが FileDrop 形式の場合、ドロップ効果を「コピー」にする
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            ' データが FileDrop 形式でない場合、受け入れない
            e.Effect = DragDropEffects.None
        End If



    End Sub

    ''' <summary>
    ''' Resets the product codes whenever a real category is chosen, then looks up the category id
    ''' in tb_resize_list. Selecting the placeholder prompt text exits at once and changes nothing.
    ''' </summary>
    Private Sub cmbRszCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRszCategory.SelectedIndexChanged

        If cmbRszCategory.Text = "カテゴリーをお選びください" Then
            Exit Sub

        End If
        ' tarPcut is set to "999" and the code boxes are emptied, so values from a previous
        ' category do not carry over.
        tarPcut = "999"
        tarPCode = ""
        txtSizecode.Text = ""
        txtGoodCode.Text = ""
        txtOptioncode.Text = ""
        txtSurfaceCode.Text = ""


        cmbRszSize.Enabled = True
        cmbRszSurface.Enabled = True
        cmbRszOption.Enabled = True
        cmbRszOption2.Enabled = True

        Dim s As String = ""
        s = cmbRszCategory.Text
        Dim row() As order_set_resize.tb_resize_listRow
        ' The name filter is a DataTable expression, so single quotes are doubled: a category such
        ' as Kid's becomes name = 'Kid''s'. Rows come back sorted by id, and only the first is
        ' used.
        row = Order_set_resize.tb_resize_list.Select("name = '" & s.Replace("'", "''") & "'", "id")

        ' When no row matches, IdTextBox6 keeps its earlier value.
        If row.Length <> 0 Then
            'データ取得成功のとき
            Try
                IdTextBox6.Text = ""
                IdTextBox6.Text = row(0).id
            Catch ex As Exception
                ' A failure while reading the id is logged to lstPN2Info instead of being raised.
                lstPN2Info.Items.Add(ex.Message)
                Exit Sub
            End Try

        End If

    End Sub

    Private Sub ETC_CheckBox18_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ETC_CheckBox18.CheckedChanged

        ' deleteMemo_etc mirrors the checkbox state. CheckedChanged also fires when code changes
        ' Checked.
        If ETC_CheckBox18.Checked = True Then
            deleteMemo_etc = True
        Else
            deleteMemo_etc = False
        End If
    End Sub

    Private Sub ETC_CheckBox18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ETC_CheckBox18.Click
        ' Click sets the same flag as CheckedChanged, so a user click writes it twice with the
        ' same value.
        If ETC_CheckBox18.Checked = True Then
            deleteMemo_etc = True
        Else
            deleteMemo_etc = False
        End If
    End Sub

    Private Sub 通信設定ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 通信設定ToolStripMenuItem2.Click
        ' frmNet opens modally, so the main form waits until it is closed.
        Dim f As New frmNet
        f.ShowDialog()
    End Sub

    Private Sub PRINT_CheckBox18_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PRINT_CheckBox18.CheckedChanged
        ' showThumb follows the checkbox on every change, including changes made by code, and
        ' shows no restart notice.
        If PRINT_CheckBox18.Checked = True Then
            showThumb = True
        Else
            showThumb = False
        End If
    End Sub

    Private Sub PRINT_CheckBox18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PRINT_CheckBox18.Click
        ' Only a user click that leaves the box checked shows the restart notice. Unchecking
        ' clears showThumb silently.
        If PRINT_CheckBox18.Checked = True Then
            System.Windows.Forms.MessageBox.Show("アプリケーションの再起動後、有効になります。")
            showThumb = True
        Else
            showThumb = False
        End If
    End Sub
    ''' <summary>
    ''' Replaces the local print database with the copy on the FTP server. The steps run in this
    ''' order: drop any old backup, move the current file to db\backup_, download, then fall back to
    ''' the backup if the download failed or produced no file.
    ''' </summary>
    Private Sub プリント用データベースを取得ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles プリント用データベースを取得ToolStripMenuItem.Click
        'プリント用データベースを取得

        Dim db1 = "db_print_new.mdb"
        ' g_db_file is shared state. After this handler it names the print database for any code
        ' that reads it.
        g_db_file = "db_print_new.mdb"
        Try
            ' Errors while preparing the backup are ignored, so a failure there simply leaves no
            ' new backup.
            If File.Exists(g_dbPath & "\db\backup_" & g_db_file) Then
                File.Delete(g_dbPath & "\db\backup_" & g_db_file)
            End If

            'ローカルに既存のDBがあればバックアップを取っておく
            If File.Exists(g_dbPath & "\" & g_db_file) Then
                File.Move(g_dbPath & "\" & g_db_file, g_dbPath & "\db\backup_" & g_db_file)
            End If
        Catch ex As Exception

        End Try

        ' The file is still present here only when the move above failed. Deleting it makes room
        ' for the download, and a failed delete is ignored.
        If File.Exists(g_dbPath & "\" & g_db_file) Then
            Try
                File.Delete(g_dbPath & "\" & g_db_file)
            Catch ex As Exception

            End Try
        End If
        Try
            ' Connect, Authenticate, GetDirectory and SetDirectory all run before Get. The server
            ' folder is RemoteDir2, and the local target is g_dbPath plus the file name.
            Ftp1.Connect()

            '' ユーザー名とパスワードを指定して FTP サーバーにログオン
            Ftp1.Authenticate()

            '' ルートディレクトリを取得
            m_CurrentDirectory = Ftp1.GetDirectory()

            '' ダウンロード元ディレクトリを指定
            Ftp1.SetDirectory(RemoteDir2)
            Ftp1.Get(db1, g_dbPath & "\" & db1, Synchronize.Off)
            '' FTP サーバーとの接続を閉じる
            Try
                ' Close errors are ignored, and Abort runs afterwards in either case.
                Ftp1.Close()
            Catch ex As Exception

            End Try
            Ftp1.Abort()

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
            ' On a failed download the backup, when there is one, is copied back with overwrite,
            ' which replaces any partial file left by the transfer.
            If File.Exists(g_dbPath & "\db\backup_" & g_db_file) Then
                File.Copy(g_dbPath & "\db\backup_" & g_db_file, g_dbPath & "\" & g_db_file, True)
            End If

            ' The error is shown in a message box and also logged to lstPN2Info, and Abort runs
            ' before the handler exits.
            lstPN2Info.Items.Add(ex.Message)
            Ftp1.Abort()
            Exit Sub
        End Try

        ' If the transfer raised no error but left no file, the backup is moved back into place.
        If Not File.Exists(g_dbPath & "\" & g_db_file) Then
            File.Move(g_dbPath & "\db\backup_" & g_db_file, g_dbPath & "\" & g_db_file)

        End If

    End Sub

    ''' <summary>
    ''' Refreshes the album database and reloads every album table adapter from it. The local file
    ''' is first moved to db\backup_, then Get_AST_DB is called and the adapters are filled. Any
    ''' error in that sequence copies the backup back over the local file.
    ''' </summary>
    Private Sub アルバム用データベースを取得ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles アルバム用データベースを取得ToolStripMenuItem.Click
        'アルバム用データベースを取得

        g_db_file = "ALBUM_DB.mdb"
        Try
            'バックアップ用DBファイルがあれば事前に削除
            If File.Exists(g_dbPath & "\db\backup_" & g_db_file) Then
                File.Delete(g_dbPath & "\db\backup_" & g_db_file)
            End If
            ' The move has its own Try, so a missing local file does not stop the rest of the
            ' sequence.
            Try
                'ローカルに既存のDBがあればバックアップを取っておく
                File.Move(g_dbPath & "\" & g_db_file, g_dbPath & "\db\backup_" & g_db_file)
            Catch ex As Exception

            End Try

            ' Get_AST_DB runs inside the outer Try, so any exception it raises leads to the
            ' restore path below.
            Get_AST_DB()

            Me.Dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM)

            Dim searchRows() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUMRow

            Try
                ' LIKE '*' matches every row with a non-null ALBM_NM. The rows are ordered by the
                ' expression in SortPater.
                searchRows = CType(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM.Select("ALBM_NM LIKE " & "'*'", SortPater), ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUMRow())


                If 0 < searchRows.Length Then
                    '2008/5/9 重複チェック追加
                    Dim i As Integer = 0
                    ComboBox6.Items.Clear()

                    Dim gh As String = ""
                    For i = 0 To searchRows.Length - 1
                        ' CheckSameItem keeps repeated album names out of ComboBox6 when several
                        ' rows share one name.
                        If CheckSameItem(ComboBox6, searchRows(i).ALBM_NM) = False Then
                            ComboBox6.Items.Add(CType(searchRows(i).ALBM_NM, String))
                        End If

                    Next
                    ' The first listed album becomes the selection.
                    ComboBox6.Text = CType(ComboBox6.Items(0), String)
                    ComboBox6.SelectedIndex = 0
                End If
            Catch ex As Exception
                ' Errors while building the album list are only logged to lstInfo, and the
                ' remaining adapters are still filled.
                lstInfo.Items.Add(ex.Message)
            End Try

            '2008/5/13 追加ミニアルバム、スーパーオリエント
            Me.Dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COL)


            '2008/5/13 追加未使用
            Me.Dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_MAS_SIZE)


            '2008/5/9 アルバムサイズ一覧Filになるか検証パス（使用）
            Me.Dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZE)

            '2008/5/9 アルバムページ一覧追加
            Me.Dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGE)


            '2008/5/9 アイテムオーダー一覧⇒アルバムは別にする？？？？
            Me.Dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUM)

            '2008/5/9 追加アルバム用
            Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA)

            '2008/5/9 追加アルバム用
            Me.Dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU)

            '2008/5/9 追加アルバムアクセサリ(デリバリー枚数)
            Me.Dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU)

            '2008/5/9 追加アルバムアクセサリ（デリバリー開封した時のCOMMENT）
            Me.Dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT)

            '2008/5/9 追加アルバムアクセサリ（デリバリー開封した時のCOMMENT）
            Me.Dbo_CSV_DATA_ALBUM_AL_MINITableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI)

            '2008/5/9 追加アルバムアクセサリ（デリバリー開封した時のCOMMENT）
            Me.Dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN)

            '2008/5/9 追加アルバムアクセサリ（デリバリー開封した時のCOMMENT）
            Me.Dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MEN)


            '2008/5/9 追加アルバムアクセサリ（デリバリー開封した時のCOMMENT）
            Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP)


            '2008/5/9 追加アルバムアクセサリ（デリバリー開封した時のCOMMENT）
            Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL)


            '2008/5/9 追加アルバムアクセサリ（デリバリー開封した時のCOMMENT）
            Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_ID)


            '2008/5/9 追加アルバムアクセサリ（デリバリー開封した時のCOMMENT）
            Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COL)


            '2008/5/9 追加アルバムアクセサリ（デリバリー開封した時のCOMMENT）
            Me.Dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD)


            '2008/5/9 追加アルバムアクセサリ（デリバリー開封した時のCOMMENT）
            Me.Dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU)

            '2008/5/9 追加アルバムアクセサリ（デリバリー開封した時のCOMMENT）
            Me.Dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COL)


            '2008/5/9 追加アルバムアクセサリ（デリバリー開封した時のCOMMENT）
            Me.Dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX)


            '2008/5/9 追加アルバムアクセサリ（デリバリー開封した時のCOMMENT）
            Me.Dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COL)


            '2008/5/9 追加アルバムアクセサリ（デリバリー開封した時のCOMMENT）
            Me.Dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter.Fill(Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE)

        Catch ex As Exception
            ' Any failure from Get_AST_DB or a Fill copies the backup over the local file,
            ' overwriting it.
            If File.Exists(g_dbPath & "\db\backup_" & g_db_file) Then
                File.Copy(g_dbPath & "\db\backup_" & g_db_file, g_dbPath & "\" & g_db_file, True)
            End If

            ' Errors here go to lstInfo, not to lstPN2Info as in the print download.
            lstInfo.Items.Add(ex.Message)
            Ftp1.Abort()
            Exit Sub
        End Try


        ' If the run succeeded but no local file exists, the backup is copied into place with
        ' overwrite.
        If Not File.Exists(g_dbPath & "\" & g_db_file) Then
            File.Copy(g_dbPath & "\db\backup_" & g_db_file, g_dbPath & "\" & g_db_file, True)

        End If

    End Sub

    ''' <summary>
    ''' Switches to standard product names. The two menu items are kept mutually exclusive through
    ''' their Checked values, the customer-name box is hidden, ComboBox6 is shown, gOperationMode is
    ''' set to "nomal" and Button3 is enabled.
    ''' </summary>
    Private Sub velnovik商品名で表示ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles velnovik商品名で表示ToolStripMenuItem.Click
        velnovik商品名で表示ToolStripMenuItem.Checked = True
        お客様専用商品名で表示ToolStripMenuItem.Checked = False
        ComboBox13.Visible = False 'お客様専用商品名
        ComboBox6.Visible = True
        gOperationMode = "nomal"
        Button3.Enabled = True

    End Sub

    ''' <summary>
    ''' Switches to customer-specific names, then copies each stored order in c_order_New whose
    ''' c_abmName matches ComboBox13's text into the album controls. The loop does not stop at the
    ''' first match, so when several entries match, the last one's values remain.
    ''' </summary>
    Private Sub お客様専用商品名で表示ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles お客様専用商品名で表示ToolStripMenuItem.Click
        velnovik商品名で表示ToolStripMenuItem.Checked = False
        お客様専用商品名で表示ToolStripMenuItem.Checked = True
        Button3.Enabled = False
        '----------------------
        ComboBox13.Visible = True 'お客様専用商品名
        ' "custam" is the counterpart of the "nomal" value set by the standard-name menu item.
        gOperationMode = "custam"
        'お客様専用商品名
        Dim waaco_str As String = ""
        waaco_str = ComboBox13.Text
        Dim waaco_cnt As Integer
        waaco_cnt = c_order_New.Length
        Dim j As Integer = 0
        Dim d As String = ""
        Dim i As Integer = 0
        Dim str1 As String = ""

        For j = 0 To waaco_cnt - 1

            d = ""
            d = c_order_New(j).c_abmName
            ' An empty ComboBox13 text matches only entries whose c_abmName is also empty.
            If CType(waaco_str, String) = CType(d, String) Then

                Dim albumNmStr As String = ""
                ComboBox6.Text = c_order_New(j).c_ALBUM_AL_ALBUM_ALBM_NM
                ' ComboBox6 is set before Quely_ALL_ALBUM runs, and every later control is
                ' assigned only after that call returns.
                Quely_ALL_ALBUM() 'ALL Fill
                albumNmStr = c_order_New(j).c_ALBUM_AL_ALBUM_ALBM_NM

                ComboBox7.Text = c_order_New(j).c_ALBUM_AL_SIZE_SZ_NM
                ' An empty base colour leaves ComboBox2 unchanged rather than clearing it.
                If c_order_New(j).c_ALBUM_AL_BASE_COL_BS_COL <> "" Then
                    ComboBox2.Text = c_order_New(j).c_ALBUM_AL_BASE_COL_BS_COL
                End If

                If Me.Hyoushi_nameComboBox.Items.Count > 0 Then
                    Dim m As Integer = 0
                    Dim strX As String = ""
                    For m = 0 To Me.Hyoushi_nameComboBox.Items.Count - 1
                        Dim idc As CompareInfo = CultureInfo.CurrentCulture.CompareInfo
                        strX = CType(Me.Hyoushi_nameComboBox.Items(m), String)
                        ' IgnoreWidth lets full-width and half-width forms of the same characters
                        ' match, so a stored "ＡＢＣ" selects a list entry "ABC". The first match
                        ' wins, and no match leaves the selection unchanged.
                        If idc.Compare(strX, c_order_New(j).c_ALBUM_AL_HYOU_CVR_NM, CompareOptions.IgnoreWidth) = 0 Then
                            Me.Hyoushi_nameComboBox.SelectedIndex = m
                            Exit For

                        End If
                    Next

                End If

                ComboBox8.Text = c_order_New(j).c_ALBUM_AL_PAGE_PG_NM


                Box_nameComboBox.Text = c_order_New(j).c_ALBUM_AL_BOX_BOX_NM
                ' ComboBox11 is shown only when a box option is stored. An empty value neither
                ' hides nor clears it.
                If c_order_New(j).c_ALBUM_AL_BOX_COL_BOX_OPTION <> "" Then
                    ComboBox11.Visible = True
                    ComboBox11.Text = c_order_New(j).c_ALBUM_AL_BOX_COL_BOX_OPTION
                End If

                ' A blank stored quantity defaults to "1". The mini book quantity below follows
                ' the same rule.
                If c_order_New(j).c_ALBUM_AL_BOX_BOX_QUANTITY <> "" Then
                    cmbBoxQuantity.Text = c_order_New(j).c_ALBUM_AL_BOX_BOX_QUANTITY
                Else
                    cmbBoxQuantity.Text = "1"
                End If


                MinibookComboBox.Text = c_order_New(j).c_ALBUM_AL_MINI_MNBK_NM
                ' ComboBox12 follows the same rule as ComboBox11 above: shown and set only when a
                ' mini book option is stored.
                If c_order_New(j).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM <> "" Then
                    ComboBox12.Visible = True
                    ComboBox12.Text = c_order_New(j).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM
                End If

                If c_order_New(j).c_ALBUM_AL_MINI_MNBK_QUANTITY <> "" Then
                    cmbMiniQuantity_1.Text = c_order_New(j).c_ALBUM_AL_MINI_MNBK_QUANTITY
                Else
                    cmbMiniQuantity_1.Text = "1"
                End If

                ' Unlike the base colour, a blank cover colour or template clears its combo.
                If c_order_New(j).c_ALBUM_AL_HYOU_COL_CLR_NM <> "" Then
                    ComboBox15.Text = c_order_New(j).c_ALBUM_AL_HYOU_COL_CLR_NM
                Else
                    ComboBox15.Text = ""
                End If

                If c_order_New(j).c_ALBUM_AL_HYOU_TEMP_TMP_NM <> "" Then
                    ComboBox1.Text = c_order_New(j).c_ALBUM_AL_HYOU_TEMP_TMP_NM
                Else
                    ComboBox1.Text = ""
                End If


                ' A stored back colour reveals grpOption3. A blank one clears ComboBox10 but
                ' leaves the group's visibility as it was.
                If c_order_New(j).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM <> "" Then
                    grpOption3.Visible = True
                    ComboBox10.Text = c_order_New(j).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM
                Else
                    ComboBox10.Text = ""
                End If

                'Checkbox設定
                For i = 0 To 11
                    ' Each of the twelve optCheck boxes is checked when it is visible and its text
                    ' equals any non-empty stored option name, NM_0 to NM_11. For example, if NM_3
                    ' equals the text of optCheck(5), box 5 is checked. Boxes are never unchecked
                    ' here, so boxes checked beforehand stay checked. The non-empty tests stop a
                    ' blank option name from matching a box whose text is empty.
                    Dim str As String = ""
                    If optCheck(i).Visible = True Then
                        str = optCheck(i).Text
                        If c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 <> "" Then
                            If str = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 Then


                                optCheck(i).Checked = True
                            End If

                        End If

                        If c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 <> "" Then
                            If str = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 Then


                                optCheck(i).Checked = True
                            End If

                        End If


                        If c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 <> "" Then
                            If str = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 Then


                                optCheck(i).Checked = True
                            End If

                        End If


                        If c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 <> "" Then
                            If str = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 Then


                                optCheck(i).Checked = True
                            End If

                        End If

                        If c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 <> "" Then
                            If str = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 Then


                                optCheck(i).Checked = True
                            End If

                        End If

                        '2008/5/1 アルバム
                        If c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 <> "" Then
                            If str = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 Then


                                optCheck(i).Checked = True
                            End If

                        End If

                        '2008/5/1 アルバム
                        If c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 <> "" Then
                            If str = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 Then


                                optCheck(i).Checked = True
                            End If

                        End If

                        '2008/5/1 アルバム
                        If c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 <> "" Then
                            If str = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 Then


                                optCheck(i).Checked = True
                            End If

                        End If

                        '2008/5/1 アルバム
                        If c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 <> "" Then
                            If str = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 Then


                                optCheck(i).Checked = True
                            End If

                        End If

                        '2008/5/1 アルバム
                        If c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 <> "" Then
                            If str = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 Then


                                optCheck(i).Checked = True
                            End If

                        End If

                        '2008/5/1 アルバム
                        If c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 <> "" Then
                            If str = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 Then


                                optCheck(i).Checked = True
                            End If

                        End If

                        '2008/5/1 アルバム
                        If c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 <> "" Then
                            If str = c_order_New(j).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 Then


                                optCheck(i).Checked = True
                            End If

                        End If

                    End If


                Next

                ComboBox9.Text = c_order_New(j).c_ALBUM_AL_IN_UVMEN_LMNT_NM
                mensituComboBox.Text = c_order_New(j).c_ALBUM_AL_IN_MEN_TXTR_NM

                ' A blank binding style clears cmb_DATA_ALBUM_AL_BB_STYLE.
                If c_order_New(j).c_ALBUM_AL_BB_STYLE_STYLE_NM <> "" Then
                    cmb_DATA_ALBUM_AL_BB_STYLE.Text = c_order_New(j).c_ALBUM_AL_BB_STYLE_STYLE_NM
                Else
                    cmb_DATA_ALBUM_AL_BB_STYLE.Text = ""
                End If
            End If
        Next

    End Sub


    ''' <summary>
    ''' When the current frmCustomSetEdit is not visible, this opens a new frmCustomSet modally,
    ''' owned by the main form, and disposes it once it closes. Because Visible is read first,
    ''' frmCustomSetEdit must already reference a form.
    ''' </summary>
    Private Sub お客様専用商品名を確認ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles お客様専用商品名を確認ToolStripMenuItem.Click
        'お客様専用商品名を確認

        If frmCustomSetEdit.Visible = False Then
            frmCustomSetEdit = New frmCustomSet
            frmCustomSetEdit.ShowDialog(Me)
            frmCustomSetEdit.Dispose()
        End If
    End Sub

End Class
