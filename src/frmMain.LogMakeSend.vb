' Builds an order log in memory, resizes photos to JPEG, zips a folder and uploads the zip by FTP.
' make_log fills the glog file name and the glogtxt text from form controls and globals. It also
' copies txtPN2_4 into the text, and Resize_img appends error notes to that box, so notes appear
' in a log only if resizing ran first. zip_make_log sets the zipPath field that FTP_send_log
' uploads, so zipping must come before sending. Results go back through shared fields (ReSize_Err,
' ftpTransOk, ftpstart), the progress bar, the status label and lstPN2Info.
Imports Leadtools.Codecs
Imports Leadtools.ImageProcessing
Imports Leadtools
Imports Leadtools.WinForms
Imports System

Imports System.Collections.Generic
Imports System.IO
Imports System.Threading

Imports System.Management


Imports Dart.Ftp

Imports Dart.Ftp.Exceptions
Imports Dart.PowerTCP.SecureFtp

Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds glog and glogtxt from scratch on each call and writes no file. The order section
    ''' depends on tarPcut: "1" is a single product with size and option, "999" is an album with one
    ''' block per photo, and any other value is read as cuts per sheet.
    ''' </summary>
    Private Sub make_log()
        glogtxt = ""
        glog = ""
        ' Today and Now are read separately, giving an eight-digit date and a six-digit time,
        ' fourteen digits in all before ".txt" is added at the end.
        glog = Format(Today, "yyyyMMdd") & Format(Now, "HHmmss")
        ' glog has no ".txt" yet here, so the header line starts with the bare timestamp.
        glogtxt = glog & "送信データ詳細" & vbCrLf
        glog = glog & ".txt"

        ' When gFukuroNo is numeric it is padded to seven digits, so 42 becomes 0000042; this
        ' value is also used in the reference number line.
        Dim tarpcode As String = Format(gFukuroNo, "0000000")
        glogtxt = glogtxt & "送信時袋ナンバー" & " : " & tarpcode & vbCrLf
        glogtxt = glogtxt & "登録メールアドレス" & " : " & gemailAdress & vbCrLf
        glogtxt = glogtxt & "送信日付" & " : " & Format(Today, "yyyy/MM/dd") & vbCrLf
        glogtxt = glogtxt & "送信時間" & " : " & Format(Now, "HH:mm:ss") & vbCrLf


        glogtxt = glogtxt & "整理番号 : " & gMacAdress & "_" & tarpcode & vbCrLf
        glogtxt = glogtxt & "---------------------------------------" & vbCrLf

        If tarPcut = "1" Then
            glogtxt = glogtxt & "発注商品 : " & tarPname

            If cmbRszSize.Text <> "" Then
                glogtxt = glogtxt & "(" & cmbRszSize.Text & ")"
            End If
            If cmbRszOption.Text <> "" Then
                glogtxt = glogtxt & "(" & cmbRszOption.Text & ")"
            End If

            glogtxt = glogtxt & vbCrLf
            ' Integer.Parse only checks the quantity and its result is discarded. Valid text such
            ' as "3" is logged as typed, while empty or non-numeric text such as "abc" becomes 1.
            Dim tmpCut As String
            If cmbRszQuantity.Text <> "" Then
                tmpCut = cmbRszQuantity.Text
                Dim binned As Boolean
                Dim exept As System.Exception
                Try
                    binned = True
                    Integer.Parse(tmpCut)
                Catch exept
                    binned = False
                End Try

                If binned = False Then
                    tmpCut = 1
                End If
            Else
                tmpCut = 1
            End If
            glogtxt = glogtxt & "数量 : " & tmpCut & vbCrLf
            ' Each entry in lstpic gets its own file name line; an empty list still writes one
            ' file name line with no name.
            If (lstpic.Items.Count <> 0) Then
                For k As Integer = 0 To lstpic.Items.Count - 1
                    Dim FNAME As String = lstpic.Items(k)
                    glogtxt = glogtxt & "送信ファイル名 : " & FNAME & vbCrLf
                Next
            Else
                glogtxt = glogtxt & "送信ファイル名 : " & vbCrLf
            End If


            If cmbRszSurface.Text <> "" Then
                glogtxt = glogtxt & "面質 : " & cmbRszSurface.Text & vbCrLf
            End If
            glogtxt = glogtxt & "---------------------------------------" & vbCrLf
            glogtxt = glogtxt & "Special_Instraction=" & txtPN2_4.Text & vbCrLf
        ElseIf tarPcut = "999" Then  'アルバム

            ' In album mode nothing at all is appended when lstpic is empty, not even the
            ' separator or the special instruction line.
            If (lstpic.Items.Count <> 0) Then
                Dim kj As Integer = 1
                For k As Integer = 0 To lstpic.Items.Count - 1
                    Dim FNAME As String = lstpic.Items(k)

                    glogtxt = glogtxt & "発注商品 : " & tarPname


                    Dim tmpCut As String
                    ' Quantity is checked again for each photo using the same rule as the
                    ' single-product branch, so every block gets the same quantity.
                    If (cmbRszQuantity.Text) <> "" Then
                        tmpCut = cmbRszQuantity.Text
                        Dim binned As Boolean
                        Dim exept As System.Exception
                        Try
                            binned = True
                            Integer.Parse(tmpCut)
                        Catch exept
                            binned = False
                        End Try

                        If binned = False Then
                            tmpCut = 1
                        End If
                    Else
                        tmpCut = 1
                    End If
                    glogtxt = glogtxt & "数量 : " & tmpCut & vbCrLf
                    glogtxt = glogtxt & "送信ファイル名 : " & FNAME & vbCrLf
                    If cmbRszSurface.Text <> "" Then
                        glogtxt = glogtxt & "面質 : " & cmbRszSurface.Text & vbCrLf
                    End If

                    kj = kj + 1
                Next
                glogtxt = glogtxt & "---------------------------------------" & vbCrLf
                glogtxt = glogtxt & "Special_Instraction=" & txtPN2_4.Text & vbCrLf
            End If

        Else

            ' tarPcut is parsed as cuts per sheet here, so non-numeric text throws out of
            ' make_log. With zero cuts or no photos, nothing follows the separator.
            Dim aa As Integer = Integer.Parse(tarPcut)
            Dim tmpzansu As Integer
            If (lstpic.Items.Count <> 0) AndAlso (aa <> 0) Then
                ' Dividing by aa gives a Double, and Math.Ceiling rounds the sheet count up before
                ' conversion. With 5 photos at 2 cuts per sheet, 2.5 rounds up to 3 sheets.
                Dim img_wcnt As Integer = CInt(Math.Ceiling(CInt(lstpic.Items.Count) / aa))
                If tarPcut <> "" Then
                    glogtxt = glogtxt & "発注商品 : " & tarPname & "(" + tarPcut + "カット/枚)"
                Else
                    glogtxt = glogtxt & "発注商品 : " & tarPname
                End If

                If cmbRszOption2.Text <> "" Then
                    glogtxt = glogtxt & "(" & cmbRszOption2.Text & ")"
                End If
                glogtxt = glogtxt & vbCrLf

                Dim tmpCut As String
                If (cmbRszQuantity.Text) <> "" Then
                    tmpCut = cmbRszQuantity.Text
                    Dim binned As Boolean
                    Dim exept As System.Exception
                    Try
                        binned = True
                        Integer.Parse(tmpCut)
                    Catch exept
                        binned = False
                    End Try

                    If binned = False Then
                        tmpCut = 1
                    End If
                Else
                    tmpCut = 1
                End If


                ' The logged quantity is copies times sheets: quantity 2 with 3 sheets logs 6.
                glogtxt = glogtxt & "数量 : " & (Integer.Parse(tmpCut) * img_wcnt).ToString & vbCrLf

                If (lstpic.Items.Count <> 0) Then
                    For k As Integer = 0 To lstpic.Items.Count - 1
                        Dim FNAME As String = lstpic.Items(k)
                        glogtxt = glogtxt & "送信ファイル名 : " & FNAME & vbCrLf
                    Next
                Else
                    glogtxt = glogtxt & "送信ファイル名 : " & vbCrLf
                End If
                tmpzansu = 0
                If cmbRszSurface.Text <> "" Then
                    glogtxt = glogtxt & "面質 : " & cmbRszSurface.Text & vbCrLf
                End If
                glogtxt = glogtxt & "---------------------------------------" & vbCrLf
                glogtxt = glogtxt & "Special_Instraction=" & txtPN2_4.Text & vbCrLf
            End If

        End If
    End Sub


    ''' <summary>
    ''' Loads srcFile, scales it so its shorter side equals tarPRsaiz while keeping the aspect
    ''' ratio, and saves a 24-bit JFIF to dstfile. If the first load fails, it retries once with
    ''' markers enabled. ReSize_Err is true only when both attempts fail.
    ''' </summary>
    Private Sub Resize_img(ByVal srcFile As String, ByVal dstfile As String)

        ' Startup is matched by a Shutdown on each exit: after a retry, after a failed retry, and
        ' at the end.
        RasterCodecs.Startup()
        Dim codecs1 As RasterCodecs = New RasterCodecs()

        Dim srcFile1 As String

        Dim dstfile1 As String

        srcFile1 = srcFile

        dstfile1 = dstfile
        ReSize_Err = False
        Dim img As RasterImage = Nothing
        Try

            ' The first attempt skips metadata markers and accepts corrupted data, and
            ' LoadCorrupted stays on for the retry because the same codecs object is reused.
            codecs1.Options.Load.Markers = False

            codecs1.Options.Load.LoadCorrupted = True
            codecs1.Options.Save.Comments = True

            img = codecs1.Load(srcFile1)

            Dim o_Width As Integer 'オリジナルの幅、高さを取得
            Dim o_Height As Integer
            o_Width = img.Width
            o_Height = img.Height

            Dim s_hei As Double = Double.Parse(o_Height)
            Dim s_Wid As Double = Double.Parse(o_Width)
            Dim t_Hei As Double = If(tarPRsaiz <> "", Double.Parse(tarPRsaiz), 0)

            Dim Mhei As Integer
            Dim Mwid As Integer

            If (tarPRsaiz <> "") Then
                Dim np_hei As Double
                ' For landscape the height becomes the target. With 4000x3000 and a target of
                ' 1200, width = 4000*1200/3000 = 1600, giving 1600x1200. Square or portrait images
                ' fix the width instead, and a target larger than the short side enlarges the
                ' image.
                If s_hei < s_Wid Then
                    np_hei = (s_Wid * t_Hei / s_hei)
                    Mhei = t_Hei
                    ' Assigning the Double to an Integer rounds to the nearest whole pixel.
                    Mwid = np_hei
                Else
                    np_hei = (s_hei * t_Hei / s_Wid)
                    Mwid = t_Hei
                    Mhei = np_hei
                End If
            Else
                ' With no target size, the dimensions are kept but the image is still re-encoded
                ' as JPEG.
                Mwid = o_Width
                Mhei = o_Height
            End If

            Dim command1 As SizeCommand = New SizeCommand()
            command1.Width = Mwid
            command1.Height = Mhei
            command1.Flags = RasterSizeFlags.Bicubic
            command1.Run(img)

            ' On the LEADTOOLS quality factor scale lower values mean less compression, so 2 keeps
            ' the output near full quality.
            codecs1.Options.Jpeg.Save.QualityFactor = 2
            codecs1.Save(img, dstfile1, RasterImageFormat.Jfif, 24)
            img.Dispose()

        Catch ex As Exception
            ' Any failure in the first attempt, whether loading, resizing or saving, restarts the
            ' whole process with marker loading turned on.
            If img IsNot Nothing Then img.Dispose()
            img = Nothing

            Try
                codecs1.Options.Load.Markers = True
                codecs1.Options.Save.Comments = True
                img = codecs1.Load(srcFile1)
                Dim o_Width As Integer 'オリジナルの幅、高さを取得
                Dim o_Height As Integer
                o_Width = img.Width
                o_Height = img.Height
                Dim s_hei As Double = Double.Parse(o_Height)
                Dim s_Wid As Double = Double.Parse(o_Width)
                Dim t_Hei As Double = If(tarPRsaiz <> "", Double.Parse(tarPRsaiz), 0)

                Dim Mhei As Integer
                Dim Mwid As Integer

                If (tarPRsaiz <> "") Then
                    Dim np_hei As Double
                    If s_hei < s_Wid Then
                        np_hei = (s_Wid * t_Hei / s_hei)
                        Mhei = t_Hei
                        Mwid = np_hei
                    Else
                        np_hei = (s_hei * t_Hei / s_Wid)
                        Mwid = t_Hei
                        Mhei = np_hei
                    End If
                Else
                    Mwid = o_Width
                    Mhei = o_Height
                End If
                Dim command1 As SizeCommand = New SizeCommand()
                command1.Width = Mwid
                command1.Height = Mhei
                command1.Flags = RasterSizeFlags.Bicubic
                command1.Run(img)

                codecs1.Options.Jpeg.Save.QualityFactor = 2
                codecs1.Save(img, dstfile1, RasterImageFormat.Jfif, 24)
                img.Dispose()
                RasterCodecs.Shutdown()
                ' The notice is added to the special instructions box, with a blank line first
                ' when the box already has text, so make_log can later include it in the log.
                If txtPN2_4.Text <> "" Then
                    txtPN2_4.Text = txtPN2_4.Text & vbCrLf & "EXIF エラー有り：ファイル名 " & Path.GetFileName(srcFile) & vbCrLf
                Else
                    txtPN2_4.Text = txtPN2_4.Text & "EXIF エラー有り：ファイル名 " & Path.GetFileName(srcFile) & vbCrLf
                End If
                Exit Sub

            Catch ex2 As Exception
                If img IsNot Nothing Then img.Dispose()
                ' The destination file is not written in this case; the caller must check
                ' ReSize_Err.
                ReSize_Err = True
                RasterCodecs.Shutdown()
                Exit Sub
            End Try
        End Try
        RasterCodecs.Shutdown()

    End Sub

    Private Sub RasterThumbnailBrowser1_LoadThumbnail(ByVal sender As Object, ByVal e As Leadtools.WinForms.RasterThumbnailBrowserLoadThumbnailEventArgs)

        ' The last thumbnail resets the bar to 0. Other indexes use "/", which divides as Double,
        ' so index 5 of 20 gives 25. Index 0 leaves the bar unchanged.
        If e.Index = e.Total - 1 Then
            ToolStripProgressBar1.Value = 0
        ElseIf e.Index > 0 Then
            Dim ss As Integer = (e.Index / e.Total) * 100
            ToolStripProgressBar1.Value = ss
        End If
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'お知らせ画面から戻る
        Me.Close()
    End Sub
    ''' <summary>
    ''' Lists every file under sorcePath, zips the whole folder into tarzipF.zip, then deletes each
    ''' listed file except any named Fixd.dat. zipPath is set before the file check, so it holds the
    ''' name even when no zip is made.
    ''' </summary>
    Private Sub zip_make_log(ByVal tarzipF As String, ByVal sorcePath As String)
        zipPath = ""
        zipPath = tarzipF & ".zip"
        lstPN2_8.Items.Clear()
        Dim Folders = Directory.GetFiles(sorcePath, "*", SearchOption.AllDirectories)


        ' This list is kept as the deletion list, so files created after this point are zipped but
        ' never deleted.
        lstPN2_8.Items.AddRange(Folders)

        Me.Refresh()
        Dim recurse As Boolean = True

        Dim tmp As Integer
        ToolStripProgressBar1.Minimum = 0
        ToolStripProgressBar1.Maximum = 100
        tmp = 0

        ' Each FastZip event is connected to a handler on this form.
        Dim FE As New FastZipEvents ' All events are null by default
        FE.CompletedFile = AddressOf CompletedFile
        FE.DirectoryFailure = AddressOf DirectoryFailure
        FE.FileFailure = AddressOf FileFailure
        AddHandler FE.ProcessDirectory, AddressOf ProcessDirectory
        FE.ProcessFile = AddressOf ProcessFile
        FE.Progress = AddressOf Progress


        If lstPN2_8.Items.Count <> 0 Then

            ' AllZipCnt and ZipCnt are reset before each run.
            AllZipCnt = lstPN2_8.Items.Count
            ZipCnt = 0
            Dim fz As FastZip = New FastZip(FE)

            fz.CreateEmptyDirectories = True
            ' Dynamic mode writes Zip64 records only when sizes need them.
            fz.UseZip64 = UseZip64.Dynamic

            If go_Encrypt = True Then
                'パスワードを設定する
                fz.Password = "YOUR_ZIP_PASSWORD"
            End If

            Try
                ' Passing Nothing for both the file and directory filters includes everything
                ' below sorcePath.
                fz.CreateZip(zipPath, sorcePath, recurse, CStr(Nothing), CStr(Nothing))
            Catch ex As Exception
                ' After a zip error nothing is deleted, so the source files stay for another
                ' attempt.
                lstPN2Info.Items.Add(ex.Message)

                ToolStripProgressBar1.Value = 0
                ToolStripStatusLabel1.Text = "ZIP圧縮中にエラー発生。"
                Exit Sub

            End Try

            ToolStripProgressBar1.Value = 0
            Me.Update()


            Dim tmI As Integer = 0
            Dim tmStr As String = ""
            If (lstPN2_8.Items.Count <> 0) Then
                For tmI = 0 To lstPN2_8.Items.Count - 1

                    tmStr = lstPN2_8.Items.Item(tmI)

                    tmStr = Path.GetFileName(tmStr)

                    ' Only the file name is compared, so a Fixd.dat in any subfolder is kept;
                    ' empty directories are not removed.
                    If tmStr <> "Fixd.dat" Then
                        File.Delete(lstPN2_8.Items.Item(tmI))
                    End If
                Next
            End If

            ToolStripStatusLabel1.Text = "ZIP圧縮完了。"
            Me.Update()
        Else

            MsgBox("ファイルが有りません。", MsgBoxStyle.Information, "注意")
            ToolStripProgressBar1.Value = 0
            Exit Sub

        End If
    End Sub
    ''' <summary>
    ''' Uploads zipPath to G_ftp_log_dir in passive mode. ftpstart is true while the upload runs,
    ''' and ftpTransOk is set from the result. Aborted is cleared here and read after Put returns; a
    ''' true value makes the upload count as cancelled.
    ''' </summary>
    Private Sub FTP_send_log(ByVal tarFile As String)

        ftpstart = True
        Aborted = False

        Ftp1.Session.ConnectType = DataConnectType.Pasv

        ' The timeout is in milliseconds, so 120000 is two minutes.
        Ftp1.Timeout = 120000

        ToolStripProgressBar1.Value = 0
        Dim netchk As Boolean = False

        ToolStripStatusLabel1.Text = "ログのFTPの送信を開始します。"
        lstPN2Info.Items.Add("ログのFTPの送信を開始します。" & Now)
        Me.Update()



        Try
            Ftp1.Connect()

            Ftp1.Authenticate()
            Ftp1.SetDirectory(G_ftp_log_dir)
            ' The upload keeps the local file name. Synchronize.Off sends it without comparing it
            ' to any remote copy.
            Ftp1.Put(zipPath, System.IO.Path.GetFileName(zipPath), Synchronize.Off)
            ' Close is tried first for a graceful exit, then Abort runs in every case to release
            ' the session.
            If Aborted = False Then
                Try
                    Ftp1.Close()
                Catch ex2 As Exception

                End Try
                Ftp1.Abort()
            End If


            ' A cancelled transfer deletes the uploaded file on the server. If that cleanup fails, netchk
            ' suppresses the completion message.
            If Aborted = True Then


                ' Deletes the partly uploaded file, so this step needs a working server
                ' connection.
                Try
                    Ftp1.Delete(System.IO.Path.GetFileName(zipPath))
                    ToolStripStatusLabel1.Text = "送信がキャンセルされました。"
                    If Ftp1.Connected = True Then
                        Try
                            Ftp1.Close()
                        Catch exfcz As Exception

                        End Try
                    End If
                    Ftp1.Abort()
                    ftpstart = False
                    ftpTransOk = False

                Catch ex As Exception
                    Ftp1.Abort()
                    ftpstart = False
                    ftpTransOk = False
                    netchk = True
                End Try

            End If

            ' The connection is closed quietly if it is still open; errors from Close are ignored.
            If Ftp1.Connected = True Then
                Try
                    Ftp1.Close()
                Catch ex3 As Exception

                End Try
            End If

            If netchk = False Then
                lstPN2Info.Items.Add("送信が完了しました。" & Now)
            End If

            Me.Update()
            ftpstart = False
            ftpTransOk = True

        Catch ex As Exception


            ' Any exception from connecting, authenticating, changing directory or Put ends up
            ' here and leaves ftpTransOk false.
            ToolStripStatusLabel1.Text = "ERROR: " & ex.Message
            lstPN2Info.Items.Add("送信エラー発生。" & Now)
            lstPN2Info.Items.Add(ex.Message)
            Me.Update()
            Ftp1.Abort()
            ftpstart = False
            ftpTransOk = False
        End Try

        ' A last close attempt, with Abort used as a fallback so the session is always released
        ' before the bar resets.
        If Ftp1.Connected = True Then
            Try
                Ftp1.Close()
            Catch ex2 As Exception
                Ftp1.Abort()
            End Try
        End If

        ToolStripProgressBar1.Value = 0

    End Sub
End Class
