' Builds an inventory replenishment report by copying figures from the CSTrader Firebird database
' into the RPT_INVENTORYREPLENISHMENT table of the CSReports database, then filling a dataset from
' that table and showing it in a report viewer. Selection values from SyteRoSelectionForm become
' parameters for four queries: one ranks products by gross profit over a date and time range, and
' three total stock on hand per product. The sales rows are inserted first, and the three stock
' passes then update them by product code, so that order must hold. The table is emptied before
' loading and again when the form closes.
Imports Microsoft.Reporting.WinForms
Imports FirebirdSql.Data.FirebirdClient

''' <summary>
''' Form whose Load handler refills RPT_INVENTORYREPLENISHMENT and whose FormClosing handler empties
''' it again, so the table holds rows only while a report is open. It reads its inputs from
''' SyteRoSelectionForm and reports progress through the PrgMain and lblStatus controls of
''' SyteRoMainForm, reaching both forms through their default instances.
''' </summary>
Public Class SyteRoInventoryReplenishmentReportForm
    Private Const V As Integer = 1

    Friend Shared Function AddInListParameters(cmd As FbCommand, prefix As String, list As String) As String
        Dim names As New List(Of String)
        Dim item As New System.Text.StringBuilder()
        Dim inQuotes As Boolean = False
        ' Set as soon as any character or quote of the current item has been seen. A quoted empty
        ' item such as '' therefore still becomes a parameter with an empty value. Empty gaps,
        ' such as the middle of 1,,2 or a leading or trailing comma, add nothing.
        Dim hasItem As Boolean = False
        ' A null list is treated as empty, so the loop below runs once with i = 0 = Length and
        ' returns an empty string.
        Dim text As String = If(list, "")
        Dim i As Integer = 0
        ' The loop runs one step past the last character. At i = text.Length the first branch
        ' flushes the final item, which has no trailing comma. For a null or empty list no item is
        ' ever flushed, and the function returns an empty string, so the caller's SQL gets an
        ' empty IN ().
        While i <= text.Length
            ' A comma ends an item only outside quotes. Inside quotes it falls through to the
            ' append branch, so 'A,B' stays one item. The end-of-text test does not look at
            ' inQuotes, so an unclosed quote such as 'abc still yields the item abc.
            If i = text.Length OrElse (text(i) = ","c AndAlso Not inQuotes) Then
                If hasItem Then
                    ' The index comes from names.Count, so it counts only flushed items, and
                    ' skipped gaps leave no hole: with prefix StoreID, 1,,2 gives @StoreID0 and
                    ' @StoreID1.
                    Dim name As String = "@" & prefix & names.Count
                    cmd.Parameters.AddWithValue(name, item.ToString())
                    names.Add(name)
                End If
                ' The buffer and flag are reset after every separator, even when nothing was
                ' flushed, so each item starts empty and no text from one item carries into the
                ' next.
                item.Clear()
                hasItem = False
            ElseIf text(i) = "'"c Then
                ' Inside quotes, two quotes in a row stand for one literal quote. One quote is
                ' appended and i is moved past the second, so 'it''s' becomes it's. Any other
                ' quote opens or closes the quoted span and is not itself kept.
                If inQuotes AndAlso i + 1 < text.Length AndAlso text(i + 1) = "'"c Then
                    item.Append("'"c)
                    i += 1
                Else
                    inQuotes = Not inQuotes
                End If
                hasItem = True
            ElseIf inQuotes OrElse Not Char.IsWhiteSpace(text(i)) Then
                item.Append(text(i))
                hasItem = True
            End If
            i += 1
        End While
        ' Only the names are returned; the values are already in cmd.Parameters. The caller must
        ' therefore splice this text into the CommandText of that same command.
        Return String.Join(", ", names)
    End Function

    ''' <summary>
    ''' Empties RPT_INVENTORYREPLENISHMENT when the form closes. A failed delete is shown in a
    ''' message box but does not stop the close, because e.Cancel is never set, and the cleanup
    ''' after the Try still runs. The Finally block closes and disposes the connection whether or
    ''' not Open succeeded.
    ''' </summary>
    Private Sub SyteRoInventoryReplenishmentReportForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim FBCon As New FbConnection(My.Settings.CSReports)
        Dim FBCmd As New FbCommand

        Try
            FBCon.Open()
            FBCmd.Connection = FBCon
            FBCmd.CommandText = "delete from RPT_INVENTORYREPLENISHMENT"
            FBCmd.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            FBCon.Close()
            FBCon.Dispose()
        End Try

        ' Releases the adapter and binding source that Load filled and bound. It then returns the
        ' main form's progress bar to its idle 0 to 100 range with a Ready status. DoEvents lets
        ' the main form repaint before this form goes away.
        Me.RPT_INVENTORYREPLENISHMENTTableAdapter.Dispose()
        Me.RPT_INVENTORYREPLENISHMENTBindingSource.Dispose()
        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Builds the whole report before the form is shown. It reads the selection, sets the report's
    ''' date parameters, empties the reporting table, copies sales rows into it, updates those rows
    ''' with three sets of stock quantities, then fills the dataset and refreshes the viewer. Each
    ''' stock pass updates rows by product code, so it only changes rows the sales pass inserted. An
    ''' error in any row insert or update ends the method early, and Fill and RefreshReport are
    ''' skipped.
    ''' </summary>
    Private Sub SyteRoInventoryReplenishmentReportForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim TraStoreID As String
        Dim TraDateFrom As String
        Dim TraDateTo As String
        Dim TraTimeFrom As String
        Dim TraTimeTo As String
        Dim TraSeasonID As String
        Dim TraDepartmentID As String

        ' All seven values arrive as strings. TraStoreID, TraDepartmentID and TraSeasonID are
        ' comma-separated lists handed to AddInListParameters. The two dates must parse with CDate
        ' further down, and the two times are passed through unchanged as query parameters.
        TraStoreID = SyteRoSelectionForm.TraStoreID
        TraDateFrom = SyteRoSelectionForm.DateFrom
        TraDateTo = SyteRoSelectionForm.DateTo
        TraTimeFrom = SyteRoSelectionForm.TimeFrom
        TraTimeTo = SyteRoSelectionForm.TimeTo
        TraSeasonID = SyteRoSelectionForm.TraSeasonID
        TraDepartmentID = SyteRoSelectionForm.TraDepartmentID

        ' The viewer's DateFrom and DateTo parameters get the raw selection strings, while the SQL
        ' receives the dates reformatted as yyyy-MM-dd. The report therefore receives the dates in
        ' their original text form.
        Dim Param1 As New ReportParameter("DateFrom", TraDateFrom)
        Dim Param2 As New ReportParameter("DateTo", TraDateTo)

        ' Each call sets one parameter and leaves the others as they were, so the two calls
        ' together set both.
        Me.SyteRoInventoryReplenishmentReportViewer.LocalReport.SetParameters(Param1)
        Me.SyteRoInventoryReplenishmentReportViewer.LocalReport.SetParameters(Param2)

        '*****Delete the RPT_ tables
        SyteRoMainForm.lblStatus.Text = "Clearing inventory top sellers data."
        Application.DoEvents()

        ' The reporting table is emptied before loading, so the sales pass starts from no rows and
        ' the line numbers it writes are the only ones present. Open is called before the Try, so
        ' if it fails the exception leaves Load at once, before any data is built.
        Dim FBCon As New FbConnection(My.Settings.CSReports)
        Dim FBCmd As New FbCommand

        FBCon.Open()
        Try
            FBCmd.Connection = FBCon
            FBCmd.CommandText = "delete from RPT_INVENTORYREPLENISHMENT"
            FBCmd.ExecuteNonQuery()
        Finally
            FBCon.Close()
            FBCon.Dispose()
        End Try
        SyteRoMainForm.lblStatus.Text = "Inventory top sellers data cleared."
        Application.DoEvents()
        '*****End Delete the RPT_ tables

        '*****Create the DB objects
        Dim FBCNSyteRo As New FbConnection(My.Settings.CSReports)
        ' One connection goes to the reporting database for writes and four go to the CSTrader
        ' database, one per reader. Each reader keeps its own connection for as long as it is
        ' open, while inserts and updates go through FBCNSyteRo, so reading and writing never
        ' share a connection.
        Dim FBCNTrader As New FbConnection(My.Settings.CSTrader)
        Dim FBCNTraderStores As New FbConnection(My.Settings.CSTrader)
        Dim FBCNTraderReplenishmentGlobal As New FbConnection(My.Settings.CSTrader)
        Dim FBCNTraderReplenishmentRetail As New FbConnection(My.Settings.CSTrader)

        Dim FBCMDSyteRo As New FbCommand
        Dim FBCMDTrader As New FbCommand
        Dim FBCMDTraderStores As New FbCommand
        Dim FBCMDTraderReplenishmentRetail As New FbCommand
        Dim FBCMDTraderReplenishmentGlobal As New FbCommand
        '*****End create the db objects

        Try
            '*****Open the connections
            FBCNSyteRo.Open()
            ' Every connection is opened up front. If any of them fails to open, nothing has been
            ' written yet, and because this Try has no Catch the exception runs the Finally block
            ' and leaves Load.
            FBCNTrader.Open()
            FBCNTraderStores.Open()
            FBCNTraderReplenishmentRetail.Open()
            FBCNTraderReplenishmentGlobal.Open()
            '*****End open the connections

            '*****Point the command the the connections
            FBCMDSyteRo.Connection = FBCNSyteRo
            FBCMDTrader.Connection = FBCNTrader
            FBCMDTraderStores.Connection = FBCNTraderStores
            FBCMDTraderReplenishmentRetail.Connection = FBCNTraderReplenishmentRetail
            FBCMDTraderReplenishmentGlobal.Connection = FBCNTraderReplenishmentGlobal
            '*****End point the command the the connections

            '*****Fill in the Sales abd data
            FBCMDTrader.CommandText = "SELECT " & _
                                        "Case SUM(CAST(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE) As NUMERIC(18, 2))) " & _
                                            "When 0 Then MAX(100) " & _
                                            "Else 100 * SUM(CAST(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE - TD_COST_VALUE) AS NUMERIC(18,2))) / SUM(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE)) " & _
                                        "END AS GPPERCENT, " & _
                                        "SUM(-TD_SIGN * TD_QTY * TD_PACK_QTY) As TD_LINE_QTY, " & _
                                        "MAX(TH_TYPE) As TH_TYPE, " & _
                                        "MAX(TH_TRANSACTION_DATE) As TH_TRANSACTION_DATE, " & _
                                        " MAX(RG_NAME) As RG_NAME, " & _
                                        "MAX(ST_NAME || ST_ID) As ST_NAME_ST_ID, " & _
                                        "MAX(ST_ID) As ST_ID, " & _
                                        "MAX(ST_NAME) As ST_NAME, " & _
                                        "MAX(LC_NAME || LC_ID) As LC_NAME_LC_ID, " & _
                                        "MAX(LC_NAME) As LC_NAME, " & _
                                        "MAX((C1.CT_NAME || ' (' || TD_CATEGORY_ID1 || ')')) AS C1_CT_NAME_C1_CT_CODE, " & _
                                        "MAX((C2.CT_NAME || ' (' || TD_CATEGORY_ID2 || ')')) AS C2_CT_NAME_C2_CT_CODE, " & _
                                        "MAX((C3.CT_NAME || ' (' || TD_CATEGORY_ID3 || ')')) AS C3_CT_NAME_C3_CT_CODE, " & _
                                        "MAX((C4.CT_NAME || ' (' || TD_CATEGORY_ID4 || ')')) AS C4_CT_NAME_C4_CT_CODE, " & _
                                        "MAX((TD_CATEGORY_ID1)) AS C1_CAT_CODE, " & _
                                        "MAX((TD_CATEGORY_ID2)) AS C2_CAT_CODE, " & _
                                        "MAX((TD_CATEGORY_ID3)) AS C3_CAT_CODE, " & _
                                        "MAX((TD_CATEGORY_ID4)) AS C4_CAT_CODE, " & _
                                        "MAX(TD_ITEMTYPE) As PM_ITEMTYPE, " & _
                                        "MAX(PK_QTY) As PK_QTY, " & _
                                        "(TD_PRODUCTCODE) AS TD_PRODUCTCODE, " & _
                                        "MAX(TD_DESCRIPTION) As TD_DESCRIPTION, " & _
                                        "MAX(TD_SUB_TYPE1) As TD_SUBTYPE1, " & _
                                        "MAX(TD_SUB_TYPE2) As TD_SUBTYPE2, " & _
                                        "SUM(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) - (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00)) As TD_LINE_VALUE, " & _
                                        "SUM(CAST(-TD_SIGN * (TD_LINE_TAX - TD_LINE_TAX * 00.00) As NUMERIC(18, 2))) As TD_LINE_TAX, " & _
                                        "SUM(CAST(-TD_SIGN * TD_LINE_VALUE_EXCLUSIVE As NUMERIC(18, 2))) As TD_LINE_VALUE_EXCLUSIVE, " & _
                                        "SUM(-TD_SIGN * TD_COST_VALUE) As TD_COST_VALUE, " & _
                                        "SUM(CAST(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE - TD_COST_VALUE) As NUMERIC(18, 2))) As TD_GROSS_PROFIT " & _
                                    "FROM SALES_TRANSACTION_HEADER " & _
                                        "JOIN TRANSACTION_TYPES ON (TT_ID=TH_TYPE) " & _
                                        "LEFT OUTER JOIN STORES ON (ST_ID=TH_STORE_ID) " & _
                                        "LEFT OUTER JOIN REGIONS ON (RG_ID=ST_REGION_ID) " & _
                                        "JOIN SALES_TRANSACTION_DETAIL ON (TD_TYPE=TH_TYPE And TD_STORE_ID=TH_STORE_ID And TD_DOCUMENT_ID=TH_ID) " & _
                                        "LEFT OUTER JOIN LOCATIONS ON (LC_ID=TD_LOCATION_ID) " & _
                                        "LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=TD_PRODUCTCODE And PK_COSTINGPACK <> 0) " & _
                                        "LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=TD_CATEGORY_ID1 And C1.CT_TYPE='0') " & _
                                        "LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=TD_CATEGORY_ID2 And C2.CT_TYPE='1') " & _
                                        "LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=TD_CATEGORY_ID3 And C3.CT_TYPE='2') " & _
                                        "LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=TD_CATEGORY_ID4 And C4.CT_TYPE='3') " & _
                                    "WHERE TH_TRANSACTION_DATE > '1900-01-01' AND TH_STORE_ID In (" & AddInListParameters(FBCMDTrader, "StoreID", TraStoreID) & ") " & _
                                        "AND TD_CATEGORY_ID1 IN (" & AddInListParameters(FBCMDTrader, "DepartmentID", TraDepartmentID) & ") AND TD_CATEGORY_ID4 IN (" & AddInListParameters(FBCMDTrader, "SeasonID", TraSeasonID) & ") " & _
                                        "AND TH_TYPE IN (0, 1, 2, 3, 34, 35) AND (TH_TRANSACTION_DATE > @DateFrom OR (TH_TRANSACTION_DATE = @DateFrom AND TH_TRANSACTION_TIME >= @TimeFrom)) AND (TH_TRANSACTION_DATE < @DateTo OR (TH_TRANSACTION_DATE = @DateTo AND TH_TRANSACTION_TIME <= @TimeTo)) " & _
                                    "GROUP BY TD_PRODUCTCODE " & _
                                    "ORDER BY TD_GROSS_PROFIT DESC "
            ' The sales command built above returns one row per product code, with signed totals
            ' over the selected stores, departments, seasons and date-time range, ordered by gross
            ' profit with the highest first. Each amount is multiplied by -TD_SIGN before summing.
            ' GPPERCENT is 100 times gross profit over net sales, or 100 when net sales sum to
            ' zero: net sales of 200 with a cost of 150 give a gross profit of 50 and a GPPERCENT
            ' of 25. A sale on DateFrom before TimeFrom, or on DateTo after TimeTo, is left out.
            FBCMDTrader.Parameters.AddWithValue("@DateFrom", Format(CDate(TraDateFrom), "yyyy-MM-dd"))
            FBCMDTrader.Parameters.AddWithValue("@TimeFrom", TraTimeFrom)
            ' Like @DateFrom, the end date is parsed by CDate using the current culture. Text it
            ' cannot read throws outside any Catch, which runs the Finally block and leaves Load.
            ' The yyyy-MM-dd form keeps the date text sent to the database independent of culture.
            FBCMDTrader.Parameters.AddWithValue("@DateTo", Format(CDate(TraDateTo), "yyyy-MM-dd"))
            FBCMDTrader.Parameters.AddWithValue("@TimeTo", TraTimeTo)

            ' Stock for the selected stores, one row per product. PRODUCT_COLOUR and PRODUCT_SIZE
            ' are joined on a condition containing 1 = 0, so they never match and colour and size
            ' come back null. The ledger join then takes only rows whose PL_SUBTYPE1 and
            ' PL_SUBTYPE2 are empty. The location join matches only location -1; where none
            ' exists, the ledger join falls back to location 0. Because PL_QTYONHAND > 0 and
            ' ps_allowedit <> 1 sit in the WHERE clause, products with no positive ledger row or
            ' no status row are dropped, so those left joins filter like inner joins.
            FBCMDTraderStores.CommandText = "SELECT " & _
                                            "(PM_PRODUCTCODE) AS PM_PRODUCTCODE," & _
                                            "MAX(CASE " & _
                                                "CHAR_LENGTH(COALESCE(PXC_COLOUR_DESCRIPTION, '')) WHEN 0 then " & _
                                                "PM_DESCRIPTION || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') " & _
                                                "else SUBSTRING(PM_DESCRIPTION FROM 1 FOR 30) || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '')" & _
                                            "end) as PM_DESCRIPTION, " & _
                                            "MAX('SPNAME' || ' (' || 'SPCODE' || ')') AS SP_NAME_SP_ACCOUNTCODE, " & _
                                            "MAX('SPNAME') AS SP_NAME, " & _
                                            "MAX('SPCODE') AS SP_ACCOUNTCODE, " & _
                                            "MAX(CAST('STORE' AS VARCHAR(50))) AS ST_NAME, " & _
                                            "MAX(CAST('STORE' AS VARCHAR(50)) || CAST(1 AS SMALLINT)) AS ST_NAME_ST_ID, " & _
                                            "MAX(COALESCE(PM_CURRENTCOSTPRICE, 0.0)) AS PM_CURRENTCOSTPRICE, " & _
                                            "MAX(PM_ITEMTYPE) AS PM_ITEMTYPE, " & _
                                            "MAX(COALESCE(PK_QTY, 1)) AS PK_QTY, " & _
                                            "MAX(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE ELSE PM_STDSELLINGPRICE END, 0.0)) AS PM_SELLINGPRICE, " & _
                                            "SUM(COALESCE(PL_QTYONPURCHASEORDER, 0.0)) AS PL_QTYONPURCHASEORDER, " & _
                                            "SUM(COALESCE(PL_QTYONHAND, 0.0)) AS QTYONHAND, " & _
                                            "SUM(COALESCE(PM_CURRENTCOSTPRICE * (PL_QTYONHAND), 0.0) / COALESCE(PK_QTY, 1.0)) AS PM_COSTVALUE, " & _
                                            "SUM(CASE 0 WHEN 0 THEN CAST(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0) * 100 / (100 + TX_RATE) AS NUMERIC(18,2)) ELSE COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0)END) AS PM_RETAILVALUE, " & _
                                            "SUM(COALESCE(PL_SALES_QTY_MTD, 0.0)) AS PL_SALES_QTY_MTD, " & _
                                            "SUM(COALESCE(PL_SALES_QTY_YTD, 0.0)) AS PL_SALES_QTY_YTD, " & _
                                            "MAX(LC_NAME) AS LC_NAME, " & _
                                            "MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, " & _
                                            "MAX((C1.CT_NAME || ' (' || PM_CATEGORY_ID1 || ')')) AS C1_CT_NAME_C1_CT_CODE, " & _
                                            "MAX((C2.CT_NAME || ' (' || PM_CATEGORY_ID2 || ')')) AS C2_CT_NAME_C2_CT_CODE, " & _
                                            "MAX((C3.CT_NAME || ' (' || PM_CATEGORY_ID3 || ')')) AS C3_CT_NAME_C3_CT_CODE, " & _
                                            "MAX((C4.CT_NAME || ' (' || PM_CATEGORY_ID4 || ')')) AS C4_CT_NAME_C4_CT_CODE, " & _
                                            "MAX((PM_CATEGORY_ID1)) AS C1_CAT_CODE, " & _
                                            "MAX((PM_CATEGORY_ID2)) AS C2_CAT_CODE, " & _
                                            "MAX((PM_CATEGORY_ID3)) AS C3_CAT_CODE, " & _
                                            "MAX((PM_CATEGORY_ID4)) AS C4_CAT_CODE, " & _
                                            "(COALESCE(PXC_COLOURCODE, '')) AS PXC_COLOURCODE, " & _
                                            "MAX(PXC_COLOUR_DESCRIPTION || ' - ' || PXC_COLOURCODE) AS COLOURNAME, " & _
                                            "(COALESCE(PXS_SIZECODE, '')) AS PXS_SIZECODE, " & _
                                            "MAX(PXS_SIZE_DESCRIPTION || ' - ' || PXS_SIZECODE) AS SIZENAME, " & _
                                            "MAX(U1.UF_ID) AS U1_UF_ID, " & _
                                            "MAX(U1.UF_NAME) AS U1_UF_NAME, " & _
                                            "MAX(PB_NAME) AS PB_NAME, " & _
                                            "MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID " & _
                                        "FROM PRODUCTS " & _
                                            "Join TAX_CODES ON (TX_ID=PM_TAXCODE_ID) " & _
                                            "LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) " & _
                                            "/* LEFT OUTER JOIN PRODUCT_SUPPLIERS ON (PS_PRODUCTCODE=PM_PRODUCTCODE AND PS_PRIMARY=1) " & _
                                            "LEFT OUTER JOIN SUPPLIERS ON (SP_ACCOUNTCODE=PS_SUPPLIERCODE) */ " & _
                                            "LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=PM_CATEGORY_ID1 AND C1.CT_TYPE='0') " & _
                                            "LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=PM_CATEGORY_ID2 AND C2.CT_TYPE='1') " & _
                                            "LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=PM_CATEGORY_ID3 AND C3.CT_TYPE='2') " & _
                                            "LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=PM_CATEGORY_ID4 AND C4.CT_TYPE='3') " & _
                                            "LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=PM_PRODUCTCODE AND PK_COSTINGPACK <> 0) " & _
                                            "LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " & _
                                            "LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " & _
                                            "/* JOIN STORES ON (ST_ID in (STORES)) */ " & _
                                            "LEFT OUTER JOIN PRODUCT_LOCATION ON (PLC_PRODUCTCODE=PM_PRODUCTCODE and PLC_LOCATION_ID in (-1)) " & _
                                            "LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (" & AddInListParameters(FBCMDTraderStores, "StoreID", TraStoreID) & ") AND PL_PRODUCTCODE=PM_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2='')) AND (PL_LOCATION_ID=PLC_LOCATION_ID or (PLC_LOCATION_ID is null AND PL_LOCATION_ID=0))) " & _
                                            "LEFT OUTER JOIN LOCATIONS ON (LC_ID=PLC_LOCATION_ID) " & _
                                            "LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) " & _
                                            "LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) " & _
                                        "WHERE 1 = 1 " & _
                                            "And PL_QTYONHAND > 0 " & _
                                            "And PM_CATEGORY_ID1 IN (" & AddInListParameters(FBCMDTraderStores, "DepartmentID", TraDepartmentID) & ") " & _
                                            "AND PM_CATEGORY_ID4 IN (" & AddInListParameters(FBCMDTraderStores, "SeasonID", TraSeasonID) & ") " & _
                                            "AND (ps_allowedit <> 1) " & _
                                        "GROUP BY C4.CT_NAME, C4.CT_CODE, PM_PRODUCTCODE, PXC_COLOURCODE, PXS_SIZECODE " & _
                                        "ORDER BY C4.CT_NAME, C4.CT_CODE, MAX(PM_PRODUCTCODE), MAX(PXC_COLOUR_DESCRIPTION), MAX(PXS_SORT)"

            ' Same query as the stores command, except that the ledger join and its commented-out
            ' store join use one fixed store id written into the SQL. Only the department and
            ' season lists become parameters here. In all three stock queries, retail value strips
            ' tax from the selling price, and CASE 0 WHEN 0 always takes the first branch. For
            ' example, a price of 11.50 with 2 on hand at a TX_RATE of 15 gives 23.00 * 100 / 115
            ' = 20.00. For item type 1, the pack price is divided by PK_QTY first.
            FBCMDTraderReplenishmentRetail.CommandText = "SELECT " & _
                                            "(PM_PRODUCTCODE) AS PM_PRODUCTCODE," & _
                                            "MAX(CASE " & _
                                                "CHAR_LENGTH(COALESCE(PXC_COLOUR_DESCRIPTION, '')) WHEN 0 then " & _
                                                "PM_DESCRIPTION || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') " & _
                                                "else SUBSTRING(PM_DESCRIPTION FROM 1 FOR 30) || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '')" & _
                                            "end) as PM_DESCRIPTION, " & _
                                            "MAX('SPNAME' || ' (' || 'SPCODE' || ')') AS SP_NAME_SP_ACCOUNTCODE, " & _
                                            "MAX('SPNAME') AS SP_NAME, " & _
                                            "MAX('SPCODE') AS SP_ACCOUNTCODE, " & _
                                            "MAX(CAST('STORE' AS VARCHAR(50))) AS ST_NAME, " & _
                                            "MAX(CAST('STORE' AS VARCHAR(50)) || CAST(1 AS SMALLINT)) AS ST_NAME_ST_ID, " & _
                                            "MAX(COALESCE(PM_CURRENTCOSTPRICE, 0.0)) AS PM_CURRENTCOSTPRICE, " & _
                                            "MAX(PM_ITEMTYPE) AS PM_ITEMTYPE, " & _
                                            "MAX(COALESCE(PK_QTY, 1)) AS PK_QTY, " & _
                                            "MAX(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE ELSE PM_STDSELLINGPRICE END, 0.0)) AS PM_SELLINGPRICE, " & _
                                            "SUM(COALESCE(PL_QTYONPURCHASEORDER, 0.0)) AS PL_QTYONPURCHASEORDER, " & _
                                            "SUM(COALESCE(PL_QTYONHAND, 0.0)) AS QTYONHAND, " & _
                                            "SUM(COALESCE(PM_CURRENTCOSTPRICE * (PL_QTYONHAND), 0.0) / COALESCE(PK_QTY, 1.0)) AS PM_COSTVALUE, " & _
                                            "SUM(CASE 0 WHEN 0 THEN CAST(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0) * 100 / (100 + TX_RATE) AS NUMERIC(18,2)) ELSE COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0)END) AS PM_RETAILVALUE, " & _
                                            "SUM(COALESCE(PL_SALES_QTY_MTD, 0.0)) AS PL_SALES_QTY_MTD, " & _
                                            "SUM(COALESCE(PL_SALES_QTY_YTD, 0.0)) AS PL_SALES_QTY_YTD, " & _
                                            "MAX(LC_NAME) AS LC_NAME, " & _
                                            "MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, " & _
                                            "MAX((C1.CT_NAME || ' (' || PM_CATEGORY_ID1 || ')')) AS C1_CT_NAME_C1_CT_CODE, " & _
                                            "MAX((C2.CT_NAME || ' (' || PM_CATEGORY_ID2 || ')')) AS C2_CT_NAME_C2_CT_CODE, " & _
                                            "MAX((C3.CT_NAME || ' (' || PM_CATEGORY_ID3 || ')')) AS C3_CT_NAME_C3_CT_CODE, " & _
                                            "MAX((C4.CT_NAME || ' (' || PM_CATEGORY_ID4 || ')')) AS C4_CT_NAME_C4_CT_CODE, " & _
                                            "MAX((PM_CATEGORY_ID1)) AS C1_CAT_CODE, " & _
                                            "MAX((PM_CATEGORY_ID2)) AS C2_CAT_CODE, " & _
                                            "MAX((PM_CATEGORY_ID3)) AS C3_CAT_CODE, " & _
                                            "MAX((PM_CATEGORY_ID4)) AS C4_CAT_CODE, " & _
                                            "(COALESCE(PXC_COLOURCODE, '')) AS PXC_COLOURCODE, " & _
                                            "MAX(PXC_COLOUR_DESCRIPTION || ' - ' || PXC_COLOURCODE) AS COLOURNAME, " & _
                                            "(COALESCE(PXS_SIZECODE, '')) AS PXS_SIZECODE, " & _
                                            "MAX(PXS_SIZE_DESCRIPTION || ' - ' || PXS_SIZECODE) AS SIZENAME, " & _
                                            "MAX(U1.UF_ID) AS U1_UF_ID, " & _
                                            "MAX(U1.UF_NAME) AS U1_UF_NAME, " & _
                                            "MAX(PB_NAME) AS PB_NAME, " & _
                                            "MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID " & _
                                        "FROM PRODUCTS " & _
                                            "Join TAX_CODES ON (TX_ID=PM_TAXCODE_ID) " & _
                                            "LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) " & _
                                            "/* LEFT OUTER JOIN PRODUCT_SUPPLIERS ON (PS_PRODUCTCODE=PM_PRODUCTCODE AND PS_PRIMARY=1) " & _
                                            "LEFT OUTER JOIN SUPPLIERS ON (SP_ACCOUNTCODE=PS_SUPPLIERCODE) */ " & _
                                            "LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=PM_CATEGORY_ID1 AND C1.CT_TYPE='0') " & _
                                            "LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=PM_CATEGORY_ID2 AND C2.CT_TYPE='1') " & _
                                            "LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=PM_CATEGORY_ID3 AND C3.CT_TYPE='2') " & _
                                            "LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=PM_CATEGORY_ID4 AND C4.CT_TYPE='3') " & _
                                            "LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=PM_PRODUCTCODE AND PK_COSTINGPACK <> 0) " & _
                                            "LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " & _
                                            "LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " & _
                                            "/* JOIN STORES ON (ST_ID in (33)) */ " & _
                                            "LEFT OUTER JOIN PRODUCT_LOCATION ON (PLC_PRODUCTCODE=PM_PRODUCTCODE and PLC_LOCATION_ID in (-1)) " & _
                                            "LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (33) AND PL_PRODUCTCODE=PM_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2='')) AND (PL_LOCATION_ID=PLC_LOCATION_ID or (PLC_LOCATION_ID is null AND PL_LOCATION_ID=0))) " & _
                                            "LEFT OUTER JOIN LOCATIONS ON (LC_ID=PLC_LOCATION_ID) " & _
                                            "LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) " & _
                                            "LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) " & _
                                        "WHERE 1 = 1 " & _
                                            "And PL_QTYONHAND > 0 " & _
                                            "And PM_CATEGORY_ID1 IN (" & AddInListParameters(FBCMDTraderReplenishmentRetail, "DepartmentID", TraDepartmentID) & ") " & _
                                            "AND PM_CATEGORY_ID4 IN (" & AddInListParameters(FBCMDTraderReplenishmentRetail, "SeasonID", TraSeasonID) & ") " & _
                                            "AND (ps_allowedit <> 1) " & _
                                        "GROUP BY C4.CT_NAME, C4.CT_CODE, PM_PRODUCTCODE, PXC_COLOURCODE, PXS_SIZECODE " & _
                                        "ORDER BY C4.CT_NAME, C4.CT_CODE, MAX(PM_PRODUCTCODE), MAX(PXC_COLOUR_DESCRIPTION), MAX(PXS_SORT)"

            ' Identical to the retail command apart from the fixed store id in the ledger join.
            ' Its QTYONHAND feeds PL_QTYONHAND_GLO rather than PL_QTYONHAND_RET. In every stock
            ' query QTYONHAND is summed across the matching ledger rows, so when the selected
            ' store list names several stores, the stores pass writes their combined quantity.
            FBCMDTraderReplenishmentGlobal.CommandText = "SELECT " & _
                                            "(PM_PRODUCTCODE) AS PM_PRODUCTCODE," & _
                                            "MAX(CASE " & _
                                                "CHAR_LENGTH(COALESCE(PXC_COLOUR_DESCRIPTION, '')) WHEN 0 then " & _
                                                "PM_DESCRIPTION || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') " & _
                                                "else SUBSTRING(PM_DESCRIPTION FROM 1 FOR 30) || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '')" & _
                                            "end) as PM_DESCRIPTION, " & _
                                            "MAX('SPNAME' || ' (' || 'SPCODE' || ')') AS SP_NAME_SP_ACCOUNTCODE, " & _
                                            "MAX('SPNAME') AS SP_NAME, " & _
                                            "MAX('SPCODE') AS SP_ACCOUNTCODE, " & _
                                            "MAX(CAST('STORE' AS VARCHAR(50))) AS ST_NAME, " & _
                                            "MAX(CAST('STORE' AS VARCHAR(50)) || CAST(1 AS SMALLINT)) AS ST_NAME_ST_ID, " & _
                                            "MAX(COALESCE(PM_CURRENTCOSTPRICE, 0.0)) AS PM_CURRENTCOSTPRICE, " & _
                                            "MAX(PM_ITEMTYPE) AS PM_ITEMTYPE, " & _
                                            "MAX(COALESCE(PK_QTY, 1)) AS PK_QTY, " & _
                                            "MAX(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE ELSE PM_STDSELLINGPRICE END, 0.0)) AS PM_SELLINGPRICE, " & _
                                            "SUM(COALESCE(PL_QTYONPURCHASEORDER, 0.0)) AS PL_QTYONPURCHASEORDER, " & _
                                            "SUM(COALESCE(PL_QTYONHAND, 0.0)) AS QTYONHAND, " & _
                                            "SUM(COALESCE(PM_CURRENTCOSTPRICE * (PL_QTYONHAND), 0.0) / COALESCE(PK_QTY, 1.0)) AS PM_COSTVALUE, " & _
                                            "SUM(CASE 0 WHEN 0 THEN CAST(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0) * 100 / (100 + TX_RATE) AS NUMERIC(18,2)) ELSE COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0)END) AS PM_RETAILVALUE, " & _
                                            "SUM(COALESCE(PL_SALES_QTY_MTD, 0.0)) AS PL_SALES_QTY_MTD, " & _
                                            "SUM(COALESCE(PL_SALES_QTY_YTD, 0.0)) AS PL_SALES_QTY_YTD, " & _
                                            "MAX(LC_NAME) AS LC_NAME, " & _
                                            "MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, " & _
                                            "MAX((C1.CT_NAME || ' (' || PM_CATEGORY_ID1 || ')')) AS C1_CT_NAME_C1_CT_CODE, " & _
                                            "MAX((C2.CT_NAME || ' (' || PM_CATEGORY_ID2 || ')')) AS C2_CT_NAME_C2_CT_CODE, " & _
                                            "MAX((C3.CT_NAME || ' (' || PM_CATEGORY_ID3 || ')')) AS C3_CT_NAME_C3_CT_CODE, " & _
                                            "MAX((C4.CT_NAME || ' (' || PM_CATEGORY_ID4 || ')')) AS C4_CT_NAME_C4_CT_CODE, " & _
                                            "MAX((PM_CATEGORY_ID1)) AS C1_CAT_CODE, " & _
                                            "MAX((PM_CATEGORY_ID2)) AS C2_CAT_CODE, " & _
                                            "MAX((PM_CATEGORY_ID3)) AS C3_CAT_CODE, " & _
                                            "MAX((PM_CATEGORY_ID4)) AS C4_CAT_CODE, " & _
                                            "(COALESCE(PXC_COLOURCODE, '')) AS PXC_COLOURCODE, " & _
                                            "MAX(PXC_COLOUR_DESCRIPTION || ' - ' || PXC_COLOURCODE) AS COLOURNAME, " & _
                                            "(COALESCE(PXS_SIZECODE, '')) AS PXS_SIZECODE, " & _
                                            "MAX(PXS_SIZE_DESCRIPTION || ' - ' || PXS_SIZECODE) AS SIZENAME, " & _
                                            "MAX(U1.UF_ID) AS U1_UF_ID, " & _
                                            "MAX(U1.UF_NAME) AS U1_UF_NAME, " & _
                                            "MAX(PB_NAME) AS PB_NAME, " & _
                                            "MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID " & _
                                        "FROM PRODUCTS " & _
                                            "Join TAX_CODES ON (TX_ID=PM_TAXCODE_ID) " & _
                                            "LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) " & _
                                            "/* LEFT OUTER JOIN PRODUCT_SUPPLIERS ON (PS_PRODUCTCODE=PM_PRODUCTCODE AND PS_PRIMARY=1) " & _
                                            "LEFT OUTER JOIN SUPPLIERS ON (SP_ACCOUNTCODE=PS_SUPPLIERCODE) */ " & _
                                            "LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=PM_CATEGORY_ID1 AND C1.CT_TYPE='0') " & _
                                            "LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=PM_CATEGORY_ID2 AND C2.CT_TYPE='1') " & _
                                            "LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=PM_CATEGORY_ID3 AND C3.CT_TYPE='2') " & _
                                            "LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=PM_CATEGORY_ID4 AND C4.CT_TYPE='3') " & _
                                            "LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=PM_PRODUCTCODE AND PK_COSTINGPACK <> 0) " & _
                                            "LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " & _
                                            "LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " & _
                                            "/* JOIN STORES ON (ST_ID in (36)) */ " & _
                                            "LEFT OUTER JOIN PRODUCT_LOCATION ON (PLC_PRODUCTCODE=PM_PRODUCTCODE and PLC_LOCATION_ID in (-1)) " & _
                                            "LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (36) AND PL_PRODUCTCODE=PM_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2='')) AND (PL_LOCATION_ID=PLC_LOCATION_ID or (PLC_LOCATION_ID is null AND PL_LOCATION_ID=0))) " & _
                                            "LEFT OUTER JOIN LOCATIONS ON (LC_ID=PLC_LOCATION_ID) " & _
                                            "LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) " & _
                                            "LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) " & _
                                        "WHERE 1 = 1 " & _
                                            "And PL_QTYONHAND > 0 " & _
                                            "And PM_CATEGORY_ID1 IN (" & AddInListParameters(FBCMDTraderReplenishmentGlobal, "DepartmentID", TraDepartmentID) & ") " & _
                                            "AND PM_CATEGORY_ID4 IN (" & AddInListParameters(FBCMDTraderReplenishmentGlobal, "SeasonID", TraSeasonID) & ") " & _
                                            "AND (ps_allowedit <> 1) " & _
                                        "GROUP BY C4.CT_NAME, C4.CT_CODE, PM_PRODUCTCODE, PXC_COLOURCODE, PXS_SIZECODE " & _
                                        "ORDER BY C4.CT_NAME, C4.CT_CODE, MAX(PM_PRODUCTCODE), MAX(PXC_COLOUR_DESCRIPTION), MAX(PXS_SORT)"

            FBCMDSyteRo.CommandText = "SELECT TD_LINENO, TD_PRODUCTCODE, TD_SUBTYPE1, TD_SUBTYPE2, TD_DESCRIPTION, PL_QTYONHAND_GLO, PL_QTYONHAND_RET, PL_QTYONHAND_STO, PL_QTYONHAND_TOT, TD_LINE_QTY, TD_LINE_VALUE_EXCLUSIVE, TD_LINE_VALUE, TD_COST_VALUE, TD_GROSS_PROFIT, GPPERCENT, FROM RPT_INVENTORYREPLENISHMENT"


            '*****Populate the inventory data with the top 200 sellers data
            Dim FBTDRSales As FbDataReader
            ' The two counters rise together in this loop. StoInRecordCount becomes the stored
            ' line number, and SyteRoRecordCount drives the progress display.
            Dim SyteRoRecordCount As Integer = 0
            Dim StoInRecordCount As Integer = 0
            '*****End Populate the stock on hand field with the top 200 sellers data

            SyteRoMainForm.lblStatus.Text = "Loading top 200 inventory data."
            Application.DoEvents()
            ' Rows arrive in gross-profit order, highest first, so the first row read gets line
            ' number 1. Each row read becomes one inserted row in the reporting table.
            FBTDRSales = FBCMDTrader.ExecuteReader()
            While FBTDRSales.Read
                '*****Load the inventory data into the temp table
                Dim TraProductCode As String
                Dim TraSubtype1 As String
                Dim TraSubtype2 As String
                Dim TraDescription As String
                ' Every field is kept as a string, because it goes into a string parameter and may
                ' first be reformatted by FormatNumber.
                Dim TraQtyPrimary As String
                Dim TraValueExclusive As String
                Dim TraValueInclusive As String
                Dim TraCostValue As String
                Dim TraGrossProfit As String
                Dim TraGPPercent As String

                SyteRoRecordCount += 1
                StoInRecordCount += 1

                '*****Product Code
                Dim iTDRPOProductCodeOrdinal As Integer = FBTDRSales.GetOrdinal("TD_PRODUCTCODE")
                ' Null text columns get placeholder strings instead of DBNull, so every inserted
                ' row has a product code and a description.
                If FBTDRSales.IsDBNull(iTDRPOProductCodeOrdinal) Then
                    TraProductCode = "No Product Code"
                Else
                    TraProductCode = FBTDRSales.Item(iTDRPOProductCodeOrdinal)
                End If

                '*****Description
                Dim iTDRPODescriptionOrdinal As Integer = FBTDRSales.GetOrdinal("TD_DESCRIPTION")
                If FBTDRSales.IsDBNull(iTDRPODescriptionOrdinal) Then
                    TraDescription = "No Product Description"
                Else
                    TraDescription = FBTDRSales.Item(iTDRPODescriptionOrdinal)
                End If

                '*****Qty
                Dim iTDRQtyOrdinal As Integer = FBTDRSales.GetOrdinal("TD_LINE_QTY")
                If FBTDRSales.IsDBNull(iTDRQtyOrdinal) Then
                    TraQtyPrimary = "0"
                Else
                    TraQtyPrimary = FBTDRSales.Item(iTDRQtyOrdinal)
                End If
                ' A null quantity becomes the string 0, and only the exact string 0 skips
                ' formatting. Any other value, including a zero that converts to different text,
                ' goes through FormatNumber.
                If TraQtyPrimary = "0" Then
                    '*****Do nothing
                Else
                    ' FormatNumber with 0 decimals and TriState.False for leading digit,
                    ' parentheses and grouping gives a plain rounded number, so 1234.6 is stored
                    ' as 1235 with no thousands separator.
                    TraQtyPrimary = FormatNumber(TraQtyPrimary, 0, TriState.False, TriState.False, TriState.False)
                End If

                '*****Value Exclusive
                Dim iTDRValueExclusiveOrdinal As Integer = FBTDRSales.GetOrdinal("TD_LINE_VALUE_EXCLUSIVE")
                If FBTDRSales.IsDBNull(iTDRValueExclusiveOrdinal) Then
                    TraValueExclusive = "0"
                Else
                    TraValueExclusive = FBTDRSales.Item(iTDRValueExclusiveOrdinal)
                End If
                If TraValueExclusive = "0" Then
                    '*****Do nothing
                Else
                    ' Money values keep two decimals in the current culture's format. Because
                    ' IncludeLeadingDigit is TriState.False, a value below one loses its leading
                    ' zero, so 0.25 is stored as .25. A negative value is written with a minus
                    ' sign rather than in parentheses.
                    TraValueExclusive = FormatNumber(TraValueExclusive, 2, TriState.False, TriState.False, TriState.False)
                End If

                '*****Value Inclusive
                Dim iTDRValueInclusiveOrdinal As Integer = FBTDRSales.GetOrdinal("TD_LINE_VALUE")
                ' TD_LINE_VALUE is the signed tax-inclusive total. The query subtracts that total
                ' times 00.00, which is zero, so the value equals the plain sum.
                If FBTDRSales.IsDBNull(iTDRValueInclusiveOrdinal) Then
                    TraValueInclusive = "0"
                Else
                    TraValueInclusive = FBTDRSales.Item(iTDRValueInclusiveOrdinal)
                End If
                If TraValueInclusive = "0" Then
                    '*****Do nothing
                Else
                    TraValueInclusive = FormatNumber(TraValueInclusive, 2, TriState.False, TriState.False, TriState.False)
                End If

                '*****Cost Value
                Dim iTDRCostValueOrdinal As Integer = FBTDRSales.GetOrdinal("TD_COST_VALUE")
                If FBTDRSales.IsDBNull(iTDRCostValueOrdinal) Then
                    TraCostValue = "0"
                Else
                    TraCostValue = FBTDRSales.Item(iTDRCostValueOrdinal)
                End If
                ' Cost, like the other signed sums, can be negative, and FormatNumber then writes
                ' it with a leading minus sign.
                If TraCostValue = "0" Then
                    '*****Do nothing
                Else
                    TraCostValue = FormatNumber(TraCostValue, 2, TriState.False, TriState.False, TriState.False)
                End If

                '*****Gross Profit
                Dim iTDRGrossProfitDueOrdinal As Integer = FBTDRSales.GetOrdinal("TD_GROSS_PROFIT")
                ' Unlike the other amounts, gross profit is stored as read, without FormatNumber,
                ' so it keeps whatever text the value converts to.
                If FBTDRSales.IsDBNull(iTDRGrossProfitDueOrdinal) Then
                    TraGrossProfit = "0"
                Else
                    TraGrossProfit = FBTDRSales.Item(iTDRGrossProfitDueOrdinal)
                End If

                '*****GP %
                Dim iTDRGPPercentOrdinal As Integer = FBTDRSales.GetOrdinal("GPPERCENT")
                If FBTDRSales.IsDBNull(iTDRGPPercentOrdinal) Then
                    TraGPPercent = "0"
                Else
                    TraGPPercent = FBTDRSales.Item(iTDRGPPercentOrdinal)
                End If
                ' A GPPERCENT of 100 from the zero-sales branch is not the string 0, so it is
                ' formatted like the other amounts: 100 is stored as 100.00 and 25 as 25.00.
                If TraGPPercent = "0" Then
                    '*****Do nothing
                Else
                    TraGPPercent = FormatNumber(TraGPPercent, 2, TriState.False, TriState.False, TriState.False)
                End If

                '*****Subtype1
                Dim iTDRSubType1Ordinal As Integer = FBTDRSales.GetOrdinal("TD_SUBTYPE1")
                ' Null colour and size become NO COLOUR and NO SIZE. Both columns come from MAX
                ' over the product's sales lines, so a product sold in several colours or sizes is
                ' stored with only the highest value of each.
                If FBTDRSales.IsDBNull(iTDRSubType1Ordinal) Then
                    TraSubtype1 = "NO COLOUR"
                Else
                    TraSubtype1 = FBTDRSales.Item(iTDRSubType1Ordinal)
                End If

                '*****Subtype2
                Dim iTDRSubType2Ordinal As Integer = FBTDRSales.GetOrdinal("TD_SUBTYPE2")
                If FBTDRSales.IsDBNull(iTDRSubType2Ordinal) Then
                    TraSubtype2 = "NO SIZE"
                Else
                    TraSubtype2 = FBTDRSales.Item(iTDRSubType2Ordinal)
                End If

                ' Each sales row is inserted in its own Try, so a failure can name the product
                ' code that caused it. All values, including the line number, are bound as
                ' strings, and the database converts them to the column types.
                Try
                    FBCMDSyteRo.CommandText = "INSERT INTO RPT_INVENTORYREPLENISHMENT " & _
                                                    "(TD_LINENO, TD_PRODUCTCODE, TD_DESCRIPTION, TD_LINE_QTY, TD_LINE_VALUE_EXCLUSIVE, TD_LINE_VALUE, TD_COST_VALUE, TD_GROSS_PROFIT, GPPERCENT, TD_SUBTYPE1, TD_SUBTYPE2) " & _
                                                    "values(@TD_LINENO, @TD_PRODUCTCODE, @TD_DESCRIPTION, @TD_LINE_QTY, @TD_LINE_VALUE_EXCLUSIVE, @TD_LINE_VALUE, @TD_COST_VALUE, @TD_GROSS_PROFIT, @GPPERCENT, @TD_SUBTYPE1, @TD_SUBTYPE2)"
                    ' The same command object is reused for every row, so the previous row's
                    ' parameters are cleared first. Adding them again without clearing would leave
                    ' duplicate names in the collection.
                    FBCMDSyteRo.Parameters.Clear()
                    FBCMDSyteRo.Parameters.AddWithValue("@TD_LINENO", CStr(StoInRecordCount))
                    FBCMDSyteRo.Parameters.AddWithValue("@TD_PRODUCTCODE", TraProductCode)
                    FBCMDSyteRo.Parameters.AddWithValue("@TD_DESCRIPTION", TraDescription)
                    FBCMDSyteRo.Parameters.AddWithValue("@TD_LINE_QTY", TraQtyPrimary)
                    FBCMDSyteRo.Parameters.AddWithValue("@TD_LINE_VALUE_EXCLUSIVE", TraValueExclusive)
                    FBCMDSyteRo.Parameters.AddWithValue("@TD_LINE_VALUE", TraValueInclusive)
                    FBCMDSyteRo.Parameters.AddWithValue("@TD_COST_VALUE", TraCostValue)
                    FBCMDSyteRo.Parameters.AddWithValue("@TD_GROSS_PROFIT", TraGrossProfit)
                    FBCMDSyteRo.Parameters.AddWithValue("@GPPERCENT", TraGPPercent)
                    FBCMDSyteRo.Parameters.AddWithValue("@TD_SUBTYPE1", TraSubtype1)
                    FBCMDSyteRo.Parameters.AddWithValue("@TD_SUBTYPE2", TraSubtype2)
                    FBCMDSyteRo.ExecuteNonQuery()

                    SyteRoMainForm.lblStatus.Text = "Loading top 200 inventory data. " & SyteRoRecordCount
                    ' Maximum is raised before Value because a ProgressBar throws if Value is set
                    ' above the current Maximum. Both are set to the running count, so with 37
                    ' rows Maximum and Value are both 37. The bar stays full while the label shows
                    ' how many rows have been written.
                    SyteRoMainForm.PrgMain.Maximum = SyteRoRecordCount
                    SyteRoMainForm.PrgMain.Value = SyteRoRecordCount
                    Application.DoEvents()
                Catch ex As Exception
                    ' On an insert error, the user sees the product code and the exception, the
                    ' reader and the two connections in use are closed, and Exit Sub leaves Load.
                    ' Rows already inserted stay in the table until the next load or the form's
                    ' closing clears them.
                    MessageBox.Show("Errors where detected in this line:" & vbNewLine & TraProductCode & vbNewLine & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    FBTDRSales.Close()
                    FBCNTrader.Close()
                    FBCNTrader.Dispose()
                    FBCNSyteRo.Close()
                    FBCNSyteRo.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Application.DoEvents()
                    ' The outer Finally still runs on Exit Sub and closes every connection again.
                    ' Fill and RefreshReport below are skipped, so the viewer gets no data.
                    Exit Sub
                End Try
            End While

            '*****Close the reader and associated db objects
            FBTDRSales.Close()
            ' The sales reader and its connection are finished here. The reporting connection is
            ' closed as well, so each later pass opens a fresh one.
            FBCNTrader.Close()
            FBCNTrader.Dispose()
            FBCNSyteRo.Close()
            FBCNSyteRo.Dispose()
            '*****End close the reader and associated db objects
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()

            '*****Load the stock on hand data from Store
            FBCNSyteRo = New FbConnection(My.Settings.CSReports)
            FBCMDSyteRo = New FbCommand

            FBCNSyteRo.Open()
            FBCMDSyteRo.Connection = FBCNSyteRo
            FBCMDSyteRo.CommandText = "SELECT TD_LINENO, TD_PRODUCTCODE, TD_SUBTYPE1, TD_SUBTYPE2, TD_DESCRIPTION, PL_QTYONHAND_GLO, PL_QTYONHAND_RET, PL_QTYONHAND_STO, PL_QTYONHAND_TOT, TD_LINE_QTY, TD_LINE_VALUE_EXCLUSIVE, TD_LINE_VALUE, TD_COST_VALUE, TD_GROSS_PROFIT, GPPERCENT, FROM RPT_INVENTORYREPLENISHMENT"

            '*****Populate the inventory data with the stock on hand in the Stores
            Dim FBTDRStoreStock As FbDataReader
            Dim StoOnRecordCount As Integer = 0
            '*****End Populate the inventory data with the stock on hand in the Stores

            SyteRoMainForm.lblStatus.Text = "Loading inventory stores data."
            Application.DoEvents()

            ' Each row from the stores reader carries one product with its summed QTYONHAND.
            ' StoOnRecordCount only feeds the progress display; unlike the sales pass, no line
            ' number is written here.
            FBTDRStoreStock = FBCMDTraderStores.ExecuteReader()
            While FBTDRStoreStock.Read
                '*****Load the inventory stock on hand data into the temp table
                Dim TraProductCode As String
                Dim TraQtyPrimary As String
                StoOnRecordCount += 1

                '*****Product Code
                Dim iTDRPOProductCodeOrdinal As Integer = FBTDRStoreStock.GetOrdinal("PM_PRODUCTCODE")
                If FBTDRStoreStock.IsDBNull(iTDRPOProductCodeOrdinal) Then
                    TraProductCode = "No Product Code"
                Else
                    TraProductCode = FBTDRStoreStock.Item(iTDRPOProductCodeOrdinal)
                End If

                '*****Qty
                Dim iTDRQtyOrdinal As Integer = FBTDRStoreStock.GetOrdinal("QTYONHAND")
                If FBTDRStoreStock.IsDBNull(iTDRQtyOrdinal) Then
                    TraQtyPrimary = "0"
                Else
                    TraQtyPrimary = FBTDRStoreStock.Item(iTDRQtyOrdinal)
                End If

                Try
                    ' The update matches on product code alone. A product among the sales rows
                    ' gets the stores quantity in PL_QTYONHAND_STO. A stock row for a product with
                    ' no sales row changes nothing and raises no error. A sales product with no
                    ' stock row keeps whatever value the column got at insert.
                    FBCMDSyteRo.CommandText = "update RPT_INVENTORYREPLENISHMENT set PL_QTYONHAND_STO=@QTYONHAND WHERE TD_PRODUCTCODE =@TD_PRODUCTCODE"
                    FBCMDSyteRo.Parameters.Clear()
                    ' The quantity is bound as the text read from the reader, without
                    ' FormatNumber, unlike the amounts in the sales pass.
                    FBCMDSyteRo.Parameters.AddWithValue("@QTYONHAND", TraQtyPrimary)
                    FBCMDSyteRo.Parameters.AddWithValue("@TD_PRODUCTCODE", TraProductCode)
                    FBCMDSyteRo.ExecuteNonQuery()


                    SyteRoMainForm.lblStatus.Text = "Loading inventory store data." & StoOnRecordCount
                    SyteRoMainForm.PrgMain.Maximum = StoOnRecordCount
                    SyteRoMainForm.PrgMain.Value = StoOnRecordCount
                    Application.DoEvents()
                Catch ex As Exception
                    ' Same early exit as in the sales pass: the stores reader, its connection and
                    ' the reporting connection are closed, the Finally block runs on Exit Sub, and
                    ' the dataset is not filled.
                    MessageBox.Show("Errors where detected in this line:" & vbNewLine & TraProductCode & vbNewLine & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    FBTDRStoreStock.Close()
                    FBCNTraderStores.Close()
                    FBCNTraderStores.Dispose()
                    FBCNSyteRo.Close()
                    FBCNSyteRo.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Application.DoEvents()
                    Exit Sub
                End Try
            End While

            '*****Close the reader and associated db objects
            FBTDRStoreStock.Close()
            FBCNTraderStores.Close()
            FBCNTraderStores.Dispose()
            FBCNSyteRo.Close()
            FBCNSyteRo.Dispose()
            '*****End close the reader and associated db objects
            SyteRoMainForm.PrgMain.Value = 0
            ' Between passes Value is reset to 0, but Maximum keeps the last count until the next
            ' pass's first row sets it again.
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()

            '*****Load the stock on hand data from Retail
            FBCNSyteRo = New FbConnection(My.Settings.CSReports)
            FBCMDSyteRo = New FbCommand

            FBCNSyteRo.Open()
            FBCMDSyteRo.Connection = FBCNSyteRo
            FBCMDSyteRo.CommandText = "SELECT TD_LINENO, TD_PRODUCTCODE, TD_SUBTYPE1, TD_SUBTYPE2, TD_DESCRIPTION, PL_QTYONHAND_GLO, PL_QTYONHAND_RET, PL_QTYONHAND_STO, PL_QTYONHAND_TOT, TD_LINE_QTY, TD_LINE_VALUE_EXCLUSIVE, TD_LINE_VALUE, TD_COST_VALUE, TD_GROSS_PROFIT, GPPERCENT, FROM RPT_INVENTORYREPLENISHMENT"

            '*****Populate the inventory data with the stock on hand in the Retails
            Dim FBTDRRetailStock As FbDataReader
            Dim RetOnRecordCount As Integer = 0
            '*****End Populate the inventory data with the stock on hand in the Retails

            SyteRoMainForm.lblStatus.Text = "Loading inventory retail data."
            Application.DoEvents()

            ' Retail pass, following the same pattern as the stores pass. It reads the command
            ' with the fixed store id and writes the quantities to PL_QTYONHAND_RET.
            FBTDRRetailStock = FBCMDTraderReplenishmentRetail.ExecuteReader()
            While FBTDRRetailStock.Read
                '*****Load the inventory stock on hand data into the temp table
                Dim TraProductCode As String
                Dim TraQtyPrimary As String
                RetOnRecordCount += 1

                '*****Product Code
                Dim iTDRPOProductCodeOrdinal As Integer = FBTDRRetailStock.GetOrdinal("PM_PRODUCTCODE")
                If FBTDRRetailStock.IsDBNull(iTDRPOProductCodeOrdinal) Then
                    TraProductCode = "No Product Code"
                Else
                    TraProductCode = FBTDRRetailStock.Item(iTDRPOProductCodeOrdinal)
                End If

                '*****Qty
                Dim iTDRQtyOrdinal As Integer = FBTDRRetailStock.GetOrdinal("QTYONHAND")
                If FBTDRRetailStock.IsDBNull(iTDRQtyOrdinal) Then
                    TraQtyPrimary = "0"
                Else
                    TraQtyPrimary = FBTDRRetailStock.Item(iTDRQtyOrdinal)
                End If

                Try
                    ' Colour and size are always null in the stock queries, so products are not
                    ' split by colour or size before reaching this update.
                    FBCMDSyteRo.CommandText = "update RPT_INVENTORYREPLENISHMENT set PL_QTYONHAND_RET=@QTYONHAND WHERE TD_PRODUCTCODE =@TD_PRODUCTCODE"
                    FBCMDSyteRo.Parameters.Clear()
                    FBCMDSyteRo.Parameters.AddWithValue("@QTYONHAND", TraQtyPrimary)
                    FBCMDSyteRo.Parameters.AddWithValue("@TD_PRODUCTCODE", TraProductCode)
                    FBCMDSyteRo.ExecuteNonQuery()


                    SyteRoMainForm.lblStatus.Text = "Loading inventory retail data." & RetOnRecordCount
                    SyteRoMainForm.PrgMain.Maximum = RetOnRecordCount
                    SyteRoMainForm.PrgMain.Value = RetOnRecordCount
                    Application.DoEvents()
                Catch ex As Exception
                    ' Same early exit as the earlier passes, closing the retail reader, its
                    ' connection and the reporting connection.
                    MessageBox.Show("Errors where detected in this line:" & vbNewLine & TraProductCode & vbNewLine & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    FBTDRRetailStock.Close()
                    FBCNTraderReplenishmentRetail.Close()
                    FBCNTraderReplenishmentRetail.Dispose()
                    FBCNSyteRo.Close()
                    FBCNSyteRo.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Application.DoEvents()
                    Exit Sub
                End Try
            End While

            '*****Close the reader and associated db objects
            FBTDRRetailStock.Close()
            FBCNTraderReplenishmentRetail.Close()
            FBCNTraderReplenishmentRetail.Dispose()
            FBCNSyteRo.Close()
            FBCNSyteRo.Dispose()
            '*****End close the reader and associated db objects
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()

            '*****Load the stock on hand data from Global
            FBCNSyteRo = New FbConnection(My.Settings.CSReports)
            FBCMDSyteRo = New FbCommand

            FBCNSyteRo.Open()
            FBCMDSyteRo.Connection = FBCNSyteRo
            FBCMDSyteRo.CommandText = "SELECT TD_LINENO, TD_PRODUCTCODE, TD_SUBTYPE1, TD_SUBTYPE2, TD_DESCRIPTION, PL_QTYONHAND_GLO, PL_QTYONHAND_RET, PL_QTYONHAND_STO, PL_QTYONHAND_TOT, TD_LINE_QTY, TD_LINE_VALUE_EXCLUSIVE, TD_LINE_VALUE, TD_COST_VALUE, TD_GROSS_PROFIT, GPPERCENT, FROM RPT_INVENTORYREPLENISHMENT"

            '*****Populate the inventory data with the stock on hand Global
            Dim FBTDRGlobalStock As FbDataReader
            Dim GloOnRecordCount As Integer = 0
            '*****End Populate the inventory data with the stock on hand Global

            SyteRoMainForm.lblStatus.Text = "Loading inventory global data."
            Application.DoEvents()

            ' Global pass, the last of the three. It follows the same pattern, writing to
            ' PL_QTYONHAND_GLO from the command with the other fixed store id.
            FBTDRGlobalStock = FBCMDTraderReplenishmentGlobal.ExecuteReader()
            While FBTDRGlobalStock.Read
                '*****Load the inventory stock on hand data into the temp table
                Dim TraProductCode As String
                Dim TraQtyPrimary As String
                GloOnRecordCount += 1

                '*****Product Code
                Dim iTDRPOProductCodeOrdinal As Integer = FBTDRGlobalStock.GetOrdinal("PM_PRODUCTCODE")
                If FBTDRGlobalStock.IsDBNull(iTDRPOProductCodeOrdinal) Then
                    TraProductCode = "No Product Code"
                Else
                    TraProductCode = FBTDRGlobalStock.Item(iTDRPOProductCodeOrdinal)
                End If

                '*****Qty
                Dim iTDRQtyOrdinal As Integer = FBTDRGlobalStock.GetOrdinal("QTYONHAND")
                If FBTDRGlobalStock.IsDBNull(iTDRQtyOrdinal) Then
                    TraQtyPrimary = "0"
                Else
                    TraQtyPrimary = FBTDRGlobalStock.Item(iTDRQtyOrdinal)
                End If

                Try
                    ' When a product appears in several stock results, each pass writes only its
                    ' own column, so the stores, retail and global quantities end up side by side
                    ' in one row.
                    FBCMDSyteRo.CommandText = "update RPT_INVENTORYREPLENISHMENT set PL_QTYONHAND_GLO=@QTYONHAND WHERE TD_PRODUCTCODE =@TD_PRODUCTCODE"
                    FBCMDSyteRo.Parameters.Clear()
                    FBCMDSyteRo.Parameters.AddWithValue("@QTYONHAND", TraQtyPrimary)
                    FBCMDSyteRo.Parameters.AddWithValue("@TD_PRODUCTCODE", TraProductCode)
                    FBCMDSyteRo.ExecuteNonQuery()


                    SyteRoMainForm.lblStatus.Text = "Loading inventory global data." & GloOnRecordCount
                    SyteRoMainForm.PrgMain.Maximum = GloOnRecordCount
                    SyteRoMainForm.PrgMain.Value = GloOnRecordCount
                    Application.DoEvents()
                Catch ex As Exception
                    ' Same early exit as the earlier passes, closing the global reader, its
                    ' connection and the reporting connection.
                    MessageBox.Show("Errors where detected in this line:" & vbNewLine & TraProductCode & vbNewLine & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    FBTDRGlobalStock.Close()
                    FBCNTraderReplenishmentGlobal.Close()
                    FBCNTraderReplenishmentGlobal.Dispose()
                    FBCNSyteRo.Close()
                    FBCNSyteRo.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Application.DoEvents()
                    Exit Sub
                End Try
            End While

            '*****Close the reader and associated db objects
            FBTDRGlobalStock.Close()
            FBCNTraderReplenishmentGlobal.Close()
            FBCNTraderReplenishmentGlobal.Dispose()
            FBCNSyteRo.Close()
            FBCNSyteRo.Dispose()
            '*****End close the reader and associated db objects
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()
            '*****End Load the stock on hand data from Global

        Finally
            '*****make sure the connections are closed and disposed properly
            FBCNSyteRo.Close()
            FBCNSyteRo.Dispose()

            FBCNTrader.Close()
            FBCNTrader.Dispose()

            FBCNTraderStores.Close()
            FBCNTraderStores.Dispose()

            FBCNTraderReplenishmentRetail.Close()
            FBCNTraderReplenishmentRetail.Dispose()

            FBCNTraderReplenishmentGlobal.Close()
            FBCNTraderReplenishmentGlobal.Dispose()

            ' Maximum is reset to 100 because each pass left it at its last row count. Value is
            ' set to 0 after Maximum, so it stays in range.
            SyteRoMainForm.PrgMain.Maximum = 100
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()
            '*****End make sure the connections are closed and disposed properly
        End Try

        ' The typed table adapter reads RPT_INVENTORYREPLENISHMENT from the reporting database
        ' into DSSyteRo, picking up the rows written and updated above. This line is reached only
        ' when every pass finished without an error.
        Me.RPT_INVENTORYREPLENISHMENTTableAdapter.Fill(Me.DSSyteRo.RPT_INVENTORYREPLENISHMENT)

        ' The viewer reads the dataset through the binding source registered as data source
        ' DSSyteRo, so it must be refreshed after Fill to show the new rows.
        Me.SyteRoInventoryReplenishmentReportViewer.RefreshReport()

    End Sub

End Class
