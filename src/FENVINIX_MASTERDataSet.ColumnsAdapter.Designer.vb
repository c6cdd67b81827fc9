' FENVINIX_MASTERDataSet: the parts the six generated pieces (FENVINIX_MASTERDataSet*.Designer.vb)
' lack: the DataSet shell with its PCTORHK_DB table, the table's constructor and column
' properties, the row-change event types, the IsNull/SetNull tail of the row, and the
' TableAdapters (customer look-up by code on the FENVINIX_MASTER database, setting
' My.Settings.FENVINIX_MASTER).

<Global.System.ComponentModel.DesignerCategoryAttribute("code"),
 Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class FENVINIX_MASTERDataSet
    Inherits Global.System.Data.DataSet

    Private tablePCTORHK_DB As PCTORHK_DBDataTable

    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property PCTORHK_DB() As PCTORHK_DBDataTable
        Get
            Return Me.tablePCTORHK_DB
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As FENVINIX_MASTERDataSet = CType(MyBase.Clone(), FENVINIX_MASTERDataSet)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tablePCTORHK_DB = CType(MyBase.Tables("PCTORHK_DB"), PCTORHK_DBDataTable)
        If Me.tablePCTORHK_DB IsNot Nothing Then Me.tablePCTORHK_DB.InitVars()
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "FENVINIX_MASTERDataSet"
        Me.EnforceConstraints = True
        Me.tablePCTORHK_DB = New PCTORHK_DBDataTable()
        MyBase.Tables.Add(Me.tablePCTORHK_DB)
    End Sub

    Public Delegate Sub PCTORHK_DBRowChangeEventHandler(ByVal sender As Object, ByVal e As PCTORHK_DBRowChangeEvent)

    ''' <summary>Arguments of the PCTORHK_DB row events: the row and what happened to it.</summary>
    Public Class PCTORHK_DBRowChangeEvent
        Inherits Global.System.EventArgs

        Private ReadOnly eventRow As PCTORHK_DBRow
        Private ReadOnly eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As PCTORHK_DBRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As PCTORHK_DBRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Partial Public Class PCTORHK_DBDataTable
        Inherits Global.System.Data.TypedTableBase(Of PCTORHK_DBRow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "PCTORHK_DB"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property MFA_TOKCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_TOKCD
            End Get
        End Property

        Public ReadOnly Property MFA_TOKNMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_TOKNM
            End Get
        End Property

        Public ReadOnly Property MFA_TOKRKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_TOKRK
            End Get
        End Property

        Public ReadOnly Property MFA_TKKNM1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_TKKNM1
            End Get
        End Property

        Public ReadOnly Property MFA_TKKNM2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_TKKNM2
            End Get
        End Property

        Public ReadOnly Property MFA_YUBINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YUBIN
            End Get
        End Property

        Public ReadOnly Property MFA_ADRES1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_ADRES1
            End Get
        End Property

        Public ReadOnly Property MFA_ADRES2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_ADRES2
            End Get
        End Property

        Public ReadOnly Property MFA_SIMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SIME
            End Get
        End Property

        Public ReadOnly Property MFA_TELColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_TEL
            End Get
        End Property

        Public ReadOnly Property MFA_FAXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_FAX
            End Get
        End Property

        Public ReadOnly Property MFA_FKISUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_FKISU
            End Get
        End Property

        Public ReadOnly Property MFA_SDSCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SDSCD
            End Get
        End Property

        Public ReadOnly Property MFA_DSKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_DSKBN
            End Get
        End Property

        Public ReadOnly Property MFA_DNOKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_DNOKBN
            End Get
        End Property

        Public ReadOnly Property MFA_DNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_DNO
            End Get
        End Property

        Public ReadOnly Property MFA_NTKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_NTKBN
            End Get
        End Property

        Public ReadOnly Property MFA_UKKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_UKKBN
            End Get
        End Property

        Public ReadOnly Property MFA_TAXKN1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_TAXKN1
            End Get
        End Property

        Public ReadOnly Property MFA_TAXKN2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_TAXKN2
            End Get
        End Property

        Public ReadOnly Property MFA_UKSYAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_UKSYA
            End Get
        End Property

        Public ReadOnly Property MFA_SKKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SKKBN
            End Get
        End Property

        Public ReadOnly Property MFA_SKTUKIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SKTUKI
            End Get
        End Property

        Public ReadOnly Property MFA_SKHIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SKHI
            End Get
        End Property

        Public ReadOnly Property MFA_TKKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_TKKBN
            End Get
        End Property

        Public ReadOnly Property MFA_CSCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_CSCD
            End Get
        End Property

        Public ReadOnly Property MFA_DMNMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_DMNM
            End Get
        End Property

        Public ReadOnly Property MFA_SHKBN1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SHKBN1
            End Get
        End Property

        Public ReadOnly Property MFA_SHKBN2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SHKBN2
            End Get
        End Property

        Public ReadOnly Property MFA_SHKBN3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SHKBN3
            End Get
        End Property

        Public ReadOnly Property MFA_SHKBN4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SHKBN4
            End Get
        End Property

        Public ReadOnly Property MFA_SHKBN5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SHKBN5
            End Get
        End Property

        Public ReadOnly Property MFA_SHKBN6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SHKBN6
            End Get
        End Property

        Public ReadOnly Property MFA_SHKBN7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SHKBN7
            End Get
        End Property

        Public ReadOnly Property MFA_SHKBN8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SHKBN8
            End Get
        End Property

        Public ReadOnly Property MFA_HONTENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_HONTEN
            End Get
        End Property

        Public ReadOnly Property MFA_EIGCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_EIGCD
            End Get
        End Property

        Public ReadOnly Property MFA_HIKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_HIKBN
            End Get
        End Property

        Public ReadOnly Property MFA_TOKREIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_TOKREI
            End Get
        End Property

        Public ReadOnly Property MFA_SKMEIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SKMEI
            End Get
        End Property

        Public ReadOnly Property MFA_TKSEIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_TKSEI
            End Get
        End Property

        Public ReadOnly Property MFA_HTJUNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_HTJUN
            End Get
        End Property

        Public ReadOnly Property MFA_SHKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SHKBN
            End Get
        End Property

        Public ReadOnly Property MFA_BKKETAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_BKKETA
            End Get
        End Property

        Public ReadOnly Property MFA_OKURIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_OKURI
            End Get
        End Property

        Public ReadOnly Property MFA_FCSCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_FCSCD
            End Get
        End Property

        Public ReadOnly Property MFA_HKSBRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_HKSBR
            End Get
        End Property

        Public ReadOnly Property MFA_GTKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_GTKBN
            End Get
        End Property

        Public ReadOnly Property MFA_SDFMTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SDFMT
            End Get
        End Property

        Public ReadOnly Property MFA_MEIGYOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_MEIGYO
            End Get
        End Property

        Public ReadOnly Property MFA_INKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_INKBN
            End Get
        End Property

        Public ReadOnly Property MFA_SNJKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SNJKBN
            End Get
        End Property

        Public ReadOnly Property MFA_SYATNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SYATNO
            End Get
        End Property

        Public ReadOnly Property MFA_TRHCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_TRHCD
            End Get
        End Property

        Public ReadOnly Property MFA_WSKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_WSKBN
            End Get
        End Property

        Public ReadOnly Property MFA_SMKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SMKBN
            End Get
        End Property

        Public ReadOnly Property MFA_CSKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_CSKBN
            End Get
        End Property

        Public ReadOnly Property MFA_PCLKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_PCLKBN
            End Get
        End Property

        Public ReadOnly Property MFA_NENGJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_NENGJ
            End Get
        End Property

        Public ReadOnly Property MFA_HSKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_HSKBN
            End Get
        End Property

        Public ReadOnly Property MFA_YOBIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YOBI
            End Get
        End Property

        Public ReadOnly Property MFA_RHKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_RHKBN
            End Get
        End Property

        Public ReadOnly Property MFA_RKINGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_RKING
            End Get
        End Property

        Public ReadOnly Property MFA_SNKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SNKBN
            End Get
        End Property

        Public ReadOnly Property MFA_KHKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_KHKBN
            End Get
        End Property

        Public ReadOnly Property MFA_SPNKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SPNKBN
            End Get
        End Property

        Public ReadOnly Property MFA_YUBIN2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YUBIN2
            End Get
        End Property

        Public ReadOnly Property MFA_SYKOZAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SYKOZA
            End Get
        End Property

        Public ReadOnly Property MFA_GENZ1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_GENZ1
            End Get
        End Property

        Public ReadOnly Property MFA_GENZ2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_GENZ2
            End Get
        End Property

        Public ReadOnly Property MFA_GENZ3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_GENZ3
            End Get
        End Property

        Public ReadOnly Property MFA_GENZ4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_GENZ4
            End Get
        End Property

        Public ReadOnly Property MFA_GENZ5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_GENZ5
            End Get
        End Property

        Public ReadOnly Property MFA_GENZ6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_GENZ6
            End Get
        End Property

        Public ReadOnly Property MFA_GENZ7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_GENZ7
            End Get
        End Property

        Public ReadOnly Property MFA_GENZ8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_GENZ8
            End Get
        End Property

        Public ReadOnly Property MFA_GENZ9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_GENZ9
            End Get
        End Property

        Public ReadOnly Property MFA_GENZ10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_GENZ10
            End Get
        End Property

        Public ReadOnly Property MFA_PJDKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_PJDKBN
            End Get
        End Property

        Public ReadOnly Property MFA_PLNSKNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_PLNSKN
            End Get
        End Property

        Public ReadOnly Property MFA_SKSOUFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SKSOUF
            End Get
        End Property

        Public ReadOnly Property MFA_SPKBNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_SPKBN
            End Get
        End Property

        Public ReadOnly Property MFA_LSTFYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_LSTFY
            End Get
        End Property

        Public ReadOnly Property MFA_KSUMUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_KSUMU
            End Get
        End Property

        Public ReadOnly Property MFA_EGPCD1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_EGPCD1
            End Get
        End Property

        Public ReadOnly Property MFA_EGPRT1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_EGPRT1
            End Get
        End Property

        Public ReadOnly Property MFA_EGPCD2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_EGPCD2
            End Get
        End Property

        Public ReadOnly Property MFA_EGPRT2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_EGPRT2
            End Get
        End Property

        Public ReadOnly Property MFA_EGSYA1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_EGSYA1
            End Get
        End Property

        Public ReadOnly Property MFA_EGSYR1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_EGSYR1
            End Get
        End Property

        Public ReadOnly Property MFA_EGSYA2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_EGSYA2
            End Get
        End Property

        Public ReadOnly Property MFA_EGSYR2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_EGSYR2
            End Get
        End Property

        Public ReadOnly Property MFA_EGSYA3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_EGSYA3
            End Get
        End Property

        Public ReadOnly Property MFA_EGSYR3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_EGSYR3
            End Get
        End Property

        Public ReadOnly Property MFA_YJKN1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YJKN1
            End Get
        End Property

        Public ReadOnly Property MFA_YJKN2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YJKN2
            End Get
        End Property

        Public ReadOnly Property MFA_YJKN3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YJKN3
            End Get
        End Property

        Public ReadOnly Property MFA_YJKN4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YJKN4
            End Get
        End Property

        Public ReadOnly Property MFA_YJKN5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YJKN5
            End Get
        End Property

        Public ReadOnly Property MFA_YJKN6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YJKN6
            End Get
        End Property

        Public ReadOnly Property MFA_YJKN7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YJKN7
            End Get
        End Property

        Public ReadOnly Property MFA_YJKN8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YJKN8
            End Get
        End Property

        Public ReadOnly Property MFA_YJKN9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YJKN9
            End Get
        End Property

        Public ReadOnly Property MFA_YJKN10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YJKN10
            End Get
        End Property

        Public ReadOnly Property MFA_111Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_111
            End Get
        End Property

        Public ReadOnly Property MFA_YJKN11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YJKN11
            End Get
        End Property

        Public ReadOnly Property MFA_YJKN12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YJKN12
            End Get
        End Property

        Public ReadOnly Property MFA_YJKN13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YJKN13
            End Get
        End Property

        Public ReadOnly Property MFA_YJKN14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YJKN14
            End Get
        End Property

        Public ReadOnly Property MFA_YJKN15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YJKN15
            End Get
        End Property

        Public ReadOnly Property MFA_YJKN16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YJKN16
            End Get
        End Property

        Public ReadOnly Property MFA_YJKN17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YJKN17
            End Get
        End Property

        Public ReadOnly Property MFA_YJKN18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YJKN18
            End Get
        End Property

        Public ReadOnly Property MFA_YJKN19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YJKN19
            End Get
        End Property

        Public ReadOnly Property MFA_ROKCD2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_ROKCD2
            End Get
        End Property

        Public ReadOnly Property MFA_INPUTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_INPUT
            End Get
        End Property

        Public ReadOnly Property MAF_UPDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAF_UPDATE
            End Get
        End Property

        Public ReadOnly Property MFA_INBSYOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_INBSYO
            End Get
        End Property

        Public ReadOnly Property MFA_INSYAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_INSYA
            End Get
        End Property

        Public ReadOnly Property MFA_UPSYAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_UPSYA
            End Get
        End Property

        Public ReadOnly Property MFA_UPKBN1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_UPKBN1
            End Get
        End Property

        Public ReadOnly Property MFA_UPKBN2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_UPKBN2
            End Get
        End Property

        Public ReadOnly Property MFA_UPKBN3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_UPKBN3
            End Get
        End Property

        Public ReadOnly Property MFA_UPKBN4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_UPKBN4
            End Get
        End Property

        Public ReadOnly Property MFA_UPKBN5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_UPKBN5
            End Get
        End Property

        Public ReadOnly Property MFA_YJKN20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMFA_YJKN20
            End Get
        End Property
    End Class

    Partial Public Class PCTORHK_DBRow
        Inherits Global.System.Data.DataRow

        Public Sub SetMFA_SDSCDNull()
            Me(Me.tablePCTORHK_DB.MFA_SDSCDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_DSKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_DSKBNColumn)
        End Function

        Public Sub SetMFA_DSKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_DSKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_DNOKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_DNOKBNColumn)
        End Function

        Public Sub SetMFA_DNOKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_DNOKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_DNONull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_DNOColumn)
        End Function

        Public Sub SetMFA_DNONull()
            Me(Me.tablePCTORHK_DB.MFA_DNOColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_NTKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_NTKBNColumn)
        End Function

        Public Sub SetMFA_NTKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_NTKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_UKKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_UKKBNColumn)
        End Function

        Public Sub SetMFA_UKKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_UKKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_TAXKN1Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_TAXKN1Column)
        End Function

        Public Sub SetMFA_TAXKN1Null()
            Me(Me.tablePCTORHK_DB.MFA_TAXKN1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_TAXKN2Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_TAXKN2Column)
        End Function

        Public Sub SetMFA_TAXKN2Null()
            Me(Me.tablePCTORHK_DB.MFA_TAXKN2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_UKSYANull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_UKSYAColumn)
        End Function

        Public Sub SetMFA_UKSYANull()
            Me(Me.tablePCTORHK_DB.MFA_UKSYAColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SKKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SKKBNColumn)
        End Function

        Public Sub SetMFA_SKKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_SKKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SKTUKINull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SKTUKIColumn)
        End Function

        Public Sub SetMFA_SKTUKINull()
            Me(Me.tablePCTORHK_DB.MFA_SKTUKIColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SKHINull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SKHIColumn)
        End Function

        Public Sub SetMFA_SKHINull()
            Me(Me.tablePCTORHK_DB.MFA_SKHIColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_TKKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_TKKBNColumn)
        End Function

        Public Sub SetMFA_TKKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_TKKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_CSCDNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_CSCDColumn)
        End Function

        Public Sub SetMFA_CSCDNull()
            Me(Me.tablePCTORHK_DB.MFA_CSCDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_DMNMNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_DMNMColumn)
        End Function

        Public Sub SetMFA_DMNMNull()
            Me(Me.tablePCTORHK_DB.MFA_DMNMColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SHKBN1Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SHKBN1Column)
        End Function

        Public Sub SetMFA_SHKBN1Null()
            Me(Me.tablePCTORHK_DB.MFA_SHKBN1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SHKBN2Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SHKBN2Column)
        End Function

        Public Sub SetMFA_SHKBN2Null()
            Me(Me.tablePCTORHK_DB.MFA_SHKBN2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SHKBN3Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SHKBN3Column)
        End Function

        Public Sub SetMFA_SHKBN3Null()
            Me(Me.tablePCTORHK_DB.MFA_SHKBN3Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SHKBN4Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SHKBN4Column)
        End Function

        Public Sub SetMFA_SHKBN4Null()
            Me(Me.tablePCTORHK_DB.MFA_SHKBN4Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SHKBN5Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SHKBN5Column)
        End Function

        Public Sub SetMFA_SHKBN5Null()
            Me(Me.tablePCTORHK_DB.MFA_SHKBN5Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SHKBN6Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SHKBN6Column)
        End Function

        Public Sub SetMFA_SHKBN6Null()
            Me(Me.tablePCTORHK_DB.MFA_SHKBN6Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SHKBN7Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SHKBN7Column)
        End Function

        Public Sub SetMFA_SHKBN7Null()
            Me(Me.tablePCTORHK_DB.MFA_SHKBN7Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SHKBN8Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SHKBN8Column)
        End Function

        Public Sub SetMFA_SHKBN8Null()
            Me(Me.tablePCTORHK_DB.MFA_SHKBN8Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_HONTENNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_HONTENColumn)
        End Function

        Public Sub SetMFA_HONTENNull()
            Me(Me.tablePCTORHK_DB.MFA_HONTENColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_EIGCDNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_EIGCDColumn)
        End Function

        Public Sub SetMFA_EIGCDNull()
            Me(Me.tablePCTORHK_DB.MFA_EIGCDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_HIKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_HIKBNColumn)
        End Function

        Public Sub SetMFA_HIKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_HIKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_TOKREINull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_TOKREIColumn)
        End Function

        Public Sub SetMFA_TOKREINull()
            Me(Me.tablePCTORHK_DB.MFA_TOKREIColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SKMEINull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SKMEIColumn)
        End Function

        Public Sub SetMFA_SKMEINull()
            Me(Me.tablePCTORHK_DB.MFA_SKMEIColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_TKSEINull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_TKSEIColumn)
        End Function

        Public Sub SetMFA_TKSEINull()
            Me(Me.tablePCTORHK_DB.MFA_TKSEIColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_HTJUNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_HTJUNColumn)
        End Function

        Public Sub SetMFA_HTJUNNull()
            Me(Me.tablePCTORHK_DB.MFA_HTJUNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SHKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SHKBNColumn)
        End Function

        Public Sub SetMFA_SHKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_SHKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_BKKETANull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_BKKETAColumn)
        End Function

        Public Sub SetMFA_BKKETANull()
            Me(Me.tablePCTORHK_DB.MFA_BKKETAColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_OKURINull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_OKURIColumn)
        End Function

        Public Sub SetMFA_OKURINull()
            Me(Me.tablePCTORHK_DB.MFA_OKURIColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_FCSCDNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_FCSCDColumn)
        End Function

        Public Sub SetMFA_FCSCDNull()
            Me(Me.tablePCTORHK_DB.MFA_FCSCDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_HKSBRNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_HKSBRColumn)
        End Function

        Public Sub SetMFA_HKSBRNull()
            Me(Me.tablePCTORHK_DB.MFA_HKSBRColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_GTKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_GTKBNColumn)
        End Function

        Public Sub SetMFA_GTKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_GTKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SDFMTNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SDFMTColumn)
        End Function

        Public Sub SetMFA_SDFMTNull()
            Me(Me.tablePCTORHK_DB.MFA_SDFMTColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_MEIGYONull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_MEIGYOColumn)
        End Function

        Public Sub SetMFA_MEIGYONull()
            Me(Me.tablePCTORHK_DB.MFA_MEIGYOColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_INKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_INKBNColumn)
        End Function

        Public Sub SetMFA_INKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_INKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SNJKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SNJKBNColumn)
        End Function

        Public Sub SetMFA_SNJKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_SNJKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SYATNONull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SYATNOColumn)
        End Function

        Public Sub SetMFA_SYATNONull()
            Me(Me.tablePCTORHK_DB.MFA_SYATNOColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_TRHCDNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_TRHCDColumn)
        End Function

        Public Sub SetMFA_TRHCDNull()
            Me(Me.tablePCTORHK_DB.MFA_TRHCDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_WSKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_WSKBNColumn)
        End Function

        Public Sub SetMFA_WSKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_WSKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SMKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SMKBNColumn)
        End Function

        Public Sub SetMFA_SMKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_SMKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_CSKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_CSKBNColumn)
        End Function

        Public Sub SetMFA_CSKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_CSKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_PCLKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_PCLKBNColumn)
        End Function

        Public Sub SetMFA_PCLKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_PCLKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_NENGJNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_NENGJColumn)
        End Function

        Public Sub SetMFA_NENGJNull()
            Me(Me.tablePCTORHK_DB.MFA_NENGJColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_HSKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_HSKBNColumn)
        End Function

        Public Sub SetMFA_HSKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_HSKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YOBINull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YOBIColumn)
        End Function

        Public Sub SetMFA_YOBINull()
            Me(Me.tablePCTORHK_DB.MFA_YOBIColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_RHKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_RHKBNColumn)
        End Function

        Public Sub SetMFA_RHKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_RHKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_RKINGNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_RKINGColumn)
        End Function

        Public Sub SetMFA_RKINGNull()
            Me(Me.tablePCTORHK_DB.MFA_RKINGColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SNKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SNKBNColumn)
        End Function

        Public Sub SetMFA_SNKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_SNKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_KHKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_KHKBNColumn)
        End Function

        Public Sub SetMFA_KHKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_KHKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SPNKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SPNKBNColumn)
        End Function

        Public Sub SetMFA_SPNKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_SPNKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YUBIN2Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YUBIN2Column)
        End Function

        Public Sub SetMFA_YUBIN2Null()
            Me(Me.tablePCTORHK_DB.MFA_YUBIN2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SYKOZANull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SYKOZAColumn)
        End Function

        Public Sub SetMFA_SYKOZANull()
            Me(Me.tablePCTORHK_DB.MFA_SYKOZAColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_GENZ1Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_GENZ1Column)
        End Function

        Public Sub SetMFA_GENZ1Null()
            Me(Me.tablePCTORHK_DB.MFA_GENZ1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_GENZ2Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_GENZ2Column)
        End Function

        Public Sub SetMFA_GENZ2Null()
            Me(Me.tablePCTORHK_DB.MFA_GENZ2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_GENZ3Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_GENZ3Column)
        End Function

        Public Sub SetMFA_GENZ3Null()
            Me(Me.tablePCTORHK_DB.MFA_GENZ3Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_GENZ4Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_GENZ4Column)
        End Function

        Public Sub SetMFA_GENZ4Null()
            Me(Me.tablePCTORHK_DB.MFA_GENZ4Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_GENZ5Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_GENZ5Column)
        End Function

        Public Sub SetMFA_GENZ5Null()
            Me(Me.tablePCTORHK_DB.MFA_GENZ5Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_GENZ6Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_GENZ6Column)
        End Function

        Public Sub SetMFA_GENZ6Null()
            Me(Me.tablePCTORHK_DB.MFA_GENZ6Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_GENZ7Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_GENZ7Column)
        End Function

        Public Sub SetMFA_GENZ7Null()
            Me(Me.tablePCTORHK_DB.MFA_GENZ7Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_GENZ8Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_GENZ8Column)
        End Function

        Public Sub SetMFA_GENZ8Null()
            Me(Me.tablePCTORHK_DB.MFA_GENZ8Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_GENZ9Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_GENZ9Column)
        End Function

        Public Sub SetMFA_GENZ9Null()
            Me(Me.tablePCTORHK_DB.MFA_GENZ9Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_GENZ10Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_GENZ10Column)
        End Function

        Public Sub SetMFA_GENZ10Null()
            Me(Me.tablePCTORHK_DB.MFA_GENZ10Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_PJDKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_PJDKBNColumn)
        End Function

        Public Sub SetMFA_PJDKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_PJDKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_PLNSKNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_PLNSKNColumn)
        End Function

        Public Sub SetMFA_PLNSKNNull()
            Me(Me.tablePCTORHK_DB.MFA_PLNSKNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SKSOUFNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SKSOUFColumn)
        End Function

        Public Sub SetMFA_SKSOUFNull()
            Me(Me.tablePCTORHK_DB.MFA_SKSOUFColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_SPKBNNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SPKBNColumn)
        End Function

        Public Sub SetMFA_SPKBNNull()
            Me(Me.tablePCTORHK_DB.MFA_SPKBNColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_LSTFYNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_LSTFYColumn)
        End Function

        Public Sub SetMFA_LSTFYNull()
            Me(Me.tablePCTORHK_DB.MFA_LSTFYColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_KSUMUNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_KSUMUColumn)
        End Function

        Public Sub SetMFA_KSUMUNull()
            Me(Me.tablePCTORHK_DB.MFA_KSUMUColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_EGPCD1Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_EGPCD1Column)
        End Function

        Public Sub SetMFA_EGPCD1Null()
            Me(Me.tablePCTORHK_DB.MFA_EGPCD1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_EGPRT1Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_EGPRT1Column)
        End Function

        Public Sub SetMFA_EGPRT1Null()
            Me(Me.tablePCTORHK_DB.MFA_EGPRT1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_EGPCD2Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_EGPCD2Column)
        End Function

        Public Sub SetMFA_EGPCD2Null()
            Me(Me.tablePCTORHK_DB.MFA_EGPCD2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_EGPRT2Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_EGPRT2Column)
        End Function

        Public Sub SetMFA_EGPRT2Null()
            Me(Me.tablePCTORHK_DB.MFA_EGPRT2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_EGSYA1Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_EGSYA1Column)
        End Function

        Public Sub SetMFA_EGSYA1Null()
            Me(Me.tablePCTORHK_DB.MFA_EGSYA1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_EGSYR1Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_EGSYR1Column)
        End Function

        Public Sub SetMFA_EGSYR1Null()
            Me(Me.tablePCTORHK_DB.MFA_EGSYR1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_EGSYA2Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_EGSYA2Column)
        End Function

        Public Sub SetMFA_EGSYA2Null()
            Me(Me.tablePCTORHK_DB.MFA_EGSYA2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_EGSYR2Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_EGSYR2Column)
        End Function

        Public Sub SetMFA_EGSYR2Null()
            Me(Me.tablePCTORHK_DB.MFA_EGSYR2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_EGSYA3Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_EGSYA3Column)
        End Function

        Public Sub SetMFA_EGSYA3Null()
            Me(Me.tablePCTORHK_DB.MFA_EGSYA3Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_EGSYR3Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_EGSYR3Column)
        End Function

        Public Sub SetMFA_EGSYR3Null()
            Me(Me.tablePCTORHK_DB.MFA_EGSYR3Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YJKN1Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YJKN1Column)
        End Function

        Public Sub SetMFA_YJKN1Null()
            Me(Me.tablePCTORHK_DB.MFA_YJKN1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YJKN2Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YJKN2Column)
        End Function

        Public Sub SetMFA_YJKN2Null()
            Me(Me.tablePCTORHK_DB.MFA_YJKN2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YJKN3Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YJKN3Column)
        End Function

        Public Sub SetMFA_YJKN3Null()
            Me(Me.tablePCTORHK_DB.MFA_YJKN3Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YJKN4Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YJKN4Column)
        End Function

        Public Sub SetMFA_YJKN4Null()
            Me(Me.tablePCTORHK_DB.MFA_YJKN4Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YJKN5Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YJKN5Column)
        End Function

        Public Sub SetMFA_YJKN5Null()
            Me(Me.tablePCTORHK_DB.MFA_YJKN5Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YJKN6Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YJKN6Column)
        End Function

        Public Sub SetMFA_YJKN6Null()
            Me(Me.tablePCTORHK_DB.MFA_YJKN6Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YJKN7Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YJKN7Column)
        End Function

        Public Sub SetMFA_YJKN7Null()
            Me(Me.tablePCTORHK_DB.MFA_YJKN7Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YJKN8Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YJKN8Column)
        End Function

        Public Sub SetMFA_YJKN8Null()
            Me(Me.tablePCTORHK_DB.MFA_YJKN8Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YJKN9Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YJKN9Column)
        End Function

        Public Sub SetMFA_YJKN9Null()
            Me(Me.tablePCTORHK_DB.MFA_YJKN9Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YJKN10Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YJKN10Column)
        End Function

        Public Sub SetMFA_YJKN10Null()
            Me(Me.tablePCTORHK_DB.MFA_YJKN10Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_111Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_111Column)
        End Function

        Public Sub SetMFA_111Null()
            Me(Me.tablePCTORHK_DB.MFA_111Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YJKN11Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YJKN11Column)
        End Function

        Public Sub SetMFA_YJKN11Null()
            Me(Me.tablePCTORHK_DB.MFA_YJKN11Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YJKN12Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YJKN12Column)
        End Function

        Public Sub SetMFA_YJKN12Null()
            Me(Me.tablePCTORHK_DB.MFA_YJKN12Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YJKN13Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YJKN13Column)
        End Function

        Public Sub SetMFA_YJKN13Null()
            Me(Me.tablePCTORHK_DB.MFA_YJKN13Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YJKN14Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YJKN14Column)
        End Function

        Public Sub SetMFA_YJKN14Null()
            Me(Me.tablePCTORHK_DB.MFA_YJKN14Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YJKN15Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YJKN15Column)
        End Function

        Public Sub SetMFA_YJKN15Null()
            Me(Me.tablePCTORHK_DB.MFA_YJKN15Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YJKN16Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YJKN16Column)
        End Function

        Public Sub SetMFA_YJKN16Null()
            Me(Me.tablePCTORHK_DB.MFA_YJKN16Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YJKN17Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YJKN17Column)
        End Function

        Public Sub SetMFA_YJKN17Null()
            Me(Me.tablePCTORHK_DB.MFA_YJKN17Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YJKN18Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YJKN18Column)
        End Function

        Public Sub SetMFA_YJKN18Null()
            Me(Me.tablePCTORHK_DB.MFA_YJKN18Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YJKN19Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YJKN19Column)
        End Function

        Public Sub SetMFA_YJKN19Null()
            Me(Me.tablePCTORHK_DB.MFA_YJKN19Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_ROKCD2Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_ROKCD2Column)
        End Function

        Public Sub SetMFA_ROKCD2Null()
            Me(Me.tablePCTORHK_DB.MFA_ROKCD2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_INPUTNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_INPUTColumn)
        End Function

        Public Sub SetMFA_INPUTNull()
            Me(Me.tablePCTORHK_DB.MFA_INPUTColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMAF_UPDATENull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MAF_UPDATEColumn)
        End Function

        Public Sub SetMAF_UPDATENull()
            Me(Me.tablePCTORHK_DB.MAF_UPDATEColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_INBSYONull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_INBSYOColumn)
        End Function

        Public Sub SetMFA_INBSYONull()
            Me(Me.tablePCTORHK_DB.MFA_INBSYOColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_INSYANull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_INSYAColumn)
        End Function

        Public Sub SetMFA_INSYANull()
            Me(Me.tablePCTORHK_DB.MFA_INSYAColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_UPSYANull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_UPSYAColumn)
        End Function

        Public Sub SetMFA_UPSYANull()
            Me(Me.tablePCTORHK_DB.MFA_UPSYAColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_UPKBN1Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_UPKBN1Column)
        End Function

        Public Sub SetMFA_UPKBN1Null()
            Me(Me.tablePCTORHK_DB.MFA_UPKBN1Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_UPKBN2Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_UPKBN2Column)
        End Function

        Public Sub SetMFA_UPKBN2Null()
            Me(Me.tablePCTORHK_DB.MFA_UPKBN2Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_UPKBN3Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_UPKBN3Column)
        End Function

        Public Sub SetMFA_UPKBN3Null()
            Me(Me.tablePCTORHK_DB.MFA_UPKBN3Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_UPKBN4Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_UPKBN4Column)
        End Function

        Public Sub SetMFA_UPKBN4Null()
            Me(Me.tablePCTORHK_DB.MFA_UPKBN4Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_UPKBN5Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_UPKBN5Column)
        End Function

        Public Sub SetMFA_UPKBN5Null()
            Me(Me.tablePCTORHK_DB.MFA_UPKBN5Column) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMFA_YJKN20Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YJKN20Column)
        End Function

        Public Sub SetMFA_YJKN20Null()
            Me(Me.tablePCTORHK_DB.MFA_YJKN20Column) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class

Namespace FENVINIX_MASTERDataSetTableAdapters

    ''' <summary>Reads customers (table PCTORHK_DB) of the FENVINIX_MASTER database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class PCTORHK_DBTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.FENVINIX_MASTERDataSet.PCTORHK_DBDataTable)

        Public Sub New()
            MyBase.New("FENVINIX_MASTER", "System.Data.SqlClient", Nothing, True)
        End Sub

        ''' <summary>Loads the customer whose code (MFA_TOKCD) is Ccode; the code is passed as a
        ''' parameter.</summary>
        Public Function FillByCcode(ByVal dataTable As Global.DALNOLOR.FENVINIX_MASTERDataSet.PCTORHK_DBDataTable, ByVal Ccode As Decimal) As Integer
            Return Me.FillTable(dataTable, New String() {"MFA_TOKCD"}, New Object() {Ccode})
        End Function
    End Class

    ''' <summary>Holds the FENVINIX_MASTER adapters as the designer sets them.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class TableAdapterManager
        Inherits Global.DALNOLOR.DbTableAdapterManager

        Private _PCTORHK_DBTableAdapter As PCTORHK_DBTableAdapter

        Public Property PCTORHK_DBTableAdapter() As PCTORHK_DBTableAdapter
            Get
                Return Me._PCTORHK_DBTableAdapter
            End Get
            Set(ByVal value As PCTORHK_DBTableAdapter)
                Me._PCTORHK_DBTableAdapter = value
            End Set
        End Property
    End Class
End Namespace
