' Takes files dropped on the school order list and turns each into an order row in pnlSchool_Body.
' A drop containing any folder is rejected outright. Otherwise the dropped paths are merged into
' lstPN2_2, and files whose name is already listed are refused, while the shared tarDir array and
' its counter are reset or extended according to the tabChange, initializeList and AllDel flags.
' If lstPN2_2 ends up above 450 entries, the user either discards the list or is sent to the
' resize tab. Otherwise lst_Sclool and lstPN2_6 are refilled, orderPanel is resized, one 72-pixel
' puroduct row is built per new file, and every row is recoloured and renumbered by its vertical
' position.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic.DateAndTime

Imports PerpetuumSoft.Reporting.Engine.Export
Imports PerpetuumSoft.Reporting
Imports PerpetuumSoft.Reporting.RDF
Imports PerpetuumSoft.Reporting.Export.Pdf
Imports PerpetuumSoft.Reporting.Data
Imports PerpetuumSoft.Reporting.Chart

Imports System.Data.SqlClient
Imports System.IO

Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Leadtools
Imports Leadtools.Codecs
Imports Leadtools.WinForms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "学校別注文　フォルダドロップ時イベント"
    ''' <summary>
    ''' Every phase here reads and writes form-level state (tarDir, tarDirCnt, orderPanel, UpanelY,
    ''' gPanelNo and several list boxes), so the order matters: directory bookkeeping first, then
    ''' the file lists, then sizing the panel array, then building rows, then renumbering. Moving a
    ''' phase changes which counts the later ones see.
    ''' </summary>
    Private Sub lst_Sclool_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lst_Sclool.DragDrop

        Dim filelist() As String
        ' For a file drop this returns the full path of each dropped item. Sorting puts them in
        ' alphabetical order, so rows are created in name order rather than the order the shell
        ' delivered them.
        filelist = e.Data.GetData(DataFormats.FileDrop, False)
        Array.Sort(filelist) '整列

        Dim i As Integer
        Dim n As Integer = 0
        Dim num As Integer = 0
        num = filelist.Length

        Dim dropPath As String = ""
        Dim attrs As IO.FileAttributes
        ' Validation pass: a single folder anywhere in the drop aborts the whole handler before
        ' any list, array or flag is touched, so nothing below has to handle directories.
        For i = 0 To num - 1

            dropPath = filelist(i)

            attrs = IO.File.GetAttributes(dropPath)
            If (attrs And IO.FileAttributes.Directory) = IO.FileAttributes.Directory Then
                MessageBox.Show("ドロップ出来るのはファイルのみです。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Information, _
                        MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                Exit Sub
            End If

        Next i

        '登録するリストは一つしか使わないので　tarDir はtarDir(0)の1つ分しか使わないループは必要ないが　ループは残す

        Dim pcount As Integer = 0
        ' TabBeforeCnt is the number of rows that already exist ahead of this drop. It stays 0 in
        ' every reset case, so new rows then start at the top.
        Dim TabBeforeCnt As Integer = 0
        Dim tabClear As Boolean = False
        ' In the three reset cases (tab change, full initialisation, after delete-all), tarDir
        ' shrinks to one slot and AllDel is cleared. Only the delete-all case sets tabClear, which
        ' later forces orderPanel to be recreated instead of extended.
        If tabChange = True Then
            TabBeforeCnt = 0
            tarDirCnt = 0
            ReDim tarDir(tarDirCnt)
            AllDel = False
        ElseIf initializeList = True Then
            '完全初期化の場合
            TabBeforeCnt = 0
            tarDirCnt = 0
            ReDim tarDir(tarDirCnt)
            AllDel = False
        ElseIf AllDel = True Then
            TabBeforeCnt = 0
            tarDirCnt = 0
            ReDim tarDir(tarDirCnt)
            AllDel = False
            tabClear = True
        Else
            '完全初期化ではない場合
            Try

                ' Append case: tarDir gains one slot and tarDirCnt becomes the index of that slot.
                ' For example, two stored entries give tarDirCnt = 2 and tarDir(0..2). If tarDir
                ' is Nothing, reading Length throws, and the Catch treats the drop as a delete-all
                ' reset.
                If tarDir.Length <> 0 Then
                    '注文フォルダ格納
                    '＋受注フォルダも格納
                    tarDirCnt = tarDir.Length
                    ReDim Preserve tarDir(tarDirCnt)
                Else
                    '注文フォルダ格納
                    '＋受注フォルダも格納
                    ReDim tarDir(tarDirCnt)
                End If
                TabBeforeCnt = lstPN2_6.Items.Count


            Catch ex As Exception
                tabClear = True
                TabBeforeCnt = 0
                tarDirCnt = 0
                ReDim tarDir(tarDirCnt)
            End Try

        End If


        ' Reads the same drop data again. The tcount latch lets j reach at most 1, so j is 1 for
        ' any drop with a file; folders were already rejected above. This matches the note that
        ' only one directory is recorded per drop.
        Dim dfiles() As String = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
        Array.Sort(dfiles) '整列
        Dim ii As Integer
        Dim k As Integer = 0
        Dim j As Integer = 0
        Dim px As IO.FileAttributes
        num = dfiles.Length


        Dim fileName1 As String = ""
        Dim tcount As Boolean = False
        For k = 0 To num - 1

            fileName1 = dfiles(k)

            px = IO.File.GetAttributes(fileName1)
            If (px And IO.FileAttributes.Directory) <> IO.FileAttributes.Directory Then
                If tcount = False Then
                    j = j + 1
                    tcount = True
                End If
            End If

        Next k

        ' With initializeList, tarDir holds j slots (one). Otherwise it is sized to tarDirCnt + j,
        ' e.g. tarDirCnt 2 and j 1 give tarDir(0..2), the same size set above.
        If initializeList = True Then
            ReDim tarDir(j - 1)
        Else
            ReDim Preserve tarDir(tarDirCnt + j - 1)
        End If

        fileName1 = ""
        tcount = False
        For k = 0 To num - 1

            fileName1 = dfiles(k)

            px = IO.File.GetAttributes(fileName1)
            If (px And IO.FileAttributes.Directory) <> IO.FileAttributes.Directory Then

                ' Any exception inside this block is discarded and the loop simply moves on to the
                ' next dropped file.
                Try

                    Dim baseFileName As String = ""
                    baseFileName = Path.GetFileName(fileName1)


                    ' Duplicates are detected by file name alone, ignoring the folder, against
                    ' every path already in lstPN2_2, including those from earlier drops.
                    If lstPN2_2.Items.Count <> 0 Then
                        Dim icnt As Integer = 0
                        Dim beforeName As String = ""
                        Dim afterName As String = ""
                        Dim cFlg As Boolean = False
                        For icnt = 0 To lstPN2_2.Items.Count - 1
                            beforeName = lstPN2_2.Items(icnt)
                            afterName = Path.GetFileName(beforeName)
                            If baseFileName = afterName Then
                                cFlg = True
                                Exit For
                            End If
                        Next
                        ' On a duplicate, Yes skips only this file and No stops adding the rest;
                        ' either way the handler continues with whatever lstPN2_2 now holds.
                        ' Continue For also skips the tarDir step below, so the directory is then
                        ' taken from the next file that is added.
                        If cFlg = True Then
                            cFlg = False
                            Dim ret As DialogResult = MessageBox.Show("同名のファイルがドロップされました。" & vbCrLf & "ファイル名 : " & fileName1 & vbCrLf & "ファイル名を変更してご登録下さい。" & vbCrLf & "残りのファイルを登録しますか？", "同名のファイルがドロップされました。", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                            If ret = DialogResult.Yes Then
                                Continue For
                            ElseIf ret = DialogResult.No Then
                                Exit For
                            End If
                        Else
                            lstPN2_2.Items.Add(fileName1)
                        End If
                    Else
                        lstPN2_2.Items.Add(fileName1)
                    End If

                    ' Records the folder of the first added file once per drop. With
                    ' initializeList it is stored at index k, the file's position in the sorted
                    ' drop; otherwise it goes at tarDirCnt, which then advances, e.g. tarDir(2) is
                    ' written and tarDirCnt becomes 3.
                    If tcount = False Then
                        If initializeList = True Then
                            tarDir(k) = Path.GetDirectoryName(fileName1)
                        Else
                            tarDir(tarDirCnt) = Path.GetDirectoryName(fileName1)
                            tarDirCnt = tarDirCnt + 1
                        End If
                        tcount = True
                    End If

                Catch ex As Exception

                End Try
            End If
        Next k


        ' The 450 limit applies to the accumulated lstPN2_2, not just this drop. Answering No
        ' clears lstPN2_2 entirely, files from earlier drops included, and returns without
        ' building rows. Yes hands the list to the resize tab instead.
        If lstPN2_2.Items.Count > 450 Then
            Try

                'このメソッドは引数にタイトルバーの文字列を指定します
                '引数にアイコンを追加します

                Dim ret As DialogResult = MessageBox.Show("450個を超えるファイルがドロップされました。" & vbCrLf & "同一発注の場合はリサイズをご使用下さい。" & vbCrLf & "または圧縮ファイルにしての発注をお願いします。" & vbCrLf & "機能をリサイズに切り替えますか？", "個別プリントの発注は1度に450カット以内でお願いいたします。", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

                If ret = DialogResult.No Then
                    lstPN2_2.Items.Clear()
                    Return
                ElseIf ret = DialogResult.Yes Then
                    Dim icnt As Integer = 0
                    Dim afterName As String = ""

                    ' Yes branch: refills lstPN2_6 with full paths and lstpic with bare names from
                    ' lstPN2_2, skipping hidden files. The And of the attributes with Hidden is
                    ' nonzero, and so True, only for hidden files.
                    lstPN2_6.Items.Clear()

                    lstpic.Items.Clear()

                    If lstPN2_2.Items.Count <> 0 Then

                        For icnt = 0 To lstPN2_2.Items.Count - 1
                            If IO.File.GetAttributes(lstPN2_2.Items(icnt)) And FileAttributes.Hidden Then
                            Else
                                afterName = lstPN2_2.Items(icnt)
                                afterName = Path.GetFileName(afterName)
                                lstpic.Items.Add(afterName)

                                lstPN2_6.Items.Add(lstPN2_2.Items(icnt))

                            End If
                        Next

                    End If
                    If lstPN2_6.Items.Count <> 0 Then
                        ToolStripStatusLabel3.Text = lstPN2_6.Items.Count & "個の画像ファイルを発見"
                    End If

                    ' The resize tab gets tarDir(tarDirCnt) as its folder. If reading tarDir
                    ' throws anywhere in this block, the Catch below performs the same hand-off
                    ' using tarDir(0).
                    Dim RtarDirs As String = ""
                    RtarDirs = tarDir(tarDirCnt)
                    txtPN2_6.Text = RtarDirs
                    gTarDir = RtarDirs
                    TabControl1.SelectedTab = TabPage3
                    Exit Sub

                End If

            Catch ex As Exception
                Dim RtarDirs As String = ""
                RtarDirs = tarDir(0)
                txtPN2_6.Text = RtarDirs
                gTarDir = RtarDirs
                TabControl1.SelectedTab = TabPage3
                Exit Sub
            End Try

        End If


        Dim p As Integer = 0
        Dim afterName1 As String = ""


        'リサイズリストに追加する
        removeCnt = 0


        ' lstPN2_6 is cleared and rebuilt from all of lstPN2_2 on every drop, so earlier files
        ' keep their low indices and new files follow. lst_Sclool is appended to, not cleared, and
        ' removeCnt counts the hidden files left out.
        lstPN2_6.Items.Clear()

        If lstPN2_2.Items.Count <> 0 Then

            For p = 0 To lstPN2_2.Items.Count - 1
                If IO.File.GetAttributes(lstPN2_2.Items(p)) And FileAttributes.Hidden Then
                    removeCnt = removeCnt + 1
                Else
                    afterName1 = lstPN2_2.Items(p)
                    afterName1 = Path.GetFileName(afterName1)
                    lst_Sclool.Items.Add(afterName1)

                    lstPN2_6.Items.Add(lstPN2_2.Items(p))

                End If
            Next

        End If
        Dim RtarDir As String = ""
        ' The folder shown in txtPN2_2 and stored in gTarDir is always tarDir(0), however many
        ' drops have been recorded.
        If lstPN2_2.Items.Count <> 0 Then
            RtarDir = tarDir(0)
            txtPN2_2.Text = RtarDir
            gTarDir = RtarDir
        End If

        Me.Refresh()
        ctrCnt = 0
        Dim targetFNAME As String = ""
        Dim targetFPATH As String = ""
        Dim targetFNAMEEX As String = ""

        Dim tcnt As Integer = 0

        ' tcnt ends equal to lst_Sclool.Items.Count, and rows are only built when it is nonzero.
        If lst_Sclool.Items.Count <> 0 Then

            For n = 0 To lst_Sclool.Items.Count - 1
                tcnt = tcnt + 1
            Next

        End If

        If tcnt <> 0 Then

            ToolStripStatusLabel3.Text = tcnt & "個のファイルを発見"
            ToolStripProgressBar1.Value = 0
            ToolStripProgressBar1.Maximum = 100
            ' ctrCnt is the last index for tcnt items, e.g. 5 names give ctrCnt 4 and a five-slot
            ' orderPanel in the reset cases.
            ctrCnt = tcnt - 1
            inisialCnt = 0
            inisialCnt = tcnt
            '初期化の場合は前回値を0として扱う
            Dim BeforePrintCount2 As Integer = 0

            ' Sizing orderPanel. Reset cases recreate it empty with tcnt slots and restart UpanelY
            ' at 0; otherwise existing rows are kept. Example: Length 3, BeforePrintCount 3, tcnt
            ' 5 gives ReDim Preserve orderPanel(4 + 0), i.e. 5 slots, with TabBeforeCnt 3. In the
            ' final branch, Length 5, tcnt 5 and BeforePrintCount 3 give orderPanel(5 + 2 - 1),
            ' i.e. 7 slots.
            If initializeList = True Or tabClear = True Then

                ReDim orderPanel(ctrCnt)
                UpanelY = 0

            ElseIf tabChange = True Then

                ReDim orderPanel(ctrCnt)

                UpanelY = 0

            Else
                If tcnt > orderPanel.Length Then

                    If BeforePrintCount <= orderPanel.Length Then

                        BeforePrintCount2 = orderPanel.Length
                        If BeforePrintCount = 0 Then
                            ReDim Preserve orderPanel(ctrCnt)
                        Else
                            ReDim Preserve orderPanel(ctrCnt + (orderPanel.Length - BeforePrintCount))
                        End If
                        TabBeforeCnt = BeforePrintCount2

                    Else
                        ReDim Preserve orderPanel(ctrCnt)
                    End If

                Else
                    BeforePrintCount2 = orderPanel.Length
                    ReDim Preserve orderPanel(BeforePrintCount2 + (tcnt - BeforePrintCount) - 1)
                    TabBeforeCnt = BeforePrintCount2
                End If

            End If

            Dim y As Integer = 0

            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Dim kcnt As Integer = 0

            ' fcnt is the last index of lstPN2_6, so the full rebuild below walks every path in
            ' it.
            fcnt = 0

            lstPN2_4.Items.Clear()
            fcnt = lstPN2_6.Items.Count - 1


            '注文と複数登録しているので　注文表示の判断をするフラグがいる。
            If initializeList = True Or tabClear = True Or tabChange = True Then
                '完全初期化または全削除後は前回フラグを無効にする
                tabChange = False
                tabClear = False


                ' Full rebuild: kcnt indexes both orderPanel and the row position, starting at 0.
                ' The flags cleared just above make the next drop take the append path unless
                ' something resets them again.
                For y = 0 To fcnt

                    Me.SuspendLayout()

                    If IO.File.GetAttributes(lstPN2_6.Items(y)) And FileAttributes.Hidden Then
                    Else

                        targetFPATH = lstPN2_6.Items(y)

                        targetFNAME = Path.GetFileName(targetFPATH)

                        targetFNAMEEX = Path.GetDirectoryName(targetFPATH)

                        Dim extFile As String = ""
                        extFile = Path.GetExtension(targetFPATH)
                        ' The extension is lowercased, so matching ignores case. Listed image
                        ' types get a thumbnail of the file itself and a row number in Label17;
                        ' any other file gets the not_image.jpg placeholder instead.
                        If extFile.ToLower() = ".jpg" Or _
                            extFile.ToLower() = ".jpeg" Or _
                            extFile.ToLower() = ".tif" Or _
                            extFile.ToLower() = ".tiff" Or _
                            extFile.ToLower() = ".psd" Or _
                            extFile.ToLower() = ".bmp" Or _
                            extFile.ToLower() = ".eps" Or _
                            extFile.ToLower() = ".gif" Or _
                            extFile.ToLower() = ".img" Or _
                            extFile.ToLower() = ".mac" Or _
                            extFile.ToLower() = ".pct" Or _
                            extFile.ToLower() = ".png" Or _
                            extFile.ToLower() = ".row" Or _
                            extFile.ToLower() = ".wmf" Then

                            ' Each row's Name and purint_list.target_panel_name take gPanelNo,
                            ' which grows by one per row across drops, so names stay distinct.
                            ' target_ctrCnt holds the row's index in orderPanel, and tar_Fpath and
                            ' tar_Fname hold the folder and name separately.
                            orderPanel(kcnt) = New puroduct
                            orderPanel(kcnt).Name = gPanelNo.ToString
                            orderPanel(kcnt).Label15.Text = targetFNAME

                            orderPanel(kcnt).Label17.Text = kcnt + 1

                            orderPanel(kcnt).purint_list.target_panel_name = gPanelNo.ToString
                            orderPanel(kcnt).purint_list.target_ctrCnt = kcnt.ToString
                            orderPanel(kcnt).purint_list.tar_Fname = targetFNAME
                            orderPanel(kcnt).purint_list.tar_Fpath = targetFNAMEEX

                            ' Only when showThumb is set: ReadStamp asks for the small stamp image
                            ' stored in page 1 of the file. When it yields Nothing, or throws, the
                            ' full image is loaded with Load instead, and a failure there leaves
                            ' the viewer empty. RasterCodecs.Startup and Shutdown bracket each
                            ' file.
                            If showThumb = True Then
                                '読み込みパスは保存先パス＋ファイル名をもった引数
                                Try
                                    RasterCodecs.Startup()
                                    Dim rasterImage19l_2 As Leadtools.RasterImage = codecs.ReadStamp(targetFNAMEEX & "\" & targetFNAME, 1) ' バックサイドのみ。①
                                    If rasterImage19l_2 Is Nothing Then
                                        Dim rasterImage19l As Leadtools.RasterImage = codecs.Load(targetFNAMEEX & "\" & targetFNAME)
                                        Me.orderPanel(kcnt).RasterImageViewer1.Image = rasterImage19l
                                    Else

                                        Me.orderPanel(kcnt).RasterImageViewer1.Image = rasterImage19l_2

                                        Me.orderPanel(kcnt).RasterImageViewer1.Image = rasterImage19l_2

                                    End If
                                Catch ex As Exception
                                    Try
                                        Dim rasterImage19l As Leadtools.RasterImage = codecs.Load(targetFNAMEEX & "\" & targetFNAME)
                                        Me.orderPanel(kcnt).RasterImageViewer1.Image = rasterImage19l
                                    Catch ex2 As Exception
                                    End Try
                                End Try

                                RasterCodecs.Shutdown()

                            End If

                            ' Rows are 710 by 72 and stacked at y = kcnt * 72 with no gaps; e.g.
                            ' kcnt 3 sits at y 216. UpanelY ends holding the top of the last row
                            ' built.
                            orderPanel(kcnt).Size = New System.Drawing.Size(710, 72)
                            orderPanel(kcnt).Location = New System.Drawing.Point(0, kcnt * 72)

                            UpanelY = orderPanel(kcnt).Location.Y

                        Else
                            '画像ファイル以外も追加する処理。
                            orderPanel(kcnt) = New puroduct
                            orderPanel(kcnt).Name = gPanelNo.ToString
                            orderPanel(kcnt).Label15.Text = targetFNAME


                            orderPanel(kcnt).purint_list.target_panel_name = gPanelNo.ToString
                            orderPanel(kcnt).purint_list.target_ctrCnt = kcnt.ToString
                            orderPanel(kcnt).purint_list.tar_Fname = targetFNAME
                            orderPanel(kcnt).purint_list.tar_Fpath = targetFNAMEEX

                            ' The placeholder is read from the folder of the running executable.
                            ' It goes through the same stamp-then-full-load sequence as real
                            ' images.
                            If showThumb = True Then
                                '読み込みパスは保存先パス＋ファイル名をもった引数
                                Try
                                    'No picture!
                                    picPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
                                    picPath += "\not_image.jpg"

                                    RasterCodecs.Startup()
                                    Dim rasterImage19l_2 As Leadtools.RasterImage = codecs.ReadStamp(picPath, 1) ' バックサイドのみ。①
                                    If rasterImage19l_2 Is Nothing Then
                                        Dim rasterImage19l As Leadtools.RasterImage = codecs.Load(picPath)
                                        Me.orderPanel(kcnt).RasterImageViewer1.Image = rasterImage19l
                                    Else

                                        Me.orderPanel(kcnt).RasterImageViewer1.Image = rasterImage19l_2

                                    End If
                                Catch ex As Exception
                                    Dim rasterImage19l As Leadtools.RasterImage = codecs.Load(picPath)
                                    Me.orderPanel(kcnt).RasterImageViewer1.Image = rasterImage19l
                                    RasterCodecs.Shutdown()
                                End Try

                                RasterCodecs.Shutdown()

                            End If

                            orderPanel(kcnt).Size = New System.Drawing.Size(710, 72)
                            orderPanel(kcnt).Location = New System.Drawing.Point(0, kcnt * 72)

                            UpanelY = orderPanel(kcnt).Location.Y

                        End If

                    End If

                    pnlSchool_Body.Controls.Add(orderPanel(kcnt))

                    kcnt = kcnt + 1

                    gPanelNo = gPanelNo + 1

                    Me.ResumeLayout(False)

                    If fcnt <> 0 Then
                        ' The progress bar is set to y as a percentage of the last index; the
                        ' guard avoids dividing by zero when only one row is built.
                        ToolStripProgressBar1.Value = CInt(y / fcnt * 100)
                    End If

                Next y

            Else
                '並び順　lstSclool.itemsの並び順で登録し直す

                Dim layoutY As Integer = 0
                ' Append path: kcnt starts at TabBeforeCnt, so existing rows keep their slots. The
                ' list index y starts at BeforePrintCount when that is positive, otherwise at
                ' TabBeforeCnt.
                layoutY = TabBeforeCnt

                kcnt = layoutY

                Dim forIcnt As Integer = 0


                forIcnt = ctrCnt - (layoutY - 1)

                Dim ientryCnt As Integer = 0
                If BeforePrintCount > 0 Then

                    If tcnt < BeforePrintCount2 Then
                        '追加ファイルがある場合
                        layoutY = BeforePrintCount2

                    Else
                        '同一の場合は　前回回数を追加前の回数とする
                        layoutY = BeforePrintCount
                    End If
                End If
                If BeforePrintCount > 0 Then
                    layoutY = BeforePrintCount
                End If

                ' y walks lstPN2_6 while kcnt walks orderPanel. Example: 3 existing rows with
                ' BeforePrintCount 3 and TabBeforeCnt 3, plus 2 new files, give ctrCnt 4; y and
                ' kcnt both run 3 to 4, placing rows at 216 and 288 before the scroll offset.
                For y = layoutY To ctrCnt
                    If IO.File.GetAttributes(lstPN2_6.Items(y)) And FileAttributes.Hidden Then
                    Else

                        Me.SuspendLayout()

                        targetFPATH = lstPN2_6.Items(y)

                        targetFNAME = Path.GetFileName(targetFPATH)

                        targetFNAMEEX = Path.GetDirectoryName(targetFPATH)

                        Dim extFile As String = ""
                        extFile = Path.GetExtension(targetFPATH)
                        If extFile.ToLower() = ".jpg" Or _
                            extFile.ToLower() = ".jpeg" Or _
                            extFile.ToLower() = ".tif" Or _
                            extFile.ToLower() = ".tiff" Or _
                            extFile.ToLower() = ".psd" Or _
                            extFile.ToLower() = ".bmp" Or _
                            extFile.ToLower() = ".eps" Or _
                            extFile.ToLower() = ".gif" Or _
                            extFile.ToLower() = ".img" Or _
                            extFile.ToLower() = ".mac" Or _
                            extFile.ToLower() = ".pct" Or _
                            extFile.ToLower() = ".png" Or _
                            extFile.ToLower() = ".row" Or _
                            extFile.ToLower() = ".wmf" Then

                            orderPanel(kcnt) = New puroduct
                            orderPanel(kcnt).Name = gPanelNo.ToString
                            orderPanel(kcnt).Label15.Text = targetFNAME


                            orderPanel(kcnt).Label17.Text = kcnt + 1


                            orderPanel(kcnt).purint_list.target_panel_name = gPanelNo.ToString
                            orderPanel(kcnt).purint_list.target_ctrCnt = kcnt.ToString
                            orderPanel(kcnt).purint_list.tar_Fname = targetFNAME
                            orderPanel(kcnt).purint_list.tar_Fpath = targetFNAMEEX

                            If showThumb = True Then
                                '読み込みパスは保存先パス＋ファイル名をもった引数
                                Try
                                    RasterCodecs.Startup()

                                    Dim rasterImage19l_2 As Leadtools.RasterImage = codecs.ReadStamp(targetFNAMEEX & "\" & targetFNAME, 1) ' バックサイドのみ。①
                                    If rasterImage19l_2 Is Nothing Then
                                        Dim rasterImage19l = codecs.Load(targetFNAMEEX & "\" & targetFNAME)
                                        Me.orderPanel(kcnt).RasterImageViewer1.Image = rasterImage19l


                                    Else
                                        Me.orderPanel(kcnt).RasterImageViewer1.Image = rasterImage19l_2


                                        Me.orderPanel(kcnt).RasterImageViewer1.Image = rasterImage19l_2

                                    End If
                                Catch ex As Exception
                                    Try
                                        Dim rasterImage19l = codecs.Load(targetFNAMEEX & "\" & targetFNAME)
                                        Me.orderPanel(kcnt).RasterImageViewer1.Image = rasterImage19l
                                    Catch ex2 As Exception
                                    End Try
                                End Try


                                RasterCodecs.Shutdown()
                            End If

                            ' When DelP is set, the first new row resets UpanelY to the row above
                            ' y, and the increment below then brings it to y * 72; e.g. y 3 gives
                            ' 144, then 216. DelP is cleared so this happens once.
                            If y = layoutY And DelP = True Then
                                '前回選択パネル現在位置＋１を　選択されたパネル位置とする
                                UpanelY = ((y - 1) * 72)
                                DelP = False
                            End If


                            orderPanel(kcnt).Size = New System.Drawing.Size(710, 72)
                            Dim locaAdd As New Point(0, 72 * kcnt)
                            UpanelY = UpanelY + 72

                            ' Child locations in a scrolled panel are relative to the visible
                            ' area, so subtracting the current scroll values places the row at its
                            ' logical position in the whole list.
                            locaAdd.Offset(-pnlSchool_Body.HorizontalScroll.Value, -pnlSchool_Body.VerticalScroll.Value)
                            orderPanel(kcnt).Location = locaAdd

                        Else
                            '画像ファイル以外も追加する処理。
                            orderPanel(kcnt) = New puroduct
                            orderPanel(kcnt).Name = gPanelNo.ToString
                            orderPanel(kcnt).Label15.Text = targetFNAME


                            orderPanel(kcnt).purint_list.target_panel_name = gPanelNo.ToString
                            orderPanel(kcnt).purint_list.target_ctrCnt = kcnt.ToString
                            orderPanel(kcnt).purint_list.tar_Fname = targetFNAME
                            orderPanel(kcnt).purint_list.tar_Fpath = targetFNAMEEX

                            If showThumb = True Then
                                '読み込みパスは保存先パス＋ファイル名をもった引数
                                Try
                                    'No picture!
                                    picPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
                                    picPath += "\not_image.jpg"
                                    RasterCodecs.Startup()

                                    Dim rasterImage19l_2 As Leadtools.RasterImage = codecs.ReadStamp(picPath, 1) ' バックサイドのみ。①
                                    If rasterImage19l_2 Is Nothing Then
                                        Dim rasterImage19l = codecs.Load(picPath)
                                        Me.orderPanel(kcnt).RasterImageViewer1.Image = rasterImage19l


                                    Else
                                        Me.orderPanel(kcnt).RasterImageViewer1.Image = rasterImage19l_2


                                        Me.orderPanel(kcnt).RasterImageViewer1.Image = rasterImage19l_2

                                    End If
                                Catch ex As Exception
                                    Dim rasterImage19l = codecs.Load(picPath)
                                    Me.orderPanel(kcnt).RasterImageViewer1.Image = rasterImage19l
                                    RasterCodecs.Shutdown()
                                End Try


                                RasterCodecs.Shutdown()
                            End If


                            orderPanel(kcnt).Size = New System.Drawing.Size(710, 72)
                            ' Non-image rows in this path are placed one row below the running
                            ' UpanelY rather than at kcnt * 72, so their position follows whatever
                            ' row was placed last.
                            Dim locaAdd As New Point(0, UpanelY + 72)
                            UpanelY = UpanelY + 72
                            locaAdd.Offset(-pnlSchool_Body.HorizontalScroll.Value, -pnlSchool_Body.VerticalScroll.Value)

                            orderPanel(kcnt).Location = locaAdd


                        End If

                    End If

                    pnlSchool_Body.Controls.Add(orderPanel(kcnt))

                    Me.ResumeLayout(False)

                    kcnt = kcnt + 1
                    gPanelNo = gPanelNo + 1
                    ientryCnt = ientryCnt + 1
                Next y
            End If

            '再作成された注文パネルでのナンバリング処理
            If orderPanel.Length <> 0 Then
                ' Renumbering pass: every row gets the fixed default colours. The row whose
                ' Location.Y equals icntx * 72 then has Label17 set to icntx + 1, e.g. y 144
                ' becomes 3. A row whose Y matches no multiple of 72 keeps its previous number.
                Dim icntx As Integer = 0
                Dim ibx As Integer = 0
                Dim ibxy As Integer = 0
                Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                Dim icntxy As Integer = 0
                Dim ibxyz As Integer = 0
                For icntx = 0 To orderPanel.Length - 1

                    orderPanel(icntx).BackColor = Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
                    orderPanel(icntx).Panel1.BackColor = Color.White

                    orderPanel(icntx).Label1.ForeColor = Color.Black
                    orderPanel(icntx).Label2.ForeColor = Color.Black
                    orderPanel(icntx).Label14.ForeColor = Color.Black
                    orderPanel(icntx).Label16.ForeColor = Color.Black
                    orderPanel(icntx).Label12.ForeColor = Color.Black
                    orderPanel(icntx).Label15.ForeColor = Color.Black


                    ibxy = icntx * 72

                    For ibx = 0 To orderPanel.Length - 1
                        ibxyz = orderPanel(ibx).Location.Y

                        If ibxy = ibxyz Then
                            icntxy = icntx + 1

                            orderPanel(ibx).Label17.Text = icntxy.ToString
                            Exit For
                        End If
                    Next ibx

                Next icntx
                Cursor.Current = System.Windows.Forms.Cursors.Default
            End If

            ToolStripProgressBar1.Value = 0
            Cursor.Current = System.Windows.Forms.Cursors.Default

            ' Once the rows exist, the plain file-name list is hidden and focus moves to the row
            ' area.
            Me.lst_Sclool.Visible = False

            Me.pnlSchool_Body.Focus()
            Me.Activate()

        End If

    End Sub
#End Region

End Class
