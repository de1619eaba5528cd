Option Strict Off
Option Explicit On

Partial Public Class DSSyteRo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RPT_SALESBYSUPPLIERDataTable
        Inherits Global.System.Data.TypedTableBase(Of RPT_SALESBYSUPPLIERRow)
        
        Private columnPM_PRODUCTCODE As Global.System.Data.DataColumn
        
        Private columnCT_NAME As Global.System.Data.DataColumn
        
        Private columnCT_TYPE As Global.System.Data.DataColumn
        
        Private columnPM_USERFIELD1 As Global.System.Data.DataColumn
        
        Private columnPM_CATEGORY_ID4 As Global.System.Data.DataColumn
        
        Private columnPB_NAME As Global.System.Data.DataColumn
        
        Private columnPM_CAPTUREDATE As Global.System.Data.DataColumn
        
        Private columnPM_DESCRIPTION As Global.System.Data.DataColumn
        
        Private columnPM_USERFIELD2 As Global.System.Data.DataColumn
        
        Private columnPM_CURRENTCOSTPRICE As Global.System.Data.DataColumn
        
        Private columnPM_STDSELLINGPRICE As Global.System.Data.DataColumn
        
        Private columnUF_NAME As Global.System.Data.DataColumn
        
        Private columnPL_QTYONHAND As Global.System.Data.DataColumn
        
        Private columnPL_SALES_QTY_YTD As Global.System.Data.DataColumn
        
        Private columnPL_SALES_VALUE_YTD As Global.System.Data.DataColumn
        
        Private columnPL_QTYONHAND_WHS As Global.System.Data.DataColumn
        
        Private columnCLEARANCE_YTD As Global.System.Data.DataColumn
        
        Private columnPL_COST_VALUE_YTD As Global.System.Data.DataColumn
        
        Private columnTD_LINE_QTY As Global.System.Data.DataColumn
        
        Private columnSALES_MG_YTD As Global.System.Data.DataColumn
        
        Private columnPL_SALES_QTY_ALL As Global.System.Data.DataColumn
        
        Private columnPL_QTYINTRANSIT As Global.System.Data.DataColumn
        
        Private columnPL_QTYONHAND_GLO As Global.System.Data.DataColumn
        
        Private columnPL_FIRSTSELLDATE As Global.System.Data.DataColumn
        
        Private columnPL_LASTSELLDATE As Global.System.Data.DataColumn
        
        Private columnPL_QTYONHAND_IND As Global.System.Data.DataColumn
        
        Private columnPL_SELLDATE As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CLEARANCE_YTDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCLEARANCE_YTD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PL_COST_VALUE_YTDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPL_COST_VALUE_YTD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_LINE_QTYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_LINE_QTY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SALES_MG_YTDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSALES_MG_YTD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PL_SALES_QTY_ALLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPL_SALES_QTY_ALL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PL_QTYINTRANSITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPL_QTYINTRANSIT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PL_QTYONHAND_GLOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPL_QTYONHAND_GLO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PL_FIRSTSELLDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPL_FIRSTSELLDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PL_LASTSELLDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPL_LASTSELLDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PL_QTYONHAND_INDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPL_QTYONHAND_IND
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PL_SELLDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPL_SELLDATE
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As RPT_SALESBYSUPPLIERRow
            Get
                Return CType(Me.Rows(index),RPT_SALESBYSUPPLIERRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RPT_SALESBYSUPPLIERRowChanging As RPT_SALESBYSUPPLIERRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RPT_SALESBYSUPPLIERRowChanged As RPT_SALESBYSUPPLIERRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RPT_SALESBYSUPPLIERRowDeleting As RPT_SALESBYSUPPLIERRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RPT_SALESBYSUPPLIERRowDeleted As RPT_SALESBYSUPPLIERRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddRPT_SALESBYSUPPLIERRow(ByVal row As RPT_SALESBYSUPPLIERRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddRPT_SALESBYSUPPLIERRow(ByVal PM_PRODUCTCODE As String, ByVal CT_NAME As String, ByVal CT_TYPE As String, ByVal PM_USERFIELD1 As String, ByVal PM_CATEGORY_ID4 As String, ByVal PB_NAME As String, ByVal PM_CAPTUREDATE As Double, ByVal PM_DESCRIPTION As String, ByVal PM_USERFIELD2 As Double, ByVal PM_CURRENTCOSTPRICE As Double, ByVal PM_STDSELLINGPRICE As Double, ByVal UF_NAME As String, ByVal PL_QTYONHAND As Double, ByVal PL_SALES_QTY_YTD As Double, ByVal PL_SALES_VALUE_YTD As Double, ByVal PL_QTYONHAND_WHS As Double, ByVal CLEARANCE_YTD As Double, ByVal PL_COST_VALUE_YTD As Double, ByVal TD_LINE_QTY As Double, ByVal SALES_MG_YTD As Double, ByVal PL_SALES_QTY_ALL As Double, ByVal PL_QTYINTRANSIT As Double, ByVal PL_QTYONHAND_GLO As Double, ByVal PL_FIRSTSELLDATE As Date, ByVal PL_LASTSELLDATE As Date, ByVal PL_QTYONHAND_IND As Double, ByVal PL_SELLDATE As Double) As RPT_SALESBYSUPPLIERRow
            Dim rowRPT_SALESBYSUPPLIERRow As RPT_SALESBYSUPPLIERRow = CType(Me.NewRow,RPT_SALESBYSUPPLIERRow)
            Dim columnValuesArray() As Object = New Object() {PM_PRODUCTCODE, CT_NAME, CT_TYPE, PM_USERFIELD1, PM_CATEGORY_ID4, PB_NAME, PM_CAPTUREDATE, PM_DESCRIPTION, PM_USERFIELD2, PM_CURRENTCOSTPRICE, PM_STDSELLINGPRICE, UF_NAME, PL_QTYONHAND, PL_SALES_QTY_YTD, PL_SALES_VALUE_YTD, PL_QTYONHAND_WHS, CLEARANCE_YTD, PL_COST_VALUE_YTD, TD_LINE_QTY, SALES_MG_YTD, PL_SALES_QTY_ALL, PL_QTYINTRANSIT, PL_QTYONHAND_GLO, PL_FIRSTSELLDATE, PL_LASTSELLDATE, PL_QTYONHAND_IND, PL_SELLDATE}
            rowRPT_SALESBYSUPPLIERRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRPT_SALESBYSUPPLIERRow)
            Return rowRPT_SALESBYSUPPLIERRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RPT_SALESBYSUPPLIERDataTable = CType(MyBase.Clone,RPT_SALESBYSUPPLIERDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RPT_SALESBYSUPPLIERDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnPM_PRODUCTCODE = MyBase.Columns("PM_PRODUCTCODE")
            Me.columnCT_NAME = MyBase.Columns("CT_NAME")
            Me.columnCT_TYPE = MyBase.Columns("CT_TYPE")
            Me.columnPM_USERFIELD1 = MyBase.Columns("PM_USERFIELD1")
            Me.columnPM_CATEGORY_ID4 = MyBase.Columns("PM_CATEGORY_ID4")
            Me.columnPB_NAME = MyBase.Columns("PB_NAME")
            Me.columnPM_CAPTUREDATE = MyBase.Columns("PM_CAPTUREDATE")
            Me.columnPM_DESCRIPTION = MyBase.Columns("PM_DESCRIPTION")
            Me.columnPM_USERFIELD2 = MyBase.Columns("PM_USERFIELD2")
            Me.columnPM_CURRENTCOSTPRICE = MyBase.Columns("PM_CURRENTCOSTPRICE")
            Me.columnPM_STDSELLINGPRICE = MyBase.Columns("PM_STDSELLINGPRICE")
            Me.columnUF_NAME = MyBase.Columns("UF_NAME")
            Me.columnPL_QTYONHAND = MyBase.Columns("PL_QTYONHAND")
            Me.columnPL_SALES_QTY_YTD = MyBase.Columns("PL_SALES_QTY_YTD")
            Me.columnPL_SALES_VALUE_YTD = MyBase.Columns("PL_SALES_VALUE_YTD")
            Me.columnPL_QTYONHAND_WHS = MyBase.Columns("PL_QTYONHAND_WHS")
            Me.columnCLEARANCE_YTD = MyBase.Columns("CLEARANCE_YTD")
            Me.columnPL_COST_VALUE_YTD = MyBase.Columns("PL_COST_VALUE_YTD")
            Me.columnTD_LINE_QTY = MyBase.Columns("TD_LINE_QTY")
            Me.columnSALES_MG_YTD = MyBase.Columns("SALES_MG_YTD")
            Me.columnPL_SALES_QTY_ALL = MyBase.Columns("PL_SALES_QTY_ALL")
            Me.columnPL_QTYINTRANSIT = MyBase.Columns("PL_QTYINTRANSIT")
            Me.columnPL_QTYONHAND_GLO = MyBase.Columns("PL_QTYONHAND_GLO")
            Me.columnPL_FIRSTSELLDATE = MyBase.Columns("PL_FIRSTSELLDATE")
            Me.columnPL_LASTSELLDATE = MyBase.Columns("PL_LASTSELLDATE")
            Me.columnPL_QTYONHAND_IND = MyBase.Columns("PL_QTYONHAND_IND")
            Me.columnPL_SELLDATE = MyBase.Columns("PL_SELLDATE")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnPM_PRODUCTCODE = New Global.System.Data.DataColumn("PM_PRODUCTCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPM_PRODUCTCODE)
            Me.columnCT_NAME = New Global.System.Data.DataColumn("CT_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCT_NAME)
            Me.columnCT_TYPE = New Global.System.Data.DataColumn("CT_TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCT_TYPE)
            Me.columnPM_USERFIELD1 = New Global.System.Data.DataColumn("PM_USERFIELD1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPM_USERFIELD1)
            Me.columnPM_CATEGORY_ID4 = New Global.System.Data.DataColumn("PM_CATEGORY_ID4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPM_CATEGORY_ID4)
            Me.columnPB_NAME = New Global.System.Data.DataColumn("PB_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPB_NAME)
            Me.columnPM_CAPTUREDATE = New Global.System.Data.DataColumn("PM_CAPTUREDATE", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPM_CAPTUREDATE)
            Me.columnPM_DESCRIPTION = New Global.System.Data.DataColumn("PM_DESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPM_DESCRIPTION)
            Me.columnPM_USERFIELD2 = New Global.System.Data.DataColumn("PM_USERFIELD2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPM_USERFIELD2)
            Me.columnPM_CURRENTCOSTPRICE = New Global.System.Data.DataColumn("PM_CURRENTCOSTPRICE", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPM_CURRENTCOSTPRICE)
            Me.columnPM_STDSELLINGPRICE = New Global.System.Data.DataColumn("PM_STDSELLINGPRICE", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPM_STDSELLINGPRICE)
            Me.columnUF_NAME = New Global.System.Data.DataColumn("UF_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUF_NAME)
            Me.columnPL_QTYONHAND = New Global.System.Data.DataColumn("PL_QTYONHAND", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPL_QTYONHAND)
            Me.columnPL_SALES_QTY_YTD = New Global.System.Data.DataColumn("PL_SALES_QTY_YTD", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPL_SALES_QTY_YTD)
            Me.columnPL_SALES_VALUE_YTD = New Global.System.Data.DataColumn("PL_SALES_VALUE_YTD", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPL_SALES_VALUE_YTD)
            Me.columnPL_QTYONHAND_WHS = New Global.System.Data.DataColumn("PL_QTYONHAND_WHS", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPL_QTYONHAND_WHS)
            Me.columnCLEARANCE_YTD = New Global.System.Data.DataColumn("CLEARANCE_YTD", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCLEARANCE_YTD)
            Me.columnPL_COST_VALUE_YTD = New Global.System.Data.DataColumn("PL_COST_VALUE_YTD", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPL_COST_VALUE_YTD)
            Me.columnTD_LINE_QTY = New Global.System.Data.DataColumn("TD_LINE_QTY", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTD_LINE_QTY)
            Me.columnSALES_MG_YTD = New Global.System.Data.DataColumn("SALES_MG_YTD", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSALES_MG_YTD)
            Me.columnPL_SALES_QTY_ALL = New Global.System.Data.DataColumn("PL_SALES_QTY_ALL", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPL_SALES_QTY_ALL)
            Me.columnPL_QTYINTRANSIT = New Global.System.Data.DataColumn("PL_QTYINTRANSIT", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPL_QTYINTRANSIT)
            Me.columnPL_QTYONHAND_GLO = New Global.System.Data.DataColumn("PL_QTYONHAND_GLO", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPL_QTYONHAND_GLO)
            Me.columnPL_FIRSTSELLDATE = New Global.System.Data.DataColumn("PL_FIRSTSELLDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPL_FIRSTSELLDATE)
            Me.columnPL_LASTSELLDATE = New Global.System.Data.DataColumn("PL_LASTSELLDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPL_LASTSELLDATE)
            Me.columnPL_QTYONHAND_IND = New Global.System.Data.DataColumn("PL_QTYONHAND_IND", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPL_QTYONHAND_IND)
            Me.columnPL_SELLDATE = New Global.System.Data.DataColumn("PL_SELLDATE", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPL_SELLDATE)
            Me.columnPM_PRODUCTCODE.AllowDBNull = false
            Me.columnPM_PRODUCTCODE.MaxLength = 25
            Me.columnCT_NAME.MaxLength = 30
            Me.columnCT_TYPE.AllowDBNull = false
            Me.columnCT_TYPE.MaxLength = 1
            Me.columnPM_USERFIELD1.MaxLength = 30
            Me.columnPM_CATEGORY_ID4.MaxLength = 4
            Me.columnPB_NAME.MaxLength = 30
            Me.columnPM_DESCRIPTION.MaxLength = 50
            Me.columnUF_NAME.MaxLength = 30
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewRPT_SALESBYSUPPLIERRow() As RPT_SALESBYSUPPLIERRow
            Return CType(Me.NewRow,RPT_SALESBYSUPPLIERRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RPT_SALESBYSUPPLIERRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RPT_SALESBYSUPPLIERRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.RPT_SALESBYSUPPLIERRowChangedEvent) Is Nothing) Then
                RaiseEvent RPT_SALESBYSUPPLIERRowChanged(Me, New RPT_SALESBYSUPPLIERRowChangeEvent(CType(e.Row,RPT_SALESBYSUPPLIERRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.RPT_SALESBYSUPPLIERRowChangingEvent) Is Nothing) Then
                RaiseEvent RPT_SALESBYSUPPLIERRowChanging(Me, New RPT_SALESBYSUPPLIERRowChangeEvent(CType(e.Row,RPT_SALESBYSUPPLIERRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.RPT_SALESBYSUPPLIERRowDeletedEvent) Is Nothing) Then
                RaiseEvent RPT_SALESBYSUPPLIERRowDeleted(Me, New RPT_SALESBYSUPPLIERRowChangeEvent(CType(e.Row,RPT_SALESBYSUPPLIERRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.RPT_SALESBYSUPPLIERRowDeletingEvent) Is Nothing) Then
                RaiseEvent RPT_SALESBYSUPPLIERRowDeleting(Me, New RPT_SALESBYSUPPLIERRowChangeEvent(CType(e.Row,RPT_SALESBYSUPPLIERRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveRPT_SALESBYSUPPLIERRow(ByVal row As RPT_SALESBYSUPPLIERRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
