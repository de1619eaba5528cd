' Fills two report tables in the reports database from the trading database and shows them in a
' ReportViewer. On load the form takes the store, department, season, date and time choices
' already held by SyteRoSelectionForm and empties RPT_MARKDOWN and RPT_MARKDOWNSOH. It then runs a
' fixed sequence of reader passes. The first pass inserts one row per product, and each later pass
' updates those rows by PM_PRODUCTCODE, ending with a margin computed from the table itself; a
' final pass inserts per-store stock rows. AddListParameters turns each comma-separated selection
' into named parameters for the IN lists, and closing the form empties both tables again.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports System.Math
Imports System.Data.OleDb
Imports FirebirdSql.Data.FirebirdClient
Public Class SyteRoMarkdownSOHReportForm
    Private Const V As Integer = 1

    Private Shared Function AddListParameters(cmd As FbCommand, prefix As String, list As String) As String
        Dim names As New System.Collections.Generic.List(Of String)
        Dim n = 0
        For Each item In list.Split(","c)
            Dim value = item.Trim()
            ' The length check stops a lone quote character from counting as both the opening and
            ' the closing quote, which would make Substring ask for a negative length.
            If value.Length >= 2 AndAlso value.StartsWith("'") AndAlso value.EndsWith("'") Then
                value = value.Substring(1, value.Length - 2).Replace("''", "'")
            End If
            ' Numbering starts at zero on every call because n is local, so STORE, DEPT and SEAS
            ' parameters on one command each run 0, 1, 2 and so on, kept apart only by their
            ' prefixes.
            Dim name = "@" & prefix & n
            cmd.Parameters.AddWithValue(name, value)
            names.Add(name)
            n += 1
        Next
        Return String.Join(", ", names)
    End Function

    ''' <summary>
    ''' Empties both report tables when the form closes, so this run's rows do not linger in the
    ''' reports database; the load handler clears them again before filling, so rows from two runs
    ''' never mix. A failed delete is shown to the user and closing carries on regardless. The table
    ''' adapter and binding source are then disposed, and the main form's progress bar and status
    ''' label go back to their idle state.
    ''' </summary>
    Private Sub SyteRoMarkdownSOHReportForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        '''''''''''''''''''''''''''''''''
        '       CLEARTABLE DATA
        '''''''''''''''''''''''''''''''''
        Dim clearreports = New FbConnection(My.Settings.CSReports)
        Dim cmdclearreports = New FbCommand
        Try
            clearreports.Open()
            cmdclearreports.Connection = clearreports

            ' RPT_MARKDOWN holds one row per product and RPT_MARKDOWNSOH one row per store and
            ' product; both are deleted in full with no filter.
            cmdclearreports.CommandText = "delete from RPT_MARKDOWN"
            cmdclearreports.ExecuteNonQuery()

            cmdclearreports.CommandText = "delete from RPT_MARKDOWNSOH"
            cmdclearreports.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            clearreports.Close()
            clearreports.Dispose()
        End Try

        RPT_MARKDOWNTableAdapter.Dispose()
        RPT_MARKDOWNBindingSource.Dispose()

        ' The progress bar and status label belong to the main form and are shared with the load
        ' handler, which leaves Maximum at its last row count; setting it back to 100 with Value 0
        ' puts the bar in its idle state.
        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Builds all report data before the viewer renders. The order of steps matters: report
    ''' parameters are set, both tables are emptied, the first reader pass inserts the product rows,
    ''' and every later pass can only update rows that pass created, matched on PM_PRODUCTCODE. The
    ''' margin pass reads RPT_MARKDOWN back, so it has to follow the passes that write it. An Exit
    ''' Sub inside the main Try still runs its Finally, which resets the status, but it skips the
    ''' Fill and RefreshReport at the end, so the viewer then shows no data.
    ''' </summary>
    Private Sub SyteRoMarkdownSOHReportForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '''''''''''''''''''''''''''''''''''''''''''''''''''
        '               INITIALISE VARIABLES
        '''''''''''''''''''''''''''''''''''''''''''''''''''

        Dim tra_storeid As String
        Dim tra_datefrom, tra_dateto As String
        Dim tra_timefrom, tra_timeto As String
        Dim tra_deptid, tra_seasid As String

        ' All selections come from SyteRoSelectionForm as set before this form opened.
        ' Department and season lists must not be Nothing, or AddListParameters fails on Split.
        tra_storeid = SyteRoSelectionForm.TraStoreID

        ' The selected dates are held in String variables; the sales commands turn them back into
        ' dates with CDate and format them as yyyy-MM-dd before binding.
        tra_datefrom = SyteRoSelectionForm.DateFrom
        tra_dateto = SyteRoSelectionForm.DateTo

        tra_timefrom = SyteRoSelectionForm.TimeFrom
        tra_timeto = SyteRoSelectionForm.TimeTo

        Dim tra_datefromp, tra_datetop As String
        ' The all-sales range starts at a fixed date, used both for the DateFromP report parameter
        ' and for the all-sales query, while its end follows the selected DateTo.
        tra_datefromp = "2013/01/01"
        ' AddDays(0) leaves the selected end date unchanged; the Date becomes text in this String
        ' variable and is parsed back with CDate when the all-sales query binds @DATETO.
        tra_datetop = SyteRoSelectionForm.DateTo.AddDays(0)

        ' Department and season IDs arrive as comma-separated text, optionally single-quoted per
        ' item, which is the form AddListParameters takes apart.
        tra_deptid = SyteRoSelectionForm.TraDepartmentID
        tra_seasid = SyteRoSelectionForm.TraSeasonID

        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        '          ASSIGN PARAMETER VALUES AND EXECUTE
        ''''''''''''''''''''''''''''''''''''''''''''''''''''

        Dim DateFrom As New ReportParameter("DateFrom", tra_datefrom)
        Dim DateTo As New ReportParameter("DateTo", tra_dateto)

        Dim DateFromP As New ReportParameter("DateFromP", tra_datefromp)
        Dim DateToP As New ReportParameter("DateToP", tra_datetop)

        ' Each call passes a single ReportParameter, and the names DateFrom, DateTo, DateFromP and
        ' DateToP have to match parameters defined in the local report definition.
        SyteRoMarkdownSOHReportViewer.LocalReport.SetParameters(DateFrom)
        SyteRoMarkdownSOHReportViewer.LocalReport.SetParameters(DateTo)

        SyteRoMarkdownSOHReportViewer.LocalReport.SetParameters(DateFromP)
        SyteRoMarkdownSOHReportViewer.LocalReport.SetParameters(DateToP)

        '''''''''''''''''''''''''''''''''
        '       CLEARTABLE DATA
        '''''''''''''''''''''''''''''''''

        SyteRoMainForm.lblStatus.Text = "Clearing markdown data."
        ' DoEvents lets the main form repaint its status label and progress bar while this handler
        ' holds the UI thread for the whole build.
        Application.DoEvents()

        ' This clear has no Catch: a failed delete leaves Load as an exception after the Finally
        ' closes the connection, so no report is ever built on top of old rows.
        Dim clearreports = New FbConnection(My.Settings.CSReports)
        Dim cmdclearreports = New FbCommand
        clearreports.Open()
        Try
            cmdclearreports.Connection = clearreports

            cmdclearreports.CommandText = "delete from RPT_MARKDOWN"
            cmdclearreports.ExecuteNonQuery()

            cmdclearreports.CommandText = "delete from RPT_MARKDOWNSOH"
            cmdclearreports.ExecuteNonQuery()
        Finally
            clearreports.Close()
            clearreports.Dispose()
        End Try

        '''''''''''''''''''''''''''''''''''
        '   OPEN CONNECTION TO GET DATA
        '''''''''''''''''''''''''''''''''''

        Dim linkreports = New FbConnection(My.Settings.CSReports)
        Dim linktrader1 = New FbConnection(My.Settings.CSTrader) 'connection link
        Dim linktrader2 = New FbConnection(My.Settings.CSTrader) 'connection link
        Dim linktrader3 = New FbConnection(My.Settings.CSTrader) 'connection link
        Dim linktrader4 = New FbConnection(My.Settings.CSTrader) 'connection link
        Dim linktrader5 = New FbConnection(My.Settings.CSTrader) 'connection link
        Dim linktrader6 = New FbConnection(My.Settings.CSTrader) 'connection link
        Dim linktrader7 = New FbConnection(My.Settings.CSTrader) 'connection link

        Dim linktrader10 = New FbConnection(My.Settings.CSReports)
        Dim linktrader11 = New FbConnection(My.Settings.CSTrader) 'connection link

        Dim linktrader12 = New FbConnection(My.Settings.CSTrader) 'connection link

        Dim cmd1 As New FbCommand
        Dim cmd2 As New FbCommand
        Dim cmd3 As New FbCommand
        Dim cmd4 As New FbCommand
        Dim cmd5 As New FbCommand
        Dim cmd6 As New FbCommand
        Dim cmd7 As New FbCommand
        Dim cmd8 As New FbCommand

        Dim cmd9 As New FbCommand
        Dim cmd11 As New FbCommand
        Dim cmd12 As New FbCommand

        Dim dr, dr1, dr2, dr3, dr4, dr5, dr6, dr9, dr10 As FbDataReader

        Dim pm_productcode As String

        Dim ct_name As String
        Dim ct_type As String
        Dim pm_userfield1 As String

        Dim pm_category_id4 As String
        Dim pb_name As String
        Dim pm_capturedate As String
        Dim pm_description As String
        ' Money values are parsed into Decimal variables and then kept as en-ZA currency text in
        ' the matching ...zar strings; that text, not the number, is what RPT_MARKDOWN receives.
        Dim pm_userfield2 As Decimal
        Dim pm_userfield2zar As String

        Dim pm_currentcostprice As Decimal
        Dim pm_currentcostpricezar As String
        Dim pm_stdsellingprice As Decimal
        Dim pm_stdsellingpricezar As String

        Dim uf_name As String
        Dim pl_qtyonhand As String
        Dim pl_sales_qty_ytd As String = "none"
        Dim pl_sales_value_ytd As Decimal
        Dim pl_sales_value_ytdzar As String

        Dim clearance_ytd As String
        Dim pl_cost_value_ytd As Decimal
        Dim pl_cost_value_ytdzar As String
        Dim pl_qtyonhand_whs As String
        Dim pl_qtyonhand_glo As String
        Dim pl_qtyonhand_ind As String
        Dim pl_qtyintransit As String

        Dim pl_firstselldate As String
        Dim pl_lastselldate As String
        Dim pl_selldate As String = "none"

        ' The per-store stock pass fills these: pt_type takes the first character of CT_TYPE
        ' through the Char conversion, and qtyoh holds stock as a Double so it can be compared
        ' with zero numerically.
        Dim ST_ID As Int16
        Dim ST_NAME As String
        Dim pt_type As Char
        Dim qtyoh As Double
        Dim monthdiff As Long

        ' Days since 1 March of the current season year. In January and February that is the
        ' previous year's 1 March, so the count never runs back to a future date. The result only
        ' feeds the status text.
        If (Month(Date.Now) = 1 Or Month(Date.Now) = 2) Then
            Dim selyear As Int32 = (DateAndTime.Year(Date.Now.Date)) - 1
            Dim selldate As Date = New Date(selyear, 3, 1)
            monthdiff = DateDiff(DateInterval.Day, selldate, Date.Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

        Else
            ' Example: on the fifteenth of March the count is 14 days, and on the tenth of
            ' February it runs from the previous year's first of March and comes to 346 days.
            Dim selyear As Int32 = DateAndTime.Year(Date.Now.Date)
            Dim selldate As Date = New Date(selyear, 3, 1)
            monthdiff = DateDiff(DateInterval.Day, selldate, Date.Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        End If

        Try
            ' All eleven connections are opened at the start inside the Try, so the Finally can
            ' close every one of them whichever pass stops the load.
            linkreports.Open()
            linktrader1.Open()
            linktrader2.Open()
            linktrader3.Open()
            linktrader4.Open()
            linktrader5.Open()
            linktrader6.Open()
            linktrader7.Open()
            linktrader10.Open()
            linktrader11.Open()
            linktrader12.Open()
            ' Each pass's error handler and end-of-pass cleanup close the connection paired here
            ' with its command, for example dr1 from cmd6 closes linktrader6, so any change to a
            ' pairing has to be matched in those places.
            cmd1.Connection = linkreports
            cmd2.Connection = linktrader1
            cmd3.Connection = linktrader2

            cmd4.Connection = linktrader3
            cmd5.Connection = linktrader4
            cmd7.Connection = linktrader5
            cmd6.Connection = linktrader6
            cmd8.Connection = linktrader7

            cmd9.Connection = linktrader10
            cmd11.Connection = linktrader11
            cmd12.Connection = linktrader12

            ' Stock for store 33 per product. The colour and size joins carry AND 1 = 0, so they
            ' never match; PXC_COLOURCODE and PXS_SIZECODE are always null, and the ledger join
            ' therefore takes only rows with empty PL_SUBTYPE1 and PL_SUBTYPE2. Each ledger value
            ' is coalesced to 0 before summing. Grouping by product code makes the Max columns
            ' that product's single values. Products with ps_allowedit = 1 are excluded, and so
            ' are products with no status row, since a null compared with 1 is not true.
            cmd2.CommandText = "SELECT PM_PRODUCTCODE, Max(CT_NAME), Max(CT_TYPE), Max(PM_USERFIELD1), Max(PM_CATEGORY_ID4), Max(PB_NAME), " &
            "Max(PM_CAPTUREDATE), Max(PM_DESCRIPTION), Max(PM_USERFIELD2), Max(PM_CURRENTCOSTPRICE), Max(PM_STDSELLINGPRICE), Max(UF_NAME), " &
            "Sum(coalesce(PL_QTYONHAND, 0)), Sum(coalesce(PL_SALES_QTY_YTD, 0)), Sum(coalesce(PL_SALES_VALUE_YTD, 0)), Sum(coalesce(PL_QTYINTRANSIT, 0)) " &
            "FROM PRODUCTS " &
            "LEFT OUTER JOIN PRODUCT_USER_FIELDS ON (PM_USERFIELD1 = UF_ID) " &
            "LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) " &
            "LEFT OUTER JOIN PRODUCT_BRANDS ON (PM_BRAND_ID = PB_ID) " &
            "LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " &
            "LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " &
            "LEFT OUTER JOIN PRODUCT_LEDGER ON " &
            "(PL_STORE_ID in (33) AND PM_PRODUCTCODE = PL_PRODUCTCODE AND " &
             "(PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND " &
             "(PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2=''))), " &
             "CATEGORY WHERE PM_CATEGORY_ID1 IN (" & AddListParameters(cmd2, "DEPT", tra_deptid) & ") AND PM_CATEGORY_ID1 = CT_CODE AND PM_CATEGORY_ID4 IN (" & AddListParameters(cmd2, "SEAS", tra_seasid) & ") AND CT_TYPE = 0 AND (ps_allowedit <> 1) " &
            "GROUP BY PM_PRODUCTCODE ORDER BY PM_PRODUCTCODE"

            cmd7.CommandText = "SELECT PM_PRODUCTCODE, Max(CT_NAME), Max(CT_TYPE), Max(PM_USERFIELD1), Max(PM_CATEGORY_ID4), Max(PB_NAME), " &
            "Max(PM_CAPTUREDATE), Max(PM_DESCRIPTION), Max(PM_USERFIELD2), Max(PM_CURRENTCOSTPRICE), Max(PM_STDSELLINGPRICE), Max(UF_NAME), " &
            "Sum(coalesce(PL_QTYONHAND, 0)), Sum(coalesce(PL_SALES_QTY_YTD, 0)), Sum(coalesce(PL_SALES_VALUE_YTD, 0)), Sum(coalesce(PL_QTYINTRANSIT, 0)) " &
            "FROM PRODUCTS " &
            "LEFT OUTER JOIN PRODUCT_USER_FIELDS ON (PM_USERFIELD1 = UF_ID) " &
            "LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) " &
            "LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " &
            "LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " &
            "LEFT OUTER JOIN PRODUCT_LEDGER ON " &
            "(PL_STORE_ID in (" & AddListParameters(cmd7, "STORE", tra_storeid) & ",36,33,49) AND PM_PRODUCTCODE = PL_PRODUCTCODE AND " &
             "(PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND " &
             "(PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2=''))), " &
             "CATEGORY, PRODUCT_BRANDS WHERE PM_CATEGORY_ID1 IN (" & AddListParameters(cmd7, "DEPT", tra_deptid) & ") AND PM_CATEGORY_ID4 IN (" & AddListParameters(cmd7, "SEAS", tra_seasid) & ") AND CT_TYPE = 0 AND (ps_allowedit <> 1) " &
            "GROUP BY PM_PRODUCTCODE ORDER BY PM_PRODUCTCODE"

            ' Same shape as the store 33 query, but the ledger join takes store 36; column 12, the
            ' summed stock, is what the pass writes to PL_QTYONHAND_GLO.
            cmd4.CommandText = "SELECT PM_PRODUCTCODE, Max(CT_NAME), Max(CT_TYPE), Max(PM_USERFIELD1), Max(PM_CATEGORY_ID4), Max(PB_NAME), " &
            "Max(PM_CAPTUREDATE), Max(PM_DESCRIPTION), Max(PM_USERFIELD2), Max(PM_CURRENTCOSTPRICE), Max(PM_STDSELLINGPRICE), Max(UF_NAME), " &
            "Sum(coalesce(PL_QTYONHAND, 0)), Sum(coalesce(PL_SALES_QTY_YTD, 0)), Sum(coalesce(PL_SALES_VALUE_YTD, 0)), Sum(coalesce(PL_QTYINTRANSIT, 0)) " &
            "FROM PRODUCTS " &
            "LEFT OUTER JOIN PRODUCT_USER_FIELDS ON (PM_USERFIELD1 = UF_ID) " &
            "LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) " &
            "LEFT OUTER JOIN PRODUCT_BRANDS ON (PM_BRAND_ID = PB_ID) " &
            "LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " &
            "LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " &
            "LEFT OUTER JOIN PRODUCT_LEDGER ON " &
            "(PL_STORE_ID in (36) AND PM_PRODUCTCODE = PL_PRODUCTCODE AND " &
             "(PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND " &
             "(PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2=''))), " &
             "CATEGORY WHERE PM_CATEGORY_ID1 IN (" & AddListParameters(cmd4, "DEPT", tra_deptid) & ") AND PM_CATEGORY_ID1 = CT_CODE AND PM_CATEGORY_ID4 IN (" & AddListParameters(cmd4, "SEAS", tra_seasid) & ") AND CT_TYPE = 0 AND (ps_allowedit <> 1) " &
            "GROUP BY PM_PRODUCTCODE ORDER BY PM_PRODUCTCODE"


            ' Same shape again for store 49; column 12 feeds PL_QTYONHAND_IND.
            cmd5.CommandText = "SELECT PM_PRODUCTCODE, Max(CT_NAME), Max(CT_TYPE), Max(PM_USERFIELD1), Max(PM_CATEGORY_ID4), Max(PB_NAME), " &
            "Max(PM_CAPTUREDATE), Max(PM_DESCRIPTION), Max(PM_USERFIELD2), Max(PM_CURRENTCOSTPRICE), Max(PM_STDSELLINGPRICE), Max(UF_NAME), " &
            "Sum(coalesce(PL_QTYONHAND, 0)), Sum(coalesce(PL_SALES_QTY_YTD, 0)), Sum(coalesce(PL_SALES_VALUE_YTD, 0)), Sum(coalesce(PL_QTYINTRANSIT, 0)) " &
            "FROM PRODUCTS " &
            "LEFT OUTER JOIN PRODUCT_USER_FIELDS ON (PM_USERFIELD1 = UF_ID) " &
            "LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) " &
            "LEFT OUTER JOIN PRODUCT_BRANDS ON (PM_BRAND_ID = PB_ID) " &
            "LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " &
            "LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " &
            "LEFT OUTER JOIN PRODUCT_LEDGER ON " &
            "(PL_STORE_ID in (49) AND PM_PRODUCTCODE = PL_PRODUCTCODE AND " &
             "(PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND " &
             "(PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2=''))), " &
             "CATEGORY WHERE PM_CATEGORY_ID1 IN (" & AddListParameters(cmd5, "DEPT", tra_deptid) & ") AND PM_CATEGORY_ID1 = CT_CODE AND PM_CATEGORY_ID4 IN (" & AddListParameters(cmd5, "SEAS", tra_seasid) & ") AND CT_TYPE = 0 AND (ps_allowedit <> 1) " &
             "GROUP BY PM_PRODUCTCODE ORDER BY PM_PRODUCTCODE"


            ' Main product query, summing ledger figures over all selected stores together. It is
            ' the pass that inserts RPT_MARKDOWN rows, so only products it returns get figures
            ' from the later passes. The reader below depends on this column order: 0 the product
            ' code, 1 to 11 product and category fields, 12 stock, 13 sales quantity, 14 sales
            ' value, 15 cost value and 16 in-transit quantity. Adding a column before any of these
            ' shifts every index the loop uses.
            cmd3.CommandText = "SELECT PM_PRODUCTCODE, Max(CT_NAME), Max(CT_TYPE), Max(PM_USERFIELD1), Max(PM_CATEGORY_ID4), Max(PB_NAME), " &
            "Max(PM_CAPTUREDATE), Max(PM_DESCRIPTION), Max(PM_USERFIELD2), Max(PM_CURRENTCOSTPRICE), Max(PM_STDSELLINGPRICE), Max(UF_NAME), " &
            "Sum(coalesce(PL_QTYONHAND, 0)), Sum(coalesce(PL_SALES_QTY_YTD, 0)), Sum(coalesce(PL_SALES_VALUE_YTD, 0)), " &
            "Sum(coalesce(PL_COST_VALUE_YTD,0)), Sum(coalesce(PL_QTYINTRANSIT, 0)), Min(PL_FIRSTSELLDATE), Min(PL_LASTSELLDATE) " &
            "FROM PRODUCTS " &
            "LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) " &
            "LEFT OUTER JOIN PRODUCT_USER_FIELDS ON (PM_USERFIELD1 = UF_ID) " &
            "LEFT OUTER JOIN PRODUCT_BRANDS ON (PM_BRAND_ID = PB_ID) " &
            "LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " &
            "LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " &
            "LEFT OUTER JOIN PRODUCT_LEDGER ON " &
            "(PL_STORE_ID in (" & AddListParameters(cmd3, "STORE", tra_storeid) & ") AND PM_PRODUCTCODE = PL_PRODUCTCODE AND " &
             "(PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND " &
             "(PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2=''))), " &
             "CATEGORY WHERE PM_CATEGORY_ID1 IN (" & AddListParameters(cmd3, "DEPT", tra_deptid) & ") AND PM_CATEGORY_ID1 = CT_CODE AND PM_CATEGORY_ID4 IN (" & AddListParameters(cmd3, "SEAS", tra_seasid) & ") AND CT_TYPE = 0 AND (ps_allowedit <> 1) " &
             "GROUP BY PM_PRODUCTCODE ORDER BY PM_PRODUCTCODE"


            '''''''''''''''''''''''''''''''''''
            '       SALES PER PRODUCT CODE 
            '''''''''''''''''''''''''''''''''''

            cmd6.Parameters.AddWithValue("@DATEFROM", Format(CDate(tra_datefrom), "yyyy-MM-dd"))
            cmd6.Parameters.AddWithValue("@DATETO", Format(CDate(tra_dateto), "yyyy-MM-dd"))
            cmd6.Parameters.AddWithValue("@TIMEFROM", tra_timefrom)
            cmd6.Parameters.AddWithValue("@TIMETO", tra_timeto)

            cmd6.CommandText = "SELECT MAX(TT_NAME) AS TT_NAME, MAX(TH_TYPE) AS TH_TYPE, MAX(TH_TRANSACTION_DATE) AS TH_TRANSACTION_DATE, " &
            "MAX(CAST(SUBSTRING(TH_TRANSACTION_DATE FROM 1 FOR 7) || '-01' AS DATE)) AS TH_TRANSACTION_MONTH, " &
            "MAX(RG_NAME) AS RG_NAME, " &
            "MAX(ST_NAME || ST_ID) AS ST_NAME_ST_ID, MAX(ST_ID) AS ST_ID, MAX(ST_NAME) AS ST_NAME, " &
            "MAX(DC_NAME || DC_ID) AS DC_NAME_DC_ID, MAX(DC_ID) AS DC_ID, MAX(DC_NAME) AS DC_NAME, " &
            "MAX(WK_NAME || (WK_STORE_ID * 10000 + WK_ID)) AS WK_NAME_WK_STORE_ID_WK_ID, MAX(WK_NAME) AS WK_NAME, " &
            "MAX(US_NAME || (US_STORE_ID * 10000 + US_ID)) AS US_NAME_US_STORE_ID_US_ID, MAX(US_NAME) AS US_NAME, " &
            "MAX(SR_NAME || (SR_STORE_ID * 10000 + SR_ID)) AS SR_NAME_SR_STORE_ID_SR_ID, MAX(SR_NAME) AS SR_NAME, " &
            "MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, MAX(LC_NAME) AS LC_NAME, " &
            "MAX(TD_ITEMTYPE) AS PM_ITEMTYPE, MAX(PK_QTY) AS PK_QTY, " &
            "MAX(C1.CT_NAME || ' (' || TD_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, " &
            "MAX(C2.CT_NAME || ' (' || TD_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, " &
            "MAX(C3.CT_NAME || ' (' || TD_CATEGORY_ID3 || ')') AS C3_CT_NAME_C3_CT_CODE, " &
            "MAX(C4.CT_NAME || ' (' || TD_CATEGORY_ID4 || ')') AS C4_CT_NAME_C4_CT_CODE, " &
            "MAX(TD_CATEGORY_ID1) AS C1_CAT_CODE, " &
            "MAX(TD_CATEGORY_ID2) AS C2_CAT_CODE, " &
            "MAX(TD_CATEGORY_ID3) AS C3_CAT_CODE, " &
            "MAX(TD_CATEGORY_ID4) AS C4_CAT_CODE, " &
            "TD_PRODUCTCODE AS TD_PRODUCTCODE, " &
            "MAX(CASE CHAR_LENGTH(TD_SUB_TYPE1) WHEN 0 THEN TD_DESCRIPTION ELSE SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' END) AS TD_DESCRIPTION, " &
            "MAX(TD_PRODUCTCODE || ' - ' || (CASE CHAR_LENGTH(TD_SUB_TYPE1) WHEN 0 THEN TD_DESCRIPTION ELSE SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' END)) AS TD_PRODUCTCODE_TD_DESCRIPTION, " &
            "SUM(-TD_SIGN * TD_QTY * TD_PACK_QTY) AS TD_LINE_QTY, " &
            "SUM(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) - (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00)) AS TD_LINE_VALUE, " &
            "SUM(-TD_SIGN * (CASE TH_TRANSACTION_TAX_TYPE WHEN 0 THEN TD_DISCOUNT_AMOUNT +(TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 0.0 ELSE TD_DISCOUNT_AMOUNT + TD_LINE_VALUE_EXCLUSIVE * 00.00 END)) AS TD_DISCOUNT_AMOUNT, " &
            "SUM(CAST(-TD_SIGN * (TD_LINE_TAX - TD_LINE_TAX * 00.00) AS NUMERIC(18,2))) AS TD_LINE_TAX, " &
            "SUM(CAST(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) AS NUMERIC(18,2))) AS TD_LINE_VALUE_EXCLUSIVE, " &
            "SUM(-TD_SIGN * TD_COST_VALUE) AS TD_COST_VALUE, " &
            "MAX(TD_LOCATION_ID) AS TD_LOCATION_ID, MAX(TD_SUB_TYPE1) AS TD_SUB_TYPE1, MAX(TD_SUB_TYPE2) AS TD_SUB_TYPE2, " &
            "SUM(CAST(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) - TD_COST_VALUE) AS NUMERIC(18,2))) AS TD_GROSS_PROFIT, " &
            "/* MAX((SELECT (PXC_COLOUR_DESCRIPTION) FROM PRODUCT_COLOUR WHERE PXC_PRODUCTCODE=D.TD_PRODUCTCODE AND PXC_COLOURCODE=D.TD_SUB_TYPE1) || ' - ' || TD_SUB_TYPE1) AS COLOURNAME, " &
            "MAX((SELECT (PXS_SIZE_DESCRIPTION) FROM PRODUCT_SIZE WHERE PXS_PRODUCTCODE=D.TD_PRODUCTCODE AND PXS_SIZECODE=D.TD_SUB_TYPE2) || ' - ' || TD_SUB_TYPE2) AS SIZENAME, //MAX((SELECT MAX (CL_DESCRIPTION) FROM COLOUR_TYPES WHERE CL_CODE=D.TD_SUB_TYPE1 GROUP BY CL_CODE) || ' - ' || TD_SUB_TYPE1) AS COLOURNAME, //MAX((SELECT MAX (SZ_DESCRIPTION) FROM SIZE_TYPES WHERE SZ_CODE=D.TD_SUB_TYPE2 GROUP BY SZ_CODE) || ' - ' || TD_SUB_TYPE2) AS SIZENAME */ " &
            "MAX(PB_NAME) AS PB_NAME, MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID, " &
            "MAX(U1.UF_ID) AS U1_UF_ID, MAX(U1.UF_NAME) AS U1_UF_NAME " &
            "FROM SALES_TRANSACTION_HEADER " &
            "JOIN TRANSACTION_TYPES ON (TT_ID=TH_TYPE) " &
            "LEFT OUTER JOIN STORES ON (ST_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN DECORATORS ON (DC_ID=TH_DECORATOR_ID) " &
            "LEFT OUTER JOIN REGIONS ON (RG_ID=ST_REGION_ID) " &
            "LEFT OUTER JOIN WORKSTATION_SETUP ON (WK_ID=TH_WORKSTATION_ID AND WK_STORE_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN USERS ON (US_ID=TH_USER_ID AND US_STORE_ID=TH_STORE_ID) " &
            "JOIN SALES_TRANSACTION_DETAIL AS D ON (TD_TYPE=TH_TYPE AND TD_STORE_ID=TH_STORE_ID AND TD_DOCUMENT_ID=TH_ID) " &
            "LEFT OUTER JOIN LOCATIONS ON (LC_ID=TD_LOCATION_ID) " &
            "LEFT OUTER JOIN SALES_REPS ON (SR_ID=TD_SALESREP_ID AND SR_STORE_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=TD_PRODUCTCODE AND PK_COSTINGPACK <> 0) " &
            "LEFT OUTER JOIN CATEGORY AS C1 ON (C1.CT_CODE=TD_CATEGORY_ID1 AND C1.CT_TYPE='0') " &
            "LEFT OUTER JOIN CATEGORY AS C2 ON (C2.CT_CODE=TD_CATEGORY_ID2 AND C2.CT_TYPE='1') " &
            "LEFT OUTER JOIN CATEGORY AS C3 ON (C3.CT_CODE=TD_CATEGORY_ID3 AND C3.CT_TYPE='2') " &
            "LEFT OUTER JOIN CATEGORY AS C4 ON (C4.CT_CODE=TD_CATEGORY_ID4 AND C4.CT_TYPE='3') " &
            "LEFT OUTER JOIN PRODUCTS ON (PM_PRODUCTCODE=TD_PRODUCTCODE) " &
            "LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) " &
            "LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) " &
            "WHERE TH_STORE_ID IN (" & AddListParameters(cmd6, "STORE", tra_storeid) & ") AND " &
            "TH_TYPE IN (0,1,2,3,34,35) AND " &
            "PM_CATEGORY_ID1 IN (" & AddListParameters(cmd6, "DEPT", tra_deptid) & ") AND " &
            "PM_CATEGORY_ID4 IN (" & AddListParameters(cmd6, "SEAS", tra_seasid) & ") AND (TH_TRANSACTION_DATE > @DATEFROM OR (TH_TRANSACTION_DATE = @DATEFROM " &
            "AND TH_TRANSACTION_TIME >= @TIMEFROM)) AND " &
            "(TH_TRANSACTION_DATE < @DATETO OR (TH_TRANSACTION_DATE = @DATETO AND TH_TRANSACTION_TIME <= @TIMETO)) " &
            "GROUP BY TD_PRODUCTCODE " &
            "ORDER BY MAX(TD_PRODUCTCODE), " &
            "MAX((SELECT (PXC_COLOUR_DESCRIPTION) FROM PRODUCT_COLOUR WHERE PXC_PRODUCTCODE=D.TD_PRODUCTCODE AND PXC_COLOURCODE=D.TD_SUB_TYPE1)), " &
            "MAX((SELECT (PXS_SORT) FROM PRODUCT_SIZE WHERE PXS_PRODUCTCODE=D.TD_PRODUCTCODE AND PXS_SIZECODE=D.TD_SUB_TYPE2))"

            ' @DATEFROM here is the fixed start text bound as it stands, while @DATETO is the
            ' selected end date reformatted as yyyy-MM-dd; the time bounds are the selected times,
            ' so the first and last days are cut at TIMEFROM and TIMETO.
            cmd8.Parameters.AddWithValue("@DATEFROM", tra_datefromp)
            cmd8.Parameters.AddWithValue("@DATETO", Format(CDate(tra_datetop), "yyyy-MM-dd"))
            cmd8.Parameters.AddWithValue("@TIMEFROM", tra_timefrom)
            cmd8.Parameters.AddWithValue("@TIMETO", tra_timeto)

            ' Same columns and grouping as the period-sales query, so column 29 is still the
            ' product code and column 32 the quantity. The store filter instead keeps every store
            ' except six listed IDs, and the range runs from the fixed start date to the selected
            ' end date. The quantity ends up in PL_SALES_QTY_ALL.
            cmd8.CommandText = "SELECT MAX(TT_NAME) AS TT_NAME, MAX(TH_TYPE) AS TH_TYPE, MAX(TH_TRANSACTION_DATE) AS TH_TRANSACTION_DATE, " &
            "MAX(CAST(SUBSTRING(TH_TRANSACTION_DATE FROM 1 FOR 7) || '-01' AS DATE)) AS TH_TRANSACTION_MONTH, " &
            "MAX(RG_NAME) AS RG_NAME, " &
            "MAX(ST_NAME || ST_ID) AS ST_NAME_ST_ID, MAX(ST_ID) AS ST_ID, MAX(ST_NAME) AS ST_NAME, " &
            "MAX(DC_NAME || DC_ID) AS DC_NAME_DC_ID, MAX(DC_ID) AS DC_ID, MAX(DC_NAME) AS DC_NAME, " &
            "MAX(WK_NAME || (WK_STORE_ID * 10000 + WK_ID)) AS WK_NAME_WK_STORE_ID_WK_ID, MAX(WK_NAME) AS WK_NAME, " &
            "MAX(US_NAME || (US_STORE_ID * 10000 + US_ID)) AS US_NAME_US_STORE_ID_US_ID, MAX(US_NAME) AS US_NAME, " &
            "MAX(SR_NAME || (SR_STORE_ID * 10000 + SR_ID)) AS SR_NAME_SR_STORE_ID_SR_ID, MAX(SR_NAME) AS SR_NAME, " &
            "MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, MAX(LC_NAME) AS LC_NAME, " &
            "MAX(TD_ITEMTYPE) AS PM_ITEMTYPE, MAX(PK_QTY) AS PK_QTY, " &
            "MAX(C1.CT_NAME || ' (' || TD_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, " &
            "MAX(C2.CT_NAME || ' (' || TD_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, " &
            "MAX(C3.CT_NAME || ' (' || TD_CATEGORY_ID3 || ')') AS C3_CT_NAME_C3_CT_CODE, " &
            "MAX(C4.CT_NAME || ' (' || TD_CATEGORY_ID4 || ')') AS C4_CT_NAME_C4_CT_CODE, " &
            "MAX(TD_CATEGORY_ID1) AS C1_CAT_CODE, " &
            "MAX(TD_CATEGORY_ID2) AS C2_CAT_CODE, " &
            "MAX(TD_CATEGORY_ID3) AS C3_CAT_CODE, " &
            "MAX(TD_CATEGORY_ID4) AS C4_CAT_CODE, " &
            "TD_PRODUCTCODE AS TD_PRODUCTCODE, " &
            "MAX(CASE CHAR_LENGTH(TD_SUB_TYPE1) WHEN 0 THEN TD_DESCRIPTION ELSE SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' END) AS TD_DESCRIPTION, " &
            "MAX(TD_PRODUCTCODE || ' - ' || (CASE CHAR_LENGTH(TD_SUB_TYPE1) WHEN 0 THEN TD_DESCRIPTION ELSE SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' END)) AS TD_PRODUCTCODE_TD_DESCRIPTION, " &
            "SUM(-TD_SIGN * TD_QTY * TD_PACK_QTY) AS TD_LINE_QTY, " &
            "SUM(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) - (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00)) AS TD_LINE_VALUE, " &
            "SUM(-TD_SIGN * (CASE TH_TRANSACTION_TAX_TYPE WHEN 0 THEN TD_DISCOUNT_AMOUNT +(TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 0.0 ELSE TD_DISCOUNT_AMOUNT + TD_LINE_VALUE_EXCLUSIVE * 00.00 END)) AS TD_DISCOUNT_AMOUNT, " &
            "SUM(CAST(-TD_SIGN * (TD_LINE_TAX - TD_LINE_TAX * 00.00) AS NUMERIC(18,2))) AS TD_LINE_TAX, " &
            "SUM(CAST(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) AS NUMERIC(18,2))) AS TD_LINE_VALUE_EXCLUSIVE, " &
            "SUM(-TD_SIGN * TD_COST_VALUE) AS TD_COST_VALUE, " &
            "MAX(TD_LOCATION_ID) AS TD_LOCATION_ID, MAX(TD_SUB_TYPE1) AS TD_SUB_TYPE1, MAX(TD_SUB_TYPE2) AS TD_SUB_TYPE2, " &
            "SUM(CAST(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) - TD_COST_VALUE) AS NUMERIC(18,2))) AS TD_GROSS_PROFIT, " &
            "/* MAX((SELECT (PXC_COLOUR_DESCRIPTION) FROM PRODUCT_COLOUR WHERE PXC_PRODUCTCODE=D.TD_PRODUCTCODE AND PXC_COLOURCODE=D.TD_SUB_TYPE1) || ' - ' || TD_SUB_TYPE1) AS COLOURNAME, " &
            "MAX((SELECT (PXS_SIZE_DESCRIPTION) FROM PRODUCT_SIZE WHERE PXS_PRODUCTCODE=D.TD_PRODUCTCODE AND PXS_SIZECODE=D.TD_SUB_TYPE2) || ' - ' || TD_SUB_TYPE2) AS SIZENAME, //MAX((SELECT MAX (CL_DESCRIPTION) FROM COLOUR_TYPES WHERE CL_CODE=D.TD_SUB_TYPE1 GROUP BY CL_CODE) || ' - ' || TD_SUB_TYPE1) AS COLOURNAME, //MAX((SELECT MAX (SZ_DESCRIPTION) FROM SIZE_TYPES WHERE SZ_CODE=D.TD_SUB_TYPE2 GROUP BY SZ_CODE) || ' - ' || TD_SUB_TYPE2) AS SIZENAME */ " &
            "MAX(PB_NAME) AS PB_NAME, MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID, " &
            "MAX(U1.UF_ID) AS U1_UF_ID, MAX(U1.UF_NAME) AS U1_UF_NAME " &
            "FROM SALES_TRANSACTION_HEADER " &
            "JOIN TRANSACTION_TYPES ON (TT_ID=TH_TYPE) " &
            "LEFT OUTER JOIN STORES ON (ST_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN DECORATORS ON (DC_ID=TH_DECORATOR_ID) " &
            "LEFT OUTER JOIN REGIONS ON (RG_ID=ST_REGION_ID) " &
            "LEFT OUTER JOIN WORKSTATION_SETUP ON (WK_ID=TH_WORKSTATION_ID AND WK_STORE_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN USERS ON (US_ID=TH_USER_ID AND US_STORE_ID=TH_STORE_ID) " &
            "JOIN SALES_TRANSACTION_DETAIL AS D ON (TD_TYPE=TH_TYPE AND TD_STORE_ID=TH_STORE_ID AND TD_DOCUMENT_ID=TH_ID) " &
            "LEFT OUTER JOIN LOCATIONS ON (LC_ID=TD_LOCATION_ID) " &
            "LEFT OUTER JOIN SALES_REPS ON (SR_ID=TD_SALESREP_ID AND SR_STORE_ID=TH_STORE_ID) " &
            "LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=TD_PRODUCTCODE AND PK_COSTINGPACK <> 0) " &
            "LEFT OUTER JOIN CATEGORY AS C1 ON (C1.CT_CODE=TD_CATEGORY_ID1 AND C1.CT_TYPE='0') " &
            "LEFT OUTER JOIN CATEGORY AS C2 ON (C2.CT_CODE=TD_CATEGORY_ID2 AND C2.CT_TYPE='1') " &
            "LEFT OUTER JOIN CATEGORY AS C3 ON (C3.CT_CODE=TD_CATEGORY_ID3 AND C3.CT_TYPE='2') " &
            "LEFT OUTER JOIN CATEGORY AS C4 ON (C4.CT_CODE=TD_CATEGORY_ID4 AND C4.CT_TYPE='3') " &
            "LEFT OUTER JOIN PRODUCTS ON (PM_PRODUCTCODE=TD_PRODUCTCODE) " &
            "LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) " &
            "LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) " &
            "WHERE TH_STORE_ID <> 1 AND TH_STORE_ID <> 43 AND TH_STORE_ID <> 22 AND TH_STORE_ID <> 36 AND TH_STORE_ID <> 33 AND TH_STORE_ID <> 49 AND " &
            "TH_TYPE IN (0,1,2,3,34,35) AND " &
            "PM_CATEGORY_ID1 IN (" & AddListParameters(cmd8, "DEPT", tra_deptid) & ") AND " &
            "PM_CATEGORY_ID4 IN (" & AddListParameters(cmd8, "SEAS", tra_seasid) & ") AND (TH_TRANSACTION_DATE > @DATEFROM OR (TH_TRANSACTION_DATE = @DATEFROM " &
            "AND TH_TRANSACTION_TIME >= @TIMEFROM)) AND " &
            "(TH_TRANSACTION_DATE < @DATETO OR (TH_TRANSACTION_DATE = @DATETO AND TH_TRANSACTION_TIME <= @TIMETO)) " &
            "GROUP BY TD_PRODUCTCODE " &
            "ORDER BY MAX(TD_PRODUCTCODE), " &
            "MAX((SELECT (PXC_COLOUR_DESCRIPTION) FROM PRODUCT_COLOUR WHERE PXC_PRODUCTCODE=D.TD_PRODUCTCODE AND PXC_COLOURCODE=D.TD_SUB_TYPE1)), " &
            "MAX((SELECT (PXS_SORT) FROM PRODUCT_SIZE WHERE PXS_PRODUCTCODE=D.TD_PRODUCTCODE AND PXS_SIZECODE=D.TD_SUB_TYPE2))"

            '''''''''''''
            '   SALES DATES MAIN WITH FIRST AND LAST DATES FOR ALL STORESS
            '''''''''''''

            cmd11.CommandText = "SELECT td_productcode As Product_Code, min(th_transaction_date) As First_Sale, max(th_transaction_date) As Last_Sale " &
                      "from sales_transaction_detail " &
                      "Join sales_transaction_header On (th_id=td_document_id And th_type=td_type And th_store_id=td_store_id) " &
                      "Left OUTER JOIN PRODUCT_LEDGER ON " &
            "(PL_STORE_ID=TH_STORE_ID And PL_PRODUCTCODE = TD_PRODUCTCODE And PL_SUBTYPE1 = TD_SUB_TYPE1 And " &
            "PL_SUBTYPE2 = TD_SUB_TYPE2 And PL_LOCATION_ID = TD_LOCATION_ID) " &
       "where th_type in (0, 2, 34) And td_productcode = pl_productcode And th_store_id = pl_store_id And " &
       "((td_sub_type1 = pl_subtype1 And td_sub_type2 = pl_subtype2) Or pl_subtype1 ='') " &
       "Group by td_productcode "

            ' Stock per store and product for the selected stores. STORES is joined with no
            ' condition tying it to PRODUCTS, which gives one row per store and product, and the
            ' ledger join then matches on that store. The colour and size codes in the grouping
            ' are always null here because of the AND 1 = 0 joins, so the grouping still gives one
            ' row per store and product. The reader expects 0 ST_ID, 1 ST_NAME, 2 product code, 3
            ' CT_TYPE and 4 stock; ORDER BY 3 sorts on the product code.
            cmd12.CommandText = "Select (ST_ID) As ST_ID, (ST_NAME) As ST_NAME, " &
            "(PM_PRODUCTCODE) As PM_PRODUCTCODE, Max(CT_TYPE) As CT_TYPE, Sum(coalesce(PL_QTYONHAND, 0)) As PL_QTYONHAND FROM PRODUCTS " &
            "LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) " &
            "LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE And 1 = 0) " &
            "LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE And 1 = 0) " &
            "JOIN STORES ON (ST_ID in (" & AddListParameters(cmd12, "STORE", tra_storeid) & ")) " &
            "LEFT OUTER JOIN PRODUCT_LEDGER ON " &
            "(PL_STORE_ID = ST_ID AND PM_PRODUCTCODE = PL_PRODUCTCODE AND " &
             "(PL_SUBTYPE1 = PXC_COLOURCODE Or (PXC_COLOURCODE Is null AND PL_SUBTYPE1 ='')) AND " &
             "(PL_SUBTYPE2 = PXS_SIZECODE Or (PXS_SIZECODE Is null AND PL_SUBTYPE2 =''))), " &
             "CATEGORY WHERE PM_CATEGORY_ID1 IN (" & AddListParameters(cmd12, "DEPT", tra_deptid) & ") AND PM_CATEGORY_ID1 = CT_CODE AND PM_CATEGORY_ID4 IN (" & AddListParameters(cmd12, "SEAS", tra_seasid) & ") AND CT_TYPE = 0 AND (ps_allowedit <> 1) " &
             "GROUP BY ST_NAME, ST_ID, PM_PRODUCTCODE, PXC_COLOURCODE, PXS_SIZECODE " &
             "ORDER BY 3"


            ' Reads back the rows the earlier passes built. Each product has a single row there,
            ' because the main query groups by product code and the table was emptied first, so
            ' Max just returns that row's values. Column 14 is PL_SALES_VALUE_YTD and column 17
            ' PL_COST_VALUE_YTD, both holding the en-ZA currency text written by the first pass.
            cmd9.CommandText = "Select " &
            "PM_PRODUCTCODE, Max(CT_NAME), Max(CT_TYPE), Max(PM_USERFIELD1), Max(PM_CATEGORY_ID4), Max(PB_NAME), " &
            "Max(PM_CAPTUREDATE), Max(PM_DESCRIPTION), Max(PM_USERFIELD2), Max(PM_CURRENTCOSTPRICE), Max(PM_STDSELLINGPRICE), Max(UF_NAME), " &
            "Max(PL_QTYONHAND), Max(PL_SALES_QTY_YTD), Max(PL_SALES_VALUE_YTD), Max(PL_QTYONHAND_WHS), " &
            "Max(CLEARANCE_YTD), Max(PL_COST_VALUE_YTD), Max(TD_LINE_QTY), Max(SALES_MG_YTD), Max(PL_SALES_QTY_ALL), Max(PL_QTYINTRANSIT), " &
            "Max(PL_QTYONHAND_GLO), Max(PL_FIRSTSELLDATE), Max(PL_LASTSELLDATE) " &
            "FROM RPT_MARKDOWN " &
            "GROUP BY PM_PRODUCTCODE ORDER BY PM_PRODUCTCODE"


            '''''''''''''''''''''''''''''''''''''
            ''''MAIN        TOTALS '''''''''''''
            '''''''''''''''''''''''''''''''''''''

            SyteRoMainForm.lblStatus.Text = "Loading markdown data And excluding sales For " & monthdiff & " days."
            Application.DoEvents()

            ' i counts the rows read and drives the status text and the progress bar, since a data
            ' reader gives no total up front.
            dr3 = cmd3.ExecuteReader()
            Dim i = 0
            While dr3.Read

                i = i + 1

                ' Every column is read with GetString, numbers and dates included, so each value
                ' arrives as text and is converted explicitly below.
                pm_productcode = dr3.GetString(0)
                ct_name = dr3.GetString(1)
                ct_type = dr3.GetString(2)
                pm_userfield1 = dr3.GetString(3)
                pm_category_id4 = dr3.GetString(4)
                pb_name = dr3.GetString(5)

                'brand name
                If pb_name = "" Then
                    pb_name = "None"
                End If


                ' pm_capturedate first holds the raw capture date so the error message can show
                ' it, and is then replaced by a week count. The implicit conversion to Date on the
                ' next line runs outside the inner Try, so text that does not parse raises an
                ' exception that leaves Load through the outer Finally.
                pm_capturedate = dr3.GetString(6)
                Dim capdatea As Date = dr3.GetString(6)
                Try
                    ' DateInterval.Weekday counts whole weeks from now to the capture date, so a
                    ' past date gives a negative number: 21 days ago gives -3, and 10 days ago
                    ' gives -1. The Long result is stored as text.
                    pm_capturedate = DateDiff(DateInterval.Weekday, Date.Now, capdatea, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                Catch ex As Exception
                    MessageBox.Show("Not a valid Date value " & pm_capturedate & ".", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

                End Try

                pm_description = dr3.GetString(7)


                'truval cost
                If (dr3.GetString(8) = "") Then
                    pm_userfield2 = 0
                Else
                    If System.Text.RegularExpressions.Regex.IsMatch(dr3.GetString(8), "^[0-9.,]+$") Then

                        If dr3.GetString(8).Contains(".") Then
                            ' A dot is swapped for the current culture's decimal separator before
                            ' the implicit conversion to Decimal. Text without a dot goes through
                            ' CDec unchanged.
                            pm_userfield2 = (Replace(dr3.GetString(8), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
                        Else
                            pm_userfield2 = CDec(dr3.GetString(8))
                        End If

                    Else

                        ' This exit closes only some connections itself; the outer Finally still
                        ' runs on Exit Sub and closes the rest, and the Fill at the end of Load is
                        ' skipped.
                        MessageBox.Show("The truval cost for " & pm_productcode & " is not a number. Please correct, update the database " & _
                                                                            "and restart the report.", "Error", _
                                                                            MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

                        RPT_MARKDOWNTableAdapter.Dispose()
                        RPT_MARKDOWNBindingSource.Dispose()

                        linkreports.Close()
                        linkreports.Dispose()
                        linktrader1.Close()
                        linktrader1.Dispose()
                        linktrader2.Close()
                        linktrader2.Dispose()
                        linktrader6.Close()
                        linktrader6.Dispose()
                        linktrader10.Close()
                        linktrader10.Dispose()

                        SyteRoMainForm.PrgMain.Maximum = 100
                        SyteRoMainForm.PrgMain.Value = 0
                        SyteRoMainForm.lblStatus.Text = "Ready."
                        Application.DoEvents()
                        Exit Sub

                    End If

                End If
                ' The value is formatted as currency with two decimals in the en-ZA pattern and
                ' symbol; this string is what the insert stores and what the margin pass later
                ' converts back with CDbl.
                pm_userfield2zar = pm_userfield2.ToString("C", New System.Globalization.CultureInfo("en-za"))


                'cost price
                If (dr3.GetString(9) = "") Then
                    pm_currentcostprice = 0
                Else
                    ' Cost price, selling price and the YTD values get no pattern check; text that
                    ' will not convert raises an exception that ends Load through the outer
                    ' Finally.
                    If dr3.GetString(9).Contains(".") Then
                        pm_currentcostprice = (Replace(dr3.GetString(9), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
                    Else
                        pm_currentcostprice = CDec(dr3.GetString(9))
                    End If
                End If

                pm_currentcostpricezar = pm_currentcostprice.ToString("C", New System.Globalization.CultureInfo("en-za"))

                'current selling price
                If (dr3.GetString(10) = "") Then
                    pm_stdsellingprice = 0
                Else
                    If dr3.GetString(10).Contains(".") Then
                        pm_stdsellingprice = (Replace(dr3.GetString(10), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
                    Else
                        pm_stdsellingprice = CDec(dr3.GetString(10))
                    End If
                End If

                pm_stdsellingpricezar = pm_stdsellingprice.ToString("C", New System.Globalization.CultureInfo("en-za"))


                'markdown value
                If (dr3.GetString(11).Contains("MARKDOWN")) Then
                    uf_name = Replace(dr3.GetString(11), "MARKDOWN ", "")
                Else
                    uf_name = dr3.GetString(11)
                End If

                pl_qtyonhand = dr3.GetString(12)

                If IsDBNull(pl_qtyonhand) Or IsNothing(pl_qtyonhand) Or pl_qtyonhand = "" Then
                    pl_qtyonhand = "0"
                End If

                If (pl_qtyonhand < "0") Then
                    pl_qtyonhand = "0"
                End If


                pl_sales_qty_ytd = dr3.GetString(13)
                If IsDBNull(pl_sales_qty_ytd) Or IsNothing(pl_sales_qty_ytd) Or pl_sales_qty_ytd = "" Then
                    pl_sales_qty_ytd = "0"
                End If


                If (dr3.GetString(14) = "") Then
                    pl_sales_value_ytd = 0
                Else
                    If dr3.GetString(14).Contains(".") Then
                        pl_sales_value_ytd = (Replace(dr3.GetString(14), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
                    Else
                        pl_sales_value_ytd = CDec(dr3.GetString(14))
                    End If
                End If

                pl_sales_value_ytdzar = pl_sales_value_ytd.ToString("C", New System.Globalization.CultureInfo("en-za"))


                'perc clearance sold
                Dim qtyint, qtysoldint As Double

                ' Clearance is the share of stock sold: sold / (on hand + sold). Example: 30 on
                ' hand and 10 sold gives 10 / 40 = 0.25, formatted by FormatPercent with two
                ' decimals and the current culture's separator. With both at zero, 0 / 0 in Double
                ' arithmetic gives NaN, which the check below turns into a fixed text that always
                ' uses a comma separator.
                qtyint = CDbl(pl_qtyonhand) + CDbl(pl_sales_qty_ytd)
                qtysoldint = CDbl(pl_sales_qty_ytd) / CDbl(qtyint)

                If IsDBNull(qtysoldint) Or IsNothing(qtysoldint) Then
                    qtysoldint = 0
                End If

                clearance_ytd = FormatPercent(qtysoldint, 2).ToString

                If clearance_ytd = "NaN" Then
                    clearance_ytd = "0,00%"
                End If

                If (dr3.GetString(15) = "") Then
                    pl_cost_value_ytd = 0
                Else
                    If dr3.GetString(15).Contains(".") Then
                        pl_cost_value_ytd = (Replace(dr3.GetString(15), ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
                    Else
                        pl_cost_value_ytd = CDec(dr3.GetString(15))
                    End If
                End If

                pl_cost_value_ytdzar = pl_cost_value_ytd.ToString("C", New System.Globalization.CultureInfo("en-za"))

                pl_qtyintransit = dr3.GetString(16)

                Try
                    ' Every value is bound as a parameter. The money columns receive en-ZA
                    ' currency text and the clearance column percent text, so RPT_MARKDOWN holds
                    ' formatted strings that the report shows as they are.
                    cmd1.CommandText = "INSERT INTO RPT_MARKDOWN (PM_PRODUCTCODE, CT_NAME, CT_TYPE, PM_USERFIELD1, PM_CATEGORY_ID4, " &
                    "PB_NAME, PM_CAPTUREDATE, PM_DESCRIPTION, PM_USERFIELD2, PM_CURRENTCOSTPRICE, PM_STDSELLINGPRICE, " &
                    "UF_NAME, PL_QTYONHAND, PL_SALES_QTY_YTD, PL_SALES_VALUE_YTD, CLEARANCE_YTD, PL_COST_VALUE_YTD, PL_QTYINTRANSIT) values(" &
                    "@PM_PRODUCTCODE, @CT_NAME, @CT_TYPE, @PM_USERFIELD1, @PM_CATEGORY_ID4, " &
                    "@PB_NAME, @PM_CAPTUREDATE, @PM_DESCRIPTION, @PM_USERFIELD2, @PM_CURRENTCOSTPRICE, @PM_STDSELLINGPRICE, " &
                    "@UF_NAME, @PL_QTYONHAND, @PL_SALES_QTY_YTD, @PL_SALES_VALUE_YTD, @CLEARANCE_YTD, " &
                    "@PL_COST_VALUE_YTD, @PL_QTYINTRANSIT)"
                    ' cmd1 is reused by every pass with a different set of parameters, so each use
                    ' clears the collection before adding its own names.
                    cmd1.Parameters.Clear()
                    cmd1.Parameters.AddWithValue("@PM_PRODUCTCODE", pm_productcode)
                    cmd1.Parameters.AddWithValue("@CT_NAME", ct_name)
                    cmd1.Parameters.AddWithValue("@CT_TYPE", ct_type)
                    cmd1.Parameters.AddWithValue("@PM_USERFIELD1", pm_userfield1)
                    cmd1.Parameters.AddWithValue("@PM_CATEGORY_ID4", pm_category_id4)
                    cmd1.Parameters.AddWithValue("@PB_NAME", pb_name)
                    cmd1.Parameters.AddWithValue("@PM_CAPTUREDATE", pm_capturedate)
                    cmd1.Parameters.AddWithValue("@PM_DESCRIPTION", pm_description)
                    cmd1.Parameters.AddWithValue("@PM_USERFIELD2", pm_userfield2zar)
                    cmd1.Parameters.AddWithValue("@PM_CURRENTCOSTPRICE", pm_currentcostpricezar)
                    cmd1.Parameters.AddWithValue("@PM_STDSELLINGPRICE", pm_stdsellingpricezar)
                    cmd1.Parameters.AddWithValue("@UF_NAME", uf_name)
                    cmd1.Parameters.AddWithValue("@PL_QTYONHAND", pl_qtyonhand)
                    cmd1.Parameters.AddWithValue("@PL_SALES_QTY_YTD", pl_sales_qty_ytd)
                    cmd1.Parameters.AddWithValue("@PL_SALES_VALUE_YTD", pl_sales_value_ytdzar)
                    cmd1.Parameters.AddWithValue("@CLEARANCE_YTD", clearance_ytd)
                    cmd1.Parameters.AddWithValue("@PL_COST_VALUE_YTD", pl_cost_value_ytdzar)
                    cmd1.Parameters.AddWithValue("@PL_QTYINTRANSIT", pl_qtyintransit)
                    cmd1.ExecuteNonQuery()

                    ' Maximum and Value are both set to the running count, so the bar stays full
                    ' while the number in the label keeps growing.
                    SyteRoMainForm.lblStatus.Text = "Loading markdown data and excluding sales for " & monthdiff & " days. " & i
                    SyteRoMainForm.PrgMain.Maximum = i
                    SyteRoMainForm.PrgMain.Value = i
                    Application.DoEvents()

                Catch ex As Exception
                    ' On a failed insert the row's values and the exception are shown, the reader
                    ' and its connection are closed, and Load ends. Rows inserted so far stay in
                    ' RPT_MARKDOWN until the next load or the form closing clears them.
                    MessageBox.Show("Errors where detected in this line:" + Chr(13) + Chr(10) +
                    pm_productcode & " - " & ct_name & " - " & ct_type & " - " & pm_userfield1 & " - " & pm_category_id4 & " - " & pb_name & " - " & pm_capturedate & " - " & pm_description & " - " & _
                    pm_userfield2zar & " - " & pm_currentcostpricezar & " - " & pm_stdsellingpricezar & " - " & uf_name & " -" & pl_qtyonhand & " - " & _
                    pl_sales_qty_ytd & Chr(13) & Chr(10) & ex.ToString, "Error", _
                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    dr3.Close()
                    linktrader2.Close()
                    linktrader2.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Application.DoEvents()
                    Exit Sub
                End Try

            End While
            dr3.Close()
            linktrader2.Close()
            linktrader2.Dispose()

            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Loading Retail SOH."
            Application.DoEvents()

            ' Store 33 pass: for each product it writes PL_QTYONHAND_WHS and resets TD_LINE_QTY to
            ' '0'. It must run before the period-sales pass, which overwrites TD_LINE_QTY for
            ' products that sold; in the other order this reset would wipe those figures.
            dr = cmd2.ExecuteReader()
            Dim ii = 0
            While dr.Read

                ii = ii + 1
                pm_productcode = dr.GetString(0)

                pl_qtyonhand_whs = dr.GetString(12)

                If IsDBNull(pl_qtyonhand_whs) Or IsNothing(pl_qtyonhand_whs) Or pl_qtyonhand_whs = "" Then
                    pl_qtyonhand_whs = "0"
                End If

                If (pl_qtyonhand_whs < "0") Then
                    pl_qtyonhand_whs = "0"
                End If

                ' Only rows whose stock text is greater than "0" under string comparison are
                ' written; any other product keeps the row exactly as the first pass inserted it.
                If (pl_qtyonhand_whs > "0") Then
                    Try
                        ' An update for a product that the first pass did not insert matches no
                        ' row and changes nothing, and it raises no error.
                        cmd1.CommandText = "update RPT_MARKDOWN set PL_QTYONHAND_WHS=@PL_QTYONHAND_WHS, TD_LINE_QTY='0' WHERE PM_PRODUCTCODE =@PM_PRODUCTCODE"
                        cmd1.Parameters.Clear()
                        cmd1.Parameters.AddWithValue("@PL_QTYONHAND_WHS", pl_qtyonhand_whs)
                        cmd1.Parameters.AddWithValue("@PM_PRODUCTCODE", pm_productcode)
                        cmd1.ExecuteNonQuery()

                        SyteRoMainForm.lblStatus.Text = "Loading Retail SOH. " & ii
                        SyteRoMainForm.PrgMain.Maximum = ii
                        SyteRoMainForm.PrgMain.Value = ii
                        Application.DoEvents()

                    Catch ex As Exception
                        MessageBox.Show("Errors where detected in this line:" + Chr(13) + Chr(10) + _
                        pl_qtyonhand_whs & Chr(13) & Chr(10) & ex.ToString, "Error", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        dr.Close()
                        linktrader1.Close()
                        linktrader1.Dispose()
                        SyteRoMainForm.PrgMain.Value = 0
                        SyteRoMainForm.lblStatus.Text = "Ready."
                        Exit Sub
                    End Try
                End If


            End While
            dr.Close()
            linktrader1.Close()
            linktrader1.Dispose()

            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Loading Global SOH."
            Application.DoEvents()

            ' Store 36 pass, with the same clipping and filtering as the store 33 pass; it writes
            ' PL_QTYONHAND_GLO and nothing else.
            dr4 = cmd4.ExecuteReader()
            Dim m = 0
            While dr4.Read

                m = m + 1
                pm_productcode = dr4.GetString(0)

                pl_qtyonhand_glo = dr4.GetString(12)

                If IsDBNull(pl_qtyonhand_glo) Or IsNothing(pl_qtyonhand_glo) Or pl_qtyonhand_glo = "" Then
                    pl_qtyonhand_glo = "0"
                End If

                If (pl_qtyonhand_glo < "0") Then
                    pl_qtyonhand_glo = "0"
                End If

                'global
                If (pl_qtyonhand_glo > "0") Then
                    Try
                        cmd1.CommandText = "update RPT_MARKDOWN set PL_QTYONHAND_GLO=@PL_QTYONHAND_GLO WHERE PM_PRODUCTCODE =@PM_PRODUCTCODE"
                        cmd1.Parameters.Clear()
                        cmd1.Parameters.AddWithValue("@PL_QTYONHAND_GLO", pl_qtyonhand_glo)
                        cmd1.Parameters.AddWithValue("@PM_PRODUCTCODE", pm_productcode)
                        cmd1.ExecuteNonQuery()

                        SyteRoMainForm.lblStatus.Text = "Loading Global SOH. " & m
                        SyteRoMainForm.PrgMain.Maximum = m
                        SyteRoMainForm.PrgMain.Value = m
                        Application.DoEvents()

                    Catch ex As Exception
                        MessageBox.Show("Errors where detected in this line:" + Chr(13) + Chr(10) + _
                        pm_productcode & Chr(13) & Chr(10) & ex.ToString, "Error", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        dr4.Close()
                        linktrader3.Close()
                        linktrader3.Dispose()
                        SyteRoMainForm.PrgMain.Value = 0
                        SyteRoMainForm.lblStatus.Text = "Ready."
                        Exit Sub
                    End Try
                End If
            End While
            dr4.Close()
            linktrader3.Close()
            linktrader3.Dispose()

            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Loading Independence SOH."
            Application.DoEvents()


            ' Store 49 pass, writing PL_QTYONHAND_IND in the same way.
            dr5 = cmd5.ExecuteReader()
            Dim o = 0
            While dr5.Read

                o = o + 1
                pm_productcode = dr5.GetString(0)
                pl_qtyonhand_ind = dr5.GetString(12)

                If IsDBNull(pl_qtyonhand_ind) Or IsNothing(pl_qtyonhand_ind) Or pl_qtyonhand_ind = "" Then
                    pl_qtyonhand_ind = "0"
                End If

                If (pl_qtyonhand_ind < "0") Then
                    pl_qtyonhand_ind = "0"
                End If

                If (pl_qtyonhand_ind > "0") Then
                    Try

                        cmd1.CommandText = "update RPT_MARKDOWN set PL_QTYONHAND_IND=@PL_QTYONHAND_IND WHERE PM_PRODUCTCODE =@PM_PRODUCTCODE"
                        cmd1.Parameters.Clear()
                        cmd1.Parameters.AddWithValue("@PL_QTYONHAND_IND", pl_qtyonhand_ind)
                        cmd1.Parameters.AddWithValue("@PM_PRODUCTCODE", pm_productcode)
                        cmd1.ExecuteNonQuery()

                        SyteRoMainForm.lblStatus.Text = "Loading Independence SOH. " & o
                        SyteRoMainForm.PrgMain.Maximum = o
                        SyteRoMainForm.PrgMain.Value = o
                        Application.DoEvents()

                    Catch ex As Exception
                        MessageBox.Show("Errors where detected in this line:" + Chr(13) + Chr(10) + _
                        pm_productcode & Chr(13) & Chr(10) & ex.ToString, "Error", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        dr5.Close()
                        linktrader4.Close()
                        linktrader4.Dispose()
                        SyteRoMainForm.PrgMain.Value = 0
                        SyteRoMainForm.lblStatus.Text = "Ready."
                        Exit Sub
                    End Try
                End If
            End While
            dr5.Close()
            linktrader4.Close()
            linktrader4.Dispose()

            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Loading Sales Dates."
            Application.DoEvents()

            ' Sale-dates pass. The query gives each product's earliest and latest transaction date
            ' over all stores for types 0, 2 and 34, counting only detail lines that have a
            ' matching ledger row. No store, department or season filter applies, so products
            ' outside the selection come back too, and their updates simply match no row.
            dr9 = cmd11.ExecuteReader()
            Dim o8 = 0
            While dr9.Read

                o8 = o8 + 1
                pm_productcode = dr9.GetString(0)

                'first date
                If (dr9.GetString(1) = "" Or (Not IsDate(dr9.GetString(1)))) Then
                    pl_firstselldate = "No Data"
                ElseIf CDate(dr9.GetString(1)) <= "1899/12/30" Then
                    pl_firstselldate = "No Data"
                Else
                    Dim firstselldate1 As Date = dr9.GetString(1)
                    If IsDate(dr9.GetString(1)) Then
                        firstselldate1 = dr9.GetString(1)
                        ' Dates are stored as short-date text in the current culture, and the week
                        ' count below parses that same text back.
                        pl_firstselldate = FormatDateTime(firstselldate1, DateFormat.ShortDate)
                    Else
                        pl_firstselldate = "No Data"
                    End If
                End If

                'last date
                If (dr9.GetString(2) = "" Or (Not IsDate(dr9.GetString(2)))) Then
                    pl_lastselldate = "No Data"
                ElseIf CDate(dr9.GetString(2)) <= "1899/12/30" Then
                    pl_lastselldate = "No Data"
                Else
                    Dim lastselldate1 As Date = dr9.GetString(2)
                    If IsDate(dr9.GetString(2)) Then
                        lastselldate1 = dr9.GetString(2)
                        pl_lastselldate = FormatDateTime(lastselldate1, DateFormat.ShortDate)
                    Else
                        pl_lastselldate = "No Data"
                    End If
                End If

                ' PL_SELLDATE is the whole-week count from now to the first sale, negative for
                ' past sales: a first sale 70 days ago gives -10. A product with no first-sale
                ' date gets "No Data" here as well.
                If pl_firstselldate <> "No Data" Then
                    Dim selldate As Date = pl_firstselldate
                    Try
                        pl_selldate = DateDiff(DateInterval.Weekday, Date.Now, selldate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    Catch ex As Exception
                        MessageBox.Show("Not a valid Date value " & pl_firstselldate & ".", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    End Try
                Else
                    pl_selldate = "No Data"
                End If

                Try
                    cmd1.CommandText = "update RPT_MARKDOWN set PL_FIRSTSELLDATE=@PL_FIRSTSELLDATE, PL_LASTSELLDATE=@PL_LASTSELLDATE" &
                        ", PL_SELLDATE=@PL_SELLDATE" &
                                   " WHERE PM_PRODUCTCODE =@PM_PRODUCTCODE"
                    cmd1.Parameters.Clear()
                    cmd1.Parameters.AddWithValue("@PL_FIRSTSELLDATE", pl_firstselldate)
                    cmd1.Parameters.AddWithValue("@PL_LASTSELLDATE", pl_lastselldate)
                    cmd1.Parameters.AddWithValue("@PL_SELLDATE", pl_selldate)
                    cmd1.Parameters.AddWithValue("@PM_PRODUCTCODE", pm_productcode)
                    cmd1.ExecuteNonQuery()

                    SyteRoMainForm.lblStatus.Text = "Loading Sales Dates. " & o8
                    SyteRoMainForm.PrgMain.Maximum = o8
                    SyteRoMainForm.PrgMain.Value = o8
                    Application.DoEvents()

                Catch ex As Exception
                    MessageBox.Show("Errors where detected in this line:" + Chr(13) + Chr(10) + _
                    pm_productcode & Chr(13) & Chr(10) & ex.ToString, "Error", _
                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    dr9.Close()
                    linktrader11.Close()
                    linktrader11.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Exit Sub
                End Try
            End While
            dr9.Close()
            linktrader11.Close()
            linktrader11.Dispose()
            SyteRoMainForm.PrgMain.Value = 0

            SyteRoMainForm.lblStatus.Text = "Loading 1 week sales."
            Application.DoEvents()

            ' Period-sales pass: column 29 is the product code and column 32 the summed line
            ' quantity. Positive quantities replace the '0' that the store 33 pass put in
            ' TD_LINE_QTY; pl_qtyonhand_glo only serves as a holder for that quantity here.
            dr1 = cmd6.ExecuteReader()
            Dim p = 0
            While dr1.Read

                p = p + 1
                pm_productcode = dr1.GetString(29)

                'total column
                pl_qtyonhand_glo = dr1.GetString(32)
                If IsDBNull(pl_qtyonhand_glo) Or IsNothing(pl_qtyonhand_glo) Or pl_qtyonhand_glo = "" Then
                    pl_qtyonhand_glo = "0"
                End If

                If (pl_qtyonhand_glo < "0") Then
                    pl_qtyonhand_glo = "0"
                End If

                If (pl_qtyonhand_glo > "0") Then
                    Try
                        cmd1.CommandText = "update RPT_MARKDOWN set TD_LINE_QTY=@TD_LINE_QTY WHERE PM_PRODUCTCODE =@PM_PRODUCTCODE"
                        cmd1.Parameters.Clear()
                        cmd1.Parameters.AddWithValue("@TD_LINE_QTY", pl_qtyonhand_glo)
                        cmd1.Parameters.AddWithValue("@PM_PRODUCTCODE", pm_productcode)
                        cmd1.ExecuteNonQuery()

                        SyteRoMainForm.lblStatus.Text = "Loading 1 week sales. " & p
                        SyteRoMainForm.PrgMain.Maximum = p
                        SyteRoMainForm.PrgMain.Value = p
                        Application.DoEvents()

                    Catch ex As Exception
                        MessageBox.Show("Errors where detected in this line:" + Chr(13) + Chr(10) + _
                        pm_productcode & Chr(13) & Chr(10) & ex.ToString, "Error", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        dr1.Close()
                        linktrader6.Close()
                        linktrader6.Dispose()
                        SyteRoMainForm.PrgMain.Value = 0
                        SyteRoMainForm.lblStatus.Text = "Ready."
                        Exit Sub


                    End Try
                End If

            End While
            dr1.Close()
            linktrader6.Close()
            linktrader6.Dispose()
            SyteRoMainForm.PrgMain.Value = 0

            '''''''''''''''''''''''''
            '   ALL SALES 
            '''''''''''''''''''''''''

            SyteRoMainForm.lblStatus.Text = "Loading all sales."
            Application.DoEvents()

            ' All-sales pass: same column positions as the period pass, writing the quantity to
            ' PL_SALES_QTY_ALL, with pl_qtyonhand_ind serving as the holder.
            dr2 = cmd8.ExecuteReader()
            Dim v1 = 0
            While dr2.Read

                v1 = v1 + 1
                pm_productcode = dr2.GetString(29)

                'total column
                pl_qtyonhand_ind = dr2.GetString(32)
                If IsDBNull(pl_qtyonhand_ind) Or IsNothing(pl_qtyonhand_ind) Or pl_qtyonhand_ind = "" Then
                    pl_qtyonhand_ind = "0"
                End If

                If (pl_qtyonhand_ind < "0") Then
                    pl_qtyonhand_ind = "0"
                End If

                If (pl_qtyonhand_ind > "0") Then
                    Try
                        cmd1.CommandText = "update RPT_MARKDOWN set PL_SALES_QTY_ALL=@PL_SALES_QTY_ALL WHERE PM_PRODUCTCODE =@PM_PRODUCTCODE"
                        cmd1.Parameters.Clear()
                        cmd1.Parameters.AddWithValue("@PL_SALES_QTY_ALL", pl_qtyonhand_ind)
                        cmd1.Parameters.AddWithValue("@PM_PRODUCTCODE", pm_productcode)
                        cmd1.ExecuteNonQuery()

                        SyteRoMainForm.lblStatus.Text = "Loading all sales. " & v1
                        SyteRoMainForm.PrgMain.Maximum = v1
                        SyteRoMainForm.PrgMain.Value = v1
                        Application.DoEvents()

                    Catch ex As Exception
                        MessageBox.Show("Errors where detected in this line:" + Chr(13) + Chr(10) + _
                        pm_productcode & Chr(13) & Chr(10) & ex.ToString, "Error", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        dr2.Close()
                        linktrader7.Close()
                        linktrader7.Dispose()
                        SyteRoMainForm.PrgMain.Value = 0
                        SyteRoMainForm.lblStatus.Text = "Ready."
                        Exit Sub

                    End Try
                End If
            End While
            dr2.Close()
            linktrader7.Close()
            linktrader7.Dispose()
            SyteRoMainForm.PrgMain.Value = 0

            '''''''''''''''''''''''
            'sales margin
            '''''''''''''''''''''''

            SyteRoMainForm.lblStatus.Text = "Calculating sales margin."
            Application.DoEvents()

            ' Margin pass, reading RPT_MARKDOWN through cmd9 on a reports-database connection
            ' while cmd1 writes the result back through linkreports.
            dr6 = cmd9.ExecuteReader()
            Dim v7 = 0
            While dr6.Read

                v7 = v7 + 1
                pm_productcode = dr6.GetString(0)

                pl_sales_value_ytdzar = dr6.GetString(14)
                pl_cost_value_ytdzar = dr6.GetString(17)


                ' Margin is (sales - cost) / sales, both converted from the stored currency text
                ' with CDbl. Example: sales 200 and cost 150 give 50 / 200 = 0.25, stored as 25%
                ' with two decimals. With zero sales and zero cost the division is 0 / 0, which is
                ' NaN in Double arithmetic, and the check below replaces it. pm_userfield1 holds
                ' the percent text here.
                Dim sageinc1 As Double = CDbl(pl_sales_value_ytdzar) - CDbl(pl_cost_value_ytdzar)
                sageinc1 = sageinc1 / CDbl(pl_sales_value_ytdzar)

                If IsDBNull(sageinc1) Or IsNothing(sageinc1) Then
                    sageinc1 = 0
                End If

                pm_userfield1 = FormatPercent(sageinc1, 2).ToString

                If pm_userfield1 = "NaN" Then
                    pm_userfield1 = "0,00%"
                End If

                Try
                    cmd1.CommandText = "update RPT_MARKDOWN set SALES_MG_YTD=@SALES_MG_YTD WHERE PM_PRODUCTCODE =@PM_PRODUCTCODE"
                    cmd1.Parameters.Clear()
                    cmd1.Parameters.AddWithValue("@SALES_MG_YTD", pm_userfield1)
                    cmd1.Parameters.AddWithValue("@PM_PRODUCTCODE", pm_productcode)
                    cmd1.ExecuteNonQuery()

                    SyteRoMainForm.lblStatus.Text = "Calculating sales margin. " & v7
                    SyteRoMainForm.PrgMain.Maximum = v7
                    SyteRoMainForm.PrgMain.Value = v7
                    Application.DoEvents()

                Catch ex As Exception
                    MessageBox.Show("Errors where detected in this line:" + Chr(13) + Chr(10) + _
                    pm_productcode & Chr(13) & Chr(10) & ex.ToString, "Error", _
                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    dr6.Close()
                    linktrader10.Close()
                    linktrader10.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Application.DoEvents()
                    Exit Sub
                End Try

            End While
            dr6.Close()
            linktrader10.Close()
            linktrader10.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()


            '''''''''''''''''''''''''''''
            '   soh markdown data
            '''''''''''''''''''''''''''''

            SyteRoMainForm.lblStatus.Text = "Loading markdown soh data."
            Application.DoEvents()

            ' Per-store stock pass: it inserts one RPT_MARKDOWNSOH row per store and product.
            ' ST_ID comes through GetValue with an implicit conversion to Int16, and the stock
            ' text is converted to Double.
            dr10 = cmd12.ExecuteReader()
            Dim o90 = 0
            While dr10.Read

                o90 = o90 + 1
                ST_ID = dr10.GetValue(0)
                ST_NAME = dr10.GetString(1)
                ' A fixed prefix is removed from store names so the report shows only what follows
                ' it; names without that prefix are unchanged.
                ST_NAME = ST_NAME.Replace("FASHIONCO @ ", "")
                pm_productcode = dr10.GetString(2)
                pt_type = dr10.GetString(3)
                qtyoh = dr10.GetString(4)

                ' Negative stock counts as none and rows at zero are not written, so the table
                ' lists only the stores that hold the product.
                If (qtyoh < 0) Then
                    qtyoh = 0
                End If

                If (qtyoh > 0) Then
                    Try
                        cmd1.CommandText = "INSERT INTO RPT_MARKDOWNSOH (ST_ID, ST_NAME, CT_TYPE, PM_PRODUCTCODE, " & "PL_QTYONHAND) " &
               "values(@ST_ID, @ST_NAME, @CT_TYPE, @PM_PRODUCTCODE, @PL_QTYONHAND)"
                        cmd1.Parameters.Clear()
                        ' Every column is inserted as text; CStr turns the Int16, the Char and the
                        ' Double back into strings, so a stock of 3 is stored as "3".
                        cmd1.Parameters.AddWithValue("@ST_ID", CStr(ST_ID))
                        cmd1.Parameters.AddWithValue("@ST_NAME", ST_NAME)
                        cmd1.Parameters.AddWithValue("@CT_TYPE", CStr(pt_type))
                        cmd1.Parameters.AddWithValue("@PM_PRODUCTCODE", pm_productcode)
                        cmd1.Parameters.AddWithValue("@PL_QTYONHAND", CStr(qtyoh))
                        cmd1.ExecuteNonQuery()

                        SyteRoMainForm.lblStatus.Text = "Loading markdown soh data. " & o90
                        SyteRoMainForm.PrgMain.Maximum = o90
                        SyteRoMainForm.PrgMain.Value = o90
                        Application.DoEvents()

                    Catch ex As Exception
                        MessageBox.Show("Errors where detected in this line:" + Chr(13) + Chr(10) + _
                        ST_NAME & " - " & pm_productcode & " - " & pl_sales_qty_ytd & Chr(13) & Chr(10) & ex.ToString, "Error", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        dr10.Close()
                        linktrader12.Close()
                        linktrader12.Dispose()
                        SyteRoMainForm.PrgMain.Value = 0
                        SyteRoMainForm.lblStatus.Text = "Ready."
                        Application.DoEvents()
                        Exit Sub

                    End Try

                End If
            End While
            dr10.Close()
            linktrader12.Close()
            linktrader12.Dispose()
            SyteRoMainForm.PrgMain.Value = 0

        Finally
            ' Runs after normal completion, after any Exit Sub inside the Try and after an
            ' exception. It closes every connection and sets the progress bar back to its idle
            ' maximum of 100.
            linkreports.Close()
            linkreports.Dispose()
            linktrader1.Close()
            linktrader1.Dispose()
            linktrader2.Close()
            linktrader2.Dispose()

            linktrader3.Close()
            linktrader3.Dispose()
            linktrader4.Close()
            linktrader4.Dispose()
            linktrader5.Close()
            linktrader5.Dispose()
            linktrader6.Close()
            linktrader6.Dispose()
            linktrader7.Close()
            linktrader7.Dispose()
            linktrader10.Close()
            linktrader10.Dispose()
            linktrader11.Close()
            linktrader11.Dispose()
            linktrader12.Close()
            linktrader12.Dispose()

            SyteRoMainForm.PrgMain.Maximum = 100
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()
        End Try
        ' Reached only when the Try completes without Exit Sub or an exception. The table adapter
        ' loads RPT_MARKDOWN into the dataset the report is bound to, and RefreshReport renders it
        ' with the parameters set at the start of Load.
        Me.RPT_MARKDOWNTableAdapter.Fill(Me.DSSyteRo.RPT_MARKDOWN)

        Me.SyteRoMarkdownSOHReportViewer.RefreshReport()

    End Sub

End Class
