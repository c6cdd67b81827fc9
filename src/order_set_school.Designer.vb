' Typed DataSet order_set_school: the school product tables of the lab's print database (db_print_new.mdb).
' The project's own code, written from the callers: only the tables, columns and methods the
' forms use. The TableAdapters read the database named by the connection-string setting
' My.Settings.db_print_new (see DbTableAdapter.vb).

<Global.System.ComponentModel.DesignerCategoryAttribute("code"),
 Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class order_set_school
    Inherits Global.System.Data.DataSet

    Private tabletb_school_list As tb_school_listDataTable
    Private tabletb_school_size As tb_school_sizeDataTable
    Private tabletb_school_surface As tb_school_surfaceDataTable
    Private tabletb_school_laminate As tb_school_laminateDataTable
    Private tabletb_school_size_surface_link As tb_school_size_surface_linkDataTable
    Private tabletb_school_size_laminate_link As tb_school_size_laminate_linkDataTable

    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_school_list() As tb_school_listDataTable
        Get
            Return Me.tabletb_school_list
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_school_size() As tb_school_sizeDataTable
        Get
            Return Me.tabletb_school_size
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_school_surface() As tb_school_surfaceDataTable
        Get
            Return Me.tabletb_school_surface
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_school_laminate() As tb_school_laminateDataTable
        Get
            Return Me.tabletb_school_laminate
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_school_size_surface_link() As tb_school_size_surface_linkDataTable
        Get
            Return Me.tabletb_school_size_surface_link
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_school_size_laminate_link() As tb_school_size_laminate_linkDataTable
        Get
            Return Me.tabletb_school_size_laminate_link
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As order_set_school = CType(MyBase.Clone(), order_set_school)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tabletb_school_list = CType(MyBase.Tables("tb_school_list"), tb_school_listDataTable)
        If Me.tabletb_school_list IsNot Nothing Then Me.tabletb_school_list.InitVars()
        Me.tabletb_school_size = CType(MyBase.Tables("tb_school_size"), tb_school_sizeDataTable)
        If Me.tabletb_school_size IsNot Nothing Then Me.tabletb_school_size.InitVars()
        Me.tabletb_school_surface = CType(MyBase.Tables("tb_school_surface"), tb_school_surfaceDataTable)
        If Me.tabletb_school_surface IsNot Nothing Then Me.tabletb_school_surface.InitVars()
        Me.tabletb_school_laminate = CType(MyBase.Tables("tb_school_laminate"), tb_school_laminateDataTable)
        If Me.tabletb_school_laminate IsNot Nothing Then Me.tabletb_school_laminate.InitVars()
        Me.tabletb_school_size_surface_link = CType(MyBase.Tables("tb_school_size_surface_link"), tb_school_size_surface_linkDataTable)
        If Me.tabletb_school_size_surface_link IsNot Nothing Then Me.tabletb_school_size_surface_link.InitVars()
        Me.tabletb_school_size_laminate_link = CType(MyBase.Tables("tb_school_size_laminate_link"), tb_school_size_laminate_linkDataTable)
        If Me.tabletb_school_size_laminate_link IsNot Nothing Then Me.tabletb_school_size_laminate_link.InitVars()
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "order_set_school"
        Me.EnforceConstraints = True
        Me.tabletb_school_list = New tb_school_listDataTable()
        MyBase.Tables.Add(Me.tabletb_school_list)
        Me.tabletb_school_size = New tb_school_sizeDataTable()
        MyBase.Tables.Add(Me.tabletb_school_size)
        Me.tabletb_school_surface = New tb_school_surfaceDataTable()
        MyBase.Tables.Add(Me.tabletb_school_surface)
        Me.tabletb_school_laminate = New tb_school_laminateDataTable()
        MyBase.Tables.Add(Me.tabletb_school_laminate)
        Me.tabletb_school_size_surface_link = New tb_school_size_surface_linkDataTable()
        MyBase.Tables.Add(Me.tabletb_school_size_surface_link)
        Me.tabletb_school_size_laminate_link = New tb_school_size_laminate_linkDataTable()
        MyBase.Tables.Add(Me.tabletb_school_size_laminate_link)
    End Sub

    ''' <summary>Table tb_school_list.</summary>
    Partial Public Class tb_school_listDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_school_listRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnname As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_school_list"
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

        Public Function Newtb_school_listRow() As tb_school_listRow
            Return CType(Me.NewRow(), tb_school_listRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_school_listDataTable = CType(MyBase.Clone(), tb_school_listDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_school_listDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnname = MyBase.Columns("name")
        End Sub

        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnname = New Global.System.Data.DataColumn("name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname)
            Me.columnid.AutoIncrement = True
            Me.columnid.AutoIncrementSeed = 1
            Me.columnid.AutoIncrementStep = 1
            Me.columnid.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tb_school_listRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_school_listRow)
        End Function
    End Class

    ''' <summary>Row of tb_school_list.</summary>
    Partial Public Class tb_school_listRow
        Inherits Global.System.Data.DataRow

        Private tabletb_school_list As tb_school_listDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_school_list = CType(Me.Table, tb_school_listDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_school_list.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_school_list' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_school_list.idColumn) = value
            End Set
        End Property

        ''' <summary>name; an empty string when the value is null.</summary>
        Public Property name() As String
            Get
                If Me.IsNull(Me.tabletb_school_list.nameColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_school_list.nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_school_list.nameColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_school_size.</summary>
    Partial Public Class tb_school_sizeDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_school_sizeRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnlist_id As Global.System.Data.DataColumn
        Private columnname As Global.System.Data.DataColumn
        Private columncode As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_school_size"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property

        Public ReadOnly Property list_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlist_id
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

        Public Function Newtb_school_sizeRow() As tb_school_sizeRow
            Return CType(Me.NewRow(), tb_school_sizeRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_school_sizeDataTable = CType(MyBase.Clone(), tb_school_sizeDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_school_sizeDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnlist_id = MyBase.Columns("list_id")
            Me.columnname = MyBase.Columns("name")
            Me.columncode = MyBase.Columns("code")
        End Sub

        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnlist_id = New Global.System.Data.DataColumn("list_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlist_id)
            Me.columnname = New Global.System.Data.DataColumn("name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname)
            Me.columncode = New Global.System.Data.DataColumn("code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode)
            Me.columnid.AutoIncrement = True
            Me.columnid.AutoIncrementSeed = 1
            Me.columnid.AutoIncrementStep = 1
            Me.columnid.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tb_school_sizeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_school_sizeRow)
        End Function
    End Class

    ''' <summary>Row of tb_school_size.</summary>
    Partial Public Class tb_school_sizeRow
        Inherits Global.System.Data.DataRow

        Private tabletb_school_size As tb_school_sizeDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_school_size = CType(Me.Table, tb_school_sizeDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_school_size.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_school_size' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_school_size.idColumn) = value
            End Set
        End Property

        Public Property list_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_school_size.list_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'list_id' in table 'tb_school_size' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_school_size.list_idColumn) = value
            End Set
        End Property

        ''' <summary>name; an empty string when the value is null.</summary>
        Public Property name() As String
            Get
                If Me.IsNull(Me.tabletb_school_size.nameColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_school_size.nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_school_size.nameColumn) = value
            End Set
        End Property

        ''' <summary>code; an empty string when the value is null.</summary>
        Public Property code() As String
            Get
                If Me.IsNull(Me.tabletb_school_size.codeColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_school_size.codeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_school_size.codeColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_school_surface.</summary>
    Partial Public Class tb_school_surfaceDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_school_surfaceRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnname As Global.System.Data.DataColumn
        Private columncode As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_school_surface"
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

        Public Function Newtb_school_surfaceRow() As tb_school_surfaceRow
            Return CType(Me.NewRow(), tb_school_surfaceRow)
        End Function

        Public Function FindByid(ByVal id As Integer) As tb_school_surfaceRow
            Return CType(Me.Rows.Find(New Object() {id}), tb_school_surfaceRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_school_surfaceDataTable = CType(MyBase.Clone(), tb_school_surfaceDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_school_surfaceDataTable()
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
            Return New tb_school_surfaceRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_school_surfaceRow)
        End Function
    End Class

    ''' <summary>Row of tb_school_surface.</summary>
    Partial Public Class tb_school_surfaceRow
        Inherits Global.System.Data.DataRow

        Private tabletb_school_surface As tb_school_surfaceDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_school_surface = CType(Me.Table, tb_school_surfaceDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_school_surface.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_school_surface' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_school_surface.idColumn) = value
            End Set
        End Property

        ''' <summary>name; an empty string when the value is null.</summary>
        Public Property name() As String
            Get
                If Me.IsNull(Me.tabletb_school_surface.nameColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_school_surface.nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_school_surface.nameColumn) = value
            End Set
        End Property

        ''' <summary>code; an empty string when the value is null.</summary>
        Public Property code() As String
            Get
                If Me.IsNull(Me.tabletb_school_surface.codeColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_school_surface.codeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_school_surface.codeColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_school_laminate.</summary>
    Partial Public Class tb_school_laminateDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_school_laminateRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnname As Global.System.Data.DataColumn
        Private columncode As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_school_laminate"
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

        Public Function Newtb_school_laminateRow() As tb_school_laminateRow
            Return CType(Me.NewRow(), tb_school_laminateRow)
        End Function

        Public Function FindByid(ByVal id As Integer) As tb_school_laminateRow
            Return CType(Me.Rows.Find(New Object() {id}), tb_school_laminateRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_school_laminateDataTable = CType(MyBase.Clone(), tb_school_laminateDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_school_laminateDataTable()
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
            Return New tb_school_laminateRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_school_laminateRow)
        End Function
    End Class

    ''' <summary>Row of tb_school_laminate.</summary>
    Partial Public Class tb_school_laminateRow
        Inherits Global.System.Data.DataRow

        Private tabletb_school_laminate As tb_school_laminateDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_school_laminate = CType(Me.Table, tb_school_laminateDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_school_laminate.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_school_laminate' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_school_laminate.idColumn) = value
            End Set
        End Property

        ''' <summary>name; an empty string when the value is null.</summary>
        Public Property name() As String
            Get
                If Me.IsNull(Me.tabletb_school_laminate.nameColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_school_laminate.nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_school_laminate.nameColumn) = value
            End Set
        End Property

        ''' <summary>code; an empty string when the value is null.</summary>
        Public Property code() As String
            Get
                If Me.IsNull(Me.tabletb_school_laminate.codeColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_school_laminate.codeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_school_laminate.codeColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_school_size_surface_link.</summary>
    Partial Public Class tb_school_size_surface_linkDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_school_size_surface_linkRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnsize_id As Global.System.Data.DataColumn
        Private columnsurface_id As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_school_size_surface_link"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property

        Public ReadOnly Property size_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsize_id
            End Get
        End Property

        Public ReadOnly Property surface_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsurface_id
            End Get
        End Property

        Public Function Newtb_school_size_surface_linkRow() As tb_school_size_surface_linkRow
            Return CType(Me.NewRow(), tb_school_size_surface_linkRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_school_size_surface_linkDataTable = CType(MyBase.Clone(), tb_school_size_surface_linkDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_school_size_surface_linkDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnsize_id = MyBase.Columns("size_id")
            Me.columnsurface_id = MyBase.Columns("surface_id")
        End Sub

        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnsize_id = New Global.System.Data.DataColumn("size_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsize_id)
            Me.columnsurface_id = New Global.System.Data.DataColumn("surface_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsurface_id)
            Me.columnid.AutoIncrement = True
            Me.columnid.AutoIncrementSeed = 1
            Me.columnid.AutoIncrementStep = 1
            Me.columnid.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tb_school_size_surface_linkRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_school_size_surface_linkRow)
        End Function
    End Class

    ''' <summary>Row of tb_school_size_surface_link.</summary>
    Partial Public Class tb_school_size_surface_linkRow
        Inherits Global.System.Data.DataRow

        Private tabletb_school_size_surface_link As tb_school_size_surface_linkDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_school_size_surface_link = CType(Me.Table, tb_school_size_surface_linkDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_school_size_surface_link.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_school_size_surface_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_school_size_surface_link.idColumn) = value
            End Set
        End Property

        Public Property size_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_school_size_surface_link.size_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'size_id' in table 'tb_school_size_surface_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_school_size_surface_link.size_idColumn) = value
            End Set
        End Property

        Public Property surface_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_school_size_surface_link.surface_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'surface_id' in table 'tb_school_size_surface_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_school_size_surface_link.surface_idColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_school_size_laminate_link.</summary>
    Partial Public Class tb_school_size_laminate_linkDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_school_size_laminate_linkRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnsize_id As Global.System.Data.DataColumn
        Private columnlaminate_id As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_school_size_laminate_link"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property

        Public ReadOnly Property size_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsize_id
            End Get
        End Property

        Public ReadOnly Property laminate_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlaminate_id
            End Get
        End Property

        Public Function Newtb_school_size_laminate_linkRow() As tb_school_size_laminate_linkRow
            Return CType(Me.NewRow(), tb_school_size_laminate_linkRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_school_size_laminate_linkDataTable = CType(MyBase.Clone(), tb_school_size_laminate_linkDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_school_size_laminate_linkDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnsize_id = MyBase.Columns("size_id")
            Me.columnlaminate_id = MyBase.Columns("laminate_id")
        End Sub

        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnsize_id = New Global.System.Data.DataColumn("size_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsize_id)
            Me.columnlaminate_id = New Global.System.Data.DataColumn("laminate_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlaminate_id)
            Me.columnid.AutoIncrement = True
            Me.columnid.AutoIncrementSeed = 1
            Me.columnid.AutoIncrementStep = 1
            Me.columnid.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tb_school_size_laminate_linkRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_school_size_laminate_linkRow)
        End Function
    End Class

    ''' <summary>Row of tb_school_size_laminate_link.</summary>
    Partial Public Class tb_school_size_laminate_linkRow
        Inherits Global.System.Data.DataRow

        Private tabletb_school_size_laminate_link As tb_school_size_laminate_linkDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_school_size_laminate_link = CType(Me.Table, tb_school_size_laminate_linkDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_school_size_laminate_link.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_school_size_laminate_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_school_size_laminate_link.idColumn) = value
            End Set
        End Property

        Public Property size_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_school_size_laminate_link.size_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'size_id' in table 'tb_school_size_laminate_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_school_size_laminate_link.size_idColumn) = value
            End Set
        End Property

        Public Property laminate_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_school_size_laminate_link.laminate_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'laminate_id' in table 'tb_school_size_laminate_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_school_size_laminate_link.laminate_idColumn) = value
            End Set
        End Property
    End Class

End Class

Namespace order_set_schoolTableAdapters

    ''' <summary>Reads and writes table tb_school_list of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_school_listTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_school.tb_school_listDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_school_size of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_school_sizeTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_school.tb_school_sizeDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_school_surface of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_school_surfaceTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_school.tb_school_surfaceDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_school_laminate of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_school_laminateTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_school.tb_school_laminateDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_school_size_surface_link of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_school_size_surface_linkTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_school.tb_school_size_surface_linkDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_school_size_laminate_link of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_school_size_laminate_linkTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_school.tb_school_size_laminate_linkDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

End Namespace
