Partial Public Class DSSyteRo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RPT_SALESMARGINBYDEPARTMENTRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_CONT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_VALUE_EXCLUSIVE_CONTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_CONT' in table 'RPT_SALESMARGINBY"& _ 
                            "DEPARTMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_VALUE_EXCLUSIVE_CONTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_CONT_TO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_VALUE_EXCLUSIVE_CONT_TOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_CONT_TO' in table 'RPT_SALESMARGINB"& _ 
                            "YDEPARTMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_VALUE_EXCLUSIVE_CONT_TOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_GROSS_PROFITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT' in table 'RPT_SALESMARGINBYDEPARTMENT' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_GROSS_PROFITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT_CONT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_GROSS_PROFIT_CONTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT_CONT' in table 'RPT_SALESMARGINBYDEPARTME"& _ 
                            "NT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_GROSS_PROFIT_CONTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT_CONT_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_GROSS_PROFIT_CONT_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT_CONT_TOT' in table 'RPT_SALESMARGINBYDEPAR"& _ 
                            "TMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_GROSS_PROFIT_CONT_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT_PERCENT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_GROSS_PROFIT_PERCENTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT_PERCENT' in table 'RPT_SALESMARGINBYDEPAR"& _ 
                            "TMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_GROSS_PROFIT_PERCENTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_4WK() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_VALUE_EXCLUSIVE_4WKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_4WK' in table 'RPT_SALESMARGINBYD"& _ 
                            "EPARTMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_VALUE_EXCLUSIVE_4WKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_4WK_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_VALUE_EXCLUSIVE_4WK_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_4WK_TOT' in table 'RPT_SALESMARGIN"& _ 
                            "BYDEPARTMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_VALUE_EXCLUSIVE_4WK_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SELL_OFF_4WK() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.SELL_OFF_4WKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SELL_OFF_4WK' in table 'RPT_SALESMARGINBYDEPARTMENT' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.SELL_OFF_4WKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SELL_OFF_4WK_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.SELL_OFF_4WK_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SELL_OFF_4WK_TOT' in table 'RPT_SALESMARGINBYDEPARTMENT' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.SELL_OFF_4WK_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_18WK() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_VALUE_EXCLUSIVE_18WKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_18WK' in table 'RPT_SALESMARGINBYD"& _ 
                            "EPARTMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_VALUE_EXCLUSIVE_18WKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_18WK_TO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_VALUE_EXCLUSIVE_18WK_TOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_18WK_TO' in table 'RPT_SALESMARGIN"& _ 
                            "BYDEPARTMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_VALUE_EXCLUSIVE_18WK_TOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WEEK_FWD_CVR() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.WEEK_FWD_CVRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WEEK_FWD_CVR' in table 'RPT_SALESMARGINBYDEPARTMENT' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.WEEK_FWD_CVRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WEEK_FWD_CVR_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.WEEK_FWD_CVR_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WEEK_FWD_CVR_TOT' in table 'RPT_SALESMARGINBYDEPARTMENT' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.WEEK_FWD_CVR_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MONTH_FWD_CVR() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.MONTH_FWD_CVRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MONTH_FWD_CVR' in table 'RPT_SALESMARGINBYDEPARTMENT' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.MONTH_FWD_CVRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MONTH_FWD_CVR_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.MONTH_FWD_CVR_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MONTH_FWD_CVR_TOT' in table 'RPT_SALESMARGINBYDEPARTMENT' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.MONTH_FWD_CVR_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_1Y() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_QTY_1YColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_1Y' in table 'RPT_SALESMARGINBYDEPARTMENT' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_QTY_1YColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_1Y_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_QTY_1Y_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_1Y_TOT' in table 'RPT_SALESMARGINBYDEPARTMENT"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_QTY_1Y_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_MTD() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_QTY_MTDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_MTD' in table 'RPT_SALESMARGINBYDEPARTMENT' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_QTY_MTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_MTD_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_QTY_MTD_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_MTD_TOT' in table 'RPT_SALESMARGINBYDEPARTMENT"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_QTY_MTD_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_MTD() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_VALUE_EXCLUSIVE_MTDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_MTD' in table 'RPT_SALESMARGINBYD"& _ 
                            "EPARTMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_VALUE_EXCLUSIVE_MTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_MTD_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_VALUE_EXCLUSIVE_MTD_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_MTD_TOT' in table 'RPT_SALESMARGIN"& _ 
                            "BYDEPARTMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_VALUE_EXCLUSIVE_MTD_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsC1_CT_NAME_C1_CT_CODENull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYDEPARTMENT.C1_CT_NAME_C1_CT_CODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetC1_CT_NAME_C1_CT_CODENull()
            Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.C1_CT_NAME_C1_CT_CODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPL_QTYONHANDNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYDEPARTMENT.PL_QTYONHANDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPL_QTYONHANDNull()
            Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PL_QTYONHANDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPL_QTYONHAND_CONTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYDEPARTMENT.PL_QTYONHAND_CONTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPL_QTYONHAND_CONTNull()
            Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PL_QTYONHAND_CONTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPL_QTYONHAND_CONT_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYDEPARTMENT.PL_QTYONHAND_CONT_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPL_QTYONHAND_CONT_TOTNull()
            Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PL_QTYONHAND_CONT_TOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_RETAILVALUENull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_RETAILVALUEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_RETAILVALUENull()
            Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_RETAILVALUEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_RETAILVALUE_CONTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_RETAILVALUE_CONTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_RETAILVALUE_CONTNull()
            Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_RETAILVALUE_CONTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_RETAILVALUE_CONT_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_RETAILVALUE_CONT_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_RETAILVALUE_CONT_TOTNull()
            Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_RETAILVALUE_CONT_TOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_COSTVALUENull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_COSTVALUEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_COSTVALUENull()
            Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_COSTVALUEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_COSTVALUE_CONTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_COSTVALUE_CONTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_COSTVALUE_CONTNull()
            Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_COSTVALUE_CONTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_COSTVALUE_CONT_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_COSTVALUE_CONT_TOTColumn)
        End Function
        
    End Class
    
End Class
