Imports System.IO
Imports System.Drawing.Imaging
Imports System.Text
Imports System.Net
Imports System.Web

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub btnEtcCancel_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEtcCancel.Click
        canceled = True
        If ftpstart = True Then
            Ftp1.AbortData()
        End If
    End Sub

    Private Sub Button14_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEtcQuit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles a folder dropped on lstEtcMain. Every non-hidden file under it, searched
    ''' recursively, goes into lstPN2_2 as a full path, and lstEtcMain then shows only the bare
    ''' names. The dropped path is stored in DALNOLOR.tarDir(0), gTarDir and txtPN2_7. lstPN2_2 is
    ''' the list that btnRszROnly_Click_1 later walks to resize or copy files.
    ''' </summary>
    Private Sub lstEtcMain_DragDrop1(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstEtcMain.DragDrop

        Dim tmporder() As String
        Dim pan_no As Integer

        tmporder = e.Data.GetData(DataFormats.FileDrop, False)
        ' tarDirCnt keeps the number of dropped items and is used below to size the tarDir array.
        tarDirCnt = tmporder.Length

        Try
            ' A drop of more than one item is refused: lstEtcMain is reset to its two prompt lines
            ' and nothing is recorded. The message box uses DefaultDesktopOnly, so it shows on the
            ' desktop rather than being owned by this form.
            If tmporder.Length > 1 Then
                MessageBox.Show("ドラッグ＆ドロップ出来るのは単一フォルダのみです。" & ControlChars.CrLf & _
                                "複数フォルダをお送りになる場合は親フォルダをドラッグ＆ドロップしてください。", "注意", _
                                MessageBoxButtons.OK, MessageBoxIcon.Information, _
                                MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                Me.lstEtcMain.Items.Clear()
                Me.lstEtcMain.Items.Add("ご注文いただくフォルダを、")
                Me.lstEtcMain.Items.Add("ここにドラッグ＆ドロップしてください")
                Exit Sub
            End If
        Catch ex As Exception
            Global.DALNOLOR.tarDir(0) = tmporder(0)
        End Try

        ' ReDim without Preserve discards any earlier entries. Because multi-item drops have
        ' already exited, tarDirCnt is at most one here, and index 0 is the slot read at the end
        ' of this handler.
        ReDim Global.DALNOLOR.tarDir(tarDirCnt - 1)
        Array.Sort(tmporder)

        Dim c As Integer = 0
        Dim i As Integer = 0

        c = tmporder.Length()
        pan_no = 0
        Dim dirPath As String
        dirPath = ""

        Dim fa As IO.FileAttributes

        ' Each dropped path must be a directory. Dropping a plain file shows a message, clears
        ' lstEtcMain and leaves without setting gTarDir.
        For i = 0 To (c - 1)
            dirPath = tmporder(i)

            'フォルダかどうかを調べる
            fa = IO.File.GetAttributes(dirPath)
            If (fa And IO.FileAttributes.Directory) = _
                IO.FileAttributes.Directory Then
                ' pan_no is the next free slot in tarDir and counts the directories recorded so
                ' far.
                Global.DALNOLOR.tarDir(pan_no) = dirPath
                pan_no = pan_no + 1
                Dim files() As String
                Dim f As String
                files = System.IO.Directory.GetFiles(dirPath, "*", _
                System.IO.SearchOption.AllDirectories)
                Dim i2 As Integer
                f = ""
                For i2 = 0 To files.Count - 1
                    f = files(i2)

                    ' Hidden files are skipped. So is any path containing ".AppleDouble", because
                    ' the test is on the whole path: a file such as dir\.AppleDouble\a.jpg is
                    ' excluded as well.
                    If (IO.File.GetAttributes(f) And IO.FileAttributes.Hidden) = 0 Then
                        If Not f.Contains(".AppleDouble") Then
                            Me.lstPN2_2.Items.Add(f)
                        End If
                    End If

                Next
            Else
                MessageBox.Show("フォルダをドロップしてください。")

                Me.lstEtcMain.Items.Clear()
                Exit Sub
            End If
        Next

        Dim tarLstCnt As Integer
        Dim tarImgPath As String
        tarLstCnt = 0
        tarImgPath = ""

        ' This second pass checks the Hidden attribute again and adds only the file name.
        ' lstEtcMain therefore lists names in the same order as the full paths in lstPN2_2.
        If Me.lstPN2_2.Items.Count <> 0 Then
            For tarLstCnt = 0 To Me.lstPN2_2.Items.Count - 1
                If (IO.File.GetAttributes(Me.lstPN2_2.Items(tarLstCnt)) And IO.FileAttributes.Hidden) = _
         0 Then

                    tarImgPath = Me.lstPN2_2.Items(tarLstCnt)
                    tarImgPath = Path.GetFileName(tarImgPath)
                    Me.lstEtcMain.Items.Add(tarImgPath)
                End If
            Next
        End If

        If Me.lstEtcMain.Items.Count <> 0 Then

            ' The count covers every listed file, not only images. For example, 12 listed names
            ' give "12個の画像ファイルを発見".
            ToolStripStatusLabel3.Text = Me.lstEtcMain.Items.Count & "個の画像ファイルを発見"
        End If
        Dim trmpPath As String
        trmpPath = ""

        ' The first recorded directory becomes the working folder, both on screen (txtPN2_7) and
        ' in gTarDir.
        trmpPath = Global.DALNOLOR.tarDir(0)
        txtPN2_7.Text = trmpPath
        gTarDir = trmpPath


    End Sub

    ''' <summary>
    ''' Clearing all three lists when the drag enters keeps a new drop from being appended to the
    ''' previous one. Order panels are removed only when ctrCnt is positive, and any error from that
    ''' removal is ignored.
    ''' </summary>
    Private Sub lstEtcMain_DragEnter1(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstEtcMain.DragEnter
        lstEtcMain.Items.Clear()
        lstpic.Items.Clear()
        lstPN2_2.Items.Clear()

        Try
            If ctrCnt > 0 Then
                Call orderPanel_DellAllpanel()
            End If
        Catch ex As Exception

        End Try

        ' Only file-drop data gets the Copy effect. Other data gets None, so the DragDrop handler
        ' is not raised for it.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    ''' <summary>
    ''' Recursively copies a directory tree and overwrites files of the same name. The destination
    ''' folder takes the source folder's attributes only when it has to be created here; an existing
    ''' destination keeps its own attributes.
    ''' </summary>
    Public Shared Sub CopyDirectory( _
    ByVal sourceDirName As String, ByVal destDirName As String)
        'コピー先のディレクトリがないときは作る
        If Not System.IO.Directory.Exists(destDirName) Then
            System.IO.Directory.CreateDirectory(destDirName)
            'ファイルの属性をコピー
            System.IO.File.SetAttributes(destDirName, _
                System.IO.File.GetAttributes(sourceDirName))
        End If

        ' The trailing separator lets file names be joined by plain concatenation. For example,
        ' "C:\out" plus "a.jpg" would otherwise give "C:\outa.jpg" instead of "C:\out\a.jpg".
        If destDirName(destDirName.Length - 1) <> _
                System.IO.Path.DirectorySeparatorChar Then
            'コピー先のディレクトリ名の末尾に"\"をつける
            destDirName = destDirName + System.IO.Path.DirectorySeparatorChar
        End If

        'コピー元のディレクトリにあるファイルをコピー
        Dim fileName As String
        Dim fs As String() = System.IO.Directory.GetFiles(sourceDirName)
        For Each fileName In fs
            '同じ名前のファイルがあるときは、常に上書きコピーする
            System.IO.File.Copy(fileName, _
                destDirName + System.IO.Path.GetFileName(fileName), True)
        Next fileName

        'コピー元のディレクトリにあるディレクトリに対して再帰的にコピー
        Dim dirName As String
        ' Each subdirectory recurses into a destination named after it, so "src\sub" is copied to
        ' "dest\sub" at every depth.
        Dim ds As String() = System.IO.Directory.GetDirectories(sourceDirName)
        For Each dirName In ds
            CopyDirectory(dirName, destDirName + System.IO.Path.GetFileName(dirName))
        Next dirName
    End Sub
    ''' <summary>
    ''' Process.Start on the path opens it with the shell's default handler, which for a folder is a
    ''' file browser window. An empty zipsavePath only shows a message.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

        If zipsavePath <> "" Then
            Try
                Process.Start(zipsavePath)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        Else
            MessageBox.Show("テンポラリーフォルダが指定されていません。")
            Exit Sub
        End If
    End Sub

    Private Sub PurinntoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub DALNOLOR操作説明ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DALNOLOR操作説明ToolStripMenuItem.Click

        Dim myPath As String
        myPath = System.IO.Path.GetDirectoryName( _
        System.Reflection.Assembly.GetExecutingAssembly().Location)
        ' The executable's folder is handed to chackRightChar. The help file path is then built
        ' from DName with no separator added here, so DName has to end in one.
        chackRightChar(myPath)
        myPath = DName & "PRO-NET2.chm"

        ' A new, unshown Control is passed as the parent that ShowHelp requires.
        Help.ShowHelp(New Control(), myPath)
    End Sub
    Private Sub ftp1_ControlConnection_Log(ByVal sender As Object, ByVal e As Dart.Ftp.DataEventArgs) Handles Ftp1.Log
        ' Each log event's text is appended as received; no line break is added here.
        txtPN2Log.AppendText(e.Data.ToString())

    End Sub

    ''' <summary>
    ''' Posts one form field, "data", to the analyzer endpoint with a 5-second timeout and writes
    ''' the reply to the console. Every exception is caught and dropped, so the caller never learns
    ''' whether the post reached the server.
    ''' </summary>
    Private Sub Post_data(ByVal data As String)
        '文字エンコーディングを指定する
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("UTF-8")

        Try

            ' UrlEncode with UTF-8 turns each non-ASCII character into %xx escapes, so the ASCII
            ' conversion on the next line loses nothing. For example, "あ" becomes "%e3%81%82",
            ' which is 9 bytes.
            Dim postData As String = "data=" + HttpUtility.UrlEncode(data, enc)
            Dim byteArray As Byte() = System.Text.Encoding.ASCII.GetBytes(postData)

            Dim req As System.Net.WebRequest = WebRequest.Create( _
                My.Settings.LabWebUrl & "/cgi-bin/WebObjects/ProNetAnalyzer.woa/wa/WinApp")

            req.Method = "POST"
            req.ContentType = "application/x-www-form-urlencoded"
            ' ContentLength must be set before GetRequestStream and must equal exactly the number
            ' of bytes written below.
            req.ContentLength = byteArray.Length
            req.Timeout = 5000
            Using dataStream As System.IO.Stream = req.GetRequestStream()
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using

            Using res As System.Net.WebResponse = req.GetResponse()
                Dim resStream As System.IO.Stream = res.GetResponseStream()
                Using sr As New System.IO.StreamReader(resStream, enc)
                    Console.WriteLine(sr.ReadToEnd())
                End Using
            End Using

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Follows the same request pattern as Post_data but calls the custom-check endpoint and keeps
    ''' the reply body in EditCustomXML. Clearing EditCustomXML first means any failure, including a
    ''' timeout, leaves it empty rather than holding an older reply.
    ''' </summary>
    Private Sub Check_data_Custum(ByVal data As String)
        EditCustomXML = ""
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("UTF-8")

        Try

            Dim postData As String = "data=" + HttpUtility.UrlEncode(data, enc)
            Dim byteArray As Byte() = System.Text.Encoding.ASCII.GetBytes(postData)

            Dim req As System.Net.WebRequest = WebRequest.Create( _
                My.Settings.LabWebUrl & "/cgi-bin/WebObjects/ProNetCustomSetCl.woa/wa/WinCustomCheck")

            req.Method = "POST"
            req.ContentType = "application/x-www-form-urlencoded"
            req.ContentLength = byteArray.Length
            req.Timeout = 5000
            Using dataStream As System.IO.Stream = req.GetRequestStream()
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using

            Using res As System.Net.WebResponse = req.GetResponse()
                Dim resStream As System.IO.Stream = res.GetResponseStream()
                Using sr As New System.IO.StreamReader(resStream, enc)
                    EditCustomXML = sr.ReadToEnd()
                End Using
            End Using

        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Sends the same request to the same endpoint as Post_data, and likewise only writes the reply
    ''' to the console and drops any exception.
    ''' </summary>
    Private Sub Get_data_Custum(ByVal data As String)
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("UTF-8")

        Try

            Dim postData As String = "data=" + HttpUtility.UrlEncode(data, enc)
            Dim byteArray As Byte() = System.Text.Encoding.ASCII.GetBytes(postData)

            Dim req As System.Net.WebRequest = WebRequest.Create( _
                My.Settings.LabWebUrl & "/cgi-bin/WebObjects/ProNetAnalyzer.woa/wa/WinApp")

            req.Method = "POST"
            req.ContentType = "application/x-www-form-urlencoded"
            req.ContentLength = byteArray.Length
            req.Timeout = 5000
            Using dataStream As System.IO.Stream = req.GetRequestStream()
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using

            Using res As System.Net.WebResponse = req.GetResponse()
                Dim resStream As System.IO.Stream = res.GetResponseStream()
                Using sr As New System.IO.StreamReader(resStream, enc)
                    Console.WriteLine(sr.ReadToEnd())
                End Using
            End Using

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Identical in request, endpoint and reply handling to Post_data and Get_data_Custum.
    ''' </summary>
    Private Sub Reg_data_Custum(ByVal data As String)
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("UTF-8")

        Try

            Dim postData As String = "data=" + HttpUtility.UrlEncode(data, enc)
            Dim byteArray As Byte() = System.Text.Encoding.ASCII.GetBytes(postData)

            Dim req As System.Net.WebRequest = WebRequest.Create( _
                My.Settings.LabWebUrl & "/cgi-bin/WebObjects/ProNetAnalyzer.woa/wa/WinApp")

            req.Method = "POST"
            req.ContentType = "application/x-www-form-urlencoded"
            req.ContentLength = byteArray.Length
            req.Timeout = 5000
            Using dataStream As System.IO.Stream = req.GetRequestStream()
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using

            Using res As System.Net.WebResponse = req.GetResponse()
                Dim resStream As System.IO.Stream = res.GetResponseStream()
                Using sr As New System.IO.StreamReader(resStream, enc)
                    Console.WriteLine(sr.ReadToEnd())
                End Using
            End Using

        Catch ex As Exception
        End Try
    End Sub

    Private Sub wite_reg()
        Dim regkey As Microsoft.Win32.RegistryKey
        '書き込み
        'HKEY_CURRENT_USER\Software\test\subを開く（なければ作成）
        regkey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey( _
            "Software\test\sub")

        '文字列を書き込む（REG_SZで書き込まれる)
        regkey.SetValue("string", "StringValue")

        '整数値を書き込む(REG_DWORDで書き込まれる)
        regkey.SetValue("int", 100)

        '文字列配列を書き込む（REG_MULTI_SZで書き込まれる)
        Dim sa As String() = {"1", "2", "3"}
        regkey.SetValue("StringArray", sa)

        'バイト数値配列を書き込む(REG_BINARYで書き込まれる)
        Dim ba As Byte() = {0, 1, 2}
        regkey.SetValue("Bytes", ba)

        'キーを閉じる
        regkey.Close()
    End Sub

    ''' <summary>
    ''' Lists the subkey names and value names of the key that wite_reg writes. The key must already
    ''' exist: OpenSubKey returns Nothing for a missing key, and the first member access would then
    ''' throw.
    ''' </summary>
    Private Sub read_reg()
        '読み込み
        'HKEY_CURRENT_USER\Software\test\subを開く
        Dim regkey As Microsoft.Win32.RegistryKey = _
            Microsoft.Win32.Registry.CurrentUser.OpenSubKey( _
                "Software\test\sub", False)

        'サブキーの数と値の数を表示
        Console.WriteLine("サブキーの数:{0}", regkey.SubKeyCount)
        Dim keyName As String
        For Each keyName In regkey.GetSubKeyNames()
            Console.WriteLine(keyName)
        Next

        Dim valueName As String
        Console.WriteLine("値の数:{0}", regkey.ValueCount)
        For Each valueName In regkey.GetValueNames()
            Console.WriteLine(valueName)
        Next

        regkey.Close()

    End Sub

    ''' <summary>
    ''' Returns the total byte size of all files in the tree. For example, files of 100 and 200
    ''' bytes plus a subfolder holding one 50-byte file give 350. Long keeps totals above 2 GB from
    ''' overflowing, and any access error while listing is passed to the caller.
    ''' </summary>
    Public Shared Function GetDirectorySize( _
        ByVal dirInfo As System.IO.DirectoryInfo) As Long
        Dim size As Long = 0

        'ディレクトリに存在する自分のディレクトリ直下のファイルすべての
        '合計サイズを取得する
        Dim fi As System.IO.FileInfo
        For Each fi In dirInfo.GetFiles()
            size += fi.Length
        Next

        'ディレクトリに存在する自分のディレクトリ直下のディレクトリに対して
        '再帰的に関数を呼び出し、すべてのファイルの合計サイズを取得する
        Dim di As System.IO.DirectoryInfo
        For Each di In dirInfo.GetDirectories()
            size += GetDirectorySize(di)
        Next

        'すべて合計して返す
        Return size
    End Function

    Private Sub btnRszQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRszQuit.Click
        Me.Close()
    End Sub

    Private Sub btnRszROnly_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRszROnly.Click

        ' Sending needs all three user settings to be filled in; any empty one stops the handler
        ' before any state changes.
        If gStName = "" Or gStCode = "" Or gemailAdress = "" Then
            MsgBox("ユーザー設定が完了していないため送信出来ません。", vbInformation, "注意")
            Exit Sub
        End If

        ' The combo's placeholder text contains "カテゴリーを", so leaving the placeholder selected
        ' counts the same as choosing nothing.
        If Me.cmbRszCategory.Text.Contains("カテゴリーを") Or Me.cmbRszCategory.Text = "" Then
            MsgBox("カテゴリーをお選び下さい。", vbInformation, "注意")
            Exit Sub
        End If


        ' The memo is rejected only while it equals this exact three-line template with empty
        ' values. Any edit, even a single space, lets it pass.
        If Me.txtPN2_4.Text = "イベント名 : " & vbCrLf & _
                                "イベントID : " & vbCrLf & _
                                            "パスワード : " Then
            MsgBox("e-selectの発注に必要な項目が記入されていません。メモをご確認下さい。", vbInformation, "注意")
            Exit Sub
        End If

        Me.Refresh()
        ' gFukuroNo is incremented and saved through WrigtSetting before the option dialog and the
        ' folder dialog. A later cancel or early exit therefore still leaves the counter advanced.
        gFukuroNo += 1
        Call WrigtSetting()

        ' frmOption is shown modally and its result is not checked, so the flow continues however
        ' the dialog is closed.
        Dim optionForm As New frmOption

        optionForm.ShowDialog()

        sendkind = "pic"

        Dim originalFolder As String
        Dim file_name As String
        Dim tmp_cnt As Integer
        Dim fileList As String

        ' With no source folder in txtPN2_6 the handler ends here without copying anything.
        If txtPN2_6.Text = "" Then
        Else

            With FolderBrowserDialog1
                .Description = "ファイルの出力先を指定して下さい。"

                ' The last output folder chosen is offered again as the starting point of the
                ' dialog.
                If sendFolder <> "" Then
                    .SelectedPath = sendFolder
                End If

                If .ShowDialog() = DialogResult.OK Then
                    'OKボタンがクリックされたとき、選択されたフォルダを返す
                    sendFolder = .SelectedPath
                Else
                    MsgBox("ファイルの出力先が指定されていません。", vbInformation, "注意")

                    Exit Sub
                End If
            End With

            tmp_cnt = 0

            file_name = ""
            Try
                ' The source folder's last path segment names the output folder. For example,
                ' "C:\orders\shoot1" gives "shoot1", and the output becomes "shoot1_mini". If
                ' GetFileName throws, "tmp" is used instead.
                file_name = Path.GetFileName(txtPN2_6.Text)
            Catch ex As Exception
                file_name = "tmp"
            End Try

            ToolStripStatusLabel1.Text = ""
            Me.Update()
            ' From this point every exit path calls enable_controll, so the controls disabled here
            ' are re-enabled on success, cancel and error alike.
            not_enable_conyroll()
            canceled = False

            Dim tmpnum As Boolean = False

            ' These four products are always copied without resizing. tmpnum records that
            ' no-resize was forced, here or by the checkbox, so the per-folder logic in the loop
            ' does not switch resizing back on.
            If Me.cmbRszOption.Text.Contains("SK (305x760)") Or _
                       Me.cmbRszOption.Text.Contains("SG (305x760)") Or _
                       Me.cmbRszOption.Text.Contains("Sロング-SK-10") Or _
                       Me.cmbRszOption.Text.Contains("Sロング-SG-8") Then
                nonRisize = True
                tmpnum = True
            End If

            If nonRisize = False Then

                If Me.chkNonRsz.Checked = False Then
                    ToolStripStatusLabel1.Text = "リサイズを開始します。"
                    nonRisize = False
                Else
                    MsgBox("リサイズせずに送信します。", vbInformation, "りさいず")
                    ToolStripStatusLabel1.Text = "ファイルをコピーします。"
                    tmpnum = True

                    nonRisize = True
                End If

            Else

                MsgBox("この商品の場合はリサイズせずに送信します。", vbInformation, "りさいず")
                ToolStripStatusLabel1.Text = "ファイルをコピーします。"

            End If

            Me.Update()


            fileList = ""

            If Me.lstPN2_2.Items.Count <> 0 Then

                ' The bar is advanced to tarLst, which runs from 0 to Count-1, so it stops one
                ' short of Maximum and is set back to 0 after the loop.
                ToolStripProgressBar1.Maximum = Me.lstPN2_2.Items.Count
                ToolStripProgressBar1.Minimum = 0
                Try
                    If lstPN2_2.Items.Count <> 0 Then

                        Dim tarLst As Integer
                        chackRightChar(sendFolder)
                        ' The output folder is DName plus the source folder's name plus "_mini".
                        ' For example, DName "D:\out\" and "shoot1" give "D:\out\shoot1_mini\".
                        gTarDir = DName & file_name & "_mini\"
                        Try
                            ' An existing output folder is removed first so files from an earlier
                            ' run do not mix with this one. If the delete fails, for example
                            ' because a file is locked, the whole run is aborted.
                            If System.IO.Directory.Exists(gTarDir) = True Then
                                DeleteDirectory(gTarDir)

                            End If

                        Catch ex As Exception
                            MsgBox(ex.Message, vbInformation, "注意")
                            enable_controll()
                            Exit Sub
                        End Try

                        If System.IO.Directory.Exists(gTarDir) = False Then
                            Call System.IO.Directory.CreateDirectory(gTarDir)
                        End If

                        originalFolder = ""

                        For tarLst = 0 To Me.lstPN2_2.Items.Count - 1
                            chackRightChar(txtPN2_6.Text)

                            file_name = Me.lstPN2_2.Items(tarLst)

                            If (IO.File.GetAttributes(file_name) And IO.FileAttributes.Hidden) = _
                                  0 Then
                                originalFolder = Path.GetDirectoryName(file_name)

                                ' This works out the file's subfolder relative to the source
                                ' folder, assuming txtPN2_6 has no trailing separator. For
                                ' example, source "C:\orders\shoot1" (16 characters) and directory
                                ' "C:\orders\shoot1\集合" (19 characters) give Substring(17, 2),
                                ' which is "集合". That subfolder is recreated under the output
                                ' folder.
                                If txtPN2_6.Text.Length < originalFolder.Length Then
                                    originalFolder = originalFolder.Substring(txtPN2_6.Text.Length + 1, originalFolder.Length - txtPN2_6.Text.Length - 1)

                                    If System.IO.Directory.Exists(gTarDir & originalFolder) = False Then
                                        Call System.IO.Directory.CreateDirectory(gTarDir & originalFolder)
                                    End If
                                    originalFolder = originalFolder & "\"

                                    ' Subfolders whose relative path contains "集合" are always
                                    ' copied unresized. For any other subfolder the nested test
                                    ' works out to setting nonRisize equal to tmpnum.
                                    If originalFolder.Contains("集合") Then
                                        nonRisize = True
                                    Else
                                        If nonRisize = True Then
                                            If tmpnum = False Then
                                                nonRisize = False
                                            End If
                                        Else
                                            nonRisize = False
                                        End If
                                    End If
                                Else

                                    ' Files directly in the source folder go straight into the
                                    ' output folder and keep whatever nonRisize value was last
                                    ' set.
                                    originalFolder = ""
                                End If

                                ' The cancel flag is checked before each file. On cancel, the
                                ' whole output folder is deleted, including files already
                                ' processed, so no partial order is left behind.
                                If canceled Then
                                    Windows.Forms.MessageBox.Show(Me, "ユーザーにより中止されました。")
                                    canceled = False
                                    If System.IO.Directory.Exists(gTarDir) = True Then
                                        System.IO.Directory.Delete(gTarDir, True)
                                    End If
                                    enable_controll()
                                    Exit Sub
                                End If
                                'リサイズせずに送信する場合はそのままコピーする
                                If nonRisize = False Then
                                    ' Both branches write to the same relative path under the
                                    ' output folder; the copy overwrites an existing file of that
                                    ' name.
                                    Resize_img(file_name, gTarDir & originalFolder & Path.GetFileName(file_name))
                                Else
                                    Call System.IO.File.Copy(file_name, gTarDir & originalFolder & Path.GetFileName(file_name), True)


                                End If

                                fileList = fileList & Path.GetFileName(file_name) & vbCrLf
                                ' DoEvents lets a click on btnEtcCancel be handled during the
                                ' loop, which is what allows the canceled check above to see it.
                                Application.DoEvents()

                                Me.ToolStripProgressBar1.Value = tarLst

                                Me.Update()
                                System.GC.Collect()

                            End If

                        Next
                        ' nonRisize is a class field and is reset here so the next run begins from
                        ' the product and checkbox checks alone.
                        nonRisize = False

                        Me.ToolStripProgressBar1.Value = 0
                        ToolStripStatusLabel1.Text = gTarDir & "にリサイズ完了。"
                        Me.Update()

                    End If

                Catch ex As Exception
                    MsgBox(ex.Message, vbInformation, "注意")
                    enable_controll()
                    Exit Sub
                End Try
            Else
                MsgBox("画像ファイルがありません。", vbInformation, "注意")

                enable_controll()
                Exit Sub
            End If

            Me.Update()

            ' After a completed run the drop lists, prompts, PCLnumber and the barcode box are
            ' cleared, so the next order starts from a fresh drop.
            enable_controll()
            lstpic.Items.Clear()
            lstpic.Items.Add("ご注文いただくフォルダを、ここにドラッグ＆ドロップしてください")

            lstPrntMain.Items.Clear()

            lstPrntMain.Visible = True
            lstPN2_2.Items.Clear()
            lstPN2_6.Items.Clear()
            lstPN2_4.Items.Clear()

            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            ToolStripStatusLabel1.Text = ""
            lstEtcMain.Items.Clear()
            lst_Sclool.Items.Clear()
            PCLnumber = ""
            txtBarcode.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' Posts code, pass and key as form fields through WebClient.UploadValues. If the reply
    ''' contains "CustomProduct", Auth_OK is set and the whole reply is saved as tbl_custom.xml;
    ''' otherwise gUseCustmSP is switched off. This method only ever sets Auth_OK to True, and an
    ''' exception changes neither flag.
    ''' </summary>
    Private Sub Post_data_authenticate(ByVal code As String, ByVal pass As String, ByVal key As String)

        Dim url As String = _
       My.Settings.LabWebUrl & "/cgi-bin/WebObjects/LORVARAAuth.woa/wa/Auth"
        Dim wc As New WebClient
        Dim response As [Byte]()

        Dim nameValCol As New Specialized.NameValueCollection
        nameValCol.Add("code", code)
        nameValCol.Add("pass", pass)
        nameValCol.Add("key", key)

        Try
            response = wc.UploadValues(url, nameValCol)

            wc.Dispose()

            ' The reply bytes are decoded as UTF-8 whatever charset the server declares.
            Dim html As String = Encoding.UTF8.GetString(response)

            If html.Contains("CustomProduct") Then


                Auth_OK = True

                ' Passing False for append makes each successful authentication replace the file
                ' completely.
                Dim sw As New StreamWriter(gXMLPath & "\tbl_custom.xml", False)
                '書き込み
                sw.Write(html)
                sw.Close()
                Exit Sub
            Else
                gUseCustmSP = False
            End If

            Exit Sub

        Catch ex As Exception
            wc.Dispose()
            Exit Sub


        End Try
    End Sub


    Private Sub DirListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The selected directory drives both the file list and gTarDir, so picking a folder here
        ' changes the working folder used elsewhere.
        FileListBox1.Path = DirListBox1.DirList(DirListBox1.DirListIndex)
        lblTarDir.Text = FileListBox1.Path
        gTarDir = lblTarDir.Text
        ToolStripStatusLabel1.Text = ""
        Me.Update()
    End Sub

    Private Sub DriveListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            DirListBox1.Path = DriveListBox1.Drive
            ToolStripStatusLabel1.Text = ""
            Me.Update()
        Catch ex As Exception
            ' Only error 68, reported to the user as the drive not being ready, gets a message;
            ' any other error while switching drives is ignored.
            If Err.Number = 68 Then
                MessageBox.Show("ドライブの準備が出来ていません。")
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Handles a folder dropped on ListBox1. It collects non-hidden files recursively into ListBox2
    ''' as full paths and shows their names in ListBox1. When files are found it points the label,
    ''' the drive, directory and file list boxes, and gTarDir at the folder and enables Button1.
    ''' </summary>
    Private Sub ListBox1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox1.DragDrop
        ' Handle FileDrop data.

        ListBox1.Font = New Drawing.Font("MS UI Gothic", 10, FontStyle.Regular)
        ListBox1.BackColor = Color.White
        ListBox1.ForeColor = Color.Black

        Dim tmporder() As String
        tmporder = e.Data.GetData(DataFormats.FileDrop, False)

        Dim tmpPath As String
        tmpPath = ""
        tmpPath = tmporder(0)
        Try
            If tmporder.Length > 1 Then
                MessageBox.Show("ドラッグ＆ドロップ出来るのは単一フォルダのみです。" & ControlChars.CrLf & _
                                "複数フォルダをお送りになる場合は親フォルダをドラッグ＆ドロップしてください。", "注意", _
                                MessageBoxButtons.OK, MessageBoxIcon.Information, _
                                MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                Me.ListBox1.Items.Clear()
                Me.ListBox2.Items.Clear()
                ' A refused multi-item drop restores the prompt's font, colours and three text
                ' lines.
                ListBox1.Font = New Drawing.Font("MS UI Gothic", 16, FontStyle.Bold)
                ListBox1.BackColor = Color.FromArgb(210, 205, 186)
                ListBox1.ForeColor = Color.Black
                Me.ListBox1.Items.Add("ここにフォルダを")
                Me.ListBox1.Items.Add("ドラッグ&ドロップ")
                Me.ListBox1.Items.Add("してください。")
                Exit Sub
            End If
        Catch ex As Exception
            tmpPath = tmporder(0)
        End Try

        Dim fa As IO.FileAttributes
        fa = IO.File.GetAttributes(tmpPath)

        'フォルダかどうかを調べる

        If (fa And IO.FileAttributes.Directory) = _
            IO.FileAttributes.Directory Then

            Dim item As Integer
            Dim files() As String
            Dim f As String
            files = System.IO.Directory.GetFiles(tmporder(0), "*", _
                System.IO.SearchOption.AllDirectories)
            f = ""
            For item = 0 To files.Count - 1
                f = files(item)
                If (IO.File.GetAttributes(f) And IO.FileAttributes.Hidden) = _
         0 Then
                    ' The same Hidden and ".AppleDouble" filters as the lstEtcMain drop handler
                    ' are applied.
                    If Not f.Contains(".AppleDouble") Then
                        Me.ListBox2.Items.Add(f)
                    End If
                End If

            Next

            Dim tarLstCnt As Integer
            Dim tarImgPath As String
            tarLstCnt = 0
            tarImgPath = ""

            If Me.ListBox2.Items.Count <> 0 Then
                For tarLstCnt = 0 To Me.ListBox2.Items.Count - 1
                    If (IO.File.GetAttributes(Me.ListBox2.Items(tarLstCnt)) And IO.FileAttributes.Hidden) = _
                        0 Then

                        tarImgPath = Me.ListBox2.Items(tarLstCnt)
                        tarImgPath = Path.GetFileName(tarImgPath)
                        Me.ListBox1.Items.Add(tarImgPath)
                    End If
                Next
            End If

            Me.Refresh()
            Dim trmpPath As String
            trmpPath = ""

            If ListBox2.Items.Count <> 0 Then

                trmpPath = tmpPath
                lblTarDir.Text = trmpPath
                ' The drive, directory and file list boxes are all set to the dropped folder so
                ' they show the same place as lblTarDir.
                DriveListBox1.Drive = trmpPath
                DirListBox1.Path = trmpPath
                FileListBox1.Path = DirListBox1.Path
                gTarDir = trmpPath
                Button1.Enabled = True
            Else
                ' An empty folder leaves lblTarDir and gTarDir as they were, so sending is blocked.
                Button1.Enabled = False
            End If

            Me.Refresh()

        Else
            MsgBox("ドラッグ＆ドロップ出来るのはフォルダのみです。", vbInformation, "注意")
            ListBox1.Items.Add("ここにフォルダを")
            ListBox1.Items.Add("ドラッグ&ドロップ")
            ListBox1.Items.Add("してください。")
            Me.Refresh()
            Exit Sub
        End If

    End Sub

    Private Sub ListBox1_DragEnter1(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox1.DragEnter


        ' Old contents are cleared only when ListBox1 is not already empty.
        If ListBox1.Items.Count <> 0 Then
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
        End If


        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            e.Effect = DragDropEffects.Copy
        Else

            e.Effect = DragDropEffects.None
        End If

    End Sub

    ''' <summary>
    ''' Returns the first installed image encoder whose MimeType equals the argument, for example
    ''' the JPEG encoder for "image/jpeg". When nothing matches it returns Nothing, which callers
    ''' have to check before using the result.
    ''' </summary>
    Private Shared Function GetEncoderInfo(ByVal mineType As String) As ImageCodecInfo
        Dim encoder As ImageCodecInfo
        Dim encoders As ImageCodecInfo()
        encoders = ImageCodecInfo.GetImageEncoders()
        For Each encoder In encoders
            If encoder.MimeType = mineType Then
                Return encoder
            End If
        Next
        Return Nothing
    End Function

End Class
