Option Strict Off
Option Explicit On

Partial Public Class DSSyteRo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RPT_INVENTORY123Row
        Inherits Global.System.Data.DataRow
        
        Private tableRPT_INVENTORY123 As RPT_INVENTORY123DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetU1_UF_NAMENull()
            Me(Me.tableRPT_INVENTORY123.U1_UF_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class RPT_INVENTORYBYVALUEBYQTYRow
        Inherits Global.System.Data.DataRow
        
        Private tableRPT_INVENTORYBYVALUEBYQTY As RPT_INVENTORYBYVALUEBYQTYDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRPT_INVENTORYBYVALUEBYQTY = CType(Me.Table,RPT_INVENTORYBYVALUEBYQTYDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_PRODUCTCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_PRODUCTCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_PRODUCTCODE' in table 'RPT_INVENTORYBYVALUEBYQTY' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_PRODUCTCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_DESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_DESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_DESCRIPTION' in table 'RPT_INVENTORYBYVALUEBYQTY' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_DESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_STDSELLINGPRICE() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_STDSELLINGPRICEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_STDSELLINGPRICE' in table 'RPT_INVENTORYBYVALUEBYQTY'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_STDSELLINGPRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_CURRENTCOSTPRICE() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_CURRENTCOSTPRICEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_CURRENTCOSTPRICE' in table 'RPT_INVENTORYBYVALUEBYQTY' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_CURRENTCOSTPRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_AVGCOSTPRICE() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_AVGCOSTPRICEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_AVGCOSTPRICE' in table 'RPT_INVENTORYBYVALUEBYQTY' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_AVGCOSTPRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_LASTCOSTPRICE() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_LASTCOSTPRICEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_LASTCOSTPRICE' in table 'RPT_INVENTORYBYVALUEBYQTY' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_LASTCOSTPRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_USERFIELD2() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_USERFIELD2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_USERFIELD2' in table 'RPT_INVENTORYBYVALUEBYQTY' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_USERFIELD2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PB_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PB_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PB_NAME' in table 'RPT_INVENTORYBYVALUEBYQTY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PB_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ST_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.ST_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ST_NAME' in table 'RPT_INVENTORYBYVALUEBYQTY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.ST_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PL_QTYONHANDColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND' in table 'RPT_INVENTORYBYVALUEBYQTY' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PL_QTYONHANDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_PRODUCTCODENull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_PRODUCTCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_PRODUCTCODENull()
            Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_PRODUCTCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_DESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_DESCRIPTIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_DESCRIPTIONNull()
            Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_DESCRIPTIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_STDSELLINGPRICENull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_STDSELLINGPRICEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_STDSELLINGPRICENull()
            Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_STDSELLINGPRICEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_CURRENTCOSTPRICENull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_CURRENTCOSTPRICEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_CURRENTCOSTPRICENull()
            Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_CURRENTCOSTPRICEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_AVGCOSTPRICENull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_AVGCOSTPRICEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_AVGCOSTPRICENull()
            Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_AVGCOSTPRICEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_LASTCOSTPRICENull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_LASTCOSTPRICEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_LASTCOSTPRICENull()
            Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_LASTCOSTPRICEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_USERFIELD2Null() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_USERFIELD2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_USERFIELD2Null()
            Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PM_USERFIELD2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPB_NAMENull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYBYVALUEBYQTY.PB_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPB_NAMENull()
            Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PB_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsST_NAMENull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYBYVALUEBYQTY.ST_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetST_NAMENull()
            Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.ST_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPL_QTYONHANDNull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYBYVALUEBYQTY.PL_QTYONHANDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPL_QTYONHANDNull()
            Me(Me.tableRPT_INVENTORYBYVALUEBYQTY.PL_QTYONHANDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class RPT_INVENTORYGLOBALRow
        Inherits Global.System.Data.DataRow
        
        Private tableRPT_INVENTORYGLOBAL As RPT_INVENTORYGLOBALDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRPT_INVENTORYGLOBAL = CType(Me.Table,RPT_INVENTORYGLOBALDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_PRODUCTCODE() As String
            Get
                Return CType(Me(Me.tableRPT_INVENTORYGLOBAL.PM_PRODUCTCODEColumn),String)
            End Get
            Set
                Me(Me.tableRPT_INVENTORYGLOBAL.PM_PRODUCTCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_DESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYGLOBAL.PM_DESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_DESCRIPTION' in table 'RPT_INVENTORYGLOBAL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYGLOBAL.PM_DESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_QTYONHANDST() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYGLOBAL.PM_QTYONHANDSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_QTYONHANDST' in table 'RPT_INVENTORYGLOBAL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYGLOBAL.PM_QTYONHANDSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_QTYONHANDWR() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYGLOBAL.PM_QTYONHANDWRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_QTYONHANDWR' in table 'RPT_INVENTORYGLOBAL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYGLOBAL.PM_QTYONHANDWRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_QTYONHANDWG() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYGLOBAL.PM_QTYONHANDWGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_QTYONHANDWG' in table 'RPT_INVENTORYGLOBAL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYGLOBAL.PM_QTYONHANDWGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_CURRENTCOSTPRICE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYGLOBAL.PM_CURRENTCOSTPRICEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_CURRENTCOSTPRICE' in table 'RPT_INVENTORYGLOBAL' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYGLOBAL.PM_CURRENTCOSTPRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_SELLINGPRICE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYGLOBAL.PM_SELLINGPRICEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_SELLINGPRICE' in table 'RPT_INVENTORYGLOBAL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYGLOBAL.PM_SELLINGPRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_SALES_QTY_MTD() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYGLOBAL.PL_SALES_QTY_MTDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_SALES_QTY_MTD' in table 'RPT_INVENTORYGLOBAL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYGLOBAL.PL_SALES_QTY_MTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_SALES_QTY_YTD() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYGLOBAL.PL_SALES_QTY_YTDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_SALES_QTY_YTD' in table 'RPT_INVENTORYGLOBAL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYGLOBAL.PL_SALES_QTY_YTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property C1_CT_NAME_C1_CT_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYGLOBAL.C1_CT_NAME_C1_CT_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C1_CT_NAME_C1_CT_CODE' in table 'RPT_INVENTORYGLOBAL' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYGLOBAL.C1_CT_NAME_C1_CT_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property C4_CT_NAME_C4_CT_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_INVENTORYGLOBAL.C4_CT_NAME_C4_CT_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C4_CT_NAME_C4_CT_CODE' in table 'RPT_INVENTORYGLOBAL' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_INVENTORYGLOBAL.C4_CT_NAME_C4_CT_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_DESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYGLOBAL.PM_DESCRIPTIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_DESCRIPTIONNull()
            Me(Me.tableRPT_INVENTORYGLOBAL.PM_DESCRIPTIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_QTYONHANDSTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_INVENTORYGLOBAL.PM_QTYONHANDSTColumn)
        End Function
        
    End Class
    
End Class
