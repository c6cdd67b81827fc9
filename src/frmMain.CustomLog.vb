' Handles the custom-order tab of the main form. Choosing a project folder lists its files,
' choosing a product fills the page, mini-book and option controls from the order_set_custom
' tables, and make_log_CSTM turns the resulting control values into a text log of the order.
' Product selection writes the product id into CSTM_TextBox3, and that box's TextChanged handler
' does the table lookups, so the two handlers run as one chain. The folder handler fills
' CSTM_ListBox2 with full paths and sets gTarDir, and make_log_CSTM reads those same paths, so the
' log lists files only after a folder is chosen. The log text and its file name are left in the
' shared fields glogtxt and glog rather than returned.
Imports System.IO
Imports System.Text

Imports System.Math

Imports System.Drawing.Printing
Imports System.Runtime.InteropServices



Imports PerpetuumSoft.Reporting.DOM
Imports PerpetuumSoft.Reporting.Export.Pdf
Imports PerpetuumSoft.Reporting.RichEngine
Imports PerpetuumSoft.Reporting.Engine
Imports PerpetuumSoft.Reporting.Export.Csv
Imports PerpetuumSoft.Reporting.Export.Xls
Imports PerpetuumSoft.Framework.Drawing
Imports PerpetuumSoft.Framework.Printing
Imports PerpetuumSoft.Reporting.Chart
Imports PerpetuumSoft.Reporting.Data


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "

