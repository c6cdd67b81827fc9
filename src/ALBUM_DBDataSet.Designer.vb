' Typed DataSet ALBUM_DBDataSet: the album product tables (Access ALBUM_DB.mdb), filled from the lab's album CSV by GetCSV_DATA.
' The project's own code, written from the callers: only the tables, columns and methods the
' forms use. The TableAdapters read the database named by the connection-string setting
' My.Settings.ALBUM_DB (see DbTableAdapter.vb).

<Global.System.ComponentModel.DesignerCategoryAttribute("code"),
 Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class ALBUM_DBDataSet
    Inherits Global.System.Data.DataSet

    Private tabledbo_CSV_DATA_ALBUM_AL_ALBUM As dbo_CSV_DATA_ALBUM_AL_ALBUMDataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE As dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEDataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_BASE_COL As dbo_CSV_DATA_ALBUM_AL_BASE_COLDataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE As dbo_CSV_DATA_ALBUM_AL_BB_STYLEDataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_BOX As dbo_CSV_DATA_ALBUM_AL_BOXDataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_BOX_COL As dbo_CSV_DATA_ALBUM_AL_BOX_COLDataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_HYOU As dbo_CSV_DATA_ALBUM_AL_HYOUDataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD As dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDDataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL As dbo_CSV_DATA_ALBUM_AL_HYOU_COLDataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID As dbo_CSV_DATA_ALBUM_AL_HYOU_IDDataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL As dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLDataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP As dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPDataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_IN_MEN As dbo_CSV_DATA_ALBUM_AL_IN_MENDataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN As dbo_CSV_DATA_ALBUM_AL_IN_UVMENDataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_MINI As dbo_CSV_DATA_ALBUM_AL_MINIDataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_OPT As dbo_CSV_DATA_ALBUM_AL_OPTDataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU As dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUDataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU As dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUDataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA As dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUADataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM As dbo_CSV_DATA_ALBUM_AL_ORDER_NUMDataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_PAGE As dbo_CSV_DATA_ALBUM_AL_PAGEDataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE As dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATEDataTable
    Private tabledbo_CSV_DATA_ALBUM_AL_SIZE As dbo_CSV_DATA_ALBUM_AL_SIZEDataTable
    Private tabledbo_CSV_DATA_ALBUM_MAS_SIZE As dbo_CSV_DATA_ALBUM_MAS_SIZEDataTable
    Private tabledbo_SV_DATA_ALBUM_AL_MINI_COL As dbo_SV_DATA_ALBUM_AL_MINI_COLDataTable

    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_ALBUM() As dbo_CSV_DATA_ALBUM_AL_ALBUMDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE() As dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_BASE_COL() As dbo_CSV_DATA_ALBUM_AL_BASE_COLDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_BB_STYLE() As dbo_CSV_DATA_ALBUM_AL_BB_STYLEDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_BOX() As dbo_CSV_DATA_ALBUM_AL_BOXDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_BOX
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_BOX_COL() As dbo_CSV_DATA_ALBUM_AL_BOX_COLDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_HYOU() As dbo_CSV_DATA_ALBUM_AL_HYOUDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD() As dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_HYOU_COL() As dbo_CSV_DATA_ALBUM_AL_HYOU_COLDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_HYOU_ID() As dbo_CSV_DATA_ALBUM_AL_HYOU_IDDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL() As dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP() As dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_IN_MEN() As dbo_CSV_DATA_ALBUM_AL_IN_MENDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_IN_UVMEN() As dbo_CSV_DATA_ALBUM_AL_IN_UVMENDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_MINI() As dbo_CSV_DATA_ALBUM_AL_MINIDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_MINI
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_OPT() As dbo_CSV_DATA_ALBUM_AL_OPTDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_OPT
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU() As dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU() As dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA() As dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUADataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_ORDER_NUM() As dbo_CSV_DATA_ALBUM_AL_ORDER_NUMDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_PAGE() As dbo_CSV_DATA_ALBUM_AL_PAGEDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_PAGE
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE() As dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATEDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_AL_SIZE() As dbo_CSV_DATA_ALBUM_AL_SIZEDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_AL_SIZE
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_CSV_DATA_ALBUM_MAS_SIZE() As dbo_CSV_DATA_ALBUM_MAS_SIZEDataTable
        Get
            Return Me.tabledbo_CSV_DATA_ALBUM_MAS_SIZE
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property dbo_SV_DATA_ALBUM_AL_MINI_COL() As dbo_SV_DATA_ALBUM_AL_MINI_COLDataTable
        Get
            Return Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As ALBUM_DBDataSet = CType(MyBase.Clone(), ALBUM_DBDataSet)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_ALBUM"), dbo_CSV_DATA_ALBUM_AL_ALBUMDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE"), dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_BASE_COL"), dbo_CSV_DATA_ALBUM_AL_BASE_COLDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_BB_STYLE"), dbo_CSV_DATA_ALBUM_AL_BB_STYLEDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_BOX = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_BOX"), dbo_CSV_DATA_ALBUM_AL_BOXDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_BOX IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_BOX.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_BOX_COL"), dbo_CSV_DATA_ALBUM_AL_BOX_COLDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_HYOU"), dbo_CSV_DATA_ALBUM_AL_HYOUDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD"), dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_HYOU_COL"), dbo_CSV_DATA_ALBUM_AL_HYOU_COLDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_HYOU_ID"), dbo_CSV_DATA_ALBUM_AL_HYOU_IDDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL"), dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP"), dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_IN_MEN"), dbo_CSV_DATA_ALBUM_AL_IN_MENDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_IN_UVMEN"), dbo_CSV_DATA_ALBUM_AL_IN_UVMENDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_MINI = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_MINI"), dbo_CSV_DATA_ALBUM_AL_MINIDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_MINI IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_OPT = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_OPT"), dbo_CSV_DATA_ALBUM_AL_OPTDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_OPT IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU"), dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU"), dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA"), dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUADataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_ORDER_NUM"), dbo_CSV_DATA_ALBUM_AL_ORDER_NUMDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_PAGE = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_PAGE"), dbo_CSV_DATA_ALBUM_AL_PAGEDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_PAGE IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_PAGE.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE"), dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATEDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_AL_SIZE = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_AL_SIZE"), dbo_CSV_DATA_ALBUM_AL_SIZEDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_AL_SIZE IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_AL_SIZE.InitVars()
        Me.tabledbo_CSV_DATA_ALBUM_MAS_SIZE = CType(MyBase.Tables("dbo_CSV_DATA_ALBUM_MAS_SIZE"), dbo_CSV_DATA_ALBUM_MAS_SIZEDataTable)
        If Me.tabledbo_CSV_DATA_ALBUM_MAS_SIZE IsNot Nothing Then Me.tabledbo_CSV_DATA_ALBUM_MAS_SIZE.InitVars()
        Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL = CType(MyBase.Tables("dbo_SV_DATA_ALBUM_AL_MINI_COL"), dbo_SV_DATA_ALBUM_AL_MINI_COLDataTable)
        If Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL IsNot Nothing Then Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL.InitVars()
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "ALBUM_DBDataSet"
        Me.EnforceConstraints = True
        Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM = New dbo_CSV_DATA_ALBUM_AL_ALBUMDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM)
        Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE = New dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE)
        Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL = New dbo_CSV_DATA_ALBUM_AL_BASE_COLDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL)
        Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE = New dbo_CSV_DATA_ALBUM_AL_BB_STYLEDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE)
        Me.tabledbo_CSV_DATA_ALBUM_AL_BOX = New dbo_CSV_DATA_ALBUM_AL_BOXDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX)
        Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL = New dbo_CSV_DATA_ALBUM_AL_BOX_COLDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL)
        Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU = New dbo_CSV_DATA_ALBUM_AL_HYOUDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU)
        Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD = New dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD)
        Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL = New dbo_CSV_DATA_ALBUM_AL_HYOU_COLDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL)
        Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID = New dbo_CSV_DATA_ALBUM_AL_HYOU_IDDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID)
        Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL = New dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL)
        Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP = New dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP)
        Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN = New dbo_CSV_DATA_ALBUM_AL_IN_MENDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN)
        Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN = New dbo_CSV_DATA_ALBUM_AL_IN_UVMENDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN)
        Me.tabledbo_CSV_DATA_ALBUM_AL_MINI = New dbo_CSV_DATA_ALBUM_AL_MINIDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI)
        Me.tabledbo_CSV_DATA_ALBUM_AL_OPT = New dbo_CSV_DATA_ALBUM_AL_OPTDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT)
        Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU = New dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU)
        Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU = New dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU)
        Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA = New dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUADataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA)
        Me.tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM = New dbo_CSV_DATA_ALBUM_AL_ORDER_NUMDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM)
        Me.tabledbo_CSV_DATA_ALBUM_AL_PAGE = New dbo_CSV_DATA_ALBUM_AL_PAGEDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_PAGE)
        Me.tabledbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE = New dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATEDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE)
        Me.tabledbo_CSV_DATA_ALBUM_AL_SIZE = New dbo_CSV_DATA_ALBUM_AL_SIZEDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_AL_SIZE)
        Me.tabledbo_CSV_DATA_ALBUM_MAS_SIZE = New dbo_CSV_DATA_ALBUM_MAS_SIZEDataTable()
        MyBase.Tables.Add(Me.tabledbo_CSV_DATA_ALBUM_MAS_SIZE)
        Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL = New dbo_SV_DATA_ALBUM_AL_MINI_COLDataTable()
        MyBase.Tables.Add(Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL)
    End Sub

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_ALBUM.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_ALBUMDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_ALBUMRow)

        Private columnALBM_NM As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_ALBUM"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property ALBM_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_NM
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_ALBUMRow() As dbo_CSV_DATA_ALBUM_AL_ALBUMRow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_ALBUMRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_ALBUMDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_ALBUMDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_ALBUMDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALBM_NM = MyBase.Columns("ALBM_NM")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnALBM_NM = New Global.System.Data.DataColumn("ALBM_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_NM)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_ALBUMRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_ALBUMRow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_ALBUM.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_ALBUMRow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_ALBUM As dbo_CSV_DATA_ALBUM_AL_ALBUMDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_ALBUMDataTable)
        End Sub

        ''' <summary>ALBM_NM; an empty string when the value is null.</summary>
        Public Property ALBM_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM.ALBM_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM.ALBM_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM.ALBM_NMColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_ALBUM' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_ALBUM_CODERow)

        Private columnALBM_NM As Global.System.Data.DataColumn
        Private columnALBM_SZ As Global.System.Data.DataColumn
        Private columnPG_NM As Global.System.Data.DataColumn
        Private columnTXTR_NM As Global.System.Data.DataColumn
        Private columnLMNT_NM As Global.System.Data.DataColumn
        Private columnCVR_NM As Global.System.Data.DataColumn
        Private columnALBM_CD As Global.System.Data.DataColumn
        Private columnRPRNT_CD As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property ALBM_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_NM
            End Get
        End Property

        Public ReadOnly Property ALBM_SZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_SZ
            End Get
        End Property

        Public ReadOnly Property PG_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPG_NM
            End Get
        End Property

        Public ReadOnly Property TXTR_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTXTR_NM
            End Get
        End Property

        Public ReadOnly Property LMNT_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLMNT_NM
            End Get
        End Property

        Public ReadOnly Property CVR_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCVR_NM
            End Get
        End Property

        Public ReadOnly Property ALBM_CDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_CD
            End Get
        End Property

        Public ReadOnly Property RPRNT_CDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRPRNT_CD
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_ALBUM_CODERow() As dbo_CSV_DATA_ALBUM_AL_ALBUM_CODERow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_ALBUM_CODERow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALBM_NM = MyBase.Columns("ALBM_NM")
            Me.columnALBM_SZ = MyBase.Columns("ALBM_SZ")
            Me.columnPG_NM = MyBase.Columns("PG_NM")
            Me.columnTXTR_NM = MyBase.Columns("TXTR_NM")
            Me.columnLMNT_NM = MyBase.Columns("LMNT_NM")
            Me.columnCVR_NM = MyBase.Columns("CVR_NM")
            Me.columnALBM_CD = MyBase.Columns("ALBM_CD")
            Me.columnRPRNT_CD = MyBase.Columns("RPRNT_CD")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnALBM_NM = New Global.System.Data.DataColumn("ALBM_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_NM)
            Me.columnALBM_SZ = New Global.System.Data.DataColumn("ALBM_SZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_SZ)
            Me.columnPG_NM = New Global.System.Data.DataColumn("PG_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPG_NM)
            Me.columnTXTR_NM = New Global.System.Data.DataColumn("TXTR_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTXTR_NM)
            Me.columnLMNT_NM = New Global.System.Data.DataColumn("LMNT_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLMNT_NM)
            Me.columnCVR_NM = New Global.System.Data.DataColumn("CVR_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCVR_NM)
            Me.columnALBM_CD = New Global.System.Data.DataColumn("ALBM_CD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_CD)
            Me.columnRPRNT_CD = New Global.System.Data.DataColumn("RPRNT_CD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRPRNT_CD)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_ALBUM_CODERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_ALBUM_CODERow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_ALBUM_CODERow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE As dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEDataTable)
        End Sub

        ''' <summary>ALBM_NM; an empty string when the value is null.</summary>
        Public Property ALBM_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.ALBM_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.ALBM_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.ALBM_NMColumn) = value
            End Set
        End Property

        ''' <summary>ALBM_SZ; an empty string when the value is null.</summary>
        Public Property ALBM_SZ() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.ALBM_SZColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.ALBM_SZColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.ALBM_SZColumn) = value
            End Set
        End Property

        ''' <summary>PG_NM; an empty string when the value is null.</summary>
        Public Property PG_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.PG_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.PG_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.PG_NMColumn) = value
            End Set
        End Property

        ''' <summary>TXTR_NM; an empty string when the value is null.</summary>
        Public Property TXTR_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.TXTR_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.TXTR_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.TXTR_NMColumn) = value
            End Set
        End Property

        ''' <summary>LMNT_NM; an empty string when the value is null.</summary>
        Public Property LMNT_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.LMNT_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.LMNT_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.LMNT_NMColumn) = value
            End Set
        End Property

        ''' <summary>CVR_NM; an empty string when the value is null.</summary>
        Public Property CVR_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.CVR_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.CVR_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.CVR_NMColumn) = value
            End Set
        End Property

        ''' <summary>ALBM_CD; an empty string when the value is null.</summary>
        Public Property ALBM_CD() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.ALBM_CDColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.ALBM_CDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.ALBM_CDColumn) = value
            End Set
        End Property

        ''' <summary>RPRNT_CD; an empty string when the value is null.</summary>
        Public Property RPRNT_CD() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.RPRNT_CDColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.RPRNT_CDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.RPRNT_CDColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ALBUM_CODE.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_BASE_COL.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_BASE_COLDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_BASE_COLRow)

        Private columnALBM_NM As Global.System.Data.DataColumn
        Private columnCLR_NM As Global.System.Data.DataColumn
        Private columnBS_COL As Global.System.Data.DataColumn
        Private columnLABEL As Global.System.Data.DataColumn
        Private columnOPTION_CD As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_BASE_COL"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property ALBM_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_NM
            End Get
        End Property

        Public ReadOnly Property CLR_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCLR_NM
            End Get
        End Property

        Public ReadOnly Property BS_COLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBS_COL
            End Get
        End Property

        Public ReadOnly Property LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLABEL
            End Get
        End Property

        Public ReadOnly Property OPTION_CDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPTION_CD
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_BASE_COLRow() As dbo_CSV_DATA_ALBUM_AL_BASE_COLRow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_BASE_COLRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_BASE_COLDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_BASE_COLDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_BASE_COLDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALBM_NM = MyBase.Columns("ALBM_NM")
            Me.columnCLR_NM = MyBase.Columns("CLR_NM")
            Me.columnBS_COL = MyBase.Columns("BS_COL")
            Me.columnLABEL = MyBase.Columns("LABEL")
            Me.columnOPTION_CD = MyBase.Columns("OPTION_CD")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnALBM_NM = New Global.System.Data.DataColumn("ALBM_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_NM)
            Me.columnCLR_NM = New Global.System.Data.DataColumn("CLR_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCLR_NM)
            Me.columnBS_COL = New Global.System.Data.DataColumn("BS_COL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBS_COL)
            Me.columnLABEL = New Global.System.Data.DataColumn("LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLABEL)
            Me.columnOPTION_CD = New Global.System.Data.DataColumn("OPTION_CD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPTION_CD)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_BASE_COLRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_BASE_COLRow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_BASE_COL.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_BASE_COLRow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_BASE_COL As dbo_CSV_DATA_ALBUM_AL_BASE_COLDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_BASE_COLDataTable)
        End Sub

        ''' <summary>ALBM_NM; an empty string when the value is null.</summary>
        Public Property ALBM_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL.ALBM_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL.ALBM_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL.ALBM_NMColumn) = value
            End Set
        End Property

        ''' <summary>CLR_NM; an empty string when the value is null.</summary>
        Public Property CLR_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL.CLR_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL.CLR_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL.CLR_NMColumn) = value
            End Set
        End Property

        ''' <summary>BS_COL; an empty string when the value is null.</summary>
        Public Property BS_COL() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL.BS_COLColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL.BS_COLColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL.BS_COLColumn) = value
            End Set
        End Property

        ''' <summary>LABEL; an empty string when the value is null.</summary>
        Public Property LABEL() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL.LABELColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL.LABELColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL.LABELColumn) = value
            End Set
        End Property

        ''' <summary>OPTION_CD; an empty string when the value is null.</summary>
        Public Property OPTION_CD() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL.OPTION_CDColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL.OPTION_CDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL.OPTION_CDColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_BASE_COL' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BASE_COL.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_BB_STYLE.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_BB_STYLEDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_BB_STYLERow)

        Private columnALBM_NM As Global.System.Data.DataColumn
        Private columnALBM_SZ As Global.System.Data.DataColumn
        Private columnLMNT_NM As Global.System.Data.DataColumn
        Private columnCVR_NM As Global.System.Data.DataColumn
        Private columnALBM_OPTION_NM As Global.System.Data.DataColumn
        Private columnSTYLE_NM As Global.System.Data.DataColumn
        Private columnLABEL As Global.System.Data.DataColumn
        Private columnOPTION_CD As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_BB_STYLE"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property ALBM_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_NM
            End Get
        End Property

        Public ReadOnly Property ALBM_SZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_SZ
            End Get
        End Property

        Public ReadOnly Property LMNT_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLMNT_NM
            End Get
        End Property

        Public ReadOnly Property CVR_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCVR_NM
            End Get
        End Property

        Public ReadOnly Property ALBM_OPTION_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_OPTION_NM
            End Get
        End Property

        Public ReadOnly Property STYLE_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTYLE_NM
            End Get
        End Property

        Public ReadOnly Property LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLABEL
            End Get
        End Property

        Public ReadOnly Property OPTION_CDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPTION_CD
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_BB_STYLERow() As dbo_CSV_DATA_ALBUM_AL_BB_STYLERow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_BB_STYLERow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_BB_STYLEDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_BB_STYLEDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_BB_STYLEDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALBM_NM = MyBase.Columns("ALBM_NM")
            Me.columnALBM_SZ = MyBase.Columns("ALBM_SZ")
            Me.columnLMNT_NM = MyBase.Columns("LMNT_NM")
            Me.columnCVR_NM = MyBase.Columns("CVR_NM")
            Me.columnALBM_OPTION_NM = MyBase.Columns("ALBM_OPTION_NM")
            Me.columnSTYLE_NM = MyBase.Columns("STYLE_NM")
            Me.columnLABEL = MyBase.Columns("LABEL")
            Me.columnOPTION_CD = MyBase.Columns("OPTION_CD")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnALBM_NM = New Global.System.Data.DataColumn("ALBM_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_NM)
            Me.columnALBM_SZ = New Global.System.Data.DataColumn("ALBM_SZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_SZ)
            Me.columnLMNT_NM = New Global.System.Data.DataColumn("LMNT_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLMNT_NM)
            Me.columnCVR_NM = New Global.System.Data.DataColumn("CVR_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCVR_NM)
            Me.columnALBM_OPTION_NM = New Global.System.Data.DataColumn("ALBM_OPTION_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_OPTION_NM)
            Me.columnSTYLE_NM = New Global.System.Data.DataColumn("STYLE_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTYLE_NM)
            Me.columnLABEL = New Global.System.Data.DataColumn("LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLABEL)
            Me.columnOPTION_CD = New Global.System.Data.DataColumn("OPTION_CD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPTION_CD)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_BB_STYLERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_BB_STYLERow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_BB_STYLE.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_BB_STYLERow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE As dbo_CSV_DATA_ALBUM_AL_BB_STYLEDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_BB_STYLEDataTable)
        End Sub

        ''' <summary>ALBM_NM; an empty string when the value is null.</summary>
        Public Property ALBM_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.ALBM_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.ALBM_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.ALBM_NMColumn) = value
            End Set
        End Property

        ''' <summary>ALBM_SZ; an empty string when the value is null.</summary>
        Public Property ALBM_SZ() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.ALBM_SZColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.ALBM_SZColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.ALBM_SZColumn) = value
            End Set
        End Property

        ''' <summary>LMNT_NM; an empty string when the value is null.</summary>
        Public Property LMNT_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.LMNT_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.LMNT_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.LMNT_NMColumn) = value
            End Set
        End Property

        ''' <summary>CVR_NM; an empty string when the value is null.</summary>
        Public Property CVR_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.CVR_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.CVR_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.CVR_NMColumn) = value
            End Set
        End Property

        ''' <summary>ALBM_OPTION_NM; an empty string when the value is null.</summary>
        Public Property ALBM_OPTION_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.ALBM_OPTION_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.ALBM_OPTION_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.ALBM_OPTION_NMColumn) = value
            End Set
        End Property

        ''' <summary>STYLE_NM; an empty string when the value is null.</summary>
        Public Property STYLE_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.STYLE_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.STYLE_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.STYLE_NMColumn) = value
            End Set
        End Property

        ''' <summary>LABEL; an empty string when the value is null.</summary>
        Public Property LABEL() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.LABELColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.LABELColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.LABELColumn) = value
            End Set
        End Property

        ''' <summary>OPTION_CD; an empty string when the value is null.</summary>
        Public Property OPTION_CD() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.OPTION_CDColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.OPTION_CDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.OPTION_CDColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_BB_STYLE' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BB_STYLE.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_BOX.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_BOXDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_BOXRow)

        Private columnALBM_NM As Global.System.Data.DataColumn
        Private columnALBM_SZ As Global.System.Data.DataColumn
        Private columnBOX_NM As Global.System.Data.DataColumn
        Private columnBOX_CD As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_BOX"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property ALBM_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_NM
            End Get
        End Property

        Public ReadOnly Property ALBM_SZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_SZ
            End Get
        End Property

        Public ReadOnly Property BOX_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBOX_NM
            End Get
        End Property

        Public ReadOnly Property BOX_CDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBOX_CD
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_BOXRow() As dbo_CSV_DATA_ALBUM_AL_BOXRow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_BOXRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_BOXDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_BOXDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_BOXDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALBM_NM = MyBase.Columns("ALBM_NM")
            Me.columnALBM_SZ = MyBase.Columns("ALBM_SZ")
            Me.columnBOX_NM = MyBase.Columns("BOX_NM")
            Me.columnBOX_CD = MyBase.Columns("BOX_CD")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnALBM_NM = New Global.System.Data.DataColumn("ALBM_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_NM)
            Me.columnALBM_SZ = New Global.System.Data.DataColumn("ALBM_SZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_SZ)
            Me.columnBOX_NM = New Global.System.Data.DataColumn("BOX_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBOX_NM)
            Me.columnBOX_CD = New Global.System.Data.DataColumn("BOX_CD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBOX_CD)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_BOXRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_BOXRow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_BOX.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_BOXRow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_BOX As dbo_CSV_DATA_ALBUM_AL_BOXDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_BOX = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_BOXDataTable)
        End Sub

        ''' <summary>ALBM_NM; an empty string when the value is null.</summary>
        Public Property ALBM_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX.ALBM_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX.ALBM_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX.ALBM_NMColumn) = value
            End Set
        End Property

        ''' <summary>ALBM_SZ; an empty string when the value is null.</summary>
        Public Property ALBM_SZ() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX.ALBM_SZColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX.ALBM_SZColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX.ALBM_SZColumn) = value
            End Set
        End Property

        ''' <summary>BOX_NM; an empty string when the value is null.</summary>
        Public Property BOX_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX.BOX_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX.BOX_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX.BOX_NMColumn) = value
            End Set
        End Property

        ''' <summary>BOX_CD; an empty string when the value is null.</summary>
        Public Property BOX_CD() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX.BOX_CDColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX.BOX_CDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX.BOX_CDColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_BOX' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_BOX_COL.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_BOX_COLDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_BOX_COLRow)

        Private columnALBM_NM As Global.System.Data.DataColumn
        Private columnALBM_SZ As Global.System.Data.DataColumn
        Private columnBOX_NM As Global.System.Data.DataColumn
        Private columnBOX_OPTION As Global.System.Data.DataColumn
        Private columnOPTION_CD As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_BOX_COL"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property ALBM_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_NM
            End Get
        End Property

        Public ReadOnly Property ALBM_SZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_SZ
            End Get
        End Property

        Public ReadOnly Property BOX_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBOX_NM
            End Get
        End Property

        Public ReadOnly Property BOX_OPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBOX_OPTION
            End Get
        End Property

        Public ReadOnly Property OPTION_CDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPTION_CD
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_BOX_COLRow() As dbo_CSV_DATA_ALBUM_AL_BOX_COLRow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_BOX_COLRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_BOX_COLDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_BOX_COLDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_BOX_COLDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALBM_NM = MyBase.Columns("ALBM_NM")
            Me.columnALBM_SZ = MyBase.Columns("ALBM_SZ")
            Me.columnBOX_NM = MyBase.Columns("BOX_NM")
            Me.columnBOX_OPTION = MyBase.Columns("BOX_OPTION")
            Me.columnOPTION_CD = MyBase.Columns("OPTION_CD")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnALBM_NM = New Global.System.Data.DataColumn("ALBM_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_NM)
            Me.columnALBM_SZ = New Global.System.Data.DataColumn("ALBM_SZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_SZ)
            Me.columnBOX_NM = New Global.System.Data.DataColumn("BOX_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBOX_NM)
            Me.columnBOX_OPTION = New Global.System.Data.DataColumn("BOX_OPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBOX_OPTION)
            Me.columnOPTION_CD = New Global.System.Data.DataColumn("OPTION_CD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPTION_CD)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_BOX_COLRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_BOX_COLRow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_BOX_COL.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_BOX_COLRow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_BOX_COL As dbo_CSV_DATA_ALBUM_AL_BOX_COLDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_BOX_COLDataTable)
        End Sub

        ''' <summary>ALBM_NM; an empty string when the value is null.</summary>
        Public Property ALBM_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL.ALBM_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL.ALBM_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL.ALBM_NMColumn) = value
            End Set
        End Property

        ''' <summary>ALBM_SZ; an empty string when the value is null.</summary>
        Public Property ALBM_SZ() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL.ALBM_SZColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL.ALBM_SZColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL.ALBM_SZColumn) = value
            End Set
        End Property

        ''' <summary>BOX_NM; an empty string when the value is null.</summary>
        Public Property BOX_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL.BOX_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL.BOX_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL.BOX_NMColumn) = value
            End Set
        End Property

        ''' <summary>BOX_OPTION; an empty string when the value is null.</summary>
        Public Property BOX_OPTION() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL.BOX_OPTIONColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL.BOX_OPTIONColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL.BOX_OPTIONColumn) = value
            End Set
        End Property

        ''' <summary>OPTION_CD; an empty string when the value is null.</summary>
        Public Property OPTION_CD() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL.OPTION_CDColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL.OPTION_CDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL.OPTION_CDColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_BOX_COL' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_BOX_COL.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_HYOU.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_HYOUDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_HYOURow)

        Private columnALBM_NM As Global.System.Data.DataColumn
        Private columnSZ_NM As Global.System.Data.DataColumn
        Private columnCVR_NM As Global.System.Data.DataColumn
        Private columnPG_NM As Global.System.Data.DataColumn
        Private columnLABEL As Global.System.Data.DataColumn
        Private columnOPTION_CD As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_HYOU"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property ALBM_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_NM
            End Get
        End Property

        Public ReadOnly Property SZ_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSZ_NM
            End Get
        End Property

        Public ReadOnly Property CVR_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCVR_NM
            End Get
        End Property

        Public ReadOnly Property PG_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPG_NM
            End Get
        End Property

        Public ReadOnly Property LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLABEL
            End Get
        End Property

        Public ReadOnly Property OPTION_CDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPTION_CD
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_HYOURow() As dbo_CSV_DATA_ALBUM_AL_HYOURow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_HYOURow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_HYOUDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_HYOUDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_HYOUDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALBM_NM = MyBase.Columns("ALBM_NM")
            Me.columnSZ_NM = MyBase.Columns("SZ_NM")
            Me.columnCVR_NM = MyBase.Columns("CVR_NM")
            Me.columnPG_NM = MyBase.Columns("PG_NM")
            Me.columnLABEL = MyBase.Columns("LABEL")
            Me.columnOPTION_CD = MyBase.Columns("OPTION_CD")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnALBM_NM = New Global.System.Data.DataColumn("ALBM_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_NM)
            Me.columnSZ_NM = New Global.System.Data.DataColumn("SZ_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSZ_NM)
            Me.columnCVR_NM = New Global.System.Data.DataColumn("CVR_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCVR_NM)
            Me.columnPG_NM = New Global.System.Data.DataColumn("PG_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPG_NM)
            Me.columnLABEL = New Global.System.Data.DataColumn("LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLABEL)
            Me.columnOPTION_CD = New Global.System.Data.DataColumn("OPTION_CD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPTION_CD)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_HYOURow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_HYOURow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_HYOU.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_HYOURow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_HYOU As dbo_CSV_DATA_ALBUM_AL_HYOUDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_HYOUDataTable)
        End Sub

        ''' <summary>ALBM_NM; an empty string when the value is null.</summary>
        Public Property ALBM_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU.ALBM_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU.ALBM_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU.ALBM_NMColumn) = value
            End Set
        End Property

        ''' <summary>SZ_NM; an empty string when the value is null.</summary>
        Public Property SZ_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU.SZ_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU.SZ_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU.SZ_NMColumn) = value
            End Set
        End Property

        ''' <summary>CVR_NM; an empty string when the value is null.</summary>
        Public Property CVR_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU.CVR_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU.CVR_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU.CVR_NMColumn) = value
            End Set
        End Property

        ''' <summary>PG_NM; an empty string when the value is null.</summary>
        Public Property PG_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU.PG_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU.PG_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU.PG_NMColumn) = value
            End Set
        End Property

        ''' <summary>LABEL; an empty string when the value is null.</summary>
        Public Property LABEL() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU.LABELColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU.LABELColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU.LABELColumn) = value
            End Set
        End Property

        ''' <summary>OPTION_CD; an empty string when the value is null.</summary>
        Public Property OPTION_CD() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU.OPTION_CDColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU.OPTION_CDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU.OPTION_CDColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_HYOU' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDRow)

        Private columnALBM_NM As Global.System.Data.DataColumn
        Private columnSZ_NM As Global.System.Data.DataColumn
        Private columnCVR_NM As Global.System.Data.DataColumn
        Private columnADD_OPTN_NM As Global.System.Data.DataColumn
        Private columnOPTION_CD As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property ALBM_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_NM
            End Get
        End Property

        Public ReadOnly Property SZ_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSZ_NM
            End Get
        End Property

        Public ReadOnly Property CVR_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCVR_NM
            End Get
        End Property

        Public ReadOnly Property ADD_OPTN_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnADD_OPTN_NM
            End Get
        End Property

        Public ReadOnly Property OPTION_CDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPTION_CD
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDRow() As dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDRow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALBM_NM = MyBase.Columns("ALBM_NM")
            Me.columnSZ_NM = MyBase.Columns("SZ_NM")
            Me.columnCVR_NM = MyBase.Columns("CVR_NM")
            Me.columnADD_OPTN_NM = MyBase.Columns("ADD_OPTN_NM")
            Me.columnOPTION_CD = MyBase.Columns("OPTION_CD")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnALBM_NM = New Global.System.Data.DataColumn("ALBM_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_NM)
            Me.columnSZ_NM = New Global.System.Data.DataColumn("SZ_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSZ_NM)
            Me.columnCVR_NM = New Global.System.Data.DataColumn("CVR_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCVR_NM)
            Me.columnADD_OPTN_NM = New Global.System.Data.DataColumn("ADD_OPTN_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADD_OPTN_NM)
            Me.columnOPTION_CD = New Global.System.Data.DataColumn("OPTION_CD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPTION_CD)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDRow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDRow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD As dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDDataTable)
        End Sub

        ''' <summary>ALBM_NM; an empty string when the value is null.</summary>
        Public Property ALBM_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.ALBM_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.ALBM_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.ALBM_NMColumn) = value
            End Set
        End Property

        ''' <summary>SZ_NM; an empty string when the value is null.</summary>
        Public Property SZ_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.SZ_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.SZ_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.SZ_NMColumn) = value
            End Set
        End Property

        ''' <summary>CVR_NM; an empty string when the value is null.</summary>
        Public Property CVR_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.CVR_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.CVR_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.CVR_NMColumn) = value
            End Set
        End Property

        ''' <summary>ADD_OPTN_NM; an empty string when the value is null.</summary>
        Public Property ADD_OPTN_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.ADD_OPTN_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.ADD_OPTN_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.ADD_OPTN_NMColumn) = value
            End Set
        End Property

        ''' <summary>OPTION_CD; an empty string when the value is null.</summary>
        Public Property OPTION_CD() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.OPTION_CDColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.OPTION_CDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.OPTION_CDColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_HYOU_COL.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_HYOU_COLDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_HYOU_COLRow)

        Private columnALBM_NM As Global.System.Data.DataColumn
        Private columnSZ_NM As Global.System.Data.DataColumn
        Private columnCVR_NM As Global.System.Data.DataColumn
        Private columnCLR_NM As Global.System.Data.DataColumn
        Private columnLABEL As Global.System.Data.DataColumn
        Private columnOPTION_CD As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_HYOU_COL"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property ALBM_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_NM
            End Get
        End Property

        Public ReadOnly Property SZ_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSZ_NM
            End Get
        End Property

        Public ReadOnly Property CVR_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCVR_NM
            End Get
        End Property

        Public ReadOnly Property CLR_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCLR_NM
            End Get
        End Property

        Public ReadOnly Property LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLABEL
            End Get
        End Property

        Public ReadOnly Property OPTION_CDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPTION_CD
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_HYOU_COLRow() As dbo_CSV_DATA_ALBUM_AL_HYOU_COLRow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_HYOU_COLRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_HYOU_COLDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_HYOU_COLDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_HYOU_COLDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALBM_NM = MyBase.Columns("ALBM_NM")
            Me.columnSZ_NM = MyBase.Columns("SZ_NM")
            Me.columnCVR_NM = MyBase.Columns("CVR_NM")
            Me.columnCLR_NM = MyBase.Columns("CLR_NM")
            Me.columnLABEL = MyBase.Columns("LABEL")
            Me.columnOPTION_CD = MyBase.Columns("OPTION_CD")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnALBM_NM = New Global.System.Data.DataColumn("ALBM_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_NM)
            Me.columnSZ_NM = New Global.System.Data.DataColumn("SZ_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSZ_NM)
            Me.columnCVR_NM = New Global.System.Data.DataColumn("CVR_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCVR_NM)
            Me.columnCLR_NM = New Global.System.Data.DataColumn("CLR_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCLR_NM)
            Me.columnLABEL = New Global.System.Data.DataColumn("LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLABEL)
            Me.columnOPTION_CD = New Global.System.Data.DataColumn("OPTION_CD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPTION_CD)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_HYOU_COLRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_HYOU_COLRow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_HYOU_COL.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_HYOU_COLRow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL As dbo_CSV_DATA_ALBUM_AL_HYOU_COLDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_HYOU_COLDataTable)
        End Sub

        ''' <summary>ALBM_NM; an empty string when the value is null.</summary>
        Public Property ALBM_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL.ALBM_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL.ALBM_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL.ALBM_NMColumn) = value
            End Set
        End Property

        ''' <summary>SZ_NM; an empty string when the value is null.</summary>
        Public Property SZ_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL.SZ_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL.SZ_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL.SZ_NMColumn) = value
            End Set
        End Property

        ''' <summary>CVR_NM; an empty string when the value is null.</summary>
        Public Property CVR_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL.CVR_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL.CVR_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL.CVR_NMColumn) = value
            End Set
        End Property

        ''' <summary>CLR_NM; an empty string when the value is null.</summary>
        Public Property CLR_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL.CLR_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL.CLR_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL.CLR_NMColumn) = value
            End Set
        End Property

        ''' <summary>LABEL; an empty string when the value is null.</summary>
        Public Property LABEL() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL.LABELColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL.LABELColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL.LABELColumn) = value
            End Set
        End Property

        ''' <summary>OPTION_CD; an empty string when the value is null.</summary>
        Public Property OPTION_CD() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL.OPTION_CDColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL.OPTION_CDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL.OPTION_CDColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_HYOU_COL' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_COL.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_HYOU_ID.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_HYOU_IDDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_HYOU_IDRow)

        Private columnALBM_NM As Global.System.Data.DataColumn
        Private columnSZ_NM As Global.System.Data.DataColumn
        Private columnPG_NM As Global.System.Data.DataColumn
        Private columnOPTION_CD As Global.System.Data.DataColumn
        Private columnCVR_NM As Global.System.Data.DataColumn
        Private columnCVR_ID As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_HYOU_ID"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property ALBM_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_NM
            End Get
        End Property

        Public ReadOnly Property SZ_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSZ_NM
            End Get
        End Property

        Public ReadOnly Property PG_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPG_NM
            End Get
        End Property

        Public ReadOnly Property OPTION_CDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPTION_CD
            End Get
        End Property

        Public ReadOnly Property CVR_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCVR_NM
            End Get
        End Property

        Public ReadOnly Property CVR_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCVR_ID
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_HYOU_IDRow() As dbo_CSV_DATA_ALBUM_AL_HYOU_IDRow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_HYOU_IDRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_HYOU_IDDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_HYOU_IDDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_HYOU_IDDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALBM_NM = MyBase.Columns("ALBM_NM")
            Me.columnSZ_NM = MyBase.Columns("SZ_NM")
            Me.columnPG_NM = MyBase.Columns("PG_NM")
            Me.columnOPTION_CD = MyBase.Columns("OPTION_CD")
            Me.columnCVR_NM = MyBase.Columns("CVR_NM")
            Me.columnCVR_ID = MyBase.Columns("CVR_ID")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnALBM_NM = New Global.System.Data.DataColumn("ALBM_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_NM)
            Me.columnSZ_NM = New Global.System.Data.DataColumn("SZ_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSZ_NM)
            Me.columnPG_NM = New Global.System.Data.DataColumn("PG_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPG_NM)
            Me.columnOPTION_CD = New Global.System.Data.DataColumn("OPTION_CD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPTION_CD)
            Me.columnCVR_NM = New Global.System.Data.DataColumn("CVR_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCVR_NM)
            Me.columnCVR_ID = New Global.System.Data.DataColumn("CVR_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCVR_ID)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_HYOU_IDRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_HYOU_IDRow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_HYOU_ID.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_HYOU_IDRow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID As dbo_CSV_DATA_ALBUM_AL_HYOU_IDDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_HYOU_IDDataTable)
        End Sub

        ''' <summary>ALBM_NM; an empty string when the value is null.</summary>
        Public Property ALBM_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID.ALBM_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID.ALBM_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID.ALBM_NMColumn) = value
            End Set
        End Property

        ''' <summary>SZ_NM; an empty string when the value is null.</summary>
        Public Property SZ_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID.SZ_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID.SZ_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID.SZ_NMColumn) = value
            End Set
        End Property

        ''' <summary>PG_NM; an empty string when the value is null.</summary>
        Public Property PG_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID.PG_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID.PG_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID.PG_NMColumn) = value
            End Set
        End Property

        ''' <summary>OPTION_CD; an empty string when the value is null.</summary>
        Public Property OPTION_CD() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID.OPTION_CDColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID.OPTION_CDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID.OPTION_CDColumn) = value
            End Set
        End Property

        ''' <summary>CVR_NM; an empty string when the value is null.</summary>
        Public Property CVR_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID.CVR_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID.CVR_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID.CVR_NMColumn) = value
            End Set
        End Property

        ''' <summary>CVR_ID; an empty string when the value is null.</summary>
        Public Property CVR_ID() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID.CVR_IDColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID.CVR_IDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID.CVR_IDColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_HYOU_ID' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_ID.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow)

        Private columnALBM_NM As Global.System.Data.DataColumn
        Private columnSZ_NM As Global.System.Data.DataColumn
        Private columnCVR_NM As Global.System.Data.DataColumn
        Private columnTMP_NM As Global.System.Data.DataColumn
        Private columnBK_CLR_NM As Global.System.Data.DataColumn
        Private columnLABEL As Global.System.Data.DataColumn
        Private columnOPTION_CD As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property ALBM_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_NM
            End Get
        End Property

        Public ReadOnly Property SZ_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSZ_NM
            End Get
        End Property

        Public ReadOnly Property CVR_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCVR_NM
            End Get
        End Property

        Public ReadOnly Property TMP_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTMP_NM
            End Get
        End Property

        Public ReadOnly Property BK_CLR_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBK_CLR_NM
            End Get
        End Property

        Public ReadOnly Property LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLABEL
            End Get
        End Property

        Public ReadOnly Property OPTION_CDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPTION_CD
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow() As dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALBM_NM = MyBase.Columns("ALBM_NM")
            Me.columnSZ_NM = MyBase.Columns("SZ_NM")
            Me.columnCVR_NM = MyBase.Columns("CVR_NM")
            Me.columnTMP_NM = MyBase.Columns("TMP_NM")
            Me.columnBK_CLR_NM = MyBase.Columns("BK_CLR_NM")
            Me.columnLABEL = MyBase.Columns("LABEL")
            Me.columnOPTION_CD = MyBase.Columns("OPTION_CD")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnALBM_NM = New Global.System.Data.DataColumn("ALBM_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_NM)
            Me.columnSZ_NM = New Global.System.Data.DataColumn("SZ_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSZ_NM)
            Me.columnCVR_NM = New Global.System.Data.DataColumn("CVR_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCVR_NM)
            Me.columnTMP_NM = New Global.System.Data.DataColumn("TMP_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTMP_NM)
            Me.columnBK_CLR_NM = New Global.System.Data.DataColumn("BK_CLR_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBK_CLR_NM)
            Me.columnLABEL = New Global.System.Data.DataColumn("LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLABEL)
            Me.columnOPTION_CD = New Global.System.Data.DataColumn("OPTION_CD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPTION_CD)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLRow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL As dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLDataTable)
        End Sub

        ''' <summary>ALBM_NM; an empty string when the value is null.</summary>
        Public Property ALBM_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.ALBM_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.ALBM_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.ALBM_NMColumn) = value
            End Set
        End Property

        ''' <summary>SZ_NM; an empty string when the value is null.</summary>
        Public Property SZ_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.SZ_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.SZ_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.SZ_NMColumn) = value
            End Set
        End Property

        ''' <summary>CVR_NM; an empty string when the value is null.</summary>
        Public Property CVR_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.CVR_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.CVR_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.CVR_NMColumn) = value
            End Set
        End Property

        ''' <summary>TMP_NM; an empty string when the value is null.</summary>
        Public Property TMP_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.TMP_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.TMP_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.TMP_NMColumn) = value
            End Set
        End Property

        ''' <summary>BK_CLR_NM; an empty string when the value is null.</summary>
        Public Property BK_CLR_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.BK_CLR_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.BK_CLR_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.BK_CLR_NMColumn) = value
            End Set
        End Property

        ''' <summary>LABEL; an empty string when the value is null.</summary>
        Public Property LABEL() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.LABELColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.LABELColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.LABELColumn) = value
            End Set
        End Property

        ''' <summary>OPTION_CD; an empty string when the value is null.</summary>
        Public Property OPTION_CD() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.OPTION_CDColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.OPTION_CDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.OPTION_CDColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_SECOL.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow)

        Private columnALBM_NM As Global.System.Data.DataColumn
        Private columnSZ_NM As Global.System.Data.DataColumn
        Private columnCVR_NM As Global.System.Data.DataColumn
        Private columnTMP_NM As Global.System.Data.DataColumn
        Private columnLABEL As Global.System.Data.DataColumn
        Private columnOPTION_CD As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property ALBM_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_NM
            End Get
        End Property

        Public ReadOnly Property SZ_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSZ_NM
            End Get
        End Property

        Public ReadOnly Property CVR_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCVR_NM
            End Get
        End Property

        Public ReadOnly Property TMP_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTMP_NM
            End Get
        End Property

        Public ReadOnly Property LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLABEL
            End Get
        End Property

        Public ReadOnly Property OPTION_CDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPTION_CD
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow() As dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALBM_NM = MyBase.Columns("ALBM_NM")
            Me.columnSZ_NM = MyBase.Columns("SZ_NM")
            Me.columnCVR_NM = MyBase.Columns("CVR_NM")
            Me.columnTMP_NM = MyBase.Columns("TMP_NM")
            Me.columnLABEL = MyBase.Columns("LABEL")
            Me.columnOPTION_CD = MyBase.Columns("OPTION_CD")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnALBM_NM = New Global.System.Data.DataColumn("ALBM_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_NM)
            Me.columnSZ_NM = New Global.System.Data.DataColumn("SZ_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSZ_NM)
            Me.columnCVR_NM = New Global.System.Data.DataColumn("CVR_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCVR_NM)
            Me.columnTMP_NM = New Global.System.Data.DataColumn("TMP_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTMP_NM)
            Me.columnLABEL = New Global.System.Data.DataColumn("LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLABEL)
            Me.columnOPTION_CD = New Global.System.Data.DataColumn("OPTION_CD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPTION_CD)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPRow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP As dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPDataTable)
        End Sub

        ''' <summary>ALBM_NM; an empty string when the value is null.</summary>
        Public Property ALBM_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.ALBM_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.ALBM_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.ALBM_NMColumn) = value
            End Set
        End Property

        ''' <summary>SZ_NM; an empty string when the value is null.</summary>
        Public Property SZ_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.SZ_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.SZ_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.SZ_NMColumn) = value
            End Set
        End Property

        ''' <summary>CVR_NM; an empty string when the value is null.</summary>
        Public Property CVR_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.CVR_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.CVR_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.CVR_NMColumn) = value
            End Set
        End Property

        ''' <summary>TMP_NM; an empty string when the value is null.</summary>
        Public Property TMP_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.TMP_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.TMP_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.TMP_NMColumn) = value
            End Set
        End Property

        ''' <summary>LABEL; an empty string when the value is null.</summary>
        Public Property LABEL() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.LABELColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.LABELColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.LABELColumn) = value
            End Set
        End Property

        ''' <summary>OPTION_CD; an empty string when the value is null.</summary>
        Public Property OPTION_CD() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.OPTION_CDColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.OPTION_CDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.OPTION_CDColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_HYOU_TEMP.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_IN_MEN.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_IN_MENDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_IN_MENRow)

        Private columnALBM_NM As Global.System.Data.DataColumn
        Private columnSZ_NM As Global.System.Data.DataColumn
        Private columnCVR_NM As Global.System.Data.DataColumn
        Private columnTXTR_NM As Global.System.Data.DataColumn
        Private columnLABEL As Global.System.Data.DataColumn
        Private columnOPTION_CD As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_IN_MEN"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property ALBM_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_NM
            End Get
        End Property

        Public ReadOnly Property SZ_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSZ_NM
            End Get
        End Property

        Public ReadOnly Property CVR_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCVR_NM
            End Get
        End Property

        Public ReadOnly Property TXTR_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTXTR_NM
            End Get
        End Property

        Public ReadOnly Property LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLABEL
            End Get
        End Property

        Public ReadOnly Property OPTION_CDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPTION_CD
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_IN_MENRow() As dbo_CSV_DATA_ALBUM_AL_IN_MENRow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_IN_MENRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_IN_MENDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_IN_MENDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_IN_MENDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALBM_NM = MyBase.Columns("ALBM_NM")
            Me.columnSZ_NM = MyBase.Columns("SZ_NM")
            Me.columnCVR_NM = MyBase.Columns("CVR_NM")
            Me.columnTXTR_NM = MyBase.Columns("TXTR_NM")
            Me.columnLABEL = MyBase.Columns("LABEL")
            Me.columnOPTION_CD = MyBase.Columns("OPTION_CD")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnALBM_NM = New Global.System.Data.DataColumn("ALBM_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_NM)
            Me.columnSZ_NM = New Global.System.Data.DataColumn("SZ_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSZ_NM)
            Me.columnCVR_NM = New Global.System.Data.DataColumn("CVR_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCVR_NM)
            Me.columnTXTR_NM = New Global.System.Data.DataColumn("TXTR_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTXTR_NM)
            Me.columnLABEL = New Global.System.Data.DataColumn("LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLABEL)
            Me.columnOPTION_CD = New Global.System.Data.DataColumn("OPTION_CD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPTION_CD)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_IN_MENRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_IN_MENRow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_IN_MEN.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_IN_MENRow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_IN_MEN As dbo_CSV_DATA_ALBUM_AL_IN_MENDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_IN_MENDataTable)
        End Sub

        ''' <summary>ALBM_NM; an empty string when the value is null.</summary>
        Public Property ALBM_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN.ALBM_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN.ALBM_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN.ALBM_NMColumn) = value
            End Set
        End Property

        ''' <summary>SZ_NM; an empty string when the value is null.</summary>
        Public Property SZ_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN.SZ_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN.SZ_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN.SZ_NMColumn) = value
            End Set
        End Property

        ''' <summary>CVR_NM; an empty string when the value is null.</summary>
        Public Property CVR_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN.CVR_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN.CVR_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN.CVR_NMColumn) = value
            End Set
        End Property

        ''' <summary>TXTR_NM; an empty string when the value is null.</summary>
        Public Property TXTR_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN.TXTR_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN.TXTR_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN.TXTR_NMColumn) = value
            End Set
        End Property

        ''' <summary>LABEL; an empty string when the value is null.</summary>
        Public Property LABEL() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN.LABELColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN.LABELColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN.LABELColumn) = value
            End Set
        End Property

        ''' <summary>OPTION_CD; an empty string when the value is null.</summary>
        Public Property OPTION_CD() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN.OPTION_CDColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN.OPTION_CDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN.OPTION_CDColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_IN_MEN' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_MEN.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_IN_UVMEN.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_IN_UVMENDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow)

        Private columnALBM_NM As Global.System.Data.DataColumn
        Private columnSZ_NM As Global.System.Data.DataColumn
        Private columnTXTR_NM As Global.System.Data.DataColumn
        Private columnCVR_NM As Global.System.Data.DataColumn
        Private columnLMNT_NM As Global.System.Data.DataColumn
        Private columnLABEL As Global.System.Data.DataColumn
        Private columnOPTION_CD As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_IN_UVMEN"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property ALBM_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_NM
            End Get
        End Property

        Public ReadOnly Property SZ_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSZ_NM
            End Get
        End Property

        Public ReadOnly Property TXTR_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTXTR_NM
            End Get
        End Property

        Public ReadOnly Property CVR_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCVR_NM
            End Get
        End Property

        Public ReadOnly Property LMNT_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLMNT_NM
            End Get
        End Property

        Public ReadOnly Property LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLABEL
            End Get
        End Property

        Public ReadOnly Property OPTION_CDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPTION_CD
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_IN_UVMENRow() As dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_IN_UVMENDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_IN_UVMENDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_IN_UVMENDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALBM_NM = MyBase.Columns("ALBM_NM")
            Me.columnSZ_NM = MyBase.Columns("SZ_NM")
            Me.columnTXTR_NM = MyBase.Columns("TXTR_NM")
            Me.columnCVR_NM = MyBase.Columns("CVR_NM")
            Me.columnLMNT_NM = MyBase.Columns("LMNT_NM")
            Me.columnLABEL = MyBase.Columns("LABEL")
            Me.columnOPTION_CD = MyBase.Columns("OPTION_CD")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnALBM_NM = New Global.System.Data.DataColumn("ALBM_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_NM)
            Me.columnSZ_NM = New Global.System.Data.DataColumn("SZ_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSZ_NM)
            Me.columnTXTR_NM = New Global.System.Data.DataColumn("TXTR_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTXTR_NM)
            Me.columnCVR_NM = New Global.System.Data.DataColumn("CVR_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCVR_NM)
            Me.columnLMNT_NM = New Global.System.Data.DataColumn("LMNT_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLMNT_NM)
            Me.columnLABEL = New Global.System.Data.DataColumn("LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLABEL)
            Me.columnOPTION_CD = New Global.System.Data.DataColumn("OPTION_CD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPTION_CD)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_IN_UVMEN.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_IN_UVMENRow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN As dbo_CSV_DATA_ALBUM_AL_IN_UVMENDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_IN_UVMENDataTable)
        End Sub

        ''' <summary>ALBM_NM; an empty string when the value is null.</summary>
        Public Property ALBM_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.ALBM_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.ALBM_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.ALBM_NMColumn) = value
            End Set
        End Property

        ''' <summary>SZ_NM; an empty string when the value is null.</summary>
        Public Property SZ_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.SZ_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.SZ_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.SZ_NMColumn) = value
            End Set
        End Property

        ''' <summary>TXTR_NM; an empty string when the value is null.</summary>
        Public Property TXTR_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.TXTR_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.TXTR_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.TXTR_NMColumn) = value
            End Set
        End Property

        ''' <summary>CVR_NM; an empty string when the value is null.</summary>
        Public Property CVR_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.CVR_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.CVR_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.CVR_NMColumn) = value
            End Set
        End Property

        ''' <summary>LMNT_NM; an empty string when the value is null.</summary>
        Public Property LMNT_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.LMNT_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.LMNT_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.LMNT_NMColumn) = value
            End Set
        End Property

        ''' <summary>LABEL; an empty string when the value is null.</summary>
        Public Property LABEL() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.LABELColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.LABELColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.LABELColumn) = value
            End Set
        End Property

        ''' <summary>OPTION_CD; an empty string when the value is null.</summary>
        Public Property OPTION_CD() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.OPTION_CDColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.OPTION_CDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.OPTION_CDColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_IN_UVMEN' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_IN_UVMEN.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_MINI.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_MINIDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_MINIRow)

        Private columnALBM_NM As Global.System.Data.DataColumn
        Private columnALBM_SZ As Global.System.Data.DataColumn
        Private columnPG_NM As Global.System.Data.DataColumn
        Private columnIN_UVMEN_NM As Global.System.Data.DataColumn
        Private columnMNBK_NM As Global.System.Data.DataColumn
        Private columnOPTION_CD As Global.System.Data.DataColumn
        Private columnRPRNT_CD As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_MINI"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property ALBM_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_NM
            End Get
        End Property

        Public ReadOnly Property ALBM_SZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_SZ
            End Get
        End Property

        Public ReadOnly Property PG_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPG_NM
            End Get
        End Property

        Public ReadOnly Property IN_UVMEN_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIN_UVMEN_NM
            End Get
        End Property

        Public ReadOnly Property MNBK_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMNBK_NM
            End Get
        End Property

        Public ReadOnly Property OPTION_CDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPTION_CD
            End Get
        End Property

        Public ReadOnly Property RPRNT_CDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRPRNT_CD
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_MINIRow() As dbo_CSV_DATA_ALBUM_AL_MINIRow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_MINIRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_MINIDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_MINIDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_MINIDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALBM_NM = MyBase.Columns("ALBM_NM")
            Me.columnALBM_SZ = MyBase.Columns("ALBM_SZ")
            Me.columnPG_NM = MyBase.Columns("PG_NM")
            Me.columnIN_UVMEN_NM = MyBase.Columns("IN_UVMEN_NM")
            Me.columnMNBK_NM = MyBase.Columns("MNBK_NM")
            Me.columnOPTION_CD = MyBase.Columns("OPTION_CD")
            Me.columnRPRNT_CD = MyBase.Columns("RPRNT_CD")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnALBM_NM = New Global.System.Data.DataColumn("ALBM_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_NM)
            Me.columnALBM_SZ = New Global.System.Data.DataColumn("ALBM_SZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_SZ)
            Me.columnPG_NM = New Global.System.Data.DataColumn("PG_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPG_NM)
            Me.columnIN_UVMEN_NM = New Global.System.Data.DataColumn("IN_UVMEN_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIN_UVMEN_NM)
            Me.columnMNBK_NM = New Global.System.Data.DataColumn("MNBK_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNBK_NM)
            Me.columnOPTION_CD = New Global.System.Data.DataColumn("OPTION_CD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPTION_CD)
            Me.columnRPRNT_CD = New Global.System.Data.DataColumn("RPRNT_CD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRPRNT_CD)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_MINIRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_MINIRow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_MINI.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_MINIRow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_MINI As dbo_CSV_DATA_ALBUM_AL_MINIDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_MINI = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_MINIDataTable)
        End Sub

        ''' <summary>ALBM_NM; an empty string when the value is null.</summary>
        Public Property ALBM_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.ALBM_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.ALBM_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.ALBM_NMColumn) = value
            End Set
        End Property

        ''' <summary>ALBM_SZ; an empty string when the value is null.</summary>
        Public Property ALBM_SZ() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.ALBM_SZColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.ALBM_SZColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.ALBM_SZColumn) = value
            End Set
        End Property

        ''' <summary>PG_NM; an empty string when the value is null.</summary>
        Public Property PG_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.PG_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.PG_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.PG_NMColumn) = value
            End Set
        End Property

        ''' <summary>IN_UVMEN_NM; an empty string when the value is null.</summary>
        Public Property IN_UVMEN_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.IN_UVMEN_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.IN_UVMEN_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.IN_UVMEN_NMColumn) = value
            End Set
        End Property

        ''' <summary>MNBK_NM; an empty string when the value is null.</summary>
        Public Property MNBK_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.MNBK_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.MNBK_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.MNBK_NMColumn) = value
            End Set
        End Property

        ''' <summary>OPTION_CD; an empty string when the value is null.</summary>
        Public Property OPTION_CD() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.OPTION_CDColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.OPTION_CDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.OPTION_CDColumn) = value
            End Set
        End Property

        ''' <summary>RPRNT_CD; an empty string when the value is null.</summary>
        Public Property RPRNT_CD() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.RPRNT_CDColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.RPRNT_CDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.RPRNT_CDColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_MINI' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_MINI.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_OPT.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_OPTDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_OPTRow)

        Private columnALBM_NM As Global.System.Data.DataColumn
        Private columnALBM_SZ As Global.System.Data.DataColumn
        Private columnPG_NM As Global.System.Data.DataColumn
        Private columnCVR_NM As Global.System.Data.DataColumn
        Private columnLMNT_NM As Global.System.Data.DataColumn
        Private columnDODAISI_COL As Global.System.Data.DataColumn
        Private columnALBM_OPTION_NM As Global.System.Data.DataColumn
        Private columnALBM_OPTION_CD As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_OPT"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property ALBM_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_NM
            End Get
        End Property

        Public ReadOnly Property ALBM_SZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_SZ
            End Get
        End Property

        Public ReadOnly Property PG_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPG_NM
            End Get
        End Property

        Public ReadOnly Property CVR_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCVR_NM
            End Get
        End Property

        Public ReadOnly Property LMNT_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLMNT_NM
            End Get
        End Property

        Public ReadOnly Property DODAISI_COLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDODAISI_COL
            End Get
        End Property

        Public ReadOnly Property ALBM_OPTION_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_OPTION_NM
            End Get
        End Property

        Public ReadOnly Property ALBM_OPTION_CDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_OPTION_CD
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_OPTRow() As dbo_CSV_DATA_ALBUM_AL_OPTRow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_OPTRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_OPTDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_OPTDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_OPTDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALBM_NM = MyBase.Columns("ALBM_NM")
            Me.columnALBM_SZ = MyBase.Columns("ALBM_SZ")
            Me.columnPG_NM = MyBase.Columns("PG_NM")
            Me.columnCVR_NM = MyBase.Columns("CVR_NM")
            Me.columnLMNT_NM = MyBase.Columns("LMNT_NM")
            Me.columnDODAISI_COL = MyBase.Columns("DODAISI_COL")
            Me.columnALBM_OPTION_NM = MyBase.Columns("ALBM_OPTION_NM")
            Me.columnALBM_OPTION_CD = MyBase.Columns("ALBM_OPTION_CD")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnALBM_NM = New Global.System.Data.DataColumn("ALBM_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_NM)
            Me.columnALBM_SZ = New Global.System.Data.DataColumn("ALBM_SZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_SZ)
            Me.columnPG_NM = New Global.System.Data.DataColumn("PG_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPG_NM)
            Me.columnCVR_NM = New Global.System.Data.DataColumn("CVR_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCVR_NM)
            Me.columnLMNT_NM = New Global.System.Data.DataColumn("LMNT_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLMNT_NM)
            Me.columnDODAISI_COL = New Global.System.Data.DataColumn("DODAISI_COL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDODAISI_COL)
            Me.columnALBM_OPTION_NM = New Global.System.Data.DataColumn("ALBM_OPTION_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_OPTION_NM)
            Me.columnALBM_OPTION_CD = New Global.System.Data.DataColumn("ALBM_OPTION_CD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_OPTION_CD)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_OPTRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_OPTRow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_OPT.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_OPTRow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_OPT As dbo_CSV_DATA_ALBUM_AL_OPTDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_OPT = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_OPTDataTable)
        End Sub

        ''' <summary>ALBM_NM; an empty string when the value is null.</summary>
        Public Property ALBM_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.ALBM_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.ALBM_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.ALBM_NMColumn) = value
            End Set
        End Property

        ''' <summary>ALBM_SZ; an empty string when the value is null.</summary>
        Public Property ALBM_SZ() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.ALBM_SZColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.ALBM_SZColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.ALBM_SZColumn) = value
            End Set
        End Property

        ''' <summary>PG_NM; an empty string when the value is null.</summary>
        Public Property PG_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.PG_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.PG_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.PG_NMColumn) = value
            End Set
        End Property

        ''' <summary>CVR_NM; an empty string when the value is null.</summary>
        Public Property CVR_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.CVR_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.CVR_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.CVR_NMColumn) = value
            End Set
        End Property

        ''' <summary>LMNT_NM; an empty string when the value is null.</summary>
        Public Property LMNT_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.LMNT_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.LMNT_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.LMNT_NMColumn) = value
            End Set
        End Property

        ''' <summary>DODAISI_COL; an empty string when the value is null.</summary>
        Public Property DODAISI_COL() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.DODAISI_COLColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.DODAISI_COLColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.DODAISI_COLColumn) = value
            End Set
        End Property

        ''' <summary>ALBM_OPTION_NM; an empty string when the value is null.</summary>
        Public Property ALBM_OPTION_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.ALBM_OPTION_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.ALBM_OPTION_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.ALBM_OPTION_NMColumn) = value
            End Set
        End Property

        ''' <summary>ALBM_OPTION_CD; an empty string when the value is null.</summary>
        Public Property ALBM_OPTION_CD() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.ALBM_OPTION_CDColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.ALBM_OPTION_CDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.ALBM_OPTION_CDColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_OPT' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QURow)

        Private columnOPTION_NM As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property OPTION_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPTION_NM
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QURow() As dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QURow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QURow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnOPTION_NM = MyBase.Columns("OPTION_NM")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnOPTION_NM = New Global.System.Data.DataColumn("OPTION_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPTION_NM)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QURow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QURow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QURow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU As dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUDataTable)
        End Sub

        ''' <summary>OPTION_NM; an empty string when the value is null.</summary>
        Public Property OPTION_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU.OPTION_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU.OPTION_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU.OPTION_NMColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QURow)

        Private columnOPTION_NM As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property OPTION_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPTION_NM
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QURow() As dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QURow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QURow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnOPTION_NM = MyBase.Columns("OPTION_NM")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnOPTION_NM = New Global.System.Data.DataColumn("OPTION_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPTION_NM)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QURow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QURow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QURow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU As dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUDataTable)
        End Sub

        ''' <summary>OPTION_NM; an empty string when the value is null.</summary>
        Public Property OPTION_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU.OPTION_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU.OPTION_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU.OPTION_NMColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUADataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUARow)

        Private columnOPTION_NM As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property OPTION_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPTION_NM
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUARow() As dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUARow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUARow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUADataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUADataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUADataTable()
        End Function

        Friend Sub InitVars()
            Me.columnOPTION_NM = MyBase.Columns("OPTION_NM")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnOPTION_NM = New Global.System.Data.DataColumn("OPTION_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPTION_NM)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUARow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUARow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUARow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA As dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUADataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUADataTable)
        End Sub

        ''' <summary>OPTION_NM; an empty string when the value is null.</summary>
        Public Property OPTION_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA.OPTION_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA.OPTION_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA.OPTION_NMColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_ORDER_NUM.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_ORDER_NUMDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_ORDER_NUMRow)

        Private columnALBM_NM As Global.System.Data.DataColumn
        Private columnLABEL As Global.System.Data.DataColumn
        Private columnUNIT_NM As Global.System.Data.DataColumn
        Private columnTYPE As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_ORDER_NUM"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property ALBM_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_NM
            End Get
        End Property

        Public ReadOnly Property LABELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLABEL
            End Get
        End Property

        Public ReadOnly Property UNIT_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNIT_NM
            End Get
        End Property

        Public ReadOnly Property TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTYPE
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_ORDER_NUMRow() As dbo_CSV_DATA_ALBUM_AL_ORDER_NUMRow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_ORDER_NUMRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_ORDER_NUMDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_ORDER_NUMDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_ORDER_NUMDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALBM_NM = MyBase.Columns("ALBM_NM")
            Me.columnLABEL = MyBase.Columns("LABEL")
            Me.columnUNIT_NM = MyBase.Columns("UNIT_NM")
            Me.columnTYPE = MyBase.Columns("TYPE")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnALBM_NM = New Global.System.Data.DataColumn("ALBM_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_NM)
            Me.columnLABEL = New Global.System.Data.DataColumn("LABEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLABEL)
            Me.columnUNIT_NM = New Global.System.Data.DataColumn("UNIT_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIT_NM)
            Me.columnTYPE = New Global.System.Data.DataColumn("TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYPE)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_ORDER_NUMRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_ORDER_NUMRow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_ORDER_NUM.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_ORDER_NUMRow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM As dbo_CSV_DATA_ALBUM_AL_ORDER_NUMDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_ORDER_NUMDataTable)
        End Sub

        ''' <summary>ALBM_NM; an empty string when the value is null.</summary>
        Public Property ALBM_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM.ALBM_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM.ALBM_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM.ALBM_NMColumn) = value
            End Set
        End Property

        ''' <summary>LABEL; an empty string when the value is null.</summary>
        Public Property LABEL() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM.LABELColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM.LABELColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM.LABELColumn) = value
            End Set
        End Property

        ''' <summary>UNIT_NM; an empty string when the value is null.</summary>
        Public Property UNIT_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM.UNIT_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM.UNIT_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM.UNIT_NMColumn) = value
            End Set
        End Property

        ''' <summary>TYPE; an empty string when the value is null.</summary>
        Public Property TYPE() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM.TYPEColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM.TYPEColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM.TYPEColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_ORDER_NUM' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_ORDER_NUM.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_PAGE.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_PAGEDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_PAGERow)

        Private columnALBM_NM As Global.System.Data.DataColumn
        Private columnSZ_NM As Global.System.Data.DataColumn
        Private columnPG_NM As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_PAGE"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property ALBM_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_NM
            End Get
        End Property

        Public ReadOnly Property SZ_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSZ_NM
            End Get
        End Property

        Public ReadOnly Property PG_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPG_NM
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_PAGERow() As dbo_CSV_DATA_ALBUM_AL_PAGERow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_PAGERow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_PAGEDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_PAGEDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_PAGEDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALBM_NM = MyBase.Columns("ALBM_NM")
            Me.columnSZ_NM = MyBase.Columns("SZ_NM")
            Me.columnPG_NM = MyBase.Columns("PG_NM")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnALBM_NM = New Global.System.Data.DataColumn("ALBM_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_NM)
            Me.columnSZ_NM = New Global.System.Data.DataColumn("SZ_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSZ_NM)
            Me.columnPG_NM = New Global.System.Data.DataColumn("PG_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPG_NM)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_PAGERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_PAGERow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_PAGE.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_PAGERow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_PAGE As dbo_CSV_DATA_ALBUM_AL_PAGEDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_PAGE = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_PAGEDataTable)
        End Sub

        ''' <summary>ALBM_NM; an empty string when the value is null.</summary>
        Public Property ALBM_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_PAGE.ALBM_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_PAGE.ALBM_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_PAGE.ALBM_NMColumn) = value
            End Set
        End Property

        ''' <summary>SZ_NM; an empty string when the value is null.</summary>
        Public Property SZ_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_PAGE.SZ_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_PAGE.SZ_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_PAGE.SZ_NMColumn) = value
            End Set
        End Property

        ''' <summary>PG_NM; an empty string when the value is null.</summary>
        Public Property PG_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_PAGE.PG_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_PAGE.PG_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_PAGE.PG_NMColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_PAGE.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_PAGE' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_PAGE.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATEDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATERow)

        Private columnALBM_NM As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property ALBM_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_NM
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATERow() As dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATERow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATERow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATEDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATEDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATEDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALBM_NM = MyBase.Columns("ALBM_NM")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnALBM_NM = New Global.System.Data.DataColumn("ALBM_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_NM)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATERow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATERow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE As dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATEDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATEDataTable)
        End Sub

        ''' <summary>ALBM_NM; an empty string when the value is null.</summary>
        Public Property ALBM_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE.ALBM_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE.ALBM_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE.ALBM_NMColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_AL_SIZE.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_SIZEDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_AL_SIZERow)

        Private columnALBM_NM As Global.System.Data.DataColumn
        Private columnSZ_NM As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_AL_SIZE"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property ALBM_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_NM
            End Get
        End Property

        Public ReadOnly Property SZ_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSZ_NM
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_AL_SIZERow() As dbo_CSV_DATA_ALBUM_AL_SIZERow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_AL_SIZERow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_AL_SIZEDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_AL_SIZEDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_AL_SIZEDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALBM_NM = MyBase.Columns("ALBM_NM")
            Me.columnSZ_NM = MyBase.Columns("SZ_NM")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnALBM_NM = New Global.System.Data.DataColumn("ALBM_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_NM)
            Me.columnSZ_NM = New Global.System.Data.DataColumn("SZ_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSZ_NM)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_AL_SIZERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_AL_SIZERow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_AL_SIZE.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_SIZERow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_AL_SIZE As dbo_CSV_DATA_ALBUM_AL_SIZEDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_AL_SIZE = CType(Me.Table, dbo_CSV_DATA_ALBUM_AL_SIZEDataTable)
        End Sub

        ''' <summary>ALBM_NM; an empty string when the value is null.</summary>
        Public Property ALBM_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_SIZE.ALBM_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_SIZE.ALBM_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_SIZE.ALBM_NMColumn) = value
            End Set
        End Property

        ''' <summary>SZ_NM; an empty string when the value is null.</summary>
        Public Property SZ_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_AL_SIZE.SZ_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_SIZE.SZ_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_SIZE.SZ_NMColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_AL_SIZE.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_AL_SIZE' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_AL_SIZE.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_CSV_DATA_ALBUM_MAS_SIZE.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_MAS_SIZEDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_CSV_DATA_ALBUM_MAS_SIZERow)

        Private columnSZ_NM As Global.System.Data.DataColumn
        Private columnREAL_SZ_NM As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_CSV_DATA_ALBUM_MAS_SIZE"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property SZ_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSZ_NM
            End Get
        End Property

        Public ReadOnly Property REAL_SZ_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREAL_SZ_NM
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_CSV_DATA_ALBUM_MAS_SIZERow() As dbo_CSV_DATA_ALBUM_MAS_SIZERow
            Return CType(Me.NewRow(), dbo_CSV_DATA_ALBUM_MAS_SIZERow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_CSV_DATA_ALBUM_MAS_SIZEDataTable = CType(MyBase.Clone(), dbo_CSV_DATA_ALBUM_MAS_SIZEDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_CSV_DATA_ALBUM_MAS_SIZEDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnSZ_NM = MyBase.Columns("SZ_NM")
            Me.columnREAL_SZ_NM = MyBase.Columns("REAL_SZ_NM")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnSZ_NM = New Global.System.Data.DataColumn("SZ_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSZ_NM)
            Me.columnREAL_SZ_NM = New Global.System.Data.DataColumn("REAL_SZ_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREAL_SZ_NM)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_CSV_DATA_ALBUM_MAS_SIZERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_CSV_DATA_ALBUM_MAS_SIZERow)
        End Function
    End Class

    ''' <summary>Row of dbo_CSV_DATA_ALBUM_MAS_SIZE.</summary>
    Partial Public Class dbo_CSV_DATA_ALBUM_MAS_SIZERow
        Inherits Global.System.Data.DataRow

        Private tabledbo_CSV_DATA_ALBUM_MAS_SIZE As dbo_CSV_DATA_ALBUM_MAS_SIZEDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_CSV_DATA_ALBUM_MAS_SIZE = CType(Me.Table, dbo_CSV_DATA_ALBUM_MAS_SIZEDataTable)
        End Sub

        ''' <summary>SZ_NM; an empty string when the value is null.</summary>
        Public Property SZ_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_MAS_SIZE.SZ_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_MAS_SIZE.SZ_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_MAS_SIZE.SZ_NMColumn) = value
            End Set
        End Property

        ''' <summary>REAL_SZ_NM; an empty string when the value is null.</summary>
        Public Property REAL_SZ_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_CSV_DATA_ALBUM_MAS_SIZE.REAL_SZ_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_MAS_SIZE.REAL_SZ_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_CSV_DATA_ALBUM_MAS_SIZE.REAL_SZ_NMColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_CSV_DATA_ALBUM_MAS_SIZE.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_CSV_DATA_ALBUM_MAS_SIZE' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_CSV_DATA_ALBUM_MAS_SIZE.IDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table dbo_SV_DATA_ALBUM_AL_MINI_COL.</summary>
    Partial Public Class dbo_SV_DATA_ALBUM_AL_MINI_COLDataTable
        Inherits Global.System.Data.TypedTableBase(Of dbo_SV_DATA_ALBUM_AL_MINI_COLRow)

        Private columnALBM_NM As Global.System.Data.DataColumn
        Private columnALBM_SZ As Global.System.Data.DataColumn
        Private columnMNBK_NM As Global.System.Data.DataColumn
        Private columnMNBK_OPTIN_NM As Global.System.Data.DataColumn
        Private columnOPTION_CD As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dbo_SV_DATA_ALBUM_AL_MINI_COL"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property ALBM_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_NM
            End Get
        End Property

        Public ReadOnly Property ALBM_SZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALBM_SZ
            End Get
        End Property

        Public ReadOnly Property MNBK_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMNBK_NM
            End Get
        End Property

        Public ReadOnly Property MNBK_OPTIN_NMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMNBK_OPTIN_NM
            End Get
        End Property

        Public ReadOnly Property OPTION_CDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOPTION_CD
            End Get
        End Property

        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public Function Newdbo_SV_DATA_ALBUM_AL_MINI_COLRow() As dbo_SV_DATA_ALBUM_AL_MINI_COLRow
            Return CType(Me.NewRow(), dbo_SV_DATA_ALBUM_AL_MINI_COLRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dbo_SV_DATA_ALBUM_AL_MINI_COLDataTable = CType(MyBase.Clone(), dbo_SV_DATA_ALBUM_AL_MINI_COLDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dbo_SV_DATA_ALBUM_AL_MINI_COLDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnALBM_NM = MyBase.Columns("ALBM_NM")
            Me.columnALBM_SZ = MyBase.Columns("ALBM_SZ")
            Me.columnMNBK_NM = MyBase.Columns("MNBK_NM")
            Me.columnMNBK_OPTIN_NM = MyBase.Columns("MNBK_OPTIN_NM")
            Me.columnOPTION_CD = MyBase.Columns("OPTION_CD")
            Me.columnID = MyBase.Columns("ID")
        End Sub

        Private Sub InitClass()
            Me.columnALBM_NM = New Global.System.Data.DataColumn("ALBM_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_NM)
            Me.columnALBM_SZ = New Global.System.Data.DataColumn("ALBM_SZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALBM_SZ)
            Me.columnMNBK_NM = New Global.System.Data.DataColumn("MNBK_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNBK_NM)
            Me.columnMNBK_OPTIN_NM = New Global.System.Data.DataColumn("MNBK_OPTIN_NM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMNBK_OPTIN_NM)
            Me.columnOPTION_CD = New Global.System.Data.DataColumn("OPTION_CD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPTION_CD)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = 1
            Me.columnID.AutoIncrementStep = 1
            Me.columnID.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dbo_SV_DATA_ALBUM_AL_MINI_COLRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dbo_SV_DATA_ALBUM_AL_MINI_COLRow)
        End Function
    End Class

    ''' <summary>Row of dbo_SV_DATA_ALBUM_AL_MINI_COL.</summary>
    Partial Public Class dbo_SV_DATA_ALBUM_AL_MINI_COLRow
        Inherits Global.System.Data.DataRow

        Private tabledbo_SV_DATA_ALBUM_AL_MINI_COL As dbo_SV_DATA_ALBUM_AL_MINI_COLDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL = CType(Me.Table, dbo_SV_DATA_ALBUM_AL_MINI_COLDataTable)
        End Sub

        ''' <summary>ALBM_NM; an empty string when the value is null.</summary>
        Public Property ALBM_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL.ALBM_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL.ALBM_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL.ALBM_NMColumn) = value
            End Set
        End Property

        ''' <summary>ALBM_SZ; an empty string when the value is null.</summary>
        Public Property ALBM_SZ() As String
            Get
                If Me.IsNull(Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL.ALBM_SZColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL.ALBM_SZColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL.ALBM_SZColumn) = value
            End Set
        End Property

        ''' <summary>MNBK_NM; an empty string when the value is null.</summary>
        Public Property MNBK_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL.MNBK_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL.MNBK_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL.MNBK_NMColumn) = value
            End Set
        End Property

        ''' <summary>MNBK_OPTIN_NM; an empty string when the value is null.</summary>
        Public Property MNBK_OPTIN_NM() As String
            Get
                If Me.IsNull(Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL.MNBK_OPTIN_NMColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL.MNBK_OPTIN_NMColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL.MNBK_OPTIN_NMColumn) = value
            End Set
        End Property

        ''' <summary>OPTION_CD; an empty string when the value is null.</summary>
        Public Property OPTION_CD() As String
            Get
                If Me.IsNull(Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL.OPTION_CDColumn) Then Return String.Empty
                Return CType(Me(Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL.OPTION_CDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL.OPTION_CDColumn) = value
            End Set
        End Property

        Public Property ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL.IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'dbo_SV_DATA_ALBUM_AL_MINI_COL' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabledbo_SV_DATA_ALBUM_AL_MINI_COL.IDColumn) = value
            End Set
        End Property
    End Class

End Class

Namespace ALBUM_DBDataSetTableAdapters

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_ALBUM of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUMDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODEDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_BASE_COL of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COLDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_BB_STYLE of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLEDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_BOX of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOXDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_BOX_COL of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COLDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_HYOU of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOUDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_HYOU_COL of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COLDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_HYOU_ID of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_IDDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_IN_MEN of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_MENDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_IN_UVMEN of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMENDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_MINI of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_MINITableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_MINIDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_OPT of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPTDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUADataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_ORDER_NUM of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUMDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_PAGE of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PAGEDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATETableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATEDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_AL_SIZE of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_AL_SIZEDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_CSV_DATA_ALBUM_MAS_SIZE of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_CSV_DATA_ALBUM_MAS_SIZEDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table dbo_SV_DATA_ALBUM_AL_MINI_COL of the ALBUM_DB database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.ALBUM_DBDataSet.dbo_SV_DATA_ALBUM_AL_MINI_COLDataTable)

        Public Sub New()
            MyBase.New("ALBUM_DB", "System.Data.OleDb", "ID", False)
        End Sub
    End Class

    ''' <summary>Writes the changes of several tables in one transaction.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class TableAdapterManager
        Inherits Global.DALNOLOR.DbTableAdapterManager

        Private _dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter As dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter As dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter As dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter As dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter As dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter As dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter As dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter As dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter As dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter As dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter As dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter As dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter As dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter As dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_MINITableAdapter As dbo_CSV_DATA_ALBUM_AL_MINITableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter As dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter As dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter As dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter As dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter As dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter As dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATETableAdapter As dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATETableAdapter
        Private _dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter As dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter
        Private _dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter As dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter
        Private _dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter As dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter

        Public Property dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter() As dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter() As dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter() As dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter() As dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter() As dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter() As dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter() As dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter() As dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter() As dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter() As dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter() As dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter() As dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter() As dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter() As dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_MINITableAdapter() As dbo_CSV_DATA_ALBUM_AL_MINITableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_MINITableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_MINITableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_MINITableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter() As dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter() As dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter() As dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter() As dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter() As dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter() As dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATETableAdapter() As dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATETableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATETableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATETableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATETableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter() As dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter)
                Me._dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter = value
            End Set
        End Property

        Public Property dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter() As dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter
            Get
                Return Me._dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter
            End Get
            Set(ByVal value As dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter)
                Me._dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter = value
            End Set
        End Property

        Public Property dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter() As dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter
            Get
                Return Me._dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter
            End Get
            Set(ByVal value As dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter)
                Me._dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter = value
            End Set
        End Property

        ''' <summary>Writes every pending change of the tables whose adapter is set.</summary>
        Public Function UpdateAll(ByVal dataSet As Global.DALNOLOR.ALBUM_DBDataSet) As Integer
            If dataSet Is Nothing Then Throw New Global.System.ArgumentNullException("dataSet")
            Return Me.UpdateTables(dataSet,
                New Global.DALNOLOR.DbTableAdapterBase() {Me._dbo_CSV_DATA_ALBUM_AL_ALBUMTableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_ALBUM_CODETableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_BASE_COLTableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_BB_STYLETableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_BOXTableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_BOX_COLTableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_HYOUTableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADDTableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_HYOU_COLTableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_HYOU_IDTableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_HYOU_SECOLTableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_HYOU_TEMPTableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_IN_MENTableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_IN_UVMENTableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_MINITableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_OPTTableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QUTableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUTableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUATableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_ORDER_NUMTableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_PAGETableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATETableAdapter, Me._dbo_CSV_DATA_ALBUM_AL_SIZETableAdapter, Me._dbo_CSV_DATA_ALBUM_MAS_SIZETableAdapter, Me._dbo_SV_DATA_ALBUM_AL_MINI_COLTableAdapter},
                New Global.System.Data.DataTable() {dataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM, dataSet.dbo_CSV_DATA_ALBUM_AL_ALBUM_CODE, dataSet.dbo_CSV_DATA_ALBUM_AL_BASE_COL, dataSet.dbo_CSV_DATA_ALBUM_AL_BB_STYLE, dataSet.dbo_CSV_DATA_ALBUM_AL_BOX, dataSet.dbo_CSV_DATA_ALBUM_AL_BOX_COL, dataSet.dbo_CSV_DATA_ALBUM_AL_HYOU, dataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_AUTOADD, dataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_COL, dataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_ID, dataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_SECOL, dataSet.dbo_CSV_DATA_ALBUM_AL_HYOU_TEMP, dataSet.dbo_CSV_DATA_ALBUM_AL_IN_MEN, dataSet.dbo_CSV_DATA_ALBUM_AL_IN_UVMEN, dataSet.dbo_CSV_DATA_ALBUM_AL_MINI, dataSet.dbo_CSV_DATA_ALBUM_AL_OPT, dataSet.dbo_CSV_DATA_ALBUM_AL_OPT_ORDER_QU, dataSet.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QU, dataSet.dbo_CSV_DATA_ALBUM_AL_OPT_PAGE_QUA, dataSet.dbo_CSV_DATA_ALBUM_AL_ORDER_NUM, dataSet.dbo_CSV_DATA_ALBUM_AL_PAGE, dataSet.dbo_CSV_DATA_ALBUM_AL_PUT_NAMEDATE, dataSet.dbo_CSV_DATA_ALBUM_AL_SIZE, dataSet.dbo_CSV_DATA_ALBUM_MAS_SIZE, dataSet.dbo_SV_DATA_ALBUM_AL_MINI_COL})
        End Function
    End Class

End Namespace
