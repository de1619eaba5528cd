Imports FirebirdSql.Data.FirebirdClient
Imports System.Math
Imports Microsoft.Reporting.WinForms


''' <summary>
''' Builds a per-store sales, stock and margin report by filling the RPT_SALESMARGINBYSTORE table in
''' the reports database and then showing it in a ReportViewer. On load it empties the table and
''' inserts one row per store from a stock query against the trader database. It then updates those
''' rows, matched by store name, from four sales queries: the selected period, a four-week window,
''' an eighteen-week window and the same period a year earlier. A last pass reads the table back,
''' sums each column across stores and writes each store's share of those totals plus sell-off and
''' cover figures. Every value travels as formatted text, so each stage parses and re-formats
''' strings; the selection form's shared values must be set before this form loads, and closing the
''' form empties the table again.
''' </summary>
Public Class SyteRoSalesMarginByStoreReportForm

    Private Const V As Integer = 1

    ''' <summary>
    ''' Runs when the form closes and puts shared state back as it was before the report: the
    ''' scratch table is emptied, the data components bound to the viewer are disposed, and the main
    ''' form's progress bar and status label return to idle.
    ''' </summary>
    Private Sub SyteRoSalesMarginByStoreReportForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim ConReports As New FbConnection(My.Settings.CSReports)
        Dim cmdDeleteReport As New FbCommand
        Try
            ConReports.Open()
            cmdDeleteReport.Connection = ConReports
            ' Removes every row from the run that just ended so nothing carries into the next
            ' report; Load also clears the table before building, so both ends of a run leave it
            ' empty.
            cmdDeleteReport.CommandText = "delete from RPT_SALESMARGINBYSTORE"
            cmdDeleteReport.ExecuteNonQuery()
        Catch ex As Exception
            ' A failed delete is only shown to the user; the Finally still releases the connection
            ' and the rest of the method still runs, so the form closes either way.
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            ConReports.Close()
            ConReports.Dispose()
        End Try
        ' Disposed after the delete so the adapter and binding source that fed the viewer are
        ' released together with the form's report data.
        Me.RPT_SALESMARGINBYSTORETableAdapter.Dispose()
        Me.RPT_SALESMARGINBYSTOREBindingSource.Dispose()
        ' Maximum goes back to 100 because each load stage set it to its own row count; DoEvents
        ' lets the status label repaint straight away.
        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Builds the whole report synchronously on the UI thread, calling Application.DoEvents between
    ''' rows so the main form's status label and progress bar repaint. Stages run in a fixed order:
    ''' clear the table, insert stores from stock, then update period sales, 4-week, 18-week and
    ''' 1-year columns, then compute shares and totals. Each later stage finds its row by ST_NAME,
    ''' so the stock stage must run first. Any stage can end the method early, and then the viewer
    ''' isn't filled.
    ''' </summary>
    Private Sub SyteRoSalesMarginByStoreReportForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Reads the user's choices from the selection form's shared members. Store, department and
        ' season values are placed into SQL IN lists as they stand, so each must already be a
        ' comma-separated list the database accepts; an empty one makes every query fail. DateFrom
        ' and DateTo are dates on the selection form but are held here as strings in the current
        ' culture's format and converted back with CDate later.
        Dim PV_STORE As String = SyteRoSelectionForm.TraStoreID
        Dim PV_DFROM As String = SyteRoSelectionForm.DateFrom
        Dim PV_DTO As String = SyteRoSelectionForm.DateTo
        Dim PV_TFROM As String = SyteRoSelectionForm.TimeFrom
        Dim PV_TTO As String = SyteRoSelectionForm.TimeTo
        Dim PV_TraSeasonID As String = SyteRoSelectionForm.TraSeasonID
        Dim PV_TraDepartmentID As String = SyteRoSelectionForm.TraDepartmentID
        ' Four-week window: starts 21 days before DateFrom and ends on DateTo, so a seven-day
        ' selection covers 21 + 7 = 28 days. AddDays(0) leaves the end date as it is; the
        ' yyyy-MM-dd format matters because the queries compare TH_TRANSACTION_DATE against these
        ' strings.
        Dim PV_DFROML4WK As String = Format(SyteRoSelectionForm.DateFrom.AddDays(-21), "yyyy-MM-dd")
        Dim PV_DTOL4WK As String = Format(SyteRoSelectionForm.DateTo.AddDays(0), "yyyy-MM-dd")
        ' Eighteen-week window: 119 days before DateFrom through DateTo, so a seven-day selection
        ' spans 119 + 7 = 126 days, which is 18 weeks; the 18-week stage later divides its total
        ' by 18 to get a weekly figure.
        Dim PV_DFROML18WK As String = Format(SyteRoSelectionForm.DateFrom.AddDays(-119), "yyyy-MM-dd")
        Dim PV_DTOL18WK As String = Format(SyteRoSelectionForm.DateTo.AddDays(0), "yyyy-MM-dd")
        ' Same period a year earlier: both ends move back 365 days, so the window keeps the length
        ' of the selection. Only the quantity sold is taken from this window.
        Dim PV_DFROML1Y As String = Format(SyteRoSelectionForm.DateFrom.AddDays(-365), "yyyy-MM-dd")
        Dim PV_DTOL1Y As String = Format(SyteRoSelectionForm.DateTo.AddDays(-365), "yyyy-MM-dd")

        ' Only the two date strings go to the report as parameters; the names must match
        ' parameters the local report defines for SetParameters to accept them.
        Dim DateFrom As New ReportParameter("DateFrom", PV_DFROM)
        Dim DateTo As New ReportParameter("DateTo", PV_DTO)

        Me.SyteRoSalesMarginByStoreReportViewer.LocalReport.SetParameters(DateFrom)
        Me.SyteRoSalesMarginByStoreReportViewer.LocalReport.SetParameters(DateTo)

        ' Every status change below is followed by DoEvents because the work blocks the UI thread;
        ' without it the label would not repaint until Load returns.
        SyteRoMainForm.lblStatus.Text = "Clearing sales & margin by store data."
        Application.DoEvents()

        Dim ConReports As New FbConnection(My.Settings.CSReports)

        Dim cmdDeleteReport As New FbCommand
        ' The open sits outside the Try, so a connection failure leaves Load through the exception
        ' before any report data is touched; once open, the Finally closes the connection even
        ' when the delete fails.
        ConReports.Open()
        Try
            cmdDeleteReport.Connection = ConReports
            ' Clears rows from an earlier run. The stock stage inserts one row per store and the
            ' update stages match by ST_NAME, so leftover rows would also receive updates and be
            ' counted into the totals.
            cmdDeleteReport.CommandText = "delete from RPT_SALESMARGINBYSTORE"
            cmdDeleteReport.ExecuteNonQuery()
        Finally
            ConReports.Close()
            ConReports.Dispose()
        End Try

        ' One connection per source query: each stage closes and disposes its own connection once
        ' its reader is finished, while every report write goes through CmdReports on ConReports2,
        ' a connection no reader uses.
        Dim ConReports2 As New FbConnection(My.Settings.CSReports)
        Dim ConTraderStock As New FbConnection(My.Settings.CSTrader)
        Dim ConTrader As New FbConnection(My.Settings.CSTrader)
        Dim ConTrader4WK As New FbConnection(My.Settings.CSTrader)
        Dim ConTrader18WK As New FbConnection(My.Settings.CSTrader)
        Dim ConTrader1YR As New FbConnection(My.Settings.CSTrader)
        ' ConTraderPurch reads the finished report table back for the totals pass, so it uses the
        ' reports connection string like ConReports2 rather than the trader one.
        Dim ConTraderPurch As New FbConnection(My.Settings.CSReports)

        Dim CmdReports As New FbCommand
        Dim CmdTraderStock As New FbCommand
        Dim CmdTrader As New FbCommand
        Dim Cmd4Week As New FbCommand
        Dim Cmd18Week As New FbCommand
        Dim Cmd1Year As New FbCommand
        Dim CmdTraderPurch As New FbCommand

        ' Each query runs twice, first to count rows for the progress bar's Maximum and then to
        ' process them, since a reader can only move forward.
        Dim DrTraderStock, DrTrader, Dr4Week, Dr18Week, Dr1Year, DrTraderPurch As FbDataReader
        ' Count, S, Count4WK, Count18WK, Count1Y and CountTot each hold one stage's row count from
        ' its counting pass; n counts down from count + 1 so the status label shows how many rows
        ' remain.
        Dim Count, n, S, Count4WK, Count18WK, Count1Y, CountTot As Integer
        ' St-prefixed variables carry each value as a string between reading, formatting and
        ' binding; every column written to the report table receives text.
        Dim StST_NAME, StPL_QTYONHAND, StPM_RETAILVALUE, StPM_COSTVALUE As String
        Dim StTD_LINE_QTY, StTD_DISCOUNT_AMOUNT, StTD_LINE_VALUE_EXCLUSIVE, StTD_GROSS_PROFIT, StTD_GROSS_PROFIT_PERCENT As String
        Dim StTD_LINE_VALUE_EXCLUSIVE_4WK, StTD_LINE_VALUE_EXCLUSIVE_18WK, StPL_QTYONHAND_CONT, StPM_RETAILVALUE_CONT As String
        Dim StPM_COSTVALUE_CONT, StTD_LINE_QTY_CONT, StO_STOCK, StSELL_OFF, StTD_LINE_VALUE_EXCLUSIVE_CONT As String
        Dim StSELL_OFF_4WK, StWEEK_FWD_CVR, StMONTH_FWD_CVR, StTD_LINE_QTY_1Y As String

        ' Running sums across all stores, built in the first pass over the report table and used
        ' as divisors for each store's share in the second pass. They start at zero, so an empty
        ' table leaves every share at zero instead of dividing.
        Dim dPL_QTYONHAND_CONT_TOT As Decimal = 0
        Dim dPM_RETAILVALUE_CONT_TOT As Decimal = 0
        Dim dPM_COSTVALUE_CONT_TOT As Decimal = 0
        Dim dTD_LINE_QTY_CONT_TOT As Decimal = 0
        Dim dTD_LINE_VALUE_EXCLUSIVE_CONT_TOT As Decimal = 0
        Dim dTD_DISCOUNT_AMOUNT_TOT As Decimal = 0
        Dim dTD_GROSS_PROFIT_CONT_TOT As Decimal = 0
        Dim StTD_GROSS_PROFIT_CONT_TOT As String
        Dim dTD_LINE_VALUE_EXCLUSIVE_4WK_TOT As Decimal = 0
        Dim dSELL_OFF_4WK_TOT As Decimal = 0
        Dim StSELL_OFF_4WK_TOT As String
        Dim dTD_LINE_VALUE_EXCLUSIVE_18WK_TOT As Decimal = 0
        Dim dWEEK_FWD_CVR_TOT As Decimal = 0
        Dim dMONTH_FWD_CVR_TOT As Decimal = 0
        Dim dTD_LINE_QTY_1Y_TOT As Decimal = 0
        ' DaYr and Days measure the days elapsed since the most recent 1 March taken from the
        ' clock, not from the selection: in January and February that 1 March lies in the previous
        ' year. A run ten days after 1 March gives Days = 10, and a run in February counts from 1
        ' March of the year before.
        Dim DaYr As Integer
        Dim Days As Long
        If Month(Date.Now) = 1 Or Month(Date.Now) = 2 Then
            DaYr = Year(Date.Now.Date) - 1
            Dim Day1 As Date = New Date(DaYr, 3, 1)
            Days = DateDiff(DateInterval.Day, Day1, Date.Now())
        Else
            DaYr = Year(Date.Now.Date)
            Dim Day1 As Date = New Date(DaYr, 3, 1)
            Days = DateDiff(DateInterval.Day, Day1, Date.Now())
        End If

        ' All seven connections open before any query runs; if one fails, the exception leaves
        ' Load after the Finally closes and disposes every connection, and the viewer stays
        ' unfilled.
        Try
            ConReports2.Open()
            ConTraderStock.Open()
            ConTrader.Open()
            ConTrader4WK.Open()
            ConTrader18WK.Open()
            ConTrader1YR.Open()
            ConTraderPurch.Open()
            ' Commands are bound to their connections once; between statements only CommandText
            ' and Parameters change, and CmdReports is reused for every insert and update.
            CmdReports.Connection = ConReports2
            CmdTraderStock.Connection = ConTraderStock
            CmdTrader.Connection = ConTrader
            Cmd4Week.Connection = ConTrader4WK
            Cmd18Week.Connection = ConTrader18WK
            Cmd1Year.Connection = ConTrader1YR
            CmdTraderPurch.Connection = ConTraderPurch

            ' Stock per store: each selected store is joined to every product, then to that
            ' store's ledger rows, and grouped by store, so one row comes back per store. The
            ' colour and size joins carry 1 = 0, so their columns are null and the ledger match
            ' falls to empty PL_SUBTYPE1 and PL_SUBTYPE2, and to PL_LOCATION_ID = 0 when no
            ' location -1 row exists. CASE 0 WHEN 0 takes its first branch, which strips tax:
            ' price 115, quantity 2, TX_RATE 15 gives 230 × 100 / 115 = 200.00. ORDER BY 6 is
            ' ST_NAME; the supplier joins sit inside a SQL comment.
            CmdTraderStock.CommandText = "SELECT " &
            "MAX(PM_PRODUCTCODE) AS PM_PRODUCTCODE, " &
            "MAX(" &
            "CASE CHAR_LENGTH(COALESCE(PXC_COLOUR_DESCRIPTION, '')) " &
            "WHEN 0 then PM_DESCRIPTION || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') " &
            "else SUBSTRING(PM_DESCRIPTION FROM 1 FOR 30) || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') " &
            "end) as PM_DESCRIPTION, " &
            "MAX('SPNAME' || ' (' || 'SPCODE' || ')') AS SP_NAME_SP_ACCOUNTCODE, " &
            "MAX('SPNAME') AS SP_NAME, " &
            "MAX('SPCODE') AS SP_ACCOUNTCODE, " &
            "ST_NAME AS ST_NAME, " &
            "MAX(ST_NAME || ST_ID) AS ST_NAME_ST_ID, " &
            "MAX(COALESCE(PM_CURRENTCOSTPRICE, 0.0)) AS PM_CURRENTCOSTPRICE, " &
            "MAX(PM_ITEMTYPE) AS PM_ITEMTYPE, " &
            "MAX(COALESCE(PK_QTY, 1)) AS PK_QTY, " &
            "MAX(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE ELSE PM_STDSELLINGPRICE End, 0.0)) AS PM_SELLINGPRICE, " &
            "SUM(COALESCE(PL_QTYONPURCHASEORDER, 0.0)) AS PL_QTYONPURCHASEORDER, " &
            "SUM(COALESCE(PL_QTYONHAND, 0.0)) AS QTYONHAND, " &
            "SUM(COALESCE(PM_CURRENTCOSTPRICE * (PL_QTYONHAND), 0.0) / COALESCE(PK_QTY, 1.0)) AS PM_COSTVALUE, " &
            "SUM(" &
            "CASE 0 " &
            "WHEN 0 THEN CAST(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND) END, 0.0) * 100 / (100 + TX_RATE) AS NUMERIC(18,2)) " &
            "ELSE COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND) END, 0.0) " &
            "END) AS PM_RETAILVALUE, " &
            "SUM(COALESCE(PL_SALES_QTY_MTD, 0.0)) AS PL_SALES_QTY_MTD, " &
            "SUM(COALESCE(PL_SALES_QTY_YTD, 0.0)) AS PL_SALES_QTY_YTD, " &
            "MAX(LC_NAME) AS LC_NAME, " &
            "MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, " &
            "MAX((C1.CT_NAME || ' (' || PM_CATEGORY_ID1 || ')')) AS C1_CT_NAME_C1_CT_CODE, " &
            "MAX((C2.CT_NAME || ' (' || PM_CATEGORY_ID2 || ')')) AS C2_CT_NAME_C2_CT_CODE, " &
            "MAX((C3.CT_NAME || ' (' || PM_CATEGORY_ID3 || ')')) AS C3_CT_NAME_C3_CT_CODE, " &
            "MAX((C4.CT_NAME || ' (' || PM_CATEGORY_ID4 || ')')) AS C4_CT_NAME_C4_CT_CODE, " &
            "MAX((PM_CATEGORY_ID1)) AS C1_CAT_CODE, " &
            "MAX((PM_CATEGORY_ID2)) AS C2_CAT_CODE, " &
            "MAX((PM_CATEGORY_ID3)) AS C3_CAT_CODE, " &
            "MAX((PM_CATEGORY_ID4)) AS C4_CAT_CODE, " &
            "MAX(COALESCE(PXC_COLOURCODE, '')) AS PXC_COLOURCODE, " &
            "MAX(PXC_COLOUR_DESCRIPTION || ' - ' || PXC_COLOURCODE) AS COLOURNAME, " &
            "MAX(COALESCE(PXS_SIZECODE, '')) AS PXS_SIZECODE, " &
            "MAX(PXS_SIZE_DESCRIPTION || ' - ' || PXS_SIZECODE) AS SIZENAME, " &
            "MAX(U1.UF_ID) AS U1_UF_ID, " &
            "MAX(U1.UF_NAME) AS U1_UF_NAME, " &
            "MAX(PB_NAME) AS PB_NAME, " &
            "MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID " &
            "FROM PRODUCTS " &
            "Join TAX_CODES ON (TX_ID=PM_TAXCODE_ID) " &
            "LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) " &
            "/* " &
            "LEFT OUTER JOIN PRODUCT_SUPPLIERS ON (PS_PRODUCTCODE=PM_PRODUCTCODE AND PS_PRIMARY=1) " &
            "LEFT OUTER JOIN SUPPLIERS ON (SP_ACCOUNTCODE=PS_SUPPLIERCODE) */ " &
            "LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=PM_CATEGORY_ID1 AND C1.CT_TYPE='0') " &
            "LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=PM_CATEGORY_ID2 AND C2.CT_TYPE='1') " &
            "LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=PM_CATEGORY_ID3 AND C3.CT_TYPE='2') " &
            "LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=PM_CATEGORY_ID4 AND C4.CT_TYPE='3') " &
            "LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=PM_PRODUCTCODE AND PK_COSTINGPACK <> 0) " &
            "LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " &
            "LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " &
            "JOIN STORES ON (ST_ID in (" & PV_STORE & ")) " &
            "LEFT OUTER JOIN PRODUCT_LOCATION ON (PLC_PRODUCTCODE=PM_PRODUCTCODE and PLC_LOCATION_ID in (-1)) " &
            "LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID=ST_ID AND PL_PRODUCTCODE=PM_PRODUCTCODE AND " &
            "(PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND " &
            "(PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2='')) AND " &
            "(PL_LOCATION_ID=PLC_LOCATION_ID or (PLC_LOCATION_ID is null AND PL_LOCATION_ID=0))) " &
            "LEFT OUTER JOIN LOCATIONS ON (LC_ID=PLC_LOCATION_ID) " &
            "LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) " &
            "LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) " &
            "WHERE 1 = 1 " &
            "And (ps_allowedit <> 1) " &
            "AND PM_CATEGORY_ID1 IN (" & PV_TraDepartmentID & ") " &
            "AND PM_CATEGORY_ID4 IN (" & PV_TraSeasonID & ") " &
            "GROUP BY ST_NAME, ST_ID " &
            "ORDER BY 6"
            ' Sales for the selected period, one row per store: detail lines of transaction types
            ' 0, 1, 2, 3, 34 and 35 are summed after multiplying by -TD_SIGN. Every "* 00.00" term
            ' is zero, so TD_LINE_VALUE_EXCLUSIVE is the plain signed sum and TD_GROSS_PROFIT is
            ' exclusive value minus cost: a line worth 500 costing 300 with TD_SIGN -1 adds 200.
            ' The date test keeps rows after the start date, or on it at or after TimeFrom, and
            ' likewise up to DateTo and TimeTo. ORDER BY 8 is ST_NAME.
            CmdTrader.CommandText = "SELECT " &
            "MAX(TT_NAME) AS TT_NAME, " &
            "MAX(TH_TYPE) AS TH_TYPE, " &
            "MAX(TH_TRANSACTION_DATE) AS TH_TRANSACTION_DATE, " &
            "MAX(CAST(SUBSTRING(TH_TRANSACTION_DATE FROM 1 FOR 7) || '-01' AS DATE)) AS TH_TRANSACTION_MONTH, " &
            "MAX(RG_NAME) AS RG_NAME, " &
            "MAX(ST_NAME || ST_ID) AS ST_NAME_ST_ID, " &
            "(ST_ID) AS ST_ID, " &
            "(ST_NAME) AS ST_NAME, " &
            "MAX(DC_NAME || DC_ID) AS DC_NAME_DC_ID, " &
            "MAX(DC_ID) AS DC_ID, " &
            "MAX(DC_NAME) AS DC_NAME, " &
            "MAX(WK_NAME || (WK_STORE_ID * 10000 + WK_ID)) AS WK_NAME_WK_STORE_ID_WK_ID, " &
            "MAX(WK_NAME) AS WK_NAME, " &
            "MAX(US_NAME || (US_STORE_ID * 10000 + US_ID)) AS US_NAME_US_STORE_ID_US_ID, " &
            "MAX(US_NAME) AS US_NAME, " &
            "MAX(SR_NAME || (SR_STORE_ID * 10000 + SR_ID)) AS SR_NAME_SR_STORE_ID_SR_ID, " &
            "MAX(SR_NAME) AS SR_NAME, " &
            "MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, " &
            "MAX(LC_NAME) AS LC_NAME, " &
            "MAX(TH_ACCOUNTCODE) AS TH_ACCOUNTCODE, " &
            "MAX(TH_CUSTOMER_NAME) AS TH_CUSTOMER_NAME, " &
            "MAX(TH_CUSTOMER_NAME || ' (' || TH_ACCOUNTCODE || ')') AS TH_CUSTOMER_NAME_TH_ACCOUNTCODE, " &
            "MAX(C1.CT_NAME || ' (' || TD_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, " &
            "MAX(C2.CT_NAME || ' (' || TD_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, " &
            "MAX(C3.CT_NAME || ' (' || TD_CATEGORY_ID3 || ')') AS C3_CT_NAME_C3_CT_CODE, " &
            "MAX(C4.CT_NAME || ' (' || TD_CATEGORY_ID4 || ')') AS C4_CT_NAME_C4_CT_CODE, " &
            "MAX(TD_CATEGORY_ID1) AS C1_CAT_CODE, " &
            "MAX(TD_CATEGORY_ID2) AS C2_CAT_CODE, " &
            "MAX(TD_CATEGORY_ID3) AS C3_CAT_CODE, " &
            "MAX(TD_CATEGORY_ID4) AS C4_CAT_CODE, " &
            "MAX(TD_PRODUCTCODE) AS TD_PRODUCTCODE, " &
            "MAX(CASE CHAR_LENGTH(TD_SUB_TYPE1) WHEN 0 THEN TD_DESCRIPTION || ' ' || TD_SUB_TYPE1 || ' ' || TD_SUB_TYPE2 " &
            "ELSE SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' || TD_SUB_TYPE1 || ' ' || TD_SUB_TYPE2 END) AS TD_DESCRIPTION, " &
            "SUM(-TD_SIGN * TD_QTY) AS TD_LINE_QTY, " &
            "SUM(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) - (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00)) AS TD_LINE_VALUE, " &
            "SUM(-TD_SIGN * (CASE TH_TRANSACTION_TAX_TYPE WHEN 0 THEN TD_DISCOUNT_AMOUNT + (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00 ELSE TD_DISCOUNT_AMOUNT + TD_LINE_VALUE_EXCLUSIVE * 00.00 End )) AS TD_DISCOUNT_AMOUNT, " &
            "SUM(-TD_SIGN * (TD_LINE_TAX - TD_LINE_TAX * 00.00)) AS TD_LINE_TAX, " &
            "SUM(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00)) AS TD_LINE_VALUE_EXCLUSIVE, " &
            "SUM(-TD_SIGN * TD_COST_VALUE) AS TD_COST_VALUE, " &
            "SUM(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) - TD_COST_VALUE)) AS TD_GROSS_PROFIT, " &
            "MIN(PL_QTYONHAND) AS PL_QTYONHAND " &
            "FROM SALES_TRANSACTION_HEADER " &
            "JOIN TRANSACTION_TYPES ON (TT_ID=TH_TYPE) " &
            "LEFT OUTER JOIN STORES ON (ST_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN REGIONS ON (RG_ID=ST_REGION_ID) " &
            "LEFT OUTER JOIN WORKSTATION_SETUP ON (WK_ID=TH_WORKSTATION_ID AND WK_STORE_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN USERS ON (US_ID=TH_USER_ID AND US_STORE_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN DECORATORS ON (DC_ID=TH_DECORATOR_ID) " &
            "Join SALES_TRANSACTION_DETAIL ON (TD_TYPE=TH_TYPE AND TD_STORE_ID=TH_STORE_ID AND TD_DOCUMENT_ID=TH_ID) " &
            "LEFT OUTER JOIN LOCATIONS ON (LC_ID=TD_LOCATION_ID) " &
            "LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID=TH_STORE_ID AND PL_PRODUCTCODE=TD_PRODUCTCODE AND " &
            "PL_SUBTYPE1=TD_SUB_TYPE1 AND PL_SUBTYPE2 = TD_SUB_TYPE2 AND PL_LOCATION_ID=TD_LOCATION_ID) " &
            "LEFT OUTER JOIN SALES_REPS ON (SR_ID=TD_SALESREP_ID AND SR_STORE_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=TD_CATEGORY_ID1 AND C1.CT_TYPE='0') " &
            "LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=TD_CATEGORY_ID2 AND C2.CT_TYPE='1') " &
            "LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=TD_CATEGORY_ID3 AND C3.CT_TYPE='2') " &
            "LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=TD_CATEGORY_ID4 AND C4.CT_TYPE='3') " &
            "WHERE TH_STORE_ID IN (" & PV_STORE & ") AND TH_TYPE IN (0,1,2,3,34,35) AND " &
            "(TH_TRANSACTION_DATE > '" & Format(CDate(PV_DFROM), "yyyy-MM-dd") & "' OR (TH_TRANSACTION_DATE = '" & Format(CDate(PV_DFROM), "yyyy-MM-dd") & "' AND TH_TRANSACTION_TIME >= '" & PV_TFROM & "')) AND " &
            "(TH_TRANSACTION_DATE < '" & Format(CDate(PV_DTO), "yyyy-MM-dd") & "' OR (TH_TRANSACTION_DATE = '" & Format(CDate(PV_DTO), "yyyy-MM-dd") & "' AND TH_TRANSACTION_TIME <= '" & PV_TTO & "')) " &
            "AND TD_CATEGORY_ID1 IN (" & PV_TraDepartmentID & ") " &
            "AND TD_CATEGORY_ID4 IN (" & PV_TraSeasonID & ") " &
            "GROUP BY ST_NAME, ST_ID " &
            "ORDER BY 8"

            ' The period sales query with only the date window swapped for the four-week strings;
            ' TimeFrom and TimeTo still bound the first and last days. Only its
            ' TD_LINE_VALUE_EXCLUSIVE is read.
            Cmd4Week.CommandText = "SELECT " &
            "MAX(TT_NAME) AS TT_NAME, " &
            "MAX(TH_TYPE) AS TH_TYPE, " &
            "MAX(TH_TRANSACTION_DATE) AS TH_TRANSACTION_DATE, " &
            "MAX(CAST(SUBSTRING(TH_TRANSACTION_DATE FROM 1 FOR 7) || '-01' AS DATE)) AS TH_TRANSACTION_MONTH, " &
            "MAX(RG_NAME) AS RG_NAME, " &
            "MAX(ST_NAME || ST_ID) AS ST_NAME_ST_ID, " &
            "(ST_ID) AS ST_ID, " &
            "(ST_NAME) AS ST_NAME, " &
            "MAX(DC_NAME || DC_ID) AS DC_NAME_DC_ID, " &
            "MAX(DC_ID) AS DC_ID, " &
            "MAX(DC_NAME) AS DC_NAME, " &
            "MAX(WK_NAME || (WK_STORE_ID * 10000 + WK_ID)) AS WK_NAME_WK_STORE_ID_WK_ID, " &
            "MAX(WK_NAME) AS WK_NAME, " &
            "MAX(US_NAME || (US_STORE_ID * 10000 + US_ID)) AS US_NAME_US_STORE_ID_US_ID, " &
            "MAX(US_NAME) AS US_NAME, " &
            "MAX(SR_NAME || (SR_STORE_ID * 10000 + SR_ID)) AS SR_NAME_SR_STORE_ID_SR_ID, " &
            "MAX(SR_NAME) AS SR_NAME, " &
            "MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, " &
            "MAX(LC_NAME) AS LC_NAME, " &
            "MAX(TH_ACCOUNTCODE) AS TH_ACCOUNTCODE, " &
            "MAX(TH_CUSTOMER_NAME) AS TH_CUSTOMER_NAME, " &
            "MAX(TH_CUSTOMER_NAME || ' (' || TH_ACCOUNTCODE || ')') AS TH_CUSTOMER_NAME_TH_ACCOUNTCODE, " &
            "MAX(C1.CT_NAME || ' (' || TD_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, " &
            "MAX(C2.CT_NAME || ' (' || TD_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, " &
            "MAX(C3.CT_NAME || ' (' || TD_CATEGORY_ID3 || ')') AS C3_CT_NAME_C3_CT_CODE, " &
            "MAX(C4.CT_NAME || ' (' || TD_CATEGORY_ID4 || ')') AS C4_CT_NAME_C4_CT_CODE, " &
            "MAX(TD_CATEGORY_ID1) AS C1_CAT_CODE, " &
            "MAX(TD_CATEGORY_ID2) AS C2_CAT_CODE, " &
            "MAX(TD_CATEGORY_ID3) AS C3_CAT_CODE, " &
            "MAX(TD_CATEGORY_ID4) AS C4_CAT_CODE, " &
            "MAX(TD_PRODUCTCODE) AS TD_PRODUCTCODE, " &
            "MAX(CASE CHAR_LENGTH(TD_SUB_TYPE1) WHEN 0 THEN TD_DESCRIPTION || ' ' || TD_SUB_TYPE1 || ' ' || TD_SUB_TYPE2 " &
            "ELSE SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' || TD_SUB_TYPE1 || ' ' || TD_SUB_TYPE2 END) AS TD_DESCRIPTION, " &
            "SUM(-TD_SIGN * TD_QTY) AS TD_LINE_QTY, " &
            "SUM(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) - (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00)) AS TD_LINE_VALUE, " &
            "SUM(-TD_SIGN * (CASE TH_TRANSACTION_TAX_TYPE WHEN 0 THEN TD_DISCOUNT_AMOUNT + (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00 ELSE TD_DISCOUNT_AMOUNT + TD_LINE_VALUE_EXCLUSIVE * 00.00 End )) AS TD_DISCOUNT_AMOUNT, " &
            "SUM(-TD_SIGN * (TD_LINE_TAX - TD_LINE_TAX * 00.00)) AS TD_LINE_TAX, " &
            "SUM(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00)) AS TD_LINE_VALUE_EXCLUSIVE, " &
            "SUM(-TD_SIGN * TD_COST_VALUE) AS TD_COST_VALUE, " &
            "SUM(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) - TD_COST_VALUE)) AS TD_GROSS_PROFIT, " &
            "MIN(PL_QTYONHAND) AS PL_QTYONHAND " &
            "FROM SALES_TRANSACTION_HEADER " &
            "JOIN TRANSACTION_TYPES ON (TT_ID=TH_TYPE) " &
            "LEFT OUTER JOIN STORES ON (ST_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN REGIONS ON (RG_ID=ST_REGION_ID) " &
            "LEFT OUTER JOIN WORKSTATION_SETUP ON (WK_ID=TH_WORKSTATION_ID AND WK_STORE_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN USERS ON (US_ID=TH_USER_ID AND US_STORE_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN DECORATORS ON (DC_ID=TH_DECORATOR_ID) " &
            "Join SALES_TRANSACTION_DETAIL ON (TD_TYPE=TH_TYPE AND TD_STORE_ID=TH_STORE_ID AND TD_DOCUMENT_ID=TH_ID) " &
            "LEFT OUTER JOIN LOCATIONS ON (LC_ID=TD_LOCATION_ID) " &
            "LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID=TH_STORE_ID AND PL_PRODUCTCODE=TD_PRODUCTCODE AND " &
            "PL_SUBTYPE1=TD_SUB_TYPE1 AND PL_SUBTYPE2 = TD_SUB_TYPE2 AND PL_LOCATION_ID=TD_LOCATION_ID) " &
            "LEFT OUTER JOIN SALES_REPS ON (SR_ID=TD_SALESREP_ID AND SR_STORE_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=TD_CATEGORY_ID1 AND C1.CT_TYPE='0') " &
            "LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=TD_CATEGORY_ID2 AND C2.CT_TYPE='1') " &
            "LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=TD_CATEGORY_ID3 AND C3.CT_TYPE='2') " &
            "LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=TD_CATEGORY_ID4 AND C4.CT_TYPE='3') " &
            "WHERE TH_STORE_ID IN (" & PV_STORE & ") AND TH_TYPE IN (0,1,2,3,34,35) AND " &
            "(TH_TRANSACTION_DATE > '" & PV_DFROML4WK & "' OR (TH_TRANSACTION_DATE = '" & PV_DFROML4WK & "' AND TH_TRANSACTION_TIME >= '" & PV_TFROM & "')) AND " &
            "(TH_TRANSACTION_DATE < '" & PV_DTOL4WK & "' OR (TH_TRANSACTION_DATE = '" & PV_DTOL4WK & "' AND TH_TRANSACTION_TIME <= '" & PV_TTO & "')) " &
            "AND TD_CATEGORY_ID1 IN (" & PV_TraDepartmentID & ") " &
            "AND TD_CATEGORY_ID4 IN (" & PV_TraSeasonID & ") " &
            "GROUP BY ST_NAME, ST_ID " &
            "ORDER BY 8"

            ' The period sales query over the eighteen-week window; its exclusive value is later
            ' divided by 18 to give average weekly sales for the cover figures.
            Cmd18Week.CommandText = "SELECT " &
            "MAX(TT_NAME) AS TT_NAME, " &
            "MAX(TH_TYPE) AS TH_TYPE, " &
            "MAX(TH_TRANSACTION_DATE) AS TH_TRANSACTION_DATE, " &
            "MAX(CAST(SUBSTRING(TH_TRANSACTION_DATE FROM 1 FOR 7) || '-01' AS DATE)) AS TH_TRANSACTION_MONTH, " &
            "MAX(RG_NAME) AS RG_NAME, " &
            "MAX(ST_NAME || ST_ID) AS ST_NAME_ST_ID, " &
            "(ST_ID) AS ST_ID, " &
            "(ST_NAME) AS ST_NAME, " &
            "MAX(DC_NAME || DC_ID) AS DC_NAME_DC_ID, " &
            "MAX(DC_ID) AS DC_ID, " &
            "MAX(DC_NAME) AS DC_NAME, " &
            "MAX(WK_NAME || (WK_STORE_ID * 10000 + WK_ID)) AS WK_NAME_WK_STORE_ID_WK_ID, " &
            "MAX(WK_NAME) AS WK_NAME, " &
            "MAX(US_NAME || (US_STORE_ID * 10000 + US_ID)) AS US_NAME_US_STORE_ID_US_ID, " &
            "MAX(US_NAME) AS US_NAME, " &
            "MAX(SR_NAME || (SR_STORE_ID * 10000 + SR_ID)) AS SR_NAME_SR_STORE_ID_SR_ID, " &
            "MAX(SR_NAME) AS SR_NAME, " &
            "MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, " &
            "MAX(LC_NAME) AS LC_NAME, " &
            "MAX(TH_ACCOUNTCODE) AS TH_ACCOUNTCODE, " &
            "MAX(TH_CUSTOMER_NAME) AS TH_CUSTOMER_NAME, " &
            "MAX(TH_CUSTOMER_NAME || ' (' || TH_ACCOUNTCODE || ')') AS TH_CUSTOMER_NAME_TH_ACCOUNTCODE, " &
            "MAX(C1.CT_NAME || ' (' || TD_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, " &
            "MAX(C2.CT_NAME || ' (' || TD_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, " &
            "MAX(C3.CT_NAME || ' (' || TD_CATEGORY_ID3 || ')') AS C3_CT_NAME_C3_CT_CODE, " &
            "MAX(C4.CT_NAME || ' (' || TD_CATEGORY_ID4 || ')') AS C4_CT_NAME_C4_CT_CODE, " &
            "MAX(TD_CATEGORY_ID1) AS C1_CAT_CODE, " &
            "MAX(TD_CATEGORY_ID2) AS C2_CAT_CODE, " &
            "MAX(TD_CATEGORY_ID3) AS C3_CAT_CODE, " &
            "MAX(TD_CATEGORY_ID4) AS C4_CAT_CODE, " &
            "MAX(TD_PRODUCTCODE) AS TD_PRODUCTCODE, " &
            "MAX(CASE CHAR_LENGTH(TD_SUB_TYPE1) WHEN 0 THEN TD_DESCRIPTION || ' ' || TD_SUB_TYPE1 || ' ' || TD_SUB_TYPE2 " &
            "ELSE SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' || TD_SUB_TYPE1 || ' ' || TD_SUB_TYPE2 END) AS TD_DESCRIPTION, " &
            "SUM(-TD_SIGN * TD_QTY) AS TD_LINE_QTY, " &
            "SUM(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) - (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00)) AS TD_LINE_VALUE, " &
            "SUM(-TD_SIGN * (CASE TH_TRANSACTION_TAX_TYPE WHEN 0 THEN TD_DISCOUNT_AMOUNT + (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00 ELSE TD_DISCOUNT_AMOUNT + TD_LINE_VALUE_EXCLUSIVE * 00.00 End )) AS TD_DISCOUNT_AMOUNT, " &
            "SUM(-TD_SIGN * (TD_LINE_TAX - TD_LINE_TAX * 00.00)) AS TD_LINE_TAX, " &
            "SUM(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00)) AS TD_LINE_VALUE_EXCLUSIVE, " &
            "SUM(-TD_SIGN * TD_COST_VALUE) AS TD_COST_VALUE, " &
            "SUM(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) - TD_COST_VALUE)) AS TD_GROSS_PROFIT, " &
            "MIN(PL_QTYONHAND) AS PL_QTYONHAND " &
            "FROM SALES_TRANSACTION_HEADER " &
            "JOIN TRANSACTION_TYPES ON (TT_ID=TH_TYPE) " &
            "LEFT OUTER JOIN STORES ON (ST_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN REGIONS ON (RG_ID=ST_REGION_ID) " &
            "LEFT OUTER JOIN WORKSTATION_SETUP ON (WK_ID=TH_WORKSTATION_ID AND WK_STORE_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN USERS ON (US_ID=TH_USER_ID AND US_STORE_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN DECORATORS ON (DC_ID=TH_DECORATOR_ID) " &
            "Join SALES_TRANSACTION_DETAIL ON (TD_TYPE=TH_TYPE AND TD_STORE_ID=TH_STORE_ID AND TD_DOCUMENT_ID=TH_ID) " &
            "LEFT OUTER JOIN LOCATIONS ON (LC_ID=TD_LOCATION_ID) " &
            "LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID=TH_STORE_ID AND PL_PRODUCTCODE=TD_PRODUCTCODE AND " &
            "PL_SUBTYPE1=TD_SUB_TYPE1 AND PL_SUBTYPE2 = TD_SUB_TYPE2 AND PL_LOCATION_ID=TD_LOCATION_ID) " &
            "LEFT OUTER JOIN SALES_REPS ON (SR_ID=TD_SALESREP_ID AND SR_STORE_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=TD_CATEGORY_ID1 AND C1.CT_TYPE='0') " &
            "LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=TD_CATEGORY_ID2 AND C2.CT_TYPE='1') " &
            "LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=TD_CATEGORY_ID3 AND C3.CT_TYPE='2') " &
            "LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=TD_CATEGORY_ID4 AND C4.CT_TYPE='3') " &
            "WHERE TH_STORE_ID IN (" & PV_STORE & ") AND TH_TYPE IN (0,1,2,3,34,35) AND " &
            "(TH_TRANSACTION_DATE > '" & PV_DFROML18WK & "' OR (TH_TRANSACTION_DATE = '" & PV_DFROML18WK & "' AND TH_TRANSACTION_TIME >= '" & PV_TFROM & "')) AND " &
            "(TH_TRANSACTION_DATE < '" & PV_DTOL18WK & "' OR (TH_TRANSACTION_DATE = '" & PV_DTOL18WK & "' AND TH_TRANSACTION_TIME <= '" & PV_TTO & "')) " &
            "AND TD_CATEGORY_ID1 IN (" & PV_TraDepartmentID & ") " &
            "AND TD_CATEGORY_ID4 IN (" & PV_TraSeasonID & ") " &
            "GROUP BY ST_NAME, ST_ID " &
            "ORDER BY 8"

            ' The period sales query over the window shifted back 365 days; only TD_LINE_QTY is
            ' read, for last year's quantity sold.
            Cmd1Year.CommandText = "SELECT " &
            "MAX(TT_NAME) AS TT_NAME, " &
            "MAX(TH_TYPE) AS TH_TYPE, " &
            "MAX(TH_TRANSACTION_DATE) AS TH_TRANSACTION_DATE, " &
            "MAX(CAST(SUBSTRING(TH_TRANSACTION_DATE FROM 1 FOR 7) || '-01' AS DATE)) AS TH_TRANSACTION_MONTH, " &
            "MAX(RG_NAME) AS RG_NAME, " &
            "MAX(ST_NAME || ST_ID) AS ST_NAME_ST_ID, " &
            "(ST_ID) AS ST_ID, " &
            "(ST_NAME) AS ST_NAME, " &
            "MAX(DC_NAME || DC_ID) AS DC_NAME_DC_ID, " &
            "MAX(DC_ID) AS DC_ID, " &
            "MAX(DC_NAME) AS DC_NAME, " &
            "MAX(WK_NAME || (WK_STORE_ID * 10000 + WK_ID)) AS WK_NAME_WK_STORE_ID_WK_ID, " &
            "MAX(WK_NAME) AS WK_NAME, " &
            "MAX(US_NAME || (US_STORE_ID * 10000 + US_ID)) AS US_NAME_US_STORE_ID_US_ID, " &
            "MAX(US_NAME) AS US_NAME, " &
            "MAX(SR_NAME || (SR_STORE_ID * 10000 + SR_ID)) AS SR_NAME_SR_STORE_ID_SR_ID, " &
            "MAX(SR_NAME) AS SR_NAME, " &
            "MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, " &
            "MAX(LC_NAME) AS LC_NAME, " &
            "MAX(TH_ACCOUNTCODE) AS TH_ACCOUNTCODE, " &
            "MAX(TH_CUSTOMER_NAME) AS TH_CUSTOMER_NAME, " &
            "MAX(TH_CUSTOMER_NAME || ' (' || TH_ACCOUNTCODE || ')') AS TH_CUSTOMER_NAME_TH_ACCOUNTCODE, " &
            "MAX(C1.CT_NAME || ' (' || TD_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, " &
            "MAX(C2.CT_NAME || ' (' || TD_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, " &
            "MAX(C3.CT_NAME || ' (' || TD_CATEGORY_ID3 || ')') AS C3_CT_NAME_C3_CT_CODE, " &
            "MAX(C4.CT_NAME || ' (' || TD_CATEGORY_ID4 || ')') AS C4_CT_NAME_C4_CT_CODE, " &
            "MAX(TD_CATEGORY_ID1) AS C1_CAT_CODE, " &
            "MAX(TD_CATEGORY_ID2) AS C2_CAT_CODE, " &
            "MAX(TD_CATEGORY_ID3) AS C3_CAT_CODE, " &
            "MAX(TD_CATEGORY_ID4) AS C4_CAT_CODE, " &
            "MAX(TD_PRODUCTCODE) AS TD_PRODUCTCODE, " &
            "MAX(CASE CHAR_LENGTH(TD_SUB_TYPE1) WHEN 0 THEN TD_DESCRIPTION || ' ' || TD_SUB_TYPE1 || ' ' || TD_SUB_TYPE2 " &
            "ELSE SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' || TD_SUB_TYPE1 || ' ' || TD_SUB_TYPE2 END) AS TD_DESCRIPTION, " &
            "SUM(-TD_SIGN * TD_QTY) AS TD_LINE_QTY, " &
            "SUM(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) - (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00)) AS TD_LINE_VALUE, " &
            "SUM(-TD_SIGN * (CASE TH_TRANSACTION_TAX_TYPE WHEN 0 THEN TD_DISCOUNT_AMOUNT + (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00 ELSE TD_DISCOUNT_AMOUNT + TD_LINE_VALUE_EXCLUSIVE * 00.00 End )) AS TD_DISCOUNT_AMOUNT, " &
            "SUM(-TD_SIGN * (TD_LINE_TAX - TD_LINE_TAX * 00.00)) AS TD_LINE_TAX, " &
            "SUM(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00)) AS TD_LINE_VALUE_EXCLUSIVE, " &
            "SUM(-TD_SIGN * TD_COST_VALUE) AS TD_COST_VALUE, " &
            "SUM(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) - TD_COST_VALUE)) AS TD_GROSS_PROFIT, " &
            "MIN(PL_QTYONHAND) AS PL_QTYONHAND " &
            "FROM SALES_TRANSACTION_HEADER " &
            "JOIN TRANSACTION_TYPES ON (TT_ID=TH_TYPE) " &
            "LEFT OUTER JOIN STORES ON (ST_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN REGIONS ON (RG_ID=ST_REGION_ID) " &
            "LEFT OUTER JOIN WORKSTATION_SETUP ON (WK_ID=TH_WORKSTATION_ID AND WK_STORE_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN USERS ON (US_ID=TH_USER_ID AND US_STORE_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN DECORATORS ON (DC_ID=TH_DECORATOR_ID) " &
            "Join SALES_TRANSACTION_DETAIL ON (TD_TYPE=TH_TYPE AND TD_STORE_ID=TH_STORE_ID AND TD_DOCUMENT_ID=TH_ID) " &
            "LEFT OUTER JOIN LOCATIONS ON (LC_ID=TD_LOCATION_ID) " &
            "LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID=TH_STORE_ID AND PL_PRODUCTCODE=TD_PRODUCTCODE AND " &
            "PL_SUBTYPE1=TD_SUB_TYPE1 AND PL_SUBTYPE2 = TD_SUB_TYPE2 AND PL_LOCATION_ID=TD_LOCATION_ID) " &
            "LEFT OUTER JOIN SALES_REPS ON (SR_ID=TD_SALESREP_ID AND SR_STORE_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=TD_CATEGORY_ID1 AND C1.CT_TYPE='0') " &
            "LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=TD_CATEGORY_ID2 AND C2.CT_TYPE='1') " &
            "LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=TD_CATEGORY_ID3 AND C3.CT_TYPE='2') " &
            "LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=TD_CATEGORY_ID4 AND C4.CT_TYPE='3') " &
            "WHERE TH_STORE_ID IN (" & PV_STORE & ") AND TH_TYPE IN (0,1,2,3,34,35) AND " &
            "(TH_TRANSACTION_DATE > '" & PV_DFROML1Y & "' OR (TH_TRANSACTION_DATE = '" & PV_DFROML1Y & "' AND TH_TRANSACTION_TIME >= '" & PV_TFROM & "')) AND " &
            "(TH_TRANSACTION_DATE < '" & PV_DTOL1Y & "' OR (TH_TRANSACTION_DATE = '" & PV_DTOL1Y & "' AND TH_TRANSACTION_TIME <= '" & PV_TTO & "')) " &
            "AND TD_CATEGORY_ID1 IN (" & PV_TraDepartmentID & ") " &
            "AND TD_CATEGORY_ID4 IN (" & PV_TraSeasonID & ") " &
            "GROUP BY ST_NAME, ST_ID " &
            "ORDER BY 8"

            ' Reads back every column the earlier stages wrote. The totals pass addresses fields
            ' by position, so this list fixes the indexes: 1 PL_QTYONHAND, 4 PM_RETAILVALUE, 7
            ' PM_COSTVALUE, 10 TD_LINE_QTY, 15 TD_DISCOUNT_AMOUNT, 17 TD_LINE_VALUE_EXCLUSIVE, 23
            ' TD_GROSS_PROFIT, 27 TD_LINE_VALUE_EXCLUSIVE_4WK, 31 TD_LINE_VALUE_EXCLUSIVE_18WK and
            ' 37 TD_LINE_QTY_1Y. Inserting or moving a column shifts them. Names ending in _TO
            ' must stay spelled as the table has them.
            CmdTraderPurch.CommandText = "SELECT " &
            "ST_NAME, " &
            "PL_QTYONHAND, " &
            "PL_QTYONHAND_CONT, " &
            "PL_QTYONHAND_CONT_TOT, " &
            "PM_RETAILVALUE, " &
            "PM_RETAILVALUE_CONT, " &
            "PM_RETAILVALUE_CONT_TOT, " &
            "PM_COSTVALUE, " &
            "PM_COSTVALUE_CONT, " &
            "PM_COSTVALUE_CONT_TOT, " &
            "TD_LINE_QTY, " &
            "TD_LINE_QTY_CONT, " &
            "TD_LINE_QTY_CONT_TOT, " &
            "O_STOCK, " &
            "SELL_OFF, " &
            "TD_DISCOUNT_AMOUNT, " &
            "TD_DISCOUNT_AMOUNT_TOT, " &
            "TD_LINE_VALUE_EXCLUSIVE, " &
            "TD_LINE_VALUE_EXCLUSIVE_CONT, " &
            "TD_LINE_VALUE_EXCLUSIVE_CONT_TO, " &
            "WK_OPS_BUDGET, " &
            "WK_OPS_BUDGET_CONT, " &
            "WK_OPS_BUDGET_CONT_TOT, " &
            "TD_GROSS_PROFIT, " &
            "TD_GROSS_PROFIT_CONT, " &
            "TD_GROSS_PROFIT_CONT_TOT, " &
            "TD_GROSS_PROFIT_PERCENT, " &
            "TD_LINE_VALUE_EXCLUSIVE_4WK, " &
            "TD_LINE_VALUE_EXCLUSIVE_4WK_TOT, " &
            "SELL_OFF_4WK, " &
            "SELL_OFF_4WK_TOT, " &
            "TD_LINE_VALUE_EXCLUSIVE_18WK, " &
            "TD_LINE_VALUE_EXCLUSIVE_18WK_TO, " &
            "WEEK_FWD_CVR, " &
            "WEEK_FWD_CVR_TOT, " &
            "MONTH_FWD_CVR, " &
            "MONTH_FWD_CVR_TOT, " &
            "TD_LINE_QTY_1Y, " &
            "TD_LINE_QTY_1Y_TOT " &
            "FROM RPT_SALESMARGINBYSTORE"

            SyteRoMainForm.lblStatus.Text = "Counting shop names and data rows."
            Application.DoEvents()
            ' Counting pass only: the rows are read and discarded so the progress bar can be sized
            ' before any insert.
            DrTraderStock = CmdTraderStock.ExecuteReader()
            ' An empty result, which also happens when every product fails the status, department
            ' or season filters, ends Load after the message: Exit Sub skips every later stage and
            ' the viewer fill, though the outer Finally still closes the connections.
            If DrTraderStock.HasRows Then
                Do While DrTraderStock.Read
                    Count = Count + 1

                Loop
            Else
                MessageBox.Show("No data to display", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                DrTraderStock.Close()
                Me.Close()
                Exit Sub
            End If
            DrTraderStock.Close()
            SyteRoMainForm.PrgMain.Maximum = Count
            ' n starts one above the count so the first decrement shows the full count: with 5
            ' stores the label reads 5, 4, 3, 2, 1.
            n = Count + 1
            ' Running the command again gives a fresh reader positioned before the first row,
            ' since the counting reader was used up and closed.
            DrTraderStock = CmdTraderStock.ExecuteReader()
            SyteRoMainForm.lblStatus.Text = "Loading shop names and data"
            Application.DoEvents()
            While DrTraderStock.Read
                Dim ordST_NAME As Integer = DrTraderStock.GetOrdinal("ST_NAME")
                ' A null name becomes "No Store", and a fixed prefix is removed from names that
                ' contain it. Every later stage derives the name the same way, because each update
                ' finds its row by this stripped ST_NAME.
                If DrTraderStock.IsDBNull(ordST_NAME) Then
                    StST_NAME = "No Store"
                Else
                    StST_NAME = DrTraderStock.Item(ordST_NAME)
                    If StST_NAME.Contains("PELTEVO @ ") Then
                        StST_NAME = Replace(StST_NAME, "PELTEVO @ ", "")
                    End If
                End If
                ' QTYONHAND arrives as text; any value other than "0" goes through FormatNumber
                ' with no decimals and no digit grouping, which rounds it, so 1234.56 is stored as
                ' 1235.
                Dim ordPL_QTYONHAND As Integer = DrTraderStock.GetOrdinal("QTYONHAND")
                If DrTraderStock.IsDBNull(ordPL_QTYONHAND) Then
                    StPL_QTYONHAND = "0"
                Else
                    StPL_QTYONHAND = DrTraderStock.Item(ordPL_QTYONHAND)
                End If
                If Not StPL_QTYONHAND = "0" Then
                    StPL_QTYONHAND = FormatNumber(StPL_QTYONHAND, 0, TriState.False, TriState.False, TriState.False)
                End If
                ' Retail value comes out of the query already tax-exclusive and is stored rounded
                ' to whole units in the same way.
                Dim ordPM_RETAILVALUE As Integer = DrTraderStock.GetOrdinal("PM_RETAILVALUE")
                If DrTraderStock.IsDBNull(ordPM_RETAILVALUE) Then
                    StPM_RETAILVALUE = "0"
                Else
                    StPM_RETAILVALUE = DrTraderStock.Item(ordPM_RETAILVALUE)
                End If
                If Not StPM_RETAILVALUE = "0" Then
                    StPM_RETAILVALUE = FormatNumber(StPM_RETAILVALUE, 0, TriState.False, TriState.False, TriState.False)
                End If
                ' Cost value is current cost × on-hand quantity / pack quantity summed over the
                ' store's products, e.g. 12 × 10 / 6 = 20, stored rounded to whole units.
                Dim ordPM_COSTVALUE As Integer = DrTraderStock.GetOrdinal("PM_COSTVALUE")
                If DrTraderStock.IsDBNull(ordPM_COSTVALUE) Then
                    StPM_COSTVALUE = "0"
                Else
                    StPM_COSTVALUE = DrTraderStock.Item(ordPM_COSTVALUE)
                End If
                If Not StPM_COSTVALUE = "0" Then
                    StPM_COSTVALUE = FormatNumber(StPM_COSTVALUE, 0, TriState.False, TriState.False, TriState.False)
                End If
                Try
                    ' Each store gets a new row holding only its name and the three stock columns;
                    ' all other columns stay null until a later stage writes them. Parameters are
                    ' cleared first because CmdReports carries the previous statement's
                    ' parameters.
                    CmdReports.CommandText = "INSERT INTO RPT_SALESMARGINBYSTORE (ST_NAME, PL_QTYONHAND, PM_RETAILVALUE, PM_COSTVALUE) " &
                    "values(@ST_NAME, @PL_QTYONHAND, @PM_RETAILVALUE, @PM_COSTVALUE)"
                    CmdReports.Parameters.Clear()
                    CmdReports.Parameters.AddWithValue("@ST_NAME", StST_NAME)
                    CmdReports.Parameters.AddWithValue("@PL_QTYONHAND", StPL_QTYONHAND)
                    CmdReports.Parameters.AddWithValue("@PM_RETAILVALUE", StPM_RETAILVALUE)
                    CmdReports.Parameters.AddWithValue("@PM_COSTVALUE", StPM_COSTVALUE)
                    CmdReports.ExecuteNonQuery()
                    n = n - 1
                    SyteRoMainForm.lblStatus.Text = n & " Loading shop names and data."
                    SyteRoMainForm.PrgMain.Value += 1
                    Application.DoEvents()
                Catch ex As Exception
                    ' A failed insert names the store, releases this stage's reader and
                    ' connection, resets the progress display and abandons every later stage; the
                    ' outer Finally then closes the rest and the viewer isn't filled.
                    MessageBox.Show("Errors where detected in this line:" & vbNewLine & StST_NAME & vbNewLine & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    DrTraderStock.Close()
                    ConTraderStock.Close()
                    ConTraderStock.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Application.DoEvents()
                    Exit Sub
                End Try

            End While
            ' End of the stock stage; the outer Finally calls Close and Dispose on this connection
            ' again.
            DrTraderStock.Close()
            ConTraderStock.Close()
            ConTraderStock.Dispose()

            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Counting store sales rows."
            Application.DoEvents()
            ' Sales stage: counted like the stock stage, but here an empty result needs no
            ' message, since it just leaves no rows to update.
            DrTrader = CmdTrader.ExecuteReader()
            While DrTrader.Read()
                S = S + 1
            End While
            DrTrader.Close()
            SyteRoMainForm.PrgMain.Maximum = S
            n = S + 1
            DrTrader = CmdTrader.ExecuteReader()
            SyteRoMainForm.lblStatus.Text = "Loading store sales."
            Application.DoEvents()
            ' Each sales row updates the stock row with the same stripped name. A store with sales
            ' but no row from the stock stage has nothing to match, so its sales don't reach the
            ' table, and two stores whose stripped names coincide both receive each update.
            While DrTrader.Read()
                Dim ordST_NAME As Integer = DrTrader.GetOrdinal("ST_NAME")
                If DrTrader.IsDBNull(ordST_NAME) Then
                    StST_NAME = "No Store"
                Else
                    StST_NAME = DrTrader.Item(ordST_NAME)
                    If StST_NAME.Contains("PELTEVO @ ") Then
                        StST_NAME = Replace(StST_NAME, "PELTEVO @ ", "")
                    End If
                End If
                ' Quantity, discount and exclusive value are each rounded to whole units as text;
                ' the rounded exclusive value is also the divisor for the margin percent below.
                Dim ordTD_LINE_QTY As Integer = DrTrader.GetOrdinal("TD_LINE_QTY")
                If DrTrader.IsDBNull(ordTD_LINE_QTY) Then
                    StTD_LINE_QTY = "0"
                Else
                    StTD_LINE_QTY = DrTrader.Item(ordTD_LINE_QTY)
                End If
                If Not StTD_LINE_QTY = "0" Then
                    StTD_LINE_QTY = FormatNumber(StTD_LINE_QTY, 0, TriState.False, TriState.False, TriState.False)
                End If
                Dim ordTD_DISCOUNT_AMOUNT As Integer = DrTrader.GetOrdinal("TD_DISCOUNT_AMOUNT")
                If DrTrader.IsDBNull(ordTD_DISCOUNT_AMOUNT) Then
                    StTD_DISCOUNT_AMOUNT = "0"
                Else
                    StTD_DISCOUNT_AMOUNT = DrTrader.Item(ordTD_DISCOUNT_AMOUNT)
                End If
                If Not StTD_DISCOUNT_AMOUNT = "0" Then
                    StTD_DISCOUNT_AMOUNT = FormatNumber(StTD_DISCOUNT_AMOUNT, 0, TriState.False, TriState.False, TriState.False)
                End If
                Dim ordTD_LINE_VALUE_EXCLUSIVE As Integer = DrTrader.GetOrdinal("TD_LINE_VALUE_EXCLUSIVE")
                If DrTrader.IsDBNull(ordTD_LINE_VALUE_EXCLUSIVE) Then
                    StTD_LINE_VALUE_EXCLUSIVE = "0"
                Else
                    StTD_LINE_VALUE_EXCLUSIVE = DrTrader.Item(ordTD_LINE_VALUE_EXCLUSIVE)
                End If
                If Not StTD_LINE_VALUE_EXCLUSIVE = "0" Then
                    StTD_LINE_VALUE_EXCLUSIVE = FormatNumber(StTD_LINE_VALUE_EXCLUSIVE, 0, TriState.False, TriState.False, TriState.False)
                End If
                ' Gross profit is rounded like the others; a null or missing value becomes "0".
                Dim ordTD_GROSS_PROFIT As Integer = DrTrader.GetOrdinal("TD_GROSS_PROFIT")
                If DrTrader.IsDBNull(ordTD_GROSS_PROFIT) Or IsNothing(DrTrader.Item(ordTD_GROSS_PROFIT)) Then
                    StTD_GROSS_PROFIT = "0"
                Else
                    StTD_GROSS_PROFIT = DrTrader.Item(ordTD_GROSS_PROFIT)
                End If
                If Not StTD_GROSS_PROFIT = "0" Then
                    StTD_GROSS_PROFIT = FormatNumber(StTD_GROSS_PROFIT, 0, TriState.False, TriState.False, TriState.False)
                End If
                ' After rounding, any "." becomes "," and any "R" is removed, and an empty result
                ' falls back to "0"; TryParse below reads this cleaned text under the current
                ' culture.
                If StTD_GROSS_PROFIT.Contains(".") Then StTD_GROSS_PROFIT = Replace(StTD_GROSS_PROFIT, ".", ",")
                If StTD_GROSS_PROFIT.Contains("R") Then StTD_GROSS_PROFIT = Replace(StTD_GROSS_PROFIT, "R", "")
                If StTD_GROSS_PROFIT = "" Then StTD_GROSS_PROFIT = "0"
                Dim dTD_GROSS_PROFIT_PERCENT As Decimal
                ' Margin percent = gross profit / exclusive value, both from the rounded text:
                ' profit 250 on value 1000 gives 0.25, formatted by FormatPercent with two
                ' decimals as 25.00% in the culture's separators. An exclusive value of "0" gives
                ' 0 rather than dividing.
                If StTD_LINE_VALUE_EXCLUSIVE = "0" Then
                    dTD_GROSS_PROFIT_PERCENT = 0
                Else
                    ' IIf evaluates both of its arguments, then TryParse decides whether the text
                    ' itself or "0" is converted, so text that doesn't parse counts as zero.
                    dTD_GROSS_PROFIT_PERCENT = CDec(IIf(Decimal.TryParse(StTD_GROSS_PROFIT, 0), StTD_GROSS_PROFIT, "0")) / CDec(IIf(Decimal.TryParse(StTD_LINE_VALUE_EXCLUSIVE, 0), StTD_LINE_VALUE_EXCLUSIVE, "0"))
                End If
                StTD_GROSS_PROFIT_PERCENT = FormatPercent(dTD_GROSS_PROFIT_PERCENT, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString
                If StTD_GROSS_PROFIT_PERCENT = "NaN" Then StTD_GROSS_PROFIT_PERCENT = "0,00%"

                Try

                    ' Writes the period sales figures to the store's row and seeds
                    ' TD_LINE_VALUE_EXCLUSIVE_4WK with "0", so stores the four-week stage doesn't
                    ' return still hold a number.
                    CmdReports.CommandText = "update RPT_SALESMARGINBYSTORE set " &
                    "TD_LINE_QTY=@TD_LINE_QTY, " &
                    "TD_DISCOUNT_AMOUNT=@TD_DISCOUNT_AMOUNT, " &
                    "TD_LINE_VALUE_EXCLUSIVE=@TD_LINE_VALUE_EXCLUSIVE, " &
                    "TD_GROSS_PROFIT=@TD_GROSS_PROFIT, " &
                    "TD_GROSS_PROFIT_PERCENT=@TD_GROSS_PROFIT_PERCENT, " &
                    "TD_LINE_VALUE_EXCLUSIVE_4WK='0' " &
                    "WHERE ST_NAME =@ST_NAME"
                    CmdReports.Parameters.Clear()
                    CmdReports.Parameters.AddWithValue("@TD_LINE_QTY", StTD_LINE_QTY)
                    CmdReports.Parameters.AddWithValue("@TD_DISCOUNT_AMOUNT", StTD_DISCOUNT_AMOUNT)
                    CmdReports.Parameters.AddWithValue("@TD_LINE_VALUE_EXCLUSIVE", StTD_LINE_VALUE_EXCLUSIVE)
                    CmdReports.Parameters.AddWithValue("@TD_GROSS_PROFIT", StTD_GROSS_PROFIT)
                    CmdReports.Parameters.AddWithValue("@TD_GROSS_PROFIT_PERCENT", StTD_GROSS_PROFIT_PERCENT)
                    CmdReports.Parameters.AddWithValue("@ST_NAME", StST_NAME)
                    CmdReports.ExecuteNonQuery()
                    n = n - 1
                    SyteRoMainForm.lblStatus.Text = n & " Loading store sales."
                    SyteRoMainForm.PrgMain.Value += 1
                    Application.DoEvents()
                Catch ex As Exception
                    ' On a failed update the store is named, this stage's reader and connection
                    ' are released and Load stops; later stages and the viewer fill don't run.
                    MessageBox.Show("Errors where detected in this line:" & vbNewLine & StST_NAME & vbNewLine & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    DrTrader.Close()
                    ConTrader.Close()
                    ConTrader.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Exit Sub
                End Try

            End While
            DrTrader.Close()
            ConTrader.Close()
            ConTrader.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Counting 4 week sales rows."
            Application.DoEvents()
            ' Four-week stage: same count-then-process pattern, and only the exclusive sales value
            ' is taken from each row.
            Dr4Week = Cmd4Week.ExecuteReader()
            While Dr4Week.Read()
                Count4WK = Count4WK + 1
            End While
            Dr4Week.Close()
            SyteRoMainForm.PrgMain.Maximum = Count4WK
            n = Count4WK + 1
            Dr4Week = Cmd4Week.ExecuteReader()
            SyteRoMainForm.lblStatus.Text = "Loading 4 week sales."
            Application.DoEvents()
            While Dr4Week.Read()
                Dim ordST_NAME As Integer = Dr4Week.GetOrdinal("ST_NAME")
                If Dr4Week.IsDBNull(ordST_NAME) Then
                    StST_NAME = "No Store"
                Else
                    StST_NAME = Dr4Week.Item(ordST_NAME)
                    If StST_NAME.Contains("PELTEVO @ ") Then
                        StST_NAME = Replace(StST_NAME, "PELTEVO @ ", "")
                    End If
                End If
                Dim ordTD_LINE_VALUE_EXCLUSIVE As Integer = Dr4Week.GetOrdinal("TD_LINE_VALUE_EXCLUSIVE")
                If Dr4Week.IsDBNull(ordTD_LINE_VALUE_EXCLUSIVE) Then
                    StTD_LINE_VALUE_EXCLUSIVE_4WK = "0"
                Else
                    StTD_LINE_VALUE_EXCLUSIVE_4WK = Dr4Week.Item(ordTD_LINE_VALUE_EXCLUSIVE)
                End If
                ' Rounded to whole units, "." turned into ",", and ",00" appended when no comma is
                ' present, so 1234.6 is stored as "1235,00" and zero as "0,00"; any "R" is then
                ' removed.
                If Not StTD_LINE_VALUE_EXCLUSIVE_4WK = "0" Then
                    StTD_LINE_VALUE_EXCLUSIVE_4WK = FormatNumber(StTD_LINE_VALUE_EXCLUSIVE_4WK, 0, TriState.False, TriState.False, TriState.False)
                End If
                If StTD_LINE_VALUE_EXCLUSIVE_4WK.Contains(".") Then StTD_LINE_VALUE_EXCLUSIVE_4WK = Replace(StTD_LINE_VALUE_EXCLUSIVE_4WK, ".", ",")
                If StTD_LINE_VALUE_EXCLUSIVE_4WK.Contains(",") = False Then StTD_LINE_VALUE_EXCLUSIVE_4WK = StTD_LINE_VALUE_EXCLUSIVE_4WK & ",00"
                If StTD_LINE_VALUE_EXCLUSIVE_4WK.Contains("R") Then StTD_LINE_VALUE_EXCLUSIVE_4WK = Replace(StTD_LINE_VALUE_EXCLUSIVE_4WK, "R", "")
                Try
                    ' Stores the four-week value and seeds TD_LINE_VALUE_EXCLUSIVE_18WK with "0"
                    ' for stores the eighteen-week stage doesn't return.
                    CmdReports.CommandText = "update RPT_SALESMARGINBYSTORE set " &
                    "TD_LINE_VALUE_EXCLUSIVE_4WK=@TD_LINE_VALUE_EXCLUSIVE_4WK," &
                    "TD_LINE_VALUE_EXCLUSIVE_18WK='0' " &
                    "WHERE ST_NAME =@ST_NAME"
                    CmdReports.Parameters.Clear()
                    CmdReports.Parameters.AddWithValue("@TD_LINE_VALUE_EXCLUSIVE_4WK", StTD_LINE_VALUE_EXCLUSIVE_4WK)
                    CmdReports.Parameters.AddWithValue("@ST_NAME", StST_NAME)
                    CmdReports.ExecuteNonQuery()
                    n = n - 1
                    SyteRoMainForm.lblStatus.Text = n & " Loading 4 week sales."
                    SyteRoMainForm.PrgMain.Value += 1
                    Application.DoEvents()
                Catch ex As Exception
                    MessageBox.Show("Errors where detected in this line:" & vbNewLine & StST_NAME & vbNewLine & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Dr4Week.Close()
                    ConTrader4WK.Close()
                    ConTrader4WK.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Exit Sub
                End Try
            End While
            Dr4Week.Close()
            ConTrader4WK.Close()
            ConTrader4WK.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Counting 18 week sales rows."
            Application.DoEvents()
            ' Eighteen-week stage: counted, then each store's exclusive sales turned into an
            ' average per week.
            Dr18Week = Cmd18Week.ExecuteReader()
            While Dr18Week.Read()
                Count18WK = Count18WK + 1
            End While
            Dr18Week.Close()
            SyteRoMainForm.PrgMain.Maximum = Count18WK
            n = Count18WK + 1
            Dr18Week = Cmd18Week.ExecuteReader()
            SyteRoMainForm.lblStatus.Text = "Loading 18 week sales."
            Application.DoEvents()
            While Dr18Week.Read()
                Dim ordST_NAME As Integer = Dr18Week.GetOrdinal("ST_NAME")
                If Dr18Week.IsDBNull(ordST_NAME) Then
                    StST_NAME = "No Store"
                Else
                    StST_NAME = Dr18Week.Item(ordST_NAME)
                    If StST_NAME.Contains("PELTEVO @ ") Then
                        StST_NAME = Replace(StST_NAME, "PELTEVO @ ", "")
                    End If
                End If
                Dim ordTD_LINE_VALUE_EXCLUSIVE As Integer = Dr18Week.GetOrdinal("TD_LINE_VALUE_EXCLUSIVE")
                If Dr18Week.IsDBNull(ordTD_LINE_VALUE_EXCLUSIVE) Then
                    StTD_LINE_VALUE_EXCLUSIVE_18WK = "0"
                Else
                    StTD_LINE_VALUE_EXCLUSIVE_18WK = Dr18Week.Item(ordTD_LINE_VALUE_EXCLUSIVE)
                End If
                If Not StTD_LINE_VALUE_EXCLUSIVE_18WK = "0" Then
                    StTD_LINE_VALUE_EXCLUSIVE_18WK = FormatNumber(StTD_LINE_VALUE_EXCLUSIVE_18WK, 0, TriState.False, TriState.False, TriState.False)
                End If
                ' The same text clean-up as the four-week stage, so the value again ends in ",00"
                ' before it is divided.
                If StTD_LINE_VALUE_EXCLUSIVE_18WK.Contains(".") Then StTD_LINE_VALUE_EXCLUSIVE_18WK = Replace(StTD_LINE_VALUE_EXCLUSIVE_18WK, ".", ",")
                If StTD_LINE_VALUE_EXCLUSIVE_18WK.Contains(",") = False Then StTD_LINE_VALUE_EXCLUSIVE_18WK = StTD_LINE_VALUE_EXCLUSIVE_18WK & ",00"
                If StTD_LINE_VALUE_EXCLUSIVE_18WK.Contains("R") Then StTD_LINE_VALUE_EXCLUSIVE_18WK = Replace(StTD_LINE_VALUE_EXCLUSIVE_18WK, "R", "")
                Dim TD_LINE_VALUE_WEEK As Decimal
                ' Weekly average over the eighteen-week window: the text is converted and divided
                ' by 18, so a total of 1800 becomes 100. The "0" test only matches text without
                ' ",00"; "0,00" is converted and divided, which still gives 0. How CDec reads
                ' "1800,00" depends on the current culture's decimal separator.
                If StTD_LINE_VALUE_EXCLUSIVE_18WK = "0" Then
                    TD_LINE_VALUE_WEEK = 0
                Else
                    TD_LINE_VALUE_WEEK = CDec(StTD_LINE_VALUE_EXCLUSIVE_18WK) / 18
                End If
                ' Reformatted with two decimals and the culture's default grouping, so unlike the
                ' earlier whole-unit columns this one may carry a thousands separator.
                StTD_LINE_VALUE_EXCLUSIVE_18WK = FormatNumber(TD_LINE_VALUE_WEEK, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString
                Try
                    ' Writes the weekly average and seeds TD_LINE_QTY_1Y with "0" for stores the
                    ' one-year stage doesn't return.
                    CmdReports.CommandText = "update RPT_SALESMARGINBYSTORE set " &
                    "TD_LINE_VALUE_EXCLUSIVE_18WK=@TD_LINE_VALUE_EXCLUSIVE_18WK, " &
                    "TD_LINE_QTY_1Y='0' " &
                    "WHERE ST_NAME =@ST_NAME"
                    CmdReports.Parameters.Clear()
                    CmdReports.Parameters.AddWithValue("@TD_LINE_VALUE_EXCLUSIVE_18WK", StTD_LINE_VALUE_EXCLUSIVE_18WK)
                    CmdReports.Parameters.AddWithValue("@ST_NAME", StST_NAME)
                    CmdReports.ExecuteNonQuery()

                    n = n - 1
                    SyteRoMainForm.lblStatus.Text = n & " Loading 18 week sales."
                    SyteRoMainForm.PrgMain.Value += 1
                    Application.DoEvents()
                Catch ex As Exception
                    MessageBox.Show("Errors where detected in this line:" & vbNewLine & StST_NAME & vbNewLine & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Dr18Week.Close()
                    ConTrader18WK.Close()
                    ConTrader18WK.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Exit Sub
                End Try
            End While
            Dr18Week.Close()
            ConTrader18WK.Close()
            ConTrader18WK.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Counting 1 year sales rows."
            Application.DoEvents()
            ' One-year stage: counted, then last year's quantity sold per store, rounded to whole
            ' units, written to its row.
            Dr1Year = Cmd1Year.ExecuteReader()
            While Dr1Year.Read()
                Count1Y = Count1Y + 1
            End While
            Dr1Year.Close()
            SyteRoMainForm.PrgMain.Maximum = Count1Y
            n = Count1Y + 1
            Dr1Year = Cmd1Year.ExecuteReader()
            SyteRoMainForm.lblStatus.Text = "Loading 1 year sales."
            Application.DoEvents()
            While Dr1Year.Read()
                Dim ordST_NAME As Integer = Dr1Year.GetOrdinal("ST_NAME")
                If Dr1Year.IsDBNull(ordST_NAME) Then
                    StST_NAME = "No Store"
                Else
                    StST_NAME = Dr1Year.Item(ordST_NAME)
                    If StST_NAME.Contains("PELTEVO @ ") Then
                        StST_NAME = Replace(StST_NAME, "PELTEVO @ ", "")
                    End If
                End If
                Dim ordTD_LINE_QTY As Integer = Dr1Year.GetOrdinal("TD_LINE_QTY")
                If Dr1Year.IsDBNull(ordTD_LINE_QTY) Then
                    StTD_LINE_QTY_1Y = "0"
                Else
                    StTD_LINE_QTY_1Y = Dr1Year.Item(ordTD_LINE_QTY)
                End If
                If Not StTD_LINE_QTY_1Y = "0" Then StTD_LINE_QTY_1Y = FormatNumber(StTD_LINE_QTY_1Y, 0, TriState.False, TriState.False, TriState.False)
                Try
                    ' The last stage that updates by name; it seeds nothing, because the totals
                    ' pass reads any null through ReadStringOrZero or an IsDBNull check as "0".
                    CmdReports.CommandText = "update RPT_SALESMARGINBYSTORE set " &
                    "TD_LINE_QTY_1Y=@TD_LINE_QTY_1Y " &
                    "WHERE ST_NAME =@ST_NAME"
                    CmdReports.Parameters.Clear()
                    CmdReports.Parameters.AddWithValue("@TD_LINE_QTY_1Y", StTD_LINE_QTY_1Y)
                    CmdReports.Parameters.AddWithValue("@ST_NAME", StST_NAME)
                    CmdReports.ExecuteNonQuery()
                    n = n - 1
                    SyteRoMainForm.lblStatus.Text = n & " Loading 1 year sales."
                    SyteRoMainForm.PrgMain.Value += 1
                    Application.DoEvents()
                Catch ex As Exception
                    MessageBox.Show("Errors where detected in this line:" & vbNewLine & StST_NAME & vbNewLine & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Dr1Year.Close()
                    ConTrader1YR.Close()
                    ConTrader1YR.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Exit Sub
                End Try
            End While
            Dr1Year.Close()
            ConTrader1YR.Close()
            ConTrader1YR.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Counting report totals rows."
            Application.DoEvents()
            ' Totals, first pass: reads the finished table and adds each store's text values,
            ' converted with CDec under the current culture, into the running Decimal sums.
            DrTraderPurch = CmdTraderPurch.ExecuteReader()
            While DrTraderPurch.Read()
                CountTot = CountTot + 1
                dPL_QTYONHAND_CONT_TOT = dPL_QTYONHAND_CONT_TOT + CDec(ReadStringOrZero(DrTraderPurch, 1))
                dPM_RETAILVALUE_CONT_TOT = dPM_RETAILVALUE_CONT_TOT + CDec(ReadStringOrZero(DrTraderPurch, 4))
                dPM_COSTVALUE_CONT_TOT = dPM_COSTVALUE_CONT_TOT + CDec(ReadStringOrZero(DrTraderPurch, 7))
                dTD_LINE_QTY_CONT_TOT = dTD_LINE_QTY_CONT_TOT + CDec(ReadStringOrZero(DrTraderPurch, 10))
                dTD_DISCOUNT_AMOUNT_TOT = dTD_DISCOUNT_AMOUNT_TOT + CDec(ReadStringOrZero(DrTraderPurch, 15))
                dTD_LINE_VALUE_EXCLUSIVE_CONT_TOT = dTD_LINE_VALUE_EXCLUSIVE_CONT_TOT + CDec(ReadStringOrZero(DrTraderPurch, 17))
                ' Gross profit passes through the TryParse guard, so text that doesn't parse adds
                ' nothing; IIf reads the field twice because it evaluates both arguments.
                dTD_GROSS_PROFIT_CONT_TOT = dTD_GROSS_PROFIT_CONT_TOT + CDec(IIf(Decimal.TryParse(ReadStringOrZero(DrTraderPurch, 23), 0), ReadStringOrZero(DrTraderPurch, 23), "0"))
                dTD_LINE_VALUE_EXCLUSIVE_4WK_TOT = dTD_LINE_VALUE_EXCLUSIVE_4WK_TOT + CDec(ReadStringOrZero(DrTraderPurch, 27))
                dTD_LINE_VALUE_EXCLUSIVE_18WK_TOT = dTD_LINE_VALUE_EXCLUSIVE_18WK_TOT + CDec(ReadStringOrZero(DrTraderPurch, 31))
                dTD_LINE_QTY_1Y_TOT = dTD_LINE_QTY_1Y_TOT + CDec(ReadStringOrZero(DrTraderPurch, 37))
                ' Sell-off and cover totals are recomputed from the running sums on every row, so
                ' after the loop they reflect all stores. Four-week sell-off = 4-week sales /
                ' (stock retail value + 4-week sales): 300 / (700 + 300) = 0.30; a zero
                ' denominator gives 0.
                If dPM_RETAILVALUE_CONT_TOT + dTD_LINE_VALUE_EXCLUSIVE_4WK_TOT = 0 Then
                    dSELL_OFF_4WK_TOT = 0
                Else
                    dSELL_OFF_4WK_TOT = dTD_LINE_VALUE_EXCLUSIVE_4WK_TOT / (dPM_RETAILVALUE_CONT_TOT + dTD_LINE_VALUE_EXCLUSIVE_4WK_TOT)
                End If
                ' Week cover = retail stock value / average weekly sales from the eighteen-week
                ' column: 2000 / 100 = 20 weeks. Month cover divides that by 4, giving 5.
                If dTD_LINE_VALUE_EXCLUSIVE_18WK_TOT = 0 Then
                    dWEEK_FWD_CVR_TOT = 0
                Else
                    dWEEK_FWD_CVR_TOT = dPM_RETAILVALUE_CONT_TOT / dTD_LINE_VALUE_EXCLUSIVE_18WK_TOT
                End If
                dMONTH_FWD_CVR_TOT = dWEEK_FWD_CVR_TOT / 4
            End While
            ' The count from this pass sizes the progress bar for the second pass over the same
            ' rows.
            DrTraderPurch.Close()
            SyteRoMainForm.PrgMain.Maximum = CountTot
            n = CountTot + 1
            DrTraderPurch = CmdTraderPurch.ExecuteReader()
            SyteRoMainForm.lblStatus.Text = "Loading report totals."
            Application.DoEvents()
            ' Second pass: for each store, its share of every total, its opening stock, sell-off
            ' and cover are computed and written back, together with the totals themselves, so
            ' every row carries the same total values.
            While DrTraderPurch.Read()
                Dim ordST_NAME As Integer = DrTraderPurch.GetOrdinal("ST_NAME")
                If DrTraderPurch.IsDBNull(ordST_NAME) Then
                    StST_NAME = "No Store"
                Else
                    StST_NAME = DrTraderPurch.Item(ordST_NAME)
                    If StST_NAME.Contains("PELTEVO @ ") Then
                        StST_NAME = Replace(StST_NAME, "PELTEVO @ ", "")
                    End If
                End If
                ' PL_QTYONHAND is the whole-unit text the stock stage wrote.
                Dim ordPL_QTYONHAND As Integer = DrTraderPurch.GetOrdinal("PL_QTYONHAND")
                If DrTraderPurch.IsDBNull(ordPL_QTYONHAND) Then
                    StPL_QTYONHAND = "0"
                Else
                    StPL_QTYONHAND = DrTraderPurch.Item(ordPL_QTYONHAND)
                End If
                ' Share of stock quantity = store on-hand / total on-hand: 50 / 200 = 0.25, stored
                ' as 25.00%. A zero total gives 0% instead of dividing.
                Dim dTD_LINE_PL_QTY_CONT As Decimal
                If dPL_QTYONHAND_CONT_TOT = 0 Then
                    dTD_LINE_PL_QTY_CONT = 0
                Else
                    dTD_LINE_PL_QTY_CONT = CDec(StPL_QTYONHAND) / dPL_QTYONHAND_CONT_TOT
                End If
                StPL_QTYONHAND_CONT = FormatPercent(dTD_LINE_PL_QTY_CONT, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                If StPL_QTYONHAND_CONT = "NaN" Then StPL_QTYONHAND_CONT = "0,00%"

                Dim ordPM_RETAILVALUE As Integer = DrTraderPurch.GetOrdinal("PM_RETAILVALUE")
                If DrTraderPurch.IsDBNull(ordPM_RETAILVALUE) Then
                    StPM_RETAILVALUE = "0"
                Else
                    StPM_RETAILVALUE = DrTraderPurch.Item(ordPM_RETAILVALUE)
                End If
                ' Retail value share follows the quantity pattern: store retail value / summed
                ' retail value, zero total giving 0%.
                Dim dPM_RETAILVALUE_CONT As Decimal
                If dPM_RETAILVALUE_CONT_TOT = 0 Then
                    dPM_RETAILVALUE_CONT = 0
                Else
                    dPM_RETAILVALUE_CONT = CDec(StPM_RETAILVALUE) / dPM_RETAILVALUE_CONT_TOT
                End If
                StPM_RETAILVALUE_CONT = FormatPercent(dPM_RETAILVALUE_CONT, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                If StPM_RETAILVALUE_CONT = "NaN" Then StPM_RETAILVALUE_CONT = "0,00%"

                Dim ordPM_COSTVALUE As Integer = DrTraderPurch.GetOrdinal("PM_COSTVALUE")
                If DrTraderPurch.IsDBNull(ordPM_COSTVALUE) Then
                    StPM_COSTVALUE = "0"
                Else
                    StPM_COSTVALUE = DrTraderPurch.Item(ordPM_COSTVALUE)
                End If
                ' Cost value share, with the same zero-total rule.
                Dim dPM_COSTVALUE_CONT As Decimal
                If dPM_COSTVALUE_CONT_TOT = 0 Then
                    dPM_COSTVALUE_CONT = 0
                Else
                    dPM_COSTVALUE_CONT = CDec(StPM_COSTVALUE) / dPM_COSTVALUE_CONT_TOT
                End If
                StPM_COSTVALUE_CONT = FormatPercent(dPM_COSTVALUE_CONT, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                If StPM_COSTVALUE_CONT = "NaN" Then StPM_COSTVALUE_CONT = "0,00%"

                Dim ordTD_LINE_QTY As Integer = DrTraderPurch.GetOrdinal("TD_LINE_QTY")
                If DrTraderPurch.IsDBNull(ordTD_LINE_QTY) Then
                    StTD_LINE_QTY = "0"
                Else
                    StTD_LINE_QTY = DrTraderPurch.Item(ordTD_LINE_QTY)
                End If
                ' Share of quantity sold in the period, with the same zero-total rule.
                Dim dTD_LINE_QTY_CONT As Decimal
                If dTD_LINE_QTY_CONT_TOT = 0 Then
                    dTD_LINE_QTY_CONT = 0
                Else
                    dTD_LINE_QTY_CONT = CDec(StTD_LINE_QTY) / dTD_LINE_QTY_CONT_TOT
                End If
                StTD_LINE_QTY_CONT = FormatPercent(dTD_LINE_QTY_CONT, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                If StTD_LINE_QTY_CONT = "NaN" Then StTD_LINE_QTY_CONT = "0,00%"
                ' Opening stock = on hand + quantity sold in the period: 30 on hand and 10 sold
                ' gives 40. The Decimal sum is assigned to a String and then rounded to whole
                ' units unless it is "0".
                StO_STOCK = CDec(StPL_QTYONHAND) + CDec(StTD_LINE_QTY)
                If Not StO_STOCK = "0" Then
                    StO_STOCK = FormatNumber(StO_STOCK, 0, TriState.False, TriState.False, TriState.False)
                End If
                ' Sell-off = quantity sold / opening stock: 10 / 40 = 0.25. An opening stock of
                ' "0" leaves "0" instead of dividing.
                If StO_STOCK = "0" Then
                    StSELL_OFF = "0"
                Else
                    StSELL_OFF = CDec(StTD_LINE_QTY) / CDec(StO_STOCK)
                End If
                ' FormatPercent gives 25.00% in the culture's separators; removing "%" stores just
                ' the number, 25.00, while the other share columns keep their percent sign.
                StSELL_OFF = FormatPercent(StSELL_OFF, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                If StSELL_OFF.Contains("%") Then StSELL_OFF = Replace(StSELL_OFF, "%", "")
                Dim ordTD_LINE_VALUE_EXCLUSIVE As Integer = DrTraderPurch.GetOrdinal("TD_LINE_VALUE_EXCLUSIVE")
                If DrTraderPurch.IsDBNull(ordTD_LINE_VALUE_EXCLUSIVE) Then
                    StTD_LINE_VALUE_EXCLUSIVE = "0"
                Else
                    StTD_LINE_VALUE_EXCLUSIVE = DrTraderPurch.Item(ordTD_LINE_VALUE_EXCLUSIVE)
                End If
                ' Share of period exclusive sales value, with the same zero-total rule as the
                ' other shares.
                Dim dTD_LINE_VALUE_EXCLUSIVE_CONT As Decimal
                If dTD_LINE_VALUE_EXCLUSIVE_CONT_TOT = 0 Then
                    dTD_LINE_VALUE_EXCLUSIVE_CONT = 0
                Else
                    dTD_LINE_VALUE_EXCLUSIVE_CONT = CDec(StTD_LINE_VALUE_EXCLUSIVE) / dTD_LINE_VALUE_EXCLUSIVE_CONT_TOT
                End If
                StTD_LINE_VALUE_EXCLUSIVE_CONT = FormatPercent(dTD_LINE_VALUE_EXCLUSIVE_CONT, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString
                If StTD_LINE_VALUE_EXCLUSIVE_CONT = "NaN" Then StTD_LINE_VALUE_EXCLUSIVE_CONT = "0,00%"
                Dim ordTD_GROSS_PROFIT As Integer = DrTraderPurch.GetOrdinal("TD_GROSS_PROFIT")
                If DrTraderPurch.IsDBNull(ordTD_GROSS_PROFIT) Then
                    StTD_GROSS_PROFIT = "0"
                Else
                    StTD_GROSS_PROFIT = DrTraderPurch.Item(ordTD_GROSS_PROFIT)
                End If
                Dim dTD_GROSS_PROFIT_CONT As Decimal
                If dTD_GROSS_PROFIT_CONT_TOT = 0 Then
                    dTD_GROSS_PROFIT_CONT = 0
                Else
                    ' The TryParse guard makes gross profit text that doesn't parse count as zero
                    ' before dividing by the summed profit.
                    dTD_GROSS_PROFIT_CONT = CDec(IIf(Decimal.TryParse(StTD_GROSS_PROFIT, 0), StTD_GROSS_PROFIT, "0")) / dTD_GROSS_PROFIT_CONT_TOT
                End If
                ' Despite its name, this variable holds this store's share; it is bound to
                ' TD_GROSS_PROFIT_CONT, while the column TD_GROSS_PROFIT_CONT_TOT receives the
                ' summed profit.
                StTD_GROSS_PROFIT_CONT_TOT = FormatPercent(dTD_GROSS_PROFIT_CONT, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString
                If StTD_GROSS_PROFIT_CONT_TOT = "NaN" Then StTD_GROSS_PROFIT_CONT_TOT = "0,00%"
                Dim ordTD_LINE_VALUE_EXCLUSIVE_4WK As Integer = DrTraderPurch.GetOrdinal("TD_LINE_VALUE_EXCLUSIVE_4WK")
                If DrTraderPurch.IsDBNull(ordTD_LINE_VALUE_EXCLUSIVE_4WK) Then
                    StTD_LINE_VALUE_EXCLUSIVE_4WK = "0"
                Else
                    StTD_LINE_VALUE_EXCLUSIVE_4WK = DrTraderPurch.Item(ordTD_LINE_VALUE_EXCLUSIVE_4WK)
                End If
                ' Store four-week sell-off = 4-week sales / (4-week sales + stock retail value):
                ' 300 / (300 + 700) = 30.00%. Both texts are converted with CDec, the 4-week one
                ' still carrying the ",00" its stage added; a zero sum gives 0%.
                Dim dSELL_OFF_4WK As Decimal
                If CDec(StTD_LINE_VALUE_EXCLUSIVE_4WK) + CDec(StPM_RETAILVALUE) = 0 Then
                    dSELL_OFF_4WK = 0
                Else
                    dSELL_OFF_4WK = CDec(StTD_LINE_VALUE_EXCLUSIVE_4WK) / (CDec(StTD_LINE_VALUE_EXCLUSIVE_4WK) + CDec(StPM_RETAILVALUE))
                End If
                StSELL_OFF_4WK = FormatPercent(dSELL_OFF_4WK, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString
                If StSELL_OFF_4WK = "NaN" Then StSELL_OFF_4WK = "0,00%"
                Dim ordTD_LINE_VALUE_EXCLUSIVE_18WK As Integer = DrTraderPurch.GetOrdinal("TD_LINE_VALUE_EXCLUSIVE_18WK")
                If DrTraderPurch.IsDBNull(ordTD_LINE_VALUE_EXCLUSIVE_18WK) Then
                    StTD_LINE_VALUE_EXCLUSIVE_18WK = "0"
                Else
                    StTD_LINE_VALUE_EXCLUSIVE_18WK = DrTraderPurch.Item(ordTD_LINE_VALUE_EXCLUSIVE_18WK)
                End If
                ' Store week cover = stock retail value / average weekly sales: 2000 / 100 = 20
                ' weeks. A zero weekly average gives 0 instead of dividing.
                Dim dWEEK_FWD_CVR As Decimal
                If CDec(StTD_LINE_VALUE_EXCLUSIVE_18WK) = 0 Then
                    dWEEK_FWD_CVR = 0
                Else
                    dWEEK_FWD_CVR = CDec(StPM_RETAILVALUE) / CDec(StTD_LINE_VALUE_EXCLUSIVE_18WK)
                End If
                ' Two decimals with no leading digit and no grouping: under a "," decimal culture
                ' 0.5 formats as ",50", which the next line turns into "0,50". A negative cover is
                ' stored as "0".
                StWEEK_FWD_CVR = FormatNumber(dWEEK_FWD_CVR, 2, TriState.False, TriState.False, TriState.False)
                If StWEEK_FWD_CVR.StartsWith(",") Then StWEEK_FWD_CVR = "0" & StWEEK_FWD_CVR
                If StWEEK_FWD_CVR.StartsWith("-") Then StWEEK_FWD_CVR = "0"
                ' Month cover is the week cover text divided by 4, so 20 weeks gives 5.00, then
                ' formatted with the same leading-comma and negative rules.
                Dim dMONTH_FWD_CVR As Decimal = CDec(StWEEK_FWD_CVR) / 4
                If IsDBNull(dMONTH_FWD_CVR) Or IsNothing(dMONTH_FWD_CVR) Then dMONTH_FWD_CVR = 0
                StMONTH_FWD_CVR = FormatNumber(dMONTH_FWD_CVR, 2, TriState.False, TriState.False, TriState.False)
                If StMONTH_FWD_CVR.StartsWith(",") Then StMONTH_FWD_CVR = "0" & StMONTH_FWD_CVR
                If StMONTH_FWD_CVR.StartsWith("-") Then StMONTH_FWD_CVR = "0"
                ' Totals are rounded to whole units inside the loop, after the first row's shares
                ' are computed, so the first row divides by the unrounded sums and later rows by
                ' the rounded ones; rounding an already rounded value changes nothing.
                If Not dPL_QTYONHAND_CONT_TOT = 0 Then dPL_QTYONHAND_CONT_TOT = CDec(FormatNumber(dPL_QTYONHAND_CONT_TOT, 0, TriState.False, TriState.False, TriState.False))
                If Not dPM_RETAILVALUE_CONT_TOT = 0 Then dPM_RETAILVALUE_CONT_TOT = CDec(FormatNumber(dPM_RETAILVALUE_CONT_TOT, 0, TriState.False, TriState.False, TriState.False))
                If Not dPM_COSTVALUE_CONT_TOT = 0 Then dPM_COSTVALUE_CONT_TOT = CDec(FormatNumber(dPM_COSTVALUE_CONT_TOT, 0, TriState.False, TriState.False, TriState.False))
                If Not dTD_LINE_QTY_CONT_TOT = 0 Then dTD_LINE_QTY_CONT_TOT = CDec(FormatNumber(dTD_LINE_QTY_CONT_TOT, 0, TriState.False, TriState.False, TriState.False))
                If Not dTD_LINE_VALUE_EXCLUSIVE_CONT_TOT = 0 Then dTD_LINE_VALUE_EXCLUSIVE_CONT_TOT = CDec(FormatNumber(dTD_LINE_VALUE_EXCLUSIVE_CONT_TOT, 0, TriState.False, TriState.False, TriState.False))
                If Not dTD_DISCOUNT_AMOUNT_TOT = 0 Then dTD_DISCOUNT_AMOUNT_TOT = CDec(FormatNumber(dTD_DISCOUNT_AMOUNT_TOT, 0, TriState.False, TriState.False, TriState.False))
                If Not dTD_GROSS_PROFIT_CONT_TOT = 0 Then dTD_GROSS_PROFIT_CONT_TOT = CDec(FormatNumber(dTD_GROSS_PROFIT_CONT_TOT, 0, TriState.False, TriState.False, TriState.False))
                If Not dTD_LINE_VALUE_EXCLUSIVE_4WK_TOT = 0 Then dTD_LINE_VALUE_EXCLUSIVE_4WK_TOT = CDec(FormatNumber(dTD_LINE_VALUE_EXCLUSIVE_4WK_TOT, 0, TriState.False, TriState.False, TriState.False))
                If Not dTD_LINE_VALUE_EXCLUSIVE_18WK_TOT = 0 Then dTD_LINE_VALUE_EXCLUSIVE_18WK_TOT = CDec(FormatNumber(dTD_LINE_VALUE_EXCLUSIVE_18WK_TOT, 0, TriState.False, TriState.False, TriState.False).ToString)
                If Not dTD_LINE_QTY_1Y_TOT = 0 Then dTD_LINE_QTY_1Y_TOT = CDec(FormatNumber(dTD_LINE_QTY_1Y_TOT, 0, TriState.False, TriState.False, TriState.False).ToString)
                ' The four-week sell-off total from the first pass is assigned to a String and
                ' formatted as a percent, so 0.30 is stored as 30.00%.
                StSELL_OFF_4WK_TOT = dSELL_OFF_4WK_TOT
                StSELL_OFF_4WK_TOT = FormatPercent(StSELL_OFF_4WK_TOT, 2, TriState.False, TriState.False, TriState.False).ToString
                ' Cover totals are rounded to two decimals through text on each row, which gives
                ' the same value after the first row.
                dWEEK_FWD_CVR_TOT = CDec(FormatNumber(dWEEK_FWD_CVR_TOT, 2, TriState.False, TriState.False, TriState.False))
                dMONTH_FWD_CVR_TOT = CDec(FormatNumber(dMONTH_FWD_CVR_TOT, 2, TriState.False, TriState.False, TriState.False))
                Try
                    ' Writes this store's shares, opening stock, sell-off and cover, and the same
                    ' totals to every row; the three budget columns are set to 0. Parameter and
                    ' column names ending in _TO must match the table's spelling.
                    CmdReports.CommandText = "update RPT_SALESMARGINBYSTORE set " &
                    "PL_QTYONHAND_CONT=@PL_QTYONHAND_CONT, " &
                    "PL_QTYONHAND_CONT_TOT=@PL_QTYONHAND_CONT_TOT, " &
                    "PM_RETAILVALUE_CONT=@PM_RETAILVALUE_CONT, " &
                    "PM_RETAILVALUE_CONT_TOT=@PM_RETAILVALUE_CONT_TOT, " &
                    "PM_COSTVALUE_CONT=@PM_COSTVALUE_CONT, " &
                    "PM_COSTVALUE_CONT_TOT=@PM_COSTVALUE_CONT_TOT, " &
                    "TD_LINE_QTY_CONT=@TD_LINE_QTY_CONT, " &
                    "TD_LINE_QTY_CONT_TOT=@TD_LINE_QTY_CONT_TOT, " &
                    "O_STOCK=@O_STOCK, " &
                    "SELL_OFF=@SELL_OFF, " &
                    "TD_DISCOUNT_AMOUNT_TOT=@TD_DISCOUNT_AMOUNT_TOT, " &
                    "TD_LINE_VALUE_EXCLUSIVE_CONT=@TD_LINE_VALUE_EXCLUSIVE_CONT, " &
                    "TD_LINE_VALUE_EXCLUSIVE_CONT_TO=@TD_LINE_VALUE_EXCLUSIVE_CONT_TO, " &
                    "WK_OPS_BUDGET=0, " &
                    "WK_OPS_BUDGET_CONT=0, " &
                    "WK_OPS_BUDGET_CONT_TOT=0, " &
                    "TD_GROSS_PROFIT_CONT=@TD_GROSS_PROFIT_CONT, " &
                    "TD_GROSS_PROFIT_CONT_TOT=@TD_GROSS_PROFIT_CONT_TOT, " &
                    "TD_LINE_VALUE_EXCLUSIVE_4WK_TOT=@TD_LINE_VALUE_EXCLUSIVE_4WK_TOT, " &
                    "SELL_OFF_4WK=@SELL_OFF_4WK, " &
                    "SELL_OFF_4WK_TOT=@SELL_OFF_4WK_TOT, " &
                    "TD_LINE_VALUE_EXCLUSIVE_18WK_TO=@TD_LINE_VALUE_EXCLUSIVE_18WK_TO, " &
                    "WEEK_FWD_CVR=@WEEK_FWD_CVR, " &
                    "WEEK_FWD_CVR_TOT=@WEEK_FWD_CVR_TOT, " &
                    "MONTH_FWD_CVR=@MONTH_FWD_CVR, " &
                    "MONTH_FWD_CVR_TOT=@MONTH_FWD_CVR_TOT, " &
                    "TD_LINE_QTY_1Y_TOT=@TD_LINE_QTY_1Y_TOT " &
                    "WHERE ST_NAME =@ST_NAME"
                    CmdReports.Parameters.Clear()
                    CmdReports.Parameters.AddWithValue("@PL_QTYONHAND_CONT", StPL_QTYONHAND_CONT)
                    ' Decimal totals are turned into text with CStr, so like every other column
                    ' their format follows the current culture.
                    CmdReports.Parameters.AddWithValue("@PL_QTYONHAND_CONT_TOT", CStr(dPL_QTYONHAND_CONT_TOT))
                    CmdReports.Parameters.AddWithValue("@PM_RETAILVALUE_CONT", StPM_RETAILVALUE_CONT)
                    CmdReports.Parameters.AddWithValue("@PM_RETAILVALUE_CONT_TOT", CStr(dPM_RETAILVALUE_CONT_TOT))
                    CmdReports.Parameters.AddWithValue("@PM_COSTVALUE_CONT", StPM_COSTVALUE_CONT)
                    CmdReports.Parameters.AddWithValue("@PM_COSTVALUE_CONT_TOT", CStr(dPM_COSTVALUE_CONT_TOT))
                    CmdReports.Parameters.AddWithValue("@TD_LINE_QTY_CONT", StTD_LINE_QTY_CONT)
                    CmdReports.Parameters.AddWithValue("@TD_LINE_QTY_CONT_TOT", CStr(dTD_LINE_QTY_CONT_TOT))
                    CmdReports.Parameters.AddWithValue("@O_STOCK", StO_STOCK)
                    CmdReports.Parameters.AddWithValue("@SELL_OFF", StSELL_OFF)
                    CmdReports.Parameters.AddWithValue("@TD_DISCOUNT_AMOUNT_TOT", CStr(dTD_DISCOUNT_AMOUNT_TOT))
                    CmdReports.Parameters.AddWithValue("@TD_LINE_VALUE_EXCLUSIVE_CONT", StTD_LINE_VALUE_EXCLUSIVE_CONT)
                    CmdReports.Parameters.AddWithValue("@TD_LINE_VALUE_EXCLUSIVE_CONT_TO", CStr(dTD_LINE_VALUE_EXCLUSIVE_CONT_TOT))
                    CmdReports.Parameters.AddWithValue("@TD_GROSS_PROFIT_CONT", StTD_GROSS_PROFIT_CONT_TOT)
                    CmdReports.Parameters.AddWithValue("@TD_GROSS_PROFIT_CONT_TOT", CStr(dTD_GROSS_PROFIT_CONT_TOT))
                    CmdReports.Parameters.AddWithValue("@TD_LINE_VALUE_EXCLUSIVE_4WK_TOT", CStr(dTD_LINE_VALUE_EXCLUSIVE_4WK_TOT))
                    CmdReports.Parameters.AddWithValue("@SELL_OFF_4WK", StSELL_OFF_4WK)
                    CmdReports.Parameters.AddWithValue("@SELL_OFF_4WK_TOT", StSELL_OFF_4WK_TOT)
                    CmdReports.Parameters.AddWithValue("@TD_LINE_VALUE_EXCLUSIVE_18WK_TO", CStr(dTD_LINE_VALUE_EXCLUSIVE_18WK_TOT))
                    CmdReports.Parameters.AddWithValue("@WEEK_FWD_CVR", StWEEK_FWD_CVR)
                    CmdReports.Parameters.AddWithValue("@WEEK_FWD_CVR_TOT", CStr(dWEEK_FWD_CVR_TOT))
                    CmdReports.Parameters.AddWithValue("@MONTH_FWD_CVR", StMONTH_FWD_CVR)
                    CmdReports.Parameters.AddWithValue("@MONTH_FWD_CVR_TOT", CStr(dMONTH_FWD_CVR_TOT))
                    CmdReports.Parameters.AddWithValue("@TD_LINE_QTY_1Y_TOT", CStr(dTD_LINE_QTY_1Y_TOT))
                    CmdReports.Parameters.AddWithValue("@ST_NAME", StST_NAME)
                    CmdReports.ExecuteNonQuery()
                    n = n - 1
                    SyteRoMainForm.lblStatus.Text = n & " Loading report totals."
                    SyteRoMainForm.PrgMain.Value += 1
                    Application.DoEvents()
                Catch ex As Exception
                    ' A failed update names the store, releases the totals reader and its
                    ' connection, and stops Load before the viewer is filled.
                    MessageBox.Show("Errors where detected in this line:" & vbNewLine & StST_NAME & vbNewLine & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    DrTraderPurch.Close()
                    ConTraderPurch.Close()
                    ConTraderPurch.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Exit Sub
                End Try
            End While
            ' All stages finished; the outer Finally releases the remaining connections.
            DrTraderPurch.Close()
            ConTraderPurch.Close()
            ConTraderPurch.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Counting rows."
            Application.DoEvents()
        Finally
            ' Runs after success, after any Exit Sub inside the Try and after an exception: every
            ' connection is closed and disposed, including those a stage already released, and the
            ' progress display returns to idle.
            ConReports2.Close()
            ConReports2.Dispose()
            ConTraderStock.Close()
            ConTraderStock.Dispose()
            ConTrader.Close()
            ConTrader.Dispose()
            ConTrader4WK.Close()
            ConTrader4WK.Dispose()
            ConTrader18WK.Close()
            ConTrader18WK.Dispose()
            ConTrader1YR.Close()
            ConTrader1YR.Dispose()
            ConTraderPurch.Close()
            ConTraderPurch.Dispose()
            SyteRoMainForm.PrgMain.Maximum = 100
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()
        End Try
        ' Reached only when every stage finished: loads the completed table into the dataset the
        ' viewer is bound to and renders the report. An Exit Sub or exception above skips this,
        ' leaving the viewer empty.
        Me.RPT_SALESMARGINBYSTORETableAdapter.Fill(Me.DSSyteRo.RPT_SALESMARGINBYSTORE)
        Me.SyteRoSalesMarginByStoreReportViewer.RefreshReport()
    End Sub

    ''' <summary>
    ''' Returns a field of the report table as text for the totals pass, with null read as "0";
    ''' GetString fits because every stage above writes its values to this table as strings.
    ''' </summary>
    Private Function ReadStringOrZero(dr As FbDataReader, i As Integer) As String
        If dr.IsDBNull(i) Then Return "0"
        Return dr.GetString(i)
    End Function

End Class
