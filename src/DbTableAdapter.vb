Imports System.ComponentModel
Imports System.Configuration
Imports System.Data.Common

''' <summary>
''' Common part of the project's TableAdapters. An adapter reads and writes one table of the
''' database named by a connection-string setting of My.Settings (ALBUM_DB, db_print_new,
''' FENVINIX_MASTER). The connection is opened through DbProviderFactories with the provider
''' name the configuration gives for that setting, so the same code serves Jet OLE DB and SQL
''' Server (src/app.config) and SQLite (stubs/app.config).
''' The SQL is built from the typed DataTable: the database table has the DataTable's name and
''' columns. Values always travel as parameters.
''' </summary>
<DesignerCategory("code")>
Public MustInherit Class DbTableAdapterBase
    Inherits Component

    Private ReadOnly _settingName As String
    Private ReadOnly _defaultProvider As String
    Private ReadOnly _keyColumn As String
    Private ReadOnly _namedParameters As Boolean
    Private _clearBeforeFill As Boolean = True
    ' Read once, when the first adapter is made: under Mono, System.Web's HttpUtility (Post_data)
    ' replaces the configuration system, after which ConfigurationManager lists none of these.
    Private Shared ReadOnly _connectionStrings As ConnectionStringSettingsCollection

    Shared Sub New()
        _connectionStrings = ConfigurationManager.ConnectionStrings
    End Sub

    ''' <param name="settingName">Name of the connection-string setting in My.Settings.</param>
    ''' <param name="defaultProvider">Provider used when the configuration names none.</param>
    ''' <param name="keyColumn">Key column assigned by the database (left out of INSERT and used
    ''' in the WHERE of UPDATE/DELETE); Nothing when the table has none.</param>
    ''' <param name="namedParameters">True for @name parameters (SQL Server), False for positional
    ''' ? parameters (Jet OLE DB). SQLite accepts both.</param>
    Protected Sub New(ByVal settingName As String, ByVal defaultProvider As String, ByVal keyColumn As String, ByVal namedParameters As Boolean)
        MyBase.New()
        _settingName = settingName
        _defaultProvider = defaultProvider
        _keyColumn = keyColumn
        _namedParameters = namedParameters
    End Sub

    ''' <summary>When True (the default), Fill empties the table before loading it.</summary>
    Public Property ClearBeforeFill() As Boolean
        Get
            Return _clearBeforeFill
        End Get
        Set(ByVal value As Boolean)
            _clearBeforeFill = value
        End Set
    End Property

    Friend ReadOnly Property SettingName() As String
        Get
            Return _settingName
        End Get
    End Property

    ''' <summary>The provider factory named for the setting in the configuration.</summary>
    Friend Function GetFactory() As DbProviderFactory
        Dim css As ConnectionStringSettings = _connectionStrings("DALNOLOR.My.MySettings." & _settingName)
        Dim provider As String = Nothing
        If css IsNot Nothing Then provider = css.ProviderName
        If String.IsNullOrEmpty(provider) Then provider = _defaultProvider
        Return DbProviderFactories.GetFactory(provider)
    End Function

    ''' <summary>Opens a new connection with the setting's connection string.</summary>
    Friend Function OpenConnection(ByVal factory As DbProviderFactory) As DbConnection
        Dim css As ConnectionStringSettings = _connectionStrings("DALNOLOR.My.MySettings." & _settingName)
        Dim cs As String = Nothing
        If css IsNot Nothing Then cs = css.ConnectionString
        If String.IsNullOrEmpty(cs) Then cs = CStr(My.Settings(_settingName))
        Dim cn As DbConnection = factory.CreateConnection()
        cn.ConnectionString = cs
        cn.Open()
        Return cn
    End Function

    Private Shared Function Quote(ByVal name As String) As String
        Return "[" & name & "]"
    End Function

    Private Function Marker(ByVal index As Integer) As String
        If _namedParameters Then Return "@p" & index.ToString()
        Return "?"
    End Function

    Private Function AddParameter(ByVal cmd As DbCommand, ByVal index As Integer, ByVal column As DataColumn, ByVal version As DataRowVersion) As DbParameter
        Dim p As DbParameter = cmd.CreateParameter()
        If _namedParameters Then p.ParameterName = "@p" & index.ToString()
        If column IsNot Nothing Then
            p.DbType = DbTypeOf(column.DataType)
            p.SourceColumn = column.ColumnName
            p.SourceVersion = version
        End If
        cmd.Parameters.Add(p)
        Return p
    End Function

    Private Shared Function DbTypeOf(ByVal t As Type) As DbType
        If t Is GetType(Integer) Then Return DbType.Int32
        If t Is GetType(Long) Then Return DbType.Int64
        If t Is GetType(Decimal) Then Return DbType.Decimal
        If t Is GetType(Double) Then Return DbType.Double
        If t Is GetType(DateTime) Then Return DbType.DateTime
        If t Is GetType(Boolean) Then Return DbType.Boolean
        Return DbType.String
    End Function

    ''' <summary>SELECT of the table's columns, with an optional WHERE of the form
    ''' "[col] = {0} AND ..." whose {n} stand for the n-th parameter.</summary>
    Private Function BuildSelect(ByVal cmd As DbCommand, ByVal table As DataTable, ByVal whereColumns() As String, ByVal values() As Object) As String
        Dim cols As New List(Of String)
        For Each c As DataColumn In table.Columns
            cols.Add(Quote(c.ColumnName))
        Next
        Dim sql As String = "SELECT " & String.Join(", ", cols.ToArray()) & " FROM " & Quote(table.TableName)
        If whereColumns IsNot Nothing AndAlso whereColumns.Length > 0 Then
            Dim conds As New List(Of String)
            For i As Integer = 0 To whereColumns.Length - 1
                conds.Add(Quote(whereColumns(i)) & " = " & Marker(i))
                Dim p As DbParameter = AddParameter(cmd, i, table.Columns(whereColumns(i)), DataRowVersion.Current)
                p.SourceColumn = ""
                p.Value = If(values(i), CObj(DBNull.Value))
            Next
            sql &= " WHERE " & String.Join(" AND ", conds.ToArray())
        End If
        Return sql
    End Function

    ''' <summary>Loads the rows of the database table (optionally those whose columns equal the
    ''' given values) into the DataTable.</summary>
    Protected Function FillTable(ByVal table As DataTable, ByVal whereColumns() As String, ByVal values() As Object) As Integer
        Dim factory As DbProviderFactory = GetFactory()
        Using cn As DbConnection = OpenConnection(factory)
            Using cmd As DbCommand = cn.CreateCommand()
                cmd.CommandText = BuildSelect(cmd, table, whereColumns, values)
                Using da As DbDataAdapter = factory.CreateDataAdapter()
                    da.SelectCommand = cmd
                    If _clearBeforeFill Then table.Clear()
                    Return da.Fill(table)
                End Using
            End Using
        End Using
    End Function

    ''' <summary>A data adapter whose INSERT/UPDATE/DELETE commands write the table's rows through
    ''' the given connection and transaction.</summary>
    Friend Function CreateWriter(ByVal factory As DbProviderFactory, ByVal table As DataTable, ByVal cn As DbConnection, ByVal tx As DbTransaction) As DbDataAdapter
        Dim da As DbDataAdapter = factory.CreateDataAdapter()
        Dim key As DataColumn = Nothing
        If _keyColumn IsNot Nothing Then key = table.Columns(_keyColumn)

        Dim ins As DbCommand = cn.CreateCommand()
        ins.Transaction = tx
        Dim names As New List(Of String)
        Dim marks As New List(Of String)
        Dim n As Integer = 0
        For Each c As DataColumn In table.Columns
            If c Is key Then Continue For
            names.Add(Quote(c.ColumnName))
            marks.Add(Marker(n))
            AddParameter(ins, n, c, DataRowVersion.Current)
            n += 1
        Next
        ins.CommandText = "INSERT INTO " & Quote(table.TableName) & " (" & String.Join(", ", names.ToArray()) & ") VALUES (" & String.Join(", ", marks.ToArray()) & ")"
        da.InsertCommand = ins

        If key IsNot Nothing Then
            Dim upd As DbCommand = cn.CreateCommand()
            upd.Transaction = tx
            Dim sets As New List(Of String)
            n = 0
            For Each c As DataColumn In table.Columns
                If c Is key Then Continue For
                sets.Add(Quote(c.ColumnName) & " = " & Marker(n))
                AddParameter(upd, n, c, DataRowVersion.Current)
                n += 1
            Next
            AddParameter(upd, n, key, DataRowVersion.Original)
            upd.CommandText = "UPDATE " & Quote(table.TableName) & " SET " & String.Join(", ", sets.ToArray()) & " WHERE " & Quote(key.ColumnName) & " = " & Marker(n)
            da.UpdateCommand = upd

            Dim del As DbCommand = cn.CreateCommand()
            del.Transaction = tx
            AddParameter(del, 0, key, DataRowVersion.Original)
            del.CommandText = "DELETE FROM " & Quote(table.TableName) & " WHERE " & Quote(key.ColumnName) & " = " & Marker(0)
            da.DeleteCommand = del
        End If
        Return da
    End Function

    ''' <summary>Writes the table's rows in the given state (Added, Modified or Deleted).</summary>
    Friend Function WriteRows(ByVal da As DbDataAdapter, ByVal table As DataTable, ByVal state As DataRowState) As Integer
        Dim rows As New List(Of DataRow)
        For Each r As DataRow In table.Rows
            If r.RowState = state Then rows.Add(r)
        Next
        If rows.Count = 0 Then Return 0
        Return da.Update(rows.ToArray())
    End Function

    ''' <summary>Writes every pending change of the table to the database in one transaction.</summary>
    Protected Function UpdateTable(ByVal table As DataTable) As Integer
        Dim factory As DbProviderFactory = GetFactory()
        Using cn As DbConnection = OpenConnection(factory)
            Using tx As DbTransaction = cn.BeginTransaction()
                Dim count As Integer = 0
                Using da As DbDataAdapter = CreateWriter(factory, table, cn, tx)
                    count += WriteRows(da, table, DataRowState.Added)
                    count += WriteRows(da, table, DataRowState.Modified)
                    count += WriteRows(da, table, DataRowState.Deleted)
                End Using
                tx.Commit()
                Return count
            End Using
        End Using
    End Function
