Partial Public Class DSSyteRo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RPT_SALESMARGINBYDEPARTMENTDataTable
        Inherits Global.System.Data.TypedTableBase(Of RPT_SALESMARGINBYDEPARTMENTRow)
        
        Private columnC1_CT_NAME_C1_CT_CODE As Global.System.Data.DataColumn
        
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
        
        Private columnTD_LINE_QTY_1Y As Global.System.Data.DataColumn
        
        Private columnTD_LINE_QTY_1Y_TOT As Global.System.Data.DataColumn
        
        Private columnTD_LINE_QTY_MTD As Global.System.Data.DataColumn
        
        Private columnTD_LINE_QTY_MTD_TOT As Global.System.Data.DataColumn
        
        Private columnTD_LINE_VALUE_EXCLUSIVE_MTD As Global.System.Data.DataColumn
        
        Private columnTD_LINE_VALUE_EXCLUSIVE_MTD_TOT As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_LINE_VALUE_EXCLUSIVEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_LINE_VALUE_EXCLUSIVE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_LINE_VALUE_EXCLUSIVE_CONTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_LINE_VALUE_EXCLUSIVE_CONT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_LINE_VALUE_EXCLUSIVE_CONT_TOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_LINE_VALUE_EXCLUSIVE_CONT_TO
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
        Public ReadOnly Property TD_GROSS_PROFIT_CONTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_GROSS_PROFIT_CONT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_GROSS_PROFIT_CONT_TOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_GROSS_PROFIT_CONT_TOT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_GROSS_PROFIT_PERCENTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_GROSS_PROFIT_PERCENT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_LINE_VALUE_EXCLUSIVE_4WKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_LINE_VALUE_EXCLUSIVE_4WK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_LINE_VALUE_EXCLUSIVE_4WK_TOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_LINE_VALUE_EXCLUSIVE_4WK_TOT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SELL_OFF_4WKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSELL_OFF_4WK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SELL_OFF_4WK_TOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSELL_OFF_4WK_TOT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_LINE_VALUE_EXCLUSIVE_18WKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_LINE_VALUE_EXCLUSIVE_18WK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_LINE_VALUE_EXCLUSIVE_18WK_TOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_LINE_VALUE_EXCLUSIVE_18WK_TO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property WEEK_FWD_CVRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWEEK_FWD_CVR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property WEEK_FWD_CVR_TOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWEEK_FWD_CVR_TOT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MONTH_FWD_CVRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTH_FWD_CVR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MONTH_FWD_CVR_TOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTH_FWD_CVR_TOT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_LINE_QTY_1YColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_LINE_QTY_1Y
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_LINE_QTY_1Y_TOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_LINE_QTY_1Y_TOT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_LINE_QTY_MTDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_LINE_QTY_MTD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_LINE_QTY_MTD_TOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_LINE_QTY_MTD_TOT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_LINE_VALUE_EXCLUSIVE_MTDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_LINE_VALUE_EXCLUSIVE_MTD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_LINE_VALUE_EXCLUSIVE_MTD_TOTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_LINE_VALUE_EXCLUSIVE_MTD_TOT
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As RPT_SALESMARGINBYDEPARTMENTRow
            Get
                Return CType(Me.Rows(index),RPT_SALESMARGINBYDEPARTMENTRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RPT_SALESMARGINBYDEPARTMENTRowChanging As RPT_SALESMARGINBYDEPARTMENTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RPT_SALESMARGINBYDEPARTMENTRowChanged As RPT_SALESMARGINBYDEPARTMENTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RPT_SALESMARGINBYDEPARTMENTRowDeleting As RPT_SALESMARGINBYDEPARTMENTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RPT_SALESMARGINBYDEPARTMENTRowDeleted As RPT_SALESMARGINBYDEPARTMENTRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddRPT_SALESMARGINBYDEPARTMENTRow(ByVal row As RPT_SALESMARGINBYDEPARTMENTRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddRPT_SALESMARGINBYDEPARTMENTRow( _
                    ByVal C1_CT_NAME_C1_CT_CODE As String,  _
                    ByVal PL_QTYONHAND As String,  _
                    ByVal PL_QTYONHAND_CONT As String,  _
                    ByVal PL_QTYONHAND_CONT_TOT As String,  _
                    ByVal PM_RETAILVALUE As String,  _
                    ByVal PM_RETAILVALUE_CONT As String,  _
                    ByVal PM_RETAILVALUE_CONT_TOT As String,  _
                    ByVal PM_COSTVALUE As String,  _
                    ByVal PM_COSTVALUE_CONT As String,  _
                    ByVal PM_COSTVALUE_CONT_TOT As String,  _
                    ByVal TD_LINE_QTY As String,  _
                    ByVal TD_LINE_QTY_CONT As String,  _
                    ByVal TD_LINE_QTY_CONT_TOT As String,  _
                    ByVal O_STOCK As String,  _
                    ByVal SELL_OFF As String,  _
                    ByVal TD_DISCOUNT_AMOUNT As String,  _
                    ByVal TD_DISCOUNT_AMOUNT_TOT As String,  _
                    ByVal TD_LINE_VALUE_EXCLUSIVE As String,  _
                    ByVal TD_LINE_VALUE_EXCLUSIVE_CONT As String,  _
                    ByVal TD_LINE_VALUE_EXCLUSIVE_CONT_TO As String,  _
                    ByVal TD_GROSS_PROFIT As String,  _
                    ByVal TD_GROSS_PROFIT_CONT As String,  _
                    ByVal TD_GROSS_PROFIT_CONT_TOT As String,  _
                    ByVal TD_GROSS_PROFIT_PERCENT As String,  _
                    ByVal TD_LINE_VALUE_EXCLUSIVE_4WK As String,  _
                    ByVal TD_LINE_VALUE_EXCLUSIVE_4WK_TOT As String,  _
                    ByVal SELL_OFF_4WK As String,  _
                    ByVal SELL_OFF_4WK_TOT As String,  _
                    ByVal TD_LINE_VALUE_EXCLUSIVE_18WK As String,  _
                    ByVal TD_LINE_VALUE_EXCLUSIVE_18WK_TO As String,  _
                    ByVal WEEK_FWD_CVR As String,  _
                    ByVal WEEK_FWD_CVR_TOT As String,  _
                    ByVal MONTH_FWD_CVR As String,  _
                    ByVal MONTH_FWD_CVR_TOT As String,  _
                    ByVal TD_LINE_QTY_1Y As String,  _
                    ByVal TD_LINE_QTY_1Y_TOT As String,  _
                    ByVal TD_LINE_QTY_MTD As String,  _
                    ByVal TD_LINE_QTY_MTD_TOT As String,  _
                    ByVal TD_LINE_VALUE_EXCLUSIVE_MTD As String,  _
                    ByVal TD_LINE_VALUE_EXCLUSIVE_MTD_TOT As String) As RPT_SALESMARGINBYDEPARTMENTRow
            Dim rowRPT_SALESMARGINBYDEPARTMENTRow As RPT_SALESMARGINBYDEPARTMENTRow = CType(Me.NewRow,RPT_SALESMARGINBYDEPARTMENTRow)
            Dim columnValuesArray() As Object = New Object() {C1_CT_NAME_C1_CT_CODE, PL_QTYONHAND, PL_QTYONHAND_CONT, PL_QTYONHAND_CONT_TOT, PM_RETAILVALUE, PM_RETAILVALUE_CONT, PM_RETAILVALUE_CONT_TOT, PM_COSTVALUE, PM_COSTVALUE_CONT, PM_COSTVALUE_CONT_TOT, TD_LINE_QTY, TD_LINE_QTY_CONT, TD_LINE_QTY_CONT_TOT, O_STOCK, SELL_OFF, TD_DISCOUNT_AMOUNT, TD_DISCOUNT_AMOUNT_TOT, TD_LINE_VALUE_EXCLUSIVE, TD_LINE_VALUE_EXCLUSIVE_CONT, TD_LINE_VALUE_EXCLUSIVE_CONT_TO, TD_GROSS_PROFIT, TD_GROSS_PROFIT_CONT, TD_GROSS_PROFIT_CONT_TOT, TD_GROSS_PROFIT_PERCENT, TD_LINE_VALUE_EXCLUSIVE_4WK, TD_LINE_VALUE_EXCLUSIVE_4WK_TOT, SELL_OFF_4WK, SELL_OFF_4WK_TOT, TD_LINE_VALUE_EXCLUSIVE_18WK, TD_LINE_VALUE_EXCLUSIVE_18WK_TO, WEEK_FWD_CVR, WEEK_FWD_CVR_TOT, MONTH_FWD_CVR, MONTH_FWD_CVR_TOT, TD_LINE_QTY_1Y, TD_LINE_QTY_1Y_TOT, TD_LINE_QTY_MTD, TD_LINE_QTY_MTD_TOT, TD_LINE_VALUE_EXCLUSIVE_MTD, TD_LINE_VALUE_EXCLUSIVE_MTD_TOT}
            rowRPT_SALESMARGINBYDEPARTMENTRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRPT_SALESMARGINBYDEPARTMENTRow)
            Return rowRPT_SALESMARGINBYDEPARTMENTRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RPT_SALESMARGINBYDEPARTMENTDataTable = CType(MyBase.Clone,RPT_SALESMARGINBYDEPARTMENTDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RPT_SALESMARGINBYDEPARTMENTDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnC1_CT_NAME_C1_CT_CODE = MyBase.Columns("C1_CT_NAME_C1_CT_CODE")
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
            Me.columnTD_LINE_QTY_1Y = MyBase.Columns("TD_LINE_QTY_1Y")
            Me.columnTD_LINE_QTY_1Y_TOT = MyBase.Columns("TD_LINE_QTY_1Y_TOT")
            Me.columnTD_LINE_QTY_MTD = MyBase.Columns("TD_LINE_QTY_MTD")
            Me.columnTD_LINE_QTY_MTD_TOT = MyBase.Columns("TD_LINE_QTY_MTD_TOT")
            Me.columnTD_LINE_VALUE_EXCLUSIVE_MTD = MyBase.Columns("TD_LINE_VALUE_EXCLUSIVE_MTD")
            Me.columnTD_LINE_VALUE_EXCLUSIVE_MTD_TOT = MyBase.Columns("TD_LINE_VALUE_EXCLUSIVE_MTD_TOT")
        End Sub
        
    End Class
    
End Class
