' Runs the print-order send button. It checks the order panels and user settings, shows the
' frmAlert, frmOption and FrmAction dialogs, writes a print report and a CheckSum.txt file list
' under DName, copies the order files into sendFolder, zips the folder, and re-reads the archive
' before passing zipPath to FTP_send or stopping at a saved ZIP. Each helper call has a form-level
' flag that is cleared just before the call and read just after it: reportErr, zipErr and
' canceled, ftpTransOk and ftp_cancel. The name list in Fn drives two count checks, one on disk
' and one in the archive, and the failure paths tear down the progress window and the order lists.
Imports System.Management
Imports System.Drawing.Printing
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports System.Web.HttpUtility
Imports System.IO
Imports System.Text
Imports Leadtools
Imports Leadtools.Codecs
Imports Leadtools.WinForms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exits taken before the progress window appears leave the order lists untouched. Every exit
    ''' taken after it appears has already disposed f_WorkInstance and set SendWork back to False.
    ''' </summary>
    Private Sub btnPrintSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintSend.Click

        ' SendWork stays False through validation and the dialogs, and becomes True only once the
        ' progress window is shown.
        SendWork = False
        ' The selected tab's caption is stored in both tar_App and gORDER_TYPE before any check,
        ' so both change even when the send is refused.
        tar_App = TabControl1.SelectedTab.Text
        gORDER_TYPE = tar_App
        ' A barcode is required only when pnl_inner is visible and gUseOffice is True. The same
        ' condition later picks the inside_PrintReport.txt name.
        If pnl_inner.Visible And gUseOffice = True Then
            If txtBarcode.Text = "" Then
                MessageBox.Show("バーコードを入力して下さい。")
                txtBarcode.Focus()
                Exit Sub
            End If
        End If
        If gStName = "" Or gStCode = "" Or gemailAdress = "" Then
            MsgBox("ユーザー設定が完了していないため送信出来ません。", MsgBoxStyle.Information, "注意")
            Exit Sub
        End If
        Dim cnt As Integer = 0
        Dim Chk_OK As Boolean = False

        Dim k As Integer
        Try
            ' Requires at least one order panel and a category other than the placeholder text. An
            ' exception from this check, such as reading Length of an unset orderPanel array,
            ' lands in the catch and is reported as unregistered files.
            If orderPanel.Length <> 0 And cmbPrntCategry.Text <> "カテゴリーをお選びください" Then
                Cursor.Current = Cursors.WaitCursor
                ' The loop does not stop at the first gap, so every panel with an empty
                ' tar_sizeCode turns red at once and all of them are shown in one pass.
                For j = 0 To orderPanel.Length - 1
                    If orderPanel(j).purint_list.tar_sizeCode = "" Then
                        Chk_OK = True
                        orderPanel(j).Panel3.BackColor = Color.Red
                    End If
                Next
                Cursor.Current = Cursors.Default
                If Chk_OK = True Then
                    MsgBox("発注内容が決まってない画像があります。ご確認ください。", MsgBoxStyle.Information, "注意")
                    Exit Sub
                End If

            Else
                MsgBox("発注内容をご確認下さい。", MsgBoxStyle.Information, "注意")
                Exit Sub

            End If
        Catch ex As Exception
            MsgBox("ファイルが登録されていない可能性が有ります。ご確認下さい。", MsgBoxStyle.Information, "注意")
            Exit Sub
        End Try

        ' gFukuroNo advances here, before the alert, option and action dialogs, so it has already
        ' moved when any of them cancels. It is later padded to seven digits in the ZIP name; for
        ' example, 41 becomes 42 and then "0000042".
        gFukuroNo = gFukuroNo + 1

        WrigtSetting()
        Try
            ' frmAlert appears only when st_kind has more than one element. Afterwards gStCode and
            ' gStName are reread from txtStCode and cmbStName, which is why they are validated
            ' again below. Exceptions in this block are swallowed and the send goes on.
            If (st_kind.Length > 1) Then
                UserCancel = False
                Dim frm As New frmAlert
                frm.ShowDialog()
                gStCode = txtStCode.Text
                gStName = cmbStName.Text
                If UserCancel = True Then
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        If gStName = "" Or gStCode = "" Or gemailAdress = "" Then
            MsgBox("ユーザー設定に不具合が有ります。ご確認下さい。", MsgBoxStyle.Information, "注意")
            Exit Sub
        End If
        ftpstart = False
        UserCancel = False
        ' UserCancel is cleared first so that only frmOption's own answer can stop the send.
        Dim option_pop20150624 As New frmOption

        option_pop20150624.ShowDialog()

        If UserCancel = True Then
            Exit Sub
        End If

        ' nextAction is cleared before FrmAction. If the dialog leaves it empty, the whole send
        ' body is skipped and the method ends without a message.
        nextAction = ""
        Dim frmAction_pop20150624 As New FrmAction()
        frmAction_pop20150624.ShowDialog()
        If nextAction <> "" Then
            ' With initializeList False, the save action ("保存") uses saveOnlySendFolder\temp and
            ' any other action uses Work_temp_Folder\temp; both are emptied by deleting and
            ' recreating them. With initializeList True, the save action writes straight into
            ' saveOnlySendFolder without clearing it, while other actions still get a fresh
            ' Work_temp_Folder\temp.
            If initializeList = False Then
                If nextAction = "保存" Then
                    sendFolder = saveOnlySendFolder + "\temp"
                Else
                    sendFolder = Work_temp_Folder + "\temp"
                End If
                If Directory.Exists(sendFolder) = False Then
                    Directory.CreateDirectory(sendFolder)
                Else
                    DeleteDirectory(sendFolder)
                    Directory.CreateDirectory(sendFolder)
                End If
            Else
                If nextAction = "保存" Then
                    sendFolder = saveOnlySendFolder
                Else
                    sendFolder = Work_temp_Folder + "\temp"
                    If Directory.Exists(sendFolder) = False Then
                        Directory.CreateDirectory(sendFolder)
                    Else
                        DeleteDirectory(sendFolder)
                        Directory.CreateDirectory(sendFolder)
                    End If
                End If
            End If

            '--------------------------------------------------
            'プリントレポート作成
            '---------------------------------------------------
            reportErr = False
            ' make_printreport_print is read through reportErr afterwards, and its report text in
            ' printL is written out below.
            make_printreport_print()
            If reportErr = False Then
                ' For both values of initializeList, chackRightChar runs on sendFolder and
                ' textFile becomes DName plus inside_PrintReport.txt when the inner panel is in
                ' use, otherwise PrintReport.txt. The name is appended to DName with no separator
                ' added here.
                If initializeList = False Then
                    chackRightChar(sendFolder)
                    textFile = ""
                    If pnl_inner.Visible And gUseOffice = True Then
                        textFile = DName & "inside_PrintReport.txt"
                    Else
                        textFile = DName & "PrintReport.txt"
                    End If
                Else
                    chackRightChar(sendFolder)
                    textFile = ""
                    If pnl_inner.Visible And gUseOffice = True Then
                        textFile = DName & "inside_PrintReport.txt"
                    Else
                        textFile = DName & "PrintReport.txt"
                    End If
                End If
                ' Both report names are deleted before writing, so only the variant chosen above
                ' exists under DName. A stale file of the other name would otherwise be counted in
                ' the file check below.
                If File.Exists(DName & "inside_PrintReport.txt") Then
                    File.Delete(DName & "inside_PrintReport.txt")
                End If
                If File.Exists(DName & "PrintReport.txt") Then
                    File.Delete(DName & "PrintReport.txt")
                End If

                If reportErr = False Then
                    ' The report is written in Shift JIS (code page 932) and replaces any file of
                    ' that name, since the append flag is False.
                    Dim encSJIS As Encoding = Encoding.GetEncoding(932) ' Shift JIS
                    Dim outputFile3 As New StreamWriter(textFile, False, encSJIS)
                    outputFile3.Write(printL)
                    outputFile3.Close()
                End If

            Else
                ' On a report failure, the order lists, barcode and PCLnumber are reset and the
                ' quantity box returns to its first item. The order panels are removed from
                ' pnlPrntBody only when ctrCnt is non-zero, with ctrCnt rather than
                ' orderPanel.Length as the bound.
                If reportErr = True Then
                    MessageBox.Show("オーダ用のファイルの作成に失敗しました。再度ファイルの登録をお願いいたします。", "エラー", _
MessageBoxButtons.OK)

                    enable_controll()
                    lstpic.Items.Clear()
                    lstpic.Items.Add("ご注文いただくフォルダを、ここにドラッグ＆ドロップしてください")
                    lstPrntMain.Items.Clear()
                    lstPrntMain.Visible = True
                    lstPN2_2.Items.Clear()
                    lstPN2_6.Items.Clear()
                    lstEtcMain.Items.Clear()
                    lst_Sclool.Items.Clear()
                    ListBox1.Items.Clear()
                    ListBox2.Items.Clear()

                    Me.ToolStripStatusLabel1.Text = ""
                    txtBarcode.Text = ""
                    PCLnumber = ""
                    cmbPrntQuantity.Text = cmbPrntQuantity.Items.Item(0)
                    enable_controll()
                    If ctrCnt = 0 Then
                        Exit Sub
                    End If
                    Dim x As Integer = 0
                    For x = 0 To ctrCnt - 1
                        pnlPrntBody.Controls.Remove(Me.orderPanel(x))
                    Next

                Else
                    reportErr = False
                End If
                Exit Sub
            End If
            ' Controls are disabled and the progress window is shown modeless with this form as
            ' owner. The method keeps running while the window is displayed and updates its
            ' Label1Text between stages.
            not_enable_conyroll()
            'ここワーキング開始
            f_WorkInstance = New FrmWork()
            '表示位置を親フォームの中央に設定する
            f_WorkInstance.StartPosition = FormStartPosition.CenterParent
            f_WorkInstance.Show(Me)
            SendWork = True
            Me.ToolStripStatusLabel1.Text = "複数場所にファイルが有るためコピーを行っています。"
            f_WorkInstance.Label1Text = "テンポラリーフォルダーにコピーしてます。"
            Dim fs, fname, dir As String
            fs = ""
            fname = ""
            dir = ""
            Dim Fn As String
            Fn = ""
            ' Each lstPN2_2 item is a full path. Its file is copied into sendFolder, overwriting a
            ' file of the same name, and its bare name is added to Fn, one name per line. A copy
            ' failure closes the progress window and exits without clearing the lists.
            For k = 0 To lstPN2_2.Items.Count - 1
                fs = lstPN2_2.Items(k)
                fname = Path.GetFileName(fs)
                Dim chktext As String = fs.ToLower
                ' GetAttributes is stored as an Integer. And with ReadOnly gives a non-zero value
                ' for read-only files, which the If treats as True, so those files are skipped and
                ' never listed in Fn.
                Dim fAtt As Integer = File.GetAttributes(fs)
                '読み取り専用の場合は使われないのでcontinue
                If (fAtt And FileAttributes.ReadOnly) Then
                    Continue For
                End If
                ' Any path containing "printreport" in any letter case is skipped, because the
                ' freshly written report is added to Fn separately below.
                If chktext.Contains("printreport") = True Then
                    Continue For
                End If
                Try
                    File.Copy(fs, sendFolder & "\" & fname, True)
                    Fn = Fn & fname & vbNewLine
                Catch ex As Exception
                    f_WorkInstance.Dispose()
                    SendWork = False
                    MessageBox.Show(ex.Message)
                    enable_controll()
                    Exit Sub
                End Try
            Next
            ' The number of distinct paths in OrderImage must equal the lstPN2_2 item count,
            ' skipped items included. For example, three list items against two distinct
            ' OrderImage paths fails, clears the lists and barcode, and exits. The check is
            ' skipped when OrderImage is empty.
            If OrderImage.Length > 0 Then
                Dim sAry() As String = OrderImage.Distinct().ToArray
                If lstPN2_2.Items.Count <> sAry.Length Then
                    MessageBox.Show("ご注文として登録されたファイルが見つかりませんでした。" & Chr(13) & _
                                    "お手数をおかけいたしますがもう一度商品の登録からお願いいたします。" & Chr(13) & _
                                    "この症状が多発する場合は弊社営業担当または技術担当まで" & Chr(13) & _
                                    "ご連絡をお願いいたします。", "処理に失敗しました。", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                    f_WorkInstance.Dispose()
                    SendWork = False

                    enable_controll()
                    lstpic.Items.Clear()
                    lstpic.Items.Add("ご注文いただくフォルダを、ここにドラッグ＆ドロップしてください")
                    lstPrntMain.Items.Clear()
                    lstPrntMain.Visible = True
                    lstPN2_2.Items.Clear()
                    lstPN2_6.Items.Clear()
                    lstEtcMain.Items.Clear()
                    lst_Sclool.Items.Clear()
                    ListBox1.Items.Clear()
                    ListBox2.Items.Clear()

                    Me.ToolStripStatusLabel1.Text = ""
                    txtBarcode.Text = ""
                    PCLnumber = ""
                    ResizeMemo = ""

                    Exit Sub
                End If
            End If
            ' The fixed names PrintReport.txt and CheckSum.txt complete the list. Only the number
            ' of lines is compared later, so this entry still counts when the report was written
            ' as inside_PrintReport.txt.
            Fn = Fn & "PrintReport.txt" & vbNewLine
            Fn = Fn & "CheckSum.txt" & vbNewLine
            ' Extra data is added only when sendPhotoRun is set. With MakePhotoRunData False,
            ' PR_Move and PR_Photo are copied into a photorun subfolder only when both files
            ' exist, with MOV_ and PIC_ prefixes; for example, abc.dat becomes MOV_abc.dat. Each
            ' prefixed name goes into Fn.
            If sendPhotoRun = True Then
                f_WorkInstance.Label1Text = "フォトランのデータをコピーしてます。"
                If MakePhotoRunData = False Then
                    If File.Exists(PR_Move) = True And File.Exists(PR_Photo) = True Then
                        If Directory.Exists(sendFolder & "\photorun") = False Then
                            Directory.CreateDirectory(sendFolder & "\photorun")
                        End If

                        Dim Mov_name As String = ""
                        Mov_name = Path.GetFileName(PR_Move)
                        Mov_name = "MOV_" & Mov_name
                        File.Copy(PR_Move, sendFolder & "\photorun\" & Mov_name, True)

                        Fn = Fn & Mov_name & vbNewLine

                        Mov_name = Path.GetFileName(PR_Photo)
                        Mov_name = "PIC_" & Mov_name
                        File.Copy(PR_Photo, sendFolder & "\photorun\" & Mov_name, True)
                        Fn = Fn & Mov_name & vbNewLine
                    End If
                Else
                    '--------------------------------------
                    'イメージファイルがある場合！

                    ' The extra cuts go with or without a target image (the cuts option of frmPhotoRunOrdervb has none).
                    If Directory.Exists(PR_SOUCE) = True Then
                        If Directory.Exists(sendFolder & "\photorun") = False Then
                            Directory.CreateDirectory(sendFolder & "\photorun")

                        End If
                        Dim Mov_name As String = ""

                        If File.Exists(PR_Photo) = True Then
                        Mov_name = Path.GetFileName(PR_Photo)
                        Mov_name = "PIC_" & Mov_name
                        File.Copy(PR_Photo, sendFolder & "\photorun\" & Mov_name, True)
                        Fn = Fn & Mov_name & vbNewLine
                        End If
                        Dim PR_Files() = Directory.GetFiles(PR_SOUCE, "*", SearchOption.AllDirectories)
                        If PR_Files.Length > 0 Then
                            For j = 0 To PR_Files.Length - 1
                                Dim fi As FileInfo
                                Dim tf As String = PR_Files(j)
                                fi = New IO.FileInfo(tf)
                                If (fi.Attributes And FileAttributes.Hidden) = FileAttributes.Hidden Then
                                    lstInfo.Items.Add(tf & "隠しファイル属性があります")
                                    fi.Attributes = fi.Attributes And Not FileAttributes.Hidden
                                    File.Delete(tf)
                                Else
                                    If (fi.Attributes And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
                                        lstInfo.Items.Add(tf & "は読み取り専用属性があります")
                                        ' File.Delete throws on a read-only file, so the flag is
                                        ' cleared first.
                                        fi.IsReadOnly = False
                                        File.Delete(tf)
                                    Else
                                        'チェックに必要なので！
                                        Fn = Fn & Path.GetFileName(PR_Files(j)) & vbNewLine
                                    End If

                                End If
                            Next
                        End If
                        Mov_name = Path.GetFileName(PR_SOUCE)

                        ' The folder is moved, not copied, into photorun under its own name.
                        ' Directory.Move throws if that target path already exists.
                        Directory.Move(PR_SOUCE, sendFolder & "\photorun\" & Mov_name)
                    End If

                    'お客さんのPCによってすでにエクスプローラーでフォルダにいる場合ファイルそのものが移動してしまっているという事例あり！
                    'またサーバー側でこのフォルダにアクセスできない

                End If
            End If
            Dim textFilec As String = ""

            ' CheckSum.txt is written under DName for both values of initializeList, in Shift JIS,
            ' holding exactly the Fn list.
            If initializeList = False Then
                chackRightChar(sendFolder)
                textFilec = ""
                textFilec = DName & "CheckSum.txt"
            Else
                chackRightChar(sendFolder)
                textFilec = ""
                textFilec = DName & "CheckSum.txt"
            End If
            Dim encSJIS2 As Encoding = Encoding.GetEncoding(932) ' Shift JIS
            Dim outputFile3c As New StreamWriter(textFilec, False, encSJIS2)
            outputFile3c.Write(Fn)
            outputFile3c.Close()

            '---------------------------------------------------------------
            'Fn に送信するファイル全て入っている！
            '----------------------------------------------------------------
            Dim listStr As List(Of String)
            listStr = New List(Of String)
            Dim ErrF As Integer = 0
            Dim CheckCnt As Integer
            Try
                ' Reading the file back turns each vbNewLine-terminated name into one list entry,
                ' with no empty trailing entry, so listStr.Count is the number of names. For
                ' example, two images and no extra data give four entries.
                Dim sr = New _
                System.IO.StreamReader(textFilec, System.Text.Encoding.GetEncoding("shift_jis"))
                While sr.Peek() > -1
                    listStr.Add(sr.ReadLine)
                End While
                sr.Close()

                CheckCnt = 0
                ' Every file under DName, at any depth, is counted except hidden or read-only
                ' ones, which are deleted. If a delete fails even after ReadOnly is cleared, ErrF
                ' grows. For example, five files with one undeletable hidden file give CheckCnt 4
                ' and ErrF 1, so 3 is compared with listStr.Count.
                Dim SubFolders() = Directory.GetFiles(DName, "*", SearchOption.AllDirectories)

                If SubFolders.Length > 0 Then
                    Dim InnerFolders As String = ""
                    For j = 0 To SubFolders.Length - 1
                        InnerFolders = SubFolders(j)
                        Dim fi As FileInfo
                        fi = New IO.FileInfo(InnerFolders)
                        If (fi.Attributes And FileAttributes.Hidden) = FileAttributes.Hidden Then
                            lstInfo.Items.Add(InnerFolders & "隠しファイル属性があります")
                            Try
                                File.Delete(InnerFolders)
                                Continue For
                            Catch ex As Exception
                                Try
                                    Dim fattr As FileAttributes = IO.File.GetAttributes(InnerFolders)
                                    IO.File.SetAttributes(InnerFolders, fattr And Not FileAttributes.ReadOnly)
                                    File.Delete(InnerFolders)
                                Catch ex2 As Exception
                                    ErrF = ErrF + 1
                                End Try
                                Continue For
                            End Try

                        Else
                            If (fi.Attributes And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
                                lstInfo.Items.Add(InnerFolders & "は読み取り専用属性があります")

                                Try
                                    File.Delete(InnerFolders)
                                    Continue For
                                Catch ex As Exception
                                    Try
                                        Dim fattr As FileAttributes = IO.File.GetAttributes(InnerFolders)
                                        IO.File.SetAttributes(InnerFolders, fattr And Not FileAttributes.ReadOnly)
                                        File.Delete(InnerFolders)
                                    Catch ex2 As Exception
                                        ErrF = ErrF + 1
                                    End Try
                                    Continue For
                                End Try

                            End If

                        End If
                        CheckCnt = CheckCnt + 1
                    Next
                End If
                If ErrF > 0 Then
                    CheckCnt = CheckCnt - ErrF
                End If

                ' A count mismatch resets the lists, barcode, PCLnumber and ResizeMemo and exits,
                ' leaving sendFolder and the files under DName where they are.
                If CheckCnt <> listStr.Count Then
                    MessageBox.Show("ご注文として登録されたファイルが見つかりませんでした。" & Chr(13) & _
                                    "お手数をおかけいたしますがもう一度商品の登録からお願いいたします。" & Chr(13) & _
                                    "この症状が多発する場合は弊社営業担当または技術担当まで" & Chr(13) & _
                                    "ご連絡をお願いいたします。", "処理に失敗しました。", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                    f_WorkInstance.Dispose()
                    SendWork = False
                    enable_controll()
                    lstpic.Items.Clear()
                    lstpic.Items.Add("ご注文いただくフォルダを、ここにドラッグ＆ドロップしてください")
                    lstPrntMain.Items.Clear()
                    lstPrntMain.Visible = True
                    lstPN2_2.Items.Clear()
                    lstPN2_6.Items.Clear()
                    lstEtcMain.Items.Clear()
                    lst_Sclool.Items.Clear()
                    ListBox1.Items.Clear()
                    ListBox2.Items.Clear()


                    Me.ToolStripStatusLabel1.Text = ""
                    txtBarcode.Text = ""
                    PCLnumber = ""
                    ResizeMemo = ""
                    Exit Sub
                End If

            Catch exptB As Exception
                f_WorkInstance.Dispose()
                SendWork = False
                enable_controll()
                MessageBox.Show(exptB.Message)
                Exit Sub
            End Try

            '----------------------------------------------------------
            'ZIP圧縮： 時間！
            '----------------------------------------------------------
            canceled = False
            zipErr = False
            Me.ToolStripStatusLabel1.Text = "ZIP圧縮を行っています。"
            Me.Update()
            Me.StatusStrip1.Focus()
            Dim subf As String = ""
            ' The ZIP base name joins gStCode, gMacAdress and the padded counter with underscores;
            ' for example, counter 42 gives a name ending in "_0000042".
            subf = Format(gFukuroNo, "0000000")
            sendZipFname = gStCode & "_" & gMacAdress & "_" & subf
            chackRightChar(sendFolder)
            zipErr = False
            f_WorkInstance.Label1Text = "ZIP圧縮を行っています。"
            ' Both branches build the archive at DName & sendZipFname from sendFolder. They differ
            ' only in which directory is passed to chackRightChar.
            If nextAction = "保存" Then
                Dim TargetD As String = ""
                TargetD = Path.GetDirectoryName(sendFolder)
                chackRightChar(TargetD)

                zip_make2(DName & sendZipFname, sendFolder)
            Else
                Dim TargetD As String = ""
                TargetD = zipsavePath
                chackRightChar(TargetD)

                zip_make2(DName & sendZipFname, sendFolder)
            End If
            ' On zipErr, the partial ZIP (".zip" appended to the base name) is deleted if present
            ' and the lists and panels are reset. sendFolder is deleted only when initializeList
            ' is False, so with initializeList True the folder is kept.
            If zipErr = True Then
                f_WorkInstance.Dispose()
                SendWork = False
                MsgBox("ZIPファイル生成中にエラーが発生しました。再度ファイルの登録からお願いいたします。", MsgBoxStyle.Information, "エラー")
                Me.ToolStripStatusLabel1.Text = ""
                Try
                    If File.Exists(DName & sendZipFname & ".zip") Then
                        File.Delete(DName & sendZipFname & ".zip")
                    End If

                Catch ex As Exception

                End Try

                enable_controll()
                lstPrntMain.Visible = True
                lstPrntMain.Items.Clear()
                lstPN2_2.Items.Clear()
                lstPN2_6.Items.Clear()
                cmbPrntQuantity.Text = cmbPrntQuantity.Items(0)

                If ctrCnt = 0 Then
                Else
                    Dim x As Integer = 0
                    For x = 0 To ctrCnt - 1
                        pnlPrntBody.Controls.Remove(Me.orderPanel(x))
                    Next
                End If

                zipErr = False
                ToolStripStatusLabel1.Text = ""
                lstPN2Info.Items.Add("ZIPファイル生成中にエラーが発生しました。" & Now)
                Me.Refresh()
                If initializeList = False Then
                    DeleteDirectory(sendFolder)
                End If

                ListBox1.Items.Clear()
                ListBox2.Items.Clear()


                Me.ToolStripStatusLabel1.Text = ""
                Exit Sub
            End If
            ' Controls are re-enabled before the cancel check, so they are already usable when the
            ' cancel message appears.
            enable_controll()
            ' On cancel the ZIP is deleted, but the order lists and panels stay filled.
            If canceled = True Then
                Try
                    If File.Exists(DName & sendZipFname & ".zip") Then
                        File.Delete(DName & sendZipFname & ".zip")
                    End If

                Catch ex As Exception

                End Try

                f_WorkInstance.Dispose()
                SendWork = False
                canceled = False
                ToolStripStatusLabel1.Text = ""
                MsgBox("ZIP作成がキャンセルされました。", MsgBoxStyle.Information, "お知らせ")
                lstPN2Info.Items.Add("ZIP作成がキャンセルされました。" & Now)
                Me.Refresh()
                cmbPrntQuantity.Text = cmbPrntQuantity.Items(0)
                Exit Sub
            End If


            '--------------------------------------------------------------------------
            'zip検査！
            Try


                f_WorkInstance.Label1Text = "ZIPファイルを検査しています。"
                Me.ToolStripStatusLabel1.Text = "ZIPファイルを検査しています。"
                Me.Update()
                f_WorkInstance.Update()
                ' The archive is read back with ZipInputStream, with a password set on the stream.
                ' File entries are counted (directory entries are not), and chkReport records
                ' whether any entry name contains "printreport" in any case, which matches both
                ' report names. The Finally closes both streams even when reading throws.
                Dim oStreamR As New FileStream(DName & sendZipFname & ".zip", FileMode.Open, FileAccess.Read)
                Dim oZipStreamR As New ZipInputStream(oStreamR)
                oZipStreamR.Password = "<ZIP_PASSWORD>"
                cnt = 0
                Dim chkReport As Boolean = False
                Try
                Do

                    'ZIP圧縮ファイルからエントリ(ファイル、フォルダ)情報を取得
                    Dim entryR As ZipEntry = oZipStreamR.GetNextEntry

                    If entryR Is Nothing Then

                        Exit Do

                    End If

                    If entryR.IsFile Then

                        ' DoEvents lets the form and the progress window repaint between entries.
                        Application.DoEvents()
                        Dim OrgName As String = ""
                        OrgName = entryR.Name
                        OrgName = OrgName.ToLower
                        If OrgName.Contains("printreport") = True Then
                            chkReport = True
                        End If

                        cnt = cnt + 1

                    End If

                Loop
                Finally
                oZipStreamR.Close()
                oStreamR.Close()
                End Try
                ' The archive must hold as many files as listStr has names; for example, four
                ' names require four file entries. On a mismatch, an NG record is posted through
                ' Post_data, but only when gStCode, gVer and gMacAdress are all set. The record
                ' holds key/value pairs joined by "<-#->" and separated by "<-##->", and it
                ' carries gRealSTcode rather than gStCode.
                If listStr.Count <> cnt Then

                    If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                        Dim osver As String = System.Environment.OSVersion.VersionString
                        sendKey = ""
                        sendKey = "Action<-#->-NG<-##->Code<-#->" & gRealSTcode & "<-##->Ver<-#->P-" & gVer & "<-##->MacAddr<-#->" & gMacAdress & "<-##->JobTime<-#->" & DateTime.Now.ToString & "<-##->FileName<-#->" & sendZipFname & "<-##->ErrorInfo<-#->ZIP検査エラー:実フォルダの内容数とZIP内のファイル数が一致しません"
                        Post_data(sendKey)
                    End If

                    MessageBox.Show("送信用ファイルを正常に処理することができませんでした。" & Chr(13) & _
                                    "お手数をおかけいたしますがもう一度商品の登録からお願いいたします。" & Chr(13) & _
                                    "この症状が多発する場合は弊社営業担当または技術担当までお問い合わせ下さい。", "処理に失敗しました。。", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)

                    ' zipPath is deleted only when gTarDir contains "Temp", matched
                    ' case-sensitively.
                    If gTarDir.Contains("Temp") = True Then
                        File.Delete(zipPath)
                    End If

                    f_WorkInstance.Dispose()
                    SendWork = False
                    enable_controll()
                    lstpic.Items.Clear()
                    lstpic.Items.Add("ご注文いただくフォルダを、ここにドラッグ＆ドロップしてください")
                    lstPrntMain.Items.Clear()
                    lstPrntMain.Visible = True
                    lstPN2_2.Items.Clear()
                    lstPN2_6.Items.Clear()
                    Me.ToolStripStatusLabel1.Text = ""
                    ListBox1.Items.Clear()
                    ListBox2.Items.Clear()
                    lstEtcMain.Items.Clear()
                    lst_Sclool.Items.Clear()
                    txtBarcode.Text = ""
                    PCLnumber = ""
                    ResizeMemo = ""
                    Exit Sub
                End If
                ' A missing report entry posts its own NG record. Under the same "Temp" condition
                ' it also removes gTarDir through DeleteDirectory_Resize, and it clears the memo
                ' texts when deleteMemo_etc is set.
                If chkReport = False Then

                    If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                        Dim osver As String = System.Environment.OSVersion.VersionString
                        sendKey = ""
                        sendKey = "Action<-#->-NG<-##->Code<-#->" & gRealSTcode & "<-##->Ver<-#->P-" & gVer & "<-##->MacAddr<-#->" & gMacAdress & "<-##->JobTime<-#->" & DateTime.Now.ToString & "<-##->FileName<-#->" & sendZipFname & "<-##->ErrorInfo<-#->ZIP検査エラー:プリントレポートが有りません。"
                        Post_data(sendKey)
                    End If

                    MessageBox.Show("送信用ファイルを正常に処理することができませんでした。" & Chr(13) & _
                                    "お手数をおかけいたしますがもう一度商品の登録からお願いいたします。" & Chr(13) & _
                                    "この症状が多発する場合は弊社営業担当または技術担当までお問い合わせ下さい。", "処理に失敗しました。。", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)

                    If gTarDir.Contains("Temp") = True Then
                        DeleteDirectory_Resize(gTarDir)
                        File.Delete(zipPath)
                    End If
                    If deleteMemo_etc = True Then
                        frmMemo.TextBox1.Text = ""
                        txtPN2_4.Text = ""

                    End If
                    f_WorkInstance.Dispose()
                    SendWork = False
                    enable_controll()
                    lstpic.Items.Clear()
                    lstpic.Items.Add("ご注文いただくフォルダを、ここにドラッグ＆ドロップしてください")
                    lstPrntMain.Items.Clear()
                    lstPrntMain.Visible = True
                    lstPN2_2.Items.Clear()
                    lstPN2_6.Items.Clear()
                    ListBox1.Items.Clear()
                    ListBox2.Items.Clear()
                    Me.ToolStripStatusLabel1.Text = ""
                    lstEtcMain.Items.Clear()
                    lst_Sclool.Items.Clear()
                    txtBarcode.Text = ""
                    PCLnumber = ""
                    ResizeMemo = ""
                    Exit Sub
                Else
                    If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                        Dim osver As String = System.Environment.OSVersion.VersionString
                        sendKey = ""
                        sendKey = "Action<-#->ZIP<-##->Code<-#->" & gRealSTcode & "<-##->Ver<-#->P-" & gVer & "<-##->MacAddr<-#->" & gMacAdress & "<-##->JobTime<-#->" & DateTime.Now.ToString & "<-##->FileName<-#->" & sendZipFname & "<-##->Info<-#->ZIP検査完了"
                        Post_data(sendKey)
                    End If
                End If
            Catch ex As Exception
                f_WorkInstance.Dispose()
                SendWork = False
                enable_controll()
                lstpic.Items.Clear()
                lstpic.Items.Add("ご注文いただくフォルダを、ここにドラッグ＆ドロップしてください")
                lstPrntMain.Items.Clear()
                lstPrntMain.Visible = True
                lstPN2_2.Items.Clear()
                lstPN2_6.Items.Clear()
                lstEtcMain.Items.Clear()
                lst_Sclool.Items.Clear()
                Me.ToolStripStatusLabel1.Text = ""
                ListBox1.Items.Clear()
                ListBox2.Items.Clear()
                txtBarcode.Text = ""
                PCLnumber = ""
                ResizeMemo = ""
                Exit Sub

            End Try
            ' ftpTransOk starts True, so it reports success unless FTP_send clears it; ftp_cancel
            ' and exceptionErr are cleared first. With zipOnly True no upload happens and
            ' ftpTransOk stays True, which later lets the post-send cleanup run.
            ftpTransOk = True
            exceptionErr = False
            ftp_cancel = False
            If zipOnly = False Then
                f_WorkInstance.Label1Text = "FTP送信を行っています。"
                ' The file name of zipPath is kept before the upload. If zipPath no longer exists
                ' afterwards, every .zip in the same folder whose path contains that name is
                ' deleted, and zipPath is pointed at it.
                OrgZipName = System.IO.Path.GetFileName(zipPath)
                FTP_send(zipPath)
                ' The progress window is disposed as soon as FTP_send returns, whatever the
                ' outcome.
                f_WorkInstance.Dispose()
                SendWork = False

                If ftpTransOk = True Then
                    '送信が完了している場合！
                    'TXTファイルも
                    Try
                        ' A failed ZIP delete is logged and reported with its path. The report
                        ' text file is deleted afterwards, and a failure there is ignored by the
                        ' outer empty catch.
                        Try
                            If System.IO.File.Exists(zipPath) Then
                                System.IO.File.Delete(zipPath)

                            Else
                                Dim chkpath As String
                                chkpath = System.IO.Path.GetDirectoryName(zipPath)
                                Dim zipFiles() = Directory.GetFiles(chkpath, "*.zip", SearchOption.TopDirectoryOnly)
                                If zipFiles.Length > 0 Then
                                    For j = 0 To zipFiles.Length - 1
                                        Dim Ztmp As String = zipFiles(j)


                                        If Ztmp.Contains(OrgZipName) Then
                                            zipPath = Ztmp
                                            System.IO.File.Delete(zipPath)
                                        End If
                                    Next
                                End If
                            End If
                        Catch ex As Exception
                            lstInfo.Items.Add(ex.Message)
                            MessageBox.Show("送信ZIPファイルの削除に失敗しました。ご確認下さい。" & vbCrLf & "ファイル名 : " & zipPath)
                        End Try
                        System.IO.File.Delete(textFile)
                    Catch ex As Exception

                    End Try

                    If zipOnly = False Then

                        MessageBox.Show("当社からの受注メールがお客様に届くまでは受注は完了していません。" & Chr(13) & _
                                        "もし受注メールが届かないようでしたらお問い合わせ下さい。" & Chr(13) & _
                                        "サンプル写真館本社:TEL:000-000-0001(代)" & Chr(13) & _
                                        "サンプル写真館東支店:TEL::000-000-0002(代)", "送信完了", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                    Else
                        MsgBox("ZIPファイルとして保存完了。", MsgBoxStyle.Information, "お知らせ")
                    End If

                Else
                    'ユーザーによりキャンセルされた場合！
                    If ftp_cancel = True Then
                        MsgBox("ユーザーによりFTPの送信送信を中断しました。", MsgBoxStyle.Information, "お知らせ")

                        ftp_cancel = False
                        Exit Sub

                    Else

                        ' Any other failure clears the lists and panels and sets AllDel. It then
                        ' deletes the ZIP and the report text, plus sendFolder when initializeList
                        ' is False, ignoring errors. Control then falls through to the common
                        ' reset.
                        MsgBox("FTPの送信に失敗しました。", MsgBoxStyle.Information, "お知らせ")
                    End If
                    If lstPrntMain.Items.Count <> 0 Then
                        lstPrntMain.Items.Clear()
                        lstPN2_2.Items.Clear()
                        lstPN2_6.Items.Clear()
                        Me.ToolStripStatusLabel1.Text = ""
                        If ctrCnt = 0 Then
                        Else
                            Dim x As Integer = 0
                            For x = 0 To ctrCnt - 1
                                pnlPrntBody.Controls.Remove(Me.orderPanel(x))
                            Next
                        End If
                    End If

                    AllDel = True

                    lstPrntMain.Visible = True
                    '注文がキャンセルされたため
                    'zipファイルと

                    Try
                        System.IO.File.Delete(zipPath)
                        System.IO.File.Delete(textFile)
                        If initializeList = False Then
                            DeleteDirectory(sendFolder)
                        End If
                    Catch ex As Exception

                    End Try


                End If


            Else

                ' In ZIP-only mode the archive stays where it is; only the report text file is
                ' deleted.
                f_WorkInstance.Dispose()
                SendWork = False
                MsgBox("ZIPファイルとして保存完了。", MsgBoxStyle.Information, "お知らせ")
                cmbPrntQuantity.Text = cmbPrntQuantity.Items(0)
                Try

                    System.IO.File.Delete(textFile)

                Catch ex As Exception

                End Try

            End If

            ' This is the common reset after a send, a ZIP-only save or an upload failure that was
            ' not a cancel.
            If lstPrntMain.Items.Count <> 0 Then
                lstPrntMain.Items.Clear()
                lstPN2_2.Items.Clear()
                lstPN2_6.Items.Clear()
                cmbPrntQuantity.Text = cmbPrntQuantity.Items(0)
            End If
            AllDel = True
            '注文内容
            If cmbPrntCategry.Text <> "カテゴリーをお選びください" Then
                g_p_category = cmbPrntCategry.Text
            Else
                g_p_category = ""
            End If

            If cmbPrntSize.Text <> "サイズをお選びください" Then
                g_p_size = cmbPrntSize.Text
            Else
                g_p_size = ""
            End If

            If cmbPrntSerface.Text <> "----------" And cmbPrntSerface.Text <> "面質をお選びください" Then
                g_p_surface = cmbPrntSerface.Text
            Else
                g_p_surface = ""
            End If

            If cmbPrntRami.Text <> "----------" And cmbPrntRami.Text <> "ラミネートをお選び下さい" Then
                g_p_laminate = cmbPrntRami.Text
            Else
                g_p_laminate = ""
            End If

            If cmbPrntQuantity.Text <> "1" Then
                g_p_quautity = cmbPrntQuantity.Text
            Else
                g_p_quautity = ""
            End If

            ' The category returns to "ポートレート" and the drop hint is put back into lstPrntMain.
            cmbPrntCategry.Text = "ポートレート"
            lstPrntMain.Items.Add("ご注文いただくファイルを、ここにドラッグ＆ドロップしてください")
            lstPrntMain.Visible = True
            lstPN2_2.Items.Clear()
            lstPN2_6.Items.Clear()
            lstPN2_4.Items.Clear()
            lstEtcMain.Items.Clear()
            lstpic.Items.Clear()
            lst_Sclool.Items.Clear()
            Me.ToolStripStatusLabel1.Text = ""
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()

            cmbPrntQuantity.Text = cmbPrntQuantity.Items(0)
            ' Each panel is removed, disposed and set to Nothing, and ctrCnt and UpanelY restart
            ' at 0. The array keeps its length, with empty slots.
            If orderPanel.Length > 0 Then
                Dim x As Integer = 0
                For x = 0 To orderPanel.Length - 1
                    pnlPrntBody.Controls.Remove(Me.orderPanel(x))
                    Me.orderPanel(x).Dispose()
                    Me.orderPanel(x) = Nothing
                Next
                ctrCnt = 0
                UpanelY = 0
            End If
            ' This runs after a successful upload and also after a ZIP-only save, because
            ' ftpTransOk is still True then. It clears the extra-data state (sendPhotoRun,
            ' PR_Move, PR_Photo, PR_SOUCE, MakePhotoRunData), calls backup_log, and restores the
            ' memo and Button7/Button8 captions and colours.
            If ftpTransOk = True Then
                Me.ToolStripStatusLabel1.Text = "処理完了。"
                If deleteMemo_etc = True Then
                    frmMemo.TextBox1.Text = ""
                    txtPN2_4.Text = ""

                End If
                sendPhotoRun = False
                PR_Move = ""
                PR_Photo = ""
                PR_SOUCE = ""
                btnPrntMemo.ForeColor = System.Drawing.Color.Black
                btnRszMemo.ForeColor = System.Drawing.Color.Black
                btnPrntMemo.Text = "添付メモ"
                btnRszMemo.Text = "添付メモ"
                backup_log()
                txtBarcode.Text = ""
                PCLnumber = ""

                Button7.Text = "フォトランのお申し込み"
                Button8.Text = "フォトランのお申し込み"
                MakePhotoRunData = False
                MakePhotoRunData_Orignal = False

                sendPhotoRun = False

                Button7.ForeColor = System.Drawing.SystemColors.ControlText
                Button8.ForeColor = System.Drawing.SystemColors.ControlText
                Me.ToolStripStatusLabel1.Text = ""
            End If

        End If
    End Sub


End Class
