' Typed DataSet order_set_resize: the resize product tables of the lab's print database (db_print_new.mdb).
' The project's own code, written from the callers: only the tables, columns and methods the
' forms use. The TableAdapters read the database named by the connection-string setting
' My.Settings.db_print_new (see DbTableAdapter.vb).

<Global.System.ComponentModel.DesignerCategoryAttribute("code"),
 Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class order_set_resize
    Inherits Global.System.Data.DataSet

    Private tabletb_resize_list As tb_resize_listDataTable
    Private tabletb_resize_size As tb_resize_sizeDataTable
    Private tabletb_resize_surface As tb_resize_surfaceDataTable
    Private tabletb_resize_size_surface_link As tb_resize_size_surface_linkDataTable
    Private tabletb_resize_goods As tb_resize_goodsDataTable
    Private tabletb_resize_size_goods_link As tb_resize_size_goods_linkDataTable
    Private tabletb_resize_goods_option As tb_resize_goods_optionDataTable
    Private tabletb_resize_goods_goods_option_link As tb_resize_goods_goods_option_linkDataTable

    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_resize_list() As tb_resize_listDataTable
        Get
            Return Me.tabletb_resize_list
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_resize_size() As tb_resize_sizeDataTable
        Get
            Return Me.tabletb_resize_size
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_resize_surface() As tb_resize_surfaceDataTable
        Get
            Return Me.tabletb_resize_surface
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_resize_size_surface_link() As tb_resize_size_surface_linkDataTable
        Get
            Return Me.tabletb_resize_size_surface_link
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_resize_goods() As tb_resize_goodsDataTable
        Get
            Return Me.tabletb_resize_goods
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_resize_size_goods_link() As tb_resize_size_goods_linkDataTable
        Get
            Return Me.tabletb_resize_size_goods_link
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_resize_goods_option() As tb_resize_goods_optionDataTable
        Get
            Return Me.tabletb_resize_goods_option
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_resize_goods_goods_option_link() As tb_resize_goods_goods_option_linkDataTable
        Get
            Return Me.tabletb_resize_goods_goods_option_link
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As order_set_resize = CType(MyBase.Clone(), order_set_resize)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tabletb_resize_list = CType(MyBase.Tables("tb_resize_list"), tb_resize_listDataTable)
        If Me.tabletb_resize_list IsNot Nothing Then Me.tabletb_resize_list.InitVars()
        Me.tabletb_resize_size = CType(MyBase.Tables("tb_resize_size"), tb_resize_sizeDataTable)
        If Me.tabletb_resize_size IsNot Nothing Then Me.tabletb_resize_size.InitVars()
        Me.tabletb_resize_surface = CType(MyBase.Tables("tb_resize_surface"), tb_resize_surfaceDataTable)
        If Me.tabletb_resize_surface IsNot Nothing Then Me.tabletb_resize_surface.InitVars()
        Me.tabletb_resize_size_surface_link = CType(MyBase.Tables("tb_resize_size_surface_link"), tb_resize_size_surface_linkDataTable)
        If Me.tabletb_resize_size_surface_link IsNot Nothing Then Me.tabletb_resize_size_surface_link.InitVars()
        Me.tabletb_resize_goods = CType(MyBase.Tables("tb_resize_goods"), tb_resize_goodsDataTable)
        If Me.tabletb_resize_goods IsNot Nothing Then Me.tabletb_resize_goods.InitVars()
        Me.tabletb_resize_size_goods_link = CType(MyBase.Tables("tb_resize_size_goods_link"), tb_resize_size_goods_linkDataTable)
        If Me.tabletb_resize_size_goods_link IsNot Nothing Then Me.tabletb_resize_size_goods_link.InitVars()
        Me.tabletb_resize_goods_option = CType(MyBase.Tables("tb_resize_goods_option"), tb_resize_goods_optionDataTable)
        If Me.tabletb_resize_goods_option IsNot Nothing Then Me.tabletb_resize_goods_option.InitVars()
        Me.tabletb_resize_goods_goods_option_link = CType(MyBase.Tables("tb_resize_goods_goods_option_link"), tb_resize_goods_goods_option_linkDataTable)
        If Me.tabletb_resize_goods_goods_option_link IsNot Nothing Then Me.tabletb_resize_goods_goods_option_link.InitVars()
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "order_set_resize"
        Me.EnforceConstraints = True
        Me.tabletb_resize_list = New tb_resize_listDataTable()
        MyBase.Tables.Add(Me.tabletb_resize_list)
        Me.tabletb_resize_size = New tb_resize_sizeDataTable()
        MyBase.Tables.Add(Me.tabletb_resize_size)
        Me.tabletb_resize_surface = New tb_resize_surfaceDataTable()
        MyBase.Tables.Add(Me.tabletb_resize_surface)
        Me.tabletb_resize_size_surface_link = New tb_resize_size_surface_linkDataTable()
        MyBase.Tables.Add(Me.tabletb_resize_size_surface_link)
        Me.tabletb_resize_goods = New tb_resize_goodsDataTable()
        MyBase.Tables.Add(Me.tabletb_resize_goods)
        Me.tabletb_resize_size_goods_link = New tb_resize_size_goods_linkDataTable()
        MyBase.Tables.Add(Me.tabletb_resize_size_goods_link)
        Me.tabletb_resize_goods_option = New tb_resize_goods_optionDataTable()
        MyBase.Tables.Add(Me.tabletb_resize_goods_option)
        Me.tabletb_resize_goods_goods_option_link = New tb_resize_goods_goods_option_linkDataTable()
        MyBase.Tables.Add(Me.tabletb_resize_goods_goods_option_link)
    End Sub

    ''' <summary>Table tb_resize_list.</summary>
    Partial Public Class tb_resize_listDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_resize_listRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnname As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_resize_list"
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

        Public Function Newtb_resize_listRow() As tb_resize_listRow
            Return CType(Me.NewRow(), tb_resize_listRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_resize_listDataTable = CType(MyBase.Clone(), tb_resize_listDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_resize_listDataTable()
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
            Return New tb_resize_listRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_resize_listRow)
        End Function
    End Class

    ''' <summary>Row of tb_resize_list.</summary>
    Partial Public Class tb_resize_listRow
        Inherits Global.System.Data.DataRow

        Private tabletb_resize_list As tb_resize_listDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_resize_list = CType(Me.Table, tb_resize_listDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_resize_list.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_resize_list' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_resize_list.idColumn) = value
            End Set
        End Property

        ''' <summary>name; an empty string when the value is null.</summary>
        Public Property name() As String
            Get
                If Me.IsNull(Me.tabletb_resize_list.nameColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_resize_list.nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_resize_list.nameColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_resize_size.</summary>
    Partial Public Class tb_resize_sizeDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_resize_sizeRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnlist_id As Global.System.Data.DataColumn
        Private columnname As Global.System.Data.DataColumn
        Private columncode As Global.System.Data.DataColumn
        Private columnresize_pix As Global.System.Data.DataColumn
        Private columncoment As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_resize_size"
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

        Public ReadOnly Property resize_pixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnresize_pix
            End Get
        End Property

        Public ReadOnly Property comentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncoment
            End Get
        End Property

        Public Function Newtb_resize_sizeRow() As tb_resize_sizeRow
            Return CType(Me.NewRow(), tb_resize_sizeRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_resize_sizeDataTable = CType(MyBase.Clone(), tb_resize_sizeDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_resize_sizeDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnlist_id = MyBase.Columns("list_id")
            Me.columnname = MyBase.Columns("name")
            Me.columncode = MyBase.Columns("code")
            Me.columnresize_pix = MyBase.Columns("resize_pix")
            Me.columncoment = MyBase.Columns("coment")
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
            Me.columnresize_pix = New Global.System.Data.DataColumn("resize_pix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnresize_pix)
            Me.columncoment = New Global.System.Data.DataColumn("coment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncoment)
            Me.columnid.AutoIncrement = True
            Me.columnid.AutoIncrementSeed = 1
            Me.columnid.AutoIncrementStep = 1
            Me.columnid.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tb_resize_sizeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_resize_sizeRow)
        End Function
    End Class

    ''' <summary>Row of tb_resize_size.</summary>
    Partial Public Class tb_resize_sizeRow
        Inherits Global.System.Data.DataRow

        Private tabletb_resize_size As tb_resize_sizeDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_resize_size = CType(Me.Table, tb_resize_sizeDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_resize_size.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_resize_size' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_resize_size.idColumn) = value
            End Set
        End Property

        Public Property list_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_resize_size.list_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'list_id' in table 'tb_resize_size' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_resize_size.list_idColumn) = value
            End Set
        End Property

        ''' <summary>name; an empty string when the value is null.</summary>
        Public Property name() As String
            Get
                If Me.IsNull(Me.tabletb_resize_size.nameColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_resize_size.nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_resize_size.nameColumn) = value
            End Set
        End Property

        ''' <summary>code; an empty string when the value is null.</summary>
        Public Property code() As String
            Get
                If Me.IsNull(Me.tabletb_resize_size.codeColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_resize_size.codeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_resize_size.codeColumn) = value
            End Set
        End Property

        ''' <summary>resize_pix; an empty string when the value is null.</summary>
        Public Property resize_pix() As String
            Get
                If Me.IsNull(Me.tabletb_resize_size.resize_pixColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_resize_size.resize_pixColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_resize_size.resize_pixColumn) = value
            End Set
        End Property

        ''' <summary>coment; an empty string when the value is null.</summary>
        Public Property coment() As String
            Get
                If Me.IsNull(Me.tabletb_resize_size.comentColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_resize_size.comentColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_resize_size.comentColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_resize_surface.</summary>
    Partial Public Class tb_resize_surfaceDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_resize_surfaceRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnname As Global.System.Data.DataColumn
        Private columncode As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_resize_surface"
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

        Public Function Newtb_resize_surfaceRow() As tb_resize_surfaceRow
            Return CType(Me.NewRow(), tb_resize_surfaceRow)
        End Function

        Public Function FindByid(ByVal id As Integer) As tb_resize_surfaceRow
            Return CType(Me.Rows.Find(New Object() {id}), tb_resize_surfaceRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_resize_surfaceDataTable = CType(MyBase.Clone(), tb_resize_surfaceDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_resize_surfaceDataTable()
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
            Return New tb_resize_surfaceRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_resize_surfaceRow)
        End Function
    End Class

    ''' <summary>Row of tb_resize_surface.</summary>
    Partial Public Class tb_resize_surfaceRow
        Inherits Global.System.Data.DataRow

        Private tabletb_resize_surface As tb_resize_surfaceDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_resize_surface = CType(Me.Table, tb_resize_surfaceDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_resize_surface.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_resize_surface' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_resize_surface.idColumn) = value
            End Set
        End Property

        ''' <summary>name; an empty string when the value is null.</summary>
        Public Property name() As String
            Get
                If Me.IsNull(Me.tabletb_resize_surface.nameColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_resize_surface.nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_resize_surface.nameColumn) = value
            End Set
        End Property

        ''' <summary>code; an empty string when the value is null.</summary>
        Public Property code() As String
            Get
                If Me.IsNull(Me.tabletb_resize_surface.codeColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_resize_surface.codeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_resize_surface.codeColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_resize_size_surface_link.</summary>
    Partial Public Class tb_resize_size_surface_linkDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_resize_size_surface_linkRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnsize_id As Global.System.Data.DataColumn
        Private columnsurface_id As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_resize_size_surface_link"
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

        Public Function Newtb_resize_size_surface_linkRow() As tb_resize_size_surface_linkRow
            Return CType(Me.NewRow(), tb_resize_size_surface_linkRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_resize_size_surface_linkDataTable = CType(MyBase.Clone(), tb_resize_size_surface_linkDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_resize_size_surface_linkDataTable()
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
            Return New tb_resize_size_surface_linkRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_resize_size_surface_linkRow)
        End Function
    End Class

    ''' <summary>Row of tb_resize_size_surface_link.</summary>
    Partial Public Class tb_resize_size_surface_linkRow
        Inherits Global.System.Data.DataRow

        Private tabletb_resize_size_surface_link As tb_resize_size_surface_linkDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_resize_size_surface_link = CType(Me.Table, tb_resize_size_surface_linkDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_resize_size_surface_link.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_resize_size_surface_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_resize_size_surface_link.idColumn) = value
            End Set
        End Property

        Public Property size_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_resize_size_surface_link.size_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'size_id' in table 'tb_resize_size_surface_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_resize_size_surface_link.size_idColumn) = value
            End Set
        End Property

        Public Property surface_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_resize_size_surface_link.surface_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'surface_id' in table 'tb_resize_size_surface_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_resize_size_surface_link.surface_idColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_resize_goods.</summary>
    Partial Public Class tb_resize_goodsDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_resize_goodsRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnname As Global.System.Data.DataColumn
        Private columncode As Global.System.Data.DataColumn
        Private columncut As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_resize_goods"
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

        Public ReadOnly Property cutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncut
            End Get
        End Property

        Public Function Newtb_resize_goodsRow() As tb_resize_goodsRow
            Return CType(Me.NewRow(), tb_resize_goodsRow)
        End Function

        Public Function FindByid(ByVal id As Integer) As tb_resize_goodsRow
            Return CType(Me.Rows.Find(New Object() {id}), tb_resize_goodsRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_resize_goodsDataTable = CType(MyBase.Clone(), tb_resize_goodsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_resize_goodsDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnname = MyBase.Columns("name")
            Me.columncode = MyBase.Columns("code")
            Me.columncut = MyBase.Columns("cut")
        End Sub

        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnname = New Global.System.Data.DataColumn("name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname)
            Me.columncode = New Global.System.Data.DataColumn("code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode)
            Me.columncut = New Global.System.Data.DataColumn("cut", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncut)
            Me.columnid.AutoIncrement = True
            Me.columnid.AutoIncrementSeed = 1
            Me.columnid.AutoIncrementStep = 1
            Me.columnid.AllowDBNull = False
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, True))
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tb_resize_goodsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_resize_goodsRow)
        End Function
    End Class

    ''' <summary>Row of tb_resize_goods.</summary>
    Partial Public Class tb_resize_goodsRow
        Inherits Global.System.Data.DataRow

        Private tabletb_resize_goods As tb_resize_goodsDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_resize_goods = CType(Me.Table, tb_resize_goodsDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_resize_goods.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_resize_goods' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_resize_goods.idColumn) = value
            End Set
        End Property

        ''' <summary>name; an empty string when the value is null.</summary>
        Public Property name() As String
            Get
                If Me.IsNull(Me.tabletb_resize_goods.nameColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_resize_goods.nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_resize_goods.nameColumn) = value
            End Set
        End Property

        ''' <summary>code; an empty string when the value is null.</summary>
        Public Property code() As String
            Get
                If Me.IsNull(Me.tabletb_resize_goods.codeColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_resize_goods.codeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_resize_goods.codeColumn) = value
            End Set
        End Property

        ''' <summary>cut; an empty string when the value is null.</summary>
        Public Property cut() As String
            Get
                If Me.IsNull(Me.tabletb_resize_goods.cutColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_resize_goods.cutColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_resize_goods.cutColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_resize_size_goods_link.</summary>
    Partial Public Class tb_resize_size_goods_linkDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_resize_size_goods_linkRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnsize_id As Global.System.Data.DataColumn
        Private columngoods_id As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_resize_size_goods_link"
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

        Public ReadOnly Property goods_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngoods_id
            End Get
        End Property

        Public Function Newtb_resize_size_goods_linkRow() As tb_resize_size_goods_linkRow
            Return CType(Me.NewRow(), tb_resize_size_goods_linkRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_resize_size_goods_linkDataTable = CType(MyBase.Clone(), tb_resize_size_goods_linkDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_resize_size_goods_linkDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnsize_id = MyBase.Columns("size_id")
            Me.columngoods_id = MyBase.Columns("goods_id")
        End Sub

        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnsize_id = New Global.System.Data.DataColumn("size_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsize_id)
            Me.columngoods_id = New Global.System.Data.DataColumn("goods_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngoods_id)
            Me.columnid.AutoIncrement = True
            Me.columnid.AutoIncrementSeed = 1
            Me.columnid.AutoIncrementStep = 1
            Me.columnid.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tb_resize_size_goods_linkRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_resize_size_goods_linkRow)
        End Function
    End Class

    ''' <summary>Row of tb_resize_size_goods_link.</summary>
    Partial Public Class tb_resize_size_goods_linkRow
        Inherits Global.System.Data.DataRow

        Private tabletb_resize_size_goods_link As tb_resize_size_goods_linkDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_resize_size_goods_link = CType(Me.Table, tb_resize_size_goods_linkDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_resize_size_goods_link.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_resize_size_goods_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_resize_size_goods_link.idColumn) = value
            End Set
        End Property

        Public Property size_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_resize_size_goods_link.size_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'size_id' in table 'tb_resize_size_goods_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_resize_size_goods_link.size_idColumn) = value
            End Set
        End Property

        Public Property goods_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_resize_size_goods_link.goods_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'goods_id' in table 'tb_resize_size_goods_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_resize_size_goods_link.goods_idColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_resize_goods_option.</summary>
    Partial Public Class tb_resize_goods_optionDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_resize_goods_optionRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnname As Global.System.Data.DataColumn
        Private columncode As Global.System.Data.DataColumn
        Private columnresize_pix As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_resize_goods_option"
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

        Public ReadOnly Property resize_pixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnresize_pix
            End Get
        End Property

        Public Function Newtb_resize_goods_optionRow() As tb_resize_goods_optionRow
            Return CType(Me.NewRow(), tb_resize_goods_optionRow)
        End Function

        Public Function FindByid(ByVal id As Integer) As tb_resize_goods_optionRow
            Return CType(Me.Rows.Find(New Object() {id}), tb_resize_goods_optionRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_resize_goods_optionDataTable = CType(MyBase.Clone(), tb_resize_goods_optionDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_resize_goods_optionDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnname = MyBase.Columns("name")
            Me.columncode = MyBase.Columns("code")
            Me.columnresize_pix = MyBase.Columns("resize_pix")
        End Sub

        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnname = New Global.System.Data.DataColumn("name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname)
            Me.columncode = New Global.System.Data.DataColumn("code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode)
            Me.columnresize_pix = New Global.System.Data.DataColumn("resize_pix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnresize_pix)
            Me.columnid.AutoIncrement = True
            Me.columnid.AutoIncrementSeed = 1
            Me.columnid.AutoIncrementStep = 1
            Me.columnid.AllowDBNull = False
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, True))
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tb_resize_goods_optionRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_resize_goods_optionRow)
        End Function
    End Class

    ''' <summary>Row of tb_resize_goods_option.</summary>
    Partial Public Class tb_resize_goods_optionRow
        Inherits Global.System.Data.DataRow

        Private tabletb_resize_goods_option As tb_resize_goods_optionDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_resize_goods_option = CType(Me.Table, tb_resize_goods_optionDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_resize_goods_option.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_resize_goods_option' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_resize_goods_option.idColumn) = value
            End Set
        End Property

        ''' <summary>name; an empty string when the value is null.</summary>
        Public Property name() As String
            Get
                If Me.IsNull(Me.tabletb_resize_goods_option.nameColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_resize_goods_option.nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_resize_goods_option.nameColumn) = value
            End Set
        End Property

        ''' <summary>code; an empty string when the value is null.</summary>
        Public Property code() As String
            Get
                If Me.IsNull(Me.tabletb_resize_goods_option.codeColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_resize_goods_option.codeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_resize_goods_option.codeColumn) = value
            End Set
        End Property

        ''' <summary>resize_pix; an empty string when the value is null.</summary>
        Public Property resize_pix() As String
            Get
                If Me.IsNull(Me.tabletb_resize_goods_option.resize_pixColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_resize_goods_option.resize_pixColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_resize_goods_option.resize_pixColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_resize_goods_goods_option_link.</summary>
    Partial Public Class tb_resize_goods_goods_option_linkDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_resize_goods_goods_option_linkRow)

        Private columnid As Global.System.Data.DataColumn
        Private columngoods_id As Global.System.Data.DataColumn
        Private columngoods_option_id As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_resize_goods_goods_option_link"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property

        Public ReadOnly Property goods_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngoods_id
            End Get
        End Property

        Public ReadOnly Property goods_option_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngoods_option_id
            End Get
        End Property

        Public Function Newtb_resize_goods_goods_option_linkRow() As tb_resize_goods_goods_option_linkRow
            Return CType(Me.NewRow(), tb_resize_goods_goods_option_linkRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_resize_goods_goods_option_linkDataTable = CType(MyBase.Clone(), tb_resize_goods_goods_option_linkDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_resize_goods_goods_option_linkDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columngoods_id = MyBase.Columns("goods_id")
            Me.columngoods_option_id = MyBase.Columns("goods_option_id")
        End Sub

        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columngoods_id = New Global.System.Data.DataColumn("goods_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngoods_id)
            Me.columngoods_option_id = New Global.System.Data.DataColumn("goods_option_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngoods_option_id)
            Me.columnid.AutoIncrement = True
            Me.columnid.AutoIncrementSeed = 1
            Me.columnid.AutoIncrementStep = 1
            Me.columnid.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tb_resize_goods_goods_option_linkRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_resize_goods_goods_option_linkRow)
        End Function
    End Class

    ''' <summary>Row of tb_resize_goods_goods_option_link.</summary>
    Partial Public Class tb_resize_goods_goods_option_linkRow
        Inherits Global.System.Data.DataRow

        Private tabletb_resize_goods_goods_option_link As tb_resize_goods_goods_option_linkDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_resize_goods_goods_option_link = CType(Me.Table, tb_resize_goods_goods_option_linkDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_resize_goods_goods_option_link.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_resize_goods_goods_option_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_resize_goods_goods_option_link.idColumn) = value
            End Set
        End Property

        Public Property goods_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_resize_goods_goods_option_link.goods_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'goods_id' in table 'tb_resize_goods_goods_option_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_resize_goods_goods_option_link.goods_idColumn) = value
            End Set
        End Property

        Public Property goods_option_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_resize_goods_goods_option_link.goods_option_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'goods_option_id' in table 'tb_resize_goods_goods_option_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_resize_goods_goods_option_link.goods_option_idColumn) = value
            End Set
        End Property
    End Class

End Class

Namespace order_set_resizeTableAdapters

    ''' <summary>Reads and writes table tb_resize_list of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_resize_listTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_resize.tb_resize_listDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_resize_size of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_resize_sizeTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_resize.tb_resize_sizeDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_resize_surface of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_resize_surfaceTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_resize.tb_resize_surfaceDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_resize_size_surface_link of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_resize_size_surface_linkTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_resize.tb_resize_size_surface_linkDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_resize_goods of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_resize_goodsTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_resize.tb_resize_goodsDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_resize_size_goods_link of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_resize_size_goods_linkTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_resize.tb_resize_size_goods_linkDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_resize_goods_option of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_resize_goods_optionTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_resize.tb_resize_goods_optionDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_resize_goods_goods_option_link of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_resize_goods_goods_option_linkTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.order_set_resize.tb_resize_goods_goods_option_linkDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

End Namespace
