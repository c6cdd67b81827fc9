' Typed DataSet order_set_custom: the customer-specific (CSTM) product tables of the lab's print database (db_print_new.mdb).
' The project's own code, written from the callers: only the tables, columns and methods the
' forms use. The TableAdapters read the database named by the connection-string setting
' My.Settings.db_print_new (see DbTableAdapter.vb).

<Global.System.ComponentModel.DesignerCategoryAttribute("code"),
 Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class order_set_custom
    Inherits Global.System.Data.DataSet

    Private tabletb_cstm As tb_cstmDataTable
    Private tabletb_page As tb_pageDataTable
    Private tabletb_minibook As tb_minibookDataTable
    Private tabletb_option As tb_optionDataTable
    Private tabletb_cstm_page_link As tb_cstm_page_linkDataTable
    Private tabletb_cstm_minibook_link As tb_cstm_minibook_linkDataTable
    Private tabletb_cstm_option_link As tb_cstm_option_linkDataTable
    Private tabletb_minibook_option_link As tb_minibook_option_linkDataTable

    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_cstm() As tb_cstmDataTable
        Get
            Return Me.tabletb_cstm
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_page() As tb_pageDataTable
        Get
            Return Me.tabletb_page
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_minibook() As tb_minibookDataTable
        Get
            Return Me.tabletb_minibook
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_option() As tb_optionDataTable
        Get
            Return Me.tabletb_option
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_cstm_page_link() As tb_cstm_page_linkDataTable
        Get
            Return Me.tabletb_cstm_page_link
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_cstm_minibook_link() As tb_cstm_minibook_linkDataTable
        Get
            Return Me.tabletb_cstm_minibook_link
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_cstm_option_link() As tb_cstm_option_linkDataTable
        Get
            Return Me.tabletb_cstm_option_link
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_minibook_option_link() As tb_minibook_option_linkDataTable
        Get
            Return Me.tabletb_minibook_option_link
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As order_set_custom = CType(MyBase.Clone(), order_set_custom)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tabletb_cstm = CType(MyBase.Tables("tb_cstm"), tb_cstmDataTable)
        If Me.tabletb_cstm IsNot Nothing Then Me.tabletb_cstm.InitVars()
        Me.tabletb_page = CType(MyBase.Tables("tb_page"), tb_pageDataTable)
        If Me.tabletb_page IsNot Nothing Then Me.tabletb_page.InitVars()
        Me.tabletb_minibook = CType(MyBase.Tables("tb_minibook"), tb_minibookDataTable)
        If Me.tabletb_minibook IsNot Nothing Then Me.tabletb_minibook.InitVars()
        Me.tabletb_option = CType(MyBase.Tables("tb_option"), tb_optionDataTable)
        If Me.tabletb_option IsNot Nothing Then Me.tabletb_option.InitVars()
        Me.tabletb_cstm_page_link = CType(MyBase.Tables("tb_cstm_page_link"), tb_cstm_page_linkDataTable)
        If Me.tabletb_cstm_page_link IsNot Nothing Then Me.tabletb_cstm_page_link.InitVars()
        Me.tabletb_cstm_minibook_link = CType(MyBase.Tables("tb_cstm_minibook_link"), tb_cstm_minibook_linkDataTable)
        If Me.tabletb_cstm_minibook_link IsNot Nothing Then Me.tabletb_cstm_minibook_link.InitVars()
        Me.tabletb_cstm_option_link = CType(MyBase.Tables("tb_cstm_option_link"), tb_cstm_option_linkDataTable)
        If Me.tabletb_cstm_option_link IsNot Nothing Then Me.tabletb_cstm_option_link.InitVars()
        Me.tabletb_minibook_option_link = CType(MyBase.Tables("tb_minibook_option_link"), tb_minibook_option_linkDataTable)
        If Me.tabletb_minibook_option_link IsNot Nothing Then Me.tabletb_minibook_option_link.InitVars()
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "order_set_custom"
        Me.EnforceConstraints = True
        Me.tabletb_cstm = New tb_cstmDataTable()
        MyBase.Tables.Add(Me.tabletb_cstm)
        Me.tabletb_page = New tb_pageDataTable()
        MyBase.Tables.Add(Me.tabletb_page)
        Me.tabletb_minibook = New tb_minibookDataTable()
        MyBase.Tables.Add(Me.tabletb_minibook)
        Me.tabletb_option = New tb_optionDataTable()
        MyBase.Tables.Add(Me.tabletb_option)
        Me.tabletb_cstm_page_link = New tb_cstm_page_linkDataTable()
        MyBase.Tables.Add(Me.tabletb_cstm_page_link)
        Me.tabletb_cstm_minibook_link = New tb_cstm_minibook_linkDataTable()
        MyBase.Tables.Add(Me.tabletb_cstm_minibook_link)
        Me.tabletb_cstm_option_link = New tb_cstm_option_linkDataTable()
        MyBase.Tables.Add(Me.tabletb_cstm_option_link)
        Me.tabletb_minibook_option_link = New tb_minibook_option_linkDataTable()
        MyBase.Tables.Add(Me.tabletb_minibook_option_link)
    End Sub

    ''' <summary>Table tb_cstm.</summary>
    Partial Public Class tb_cstmDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_cstmRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnname As Global.System.Data.DataColumn
        Private columncode As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_cstm"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property

        Public ReadOnly Property nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname
            End Get
        End Property

        Public ReadOnly Property codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode
            End Get
        End Property

        Public Function Newtb_cstmRow() As tb_cstmRow
            Return CType(Me.NewRow(), tb_cstmRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_cstmDataTable = CType(MyBase.Clone(), tb_cstmDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_cstmDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnname = MyBase.Columns("name")
            Me.columncode = MyBase.Columns("code")
        End Sub

        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnname = New Global.System.Data.DataColumn("name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname)
            Me.columncode = New Global.System.Data.DataColumn("code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode)
            ' The extra-copy and sample codes, read through the CSTM tab's bound text boxes.
            MyBase.Columns.Add(New Global.System.Data.DataColumn("code_increase", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("code_sample", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            Me.columnid.AutoIncrement = True
            Me.columnid.AutoIncrementSeed = 1
            Me.columnid.AutoIncrementStep = 1
            Me.columnid.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tb_cstmRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_cstmRow)
        End Function
    End Class

    ''' <summary>Row of tb_cstm.</summary>
    Partial Public Class tb_cstmRow
        Inherits Global.System.Data.DataRow

        Private tabletb_cstm As tb_cstmDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_cstm = CType(Me.Table, tb_cstmDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_cstm.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_cstm' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_cstm.idColumn) = value
            End Set
        End Property

        ''' <summary>name; an empty string when the value is null.</summary>
        Public Property name() As String
            Get
                If Me.IsNull(Me.tabletb_cstm.nameColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_cstm.nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_cstm.nameColumn) = value
            End Set
        End Property

        ''' <summary>code; an empty string when the value is null.</summary>
        Public Property code() As String
            Get
                If Me.IsNull(Me.tabletb_cstm.codeColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_cstm.codeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_cstm.codeColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_page.</summary>
    Partial Public Class tb_pageDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_pageRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnname As Global.System.Data.DataColumn
        Private columncode As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_page"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property

        Public ReadOnly Property nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname
            End Get
        End Property

        Public ReadOnly Property codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode
            End Get
        End Property

        Public Function Newtb_pageRow() As tb_pageRow
            Return CType(Me.NewRow(), tb_pageRow)
        End Function

        Public Function FindByid(ByVal id As Integer) As tb_pageRow
            Return CType(Me.Rows.Find(New Object() {id}), tb_pageRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_pageDataTable = CType(MyBase.Clone(), tb_pageDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_pageDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnname = MyBase.Columns("name")
            Me.columncode = MyBase.Columns("code")
        End Sub

        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnname = New Global.System.Data.DataColumn("name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname)
            Me.columncode = New Global.System.Data.DataColumn("code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode)
            Me.columnid.AutoIncrement = True
            Me.columnid.AutoIncrementSeed = 1
            Me.columnid.AutoIncrementStep = 1
            Me.columnid.AllowDBNull = False
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, True))
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tb_pageRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_pageRow)
        End Function
    End Class

    ''' <summary>Row of tb_page.</summary>
    Partial Public Class tb_pageRow
        Inherits Global.System.Data.DataRow

        Private tabletb_page As tb_pageDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_page = CType(Me.Table, tb_pageDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_page.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_page' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_page.idColumn) = value
            End Set
        End Property

        ''' <summary>name; an empty string when the value is null.</summary>
        Public Property name() As String
            Get
                If Me.IsNull(Me.tabletb_page.nameColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_page.nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_page.nameColumn) = value
            End Set
        End Property

        ''' <summary>code; an empty string when the value is null.</summary>
        Public Property code() As String
            Get
                If Me.IsNull(Me.tabletb_page.codeColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_page.codeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_page.codeColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_minibook.</summary>
    Partial Public Class tb_minibookDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_minibookRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnname As Global.System.Data.DataColumn
        Private columncode As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_minibook"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property

        Public ReadOnly Property nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname
            End Get
        End Property

        Public ReadOnly Property codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode
            End Get
        End Property

        Public Function Newtb_minibookRow() As tb_minibookRow
            Return CType(Me.NewRow(), tb_minibookRow)
        End Function

        Public Function FindByid(ByVal id As Integer) As tb_minibookRow
            Return CType(Me.Rows.Find(New Object() {id}), tb_minibookRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_minibookDataTable = CType(MyBase.Clone(), tb_minibookDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_minibookDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnname = MyBase.Columns("name")
            Me.columncode = MyBase.Columns("code")
        End Sub

        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnname = New Global.System.Data.DataColumn("name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname)
            Me.columncode = New Global.System.Data.DataColumn("code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode)
            ' The extra-copy and sample codes, read through the CSTM tab's bound text boxes.
            MyBase.Columns.Add(New Global.System.Data.DataColumn("code_increase", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("code_sample", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            Me.columnid.AutoIncrement = True
            Me.columnid.AutoIncrementSeed = 1
            Me.columnid.AutoIncrementStep = 1
            Me.columnid.AllowDBNull = False
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, True))
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tb_minibookRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_minibookRow)
        End Function
    End Class

    ''' <summary>Row of tb_minibook.</summary>
    Partial Public Class tb_minibookRow
        Inherits Global.System.Data.DataRow

        Private tabletb_minibook As tb_minibookDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_minibook = CType(Me.Table, tb_minibookDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_minibook.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_minibook' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_minibook.idColumn) = value
            End Set
        End Property

        ''' <summary>name; an empty string when the value is null.</summary>
        Public Property name() As String
            Get
                If Me.IsNull(Me.tabletb_minibook.nameColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_minibook.nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_minibook.nameColumn) = value
            End Set
        End Property

        ''' <summary>code; an empty string when the value is null.</summary>
        Public Property code() As String
            Get
                If Me.IsNull(Me.tabletb_minibook.codeColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_minibook.codeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_minibook.codeColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_option.</summary>
    Partial Public Class tb_optionDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_optionRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnname As Global.System.Data.DataColumn
        Private columncode As Global.System.Data.DataColumn
        Private columncode_sample As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_option"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property

        Public ReadOnly Property nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname
            End Get
        End Property

        Public ReadOnly Property codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode
            End Get
        End Property

        Public ReadOnly Property code_sampleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_sample
            End Get
        End Property

        Public Function Newtb_optionRow() As tb_optionRow
            Return CType(Me.NewRow(), tb_optionRow)
        End Function

        Public Function FindByid(ByVal id As Integer) As tb_optionRow
            Return CType(Me.Rows.Find(New Object() {id}), tb_optionRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_optionDataTable = CType(MyBase.Clone(), tb_optionDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_optionDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnname = MyBase.Columns("name")
            Me.columncode = MyBase.Columns("code")
            Me.columncode_sample = MyBase.Columns("code_sample")
        End Sub

        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnname = New Global.System.Data.DataColumn("name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname)
            Me.columncode = New Global.System.Data.DataColumn("code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode)
            Me.columncode_sample = New Global.System.Data.DataColumn("code_sample", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_sample)
            Me.columnid.AutoIncrement = True
            Me.columnid.AutoIncrementSeed = 1
            Me.columnid.AutoIncrementStep = 1
            Me.columnid.AllowDBNull = False
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, True))
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tb_optionRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_optionRow)
        End Function
    End Class

    ''' <summary>Row of tb_option.</summary>
    Partial Public Class tb_optionRow
        Inherits Global.System.Data.DataRow

        Private tabletb_option As tb_optionDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_option = CType(Me.Table, tb_optionDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_option.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_option' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_option.idColumn) = value
            End Set
        End Property

        ''' <summary>name; an empty string when the value is null.</summary>
        Public Property name() As String
            Get
                If Me.IsNull(Me.tabletb_option.nameColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_option.nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_option.nameColumn) = value
            End Set
        End Property

        ''' <summary>code; an empty string when the value is null.</summary>
        Public Property code() As String
            Get
                If Me.IsNull(Me.tabletb_option.codeColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_option.codeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_option.codeColumn) = value
            End Set
        End Property

        ''' <summary>code_sample as stored: DBNull.Value when the value is null.</summary>
        Public Property code_sample() As Object
            Get
                Return Me(Me.tabletb_option.code_sampleColumn)
            End Get
            Set(ByVal value As Object)
                Me(Me.tabletb_option.code_sampleColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_cstm_page_link.</summary>
    Partial Public Class tb_cstm_page_linkDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_cstm_page_linkRow)

        Private columnid As Global.System.Data.DataColumn
        Private columncstm_id As Global.System.Data.DataColumn
        Private columnpage_id As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_cstm_page_link"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property

        Public ReadOnly Property cstm_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncstm_id
            End Get
        End Property

        Public ReadOnly Property page_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpage_id
            End Get
        End Property

        Public Function Newtb_cstm_page_linkRow() As tb_cstm_page_linkRow
            Return CType(Me.NewRow(), tb_cstm_page_linkRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_cstm_page_linkDataTable = CType(MyBase.Clone(), tb_cstm_page_linkDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_cstm_page_linkDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columncstm_id = MyBase.Columns("cstm_id")
            Me.columnpage_id = MyBase.Columns("page_id")
        End Sub

        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columncstm_id = New Global.System.Data.DataColumn("cstm_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncstm_id)
            Me.columnpage_id = New Global.System.Data.DataColumn("page_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpage_id)
            Me.columnid.AutoIncrement = True
            Me.columnid.AutoIncrementSeed = 1
            Me.columnid.AutoIncrementStep = 1
            Me.columnid.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tb_cstm_page_linkRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_cstm_page_linkRow)
        End Function
    End Class

    ''' <summary>Row of tb_cstm_page_link.</summary>
    Partial Public Class tb_cstm_page_linkRow
        Inherits Global.System.Data.DataRow

        Private tabletb_cstm_page_link As tb_cstm_page_linkDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_cstm_page_link = CType(Me.Table, tb_cstm_page_linkDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_cstm_page_link.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_cstm_page_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_cstm_page_link.idColumn) = value
            End Set
        End Property

        Public Property cstm_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_cstm_page_link.cstm_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cstm_id' in table 'tb_cstm_page_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_cstm_page_link.cstm_idColumn) = value
            End Set
        End Property

        Public Property page_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_cstm_page_link.page_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'page_id' in table 'tb_cstm_page_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_cstm_page_link.page_idColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_cstm_minibook_link.</summary>
    Partial Public Class tb_cstm_minibook_linkDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_cstm_minibook_linkRow)

        Private columnid As Global.System.Data.DataColumn
        Private columncstm_id As Global.System.Data.DataColumn
        Private columnminibook_id As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_cstm_minibook_link"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property

        Public ReadOnly Property cstm_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncstm_id
            End Get
        End Property

        Public ReadOnly Property minibook_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnminibook_id
            End Get
        End Property

        Public Function Newtb_cstm_minibook_linkRow() As tb_cstm_minibook_linkRow
            Return CType(Me.NewRow(), tb_cstm_minibook_linkRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_cstm_minibook_linkDataTable = CType(MyBase.Clone(), tb_cstm_minibook_linkDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_cstm_minibook_linkDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columncstm_id = MyBase.Columns("cstm_id")
            Me.columnminibook_id = MyBase.Columns("minibook_id")
        End Sub

        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columncstm_id = New Global.System.Data.DataColumn("cstm_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncstm_id)
            Me.columnminibook_id = New Global.System.Data.DataColumn("minibook_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnminibook_id)
            Me.columnid.AutoIncrement = True
            Me.columnid.AutoIncrementSeed = 1
            Me.columnid.AutoIncrementStep = 1
            Me.columnid.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tb_cstm_minibook_linkRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_cstm_minibook_linkRow)
        End Function
    End Class

    ''' <summary>Row of tb_cstm_minibook_link.</summary>
    Partial Public Class tb_cstm_minibook_linkRow
        Inherits Global.System.Data.DataRow

        Private tabletb_cstm_minibook_link As tb_cstm_minibook_linkDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_cstm_minibook_link = CType(Me.Table, tb_cstm_minibook_linkDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_cstm_minibook_link.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_cstm_minibook_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_cstm_minibook_link.idColumn) = value
            End Set
        End Property

        Public Property cstm_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_cstm_minibook_link.cstm_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cstm_id' in table 'tb_cstm_minibook_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_cstm_minibook_link.cstm_idColumn) = value
            End Set
        End Property

        Public Property minibook_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_cstm_minibook_link.minibook_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'minibook_id' in table 'tb_cstm_minibook_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_cstm_minibook_link.minibook_idColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_cstm_option_link.</summary>
    Partial Public Class tb_cstm_option_linkDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_cstm_option_linkRow)

        Private columnid As Global.System.Data.DataColumn
        Private columncstm_id As Global.System.Data.DataColumn
        Private columnoption_id As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_cstm_option_link"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property

        Public ReadOnly Property cstm_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncstm_id
            End Get
        End Property

        Public ReadOnly Property option_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnoption_id
            End Get
        End Property

        Public Function Newtb_cstm_option_linkRow() As tb_cstm_option_linkRow
            Return CType(Me.NewRow(), tb_cstm_option_linkRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_cstm_option_linkDataTable = CType(MyBase.Clone(), tb_cstm_option_linkDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_cstm_option_linkDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columncstm_id = MyBase.Columns("cstm_id")
            Me.columnoption_id = MyBase.Columns("option_id")
        End Sub

        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columncstm_id = New Global.System.Data.DataColumn("cstm_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncstm_id)
            Me.columnoption_id = New Global.System.Data.DataColumn("option_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnoption_id)
            Me.columnid.AutoIncrement = True
            Me.columnid.AutoIncrementSeed = 1
            Me.columnid.AutoIncrementStep = 1
            Me.columnid.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tb_cstm_option_linkRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_cstm_option_linkRow)
        End Function
    End Class

    ''' <summary>Row of tb_cstm_option_link.</summary>
    Partial Public Class tb_cstm_option_linkRow
        Inherits Global.System.Data.DataRow

        Private tabletb_cstm_option_link As tb_cstm_option_linkDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_cstm_option_link = CType(Me.Table, tb_cstm_option_linkDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_cstm_option_link.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_cstm_option_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_cstm_option_link.idColumn) = value
            End Set
        End Property

        Public Property cstm_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_cstm_option_link.cstm_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cstm_id' in table 'tb_cstm_option_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_cstm_option_link.cstm_idColumn) = value
            End Set
        End Property

        Public Property option_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_cstm_option_link.option_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'option_id' in table 'tb_cstm_option_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_cstm_option_link.option_idColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_minibook_option_link.</summary>
    Partial Public Class tb_minibook_option_linkDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_minibook_option_linkRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnminibook_id As Global.System.Data.DataColumn
        Private columnoption_id As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_minibook_option_link"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property

        Public ReadOnly Property minibook_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnminibook_id
            End Get
        End Property

        Public ReadOnly Property option_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnoption_id
            End Get
        End Property

        Public Function Newtb_minibook_option_linkRow() As tb_minibook_option_linkRow
            Return CType(Me.NewRow(), tb_minibook_option_linkRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_minibook_option_linkDataTable = CType(MyBase.Clone(), tb_minibook_option_linkDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_minibook_option_linkDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnminibook_id = MyBase.Columns("minibook_id")
            Me.columnoption_id = MyBase.Columns("option_id")
        End Sub

        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnminibook_id = New Global.System.Data.DataColumn("minibook_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnminibook_id)
            Me.columnoption_id = New Global.System.Data.DataColumn("option_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnoption_id)
            Me.columnid.AutoIncrement = True
            Me.columnid.AutoIncrementSeed = 1
            Me.columnid.AutoIncrementStep = 1
            Me.columnid.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tb_minibook_option_linkRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_minibook_option_linkRow)
        End Function
    End Class

    ''' <summary>Row of tb_minibook_option_link.</summary>
    Partial Public Class tb_minibook_option_linkRow
        Inherits Global.System.Data.DataRow

        Private tabletb_minibook_option_link As tb_minibook_option_linkDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_minibook_option_link = CType(Me.Table, tb_minibook_option_linkDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_minibook_option_link.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_minibook_option_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_minibook_option_link.idColumn) = value
            End Set
        End Property

        Public Property minibook_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_minibook_option_link.minibook_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'minibook_id' in table 'tb_minibook_option_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_minibook_option_link.minibook_idColumn) = value
            End Set
        End Property

        Public Property option_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_minibook_option_link.option_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'option_id' in table 'tb_minibook_option_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_minibook_option_link.option_idColumn) = value
            End Set
        End Property
    End Class

End Class

Namespace order_set_customTableAdapters

    ''' <summary>Reads and writes table tb_cstm of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_cstmTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_custom.tb_cstmDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_page of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_pageTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_custom.tb_pageDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_minibook of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_minibookTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_custom.tb_minibookDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_option of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_optionTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_custom.tb_optionDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_cstm_page_link of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_cstm_page_linkTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_custom.tb_cstm_page_linkDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_cstm_minibook_link of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_cstm_minibook_linkTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_custom.tb_cstm_minibook_linkDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_cstm_option_link of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_cstm_option_linkTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_custom.tb_cstm_option_linkDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_minibook_option_link of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_minibook_option_linkTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_custom.tb_minibook_option_linkDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

End Namespace
