Option Strict Off
Option Explicit On

Partial Public Class FENVINIX_MASTERDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PCTORHK_DBDataTable
        Inherits Global.System.Data.TypedTableBase(Of PCTORHK_DBRow)
        
        Private columnMFA_TOKCD As Global.System.Data.DataColumn
        
        Private columnMFA_TOKNM As Global.System.Data.DataColumn
        
        Private columnMFA_TOKRK As Global.System.Data.DataColumn
        
        Private columnMFA_TKKNM1 As Global.System.Data.DataColumn
        
        Private columnMFA_TKKNM2 As Global.System.Data.DataColumn
        
        Private columnMFA_YUBIN As Global.System.Data.DataColumn
        
        Private columnMFA_ADRES1 As Global.System.Data.DataColumn
        
        Private columnMFA_ADRES2 As Global.System.Data.DataColumn
        
        Private columnMFA_SIME As Global.System.Data.DataColumn
        
        Private columnMFA_TEL As Global.System.Data.DataColumn
        
        Private columnMFA_FAX As Global.System.Data.DataColumn
        
        Private columnMFA_FKISU As Global.System.Data.DataColumn
        
        Private columnMFA_SDSCD As Global.System.Data.DataColumn
        
        Private columnMFA_DSKBN As Global.System.Data.DataColumn
        
        Private columnMFA_DNOKBN As Global.System.Data.DataColumn
        
        Private columnMFA_DNO As Global.System.Data.DataColumn
        
        Private columnMFA_NTKBN As Global.System.Data.DataColumn
        
        Private columnMFA_UKKBN As Global.System.Data.DataColumn
        
        Private columnMFA_TAXKN1 As Global.System.Data.DataColumn
        
        Private columnMFA_TAXKN2 As Global.System.Data.DataColumn
        
        Private columnMFA_UKSYA As Global.System.Data.DataColumn
        
        Private columnMFA_SKKBN As Global.System.Data.DataColumn
        
        Private columnMFA_SKTUKI As Global.System.Data.DataColumn
        
        Private columnMFA_SKHI As Global.System.Data.DataColumn
        
        Private columnMFA_TKKBN As Global.System.Data.DataColumn
        
        Private columnMFA_CSCD As Global.System.Data.DataColumn
        
        Private columnMFA_DMNM As Global.System.Data.DataColumn
        
        Private columnMFA_SHKBN1 As Global.System.Data.DataColumn
        
        Private columnMFA_SHKBN2 As Global.System.Data.DataColumn
        
        Private columnMFA_SHKBN3 As Global.System.Data.DataColumn
        
        Private columnMFA_SHKBN4 As Global.System.Data.DataColumn
        
        Private columnMFA_SHKBN5 As Global.System.Data.DataColumn
        
        Private columnMFA_SHKBN6 As Global.System.Data.DataColumn
        
        Private columnMFA_SHKBN7 As Global.System.Data.DataColumn
        
        Private columnMFA_SHKBN8 As Global.System.Data.DataColumn
        
        Private columnMFA_HONTEN As Global.System.Data.DataColumn
        
        Private columnMFA_EIGCD As Global.System.Data.DataColumn
        
        Private columnMFA_HIKBN As Global.System.Data.DataColumn
        
        Private columnMFA_TOKREI As Global.System.Data.DataColumn
        
        Private columnMFA_SKMEI As Global.System.Data.DataColumn
        
        Private columnMFA_TKSEI As Global.System.Data.DataColumn
        
        Private columnMFA_HTJUN As Global.System.Data.DataColumn
        
        Private columnMFA_SHKBN As Global.System.Data.DataColumn
        
        Private columnMFA_BKKETA As Global.System.Data.DataColumn
        
        Private columnMFA_OKURI As Global.System.Data.DataColumn
        
        Private columnMFA_FCSCD As Global.System.Data.DataColumn
        
        Private columnMFA_HKSBR As Global.System.Data.DataColumn
        
        Private columnMFA_GTKBN As Global.System.Data.DataColumn
        
        Private columnMFA_SDFMT As Global.System.Data.DataColumn
        
        Private columnMFA_MEIGYO As Global.System.Data.DataColumn
        
        Private columnMFA_INKBN As Global.System.Data.DataColumn
        
        Private columnMFA_SNJKBN As Global.System.Data.DataColumn
        
        Private columnMFA_SYATNO As Global.System.Data.DataColumn
        
        Private columnMFA_TRHCD As Global.System.Data.DataColumn
        
        Private columnMFA_WSKBN As Global.System.Data.DataColumn
        
        Private columnMFA_SMKBN As Global.System.Data.DataColumn
        
        Private columnMFA_CSKBN As Global.System.Data.DataColumn
        
        Private columnMFA_PCLKBN As Global.System.Data.DataColumn
        
        Private columnMFA_NENGJ As Global.System.Data.DataColumn
        
        Private columnMFA_HSKBN As Global.System.Data.DataColumn
        
        Private columnMFA_YOBI As Global.System.Data.DataColumn
        
        Private columnMFA_RHKBN As Global.System.Data.DataColumn
        
        Private columnMFA_RKING As Global.System.Data.DataColumn
        
        Private columnMFA_SNKBN As Global.System.Data.DataColumn
        
        Private columnMFA_KHKBN As Global.System.Data.DataColumn
        
        Private columnMFA_SPNKBN As Global.System.Data.DataColumn
        
        Private columnMFA_YUBIN2 As Global.System.Data.DataColumn
        
        Private columnMFA_SYKOZA As Global.System.Data.DataColumn
        
        Private columnMFA_GENZ1 As Global.System.Data.DataColumn
        
        Private columnMFA_GENZ2 As Global.System.Data.DataColumn
        
        Private columnMFA_GENZ3 As Global.System.Data.DataColumn
        
        Private columnMFA_GENZ4 As Global.System.Data.DataColumn
        
        Private columnMFA_GENZ5 As Global.System.Data.DataColumn
        
        Private columnMFA_GENZ6 As Global.System.Data.DataColumn
        
        Private columnMFA_GENZ7 As Global.System.Data.DataColumn
        
        Private columnMFA_GENZ8 As Global.System.Data.DataColumn
        
        Private columnMFA_GENZ9 As Global.System.Data.DataColumn
        
        Private columnMFA_GENZ10 As Global.System.Data.DataColumn
        
        Private columnMFA_PJDKBN As Global.System.Data.DataColumn
        
        Private columnMFA_PLNSKN As Global.System.Data.DataColumn
        
        Private columnMFA_SKSOUF As Global.System.Data.DataColumn
        
        Private columnMFA_SPKBN As Global.System.Data.DataColumn
        
        Private columnMFA_LSTFY As Global.System.Data.DataColumn
        
        Private columnMFA_KSUMU As Global.System.Data.DataColumn
        
        Private columnMFA_EGPCD1 As Global.System.Data.DataColumn
        
        Private columnMFA_EGPRT1 As Global.System.Data.DataColumn
        
        Private columnMFA_EGPCD2 As Global.System.Data.DataColumn
        
        Private columnMFA_EGPRT2 As Global.System.Data.DataColumn
        
        Private columnMFA_EGSYA1 As Global.System.Data.DataColumn
        
        Private columnMFA_EGSYR1 As Global.System.Data.DataColumn
        
        Private columnMFA_EGSYA2 As Global.System.Data.DataColumn
        
        Private columnMFA_EGSYR2 As Global.System.Data.DataColumn
        
        Private columnMFA_EGSYA3 As Global.System.Data.DataColumn
        
        Private columnMFA_EGSYR3 As Global.System.Data.DataColumn
        
        Private columnMFA_YJKN1 As Global.System.Data.DataColumn
        
        Private columnMFA_YJKN2 As Global.System.Data.DataColumn
        
        Private columnMFA_YJKN3 As Global.System.Data.DataColumn
        
        Private columnMFA_YJKN4 As Global.System.Data.DataColumn
        
        Private columnMFA_YJKN5 As Global.System.Data.DataColumn
        
        Private columnMFA_YJKN6 As Global.System.Data.DataColumn
        
        Private columnMFA_YJKN7 As Global.System.Data.DataColumn
        
        Private columnMFA_YJKN8 As Global.System.Data.DataColumn
        
        Private columnMFA_YJKN9 As Global.System.Data.DataColumn
        
        Private columnMFA_YJKN10 As Global.System.Data.DataColumn
        
        Private columnMFA_111 As Global.System.Data.DataColumn
        
        Private columnMFA_YJKN11 As Global.System.Data.DataColumn
        
        Private columnMFA_YJKN12 As Global.System.Data.DataColumn
        
        Private columnMFA_YJKN13 As Global.System.Data.DataColumn
        
        Private columnMFA_YJKN14 As Global.System.Data.DataColumn
        
        Private columnMFA_YJKN15 As Global.System.Data.DataColumn
        
        Private columnMFA_YJKN16 As Global.System.Data.DataColumn
        
        Private columnMFA_YJKN17 As Global.System.Data.DataColumn
        
        Private columnMFA_YJKN18 As Global.System.Data.DataColumn
        
        Private columnMFA_YJKN19 As Global.System.Data.DataColumn
        
        Private columnMFA_ROKCD2 As Global.System.Data.DataColumn
        
        Private columnMFA_INPUT As Global.System.Data.DataColumn
        
        Private columnMAF_UPDATE As Global.System.Data.DataColumn
        
        Private columnMFA_INBSYO As Global.System.Data.DataColumn
        
        Private columnMFA_INSYA As Global.System.Data.DataColumn
        
        Private columnMFA_UPSYA As Global.System.Data.DataColumn
        
        Private columnMFA_UPKBN1 As Global.System.Data.DataColumn
        
        Private columnMFA_UPKBN2 As Global.System.Data.DataColumn
        
        Private columnMFA_UPKBN3 As Global.System.Data.DataColumn
        
        Private columnMFA_UPKBN4 As Global.System.Data.DataColumn
        
        Private columnMFA_UPKBN5 As Global.System.Data.DataColumn
        
        Private columnMFA_YJKN20 As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PCTORHK_DBRowChanging As PCTORHK_DBRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PCTORHK_DBRowChanged As PCTORHK_DBRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PCTORHK_DBRowDeleting As PCTORHK_DBRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PCTORHK_DBRowDeleted As PCTORHK_DBRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddPCTORHK_DBRow(ByVal row As PCTORHK_DBRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddPCTORHK_DBRow(ByVal MFA_TOKCD As Decimal, ByVal MFA_TOKNM As String, ByVal MFA_TOKRK As String, ByVal MFA_TKKNM1 As String, ByVal MFA_TKKNM2 As String, ByVal MFA_YUBIN As String, ByVal MFA_ADRES1 As String, ByVal MFA_ADRES2 As String, ByVal MFA_SIME As Decimal, ByVal MFA_TEL As String, ByVal MFA_FAX As String, ByVal MFA_FKISU As Decimal, ByVal MFA_SDSCD As Decimal, ByVal MFA_DSKBN As Decimal, ByVal MFA_DNOKBN As Decimal, ByVal MFA_DNO As Decimal, ByVal MFA_NTKBN As Decimal, ByVal MFA_UKKBN As Decimal, ByVal MFA_TAXKN1 As Decimal, ByVal MFA_TAXKN2 As Decimal, ByVal MFA_UKSYA As Decimal, ByVal MFA_SKKBN As Decimal, ByVal MFA_SKTUKI As Decimal, ByVal MFA_SKHI As Decimal, ByVal MFA_TKKBN As Decimal, ByVal MFA_CSCD As Decimal, ByVal MFA_DMNM As String, ByVal MFA_SHKBN1 As Decimal, ByVal MFA_SHKBN2 As Decimal, ByVal MFA_SHKBN3 As Decimal, ByVal MFA_SHKBN4 As Decimal, ByVal MFA_SHKBN5 As Decimal, ByVal MFA_SHKBN6 As Decimal, ByVal MFA_SHKBN7 As Decimal, ByVal MFA_SHKBN8 As Decimal, ByVal MFA_HONTEN As Decimal, ByVal MFA_EIGCD As Decimal, ByVal MFA_HIKBN As Decimal, ByVal MFA_TOKREI As Decimal, ByVal MFA_SKMEI As Decimal, ByVal MFA_TKSEI As Decimal, ByVal MFA_HTJUN As Decimal, ByVal MFA_SHKBN As Decimal, ByVal MFA_BKKETA As Decimal, ByVal MFA_OKURI As Decimal, ByVal MFA_FCSCD As Decimal, ByVal MFA_HKSBR As String, ByVal MFA_GTKBN As Decimal, ByVal MFA_SDFMT As String, ByVal MFA_MEIGYO As Decimal, ByVal MFA_INKBN As String, ByVal MFA_SNJKBN As String, ByVal MFA_SYATNO As String, ByVal MFA_TRHCD As String, ByVal MFA_WSKBN As Decimal, ByVal MFA_SMKBN As Decimal, ByVal MFA_CSKBN As Decimal, ByVal MFA_PCLKBN As Decimal, ByVal MFA_NENGJ As Decimal, ByVal MFA_HSKBN As Decimal, ByVal MFA_YOBI As Decimal, ByVal MFA_RHKBN As Decimal, ByVal MFA_RKING As Decimal, ByVal MFA_SNKBN As Decimal, ByVal MFA_KHKBN As Decimal, ByVal MFA_SPNKBN As Decimal, ByVal MFA_YUBIN2 As Decimal, ByVal MFA_SYKOZA As Decimal, ByVal MFA_GENZ1 As Decimal, ByVal MFA_GENZ2 As Decimal, ByVal MFA_GENZ3 As Decimal, ByVal MFA_GENZ4 As Decimal, ByVal MFA_GENZ5 As Decimal, ByVal MFA_GENZ6 As Decimal, ByVal MFA_GENZ7 As Decimal, ByVal MFA_GENZ8 As Decimal, ByVal MFA_GENZ9 As Decimal, ByVal MFA_GENZ10 As Decimal, ByVal MFA_PJDKBN As Decimal, ByVal MFA_PLNSKN As Decimal, ByVal MFA_SKSOUF As Decimal, ByVal MFA_SPKBN As Decimal, ByVal MFA_LSTFY As Decimal, ByVal MFA_KSUMU As String, ByVal MFA_EGPCD1 As Decimal, ByVal MFA_EGPRT1 As Decimal, ByVal MFA_EGPCD2 As Decimal, ByVal MFA_EGPRT2 As Decimal, ByVal MFA_EGSYA1 As Decimal, ByVal MFA_EGSYR1 As Decimal, ByVal MFA_EGSYA2 As Decimal, ByVal MFA_EGSYR2 As Decimal, ByVal MFA_EGSYA3 As Decimal, ByVal MFA_EGSYR3 As Decimal, ByVal MFA_YJKN1 As Decimal, ByVal MFA_YJKN2 As Decimal, ByVal MFA_YJKN3 As Decimal, ByVal MFA_YJKN4 As Decimal, ByVal MFA_YJKN5 As Decimal, ByVal MFA_YJKN6 As Decimal, ByVal MFA_YJKN7 As Decimal, ByVal MFA_YJKN8 As Decimal, ByVal MFA_YJKN9 As Decimal, ByVal MFA_YJKN10 As Decimal, ByVal MFA_111 As Decimal, ByVal MFA_YJKN11 As Decimal, ByVal MFA_YJKN12 As Decimal, ByVal MFA_YJKN13 As Decimal, ByVal MFA_YJKN14 As Decimal, ByVal MFA_YJKN15 As Decimal, ByVal MFA_YJKN16 As Decimal, ByVal MFA_YJKN17 As Decimal, ByVal MFA_YJKN18 As Decimal, ByVal MFA_YJKN19 As Decimal, ByVal MFA_ROKCD2 As Decimal, ByVal MFA_INPUT As Decimal, ByVal MAF_UPDATE As Decimal, ByVal MFA_INBSYO As Decimal, ByVal MFA_INSYA As Decimal, ByVal MFA_UPSYA As Decimal, ByVal MFA_UPKBN1 As Decimal, ByVal MFA_UPKBN2 As Decimal, ByVal MFA_UPKBN3 As Decimal, ByVal MFA_UPKBN4 As Decimal, ByVal MFA_UPKBN5 As Decimal, ByVal MFA_YJKN20 As Decimal) As PCTORHK_DBRow
            Dim rowPCTORHK_DBRow As PCTORHK_DBRow = CType(Me.NewRow,PCTORHK_DBRow)
            Dim columnValuesArray() As Object = New Object() {MFA_TOKCD, MFA_TOKNM, MFA_TOKRK, MFA_TKKNM1, MFA_TKKNM2, MFA_YUBIN, MFA_ADRES1, MFA_ADRES2, MFA_SIME, MFA_TEL, MFA_FAX, MFA_FKISU, MFA_SDSCD, MFA_DSKBN, MFA_DNOKBN, MFA_DNO, MFA_NTKBN, MFA_UKKBN, MFA_TAXKN1, MFA_TAXKN2, MFA_UKSYA, MFA_SKKBN, MFA_SKTUKI, MFA_SKHI, MFA_TKKBN, MFA_CSCD, MFA_DMNM, MFA_SHKBN1, MFA_SHKBN2, MFA_SHKBN3, MFA_SHKBN4, MFA_SHKBN5, MFA_SHKBN6, MFA_SHKBN7, MFA_SHKBN8, MFA_HONTEN, MFA_EIGCD, MFA_HIKBN, MFA_TOKREI, MFA_SKMEI, MFA_TKSEI, MFA_HTJUN, MFA_SHKBN, MFA_BKKETA, MFA_OKURI, MFA_FCSCD, MFA_HKSBR, MFA_GTKBN, MFA_SDFMT, MFA_MEIGYO, MFA_INKBN, MFA_SNJKBN, MFA_SYATNO, MFA_TRHCD, MFA_WSKBN, MFA_SMKBN, MFA_CSKBN, MFA_PCLKBN, MFA_NENGJ, MFA_HSKBN, MFA_YOBI, MFA_RHKBN, MFA_RKING, MFA_SNKBN, MFA_KHKBN, MFA_SPNKBN, MFA_YUBIN2, MFA_SYKOZA, MFA_GENZ1, MFA_GENZ2, MFA_GENZ3, MFA_GENZ4, MFA_GENZ5, MFA_GENZ6, MFA_GENZ7, MFA_GENZ8, MFA_GENZ9, MFA_GENZ10, MFA_PJDKBN, MFA_PLNSKN, MFA_SKSOUF, MFA_SPKBN, MFA_LSTFY, MFA_KSUMU, MFA_EGPCD1, MFA_EGPRT1, MFA_EGPCD2, MFA_EGPRT2, MFA_EGSYA1, MFA_EGSYR1, MFA_EGSYA2, MFA_EGSYR2, MFA_EGSYA3, MFA_EGSYR3, MFA_YJKN1, MFA_YJKN2, MFA_YJKN3, MFA_YJKN4, MFA_YJKN5, MFA_YJKN6, MFA_YJKN7, MFA_YJKN8, MFA_YJKN9, MFA_YJKN10, MFA_111, MFA_YJKN11, MFA_YJKN12, MFA_YJKN13, MFA_YJKN14, MFA_YJKN15, MFA_YJKN16, MFA_YJKN17, MFA_YJKN18, MFA_YJKN19, MFA_ROKCD2, MFA_INPUT, MAF_UPDATE, MFA_INBSYO, MFA_INSYA, MFA_UPSYA, MFA_UPKBN1, MFA_UPKBN2, MFA_UPKBN3, MFA_UPKBN4, MFA_UPKBN5, MFA_YJKN20}
            rowPCTORHK_DBRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPCTORHK_DBRow)
            Return rowPCTORHK_DBRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByMFA_TOKCD(ByVal MFA_TOKCD As Decimal) As PCTORHK_DBRow
            Return CType(Me.Rows.Find(New Object() {MFA_TOKCD}),PCTORHK_DBRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PCTORHK_DBDataTable = CType(MyBase.Clone,PCTORHK_DBDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PCTORHK_DBDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnMFA_TOKCD = MyBase.Columns("MFA_TOKCD")
            Me.columnMFA_TOKNM = MyBase.Columns("MFA_TOKNM")
            Me.columnMFA_TOKRK = MyBase.Columns("MFA_TOKRK")
            Me.columnMFA_TKKNM1 = MyBase.Columns("MFA_TKKNM1")
            Me.columnMFA_TKKNM2 = MyBase.Columns("MFA_TKKNM2")
            Me.columnMFA_YUBIN = MyBase.Columns("MFA_YUBIN")
            Me.columnMFA_ADRES1 = MyBase.Columns("MFA_ADRES1")
            Me.columnMFA_ADRES2 = MyBase.Columns("MFA_ADRES2")
            Me.columnMFA_SIME = MyBase.Columns("MFA_SIME")
            Me.columnMFA_TEL = MyBase.Columns("MFA_TEL")
            Me.columnMFA_FAX = MyBase.Columns("MFA_FAX")
            Me.columnMFA_FKISU = MyBase.Columns("MFA_FKISU")
            Me.columnMFA_SDSCD = MyBase.Columns("MFA_SDSCD")
            Me.columnMFA_DSKBN = MyBase.Columns("MFA_DSKBN")
            Me.columnMFA_DNOKBN = MyBase.Columns("MFA_DNOKBN")
            Me.columnMFA_DNO = MyBase.Columns("MFA_DNO")
            Me.columnMFA_NTKBN = MyBase.Columns("MFA_NTKBN")
            Me.columnMFA_UKKBN = MyBase.Columns("MFA_UKKBN")
            Me.columnMFA_TAXKN1 = MyBase.Columns("MFA_TAXKN1")
            Me.columnMFA_TAXKN2 = MyBase.Columns("MFA_TAXKN2")
            Me.columnMFA_UKSYA = MyBase.Columns("MFA_UKSYA")
            Me.columnMFA_SKKBN = MyBase.Columns("MFA_SKKBN")
            Me.columnMFA_SKTUKI = MyBase.Columns("MFA_SKTUKI")
            Me.columnMFA_SKHI = MyBase.Columns("MFA_SKHI")
            Me.columnMFA_TKKBN = MyBase.Columns("MFA_TKKBN")
            Me.columnMFA_CSCD = MyBase.Columns("MFA_CSCD")
            Me.columnMFA_DMNM = MyBase.Columns("MFA_DMNM")
            Me.columnMFA_SHKBN1 = MyBase.Columns("MFA_SHKBN1")
            Me.columnMFA_SHKBN2 = MyBase.Columns("MFA_SHKBN2")
            Me.columnMFA_SHKBN3 = MyBase.Columns("MFA_SHKBN3")
            Me.columnMFA_SHKBN4 = MyBase.Columns("MFA_SHKBN4")
            Me.columnMFA_SHKBN5 = MyBase.Columns("MFA_SHKBN5")
            Me.columnMFA_SHKBN6 = MyBase.Columns("MFA_SHKBN6")
            Me.columnMFA_SHKBN7 = MyBase.Columns("MFA_SHKBN7")
            Me.columnMFA_SHKBN8 = MyBase.Columns("MFA_SHKBN8")
            Me.columnMFA_HONTEN = MyBase.Columns("MFA_HONTEN")
            Me.columnMFA_EIGCD = MyBase.Columns("MFA_EIGCD")
            Me.columnMFA_HIKBN = MyBase.Columns("MFA_HIKBN")
            Me.columnMFA_TOKREI = MyBase.Columns("MFA_TOKREI")
            Me.columnMFA_SKMEI = MyBase.Columns("MFA_SKMEI")
            Me.columnMFA_TKSEI = MyBase.Columns("MFA_TKSEI")
            Me.columnMFA_HTJUN = MyBase.Columns("MFA_HTJUN")
            Me.columnMFA_SHKBN = MyBase.Columns("MFA_SHKBN")
            Me.columnMFA_BKKETA = MyBase.Columns("MFA_BKKETA")
            Me.columnMFA_OKURI = MyBase.Columns("MFA_OKURI")
            Me.columnMFA_FCSCD = MyBase.Columns("MFA_FCSCD")
            Me.columnMFA_HKSBR = MyBase.Columns("MFA_HKSBR")
            Me.columnMFA_GTKBN = MyBase.Columns("MFA_GTKBN")
            Me.columnMFA_SDFMT = MyBase.Columns("MFA_SDFMT")
            Me.columnMFA_MEIGYO = MyBase.Columns("MFA_MEIGYO")
            Me.columnMFA_INKBN = MyBase.Columns("MFA_INKBN")
            Me.columnMFA_SNJKBN = MyBase.Columns("MFA_SNJKBN")
            Me.columnMFA_SYATNO = MyBase.Columns("MFA_SYATNO")
            Me.columnMFA_TRHCD = MyBase.Columns("MFA_TRHCD")
            Me.columnMFA_WSKBN = MyBase.Columns("MFA_WSKBN")
            Me.columnMFA_SMKBN = MyBase.Columns("MFA_SMKBN")
            Me.columnMFA_CSKBN = MyBase.Columns("MFA_CSKBN")
            Me.columnMFA_PCLKBN = MyBase.Columns("MFA_PCLKBN")
            Me.columnMFA_NENGJ = MyBase.Columns("MFA_NENGJ")
            Me.columnMFA_HSKBN = MyBase.Columns("MFA_HSKBN")
            Me.columnMFA_YOBI = MyBase.Columns("MFA_YOBI")
            Me.columnMFA_RHKBN = MyBase.Columns("MFA_RHKBN")
            Me.columnMFA_RKING = MyBase.Columns("MFA_RKING")
            Me.columnMFA_SNKBN = MyBase.Columns("MFA_SNKBN")
            Me.columnMFA_KHKBN = MyBase.Columns("MFA_KHKBN")
            Me.columnMFA_SPNKBN = MyBase.Columns("MFA_SPNKBN")
            Me.columnMFA_YUBIN2 = MyBase.Columns("MFA_YUBIN2")
            Me.columnMFA_SYKOZA = MyBase.Columns("MFA_SYKOZA")
            Me.columnMFA_GENZ1 = MyBase.Columns("MFA_GENZ1")
            Me.columnMFA_GENZ2 = MyBase.Columns("MFA_GENZ2")
            Me.columnMFA_GENZ3 = MyBase.Columns("MFA_GENZ3")
            Me.columnMFA_GENZ4 = MyBase.Columns("MFA_GENZ4")
            Me.columnMFA_GENZ5 = MyBase.Columns("MFA_GENZ5")
            Me.columnMFA_GENZ6 = MyBase.Columns("MFA_GENZ6")
            Me.columnMFA_GENZ7 = MyBase.Columns("MFA_GENZ7")
            Me.columnMFA_GENZ8 = MyBase.Columns("MFA_GENZ8")
            Me.columnMFA_GENZ9 = MyBase.Columns("MFA_GENZ9")
            Me.columnMFA_GENZ10 = MyBase.Columns("MFA_GENZ10")
            Me.columnMFA_PJDKBN = MyBase.Columns("MFA_PJDKBN")
            Me.columnMFA_PLNSKN = MyBase.Columns("MFA_PLNSKN")
            Me.columnMFA_SKSOUF = MyBase.Columns("MFA_SKSOUF")
            Me.columnMFA_SPKBN = MyBase.Columns("MFA_SPKBN")
            Me.columnMFA_LSTFY = MyBase.Columns("MFA_LSTFY")
            Me.columnMFA_KSUMU = MyBase.Columns("MFA_KSUMU")
            Me.columnMFA_EGPCD1 = MyBase.Columns("MFA_EGPCD1")
            Me.columnMFA_EGPRT1 = MyBase.Columns("MFA_EGPRT1")
            Me.columnMFA_EGPCD2 = MyBase.Columns("MFA_EGPCD2")
            Me.columnMFA_EGPRT2 = MyBase.Columns("MFA_EGPRT2")
            Me.columnMFA_EGSYA1 = MyBase.Columns("MFA_EGSYA1")
            Me.columnMFA_EGSYR1 = MyBase.Columns("MFA_EGSYR1")
            Me.columnMFA_EGSYA2 = MyBase.Columns("MFA_EGSYA2")
            Me.columnMFA_EGSYR2 = MyBase.Columns("MFA_EGSYR2")
            Me.columnMFA_EGSYA3 = MyBase.Columns("MFA_EGSYA3")
            Me.columnMFA_EGSYR3 = MyBase.Columns("MFA_EGSYR3")
            Me.columnMFA_YJKN1 = MyBase.Columns("MFA_YJKN1")
            Me.columnMFA_YJKN2 = MyBase.Columns("MFA_YJKN2")
            Me.columnMFA_YJKN3 = MyBase.Columns("MFA_YJKN3")
            Me.columnMFA_YJKN4 = MyBase.Columns("MFA_YJKN4")
            Me.columnMFA_YJKN5 = MyBase.Columns("MFA_YJKN5")
            Me.columnMFA_YJKN6 = MyBase.Columns("MFA_YJKN6")
            Me.columnMFA_YJKN7 = MyBase.Columns("MFA_YJKN7")
            Me.columnMFA_YJKN8 = MyBase.Columns("MFA_YJKN8")
            Me.columnMFA_YJKN9 = MyBase.Columns("MFA_YJKN9")
            Me.columnMFA_YJKN10 = MyBase.Columns("MFA_YJKN10")
            Me.columnMFA_111 = MyBase.Columns("MFA_111")
            Me.columnMFA_YJKN11 = MyBase.Columns("MFA_YJKN11")
            Me.columnMFA_YJKN12 = MyBase.Columns("MFA_YJKN12")
            Me.columnMFA_YJKN13 = MyBase.Columns("MFA_YJKN13")
            Me.columnMFA_YJKN14 = MyBase.Columns("MFA_YJKN14")
            Me.columnMFA_YJKN15 = MyBase.Columns("MFA_YJKN15")
            Me.columnMFA_YJKN16 = MyBase.Columns("MFA_YJKN16")
            Me.columnMFA_YJKN17 = MyBase.Columns("MFA_YJKN17")
            Me.columnMFA_YJKN18 = MyBase.Columns("MFA_YJKN18")
            Me.columnMFA_YJKN19 = MyBase.Columns("MFA_YJKN19")
            Me.columnMFA_ROKCD2 = MyBase.Columns("MFA_ROKCD2")
            Me.columnMFA_INPUT = MyBase.Columns("MFA_INPUT")
            Me.columnMAF_UPDATE = MyBase.Columns("MAF_UPDATE")
            Me.columnMFA_INBSYO = MyBase.Columns("MFA_INBSYO")
            Me.columnMFA_INSYA = MyBase.Columns("MFA_INSYA")
            Me.columnMFA_UPSYA = MyBase.Columns("MFA_UPSYA")
            Me.columnMFA_UPKBN1 = MyBase.Columns("MFA_UPKBN1")
            Me.columnMFA_UPKBN2 = MyBase.Columns("MFA_UPKBN2")
            Me.columnMFA_UPKBN3 = MyBase.Columns("MFA_UPKBN3")
            Me.columnMFA_UPKBN4 = MyBase.Columns("MFA_UPKBN4")
            Me.columnMFA_UPKBN5 = MyBase.Columns("MFA_UPKBN5")
            Me.columnMFA_YJKN20 = MyBase.Columns("MFA_YJKN20")
        End Sub
        
    End Class
    
End Class
