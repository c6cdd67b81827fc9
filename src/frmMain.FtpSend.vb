' Uploads a prepared ZIP archive to an FTP server and keeps an encrypted per-run log of the
' transfer. FTP_send restores the plaintext log from its encrypted copy, puts the archive under an
' upload_ prefix and renames it to its final name once it is on the server. When the put fails,
' CheckFtpFile compares remote and local sizes through a second client to decide whether the
' rename may still go ahead. ftp1_Progress drives the progress bar during Put and sets the shared
' Aborted flag, which FTP_send checks afterward to delete the remote file. EncryptFile and
' DecryptFile share one DES key derivation through ResizeBytesArray. Results go to the status bar
' and list boxes and, when the code, version and MAC address are all set, to Post_data.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Text
Imports System.Management
Imports vb = Microsoft.VisualBasic
Imports System.Security.Cryptography
Imports Dart.Ftp
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' tarFile is used only for the size given in the success report; the file actually uploaded is
    ''' zipPath.
    ''' </summary>
    Private Sub FTP_send(ByVal tarFile As String)

        Dim tarSize As Long
        Dim tarCompSize As Long

        ' Resets the per-send flags: FtpCnectErr marks a connection-level error, and Aborted is
        ' set by ftp1_Progress when the transfer reports a cancel.
        FtpCnectErr = False

        ftpstart = True

        Ftp1.Timeout = 30000
        Aborted = False

        ToolStripProgressBar1.Value = 0

        Dim ErrFlg As Boolean = False

        'FTPスタートしてから、ログをクリアする状態の追加
        ClearLog_print()


        'スタート時にログファイルを暗号化できていなかったら対応
        Dim mFilename As String = System.Reflection.Assembly.GetExecutingAssembly.Location

        Dim tarFolder As String = System.IO.Path.GetDirectoryName(mFilename)
        ' When MPut.log.enc is missing, the log text box is written to MPut.log and encrypted so
        ' the decrypt step below has an input to read.
        Dim LogName As String = tarFolder & "\" & "log\MPut.log.enc"
        '  取得した名前を使って、ファイルの存在チェック
        If System.IO.File.Exists(LogName) Then

        Else
            LogName = tarFolder & "\" & "log\MPut.log"


            ' Shift_JIS matches the encoding used when the log is rewritten after the transfer.
            Dim myStream As New System.IO.StreamWriter(LogName, False, System.Text.Encoding.GetEncoding("shift_jis"))
            myStream.Write(txtPN2Log.Text)

            myStream.Close()
            EncryptFile(Application.StartupPath & "\log\MPut.log", "pcl")
        End If

        Try
            ' DecryptFile strips the .enc extension, so this recreates the plaintext MPut.log;
            ' errors are swallowed so an unreadable encrypted log does not stop the send.
            DecryptFile(Application.StartupPath & "\log\MPut.log.enc", "pcl")
        Catch

        End Try


        ' Only the length in bytes is taken here; it becomes the KB figure in the success report.
        Dim tarinfo As New IO.FileInfo(tarFile)

        tarSize = tarinfo.Length
        ToolStripStatusLabel1.Text = " FTPの送信を開始します。"
        lstPN2Info.Items.Add("FTPの送信を開始します。" & vb.Now)
        Me.Update()
        ' Remote names come from zipPath: for order.zip the data goes to upload_order.zip and is
        ' renamed to order.zip only after Put returns or the size check passes.
        Dim fileName As String = System.IO.Path.GetFileName(zipPath)

        Dim Upname As String = "upload_" & fileName


        ' Timing starts before Connect, so JobTime includes connecting, logging in and renaming as
        ' well as the transfer.
        Dim st As New Stopwatch
        Dim jobTime As Long

        Dim OSVer As String
        Dim putFailed As Boolean = False


        Try
            st.Start()

            Ftp1.Connect()
            Ftp1.Authenticate()
            Ftp1.SetDirectory(G_ftp_dir)

            Try
                ' Put blocks while Ftp1 raises Progress events; a cancel during the transfer is
                ' recorded in the Aborted flag checked after the upload.
                Ftp1.Put(zipPath, Upname)
            Catch ex As Exception
                ' Recorded so the rename block below goes straight to the size check instead of
                ' attempting the rename.
                putFailed = True


                'FTP処理ログ収集用の追加
                If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                    OSVer = Environment.OSVersion.VersionString
                    'OSVer=Windows NT 6.2.9200.0
                    sendKey = ""
                    ' Post_data fields use <-#-> between a name and its value and <-##-> between
                    ' pairs.
                    sendKey = "Action<-#->FTP-NG<-##->Code<-#->" & gRealSTcode & "<-##->Ver<-#->P-" & gVer & "<-##->MacAddr<-#->" & gMacAdress & "<-##->FileName<-#->" & Upname & "<-##->ErrorInfo<-#->FTP送信エラー:" & ex.Message
                    Post_data(sendKey)
                End If


                ' The session is closed so CheckFtpFile and the later rename start from a fresh
                ' connection.
                If Ftp1.Connected Then
                    Try
                        Ftp1.Close()
                    Catch ex1 As Exception
                        Ftp1.Abort()
                    End Try
                End If
            End Try

            ' After a failed Put the rename waits for the size check below. Otherwise the rename
            ' reconnects first if the session is closed.
            Try
                ' Throwing here routes a failed Put into the Catch below, the same path as a
                ' failed rename.
                If putFailed Then Throw New IOException("Put did not complete.")
                If Not Ftp1.Connected Then
                    Ftp1.Connect()
                    Ftp1.Authenticate()
                    Ftp1.SetDirectory(G_ftp_dir)
                End If

                Ftp1.Rename(Upname, fileName)
            Catch ex As Exception




                If Ftp1.Connected Then
                    Try
                        Ftp1.Close()
                    Catch ex1 As Exception
                        Ftp1.Abort()
                    End Try
                End If

                ' ZIPファイルとFTPファイルの容量比較

                CheckFtpFile(Upname, zipPath)

                ' False means the sizes differ or the listing failed, e.g. a local archive of
                ' 1,048,576 bytes against a remote upload_ file of 1,048,000 bytes.
                If CheckFtpF = False Then

                    MessageBox.Show("FTPファイルとZIPファイルの容量が違います。お手数ですが再度ファイル登録からやり直して下さい。")

                    'FTP処理ログ収集用の追加
                    If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                        OSVer = Environment.OSVersion.VersionString
                        'OSVer=Windows NT 6.2.9200.0
                        sendKey = ""
                        sendKey = "Action<-#->FTP-NG<-##->Code<-#->" & gRealSTcode & "<-##->Ver<-#->P-" & gVer & "<-##->MacAddr<-#->" & gMacAdress & "<-##->FileName<-#->" & fileName & "<-##->ErrorInfo<-#->FTPファイルとZIPファイルの容量が違います。"
                        Post_data(sendKey)
                    End If

                    Try
                        ' The local archive is removed so the user has to rebuild it, as the
                        ' message asks.
                        IO.File.Delete(zipPath)
                    Catch

                    End Try

                    ftpstart = False
                    ftpTransOk = False
                    ErrFlg = True
                    ' This skips to the end of this method, where the log is encrypted and
                    ' time-stamped.
                    GoTo SendFinish
                Else

                    ' 容量が同じだったら、(PutでOK)終了後に、LSで確認
                    Ftp1.Connect()
                    Ftp1.Authenticate()
                    Ftp1.SetDirectory(G_ftp_dir)

                    Try
                        ' The sizes match, so the upload is treated as complete despite the
                        ' earlier failure and the rename is retried on a new connection; a failure
                        ' here is rethrown to the outer Catch.
                        Ftp1.Rename(Upname, fileName)
                    Catch ex2 As Exception
                        Throw
                    End Try

                End If
            End Try


            Try
                ' Close is attempted and Abort follows regardless, so the connection is dropped
                ' whether or not Close succeeded.
                Ftp1.Close()
            Catch ex As Exception

            End Try
            Ftp1.Abort()

            ' The plaintext log is overwritten with the current log text box; it is encrypted and
            ' deleted at SendFinish.
            Dim myStream As New System.IO.StreamWriter(Application.StartupPath & "\log\MPut.log", False, System.Text.Encoding.GetEncoding("shift_jis"))
            myStream.Write(txtPN2Log.Text)

            myStream.Close()
            If Aborted Then
                Try
                    st.Stop()
                    If Not Ftp1.Connected Then
                        Ftp1.Connect()
                        Ftp1.Authenticate()
                    End If
                    ' The path is G_ftp_dir/fileName, the name the rename above gives the upload.
                    Ftp1.Delete(G_ftp_dir & "/" & fileName)

                    If Ftp1.Connected Then
                        Try
                            Ftp1.Close()
                        Catch ex As Exception

                        End Try
                    End If

                    ToolStripStatusLabel1.Text = "送信がキャンセルされました。"
                    'ZIPファイルを守る為

                    Try
                        Ftp1.Abort()
                    Catch ex As Exception

                    End Try

                    ftpstart = False
                    ' ftp_cancel keeps the success report below from being sent for a cancelled
                    ' transfer.
                    ftp_cancel = True
                    ftpTransOk = False

                    'FTP処理ログ収集用の追加
                    If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                        OSVer = Environment.OSVersion.VersionString
                        'OSVer=Windows NT 6.2.9200.0
                        sendKey = ""
                        sendKey = "Action<-#->FTP-NG<-##->Code<-#->" & gRealSTcode & "<-##->Ver<-#->P-" & gVer & "<-##->MacAddr<-#->" & gMacAdress & "<-##->FileName<-#->" & fileName & "<-##->ErrorInfo<-#->お客様の操作により送信が切断されました。"
                        Post_data(sendKey)
                    End If

                Catch ex As Exception
                    ToolStripStatusLabel1.Text = "送信がキャンセルされました。"


                    'FTP処理ログ収集用の追加
                    If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                        OSVer = Environment.OSVersion.VersionString
                        'OSVer=Windows NT 6.2.9200.0
                        sendKey = ""
                        sendKey = "Action<-#->FTP-NG<-##->Code<-#->" & gRealSTcode & "<-##->Ver<-#->P-" & gVer & "<-##->MacAddr<-#->" & gMacAdress & "<-##->FileName<-#->" & fileName & "<-##->ErrorInfo<-#->FTPエラー:" & ex.Message
                        Post_data(sendKey)
                    End If

                    Try
                        Ftp1.Close()
                    Catch
                        Ftp1.Abort()
                    End Try
                    ftpstart = False
                    ftpTransOk = False
                    ' A failure while cleaning up after a cancel is shown as an error at
                    ' SendFinish rather than as a cancel.
                    ErrFlg = True

                End Try
            End If

            If Ftp1.Connected Then
                Try
                    Ftp1.Close()
                Catch ex As Exception
                    Ftp1.Abort()
                End Try
            End If


            If ftp_cancel = False Then
                st.Stop()
                jobTime = st.ElapsedMilliseconds

                ' Assigning the Double quotient to a Long rounds to the nearest whole number,
                ' halves going to the even value: 12,345 ms gives 12 seconds and a 2,500,500-byte
                ' file gives 2500 KB.
                jobTime = jobTime / 1000
                tarCompSize = tarSize / 1000

                'FTP処理ログ収集用の追加
                If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                    OSVer = Environment.OSVersion.VersionString
                    'OSVer=Windows NT 6.2.9200.0
                    sendKey = ""
                    sendKey = "Action<-#->FTP<-##->Code<-#->" & gRealSTcode & "<-##->Ver<-#->P-" & gVer & "<-##->MacAddr<-#->" & gMacAdress & "<-##->JobTime<-#->" & jobTime.ToString & "<-##->FileSize<-#->" & tarCompSize.ToString & "KB<-##->FileName<-#->" & fileName
                    Post_data(sendKey)
                End If

            End If

        Catch ex As Exception
            ToolStripStatusLabel1.Text = "ERROR: " & ex.Message
            lstPN2Info.Items.Add("送信エラー発生。" & vb.Now)
            lstPN2Info.Items.Add(ex.Message)
            Me.Update()
            ErrFlg = True
            ' Abort drops the connection at once, without the orderly Close tried elsewhere.
            Ftp1.Abort()

            ' Only a message containing this phrase is treated as a possibly completed transfer:
            ' the user is asked to check for the order mail instead of being told the send failed,
            ' and ErrFlg is cleared.
            If Not ex.Message.Contains("接続済みの呼び出し先が一定の時間を過ぎても") Then

                FtpCnectErr = True
                ftpTransOk = False


            Else

                MessageBox.Show("FTP送信に不具合が有った可能性があります。" & vbCr & "当社からの受注メールがお客様に届くかご確認をお願いいたします。" & vbCr & "もし受注メールが届かないようでしたらお問い合わせ下さい。" & vbCr & "velnovik西宮本社:TEL:0000-00-0000(代)" & vbCr & "第二工場:TEL::000-000-0000(代)", "ご確認のお願い", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)


                ErrFlg = False
            End If


            ftpstart = False

            st.Stop()


            'FTP処理ログ収集用の追加
            If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                OSVer = Environment.OSVersion.VersionString
                'OSVer=Windows NT 6.2.9200.0
                sendKey = ""
                ' jobTime and tarCompSize are still 0 here unless the exception came after they
                ' were computed.
                sendKey = "Action<-#->FTP-NG<-##->Code<-#->" & gRealSTcode & "<-##->Ver<-#->P-" & gVer & "<-##->MacAddr<-#->" & gMacAdress & "<-##->JobTime<-#->" & jobTime.ToString & "<-##->FileSize<-#->" & tarCompSize.ToString & " KB<-##->FileName<-#->" & fileName & "<-##->ErrorInfo<-#->FTPエラー:" & ex.Message
                Post_data(sendKey)
            End If

        End Try

