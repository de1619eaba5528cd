Option Strict Off
Option Explicit On

Partial Public Class DSSyteRo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RPT_SALESBYITEMRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsU2_UF_IDNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESBYITEM.U2_UF_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetU2_UF_IDNull()
            Me(Me.tableRPT_SALESBYITEM.U2_UF_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsU2_UF_NAMENull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESBYITEM.U2_UF_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetU2_UF_NAMENull()
            Me(Me.tableRPT_SALESBYITEM.U2_UF_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPS_IDNull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESBYITEM.PS_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPS_IDNull()
            Me(Me.tableRPT_SALESBYITEM.PS_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPS_NAMENull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESBYITEM.PS_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPS_NAMENull()
            Me(Me.tableRPT_SALESBYITEM.PS_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class RPT_SALESBYSUPPLIERRow
        Inherits Global.System.Data.DataRow
        
        Private tableRPT_SALESBYSUPPLIER As RPT_SALESBYSUPPLIERDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRPT_SALESBYSUPPLIER = CType(Me.Table,RPT_SALESBYSUPPLIERDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_PRODUCTCODE() As String
            Get
                Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.PM_PRODUCTCODEColumn),String)
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.PM_PRODUCTCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CT_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.CT_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CT_NAME' in table 'RPT_SALESBYSUPPLIER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.CT_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CT_TYPE() As String
            Get
                Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.CT_TYPEColumn),String)
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.CT_TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_USERFIELD1() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.PM_USERFIELD1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_USERFIELD1' in table 'RPT_SALESBYSUPPLIER' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.PM_USERFIELD1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_CATEGORY_ID4() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.PM_CATEGORY_ID4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_CATEGORY_ID4' in table 'RPT_SALESBYSUPPLIER' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.PM_CATEGORY_ID4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PB_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.PB_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PB_NAME' in table 'RPT_SALESBYSUPPLIER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.PB_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_CAPTUREDATE() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.PM_CAPTUREDATEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_CAPTUREDATE' in table 'RPT_SALESBYSUPPLIER' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.PM_CAPTUREDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_DESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.PM_DESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_DESCRIPTION' in table 'RPT_SALESBYSUPPLIER' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.PM_DESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_USERFIELD2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.PM_USERFIELD2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_USERFIELD2' in table 'RPT_SALESBYSUPPLIER' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.PM_USERFIELD2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_CURRENTCOSTPRICE() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.PM_CURRENTCOSTPRICEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_CURRENTCOSTPRICE' in table 'RPT_SALESBYSUPPLIER' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.PM_CURRENTCOSTPRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_STDSELLINGPRICE() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.PM_STDSELLINGPRICEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_STDSELLINGPRICE' in table 'RPT_SALESBYSUPPLIER' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.PM_STDSELLINGPRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UF_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.UF_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UF_NAME' in table 'RPT_SALESBYSUPPLIER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.UF_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.PL_QTYONHANDColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND' in table 'RPT_SALESBYSUPPLIER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.PL_QTYONHANDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_SALES_QTY_YTD() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.PL_SALES_QTY_YTDColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_SALES_QTY_YTD' in table 'RPT_SALESBYSUPPLIER' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.PL_SALES_QTY_YTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_SALES_VALUE_YTD() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.PL_SALES_VALUE_YTDColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_SALES_VALUE_YTD' in table 'RPT_SALESBYSUPPLIER' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.PL_SALES_VALUE_YTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND_WHS() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.PL_QTYONHAND_WHSColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND_WHS' in table 'RPT_SALESBYSUPPLIER' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.PL_QTYONHAND_WHSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CLEARANCE_YTD() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.CLEARANCE_YTDColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CLEARANCE_YTD' in table 'RPT_SALESBYSUPPLIER' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.CLEARANCE_YTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_COST_VALUE_YTD() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.PL_COST_VALUE_YTDColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_COST_VALUE_YTD' in table 'RPT_SALESBYSUPPLIER' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.PL_COST_VALUE_YTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.TD_LINE_QTYColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY' in table 'RPT_SALESBYSUPPLIER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.TD_LINE_QTYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SALES_MG_YTD() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.SALES_MG_YTDColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SALES_MG_YTD' in table 'RPT_SALESBYSUPPLIER' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.SALES_MG_YTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_SALES_QTY_ALL() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.PL_SALES_QTY_ALLColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_SALES_QTY_ALL' in table 'RPT_SALESBYSUPPLIER' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.PL_SALES_QTY_ALLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYINTRANSIT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.PL_QTYINTRANSITColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYINTRANSIT' in table 'RPT_SALESBYSUPPLIER' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.PL_QTYINTRANSITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND_GLO() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.PL_QTYONHAND_GLOColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND_GLO' in table 'RPT_SALESBYSUPPLIER' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.PL_QTYONHAND_GLOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_FIRSTSELLDATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.PL_FIRSTSELLDATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_FIRSTSELLDATE' in table 'RPT_SALESBYSUPPLIER' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.PL_FIRSTSELLDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_LASTSELLDATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.PL_LASTSELLDATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_LASTSELLDATE' in table 'RPT_SALESBYSUPPLIER' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.PL_LASTSELLDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND_IND() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.PL_QTYONHAND_INDColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND_IND' in table 'RPT_SALESBYSUPPLIER' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.PL_QTYONHAND_INDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_SELLDATE() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYSUPPLIER.PL_SELLDATEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_SELLDATE' in table 'RPT_SALESBYSUPPLIER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYSUPPLIER.PL_SELLDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCT_NAMENull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESBYSUPPLIER.CT_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCT_NAMENull()
            Me(Me.tableRPT_SALESBYSUPPLIER.CT_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_USERFIELD1Null() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESBYSUPPLIER.PM_USERFIELD1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_USERFIELD1Null()
            Me(Me.tableRPT_SALESBYSUPPLIER.PM_USERFIELD1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_CATEGORY_ID4Null() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESBYSUPPLIER.PM_CATEGORY_ID4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_CATEGORY_ID4Null()
            Me(Me.tableRPT_SALESBYSUPPLIER.PM_CATEGORY_ID4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPB_NAMENull() As Boolean
            Return Me.IsNull(Me.tableRPT_SALESBYSUPPLIER.PB_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPB_NAMENull()
            Me(Me.tableRPT_SALESBYSUPPLIER.PB_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
