Option Strict Off
Option Explicit On

Partial Public Class DSSyteRo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RPT_PRODUCTLISTINGRow
        Inherits Global.System.Data.DataRow
        
        Private tableRPT_PRODUCTLISTING As RPT_PRODUCTLISTINGDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_PRODUCTCODENull()
            Me(Me.tableRPT_PRODUCTLISTING.PM_PRODUCTCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPM_DESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tableRPT_PRODUCTLISTING.PM_DESCRIPTIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPM_DESCRIPTIONNull()
            Me(Me.tableRPT_PRODUCTLISTING.PM_DESCRIPTIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPL_QTYONHANDNull() As Boolean
            Return Me.IsNull(Me.tableRPT_PRODUCTLISTING.PL_QTYONHANDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPL_QTYONHANDNull()
            Me(Me.tableRPT_PRODUCTLISTING.PL_QTYONHANDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPL_QTYONHAND_SUBNull() As Boolean
            Return Me.IsNull(Me.tableRPT_PRODUCTLISTING.PL_QTYONHAND_SUBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPL_QTYONHAND_SUBNull()
            Me(Me.tableRPT_PRODUCTLISTING.PL_QTYONHAND_SUBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPL_QTYONHAND_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_PRODUCTLISTING.PL_QTYONHAND_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPL_QTYONHAND_TOTNull()
            Me(Me.tableRPT_PRODUCTLISTING.PL_QTYONHAND_TOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPL_QTYONPURCHASEORDERNull() As Boolean
            Return Me.IsNull(Me.tableRPT_PRODUCTLISTING.PL_QTYONPURCHASEORDERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPL_QTYONPURCHASEORDERNull()
            Me(Me.tableRPT_PRODUCTLISTING.PL_QTYONPURCHASEORDERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPL_QTYONHANDPURCHASEORDER_SUBNull() As Boolean
            Return Me.IsNull(Me.tableRPT_PRODUCTLISTING.PL_QTYONHANDPURCHASEORDER_SUBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPL_QTYONHANDPURCHASEORDER_SUBNull()
            Me(Me.tableRPT_PRODUCTLISTING.PL_QTYONHANDPURCHASEORDER_SUBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPL_QTYONPURCHASEORDER_TOTNull() As Boolean
            Return Me.IsNull(Me.tableRPT_PRODUCTLISTING.PL_QTYONPURCHASEORDER_TOTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPL_QTYONPURCHASEORDER_TOTNull()
            Me(Me.tableRPT_PRODUCTLISTING.PL_QTYONPURCHASEORDER_TOTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPI_DIRNull() As Boolean
            Return Me.IsNull(Me.tableRPT_PRODUCTLISTING.PI_DIRColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPI_DIRNull()
            Me(Me.tableRPT_PRODUCTLISTING.PI_DIRColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPI_IMAGENull() As Boolean
            Return Me.IsNull(Me.tableRPT_PRODUCTLISTING.PI_IMAGEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPI_IMAGENull()
            Me(Me.tableRPT_PRODUCTLISTING.PI_IMAGEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSP_NAMENull() As Boolean
            Return Me.IsNull(Me.tableRPT_PRODUCTLISTING.SP_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSP_NAMENull()
            Me(Me.tableRPT_PRODUCTLISTING.SP_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class RPT_SALESBYITEMRow
        Inherits Global.System.Data.DataRow
        
        Private tableRPT_SALESBYITEM As RPT_SALESBYITEMDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRPT_SALESBYITEM = CType(Me.Table,RPT_SALESBYITEMDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TT_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.TT_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TT_NAME' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.TT_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TH_TYPE() As Short
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.TH_TYPEColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TH_TYPE' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.TH_TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TH_TRANSACTION_DATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.TH_TRANSACTION_DATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TH_TRANSACTION_DATE' in table 'RPT_SALESBYITEM' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.TH_TRANSACTION_DATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TH_TRANSACTION_MONTH() As Date
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.TH_TRANSACTION_MONTHColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TH_TRANSACTION_MONTH' in table 'RPT_SALESBYITEM' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.TH_TRANSACTION_MONTHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RG_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.RG_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RG_NAME' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.RG_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ST_NAME_ST_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.ST_NAME_ST_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ST_NAME_ST_ID' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.ST_NAME_ST_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ST_ID() As Short
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.ST_IDColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ST_ID' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.ST_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ST_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.ST_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ST_NAME' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.ST_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DC_NAME_DC_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.DC_NAME_DC_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DC_NAME_DC_ID' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.DC_NAME_DC_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DC_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.DC_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DC_ID' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.DC_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DC_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.DC_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DC_NAME' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.DC_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WK_NAME_WK_STORE_ID_WK_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.WK_NAME_WK_STORE_ID_WK_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WK_NAME_WK_STORE_ID_WK_ID' in table 'RPT_SALESBYITEM' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.WK_NAME_WK_STORE_ID_WK_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WK_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.WK_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WK_NAME' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.WK_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property US_NAME_US_STORE_ID_US_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.US_NAME_US_STORE_ID_US_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'US_NAME_US_STORE_ID_US_ID' in table 'RPT_SALESBYITEM' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.US_NAME_US_STORE_ID_US_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property US_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.US_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'US_NAME' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.US_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SR_NAME_SR_STORE_ID_SR_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.SR_NAME_SR_STORE_ID_SR_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SR_NAME_SR_STORE_ID_SR_ID' in table 'RPT_SALESBYITEM' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.SR_NAME_SR_STORE_ID_SR_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SR_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.SR_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SR_NAME' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.SR_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LC_NAME_LC_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.LC_NAME_LC_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LC_NAME_LC_ID' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.LC_NAME_LC_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LC_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.LC_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LC_NAME' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.LC_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PM_ITEMTYPE() As Short
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.PM_ITEMTYPEColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PM_ITEMTYPE' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.PM_ITEMTYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PK_QTY() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.PK_QTYColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PK_QTY' in table 'RPT_SALESBYITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.PK_QTYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property C1_CT_NAME_C1_CT_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.C1_CT_NAME_C1_CT_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C1_CT_NAME_C1_CT_CODE' in table 'RPT_SALESBYITEM' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.C1_CT_NAME_C1_CT_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property C2_CT_NAME_C2_CT_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.C2_CT_NAME_C2_CT_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C2_CT_NAME_C2_CT_CODE' in table 'RPT_SALESBYITEM' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.C2_CT_NAME_C2_CT_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property C3_CT_NAME_C3_CT_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPT_SALESBYITEM.C3_CT_NAME_C3_CT_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C3_CT_NAME_C3_CT_CODE' in table 'RPT_SALESBYITEM' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRPT_SALESBYITEM.C3_CT_NAME_C3_CT_CODEColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
