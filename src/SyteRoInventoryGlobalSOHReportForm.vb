Public Class SyteRoInventoryGlobalSOHReportForm

    Private Sub SyteRoInventoryGlobalSOHReportForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        Dim conn As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
        Dim cmd As New FirebirdSql.Data.FirebirdClient.FbCommand
        Try
            conn.Open()
            cmd.Connection = conn
            cmd.CommandText = "delete from RPT_INVENTORYGLOBAL"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            conn.Close()
            conn.Dispose()
        End Try

        Me.RPT_INVENTORYGLOBALTableAdapter.Dispose()
        RPT_INVENTORYGLOBALBindingSource.Dispose()
        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        System.Windows.Forms.Application.DoEvents()

    End Sub

    Private Sub SyteRoInventoryGlobalSOHReportForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim tmpTraStoreID As String = "31,3,4,5,35,41,39,7,29,8,9,34,10,25,38,13,30,14,27,17,23,18,19,20,40,26"
        Dim tmpTraRetailStoreID As String = "1"
        Dim tmpTraWarehouseID As String = "22"
        Dim tmpTraHeadOfficeID As String = "36"
        Dim tmpTraGlobalStoresID As String = "33"
        Dim tmpDateFrom As String
        Dim tmpDateTo As String
        Dim tmpTimeFrom As String
        Dim tmpTimeTo As String
        Dim tmpTraSeasonID As String = "'AYR','A10','A11','A12','A13','A14','A15','A16','S10','S11','S12','S13','S14','S15','S16','U10','U11','U12','U13','U14','U15','U16','W10','W11','W12','W13','W14','W15','W16',''"
        Dim tmpTraDepartmentID As String = "003, 011, 009, 005, 013, 004, 007, 008, 012, 001, 002, 006, 010"
        tmpTraStoreID = SyteRoSelectionForm.TraStoreID
        tmpDateFrom = SyteRoSelectionForm.DateFrom
        tmpDateTo = SyteRoSelectionForm.DateTo
        tmpTimeFrom = SyteRoSelectionForm.TimeFrom
        tmpTimeTo = SyteRoSelectionForm.TimeTo
        tmpTraSeasonID = SyteRoSelectionForm.TraSeasonID
        tmpTraDepartmentID = SyteRoSelectionForm.TraDepartmentID

        Dim DateFrom As New Microsoft.Reporting.WinForms.ReportParameter("DateFrom", tmpDateFrom)
        Dim DateTo As New Microsoft.Reporting.WinForms.ReportParameter("DateTo", tmpDateTo)
        Me.SyteRoInventoryGlobalSOHReportViewer.LocalReport.SetParameters(DateFrom)
        Me.SyteRoInventoryGlobalSOHReportViewer.LocalReport.SetParameters(DateTo)

        SyteRoMainForm.lblStatus.Text = "Clearing inventory global data."
        System.Windows.Forms.Application.DoEvents()

        Dim conn As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
        Dim cmd As New FirebirdSql.Data.FirebirdClient.FbCommand
        conn.Open()
        Try
            cmd.Connection = conn
            cmd.CommandText = "delete from RPT_INVENTORYGLOBAL"
            cmd.ExecuteNonQuery()
        Finally
            conn.Close()
            conn.Dispose()
        End Try

        Dim iConnReports As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
        Dim iConnTraderStores As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSTrader)
        Dim iConnTraderWG As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSTrader)
        Dim iConnTraderWR As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSTrader)
        Dim iCmdReports As New FirebirdSql.Data.FirebirdClient.FbCommand
        Dim iCmdTraderStores As New FirebirdSql.Data.FirebirdClient.FbCommand
        Dim iCmdTraderWR As New FirebirdSql.Data.FirebirdClient.FbCommand
        Dim iCmdTraderWG As New FirebirdSql.Data.FirebirdClient.FbCommand
        Try
            iConnReports.Open()
            iConnTraderStores.Open()
            iConnTraderWR.Open()
            iConnTraderWG.Open()
            iCmdReports.Connection = iConnReports
            iCmdTraderStores.Connection = iConnTraderStores
            iCmdTraderWR.Connection = iConnTraderWR
            iCmdTraderWG.Connection = iConnTraderWG

            iCmdTraderStores.CommandText = "SELECT (PM_PRODUCTCODE) AS PM_PRODUCTCODE,MAX(CASE CHAR_LENGTH(COALESCE(PXC_COLOUR_DESCRIPTION, '')) WHEN 0 then PM_DESCRIPTION || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') else SUBSTRING(PM_DESCRIPTION FROM 1 FOR 30) || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '')end) as PM_DESCRIPTION, MAX('SPNAME' || ' (' || 'SPCODE' || ')') AS SP_NAME_SP_ACCOUNTCODE, MAX('SPNAME') AS SP_NAME, MAX('SPCODE') AS SP_ACCOUNTCODE, MAX(CAST('STORE' AS VARCHAR(50))) AS ST_NAME, MAX(CAST('STORE' AS VARCHAR(50)) || CAST(1 AS SMALLINT)) AS ST_NAME_ST_ID, MAX(COALESCE(PM_CURRENTCOSTPRICE, 0.0)) AS PM_CURRENTCOSTPRICE, MAX(PM_ITEMTYPE) AS PM_ITEMTYPE, MAX(COALESCE(PK_QTY, 1)) AS PK_QTY, MAX(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE ELSE PM_STDSELLINGPRICE END, 0.0)) AS PM_SELLINGPRICE, SUM(COALESCE(PL_QTYONPURCHASEORDER, 0.0)) AS PL_QTYONPURCHASEORDER, SUM(COALESCE(PL_QTYONHAND, 0.0)) AS QTYONHAND, SUM(COALESCE(PM_CURRENTCOSTPRICE * (PL_QTYONHAND), 0.0) / COALESCE(PK_QTY, 1.0)) AS PM_COSTVALUE, SUM(CASE 0 WHEN 0 THEN CAST(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0) * 100 / (100 + TX_RATE) AS NUMERIC(18,2)) ELSE COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0)END) AS PM_RETAILVALUE, SUM(COALESCE(PL_SALES_QTY_MTD, 0.0)) AS PL_SALES_QTY_MTD, SUM(COALESCE(PL_SALES_QTY_YTD, 0.0)) AS PL_SALES_QTY_YTD, MAX(LC_NAME) AS LC_NAME, MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, MAX((C1.CT_NAME || ' (' || PM_CATEGORY_ID1 || ')')) AS C1_CT_NAME_C1_CT_CODE, MAX((C2.CT_NAME || ' (' || PM_CATEGORY_ID2 || ')')) AS C2_CT_NAME_C2_CT_CODE, MAX((C3.CT_NAME || ' (' || PM_CATEGORY_ID3 || ')')) AS C3_CT_NAME_C3_CT_CODE, MAX((C4.CT_NAME || ' (' || PM_CATEGORY_ID4 || ')')) AS C4_CT_NAME_C4_CT_CODE, MAX((PM_CATEGORY_ID1)) AS C1_CAT_CODE, MAX((PM_CATEGORY_ID2)) AS C2_CAT_CODE, MAX((PM_CATEGORY_ID3)) AS C3_CAT_CODE, MAX((PM_CATEGORY_ID4)) AS C4_CAT_CODE, (COALESCE(PXC_COLOURCODE, '')) AS PXC_COLOURCODE, MAX(PXC_COLOUR_DESCRIPTION || ' - ' || PXC_COLOURCODE) AS COLOURNAME, (COALESCE(PXS_SIZECODE, '')) AS PXS_SIZECODE, MAX(PXS_SIZE_DESCRIPTION || ' - ' || PXS_SIZECODE) AS SIZENAME, MAX(U1.UF_ID) AS U1_UF_ID, MAX(U1.UF_NAME) AS U1_UF_NAME, MAX(PB_NAME) AS PB_NAME, MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID FROM PRODUCTS Join TAX_CODES ON (TX_ID=PM_TAXCODE_ID) LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) /* LEFT OUTER JOIN PRODUCT_SUPPLIERS ON (PS_PRODUCTCODE=PM_PRODUCTCODE AND PS_PRIMARY=1) LEFT OUTER JOIN SUPPLIERS ON (SP_ACCOUNTCODE=PS_SUPPLIERCODE) */ LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=PM_CATEGORY_ID1 AND C1.CT_TYPE='0') LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=PM_CATEGORY_ID2 AND C2.CT_TYPE='1') LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=PM_CATEGORY_ID3 AND C3.CT_TYPE='2') LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=PM_CATEGORY_ID4 AND C4.CT_TYPE='3') LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=PM_PRODUCTCODE AND PK_COSTINGPACK <> 0) LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) /* JOIN STORES ON (ST_ID in (" & tmpTraStoreID & ")) */ LEFT OUTER JOIN PRODUCT_LOCATION ON (PLC_PRODUCTCODE=PM_PRODUCTCODE and PLC_LOCATION_ID in (-1)) LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (" & tmpTraStoreID & ") AND PL_PRODUCTCODE=PM_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2='')) AND (PL_LOCATION_ID=PLC_LOCATION_ID or (PLC_LOCATION_ID is null AND PL_LOCATION_ID=0))) LEFT OUTER JOIN LOCATIONS ON (LC_ID=PLC_LOCATION_ID) LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) WHERE 1 = 1 And PL_QTYONHAND > 0 And PM_CATEGORY_ID1 IN (" & tmpTraDepartmentID & ") AND PM_CATEGORY_ID4 IN (" & tmpTraSeasonID & ") AND (ps_allowedit <> 1) GROUP BY C4.CT_NAME, C4.CT_CODE, PM_PRODUCTCODE, PXC_COLOURCODE, PXS_SIZECODE ORDER BY C4.CT_NAME, C4.CT_CODE, MAX(PM_PRODUCTCODE), MAX(PXC_COLOUR_DESCRIPTION), MAX(PXS_SORT)"
            iCmdTraderWR.CommandText = "SELECT (PM_PRODUCTCODE) AS PM_PRODUCTCODE,MAX(CASE CHAR_LENGTH(COALESCE(PXC_COLOUR_DESCRIPTION, '')) WHEN 0 then PM_DESCRIPTION || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') else SUBSTRING(PM_DESCRIPTION FROM 1 FOR 30) || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '')end) as PM_DESCRIPTION, MAX('SPNAME' || ' (' || 'SPCODE' || ')') AS SP_NAME_SP_ACCOUNTCODE, MAX('SPNAME') AS SP_NAME, MAX('SPCODE') AS SP_ACCOUNTCODE, MAX(CAST('STORE' AS VARCHAR(50))) AS ST_NAME, MAX(CAST('STORE' AS VARCHAR(50)) || CAST(1 AS SMALLINT)) AS ST_NAME_ST_ID, MAX(COALESCE(PM_CURRENTCOSTPRICE, 0.0)) AS PM_CURRENTCOSTPRICE, MAX(PM_ITEMTYPE) AS PM_ITEMTYPE, MAX(COALESCE(PK_QTY, 1)) AS PK_QTY, MAX(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE ELSE PM_STDSELLINGPRICE END, 0.0)) AS PM_SELLINGPRICE, SUM(COALESCE(PL_QTYONPURCHASEORDER, 0.0)) AS PL_QTYONPURCHASEORDER, SUM(COALESCE(PL_QTYONHAND, 0.0)) AS QTYONHAND, SUM(COALESCE(PM_CURRENTCOSTPRICE * (PL_QTYONHAND), 0.0) / COALESCE(PK_QTY, 1.0)) AS PM_COSTVALUE, SUM(CASE 0 WHEN 0 THEN CAST(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0) * 100 / (100 + TX_RATE) AS NUMERIC(18,2)) ELSE COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0)END) AS PM_RETAILVALUE, SUM(COALESCE(PL_SALES_QTY_MTD, 0.0)) AS PL_SALES_QTY_MTD, SUM(COALESCE(PL_SALES_QTY_YTD, 0.0)) AS PL_SALES_QTY_YTD, MAX(LC_NAME) AS LC_NAME, MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, MAX((C1.CT_NAME || ' (' || PM_CATEGORY_ID1 || ')')) AS C1_CT_NAME_C1_CT_CODE, MAX((C2.CT_NAME || ' (' || PM_CATEGORY_ID2 || ')')) AS C2_CT_NAME_C2_CT_CODE, MAX((C3.CT_NAME || ' (' || PM_CATEGORY_ID3 || ')')) AS C3_CT_NAME_C3_CT_CODE, MAX((C4.CT_NAME || ' (' || PM_CATEGORY_ID4 || ')')) AS C4_CT_NAME_C4_CT_CODE, MAX((PM_CATEGORY_ID1)) AS C1_CAT_CODE, MAX((PM_CATEGORY_ID2)) AS C2_CAT_CODE, MAX((PM_CATEGORY_ID3)) AS C3_CAT_CODE, MAX((PM_CATEGORY_ID4)) AS C4_CAT_CODE, (COALESCE(PXC_COLOURCODE, '')) AS PXC_COLOURCODE, MAX(PXC_COLOUR_DESCRIPTION || ' - ' || PXC_COLOURCODE) AS COLOURNAME, (COALESCE(PXS_SIZECODE, '')) AS PXS_SIZECODE, MAX(PXS_SIZE_DESCRIPTION || ' - ' || PXS_SIZECODE) AS SIZENAME, MAX(U1.UF_ID) AS U1_UF_ID, MAX(U1.UF_NAME) AS U1_UF_NAME, MAX(PB_NAME) AS PB_NAME, MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID FROM PRODUCTS Join TAX_CODES ON (TX_ID=PM_TAXCODE_ID) LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) /* LEFT OUTER JOIN PRODUCT_SUPPLIERS ON (PS_PRODUCTCODE=PM_PRODUCTCODE AND PS_PRIMARY=1) LEFT OUTER JOIN SUPPLIERS ON (SP_ACCOUNTCODE=PS_SUPPLIERCODE) */ LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=PM_CATEGORY_ID1 AND C1.CT_TYPE='0') LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=PM_CATEGORY_ID2 AND C2.CT_TYPE='1') LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=PM_CATEGORY_ID3 AND C3.CT_TYPE='2') LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=PM_CATEGORY_ID4 AND C4.CT_TYPE='3') LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=PM_PRODUCTCODE AND PK_COSTINGPACK <> 0) LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) /* JOIN STORES ON (ST_ID in (" & tmpTraGlobalStoresID & ")) */ LEFT OUTER JOIN PRODUCT_LOCATION ON (PLC_PRODUCTCODE=PM_PRODUCTCODE and PLC_LOCATION_ID in (-1)) LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (" & tmpTraGlobalStoresID & ") AND PL_PRODUCTCODE=PM_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2='')) AND (PL_LOCATION_ID=PLC_LOCATION_ID or (PLC_LOCATION_ID is null AND PL_LOCATION_ID=0))) LEFT OUTER JOIN LOCATIONS ON (LC_ID=PLC_LOCATION_ID) LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) WHERE 1 = 1 And PL_QTYONHAND > 0 And PM_CATEGORY_ID1 IN (" & tmpTraDepartmentID & ") AND PM_CATEGORY_ID4 IN (" & tmpTraSeasonID & ") AND (ps_allowedit <> 1) GROUP BY C4.CT_NAME, C4.CT_CODE, PM_PRODUCTCODE, PXC_COLOURCODE, PXS_SIZECODE ORDER BY C4.CT_NAME, C4.CT_CODE, MAX(PM_PRODUCTCODE), MAX(PXC_COLOUR_DESCRIPTION), MAX(PXS_SORT)"
            iCmdTraderWG.CommandText = "SELECT (PM_PRODUCTCODE) AS PM_PRODUCTCODE,MAX(CASE CHAR_LENGTH(COALESCE(PXC_COLOUR_DESCRIPTION, '')) WHEN 0 then PM_DESCRIPTION || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') else SUBSTRING(PM_DESCRIPTION FROM 1 FOR 30) || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '')end) as PM_DESCRIPTION, MAX('SPNAME' || ' (' || 'SPCODE' || ')') AS SP_NAME_SP_ACCOUNTCODE, MAX('SPNAME') AS SP_NAME, MAX('SPCODE') AS SP_ACCOUNTCODE, MAX(CAST('STORE' AS VARCHAR(50))) AS ST_NAME, MAX(CAST('STORE' AS VARCHAR(50)) || CAST(1 AS SMALLINT)) AS ST_NAME_ST_ID, MAX(COALESCE(PM_CURRENTCOSTPRICE, 0.0)) AS PM_CURRENTCOSTPRICE, MAX(PM_ITEMTYPE) AS PM_ITEMTYPE, MAX(COALESCE(PK_QTY, 1)) AS PK_QTY, MAX(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE ELSE PM_STDSELLINGPRICE END, 0.0)) AS PM_SELLINGPRICE, SUM(COALESCE(PL_QTYONPURCHASEORDER, 0.0)) AS PL_QTYONPURCHASEORDER, SUM(COALESCE(PL_QTYONHAND, 0.0)) AS QTYONHAND, SUM(COALESCE(PM_CURRENTCOSTPRICE * (PL_QTYONHAND), 0.0) / COALESCE(PK_QTY, 1.0)) AS PM_COSTVALUE, SUM(CASE 0 WHEN 0 THEN CAST(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0) * 100 / (100 + TX_RATE) AS NUMERIC(18,2)) ELSE COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0)END) AS PM_RETAILVALUE, SUM(COALESCE(PL_SALES_QTY_MTD, 0.0)) AS PL_SALES_QTY_MTD, SUM(COALESCE(PL_SALES_QTY_YTD, 0.0)) AS PL_SALES_QTY_YTD, MAX(LC_NAME) AS LC_NAME, MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, MAX((C1.CT_NAME || ' (' || PM_CATEGORY_ID1 || ')')) AS C1_CT_NAME_C1_CT_CODE, MAX((C2.CT_NAME || ' (' || PM_CATEGORY_ID2 || ')')) AS C2_CT_NAME_C2_CT_CODE, MAX((C3.CT_NAME || ' (' || PM_CATEGORY_ID3 || ')')) AS C3_CT_NAME_C3_CT_CODE, MAX((C4.CT_NAME || ' (' || PM_CATEGORY_ID4 || ')')) AS C4_CT_NAME_C4_CT_CODE, MAX((PM_CATEGORY_ID1)) AS C1_CAT_CODE, MAX((PM_CATEGORY_ID2)) AS C2_CAT_CODE, MAX((PM_CATEGORY_ID3)) AS C3_CAT_CODE, MAX((PM_CATEGORY_ID4)) AS C4_CAT_CODE, (COALESCE(PXC_COLOURCODE, '')) AS PXC_COLOURCODE, MAX(PXC_COLOUR_DESCRIPTION || ' - ' || PXC_COLOURCODE) AS COLOURNAME, (COALESCE(PXS_SIZECODE, '')) AS PXS_SIZECODE, MAX(PXS_SIZE_DESCRIPTION || ' - ' || PXS_SIZECODE) AS SIZENAME, MAX(U1.UF_ID) AS U1_UF_ID, MAX(U1.UF_NAME) AS U1_UF_NAME, MAX(PB_NAME) AS PB_NAME, MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID FROM PRODUCTS Join TAX_CODES ON (TX_ID=PM_TAXCODE_ID) LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) /* LEFT OUTER JOIN PRODUCT_SUPPLIERS ON (PS_PRODUCTCODE=PM_PRODUCTCODE AND PS_PRIMARY=1) LEFT OUTER JOIN SUPPLIERS ON (SP_ACCOUNTCODE=PS_SUPPLIERCODE) */ LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=PM_CATEGORY_ID1 AND C1.CT_TYPE='0') LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=PM_CATEGORY_ID2 AND C2.CT_TYPE='1') LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=PM_CATEGORY_ID3 AND C3.CT_TYPE='2') LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=PM_CATEGORY_ID4 AND C4.CT_TYPE='3') LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=PM_PRODUCTCODE AND PK_COSTINGPACK <> 0) LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) /* JOIN STORES ON (ST_ID in (" & tmpTraHeadOfficeID & ")) */ LEFT OUTER JOIN PRODUCT_LOCATION ON (PLC_PRODUCTCODE=PM_PRODUCTCODE and PLC_LOCATION_ID in (-1)) LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (" & tmpTraHeadOfficeID & ") AND PL_PRODUCTCODE=PM_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2='')) AND (PL_LOCATION_ID=PLC_LOCATION_ID or (PLC_LOCATION_ID is null AND PL_LOCATION_ID=0))) LEFT OUTER JOIN LOCATIONS ON (LC_ID=PLC_LOCATION_ID) LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) WHERE 1 = 1 And PL_QTYONHAND > 0 And PM_CATEGORY_ID1 IN (" & tmpTraDepartmentID & ") AND PM_CATEGORY_ID4 IN (" & tmpTraSeasonID & ") AND (ps_allowedit <> 1) GROUP BY C4.CT_NAME, C4.CT_CODE, PM_PRODUCTCODE, PXC_COLOURCODE, PXS_SIZECODE ORDER BY C4.CT_NAME, C4.CT_CODE, MAX(PM_PRODUCTCODE), MAX(PXC_COLOUR_DESCRIPTION), MAX(PXS_SORT)"
            iCmdReports.CommandText = "SELECT PM_PRODUCTCODE, PM_DESCRIPTION, PM_QTYONHANDST, PM_QTYONHANDWR, PM_QTYONHANDWG, PM_CURRENTCOSTPRICE, PM_SELLINGPRICE, PL_SALES_QTY_MTD, PL_SALES_QTY_YTD, C1_CT_NAME_C1_CT_CODE, C4_CT_NAME_C4_CT_CODE FROM RPT_INVENTORYGLOBAL"

            Dim tmpCode, tmpDescription, tmpQtyOnHand, tmpCost, tmpPrice, tmpSalesMTD, tmpSalesYTD, tmpDepartment, tmpSeason As String
            Dim iDRTraderStores As FirebirdSql.Data.FirebirdClient.FbDataReader
            Dim iDRTraderWR As FirebirdSql.Data.FirebirdClient.FbDataReader
            Dim iDRTraderWG As FirebirdSql.Data.FirebirdClient.FbDataReader
            Dim iCounter As Integer

            'running stores query

            SyteRoMainForm.lblStatus.Text = "Loading inventory stores data."
            System.Windows.Forms.Application.DoEvents()
            iDRTraderStores = iCmdTraderStores.ExecuteReader()
            iCounter = 0
            While iDRTraderStores.Read
                iCounter = iCounter + 1
                Dim indexPMCode As Integer = iDRTraderStores.GetOrdinal("PM_PRODUCTCODE")
                If iDRTraderStores.IsDBNull(indexPMCode) Then
                    tmpCode = "No Product Code"
                Else
                    tmpCode = iDRTraderStores.Item(indexPMCode)
                End If
                Dim indexDescription As Integer = iDRTraderStores.GetOrdinal("PM_DESCRIPTION")
                If iDRTraderStores.IsDBNull(indexDescription) Then
                    tmpDescription = "No Product Description"
                Else
                    tmpDescription = iDRTraderStores.Item(indexDescription)
                End If
                Dim indexQtyOnHand As Integer = iDRTraderStores.GetOrdinal("QTYONHAND")
                If iDRTraderStores.IsDBNull(indexQtyOnHand) Then
                    tmpQtyOnHand = "0"
                Else
                    tmpQtyOnHand = iDRTraderStores.Item(indexQtyOnHand)
                End If
                Dim indexCost As Integer = iDRTraderStores.GetOrdinal("PM_CURRENTCOSTPRICE")
                If iDRTraderStores.IsDBNull(indexCost) Then
                    tmpCost = "0"
                Else
                    tmpCost = iDRTraderStores.Item(indexCost)
                End If
                Dim indexPrice As Integer = iDRTraderStores.GetOrdinal("PM_SELLINGPRICE")
                If iDRTraderStores.IsDBNull(indexPrice) Then
                    tmpPrice = "0"
                Else
                    tmpPrice = iDRTraderStores.Item(indexPrice)
                End If
                Dim indexSalesMTD As Integer = iDRTraderStores.GetOrdinal("PL_SALES_QTY_MTD")
                If iDRTraderStores.IsDBNull(indexSalesMTD) Then
                    tmpSalesMTD = "0"
                Else
                    tmpSalesMTD = iDRTraderStores.Item(indexSalesMTD)
                End If
                Dim indexSalesYTD As Integer = iDRTraderStores.GetOrdinal("PL_SALES_QTY_YTD")
                If iDRTraderStores.IsDBNull(indexSalesYTD) Then
                    tmpSalesYTD = "0"
                Else
                    tmpSalesYTD = iDRTraderStores.Item(indexSalesYTD)
                End If
                Dim indexDepartment As Integer = iDRTraderStores.GetOrdinal("C1_CT_NAME_C1_CT_CODE")
                If iDRTraderStores.IsDBNull(indexDepartment) Then
                    tmpDepartment = "NO DEPARTMENT"
                Else
                    tmpDepartment = iDRTraderStores.Item(indexDepartment)
                End If
                Dim indexSeason As Integer = iDRTraderStores.GetOrdinal("C4_CT_NAME_C4_CT_CODE")
                If iDRTraderStores.IsDBNull(indexSeason) Then
                    tmpSeason = "NO SEASON"
                Else
                    tmpSeason = iDRTraderStores.Item(indexSeason)
                End If
                Try
                    iCmdReports.CommandText = "INSERT INTO RPT_INVENTORYGLOBAL (PM_PRODUCTCODE, PM_DESCRIPTION, PM_QTYONHANDST, PM_CURRENTCOSTPRICE, PM_SELLINGPRICE, PL_SALES_QTY_MTD, PL_SALES_QTY_YTD, C1_CT_NAME_C1_CT_CODE, C4_CT_NAME_C4_CT_CODE) values(@Code, @Description, @QtyOnHand, @Cost, @Price, @SalesMTD, @SalesYTD, @Department, @Season)"
                    iCmdReports.Parameters.Clear()
                    iCmdReports.Parameters.AddWithValue("@Code", tmpCode)
                    iCmdReports.Parameters.AddWithValue("@Description", tmpDescription)
                    iCmdReports.Parameters.AddWithValue("@QtyOnHand", tmpQtyOnHand)
                    iCmdReports.Parameters.AddWithValue("@Cost", tmpCost)
                    iCmdReports.Parameters.AddWithValue("@Price", tmpPrice)
                    iCmdReports.Parameters.AddWithValue("@SalesMTD", tmpSalesMTD)
                    iCmdReports.Parameters.AddWithValue("@SalesYTD", tmpSalesYTD)
                    iCmdReports.Parameters.AddWithValue("@Department", tmpDepartment)
                    iCmdReports.Parameters.AddWithValue("@Season", tmpSeason)
                    iCmdReports.ExecuteNonQuery()
                    SyteRoMainForm.lblStatus.Text = "Loading inventory stores data. " & iCounter
                    SyteRoMainForm.PrgMain.Maximum = iCounter
                    SyteRoMainForm.PrgMain.Value = iCounter
                    System.Windows.Forms.Application.DoEvents()
                Catch ex As Exception
                    MessageBox.Show("Errors where detected in this line stores:" & vbCrLf & tmpCode & vbCrLf & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    iDRTraderStores.Close()
                    iConnTraderStores.Close()
                    iConnTraderStores.Dispose()
                    iConnReports.Close()
                    iConnReports.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    System.Windows.Forms.Application.DoEvents()
                    Exit Sub
                End Try
            End While
            iDRTraderStores.Close()
            iConnTraderStores.Close()
            iConnTraderStores.Dispose()
            iConnReports.Close()
            iConnReports.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            System.Windows.Forms.Application.DoEvents()

            'running retail query

            iConnReports = New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
            iCmdReports = New FirebirdSql.Data.FirebirdClient.FbCommand
            iConnReports.Open()
            iCmdReports.Connection = iConnReports
            iCmdReports.CommandText = "SELECT PM_PRODUCTCODE, PM_DESCRIPTION, PM_QTYONHANDST, PM_QTYONHANDWR, PM_QTYONHANDWG, PM_CURRENTCOSTPRICE, PM_SELLINGPRICE, PL_SALES_QTY_MTD, PL_SALES_QTY_YTD, C1_CT_NAME_C1_CT_CODE, C4_CT_NAME_C4_CT_CODE FROM RPT_INVENTORYGLOBAL"

            SyteRoMainForm.lblStatus.Text = "Loading inventory retail data."
            System.Windows.Forms.Application.DoEvents()
            iDRTraderWR = iCmdTraderWR.ExecuteReader()
            iCounter = 0
            While iDRTraderWR.Read
                iCounter = iCounter + 1
                Dim indexPMCode As Integer = iDRTraderWR.GetOrdinal("PM_PRODUCTCODE")
                If iDRTraderWR.IsDBNull(indexPMCode) Then
                    tmpCode = "No Product Code"
                Else
                    tmpCode = iDRTraderWR.Item(indexPMCode)
                End If
                Dim indexQtyOnHand As Integer = iDRTraderWR.GetOrdinal("QTYONHAND")
                If iDRTraderWR.IsDBNull(indexQtyOnHand) Then
                    tmpQtyOnHand = "0"
                Else
                    tmpQtyOnHand = iDRTraderWR.Item(indexQtyOnHand)
                End If
                Try
                    iCmdReports.CommandText = "update RPT_INVENTORYGLOBAL set PM_QTYONHANDWR=@QtyOnHand WHERE PM_PRODUCTCODE =@Code"
                    iCmdReports.Parameters.Clear()
                    iCmdReports.Parameters.AddWithValue("@QtyOnHand", tmpQtyOnHand)
                    iCmdReports.Parameters.AddWithValue("@Code", tmpCode)
                    iCmdReports.ExecuteNonQuery()
                    SyteRoMainForm.lblStatus.Text = "Loading inventory retail data." & iCounter
                    SyteRoMainForm.PrgMain.Maximum = iCounter
                    SyteRoMainForm.PrgMain.Value = iCounter
                    System.Windows.Forms.Application.DoEvents()
                Catch ex As Exception
                    MessageBox.Show("Errors where detected in this line retail:" & vbCrLf & tmpCode & vbCrLf & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    iDRTraderWR.Close()
                    iConnTraderWR.Close()
                    iConnTraderWR.Dispose()
                    iConnReports.Close()
                    iConnReports.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    System.Windows.Forms.Application.DoEvents()
                    Exit Sub
                End Try
            End While
            iDRTraderWR.Close()
            iConnTraderWR.Close()
            iConnTraderWR.Dispose()
            iConnReports.Close()
            iConnReports.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            System.Windows.Forms.Application.DoEvents()

            'running global query

            iConnReports = New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
            iCmdReports = New FirebirdSql.Data.FirebirdClient.FbCommand
            iConnReports.Open()
            iCmdReports.Connection = iConnReports
            iCmdReports.CommandText = "SELECT PM_PRODUCTCODE, PM_DESCRIPTION, PM_QTYONHANDST, PM_QTYONHANDWR, PM_QTYONHANDWG, PM_CURRENTCOSTPRICE, PM_SELLINGPRICE, PL_SALES_QTY_MTD, PL_SALES_QTY_YTD, C1_CT_NAME_C1_CT_CODE, C4_CT_NAME_C4_CT_CODE FROM RPT_INVENTORYGLOBAL"

            SyteRoMainForm.lblStatus.Text = "Loading inventory global data."
            System.Windows.Forms.Application.DoEvents()
            iDRTraderWG = iCmdTraderWG.ExecuteReader()
            iCounter = 0
            While iDRTraderWG.Read
                iCounter = iCounter + 1
                Dim indexPMCode As Integer = iDRTraderWG.GetOrdinal("PM_PRODUCTCODE")
                If iDRTraderWG.IsDBNull(indexPMCode) Then
                    tmpCode = "No Product Code"
                Else
                    tmpCode = iDRTraderWG.Item(indexPMCode)
                End If
                Dim indexQtyOnHand As Integer = iDRTraderWG.GetOrdinal("QTYONHAND")
                If iDRTraderWG.IsDBNull(indexQtyOnHand) Then
                    tmpQtyOnHand = "0"
                Else
                    tmpQtyOnHand = iDRTraderWG.Item(indexQtyOnHand)
                End If
                Try
                    iCmdReports.CommandText = "update RPT_INVENTORYGLOBAL set PM_QTYONHANDWG=@QtyOnHand WHERE PM_PRODUCTCODE =@Code"
                    iCmdReports.Parameters.Clear()
                    iCmdReports.Parameters.AddWithValue("@QtyOnHand", tmpQtyOnHand)
                    iCmdReports.Parameters.AddWithValue("@Code", tmpCode)
                    iCmdReports.ExecuteNonQuery()
                    SyteRoMainForm.lblStatus.Text = "Loading inventory global data." & iCounter
                    SyteRoMainForm.PrgMain.Maximum = iCounter
                    SyteRoMainForm.PrgMain.Value = iCounter
                    System.Windows.Forms.Application.DoEvents()
                Catch ex As Exception
                    MessageBox.Show("Errors where detected in this line global:" & vbCrLf & tmpCode & vbCrLf & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    iDRTraderWG.Close()
                    iConnTraderWG.Close()
                    iConnTraderWG.Dispose()
                    iConnReports.Close()
                    iConnReports.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    System.Windows.Forms.Application.DoEvents()
                    Exit Sub
                End Try
            End While
            iDRTraderWG.Close()
            iConnTraderWG.Close()
            iConnTraderWG.Dispose()
            iConnReports.Close()
            iConnReports.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            System.Windows.Forms.Application.DoEvents()
        Finally
            iConnReports.Close()
            iConnReports.Dispose()
            iConnTraderStores.Close()
            iConnTraderStores.Dispose()
            iConnTraderWR.Close()
            iConnTraderWR.Dispose()
            iConnTraderWG.Close()
            iConnTraderWG.Dispose()
            SyteRoMainForm.PrgMain.Maximum = 100
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            System.Windows.Forms.Application.DoEvents()
        End Try

        Me.RPT_INVENTORYGLOBALTableAdapter.Fill(Me.DSSyteRo.RPT_INVENTORYGLOBAL)

        Me.SyteRoInventoryGlobalSOHReportViewer.RefreshReport()

    End Sub


End Class
