' Runs when the main form closes: it refuses to close while SendWork is set, offers to send any
' ZIP files left in zipsavePath, and then saves state to disk. Unless ErrQuit is set, it copies
' global settings and the current control selections into an appClass_New object and serializes it
' as XML to SetXMLFile. It then rewrites the studio list file, rewrites the studio authorization
' list and passes it to EncryptFile, empties the file at CustumSPpath, and posts a quit message
' through Post_data. Most file steps swallow their exceptions so closing continues; exceptions
' from the XML write and from emptying CustumSPpath are not caught here and leave the handler.
Imports DALNOLOR.Global_Module

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        '処理中の場合
        If SendWork Then
            ' Cancelling keeps the form open, and the early exit skips every save and the quit
            ' message, so nothing is written while a send is still running.
            e.Cancel = True
            Exit Sub
        End If
        ' Clearing first means the list holds only the ZIP files found by this scan.
        lstPN2_5.Items.Clear()
        Try
            ' Only the top folder is searched. A missing or invalid zipsavePath makes GetFiles
            ' throw; the outer Catch swallows it, so the prompt is skipped and closing goes on.
            Dim sname As String() = IO.Directory.GetFiles(zipsavePath,
                                                          "*.zip",
                                                          IO.SearchOption.TopDirectoryOnly)

            lstPN2_5.Items.AddRange(sname)
            Try
                If lstPN2_5.Items.Count <> 0 Then
                    ' Button2 (No) is the default, so pressing Enter does not start a send.
                    Dim ans As DialogResult = MessageBox.Show("ZIP保存したファイルが残っています。" &
                vbCrLf &
                "今すぐ送信しますか？",
                    "注意",
                    MessageBoxButtons.YesNo,
                    MessageBoxIcon.Question,
                    MessageBoxDefaultButton.Button2)
                    ' Answering No does nothing, and closing continues with the files left in
                    ' place.
                    If ans = DialogResult.No Then
                    ElseIf ans = DialogResult.Yes Then
                        Dim wForm As New Form7
                        ' ShowDialog is modal, so the rest of the close (saving and the quit
                        ' message) waits until Form7 is closed.
                        wForm.ShowDialog()
                    End If
                End If
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try

        '2013.11.12 高速回線やめ
        '強制シャットダウン時のデータ保存
        '2013.9.4
        If Not ErrQuit Then
            ' This save block runs only when ErrQuit is false. Each field below is filled from a
            ' global or a control, with an explicit empty or default value otherwise, so the XML
            ' always carries every field.
            Dim asd As New appClass_New

            ' In VB a Nothing string compares equal to "", so a global that was never set takes
            ' the Else branch and is stored as "" instead of failing on Trim.
            If gStName <> "" Then
                asd.StName = gStName.Trim
            Else
                asd.StName = ""
            End If

            If gStCode <> "" Then
                asd.StCode = gStCode.Trim
            Else
                asd.StCode = ""
            End If

            If gemailAdress <> "" Then
                asd.emailAdress = gemailAdress.Trim
            Else
                asd.emailAdress = ""
            End If


            If gMacAdress <> "" Then
                asd.MacAdress = gMacAdress.Trim
            Else
                asd.MacAdress = ""
            End If

            If gpassword <> "" Then
                asd.password = gpassword.Trim
            Else
                asd.password = ""
            End If

            ' A zero bag number is saved as "1"; any other value is saved as its text, e.g. 3
            ' gives "3".
            If gFukuroNo <> 0 Then
                asd.FukuroNo = gFukuroNo.ToString
            Else
                asd.FukuroNo = "1"
            End If

            If gFukuroNo <> 0 Then
                asd.FukuroNo = gFukuroNo.ToString
            Else
                asd.FukuroNo = "1"
            End If


            ' Only the exact spellings "nomal" and "custam" are kept; any other value, including
            ' "", is saved as "nomal".
            If gOperationMode = "nomal" Then
                asd.OperationMode = "nomal"
            ElseIf gOperationMode = "custam" Then
                asd.OperationMode = "custam"
            Else
                asd.OperationMode = "nomal"
            End If


            ' Album selections come straight from the combo and text boxes and are trimmed, so "
            ' A4 " is stored as "A4".
            If ComboBox6.Text <> "" Then
                asd.ALBUM_AL_ALBUM_ALBM_NM = ComboBox6.Text.Trim
            Else
                asd.ALBUM_AL_ALBUM_ALBM_NM = ""
            End If

            If DATA_ALBUM_AL_ALBUM_CODE.Text <> "" Then
                asd.ALBUM_AL_ALBUM_CODE_ALBM_CD = DATA_ALBUM_AL_ALBUM_CODE.Text.Trim
            Else
                asd.ALBUM_AL_ALBUM_CODE_ALBM_CD = ""
            End If

            If DATA_ALBUM_AL_ALBUM_CODE_2.Text <> "" Then
                asd.ALBUM_AL_ALBUM_CODE_RPRNT_CD = DATA_ALBUM_AL_ALBUM_CODE_2.Text.Trim
            Else
                asd.ALBUM_AL_ALBUM_CODE_RPRNT_CD = ""
            End If

            If ComboBox7.Text <> "" Then
                asd.ALBUM_AL_SIZE_SZ_NM = ComboBox7.Text.Trim
            Else
                asd.ALBUM_AL_SIZE_SZ_NM = ""
            End If

            If ComboBox8.Text <> "" Then
                asd.ALBUM_AL_PAGE_PG_NM = ComboBox8.Text.Trim
            Else
                asd.ALBUM_AL_PAGE_PG_NM = ""
            End If

            If ComboBox9.Text <> "" Then
                asd.ALBUM_AL_IN_UVMEN_LMNT_NM = ComboBox9.Text.Trim
            Else
                asd.ALBUM_AL_IN_UVMEN_LMNT_NM = ""
            End If

            If txt_ALBUM_AL_IN_UVMEN_CODE.Text <> "" Then
                asd.ALBUM_AL_IN_UVMEN_OPTION_CD = txt_ALBUM_AL_IN_UVMEN_CODE.Text.Trim
            Else
                asd.ALBUM_AL_IN_UVMEN_OPTION_CD = ""
            End If

            If mensituComboBox.Text <> "" Then
                asd.ALBUM_AL_IN_MEN_TXTR_NM = mensituComboBox.Text.Trim
            Else
                asd.ALBUM_AL_IN_MEN_TXTR_NM = ""
            End If

            If txt_ALBUM_AL_IN_MEN_CODE.Text <> "" Then
                asd.ALBUM_AL_IN_MEN_OPTION_CD = txt_ALBUM_AL_IN_MEN_CODE.Text.Trim
            Else
                asd.ALBUM_AL_IN_MEN_OPTION_CD = ""
            End If

            If Hyoushi_nameComboBox.Text <> "" Then
                asd.ALBUM_AL_HYOU_CVR_NM = Hyoushi_nameComboBox.Text.Trim
            Else
                asd.ALBUM_AL_HYOU_CVR_NM = ""
            End If

            If txt_DATA_ALBUM_AL_HYOU.Text <> "" Then
                asd.ALBUM_AL_HYOU_OPTION_CD = txt_DATA_ALBUM_AL_HYOU.Text.Trim
            Else
                asd.ALBUM_AL_HYOU_OPTION_CD = ""
            End If

            If txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Text <> "" Then
                asd.ALBUM_AL_HYOU_AUTO_ADD_OPTN_NM = txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Text.Trim
            Else
                asd.ALBUM_AL_HYOU_AUTO_ADD_OPTN_NM = ""
            End If

            If txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.Text <> "" Then
                asd.ALBUM_AL_HYOU_AUTO_ADD_OPTION_CD = txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.Text.Trim
            Else
                asd.ALBUM_AL_HYOU_AUTO_ADD_OPTION_CD = ""
            End If

            If Box_nameComboBox.Text <> "" Then
                asd.ALBUM_AL_BOX_BOX_NM = Box_nameComboBox.Text.Trim
            Else
                asd.ALBUM_AL_BOX_BOX_NM = ""
            End If

            If txt_DATA_ALBUM_AL_BOX.Text <> "" Then
                asd.ALBUM_AL_BOX_BOX_CD = txt_DATA_ALBUM_AL_BOX.Text.Trim
            Else
                asd.ALBUM_AL_BOX_BOX_CD = ""
            End If

            If ComboBox11.Text <> "" Then
                asd.ALBUM_AL_BOX_COL_BOX_OPTION = ComboBox11.Text.Trim
            Else
                asd.ALBUM_AL_BOX_COL_BOX_OPTION = ""
            End If

            ' An empty box quantity and "0" are both saved as "0". Any other text is saved as
            ' typed, without trimming.
            If cmbBoxQuantity.Text <> "" And cmbBoxQuantity.Text <> "0" Then
                asd.ALBUM_AL_BOX_QUANTITY = cmbBoxQuantity.Text
            Else
                asd.ALBUM_AL_BOX_QUANTITY = "0"
            End If

            If txt_DATA_ALBUM_AL_BOX_COL.Text <> "" Then
                asd.ALBUM_AL_BOX_COL_OPTION_CD = txt_DATA_ALBUM_AL_BOX_COL.Text.Trim
            Else
                asd.ALBUM_AL_BOX_COL_OPTION_CD = ""
            End If

            If MinibookComboBox.Text <> "" Then
                asd.ALBUM_AL_MINI_MNBK_NM = MinibookComboBox.Text.Trim
            Else
                asd.ALBUM_AL_MINI_MNBK_NM = ""
            End If

            ' Same rule as the box quantity: "" or "0" becomes "0", and anything else is kept as
            ' typed.
            If cmbMiniQuantity_1.Text <> "" And cmbMiniQuantity_1.Text <> "0" Then
                asd.ALBUM_AL_MINI_QUANTITY = cmbMiniQuantity_1.Text
            Else
                asd.ALBUM_AL_MINI_QUANTITY = "0"
            End If

            If txt_DATA_ALBUM_AL_MINI.Text <> "" Then
                asd.ALBUM_AL_MINI_OPTION_CD = txt_DATA_ALBUM_AL_MINI.Text.Trim
            Else
                asd.ALBUM_AL_MINI_OPTION_CD = ""
            End If

            If txt_DATA_ALBUM_AL_MINI2.Text <> "" Then
                asd.ALBUM_AL_MINI_RPRNT_CD = txt_DATA_ALBUM_AL_MINI2.Text.Trim
            Else
                asd.ALBUM_AL_MINI_RPRNT_CD = ""
            End If

            If ComboBox12.Text <> "" Then
                asd.ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = ComboBox12.Text.Trim
            Else
                asd.ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = ""
            End If

            If txt_DATA_ALBUM_AL_MINI_COL_CODE.Text <> "" Then
                asd.ALBUM_AL_MINI_COL_OPTION_CD = txt_DATA_ALBUM_AL_MINI_COL_CODE.Text.Trim
            Else
                asd.ALBUM_AL_MINI_COL_OPTION_CD = ""
            End If

            If ComboBox15.Text <> "" Then
                asd.ALBUM_AL_HYOU_COL_CLR_NM = ComboBox15.Text.Trim
            Else
                asd.ALBUM_AL_HYOU_COL_CLR_NM = ""
            End If

            If txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text <> "" Then
                asd.ALBUM_AL_HYOU_COL_OPTION_CD = txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text.Trim
            Else
                asd.ALBUM_AL_HYOU_COL_OPTION_CD = ""
            End If

            If ComboBox1.Text <> "" Then
                asd.ALBUM_AL_HYOU_TEMP_TMP_NM = ComboBox1.Text.Trim
            Else
                asd.ALBUM_AL_HYOU_TEMP_TMP_NM = ""
            End If

            If txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Text <> "" Then
                asd.ALBUM_AL_HYOU_TEMP_OPTION_CD = txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Text.Trim
            Else
                asd.ALBUM_AL_HYOU_TEMP_OPTION_CD = ""
            End If

            If ComboBox10.Text <> "" Then
                asd.ALBUM_AL_HYOU_SECOL_BK_CLR_NM = ComboBox10.Text.Trim
            Else
                asd.ALBUM_AL_HYOU_SECOL_BK_CLR_NM = ""
            End If

            If txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Text <> "" Then
                asd.ALBUM_AL_HYOU_SECOL_OPTION_CD = txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Text.Trim
            Else
                asd.ALBUM_AL_HYOU_SECOL_OPTION_CD = ""
            End If

            If ComboBox2.Text <> "" Then
                asd.ALBUM_AL_BASE_COL_BS_COL = ComboBox2.Text.Trim
            Else
                asd.ALBUM_AL_BASE_COL_BS_COL = ""
            End If

            If txt_ALBUM_AL_BASE_COL_CODE.Text <> "" Then
                asd.ALBUM_AL_BASE_COL_OPTION_CD = txt_ALBUM_AL_BASE_COL_CODE.Text.Trim
            Else
                asd.ALBUM_AL_BASE_COL_OPTION_CD = ""
            End If

            ' optCheck and optCodeTxt must each hold at least 12 controls (indexes 0 to 11). This
            ' loop has no Try, so a shorter array throws out of the handler.
            Dim i As Integer = 0
            For i = 0 To 11
                ' An option is saved only when its checkbox is both visible and checked. Any other
                ' option leaves the matching NM/CD pair at the value appClass_New gives it on
                ' creation.
                If optCheck(i).Visible And optCheck(i).Checked Then
                    Select Case i
                        Case 0
                            asd.ALBUM_AL_OPT_ALBM_OPTION_NM_0 = optCheck(i).Text.Trim
                            asd.ALBUM_AL_OPT_ALBM_OPTION_CD_0 = optCodeTxt(i).Text.Trim
                        Case 1
                            asd.ALBUM_AL_OPT_ALBM_OPTION_NM_1 = optCheck(i).Text.Trim
                            asd.ALBUM_AL_OPT_ALBM_OPTION_CD_1 = optCodeTxt(i).Text.Trim
                        Case 2
                            asd.ALBUM_AL_OPT_ALBM_OPTION_NM_2 = optCheck(i).Text.Trim
                            asd.ALBUM_AL_OPT_ALBM_OPTION_CD_2 = optCodeTxt(i).Text.Trim
                        Case 3
                            asd.ALBUM_AL_OPT_ALBM_OPTION_NM_3 = optCheck(i).Text.Trim
                            asd.ALBUM_AL_OPT_ALBM_OPTION_CD_3 = optCodeTxt(i).Text.Trim
                        Case 4
                            asd.ALBUM_AL_OPT_ALBM_OPTION_NM_4 = optCheck(i).Text.Trim
                            asd.ALBUM_AL_OPT_ALBM_OPTION_CD_4 = optCodeTxt(i).Text.Trim
                        Case 5
                            asd.ALBUM_AL_OPT_ALBM_OPTION_NM_5 = optCheck(i).Text.Trim
                            asd.ALBUM_AL_OPT_ALBM_OPTION_CD_5 = optCodeTxt(i).Text.Trim
                        Case 6
                            asd.ALBUM_AL_OPT_ALBM_OPTION_NM_6 = optCheck(i).Text.Trim
                            asd.ALBUM_AL_OPT_ALBM_OPTION_CD_6 = optCodeTxt(i).Text.Trim
                        Case 7
                            asd.ALBUM_AL_OPT_ALBM_OPTION_NM_7 = optCheck(i).Text.Trim
                            asd.ALBUM_AL_OPT_ALBM_OPTION_CD_7 = optCodeTxt(i).Text.Trim
                        Case 8
                            asd.ALBUM_AL_OPT_ALBM_OPTION_NM_8 = optCheck(i).Text.Trim
                            asd.ALBUM_AL_OPT_ALBM_OPTION_CD_8 = optCodeTxt(i).Text.Trim
                        Case 9
                            asd.ALBUM_AL_OPT_ALBM_OPTION_NM_9 = optCheck(i).Text.Trim
                            asd.ALBUM_AL_OPT_ALBM_OPTION_CD_9 = optCodeTxt(i).Text.Trim
                        Case 10
                            asd.ALBUM_AL_OPT_ALBM_OPTION_NM_10 = optCheck(i).Text.Trim
                            asd.ALBUM_AL_OPT_ALBM_OPTION_CD_10 = optCodeTxt(i).Text.Trim
                        Case 11
                            asd.ALBUM_AL_OPT_ALBM_OPTION_NM_11 = optCheck(i).Text.Trim
                            asd.ALBUM_AL_OPT_ALBM_OPTION_CD_11 = optCodeTxt(i).Text.Trim
                    End Select
                End If
            Next

            ' The style name is saved only while its combo is visible. A hidden combo stores ""
            ' even if it still shows text.
            If cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True Then
                asd.ALBUM_AL_BB_STYLE_STYLE_NM = cmb_DATA_ALBUM_AL_BB_STYLE.Text.Trim
            Else
                asd.ALBUM_AL_BB_STYLE_STYLE_NM = ""
            End If

            ' The ZIP folder path is stored untrimmed, exactly as it is held in zipsavePath.
            If zipsavePath <> "" Then
                asd.zipSpath = zipsavePath
            Else
                asd.zipSpath = ""
            End If


            If PRINT_CheckBox18.Checked Then
                asd.c_showThumb = True
            Else
                asd.c_showThumb = False
            End If

            ' The thumbnail and list-initialization flags are saved as Booleans taken directly
            ' from the checkbox state and the initializeList global.
            If initializeList = True Then
                asd.c_initializeList = True
            Else
                asd.c_initializeList = False
            End If

            If tar_App <> "" Then
                asd.c_tar_App = tar_App
            Else
                asd.c_tar_App = ""
            End If


            ' Unlike the album fields, the print, resize and school selections below are stored
            ' untrimmed.
            If cmbPrntCategry.Text <> "" Then
                asd.c_p_category = cmbPrntCategry.Text
            Else
                asd.c_p_category = ""
            End If

            If cmbPrntSize.Text <> "" Then
                asd.c_p_size = cmbPrntSize.Text
            Else
                asd.c_p_size = ""
            End If

            If cmbPrntSerface.Text <> "" Then
                asd.c_p_surface = cmbPrntSerface.Text
            Else
                asd.c_p_surface = ""
            End If

            If cmbPrntRami.Text <> "" Then
                asd.c_p_laminate = cmbPrntRami.Text
            Else
                asd.c_p_laminate = ""
            End If

            If cmbPrntQuantity.Text <> "" Then
                asd.c_p_quautity = cmbPrntQuantity.Text
            Else
                asd.c_p_quautity = ""
            End If


            If cmbRszCategory.Text <> "" Then
                asd.c_r_photoCategoly = cmbRszCategory.Text
            Else
                asd.c_r_photoCategoly = ""
            End If

            If cmbRszSize.Text <> "" Then
                asd.c_r_photoHinmei = cmbRszSize.Text
            Else
                asd.c_r_photoHinmei = ""
            End If

            If cmbRszOption.Text <> "" Then
                asd.c_r_photoMenu1 = cmbRszOption.Text
            Else
                asd.c_r_photoMenu1 = ""
            End If

            If cmbRszOption2.Text <> "" Then
                asd.c_r_photoMenu2 = cmbRszOption2.Text
            Else
                asd.c_r_photoMenu2 = ""
            End If

            If cmbRszSurface.Text <> "" Then
                asd.c_r_photoMensitu = cmbRszSurface.Text
            Else
                asd.c_r_photoMensitu = ""
            End If


            If cmbSchool_ctgry.Text <> "" Then
                asd.c_sch_category = cmbSchool_ctgry.Text
            Else
                asd.c_sch_category = ""
            End If

            If cmbSchool_Size.Text <> "" Then
                asd.c_sch_size = cmbSchool_Size.Text
            Else
                asd.c_sch_size = ""
            End If

            If cmbSchool_srfc.Text <> "" Then
                asd.c_sch_surface = cmbSchool_srfc.Text
            Else
                asd.c_sch_surface = ""
            End If

            If cmbSchool_Option.Text <> "" Then
                asd.c_sch_laminate = cmbSchool_Option.Text
            Else
                asd.c_sch_laminate = ""
            End If

            ' An empty school quantity defaults to "1", while the box and mini quantities above
            ' default to "0".
            If cmbSchool_Qntity.Text <> "" Then
                asd.c_sch_quautity = cmbSchool_Qntity.Text
            Else
                asd.c_sch_quautity = "1"
            End If


            '2013.11.5 高速回線
            If g_HighSpLine Then
                ' The high-speed flag is written as the strings "True" or "False". The same flag
                ' is written again into HighSpeedLine below.
                asd.HighSpLine = "True"
            Else
                asd.HighSpLine = "False"
            End If

            'データベースファイルの更新　日付け
            If gWebConfBer = 0 Then
                ' Both branches copy gWebConfBer, so a zero value is saved as 0 and any other
                ' value is saved unchanged.
                asd.WebConfBer = 0
            Else
                asd.WebConfBer = gWebConfBer
            End If


            ' The encrypt flag is stored as the string "true" when set and "False" otherwise.
            If go_Encrypt Then
                asd.Encrypt = "true"
            Else
                asd.Encrypt = "False"
            End If

            If g_HighSpLine Then
                asd.HighSpeedLine = "True"
            Else
                asd.HighSpeedLine = "False"
            End If


            ' The print and album database versions are copied unchanged, and zero stays zero.
            If gdb_Ver_print = 0 Then
                asd.db_ver_print = 0
            Else
                asd.db_ver_print = gdb_Ver_print
            End If

            If gdb_Ver_album = 0 Then
                asd.db_ver_album = 0
            Else
                asd.db_ver_album = gdb_Ver_album
            End If
            ' カスタム　料金表
            If gUseCustmSP Then
                asd.UseCustmSP = True
            Else
                asd.UseCustmSP = False
            End If

            If gAuthWord <> "" Then
                asd.AuthCher = gAuthWord
            Else
                asd.AuthCher = ""
            End If

            ' The memo-delete flag is the inverse of the checkbox: checked saves False, and
            ' unchecked saves True.
            If ETC_CheckBox18.Checked Then
                asd.c_delete_memo = False
            Else
                asd.c_delete_memo = True
            End If
            If gInnerPassWd <> "" Then
                asd.innerpasswd = gInnerPassWd
            Else
                asd.innerpasswd = ""
            End If

            If TarCSTM_TokuiCode <> "" Then
                asd.c_edit_custom_Tcode = TarCSTM_TokuiCode
            Else
                asd.c_edit_custom_Tcode = ""
            End If

            ' The serializer writes every public read/write member of appClass_New, so a new field
            ' there is saved only if it is public.
            Dim ser As New System.Xml.Serialization.XmlSerializer(GetType(appClass_New))

            ' 書き込むファイルを開く
            Dim s As New System.IO.FileStream(SetXMLFile,
                                              System.IO.FileMode.Create)
            ' FileMode.Create above truncates any existing file. Finally closes the stream even if
            ' Serialize throws, but the exception itself is not caught and ends the handler.
            Try
                ser.Serialize(s, asd)
            Finally
                s.Close()
            End Try
        End If

        ' The studio list is rewritten only if its file already exists. The file is overwritten
        ' with one "name,code" line per st_kind entry in code page 932. If st_kind is Nothing,
        ' .Length throws and the Catch skips the write.
        If IO.File.Exists(stsetFile) Then
            Try
                If st_kind.Length <> 0 Then
                    Dim sw As New IO.StreamWriter _
                    (stsetFile, False, System.Text.Encoding.GetEncoding(932))
                    Dim writeString As String = ""
                    Dim i As Integer = 0

                    For i = 0 To st_kind.Length - 1
                        ' Each entry adds a line, so the entries ("Studio A","01") and ("Studio
                        ' B","02") produce "Studio A,01" and "Studio B,02" on separate CRLF-ended
                        ' lines.
                        writeString = writeString & st_kind(i).g_StudioName & "," & st_kind(i).g_StudioCode & vbCrLf
                    Next

                    ' ファイルに書き込む
                    sw.Write(writeString)
                    sw.Close()
                End If
            Catch ex As Exception

            End Try
        End If

        ' The assembly's folder is passed to chackRightChar, and stAuthFile is then replaced by a
        ' path built from DName. The folder value therefore reaches only that call.
        stAuthFile = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        chackRightChar(stAuthFile)
        stAuthFile = DName & "db\stAuth.data"
        stAuthFileENC = DName & "db\stAuth.data.enc"
        Try
            If IO.File.Exists(stAuthFileENC) Then
                ' If an encrypted copy exists, it is passed to DecryptFile before the plain file
                ' is checked and rewritten.
                DecryptFile(stAuthFileENC, "FILE_PASSWORD_PLACEHOLDER")
            End If
            ' Whichever branch runs, the plain file is rewritten from St_Auth as
            ' "studioCode,AuthCher" lines in Shift_JIS, passed to EncryptFile, and then deleted,
            ' so only the .enc form remains on disk. Any exception, including St_Auth being
            ' Nothing, ends this block silently.
            If Not IO.File.Exists(stAuthFile) Then
                Dim sw As New IO.StreamWriter _
                (stAuthFile, False, System.Text.Encoding.GetEncoding("shift_jis"))
                Dim writeString As String = ""

                For i As Integer = 0 To St_Auth.Length - 1
                    writeString = writeString & St_Auth(i).studioCode & "," & St_Auth(i).AuthCher & vbCrLf
                Next

                ' ファイルに書き込む
                sw.Write(writeString)
                sw.Close()
                ' If the file was not created, encryption and deletion are skipped.
                If Not IO.File.Exists(stAuthFile) Then Exit Try
                '暗号化
                EncryptFile(stAuthFile, "FILE_PASSWORD_PLACEHOLDER")
                IO.File.Delete(stAuthFile)
                ' Exit Try skips the second rewrite below, which covers the case where the plain
                ' file already existed.
                Exit Try
            End If
            Dim sw1 As New IO.StreamWriter _
                    (stAuthFile, False, System.Text.Encoding.GetEncoding("shift_jis"))
            Dim writeString1 As String = ""

            For i As Integer = 0 To St_Auth.Length - 1
                writeString1 = writeString1 & St_Auth(i).studioCode & "," & St_Auth(i).AuthCher & vbCrLf
            Next

            ' ファイルに書き込む
            sw1.Write(writeString1)
            sw1.Close()

            ' The existence check guards EncryptFile and Delete in case the write left no file.
            If IO.File.Exists(stAuthFile) Then
                '暗号化
                EncryptFile(stAuthFile, "FILE_PASSWORD_PLACEHOLDER")
                IO.File.Delete(stAuthFile)
            End If
        Catch ex As Exception

        End Try

        ' An existing file at CustumSPpath is truncated to empty text rather than deleted. This
        ' step has no Try, so an I/O error here ends the handler before the quit message is sent.
        If IO.File.Exists(CustumSPpath) Then
            Dim sw As New IO.StreamWriter _
                (CustumSPpath, False, System.Text.Encoding.GetEncoding("utf-8"))

            sw.Write("")
            sw.Close()
        End If

        ' The quit message is sent only when gStCode, gVer and gMacAdress are all non-empty;
        ' Nothing counts as empty. The message itself carries gRealSTcode, not gStCode.
        If gStCode <> "" And gVer <> "" And gMacAdress <> "" Then
            Dim ve As String = System.Environment.OSVersion.VersionString

            sendKey = ""
            ' Fields are separated by "<-##->" and each name is split from its value by "<-#->".
            ' For example, code "A01", version "2.1" and MAC "X" give
            ' "Action<-#->Quit<-##->Code<-#->A01<-##->Ver<-#->P-2.1<-##->MacAddr<-#->X".
            sendKey = "Action<-#->Quit<-##->Code<-#->" & gRealSTcode & "<-##->Ver<-#->P-" & gVer & "<-##->MacAddr<-#->" & gMacAdress
            ' Post_data runs as the last step, after all local files are written, so its outcome
            ' does not affect anything saved above.
            Post_data(sendKey)


        End If

    End Sub


End Class
