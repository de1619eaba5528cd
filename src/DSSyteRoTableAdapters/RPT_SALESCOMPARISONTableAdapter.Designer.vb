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
    Public Class RPT_SALESCOMPARISONTableAdapter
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
            tableMapping.DataSetTable = "RPT_SALESCOMPARISON"
            tableMapping.ColumnMappings.Add("ST_NAME", "ST_NAME")
            tableMapping.ColumnMappings.Add("TD_LINE_QTY", "TD_LINE_QTY")
            tableMapping.ColumnMappings.Add("TD_LINE_QTY_TOT", "TD_LINE_QTY_TOT")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE", "TD_LINE_VALUE_EXCLUSIVE")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE_TOT", "TD_LINE_VALUE_EXCLUSIVE_TOT")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT", "TD_GROSS_PROFIT")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT_TOT", "TD_GROSS_PROFIT_TOT")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT_PERCENT", "TD_GROSS_PROFIT_PERCENT")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT_PERCENT_TOT", "TD_GROSS_PROFIT_PERCENT_TOT")
            tableMapping.ColumnMappings.Add("TD_LINE_QTYP", "TD_LINE_QTYP")
            tableMapping.ColumnMappings.Add("TD_LINE_QTY_TOTP", "TD_LINE_QTY_TOTP")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVEP", "TD_LINE_VALUE_EXCLUSIVEP")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE_TOTP", "TD_LINE_VALUE_EXCLUSIVE_TOTP")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFITP", "TD_GROSS_PROFITP")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT_TOTP", "TD_GROSS_PROFIT_TOTP")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT_PERCENTP", "TD_GROSS_PROFIT_PERCENTP")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT_PERCENT_TOTP", "TD_GROSS_PROFIT_PERCENT_TOTP")
            tableMapping.ColumnMappings.Add("TD_LINE_QTYT", "TD_LINE_QTYT")
            tableMapping.ColumnMappings.Add("TD_LINE_QTY_TOTT", "TD_LINE_QTY_TOTT")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVET", "TD_LINE_VALUE_EXCLUSIVET")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE_TOTT", "TD_LINE_VALUE_EXCLUSIVE_TOTT")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFITT", "TD_GROSS_PROFITT")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT_TOTT", "TD_GROSS_PROFIT_TOTT")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT_PERCENTT", "TD_GROSS_PROFIT_PERCENTT")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT_PERCENT_TOTT", "TD_GROSS_PROFIT_PERCENT_TOTT")
            tableMapping.ColumnMappings.Add("ST_STORE_SIZE", "ST_STORE_SIZE")
            tableMapping.ColumnMappings.Add("PM_COSTVALUE", "PM_COSTVALUE")
            tableMapping.ColumnMappings.Add("PM_COSTVALUE_TOT", "PM_COSTVALUE_TOT")
            tableMapping.ColumnMappings.Add("PM_RETAILVALUE", "PM_RETAILVALUE")
            tableMapping.ColumnMappings.Add("PM_RETAILVALUE_TOT", "PM_RETAILVALUE_TOT")
            tableMapping.ColumnMappings.Add("QTYONHAND", "QTYONHAND")
            tableMapping.ColumnMappings.Add("QTYONHAND_TOT", "QTYONHAND_TOT")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.InsertCommand = New Global.FirebirdSql.Data.FirebirdClient.FbCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO ""RPT_SALESCOMPARISON"" (""ST_NAME"", ""TD_LINE_QTY"", ""TD_LINE_QTY_TOT"", "& _ 
                """TD_LINE_VALUE_EXCLUSIVE"", ""TD_LINE_VALUE_EXCLUSIVE_TOT"", ""TD_GROSS_PROFIT"", ""T"& _ 
                "D_GROSS_PROFIT_TOT"", ""TD_GROSS_PROFIT_PERCENT"", ""TD_GROSS_PROFIT_PERCENT_TOT"", """& _ 
                "TD_LINE_QTYP"", ""TD_LINE_QTY_TOTP"", ""TD_LINE_VALUE_EXCLUSIVEP"", ""TD_LINE_VALUE_EXCLU"& _ 
                "SIVE_TOTP"", ""TD_GROSS_PROFITP"", ""TD_GROSS_PROFIT_TOTP"", ""TD_GROSS_PROFIT_PERCENTP"""& _ 
                ", ""TD_GROSS_PROFIT_PERCENT_TOTP"", ""TD_LINE_QTYT"", ""TD_LINE_QTY_TOTT"", ""TD_LINE_VAL"& _ 
                "UE_EXCLUSIVET"", ""TD_LINE_VALUE_EXCLUSIVE_TOTT"", ""TD_GROSS_PROFITT"", ""TD_GROSS_PROFI"& _ 
                "T_TOTT"", ""TD_GROSS_PROFIT_PERCENTT"", ""TD_GROSS_PROFIT_PERCENT_TOTT"", ""ST_STORE_SI"& _ 
                "ZE"", ""PM_COSTVALUE"", ""PM_COSTVALUE_TOT"", ""PM_RETAILVALUE"", ""PM_RETAILVALUE_TOT"", """& _ 
                "QTYONHAND"", ""QTYONHAND_TOT"") VALUES (@ST_NAME, @TD_LINE_QTY, @TD_LINE_QTY_TOT, @T"& _ 
                "D_LINE_VALUE_EXCLUSIVE, @TD_LINE_VALUE_EXCLUSIVE_TOT, @TD_GROSS_PROFIT, @TD_GROSS_P"& _ 
                "ROFIT_TOT, @TD_GROSS_PROFIT_PERCENT, @TD_GROSS_PROFIT_PERCENT_TOT, @TD_LINE_QTYP, "& _ 
                "@TD_LINE_QTY_TOTP, @TD_LINE_VALUE_EXCLUSIVEP, @TD_LINE_VALUE_EXCLUSIVE_TOTP, @TD_GR"& _ 
                "OSS_PROFITP, @TD_GROSS_PROFIT_TOTP, @TD_GROSS_PROFIT_PERCENTP, @TD_GROSS_PROFIT_PE"& _ 
                "RCENT_TOTP, @TD_LINE_QTYT, @TD_LINE_QTY_TOTT, @TD_LINE_VALUE_EXCLUSIVET, @TD_LINE_V"& _ 
                "ALUE_EXCLUSIVE_TOTT, @TD_GROSS_PROFITT, @TD_GROSS_PROFIT_TOTT, @TD_GROSS_PROFIT_PE"& _ 
                "RCENTT, @TD_GROSS_PROFIT_PERCENT_TOTT, @ST_STORE_SIZE, @PM_COSTVALUE, @PM_COSTVALU"& _ 
                "E_TOT, @PM_RETAILVALUE, @PM_RETAILVALUE_TOT, @QTYONHAND, @QTYONHAND_TOT)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.FirebirdSql.Data.FirebirdClient.FbParameter = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@ST_NAME"
            param.Size = 50
            param.IsNullable = true
            param.SourceColumn = "ST_NAME"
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
            param.ParameterName = "@TD_GROSS_PROFIT_PERCENT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT_PERCENT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFIT_PERCENT_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT_PERCENT_TOT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_QTYP"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_QTYP"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_QTY_TOTP"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_QTY_TOTP"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVEP"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVEP"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE_TOTP"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE_TOTP"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFITP"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFITP"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFIT_TOTP"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT_TOTP"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFIT_PERCENTP"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT_PERCENTP"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFIT_PERCENT_TOTP"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT_PERCENT_TOTP"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_QTYT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_QTYT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_QTY_TOTT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_QTY_TOTT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVET"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVET"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE_TOTT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE_TOTT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFITT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFITT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFIT_TOTT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT_TOTT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFIT_PERCENTT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT_PERCENTT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFIT_PERCENT_TOTT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT_PERCENT_TOTT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@ST_STORE_SIZE"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "ST_STORE_SIZE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PM_COSTVALUE"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PM_COSTVALUE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PM_COSTVALUE_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PM_COSTVALUE_TOT"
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
            Me._commandCollection(0).CommandText = "SELECT ""ST_NAME"", ""TD_LINE_QTY"", ""TD_LINE_QTY_TOT"", ""TD_LINE_VALUE_EXCLUSIVE"", "& _ 
                """TD_LINE_VALUE_EXCLUSIVE_TOT"", ""TD_GROSS_PROFIT"", ""TD_GROSS_PROFIT_TOT"", ""TD_GROS"& _ 
                "S_PROFIT_PERCENT"", ""TD_GROSS_PROFIT_PERCENT_TOT"", ""TD_LINE_QTYP"", ""TD_LINE_QTY_TOT"& _ 
                "P"", ""TD_LINE_VALUE_EXCLUSIVEP"", ""TD_LINE_VALUE_EXCLUSIVE_TOTP"", ""TD_GROSS_PROFITP"""& _ 
                ", ""TD_GROSS_PROFIT_TOTP"", ""TD_GROSS_PROFIT_PERCENTP"", ""TD_GROSS_PROFIT_PERCENT_TOT"& _ 
                "P"", ""TD_LINE_QTYT"", ""TD_LINE_QTY_TOTT"", ""TD_LINE_VALUE_EXCLUSIVET"", ""TD_LINE_VAL"& _ 
                "UE_EXCLUSIVE_TOTT"", ""TD_GROSS_PROFITT"", ""TD_GROSS_PROFIT_TOTT"", ""TD_GROSS_PROFIT_"& _ 
                "PERCENTT"", ""TD_GROSS_PROFIT_PERCENT_TOTT"", ""ST_STORE_SIZE"", ""PM_COSTVALUE"", ""PM_CO"& _ 
                "STVALUE_TOT"", ""PM_RETAILVALUE"", ""PM_RETAILVALUE_TOT"", ""QTYONHAND"", ""QTYONHAND_"& _ 
                "TOT"" FROM ""RPT_SALESCOMPARISON"""
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DSSyteRo.RPT_SALESCOMPARISONDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As DSSyteRo.RPT_SALESCOMPARISONDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As DSSyteRo.RPT_SALESCOMPARISONDataTable = New DSSyteRo.RPT_SALESCOMPARISONDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As DSSyteRo.RPT_SALESCOMPARISONDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As DSSyteRo) As Integer
            Return Me.Adapter.Update(dataSet, "RPT_SALESCOMPARISON")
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
                    ByVal ST_NAME As String,  _
                    ByVal TD_LINE_QTY As String,  _
                    ByVal TD_LINE_QTY_TOT As String,  _
                    ByVal TD_LINE_VALUE_EXCLUSIVE As String,  _
                    ByVal TD_LINE_VALUE_EXCLUSIVE_TOT As String,  _
                    ByVal TD_GROSS_PROFIT As String,  _
                    ByVal TD_GROSS_PROFIT_TOT As String,  _
                    ByVal TD_GROSS_PROFIT_PERCENT As String,  _
                    ByVal TD_GROSS_PROFIT_PERCENT_TOT As String,  _
                    ByVal TD_LINE_QTYP As String,  _
                    ByVal TD_LINE_QTY_TOTP As String,  _
                    ByVal TD_LINE_VALUE_EXCLUSIVEP As String,  _
                    ByVal TD_LINE_VALUE_EXCLUSIVE_TOTP As String,  _
                    ByVal TD_GROSS_PROFITP As String,  _
                    ByVal TD_GROSS_PROFIT_TOTP As String,  _
                    ByVal TD_GROSS_PROFIT_PERCENTP As String,  _
                    ByVal TD_GROSS_PROFIT_PERCENT_TOTP As String,  _
                    ByVal TD_LINE_QTYT As String,  _
                    ByVal TD_LINE_QTY_TOTT As String,  _
                    ByVal TD_LINE_VALUE_EXCLUSIVET As String,  _
                    ByVal TD_LINE_VALUE_EXCLUSIVE_TOTT As String,  _
                    ByVal TD_GROSS_PROFITT As String,  _
                    ByVal TD_GROSS_PROFIT_TOTT As String,  _
                    ByVal TD_GROSS_PROFIT_PERCENTT As String,  _
                    ByVal TD_GROSS_PROFIT_PERCENT_TOTT As String,  _
                    ByVal ST_STORE_SIZE As String,  _
                    ByVal PM_COSTVALUE As String,  _
                    ByVal PM_COSTVALUE_TOT As String,  _
                    ByVal PM_RETAILVALUE As String,  _
                    ByVal PM_RETAILVALUE_TOT As String,  _
                    ByVal QTYONHAND As String,  _
                    ByVal QTYONHAND_TOT As String) As Integer
            If (ST_NAME Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(ST_NAME,String)
            End If
            If (TD_LINE_QTY Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(TD_LINE_QTY,String)
            End If
            If (TD_LINE_QTY_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(TD_LINE_QTY_TOT,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(TD_LINE_VALUE_EXCLUSIVE,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(TD_LINE_VALUE_EXCLUSIVE_TOT,String)
            End If
            If (TD_GROSS_PROFIT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(TD_GROSS_PROFIT,String)
            End If
            If (TD_GROSS_PROFIT_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(TD_GROSS_PROFIT_TOT,String)
            End If
            If (TD_GROSS_PROFIT_PERCENT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(TD_GROSS_PROFIT_PERCENT,String)
            End If
            If (TD_GROSS_PROFIT_PERCENT_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(TD_GROSS_PROFIT_PERCENT_TOT,String)
            End If
            If (TD_LINE_QTYP Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(TD_LINE_QTYP,String)
            End If
            If (TD_LINE_QTY_TOTP Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(TD_LINE_QTY_TOTP,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVEP Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(TD_LINE_VALUE_EXCLUSIVEP,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE_TOTP Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(TD_LINE_VALUE_EXCLUSIVE_TOTP,String)
            End If
            If (TD_GROSS_PROFITP Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(TD_GROSS_PROFITP,String)
            End If
            If (TD_GROSS_PROFIT_TOTP Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(TD_GROSS_PROFIT_TOTP,String)
            End If
            If (TD_GROSS_PROFIT_PERCENTP Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(TD_GROSS_PROFIT_PERCENTP,String)
            End If
            If (TD_GROSS_PROFIT_PERCENT_TOTP Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(TD_GROSS_PROFIT_PERCENT_TOTP,String)
            End If
            If (TD_LINE_QTYT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(TD_LINE_QTYT,String)
            End If
            If (TD_LINE_QTY_TOTT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(TD_LINE_QTY_TOTT,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVET Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(TD_LINE_VALUE_EXCLUSIVET,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE_TOTT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(TD_LINE_VALUE_EXCLUSIVE_TOTT,String)
            End If
            If (TD_GROSS_PROFITT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(TD_GROSS_PROFITT,String)
            End If
            If (TD_GROSS_PROFIT_TOTT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(TD_GROSS_PROFIT_TOTT,String)
            End If
            If (TD_GROSS_PROFIT_PERCENTT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(TD_GROSS_PROFIT_PERCENTT,String)
            End If
            If (TD_GROSS_PROFIT_PERCENT_TOTT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(TD_GROSS_PROFIT_PERCENT_TOTT,String)
            End If
            If (ST_STORE_SIZE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(ST_STORE_SIZE,String)
            End If
            If (PM_COSTVALUE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(PM_COSTVALUE,String)
            End If
            If (PM_COSTVALUE_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(PM_COSTVALUE_TOT,String)
            End If
            If (PM_RETAILVALUE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(PM_RETAILVALUE,String)
            End If
            If (PM_RETAILVALUE_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(PM_RETAILVALUE_TOT,String)
            End If
            If (QTYONHAND Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(QTYONHAND,String)
            End If
            If (QTYONHAND_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(QTYONHAND_TOT,String)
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
