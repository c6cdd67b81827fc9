''' <summary>
''' Holds application-wide state as public fields that forms and routines elsewhere read and write,
''' alongside a set of helpers. The helpers probe an HTTP status, append to a debug log with
''' retries, and format transfer rate, percentage and time remaining for progress display. They also
''' ping the host named in a UNC path and load two Shift_JIS CSV lists through list boxes on frmMain
''' into the st_kind and St_Auth arrays. The remaining helpers test paths and upload a file over
''' HTTP. Several Subs report only through module fields such as PingOK, DName, DirN, Dcheck,
''' CHFile, stcnt and stAuthCnt, so a caller must read the field right after the call, before
''' another call overwrites it.
''' </summary>
Module Global_Module
    Public gCSVfile As String
    Public OLD_CSVfile As String
    Public Temp_CSVfile As String
    Public NonCode As Boolean
    Public CustomViw As Boolean
    Public NullDB As String
    Public ALBUN_DB_TARGET_Ver As String

    Public ALBUM_CSV_URL As String
    Public OrderImage() As String
    Public gTarApplN As String
    Public ErrQuit As Boolean
    Public SendWork As Boolean
    Public gVer As String
    Public verUp As Boolean
    Public Download_Sucssess As Boolean = True
    Public firstView As Boolean = False
    Public ver_check_dir As String
    Public gdb_Ver_print As Integer
    Public gdb_Ver_studio As Integer
    Public verUp_db As Boolean
    Public gWebConfBer As Integer
    Public tar_App As String
    Public UseLauncher As Boolean
    Public setting_ok As Boolean
    Public gStName As String
    Public gStCode As String
    Public gInnerPassWd As String
    Public gRealSTcode As String
    Public gemailAdress As String
    Public gChckMadrr As Boolean
    Public gMacAdress As String
    Public gpassword As String
    Public UserCancel As Boolean

    Public spec_DATE As String
    Public spec_NAME As String
    Public spec_NUMBER As String
    Public spec_SHOP As String
    Public Shop_Info As String
    Public sibari As String
    Public sendKey As String
    Public gmemorySize As String
    Public gORDER_TYPE As String
    Public delgapath As String
    Public FFpath As String
    Public FF_XMLpath As String
    Public Turl As String
    Public gUseOffice As Boolean
    Public gUseCustmSP As Boolean
    Public Auth_OK As Boolean
    Public gAuthWord As String
    Public CustumSPpath As String
    Public CustomCode() As String
    Public innerPrpt As String
    Public sendFtarget As String
    Public allCopyCnt As Integer
    Public nowCopyCnt As Integer
    Public outsourcing As Boolean
    Public hyoushi_code As String
    Public gabmHinmei As String
    Public gabmSize As String
    Public gabmPage As String
    Public gabmRami As String
    Public gabmHyosi As String
    Public gabmMensitu As String
    Public gabmCase As String
    Public gabmOp_box As String
    Public gabmMinibook As String
    Public gabmCode As String
    Public gabmHyosiCode As String
    Public gabmOp_boxCode As String
    Public gabmMinibookCode As String
    Public gdaisi As String
    Public gsponj As Boolean
    Public g3D As Boolean
    Public gsponj_code As String
    Public g3D_code As String
    Public gcolor As String
    Public gabmRami_mensitu As String
    Public gback_color As String
    Public gbox_color As String
    Public gminbook_color As String
    Public gHensyu As String
    Public gHensyu_code As String
    Public gmetal_name As String
    Public gmetal_code As String
    Public gtemplate As String
    Public gtyoatu As String
    Public gcalen1 As String
    Public gcalen2 As String
    Public gvisual_Lezaer As String
    Public gplate_Lezaer As String
    Public gstamp_Lezaer As String
    Public gvisual_Lezaer_name As String
    Public gplate_Lezaer_name As String
    Public gsyusei_code As String
    Public gsyusei As Boolean
    Public gplastic As Boolean
    Public gebook1 As Boolean
    Public gebook2 As Boolean

    ''' <summary>
    ''' Sends a request with the default GET method and returns the status code. Error statuses such
    ''' as 404 or 500 come back as ordinary results rather than exceptions, because the WebException
    ''' carries the server's response and its status is read from there.
    ''' </summary>
    Public Function GetStatusCode(ByVal url As String) As System.Net.HttpStatusCode
        '戻り値
        Dim result As System.Net.HttpStatusCode
        'HttpWebRequest
        Dim req As System.Net.HttpWebRequest = _
            CType(System.Net.WebRequest.Create(url), System.Net.HttpWebRequest)
        'HttpWebResponse
        Dim resp As System.Net.HttpWebResponse = Nothing
        Try
            '要求を送信し、応答を受信する
            resp = CType(req.GetResponse(), System.Net.HttpWebResponse)
            '成功
            result = resp.StatusCode
        Catch ex As System.Net.WebException
            '失敗
            resp = CType(ex.Response, System.Net.HttpWebResponse)
            ' When the failure brought no response at all, such as a name-resolution failure or a
            ' timeout, there is no status to report, so the original exception propagates to the
            ' caller.
            If Not resp Is Nothing Then
                result = resp.StatusCode
            Else
                '応答がなかった時は例外を再スロー
                Throw
            End If
        Finally
            ' Runs on both paths and closes whichever response was obtained, the normal one or the
            ' one taken from the exception, so the connection is released even for error statuses.
            If Not resp Is Nothing Then
                resp.Close()
            End If
        End Try

        Return result
    End Function

    '処理が中断されたか ( True でキャンセル )
    Public Aborted As Boolean = False
    '-------------------------------------------------------------
    'メッセージロギング
    '-------------------------------------------------------------
    Public Sub AddToDebugLog(ByVal Filename As String, ByVal Entry As String, ByVal Sent As Boolean)
        ' Each entry starts on a new line: CR LF, then "---> " for data sent or "<--- " for data
        ' received, then the text, so successive entries read as a transcript.
        Dim EntryType As String = ""

        'データの方向によって矢印を付ける

        If Sent = True Then
            EntryType = EntryType & vbCr & vbLf & "---> "
        Else
            EntryType = EntryType & vbCr & vbLf & "<--- "
        End If

        '新しい行を追加  
        EntryType = EntryType & Entry

        Dim iCount As Long
        Dim bSucceeded As Boolean = False

        ' Allows up to 10 attempts with no pause between them, so a briefly locked file is retried
        ' at once; only the tenth failure shows a message box, and earlier failures are silent.
        iCount = 10
        While iCount > 0
            Try
                '出力ストリームの作成
                Dim fs As New System.IO.FileStream(Filename, IO.FileMode.OpenOrCreate, IO.FileAccess.ReadWrite)

                '書き込み位置をファイルの末尾に
                fs.Seek(0, IO.SeekOrigin.End)

                'ファイルへの書き込み
                Dim entryBytes() As Byte = System.Text.Encoding.Default.GetBytes(EntryType.ToCharArray)
                ' The bytes come from Encoding.Default, the system ANSI code page, so the log's
                ' encoding follows the machine's regional settings.
                fs.Write(entryBytes, 0, entryBytes.Length)

                'ファイルを閉じる
                fs.Close()

                ' Setting the counter to zero ends the loop after a successful write.
                iCount = 0
            Catch e As System.Exception
                iCount -= 1
                If iCount = 0 Then
                    MsgBox(e.Message, MsgBoxStyle.Critical, "ログファイルエラー")
                End If
            End Try
        End While
    End Sub

    '-------------------------------------------------------------
    '転送速度を文字列に変換
    '-------------------------------------------------------------
    Public Function GetTransferRate(ByVal TransferRate As Long) As String
        ' Scales bytes per second to a label: above 1048576 it divides by 1048576 for MBps, above
        ' 1000 it divides by 1024 for KBps, otherwise it prints the raw number. For example, 2048
        ' gives "2.0 KBps", 3145728 gives "3.0 MBps", 1048576 itself falls to the KB branch as
        ' "1024.0 KBps", and zero or a negative rate gives an empty string.
        Select Case TransferRate
            Case Is > 0
                If TransferRate > 1048576 Then
                    Return Format(TransferRate / 1048576, "0.0") & " MBps"
                ElseIf TransferRate > 1000 Then
                    Return Format(TransferRate / 1024, "0.0") & " KBps"
                Else
                    Return TransferRate & " Bps"
                End If

            Case Else
                Return ""
        End Select
    End Function
    '-------------------------------------------------------------
    '色を文字列に変換
    '-------------------------------------------------------------
    Public Function GetColorString(ByVal c As System.Drawing.Color) As String
        Dim R As String
        Dim G As String
        Dim B As String
        Dim s As String

        ' An empty Color gives "Empty"; a named color returns its name; any other color becomes
        ' "#RRGGBB" with the alpha channel dropped.
        If c.IsEmpty Then
            Return "Empty"
        Else
            s = ""

            If c.IsNamedColor Then
                s = c.Name
            Else
                ' ToString("X") gives a single digit for values under 16, so each channel is
                ' padded to two digits; for example, R=10, G=255, B=0 yields "#0AFF00".
                R = c.R.ToString("X")
                If R.Length = 1 Then
                    R = "0" & R
                End If
                G = c.G.ToString("X")
                If G.Length = 1 Then
                    G = "0" & G
                End If
                B = c.B.ToString("X")
                If B.Length = 1 Then
                    B = "0" & B
                End If
                s = "#" & R & G & B

            End If
            Return s
        End If
    End Function
    '-------------------------------------------------------------
    'パーセンテージを取得
    '-------------------------------------------------------------
    Public Function GetPercentage(ByVal Count As Long, ByVal Size As Long) As Long
        ' The / operator divides as Double, and the result is converted to Long with banker's
        ' rounding on return: Count 1 of Size 3 gives 33, and 2 of 3 (66.67) gives 67. A zero or
        ' negative Size returns 0 instead of dividing, and a Count above Size gives values over
        ' 100.
        If Size > 0 Then
            Return Count * 100 / Size
        Else
            Return 0
        End If
    End Function
    '-------------------------------------------------------------
    '残り時間を文字列に変換
    '-------------------------------------------------------------
    Public Function GetTimeRemaining(ByVal Length As Long, ByVal Position As Long, ByVal TransferRate As Long) As String
        Dim Remaining As Long
        Dim TimeRemaining As Long

        ' Returns an empty string when Length or TransferRate is below 1, so unknown sizes and
        ' stalled transfers show nothing. The seconds left are (Length - Position) / TransferRate
        ' rounded to a whole Long, clamped to 0 once Position has passed Length.
        If Length >= 1 Then
            If TransferRate >= 1 Then
                Remaining = Length - Position
                TimeRemaining = (Remaining / TransferRate)

                If TimeRemaining < 0 Then
                    TimeRemaining = 0
                End If

                ' Units are chosen by strict comparison, and Format "0" rounds the quotient.
                ' Length 10000, Position 2000 and rate 100 give 80 seconds, which is above 60 and
                ' shows "1 分"; exactly 60 stays "60 秒", and 7200 shows "2 時間".
                If TimeRemaining > 3600 Then
                    Return (Format(TimeRemaining / 3600, "0")) & " 時間"
                ElseIf TimeRemaining > 60 Then
                    Return (Format(TimeRemaining / 60, "0")) & " 分"
                Else
                    Return (Format(TimeRemaining, "0")) & " 秒"
                End If
            Else
                Return ""
            End If
        Else
            Return ""
        End If
    End Function
    '-------------------------------------------------------------
    'pingでのサーバ有無
    '-------------------------------------------------------------
    Public PingOK As Boolean
    ''' <summary>
    ''' Reports whether the host named in a UNC path answers a ping, through the module field PingOK
    ''' rather than a return value. PingOK is reset to False before anything else, so a failed or
    ''' thrown attempt always leaves it False.
    ''' </summary>
    Public Sub pingtest(ByVal address As String)
        Dim tAddress As String
        Dim pos As Integer
        Dim sAddress As String
        Dim length As Integer
        Dim png As System.Net.NetworkInformation.Ping
        tAddress = address
        length = tAddress.Length
        sAddress = ""
        pos = -1
        PingOK = False
        png = New System.Net.NetworkInformation.Ping()

        Try
            ' Drops the two leading characters and keeps the text up to the next backslash:
            ' "\\server\share" becomes "server\share", then "server". A string shorter than two
            ' characters, or one with no backslash after the host (IndexOf gives -1), makes
            ' Substring throw. The Catch then leaves PingOK False, as it does for exceptions from
            ' Ping.Send.
            tAddress = tAddress.Substring(2, length - 2)
            pos = tAddress.IndexOf("\")
            sAddress = tAddress.Substring(0, pos)
            Dim res As System.Net.NetworkInformation.PingReply = png.Send(sAddress)

            If res.Status = System.Net.NetworkInformation.IPStatus.Success Then
                PingOK = True
            Else
                PingOK = False
            End If

            png.Dispose()
        Catch ex As Exception
            png.Dispose()
        End Try
    End Sub
    '-------------------------------------------------------------
    '読み込みcsv display
    '-------------------------------------------------------------
    Public Sub read_csv(ByRef codePath2 As String)
        ' The file is decoded as Shift_JIS (code page 932), each non-empty line goes to lstPN2_3,
        ' and the count sizes st_kind. Each line is then split into a studio name and code. Any
        ' error is swallowed by the outer Catch, and a missing file leaves the list box untouched.
        Dim buffer As String
        Dim pRead As System.IO.StreamReader
        Dim tline As Integer
        Dim ntemp As Integer
        Try
            If System.IO.File.Exists(codePath2) Then
                buffer = ""
                frmMain.lstPN2_3.Items.Clear()
                pRead = New System.IO.StreamReader( _
                  codePath2, System.Text.Encoding.GetEncoding(932))
                Do While pRead.Peek() > -1
                    buffer = pRead.ReadLine()
                    If buffer <> "" Then
                        frmMain.lstPN2_3.Items.Add(buffer)
                    End If
                Loop
                pRead.Close()
            End If
            ''cvsファイルの展開
            frmMain.lstPN2_3.Refresh()

            ' This block runs even when the file was missing; in that case the list box keeps its
            ' earlier items and st_kind is rebuilt from them. With an empty list, st_kind and
            ' stcnt keep whatever values they had before.
            If frmMain.lstPN2_3.Items.Count <> 0 Then
                tline = frmMain.lstPN2_3.Items.Count
                ' One slot per non-empty line; each line (already decoded as Shift_JIS above; VB's
                ' Input would decode with the platform's default code page) gives name, code.
                ReDim st_kind(tline - 1)
                stcnt = 0
                For Each stLine As String In frmMain.lstPN2_3.Items
                    Try
                        ' The name must come before the code on every line; quotes are stripped.
                        st_kind(stcnt).g_StudioName = stLine.Split(","c)(0).Trim.Trim(""""c)
                        st_kind(stcnt).g_StudioCode = stLine.Split(","c)(1).Trim.Trim(""""c)
                    Catch ex As System.Exception
                        ' On a parse error stcnt drops to 0, so callers treat the list as empty
                        ' even though st_kind may hold some rows already read.
                        stcnt = 0
                        Exit For
                    End Try
                    stcnt += 1
                Next
            End If

        Catch sgpEx As Exception
        End Try
    End Sub

    '-------------------------------------------------------------
    Public Sub chackRightChar(ByVal cName As String)
        ' Normalizes a directory path to end with a backslash and stores it in the module field
        ' DName instead of returning it. "C:\data" and "C:\data\" both give "C:\data\", and an
        ' empty string gives "\".
        If Not cName.EndsWith("\") Then
            DName = cName & "\"
        Else
            DName = cName
        End If
    End Sub

    ''' <summary>
    ''' Returns the folder holding the running assembly's file, which is the program's folder
    ''' regardless of the current working directory.
    ''' </summary>
    Public Function GetAppPath() As String
        Return System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
    End Function

    ''' <summary>
    ''' Results go to module fields: Dcheck says whether the directory exists. DirN is cleared
    ''' first, then set to the program's folder only when the path is empty or missing, so a caller
    ''' can fall back to DirN whenever Dcheck is False. The argument itself is not changed despite
    ''' ByRef.
    ''' </summary>
    Public Sub Check_Dir(ByRef Dpsth As String)
        DirN = ""
        If Dpsth <> "" Then
            If Not System.IO.Directory.Exists(Dpsth) Then
                Dcheck = False
                DirN = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
            Else
                Dcheck = True
            End If
        Else
            Dcheck = False
            DirN = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        End If
    End Sub

    ''' <summary>
    ''' Sets CHFile to whether the file exists. An empty name leaves CHFile as the previous call
    ''' left it, so its value after such a call says nothing about this argument.
    ''' </summary>
    Public Sub Check_File(ByRef CFile As String)
        If CFile <> "" Then
            If System.IO.File.Exists(CFile) Then
                CHFile = True
            ElseIf Not System.IO.File.Exists(CFile) Then
                CHFile = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes whichever separator, backslash or slash, appears last, so mixed paths work:
    ''' "C:\a/b.txt" gives "b.txt". With no separator, pos stays -1 and the whole string is
    ''' returned; a path ending in a separator gives an empty string.
    ''' </summary>
    Public Function GetFilename(ByVal Path As String) As String
        Dim slashPos As Integer
        Dim pos As Integer = Path.LastIndexOf("\")
        slashPos = Path.LastIndexOf("/")
        If slashPos > pos Then
            pos = slashPos
        End If
        Return Path.Substring(pos + 1)
    End Function

    Public Function GetPath(ByVal Path As String) As String
        Dim slashPos As Long
        ' InStrRev returns a 1-based position, or 0 when absent, so Substring(0, pos) keeps the
        ' separator itself. For example, "C:\a\b.txt" has its last backslash at 5 and yields
        ' "C:\a\", while a bare "b.txt" yields an empty string.
        Dim pos As Long = InStrRev(Path, "\")
        slashPos = InStrRev(Path, "/")
        If slashPos > pos Then
            pos = slashPos
        End If
        Return Path.Substring(0, CInt(pos))
    End Function

    ''' <summary>
    ''' Gives the same results as Check_Dir through DirN and Dcheck, but without the empty-string
    ''' branch. Directory.Exists returns False for an empty name, so the fallback to the program's
    ''' folder still applies.
    ''' </summary>
    Public Sub chackDir(ByVal dirname As String)
        DirN = ""
        If Not System.IO.Directory.Exists(dirname) Then
            Dcheck = False
            DirN = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Else
            Dcheck = True
        End If
    End Sub

    '-----------------------------------------------------------------------
    Public glogtxt As String = ""
    Public glog As String = ""
    Public fcnt As Integer = 0
    Public removeCnt As Integer = 0
    Public AllDel As Boolean = False
    Public DelP As Boolean = False
    Public add_order As Boolean = False
    ''' <summary>
    ''' Lists the file's non-empty Shift_JIS lines in ListBox8, as read_csv does, then fills St_Auth
    ''' with a studio code and an authentication field per record. Unlike read_csv, the second pass
    ''' reopens the file with FileOpen and Input, which read comma-separated fields in sequence and
    ''' drop surrounding quotes, instead of splitting the list box lines. Any error outside the
    ''' per-record Try is swallowed.
    ''' </summary>
    Public Sub read_Authcsv(ByRef codePath2 As String)
        Dim buffer As String
        Dim pRead As System.IO.StreamReader
        Dim tline As Integer
        Dim ntemp As Integer
        Try
            If System.IO.File.Exists(codePath2) Then
                buffer = ""
                frmMain.ListBox8.Items.Clear()
                pRead = New System.IO.StreamReader( _
                  codePath2, System.Text.Encoding.GetEncoding(932))
                Do While pRead.Peek() > -1
                    buffer = pRead.ReadLine()
                    If buffer <> "" Then
                        frmMain.ListBox8.Items.Add(buffer)
                    End If
                Loop
                pRead.Close()
            End If
            ''cvsファイルの展開
            frmMain.ListBox8.Refresh()

            If frmMain.ListBox8.Items.Count <> 0 Then
                tline = frmMain.ListBox8.Items.Count
                ' When the file was missing, ListBox8 still holds earlier items and this ReDim
                ' still runs. FileOpen then throws into the outer Catch, leaving St_Auth as empty
                ' slots and stAuthCnt unchanged.
                ReDim St_Auth(tline - 1)
                ntemp = FreeFile()
                FileOpen(ntemp, codePath2, OpenMode.Input)
                stAuthCnt = 0
                ' Each pass reads two fields in order, regardless of line breaks. More records
                ' than slots overflows the array; that error, like any Input failure, sets
                ' stAuthCnt to 0 and leaves the loop, after which FileClose still runs.
                While Not EOF(ntemp)
                    Try
                        Input(ntemp, St_Auth(stAuthCnt).studioCode)
                        Input(ntemp, St_Auth(stAuthCnt).AuthCher)
                    Catch ex As System.Exception
                        stAuthCnt = 0
                        Exit While
                    End Try
                    stAuthCnt += 1
                End While

                FileClose(ntemp)
            Else
                ' An empty list leaves St_Auth as one empty element rather than Nothing; stAuthCnt
                ' is not reset on this path.
                ReDim St_Auth(0)
            End If

        Catch sgpEx As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Count of St_Auth entries filled by the last read_Authcsv run; entries at or beyond it are
    ''' empty or left from earlier data.
    ''' </summary>
    Public stAuthCnt As Integer = 0
    '-------------------------------------------------------------
    Public stcnt As Integer = 0
    Public ResizeMemo As String = ""
    Public tarDirCnt As Integer = 0
    Public sendFile As Boolean = False
    Public printL As String = ""
    '-------------------------------------------------------------
    'send HTTP
    '-------------------------------------------------------------
    Public Sub SendFileHTTP(ByVal senfFname As String)
        ' The endpoint is the LabWebUrl setting plus "/upload.aspx". WebClient.UploadFile sends
        ' the file as a multipart POST and blocks until the response arrives.
        Dim URL As String = My.Settings.LabWebUrl & "/upload.aspx"
        Dim fileName As String
        fileName = senfFname
        Dim wc As System.Net.WebClient = New System.Net.WebClient()
        Try
            ' A missing file is skipped with nothing logged or shown.
            If System.IO.File.Exists(fileName) = True Then

                Dim resBytes() As Byte = wc.UploadFile(URL, fileName)

                ' The reply body is decoded as ASCII and only written to the console, so it does
                ' not change what the caller sees; exceptions instead appear as a message in
                ' frmMain.lstInfo.
                Dim resStr As String = System.Text.Encoding.ASCII.GetString(resBytes)

                wc.Dispose()

                Console.WriteLine(resStr)
            End If
        Catch ex As Exception
            wc.Dispose()
            frmMain.lstInfo.Items.Add(ex.Message)
        End Try
    End Sub

    Public nonRisize As Boolean
    Public nonRisize_check As Boolean
    Public gphotoCategoly As String
    Public gphotoHinmei As String
    Public gphotoMenu1 As String
    Public gphotoMenu2 As String
    Public gphotoMensitu As String
    Public sendkind As String
    Public go_Encrypt As Boolean
    Public tarPcut As String
    Public tarPCode As String
    Public tarPRsaiz As String
    Public tarPname As String
    Public non_thumb_risaize As Boolean
    Public ReSize_Err As Boolean
    Public deleteMemo_etc As Boolean
    Public tabChange As Boolean
    Public DName As String
    Public gLogPath As String
    Public DirN As String
    Public Dcheck As Boolean
    Public CHFile As Boolean
    Public gTarDir As String
    Public sendZipFname As String
    Public sendFolder As String
    Public saveOnlySendFolder As String
    Public tarDir() As String
    Public Work_temp_Folder As String
    Public zipPath As String
    Public zipOnly As Boolean
    Public zipsavePath As String
    Public zipErr As Boolean
    Public ZipCnt As Integer
    Public AllZipCnt As Integer
    Public OrgZipName As String
    Public InsTemp As String
    Public print_R_path As String
    Public textFile As String
    Public reportErr As Boolean
    Public gFukuroNo As Integer
    Public guser_fukuro As Integer
    Public nextAction As String
    Public inisialCnt As Integer
    Public tempImage As Leadtools.RasterImage
    Public picCnt As Integer
    Public picPath As String
    Public showThumb As Boolean
    Public initializeList As Boolean
    Public netwoek_Ok As Boolean
    Public g_HighSpLine As Boolean
    '----------------------------------------------------------------------
    'FTP
    Public G_ftp_path As String
    Public G_ftp_user As String
    Public G_ftp_pass As String
    Public G_ftp_dir As String
    Public G_ftp_newver_dir As String
    Public G_ftp_log_dir As String
    Public ftp_cancel As Boolean
    Public FtpCnectErr As Boolean
    Public CheckFtpF As Boolean
    Public DfixdPath As String
    Public gMemoPath As String
    Public D_ftp_dir As String
    Public Dwnld_Log As String
    Public Dwnld_log_txt As String
    Public DwnldFile() As String
    Public gsendFilePath As String
    Public ftpstart As Boolean
    Public ftpTransOk As Boolean
    Public allftpsend As Boolean
    Public exceptionErr As Boolean

    '----------------------------------------------------------------------
    Public CoverCode As String = "0"
    Public Alb_Plate_name As String = ""
    Public Alb_Plate_Date As String = ""
    Public gXMLPath As String
    Public gXMLPath_albun As String
    Public tokui_code As String
    Public tokui_code_int As Integer
    Public fukuro_no As String
    Public fukuro_no_int As Integer
    Public PCLnumber As String
    Public emty_d As String
    Public app_use_drv As String
    Public gUseAouse As Boolean
    Public gNetConect As Boolean
    Public netuse As Boolean
    Public networkD As String
    Public conrctNet As Boolean
    Public MenCode As String
    Public gdb_Ver_album As Integer
    Public gdb_Ver_studio_album As Integer
    Public verUp_db_album As Boolean
    Public ftp_db_file As String
    Public ftp_dbPath As String
    Public G_ALBUM_AL_ALBUM_ALBM_NM As String
    Public G_ALBUM_AL_ALBUM_CODE_ALBM_CD As String
    Public G_ALBUM_AL_ALBUM_CODE_RPRNT_CD As String
    Public G_ALBUM_AL_SIZE_SZ_NM As String
    Public G_ALBUM_AL_PAGE_PG_NM As String
    Public G_ALBUM_AL_IN_UVMEN_LMNT_NM As String
    Public G_ALBUM_AL_IN_UVMEN_OPTION_CD As String
    Public G_ALBUM_AL_IN_MEN_TXTR_NM As String
    Public G_ALBUM_AL_IN_MEN_OPTION_CD As String
    Public G_ALBUM_AL_BASE_COL_BS_COL As String
    Public G_ALBUM_AL_BASE_COL_OPTION_CD As String
    Public G_ALBUM_AL_HYOU_CVR_NM As String
    Public G_ALBUM_AL_HYOU_OPTION_CD As String
    Public G_ALBUM_AL_HYOU_AUTO_ADD_OPTN_NM As String
    Public G_ALBUM_AL_HYOU_AUTO_ADD_OPTION_CD As String
    Public G_ALBUM_AL_BOX_BOX_NM As String
    Public G_ALBUM_AL_BOX_BOX_CD As String
    Public G_ALBUM_AL_BOX_BOX_QUANTITY As String
    Public G_ALBUM_AL_BOX_COL_BOX_OPTION As String
    Public G_ALBUM_AL_BOX_COL_OPTION_CD As String
    Public G_ALBUM_AL_MINI_MNBK_NM As String
    Public G_ALBUM_AL_MINI_OPTION_CD As String
    Public G_ALBUM_AL_MINI_QUANTITY As String
    Public G_ALBUM_AL_MINI_RPRNT_CD As String
    Public G_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM As String
    Public G_ALBUM_AL_MINI_COL_OPTION_CD As String
    ''' <summary>
    ''' An upper bound of 11 gives 12 slots, indices 0 to 11, matching the twelve option-name fields
    ''' NM_0 to NM_11 in custum_order_New.
    ''' </summary>
    Public G_ALBUM_AL_OPT_ALBM_OPTION_NM(11) As String
    ''' <summary>
    ''' Has the same 12-slot size as the option-name array above.
    ''' </summary>
    Public G_ALBUM_AL_OPT_ALBM_OPTION_CD(11) As String
    Public G_ALBUM_AL_HYOU_TEMP_TMP_NM As String
    Public G_ALBUM_AL_HYOU_TEMP_OPTION_CD As String
    Public G_ALBUM_AL_HYOU_SECOL_BK_CLR_NM As String
    Public G_ALBUM_AL_HYOU_SECOL_OPTION_CD As String
    Public G_ALBUM_AL_HYOU_COL_CLR_NM As String
    Public G_ALBUM_AL_HYOU_COL_OPTION_CD As String
    Public G_ALBUM_AL_BB_STYLE_STYLE_NM As String
    Public FF_send As Boolean = False
    Public delga_send As Boolean = False
    Public ReturnNomalM As Boolean = False

    '-------------------------------------------------------------
    Public g_setPath As String = "\\192.168.101.5\config"
    Public g_set_file As String
    Public g_set_Drv As String
    Public g_set_UseNet As Boolean = True
    Public g_set_Dir As String = "\\192.168.101.5\config"
    ' The config share's account is read from app.config, not held in the program.
    Public g_set_Id As String = My.Settings.ConfigShareUser
    Public g_set_Pass As String = My.Settings.ConfigSharePassword

    Public g_DataPath As String = "\\192.168.101.5\in-house"
    Public g_Data_Drv As String
    Public g_Data_UseNet As Boolean = True
    Public g_Data_Dir As String = "\\192.168.101.5\in-house"
    Public g_Data_Id As String = ""
    Public g_Data_Pass As String = ""
    ''' <summary>
    ''' Holds twenty-one drive roots in descending order from Z:\ to F:\; each entry already ends
    ''' with a backslash.
    ''' </summary>
    Public em_drive() As String = {"Z:\", "Y:\", "X:\", "W:\", _
                                       "V:\", "U:\", "T:\", "S:\", _
                                       "R:\", "Q:\", "P:\", "O:\", _
                                       "N:\", "M:\", "L:\", "K:\", _
                                       "J:\", "I:\", "H:\", "G:\", _
                                       "F:\"}

    ''' <summary>
    ''' ANSI entry point of the Windows networking API for dropping a connection to a network
    ''' resource. fForce defaults to False, and with False the call fails rather than dropping a
    ''' connection that has open files.
    ''' </summary>
    Public Declare Function WNetCancelConnection Lib "mpr.dll" Alias "WNetCancelConnectionA" _
        (ByVal lpName As String, Optional ByVal fForce As Boolean = False) As Boolean
    ''' <summary>
    ''' Maps a remote name to a local device name and returns a Win32 error code, 0 on success,
    ''' rather than throwing.
    ''' </summary>
    Public Declare Function WNetAddConnection Lib "mpr.dll" Alias "WNetAddConnectionA" _
        (ByVal lpRemoteName As String, ByVal lpPassword As String, ByVal lpLocalName As String) As Integer

    '------------------------ access ----------------------
    Public ALBUM_DB_TS As New Date

    ''' <summary>
    ''' ADO.NET replaces |DataDirectory| at connection time with the application domain's
    ''' DataDirectory, by default the program's folder, so ALBUM_DB.mdb is looked up there. The Jet
    ''' 4.0 provider runs only in 32-bit processes.
    ''' </summary>
    Public Cnstring_ALBUM As String = _
        "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\ALBUM_DB.mdb;Persist Security Info=True;Jet OLEDB:Database Password=<password>"
    ''' <summary>
    ''' Uses the same provider and folder for the print database; this connection string carries no
    ''' database password.
    ''' </summary>
    Public Cnstring_PRINT As String = _
        "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\db_print_new.mdb"
    ''' <summary>
    ''' Taken from the SOLNERO application setting when the module's fields are first initialized.
    ''' </summary>
    Public Cnstring_SOLNERO As String = My.Settings.SOLNERO
    Public gmetalic As Boolean
    Public gmetalic_code As String
    Public gsp_ink As Boolean
    Public gsp_ink_code As String
    Public g_db_file As String
    Public g_dbPath As String
    Public g_db_UseNet As Boolean
    Public g_db_Drv As String
    Public g_db_Dir As String
    Public g_db_Id As String
    Public g_db_Pass As String
    Public g_db_file_album As String
    Public g_dbPath_album As String
    Public CheckGoodsName As String = ""
    '-------------------------------------------------------------
    Public Structure st_set '清算先名　スペース　コード
        ''' <summary>
        ''' read_csv fills these from the first and second fields of each line, in that order, with
        ''' spaces and double quotes trimmed.
        ''' </summary>
        Dim g_StudioName As String
        Dim g_StudioCode As String
    End Structure
    ''' <summary>
    ''' read_csv sizes this to the number of non-empty lines; only the first stcnt entries come from
    ''' a clean parse.
    ''' </summary>
    Public st_kind() As st_set
    Public Member_Num As Integer
    Public g_csvPath As String
    Public Open_csv_err As Boolean
    '-------------------------------------------------------------
    Structure db_member '帳票DB　取得時のTimeStamp
        Dim db_Name As String
        Dim db_time As Date
    End Structure
    Public db_members() As db_member
    '-------------------------------------------------------------
    Public g_p_category As String
    Public g_p_size As String
    Public g_p_surface As String
    Public g_p_laminate As String
    Public g_p_quautity As String
    Public compCode_Surface As Boolean
    Public g_sch_category As String
    Public g_sch_size As String
    Public g_sch_surface As String
    Public g_sch_laminate As String
    Public g_sch_quautity As String
    '-------------------------------------------------------------
    Public hinsyuC As String = ""
    Public sizeC As String = ""
    Public mensituC As String = ""
    Public gNameTok As Boolean
    Public gNameTxt As String = ""
    '-------------------------------------------------------------
    Public gTokuisaki_Name As String
    Public a_type As String
    Public g_db_path As String
    Public g_db_path2 As String
    Public g_db_inner_path As String
    '-------------------------------------------------------------
    Public ctrCnt As Integer
    Public uFname As String
    Public uFpath As String
    Public UpanelY As Long
    Public gPanelNo As Integer
    Public AddSousePno As Integer
    Public BeforePrintCount As Integer
    Structure Tprint_order
        Dim target_panel_name As String
        Dim target_size As String
        Dim target_surface As String
        Dim target_laminate As String
        Dim target_category As String
        Dim target_quantity As String
        Dim target_ctrCnt As String
        Dim tar_Fname As String
        Dim tar_Fpath As String
        Dim tar_sizeCode As String
        Dim tar_surfaceCode As String
        Dim tar_Optionode As String
    End Structure
    Public purint_list() As Tprint_order
    '-------------------------------------------------------------
    'INI struct
    '-------------------------------------------------------------
    Public stsetFile As String
    Public Structure Album_URL
        Dim a_CategryName As String
        Dim a_URL As String
    End Structure
    Public A_URL() As Album_URL
    Public URLFile As String
    '-------------------------------------------------------------
    Structure custum_order
        Dim c_abmName As String
        Dim c_abmHinmei As String
        Dim c_abmSize As String
        Dim c_abmPage As String
        Dim c_abmRami As String
        Dim c_abmHyosi As String
        Dim c_abmMensitu As String
        Dim c_abmCase As String
        Dim c_abmOp_box As String
        Dim c_abmMinibook As String
        Dim c_abmCode As String
        Dim c_abmHyosiCode As String
        Dim c_abmOp_boxCode As String
        Dim c_abmMinibookCode As String
        Dim c_daisi As String
        Dim c_sponj As Boolean
        Dim c_3D As String
        Dim c_sponj_code As String
        Dim c_3D_code As String
        Dim c_color As String
        Dim c_abmRami_mensitu As String
        Dim c_back_color As String
        Dim c_box_color As String
        Dim c_metalic As Boolean
        Dim c_metalic_code As String
        Dim c_minbook_color As String
        Dim c_Hensyu As String
        Dim c_Hensyu_code As String
        Dim c_minbook_quantity As String
        Dim c_minbook_quantity_ov2 As String
        Dim c_minbook_quantity_ov2_code As String
        Dim c_nori As String
        Dim c_metal_name As String
        Dim c_metal_code As String
        Dim c_template As String
        Dim c_tyoatu As String
        Dim c_calen1 As String
        Dim c_calen2 As String
        Dim c_Quantity As String
        Dim c_visual_Lezaer As String
        Dim c_plate_Lezaer As String
        Dim c_stamp_Lezaer As String
        Dim c_visual_Lezaer_name As String
        Dim c_plate_Lezaer_name As String
        Dim c_sp_ink As Boolean
        Dim c_sp_ink_code As String
        Dim c_syusei_code As String
        Dim c_plastic As String
        Dim c_ebook1 As String
        Dim c_ebook2 As String
    End Structure
    Public c_order() As custum_order
    '-------------------------------------------------------------
    '-------------------------------------------------------------
    Public EditCustomXML As String
    Public UserCustomXML As String
    Public UserCustomXMLDeteal As String
    Public UserCustomXMLDeteal_File As String
    Public UserCustomXMLDeteal_File_OLD As String
    Public gOperationMode As String
    Public ReadCustumSet As Boolean
    Public RditCustumDate As String
    Public DL_XML_NEW_CSTM As Boolean
    Public ResponceWord As String
    Public ReqestID As String = "1"
    Public NewCustum_Use As Boolean = False
    Public AddCustumStrcture As Boolean = False
    '------------------------------------------------------------- 
    Public Structure CustmList
        Dim cstm_MacAdress As String
        Dim cstm_tokuisakiList As String
        Dim cstm_CustumName As String
        Dim cstm_GlobalIp As String
        Dim cstm_UpdateTS As Date
        Dim cstm_reserve_UpdateTS As Date
        Dim cstm_reserve_CustumName As String
        Dim cstm_reserve_UpdateIP As String
        Dim cstm_reserve_SendFlag As String
    End Structure
    Public CUS_LIST() As CustmList
    Public CSTN_STRUCTURE_NO As String
    Public SEND_FLAG As Boolean
    Public ReadXML_Err_FATAL As Boolean
    Public ReLoadXML As Boolean
    Public TarCSTM_MacAdress As String
    Public TarCSTM_TokuiCode As String
    Public OldPage As String
    Public EditCustom_XML As String
    Public ReadCustumSet_New As Boolean
    ''' <summary>
    ''' Holds the name and quantity values of the G_ALBUM_ globals and none of their _CD code
    ''' fields. The twelve option names are kept as separate fields NM_0 to NM_11 instead of an
    ''' array.
    ''' </summary>
    Structure custum_order_New
        Dim c_abmName As String
        Dim c_ALBUM_AL_ALBUM_ALBM_NM As String
        Dim c_ALBUM_AL_SIZE_SZ_NM As String
        Dim c_ALBUM_AL_PAGE_PG_NM As String
        Dim c_ALBUM_AL_IN_UVMEN_LMNT_NM As String
        Dim c_ALBUM_AL_IN_MEN_TXTR_NM As String
        Dim c_ALBUM_AL_BASE_COL_BS_COL As String
        Dim c_ALBUM_AL_HYOU_CVR_NM As String
        Dim c_ALBUM_AL_BOX_BOX_NM As String
        Dim c_ALBUM_AL_BOX_BOX_QUANTITY As String
        Dim c_ALBUM_AL_BOX_COL_BOX_OPTION As String
        Dim c_ALBUM_AL_MINI_MNBK_NM As String
        Dim c_ALBUM_AL_MINI_MNBK_QUANTITY As String
        Dim c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM As String
        Dim c_ALBUM_AL_HYOU_COL_CLR_NM As String
        Dim c_ALBUM_AL_HYOU_TEMP_TMP_NM As String
        Dim c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM As String
        Dim c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 As String
        Dim c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 As String
        Dim c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 As String
        Dim c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 As String
        Dim c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 As String
        Dim c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 As String
        Dim c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 As String
        Dim c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 As String
        Dim c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 As String
        Dim c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 As String
        Dim c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 As String
        Dim c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 As String
        Dim c_ALBUM_AL_BB_STYLE_STYLE_NM As String
    End Structure
    Public c_order_New() As custum_order_New
    Public add_custumcnt As Integer
    Public SetXMLFile As String
    Public SetXMLFile_OLD As String
    Public custum_xml_path As String
    Public custum_xml As String
    Public custum_xml_path_backup As String
    Public custum_xml_backup As String
    Public custum_setting As Boolean = False
    Public coll_frm As String
    Public c_setingF As String
    Public sendPhotoRun As Boolean = False
    Public MakePhotoRunData As Boolean = False
    Public MakePhotoRunData_Orignal As Boolean = False
    Public PR_Move As String
    Public PR_Photo As String
    Public PR_SOUCE As String
    '-------------------------------------------------------------
    Public PhotoRunVisible As Boolean
    '-------------------------------------------------------------
    Public xmlErr As Boolean = False
    Public hensyu As Boolean = False
    'authentication 
    Public St_Auth() As AuthSet
    ''' <summary>
    ''' One record from the authentication CSV: read_Authcsv reads studioCode first and AuthCher
    ''' second from each pair of fields.
    ''' </summary>
    Structure AuthSet
        Dim studioCode As String
        Dim AuthCher As String
    End Structure
    Public gPurodactsDB As String
    Public stAuthFile As String
    Public stAuthFileENC As String

End Module