SendFinish:
        ' ftpTransOk is not set True anywhere in this method, so the completed branch depends on
        ' the value it held when the call began; the final Else covers a cancel or a cleared
        ' ErrFlg.
        If ErrFlg = False And ftpTransOk = True Then
            lstPN2Info.Items.Add("送信が完了しました。" & vb.Now)

            ftpTransOk = True
        ElseIf ErrFlg = True Then

            ToolStripStatusLabel1.Text = "送信エラーが発生しました。"
            ftpTransOk = False
        Else '送信中の場合

            ToolStripStatusLabel1.Text = "送信をキャンセルしました。"
            ftpTransOk = False

        End If
        Me.Update()
        ftpstart = False

        ' Encrypts the plaintext log to MPut.log.enc, replacing any existing file, and then
        ' removes the plaintext copy.
        EncryptFile(Application.StartupPath & "\log\MPut.log", "pcl")


        If File.Exists(Application.StartupPath & "\log\MPut.log") Then
            File.Delete(Application.StartupPath & "\log\MPut.log")
        End If

        '送信cancel時に.enc生成していない時
        'FTP cancel として、enc
        Dim dt As String = vb.Format(vb.Today, "yyMMdd")
        ' Today and TimeOfDay are formatted as two-digit year, month and day and as 24-hour hours,
        ' minutes and seconds for the archived log name.
        Dim tm As String = vb.Format(vb.TimeOfDay, "HHmmss")
        '送信エラー時もenc生成していない時
        If File.Exists(Application.StartupPath & "\log\MPut.log.enc") Then

            ' Renaming with a yyMMdd_HHmmss prefix leaves no MPut.log.enc behind, so the next run
            ' starts a new log.
            Dim fn As String = Application.StartupPath & "\log\" & dt & "_" & tm & "_" & "MPut.log.enc"

            IO.File.Move(Application.StartupPath & "\log\MPut.log.enc", fn)
        End If


        ' Final guard so no Ftp1 session stays open, including after the jump to SendFinish.
        If Ftp1.Connected Then
            Try
                Ftp1.Close()
            Catch

                Ftp1.Abort()
            End Try
        End If
        ToolStripProgressBar1.Value = 0
    End Sub


    ''' <summary>
    ''' Compares the length of the remote file tarName in G_ftp_dir with the local file tarZname and
    ''' leaves the result in CheckFtpF. A name absent from the listing and a missing local file each
    ''' count as 0 bytes, so if both are absent the sizes still match. When several entries share
    ''' the name, the last one listed wins.
    ''' </summary>
    Private Sub CheckFtpFile(ByVal tarName As String, ByVal tarZname As String)
        ' An exception while listing sets CheckFtpF to False, as for a size mismatch.
        CheckFtpF = True

        Ftp3.Timeout = 30000

        ' Custom settings for the hostname and basic FTP transfer options
        Ftp3.Session.RemoteEndPoint.Port = 21
        ' Ftp3 is configured from G_ftp_path, G_ftp_user and G_ftp_pass on port 21 in passive
        ' mode, separately from Ftp1.
        Ftp3.Session.ConnectType = DataConnectType.Passive

        Ftp3.Session.RemoteEndPoint.HostNameOrAddress = G_ftp_path
        Ftp3.Session.Username = G_ftp_user
        Ftp3.Session.Password = G_ftp_pass
        Dim ftpZipSize As Double = 0
        Dim FileSize As Double = 0
        Try

            Ftp3.Connect()
            Ftp3.Authenticate()
            Dim list1 As Listing
            ' The *.zip filter still matches upload_ names, since they keep the .zip extension.
            list1 = Ftp3.List(G_ftp_dir, "*.zip")

            For Each ListEntry1 As ListEntry In list1

                ' The name comparison is exact and case-sensitive, as VB string = is under the
                ' default Option Compare Binary.
                If ListEntry1.Name = tarName Then
                    ftpZipSize = ListEntry1.Length
                End If
            Next

            If System.IO.File.Exists(tarZname) Then
                Dim fi As System.IO.FileInfo
                fi = New System.IO.FileInfo(tarZname)
                FileSize = fi.Length
            End If
            ' Both sizes are whole byte counts held in Doubles, so the comparison is exact.
            If Not FileSize = ftpZipSize Then
                CheckFtpF = False
            End If


        Catch ex As Exception

            lstInfo.Items.Add(System.DateTime.Now & " ; " & "FTPファイルの情報取得に失敗しました。")

            lstInfo.Items.Add(ex.Message)
            CheckFtpF = False

        End Try

        If Ftp3.Connected Then
            Try
                Ftp3.Close()
            Catch ex As Exception
                ' Dispose is the fallback when Close fails, so Ftp3 does not keep holding the
                ' session.
                Ftp3.Dispose()
            End Try
        End If


    End Sub


    ''' <summary>
    ''' Runs for each progress report from Ftp1 during Put, updating the status bar and recording a
    ''' cancel in Aborted for FTP_send.
    ''' </summary>
    Private Sub ftp1_Progress(ByVal sender As Object, ByVal e As Dart.Ftp.ProgressEventArgs) Handles Ftp1.Progress

        Try
            If e.Item.Status = Dart.Ftp.CopyStatus.InProgress OrElse e.Item.Status = Dart.Ftp.CopyStatus.Success Then
                Try
                    ' Skipping a zero count keeps a rate from being shown before any bytes have
                    ' moved.
                    If e.Item.Count > 0 Then
                        ToolStripProgressBar1.Maximum = 100
                        ' The value passed to FtpHelper.GetTransferRate is bytes copied divided by
                        ' elapsed seconds, truncated by Fix: 1,500,000 bytes after 4 seconds gives
                        ' 375000.
                        ToolStripStatusLabel1.Text = FtpHelper.GetTransferRate(Fix(e.Item.Count / DateTime.Now.Subtract(e.Item.StartTime).TotalSeconds))
                        ToolStripProgressBar1.Value = e.Item.Percentage
                    End If
                Catch ex As Exception
                    ' can't divide by zero
                End Try
            End If

            ' process Windows messages so that cancel button remains responsive
            Application.DoEvents()

            ' The bar and status are reset when the item ends by abort or error, or when it
            ' succeeds and is the last item of the list (Index equals Count - 1).
            If e.Item.Status = Dart.Ftp.CopyStatus.Aborted OrElse e.Item.Status = Dart.Ftp.CopyStatus.Error OrElse _
          (e.Item.Status = Dart.Ftp.CopyStatus.Success AndAlso e.List.Index = e.List.Count - 1) Then

                ToolStripStatusLabel1.Text = ""
                ToolStripProgressBar1.Value = 0
                If e.Item.Status = Dart.Ftp.CopyStatus.Aborted Then
                    Aborted = True
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub



    ''' <summary>
    ''' Writes fileName &amp; ".enc", replacing any existing file, using DES with key and IV both
    ''' derived from key by ResizeBytesArray. The whole file is read into memory, so only files
    ''' shorter than 128,000,000 bytes are encrypted; larger ones produce no output. An empty file
    ''' still yields one padded block.
    ''' </summary>
    Public Shared Sub EncryptFile(ByVal fileName As String, ByVal key As String)

        Dim fsInput As New System.IO.FileStream(fileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        If fsInput.Length < 128000000L Then


            ' The upper bound is Length - 1, giving an array of exactly Length bytes.
            Dim data(0 To CInt(fsInput.Length - 1L)) As Byte
            fsInput.Read(data, 0, data.Length)
            fsInput.Close()
            'DESProvider オブジェクトを作成
            Dim desProvider As New System.Security.Cryptography.DESCryptoServiceProvider
            'パスワードから共有キーと初期化ベクタを作成
            Dim bytesKey() As Byte = System.Text.Encoding.UTF8.GetBytes(key)
            desProvider.Key = ResizeBytesArray(bytesKey, desProvider.Key.Length)
            ' The IV comes from the same key bytes; DES uses 8 bytes for both key and IV, so they
            ' receive identical values.
            desProvider.IV = ResizeBytesArray(bytesKey, desProvider.IV.Length)

            Dim result As String = fileName & ".enc"


            Dim fsEncrypted As New System.IO.FileStream(result, System.IO.FileMode.Create, System.IO.FileAccess.Write)
            Dim desencrypt As System.Security.Cryptography.ICryptoTransform = desProvider.CreateEncryptor()
            Dim cryptostream As New System.Security.Cryptography.CryptoStream(fsEncrypted, desencrypt, System.Security.Cryptography.CryptoStreamMode.Write)
            cryptostream.Write(data, 0, data.Length)
            ' Closing the CryptoStream writes the final padded block, so it must be closed before
            ' fsEncrypted.
            cryptostream.Close()
            fsEncrypted.Close()

        End If

    End Sub

    ''' <summary>
    ''' Reverses EncryptFile with the same key derivation. The output name drops a trailing .enc
    ''' matched case-insensitively, so MPut.log.ENC becomes MPut.log, while any other name gets .dec
    ''' added; an existing output file is replaced.
    ''' </summary>
    Public Shared Sub DecryptFile(ByVal fileName As String, ByVal key As String)
        'DESProvider オブジェクトを作成

        Dim desProvider As New System.Security.Cryptography.DESCryptoServiceProvider
        'パスワードから共有キーと初期化ベクタを作成
        Dim bytesKey() As Byte = System.Text.Encoding.UTF8.GetBytes(key)
        desProvider.Key = ResizeBytesArray(bytesKey, desProvider.Key.Length)
        desProvider.IV = ResizeBytesArray(bytesKey, desProvider.IV.Length)

        ' A missing input file throws here before any output is created; FTP_send wraps its call
        ' in a Try that absorbs this.
        Dim fsRead As New System.IO.FileStream(fileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        Dim desdecrypt As System.Security.Cryptography.ICryptoTransform = desProvider.CreateDecryptor()
        Dim cryptostreamDecr As New System.Security.Cryptography.CryptoStream(fsRead, desdecrypt, System.Security.Cryptography.CryptoStreamMode.Read)
        Dim fsDecr As System.IO.FileStream = Nothing
        Try

        Dim result As String
        If fileName.ToLower.EndsWith(".enc") Then
            result = fileName.Substring(0, fileName.Length - 4)
        Else
            result = fileName & ".dec"
        End If
        fsDecr = New System.IO.FileStream(result, System.IO.FileMode.Create, System.IO.FileAccess.Write)
        Dim size As Integer

        Dim data(0 To 255) As Byte
        Do
            ' Reads 256 bytes at a time until Read returns 0; the CryptoStream strips the padding,
            ' so the output has the original length.
            size = cryptostreamDecr.Read(data, 0, data.Length)
            If size > 0 Then fsDecr.Write(data, 0, size)
        Loop While size > 0
        Finally
            ' Both streams are closed even when decryption fails partway, for example on bad
            ' padding.
            If fsDecr IsNot Nothing Then fsDecr.Close()
            fsRead.Close()
            cryptostreamDecr.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Fits bytes to newSize: a shorter input is copied to the start and the remaining bytes stay
    ''' 0, and a longer one is folded in by XOR with wraparound. With newSize 8 and a 10-byte input,
    ''' bytes 8 and 9 are XORed into positions 0 and 1.
    ''' </summary>
    Private Shared Function ResizeBytesArray(ByVal bytes() As Byte, ByVal newSize As Integer) As Byte()
        Dim newBytes(0 To newSize - 1) As Byte
        If bytes.Length <= newSize Then
            For i As Integer = 0 To bytes.Length - 1
                newBytes(i) = bytes(i)
            Next
        Else
            Dim j As Integer = 0
            For i As Integer = 0 To bytes.Length - 1
                newBytes(j) = newBytes(j) Xor bytes(i)
                j += 1
                If j >= newBytes.Length Then j = 0
            Next
        End If
        Return newBytes
    End Function

    ''' <summary>
    ''' Called at the start of each send so the log text box, later written to MPut.log, holds only
    ''' this run's entries.
    ''' </summary>
    Private Sub ClearLog_print()
        txtPN2Log.Clear()
    End Sub

End Class
