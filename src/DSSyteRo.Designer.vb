Partial Public Class DSSyteRo
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("BRANDS")) Is Nothing) Then
                MyBase.Tables.Add(New BRANDSDataTable(ds.Tables("BRANDS")))
            End If
            If (Not (ds.Tables("DEPARTMENT")) Is Nothing) Then
                MyBase.Tables.Add(New DEPARTMENTDataTable(ds.Tables("DEPARTMENT")))
            End If
            If (Not (ds.Tables("RPT_AIRTIMEREORDER")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_AIRTIMEREORDERDataTable(ds.Tables("RPT_AIRTIMEREORDER")))
            End If
            If (Not (ds.Tables("RPT_INVENTORY123")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_INVENTORY123DataTable(ds.Tables("RPT_INVENTORY123")))
            End If
            If (Not (ds.Tables("RPT_INVENTORYBYVALUEBYQTY")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_INVENTORYBYVALUEBYQTYDataTable(ds.Tables("RPT_INVENTORYBYVALUEBYQTY")))
            End If
            If (Not (ds.Tables("RPT_INVENTORYGLOBAL")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_INVENTORYGLOBALDataTable(ds.Tables("RPT_INVENTORYGLOBAL")))
            End If
            If (Not (ds.Tables("RPT_INVENTORYGLOBALSOH")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_INVENTORYGLOBALSOHDataTable(ds.Tables("RPT_INVENTORYGLOBALSOH")))
            End If
            If (Not (ds.Tables("RPT_INVENTORYREPLENISHMENT")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_INVENTORYREPLENISHMENTDataTable(ds.Tables("RPT_INVENTORYREPLENISHMENT")))
            End If
            If (Not (ds.Tables("RPT_INVENTORYTOPSELLERS")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_INVENTORYTOPSELLERSDataTable(ds.Tables("RPT_INVENTORYTOPSELLERS")))
            End If
            If (Not (ds.Tables("RPT_MARKDOWN")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_MARKDOWNDataTable(ds.Tables("RPT_MARKDOWN")))
            End If
            If (Not (ds.Tables("RPT_MARKDOWNSOH")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_MARKDOWNSOHDataTable(ds.Tables("RPT_MARKDOWNSOH")))
            End If
            If (Not (ds.Tables("RPT_PRODUCTLISTING")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_PRODUCTLISTINGDataTable(ds.Tables("RPT_PRODUCTLISTING")))
            End If
            If (Not (ds.Tables("RPT_SALESBYITEM")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_SALESBYITEMDataTable(ds.Tables("RPT_SALESBYITEM")))
            End If
            If (Not (ds.Tables("RPT_SALESBYSUPPLIER")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_SALESBYSUPPLIERDataTable(ds.Tables("RPT_SALESBYSUPPLIER")))
            End If
            If (Not (ds.Tables("RPT_SALESCOMPARISON")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_SALESCOMPARISONDataTable(ds.Tables("RPT_SALESCOMPARISON")))
            End If
            If (Not (ds.Tables("RPT_SALESCOMPARISONBYDEP")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_SALESCOMPARISONBYDEPDataTable(ds.Tables("RPT_SALESCOMPARISONBYDEP")))
            End If
            If (Not (ds.Tables("RPT_SALESMARGINBYDEPARTMENT")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_SALESMARGINBYDEPARTMENTDataTable(ds.Tables("RPT_SALESMARGINBYDEPARTMENT")))
            End If
            If (Not (ds.Tables("RPT_SALESMARGINBYSEASON")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_SALESMARGINBYSEASONDataTable(ds.Tables("RPT_SALESMARGINBYSEASON")))
            End If
            If (Not (ds.Tables("RPT_SALESMARGINBYSEASONBYSTORE")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_SALESMARGINBYSEASONBYSTOREDataTable(ds.Tables("RPT_SALESMARGINBYSEASONBYSTORE")))
            End If
            If (Not (ds.Tables("RPT_SALESMARGINBYSEASONBYSTOREP")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_SALESMARGINBYSEASONBYSTOREPDataTable(ds.Tables("RPT_SALESMARGINBYSEASONBYSTOREP")))
            End If
            If (Not (ds.Tables("RPT_SALESMARGINBYSEASONNPT")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_SALESMARGINBYSEASONNPTDataTable(ds.Tables("RPT_SALESMARGINBYSEASONNPT")))
            End If
            If (Not (ds.Tables("RPT_SALESMARGINBYSEASONPT")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_SALESMARGINBYSEASONPTDataTable(ds.Tables("RPT_SALESMARGINBYSEASONPT")))
            End If
            If (Not (ds.Tables("RPT_SALESMARGINBYSTORE")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_SALESMARGINBYSTOREDataTable(ds.Tables("RPT_SALESMARGINBYSTORE")))
            End If
            If (Not (ds.Tables("RPT_UEPRICEANDDISCOUNTOVERRIDE")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_UEPRICEANDDISCOUNTOVERRIDEDataTable(ds.Tables("RPT_UEPRICEANDDISCOUNTOVERRIDE")))
            End If
            If (Not (ds.Tables("RPT_UEPRODUCTLISTING")) Is Nothing) Then
                MyBase.Tables.Add(New RPT_UEPRODUCTLISTINGDataTable(ds.Tables("RPT_UEPRODUCTLISTING")))
            End If
            If (Not (ds.Tables("SEASON")) Is Nothing) Then
                MyBase.Tables.Add(New SEASONDataTable(ds.Tables("SEASON")))
            End If
            If (Not (ds.Tables("STORES")) Is Nothing) Then
                MyBase.Tables.Add(New STORESDataTable(ds.Tables("STORES")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableBRANDS = CType(MyBase.Tables("BRANDS"),BRANDSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBRANDS) Is Nothing) Then
                Me.tableBRANDS.InitVars
            End If
        End If
        Me.tableDEPARTMENT = CType(MyBase.Tables("DEPARTMENT"),DEPARTMENTDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDEPARTMENT) Is Nothing) Then
                Me.tableDEPARTMENT.InitVars
            End If
        End If
        Me.tableRPT_AIRTIMEREORDER = CType(MyBase.Tables("RPT_AIRTIMEREORDER"),RPT_AIRTIMEREORDERDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_AIRTIMEREORDER) Is Nothing) Then
                Me.tableRPT_AIRTIMEREORDER.InitVars
            End If
        End If
        Me.tableRPT_INVENTORY123 = CType(MyBase.Tables("RPT_INVENTORY123"),RPT_INVENTORY123DataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_INVENTORY123) Is Nothing) Then
                Me.tableRPT_INVENTORY123.InitVars
            End If
        End If
        Me.tableRPT_INVENTORYBYVALUEBYQTY = CType(MyBase.Tables("RPT_INVENTORYBYVALUEBYQTY"),RPT_INVENTORYBYVALUEBYQTYDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_INVENTORYBYVALUEBYQTY) Is Nothing) Then
                Me.tableRPT_INVENTORYBYVALUEBYQTY.InitVars
            End If
        End If
        Me.tableRPT_INVENTORYGLOBAL = CType(MyBase.Tables("RPT_INVENTORYGLOBAL"),RPT_INVENTORYGLOBALDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_INVENTORYGLOBAL) Is Nothing) Then
                Me.tableRPT_INVENTORYGLOBAL.InitVars
            End If
        End If
        Me.tableRPT_INVENTORYGLOBALSOH = CType(MyBase.Tables("RPT_INVENTORYGLOBALSOH"),RPT_INVENTORYGLOBALSOHDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_INVENTORYGLOBALSOH) Is Nothing) Then
                Me.tableRPT_INVENTORYGLOBALSOH.InitVars
            End If
        End If
        Me.tableRPT_INVENTORYREPLENISHMENT = CType(MyBase.Tables("RPT_INVENTORYREPLENISHMENT"),RPT_INVENTORYREPLENISHMENTDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_INVENTORYREPLENISHMENT) Is Nothing) Then
                Me.tableRPT_INVENTORYREPLENISHMENT.InitVars
            End If
        End If
        Me.tableRPT_INVENTORYTOPSELLERS = CType(MyBase.Tables("RPT_INVENTORYTOPSELLERS"),RPT_INVENTORYTOPSELLERSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_INVENTORYTOPSELLERS) Is Nothing) Then
                Me.tableRPT_INVENTORYTOPSELLERS.InitVars
            End If
        End If
        Me.tableRPT_MARKDOWN = CType(MyBase.Tables("RPT_MARKDOWN"),RPT_MARKDOWNDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_MARKDOWN) Is Nothing) Then
                Me.tableRPT_MARKDOWN.InitVars
            End If
        End If
        Me.tableRPT_MARKDOWNSOH = CType(MyBase.Tables("RPT_MARKDOWNSOH"),RPT_MARKDOWNSOHDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_MARKDOWNSOH) Is Nothing) Then
                Me.tableRPT_MARKDOWNSOH.InitVars
            End If
        End If
        Me.tableRPT_PRODUCTLISTING = CType(MyBase.Tables("RPT_PRODUCTLISTING"),RPT_PRODUCTLISTINGDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_PRODUCTLISTING) Is Nothing) Then
                Me.tableRPT_PRODUCTLISTING.InitVars
            End If
        End If
        Me.tableRPT_SALESBYITEM = CType(MyBase.Tables("RPT_SALESBYITEM"),RPT_SALESBYITEMDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_SALESBYITEM) Is Nothing) Then
                Me.tableRPT_SALESBYITEM.InitVars
            End If
        End If
        Me.tableRPT_SALESBYSUPPLIER = CType(MyBase.Tables("RPT_SALESBYSUPPLIER"),RPT_SALESBYSUPPLIERDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_SALESBYSUPPLIER) Is Nothing) Then
                Me.tableRPT_SALESBYSUPPLIER.InitVars
            End If
        End If
        Me.tableRPT_SALESCOMPARISON = CType(MyBase.Tables("RPT_SALESCOMPARISON"),RPT_SALESCOMPARISONDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_SALESCOMPARISON) Is Nothing) Then
                Me.tableRPT_SALESCOMPARISON.InitVars
            End If
        End If
        Me.tableRPT_SALESCOMPARISONBYDEP = CType(MyBase.Tables("RPT_SALESCOMPARISONBYDEP"),RPT_SALESCOMPARISONBYDEPDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_SALESCOMPARISONBYDEP) Is Nothing) Then
                Me.tableRPT_SALESCOMPARISONBYDEP.InitVars
            End If
        End If
        Me.tableRPT_SALESMARGINBYDEPARTMENT = CType(MyBase.Tables("RPT_SALESMARGINBYDEPARTMENT"),RPT_SALESMARGINBYDEPARTMENTDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_SALESMARGINBYDEPARTMENT) Is Nothing) Then
                Me.tableRPT_SALESMARGINBYDEPARTMENT.InitVars
            End If
        End If
        Me.tableRPT_SALESMARGINBYSEASON = CType(MyBase.Tables("RPT_SALESMARGINBYSEASON"),RPT_SALESMARGINBYSEASONDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_SALESMARGINBYSEASON) Is Nothing) Then
                Me.tableRPT_SALESMARGINBYSEASON.InitVars
            End If
        End If
        Me.tableRPT_SALESMARGINBYSEASONBYSTORE = CType(MyBase.Tables("RPT_SALESMARGINBYSEASONBYSTORE"),RPT_SALESMARGINBYSEASONBYSTOREDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_SALESMARGINBYSEASONBYSTORE) Is Nothing) Then
                Me.tableRPT_SALESMARGINBYSEASONBYSTORE.InitVars
            End If
        End If
        Me.tableRPT_SALESMARGINBYSEASONBYSTOREP = CType(MyBase.Tables("RPT_SALESMARGINBYSEASONBYSTOREP"),RPT_SALESMARGINBYSEASONBYSTOREPDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_SALESMARGINBYSEASONBYSTOREP) Is Nothing) Then
                Me.tableRPT_SALESMARGINBYSEASONBYSTOREP.InitVars
            End If
        End If
        Me.tableRPT_SALESMARGINBYSEASONNPT = CType(MyBase.Tables("RPT_SALESMARGINBYSEASONNPT"),RPT_SALESMARGINBYSEASONNPTDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_SALESMARGINBYSEASONNPT) Is Nothing) Then
                Me.tableRPT_SALESMARGINBYSEASONNPT.InitVars
            End If
        End If
        Me.tableRPT_SALESMARGINBYSEASONPT = CType(MyBase.Tables("RPT_SALESMARGINBYSEASONPT"),RPT_SALESMARGINBYSEASONPTDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_SALESMARGINBYSEASONPT) Is Nothing) Then
                Me.tableRPT_SALESMARGINBYSEASONPT.InitVars
            End If
        End If
        Me.tableRPT_SALESMARGINBYSTORE = CType(MyBase.Tables("RPT_SALESMARGINBYSTORE"),RPT_SALESMARGINBYSTOREDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_SALESMARGINBYSTORE) Is Nothing) Then
                Me.tableRPT_SALESMARGINBYSTORE.InitVars
            End If
        End If
        Me.tableRPT_UEPRICEANDDISCOUNTOVERRIDE = CType(MyBase.Tables("RPT_UEPRICEANDDISCOUNTOVERRIDE"),RPT_UEPRICEANDDISCOUNTOVERRIDEDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_UEPRICEANDDISCOUNTOVERRIDE) Is Nothing) Then
                Me.tableRPT_UEPRICEANDDISCOUNTOVERRIDE.InitVars
            End If
        End If
        Me.tableRPT_UEPRODUCTLISTING = CType(MyBase.Tables("RPT_UEPRODUCTLISTING"),RPT_UEPRODUCTLISTINGDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPT_UEPRODUCTLISTING) Is Nothing) Then
                Me.tableRPT_UEPRODUCTLISTING.InitVars
            End If
        End If
        Me.tableSEASON = CType(MyBase.Tables("SEASON"),SEASONDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSEASON) Is Nothing) Then
                Me.tableSEASON.InitVars
            End If
        End If
        Me.tableSTORES = CType(MyBase.Tables("STORES"),STORESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSTORES) Is Nothing) Then
                Me.tableSTORES.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "DSSyteRo"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DSSyteRo.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableBRANDS = New BRANDSDataTable()
        MyBase.Tables.Add(Me.tableBRANDS)
        Me.tableDEPARTMENT = New DEPARTMENTDataTable()
        MyBase.Tables.Add(Me.tableDEPARTMENT)
        Me.tableRPT_AIRTIMEREORDER = New RPT_AIRTIMEREORDERDataTable()
        MyBase.Tables.Add(Me.tableRPT_AIRTIMEREORDER)
        Me.tableRPT_INVENTORY123 = New RPT_INVENTORY123DataTable()
        MyBase.Tables.Add(Me.tableRPT_INVENTORY123)
        Me.tableRPT_INVENTORYBYVALUEBYQTY = New RPT_INVENTORYBYVALUEBYQTYDataTable()
        MyBase.Tables.Add(Me.tableRPT_INVENTORYBYVALUEBYQTY)
        Me.tableRPT_INVENTORYGLOBAL = New RPT_INVENTORYGLOBALDataTable()
        MyBase.Tables.Add(Me.tableRPT_INVENTORYGLOBAL)
        Me.tableRPT_INVENTORYGLOBALSOH = New RPT_INVENTORYGLOBALSOHDataTable()
        MyBase.Tables.Add(Me.tableRPT_INVENTORYGLOBALSOH)
        Me.tableRPT_INVENTORYREPLENISHMENT = New RPT_INVENTORYREPLENISHMENTDataTable()
        MyBase.Tables.Add(Me.tableRPT_INVENTORYREPLENISHMENT)
        Me.tableRPT_INVENTORYTOPSELLERS = New RPT_INVENTORYTOPSELLERSDataTable()
        MyBase.Tables.Add(Me.tableRPT_INVENTORYTOPSELLERS)
        Me.tableRPT_MARKDOWN = New RPT_MARKDOWNDataTable()
        MyBase.Tables.Add(Me.tableRPT_MARKDOWN)
        Me.tableRPT_MARKDOWNSOH = New RPT_MARKDOWNSOHDataTable()
        MyBase.Tables.Add(Me.tableRPT_MARKDOWNSOH)
        Me.tableRPT_PRODUCTLISTING = New RPT_PRODUCTLISTINGDataTable()
        MyBase.Tables.Add(Me.tableRPT_PRODUCTLISTING)
        Me.tableRPT_SALESBYITEM = New RPT_SALESBYITEMDataTable()
        MyBase.Tables.Add(Me.tableRPT_SALESBYITEM)
        Me.tableRPT_SALESBYSUPPLIER = New RPT_SALESBYSUPPLIERDataTable()
        MyBase.Tables.Add(Me.tableRPT_SALESBYSUPPLIER)
        Me.tableRPT_SALESCOMPARISON = New RPT_SALESCOMPARISONDataTable()
        MyBase.Tables.Add(Me.tableRPT_SALESCOMPARISON)
        Me.tableRPT_SALESCOMPARISONBYDEP = New RPT_SALESCOMPARISONBYDEPDataTable()
        MyBase.Tables.Add(Me.tableRPT_SALESCOMPARISONBYDEP)
        Me.tableRPT_SALESMARGINBYDEPARTMENT = New RPT_SALESMARGINBYDEPARTMENTDataTable()
        MyBase.Tables.Add(Me.tableRPT_SALESMARGINBYDEPARTMENT)
        Me.tableRPT_SALESMARGINBYSEASON = New RPT_SALESMARGINBYSEASONDataTable()
        MyBase.Tables.Add(Me.tableRPT_SALESMARGINBYSEASON)
        Me.tableRPT_SALESMARGINBYSEASONBYSTORE = New RPT_SALESMARGINBYSEASONBYSTOREDataTable()
        MyBase.Tables.Add(Me.tableRPT_SALESMARGINBYSEASONBYSTORE)
        Me.tableRPT_SALESMARGINBYSEASONBYSTOREP = New RPT_SALESMARGINBYSEASONBYSTOREPDataTable()
        MyBase.Tables.Add(Me.tableRPT_SALESMARGINBYSEASONBYSTOREP)
        Me.tableRPT_SALESMARGINBYSEASONNPT = New RPT_SALESMARGINBYSEASONNPTDataTable()
        MyBase.Tables.Add(Me.tableRPT_SALESMARGINBYSEASONNPT)
        Me.tableRPT_SALESMARGINBYSEASONPT = New RPT_SALESMARGINBYSEASONPTDataTable()
        MyBase.Tables.Add(Me.tableRPT_SALESMARGINBYSEASONPT)
        Me.tableRPT_SALESMARGINBYSTORE = New RPT_SALESMARGINBYSTOREDataTable()
        MyBase.Tables.Add(Me.tableRPT_SALESMARGINBYSTORE)
        Me.tableRPT_UEPRICEANDDISCOUNTOVERRIDE = New RPT_UEPRICEANDDISCOUNTOVERRIDEDataTable()
        MyBase.Tables.Add(Me.tableRPT_UEPRICEANDDISCOUNTOVERRIDE)
        Me.tableRPT_UEPRODUCTLISTING = New RPT_UEPRODUCTLISTINGDataTable()
        MyBase.Tables.Add(Me.tableRPT_UEPRODUCTLISTING)
        Me.tableSEASON = New SEASONDataTable()
        MyBase.Tables.Add(Me.tableSEASON)
        Me.tableSTORES = New STORESDataTable()
        MyBase.Tables.Add(Me.tableSTORES)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeBRANDS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeDEPARTMENT() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_AIRTIMEREORDER() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_INVENTORY123() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_INVENTORYBYVALUEBYQTY() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_INVENTORYGLOBAL() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_INVENTORYGLOBALSOH() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_INVENTORYREPLENISHMENT() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_INVENTORYTOPSELLERS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_MARKDOWN() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_MARKDOWNSOH() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_PRODUCTLISTING() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_SALESBYITEM() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_SALESBYSUPPLIER() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_SALESCOMPARISON() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_SALESCOMPARISONBYDEP() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_SALESMARGINBYDEPARTMENT() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_SALESMARGINBYSEASON() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_SALESMARGINBYSEASONBYSTORE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_SALESMARGINBYSEASONBYSTOREP() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_SALESMARGINBYSEASONNPT() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_SALESMARGINBYSEASONPT() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_SALESMARGINBYSTORE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_UEPRICEANDDISCOUNTOVERRIDE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRPT_UEPRODUCTLISTING() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSEASON() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSTORES() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
End Class
