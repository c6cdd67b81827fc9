Partial Public Class FENVINIX_MASTERDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PCTORHK_DBRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YJKN7() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YJKN7Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YJKN7' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YJKN7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YJKN8() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YJKN8Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YJKN8' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YJKN8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YJKN9() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YJKN9Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YJKN9' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YJKN9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YJKN10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YJKN10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YJKN10' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YJKN10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_111() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_111Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_111' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_111Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YJKN11() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YJKN11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YJKN11' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YJKN11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YJKN12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YJKN12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YJKN12' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YJKN12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YJKN13() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YJKN13Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YJKN13' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YJKN13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YJKN14() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YJKN14Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YJKN14' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YJKN14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YJKN15() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YJKN15Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YJKN15' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YJKN15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YJKN16() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YJKN16Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YJKN16' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YJKN16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YJKN17() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YJKN17Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YJKN17' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YJKN17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YJKN18() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YJKN18Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YJKN18' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YJKN18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YJKN19() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YJKN19Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YJKN19' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YJKN19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_ROKCD2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_ROKCD2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_ROKCD2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_ROKCD2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_INPUT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_INPUTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_INPUT' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_INPUTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MAF_UPDATE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MAF_UPDATEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MAF_UPDATE' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MAF_UPDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_INBSYO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_INBSYOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_INBSYO' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_INBSYOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_INSYA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_INSYAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_INSYA' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_INSYAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_UPSYA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_UPSYAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_UPSYA' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_UPSYAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_UPKBN1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_UPKBN1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_UPKBN1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_UPKBN1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_UPKBN2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_UPKBN2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_UPKBN2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_UPKBN2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_UPKBN3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_UPKBN3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_UPKBN3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_UPKBN3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_UPKBN4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_UPKBN4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_UPKBN4' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_UPKBN4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_UPKBN5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_UPKBN5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_UPKBN5' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_UPKBN5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MFA_YJKN20() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePCTORHK_DB.MFA_YJKN20Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'PCTORHK_DB' にある列 'MFA_YJKN20' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tablePCTORHK_DB.MFA_YJKN20Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMFA_TOKNMNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_TOKNMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMFA_TOKNMNull()
            Me(Me.tablePCTORHK_DB.MFA_TOKNMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMFA_TOKRKNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_TOKRKColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMFA_TOKRKNull()
            Me(Me.tablePCTORHK_DB.MFA_TOKRKColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMFA_TKKNM1Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_TKKNM1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMFA_TKKNM1Null()
            Me(Me.tablePCTORHK_DB.MFA_TKKNM1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMFA_TKKNM2Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_TKKNM2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMFA_TKKNM2Null()
            Me(Me.tablePCTORHK_DB.MFA_TKKNM2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMFA_YUBINNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_YUBINColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMFA_YUBINNull()
            Me(Me.tablePCTORHK_DB.MFA_YUBINColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMFA_ADRES1Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_ADRES1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMFA_ADRES1Null()
            Me(Me.tablePCTORHK_DB.MFA_ADRES1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMFA_ADRES2Null() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_ADRES2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMFA_ADRES2Null()
            Me(Me.tablePCTORHK_DB.MFA_ADRES2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMFA_SIMENull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SIMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMFA_SIMENull()
            Me(Me.tablePCTORHK_DB.MFA_SIMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMFA_TELNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_TELColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMFA_TELNull()
            Me(Me.tablePCTORHK_DB.MFA_TELColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMFA_FAXNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_FAXColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMFA_FAXNull()
            Me(Me.tablePCTORHK_DB.MFA_FAXColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMFA_FKISUNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_FKISUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMFA_FKISUNull()
            Me(Me.tablePCTORHK_DB.MFA_FKISUColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMFA_SDSCDNull() As Boolean
            Return Me.IsNull(Me.tablePCTORHK_DB.MFA_SDSCDColumn)
        End Function
        
    End Class
    
End Class
