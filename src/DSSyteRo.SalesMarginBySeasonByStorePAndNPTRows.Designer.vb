Option Strict Off
Option Explicit On

Partial Public Class DSSyteRo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RPT_SALESMARGINBYSEASONBYSTOREPRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_QTY_MTD_SUBNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTY_MTD_SUBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_QTY_MTD_SUBNull()
            Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTY_MTD_SUBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_QTY_MTD_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTY_MTD_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_QTY_MTD_TOTNull()
            Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTY_MTD_TOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_VALUE_EXCLUSIVE_MTDNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_MTDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_VALUE_EXCLUSIVE_MTDNull()
            Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_MTDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_VALUE_EXCLUSIVE_MTD_SUBNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_MTD_SUBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_VALUE_EXCLUSIVE_MTD_SUBNull()
            Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_MTD_SUBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_VALUE_EXCLUSIVE_MTD_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_MTD_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_VALUE_EXCLUSIVE_MTD_TOTNull()
            Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_MTD_TOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsST_NAMENull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.ST_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetST_NAMENull()
            Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.ST_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class RPT_SALESMARGINBYSEASONNPTRow
        Inherits Global.System.Data.DataRow
        
        Private tableRPT_SALESMARGINBYSEASONNPT As RPT_SALESMARGINBYSEASONNPTDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRPT_SALESMARGINBYSEASONNPT = CType(Me.Table,RPT_SALESMARGINBYSEASONNPTDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property C4_CT_NAME_C4_CT_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.C4_CT_NAME_C4_CT_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C4_CT_NAME_C4_CT_CODE' in table 'RPT_SALESMARGINBYSEASONNPT' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.C4_CT_NAME_C4_CT_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PL_QTYONHANDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND' in table 'RPT_SALESMARGINBYSEASONNPT' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PL_QTYONHANDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND_CONT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PL_QTYONHAND_CONTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND_CONT' in table 'RPT_SALESMARGINBYSEASONNPT' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PL_QTYONHAND_CONTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND_CONT_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PL_QTYONHAND_CONT_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND_CONT_TOT' in table 'RPT_SALESMARGINBYSEASONNP"& _ 
                            "T' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PL_QTYONHAND_CONT_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_RETAILVALUE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PM_RETAILVALUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_RETAILVALUE' in table 'RPT_SALESMARGINBYSEASONNPT' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PM_RETAILVALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_RETAILVALUE_CONT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PM_RETAILVALUE_CONTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_RETAILVALUE_CONT' in table 'RPT_SALESMARGINBYSEASONNPT' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PM_RETAILVALUE_CONTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_RETAILVALUE_CONT_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PM_RETAILVALUE_CONT_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_RETAILVALUE_CONT_TOT' in table 'RPT_SALESMARGINBYSEASON"& _ 
                            "NPT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PM_RETAILVALUE_CONT_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_COSTVALUE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PM_COSTVALUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_COSTVALUE' in table 'RPT_SALESMARGINBYSEASONNPT' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PM_COSTVALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_COSTVALUE_CONT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PM_COSTVALUE_CONTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_COSTVALUE_CONT' in table 'RPT_SALESMARGINBYSEASONNPT' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PM_COSTVALUE_CONTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_COSTVALUE_CONT_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PM_COSTVALUE_CONT_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_COSTVALUE_CONT_TOT' in table 'RPT_SALESMARGINBYSEASONNP"& _ 
                            "T' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PM_COSTVALUE_CONT_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_QTYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY' in table 'RPT_SALESMARGINBYSEASONNPT' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_QTYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_CONT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_QTY_CONTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_CONT' in table 'RPT_SALESMARGINBYSEASONNPT' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_QTY_CONTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_CONT_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_QTY_CONT_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_CONT_TOT' in table 'RPT_SALESMARGINBYSEASONNPT"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_QTY_CONT_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property O_STOCK() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.O_STOCKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'O_STOCK' in table 'RPT_SALESMARGINBYSEASONNPT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.O_STOCKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SELL_OFF() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.SELL_OFFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SELL_OFF' in table 'RPT_SALESMARGINBYSEASONNPT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.SELL_OFFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_DISCOUNT_AMOUNT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_DISCOUNT_AMOUNTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_DISCOUNT_AMOUNT' in table 'RPT_SALESMARGINBYSEASONNPT' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_DISCOUNT_AMOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_DISCOUNT_AMOUNT_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_DISCOUNT_AMOUNT_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_DISCOUNT_AMOUNT_TOT' in table 'RPT_SALESMARGINBYSEASONN"& _ 
                            "PT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_DISCOUNT_AMOUNT_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE' in table 'RPT_SALESMARGINBYSEASONN"& _ 
                            "PT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_CONT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_CONTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_CONT' in table 'RPT_SALESMARGINBYSE"& _ 
                            "ASONNPT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_CONTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_CONT_TO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_CONT_TOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_CONT_TO' in table 'RPT_SALESMARGINB"& _ 
                            "YSEASONNPT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_CONT_TOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_GROSS_PROFITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT' in table 'RPT_SALESMARGINBYSEASONNPT' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_GROSS_PROFITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT_CONT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_GROSS_PROFIT_CONTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT_CONT' in table 'RPT_SALESMARGINBYSEASONNPT"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_GROSS_PROFIT_CONTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT_CONT_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_GROSS_PROFIT_CONT_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT_CONT_TOT' in table 'RPT_SALESMARGINBYSEASON"& _ 
                            "NPT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_GROSS_PROFIT_CONT_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT_PERCENT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_GROSS_PROFIT_PERCENTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT_PERCENT' in table 'RPT_SALESMARGINBYSEASON"& _ 
                            "NPT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_GROSS_PROFIT_PERCENTColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
