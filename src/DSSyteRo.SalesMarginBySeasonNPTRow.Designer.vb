Option Strict Off
Option Explicit On

Partial Public Class DSSyteRo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RPT_SALESMARGINBYSEASONNPTRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_4WK() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_4WKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_4WK' in table 'RPT_SALESMARGINBYSEASONNPT' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_4WKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_4WK_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_4WK_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_4WK_TOT' in table 'RPT_SALESMARGINBYSEA"& _ 
                            "SONNPT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_4WK_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SELL_OFF_4WK() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.SELL_OFF_4WKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SELL_OFF_4WK' in table 'RPT_SALESMARGINBYSEASONNPT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.SELL_OFF_4WKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SELL_OFF_4WK_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.SELL_OFF_4WK_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SELL_OFF_4WK_TOT' in table 'RPT_SALESMARGINBYSEASONNPT' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.SELL_OFF_4WK_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_18WK() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_18WKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_18WK' in table 'RPT_SALESMARGINBYSEASO"& _ 
                            "NNPT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_18WKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_18WK_TO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_18WK_TOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_18WK_TO' in table 'RPT_SALESMARGINBYS"& _ 
                            "EASONNPT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_18WK_TOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WEEK_FWD_CVR() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.WEEK_FWD_CVRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WEEK_FWD_CVR' in table 'RPT_SALESMARGINBYSEASONNPT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.WEEK_FWD_CVRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WEEK_FWD_CVR_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.WEEK_FWD_CVR_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WEEK_FWD_CVR_TOT' in table 'RPT_SALESMARGINBYSEASONNPT' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.WEEK_FWD_CVR_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MONTH_FWD_CVR() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.MONTH_FWD_CVRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MONTH_FWD_CVR' in table 'RPT_SALESMARGINBYSEASONNPT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.MONTH_FWD_CVRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MONTH_FWD_CVR_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.MONTH_FWD_CVR_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MONTH_FWD_CVR_TOT' in table 'RPT_SALESMARGINBYSEASONNPT' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.MONTH_FWD_CVR_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CATNUM() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.CATNUMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CATNUM' in table 'RPT_SALESMARGINBYSEASONNPT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.CATNUMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PL_QTYONHAND_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND_SUB' in table 'RPT_SALESMARGINBYSEASONNPT' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PL_QTYONHAND_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_RETAILVALUE_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PM_RETAILVALUE_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_RETAILVALUE_SUB' in table 'RPT_SALESMARGINBYSEASONNPT' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PM_RETAILVALUE_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_COSTVALUE_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PM_COSTVALUE_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_COSTVALUE_SUB' in table 'RPT_SALESMARGINBYSEASONNPT' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.PM_COSTVALUE_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_QTY_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_SUB' in table 'RPT_SALESMARGINBYSEASONNPT' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_QTY_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_DISCOUNT_AMOUNT_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_DISCOUNT_AMOUNT_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_DISCOUNT_AMOUNT_SUB' in table 'RPT_SALESMARGINBYSEASONNPT' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_DISCOUNT_AMOUNT_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_SUB' in table 'RPT_SALESMARGINBYSEASON"& _ 
                            "NPT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_GROSS_PROFIT_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT_SUB' in table 'RPT_SALESMARGINBYSEASONNPT' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_GROSS_PROFIT_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_4WK_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_4WK_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_4WK_SUB' in table 'RPT_SALESMARGINBYSE"& _ 
                            "ASONNPT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_4WK_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SELL_OFF_4WK_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.SELL_OFF_4WK_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SELL_OFF_4WK_SUB' in table 'RPT_SALESMARGINBYSEASONNPT' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.SELL_OFF_4WK_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_18WK_SU() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_18WK_SUColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_18WK_SU' in table 'RPT_SALESMARGINBYS"& _ 
                            "EASONNPT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_18WK_SUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WEEK_FWD_CVR_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.WEEK_FWD_CVR_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WEEK_FWD_CVR_SUB' in table 'RPT_SALESMARGINBYSEASONNPT' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.WEEK_FWD_CVR_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MONTH_FWD_CVR_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.MONTH_FWD_CVR_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MONTH_FWD_CVR_SUB' in table 'RPT_SALESMARGINBYSEASONNPT' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.MONTH_FWD_CVR_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property O_STOCK_RAND() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.O_STOCK_RANDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'O_STOCK_RAND' in table 'RPT_SALESMARGINBYSEASONNPT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.O_STOCK_RANDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SELL_OFF_RAND() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.SELL_OFF_RANDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SELL_OFF_RAND' in table 'RPT_SALESMARGINBYSEASONNPT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.SELL_OFF_RANDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_MTD() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_QTY_MTDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_MTD' in table 'RPT_SALESMARGINBYSEASONNPT' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_QTY_MTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_MTD_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_QTY_MTD_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_MTD_SUB' in table 'RPT_SALESMARGINBYSEASONNPT' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_QTY_MTD_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_MTD_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_QTY_MTD_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_MTD_TOT' in table 'RPT_SALESMARGINBYSEASONNPT' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_QTY_MTD_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_MTD() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_MTDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_MTD' in table 'RPT_SALESMARGINBYSEASON"& _ 
                            "NPT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_MTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_MTD_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_MTD_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_MTD_SUB' in table 'RPT_SALESMARGINBYSE"& _ 
                            "ASONNPT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESMARGINBYSEASONNPT.TD_LINE_VALUE_EXCLUSIVE_MTD_SUBColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
