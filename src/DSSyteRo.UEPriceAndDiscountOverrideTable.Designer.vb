Option Strict Off
Option Explicit On

Partial Public Class DSSyteRo
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class RPT_UEPRICEANDDISCOUNTOVERRIDEDataTable
        Inherits Global.System.Data.TypedTableBase(Of RPT_UEPRICEANDDISCOUNTOVERRIDERow)
        
        Private columnSR_NAME As Global.System.Data.DataColumn
        
        Private columnC2_CT_NAME_C2_CT_CODE As Global.System.Data.DataColumn
        
        Private columnTH_TRANSACTION_DATE As Global.System.Data.DataColumn
        
        Private columnTD_PRODUCTCODE As Global.System.Data.DataColumn
        
        Private columnTD_DESCRIPTION As Global.System.Data.DataColumn
        
        Private columnTD_QTY As Global.System.Data.DataColumn
        
        Private columnTD_COST_PRICE As Global.System.Data.DataColumn
        
        Private columnTD_ORIGINAL_RETAIL_PRICE As Global.System.Data.DataColumn
        
        Private columnTD_RETAIL_PRICE As Global.System.Data.DataColumn
        
        Private columnTD_ORIGINAL_DISCOUNT_AMOUNT As Global.System.Data.DataColumn
        
        Private columnTD_DISCOUNT_AMOUNT As Global.System.Data.DataColumn
        
        Private columnTD_MARKUP_CHANGE As Global.System.Data.DataColumn
        
        Private columnTD_VALUE_CHANGE As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "RPT_UEPRICEANDDISCOUNTOVERRIDE"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SR_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSR_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property C2_CT_NAME_C2_CT_CODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC2_CT_NAME_C2_CT_CODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TH_TRANSACTION_DATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTH_TRANSACTION_DATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_PRODUCTCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_PRODUCTCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_DESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_DESCRIPTION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_QTYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_QTY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_COST_PRICEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_COST_PRICE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_ORIGINAL_RETAIL_PRICEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_ORIGINAL_RETAIL_PRICE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_RETAIL_PRICEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_RETAIL_PRICE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_ORIGINAL_DISCOUNT_AMOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_ORIGINAL_DISCOUNT_AMOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_DISCOUNT_AMOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_DISCOUNT_AMOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_MARKUP_CHANGEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_MARKUP_CHANGE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TD_VALUE_CHANGEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTD_VALUE_CHANGE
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As RPT_UEPRICEANDDISCOUNTOVERRIDERow
            Get
                Return CType(Me.Rows(index),RPT_UEPRICEANDDISCOUNTOVERRIDERow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RPT_UEPRICEANDDISCOUNTOVERRIDERowChanging As RPT_UEPRICEANDDISCOUNTOVERRIDERowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RPT_UEPRICEANDDISCOUNTOVERRIDERowChanged As RPT_UEPRICEANDDISCOUNTOVERRIDERowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RPT_UEPRICEANDDISCOUNTOVERRIDERowDeleting As RPT_UEPRICEANDDISCOUNTOVERRIDERowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RPT_UEPRICEANDDISCOUNTOVERRIDERowDeleted As RPT_UEPRICEANDDISCOUNTOVERRIDERowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddRPT_UEPRICEANDDISCOUNTOVERRIDERow(ByVal row As RPT_UEPRICEANDDISCOUNTOVERRIDERow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddRPT_UEPRICEANDDISCOUNTOVERRIDERow(ByVal SR_NAME As String, ByVal C2_CT_NAME_C2_CT_CODE As String, ByVal TH_TRANSACTION_DATE As Date, ByVal TD_PRODUCTCODE As String, ByVal TD_DESCRIPTION As String, ByVal TD_QTY As String, ByVal TD_COST_PRICE As String, ByVal TD_ORIGINAL_RETAIL_PRICE As String, ByVal TD_RETAIL_PRICE As String, ByVal TD_ORIGINAL_DISCOUNT_AMOUNT As String, ByVal TD_DISCOUNT_AMOUNT As String, ByVal TD_MARKUP_CHANGE As String, ByVal TD_VALUE_CHANGE As String) As RPT_UEPRICEANDDISCOUNTOVERRIDERow
            Dim rowRPT_UEPRICEANDDISCOUNTOVERRIDERow As RPT_UEPRICEANDDISCOUNTOVERRIDERow = CType(Me.NewRow,RPT_UEPRICEANDDISCOUNTOVERRIDERow)
            Dim columnValuesArray() As Object = New Object() {SR_NAME, C2_CT_NAME_C2_CT_CODE, TH_TRANSACTION_DATE, TD_PRODUCTCODE, TD_DESCRIPTION, TD_QTY, TD_COST_PRICE, TD_ORIGINAL_RETAIL_PRICE, TD_RETAIL_PRICE, TD_ORIGINAL_DISCOUNT_AMOUNT, TD_DISCOUNT_AMOUNT, TD_MARKUP_CHANGE, TD_VALUE_CHANGE}
            rowRPT_UEPRICEANDDISCOUNTOVERRIDERow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRPT_UEPRICEANDDISCOUNTOVERRIDERow)
            Return rowRPT_UEPRICEANDDISCOUNTOVERRIDERow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RPT_UEPRICEANDDISCOUNTOVERRIDEDataTable = CType(MyBase.Clone,RPT_UEPRICEANDDISCOUNTOVERRIDEDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RPT_UEPRICEANDDISCOUNTOVERRIDEDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnSR_NAME = MyBase.Columns("SR_NAME")
            Me.columnC2_CT_NAME_C2_CT_CODE = MyBase.Columns("C2_CT_NAME_C2_CT_CODE")
            Me.columnTH_TRANSACTION_DATE = MyBase.Columns("TH_TRANSACTION_DATE")
            Me.columnTD_PRODUCTCODE = MyBase.Columns("TD_PRODUCTCODE")
            Me.columnTD_DESCRIPTION = MyBase.Columns("TD_DESCRIPTION")
            Me.columnTD_QTY = MyBase.Columns("TD_QTY")
            Me.columnTD_COST_PRICE = MyBase.Columns("TD_COST_PRICE")
            Me.columnTD_ORIGINAL_RETAIL_PRICE = MyBase.Columns("TD_ORIGINAL_RETAIL_PRICE")
            Me.columnTD_RETAIL_PRICE = MyBase.Columns("TD_RETAIL_PRICE")
            Me.columnTD_ORIGINAL_DISCOUNT_AMOUNT = MyBase.Columns("TD_ORIGINAL_DISCOUNT_AMOUNT")
            Me.columnTD_DISCOUNT_AMOUNT = MyBase.Columns("TD_DISCOUNT_AMOUNT")
            Me.columnTD_MARKUP_CHANGE = MyBase.Columns("TD_MARKUP_CHANGE")
            Me.columnTD_VALUE_CHANGE = MyBase.Columns("TD_VALUE_CHANGE")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnSR_NAME = New Global.System.Data.DataColumn("SR_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSR_NAME)
            Me.columnC2_CT_NAME_C2_CT_CODE = New Global.System.Data.DataColumn("C2_CT_NAME_C2_CT_CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC2_CT_NAME_C2_CT_CODE)
            Me.columnTH_TRANSACTION_DATE = New Global.System.Data.DataColumn("TH_TRANSACTION_DATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTH_TRANSACTION_DATE)
            Me.columnTD_PRODUCTCODE = New Global.System.Data.DataColumn("TD_PRODUCTCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTD_PRODUCTCODE)
            Me.columnTD_DESCRIPTION = New Global.System.Data.DataColumn("TD_DESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTD_DESCRIPTION)
            Me.columnTD_QTY = New Global.System.Data.DataColumn("TD_QTY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTD_QTY)
            Me.columnTD_COST_PRICE = New Global.System.Data.DataColumn("TD_COST_PRICE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTD_COST_PRICE)
            Me.columnTD_ORIGINAL_RETAIL_PRICE = New Global.System.Data.DataColumn("TD_ORIGINAL_RETAIL_PRICE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTD_ORIGINAL_RETAIL_PRICE)
            Me.columnTD_RETAIL_PRICE = New Global.System.Data.DataColumn("TD_RETAIL_PRICE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTD_RETAIL_PRICE)
            Me.columnTD_ORIGINAL_DISCOUNT_AMOUNT = New Global.System.Data.DataColumn("TD_ORIGINAL_DISCOUNT_AMOUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTD_ORIGINAL_DISCOUNT_AMOUNT)
            Me.columnTD_DISCOUNT_AMOUNT = New Global.System.Data.DataColumn("TD_DISCOUNT_AMOUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTD_DISCOUNT_AMOUNT)
            Me.columnTD_MARKUP_CHANGE = New Global.System.Data.DataColumn("TD_MARKUP_CHANGE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTD_MARKUP_CHANGE)
            Me.columnTD_VALUE_CHANGE = New Global.System.Data.DataColumn("TD_VALUE_CHANGE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTD_VALUE_CHANGE)
            Me.columnSR_NAME.MaxLength = 50
            Me.columnC2_CT_NAME_C2_CT_CODE.MaxLength = 50
            Me.columnTD_PRODUCTCODE.MaxLength = 30
            Me.columnTD_DESCRIPTION.MaxLength = 50
            Me.columnTD_QTY.MaxLength = 10
            Me.columnTD_COST_PRICE.MaxLength = 30
            Me.columnTD_ORIGINAL_RETAIL_PRICE.MaxLength = 30
            Me.columnTD_RETAIL_PRICE.MaxLength = 30
            Me.columnTD_ORIGINAL_DISCOUNT_AMOUNT.MaxLength = 30
            Me.columnTD_DISCOUNT_AMOUNT.MaxLength = 30
            Me.columnTD_MARKUP_CHANGE.MaxLength = 30
            Me.columnTD_VALUE_CHANGE.MaxLength = 30
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewRPT_UEPRICEANDDISCOUNTOVERRIDERow() As RPT_UEPRICEANDDISCOUNTOVERRIDERow
            Return CType(Me.NewRow,RPT_UEPRICEANDDISCOUNTOVERRIDERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RPT_UEPRICEANDDISCOUNTOVERRIDERow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RPT_UEPRICEANDDISCOUNTOVERRIDERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.RPT_UEPRICEANDDISCOUNTOVERRIDERowChangedEvent) Is Nothing) Then
                RaiseEvent RPT_UEPRICEANDDISCOUNTOVERRIDERowChanged(Me, New RPT_UEPRICEANDDISCOUNTOVERRIDERowChangeEvent(CType(e.Row,RPT_UEPRICEANDDISCOUNTOVERRIDERow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.RPT_UEPRICEANDDISCOUNTOVERRIDERowChangingEvent) Is Nothing) Then
                RaiseEvent RPT_UEPRICEANDDISCOUNTOVERRIDERowChanging(Me, New RPT_UEPRICEANDDISCOUNTOVERRIDERowChangeEvent(CType(e.Row,RPT_UEPRICEANDDISCOUNTOVERRIDERow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.RPT_UEPRICEANDDISCOUNTOVERRIDERowDeletedEvent) Is Nothing) Then
                RaiseEvent RPT_UEPRICEANDDISCOUNTOVERRIDERowDeleted(Me, New RPT_UEPRICEANDDISCOUNTOVERRIDERowChangeEvent(CType(e.Row,RPT_UEPRICEANDDISCOUNTOVERRIDERow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
