Option Strict Off
Option Explicit On

Namespace DSSyteRoTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class RPT_SALESBYSUPPLIERTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.FirebirdSql.Data.FirebirdClient.FbDataAdapter
        
        Private _connection As Global.FirebirdSql.Data.FirebirdClient.FbConnection
        
        Private _transaction As Global.FirebirdSql.Data.FirebirdClient.FbTransaction
        
        Private _commandCollection() As Global.FirebirdSql.Data.FirebirdClient.FbCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.FirebirdSql.Data.FirebirdClient.FbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Connection() As Global.FirebirdSql.Data.FirebirdClient.FbConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.FirebirdSql.Data.FirebirdClient.FbCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Transaction() As Global.FirebirdSql.Data.FirebirdClient.FbTransaction
            Get
                Return Me._transaction
            End Get
            Set
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.FirebirdSql.Data.FirebirdClient.FbCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.FirebirdSql.Data.FirebirdClient.FbDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "RPT_SALESBYSUPPLIER"
            tableMapping.ColumnMappings.Add("PM_PRODUCTCODE", "PM_PRODUCTCODE")
            tableMapping.ColumnMappings.Add("CT_NAME", "CT_NAME")
            tableMapping.ColumnMappings.Add("CT_TYPE", "CT_TYPE")
            tableMapping.ColumnMappings.Add("PM_USERFIELD1", "PM_USERFIELD1")
            tableMapping.ColumnMappings.Add("PM_CATEGORY_ID4", "PM_CATEGORY_ID4")
            tableMapping.ColumnMappings.Add("PB_NAME", "PB_NAME")
            tableMapping.ColumnMappings.Add("PM_CAPTUREDATE", "PM_CAPTUREDATE")
            tableMapping.ColumnMappings.Add("PM_DESCRIPTION", "PM_DESCRIPTION")
            tableMapping.ColumnMappings.Add("PM_USERFIELD2", "PM_USERFIELD2")
            tableMapping.ColumnMappings.Add("PM_CURRENTCOSTPRICE", "PM_CURRENTCOSTPRICE")
            tableMapping.ColumnMappings.Add("PM_STDSELLINGPRICE", "PM_STDSELLINGPRICE")
            tableMapping.ColumnMappings.Add("UF_NAME", "UF_NAME")
            tableMapping.ColumnMappings.Add("PL_QTYONHAND", "PL_QTYONHAND")
            tableMapping.ColumnMappings.Add("PL_SALES_QTY_YTD", "PL_SALES_QTY_YTD")
            tableMapping.ColumnMappings.Add("PL_SALES_VALUE_YTD", "PL_SALES_VALUE_YTD")
            tableMapping.ColumnMappings.Add("PL_QTYONHAND_WHS", "PL_QTYONHAND_WHS")
            tableMapping.ColumnMappings.Add("CLEARANCE_YTD", "CLEARANCE_YTD")
            tableMapping.ColumnMappings.Add("PL_COST_VALUE_YTD", "PL_COST_VALUE_YTD")
            tableMapping.ColumnMappings.Add("TD_LINE_QTY", "TD_LINE_QTY")
            tableMapping.ColumnMappings.Add("SALES_MG_YTD", "SALES_MG_YTD")
            tableMapping.ColumnMappings.Add("PL_SALES_QTY_ALL", "PL_SALES_QTY_ALL")
            tableMapping.ColumnMappings.Add("PL_QTYINTRANSIT", "PL_QTYINTRANSIT")
            tableMapping.ColumnMappings.Add("PL_QTYONHAND_GLO", "PL_QTYONHAND_GLO")
            tableMapping.ColumnMappings.Add("PL_FIRSTSELLDATE", "PL_FIRSTSELLDATE")
            tableMapping.ColumnMappings.Add("PL_LASTSELLDATE", "PL_LASTSELLDATE")
            tableMapping.ColumnMappings.Add("PL_QTYONHAND_IND", "PL_QTYONHAND_IND")
            tableMapping.ColumnMappings.Add("PL_SELLDATE", "PL_SELLDATE")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.InsertCommand = New Global.FirebirdSql.Data.FirebirdClient.FbCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO ""RPT_SALESBYSUPPLIER"" (""PM_PRODUCTCODE"", ""CT_NAME"", ""CT_TYPE"", ""PM"& _ 
                "_USERFIELD1"", ""PM_CATEGORY_ID4"", ""PB_NAME"", ""PM_CAPTUREDATE"", ""PM_DESCRIPTION"", ""PM_U"& _ 
                "SERFIELD2"", ""PM_CURRENTCOSTPRICE"", ""PM_STDSELLINGPRICE"", ""UF_NAME"", ""PL_QTYONHAND"", ""PL_S"& _ 
                "ALES_QTY_YTD"", ""PL_SALES_VALUE_YTD"", ""PL_QTYONHAND_WHS"", ""CLEARANCE_YTD"", ""PL_COST_VALUE"& _ 
                "_YTD"", ""TD_LINE_QTY"", ""SALES_MG_YTD"", ""PL_SALES_QTY_ALL"", ""PL_QTYINTRANSIT"", ""PL_QTYONHAN"& _ 
                "D_GLO"", ""PL_FIRSTSELLDATE"", ""PL_LASTSELLDATE"", ""PL_QTYONHAND_IND"", ""PL_SELLDATE"") VALUES (@P"& _ 
                "M_PRODUCTCODE, @CT_NAME, @CT_TYPE, @PM_USERFIELD1, @PM_CATEGORY_ID4, @PB_NAME, @PM_CAPTUREDATE"& _ 
                ", @PM_DESCRIPTION, @PM_USERFIELD2, @PM_CURRENTCOSTPRICE, @PM_STDSELLINGPRICE, @UF_NAME, @PL_QT"& _ 
                "YONHAND, @PL_SALES_QTY_YTD, @PL_SALES_VALUE_YTD, @PL_QTYONHAND_WHS, @CLEARANCE_YTD, @PL_COST_V"& _ 
                "ALUE_YTD, @TD_LINE_QTY, @SALES_MG_YTD, @PL_SALES_QTY_ALL, @PL_QTYINTRANSIT, @PL_QTYONHAND_GLO,"& _ 
                " @PL_FIRSTSELLDATE, @PL_LASTSELLDATE, @PL_QTYONHAND_IND, @PL_SELLDATE)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.FirebirdSql.Data.FirebirdClient.FbParameter = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PM_PRODUCTCODE"
            param.Size = 25
            param.IsNullable = true
            param.SourceColumn = "PM_PRODUCTCODE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@CT_NAME"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "CT_NAME"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@CT_TYPE"
            param.Size = 1
            param.IsNullable = true
            param.SourceColumn = "CT_TYPE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PM_USERFIELD1"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PM_USERFIELD1"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PM_CATEGORY_ID4"
            param.Size = 4
            param.IsNullable = true
            param.SourceColumn = "PM_CATEGORY_ID4"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PB_NAME"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PB_NAME"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PM_CAPTUREDATE"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "PM_CAPTUREDATE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PM_DESCRIPTION"
            param.Size = 50
            param.IsNullable = true
            param.SourceColumn = "PM_DESCRIPTION"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PM_USERFIELD2"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "PM_USERFIELD2"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PM_CURRENTCOSTPRICE"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "PM_CURRENTCOSTPRICE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PM_STDSELLINGPRICE"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "PM_STDSELLINGPRICE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@UF_NAME"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "UF_NAME"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_QTYONHAND"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "PL_QTYONHAND"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_SALES_QTY_YTD"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "PL_SALES_QTY_YTD"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_SALES_VALUE_YTD"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "PL_SALES_VALUE_YTD"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_QTYONHAND_WHS"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "PL_QTYONHAND_WHS"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@CLEARANCE_YTD"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "CLEARANCE_YTD"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_COST_VALUE_YTD"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "PL_COST_VALUE_YTD"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_QTY"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_QTY"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@SALES_MG_YTD"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "SALES_MG_YTD"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_SALES_QTY_ALL"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "PL_SALES_QTY_ALL"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_QTYINTRANSIT"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "PL_QTYINTRANSIT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_QTYONHAND_GLO"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "PL_QTYONHAND_GLO"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_FIRSTSELLDATE"
            param.DbType = Global.System.Data.DbType.[Date]
            param.Size = 4
            param.IsNullable = true
            param.SourceColumn = "PL_FIRSTSELLDATE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_LASTSELLDATE"
            param.DbType = Global.System.Data.DbType.[Date]
            param.Size = 4
            param.IsNullable = true
            param.SourceColumn = "PL_LASTSELLDATE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_QTYONHAND_IND"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "PL_QTYONHAND_IND"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_SELLDATE"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "PL_SELLDATE"
            Me._adapter.InsertCommand.Parameters.Add(param)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.FirebirdSql.Data.FirebirdClient.FbConnection()
            Me._connection.ConnectionString = Global.SyteRo.My.MySettings.Default.CSSyteRo
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.FirebirdSql.Data.FirebirdClient.FbCommand(0) {}
            Me._commandCollection(0) = New Global.FirebirdSql.Data.FirebirdClient.FbCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT ""PM_PRODUCTCODE"", ""CT_NAME"", ""CT_TYPE"", ""PM_USERFIELD1"", ""PM_CATEGORY_ID4"", """& _ 
                "PB_NAME"", ""PM_CAPTUREDATE"", ""PM_DESCRIPTION"", ""PM_USERFIELD2"", ""PM_CURRENTCOSTPRICE"", ""PM"& _ 
                "_STDSELLINGPRICE"", ""UF_NAME"", ""PL_QTYONHAND"", ""PL_SALES_QTY_YTD"", ""PL_SALES_VALUE_YTD"", ""PL"& _ 
                "_QTYONHAND_WHS"", ""CLEARANCE_YTD"", ""PL_COST_VALUE_YTD"", ""TD_LINE_QTY"", ""SALES_MG_YTD"", ""PL_S"& _ 
                "ALES_QTY_ALL"", ""PL_QTYINTRANSIT"", ""PL_QTYONHAND_GLO"", ""PL_FIRSTSELLDATE"", ""PL_LASTSELLDATE"","& _ 
                " ""PL_QTYONHAND_IND"", ""PL_SELLDATE"" FROM ""RPT_SALESBYSUPPLIER"""
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DSSyteRo.RPT_SALESBYSUPPLIERDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As DSSyteRo.RPT_SALESBYSUPPLIERDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As DSSyteRo.RPT_SALESBYSUPPLIERDataTable = New DSSyteRo.RPT_SALESBYSUPPLIERDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As DSSyteRo.RPT_SALESBYSUPPLIERDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As DSSyteRo) As Integer
            Return Me.Adapter.Update(dataSet, "RPT_SALESBYSUPPLIER")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal PM_PRODUCTCODE As String, ByVal CT_NAME As String, ByVal CT_TYPE As String, ByVal PM_USERFIELD1 As String, ByVal PM_CATEGORY_ID4 As String, ByVal PB_NAME As String, ByVal PM_CAPTUREDATE As Global.System.Nullable(Of Double), ByVal PM_DESCRIPTION As String, ByVal PM_USERFIELD2 As Global.System.Nullable(Of Double), ByVal PM_CURRENTCOSTPRICE As Global.System.Nullable(Of Double), ByVal PM_STDSELLINGPRICE As Global.System.Nullable(Of Double), ByVal UF_NAME As String, ByVal PL_QTYONHAND As Global.System.Nullable(Of Double), ByVal PL_SALES_QTY_YTD As Global.System.Nullable(Of Double), ByVal PL_SALES_VALUE_YTD As Global.System.Nullable(Of Double), ByVal PL_QTYONHAND_WHS As Global.System.Nullable(Of Double), ByVal CLEARANCE_YTD As Global.System.Nullable(Of Double), ByVal PL_COST_VALUE_YTD As Global.System.Nullable(Of Double), ByVal TD_LINE_QTY As Global.System.Nullable(Of Double), ByVal SALES_MG_YTD As Global.System.Nullable(Of Double), ByVal PL_SALES_QTY_ALL As Global.System.Nullable(Of Double), ByVal PL_QTYINTRANSIT As Global.System.Nullable(Of Double), ByVal PL_QTYONHAND_GLO As Global.System.Nullable(Of Double), ByVal PL_FIRSTSELLDATE As Global.System.Nullable(Of Date), ByVal PL_LASTSELLDATE As Global.System.Nullable(Of Date), ByVal PL_QTYONHAND_IND As Global.System.Nullable(Of Double), ByVal PL_SELLDATE As Global.System.Nullable(Of Double)) As Integer
            If (PM_PRODUCTCODE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("PM_PRODUCTCODE")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(PM_PRODUCTCODE,String)
            End If
            If (CT_NAME Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(CT_NAME,String)
            End If
            If (CT_TYPE Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CT_TYPE")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(CT_TYPE,String)
            End If
            If (PM_USERFIELD1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(PM_USERFIELD1,String)
            End If
            If (PM_CATEGORY_ID4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(PM_CATEGORY_ID4,String)
            End If
            If (PB_NAME Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(PB_NAME,String)
            End If
            If (PM_CAPTUREDATE.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(PM_CAPTUREDATE.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (PM_DESCRIPTION Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(PM_DESCRIPTION,String)
            End If
            If (PM_USERFIELD2.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(PM_USERFIELD2.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (PM_CURRENTCOSTPRICE.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(PM_CURRENTCOSTPRICE.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (PM_STDSELLINGPRICE.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(PM_STDSELLINGPRICE.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (UF_NAME Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(UF_NAME,String)
            End If
            If (PL_QTYONHAND.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(PL_QTYONHAND.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (PL_SALES_QTY_YTD.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(PL_SALES_QTY_YTD.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (PL_SALES_VALUE_YTD.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(PL_SALES_VALUE_YTD.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (PL_QTYONHAND_WHS.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(PL_QTYONHAND_WHS.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (CLEARANCE_YTD.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(CLEARANCE_YTD.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (PL_COST_VALUE_YTD.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(PL_COST_VALUE_YTD.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (TD_LINE_QTY.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(TD_LINE_QTY.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (SALES_MG_YTD.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(SALES_MG_YTD.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (PL_SALES_QTY_ALL.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(PL_SALES_QTY_ALL.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (PL_QTYINTRANSIT.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(PL_QTYINTRANSIT.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (PL_QTYONHAND_GLO.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(PL_QTYONHAND_GLO.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (PL_FIRSTSELLDATE.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(PL_FIRSTSELLDATE.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (PL_LASTSELLDATE.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(PL_LASTSELLDATE.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (PL_QTYONHAND_IND.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(PL_QTYONHAND_IND.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (PL_SELLDATE.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(PL_SELLDATE.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
