Option Strict Off
Option Explicit On

Partial Public Class FENVINIX_MASTERDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PCTORHK_DBDataTable
        Inherits Global.System.Data.TypedTableBase(Of PCTORHK_DBRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.PCTORHK_DBRowDeletingEvent) Is Nothing) Then
                RaiseEvent PCTORHK_DBRowDeleting(Me, New PCTORHK_DBRowChangeEvent(CType(e.Row,PCTORHK_DBRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovePCTORHK_DBRow(ByVal row As PCTORHK_DBRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As FENVINIX_MASTERDataSet = New FENVINIX_MASTERDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "PCTORHK_DBDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class PCTORHK_DBRow
        Inherits Global.System.Data.DataRow
        
        Private tablePCTORHK_DB As PCTORHK_DBDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePCTORHK_DB = CType(Me.Table,PCTORHK_DBDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_TOKCD() As Decimal
            Get
                Return CType(Me(Me.tablePCTORHK_DB.MFA_TOKCDColumn),Decimal)
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_TOKCDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_TOKNM() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_TOKNMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_TOKNM' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_TOKNMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_TOKRK() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_TOKRKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_TOKRK' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_TOKRKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_TKKNM1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_TKKNM1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_TKKNM1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_TKKNM1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_TKKNM2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_TKKNM2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_TKKNM2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_TKKNM2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YUBIN() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YUBINColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YUBIN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YUBINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_ADRES1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_ADRES1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_ADRES1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_ADRES1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_ADRES2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_ADRES2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_ADRES2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_ADRES2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SIME() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SIMEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SIME' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SIMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_TEL() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_TELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_TEL' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_TELColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_FAX() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_FAXColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_FAX' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_FAXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_FKISU() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_FKISUColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_FKISU' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_FKISUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SDSCD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SDSCDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SDSCD' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SDSCDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_DSKBN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_DSKBNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_DSKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_DSKBNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_DNOKBN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_DNOKBNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_DNOKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_DNOKBNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_DNO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_DNOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_DNO' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_DNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_NTKBN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_NTKBNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_NTKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_NTKBNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_UKKBN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_UKKBNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_UKKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_UKKBNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_TAXKN1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_TAXKN1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_TAXKN1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_TAXKN1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_TAXKN2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_TAXKN2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_TAXKN2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_TAXKN2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_UKSYA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_UKSYAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_UKSYA' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_UKSYAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SKKBN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SKKBNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SKKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SKKBNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SKTUKI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SKTUKIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SKTUKI' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SKTUKIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SKHI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SKHIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SKHI' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SKHIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_TKKBN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_TKKBNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_TKKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_TKKBNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_CSCD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_CSCDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_CSCD' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_CSCDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_DMNM() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_DMNMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_DMNM' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_DMNMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SHKBN1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SHKBN1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SHKBN1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SHKBN1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SHKBN2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SHKBN2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SHKBN2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SHKBN2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SHKBN3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SHKBN3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SHKBN3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SHKBN3Column) = value
            End Set
        End Property
        
    End Class
    
End Class
