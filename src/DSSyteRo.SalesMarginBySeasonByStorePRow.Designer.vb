Option Strict Off
Option Explicit On

Partial Public Class DSSyteRo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RPT_SALESMARGINBYSEASONBYSTOREPRow
        Inherits Global.System.Data.DataRow
        
        Private tableRPT_SALESMARGINBYSEASONBYSTOREP As RPT_SALESMARGINBYSEASONBYSTOREPDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY' in table 'RPT_SALESMARGINBYSEASONBYSTOREP' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_CONT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTY_CONTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_CONT' in table 'RPT_SALESMARGINBYSEASONBYSTOREP'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTY_CONTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_CONT_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTY_CONT_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_CONT_TOT' in table 'RPT_SALESMARGINBYSEASONBYS"& _ 
                            "TOREP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTY_CONT_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property O_STOCK() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.O_STOCKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'O_STOCK' in table 'RPT_SALESMARGINBYSEASONBYSTOREP' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.O_STOCKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SELL_OFF() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.SELL_OFFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SELL_OFF' in table 'RPT_SALESMARGINBYSEASONBYSTOREP' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.SELL_OFFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_DISCOUNT_AMOUNT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_DISCOUNT_AMOUNTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_DISCOUNT_AMOUNT' in table 'RPT_SALESMARGINBYSEASONBYST"& _ 
                            "OREP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_DISCOUNT_AMOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_DISCOUNT_AMOUNT_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_DISCOUNT_AMOUNT_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_DISCOUNT_AMOUNT_TOT' in table 'RPT_SALESMARGINBYSEASONB"& _ 
                            "YSTOREP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_DISCOUNT_AMOUNT_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE' in table 'RPT_SALESMARGINBYSEASON"& _ 
                            "BYSTOREP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_CONT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_CONTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_CONT' in table 'RPT_SALESMARGINBYS"& _ 
                            "EASONBYSTOREP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_CONTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_CONT_TO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_CONT_TOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_CONT_TO' in table 'RPT_SALESMARGIN"& _ 
                            "BYSEASONBYSTOREP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_CONT_TOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_GROSS_PROFITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT' in table 'RPT_SALESMARGINBYSEASONBYSTOREP"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_GROSS_PROFITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT_CONT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_GROSS_PROFIT_CONTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT_CONT' in table 'RPT_SALESMARGINBYSEASONBY"& _ 
                            "STOREP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_GROSS_PROFIT_CONTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT_CONT_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_GROSS_PROFIT_CONT_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT_CONT_TOT' in table 'RPT_SALESMARGINBYSEASO"& _ 
                            "NBYSTOREP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_GROSS_PROFIT_CONT_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT_PERCENT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_GROSS_PROFIT_PERCENTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT_PERCENT' in table 'RPT_SALESMARGINBYSEASON"& _ 
                            "BYSTOREP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_GROSS_PROFIT_PERCENTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_4WK() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_4WKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_4WK' in table 'RPT_SALESMARGINBYSE"& _ 
                            "ASONBYSTOREP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_4WKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_4WK_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_4WK_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_4WK_TOT' in table 'RPT_SALESMARGIN"& _ 
                            "BYSEASONBYSTOREP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_4WK_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SELL_OFF_4WK() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.SELL_OFF_4WKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SELL_OFF_4WK' in table 'RPT_SALESMARGINBYSEASONBYSTOREP' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.SELL_OFF_4WKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SELL_OFF_4WK_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.SELL_OFF_4WK_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SELL_OFF_4WK_TOT' in table 'RPT_SALESMARGINBYSEASONBYSTORE"& _ 
                            "P' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.SELL_OFF_4WK_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_18WK() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_18WKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_18WK' in table 'RPT_SALESMARGINBYS"& _ 
                            "EASONBYSTOREP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_18WKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_18WK_TO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_18WK_TOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_18WK_TO' in table 'RPT_SALESMARGIN"& _ 
                            "BYSEASONBYSTOREP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_VALUE_EXCLUSIVE_18WK_TOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WEEK_FWD_CVR() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.WEEK_FWD_CVRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WEEK_FWD_CVR' in table 'RPT_SALESMARGINBYSEASONBYSTOREP' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.WEEK_FWD_CVRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WEEK_FWD_CVR_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.WEEK_FWD_CVR_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WEEK_FWD_CVR_TOT' in table 'RPT_SALESMARGINBYSEASONBYSTOREP"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.WEEK_FWD_CVR_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MONTH_FWD_CVR() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.MONTH_FWD_CVRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MONTH_FWD_CVR' in table 'RPT_SALESMARGINBYSEASONBYSTOREP' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.MONTH_FWD_CVRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MONTH_FWD_CVR_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.MONTH_FWD_CVR_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MONTH_FWD_CVR_TOT' in table 'RPT_SALESMARGINBYSEASONBYSTOR"& _ 
                            "EP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.MONTH_FWD_CVR_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CATNUM() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.CATNUMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CATNUM' in table 'RPT_SALESMARGINBYSEASONBYSTOREP' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.CATNUMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PL_QTYONHAND_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND_SUB' in table 'RPT_SALESMARGINBYSEASONBYSTORE"& _ 
                            "P' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PL_QTYONHAND_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_RETAILVALUE_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PM_RETAILVALUE_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_RETAILVALUE_SUB' in table 'RPT_SALESMARGINBYSEASONBYSTOR"& _ 
                            "EP' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PM_RETAILVALUE_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_COSTVALUE_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PM_COSTVALUE_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_COSTVALUE_SUB' in table 'RPT_SALESMARGINBYSEASONBYSTORE"& _ 
                            "P' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.PM_COSTVALUE_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTY_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_SUB' in table 'RPT_SALESMARGINBYSEASONBYSTOREP"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.TD_LINE_QTY_SUBColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
