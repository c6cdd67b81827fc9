Option Strict Off
Option Explicit On

Partial Public Class FENVINIX_MASTERDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PCTORHK_DBRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SPNKBN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SPNKBNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SPNKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SPNKBNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YUBIN2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YUBIN2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YUBIN2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YUBIN2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SYKOZA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SYKOZAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SYKOZA' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SYKOZAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_GENZ1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_GENZ1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_GENZ1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_GENZ1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_GENZ2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_GENZ2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_GENZ2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_GENZ2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_GENZ3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_GENZ3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_GENZ3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_GENZ3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_GENZ4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_GENZ4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_GENZ4' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_GENZ4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_GENZ5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_GENZ5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_GENZ5' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_GENZ5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_GENZ6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_GENZ6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_GENZ6' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_GENZ6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_GENZ7() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_GENZ7Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_GENZ7' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_GENZ7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_GENZ8() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_GENZ8Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_GENZ8' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_GENZ8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_GENZ9() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_GENZ9Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_GENZ9' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_GENZ9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_GENZ10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_GENZ10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_GENZ10' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_GENZ10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_PJDKBN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_PJDKBNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_PJDKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_PJDKBNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_PLNSKN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_PLNSKNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_PLNSKN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_PLNSKNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SKSOUF() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SKSOUFColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SKSOUF' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SKSOUFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SPKBN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SPKBNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SPKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SPKBNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_LSTFY() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_LSTFYColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_LSTFY' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_LSTFYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_KSUMU() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_KSUMUColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_KSUMU' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_KSUMUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_EGPCD1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_EGPCD1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_EGPCD1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_EGPCD1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_EGPRT1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_EGPRT1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_EGPRT1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_EGPRT1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_EGPCD2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_EGPCD2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_EGPCD2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_EGPCD2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_EGPRT2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_EGPRT2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_EGPRT2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_EGPRT2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_EGSYA1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_EGSYA1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_EGSYA1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_EGSYA1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_EGSYR1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_EGSYR1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_EGSYR1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_EGSYR1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_EGSYA2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_EGSYA2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_EGSYA2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_EGSYA2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_EGSYR2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_EGSYR2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_EGSYR2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_EGSYR2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_EGSYA3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_EGSYA3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_EGSYA3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_EGSYA3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_EGSYR3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_EGSYR3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_EGSYR3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_EGSYR3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YJKN1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YJKN1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YJKN1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YJKN1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YJKN2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YJKN2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YJKN2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YJKN2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YJKN3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YJKN3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YJKN3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YJKN3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YJKN4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YJKN4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YJKN4' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YJKN4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YJKN5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YJKN5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YJKN5' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YJKN5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YJKN6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YJKN6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YJKN6' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YJKN6Column) = value
            End Set
        End Property
        
    End Class
    
End Class
