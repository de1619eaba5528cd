Imports FirebirdSql.Data.FirebirdClient
Imports System.Text.RegularExpressions

Public Class SyteRoSalesBySupplierReportForm

    Private Const V As Integer = 1

    ''' <summary>
    ''' Runs however the report ended. It deletes every row of RPT_SALESBYSUPPLIER so the next run
    ''' starts from an empty table, releases the data components and puts the main form's progress
    ''' display back to idle. A failed delete is only reported, so the form still closes and the
    ''' stale rows stay until the next Load clears them.
    ''' </summary>
    Private Sub SyteRoSalesBySupplierReportForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A fresh connection to the reports database, separate from any connection Load opened.
        Dim MyCon As New FbConnection(My.Settings.CSReports)
        Dim MyRecord As New FbCommand
        Try
            MyCon.Open()
            MyRecord.Connection = MyCon
            MyRecord.CommandText = "delete from RPT_SALESBYSUPPLIER"
            MyRecord.ExecuteNonQuery()
        Catch ex As Exception
            ' ex.ToString includes the stack trace; after the message is dismissed the closing
            ' carries on.
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            MyCon.Close()
            MyCon.Dispose()
        End Try
        ' These run even when the delete above failed, because the Try only guards the database
        ' work.
        RPT_SALESBYSUPPLIERTableAdapter.Dispose()
        RPT_SALESBYSUPPLIERBindingSource.Dispose()
        ' Maximum goes back to 100 before Value is set to 0, undoing the row-count maximums the
        ' load passes left on the bar.
        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        ' Lets the main form repaint the reset bar and label before the close finishes.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Builds the report data on the UI thread. It sets the viewer's parameters, clears the scratch
    ''' table, runs the insert pass and the five update passes, then fills the dataset and refreshes
    ''' the viewer. When any pass hits a row error it shows a message and leaves with Exit Sub. That
    ''' still runs the Finally block but skips the fill and refresh at the end, and the partial rows
    ''' stay in place until FormClosing deletes them.
    ''' </summary>
    Private Sub SyteRoSalesBySupplierReportForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Selections are copied into strings once. TraStore and the two time values are later
        ' pasted straight into SQL text, so TraStore has to be a store ID, or a comma-separated
        ' list of IDs, that fits inside IN (...).
        Dim TraStore As String = SyteRoSelectionForm.TraStoreID
        Dim TraDateFrom As String = SyteRoSelectionForm.DateFrom
        Dim TraDateTo As String = SyteRoSelectionForm.DateTo
        Dim TraTimeFrom As String = SyteRoSelectionForm.TimeFrom
        Dim TraTimeTo As String = SyteRoSelectionForm.TimeTo
        ' Fixed lower bound used by the all-sales query and by the DateFromP report parameter.
        ' Unlike the other dates, it goes into the SQL exactly as written here, without passing
        ' through Format.
        Dim DateFromP As String = "2000/01/01"
        ' AddDays(0) keeps the same day, so DateToP is simply the selected end date turned into a
        ' string. It is parsed back with CDate before it is used in SQL.
        Dim DateToP As String = SyteRoSelectionForm.DateTo.AddDays(0)
        Dim TraSupplier As String = SyteRoSelectionForm.TraSupplier


        ' The four parameters are built from strings, so the dates reach the report in the text
        ' form produced by the current culture's conversion.
        Dim ParameterD1 As New Microsoft.Reporting.WinForms.ReportParameter("DateFrom", TraDateFrom)
        Dim ParameterD2 As New Microsoft.Reporting.WinForms.ReportParameter("DateTo", TraDateTo)
        Dim ParameterD11 As New Microsoft.Reporting.WinForms.ReportParameter("DateFromP", DateFromP)
        Dim ParameterD22 As New Microsoft.Reporting.WinForms.ReportParameter("DateToP", DateToP)

        ' Each call sets one parameter; all four are in place before any data is loaded or the
        ' report is refreshed.
        Me.SyteRoSalesBySupplierReportViewer.LocalReport.SetParameters(ParameterD1)
        Me.SyteRoSalesBySupplierReportViewer.LocalReport.SetParameters(ParameterD2)
        Me.SyteRoSalesBySupplierReportViewer.LocalReport.SetParameters(ParameterD11)
        Me.SyteRoSalesBySupplierReportViewer.LocalReport.SetParameters(ParameterD22)

        ' The status label is set and DoEvents called before each slow step, so the main form can
        ' repaint while Load keeps the UI thread busy.
        SyteRoMainForm.lblStatus.Text = "Clearing supplier data."
        Application.DoEvents()

        ' Empties the scratch table before the build so rows from an earlier or aborted run cannot
        ' mix with this one. There is no Catch here, so a failure to open or delete raises out of
        ' Load before any other connection is created.
        Dim MyCon2 As New FbConnection(My.Settings.CSReports)
        Dim MyRecord2 As New FbCommand
        MyCon2.Open()
        Try
            MyRecord2.Connection = MyCon2
            MyRecord2.CommandText = "delete from RPT_SALESBYSUPPLIER"
            MyRecord2.ExecuteNonQuery()
        Finally
            MyCon2.Close()
            MyCon2.Dispose()
        End Try

        ' Each query runs on its own connection, apart from MyCon, which carries every INSERT and
        ' UPDATE while a reader is still open. MyCon and MyCon2002 use the reports database; the
        ' others use the trading database. Each pass closes its own connection when it finishes,
        ' and the Finally block closes and disposes them all again.
        Dim MyCon As New FbConnection(My.Settings.CSReports)
        Dim MyCon2101 As New FbConnection(My.Settings.CSTrader)
        Dim MyCon2102 As New FbConnection(My.Settings.CSTrader)
        Dim MyCon2201 As New FbConnection(My.Settings.CSTrader)
        Dim MyCon2202 As New FbConnection(My.Settings.CSTrader)
        Dim MyCon2203 As New FbConnection(My.Settings.CSTrader)
        Dim MyCon2301 As New FbConnection(My.Settings.CSTrader)
        Dim MyCon2002 As New FbConnection(My.Settings.CSReports)
        Dim MyCon2003 As New FbConnection(My.Settings.CSTrader)

        Dim MyFBComm1 As New FbCommand
        Dim MyFBComm2 As New FbCommand
        Dim MyFBComm702 As New FbCommand
        Dim MyFBComm701 As New FbCommand
        Dim MyFBComm603 As New FbCommand
        Dim MyFBComm703 As New FbCommand
        Dim MyFBComm704 As New FbCommand
        Dim MyFBComm803 As New FbCommand
        Dim MyFBComm801 As New FbCommand

        Dim MyReader99 As FbDataReader
        Dim MyReader2 As FbDataReader
        Dim MyReader604 As FbDataReader
        Dim MyReader701 As FbDataReader
        Dim MyReader702 As FbDataReader
        Dim MyReader706 As FbDataReader

        Dim RecProductCode As String
        Dim RecProductCodeSoh As String
        Dim RecProductCodeGlo As String
        Dim RecProductCodeSales As String
        Dim RecProductCodeDates As String
        Dim RecDepartment As String
        Dim RecCategory As String
        Dim RecSubCategory As String
        Dim RecStoreID As String
        Dim RecBrand As String
        ' RecSupplier receives the week count computed from each product's capture date, which the
        ' insert writes to PM_CAPTUREDATE. If that computation throws, the previous row's value is
        ' kept, or "none" on the first row.
        Dim RecSupplier As String = "none"
        Dim RecFullDescription As String
        Dim Temp1Rounded As String
        Dim RecCostPrice As String
        Dim RecSellingPrice As String
        Dim RecGroupCode As String
        Dim RecWhsSoh As Double
        Dim RecSalesYtd As Double
        Dim RecOpeningStock As String
        Dim RecSoh As Double
        Dim RecSalesYtdMG As String
        Dim RecCostYtd As String
        Dim RecSalesQtyNeg As Double
        Dim RecSellThru As String
        Dim RecSalesYtdNeg As Double
        Dim RecSalesQty As Double
        Dim RecWhsSohNeg As Double
        Dim RecFirstSold As Date
        Dim RecLastSold As Date
        ' Receives the week count from each product's first sale date in the dates pass, and is
        ' written to PL_SELLDATE.
        Dim RecLastSell As String = "none"
        Dim RecYearStart As Date
        Dim RecYear As Integer
        Dim RecDays As Long

        ' Works out the start of a year that begins on 1 March. In January or February that start
        ' lies in the previous calendar year, otherwise in the current one. A run in mid-January
        ' therefore goes back to 1 March of the year before, about ten and a half months earlier.
        If Month(Date.Now) = 1 Or Month(Date.Now) = 2 Then
            RecYear = Year(Date.Now.Date) - 1
            RecYearStart = New Date(RecYear, 3, 1)
            ' RecDays only appears in status text; no query uses it. A run on 15 April gives 45
            ' days, that is 31 for March plus 14.
            RecDays = DateDiff(DateInterval.Day, RecYearStart, Date.Now)
        Else
            RecYear = Year(Date.Now.Date)
            RecYearStart = New Date(RecYear, 3, 1)
            RecDays = DateDiff(DateInterval.Day, RecYearStart, Date.Now)
        End If


        ' Everything from opening the connections to the last pass sits in this Try. The Finally
        ' below runs on success, on an exception and on every Exit Sub inside it.
        Try
            MyCon.Open()
            MyCon2101.Open()
            MyCon2102.Open()
            MyCon2201.Open()
            MyCon2202.Open()
            MyCon2203.Open()
            MyCon2301.Open()
            MyCon2003.Open()
            MyCon2002.Open()
            ' Pairs each command with one connection. MyFBComm1 writes to the reports database,
            ' while MyFBComm2, 701, 702, 703, 704 and 801 read the trading database.
            MyFBComm1.Connection = MyCon
            MyFBComm2.Connection = MyCon2101
            MyFBComm702.Connection = MyCon2102
            MyFBComm701.Connection = MyCon2201
            MyFBComm603.Connection = MyCon2202
            MyFBComm703.Connection = MyCon2203
            MyFBComm704.Connection = MyCon2301
            MyFBComm801.Connection = MyCon2003
            MyFBComm803.Connection = MyCon2002

            ' Per-product stock for store 33 only, limited to the chosen supplier's brand,
            ' category type 0 and products whose status does not have ps_allowedit = 1. The colour
            ' and size joins carry AND 1 = 0, so they never match and PXC_COLOURCODE and
            ' PXS_SIZECODE are always null. The ledger join therefore only picks rows whose
            ' PL_SUBTYPE1 and PL_SUBTYPE2 are empty. Coalesce turns a product with no ledger row
            ' into zeros rather than nulls.
            MyFBComm2.CommandText = "SELECT PM_PRODUCTCODE, Max(CT_NAME), Max(CT_TYPE), " &
                                    "Max(PM_USERFIELD1), Max(PM_CATEGORY_ID4), Max(PB_NAME), " &
                                    "Max(PM_CAPTUREDATE), Max(PM_DESCRIPTION), " &
                                    "Max(PM_USERFIELD2), Max(PM_CURRENTCOSTPRICE), " &
                                    "Max(PM_STDSELLINGPRICE), Max(UF_NAME), " &
                                    "Sum(coalesce(PL_QTYONHAND, 0)), Sum(coalesce(PL_SALES_QTY_YTD, 0)), " &
                                    "Sum(coalesce(PL_SALES_VALUE_YTD, 0)), Sum(coalesce(PL_QTYINTRANSIT, 0)) " &
                                    "FROM PRODUCTS LEFT OUTER JOIN PRODUCT_USER_FIELDS ON (PM_USERFIELD1 = UF_ID) " &
                                    "LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) " &
                                    "LEFT OUTER JOIN PRODUCT_BRANDS ON (PM_BRAND_ID = PB_ID) " &
                                    "LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " &
                                    "LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " &
                                    "LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (33) AND PM_PRODUCTCODE = PL_PRODUCTCODE " &
                                    "AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) " &
                                    "AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2=''))), CATEGORY " &
                                    "WHERE PM_CATEGORY_ID1 = CT_CODE AND PB_NAME = @Supplier AND CT_TYPE = 0 AND (ps_allowedit <> 1) " &
                                    "GROUP BY PM_PRODUCTCODE " &
                                    "ORDER BY PM_PRODUCTCODE"
            ' The supplier name is passed as a parameter and matched exactly against PB_NAME.
            ' Because of this WHERE test, the brand LEFT JOIN behaves like an inner join.
            MyFBComm2.Parameters.AddWithValue("@Supplier", TraSupplier)

            MyFBComm603.CommandText = "SELECT PM_PRODUCTCODE, Max(CT_NAME), Max(CT_TYPE), " &
                                      "Max(PM_USERFIELD1), Max(PM_CATEGORY_ID4), Max(PB_NAME), " &
                                      "Max(PM_CAPTUREDATE), Max(PM_DESCRIPTION), " &
                                      "Max(PM_USERFIELD2), Max(PM_CURRENTCOSTPRICE), " &
                                      "Max(PM_STDSELLINGPRICE), Max(UF_NAME), " &
                                      "Sum(coalesce(PL_QTYONHAND, 0)), Sum(coalesce(PL_SALES_QTY_YTD, 0)), " &
                                      "Sum(coalesce(PL_SALES_VALUE_YTD, 0)), Sum(coalesce(PL_QTYINTRANSIT, 0)) " &
                                      "FROM PRODUCTS LEFT OUTER JOIN PRODUCT_USER_FIELDS ON (PM_USERFIELD1 = UF_ID) " &
                                      "LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) " &
                                      "LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " &
                                      "LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " &
                                      "LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (" & TraStore & ",36,33,49) AND PM_PRODUCTCODE = PL_PRODUCTCODE " &
                                      "AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) " &
                                      "AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2=''))), CATEGORY, PRODUCT_BRANDS " &
                                      "WHERE PM_CATEGORY_ID1 = CT_CODE AND PB_NAME = @Supplier AND CT_TYPE = 0 AND (ps_allowedit <> 1) " &
                                      "GROUP BY PM_PRODUCTCODE " &
                                      "ORDER BY PM_PRODUCTCODE"
            MyFBComm603.Parameters.AddWithValue("@Supplier", TraSupplier)

            ' Same shape as the store-33 query but sums ledger rows for store 36; its column 12
            ' feeds PL_QTYONHAND_GLO. As in the other product queries, a product with no status
            ' row gives ps_allowedit null, and null <> 1 is not true, so such products are left
            ' out.
            MyFBComm701.CommandText = "SELECT PM_PRODUCTCODE, Max(CT_NAME), Max(CT_TYPE), " &
                                      "Max(PM_USERFIELD1), Max(PM_CATEGORY_ID4), Max(PB_NAME), " &
                                      "Max(PM_CAPTUREDATE), Max(PM_DESCRIPTION), " &
                                      "Max(PM_USERFIELD2), Max(PM_CURRENTCOSTPRICE), " &
                                      "Max(PM_STDSELLINGPRICE), Max(UF_NAME), " &
                                      "Sum(coalesce(PL_QTYONHAND, 0)), Sum(coalesce(PL_SALES_QTY_YTD, 0)), " &
                                      "Sum(coalesce(PL_SALES_VALUE_YTD, 0)), Sum(coalesce(PL_QTYINTRANSIT, 0)) " &
                                      "FROM PRODUCTS LEFT OUTER JOIN PRODUCT_USER_FIELDS ON (PM_USERFIELD1 = UF_ID) " &
                                      "LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) " &
                                      "LEFT OUTER JOIN PRODUCT_BRANDS ON (PM_BRAND_ID = PB_ID) " &
                                      "LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " &
                                      "LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " &
                                      "LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (36) AND PM_PRODUCTCODE = PL_PRODUCTCODE " &
                                      "AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) " &
                                      "AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2=''))), CATEGORY " &
                                      "WHERE PM_CATEGORY_ID1 = CT_CODE AND PB_NAME = @Supplier AND CT_TYPE = 0 AND (ps_allowedit <> 1) " &
                                      "GROUP BY PM_PRODUCTCODE " &
                                      "ORDER BY PM_PRODUCTCODE"
            MyFBComm701.Parameters.AddWithValue("@Supplier", TraSupplier)

            ' Base query for the insert pass: one row per product of the supplier, with totals
            ' summed over the stores in TraStore. The loop reads it by index. Column 8 is the user
            ' field parsed as a number, 9 and 10 are cost and selling price, and 11 is the
            ' user-field name. Columns 12 to 16 are the sums of quantity on hand, YTD sales
            ' quantity, YTD sales value, YTD cost value and quantity in transit.
            MyFBComm702.CommandText = "SELECT PM_PRODUCTCODE, Max(CT_NAME), Max(CT_TYPE), " &
                                      "Max(PM_USERFIELD1), Max(PM_CATEGORY_ID4), Max(PB_NAME), " &
                                      "Max(PM_CAPTUREDATE), Max(PM_DESCRIPTION), " &
                                      "Max(PM_USERFIELD2), Max(PM_CURRENTCOSTPRICE), " &
                                      "Max(PM_STDSELLINGPRICE), Max(UF_NAME), " &
                                      "Sum(coalesce(PL_QTYONHAND, 0)), Sum(coalesce(PL_SALES_QTY_YTD, 0)), " &
                                      "Sum(coalesce(PL_SALES_VALUE_YTD, 0)), " &
                                      "Sum(coalesce(PL_COST_VALUE_YTD,0)), Sum(coalesce(PL_QTYINTRANSIT, 0)), " &
                                      "Min(PL_FIRSTSELLDATE), Max(PL_LASTSELLDATE) " &
                                      "FROM PRODUCTS LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) " &
                                      "LEFT OUTER JOIN PRODUCT_USER_FIELDS ON (PM_USERFIELD1 = UF_ID) " &
                                      "LEFT OUTER JOIN PRODUCT_BRANDS ON (PM_BRAND_ID = PB_ID) " &
                                      "LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE " &
                                      "AND 1 = 0) LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE " &
                                      "AND 1 = 0) LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (" & TraStore & ") " &
                                      "AND PM_PRODUCTCODE = PL_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE " &
                                      "or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) " &
                                      "AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null " &
                                      "and PL_SUBTYPE2=''))), CATEGORY WHERE PM_CATEGORY_ID1 = CT_CODE " &
                                      "AND PB_NAME = @Supplier AND CT_TYPE = 0 AND (ps_allowedit <> 1) " &
                                      "GROUP BY PM_PRODUCTCODE " &
                                      "ORDER BY PM_PRODUCTCODE"
            MyFBComm702.Parameters.AddWithValue("@Supplier", TraSupplier)

            MyFBComm703.CommandText = "SELECT " &
                   "MAX(TT_NAME) AS TT_NAME, " &
                   "MAX(TH_TYPE) AS TH_TYPE, " &
                   "MAX(TH_TRANSACTION_DATE) AS TH_TRANSACTION_DATE, " &
                   "MAX(CAST(SUBSTRING(TH_TRANSACTION_DATE FROM 1 FOR 7) || '-01' AS DATE)) AS TH_TRANSACTION_MONTH, " &
                   "MAX(RG_NAME) AS RG_NAME, " &
                   "MAX(ST_NAME || ST_ID) AS ST_NAME_ST_ID, " &
                   "MAX(ST_ID) AS ST_ID, " &
                   "MAX(ST_NAME) AS ST_NAME, " &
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
                   "MAX(TD_ITEMTYPE) AS PM_ITEMTYPE, " &
                   "MAX(PK_QTY) AS PK_QTY, " &
                   "MAX(C1.CT_NAME || ' (' || TD_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, " &
                   "MAX(C2.CT_NAME || ' (' || TD_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, " &
                   "MAX(C3.CT_NAME || ' (' || TD_CATEGORY_ID3 || ')') AS C3_CT_NAME_C3_CT_CODE, " &
                   "MAX(C4.CT_NAME || ' (' || TD_CATEGORY_ID4 || ')') AS C4_CT_NAME_C4_CT_CODE, " &
                   "MAX(TD_CATEGORY_ID1) AS C1_CAT_CODE, " &
                   "MAX(TD_CATEGORY_ID2) AS C2_CAT_CODE, " &
                   "MAX(TD_CATEGORY_ID3) AS C3_CAT_CODE, " &
                   "MAX(TD_CATEGORY_ID4) AS C4_CAT_CODE, " &
                   "TD_PRODUCTCODE AS TD_PRODUCTCODE, " &
                   "MAX(CASE CHAR_LENGTH(TD_SUB_TYPE1) " &
                   "WHEN 0 THEN TD_DESCRIPTION " &
                   "ELSE SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' " &
                   "END) AS TD_DESCRIPTION, " &
                   "MAX(TD_PRODUCTCODE || ' - ' || " &
                   "(CASE CHAR_LENGTH(TD_SUB_TYPE1) " &
                   "WHEN 0 THEN TD_DESCRIPTION " &
                   "ELSE SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' " &
                   "END)) AS TD_PRODUCTCODE_TD_DESCRIPTION, " &
                   "SUM(-TD_SIGN * TD_QTY * TD_PACK_QTY) AS TD_LINE_QTY, " &
                   "SUM(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) - (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00)) AS TD_LINE_VALUE, " &
                   "SUM(-TD_SIGN * (CASE TH_TRANSACTION_TAX_TYPE WHEN 0 THEN TD_DISCOUNT_AMOUNT +(TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 0.0 ELSE TD_DISCOUNT_AMOUNT + TD_LINE_VALUE_EXCLUSIVE * 00.00 END)) AS TD_DISCOUNT_AMOUNT, " &
                   "SUM(CAST(-TD_SIGN * (TD_LINE_TAX - TD_LINE_TAX * 00.00) AS NUMERIC(18,2))) AS TD_LINE_TAX, " &
                   "SUM(CAST(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) AS NUMERIC(18,2))) AS TD_LINE_VALUE_EXCLUSIVE, " &
                   "SUM(-TD_SIGN * TD_COST_VALUE) AS TD_COST_VALUE, " &
                   "MAX(TD_LOCATION_ID) AS TD_LOCATION_ID, " &
                   "MAX(TD_SUB_TYPE1) AS TD_SUB_TYPE1, " &
                   "MAX(TD_SUB_TYPE2) AS TD_SUB_TYPE2, " &
                   "SUM(CAST(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) - TD_COST_VALUE) AS NUMERIC(18,2))) AS TD_GROSS_PROFIT, " &
                   "/* MAX((SELECT (PXC_COLOUR_DESCRIPTION) FROM PRODUCT_COLOUR " &
                   "WHERE PXC_PRODUCTCODE=D.TD_PRODUCTCODE " &
                   "AND PXC_COLOURCODE=D.TD_SUB_TYPE1) || ' - ' || TD_SUB_TYPE1) AS COLOURNAME, " &
                   "MAX((SELECT (PXS_SIZE_DESCRIPTION) FROM PRODUCT_SIZE " &
                   "WHERE PXS_PRODUCTCODE=D.TD_PRODUCTCODE " &
                   "AND PXS_SIZECODE=D.TD_SUB_TYPE2) || ' - ' || TD_SUB_TYPE2) AS SIZENAME, " &
                   "//MAX((SELECT MAX (CL_DESCRIPTION) FROM COLOUR_TYPES WHERE CL_CODE=D.TD_SUB_TYPE1 GROUP BY CL_CODE) || ' - ' || TD_SUB_TYPE1) AS COLOURNAME, " &
                   "//MAX((SELECT MAX (SZ_DESCRIPTION) FROM SIZE_TYPES WHERE SZ_CODE=D.TD_SUB_TYPE2 GROUP BY SZ_CODE) || ' - ' || TD_SUB_TYPE2) AS SIZENAME */ " &
                   "MAX(PB_NAME) AS PB_NAME, " &
                   "MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID, " &
                   "MAX(U1.UF_ID) AS U1_UF_ID, " &
                   "MAX(U1.UF_NAME) AS U1_UF_NAME " &
                   "FROM SALES_TRANSACTION_HEADER " &
                   "JOIN TRANSACTION_TYPES ON (TT_ID=TH_TYPE) " &
                   "LEFT OUTER JOIN STORES ON (ST_ID=TH_STORE_ID) " &
                   "LEFT OUTER JOIN DECORATORS ON (DC_ID=TH_DECORATOR_ID) " &
                   "LEFT OUTER JOIN REGIONS ON (RG_ID=ST_REGION_ID) " &
                   "LEFT OUTER JOIN WORKSTATION_SETUP ON (WK_ID=TH_WORKSTATION_ID AND WK_STORE_ID=TH_STORE_ID) " &
                   "LEFT OUTER JOIN USERS ON (US_ID=TH_USER_ID AND US_STORE_ID=TH_STORE_ID) " &
                   "JOIN SALES_TRANSACTION_DETAIL AS D " &
                   "ON (TD_TYPE=TH_TYPE AND TD_STORE_ID=TH_STORE_ID AND TD_DOCUMENT_ID=TH_ID) " &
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
                   "WHERE TH_STORE_ID IN (" & TraStore & ") " &
                   "AND PB_NAME = @Supplier " &
                   "AND TH_TYPE IN (0,1,2,3,34,35) " &
                   "AND (TH_TRANSACTION_DATE > '" & Format(CDate(TraDateFrom), "yyyy-MM-dd") & "' OR (TH_TRANSACTION_DATE = '" & Format(CDate(TraDateFrom), "yyyy-MM-dd") & "' AND TH_TRANSACTION_TIME >= '" & TraTimeFrom & "')) " &
                   "AND (TH_TRANSACTION_DATE < '" & Format(CDate(TraDateTo), "yyyy-MM-dd") & "' OR (TH_TRANSACTION_DATE = '" & Format(CDate(TraDateTo), "yyyy-MM-dd") & "' AND TH_TRANSACTION_TIME <= '" & TraTimeTo & "')) " &
                   "GROUP BY TD_PRODUCTCODE " &
                   "ORDER BY MAX(TD_PRODUCTCODE), " &
                   "MAX((SELECT (PXC_COLOUR_DESCRIPTION) FROM PRODUCT_COLOUR " &
                   "WHERE PXC_PRODUCTCODE=D.TD_PRODUCTCODE " &
                   "AND PXC_COLOURCODE=D.TD_SUB_TYPE1)), " &
                   "MAX((SELECT (PXS_SORT) FROM PRODUCT_SIZE " &
                   "WHERE PXS_PRODUCTCODE=D.TD_PRODUCTCODE " &
                   "AND PXS_SIZECODE=D.TD_SUB_TYPE2))"
            ' The period pass reads column 29 (TD_PRODUCTCODE) and column 32 (TD_LINE_QTY), so
            ' adding or removing a selected column ahead of them shifts both indexes. TD_LINE_QTY
            ' sums -TD_SIGN * TD_QTY * TD_PACK_QTY, so a line with sign -1, quantity 3 and pack
            ' quantity 1 adds 3.
            MyFBComm703.Parameters.AddWithValue("@Supplier", TraSupplier)

            ' All-sales variant of the period query. It has the same columns and the same supplier
            ' and type filters, but covers every store except 1, 43, 22, 36 and 33, from DateFromP
            ' through DateToP. DateFromP is inserted as written, while DateToP is reformatted to
            ' yyyy-MM-dd. The time bounds reuse the selected start and end times.
            MyFBComm704.CommandText = "SELECT " &
                   "MAX(TT_NAME) AS TT_NAME, " &
                   "MAX(TH_TYPE) AS TH_TYPE, " &
                   "MAX(TH_TRANSACTION_DATE) AS TH_TRANSACTION_DATE, " &
                   "MAX(CAST(SUBSTRING(TH_TRANSACTION_DATE FROM 1 FOR 7) || '-01' AS DATE)) AS TH_TRANSACTION_MONTH, " &
                   "MAX(RG_NAME) AS RG_NAME, " &
                   "MAX(ST_NAME || ST_ID) AS ST_NAME_ST_ID, " &
                   "MAX(ST_ID) AS ST_ID, " &
                   "MAX(ST_NAME) AS ST_NAME, " &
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
                   "MAX(TD_ITEMTYPE) AS PM_ITEMTYPE, " &
                   "MAX(PK_QTY) AS PK_QTY, " &
                   "MAX(C1.CT_NAME || ' (' || TD_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, " &
                   "MAX(C2.CT_NAME || ' (' || TD_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, " &
                   "MAX(C3.CT_NAME || ' (' || TD_CATEGORY_ID3 || ')') AS C3_CT_NAME_C3_CT_CODE, " &
                   "MAX(C4.CT_NAME || ' (' || TD_CATEGORY_ID4 || ')') AS C4_CT_NAME_C4_CT_CODE, " &
                   "MAX(TD_CATEGORY_ID1) AS C1_CAT_CODE, " &
                   "MAX(TD_CATEGORY_ID2) AS C2_CAT_CODE, " &
                   "MAX(TD_CATEGORY_ID3) AS C3_CAT_CODE, " &
                   "MAX(TD_CATEGORY_ID4) AS C4_CAT_CODE, " &
                   "TD_PRODUCTCODE AS TD_PRODUCTCODE, " &
                   "MAX(CASE CHAR_LENGTH(TD_SUB_TYPE1) " &
                   "WHEN 0 THEN TD_DESCRIPTION " &
                   "ELSE SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' " &
                   "END) AS TD_DESCRIPTION, " &
                   "MAX(TD_PRODUCTCODE || ' - ' || " &
                   "(CASE CHAR_LENGTH(TD_SUB_TYPE1) " &
                   "WHEN 0 THEN TD_DESCRIPTION " &
                   "ELSE SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' " &
                   "END)) AS TD_PRODUCTCODE_TD_DESCRIPTION, " &
                   "SUM(-TD_SIGN * TD_QTY * TD_PACK_QTY) AS TD_LINE_QTY, " &
                   "SUM(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) - (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00)) AS TD_LINE_VALUE, " &
                   "SUM(-TD_SIGN * (CASE TH_TRANSACTION_TAX_TYPE WHEN 0 THEN TD_DISCOUNT_AMOUNT +(TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 0.0 ELSE TD_DISCOUNT_AMOUNT + TD_LINE_VALUE_EXCLUSIVE * 00.00 END)) AS TD_DISCOUNT_AMOUNT, " &
                   "SUM(CAST(-TD_SIGN * (TD_LINE_TAX - TD_LINE_TAX * 00.00) AS NUMERIC(18,2))) AS TD_LINE_TAX, " &
                   "SUM(CAST(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) AS NUMERIC(18,2))) AS TD_LINE_VALUE_EXCLUSIVE, " &
                   "SUM(-TD_SIGN * TD_COST_VALUE) AS TD_COST_VALUE, " &
                   "MAX(TD_LOCATION_ID) AS TD_LOCATION_ID, " &
                   "MAX(TD_SUB_TYPE1) AS TD_SUB_TYPE1, " &
                   "MAX(TD_SUB_TYPE2) AS TD_SUB_TYPE2, " &
                   "SUM(CAST(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) - TD_COST_VALUE) AS NUMERIC(18,2))) AS TD_GROSS_PROFIT, " &
                   "/* MAX((SELECT (PXC_COLOUR_DESCRIPTION) FROM PRODUCT_COLOUR " &
                   "WHERE PXC_PRODUCTCODE=D.TD_PRODUCTCODE " &
                   "AND PXC_COLOURCODE=D.TD_SUB_TYPE1) || ' - ' || TD_SUB_TYPE1) AS COLOURNAME, " &
                   "MAX((SELECT (PXS_SIZE_DESCRIPTION) FROM PRODUCT_SIZE " &
                   "WHERE PXS_PRODUCTCODE=D.TD_PRODUCTCODE " &
                   "AND PXS_SIZECODE=D.TD_SUB_TYPE2) || ' - ' || TD_SUB_TYPE2) AS SIZENAME, " &
                   "//MAX((SELECT MAX (CL_DESCRIPTION) FROM COLOUR_TYPES WHERE CL_CODE=D.TD_SUB_TYPE1 GROUP BY CL_CODE) || ' - ' || TD_SUB_TYPE1) AS COLOURNAME, " &
                   "//MAX((SELECT MAX (SZ_DESCRIPTION) FROM SIZE_TYPES WHERE SZ_CODE=D.TD_SUB_TYPE2 GROUP BY SZ_CODE) || ' - ' || TD_SUB_TYPE2) AS SIZENAME */ " &
                   "MAX(PB_NAME) AS PB_NAME, " &
                   "MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID, " &
                   "MAX(U1.UF_ID) AS U1_UF_ID, " &
                   "MAX(U1.UF_NAME) AS U1_UF_NAME " &
                   "FROM SALES_TRANSACTION_HEADER " &
                   "JOIN TRANSACTION_TYPES ON (TT_ID=TH_TYPE) " &
                   "LEFT OUTER JOIN STORES ON (ST_ID=TH_STORE_ID) " &
                   "LEFT OUTER JOIN DECORATORS ON (DC_ID=TH_DECORATOR_ID) " &
                   "LEFT OUTER JOIN REGIONS ON (RG_ID=ST_REGION_ID) " &
                   "LEFT OUTER JOIN WORKSTATION_SETUP ON (WK_ID=TH_WORKSTATION_ID AND WK_STORE_ID=TH_STORE_ID) " &
                   "LEFT OUTER JOIN USERS ON (US_ID=TH_USER_ID AND US_STORE_ID=TH_STORE_ID) " &
                   "JOIN SALES_TRANSACTION_DETAIL AS D " &
                   "ON (TD_TYPE=TH_TYPE AND TD_STORE_ID=TH_STORE_ID AND TD_DOCUMENT_ID=TH_ID) " &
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
                   "WHERE TH_STORE_ID <> 1 AND TH_STORE_ID <> 43 AND TH_STORE_ID <> 22 AND TH_STORE_ID <> 36 AND TH_STORE_ID <> 33 " &
                   "AND TH_TYPE IN (0,1,2,3,34,35) " &
                   "AND PB_NAME = @Supplier " &
                   "AND (TH_TRANSACTION_DATE > '" & DateFromP & "' OR (TH_TRANSACTION_DATE = '" & DateFromP & "' AND TH_TRANSACTION_TIME >= '" & TraTimeFrom & "')) " &
                   "AND (TH_TRANSACTION_DATE < '" & Format(CDate(DateToP), "yyyy-MM-dd") & "' OR (TH_TRANSACTION_DATE = '" & Format(CDate(DateToP), "yyyy-MM-dd") & "' AND TH_TRANSACTION_TIME <= '" & TraTimeTo & "')) " &
                   "GROUP BY TD_PRODUCTCODE " &
                   "ORDER BY MAX(TD_PRODUCTCODE), " &
                   "MAX((SELECT (PXC_COLOUR_DESCRIPTION) FROM PRODUCT_COLOUR " &
                   "WHERE PXC_PRODUCTCODE=D.TD_PRODUCTCODE " &
                   "AND PXC_COLOURCODE=D.TD_SUB_TYPE1)), " &
                   "MAX((SELECT (PXS_SORT) FROM PRODUCT_SIZE " &
                   "WHERE PXS_PRODUCTCODE=D.TD_PRODUCTCODE " &
                   "AND PXS_SIZECODE=D.TD_SUB_TYPE2))"
            ' Column 32 of this query is read as text in the all-sales pass and parsed with the
            ' invariant culture.
            MyFBComm704.Parameters.AddWithValue("@Supplier", TraSupplier)

            ' First and last sale date per product over transaction types 0, 2 and 34 in every
            ' store, with no supplier filter. The WHERE clause requires matching product codes and
            ' store IDs on the ledger, so the LEFT OUTER JOIN acts as an inner join and sales with
            ' no ledger row are dropped. Ledger rows with an empty pl_subtype1 also pass the
            ' subtype test. Products outside the scratch table come back too, and their UPDATE
            ' simply matches no row.
            MyFBComm801.CommandText = "SELECT td_productcode As Product_Code, " &
                   "min(th_transaction_date) As First_Sale, max(th_transaction_date) As Last_Sale " &
                   "from sales_transaction_detail " &
                   "Join sales_transaction_header On (th_id=td_document_id And th_type=td_type And th_store_id=td_store_id) " &
                   "Left OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID=TH_STORE_ID " &
                   "And PL_PRODUCTCODE = TD_PRODUCTCODE And PL_SUBTYPE1 = TD_SUB_TYPE1 " &
                   "And PL_SUBTYPE2 = TD_SUB_TYPE2 And PL_LOCATION_ID = TD_LOCATION_ID) " &
                   "where th_type in (0, 2, 34) And td_productcode = pl_productcode " &
                   "And th_store_id = pl_store_id " &
                   "And ((td_sub_type1 = pl_subtype1 And td_sub_type2 = pl_subtype2) Or pl_subtype1 ='') " &
                   "Group by td_productcode "

            MyFBComm803.CommandText = "SELECT PM_PRODUCTCODE, Max(CT_NAME), Max(CT_TYPE), " &
                                      "Max(PM_USERFIELD1), Max(PM_CATEGORY_ID4), Max(PB_NAME), " &
                                      "Max(PM_CAPTUREDATE), Max(PM_DESCRIPTION), " &
                                      "Max(PM_USERFIELD2), Max(PM_CURRENTCOSTPRICE), " &
                                      "Max(PM_STDSELLINGPRICE), Max(UF_NAME), " &
                                      "Max(PL_QTYONHAND), Max(PL_SALES_QTY_YTD), " &
                                      "Max(PL_SALES_VALUE_YTD), Max(PL_QTYONHAND_WHS), Max(CLEARANCE_YTD), Max(PL_COST_VALUE_YTD), " &
                                      "Max(TD_LINE_QTY), Max(SALES_MG_YTD), Max(PL_SALES_QTY_ALL), Max(PL_QTYINTRANSIT), Max(PL_QTYONHAND_GLO), Max(PL_FIRSTSELLDATE), Max(PL_LASTSELLDATE), Max(PL_QTYONHAND_IND), Max(PL_SELLDATE) " &
                                      "FROM RPT_MARKDOWN " &
                                      "GROUP BY PM_PRODUCTCODE " &
                                      "ORDER BY PM_PRODUCTCODE"

            ' RecDays appears in this and the insert pass's status messages, nowhere else.
            SyteRoMainForm.lblStatus.Text = "Loading brand data and excluding sales for " & RecDays & " days."
            Application.DoEvents()

            ' Insert pass: streams the base query and inserts one scratch row per product. GROUP
            ' BY PM_PRODUCTCODE yields each code once, so each later UPDATE ... WHERE
            ' PM_PRODUCTCODE changes at most one row.
            MyReader99 = MyFBComm702.ExecuteReader
            Dim RecCount As Integer = 0
            Dim RecCountDates, RecCountSohInd, RecCountSohGlo, RecCountPeriod, RecCountAll As Integer

            'Step through the selected rows from the SQL SELECT above
            'setting the various variables and fields to be stored.

            While MyReader99.Read
                ' RecCount drives both the status text and the progress bar maximum.
                RecCount = RecCount + 1

                ' Columns are read by position, in the order of the select list of MyFBComm702.
                RecProductCode = MyReader99.GetString(0)
                RecDepartment = MyReader99.GetString(1)
                RecCategory = MyReader99.GetString(2)
                RecSubCategory = MyReader99.GetString(3)
                RecStoreID = MyReader99.GetString(4)
                RecBrand = MyReader99.GetString(5)
                ' An empty brand name is stored as "None".
                If RecBrand = "" Then
                    RecBrand = "None"
                End If
                Dim RecCapDate As Date = MyReader99.GetDateTime(6)
                Dim RecTruv, TempMG, TempST As Double
                Try
                    ' DateDiff with DateInterval.Weekday counts whole weeks from now to the
                    ' capture date, so past dates give zero or negative counts. A product captured
                    ' 21 days ago yields "-3", and one captured 20 days ago yields "-2". The & ""
                    ' turns the Long into text.
                    RecSupplier = DateDiff(DateInterval.Weekday, Now, RecCapDate) & ""
                Catch ex As Exception
                    MessageBox.Show("Not a valid date value " & RecSupplier & ".", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End Try
                RecFullDescription = MyReader99.GetString(7)
                ' Column 8 becomes RecTruv. Empty text means 0, text made only of digits, dots and
                ' commas is parsed, and anything else stops the whole report.
                If MyReader99.GetString(8) = "" Then
                    RecTruv = 0
                Else
                    If Regex.IsMatch(MyReader99.GetString(8), "^[0-9.,]+$") Then
                        ' A value containing a dot is parsed with the invariant culture, so
                        ' "12.50" gives 12.5 whatever the machine's settings. "1,234.5" also
                        ' parses to 1234.5, because invariant parsing accepts the comma as a
                        ' thousands separator.
                        If MyReader99.GetString(8).Contains(".") Then
                            RecTruv = Double.Parse(MyReader99.GetString(8), System.Globalization.CultureInfo.InvariantCulture)
                        Else
                            ' Without a dot, CDec follows the current culture. "12,5" becomes 12.5
                            ' where the comma is the decimal separator and 125 where it is a
                            ' thousands separator. The Decimal result is then converted to Double.
                            RecTruv = CDec(MyReader99.GetString(8))
                        End If
                    Else
                        ' A non-numeric value aborts the run: the message names the product, then
                        ' the data components and several connections are released and the main
                        ' form returns to Ready.
                        MessageBox.Show("The truval cost for " & RecProductCode & " is not a number. Please correct, update the database and restart the report.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        RPT_SALESBYSUPPLIERTableAdapter.Dispose()
                        RPT_SALESBYSUPPLIERBindingSource.Dispose()
                        MyCon.Close()
                        MyCon.Dispose()
                        MyCon2101.Close()
                        MyCon2101.Dispose()
                        MyCon2102.Close()
                        MyCon2102.Dispose()
                        MyCon2203.Close()
                        MyCon2203.Dispose()
                        MyCon2002.Close()
                        MyCon2002.Dispose()
                        SyteRoMainForm.PrgMain.Maximum = 100
                        SyteRoMainForm.PrgMain.Value = 0
                        SyteRoMainForm.lblStatus.Text = "Ready."
                        Application.DoEvents()
                        ' Exit Sub still passes through the Finally block, which closes every
                        ' connection again. The Fill and RefreshReport calls after the Try are
                        ' skipped, and rows already inserted remain until FormClosing deletes
                        ' them.
                        Exit Sub
                    End If
                End If
                ' RecTruv.ToString uses the current culture, so the comma swap below turns a
                ' result such as "12,5" into "12.5" before it is stored.
                Temp1Rounded = RecTruv.ToString
                If IsNothing(Temp1Rounded) Then
                    Temp1Rounded = "0.0"
                Else
                    If Temp1Rounded.Contains(",") Then
                        Temp1Rounded = Replace(Temp1Rounded, ",", ".")
                    End If
                End If

                ' Cost price, selling price, YTD sales value and YTD cost value are kept as text.
                ' Any comma becomes a dot, so they reach the insert in dot-decimal form.
                RecCostPrice = MyReader99.GetString(9)
                If IsNothing(RecCostPrice) Then
                    RecCostPrice = "0.0"
                Else
                    If RecCostPrice.Contains(",") Then
                        RecCostPrice = Replace(RecCostPrice, ",", ".")
                    End If
                End If
                RecSellingPrice = MyReader99.GetString(10)
                If IsNothing(RecSellingPrice) Then
                    RecSellingPrice = "0.0"
                Else
                    If RecSellingPrice.Contains(",") Then
                        RecSellingPrice = Replace(RecSellingPrice, ",", ".")
                    End If
                End If
                ' Column 11 is the user-field name, and every occurrence of "MARKDOWN " is
                ' removed, so "MARKDOWN A1" becomes "A1". Names without the word pass through
                ' unchanged, as does one containing "MARKDOWN" not followed by a space.
                Dim Temp0 As String = MyReader99.GetString(11)
                If Temp0.Contains("MARKDOWN") Then
                    Dim Temp As String = MyReader99.GetString(11)
                    RecGroupCode = Replace(Temp, "MARKDOWN ", "")
                Else
                    RecGroupCode = MyReader99.GetString(11)
                End If
                ' Column 12 is the summed quantity on hand for the selected stores, which the
                ' insert writes to PL_QTYONHAND.
                RecWhsSoh = MyReader99.GetDouble(12)
                If IsDBNull(RecWhsSoh) Or IsNothing(RecWhsSoh) Then
                    RecWhsSoh = 0
                End If
                ' Negative stock totals are clamped, so -4 is stored as 0 and the margin
                ' denominator below never includes negative stock.
                If RecWhsSoh < 0 Then
                    RecWhsSoh = 0
                End If
                ' Column 13, the summed YTD sales quantity, is not clamped and can stay negative.
                RecSalesYtd = MyReader99.GetDouble(13)
                If IsDBNull(RecSalesYtd) Or IsNothing(RecSalesYtd) Then
                    RecSalesYtd = 0
                End If
                RecOpeningStock = MyReader99.GetString(14)
                If IsNothing(RecOpeningStock) Then
                    RecOpeningStock = "0.0"
                Else
                    If RecOpeningStock.Contains(",") Then
                        RecOpeningStock = Replace(RecOpeningStock, ",", ".")
                    End If
                End If

                'SalesYtd Margins

                TempMG = RecWhsSoh + RecSalesYtd
                ' RecSalesYtdMG is sales quantity divided by stock plus sales quantity: 10 sold
                ' with 30 in stock gives 10 / 40 = 0.25. When the sum is 0 the division is skipped
                ' and "0.0" is used. The insert writes this value to the CLEARANCE_YTD column.
                If IsDBNull(TempMG) Or IsNothing(TempMG) Or TempMG = 0 Then
                    RecSalesYtdMG = "0.0"
                Else
                    TempMG = RecSalesYtd / TempMG
                    RecSalesYtdMG = CStr(TempMG)
                End If
                If IsNothing(RecSalesYtdMG) Then
                    RecSalesYtdMG = "0.0"
                End If
                If RecSalesYtdMG = "NaN" Then
                    RecSalesYtdMG = "0.0"
                End If
                If RecSalesYtdMG.Contains(",") Then
                    RecSalesYtdMG = Replace(RecSalesYtdMG, ",", ".")
                End If

                ' Column 15, the summed YTD cost value, kept as dot-decimal text for
                ' PL_COST_VALUE_YTD.
                RecCostYtd = MyReader99.GetString(15)
                If IsNothing(RecCostYtd) Then
                    RecCostYtd = "0.0"
                Else
                    If RecCostYtd.Contains(",") Then
                        RecCostYtd = Replace(RecCostYtd, ",", ".")
                    End If
                End If

                'SellThru

                TempST = (MyReader99.GetDouble(14) - MyReader99.GetDouble(15))
                ' Sell-through is (sales value - cost value) / sales value, from columns 14 and
                ' 15. A value of 200 against a cost of 120 gives 80 / 200 = 0.4. The insert stores
                ' it in the SALES_MG_YTD column.
                TempST = TempST / (MyReader99.GetDouble(14))

                If IsDBNull(TempST) Or IsNothing(TempST) Then
                    TempST = 0
                End If

                ' Double division by zero does not throw: 0 / 0 gives NaN and 80 / 0 gives
                ' Infinity. Both become 0 here, before the value is turned into text.
                If Double.IsNaN(TempST) Or Double.IsInfinity(TempST) Then
                    TempST = 0
                End If
                RecSellThru = CStr(TempST)

                If RecSellThru.Contains(",") Then
                    RecSellThru = Replace(RecSellThru, ",", ".")
                End If

                'Quantity in transit

                RecSalesQty = MyReader99.GetDouble(16)
                ' A negative in-transit total is stored as 0.
                If RecSalesQty < 0 Then
                    RecSalesQty = 0
                End If

                'Insert the extracted data into the database.
                Try
                    ' The same command object serves every write in all passes, so the previous
                    ' statement's parameters must be cleared before new ones are added.
                    MyFBComm1.Parameters.Clear()
                    ' Values bind to columns by position, not by name. @Supplier lands in
                    ' PM_CAPTUREDATE, @Truval in PM_USERFIELD2, @OpeningStock in
                    ' PL_SALES_VALUE_YTD, @SalesYtdMG in CLEARANCE_YTD, @SalesQty in
                    ' PL_QTYINTRANSIT and @SellThru in SALES_MG_YTD. Reordering one list without
                    ' the other moves data into the wrong columns.
                    MyFBComm1.CommandText = "INSERT INTO RPT_SALESBYSUPPLIER " &
                        "(PM_PRODUCTCODE, CT_NAME, CT_TYPE, PM_USERFIELD1, PM_CATEGORY_ID4, PB_NAME, PM_CAPTUREDATE, PM_DESCRIPTION, PM_USERFIELD2, PM_CURRENTCOSTPRICE, PM_STDSELLINGPRICE, UF_NAME, PL_QTYONHAND, PL_SALES_QTY_YTD, PL_SALES_VALUE_YTD, CLEARANCE_YTD, PL_COST_VALUE_YTD, PL_QTYINTRANSIT, SALES_MG_YTD) " &
                        "values(@ProductCode,@Department,@Category,@SubCategory,@StoreID," &
                        "@Brand,@Supplier,@Description,@Truval,@CostPrice,@SellingPrice," &
                        "@GroupCode,@WhsSoh,@SalesYtd,@OpeningStock,@SalesYtdMG," &
                        "@CostYtd,@SalesQty,@SellThru)"
                    MyFBComm1.Parameters.AddWithValue("@ProductCode", RecProductCode)
                    MyFBComm1.Parameters.AddWithValue("@Department", RecDepartment)
                    MyFBComm1.Parameters.AddWithValue("@Category", RecCategory)
                    MyFBComm1.Parameters.AddWithValue("@SubCategory", RecSubCategory)
                    MyFBComm1.Parameters.AddWithValue("@StoreID", RecStoreID)
                    MyFBComm1.Parameters.AddWithValue("@Brand", RecBrand)
                    MyFBComm1.Parameters.AddWithValue("@Supplier", RecSupplier)
                    MyFBComm1.Parameters.AddWithValue("@Description", RecFullDescription)
                    MyFBComm1.Parameters.AddWithValue("@Truval", Temp1Rounded)
                    MyFBComm1.Parameters.AddWithValue("@CostPrice", RecCostPrice)
                    MyFBComm1.Parameters.AddWithValue("@SellingPrice", RecSellingPrice)
                    MyFBComm1.Parameters.AddWithValue("@GroupCode", RecGroupCode)
                    MyFBComm1.Parameters.AddWithValue("@WhsSoh", CStr(RecWhsSoh))
                    MyFBComm1.Parameters.AddWithValue("@SalesYtd", CStr(RecSalesYtd))
                    MyFBComm1.Parameters.AddWithValue("@OpeningStock", RecOpeningStock)
                    MyFBComm1.Parameters.AddWithValue("@SalesYtdMG", RecSalesYtdMG)
                    MyFBComm1.Parameters.AddWithValue("@CostYtd", RecCostYtd)
                    MyFBComm1.Parameters.AddWithValue("@SalesQty", CStr(RecSalesQty))
                    MyFBComm1.Parameters.AddWithValue("@SellThru", RecSellThru)
                    MyFBComm1.ExecuteNonQuery()
                    SyteRoMainForm.lblStatus.Text = "Loading supplier data and excluding sales for " & RecDays & " days. " & RecCount
                    ' Maximum is raised to the row count before Value is set, because a
                    ' ProgressBar throws when Value exceeds Maximum. The bar therefore reads full
                    ' after every row, and the running count shows in the label.
                    SyteRoMainForm.PrgMain.Maximum = RecCount
                    SyteRoMainForm.PrgMain.Value = RecCount
                    Application.DoEvents()
                Catch ex As Exception
                    ' An insert error shows the row's key fields and the exception, then ends the
                    ' run.
                    MessageBox.Show("Errors where detected in this line:" & vbNewLine &
                                    RecProductCode & " - " & RecDepartment & " - " & RecCategory & " - " & RecSubCategory & " - " & RecStoreID & " - " & RecBrand & " - " & RecSupplier & " - " & RecFullDescription & " - " & Temp1Rounded & " - " & RecCostPrice & " - " & RecSellingPrice &
                                    " - " & RecGroupCode & " -" & RecWhsSoh & " - " & RecSalesYtd & vbNewLine &
                                    ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

                    ' Only the base reader and its connection are closed here; the Finally block
                    ' closes the rest.
                    MyReader99.Close()
                    MyCon2102.Close()
                    MyCon2102.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Application.DoEvents()
                    Exit Sub
                End Try
            End While
            ' Normal end of the insert pass: the base reader's connection is released before the
            ' dates pass starts.
            MyReader99.Close()
            MyCon2102.Close()
            MyCon2102.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Loading Sales Dates."
            Application.DoEvents()

            'Update sales Dates

            MyReader706 = MyFBComm801.ExecuteReader
            ' Dates pass: for each product with sales, writes the first-sale date, the last-sale
            ' date and a week count into the scratch row.
            RecCountDates = 0
            While MyReader706.Read
                RecCountDates = RecCountDates + 1

                RecProductCodeDates = MyReader706.GetString(0)

                ' Column 1 is checked as text first. An empty or unparseable value, or a date not
                ' later than 30 December 1899, becomes #12/30/1899#, which the week-count step
                ' below treats as having no first sale.
                If MyReader706.GetString(1) = "" Or IsDate(MyReader706.GetString(1)) = False Then
                    RecFirstSold = #12/30/1899#
                ElseIf Not (CDate(MyReader706.GetString(1)) > CDate("1899/12/30")) Then
                    RecFirstSold = #12/30/1899#
                Else
                    Dim FirstDate As Date = MyReader706.GetString(1)
                    If IsDate(MyReader706.GetString(1)) Then
                        FirstDate = MyReader706.GetString(1)
                        ' Only a value that passed these checks is read with GetDateTime.
                        RecFirstSold = MyReader706.GetDateTime(1)
                    Else
                        RecFirstSold = #12/30/1899#
                    End If
                End If

                ' Column 2, the last sale date, goes through the same checks and the same
                ' #12/30/1899# default as the first sale date.
                If MyReader706.GetString(2) = "" Or IsDate(MyReader706.GetString(2)) = False Then
                    RecLastSold = #12/30/1899#
                ElseIf Not (CDate(MyReader706.GetString(2)) > CDate("1899/12/30")) Then
                    RecLastSold = #12/30/1899#
                Else
                    Dim LastDate As Date = MyReader706.GetString(2)
                    If IsDate(MyReader706.GetString(2)) Then
                        LastDate = MyReader706.GetString(2)
                        RecLastSold = MyReader706.GetDateTime(2)
                    Else
                        RecLastSold = #12/30/1899#
                    End If
                End If

                ' With a real first sale date, RecLastSell becomes the whole-week count from now
                ' to that date, for example "-10" for a first sale 70 days ago. Without one it is
                ' "0".
                If RecFirstSold <> #12/30/1899# Then
                    Dim RecFirstSoldF As Date = RecFirstSold
                    Try
                        RecLastSell = DateDiff(DateInterval.Weekday, Now, RecFirstSoldF) & ""
                    Catch ex As Exception
                        MessageBox.Show("Not a valid Date value " & RecFirstSold & ".", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    End Try
                Else
                    RecLastSell = "0"
                End If

                Try
                    MyFBComm1.Parameters.Clear()
                    ' The three dates are concatenated into the SQL, so Date values become text
                    ' through the current culture's conversion and the database has to accept that
                    ' format. Only the product code is a parameter.
                    MyFBComm1.CommandText = "update RPT_SALESBYSUPPLIER set PL_FIRSTSELLDATE='" & RecFirstSold &
                    "', PL_LASTSELLDATE='" & RecLastSold &
                    "', PL_SELLDATE='" & RecLastSell &
                    "' WHERE PM_PRODUCTCODE =@ProductCode"
                    MyFBComm1.Parameters.AddWithValue("@ProductCode", RecProductCodeDates)
                    MyFBComm1.ExecuteNonQuery()
                    SyteRoMainForm.lblStatus.Text = "Loading Sales Dates. " & RecCountDates
                    SyteRoMainForm.PrgMain.Maximum = RecCountDates
                    SyteRoMainForm.PrgMain.Value = RecCountDates
                    Application.DoEvents()
                Catch ex As Exception
                    MessageBox.Show("Errors where detected in this line:" & vbNewLine &
                    RecProductCodeDates & vbNewLine &
                    ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    ' A failed update closes this pass's reader and connection and ends the run;
                    ' the Finally block does the rest.
                    MyReader706.Close()
                    MyCon2003.Close()
                    MyCon2003.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Exit Sub
                End Try
            End While

            MyReader706.Close()
            MyCon2003.Close()
            MyCon2003.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Loading Retail SOH."
            Application.DoEvents()

            'Update Retail SOH

            MyReader2 = MyFBComm2.ExecuteReader
            ' Retail SOH pass: store-33 stock from MyFBComm2, column 12, written to
            ' PL_QTYONHAND_WHS.
            RecCountSohInd = 0
            While MyReader2.Read
                RecCountSohInd = RecCountSohInd + 1

                RecProductCodeSoh = MyReader2.GetString(0)

                ' Negative stock is stored as 0.
                RecSoh = MyReader2.GetDouble(12)
                If IsDBNull(RecSoh) Or IsNothing(RecSoh) Then
                    RecSoh = 0
                End If
                If RecSoh < 0 Then
                    RecSoh = 0
                End If

                Try
                    MyFBComm1.Parameters.Clear()
                    ' Besides setting the store-33 stock, this statement resets TD_LINE_QTY to '0'
                    ' for every product the query returns. The period-sales pass runs after this
                    ' one, so a product with period sales gets its quantity back and one without
                    ' keeps 0.
                    MyFBComm1.CommandText = "update RPT_SALESBYSUPPLIER set PL_QTYONHAND_WHS='" & RecSoh &
                    "', TD_LINE_QTY='0' WHERE PM_PRODUCTCODE =@ProductCode"
                    MyFBComm1.Parameters.AddWithValue("@ProductCode", RecProductCodeSoh)
                    MyFBComm1.ExecuteNonQuery()
                    SyteRoMainForm.lblStatus.Text = "Loading Retail SOH. " & RecCountSohInd
                    SyteRoMainForm.PrgMain.Maximum = RecCountSohInd
                    SyteRoMainForm.PrgMain.Value = RecCountSohInd
                    Application.DoEvents()
                Catch ex As Exception
                    MessageBox.Show("Errors where detected in this line:" & vbNewLine &
                    RecSoh & vbNewLine &
                    ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    MyReader2.Close()
                    MyCon2101.Close()
                    MyCon2101.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Exit Sub
                End Try
            End While

            MyReader2.Close()
            MyCon2101.Close()
            MyCon2101.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Loading Global SOH."
            Application.DoEvents()

            'Update Global SOH

            MyReader604 = MyFBComm701.ExecuteReader
            ' Global SOH pass: store-36 stock from MyFBComm701, clamped at 0 and written to
            ' PL_QTYONHAND_GLO.
            RecCountSohGlo = 0
            While MyReader604.Read
                RecCountSohGlo = RecCountSohGlo + 1

                RecProductCodeGlo = MyReader604.GetString(0)

                RecWhsSohNeg = MyReader604.GetDouble(12)
                If IsDBNull(RecWhsSohNeg) Or IsNothing(RecWhsSohNeg) Then
                    RecWhsSohNeg = 0
                End If
                If RecWhsSohNeg < 0 Then
                    RecWhsSohNeg = 0
                End If

                Try
                    MyFBComm1.Parameters.Clear()
                    MyFBComm1.CommandText = "update RPT_SALESBYSUPPLIER set PL_QTYONHAND_GLO='" & RecWhsSohNeg &
                    "' WHERE PM_PRODUCTCODE =@ProductCode"
                    MyFBComm1.Parameters.AddWithValue("@ProductCode", RecProductCodeGlo)
                    MyFBComm1.ExecuteNonQuery()
                    SyteRoMainForm.lblStatus.Text = "Loading Global SOH. " & RecCountSohGlo
                    SyteRoMainForm.PrgMain.Maximum = RecCountSohGlo
                    SyteRoMainForm.PrgMain.Value = RecCountSohGlo
                    Application.DoEvents()
                Catch ex As Exception
                    MessageBox.Show("Errors where detected in this line:" & vbNewLine &
                    RecProductCodeGlo & vbNewLine &
                    ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    MyReader604.Close()
                    MyCon2201.Close()
                    MyCon2201.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Exit Sub
                End Try
            End While
            MyReader604.Close()
            MyCon2201.Close()
            MyCon2201.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Loading period sales."
            Application.DoEvents()

            'Update period sales

            MyReader701 = MyFBComm703.ExecuteReader
            ' Period-sales pass over the MyFBComm703 rows, writing each product's period quantity
            ' to TD_LINE_QTY.
            RecCountPeriod = 0
            While MyReader701.Read
                RecCountPeriod = RecCountPeriod + 1

                ' Column 29 is TD_PRODUCTCODE in that query's select list.
                RecProductCodeSales = MyReader701.GetString(29)

                ' Column 32 is TD_LINE_QTY; a negative total is stored as 0.
                RecSalesQtyNeg = MyReader701.GetDouble(32)
                If IsDBNull(RecSalesQtyNeg) Or IsNothing(RecSalesQtyNeg) Then
                    RecSalesQtyNeg = 0
                End If
                If RecSalesQtyNeg < 0 Then
                    RecSalesQtyNeg = 0
                End If

                Try
                    MyFBComm1.Parameters.Clear()
                    MyFBComm1.CommandText = "update RPT_SALESBYSUPPLIER set TD_LINE_QTY='" & RecSalesQtyNeg &
                    "' WHERE PM_PRODUCTCODE =@ProductCode"
                    MyFBComm1.Parameters.AddWithValue("@ProductCode", RecProductCodeSales)
                    MyFBComm1.ExecuteNonQuery()
                    SyteRoMainForm.lblStatus.Text = "Loading period sales. " & RecCountPeriod
                    SyteRoMainForm.PrgMain.Maximum = RecCountPeriod
                    SyteRoMainForm.PrgMain.Value = RecCountPeriod
                    Application.DoEvents()
                Catch ex As Exception
                    MessageBox.Show("Errors where detected in this line:" & vbNewLine &
                    RecProductCodeSales & vbNewLine &
                    ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    MyReader701.Close()
                    MyCon2203.Close()
                    MyCon2203.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Exit Sub
                End Try
            End While
            MyReader701.Close()
            MyCon2203.Close()
            MyCon2203.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Loading all sales."
            Application.DoEvents()

            'Update all sales

            MyReader702 = MyFBComm704.ExecuteReader
            ' All-sales pass over MyFBComm704, writing each product's quantity from the stores not
            ' excluded to PL_SALES_QTY_ALL.
            RecCountAll = 0
            While MyReader702.Read
                RecCountAll = RecCountAll + 1

                RecProductCodeSales = MyReader702.GetString(29)

                ' Column 32 is read as text here, and a comma is changed to a dot before parsing
                ' with the invariant culture, so "5,0" and "5.0" both give 5.
                Dim TempTD As String = MyReader702.GetString(32)

                If TempTD.Contains(",") Then
                    TempTD = TempTD.Replace(",", ".")
                End If

                RecSalesYtdNeg = Convert.ToDouble(TempTD, System.Globalization.CultureInfo.InvariantCulture)
                If IsDBNull(RecSalesYtdNeg) Or IsNothing(RecSalesYtdNeg) Then
                    RecSalesYtdNeg = 0
                End If
                If RecSalesYtdNeg < 0 Then
                    RecSalesYtdNeg = 0
                End If

                Try
                    MyFBComm1.Parameters.Clear()
                    MyFBComm1.CommandText = "update RPT_SALESBYSUPPLIER set PL_SALES_QTY_ALL='" & RecSalesYtdNeg &
                    "' WHERE PM_PRODUCTCODE =@ProductCode"
                    MyFBComm1.Parameters.AddWithValue("@ProductCode", RecProductCodeSales)
                    MyFBComm1.ExecuteNonQuery()
                    SyteRoMainForm.lblStatus.Text = "Loading all sales. " & RecCountAll
                    SyteRoMainForm.PrgMain.Maximum = RecCountAll
                    SyteRoMainForm.PrgMain.Value = RecCountAll
                    Application.DoEvents()
                Catch ex As Exception
                    MessageBox.Show("Errors where detected in this line:" & vbNewLine &
                    RecProductCodeSales & vbNewLine &
                    ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    MyReader702.Close()
                    MyCon2301.Close()
                    MyCon2301.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Exit Sub
                End Try

            End While
            MyReader702.Close()
            MyCon2301.Close()
            MyCon2301.Dispose()
            SyteRoMainForm.PrgMain.Value = 0

        Finally

            ' Runs after a normal finish, an exception or any Exit Sub in the Try. It closes and
            ' disposes every connection, including those a pass already released, and resets the
            ' main form's progress display. Since there is no Catch, an exception still leaves
            ' Load after this block.
            MyCon.Close()
            MyCon.Dispose()
            MyCon2101.Close()
            MyCon2101.Dispose()
            MyCon2102.Close()
            MyCon2102.Dispose()
            MyCon2201.Close()
            MyCon2201.Dispose()
            MyCon2202.Close()
            MyCon2202.Dispose()
            MyCon2203.Close()
            MyCon2203.Dispose()
            MyCon2301.Close()
            MyCon2301.Dispose()
            MyCon2002.Close()
            MyCon2002.Dispose()
            MyCon2003.Close()
            MyCon2003.Dispose()
            SyteRoMainForm.PrgMain.Maximum = 100
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()
        End Try

        ' Reached only when no pass exited early and no exception escaped: loads the finished
        ' RPT_SALESBYSUPPLIER rows into DSSyteRo through the table adapter.
        Me.RPT_SALESBYSUPPLIERTableAdapter.Fill(Me.DSSyteRo.RPT_SALESBYSUPPLIER)

        ' Renders the report with the four parameters set at the start of Load.
        Me.SyteRoSalesBySupplierReportViewer.RefreshReport()

    End Sub

End Class
