Option Strict Off
Option Explicit On

Namespace DSSyteRoTableAdapters

    <Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.ComponentModel.ToolboxItem(True), _
     Global.System.ComponentModel.DataObjectAttribute(True), _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"), _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
    Public Class RPT_UEPRICEANDDISCOUNTOVERRIDETableAdapter
        Inherits Global.System.ComponentModel.Component

        Private WithEvents _adapter As Global.FirebirdSql.Data.FirebirdClient.FbDataAdapter

        Private _connection As Global.FirebirdSql.Data.FirebirdClient.FbConnection

        Private _transaction As Global.FirebirdSql.Data.FirebirdClient.FbTransaction

        Private _commandCollection() As Global.FirebirdSql.Data.FirebirdClient.FbCommand

        Private _clearBeforeFill As Boolean

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub New()
            MyBase.New()
            Me.ClearBeforeFill = True
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Friend ReadOnly Property Adapter() As Global.FirebirdSql.Data.FirebirdClient.FbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter()
                End If
                Return Me._adapter
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Property Connection() As Global.FirebirdSql.Data.FirebirdClient.FbConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection()
                End If
                Return Me._connection
            End Get
            Set(value As Global.FirebirdSql.Data.FirebirdClient.FbConnection)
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
                        CType(Me.CommandCollection(i), Global.FirebirdSql.Data.FirebirdClient.FbCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Property Transaction() As Global.FirebirdSql.Data.FirebirdClient.FbTransaction
            Get
                Return Me._transaction
            End Get
            Set(value As Global.FirebirdSql.Data.FirebirdClient.FbTransaction)
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing) _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing) _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing) _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected ReadOnly Property CommandCollection() As Global.FirebirdSql.Data.FirebirdClient.FbCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection()
                End If
                Return Me._commandCollection
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set(value As Boolean)
                Me._clearBeforeFill = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Private Sub InitAdapter()
            Me._adapter = New Global.FirebirdSql.Data.FirebirdClient.FbDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "RPT_UEPRICEANDDISCOUNTOVERRIDE"
            tableMapping.ColumnMappings.Add("SR_NAME", "SR_NAME")
            tableMapping.ColumnMappings.Add("C2_CT_NAME_C2_CT_CODE", "C2_CT_NAME_C2_CT_CODE")
            tableMapping.ColumnMappings.Add("TH_TRANSACTION_DATE", "TH_TRANSACTION_DATE")
            tableMapping.ColumnMappings.Add("TD_PRODUCTCODE", "TD_PRODUCTCODE")
            tableMapping.ColumnMappings.Add("TD_DESCRIPTION", "TD_DESCRIPTION")
            tableMapping.ColumnMappings.Add("TD_QTY", "TD_QTY")
            tableMapping.ColumnMappings.Add("TD_COST_PRICE", "TD_COST_PRICE")
            tableMapping.ColumnMappings.Add("TD_ORIGINAL_RETAIL_PRICE", "TD_ORIGINAL_RETAIL_PRICE")
            tableMapping.ColumnMappings.Add("TD_RETAIL_PRICE", "TD_RETAIL_PRICE")
            tableMapping.ColumnMappings.Add("TD_ORIGINAL_DISCOUNT_AMOUNT", "TD_ORIGINAL_DISCOUNT_AMOUNT")
            tableMapping.ColumnMappings.Add("TD_DISCOUNT_AMOUNT", "TD_DISCOUNT_AMOUNT")
            tableMapping.ColumnMappings.Add("TD_MARKUP_CHANGE", "TD_MARKUP_CHANGE")
            tableMapping.ColumnMappings.Add("TD_VALUE_CHANGE", "TD_VALUE_CHANGE")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.InsertCommand = New Global.FirebirdSql.Data.FirebirdClient.FbCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO ""RPT_UEPRICEANDDISCOUNTOVERRIDE"" (""SR_NAME"", ""C2_CT_NAME_C2_CT_CODE"", ""T" & _
                "H_TRANSACTION_DATE"", ""TD_PRODUCTCODE"", ""TD_DESCRIPTION"", ""TD_QTY"", ""TD_COST_PRICE"", """ & _
                "TD_ORIGINAL_RETAIL_PRICE"", ""TD_RETAIL_PRICE"", ""TD_ORIGINAL_DISCOUNT_AMOUNT"", ""TD_DISC" & _
                "OUNT_AMOUNT"", ""TD_MARKUP_CHANGE"", ""TD_VALUE_CHANGE"") VALUES (@SR_NAME, @C2_CT_NAME_C2" & _
                "_CT_CODE, @TH_TRANSACTION_DATE, @TD_PRODUCTCODE, @TD_DESCRIPTION, @TD_QTY, @TD_COST_PRI" & _
                "CE, @TD_ORIGINAL_RETAIL_PRICE, @TD_RETAIL_PRICE, @TD_ORIGINAL_DISCOUNT_AMOUNT, @TD_DISCO" & _
                "UNT_AMOUNT, @TD_MARKUP_CHANGE, @TD_VALUE_CHANGE)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.FirebirdSql.Data.FirebirdClient.FbParameter = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@SR_NAME"
            param.Size = 50
            param.IsNullable = True
            param.SourceColumn = "SR_NAME"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@C2_CT_NAME_C2_CT_CODE"
            param.Size = 50
            param.IsNullable = True
            param.SourceColumn = "C2_CT_NAME_C2_CT_CODE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TH_TRANSACTION_DATE"
            param.DbType = Global.System.Data.DbType.[Date]
            param.Size = 4
            param.IsNullable = True
            param.SourceColumn = "TH_TRANSACTION_DATE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_PRODUCTCODE"
            param.Size = 30
            param.IsNullable = True
            param.SourceColumn = "TD_PRODUCTCODE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_DESCRIPTION"
            param.Size = 50
            param.IsNullable = True
            param.SourceColumn = "TD_DESCRIPTION"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_QTY"
            param.Size = 10
            param.IsNullable = True
            param.SourceColumn = "TD_QTY"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_COST_PRICE"
            param.Size = 30
            param.IsNullable = True
            param.SourceColumn = "TD_COST_PRICE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_ORIGINAL_RETAIL_PRICE"
            param.Size = 30
            param.IsNullable = True
            param.SourceColumn = "TD_ORIGINAL_RETAIL_PRICE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_RETAIL_PRICE"
            param.Size = 30
            param.IsNullable = True
            param.SourceColumn = "TD_RETAIL_PRICE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_ORIGINAL_DISCOUNT_AMOUNT"
            param.Size = 30
            param.IsNullable = True
            param.SourceColumn = "TD_ORIGINAL_DISCOUNT_AMOUNT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_DISCOUNT_AMOUNT"
            param.Size = 30
            param.IsNullable = True
            param.SourceColumn = "TD_DISCOUNT_AMOUNT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_MARKUP_CHANGE"
            param.Size = 30
            param.IsNullable = True
            param.SourceColumn = "TD_MARKUP_CHANGE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_VALUE_CHANGE"
            param.Size = 30
            param.IsNullable = True
            param.SourceColumn = "TD_VALUE_CHANGE"
            Me._adapter.InsertCommand.Parameters.Add(param)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Private Sub InitConnection()
            Me._connection = New Global.FirebirdSql.Data.FirebirdClient.FbConnection()
            Me._connection.ConnectionString = Global.SyteRo.My.MySettings.Default.CSSyteRo
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.FirebirdSql.Data.FirebirdClient.FbCommand(0) {}
            Me._commandCollection(0) = New Global.FirebirdSql.Data.FirebirdClient.FbCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT ""SR_NAME"", ""C2_CT_NAME_C2_CT_CODE"", ""TH_TRANSACTION_DATE"", ""TD_PRODUCTCODE"", ""T" & _
                "D_DESCRIPTION"", ""TD_QTY"", ""TD_COST_PRICE"", ""TD_ORIGINAL_RETAIL_PRICE"", ""TD_RETAIL_PR" & _
                "ICE"", ""TD_ORIGINAL_DISCOUNT_AMOUNT"", ""TD_DISCOUNT_AMOUNT"", ""TD_MARKUP_CHANGE"", ""TD_V" & _
                "ALUE_CHANGE"" FROM ""RPT_UEPRICEANDDISCOUNTOVERRIDE"""
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, True)> _
        Public Overridable Overloads Function Fill(ByVal dataTable As DSSyteRo.RPT_UEPRICEANDDISCOUNTOVERRIDEDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = True) Then
                dataTable.Clear()
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], True)> _
        Public Overridable Overloads Function GetData() As DSSyteRo.RPT_UEPRICEANDDISCOUNTOVERRIDEDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As DSSyteRo.RPT_UEPRICEANDDISCOUNTOVERRIDEDataTable = New DSSyteRo.RPT_UEPRICEANDDISCOUNTOVERRIDEDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overridable Overloads Function Update(ByVal dataTable As DSSyteRo.RPT_UEPRICEANDDISCOUNTOVERRIDEDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overridable Overloads Function Update(ByVal dataSet As DSSyteRo) As Integer
            Return Me.Adapter.Update(dataSet, "RPT_UEPRICEANDDISCOUNTOVERRIDE")
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overridable Overloads Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")> _
        Public Overridable Overloads Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"), _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, True)> _
        Public Overridable Overloads Function Insert(ByVal SR_NAME As String, ByVal C2_CT_NAME_C2_CT_CODE As String, ByVal TH_TRANSACTION_DATE As Global.System.Nullable(Of Date), ByVal TD_PRODUCTCODE As String, ByVal TD_DESCRIPTION As String, ByVal TD_QTY As String, ByVal TD_COST_PRICE As String, ByVal TD_ORIGINAL_RETAIL_PRICE As String, ByVal TD_RETAIL_PRICE As String, ByVal TD_ORIGINAL_DISCOUNT_AMOUNT As String, ByVal TD_DISCOUNT_AMOUNT As String, ByVal TD_MARKUP_CHANGE As String, ByVal TD_VALUE_CHANGE As String) As Integer
            If (SR_NAME Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(SR_NAME, String)
            End If
            If (C2_CT_NAME_C2_CT_CODE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(C2_CT_NAME_C2_CT_CODE, String)
            End If
            If (TH_TRANSACTION_DATE.HasValue = True) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(TH_TRANSACTION_DATE.Value, Date)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (TD_PRODUCTCODE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(TD_PRODUCTCODE, String)
            End If
            If (TD_DESCRIPTION Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(TD_DESCRIPTION, String)
            End If
            If (TD_QTY Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(TD_QTY, String)
            End If
            If (TD_COST_PRICE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(TD_COST_PRICE, String)
            End If
            If (TD_ORIGINAL_RETAIL_PRICE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(TD_ORIGINAL_RETAIL_PRICE, String)
            End If
            If (TD_RETAIL_PRICE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(TD_RETAIL_PRICE, String)
            End If
            If (TD_ORIGINAL_DISCOUNT_AMOUNT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(TD_ORIGINAL_DISCOUNT_AMOUNT, String)
            End If
            If (TD_DISCOUNT_AMOUNT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(TD_DISCOUNT_AMOUNT, String)
            End If
            If (TD_MARKUP_CHANGE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(TD_MARKUP_CHANGE, String)
            End If
            If (TD_VALUE_CHANGE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(TD_VALUE_CHANGE, String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open()
            End If
            Try
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close()
                End If
            End Try
        End Function

    End Class

End Namespace
