Option Strict Off
Option Explicit On

Partial Public Class DSSyteRo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RPT_SALESCOMPARISONRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_GROSS_PROFIT_PERCENT_TOTPNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_PERCENT_TOTPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_QTYTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_LINE_QTYTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_QTYTNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_LINE_QTYTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_QTY_TOTTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_LINE_QTY_TOTTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_QTY_TOTTNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_LINE_QTY_TOTTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_VALUE_EXCLUSIVETNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_LINE_VALUE_EXCLUSIVETColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_VALUE_EXCLUSIVETNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_LINE_VALUE_EXCLUSIVETColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_VALUE_EXCLUSIVE_TOTTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_LINE_VALUE_EXCLUSIVE_TOTTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_VALUE_EXCLUSIVE_TOTTNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_LINE_VALUE_EXCLUSIVE_TOTTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_GROSS_PROFITTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFITTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_GROSS_PROFITTNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFITTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_GROSS_PROFIT_TOTTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_TOTTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_GROSS_PROFIT_TOTTNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_TOTTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_GROSS_PROFIT_PERCENTTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_PERCENTTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_GROSS_PROFIT_PERCENTTNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_PERCENTTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_GROSS_PROFIT_PERCENT_TOTTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_PERCENT_TOTTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_GROSS_PROFIT_PERCENT_TOTTNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_PERCENT_TOTTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsST_STORE_SIZENull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.ST_STORE_SIZEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetST_STORE_SIZENull()
            Me(Me.tableRPT_SALESCOMPARISON.ST_STORE_SIZEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_COSTVALUENull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.PM_COSTVALUEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_COSTVALUENull()
            Me(Me.tableRPT_SALESCOMPARISON.PM_COSTVALUEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_COSTVALUE_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.PM_COSTVALUE_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_COSTVALUE_TOTNull()
            Me(Me.tableRPT_SALESCOMPARISON.PM_COSTVALUE_TOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_RETAILVALUENull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.PM_RETAILVALUEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_RETAILVALUENull()
            Me(Me.tableRPT_SALESCOMPARISON.PM_RETAILVALUEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_RETAILVALUE_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.PM_RETAILVALUE_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_RETAILVALUE_TOTNull()
            Me(Me.tableRPT_SALESCOMPARISON.PM_RETAILVALUE_TOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsQTYONHANDNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.QTYONHANDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetQTYONHANDNull()
            Me(Me.tableRPT_SALESCOMPARISON.QTYONHANDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsQTYONHAND_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.QTYONHAND_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetQTYONHAND_TOTNull()
            Me(Me.tableRPT_SALESCOMPARISON.QTYONHAND_TOTColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class RPT_SALESCOMPARISONBYDEPRow
        Inherits Global.System.Data.DataRow
        
        Private tableRPT_SALESCOMPARISONBYDEP As RPT_SALESCOMPARISONBYDEPDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRPT_SALESCOMPARISONBYDEP = CType(Me.Table,RPT_SALESCOMPARISONBYDEPDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ST_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISONBYDEP.ST_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ST_NAME' in table 'RPT_SALESCOMPARISONBYDEP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISONBYDEP.ST_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property C1_CT_NAME_C1_CT_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISONBYDEP.C1_CT_NAME_C1_CT_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C1_CT_NAME_C1_CT_CODE' in table 'RPT_SALESCOMPARISONBYDEP' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISONBYDEP.C1_CT_NAME_C1_CT_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property QTYONHAND() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISONBYDEP.QTYONHANDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTYONHAND' in table 'RPT_SALESCOMPARISONBYDEP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISONBYDEP.QTYONHANDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property QTYONHAND_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISONBYDEP.QTYONHAND_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTYONHAND_TOT' in table 'RPT_SALESCOMPARISONBYDEP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISONBYDEP.QTYONHAND_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_RETAILVALUE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISONBYDEP.PM_RETAILVALUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_RETAILVALUE' in table 'RPT_SALESCOMPARISONBYDEP' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISONBYDEP.PM_RETAILVALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_RETAILVALUE_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISONBYDEP.PM_RETAILVALUE_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_RETAILVALUE_TOT' in table 'RPT_SALESCOMPARISONBYDEP' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISONBYDEP.PM_RETAILVALUE_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_LY() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_QTY_LYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_LY' in table 'RPT_SALESCOMPARISONBYDEP' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_QTY_LYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_TOT_LY() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_QTY_TOT_LYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_TOT_LY' in table 'RPT_SALESCOMPARISONBYDEP' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_QTY_TOT_LYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_QTYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY' in table 'RPT_SALESCOMPARISONBYDEP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_QTYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_QTY_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_TOT' in table 'RPT_SALESCOMPARISONBYDEP' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_QTY_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WEEKLY_CLEARANCE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISONBYDEP.WEEKLY_CLEARANCEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WEEKLY_CLEARANCE' in table 'RPT_SALESCOMPARISONBYDEP' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISONBYDEP.WEEKLY_CLEARANCEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SALES_QTY_VAR() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISONBYDEP.SALES_QTY_VARColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SALES_QTY_VAR' in table 'RPT_SALESCOMPARISONBYDEP' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISONBYDEP.SALES_QTY_VARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_LY() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_VALUE_EXCLUSIVE_LYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_LY' in table 'RPT_SALESCOMPARISONB"& _ 
                            "YDEP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_VALUE_EXCLUSIVE_LYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_TOT_LY() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_VALUE_EXCLUSIVE_TOT_LYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_TOT_LY' in table 'RPT_SALESCOMPARISO"& _ 
                            "NBYDEP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_VALUE_EXCLUSIVE_TOT_LYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_CONT_EXCLUSIVE_LY() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_CONT_EXCLUSIVE_LYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_CONT_EXCLUSIVE_LY' in table 'RPT_SALESCOMPARISONBY"& _ 
                            "DEP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_CONT_EXCLUSIVE_LYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_CONT_EXCLUSIVE_TOT_LY() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_CONT_EXCLUSIVE_TOT_LYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_CONT_EXCLUSIVE_TOT_LY' in table 'RPT_SALESCOMPARISON"& _ 
                            "BYDEP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_CONT_EXCLUSIVE_TOT_LYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_VALUE_EXCLUSIVEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE' in table 'RPT_SALESCOMPARISONBYDEP"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_VALUE_EXCLUSIVEColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
