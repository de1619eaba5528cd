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
    Public Class RPT_SALESMARGINBYSEASONPTTableAdapter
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
            tableMapping.DataSetTable = "RPT_SALESMARGINBYSEASONPT"
            tableMapping.ColumnMappings.Add("C4_CT_NAME_C4_CT_CODE", "C4_CT_NAME_C4_CT_CODE")
            tableMapping.ColumnMappings.Add("PL_QTYONHAND", "PL_QTYONHAND")
            tableMapping.ColumnMappings.Add("PL_QTYONHAND_CONT", "PL_QTYONHAND_CONT")
            tableMapping.ColumnMappings.Add("PL_QTYONHAND_CONT_TOT", "PL_QTYONHAND_CONT_TOT")
            tableMapping.ColumnMappings.Add("PM_RETAILVALUE", "PM_RETAILVALUE")
            tableMapping.ColumnMappings.Add("PM_RETAILVALUE_CONT", "PM_RETAILVALUE_CONT")
            tableMapping.ColumnMappings.Add("PM_RETAILVALUE_CONT_TOT", "PM_RETAILVALUE_CONT_TOT")
            tableMapping.ColumnMappings.Add("PM_COSTVALUE", "PM_COSTVALUE")
            tableMapping.ColumnMappings.Add("PM_COSTVALUE_CONT", "PM_COSTVALUE_CONT")
            tableMapping.ColumnMappings.Add("PM_COSTVALUE_CONT_TOT", "PM_COSTVALUE_CONT_TOT")
            tableMapping.ColumnMappings.Add("TD_LINE_QTY", "TD_LINE_QTY")
            tableMapping.ColumnMappings.Add("TD_LINE_QTY_CONT", "TD_LINE_QTY_CONT")
            tableMapping.ColumnMappings.Add("TD_LINE_QTY_CONT_TOT", "TD_LINE_QTY_CONT_TOT")
            tableMapping.ColumnMappings.Add("O_STOCK", "O_STOCK")
            tableMapping.ColumnMappings.Add("SELL_OFF", "SELL_OFF")
            tableMapping.ColumnMappings.Add("TD_DISCOUNT_AMOUNT", "TD_DISCOUNT_AMOUNT")
            tableMapping.ColumnMappings.Add("TD_DISCOUNT_AMOUNT_TOT", "TD_DISCOUNT_AMOUNT_TOT")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE", "TD_LINE_VALUE_EXCLUSIVE")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE_CONT", "TD_LINE_VALUE_EXCLUSIVE_CONT")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE_CONT_TO", "TD_LINE_VALUE_EXCLUSIVE_CONT_TO")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT", "TD_GROSS_PROFIT")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT_CONT", "TD_GROSS_PROFIT_CONT")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT_CONT_TOT", "TD_GROSS_PROFIT_CONT_TOT")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT_PERCENT", "TD_GROSS_PROFIT_PERCENT")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE_4WK", "TD_LINE_VALUE_EXCLUSIVE_4WK")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE_4WK_TOT", "TD_LINE_VALUE_EXCLUSIVE_4WK_TOT")
            tableMapping.ColumnMappings.Add("SELL_OFF_4WK", "SELL_OFF_4WK")
            tableMapping.ColumnMappings.Add("SELL_OFF_4WK_TOT", "SELL_OFF_4WK_TOT")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE_18WK", "TD_LINE_VALUE_EXCLUSIVE_18WK")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE_18WK_TO", "TD_LINE_VALUE_EXCLUSIVE_18WK_TO")
            tableMapping.ColumnMappings.Add("WEEK_FWD_CVR", "WEEK_FWD_CVR")
            tableMapping.ColumnMappings.Add("WEEK_FWD_CVR_TOT", "WEEK_FWD_CVR_TOT")
            tableMapping.ColumnMappings.Add("MONTH_FWD_CVR", "MONTH_FWD_CVR")
            tableMapping.ColumnMappings.Add("MONTH_FWD_CVR_TOT", "MONTH_FWD_CVR_TOT")
            tableMapping.ColumnMappings.Add("CATNUM", "CATNUM")
            tableMapping.ColumnMappings.Add("PL_QTYONHAND_SUB", "PL_QTYONHAND_SUB")
            tableMapping.ColumnMappings.Add("PM_RETAILVALUE_SUB", "PM_RETAILVALUE_SUB")
            tableMapping.ColumnMappings.Add("PM_COSTVALUE_SUB", "PM_COSTVALUE_SUB")
            tableMapping.ColumnMappings.Add("TD_LINE_QTY_SUB", "TD_LINE_QTY_SUB")
            tableMapping.ColumnMappings.Add("TD_DISCOUNT_AMOUNT_SUB", "TD_DISCOUNT_AMOUNT_SUB")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE_SUB", "TD_LINE_VALUE_EXCLUSIVE_SUB")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT_SUB", "TD_GROSS_PROFIT_SUB")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE_4WK_SUB", "TD_LINE_VALUE_EXCLUSIVE_4WK_SUB")
            tableMapping.ColumnMappings.Add("SELL_OFF_4WK_SUB", "SELL_OFF_4WK_SUB")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE_18WK_SU", "TD_LINE_VALUE_EXCLUSIVE_18WK_SU")
            tableMapping.ColumnMappings.Add("WEEK_FWD_CVR_SUB", "WEEK_FWD_CVR_SUB")
            tableMapping.ColumnMappings.Add("MONTH_FWD_CVR_SUB", "MONTH_FWD_CVR_SUB")
            tableMapping.ColumnMappings.Add("O_STOCK_RAND", "O_STOCK_RAND")
            tableMapping.ColumnMappings.Add("SELL_OFF_RAND", "SELL_OFF_RAND")
            tableMapping.ColumnMappings.Add("TD_LINE_QTY_MTD", "TD_LINE_QTY_MTD")
            tableMapping.ColumnMappings.Add("TD_LINE_QTY_MTD_SUB", "TD_LINE_QTY_MTD_SUB")
            tableMapping.ColumnMappings.Add("TD_LINE_QTY_MTD_TOT", "TD_LINE_QTY_MTD_TOT")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE_MTD", "TD_LINE_VALUE_EXCLUSIVE_MTD")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE_MTD_SUB", "TD_LINE_VALUE_EXCLUSIVE_MTD_SUB")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE_MTD_TOT", "TD_LINE_VALUE_EXCLUSIVE_MTD_TOT")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.InsertCommand = New Global.FirebirdSql.Data.FirebirdClient.FbCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO ""RPT_SALESMARGINBYSEASONPT"" (""C4_CT_NAME_C4_CT_CODE"", ""PL_QTYONHAND"", "& _ 
                """PL_QTYONHAND_CONT"", ""PL_QTYONHAND_CONT_TOT"", ""PM_RETAILVALUE"", ""PM_RETAILVALUE_CONT"", "& _ 
                """PM_RETAILVALUE_CONT_TOT"", ""PM_COSTVALUE"", ""PM_COSTVALUE_CONT"", ""PM_COSTVALUE_CONT_TOT"", "& _ 
                """TD_LINE_QTY"", ""TD_LINE_QTY_CONT"", ""TD_LINE_QTY_CONT_TOT"", ""O_STOCK"", ""SELL_OFF"", "& _ 
                """TD_DISCOUNT_AMOUNT"", ""TD_DISCOUNT_AMOUNT_TOT"", ""TD_LINE_VALUE_EXCLUSIVE"", "& _ 
                """TD_LINE_VALUE_EXCLUSIVE_CONT"", ""TD_LINE_VALUE_EXCLUSIVE_CONT_TO"", ""TD_GROSS_PROFIT"", "& _ 
                """TD_GROSS_PROFIT_CONT"", ""TD_GROSS_PROFIT_CONT_TOT"", ""TD_GROSS_PROFIT_PERCENT"", "& _ 
                """TD_LINE_VALUE_EXCLUSIVE_4WK"", ""TD_LINE_VALUE_EXCLUSIVE_4WK_TOT"", ""SELL_OFF_4WK"", "& _ 
                """SELL_OFF_4WK_TOT"", ""TD_LINE_VALUE_EXCLUSIVE_18WK"", ""TD_LINE_VALUE_EXCLUSIVE_18WK_TO"", "& _ 
                """WEEK_FWD_CVR"", ""WEEK_FWD_CVR_TOT"", ""MONTH_FWD_CVR"", ""MONTH_FWD_CVR_TOT"", ""CATNUM"", "& _ 
                """PL_QTYONHAND_SUB"", ""PM_RETAILVALUE_SUB"", ""PM_COSTVALUE_SUB"", ""TD_LINE_QTY_SUB"", "& _ 
                """TD_DISCOUNT_AMOUNT_SUB"", ""TD_LINE_VALUE_EXCLUSIVE_SUB"", ""TD_GROSS_PROFIT_SUB"", "& _ 
                """TD_LINE_VALUE_EXCLUSIVE_4WK_SUB"", ""SELL_OFF_4WK_SUB"", ""TD_LINE_VALUE_EXCLUSIVE_18WK_SU"", "& _ 
                """WEEK_FWD_CVR_SUB"", ""MONTH_FWD_CVR_SUB"", ""O_STOCK_RAND"", ""SELL_OFF_RAND"", "& _ 
                """TD_LINE_QTY_MTD"", ""TD_LINE_QTY_MTD_SUB"", ""TD_LINE_QTY_MTD_TOT"", "& _ 
                """TD_LINE_VALUE_EXCLUSIVE_MTD"", ""TD_LINE_VALUE_EXCLUSIVE_MTD_SUB"", "& _ 
                """TD_LINE_VALUE_EXCLUSIVE_MTD_TOT"") VALUES (@C4_CT_NAME_C4_CT_CODE, @PL_QTYONHAND, "& _ 
                "@PL_QTYONHAND_CONT, @PL_QTYONHAND_CONT_TOT, @PM_RETAILVALUE, @PM_RETAILVALUE_CONT, "& _ 
                "@PM_RETAILVALUE_CONT_TOT, @PM_COSTVALUE, @PM_COSTVALUE_CONT, @PM_COSTVALUE_CONT_TOT, @TD_LINE_QTY, "& _ 
                "@TD_LINE_QTY_CONT, @TD_LINE_QTY_CONT_TOT, @O_STOCK, @SELL_OFF, @TD_DISCOUNT_AMOUNT, "& _ 
                "@TD_DISCOUNT_AMOUNT_TOT, @TD_LINE_VALUE_EXCLUSIVE, @TD_LINE_VALUE_EXCLUSIVE_CONT, "& _ 
                "@TD_LINE_VALUE_EXCLUSIVE_CONT_TO, @TD_GROSS_PROFIT, @TD_GROSS_PROFIT_CONT, "& _ 
                "@TD_GROSS_PROFIT_CONT_TOT, @TD_GROSS_PROFIT_PERCENT, @TD_LINE_VALUE_EXCLUSIVE_4WK, "& _ 
                "@TD_LINE_VALUE_EXCLUSIVE_4WK_TOT, @SELL_OFF_4WK, @SELL_OFF_4WK_TOT, @TD_LINE_VALUE_EXCLUSIVE_18WK, "& _ 
                "@TD_LINE_VALUE_EXCLUSIVE_18WK_TO, @WEEK_FWD_CVR, @WEEK_FWD_CVR_TOT, @MONTH_FWD_CVR, "& _ 
                "@MONTH_FWD_CVR_TOT, @CATNUM, @PL_QTYONHAND_SUB, @PM_RETAILVALUE_SUB, @PM_COSTVALUE_SUB, "& _ 
                "@TD_LINE_QTY_SUB, @TD_DISCOUNT_AMOUNT_SUB, @TD_LINE_VALUE_EXCLUSIVE_SUB, @TD_GROSS_PROFIT_SUB, "& _ 
                "@TD_LINE_VALUE_EXCLUSIVE_4WK_SUB, @SELL_OFF_4WK_SUB, @TD_LINE_VALUE_EXCLUSIVE_18WK_SU, "& _ 
                "@WEEK_FWD_CVR_SUB, @MONTH_FWD_CVR_SUB, @O_STOCK_RAND, @SELL_OFF_RAND, @TD_LINE_QTY_MTD, "& _ 
                "@TD_LINE_QTY_MTD_SUB, @TD_LINE_QTY_MTD_TOT, @TD_LINE_VALUE_EXCLUSIVE_MTD, "& _ 
                "@TD_LINE_VALUE_EXCLUSIVE_MTD_SUB, @TD_LINE_VALUE_EXCLUSIVE_MTD_TOT)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.FirebirdSql.Data.FirebirdClient.FbParameter = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@C4_CT_NAME_C4_CT_CODE"
            param.Size = 50
            param.IsNullable = true
            param.SourceColumn = "C4_CT_NAME_C4_CT_CODE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_QTYONHAND"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PL_QTYONHAND"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_QTYONHAND_CONT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PL_QTYONHAND_CONT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_QTYONHAND_CONT_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PL_QTYONHAND_CONT_TOT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PM_RETAILVALUE"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PM_RETAILVALUE"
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
            param.ParameterName = "@PM_COSTVALUE"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PM_COSTVALUE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PM_COSTVALUE_CONT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PM_COSTVALUE_CONT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PM_COSTVALUE_CONT_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PM_COSTVALUE_CONT_TOT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_QTY"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_QTY"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_QTY_CONT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_QTY_CONT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_QTY_CONT_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_QTY_CONT_TOT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@O_STOCK"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "O_STOCK"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@SELL_OFF"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "SELL_OFF"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_DISCOUNT_AMOUNT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_DISCOUNT_AMOUNT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_DISCOUNT_AMOUNT_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_DISCOUNT_AMOUNT_TOT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE_CONT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE_CONT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE_CONT_TO"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE_CONT_TO"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFIT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFIT_CONT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT_CONT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFIT_CONT_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT_CONT_TOT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFIT_PERCENT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT_PERCENT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE_4WK"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE_4WK"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE_4WK_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE_4WK_TOT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@SELL_OFF_4WK"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "SELL_OFF_4WK"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@SELL_OFF_4WK_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "SELL_OFF_4WK_TOT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE_18WK"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE_18WK"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE_18WK_TO"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE_18WK_TO"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@WEEK_FWD_CVR"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "WEEK_FWD_CVR"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@WEEK_FWD_CVR_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "WEEK_FWD_CVR_TOT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@MONTH_FWD_CVR"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "MONTH_FWD_CVR"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@MONTH_FWD_CVR_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "MONTH_FWD_CVR_TOT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@CATNUM"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "CATNUM"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_QTYONHAND_SUB"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PL_QTYONHAND_SUB"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PM_RETAILVALUE_SUB"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PM_RETAILVALUE_SUB"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PM_COSTVALUE_SUB"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PM_COSTVALUE_SUB"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_QTY_SUB"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_QTY_SUB"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_DISCOUNT_AMOUNT_SUB"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_DISCOUNT_AMOUNT_SUB"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE_SUB"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE_SUB"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFIT_SUB"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT_SUB"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE_4WK_SUB"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE_4WK_SUB"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@SELL_OFF_4WK_SUB"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "SELL_OFF_4WK_SUB"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE_18WK_SU"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE_18WK_SU"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@WEEK_FWD_CVR_SUB"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "WEEK_FWD_CVR_SUB"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@MONTH_FWD_CVR_SUB"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "MONTH_FWD_CVR_SUB"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@O_STOCK_RAND"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "O_STOCK_RAND"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@SELL_OFF_RAND"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "SELL_OFF_RAND"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_QTY_MTD"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_QTY_MTD"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_QTY_MTD_SUB"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_QTY_MTD_SUB"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_QTY_MTD_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_QTY_MTD_TOT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE_MTD"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE_MTD"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE_MTD_SUB"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE_MTD_SUB"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE_MTD_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE_MTD_TOT"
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
            Me._commandCollection(0).CommandText = "SELECT ""C4_CT_NAME_C4_CT_CODE"", ""PL_QTYONHAND"", ""PL_QTYONHAND_CONT"", "& _ 
                """PL_QTYONHAND_CONT_TOT"", ""PM_RETAILVALUE"", ""PM_RETAILVALUE_CONT"", "& _ 
                """PM_RETAILVALUE_CONT_TOT"", ""PM_COSTVALUE"", ""PM_COSTVALUE_CONT"", ""PM_COSTVALUE_CONT_TOT"", "& _ 
                """TD_LINE_QTY"", ""TD_LINE_QTY_CONT"", ""TD_LINE_QTY_CONT_TOT"", ""O_STOCK"", ""SELL_OFF"", "& _ 
                """TD_DISCOUNT_AMOUNT"", ""TD_DISCOUNT_AMOUNT_TOT"", ""TD_LINE_VALUE_EXCLUSIVE"", "& _ 
                """TD_LINE_VALUE_EXCLUSIVE_CONT"", ""TD_LINE_VALUE_EXCLUSIVE_CONT_TO"", ""TD_GROSS_PROFIT"", "& _ 
                """TD_GROSS_PROFIT_CONT"", ""TD_GROSS_PROFIT_CONT_TOT"", ""TD_GROSS_PROFIT_PERCENT"", "& _ 
                """TD_LINE_VALUE_EXCLUSIVE_4WK"", ""TD_LINE_VALUE_EXCLUSIVE_4WK_TOT"", ""SELL_OFF_4WK"", "& _ 
                """SELL_OFF_4WK_TOT"", ""TD_LINE_VALUE_EXCLUSIVE_18WK"", ""TD_LINE_VALUE_EXCLUSIVE_18WK_TO"", "& _ 
                """WEEK_FWD_CVR"", ""WEEK_FWD_CVR_TOT"", ""MONTH_FWD_CVR"", ""MONTH_FWD_CVR_TOT"", ""CATNUM"", "& _ 
                """PL_QTYONHAND_SUB"", ""PM_RETAILVALUE_SUB"", ""PM_COSTVALUE_SUB"", ""TD_LINE_QTY_SUB"", "& _ 
                """TD_DISCOUNT_AMOUNT_SUB"", ""TD_LINE_VALUE_EXCLUSIVE_SUB"", ""TD_GROSS_PROFIT_SUB"", "& _ 
                """TD_LINE_VALUE_EXCLUSIVE_4WK_SUB"", ""SELL_OFF_4WK_SUB"", ""TD_LINE_VALUE_EXCLUSIVE_18WK_SU"", "& _ 
                """WEEK_FWD_CVR_SUB"", ""MONTH_FWD_CVR_SUB"", ""O_STOCK_RAND"", ""SELL_OFF_RAND"", "& _ 
                """TD_LINE_QTY_MTD"", ""TD_LINE_QTY_MTD_SUB"", ""TD_LINE_QTY_MTD_TOT"", "& _ 
                """TD_LINE_VALUE_EXCLUSIVE_MTD"", ""TD_LINE_VALUE_EXCLUSIVE_MTD_SUB"", "& _ 
                """TD_LINE_VALUE_EXCLUSIVE_MTD_TOT"" FROM ""RPT_SALESMARGINBYSEASONPT"""
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DSSyteRo.RPT_SALESMARGINBYSEASONPTDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As DSSyteRo.RPT_SALESMARGINBYSEASONPTDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As DSSyteRo.RPT_SALESMARGINBYSEASONPTDataTable = New DSSyteRo.RPT_SALESMARGINBYSEASONPTDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As DSSyteRo.RPT_SALESMARGINBYSEASONPTDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As DSSyteRo) As Integer
            Return Me.Adapter.Update(dataSet, "RPT_SALESMARGINBYSEASONPT")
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
        Public Overloads Overridable Function Insert(ByVal C4_CT_NAME_C4_CT_CODE As String, ByVal PL_QTYONHAND As String, ByVal PL_QTYONHAND_CONT As String, ByVal PL_QTYONHAND_CONT_TOT As String, ByVal PM_RETAILVALUE As String, ByVal PM_RETAILVALUE_CONT As String, ByVal PM_RETAILVALUE_CONT_TOT As String, ByVal PM_COSTVALUE As String, ByVal PM_COSTVALUE_CONT As String, ByVal PM_COSTVALUE_CONT_TOT As String, ByVal TD_LINE_QTY As String, ByVal TD_LINE_QTY_CONT As String, ByVal TD_LINE_QTY_CONT_TOT As String, ByVal O_STOCK As String, ByVal SELL_OFF As String, ByVal TD_DISCOUNT_AMOUNT As String, ByVal TD_DISCOUNT_AMOUNT_TOT As String, ByVal TD_LINE_VALUE_EXCLUSIVE As String, ByVal TD_LINE_VALUE_EXCLUSIVE_CONT As String, ByVal TD_LINE_VALUE_EXCLUSIVE_CONT_TO As String, ByVal TD_GROSS_PROFIT As String, ByVal TD_GROSS_PROFIT_CONT As String, ByVal TD_GROSS_PROFIT_CONT_TOT As String, ByVal TD_GROSS_PROFIT_PERCENT As String, ByVal TD_LINE_VALUE_EXCLUSIVE_4WK As String, ByVal TD_LINE_VALUE_EXCLUSIVE_4WK_TOT As String, ByVal SELL_OFF_4WK As String, ByVal SELL_OFF_4WK_TOT As String, ByVal TD_LINE_VALUE_EXCLUSIVE_18WK As String, ByVal TD_LINE_VALUE_EXCLUSIVE_18WK_TO As String, ByVal WEEK_FWD_CVR As String, ByVal WEEK_FWD_CVR_TOT As String, ByVal MONTH_FWD_CVR As String, ByVal MONTH_FWD_CVR_TOT As String, ByVal CATNUM As String, ByVal PL_QTYONHAND_SUB As String, ByVal PM_RETAILVALUE_SUB As String, ByVal PM_COSTVALUE_SUB As String, ByVal TD_LINE_QTY_SUB As String, ByVal TD_DISCOUNT_AMOUNT_SUB As String, ByVal TD_LINE_VALUE_EXCLUSIVE_SUB As String, ByVal TD_GROSS_PROFIT_SUB As String, ByVal TD_LINE_VALUE_EXCLUSIVE_4WK_SUB As String, ByVal SELL_OFF_4WK_SUB As String, ByVal TD_LINE_VALUE_EXCLUSIVE_18WK_SU As String, ByVal WEEK_FWD_CVR_SUB As String, ByVal MONTH_FWD_CVR_SUB As String, ByVal O_STOCK_RAND As String, ByVal SELL_OFF_RAND As String, ByVal TD_LINE_QTY_MTD As String, ByVal TD_LINE_QTY_MTD_SUB As String, ByVal TD_LINE_QTY_MTD_TOT As String, ByVal TD_LINE_VALUE_EXCLUSIVE_MTD As String, ByVal TD_LINE_VALUE_EXCLUSIVE_MTD_SUB As String, ByVal TD_LINE_VALUE_EXCLUSIVE_MTD_TOT As String) As Integer
            If (C4_CT_NAME_C4_CT_CODE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(C4_CT_NAME_C4_CT_CODE,String)
            End If
            If (PL_QTYONHAND Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(PL_QTYONHAND,String)
            End If
            If (PL_QTYONHAND_CONT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(PL_QTYONHAND_CONT,String)
            End If
            If (PL_QTYONHAND_CONT_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(PL_QTYONHAND_CONT_TOT,String)
            End If
            If (PM_RETAILVALUE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(PM_RETAILVALUE,String)
            End If
            If (PM_RETAILVALUE_CONT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(PM_RETAILVALUE_CONT,String)
            End If
            If (PM_RETAILVALUE_CONT_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(PM_RETAILVALUE_CONT_TOT,String)
            End If
            If (PM_COSTVALUE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(PM_COSTVALUE,String)
            End If
            If (PM_COSTVALUE_CONT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(PM_COSTVALUE_CONT,String)
            End If
            If (PM_COSTVALUE_CONT_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(PM_COSTVALUE_CONT_TOT,String)
            End If
            If (TD_LINE_QTY Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(TD_LINE_QTY,String)
            End If
            If (TD_LINE_QTY_CONT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(TD_LINE_QTY_CONT,String)
            End If
            If (TD_LINE_QTY_CONT_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(TD_LINE_QTY_CONT_TOT,String)
            End If
            If (O_STOCK Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(O_STOCK,String)
            End If
            If (SELL_OFF Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(SELL_OFF,String)
            End If
            If (TD_DISCOUNT_AMOUNT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(TD_DISCOUNT_AMOUNT,String)
            End If
            If (TD_DISCOUNT_AMOUNT_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(TD_DISCOUNT_AMOUNT_TOT,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(TD_LINE_VALUE_EXCLUSIVE,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE_CONT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(TD_LINE_VALUE_EXCLUSIVE_CONT,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE_CONT_TO Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(TD_LINE_VALUE_EXCLUSIVE_CONT_TO,String)
            End If
            If (TD_GROSS_PROFIT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(TD_GROSS_PROFIT,String)
            End If
            If (TD_GROSS_PROFIT_CONT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(TD_GROSS_PROFIT_CONT,String)
            End If
            If (TD_GROSS_PROFIT_CONT_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(TD_GROSS_PROFIT_CONT_TOT,String)
            End If
            If (TD_GROSS_PROFIT_PERCENT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(TD_GROSS_PROFIT_PERCENT,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE_4WK Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(TD_LINE_VALUE_EXCLUSIVE_4WK,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE_4WK_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(TD_LINE_VALUE_EXCLUSIVE_4WK_TOT,String)
            End If
            If (SELL_OFF_4WK Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(SELL_OFF_4WK,String)
            End If
            If (SELL_OFF_4WK_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(SELL_OFF_4WK_TOT,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE_18WK Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(TD_LINE_VALUE_EXCLUSIVE_18WK,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE_18WK_TO Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(TD_LINE_VALUE_EXCLUSIVE_18WK_TO,String)
            End If
            If (WEEK_FWD_CVR Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(WEEK_FWD_CVR,String)
            End If
            If (WEEK_FWD_CVR_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(WEEK_FWD_CVR_TOT,String)
            End If
            If (MONTH_FWD_CVR Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(MONTH_FWD_CVR,String)
            End If
            If (MONTH_FWD_CVR_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(MONTH_FWD_CVR_TOT,String)
            End If
            If (CATNUM Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(CATNUM,String)
            End If
            If (PL_QTYONHAND_SUB Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(PL_QTYONHAND_SUB,String)
            End If
            If (PM_RETAILVALUE_SUB Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(PM_RETAILVALUE_SUB,String)
            End If
            If (PM_COSTVALUE_SUB Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(PM_COSTVALUE_SUB,String)
            End If
            If (TD_LINE_QTY_SUB Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(TD_LINE_QTY_SUB,String)
            End If
            If (TD_DISCOUNT_AMOUNT_SUB Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(TD_DISCOUNT_AMOUNT_SUB,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE_SUB Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(TD_LINE_VALUE_EXCLUSIVE_SUB,String)
            End If
            If (TD_GROSS_PROFIT_SUB Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(TD_GROSS_PROFIT_SUB,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE_4WK_SUB Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(TD_LINE_VALUE_EXCLUSIVE_4WK_SUB,String)
            End If
            If (SELL_OFF_4WK_SUB Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(SELL_OFF_4WK_SUB,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE_18WK_SU Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(TD_LINE_VALUE_EXCLUSIVE_18WK_SU,String)
            End If
            If (WEEK_FWD_CVR_SUB Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(WEEK_FWD_CVR_SUB,String)
            End If
            If (MONTH_FWD_CVR_SUB Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(MONTH_FWD_CVR_SUB,String)
            End If
            If (O_STOCK_RAND Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(O_STOCK_RAND,String)
            End If
            If (SELL_OFF_RAND Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(SELL_OFF_RAND,String)
            End If
            If (TD_LINE_QTY_MTD Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(TD_LINE_QTY_MTD,String)
            End If
            If (TD_LINE_QTY_MTD_SUB Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(TD_LINE_QTY_MTD_SUB,String)
            End If
            If (TD_LINE_QTY_MTD_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(TD_LINE_QTY_MTD_TOT,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE_MTD Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(TD_LINE_VALUE_EXCLUSIVE_MTD,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE_MTD_SUB Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(TD_LINE_VALUE_EXCLUSIVE_MTD_SUB,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE_MTD_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(TD_LINE_VALUE_EXCLUSIVE_MTD_TOT,String)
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
