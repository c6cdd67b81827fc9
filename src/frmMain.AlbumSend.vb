Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This Send handler validates the order and runs the optional name, plate, alert, option and
    ''' action dialogs. It then copies the target folder to Work_temp_Folder, writes the report, log
    ''' and checksum, builds and checks the zip, uploads it and resets the form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '送信

        SendWork = False

        tar_App = TabControl1.SelectedTab.Text

        gORDER_TYPE = tar_App

        ' The barcode is demanded only when the inner panel is visible and gUseOffice is True; in
        ' every other layout an empty txtBarcode is accepted. An empty barcode stops the send
        ' before gFukuroNo is advanced or anything is copied, and focus goes back to the box.
        If pnl_inner.Visible = True Then
            If gUseOffice = True Then
                If txtBarcode.Text = "" Then
                    MessageBox.Show("バーコードを入力して下さい。")
                    txtBarcode.Focus()
                    Exit Sub
                End If
            End If
        End If

        ' The value "0" in lblTarDir counts as no target, the same as an empty label.
        If lblTarDir.Text <> "" And lblTarDir.Text <> "0" Then
            ' The three list controls are set in this order because FileListBox1 takes its path
            ' from DirListBox1. FileListBox1.Path is read again later when targetFileName is cut
            ' from it, so it must be set here even though the copy itself uses gTarDir.
            DriveListBox1.Drive = lblTarDir.Text
            DirListBox1.Path = lblTarDir.Text
            FileListBox1.Path = DirListBox1.Path
        Else
            MsgBox("送信するファイルが有りません。", MsgBoxStyle.Information, "注意")
            Exit Sub
        End If


        ' VB's Or does not short-circuit, so all three comparisons are evaluated. Any one empty
        ' setting stops the send here, before gFukuroNo is advanced or any file is touched.
        If gStName = "" Or gStCode = "" Or gemailAdress = "" Then

            MsgBox("ユーザー設定が完了していないため送信出来ません。", MsgBoxStyle.Information, "注意")
            Exit Sub

        End If

        ' The cut count is needed only for RAW development while TextBox13 is shown. Integer.Parse
        ' rejects non-digits and values beyond Int32, but it accepts negative numbers.
        If ComboBox6.Text = "RAW現像" And TextBox13.Visible = True Then

            ' An empty box and the exact text "0" are both refused here. Other ways of writing
            ' zero get through: "00" is not equal to "0", and Integer.Parse turns it into 0
            ' without an error, so the order continues with a cut count of zero.
            If TextBox13.Text = "" Or TextBox13.Text = "0" Then

                MsgBox("カット数を記入して下さい。", MsgBoxStyle.Information, "注意")
                TextBox13.Focus()
                Exit Sub

            Else
                Dim rst As Integer
                Dim brst As Boolean
                ' brst starts True and only the Catch clears it, so after the Try it tells whether
                ' the text parsed as an Int32. Leading or trailing spaces do not make
                ' Integer.Parse fail, so " 12 " is accepted.
                brst = True
                Try
                    rst = Integer.Parse(TextBox13.Text)

                Catch ex As Exception
                    brst = False
                End Try

                If brst = False Then


                    MsgBox("数字以外が入力されています。ご確認ください。", MsgBoxStyle.Information, "注意")
                    ' Resetting the box to "0" means that a second click without editing is caught
                    ' by the empty-or-zero test above. That test asks for a cut count instead of
                    ' showing the non-digit message again.
                    TextBox13.Text = "0"
                    TextBox13.Focus()
                    Exit Sub
                End If
            End If

        End If

        ' The test compares exact text, so it must match, character for character, the prompt
        ' string the combo shows when no album has been chosen.
        If ComboBox6.Text = "アルバムをお選び下さい" Then

            MsgBox("先にアルバムの種類をお選び下さい。", MsgBoxStyle.Information, "注意")
            Exit Sub

        End If

        If delga_send = True Or FF_send = True Then
            ' In project-list mode, where delga_send or FF_send is set, a ListBox6 entry must be
            ' selected. This check runs before the counter is advanced, so a refusal here does not
            ' use up a counter value.
            If ListBox6.SelectedItems.Count = 0 Then
                MsgBox("プロジェクトリストの項目を選択してください。", MsgBoxStyle.Information, "注意")
                Exit Sub
            End If
        End If
        ' The counter is advanced before frmAlert, frmOption and FrmAction. A cancel at any of
        ' those dialogs still leaves it incremented.
        gFukuroNo = gFukuroNo + 1
        ' The counter is advanced and WrigtSetting is called before any dialog or file check.
        ' Every click that passes the checks above therefore moves gFukuroNo on, even if the drop
        ' list later turns out to be empty. The seven-digit part of the zip name is formed from
        ' this value.
        WrigtSetting()

        ' The plate name, the plate date and the gNameTok flag start blank on every click. Nothing
        ' from a previous order is carried into this one unless it is entered again in the dialogs
        ' that follow.
        gNameTok = False
        Alb_Plate_name = ""
        Alb_Plate_Date = ""

        ' These cover and box choices are the only ones that offer the name or plate text dialog.
        If MinibookComboBox.Text = "ミニブック（14cm）" Or Box_nameComboBox.Text = "ベロア高級布ボックス" Or Hyoushi_nameComboBox.Text.Contains("Cレザー表紙") = True Or Hyoushi_nameComboBox.Text = "レザー表紙ステッチ加工" Then

            ' The outer Try swallows every exception from the prompt logic below, an index error
            ' on optCheck included. A failure while offering the name or plate text therefore does
            ' not block the send, and the order goes on without that text.
            Try
                ' Leather covers take a two-step path: the checked options are searched for foil
                ' name printing, and then the plate combo is examined. The Else is reached only
                ' for the mini book or velour box with a non-leather cover, and it offers the
                ' plate prompt directly.
                If Hyoushi_nameComboBox.Text.Contains("Cレザー表紙") = True Or Hyoushi_nameComboBox.Text = "レザー表紙ステッチ加工" Then
                    Dim cnt As Integer = 0
                    Dim rt As String = ""
                    cnt = 0
                    ' The loop reads optCheck(0) to optCheck(11), so that array must hold at least
                    ' 12 entries.
                    Do
                        rt = ""
                        ' Only visible, checked boxes are considered. rt is reset on every pass,
                        ' so an unchecked box leaves it empty and the Contains test fails. If
                        ' several checked boxes mention foil name printing, the question is asked
                        ' once for each of them.
                        If optCheck(cnt).Visible = True Then
                            If optCheck(cnt).Checked = True Then
                                rt = optCheck(cnt).Text
                            End If

                            If rt.Contains("箔押しネーム入れ") Then

                                Try
                                    Dim dlg As DialogResult

                                    ' Button2, the No answer, is the default, so pressing Enter
                                    ' skips text entry. Only an explicit Yes opens frmName, which
                                    ' is modal and must close before the loop continues.
                                    dlg = MessageBox.Show("箔押しの文字の指定ができます。" & vbNewLine & "指定しますか？", "箔押し用文字入力", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                                    If dlg = Windows.Forms.DialogResult.No Then

                                    ElseIf dlg = Windows.Forms.DialogResult.Yes Then

                                        Dim f As New frmName
                                        f.ShowDialog()

                                    End If
                                Catch ex As Exception

                                End Try

                            End If

                        End If

                        ' The test sits at the bottom of the loop, so the body runs for cnt 0
                        ' through 11 and the loop ends when cnt reaches 12.
                        cnt = cnt + 1
                    Loop Until cnt = 12

                    ' A leather cover can raise both prompts in one click: the foil question from
                    ' the options loop, and then this plate question. The plate question needs
                    ' grpOption2 to be shown and ComboBox1 to name plate engraving.
                    If grpOption2.Visible = True And ComboBox1.Text <> "" Then
                        rt = ""
                        rt = ComboBox1.Text

                        If rt.Contains("プレート彫刻") Then

                            Try
                                Dim dlg As DialogResult

                                dlg = MessageBox.Show("プレートの文字の指定ができます。" & vbNewLine & "指定しますか？", "プレート用文字入力", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                                If dlg = Windows.Forms.DialogResult.No Then

                                ElseIf dlg = Windows.Forms.DialogResult.Yes Then

                                    Dim f As New frmName
                                    f.ShowDialog()

                                End If
                            Catch ex As Exception

                            End Try

                        End If
                    End If
                Else

                    ' This branch serves the mini book and velour box choices when the cover is
                    ' not leather. The plate prompt is offered without looking at any option, and
                    ' it is covered only by the outer Try.
                    Dim dlg As DialogResult

                    dlg = MessageBox.Show("プレートの文字の指定ができます。" & vbNewLine & "指定しますか？", "プレート用文字入力", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    If dlg = Windows.Forms.DialogResult.No Then

                    ElseIf dlg = Windows.Forms.DialogResult.Yes Then

                        Dim f As New frmName
                        f.ShowDialog()

                    End If

                End If
            Catch ex As Exception

            End Try

        ElseIf Hyoushi_nameComboBox.Text = "シルク風表紙(プレート付き)" Then

            ' Because this is an ElseIf, the silk-style cover gets its plate prompt only when none
            ' of the first group's conditions matched.
            Try
                Dim dlg As DialogResult

                dlg = MessageBox.Show("プレートの文字の指定ができます。" & vbNewLine & "指定しますか？", "プレート用文字入力", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If dlg = Windows.Forms.DialogResult.No Then

                ElseIf dlg = Windows.Forms.DialogResult.Yes Then

                    Dim f As New frmName
                    f.ShowDialog()

                End If

            Catch ex As Exception

            End Try
        End If


        Try
            ' frmAlert can change txtStCode and cmbStName. Those values are copied back here,
            ' which is why the settings check is repeated at 215.
            If st_kind.Length > 1 Then
                ' If st_kind is Nothing, reading Length throws and the Catch skips frmAlert
                ' without a message. An empty or one-character st_kind skips the dialog as well.
                UserCancel = False
                Dim f As New frmAlert
                f.ShowDialog()
                gStCode = txtStCode.Text
                gStName = cmbStName.Text
                ' The store code and name are copied back before the cancel test, so even a
                ' cancelled frmAlert leaves gStCode and gStName holding whatever the form's
                ' controls now show.
                If UserCancel = True Then
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try


        ' This second check has its own message, which tells a setting left empty by the copy-back
        ' after frmAlert apart from one that was never configured.
        If gStName = "" Or gStCode = "" Or gemailAdress = "" Then

            MsgBox("ユーザー設定に不具合が有ります。ご確認下さい。", MsgBoxStyle.Information, "注意")
            Exit Sub

        End If
        ' UserCancel is cleared before each dialog so that a True value left over from an earlier
        ' dialog does not abort this one.
        UserCancel = False
        Dim option_doログイン As New frmOption
        ' ShowDialog blocks until frmOption closes. The handler relies on this, because UserCancel
        ' is read immediately afterwards.
        option_doログイン.ShowDialog()

        If UserCancel = True Then
            Exit Sub
        End If

        ' If TextBox2 still holds the placeholder text exactly, there is no user note and it is
        ' replaced. Otherwise the source folder name is appended. The same placeholder is restored
        ' at 361, 814, 871 and 1272, and all copies must match.
        If TextBox2.Text = "上記以外のご注文についてはコチラにご記入下さい" & vbNewLine & "（例）" & vbNewLine & "サイズの違う2冊目以上のご注文の場合" & vbNewLine & "プレート彫刻の名前、日付など" Then
            TextBox2.Text = ""

            If lblTarDir.Text <> "" Then
                TextBox2.Text = "元フォルダ名:" & System.IO.Path.GetFileName(lblTarDir.Text) & vbNewLine
                ' The log entry puts Now straight after the folder name with no separator, so the
                ' folder name and the timestamp run together in lstInfo.
                lstInfo.Items.Add("処理開始:元フォルダ名:" & System.IO.Path.GetFileName(lblTarDir.Text) & Now)
            End If

        Else
            If lblTarDir.Text <> "" Then
                ' A note the user typed is kept, and the folder line is appended after it. A click
                ' cancelled at FrmAction exits without restoring the placeholder, so the line
                ' stays and the next click appends it a second time.
                TextBox2.Text = TextBox2.Text & vbNewLine & "元フォルダ名:" & System.IO.Path.GetFileName(lblTarDir.Text) & vbNewLine
                lstInfo.Items.Add("処理開始:元フォルダ名:" & System.IO.Path.GetFileName(lblTarDir.Text) & Now)
            End If
        End If


        ' Refresh repaints the form at once, so the updated note is visible before FrmAction takes
        ' over.
        Me.Refresh()

        ' If FrmAction leaves nextAction empty, the whole send block is skipped and no message is
        ' shown.
        nextAction = ""

        Dim fAction As New FrmAction
        fAction.ShowDialog()

        ' UserCancel is not cleared again before FrmAction. It is still False at this point,
        ' because a True value left by frmOption would already have ended the handler.
        If UserCancel = True Then
            Exit Sub
        End If

        ' When the first item is the placeholder text, nothing has been dropped yet.
        If ListBox1.Items.Count = 0 OrElse ListBox1.Items(0) = "ここにフォルダを" Then
            ' This check comes after all the dialogs and after gFukuroNo was advanced, so an empty
            ' drop list is reported only once the user has answered them.
            MsgBox("送信するファイルがありません。" & vbNewLine & "ご注文されるデータとフォルダでドラッグ＆ドロップしてください。", MsgBoxStyle.Information, "注意")
            Exit Sub
        End If

        If nextAction <> "" Then

            ' "保存" selects saveOnlySendFolder. Every other action selects zipsavePath.
            If nextAction = "保存" Then
                sendFolder = saveOnlySendFolder
            Else
                sendFolder = zipsavePath
            End If

            Dim targetFileName As String = ""
            Dim orgFileName As String = ""
            Dim rlt As DialogResult

            Dim sendFileBase_startNmumber As Integer = 0
            Dim sendFileBase_endNmumber As Integer = 0

            ' targetFileName is the part of FileListBox1.Path that follows sendFolder. A length of
            ' 3 means a drive root such as "C:\", which already ends in the separator. For
            ' example, sendFolder "D:\send" (7) and path "D:\send\job1" (12) give Substring(8, 4)
            ' = "job1".
            sendFileBase_startNmumber = sendFolder.Length
            sendFileBase_endNmumber = 0

            ' When zipOnly is True, the end index stays 0 and the Substring calls are bypassed, so
            ' targetFileName becomes "tmp" directly.
            If zipOnly = False Then
                sendFileBase_endNmumber = FileListBox1.Path.Length
            End If

            Try
                If zipOnly = False Then
                    If sendFileBase_startNmumber = 3 Then
                        targetFileName = FileListBox1.Path.Substring(sendFileBase_startNmumber, sendFileBase_endNmumber - sendFileBase_startNmumber)
                    Else
                        ' Substring cuts by length only and does not check that the path really
                        ' begins with sendFolder. A path shorter than sendFolder plus its
                        ' separator gives a negative length, so Substring throws and the Catch
                        ' falls back to "tmp". A path of exactly that length gives an empty name.
                        targetFileName = FileListBox1.Path.Substring(sendFileBase_startNmumber + 1, sendFileBase_endNmumber - (sendFileBase_startNmumber + 1))
                    End If
                Else
                    targetFileName = "tmp"
                End If
            Catch ex As Exception
                targetFileName = "tmp"
            End Try


            ' SendWork becomes True here, before the copy. The failure branches below set it back
            ' to False as they dispose the progress window, and the upload and zip-only branches
            ' clear it once that work is done.
            SendWork = True

            orgFileName = ""

            'ファイル群を テンポラリーにコピー

            Try

                ToolStripStatusLabel1.Text = "データの保護のためテンポラリーフォルダーにコピーします。"
                ' orgFileName is only the last part of gTarDir, so the copy sits directly under
                ' Work_temp_Folder with the same folder name. If gTarDir ends with a separator,
                ' GetFileName returns an empty string and the copy goes into Work_temp_Folder
                ' itself.
                orgFileName = System.IO.Path.GetFileName(gTarDir)
                ' The copy overwrites files left at the same destination by an earlier run.
                My.Computer.FileSystem.CopyDirectory(gTarDir, Work_temp_Folder & "\" & orgFileName, True)

            Catch ex As Exception

                f_WorkInstance.Dispose()

                SendWork = False
                MessageBox.Show("コピーがキャンセルされました。再度ファイルの登録からお願いいたします。")

                ToolStripStatusLabel1.Text = ""
                enable_controll()


                ' The placeholder lines depend on the mode: a folder drop when neither project
                ' flag is set, a project selection otherwise. The first folder-mode line is the
                ' exact text that the drop-list check before sending treats as empty.
                If delga_send = False And FF_send = False Then


                    ListBox1.Items.Clear()
                    ListBox2.Items.Clear()
                    ToolStripStatusLabel1.Text = ""
                    ListBox1.Items.Add("ここにフォルダを")
                    ListBox1.Items.Add("ドラッグ&ドロップ")
                    ListBox1.Items.Add("してください。")


                Else

                    ListBox1.Items.Clear()
                    ListBox2.Items.Clear()
                    ToolStripStatusLabel1.Text = ""
                    ListBox1.Items.Add("プロジェクトリストから")
                    ListBox1.Items.Add("送信するプロジェクトを")
                    ListBox1.Items.Add("選択してください。")

                End If

                ' This removes every top-level folder in Work_temp_Folder, not only this order's
                ' copy.
                Dim sales_people() As String
                sales_people = System.IO.Directory.GetDirectories(Work_temp_Folder, "*", System.IO.SearchOption.TopDirectoryOnly)

                If sales_people.Length > 0 Then
                    Dim sFolder As String = ""
                    Dim dsCnt As Integer = 0
                    For dsCnt = 0 To sales_people.Length - 1
                        sFolder = sales_people(dsCnt)
                        DeleteDirectory(sFolder)
                    Next
                End If

                ' The quantity boxes, the Send button colour and the note placeholder go back to
                ' their starting values. This branch and the zip failure branches set the button
                ' to an explicit RGB colour, while a completed send uses
                ' SystemColors.ButtonShadow.
                ComboBox4.Text = "1"

                cmbMiniQuantity_1.Text = "0"

                Button1.BackColor = Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(191, Byte), Integer))

                TextBox2.Text = "上記以外のご注文についてはコチラにご記入下さい" & vbNewLine & "（例）" & vbNewLine & "サイズの違う2冊目以上のご注文の場合" & vbNewLine & "プレート彫刻の名前、日付など"
                Me.Refresh()

                Exit Sub

            End Try

            ToolStripStatusLabel1.Text = ""

            ' From here on, gTarDir points at the temporary copy. The photorun files, NAME.txt and
            ' CheckSum.txt are therefore written into the copy, and the dropped folder is left as
            ' it was.
            gTarDir = Work_temp_Folder & "\" & orgFileName

            ' A new progress window is made for each send. It is shown modeless with this form as
            ' owner, so the handler keeps running while it is on screen, and its Label1Text is
            ' updated as each stage begins.
            f_WorkInstance = New FrmWork()
            f_WorkInstance.StartPosition = FormStartPosition.CenterParent
            f_WorkInstance.Show(Me)

            f_WorkInstance.Label1Text = "テンポラリーフォルダーにコピー完了。"
            ' reportErr is cleared just before make_printreport_album. Afterwards only a False
            ' value leads into the file-writing block. Any other value drops to the final Else,
            ' which shows the order-file error.
            reportErr = False
            Call make_printreport_album()

            ' NonCode is read right after the report builder and is cleared on this path, so the
            ' next click starts without it. The temporary copy is left in Work_temp_Folder here,
            ' and the counter has already been advanced.
            If NonCode = True Then
                MessageBox.Show("商品コードの取得に失敗しました。" & vbNewLine & "お手数をお掛けしますがアプリケーションを再起動して" & vbNewLine & "再度お試しください。" & vbNewLine & "症状が続く場合は弊社にご連絡をお願いいたします。")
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
                ToolStripStatusLabel1.Text = ""
                lstEtcMain.Items.Clear()
                lst_Sclool.Items.Clear()
                txtBarcode.Text = ""
                PCLnumber = ""
                ResizeMemo = ""
                NonCode = False
                Exit Sub
            End If
            ' DName is read right after each chackRightChar call, and the argument varies
            ' (gTarDir, gLogPath, sendFolder). Keep the call immediately in front of every DName
            ' use.
            Call chackRightChar(gTarDir)
            ' textFile is rebuilt from DName, which now names the temporary copy. The same path is
            ' deleted again after a successful upload, a failed upload or a zip-only save.
            textFile = ""
            If pnl_inner.Visible = True And gUseOffice = True Then
                ' The inside_ prefix is used only when the inner panel is visible and gUseOffice
                ' is True. This is the same pair of conditions that makes the barcode mandatory.
                textFile = DName & "inside_PrintReport.txt"
            Else
                textFile = DName & "PrintReport.txt"
            End If

            ' Both report variants are removed so that only the one named by textFile exists once
            ' it is written, whichever panel mode is active.
            If System.IO.File.Exists(DName & "inside_PrintReport.txt") = True Then
                System.IO.File.Delete(DName & "inside_PrintReport.txt")

            End If

            If System.IO.File.Exists(DName & "PrintReport.txt") = True Then
                System.IO.File.Delete(DName & "PrintReport.txt")

            End If


            If reportErr = False Then

                Dim sWriter As System.IO.StreamWriter
                ' Code page 932 is Shift_JIS. CheckSum.txt is read back with "shift_jis" at 632,
                ' so the two encodings stay the same.
                Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)

                ' The False argument makes the writer overwrite instead of append. With code page
                ' 932, characters the encoding cannot represent are substituted by the encoder
                ' fallback and do not raise an error.
                sWriter = New System.IO.StreamWriter(textFile, False, enc)

                ' Write adds no line break, so the file ends exactly where printL ends.
                sWriter.Write(printL)

                sWriter.Close()




                ' make_log_album is called only after the report has been written. chackRightChar
                ' is then given gLogPath, so DName now names the log location instead of the copy,
                ' and logFile is that location followed by glog.
                Call make_log_album()
                Dim sWriterLog As System.IO.StreamWriter
                Dim enc_log As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
                Dim logFile As String = ""

                Call chackRightChar(gLogPath)
                logFile = DName & glog
                If System.IO.File.Exists(logFile) = True Then
                    System.IO.File.Delete(logFile)

                End If
                sWriterLog = New System.IO.StreamWriter(logFile, False, enc_log)

                sWriterLog.Write(glogtxt)

                sWriterLog.Close()

                not_enable_conyroll()
                canceled = False

                ' Only the file name of the first ListBox2 item is checked, and it may sit in any
                ' subfolder of the copy. A copy with no files at all passes this check.
                If delga_send = True And ListBox2.Items.Count <> 0 Then
                    Dim delga_file As String = ""
                    Dim delga_file_temp As String = ""
                    Dim cntdm As Integer = 0
                    Dim exstflg As Boolean = False

                    delga_file = ListBox2.Items(0)

                    ' A failure while listing the files is swallowed, and the send then goes on as
                    ' though the file had been found.
                    Try
                        Dim sales_people() As String
                        sales_people = System.IO.Directory.GetFiles(gTarDir, "*", System.IO.SearchOption.AllDirectories)
                        If sales_people.Length > 0 Then


                            For cntdm = 0 To sales_people.Length - 1

                                delga_file_temp = sales_people(cntdm)

                                If System.IO.Path.GetFileName(delga_file_temp) = System.IO.Path.GetFileName(delga_file) Then
                                    exstflg = True
                                    Exit For
                                End If

                            Next

                            ' When the file is missing, the progress window is closed and the
                            ' handler exits. The temporary copy, the report and the log stay in
                            ' place, and enable_controll is not called on this path.
                            If exstflg = False Then

                                f_WorkInstance.Dispose()

                                SendWork = False
                                MsgBox("送信ファイルが異常です。再度ファイルの登録からお願いいたします。", MsgBoxStyle.Information, "エラー")

                                Exit Sub
                            End If
                        End If
                    Catch ex As Exception

                    End Try
                End If

                ' sendFilesName collects the lines of CheckSum.txt. Each addition ends with
                ' vbNewLine, and the line count that follows relies on this: each appended name is
                ' read back as one line.
                Dim sendFilesName As String = ""
                If sendPhotoRun = True Then

                    f_WorkInstance.Label1Text = "フォトランのデータをコピーしてます。"
                    If MakePhotoRunData = False Then
                        ' Both source files must exist. Otherwise nothing is copied and no
                        ' photorun entry is listed.
                        If System.IO.File.Exists(PR_Move) = True And System.IO.File.Exists(PR_Photo) = True Then
                            ' The photorun subfolder is created under the temporary copy only when
                            ' it is missing. File.Copy with True then overwrites any file of the
                            ' same name already there.
                            If System.IO.Directory.Exists(gTarDir & "\photorun") = False Then
                                System.IO.Directory.CreateDirectory(gTarDir & "\photorun")
                            End If
                            Dim jpg_file As String = ""
                            jpg_file = System.IO.Path.GetFileName(PR_Move)
                            ' The MOV_ and PIC_ prefixes keep the two copies apart inside photorun
                            ' even when both sources have the same file name.
                            jpg_file = "MOV_" & jpg_file
                            System.IO.File.Copy(PR_Move, gTarDir & "\photorun" & "\" & jpg_file, True)
                            sendFilesName = sendFilesName & jpg_file & vbNewLine
                            jpg_file = System.IO.Path.GetFileName(PR_Photo)
                            jpg_file = "PIC_" & jpg_file
                            System.IO.File.Copy(PR_Photo, gTarDir & "\photorun" & "\" & jpg_file, True)
                            sendFilesName = sendFilesName & jpg_file & vbNewLine
                        End If
                    Else
                        ' When MakePhotoRunData is True, the source is the PR_SOUCE folder instead
                        ' of two single files. If that folder is missing, nothing is moved and no
                        ' photorun names are listed.
                        If System.IO.Directory.Exists(PR_SOUCE) = True Then
                            If System.IO.Directory.Exists(gTarDir & "\photorun") = False Then
                                System.IO.Directory.CreateDirectory(gTarDir & "\photorun")
                            End If
                            Dim pt As String = ""
                            ' The scan is recursive, so files in subfolders of PR_SOUCE are listed
                            ' too. Only the bare file name is recorded, and each file adds one
                            ' line even when two subfolders hold the same name.
                            Dim fs As String() = System.IO.Directory.GetFiles(PR_SOUCE, "*", IO.SearchOption.AllDirectories)

                            If fs.Length > 0 Then
                                Dim sF As String
                                Dim cntatt As Integer

                                'ファイル数分ループする
                                For cntatt = 0 To fs.Length - 1

                                    sF = fs(cntatt)

                                    Dim fi4 As New System.IO.FileInfo(sF)
                                    ' Hidden or read-only files are deleted from PR_SOUCE before
                                    ' the move and left out of the list. File.Delete throws on a
                                    ' read-only file, so that attribute must be cleared first.
                                    If (fi4.Attributes And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Then
                                        lstInfo.Items.Add(sF & "隠しファイル属性があります")
                                        fi4.Attributes = fi4.Attributes And Not System.IO.FileAttributes.Hidden
                                        System.IO.File.Delete(sF)
                                    ElseIf (fi4.Attributes And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly Then
                                        lstInfo.Items.Add(sF & "は読み取り専用属性があります")
                                        fi4.IsReadOnly = False
                                        System.IO.File.Delete(sF)
                                    Else
                                        sendFilesName = sendFilesName & System.IO.Path.GetFileName(sF) & vbNewLine
                                    End If

                                Next
                            End If

                            ' pt keeps the source folder's own name, so the moved folder appears
                            ' under photorun with that same name.
                            pt = System.IO.Path.GetFileName(PR_SOUCE)
                            ' Directory.Move takes PR_SOUCE away from its original place. It
                            ' throws if the target already exists or lies on another volume.
                            System.IO.Directory.Move(PR_SOUCE, gTarDir & "\photorun" & "\" & pt)
                        End If
                    End If
                End If


                ' gNameTok was reset at 92, so NAME.txt is copied only if something set the flag
                ' during this click. The source file is removed after the copy.
                If gNameTok = True Then
                    If System.IO.File.Exists(gNameTxt) = True Then
                        Try
                            Dim ncf As String = ""
                            ' DName is recomputed from gTarDir because the log step left it
                            ' pointing at gLogPath.
                            Call chackRightChar(gTarDir)
                            ncf = DName & "NAME.txt"
                            ' The name is added to the list only after both the copy and the
                            ' deletion succeed. If either one throws, the Catch skips the line.
                            System.IO.File.Copy(gNameTxt, ncf, True)
                            System.IO.File.Delete(gNameTxt)
                            sendFilesName = sendFilesName & "NAME.txt" & vbNewLine
                        Catch ex As Exception

                        End Try
                    End If
                End If

                ' ListBox2 paths are lower-cased before FileInfo, which is harmless because
                ' Windows paths ignore case. A .txt whose path contains "print" is left out
                ' because PrintReport.txt is added once below. Other print files are still listed.
                If ListBox2.Items.Count <> 0 Then
                    Dim f As Integer = 0

                    For f = 0 To ListBox2.Items.Count - 1
                        Dim v As String = ListBox2.Items(f)
                        Dim ext As String
                        ext = System.IO.Path.GetExtension(ListBox2.Items(f))
                        ext = ext.ToLower
                        v = v.ToLower
                        ' Attributes are read from the ListBox2 paths as they stand, not from
                        ' files under gTarDir. The whole lower-cased path, folders included, is
                        ' searched for "print".
                        If v.Contains("print") = False Then
                            Dim fi4 As New System.IO.FileInfo(v)

                            If (fi4.Attributes And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Then
                                lstInfo.Items.Add(v & "隠しファイル属性があります")
                            ElseIf (fi4.Attributes And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly Then
                                lstInfo.Items.Add(v & "は読み取り専用属性があります")
                            Else
                                sendFilesName = sendFilesName & System.IO.Path.GetFileName(v) & vbNewLine
                            End If

                        Else
                            If ext <> ".txt" Then

                                Dim fi4 As New System.IO.FileInfo(v)
                                If (fi4.Attributes And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Then
                                    lstInfo.Items.Add(v & "隠しファイル属性があります")
                                ElseIf (fi4.Attributes And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly Then
                                    lstInfo.Items.Add(v & "は読み取り専用属性があります")
                                Else
                                    sendFilesName = sendFilesName & System.IO.Path.GetFileName(v) & vbNewLine
                                End If

                            End If
                        End If
                    Next
                    ' These two names are added only when ListBox2 has items. The list is later
                    ' compared only by line count, at 708 and 913, so these names are never
                    ' matched against real files.
                    sendFilesName = sendFilesName & "PrintReport.txt" & vbNewLine
                    sendFilesName = sendFilesName & "CheckSum.txt" & vbNewLine

                End If


                Dim cheknum As String = ""

                Dim sWritercnt As System.IO.StreamWriter
                Dim enc_cnt As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)


                ' This call is needed because the log step may have left DName pointing at
                ' gLogPath. Without it the checksum could be written beside the log instead of
                ' beside the report.
                Call chackRightChar(gTarDir)
                cheknum = ""

                ' CheckSum.txt is written into DName itself and is one of the files counted in the
                ' loop below.
                cheknum = DName & "CheckSum.txt"

                sWritercnt = New System.IO.StreamWriter(cheknum, False, enc_cnt)

                sWritercnt.Write(sendFilesName)

                sWritercnt.Close()

                Dim lnItemlist As New List(Of String)


                ' Files that stay after both delete attempts are skipped without being counted,
                ' and hiddenCounter is then subtracted from filesCnt as well. For example, 10
                ' files with 2 hidden, 1 of them undeletable, give 8 - 1 = 7.
                Dim hiddenCounter As Integer = 0
                Try
                    Dim reader As New System.IO.StreamReader(cheknum, System.Text.Encoding.GetEncoding("shift_jis"))
                    ' Every entry written to CheckSum.txt ends in vbNewLine, so no empty last line
                    ' is read. An empty sendFilesName gives a count of 0.
                    While reader.Peek() > -1
                        lnItemlist.Add(reader.ReadLine())
                    End While
                    reader.Close()


                    Dim filesCnt As Integer = 0

                    Dim sales_people() As String
                    ' The scan is recursive, so files in the photorun subfolder are counted too.
                    ' This matches the photorun names that were added to the list.
                    sales_people = System.IO.Directory.GetFiles(DName, "*", System.IO.SearchOption.AllDirectories)


                    If sales_people.Length > 0 Then
                        Dim md As String = ""
                        Dim items_Cnt As Integer = 0

                        For items_Cnt = 0 To sales_people.Length - 1

                            Dim cd As String = ""
                            md = sales_people(items_Cnt)

                            Dim fi4 As New System.IO.FileInfo(md)

                            ' A hidden file is removed and not counted. If the first delete fails,
                            ' the read-only flag is cleared and the delete is tried again.
                            If (fi4.Attributes And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Then

                                lstInfo.Items.Add(md & "隠しファイル属性があります")
                                Try
                                    System.IO.File.Delete(md)
                                Catch ex As Exception
                                    Try
                                        'ファイルの属性を取得
                                        Dim attrs As System.IO.FileAttributes = _
                                            System.IO.File.GetAttributes(md)
                                        '読み取り専用属性を削除
                                        System.IO.File.SetAttributes(md, attrs And _
                                            Not System.IO.FileAttributes.ReadOnly)
                                        System.IO.File.Delete(md)
                                    Catch ex2 As Exception
                                        hiddenCounter = hiddenCounter + 1
                                    End Try
                                End Try
                                Continue For

                            End If

                            ' A file that is both hidden and read-only is handled by the hidden
                            ' branch, which ends with Continue For. This branch therefore sees
                            ' only files that are read-only but not hidden.
                            If (fi4.Attributes And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly Then
                                lstInfo.Items.Add(md & "は読み取り専用属性があります")

                                Try
                                    System.IO.File.Delete(md)
                                Catch ex As Exception
                                    Try
                                        'ファイルの属性を取得
                                        Dim attrs As System.IO.FileAttributes = _
                                            System.IO.File.GetAttributes(md)
                                        '読み取り専用属性を削除
                                        System.IO.File.SetAttributes(md, attrs And _
                                            Not System.IO.FileAttributes.ReadOnly)
                                        System.IO.File.Delete(md)
                                    Catch ex2 As Exception
                                        hiddenCounter = hiddenCounter + 1
                                    End Try
                                End Try
                                Continue For
                            End If

                            ' Only files with neither attribute reach this line and count toward
                            ' the total.
                            filesCnt = filesCnt + 1

                        Next
                    End If

                    If hiddenCounter > 0 Then
                        filesCnt = filesCnt - hiddenCounter
                    End If

                    ' filesCnt must equal the number of lines in CheckSum.txt. For example, three
                    ' images plus PrintReport.txt and CheckSum.txt give five lines, so DName must
                    ' hold exactly five plain files after hidden and read-only ones are removed.
                    If filesCnt <> lnItemlist.Count() Then

                        MessageBox.Show("ご注文として登録されたファイルが見つかりませんでした。" & vbCr & "お手数をおかけいたしますがもう一度" & _
                     "商品の登録からお願いいたします。" & vbCr & "この症状が多発する場合は弊社営業担当または" & _
                     "技術担当まで" & vbCr & "ご連絡をお願いいたします。", _
                    "処理に失敗しました。", _
                    MessageBoxButtons.OK, _
                    MessageBoxIcon.Asterisk, _
                    MessageBoxDefaultButton.Button1, _
                    MessageBoxOptions.DefaultDesktopOnly)
                        ' This reset closes the progress window and clears the lists and the
                        ' barcode. The temporary copy and the report stay in Work_temp_Folder
                        ' until a later path clears that folder.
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
                        ToolStripStatusLabel1.Text = ""
                        lstEtcMain.Items.Clear()
                        lst_Sclool.Items.Clear()
                        txtBarcode.Text = ""
                        PCLnumber = ""
                        ResizeMemo = ""
                        Exit Sub
                    End If

                Catch ex As Exception
                    ' Any exception while reading CheckSum.txt or scanning the folder shows the
                    ' raw exception message and exits. Unlike the mismatch branch, this path
                    ' leaves the drop lists and the barcode as they are.
                    f_WorkInstance.Dispose()
                    SendWork = False
                    enable_controll()
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try

                ToolStripStatusLabel1.Text = "ZIP圧縮を行っています。"
                ' Update repaints the form at once, so the zip status text is visible before
                ' zip_make2 is called.
                Me.Update()
                StatusStrip1.Focus()


                Dim fukurono As String = ""
                ' The counter is padded to seven digits, so 42 becomes "0000042" and the file name
                ' becomes gStCode_gMacAdress_0000042. Values above 9999999 produce more digits.
                fukurono = Format(gFukuroNo, "0000000")
                sendZipFname = gStCode & "_" & gMacAdress & "_" & fukurono
                ' From here on DName names sendFolder. The archive, and every later path built as
                ' DName & sendZipFname & ".zip", therefore point into the send folder instead of
                ' the temporary copy.
                Call chackRightChar(sendFolder)
                zipErr = False
                f_WorkInstance.Label1Text = "ZIP圧縮を行っています。"

                ' zip_make2 reports failure through zipErr and a user cancel through canceled.
                ' Both are reset just before the call, so any stale value from an earlier send
                ' cannot leak into this one.
                zip_make2(DName & sendZipFname, gTarDir) '(保存先)zipファイルのパス, zip圧縮する親フォルダ名

                If zipErr = True Then
                    f_WorkInstance.Dispose()
                    SendWork = False
                    MsgBox("ZIPファイル生成中にエラーが発生しました。再度ファイルの登録からお願いいたします。", MsgBoxStyle.Information, "エラー")
                    ToolStripStatusLabel1.Text = ""
                    Try
                        ' Any partial archive is removed if it exists, and a failure to delete it
                        ' is ignored.
                        If System.IO.File.Exists(DName & sendZipFname & ".zip") = True Then
                            System.IO.File.Delete(DName & sendZipFname & ".zip")
                        End If
                    Catch ex As Exception

                    End Try

                    enable_controll()


                    If delga_send = False And FF_send = False Then


                        ListBox1.Items.Clear()
                        ListBox2.Items.Clear()
                        ToolStripStatusLabel1.Text = ""
                        ListBox1.Items.Add("ここにフォルダを")
                        ListBox1.Items.Add("ドラッグ&ドロップ")
                        ListBox1.Items.Add("してください。")


                    Else

                        ListBox1.Items.Clear()
                        ListBox2.Items.Clear()
                        ToolStripStatusLabel1.Text = ""
                        ListBox1.Items.Add("プロジェクトリストから")
                        ListBox1.Items.Add("送信するプロジェクトを")
                        ListBox1.Items.Add("選択してください。")

                    End If

                    ' Every top-level folder under Work_temp_Folder is removed, the same cleanup
                    ' as after a failed copy.
                    Dim sales_people() As String
                    sales_people = System.IO.Directory.GetDirectories(Work_temp_Folder, "*", System.IO.SearchOption.TopDirectoryOnly)

                    If sales_people.Length > 0 Then
                        Dim sFolder As String = ""
                        Dim dsCnt As Integer = 0
                        For dsCnt = 0 To sales_people.Length - 1
                            sFolder = sales_people(dsCnt)
                            DeleteDirectory(sFolder)
                        Next
                    End If

                    ComboBox4.Text = "1"

                    cmbMiniQuantity_1.Text = "0"

                    Button1.BackColor = Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(191, Byte), Integer))

                    TextBox2.Text = "上記以外のご注文についてはコチラにご記入下さい" & vbNewLine & "（例）" & vbNewLine & "サイズの違う2冊目以上のご注文の場合" & vbNewLine & "プレート彫刻の名前、日付など"

                    Me.Refresh()

                    Exit Sub


                End If

                ' A user cancel is tested only after zipErr. When both are set, the error branch
                ' runs and exits first.
                If canceled = True Then
                    f_WorkInstance.Dispose()
                    Try
                        If System.IO.File.Exists(DName & sendZipFname & ".zip") = True Then
                            System.IO.File.Delete(DName & sendZipFname & ".zip")
                        End If
                    Catch ex As Exception

                    End Try
                    SendWork = False
                    canceled = False
                    ToolStripStatusLabel1.Text = ""

                    canceled = False
                    MsgBox("ZIPファイル生成がキャンセルされました。", MsgBoxStyle.Information, "お知らせ")
                    lstInfo.Items.Add("ZIPファイル生成がキャンセルされました。" & Now)
                    enable_controll()


                    If delga_send = False And FF_send = False Then


                        ListBox1.Items.Clear()
                        ListBox2.Items.Clear()
                        ListBox1.Items.Add("ここにフォルダを")
                        ListBox1.Items.Add("ドラッグ&ドロップ")
                        ListBox1.Items.Add("してください。")


                    Else

                        ListBox1.Items.Clear()
                        ListBox2.Items.Clear()


                        ListBox1.Items.Add("プロジェクトリストから")
                        ListBox1.Items.Add("送信するプロジェクトを")
                        ListBox1.Items.Add("選択してください。")


                    End If

                    ComboBox4.Text = "1"

                    cmbMiniQuantity_1.Text = "0"

                    Button1.BackColor = Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(191, Byte), Integer))

                    TextBox2.Text = "上記以外のご注文についてはコチラにご記入下さい" & vbNewLine & "（例）" & vbNewLine & "サイズの違う2冊目以上のご注文の場合" & vbNewLine & "プレート彫刻の名前、日付など"

                    Me.Refresh()

                    Exit Sub
                End If

                ' Both streams are declared outside the Try so that the Catch can close whichever
                ' of them was opened.
                Dim sr_1 As System.IO.FileStream = Nothing
                Dim zs_1 As ICSharpCode.SharpZipLib.Zip.ZipInputStream = Nothing
                Try


                    f_WorkInstance.Label1Text = "ZIPファイルを検査しています。"

                    ToolStripStatusLabel1.Text = "ZIPファイルを検査しています。"
                    Me.Update()
                    f_WorkInstance.Update()

                    ' The zip is reopened under DName with ".zip" appended to the name passed to
                    ' zip_make2. If the password does not match the one the archive was written
                    ' with, reading throws and the catch below resets the form.
                    sr_1 = New System.IO.FileStream(DName & sendZipFname & ".zip", IO.FileMode.Open, System.IO.FileAccess.Read)
                    zs_1 = New ICSharpCode.SharpZipLib.Zip.ZipInputStream(sr_1)
                    zs_1.Password = "<ZIP_PASSWORD>"
                    Dim getCTR As Integer = 0
                    Dim pcrep As Boolean = False
                    ' GetNextEntry returns Nothing after the last entry. That is the only way out
                    ' of this loop apart from an exception.
                    While True
                        Dim z_1 As ICSharpCode.SharpZipLib.Zip.ZipEntry = zs_1.GetNextEntry()
                        If z_1 Is Nothing Then
                            Exit While
                        End If
                        '「ファイル」とは限らない
                        If z_1.IsFile Then
                            ' DoEvents lets the form repaint and handle queued messages between
                            ' entries while the archive is being read.
                            Application.DoEvents()
                            Dim needinfo As String = ""
                            needinfo = z_1.Name
                            needinfo = needinfo.ToLower
                            ' Any entry name containing "printreport", in any case, sets pcrep.
                            ' This means inside_PrintReport.txt also satisfies the check.
                            If needinfo.Contains("printreport") Then
                                pcrep = True
                            End If
                            ' Directory entries fail IsFile and are not counted, so getCTR holds
                            ' file entries only.
                            getCTR = getCTR + 1

                        End If
                    End While
                    ' The zip stream is closed before the file stream it wraps.
                    zs_1.Close()
                    sr_1.Close()

                    ' getCTR counts only the file entries in the archive, and it must equal the
                    ' CheckSum.txt line count. A mismatch is reported to the server and then the
                    ' form is reset.
                    If lnItemlist.Count() <> getCTR Then

                        ' The guard tests gStCode, but the Code field that is sent carries
                        ' gRealSTcode.
                        If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                            Dim cOsVer As String = ""
                            cOsVer = System.Environment.OSVersion.VersionString
                            sendKey = ""
                            ' Fields are joined by "<-##->", and each key is split from its value
                            ' by "<-#->". Action NG marks a failure, and the report is sent only
                            ' when gStCode, gVer and gMacAdress are all non-empty.
                            sendKey = "Action<-#->-NG<-##->Code<-#->" & gRealSTcode & "<-##->Ver<-#->P-" & gVer & "<-##->MacAddr<-#->" & gMacAdress & "<-##->JobTime<-#->" & System.DateTime.Now.ToString & "<-##->FileName<-#->" & sendZipFname & "<-##->ErrorInfo<-#->" & "ZIP検査エラー:実フォルダの内容数とZIP内のファイル数が一致しません"
                            Post_data(sendKey)

                        End If

                        MessageBox.Show("送信用ファイルを正常に処理することができませんでした。" & vbCr & "お手数をおかけいたしますがもう一度商品の登録からお願いいたします。" & vbCr & "この症状が多発する場合は弊社営業担当または技術担当までお問い合わせ下さい。", "処理に失敗しました。。", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                        ' String.Contains is case-sensitive, so the zip is deleted only when
                        ' gTarDir contains "Temp" with exactly this casing.
                        If gTarDir.Contains("Temp") = True Then
                            ' zipPath is not assigned in this handler, so it must already name the
                            ' archive by this point. It is also the path later handed to FTP_send.
                            System.IO.File.Delete(zipPath)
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
                        ToolStripStatusLabel1.Text = ""
                        lstEtcMain.Items.Clear()
                        lst_Sclool.Items.Clear()
                        txtBarcode.Text = ""
                        PCLnumber = ""
                        ResizeMemo = ""
                        Exit Sub

                    Else
                        ' A pcrep of False means that no entry name contained the report name,
                        ' even though the file count matched.
                        If pcrep = False Then
                            If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                                Dim cOsVer As String = ""
                                cOsVer = System.Environment.OSVersion.VersionString
                                sendKey = ""
                                sendKey = "Action<-#->-NG<-##->Code<-#->" & gRealSTcode & "<-##->Ver<-#->P-" & gVer & "<-##->MacAddr<-#->" & gMacAdress & "<-##->JobTime<-#->" & System.DateTime.Now.ToString & "<-##->FileName<-#->" & sendZipFname & "<-##->ErrorInfo<-#->" & "ZIP検査エラー:プリントレポートが有りません。"
                                Post_data(sendKey)

                            End If
                            MessageBox.Show("送信用ファイルを正常に処理することができませんでした。" & vbCr & "お手数をおかけいたしますがもう一度商品の登録からお願いいたします。" & vbCr & "この症状が多発する場合は弊社営業担当または技術担当までお問い合わせ下さい。", "処理に失敗しました。。", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                            If gTarDir.Contains("Temp") = True Then
                                ' This path also deletes the temporary copy through
                                ' DeleteDirectory_Resize, which the count-mismatch branch does not
                                ' do.
                                Call DeleteDirectory_Resize(gTarDir)
                                System.IO.File.Delete(zipPath)
                            End If
                            ' With deleteMemo_etc set, the memo text on frmMemo and txtPN2_4 are
                            ' cleared as well.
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
                            ToolStripStatusLabel1.Text = ""
                            lstEtcMain.Items.Clear()
                            lst_Sclool.Items.Clear()
                            txtBarcode.Text = ""
                            PCLnumber = ""
                            ResizeMemo = ""

                            Exit Sub

                        Else
                            If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                                Dim cOsVer As String = ""
                                cOsVer = System.Environment.OSVersion.VersionString
                                sendKey = ""
                                ' The success report uses Action ZIP and an Info field in place of
                                ' ErrorInfo. It is posted only when both the count check and the
                                ' report check pass and all three identifying values are present.
                                sendKey = "Action<-#->ZIP<-##->Code<-#->" & gRealSTcode & "<-##->Ver<-#->P-" & gVer & "<-##->MacAddr<-#->" & gMacAdress & "<-##->JobTime<-#->" & System.DateTime.Now.ToString & "<-##->FileName<-#->" & sendZipFname & "<-##->Info<-#->" & "ZIP検査完了"
                                Post_data(sendKey)
                            End If
                        End If
                    End If
                Catch ex As Exception

                    ' The zip file itself is left in the send folder on this path.
                    If zs_1 IsNot Nothing Then zs_1.Close()
                    If sr_1 IsNot Nothing Then sr_1.Close()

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
                    ToolStripStatusLabel1.Text = ""
                    txtBarcode.Text = ""
                    PCLnumber = ""
                    ResizeMemo = ""

                    Exit Sub
                End Try

                ' ftpTransOk starts as True and is read after FTP_send. When zipOnly is True no
                ' upload happens, and the flag stays True.
                ftpTransOk = True
                exceptionErr = False

                If zipOnly = False Then

                    f_WorkInstance.Label1Text = "FTP送信を行っています。"
                    ' The file name is saved before FTP_send. If zipPath no longer exists
                    ' afterwards, the cleanup can still find zips by that name.
                    OrgZipName = System.IO.Path.GetFileName(zipPath)
                    FTP_send(zipPath)
                    ' The progress window is closed and SendWork is cleared right after FTP_send
                    ' returns, whether or not the upload succeeded.
                    f_WorkInstance.Dispose()
                    SendWork = False
                    If ftpTransOk = True Then

                        Try

                            Try
                                ' If zipPath is missing, every .zip in the same folder whose name
                                ' contains OrgZipName is deleted.
                                If System.IO.File.Exists(zipPath) = True Then
                                    System.IO.File.Delete(zipPath)
                                Else

                                    Dim ZtrgFolder As String = ""
                                    ZtrgFolder = System.IO.Path.GetDirectoryName(zipPath)
                                    Dim zip_files() As String
                                    zip_files = System.IO.Directory.GetFiles(ZtrgFolder, "*.zip", System.IO.SearchOption.TopDirectoryOnly)
                                    If zip_files.Length > 0 Then
                                        Dim sFolder As String = ""
                                        Dim dsCnt As Integer = 0
                                        For dsCnt = 0 To zip_files.Length - 1
                                            sFolder = zip_files(dsCnt)
                                            ' Contains tests the whole path, and zipPath is
                                            ' overwritten with each match. After the loop it names
                                            ' the last file deleted.
                                            If sFolder.Contains(OrgZipName) = True Then
                                                zipPath = sFolder
                                                System.IO.File.Delete(zipPath)
                                            End If
                                        Next
                                    End If

                                End If
                            Catch ex As Exception
                                lstInfo.Items.Add(ex.Message)
                                MessageBox.Show("送信ZIPファイルの削除に失敗しました。ご確認下さい。" & vbNewLine & "ファイル名 : " & zipPath)
                            End Try


                            ' This runs only after a successful upload. The temporary copies are
                            ' removed together with the report.
                            System.IO.File.Delete(textFile)
                            Dim sales_people() As String
                            sales_people = System.IO.Directory.GetDirectories(Work_temp_Folder, "*", System.IO.SearchOption.TopDirectoryOnly)

                            If sales_people.Length > 0 Then
                                Dim sFolder As String = ""
                                Dim dsCnt As Integer = 0
                                For dsCnt = 0 To sales_people.Length - 1
                                    sFolder = sales_people(dsCnt)
                                    DeleteDirectory(sFolder)
                                Next
                            End If
                        Catch ex As Exception

                        End Try

                        If zipOnly = False Then

                            MessageBox.Show("当社からの受注メールがお客様に届くまでは受注は完了していません。" & vbCr & _
                           "もし受注メールが届かないようでしたらお問い合わせ下さい。" & vbCr & _
                           "サンプル工房本社:TEL:000-0000-0000(代)" & vbCr & _
                           "サンプル工房東支店:TEL::000-0000-0001(代)", _
                            "送信完了", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Asterisk, _
                            MessageBoxDefaultButton.Button1, _
                            MessageBoxOptions.DefaultDesktopOnly)
                        Else
                            MsgBox("ZIPファイルとして保存完了。", MsgBoxStyle.Information, "お知らせ")
                        End If

                    Else

                        MsgBox("FTPの送信に失敗しました。", MsgBoxStyle.Information, "お知らせ")

                        If delga_send = False And FF_send = False Then


                            ListBox1.Items.Clear()
                            ListBox2.Items.Clear()
                            ToolStripStatusLabel1.Text = ""
                            ListBox1.Items.Add("ここにフォルダを")
                            ListBox1.Items.Add("ドラッグ&ドロップ")
                            ListBox1.Items.Add("してください。")


                        Else

                            ListBox1.Items.Clear()
                            ListBox2.Items.Clear()
                            ToolStripStatusLabel1.Text = ""
                            ListBox1.Items.Add("プロジェクトリストから")
                            ListBox1.Items.Add("送信するプロジェクトを")
                            ListBox1.Items.Add("選択してください。")

                        End If
                        ' After a failed upload the zip and the report are deleted, but the
                        ' temporary folders in Work_temp_Folder are kept. If the first delete
                        ' throws, the second is skipped.
                        Try
                            System.IO.File.Delete(zipPath)
                            System.IO.File.Delete(textFile)

                        Catch ex As Exception

                        End Try


                    End If

                Else

                    ' With zipOnly the archive stays in sendFolder, and only the report and the
                    ' temporary folders are removed.
                    f_WorkInstance.Dispose()
                    SendWork = False
                    Try
                        System.IO.File.Delete(textFile)
                        Dim sales_people() As String
                        sales_people = System.IO.Directory.GetDirectories(Work_temp_Folder, "*", System.IO.SearchOption.TopDirectoryOnly)

                        If sales_people.Length > 0 Then
                            Dim sFolder As String = ""
                            Dim dsCnt As Integer = 0
                            For dsCnt = 0 To sales_people.Length - 1
                                sFolder = sales_people(dsCnt)
                                DeleteDirectory(sFolder)
                            Next
                        End If


                    Catch ex As Exception
                    End Try
                End If

            Else

                f_WorkInstance.Dispose()
                SendWork = False
                If reportErr = True Then
                    MessageBox.Show("オーダ用のファイルの作成に失敗しました。再度ファイルの登録をお願いいたします。", "エラー", MessageBoxButtons.OK)
                    enable_controll()
                    lstpic.Items.Clear()
                    lstpic.Items.Add("ご注文いただくフォルダを、ここにドラッグ＆ドロップしてください")
                    lstPrntMain.Items.Clear()
                    lstPrntMain.Visible = True
                    lstPN2_2.Items.Clear()
                    lstPN2_6.Items.Clear()
                    ListBox1.Items.Clear()
                    ListBox2.Items.Clear()
                    ToolStripStatusLabel1.Text = ""
                    lstEtcMain.Items.Clear()
                    lst_Sclool.Items.Clear()
                    txtBarcode.Text = ""
                    PCLnumber = ""


                    enable_controll()
                    ' orderPanel(0) to orderPanel(ctrCnt - 1) are taken off pnlPrntBody.
                    If ctrCnt <> 0 Then
                        Dim D As Integer = 0
                        Dim pN As Panel
                        For D = 0 To ctrCnt - 1

                            pN = orderPanel(D)

                            ' Controls.Remove only detaches each panel from pnlPrntBody. The
                            ' panels are not disposed, and orderPanel still holds them.
                            pnlPrntBody.Controls.Remove(pN)
                        Next
                    End If
                    ' lblTarDir is cleared, so the next click is refused by the empty-target check
                    ' until a folder is registered again.
                    lblTarDir.Text = ""
                    Try
                        System.IO.File.Delete(zipPath)
                        System.IO.File.Delete(textFile)

                    Catch ex As Exception

                    End Try
                    Dim sales_people() As String
                    sales_people = System.IO.Directory.GetDirectories(Work_temp_Folder, "*", System.IO.SearchOption.TopDirectoryOnly)

                    If sales_people.Length > 0 Then
                        Dim sFolder As String = ""
                        Dim dsCnt As Integer = 0
                        For dsCnt = 0 To sales_people.Length - 1
                            sFolder = sales_people(dsCnt)
                            DeleteDirectory(sFolder)
                        Next
                    End If
                    Exit Sub
                End If
            End If
            ' The successful upload, the failed upload and the zip-only save all continue from
            ' here.
            enable_controll()

            If ListBox1.Items.Count <> 0 Then

                ListBox1.Items.Clear()
                ListBox2.Items.Clear()

            End If

            ' An FTP connect error exits before backup_log and the form reset, so the order fields
            ' stay filled in for a retry.
            If ftpTransOk = True Then
                ToolStripStatusLabel1.Text = "処理完了。"

            ElseIf FtpCnectErr = True Then
                MsgBox("FTPの接続に失敗しました。再度ファイルの登録からお願いいたします。", MsgBoxStyle.Information, "注意")
                Try
                    ' On a connection error the zip is deleted, but the temporary copy and the
                    ' report remain.
                    System.IO.File.Delete(zipPath)
                Catch ex As Exception
                    lstInfo.Items.Add(ex.Message)
                End Try
                Exit Sub
            End If
            ' backup_log runs after a successful upload, after a zip-only save, and after any
            ' upload failure other than a connection error.
            Call backup_log()

            ' Button2, the No answer, is the default, so pressing Enter closes the form.
            rlt = MessageBox.Show("続けて作業されますか？" & vbNewLine & "「いいえ」を押すと終了します", "処理完了", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)


            ' Me.Close does not end this handler. The reset below still runs after the close
            ' request.
            If rlt = Windows.Forms.DialogResult.No Then

                ' The named window is brought to the front before this form closes.
                ActivateWindow("あるばむくん DelgaEditor LORVARA AlbumSE Ver7.96")
                Me.Close()
            End If


            If delga_send = False And FF_send = False Then
                ListBox1.Items.Clear()
                ListBox2.Items.Clear()
                ToolStripStatusLabel1.Text = ""
                ListBox1.Font = New System.Drawing.Font("MS UI Gothic", 16.0!, System.Drawing.FontStyle.Bold)

                ListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(186, Byte), Integer))
                ListBox1.ForeColor = System.Drawing.Color.Black
                ListBox1.Items.Add("ここにフォルダを")
                ListBox1.Items.Add("ドラッグ&ドロップ")
                ListBox1.Items.Add("してください。")
            Else
                ListBox1.Items.Clear()
                ListBox2.Items.Clear()
                ToolStripStatusLabel1.Text = ""

                ListBox1.Font = New System.Drawing.Font("MS UI Gothic", 16.0!, System.Drawing.FontStyle.Bold)

                ' In project mode ListBox1 stops accepting drops, and only the project placeholder
                ' lines are shown.
                ListBox1.AllowDrop = False
                ListBox1.ScrollAlwaysVisible = False
                ListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(186, Byte), Integer))
                ListBox1.ForeColor = System.Drawing.Color.Black
                ListBox1.Items.Add("プロジェクトリストから")
                ListBox1.Items.Add("送信するプロジェクトを")
                ListBox1.Items.Add("選択してください。")

            End If

            ComboBox4.Text = "1"
            cmbMiniQuantity_1.Text = "0"
            Button1.BackColor = System.Drawing.SystemColors.ButtonShadow
            TextBox2.Text = "上記以外のご注文についてはコチラにご記入下さい" & vbNewLine & "（例）" & vbNewLine & "サイズの違う2冊目以上のご注文の場合" & vbNewLine & "プレート彫刻の名前、日付など"

            Dim year_Folder As String = ""

            ' gTarDir still pointed at the temporary copy. Clearing it means a new folder must be
            ' registered before the next send.
            gTarDir = ""
            lst_Sclool.Items.Clear()
            lstEtcMain.Items.Clear()
            lstPrntMain.Items.Clear()
            lstpic.Items.Clear()

            lst_Sclool.Items.Clear()
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            ToolStripStatusLabel1.Text = ""
            ' This runs after the placeholder was assigned, so with deleteMemo_etc set the note
            ' box ends up empty. On the next click the empty text does not match the placeholder,
            ' so the folder line is appended after a line break and the note starts with an empty
            ' line.
            If deleteMemo_etc = True Then
                TextBox2.Text = ""
            End If
            lblTarDir.Text = ""

            txtBarcode.Text = ""

            PCLnumber = ""

            ' All photorun settings, MakePhotoRunData_Orignal included, and both request buttons
            ' return to their initial text and colour. A photorun request therefore does not carry
            ' into the next order.
            MakePhotoRunData = False
            sendPhotoRun = False

            PR_Move = ""
            PR_Photo = ""
            PR_SOUCE = ""

            Button7.Text = "フォトランのお申し込み"
            Button8.Text = "フォトランのお申し込み"
            MakePhotoRunData = False
            MakePhotoRunData_Orignal = False
            sendPhotoRun = False
            Button7.ForeColor = SystemColors.ControlText
            Button8.ForeColor = SystemColors.ControlText

            Me.Refresh()


        End If

        Exit Sub

    End Sub

End Class
