Partial Public Class DSSyteRo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RPT_INVENTORYREPLENISHMENTRow
        Inherits Global.System.Data.DataRow
        
        Private tableRPT_INVENTORYREPLENISHMENT As RPT_INVENTORYREPLENISHMENTDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_DESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_DESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_DESCRIPTION' in table 'RPT_INVENTORYREPLENISHMENT' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_DESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND_GLO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYREPLENISHMENT.PL_QTYONHAND_GLOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND_GLO' in table 'RPT_INVENTORYREPLENISHMENT' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYREPLENISHMENT.PL_QTYONHAND_GLOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND_RET() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYREPLENISHMENT.PL_QTYONHAND_RETColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND_RET' in table 'RPT_INVENTORYREPLENISHMENT' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYREPLENISHMENT.PL_QTYONHAND_RETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND_STO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYREPLENISHMENT.PL_QTYONHAND_STOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND_STO' in table 'RPT_INVENTORYREPLENISHMENT' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYREPLENISHMENT.PL_QTYONHAND_STOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND_TOT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYREPLENISHMENT.PL_QTYONHAND_TOTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND_TOT' in table 'RPT_INVENTORYREPLENISHMENT' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYREPLENISHMENT.PL_QTYONHAND_TOTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_LINE_QTYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY' in table 'RPT_INVENTORYREPLENISHMENT' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_LINE_QTYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE_EXCLUSIVE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_LINE_VALUE_EXCLUSIVEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE_EXCLUSIVE' in table 'RPT_INVENTORYREPLENISHM"& _ 
                            "ENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_LINE_VALUE_EXCLUSIVEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_VALUE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_LINE_VALUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_VALUE' in table 'RPT_INVENTORYREPLENISHMENT' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_LINE_VALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_COST_VALUE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_COST_VALUEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_COST_VALUE' in table 'RPT_INVENTORYREPLENISHMENT' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_COST_VALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_GROSS_PROFIT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_GROSS_PROFITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_GROSS_PROFIT' in table 'RPT_INVENTORYREPLENISHMENT' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_GROSS_PROFITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GPPERCENT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYREPLENISHMENT.GPPERCENTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GPPERCENT' in table 'RPT_INVENTORYREPLENISHMENT' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYREPLENISHMENT.GPPERCENTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINENONull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYREPLENISHMENT.TD_LINENOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINENONull()
            Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_LINENOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_PRODUCTCODENull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYREPLENISHMENT.TD_PRODUCTCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_PRODUCTCODENull()
            Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_PRODUCTCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_SUBTYPE1Null() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYREPLENISHMENT.TD_SUBTYPE1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_SUBTYPE1Null()
            Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_SUBTYPE1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_SUBTYPE2Null() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYREPLENISHMENT.TD_SUBTYPE2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_SUBTYPE2Null()
            Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_SUBTYPE2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_DESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYREPLENISHMENT.TD_DESCRIPTIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_DESCRIPTIONNull()
            Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_DESCRIPTIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPL_QTYONHAND_GLONull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYREPLENISHMENT.PL_QTYONHAND_GLOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPL_QTYONHAND_GLONull()
            Me(Me.tableRPT_INVENTORYREPLENISHMENT.PL_QTYONHAND_GLOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPL_QTYONHAND_RETNull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYREPLENISHMENT.PL_QTYONHAND_RETColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPL_QTYONHAND_RETNull()
            Me(Me.tableRPT_INVENTORYREPLENISHMENT.PL_QTYONHAND_RETColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPL_QTYONHAND_STONull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYREPLENISHMENT.PL_QTYONHAND_STOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPL_QTYONHAND_STONull()
            Me(Me.tableRPT_INVENTORYREPLENISHMENT.PL_QTYONHAND_STOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPL_QTYONHAND_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYREPLENISHMENT.PL_QTYONHAND_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPL_QTYONHAND_TOTNull()
            Me(Me.tableRPT_INVENTORYREPLENISHMENT.PL_QTYONHAND_TOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_QTYNull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYREPLENISHMENT.TD_LINE_QTYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_QTYNull()
            Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_LINE_QTYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_VALUE_EXCLUSIVENull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYREPLENISHMENT.TD_LINE_VALUE_EXCLUSIVEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_VALUE_EXCLUSIVENull()
            Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_LINE_VALUE_EXCLUSIVEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_LINE_VALUENull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYREPLENISHMENT.TD_LINE_VALUEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_LINE_VALUENull()
            Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_LINE_VALUEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_COST_VALUENull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYREPLENISHMENT.TD_COST_VALUEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_COST_VALUENull()
            Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_COST_VALUEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTD_GROSS_PROFITNull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYREPLENISHMENT.TD_GROSS_PROFITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTD_GROSS_PROFITNull()
            Me(Me.tableRPT_INVENTORYREPLENISHMENT.TD_GROSS_PROFITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGPPERCENTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYREPLENISHMENT.GPPERCENTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGPPERCENTNull()
            Me(Me.tableRPT_INVENTORYREPLENISHMENT.GPPERCENTColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class RPT_INVENTORYTOPSELLERSRow
        Inherits Global.System.Data.DataRow
        
        Private tableRPT_INVENTORYTOPSELLERS As RPT_INVENTORYTOPSELLERSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRPT_INVENTORYTOPSELLERS = CType(Me.Table,RPT_INVENTORYTOPSELLERSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINENO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYTOPSELLERS.TD_LINENOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINENO' in table 'RPT_INVENTORYTOPSELLERS' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYTOPSELLERS.TD_LINENOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_PRODUCTCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYTOPSELLERS.TD_PRODUCTCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_PRODUCTCODE' in table 'RPT_INVENTORYTOPSELLERS' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYTOPSELLERS.TD_PRODUCTCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_SUBTYPE1() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYTOPSELLERS.TD_SUBTYPE1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_SUBTYPE1' in table 'RPT_INVENTORYTOPSELLERS' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYTOPSELLERS.TD_SUBTYPE1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_SUBTYPE2() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYTOPSELLERS.TD_SUBTYPE2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_SUBTYPE2' in table 'RPT_INVENTORYTOPSELLERS' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYTOPSELLERS.TD_SUBTYPE2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_DESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYTOPSELLERS.TD_DESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_DESCRIPTION' in table 'RPT_INVENTORYTOPSELLERS' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYTOPSELLERS.TD_DESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND_GLO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYTOPSELLERS.PL_QTYONHAND_GLOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND_GLO' in table 'RPT_INVENTORYTOPSELLERS' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYTOPSELLERS.PL_QTYONHAND_GLOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND_RET() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYTOPSELLERS.PL_QTYONHAND_RETColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND_RET' in table 'RPT_INVENTORYTOPSELLERS' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYTOPSELLERS.PL_QTYONHAND_RETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND_STO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYTOPSELLERS.PL_QTYONHAND_STOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND_STO' in table 'RPT_INVENTORYTOPSELLERS' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYTOPSELLERS.PL_QTYONHAND_STOColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
