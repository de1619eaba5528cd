Imports FirebirdSql.Data.FirebirdClient
Imports Microsoft.Reporting.WinForms

''' <summary>
''' The form reads its store, date and time selection from SyteRoSelectionForm when it loads, so
''' those values must be set before the form is shown. It writes progress to SyteRoMainForm
''' throughout. RPT_MARKDOWN is filled during Load and emptied during FormClosing, so the table only
''' holds data while a report is open.
''' </summary>
Public Class SyteRoMarkdownSupReportForm
    Private Const V As Integer = 1

    ''' <summary>
    ''' Empties the staging table when the form closes so no rows are left behind for the next run.
    ''' It then releases the data components and returns the main form's progress bar and label to
    ''' their idle state. A database error is reported but does not stop the form from closing,
    ''' because e.Cancel is never set.
    ''' </summary>
    Private Sub SyteRoMarkdownSupReportForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A fresh connection is opened for this cleanup alone. It is released in the Finally block
        ' whether or not Open or the delete succeeds.
        Dim linkReports As New FbConnection(My.Settings.CSReports)
        Dim commandReports As New FbCommand

        Try
            linkReports.Open()
            commandReports.Connection = linkReports
            ' There is no WHERE clause, so every row in RPT_MARKDOWN is removed, whichever product
            ' or run it came from.
            commandReports.CommandText = "delete from RPT_MARKDOWN"
            commandReports.ExecuteNonQuery()

        Catch ex As Exception
            ' The full exception text, including the stack trace, is shown so the failing
            ' statement can be identified. Execution then carries on to the Finally block and the
            ' UI reset.
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            linkReports.Close()
            linkReports.Dispose()
        End Try

        ' The table adapter and binding source are disposed only after the delete has finished,
        ' since the report no longer needs them once the form closes.
        RPT_MARKDOWNTableAdapter.Dispose()
        RPT_MARKDOWNBindingSource.Dispose()
        ' The loading passes set Maximum to their own row counts, so it is set back to 100 here
        ' before Value is reset to 0.
        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        ' Pumps the message loop so the "Ready." text is painted before the form finishes closing.
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Runs the whole report build synchronously on the UI thread. The steps are: set the report
    ''' parameters, clear RPT_MARKDOWN, insert one row per product, then run update passes for
    ''' retail on-hand, global on-hand, period sales, all-store sales and margin. It then fills the
    ''' dataset and refreshes the viewer. Each update pass matches rows by PM_PRODUCTCODE, so the
    ''' insert pass must run first. Updates for product codes that were never inserted affect zero
    ''' rows and raise no error. Application.DoEvents calls keep the main form's label and progress
    ''' bar repainting during the long loops.
    ''' </summary>
    Private Sub SyteRoMarkdownSupReportForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The store ID text is inserted verbatim into the SQL IN lists below. It has to be a
        ' number, or a comma-separated list of numbers, for those queries to parse.
        Dim strTraStoreID As String = SyteRoSelectionForm.TraStoreID
        ' The selection dates are held as strings here. Later they are turned back into dates with
        ' CDate and re-formatted as yyyy-MM-dd text for the SQL, so the database always receives
        ' one fixed date format whatever the current culture.
        Dim strDateFrom As String = SyteRoSelectionForm.DateFrom
        Dim strDateTo As String = SyteRoSelectionForm.DateTo
        Dim strTimeFrom As String = SyteRoSelectionForm.TimeFrom
        Dim strTimeTo As String = SyteRoSelectionForm.TimeTo

        ' A fixed literal start date used in two places: as the lower bound of the all-sales query
        ' and as the DateFromP report parameter. The all-sales figure therefore always counts from
        ' this date, not from the user's chosen start date.
        Dim strDateFromP As String = "2013/01/01"
        ' AddDays(0) leaves DateTo unchanged. The result is converted to text in the current
        ' culture and parsed back with CDate when the all-sales query is built.
        Dim strDateToP As String = SyteRoSelectionForm.DateTo.AddDays(0)

        ' Each parameter name must match a parameter declared in the local report definition, or
        ' SetParameters will fail.
        Dim p1 As New ReportParameter("DateFrom", strDateFrom)
        Dim p2 As New ReportParameter("DateTo", strDateTo)
        Dim p3 As New ReportParameter("DateFromP", strDateFromP)
        Dim p4 As New ReportParameter("DateToP", strDateToP)

        ' The four parameters are set one call at a time. Each call only adds or replaces the
        ' named parameter, so the order of these calls does not matter.
        Me.SyteRoMarkdownSupReportViewer.LocalReport.SetParameters(p1)
        Me.SyteRoMarkdownSupReportViewer.LocalReport.SetParameters(p2)
        Me.SyteRoMarkdownSupReportViewer.LocalReport.SetParameters(p3)
        Me.SyteRoMarkdownSupReportViewer.LocalReport.SetParameters(p4)

        '==================================================================== RPT data cleanup ========================================================================

        '------------------------------------------- Clean up update table RPT_MARKDOWN -------------------------------------------

        SyteRoMainForm.lblStatus.Text = "Clearing markdown data."
        ' Pumps messages so the status text appears before the blocking delete runs.
        Application.DoEvents()

        ' Clears the staging table before reloading so rows from an earlier run cannot mix with
        ' this one. Open is called outside the Try block. If it fails, the exception leaves Load
        ' at once and no later step runs.
        Dim linkReports As New FbConnection(My.Settings.CSReports)
        Dim commandReports As New FbCommand

        linkReports.Open()

        Try
            commandReports.Connection = linkReports
            ' Removes every staged row. The insert pass below relies on starting from an empty
            ' table so each product code appears only once.
            commandReports.CommandText = "delete from RPT_MARKDOWN"
            commandReports.ExecuteNonQuery()

        Finally
            linkReports.Close()
            linkReports.Dispose()
        End Try

        ' linkEnterprise08 uses the reports connection string despite its name. It carries
        ' commandEnterprise08, which performs every insert and update on RPT_MARKDOWN. Connections
        ' a to f use the trader string, one per read query, so the writes never share a connection
        ' with an open reader. linkReports4 reads the staged rows back for the margin pass.
        Dim linkEnterprise08 As New FbConnection(My.Settings.CSReports)
        Dim linkEnterprise08a As New FbConnection(My.Settings.CSTrader)
        Dim linkEnterprise08b As New FbConnection(My.Settings.CSTrader)
        Dim linkEnterprise08c As New FbConnection(My.Settings.CSTrader)
        Dim linkEnterprise08d As New FbConnection(My.Settings.CSTrader)
        Dim linkEnterprise08e As New FbConnection(My.Settings.CSTrader)
        Dim linkEnterprise08f As New FbConnection(My.Settings.CSTrader)
        Dim linkReports4 As New FbConnection(My.Settings.CSReports)
        ' This one command is reused for every insert and update in all passes. That is why each
        ' use starts by clearing its parameter collection and replacing its CommandText.
        Dim commandEnterprise08 As New FbCommand
        Dim commandEnterprise08ht As New FbCommand
        Dim commandEnterprise08lt As New FbCommand
        Dim commandEnterprise08SOH As New FbCommand
        Dim commandEnterprise08gSOH As New FbCommand
        Dim commandEnterprise08OW As New FbCommand
        Dim commandEnterprise08AS As New FbCommand
        Dim commandReports4 As New FbCommand

        Dim readerEnterprise08 As FbDataReader
        Dim readerEnterprise08ht As FbDataReader
        Dim readerEnterprise08lt As FbDataReader
        Dim readerEnterprise08SOH As FbDataReader
        Dim readerEnterprise08OW As FbDataReader
        Dim readerEnterprise08AS As FbDataReader

        ' Most values are held as strings because RPT_MARKDOWN receives them as already-formatted
        ' text: currency strings, percentages, short dates or markers such as "No Data". The
        ' Decimal and Double variables are only intermediate steps in producing that text.
        Dim strProductcode As String
        Dim strDescription As String
        Dim strType As String
        Dim strCaptureDateD As Date
        Dim strDable As String
        Dim strSuppArticle As String
        Dim strCostPrice As String
        Dim decCostPrice As Decimal
        Dim strSellPrice As String
        Dim decSellPrice As Decimal
        Dim strDate As String
        Dim strSeason As String
        Dim strOnHand As String
        Dim strYTD As String
        Dim decYTD As Decimal
        Dim strYTDS As String
        Dim strStatus As String
        Dim strOnHandWHS As String
        Dim strOnHandGLO As String
        Dim strSPHigh As String
        Dim strSPHighD As Date
        Dim strSPLow As String
        Dim strSPLowD As Date

        Dim strLineQty As String
        Dim strLineQty2 As String

        Dim strAdvisor As String

        'Stock on Hand quantity used for calculations.
        Dim dblSOHQty As Double
        '(Formula:  cell Quantities. This is the formual: LineQuantity / (OnHand + LineQuantity)
        Dim dblSellThru As Double
        '(Formula:  cell Quantities. This is the formual: LineQuantity / (OnHand + LineQuantity)
        Dim strSellThru As String

        'Year to date markdown sales quantity.
        Dim strMarkQty As String
        'Year to date markdwon discount amount.
        Dim strMarkDisc As String
        ' Holds the parsed value of column 15 (cost value YTD). It is written as currency text
        ' into PL_COST_VALUE_YTD.
        Dim decMarkDisc As Decimal
        ' Holds the currency text of column 10 (the standard selling price), which is written to
        ' PM_STDSELLINGPRICE.
        Dim strSPHighC As String

        'Set the LOD date relitive to the current month.
        Dim strYear As Integer
        ' The reference date is day 1 of month 3. It uses the current year, or the previous year
        ' when the run happens in month 1 or 2, so the reference always lies in the past.
        Dim dateRefDate1 As Date
        ' The number of days from the reference date to now, shown only in the status text of the
        ' first pass. For example, a run 10 days after the reference date shows 10.
        Dim intDaysSince As Long
        'Check the current month return a LOD date against the current year or the previous year.
        If Month(DateTime.Now) = 1 Or Month(DateTime.Now) = 2 Then
            ' In month 1 or 2 the current year's day 1 of month 3 is still ahead, so the previous
            ' year is used to keep intDaysSince positive.
            strYear = Year(DateTime.Now.Date) - 1
            dateRefDate1 = New Date(strYear, 3, 1)
            ' DateDiff by day counts the days from the reference date to now. Both branches
            ' compute this the same way and differ only in the year chosen.
            intDaysSince = DateDiff(DateInterval.Day, dateRefDate1, Date.Now)
        Else
            ' From month 3 onward, the current year's reference date has already passed.
            strYear = Year(DateTime.Now.Date)
            dateRefDate1 = New Date(strYear, 3, 1)
            intDaysSince = DateDiff(DateInterval.Day, dateRefDate1, Date.Now)
        End If


        ' The Finally block at the end of this Try closes and disposes all eight connections and
        ' resets the main form's status. It runs on normal completion, on an exception, and on
        ' every Exit Sub inside this block. Any of those early exits also skips the dataset Fill
        ' after End Try.
        Try
            ' All eight connections are opened at the start. If any Open fails, control goes
            ' straight to the Finally block and the exception leaves Load.
            linkEnterprise08.Open()
            linkEnterprise08a.Open()
            linkEnterprise08b.Open()
            linkEnterprise08c.Open()
            linkEnterprise08d.Open()
            linkEnterprise08e.Open()
            linkEnterprise08f.Open()
            linkReports4.Open()
            ' Each command gets its own connection, so a reader left open on one connection never
            ' blocks the write command or another reader.
            commandEnterprise08.Connection = linkEnterprise08
            commandEnterprise08ht.Connection = linkEnterprise08a
            commandEnterprise08lt.Connection = linkEnterprise08b
            commandEnterprise08SOH.Connection = linkEnterprise08c
            commandEnterprise08gSOH.Connection = linkEnterprise08d
            commandEnterprise08OW.Connection = linkEnterprise08e
            commandEnterprise08AS.Connection = linkEnterprise08f
            commandReports4.Connection = linkReports4

            'Load Retail SOH.
            commandEnterprise08ht.CommandText = "SELECT PM_PRODUCTCODE, Max(CT_NAME), Max(CT_TYPE), Max(PM_USERFIELD1), Max(PM_CATEGORY_ID4), Max(PB_NAME), Max(PM_CAPTUREDATE), Max(PM_DESCRIPTION), Max(PM_USERFIELD2), Max(PM_CURRENTCOSTPRICE), Max(PM_STDSELLINGPRICE), Max(UF_NAME), Sum(coalesce(PL_QTYONHAND, 0)), Sum(coalesce(PL_SALES_QTY_YTD, 0)), Sum(coalesce(PL_SALES_VALUE_YTD, 0)), Sum(coalesce(PL_QTYINTRANSIT, 0)) FROM PRODUCTS LEFT OUTER JOIN PRODUCT_USER_FIELDS ON (PM_USERFIELD1 = UF_ID) LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) LEFT OUTER JOIN PRODUCT_BRANDS ON (PM_BRAND_ID = PB_ID) LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (33) AND PM_PRODUCTCODE = PL_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2=''))), CATEGORY WHERE PM_CATEGORY_ID1 = CT_CODE AND CT_TYPE = 0 AND (ps_allowedit <> 1) GROUP BY PM_PRODUCTCODE ORDER BY PM_PRODUCTCODE"
            commandEnterprise08gSOH.CommandText = "SELECT PM_PRODUCTCODE, Max(CT_NAME), Max(CT_TYPE), Max(PM_USERFIELD1), Max(PM_CATEGORY_ID4), Max(PB_NAME), Max(PM_CAPTUREDATE), Max(PM_DESCRIPTION), Max(PM_USERFIELD2), Max(PM_CURRENTCOSTPRICE), Max(PM_STDSELLINGPRICE), Max(UF_NAME), Sum(coalesce(PL_QTYONHAND, 0)), Sum(coalesce(PL_SALES_QTY_YTD, 0)), Sum(coalesce(PL_SALES_VALUE_YTD, 0)), Sum(coalesce(PL_QTYINTRANSIT, 0)) FROM PRODUCTS LEFT OUTER JOIN PRODUCT_USER_FIELDS ON (PM_USERFIELD1 = UF_ID) LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (" & strTraStoreID & ",36,33,49) AND PM_PRODUCTCODE = PL_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2=''))), CATEGORY, PRODUCT_BRANDS WHERE PM_CATEGORY_ID1 = CT_CODE AND CT_TYPE = 0 AND (ps_allowedit <> 1) GROUP BY PM_PRODUCTCODE ORDER BY PM_PRODUCTCODE"
            'Load Global SOH.
            commandEnterprise08SOH.CommandText = "SELECT PM_PRODUCTCODE, Max(CT_NAME), Max(CT_TYPE), Max(PM_USERFIELD1), Max(PM_CATEGORY_ID4), Max(PB_NAME), Max(PM_CAPTUREDATE), Max(PM_DESCRIPTION), Max(PM_USERFIELD2), Max(PM_CURRENTCOSTPRICE), Max(PM_STDSELLINGPRICE), Max(UF_NAME), Sum(coalesce(PL_QTYONHAND, 0)), Sum(coalesce(PL_SALES_QTY_YTD, 0)), Sum(coalesce(PL_SALES_VALUE_YTD, 0)), Sum(coalesce(PL_QTYINTRANSIT, 0)) FROM PRODUCTS LEFT OUTER JOIN PRODUCT_USER_FIELDS ON (PM_USERFIELD1 = UF_ID) LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) LEFT OUTER JOIN PRODUCT_BRANDS ON (PM_BRAND_ID = PB_ID) LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (36) AND PM_PRODUCTCODE = PL_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2=''))), CATEGORY WHERE PM_CATEGORY_ID1 = CT_CODE AND CT_TYPE = 0 AND (ps_allowedit <> 1) GROUP BY PM_PRODUCTCODE ORDER BY PM_PRODUCTCODE"
            'Load markdown data.
            commandEnterprise08lt.CommandText = "SELECT PM_PRODUCTCODE, Max(CT_NAME), Max(CT_TYPE), Max(PM_USERFIELD1), Max(PM_CATEGORY_ID4), Max(PB_NAME), Max(PM_CAPTUREDATE), Max(PM_DESCRIPTION), Max(PM_USERFIELD2), Max(PM_CURRENTCOSTPRICE), Max(PM_STDSELLINGPRICE), Max(UF_NAME), Sum(coalesce(PL_QTYONHAND, 0)), Sum(coalesce(PL_SALES_QTY_YTD, 0)), Sum(coalesce(PL_SALES_VALUE_YTD, 0)), Sum(coalesce(PL_COST_VALUE_YTD,0)), Sum(coalesce(PL_QTYINTRANSIT, 0)), Min(PL_FIRSTSELLDATE), Max(PL_LASTSELLDATE) FROM PRODUCTS LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) LEFT OUTER JOIN PRODUCT_USER_FIELDS ON (PM_USERFIELD1 = UF_ID) LEFT OUTER JOIN PRODUCT_BRANDS ON (PM_BRAND_ID = PB_ID) LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (" & strTraStoreID & ") AND PM_PRODUCTCODE = PL_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2=''))), CATEGORY WHERE PM_CATEGORY_ID1 = CT_CODE AND CT_TYPE = 0 AND (ps_allowedit <> 1) GROUP BY PM_PRODUCTCODE ORDER BY PM_PRODUCTCODE"
            'Load 1 week sales.
            commandEnterprise08OW.CommandText = "SELECT MAX(TT_NAME) AS TT_NAME, MAX(TH_TYPE) AS TH_TYPE, MAX(TH_TRANSACTION_DATE) AS TH_TRANSACTION_DATE, MAX(CAST(SUBSTRING(TH_TRANSACTION_DATE FROM 1 FOR 7) || '-01' AS DATE)) AS TH_TRANSACTION_MONTH, MAX(RG_NAME) AS RG_NAME, MAX(ST_NAME || ST_ID) AS ST_NAME_ST_ID, MAX(ST_ID) AS ST_ID, MAX(ST_NAME) AS ST_NAME, MAX(DC_NAME || DC_ID) AS DC_NAME_DC_ID, MAX(DC_ID) AS DC_ID, MAX(DC_NAME) AS DC_NAME, MAX(WK_NAME || (WK_STORE_ID * 10000 + WK_ID)) AS WK_NAME_WK_STORE_ID_WK_ID, MAX(WK_NAME) AS WK_NAME, MAX(US_NAME || (US_STORE_ID * 10000 + US_ID)) AS US_NAME_US_STORE_ID_US_ID, MAX(US_NAME) AS US_NAME, MAX(SR_NAME || (SR_STORE_ID * 10000 + SR_ID)) AS SR_NAME_SR_STORE_ID_SR_ID, MAX(SR_NAME) AS SR_NAME, MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, MAX(LC_NAME) AS LC_NAME, MAX(TD_ITEMTYPE) AS PM_ITEMTYPE, MAX(PK_QTY) AS PK_QTY, MAX(C1.CT_NAME || ' (' || TD_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, MAX(C2.CT_NAME || ' (' || TD_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, MAX(C3.CT_NAME || ' (' || TD_CATEGORY_ID3 || ')') AS C3_CT_NAME_C3_CT_CODE, MAX(C4.CT_NAME || ' (' || TD_CATEGORY_ID4 || ')') AS C4_CT_NAME_C4_CT_CODE, MAX(TD_CATEGORY_ID1) AS C1_CAT_CODE, MAX(TD_CATEGORY_ID2) AS C2_CAT_CODE, MAX(TD_CATEGORY_ID3) AS C3_CAT_CODE, MAX(TD_CATEGORY_ID4) AS C4_CAT_CODE, TD_PRODUCTCODE AS TD_PRODUCTCODE, MAX(CASE CHAR_LENGTH(TD_SUB_TYPE1) WHEN 0 THEN TD_DESCRIPTION ELSE SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' END) AS TD_DESCRIPTION, MAX(TD_PRODUCTCODE || ' - ' || (CASE CHAR_LENGTH(TD_SUB_TYPE1) WHEN 0 THEN TD_DESCRIPTION ELSE SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' END)) AS TD_PRODUCTCODE_TD_DESCRIPTION, SUM(-TD_SIGN * TD_QTY * TD_PACK_QTY) AS TD_LINE_QTY, SUM(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) - (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00)) AS TD_LINE_VALUE, SUM(-TD_SIGN * (CASE TH_TRANSACTION_TAX_TYPE WHEN 0 THEN TD_DISCOUNT_AMOUNT +(TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 0.0 ELSE TD_DISCOUNT_AMOUNT + TD_LINE_VALUE_EXCLUSIVE * 00.00 END)) AS TD_DISCOUNT_AMOUNT, SUM(CAST(-TD_SIGN * (TD_LINE_TAX - TD_LINE_TAX * 00.00) AS NUMERIC(18,2))) AS TD_LINE_TAX, SUM(CAST(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) AS NUMERIC(18,2))) AS TD_LINE_VALUE_EXCLUSIVE, SUM(-TD_SIGN * TD_COST_VALUE) AS TD_COST_VALUE, MAX(TD_LOCATION_ID) AS TD_LOCATION_ID, MAX(TD_SUB_TYPE1) AS TD_SUB_TYPE1, MAX(TD_SUB_TYPE2) AS TD_SUB_TYPE2, SUM(CAST(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) - TD_COST_VALUE) AS NUMERIC(18,2))) AS TD_GROSS_PROFIT, /* MAX((SELECT (PXC_COLOUR_DESCRIPTION) FROM PRODUCT_COLOUR WHERE PXC_PRODUCTCODE=D.TD_PRODUCTCODE AND PXC_COLOURCODE=D.TD_SUB_TYPE1) || ' - ' || TD_SUB_TYPE1) AS COLOURNAME, MAX((SELECT (PXS_SIZE_DESCRIPTION) FROM PRODUCT_SIZE WHERE PXS_PRODUCTCODE=D.TD_PRODUCTCODE AND PXS_SIZECODE=D.TD_SUB_TYPE2) || ' - ' || TD_SUB_TYPE2) AS SIZENAME, //MAX((SELECT MAX (CL_DESCRIPTION) FROM COLOUR_TYPES WHERE CL_CODE=D.TD_SUB_TYPE1 GROUP BY CL_CODE) || ' - ' || TD_SUB_TYPE1) AS COLOURNAME, //MAX((SELECT MAX (SZ_DESCRIPTION) FROM SIZE_TYPES WHERE SZ_CODE=D.TD_SUB_TYPE2 GROUP BY SZ_CODE) || ' - ' || TD_SUB_TYPE2) AS SIZENAME */ MAX(PB_NAME) AS PB_NAME, MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID, MAX(U1.UF_ID) AS U1_UF_ID, MAX(U1.UF_NAME) AS U1_UF_NAME FROM SALES_TRANSACTION_HEADER JOIN TRANSACTION_TYPES ON (TT_ID=TH_TYPE) LEFT OUTER JOIN STORES ON (ST_ID=TH_STORE_ID) LEFT OUTER JOIN DECORATORS ON (DC_ID=TH_DECORATOR_ID) LEFT OUTER JOIN REGIONS ON (RG_ID=ST_REGION_ID) LEFT OUTER JOIN WORKSTATION_SETUP ON (WK_ID=TH_WORKSTATION_ID AND WK_STORE_ID=TH_STORE_ID) LEFT OUTER JOIN USERS ON (US_ID=TH_USER_ID AND US_STORE_ID=TH_STORE_ID) JOIN SALES_TRANSACTION_DETAIL AS D ON (TD_TYPE=TH_TYPE AND TD_STORE_ID=TH_STORE_ID AND TD_DOCUMENT_ID=TH_ID) LEFT OUTER JOIN LOCATIONS ON (LC_ID=TD_LOCATION_ID) LEFT OUTER JOIN SALES_REPS ON (SR_ID=TD_SALESREP_ID AND SR_STORE_ID=TH_STORE_ID) LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=TD_PRODUCTCODE AND PK_COSTINGPACK <> 0) LEFT OUTER JOIN CATEGORY AS C1 ON (C1.CT_CODE=TD_CATEGORY_ID1 AND C1.CT_TYPE='0') LEFT OUTER JOIN CATEGORY AS C2 ON (C2.CT_CODE=TD_CATEGORY_ID2 AND C2.CT_TYPE='1') LEFT OUTER JOIN CATEGORY AS C3 ON (C3.CT_CODE=TD_CATEGORY_ID3 AND C3.CT_TYPE='2') LEFT OUTER JOIN CATEGORY AS C4 ON (C4.CT_CODE=TD_CATEGORY_ID4 AND C4.CT_TYPE='3') LEFT OUTER JOIN PRODUCTS ON (PM_PRODUCTCODE=TD_PRODUCTCODE) LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) WHERE TH_STORE_ID IN (" & strTraStoreID & ") AND TH_TYPE IN (0,1,2,3,34,35) AND (TH_TRANSACTION_DATE > '" & Format(CDate(strDateFrom), "yyyy-MM-dd") & "' OR (TH_TRANSACTION_DATE = '" & Format(CDate(strDateFrom), "yyyy-MM-dd") & "' AND TH_TRANSACTION_TIME >= '" & strTimeFrom & "')) AND (TH_TRANSACTION_DATE < '" & Format(CDate(strDateTo), "yyyy-MM-dd") & "' OR (TH_TRANSACTION_DATE = '" & Format(CDate(strDateTo), "yyyy-MM-dd") & "' AND TH_TRANSACTION_TIME <= '" & strTimeTo & "')) GROUP BY TD_PRODUCTCODE ORDER BY MAX(TD_PRODUCTCODE), MAX((SELECT (PXC_COLOUR_DESCRIPTION) FROM PRODUCT_COLOUR WHERE PXC_PRODUCTCODE=D.TD_PRODUCTCODE AND PXC_COLOURCODE=D.TD_SUB_TYPE1)), MAX((SELECT (PXS_SORT) FROM PRODUCT_SIZE WHERE PXS_PRODUCTCODE=D.TD_PRODUCTCODE AND PXS_SIZECODE=D.TD_SUB_TYPE2))"
            'Load all sales.
            commandEnterprise08AS.CommandText = "SELECT MAX(TT_NAME) AS TT_NAME, MAX(TH_TYPE) AS TH_TYPE, MAX(TH_TRANSACTION_DATE) AS TH_TRANSACTION_DATE, MAX(CAST(SUBSTRING(TH_TRANSACTION_DATE FROM 1 FOR 7) || '-01' AS DATE)) AS TH_TRANSACTION_MONTH, MAX(RG_NAME) AS RG_NAME, MAX(ST_NAME || ST_ID) AS ST_NAME_ST_ID, MAX(ST_ID) AS ST_ID, MAX(ST_NAME) AS ST_NAME, MAX(DC_NAME || DC_ID) AS DC_NAME_DC_ID, MAX(DC_ID) AS DC_ID, MAX(DC_NAME) AS DC_NAME, MAX(WK_NAME || (WK_STORE_ID * 10000 + WK_ID)) AS WK_NAME_WK_STORE_ID_WK_ID, MAX(WK_NAME) AS WK_NAME, MAX(US_NAME || (US_STORE_ID * 10000 + US_ID)) AS US_NAME_US_STORE_ID_US_ID, MAX(US_NAME) AS US_NAME, MAX(SR_NAME || (SR_STORE_ID * 10000 + SR_ID)) AS SR_NAME_SR_STORE_ID_SR_ID, MAX(SR_NAME) AS SR_NAME, MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, MAX(LC_NAME) AS LC_NAME, MAX(TD_ITEMTYPE) AS PM_ITEMTYPE, MAX(PK_QTY) AS PK_QTY, MAX(C1.CT_NAME || ' (' || TD_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, MAX(C2.CT_NAME || ' (' || TD_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, MAX(C3.CT_NAME || ' (' || TD_CATEGORY_ID3 || ')') AS C3_CT_NAME_C3_CT_CODE, MAX(C4.CT_NAME || ' (' || TD_CATEGORY_ID4 || ')') AS C4_CT_NAME_C4_CT_CODE, MAX(TD_CATEGORY_ID1) AS C1_CAT_CODE, MAX(TD_CATEGORY_ID2) AS C2_CAT_CODE, MAX(TD_CATEGORY_ID3) AS C3_CAT_CODE, MAX(TD_CATEGORY_ID4) AS C4_CAT_CODE, TD_PRODUCTCODE AS TD_PRODUCTCODE, MAX(CASE CHAR_LENGTH(TD_SUB_TYPE1) WHEN 0 THEN TD_DESCRIPTION ELSE SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' END) AS TD_DESCRIPTION, MAX(TD_PRODUCTCODE || ' - ' || (CASE CHAR_LENGTH(TD_SUB_TYPE1) WHEN 0 THEN TD_DESCRIPTION ELSE SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' END)) AS TD_PRODUCTCODE_TD_DESCRIPTION, SUM(-TD_SIGN * TD_QTY * TD_PACK_QTY) AS TD_LINE_QTY, SUM(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) - (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00)) AS TD_LINE_VALUE, SUM(-TD_SIGN * (CASE TH_TRANSACTION_TAX_TYPE WHEN 0 THEN TD_DISCOUNT_AMOUNT +(TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 0.0 ELSE TD_DISCOUNT_AMOUNT + TD_LINE_VALUE_EXCLUSIVE * 00.00 END)) AS TD_DISCOUNT_AMOUNT, SUM(CAST(-TD_SIGN * (TD_LINE_TAX - TD_LINE_TAX * 00.00) AS NUMERIC(18,2))) AS TD_LINE_TAX, SUM(CAST(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) AS NUMERIC(18,2))) AS TD_LINE_VALUE_EXCLUSIVE, SUM(-TD_SIGN * TD_COST_VALUE) AS TD_COST_VALUE, MAX(TD_LOCATION_ID) AS TD_LOCATION_ID, MAX(TD_SUB_TYPE1) AS TD_SUB_TYPE1, MAX(TD_SUB_TYPE2) AS TD_SUB_TYPE2, SUM(CAST(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) - TD_COST_VALUE) AS NUMERIC(18,2))) AS TD_GROSS_PROFIT, /* MAX((SELECT (PXC_COLOUR_DESCRIPTION) FROM PRODUCT_COLOUR WHERE PXC_PRODUCTCODE=D.TD_PRODUCTCODE AND PXC_COLOURCODE=D.TD_SUB_TYPE1) || ' - ' || TD_SUB_TYPE1) AS COLOURNAME, MAX((SELECT (PXS_SIZE_DESCRIPTION) FROM PRODUCT_SIZE WHERE PXS_PRODUCTCODE=D.TD_PRODUCTCODE AND PXS_SIZECODE=D.TD_SUB_TYPE2) || ' - ' || TD_SUB_TYPE2) AS SIZENAME, //MAX((SELECT MAX (CL_DESCRIPTION) FROM COLOUR_TYPES WHERE CL_CODE=D.TD_SUB_TYPE1 GROUP BY CL_CODE) || ' - ' || TD_SUB_TYPE1) AS COLOURNAME, //MAX((SELECT MAX (SZ_DESCRIPTION) FROM SIZE_TYPES WHERE SZ_CODE=D.TD_SUB_TYPE2 GROUP BY SZ_CODE) || ' - ' || TD_SUB_TYPE2) AS SIZENAME */ MAX(PB_NAME) AS PB_NAME, MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID, MAX(U1.UF_ID) AS U1_UF_ID, MAX(U1.UF_NAME) AS U1_UF_NAME FROM SALES_TRANSACTION_HEADER JOIN TRANSACTION_TYPES ON (TT_ID=TH_TYPE) LEFT OUTER JOIN STORES ON (ST_ID=TH_STORE_ID) LEFT OUTER JOIN DECORATORS ON (DC_ID=TH_DECORATOR_ID) LEFT OUTER JOIN REGIONS ON (RG_ID=ST_REGION_ID) LEFT OUTER JOIN WORKSTATION_SETUP ON (WK_ID=TH_WORKSTATION_ID AND WK_STORE_ID=TH_STORE_ID) LEFT OUTER JOIN USERS ON (US_ID=TH_USER_ID AND US_STORE_ID=TH_STORE_ID) JOIN SALES_TRANSACTION_DETAIL AS D ON (TD_TYPE=TH_TYPE AND TD_STORE_ID=TH_STORE_ID AND TD_DOCUMENT_ID=TH_ID) LEFT OUTER JOIN LOCATIONS ON (LC_ID=TD_LOCATION_ID) LEFT OUTER JOIN SALES_REPS ON (SR_ID=TD_SALESREP_ID AND SR_STORE_ID=TH_STORE_ID) LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=TD_PRODUCTCODE AND PK_COSTINGPACK <> 0) LEFT OUTER JOIN CATEGORY AS C1 ON (C1.CT_CODE=TD_CATEGORY_ID1 AND C1.CT_TYPE='0') LEFT OUTER JOIN CATEGORY AS C2 ON (C2.CT_CODE=TD_CATEGORY_ID2 AND C2.CT_TYPE='1') LEFT OUTER JOIN CATEGORY AS C3 ON (C3.CT_CODE=TD_CATEGORY_ID3 AND C3.CT_TYPE='2') LEFT OUTER JOIN CATEGORY AS C4 ON (C4.CT_CODE=TD_CATEGORY_ID4 AND C4.CT_TYPE='3') LEFT OUTER JOIN PRODUCTS ON (PM_PRODUCTCODE=TD_PRODUCTCODE) LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) WHERE TH_STORE_ID <> 1 AND TH_STORE_ID <> 43 AND TH_STORE_ID <> 22 AND TH_STORE_ID <> 36 AND TH_STORE_ID <> 33 AND TH_TYPE IN (0,1,2,3,34,35) AND (TH_TRANSACTION_DATE > '" & strDateFromP & "' OR (TH_TRANSACTION_DATE = '" & strDateFromP & "' AND TH_TRANSACTION_TIME >= '" & strTimeFrom & "')) AND (TH_TRANSACTION_DATE < '" & Format(CDate(strDateToP), "yyyy-MM-dd") & "' OR (TH_TRANSACTION_DATE = '" & Format(CDate(strDateToP), "yyyy-MM-dd") & "' AND TH_TRANSACTION_TIME <= '" & strTimeTo & "')) GROUP BY TD_PRODUCTCODE ORDER BY MAX(TD_PRODUCTCODE), MAX((SELECT (PXC_COLOUR_DESCRIPTION) FROM PRODUCT_COLOUR WHERE PXC_PRODUCTCODE=D.TD_PRODUCTCODE AND PXC_COLOURCODE=D.TD_SUB_TYPE1)), MAX((SELECT (PXS_SORT) FROM PRODUCT_SIZE WHERE PXS_PRODUCTCODE=D.TD_PRODUCTCODE AND PXS_SIZECODE=D.TD_SUB_TYPE2))"
            ' Reads the staged rows back for the margin pass. Each product code was inserted only
            ' once, so Max per group returns that row's stored text. Column 14 is
            ' PL_SALES_VALUE_YTD and column 17 is PL_COST_VALUE_YTD.
            commandReports4.CommandText = "SELECT PM_PRODUCTCODE, Max(CT_NAME), Max(CT_TYPE), Max(PM_USERFIELD1), Max(PM_CATEGORY_ID4), Max(PB_NAME), Max(PM_CAPTUREDATE), Max(PM_DESCRIPTION), Max(PM_USERFIELD2), Max(PM_CURRENTCOSTPRICE), Max(PM_STDSELLINGPRICE), Max(UF_NAME), Max(PL_QTYONHAND), Max(PL_SALES_QTY_YTD), Max(PL_SALES_VALUE_YTD), Max(PL_QTYONHAND_WHS), Max(CLEARANCE_YTD), Max(PL_COST_VALUE_YTD), Max(TD_LINE_QTY), Max(SALES_MG_YTD), Max(PL_SALES_QTY_ALL), Max(PL_QTYINTRANSIT), Max(PL_QTYONHAND_GLO), Max(PL_FIRSTSELLDATE), Max(PL_LASTSELLDATE) FROM RPT_MARKDOWN GROUP BY PM_PRODUCTCODE ORDER BY PM_PRODUCTCODE"

            ' intDaysSince appears only in this label. It plays no part in any query.
            SyteRoMainForm.lblStatus.Text = "Loading markdown data and excluding sales for " & intDaysSince & " days."
            Application.DoEvents()
            ' The ledger joins in these product queries add "AND 1 = 0" to the colour and size
            ' joins, so those joins never match and PXC and PXS are always null. As a result, only
            ' ledger rows with empty PL_SUBTYPE1 and PL_SUBTYPE2 are summed. Products with no such
            ' rows get 0 through coalesce. The condition ps_allowedit <> 1 also drops products
            ' that have no status row, because a null never compares as unequal.
            readerEnterprise08lt = commandEnterprise08lt.ExecuteReader
            ' The row count drives the label and the progress bar. Maximum is set equal to Value
            ' on every row, so the bar stays full while the label shows how many rows have been
            ' processed.
            Dim intSalesRow As Integer = 0
            While readerEnterprise08lt.Read
                intSalesRow += 1

                strProductcode = readerEnterprise08lt.GetString(0)
                strType = readerEnterprise08lt.GetString(1)
                strDable = readerEnterprise08lt.GetString(2)
                strAdvisor = readerEnterprise08lt.GetString(3)
                strSeason = readerEnterprise08lt.GetString(4)
                strSuppArticle = readerEnterprise08lt.GetString(5)
                ' An empty brand name is stored as the word "None", so the report never shows a
                ' blank brand.
                If strSuppArticle = "" Then
                    strSuppArticle = "None"
                End If
                ' strDate first holds the raw capture-date text. If the DateDiff below fails, that
                ' raw text is what gets stored.
                strDate = readerEnterprise08lt.GetString(6)
                strCaptureDateD = readerEnterprise08lt.GetString(6)
                Try
                    ' DateDiff with DateInterval.Weekday counts whole weeks from now to the
                    ' capture date. A capture date three weeks in the past gives -3. That week
                    ' count, not a date, is what goes into PM_CAPTUREDATE.
                    strDate = DateDiff(DateInterval.Weekday, Now, strCaptureDateD) & ""
                Catch ex As Exception
                    ' Only the message is shown. The loop then carries on and stores the raw text
                    ' kept in strDate.
                    MessageBox.Show("Not a valid date value " & strDate & ".", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                strDescription = readerEnterprise08lt.GetString(7)
                ' Column 8 (PM_USERFIELD2) supplies the cost shown in the report. Empty text
                ' counts as zero.
                If readerEnterprise08lt.GetString(8) = "" Then
                    decCostPrice = 0
                Else
                    ' The pattern only accepts text made of digits, dots and commas. For example,
                    ' "12.50" passes, while "R12" or "12 50" stop the whole load at this row.
                    If System.Text.RegularExpressions.Regex.IsMatch(readerEnterprise08lt.GetString(8), "^[0-9.,]+$") Then
                        If readerEnterprise08lt.GetString(8).Contains(".") Then
                            ' The dot is replaced with the current culture's decimal separator
                            ' before the implicit conversion, so "12.50" becomes 12.5 whether the
                            ' machine uses a dot or a comma as its decimal separator.
                            decCostPrice = Replace(readerEnterprise08lt.GetString(8), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                        Else
                            ' Without a dot, the text is converted using the current culture.
                            ' Under a comma-decimal culture, "12,50" becomes 12.5.
                            decCostPrice = CType(readerEnterprise08lt.GetString(8), Decimal)
                        End If
                    Else
                        ' A non-numeric cost stops the whole report. Rows already inserted stay in
                        ' RPT_MARKDOWN until the form closes or the next load clears them.
                        MessageBox.Show("The truval cost for " & strProductcode & " is not a number. Please correct, update the database and restart the report.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        ' The data components are disposed here and several connections are
                        ' closed. The Exit Sub below still passes through the outer Finally block,
                        ' which closes every connection and resets the status before Load returns
                        ' without filling the report.
                        RPT_MARKDOWNTableAdapter.Dispose()
                        RPT_MARKDOWNBindingSource.Dispose()

                        linkEnterprise08.Close()
                        linkEnterprise08.Dispose()

                        linkEnterprise08a.Close()
                        linkEnterprise08a.Dispose()

                        linkEnterprise08b.Close()
                        linkEnterprise08b.Dispose()

                        linkEnterprise08e.Close()
                        linkEnterprise08e.Dispose()

                        linkReports4.Close()
                        linkReports4.Dispose()

                        SyteRoMainForm.PrgMain.Maximum = 100
                        SyteRoMainForm.PrgMain.Value = 0
                        SyteRoMainForm.lblStatus.Text = "Ready."
                        Application.DoEvents()
                        Exit Sub
                    End If
                End If
                ' Formatting with the en-ZA culture fixes the currency symbol and layout of the
                ' stored text, whatever the machine's own culture is.
                strCostPrice = decCostPrice.ToString("C", New System.Globalization.CultureInfo("en-za"))
                ' Column 9 (PM_CURRENTCOSTPRICE) goes through the same dot-to-separator parsing as
                ' the cost, but without the digit pattern check. Text that does not convert raises
                ' an exception, which leaves Load through the outer Finally block.
                If readerEnterprise08lt.GetString(9) = "" Then
                    decSellPrice = 0
                Else
                    If readerEnterprise08lt.GetString(9).Contains(".") Then
                        decSellPrice = Replace(readerEnterprise08lt.GetString(9), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Else
                        decSellPrice = CType(readerEnterprise08lt.GetString(9), Decimal)
                    End If
                End If
                strSellPrice = decSellPrice.ToString("C", New System.Globalization.CultureInfo("en-za"))
                ' decSellPrice is reused for column 10 (PM_STDSELLINGPRICE) after the column 9
                ' value has already been captured as text in strSellPrice.
                If readerEnterprise08lt.GetString(10) = "" Then
                    decSellPrice = 0
                Else
                    If readerEnterprise08lt.GetString(10).Contains(".") Then
                        decSellPrice = Replace(readerEnterprise08lt.GetString(10), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Else
                        decSellPrice = CType(readerEnterprise08lt.GetString(10), Decimal)
                    End If
                End If
                strSPHighC = decSellPrice.ToString("C", New System.Globalization.CultureInfo("en-za"))
                ' Contains and Replace both match case-sensitively. Every occurrence of "MARKDOWN
                ' " with its trailing space is removed, so "MARKDOWN 30%" becomes "30%". A status
                ' name without that exact prefix is stored unchanged.
                If readerEnterprise08lt.GetString(11).Contains("MARKDOWN") Then
                    strStatus = Replace(readerEnterprise08lt.GetString(11), "MARKDOWN ", "")
                Else
                    strStatus = readerEnterprise08lt.GetString(11)
                End If
                ' Column 12 is the summed on-hand quantity for the selected store.
                strOnHand = readerEnterprise08lt.GetString(12)
                If IsDBNull(strOnHand) Or IsNothing(strOnHand) Or strOnHand = "" Then
                    strOnHand = "0"
                End If
                ' This compares text, not numbers. Under binary text comparison "-3" sorts before
                ' "0" because '-' comes before '0', so negative quantities are stored as "0",
                ' while "12" stays "12".
                If strOnHand < "0" Then
                    strOnHand = "0"
                End If
                ' Column 13 is the summed year-to-date sales quantity. Empty text becomes "0", but
                ' unlike on-hand, negative values are kept.
                strYTD = readerEnterprise08lt.GetString(13)
                If IsDBNull(strYTD) Or IsNothing(strYTD) Or strYTD = "" Then
                    strYTD = "0"
                End If
                ' Column 17 is the earliest first-sell date for the product. Empty or unparseable
                ' text is stored as "No Data" rather than a date.
                If readerEnterprise08lt.GetString(17) = "" Or Not IsDate(readerEnterprise08lt.GetString(17)) = True Then
                    strSPLow = "No Data"
                Else
                    ' Dates on or before the fixed cutoff literal are stored as the marker "Date
                    ' Low" instead of being formatted.
                    If Not CDate(readerEnterprise08lt.GetString(17)) > CDate("1899/12/30") Then
                        strSPLow = "Date Low"
                    Else
                        ' A valid date is written out as a short date in the current culture.
                        strSPLowD = CType(readerEnterprise08lt.GetString(17), Date)
                        If IsDate(readerEnterprise08lt.GetString(17)) Then
                            strSPLowD = CType(readerEnterprise08lt.GetString(17), Date)
                            strSPLow = FormatDateTime(strSPLowD, DateFormat.ShortDate)
                        Else
                            strSPLow = "Date Error"
                        End If
                    End If
                End If
                ' Column 18, the latest last-sell date, follows the same three outcomes as column
                ' 17: "No Data", "Date Low" or a short date. The result is written to
                ' PL_LASTSELLDATE.
                If readerEnterprise08lt.GetString(18) = "" Or Not IsDate(readerEnterprise08lt.GetString(18)) = True Then
                    strSPHigh = "No Data"
                Else
                    If Not CDate(readerEnterprise08lt.GetString(18)) > CDate("1899/12/30") Then
                        strSPHigh = "Date Low"
                    Else
                        strSPHighD = CType(readerEnterprise08lt.GetString(18), Date)
                        If IsDate(readerEnterprise08lt.GetString(18)) Then
                            strSPHighD = CType(readerEnterprise08lt.GetString(18), Date)

                            strSPHigh = FormatDateTime(strSPHighD, DateFormat.ShortDate)
                        Else
                            strSPHigh = "Date Error"
                        End If
                    End If
                End If
                ' Column 14 is the year-to-date sales value. It is parsed the same way as the
                ' prices and stored as en-ZA currency text in PL_SALES_VALUE_YTD. The margin pass
                ' later reads it back.
                If readerEnterprise08lt.GetString(14) = "" Then
                    decYTD = 0
                Else
                    If readerEnterprise08lt.GetString(14).Contains(".") Then
                        decYTD = Replace(readerEnterprise08lt.GetString(14), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Else
                        decYTD = CType(readerEnterprise08lt.GetString(14), Decimal)
                    End If
                End If
                strYTDS = decYTD.ToString("C", New System.Globalization.CultureInfo("en-za"))
                ' The denominator is current stock plus units sold. With 30 on hand and 10 sold,
                ' it is 40 and the sell-through is 10 / 40 = 0.25, which FormatPercent writes as
                ' 25 percent with two decimals.
                dblSOHQty = CType(strOnHand, Double) + CType(strYTD, Double)
                ' Double division does not throw. When both on-hand and sales are 0, the result is
                ' NaN rather than an exception, and the "NaN" text check below replaces it with a
                ' zero percentage literal.
                dblSellThru = CType(strYTD, Double) / dblSOHQty
                If IsDBNull(dblSellThru) Or IsNothing(dblSellThru) Then
                    dblSellThru = 0
                End If
                strSellThru = FormatPercent(dblSellThru, 2).ToString()
                If strSellThru = "NaN" Then
                    strSellThru = "0,00%"
                End If
                ' Column 15 is the year-to-date cost value and column 16 the summed in-transit
                ' quantity. They are stored in PL_COST_VALUE_YTD and PL_QTYINTRANSIT. The
                ' in-transit quantity is read as-is, with no empty or negative handling.
                If readerEnterprise08lt.GetString(15) = "" Then
                    decMarkDisc = 0
                Else
                    If readerEnterprise08lt.GetString(15).Contains(".") Then
                        decMarkDisc = Replace(readerEnterprise08lt.GetString(15), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    Else
                        decMarkDisc = CType(readerEnterprise08lt.GetString(15), Decimal)
                    End If
                End If
                strMarkDisc = decMarkDisc.ToString("C", New System.Globalization.CultureInfo("en-za"))
                strMarkQty = readerEnterprise08lt.GetString(16)

                ' Any insert failure stops the whole load at that row. Rows already inserted
                ' remain in the table.
                Try
                    ' Clearing is required because the same command object carries parameters from
                    ' the previous row or pass. Without it, duplicate parameter names would pile
                    ' up.
                    commandEnterprise08.Parameters.Clear()
                    ' Columns left out of this insert are filled by later passes:
                    ' PL_QTYONHAND_WHS, TD_LINE_QTY, PL_QTYONHAND_GLO, PL_SALES_QTY_ALL and
                    ' SALES_MG_YTD.
                    commandEnterprise08.CommandText = "INSERT INTO RPT_MARKDOWN (PM_PRODUCTCODE, CT_NAME, CT_TYPE, PM_USERFIELD1, PM_CATEGORY_ID4, PB_NAME, PM_CAPTUREDATE, PM_DESCRIPTION, PM_USERFIELD2, PM_CURRENTCOSTPRICE, PM_STDSELLINGPRICE, UF_NAME, PL_QTYONHAND, PL_SALES_QTY_YTD, PL_SALES_VALUE_YTD, CLEARANCE_YTD, PL_COST_VALUE_YTD, PL_QTYINTRANSIT, PL_FIRSTSELLDATE, PL_LASTSELLDATE) values(@PM_PRODUCTCODE, @CT_NAME, @CT_TYPE, @PM_USERFIELD1, @PM_CATEGORY_ID4, @PB_NAME, @PM_CAPTUREDATE, @PM_DESCRIPTION, @PM_USERFIELD2, @PM_CURRENTCOSTPRICE, @PM_STDSELLINGPRICE, @UF_NAME, @PL_QTYONHAND, @PL_SALES_QTY_YTD, @PL_SALES_VALUE_YTD, @CLEARANCE_YTD, @PL_COST_VALUE_YTD, @PL_QTYINTRANSIT, @PL_FIRSTSELLDATE, @PL_LASTSELLDATE)"
                    commandEnterprise08.Parameters.AddWithValue("@PM_PRODUCTCODE", strProductcode)
                    commandEnterprise08.Parameters.AddWithValue("@CT_NAME", strType)
                    commandEnterprise08.Parameters.AddWithValue("@CT_TYPE", strDable)
                    commandEnterprise08.Parameters.AddWithValue("@PM_USERFIELD1", strAdvisor)
                    commandEnterprise08.Parameters.AddWithValue("@PM_CATEGORY_ID4", strSeason)
                    commandEnterprise08.Parameters.AddWithValue("@PB_NAME", strSuppArticle)
                    ' PM_CAPTUREDATE receives the week count worked out from the capture date, not
                    ' the date itself.
                    commandEnterprise08.Parameters.AddWithValue("@PM_CAPTUREDATE", strDate)
                    commandEnterprise08.Parameters.AddWithValue("@PM_DESCRIPTION", strDescription)
                    ' The prices shift one column along on insert. Source column 8 goes into
                    ' PM_USERFIELD2, column 9 into PM_CURRENTCOSTPRICE, and column 10 into
                    ' PM_STDSELLINGPRICE, each as en-ZA currency text.
                    commandEnterprise08.Parameters.AddWithValue("@PM_USERFIELD2", strCostPrice)
                    commandEnterprise08.Parameters.AddWithValue("@PM_CURRENTCOSTPRICE", strSellPrice)
                    commandEnterprise08.Parameters.AddWithValue("@PM_STDSELLINGPRICE", strSPHighC)
                    commandEnterprise08.Parameters.AddWithValue("@UF_NAME", strStatus)
                    commandEnterprise08.Parameters.AddWithValue("@PL_QTYONHAND", strOnHand)
                    commandEnterprise08.Parameters.AddWithValue("@PL_SALES_QTY_YTD", strYTD)
                    commandEnterprise08.Parameters.AddWithValue("@PL_SALES_VALUE_YTD", strYTDS)
                    ' CLEARANCE_YTD receives the sell-through percentage text worked out above.
                    commandEnterprise08.Parameters.AddWithValue("@CLEARANCE_YTD", strSellThru)
                    commandEnterprise08.Parameters.AddWithValue("@PL_COST_VALUE_YTD", strMarkDisc)
                    commandEnterprise08.Parameters.AddWithValue("@PL_QTYINTRANSIT", strMarkQty)
                    commandEnterprise08.Parameters.AddWithValue("@PL_FIRSTSELLDATE", strSPLow)
                    commandEnterprise08.Parameters.AddWithValue("@PL_LASTSELLDATE", strSPHigh)
                    commandEnterprise08.ExecuteNonQuery()

                    ' The row count is added to the label so progress can be seen while the bar
                    ' stays full.
                    SyteRoMainForm.lblStatus.Text = "Loading markdown data and excluding sales for " & intDaysSince & " days. " & intSalesRow
                    SyteRoMainForm.PrgMain.Maximum = intSalesRow
                    SyteRoMainForm.PrgMain.Value = intSalesRow
                    Application.DoEvents()
                Catch ex As System.Exception
                    ' The message lists this row's converted values to help find the bad data. The
                    ' reader and its connection are closed before Exit Sub, and the outer Finally
                    ' block still runs.
                    MessageBox.Show("Errors where detected in this line:" & vbCrLf & strProductcode & " - " & strType & " - " & strDable & " - " & strAdvisor & " - " & strSeason & " - " & strSuppArticle & " - " & strDate & " - " & strDescription & " - " & strCostPrice & " - " & strSellPrice & " - " & strSPHighC & " - " & strStatus & " -" & strOnHand & " - " & strYTD & vbCrLf & ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    readerEnterprise08lt.Close()
                    linkEnterprise08b.Close()
                    linkEnterprise08b.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Application.DoEvents()
                    Exit Sub
                End Try

            End While
            ' The reader must be closed before its connection is released. This pass is complete
            ' once every product row has been inserted.
            readerEnterprise08lt.Close()
            linkEnterprise08b.Close()
            linkEnterprise08b.Dispose()
            SyteRoMainForm.PrgMain.Value = 0

            'Get Retail SOH.

            SyteRoMainForm.lblStatus.Text = "Loading Retail SOH."
            Application.DoEvents()
            ' This pass reads the summed ledger on-hand for store 33 only. It is written to
            ' PL_QTYONHAND_WHS, and the pass also resets TD_LINE_QTY to '0'.
            readerEnterprise08ht = commandEnterprise08ht.ExecuteReader
            Dim intRetailRow As Integer = 0
            While readerEnterprise08ht.Read
                intRetailRow += 1

                ' Only column 0 (product code) and column 12 (summed on-hand) are used from this
                ' query.
                strProductcode = readerEnterprise08ht.GetString(0)
                strOnHandWHS = readerEnterprise08ht.GetString(12)
                If IsDBNull(strOnHandWHS) Or IsNothing(strOnHandWHS) Or strOnHandWHS = "" Then
                    strOnHandWHS = "0"
                End If
                ' This is the same text comparison as in the first pass: values beginning with '-'
                ' are stored as "0".
                If strOnHandWHS < "0" Then
                    strOnHandWHS = "0"
                End If

                Try
                    commandEnterprise08.Parameters.Clear()
                    ' Setting TD_LINE_QTY to '0' here means that products with no sales in the
                    ' one-week pass below show 0 instead of a null.
                    commandEnterprise08.CommandText = "update RPT_MARKDOWN set PL_QTYONHAND_WHS=@PL_QTYONHAND_WHS, TD_LINE_QTY='0' WHERE PM_PRODUCTCODE =@PM_PRODUCTCODE"
                    commandEnterprise08.Parameters.AddWithValue("@PL_QTYONHAND_WHS", strOnHandWHS)
                    commandEnterprise08.Parameters.AddWithValue("@PM_PRODUCTCODE", strProductcode)
                    commandEnterprise08.ExecuteNonQuery()
                    SyteRoMainForm.lblStatus.Text = "Loading Retail SOH. " & intRetailRow
                    SyteRoMainForm.PrgMain.Maximum = intRetailRow
                    SyteRoMainForm.PrgMain.Value = intRetailRow
                    Application.DoEvents()
                Catch ex As Exception
                    ' Any update failure stops the load. The remaining passes do not run, and the
                    ' outer Finally block closes every connection.
                    MessageBox.Show("Errors where detected in this line:" & vbCrLf & strOnHandWHS & vbCrLf & ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    readerEnterprise08ht.Close()
                    linkEnterprise08a.Close()
                    linkEnterprise08a.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Exit Sub
                End Try
            End While
            ' The pass is complete once every matching product has had its retail on-hand written.
            readerEnterprise08ht.Close()
            linkEnterprise08a.Close()
            linkEnterprise08a.Dispose()
            SyteRoMainForm.PrgMain.Value = 0

            'Get Global SOH.

            SyteRoMainForm.lblStatus.Text = "Loading Global SOH."
            Application.DoEvents()
            ' This pass sums ledger on-hand for store 36 only and writes it to PL_QTYONHAND_GLO.
            ' The query uses the same empty-subtype ledger matching as the earlier product
            ' queries.
            readerEnterprise08SOH = commandEnterprise08SOH.ExecuteReader
            Dim intGlobalRow As Integer = 0
            While readerEnterprise08SOH.Read
                intGlobalRow += 1

                strProductcode = readerEnterprise08SOH.GetString(0)
                ' Column 12 again holds the summed on-hand quantity, this time for the store 36
                ' ledger.
                strOnHandGLO = readerEnterprise08SOH.GetString(12)
                If IsDBNull(strOnHandGLO) Or IsNothing(strOnHandGLO) Or strOnHandGLO = "" Then
                    strOnHandGLO = "0"
                End If
                If strOnHandGLO < "0" Then
                    strOnHandGLO = "0"
                End If

                Try
                    commandEnterprise08.Parameters.Clear()
                    ' Only products already staged are updated. Codes from this query that were
                    ' never inserted affect zero rows.
                    commandEnterprise08.CommandText = "update RPT_MARKDOWN set PL_QTYONHAND_GLO=@PL_QTYONHAND_GLO WHERE PM_PRODUCTCODE =@PM_PRODUCTCODE"
                    commandEnterprise08.Parameters.AddWithValue("@PL_QTYONHAND_GLO", strOnHandGLO)
                    commandEnterprise08.Parameters.AddWithValue("@PM_PRODUCTCODE", strProductcode)
                    commandEnterprise08.ExecuteNonQuery()
                    SyteRoMainForm.lblStatus.Text = "Loading Global SOH. " & intGlobalRow
                    SyteRoMainForm.PrgMain.Maximum = intGlobalRow
                    SyteRoMainForm.PrgMain.Value = intGlobalRow
                    Application.DoEvents()
                Catch ex As Exception
                    MessageBox.Show("Errors where detected in this line:" & vbCrLf & strProductcode & vbCrLf & ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    readerEnterprise08SOH.Close()
                    linkEnterprise08c.Close()
                    linkEnterprise08c.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Exit Sub
                End Try
            End While
            ' Once every product's global on-hand has been written, the next pass moves from
            ' ledger totals to sales transactions.
            readerEnterprise08SOH.Close()
            linkEnterprise08c.Close()
            linkEnterprise08c.Dispose()
            SyteRoMainForm.PrgMain.Value = 0

            'Get 1 week sales.

            SyteRoMainForm.lblStatus.Text = "Loading 1 week sales."
            Application.DoEvents()
            ' This pass sums sales transaction lines per product for the selected store(s). It
            ' covers transaction types 0 to 3, 34 and 35, from DateFrom at TimeFrom to DateTo at
            ' TimeTo. A header counts if its date is strictly inside the range, or if it falls on
            ' a boundary date with its time on the inner side of the boundary time. For example,
            ' on DateFrom only times at or after TimeFrom are included.
            readerEnterprise08OW = commandEnterprise08OW.ExecuteReader
            Dim intWeekRow As Integer = 0
            While readerEnterprise08OW.Read
                intWeekRow += 1

                ' Column 29 is TD_PRODUCTCODE and column 32 is TD_LINE_QTY, the sum of -TD_SIGN *
                ' TD_QTY * TD_PACK_QTY. A line with sign -1, quantity 2 and pack quantity 1 adds
                ' +2.
                strProductcode = readerEnterprise08OW.GetString(29)
                strLineQty = readerEnterprise08OW.GetString(32)
                If IsDBNull(strLineQty) Or IsNothing(strLineQty) Or strLineQty = "" Then
                    strLineQty = "0"
                End If
                ' A net negative quantity, for example when returns outweigh sales, is stored as
                ' "0" through the same text comparison used above.
                If strLineQty < "0" Then
                    strLineQty = "0"
                End If

                Try
                    commandEnterprise08.Parameters.Clear()
                    ' This overwrites the '0' written by the retail pass. Products with no sales
                    ' in the range keep that zero.
                    commandEnterprise08.CommandText = "update RPT_MARKDOWN set TD_LINE_QTY=@TD_LINE_QTY WHERE PM_PRODUCTCODE =@PM_PRODUCTCODE"
                    commandEnterprise08.Parameters.AddWithValue("@TD_LINE_QTY", strLineQty)
                    commandEnterprise08.Parameters.AddWithValue("@PM_PRODUCTCODE", strProductcode)
                    commandEnterprise08.ExecuteNonQuery()
                    SyteRoMainForm.lblStatus.Text = "Loading 1 week sales. " & intWeekRow
                    SyteRoMainForm.PrgMain.Maximum = intWeekRow
                    SyteRoMainForm.PrgMain.Value = intWeekRow
                    Application.DoEvents()
                Catch ex As Exception
                    MessageBox.Show("Errors where detected in this line:" & vbCrLf & strProductcode & vbCrLf & ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    readerEnterprise08OW.Close()
                    linkEnterprise08e.Close()
                    linkEnterprise08e.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Exit Sub
                End Try
            End While
            ' The one-week figures are all written before the all-sales pass, which uses a
            ' different store filter and date range.
            readerEnterprise08OW.Close()
            linkEnterprise08e.Close()
            linkEnterprise08e.Dispose()
            SyteRoMainForm.PrgMain.Value = 0

            'Get all sales.

            SyteRoMainForm.lblStatus.Text = "Loading all sales."
            Application.DoEvents()
            ' This pass sums sales for every store except a fixed list of excluded store IDs. It
            ' runs from the fixed literal start date at TimeFrom up to DateToP at TimeTo. The
            ' lower bound is inserted exactly as written in strDateFromP, while the upper bound is
            ' re-formatted as yyyy-MM-dd.
            readerEnterprise08AS = commandEnterprise08AS.ExecuteReader
            Dim intAllRow As Integer = 0
            While readerEnterprise08AS.Read
                intAllRow += 1

                ' The column positions are the same as in the one-week query: 29 for the product
                ' code and 32 for the summed line quantity.
                strProductcode = readerEnterprise08AS.GetString(29)
                strLineQty2 = readerEnterprise08AS.GetString(32)
                If IsDBNull(strLineQty2) Or IsNothing(strLineQty2) Or strLineQty2 = "" Then
                    strLineQty2 = "0"
                End If
                ' Negative net totals are stored as "0" in the same way as the one-week figures.
                If strLineQty2 < "0" Then
                    strLineQty2 = "0"
                End If

                Try
                    commandEnterprise08.Parameters.Clear()
                    ' PL_SALES_QTY_ALL stays null for staged products that had no sales in this
                    ' range, because this pass never writes a default.
                    commandEnterprise08.CommandText = "update RPT_MARKDOWN set PL_SALES_QTY_ALL=@PL_SALES_QTY_ALL WHERE PM_PRODUCTCODE =@PM_PRODUCTCODE"
                    commandEnterprise08.Parameters.AddWithValue("@PL_SALES_QTY_ALL", strLineQty2)
                    commandEnterprise08.Parameters.AddWithValue("@PM_PRODUCTCODE", strProductcode)
                    commandEnterprise08.ExecuteNonQuery()
                    SyteRoMainForm.lblStatus.Text = "Loading all sales. " & intAllRow
                    SyteRoMainForm.PrgMain.Maximum = intAllRow
                    SyteRoMainForm.PrgMain.Value = intAllRow
                    Application.DoEvents()
                Catch ex As Exception
                    MessageBox.Show("Errors where detected in this line:" & vbCrLf & strProductcode & vbCrLf & ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    readerEnterprise08AS.Close()
                    linkEnterprise08f.Close()
                    linkEnterprise08f.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Exit Sub
                End Try
            End While
            readerEnterprise08AS.Close()
            linkEnterprise08f.Close()
            linkEnterprise08f.Dispose()
            SyteRoMainForm.PrgMain.Value = 0

            'Calculate sales margin.

            SyteRoMainForm.lblStatus.Text = "Calculating sales margin."
            Application.DoEvents()
            ' This pass reads the staged rows through linkReports4 while commandEnterprise08
            ' writes updates to the same table on its own connection. The reader is therefore
            ' never shared with the writer.
            readerEnterprise08 = commandReports4.ExecuteReader
            Dim intMarginRow As Integer = 0

            While readerEnterprise08.Read
                intMarginRow += 1

                ' strCostPrice and strYTD are reused here. strCostPrice now holds the stored sales
                ' value YTD (column 14) and strYTD the stored cost value YTD (column 17).
                strProductcode = readerEnterprise08.GetString(0)
                strCostPrice = readerEnterprise08.GetString(14)
                strYTD = readerEnterprise08.GetString(17)

                ' The margin is (sales value - cost value) / sales value. With 100 sales and 60
                ' cost it is 40 / 100 = 0.4, stored as 40 percent with two decimals.
                dblSellThru = CType(strCostPrice, Double) - CType(strYTD, Double)
                ' A zero sales value makes this a Double division by zero, which gives NaN or an
                ' infinity instead of throwing. Only the "NaN" text is replaced below.
                dblSellThru = dblSellThru / CType(strCostPrice, Double)
                If IsDBNull(dblSellThru) Or IsNothing(dblSellThru) Then
                    dblSellThru = 0
                End If
                strSellThru = FormatPercent(dblSellThru, 2).ToString()
                If strSellThru = "NaN" Then
                    strSellThru = "0,00%"
                End If

                Try
                    commandEnterprise08.Parameters.Clear()
                    commandEnterprise08.CommandText = "update RPT_MARKDOWN set SALES_MG_YTD=@SALES_MG_YTD WHERE PM_PRODUCTCODE =@PM_PRODUCTCODE"
                    ' SALES_MG_YTD is the last column filled. After this pass every staged column
                    ' has been written, apart from PL_SALES_QTY_ALL for products with no sales in
                    ' the all-sales range.
                    commandEnterprise08.Parameters.AddWithValue("@SALES_MG_YTD", strSellThru)
                    commandEnterprise08.Parameters.AddWithValue("@PM_PRODUCTCODE", strProductcode)
                    commandEnterprise08.ExecuteNonQuery()
                    SyteRoMainForm.lblStatus.Text = "Calculating sales margin. " & intMarginRow
                    SyteRoMainForm.PrgMain.Maximum = intMarginRow
                    SyteRoMainForm.PrgMain.Value = intMarginRow
                    Application.DoEvents()
                Catch ex As Exception
                    MessageBox.Show("Errors where detected in this line:" & vbCrLf & strProductcode & vbCrLf & ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    readerEnterprise08.Close()
                    linkReports4.Close()
                    linkReports4.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Application.DoEvents()
                    Exit Sub
                End Try
            End While
            ' The reader is closed before its connection, and all passes are now complete.
            readerEnterprise08.Close()
            linkReports4.Close()
            linkReports4.Dispose()
            SyteRoMainForm.PrgMain.Value = 0

            ' The label is set to idle before the Finally block, which sets it again along with
            ' the progress bar.
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()
        Finally
            ' This block runs on every path out of the Try: normal completion, an exception, and
            ' each Exit Sub. That way all eight connections are closed and disposed, including
            ' those the passes already released.
            linkEnterprise08.Close()
            linkEnterprise08.Dispose()

            linkEnterprise08a.Close()
            linkEnterprise08a.Dispose()

            linkEnterprise08b.Close()
            linkEnterprise08b.Dispose()

            linkEnterprise08c.Close()
            linkEnterprise08c.Dispose()

            linkEnterprise08d.Close()
            linkEnterprise08d.Dispose()

            linkEnterprise08e.Close()
            linkEnterprise08e.Dispose()

            linkEnterprise08f.Close()
            linkEnterprise08f.Dispose()

            linkReports4.Close()
            linkReports4.Dispose()

            ' Maximum goes back to 100 because each pass left it at its own final row count.
            SyteRoMainForm.PrgMain.Maximum = 100
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()

        End Try

        ' This line is reached only when every pass has succeeded. An early exit or an exception
        ' skips it, so in those cases the viewer gets no staged data.
        RPT_MARKDOWNTableAdapter.Fill(Me.DSSyteRo.RPT_MARKDOWN)
        ' The report renders with the four parameters set at the start and the RPT_MARKDOWN rows
        ' just filled into the dataset.
        Me.SyteRoMarkdownSupReportViewer.RefreshReport()
    End Sub
End Class
