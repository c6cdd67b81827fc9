' Handles the school-print send button: it validates the order and the user settings, lets the
' user choose options and an action in modal dialogs, then builds an order folder holding a
' Shift_JIS print report, the copied images, optional PhotoRun files and a checksum list. It
' compares the folder's file count with the checksum list, zips the folder, then reopens the
' archive to count its entries and look for the print report, and posts an NG or ZIP status string
' through Post_data. Unless zipOnly is set, it then sends the archive with FTP_send and deletes
' the local files. State is shared through module-level fields such as sendFolder, DName,
' sendZipFname, zipPath, textFile and the flags reportErr, zipErr, canceled, UserCancel and
' ftpTransOk; other routines set these, and this handler reads each one right after the call that
' sets it. Most failure paths dispose the progress window, clear SendWork, re-enable the controls
' and clear the order lists before returning.
Imports Dart.PowerTCP.Ftp
Imports System.IO
Imports System.Xml
Imports System.Text
Imports System.ComponentModel
Imports Leadtools.Codecs
Imports Leadtools
Imports Leadtools.WinForms
Imports ICSharpCode
Imports ICSharpCode.SharpZipLib
Imports Microsoft.Win32
Imports System.Web

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub btn_school_Send_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_school_Send.Click
        ' The selected tab's caption becomes both tar_App and gORDER_TYPE, so the order type
        ' written later follows whichever tab is active when the button is pressed.
        SendWork = False : tar_App = TabControl1.SelectedTab.Text : gORDER_TYPE = tar_App

        ' A barcode is required only when the inner panel is visible and gUseOffice is set; in
        ' every other mode an empty barcode is accepted.
        If pnl_inner.Visible = True And gUseOffice = True Then
            If txtBarcode.Text = "" Then
                MessageBox.Show("バーコードを入力して下さい。")
                txtBarcode.Focus()
                Exit Sub
            End If
        End If

        ' Store name, store code and e-mail address must all be non-empty before anything is
        ' built; any one empty value stops the send.
        If gStName = "" Or gStCode = "" Or gemailAdress = "" Then
            MsgBox("ユーザー設定が完了していないため送信出来ません。", 64 + 0, "注意")
            Exit Sub
        End If

        Dim i As Integer = 0

        Dim cancel As Boolean = False

        Try
            ' If orderPanel has never been assigned, reading its Length throws, and the Catch
            ' below turns that into the "files may not be registered" message instead of a crash.
            If orderPanel.Length <> 0 And cmbSchool_ctgry.Text <> "カテゴリーをお選びください" Then

                Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                ' The loop does not stop at the first bad panel, so every panel without a size
                ' code is coloured red at once and the user can see all of them.
                For i = 0 To orderPanel.Length - 1
                    If orderPanel(i).purint_list.tar_sizeCode = "" Then
                        cancel = True
                        orderPanel(i).Panel3.BackColor = Color.Red
                    End If
                Next

                Cursor.Current = System.Windows.Forms.Cursors.Default
                If cancel = True Then
                    MsgBox("発注内容が決まってない画像があります。ご確認ください。", 64 + 0, "注意")
                    Exit Sub
                End If
            Else
                MsgBox("発注内容をご確認下さい。", 64 + 0, "注意")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("ファイルが登録されていない可能性が有ります。ご確認下さい。", 64 + 0, "注意")
            Exit Sub
        End Try

        Try
            ' With more than one entry in st_kind, frmAlert lets the user choose; the store code
            ' and name are then re-read from txtStCode and cmbStName, which is why the settings
            ' are checked again afterwards. Errors here are swallowed, for example when st_kind
            ' itself is Nothing.
            If st_kind.Length > 1 Then
                UserCancel = False
                Dim faler As New frmAlert
                faler.ShowDialog()
                gStCode = txtStCode.Text
                gStName = cmbStName.Text
                If UserCancel = True Then
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try

        If gStName = "" Or gStCode = "" Or gemailAdress = "" Then
            MsgBox("ユーザー設定に不具合が有ります。ご確認下さい。", 64 + 0, "注意")
            Exit Sub
        End If

        ' The bag number is advanced and saved through WrigtSetting before the option and action
        ' dialogs, so it still moves on even if the user cancels in one of them.
        gFukuroNo = gFukuroNo + 1
        WrigtSetting()

        ftpstart = False

        ' UserCancel is cleared first so that a value left over from an earlier dialog cannot be
        ' mistaken for a cancel in frmOption.
        UserCancel = False
        Dim fopt As New frmOption
        fopt.ShowDialog()

        If UserCancel = True Then
            Exit Sub
        End If

        ' FrmAction fills nextAction; an empty value means no action was chosen and the rest of
        ' the handler is skipped. The value "保存" selects the save-only folder.
        nextAction = ""
        Dim fac As New FrmAction
        fac.ShowDialog()
        If nextAction <> "" Then
            ' When initializeList is False the work always happens in a "\temp" subfolder that is
            ' deleted and recreated empty. When it is True and saving, sendFolder is
            ' saveOnlySendFolder itself and is not cleared.
            If initializeList = False Then

                If nextAction = "保存" Then
                    sendFolder = saveOnlySendFolder & "\temp"
                Else
                    sendFolder = Work_temp_Folder & "\temp"
                End If

                If IO.Directory.Exists(sendFolder) = False Then
                    IO.Directory.CreateDirectory(sendFolder)
                Else
                    DeleteDirectory(sendFolder)
                    IO.Directory.CreateDirectory(sendFolder)
                End If
            Else

                If nextAction = "保存" Then
                    sendFolder = saveOnlySendFolder

                Else
                    sendFolder = Work_temp_Folder & "\temp"
                    If IO.Directory.Exists(sendFolder) = False Then
                        IO.Directory.CreateDirectory(sendFolder)
                    Else
                        DeleteDirectory(sendFolder)
                        IO.Directory.CreateDirectory(sendFolder)
                    End If
                End If

            End If
            ' The report error flag is reset just before make_printreport_print, so the check that
            ' follows reflects only this call.
            Global_Module.reportErr = False

            make_printreport_print()

            If reportErr = False Then
                If initializeList = False Then
                    ' The report file name depends on the mode: inside_PrintReport.txt under DName
                    ' when the inner panel is visible and gUseOffice is set, otherwise
                    ' PrintReport.txt. Both initializeList branches pick it the same way.
                    chackRightChar(sendFolder)
                    Global_Module.textFile = ""
                    If pnl_inner.Visible = True And gUseOffice = True Then
                        Global_Module.textFile = Global_Module.DName & "inside_PrintReport.txt"
                    Else
                        Global_Module.textFile = Global_Module.DName & "PrintReport.txt"
                    End If

                Else
                    chackRightChar(sendFolder)
                    Global_Module.textFile = ""
                    If pnl_inner.Visible = True And gUseOffice = True Then
                        Global_Module.textFile = Global_Module.DName & "inside_PrintReport.txt"
                    Else
                        Global_Module.textFile = Global_Module.DName & "PrintReport.txt"
                    End If
                End If

                ' Both possible report files are removed before the new one is written, so only
                ' the report for the current mode remains in DName.
                If IO.File.Exists(Global_Module.DName & "inside_PrintReport.txt") Then
                    IO.File.Delete(Global_Module.DName & "inside_PrintReport.txt")
                End If

                If IO.File.Exists(Global_Module.DName & "PrintReport.txt") Then
                    IO.File.Delete(Global_Module.DName & "PrintReport.txt")
                End If

                If Global_Module.reportErr = False Then

                    ' Code page 932 is Shift_JIS, and passing False to StreamWriter overwrites any
                    ' existing file. The content is whatever the shared printL string holds at
                    ' this point.
                    Dim sjisEnc6 As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
                    Dim sw6 As New StreamWriter(Global_Module.textFile, False, sjisEnc6)

                    sw6.Write(printL)

                    '閉じる
                    sw6.Close()
                End If

            Else
                If reportErr = True Then
                    MessageBox.Show("オーダ用のファイルの作成に失敗しました。再度ファイルの登録をお願いいたします。", _
                                    "エラー", MessageBoxButtons.OK)

                    ' Failure reset: the lists are cleared and each of the first ctrCnt order
                    ' panels is detached from pnlSchool_Body. A non-zero ctrCnt counts as True in
                    ' the If.
                    enable_controll()
                    lstpic.Items.Clear()
                    lstpic.Items.Add("ご注文いただくフォルダを、ここにドラッグ＆ドロップしてください")
                    lst_Sclool.Items.Clear() : lst_Sclool.Visible = True
                    lstPN2_2.Items.Clear()
                    lstPN2_6.Items.Clear()
                    ListBox1.Items.Clear() : ListBox2.Items.Clear()

                    ToolStripStatusLabel1.Text = ""
                    lstEtcMain.Items.Clear()
                    txtBarcode.Text = ""
                    PCLnumber = ""

                    enable_controll()
                    If ctrCnt Then
                        Dim n As Integer = 0
                        For n = 0 To ctrCnt - 1

                            pnlSchool_Body.Controls.Remove(orderPanel(n))

                        Next
                    End If

                    Exit Sub
                Else
                    reportErr = False
                    Exit Sub
                End If

            End If

            ' From here the progress window is shown modelessly with this form as owner, and
            ' SendWork stays True until a path below disposes the window.
            not_enable_conyroll()

            f_WorkInstance = New FrmWork()
            f_WorkInstance.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            f_WorkInstance.Show(Me)
            SendWork = True

            ToolStripStatusLabel1.Text = "複数場所にファイルが有るためコピーを行っています。"
            f_WorkInstance.Label1Text = "テンポラリーフォルダーにコピーしてます。"
            Dim lstPN2_6str As String = ""
            Dim fileNme As String = ""
            Dim fileNmStr As String = ""
            Dim chSumstr As String = ""

            Dim j As Integer = 0

            ' Each registered file is copied flat into sendFolder under its bare file name,
            ' overwriting any existing file. Hidden files and any path containing "printreport" in
            ' any letter case are skipped, because the report was already written separately.
            For j = 0 To lstPN2_2.Items.Count - 1

                lstPN2_6str = lstPN2_2.Items(j)
                fileNme = Path.GetFileName(lstPN2_6str)
                If (File.GetAttributes(lstPN2_6str) And _
                    FileAttributes.Hidden) = 0 Then
                    If lstPN2_6str.ToLower.Contains("printreport") = False Then
                        Try
                            File.Copy(lstPN2_6str, sendFolder & "\" & fileNme, True)
                            ' Only a successful copy adds a line. A failed copy is reported and
                            ' the send stops.
                            chSumstr = chSumstr & fileNme & vbCrLf
                        Catch ex As Exception
                            f_WorkInstance.Dispose()
                            SendWork = False
                            MessageBox.Show(ex.Message)
                            enable_controll()
                            Exit Sub
                        End Try
                    End If
                End If

            Next

            ' OrderImage is reduced to distinct entries and compared with the number of registered
            ' files; for example, OrderImage {a, b, a} gives 2, so three files in lstPN2_2 would
            ' abort the send.
            If OrderImage.Length > 0 Then
                Dim B As String() = System.Linq.Enumerable.ToArray(System.Linq.Enumerable.Distinct(OrderImage))
                If lstPN2_2.Items.Count <> B.Length Then
                    MessageBox.Show("ご注文として登録されたファイルが見つかりませんでした。" & vbCr & "お手数をおかけいたしますがもう一度商品の登録からお願いいたします。" & vbCr & "この症状が多発する場合は弊社営業担当または技術担当まで" & vbCr & "ご連絡をお願いいたします。", "処理に失敗しました。", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)

                    f_WorkInstance.Dispose()
                    SendWork = False
                    enable_controll()
                    lstpic.Items.Clear()
                    lstpic.Items.Add("ご注文いただくフォルダを、ここにドラッグ＆ドロップしてください")
                    lstPrntMain.Items.Clear() : lstPrntMain.Visible = True
                    lstPN2_2.Items.Clear()
                    lstPN2_6.Items.Clear()
                    ListBox1.Items.Clear() : ListBox2.Items.Clear()

                    ToolStripStatusLabel1.Text = ""
                    lstEtcMain.Items.Clear()
                    lst_Sclool.Items.Clear()
                    txtBarcode.Text = ""
                    PCLnumber = ""
                    ResizeMemo = ""

                    Exit Sub

                End If
            End If
            ' The report and checksum names are added because both files will sit in the folder
            ' that is counted against this list; three copied images therefore give five lines.
            chSumstr = chSumstr & "PrintReport.txt" + vbCrLf
            chSumstr = chSumstr & "CheckSum.txt" + vbCrLf

            ' PhotoRun data is included only when both PR_Move and PR_Photo exist. They go into a
            ' "photorun" subfolder with MOV_ and PIC_ prefixes, and each adds one checksum line
            ' that holds its full source path.
            If sendPhotoRun = True Then
                If IO.File.Exists(PR_Move) = True And IO.File.Exists(PR_Photo) = True Then

                    f_WorkInstance.Label1Text = "フォトランのデータをコピーしてます。"

                    If IO.Directory.Exists(sendFolder & "\photorun") = False Then
                        IO.Directory.CreateDirectory(sendFolder & "\photorun")
                    End If

                    Dim filname As String = ""
                    filname = IO.Path.GetFileName(PR_Move)
                    filname = "MOV_" & filname
                    IO.File.Copy(PR_Move, sendFolder & "\photorun\" & filname, True)
                    chSumstr = chSumstr & "PhotoRunデータ : " & PR_Move & vbCrLf

                    filname = IO.Path.GetFileName(PR_Photo)
                    filname = "PIC_" & filname
                    IO.File.Copy(PR_Photo, sendFolder & "\photorun\" & filname, True)
                    chSumstr = chSumstr & "PhotoRunデータ : " & PR_Photo & vbCrLf

                End If
            End If

            ' Both initializeList branches set the same checksum path, DName plus CheckSum.txt.
            Dim chsumName As String = ""
            If initializeList = False Then
                chackRightChar(sendFolder)
                chsumName = ""
                chsumName = Global_Module.DName & "CheckSum.txt"

            Else
                chackRightChar(sendFolder)
                chsumName = ""
                chsumName = Global_Module.DName & "CheckSum.txt"
            End If

            Dim sjisEnc4 As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
            Dim sw4 As New StreamWriter(chsumName, False, sjisEnc4)

            sw4.Write(chSumstr)

            '閉じる
            sw4.Close()

            ' The checksum file is read back line by line, and the number of lines becomes the
            ' expected file count for both the folder check and the archive check below.
            Dim chSumData As New List(Of String)
            Dim i8 As Integer = 0
            Try
                Dim checksum As StreamReader = New StreamReader(chsumName, System.Text.Encoding.GetEncoding("shift_jis"))

                Do Until checksum.Peek() = -1

                    chSumData.Add(checksum.ReadLine())

                Loop
                checksum.Close()
                Dim tmCt7 As Integer = 0
                ' All files under DName are counted, subfolders included, so PhotoRun files count
                ' as well. Hidden and read-only files are logged and deleted instead of counted;
                ' if deleting fails even after the read-only bit is cleared, tmCt7 records the
                ' file.
                Dim fls2() As String = IO.Directory.GetFiles(DName, "*", SearchOption.AllDirectories)
                If fls2.Length > 0 Then
                    Dim tmFname As String = ""
                    Dim a8 As Integer = 0
                    For a8 = 0 To fls2.Length - 1
                        tmFname = fls2(a8)
                        Dim atr3 As New System.IO.FileInfo(tmFname)
                        If (atr3.Attributes And IO.FileAttributes.Hidden) = IO.FileAttributes.Hidden Then
                            lstInfo.Items.Add(tmFname & "隠しファイル属性があります")
                            Try
                                IO.File.Delete(tmFname)
                                Continue For
                            Catch ex As Exception
                                Try
                                    Dim attr4 As IO.FileAttributes
                                    attr4 = IO.File.GetAttributes(tmFname)
                                    IO.File.SetAttributes(tmFname, attr4 And (Not IO.FileAttributes.ReadOnly))
                                    IO.File.Delete(tmFname)

                                Catch ex2 As Exception
                                    tmCt7 = tmCt7 + 1
                                End Try
                            End Try

                        ElseIf (atr3.Attributes And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then
                            lstInfo.Items.Add(tmFname & "は読み取り専用属性があります")
                            Try
                                IO.File.Delete(tmFname)
                                Continue For
                            Catch ex As Exception
                                Try
                                    Dim attr4 As IO.FileAttributes
                                    attr4 = IO.File.GetAttributes(tmFname)
                                    IO.File.SetAttributes(tmFname, attr4 And (Not IO.FileAttributes.ReadOnly))
                                    IO.File.Delete(tmFname)

                                Catch ex2 As Exception
                                    tmCt7 = tmCt7 + 1
                                End Try
                            End Try

                        Else
                            ' Only files that are neither hidden nor read-only add to i8. A file
                            ' that is both hidden and read-only is handled by the hidden branch.
                            i8 = i8 + 1
                        End If
                        Continue For
                    Next
                End If

                If tmCt7 > 0 Then
                    ' The count of files that could not be deleted is subtracted from i8. For
                    ' example, six plain files with one undeletable hidden file gives 6 - 1 = 5.
                    i8 = i8 - tmCt7
                End If

                ' The adjusted file count must equal the number of checksum lines exactly;
                ' otherwise the order is abandoned and the lists are reset.
                If i8 <> chSumData.Count Then
                    MessageBox.Show("ご注文として登録されたファイルが見つかりませんでした。" + vbCr + "お手数をおかけいたしますがもう一度商品の登録からお願いいたします。" + vbCr + "この症状が多発する場合は弊社営業担当または技術担当まで" + vbCr + "ご連絡をお願いいたします。", _
                                    "処理に失敗しました。", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, _
                                    MessageBoxOptions.DefaultDesktopOnly)
                    f_WorkInstance.Dispose()
                    SendWork = False
                    enable_controll()
                    lstpic.Items.Clear()
                    lstpic.Items.Add("ご注文いただくフォルダを、ここにドラッグ＆ドロップしてください")
                    lstPrntMain.Items.Clear() : lstPrntMain.Visible = True
                    lstPN2_2.Items.Clear()
                    lstPN2_6.Items.Clear()
                    ListBox1.Items.Clear() : ListBox2.Items.Clear()

                    ToolStripStatusLabel1.Text = ""
                    lstEtcMain.Items.Clear()
                    lst_Sclool.Items.Clear()
                    txtBarcode.Text = ""
                    PCLnumber = ""
                    ResizeMemo = ""

                    Exit Sub
                End If

            Catch ex As Exception
                f_WorkInstance.Dispose()
                SendWork = False
                enable_controll()
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try

            ' canceled and zipErr are cleared before zip_make2 and read right after it, so only
            ' that call's outcome decides which path runs.
            canceled = False
            zipErr = False

            ToolStripStatusLabel1.Text = "ZIP圧縮を行っています。"
            f_WorkInstance.Label1Text = "ZIP圧縮を行っています。"

            ' The form is repainted before the zip starts so the new status text shows during the
            ' long operation.
            Me.Update()
            StatusStrip1.Focus()

            ' The bag number is padded to seven digits, so 42 becomes 0000042 and the archive base
            ' name is store code, MAC address and that number joined with underscores.
            Dim numF As String = Format(gFukuroNo, "0000000")

            sendZipFname = gStCode & "_" & gMacAdress & "_" & numF

            chackRightChar(sendFolder)

            zipErr = False
            ' Both branches zip sendFolder into DName plus sendZipFname. The save branch only
            ' normalises the parent folder path first, and the send branch normalises zipsavePath.
            If nextAction = "保存" Then
                Dim DirName As String = ""

                DirName = Path.GetDirectoryName(sendFolder)

                chackRightChar(DirName)

                zip_make2(DName & sendZipFname, sendFolder)

            Else
                Dim zipsavePathzip As String = ""
                zipsavePathzip = zipsavePath

                chackRightChar(zipsavePathzip)
                zip_make2(DName & Global_Module.sendZipFname, Global_Module.sendFolder)
            End If
            ' On a zip error the partial archive at DName plus sendZipFname plus ".zip" is
            ' deleted. The temporary folder is removed only when initializeList is False, because
            ' otherwise sendFolder may be the user's save folder.
            If zipErr = True Then

                f_WorkInstance.Dispose()
                SendWork = False
                MsgBox("ZIPファイル生成中にエラーが発生しました。再度ファイルの登録からお願いいたします。", 64 + 0, "エラー")
                ToolStripStatusLabel1.Text = ""

                Try
                    If IO.File.Exists(DName & sendZipFname & ".zip") = True Then
                        IO.File.Delete(DName & sendZipFname & ".zip")
                    End If
                Catch ex As Exception

                End Try

                enable_controll()
                lst_Sclool.Visible = True
                lst_Sclool.Items.Clear()
                lstPN2_2.Items.Clear()
                lstPN2_6.Items.Clear()
                ListBox1.Items.Clear() : ListBox2.Items.Clear()
                If ctrCnt Then
                    Dim n As Integer = 0
                    For n = 0 To ctrCnt - 1

                        pnlSchool_Body.Controls.Remove(orderPanel(n))

                    Next

                End If
                zipErr = False
                ToolStripStatusLabel1.Text = ""
                lstPN2Info.Items.Add("ZIPファイル生成中にエラーが発生しました。" & Now())
                Me.Refresh()
                If initializeList = False Then
                    DeleteDirectory(sendFolder)
                End If
                Exit Sub
            End If

            enable_controll()
            ' A user cancel during zipping deletes the archive and returns. The controls were
            ' already re-enabled just above.
            If canceled = True Then
                Try
                    If IO.File.Exists(DName & sendZipFname & ".zip") = True Then
                        IO.File.Delete(DName & sendZipFname & ".zip")
                    End If
                Catch ex As Exception
                End Try
                f_WorkInstance.Dispose()
                SendWork = False
                canceled = False
                ToolStripStatusLabel1.Text = ""
                MsgBox("ZIP作成がキャンセルされました。", 64 + 0, "お知らせ")
                lstPN2Info.Items.Add("ZIP作成がキャンセルされました。" & Now())
                Me.Refresh()
                Exit Sub
            End If
            ' The two streams are declared outside the Try so the Catch can close whichever of
            ' them was opened.
            Dim s As System.IO.FileStream = Nothing
            Dim z As ICSharpCode.SharpZipLib.Zip.ZipInputStream = Nothing
            Try

                f_WorkInstance.Label1Text = "ZIPファイルを検査しています。"
                ToolStripStatusLabel1.Text = "ZIPファイルを検査しています。"

                Me.Update()
                f_WorkInstance.Update()

                s = New System.IO.FileStream(DName & sendZipFname & ".zip", _
                    System.IO.FileMode.Open, System.IO.FileAccess.Read)
                z = New ICSharpCode.SharpZipLib.Zip.ZipInputStream(s)

                ' The archive's encrypted entries can be read only when this password matches the
                ' one used when the archive was created.
                z.Password = "<ZIP_PASSWORD>"
                Dim entry As ICSharpCode.SharpZipLib.Zip.ZipEntry
                Dim tmCt As Integer = 0
                Dim tmpresult As Boolean = False
                ' Only file entries are counted, not directory entries. Any entry whose
                ' lower-cased name contains "printreport" sets tmpresult, so
                ' inside_PrintReport.txt also counts. DoEvents keeps the window responsive on
                ' large archives.
                Do
                    entry = z.GetNextEntry()
                    If entry Is Nothing Then
                        Exit Do
                    End If

                    If entry.IsFile() Then
                        Application.DoEvents()

                        Dim tmp As String = ""
                        tmp = entry.Name
                        tmp = tmp.ToLower
                        If tmp.Contains("printreport") Then
                            tmpresult = True
                        End If
                        tmCt = tmCt + 1
                    End If
                Loop

                z.Close()
                s.Close()

                ' The archive must hold exactly as many files as the checksum has lines; for
                ' example, five lines against four entries is treated as a failed zip.
                If chSumData.Count <> tmCt Then

                    ' The status is posted only when store code, version and MAC address are all
                    ' non-empty. Fields are separated by "<-##->" and each name from its value by
                    ' "<-#->"; the Code field carries gRealSTcode, not gStCode.
                    If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                        Dim osVerTm As String = System.Environment.OSVersion.VersionString

                        sendKey = ""
                        sendKey = "Action<-#->-NG<-##->Code<-#->" & gRealSTcode & "<-##->Ver<-#->P-" & gVer & "<-##->MacAddr<-#->" & gMacAdress _
                            & "<-##->JobTime<-#->" & DateTime.Now.ToString & "<-##->FileName<-#->" & sendZipFname & "<-##->ErrorInfo<-#->ZIP検査エラー:実フォルダの内容数とZIP内のファイル数が一致しません"
                        Post_data(sendKey)
                    End If

                    MessageBox.Show("送信用ファイルを正常に処理することができませんでした。" + vbCr + "お手数をおかけいたしますがもう一度商品の登録からお願いいたします。" + vbCr + "この症状が多発する場合は弊社営業担当または技術担当までお問い合わせ下さい。", _
                                    "処理に失敗しました。。", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, _
                                    MessageBoxOptions.DefaultDesktopOnly)

                    'チェックサムのファイル内の件数とZIPファイル内のファイル数が違う
                    If gTarDir.Contains("Temp") Then
                        ' zipPath is deleted only when gTarDir contains "Temp"; the match is
                        ' case-sensitive.
                        IO.File.Delete(zipPath)
                    End If
                    f_WorkInstance.Dispose()
                    SendWork = False
                    enable_controll()
                    lstpic.Items.Clear()
                    lstpic.Items.Add("ご注文いただくフォルダを、ここにドラッグ＆ドロップしてください")
                    lstPrntMain.Items.Clear() : lstPrntMain.Visible = True
                    lstPN2_2.Items.Clear()
                    lstPN2_6.Items.Clear()
                    ListBox1.Items.Clear() : ListBox2.Items.Clear()

                    ToolStripStatusLabel1.Text = ""
                    lstEtcMain.Items.Clear()
                    lst_Sclool.Items.Clear()
                    txtBarcode.Text = ""
                    PCLnumber = ""
                    ResizeMemo = ""

                    Exit Sub
                Else
                    ' A correct count with no print report entry is also rejected; in addition
                    ' this path removes gTarDir through DeleteDirectory_Resize and clears the memo
                    ' text when deleteMemo_etc is set.
                    If tmpresult = False Then

                        If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                            Dim osVerTm As String = System.Environment.OSVersion.VersionString

                            sendKey = ""
                            sendKey = "Action<-#->-NG<-##->Code<-#->" & gRealSTcode & "<-##->Ver<-#->P-" & gVer & "<-##->MacAddr<-#->" & gMacAdress _
                                & "<-##->JobTime<-#->" & DateTime.Now.ToString & "<-##->FileName<-#->" & sendZipFname & "<-##->ErrorInfo<-#->ZIP検査エラー:プリントレポートが有りません。"
                            Post_data(sendKey)
                        End If

                        MessageBox.Show("送信用ファイルを正常に処理することができませんでした。" + vbCr + "お手数をおかけいたしますがもう一度商品の登録からお願いいたします。" + vbCr + "この症状が多発する場合は弊社営業担当または技術担当までお問い合わせ下さい。", _
                                        "処理に失敗しました。。", MessageBoxButtons.OK, _
                                        MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, _
                                        MessageBoxOptions.DefaultDesktopOnly)

                        If gTarDir.Contains("Temp") Then
                            DeleteDirectory_Resize(gTarDir)
                            IO.File.Delete(zipPath)
                        End If

                        If deleteMemo_etc = True Then

                            frmMemo.TextBox1.Text = "" : txtPN2_4.Text = ""

                        End If
                        f_WorkInstance.Dispose()

                        SendWork = False

                        enable_controll()
                        lstpic.Items.Clear()
                        lstpic.Items.Add("ご注文いただくフォルダを、ここにドラッグ＆ドロップしてください")
                        lstPrntMain.Items.Clear() : lstPrntMain.Visible = True
                        lstPN2_2.Items.Clear()
                        lstPN2_6.Items.Clear()
                        ListBox1.Items.Clear() : ListBox2.Items.Clear()

                        ToolStripStatusLabel1.Text = ""
                        lstEtcMain.Items.Clear()
                        lst_Sclool.Items.Clear()
                        txtBarcode.Text = ""
                        PCLnumber = ""
                        ResizeMemo = ""

                        Exit Sub
                    Else

                        ' Both checks passed: an "Action ZIP" status is posted and the handler
                        ' goes on to the send.
                        If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                            Dim osVerTm As String = System.Environment.OSVersion.VersionString

                            sendKey = ""
                            sendKey = "Action<-#->ZIP<-##->Code<-#->" & gRealSTcode & "<-##->Ver<-#->P-" & gVer & "<-##->MacAddr<-#->" & gMacAdress _
                                & "<-##->JobTime<-#->" & DateTime.Now.ToString & "<-##->FileName<-#->" & sendZipFname & "<-##->Info<-#->ZIP検査完了"
                            Post_data(sendKey)
                        End If

                    End If
                End If

            Catch ex As Exception

                ' Closing the zip stream can itself throw, so it has its own Try, and the file
                ' stream is closed afterwards in any case.
                Try
                    If z IsNot Nothing Then z.Close()
                Catch
                End Try
                If s IsNot Nothing Then s.Close()

                f_WorkInstance.Dispose()
                SendWork = False

                enable_controll()
                lstpic.Items.Clear()
                lstpic.Items.Add("ご注文いただくフォルダを、ここにドラッグ＆ドロップしてください")
                lstPrntMain.Items.Clear() : lstPrntMain.Visible = True
                lstPN2_2.Items.Clear()
                lstPN2_6.Items.Clear()
                ListBox1.Items.Clear() : ListBox2.Items.Clear()

                ToolStripStatusLabel1.Text = ""
                lstEtcMain.Items.Clear()
                lst_Sclool.Items.Clear()
                txtBarcode.Text = ""
                PCLnumber = ""
                ResizeMemo = ""

                Exit Sub

            End Try

            ' ftpTransOk starts True, and the result is read only after FTP_send returns, so a
            ' failed transfer must clear it during that call. ftp_cancel works the same way for a
            ' user abort.
            ftpTransOk = True
            exceptionErr = False
            ftp_cancel = False

            If zipOnly = False Then
                f_WorkInstance.Label1Text = "FTP送信を行っています。"

                ' The original archive name is kept before sending, because zipPath may no longer
                ' point at an existing file afterwards.
                OrgZipName = Path.GetFileName(zipPath)

                FTP_send(Global_Module.zipPath) 'FTPで送信
                f_WorkInstance.Dispose()

                SendWork = False

                If ftpTransOk = True Then

                    Try
                        Try
                            ' If zipPath is gone, every *.zip in its folder whose name contains
                            ' the original name is deleted, and zipPath is set to the last one
                            ' matched.
                            If IO.File.Exists(zipPath) = True Then
                                IO.File.Delete(zipPath)
                            Else
                                Dim dname2 As String = ""
                                dname2 = Path.GetDirectoryName(zipPath)
                                Dim temF As String() = IO.Directory.GetFiles(dname2, "*.zip", SearchOption.TopDirectoryOnly)
                                If temF.Length > 0 Then
                                    Dim tmF As String = ""
                                    Dim a As Integer = 0

                                    For a = 0 To temF.Length - 1
                                        tmF = ""
                                        tmF = temF(a)

                                        If tmF.Contains(OrgZipName) Then
                                            zipPath = tmF
                                            IO.File.Delete(zipPath)
                                        End If

                                    Next
                                End If
                            End If

                        Catch ex As Exception
                            lstInfo.Items.Add(ex.Message)
                            MessageBox.Show("送信ZIPファイルの削除に失敗しました。ご確認下さい。" & vbCrLf & "ファイル名 : " & zipPath)
                        End Try

                        ' The print report text file is removed only after a successful transfer;
                        ' an error here is ignored.
                        File.Delete(textFile)
                    Catch ex As Exception

                    End Try

                    If zipOnly = False Then
                        MessageBox.Show("当社からの受注メールがお客様に届くまでは受注は完了していません。" + vbCr + "もし受注メールが届かないようでしたらお問い合わせ下さい。" + vbCr + "サンプル写真店本店:TEL:000-0000-0000(代)" + vbCr + "東部センター:TEL::000-0000-0001(代)", _
                              "送信完了", MessageBoxButtons.OK, _
                              MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, _
                              MessageBoxOptions.DefaultDesktopOnly)
                    Else
                        MsgBox("ZIPファイルとして保存完了。", 64 + 0, "お知らせ")
                    End If

                Else

                    ' A user abort deletes the archive and returns at once, leaving the order
                    ' lists and panels as they are.
                    If ftp_cancel = True Then
                        MsgBox("ユーザーによりFTPの送信送信を中断しました。", 64 + 0, "お知らせ")
                        ftp_cancel = False
                        Try
                            File.Delete(zipPath)
                        Catch ex As Exception
                            lstInfo.Items.Add(ex.Message)
                        End Try
                        Exit Sub
                    End If

                    MsgBox("FTPの送信に失敗しました。", 64 + 0, "お知らせ")

                    ' After a failed transfer the school lists and panels are cleared only when
                    ' the school list has items, and the archive, the report and, for a temporary
                    ' folder, sendFolder are deleted.
                    If lst_Sclool.Items.Count <> 0 Then
                        lst_Sclool.Items.Clear()
                        lstPN2_2.Items.Clear()
                        lstPN2_6.Items.Clear()

                        If ctrCnt Then
                            Dim A As Integer = 0
                            For A = 0 To ctrCnt - 1

                                pnlSchool_Body.Controls.Remove(orderPanel(A))

                            Next
                        End If

                    End If

                    AllDel = True
                    lst_Sclool.Visible = True

                    Try
                        File.Delete(zipPath)
                        File.Delete(textFile)
                        If initializeList = False Then
                            DeleteDirectory(sendFolder)
                        End If
                    Catch ex As Exception

                    End Try

                End If
            Else
                ' Zip-only mode skips FTP: the archive stays where zip_make2 put it and only the
                ' report text file is removed.
                f_WorkInstance.Dispose()
                SendWork = False
                MsgBox("ZIPファイルとして保存完了。", 64 + 0, "お知らせ")
                Try

                    File.Delete(textFile)
                Catch ex As Exception

                End Try

            End If

            ' The school lists are cleared here only when the print list still has items; the full
            ' reset below clears them in any case.
            If lstPrntMain.Items.Count <> 0 Then
                lst_Sclool.Items.Clear()
                lstPN2_2.Items.Clear()
                lstPN2_6.Items.Clear()
            End If
            AllDel = True

            ' The current selections are kept in g_sch_* globals, with each placeholder prompt
            ' stored as an empty string. A quantity of "1" is also stored empty.
            If cmbSchool_ctgry.Text <> "カテゴリーをお選びください" Then
                g_sch_category = cmbSchool_ctgry.Text
            Else
                g_sch_category = ""
            End If

            If cmbSchool_Size.Text <> "サイズをお選びください" Then
                g_sch_size = cmbSchool_Size.Text
            Else
                g_sch_size = ""
            End If

            If cmbSchool_srfc.Text <> "" And cmbSchool_srfc.Text <> "面質をお選びください" Then
                g_sch_surface = cmbSchool_srfc.Text
            Else
                g_sch_surface = ""
            End If

            If cmbSchool_Option.Text <> "" And cmbSchool_Option.Text <> "ラミネートをお選び下さい" Then
                g_sch_laminate = cmbSchool_Option.Text
            Else
                g_sch_laminate = ""
            End If

            If cmbSchool_Qntity.Text <> "1" Then
                g_sch_quautity = cmbSchool_Qntity.Text
            Else
                g_sch_quautity = ""
            End If

            cmbSchool_ctgry.Text = "スクールプリント"

            lst_Sclool.Visible = True
            lstPN2_2.Items.Clear()
            lstPN2_6.Items.Clear()
            lstPN2_4.Items.Clear()
            lstEtcMain.Items.Clear()
            lstPrntMain.Items.Clear()
            lstpic.Items.Clear()
            lst_Sclool.Items.Clear()
            lst_Sclool.Items.Add("ご注文いただくファイルを、ここにドラッグ＆ドロップしてください")
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()

            ToolStripStatusLabel1.Text = ""

            ' Each panel is detached, disposed and its slot set to Nothing. The array keeps its
            ' length, while ctrCnt returns to zero and UpanelY is cleared.
            If orderPanel.Length > 0 Then
                Dim n As Integer = 0
                For n = 0 To orderPanel.Length - 1
                    pnlSchool_Body.Controls.Remove(orderPanel(n))

                    orderPanel(n).Dispose()
                    orderPanel(n) = Nothing

                Next
                ctrCnt = 0 : UpanelY = Nothing
            End If

            ' Only a successful transfer resets the memo button, writes the backup log through
            ' backup_log and clears the barcode and PCL number.
            If ftpTransOk = True Then
                ToolStripStatusLabel1.Text = "処理完了。"
                If deleteMemo_etc = True Then

                    frmMemo.TextBox1.Text = "" : txtPN2_4.Text = ""

                End If
                btn_school_Memo.ForeColor = Color.Black
                btn_school_Memo.Text = "添付メモ"
                backup_log()
                txtBarcode.Text = ""
                PCLnumber = ""
            End If

        End If

    End Sub

End Class
