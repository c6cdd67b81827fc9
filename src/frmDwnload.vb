' Builds a download window that lists the files named in DwnldFile, fetches the checked ones over
' FTP into a folder the user picks, and can extract them as zip archives. On load, the form reads
' Fixd.dat into lstFix, the list of names already fetched, so those names start unchecked. It also
' downloads the memo file named after gStCode into TextBox1. Button1 writes a local log, gets each
' checked file through Ftp2, records it in lstFix, saves that list with wright_fix_log, uploads
' the log through Ftp1, then extracts. Ftp2_Trace appends every protocol exchange to the same
' Dwnld_Log, and ShowResults resets and sets the shared Aborted flag after each transfer.
Imports ICSharpCode.SharpZipLib
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core

Public Class frmDwnload
    Private Const LOGFILE = True
    Dim m_CurrentDirectory As String
    ''' <summary>
    ''' Remote folder for downloads, D_ftp_dir plus "/" plus gStCode, for example /dwnld/ABC when
    ''' gStCode is ABC; set on load and used by every Get.
    ''' </summary>
    Public RemoteDir As String
    Public LogDir As String
    ''' <summary>
    ''' Set to True by a failed transfer or a failed cancel cleanup in Button1_Click, and extraction
    ''' runs only while it is False; nothing in this form sets it back to False.
    ''' </summary>
    Public FTPerr As Boolean = False

    Private Sub frmDwnload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The assembly folder read here is passed to chackRightChar, but the path itself is
        ' rebuilt from DName, giving DName\log\gStCode_yyyyMMddHHmmss.log.
        Dwnld_Log = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        chackRightChar(Dwnld_Log)
        Dwnld_Log = DName + "log\"
        Dwnld_Log = Dwnld_Log & gStCode & "_" & Format(Today, "yyyyMMdd") & Format(Now, "HHmmss")
        Dwnld_Log = Dwnld_Log & ".log"

        Me.CheckedListBox1.CheckOnClick = True

        DfixdPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        chackRightChar(DfixdPath)
        DfixdPath = DName + "log\Fixd.dat"

        ' An empty Fixd.dat is created on first run so that later reads and wright_fix_log have a
        ' file; otherwise each non-blank line becomes one entry of lstFix.
        If System.IO.File.Exists(DfixdPath) = False Then
            Dim sw As New System.IO.StreamWriter(DfixdPath, False, _
            System.Text.Encoding.GetEncoding("shift_jis"))
            sw.Write("")
            '閉じる
            sw.Close()
        Else
            lstFix.Items.Clear()
            Dim fr As New System.IO.StreamReader(DfixdPath, System.Text.Encoding.Default)
            Dim fi As New System.IO.FileInfo(DfixdPath)
            Dim sb As New System.Text.StringBuilder(CInt(fi.Length))
            Dim buff As String
            lstFix.BeginUpdate()
            Do While fr.Peek() > -1 'ストリームの終わりまで繰り返す
                buff = fr.ReadLine()
                If buff <> "" Then
                    lstFix.Items.Add(buff)
                End If
            Loop
            fr.Close()
            Me.lstFix.EndUpdate()
        End If

        ' Both FTP controls get the same host, credentials, port 21, passive mode and a Timeout of
        ' 120000; Ftp2 handles the downloads and Ftp1 the log upload.
        Ftp2.ServerPort = 21
        Ftp2.FileType = Dart.PowerTCP.SecureFtp.FileType.Default

        Ftp2.Passive = True
        G_ftp_path = My.Settings.FtpHost

        Ftp2.Server = G_ftp_path
        G_ftp_user = My.Settings.FtpUser
        G_ftp_pass = My.Settings.FtpPassword
        D_ftp_dir = "/dwnld"

        Ftp2.Server = G_ftp_path
        Ftp2.ServerPort = 21
        Ftp2.Username = G_ftp_user
        Ftp2.Password = G_ftp_pass
        Ftp2.Passive = True
        Ftp2.Timeout = 120000

        Ftp1.ServerPort = 21
        Ftp1.FileType = Dart.PowerTCP.SecureFtp.FileType.Default

        Ftp1.Passive = True
        Ftp1.Server = G_ftp_path

        Ftp1.Server = G_ftp_path
        Ftp1.ServerPort = 21
        Ftp1.Username = G_ftp_user
        Ftp1.Password = G_ftp_pass
        Ftp1.Passive = True
        Ftp1.Timeout = 120000

        ' LogDir is the shared /dwnld/log folder, and RemoteDir is the per-code folder beneath
        ' /dwnld.
        RemoteDir = D_ftp_dir & "/" & gStCode
        LogDir = D_ftp_dir & "/" & "log"

        Dim i As Integer = 0
        Dim fn As String = ""
        ' Each name in DwnldFile takes one of two paths: the memo gStCode.txt is downloaded at
        ' once and shown, while every other name is added to CheckedListBox1.
        For i = 0 To DwnldFile.Length - 1
            fn = DwnldFile(i)
            If fn = gStCode & ".txt" Then
                Me.TextBox1.Text = ""
                gMemoPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
                chackRightChar(gMemoPath)
                gMemoPath = DName + "log"
                ' Deleting any earlier copy means the memo text shown afterwards can come only
                ' from this Get.
                If System.IO.File.Exists(gMemoPath & "\" & gStCode & ".txt") Then
                    System.IO.File.Delete(gMemoPath & "\" & gStCode & ".txt")
                End If
                Try
                    Dim Results() As Dart.PowerTCP.SecureFtp.FtpFile = Ftp2.Get(RemoteDir, gStCode & ".txt", gMemoPath, False, False)
                    ShowResults(Results)
                    ' The session is closed and the trace log written by Ftp2_Trace during this
                    ' memo transfer is deleted.
                    Logout()
                    If System.IO.File.Exists(Dwnld_Log) Then
                        System.IO.File.Delete(Dwnld_Log)
                    End If
                    Dim r As System.IO.StreamReader
                    If System.IO.File.Exists(gMemoPath & "\" & fn) Then
                        ' The memo is read as UTF-8, and its lines are joined with CRLF into
                        ' TextBox1.
                        r = New System.IO.StreamReader(gMemoPath & "\" & fn, System.Text.Encoding.GetEncoding("utf-8"))
                        Do While r.Peek() > -1 'ストリームの終わりまで繰り返す
                            Me.TextBox1.Text = Me.TextBox1.Text & r.ReadLine & vbCrLf
                        Loop
                        r.Close()
                    End If
                Catch ex As Exception
                    ' Any failure ends the whole load handler, so the remaining names are not
                    ' listed and the Fixd.dat pruning below does not run.
                    Exit Sub
                End Try

            Else
                Dim n As Integer = 0
                Dim flg As Boolean = False
                Dim fname As String = ""
                If lstFix.Items.Count <> 0 Then
                    For n = 0 To lstFix.Items.Count - 1
                        fname = lstFix.Items(n)
                        If fn = fname Then
                            flg = True
                            Exit For
                        End If
                    Next
                End If
                ' Names already in lstFix start unchecked and new ones start checked; with lstFix
                ' = {a.zip} and DwnldFile = {a.zip, b.zip}, only b.zip is pre-checked.
                If flg = False Then
                    CheckedListBox1.Items.Add(DwnldFile(i), True)
                Else
                    CheckedListBox1.Items.Add(DwnldFile(i), False)
                End If

            End If
        Next

        Dim ic As Integer = 0
        Dim itm As String = ""
        Dim dum As String = ""
        Dim flg1 As Boolean = False

        Try
            If lstFix.Items.Count <> 0 Then
                ' The loop walks backwards so that RemoveAt does not shift indexes still to be
                ' visited; names no longer offered in DwnldFile are dropped, and the pruned list
                ' is saved.
                For ic = lstFix.Items.Count - 1 To 0 Step -1
                    itm = lstFix.Items(ic)
                    flg1 = False
                    For i = 0 To DwnldFile.Length - 1
                        dum = DwnldFile(i)
                        If dum = itm Then
                            flg1 = True
                            Exit For
                        End If
                    Next
                    If flg1 = False Then
                        Me.lstFix.Items.RemoveAt(ic)
                    End If
                Next
                Call wright_fix_log()
            End If
        Catch ex As Exception
            ' On an error the list as pruned so far is still saved, and the status bar and button
            ' are reset as on success.
            Call wright_fix_log()
            ToolStripProgressBar1.Value = 0
            Me.ToolStripStatusLabel1.Text = ""
            Me.Button2.Text = "閉じる"
            Exit Sub
        End Try
        ToolStripProgressBar1.Value = 0
        Me.ToolStripStatusLabel1.Text = ""
        Me.Button2.Text = "閉じる"

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The caption doubles as state: 閉じる while idle and キャンセル while Button1 is downloading. A
        ' click during a download sets Aborted before closing.
        If Me.Button2.Text = "閉じる" Then
            Me.Close()
        Else
            Aborted = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fits a key to newSize bytes. Shorter input is copied and zero-padded, and longer input is
    ''' folded in by XOR, wrapping around. With newSize 8 and 10 input bytes, bytes 0–7 fill slots
    ''' 0–7, then byte 8 is XORed into slot 0 and byte 9 into slot 1.
    ''' </summary>
    Private Shared Function ResizeBytesArray(ByVal bytes() As Byte, ByVal newSize As Integer) As Byte()
        Dim newBytes(newSize - 1) As Byte
        Dim copyIdx As Integer
        If bytes.Length <= newSize Then
            ' bytes配列の内容をnewBytesにコピーする
            For i As Integer = 0 To bytes.Length - 1
                newBytes(i) = bytes(i)
            Next
        Else
            ' newBytesにbytesの内容をコピー＆XORする
            copyIdx = 0
            For i As Integer = 0 To bytes.Length - 1
                newBytes(copyIdx) = newBytes(copyIdx) Xor bytes(i)
                copyIdx += 1
                ' newBytesのサイズを超えていたら最初に戻る
                If copyIdx >= newBytes.Length Then
                    copyIdx = 0
                End If
            Next
        End If
        Return newBytes
    End Function

    ''' <summary>
    ''' Reads the whole file, encrypts it with DES, and writes fileName.enc beside it. Files of
    ''' 128000000 bytes or more return without output. The key text is fitted by ResizeBytesArray
    ''' for both Key and IV, which are both 8 bytes for DES, so they receive the same bytes.
    ''' </summary>
    Public Shared Sub EncryptFile(ByVal fileName As String, ByVal key As String)
        ' ファイルをすべて読み込む
        Dim fs As New System.IO.FileStream( _
            fileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        ' ファイルが大きすぎると例外が発生する
        If (fs.Length >= 128000000) Then
            Return
        End If
        Dim buf As Byte() = New Byte(fs.Length - 1) {}
        fs.Read(buf, 0, buf.Length)
        fs.Close()
        Dim desp As New System.Security.Cryptography.DESCryptoServiceProvider()
        Dim buffKey() As Byte = System.Text.Encoding.UTF8.GetBytes(key)
        ' Keyの長さをDESに合わせてXORする
        desp.Key = ResizeBytesArray(buffKey, desp.Key.Length)
        ' IVの長さをDESに合わせてXORする
        desp.IV = ResizeBytesArray(buffKey, desp.IV.Length)

        ' 書き込むファイルが既に存在している場合は、上書きする
        Dim encFileName As String = fileName + ".enc"
        Dim swFs As New System.IO.FileStream( _
            encFileName, System.IO.FileMode.Create, System.IO.FileAccess.Write)

        ' 暗号化するためのオブジェクトを作成
        Dim ct As System.Security.Cryptography.ICryptoTransform = _
            desp.CreateEncryptor()

        ' CryptoStreamオブジェクトの作成
        Dim cs As New System.Security.Cryptography.CryptoStream( _
            swFs, ct, System.Security.Cryptography.CryptoStreamMode.Write)

        ' 書き込む
        cs.Write(buf, 0, buf.Length)

        ' 閉じる
        cs.Close()
        swFs.Close()
    End Sub

    ''' <summary>
    ''' Downloads every checked file into the chosen folder, logging and uploading a record of the
    ''' run. It then optionally extracts the downloaded archives when CheckBox1 is ticked.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If Me.CheckedListBox1.CheckedItems.Count <> 0 Then
            Me.FolderBrowserDialog1.Description = "保存先を指定してください。"
            If Me.FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then

                Dim savefolder As String = Me.FolderBrowserDialog1.SelectedPath

                Me.Button2.Text = "キャンセル"

                Dim itm As Integer = 0
                Dim fn As String = ""
                Dwnld_log_txt = ""

                ' The log is recreated empty, so it holds only this run's header and the trace
                ' lines that Ftp2_Trace appends during the Gets below.
                If System.IO.File.Exists(Dwnld_Log) Then
                    System.IO.File.Delete(Dwnld_Log)
                End If

                Dim myWriter As IO.StreamWriter

                If Not System.IO.File.Exists(Dwnld_Log) Then
                    myWriter = System.IO.File.CreateText(Dwnld_Log)
                    myWriter.Flush()
                    myWriter.Close()
                End If
                myWriter = System.IO.File.AppendText(Dwnld_Log)
                myWriter.WriteLine("送信データ詳細")
                myWriter.WriteLine("送信時袋ナンバー : " & gFukuroNo)
                myWriter.WriteLine("登録メールアドレス : " & gemailAdress)
                myWriter.WriteLine("受信日付 : " & Format(Today, "yyyy/MM/dd"))
                myWriter.WriteLine("受信時間 : " & Format(Now, "HH:mm:ss"))

                ' zipList is sized to the whole list and indexed like it, so unchecked positions
                ' stay Nothing. The extraction loop turns those into the bare folder path, which
                ' File.Exists rejects.
                Dim zipList(CheckedListBox1.Items.Count - 1) As String

                For itm = 0 To CheckedListBox1.Items.Count - 1
                    If CheckedListBox1.GetItemChecked(itm) Then
                        fn = CheckedListBox1.Items(itm)
                        myWriter.WriteLine("受信ファイル名 : " & fn)
                        zipList(itm) = fn
                    End If
                Next
                myWriter.Flush()
                myWriter.Close()

                For itm = 0 To CheckedListBox1.Items.Count - 1
                    If CheckedListBox1.GetItemChecked(itm) Then
                        fn = CheckedListBox1.Items(itm)

                        Try
                            Dim Results() As Dart.PowerTCP.SecureFtp.FtpFile = Ftp2.Get(RemoteDir, fn, savefolder, False, False)
                            ShowResults(Results)
                            ' A successful Get adds the name to lstFix and unchecks it, so the
                            ' list saved by wright_fix_log marks it as fetched and it starts
                            ' unchecked next time.
                            Me.lstFix.Items.Add(fn)
                            CheckedListBox1.SetItemChecked(itm, False)
                            ' Aborted reflects the ShowResults call just made, which resets it and
                            ' sets it only for an aborted or partial file; the cleanup then
                            ' removes the remote and local log copies.
                            If Aborted = True Then
                                Try
                                    Ftp2.Delete(System.IO.Path.GetFileName(Dwnld_Log), False, False)
                                    Me.ToolStripStatusLabel1.Text = "送信がキャンセルされました。"
                                    If Ftp2.Connected Then
                                        Ftp2.Close()
                                    End If
                                    Ftp2.Abort()
                                    If System.IO.File.Exists(Dwnld_Log) Then
                                        System.IO.File.Delete(Dwnld_Log)
                                    End If
                                Catch ex As Exception
                                    FTPerr = True
                                End Try
                            End If
                        Catch ex As Exception
                            ' Any Get failure closes the session, deletes the local log and stops:
                            ' later files are not tried and no log is uploaded.
                            Logout()
                            If System.IO.File.Exists(Dwnld_Log) Then
                                System.IO.File.Delete(Dwnld_Log)
                            End If
                            FTPerr = True
                            Me.Button2.Text = "閉じる"
                            Exit Sub
                        End Try
                    End If
                Next
                ' The download session is closed and lstFix is saved before the log upload, so the
                ' record of fetched files survives a failed upload.
                Logout()
                Ftp2.Close()
                Ftp2.Abort()
                wright_fix_log()
                ToolStripProgressBar1.Value = 0
                Me.Button2.Text = "閉じる"
                Try
                    ' Ftp1 uploads the local log file into LogDir under its own file name.
                    Dim Results1() As Dart.PowerTCP.SecureFtp.FtpFile = Ftp1.Put(System.IO.Path.GetDirectoryName(Dwnld_Log), System.IO.Path.GetFileName(Dwnld_Log), LogDir, False, False)
                    ShowResults(Results1)
                    If Aborted = True Then
                        Try
                            Ftp2.Delete(System.IO.Path.GetFileName(Dwnld_Log), False, False)
                            Me.ToolStripStatusLabel1.Text = "送信がキャンセルされました。"
                            If Ftp1.Connected Then
                                Ftp1.Close()
                            End If
                            Ftp1.Abort()
                            If System.IO.File.Exists(Dwnld_Log) Then
                                System.IO.File.Delete(Dwnld_Log)
                            End If
                        Catch ex As Exception
                            FTPerr = True
                        End Try
                    End If

                    ' Once the upload session is closed, the local log copy is deleted.
                    If Ftp1.Connected Then
                        Ftp1.Close()
                        If System.IO.File.Exists(Dwnld_Log) Then
                            System.IO.File.Delete(Dwnld_Log)
                        End If
                    End If

                    ' Extraction runs only when no transfer failed and CheckBox1 is ticked.
                    If FTPerr = False Then
                        'ダウンロードしたファイルを解凍する
                        Me.ToolStripStatusLabel1.Text = "送信が完了しました。"
                        ToolStripProgressBar1.Minimum = 0
                        ToolStripProgressBar1.Maximum = 100
                        Dim i As Integer = 0
                        ToolStripProgressBar1.Value = 0
                        Dim events As New FastZipEvents
                        events.CompletedFile = AddressOf CompletedFile
                        events.DirectoryFailure = AddressOf DirectoryFailure
                        events.FileFailure = AddressOf FileFailure
                        AddHandler events.ProcessDirectory, AddressOf ProcessDirectory
                        events.ProcessFile = AddressOf ProcessFile
                        events.Progress = AddressOf Progress
                        Dim fl As String = ""
                        Dim falg As Boolean = False
                        If Me.CheckBox1.Checked = True Then
                            'ダウンロードしたファイルを解凍する
                            If zipList.Length <> 0 Then
                                Dim lst As Integer = 0
                                For lst = 0 To zipList.Length - 1
                                    fn = zipList(lst)
                                    fl = savefolder & "\" & fn
                                    Dim fp As String = savefolder
                                    Dim str As String = ""
                                    Dim str2 As String = ""
                                    If System.IO.File.Exists(fl) Then
                                        Try
                                            Me.ToolStripStatusLabel1.Text = fn & "を解凍します。"
                                            Dim fz As New FastZip
                                            fz.RestoreAttributesOnExtract = True
                                            fz.RestoreDateTimeOnExtract = True
                                            fz.CreateEmptyDirectories = True
                                            ' CheckZipEntries throws before anything is written if
                                            ' any entry would land outside savefolder, and the
                                            ' Catch below reports that as an extraction error for
                                            ' this file.
                                            CheckZipEntries(fl, savefolder)
                                            ' Overwrite.Prompt calls FastZipConfirmOverwrite for
                                            ' each file that already exists; str and str2 fill the
                                            ' file and directory filter arguments.
                                            fz.ExtractZip(fl, savefolder, FastZip.Overwrite.Prompt, AddressOf FastZipConfirmOverwrite, str, str2, fz.RestoreDateTimeOnExtract)
                                        Catch ex As Exception
                                            Me.ToolStripStatusLabel1.Text = fn & "の解凍エラー発生。"
                                            ' falg is never cleared inside the loop, so after one
                                            ' failure no later archive is deleted and the
                                            ' completion message is skipped.
                                            falg = True
                                        End Try
                                        If falg = False Then
                                            ' The archive is removed only after every extraction
                                            ' so far has succeeded.
                                            System.IO.File.Delete(fl)
                                        End If
                                    End If
                                Next
                            End If
                            If falg = False Then
                                ToolStripProgressBar1.Value = 0
                                Me.ToolStripStatusLabel1.Text = "ダウンロードしたファイルの解凍完了。"
                            End If
                        End If
                    End If
                    Me.Update()
                    Me.Button2.Text = "閉じる"
                Catch ex As Exception
                    Logout()
                    FTPerr = True
                    Me.Button2.Text = "閉じる"
                End Try
            End If
        Else
            MessageBox.Show("ダウンロードするファイルを選んでください。")
            Exit Sub
        End If
    End Sub

    'ZIP内の全エントリが解凍先フォルダの中に収まることを確認する
    Private Shared Sub CheckZipEntries(ByVal zipPath As String, ByVal targetDir As String)
        ' baseDir always ends in exactly one separator, so a sibling such as C:\outX cannot pass
        ' the prefix test for C:\out.
        Dim sep As Char = System.IO.Path.DirectorySeparatorChar
        Dim baseDir As String = System.IO.Path.GetFullPath(targetDir).TrimEnd(sep) & sep
        Dim zf As New ZipFile(zipPath)
        Try
            For Each entry As ZipEntry In zf
                ' Zip names use forward slashes. Other invalid file-name characters become
                ' underscores so that GetFullPath does not throw on them, while ".." segments are
                ' kept for GetFullPath to resolve.
                Dim name As String = entry.Name.Replace("/"c, sep)
                For Each c As Char In System.IO.Path.GetInvalidFileNameChars()
                    If c <> sep Then
                        name = name.Replace(c, "_"c)
                    End If
                Next
                Dim dest As String = System.IO.Path.GetFullPath(System.IO.Path.Combine(baseDir, name))
                ' The added separator lets an entry that resolves to the folder itself, such as
                ' "./", still match. An entry like "../a.txt" resolves above baseDir and throws
                ' with the entry name. Case is ignored, as in Windows paths.
                If Not (dest & sep).StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) Then
                    Throw New System.IO.IOException(entry.Name)
                End If
            Next
        Finally
            ' The archive is closed even when a bad entry throws, so the file is not left open for
            ' ExtractZip or deletion.
            zf.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the user answers Yes; FastZip then overwrites that file.
    ''' </summary>
    Private Function FastZipConfirmOverwrite(ByVal file As String) As Boolean
        Return (MessageBox.Show(file & vbNewLine & _
            "を上書きしますか?", "上書きの確認", _
            MessageBoxButtons.YesNo) = _
            Windows.Forms.DialogResult.Yes)
    End Function

    '解凍中のファイル名を表示する
    Private Sub ProcessFile(ByVal sender As Object, ByVal e As ScanEventArgs)
        Console.WriteLine("""{0}""の処理を開始", e.Name)
    End Sub

    Private Sub Progress(ByVal sender As Object, ByVal e As ProgressEventArgs)
        Console.WriteLine("{0}%({1}/{2})", _
            e.PercentComplete, e.Processed, e.Target)
    End Sub

    '解凍完了時にメッセージ表示
    Private Sub CompletedFile(ByVal sender As Object, ByVal e As ScanEventArgs)
        Console.WriteLine("""{0}""の処理が完了", e.Name)
        ZipCnt = ZipCnt + 1

        ' The bar value is ZipCnt over AllZipCnt as a percentage; for example, 3 of 12 gives 25.
        Me.ToolStripProgressBar1.Value = ZipCnt / AllZipCnt * 100
        Me.ToolStripStatusLabel1.Text = ZipCnt.ToString() & " 個目のファイルの処理中 ..."
        Me.StatusStrip1.Update()

    End Sub

    Private Sub ProcessDirectory(ByVal sender As Object, ByVal e As DirectoryEventArgs)
        Console.WriteLine("フォルダ""{0}""の処理を開始", e.Name)
    End Sub

    Private Sub FileFailure(ByVal sender As Object, ByVal e As ScanFailureEventArgs)
        Console.WriteLine("""{0}""の処理中にエラー({1})が発生", e.Name, e.Exception.Message)
    End Sub

    Private Sub DirectoryFailure(ByVal sender As Object, ByVal e As ScanFailureEventArgs)
        Console.WriteLine("フォルダ""{0}""の処理中にエラー({1})が発生", e.Name, e.Exception.Message)
    End Sub

    ''' <summary>
    ''' Counts successful transfers by starting from the result count and subtracting each file that
    ''' has an Exception, a Count of -1, or a Position short of its Length. The last two cases also
    ''' set Aborted. With 3 results and one partial file, the status shows 転送が中止されました rather than a
    ''' count.
    ''' </summary>
    Private Sub ShowResults(ByVal Results() As Dart.PowerTCP.SecureFtp.FtpFile)
        Dim N As Long

        ' Clearing Aborted here replaces any value set elsewhere with the outcome of this transfer
        ' alone.
        Aborted = False

        ' An empty result array exits early with Aborted left False.
        If Results.GetLength(0) = 0 Then
            Me.ToolStripStatusLabel1.Text = "マッチするファイルが見つかりません。"
            Me.Update()
            Exit Sub
        End If

        N = Results.GetLength(0)

        Dim Item As Dart.PowerTCP.SecureFtp.FtpFile
        For Each Item In Results
            If Not Item.Exception Is Nothing Then
                Me.Update()
                N = N - 1
            ElseIf Item.Count = -1 Then
                Aborted = True
                N = N - 1
            ElseIf Item.Position <> Item.Length Then
                Me.ToolStripStatusLabel1.Text = "中止操作により転送が中止されました " & Item.RemoteFileName
                Me.Update()
                Aborted = True
                N = N - 1
            End If
        Next

        If Aborted = True Then
            Me.ToolStripStatusLabel1.Text = "転送が中止されました "
            Me.Update()
        Else
            Me.ToolStripStatusLabel1.Text = N.ToString & " ファイルの転送が成功しました。"
            Me.Update()
        End If

    End Sub

    ''' <summary>
    ''' The bar shows the current file's Position over Length; 512 of 2048 bytes gives 25. A Length
    ''' of zero or less skips the bar. Exceptions are swallowed so that a UI update cannot interrupt
    ''' the transfer.
    ''' </summary>
    Private Sub Ftp2_Progress(ByVal sender As Object, ByVal e As Dart.PowerTCP.SecureFtp.FtpProgressEventArgs) Handles Ftp2.Progress
        Try
            If e.Length > 0 Then
                ToolStripProgressBar1.Maximum = 100
                ToolStripProgressBar1.Value = e.Position / e.Length * 100
                ToolStripStatusLabel1.Text = e.Position.ToString() & " byte転送中 ..."
                Me.Update()
            End If
            ' The file-count message appears only when CurrentFile is 1, Count is 0 and the status
            ' is not Closing.
            If e.CurrentFile = 1 And e.Count = 0 And e.Status <> Dart.PowerTCP.SecureFtp.FtpFileStatus.Closing Then
                ToolStripStatusLabel1.Text = e.TotalFiles.ToString() & " ファイルを転送しています ..."
                Me.Update()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only Ftp2 is closed here; Ftp1 is closed separately after the log upload.
    ''' </summary>
    Private Sub Logout()
        If Ftp2.Connected Then
            Ftp2.Close()
        End If
    End Sub

    ''' <summary>
    ''' Overwrites Fixd.dat with one lstFix entry per line. When lstFix is empty the file is not
    ''' rewritten, and write errors are ignored.
    ''' </summary>
    Public Sub wright_fix_log()
        Dim logw As String = ""
        Try
            logw = ""
            If Me.lstFix.Items.Count <> 0 Then
                Try
                    Dim strLog As System.Text.StringBuilder = New System.Text.StringBuilder
                    strLog.Length = 0
                    Dim w As Short = 0
                    For w = 0 To Me.lstFix.Items.Count - 1
                        strLog.AppendLine(Me.lstFix.Items(w))
                    Next
                    logw = ""
                    logw = strLog.ToString
                    Dim sw2 As New System.IO.StreamWriter(DfixdPath, False, System.Text.Encoding.Default)
                    sw2.Write(logw)
                    sw2.Close()
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Ftp2_Trace(ByVal sender As Object, ByVal e As Dart.PowerTCP.SecureFtp.SegmentEventArgs) Handles Ftp2.Trace
        Dim echo As String = ""
        echo = echo & vbCrLf
        ' Each segment starts on a new line, prefixed ---> when sent and <--- when received.
        If e.Segment.Sent Then
            echo = echo & "---> "
        Else
            echo = echo & "<--- "
        End If

        Dim segText As String = e.Segment.ToString()
        ' A sent PASS command is logged as PASS ******** so the password text is not written to
        ' the log.
        If e.Segment.Sent AndAlso segText.StartsWith("PASS", StringComparison.OrdinalIgnoreCase) Then
            segText = "PASS ********"
        End If
        echo = echo & segText

        If e.Segment.Sent = False Then
            Dim msg As String = ""
            msg = e.Segment.ToString
            ' A server reply containing this 550 text sets exceptionErr.
            If msg.Contains("550 Can't check for file existence") Then
                exceptionErr = True
            End If
        End If

        ' The append is tried up to 10 times while the open or write throws. Only the tenth
        ' failure shows a message box, and that trace line is then not written.
        Dim flg As Long = 10
        While flg > 0

            Try
                Dim wfs As New IO.FileStream(Dwnld_Log, _
                      System.IO.FileMode.OpenOrCreate, _
                      System.IO.FileAccess.ReadWrite)
                'ファイルの末尾に文字列を追加する
                wfs.Seek(0, System.IO.SeekOrigin.End)
                ' The line is written as ASCII, so any non-ASCII character is stored as "?".
                wfs.Write(System.Text.Encoding.ASCII.GetBytes(echo.ToCharArray), 0, System.Text.Encoding.ASCII.GetByteCount(echo.ToCharArray))
                wfs.Close()
                flg = 0
            Catch ex As Exception
                flg = flg - 1
                If flg = 0 Then
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "ログファイルエラー")
                End If
            End Try
        End While
    End Sub
End Class
