Imports Dart.Ftp
Imports System.IO
Imports System.Collections.Generic
Imports System.Security.Cryptography
Imports System.Text
Imports System.Reflection

Public Class Form7
    Private Const LOGFILE As Boolean = True
    Private Const APP_NAME As String = "DALNOLOR"

    ''' <summary>
    ''' Cuts off any Ftp1 session or transfer still running when the form closes, so nothing keeps
    ''' using the form's controls after it is gone.
    ''' </summary>
    Private Sub Form7_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Ftp1.Abort()
    End Sub

    ''' <summary>
    ''' Fills ListBox1 with every .zip found under a folder and its subfolders, and shows that
    ''' folder in TextBox1. The folder is zipsavePath when it is set and exists. When it is set but
    ''' missing, the user is warned and My Documents is used. When it is empty, My Documents is
    ''' used. In each case txtWildcard gets the folder plus "\*.zip", so "C:\out" becomes
    ''' "C:\out\*.zip".
    ''' </summary>
    Private Sub Form7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ListBox1.HorizontalScrollbar = True
        Dim directoryName As String = ""
        If zipsavePath <> "" Then
            directoryName = zipsavePath
            If System.IO.Directory.Exists(directoryName) Then
                Dim fs As String() = System.IO.Directory.GetFiles( _
                       directoryName, "*.zip", _
                       System.IO.SearchOption.AllDirectories)
                ' An empty result leaves the list untouched; the three branches differ only in
                ' which folder they scan.
                If fs.Length = 0 Then
                Else
                    Dim i As Integer = 0
                    For i = 0 To fs.Length - 1
                        Me.ListBox1.Items.Add(fs(i))
                    Next

                End If
                TextBox1.Text = directoryName
                txtWildcard.Text = TextBox1.Text + "\*.zip"
            Else
                MessageBox.Show("前回に保存指定したディレクトリが有りません。")
                directoryName = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

                Dim fs As String() = System.IO.Directory.GetFiles( _
                       directoryName, "*.zip", _
                       System.IO.SearchOption.AllDirectories)
                If fs.Length = 0 Then
                Else
                    Dim i As Integer = 0
                    For i = 0 To fs.Length - 1
                        Me.ListBox1.Items.Add(fs(i))
                    Next

                End If
                TextBox1.Text = directoryName
                txtWildcard.Text = TextBox1.Text + "\*.zip"
            End If
        Else
            directoryName = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

            Dim fs As String() = System.IO.Directory.GetFiles( _
                   directoryName, "*.zip", _
                   System.IO.SearchOption.AllDirectories)
            If fs.Length = 0 Then
            Else
                Dim i As Integer = 0
                For i = 0 To fs.Length - 1
                    Me.ListBox1.Items.Add(fs(i))
                Next

            End If
            TextBox1.Text = directoryName
            txtWildcard.Text = TextBox1.Text + "\*.zip"
        End If

        ' txtLog starts empty on every opening. The upload also relies on this when it writes a
        ' fresh log file.
        ClearLog()
    End Sub


    Private Sub cmdAbort_Click(sender As Object, e As System.EventArgs) Handles cmdAbort.Click
        Ftp1.AbortData()
    End Sub

    ''' <summary>
    ''' Compares the remote size of tarName in G_ftp_dir with the local size of tarZname and leaves
    ''' the result in the shared CheckFtpF flag. It uses Ftp3 with the global server settings, so it
    ''' works while Ftp1 is closed. Example: remote 1048576 and local 1048576 give True. If the
    ''' remote name is absent, ftpSize stays 0, so any non-empty local file gives False. If neither
    ''' file exists, both sizes stay 0 and the result is True.
    ''' </summary>
    Private Sub CheckFtpFile(ByVal tarName As String, ByVal tarZname As String)

        ' Starts as True, and every later step can only lower it.
        CheckFtpF = True
        Ftp3.Timeout = 30000
        Ftp3.Session.RemoteEndPoint.Port = 21
        Ftp3.Session.ConnectType = DataConnectType.Passive
        Ftp3.Session.RemoteEndPoint.HostNameOrAddress = G_ftp_path
        Ftp3.Session.Username = G_ftp_user
        Ftp3.Session.Password = G_ftp_pass

        Dim ftpSize As Double = 0    'サイズを表す変数
        Dim zipSize As Double = 0
        Try
            Ftp3.Connect()
            Ftp3.Authenticate()
            ' Only entries matching *.zip are listed. If the name appears more than once, the size
            ' of the last match wins.
            Dim listing As Listing = Ftp3.List(G_ftp_dir, "*.zip")


            For Each entry As ListEntry In listing

                If entry.Name = tarName Then
                    ftpSize = entry.Length
                End If
            Next

            If System.IO.File.Exists(tarZname) = True Then
                Dim fileinfo As New IO.FileInfo(tarZname)
                zipSize = fileinfo.Length
            End If
            If zipSize <> ftpSize Then
                CheckFtpF = False
            End If
        Catch ex As Exception
            ' Any failure in connecting, listing or reading the local file counts as a mismatch.
            ' The reason is added to the main form's info list.
            CheckFtpF = False
            frmMain.lstInfo.Items.Add(DateTime.Now & " ; FTPファイルの情報取得に失敗しました。")
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try

        ' Close is tried first, and Dispose is the fallback when Close throws.
        If (Ftp3.Connected) Then
            Try
                Ftp3.Close()
            Catch ex As Exception
                Ftp3.Dispose()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Uploads every zip under zipsavePath to G_ftp_dir. Each file is first sent as "upload_" plus
    ''' its name and then renamed, so "a.zip" travels as "upload_a.zip" and appears as "a.zip" only
    ''' after Put returns. A failed rename triggers a size check through CheckFtpFile. A mismatch
    ''' aborts the whole run, and a match gets one retry of the rename. Success or failure is posted
    ''' to the web service, and the log file is re-encrypted under a timestamped name. Local zips
    ''' are deleted only when CheckBox1 is checked.
    ''' </summary>
    Private Sub cmdPut_Click(sender As System.Object, e As System.EventArgs) Handles cmdPut.Click
        Dim allZipsend As Boolean = False
        ' The shared allftpsend flag stays False on every early exit. It is set from ftpTransOk
        ' only when the run reaches the end.
        allftpsend = False
        ' SetProperties runs outside the Try, so a non-numeric port in txtPort ends this handler
        ' with an exception.
        If Not CheckSettings() Then Exit Sub
        If Not CheckReplace() Then Exit Sub

        SetProperties()
        Dim msec As Long
        Dim Second As Long = 0
        Dim F_time As New Stopwatch()
        msec = 0
        Dim uploadedFilename As String = ""
        Dim finishFilename As String = ""


        Text = " [ ローカルのリストを取得しています ... ]"

        Try
            Call ClearLog()

            Dim DtimeStr As String '"yymmdd"
            Dim TimeStr As String '"hhmi"
            Dim LogFname As String
            LogFname = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) & "\log\MPut.log.enc"

            ' When no encrypted log exists yet, one is made from the current txtLog text (empty
            ' after ClearLog). That gives the DecryptFile call below a file to read.
            If Not System.IO.File.Exists(LogFname) Then
                Dim fname As String
                'フォルダの指定
                fname = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) & "\log\MPut.log"
                '書き込むファイルが既に存在している場合は、上書きする
                Dim sw As New System.IO.StreamWriter( _
                    fname, False, System.Text.Encoding.GetEncoding("shift_jis"))
                'txtLog.Textの内容を書き込む
                sw.Write(Me.txtLog.Text)
                '閉じる
                sw.Close()
                EncryptFile(System.Windows.Forms.Application.StartupPath & "\log\MPut.log", "pcl")
            End If

            ' Restores the plain MPut.log next to the .enc file; it is encrypted again at the end
            ' of the run.
            DecryptFile(System.Windows.Forms.Application.StartupPath & "\log\MPut.log.enc", "pcl")

            AddLog("ローカルのファイルリストを取得しています ...")

            Dim fileNames As String()
            allZipsend = False
            ' ftpTransOk begins True, and each failure path below sets it False.
            ftpTransOk = True
            Try
                ' This rescans zipsavePath rather than TextBox1. If zipsavePath is empty or
                ' missing, GetFiles throws and the catch below reports an FTP error.
                fileNames = System.IO.Directory.GetFiles(zipsavePath, "*.zip", System.IO.SearchOption.AllDirectories)
                ' When nothing is found, the list keeps the entries shown on load, and those are
                ' what the loop sends.
                If fileNames.Length = 0 Then
                Else
                    ListBox1.Items.Clear()
                    Dim i As Integer = 0
                    For i = 0 To fileNames.Length - 1
                        ListBox1.Items.Add(fileNames(i))
                    Next

                End If

                If ListBox1.Items.Count > 0 Then
                    uploadedFilename = ""
                    finishFilename = ""

                    ' The stopwatch only runs when there is something to send, so JobTime is 0
                    ' otherwise.
                    F_time.Start()
                    Ftp1.Connect()
                    Ftp1.Authenticate()
                    Ftp1.SetDirectory(G_ftp_dir)
                    Dim i As Integer = 0
                    Dim stFile As String = ""
                    For i = 0 To (ListBox1.Items.Count) - 1
                        stFile = ListBox1.Items(i)
                        uploadedFilename = Path.GetFileName(stFile)
                        finishFilename = "upload_" + Path.GetFileName(stFile)
                        Ftp1.Put(stFile, finishFilename)

                        Try
                            ' The server may drop the session after a large Put, so the connection
                            ' and directory are restored before renaming.
                            If Ftp1.Connected = False Then
                                Ftp1.Connect()
                                Ftp1.Authenticate()
                                Ftp1.SetDirectory(G_ftp_dir)
                            End If
                            Ftp1.Rename(G_ftp_dir + "/" + finishFilename, G_ftp_dir + "/" + uploadedFilename)
                        Catch ex As Exception
                            Try
                                Ftp1.Close()
                            Catch ex1 As Exception
                                Ftp1.Abort()
                            End Try
                            ' The check uses the final name. If the rename never took place, no
                            ' entry has that name, ftpSize is 0, and the check fails.
                            CheckFtpFile(uploadedFilename, stFile)
                            If CheckFtpF = False Then
                                MessageBox.Show("FTPファイルとZIPファイルの容量が違います。お手数ですが再度ファイル登録からやり直して下さい。")
                                If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                                    Dim vstr As String = Environment.OSVersion.VersionString
                                    sendKey = ""
                                    ' Report fields are joined by "<-##->" and each name is joined
                                    ' to its value by "<-#->". The version gets a "P-" prefix. The
                                    ' guard tests gStCode, but the Code field carries gRealSTcode.
                                    sendKey = "Action<-#->FTP-NG<-##->Code<-#->" + gRealSTcode + "<-##->Ver<-#->P-" + gVer + "<-##->MacAddr<-#->" + gMacAdress + "<-##->FileName<-#->" + uploadedFilename + "<-##->ErrorInfo<-#->" + "FTPファイルとZIPファイルの容量が違います。"
                                    Post_data(sendKey)
                                End If
                                Try
                                    ' zipPath is a shared path, not the current stFile. A failed
                                    ' delete is ignored.
                                    File.Delete(zipPath)
                                Catch ex2 As Exception
                                End Try

                                ftpstart = False
                                ftpTransOk = False
                                allZipsend = True
                                ' Leaving here skips re-encrypting the log, the completion message
                                ' and closing the form.
                                Exit Sub
                            Else
                                Ftp1.Connect()
                                Ftp1.Authenticate()
                                Ftp1.SetDirectory(G_ftp_dir)
                                Try
                                    Ftp1.Rename(G_ftp_dir + "/" + finishFilename, G_ftp_dir + "/" + uploadedFilename)
                                Catch ex3 As Exception
                                    ftpTransOk = False
                                End Try
                            End If
                        End Try
                    Next
                End If

                ' Aborted is a shared flag. When it is set, the connection is closed, the
                ' cancellation is logged and reported, and the run is marked as failed.
                If Aborted Then
                    Try
                        F_time.Stop()
                        If (Ftp1.Connected) Then
                            Ftp1.Close()
                        End If
                        AddLog("送信がキャンセルされました。")
                        Try
                            Ftp1.Abort()
                        Catch ex3 As Exception

                        End Try

                        If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                            Dim vstr As String = Environment.OSVersion.VersionString
                            sendKey = ""
                            sendKey = "Action<-#->FTP-NG<-##->Code<-#->" + gRealSTcode + "<-##->Ver<-#->P-" + gVer + "<-##->MacAddr<-#->" + gMacAdress + "<-##->FileName<-#->" + Path.GetFileName(zipPath) + "<-##->ErrorInfo<-#->" + "お客様の操作により送信が切断されました。"
                            Post_data(sendKey)
                        End If

                        ftpTransOk = False

                        ftpstart = False
                    Catch ex3 As Exception
                        If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                            Dim vstr As String = Environment.OSVersion.VersionString
                            sendKey = ""
                            sendKey = "Action<-#->FTP-NG<-##->Code<-#->" + gRealSTcode + "<-##->Ver<-#->P-" + gVer + "<-##->MacAddr<-#->" + gMacAdress + "<-##->FileName<-#->" + Path.GetFileName(zipPath) + "<-##->ErrorInfo<-#->" + "FTPエラー:" + ex3.Message
                            Post_data(sendKey)
                        End If
                        Try
                            Ftp1.Abort()
                        Catch ex4 As Exception
                        End Try
                        ftpstart = False
                        ftpTransOk = False
                        allZipsend = True
                    End Try
                End If
                Try
                    Ftp1.Close()
                Catch ex As Exception
                End Try

            Catch ex As Exception
                If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                    Dim vstr As String = Environment.OSVersion.VersionString
                    sendKey = ""
                    sendKey = "Action<-#->FTP-NG<-##->Code<-#->" + gRealSTcode + "<-##->Ver<-#->P-" + gVer + "<-##->MacAddr<-#->" + gMacAdress + "<-##->FileName<-#->" + Path.GetFileName(zipPath) + "<-##->ErrorInfo<-#->" + "FTPエラー:" + ex.Message
                    Post_data(sendKey)
                End If
                Ftp1.Abort()
                ftpstart = False
                ftpTransOk = False
                allZipsend = True
            End Try

            ' Second is a Long, so the division result is rounded to the nearest whole second,
            ' with halves going to the even number: 2500 ms gives 2 and 3500 ms gives 4.
            F_time.Stop()
            Second = F_time.ElapsedMilliseconds
            Second = Second / 1000
            If ftpTransOk And gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                Dim vstr As String = Environment.OSVersion.VersionString
                sendKey = ""
                ' The success report carries the elapsed seconds and only the last file's name. It
                ' also has an empty field before FileName.
                sendKey = "Action<-#->FTP<-##->Code<-#->" + gRealSTcode + "<-##->Ver<-#->P-" + gVer + "<-##->MacAddr<-#->" + gMacAdress + "<-##->JobTime<-#->" + Second.ToString + "<-##-><-##->FileName<-#->" + uploadedFilename
                Post_data(sendKey)
            End If
            Call AddLog("処理が完了しました。")

            ' The encrypted file is overwritten with the current plain log, and the plain copy is
            ' then removed.
            EncryptFile(System.Windows.Forms.Application.StartupPath & "\log\MPut.log", "pcl")
            If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\log\MPut.log") Then
                File.Delete(System.Windows.Forms.Application.StartupPath & "\log\MPut.log")

            End If

            DtimeStr = Format(Today(), "yyMMdd")
            TimeStr = Format(TimeOfDay(), "HHmmss")

            If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\log\MPut.log.enc") Then
                Dim fn As String
                ' The archived name has the form yyMMdd_HHmmss_MPut.log.enc. Because no
                ' MPut.log.enc is left behind, the next run creates a new one.
                fn = System.Windows.Forms.Application.StartupPath & "\log\" & DtimeStr & "_" & TimeStr & "_MPut.log.enc"
                ' Directory.Move also renames a single file when given a file path.
                IO.Directory.Move(System.Windows.Forms.Application.StartupPath & "\log\MPut.log.enc", fn)
            End If

        Catch ex As Exception
            Call AddLog("ERROR: " + ex.Message)
            Ftp1.Abort()
            allftpsend = False
            Exit Sub
        End Try

        If (Ftp1.Connected) Then
            Try
                Ftp1.Close()
            Catch ex As Exception
                Ftp1.Abort()
            End Try
        End If

        allftpsend = ftpTransOk

        ' The zips are deleted and the send reported done only when every upload went through.
        If ftpTransOk Then
            ' Deletion uses the ListBox1 entries, which are the same paths that were uploaded.
            If CheckBox1.Checked Then
                If ListBox1.Items.Count <> 0 Then
                    For i As Integer = 0 To (ListBox1.Items.Count) - 1
                        Dim stFile As String = ListBox1.Items(i)
                        File.Delete(stFile)
                    Next
                End If
            End If

            MsgBox("ファイル送信完了。", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "お知らせ")
        Else
            MsgBox("FTPの送信に失敗しました。", MsgBoxStyle.Information, "お知らせ")
        End If
        ' Code after Close still runs in this handler, so the memo field is cleared after the form
        ' is closed.
        Me.Close()

        If deleteMemo_etc = True Then
            frmMain.txtEtc_Memo.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Asks the user to confirm sending every zip. Only a Yes answer lets the upload go ahead.
    ''' </summary>
    Private Function CheckReplace() As Boolean
        Dim a As String = "リモートに存在する全てのZIPファイルを送信します。" & vbCrLf
        a &= vbCrLf
        a &= "よろしいですか？"

        If MsgBox(a, MsgBoxStyle.Question + MsgBoxStyle.YesNo, APP_NAME) = MsgBoxResult.Yes Then Return True Else Return False

    End Function

    ''' <summary>
    ''' Requires a host and a user name and returns False silently when either is blank. An empty
    ''' wildcard is filled with the startup folder's *.zip pattern.
    ''' </summary>
    Private Function CheckSettings() As Boolean
        If txtHost.Text = "" Then
            Return False
        End If

        If txtUser.Text = "" Then
            Return False
        End If

        If txtWildcard.Text = "" Then
            txtWildcard.Text = Application.StartupPath() & "\*.zip"

        End If
        Return True

    End Function

    ''' <summary>
    ''' Copies the form's connection fields into Ftp1. CInt throws on a port that is not numeric.
    ''' The 120 s timeout is four times the 30 s used by Ftp3 for the size check.
    ''' </summary>
    Private Sub SetProperties()
        Ftp1.Session.Username = txtUser.Text
        Ftp1.Session.Password = txtPass.Text
        Ftp1.Session.RemoteEndPoint.Port = (CInt(txtPort.Text))
        Ftp1.Session.RemoteEndPoint.HostNameOrAddress = txtHost.Text
        Ftp1.Timeout = 120000


    End Sub

    Private Sub Logout()
        If (Ftp1.Connected) Then
            AddLog("ログアウトしています ...")
            Ftp1.Close()
        End If

    End Sub

    ''' <summary>
    ''' Resets the window title to APP_NAME. While connected, it appends the server's address and
    ''' logs the connection.
    ''' </summary>
    Private Sub Ftp1_ConnectedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Text = APP_NAME
        If (Ftp1.Connected) Then
            Text &= " [ 接続先 "
            Text &= Ftp1.Connection.RemoteEndPoint.Address.ToString
            Text &= " ]"
            Call AddLog("ＦＴＰサーバーに接続しました。")
        End If

    End Sub

    ''' <summary>
    ''' Control-connection traffic from both Ftp1 and Ftp3 lands in txtLog, so the size check's
    ''' commands appear alongside the upload's.
    ''' </summary>
    Private Sub ftp1_ControlConnection_Log(ByVal sender As Object, ByVal e As Dart.Ftp.DataEventArgs) _
              Handles Ftp1.Connection.Log, Ftp3.Connection.Log

        txtLog.AppendText(e.Data.ToString)
    End Sub


    Private Sub ClearLog()
        txtLog.Clear()

    End Sub

    Private Sub AddLog(ByVal Entry As String)
        ' Entries of two or more characters that do not already end in CRLF get one, so each entry
        ' sits on its own line.
        If Len(Entry) > 1 And Entry.Substring(Entry.Length - 2) <> vbCrLf Then Entry &= vbCrLf

        If (Not txtLog.IsDisposed) Then
            With txtLog
                ' Once the log would pass 32767 characters, the whole text is dropped first. For
                ' example, 32000 existing plus 800 new clears the box, and only the new entry
                ' remains.
                If Len(.Text) + Len(Entry) > 32767 Then .Text = ""
                .SelectionStart = Len(.Text)
                .AppendText(Entry)
            End With
        End If

    End Sub

    ''' <summary>
    ''' Reads the whole file into memory and writes its DES-encrypted form to fileName plus ".enc",
    ''' replacing any earlier copy. The original is left in place. The key and the IV are both built
    ''' from the same UTF-8 bytes of key, each resized to DES's 8 bytes, so DecryptFile must be
    ''' given the same key string.
    ''' </summary>
    Public Shared Sub EncryptFile(fileName As String, key As String)
        ' ファイル読込み
        Dim fileStream As New FileStream(fileName, FileMode.Open, FileAccess.Read)
        Dim bytes As Byte() = New Byte(CInt(fileStream.Length - 1)) {}
        fileStream.Read(bytes, 0, bytes.Length)
        fileStream.Close()

        ' 暗号化オブジェクト
        Dim crypto As New DESCryptoServiceProvider()

        ' 念のため鍵の長さを整える
        Dim keys As Byte() = Encoding.UTF8.GetBytes(key)
        crypto.Key = ResizeBytesArray(keys, crypto.Key.Length)
        crypto.IV = ResizeBytesArray(keys, crypto.IV.Length)

        ' 新しい名称をつける
        Dim newFileName As String = fileName & ".enc"
        Dim newFileStream As New FileStream(newFileName, FileMode.Create, FileAccess.Write)
        Dim cryptoTransform As ICryptoTransform = crypto.CreateEncryptor()

        Dim cryptoStream As New CryptoStream(newFileStream, cryptoTransform, CryptoStreamMode.Write)

        ' 暗号化するデータをストリームに流し込む
        cryptoStream.Write(bytes, 0, bytes.Length)

        ' Closing the CryptoStream writes the final padded block, so it must happen before the
        ' file stream is closed.
        cryptoStream.Close()
        newFileStream.Close()

    End Sub


    ''' <summary>
    ''' Reverses EncryptFile by using the same key derivation. The output name drops a trailing
    ''' ".enc", checked without regard to case, or gets ".dec" added, so "MPut.log.enc" becomes
    ''' "MPut.log". The content is decoded and rewritten as Shift_JIS text, which makes this
    ''' suitable only for text files.
    ''' </summary>
    Public Shared Sub DecryptFile(fileName As String, key As String)
        ' 暗号化オブジェクト
        Dim crypto As New DESCryptoServiceProvider()

        ' 念のため鍵の長さを整える
        Dim keys As Byte() = Encoding.UTF8.GetBytes(key)
        crypto.Key = ResizeBytesArray(keys, crypto.Key.Length)
        crypto.IV = ResizeBytesArray(keys, crypto.IV.Length)

        ' ファイルを開く
        Dim fileStream As New FileStream(fileName, FileMode.Open, FileAccess.Read)
        Dim cryptoTransform As ICryptoTransform = crypto.CreateDecryptor()

        Dim cryptoStream As New CryptoStream(fileStream, cryptoTransform, CryptoStreamMode.Read)
        Dim writer As StreamWriter = Nothing
        Try
            ' 新しい名称をつける
            Dim newFileName As String
            If fileName.ToLower().EndsWith(".enc") Then
                newFileName = fileName.Substring(0, fileName.Length - 4)
            Else
                newFileName = fileName & ".dec"

            End If
            writer = New StreamWriter(newFileName, False, System.Text.Encoding.GetEncoding("sjis"))
            Dim reader As New StreamReader(cryptoStream, System.Text.Encoding.GetEncoding("sjis"))

            writer.Write(reader.ReadToEnd())
            writer.Flush()

            reader.Close()
        Finally
            If writer IsNot Nothing Then writer.Close()
            fileStream.Close()
            cryptoStream.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Fits a byte array to newSize. Shorter input is copied and padded with zeros, so 3 bytes into
    ''' 8 leaves the last five as 0. Longer input is folded in with XOR, cycling through the
    ''' positions. With 10 bytes into 8, position 0 holds byte 0 Xor byte 8 and position 1 holds
    ''' byte 1 Xor byte 9.
    ''' </summary>
    Private Shared Function ResizeBytesArray(bytes As Byte(), newSize As Integer) As Byte()
        Dim newBytes As Byte() = New Byte(newSize - 1) {}
        Dim i As Integer, j As Integer, n As Integer

        If bytes.Length <= newSize Then
            For i = 0 To bytes.Length - 1
                newBytes(i) = bytes(i)
            Next
        Else
            j = 0
            For i = 0 To bytes.Length - 1
                ' 長い鍵を XOR を使い畳み込む
                newBytes(j) = CByte((newBytes(j) Xor bytes(i)))
                j += 1
                If j >= newBytes.Length Then
                    j = 0
                End If
            Next
        End If
        Return newBytes
    End Function


    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Hands the folder path to the shell, which opens it in a file window.
        System.Diagnostics.Process.Start(zipsavePath)
    End Sub

    ''' <summary>
    ''' Posts data as the form field "data" to the address built from the LabWebUrl2 setting and
    ''' writes the reply to the console. Every exception is swallowed, so a failed report never
    ''' interrupts the upload flow.
    ''' </summary>
    Private Sub Post_data(ByVal data As String)

        Dim enc As System.Text.Encoding = _
            System.Text.Encoding.GetEncoding("UTF-8")

        'データを送信するURL
        Dim url As String = My.Settings.LabWebUrl2 & "/cgi-bin/WebObjects/ProNetAnalyzer.woa/wa/WinApp"

        'WebClientの作成
        Dim wc As New System.Net.WebClient()

        'POST送信する文字列を作成

        Dim ps As New System.Collections.Specialized.NameValueCollection()
        ps.Add("data", data)

        'データを送信し、また受信する
        'サーバーが応答を返さない場合、永遠に待機する
        'タイムアウトにするには、WebRequestを使用する
        Try
            Dim resData As Byte() = wc.UploadValues(url, ps)
            wc.Dispose()

            '受信したデータを表示する
            Dim resSJISText As String = _
                System.Text.Encoding.UTF8.GetString(resData)
            Console.WriteLine(resSJISText)
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Updates the status bar while Ftp1 transfers. The bar is fixed at 0 to 100 and shows the
    ''' item's percentage. The rate is the bytes sent divided by the seconds since the item started,
    ''' truncated: 5,000,000 bytes after 4 s gives 1,250,000. The bar and label are reset on
    ''' completion, on cancellation, or when the last item of the list is starting.
    ''' </summary>
    Private Sub Ftp1_Progress1(sender As Object, e As ProgressEventArgs) Handles Ftp1.Progress
        Try
            'sender は ftp オブジェクト
            'e.Item には ListItem オブジェクト
            '進行状況をバーで表示する
            '転送中とリスト中のみ
            If e.Item.Status = CopyStatus.InProgress OrElse _
               e.Item.Status = CopyStatus.Starting Then
                Try
                    If e.Item.Count > 0 Then
                        'プログレスメーターの最大値を設定
                        'e.Item.Sizeに設定するとオーバーフローする
                        Me.ToolStripProgressBar1.Maximum = 100
                        '転送速度の表示
                        Me.ToolStripStatusLabel1.Text = FtpHelper.GetTransferRate(Fix(e.Item.Count / _
                            (DateTime.Now.Subtract(e.Item.StartTime)).TotalSeconds))
                        '進行状況の表示
                        Me.ToolStripProgressBar1.Value = e.Item.Percentage
                    End If
                Catch ex As Exception
                    'ゼロ除算は無視する
                End Try
            End If

            'コントロールの再描画
            'Me.Refresh()は項目の表示がおかしくなる
            Application.DoEvents()

            '転送終了時にプログレスメーターをクリアする
            If e.Item.Status = CopyStatus.Completed _
            OrElse e.Item.Status = CopyStatus.Cancelled _
            OrElse (e.Item.Status = CopyStatus.Starting _
            AndAlso e.List.Index = e.List.Count - 1) Then
                Me.ToolStripStatusLabel1.Text = ""
                Me.ToolStripProgressBar1.Value = 0
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
