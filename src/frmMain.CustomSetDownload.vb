' Loads the customer's custom album settings from an XML file into the form's shared order arrays,
' then reopens the custom-set editor dialog. The file is first scanned as text to pick a format:
' if its content mentions CustumClass_New it is deserialized as a CustumClass_New array and copied
' field by field into c_order_New. Otherwise it is read as a CustumClass array, and each record is
' translated into both c_order and c_order_New, with option flags turned into display strings and
' a minibook lookup in the ALBUM_DBDataSet minibook table. ComboBox13 gets one entry per custom
' album name, and add_custumcnt records how many records were loaded. On a fatal read error the
' file is deleted, both arrays are emptied and resd_custumsetting_New is called instead.
Option Explicit On

Imports System.Data
Imports System.IO
Imports System.Text
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Xml
Imports System.Xml.Serialization
Imports PerpetuumSoft.Reporting.DOM
Imports PerpetuumSoft.Reporting.Data
Imports PerpetuumSoft.Reporting.Chart
Imports PerpetuumSoft.Reporting.View
Imports PerpetuumSoft.Reporting.Export.Csv
Imports System.Management
Imports Leadtools
Imports Leadtools.Codecs
Imports Leadtools.WinForms
Imports Leadtools.Forms.Ocr


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Takes no arguments and reports through shared fields: ReadXML_Err_FATAL, NewCustum_Use,
    ''' add_custumcnt, ReadCustumSet and hensyu. The first three are reset at entry, so values from
    ''' an earlier call never carry over. ReadCustumSet is only cleared on the fatal and no-file
    ''' paths, and hensyu is only ever set to True.
    ''' </summary>
    Sub resd_custumsetting_DL()

        'カスタム設定ファイルの確認

        add_custumcnt = 0


        ' The existence check, both reads and the fatal-path delete all use this one path, while
        ' the backup copy in the newer-format path uses custum_xml and custum_xml_backup instead.
        Dim custumfile As String = UserCustomXMLDeteal_File

        ' Accumulates the file text minus the skipped lines; it is only searched to detect the
        ' format and is never deserialized.
        Dim data As String = ""
        ' Cleared here so the fatal check near the end reflects only this call.
        ReadXML_Err_FATAL = False

        ' Chooses which serializer type reads the file: CustumClass() when False,
        ' CustumClass_New() when True.
        Dim XML_New As Boolean = False

        '2017 6 16 Ver5の設定には使用出来ないエラー処理を追加
        Dim XML_Error As Boolean = False

        ' Becomes True as soon as the newer-format path is entered, even if that path then fails.
        NewCustum_Use = False

        'Ver4ファイルか?
        If IO.File.Exists(custumfile) Then

            Dim Areadstr As String
            '動的コンボボックスの初期化
            ComboBox13.Items.Clear()

            'Ver4で作成されたXML
            Dim re As New StreamReader(custumfile, Encoding.GetEncoding("utf-8"))
            ' Peek returns -1 only at end of stream, so every line is read, including a last line
            ' with no newline.
            While re.Peek() > -1
                Areadstr = re.ReadLine

                ' Lines containing InfoClass or <mod_timestamp> are left out of the detection
                ' text, so a CustumClass_New mention on those lines does not select the newer
                ' format.
                If Areadstr.Contains("InfoClass") Then

                    ' Self-assignment keeps the line out of data; only the Else branch appends.
                    data = data
                    'Ver4のタイムスタンプ
                ElseIf Areadstr.Contains("<mod_timestamp>") Then
                    data = data

                Else
                    ' Each kept line is re-joined with CRLF, so the detection text keeps its line
                    ' structure.
                    data = data & Areadstr + vbCrLf
                End If

            End While
            ' The reader is closed before the same file is reopened as a FileStream for
            ' deserialization.
            re.Close()

            ' A plain substring test on the remaining text, so any kept line or value containing
            ' CustumClass_New selects the newer format.
            If data.Contains("CustumClass_New") Then

                XML_New = True
            Else
                XML_New = False
            End If


            'Select Inportの判別
            '古いファイルならAちがえばB
            If XML_New = False Then

                ' The serializer expects the file's root to be an array of CustumClass; a file
                ' that does not fit throws in Deserialize and lands in the Catch that marks the
                ' read fatal.
                Dim xmlSer As New XmlSerializer(GetType(CustumClass()))

                ' Opened before the Try, so the Catch below can close it whether deserialization
                ' or a later step fails.
                Dim fs As New System.IO.FileStream(custumfile, IO.FileMode.Open)

                Try

                    Dim ObjectData() As CustumClass = DirectCast(xmlSer.Deserialize(XmlReader.Create(fs)), CustumClass())

                    fs.Close()
                    fs.Dispose()

                    ' The first pass only counts the records, so both arrays can be sized once
                    ' before they are filled.
                    Dim sk_cnt As Integer = 0
                    Dim Info As CustumClass

                    For Each Info In ObjectData
                        'Apr.26. 2015
                        sk_cnt += 1

                    Next Info

                    ' With zero records nothing is loaded and add_custumcnt stays 0, but the
                    ' editor is still reopened below unless the read was fatal.
                    If sk_cnt > 0 Then
                        ' Both arrays get the same length, and index i in c_order and c_order_New
                        ' describes the same record.
                        ReDim c_order(sk_cnt - 1)
                        ReDim c_order_New(sk_cnt - 1)
                        ' sk_cnt becomes the write index. It advances only at the end of a
                        ' record's Try, so a record that throws leaves its slot to be overwritten
                        ' by the next one. Example: with 3 records where the second throws, slots
                        ' 0 and 1 are filled, sk_cnt ends at 2, and the last slot keeps its ReDim
                        ' default.
                        sk_cnt = 0

                        Dim cr_temp As String = ""
                        For Each Info In ObjectData
                            Dim CustumNM_f As Boolean = False
                            Try

                                c_order(sk_cnt).c_abmName = Info.cutum_abmName
                                c_order_New(sk_cnt).c_abmName = Info.cutum_abmName
                                ' A missing custom name is fatal in this format. The product name
                                ' is added to ComboBox13 in its place, a message is shown, both
                                ' error flags are set, and the loop stops, so the file is deleted
                                ' further down.
                                If Not c_order(sk_cnt).c_abmName = "" Then
                                    ComboBox13.Items.Add(c_order(sk_cnt).c_abmName)
                                Else
                                    ComboBox13.Items.Add(Info.cutum_abmHinmei)
                                    MessageBox.Show("カスタムアルバム名が記入されていません。再度設定をお願いします。")
                                    XML_Error = True
                                    ReadXML_Err_FATAL = True
                                    Exit For

                                End If

                                ' cr_temp is scratch reused for each text field and is reset to ""
                                ' before each one.
                                cr_temp = ""

                                cr_temp = Info.cutum_abmHinmei
                                If Not cr_temp Is Nothing Then

                                    ' Half-width parentheses become full-width ones, so "A(B)" is
                                    ' stored as "A（B）". The cover, color, box color, minibook
                                    ' color and plate name fields below get the same conversion.
                                    If cr_temp.Contains("(") Then
                                        cr_temp = cr_temp.Replace("(", "（")
                                    End If

                                    If cr_temp.Contains(")") Then
                                        cr_temp = cr_temp.Replace(")", "）")
                                    End If
                                    c_order(sk_cnt).c_abmHinmei = cr_temp
                                    c_order_New(sk_cnt).c_ALBUM_AL_ALBUM_ALBM_NM = cr_temp
                                Else
                                    c_order(sk_cnt).c_abmHinmei = ""
                                End If


                                ' Size and page are copied unchanged into both arrays.
                                c_order(sk_cnt).c_abmSize = Info.cutum_abmSize
                                c_order_New(sk_cnt).c_ALBUM_AL_SIZE_SZ_NM = Info.cutum_abmSize
                                c_order(sk_cnt).c_abmPage = Info.cutum_abmPage
                                c_order_New(sk_cnt).c_ALBUM_AL_PAGE_PG_NM = Info.cutum_abmPage
                                c_order(sk_cnt).c_abmRami = Info.cutum_abmRami

                                ' In c_order_New the finish name is appended in full-width
                                ' parentheses: rami "X" with mensitu "Y" gives "X（Y）", and an
                                ' empty finish leaves just "X".
                                If Not Info.cutum_abmRami_mensitu = "" Then
                                    c_order_New(sk_cnt).c_ALBUM_AL_IN_UVMEN_LMNT_NM = Info.cutum_abmRami
                                    c_order_New(sk_cnt).c_ALBUM_AL_IN_UVMEN_LMNT_NM += "（" & Info.cutum_abmRami_mensitu & "）"

                                Else
                                    c_order_New(sk_cnt).c_ALBUM_AL_IN_UVMEN_LMNT_NM = Info.cutum_abmRami
                                End If


                                cr_temp = ""

                                cr_temp = Info.cutum_abmHyosi
                                If Not cr_temp Is Nothing Then

                                    If cr_temp.Contains("(") Then
                                        cr_temp = cr_temp.Replace("(", "（")
                                    End If

                                    If cr_temp.Contains(")") Then
                                        cr_temp = cr_temp.Replace(")", "）")
                                    End If

                                    '※&でOracleのコマンドとなると言う意味不明な事情で
                                    If cr_temp.Contains("&") Then
                                        ' The cover name is the only field that also gets its
                                        ' ampersand replaced, so "A&B" is stored as "A＆B" in both
                                        ' arrays.
                                        cr_temp = cr_temp.Replace("&", "＆")
                                    End If


                                    c_order(sk_cnt).c_abmHyosi = cr_temp
                                    c_order_New(sk_cnt).c_ALBUM_AL_HYOU_CVR_NM = cr_temp
                                Else
                                    c_order(sk_cnt).c_abmHyosi = ""
                                    c_order_New(sk_cnt).c_ALBUM_AL_HYOU_CVR_NM = ""
                                End If

                                c_order(sk_cnt).c_abmMensitu = Info.cutum_abmMensitu
                                c_order_New(sk_cnt).c_ALBUM_AL_IN_MEN_TXTR_NM = Info.cutum_abmMensitu
                                c_order(sk_cnt).c_abmCase = Info.cutum_abmCase
                                c_order(sk_cnt).c_abmOp_box = Info.cutum_abmOp_box
                                c_order_New(sk_cnt).c_ALBUM_AL_BOX_BOX_NM = Info.cutum_abmOp_box

                                ' If the box name holds the option-box prompt text, no box was
                                ' chosen, and the new array stores "-".
                                If c_order_New(sk_cnt).c_ALBUM_AL_BOX_BOX_NM.Contains("オプションボックスをお選び下さい。") Then
                                    c_order_New(sk_cnt).c_ALBUM_AL_BOX_BOX_NM = "-"
                                End If


                                c_order(sk_cnt).c_abmMinibook = Info.cutum_abmMinibook

                                ' The minibook lookup runs only when a minibook is named.
                                ' Otherwise the minibook name in c_order_New is not assigned for
                                ' this record.
                                If Not Info.cutum_abmMinibook = "" Then

                                    Dim sub_amn_hNMbk As String = ""
                                    sub_amn_hNMbk = c_order(sk_cnt).c_abmHinmei
                                    ' Each lookup value is wrapped in commas so that LIKE '%,v,%'
                                    ' matches one whole entry of a comma-separated column: ",A,"
                                    ' matches ",A,B," but not ",AB,".
                                    sub_amn_hNMbk = "," + sub_amn_hNMbk + ","

                                    Dim sub_AMN_SZ_bk As String = ""
                                    ' The size goes through GetSizeCher before wrapping, so the
                                    ' table is matched against that function's result rather than
                                    ' the raw size.
                                    sub_AMN_SZ_bk = GetSizeCher(c_order(sk_cnt).c_abmSize)
                                    sub_AMN_SZ_bk = "," + sub_AMN_SZ_bk + ","

                                    Dim sub_AMN_PG_bk As String = ""
                                    sub_AMN_PG_bk = c_order(sk_cnt).c_abmPage
                                    sub_AMN_PG_bk = "," + sub_AMN_PG_bk + ","

                                    Dim sub_AMN_RAMIbk As String = ""
                                    sub_AMN_RAMIbk = c_order(sk_cnt).c_abmRami
                                    sub_AMN_RAMIbk = "," + sub_AMN_RAMIbk + ","

                                    Try
                                        If Not sub_amn_hNMbk = "" And Not sub_AMN_SZ_bk = "" And Not sub_AMN_PG_bk = "" Then

                                            Dim Minibook_records() As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIRow

                                            ' DataTable.Select filter: the album name must match.
                                            ' Size, page and laminate each match either their
                                            ' wrapped value or ',0,', which stands for any value
                                            ' in that column. Single quotes are doubled to escape
                                            ' them in the filter literals, and ordering by ID
                                            ' makes the lowest-ID row index 0, which is the
                                            ' fallback below.
                                            Minibook_records = Me.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINI.Select("ALBM_NM LIKE '%" + sub_amn_hNMbk.Replace("'", "''") + "%' AND (ALBM_SZ LIKE '%" + sub_AMN_SZ_bk.Replace("'", "''") + "%' OR ALBM_SZ = ',0,') AND (PG_NM LIKE '%" + sub_AMN_PG_bk.Replace("'", "''") + "%'  OR PG_NM = ',0,') AND (IN_UVMEN_NM LIKE '%" + sub_AMN_RAMIbk.Replace("'", "''") + "%' OR IN_UVMEN_NM = ',0,')", "ID ASC")

                                            If Minibook_records.Length > 0 Then

                                                Dim cmbox_f As Boolean = False
                                                Dim idx As Integer = 0


                                                ' GroupBox4 and MinibookComboBox are single form
                                                ' controls, so when several records name a minibook,
                                                ' the last such record decides what they show.
                                                Me.GroupBox4.Visible = True
                                                Me.MinibookComboBox.Items.Clear()

                                                For idx = 0 To Minibook_records.Length - 1
                                                    Me.MinibookComboBox.Items.Add(Minibook_records(idx).MNBK_NM)
                                                Next

                                                ' The combo was filled from the same rows in the
                                                ' same order, so the index of the row whose
                                                ' OPTION_CD equals the saved code is also the index
                                                ' of its combo entry.
                                                If Not Info.cutum_abmMinibookCode = "" Then

                                                    For idx = 0 To Minibook_records.Length - 1

                                                        Dim sub_minb_opcd As String = ""
                                                        sub_minb_opcd = Minibook_records(idx).OPTION_CD

                                                        If sub_minb_opcd = Info.cutum_abmMinibookCode Then
                                                            'ミニブック
                                                            MinibookComboBox.Text = MinibookComboBox.Items(idx)
                                                            cmbox_f = True
                                                            Exit For
                                                        End If

                                                    Next
                                                End If

                                                ' With no saved code, or a code that matches no row,
                                                ' the first row is shown and the new array's
                                                ' minibook name is set to Mini_Err.
                                                If cmbox_f = False Then
                                                    MinibookComboBox.Text = MinibookComboBox.Items(0)
                                                    c_order_New(sk_cnt).c_ALBUM_AL_MINI_MNBK_NM = "Mini_Err"
                                                End If


                                            Else
                                                ' No matching rows: the minibook group and
                                                ' ComboBox12 are hidden and the list is cleared. The
                                                ' minibook name in c_order_New stays unassigned.
                                                Me.GroupBox4.Visible = False
                                                MinibookComboBox.Items.Clear()
                                                Me.ComboBox12.Visible = False
                                            End If

                                        Else
                                            c_order_New(sk_cnt).c_ALBUM_AL_MINI_MNBK_NM = Info.cutum_abmMinibook
                                        End If

                                    Catch ex As Exception
                                        ' Lookup errors are only listed in lstInfo; they do not
                                        ' stop the rest of the record from loading.
                                        lstInfo.Items.Add(ex.Message)
                                    End Try

                                End If

                                c_order(sk_cnt).c_abmCode = Info.cutum_abmCode
                                c_order(sk_cnt).c_abmHyosiCode = Info.cutum_abmHyosiCode
                                c_order(sk_cnt).c_abmOp_boxCode = Info.cutum_abmOp_boxCode
                                c_order(sk_cnt).c_abmMinibookCode = Info.cutum_abmMinibookCode
                                c_order(sk_cnt).c_daisi = Info.cutum_daisi
                                c_order_New(sk_cnt).c_ALBUM_AL_BASE_COL_BS_COL = Info.cutum_daisi
                                ' CBool parses "True" or "False". Text it cannot convert throws,
                                ' which skips the rest of this record through the empty Catch.
                                c_order(sk_cnt).c_sponj = CBool(Info.cutum_sponj)

                                ' Only the exact text "False" turns the sponge option off; any
                                ' other value puts the sponge-processing label in option slot 0.
                                If Not Info.cutum_sponj = "False" Then
                                    c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = "スポンジ加工"
                                Else
                                    c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = ""
                                End If


                                ' The 3D flag and the sponge and 3D codes go only into c_order;
                                ' c_order_New has no slot for them.
                                c_order(sk_cnt).c_3D = Info.cutum_3D
                                c_order(sk_cnt).c_sponj_code = Info.cutum_sponj_code
                                c_order(sk_cnt).c_3D_code = Info.cutum_3D_code
                                c_order(sk_cnt).c_color = Info.cutum_color

                                cr_temp = ""

                                cr_temp = Info.cutum_color

                                If Not cr_temp Is Nothing Then

                                    If cr_temp.Contains("(") Then
                                        cr_temp = cr_temp.Replace("(", "（")
                                    End If

                                    If cr_temp.Contains(")") Then
                                        cr_temp = cr_temp.Replace(")", "）")
                                    End If

                                    c_order_New(sk_cnt).c_ALBUM_AL_HYOU_COL_CLR_NM = cr_temp
                                Else
                                    c_order_New(sk_cnt).c_ALBUM_AL_HYOU_COL_CLR_NM = ""
                                End If


                                c_order(sk_cnt).c_abmRami_mensitu = Info.cutum_abmRami_mensitu

                                c_order(sk_cnt).c_back_color = Info.cutum_back_color
                                ' This back color is later overwritten in the same c_order_New
                                ' field by the visual leather name, so the new array keeps that
                                ' name.
                                c_order_New(sk_cnt).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = Info.cutum_back_color

                                cr_temp = ""

                                cr_temp = Info.cutum_box_color

                                If Not cr_temp Is Nothing Then

                                    If cr_temp.Contains("(") Then
                                        cr_temp = cr_temp.Replace("(", "（")
                                    End If

                                    If cr_temp.Contains(")") Then
                                        cr_temp = cr_temp.Replace(")", "）")
                                    End If

                                    c_order(sk_cnt).c_box_color = cr_temp
                                    c_order_New(sk_cnt).c_ALBUM_AL_BOX_COL_BOX_OPTION = cr_temp
                                Else
                                    c_order(sk_cnt).c_box_color = ""
                                    c_order_New(sk_cnt).c_ALBUM_AL_BOX_COL_BOX_OPTION = ""
                                End If


                                c_order(sk_cnt).c_metalic = Info.cutum_metalic
                                c_order(sk_cnt).c_metalic_code = Info.cutum_metalic_code

                                ' Metallic is off for "False" or "" (capital F here), while the
                                ' editing, glue and plastic flags below test lowercase "false".
                                If (Not Info.cutum_metalic = "False") And (Not Info.cutum_metalic = "") Then
                                    c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = "メタリックペーパー使用"
                                Else
                                    c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = ""
                                End If

                                cr_temp = ""

                                cr_temp = Info.cutum_minbook_color

                                If Not cr_temp Is Nothing Then

                                    If cr_temp.Contains("(") Then
                                        cr_temp = cr_temp.Replace("(", "（")
                                    End If

                                    If cr_temp.Contains(")") Then
                                        cr_temp = cr_temp.Replace(")", "）")
                                    End If

                                    c_order(sk_cnt).c_minbook_color = cr_temp
                                    c_order_New(sk_cnt).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = cr_temp
                                Else
                                    c_order(sk_cnt).c_minbook_color = ""
                                    c_order_New(sk_cnt).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = ""
                                End If

                                c_order(sk_cnt).c_Hensyu = Info.cutum_Hensyu
                                c_order(sk_cnt).c_Hensyu_code = Info.cutum_Hensyu_code

                                ' Slots 0 to 4, 5, 6 and 8 to 10 are filled on this path; option
                                ' slot 7 is never assigned here.
                                If (Not Info.cutum_Hensyu = "false") And (Not Info.cutum_Hensyu = "") Then
                                    c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = "レイアウト編集を依頼する"
                                Else
                                    c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = ""
                                End If


                                c_order(sk_cnt).c_minbook_quantity = Info.cutum_minbook_quantity
                                c_order(sk_cnt).c_minbook_quantity_ov2 = Info.cutum_minbook_quantity_ov2
                                c_order(sk_cnt).c_minbook_quantity_ov2_code = Info.cutum_minbook_quantity_ov2_code
                                c_order(sk_cnt).c_nori = Info.cutum_nori

                                If (Not Info.cutum_nori = "false") And (Not Info.cutum_nori = "") Then
                                    c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = "裏面のり"
                                Else
                                    c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = ""
                                End If

                                c_order(sk_cnt).c_metal_name = Info.cutum_metal_name
                                c_order(sk_cnt).c_metal_code = Info.cutum_metal_code


                                ' Any non-empty value, "false" included, turns on the extra-thick
                                ' option; calen1 and calen2 below are tested the same way.
                                c_order(sk_cnt).c_tyoatu = Info.cutum_tyoatu

                                'renew 18/04/18
                                If Not Info.cutum_tyoatu = "" Then
                                    c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = "超厚仕様"
                                Else
                                    c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = ""
                                End If

                                c_order(sk_cnt).c_calen1 = Info.cutum_calen1

                                If Not Info.cutum_calen1 = "" Then
                                    c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = "カレンダー（A4リング）"
                                Else
                                    c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = ""
                                End If


                                c_order(sk_cnt).c_calen2 = Info.cutum_calen2

                                ' Tests the value just copied into c_order, which is the same as
                                ' testing Info.cutum_calen2.
                                If Not c_order(sk_cnt).c_calen2 = "" Then
                                    c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = "カレンダー（パノラマミニ）"
                                Else
                                    c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = ""
                                End If

                                cr_temp = ""

                                cr_temp = Info.cutum_gplate_Lezaer_name

                                If Not cr_temp Is Nothing Then

                                    If cr_temp.Contains("(") Then
                                        cr_temp = cr_temp.Replace("(", "（")
                                    End If

                                    If cr_temp.Contains(")") Then
                                        cr_temp = cr_temp.Replace(")", "）")
                                    End If

                                    c_order(sk_cnt).c_plate_Lezaer_name = cr_temp
                                    c_order_New(sk_cnt).c_ALBUM_AL_HYOU_TEMP_TMP_NM = cr_temp
                                Else
                                    c_order(sk_cnt).c_plate_Lezaer_name = ""
                                    c_order_New(sk_cnt).c_ALBUM_AL_HYOU_TEMP_TMP_NM = ""
                                End If

                                ' The plate, visual and stamp leather values are kept in c_order.
                                ' Of these, c_order_New receives only the plate name (template
                                ' slot) and the visual name.
                                c_order(sk_cnt).c_plate_Lezaer = Info.cutum_gplate_Lezaer
                                c_order(sk_cnt).c_visual_Lezaer_name = Info.cutum_gvisual_Lezaer_name
                                c_order(sk_cnt).c_visual_Lezaer = Info.cutum_gvisual_Lezaer
                                ' Runs after the back color was stored in this field, so the
                                ' visual leather name is the value c_order_New keeps.
                                c_order_New(sk_cnt).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = Info.cutum_gvisual_Lezaer_name

                                c_order(sk_cnt).c_stamp_Lezaer = Info.cutum_gstamp_Lezaer

                                c_order(sk_cnt).c_syusei_code = Info.cutum_syusei_code

                                c_order(sk_cnt).c_plastic = Info.cutum_Plastic
                                If (Not Info.cutum_Plastic = "false") And (Not Info.cutum_Plastic = "") Then
                                    c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = "プラスチック土台仕様"
                                Else
                                    c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = ""
                                End If

                                c_order(sk_cnt).c_ebook1 = Info.cutum_EBook1

                                ' The e-book values are copied as their own text into option slots
                                ' 9 and 10 rather than mapped to a fixed label.
                                If Not Info.cutum_EBook1 = "" Then
                                    c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = Info.cutum_EBook1
                                Else
                                    c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = ""
                                End If


                                c_order(sk_cnt).c_ebook2 = Info.cutum_EBook2

                                If Not Info.cutum_EBook2 = "" Then
                                    c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = Info.cutum_EBook2
                                Else
                                    c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = ""
                                End If

                                ' Reached only when every step of the record succeeded. The empty
                                ' Catch below drops a failing record without a message, and the
                                ' loop goes on with the next one.
                                sk_cnt += 1
                            Catch ex As Exception

                            End Try

                        Next

                        ' Runs only when no record was missing its custom name.
                        If ReadXML_Err_FATAL = False Then

                            Dim szbk As String = ""

                            szbk = ComboBox13.Items(sk_cnt - 1).ToString

                            ' Selects the entry at index sk_cnt - 1, the last record counted as
                            ' loaded.
                            ComboBox13.SelectedIndex = sk_cnt - 1

                            ' add_custumcnt counts only the records that reached the end of their
                            ' Try.
                            add_custumcnt = sk_cnt

                            If add_custumcnt > 0 Then
                                お客様専用商品名で表示ToolStripMenuItem.Enabled = True
                            Else
                                お客様専用商品名で表示ToolStripMenuItem.Enabled = False
                                velnovik商品名で表示ToolStripMenuItem.Checked = True
                            End If
                        End If

                    End If

                    ' The editor is reopened after a successful read, including when the file held
                    ' no records.
                    If ReadXML_Err_FATAL = False Then
                        Try


                            ' The reload flag is set before the fresh editor is created and shown.
                            ReLoadXML = True
                            ' The current editor is closed and disposed, ignoring any error from
                            ' disposal, and then replaced by a new frmCustomSet.
                            frmCustomSetEdit.Close()
                            Try
                                frmCustomSetEdit.Dispose()
                            Catch ex As Exception

                            End Try

                            frmCustomSetEdit = New frmCustomSet
                            ' ShowDialog blocks until the new editor closes; it is then disposed,
                            ' and any error in this block is ignored.
                            frmCustomSetEdit.ShowDialog(Me)

                            frmCustomSetEdit.Dispose()

                        Catch ex As Exception

                        End Try

                    End If


                Catch ex As Exception

                    ' Reached when deserialization or any later unguarded step throws. The stream
                    ' is closed here too, and the fatal flag routes to the delete-and-fallback
                    ' branch below.
                    fs.Close()
                    fs.Dispose()
                    ReadXML_Err_FATAL = True

                End Try

            Else
                Try
                    'Ver5で作成されたXML
                    '2017 6 16 ver5の設定には使用出来ないエラー処理を追加

                    NewCustum_Use = True
                    ' The newer format is deserialized as an array of CustumClass_New, whose
                    ' fields mostly match c_order_New one to one.
                    Dim xmlSer As New XmlSerializer(GetType(CustumClass_New()))

                    Dim fs As New System.IO.FileStream(custumfile, IO.FileMode.Open)

                    ' Errors here go to the outer Catch at the end of this branch, which only sets
                    ' the fatal flag.
                    Dim ObjectData() As CustumClass_New = DirectCast(xmlSer.Deserialize(XmlReader.Create(fs)), CustumClass_New())

                    fs.Close()
                    fs.Dispose()
                    Dim sk_cnt As Integer = 0

                    Dim Info As CustumClass_New

                    For Each Info In ObjectData
                        'Apr.26. 2015
                        sk_cnt += 1

                    Next Info

                    If sk_cnt > 0 Then
                        ' Only c_order_New is resized on this path; c_order keeps whatever it held
                        ' before.
                        ReDim c_order_New(sk_cnt - 1)

                        sk_cnt = 0

                        For Each Info In ObjectData


                            c_order_New(sk_cnt).c_abmName = Info.cutum_abmName
                            ' A missing name is not fatal in this format. An empty entry keeps
                            ' ComboBox13 aligned with the array, the name becomes errName, and
                            ' XML_Error blocks the backup copy and sets hensyu.
                            If Not c_order_New(sk_cnt).c_abmName = "" Then

                                ComboBox13.Items.Add(c_order_New(sk_cnt).c_abmName)
                            Else
                                ComboBox13.Items.Add("")
                                MessageBox.Show("カスタムアルバム名が記入されていません。再度設定をお願いします。")

                                c_order_New(sk_cnt).c_abmName = "errName"
                                XML_Error = True
                            End If

                            c_order_New(sk_cnt).c_ALBUM_AL_ALBUM_ALBM_NM = Info.cutum_ALBUM_AL_ALBUM_ALBM_NM
                            c_order_New(sk_cnt).c_ALBUM_AL_SIZE_SZ_NM = Info.cutum_ALBUM_AL_SIZE_SZ_NM
                            c_order_New(sk_cnt).c_ALBUM_AL_PAGE_PG_NM = Info.cutum_ALBUM_AL_PAGE_PG_NM
                            c_order_New(sk_cnt).c_ALBUM_AL_IN_UVMEN_LMNT_NM = Info.cutum_ALBUM_AL_IN_UVMEN_LMNT_NM
                            c_order_New(sk_cnt).c_ALBUM_AL_HYOU_CVR_NM = Info.cutum_ALBUM_AL_HYOU_CVR_NM
                            c_order_New(sk_cnt).c_ALBUM_AL_IN_MEN_TXTR_NM = Info.cutum_ALBUM_AL_IN_MEN_TXTR_NM
                            c_order_New(sk_cnt).c_ALBUM_AL_MINI_MNBK_NM = Info.cutum_ALBUM_AL_MINI_MNBK_NM

                            ' In VB a Nothing string compares equal to "", so these checks turn a
                            ' missing element into "" and copy any other value unchanged. The
                            ' option and style fields below follow the same pattern.
                            If Not Info.cutum_ALBUM_AL_MINI_QUANTITY = "" Then
                                c_order_New(sk_cnt).c_ALBUM_AL_MINI_MNBK_QUANTITY = Info.cutum_ALBUM_AL_MINI_QUANTITY
                            Else
                                c_order_New(sk_cnt).c_ALBUM_AL_MINI_MNBK_QUANTITY = ""
                            End If

                            c_order_New(sk_cnt).c_ALBUM_AL_BASE_COL_BS_COL = Info.cutum_ALBUM_AL_BASE_COL_BS_COL


                            If Not Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = "" Then
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_0
                            Else
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_0 = ""
                            End If


                            If Not Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = "" Then
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_1
                            Else
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_1 = ""
                            End If


                            c_order_New(sk_cnt).c_ALBUM_AL_HYOU_COL_CLR_NM = Info.cutum_ALBUM_AL_HYOU_COL_CLR_NM
                            ' A template of なし leaves the field unassigned, so it keeps its ReDim
                            ' default.
                            If Not Info.cutum_ALBUM_AL_HYOU_TEMP_TMP_NM = "なし" Then
                                c_order_New(sk_cnt).c_ALBUM_AL_HYOU_TEMP_TMP_NM = Info.cutum_ALBUM_AL_HYOU_TEMP_TMP_NM
                            End If


                            ' Back color, box name, box color and minibook color are copied
                            ' straight across, with no empty-value check.
                            c_order_New(sk_cnt).c_ALBUM_AL_HYOU_SECOL_BK_CLR_NM = Info.cutum_ALBUM_AL_HYOU_SECOL_BK_CLR_NM
                            c_order_New(sk_cnt).c_ALBUM_AL_BOX_BOX_NM = Info.cutum_ALBUM_AL_BOX_BOX_NM
                            c_order_New(sk_cnt).c_ALBUM_AL_BOX_COL_BOX_OPTION = Info.cutum_ALBUM_AL_BOX_COL_BOX_OPTION

                            If Not Info.cutum_ALBUM_AL_BOX_QUANTITY = "" Then
                                c_order_New(sk_cnt).c_ALBUM_AL_BOX_BOX_QUANTITY = Info.cutum_ALBUM_AL_BOX_QUANTITY
                            Else
                                c_order_New(sk_cnt).c_ALBUM_AL_BOX_BOX_QUANTITY = ""
                            End If


                            If Not Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = "" Then
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_2
                            Else
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_2 = ""
                            End If

                            c_order_New(sk_cnt).c_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = Info.cutum_ALBUM_AL_MINI_COL_MNBK_OPTIN_NM

                            If Not Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = "" Then
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_3
                            Else
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_3 = ""
                            End If

                            If Not Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = "" Then
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_4
                            Else
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_4 = ""
                            End If

                            If Not Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = "" Then
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_5
                            Else
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_5 = ""
                            End If
                            If Not Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = "" Then
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_6
                            Else
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_6 = ""
                            End If

                            If Not Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = "" Then
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_7
                            Else
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_7 = ""
                            End If

                            If Not Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = "" Then
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_8
                            Else
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_8 = ""
                            End If
                            If Not Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = "" Then
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_9
                            Else
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_9 = ""
                            End If

                            If Not Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = "" Then
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_10
                            Else
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_10 = ""
                            End If
                            If Not Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = "" Then
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = Info.cutum_ALBUM_AL_OPT_ALBM_OPTION_NM_11
                            Else
                                c_order_New(sk_cnt).c_ALBUM_AL_OPT_ALBM_OPTION_NM_11 = ""
                            End If

                            If Not Info.cutum_ALBUM_AL_BB_STYLE_STYLE_NM = "" Then
                                c_order_New(sk_cnt).c_ALBUM_AL_BB_STYLE_STYLE_NM = Info.cutum_ALBUM_AL_BB_STYLE_STYLE_NM
                            Else
                                c_order_New(sk_cnt).c_ALBUM_AL_BB_STYLE_STYLE_NM = ""
                            End If

                            sk_cnt += 1
                        Next

                        ' Shows the first entry, whereas the older-format path selects the last
                        ' one.
                        ComboBox13.Text = ComboBox13.Items(0)


                        ' Every record in this format is counted, including those stored with the
                        ' errName placeholder.
                        add_custumcnt = sk_cnt
                        ' The stream was already closed right after deserialization; this closes
                        ' it a second time.
                        fs.Close()

                        If add_custumcnt > 0 Then
                            お客様専用商品名で表示ToolStripMenuItem.Enabled = True
                        Else
                            お客様専用商品名で表示ToolStripMenuItem.Enabled = False
                            velnovik商品名で表示ToolStripMenuItem.Checked = True
                        End If
                    End If


                    ' The backup is refreshed, overwriting any existing copy, only when every
                    ' record had a name. A failed copy is ignored. When any name was missing,
                    ' hensyu is set instead.
                    If XML_Error = False Then
                        Try
                            System.IO.File.Copy(custum_xml, custum_xml_backup, True)

                        Catch ex As Exception

                        End Try
                    Else
                        hensyu = True
                    End If

                    Try
                        frmCustomSetEdit.Close()
                        ReLoadXML = True
                        ' The closed editor is not disposed here: this runs from its own Button5, and
                        ' disposing the running dialog makes the new editor's menu fail to open.

                        frmCustomSetEdit = New frmCustomSet
                        ' Opens the new editor modally; it is disposed once the user closes it.
                        ' Errors while reopening are ignored and do not mark the read fatal.
                        frmCustomSetEdit.ShowDialog(Me)

                        frmCustomSetEdit.Dispose()

                    Catch ex As Exception

                    End Try

                Catch ex As Exception
                    ' Any failure while deserializing or copying the newer format marks the read
                    ' fatal.
                    ReadXML_Err_FATAL = True
                End Try
            End If


            ' Fatal handling: the user is told, the settings file is deleted so the next call
            ' takes the no-file branch, and both arrays are emptied before the fallback loader
            ' runs.
            If ReadXML_Err_FATAL = True Then
                MessageBox.Show("カスタムセット名に問題が有るため読み込み出来ません。" & vbCrLf & _
                                "管理者までご連絡をお願い致します。")

                If IO.File.Exists(custumfile) Then
                    Try
                        ' A failed delete is ignored, so the same file can be read again on the
                        ' next call.
                        IO.File.Delete(custumfile)
                    Catch ex As Exception

                    End Try

                End If

                ' ReDim to -1 gives zero-length arrays, not Nothing, so code reading Length sees
                ' 0.
                ReDim c_order(-1)
                ReDim c_order_New(-1)

                ' While the editor form is still visible the fatal flag is cleared here, so
                ' callers that read ReadXML_Err_FATAL after this returns see False in that case.
                If frmCustomSetEdit.Visible = True Then
                    If ReadXML_Err_FATAL = True Then
                        ReadXML_Err_FATAL = False
                    End If
                End If

                ReadCustumSet = False
                add_custumcnt = 0
                ' Count and ReadCustumSet are cleared before the fallback loader runs, and the
                ' menu state set after it returns is what remains.
                resd_custumsetting_New()
                お客様専用商品名で表示ToolStripMenuItem.Enabled = False
                velnovik商品名で表示ToolStripMenuItem.Checked = True

            End If

        Else
            ' With no file, the count is 0 and the customer-name view is disabled. The
            ' velnovik item is left unchecked here, while the fatal path checks it.
            add_custumcnt = 0
            お客様専用商品名で表示ToolStripMenuItem.Enabled = False
            velnovik商品名で表示ToolStripMenuItem.Checked = False

            ' ReadCustumSet is cleared, as on the fatal path.
            ReadCustumSet = False

        End If

    End Sub


End Class
