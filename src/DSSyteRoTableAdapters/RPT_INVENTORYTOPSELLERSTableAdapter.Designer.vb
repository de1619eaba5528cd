Namespace DSSyteRoTableAdapters
    
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.ComponentModel.ToolboxItem(true),  _
     System.ComponentModel.DataObjectAttribute(true),  _
     System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class RPT_INVENTORYTOPSELLERSTableAdapter
        Inherits System.ComponentModel.Component
        
        Private WithEvents _adapter As FirebirdSql.Data.FirebirdClient.FbDataAdapter
        
        Private _connection As FirebirdSql.Data.FirebirdClient.FbConnection
        
        Private _transaction As FirebirdSql.Data.FirebirdClient.FbTransaction
        
        Private _commandCollection() As FirebirdSql.Data.FirebirdClient.FbCommand
        
        Private _clearBeforeFill As Boolean
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As FirebirdSql.Data.FirebirdClient.FbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Connection() As FirebirdSql.Data.FirebirdClient.FbConnection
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
                        CType(Me.CommandCollection(i),FirebirdSql.Data.FirebirdClient.FbCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Transaction() As FirebirdSql.Data.FirebirdClient.FbTransaction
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As FirebirdSql.Data.FirebirdClient.FbCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New FirebirdSql.Data.FirebirdClient.FbDataAdapter()
            Dim tableMapping As System.Data.Common.DataTableMapping = New System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "RPT_INVENTORYTOPSELLERS"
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
            tableMapping.ColumnMappings.Add("TD_QTY_CQ", "TD_QTY_CQ")
            tableMapping.ColumnMappings.Add("TH_TRANSACTION_DATE_CQ", "TH_TRANSACTION_DATE_CQ")
            tableMapping.ColumnMappings.Add("US_NAME_CQ", "US_NAME_CQ")
            tableMapping.ColumnMappings.Add("PB_NAME", "PB_NAME")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.InsertCommand = New FirebirdSql.Data.FirebirdClient.FbCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO ""RPT_INVENTORYTOPSELLERS"" (""TD_LINENO"", ""TD_PRODUCTCODE"", ""TD_SUBT"& _ 
                "YPE1"", ""TD_SUBTYPE2"", ""TD_DESCRIPTION"", ""PL_QTYONHAND_GLO"", ""PL_QTYONHAND_RE"& _ 
                "T"", ""PL_QTYONHAND_STO"", ""PL_QTYONHAND_TOT"", ""TD_LINE_QTY"", ""TD_LINE_VALUE_EX"& _ 
                "CLUSIVE"", ""TD_LINE_VALUE"", ""TD_COST_VALUE"", ""TD_GROSS_PROFIT"", ""GPPERCENT"", ""T"& _ 
                "D_QTY_CQ"", ""TH_TRANSACTION_DATE_CQ"", ""US_NAME_CQ"", ""PB_NAME"") VALUES (@TD_LINENO,"& _ 
                " @TD_PRODUCTCODE, @TD_SUBTYPE1, @TD_SUBTYPE2, @TD_DESCRIPTION, @PL_QTYONHAND_GLO, "& _ 
                "@PL_QTYONHAND_RET, @PL_QTYONHAND_STO, @PL_QTYONHAND_TOT, @TD_LINE_QTY, @TD_LINE_V"& _ 
                "ALUE_EXCLUSIVE, @TD_LINE_VALUE, @TD_COST_VALUE, @TD_GROSS_PROFIT, @GPPERCENT, @TD"& _ 
                "_QTY_CQ, @TH_TRANSACTION_DATE_CQ, @US_NAME_CQ, @PB_NAME)"
            Me._adapter.InsertCommand.CommandType = System.Data.CommandType.Text
            Dim param As FirebirdSql.Data.FirebirdClient.FbParameter = New FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINENO"
            param.Size = 5
            param.IsNullable = true
            param.SourceColumn = "TD_LINENO"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_PRODUCTCODE"
            param.Size = 25
            param.IsNullable = true
            param.SourceColumn = "TD_PRODUCTCODE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_SUBTYPE1"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_SUBTYPE1"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_SUBTYPE2"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_SUBTYPE2"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_DESCRIPTION"
            param.Size = 50
            param.IsNullable = true
            param.SourceColumn = "TD_DESCRIPTION"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_QTYONHAND_GLO"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PL_QTYONHAND_GLO"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_QTYONHAND_RET"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PL_QTYONHAND_RET"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_QTYONHAND_STO"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PL_QTYONHAND_STO"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PL_QTYONHAND_TOT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PL_QTYONHAND_TOT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_QTY"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_QTY"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE_EXCLUSIVE"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE_EXCLUSIVE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_LINE_VALUE"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_LINE_VALUE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_COST_VALUE"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_COST_VALUE"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_GROSS_PROFIT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TD_GROSS_PROFIT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@GPPERCENT"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "GPPERCENT"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TD_QTY_CQ"
            param.Size = 15
            param.IsNullable = true
            param.SourceColumn = "TD_QTY_CQ"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@TH_TRANSACTION_DATE_CQ"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "TH_TRANSACTION_DATE_CQ"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@US_NAME_CQ"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "US_NAME_CQ"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New FirebirdSql.Data.FirebirdClient.FbParameter()
            param.ParameterName = "@PB_NAME"
            param.Size = 30
            param.IsNullable = true
            param.SourceColumn = "PB_NAME"
            Me._adapter.InsertCommand.Parameters.Add(param)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New FirebirdSql.Data.FirebirdClient.FbConnection()
            Me._connection.ConnectionString = My.MySettings.Default.CSSyteRo
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New FirebirdSql.Data.FirebirdClient.FbCommand(0) {}
            Me._commandCollection(0) = New FirebirdSql.Data.FirebirdClient.FbCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT ""TD_LINENO"", ""TD_PRODUCTCODE"", ""TD_SUBTYPE1"", ""TD_SUBTYPE2"", ""TD_DESC"& _ 
                "RIPTION"", ""PL_QTYONHAND_GLO"", ""PL_QTYONHAND_RET"", ""PL_QTYONHAND_STO"", ""PL_QTYON"& _ 
                "HAND_TOT"", ""TD_LINE_QTY"", ""TD_LINE_VALUE_EXCLUSIVE"", ""TD_LINE_VALUE"", ""TD_COST_"& _ 
                "VALUE"", ""TD_GROSS_PROFIT"", ""GPPERCENT"", ""TD_QTY_CQ"", ""TH_TRANSACTION_DATE_CQ"", """& _ 
                "US_NAME_CQ"", ""PB_NAME"" FROM ""RPT_INVENTORYTOPSELLERS"""
            Me._commandCollection(0).CommandType = System.Data.CommandType.Text
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Fill,  _
            true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DSSyteRo.RPT_INVENTORYTOPSELLERSDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.[Select],  _
            true)>  _
        Public Overloads Overridable Function GetData() As DSSyteRo.RPT_INVENTORYTOPSELLERSDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As DSSyteRo.RPT_INVENTORYTOPSELLERSDataTable = New DSSyteRo.RPT_INVENTORYTOPSELLERSDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As DSSyteRo.RPT_INVENTORYTOPSELLERSDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As DSSyteRo) As Integer
            Return Me.Adapter.Update(dataSet, "RPT_INVENTORYTOPSELLERS")
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New System.Data.DataRow() {dataRow})
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Insert,  _
            true)>  _
        Public Overloads Overridable Function Insert(ByVal TD_LINENO As String, ByVal TD_PRODUCTCODE As String, ByVal TD_SUBTYPE1 As String, ByVal TD_SUBTYPE2 As String, ByVal TD_DESCRIPTION As String, ByVal PL_QTYONHAND_GLO As String, ByVal PL_QTYONHAND_RET As String, ByVal PL_QTYONHAND_STO As String, ByVal PL_QTYONHAND_TOT As String, ByVal TD_LINE_QTY As String, ByVal TD_LINE_VALUE_EXCLUSIVE As String, ByVal TD_LINE_VALUE As String, ByVal TD_COST_VALUE As String, ByVal TD_GROSS_PROFIT As String, ByVal GPPERCENT As String, ByVal TD_QTY_CQ As String, ByVal TH_TRANSACTION_DATE_CQ As String, ByVal US_NAME_CQ As String, ByVal PB_NAME As String) As Integer
            If (TD_LINENO Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = System.Convert.DBNull
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(TD_LINENO,String)
            End If
            If (TD_PRODUCTCODE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = System.Convert.DBNull
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(TD_PRODUCTCODE,String)
            End If
            If (TD_SUBTYPE1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = System.Convert.DBNull
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(TD_SUBTYPE1,String)
            End If
            If (TD_SUBTYPE2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = System.Convert.DBNull
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(TD_SUBTYPE2,String)
            End If
            If (TD_DESCRIPTION Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = System.Convert.DBNull
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(TD_DESCRIPTION,String)
            End If
            If (PL_QTYONHAND_GLO Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = System.Convert.DBNull
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(PL_QTYONHAND_GLO,String)
            End If
            If (PL_QTYONHAND_RET Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = System.Convert.DBNull
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(PL_QTYONHAND_RET,String)
            End If
            If (PL_QTYONHAND_STO Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = System.Convert.DBNull
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(PL_QTYONHAND_STO,String)
            End If
            If (PL_QTYONHAND_TOT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = System.Convert.DBNull
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(PL_QTYONHAND_TOT,String)
            End If
            If (TD_LINE_QTY Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = System.Convert.DBNull
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(TD_LINE_QTY,String)
            End If
            If (TD_LINE_VALUE_EXCLUSIVE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = System.Convert.DBNull
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(TD_LINE_VALUE_EXCLUSIVE,String)
            End If
            If (TD_LINE_VALUE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = System.Convert.DBNull
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(TD_LINE_VALUE,String)
            End If
            If (TD_COST_VALUE Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = System.Convert.DBNull
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(TD_COST_VALUE,String)
            End If
            If (TD_GROSS_PROFIT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = System.Convert.DBNull
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(TD_GROSS_PROFIT,String)
            End If
            If (GPPERCENT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = System.Convert.DBNull
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(GPPERCENT,String)
            End If
            If (TD_QTY_CQ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = System.Convert.DBNull
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(TD_QTY_CQ,String)
            End If
            If (TH_TRANSACTION_DATE_CQ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = System.Convert.DBNull
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(TH_TRANSACTION_DATE_CQ,String)
            End If
            If (US_NAME_CQ Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = System.Convert.DBNull
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(US_NAME_CQ,String)
            End If
            If (PB_NAME Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = System.Convert.DBNull
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(PB_NAME,String)
            End If
            Dim previousConnectionState As System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And System.Data.ConnectionState.Open)  _
                        <> System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