End Class

''' <summary>TableAdapter of one typed DataTable: Fill and Update with the table's own type.</summary>
Public MustInherit Class DbTableAdapter(Of TTable As DataTable)
    Inherits DbTableAdapterBase

    Protected Sub New(ByVal settingName As String, ByVal defaultProvider As String, ByVal keyColumn As String, ByVal namedParameters As Boolean)
        MyBase.New(settingName, defaultProvider, keyColumn, namedParameters)
    End Sub

    ''' <summary>Loads every row of the database table.</summary>
    Public Overridable Function Fill(ByVal dataTable As TTable) As Integer
        Return FillTable(dataTable, Nothing, Nothing)
    End Function

    ''' <summary>Writes the added, changed and deleted rows back to the database.</summary>
    Public Overridable Function Update(ByVal dataTable As TTable) As Integer
        Return UpdateTable(dataTable)
    End Function
End Class

''' <summary>Common part of the TableAdapterManagers: writes the changes of several tables of one
''' DataSet in one transaction, in the order UpdateOrder gives.</summary>
<DesignerCategory("code")>
Public MustInherit Class DbTableAdapterManager
    Inherits Component

    Public Enum UpdateOrderOption
        InsertUpdateDelete = 0
        UpdateInsertDelete = 1
    End Enum

    Private _backup As Boolean
    Private _updateOrder As UpdateOrderOption

    ''' <summary>When True, UpdateAll puts the DataSet back as it was if the update fails.</summary>
    Public Property BackupDataSetBeforeUpdate() As Boolean
        Get
            Return _backup
        End Get
        Set(ByVal value As Boolean)
            _backup = value
        End Set
    End Property

    Public Property UpdateOrder() As UpdateOrderOption
        Get
            Return _updateOrder
        End Get
        Set(ByVal value As UpdateOrderOption)
            _updateOrder = value
        End Set
    End Property

    ''' <summary>Writes the pending changes of the tables whose adapter is set; tables without an
    ''' adapter keep their changes. Returns the number of rows written.</summary>
    Protected Function UpdateTables(ByVal dataSet As DataSet, ByVal adapters() As DbTableAdapterBase, ByVal tables() As DataTable) As Integer
        If dataSet Is Nothing Then Throw New ArgumentNullException("dataSet")
        If Not dataSet.HasChanges() Then Return 0

        Dim used As New List(Of Integer)
        For i As Integer = 0 To adapters.Length - 1
            If adapters(i) IsNot Nothing AndAlso tables(i).GetChanges() IsNot Nothing Then used.Add(i)
        Next
        If used.Count = 0 Then Return 0

        Dim backup As DataSet = Nothing
        If _backup Then
            backup = New DataSet()
            backup.Merge(dataSet)
        End If

        Dim first As DbTableAdapterBase = adapters(used(0))
        Dim factory As DbProviderFactory = first.GetFactory()
        Dim count As Integer = 0
        Using cn As DbConnection = first.OpenConnection(factory)
            Dim tx As DbTransaction = cn.BeginTransaction()
            Dim writers As New List(Of DbDataAdapter)
            Try
                For Each i As Integer In used
                    writers.Add(adapters(i).CreateWriter(factory, tables(i), cn, tx))
                Next
                Dim phases() As DataRowState
                If _updateOrder = UpdateOrderOption.UpdateInsertDelete Then
                    phases = New DataRowState() {DataRowState.Modified, DataRowState.Added, DataRowState.Deleted}
                Else
                    phases = New DataRowState() {DataRowState.Added, DataRowState.Modified, DataRowState.Deleted}
                End If
                For Each state As DataRowState In phases
                    For k As Integer = 0 To used.Count - 1
                        count += adapters(used(k)).WriteRows(writers(k), tables(used(k)), state)
                    Next
                Next
                tx.Commit()
            Catch
                tx.Rollback()
                If backup IsNot Nothing Then
                    dataSet.Clear()
                    dataSet.Merge(backup)
                End If
                Throw
            Finally
                For Each w As DbDataAdapter In writers
                    w.Dispose()
                Next
                tx.Dispose()
            End Try
        End Using
        Return count
    End Function
End Class
