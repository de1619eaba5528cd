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
    Public Class RPT_SALESBYITEMTableAdapter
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
            tableMapping.DataSetTable = "RPT_SALESBYITEM"
            tableMapping.ColumnMappings.Add("TT_NAME", "TT_NAME")
            tableMapping.ColumnMappings.Add("TH_TYPE", "TH_TYPE")
            tableMapping.ColumnMappings.Add("TH_TRANSACTION_DATE", "TH_TRANSACTION_DATE")
            tableMapping.ColumnMappings.Add("TH_TRANSACTION_MONTH", "TH_TRANSACTION_MONTH")
            tableMapping.ColumnMappings.Add("RG_NAME", "RG_NAME")
            tableMapping.ColumnMappings.Add("ST_NAME_ST_ID", "ST_NAME_ST_ID")
            tableMapping.ColumnMappings.Add("ST_ID", "ST_ID")
            tableMapping.ColumnMappings.Add("ST_NAME", "ST_NAME")
            tableMapping.ColumnMappings.Add("DC_NAME_DC_ID", "DC_NAME_DC_ID")
            tableMapping.ColumnMappings.Add("DC_ID", "DC_ID")
            tableMapping.ColumnMappings.Add("DC_NAME", "DC_NAME")
            tableMapping.ColumnMappings.Add("WK_NAME_WK_STORE_ID_WK_ID", "WK_NAME_WK_STORE_ID_WK_ID")
            tableMapping.ColumnMappings.Add("WK_NAME", "WK_NAME")
            tableMapping.ColumnMappings.Add("US_NAME_US_STORE_ID_US_ID", "US_NAME_US_STORE_ID_US_ID")
            tableMapping.ColumnMappings.Add("US_NAME", "US_NAME")
            tableMapping.ColumnMappings.Add("SR_NAME_SR_STORE_ID_SR_ID", "SR_NAME_SR_STORE_ID_SR_ID")
            tableMapping.ColumnMappings.Add("SR_NAME", "SR_NAME")
            tableMapping.ColumnMappings.Add("LC_NAME_LC_ID", "LC_NAME_LC_ID")
            tableMapping.ColumnMappings.Add("LC_NAME", "LC_NAME")
            tableMapping.ColumnMappings.Add("PM_ITEMTYPE", "PM_ITEMTYPE")
            tableMapping.ColumnMappings.Add("PK_QTY", "PK_QTY")
            tableMapping.ColumnMappings.Add("C1_CT_NAME_C1_CT_CODE", "C1_CT_NAME_C1_CT_CODE")
            tableMapping.ColumnMappings.Add("C2_CT_NAME_C2_CT_CODE", "C2_CT_NAME_C2_CT_CODE")
            tableMapping.ColumnMappings.Add("C3_CT_NAME_C3_CT_CODE", "C3_CT_NAME_C3_CT_CODE")
            tableMapping.ColumnMappings.Add("C4_CT_NAME_C4_CT_CODE", "C4_CT_NAME_C4_CT_CODE")
            tableMapping.ColumnMappings.Add("C1_CAT_CODE", "C1_CAT_CODE")
            tableMapping.ColumnMappings.Add("C2_CAT_CODE", "C2_CAT_CODE")
            tableMapping.ColumnMappings.Add("C3_CAT_CODE", "C3_CAT_CODE")
            tableMapping.ColumnMappings.Add("C4_CAT_CODE", "C4_CAT_CODE")
            tableMapping.ColumnMappings.Add("TD_PRODUCTCODE", "TD_PRODUCTCODE")
            tableMapping.ColumnMappings.Add("TD_DESCRIPTION", "TD_DESCRIPTION")
            tableMapping.ColumnMappings.Add("TD_PRODUCTCODE_TD_DESCRIPTION", "TD_PRODUCTCODE_TD_DESCRIPTION")
            tableMapping.ColumnMappings.Add("TD_LINE_QTY", "TD_LINE_QTY")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE", "TD_LINE_VALUE")
            tableMapping.ColumnMappings.Add("TD_DISCOUNT_AMOUNT", "TD_DISCOUNT_AMOUNT")
            tableMapping.ColumnMappings.Add("TD_LINE_TAX", "TD_LINE_TAX")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE", "TD_LINE_VALUE_EXCLUSIVE")
            tableMapping.ColumnMappings.Add("TD_COST_VALUE", "TD_COST_VALUE")
            tableMapping.ColumnMappings.Add("TR_COST", "TR_COST")
            tableMapping.ColumnMappings.Add("TR_COST_VALUE", "TR_COST_VALUE")
            tableMapping.ColumnMappings.Add("TD_LOCATION_ID", "TD_LOCATION_ID")
            tableMapping.ColumnMappings.Add("TD_SUB_TYPE1", "TD_SUB_TYPE1")
            tableMapping.ColumnMappings.Add("TD_SUB_TYPE2", "TD_SUB_TYPE2")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT", "TD_GROSS_PROFIT")
            tableMapping.ColumnMappings.Add("PB_NAME", "PB_NAME")
            tableMapping.ColumnMappings.Add("PB_NAME_PB_ID", "PB_NAME_PB_ID")
            tableMapping.ColumnMappings.Add("U1_UF_ID", "U1_UF_ID")
            tableMapping.ColumnMappings.Add("U1_UF_NAME", "U1_UF_NAME")
            tableMapping.ColumnMappings.Add("U2_UF_ID", "U2_UF_ID")
            tableMapping.ColumnMappings.Add("U2_UF_NAME", "U2_UF_NAME")
            tableMapping.ColumnMappings.Add("PS_ID", "PS_ID")
            tableMapping.ColumnMappings.Add("PS_NAME", "PS_NAME")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.InsertCommand = New Global.FirebirdSql.Data.FirebirdClient.FbCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO ""RPT_SALESBYITEM"" (""TT_NAME"", ""TH_TYPE"", ""TH_TRANSACTION_DATE"", ""TH_T"& _ 
                "RANSACTION_MONTH"", ""RG_NAME"", ""ST_NAME_ST_ID"", ""ST_ID"", ""ST_NAME"", ""DC_NAME_DC_"& _ 
                "ID"", ""DC_ID"", ""DC_NAME"", ""WK_NAME_WK_STORE_ID_WK_ID"", ""WK_NAME"", ""US_NAME_US_S"& _ 
                "TORE_ID_US_ID"", ""US_NAME"", ""SR_NAME_SR_STORE_ID_SR_ID"", ""SR_NAME"", ""LC_NAME_LC_ID"", "& _ 
                """LC_NAME"", ""PM_ITEMTYPE"", ""PK_QTY"", ""C1_CT_NAME_C1_CT_CODE"", ""C2_CT_NAME_C2_CT_CODE"""& _ 
                ", ""C3_CT_NAME_C3_CT_CODE"", ""C4_CT_NAME_C4_CT_CODE"", ""C1_CAT_CODE"", ""C2_CAT_CODE"", ""C3"& _ 
                "_CAT_CODE"", ""C4_CAT_CODE"", ""TD_PRODUCTCODE"", ""TD_DESCRIPTION"", ""TD_PRODUCTCODE_TD_DES"& _ 
                "CRIPTION"", ""TD_LINE_QTY"", ""TD_LINE_VALUE"", ""TD_DISCOUNT_AMOUNT"", ""TD_LINE_TAX"", ""TD_L"& _ 
                "INE_VALUE_EXCLUSIVE"", ""TD_COST_VALUE"", ""TR_COST"", ""TR_COST_VALUE"", ""TD_LOCATION_ID"", ""T"& _ 
                "D_SUB_TYPE1"", ""TD_SUB_TYPE2"", ""TD_GROSS_PROFIT"", ""PB_NAME"", ""PB_NAME_PB_ID"", ""U1_UF_ID"", "& _ 
                """U1_UF_NAME"", ""U2_UF_ID"", ""U2_UF_NAME"", ""PS_ID"", ""PS_NAME"") VALUES (@TT_NAME, @TH_TYPE, @"& _ 
                "TH_TRANSACTION_DATE, @TH_TRANSACTION_MONTH, @RG_NAME, @ST_NAME_ST_ID, @ST_ID, @ST_N"& _ 
                "AME, @DC_NAME_DC_ID, @DC_ID, @DC_NAME, @WK_NAME_WK_STORE_ID_WK_ID, @WK_NAME, @US_NAM"& _ 
                "E_US_STORE_ID_US_ID, @US_NAME, @SR_NAME_SR_STORE_ID_SR_ID, @SR_NAME, @LC_NAME_LC_ID"& _ 
                ", @LC_NAME, @PM_ITEMTYPE, @PK_QTY, @C1_CT_NAME_C1_CT_CODE, @C2_CT_NAME_C2_CT_CODE, @"& _ 
                "C3_CT_NAME_C3_CT_CODE, @C4_CT_NAME_C4_CT_CODE, @C1_CAT_CODE, @C2_CAT_CODE, @C3_CAT_C"& _ 
                "ODE, @C4_CAT_CODE, @TD_PRODUCTCODE, @TD_DESCRIPTION, @TD_PRODUCTCODE_TD_DESCRIPTION,"& _ 
                " @TD_LINE_QTY, @TD_LINE_VALUE, @TD_DISCOUNT_AMOUNT, @TD_LINE_TAX, @TD_LINE_VALUE_EXC"& _ 
                "LUSIVE, @TD_COST_VALUE, @TR_COST, @TR_COST_VALUE, @TD_LOCATION_ID, @TD_SUB_TYPE1, @"& _ 
                "TD_SUB_TYPE2, @TD_GROSS_PROFIT, @PB_NAME, @PB_NAME_PB_ID, @U1_UF_ID, @U1_UF_NAME, @"& _ 
                "U2_UF_ID, @U2_UF_NAME, @PS_ID, @PS_NAME)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.FirebirdSql.Data.FirebirdClient.FbParameter = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TT_NAME"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TT_NAME"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TH_TYPE"
            param.DbType = Global.System.Data.DbType.Int16
            param.Size = 2
            param.IsNullable = true
            param.SourceColumn = "TH_TYPE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TH_TRANSACTION_DATE"
            param.DbType = Global.System.Data.DbType.Date
            param.Size = 4
            param.IsNullable = true
            param.SourceColumn = "TH_TRANSACTION_DATE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TH_TRANSACTION_MONTH"
            param.DbType = Global.System.Data.DbType.Date
            param.Size = 4
            param.IsNullable = true
            param.SourceColumn = "TH_TRANSACTION_MONTH"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@RG_NAME"
            param.Size = 50
            param.IsNullable = true
            param.SourceColumn = "RG_NAME"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@ST_NAME_ST_ID"
            param.Size = 50
            param.IsNullable = true
            param.SourceColumn = "ST_NAME_ST_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@ST_ID"
            param.DbType = Global.System.Data.DbType.Int16
            param.Size = 2
            param.IsNullable = true
            param.SourceColumn = "ST_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@ST_NAME"
            param.Size = 50
            param.IsNullable = true
            param.SourceColumn = "ST_NAME"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@DC_NAME_DC_ID"
            param.Size = 50
            param.IsNullable = true
            param.SourceColumn = "DC_NAME_DC_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@DC_ID"
            param.DbType = Global.System.Data.DbType.Int32
            param.Size = 4
            param.IsNullable = true
            param.SourceColumn = "DC_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@DC_NAME"
            param.Size = 50
            param.IsNullable = true
            param.SourceColumn = "DC_NAME"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@WK_NAME_WK_STORE_ID_WK_ID"
            param.Size = 50
            param.IsNullable = true
            param.SourceColumn = "WK_NAME_WK_STORE_ID_WK_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@WK_NAME"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "WK_NAME"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@US_NAME_US_STORE_ID_US_ID"
            param.Size = 50
            param.IsNullable = true
            param.SourceColumn = "US_NAME_US_STORE_ID_US_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@US_NAME"
            param.Size = 50
            param.IsNullable = true
            param.SourceColumn = "US_NAME"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@SR_NAME_SR_STORE_ID_SR_ID"
            param.Size = 50
            param.IsNullable = true
            param.SourceColumn = "SR_NAME_SR_STORE_ID_SR_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@SR_NAME"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "SR_NAME"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@LC_NAME_LC_ID"
            param.Size = 50
            param.IsNullable = true
            param.SourceColumn = "LC_NAME_LC_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@LC_NAME"
            param.Size = 50
            param.IsNullable = true
            param.SourceColumn = "LC_NAME"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PM_ITEMTYPE"
            param.DbType = Global.System.Data.DbType.Int16
            param.Size = 2
            param.IsNullable = true
            param.SourceColumn = "PM_ITEMTYPE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PK_QTY"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "PK_QTY"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@C1_CT_NAME_C1_CT_CODE"
            param.Size = 34
            param.IsNullable = true
            param.SourceColumn = "C1_CT_NAME_C1_CT_CODE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@C2_CT_NAME_C2_CT_CODE"
            param.Size = 34
            param.IsNullable = true
            param.SourceColumn = "C2_CT_NAME_C2_CT_CODE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@C3_CT_NAME_C3_CT_CODE"
            param.Size = 34
            param.IsNullable = true
            param.SourceColumn = "C3_CT_NAME_C3_CT_CODE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@C4_CT_NAME_C4_CT_CODE"
            param.Size = 34
            param.IsNullable = true
            param.SourceColumn = "C4_CT_NAME_C4_CT_CODE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@C1_CAT_CODE"
            param.Size = 4
            param.IsNullable = true
            param.SourceColumn = "C1_CAT_CODE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@C2_CAT_CODE"
            param.Size = 4
            param.IsNullable = true
            param.SourceColumn = "C2_CAT_CODE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@C3_CAT_CODE"
            param.Size = 4
            param.IsNullable = true
            param.SourceColumn = "C3_CAT_CODE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@C4_CAT_CODE"
            param.Size = 4
            param.IsNullable = true
            param.SourceColumn = "C4_CAT_CODE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_PRODUCTCODE"
            param.Size = 25
            param.IsNullable = true
            param.SourceColumn = "TD_PRODUCTCODE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_DESCRIPTION"
            param.Size = 50
            param.IsNullable = true
            param.SourceColumn = "TD_DESCRIPTION"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_PRODUCTCODE_TD_DESCRIPTION"
            param.Size = 75
            param.IsNullable = true
            param.SourceColumn = "TD_PRODUCTCODE_TD_DESCRIPTION"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_QTY"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_QTY"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_DISCOUNT_AMOUNT"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "TD_DISCOUNT_AMOUNT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_TAX"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_TAX"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_COST_VALUE"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "TD_COST_VALUE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TR_COST"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "TR_COST"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TR_COST_VALUE"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "TR_COST_VALUE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LOCATION_ID"
            param.DbType = Global.System.Data.DbType.Int16
            param.Size = 2
            param.IsNullable = true
            param.SourceColumn = "TD_LOCATION_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_SUB_TYPE1"
            param.Size = 4
            param.IsNullable = true
            param.SourceColumn = "TD_SUB_TYPE1"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_SUB_TYPE2"
            param.Size = 4
            param.IsNullable = true
            param.SourceColumn = "TD_SUB_TYPE2"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFIT"
            param.DbType = Global.System.Data.DbType.Double
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PB_NAME"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PB_NAME"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PB_NAME_PB_ID"
            param.Size = 50
            param.IsNullable = true
            param.SourceColumn = "PB_NAME_PB_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@U1_UF_ID"
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "U1_UF_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@U1_UF_NAME"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "U1_UF_NAME"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@U2_UF_ID"
            param.Size = 8
            param.IsNullable = true
            param.SourceColumn = "U2_UF_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@U2_UF_NAME"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "U2_UF_NAME"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PS_ID"
            param.DbType = Global.System.Data.DbType.Int16
            param.Size = 2
            param.IsNullable = true
            param.SourceColumn = "PS_ID"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PS_NAME"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PS_NAME"
            Me._adapter.InsertCommand.Parameters.Add(param)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.FirebirdSql.Data.FirebirdClient.FbConnection()
            Me._connection.ConnectionString = My.MySettings.Default.CSSyteRo
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.FirebirdSql.Data.FirebirdClient.FbCommand(0) {}
            Me._commandCollection(0) = New Global.FirebirdSql.Data.FirebirdClient.FbCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT ""TT_NAME"", ""TH_TYPE"", ""TH_TRANSACTION_DATE"", ""TH_TRANSACTION_MONTH"", ""RG_NA"& _ 
                "ME"", ""ST_NAME_ST_ID"", ""ST_ID"", ""ST_NAME"", ""DC_NAME_DC_ID"", ""DC_ID"", ""DC_NAME"", ""WK_NA"& _ 
                "ME_WK_STORE_ID_WK_ID"", ""WK_NAME"", ""US_NAME_US_STORE_ID_US_ID"", ""US_NAME"", ""SR_NAME_S"& _ 
                "R_STORE_ID_SR_ID"", ""SR_NAME"", ""LC_NAME_LC_ID"", ""LC_NAME"", ""PM_ITEMTYPE"", ""PK_QTY"", ""C1_"& _ 
                "CT_NAME_C1_CT_CODE"", ""C2_CT_NAME_C2_CT_CODE"", ""C3_CT_NAME_C3_CT_CODE"", ""C4_CT_NAME"& _ 
                "_C4_CT_CODE"", ""C1_CAT_CODE"", ""C2_CAT_CODE"", ""C3_CAT_CODE"", ""C4_CAT_CODE"", ""TD_PRODUCT"& _ 
                "CODE"", ""TD_DESCRIPTION"", ""TD_PRODUCTCODE_TD_DESCRIPTION"", ""TD_LINE_QTY"", ""TD_LINE_VA"& _ 
                "LUE"", ""TD_DISCOUNT_AMOUNT"", ""TD_LINE_TAX"", ""TD_LINE_VALUE_EXCLUSIVE"", ""TD_COST_VALUE"""& _ 
                ", ""TR_COST"", ""TR_COST_VALUE"", ""TD_LOCATION_ID"", ""TD_SUB_TYPE1"", ""TD_SUB_TYPE2"", ""TD_G"& _ 
                "ROSS_PROFIT"", ""PB_NAME"", ""PB_NAME_PB_ID"", ""U1_UF_ID"", ""U1_UF_NAME"", ""U2_UF_ID"", ""U2_U"& _ 
                "F_NAME"", ""PS_ID"", ""PS_NAME"" FROM ""RPT_SALESBYITEM"""
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DSSyteRo.RPT_SALESBYITEMDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As DSSyteRo.RPT_SALESBYITEMDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As DSSyteRo.RPT_SALESBYITEMDataTable = New DSSyteRo.RPT_SALESBYITEMDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As DSSyteRo.RPT_SALESBYITEMDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As DSSyteRo) As Integer
            Return Me.Adapter.Update(dataSet, "RPT_SALESBYITEM")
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
        Public Overloads Overridable Function Insert( _
                    ByVal TT_NAME As String,  _
                    ByVal TH_TYPE As Global.System.Nullable(Of Short),  _
                    ByVal TH_TRANSACTION_DATE As Global.System.Nullable(Of Date),  _
                    ByVal TH_TRANSACTION_MONTH As Global.System.Nullable(Of Date),  _
                    ByVal RG_NAME As String,  _
                    ByVal ST_NAME_ST_ID As String,  _
                    ByVal ST_ID As Global.System.Nullable(Of Short),  _
                    ByVal ST_NAME As String,  _
                    ByVal DC_NAME_DC_ID As String,  _
                    ByVal DC_ID As Global.System.Nullable(Of Integer),  _
                    ByVal DC_NAME As String,  _
                    ByVal WK_NAME_WK_STORE_ID_WK_ID As String,  _
                    ByVal WK_NAME As String,  _
                    ByVal US_NAME_US_STORE_ID_US_ID As String,  _
                    ByVal US_NAME As String,  _
                    ByVal SR_NAME_SR_STORE_ID_SR_ID As String,  _
                    ByVal SR_NAME As String,  _
                    ByVal LC_NAME_LC_ID As String,  _
                    ByVal LC_NAME As String,  _
                    ByVal PM_ITEMTYPE As Global.System.Nullable(Of Short),  _
                    ByVal PK_QTY As Global.System.Nullable(Of Double),  _
                    ByVal C1_CT_NAME_C1_CT_CODE As String,  _
                    ByVal C2_CT_NAME_C2_CT_CODE As String,  _
                    ByVal C3_CT_NAME_C3_CT_CODE As String,  _
                    ByVal C4_CT_NAME_C4_CT_CODE As String,  _
                    ByVal C1_CAT_CODE As String,  _
                    ByVal C2_CAT_CODE As String,  _
                    ByVal C3_CAT_CODE As String,  _
                    ByVal C4_CAT_CODE As String,  _
                    ByVal TD_PRODUCTCODE As String,  _
                    ByVal TD_DESCRIPTION As String,  _
                    ByVal TD_PRODUCTCODE_TD_DESCRIPTION As String,  _
                    ByVal TD_LINE_QTY As Global.System.Nullable(Of Double),  _
                    ByVal TD_LINE_VALUE As Global.System.Nullable(Of Double),  _
                    ByVal TD_DISCOUNT_AMOUNT As Global.System.Nullable(Of Double),  _
                    ByVal TD_LINE_TAX As Global.System.Nullable(Of Double),  _
                    ByVal TD_LINE_VALUE_EXCLUSIVE As Global.System.Nullable(Of Double),  _
                    ByVal TD_COST_VALUE As Global.System.Nullable(Of Double),  _
                    ByVal TR_COST As Global.System.Nullable(Of Double),  _
                    ByVal TR_COST_VALUE As Global.System.Nullable(Of Double),  _
                    ByVal TD_LOCATION_ID As Global.System.Nullable(Of Short),  _
                    ByVal TD_SUB_TYPE1 As String,  _
                    ByVal TD_SUB_TYPE2 As String,  _
                    ByVal TD_GROSS_PROFIT As Global.System.Nullable(Of Double),  _
                    ByVal PB_NAME As String,  _
                    ByVal PB_NAME_PB_ID As String,  _
                    ByVal U1_UF_ID As String,  _
                    ByVal U1_UF_NAME As String,  _
                    ByVal U2_UF_ID As String,  _
                    ByVal U2_UF_NAME As String,  _
                    ByVal PS_ID As Global.System.Nullable(Of Short),  _
                    ByVal PS_NAME As String) As Integer
            If (TT_NAME Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(TT_NAME,String)
            End If
            If (TH_TYPE.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(TH_TYPE.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (TH_TRANSACTION_DATE.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(TH_TRANSACTION_DATE.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (TH_TRANSACTION_MONTH.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(TH_TRANSACTION_MONTH.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (RG_NAME Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(RG_NAME,String)
            End If
            If (ST_NAME_ST_ID Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(ST_NAME_ST_ID,String)
            End If
            If (ST_ID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(ST_ID.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (ST_NAME Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(ST_NAME,String)
            End If
            If (DC_NAME_DC_ID Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(DC_NAME_DC_ID,String)
            End If
            If (DC_ID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(DC_ID.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (DC_NAME Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(DC_NAME,String)
            End If
            If (WK_NAME_WK_STORE_ID_WK_ID Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(WK_NAME_WK_STORE_ID_WK_ID,String)
            End If
            If (WK_NAME Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(WK_NAME,String)
            End If
            If (US_NAME_US_STORE_ID_US_ID Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(US_NAME_US_STORE_ID_US_ID,String)
            End If
            If (US_NAME Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(US_NAME,String)
            End If
            If (SR_NAME_SR_STORE_ID_SR_ID Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(SR_NAME_SR_STORE_ID_SR_ID,String)
            End If
            If (SR_NAME Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(SR_NAME,String)
            End If
            If (LC_NAME_LC_ID Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(LC_NAME_LC_ID,String)
            End If
            If (LC_NAME Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(LC_NAME,String)
            End If
            If (PM_ITEMTYPE.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(PM_ITEMTYPE.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (PK_QTY.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(PK_QTY.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (C1_CT_NAME_C1_CT_CODE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(C1_CT_NAME_C1_CT_CODE,String)
            End If
            If (C2_CT_NAME_C2_CT_CODE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(C2_CT_NAME_C2_CT_CODE,String)
            End If
            If (C3_CT_NAME_C3_CT_CODE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(C3_CT_NAME_C3_CT_CODE,String)
            End If
            If (C4_CT_NAME_C4_CT_CODE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(C4_CT_NAME_C4_CT_CODE,String)
            End If
            If (C1_CAT_CODE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(C1_CAT_CODE,String)
            End If
            If (C2_CAT_CODE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(C2_CAT_CODE,String)
            End If
            If (C3_CAT_CODE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(C3_CAT_CODE,String)
            End If
            If (C4_CAT_CODE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(C4_CAT_CODE,String)
            End If
            If (TD_PRODUCTCODE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(TD_PRODUCTCODE,String)
            End If
            If (TD_DESCRIPTION Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(TD_DESCRIPTION,String)
            End If
            If (TD_PRODUCTCODE_TD_DESCRIPTION Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(TD_PRODUCTCODE_TD_DESCRIPTION,String)
            End If
            If (TD_LINE_QTY.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(TD_LINE_QTY.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (TD_LINE_VALUE.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(TD_LINE_VALUE.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (TD_DISCOUNT_AMOUNT.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(TD_DISCOUNT_AMOUNT.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (TD_LINE_TAX.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(TD_LINE_TAX.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (TD_LINE_VALUE_EXCLUSIVE.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(TD_LINE_VALUE_EXCLUSIVE.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (TD_COST_VALUE.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(TD_COST_VALUE.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (TR_COST.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(TR_COST.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (TR_COST_VALUE.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(TR_COST_VALUE.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (TD_LOCATION_ID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(TD_LOCATION_ID.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (TD_SUB_TYPE1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(TD_SUB_TYPE1,String)
            End If
            If (TD_SUB_TYPE2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(TD_SUB_TYPE2,String)
            End If
            If (TD_GROSS_PROFIT.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(TD_GROSS_PROFIT.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (PB_NAME Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(PB_NAME,String)
            End If
            If (PB_NAME_PB_ID Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(PB_NAME_PB_ID,String)
            End If
            If (U1_UF_ID Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(U1_UF_ID,String)
            End If
            If (U1_UF_NAME Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(U1_UF_NAME,String)
            End If
            If (U2_UF_ID Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(U2_UF_ID,String)
            End If
            If (U2_UF_NAME Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(U2_UF_NAME,String)
            End If
            If (PS_ID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(PS_ID.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (PS_NAME Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(PS_NAME,String)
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
