' Runs the custom-album send as one long click handler on the main form, with two small handlers
' for photo-run registration and quantity checks. Button9_Click checks the user settings, then
' shows the alert, option and action dialogs, which report back through shared flags (UserCancel,
' nextAction). It copies the dropped folder into Work_temp_Folder and points gTarDir at that copy,
' so the report, photo-run files, ZIP and FTP steps all work on the copy. Button6_Click sets the
' shared canceled flag, which is checked after zipping. Every failure path resets the CSTM list
' boxes to their placeholder text and clears the temp folder's subfolders.
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each dialog step can stop the send. Once nextAction is set, the flow is: copy to temp, write
    ''' the print report, optionally check the source file and add photo-run files, ZIP, then FTP
    ''' send or keep the ZIP only.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Points the drive, directory and file list boxes at the typed path, so that
        ' CSTM_FileListBox1.Path can later be compared with the send folder.
        CSTM_DriveListBox1.Drive = CSTM_TextBox1.Text
        CSTM_DirListBox1.Path = CSTM_TextBox1.Text
        CSTM_FileListBox1.Path = CSTM_DirListBox1.Path


        ' Checks the user settings before any dialog is shown; if any of the three is empty,
        ' nothing is logged or changed.
        If gStName = "" Or gStCode = "" Or gemailAdress = "" Then
            MsgBox("ユーザー設定が完了していないため送信出来ません。", MsgBoxStyle.Information, "注意")
            Exit Sub
        End If


        If CSTM_Tb_albmNameComboBox.Text = "" Then
            MsgBox("先にアルバムの種類をお選び下さい。", MsgBoxStyle.Information, "注意")
            Exit Sub
        End If

        ' The folder name is appended to the order notes box and logged only when a source path
        ' has been entered.
        If Not Me.CSTM_TextBox1.Text = "" Then
            TextBox12.Text = TextBox12.Text & vbCrLf & "元フォルダ名:" & System.IO.Path.GetFileName(Me.CSTM_TextBox1.Text) & vbCrLf
            lstInfo.Items.Add("処理開始:" & "元フォルダ名:" & System.IO.Path.GetFileName(Me.CSTM_TextBox1.Text) & Now)
        End If

        Me.Refresh()

        Try
            ' The alert dialog is only shown when st_kind has two or more characters. Any
            ' exception from this block is swallowed and the flow continues.
            If st_kind.Length > 1 Then

                UserCancel = False

                Dim Form_Alert As New frmAlert
                Form_Alert.ShowDialog()
                ' The dialog may have changed the station code and name, so both are read back
                ' from their controls. That is why the settings are checked a second time below.
                gStCode = txtStCode.Text
                gStName = cmbStName.Text

                If UserCancel Then
                    Exit Sub
                End If

            End If
        Catch ex As Exception

        End Try



        If gStName = "" Or gStCode = "" Or gemailAdress = "" Then
            MsgBox("ユーザー設定に不具合が有ります。ご確認下さい。", MsgBoxStyle.Information, "注意")
            Exit Sub
        End If


        ' The bag counter is advanced before WrigtSetting runs and before the option dialog can
        ' cancel. A cancel after this point still leaves it advanced, and it later becomes the
        ' seven-digit part of the ZIP name.
        gFukuroNo += 1

        WrigtSetting()

        ' UserCancel is cleared before each dialog, so a cancel from the earlier alert cannot leak
        ' into the option step.
        UserCancel = False

        Dim Form_Option As New frmOption
        Form_Option.ShowDialog()

        If UserCancel Then
            Exit Sub
        End If

        ' nextAction is cleared so that the whole send is skipped unless FrmAction sets it;
        ' closing that dialog without a choice just returns.
        nextAction = ""


        Dim Form_Action As New FrmAction
        Form_Action.ShowDialog()


        ' The first placeholder line counts as "no files", as well as an empty list.
        If CSTM_ListBox1.Items.Count = 0 OrElse CSTM_ListBox1.Items(0) = "ここにフォルダを" Then
            MsgBox("送信するファイルがありません。オレンジ色のリストにフォルダをドラッグ＆ドロップして下さい。", MsgBoxStyle.Information, "注意")
            Exit Sub
        End If


        If Not nextAction = "" Then

            '' 送信するフォルダーの決定
            If nextAction = "保存" Then sendFolder = saveOnlySendFolder Else sendFolder = zipsavePath

            Dim sendFolderParent As String = ""


            Dim sendF_Len As Integer = 0
            sendF_Len = sendFolder.Length

            '' ZIPにするフォルダの確定処理

            Dim SorceF_Len As Integer = 0
            ' In ZIP-only mode the source length stays 0, and the substring step below is skipped
            ' in favour of "tmp".
            If Not zipOnly Then SorceF_Len = Me.CSTM_FileListBox1.Path.Length

            Try
                If Not zipOnly Then
                    ' Takes the source path minus its send-folder prefix. A root such as "D:\"
                    ' (length 3) already ends in a separator: for "D:\Photos\A" this gives
                    ' Substring(3, 8) = "Photos\A". For "C:\Send" (length 7) and "C:\Send\Album"
                    ' it skips the extra separator: Substring(8, 5) = "Album". A source shorter
                    ' than the prefix throws and falls back to "tmp".
                    If sendF_Len = 3 Then
                        sendFolderParent = Me.CSTM_FileListBox1.Path.Substring(sendF_Len, SorceF_Len - sendF_Len)
                    Else
                        sendFolderParent = Me.CSTM_FileListBox1.Path.Substring(sendF_Len + 1, SorceF_Len - (sendF_Len + 1))
                    End If
                Else
                    sendFolderParent = "tmp"
                End If
            Catch ex As Exception
                sendFolderParent = "tmp"
            End Try

            ' SendWork stays True until one of the exit paths below sets it back to False.
            SendWork = True

            Dim Source_tmp As String = ""

            Try
                ToolStripStatusLabel1.Text = "データの保護のためテンポラリーフォルダーにコピーします。"
                Source_tmp = System.IO.Path.GetFileName(gTarDir)
                ' ''''''コピー
                My.Computer.FileSystem.CopyDirectory(gTarDir, Work_temp_Folder & "\" & Source_tmp, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)

            Catch ex As Exception

                SendWork = False

                MessageBox.Show("コピーがキャンセルされました。再度ファイルの登録からお願いいたします。")
                ToolStripStatusLabel1.Text = ""


                Call enable_controll()


                ' The placeholder text depends on the source mode: a drag-and-drop prompt only
                ' when neither delga_send nor FF_send is set, otherwise a prompt to pick from the
                ' project list.
                If delga_send = False And FF_send = False Then


                    CSTM_ListBox1.Items.Clear()
                    CSTM_ListBox2.Items.Clear()

                    CSTM_ListBox1.Items.Add("ここにフォルダを")
                    CSTM_ListBox1.Items.Add("ドラッグ&ドロップ")
                    CSTM_ListBox1.Items.Add("してください。")
                Else

                    CSTM_ListBox1.Items.Clear()
                    CSTM_ListBox2.Items.Clear()

                    CSTM_ListBox1.Items.Add("プロジェクトリストから")
                    CSTM_ListBox1.Items.Add("送信するプロジェクトを")
                    CSTM_ListBox1.Items.Add("選択してください。")
                End If

                ' Deletes every top-level subfolder of the temp area, including any partial copy
                ' left by the cancelled copy. Loose files there are left alone.
                Dim dfolders As String() = System.IO.Directory.GetDirectories(Work_temp_Folder, "*", SearchOption.TopDirectoryOnly)

                If dfolders.Length > 0 Then

                    Dim fStr As String = ""
                    For fStr_loop As Integer = 0 To dfolders.Length - 1
                        fStr = dfolders(fStr_loop)
                        Call DeleteDirectory(fStr)
                    Next

                End If

                TextBox12.Text = "上記以外のご注文についてはコチラにご記入下さい" & vbCrLf & "（例）" & vbCrLf & "サイズの違う2冊目以上のご注文の場合" & vbCrLf & "プレート彫刻の名前、日付など"
                Me.Refresh()

                Exit Sub

            End Try

            ToolStripStatusLabel1.Text = ""

            ' From here on gTarDir names the temp copy, not the user's folder, so later edits and
            ' the DVD-case deletion touch only the copy.
            gTarDir = Work_temp_Folder & "\" & Source_tmp

            ' The progress window is modeless and owned by this form. Each exit path below
            ' disposes it before showing a message box.
            f_WorkInstance = New FrmWork()
            f_WorkInstance.StartPosition = FormStartPosition.CenterParent
            f_WorkInstance.Show(CType(Me, IWin32Window))
            f_WorkInstance.Label1Text = "テンポラリーフォルダーにコピー完了。"
            f_WorkInstance.Activate()


            ' reportErr is cleared so that only a failure raised during make_printreport_CSTM
            ' sends the flow to the error branch at the end.
            reportErr = False
            make_printreport_CSTM()


            Call chackRightChar(gTarDir)


            ''印刷用       
            '既存フアイル削除
            textFile = ""
            ' Any old report file is removed before the report is written.
            textFile = DName & "PrintReport.txt"
            If File.Exists(textFile) Then
                File.Delete(textFile)
            End If


            ''印刷用       
            '既存フアイル削除
            textFile = DName & "PrintReport.txt"
            If File.Exists(textFile) Then
                File.Delete(textFile)
            End If


            If reportErr = False Then

                ''作成

                Dim sWriteSjift As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)

                ' Append is False, so printL replaces the file's contents.
                Dim streamrpt As New StreamWriter(textFile, False, sWriteSjift)
                streamrpt.Write(printL)
                streamrpt.Close()


                ' For project-list sends, the file named in the first CSTM_ListBox2 item must
                ' exist somewhere in the copied tree. Only file names are compared, so a file of
                ' that name in any subfolder counts as a match.
                If delga_send = True Then

                    If CSTM_ListBox2.Items.Count <> 0 Then

                        Dim chkLine As String = ""
                        Dim lineCode As String = ""


                        Dim orderFlag As Boolean = False


                        'ファイルソースの確認

                        lineCode = CSTM_ListBox2.Items(0)

                        Try

                            ' If the copy holds no files or the search throws, the check is
                            ' skipped and the send goes on.
                            Dim dfiles As String() = System.IO.Directory.GetFiles(gTarDir, "*", SearchOption.AllDirectories)


                            If dfiles.Length > 0 Then

                                For fStr_loop As Integer = 0 To dfiles.Length - 1
                                    chkLine = dfiles(fStr_loop)

                                    If Path.GetFileName(chkLine) = Path.GetFileName(lineCode) Then
                                        orderFlag = True
                                        Exit For
                                    End If

                                Next


                                ' No match among the copied files aborts the send. The temp copy
                                ' and the lists are left as they are.
                                If Not orderFlag Then

                                    f_WorkInstance.Dispose()

                                    SendWork = False


                                    MsgBox("送信ファイルが異常です。再度ファイルの登録からお願いいたします。", MsgBoxStyle.Information, "エラー")
                                    Exit Sub
                                End If

                            End If

                        Catch ex As Exception

                        End Try
                    End If

                End If


                ''photoRun
                If sendPhotoRun = True AndAlso (System.IO.File.Exists(PR_Move) And System.IO.File.Exists(PR_Photo)) Then
                    'MOVEファイルコピー
                    f_WorkInstance.Label1Text = "フォトランのデータをコピーしてます。"
                    f_WorkInstance.Activate()

                    ' The photo-run files go into a "photorun" subfolder of the copy, so they end
                    ' up inside the same ZIP.
                    If Not System.IO.Directory.Exists(gTarDir & "\photorun") Then
                        System.IO.Directory.CreateDirectory(gTarDir & "\photorun")
                    End If

                    Dim mvName As String = ""
                    mvName = System.IO.Path.GetFileName(PR_Move)
                    ' The MOV_ and PIC_ prefixes keep the two copies apart even if both sources
                    ' have the same file name. Overwrite is True, so a second run replaces them.
                    mvName = "MOV_" & mvName

                    System.IO.File.Copy(PR_Move, gTarDir & "\photorun\" & mvName, True)

                    mvName = System.IO.Path.GetFileName(PR_Photo)
                    mvName = "PIC_" & mvName

                    System.IO.File.Copy(PR_Photo, gTarDir & "\photorun\" & mvName, True)


                End If


                Call not_enable_conyroll()


                ' canceled is cleared just before zipping, so only a Button6 press from here on
                ' stops this send.
                canceled = False

                ToolStripStatusLabel1.Text = "ZIP圧縮を行っています。"
                f_WorkInstance.Label1Text = "ZIP圧縮を行っています。"
                f_WorkInstance.Activate()

                'cancel対策
                Me.Update()
                StatusStrip1.Focus()

                ' Builds the ZIP base name as station code, MAC address and padded bag number. For
                ' example, code "123", MAC "AA", bag 42 gives "123_AA_0000042".
                Dim fuku As String = Format(gFukuroNo, "0000000")
                sendZipFname = gStCode & "_" & gMacAdress & "_" & fuku


                ''フオルダ名文字は？

                Call chackRightChar(sendFolder)


                ' zipErr is cleared before zip_make2, so that only an error raised by this call
                ' takes the branch below.
                zipErr = False
                Call zip_make2(DName & sendZipFname, gTarDir)


                If zipErr Then

                    f_WorkInstance.Dispose()
                    SendWork = False
                    MsgBox("ZIPファイル生成中にエラーが発生しました。再度ファイルの登録からお願いいたします。", MsgBoxStyle.Information, "エラー")
                    ToolStripStatusLabel1.Text = ""
                    Call enable_controll()

                    ' The ZIP-error reset picks its placeholder by delga_send alone, unlike the
                    ' copy-failure reset, which also checks FF_send.
                    If delga_send = False Then
                        CSTM_ListBox1.Items.Clear()
                        CSTM_ListBox2.Items.Clear()
                        CSTM_ListBox1.Items.Add("ここにフォルダを")
                        CSTM_ListBox1.Items.Add("ドラッグ&ドロップ")
                        CSTM_ListBox1.Items.Add("してください。")
                    Else
                        CSTM_ListBox1.Items.Clear()
                        CSTM_ListBox2.Items.Clear()
                        CSTM_ListBox1.Items.Add("プロジェクトリストから")
                        CSTM_ListBox1.Items.Add("送信するプロジェクトを")
                        CSTM_ListBox1.Items.Add("選択してください。")
                    End If

                    Dim folders As String() = System.IO.Directory.GetDirectories(Work_temp_Folder, "*", SearchOption.TopDirectoryOnly)

                    If folders.Length > 0 Then

                        Dim fStr As String = ""
                        For fStr_loop As Integer = 0 To folders.Length - 1
                            fStr = folders(fStr_loop)
                            Call DeleteDirectory(fStr)
                        Next

                    End If

                    CSTM_ComboBox4.Text = "0"
                    CSTM_ComboBox5.Text = "0"

                    TextBox12.Text = "上記以外のご注文についてはコチラにご記入下さい" & vbCrLf & "（例）" & vbCrLf & "サイズの違う2冊目以上のご注文の場合"
                    Me.Refresh()


                    Exit Sub

                End If


                ' A cancel deletes both the ZIP at zipPath and the report file. Each delete logs
                ' its own failure and does not stop the cleanup.
                If canceled Then
                    canceled = False

                    Try
                        File.Delete(zipPath)
                    Catch ex As Exception
                        lstInfo.Items.Add(ex.Message)
                    End Try

                    Try
                        File.Delete(textFile)
                    Catch ex As Exception
                        lstInfo.Items.Add(ex.Message)
                    End Try

                    ToolStripStatusLabel1.Text = ""
                    canceled = False
                    f_WorkInstance.Dispose()
                    SendWork = False
                    MsgBox("ZIPファイル生成がキャンセルされました。", MsgBoxStyle.Information, "お知らせ")
                    lstInfo.Items.Add("ZIPファイル生成がキャンセルされました。" & Now)

                    Call enable_controll()

                    If delga_send = False Then
                        CSTM_ListBox1.Items.Clear()
                        CSTM_ListBox2.Items.Clear()

                        CSTM_ListBox1.Items.Add("ここにフォルダを")
                        CSTM_ListBox1.Items.Add("ドラッグ&ドロップ")
                        CSTM_ListBox1.Items.Add("してください。")
                    Else
                        CSTM_ListBox1.Items.Clear()
                        CSTM_ListBox2.Items.Clear()

                        CSTM_ListBox1.Items.Add("プロジェクトリストから")
                        CSTM_ListBox1.Items.Add("送信するプロジェクトを")
                        CSTM_ListBox1.Items.Add("選択してください。")
                    End If

                    CSTM_ComboBox4.Text = "0"
                    CSTM_ComboBox5.Text = "0"
                    CSTM_ComboBox18.Text = "0"
                    CSTM_ComboBox19.Text = "0"

                    TextBox12.Text = "上記以外のご注文についてはコチラにご記入下さい" & vbCrLf & "（例）" & vbCrLf & "サイズの違う2冊目以上のご注文の場合"
                    Me.Refresh()


                    Exit Sub

                End If

                ' ftpTransOk starts as True, so a ZIP-only run, which skips FTP_send, is still
                ' treated as a success at the completion check further down.
                ftpTransOk = True
                exceptionErr = False

                If zipOnly = False Then


                    f_WorkInstance.Label1Text = "FTP送信を行っています。"
                    f_WorkInstance.Activate()

                    '・オリジナルの名前を退避しておく
                    '・zip.path直下のファイルも全てzipにが名前と一致すれば消す
                    OrgZipName = Path.GetFileName(zipPath)

                    Call FTP_send(zipPath)
                    f_WorkInstance.Dispose()

                    SendWork = False

                    If ftpTransOk Then

                        Try
                            Try
                                ' If the ZIP is not at zipPath, every .zip in the same folder
                                ' whose path contains the original name is deleted, and zipPath is
                                ' left pointing at the last one deleted.
                                If System.IO.File.Exists(zipPath) Then
                                    System.IO.File.Delete(zipPath)
                                Else
                                    Dim zpath As String = System.IO.Path.GetDirectoryName(zipPath)


                                    Dim folders2 As String() = System.IO.Directory.GetFiles(zpath, "*.zip", SearchOption.TopDirectoryOnly)

                                    If folders2.Length > 0 Then

                                        Dim fStr As String
                                        For fStr_loop As Integer = 0 To folders2.Length - 1
                                            fStr = folders2(fStr_loop)
                                            If fStr.Contains(OrgZipName) = True Then
                                                zipPath = fStr
                                                System.IO.File.Delete(zipPath)
                                            End If
                                        Next

                                    End If

                                End If

                            Catch ex As Exception
                                lstInfo.Items.Add(ex.Message)
                                MessageBox.Show("送信ZIPファイルの削除に失敗しました。ご確認下さい。" & vbCrLf & "ファイル名 : " & zipPath)
                            End Try

                            ' After a successful send the report and all temp subfolders are
                            ' removed. Any failure in this cleanup is ignored.
                            File.Delete(textFile)

                            Dim folders As String() = System.IO.Directory.GetDirectories(Work_temp_Folder, "*", SearchOption.TopDirectoryOnly)

                            If folders.Length > 0 Then

                                Dim fStr As String = ""
                                For fStr_loop As Integer = 0 To folders.Length - 1
                                    fStr = folders(fStr_loop)
                                    Call DeleteDirectory(fStr)
                                Next

                            End If

                        Catch ex As Exception

                        End Try

                        If zipOnly = False Then
                            MsgBox("当社からの受注メールがお客様に届くまでは受注は完了していません。" & vbCr & "もし受注メールが届かないようでしたらお問い合わせ下さい。" & vbCr & "サンプル写真店本社:TEL:000-0000-0000(代)" & vbCr & "サンプル写真店東店:TEL::000-0000-0001(代)", MsgBoxStyle.Information, "お知らせ")
                        Else
                            MsgBox("ZIPファイルとして保存完了。", MsgBoxStyle.Information, "お知らせ")

                        End If
                    Else
                        'リストクリアも必要
                        If delga_send = False Then
                            CSTM_ListBox1.Items.Clear()
                            CSTM_ListBox2.Items.Clear()

                            CSTM_ListBox1.Items.Add("ここにフォルダを")
                            CSTM_ListBox1.Items.Add("ドラッグ&ドロップ")
                            CSTM_ListBox1.Items.Add("してください。")
                        Else
                            CSTM_ListBox1.Items.Clear()
                            CSTM_ListBox2.Items.Clear()

                            CSTM_ListBox1.Items.Add("プロジェクトリストから")
                            CSTM_ListBox1.Items.Add("送信するプロジェクトを")
                            CSTM_ListBox1.Items.Add("選択してください。")
                        End If

                        Try
                            File.Delete(zipPath)
                        Catch ex As Exception
                            lstInfo.Items.Add(ex.Message)
                        End Try

                    End If
                Else
                    ' In ZIP-only mode the ZIP is kept, and only the report and the temp
                    ' subfolders are removed.
                    f_WorkInstance.Dispose()
                    SendWork = False

                    Try
                        File.Delete(textFile)

                        Dim folders As String() = System.IO.Directory.GetDirectories(Work_temp_Folder, "*", SearchOption.TopDirectoryOnly)

                        If folders.Length > 0 Then

                            Dim fStr As String = ""
                            For fStr_loop As Integer = 0 To folders.Length - 1
                                fStr = folders(fStr_loop)
                                Call DeleteDirectory(fStr)
                            Next

                        End If

                    Catch ex As Exception

                    End Try

                End If
            Else
                f_WorkInstance.Dispose()
                SendWork = False

                ' A report failure clears the lists of the other order tabs as well, removes the
                ' first ctrCnt dynamic panels from pnlPrntBody, deletes the ZIP and empties the
                ' temp area, then returns.
                If reportErr Then


                    MessageBox.Show("オーダ用のファイルの作成に失敗しました。再度ファイルの登録をお願いいたします。", "エラー", MessageBoxButtons.OK)

                    Call enable_controll()

                    lstpic.Items.Clear()
                    lstpic.Items.Add("ご注文いただくフォルダを、ここにドラッグ＆ドロップしてください")

                    lstPrntMain.Items.Clear()
                    lstPrntMain.Visible = True
                    lstPN2_2.Items.Clear()
                    lstPN2_6.Items.Clear()

                    lstEtcMain.Items.Clear()
                    lst_Sclool.Items.Clear()
                    CSTM_ListBox1.Items.Clear()
                    CSTM_ListBox2.Items.Clear()

                    Call enable_controll()

                    Try
                        File.Delete(zipPath)
                    Catch ex As Exception
                        lstInfo.Items.Add(ex.Message)
                    End Try


                    If ctrCnt <> 0 Then
                        Dim Ii As Integer = 0
                        For Ii = 0 To ctrCnt - 1
                            pnlPrntBody.Controls.Remove(orderPanel(Ii))
                        Next Ii
                    End If

                    Dim folders As String() = System.IO.Directory.GetDirectories(Work_temp_Folder, "*", SearchOption.TopDirectoryOnly)

                    If folders.Length > 0 Then

                        Dim fStr As String = ""
                        For fStr_loop As Integer = 0 To folders.Length - 1
                            fStr = folders(fStr_loop)
                            Call DeleteDirectory(fStr)
                        Next

                    End If

                    Exit Sub

                End If


            End If

            Call enable_controll()

            ' For the DVD case album the temp copy named by gTarDir is removed outright, since
            ' gTarDir no longer names the user's folder.
            If CSTM_Tb_albmNameComboBox.Text = "ＤＶＤケース" Then


                If Directory.Exists(gTarDir) Then

                    ' Directory.Delete with the recursive flag removes the folder together with
                    ' everything in it.
                    Directory.Delete(gTarDir, True)

                End If


            End If

            If CSTM_ListBox1.Items.Count <> 0 Then

                CSTM_ListBox1.Items.Clear()
                CSTM_ListBox2.Items.Clear()
            End If


            If ftpTransOk = True Then
                ToolStripStatusLabel1.Text = "処理完了。"
                ' The PhotoRun application belongs to this order only, as after a print send.
                sendPhotoRun = False
                PR_Move = ""
                PR_Photo = ""
                CSTM_PHOTRUN.Text = "フォトランのお申し込み"
                Button7.Text = "フォトランのお申し込み"

            ElseIf FtpCnectErr Then
                MsgBox("FTPの接続に失敗しました。再度ファイルの登録からお願いいたします。", MsgBoxStyle.Information, "注意")
                Try
                    File.Delete(zipPath)
                Catch ex As Exception
                    lstInfo.Items.Add(ex.Message)
                End Try

                Exit Sub
            End If


            ' backup_log runs after a successful send and after a failed transfer that was not a
            ' connection error.
            Call backup_log()


            ' The default button is "No". Choosing it closes the form, but the resets below still
            ' run during this call.
            Dim ret As DialogResult = MessageBox.Show("続けて作業されますか？" & vbCr & vbLf & "「いいえ」を押すと終了します", "処理完了", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            '何が選択されたか調べる 
            If ret = DialogResult.No Then

                '「いいえ」が選択された時 終了
                Me.Close()
            End If

            If delga_send = False Then

                CSTM_ListBox1.Items.Clear()
                CSTM_ListBox2.Items.Clear()

                CSTM_ListBox1.Items.Add("ここにフォルダを")
                CSTM_ListBox1.Items.Add("ドラッグ&ドロップ")
                CSTM_ListBox1.Items.Add("してください。")

            Else
                CSTM_ListBox1.Items.Clear()
                CSTM_ListBox2.Items.Clear()

                CSTM_ListBox1.Items.Add("プロジェクトリストから")
                CSTM_ListBox1.Items.Add("送信するプロジェクトを")
                CSTM_ListBox1.Items.Add("選択してください。")
            End If




            '備考
            TextBox12.Text = ""

            'Light.UP
            CSTM_ComboBox4.Text = "0"
            ' The count boxes are set to "0", disabled and unchecked, so the next order starts
            ' with no light-up or light-down extras.
            CSTM_ComboBox18.Text = "0"
            CSTM_ComboBox18.Enabled = False
            CSTM_CheckBox12.Checked = False

            'ライトDOWN
            CSTM_ComboBox5.Text = "0"
            CSTM_ComboBox19.Text = "0"
            CSTM_ComboBox19.Enabled = False
            CSTM_CheckBox13.Checked = False


            'オペレーション
            CSTM_CheckBox19.Checked = False

            TextBox12.Text = "上記以外のご注文についてはコチラにご記入下さい" & vbCrLf & "（例）" & vbCrLf & "サイズの違う2冊目以上のご注文の場合"


            Dim zzTmp As String = ""

            ' Clearing gTarDir and the path box means the next send needs a new folder.
            gTarDir = ""
            CSTM_TextBox1.Text = ""

            Me.Refresh()

        End If

    End Sub

    ''' <summary>
    ''' Only sets the flag. The send handler reads it once, after zip_make2 returns.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        canceled = True
    End Sub

    ''' <summary>
    ''' The alert is shown first, then the photo-run dialog; both are modal and run in that order.
    ''' </summary>
    Private Sub CSTM_PHOTRUN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_PHOTRUN.Click

        Dim frmPRalert As New frmPRalert
        frmPRalert.ShowDialog()

        Dim frmPhotoRun As New frmPhotoRun
        frmPhotoRun.ShowDialog()

        ' The label of both photo-run buttons follows sendPhotoRun as it stands after the dialog,
        ' so the two stay in sync.
        If sendPhotoRun = True Then

            CSTM_PHOTRUN.Text = "フォトランファイル登録済み"
            Button7.Text = "フォトランファイル登録済み"

        Else

            CSTM_PHOTRUN.Text = "フォトランのお申し込み"
            Button7.Text = "フォトランのお申し込み"

        End If


    End Sub



    ''' <summary>
    ''' Keeps the print quantity a whole number of at least 1 when it is not negative.
    ''' </summary>
    Private Sub cmbPrntQuantity_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPrntQuantity.TextChanged
        Dim HelusFula As Boolean = True

        Dim Suryou As Integer

        Try
            ' Text that does not parse, including empty text, shows a message and is reset to "1".
            ' The reset fires this handler again, and that pass sees a valid "1".
            Suryou = Integer.Parse(cmbPrntQuantity.Text)
        Catch ex As Exception
            HelusFula = False
        End Try

        If HelusFula = False Then
            MessageBox.Show("入力内容に不備があります。" & vbCrLf & "再度ご入力お願いいたします。")
            cmbPrntQuantity.Text = "1"
            Exit Sub
        End If

        ' "0" is replaced with "1" without a message. A negative value such as "-3" parses and is
        ' left as typed.
        If Suryou = 0 Then
            cmbPrntQuantity.Text = "1"
        End If

    End Sub



    ''' <summary>
    ''' Applies the same whole-number rule to the school quantity box.
    ''' </summary>
    Private Sub cmbSchool_Qntity_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSchool_Qntity.TextChanged

        Dim HelusFula As Boolean = True


        Dim Suryou As Integer

        Try
            ' Empty or non-numeric text is reset to "1" after a message. "0" is reset without one,
            ' and negative values are kept.
            Suryou = Integer.Parse(cmbSchool_Qntity.Text)
        Catch ex As Exception
            HelusFula = False
        End Try

        If HelusFula = False Then
            MessageBox.Show("入力内容に不備があります。" & vbCrLf & "再度ご入力お願いいたします。")
            cmbSchool_Qntity.Text = "1"
            Exit Sub
        End If

        If Suryou = 0 Then
            cmbSchool_Qntity.Text = "1"
        End If

    End Sub


End Class