#End Region


    ''' <summary>
    ''' Builds the order log in glogtxt and its file name in glog. Both are reset first, so each
    ''' call replaces the previous log. The file name is eight date digits, then six time digits,
    ''' then ".txt", and the same timestamp heads the log text.
    ''' </summary>
    Private Sub make_log_CSTM()

        glogtxt = ""
        glog = ""
        glog = Format(Today, "yyyyMMdd") & Format(Now, "HHmmss")

        glogtxt = glog & "送信データ詳細" & vbNewLine

        glog = glog & ".txt"

        ' gFukuroNo is padded to seven digits, so 42 becomes "0000042". The same padded value is
        ' reused in the reference number below, which joins gMacAdress and this number with an
        ' underscore.
        Dim fukuno5 As String = Format(gFukuroNo, "0000000")
        glogtxt = glogtxt & "送信時袋ナンバー : " & fukuno5 & vbNewLine
        glogtxt = glogtxt & "登録メールアドレス : " & gemailAdress & vbNewLine
        glogtxt = glogtxt & "送信日付 : " & Format(Today, "yyyy/MM/dd") & vbNewLine
        glogtxt = glogtxt & "送信時間 : " & Format(Now, "HH:mm:ss") & vbNewLine

        glogtxt = glogtxt & "整理番号 : " & gMacAdress & "_" & fukuno5 & vbNewLine

        glogtxt = glogtxt & "---------------------------------------" & vbNewLine


        glogtxt = glogtxt & "注文商品 : " & CSTM_Tb_albmNameComboBox.Text & vbNewLine
        glogtxt = glogtxt & "注文数 : " & CSTM_ComboBox4.Text & vbNewLine
        Dim sItm As String
        Dim i As Integer
        ' CSTM_ListBox2 holds full paths of every file found, hidden ones included, so the log
        ' lists more than CSTM_ListBox1 shows. With no files, one empty file-name line is still
        ' written so the label always appears.
        If CSTM_ListBox2.Items.Count <> 0 Then
            For i = 0 To CSTM_ListBox2.Items.Count - 1
                sItm = CSTM_ListBox2.Items(i)
                glogtxt = glogtxt & "送信ファイル名 : " & sItm & vbNewLine
            Next
        Else
            glogtxt = glogtxt & "送信ファイル名 : " & vbNewLine
        End If


        i = 0
        ' Size and page lines are omitted when their text is blank, unlike the product and
        ' quantity lines, which are always written.
        If CSTM_SizeTextBox.Text <> "" Then
            glogtxt = glogtxt & "サイズ : " & CSTM_SizeTextBox.Text & vbNewLine
        End If

        If CSTM_ComboBox23.Text <> "" Then
            glogtxt = glogtxt & "ページ数 : " & CSTM_ComboBox23.Text & vbNewLine
        End If

        ' CSTM_GroupBox4 is hidden by the product handler for products without mini-books, so for
        ' those products no mini-book lines are logged.
        If (CSTM_GroupBox4.Visible = True) Then
            ' When the product has mini-books, either a mini-book name or a count other than "0"
            ' marks the order as having a mini-book.
            If CSTM_ComboBox1.Items.Count <> 0 AndAlso (CSTM_ComboBox1.Text <> "" Or CSTM_ComboBox5.Text <> "0") Then
                glogtxt = glogtxt & "ミニブック有り " & vbNewLine
                glogtxt = glogtxt & "ミニブックの冊数 : " & CSTM_ComboBox5.Text & vbNewLine
            End If
        End If

        glogtxt = glogtxt & "---------------------------------------" & vbNewLine
        ' The memo from TextBox2 always closes the log, even when empty.
        glogtxt = glogtxt & "添付メモ : " & TextBox2.Text & vbNewLine

    End Sub

    ''' <summary>
    ''' CSTM_ListBox5 is read at the index selected in CSTM_ListBox6, so the two lists must stay in
    ''' step, one entry per project. Both file lists are cleared and ListBox1's look reset each
    ''' time, because the prompt messages below reuse ListBox1.
    ''' </summary>
    Private Sub CSTM_ListBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_ListBox6.SelectedIndexChanged
        Dim lngFile As Integer
        Dim sItm As String


        CSTM_ListBox1.Items.Clear()
        CSTM_ListBox2.Items.Clear()

        CSTM_ListBox1.Font = New System.Drawing.Font("MS UI Gothic", 10, FontStyle.Regular)
        CSTM_ListBox1.BackColor = System.Drawing.Color.White
        CSTM_ListBox1.ForeColor = System.Drawing.Color.Black

        Dim sDir As String = ""
        sDir = CSTM_ListBox5.Items(CSTM_ListBox6.SelectedIndex)
        If System.IO.Directory.Exists(sDir) Then
            Dim attr As System.IO.FileAttributes = IO.File.GetAttributes(sDir)
            Dim fileList As String()
            ' The file list is taken, including subfolders, before the write test. A
            ' PrintReport.txt created by that test is therefore absent from the list unless it
            ' already existed.
            fileList = System.IO.Directory.GetFiles(sDir, "*", System.IO.SearchOption.AllDirectories)

            Try
                ' Write test: deleting and recreating PrintReport.txt with empty content in code
                ' page 932 (Shift_JIS) shows the folder is writable. Any exception, such as on
                ' read-only media, shows the notice, restores the prompt text and leaves before
                ' gTarDir or Button1 are touched. printL is also reset to empty here.
                Dim LocalFile As String = sDir & "\" & "PrintReport.txt"
                printL = ""
                If File.Exists(LocalFile) Then
                    File.Delete(LocalFile)
                End If
                Dim writer As StreamWriter
                Dim enc As Encoding = Encoding.GetEncoding(932)
                writer = New StreamWriter(LocalFile, False, enc)
                writer.Write(printL)
                writer.Close()
            Catch ex As Exception
                MsgBox("書き込みが出来ないメディアやディレクトリです。" & vbCr & "書き込みが可能なハードディスクなどにコピーしてから操作を続行してください。", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "注意")
                CSTM_ListBox1.Items.Clear()
                CSTM_ListBox2.Items.Clear()
                CSTM_ListBox1.Items.Add("プロジェクトリストから")
                CSTM_ListBox1.Items.Add("送信するプロジェクトを")
                CSTM_ListBox1.Items.Add("選択してください。")
                Me.Refresh()
                Exit Sub
            End Try


            'paste to listbox2
            CSTM_ListBox2.Items.AddRange(fileList)
            lngFile = 0
            sItm = ""
            ' Hidden-file filter: attributes And Hidden equals Hidden only when that bit is set.
            ' Archive plus Hidden gives Hidden and is skipped, while Archive alone gives 0, and
            ' its bare file name, without folder, is added to ListBox1.
            If CSTM_ListBox2.Items.Count <> 0 Then
                For lngFile = 0 To CSTM_ListBox2.Items.Count - 1
                    'file attributes
                    If (IO.File.GetAttributes(CSTM_ListBox2.Items(lngFile)) And IO.FileAttributes.Hidden) <> IO.FileAttributes.Hidden Then
                        sItm = CSTM_ListBox2.Items(lngFile)
                        sItm = System.IO.Path.GetFileName(sItm)
                        CSTM_ListBox1.Items.Add(sItm)
                    End If
                Next
            End If

            Me.Refresh()

            'フォルダ名取得処理
            Dim DirName As String = ""
            ' With an empty folder, the path controls and gTarDir keep their earlier values, so
            ' Button1 is disabled below.
            If CSTM_ListBox2.Items.Count <> 0 Then
                DirName = sDir
                CSTM_TextBox1.Text = DirName
                ' The drive, folder and file list controls are all pointed at the chosen folder,
                ' and gTarDir gets the same path.
                CSTM_DriveListBox1.Drive = DirName
                CSTM_DirListBox1.Path = DirName
                CSTM_FileListBox1.Path = CSTM_DirListBox1.Path
                gTarDir = DirName
            End If

            ' Button1 is enabled when at least one file, hidden or not, was found.
            Button1.Enabled = (CSTM_ListBox2.Items.Count <> 0)
            Me.Refresh()

        Else
            ' Missing folder: Button1 is disabled and ListBox1 shows the drag-and-drop prompt
            ' instead of files.
            Button1.Enabled = False
            MsgBox("プロジェクトフォルダが見つかりません。" & vbCr & _
                    "プロジェクトフォルダをご確認の上オレンジ部分にドラッグ＆ドロップして下さい。", _
                    MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "注意")
            CSTM_ListBox1.Items.Add("ここにフォルダを")
            CSTM_ListBox1.Items.Add("ドラッグ&ドロップ")
            CSTM_ListBox1.Items.Add("してください。")
            Me.Refresh()
            Exit Sub
        End If

    End Sub

    Private Sub CSTM_Tb_albmNameComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_Tb_albmNameComboBox.SelectedIndexChanged
        Dim s_name As String = ""
        s_name = CSTM_Tb_albmNameComboBox.Text
        ' The name filter doubles single quotes for DataTable.Select, so a name a'b becomes
        ' 'a''b'. Rows are sorted by id, so when names repeat the lowest id is used.
        Dim dataRows() As order_set_custom.tb_cstmRow
        'tb_cstmの中から商品IDを取得
        dataRows = Order_set_custom.tb_cstm.Select("name = '" & s_name.Replace("'", "''") & "'", "id")

        If dataRows.Length <> 0 Then
            Try
                ' Clearing before setting makes TextChanged fire even when the same product is
                ' chosen again, so the dependent controls are refilled. The empty value only
                ' clears the page combo, since that handler skips the rest for "".
                CSTM_TextBox3.Text = ""
                CSTM_TextBox3.Text = dataRows(0).id
                Dim I As Integer = 0
                ' Moves Tb_cstmBindingSource to the row with the chosen id. Any exception is only
                ' added to lstInfo, not shown in a dialog.
                I = Tb_cstmBindingSource.Find("id", CSTM_TextBox3.Text)
                Tb_cstmBindingSource.Position = I
            Catch ex As Exception
                lstInfo.Items.Add(ex.Message)
            End Try
        End If

        ' A non-empty sample code enables the three sample controls; an empty one disables them.
        If CSTM_Code_sampleTextBox.Text <> "" Then
            CSTM_CheckBox12.Enabled = True
            CSTM_Label27.Enabled = True
            CSTM_ComboBox18.Enabled = True
        Else
            CSTM_CheckBox12.Enabled = False
            CSTM_Label27.Enabled = False
            CSTM_ComboBox18.Enabled = False
        End If
        ' CSTM_CheckBox18 is shown only for this one product name.
        If CSTM_Tb_albmNameComboBox.Text = "スリム スポンジ無" Then
            CSTM_CheckBox18.Visible = True
        Else
            CSTM_CheckBox18.Visible = False
        End If

        ' CSTM_GroupBox4, which make_log_CSTM checks before logging mini-books, is hidden for
        ' these five products.
        If CSTM_Tb_albmNameComboBox.Text = "シンフォニー A5" _
        Or CSTM_Tb_albmNameComboBox.Text = "シュープリーム 18SQ" _
        Or CSTM_Tb_albmNameComboBox.Text = "セレクトブック A4 タテ" _
        Or CSTM_Tb_albmNameComboBox.Text = "スナップ写真集 A5 ヨコ" _
        Or CSTM_Tb_albmNameComboBox.Text = "ＤＶＤケース" Then
            CSTM_GroupBox4.Visible = False
        Else
            CSTM_GroupBox4.Visible = True
        End If

        ' GroupBox12 is hidden for three of the same five products.
        If CSTM_Tb_albmNameComboBox.Text = "セレクトブック A4 タテ" _
        Or CSTM_Tb_albmNameComboBox.Text = "スナップ写真集 A5 ヨコ" _
        Or CSTM_Tb_albmNameComboBox.Text = "ＤＶＤケース" Then

            GroupBox12.Visible = False
        Else
            GroupBox12.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Runs whenever the product id changes. The page combo is always cleared, but the other
    ''' sections refresh only for a non-empty id, so an empty id leaves the mini-book and option
    ''' controls as they were.
    ''' </summary>
    Private Sub CSTM_TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_TextBox3.TextChanged
        Dim s_idstr As String = ""
        CSTM_ComboBox23.Items.Clear()

        If CSTM_TextBox3.Text <> "" Then
            s_idstr = CSTM_TextBox3.Text


            '********************
            'tb_cstm_page_link
            '********************

            Dim dataRows() As order_set_custom.tb_cstm_page_linkRow
            ' The id is inserted unquoted, so cstm_id is compared as a number. Link rows are
            ' sorted by id, which sets the combo order, and a link whose page row is missing is
            ' skipped.
            dataRows = Order_set_custom.tb_cstm_page_link.Select("cstm_id = " & s_idstr, "id")

            If dataRows.Length <> 0 Then
                Dim i As Integer
                Dim pageIdInt As Integer
                Dim pageIdStr As String
                For i = 0 To dataRows.Length - 1

                    pageIdStr = ""
                    'tb_pageのnameを挿入
                    pageIdInt = CInt(dataRows(i).page_id)
                    Dim tb_pageRows As order_set_custom.tb_pageRow = Order_set_custom.tb_page.FindByid(CStr(pageIdInt))
                    If Not tb_pageRows Is Nothing Then
                        pageIdStr = tb_pageRows.name
                        CSTM_ComboBox23.Items.Add(pageIdStr)
                    End If
                Next
            End If

            ' The first page is preselected. With no pages the dashes placeholder is set, and
            ' make_log_CSTM logs it because it is not blank.
            If CSTM_ComboBox23.Items.Count <> 0 Then
                CSTM_ComboBox23.Text = CSTM_ComboBox23.Items(0)
            Else
                CSTM_ComboBox23.Text = "----------"
            End If


            '********************
            'tb_cstm_minibook_link
            '********************
            CSTM_ComboBox1.Items.Clear()
            Dim dataRowsminibook() As order_set_custom.tb_cstm_minibook_linkRow
            dataRowsminibook = Order_set_custom.tb_cstm_minibook_link.Select("cstm_id = " & s_idstr, "id")

            If dataRowsminibook.Length <> 0 Then
                Dim i As Integer
                Dim minibookIdInt As Integer
                Dim minibookIdStr As String
                For i = 0 To dataRowsminibook.Length - 1
                    minibookIdStr = ""
                    'tb_minibookのnameを挿入
                    minibookIdInt = CInt(dataRowsminibook(i).minibook_id)
                    Dim tb_minibookRows As order_set_custom.tb_minibookRow = Order_set_custom.tb_minibook.FindByid(CStr(minibookIdInt))
                    If Not tb_minibookRows Is Nothing Then
                        minibookIdStr = tb_minibookRows.name
                        CSTM_ComboBox1.Items.Add(minibookIdStr)
                    End If
                Next
            End If

            ' Mini-book controls are enabled only when the product has at least one mini-book, and
            ' the first one is preselected.
            If CSTM_ComboBox1.Items.Count <> 0 Then
                CSTM_ComboBox1.Text = CSTM_ComboBox1.Items(0)

                CSTM_CheckBox13.Enabled = True
                CSTM_ComboBox5.Enabled = True
                CSTM_ComboBox19.Enabled = True
            Else
                CSTM_ComboBox1.Text = "----------"

                CSTM_CheckBox13.Enabled = False
                CSTM_ComboBox5.Enabled = False
                CSTM_ComboBox19.Enabled = False
            End If

            '********************
            'tb_cstm_option_link
            '********************
            Dim dataRowsoption() As order_set_custom.tb_cstm_option_linkRow
            dataRowsoption = Order_set_custom.tb_cstm_option_link.Select("cstm_id = " & s_idstr, "id")

            ' There is one option checkbox, so each linked option overwrites its text, visibility
            ' and check state, and the last link row in id order decides. It is checked by default
            ' only for product names containing "フィーリングス". If the last link's option row is
            ' missing, the checkbox is hidden even when earlier ones were found.
            If dataRowsoption.Length <> 0 Then
                Dim i As Integer
                Dim optionIdInt As Integer
                Dim optionIdStr As String
                For i = 0 To dataRowsoption.Length - 1
                    optionIdStr = ""
                    'tb_optionのnameを挿入
                    optionIdInt = CInt(dataRowsoption(i).option_id)
                    Dim tb_optionRows As order_set_custom.tb_optionRow = Order_set_custom.tb_option.FindByid(CStr(optionIdInt))
                    If Not tb_optionRows Is Nothing Then
                        CSTM_CheckBox2.Visible = True
                        If CSTM_Tb_albmNameComboBox.Text.Contains("フィーリングス") Then
                            CSTM_CheckBox2.Checked = True
                        Else
                            CSTM_CheckBox2.Checked = False
                        End If
                        optionIdStr = tb_optionRows.name
                        CSTM_CheckBox2.Text = optionIdStr
                    Else
                        CSTM_CheckBox2.Visible = False
                    End If
                Next
            Else
                CSTM_CheckBox2.Visible = False
            End If
        End If

    End Sub

End Class
