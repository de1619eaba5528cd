Option Strict Off
Option Explicit On

Partial Public Class DSSyteRo
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class RPT_SALESBYITEMRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property C4_CT_NAME_C4_CT_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.C4_CT_NAME_C4_CT_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C4_CT_NAME_C4_CT_CODE' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.C4_CT_NAME_C4_CT_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property C1_CAT_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.C1_CAT_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C1_CAT_CODE' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.C1_CAT_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property C2_CAT_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.C2_CAT_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C2_CAT_CODE' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.C2_CAT_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property C3_CAT_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.C3_CAT_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C3_CAT_CODE' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.C3_CAT_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property C4_CAT_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.C4_CAT_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C4_CAT_CODE' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.C4_CAT_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_PRODUCTCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.TD_PRODUCTCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_PRODUCTCODE' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.TD_PRODUCTCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_DESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.TD_DESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_DESCRIPTION' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.TD_DESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_PRODUCTCODE_TD_DESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.TD_PRODUCTCODE_TD_DESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_PRODUCTCODE_TD_DESCRIPTION' in table 'RPT_SALESBYITEM' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.TD_PRODUCTCODE_TD_DESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.TD_LINE_QTYColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.TD_LINE_QTYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.TD_LINE_VALUEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.TD_LINE_VALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_DISCOUNT_AMOUNT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.TD_DISCOUNT_AMOUNTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_DISCOUNT_AMOUNT' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.TD_DISCOUNT_AMOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_TAX() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.TD_LINE_TAXColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_TAX' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.TD_LINE_TAXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.TD_LINE_VALUE_EXCLUSIVEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.TD_LINE_VALUE_EXCLUSIVEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_COST_VALUE() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.TD_COST_VALUEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_COST_VALUE' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.TD_COST_VALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TR_COST() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.TR_COSTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TR_COST' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.TR_COSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TR_COST_VALUE() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.TR_COST_VALUEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TR_COST_VALUE' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.TR_COST_VALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LOCATION_ID() As Short
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.TD_LOCATION_IDColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LOCATION_ID' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.TD_LOCATION_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_SUB_TYPE1() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.TD_SUB_TYPE1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_SUB_TYPE1' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.TD_SUB_TYPE1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_SUB_TYPE2() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.TD_SUB_TYPE2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_SUB_TYPE2' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.TD_SUB_TYPE2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.TD_GROSS_PROFITColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.TD_GROSS_PROFITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PB_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.PB_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PB_NAME' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.PB_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PB_NAME_PB_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.PB_NAME_PB_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PB_NAME_PB_ID' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.PB_NAME_PB_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property U1_UF_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.U1_UF_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'U1_UF_ID' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.U1_UF_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property U1_UF_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.U1_UF_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'U1_UF_NAME' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.U1_UF_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property U2_UF_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.U2_UF_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'U2_UF_ID' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.U2_UF_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property U2_UF_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.U2_UF_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'U2_UF_NAME' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.U2_UF_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PS_ID() As Short
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.PS_IDColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PS_ID' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.PS_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PS_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.PS_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PS_NAME' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.PS_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTT_NAMENull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESBYITEM.TT_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTT_NAMENull()
            Me(Me.tableRPT_SALESBYITEM.TT_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTH_TYPENull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESBYITEM.TH_TYPEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTH_TYPENull()
            Me(Me.tableRPT_SALESBYITEM.TH_TYPEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTH_TRANSACTION_DATENull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESBYITEM.TH_TRANSACTION_DATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTH_TRANSACTION_DATENull()
            Me(Me.tableRPT_SALESBYITEM.TH_TRANSACTION_DATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTH_TRANSACTION_MONTHNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESBYITEM.TH_TRANSACTION_MONTHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTH_TRANSACTION_MONTHNull()
            Me(Me.tableRPT_SALESBYITEM.TH_TRANSACTION_MONTHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRG_NAMENull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESBYITEM.RG_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRG_NAMENull()
            Me(Me.tableRPT_SALESBYITEM.RG_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsST_NAME_ST_IDNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESBYITEM.ST_NAME_ST_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetST_NAME_ST_IDNull()
            Me(Me.tableRPT_SALESBYITEM.ST_NAME_ST_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsST_IDNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESBYITEM.ST_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetST_IDNull()
            Me(Me.tableRPT_SALESBYITEM.ST_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsST_NAMENull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESBYITEM.ST_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetST_NAMENull()
            Me(Me.tableRPT_SALESBYITEM.ST_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
End Class
