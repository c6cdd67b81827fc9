''' <summary>
''' One album preset (custom set) in the old format of custom.xml, the file written before
''' CustumClass_New. XmlSerializer reads an array of it from the root element ArrayOfCustumClass;
''' a new-format file (ArrayOfCustumClass_New) does not fit it, which is how the readers tell the
''' two apart.
''' </summary>
Public Class CustumClass

    Public cutum_abmName As String
    Public cutum_abmHinmei As String
    Public cutum_abmSize As String
    Public cutum_abmPage As String
    Public cutum_abmRami As String
    Public cutum_abmRami_mensitu As String
    Public cutum_abmHyosi As String
    Public cutum_abmMensitu As String
    Public cutum_abmCase As String
    Public cutum_abmOp_box As String
    Public cutum_abmMinibook As String
    Public cutum_abmCode As String
    Public cutum_abmHyosiCode As String
    Public cutum_abmOp_boxCode As String
    Public cutum_abmMinibookCode As String
    Public cutum_daisi As String
    Public cutum_sponj As String
    Public cutum_sponj_code As String
    Public cutum_3D As String
    Public cutum_3D_code As String
    Public cutum_color As String
    Public cutum_back_color As String
    Public cutum_box_color As String
    Public cutum_metalic As String
    Public cutum_metalic_code As String
    Public cutum_minbook_color As String
    Public cutum_Hensyu As String
    Public cutum_Hensyu_code As String
    Public cutum_minbook_quantity As String
    Public cutum_minbook_quantity_ov2 As String
    Public cutum_minbook_quantity_ov2_code As String
    Public cutum_nori As String
    Public cutum_metal_name As String
    Public cutum_metal_code As String
    Public cutum_tyoatu As String
    Public cutum_calen1 As String
    Public cutum_calen2 As String
    Public cutum_gplate_Lezaer As String
    Public cutum_gplate_Lezaer_name As String
    Public cutum_gvisual_Lezaer As String
    Public cutum_gvisual_Lezaer_name As String
    Public cutum_gstamp_Lezaer As String
    Public cutum_syusei_code As String
    Public cutum_Plastic As String
    Public cutum_EBook1 As String
    Public cutum_EBook2 As String

End Class
