Option Strict Off
Option Explicit On

Partial Public Class DSSyteRo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RPT_SALESBYITEMDataTable
        Inherits Global.System.Data.TypedTableBase(Of RPT_SALESBYITEMRow)
        
        Private columnTT_NAME As Global.System.Data.DataColumn
        
        Private columnTH_TYPE As Global.System.Data.DataColumn
        
        Private columnTH_TRANSACTION_DATE As Global.System.Data.DataColumn
        
        Private columnTH_TRANSACTION_MONTH As Global.System.Data.DataColumn
        
        Private columnRG_NAME As Global.System.Data.DataColumn
        
        Private columnST_NAME_ST_ID As Global.System.Data.DataColumn
        
        Private columnST_ID As Global.System.Data.DataColumn
        
        Private columnST_NAME As Global.System.Data.DataColumn
        
        Private columnDC_NAME_DC_ID As Global.System.Data.DataColumn
        
        Private columnDC_ID As Global.System.Data.DataColumn
        
        Private columnDC_NAME As Global.System.Data.DataColumn
        
        Private columnWK_NAME_WK_STORE_ID_WK_ID As Global.System.Data.DataColumn
        
        Private columnWK_NAME As Global.System.Data.DataColumn
        
        Private columnUS_NAME_US_STORE_ID_US_ID As Global.System.Data.DataColumn
        
        Private columnUS_NAME As Global.System.Data.DataColumn
        
        Private columnSR_NAME_SR_STORE_ID_SR_ID As Global.System.Data.DataColumn
        
        Private columnSR_NAME As Global.System.Data.DataColumn
        
        Private columnLC_NAME_LC_ID As Global.System.Data.DataColumn
        
        Private columnLC_NAME As Global.System.Data.DataColumn
        
        Private columnPM_ITEMTYPE As Global.System.Data.DataColumn
        
        Private columnPK_QTY As Global.System.Data.DataColumn
        
        Private columnC1_CT_NAME_C1_CT_CODE As Global.System.Data.DataColumn
        
        Private columnC2_CT_NAME_C2_CT_CODE As Global.System.Data.DataColumn
        
        Private columnC3_CT_NAME_C3_CT_CODE As Global.System.Data.DataColumn
        
        Private columnC4_CT_NAME_C4_CT_CODE As Global.System.Data.DataColumn
        
        Private columnC1_CAT_CODE As Global.System.Data.DataColumn
        
        Private columnC2_CAT_CODE As Global.System.Data.DataColumn
        
        Private columnC3_CAT_CODE As Global.System.Data.DataColumn
        
        Private columnC4_CAT_CODE As Global.System.Data.DataColumn
        
        Private columnTD_PRODUCTCODE As Global.System.Data.DataColumn
        
        Private columnTD_DESCRIPTION As Global.System.Data.DataColumn
        
        Private columnTD_PRODUCTCODE_TD_DESCRIPTION As Global.System.Data.DataColumn
        
        Private columnTD_LINE_QTY As Global.System.Data.DataColumn
        
        Private columnTD_LINE_VALUE As Global.System.Data.DataColumn
        
        Private columnTD_DISCOUNT_AMOUNT As Global.System.Data.DataColumn
        
        Private columnTD_LINE_TAX As Global.System.Data.DataColumn
        
        Private columnTD_LINE_VALUE_EXCLUSIVE As Global.System.Data.DataColumn
        
        Private columnTD_COST_VALUE As Global.System.Data.DataColumn
        
        Private columnTR_COST As Global.System.Data.DataColumn
        
        Private columnTR_COST_VALUE As Global.System.Data.DataColumn
        
        Private columnTD_LOCATION_ID As Global.System.Data.DataColumn
        
        Private columnTD_SUB_TYPE1 As Global.System.Data.DataColumn
        
        Private columnTD_SUB_TYPE2 As Global.System.Data.DataColumn
        
        Private columnTD_GROSS_PROFIT As Global.System.Data.DataColumn
        
        Private columnPB_NAME As Global.System.Data.DataColumn
        
        Private columnPB_NAME_PB_ID As Global.System.Data.DataColumn
        
        Private columnU1_UF_ID As Global.System.Data.DataColumn
        
        Private columnU1_UF_NAME As Global.System.Data.DataColumn
        
        Private columnU2_UF_ID As Global.System.Data.DataColumn
        
        Private columnU2_UF_NAME As Global.System.Data.DataColumn
        
        Private columnPS_ID As Global.System.Data.DataColumn
        
        Private columnPS_NAME As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RPT_SALESBYITEMRowChanging As RPT_SALESBYITEMRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RPT_SALESBYITEMRowChanged As RPT_SALESBYITEMRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RPT_SALESBYITEMRowDeleting As RPT_SALESBYITEMRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RPT_SALESBYITEMRowDeleted As RPT_SALESBYITEMRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddRPT_SALESBYITEMRow(ByVal row As RPT_SALESBYITEMRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddRPT_SALESBYITEMRow(ByVal TT_NAME As String, ByVal TH_TYPE As Short, ByVal TH_TRANSACTION_DATE As Date, ByVal TH_TRANSACTION_MONTH As Date, ByVal RG_NAME As String, ByVal ST_NAME_ST_ID As String, ByVal ST_ID As Short, ByVal ST_NAME As String, ByVal DC_NAME_DC_ID As String, ByVal DC_ID As Integer, ByVal DC_NAME As String, ByVal WK_NAME_WK_STORE_ID_WK_ID As String, ByVal WK_NAME As String, ByVal US_NAME_US_STORE_ID_US_ID As String, ByVal US_NAME As String, ByVal SR_NAME_SR_STORE_ID_SR_ID As String, ByVal SR_NAME As String, ByVal LC_NAME_LC_ID As String, ByVal LC_NAME As String, ByVal PM_ITEMTYPE As Short, ByVal PK_QTY As Double, ByVal C1_CT_NAME_C1_CT_CODE As String, ByVal C2_CT_NAME_C2_CT_CODE As String, ByVal C3_CT_NAME_C3_CT_CODE As String, ByVal C4_CT_NAME_C4_CT_CODE As String, ByVal C1_CAT_CODE As String, ByVal C2_CAT_CODE As String, ByVal C3_CAT_CODE As String, ByVal C4_CAT_CODE As String, ByVal TD_PRODUCTCODE As String, ByVal TD_DESCRIPTION As String, ByVal TD_PRODUCTCODE_TD_DESCRIPTION As String, ByVal TD_LINE_QTY As Double, ByVal TD_LINE_VALUE As Double, ByVal TD_DISCOUNT_AMOUNT As Double, ByVal TD_LINE_TAX As Double, ByVal TD_LINE_VALUE_EXCLUSIVE As Double, ByVal TD_COST_VALUE As Double, ByVal TR_COST As Double, ByVal TR_COST_VALUE As Double, ByVal TD_LOCATION_ID As Short, ByVal TD_SUB_TYPE1 As String, ByVal TD_SUB_TYPE2 As String, ByVal TD_GROSS_PROFIT As Double, ByVal PB_NAME As String, ByVal PB_NAME_PB_ID As String, ByVal U1_UF_ID As String, ByVal U1_UF_NAME As String, ByVal U2_UF_ID As String, ByVal U2_UF_NAME As String, ByVal PS_ID As Short, ByVal PS_NAME As String) As RPT_SALESBYITEMRow
            Dim rowRPT_SALESBYITEMRow As RPT_SALESBYITEMRow = CType(Me.NewRow,RPT_SALESBYITEMRow)
            Dim columnValuesArray() As Object = New Object() {TT_NAME, TH_TYPE, TH_TRANSACTION_DATE, TH_TRANSACTION_MONTH, RG_NAME, ST_NAME_ST_ID, ST_ID, ST_NAME, DC_NAME_DC_ID, DC_ID, DC_NAME, WK_NAME_WK_STORE_ID_WK_ID, WK_NAME, US_NAME_US_STORE_ID_US_ID, US_NAME, SR_NAME_SR_STORE_ID_SR_ID, SR_NAME, LC_NAME_LC_ID, LC_NAME, PM_ITEMTYPE, PK_QTY, C1_CT_NAME_C1_CT_CODE, C2_CT_NAME_C2_CT_CODE, C3_CT_NAME_C3_CT_CODE, C4_CT_NAME_C4_CT_CODE, C1_CAT_CODE, C2_CAT_CODE, C3_CAT_CODE, C4_CAT_CODE, TD_PRODUCTCODE, TD_DESCRIPTION, TD_PRODUCTCODE_TD_DESCRIPTION, TD_LINE_QTY, TD_LINE_VALUE, TD_DISCOUNT_AMOUNT, TD_LINE_TAX, TD_LINE_VALUE_EXCLUSIVE, TD_COST_VALUE, TR_COST, TR_COST_VALUE, TD_LOCATION_ID, TD_SUB_TYPE1, TD_SUB_TYPE2, TD_GROSS_PROFIT, PB_NAME, PB_NAME_PB_ID, U1_UF_ID, U1_UF_NAME, U2_UF_ID, U2_UF_NAME, PS_ID, PS_NAME}
            rowRPT_SALESBYITEMRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRPT_SALESBYITEMRow)
            Return rowRPT_SALESBYITEMRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RPT_SALESBYITEMDataTable = CType(MyBase.Clone,RPT_SALESBYITEMDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RPT_SALESBYITEMDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnTT_NAME = MyBase.Columns("TT_NAME")
            Me.columnTH_TYPE = MyBase.Columns("TH_TYPE")
            Me.columnTH_TRANSACTION_DATE = MyBase.Columns("TH_TRANSACTION_DATE")
            Me.columnTH_TRANSACTION_MONTH = MyBase.Columns("TH_TRANSACTION_MONTH")
            Me.columnRG_NAME = MyBase.Columns("RG_NAME")
            Me.columnST_NAME_ST_ID = MyBase.Columns("ST_NAME_ST_ID")
            Me.columnST_ID = MyBase.Columns("ST_ID")
            Me.columnST_NAME = MyBase.Columns("ST_NAME")
            Me.columnDC_NAME_DC_ID = MyBase.Columns("DC_NAME_DC_ID")
            Me.columnDC_ID = MyBase.Columns("DC_ID")
            Me.columnDC_NAME = MyBase.Columns("DC_NAME")
            Me.columnWK_NAME_WK_STORE_ID_WK_ID = MyBase.Columns("WK_NAME_WK_STORE_ID_WK_ID")
            Me.columnWK_NAME = MyBase.Columns("WK_NAME")
            Me.columnUS_NAME_US_STORE_ID_US_ID = MyBase.Columns("US_NAME_US_STORE_ID_US_ID")
            Me.columnUS_NAME = MyBase.Columns("US_NAME")
            Me.columnSR_NAME_SR_STORE_ID_SR_ID = MyBase.Columns("SR_NAME_SR_STORE_ID_SR_ID")
            Me.columnSR_NAME = MyBase.Columns("SR_NAME")
            Me.columnLC_NAME_LC_ID = MyBase.Columns("LC_NAME_LC_ID")
            Me.columnLC_NAME = MyBase.Columns("LC_NAME")
            Me.columnPM_ITEMTYPE = MyBase.Columns("PM_ITEMTYPE")
            Me.columnPK_QTY = MyBase.Columns("PK_QTY")
            Me.columnC1_CT_NAME_C1_CT_CODE = MyBase.Columns("C1_CT_NAME_C1_CT_CODE")
            Me.columnC2_CT_NAME_C2_CT_CODE = MyBase.Columns("C2_CT_NAME_C2_CT_CODE")
            Me.columnC3_CT_NAME_C3_CT_CODE = MyBase.Columns("C3_CT_NAME_C3_CT_CODE")
            Me.columnC4_CT_NAME_C4_CT_CODE = MyBase.Columns("C4_CT_NAME_C4_CT_CODE")
            Me.columnC1_CAT_CODE = MyBase.Columns("C1_CAT_CODE")
            Me.columnC2_CAT_CODE = MyBase.Columns("C2_CAT_CODE")
            Me.columnC3_CAT_CODE = MyBase.Columns("C3_CAT_CODE")
            Me.columnC4_CAT_CODE = MyBase.Columns("C4_CAT_CODE")
            Me.columnTD_PRODUCTCODE = MyBase.Columns("TD_PRODUCTCODE")
            Me.columnTD_DESCRIPTION = MyBase.Columns("TD_DESCRIPTION")
            Me.columnTD_PRODUCTCODE_TD_DESCRIPTION = MyBase.Columns("TD_PRODUCTCODE_TD_DESCRIPTION")
            Me.columnTD_LINE_QTY = MyBase.Columns("TD_LINE_QTY")
            Me.columnTD_LINE_VALUE = MyBase.Columns("TD_LINE_VALUE")
            Me.columnTD_DISCOUNT_AMOUNT = MyBase.Columns("TD_DISCOUNT_AMOUNT")
            Me.columnTD_LINE_TAX = MyBase.Columns("TD_LINE_TAX")
            Me.columnTD_LINE_VALUE_EXCLUSIVE = MyBase.Columns("TD_LINE_VALUE_EXCLUSIVE")
            Me.columnTD_COST_VALUE = MyBase.Columns("TD_COST_VALUE")
            Me.columnTR_COST = MyBase.Columns("TR_COST")
            Me.columnTR_COST_VALUE = MyBase.Columns("TR_COST_VALUE")
            Me.columnTD_LOCATION_ID = MyBase.Columns("TD_LOCATION_ID")
            Me.columnTD_SUB_TYPE1 = MyBase.Columns("TD_SUB_TYPE1")
            Me.columnTD_SUB_TYPE2 = MyBase.Columns("TD_SUB_TYPE2")
            Me.columnTD_GROSS_PROFIT = MyBase.Columns("TD_GROSS_PROFIT")
            Me.columnPB_NAME = MyBase.Columns("PB_NAME")
            Me.columnPB_NAME_PB_ID = MyBase.Columns("PB_NAME_PB_ID")
            Me.columnU1_UF_ID = MyBase.Columns("U1_UF_ID")
            Me.columnU1_UF_NAME = MyBase.Columns("U1_UF_NAME")
            Me.columnU2_UF_ID = MyBase.Columns("U2_UF_ID")
            Me.columnU2_UF_NAME = MyBase.Columns("U2_UF_NAME")
            Me.columnPS_ID = MyBase.Columns("PS_ID")
            Me.columnPS_NAME = MyBase.Columns("PS_NAME")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_SUB_TYPE1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_SUB_TYPE1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_SUB_TYPE2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_SUB_TYPE2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_GROSS_PROFITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_GROSS_PROFIT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PB_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPB_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PB_NAME_PB_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPB_NAME_PB_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property U1_UF_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnU1_UF_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property U1_UF_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnU1_UF_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property U2_UF_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnU2_UF_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property U2_UF_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnU2_UF_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PS_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPS_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PS_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPS_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As RPT_SALESBYITEMRow
            Get
                Return CType(Me.Rows(index),RPT_SALESBYITEMRow)
            End Get
        End Property
        
    End Class
    
End Class
