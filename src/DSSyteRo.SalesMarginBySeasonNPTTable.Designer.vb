Partial Public Class DSSyteRo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RPT_SALESMARGINBYSEASONNPTDataTable
        Inherits Global.System.Data.TypedTableBase(Of RPT_SALESMARGINBYSEASONNPTRow)
        
        Private columnC4_CT_NAME_C4_CT_CODE As Global.System.Data.DataColumn
        
        Private columnPL_QTYONHAND As Global.System.Data.DataColumn
        
        Private columnPL_QTYONHAND_CONT As Global.System.Data.DataColumn
        
        Private columnPL_QTYONHAND_CONT_TOT As Global.System.Data.DataColumn
        
        Private columnPM_RETAILVALUE As Global.System.Data.DataColumn
        
        Private columnPM_RETAILVALUE_CONT As Global.System.Data.DataColumn
        
        Private columnPM_RETAILVALUE_CONT_TOT As Global.System.Data.DataColumn
        
        Private columnPM_COSTVALUE As Global.System.Data.DataColumn
        
        Private columnPM_COSTVALUE_CONT As Global.System.Data.DataColumn
        
        Private columnPM_COSTVALUE_CONT_TOT As Global.System.Data.DataColumn
        
        Private columnTD_LINE_QTY As Global.System.Data.DataColumn
        
        Private columnTD_LINE_QTY_CONT As Global.System.Data.DataColumn
        
        Private columnTD_LINE_QTY_CONT_TOT As Global.System.Data.DataColumn
        
        Private columnO_STOCK As Global.System.Data.DataColumn
        
        Private columnSELL_OFF As Global.System.Data.DataColumn
        
        Private columnTD_DISCOUNT_AMOUNT As Global.System.Data.DataColumn
        
        Private columnTD_DISCOUNT_AMOUNT_TOT As Global.System.Data.DataColumn
        
        Private columnTD_LINE_VALUE_EXCLUSIVE As Global.System.Data.DataColumn
        
        Private columnTD_LINE_VALUE_EXCLUSIVE_CONT As Global.System.Data.DataColumn
        
        Private columnTD_LINE_VALUE_EXCLUSIVE_CONT_TO As Global.System.Data.DataColumn
        
        Private columnTD_GROSS_PROFIT As Global.System.Data.DataColumn
        
        Private columnTD_GROSS_PROFIT_CONT As Global.System.Data.DataColumn
        
        Private columnTD_GROSS_PROFIT_CONT_TOT As Global.System.Data.DataColumn
        
        Private columnTD_GROSS_PROFIT_PERCENT As Global.System.Data.DataColumn
        
        Private columnTD_LINE_VALUE_EXCLUSIVE_4WK As Global.System.Data.DataColumn
        
        Private columnTD_LINE_VALUE_EXCLUSIVE_4WK_TOT As Global.System.Data.DataColumn
        
        Private columnSELL_OFF_4WK As Global.System.Data.DataColumn
        
        Private columnSELL_OFF_4WK_TOT As Global.System.Data.DataColumn
        
        Private columnTD_LINE_VALUE_EXCLUSIVE_18WK As Global.System.Data.DataColumn
        
        Private columnTD_LINE_VALUE_EXCLUSIVE_18WK_TO As Global.System.Data.DataColumn
        
        Private columnWEEK_FWD_CVR As Global.System.Data.DataColumn
        
        Private columnWEEK_FWD_CVR_TOT As Global.System.Data.DataColumn
        
        Private columnMONTH_FWD_CVR As Global.System.Data.DataColumn
        
        Private columnMONTH_FWD_CVR_TOT As Global.System.Data.DataColumn
        
        Private columnCATNUM As Global.System.Data.DataColumn
        
        Private columnPL_QTYONHAND_SUB As Global.System.Data.DataColumn
        
        Private columnPM_RETAILVALUE_SUB As Global.System.Data.DataColumn
        
        Private columnPM_COSTVALUE_SUB As Global.System.Data.DataColumn
        
        Private columnTD_LINE_QTY_SUB As Global.System.Data.DataColumn
        
        Private columnTD_DISCOUNT_AMOUNT_SUB As Global.System.Data.DataColumn
        
        Private columnTD_LINE_VALUE_EXCLUSIVE_SUB As Global.System.Data.DataColumn
        
        Private columnTD_GROSS_PROFIT_SUB As Global.System.Data.DataColumn
        
        Private columnTD_LINE_VALUE_EXCLUSIVE_4WK_SUB As Global.System.Data.DataColumn
        
        Private columnSELL_OFF_4WK_SUB As Global.System.Data.DataColumn
        
        Private columnTD_LINE_VALUE_EXCLUSIVE_18WK_SU As Global.System.Data.DataColumn
        
        Private columnWEEK_FWD_CVR_SUB As Global.System.Data.DataColumn
        
        Private columnMONTH_FWD_CVR_SUB As Global.System.Data.DataColumn
        
        Private columnO_STOCK_RAND As Global.System.Data.DataColumn
        
        Private columnSELL_OFF_RAND As Global.System.Data.DataColumn
        
        Private columnTD_LINE_QTY_MTD As Global.System.Data.DataColumn
        
        Private columnTD_LINE_QTY_MTD_SUB As Global.System.Data.DataColumn
        
        Private columnTD_LINE_QTY_MTD_TOT As Global.System.Data.DataColumn
        
        Private columnTD_LINE_VALUE_EXCLUSIVE_MTD As Global.System.Data.DataColumn
        
        Private columnTD_LINE_VALUE_EXCLUSIVE_MTD_SUB As Global.System.Data.DataColumn
        
        Private columnTD_LINE_VALUE_EXCLUSIVE_MTD_TOT As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RPT_SALESMARGINBYSEASONNPTRowChanged As RPT_SALESMARGINBYSEASONNPTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RPT_SALESMARGINBYSEASONNPTRowDeleting As RPT_SALESMARGINBYSEASONNPTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RPT_SALESMARGINBYSEASONNPTRowDeleted As RPT_SALESMARGINBYSEASONNPTRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddRPT_SALESMARGINBYSEASONNPTRow(ByVal row As RPT_SALESMARGINBYSEASONNPTRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddRPT_SALESMARGINBYSEASONNPTRow(ByVal C4_CT_NAME_C4_CT_CODE As String, ByVal PL_QTYONHAND As String, ByVal PL_QTYONHAND_CONT As String, ByVal PL_QTYONHAND_CONT_TOT As String, ByVal PM_RETAILVALUE As String, ByVal PM_RETAILVALUE_CONT As String, ByVal PM_RETAILVALUE_CONT_TOT As String, ByVal PM_COSTVALUE As String, ByVal PM_COSTVALUE_CONT As String, ByVal PM_COSTVALUE_CONT_TOT As String, ByVal TD_LINE_QTY As String, ByVal TD_LINE_QTY_CONT As String, ByVal TD_LINE_QTY_CONT_TOT As String, ByVal O_STOCK As String, ByVal SELL_OFF As String, ByVal TD_DISCOUNT_AMOUNT As String, ByVal TD_DISCOUNT_AMOUNT_TOT As String, ByVal TD_LINE_VALUE_EXCLUSIVE As String, ByVal TD_LINE_VALUE_EXCLUSIVE_CONT As String, ByVal TD_LINE_VALUE_EXCLUSIVE_CONT_TO As String, ByVal TD_GROSS_PROFIT As String, ByVal TD_GROSS_PROFIT_CONT As String, ByVal TD_GROSS_PROFIT_CONT_TOT As String, ByVal TD_GROSS_PROFIT_PERCENT As String, ByVal TD_LINE_VALUE_EXCLUSIVE_4WK As String, ByVal TD_LINE_VALUE_EXCLUSIVE_4WK_TOT As String, ByVal SELL_OFF_4WK As String, ByVal SELL_OFF_4WK_TOT As String, ByVal TD_LINE_VALUE_EXCLUSIVE_18WK As String, ByVal TD_LINE_VALUE_EXCLUSIVE_18WK_TO As String, ByVal WEEK_FWD_CVR As String, ByVal WEEK_FWD_CVR_TOT As String, ByVal MONTH_FWD_CVR As String, ByVal MONTH_FWD_CVR_TOT As String, ByVal CATNUM As String, ByVal PL_QTYONHAND_SUB As String, ByVal PM_RETAILVALUE_SUB As String, ByVal PM_COSTVALUE_SUB As String, ByVal TD_LINE_QTY_SUB As String, ByVal TD_DISCOUNT_AMOUNT_SUB As String, ByVal TD_LINE_VALUE_EXCLUSIVE_SUB As String, ByVal TD_GROSS_PROFIT_SUB As String, ByVal TD_LINE_VALUE_EXCLUSIVE_4WK_SUB As String, ByVal SELL_OFF_4WK_SUB As String, ByVal TD_LINE_VALUE_EXCLUSIVE_18WK_SU As String, ByVal WEEK_FWD_CVR_SUB As String, ByVal MONTH_FWD_CVR_SUB As String, ByVal O_STOCK_RAND As String, ByVal SELL_OFF_RAND As String, ByVal TD_LINE_QTY_MTD As String, ByVal TD_LINE_QTY_MTD_SUB As String, ByVal TD_LINE_QTY_MTD_TOT As String, ByVal TD_LINE_VALUE_EXCLUSIVE_MTD As String, ByVal TD_LINE_VALUE_EXCLUSIVE_MTD_SUB As String, ByVal TD_LINE_VALUE_EXCLUSIVE_MTD_TOT As String) As RPT_SALESMARGINBYSEASONNPTRow
            Dim rowRPT_SALESMARGINBYSEASONNPTRow As RPT_SALESMARGINBYSEASONNPTRow = CType(Me.NewRow,RPT_SALESMARGINBYSEASONNPTRow)
            Dim columnValuesArray() As Object = New Object() {C4_CT_NAME_C4_CT_CODE, PL_QTYONHAND, PL_QTYONHAND_CONT, PL_QTYONHAND_CONT_TOT, PM_RETAILVALUE, PM_RETAILVALUE_CONT, PM_RETAILVALUE_CONT_TOT, PM_COSTVALUE, PM_COSTVALUE_CONT, PM_COSTVALUE_CONT_TOT, TD_LINE_QTY, TD_LINE_QTY_CONT, TD_LINE_QTY_CONT_TOT, O_STOCK, SELL_OFF, TD_DISCOUNT_AMOUNT, TD_DISCOUNT_AMOUNT_TOT, TD_LINE_VALUE_EXCLUSIVE, TD_LINE_VALUE_EXCLUSIVE_CONT, TD_LINE_VALUE_EXCLUSIVE_CONT_TO, TD_GROSS_PROFIT, TD_GROSS_PROFIT_CONT, TD_GROSS_PROFIT_CONT_TOT, TD_GROSS_PROFIT_PERCENT, TD_LINE_VALUE_EXCLUSIVE_4WK, TD_LINE_VALUE_EXCLUSIVE_4WK_TOT, SELL_OFF_4WK, SELL_OFF_4WK_TOT, TD_LINE_VALUE_EXCLUSIVE_18WK, TD_LINE_VALUE_EXCLUSIVE_18WK_TO, WEEK_FWD_CVR, WEEK_FWD_CVR_TOT, MONTH_FWD_CVR, MONTH_FWD_CVR_TOT, CATNUM, PL_QTYONHAND_SUB, PM_RETAILVALUE_SUB, PM_COSTVALUE_SUB, TD_LINE_QTY_SUB, TD_DISCOUNT_AMOUNT_SUB, TD_LINE_VALUE_EXCLUSIVE_SUB, TD_GROSS_PROFIT_SUB, TD_LINE_VALUE_EXCLUSIVE_4WK_SUB, SELL_OFF_4WK_SUB, TD_LINE_VALUE_EXCLUSIVE_18WK_SU, WEEK_FWD_CVR_SUB, MONTH_FWD_CVR_SUB, O_STOCK_RAND, SELL_OFF_RAND, TD_LINE_QTY_MTD, TD_LINE_QTY_MTD_SUB, TD_LINE_QTY_MTD_TOT, TD_LINE_VALUE_EXCLUSIVE_MTD, TD_LINE_VALUE_EXCLUSIVE_MTD_SUB, TD_LINE_VALUE_EXCLUSIVE_MTD_TOT}
            rowRPT_SALESMARGINBYSEASONNPTRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRPT_SALESMARGINBYSEASONNPTRow)
            Return rowRPT_SALESMARGINBYSEASONNPTRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RPT_SALESMARGINBYSEASONNPTDataTable = CType(MyBase.Clone,RPT_SALESMARGINBYSEASONNPTDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RPT_SALESMARGINBYSEASONNPTDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnC4_CT_NAME_C4_CT_CODE = MyBase.Columns("C4_CT_NAME_C4_CT_CODE")
            Me.columnPL_QTYONHAND = MyBase.Columns("PL_QTYONHAND")
            Me.columnPL_QTYONHAND_CONT = MyBase.Columns("PL_QTYONHAND_CONT")
            Me.columnPL_QTYONHAND_CONT_TOT = MyBase.Columns("PL_QTYONHAND_CONT_TOT")
            Me.columnPM_RETAILVALUE = MyBase.Columns("PM_RETAILVALUE")
            Me.columnPM_RETAILVALUE_CONT = MyBase.Columns("PM_RETAILVALUE_CONT")
            Me.columnPM_RETAILVALUE_CONT_TOT = MyBase.Columns("PM_RETAILVALUE_CONT_TOT")
            Me.columnPM_COSTVALUE = MyBase.Columns("PM_COSTVALUE")
            Me.columnPM_COSTVALUE_CONT = MyBase.Columns("PM_COSTVALUE_CONT")
            Me.columnPM_COSTVALUE_CONT_TOT = MyBase.Columns("PM_COSTVALUE_CONT_TOT")
            Me.columnTD_LINE_QTY = MyBase.Columns("TD_LINE_QTY")
            Me.columnTD_LINE_QTY_CONT = MyBase.Columns("TD_LINE_QTY_CONT")
            Me.columnTD_LINE_QTY_CONT_TOT = MyBase.Columns("TD_LINE_QTY_CONT_TOT")
            Me.columnO_STOCK = MyBase.Columns("O_STOCK")
            Me.columnSELL_OFF = MyBase.Columns("SELL_OFF")
            Me.columnTD_DISCOUNT_AMOUNT = MyBase.Columns("TD_DISCOUNT_AMOUNT")
            Me.columnTD_DISCOUNT_AMOUNT_TOT = MyBase.Columns("TD_DISCOUNT_AMOUNT_TOT")
            Me.columnTD_LINE_VALUE_EXCLUSIVE = MyBase.Columns("TD_LINE_VALUE_EXCLUSIVE")
            Me.columnTD_LINE_VALUE_EXCLUSIVE_CONT = MyBase.Columns("TD_LINE_VALUE_EXCLUSIVE_CONT")
            Me.columnTD_LINE_VALUE_EXCLUSIVE_CONT_TO = MyBase.Columns("TD_LINE_VALUE_EXCLUSIVE_CONT_TO")
            Me.columnTD_GROSS_PROFIT = MyBase.Columns("TD_GROSS_PROFIT")
            Me.columnTD_GROSS_PROFIT_CONT = MyBase.Columns("TD_GROSS_PROFIT_CONT")
            Me.columnTD_GROSS_PROFIT_CONT_TOT = MyBase.Columns("TD_GROSS_PROFIT_CONT_TOT")
            Me.columnTD_GROSS_PROFIT_PERCENT = MyBase.Columns("TD_GROSS_PROFIT_PERCENT")
            Me.columnTD_LINE_VALUE_EXCLUSIVE_4WK = MyBase.Columns("TD_LINE_VALUE_EXCLUSIVE_4WK")
            Me.columnTD_LINE_VALUE_EXCLUSIVE_4WK_TOT = MyBase.Columns("TD_LINE_VALUE_EXCLUSIVE_4WK_TOT")
            Me.columnSELL_OFF_4WK = MyBase.Columns("SELL_OFF_4WK")
            Me.columnSELL_OFF_4WK_TOT = MyBase.Columns("SELL_OFF_4WK_TOT")
            Me.columnTD_LINE_VALUE_EXCLUSIVE_18WK = MyBase.Columns("TD_LINE_VALUE_EXCLUSIVE_18WK")
            Me.columnTD_LINE_VALUE_EXCLUSIVE_18WK_TO = MyBase.Columns("TD_LINE_VALUE_EXCLUSIVE_18WK_TO")
            Me.columnWEEK_FWD_CVR = MyBase.Columns("WEEK_FWD_CVR")
            Me.columnWEEK_FWD_CVR_TOT = MyBase.Columns("WEEK_FWD_CVR_TOT")
            Me.columnMONTH_FWD_CVR = MyBase.Columns("MONTH_FWD_CVR")
            Me.columnMONTH_FWD_CVR_TOT = MyBase.Columns("MONTH_FWD_CVR_TOT")
            Me.columnCATNUM = MyBase.Columns("CATNUM")
            Me.columnPL_QTYONHAND_SUB = MyBase.Columns("PL_QTYONHAND_SUB")
            Me.columnPM_RETAILVALUE_SUB = MyBase.Columns("PM_RETAILVALUE_SUB")
            Me.columnPM_COSTVALUE_SUB = MyBase.Columns("PM_COSTVALUE_SUB")
            Me.columnTD_LINE_QTY_SUB = MyBase.Columns("TD_LINE_QTY_SUB")
            Me.columnTD_DISCOUNT_AMOUNT_SUB = MyBase.Columns("TD_DISCOUNT_AMOUNT_SUB")
            Me.columnTD_LINE_VALUE_EXCLUSIVE_SUB = MyBase.Columns("TD_LINE_VALUE_EXCLUSIVE_SUB")
            Me.columnTD_GROSS_PROFIT_SUB = MyBase.Columns("TD_GROSS_PROFIT_SUB")
            Me.columnTD_LINE_VALUE_EXCLUSIVE_4WK_SUB = MyBase.Columns("TD_LINE_VALUE_EXCLUSIVE_4WK_SUB")
            Me.columnSELL_OFF_4WK_SUB = MyBase.Columns("SELL_OFF_4WK_SUB")
            Me.columnTD_LINE_VALUE_EXCLUSIVE_18WK_SU = MyBase.Columns("TD_LINE_VALUE_EXCLUSIVE_18WK_SU")
            Me.columnWEEK_FWD_CVR_SUB = MyBase.Columns("WEEK_FWD_CVR_SUB")
            Me.columnMONTH_FWD_CVR_SUB = MyBase.Columns("MONTH_FWD_CVR_SUB")
            Me.columnO_STOCK_RAND = MyBase.Columns("O_STOCK_RAND")
            Me.columnSELL_OFF_RAND = MyBase.Columns("SELL_OFF_RAND")
            Me.columnTD_LINE_QTY_MTD = MyBase.Columns("TD_LINE_QTY_MTD")
            Me.columnTD_LINE_QTY_MTD_SUB = MyBase.Columns("TD_LINE_QTY_MTD_SUB")
            Me.columnTD_LINE_QTY_MTD_TOT = MyBase.Columns("TD_LINE_QTY_MTD_TOT")
            Me.columnTD_LINE_VALUE_EXCLUSIVE_MTD = MyBase.Columns("TD_LINE_VALUE_EXCLUSIVE_MTD")
            Me.columnTD_LINE_VALUE_EXCLUSIVE_MTD_SUB = MyBase.Columns("TD_LINE_VALUE_EXCLUSIVE_MTD_SUB")
            Me.columnTD_LINE_VALUE_EXCLUSIVE_MTD_TOT = MyBase.Columns("TD_LINE_VALUE_EXCLUSIVE_MTD_TOT")
        End Sub
        
    End Class
    
End Class
