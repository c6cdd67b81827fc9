' Sends the files registered on the current tab as one order. After the user-setting checks and
' two option dialogs, the source folders are copied into Work_temp_Folder, and every later step
' works on that copy through gTarDir. A print report and a CheckSum.txt list of file names are
' written into DName. The number of files on disk, and later the number of file entries inside the
' archive, are both compared against that list, and a mismatch deletes the temporary data and
' resets the form. The checked archive is then uploaded with FTP_send, or only kept when zipOnly
' is set. Flags such as UserCancel, nextAction, reportErr, zipErr, canceled and ftpTransOk are
' reset here, changed by the dialogs and routines this handler calls, and read back afterwards.
Option Strict Off
Option Explicit On

Imports System.IO
Imports ICSharpCode.SharpZipLib
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Security.Cryptography
Imports System.Text
Imports System.Runtime.InteropServices

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles btnEtcSend.Click. Exits before the copy leave nothing on disk. After the copy, many
    ''' failure paths clear the temporary folder, the order lists and SendWork themselves before
    ''' returning, so a new exit added in that part needs the same handling. Once nextAction is
    ''' non-empty, the progress form shown below is disposed on each exit inside that block.
    ''' </summary>
    Private Sub btnEtcSend_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEtcSend.Click
        '
        '1.送信データの内容数と送信実行ファイルの内容数が適合するか検査します
        '

        If ETC_CheckBox18.Checked = True Then
            deleteMemo_etc = True
        End If

        btnEtcCancel.Enabled = True

        ' Filled later from the lines of CheckSum.txt. Only its Count is used: it is the expected
        ' number of files that both the folder scan and the archive check must reach.
        Dim localEtcSendDatalist As List(Of String) = New List(Of String)
        ' SendWork stays False until both dialogs have been accepted. It is set back to False on
        ' the failure and completion paths further down.
        SendWork = False
        ' The caption of the selected tab becomes the order type, so the tab that is open when the
        ' button is pressed decides what kind of order is sent.
        tar_App = TabControl1.SelectedTab.Text
        gORDER_TYPE = tar_App
        ' Counts temporary files that could not be deleted even after their read-only flag was
        ' cleared. The count is subtracted from both the folder count and the archive count before
        ' they are compared with the list.
        Dim FFFolserbatu As Integer = 0
        ' A barcode is required only when the inner panel is visible and gUseOffice is set;
        ' otherwise an empty barcode is accepted.
        If pnl_inner.Visible = True And gUseOffice = True Then
            If txtBarcode.Text = "" Then
                MessageBox.Show("バーコードを入力して下さい。")
                txtBarcode.Focus()
                Exit Sub
            End If
        End If
        Dim localDirName As String
        Dim wf As FrmAction
        Dim fOpt As frmOption
        Dim contents As String
        contents = ""
        ' Checked before the alert dialog and again after it, because the dialog step overwrites
        ' gStCode and gStName from the form controls.
        If gStName = "" Or gStCode = "" Or gemailAdress = "" Then
            MsgBox("ユーザー設定が完了していないため送信出来ません。", MsgBoxStyle.Information, "注意")
            Exit Sub
        End If
        If lstEtcMain.Items.Count = 0 Then
            MsgBox("送信ファイルが登録されていません。ご確認ください。", MsgBoxStyle.Information, "注意")
            Exit Sub
        End If

        Try
            ' When st_kind has more than one entry, frmAlert is shown, and the station code and
            ' name are then read back from txtStCode and cmbStName. Any exception, including one
            ' from st_kind being Nothing, is swallowed and simply skips this step.
            If st_kind.Length > 1 Then
                UserCancel = False
                Dim Alert As frmAlert = New frmAlert
                Alert.ShowDialog()
                gStCode = txtStCode.Text
                gStName = cmbStName.Text
                If UserCancel Then
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try

        ' Repeats the user-setting check because txtStCode or cmbStName may have been empty when
        ' they were copied back above.
        If gStName = "" Or gStCode = "" Or gemailAdress = "" Then
            MsgBox("ユーザー設定に不具合が有ります。ご確認下さい。", MsgBoxStyle.Information, "注意")
            Exit Sub
        End If
        ' The order counter is advanced, and WrigtSetting is called, before the option dialogs.
        ' Cancelling either dialog therefore still leaves gFukuroNo one higher. The value later
        ' becomes the seven-digit suffix of the archive name.
        gFukuroNo = gFukuroNo + 1
        WrigtSetting()
        UserCancel = False
        fOpt = New frmOption
        fOpt.ShowDialog()
        If UserCancel = True Then
            Exit Sub
        End If
        ' nextAction is cleared before FrmAction opens. If it is still empty after the dialog, the
        ' whole block from the report onward is skipped, and the handler ends right after the
        ' copy.
        nextAction = ""
        wf = New FrmAction
        wf.ShowDialog()
        If UserCancel = True Then
            Exit Sub
        End If
        SendWork = True
        localDirName = ""

        Try
            ToolStripStatusLabel1.Text = "データの保護のためテンポラリーフォルダーにコピーします。"

            Try
                '********************************************************************************************
                '2.送信ファイルをテンポラリーフォルダーにコピー
                '********************************************************************************************
                If global_Module.tarDir.Length = 1 Then
                    ' With a single source folder, gTarDir (not tarDir(0)) is copied under its
                    ' last path segment into Work_temp_Folder, overwriting existing files; for
                    ' example a folder Job1 becomes Work_temp_Folder\Job1. Each copied file then
                    ' loses its read-only flag, and hidden files are deleted from the copy. If
                    ' tarDir is Nothing, the Length access throws and the copy-error handler below
                    ' runs.
                    localDirName = System.IO.Path.GetFileName(gTarDir)
                    My.Computer.FileSystem.CopyDirectory(gTarDir, Work_temp_Folder & "\" & localDirName, True)
                    '数種の属性を取得します。
                    Try
                        Dim ServerDir As String = Work_temp_Folder & "\" & localDirName
                        Dim ServerFile As String = ""
                        If System.IO.Directory.Exists(ServerDir) Then
                            Dim arr As String() = System.IO.Directory.GetFiles( _
                                                           ServerDir, "*", _
                                                           System.IO.SearchOption.AllDirectories)
                            If arr.Length > 0 Then
                                Dim i As Integer = 0
                                For i = 0 To arr.Length - 1
                                    ServerFile = arr(i)
                                    '属性を取得する
                                    Dim fileAttr As System.IO.FileAttributes = File.GetAttributes(ServerFile)
                                    '読み取り専用属性がある時は
                                    If (fileAttr And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly Then
                                        '読み取り専用属性を取り消す
                                        fileAttr = fileAttr And (Not System.IO.FileAttributes.ReadOnly)
                                        '属性を設定する
                                        File.SetAttributes(ServerFile, fileAttr)
                                    End If
                                    ' Only hidden files are deleted here, and a failed delete is
                                    ' ignored, so such a file can stay in the copy and be counted
                                    ' by the checks further down.
                                    If (fileAttr And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Then
                                        '読み取り専用属性がある時は
                                        If (fileAttr And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly Then
                                            '読み取り専用属性を取り消す
                                            fileAttr = fileAttr And (Not System.IO.FileAttributes.ReadOnly)
                                            '属性を設定する
                                            File.SetAttributes(ServerFile, fileAttr)
                                        End If
                                        Try
                                            File.Delete(ServerFile)

                                        Catch ex As Exception

                                        End Try
                                    End If
                                Next
                            End If
                        End If
                        'ファイルが存在して隠しファイルかブラウザーに同じ名称のフォルダーが存在
                        '対象ファイルが1冊の時なので複数アイテムは無視する

                    Catch ex As Exception

                    End Try
                ElseIf global_Module.tarDir.Length > 1 Then
                    ' With several source folders, each one is copied to Work_temp_Folder under
                    ' its last path segment. Two sources with the same final name are merged into
                    ' one folder, and later files overwrite earlier ones. Only read-only flags are
                    ' cleared here; hidden files are kept, unlike in the single-folder branch.
                    ' After the loop, localDirName holds only the last folder's name.
                    Dim ii As Integer = 0
                    For ii = 0 To global_Module.tarDir.Length - 1
                        localDirName = System.IO.Path.GetFileName(global_Module.tarDir(ii))
                        My.Computer.FileSystem.CopyDirectory(global_Module.tarDir(ii), Work_temp_Folder & "\" & localDirName, True)
                        Try
                            Dim ServerDir As String = Work_temp_Folder & "\" & localDirName
                            Dim ServerFile As String = ""
                            If System.IO.Directory.Exists(ServerDir) Then
                                Dim arr As String() = System.IO.Directory.GetFiles( _
                                                               ServerDir, "*", _
                                                               System.IO.SearchOption.AllDirectories)
                                If arr.Length > 0 Then
                                    Dim i As Integer = 0
                                    For i = 0 To arr.Length - 1
                                        ServerFile = arr(i)
                                        '属性を取得する
                                        Dim fileAttr As System.IO.FileAttributes = File.GetAttributes(ServerFile)
                                        '読み取り専用属性がある時は
                                        If (fileAttr And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly Then
                                            '読み取り専用属性を取り消す
                                            fileAttr = fileAttr And (Not System.IO.FileAttributes.ReadOnly)
                                            '属性を設定する
                                            File.SetAttributes(ServerFile, fileAttr)
                                        End If
                                    Next
                                End If
                            End If

                        Catch ex As Exception

                        End Try

                    Next

                End If
            Catch ex As Exception
                ' Every exception from the copy or the attribute pass ends up here. The partly
                ' copied folder is deleted only when its path contains "Temp" (a case-sensitive
                ' match). The memo fields, lists, barcode and order strings are then reset and the
                ' handler returns. The counter increment made above is kept.
                MessageBox.Show("コピー中にエラーが発生しました。再度ファイルの登録からお願いいたします。")
                Dim corder As String = Work_temp_Folder & "\" & localDirName
                If corder.Contains("Temp") Then
                    DeleteDirectory(corder)
                End If

                '******************************************************************
                'ここに製本日とか刺繍とかナンバリング処理のリセット要処理
                '******************************************************************
                If deleteMemo_etc = True Then
                    txtEtc_Memo.Text = ""
                    frmMemo.TextBox1.Text = ""
                    txtPN2_4.Text = ""
                End If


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
                '***********************************************************************
                'ここに他のプロジェクトのコントロールクリア追加
                '************************************************************************
                lst_Sclool.Items.Clear()

                txtBarcode.Text = "" '追加バーコード

                PCLnumber = ""
                ResizeMemo = ""
                Exit Sub
            End Try
        Catch ex As Exception
            ' The inner Catch handles every failure from the copy itself. This handler therefore
            ' runs only when the status-label update or that Catch's own cleanup throws. Unlike
            ' the inner handler, it deletes every top-level folder under Work_temp_Folder without
            ' checking for "Temp" in the path.
            SendWork = False
            MessageBox.Show("コピーがキャンセルされました。再度ファイルの登録からお願いいたします。")
            ToolStripStatusLabel1.Text = ""
            enable_controll()
            ' The prompt put back into ListBox1 depends on delga_send and FF_send. When both are
            ' False, the user is asked to drop a folder; otherwise the user is asked to choose a
            ' project from the project list.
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

            Dim corder As String
            Dim arrf As String() = System.IO.Directory.GetDirectories( _
                Work_temp_Folder, "*", _
                System.IO.SearchOption.TopDirectoryOnly)
            If arrf.Length > 0 Then

                corder = ""
                Dim i As Integer = 0
                For i = 0 To arrf.Length - 1
                    corder = arrf(i)
                    DeleteDirectory(corder)
                Next i
            End If
            ' Button1's colour and TextBox2's hint text are set back to fixed values only on this
            ' path.
            Button1.BackColor = Color.FromArgb(145, 176, 191)
            TextBox2.Text = "上記以外のご注文についてはコチラにご記入下さい" & ControlChars.CrLf & "（例）" & ControlChars.CrLf & "サイズの違う2冊目以上のご注文の場合" & ControlChars.CrLf & "プレート彫刻の名前、日付など"
            Me.Refresh()
            Exit Sub
        End Try

        '********************************************************************************************
        '3.テンポラリーフォルダーにコピーされたファイル数が送信対象ファイル数と適合するか
        '********************************************************************************************
        If lstPN2_2.Items.Count <> 0 Then
            ' Runs only when lstPN2_2 has entries, so an empty list skips the whole comparison. An
            ' exception anywhere in it, for example from listing a temp folder that is not there,
            ' is swallowed and the send continues.
            Try
                '2020/04/13
                Dim localTempFolder As String = Work_temp_Folder & "\" & localDirName
                ' localDirName names only the last copied folder, so with several sources the
                ' whole Work_temp_Folder is searched instead.
                If global_Module.tarDir.Length > 1 Then localTempFolder = Work_temp_Folder
                Dim arr As String() = System.IO.Directory.GetFiles( _
                                        localTempFolder, "*", _
                                        System.IO.SearchOption.AllDirectories)
                Dim localCheckFFolder As Boolean = False
                Dim i As Integer = 0
                Try
                    For i = 0 To lstPN2_2.Items.Count - 1
                        localCheckFFolder = False
                        ' Each listed path is reduced to its file name, and any copy path that
                        ' contains that name as a substring counts as a match; for example the
                        ' name a.jpg is also matched by a copy path ending in aa.jpg. Names
                        ' containing .DS_ are not searched for and count as found.
                        Dim chkstr As String = lstPN2_2.Items(i)
                        chkstr = System.IO.Path.GetFileName(chkstr)
                        Dim F As Integer = 0
                        If chkstr.Contains(".DS_") = False Then
                            For F = 0 To arr.Count - 1

                                Dim Af As String = arr(F)

                                If Af.Contains(chkstr) = True Then
                                    localCheckFFolder = True
                                    Exit For
                                End If

                            Next
                        Else
                            localCheckFFolder = True
                        End If

                        ' The first name not found stops the send with a message. Nothing is
                        ' cleaned up on this path, so the temporary copy stays on disk and
                        ' SendWork keeps its value.
                        If localCheckFFolder = False Then
                            MessageBox.Show(lstPN2_2.Items(i) & "が保存先に見つかりません。" & ControlChars.CrLf & "ご確認下さい。")
                            Exit Sub
                        End If

                    Next
                Catch ex As Exception
                End Try

                ' Besides every name being found, the totals must agree exactly. For example, 12
                ' entries in lstPN2_2 against 11 files found under the copy stops the send here.
                If lstPN2_2.Items.Count <> arr.Length Then
                    MessageBox.Show("ドロップされたファイルの数とコピーされたファイルの数が違います" & ControlChars.CrLf & "ご確認下さい。")
                    Exit Sub
                End If

            Catch ex As Exception
            End Try

        End If


        ToolStripStatusLabel1.Text = ""

        '送信対象フォルダー名の設定
        Try
            ' From here on gTarDir points at the temporary copy rather than the source: the copied
            ' folder for one source, or Work_temp_Folder itself for several. If tarDir cannot be
            ' read, the single-folder path is used.
            If global_Module.tarDir.Length = 1 Then
                gTarDir = Work_temp_Folder & "\" & localDirName
            ElseIf global_Module.tarDir.Length > 1 Then
                gTarDir = Work_temp_Folder
            End If

        Catch ex As Exception
            gTarDir = Work_temp_Folder & "\" & localDirName
        End Try
        '********************************************************************************************
        '4.送信対象ファイルの内容数
        '********************************************************************************************
        f_WorkInstance = New FrmWork
        ' The progress form is shown modeless and centred on this form, which owns it. Its
        ' Label1Text is updated as each stage starts.
        f_WorkInstance.StartPosition = FormStartPosition.CenterParent
        f_WorkInstance.Show(Me)


        ' An empty nextAction skips everything that follows. The copy then stays in
        ' Work_temp_Folder, and the handler ends without a message.
        If nextAction = "" Then
        Else '
            ' The value "保存" selects saveOnlySendFolder as sendFolder. Any other non-empty value
            ' uses zipsavePath\temp, which is deleted and recreated so that it always starts
            ' empty.
            If nextAction = "保存" Then '=if
                sendFolder = saveOnlySendFolder    '送信フォルダを設定
                '************************************************************************************************************************
                '2017/06/22 追加
                '多重起動で同一のフォルダーを選択された時にフォルダーが存在せずエラーとなり、そのあと送信ボタンが押されなくなってしまう
                '今回の処理での追加
                '************************************************************************************************************************
            Else
                sendFolder = zipsavePath & "\temp"

                If System.IO.Directory.Exists(sendFolder) = False Then
                    ' フォルダが存在しない場合は新しく作成する。
                    System.IO.Directory.CreateDirectory(sendFolder)
                Else 'フォルダーが存在する場合
                    DeleteDirectory(sendFolder)
                    System.IO.Directory.CreateDirectory(sendFolder)
                End If

            End If


            ftpstart = False
            '************************************************************************************
            '5.内容印刷指示書
            '************************************************************************************

            '****************************************************************************
            '送信フォルダー内のprintでファイル名に含まれた必要性の無いファイルを削除
            '23/10/06
            '****************************************************************************
            Dim tarArr As String() = System.IO.Directory.GetFiles( _
           gTarDir, "*", _
           System.IO.SearchOption.AllDirectories)

            ' Removes from the copy every .txt file whose lowercased name contains "print", such
            ' as Print.TXT or myprint.txt; print.jpg stays. The archive check below looks for an
            ' entry named with "printreport", so only the report written here can satisfy it.
            If tarArr.Length > 0 Then

                Dim Af As String = ""
                Dim afExt As String = ""
                Dim i As Integer = 0
                For i = 0 To tarArr.Length - 1

                    Af = System.IO.Path.GetFileName(tarArr(i))
                    afExt = System.IO.Path.GetExtension(tarArr(i))
                    Af = Af.ToLower
                    afExt = afExt.ToLower
                    '拡張子の違いを考慮
                    If Af.Contains("print") = True And afExt = ".txt" Then
                        File.Delete(tarArr(i))

                    End If

                Next
            End If

            ' reportErr is cleared first, so only make_printreport_etc can turn it True. A True
            ' value abandons the send. Otherwise the text held in printL is written out as the
            ' report.
            reportErr = False

            make_printreport_etc()

            localDirName = gTarDir
            If reportErr = False Then
                chackRightChar(localDirName)
                '通常ログ用レポート
                textFile = ""
                ' Only one report file is written: inside_PrintReport.txt when the inner panel is
                ' shown with gUseOffice, otherwise PrintReport.txt. Both names are deleted first,
                ' so a report from an earlier run under the other name cannot remain in DName next
                ' to the new one. DName is joined directly to the file name.
                If pnl_inner.Visible = True And gUseOffice Then
                    textFile = DName & "inside" & "_PrintReport" & ".txt"
                Else
                    textFile = DName & "PrintReport" & ".txt"
                End If

                If System.IO.File.Exists(DName & "inside" & "_PrintReport" & ".txt") Then
                    File.Delete(DName & "inside" & "_PrintReport" & ".txt")
                End If

                If System.IO.File.Exists(DName & "PrintReport" & ".txt") Then
                    File.Delete(DName & "PrintReport" & ".txt")
                End If

                If reportErr = False Then
                    'レポートに書き込み
                    Dim write_sjis2 As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
                    Dim wReport As New StreamWriter(textFile, False, write_sjis2)
                    wReport.Write(printL)
                    wReport.Close()

                End If

            Else
                ' A report failure disposes the progress form and returns without a message. The
                ' temporary copy is left in place.
                f_WorkInstance.Dispose()
                SendWork = False
                reportErr = False
                Exit Sub
            End If

            '*******************************************************************************************
            '送信可能な拡張子を判断して送信指示書にチェック書式込みでA4でプリントアウトする機能
            '*******************************************************************************************

            'CheckSumに書き出す
            Dim CheckSumtxt As String
            Dim CheckSumfile As String
            CheckSumtxt = ""


            ' The list holds bare file names, without folders, taken from the source paths in
            ' lstPN2_2. A source file that is hidden is reported in lstInfo and left out. A .txt
            ' file whose lowercased file name contains "print" is also left out, which matches the
            ' report files deleted from the copy at 376.
            If lstPN2_2.Items.Count <> 0 Then
                ' Worked example: five entries, where one file is hidden and one is
                ' notes_print.txt, give three names. The lines PrintReport.txt and CheckSum.txt
                ' are then appended, so the list has five lines. When lstPN2_2 is empty, nothing
                ' is appended at all and the list stays empty.
                Dim par As Integer = 0
                For par = 0 To lstPN2_2.Items.Count - 1
                    Dim chkstr As String = lstPN2_2.Items(par)
                    Dim extstr As String = System.IO.Path.GetExtension(lstPN2_2.Items(par))
                    extstr = extstr.ToLower
                    chkstr = System.IO.Path.GetFileName(chkstr).ToLower
                    If chkstr.Contains("print") = False Then

                        ' The hidden check reads the attributes of the original source path in
                        ' lstPN2_2, not those of the copy in the temporary folder.
                        Dim fi As New System.IO.FileInfo(lstPN2_2.Items(par))
                        If (fi.Attributes And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Then
                            '隠しファイルである  
                            lstInfo.Items.Add(lstPN2_2.Items(par) & "隠しファイル属性があります")
                        Else
                            CheckSumtxt = CheckSumtxt & System.IO.Path.GetFileName(lstPN2_2.Items(par)) & ControlChars.CrLf
                        End If

                    Else
                        If Not extstr = ".txt" Then
                            Dim fi As New System.IO.FileInfo(lstPN2_2.Items(par))
                            If (fi.Attributes And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Then
                                '隠しファイルである  
                                lstInfo.Items.Add(lstPN2_2.Items(par) & "隠しファイル属性があります")
                            Else
                                CheckSumtxt = CheckSumtxt & System.IO.Path.GetFileName(lstPN2_2.Items(par)) & ControlChars.CrLf
                            End If

                        End If
                    End If

                Next


                ' The list always names the report PrintReport.txt, even when it was written as
                ' inside_PrintReport.txt. Only the number of lines is compared later, so the
                ' different name does not affect the result.
                CheckSumtxt = CheckSumtxt & "PrintReport.txt" & ControlChars.CrLf
                CheckSumtxt = CheckSumtxt & "CheckSum.txt" & ControlChars.CrLf


            End If
            CheckSumfile = ""
            chackRightChar(localDirName)

            CheckSumfile = ""
            ' CheckSum.txt is written into DName next to the report, in code page 932, and read
            ' straight back below. Each CrLf-terminated name becomes one entry of
            ' localEtcSendDatalist; the trailing CrLf does not add an empty entry, because Peek
            ' returns -1 after the last line.
            CheckSumfile = DName & "CheckSum.txt"
            Dim write_chk As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
            Dim wChk As New StreamWriter(CheckSumfile, False, write_chk)
            wChk.Write(CheckSumtxt)
            wChk.Close()
            'テキストファイルをすべて読み込む
            Try
                Dim sr As New StreamReader(CheckSumfile, System.Text.Encoding.GetEncoding("shift_jis"))
                Do While sr.Peek() > -1
                    '1行読み込む
                    localEtcSendDatalist.Add(sr.ReadLine())
                Loop
                sr.Close()

                Dim sendTargetNum As Integer = 0
                ' Every file under DName is sorted into one of three cases. Hidden files and
                ' read-only files are logged to lstInfo and deleted, with one retry after the
                ' read-only flag is cleared. Only the remaining files count towards sendTargetNum.
                ' A file that still cannot be deleted adds one to FFFolserbatu instead of being
                ' counted.
                Dim arr As String() = System.IO.Directory.GetFiles( _
                               DName, "*", _
                               System.IO.SearchOption.AllDirectories)
                If arr.Length > 0 Then
                    Dim Af As String = ""
                    Dim i As Integer = 0
                    For i = 0 To arr.Length - 1

                        Af = arr(i)
                        Dim fi As New System.IO.FileInfo(Af)
                        If (fi.Attributes And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Then
                            '隠しファイルである  
                            lstInfo.Items.Add(Af & "隠しファイル属性があります")

                            Try
                                System.IO.File.Delete(Af)
                            Catch ex As Exception
                                '削除エラーがある場合
                                'A　ReadOnly属性をToNormalする
                                Try
                                    '属性を取得する
                                    Dim fileAttr As System.IO.FileAttributes = File.GetAttributes(Af)
                                    '属性を設定する
                                    File.SetAttributes(Af, fileAttr And (Not System.IO.FileAttributes.ReadOnly))
                                    File.Delete(Af)

                                Catch exv As Exception
                                    '最終的に削除できない時
                                    '何もしない
                                    FFFolserbatu = FFFolserbatu + 1
                                End Try
                            End Try
                        ElseIf (fi.Attributes And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly Then
                            lstInfo.Items.Add(Af & "は読み取り専用属性があります")
                            Try
                                System.IO.File.Delete(Af)

                            Catch ex As Exception
                                Try
                                    '属性を取得する
                                    Dim fileAttr As System.IO.FileAttributes = File.GetAttributes(Af)
                                    '属性を設定する
                                    File.SetAttributes(Af, fileAttr And (Not System.IO.FileAttributes.ReadOnly))
                                    File.Delete(Af)

                                Catch exv As Exception
                                    FFFolserbatu = FFFolserbatu + 1
                                End Try
                            End Try

                        Else
                            sendTargetNum = sendTargetNum + 1

                        End If

                    Next
                End If
                '** 属性エラーが有れば　”１”加算
                'テンポラリーフォルダーにコピーされたファイルが属性エラーから削除出来ない時のカウント
                If FFFolserbatu > 0 Then sendTargetNum = sendTargetNum - FFFolserbatu
                ' After the subtraction above, sendTargetNum must equal the line count exactly.
                ' With 12 list lines, DName must hold 12 files that are neither hidden nor
                ' read-only after the scan, for instance ten order files plus the report and
                ' CheckSum.txt; one file fewer gives 11 and abandons the send.
                If sendTargetNum <> localEtcSendDatalist.Count Then
                    'したの方法からテンポラリーフォルダーを消して最初から
                    MessageBox.Show("ご注文として登録されたファイルが見つかりませんでした。" & ControlChars.Cr & "お手数をおかけいたしますがもう一度商品の登録からお願いいたします。" & ControlChars.Cr & "この症状が多発する場合は弊社営業担当または技術担当まで" & ControlChars.Cr & "ご連絡をお願いいたします。", "処理に失敗しました。", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                    ' On a mismatch, DName is deleted recursively only when its path contains
                    ' "Temp". The memo fields, lists and barcode are then reset and the send is
                    ' abandoned.
                    If DName.Contains("Temp") = True Then
                        System.IO.Directory.Delete(DName, True)
                    End If
                    '******************************************************************
                    'ここに製本日とか刺繍とかナンバリング処理のリセット要処理
                    '******************************************************************
                    If deleteMemo_etc = True Then
                        txtEtc_Memo.Text = ""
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
                    '***********************************************************************
                    'ここに他のプロジェクトのコントロールクリア追加
                    '************************************************************************
                    lst_Sclool.Items.Clear()

                    txtBarcode.Text = "" '追加バーコード

                    PCLnumber = ""
                    ResizeMemo = ""
                    Exit Sub
                End If
            Catch ex As Exception
                ' Any exception while reading back the checksum file or scanning DName abandons
                ' the send without a message. The files already written stay on disk.
                f_WorkInstance.Dispose()
                SendWork = False
                enable_controll()
                Exit Sub
            End Try

            '5.機能制限の解除
            not_enable_conyroll()

            ' canceled and zipErr are cleared just before zipping. A True value read afterwards
            ' therefore comes from the zip and check steps of this send, not from an earlier one.
            canceled = False

            zipErr = False
            Me.Update()
            StatusStrip1.Focus()
            '************************************************************************************
            '6.ZIPファイル生成
            '************************************************************************************

            Dim sendFnum As String = Format(gFukuroNo, "0000000") '空白での数値をゼロ補正
            ' The archive base name is the station code, gMacAdress and the order counter, padded
            ' with zeros to seven digits. With gStCode S01 and gFukuroNo 42, the name ends in
            ' _0000042; a counter of eight or more digits is written in full.
            sendZipFname = gStCode & "_" & gMacAdress & "_" & sendFnum
            zipErr = False
            '********************************************************************************************
            '7.ZIPファイル生成
            '********************************************************************************************
            Dim sendZip As String = ""
            sendZip = zipsavePath
            ' ＜送信先フォルダの作成＞
            '送信先フォルダはドアサイドの設定した場所なのでテンポラリーフォルダは作成しない


            chackRightChar(sendZip)

            ' localDirName is reset to gTarDir, the temporary copy. This is the folder passed to
            ' zip_make2 and the one deleted on the later failure paths.
            localDirName = gTarDir



            '20/09/18 フォトランデータをコピー
            If sendPhotoRun = True Then
                ' The photorun files are added only when both files exist. They are copied into a
                ' photorun subfolder of the copy as MOV_ or PIC_ followed by the original name, so
                ' clip.mp4 becomes MOV_clip.mp4 inside the folder that is zipped.
                If System.IO.File.Exists(PR_Move) = True And System.IO.File.Exists(PR_Photo) = True Then
                    f_WorkInstance.Label1Text = "フォトランのデータをコピーしてます。"
                    If System.IO.Directory.Exists(localDirName & "\photorun") = False Then
                        System.IO.Directory.CreateDirectory(localDirName & "\photorun")
                    End If
                    Dim exName As String
                    exName = ""
                    exName = System.IO.Path.GetFileName(PR_Move)
                    exName = "MOV_" & exName
                    System.IO.File.Copy(PR_Move, localDirName & "\photorun\" & exName, True)

                    exName = System.IO.Path.GetFileName(PR_Photo)
                    exName = "PIC_" & exName
                    System.IO.File.Copy(PR_Photo, localDirName & "\photorun\" & exName, True)

                End If

            End If



            ToolStripStatusLabel1.Text = "ZIP圧縮を行っています。"

            f_WorkInstance.Label1Text = "ZIP圧縮を行っています。"

            ' zipFname repeats the path zip_make2 is given, with .zip added. The archive check
            ' opens the same path, and the failure paths delete it.
            zip_make2(DName & sendZipFname, localDirName)
            Me.Update()
            Dim zipFname As String
            zipFname = DName & sendZipFname & ".zip"

            '*******************************************************************************************
            'end - ZIPファイル生成中にエラーが無いか？
            '*******************************************************************************************
            If zipErr = True Then
                ' On a zip error, the partial archive is deleted and every top-level folder in
                ' Work_temp_Folder is removed. The order panels are taken off pnlPrntBody, the
                ' error is logged with the current time and, unless initializeList is set,
                ' sendFolder is deleted too.
                f_WorkInstance.Dispose()
                SendWork = False
                MsgBox("ZIPファイル生成中にエラーが発生しました。再度ファイルの登録からお願いいたします。", MsgBoxStyle.Information, "エラー")
                ToolStripStatusLabel1.Text = ""

                'ここでテンポラリーとZIPファイルを消すか検討中
                Try
                    If System.IO.File.Exists(DName & sendZipFname & ".zip") Then

                        System.IO.File.Delete(DName & sendZipFname & ".zip")

                    End If

                Catch ex As Exception

                End Try

                '***********************************************************************************************
                '失敗したZIPが複数の時
                '***********************************************************************************************

                Dim corder As String

                Dim arrf As String() = System.IO.Directory.GetDirectories( _
                    Work_temp_Folder, "*", _
                    System.IO.SearchOption.TopDirectoryOnly)
                If arrf.Length > 0 Then

                    corder = ""
                    Dim i As Integer = 0
                    For i = 0 To arrf.Length - 1
                        corder = arrf(i)
                        DeleteDirectory(corder)
                    Next i
                End If
                If System.IO.File.Exists(zipFname) Then

                    System.IO.File.Delete(zipFname)

                End If

                '******************************************************************
                'ここに製本日とか刺繍とかナンバリング処理のリセット要処理
                '******************************************************************
                enable_controll()
                lstPrntMain.Items.Clear()
                lstPrntMain.Visible = True
                lstPN2_2.Items.Clear()
                lstPN2_6.Items.Clear()
                lst_Sclool.Items.Clear()
                ListBox1.Items.Clear()
                ListBox2.Items.Clear()
                ToolStripStatusLabel1.Text = ""

                ' Removes orderPanel entries 0 to ctrCnt-1 from pnlPrntBody; with ctrCnt 3, that
                ' is orderPanel(0) to orderPanel(2).
                If ctrCnt <> 0 Then
                    Dim i As Integer = 0
                    For i = 0 To ctrCnt - 1


                        pnlPrntBody.Controls.Remove(orderPanel(i))
                    Next
                End If
                zipErr = False
                ToolStripStatusLabel1.Text = ""
                lstPN2Info.Items.Add("ZIPファイル生成中にエラーが発生しました。" & Now)
                Me.Refresh()
                If initializeList = False Then
                    DeleteDirectory(sendFolder)
                End If
                Exit Sub

            End If
            '             ■ZIPファイル生成中にエラーが無いか？ここまで
            '****************************************************************************************
            '8.ZIPファイル検査
            '****************************************************************************************

            f_WorkInstance.Label1Text = "ZIPファイルを検査しています。"

            ToolStripStatusLabel1.Text = "ZIPファイルを検査しています。"
            Me.Update()
            f_WorkInstance.Update()
            ' Both streams are declared outside the Try so that the Catch below can also close
            ' them. This matters when the failure happens while opening, before the inner Try
            ' begins.
            Dim fs_Z_check As System.IO.FileStream = Nothing
            Dim zf As ICSharpCode.SharpZipLib.Zip.ZipInputStream = Nothing
            Dim zipChecked As Boolean = False
            ' An exception while the archive is read cancels the send. One in the count and
            ' report checks after it is swallowed, and the upload still goes ahead.
            Try
                Dim fname As String = DName & sendZipFname & ".zip"
                'ZIPファイルの読み込みストリームを開く
                fs_Z_check = New System.IO.FileStream(fname,
                                                  System.IO.FileMode.Open,
                                                  System.IO.FileAccess.Read)
                ' The archive is read sequentially through ZipInputStream, with a password set so
                ' that encrypted entries can be read.
                zf = New ICSharpCode.SharpZipLib.Zip.ZipInputStream(fs_Z_check)
                Dim entry As ZipEntry

                'パスワードを設定(暗号解除用）
                zf.Password = "<ZIP_PASSWORD>"

                ' count ends as the number of file entries; directory entries are skipped. PRexist
                ' turns True when any file entry's lowercased name contains "printreport", which
                ' matches both PrintReport.txt and inside_PrintReport.txt.
                Dim count As Integer = 0
                Dim PRexist As Boolean
                PRexist = False
                'ZIP内の各ファイル名を取得する
                Try
                Do
                    '次のエントリを読み込む
                    entry = zf.GetNextEntry
                    'すべてのエントリを読み込んだときは終了
                    If entry Is Nothing Then
                        Exit Do
                    End If
                    '****************************************************************
                    'テンポラリーフォルダー内のドットファームファイルを確認してプリントレポートが存在するか確認。
                    '2022/05 追加：　シールプリント用のprintレポートのような物の存在確認
                    '****************************************************************
                    Dim chk_entry As String = ""

                    If entry.IsFile Then    'ファイルの時だけチェック（直下のフォルダーは無視）
                        chk_entry = ""
                        chk_entry = entry.Name
                        chk_entry = chk_entry.ToLower
                        If chk_entry.Contains("printreport") Then
                            PRexist = True
                        End If

                        count = count + 1
                        ' Application.DoEvents processes pending window messages once per entry.
                        ' The form stays responsive, and other handlers can run, while a large
                        ' archive is read.
                        Application.DoEvents()
                    End If
                Loop
                Finally
                ' The Finally closes both streams whether or not the loop throws. An exception
                ' still reaches the outer Catch with zipChecked False.
                zf.Close()
                fs_Z_check.Close()
                End Try
                zipChecked = True

                'フォトランの　mov 、jpgと送信ファイルのメールを防止するためカウント減
                If sendPhotoRun = True Then
                    ' Two entries are taken off whenever sendPhotoRun is set. This does not depend
                    ' on whether both photorun files existed and were copied above.
                    count = count - 2
                End If

                'テンポラリーフォルダーにコピーされたファイルが属性エラーから削除出来ない時のカウント
                If FFFolserbatu > 0 Then count = count - FFFolserbatu

                ' Worked example: a 12-line list against an archive with 14 file entries passes
                ' when sendPhotoRun is set (14 - 2 = 12) and fails when it is not.
                If localEtcSendDatalist.Count <> count Then
                    '各種送信情報（実行前～）
                    If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                        Dim osinfo As String = System.Environment.OSVersion.VersionString
                        ' The record is posted only when gStCode, gVer and gMacAdress are all
                        ' non-empty. Fields are written as name<-#->value pairs separated by
                        ' <-##->, and the Code field carries gRealSTcode, not gStCode.
                        sendKey = ""
                        sendKey = "Action" & "<-#->" & "-NG" & "<-##->" & "Code" & "<-#->" & gRealSTcode & "<-##->" & "Ver" & "<-#->P-" & gVer & "<-##->" & "MacAddr" & "<-#->" & gMacAdress & "<-##->" & "JobTime" & "<-#->" & Date.Now.ToString & "<-##->" & "FileName" & "<-#->" & sendZipFname & "<-##->" & "ErrorInfo" & "<-#->" & "ZIP検査エラー:実フォルダの内容数とZIP内のファイル数が一致しません"

                        Post_data(sendKey)

                    End If


                    '******************************************************************
                    'ここに製本日とか刺繍とかナンバリング処理のリセット要処理
                    '******************************************************************
                    MessageBox.Show("ご注文として登録されたファイルが見つかりませんでした。" & ControlChars.Cr & "お手数をおかけいたしますがもう一度商品の登録からお願いいたします。" & ControlChars.Cr & "この症状が多発する場合は弊社営業担当または技術担当まで" & ControlChars.Cr & "ご連絡をお願いいたします。", "処理に失敗しました。", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)

                    'TEMPフォルダーとZIPを消す処理
                    If localDirName.Contains("Temp") = True Then
                        ' The copy and the archive are deleted only when the copy's path contains
                        ' "Temp"; otherwise both stay on disk.
                        DeleteDirectory(localDirName)
                        System.IO.File.Delete(zipFname)
                    End If
                    f_WorkInstance.Dispose()
                    SendWork = False
                    If deleteMemo_etc = True Then
                        txtEtc_Memo.Text = ""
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
                    '***********************************************************************
                    'ここに他のプロジェクトのコントロールクリア追加
                    '************************************************************************
                    lst_Sclool.Items.Clear()

                    txtBarcode.Text = "" '追加バーコード

                    PCLnumber = ""
                    ResizeMemo = ""
                    Exit Sub

                End If
                ' A missing report in the archive is handled like a count mismatch: an NG record
                ' is posted and the user is told to register again. The temporary folder is
                ' removed with DeleteDirectory_Resize, and the archive by its fname path.
                If PRexist = False Then
                    If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                        Dim osinfo As String = System.Environment.OSVersion.VersionString
                        sendKey = ""
                        sendKey = "Action" & "<-#->" & "-NG" & "<-##->" & "Code" & "<-#->" & gRealSTcode & "<-##->" & "Ver" & "<-#->P-" & gVer & "<-##->" & "MacAddr" & "<-#->" & gMacAdress & "<-##->" & "JobTime" & "<-#->" & Date.Now.ToString & "<-##->" & "FileName" & "<-#->" & sendZipFname & "<-##->" & "ErrorInfo" & "<-#->" & "ZIP検査エラー:プリントレポートが有りません。"

                        Post_data(sendKey)

                    End If


                    '****************************************************************************************
                    '警告　エラー対象
                    '****************************************************************************************
                    MessageBox.Show("送信用ファイルを正常に処理することができませんでした。" & ControlChars.Cr & _
                         "お手数をおかけいたしますがもう一度商品の登録からお願いいたします。" & ControlChars.Cr & _
                  "この症状が多発する場合は弊社営業担当または技術担当までお問い合わせ下さい。", "処理に失敗しました。。", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)

                    'TEMPフォルダーとZIPを消す処理

                    If gTarDir.Contains("Temp") = True Then
                        DeleteDirectory_Resize(gTarDir)
                        System.IO.File.Delete(fname)
                    End If
                    '******************************************************************
                    'ここに製本日とか刺繍とかナンバリング処理のリセット要処理
                    '******************************************************************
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
                    '***********************************************************************
                    'ここに他のプロジェクトのコントロールクリア追加
                    '************************************************************************
                    lst_Sclool.Items.Clear()

                    txtBarcode.Text = "" '追加バーコード

                    PCLnumber = ""
                    ResizeMemo = ""
                    Exit Sub

                End If

                ' Reached only when both checks pass. The ZIP action is logged under the same
                ' conditions and in the same format as the NG records.
                If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
                    Dim osinfo As String = System.Environment.OSVersion.VersionString
                    sendKey = ""
                    sendKey = "Action" & "<-#->" & "ZIP" & "<-##->" & "Code" & "<-#->" & gRealSTcode & "<-##->" & "Ver" & "<-#->P-" & gVer & "<-##->" & "MacAddr" & "<-#->" & gMacAdress & "<-##->" & "JobTime" & "<-#->" & Date.Now.ToString & "<-##->" & "FileName" & "<-#->" & sendZipFname & "<-##->" & "Info" & "<-#->" & "ZIP検査完了"

                    Post_data(sendKey)

                End If

            Catch ex As Exception
                '*******************************************************************
                If zipChecked = False Then
                    ' Only a failure while opening or reading the archive abandons the send. The
                    ' streams are closed, the copy and the archive are removed when the copy path
                    ' contains "Temp", and errors from that cleanup are only listed in lstInfo.
                    Try
                        If zf IsNot Nothing Then zf.Close()
                        If fs_Z_check IsNot Nothing Then fs_Z_check.Close()
                        If localDirName.Contains("Temp") = True Then
                            DeleteDirectory(localDirName)
                            System.IO.File.Delete(zipFname)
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
            '以上の始まり	(2)                	  
            '操作ボタンの　キャンセルボタンと送信中止ボタンをノーマルに戻す
            enable_controll()
            btnEtcCancel.Enabled = True
            '6.キャンセルされた時
            If canceled = True Then
                ' canceled was cleared before zipping, so it is True here only if other code set
                ' it while the archive was built or checked. The archive is deleted, a failed
                ' delete is ignored, and the temporary copy is left in place.
                Try
                    If System.IO.File.Exists(zipFname) Then System.IO.File.Delete(zipFname)
                Catch
                End Try
                f_WorkInstance.Dispose()
                SendWork = False
                canceled = False
                ToolStripStatusLabel1.Text = ""
                MsgBox("ZIP作成がキャンセルされました。", MsgBoxStyle.Information, "お知らせ")
                lstPN2Info.Items.Add("ZIP作成がキャンセルされました。" & Now)
                Me.Refresh()

                Exit Sub
            End If
            '********************************************************************
            'ＦＴＰ送信及びZIP保存
            '********************************************************************
            ftpTransOk = True
            exceptionErr = False
            ftp_cancel = False
            ' With zipOnly False, the file at zipPath is uploaded by FTP_send. ftpTransOk and
            ' ftp_cancel, both reset just above, are read afterwards to choose the success,
            ' user-cancel or failure path.
            If zipOnly = False Then
                f_WorkInstance.Label1Text = "FTP送信を行っています。"

                ' OrgZipName keeps the archive's file name from before the upload, so the archive
                ' can still be found by name if no file remains at zipPath afterwards.
                OrgZipName = System.IO.Path.GetFileName(zipPath)

                FTP_send(zipPath)

                f_WorkInstance.Dispose()
                SendWork = False
                If ftpTransOk Then

                    '操作中止されなかった時
                    Try

                        Try
                            ' When no file is left at zipPath, every .zip in that folder whose
                            ' full path contains OrgZipName is deleted, and zipPath ends as the
                            ' last one deleted. For example, S01_x_0000042.zip also matches a file
                            ' named copy_S01_x_0000042.zip.
                            If System.IO.File.Exists(zipPath) Then
                                'ファイルを削除する
                                System.IO.File.Delete(zipPath)
                            Else
                                Dim DirName As String = System.IO.Path.GetDirectoryName(zipPath)
                                Dim arrf As String() = System.IO.Directory.GetFiles(DirName, "*.zip", System.IO.SearchOption.TopDirectoryOnly)
                                If arrf.Length > 0 Then

                                    Dim fc As String
                                    Dim i As Integer = 0
                                    For i = 0 To arrf.Length - 1
                                        fc = arrf(i)
                                        'ftpFolderにオリジナル名があるのでチェックする
                                        If fc.Contains(OrgZipName) = True Then
                                            zipPath = fc
                                            File.Delete(zipPath)
                                        End If
                                    Next i
                                End If
                            End If


                            '*******************************************************************************
                            'error
                            '*********************************************************************************
                        Catch ex As Exception
                            ' A failed archive delete is reported to the user, but the deletion of
                            ' the report and the temporary folders after it still runs.
                            lstInfo.Items.Add(ex.Message)
                            MessageBox.Show("送信ZIPファイルの削除に失敗しました。ご確認下さい。" & ControlChars.CrLf & _
        "ファイル名 : " & zipPath)
                        End Try


                        'ファイルを削除する
                        File.Delete(textFile)

                        ' After a successful upload, the report file and every top-level folder of
                        ' Work_temp_Folder are removed. Any exception in this part is swallowed,
                        ' and the completion message is still shown.
                        Dim ddd As String
                        Dim arr As String() = System.IO.Directory.GetDirectories( _
                        Work_temp_Folder, "*", _
                        System.IO.SearchOption.TopDirectoryOnly)
                        If arr.Length > 0 Then

                            '2020/08/06 削除/リネームの処理はフォルダー毎ZIP梱包の時は行わない
                            ddd = ""
                            Dim i As Integer = 0
                            For i = 0 To arr.Length - 1
                                ddd = arr(i)

                                DeleteDirectory(ddd)
                            Next i

                        End If

                        '****************************************************************
                    Catch ex As Exception

                    End Try

                    If deleteMemo_etc = True Then
                        txtEtc_Memo.Text = ""
                    End If
                    If zipOnly = False Then
                        MessageBox.Show("当社からの受注メールがお客様に届くまでは受注は完了していません。" & ControlChars.Cr & _
                       "もし受注メールが届かないようでしたらお問い合わせ下さい。" & ControlChars.Cr & _
                       "サンプル写真工房本社:TEL:000-0000-0000(代)" & ControlChars.Cr & "サンプル写真工房第二工場:TEL::000-0000-0001(代)", "送信完了", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                    Else
                        MsgBox("ZIPファイルとして保存完了。", MsgBoxStyle.Information, "お知らせ")
                    End If

                Else
                    '14.キャンセルされた場合とFTP通信が失敗した場合
                    'ユーザーによりキャンセルされた時
                    If ftp_cancel = True Then
                        ' A user cancel of the upload deletes the archive at zipPath and returns
                        ' at once. The lists, order panels and temporary folders are not cleared
                        ' on this path.
                        MsgBox("ユーザーによりFTPの送信送信を中断しました。", MsgBoxStyle.Information, "お知らせ")
                        ftp_cancel = False
                        'キャンセル時は作成された送信ファイルは削除
                        Try
                            'ファイルを削除する
                            File.Delete(zipPath)
                        Catch ex As Exception
                            lstInfo.Items.Add(ex.Message)
                        End Try

                        Exit Sub
                    End If


                    ' A failed upload clears every order list and panel, sets AllDel, and deletes
                    ' the archive, the report and, unless initializeList is set, sendFolder. The
                    ' temporary copy in Work_temp_Folder is not removed here. The handler then
                    ' runs the shared reset below and ends with an error message.
                    MsgBox("FTPの送信に失敗しました。", MsgBoxStyle.Information, "お知らせ")

                    lstpic.Items.Clear()
                    lstPrntMain.Items.Clear()
                    lstPN2_2.Items.Clear()
                    lstPN2_6.Items.Clear()
                    lstPN2_4.Items.Clear()
                    '***********************************************************************
                    'ここに他のプロジェクトのコントロールクリア追加
                    '************************************************************************
                    lstEtcMain.Items.Clear()
                    ListBox1.Items.Clear()
                    ListBox2.Items.Clear()
                    ToolStripStatusLabel1.Text = ""
                    lst_Sclool.Items.Clear()

                    If ctrCnt <> 0 Then
                        Dim i As Integer = 0
                        For i = 0 To ctrCnt - 1


                            pnlPrntBody.Controls.Remove(orderPanel(i))
                        Next
                    End If
                    AllDel = True
                    lstPrntMain.Visible = True
                    lstPrntMain.Visible = True
                    Try
                        ' ＜送信ファイルの操作（ＦＴＰ送信失敗時）＞
                        '***********************************************************************
                        '    ＦＴＰ送信失敗時の処理！
                        ' 送信先フォルダに保存されてしまっている場合があるので削除する  
                        '***********************************************************************
                        File.Delete(zipPath)

                        'ファイルを削除する
                        File.Delete(textFile)

                        If initializeList = False Then
                            DeleteDirectory(sendFolder)
                        End If

                    Catch ex As Exception

                    End Try

                End If
            Else
                ' In zip-only mode the archive is kept. Only the report, CheckSum.txt and the
                ' top-level folders of Work_temp_Folder are deleted, and ftpTransOk stays True, so
                ' the log backup below still runs.
                f_WorkInstance.Dispose()
                SendWork = False
                MsgBox("ZIPファイルとして保存完了。", MsgBoxStyle.Information, "お知らせ")

                Dim corder As String

                Try
                    'ファイルを削除する
                    File.Delete(textFile)
                    File.Delete(CheckSumfile)

                    Dim arrf As String() = System.IO.Directory.GetDirectories( _
                        Work_temp_Folder, "*", _
                        System.IO.SearchOption.TopDirectoryOnly)
                    If arrf.Length > 0 Then

                        corder = ""
                        Dim i As Integer = 0
                        For i = 0 To arrf.Length - 1
                            corder = arrf(i)
                            DeleteDirectory(corder)
                        Next i

                    End If
                    '*******************************************************************************
                    'error
                    '*********************************************************************************
                Catch ex As Exception

                End Try
            End If


            ' Shared reset for the upload and zip-only paths: every order list is emptied,
            ' lstEtcMain gets its two-line drop prompt back, and the order panels are removed,
            ' with any exception from that removal ignored.
            lstpic.Items.Clear()
            lstPrntMain.Items.Clear()
            lstPrntMain.Visible = True
            lstPN2_2.Items.Clear()
            lstPN2_6.Items.Clear()
            lstPN2_4.Items.Clear()
            lst_Sclool.Items.Clear()
            lstEtcMain.Items.Clear()
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            ToolStripStatusLabel1.Text = ""
            lstEtcMain.Items.Add("ご注文いただくフォルダを、")
            lstEtcMain.Items.Add("ここにドラッグ＆ドロップしてください")
            Try
                If ctrCnt <> 0 Then
                    Dim i As Integer = 0
                    For i = 0 To ctrCnt - 1


                        pnlPrntBody.Controls.Remove(orderPanel(i))
                    Next
                End If
            Catch ex As Exception

            End Try

            ' Here ftpTransOk is False only after a failed upload, since the user-cancel case has
            ' already returned. That path shows the error message and skips backup_log.
            If ftpTransOk = True Then
                ToolStripStatusLabel1.Text = "処理完了。"
            Else
                MsgBox("処理中にエラーもしくはキャンセルが発生しました。再度ファイルの登録からお願いいたします。", MsgBoxStyle.Information, "注意")
                Exit Sub 'ここに到達した場合エラーもしくはキャンセル
            End If

            ' PCLnumber and the barcode are reset, and the log is backed up, only after a
            ' successful upload or a zip-only save. The memo is cleared at the end if
            ' deleteMemo_etc is set.
            PCLnumber = ""
            txtBarcode.Text = "" '追加バーコード


            '****************************************************************************
            'Log backup
            backup_log()

            If deleteMemo_etc = True Then
                txtEtc_Memo.Text = ""
            End If
        End If

    End Sub
End Class
