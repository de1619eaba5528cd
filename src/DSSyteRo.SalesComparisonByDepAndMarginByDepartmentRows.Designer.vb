Option Strict Off
Option Explicit On

Partial Public Class DSSyteRo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RPT_SALESCOMPARISONBYDEPRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_CONT_EXCLUSIVENull()
            Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_CONT_EXCLUSIVEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_CONT_EXCLUSIVE_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_CONT_EXCLUSIVE_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_CONT_EXCLUSIVE_TOTNull()
            Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_CONT_EXCLUSIVE_TOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_GROSS_PROFIT_LYNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISONBYDEP.TD_GROSS_PROFIT_LYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_GROSS_PROFIT_LYNull()
            Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_GROSS_PROFIT_LYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_GROSS_PROFIT_TOT_LYNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISONBYDEP.TD_GROSS_PROFIT_TOT_LYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_GROSS_PROFIT_TOT_LYNull()
            Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_GROSS_PROFIT_TOT_LYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_GROSS_PROFITNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISONBYDEP.TD_GROSS_PROFITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_GROSS_PROFITNull()
            Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_GROSS_PROFITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_GROSS_PROFIT_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISONBYDEP.TD_GROSS_PROFIT_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_GROSS_PROFIT_TOTNull()
            Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_GROSS_PROFIT_TOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_GROSS_PROFIT_PERCENT_LYNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISONBYDEP.TD_GROSS_PROFIT_PERCENT_LYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_GROSS_PROFIT_PERCENT_LYNull()
            Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_GROSS_PROFIT_PERCENT_LYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_GROSS_PROFIT_PERCENTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISONBYDEP.TD_GROSS_PROFIT_PERCENTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_GROSS_PROFIT_PERCENTNull()
            Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_GROSS_PROFIT_PERCENTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_RETAILVALUE_CONTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISONBYDEP.PM_RETAILVALUE_CONTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_RETAILVALUE_CONTNull()
            Me(Me.tableRPT_SALESCOMPARISONBYDEP.PM_RETAILVALUE_CONTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_RETAILVALUE_CONT_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISONBYDEP.PM_RETAILVALUE_CONT_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_RETAILVALUE_CONT_TOTNull()
            Me(Me.tableRPT_SALESCOMPARISONBYDEP.PM_RETAILVALUE_CONT_TOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_VALUE_COMPNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_VALUE_COMPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_VALUE_COMPNull()
            Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_VALUE_COMPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_VALUE_COMP_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_VALUE_COMP_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_VALUE_COMP_TOTNull()
            Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_VALUE_COMP_TOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_CONT_COMPNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_CONT_COMPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_CONT_COMPNull()
            Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_CONT_COMPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_CONT_COMP_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_CONT_COMP_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_CONT_COMP_TOTNull()
            Me(Me.tableRPT_SALESCOMPARISONBYDEP.TD_LINE_CONT_COMP_TOTColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class RPT_SALESMARGINBYDEPARTMENTRow
        Inherits Global.System.Data.DataRow
        
        Private tableRPT_SALESMARGINBYDEPARTMENT As RPT_SALESMARGINBYDEPARTMENTDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRPT_SALESMARGINBYDEPARTMENT = CType(Me.Table,RPT_SALESMARGINBYDEPARTMENTDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property C1_CT_NAME_C1_CT_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.C1_CT_NAME_C1_CT_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C1_CT_NAME_C1_CT_CODE' in table 'RPT_SALESMARGINBYDEPARTMENT'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.C1_CT_NAME_C1_CT_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PL_QTYONHANDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND' in table 'RPT_SALESMARGINBYDEPARTMENT' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PL_QTYONHANDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND_CONT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PL_QTYONHAND_CONTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND_CONT' in table 'RPT_SALESMARGINBYDEPARTMENT' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PL_QTYONHAND_CONTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND_CONT_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PL_QTYONHAND_CONT_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND_CONT_TOT' in table 'RPT_SALESMARGINBYDEPARTMENT"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PL_QTYONHAND_CONT_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_RETAILVALUE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_RETAILVALUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_RETAILVALUE' in table 'RPT_SALESMARGINBYDEPARTMENT' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_RETAILVALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_RETAILVALUE_CONT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_RETAILVALUE_CONTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_RETAILVALUE_CONT' in table 'RPT_SALESMARGINBYDEPARTMENT' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_RETAILVALUE_CONTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_RETAILVALUE_CONT_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_RETAILVALUE_CONT_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_RETAILVALUE_CONT_TOT' in table 'RPT_SALESMARGINBYDEPARTME"& _ 
                            "NT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_RETAILVALUE_CONT_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_COSTVALUE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_COSTVALUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_COSTVALUE' in table 'RPT_SALESMARGINBYDEPARTMENT' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_COSTVALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_COSTVALUE_CONT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_COSTVALUE_CONTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_COSTVALUE_CONT' in table 'RPT_SALESMARGINBYDEPARTMENT' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_COSTVALUE_CONTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_COSTVALUE_CONT_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_COSTVALUE_CONT_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_COSTVALUE_CONT_TOT' in table 'RPT_SALESMARGINBYDEPARTMENT"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.PM_COSTVALUE_CONT_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_QTYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY' in table 'RPT_SALESMARGINBYDEPARTMENT' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_QTYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_CONT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_QTY_CONTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_CONT' in table 'RPT_SALESMARGINBYDEPARTMENT' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_QTY_CONTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_CONT_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_QTY_CONT_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_CONT_TOT' in table 'RPT_SALESMARGINBYDEPARTMENT'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_QTY_CONT_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property O_STOCK() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.O_STOCKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'O_STOCK' in table 'RPT_SALESMARGINBYDEPARTMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.O_STOCKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SELL_OFF() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.SELL_OFFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SELL_OFF' in table 'RPT_SALESMARGINBYDEPARTMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.SELL_OFFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_DISCOUNT_AMOUNT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_DISCOUNT_AMOUNTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_DISCOUNT_AMOUNT' in table 'RPT_SALESMARGINBYDEPARTMENT' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_DISCOUNT_AMOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_DISCOUNT_AMOUNT_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_DISCOUNT_AMOUNT_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_DISCOUNT_AMOUNT_TOT' in table 'RPT_SALESMARGINBYDEPARTMENT"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_DISCOUNT_AMOUNT_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_VALUE_EXCLUSIVEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE' in table 'RPT_SALESMARGINBYDEPARTME"& _ 
                            "NT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYDEPARTMENT.TD_LINE_VALUE_EXCLUSIVEColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
