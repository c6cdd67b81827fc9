' Handles files dropped on the print list. It rejects any drop that contains a folder, adds the
' new files to lstPN2_2 while refusing names already listed, and records in the shared tarDir
' array the folder of the first file added. Above 450 entries it either clears the list or moves
' the files to the resize list on TabPage3. Otherwise it rebuilds lstPN2_6 with the full paths of
' non-hidden files and creates one 710×72 puroduct panel per entry in pnlPrntBody, then renumbers
' the panels by position. Panels are built either from slot 0 after a reset (tabChange,
' initializeList, AllDel or a first drop) or appended after the existing ones. The resize and the
' start slot come from form-wide state (orderPanel, UpanelY, gPanelNo, BeforePrintCount, DelP and
' the mode flags), so that state must be consistent before a drop arrives.
Option Explicit On

Imports System
Imports System.IO
Imports PerpetuumSoft.Reporting.Chart
Imports PerpetuumSoft.Reporting.Data
Imports PerpetuumSoft.Reporting.DOM
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ICSharpCode.SharpZipLib
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Reflection


Imports DALNOLOR.Global_Module
Imports System.Management


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " 変数 "
#End Region

#Region " コントロール "
#End Region

#Region " ファイルのドラッグアンドドロップ "
    Private Sub lstPrntMain_DragDrop1(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstPrntMain.DragDrop
        Dim chkFile As String = ""


        Dim files() As String ' ファイル名
        ' GetData returns the dropped paths as a String array; sorting makes the list entries and
        ' panels follow name order rather than the order the shell delivered them in.
        files = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
        Array.Sort(files)

        Dim y As Integer
        Dim xMax As Integer = 0

        y = 0
        xMax = files.Length

        ' This check runs before any shared state changes, so a drop containing even one folder
        ' leaves the lists, tarDir and the panels untouched.
        For y = 0 To xMax - 1
            chkFile = files(y)
            Dim Fileattrib As FileAttributes = IO.File.GetAttributes(chkFile)
            If (Fileattrib And FileAttributes.Directory) = FileAttributes.Directory Then
                MessageBox.Show("ドロップ出来るのはファイルのみです。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                Exit Sub
            End If
        Next

        '既にlsit内にファイルが存在していないかチェック
        Dim xStPoint As Integer = 0
        Dim xPlCnt As Integer = 0
        Dim AllDelFlg As Boolean = False

        ' Three reset modes start a fresh list: tarDir shrinks to a single slot and new panels
        ' start at slot 0 (xPlCnt). Only the AllDel case also sets AllDelFlg, which later forces
        ' the panel array to be rebuilt from scratch.
        If tabChange Then
            xPlCnt = 0
            tarDirCnt = 0
            '製品保存場所のパスを保存するリスト0番地として保存
            ReDim tarDir(tarDirCnt)
            AllDel = False

        ElseIf initializeList Then
            xPlCnt = 0
            tarDirCnt = 0
            '製品保存場所のパスを保存するリスト0番地として保存
            ReDim tarDir(tarDirCnt)
            AllDel = False

        ElseIf AllDel Then
            xPlCnt = 0
            tarDirCnt = 0
            '製品保存場所のパスを保存するリスト0番地として保存
            ReDim tarDir(tarDirCnt)
            AllDel = False
            AllDelFlg = True
        Else
            Try
                ' Appending: tarDir grows by one slot whose index is the old length. For example,
                ' two stored folders give tarDirCnt 2 and indices 0..2. xPlCnt becomes the number
                ' of paths already in lstPN2_6, which is the first panel slot to fill.
                If tarDir.Length <> 0 Then
                    tarDirCnt = tarDir.Length
                    ReDim Preserve tarDir(tarDirCnt)
                Else
                    '製品保存場所のパスを保存するリスト0番地として保存
                    ReDim tarDir(tarDirCnt)
                End If


                xPlCnt = Me.lstPN2_6.Items.Count
            Catch ex As Exception
                '初回時

                AllDelFlg = True
                ' If tarDir was never dimensioned, reading its Length throws and control lands
                ' here. The drop is then treated like a first drop, including the full panel
                ' rebuild through AllDelFlg.
                xPlCnt = 0
                tarDirCnt = 0
                '製品保存場所のパスを保存するリスト0番地として保存
                ReDim tarDir(tarDirCnt)
            End Try

        End If
        '既にlsit内にファイルが存在していないかチェック
        '終わり

        files = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
        ' The same drop data is read again; after sorting, this array matches the one checked
        ' above.
        Array.Sort(files)

        Dim k As Integer = 0
        Dim ko As Integer = 0
        Dim j As Integer = 0

        '追加したいリストの数を動的配列に追加
        k = files.Length
        chkFile = ""
        Dim DirReg As Boolean = False   'Boolean:False=未登録 、True=登録済み


        ' DirReg turns True at the first non-folder entry, so ko ends as 1 for any drop that got
        ' this far, and 0 only for an empty one. tarDir therefore gains at most one slot per drop:
        ' an existing tarDir of length 3 (tarDirCnt 3) keeps indices 0..3, while a new list
        ' becomes just tarDir(0).
        For j = 0 To k - 1
            chkFile = files(j)
            Dim Fileattrib2 As FileAttributes = IO.File.GetAttributes(chkFile)
            If (Fileattrib2 And FileAttributes.Directory) <> FileAttributes.Directory Then
                'フォルダでなければ
                If DirReg = False Then
                    ko = ko + 1
                    DirReg = True
                End If
            End If
        Next

        '保存場所配列を動的に拡張
        If initializeList = True Then
            '新規リストにドロップの場合
            ReDim tarDir(ko - 1)
        Else
            '既存リストにドロップの場合
            ReDim Preserve tarDir(tarDirCnt + ko - 1)
        End If

        'ファイルが登録してあるフォルダのパスを取得
        chkFile = ""
        DirReg = False   'Boolean:False=未登録 、True=登録済み

        ' The second pass registers the files. DirReg is reset so that only the first file
        ' actually added from this drop records its folder.
        For j = 0 To k - 1
            chkFile = files(j)
            Dim Fileattrib2 As FileAttributes = IO.File.GetAttributes(chkFile)
            If (Fileattrib2 And FileAttributes.Directory) <> FileAttributes.Directory Then
                'フォルダでなければ
                Try
                    ' Any exception while registering this file, including one from writing into
                    ' tarDir, is swallowed by the empty Catch and the loop moves on to the next
                    ' file.
                    Dim lstFname As String = ""
                    lstFname = Path.GetFileName(chkFile)
                    '既にlsit内にファイルが登録されていないかチェック。同名のファイルをリスト内に登録出来なくする。
                    If lstPN2_2.Items.Count <> 0 Then
                        Dim MemberG As Integer = 0
                        Dim FName As String = ""
                        Dim FName2 As String = ""
                        Dim chngFnameReg As Boolean = False
                        '                   ---------------------
                        For MemberG = 0 To lstPN2_2.Items.Count - 1
                            FName = lstPN2_2.Items(MemberG)
                            FName2 = Path.GetFileName(FName)
                            If lstFname = FName2 Then
                                chngFnameReg = True
                                Exit For
                            End If
                        Next
                        '                   ---------------------
                        If chngFnameReg = True Then
                            chngFnameReg = False
                            ' No stops registering the rest of the drop but keeps the files
                            ' already added; Yes skips only this file. Either way the skipped
                            ' file's folder is not recorded, because the DirReg block below is
                            ' bypassed.
                            Dim hDiag1 As DialogResult = MessageBox.Show("同名のファイルがドロップされました。" & vbNewLine & "ファイル名 : " & chkFile & vbNewLine & "ファイル名を変更してご登録下さい。" & vbNewLine & "残りのファイルを登録しますか？", "同名のファイルがドロップされました。", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                            If hDiag1 = Windows.Forms.DialogResult.No Then
                                Exit For
                            ElseIf hDiag1 = Windows.Forms.DialogResult.Yes Then
                                Continue For
                            End If

                        Else
                            Me.lstPN2_2.Items.Add(chkFile)
                        End If
                    Else
                        Me.lstPN2_2.Items.Add(chkFile)
                    End If

                    ' Only the first file added from the drop stores its folder. In new-list mode
                    ' it goes to index j, the file's position in the sorted drop. When appending,
                    ' it fills slot tarDirCnt, and tarDirCnt then points one past it.
                    If DirReg = False Then
                        If initializeList = True Then
                            '新規リストの場合
                            '製品保存場所のパスを保存するリスト配列に格納
                            tarDir(j) = Path.GetDirectoryName(chkFile)
                        Else
                            Global_Module.tarDir(tarDirCnt) = Path.GetDirectoryName(chkFile)
                            tarDirCnt = tarDirCnt + 1
                        End If
                        DirReg = True
                    End If
                Catch ex As Exception
                End Try
            End If
        Next

        ' The count includes files from earlier drops, so a drop can cross the limit even with few
        ' new files. Answering No clears the whole of lstPN2_2, earlier entries included. Yes
        ' moves every non-hidden entry to the resize lists lstPN2_6 and lstpic and switches to
        ' TabPage3. No panels are built on this path.
        If Me.lstPN2_2.Items.Count > 450 Then
            '個別プリントの制限の450超を超える場合に
            Try
                Dim hDialog As DialogResult
                hDialog = MessageBox.Show("450個を超えるファイルがドロップされました。" & vbNewLine & "同一発注の場合はリサイズをご使用下さい。" & vbNewLine & "または圧縮ファイルにしての発注をお願いします。" & vbNewLine & "機能をリサイズに切り替えますか？", "個別プリントの発注は1度に450カット以内でお願いいたします。", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

                If hDialog = Windows.Forms.DialogResult.No Then
                    '登録ファイルlistから登録されたファイルを削除
                    Me.lstPN2_2.Items.Clear()
                    Exit Sub

                ElseIf hDialog = Windows.Forms.DialogResult.Yes Then
                    'プリントリストをクリアしてリサイズリストに登録ファイルを登録
                    Dim CntCmnt1 As Integer = 0
                    Dim fileNameCmnt As String = ""
                    Me.lstPN2_6.Items.Clear()
                    Me.lstpic.Items.Clear()
                    If Me.lstPN2_2.Items.Count <> 0 Then
                        For CntCmnt1 = 0 To Me.lstPN2_2.Items.Count - 1

                            ' Not binds tighter than And, so this is (Not attributes) And Hidden,
                            ' which is nonzero only when the Hidden bit is clear. For example,
                            ' Hidden|Archive gives 0 and the file is skipped, while Archive alone
                            ' gives Hidden and the file is kept.
                            If (Not IO.File.GetAttributes(Me.lstPN2_2.Items(CntCmnt1)) And FileAttributes.Hidden) <> 0 Then
                                'ファイルフォマットチェック(汎用)
                                fileNameCmnt = Me.lstPN2_2.Items(CntCmnt1)
                                fileNameCmnt = Path.GetFileName(fileNameCmnt)                  'ファイル名の取得。パス無し

                                Me.lstpic.Items.Add(fileNameCmnt)
                                Me.lstPN2_6.Items.Add(Me.lstPN2_2.Items(CntCmnt1))

                            End If
                        Next
                    End If
                    If Me.lstPN2_6.Items.Count <> 0 Then
                        Me.ToolStripStatusLabel3.Text = Me.lstPN2_6.Items.Count & "個の画像ファイルを発見"
                    End If
                    '製品保存場所
                    Dim ResiztarDir As String = ""
                    ' The resize folder is read at index tarDirCnt. If that read throws, the Catch
                    ' below uses tarDir(0) instead and still switches tabs; the method exits on
                    ' both routes.
                    ResiztarDir = tarDir(tarDirCnt)
                    txtPN2_6.Text = ResiztarDir
                    gTarDir = ResiztarDir
                    TabControl1.SelectedTab = TabPage3
                    Exit Sub
                End If
            Catch ex As Exception
                '製品保存場所
                Dim ResiztarDir As String = ""
                ResiztarDir = tarDir(0)
                txtPN2_6.Text = ResiztarDir
                gTarDir = ResiztarDir
                TabControl1.SelectedTab = TabPage3
            End Try
            Exit Sub

        End If

        Dim Cntcmnt2 As Integer = 0
        Dim fileName As String = ""

        'プリント登録された場合の名称出力
        removeCnt = 0
        ' lstPN2_6 is rebuilt from the whole of lstPN2_2 on every drop and holds the full paths of
        ' non-hidden files only; removeCnt counts the hidden files left out. lstPrntMain receives
        ' the bare file names.
        Me.lstPN2_6.Items.Clear()
        If Me.lstPN2_2.Items.Count <> 0 Then
            For Cntcmnt2 = 0 To Me.lstPN2_2.Items.Count - 1
                'ファイルフォマットチェック(汎用)
                If (Not IO.File.GetAttributes(Me.lstPN2_2.Items(Cntcmnt2)) And FileAttributes.Hidden) <> 0 Then

                    fileName = Me.lstPN2_2.Items(Cntcmnt2)
                    fileName = Path.GetFileName(fileName)                  'ファイル名の取得。パス無し

                    Me.lstPrntMain.Items.Add(fileName)
                    Me.lstPN2_6.Items.Add(Me.lstPN2_2.Items(Cntcmnt2))     'フルパスのまま格納
                Else
                    removeCnt = removeCnt + 1
                End If
            Next
        End If


        Dim gcmmntIniTarDir As String = ""
        If Me.lstPN2_2.Items.Count <> 0 Then
            ' The print tab shows the first recorded folder, tarDir(0), no matter which folders
            ' later drops added.
            gcmmntIniTarDir = tarDir(0)
            Me.txtPN2_2.Text = gcmmntIniTarDir
            gTarDir = gcmmntIniTarDir
        End If

        Me.Refresh()

        'パネル作成用変数初期化
        ctrCnt = 0
        Dim frontPath As String = ""
        Dim fileName2 As String = ""
        Dim FPath As String = ""
        '作成するパネルの総数を計算
        Dim CntCmnt As Integer = 0
        ' CntCmnt ends equal to lstPrntMain.Items.Count. It sets the panel count, ctrCnt (the last
        ' index) and inisialCnt.
        If Me.lstPrntMain.Items.Count <> 0 Then
            For i As Integer = 0 To Me.lstPrntMain.Items.Count - 1
                CntCmnt = CntCmnt + 1
            Next
        End If
        '作成するパネルの総数を計算　終

        If CntCmnt = 0 Then
            ' When lstPrntMain has no entries there is nothing to display, and the panel array is
            ' left as it was.
            Exit Sub
        End If

        Me.ToolStripStatusLabel3.Text = CntCmnt & "個のファイルを発見"

        ' The bar shows a percentage of fcnt during the fresh-build loop and is reset to 0 at the
        ' end.
        Me.ToolStripProgressBar1.Value = 0
        Me.ToolStripProgressBar1.Maximum = 100


        ctrCnt = CntCmnt - 1

        'Panelコントロール(puroduct)の動的配列の添字にしか使っていない変数
        inisialCnt = 0
        inisialCnt = CntCmnt


        Dim iniSetx As Integer = 0
        Dim iniCtr As Boolean = False


        'リストボックスのファイル総数分 Panelコントロールをタブコントロールに
        'ドロップされたファイル数に合わせて再 ReDim を行う。
        If initializeList Or AllDelFlg Then

            ' A fresh list gets exactly one slot per entry, and its panels start at the top
            ' (UpanelY 0).
            ReDim orderPanel(ctrCnt)
            UpanelY = 0
        Else

            If tabChange = True Then
                '指定されたタブへの切り替え時
                ReDim orderPanel(ctrCnt)
                UpanelY = 0
            Else
                ' Appending grows the array by the entries beyond BeforePrintCount. Example with 5
                ' slots and BeforePrintCount 2: CntCmnt 8 gives ctrCnt 7 and an upper bound of 7 +
                ' (5 - 2) = 10, i.e. 11 slots. With CntCmnt 5, the Else below gives 5 + 5 - 2 - 1
                ' = 7, i.e. 8 slots. In both examples iniSetx and xPlCnt keep the old length 5 as
                ' the first new slot.
                If CntCmnt > orderPanel.Length Then
                    'orderPanel(PanelCount)の添字がオーナーパネルの数を超えた場合に添字の数を　カレントパネルの数分だけ追加
                    If BeforePrintCount <= orderPanel.Length Then
                        iniSetx = orderPanel.Length
                        ' With BeforePrintCount at 0, the array simply grows to CntCmnt slots.
                        If BeforePrintCount = 0 Then
                            ReDim Preserve orderPanel(ctrCnt)
                        Else
                            ReDim Preserve orderPanel(ctrCnt + (orderPanel.Length - BeforePrintCount))  '前回の発注済みの数を減じる
                        End If
                        xPlCnt = iniSetx
                    Else
                        ReDim Preserve orderPanel(ctrCnt)
                    End If

                Else
                    iniSetx = orderPanel.Length
                    ReDim Preserve orderPanel(iniSetx + ((CntCmnt) - BeforePrintCount) - 1)
                    xPlCnt = iniSetx

                End If
            End If
        End If


        Dim mCnt As Integer = 0
        Cursor.Current = Cursors.WaitCursor
        Dim x As Integer = 0
        fcnt = 0
        Me.lstPN2_4.Items.Clear()
        ' fcnt is the last index of lstPN2_6. It bounds the fresh-build loop and is the divisor
        ' for the progress ratio.
        fcnt = Me.lstPN2_6.Items.Count - 1

        '個別プリント - サムネイルロード用変数
        Dim img1 As Leadtools.RasterImage
        Dim img2 As Leadtools.RasterImage
        Dim Extension As String    'ファイル拡張子
        Dim pPoint As Point
        Dim pPoint2 As Point

        ' Fresh build: every entry of lstPN2_6 gets a panel from slot 0 downward. tabChange and
        ' AllDelFlg are cleared here, while initializeList keeps whatever value it had.
        If initializeList Or AllDelFlg Or tabChange Then
            tabChange = False
            AllDelFlg = False

            For mCnt = 0 To fcnt
                SuspendLayout()

                ' lstPN2_6 already holds only non-hidden files, so this test normally passes.
                ' Whether or not a panel is created, the Controls.Add call and the x and gPanelNo
                ' increments after the If still run for the entry.
                If (Not IO.File.GetAttributes(Me.lstPN2_6.Items.Item(mCnt)) And FileAttributes.Hidden) <> 0 Then

                    fileName2 = Me.lstPN2_6.Items.Item(mCnt)
                    frontPath = Path.GetFileName(fileName2)
                    FPath = Path.GetDirectoryName(fileName2)

                    Extension = ""
                    Extension = Path.GetExtension(fileName2)

                    ' Files with these lowercased extensions are treated as images: their panel
                    ' gets the running number x + 1 in Label17 and a thumbnail of the file itself.
                    ' Any other extension gets no number and shows not_image.jpg from the
                    ' executable's folder.
                    If Extension.ToLower() = ".jpg" Or _
                       Extension.ToLower() = ".jpeg" Or _
                       Extension.ToLower() = ".tif" Or _
                       Extension.ToLower() = ".tiff" Or _
                       Extension.ToLower() = ".psd" Or _
                       Extension.ToLower() = ".bmp" Or _
                       Extension.ToLower() = ".eps" Or _
                       Extension.ToLower() = ".gif" Or _
                       Extension.ToLower() = ".img" Or _
                       Extension.ToLower() = ".mac" Or _
                       Extension.ToLower() = ".pct" Or _
                       Extension.ToLower() = ".png" Or _
                       Extension.ToLower() = ".row" Or _
                       Extension.ToLower() = ".wmf" Then

                        orderPanel(x) = New puroduct()
                        orderPanel(x).Name = gPanelNo.ToString()
                        orderPanel(x).Label15.Text = frontPath
                        orderPanel(x).Label17.Text = x + 1
                        orderPanel(x).purint_list.target_panel_name = gPanelNo.ToString()
                        orderPanel(x).purint_list.target_ctrCnt = x.ToString()
                        orderPanel(x).purint_list.tar_Fname = frontPath
                        orderPanel(x).purint_list.tar_Fpath = FPath

                        '画像プレビューを表示するか
                        If showThumb = True Then
                            Try
                                ' The codec is started and shut down around each thumbnail. When
                                ' ReadStamp returns Nothing, the whole image is loaded instead,
                                ' and the GoTo jumps to the shared Shutdown.
                                Leadtools.Codecs.RasterCodecs.Startup()
                                img1 = codecs.ReadStamp(FPath & "\" & frontPath, 1)
                                If img1 Is Nothing Then
                                    img2 = codecs.Load(FPath & "\" & frontPath)
                                    Me.orderPanel(x).RasterImageViewer1.Image = img2
                                    GoTo Except1
                                End If
                                Me.orderPanel(x).RasterImageViewer1.Image = img1
                            Catch ex As Exception
                                ' If ReadStamp throws, a full load is tried. If that also fails,
                                ' the codec is shut down and the exception propagates out of the
                                ' handler; panels already added stay in pnlPrntBody.
                                Try
                                    img2 = codecs.Load(FPath & "\" & frontPath)
                                    Me.orderPanel(x).RasterImageViewer1.Image = img2
                                Catch
                                    Leadtools.Codecs.RasterCodecs.Shutdown()
                                    Throw
                                End Try
                            End Try
Except1:
                            Leadtools.Codecs.RasterCodecs.Shutdown()
                        End If

                        ' Panels are 72 pixels tall and stacked by slot, so slot 3 sits at Y 216.
                        ' UpanelY keeps the last panel's Y for later appends.
                        orderPanel(x).Size = New System.Drawing.Size(710, 72)
                        orderPanel(x).Location = New Point(0, x * 72) ' 72行ずつ下に配置
                        UpanelY = orderPanel(x).Location.Y
                    Else
                        orderPanel(x) = New puroduct()
                        orderPanel(x).Name = gPanelNo.ToString()
                        orderPanel(x).Label15.Text = frontPath

                        orderPanel(x).purint_list.target_panel_name = gPanelNo.ToString()
                        orderPanel(x).purint_list.target_ctrCnt = x.ToString()
                        orderPanel(x).purint_list.tar_Fname = frontPath
                        orderPanel(x).purint_list.tar_Fpath = FPath

                        If showThumb = True Then
                            Try
                                '実行プログラムパスを取得
                                picPath = Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location)
                                picPath = picPath & "\not_image.jpg"

                                Leadtools.Codecs.RasterCodecs.Startup()
                                img1 = codecs.ReadStamp(picPath, 1)
                                If img1 Is Nothing Then
                                    img2 = codecs.Load(picPath)
                                    Me.orderPanel(x).RasterImageViewer1.Image = img2
                                    GoTo ExceptX
                                End If
                                Me.orderPanel(x).RasterImageViewer1.Image = img1
                            Catch ex As Exception
                                img2 = codecs.Load(picPath)
                                Me.orderPanel(x).RasterImageViewer1.Image = img2
                                Leadtools.Codecs.RasterCodecs.Shutdown()
                            End Try
ExceptX:
                            Leadtools.Codecs.RasterCodecs.Shutdown()
                        End If

                        orderPanel(x).Size = New System.Drawing.Size(710, 72)
                        orderPanel(x).Location = New Point(0, x * 72) ' 72行ずつ下に配置
                        UpanelY = orderPanel(x).Location.Y
                    End If

                End If

                pnlPrntBody.Controls.Add(orderPanel(x))
                x = x + 1
                gPanelNo = gPanelNo + 1

                ResumeLayout(False)

                ' With a single entry fcnt is 0, and the guard skips a ratio that would divide by
                ' zero. Example: fcnt 4 and mCnt 2 give 50.
                If fcnt <> 0 Then
                    Me.ToolStripProgressBar1.Value = CInt(mCnt / fcnt * 100)
                End If

            Next
        Else
            ' Append: x, the first slot to fill, is fixed here from xPlCnt before xPlCnt may be
            ' replaced below. The list index mCnt and the slot x then advance together but can
            ' differ by a constant.
            x = xPlCnt

            Dim cYpoint As Integer = 0
            cYpoint = ctrCnt - (xPlCnt - 1)
            Dim scroolLine As Integer = 0

            If (BeforePrintCount > 0) Then
                If (CntCmnt < iniSetx) Then
                    xPlCnt = iniSetx
                Else
                    xPlCnt = BeforePrintCount
                End If
            End If

            ' Whatever the previous test chose, xPlCnt equals BeforePrintCount whenever that is
            ' positive, so the loop starts past the entries that BeforePrintCount counts.
            If (BeforePrintCount > 0) Then
                xPlCnt = BeforePrintCount
            End If

            ' The loop runs from xPlCnt to ctrCnt, the last index of lstPrntMain, and reads the
            ' paths from lstPN2_6 at the same index.
            For mCnt = xPlCnt To ctrCnt

                If (Not IO.File.GetAttributes(Me.lstPN2_6.Items.Item(mCnt)) And FileAttributes.Hidden) <> 0 Then
                    SuspendLayout()

                    fileName2 = Me.lstPN2_6.Items.Item(mCnt)
                    frontPath = Path.GetFileName(fileName2)
                    FPath = Path.GetDirectoryName(fileName2)

                    Extension = ""
                    Extension = Path.GetExtension(fileName2)

                    If Extension.ToLower() = ".jpg" Or _
                       Extension.ToLower() = ".jpeg" Or _
                       Extension.ToLower() = ".tif" Or _
                       Extension.ToLower() = ".tiff" Or _
                       Extension.ToLower() = ".psd" Or _
                       Extension.ToLower() = ".bmp" Or _
                       Extension.ToLower() = ".eps" Or _
                       Extension.ToLower() = ".gif" Or _
                       Extension.ToLower() = ".img" Or _
                       Extension.ToLower() = ".mac" Or _
                       Extension.ToLower() = ".pct" Or _
                       Extension.ToLower() = ".png" Or _
                       Extension.ToLower() = ".row" Or _
                       Extension.ToLower() = ".wmf" Then

                        orderPanel(x) = New puroduct()
                        orderPanel(x).Name = gPanelNo.ToString()
                        orderPanel(x).Label15.Text = frontPath
                        orderPanel(x).Label17.Text = x + 1
                        orderPanel(x).purint_list.target_panel_name = gPanelNo.ToString()
                        orderPanel(x).purint_list.target_ctrCnt = x.ToString()
                        orderPanel(x).purint_list.tar_Fname = frontPath
                        orderPanel(x).purint_list.tar_Fpath = FPath

                        If showThumb = True Then
                            Try
                                Leadtools.Codecs.RasterCodecs.Startup()
                                img1 = codecs.ReadStamp(FPath & "\" & frontPath, 1)
                                If img1 Is Nothing Then
                                    img2 = codecs.Load(FPath & "\" & frontPath)
                                    Me.orderPanel(x).RasterImageViewer1.Image = img2
                                    GoTo Except2
                                End If
                                Me.orderPanel(x).RasterImageViewer1.Image = img1
                                Me.orderPanel(x).RasterImageViewer1.Image = img1
                            Catch ex As Exception
                                Try
                                    img2 = codecs.Load(FPath & "\" & frontPath)
                                    Me.orderPanel(x).RasterImageViewer1.Image = img2
                                Catch
                                    Leadtools.Codecs.RasterCodecs.Shutdown()
                                    Throw
                                End Try
                            End Try
Except2:
                            Leadtools.Codecs.RasterCodecs.Shutdown()
                        End If

                        ' With DelP set, the first appended image panel restarts UpanelY at (mCnt
                        ' - 1) * 72 and clears DelP, so this happens only once per drop.
                        If mCnt = xPlCnt And DelP Then
                            UpanelY = (mCnt - 1) * 72
                            DelP = False
                        End If

                        orderPanel(x).Size = New System.Drawing.Size(710, 72)
                        ' Image panels are placed by slot x, not by UpanelY. A Location inside a
                        ' scrolled panel is relative to the visible area, so the current scroll
                        ' offset is subtracted: slot 4 with vertical scroll 100 is placed at 288 -
                        ' 100 = 188.
                        pPoint = New Point(0, 72 * x)
                        UpanelY = UpanelY + 72
                        pPoint.Offset(-pnlPrntBody.HorizontalScroll.Value, -pnlPrntBody.VerticalScroll.Value)
                        orderPanel(x).Location = pPoint
                    Else
                        orderPanel(x) = New puroduct()
                        orderPanel(x).Name = gPanelNo.ToString()
                        orderPanel(x).Label15.Text = frontPath

                        orderPanel(x).purint_list.target_panel_name = gPanelNo.ToString()
                        orderPanel(x).purint_list.target_ctrCnt = x.ToString()
                        orderPanel(x).purint_list.tar_Fname = frontPath
                        orderPanel(x).purint_list.tar_Fpath = FPath

                        If showThumb = True Then
                            Try
                                '実行プログラムパスを取得
                                picPath = Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location)
                                picPath = picPath & "\not_image.jpg"

                                Leadtools.Codecs.RasterCodecs.Startup()
                                img1 = codecs.ReadStamp(picPath, 1)
                                If img1 Is Nothing Then
                                    img2 = codecs.Load(picPath)
                                    Me.orderPanel(x).RasterImageViewer1.Image = img2
                                    GoTo ExceptY
                                End If
                                Me.orderPanel(x).RasterImageViewer1.Image = img1
                                Me.orderPanel(x).RasterImageViewer1.Image = img1
                            Catch ex As Exception
                                img2 = codecs.Load(picPath)
                                Me.orderPanel(x).RasterImageViewer1.Image = img2
                                Leadtools.Codecs.RasterCodecs.Shutdown()
                            End Try
ExceptY:
                            Leadtools.Codecs.RasterCodecs.Shutdown()
                        End If

                        orderPanel(x).Size = New System.Drawing.Size(710, 72)
                        ' Non-image panels go one row below UpanelY instead. For example, UpanelY
                        ' 144 places this panel at 216 before the scroll offset is applied, and
                        ' UpanelY becomes 216.
                        pPoint2 = New Point(0, CInt(UpanelY + 72))
                        UpanelY = UpanelY + 72
                        pPoint2.Offset(-pnlPrntBody.HorizontalScroll.Value, -pnlPrntBody.VerticalScroll.Value)
                        orderPanel(x).Location = pPoint2
                    End If
                End If

                ' As in the fresh build, the add and the increments run for every index in the
                ' range, whether or not a panel was created.
                pnlPrntBody.Controls.Add(orderPanel(x))
                ResumeLayout(False)
                x = x + 1
                gPanelNo = gPanelNo + 1
                scroolLine = scroolLine + 1

            Next
        End If
        '=========================================================================================
        'プリントタブ

        If orderPanel.Length <> 0 Then
            Cursor.Current = Cursors.WaitCursor
            Dim pNum As Integer = 0
            Dim dPoint As Integer = 0
            Dim cYpoint2 As Integer = 0
            For i3 As Integer = 0 To orderPanel.Length - 1

                ' Every panel is first set to the same colors, then renumbered by its position
                ' below.
                orderPanel(i3).BackColor = Color.FromArgb(236, 233, 216)
                orderPanel(i3).Panel1.BackColor = Color.White
                orderPanel(i3).Label1.ForeColor = Color.Black
                orderPanel(i3).Label2.ForeColor = Color.Black
                orderPanel(i3).Label14.ForeColor = Color.Black
                orderPanel(i3).Label16.ForeColor = Color.Black
                orderPanel(i3).Label12.ForeColor = Color.Black
                orderPanel(i3).Label15.ForeColor = Color.Black

                ' Slot i3 is at Y = i3 * 72; the panel found there is labelled i3 + 1. Location.Y
                ' is read with the scroll offset added back; a panel matching no slot keeps its
                ' number.
                dPoint = i3 * 72
                ' Example: with vertical scroll 72, a panel whose Location.Y is 72 maps to 144 = 2
                ' * 72 and receives label 3. The inner scan stops at the first match.
                For i4 As Integer = 0 To orderPanel.Length - 1
                    cYpoint2 = orderPanel(i4).Location.Y + pnlPrntBody.VerticalScroll.Value
                    If dPoint = cYpoint2 Then
                        pNum = i3 + 1
                        orderPanel(i4).Label17.Text = pNum.ToString
                        Exit For
                    End If
                Next
            Next

            Cursor.Current = Cursors.Default
        End If

        Me.ToolStripProgressBar1.Value = 0
        Cursor.Current = Cursors.Default
        ' The name list is hidden so that the panels in pnlPrntBody are what the user sees; focus
        ' then moves to them and the form is activated.
        Me.lstPrntMain.Visible = False


        Me.pnlPrntBody.Focus()
        Me.Activate()

    End Sub

#End Region


End Class
