Option Strict Off
Option Explicit On

Partial Public Class FENVINIX_MASTERDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PCTORHK_DBRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SHKBN4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SHKBN4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SHKBN4' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SHKBN4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SHKBN5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SHKBN5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SHKBN5' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SHKBN5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SHKBN6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SHKBN6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SHKBN6' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SHKBN6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SHKBN7() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SHKBN7Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SHKBN7' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SHKBN7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SHKBN8() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SHKBN8Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SHKBN8' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SHKBN8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_HONTEN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_HONTENColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_HONTEN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_HONTENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_EIGCD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_EIGCDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_EIGCD' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_EIGCDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_HIKBN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_HIKBNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_HIKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_HIKBNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_TOKREI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_TOKREIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_TOKREI' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_TOKREIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SKMEI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SKMEIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SKMEI' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SKMEIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_TKSEI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_TKSEIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_TKSEI' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_TKSEIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_HTJUN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_HTJUNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_HTJUN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_HTJUNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SHKBN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SHKBNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SHKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SHKBNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_BKKETA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_BKKETAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_BKKETA' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_BKKETAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_OKURI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_OKURIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_OKURI' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_OKURIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_FCSCD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_FCSCDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_FCSCD' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_FCSCDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_HKSBR() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_HKSBRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_HKSBR' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_HKSBRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_GTKBN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_GTKBNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_GTKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_GTKBNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SDFMT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SDFMTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SDFMT' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SDFMTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_MEIGYO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_MEIGYOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_MEIGYO' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_MEIGYOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_INKBN() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_INKBNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_INKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_INKBNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SNJKBN() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SNJKBNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SNJKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SNJKBNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SYATNO() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SYATNOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SYATNO' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SYATNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_TRHCD() As String
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_TRHCDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_TRHCD' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_TRHCDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_WSKBN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_WSKBNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_WSKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_WSKBNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SMKBN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SMKBNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SMKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SMKBNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_CSKBN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_CSKBNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_CSKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_CSKBNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_PCLKBN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_PCLKBNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_PCLKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_PCLKBNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_NENGJ() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_NENGJColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_NENGJ' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_NENGJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_HSKBN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_HSKBNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_HSKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_HSKBNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YOBI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YOBIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YOBI' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YOBIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_RHKBN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_RHKBNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_RHKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_RHKBNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_RKING() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_RKINGColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_RKING' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_RKINGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_SNKBN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_SNKBNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_SNKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_SNKBNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_KHKBN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_KHKBNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_KHKBN' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_KHKBNColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
