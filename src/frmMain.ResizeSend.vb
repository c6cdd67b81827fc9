' Handles the resize-and-send button of the main form: it checks the user settings, category, memo
' and (for the inner panel) barcode, then runs the alert, option and action dialogs. It next
' rebuilds the order under gTarDir, where each image is either passed to Resize_img or copied
' unchanged, and each accepted document is copied with its subfolder. A print report and
' CheckSum.txt listing every file name are written, the files on disk are counted against that
' list, a log is written, and gTarDir is zipped through zip_make2. The archive is then reopened to
' count its entries and look for the report, the result is posted with Post_data, and the archive
' is sent with FTP_send unless zipOnly is set. Form-level flags such as nonRisize,
' nonRisize_check, ReSize_Err, reportErr, zipErr, ftpTransOk, canceled and UserCancel carry state
' between this handler and the methods and dialogs it calls. Failure paths dispose the work
' window, clear SendWork and in many cases reset the order lists before returning.
Imports System
Imports System.IO
Imports System.Collections.Generic
Imports System.Text
Imports System.ComponentModel
Imports System.Timers
Imports Leadtools
Imports Leadtools.Codecs
Imports Leadtools.WinForms
Imports System.Security.Cryptography
Imports System.Drawing.Imaging
Imports System.Windows
Imports System.Windows.Forms
Imports System.Threading.Thread
Imports Microsoft.VisualBasic
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft.VisualBasic.Compatibility
Imports System.Web
Imports System.Diagnostics.Process


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns early at the first failed check or cancelled dialog. The whole build-and-send
    ''' sequence runs only when txtPN2_6 holds the base folder of the order.
    ''' </summary>
    Private Sub btnRszSend_Click(sender As Object, e As EventArgs) Handles btnRszSend.Click
        ' ResizeMemo collects document names later in this handler and is cleared again on the
        ' exit paths below; SendWork stays False until the work window is shown.
        ResizeMemo = ""
        SendWork = False

        ' The caption of the selected tab becomes both tar_App and gORDER_TYPE, so the order type
        ' follows whichever tab is open when the button is pressed.
        tar_App = TabControl1.SelectedTab.Text

        gORDER_TYPE = tar_App
        ' nonRisize starts False on each click; it is later switched by the product option and
        ' then per folder inside the copy loop.
        nonRisize = False
        Dim dl As New List(Of String)
        ' The barcode is required only when the inner panel is visible and gUseOffice is set; an
        ' empty box gets the focus back and the handler ends.
        If pnl_inner.Visible And gUseOffice Then
            If txtBarcode.Text = "" Then
                MessageBox.Show("バーコードを入力して下さい。")
                txtBarcode.Focus()
                Exit Sub
            End If


        End If

        '検査処理 ここから

        If gStName = "" Or gStCode = "" Or gemailAdress = "" Then
            ' Sending is refused while any one of store name, store code or email address is
            ' empty.
            MsgBox("ユーザー設定が完了していないため送信出来ません。", MsgBoxStyle.Information, "注意")
            Exit Sub
        End If


        ' The category combo counts as unselected while it still shows its prompt text (containing
        ' カテゴリーを) or is empty.
        If cmbRszCategory.Text.Contains("カテゴリーを") Or cmbRszCategory.Text = "" Then
            MsgBox("カテゴリーをお選び下さい。", MsgBoxStyle.Information, "注意")
            Exit Sub
        End If

        ' txtPN2_4 equal to exactly the three labels with nothing after the colons means the memo
        ' fields were left blank; any typed value makes the text differ and lets the check pass.
        If txtPN2_4.Text = "イベント名 : " & vbNewLine & _
                            "イベントID : " & vbNewLine & _
                            "パスワード : " Then
            MsgBox("e-selectの発注に必要な項目が記入されていません。メモをご確認下さい。", MsgBoxStyle.Information, "注意")
            Exit Sub
        End If

        '検査処理 ここまで
        Me.Refresh()

        ' go_Encrypt is set from whether the chosen store name contains one fixed marker string;
        ' nothing else in this handler reads it.
        If cmbStName.Text.Contains("らくらくかんたんe-select") Then
            go_Encrypt = True
        Else
            go_Encrypt = False

        End If
        Try


            ' The alert runs only when st_kind has more than one character. If st_kind is Nothing
            ' the Length access throws, and the catch skips the alert instead of failing the
            ' click.
            If st_kind.Length > 1 Then
                UserCancel = False
                Dim fAlert As New frmAlert
                fAlert.ShowDialog()
                ' Store code and name are read back from the controls after the alert closes and
                ' before the cancel test, so they are refreshed even when the user cancels.
                gStCode = txtStCode.Text
                gStName = cmbStName.Text
                If UserCancel = True Then Exit Sub
            End If
        Catch ex As Exception
            ResizeMemo = ""
        End Try
        ' The bag number is advanced before the option and action dialogs, so a cancel in either
        ' one still leaves gFukuroNo incremented; its seven-digit form later names the archive.
        gFukuroNo = gFukuroNo + 1
        WrigtSetting()
        ' UserCancel is cleared before each dialog and read after ShowDialog returns, so only a
        ' cancel from that dialog stops the handler.
        UserCancel = False
        Dim fOption As New frmOption
        fOption.ShowDialog()

        If UserCancel = True Then Exit Sub

        ' nextAction is cleared first, so closing FrmAction without a choice leaves it empty and
        ' ends the handler.
        nextAction = ""

        Dim FrmAction As New FrmAction
        FrmAction.ShowDialog()
        If nextAction = "" Then
            ResizeMemo = ""
            Exit Sub
        End If
        ' 保存 selects saveOnlySendFolder; any other action uses zipsavePath, which is created when
        ' it does not exist.
        If nextAction = "保存" Then

            sendFolder = saveOnlySendFolder
        Else
            sendFolder = zipsavePath
            If Directory.Exists(sendFolder) = False Then
                Directory.CreateDirectory(sendFolder)
            End If
        End If

        ' sendkind marks this send as a picture order; this handler does not read it again.
        sendkind = "pic"

        Dim eachFolder As String
        Dim cnt As Integer

        ' All building, checking and sending happens inside this block. With txtPN2_6 empty, the
        ' handler only clears ResizeMemo at its end.
        If txtPN2_6.Text <> "" Then
            Dim Work_length As Integer = 0
            Dim fname As String = ""
            Dim Work_Order_length As Integer
            Work_length = sendFolder.Length
            Work_Order_length = 0
            Work_Order_length = txtPN2_6.Text.Length
            Try
                ' fname is the last segment of the base folder, e.g. C:\orders\SchoolA gives
                ' SchoolA and later the tree SchoolA_mini. A base ending in a separator gives an
                ' empty name, and if GetFileName throws, tmp is used.
                fname = System.IO.Path.GetFileName(txtPN2_6.Text)
            Catch ex As Exception
                fname = "tmp"
            End Try
            ToolStripStatusLabel1.Text = ""

            Me.Update()
            ' Controls stay disabled from here until enable_controll runs on the way out.
            not_enable_conyroll()

            ' canceled is cleared before the work window opens; the copy loop checks it before
            ' every file.
            canceled = False
            Dim nonRsize_and_Copy As Boolean = False
            ' These product options (SK or SG sizes in either option combo) switch the whole order
            ' to copy-only. nonRsize_and_Copy also stops the per-folder rules from turning
            ' resizing back on.
            If cmbRszOption.Text.Contains("SK (305x760)") Or cmbRszOption.Text.Contains("SG (305x760)") Or cmbRszOption.Text.Contains("Sロング-SK-10") Or cmbRszOption.Text.Contains("Sロング-SG-8") Or cmbRszOption2.Text.Contains("SG") Or cmbRszOption2.Text.Contains("SK") Then
                nonRisize = True
                nonRsize_and_Copy = True
            End If
            ' The work window is shown modeless with this form as owner, so the handler keeps
            ' running while it is visible; the exit paths below dispose it.
            f_WorkInstance = New FrmWork
            f_WorkInstance.StartPosition = FormStartPosition.CenterParent

            f_WorkInstance.Show(Me)
            SendWork = True

            ' Three modes result: resize (nonRisize and chkNonRsz both False), copy-all chosen
            ' through chkNonRsz (nonRisize_check True), and copy forced by the product option
            ' (nonRisize True, nonRisize_check left unchanged).
            If nonRisize = False Then
                If chkNonRsz.Checked = False Then
                    ToolStripStatusLabel1.Text = "リサイズを開始します。"
                    f_WorkInstance.Label1Text = "テンポラリーフォルダーにリサイズデータコピーしてます。"

                    ' nonRisize_check picks the branch used in the copy loop and decides which of
                    ' the two document-copy loops runs.
                    nonRisize_check = False

                Else
                    MsgBox("リサイズせずに送信します。", MsgBoxStyle.Information, "りさいず")
                    f_WorkInstance.Label1Text = "ファイルをコピーします。"
                    ToolStripStatusLabel1.Text = "テンポラリーフォルダーにコピーしてます。"
                    nonRsize_and_Copy = True
                    ' With nonRisize_check True every image goes through the plain copy branch, so
                    ' the 集合 folder rule has no effect on the result.
                    nonRisize_check = True


                End If
            Else
                MsgBox("この商品の場合はリサイズせずに送信します。", MsgBoxStyle.Information, "りさいず")
                ToolStripStatusLabel1.Text = "ファイルをコピーします。"
                f_WorkInstance.Label1Text = "テンポラリーフォルダーにコピーしてます。"


            End If



            Me.Update()

            Dim f_memo As String = ""

            ' An empty file list skips to the message that there are no images and ends the
            ' handler. The progress bar runs from 0 to the item count, and Value reaches count - 1
            ' at the last file.
            If lstPN2_2.Items.Count <> 0 Then
                ToolStripProgressBar1.Maximum = lstPN2_2.Items.Count
                ToolStripProgressBar1.Minimum = 0
                Try
                    If lstPN2_2.Items.Count <> 0 Then
                        chackRightChar(Work_temp_Folder)
                        ' gTarDir is built from DName as it stands after
                        ' chackRightChar(Work_temp_Folder), followed by fname and _mini.
                        gTarDir = DName & fname & "_mini\"
                        Try
                            ' A tree left from an earlier run is removed first, so stale files
                            ' cannot enter the archive or the later file count. A failed delete is
                            ' ignored and the folder is reused.
                            If Directory.Exists(gTarDir) Then
                                DeleteDirectory_Resize(gTarDir)
                            End If
                        Catch ex As Exception
                            ResizeMemo = ""
                        End Try
                        If Directory.Exists(gTarDir) = False Then
                            Directory.CreateDirectory(gTarDir)
                        End If
                        eachFolder = ""

                        ' Each entry of lstPN2_2 is a full path. Image extensions are resized or
                        ' copied here, document extensions are accepted and copied in a later
                        ' loop, and any other extension aborts the whole send.
                        For cnt = 0 To lstPN2_2.Items.Count - 1
                            Dim sstr As String
                            Dim extstr As String
                            chackRightChar(txtPN2_6.Text)

                            Dim fname1 As String = lstPN2_2.Items(cnt)

                            sstr = ""
                            sstr = Path.GetFileName(fname1)

                            extstr = System.IO.Path.GetExtension(fname1)
                            ' The extension is lowered, so .JPG and .jpg match the same list.
                            extstr = extstr.ToLower

                            If extstr = ".bmp" Or extstr = ".jpg" _
                                           Or extstr = ".jpeg" Or extstr = ".gif" _
                                           Or extstr = ".pct" Or extstr = ".pict" _
                                           Or extstr = ".png" _
                                           Or extstr = ".psd" Or extstr = ".row" _
                                           Or extstr = ".tif" Or extstr = ".wmf" Then
                                If IO.File.Exists(fname1) Then
                                    '''' ''ここはリサイズするファイルなのでいちいちテンポラリに送るためフォルダ階層をチェックしなければならない。

                                    If sstr = "PrintReport.txt" Then Continue For

                                    ' Hidden images are skipped and listed in lstInfo; the later
                                    ' on-disk count ignores hidden files as well.
                                    Dim fl As New IO.FileInfo(fname1)

                                    If (fl.Attributes And IO.FileAttributes.Hidden) = IO.FileAttributes.Hidden Then
                                        lstInfo.Items.Add(fname1 & "隠しファイル属性があります")
                                        Continue For

                                    Else

                                    End If

                                    ' eachFolder becomes the file's folder relative to the base
                                    ' folder txtPN2_6, so the source hierarchy is rebuilt under
                                    ' gTarDir.
                                    eachFolder = System.IO.Path.GetDirectoryName(fname1)

                                    If txtPN2_6.Text.Length < eachFolder.Length Then

                                        ' When the base is a drive root such as D:\, the root
                                        ' already ends with a separator, so only its length is
                                        ' cut: D:\orders\A gives orders\A.
                                        If txtPN2_6.Text = System.IO.Path.GetPathRoot(fname1) Then
                                            eachFolder = eachFolder.Substring(txtPN2_6.Text.Length, eachFolder.Length - txtPN2_6.Text.Length)
                                            If Directory.Exists(gTarDir & eachFolder) = False Then
                                                Directory.CreateDirectory(gTarDir & eachFolder)
                                            End If

                                            eachFolder = eachFolder & "\"

                                            ' Files under a relative folder containing 集合 are
                                            ' copied without resizing. Outside such folders the
                                            ' flag is switched back off unless nonRsize_and_Copy
                                            ' forces copying for the whole order.
                                            If eachFolder.Contains("集合") Then
                                                nonRisize = True
                                            ElseIf nonRisize = True Then
                                                If nonRsize_and_Copy = False Then nonRisize = False
                                            Else
                                                nonRisize = False

                                            End If

                                        Else
                                            ' Otherwise the separator after the base is cut as
                                            ' well: base C:\orders and folder C:\orders\A\B give
                                            ' A\B, and a trailing separator is added below.
                                            eachFolder = eachFolder.Substring(txtPN2_6.Text.Length + 1, eachFolder.Length - txtPN2_6.Text.Length - 1)

                                            If Directory.Exists(gTarDir & eachFolder) = False Then
                                                Directory.CreateDirectory(gTarDir & eachFolder)
                                            End If

                                            eachFolder = eachFolder & "\"

                                            If eachFolder.Contains("集合") Then
                                                nonRisize = True
                                            ElseIf nonRisize = True Then
                                                If nonRsize_and_Copy = False Then nonRisize = False
                                            Else
                                                nonRisize = False

                                            End If

                                        End If


                                    Else
                                        ' A file directly in the base folder keeps eachFolder
                                        ' empty and skips the 集合 rule, so nonRisize keeps the
                                        ' value left by the previous file.
                                        eachFolder = ""

                                    End If
                                    ' A cancel seen here disposes the work window, deletes the
                                    ' whole gTarDir tree and ends the handler.
                                    If canceled = True Then
                                        f_WorkInstance.Dispose()
                                        SendWork = False
                                        MessageBox.Show(Me, "ユーザーにより中止されました。")
                                        canceled = False
                                        If Directory.Exists(gTarDir) Then
                                            Directory.Delete(gTarDir, True)
                                        End If

                                        Exit Sub
                                    End If

                                    ' In the default mode the file goes to Resize_img or is
                                    ' copied, depending on nonRisize; in copy-all mode it is
                                    ' always copied. File.Copy with True overwrites an existing
                                    ' target.
                                    If nonRisize_check = False Then
                                        If nonRisize = False Then

                                            Resize_img(fname1, gTarDir & eachFolder & Path.GetFileName(fname1))

                                        Else

                                            File.Copy(fname1, gTarDir & eachFolder & Path.GetFileName(fname1), True)

                                        End If
                                    Else
                                        Try
                                            If File.Exists(fname1) Then
                                                ' In copy-all mode the ReadOnly attribute of the
                                                ' source is cleared before copying. Any error while
                                                ' doing so is ignored, and the copy is attempted
                                                ' anyway.
                                                Dim attr As System.IO.FileAttributes = File.GetAttributes(fname1)
                                                If (attr And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
                                                    attr = attr And (Not FileAttributes.ReadOnly)
                                                    File.SetAttributes(fname1, attr)

                                                End If
                                            End If
                                        Catch ex As Exception
                                        End Try

                                        File.Copy(fname1, gTarDir & eachFolder & Path.GetFileName(fname1), True)

                                    End If

                                    ' ReSize_Err is read after the copy or resize and cleared at
                                    ' the end of each file. On an error the name is added to
                                    ' f_memo only in copy-all mode, and then as the full path; in
                                    ' the default mode it is left out, so CheckSum.txt gets one
                                    ' line fewer.
                                    If ReSize_Err = True Then
                                        lstPN2Info.Items.Add(Path.GetFileName(fname1) & "リサイズエラー発生")
                                        MessageBox.Show("リサイズエラー発生 : " & Path.GetFileName(fname1) & vbCrLf & "ファイルをご確認下さい。")
                                        If nonRisize_check = True Then
                                            f_memo = f_memo & fname1 & vbCrLf
                                        End If
                                    Else
                                        ' f_memo gathers one name per line and becomes
                                        ' CheckSum.txt, whose line count the later checks compare
                                        ' with the files on disk and in the archive.
                                        f_memo = f_memo & Path.GetFileName(fname1) & vbCrLf

                                    End If

                                    ' DoEvents handles pending window messages between files, so
                                    ' input to the modeless work window can be processed before
                                    ' the canceled check of the next file. The GC.Collect call
                                    ' runs once per file.
                                    Application.DoEvents()
                                    ToolStripProgressBar1.Value = cnt
                                    Me.Update()
                                    System.GC.Collect()
                                    ReSize_Err = False

                                Else
                                    ' A listed image that no longer exists aborts the send. The
                                    ' tree is deleted only when gTarDir contains Temp, the memo is
                                    ' cleared when deleteMemo_etc is set, and all order lists are
                                    ' reset to the drop prompt.
                                    MessageBox.Show("ファイルが見つかりませんでした。" & vbCr & _
                                                    "お手数をおかけいたしますがもう一度商品の登録からお願いいたします。" & vbCr & _
                                                    "この症状が多発する場合は弊社営業担当または技術担当までお問い合わせ下さい。", _
                                                    "エラーが発生の可能性あり。", _
                                                    MessageBoxButtons.OK, _
                                                    MessageBoxIcon.Information, _
                                                    MessageBoxDefaultButton.Button1, _
                                                    MessageBoxOptions.DefaultDesktopOnly)

                                    If gTarDir.Contains("Temp") Then
                                        DeleteDirectory_Resize(gTarDir)
                                    End If
                                    If deleteMemo_etc = True Then

                                        frmMemo.TextBox1.Text = ""
                                        txtPN2_4.Text = ""
                                    End If

                                    ToolStripProgressBar1.Value = 0

                                    enable_controll()

                                    f_WorkInstance.Dispose()
                                    SendWork = False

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
                                    ToolStripStatusLabel1.Text = ""
                                    txtBarcode.Text = ""

                                    PCLnumber = ""
                                    ResizeMemo = ""
                                    Exit Sub

                                End If
                            ElseIf extstr = ".xls" Or extstr = ".csv" _
                                            Or extstr = ".txt" Or extstr = ".text" _
                                            Or extstr = ".doc" _
                                            Or extstr = ".docx" Or extstr = ".xlsx" _
                                            Or extstr = ".pdf" Then
                            Else

                                ' An extension in neither list, or no extension at all, ends the
                                ' handler before anything is zipped; the partly filled gTarDir is
                                ' left in place.
                                MsgBox("対応外のファイルが含まれています。ご確認ください。", MsgBoxStyle.Information, "注意")

                                f_WorkInstance.Dispose()
                                SendWork = False
                                enable_controll()
                                Exit Sub
                            End If

                        Next
                        ' nonRisize is cleared after the loop so the per-folder value does not
                        ' carry into the next click.
                        nonRisize = False


                        ToolStripProgressBar1.Value = 0
                        ToolStripStatusLabel1.Text = "リサイズ完了。"

                        Me.Update()
                    End If
                Catch ex As Exception
                    ' After an exception in this block the work window is disposed, but the
                    ' handler does not return; it goes on to the document copy and report steps.
                    ResizeMemo = ""
                    f_WorkInstance.Dispose()
                    SendWork = False
                End Try

            Else

                ' A list with no entries at all ends the handler here.
                MsgBox("画像ファイルがありません。", MsgBoxStyle.Information, "注意")


                f_WorkInstance.Dispose()
                SendWork = False
                enable_controll()
                Exit Sub

            End If
            '' ''ここからstは画像以外をtmp直下に送り込んでしまうため、画像の中にあるものを結合させます。

            If lstPN2_2.Items.Count <> 0 Then
                ' Exactly one of this loop and the next one runs, chosen by nonRisize_check. Both
                ' copy every accepted document except PrintReport.txt and record it in ResizeMemo,
                ' txtPN2_2 and f_memo.
                If nonRisize_check = False Then
                    Dim cnt2 As Integer = 0
                    Dim fname2 As String = ""
                    Dim fname2_only As String = ""
                    Dim exName As String = ""
                    Dim tmpA As String = ""
                    ' Documents are matched by the same lowered-extension list that the first loop
                    ' let through without copying.
                    For cnt2 = 0 To lstPN2_2.Items.Count - 1
                        fname2 = lstPN2_2.Items(cnt2)
                        exName = System.IO.Path.GetExtension(fname2)
                        exName = exName.ToLower
                        Dim fname_only As String = ""
                        fname_only = System.IO.Path.GetFileName(fname2)
                        If exName = ".xls" Or exName = ".csv" _
                              Or exName = ".txt" Or exName = ".text" _
                              Or exName = ".doc" _
                              Or exName = ".docx" Or exName = ".xlsx" _
                              Or exName = ".pdf" Then

                            If fname_only = "PrintReport.txt" Then
                                Continue For
                            End If

                            ' tmpA keeps its leading separator, for example "C:\orders\A\memo.txt"
                            ' gives "\memo.txt". File.Copy does not create folders, so the
                            ' document's subfolder is created first.
                            tmpA = fname2.Substring(txtPN2_6.Text.Length, fname2.Length - txtPN2_6.Text.Length)

                            Directory.CreateDirectory(System.IO.Path.GetDirectoryName(gTarDir & "\" & tmpA))
                            File.Copy(fname2, gTarDir & "\" & tmpA, True)
                            fname2_only = System.IO.Path.GetFileName(fname2)

                            ' ResizeMemo gets the bare file name, while txtPN2_2 gets the full
                            ' source path after a 画像以外のファイル label, one entry per document.
                            ResizeMemo = ResizeMemo & fname2_only & vbCrLf
                            If txtPN2_2.Text = "" Then
                                txtPN2_2.Text = "画像以外のファイル:" & fname2 & vbCrLf
                            Else
                                txtPN2_2.Text = txtPN2_2.Text & vbCrLf & "画像以外のファイル:" & fname2 & vbCrLf
                            End If

                            f_memo = f_memo & System.IO.Path.GetFileName(fname2) & vbCrLf
                        End If

                    Next
                End If
            End If
            If lstPN2_2.Items.Count <> 0 Then
                ' Copy-all counterpart of the loop above, with the same body and the same target
                ' paths.
                If nonRisize_check = True Then
                    Dim cnt2 As Integer = 0
                    Dim fname2 As String = ""
                    Dim fname2_only As String = ""
                    Dim exName As String = ""
                    Dim tmpA As String = ""
                    For cnt2 = 0 To lstPN2_2.Items.Count - 1
                        fname2 = lstPN2_2.Items(cnt2)
                        exName = System.IO.Path.GetExtension(fname2)
                        exName = exName.ToLower
                        Dim fname_only As String = ""
                        fname_only = System.IO.Path.GetFileName(fname2)
                        If exName = ".xls" Or exName = ".csv" _
                              Or exName = ".txt" Or exName = ".text" _
                              Or exName = ".doc" _
                              Or exName = ".docx" Or exName = ".xlsx" _
                              Or exName = ".pdf" Then

                            If fname_only = "PrintReport.txt" Then
                                Continue For
                            End If

                            tmpA = fname2.Substring(txtPN2_6.Text.Length, fname2.Length - txtPN2_6.Text.Length)

                            Directory.CreateDirectory(System.IO.Path.GetDirectoryName(gTarDir & "\" & tmpA))
                            File.Copy(fname2, gTarDir & "\" & tmpA, True)
                            fname2_only = System.IO.Path.GetFileName(fname2)

                            ResizeMemo = ResizeMemo & fname2_only & vbCrLf
                            If txtPN2_2.Text = "" Then
                                txtPN2_2.Text = "画像以外のファイル:" & fname2 & vbCrLf
                            Else
                                txtPN2_2.Text = txtPN2_2.Text & vbCrLf & "画像以外のファイル:" & fname2 & vbCrLf
                            End If

                            f_memo = f_memo & System.IO.Path.GetFileName(fname2) & vbCrLf

                        End If

                    Next
                End If
            End If

            Me.Update()

            '' ''画像以外をリサイズ先フォルダーにコピーしてあげないと送信禁止ファイルとみなされる

            make_printreport_resize()
            ' reportErr is read after make_printreport_resize. On failure the tree is removed when
            ' its path contains Temp, the order lists are reset, and the handler ends.
            If reportErr Then
                If gTarDir.Contains("Temp") Then
                    DeleteDirectory_Resize(gTarDir)
                End If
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

                f_WorkInstance.Dispose()
                SendWork = False

                ToolStripProgressBar1.Value = 0

                Exit Sub
            End If

            ' The report and CheckSum.txt are written under DName as it stands after
            ' chackRightChar(gTarDir).
            chackRightChar(gTarDir)
            Dim PrLogPath As String = ""
            ' The report is named inside_PrintReport.txt when the inner panel is visible with
            ' gUseOffice, otherwise PrintReport.txt. Both names are deleted first, so exactly one
            ' report sits in the folder for the counts below.
            If pnl_inner.Visible And gUseOffice Then

                PrLogPath = DName & "inside_" & "PrintReport.txt"

            Else

                PrLogPath = DName & "PrintReport.txt"

            End If
            If File.Exists(DName & "inside_" & "PrintReport.txt") Then
                File.Delete(DName & "inside_" & "PrintReport.txt")
            End If
            If File.Exists(DName & "PrintReport.txt") Then
                File.Delete(DName & "PrintReport.txt")
            End If
            ' Code page 932 is Shift JIS, the same encoding CheckSum.txt is read back with below.
            ' printL is written as it stands after make_printreport_resize.
            Dim enc_p As Encoding = Encoding.GetEncoding(932)
            Dim prw As New StreamWriter(PrLogPath, False, enc_p)
            prw.Write(printL)
            prw.Close()

            ' The report name and then CheckSum.txt itself are appended as the last two lines, so
            ' CheckSum.txt holds two lines beyond the copied files.
            If pnl_inner.Visible And gUseOffice Then

                f_memo = f_memo & "inside_PrintReport.txt" & vbCrLf

            Else

                f_memo = f_memo & "PrintReport.txt" & vbCrLf

            End If


            ' No line break follows CheckSum.txt, so ReadLine returns it as the final line without
            ' an extra empty line.
            f_memo = f_memo & "CheckSum.txt"


            Dim fmemo_path As String = ""
            chackRightChar(gTarDir)
            fmemo_path = ""
            fmemo_path = DName & "CheckSum.txt"

            Dim enc_tar As Encoding = Encoding.GetEncoding(932)
            Dim writer2 As New StreamWriter(fmemo_path, False, enc_tar)

            writer2.Write(f_memo)
            writer2.Close()
            Try
                ' Each line of CheckSum.txt becomes one entry of dl. dl.Count is the expected
                ' count for both the disk check and the archive check.
                Dim sr As New System.IO.StreamReader( _
                       fmemo_path, _
                       System.Text.Encoding.GetEncoding("shift_jis"))
                '読み込みできる文字がなくなるまで繰り返す

                While sr.Peek() > -1
                    'ファイルを 1 行ずつ読み込む
                    Dim line As String = sr.ReadLine()
                    dl.Add(line)
                End While
                'ファイルを閉じる
                sr.Close()

                Dim str() As String
                ' Every file under DName, in all subfolders, is listed; hidden ones are reported
                ' to lstInfo and the rest are counted in chkfcnt. The report and CheckSum.txt sit
                ' under DName too, which is why both also appear as lines in dl.
                str = System.IO.Directory.GetFiles(DName, "*", System.IO.SearchOption.AllDirectories)
                Dim stv As Integer = 0
                Dim chkfcnt As Integer = 0
                For stv = 0 To str.Length - 1

                    Dim fl As New IO.FileInfo(str(stv))

                    If (fl.Attributes And IO.FileAttributes.Hidden) = IO.FileAttributes.Hidden Then
                        lstInfo.Items.Add(str(stv) & "隠しファイル属性があります")

                    Else
                        chkfcnt = chkfcnt + 1
                    End If
                Next

                ' Worked example: lstPN2_6 holds 5 entries, one containing PrintReport.txt, so
                ' realOrderNum is 4. CheckSum.txt then needs 6 lines (4 files, report,
                ' CheckSum.txt), and DName must hold 6 non-hidden files. Only the first
                ' PrintReport entry is subtracted.
                Dim strF As String = ""
                Dim f_i As Integer = 0
                Dim realOrderNum As Integer = lstPN2_6.Items.Count
                Dim chkPrReport As Boolean = False
                For f_i = 0 To lstPN2_6.Items.Count - 1
                    strF = lstPN2_6.Items(f_i)
                    If strF.Contains("PrintReport.txt") Then
                        chkPrReport = True
                        realOrderNum = realOrderNum - 1
                        Exit For
                    End If
                Next


                'ここで比較検査だ
                If chkfcnt <> dl.Count Or realOrderNum <> dl.Count - 2 Then

                    ' Either mismatch aborts: DName is deleted when gTarDir contains Temp, the
                    ' memo is cleared when deleteMemo_etc is set, and the order lists are reset.
                    MessageBox.Show("ご注文として登録されたファイルが見つかりませんでした。" & vbCr & _
                                  "お手数をおかけいたしますがもう一度商品の登録からお願いいたします。" & vbCr & _
                                  "この症状が多発する場合は弊社営業担当または技術担当まで" & vbCr & _
                                  "ご連絡をお願いいたします。", _
                                  "処理に失敗しました。", _
                                  MessageBoxButtons.OK, _
                                  MessageBoxIcon.Information, _
                                  MessageBoxDefaultButton.Button1, _
                                  MessageBoxOptions.DefaultDesktopOnly)

                    If gTarDir.Contains("Temp") Then
                        DeleteDirectory_Resize(DName)
                    End If

                    f_WorkInstance.Dispose()
                    SendWork = False
                    If deleteMemo_etc = True Then

                        frmMemo.TextBox1.Text = ""
                        txtPN2_4.Text = ""
                    End If
                    ToolStripProgressBar1.Value = 0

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
                ' An exception during the count check closes the work window, re-enables the
                ' controls and ends the handler.
                f_WorkInstance.Dispose()
                SendWork = False
                MessageBox.Show("送信用ファイルを正常に処理することができませんでした。", "処理に失敗しました。", MessageBoxButtons.OK)
                enable_controll()
                ResizeMemo = ""
                Exit Sub
            End Try

            ' The log text glogtxt, as left by make_log, is written with code page 932 to DName
            ' plus glog after chackRightChar(gLogPath); an existing log is deleted first.
            make_log()
            Dim logPath As String = ""
            chackRightChar(gLogPath)
            logPath = DName & glog
            If File.Exists(logPath) Then
                File.Delete(logPath)
            End If

            Dim enc_log As Encoding = Encoding.GetEncoding(932)
            Dim w As New StreamWriter(logPath, False, enc_log)
            w.Write(glogtxt)
            w.Close()

            zipErr = False
            ToolStripStatusLabel1.Text = "ZIP圧縮を行います。"
            f_WorkInstance.Label1Text = "ZIP圧縮を行います。"
            Me.Update()
            StatusStrip1.Focus()
            ' The bag number is padded to seven digits, e.g. 42 gives 0000042, and the archive
            ' name joins store code, MAC address and that number with underscores.
            Dim fuku As String = Format(gFukuroNo, "0000000")
            Me.Refresh()
            sendZipFname = gStCode & "_" & gMacAdress & "_" & fuku
            chackRightChar(sendFolder)
            zipErr = False
            ' zipErr is cleared just before zip_make2 and read after it. rZ is rebuilt as DName
            ' plus sendZipFname plus .zip, the path the check below opens.
            zip_make2(DName & sendZipFname, gTarDir)

            Me.Update()
            Dim rZ As String


            rZ = DName & sendZipFname & ".zip"
            ' A zipErr set during zipping aborts the send; the tree and the archive are deleted
            ' only when gTarDir contains Temp.
            If zipErr = True Then
                f_WorkInstance.Dispose()
                SendWork = False
                MessageBox.Show("ご注文として登録されたファイルが見つかりませんでした。" & vbCr & _
                                  "お手数をおかけいたしますがもう一度商品の登録からお願いいたします。" & vbCr & _
                                  "この症状が多発する場合は弊社営業担当または技術担当まで" & vbCr & _
                                  "ご連絡をお願いいたします。", _
                                  "処理に失敗しました。", _
                                  MessageBoxButtons.OK, _
                                  MessageBoxIcon.Information, _
                                  MessageBoxDefaultButton.Button1, _
                                  MessageBoxOptions.DefaultDesktopOnly)


                If gTarDir.Contains("Temp") Then
                    DeleteDirectory_Resize(gTarDir)
                    File.Delete(rZ)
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
                ToolStripStatusLabel1.Text = ""
                lstEtcMain.Items.Clear()
                lst_Sclool.Items.Clear()
                txtBarcode.Text = ""

                PCLnumber = ""
                ResizeMemo = ""
                Exit Sub
            End If

            ' The streams are declared outside the Try so the catch can close them; zipChecked
            ' records that enumeration finished.
            Dim st_zip As FileStream = Nothing
            Dim zipI As ICSharpCode.SharpZipLib.Zip.ZipInputStream = Nothing
            Dim zipChecked As Boolean = False
            Try
                f_WorkInstance.Label1Text = "ZIPファイルを検査しています。"
                ToolStripStatusLabel1.Text = "ZIPファイルを検査しています。"
                Me.Update()
                f_WorkInstance.Update()
                st_zip = New FileStream(rZ, FileMode.Open, FileAccess.Read)
                zipI = New ICSharpCode.SharpZipLib.Zip.ZipInputStream(st_zip)
                zipI.Password = "<ZIP_PASSWORD>"
                Dim zipEntry As ICSharpCode.SharpZipLib.Zip.ZipEntry
                Dim zipfile As Integer = 0
                Dim memoCheck As Boolean = False


                ' Entries are read until GetNextEntry returns Nothing, and only file entries are
                ' counted. A lowered name containing printreport marks the report as present, so
                ' both report names match.
                Do
                    zipEntry = zipI.GetNextEntry()
                    If zipEntry Is Nothing Then Exit Do
                    If zipEntry.IsFile Then
                        Application.DoEvents()
                        Dim Ax As String = ""
                        Ax = zipEntry.Name
                        Ax = Ax.ToLower
                        If Ax.Contains("printreport") Then
                            memoCheck = True

                        End If
                        zipfile = zipfile + 1

                    End If
                Loop
                zipI.Close()
                st_zip.Close()
                zipChecked = True


                ' The archive must hold as many files as CheckSum.txt has lines, e.g. 6 lines need
                ' 6 file entries. A mismatch posts an NG record through Post_data only when store
                ' code, version and MAC address are all set, then cleans up and ends.
                If dl.Count <> zipfile Then
                    If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                        Dim strOsVer As String = System.Environment.OSVersion.VersionString
                        sendKey = ""
                        ' The record is Key<-#->value pairs joined by <-##->; gRealSTcode, not
                        ' gStCode, fills the Code field.
                        sendKey = "Action<-#->" & "-NG" & "<-##->" & _
                                          "Code<-#->" & gRealSTcode & "<-##->" & _
                                          "Ver<-#->P-" & gVer & "<-##->" & _
                                          "MacAddr<-#->" & gMacAdress & "<-##->" & _
                                          "JobTime<-#->" & DateTime.Now.ToString & "<-##->" & _
                                          "FileName<-#->" & sendZipFname & "<-##->" & _
                                          "ErrorInfo<-#->ZIP検査エラー:実フォルダの内容数とZIP内のファイル数が一致しません"

                        Post_data(sendKey)
                    End If


                    MessageBox.Show("送信用ファイルを正常に処理することができませんでした。" & vbCr & _
                                  "お手数をおかけいたしますがもう一度商品の登録からお願いいたします。" & vbCr & _
                                  "この症状が多発する場合は弊社営業担当または技術担当までお問い合わせ下さい。", _
                                  "処理に失敗しました。。", _
                                  MessageBoxButtons.OK, _
                                  MessageBoxIcon.Information, _
                                  MessageBoxDefaultButton.Button1, _
                                  MessageBoxOptions.DefaultDesktopOnly)

                    If gTarDir.Contains("Temp") Then
                        DeleteDirectory_Resize(gTarDir)
                        File.Delete(rZ)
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
                    ToolStripStatusLabel1.Text = ""
                    lstEtcMain.Items.Clear()
                    lst_Sclool.Items.Clear()
                    txtBarcode.Text = ""
                    PCLnumber = ""
                    ResizeMemo = ""

                    Exit Sub
                Else

                    ' A matching count is still refused when no report entry was found; that case
                    ' posts its own NG record and cleans up the same way.
                    If memoCheck = True Then

                    Else

                        If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                            Dim strOsVer As String = System.Environment.OSVersion.VersionString
                            sendKey = ""
                            sendKey = "Action<-#->" & "-NG" & "<-##->" & _
                                              "Code<-#->" & gRealSTcode & "<-##->" & _
                                              "Ver<-#->P-" & gVer & "<-##->" & _
                                              "MacAddr<-#->" & gMacAdress & "<-##->" & _
                                              "JobTime<-#->" & DateTime.Now.ToString & "<-##->" & _
                                              "FileName<-#->" & sendZipFname & "<-##->" & _
                                              "ErrorInfo<-#->ZIP検査エラー:プリントレポートが有りません。"

                            Post_data(sendKey)
                        End If


                        MessageBox.Show("送信用ファイルを正常に処理することができませんでした。" & vbCr & _
                                          "お手数をおかけいたしますがもう一度商品の登録からお願いいたします。" & vbCr & _
                                          "この症状が多発する場合は弊社営業担当または技術担当までお問い合わせ下さい。", _
                                          "処理に失敗しました。。", _
                                          MessageBoxButtons.OK, _
                                          MessageBoxIcon.Information, _
                                          MessageBoxDefaultButton.Button1, _
                                          MessageBoxOptions.DefaultDesktopOnly)
                        If gTarDir.Contains("Temp") Then
                            DeleteDirectory_Resize(gTarDir)
                            File.Delete(rZ)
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
                        ToolStripStatusLabel1.Text = ""
                        lstEtcMain.Items.Clear()
                        lst_Sclool.Items.Clear()
                        txtBarcode.Text = ""

                        PCLnumber = ""
                        ResizeMemo = ""
                        Exit Sub


                    End If
                    ' Both checks passed, so a ZIP record with the same fields reports the
                    ' completed check.
                    If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                        Dim strOsVer As String = System.Environment.OSVersion.VersionString
                        sendKey = ""
                        sendKey = "Action<-#->" & "ZIP" & "<-##->" & _
                                          "Code<-#->" & gRealSTcode & "<-##->" & _
                                          "Ver<-#->P-" & gVer & "<-##->" & _
                                          "MacAddr<-#->" & gMacAdress & "<-##->" & _
                                          "JobTime<-#->" & DateTime.Now.ToString & "<-##->" & _
                                          "FileName<-#->" & sendZipFname & "<-##->" & _
                                          "Info<-#->ZIP検査完了"

                        Post_data(sendKey)
                    End If


                End If

            Catch ex As Exception
                ' Only an exception before enumeration finished aborts here. The streams are
                ' closed if they were opened, and errors during that cleanup are listed in
                ' lstInfo.
                If zipChecked = False Then
                    Try
                        If zipI IsNot Nothing Then zipI.Close()
                        If st_zip IsNot Nothing Then st_zip.Close()
                        If gTarDir.Contains("Temp") Then
                            DeleteDirectory_Resize(gTarDir)
                            File.Delete(rZ)
                        End If
                    Catch ex2 As Exception
                        lstInfo.Items.Add(ex2.Message)
                    End Try
                    f_WorkInstance.Dispose()
                    SendWork = False
                    MessageBox.Show("送信用ファイルを正常に処理することができませんでした。", "処理に失敗しました。", MessageBoxButtons.OK)
                    enable_controll()
                    ResizeMemo = ""
                    Exit Sub
                End If
            End Try


            ' Also reached when a step after the archive check threw. The temp
            ' tree goes before the upload, while the archive stays until it is sent.
            DeleteDirectory(gTarDir)
            ' ftpTransOk starts True and is read after FTP_send returns; zip-only mode leaves it
            ' True.
            ftpTransOk = True
            If zipOnly = False Then
                f_WorkInstance.Label1Text = "FTP送信を行っています。"
                ' OrgZipName keeps the archive's file name for the fallback search below.
                OrgZipName = System.IO.Path.GetFileName(rZ)
                FTP_send(rZ)
                SendWork = False
                If ftpTransOk = True Then
                    Try
                        ' After a good send the archive is deleted. If it is no longer at rZ, each
                        ' .zip in the same folder whose path contains OrgZipName is deleted
                        ' instead; a failure is listed and shown with the name.
                        If File.Exists(rZ) Then
                            File.Delete(rZ)
                        Else
                            Dim myDir As String = System.IO.Path.GetDirectoryName(rZ)
                            Dim myFiles() As String = System.IO.Directory.GetFiles(myDir, "*.zip", SearchOption.TopDirectoryOnly)


                            If myFiles.Length > 0 Then
                                For Each fldr In myFiles
                                    Dim str As String = fldr
                                    If str.Contains(OrgZipName) = True Then
                                        rZ = str
                                        File.Delete(rZ)
                                    End If
                                Next


                            End If

                        End If

                    Catch ex As Exception
                        lstInfo.Items.Add(ex.Message)
                        MessageBox.Show("送信ZIPファイルの削除に失敗しました。ご確認下さい。" & vbCrLf & "ファイル名 : " & rZ)
                    End Try
                    f_WorkInstance.Dispose()

                Else

                    f_WorkInstance.Dispose()

                    ' A user cancel during FTP deletes the archive, re-enables the controls and
                    ' ends the handler, leaving the order lists in place.
                    If ftp_cancel Then

                        MsgBox("ユーザーによりFTPの送信送信を中断しました。", MsgBoxStyle.Information, "お知らせ")
                        ftp_cancel = False
                        ResizeMemo = ""
                        Try


                            File.Delete(rZ)
                        Catch ex As Exception
                            lstInfo.Items.Add(ex.Message)
                        End Try
                        enable_controll()
                        Exit Sub

                    Else

                        ' Any other FTP failure clears the order lists, removes orderPanel entries
                        ' 0 to ctrCnt - 1 from pnlPrntBody, sets AllDel and deletes the archive.
                        ' It then falls through to the shared cleanup below with ftpTransOk False,
                        ' so no completion message appears.
                        MsgBox("FTPの送信に失敗しました。", MsgBoxStyle.Information, "お知らせ")
                        lstpic.Items.Clear()

                        lstPrntMain.Items.Clear()
                        lstPrntMain.Visible = True

                        lstPN2_2.Items.Clear()
                        lstPN2_6.Items.Clear()
                        lstPN2_4.Items.Clear()

                        ListBox1.Items.Clear()
                        ListBox2.Items.Clear()
                        ToolStripStatusLabel1.Text = ""
                        lstEtcMain.Items.Clear()
                        lst_Sclool.Items.Clear()
                        Try
                            ' With ctrCnt at 0 nothing is removed; an error while removing panels
                            ' is ignored.
                            If ctrCnt <> 0 Then

                                Dim delCtrl As Integer = 0

                                For delCtrl = 0 To ctrCnt - 1

                                    pnlPrntBody.Controls.Remove(orderPanel(delCtrl))

                                Next

                            End If

                        Catch ex As Exception

                        End Try


                        ResizeMemo = ""

                        AllDel = True
                        lstPrntMain.Visible = True

                        Try


                            File.Delete(rZ)
                        Catch ex As Exception
                            lstInfo.Items.Add(ex.Message)
                        End Try

                    End If


                End If

            Else

                ' Zip-only mode skips FTP and keeps the archive, but deletes the report file at
                ' PrLogPath.
                ResizeMemo = ""
                f_WorkInstance.Dispose()
                SendWork = False
                Try
                    File.Delete(PrLogPath)
                Catch ex As Exception

                End Try

            End If

            ' The completion notice appears only after a successful upload, and zip-only mode
            ' shows its own notice; a failed upload shows neither.
            If zipOnly = False And ftpTransOk Then
                MessageBox.Show("当社からの受注メールがお客様に届くまでは受注は完了していません。" & vbCr & _
                                  "もし受注メールが届かないようでしたらお問い合わせ下さい。" & vbCr & _
                                  "サンプル写真店本社:TEL:000-000-0000(代)" & vbCr & _
                                  "第二支店:TEL::000-000-0001(代)", _
                                  "送信完了", _
                                  MessageBoxButtons.OK, _
                                  MessageBoxIcon.Information, _
                                  MessageBoxDefaultButton.Button1, _
                                  MessageBoxOptions.DefaultDesktopOnly)


            ElseIf zipOnly Then
                MsgBox("ZIPファイルとして保存完了。", MsgBoxStyle.Information, "お知らせ")
            End If
            ' Shared cleanup for success, zip-only and non-cancel FTP failure: the memo is cleared
            ' when deleteMemo_etc is set, controls are re-enabled, and all order lists return to
            ' the drop prompt.
            If deleteMemo_etc = True Then

                frmMemo.TextBox1.Text = ""
                txtPN2_4.Text = ""
            End If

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

        End If
        ' Reached on every path that does not return early, including when txtPN2_6 is empty.
        ResizeMemo = ""

    End Sub
End Class
