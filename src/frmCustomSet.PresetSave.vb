' The code copies the form's custom preset choices into the shared c_order_New array and then
' writes that array to an XML file with XmlSerializer. SaveCustomArray fills one entry of
' c_order_New from the form's controls. A form change reaches the file only after SaveCustomArray
' has written it into c_order_New and SaveXML has then run. SaveXML serializes every named entry,
' refreshes the backup copy, reloads the settings through frmMain.resd_custumsetting_New and
' rebuilds ListBox1 from the reloaded array. Both methods share c_order_New and form-level fields
' such as custum_xml, custum_xml_backup, NowListItem and EditXML.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization
Imports System.IO


Partial Public Class frmCustomSet
	Inherits System.Windows.Forms.Form

    'チェックボックス配列

    '選択中のアイテム

    Private Sub SaveXML()
        'カスタム個数を保持
        add_custumcnt = ListBox1.Items.Count

        'カスタム個数を保持
        Dim arrayLen As Integer = c_order_New.Length

        ' The variable i is shared by the serialize loop and by the later loop that rebuilds the
        ' list box.
        Dim i As Integer

        ' The branch depends on ListBox1's item count, not on c_order_New's length. With zero
        ' items the file is deleted instead of written. custum_xml is assigned only in this
        ' branch, so the delete in the Else branch uses whatever value the field already held.
        If add_custumcnt <> 0 Then
            'パス
            custum_xml_path = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
            chackRightChar(custum_xml_path)
            ' The target is new_custom.xml in the db folder under DName. FileMode.Create below
            ' truncates any existing file, so the old contents are lost as soon as the stream
            ' opens, even if serialization later fails.
            custum_xml = DName & "db\new_custom.xml"

            'シリアライザ
            'シリアライザのコンストラクタに渡す型に
            '配列を示す()が明示されている必要がある
            Dim serializer As New XmlSerializer(GetType(CustumClass_New()))

            'ファイルを開く
            Dim fs As New IO.FileStream(custum_xml, IO.FileMode.Create)
            ' Any exception from building the array, from serializing or from the backup copy
            ' lands in the Catch block. That block restores the backup when one exists and closes
            ' the form.
            Try
                '出力用配列を生成　0が２個入ってしまうため
                Dim w(arrayLen - 1) As CustumClass_New

                'カスタムが無くなった時用
                Dim xCnt As Integer = 0

                'オブジェクトをシリアル化し、XMLファイルに書き込む
                'ループ開始
                For i = 0 To arrayLen - 1
                    ' Entries with an empty name are skipped, and xCnt advances only for kept
                    ' entries, so kept entries are packed to the front of w. Example: names "A",
                    ' "", "B" give w(0)=A and w(1)=B, while w(2) stays Nothing and is still passed
                    ' to Serialize. In VB a Nothing name compares equal to "", so it is skipped as
                    ' well.
                    If c_order_New(i).c_abmName <> "" Then
                        ' A fresh object is created for each kept entry, so nothing carries over
                        ' from one preset to the next.
                        w(xCnt) = New CustumClass_New()
                        ' This field and the next three are trimmed without a Nothing check. Each
                        ' kept entry therefore needs them set; a Nothing value throws here and
                        ' sends control to the Catch block.
                        w(xCnt).cutum_abmName = c_order_New(i).c_abmName.Trim
                        w(xCnt).cutum_ALBUM_AL_ALBUM_ALBM_NM = c_order_New(i).c_ALBUM_AL_ALBUM_ALBM_NM.Trim
                        w(xCnt).cutum_ALBUM_AL_SIZE_SZ_NM = c_order_New(i).c_ALBUM_AL_SIZE_SZ_NM.Trim
                        w(xCnt).cutum_ALBUM_AL_PAGE_PG_NM = c_order_New(i).c_ALBUM_AL_PAGE_PG_NM.Trim

                        ' From here on, each field follows the same rule: Nothing becomes "" and
                        ' any other value is trimmed. Every kept element is written with all of
                        ' these fields as strings.
                        If c_order_New(i).c_ALBUM_AL_IN_UVMEN_LMNT_NM IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_IN_UVMEN_LMNT_NM = c_order_New(i).c_ALBUM_AL_IN_UVMEN_LMNT_NM.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_IN_UVMEN_LMNT_NM = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_IN_MEN_TXTR_NM IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_IN_MEN_TXTR_NM = c_order_New(i).c_ALBUM_AL_IN_MEN_TXTR_NM.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_IN_MEN_TXTR_NM = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_BASE_COL_BS_COL IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_BASE_COL_BS_COL = c_order_New(i).c_ALBUM_AL_BASE_COL_BS_COL.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_BASE_COL_BS_COL = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_HYOU_CVR_NM IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_HYOU_CVR_NM = c_order_New(i).c_ALBUM_AL_HYOU_CVR_NM.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_HYOU_CVR_NM = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_BOX_BOX_NM IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_BOX_BOX_NM = c_order_New(i).c_ALBUM_AL_BOX_BOX_NM.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_BOX_BOX_NM = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_BOX_COL_BOX_OPTION IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_BOX_COL_BOX_OPTION = c_order_New(i).c_ALBUM_AL_BOX_COL_BOX_OPTION.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_BOX_COL_BOX_OPTION = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_BOX_BOX_QUANTITY IsNot Nothing Then
                            ' The source member carries BOX_BOX in its name while the target does
                            ' not; the two names have to be kept paired by hand when either side
                            ' changes.
                            w(xCnt).cutum_ALBUM_AL_BOX_QUANTITY = c_order_New(i).c_ALBUM_AL_BOX_BOX_QUANTITY.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_BOX_QUANTITY = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_MINI_MNBK_NM IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_MINI_MNBK_NM = c_order_New(i).c_ALBUM_AL_MINI_MNBK_NM.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_MINI_MNBK_NM = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = c_order_New(i).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_MINI_MNBK_QUANTITY IsNot Nothing Then
                            ' The same hand pairing applies here: the source is MINI_MNBK_QUANTITY
                            ' and the target is MINI_QUANTITY.
                            w(xCnt).cutum_ALBUM_AL_MINI_QUANTITY = c_order_New(i).c_ALBUM_AL_MINI_MNBK_QUANTITY.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_MINI_QUANTITY = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_HYOU_COL_CLR_NM IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_HYOU_COL_CLR_NM = c_order_New(i).c_ALBUM_AL_HYOU_COL_CLR_NM.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_HYOU_COL_CLR_NM = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_HYOU_TEMP_TMP_NM IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_HYOU_TEMP_TMP_NM = c_order_New(i).c_ALBUM_AL_HYOU_TEMP_TMP_NM.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_HYOU_TEMP_TMP_NM = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = c_order_New(i).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = ""
                        End If

                        ' The twelve option slots are copied in slot order. SaveCustomArray packs
                        ' visible checkboxes into these slots, so slot numbers follow the visible
                        ' order, not the checkbox index.
                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = ""
                        End If

                        If c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = c_order_New(i).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = ""
                        End If

                        ' The last field copied for each entry. A field added to CustumClass_New
                        ' must be copied here too, or it stays unset in the written XML.
                        If c_order_New(i).c_ALBUM_AL_BB_STYLE_STYLE_NM IsNot Nothing Then
                            w(xCnt).cutum_ALBUM_AL_BB_STYLE_STYLE_NM = c_order_New(i).c_ALBUM_AL_BB_STYLE_STYLE_NM.Trim
                        Else
                            w(xCnt).cutum_ALBUM_AL_BB_STYLE_STYLE_NM = ""
                        End If

                        'カスタムカウントを加算
                        xCnt += 1
                    End If
                Next i

                '配列to XMLの書き込み
                serializer.Serialize(fs, w)

                '閉じる
                fs.Close()
                ' The backup copy below runs only after the stream is closed, so the backup
                ' receives the completed file rather than a partly written one.
                fs.Dispose()

                'XMLﾊﾞｯｸｱｯﾌﾟも更新
                IO.File.Copy(custum_xml, custum_xml_backup, True)
            Catch ex As Exception
                '閉じる
                fs.Close()

                'もしXML書き込みに失敗していたら
                If IO.File.Exists(custum_xml_backup) Then
                    ' custum_xml_backup is not set in this method, so whichever backup path the
                    ' field already holds is restored over the partly written file.
                    MessageBox.Show("カスタム設定の書き込みに失敗しました。起動時のバックアップファイルを読み込みます。")
                    ' Overwriting with True replaces the truncated or partial file that
                    ' FileMode.Create left behind.
                    IO.File.Copy(custum_xml_backup, custum_xml, True)
                Else
                    ' Without a backup, the partly written file is left as it is.
                    MessageBox.Show("カスタム設定の書き込みに失敗しました。")
                End If
                ' Me.Close does not leave this method. The reload and the list rebuild after End
                ' Try still run after a failure.
                Me.Close()
            End Try
        Else
            '全てが削除された時は0の配列を生成するとｴﾗｰが発生するため削除する
            '［カスタムがなくなった時用］
            IO.File.Delete(custum_xml)
        End If
        'カスタム設定の読み込み
        frmMain.resd_custumsetting_New()
        'いったんリストボックスをクリア
        ListBox1.Items.Clear()

        '保存してあった値を格納する変数
        Dim reload_CustomName As String

        ' c_order_New is read again after the reload call, so the list shows whatever that call
        ' left in the array, not the array as it was before saving.
        reload_CustomName = ""

        'ファイルから読み込んだカスタムをすべて追加
        For i = 0 To c_order_New.Length - 1
            'リストに登録
            reload_CustomName = c_order_New(i).c_abmName
            ' Trim is called without a Nothing check, so every reloaded entry needs a name to
            ' avoid an exception here.
            reload_CustomName = reload_CustomName.Trim
            ' Every entry is added, including blank names, so ListBox1 index i stays aligned with
            ' c_order_New(i). The selection restore below relies on this alignment.
            ListBox1.Items.Add(reload_CustomName)
        Next

        '最後に選択したインデックスへ選択状態を戻す
        If NowListItem <> -1 Then
            ' NowListItem has to lie between 0 and the new item count minus one. Setting
            ' SelectedIndex outside that range throws.
            ListBox1.SelectedIndex = NowListItem
        End If

        'XML更新フラグクリア
        EditXML = False
    End Sub

    ''' <summary>
    ''' Writes the form's current selections into c_order_New(index). The name is stored untrimmed;
    ''' SaveXML trims it when writing. A control that is not visible stores "", so each saved entry
    ''' keeps only the choices the form was showing.
    ''' </summary>
    Private Sub SaveCustomArray(ByVal index As Integer, ByVal albNM As String)
        ' The Catch block is empty, so an exception such as an out-of-range index ends the method
        ' silently. Fields assigned before the failure keep their new values and later fields keep
        ' their old ones.
        Try
            c_order_New(index).c_abmName = albNM
            ' The album name is stored whether or not ComboBox6 is visible, unlike most fields
            ' below.
            c_order_New(index).c_ALBUM_AL_ALBUM_ALBM_NM = ComboBox6.Text  'アルバム名

            'サイズ
            If ComboBox7.Visible = True Then
                ' In WinForms, Visible reads False when any parent is hidden. If the form or a
                ' containing panel is hidden, every checked field stores "".
                c_order_New(index).c_ALBUM_AL_SIZE_SZ_NM = ComboBox7.Text
            Else
                c_order_New(index).c_ALBUM_AL_SIZE_SZ_NM = ""
            End If

            'ページ数
            If ComboBox8.Visible = True Then
                c_order_New(index).c_ALBUM_AL_PAGE_PG_NM = ComboBox8.Text
            Else
                c_order_New(index).c_ALBUM_AL_PAGE_PG_NM = ""
            End If

            '表紙名
            If Hyoushi_nameComboBox.Visible = True Then
                c_order_New(index).c_ALBUM_AL_HYOU_CVR_NM = Hyoushi_nameComboBox.Text
            Else
                c_order_New(index).c_ALBUM_AL_HYOU_CVR_NM = ""
            End If

            '内面
            If mensituComboBox.Visible = True Then
                c_order_New(index).c_ALBUM_AL_IN_MEN_TXTR_NM = mensituComboBox.Text
            Else
                c_order_New(index).c_ALBUM_AL_IN_MEN_TXTR_NM = ""
            End If

            '基本色
            If ComboBox2.Visible = True Then
                c_order_New(index).c_ALBUM_AL_BASE_COL_BS_COL = ComboBox2.Text
            Else
                c_order_New(index).c_ALBUM_AL_BASE_COL_BS_COL = ""
            End If

            '内面光沢・蛍光
            If ComboBox9.Visible = True Then
                c_order_New(index).c_ALBUM_AL_IN_UVMEN_LMNT_NM = ComboBox9.Text
            Else
                c_order_New(index).c_ALBUM_AL_IN_UVMEN_LMNT_NM = ""
            End If

            'オプション
            Dim Cnt_OP As Integer = 0
            Dim Cnt_OP2 As Integer = 0
            ' Cnt_OP2 counts only visible checkboxes, so the visible ones are packed into option
            ' slots from 0 upward. Example: if boxes 0 and 2 are visible and box 1 is hidden, box
            ' 2 goes into slot 1. All slots are cleared to "" first, so slots from the visible
            ' count up to 11 end up empty. optCheck must hold at least 12 boxes.
            c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = ""
            c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = ""
            c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = ""
            c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = ""
            c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = ""
            c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = ""
            c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = ""
            c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = ""
            c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = ""
            c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = ""
            c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = ""
            c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = ""
            For Cnt_OP = 0 To 11
                '見えるときだけ（デザイン参照）
                If optCheck(Cnt_OP).Visible = True Then
                    ' Cnt_OP2 picks the slot and Cnt_OP picks the checkbox. A visible but
                    ' unchecked box still uses up a slot and writes "". Example: boxes 0 and 1
                    ' visible, box 0 unchecked, box 1 checked gives slot 0 "" and slot 1 set to
                    ' box 1's text.
                    Select Case Cnt_OP2
                        Case 0
                            'チェックされていたら
                            If optCheck(Cnt_OP).Checked = True Then
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = optCheck(Cnt_OP).Text
                            Else
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = ""
                            End If
                        Case 1
                            If optCheck(Cnt_OP).Checked = True Then
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = optCheck(Cnt_OP).Text
                            Else
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = ""
                            End If
                        Case 2
                            If optCheck(Cnt_OP).Checked = True Then
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = optCheck(Cnt_OP).Text
                            Else
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = ""
                            End If
                        Case 3
                            If optCheck(Cnt_OP).Checked = True Then
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = optCheck(Cnt_OP).Text
                            Else
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = ""
                            End If
                        Case 4
                            If optCheck(Cnt_OP).Checked = True Then
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = optCheck(Cnt_OP).Text
                            Else
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = ""
                            End If
                        Case 5
                            If optCheck(Cnt_OP).Checked = True Then
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = optCheck(Cnt_OP).Text
                            Else
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = ""
                            End If
                        Case 6
                            If optCheck(Cnt_OP).Checked = True Then
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = optCheck(Cnt_OP).Text
                            Else
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = ""
                            End If
                        Case 7
                            If optCheck(Cnt_OP).Checked = True Then
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = optCheck(Cnt_OP).Text
                            Else
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = ""
                            End If
                        Case 8
                            If optCheck(Cnt_OP).Checked = True Then
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = optCheck(Cnt_OP).Text
                            Else
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = ""
                            End If
                        Case 9
                            If optCheck(Cnt_OP).Checked = True Then
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = optCheck(Cnt_OP).Text
                            Else
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = ""
                            End If
                        Case 10
                            If optCheck(Cnt_OP).Checked = True Then
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = optCheck(Cnt_OP).Text
                            Else
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = ""
                            End If
                        Case 11
                            If optCheck(Cnt_OP).Checked = True Then
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = optCheck(Cnt_OP).Text
                            Else
                                c_order_New(index).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = ""
                            End If
                    End Select
                    ' The counter advances for every visible box, checked or not. Twelve boxes
                    ' give at most twelve visible boxes, so Cnt_OP2 never goes past 11 inside the
                    ' Select.
                    Cnt_OP2 += 1
                End If
            Next

            '表紙表色
            If grpOption1.Visible = True Then
                c_order_New(index).c_ALBUM_AL_HYOU_COL_CLR_NM = ComboBox15.Text
            Else
                c_order_New(index).c_ALBUM_AL_HYOU_COL_CLR_NM = ""
            End If

            '表紙表テンプ
            If grpOption2.Visible = True Then
                c_order_New(index).c_ALBUM_AL_HYOU_TEMP_TMP_NM = ComboBox1.Text
            Else
                c_order_New(index).c_ALBUM_AL_HYOU_TEMP_TMP_NM = ""
            End If

            '背表紙色
            If grpOption3.Visible = True Then
                c_order_New(index).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = ComboBox10.Text
            Else
                c_order_New(index).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = ""
            End If

            '背表紙書くか、ワイドプリントか
            If cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True Then
                ' The style text is stored as the combo box shows it, with no check that it
                ' matches one of its list items.
                c_order_New(index).c_ALBUM_AL_BB_STYLE_STYLE_NM = cmb_DATA_ALBUM_AL_BB_STYLE.Text
            Else
                c_order_New(index).c_ALBUM_AL_BB_STYLE_STYLE_NM = ""
            End If

            ' The box name is stored whether or not Box_nameComboBox is visible, so a hidden box
            ' combo can still leave a value in the entry.
            c_order_New(index).c_ALBUM_AL_BOX_BOX_NM = Box_nameComboBox.Text   'ボックス名
            '色
            If ComboBox11.Visible = True Then
                c_order_New(index).c_ALBUM_AL_BOX_COL_BOX_OPTION = ComboBox11.Text
            Else
                c_order_New(index).c_ALBUM_AL_BOX_COL_BOX_OPTION = ""
            End If

            '個数
            If cmbBoxQuantity.Visible = True Then
                ' The quantity is stored as text. SaveXML copies it into
                ' cutum_ALBUM_AL_BOX_QUANTITY.
                c_order_New(index).c_ALBUM_AL_BOX_BOX_QUANTITY = cmbBoxQuantity.Text
            Else
                c_order_New(index).c_ALBUM_AL_BOX_BOX_QUANTITY = ""
            End If

            'ミニブック名
            If MinibookComboBox.Visible = True Then
                c_order_New(index).c_ALBUM_AL_MINI_MNBK_NM = MinibookComboBox.Text
            Else
                c_order_New(index).c_ALBUM_AL_MINI_MNBK_NM = ""
            End If

            'ミニブック色
            If ComboBox12.Visible = True Then
                c_order_New(index).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = ComboBox12.Text
            Else
                c_order_New(index).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = ""
            End If
            'ミニブック個数
            If cmbMiniQuantity.Visible = True Then
                ' The last field written. SaveXML copies this value into
                ' cutum_ALBUM_AL_MINI_QUANTITY, so a new form field needs a matching line both
                ' here and in SaveXML.
                c_order_New(index).c_ALBUM_AL_MINI_MNBK_QUANTITY = cmbMiniQuantity.Text
            Else
                c_order_New(index).c_ALBUM_AL_MINI_MNBK_QUANTITY = ""
            End If

        Catch ex As Exception

        End Try
    End Sub

End Class
