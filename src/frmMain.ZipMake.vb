' Packs a whole folder tree into a password-protected Zip64 archive with SharpZipLib's FastZip,
' showing progress in the status bar and sending a success or failure record through Post_data.
' zip_make2 first fills lstPN2_2 with full paths and the two other lists with bare names. It then
' runs CreateZip on the UI thread. The handler methods below fire inside that call and share
' ZipCnt, AllZipCnt, zipErr and canceled with it. The two control methods switch the form between
' a busy layout and an idle layout.
Imports System.IO
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip
Imports Microsoft.VisualBasic.Devices
Imports System.Web
Imports System.Security.Cryptography
Imports System.Management
Imports System.Security.AccessControl


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "クラス変数の宣言"
#End Region

#Region "ZIP作成"

    ''' <summary>
    ''' tarzipF is the archive path without its extension; ".zip" is appended and kept in the field
    ''' zipPath, which both posted records name. zipErr is reset first because only the catch block
    ''' and FileFailure set it True, and the caller reads it after this returns.
    ''' </summary>
    Private Sub zip_make2(ByVal tarzipF As String, ByVal sorcePath As String)

        zipErr = False

        zipPath = ""
        zipPath = tarzipF & ".zip"

        Dim sourceDir As String
        sourceDir = sorcePath

        Dim dinf As New DirectoryInfo(sourceDir)
        Dim total As Long = GetDirectorySize(dinf)

        lstPrntMain.Items.Clear()
        lst_Sclool.Items.Clear()
        lstPN2_2.Items.Clear()


        ' Directory.GetFiles with AllDirectories throws if sorcePath is missing or unreadable;
        ' this runs before the Try, so such an exception reaches the caller and not the error
        ' branch below.
        Dim selectPath As String() = Directory.GetFiles(sorcePath, "*", SearchOption.AllDirectories)
        lstPN2_2.Items.AddRange(selectPath)

        Dim i1 As Integer
        i1 = 0
        Dim rltvpath As String = ""


        '//////////////////////////////////
        '　↓　相対パスを処理後のパスにする
        If (lstPN2_2.Items.Count <> Nothing) Then
            For i1 = 0 To lstPN2_2.Items.Count - 1

                rltvpath = lstPN2_2.Items(i1)

                ' Only the bare name is shown, so a.txt in two subfolders appears twice; row i of
                ' lstPrntMain and lst_Sclool still matches the full path in row i of lstPN2_2.
                rltvpath = System.IO.Path.GetFileName(rltvpath)
                lstPrntMain.Items.Add(rltvpath)
                lst_Sclool.Items.Add(rltvpath)
            Next

        End If
        '　↑　相対パスを処理後のパスにする
        '//////////////////////////////////


        Me.Refresh()

        ' Passed to CreateZip so subfolders are packed, in line with the AllDirectories scan that
        ' sets AllZipCnt.
        Dim recurse As Boolean = True '再帰する
        '進行状況バーの値の最小・最大値を指定
        ToolStripProgressBar1.Minimum = 0
        ToolStripProgressBar1.Maximum = 100

        Dim prgBarFLG As Integer = 0
        Dim fe As New FastZipEvents()
        ' These handlers are delegate fields, so each assignment replaces any earlier one;
        ' ProcessDirectory is an event and is attached with AddHandler instead.
        fe.CompletedFile = New CompletedFileHandler(AddressOf CompletedFile)
        fe.DirectoryFailure = New DirectoryFailureHandler(AddressOf DirectoryFailure)
        fe.FileFailure = New FileFailureHandler(AddressOf FileFailure)
        AddHandler fe.ProcessDirectory, AddressOf ProcessDirectory
        fe.ProcessFile = New ProcessFileHandler(AddressOf ProcessFile)
        fe.Progress = New ICSharpCode.SharpZipLib.Core.ProgressHandler(AddressOf Progress)

        ' Nothing converts to 0 for an Integer, so this branch runs only when at least one file
        ' was found; an empty tree goes to the message box in Else.
        If (lstPN2_2.Items.Count <> Nothing) Then
            ' AllZipCnt is the divisor for the bar in CompletedFile; ZipCnt restarts at 0 so each
            ' run's percentage starts from zero.
            AllZipCnt = lstPN2_2.Items.Count
            ZipCnt = 0

            Dim fr As New FastZip(fe)
            fr.CreateEmptyDirectories = True      '空のディレクトリも作成されます

            ' UseZip64.On writes Zip64 extra data for every entry, so entries and archives past
            ' the 4 GB limit can be stored.
            fr.UseZip64 = UseZip64.On
            ' Setting Password makes FastZip encrypt each entry it adds.
            fr.Password = "<ZIP_PASSWORD>"


            Dim oSW As New System.Diagnostics.Stopwatch()

            Try

                '経過時間を測定開始
                oSW.Start()
                ' Nothing for both filters lets every file and folder under sourceDir in; the
                ' handlers run synchronously inside this call.
                fr.CreateZip(zipPath, sourceDir, recurse, CStr(Nothing), CStr(Nothing))


            Catch exp As Exception
                oSW.Stop()
                Dim elapsedTime2 As Long = oSW.ElapsedMilliseconds

                ' Milliseconds to seconds: the Double quotient is rounded back into a Long, half
                ' to even, so 2500 ms gives 2 and 3700 ms gives 4.
                elapsedTime2 = elapsedTime2 / 1000

                If (gStCode <> "" And gVer <> "" And gMacAdress <> "") Then
                    '------------------------------------------
                    '実行結果をメインサーバーへポスト　SEND DATA
                    Dim Version As String = System.Environment.OSVersion.VersionString


                    ' Pairs are joined by "<-##->" and each key is separated from its value by
                    ' "<-#->"; Action NG marks a failure and ErrorInfo carries the exception text.
                    sendKey = "" : sendKey =
                        "Action<-#->-NG<-##->Code<-#->" & gRealSTcode &
                        "<-##->Ver<-#->P-" & gVer & "<-##->MacAddr<-#->" & gMacAdress &
                        "<-##->JobTime<-#->" & elapsedTime2.ToString & "<-##->FileName<-#->" & System.IO.Path.GetFileName(zipPath) &
                        "<-##->ErrorInfo<-#->ZIP作成エラー:" & exp.Message
                    Call Post_data(sendKey)
                    '実行結果をメインサーバーへポスト　SEND DATA

                End If


                lstPN2Info.Items.Add(exp.Message)

                ToolStripProgressBar1.Value = 0
                ToolStripStatusLabel1.Text = "ZIP圧縮中にエラー発生。"


                ' Set before leaving so the caller can tell that no usable archive was made.
                zipErr = True
                Exit Sub
            End Try

            ' A file failure or a cancel stops FastZip without an exception, and the archive is
            ' incomplete: the caller reports it through zipErr or canceled.
            If zipErr Or canceled Then
                ToolStripProgressBar1.Value = 0
                Exit Sub
            End If

            ToolStripProgressBar1.Value = 0
            Me.Update()
            ToolStripStatusLabel1.Text = "ZIP圧縮完了。"
            Me.Update()

            oSW.Stop()

            Dim elapsedTime As Long = oSW.ElapsedMilliseconds
            elapsedTime = elapsedTime / 1000


            Dim pConf As New System.IO.FileInfo(zipPath)
            Dim len As Long = pConf.Length  'Fileの長さ

            ' Bytes to KB with a factor of 1000 and the same rounding, so 1,536,000 bytes are
            ' reported as 1536.
            len = len / 1000


            If (gStCode <> "" And gVer <> "" And gMacAdress <> "") Then
                '------------------------------------------
                '実行結果をメインサーバーへポスト　SEND DATA
                Dim Version As String = System.Environment.OSVersion.VersionString


                ' Success record: Action ZIP, the job time in seconds and the archive size in KB.
                sendKey = "" : sendKey =
                      "Action<-#->ZIP<-##->Code<-#->" & gRealSTcode &
                      "<-##->Ver<-#->P-" & gVer & "<-##->MacAddr<-#->" & gMacAdress &
                          "<-##->JobTime<-#->" & elapsedTime.ToString & "<-##->FileName<-#->" & System.IO.Path.GetFileName(zipPath) &
                          "<-##->FileSize<-#->" & len.ToString & "KB"
                Call Post_data(sendKey)
                '実行結果をメインサーバーへポスト　SEND DATA

            End If
        Else
            MsgBox("ファイルが有りません。", MsgBoxStyle.Information, "注意")
            ToolStripProgressBar1.Value = 0
            Exit Sub
        End If

    End Sub


    '　ファイル処理中に呼び出される
    Private Sub ProcessFile(ByVal sender As [Object], ByVal e As ScanEventArgs)
        ' CreateZip blocks the UI thread, so DoEvents here and in Progress is where queued window
        ' messages get handled during a run.
        System.Windows.Forms.Application.DoEvents()
        System.Console.WriteLine("""{0}""の処理を開始", e.Name)
    End Sub
    '　ファイル処理中に呼び出される
    Private Sub Progress(ByVal sender As [Object], ByVal e As ICSharpCode.SharpZipLib.Core.ProgressEventArgs)

        System.Console.WriteLine("{0}%({1}/{2})", e.PercentComplete, e.Processed, e.Target)
        System.Windows.Forms.Application.DoEvents()
        ' The flag stays True after stopping, as in CompletedFile and ProcessDirectory, so the
        ' caller sees the cancel.
        If (canceled = True) Then
            '中断ボタンが押された時
            e.ContinueRunning = False '処理を停止
        End If
    End Sub
    'ファイルの処理が完了時に呼び出される
    Private Sub CompletedFile(ByVal sender As [Object], ByVal e As ScanEventArgs)
        System.Console.WriteLine("""{0}""の処理が完了", e.Name)

        ZipCnt = ZipCnt + 1
        ' The percentage is rounded into the bar's Integer value; after 3 of 8 files, 3/8*100 =
        ' 37.5 becomes 38.
        ToolStripProgressBar1.Value = ZipCnt / AllZipCnt * 100

        ToolStripStatusLabel1.Text = ZipCnt.ToString & " 個目のファイルの処理中 ..."
        Me.Update()


        If (canceled = True) Then
            '中断ボタンが押された時
            e.ContinueRunning = False '処理を停止
        End If
    End Sub


    'フォルダの処理を開始時に呼び出される
    Private Sub ProcessDirectory(ByVal sender As [Object], ByVal e As DirectoryEventArgs)

        System.Console.WriteLine("フォルダ""{0}""の処理を開始", e.Name)

        If (canceled = True) Then
            '中断ボタンが押された時
            '処理を停止
            e.ContinueRunning = False

        End If
    End Sub

    'ファイルの処理中にエラー発生時に呼び出される
    Private Sub FileFailure(ByVal sender As [Object], ByVal e As ScanFailureEventArgs)
        System.Console.WriteLine("""{0}""の処理中にエラー({1})が発生",
        e.Name, e.Exception.Message)
        '処理を停止する場合
        lstPN2Info.Items.Add(e.Name)
        lstPN2Info.Items.Add(e.Exception.Message)
        ' Any single file error stops the whole archive and fails it. DirectoryFailure only logs
        ' and lets the run go on.
        e.ContinueRunning = False
        ' zip_make2 checks this flag after CreateZip returns, because stopping through
        ' ContinueRunning raises no exception there.
        zipErr = True
    End Sub
    'フォルダの処理中にエラー発生時に呼び出される
    Private Sub DirectoryFailure(ByVal sender As [Object], ByVal e As ScanFailureEventArgs)
        System.Console.WriteLine("フォルダ""{0}""の処理中にエラー({1})が発生",
        e.Name, e.Exception.Message)
        lstPN2Info.Items.Add(e.Name)
        lstPN2Info.Items.Add(e.Exception.Message)
    End Sub

#End Region

    '★非アクティブ★非アクティブ★非アクティブ★非アクティブ★非アクティブ★非アクティブ★非アクティブ★非アクティブ★非アクティブ★非アクティブ★
    Private Sub not_enable_conyroll()
        ' Busy layout: navigation, menu and send controls are disabled, as are Button7 and
        ' Button8, while Button2, btnPrntCansel, btnRszCancel and btnEtcCancel are enabled.
        MenuStrip1.Enabled = False
        DriveListBox1.Enabled = False
        DirListBox1.Enabled = False
        ListBox1.Enabled = False
        Button1.Enabled = False
        Button2.Enabled = True
        '上段ボタンアクティブ
        MenuStrip1.Enabled = False
        pnlPrntTop.Enabled = False
        pnlPrntBody.Enabled = False
        btnPrintSend.Enabled = False
        btnPrntCansel.Enabled = True
        '储旨堺Б
        pnlRszBody.Enabled = False
        btnRszMemo.Enabled = False
        btnRszQuit.Enabled = False
        btnRszSend.Enabled = False
        btnRszCancel.Enabled = True
        '标荥ｓ闯Б
        btnEtcQuit.Enabled = False
        btnEtcSend.Enabled = False
        btnEtcCancel.Enabled = True

        Button7.Enabled = False
        Button8.Enabled = False

    End Sub
    'â□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□□■
    Private Sub enable_controll()
        'â□ｓＢ端
        MenuStrip1.Enabled = True
        ' Idle layout: re-enables what not_enable_conyroll disabled, but switches only
        ' btnRszCancel and btnEtcCancel back off; Button2 and btnPrntCansel keep their current
        ' state.
        DriveListBox1.Enabled = True
        DirListBox1.Enabled = True
        ListBox1.Enabled = True
        Button1.Enabled = True
        '上段ボタンアクティブ
        MenuStrip1.Enabled = True
        pnlPrntTop.Enabled = True
        pnlPrntBody.Enabled = True
        btnPrintSend.Enabled = True
        '儲旨堺Б
        pnlRszBody.Enabled = True
        btnRszMemo.Enabled = True
        btnRszQuit.Enabled = True
        btnRszSend.Enabled = True
        btnRszCancel.Enabled = False
        '标荥ｓ闯Б
        btnEtcQuit.Enabled = True
        btnEtcSend.Enabled = True
        btnEtcCancel.Enabled = False

        Button7.Enabled = True
        Button8.Enabled = True

    End Sub


End Class
