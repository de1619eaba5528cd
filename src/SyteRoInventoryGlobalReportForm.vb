Imports FirebirdSql.Data.FirebirdClient

Public Class SyteRoInventoryGlobalReportForm
    Private Const V As Integer = 1

    ''' <summary>
    ''' Runs when the report form closes and empties RPT_INVENTORYGLOBAL in the reports database.
    ''' That table is only a working area that Load rebuilds on each open. A failed delete is shown
    ''' to the user, but the close still goes ahead because e.Cancel is never set. Afterwards it
    ''' releases the designer-created adapter and binding source and puts the main form's progress
    ''' bar and status label back to their idle state.
    ''' </summary>
    Private Sub SyteRoInventoryGlobalReportForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Uses the same CSReports connection string that Load writes to, so the delete reaches the
        ' table the report was filled from.
        Dim FBConnectionLevel1 As New FbConnection(My.Settings.CSReports)
        Dim FBCommandLevel1 As New FbCommand
        Try
            FBConnectionLevel1.Open()
            FBCommandLevel1.Connection = FBConnectionLevel1
            ' There is no WHERE clause, so every row goes, whichever store or season selection
            ' produced it.
            FBCommandLevel1.CommandText = "delete from RPT_INVENTORYGLOBAL"
            FBCommandLevel1.ExecuteNonQuery()
        Catch ex As Exception
            ' The full exception text is shown, including the stack trace. Nothing is rethrown, so
            ' the rest of the handler still runs.
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            ' Runs whether the delete worked or not, so the connection is not left open after the
            ' form is gone.
            FBConnectionLevel1.Close()
            FBConnectionLevel1.Dispose()
        End Try
        ' Both components are disposed only after the database work, so they are no longer used
        ' once the window is closing.
        RPT_INVENTORYGLOBALTableAdapter.Dispose()
        RPT_INVENTORYGLOBALBindingSource.Dispose()
        ' Maximum is set back to 100 and Value to 0, the idle state that Load's Finally also
        ' restores. Load's loops set Maximum to the row count, so without this the bar would keep
        ' the last count.
        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        ' Lets the main form repaint the label and bar now, while the closing work is still on the
        ' UI thread.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Builds the report data in three passes and then shows it. The first pass inserts one row per
    ''' product from a query over the stores chosen in SyteRoSelectionForm. The next two passes fill
    ''' PM_QTYONHANDWR and PM_QTYONHANDWG from the same query run for two fixed store lists. Every
    ''' pass reads from the CSTrader database and writes to RPT_INVENTORYGLOBAL through CSReports.
    ''' After that the designer adapter reads the table back and the viewer is refreshed. Any failed
    ''' insert or update ends the method early, and the report is then not refreshed.
    ''' </summary>
    Private Sub SyteRoInventoryGlobalReportForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim StringSelectionLevel1 As String
        Dim strStoreIDFR As String
        Dim strStoreIDGR As String
        ' These strings are placed as they stand inside PL_STORE_ID IN (...) for the second and
        ' third queries, so each must be valid SQL list content, such as a single number or a
        ' comma-separated list of ids.
        strStoreIDGR = "36"
        strStoreIDFR = "33"
        ' The selection form's store ids are spliced straight into the first query's IN list. An
        ' empty string gives "IN ()", which Firebird rejects when the reader is executed.
        StringSelectionLevel1 = SyteRoSelectionForm.TraStoreID
        Dim strDateFrom As String = SyteRoSelectionForm.DateFrom
        Dim strDateTo As String = SyteRoSelectionForm.DateTo
        Dim strTimeFrom As String = SyteRoSelectionForm.TimeFrom
        Dim strTimeTo As String = SyteRoSelectionForm.TimeTo
        ' Season and department selections become the IN lists for PM_CATEGORY_ID4 and
        ' PM_CATEGORY_ID1 in all three queries. All three passes therefore filter on the same
        ' products, and only the store list differs.
        Dim strSeason As String = SyteRoSelectionForm.TraSeasonID
        Dim strDepartment As String = SyteRoSelectionForm.TraDepartmentID

        ' The names must match parameters defined in the local report, or SetParameters throws.
        ' Only the two date strings are passed to the report.
        Dim param1 As New Microsoft.Reporting.WinForms.ReportParameter("DateFrom", strDateFrom)
        Dim param2 As New Microsoft.Reporting.WinForms.ReportParameter("DateTo", strDateTo)
        ' Each call sets a single parameter. Both are set before RefreshReport at the end, so the
        ' rendered report shows them.
        Me.SyteRoInventoryGlobalReportViewer.LocalReport.SetParameters(param1)
        Me.SyteRoInventoryGlobalReportViewer.LocalReport.SetParameters(param2)

        ' The status text is set and DoEvents is called before each blocking database step, so the
        ' label is painted before the UI thread is busy.
        SyteRoMainForm.lblStatus.Text = "Clearing inventory global data."
        Application.DoEvents()
        ' Emptying the table first means the insert pass starts from nothing. The later updates
        ' match on product code alone, so leftover rows from an earlier run with the same codes
        ' would otherwise receive quantities too.
        Dim FBConnectionLevel1Clear As New FbConnection(My.Settings.CSReports)
        Dim FBCommandLevel1Clear As New FbCommand
        FBConnectionLevel1Clear.Open()
        Try
            FBCommandLevel1Clear.Connection = FBConnectionLevel1Clear
            FBCommandLevel1Clear.CommandText = "delete from RPT_INVENTORYGLOBAL"
            FBCommandLevel1Clear.ExecuteNonQuery()
        Finally
            FBConnectionLevel1Clear.Close()
            FBConnectionLevel1Clear.Dispose()
        End Try
        ' One writer connection to the reports database and three reader connections to the trader
        ' database, one per store query. Each reader stays open on its own connection while
        ' inserts or updates go through the reports connection.
        Dim FBConnectionLevel1 As New FbConnection(My.Settings.CSReports)
        Dim FBConnectionLevel2_ST As New FbConnection(My.Settings.CSTrader)
        Dim FBConnectionLevel2_GR As New FbConnection(My.Settings.CSTrader)
        Dim FBConnectionLevel2_FR As New FbConnection(My.Settings.CSTrader)
        Dim FBCommandLevel1 As New FbCommand
        Dim FBCommandLevel2_ST As New FbCommand
        Dim FBCommandLevel2_FR As New FbCommand
        Dim FBCommandLevel2_GR As New FbCommand

        Try
            FBConnectionLevel1.Open()
            ' All three trader connections are opened at once, even though the FR and GR readers
            ' run only after the first pass has finished.
            FBConnectionLevel2_ST.Open()
            FBConnectionLevel2_FR.Open()
            FBConnectionLevel2_GR.Open()
            FBCommandLevel1.Connection = FBConnectionLevel1
            FBCommandLevel2_ST.Connection = FBConnectionLevel2_ST
            FBCommandLevel2_FR.Connection = FBConnectionLevel2_FR
            FBCommandLevel2_GR.Connection = FBConnectionLevel2_GR
            ' Aggregates stock per product for the selected stores. The colour and size joins
            ' carry "1 = 0", so they never match: PXC_COLOURCODE and PXS_SIZECODE come out as '',
            ' and ledger rows must have empty PL_SUBTYPE1 and PL_SUBTYPE2. Location -1 is joined,
            ' and ledger rows match on PL_LOCATION_ID = 0 when no location row exists.
            ' PL_QTYONHAND > 0 in WHERE also drops products with no ledger row, since NULL > 0 is
            ' not true. Retail value removes tax, for example price 12.00 × qty 5 = 60, and with
            ' TX_RATE 20 that gives 60×100/120 = 50.00. Only nine columns are read back below.
            FBCommandLevel2_ST.CommandText = "SELECT (PM_PRODUCTCODE) AS PM_PRODUCTCODE,MAX(CASE CHAR_LENGTH(COALESCE(PXC_COLOUR_DESCRIPTION, '')) WHEN 0 " _
                & "then PM_DESCRIPTION || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') else SUBSTRING(PM_DESCRIPTION " _
                & "FROM 1 FOR 30) || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '')end) as PM_DESCRIPTION, " _
                & "MAX('SPNAME' || ' (' || 'SPCODE' || ')') AS SP_NAME_SP_ACCOUNTCODE, MAX('SPNAME') AS SP_NAME, MAX('SPCODE') AS SP_ACCOUNTCODE, " _
                & "MAX(CAST('STORE' AS VARCHAR(50))) AS ST_NAME, MAX(CAST('STORE' AS VARCHAR(50)) || CAST(1 AS SMALLINT)) AS ST_NAME_ST_ID, " _
                & "MAX(COALESCE(PM_CURRENTCOSTPRICE, 0.0)) AS PM_CURRENTCOSTPRICE, MAX(PM_ITEMTYPE) AS PM_ITEMTYPE, MAX(COALESCE(PK_QTY, 1)) AS " _
                & "PK_QTY, MAX(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE ELSE PM_STDSELLINGPRICE END, 0.0)) AS PM_SELLINGPRICE, " _
                & "SUM(COALESCE(PL_QTYONPURCHASEORDER, 0.0)) AS PL_QTYONPURCHASEORDER, SUM(COALESCE(PL_QTYONHAND, 0.0)) AS QTYONHAND, " _
                & "SUM(COALESCE(PM_CURRENTCOSTPRICE * (PL_QTYONHAND), 0.0) / COALESCE(PK_QTY, 1.0)) AS PM_COSTVALUE, " _
                & "SUM(CASE 0 WHEN 0 THEN CAST(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE " _
                & "PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0) * 100 / (100 + TX_RATE) AS NUMERIC(18,2)) ELSE COALESCE(CASE PM_ITEMTYPE WHEN 1 " _
                & "THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0)END) AS PM_RETAILVALUE, " _
                & "SUM(COALESCE(PL_SALES_QTY_MTD, 0.0)) AS PL_SALES_QTY_MTD, SUM(COALESCE(PL_SALES_QTY_YTD, 0.0)) AS PL_SALES_QTY_YTD, " _
                & "MAX(LC_NAME) AS LC_NAME, MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, MAX((C1.CT_NAME || ' (' || PM_CATEGORY_ID1 || ')')) AS " _
                & "C1_CT_NAME_C1_CT_CODE, MAX((C2.CT_NAME || ' (' || PM_CATEGORY_ID2 || ')')) AS C2_CT_NAME_C2_CT_CODE, " _
                & "MAX((C3.CT_NAME || ' (' || PM_CATEGORY_ID3 || ')')) AS C3_CT_NAME_C3_CT_CODE, MAX((C4.CT_NAME || ' (' || PM_CATEGORY_ID4 || ')')) " _
                & "AS C4_CT_NAME_C4_CT_CODE, MAX((PM_CATEGORY_ID1)) AS C1_CAT_CODE, MAX((PM_CATEGORY_ID2)) AS C2_CAT_CODE, " _
                & "MAX((PM_CATEGORY_ID3)) AS C3_CAT_CODE, MAX((PM_CATEGORY_ID4)) AS C4_CAT_CODE, (COALESCE(PXC_COLOURCODE, '')) AS PXC_COLOURCODE, " _
                & "MAX(PXC_COLOUR_DESCRIPTION || ' - ' || PXC_COLOURCODE) AS COLOURNAME, (COALESCE(PXS_SIZECODE, '')) AS PXS_SIZECODE, " _
                & "MAX(PXS_SIZE_DESCRIPTION || ' - ' || PXS_SIZECODE) AS SIZENAME, MAX(U1.UF_ID) AS U1_UF_ID, MAX(U1.UF_NAME) AS U1_UF_NAME, " _
                & "MAX(PB_NAME) AS PB_NAME, MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID FROM PRODUCTS Join TAX_CODES ON (TX_ID=PM_TAXCODE_ID) LEFT OUTER " _
                & "JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) /* LEFT OUTER JOIN PRODUCT_SUPPLIERS ON (PS_PRODUCTCODE=PM_PRODUCTCODE AND PS_PRIMARY=1) " _
                & "LEFT OUTER JOIN SUPPLIERS ON (SP_ACCOUNTCODE=PS_SUPPLIERCODE) */ LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=PM_CATEGORY_ID1 AND " _
                & "C1.CT_TYPE='0') LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=PM_CATEGORY_ID2 AND C2.CT_TYPE='1') LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=PM_CATEGORY_ID3 AND " _
                & "C3.CT_TYPE='2') LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=PM_CATEGORY_ID4 AND C4.CT_TYPE='3') LEFT OUTER JOIN PRODUCT_PACKS ON " _
                & "(PK_PRODUCTCODE=PM_PRODUCTCODE AND PK_COSTINGPACK <> 0) LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " _
                & "LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) /* JOIN STORES ON (ST_ID in (" + StringSelectionLevel1 + ")) */ " _
                & "LEFT OUTER JOIN PRODUCT_LOCATION ON (PLC_PRODUCTCODE=PM_PRODUCTCODE and PLC_LOCATION_ID in (-1)) LEFT OUTER JOIN PRODUCT_LEDGER ON " _
                & "(PL_STORE_ID in (" + StringSelectionLevel1 + ") AND PL_PRODUCTCODE=PM_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is " _
                & "null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2='')) AND " _
                & "(PL_LOCATION_ID=PLC_LOCATION_ID or (PLC_LOCATION_ID is null AND PL_LOCATION_ID=0))) LEFT OUTER JOIN LOCATIONS ON " _
                & "(LC_ID=PLC_LOCATION_ID) LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) LEFT OUTER JOIN " _
                & "PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) WHERE 1 = 1 And PL_QTYONHAND > 0 And PM_CATEGORY_ID1 IN (" + strDepartment + ") AND PM_CATEGORY_ID4 " _
                & "IN (" + strSeason + ") AND (ps_allowedit <> 1) GROUP BY C4.CT_NAME, C4.CT_CODE, PM_PRODUCTCODE, PXC_COLOURCODE, PXS_SIZECODE " _
                & "ORDER BY C4.CT_NAME, C4.CT_CODE, MAX(PM_PRODUCTCODE), MAX(PXC_COLOUR_DESCRIPTION), MAX(PXS_SORT)"
            ' Same statement as the first query except that the ledger is filtered by
            ' strStoreIDFR. The retail loop reads only PM_PRODUCTCODE and QTYONHAND from it.
            FBCommandLevel2_FR.CommandText = "SELECT (PM_PRODUCTCODE) AS PM_PRODUCTCODE,MAX(CASE CHAR_LENGTH(COALESCE(PXC_COLOUR_DESCRIPTION, '')) WHEN 0 " _
                & "then PM_DESCRIPTION || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') else SUBSTRING(PM_DESCRIPTION " _
                & "FROM 1 FOR 30) || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '')end) as PM_DESCRIPTION, " _
                & "MAX('SPNAME' || ' (' || 'SPCODE' || ')') AS SP_NAME_SP_ACCOUNTCODE, MAX('SPNAME') AS SP_NAME, MAX('SPCODE') AS SP_ACCOUNTCODE, " _
                & "MAX(CAST('STORE' AS VARCHAR(50))) AS ST_NAME, MAX(CAST('STORE' AS VARCHAR(50)) || CAST(1 AS SMALLINT)) AS ST_NAME_ST_ID, " _
                & "MAX(COALESCE(PM_CURRENTCOSTPRICE, 0.0)) AS PM_CURRENTCOSTPRICE, MAX(PM_ITEMTYPE) AS PM_ITEMTYPE, MAX(COALESCE(PK_QTY, 1)) AS " _
                & "PK_QTY, MAX(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE ELSE PM_STDSELLINGPRICE END, 0.0)) AS PM_SELLINGPRICE, " _
                & "SUM(COALESCE(PL_QTYONPURCHASEORDER, 0.0)) AS PL_QTYONPURCHASEORDER, SUM(COALESCE(PL_QTYONHAND, 0.0)) AS QTYONHAND, " _
                & "SUM(COALESCE(PM_CURRENTCOSTPRICE * (PL_QTYONHAND), 0.0) / COALESCE(PK_QTY, 1.0)) AS PM_COSTVALUE, " _
                & "SUM(CASE 0 WHEN 0 THEN CAST(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE " _
                & "PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0) * 100 / (100 + TX_RATE) AS NUMERIC(18,2)) ELSE COALESCE(CASE PM_ITEMTYPE WHEN 1 " _
                & "THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0)END) AS PM_RETAILVALUE, " _
                & "SUM(COALESCE(PL_SALES_QTY_MTD, 0.0)) AS PL_SALES_QTY_MTD, SUM(COALESCE(PL_SALES_QTY_YTD, 0.0)) AS PL_SALES_QTY_YTD, " _
                & "MAX(LC_NAME) AS LC_NAME, MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, MAX((C1.CT_NAME || ' (' || PM_CATEGORY_ID1 || ')')) AS " _
                & "C1_CT_NAME_C1_CT_CODE, MAX((C2.CT_NAME || ' (' || PM_CATEGORY_ID2 || ')')) AS C2_CT_NAME_C2_CT_CODE, " _
                & "MAX((C3.CT_NAME || ' (' || PM_CATEGORY_ID3 || ')')) AS C3_CT_NAME_C3_CT_CODE, MAX((C4.CT_NAME || ' (' || PM_CATEGORY_ID4 || ')')) " _
                & "AS C4_CT_NAME_C4_CT_CODE, MAX((PM_CATEGORY_ID1)) AS C1_CAT_CODE, MAX((PM_CATEGORY_ID2)) AS C2_CAT_CODE, " _
                & "MAX((PM_CATEGORY_ID3)) AS C3_CAT_CODE, MAX((PM_CATEGORY_ID4)) AS C4_CAT_CODE, (COALESCE(PXC_COLOURCODE, '')) AS PXC_COLOURCODE, " _
                & "MAX(PXC_COLOUR_DESCRIPTION || ' - ' || PXC_COLOURCODE) AS COLOURNAME, (COALESCE(PXS_SIZECODE, '')) AS PXS_SIZECODE, " _
                & "MAX(PXS_SIZE_DESCRIPTION || ' - ' || PXS_SIZECODE) AS SIZENAME, MAX(U1.UF_ID) AS U1_UF_ID, MAX(U1.UF_NAME) AS U1_UF_NAME, " _
                & "MAX(PB_NAME) AS PB_NAME, MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID FROM PRODUCTS Join TAX_CODES ON (TX_ID=PM_TAXCODE_ID) LEFT OUTER " _
                & "JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) /* LEFT OUTER JOIN PRODUCT_SUPPLIERS ON (PS_PRODUCTCODE=PM_PRODUCTCODE AND PS_PRIMARY=1) " _
                & "LEFT OUTER JOIN SUPPLIERS ON (SP_ACCOUNTCODE=PS_SUPPLIERCODE) */ LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=PM_CATEGORY_ID1 AND " _
                & "C1.CT_TYPE='0') LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=PM_CATEGORY_ID2 AND C2.CT_TYPE='1') LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=PM_CATEGORY_ID3 AND " _
                & "C3.CT_TYPE='2') LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=PM_CATEGORY_ID4 AND C4.CT_TYPE='3') LEFT OUTER JOIN PRODUCT_PACKS ON " _
                & "(PK_PRODUCTCODE=PM_PRODUCTCODE AND PK_COSTINGPACK <> 0) LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " _
                & "LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) /* JOIN STORES ON (ST_ID in (" + strStoreIDFR + ")) */ " _
                & "LEFT OUTER JOIN PRODUCT_LOCATION ON (PLC_PRODUCTCODE=PM_PRODUCTCODE and PLC_LOCATION_ID in (-1)) LEFT OUTER JOIN PRODUCT_LEDGER ON " _
                & "(PL_STORE_ID in (" + strStoreIDFR + ") AND PL_PRODUCTCODE=PM_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is " _
                & "null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2='')) AND " _
                & "(PL_LOCATION_ID=PLC_LOCATION_ID or (PLC_LOCATION_ID is null AND PL_LOCATION_ID=0))) LEFT OUTER JOIN LOCATIONS ON " _
                & "(LC_ID=PLC_LOCATION_ID) LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) LEFT OUTER JOIN " _
                & "PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) WHERE 1 = 1 And PL_QTYONHAND > 0 And PM_CATEGORY_ID1 IN (" + strDepartment + ") AND PM_CATEGORY_ID4 " _
                & "IN (" + strSeason + ") AND (ps_allowedit <> 1) GROUP BY C4.CT_NAME, C4.CT_CODE, PM_PRODUCTCODE, PXC_COLOURCODE, PXS_SIZECODE " _
                & "ORDER BY C4.CT_NAME, C4.CT_CODE, MAX(PM_PRODUCTCODE), MAX(PXC_COLOUR_DESCRIPTION), MAX(PXS_SORT)"
            ' Same statement again with strStoreIDGR as the store list. The global loop reads only
            ' PM_PRODUCTCODE and QTYONHAND, and writes the quantity into PM_QTYONHANDWG.
            FBCommandLevel2_GR.CommandText = "SELECT (PM_PRODUCTCODE) AS PM_PRODUCTCODE,MAX(CASE CHAR_LENGTH(COALESCE(PXC_COLOUR_DESCRIPTION, '')) WHEN 0 " _
                & "then PM_DESCRIPTION || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') else SUBSTRING(PM_DESCRIPTION " _
                & "FROM 1 FOR 30) || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '')end) as PM_DESCRIPTION, " _
                & "MAX('SPNAME' || ' (' || 'SPCODE' || ')') AS SP_NAME_SP_ACCOUNTCODE, MAX('SPNAME') AS SP_NAME, MAX('SPCODE') AS SP_ACCOUNTCODE, " _
                & "MAX(CAST('STORE' AS VARCHAR(50))) AS ST_NAME, MAX(CAST('STORE' AS VARCHAR(50)) || CAST(1 AS SMALLINT)) AS ST_NAME_ST_ID, " _
                & "MAX(COALESCE(PM_CURRENTCOSTPRICE, 0.0)) AS PM_CURRENTCOSTPRICE, MAX(PM_ITEMTYPE) AS PM_ITEMTYPE, MAX(COALESCE(PK_QTY, 1)) AS " _
                & "PK_QTY, MAX(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE ELSE PM_STDSELLINGPRICE END, 0.0)) AS PM_SELLINGPRICE, " _
                & "SUM(COALESCE(PL_QTYONPURCHASEORDER, 0.0)) AS PL_QTYONPURCHASEORDER, SUM(COALESCE(PL_QTYONHAND, 0.0)) AS QTYONHAND, " _
                & "SUM(COALESCE(PM_CURRENTCOSTPRICE * (PL_QTYONHAND), 0.0) / COALESCE(PK_QTY, 1.0)) AS PM_COSTVALUE, " _
                & "SUM(CASE 0 WHEN 0 THEN CAST(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE " _
                & "PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0) * 100 / (100 + TX_RATE) AS NUMERIC(18,2)) ELSE COALESCE(CASE PM_ITEMTYPE WHEN 1 " _
                & "THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0)END) AS PM_RETAILVALUE, " _
                & "SUM(COALESCE(PL_SALES_QTY_MTD, 0.0)) AS PL_SALES_QTY_MTD, SUM(COALESCE(PL_SALES_QTY_YTD, 0.0)) AS PL_SALES_QTY_YTD, " _
                & "MAX(LC_NAME) AS LC_NAME, MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, MAX((C1.CT_NAME || ' (' || PM_CATEGORY_ID1 || ')')) AS " _
                & "C1_CT_NAME_C1_CT_CODE, MAX((C2.CT_NAME || ' (' || PM_CATEGORY_ID2 || ')')) AS C2_CT_NAME_C2_CT_CODE, " _
                & "MAX((C3.CT_NAME || ' (' || PM_CATEGORY_ID3 || ')')) AS C3_CT_NAME_C3_CT_CODE, MAX((C4.CT_NAME || ' (' || PM_CATEGORY_ID4 || ')')) " _
                & "AS C4_CT_NAME_C4_CT_CODE, MAX((PM_CATEGORY_ID1)) AS C1_CAT_CODE, MAX((PM_CATEGORY_ID2)) AS C2_CAT_CODE, " _
                & "MAX((PM_CATEGORY_ID3)) AS C3_CAT_CODE, MAX((PM_CATEGORY_ID4)) AS C4_CAT_CODE, (COALESCE(PXC_COLOURCODE, '')) AS PXC_COLOURCODE, " _
                & "MAX(PXC_COLOUR_DESCRIPTION || ' - ' || PXC_COLOURCODE) AS COLOURNAME, (COALESCE(PXS_SIZECODE, '')) AS PXS_SIZECODE, " _
                & "MAX(PXS_SIZE_DESCRIPTION || ' - ' || PXS_SIZECODE) AS SIZENAME, MAX(U1.UF_ID) AS U1_UF_ID, MAX(U1.UF_NAME) AS U1_UF_NAME, " _
                & "MAX(PB_NAME) AS PB_NAME, MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID FROM PRODUCTS Join TAX_CODES ON (TX_ID=PM_TAXCODE_ID) LEFT OUTER " _
                & "JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) /* LEFT OUTER JOIN PRODUCT_SUPPLIERS ON (PS_PRODUCTCODE=PM_PRODUCTCODE AND PS_PRIMARY=1) " _
                & "LEFT OUTER JOIN SUPPLIERS ON (SP_ACCOUNTCODE=PS_SUPPLIERCODE) */ LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=PM_CATEGORY_ID1 AND " _
                & "C1.CT_TYPE='0') LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=PM_CATEGORY_ID2 AND C2.CT_TYPE='1') LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=PM_CATEGORY_ID3 AND " _
                & "C3.CT_TYPE='2') LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=PM_CATEGORY_ID4 AND C4.CT_TYPE='3') LEFT OUTER JOIN PRODUCT_PACKS ON " _
                & "(PK_PRODUCTCODE=PM_PRODUCTCODE AND PK_COSTINGPACK <> 0) LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " _
                & "LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) /* JOIN STORES ON (ST_ID in (" + strStoreIDGR + ")) */ " _
                & "LEFT OUTER JOIN PRODUCT_LOCATION ON (PLC_PRODUCTCODE=PM_PRODUCTCODE and PLC_LOCATION_ID in (-1)) LEFT OUTER JOIN PRODUCT_LEDGER ON " _
                & "(PL_STORE_ID in (" + strStoreIDGR + ") AND PL_PRODUCTCODE=PM_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is " _
                & "null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2='')) AND " _
                & "(PL_LOCATION_ID=PLC_LOCATION_ID or (PLC_LOCATION_ID is null AND PL_LOCATION_ID=0))) LEFT OUTER JOIN LOCATIONS ON " _
                & "(LC_ID=PLC_LOCATION_ID) LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) LEFT OUTER JOIN " _
                & "PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) WHERE 1 = 1 And PL_QTYONHAND > 0 And PM_CATEGORY_ID1 IN (" + strDepartment + ") AND PM_CATEGORY_ID4 " _
                & "IN (" + strSeason + ") AND (ps_allowedit <> 1) GROUP BY C4.CT_NAME, C4.CT_CODE, PM_PRODUCTCODE, PXC_COLOURCODE, PXS_SIZECODE " _
                & "ORDER BY C4.CT_NAME, C4.CT_CODE, MAX(PM_PRODUCTCODE), MAX(PXC_COLOUR_DESCRIPTION), MAX(PXS_SORT)"
            FBCommandLevel1.CommandText = "SELECT PM_PRODUCTCODE, PM_DESCRIPTION, PM_QTYONHANDST, PM_QTYONHANDWR, PM_QTYONHANDWG, PM_CURRENTCOSTPRICE, " _
                & "PM_SELLINGPRICE, PL_SALES_QTY_MTD, PL_SALES_QTY_YTD, C1_CT_NAME_C1_CT_CODE, C4_CT_NAME_C4_CT_CODE FROM RPT_INVENTORYGLOBAL"

            SyteRoMainForm.lblStatus.Text = "Loading inventory stores data."
            Application.DoEvents()
            ' The first reader runs now, and the other two are executed only after this pass has
            ' finished and its connections have been closed.
            Dim FBDataReaderLevel2_ST As FbDataReader = FBCommandLevel2_ST.ExecuteReader()
            Dim FBDataReaderLevel2_FR As FbDataReader
            Dim FBDataReaderLevel2_GR As FbDataReader
            Dim strProductCode As String
            Dim strProductCodeFR As String
            Dim strProductCodeGR As String
            Dim strProductDescription As String
            Dim strQtyOnHand As String
            Dim strQtyOnHandWG As String
            Dim strQtyOnHandWR As String
            Dim strCostPrice As String
            Dim strSellingPrice As String
            Dim strSalesMonth As String
            Dim strSalesYear As String
            Dim strDepartmentName As String
            Dim strSeasonName As String
            ' The reader is forward-only, so the total row count is never known in advance.
            ' intCount counts rows read and drives the status text and the progress bar.
            Dim intCount As Integer = 0
            Dim intCountFR As Integer
            Dim intCountGR As Integer
            ' Each grouped row from the first query becomes exactly one inserted row. Given the
            ' never-matching colour and size joins, that is one row per product code.
            While FBDataReaderLevel2_ST.Read()
                intCount += 1
                'Begin - Get product code data
                Dim colProductCode As Integer = FBDataReaderLevel2_ST.GetOrdinal("PM_PRODUCTCODE")
                ' Item returns Object, and the assignment converts it to String implicitly. Every
                ' value, numeric ones included, is therefore sent to the insert as text.
                If FBDataReaderLevel2_ST.IsDBNull(colProductCode) Then
                    strProductCode = "No Product Code"
                Else
                    strProductCode = FBDataReaderLevel2_ST.Item(colProductCode)
                End If
                'End - Get product code data
                'Begin - Get product description data
                Dim colProductDesc As Integer = FBDataReaderLevel2_ST.GetOrdinal("PM_DESCRIPTION")
                ' The description is MAX of a concatenation with PM_DESCRIPTION, so it is NULL
                ' only when PM_DESCRIPTION itself is NULL; the placeholder text then goes in.
                If FBDataReaderLevel2_ST.IsDBNull(colProductDesc) Then
                    strProductDescription = "No Product Description"
                Else
                    strProductDescription = FBDataReaderLevel2_ST.Item(colProductDesc)
                End If
                'End - Get product description data
                'Begin - Get quantity on hand data
                Dim colQtyOnHand As Integer = FBDataReaderLevel2_ST.GetOrdinal("QTYONHAND")
                ' The SQL already wraps this sum in COALESCE, so "0" is only a second guard. The
                ' value is converted using the current culture's number format.
                If FBDataReaderLevel2_ST.IsDBNull(colQtyOnHand) Then
                    strQtyOnHand = "0"
                Else
                    strQtyOnHand = FBDataReaderLevel2_ST.Item(colQtyOnHand)
                End If
                'End - Get quantity on hand data
                'Begin - Get cost price data
                Dim colCostPrice As Integer = FBDataReaderLevel2_ST.GetOrdinal("PM_CURRENTCOSTPRICE")
                ' MAX(COALESCE(...,0.0)) means the column is normally 0 rather than NULL when no
                ' cost price is set.
                If FBDataReaderLevel2_ST.IsDBNull(colCostPrice) Then
                    strCostPrice = "0"
                Else
                    strCostPrice = FBDataReaderLevel2_ST.Item(colCostPrice)
                End If
                'End - Get cost price data
                'Begin - Get selling price data
                Dim colSellingPrice As Integer = FBDataReaderLevel2_ST.GetOrdinal("PM_SELLINGPRICE")
                ' For PM_ITEMTYPE 1 this is the pack's selling price, and otherwise the product's
                ' own price, as chosen inside the query.
                If FBDataReaderLevel2_ST.IsDBNull(colSellingPrice) Then
                    strSellingPrice = "0"
                Else
                    strSellingPrice = FBDataReaderLevel2_ST.Item(colSellingPrice)
                End If
                'End - Get selling price data
                'Begin - Get sales month to date data
                Dim colSalesMTD As Integer = FBDataReaderLevel2_ST.GetOrdinal("PL_SALES_QTY_MTD")
                ' The SUM runs over ledger rows that passed the store filter and the PL_QTYONHAND
                ' > 0 test, so sales held on other rows are not counted.
                If FBDataReaderLevel2_ST.IsDBNull(colSalesMTD) Then
                    strSalesMonth = "0"
                Else
                    strSalesMonth = FBDataReaderLevel2_ST.Item(colSalesMTD)
                End If
                'End - Get sales month to date data
                'Begin - Get sales year to date data
                Dim colSalesYTD As Integer = FBDataReaderLevel2_ST.GetOrdinal("PL_SALES_QTY_YTD")
                ' Year-to-date sales are summed the same way as month-to-date, over the same
                ' filtered ledger rows.
                If FBDataReaderLevel2_ST.IsDBNull(colSalesYTD) Then
                    strSalesYear = "0"
                Else
                    strSalesYear = FBDataReaderLevel2_ST.Item(colSalesYTD)
                End If
                'End - Get sales year to date data
                'Begin - Get department data
                Dim colDepartment As Integer = FBDataReaderLevel2_ST.GetOrdinal("C1_CT_NAME_C1_CT_CODE")
                ' The value is CT_NAME || ' (' || code || ')', for example "SHOES (4)".
                ' Concatenating with NULL gives NULL, so a department code with no type-'0'
                ' CATEGORY row falls under "NO DEPARTMENT".
                If FBDataReaderLevel2_ST.IsDBNull(colDepartment) Then
                    strDepartmentName = "NO DEPARTMENT"
                Else
                    strDepartmentName = FBDataReaderLevel2_ST.Item(colDepartment)
                End If
                'End - Get department data
                'Begin - Get season data
                Dim colSeason As Integer = FBDataReaderLevel2_ST.GetOrdinal("C4_CT_NAME_C4_CT_CODE")
                ' Built the same way from a type-'3' category. A product whose season code has no
                ' category row is stored as "NO SEASON".
                If FBDataReaderLevel2_ST.IsDBNull(colSeason) Then
                    strSeasonName = "NO SEASON"
                Else
                    strSeasonName = FBDataReaderLevel2_ST.Item(colSeason)
                End If
                'End - Get season data
                Try
                    ' Only PM_QTYONHANDST is filled here. PM_QTYONHANDWR and PM_QTYONHANDWG stay
                    ' NULL until the two update passes, and stay NULL for products those passes
                    ' never return.
                    FBCommandLevel1.CommandText = "INSERT INTO RPT_INVENTORYGLOBAL (PM_PRODUCTCODE, PM_DESCRIPTION, PM_QTYONHANDST, PM_CURRENTCOSTPRICE, " _
                    & "PM_SELLINGPRICE, PL_SALES_QTY_MTD, PL_SALES_QTY_YTD, C1_CT_NAME_C1_CT_CODE, C4_CT_NAME_C4_CT_CODE) values(@ProductCode, " _
                    & "@Description, @QtyOnHand, @CostPrice, @SellingPrice, @SalesMonth, @SalesYear, @Department, @Season)"
                    ' The same command object is reused for every row. Without Clear, AddWithValue
                    ' would keep adding parameters alongside the previous row's.
                    FBCommandLevel1.Parameters.Clear()
                    FBCommandLevel1.Parameters.AddWithValue("@ProductCode", strProductCode)
                    FBCommandLevel1.Parameters.AddWithValue("@Description", strProductDescription)
                    FBCommandLevel1.Parameters.AddWithValue("@QtyOnHand", strQtyOnHand)
                    FBCommandLevel1.Parameters.AddWithValue("@CostPrice", strCostPrice)
                    FBCommandLevel1.Parameters.AddWithValue("@SellingPrice", strSellingPrice)
                    FBCommandLevel1.Parameters.AddWithValue("@SalesMonth", strSalesMonth)
                    FBCommandLevel1.Parameters.AddWithValue("@SalesYear", strSalesYear)
                    FBCommandLevel1.Parameters.AddWithValue("@Department", strDepartmentName)
                    FBCommandLevel1.Parameters.AddWithValue("@Season", strSeasonName)
                    FBCommandLevel1.ExecuteNonQuery()
                    ' Maximum and Value are both set to the running count, so the bar always shows
                    ' full and only the number in the label changes. For row 250, for example,
                    ' both become 250. Maximum is set first because a Value above Maximum throws.
                    SyteRoMainForm.lblStatus.Text = "Loading inventory stores data. " & intCount
                    SyteRoMainForm.PrgMain.Maximum = intCount
                    SyteRoMainForm.PrgMain.Value = intCount
                    Application.DoEvents()
                Catch ex As Exception
                    ' Any insert failure shows the product code and exception, closes this pass's
                    ' reader and connections, and leaves Load. Fill and RefreshReport are skipped,
                    ' and the rows already inserted stay until the next clear or form close. The
                    ' outer Finally still runs on Exit Sub.
                    MessageBox.Show("Errors where detected in this line stores:" + vbNewLine + strProductCode + vbNewLine + ex.ToString, "Error",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    FBDataReaderLevel2_ST.Close()
                    FBConnectionLevel2_ST.Close()
                    FBConnectionLevel2_ST.Dispose()
                    FBConnectionLevel1.Close()
                    FBConnectionLevel1.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Application.DoEvents()
                    Exit Sub
                End Try
            End While
            ' The first pass is done, so its reader and trader connection are released. The
            ' reports connection is also disposed here, which is why a new one is made below.
            FBDataReaderLevel2_ST.Close()
            FBConnectionLevel2_ST.Close()
            FBConnectionLevel2_ST.Dispose()
            FBConnectionLevel1.Close()
            FBConnectionLevel1.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()
            ' A disposed connection cannot be reopened, so a fresh connection and command are
            ' created for the retail update pass.
            FBConnectionLevel1 = New FbConnection(My.Settings.CSReports)
            FBCommandLevel1 = New FbCommand
            FBConnectionLevel1.Open()
            FBCommandLevel1.Connection = FBConnectionLevel1
            FBCommandLevel1.CommandText = "SELECT PM_PRODUCTCODE, PM_DESCRIPTION, PM_QTYONHANDST, PM_QTYONHANDWR, PM_QTYONHANDWG, PM_CURRENTCOSTPRICE, " _
                & "PM_SELLINGPRICE, PL_SALES_QTY_MTD, PL_SALES_QTY_YTD, C1_CT_NAME_C1_CT_CODE, C4_CT_NAME_C4_CT_CODE FROM RPT_INVENTORYGLOBAL"

            'Begin - Retail sales load
            SyteRoMainForm.lblStatus.Text = "Loading inventory retail data."
            Application.DoEvents()
            ' This reader uses the connection opened at the start, which has stayed idle through
            ' the first pass.
            FBDataReaderLevel2_FR = FBCommandLevel2_FR.ExecuteReader()
            ' The counter is reset so the bar and label count this pass from 1.
            intCountFR = 0
            While FBDataReaderLevel2_FR.Read()
                intCountFR += 1
                'Begin - Get product code data
                Dim colProductCode As Integer = FBDataReaderLevel2_FR.GetOrdinal("PM_PRODUCTCODE")
                ' A NULL code gives the placeholder "No Product Code", which would match a
                ' first-pass row stored with the same placeholder.
                If FBDataReaderLevel2_FR.IsDBNull(colProductCode) Then
                    strProductCodeFR = "No Product Code"
                Else
                    strProductCodeFR = FBDataReaderLevel2_FR.Item(colProductCode)
                End If
                'End - Get product code data
                'Begin - Get quantity on hand data
                Dim colQtyOnHand As Integer = FBDataReaderLevel2_FR.GetOrdinal("QTYONHAND")
                ' This quantity is the sum over strStoreIDFR's ledger rows, computed by the same
                ' rules as the first query.
                If FBDataReaderLevel2_FR.IsDBNull(colQtyOnHand) Then
                    strQtyOnHandWR = "0"
                Else
                    strQtyOnHandWR = FBDataReaderLevel2_FR.Item(colQtyOnHand)
                End If
                'End - Get quantity on hand data
                Try
                    ' Matches on product code only. A code returned here but not inserted by the
                    ' first pass updates zero rows without raising an error.
                    FBCommandLevel1.CommandText = "update RPT_INVENTORYGLOBAL set PM_QTYONHANDWR=@QtyOnHand WHERE PM_PRODUCTCODE =@ProductCode"
                    FBCommandLevel1.Parameters.Clear()
                    FBCommandLevel1.Parameters.AddWithValue("@QtyOnHand", strQtyOnHandWR)
                    FBCommandLevel1.Parameters.AddWithValue("@ProductCode", strProductCodeFR)
                    FBCommandLevel1.ExecuteNonQuery()
                    ' Each update is followed by a status and progress change and a DoEvents, so
                    ' the form stays responsive during long passes.
                    SyteRoMainForm.lblStatus.Text = "Loading inventory retail data." & intCountFR
                    SyteRoMainForm.PrgMain.Maximum = intCountFR
                    SyteRoMainForm.PrgMain.Value = intCountFR
                    Application.DoEvents()

                Catch ex As Exception
                    ' Same early exit as the insert pass. Rows already updated keep their new
                    ' quantities, and the report is not filled.
                    MessageBox.Show("Errors where detected in this line retail:" + vbNewLine + strProductCodeFR + vbNewLine + ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    FBDataReaderLevel2_FR.Close()
                    FBConnectionLevel2_FR.Close()
                    FBConnectionLevel2_FR.Dispose()
                    FBConnectionLevel1.Close()
                    FBConnectionLevel1.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Application.DoEvents()
                    Exit Sub
                End Try
            End While
            ' The retail pass is finished, so its reader and both connections are released before
            ' the global pass opens a new writer.
            FBDataReaderLevel2_FR.Close()
            FBConnectionLevel2_FR.Close()
            FBConnectionLevel2_FR.Dispose()
            FBConnectionLevel1.Close()
            FBConnectionLevel1.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()
            'End - Retail sales load
            FBConnectionLevel1 = New FbConnection(My.Settings.CSReports)
            FBCommandLevel1 = New FbCommand
            FBConnectionLevel1.Open()
            FBCommandLevel1.Connection = FBConnectionLevel1
            FBCommandLevel1.CommandText = "SELECT PM_PRODUCTCODE, PM_DESCRIPTION, PM_QTYONHANDST, PM_QTYONHANDWR, PM_QTYONHANDWG, PM_CURRENTCOSTPRICE, " _
                & "PM_SELLINGPRICE, PL_SALES_QTY_MTD, PL_SALES_QTY_YTD, C1_CT_NAME_C1_CT_CODE, C4_CT_NAME_C4_CT_CODE FROM RPT_INVENTORYGLOBAL"
            'Begin - Global sales load
            SyteRoMainForm.lblStatus.Text = "Loading inventory global data."
            Application.DoEvents()
            ' The third reader uses the last connection opened at the start.
            FBDataReaderLevel2_GR = FBCommandLevel2_GR.ExecuteReader()
            ' The counter is reset so the global pass also counts from 1.
            intCountGR = 0
            While FBDataReaderLevel2_GR.Read()
                intCountGR += 1
                'Begin - Get product code data
                Dim colProductCode As Integer = FBDataReaderLevel2_GR.GetOrdinal("PM_PRODUCTCODE")
                ' Placeholder handling is the same as in the other two passes, so codes line up
                ' between them.
                If FBDataReaderLevel2_GR.IsDBNull(colProductCode) Then
                    strProductCodeGR = "No Product Code"
                Else
                    strProductCodeGR = FBDataReaderLevel2_GR.Item(colProductCode)
                End If
                'End - Get product code data
                'Begin - Get quantity on hand data
                Dim colQtyOnHand As Integer = FBDataReaderLevel2_GR.GetOrdinal("QTYONHAND")
                ' The quantity is the sum over strStoreIDGR's ledger rows.
                If FBDataReaderLevel2_GR.IsDBNull(colQtyOnHand) Then
                    strQtyOnHandWG = "0"
                Else
                    strQtyOnHandWG = FBDataReaderLevel2_GR.Item(colQtyOnHand)
                End If
                'End - Get quantity on hand data
                Try
                    ' Writes a different column from the retail pass, so the two update passes
                    ' never overwrite each other's values.
                    FBCommandLevel1.CommandText = "update RPT_INVENTORYGLOBAL set PM_QTYONHANDWG=@QtyOnHand WHERE PM_PRODUCTCODE =@ProductCode"
                    FBCommandLevel1.Parameters.Clear()
                    FBCommandLevel1.Parameters.AddWithValue("@QtyOnHand", strQtyOnHandWG)
                    FBCommandLevel1.Parameters.AddWithValue("@ProductCode", strProductCodeGR)
                    FBCommandLevel1.ExecuteNonQuery()
                    ' Progress uses the same running-count scheme as the first pass.
                    SyteRoMainForm.lblStatus.Text = "Loading inventory global data." & intCountGR
                    SyteRoMainForm.PrgMain.Maximum = intCountGR
                    SyteRoMainForm.PrgMain.Value = intCountGR
                    Application.DoEvents()
                Catch ex As Exception
                    ' Same early exit. PM_QTYONHANDWR values already written remain, and
                    ' PM_QTYONHANDWG is only partly filled.
                    MessageBox.Show("Errors where detected in this line global:" + vbNewLine + strProductCodeGR + vbNewLine + ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    FBDataReaderLevel2_GR.Close()
                    FBConnectionLevel2_GR.Close()
                    FBConnectionLevel2_GR.Dispose()
                    FBConnectionLevel1.Close()
                    FBConnectionLevel1.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Application.DoEvents()
                    Exit Sub
                End Try
            End While
            ' The last trader reader and connection are released once every global row has been
            ' applied.
            FBDataReaderLevel2_GR.Close()
            FBConnectionLevel2_GR.Close()
            FBConnectionLevel2_GR.Dispose()
            FBConnectionLevel1.Close()
            FBConnectionLevel1.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()
            'End - Global sales load

        Finally
            ' Runs on normal completion, on Exit Sub and on an uncaught exception. It closes every
            ' connection again and puts the progress bar back to Maximum 100 and Value 0.
            FBConnectionLevel1.Close()
            FBConnectionLevel1.Dispose()
            FBConnectionLevel2_ST.Close()
            FBConnectionLevel2_ST.Dispose()
            FBConnectionLevel2_FR.Close()
            FBConnectionLevel2_FR.Dispose()
            FBConnectionLevel2_GR.Close()
            FBConnectionLevel2_GR.Dispose()
            SyteRoMainForm.PrgMain.Maximum = 100
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()
        End Try
        ' Reached only when all three passes finish without an early exit or exception. The
        ' adapter then reads the finished table into the dataset the report is bound to.
        Me.RPT_INVENTORYGLOBALTableAdapter.Fill(Me.DSSyteRo.RPT_INVENTORYGLOBAL)
        ' Renders the report from the newly filled dataset, together with the date parameters set
        ' at the start of Load.
        Me.SyteRoInventoryGlobalReportViewer.RefreshReport()
    End Sub

End Class
