' Builds a stock reorder report for a fixed set of second-level category codes by filling the
' scratch table RPT_AIRTIMEREORDER in the reports database and binding a local report viewer to
' it. On load, the table is emptied. One row per store and product is then inserted from a stock
' query on the trader database. Each row's sales quantity is then updated from a sales query over
' the chosen date and time window, and a forward-cover ratio is worked out for each row. Store
' IDs, dates and times are read from SyteRoSelectionForm, so that form must hold them before this
' one loads. Progress goes to SyteRoMainForm's progress bar and status label, and closing the form
' empties the scratch table again.
Imports FirebirdSql.Data.FirebirdClient
Imports Microsoft.Reporting.WinForms
Public Class SyteRoAirtimeReorderReportForm
    ''' <summary>
    ''' Empties the shared scratch table on close so rows from this report do not linger into the
    ''' next run. A failure to delete is only shown in a message box. The form still closes, and the
    ''' adapter, binding source and main-form progress are reset afterwards either way.
    ''' </summary>
    Private Sub SyteRoAirtimeReorderReportForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim FBCONREP As New FbConnection(My.Settings.CSReports)
        Dim FBCMNDREP As New FbCommand
        Try
            FBCONREP.Open()
            With FBCMNDREP
                .Connection = FBCONREP
                .CommandText = "delete from RPT_AIRTIMEREORDER"
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            FBCONREP.Close()
            FBCONREP.Dispose()
        End Try

        ' The form is closing, so no further Fill will use these components.
        RPT_AIRTIMEREORDERTableAdapter.Dispose()
        RPT_AIRTIMEREORDERBindingSource.Dispose()
        ' Load sets Maximum to the running row count, so it is put back to 100 here for whichever
        ' screen uses the bar next.
        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()
    End Sub
    Private Const V As Integer = 1

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal: Joe's becomes
    ''' Joe''s. Every text value concatenated into the INSERT and UPDATE statements below passes
    ''' through here.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Turns the comma-separated store list into bare integers for the two IN (...) clauses. For
    ''' example, " '12', 7,'-3' " becomes "12,7,-3". Any item that is not a whole number, such as a
    ''' blank item left by a trailing comma, makes Long.Parse throw a FormatException, and Load
    ''' stops before any SQL runs.
    ''' </summary>
    Private Shared Function SqlIdList(ByVal value As String) As String
        Dim ids As New System.Collections.Generic.List(Of String)
        For Each item As String In Split(value, ",")
            Dim id As String = item.Trim()
            ' The length test keeps a lone quote character from being cut to an invalid substring.
            ' Only one pair of surrounding quotes is removed.
            If id.Length >= 2 AndAlso id.StartsWith("'") AndAlso id.EndsWith("'") Then
                id = id.Substring(1, id.Length - 2).Trim()
            End If
            ' Parsing and re-rendering normalises each ID under the invariant culture.
            ' AllowLeadingSign permits a sign, so "+007" becomes "7", while inner spaces or group
            ' separators are rejected.
            ids.Add(Long.Parse(id, System.Globalization.NumberStyles.AllowLeadingSign, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture))
        Next
        Return String.Join(",", ids)
    End Function

    ''' <summary>
    ''' Runs the whole report pipeline in a fixed order: set the report parameters, clear the
    ''' scratch table, insert stock rows, update sales quantities, update forward cover, then Fill
    ''' the dataset and refresh the viewer. Each update pass finds rows by the key the insert pass
    ''' wrote, so the passes cannot be reordered.
    ''' </summary>
    Private Sub SyteRoAirtimeReorderReportForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Only the store list goes through SqlIdList. The dates are later parsed with CDate and
        ' reformatted, and the times are escaped with SqlText.
        Dim STRStores As String = SqlIdList(SyteRoSelectionForm.TraStoreID)
        Dim STRFirstTranDate As String = SyteRoSelectionForm.DateFrom
        Dim STRToday As String = SyteRoSelectionForm.DateTo
        Dim STRFirstTranTime As String = SyteRoSelectionForm.TimeFrom
        Dim STRTranTime As String = SyteRoSelectionForm.TimeTo
        Dim STRSeason As String = SyteRoSelectionForm.TraSeasonID
        Dim STRDepartment As String = SyteRoSelectionForm.TraDepartmentID

        ' The report parameters get the raw selection strings, so the report header shows the
        ' dates exactly as chosen.
        Dim prmFrDt As New ReportParameter("DateFrom", STRFirstTranDate)
        Dim prmToDt As New ReportParameter("DateTo", STRToday)
        SyteRoAirtimeReorderReportViewer.LocalReport.SetParameters(prmFrDt)
        SyteRoAirtimeReorderReportViewer.LocalReport.SetParameters(prmToDt)
        SyteRoMainForm.lblStatus.Text = "Clearing airtime data."
        Application.DoEvents()
        ' This connection is opened outside the Try, so a failure to open leaves Load with nothing
        ' to close.
        Dim FBCON6 As New FbConnection(My.Settings.CSReports)
        Dim FBCMND6 As New FbCommand
        FBCON6.Open()

        Try
            With FBCMND6
                .Connection = FBCON6
                .CommandText = "delete from RPT_AIRTIMEREORDER"
                .ExecuteNonQuery()
            End With
        Finally
            FBCON6.Close()
            FBCON6.Dispose()
        End Try

        ' Four connections are used. FBCON5 (trader) feeds the stock reader, FBCON2 (trader) feeds
        ' the sales reader, and FBCON3 (reports) reads the scratch table back. FBCON4 (reports)
        ' carries every INSERT and UPDATE, because each reader keeps its own connection busy while
        ' its loop writes rows.
        Dim FBCON4 As New FbConnection(My.Settings.CSReports)
        Dim FBCON5 As New FbConnection(My.Settings.CSTrader)
        Dim FBCON2 As New FbConnection(My.Settings.CSTrader)
        Dim FBCON3 As New FbConnection(My.Settings.CSReports)
        Dim FBCMND4 As New FbCommand
        Dim FBCMND5 As New FbCommand
        Dim FBCMND2 As New FbCommand
        Dim FBCMND3 As New FbCommand
        Try
            FBCON4.Open()
            FBCON5.Open()
            FBCON2.Open()
            FBCON3.Open()
            With FBCMND4
                .Connection = FBCON4
            End With
            With FBCMND5
                .Connection = FBCON5
            End With
            With FBCMND2
                .Connection = FBCON2
            End With
            With FBCMND3
                .Connection = FBCON3
            End With

            ' Stock query giving one row per selected store and product. JOIN STORES ON ST_ID IN
            ' (...) pairs every product with every selected store, and PRODUCT_LEDGER is then
            ' matched per store. The colour and size joins carry 1 = 0, so their codes are null
            ' and only ledger rows with empty sub-types match. Retail value is tax-exclusive:
            ' price 115, two on hand and 15% tax give 230 * 100 / 115 = 200. The reader below uses
            ' ordinals 0, 1, 5, 12 to 17, 20 and 21.
            FBCMND5.CommandText = "SELECT (PM_PRODUCTCODE) AS PM_PRODUCTCODE, MAX(CASE CHAR_LENGTH(COALESCE(PXC_COLOUR_DESCRIPTION, '')) WHEN 0 then PM_DESCRIPTION || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') else SUBSTRING(PM_DESCRIPTION FROM 1 FOR 30) || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') end) as PM_DESCRIPTION, MAX('SPNAME' || ' (' || 'SPCODE' || ')') AS SP_NAME_SP_ACCOUNTCODE, MAX('SPNAME') AS SP_NAME, MAX('SPCODE') AS SP_ACCOUNTCODE, MAX(ST_NAME) AS ST_NAME, (ST_NAME || ST_ID) AS ST_NAME_ST_ID, MAX(COALESCE(PM_CURRENTCOSTPRICE, 0.0)) AS PM_CURRENTCOSTPRICE, MAX(PM_ITEMTYPE) AS PM_ITEMTYPE, MAX(COALESCE(PK_QTY, 1)) AS PK_QTY, MAX(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE ELSE PM_STDSELLINGPRICE End, 0.0)) AS PM_SELLINGPRICE, SUM(COALESCE(PL_QTYONPURCHASEORDER, 0.0)) AS PL_QTYONPURCHASEORDER, SUM(COALESCE(PL_QTYONHAND, 0.0)) AS QTYONHAND, SUM(COALESCE(PM_CURRENTCOSTPRICE * (PL_QTYONHAND), 0.0) / COALESCE(PK_QTY, 1.0)) AS PM_COSTVALUE, SUM(CASE 0 WHEN 0 THEN CAST(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND) END, 0.0) * 100 / (100 + TX_RATE) AS NUMERIC(18,2)) ELSE COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND) END, 0.0) END) AS PM_RETAILVALUE, SUM(COALESCE(PL_SALES_QTY_MTD, 0.0)) AS PL_SALES_QTY_MTD, SUM(COALESCE(PL_SALES_QTY_YTD, 0.0)) AS PL_SALES_QTY_YTD, MAX(COALESCE(PL_MIN_REORDER_LEVEL, 0)) AS PL_MIN_REORDER_LEVEL, MAX(LC_NAME) AS LC_NAME, MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, (C1.CT_NAME || ' (' || PM_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, (C2.CT_NAME || ' (' || PM_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, MAX((C3.CT_NAME || ' (' || PM_CATEGORY_ID3 || ')')) AS C3_CT_NAME_C3_CT_CODE, MAX((C4.CT_NAME || ' (' || PM_CATEGORY_ID4 || ')')) AS C4_CT_NAME_C4_CT_CODE, MAX((PM_CATEGORY_ID1)) AS C1_CAT_CODE, MAX((PM_CATEGORY_ID2)) AS C2_CAT_CODE, MAX((PM_CATEGORY_ID3)) AS C3_CAT_CODE, MAX((PM_CATEGORY_ID4)) AS C4_CAT_CODE, (COALESCE(PXC_COLOURCODE, '')) AS PXC_COLOURCODE, MAX(PXC_COLOUR_DESCRIPTION || ' - ' || PXC_COLOURCODE) AS COLOURNAME, (COALESCE(PXS_SIZECODE, '')) AS PXS_SIZECODE, MAX(PXS_SIZE_DESCRIPTION || ' - ' || PXS_SIZECODE) AS SIZENAME, MAX(U1.UF_ID) AS U1_UF_ID, MAX(U1.UF_NAME) AS U1_UF_NAME, MAX(PB_NAME) AS PB_NAME, MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID FROM PRODUCTS Join TAX_CODES ON (TX_ID=PM_TAXCODE_ID) LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) /* LEFT OUTER JOIN PRODUCT_SUPPLIERS ON (PS_PRODUCTCODE=PM_PRODUCTCODE AND PS_PRIMARY=1) LEFT OUTER JOIN SUPPLIERS ON (SP_ACCOUNTCODE=PS_SUPPLIERCODE) */ LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=PM_CATEGORY_ID1 AND C1.CT_TYPE='0') LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=PM_CATEGORY_ID2 AND C2.CT_TYPE='1') LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=PM_CATEGORY_ID3 AND C3.CT_TYPE='2') LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=PM_CATEGORY_ID4 AND C4.CT_TYPE='3') LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=PM_PRODUCTCODE AND PK_COSTINGPACK <> 0) LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) JOIN STORES ON (ST_ID in (" & STRStores & ")) LEFT OUTER JOIN PRODUCT_LOCATION ON (PLC_PRODUCTCODE=PM_PRODUCTCODE and PLC_LOCATION_ID in (-1)) LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID=ST_ID AND PL_PRODUCTCODE=PM_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2='')) AND (PL_LOCATION_ID=PLC_LOCATION_ID or (PLC_LOCATION_ID is null AND PL_LOCATION_ID=0))) LEFT OUTER JOIN LOCATIONS ON (LC_ID=PLC_LOCATION_ID) LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) WHERE 1 = 1 AND PM_CATEGORY_ID2 IN ('050','060','1000')  and (ps_allowedit <> 1) GROUP BY ST_NAME_ST_ID, C1_CT_NAME_C1_CT_CODE, C2_CT_NAME_C2_CT_CODE, PM_PRODUCTCODE, PXC_COLOURCODE, PXS_SIZECODE ORDER BY 6, C1_CT_NAME_C1_CT_CODE, C2_CT_NAME_C2_CT_CODE, MAX(PM_PRODUCTCODE), MAX(PXC_COLOUR_DESCRIPTION), MAX(PXS_SORT)"


            ' Sales query summing -TD_SIGN * TD_QTY * TD_PACK_QTY per store, department, category,
            ' product and sub-types (ordinal 32). Store is ordinal 7, department 21, category 22,
            ' code 29 and description 30. The window takes whole days strictly between the two
            ' dates, the start date from the start time on, and the end date up to the end time.
            ' CDate parses the dates by the current culture before they are formatted as
            ' yyyy-MM-dd.
            FBCMND2.CommandText = "SELECT MAX(TT_NAME) AS TT_NAME, MAX(TH_TYPE) AS TH_TYPE, MAX(TH_TRANSACTION_DATE) AS TH_TRANSACTION_DATE, MAX(CAST(SUBSTRING(TH_TRANSACTION_DATE FROM 1 FOR 7) || '-01' AS DATE)) AS TH_TRANSACTION_MONTH, MAX(RG_NAME) AS RG_NAME, (ST_NAME || ST_ID) AS ST_NAME_ST_ID, MAX(ST_ID) AS ST_ID, MAX(ST_NAME) AS ST_NAME, MAX(DC_NAME || DC_ID) AS DC_NAME_DC_ID, MAX(DC_ID) AS DC_ID, MAX(DC_NAME) AS DC_NAME, MAX(WK_NAME || (WK_STORE_ID * 10000 + WK_ID)) AS WK_NAME_WK_STORE_ID_WK_ID, MAX(WK_NAME) AS WK_NAME, MAX(US_NAME || (US_STORE_ID * 10000 + US_ID)) AS US_NAME_US_STORE_ID_US_ID, MAX(US_NAME) AS US_NAME, MAX(SR_NAME || (SR_STORE_ID * 10000 + SR_ID)) AS SR_NAME_SR_STORE_ID_SR_ID, MAX(SR_NAME) AS SR_NAME, MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, MAX(LC_NAME) AS LC_NAME, MAX(TD_ITEMTYPE) AS PM_ITEMTYPE, MAX(PK_QTY) AS PK_QTY, (C1.CT_NAME || ' (' || TD_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, (C2.CT_NAME || ' (' || TD_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, MAX(C3.CT_NAME || ' (' || TD_CATEGORY_ID3 || ')') AS C3_CT_NAME_C3_CT_CODE, MAX(C4.CT_NAME || ' (' || TD_CATEGORY_ID4 || ')') AS C4_CT_NAME_C4_CT_CODE, MAX(TD_CATEGORY_ID1) AS C1_CAT_CODE, MAX(TD_CATEGORY_ID2) AS C2_CAT_CODE, MAX(TD_CATEGORY_ID3) AS C3_CAT_CODE, MAX(TD_CATEGORY_ID4) AS C4_CAT_CODE, (TD_PRODUCTCODE) AS TD_PRODUCTCODE, " & _
                                " MAX(CASE CHAR_LENGTH(TD_SUB_TYPE1) WHEN 0 THEN TD_DESCRIPTION || ' ' || TD_SUB_TYPE1 || ' ' || TD_SUB_TYPE2 ELSE SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' || TD_COLOUR_PACK_SERIAL END) AS TD_DESCRIPTION, MAX(TD_PRODUCTCODE || ' - ' || (CASE CHAR_LENGTH(TD_SUB_TYPE1) WHEN 0 THEN TD_DESCRIPTION || ' ' || TD_SUB_TYPE1 || ' ' || TD_SUB_TYPE2 ELSE SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' || TD_COLOUR_PACK_SERIAL END)) AS TD_PRODUCTCODE_TD_DESCRIPTION, SUM(-TD_SIGN * TD_QTY * TD_PACK_QTY) AS TD_LINE_QTY, " & _
                                " SUM(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) - (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00)) AS TD_LINE_VALUE, SUM(-TD_SIGN * (CASE TH_TRANSACTION_TAX_TYPE WHEN 0 THEN TD_DISCOUNT_AMOUNT + (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00 ELSE TD_DISCOUNT_AMOUNT + TD_LINE_VALUE_EXCLUSIVE * 00.00 End)) AS TD_DISCOUNT_AMOUNT, SUM(CAST(-TD_SIGN * (TD_LINE_TAX - TD_LINE_TAX * 00.00) AS NUMERIC(18,2))) AS TD_LINE_TAX, SUM(CAST(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) AS NUMERIC(18,2))) AS TD_LINE_VALUE_EXCLUSIVE, SUM(-TD_SIGN * TD_COST_VALUE) AS TD_COST_VALUE, MAX(TD_LOCATION_ID) AS TD_LOCATION_ID, (TD_SUB_TYPE1) AS TD_SUB_TYPE1, (TD_SUB_TYPE2) AS TD_SUB_TYPE2, SUM(CAST(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) - TD_COST_VALUE) AS NUMERIC(18,2))) AS TD_GROSS_PROFIT, /* " & _
                                "MAX((SELECT (PXC_COLOUR_DESCRIPTION) FROM PRODUCT_COLOUR WHERE PXC_PRODUCTCODE=D.TD_PRODUCTCODE AND PXC_COLOURCODE=D.TD_SUB_TYPE1) || ' - ' || TD_SUB_TYPE1) AS COLOURNAME, MAX((SELECT (PXS_SIZE_DESCRIPTION) FROM PRODUCT_SIZE WHERE PXS_PRODUCTCODE=D.TD_PRODUCTCODE AND PXS_SIZECODE=D.TD_SUB_TYPE2) || ' - ' || TD_SUB_TYPE2) AS SIZENAME, " & _
                                "//MAX((SELECT MAX (CL_DESCRIPTION) FROM COLOUR_TYPES WHERE CL_CODE=D.TD_SUB_TYPE1 GROUP BY CL_CODE) || ' - ' || TD_SUB_TYPE1) AS COLOURNAME, //MAX((SELECT MAX (SZ_DESCRIPTION) FROM SIZE_TYPES WHERE SZ_CODE=D.TD_SUB_TYPE2 GROUP BY SZ_CODE) || ' - ' || TD_SUB_TYPE2) AS SIZENAME */ MAX(PB_NAME) AS PB_NAME, MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID, MAX(U1.UF_ID) AS U1_UF_ID, MAX(U1.UF_NAME) AS U1_UF_NAME FROM SALES_TRANSACTION_HEADER JOIN TRANSACTION_TYPES ON (TT_ID=TH_TYPE) LEFT OUTER JOIN STORES ON (ST_ID=TH_STORE_ID) LEFT OUTER JOIN DECORATORS ON (DC_ID=TH_DECORATOR_ID) LEFT OUTER JOIN REGIONS ON (RG_ID=ST_REGION_ID) LEFT OUTER JOIN WORKSTATION_SETUP ON (WK_ID=TH_WORKSTATION_ID AND WK_STORE_ID=TH_STORE_ID) LEFT OUTER JOIN USERS ON (US_ID=TH_USER_ID AND US_STORE_ID=TH_STORE_ID) Join SALES_TRANSACTION_DETAIL D ON (TD_TYPE=TH_TYPE AND TD_STORE_ID=TH_STORE_ID AND TD_DOCUMENT_ID=TH_ID) " & _
                                "LEFT OUTER JOIN LOCATIONS ON (LC_ID=TD_LOCATION_ID) LEFT OUTER JOIN SALES_REPS ON (SR_ID=TD_SALESREP_ID AND SR_STORE_ID=TH_STORE_ID) LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=TD_PRODUCTCODE AND PK_COSTINGPACK <> 0) LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=TD_CATEGORY_ID1 AND C1.CT_TYPE='0') LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=TD_CATEGORY_ID2 AND C2.CT_TYPE='1') LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=TD_CATEGORY_ID3 AND C3.CT_TYPE='2') LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=TD_CATEGORY_ID4 AND C4.CT_TYPE='3') LEFT OUTER JOIN PRODUCTS ON (PM_PRODUCTCODE=TD_PRODUCTCODE) LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) WHERE TH_STORE_ID IN (" & STRStores & ") AND TD_CATEGORY_ID2 IN ('050','060','1000') AND TH_TYPE IN (0,1,2,3,34,35) AND (TH_TRANSACTION_DATE > '" & Format(CDate(STRFirstTranDate), "yyyy-MM-dd") & "'" & _
                                " OR (TH_TRANSACTION_DATE = '" & Format(CDate(STRFirstTranDate), "yyyy-MM-dd") & "' AND TH_TRANSACTION_TIME >= '" & SqlText(STRFirstTranTime) & "')) AND (TH_TRANSACTION_DATE < '" & Format(CDate(STRToday), "yyyy-MM-dd") & "' OR (TH_TRANSACTION_DATE = '" & Format(CDate(STRToday), "yyyy-MM-dd") & "' AND TH_TRANSACTION_TIME <= '" & SqlText(STRTranTime) & "')) GROUP BY ST_NAME_ST_ID, C1_CT_NAME_C1_CT_CODE, C2_CT_NAME_C2_CT_CODE, TD_PRODUCTCODE, TD_SUB_TYPE1, TD_SUB_TYPE2 ORDER BY 8, C1_CT_NAME_C1_CT_CODE, C2_CT_NAME_C2_CT_CODE, MAX(TD_PRODUCTCODE), MAX((SELECT (PXC_COLOUR_DESCRIPTION) FROM PRODUCT_COLOUR WHERE PXC_PRODUCTCODE=D.TD_PRODUCTCODE AND PXC_COLOURCODE=D.TD_SUB_TYPE1)), MAX((SELECT (PXS_SORT) FROM PRODUCT_SIZE WHERE PXS_PRODUCTCODE=D.TD_PRODUCTCODE AND PXS_SIZECODE=D.TD_SUB_TYPE2))"

            ' Reads the rows written by the first two passes back from the scratch table. Ordinals
            ' 0 to 4 form the row key, 5 is stock on hand and 6 is the sales quantity in the
            ' window.
            FBCMND3.CommandText = "SELECT ST_NAME, C1_CT_NAME_C1_CT_CODE, C2_CT_NAME_C2_CT_CODE, PM_PRODUCTCODE, PM_DESCRIPTION, PL_QTYONHAND, TD_LINE_QTY, PL_SALES_QTY_MTD, PL_SALES_QTY_YTD, PL_MIN_REORDER_LEVEL, REP_UNITS, PM_COSTVALUE, PM_RETAILVALUE, FWD_COVER FROM RPT_AIRTIMEREORDER"
            SyteRoMainForm.lblStatus.Text = "Loading airtime data"
            Application.DoEvents()
            ' This reader keeps FBCON5 open for the whole loop, while each insert runs on FBCON4.
            Dim FBDR As FbDataReader = FBCMND5.ExecuteReader
            Dim j As Integer = 0
            While FBDR.Read
                j = j + 1
                ' The "PELTEVO @ " text is removed from store names in all three passes, so the
                ' key written here matches the keys the updates search for. Replace removes it
                ' anywhere in the name.
                Dim StrResName As String = FBDR.GetString(5)
                Dim StrResSearch As String
                If StrResName.Contains("PELTEVO @ ") Then
                    StrResSearch = Replace(FBDR.GetString(5), "PELTEVO @ ", "")
                Else
                    StrResSearch = FBDR.GetString(5)
                End If
                ' Department is the "name (code)" text from ordinal 20. A blank value becomes a
                ' fixed placeholder, and the later passes use the same placeholder, so their keys
                ' still match.
                Dim StrDept As String = FBDR.GetString(20)
                If IsDBNull(StrDept) Or IsNothing(StrDept) Or StrDept = "" Then
                    StrDept = "NO DEPARTMENT"
                End If
                Dim strcategory As String = FBDR.GetString(21)
                If IsDBNull(strcategory) Or IsNothing(strcategory) Or strcategory = "" Then
                    strcategory = "NO CATEGORY"
                End If
                Dim strcode As String = FBDR.GetString(0)
                Dim strdesc As String = FBDR.GetString(1)
                ' On-hand quantity is rounded to a whole number by FormatNumber with the current
                ' culture's grouping. Any spaces that grouping adds are then removed, so "1 250"
                ' is stored as "1250" and the third pass can still convert it with CDbl.
                Dim stronh As String = FBDR.GetString(12)
                stronh = FormatNumber(stronh, 0)
                If stronh.Contains(" ") = True Then
                    stronh = Replace(stronh, " ", "")
                End If
                Dim strmtd As String = FBDR.GetString(15)
                ' Blank month-to-date, year-to-date and minimum reorder values are stored as "0".
                If IsDBNull(strmtd) Or IsNothing(strmtd) Or strmtd = "" Then
                    strmtd = "0"
                End If
                Dim strytd As String = FBDR.GetString(16)
                If IsDBNull(strytd) Or IsNothing(strytd) Or strytd = "" Then
                    strytd = "0"
                End If
                Dim strminre As String = FBDR.GetString(17)
                If IsDBNull(strminre) Or IsNothing(strminre) Or strminre = "" Then
                    strminre = "0"
                End If
                ' The conversion to Decimal follows the current culture, so the dot is swapped for
                ' that culture's decimal separator first.
                Dim decCV As Decimal
                If FBDR.GetString(13) = "" Then
                    decCV = 0.0
                Else
                    ' For example, "12.50" under a culture that uses a comma becomes "12,50" and
                    ' converts to 12.5. Without the swap the dot could be read as a group
                    ' separator.
                    If FBDR.GetString(13).Contains(".") Then
                        decCV = Replace(FBDR.GetString(13), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Else
                        decCV = FBDR.GetString(13)
                    End If
                End If
                ' The cost and retail values are stored as currency text formatted in the en-ZA
                ' culture, whatever the machine's culture is. The table therefore holds display
                ' strings, not numbers.
                Dim CostValue As String = decCV.ToString("C", New System.Globalization.CultureInfo("en-za"))
                Dim decRV As Decimal
                If FBDR.GetString(14) = "" Then
                    decRV = 0.0
                Else
                    If FBDR.GetString(14).Contains(".") Then
                        decRV = Replace(FBDR.GetString(14), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Else
                        decRV = FBDR.GetString(14)
                    End If
                End If
                Dim SellValue As String = decRV.ToString("C", New System.Globalization.CultureInfo("en-za"))
                Dim strsaleqty As String = "0"
                Try
                    With FBCMND4
                        ' TD_LINE_QTY, REP_UNITS and FWD_COVER start as '0'. The next two passes
                        ' overwrite TD_LINE_QTY and FWD_COVER, so a product with no sales in the
                        ' window keeps a quantity of 0. Every value is written as quoted text
                        ' escaped by SqlText.
                        .CommandText = "INSERT INTO RPT_AIRTIMEREORDER (ST_NAME, C1_CT_NAME_C1_CT_CODE, C2_CT_NAME_C2_CT_CODE, PM_PRODUCTCODE, PM_DESCRIPTION, PL_QTYONHAND, TD_LINE_QTY, PL_SALES_QTY_MTD, PL_SALES_QTY_YTD, PL_MIN_REORDER_LEVEL, REP_UNITS, PM_COSTVALUE, PM_RETAILVALUE, FWD_COVER) values('" & SqlText(StrResSearch) & "','" & SqlText(StrDept) & "','" & SqlText(strcategory) & "','" & SqlText(strcode) & "','" & SqlText(strdesc) & "','" & SqlText(stronh) & "','0','" & SqlText(strmtd) & "','" & SqlText(strytd) & "','" & SqlText(strminre) & "','0','" & SqlText(CostValue) & "','" & SqlText(SellValue) & "','0')"

                        .ExecuteNonQuery()
                        SyteRoMainForm.lblStatus.Text = "Loading airtime data. " & j
                        ' The total row count is not known ahead of time, so Maximum follows the
                        ' running count and the bar always shows as full.
                        SyteRoMainForm.PrgMain.Maximum = j
                        SyteRoMainForm.PrgMain.Value = j
                        Application.DoEvents()
                    End With
                Catch ex As Exception
                    ' If an insert fails, the message names the store, the stock reader and its
                    ' connection are closed, and Load is left at once. The outer Finally still
                    ' runs, but Fill and RefreshReport are skipped, so the viewer is not
                    ' refreshed.
                    MessageBox.Show("Errors where detected in this line:" & vbCrLf & StrResSearch & vbCrLf & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    FBDR.Close()
                    FBCON5.Close()
                    FBCON5.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Application.DoEvents()
                    Exit Sub
                End Try
            End While
            ' The stock connection is released before the sales query starts.
            FBDR.Close()
            FBCON5.Close()
            FBCON5.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Loading airtime sales."
            Application.DoEvents()

            Dim FBDR2 As FbDataReader = FBCMND2.ExecuteReader
            Dim k As Integer = 0
            While FBDR2.Read
                k = k + 1
                Dim StrResName2 As String = FBDR2.GetString(7)
                Dim StrResSearch2 As String
                ' The same prefix removal is applied to ST_NAME at ordinal 7, so the WHERE clause
                ' below matches the store key written by the insert pass.
                If StrResName2.Contains("PELTEVO @ ") Then
                    StrResSearch2 = Replace(FBDR2.GetString(7), "PELTEVO @ ", "")
                Else
                    StrResSearch2 = FBDR2.GetString(7)
                End If
                Dim StrDept2 As String = FBDR2.GetString(21)
                If IsDBNull(StrDept2) Or IsNothing(StrDept2) Or StrDept2 = "" Then
                    StrDept2 = "NO DEPARTMENT"
                End If
                Dim strcategory2 As String = FBDR2.GetString(22)
                If IsDBNull(strcategory2) Or IsNothing(strcategory2) Or strcategory2 = "" Then
                    strcategory2 = "NO CATEGORY"
                End If
                Dim strcode2 As String = FBDR2.GetString(29)
                Dim strdesc2 As String = FBDR2.GetString(30)
                ' Summed sales quantity in the window. It is not passed through FormatNumber, so
                ' decimals stay as read. Blank becomes "0", and spaces are removed.
                Dim strtrdysale As String = FBDR2.GetString(32)
                If IsDBNull(strtrdysale) Or IsNothing(strtrdysale) Or strtrdysale = "" Then
                    strtrdysale = "0"
                End If
                If strtrdysale.Contains(" ") = True Then
                    strtrdysale = Replace(strtrdysale, " ", "")
                End If
                Try
                    With FBCMND4
                        ' Matches on store, department, category, product code and description
                        ' together. A sales row with no matching stock row changes nothing. When
                        ' several sales rows share all five values, each update replaces the last
                        ' one instead of adding to it, so the last row read is the value that
                        ' stays.
                        .CommandText = "update RPT_AIRTIMEREORDER set TD_LINE_QTY='" & SqlText(strtrdysale) & "' WHERE ST_NAME='" & SqlText(StrResSearch2) & "'AND C1_CT_NAME_C1_CT_CODE ='" & SqlText(StrDept2) & "'AND C2_CT_NAME_C2_CT_CODE='" & SqlText(strcategory2) & "'AND PM_PRODUCTCODE='" & SqlText(strcode2) & "'AND PM_DESCRIPTION='" & SqlText(strdesc2) & "'"

                        .ExecuteNonQuery()
                        SyteRoMainForm.lblStatus.Text = "Loading airtime sales. " & k
                        SyteRoMainForm.PrgMain.Maximum = k
                        SyteRoMainForm.PrgMain.Value = k
                        Application.DoEvents()
                    End With
                Catch ex As Exception
                    ' If an update fails, the same teardown is done for the sales reader and its
                    ' connection before Load is left.
                    MessageBox.Show("Errors where detected in this line:" & vbCrLf & StrResSearch2 & vbCrLf & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    FBDR2.Close()
                    FBCON2.Close()
                    FBCON2.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Exit Sub
                End Try
            End While
            FBDR2.Close()
            FBCON2.Close()
            FBCON2.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Loading report totals."
            Application.DoEvents()
            ' The scratch table is read on FBCON3 while the cover updates go through FBCON4.
            Dim FBDR3 As FbDataReader = FBCMND3.ExecuteReader
            Dim l As Integer = 0
            While FBDR3.Read
                l = l + 1
                Dim StrResName3 As String = FBDR3.GetString(0)
                Dim StrResSearch3 As String
                If StrResName3.Contains("PELTEVO @ ") Then
                    StrResSearch3 = Replace(FBDR3.GetString(0), "PELTEVO @ ", "")
                Else
                    StrResSearch3 = FBDR3.GetString(0)
                End If
                Dim StrDept3 As String = FBDR3.GetString(1)
                If IsDBNull(StrDept3) Or IsNothing(StrDept3) Or StrDept3 = "" Then
                    StrDept3 = "NO DEPARTMENT"
                End If
                Dim strcategory3 As String = FBDR3.GetString(2)
                If IsDBNull(strcategory3) Or IsNothing(strcategory3) Or strcategory3 = "" Then
                    strcategory3 = "NO CATEGORY"
                End If
                ' Both values come back as the text the earlier passes stored. The third pass only
                ' converts them when it divides.
                Dim strstronh As String = FBDR3.GetString(5)
                Dim strsmtdsale As String = FBDR3.GetString(6)
                ' Sales in the range divided by stock on hand: 30 sold against 120 on hand gives 0.25.
                ' With no stock on hand the cover is 0.
                Dim strfwdcover As String = "0"
                If CDbl(strstronh) <> 0 Then strfwdcover = strsmtdsale / strstronh
                If IsDBNull(strfwdcover) Or IsNothing(strfwdcover) Or strfwdcover = "" Or strfwdcover = "0" Then
                    strfwdcover = "0"
                End If
                ' Two decimals by the current culture: 0.25 stays 0.25, one third becomes 0.33,
                ' and the "0" default becomes 0.00.
                strfwdcover = FormatNumber(strfwdcover, 2)
                Dim strcode3 As String = FBDR3.GetString(3)
                Dim strdesc3 As String = FBDR3.GetString(4)
                Try
                    With FBCMND4
                        ' Uses the same five-column key as the sales pass, so each stock row
                        ' receives its own ratio.
                        .CommandText = "update RPT_AIRTIMEREORDER set FWD_COVER='" & SqlText(strfwdcover) & "' WHERE ST_NAME='" & SqlText(StrResSearch3) & "'AND C1_CT_NAME_C1_CT_CODE ='" & SqlText(StrDept3) & "'AND C2_CT_NAME_C2_CT_CODE='" & SqlText(strcategory3) & "'AND PM_PRODUCTCODE='" & SqlText(strcode3) & "'AND PM_DESCRIPTION='" & SqlText(strdesc3) & "'"

                        .ExecuteNonQuery()
                        SyteRoMainForm.lblStatus.Text = "Loading report totals. " & l
                        SyteRoMainForm.PrgMain.Maximum = l
                        SyteRoMainForm.PrgMain.Value = l
                        Application.DoEvents()
                    End With

                Catch ex As Exception
                    ' If a cover update fails, the message shows the department, and the reader
                    ' and connection are torn down as in the other passes.
                    MessageBox.Show("Errors where detected in this line:" & vbCrLf & StrDept3 & vbCrLf & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    FBDR3.Close()
                    FBCON3.Close()
                    FBCON3.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Exit Sub
                End Try
            End While
            ' At this point all three passes have finished, and the scratch table holds the
            ' finished report rows.
            FBDR3.Close()
            FBCON3.Close()
            FBCON3.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()
        Finally
            ' Runs after a normal finish, after an early Exit Sub, and when an exception escapes.
            ' Because there is no Catch, that exception then leaves Load. All four connections are
            ' closed here, and the bar is reset to 0 of 100.
            FBCON4.Close()
            FBCON4.Dispose()
            FBCON5.Close()
            FBCON5.Dispose()
            FBCON2.Close()
            FBCON2.Dispose()
            FBCON3.Close()
            FBCON3.Dispose()
            SyteRoMainForm.PrgMain.Maximum = 100
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()
        End Try
        ' Loads the finished scratch table into the dataset that the report binds to. This only
        ' happens when every pass completed.
        Me.RPT_AIRTIMEREORDERTableAdapter.Fill(Me.DSSyteRo.RPT_AIRTIMEREORDER)

        ' Renders the report with the rows just loaded and the DateFrom and DateTo parameters set
        ' at the start of Load.
        Me.SyteRoAirtimeReorderReportViewer.RefreshReport()
    End Sub
End Class
