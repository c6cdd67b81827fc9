' Collects the order and application settings held in globals and on this form's controls, and
' writes them to the XML file named by SetXMLFile. WrigtSetting copies each value into a new
' appClass_New object field by field, trimming most text and filling defaults for blanks, then
' serializes that object and overwrites the file. appClass declares a similar set of public
' fields, but this method builds appClass_New, not appClass. The TextBox2 handler clears the memo
' box's fixed hint text the moment it appears. CheckQuantitySet searches the album option-quantity
' table of ALBUM_DBDataSet for a row with a matching option name.
Imports System
Imports System.IO
Imports System.Management
Imports System.Timers
Imports System.Math
Imports System.IO.StreamWriter
Imports PerpetuumSoft.Reporting.Chart
Imports PerpetuumSoft.Imaging.GdiplusLib
Imports PerpetuumSoft.Imaging.PdfLib
Imports PerpetuumSoft.Reporting.MSChart
Imports PerpetuumSoft.Reporting.MSChart.Serialization
Imports PerpetuumSoft.Reporting.Dom
Imports PerpetuumSoft.Framework.Drawing
Imports Poderosa.Mediator
Imports PerpetuumSoft.Framework.Licensing
Imports System.Runtime.Serialization.Formatters.Binary

Imports System.Web
Imports System.Web.Services.Protocols
Imports System.Net.Sockets
Imports System.Text.Encoding
Imports Microsoft.Win32
Imports System.Xml.Serialization


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A plain data holder made only of public fields with no logic, so every member is reachable
    ''' by name and none has a constructor rule to follow.
    ''' </summary>
    Public Class appClass


        Public StName As String


        Public StCode As String
        Public emailAdress As String
        Public MacAdress As String
        Public password As String
        Public FukuroNo As String

        '''''''''''''''''''' Data

        Public abmHinmei As String
        Public abmSize As String
        Public abmPage As String
        Public abmRami As String
        Public abmHyosi As String
        Public abmMensitu As String
        Public abmRami_mensitu As String
        Public abmCase As String
        Public abmOp_box As String
        Public abmMinibook As String
        Public abmCode As String
        Public abmHyosiCode As String
        Public abmOp_boxCode As String
        Public abmMinibookCode As String
        Public daisi As String
        Public sponj As String
        Public three_D As String
        Public sponj_code As String
        Public three_D_code As String
        Public color As String
        Public back_color As String
        Public box_color As String
        Public metalic As String
        Public metalic_code As String
        Public minbook_color As String
        Public Hensyu As String
        Public Hensyu_code As String
        Public Plastic As String
        Public EBook1 As String
        Public EBook2 As String
        ''' app1.4で追加　2009/08/19
        Public OperationMode As String


        '''add 2014/11/07
        Public zipSpath As String

        '2016/03/08
        Public metal_name As String
        Public metal_code As String

        Public template As String
        Public tyoatu As String
        Public calen1 As String
        Public calen2 As String

        ' 2016/03/21
        Public visual_Lezaer As String
        Public plate_Lezaer As String  ' 2016/12/25
        Public stamp_Lezaer As String  ' 2016/12/25
        Public visual_Lezaer_name As String
        Public plate_Lezaer_name As String

        'add 2016/04/15
        Public sp_ink As String
        Public sp_ink_code As String
        'add 2016/08/16
        Public syusei_code As String

        ''' <summary>
        ''' The c_ fields below share their names with fields that WrigtSetting fills on
        ''' appClass_New from the print, resize and school combo boxes and from form state.
        ''' </summary>
        Public c_showThumb As Boolean
        Public c_initializeList As Boolean
        Public c_tar_App As String

        ''' <summary>
        ''' One group of five values per product screen: c_p for print, c_r for resize photo, c_sch
        ''' for school, matching the combo boxes WrigtSetting reads.
        ''' </summary>
        Public c_p_category As String
        Public c_p_size As String
        Public c_p_surface As String
        Public c_p_laminate As String
        Public c_p_quautity As String

        Public c_r_photoCategoly As String
        Public c_r_photoHinmei As String
        Public c_r_photoMenu1 As String
        Public c_r_photoMenu2 As String
        Public c_r_photoMensitu As String

        Public c_sch_category As String
        Public c_sch_size As String
        Public c_sch_surface As String
        Public c_sch_laminate As String
        Public c_sch_quautity As String


        ''''''' add 2016/12/09
        Public HighSpLine As String

        ''' <summary>
        ''' Typed as String rather than Boolean; WrigtSetting writes the text "True" or "False" into
        ''' the field of the same name.
        ''' </summary>
        Public HighSpeedLine As String
        Public WebConfBer As Integer
        Public Encrypt As String

        ''' <summary>
        ''' Integer fields; WrigtSetting copies the global version counters into them unchanged,
        ''' including zero.
        ''' </summary>
        Public db_ver_print As Integer
        Public db_ver_album As Integer


        'Add 2017/09/19
        Public UseCustmSP As Boolean ' カスタマイズ版スページングを使用するか？

        'Add 2018/03/13
        Public AuthCher As String

        ' add 2018/08/01
        Public c_delete_memo As Boolean

        'add 2018/11/14
        Public innerpasswd As String


    End Class
    ''' <summary>
    ''' Builds a fresh appClass_New every call, so fields not assigned here keep whatever that class
    ''' gives them at construction, and replaces the whole settings file rather than merging into
    ''' it. It must run on the UI thread, because it reads Text, Checked and Visible from the form's
    ''' controls.
    ''' </summary>
    Private Sub WrigtSetting()

        Dim CNK As Integer
        Dim st As appClass_New = New appClass_New


        ' Same pattern for each global string: a non-empty value is stored trimmed and a blank one
        ' as "". For example, a shop name of " Tokyo " is stored as "Tokyo".
        If gStName <> "" Then
            st.StName = gStName.Trim
        Else
            st.StName = ""
        End If

        If gStCode <> "" Then
            st.StCode = gStCode.Trim
        Else
            st.StCode = ""

        End If


        If gemailAdress <> "" Then
            st.emailAdress = gemailAdress.Trim
        Else
            st.emailAdress = ""

        End If


        If gMacAdress <> "" Then
            st.MacAdress = gMacAdress.Trim
        Else
            st.MacAdress = ""

        End If


        If gpassword <> "" Then
            st.password = gpassword.Trim
        Else
            st.password = ""

        End If


        ' A zero count is stored as "1", so the file never holds "0" here; a value of 3 becomes
        ' "3".
        If gFukuroNo <> 0 Then
            st.FukuroNo = gFukuroNo.ToString
        Else
            st.FukuroNo = "1"
        End If


        If gFukuroNo <> 0 Then
            st.FukuroNo = gFukuroNo.ToString
        Else
            st.FukuroNo = "1"
        End If


        ' Only the exact strings "nomal" and "custam" survive; anything else, including "" or
        ' "Custam", is written as "nomal".
        If gOperationMode = "nomal" Then
            st.OperationMode = "nomal"
        ElseIf gOperationMode = "custam" Then
            st.OperationMode = "custam"
        Else
            st.OperationMode = "nomal"
        End If


        ' Album selections are taken from combo boxes and code text boxes and trimmed, so each
        ' name and its matching option code are written as a pair.
        If ComboBox6.Text <> "" Then
            st.ALBUM_AL_ALBUM_ALBM_NM = ComboBox6.Text.Trim
        Else
            st.ALBUM_AL_ALBUM_ALBM_NM = ""
        End If

        If DATA_ALBUM_AL_ALBUM_CODE.Text <> "" Then
            st.ALBUM_AL_ALBUM_CODE_ALBM_CD = DATA_ALBUM_AL_ALBUM_CODE.Text.Trim
        Else
            st.ALBUM_AL_ALBUM_CODE_ALBM_CD = ""
        End If

        If DATA_ALBUM_AL_ALBUM_CODE_2.Text <> "" Then
            st.ALBUM_AL_ALBUM_CODE_RPRNT_CD = DATA_ALBUM_AL_ALBUM_CODE_2.Text.Trim
        Else
            st.ALBUM_AL_ALBUM_CODE_RPRNT_CD = ""
        End If

        If ComboBox7.Text <> "" Then
            st.ALBUM_AL_SIZE_SZ_NM = ComboBox7.Text.Trim
        Else
            st.ALBUM_AL_SIZE_SZ_NM = ""
        End If


        If ComboBox8.Text <> "" Then
            st.ALBUM_AL_PAGE_PG_NM = ComboBox8.Text.Trim
        Else
            st.ALBUM_AL_PAGE_PG_NM = ""
        End If


        If ComboBox9.Text <> "" Then
            st.ALBUM_AL_IN_UVMEN_LMNT_NM = ComboBox9.Text.Trim
        Else
            st.ALBUM_AL_IN_UVMEN_LMNT_NM = ""
        End If

        If txt_ALBUM_AL_IN_UVMEN_CODE.Text <> "" Then
            st.ALBUM_AL_IN_UVMEN_OPTION_CD = txt_ALBUM_AL_IN_UVMEN_CODE.Text.Trim
        Else
            st.ALBUM_AL_IN_UVMEN_OPTION_CD = ""
        End If

        If mensituComboBox.Text <> "" Then
            st.ALBUM_AL_IN_MEN_TXTR_NM = mensituComboBox.Text.Trim
        Else
            st.ALBUM_AL_IN_MEN_TXTR_NM = ""
        End If


        If txt_ALBUM_AL_IN_MEN_CODE.Text <> "" Then
            st.ALBUM_AL_IN_MEN_OPTION_CD = txt_ALBUM_AL_IN_MEN_CODE.Text.Trim
        Else
            st.ALBUM_AL_IN_MEN_OPTION_CD = ""
        End If


        If Hyoushi_nameComboBox.Text <> "" Then
            st.ALBUM_AL_HYOU_CVR_NM = Hyoushi_nameComboBox.Text.Trim
        Else
            st.ALBUM_AL_HYOU_CVR_NM = ""
        End If


        If txt_DATA_ALBUM_AL_HYOU.Text <> "" Then
            st.ALBUM_AL_HYOU_OPTION_CD = txt_DATA_ALBUM_AL_HYOU.Text.Trim
        Else
            st.ALBUM_AL_HYOU_OPTION_CD = ""
        End If


        If txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Text <> "" Then
            st.ALBUM_AL_HYOU_AUTO_ADD_OPTN_NM = txt_DATA_ALBUM_AL_HYOU_AUTOADD_NM.Text.Trim
        Else
            st.ALBUM_AL_HYOU_AUTO_ADD_OPTN_NM = ""
        End If

        If txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.Text <> "" Then
            st.ALBUM_AL_HYOU_AUTO_ADD_OPTION_CD = txt_DATA_ALBUM_AL_HYOU_AUTOADD_CODE.Text.Trim
        Else
            st.ALBUM_AL_HYOU_AUTO_ADD_OPTION_CD = ""
        End If

        If Box_nameComboBox.Text <> "" Then
            st.ALBUM_AL_BOX_BOX_NM = Box_nameComboBox.Text.Trim
        Else
            st.ALBUM_AL_BOX_BOX_NM = ""
        End If


        If txt_DATA_ALBUM_AL_BOX.Text <> "" Then
            st.ALBUM_AL_BOX_BOX_CD = txt_DATA_ALBUM_AL_BOX.Text.Trim
        Else
            st.ALBUM_AL_BOX_BOX_CD = ""
        End If


        If ComboBox11.Text <> "" Then
            st.ALBUM_AL_BOX_COL_BOX_OPTION = ComboBox11.Text.Trim
        Else
            st.ALBUM_AL_BOX_COL_BOX_OPTION = ""
        End If


        ' Unlike the neighbouring fields this text is not trimmed, and both a blank and "0" become
        ' "0". For example, "2" is stored as "2", and " 2" keeps its leading space.
        If cmbBoxQuantity.Text <> "" And cmbBoxQuantity.Text <> "0" Then
            st.ALBUM_AL_BOX_QUANTITY = Me.cmbBoxQuantity.Text

        Else
            st.ALBUM_AL_BOX_QUANTITY = "0"
        End If

        If txt_DATA_ALBUM_AL_BOX_COL.Text <> "" Then
            st.ALBUM_AL_BOX_COL_OPTION_CD = txt_DATA_ALBUM_AL_BOX_COL.Text.Trim
        Else
            st.ALBUM_AL_BOX_COL_OPTION_CD = ""
        End If


        If MinibookComboBox.Text <> "" Then
            st.ALBUM_AL_MINI_MNBK_NM = MinibookComboBox.Text.Trim
        Else
            st.ALBUM_AL_MINI_MNBK_NM = ""
        End If


        ' Same rule as the box quantity: blank or "0" gives "0", and any other text is copied
        ' without trimming.
        If cmbMiniQuantity_1.Text <> "" And cmbMiniQuantity_1.Text <> "0" Then
            st.ALBUM_AL_MINI_QUANTITY = cmbMiniQuantity_1.Text

        Else
            st.ALBUM_AL_MINI_QUANTITY = "0"
        End If


        If txt_DATA_ALBUM_AL_MINI.Text <> "" Then
            st.ALBUM_AL_MINI_OPTION_CD = txt_DATA_ALBUM_AL_MINI.Text.Trim
        Else
            st.ALBUM_AL_MINI_OPTION_CD = ""
        End If


        If txt_DATA_ALBUM_AL_MINI2.Text <> "" Then
            st.ALBUM_AL_MINI_RPRNT_CD = txt_DATA_ALBUM_AL_MINI2.Text.Trim
        Else
            st.ALBUM_AL_MINI_RPRNT_CD = ""
        End If


        If ComboBox12.Text <> "" Then
            st.ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = ComboBox12.Text.Trim
        Else
            st.ALBUM_AL_MINI_COL_MNBK_OPTIN_NM = ""
        End If


        If txt_DATA_ALBUM_AL_MINI_COL_CODE.Text <> "" Then
            st.ALBUM_AL_MINI_COL_OPTION_CD = txt_DATA_ALBUM_AL_MINI_COL_CODE.Text.Trim
        Else
            st.ALBUM_AL_MINI_COL_OPTION_CD = ""
        End If

        ' 表紙フチ色
        If ComboBox15.Text <> "" Then
            st.ALBUM_AL_HYOU_COL_CLR_NM = ComboBox15.Text.Trim
        Else
            st.ALBUM_AL_HYOU_COL_CLR_NM = ""
        End If


        If txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text <> "" Then
            st.ALBUM_AL_HYOU_COL_OPTION_CD = txt_DATA_ALBUM_AL_HYOU_COL_CODE.Text.Trim
        Else
            st.ALBUM_AL_HYOU_COL_OPTION_CD = ""
        End If

        ' 表紙　テンプレート
        If ComboBox1.Text <> "" Then
            st.ALBUM_AL_HYOU_TEMP_TMP_NM = ComboBox1.Text.Trim
        Else
            st.ALBUM_AL_HYOU_TEMP_TMP_NM = ""
        End If


        If txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Text <> "" Then
            st.ALBUM_AL_HYOU_TEMP_OPTION_CD = txt_DATA_ALBUM_AL_HYOU_TEMP_CODE.Text.Trim
        Else
            st.ALBUM_AL_HYOU_TEMP_OPTION_CD = ""
        End If

        ' 表紙　背景色
        If ComboBox10.Text <> "" Then
            st.ALBUM_AL_HYOU_SECOL_BK_CLR_NM = ComboBox10.Text.Trim
        Else
            st.ALBUM_AL_HYOU_SECOL_BK_CLR_NM = ""
        End If


        If txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Text <> "" Then
            st.ALBUM_AL_HYOU_SECOL_OPTION_CD = txt_DATA_ALBUM_AL_HYOU_SECOL_CODE.Text.Trim
        Else
            st.ALBUM_AL_HYOU_SECOL_OPTION_CD = ""
        End If


        If ComboBox2.Text <> "" Then
            st.ALBUM_AL_BASE_COL_BS_COL = ComboBox2.Text.Trim
        Else
            st.ALBUM_AL_BASE_COL_BS_COL = ""
        End If


        If txt_ALBUM_AL_BASE_COL_CODE.Text <> "" Then
            st.ALBUM_AL_BASE_COL_OPTION_CD = txt_ALBUM_AL_BASE_COL_CODE.Text.Trim
        Else
            st.ALBUM_AL_BASE_COL_OPTION_CD = ""
        End If

        CNK = 0

        CNK = 0
        ' Walks the twelve option slots 0 to 11; Do ... Loop While runs the body before testing,
        ' and CNK ends at 12. optCheck and optCodeTxt are read in parallel, so the check box and
        ' code box at the same index must describe the same option.
        Do
            ' A slot is written only if its check box is both visible and checked; hidden or
            ' unchecked slots leave their NM and CD fields unassigned here, even if they were
            ' checked before being hidden.
            If optCheck(CNK).Visible = True And optCheck(CNK).Checked Then
                Select Case CNK
                    Case 0
                        st.ALBUM_AL_OPT_ALBM_OPTION_NM_0 = optCheck(CNK).Text.Trim
                        st.ALBUM_AL_OPT_ALBM_OPTION_CD_0 = optCodeTxt(CNK).Text.Trim
                    Case 1
                        st.ALBUM_AL_OPT_ALBM_OPTION_NM_1 = optCheck(CNK).Text.Trim
                        st.ALBUM_AL_OPT_ALBM_OPTION_CD_1 = optCodeTxt(CNK).Text.Trim
                    Case 2
                        st.ALBUM_AL_OPT_ALBM_OPTION_NM_2 = optCheck(CNK).Text.Trim
                        st.ALBUM_AL_OPT_ALBM_OPTION_CD_2 = optCodeTxt(CNK).Text.Trim
                    Case 3
                        st.ALBUM_AL_OPT_ALBM_OPTION_NM_3 = optCheck(CNK).Text.Trim
                        st.ALBUM_AL_OPT_ALBM_OPTION_CD_3 = optCodeTxt(CNK).Text.Trim
                    Case 4
                        st.ALBUM_AL_OPT_ALBM_OPTION_NM_4 = optCheck(CNK).Text.Trim
                        st.ALBUM_AL_OPT_ALBM_OPTION_CD_4 = optCodeTxt(CNK).Text.Trim
                    Case 5
                        st.ALBUM_AL_OPT_ALBM_OPTION_NM_5 = optCheck(CNK).Text.Trim
                        st.ALBUM_AL_OPT_ALBM_OPTION_CD_5 = optCodeTxt(CNK).Text.Trim
                    Case 6
                        st.ALBUM_AL_OPT_ALBM_OPTION_NM_6 = optCheck(CNK).Text.Trim
                        st.ALBUM_AL_OPT_ALBM_OPTION_CD_6 = optCodeTxt(CNK).Text.Trim
                    Case 7
                        st.ALBUM_AL_OPT_ALBM_OPTION_NM_7 = optCheck(CNK).Text.Trim
                        st.ALBUM_AL_OPT_ALBM_OPTION_CD_7 = optCodeTxt(CNK).Text.Trim
                    Case 8
                        st.ALBUM_AL_OPT_ALBM_OPTION_NM_8 = optCheck(CNK).Text.Trim
                        st.ALBUM_AL_OPT_ALBM_OPTION_CD_8 = optCodeTxt(CNK).Text.Trim
                    Case 9
                        st.ALBUM_AL_OPT_ALBM_OPTION_NM_9 = optCheck(CNK).Text.Trim
                        st.ALBUM_AL_OPT_ALBM_OPTION_CD_9 = optCodeTxt(CNK).Text.Trim
                    Case 10
                        st.ALBUM_AL_OPT_ALBM_OPTION_NM_10 = optCheck(CNK).Text.Trim
                        st.ALBUM_AL_OPT_ALBM_OPTION_CD_10 = optCodeTxt(CNK).Text.Trim
                    Case 11
                        st.ALBUM_AL_OPT_ALBM_OPTION_NM_11 = optCheck(CNK).Text.Trim
                        st.ALBUM_AL_OPT_ALBM_OPTION_CD_11 = optCodeTxt(CNK).Text.Trim
                End Select
            End If
            CNK = CNK + 1
        Loop While CNK <= 11

        ' The style name is taken only while its combo box is visible, so a style chosen and then
        ' hidden is written as "".
        If cmb_DATA_ALBUM_AL_BB_STYLE.Visible = True Then
            st.ALBUM_AL_BB_STYLE_STYLE_NM = cmb_DATA_ALBUM_AL_BB_STYLE.Text.Trim
        Else
            st.ALBUM_AL_BB_STYLE_STYLE_NM = ""
        End If

        If zipsavePath <> "" Then
            st.zipSpath = zipsavePath
        Else
            st.zipSpath = ""
        End If


        ' The stored flag follows the check box directly: checked gives True.
        If Me.PRINT_CheckBox18.Checked Then
            st.c_showThumb = True
        Else
            st.c_showThumb = False

        End If


        If initializeList Then
            st.c_initializeList = True
        Else
            st.c_initializeList = False

        End If


        If tar_App <> "" Then
            st.c_tar_App = tar_App
        Else
            st.c_tar_App = ""
        End If

        ' Print, resize and school selections are copied as-is with no Trim, so stray spaces in
        ' the combo text reach the file.
        If Me.cmbPrntCategry.Text <> "" Then
            st.c_p_category = cmbPrntCategry.Text
        Else
            st.c_p_category = ""
        End If

        If Me.cmbPrntSize.Text <> "" Then
            st.c_p_size = cmbPrntSize.Text
        Else
            st.c_p_size = ""
        End If


        If Me.cmbPrntSerface.Text <> "" Then
            st.c_p_surface = cmbPrntSerface.Text
        Else
            st.c_p_surface = ""
        End If


        If Me.cmbPrntRami.Text <> "" Then
            st.c_p_laminate = cmbPrntRami.Text
        Else
            st.c_p_laminate = ""
        End If

        If Me.cmbPrntQuantity.Text <> "" Then
            st.c_p_quautity = cmbPrntQuantity.Text
        Else
            st.c_p_quautity = ""
        End If

        If Me.cmbRszCategory.Text <> "" Then
            st.c_r_photoCategoly = cmbRszCategory.Text
        Else
            st.c_r_photoCategoly = ""
        End If


        If Me.cmbRszSize.Text <> "" Then
            st.c_r_photoHinmei = cmbRszSize.Text
        Else
            st.c_r_photoHinmei = ""
        End If

        If Me.cmbRszOption.Text <> "" Then
            st.c_r_photoMenu1 = cmbRszOption.Text
        Else
            st.c_r_photoMenu1 = ""
        End If


        If Me.cmbRszOption2.Text <> "" Then
            st.c_r_photoMenu2 = cmbRszOption2.Text
        Else
            st.c_r_photoMenu2 = ""
        End If

        If Me.cmbRszSurface.Text <> "" Then
            st.c_r_photoMensitu = cmbRszSurface.Text
        Else
            st.c_r_photoMensitu = ""
        End If

        If Me.cmbSchool_ctgry.Text <> "" Then
            st.c_sch_category = cmbSchool_ctgry.Text
        Else
            st.c_sch_category = ""
        End If

        If Me.cmbSchool_Size.Text <> "" Then
            st.c_sch_size = cmbSchool_Size.Text
        Else
            st.c_sch_size = ""
        End If

        If Me.cmbSchool_srfc.Text <> "" Then
            st.c_sch_surface = cmbSchool_srfc.Text
        Else
            st.c_sch_surface = ""
        End If


        If Me.cmbSchool_Option.Text <> "" Then
            st.c_sch_laminate = cmbSchool_Option.Text
        Else
            st.c_sch_laminate = ""
        End If


        ' A blank school quantity defaults to "1", whereas a blank print quantity above is written
        ' as "".
        If Me.cmbSchool_Qntity.Text <> "" Then
            st.c_sch_quautity = cmbSchool_Qntity.Text
        Else
            st.c_sch_quautity = "1"
        End If


        ' HighSpLine and HighSpeedLine further down both come from g_HighSpLine, so the two fields
        ' always carry the same "True" or "False" text.
        If g_HighSpLine = True Then
            st.HighSpLine = "True"
        Else
            st.HighSpLine = "False"
        End If


        ' A zero gives 0 and any other value is copied, so the stored number always equals
        ' gWebConfBer.
        If gWebConfBer = 0 Then
            st.WebConfBer = 0
        Else
            st.WebConfBer = gWebConfBer
        End If


        ' The exact strings written are lowercase "true" or capitalized "False"; code that reads
        ' this field back must accept both spellings.
        If go_Encrypt = True Then
            st.Encrypt = "true"
        Else
            st.Encrypt = "False"
        End If

        If g_HighSpLine = True Then
            st.HighSpeedLine = "True"
        Else
            st.HighSpeedLine = "False"
        End If


        ' Both database version numbers are stored exactly as the globals hold them; the zero
        ' branch gives the same result as the copy.
        If gdb_Ver_print = 0 Then
            st.db_ver_print = 0
        Else
            st.db_ver_print = gdb_Ver_print
        End If


        If gdb_Ver_album = 0 Then
            st.db_ver_album = 0
        Else
            st.db_ver_album = gdb_Ver_album
        End If

        If gUseCustmSP = True Then
            st.UseCustmSP = True
        Else
            st.UseCustmSP = False
        End If

        If gAuthWord <> "" Then
            st.AuthCher = gAuthWord
        Else
            st.AuthCher = ""
        End If


        ' add 2018/08/01
        If ETC_CheckBox18.Checked Then
            ' The stored flag is the inverse of the check box: checked writes False, unchecked
            ' writes True.
            st.c_delete_memo = False
        Else
            st.c_delete_memo = True
        End If


        'add 2018/11/14
        If gInnerPassWd <> "" Then
            st.innerpasswd = gInnerPassWd
        Else
            st.innerpasswd = ""
        End If


        'Add 2020/01/29
        If TarCSTM_TokuiCode <> "" Then
            st.c_edit_custom_Tcode = TarCSTM_TokuiCode
        Else
            st.c_edit_custom_Tcode = ""
        End If


        ' XmlSerializer writes the public fields and properties of appClass_New, so a new setting
        ' is saved only once it is a public member of that class and is assigned above.
        Dim serializer As XmlSerializer = New XmlSerializer(GetType(appClass_New))


        ' FileMode.Create empties an existing file or creates a new one, so the old settings are
        ' gone as soon as this line runs, before any new data is written.
        Dim fs As FileStream = New FileStream(SetXMLFile, FileMode.Create)
        Try
            ' If Serialize throws, Finally still closes the stream and the exception passes to the
            ' caller, which can leave the file empty or incomplete.
            serializer.Serialize(fs, st)
        Finally
            fs.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Clears the memo box's hint text the first time it is present, whether it was set by code or
    ''' typed. Setting Text to "" raises TextChanged again, but the empty text no longer matches the
    ''' hint, so the handler does not repeat.
    ''' </summary>
    Private Sub TextBox2_TextChanged_1(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        '全消去

        If TextBox2.Text = "上記以外のご注文についてはコチラにご記入下さい" & vbCrLf & "（例）" & vbCrLf & "サイズの違う2冊目以上のご注文の場合" & vbCrLf & "プレート彫刻の名前、日付など" Then
            ' The match covers all four hint lines joined by vbCrLf; any change to the hint text
            ' must be copied exactly here as well.
            TextBox2.Text = ""
            ' Repaints the form at once, so the blanked box is shown before focus moves into it.
            Me.Update()

            TextBox2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when tarName exactly matches the OPTION_NM of some row in the
    ''' option-quantity table. An empty tarName skips the search and the function returns False, the
    ''' default value of the Boolean return, so the comment's empty-name case gets False here.
    ''' </summary>
    Private Function CheckQuantitySet(tarName As String) As Boolean
        ' Checkする数量が登録されているかチェックする.
        ' おこのみ集をチェックする場合は、tarName = "" として処理する

        Dim r As ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QURow()

        Dim nCNT As Integer
        Dim isSet As Boolean
        Dim strCHK As String

        strCHK = tarName
        isSet = False

        ' Any exception during the lookup, such as a failed cast or a row with a null OPTION_NM,
        ' is caught and reported as False rather than thrown.
        Try

            'ALBUM_AL_OPT_ORDER_QU 

            If strCHK <> "" Then
                ' Select with no filter returns every row of the table, and the cast turns the
                ' result into the typed row array so OPTION_NM can be read directly.
                r = DirectCast(ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU.Select, ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QURow())  'テーブルの長さを調べる
                If r.Length > 0 Then
                    nCNT = 0

                    For nCNT = 0 To r.Length - 1

                        ' Stops at the first match. For example, with rows named "A" and "B",
                        ' calling with "B" returns True after two comparisons, while "C" checks
                        ' every row and returns False.
                        If tarName = r(nCNT).OPTION_NM Then
                            isSet = True
                            Exit For
                        End If
                    Next
                End If
                If isSet Then
                    Return True
                Else
                    Return False
                End If
            End If

        Catch ex As Exception
            Return False
        End Try
        ' Reached only when tarName is "", because the non-empty branch returns from both of its
        ' arms; the function then yields False.
        Exit Function

    End Function

End Class
