' Typed DataSet Order_set_print: the print product tables of the lab's print database (db_print_new.mdb).
' The project's own code, written from the callers: only the tables, columns and methods the
' forms use. The TableAdapters read the database named by the connection-string setting
' My.Settings.db_print_new (see DbTableAdapter.vb).

<Global.System.ComponentModel.DesignerCategoryAttribute("code"),
 Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class Order_set_print
    Inherits Global.System.Data.DataSet

    Private tabletb_print_list As tb_print_listDataTable
    Private tabletb_print_size As tb_print_sizeDataTable
    Private tabletb_print_surface As tb_print_surfaceDataTable
    Private tabletb_print_laminate As tb_print_laminateDataTable
    Private tabletb_print_size_surface_link As tb_print_size_surface_linkDataTable
    Private tabletb_print_size_laminate_link As tb_print_size_laminate_linkDataTable
    Private tablexml_ver As xml_verDataTable

    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_print_list() As tb_print_listDataTable
        Get
            Return Me.tabletb_print_list
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_print_size() As tb_print_sizeDataTable
        Get
            Return Me.tabletb_print_size
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_print_surface() As tb_print_surfaceDataTable
        Get
            Return Me.tabletb_print_surface
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_print_laminate() As tb_print_laminateDataTable
        Get
            Return Me.tabletb_print_laminate
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_print_size_surface_link() As tb_print_size_surface_linkDataTable
        Get
            Return Me.tabletb_print_size_surface_link
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property tb_print_size_laminate_link() As tb_print_size_laminate_linkDataTable
        Get
            Return Me.tabletb_print_size_laminate_link
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property xml_ver() As xml_verDataTable
        Get
            Return Me.tablexml_ver
        End Get
    End Property

    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As Order_set_print = CType(MyBase.Clone(), Order_set_print)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tabletb_print_list = CType(MyBase.Tables("tb_print_list"), tb_print_listDataTable)
        If Me.tabletb_print_list IsNot Nothing Then Me.tabletb_print_list.InitVars()
        Me.tabletb_print_size = CType(MyBase.Tables("tb_print_size"), tb_print_sizeDataTable)
        If Me.tabletb_print_size IsNot Nothing Then Me.tabletb_print_size.InitVars()
        Me.tabletb_print_surface = CType(MyBase.Tables("tb_print_surface"), tb_print_surfaceDataTable)
        If Me.tabletb_print_surface IsNot Nothing Then Me.tabletb_print_surface.InitVars()
        Me.tabletb_print_laminate = CType(MyBase.Tables("tb_print_laminate"), tb_print_laminateDataTable)
        If Me.tabletb_print_laminate IsNot Nothing Then Me.tabletb_print_laminate.InitVars()
        Me.tabletb_print_size_surface_link = CType(MyBase.Tables("tb_print_size_surface_link"), tb_print_size_surface_linkDataTable)
        If Me.tabletb_print_size_surface_link IsNot Nothing Then Me.tabletb_print_size_surface_link.InitVars()
        Me.tabletb_print_size_laminate_link = CType(MyBase.Tables("tb_print_size_laminate_link"), tb_print_size_laminate_linkDataTable)
        If Me.tabletb_print_size_laminate_link IsNot Nothing Then Me.tabletb_print_size_laminate_link.InitVars()
        Me.tablexml_ver = CType(MyBase.Tables("xml_ver"), xml_verDataTable)
        If Me.tablexml_ver IsNot Nothing Then Me.tablexml_ver.InitVars()
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "Order_set_print"
        Me.EnforceConstraints = True
        Me.tabletb_print_list = New tb_print_listDataTable()
        MyBase.Tables.Add(Me.tabletb_print_list)
        Me.tabletb_print_size = New tb_print_sizeDataTable()
        MyBase.Tables.Add(Me.tabletb_print_size)
        Me.tabletb_print_surface = New tb_print_surfaceDataTable()
        MyBase.Tables.Add(Me.tabletb_print_surface)
        Me.tabletb_print_laminate = New tb_print_laminateDataTable()
        MyBase.Tables.Add(Me.tabletb_print_laminate)
        Me.tabletb_print_size_surface_link = New tb_print_size_surface_linkDataTable()
        MyBase.Tables.Add(Me.tabletb_print_size_surface_link)
        Me.tabletb_print_size_laminate_link = New tb_print_size_laminate_linkDataTable()
        MyBase.Tables.Add(Me.tabletb_print_size_laminate_link)
        Me.tablexml_ver = New xml_verDataTable()
        MyBase.Tables.Add(Me.tablexml_ver)
    End Sub

    ''' <summary>Table tb_print_list.</summary>
    Partial Public Class tb_print_listDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_print_listRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnname As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_print_list"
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

        Public Function Newtb_print_listRow() As tb_print_listRow
            Return CType(Me.NewRow(), tb_print_listRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_print_listDataTable = CType(MyBase.Clone(), tb_print_listDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_print_listDataTable()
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
            Return New tb_print_listRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_print_listRow)
        End Function
    End Class

    ''' <summary>Row of tb_print_list.</summary>
    Partial Public Class tb_print_listRow
        Inherits Global.System.Data.DataRow

        Private tabletb_print_list As tb_print_listDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_print_list = CType(Me.Table, tb_print_listDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_print_list.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_print_list' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_print_list.idColumn) = value
            End Set
        End Property

        ''' <summary>name; an empty string when the value is null.</summary>
        Public Property name() As String
            Get
                If Me.IsNull(Me.tabletb_print_list.nameColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_print_list.nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_print_list.nameColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_print_size.</summary>
    Partial Public Class tb_print_sizeDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_print_sizeRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnlist_id As Global.System.Data.DataColumn
        Private columnname As Global.System.Data.DataColumn
        Private columncode As Global.System.Data.DataColumn
        Private columnlabel As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_print_size"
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

        Public ReadOnly Property labelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlabel
            End Get
        End Property

        Public Function Newtb_print_sizeRow() As tb_print_sizeRow
            Return CType(Me.NewRow(), tb_print_sizeRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_print_sizeDataTable = CType(MyBase.Clone(), tb_print_sizeDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_print_sizeDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnlist_id = MyBase.Columns("list_id")
            Me.columnname = MyBase.Columns("name")
            Me.columncode = MyBase.Columns("code")
            Me.columnlabel = MyBase.Columns("label")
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
            Me.columnlabel = New Global.System.Data.DataColumn("label", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlabel)
            Me.columnid.AutoIncrement = True
            Me.columnid.AutoIncrementSeed = 1
            Me.columnid.AutoIncrementStep = 1
            Me.columnid.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tb_print_sizeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_print_sizeRow)
        End Function
    End Class

    ''' <summary>Row of tb_print_size.</summary>
    Partial Public Class tb_print_sizeRow
        Inherits Global.System.Data.DataRow

        Private tabletb_print_size As tb_print_sizeDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_print_size = CType(Me.Table, tb_print_sizeDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_print_size.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_print_size' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_print_size.idColumn) = value
            End Set
        End Property

        Public Property list_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_print_size.list_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'list_id' in table 'tb_print_size' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_print_size.list_idColumn) = value
            End Set
        End Property

        ''' <summary>name; an empty string when the value is null.</summary>
        Public Property name() As String
            Get
                If Me.IsNull(Me.tabletb_print_size.nameColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_print_size.nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_print_size.nameColumn) = value
            End Set
        End Property

        ''' <summary>code; an empty string when the value is null.</summary>
        Public Property code() As String
            Get
                If Me.IsNull(Me.tabletb_print_size.codeColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_print_size.codeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_print_size.codeColumn) = value
            End Set
        End Property

        ''' <summary>label; an empty string when the value is null.</summary>
        Public Property label() As String
            Get
                If Me.IsNull(Me.tabletb_print_size.labelColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_print_size.labelColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_print_size.labelColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_print_surface.</summary>
    Partial Public Class tb_print_surfaceDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_print_surfaceRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnname As Global.System.Data.DataColumn
        Private columncode As Global.System.Data.DataColumn
        Private columnlabel As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_print_surface"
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

        Public ReadOnly Property labelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlabel
            End Get
        End Property

        Public Function Newtb_print_surfaceRow() As tb_print_surfaceRow
            Return CType(Me.NewRow(), tb_print_surfaceRow)
        End Function

        Public Function FindByid(ByVal id As Integer) As tb_print_surfaceRow
            Return CType(Me.Rows.Find(New Object() {id}), tb_print_surfaceRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_print_surfaceDataTable = CType(MyBase.Clone(), tb_print_surfaceDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_print_surfaceDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnname = MyBase.Columns("name")
            Me.columncode = MyBase.Columns("code")
            Me.columnlabel = MyBase.Columns("label")
        End Sub

        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnname = New Global.System.Data.DataColumn("name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname)
            Me.columncode = New Global.System.Data.DataColumn("code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode)
            Me.columnlabel = New Global.System.Data.DataColumn("label", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlabel)
            Me.columnid.AutoIncrement = True
            Me.columnid.AutoIncrementSeed = 1
            Me.columnid.AutoIncrementStep = 1
            Me.columnid.AllowDBNull = False
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, True))
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tb_print_surfaceRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_print_surfaceRow)
        End Function
    End Class

    ''' <summary>Row of tb_print_surface.</summary>
    Partial Public Class tb_print_surfaceRow
        Inherits Global.System.Data.DataRow

        Private tabletb_print_surface As tb_print_surfaceDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_print_surface = CType(Me.Table, tb_print_surfaceDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_print_surface.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_print_surface' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_print_surface.idColumn) = value
            End Set
        End Property

        ''' <summary>name; an empty string when the value is null.</summary>
        Public Property name() As String
            Get
                If Me.IsNull(Me.tabletb_print_surface.nameColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_print_surface.nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_print_surface.nameColumn) = value
            End Set
        End Property

        ''' <summary>code; an empty string when the value is null.</summary>
        Public Property code() As String
            Get
                If Me.IsNull(Me.tabletb_print_surface.codeColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_print_surface.codeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_print_surface.codeColumn) = value
            End Set
        End Property

        ''' <summary>label; an empty string when the value is null.</summary>
        Public Property label() As String
            Get
                If Me.IsNull(Me.tabletb_print_surface.labelColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_print_surface.labelColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_print_surface.labelColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_print_laminate.</summary>
    Partial Public Class tb_print_laminateDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_print_laminateRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnname As Global.System.Data.DataColumn
        Private columncode As Global.System.Data.DataColumn
        Private columnlabel As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_print_laminate"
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

        Public ReadOnly Property labelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlabel
            End Get
        End Property

        Public Function Newtb_print_laminateRow() As tb_print_laminateRow
            Return CType(Me.NewRow(), tb_print_laminateRow)
        End Function

        Public Function FindByid(ByVal id As Integer) As tb_print_laminateRow
            Return CType(Me.Rows.Find(New Object() {id}), tb_print_laminateRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_print_laminateDataTable = CType(MyBase.Clone(), tb_print_laminateDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_print_laminateDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnname = MyBase.Columns("name")
            Me.columncode = MyBase.Columns("code")
            Me.columnlabel = MyBase.Columns("label")
        End Sub

        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnname = New Global.System.Data.DataColumn("name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname)
            Me.columncode = New Global.System.Data.DataColumn("code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode)
            Me.columnlabel = New Global.System.Data.DataColumn("label", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlabel)
            Me.columnid.AutoIncrement = True
            Me.columnid.AutoIncrementSeed = 1
            Me.columnid.AutoIncrementStep = 1
            Me.columnid.AllowDBNull = False
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, True))
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tb_print_laminateRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_print_laminateRow)
        End Function
    End Class

    ''' <summary>Row of tb_print_laminate.</summary>
    Partial Public Class tb_print_laminateRow
        Inherits Global.System.Data.DataRow

        Private tabletb_print_laminate As tb_print_laminateDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_print_laminate = CType(Me.Table, tb_print_laminateDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_print_laminate.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_print_laminate' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_print_laminate.idColumn) = value
            End Set
        End Property

        ''' <summary>name; an empty string when the value is null.</summary>
        Public Property name() As String
            Get
                If Me.IsNull(Me.tabletb_print_laminate.nameColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_print_laminate.nameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_print_laminate.nameColumn) = value
            End Set
        End Property

        ''' <summary>code; an empty string when the value is null.</summary>
        Public Property code() As String
            Get
                If Me.IsNull(Me.tabletb_print_laminate.codeColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_print_laminate.codeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_print_laminate.codeColumn) = value
            End Set
        End Property

        ''' <summary>label; an empty string when the value is null.</summary>
        Public Property label() As String
            Get
                If Me.IsNull(Me.tabletb_print_laminate.labelColumn) Then Return String.Empty
                Return CType(Me(Me.tabletb_print_laminate.labelColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletb_print_laminate.labelColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_print_size_surface_link.</summary>
    Partial Public Class tb_print_size_surface_linkDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_print_size_surface_linkRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnsize_id As Global.System.Data.DataColumn
        Private columnsurface_id As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_print_size_surface_link"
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

        Public Function Newtb_print_size_surface_linkRow() As tb_print_size_surface_linkRow
            Return CType(Me.NewRow(), tb_print_size_surface_linkRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_print_size_surface_linkDataTable = CType(MyBase.Clone(), tb_print_size_surface_linkDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_print_size_surface_linkDataTable()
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
            Return New tb_print_size_surface_linkRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_print_size_surface_linkRow)
        End Function
    End Class

    ''' <summary>Row of tb_print_size_surface_link.</summary>
    Partial Public Class tb_print_size_surface_linkRow
        Inherits Global.System.Data.DataRow

        Private tabletb_print_size_surface_link As tb_print_size_surface_linkDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_print_size_surface_link = CType(Me.Table, tb_print_size_surface_linkDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_print_size_surface_link.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_print_size_surface_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_print_size_surface_link.idColumn) = value
            End Set
        End Property

        Public Property size_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_print_size_surface_link.size_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'size_id' in table 'tb_print_size_surface_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_print_size_surface_link.size_idColumn) = value
            End Set
        End Property

        Public Property surface_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_print_size_surface_link.surface_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'surface_id' in table 'tb_print_size_surface_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_print_size_surface_link.surface_idColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table tb_print_size_laminate_link.</summary>
    Partial Public Class tb_print_size_laminate_linkDataTable
        Inherits Global.System.Data.TypedTableBase(Of tb_print_size_laminate_linkRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnsize_id As Global.System.Data.DataColumn
        Private columnlaminate_id As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "tb_print_size_laminate_link"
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

        Public Function Newtb_print_size_laminate_linkRow() As tb_print_size_laminate_linkRow
            Return CType(Me.NewRow(), tb_print_size_laminate_linkRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tb_print_size_laminate_linkDataTable = CType(MyBase.Clone(), tb_print_size_laminate_linkDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tb_print_size_laminate_linkDataTable()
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
            Return New tb_print_size_laminate_linkRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tb_print_size_laminate_linkRow)
        End Function
    End Class

    ''' <summary>Row of tb_print_size_laminate_link.</summary>
    Partial Public Class tb_print_size_laminate_linkRow
        Inherits Global.System.Data.DataRow

        Private tabletb_print_size_laminate_link As tb_print_size_laminate_linkDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletb_print_size_laminate_link = CType(Me.Table, tb_print_size_laminate_linkDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_print_size_laminate_link.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'tb_print_size_laminate_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_print_size_laminate_link.idColumn) = value
            End Set
        End Property

        Public Property size_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_print_size_laminate_link.size_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'size_id' in table 'tb_print_size_laminate_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_print_size_laminate_link.size_idColumn) = value
            End Set
        End Property

        Public Property laminate_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletb_print_size_laminate_link.laminate_idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'laminate_id' in table 'tb_print_size_laminate_link' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletb_print_size_laminate_link.laminate_idColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>Table xml_ver.</summary>
    Partial Public Class xml_verDataTable
        Inherits Global.System.Data.TypedTableBase(Of xml_verRow)

        Private columnid As Global.System.Data.DataColumn
        Private columnver_no As Global.System.Data.DataColumn
        Private columnver_date As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "xml_ver"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property

        Public ReadOnly Property ver_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnver_no
            End Get
        End Property

        Public ReadOnly Property ver_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnver_date
            End Get
        End Property

        Public Function Newxml_verRow() As xml_verRow
            Return CType(Me.NewRow(), xml_verRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As xml_verDataTable = CType(MyBase.Clone(), xml_verDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New xml_verDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnver_no = MyBase.Columns("ver_no")
            Me.columnver_date = MyBase.Columns("ver_date")
        End Sub

        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnver_no = New Global.System.Data.DataColumn("ver_no", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnver_no)
            Me.columnver_date = New Global.System.Data.DataColumn("ver_date", GetType(DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnver_date)
            Me.columnid.AutoIncrement = True
            Me.columnid.AutoIncrementSeed = 1
            Me.columnid.AutoIncrementStep = 1
            Me.columnid.AllowDBNull = False
        End Sub

        ' Typed rows: NewRow builds the table's row type, and GetRowType makes the arrays that
        ' Select returns arrays of that type, so they cast to the typed row arrays.
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New xml_verRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(xml_verRow)
        End Function
    End Class

    ''' <summary>Row of xml_ver.</summary>
    Partial Public Class xml_verRow
        Inherits Global.System.Data.DataRow

        Private tablexml_ver As xml_verDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablexml_ver = CType(Me.Table, xml_verDataTable)
        End Sub

        Public Property id() As Integer
            Get
                Try
                    Return CType(Me(Me.tablexml_ver.idColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'xml_ver' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablexml_ver.idColumn) = value
            End Set
        End Property

        Public Property ver_no() As Integer
            Get
                Try
                    Return CType(Me(Me.tablexml_ver.ver_noColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ver_no' in table 'xml_ver' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablexml_ver.ver_noColumn) = value
            End Set
        End Property

        Public Property ver_date() As DateTime
            Get
                Try
                    Return CType(Me(Me.tablexml_ver.ver_dateColumn), DateTime)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ver_date' in table 'xml_ver' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As DateTime)
                Me(Me.tablexml_ver.ver_dateColumn) = value
            End Set
        End Property
    End Class

End Class

Namespace Order_set_printTableAdapters

    ''' <summary>Reads and writes table tb_print_list of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_print_listTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.Order_set_print.tb_print_listDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_print_size of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_print_sizeTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.Order_set_print.tb_print_sizeDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_print_surface of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_print_surfaceTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.Order_set_print.tb_print_surfaceDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_print_laminate of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_print_laminateTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.Order_set_print.tb_print_laminateDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_print_size_surface_link of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_print_size_surface_linkTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.Order_set_print.tb_print_size_surface_linkDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table tb_print_size_laminate_link of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class tb_print_size_laminate_linkTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.Order_set_print.tb_print_size_laminate_linkDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Reads and writes table xml_ver of the db_print_new database.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class xml_verTableAdapter
        Inherits Global.DALNOLOR.DbTableAdapter(Of Global.DALNOLOR.Order_set_print.xml_verDataTable)

        Public Sub New()
            MyBase.New("db_print_new", "System.Data.OleDb", "id", False)
        End Sub
    End Class

    ''' <summary>Writes the changes of several tables in one transaction.</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.ToolboxItem(True)>
    Partial Public Class TableAdapterManager
        Inherits Global.DALNOLOR.DbTableAdapterManager

        Private _tb_print_listTableAdapter As tb_print_listTableAdapter
        Private _tb_print_sizeTableAdapter As tb_print_sizeTableAdapter
        Private _tb_print_surfaceTableAdapter As tb_print_surfaceTableAdapter
        Private _tb_print_laminateTableAdapter As tb_print_laminateTableAdapter
        Private _tb_print_size_surface_linkTableAdapter As tb_print_size_surface_linkTableAdapter
        Private _tb_print_size_laminate_linkTableAdapter As tb_print_size_laminate_linkTableAdapter
        Private _xml_verTableAdapter As xml_verTableAdapter

        Public Property tb_print_listTableAdapter() As tb_print_listTableAdapter
            Get
                Return Me._tb_print_listTableAdapter
            End Get
            Set(ByVal value As tb_print_listTableAdapter)
                Me._tb_print_listTableAdapter = value
            End Set
        End Property

        Public Property tb_print_sizeTableAdapter() As tb_print_sizeTableAdapter
            Get
                Return Me._tb_print_sizeTableAdapter
            End Get
            Set(ByVal value As tb_print_sizeTableAdapter)
                Me._tb_print_sizeTableAdapter = value
            End Set
        End Property

        Public Property tb_print_surfaceTableAdapter() As tb_print_surfaceTableAdapter
            Get
                Return Me._tb_print_surfaceTableAdapter
            End Get
            Set(ByVal value As tb_print_surfaceTableAdapter)
                Me._tb_print_surfaceTableAdapter = value
            End Set
        End Property

        Public Property tb_print_laminateTableAdapter() As tb_print_laminateTableAdapter
            Get
                Return Me._tb_print_laminateTableAdapter
            End Get
            Set(ByVal value As tb_print_laminateTableAdapter)
                Me._tb_print_laminateTableAdapter = value
            End Set
        End Property

        Public Property tb_print_size_surface_linkTableAdapter() As tb_print_size_surface_linkTableAdapter
            Get
                Return Me._tb_print_size_surface_linkTableAdapter
            End Get
            Set(ByVal value As tb_print_size_surface_linkTableAdapter)
                Me._tb_print_size_surface_linkTableAdapter = value
            End Set
        End Property

        Public Property tb_print_size_laminate_linkTableAdapter() As tb_print_size_laminate_linkTableAdapter
            Get
                Return Me._tb_print_size_laminate_linkTableAdapter
            End Get
            Set(ByVal value As tb_print_size_laminate_linkTableAdapter)
                Me._tb_print_size_laminate_linkTableAdapter = value
            End Set
        End Property

        Public Property xml_verTableAdapter() As xml_verTableAdapter
            Get
                Return Me._xml_verTableAdapter
            End Get
            Set(ByVal value As xml_verTableAdapter)
                Me._xml_verTableAdapter = value
            End Set
        End Property

    End Class

End Namespace
