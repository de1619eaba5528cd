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
    Public Class RPT_INVENTORYREPLENISHMENTTableAdapter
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
            tableMapping.DataSetTable = "RPT_INVENTORYREPLENISHMENT"
            tableMapping.ColumnMappings.Add("TD_LINENO", "TD_LINENO")
            tableMapping.ColumnMappings.Add("TD_PRODUCTCODE", "TD_PRODUCTCODE")
            tableMapping.ColumnMappings.Add("TD_SUBTYPE1", "TD_SUBTYPE1")
            tableMapping.ColumnMappings.Add("TD_SUBTYPE2", "TD_SUBTYPE2")
            tableMapping.ColumnMappings.Add("TD_DESCRIPTION", "TD_DESCRIPTION")
            tableMapping.ColumnMappings.Add("PL_QTYONHAND_GLO", "PL_QTYONHAND_GLO")
            tableMapping.ColumnMappings.Add("PL_QTYONHAND_RET", "PL_QTYONHAND_RET")
            tableMapping.ColumnMappings.Add("PL_QTYONHAND_STO", "PL_QTYONHAND_STO")
            tableMapping.ColumnMappings.Add("PL_QTYONHAND_TOT", "PL_QTYONHAND_TOT")
            tableMapping.ColumnMappings.Add("TD_LINE_QTY", "TD_LINE_QTY")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE_EXCLUSIVE", "TD_LINE_VALUE_EXCLUSIVE")
            tableMapping.ColumnMappings.Add("TD_LINE_VALUE", "TD_LINE_VALUE")
            tableMapping.ColumnMappings.Add("TD_COST_VALUE", "TD_COST_VALUE")
            tableMapping.ColumnMappings.Add("TD_GROSS_PROFIT", "TD_GROSS_PROFIT")
            tableMapping.ColumnMappings.Add("GPPERCENT", "GPPERCENT")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.InsertCommand = New Global.FirebirdSql.Data.FirebirdClient.FbCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO ""RPT_INVENTORYREPLENISHMENT"" (""TD_LINENO"", ""TD_PRODUCTCODE"", ""TD_SUBT"& _ 
                "YPE1"", ""TD_SUBTYPE2"", ""TD_DESCRIPTION"", ""PL_QTYONHAND_GLO"", ""PL_QTYONHAND_RET"", """& _ 
                "PL_QTYONHAND_STO"", ""PL_QTYONHAND_TOT"", ""TD_LINE_QTY"", ""TD_LINE_VALUE_EXCLUSIVE"", """& _ 
                "TD_LINE_VALUE"", ""TD_COST_VALUE"", ""TD_GROSS_PROFIT"", ""GPPERCENT"") VALUES (@TD_LINENO"& _ 
                ", @TD_PRODUCTCODE, @TD_SUBTYPE1, @TD_SUBTYPE2, @TD_DESCRIPTION, @PL_QTYONHAND_GLO,"& _ 
                " @PL_QTYONHAND_RET, @PL_QTYONHAND_STO, @PL_QTYONHAND_TOT, @TD_LINE_QTY, @TD_LINE_V"& _ 
                "ALUE_EXCLUSIVE, @TD_LINE_VALUE, @TD_COST_VALUE, @TD_GROSS_PROFIT, @GPPERCENT)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.FirebirdSql.Data.FirebirdClient.FbParameter = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINENO"
            param.Size = 5
            param.IsNullable = true
            param.SourceColumn = "TD_LINENO"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_PRODUCTCODE"
            param.Size = 25
            param.IsNullable = true
            param.SourceColumn = "TD_PRODUCTCODE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_SUBTYPE1"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_SUBTYPE1"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_SUBTYPE2"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_SUBTYPE2"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_DESCRIPTION"
            param.Size = 50
            param.IsNullable = true
            param.SourceColumn = "TD_DESCRIPTION"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_QTYONHAND_GLO"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PL_QTYONHAND_GLO"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_QTYONHAND_RET"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PL_QTYONHAND_RET"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_QTYONHAND_STO"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PL_QTYONHAND_STO"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_QTYONHAND_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PL_QTYONHAND_TOT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_QTY"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_QTY"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_COST_VALUE"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_COST_VALUE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFIT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@GPPERCENT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "GPPERCENT"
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
            Me._commandCollection(0).CommandText = "SELECT ""TD_LINENO"", ""TD_PRODUCTCODE"", ""TD_SUBTYPE1"", ""TD_SUBTYPE2"", ""TD_DESCR"& _ 
                "IPTION"", ""PL_QTYONHAND_GLO"", ""PL_QTYONHAND_RET"", ""PL_QTYONHAND_STO"", ""PL_QTYONHAND"& _ 
                "_TOT"", ""TD_LINE_QTY"", ""TD_LINE_VALUE_EXCLUSIVE"", ""TD_LINE_VALUE"", ""TD_COST_VALUE"","& _ 
                " ""TD_GROSS_PROFIT"", ""GPPERCENT"" FROM ""RPT_INVENTORYREPLENISHMENT"""
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DSSyteRo.RPT_INVENTORYREPLENISHMENTDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As DSSyteRo.RPT_INVENTORYREPLENISHMENTDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As DSSyteRo.RPT_INVENTORYREPLENISHMENTDataTable = New DSSyteRo.RPT_INVENTORYREPLENISHMENTDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As DSSyteRo.RPT_INVENTORYREPLENISHMENTDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As DSSyteRo) As Integer
            Return Me.Adapter.Update(dataSet, "RPT_INVENTORYREPLENISHMENT")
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
        Public Overloads Overridable Function Insert(ByVal TD_LINENO As String, ByVal TD_PRODUCTCODE As String, ByVal TD_SUBTYPE1 As String, ByVal TD_SUBTYPE2 As String, ByVal TD_DESCRIPTION As String, ByVal PL_QTYONHAND_GLO As String, ByVal PL_QTYONHAND_RET As String, ByVal PL_QTYONHAND_STO As String, ByVal PL_QTYONHAND_TOT As String, ByVal TD_LINE_QTY As String, ByVal TD_LINE_VALUE_EXCLUSIVE As String, ByVal TD_LINE_VALUE As String, ByVal TD_COST_VALUE As String, ByVal TD_GROSS_PROFIT As String, ByVal GPPERCENT As String) As Integer
            If (TD_LINENO Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(TD_LINENO,String)
            End If
            If (TD_PRODUCTCODE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(TD_PRODUCTCODE,String)
            End If
            If (TD_SUBTYPE1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(TD_SUBTYPE1,String)
            End If
            If (TD_SUBTYPE2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(TD_SUBTYPE2,String)
            End If
            If (TD_DESCRIPTION Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(TD_DESCRIPTION,String)
            End If
            If (PL_QTYONHAND_GLO Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(PL_QTYONHAND_GLO,String)
            End If
            If (PL_QTYONHAND_RET Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(PL_QTYONHAND_RET,String)
            End If
            If (PL_QTYONHAND_STO Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(PL_QTYONHAND_STO,String)
            End If
            If (PL_QTYONHAND_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(PL_QTYONHAND_TOT,String)
            End If
            If (TD_LINE_QTY Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(TD_LINE_QTY,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(TD_LINE_VALUE_EXCLUSIVE,String)
            End If
            If (TD_LINE_VALUE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(TD_LINE_VALUE,String)
            End If
            If (TD_COST_VALUE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(TD_COST_VALUE,String)
            End If
            If (TD_GROSS_PROFIT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(TD_GROSS_PROFIT,String)
            End If
            If (GPPERCENT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(GPPERCENT,String)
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
