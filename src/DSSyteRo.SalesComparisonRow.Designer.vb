Option Strict Off
Option Explicit On

Partial Public Class DSSyteRo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RPT_SALESCOMPARISONRow
        Inherits Global.System.Data.DataRow
        
        Private tableRPT_SALESCOMPARISON As RPT_SALESCOMPARISONDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT_TOTP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_TOTPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT_TOTP' in table 'RPT_SALESCOMPARISON' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_TOTPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT_PERCENTP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_PERCENTPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT_PERCENTP' in table 'RPT_SALESCOMPARISON' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_PERCENTPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT_PERCENT_TOTP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_PERCENT_TOTPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT_PERCENT_TOTP' in table 'RPT_SALESCOMPARISON'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_PERCENT_TOTPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTYT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISON.TD_LINE_QTYTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTYT' in table 'RPT_SALESCOMPARISON' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISON.TD_LINE_QTYTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY_TOTT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISON.TD_LINE_QTY_TOTTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY_TOTT' in table 'RPT_SALESCOMPARISON' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISON.TD_LINE_QTY_TOTTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVET() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISON.TD_LINE_VALUE_EXCLUSIVETColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVET' in table 'RPT_SALESCOMPARISON' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISON.TD_LINE_VALUE_EXCLUSIVETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE_TOTT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISON.TD_LINE_VALUE_EXCLUSIVE_TOTTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE_TOTT' in table 'RPT_SALESCOMPARISON'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISON.TD_LINE_VALUE_EXCLUSIVE_TOTTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFITT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFITTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFITT' in table 'RPT_SALESCOMPARISON' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFITTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT_TOTT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_TOTTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT_TOTT' in table 'RPT_SALESCOMPARISON' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_TOTTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT_PERCENTT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_PERCENTTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT_PERCENTT' in table 'RPT_SALESCOMPARISON' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_PERCENTTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT_PERCENT_TOTT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_PERCENT_TOTTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT_PERCENT_TOTT' in table 'RPT_SALESCOMPARISON'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_PERCENT_TOTTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ST_STORE_SIZE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISON.ST_STORE_SIZEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ST_STORE_SIZE' in table 'RPT_SALESCOMPARISON' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISON.ST_STORE_SIZEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_COSTVALUE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISON.PM_COSTVALUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_COSTVALUE' in table 'RPT_SALESCOMPARISON' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISON.PM_COSTVALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_COSTVALUE_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISON.PM_COSTVALUE_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_COSTVALUE_TOT' in table 'RPT_SALESCOMPARISON' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISON.PM_COSTVALUE_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_RETAILVALUE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISON.PM_RETAILVALUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_RETAILVALUE' in table 'RPT_SALESCOMPARISON' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISON.PM_RETAILVALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_RETAILVALUE_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISON.PM_RETAILVALUE_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_RETAILVALUE_TOT' in table 'RPT_SALESCOMPARISON' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISON.PM_RETAILVALUE_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property QTYONHAND() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISON.QTYONHANDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTYONHAND' in table 'RPT_SALESCOMPARISON' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISON.QTYONHANDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property QTYONHAND_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESCOMPARISON.QTYONHAND_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTYONHAND_TOT' in table 'RPT_SALESCOMPARISON' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESCOMPARISON.QTYONHAND_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsST_NAMENull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.ST_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetST_NAMENull()
            Me(Me.tableRPT_SALESCOMPARISON.ST_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_QTYNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_LINE_QTYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_QTYNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_LINE_QTYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_QTY_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_LINE_QTY_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_QTY_TOTNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_LINE_QTY_TOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_VALUE_EXCLUSIVENull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_LINE_VALUE_EXCLUSIVEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_VALUE_EXCLUSIVENull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_LINE_VALUE_EXCLUSIVEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_VALUE_EXCLUSIVE_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_LINE_VALUE_EXCLUSIVE_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_VALUE_EXCLUSIVE_TOTNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_LINE_VALUE_EXCLUSIVE_TOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_GROSS_PROFITNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_GROSS_PROFITNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_GROSS_PROFIT_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_GROSS_PROFIT_TOTNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_TOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_GROSS_PROFIT_PERCENTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_PERCENTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_GROSS_PROFIT_PERCENTNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_PERCENTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_GROSS_PROFIT_PERCENT_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_PERCENT_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_GROSS_PROFIT_PERCENT_TOTNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_PERCENT_TOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_QTYPNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_LINE_QTYPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_QTYPNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_LINE_QTYPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_QTY_TOTPNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_LINE_QTY_TOTPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_QTY_TOTPNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_LINE_QTY_TOTPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_VALUE_EXCLUSIVEPNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_LINE_VALUE_EXCLUSIVEPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_VALUE_EXCLUSIVEPNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_LINE_VALUE_EXCLUSIVEPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_VALUE_EXCLUSIVE_TOTPNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_LINE_VALUE_EXCLUSIVE_TOTPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_VALUE_EXCLUSIVE_TOTPNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_LINE_VALUE_EXCLUSIVE_TOTPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_GROSS_PROFITPNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFITPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_GROSS_PROFITPNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFITPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_GROSS_PROFIT_TOTPNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_TOTPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_GROSS_PROFIT_TOTPNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_TOTPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_GROSS_PROFIT_PERCENTPNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_PERCENTPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_GROSS_PROFIT_PERCENTPNull()
            Me(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_PERCENTPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_GROSS_PROFIT_PERCENT_TOTPNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESCOMPARISON.TD_GROSS_PROFIT_PERCENT_TOTPColumn)
        End Function
        
    End Class
    
End Class
