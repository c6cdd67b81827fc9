Imports System.IO
Imports System.Xml.Serialization

Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Loads custom.xml, first as CustumClass() and, on any failure, as CustumClass_New(). When
    ''' every record has a name, the file is copied to the backup folder. A blank name opens
    ''' frmCustomSetEdit instead. When both reads fail, the user is told and the file is deleted
    ''' unless a blank name was already found or the first read parsed the file.
    ''' </summary>
    Public Sub resd_custumsetting()

        custum_xml_path = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        chackRightChar(custum_xml_path)
        ' Any path that loads no records leaves the count at zero.
        add_custumcnt = 0

        ' DName is concatenated without a separator, so it must end with a backslash.
        custum_xml = DName & "db\custom.xml"

        Dim wk As String = ""
        wk = DName & "db\custum.xml"
        If File.Exists(wk) Then

            ' File.Move throws if custom.xml already exists. This call is outside any Try, so such
            ' an exception leaves this method.
            File.Move(wk, custum_xml)
            File.Delete(wk)

        End If

        custum_xml_path_backup = DName & "db\backup"
        custum_xml_backup = custum_xml_path_backup & "\" & "custom.xml"

        ' The backup folder must exist before File.Copy writes into it; File.Copy does not create
        ' directories.
        If Directory.Exists(custum_xml_path_backup) = False Then
            Directory.CreateDirectory(custum_xml_path_backup)
        End If

        ' Both reading paths append names, so the list is emptied first to avoid duplicates on a
        ' reload.
        ComboBox13.Items.Clear()

        Dim ErrorCustum As Boolean = False 'カスタムアルバム名がない場合に一時的に作成(カスタム設定画面がその後呼ばれる)
        Dim firstReadDone As Boolean = False

        NewCustum_Use = False

        If (File.Exists(custum_xml)) Then
            Dim fs As FileStream
            Dim customs() As CustumClass
            Dim serializer As XmlSerializer = New XmlSerializer(GetType(CustumClass()))


            ' The stream is opened before the Try, so a failure to open is not handled by the
            ' second-format fallback.
            fs = New FileStream(custum_xml, FileMode.Open)

            Try

                ' Any exception thrown anywhere in this Try, not only a format mismatch, drops
                ' into the bare Catch and retries the file as CustumClass_New().
                customs = CType(serializer.Deserialize(fs), CustumClass())
                firstReadDone = True
                fs.Close()
                fs.Dispose()

                Dim count As Integer = 0

                Dim custum As CustumClass

                For Each custum In customs
                    count = count + 1
                Next


                ' With zero records, the arrays and add_custumcnt keep their earlier state, and
                ' the file is still backed up.
                If count > 0 Then
                    ' ReDim without Preserve discards the previous arrays. Both are sized alike,
                    ' and one combo item is added per record, so index count lines up in c_order,
                    ' c_order_New and ComboBox13.
                    ReDim c_order(count - 1)
                    ReDim c_order_New(count - 1)
                    count = 0
                    Dim wk1 As String = ""
                    For Each custum In customs

                        Dim gmFlg As Boolean = False
                        c_order(count).c_abmName = custum.cutum_abmName
                        c_order_New(count).c_abmName = custum.cutum_abmName

                        ' A blank album name shows the product name in the list and stores
                        ' "errName". ErrorCustum then opens the editor after the loop instead of
                        ' making the backup. The message is shown once per blank record.
                        If (c_order(count).c_abmName <> "") Then
                            ComboBox13.Items.Add(c_order(count).c_abmName)
                        Else
                            ComboBox13.Items.Add(custum.cutum_abmHinmei)
                            MessageBox.Show("カスタムアルバム名が記入されていません。再度設定をお願いします。")
                            c_order(count).c_abmName = "errName"
                            ErrorCustum = True
                        End If

                        wk1 = ""
                        wk1 = custum.cutum_abmHinmei

                        If Not (wk1 Is Nothing) Then
                            ' Half-width parentheses become full-width, so "A(B)" is stored as
                            ' "A（B）". The minibook lookup below uses this converted name.
                            If wk1.Contains("(") Then
                                wk1 = wk1.Replace("(", "（")
                            End If
                            If wk1.Contains(")") Then
                                wk1 = wk1.Replace(")", "）")
                            End If

                            c_order(count).c_abmHinmei = wk1
                            c_order_New(count).c_ALBUM_AL_ALBUM_ALBM_NM = wk1
                        Else
                            c_order(count).c_abmHinmei = ""
                            c_order_New(count).c_ALBUM_AL_ALBUM_ALBM_NM = ""
                        End If


                        c_order(count).c_abmSize = custum.cutum_abmSize
                        c_order_New(count).c_ALBUM_AL_SIZE_SZ_NM = custum.cutum_abmSize

                        c_order(count).c_abmPage = custum.cutum_abmPage
                        c_order_New(count).c_ALBUM_AL_PAGE_PG_NM = custum.cutum_abmPage

                        c_order(count).c_abmRami = custum.cutum_abmRami
                        ' The lamination name gets the texture appended in full-width parentheses:
                        ' "X" with "Y" becomes "X（Y）". c_order keeps the bare name.
                        If custum.cutum_abmRami_mensitu <> "" Then
                            c_order_New(count).c_ALBUM_AL_IN_UVMEN_LMNT_NM = custum.cutum_abmRami
                            c_order_New(count).c_ALBUM_AL_IN_UVMEN_LMNT_NM = c_order_New(count).c_ALBUM_AL_IN_UVMEN_LMNT_NM & "（" + custum.cutum_abmRami_mensitu + "）"
                        Else
                            c_order_New(count).c_ALBUM_AL_IN_UVMEN_LMNT_NM = custum.cutum_abmRami
                        End If

                        wk1 = ""
                        wk1 = custum.cutum_abmHyosi
                        If Not (wk1 Is Nothing) Then
                            If wk1.Contains("(") Then
                                wk1 = wk1.Replace("(", "（")
                            End If
                            If wk1.Contains(")") Then
                                wk1 = wk1.Replace(")", "）")
                            End If
                            ' The cover name alone also has "&" turned into full-width "＆".
                            If wk1.Contains("&") Then
                                wk1 = wk1.Replace("&", "＆")
                            End If
                            c_order(count).c_abmHyosi = wk1
                            c_order_New(count).c_ALBUM_AL_HYOU_CVR_NM = wk1
                        Else
                            c_order(count).c_abmHyosi = ""
                            c_order_New(count).c_ALBUM_AL_HYOU_CVR_NM = ""
                        End If

                        c_order(count).c_abmMensitu = custum.cutum_abmMensitu
                        c_order_New(count).c_ALBUM_AL_IN_MEN_TXTR_NM = custum.cutum_abmMensitu

                        c_order(count).c_abmCase = custum.cutum_abmCase
                        c_order(count).c_abmOp_box = custum.cutum_abmOp_box
                        c_order_New(count).c_ALBUM_AL_BOX_BOX_NM = custum.cutum_abmOp_box
                        ' cutum_abmOp_box must not be Nothing here, since Contains would throw and
                        ' send the whole load to the fallback. The prompt text stored as a box
                        ' name is turned into "-".
                        If c_order_New(count).c_ALBUM_AL_BOX_BOX_NM.Contains("オプションボックスをお選び下さい。") Then
                            c_order_New(count).c_ALBUM_AL_BOX_BOX_NM = "-"
                        End If

                        c_order(count).c_abmMinibook = custum.cutum_abmMinibook

                        If custum.cutum_abmMinibook <> "" Then
                            Dim wk2 As String 'アルバム名
                            wk2 = c_order(count).c_abmHinmei
                            wk2 = "," + wk2 + ","
                            Dim wk3 As String 'サイズ
                            wk3 = GetSizeCher(c_order(count).c_abmSize)
                            wk3 = "," + wk3 + ","
                            Dim wk4 As String 'インデックス
                            wk4 = c_order(count).c_abmPage
                            wk4 = "," + wk4 + ","
                            Dim wk5 As String 'ラミネート
                            wk5 = c_order(count).c_abmRami
                            wk5 = "," + wk5 + ","

                            Try
                                If wk2 <> "" And wk3 <> "" And wk4 <> "" Then
                                    Dim U_CD As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow()
                                    ' Each value is wrapped in commas so that LIKE '%,X,%' matches
                                    ' one whole item of a comma-separated column. For example,
                                    ' ",20," matches ",10,20,30," but not ",120,". A column
                                    ' holding ',0,' matches any value. Single quotes are doubled
                                    ' because DataTable.Select filters use '' for a quote inside a
                                    ' literal. Results are sorted by ID so each MinibookComboBox
                                    ' index equals the U_CD index used below.
                                    U_CD = ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI.Select("ALBM_NM LIKE '%" & wk2.Replace("'", "''") & "%' AND (ALBM_SZ LIKE '%" & wk3.Replace("'", "''") & "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" & wk4.Replace("'", "''") & "%'  OR PG_NM = ',0,') AND (IN_UVMEN_NM LIKE '%" & wk5.Replace("'", "''") & "%' OR IN_UVMEN_NM = ',0,')", "ID ASC")
                                    If (U_CD.Length > 0) Then
                                        Dim cflg As Boolean = False
                                        Dim minicnt As Integer = 0
                                        ' GroupBox4 and MinibookComboBox are single controls
                                        ' reused for every record. After the loop they reflect the
                                        ' last record that reached this lookup.
                                        GroupBox4.Visible = True
                                        MinibookComboBox.Items.Clear()
                                        For minicnt = 0 To U_CD.Length - 1
                                            MinibookComboBox.Items.Add(U_CD(minicnt).MNBK_NM)
                                        Next
                                        If custum.cutum_abmMinibookCode <> "" Then
                                            For minicnt = 0 To U_CD.Length - 1
                                                Dim wk_CD As String = ""
                                                wk_CD = U_CD(minicnt).OPTION_CD
                                                If wk_CD = custum.cutum_abmMinibookCode Then
                                                    MinibookComboBox.Text = MinibookComboBox.Items(minicnt)
                                                    cflg = True
                                                    Exit For
                                                End If
                                            Next
                                        End If

                                        ' The first entry is selected and the user is asked to set
                                        ' it again when the stored code is empty or no longer
                                        ' appears among the matching rows.
                                        If cflg = False Then
                                            MinibookComboBox.Text = MinibookComboBox.Items(0)
                                            MessageBox.Show("カスタム設定「" + c_order(count).c_abmName + "-「ミニブック」" + vbCrLf + "登録商品名が変更された為,再度の設定をお願い致します。")
                                        End If
                                    Else
                                        GroupBox4.Visible = False
                                        MinibookComboBox.Items.Clear()
                                        ComboBox12.Visible = False
                                    End If
                                Else
                                    c_order_New(count).c_ALBUM_AL_MINI_MNBK_NM = custum.cutum_abmMinibook
                                End If
                            Catch ex As Exception
                                lstInfo.Items.Add(ex.Message)
                            End Try
                        End If

                        c_order(count).c_abmCode = custum.cutum_abmCode
                        c_order(count).c_abmHyosiCode = custum.cutum_abmHyosiCode
                        c_order(count).c_abmOp_boxCode = custum.cutum_abmOp_boxCode
                        c_order(count).c_abmMinibookCode = custum.cutum_abmMinibookCode

                        c_order(count).c_daisi = custum.cutum_daisi
                        c_order_New(count).c_ALBUM_AL_BASE_COL_BS_COL = custum.cutum_daisi

                        ' CType from String to Boolean accepts "True"/"False" in any case and
                        ' numeric text. Empty or other text throws InvalidCastException, which
                        ' sends the whole load to the second-format path.
                        c_order(count).c_sponj = CType(custum.cutum_sponj, Boolean)
                        ' This comparison is case-sensitive: only the exact text "False" clears
                        ' the sponge option, while "false" sets it.
                        If custum.cutum_sponj <> "False" Then
                            c_order_New(count).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = "スポンジ加工"
                        Else
                            c_order_New(count).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = ""
                        End If

                        c_order(count).c_3D = custum.cutum_3D
                        c_order(count).c_sponj_code = custum.cutum_sponj_code
                        c_order(count).c_3D_code = custum.cutum_3D_code
                        c_order(count).c_color = custum.cutum_color

                        wk1 = ""
                        wk1 = custum.cutum_color
                        If Not (wk1 Is Nothing) Then
                            If wk1.Contains("(") Then
                                wk1 = wk1.Replace("(", "（")
                            End If
                            If wk1.Contains(")") Then
                                wk1 = wk1.Replace(")", "）")
                            End If
                            c_order_New(count).c_ALBUM_AL_HYOU_COL_CLR_NM = wk1
                        Else
                            c_order_New(count).c_ALBUM_AL_HYOU_COL_CLR_NM = ""
                        End If

                        c_order(count).c_abmRami_mensitu = custum.cutum_abmRami_mensitu

                        c_order(count).c_back_color = custum.cutum_back_color
                        c_order_New(count).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = custum.cutum_back_color

                        wk1 = ""
                        wk1 = custum.cutum_box_color
                        If Not (wk1 Is Nothing) Then
                            If wk1.Contains("(") Then
                                wk1 = wk1.Replace("(", "（")
                            End If
                            If wk1.Contains(")") Then
                                wk1 = wk1.Replace(")", "）")
                            End If
                            c_order(count).c_box_color = wk1
                            c_order_New(count).c_ALBUM_AL_BOX_COL_BOX_OPTION = wk1
                        Else
                            c_order(count).c_box_color = ""
                            c_order_New(count).c_ALBUM_AL_BOX_COL_BOX_OPTION = ""
                        End If

                        c_order(count).c_metalic = (custum.cutum_metalic <> "" AndAlso CType(custum.cutum_metalic, Boolean))
                        c_order(count).c_metalic_code = custum.cutum_metalic_code
                        If custum.cutum_metalic <> "False" And custum.cutum_metalic <> "" Then
                            c_order_New(count).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = "メタリックペーパー使用"
                        Else
                            c_order_New(count).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = ""

                        End If

                        wk1 = ""
                        wk1 = custum.cutum_minbook_color
                        If Not (wk1 Is Nothing) Then
                            If wk1.Contains("(") Then
                                wk1 = wk1.Replace("(", "（")
                            End If
                            If wk1.Contains(")") Then
                                wk1 = wk1.Replace(")", "）")
                            End If
                            c_order(count).c_minbook_color = wk1
                            c_order_New(count).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = wk1
                        Else
                            c_order(count).c_minbook_color = ""
                            c_order_New(count).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = ""
                        End If

                        c_order(count).c_Hensyu = custum.cutum_Hensyu
                        c_order(count).c_Hensyu_code = custum.cutum_Hensyu_code
                        ' Hensyu, nori and Plastic are compared against lower-case "false", unlike
                        ' sponj and metalic, which are compared against "False".
                        If custum.cutum_Hensyu <> "false" And custum.cutum_Hensyu <> "" Then
                            c_order_New(count).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = "レイアウト編集を依頼する"
                        Else
                            c_order_New(count).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = ""
                        End If

                        c_order(count).c_minbook_quantity = custum.cutum_minbook_quantity
                        c_order(count).c_minbook_quantity_ov2 = custum.cutum_minbook_quantity_ov2
                        c_order(count).c_minbook_quantity_ov2_code = custum.cutum_minbook_quantity_ov2_code

                        c_order(count).c_nori = custum.cutum_nori
                        If custum.cutum_nori <> "false" And custum.cutum_nori <> "" Then
                            c_order_New(count).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = "裏面のり"
                        Else
                            c_order_New(count).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = ""
                        End If

                        c_order(count).c_metal_name = custum.cutum_metal_name
                        c_order(count).c_metal_code = custum.cutum_metal_code

                        c_order(count).c_tyoatu = custum.cutum_tyoatu
                        If custum.cutum_tyoatu <> "" Then
                            c_order_New(count).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = "超厚仕様"
                        Else
                            c_order_New(count).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = ""
                        End If

                        c_order(count).c_calen1 = custum.cutum_calen1
                        If custum.cutum_calen1 <> "" Then
                            c_order_New(count).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = "カレンダー（A4リング）"
                        Else
                            c_order_New(count).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = ""
                        End If

                        c_order(count).c_calen2 = custum.cutum_calen2
                        If c_order(count).c_calen2 <> "" Then
                            c_order_New(count).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = "カレンダー（パノラマミニ）"
                        Else
                            c_order_New(count).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = ""
                        End If

                        wk1 = ""
                        wk1 = custum.cutum_gplate_Lezaer_name
                        If Not (wk1 Is Nothing) Then
                            If wk1.Contains("(") Then
                                wk1 = wk1.Replace("(", "（")
                            End If
                            If wk1.Contains(")") Then
                                wk1 = wk1.Replace(")", "）")
                            End If
                            c_order(count).c_plate_Lezaer_name = wk1
                            c_order_New(count).c_ALBUM_AL_HYOU_TEMP_TMP_NM = wk1
                        Else
                            c_order(count).c_plate_Lezaer_name = ""
                            c_order_New(count).c_ALBUM_AL_HYOU_TEMP_TMP_NM = ""
                        End If
                        c_order(count).c_plate_Lezaer = custum.cutum_gplate_Lezaer

                        c_order(count).c_visual_Lezaer_name = custum.cutum_gvisual_Lezaer_name
                        c_order(count).c_visual_Lezaer = custum.cutum_gvisual_Lezaer
                        ' This overwrites the value set from cutum_back_color above, so
                        ' c_order_New keeps the visual leather name.
                        c_order_New(count).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = custum.cutum_gvisual_Lezaer_name

                        c_order(count).c_stamp_Lezaer = custum.cutum_gstamp_Lezaer

                        c_order(count).c_syusei_code = custum.cutum_syusei_code
                        c_order(count).c_plastic = custum.cutum_Plastic
                        If custum.cutum_Plastic <> "false" And custum.cutum_Plastic <> "" Then
                            c_order_New(count).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = "プラスチック土台仕様"
                        Else
                            c_order_New(count).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = ""
                        End If

                        ' The e-book text itself becomes the option name, whereas the other
                        ' options store a fixed label.
                        c_order(count).c_ebook1 = custum.cutum_EBook1
                        If custum.cutum_EBook1 <> "" Then
                            c_order_New(count).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = custum.cutum_EBook1
                        Else
                            c_order_New(count).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = ""
                        End If


                        c_order(count).c_ebook2 = custum.cutum_EBook2
                        If custum.cutum_EBook2 <> "" Then
                            c_order_New(count).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = custum.cutum_EBook2
                        Else
                            c_order_New(count).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = ""
                        End If

                        count = count + 1

                    Next

                    Dim wk_name As String = ""
                    wk_name = ComboBox13.Items(count - 1).ToString()
                    ' The last album loaded becomes the selected one; count is at least 1 here.
                    ComboBox13.SelectedIndex = count - 1


                    ''カスタムアルバム設定ボタン
                    add_custumcnt = count

                    If (add_custumcnt > 0) Then
                        お客様専用商品名で表示ToolStripMenuItem.Enabled = True

                    Else
                        お客様専用商品名で表示ToolStripMenuItem.Enabled = False

                        velnovik商品名で表示ToolStripMenuItem.Checked = True


                    End If

                End If


                If ErrorCustum = False Then
                    ' The backup is overwritten each time, and only when every record had a name.
                    File.Copy(custum_xml, custum_xml_backup, True)
                    Return
                Else
                    hensyu = True
                    frmCustomSetEdit.ShowDialog(Me)
                End If

            Catch
                '旧型式で読み込む
                Try
                    ' The first stream must be closed before reopening. FileStream opened with
                    ' FileMode.Open asks for read/write access and shares only read, so a second
                    ' open would fail while it is still open. On the success path it was already
                    ' closed, and closing again does not throw.
                    fs.Close()

                    ' This is set before the second read is attempted, so it stays True even when
                    ' that read also fails.
                    NewCustum_Use = True
                    Dim fs2 As FileStream
                    fs2 = New FileStream(custum_xml, FileMode.Open)
                    Dim serializer_new As XmlSerializer = New XmlSerializer(GetType(CustumClass_New()))
                    Dim customs_new() As CustumClass_New
                    Try
                        customs_new = CType(serializer_new.Deserialize(fs2), CustumClass_New())
                    Finally
                        fs2.Close()
                    End Try

                    Dim Newcount As Integer = 0

                    Dim custum_new As CustumClass_New

                    For Each custum_new In customs_new
                        Newcount = Newcount + 1
                    Next

                    ' Only c_order_New is reallocated here; c_order keeps whatever it held before.
                    ' ComboBox13 is cleared only at the start, so names added by the first pass
                    ' before it failed stay in the list. ErrorCustum may also still be True from
                    ' that pass.
                    If Newcount > 0 Then
                        ReDim c_order_New(Newcount - 1)
                        Newcount = 0
                        For Each custum_new In customs_new

                            c_order_New(Newcount).c_abmName = custum_new.cutum_abmName

                            If (c_order_New(Newcount).c_abmName <> "") Then
                                ComboBox13.Items.Add(c_order_New(Newcount).c_abmName)
                            Else
                                ComboBox13.Items.Add(custum_new.cutum_ALBUM_AL_ALBUM_ALBM_NM)
                                MessageBox.Show("カスタムアルバム名が記入されていません。再度設定をお願いします。")
                                c_order_New(Newcount).c_abmName = "errName"
                                ErrorCustum = True
                            End If


                            c_order_New(Newcount).c_ALBUM_AL_ALBUM_ALBM_NM = custum_new.cutum_ALBUM_AL_ALBUM_ALBM_NM
                            c_order_New(Newcount).c_ALBUM_AL_SIZE_SZ_NM = custum_new.cutum_ALBUM_AL_SIZE_SZ_NM
                            c_order_New(Newcount).c_ALBUM_AL_PAGE_PG_NM = custum_new.cutum_ALBUM_AL_PAGE_PG_NM
                            c_order_New(Newcount).c_ALBUM_AL_IN_UVMEN_LMNT_NM = custum_new.cutum_ALBUM_AL_IN_UVMEN_LMNT_NM
                            c_order_New(Newcount).c_ALBUM_AL_HYOU_CVR_NM = custum_new.cutum_ALBUM_AL_HYOU_CVR_NM
                            c_order_New(Newcount).c_ALBUM_AL_IN_MEN_TXTR_NM = custum_new.cutum_ALBUM_AL_IN_MEN_TXTR_NM
                            c_order_New(Newcount).c_ALBUM_AL_MINI_MNBK_NM = custum_new.cutum_ALBUM_AL_MINI_MNBK_NM
                            If custum_new.cutum_ALBUM_AL_MINI_QUANTITY <> "" Then
                                c_order_New(Newcount).c_ALBUM_AL_MINI_MNBK_QUANTITY = custum_new.cutum_ALBUM_AL_MINI_QUANTITY
                            Else
                                c_order_New(Newcount).c_ALBUM_AL_MINI_MNBK_QUANTITY = ""
                            End If
                            c_order_New(Newcount).c_ALBUM_AL_BASE_COL_BS_COL = custum_new.cutum_ALBUM_AL_BASE_COL_BS_COL
                            If custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_0 <> "" Then
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_0
                            Else
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = ""
                            End If
                            If custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_1 <> "" Then
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_1
                            Else
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = ""
                            End If
                            c_order_New(Newcount).c_ALBUM_AL_HYOU_COL_CLR_NM = custum_new.cutum_ALBUM_AL_HYOU_COL_CLR_NM
                            c_order_New(Newcount).c_ALBUM_AL_HYOU_TEMP_TMP_NM = custum_new.cutum_ALBUM_AL_HYOU_TEMP_TMP_NM
                            c_order_New(Newcount).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = custum_new.cutum_ALBUM_AL_HYOU_SECOL_BK_CLR_NM
                            c_order_New(Newcount).c_ALBUM_AL_BOX_BOX_NM = custum_new.cutum_ALBUM_AL_BOX_BOX_NM
                            c_order_New(Newcount).c_ALBUM_AL_BOX_COL_BOX_OPTION = custum_new.cutum_ALBUM_AL_BOX_COL_BOX_OPTION
                            If custum_new.cutum_ALBUM_AL_BOX_QUANTITY <> "" Then
                                c_order_New(Newcount).c_ALBUM_AL_BOX_BOX_QUANTITY = custum_new.cutum_ALBUM_AL_BOX_QUANTITY
                            Else
                                c_order_New(Newcount).c_ALBUM_AL_BOX_BOX_QUANTITY = ""
                            End If

                            If custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_2 <> "" Then
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_2
                            Else
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = ""
                            End If
                            c_order_New(Newcount).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = custum_new.cutum_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM
                            If custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_3 <> "" Then
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_3
                            Else
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = ""
                            End If
                            If custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_4 <> "" Then
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_4
                            Else
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = ""
                            End If
                            If custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_5 <> "" Then
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_5
                            Else
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = ""
                            End If
                            If custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_6 <> "" Then
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_6
                            Else
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = ""
                            End If
                            If custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_7 <> "" Then
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_7
                            Else
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = ""
                            End If
                            If custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_8 <> "" Then
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_8
                            Else
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = ""
                            End If
                            If custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_9 <> "" Then
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_9
                            Else
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = ""
                            End If
                            If custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_10 <> "" Then
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_10
                            Else
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = ""
                            End If
                            If custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_11 <> "" Then
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = custum_new.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_11
                            Else
                                c_order_New(Newcount).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = ""
                            End If
                            If custum_new.cutum_ALBUM_AL_BB_STYLE_STYLE_NM <> "" Then
                                c_order_New(Newcount).c_ALBUM_AL_BB_STYLE_STYLE_NM = custum_new.cutum_ALBUM_AL_BB_STYLE_STYLE_NM
                            Else
                                c_order_New(Newcount).c_ALBUM_AL_BB_STYLE_STYLE_NM = ""
                            End If


                            Newcount = Newcount + 1

                        Next
                        ' This path selects the first list entry, unlike the first path, which
                        ' selects the last.
                        ComboBox13.Text = ComboBox13.Items(0)


                        ''カスタムアルバム設定ボタン
                        add_custumcnt = Newcount
                        ' fs2 was already closed after the read; closing again does not throw.
                        fs2.Close()
                        If (add_custumcnt > 0) Then
                            お客様専用商品名で表示ToolStripMenuItem.Enabled = True

                        Else
                            お客様専用商品名で表示ToolStripMenuItem.Enabled = False

                            velnovik商品名で表示ToolStripMenuItem.Checked = True

                        End If

                    End If

                    If ErrorCustum = False Then

                        File.Copy(custum_xml, custum_xml_backup, True)
                    Else
                        hensyu = True
                        frmCustomSetEdit.ShowDialog(Me)
                    End If

                Catch
                    ''指定されたファイルが無い or ファイルの中身が空の場合, こちらに入ってきます.
                    MessageBox.Show("カスタム設定の読み込みに失敗しました。再度設定をお願いします。")
                    ' When a blank name was found or the first read parsed the file, the file is
                    ' kept so the user's entries are not lost. Otherwise the unreadable file is
                    ' deleted so the next start takes the missing-file branch.
                    If ErrorCustum = False And firstReadDone = False Then
                        If File.Exists(custum_xml) Then
                            File.Delete(custum_xml)
                        End If
                    End If

                    ReadCustumSet = False
                    add_custumcnt = 0
                    お客様専用商品名で表示ToolStripMenuItem.Enabled = False
                    velnovik商品名で表示ToolStripMenuItem.Checked = True

                End Try

            End Try

        Else
            ''ファイルが存在しない場合
            add_custumcnt = 0
            お客様専用商品名で表示ToolStripMenuItem.Enabled = False

            ' Unlike the failed-read branch, the missing-file case leaves this item unchecked.
            velnovik商品名で表示ToolStripMenuItem.Checked = False
            ReadCustumSet = False
        End If

    End Sub


End Class
