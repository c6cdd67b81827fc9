''' <summary>
''' The user's settings as written to SetXMLFile by WrigtSetting, set_ini and frmMain_FormClosing
''' through XmlSerializer. Every member is a public field, so the element names in the file are
''' these field names; renaming one changes the file layout.
''' </summary>
Public Class appClass_New

    ' Studio account and send state
    Public StName As String
    ''' <summary>
    ''' XmlSerializer writes these fields in the order they are declared. A String field that is
    ''' Nothing is left out of the file, so on reading it comes back as Nothing, not as "".
    ''' </summary>
    Public StCode As String
    Public emailAdress As String
    Public MacAdress As String
    Public password As String
    Public FukuroNo As String
    Public OperationMode As String
    Public zipSpath As String

    ' Last choices of the print, resize and school tabs
    Public c_tar_App As String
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
    ''' <summary>
    ''' Boolean fields are written as true or false. A file that lacks one of these elements reads
    ''' it back as False.
    ''' </summary>
    Public c_showThumb As Boolean
    Public c_initializeList As Boolean
    Public c_delete_memo As Boolean

    ' Line, encryption, dedicated mode and database versions
    Public HighSpLine As String
    Public HighSpeedLine As String
    Public Encrypt As String
    Public AuthCher As String
    Public innerpasswd As String
    Public c_edit_custom_Tcode As String
    ''' <summary>
    ''' Integer fields read back as 0 when their element is missing from the file, for example a
    ''' file saved before the field existed.
    ''' </summary>
    Public WebConfBer As Integer
    Public db_ver_print As Integer
    Public db_ver_album As Integer
    ''' <summary>
    ''' A file without this element reads it back as False, the same as a saved false.
    ''' </summary>
    Public UseCustmSP As Boolean

    ' Last album choice (names and option codes of the album tab)
    Public ALBUM_AL_ALBUM_ALBM_NM As String
    Public ALBUM_AL_ALBUM_CODE_ALBM_CD As String
    Public ALBUM_AL_ALBUM_CODE_RPRNT_CD As String
    Public ALBUM_AL_SIZE_SZ_NM As String
    Public ALBUM_AL_PAGE_PG_NM As String
    Public ALBUM_AL_IN_UVMEN_LMNT_NM As String
    Public ALBUM_AL_IN_UVMEN_OPTION_CD As String
    Public ALBUM_AL_IN_MEN_TXTR_NM As String
    Public ALBUM_AL_IN_MEN_OPTION_CD As String
    Public ALBUM_AL_HYOU_CVR_NM As String
    Public ALBUM_AL_HYOU_OPTION_CD As String
    Public ALBUM_AL_HYOU_AUTO_ADD_OPTN_NM As String
    Public ALBUM_AL_HYOU_AUTO_ADD_OPTION_CD As String
    Public ALBUM_AL_BOX_BOX_NM As String
    Public ALBUM_AL_BOX_BOX_CD As String
    Public ALBUM_AL_BOX_COL_BOX_OPTION As String
    Public ALBUM_AL_BOX_COL_OPTION_CD As String
    Public ALBUM_AL_BOX_QUANTITY As String
    Public ALBUM_AL_MINI_MNBK_NM As String
    Public ALBUM_AL_MINI_QUANTITY As String
    Public ALBUM_AL_MINI_OPTION_CD As String
    Public ALBUM_AL_MINI_RPRNT_CD As String
    Public ALBUM_AL_MINI_COL_MNBK_OPTIN_NM As String
    Public ALBUM_AL_MINI_COL_OPTION_CD As String
    Public ALBUM_AL_HYOU_COL_CLR_NM As String
    Public ALBUM_AL_HYOU_COL_OPTION_CD As String
    Public ALBUM_AL_HYOU_TEMP_TMP_NM As String
    Public ALBUM_AL_HYOU_TEMP_OPTION_CD As String
    Public ALBUM_AL_HYOU_SECOL_BK_CLR_NM As String
    Public ALBUM_AL_HYOU_SECOL_OPTION_CD As String
    Public ALBUM_AL_BASE_COL_BS_COL As String
    Public ALBUM_AL_BASE_COL_OPTION_CD As String
    Public ALBUM_AL_BB_STYLE_STYLE_NM As String
    ''' <summary>
    ''' The twelve option names, suffixes 0 to 11, are separate fields rather than an array, so each
    ''' slot is its own element in the file. Holding more than twelve means adding fields, which
    ''' changes the layout.
    ''' </summary>
    Public ALBUM_AL_OPT_ALBM_OPTION_NM_0 As String
    Public ALBUM_AL_OPT_ALBM_OPTION_NM_1 As String
    Public ALBUM_AL_OPT_ALBM_OPTION_NM_2 As String
    Public ALBUM_AL_OPT_ALBM_OPTION_NM_3 As String
    Public ALBUM_AL_OPT_ALBM_OPTION_NM_4 As String
    Public ALBUM_AL_OPT_ALBM_OPTION_NM_5 As String
    Public ALBUM_AL_OPT_ALBM_OPTION_NM_6 As String
    Public ALBUM_AL_OPT_ALBM_OPTION_NM_7 As String
    Public ALBUM_AL_OPT_ALBM_OPTION_NM_8 As String
    Public ALBUM_AL_OPT_ALBM_OPTION_NM_9 As String
    Public ALBUM_AL_OPT_ALBM_OPTION_NM_10 As String
    Public ALBUM_AL_OPT_ALBM_OPTION_NM_11 As String
    ''' <summary>
    ''' The twelve option codes follow the same rule: one element per field, suffixes 0 to 11. Each
    ''' field that is Nothing is absent from the file and reads back as Nothing.
    ''' </summary>
    Public ALBUM_AL_OPT_ALBM_OPTION_CD_0 As String
    Public ALBUM_AL_OPT_ALBM_OPTION_CD_1 As String
    Public ALBUM_AL_OPT_ALBM_OPTION_CD_2 As String
    Public ALBUM_AL_OPT_ALBM_OPTION_CD_3 As String
    Public ALBUM_AL_OPT_ALBM_OPTION_CD_4 As String
    Public ALBUM_AL_OPT_ALBM_OPTION_CD_5 As String
    Public ALBUM_AL_OPT_ALBM_OPTION_CD_6 As String
    Public ALBUM_AL_OPT_ALBM_OPTION_CD_7 As String
    Public ALBUM_AL_OPT_ALBM_OPTION_CD_8 As String
    Public ALBUM_AL_OPT_ALBM_OPTION_CD_9 As String
    Public ALBUM_AL_OPT_ALBM_OPTION_CD_10 As String
    ''' <summary>
    ''' This is the last field, so its element is the last one written inside the root element. A
    ''' field added after it is written after it.
    ''' </summary>
    Public ALBUM_AL_OPT_ALBM_OPTION_CD_11 As String

End Class
