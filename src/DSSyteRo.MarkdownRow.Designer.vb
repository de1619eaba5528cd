Option Strict Off
Option Explicit On

Partial Public Class DSSyteRo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RPT_MARKDOWNRow
        Inherits Global.System.Data.DataRow
        
        Private tableRPT_MARKDOWN As RPT_MARKDOWNDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_CAPTUREDATE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.PM_CAPTUREDATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_CAPTUREDATE' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.PM_CAPTUREDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_DESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.PM_DESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_DESCRIPTION' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.PM_DESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_USERFIELD2() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.PM_USERFIELD2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_USERFIELD2' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.PM_USERFIELD2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_CURRENTCOSTPRICE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.PM_CURRENTCOSTPRICEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_CURRENTCOSTPRICE' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.PM_CURRENTCOSTPRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_STDSELLINGPRICE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.PM_STDSELLINGPRICEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_STDSELLINGPRICE' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.PM_STDSELLINGPRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UF_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.UF_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UF_NAME' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.UF_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.PL_QTYONHANDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.PL_QTYONHANDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_SALES_QTY_YTD() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.PL_SALES_QTY_YTDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_SALES_QTY_YTD' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.PL_SALES_QTY_YTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_SALES_VALUE_YTD() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.PL_SALES_VALUE_YTDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_SALES_VALUE_YTD' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.PL_SALES_VALUE_YTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND_WHS() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.PL_QTYONHAND_WHSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND_WHS' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.PL_QTYONHAND_WHSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CLEARANCE_YTD() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.CLEARANCE_YTDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CLEARANCE_YTD' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.CLEARANCE_YTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_COST_VALUE_YTD() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.PL_COST_VALUE_YTDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_COST_VALUE_YTD' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.PL_COST_VALUE_YTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_LINE_QTY() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.TD_LINE_QTYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_LINE_QTY' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.TD_LINE_QTYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SALES_MG_YTD() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.SALES_MG_YTDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SALES_MG_YTD' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.SALES_MG_YTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_SALES_QTY_ALL() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.PL_SALES_QTY_ALLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_SALES_QTY_ALL' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.PL_SALES_QTY_ALLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYINTRANSIT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.PL_QTYINTRANSITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYINTRANSIT' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.PL_QTYINTRANSITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND_GLO() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.PL_QTYONHAND_GLOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND_GLO' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.PL_QTYONHAND_GLOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_FIRSTSELLDATE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.PL_FIRSTSELLDATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_FIRSTSELLDATE' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.PL_FIRSTSELLDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_LASTSELLDATE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.PL_LASTSELLDATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_LASTSELLDATE' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.PL_LASTSELLDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_QTYONHAND_IND() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.PL_QTYONHAND_INDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_QTYONHAND_IND' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.PL_QTYONHAND_INDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PL_SELLDATE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.PL_SELLDATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PL_SELLDATE' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.PL_SELLDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_UNITDESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.PM_UNITDESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_UNITDESCRIPTION' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.PM_UNITDESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_QTY() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.TD_QTYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_QTY' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.TD_QTYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_QTY_L() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.TD_QTY_LColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_QTY_L' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.TD_QTY_LColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TD_QTY_E() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_MARKDOWN.TD_QTY_EColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TD_QTY_E' in table 'RPT_MARKDOWN' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_MARKDOWN.TD_QTY_EColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCT_NAMENull() As Boolean
            Return Me.IsNull(Me.tableRPT_MARKDOWN.CT_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCT_NAMENull()
            Me(Me.tableRPT_MARKDOWN.CT_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_USERFIELD1Null() As Boolean
            Return Me.IsNull(Me.tableRPT_MARKDOWN.PM_USERFIELD1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_USERFIELD1Null()
            Me(Me.tableRPT_MARKDOWN.PM_USERFIELD1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_CATEGORY_ID4Null() As Boolean
            Return Me.IsNull(Me.tableRPT_MARKDOWN.PM_CATEGORY_ID4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_CATEGORY_ID4Null()
            Me(Me.tableRPT_MARKDOWN.PM_CATEGORY_ID4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPB_NAMENull() As Boolean
            Return Me.IsNull(Me.tableRPT_MARKDOWN.PB_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPB_NAMENull()
            Me(Me.tableRPT_MARKDOWN.PB_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_CAPTUREDATENull() As Boolean
            Return Me.IsNull(Me.tableRPT_MARKDOWN.PM_CAPTUREDATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_CAPTUREDATENull()
            Me(Me.tableRPT_MARKDOWN.PM_CAPTUREDATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_DESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tableRPT_MARKDOWN.PM_DESCRIPTIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_DESCRIPTIONNull()
            Me(Me.tableRPT_MARKDOWN.PM_DESCRIPTIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_USERFIELD2Null() As Boolean
            Return Me.IsNull(Me.tableRPT_MARKDOWN.PM_USERFIELD2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_USERFIELD2Null()
            Me(Me.tableRPT_MARKDOWN.PM_USERFIELD2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_CURRENTCOSTPRICENull() As Boolean
            Return Me.IsNull(Me.tableRPT_MARKDOWN.PM_CURRENTCOSTPRICEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_CURRENTCOSTPRICENull()
            Me(Me.tableRPT_MARKDOWN.PM_CURRENTCOSTPRICEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_STDSELLINGPRICENull() As Boolean
            Return Me.IsNull(Me.tableRPT_MARKDOWN.PM_STDSELLINGPRICEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_STDSELLINGPRICENull()
            Me(Me.tableRPT_MARKDOWN.PM_STDSELLINGPRICEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUF_NAMENull() As Boolean
            Return Me.IsNull(Me.tableRPT_MARKDOWN.UF_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUF_NAMENull()
            Me(Me.tableRPT_MARKDOWN.UF_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPL_QTYONHANDNull() As Boolean
            Return Me.IsNull(Me.tableRPT_MARKDOWN.PL_QTYONHANDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPL_QTYONHANDNull()
            Me(Me.tableRPT_MARKDOWN.PL_QTYONHANDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPL_SALES_QTY_YTDNull() As Boolean
            Return Me.IsNull(Me.tableRPT_MARKDOWN.PL_SALES_QTY_YTDColumn)
        End Function
        
    End Class
    
End Class
