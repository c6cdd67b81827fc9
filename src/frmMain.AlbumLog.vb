' Code-behind for the album order form: it turns the current selections into a text log of the
' order, appends entries to an on-screen log box, brings another window to the front, and shows or
' hides the order controls as one group. When a project is picked in ListBox6, the handler loads
' that project's folder into the file lists and sets gTarDir, which enables Button1.
' make_log_album reads ListBox2 and several controls' Visible flags. This means the visibility
' routines and the folder handler decide which lines appear in the log.
Imports System.Runtime.InteropServices
Imports System.IO

Imports Dart.PowerTCP.SecureFtp
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports System.Web 'インストールされている場合はSystem.Web.dllへ参照設定
Imports System.Windows.Forms
Imports System.Drawing

Imports System.Collections.Generic
Imports System.Linq
Imports Microsoft.VisualBasic.FileIO


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds glogtxt from scratch and sets glog to a log file name. Only visible, non-empty
    ''' selections get a line, so the result depends on whether un_visible_ctr or visible_ctr ran
    ''' last.
    ''' </summary>
    Private Sub make_log_album()

        Dim gFukuroNoTxt As String
        Dim tmpFName As String
        Dim TmpOptName As String
        Dim TmpOptCode As String
        Dim loopCnt As Integer
        glogtxt = ""
        glog = ""
        ' glog becomes a 14-digit stamp; 3 May 2024 at 09:05:07 gives "20240503090507", and ".txt"
        ' is added after the header line is built.
        glog = Format(Today, "yyyyMMdd") & Format(Now, "HHmmss")

        glogtxt = glog & "送信データ詳細" & vbCrLf

        glog = glog & ".txt"

        ' Pads the bag number to seven digits, e.g. 42 becomes "0000042", which also forms the
        ' reference number after gMacAdress and an underscore.
        gFukuroNoTxt = Format(gFukuroNo, "0000000")

        glogtxt = glogtxt & "送信時袋ナンバー : " & gFukuroNoTxt & vbCrLf

        glogtxt = glogtxt & "登録メールアドレス : " & gemailAdress & vbCrLf
        glogtxt = glogtxt & "送信日付 : " & Format(Today, "yyyy/MM/dd") & vbCrLf
        glogtxt = glogtxt & "送信時間 : " & Format(Now, "HH:mm:ss") & vbCrLf
        glogtxt = glogtxt & "整理番号 : " & gMacAdress & "_" & gFukuroNoTxt & vbCrLf

        glogtxt = glogtxt & "---------------------------------------" & vbCrLf
        glogtxt = glogtxt & "注文商品 : " & ComboBox6.Text & vbCrLf
        glogtxt = glogtxt & "注文数 : " & ComboBox4.Text & vbCrLf

        ' ListBox2 holds the full path of every file found under the project folder, hidden ones
        ' included. Each path gets its own line, and an empty list still writes one blank
        ' file-name line.
        If Not ListBox2.Items.Count = 0 Then
            With ListBox2
                For idx As Integer = 0 To .Items.Count - 1
                    tmpFName = .Items(idx)
                    glogtxt = glogtxt & "送信ファイル名 : " & tmpFName & vbCrLf
                Next
            End With
        Else
            glogtxt = glogtxt & "送信ファイル名 : " & vbCrLf
        End If

        '注文商品 : ComboBox6
        '注文数 : ComboBox4
        'ページ数　 ComboBox7 -
        Dim idx2 As Integer = 0
        Dim idx3 As Integer = 0
        ' The page count is logged only while ComboBox8 is shown and is not left on its dashed
        ' placeholder text.
        If ComboBox8.Visible Then
            If Not ComboBox8.Text = "----------" Then
                glogtxt = glogtxt & "ページ数 : " & ComboBox7.Text & vbCrLf
            End If
        End If

        '有償無償オプション

        For idx As Integer = 0 To 11
            TmpOptName = ""
            TmpOptCode = ""
            loopCnt = 0
            ' Twelve option slots, 0 to 11, are scanned; a slot counts as chosen when its name box
            ' is non-empty, and only the name is written to the log.
            If Not optNameTxt(idx).Text = "" Then
                idx2 = idx2 + 1
                TmpOptName = optNameTxt(idx).Text
                TmpOptCode = optCodeTxt(idx).Text
                glogtxt = glogtxt & "オプション: " & TmpOptName & vbCrLf
            End If
        Next

        If ComboBox9.Visible And (Not ComboBox9.Text = "") Then
            glogtxt = glogtxt & lbl_ALBUM_AL_IN_UVMEN.Text & " : " & ComboBox9.Text & vbCrLf
        End If
        If mensituComboBox.Visible And (Not mensituComboBox.Text = "") Then
            glogtxt = glogtxt & lbl_ALBUM_AL_IN_MEN.Text & " : " & mensituComboBox.Text & vbCrLf
        End If
        If ComboBox2.Visible And (Not ComboBox2.Text = "") Then
            glogtxt = glogtxt & lbl_ALBUM_AL_BASE_COL.Text & " : " & ComboBox2.Text & vbCrLf
        End If


        If cmb_DATA_ALBUM_AL_BB_STYLE.Visible And (Not cmb_DATA_ALBUM_AL_BB_STYLE.Text = "") Then
            glogtxt = glogtxt & lbl_CSV_DATA_ALBUM_AL_BB_STYLE_LABEL.Text & " : " & cmb_DATA_ALBUM_AL_BB_STYLE.Text & vbCrLf
        End If


        ' The added-cover line is nested, so it appears only when a cover name was logged above
        ' it.
        If Hyoushi_nameComboBox.Visible And (Not Hyoushi_nameComboBox.Text = "") Then
            glogtxt = glogtxt & lbl_DATA_ALBUM_AL_HYOU.Text & " : " & Hyoushi_nameComboBox.Text & vbCrLf

            If Not txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Text = "" Then
                glogtxt = glogtxt & "   追加表紙 : " & txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Text & vbCrLf
            End If

        End If


        If grpOption1.Visible And (Not ComboBox15.Text = "") Then
            glogtxt = glogtxt & grpOption1.Text & " : " & ComboBox15.Text & vbCrLf
        End If
        If grpOption2.Visible And (Not ComboBox1.Text = "") Then
            glogtxt = glogtxt & grpOption2.Text & " : " & ComboBox1.Text & vbCrLf
        End If
        If grpOption3.Visible And (Not ComboBox10.Text = "") Then
            glogtxt = glogtxt & grpOption3.Text & " : " & ComboBox10.Text & vbCrLf
        End If


        ' Plate and foil names and dates are written only while gNameTok is True, and each is
        ' skipped when empty.
        If gNameTok = True Then
            If Not Alb_Plate_name = "" Then
                glogtxt = glogtxt & "プレート&箔押し用ネーム : " & Alb_Plate_name & vbCrLf
            End If
            If Not Alb_Plate_Date = "" Then
                glogtxt = glogtxt & "プレート&箔押し用日付 : " & Alb_Plate_Date & vbCrLf
            End If
        End If


        'オプションボックス Box_nameComboBox
        'オプションボックス色 ComboBox11
        If Not Box_nameComboBox.Text = "-" And Not Box_nameComboBox.Text = "" Then
            glogtxt = glogtxt & "オプションボックス : " & Box_nameComboBox.Text & vbCrLf
        End If
        'ボックスカラー
        If ComboBox11.Visible And (Not ComboBox11.Text = "") Then
            glogtxt = glogtxt & "ボックスカラー : " & ComboBox11.Text & vbCrLf
        End If

        'ミニブックカラー　MinibookComboBox
        'ミニブック　ComboBox12
        Dim gFlg_minibook As Integer = 0
        ' The mini book line depends on a mini book colour being chosen first, not just on
        ' ComboBox12 being filled.
        If Not MinibookComboBox.Text = "-" And Not MinibookComboBox.Text = "" Then
            glogtxt = glogtxt & "ミニブックカラー : " & MinibookComboBox.Text & vbCrLf
            If ComboBox12.Visible And (Not ComboBox12.Text = "") Then
                glogtxt = glogtxt & "ミニブック : " & ComboBox12.Text & vbCrLf
            End If
        End If

        ' The memo line is always written last, even when the memo is empty.
        glogtxt = glogtxt & "---------------------------------------" & vbCrLf
        '添付メモ TextBox2
        glogtxt = glogtxt & "添付メモ : " & TextBox2.Text & vbCrLf

    End Sub

    ''' <summary>
    ''' Adds a line ending only to entries of two or more characters that lack one, so a
    ''' one-character entry is appended as is.
    ''' </summary>
    Private Sub AddLog(ByVal Entry As String)
        'ログエントリの登録

        If Len(Entry) > 1 AndAlso Not Entry.Substring(Entry.Length - 2) = vbCrLf Then Entry = Entry & vbCrLf

        If Not txtLog.IsDisposed Then

            With txtLog
                ' Stays within a 32767-character cap by clearing the box instead of trimming it;
                ' with 32000 characters shown and an 800-character entry, the box is emptied and
                ' ends up holding only the new 800 characters.
                If Len(.Text) + Len(Entry) > 32767 Then
                    .Text = ""
                End If
                ' Moves the caret to the end so AppendText adds after the existing text and
                ' scrolls to it.
                .SelectionStart = Len(.Text)
                .AppendText(Entry)
            End With
        End If
    End Sub

    ''' <summary>
    ''' 指定されたウィンドウをアクティブにする。
    ''' </summary>
    Public Shared Sub ActivateWindow(ByVal winTitle As String)
        ' Looks the window up by exact title with no class name. If it is minimized, it is first
        ' asked to restore, and it is brought forward only when a handle was found.
        Dim h As IntPtr = FindWindow(Nothing, winTitle)
        If IsIconic(h) Then ShowWindowAsync(h, 9)
        If Not h.Equals(IntPtr.Zero) Then SetForegroundWindow(h)
    End Sub

    ''' <summary>
    ''' Hides the order controls and clears the print code and memo. make_log_album checks Visible,
    ''' so hidden selections drop out of the log even if they still hold text.
    ''' </summary>
    Private Sub un_visible_ctr()

        ComboBox7.Visible = False 'ページ数
        ComboBox8.Visible = False 'ページ数 ラベル
        ComboBox2.Visible = False   '表紙色
        mensituComboBox.Visible = False   '面質色
        ComboBox9.Visible = False   '内台紙　面仕様
        Hyoushi_nameComboBox.Visible = False   '表紙名
        ComboBox4.Visible = False   '注文数

        Box_nameComboBox.Visible = False   'ボックス

        GroupBox4.Visible = False

        ComboBox2.Text = "おまかせ"  '背景色

        prnt_CodeTextBox.Text = ""

        TextBox2.Text = ""

        '(&D) 袋の種類選択
        ComboBox11.Visible = False

        Label13.Visible = False
        Label14.Visible = False
        Label20.Visible = False  '(&P) ページ数
        Label21.Visible = False  '(&B) 背景色選択
        ComboBox8.Visible = False '-------------------
        ComboBox4.Visible = False '注文数
        Label42.Visible = False '商品名選択
        Label5.Visible = False '注文数
        Label6.Visible = False
        Label15.Visible = False

        GroupBox2.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the same controls hidden by un_visible_ctr. Unlike hiding, it leaves the memo TextBox2
    ''' untouched, while it still resets the colour and print code.
    ''' </summary>
    Private Sub visible_ctr()
        ComboBox7.Visible = True 'ページ数
        ComboBox8.Visible = True 'ページ数 ラベル
        ComboBox2.Visible = True   '表紙色
        mensituComboBox.Visible = True   '面質色
        ComboBox9.Visible = True  '内台紙　面仕様
        Hyoushi_nameComboBox.Visible = True   '表紙名
        ComboBox4.Visible = True   '注文数
        Box_nameComboBox.Visible = True   'ボックス
        GroupBox4.Visible = True

        ComboBox2.Text = "おまかせ"  '背景色
        prnt_CodeTextBox.Text = ""

        '(&D) 袋の種類選択
        ComboBox11.Visible = True
        Label13.Visible = True
        Label14.Visible = True
        Label20.Visible = True  '(&P) ページ数
        Label21.Visible = True  '(&B) 背景色選択
        ComboBox8.Visible = True '-------------------
        ComboBox4.Visible = True '注文数
        Label42.Visible = True '商品名選択
        Label5.Visible = True '注文数
        Label6.Visible = True
        Label15.Visible = True

        GroupBox2.Visible = True
    End Sub

    Private Sub ListBox6_SelectedIndexChanged(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) _
                                              Handles ListBox6.SelectedIndexChanged

        ' A cleared selection raises this event too, and it stops here before the lists are
        ' emptied.
        If ListBox6.SelectedIndex = -1 Then
            MessageBox.Show("項目をお選び下さい。")
            Return
        End If

        ListBox1.Items.Clear()
        ListBox2.Items.Clear()

        ' The font is set again on every selection, which keeps the file list in a fixed 10-point
        ' face.
        ListBox1.Font = New System.Drawing.Font("MS UI Gothic", CType(10, Single), System.Drawing.FontStyle.Regular)

        Dim tmpPATH_WORK_H As String = ""
        ' ListBox5 is read at the same index as ListBox6, so the two lists must stay in step. If
        ' neither send flag is set, the path stays empty and the folder check below fails.
        If delga_send = True Then
            tmpPATH_WORK_H = ListBox5.Items(ListBox6.SelectedIndex)
        ElseIf FF_send = True Then
            tmpPATH_WORK_H = ListBox5.Items(ListBox6.SelectedIndex)
        End If


        ' A missing folder disables sending and turns ListBox1 into a drag-and-drop prompt.
        If System.IO.Directory.Exists(tmpPATH_WORK_H) Then
        Else
            Button1.Enabled = False
            MsgBox("プロジェクトフォルダが見つかりません。" & vbCr & _
                           "プロジェクトフォルダをご確認の上" & _
                           "オレンジ部分にドラッグ＆ドロップして下さい。", _
                           vbInformation, _
                           "注意")
            ListBox1.Items.Add("ここにフォルダを")
            ListBox1.Items.Add("ドラッグ&ドロップ")
            ListBox1.Items.Add("してください。")
            Me.Refresh()
            Return
        End If

        Dim attr As System.IO.FileAttributes
        attr = System.IO.File.GetAttributes(tmpPATH_WORK_H)

        '指定されたディレクトリ及び、その子フォルダ内のファイル名をすべて取得する
        Dim files() As String

        ' Collects every file in the folder and all its subfolders as full paths.
        files = Directory.GetFiles(tmpPATH_WORK_H, "*", System.IO.SearchOption.AllDirectories)

        ListBox2.Items.AddRange(files)

        Dim idx As Integer = 0
        Dim tmpList As String = ""

        If ListBox2.Items.Count = 0 Then
            GoTo FL_end2
        End If

        With ListBox2
            For idx = 0 To .Items.Count - 1
                ' Only non-hidden files reach ListBox1, and only by file name. ListBox1 can
                ' therefore be shorter than ListBox2, and their indexes need not match.
                attr = System.IO.File.GetAttributes(ListBox2.Items(idx))
                '隠しファイル以外のときだけ処理します。
                If (attr And System.IO.FileAttributes.Hidden) <> System.IO.FileAttributes.Hidden Then
                    'ファイル名を表示する
                    tmpList = ListBox2.Items(idx)

                    tmpList = System.IO.Path.GetFileName(tmpList)

                    ListBox1.Items.Add(tmpList)
                End If

            Next
        End With

FL_end2:
        Me.Refresh()

        Dim FName As String = ""
        ' For an empty folder, lblTarDir and gTarDir keep their previous values, so the send
        ' button is disabled.
        If ListBox2.Items.Count = 0 Then
            Button1.Enabled = False
            Me.Refresh()
            Return
        End If
        FName = tmpPATH_WORK_H
' The path is fed to the drive, directory and file list boxes in that order, with FileListBox1
' taking the path DirListBox1 now holds.
FL_next:

        lblTarDir.Text = FName
        DriveListBox1.Drive = FName
        DirListBox1.Path = FName
        FileListBox1.Path = DirListBox1.Path
        gTarDir = FName
FL_end1:
        ' Sending is enabled only after a folder with at least one file has become gTarDir.
        Button1.Enabled = True

        Me.Refresh()
    End Sub

End Class
