Option Strict Off
Option Explicit On

Partial Public Class DSSyteRo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RPT_SALESMARGINBYSEASONBYSTOREPRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_DISCOUNT_AMOUNT_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_DISCOUNT_AMOUNT_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_DISCOUNT_AMOUNT_SUB' in table 'RPT_SALESMARGINBYSEASONBYSTOREP"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_DISCOUNT_AMOUNT_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_SUB' in table 'RPT_SALESMARGINBYSEASONBY"& _ 
                            "STOREP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_GROSS_PROFIT_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT_SUB' in table 'RPT_SALESMARGINBYSEASONBYSTOREP"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_GROSS_PROFIT_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_4WK_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_4WK_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_4WK_SUB' in table 'RPT_SALESMARGINBYSE"& _ 
                            "ASONBYSTOREP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_4WK_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SELL_OFF_4WK_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.SELL_OFF_4WK_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SELL_OFF_4WK_SUB' in table 'RPT_SALESMARGINBYSEASONBYSTOREP' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.SELL_OFF_4WK_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_18WK_SU() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_18WK_SUColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_18WK_SU' in table 'RPT_SALESMARGINBYSE"& _ 
                            "ASONBYSTOREP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_18WK_SUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WEEK_FWD_CVR_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.WEEK_FWD_CVR_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WEEK_FWD_CVR_SUB' in table 'RPT_SALESMARGINBYSEASONBYSTOREP' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.WEEK_FWD_CVR_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MONTH_FWD_CVR_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.MONTH_FWD_CVR_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MONTH_FWD_CVR_SUB' in table 'RPT_SALESMARGINBYSEASONBYSTOREP' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.MONTH_FWD_CVR_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property O_STOCK_RAND() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.O_STOCK_RANDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'O_STOCK_RAND' in table 'RPT_SALESMARGINBYSEASONBYSTOREP' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.O_STOCK_RANDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SELL_OFF_RAND() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.SELL_OFF_RANDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SELL_OFF_RAND' in table 'RPT_SALESMARGINBYSEASONBYSTOREP' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.SELL_OFF_RANDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_MTD() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTY_MTDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_MTD' in table 'RPT_SALESMARGINBYSEASONBYSTOREP' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTY_MTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_MTD_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTY_MTD_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_MTD_SUB' in table 'RPT_SALESMARGINBYSEASONBYSTOREP"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTY_MTD_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_MTD_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTY_MTD_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_MTD_TOT' in table 'RPT_SALESMARGINBYSEASONBYSTOREP"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTY_MTD_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_MTD() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_MTDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_MTD' in table 'RPT_SALESMARGINBYSEASONBY"& _ 
                            "STOREP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_MTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_MTD_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_MTD_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_MTD_SUB' in table 'RPT_SALESMARGINBYSEA"& _ 
                            "SONBYSTOREP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_MTD_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_MTD_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_MTD_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_MTD_TOT' in table 'RPT_SALESMARGINBYSEA"& _ 
                            "SONBYSTOREP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_MTD_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ST_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.ST_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ST_NAME' in table 'RPT_SALESMARGINBYSEASONBYSTOREP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.ST_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsC4_CT_NAME_C4_CT_CODENull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.C4_CT_NAME_C4_CT_CODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetC4_CT_NAME_C4_CT_CODENull()
            Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.C4_CT_NAME_C4_CT_CODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPL_QTYONHANDNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PL_QTYONHANDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPL_QTYONHANDNull()
            Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PL_QTYONHANDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPL_QTYONHAND_CONTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PL_QTYONHAND_CONTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPL_QTYONHAND_CONTNull()
            Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PL_QTYONHAND_CONTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPL_QTYONHAND_CONT_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PL_QTYONHAND_CONT_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPL_QTYONHAND_CONT_TOTNull()
            Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PL_QTYONHAND_CONT_TOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_RETAILVALUENull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PM_RETAILVALUEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_RETAILVALUENull()
            Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PM_RETAILVALUEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_RETAILVALUE_CONTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PM_RETAILVALUE_CONTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_RETAILVALUE_CONTNull()
            Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PM_RETAILVALUE_CONTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_RETAILVALUE_CONT_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PM_RETAILVALUE_CONT_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_RETAILVALUE_CONT_TOTNull()
            Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PM_RETAILVALUE_CONT_TOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_COSTVALUENull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PM_COSTVALUEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_COSTVALUENull()
            Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PM_COSTVALUEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_COSTVALUE_CONTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PM_COSTVALUE_CONTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_COSTVALUE_CONTNull()
            Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PM_COSTVALUE_CONTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_COSTVALUE_CONT_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PM_COSTVALUE_CONT_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_COSTVALUE_CONT_TOTNull()
            Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PM_COSTVALUE_CONT_TOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_QTYNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_QTYNull()
            Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_QTY_CONTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTY_CONTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_QTY_CONTNull()
            Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTY_CONTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_QTY_CONT_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTY_CONT_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_QTY_CONT_TOTNull()
            Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTY_CONT_TOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsO_STOCKNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.O_STOCKColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetO_STOCKNull()
            Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.O_STOCKColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSELL_OFFNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.SELL_OFFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSELL_OFFNull()
            Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.SELL_OFFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_DISCOUNT_AMOUNTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_DISCOUNT_AMOUNTColumn)
        End Function
        
    End Class
    
End Class
