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
    Public Class RPT_SALESCOMPARISONBYDEPTableAdapter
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
            tableMapping.DataSetTable = "RPT_SALESCOMPARISONBYDEP"
            tableMapping.ColumnMappings.Add("ST_NAME", "ST_NAME")
            tableMapping.ColumnMappings.Add("C1_CT_NAME_C1_CT_CODE", "C1_CT_NAME_C1_CT_CODE")
            tableMapping.ColumnMappings.Add("QTYONHAND", "QTYONHAND")
            tableMapping.ColumnMappings.Add("QTYONHAND_TOT", "QTYONHAND_TOT")
            tableMapping.ColumnMappings.Add("PM_RETAILVALUE", "PM_RETAILVALUE")
            tableMapping.ColumnMappings.Add("PM_RETAILVALUE_TOT", "PM_RETAILVALUE_TOT")
            tableMapping.ColumnMappings.Add("TD_LINE_QTY_LY", "TD_LINE_QTY_LY")
            tableMapping.ColumnMappings.Add("TD_LINE_QTY_TOT_LY", "TD_LINE_QTY_TOT_LY")
            tableMapping.ColumnMappings.Add("TD_LINE_QTY", "TD_LINE_QTY")
            tableMapping.ColumnMappings.Add("TD_LINE_QTY_TOT", "TD_LINE_QTY_TOT")
            tableMapping.ColumnMappings.Add("WEEKLY_CLEARANCE", "WEEKLY_CLEARANCE")
            tableMapping.ColumnMappings.Add("SALES_QTY_VAR", "SALES_QTY_VAR")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE_LY", "TD_LINE_VALUE_EXCLUSIVE_LY")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE_TOT_LY", "TD_LINE_VALUE_EXCLUSIVE_TOT_LY")
            tableMapping.ColumnMappings.Add("TD_LINE_CONT_EXCLUSIVE_LY", "TD_LINE_CONT_EXCLUSIVE_LY")
            tableMapping.ColumnMappings.Add("TD_LINE_CONT_EXCLUSIVE_TOT_LY", "TD_LINE_CONT_EXCLUSIVE_TOT_LY")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE", "TD_LINE_VALUE_EXCLUSIVE")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE_TOT", "TD_LINE_VALUE_EXCLUSIVE_TOT")
            tableMapping.ColumnMappings.Add("TD_LINE_CONT_EXCLUSIVE", "TD_LINE_CONT_EXCLUSIVE")
            tableMapping.ColumnMappings.Add("TD_LINE_CONT_EXCLUSIVE_TOT", "TD_LINE_CONT_EXCLUSIVE_TOT")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT_LY", "TD_GROSS_PROFIT_LY")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT_TOT_LY", "TD_GROSS_PROFIT_TOT_LY")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT", "TD_GROSS_PROFIT")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT_TOT", "TD_GROSS_PROFIT_TOT")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT_PERCENT_LY", "TD_GROSS_PROFIT_PERCENT_LY")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT_PERCENT", "TD_GROSS_PROFIT_PERCENT")
            tableMapping.ColumnMappings.Add("PM_RETAILVALUE_CONT", "PM_RETAILVALUE_CONT")
            tableMapping.ColumnMappings.Add("PM_RETAILVALUE_CONT_TOT", "PM_RETAILVALUE_CONT_TOT")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_COMP", "TD_LINE_VALUE_COMP")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_COMP_TOT", "TD_LINE_VALUE_COMP_TOT")
            tableMapping.ColumnMappings.Add("TD_LINE_CONT_COMP", "TD_LINE_CONT_COMP")
            tableMapping.ColumnMappings.Add("TD_LINE_CONT_COMP_TOT", "TD_LINE_CONT_COMP_TOT")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.InsertCommand = New Global.FirebirdSql.Data.FirebirdClient.FbCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO ""RPT_SALESCOMPARISONBYDEP"" (""ST_NAME"", ""C1_CT_NAME_C1_CT_CODE"", ""QTYON"& _ 
                "HAND"", ""QTYONHAND_TOT"", ""PM_RETAILVALUE"", ""PM_RETAILVALUE_TOT"", ""TD_LINE_QTY_LY"", "& _ 
                """TD_LINE_QTY_TOT_LY"", ""TD_LINE_QTY"", ""TD_LINE_QTY_TOT"", ""WEEKLY_CLEARANCE"", ""SALE"& _ 
                "S_QTY_VAR"", ""TD_LINE_VALUE_EXCLUSIVE_LY"", ""TD_LINE_VALUE_EXCLUSIVE_TOT_LY"", ""TD_LI"& _ 
                "NE_CONT_EXCLUSIVE_LY"", ""TD_LINE_CONT_EXCLUSIVE_TOT_LY"", ""TD_LINE_VALUE_EXCLUSIVE""" & _ 
                ", ""TD_LINE_VALUE_EXCLUSIVE_TOT"", ""TD_LINE_CONT_EXCLUSIVE"", ""TD_LINE_CONT_EXCLUSIV"& _ 
                "E_TOT"", ""TD_GROSS_PROFIT_LY"", ""TD_GROSS_PROFIT_TOT_LY"", ""TD_GROSS_PROFIT"", ""TD_G"& _ 
                "ROSS_PROFIT_TOT"", ""TD_GROSS_PROFIT_PERCENT_LY"", ""TD_GROSS_PROFIT_PERCENT"", ""PM_RE"& _ 
                "TAILVALUE_CONT"", ""PM_RETAILVALUE_CONT_TOT"", ""TD_LINE_VALUE_COMP"", ""TD_LINE_VALUE_"& _ 
                "COMP_TOT"", ""TD_LINE_CONT_COMP"", ""TD_LINE_CONT_COMP_TOT"") VALUES (@ST_NAME, @C1_CT_N"& _ 
                "AME_C1_CT_CODE, @QTYONHAND, @QTYONHAND_TOT, @PM_RETAILVALUE, @PM_RETAILVALUE_TOT, @"& _ 
                "TD_LINE_QTY_LY, @TD_LINE_QTY_TOT_LY, @TD_LINE_QTY, @TD_LINE_QTY_TOT, @WEEKLY_CLEARANC"& _ 
                "E, @SALES_QTY_VAR, @TD_LINE_VALUE_EXCLUSIVE_LY, @TD_LINE_VALUE_EXCLUSIVE_TOT_LY, @TD"& _ 
                "_LINE_CONT_EXCLUSIVE_LY, @TD_LINE_CONT_EXCLUSIVE_TOT_LY, @TD_LINE_VALUE_EXCLUSIVE, @"& _ 
                "TD_LINE_VALUE_EXCLUSIVE_TOT, @TD_LINE_CONT_EXCLUSIVE, @TD_LINE_CONT_EXCLUSIVE_TOT, @"& _ 
                "TD_GROSS_PROFIT_LY, @TD_GROSS_PROFIT_TOT_LY, @TD_GROSS_PROFIT, @TD_GROSS_PROFIT_TOT"& _ 
                ", @TD_GROSS_PROFIT_PERCENT_LY, @TD_GROSS_PROFIT_PERCENT, @PM_RETAILVALUE_CONT, @PM_"& _ 
                "RETAILVALUE_CONT_TOT, @TD_LINE_VALUE_COMP, @TD_LINE_VALUE_COMP_TOT, @TD_LINE_CONT_C"& _ 
                "OMP, @TD_LINE_CONT_COMP_TOT)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.FirebirdSql.Data.FirebirdClient.FbParameter = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@ST_NAME"
            param.Size = 50
            param.IsNullable = true
            param.SourceColumn = "ST_NAME"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@C1_CT_NAME_C1_CT_CODE"
            param.Size = 50
            param.IsNullable = true
            param.SourceColumn = "C1_CT_NAME_C1_CT_CODE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@QTYONHAND"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "QTYONHAND"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@QTYONHAND_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "QTYONHAND_TOT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PM_RETAILVALUE"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PM_RETAILVALUE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PM_RETAILVALUE_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PM_RETAILVALUE_TOT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_QTY_LY"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_QTY_LY"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_QTY_TOT_LY"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_QTY_TOT_LY"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_QTY"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_QTY"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_QTY_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_QTY_TOT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@WEEKLY_CLEARANCE"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "WEEKLY_CLEARANCE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@SALES_QTY_VAR"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "SALES_QTY_VAR"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE_LY"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE_LY"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE_TOT_LY"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE_TOT_LY"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_CONT_EXCLUSIVE_LY"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_CONT_EXCLUSIVE_LY"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_CONT_EXCLUSIVE_TOT_LY"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_CONT_EXCLUSIVE_TOT_LY"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE_TOT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_CONT_EXCLUSIVE"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_CONT_EXCLUSIVE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_CONT_EXCLUSIVE_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_CONT_EXCLUSIVE_TOT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFIT_LY"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT_LY"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFIT_TOT_LY"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT_TOT_LY"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFIT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFIT_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT_TOT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFIT_PERCENT_LY"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT_PERCENT_LY"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFIT_PERCENT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT_PERCENT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PM_RETAILVALUE_CONT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PM_RETAILVALUE_CONT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PM_RETAILVALUE_CONT_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PM_RETAILVALUE_CONT_TOT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_COMP"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_COMP"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_COMP_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_COMP_TOT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_CONT_COMP"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_CONT_COMP"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_CONT_COMP_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_CONT_COMP_TOT"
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
            Me._commandCollection(0).CommandText = "SELECT ""ST_NAME"", ""C1_CT_NAME_C1_CT_CODE"", ""QTYONHAND"", ""QTYONHAND_TOT"", ""PM_RETAILVA"& _ 
                "LUE"", ""PM_RETAILVALUE_TOT"", ""TD_LINE_QTY_LY"", ""TD_LINE_QTY_TOT_LY"", ""TD_LINE_QTY"", "& _ 
                """TD_LINE_QTY_TOT"", ""WEEKLY_CLEARANCE"", ""SALES_QTY_VAR"", ""TD_LINE_VALUE_EXCLUSIVE_L"& _ 
                "Y"", ""TD_LINE_VALUE_EXCLUSIVE_TOT_LY"", ""TD_LINE_CONT_EXCLUSIVE_LY"", ""TD_LINE_CONT_EXC"& _ 
                "LUSIVE_TOT_LY"", ""TD_LINE_VALUE_EXCLUSIVE"", ""TD_LINE_VALUE_EXCLUSIVE_TOT"", ""TD_LINE_"& _ 
                "CONT_EXCLUSIVE"", ""TD_LINE_CONT_EXCLUSIVE_TOT"", ""TD_GROSS_PROFIT_LY"", ""TD_GROSS_PRO"& _ 
                "FIT_TOT_LY"", ""TD_GROSS_PROFIT"", ""TD_GROSS_PROFIT_TOT"", ""TD_GROSS_PROFIT_PERCENT_L"& _ 
                "Y"", ""TD_GROSS_PROFIT_PERCENT"", ""PM_RETAILVALUE_CONT"", ""PM_RETAILVALUE_CONT_TOT"", "& _ 
                """TD_LINE_VALUE_COMP"", ""TD_LINE_VALUE_COMP_TOT"", ""TD_LINE_CONT_COMP"", ""TD_LINE_CO"& _ 
                "NT_COMP_TOT"" FROM ""RPT_SALESCOMPARISONBYDEP"""
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DSSyteRo.RPT_SALESCOMPARISONBYDEPDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As DSSyteRo.RPT_SALESCOMPARISONBYDEPDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As DSSyteRo.RPT_SALESCOMPARISONBYDEPDataTable = New DSSyteRo.RPT_SALESCOMPARISONBYDEPDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As DSSyteRo.RPT_SALESCOMPARISONBYDEPDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As DSSyteRo) As Integer
            Return Me.Adapter.Update(dataSet, "RPT_SALESCOMPARISONBYDEP")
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
        Public Overloads Overridable Function Insert(ByVal ST_NAME As String, ByVal C1_CT_NAME_C1_CT_CODE As String, ByVal QTYONHAND As String, ByVal QTYONHAND_TOT As String, ByVal PM_RETAILVALUE As String, ByVal PM_RETAILVALUE_TOT As String, ByVal TD_LINE_QTY_LY As String, ByVal TD_LINE_QTY_TOT_LY As String, ByVal TD_LINE_QTY As String, ByVal TD_LINE_QTY_TOT As String, ByVal WEEKLY_CLEARANCE As String, ByVal SALES_QTY_VAR As String, ByVal TD_LINE_VALUE_EXCLUSIVE_LY As String, ByVal TD_LINE_VALUE_EXCLUSIVE_TOT_LY As String, ByVal TD_LINE_CONT_EXCLUSIVE_LY As String, ByVal TD_LINE_CONT_EXCLUSIVE_TOT_LY As String, ByVal TD_LINE_VALUE_EXCLUSIVE As String, ByVal TD_LINE_VALUE_EXCLUSIVE_TOT As String, ByVal TD_LINE_CONT_EXCLUSIVE As String, ByVal TD_LINE_CONT_EXCLUSIVE_TOT As String, ByVal TD_GROSS_PROFIT_LY As String, ByVal TD_GROSS_PROFIT_TOT_LY As String, ByVal TD_GROSS_PROFIT As String, ByVal TD_GROSS_PROFIT_TOT As String, ByVal TD_GROSS_PROFIT_PERCENT_LY As String, ByVal TD_GROSS_PROFIT_PERCENT As String, ByVal PM_RETAILVALUE_CONT As String, ByVal PM_RETAILVALUE_CONT_TOT As String, ByVal TD_LINE_VALUE_COMP As String, ByVal TD_LINE_VALUE_COMP_TOT As String, ByVal TD_LINE_CONT_COMP As String, ByVal TD_LINE_CONT_COMP_TOT As String) As Integer
            If (ST_NAME Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(ST_NAME,String)
            End If
            If (C1_CT_NAME_C1_CT_CODE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(C1_CT_NAME_C1_CT_CODE,String)
            End If
            If (QTYONHAND Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(QTYONHAND,String)
            End If
            If (QTYONHAND_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(QTYONHAND_TOT,String)
            End If
            If (PM_RETAILVALUE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(PM_RETAILVALUE,String)
            End If
            If (PM_RETAILVALUE_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(PM_RETAILVALUE_TOT,String)
            End If
            If (TD_LINE_QTY_LY Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(TD_LINE_QTY_LY,String)
            End If
            If (TD_LINE_QTY_TOT_LY Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(TD_LINE_QTY_TOT_LY,String)
            End If
            If (TD_LINE_QTY Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(TD_LINE_QTY,String)
            End If
            If (TD_LINE_QTY_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(TD_LINE_QTY_TOT,String)
            End If
            If (WEEKLY_CLEARANCE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(WEEKLY_CLEARANCE,String)
            End If
            If (SALES_QTY_VAR Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(SALES_QTY_VAR,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE_LY Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(TD_LINE_VALUE_EXCLUSIVE_LY,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE_TOT_LY Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(TD_LINE_VALUE_EXCLUSIVE_TOT_LY,String)
            End If
            If (TD_LINE_CONT_EXCLUSIVE_LY Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(TD_LINE_CONT_EXCLUSIVE_LY,String)
            End If
            If (TD_LINE_CONT_EXCLUSIVE_TOT_LY Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(TD_LINE_CONT_EXCLUSIVE_TOT_LY,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(TD_LINE_VALUE_EXCLUSIVE,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(TD_LINE_VALUE_EXCLUSIVE_TOT,String)
            End If
            If (TD_LINE_CONT_EXCLUSIVE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(TD_LINE_CONT_EXCLUSIVE,String)
            End If
            If (TD_LINE_CONT_EXCLUSIVE_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(TD_LINE_CONT_EXCLUSIVE_TOT,String)
            End If
            If (TD_GROSS_PROFIT_LY Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(TD_GROSS_PROFIT_LY,String)
            End If
            If (TD_GROSS_PROFIT_TOT_LY Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(TD_GROSS_PROFIT_TOT_LY,String)
            End If
            If (TD_GROSS_PROFIT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(TD_GROSS_PROFIT,String)
            End If
            If (TD_GROSS_PROFIT_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(TD_GROSS_PROFIT_TOT,String)
            End If
            If (TD_GROSS_PROFIT_PERCENT_LY Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(TD_GROSS_PROFIT_PERCENT_LY,String)
            End If
            If (TD_GROSS_PROFIT_PERCENT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(TD_GROSS_PROFIT_PERCENT,String)
            End If
            If (PM_RETAILVALUE_CONT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(PM_RETAILVALUE_CONT,String)
            End If
            If (PM_RETAILVALUE_CONT_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(PM_RETAILVALUE_CONT_TOT,String)
            End If
            If (TD_LINE_VALUE_COMP Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(TD_LINE_VALUE_COMP,String)
            End If
            If (TD_LINE_VALUE_COMP_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(TD_LINE_VALUE_COMP_TOT,String)
            End If
            If (TD_LINE_CONT_COMP Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(TD_LINE_CONT_COMP,String)
            End If
            If (TD_LINE_CONT_COMP_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(TD_LINE_CONT_COMP_TOT,String)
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
