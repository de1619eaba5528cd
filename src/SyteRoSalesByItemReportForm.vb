' Copies sales detail lines from the trading database into the RPT_SALESBYITEM table of the
' reports database, then shows them in a local report viewer. On load the form takes the store,
' date, time and grouping choices from SyteRoSelectionForm and passes them to the report as
' parameters. It then empties the table, runs one large joined query over the trader connection
' and writes each returned row back with its own INSERT, before filling the typed dataset and
' refreshing the viewer. On the way, nulls and empty text become defaults and numbers become text
' with a point as the decimal mark. Closing the form empties the table again, and both handlers
' report progress through the main form's PrgMain bar and lblStatus label.
Imports FirebirdSql.Data.FirebirdClient
Imports Microsoft.Reporting.WinForms

Public Class SyteRoSalesByItemReportForm

    ''' <summary>
    ''' Runs when the form closes. It deletes every row of RPT_SALESBYITEM so the next report starts
    ''' from an empty table, then disposes the data components and resets the main form's progress
    ''' bar and status. A failed delete is only shown in a message box; e.Cancel is not touched, so
    ''' the form still closes.
    ''' </summary>
    Private Sub SyteRoSalesByItemReportForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Clear RPT_SALESBYITEM.

        Dim DBRepConnection = New FbConnection(My.Settings.CSReports)
        Dim DBRepCommand = New FbCommand
        ' Open sits inside the Try, so a connection failure also reaches the message box instead
        ' of escaping the closing handler.
        Try
            DBRepConnection.Open()
            DBRepCommand.Connection = DBRepConnection
            DBRepCommand.CommandText = "delete from RPT_SALESBYITEM"
            DBRepCommand.ExecuteNonQuery()
        Catch ex As Exception
            ' ex.ToString includes the exception type, message and stack trace, not only the
            ' message text.
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            DBRepConnection.Close()
            DBRepConnection.Dispose()
        End Try

        ' Disposal comes after the delete, which uses its own connection and does not need these
        ' components.
        Me.RPT_SALESBYITEMTableAdapter.Dispose()
        Me.RPT_SALESBYITEMBindingSource.Dispose()

        ' Resets the shared progress bar and label that Load updates row by row, back to 0 of 100
        ' and "Ready.".
        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        ' DoEvents lets the status label repaint before the handler returns.
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Builds the report in a fixed order: parameters first, then the table is emptied and refilled
    ''' from the trader database, and only at the end the dataset is loaded and the viewer
    ''' refreshed. An exception raised inside the large Try below is not caught there. Its Finally
    ''' resets the UI, the exception leaves Load, and Fill and RefreshReport are skipped.
    ''' </summary>
    Private Sub SyteRoSalesByItemReportForm_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' TraStoreID is read as a comma separated list of integer store ids, which StoreIdList
        ' turns into query parameters while the SELECT text is built. An empty list leaves the IN
        ' list with nothing in it, which Firebird rejects when the reader opens.
        Dim TraStoreID As String = SyteRoSelectionForm.TraStoreID
        ' The selection form's dates are turned into text with the current culture. The same text
        ' is used for the report parameters and, rewritten as year-month-day, inside the SQL date
        ' literals below.
        Dim TraDateFrom As String = SyteRoSelectionForm.DateFrom
        Dim TraDateTo As String = SyteRoSelectionForm.DateTo
        ' The time strings are compared as quoted text with TH_TRANSACTION_TIME in the WHERE
        ' clause. They only limit rows on the first and last day of the range.
        Dim TraTimeFrom As String = SyteRoSelectionForm.TimeFrom
        Dim TraTimeTo As String = SyteRoSelectionForm.TimeTo
        ' DateFromP is given this fixed text rather than a value from the selection form.
        Dim TraDateFromP As String = "2000/01/01"
        ' AddDays(0) returns the same date. Assigning it to a String converts it with the current
        ' culture, the same way TraDateTo is converted.
        Dim TraDateToP As String = SyteRoSelectionForm.DateTo.AddDays(0)
        ' The grouping choice is only handed to the report as the GroupSelection parameter; the
        ' SQL below does not use it.
        Dim TraGroupBy As String = SyteRoSelectionForm.TraGroupBy

        ' Each name must match a parameter declared in the report definition loaded by the viewer,
        ' or LocalReport rejects it when SetParameters is called.
        Dim rp1 As New ReportParameter("DateFrom", TraDateFrom)
        Dim rp2 As New ReportParameter("DateTo", TraDateTo)
        Dim rp3 As New ReportParameter("DateFromP", TraDateFromP)
        Dim rp4 As New ReportParameter("DateToP", TraDateToP)
        Dim rp5 As New ReportParameter("GroupSelection", TraGroupBy)

        ' The parameters are set before any data is loaded. The viewer shows them only when
        ' RefreshReport runs at the end of Load.
        Me.SyteRoSalesByItemReportViewer.LocalReport.SetParameters(rp1)
        Me.SyteRoSalesByItemReportViewer.LocalReport.SetParameters(rp2)
        Me.SyteRoSalesByItemReportViewer.LocalReport.SetParameters(rp3)
        Me.SyteRoSalesByItemReportViewer.LocalReport.SetParameters(rp4)
        Me.SyteRoSalesByItemReportViewer.LocalReport.SetParameters(rp5)

        '------------------------------------------------------------
        ' Delete previous sales data from RPT_SALESBYITEM.
        '------------------------------------------------------------

        SyteRoMainForm.lblStatus.Text = "Clearing sales data."
        ' DoEvents repaints the status label before the blocking delete runs.
        Application.DoEvents()

        Dim DBRepConnection = New FbConnection(My.Settings.CSReports)
        Dim DBRepCommand = New FbCommand
        ' Open is called before the Try, so a failed open ends Load here with the exception and
        ' none of the later steps run.
        DBRepConnection.Open()
        Try
            DBRepCommand.Connection = DBRepConnection
            ' Emptying the table first keeps rows from an earlier run from mixing with the rows
            ' inserted below.
            DBRepCommand.CommandText = "delete from RPT_SALESBYITEM"
            DBRepCommand.ExecuteNonQuery()
        Finally
            DBRepConnection.Close()
            DBRepConnection.Dispose()
        End Try

        ' Two connections are needed: the reader keeps DBTraCon busy while rows are read, and at
        ' the same time each insert runs on DBRepCon against the reports database.
        Dim DBRepCon = New FbConnection(My.Settings.CSReports)
        Dim DBTraCon = New FbConnection(My.Settings.CSTrader)
        Dim DBRepCmd = New FbCommand
        Dim DBTraCmd = New FbCommand
        ' bsrDB stays open for the whole copy loop. It is closed after the loop or in the
        ' failed-insert branch.
        Dim bsrDB As FbDataReader

        ' These locals hold one source row at a time. Each one is assigned again on every pass of
        ' the loop before the INSERT is built, so no value carries over from the previous row.
        Dim TH_TYPE_TT_NAME As String
        Dim TH_TYPE As Short
        Dim TH_TRANSACTION_DATE As Date
        Dim TH_TRANSACTION_MONTH As Date
        Dim RG_NAME As String
        Dim ST_NAME_ST_ID As String
        Dim ST_ID As Short
        Dim ST_NAME As String
        Dim DC_NAME_DC_ID As String
        Dim DC_ID As Integer
        Dim DC_NAME As String
        Dim WK_NAME_WK_STORE_ID_WK_ID As String
        Dim WK_NAME As String
        Dim US_NAME_US_STORE_ID_US_ID As String
        Dim US_NAME As String
        Dim SR_NAME_SR_STORE_ID_SR_ID As String
        Dim SR_NAME As String
        Dim LC_NAME_LC_ID As String
        Dim LC_NAME As String
        Dim PM_ITEMTYPE As Short
        Dim PK_QTY As Double
        Dim PK_QTY_FORMAT As String
        Dim C1_CT_NAME_C1_CT_CODE As String
        Dim C2_CT_NAME_C2_CT_CODE As String
        Dim C3_CT_NAME_C3_CT_CODE As String
        Dim C4_CT_NAME_C4_CT_CODE As String
        Dim C1_CAT_CODE As String
        Dim C2_CAT_CODE As String
        Dim C3_CAT_CODE As String
        Dim C4_CAT_CODE As String
        Dim TD_PRODUCTCODE As String
        Dim TD_DESCRIPTION As String
        Dim TD_PRODUCTCODE_TD_DESCRIPTION As String
        Dim TD_LINE_QTY As Double
        ' The *_FORMAT strings carry numbers as text with a point as the decimal mark and no
        ' spaces, which is how they go into the quoted INSERT literals. The "none" start values
        ' are replaced on every row.
        Dim TD_LINE_QTY_FORMAT As String = "none"
        Dim TD_LINE_VALUE As Double
        Dim TD_LINE_VALUE_FORMAT As String = "none"
        Dim TD_DISCOUNT_AMOUNT As Double
        Dim TD_DISCOUNT_AMOUNT_FORMAT As String = "none"
        Dim TD_LINE_TAX As Double
        Dim TD_LINE_TAX_FORMAT As String = "none"
        Dim TD_LINE_VALUE_EXCLUSIVE As Double
        Dim TD_LINE_VALUE_EXCLUSIVE_FORMAT As String = "none"
        Dim TD_COST_VALUE As Double
        Dim TD_COST_VALUE_FORMAT As String = "none"
        Dim TR_COST As String
        Dim TR_COST_FORMAT As String = "none"
        Dim TR_COST_VALUE As Double
        Dim TR_COST_VALUE_FORMAT As String
        Dim TD_LOCATION_ID As Short
        Dim TD_SUB_TYPE1 As String
        Dim TD_SUB_TYPE2 As String
        Dim TD_GROSS_PROFIT As Decimal
        Dim TD_GROSS_PROFIT_FORMAT As String = "none"
        Dim PB_NAME As String
        Dim PB_NAME_PB_ID As String
        Dim U1_UF_ID As String
        Dim U1_UF_NAME As String
        Dim U2_UF_ID As String
        Dim U2_UF_NAME As String
        Dim PS_ID As Short
        Dim PS_NAME As String

        ' Financial year start (1 March).

        Dim NoOfDays As Long

        ' Check to see what year the fiscal part is for.

        If Month(Date.Now) = 1 Or Month(Date.Now) = 2 Then
            ' In January and February the current financial year started on 1 March of the
            ' previous calendar year, hence Year minus 1.
            Dim PastYear As Integer = Year(Date.Now.Date) - 1
            Dim ConvertDate As Date = New Date(PastYear, 3, 1)
            ' DateDiff counts days from that 1 March up to now. For example, on 1 February the
            ' result is 337: 306 days for March to December plus 31 for January.
            NoOfDays = DateDiff(DateInterval.Day, ConvertDate, Date.Now)
        Else
            ' From March to December the financial year began on 1 March of the current year.
            Dim CurrentYear As Integer = Year(Date.Now.Date)
            Dim ConvertDate As Date = New Date(CurrentYear, 3, 1)
            ' For example, on 11 March this gives 10.
            NoOfDays = DateDiff(DateInterval.Day, ConvertDate, Date.Now)
        End If

        ' Both connections open inside the Try, and the Finally below closes them on every exit
        ' path.

        Try
            ' Opening both connections inside the Try lets the Finally reset the progress bar and
            ' label even when an open fails.
            DBRepCon.Open()
            DBTraCon.Open()

            ' The query returns one row per sales detail line. The header joins its transaction
            ' type and detail lines with inner joins, and every other lookup (store, region,
            ' workstation, user, rep, location, pack, four category levels, product, brand, user
            ' fields, status) with left outer joins. A missing lookup therefore gives NULL
            ' columns, which the loop turns into "None" or 0. Any || concatenation is NULL as soon
            ' as one of its parts is NULL.
            DBRepCmd.Connection = DBRepCon
            DBTraCmd.Connection = DBTraCon

            ' Original query.

            DBTraCmd.CommandText = "SELECT (TT_NAME) As TT_NAME, " &
                "(TH_TYPE) As TH_TYPE, " &
                "(TH_TRANSACTION_DATE) As TH_TRANSACTION_DATE, " &
                "(CAST(SUBSTRING(TH_TRANSACTION_DATE FROM 1 FOR 7) || '-01' AS DATE)) AS TH_TRANSACTION_MONTH, " &
                "(RG_NAME) As RG_NAME, " &
                "(ST_NAME || ST_ID) As ST_NAME_ST_ID, " &
                "(ST_ID) As ST_ID, " &
                "(ST_NAME) As ST_NAME, " &
                "(DC_NAME || DC_ID) As DC_NAME_DC_ID, " &
                "(DC_ID) As DC_ID, " &
                "(DC_NAME) As DC_NAME, " &
                "(WK_NAME || (WK_STORE_ID * 10000 + WK_ID)) As WK_NAME_WK_STORE_ID_WK_ID, " &
                "(WK_NAME) As WK_NAME, " &
                "(US_NAME || (US_STORE_ID * 10000 + US_ID)) As US_NAME_US_STORE_ID_US_ID, " &
                "(US_NAME) As US_NAME, " &
                "(SR_NAME || (SR_STORE_ID * 10000 + SR_ID)) As SR_NAME_SR_STORE_ID_SR_ID, " &
                "(SR_NAME) As SR_NAME, " &
                "(LC_NAME || LC_ID) As LC_NAME_LC_ID, " &
                "(LC_NAME) As LC_NAME, " &
                "(TD_ITEMTYPE) As PM_ITEMTYPE, " &
                "(PK_QTY) As PK_QTY, " &
                "(C1.CT_NAME || ' (' || TD_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, " &
                "(C2.CT_NAME || ' (' || TD_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, " &
                "(C3.CT_NAME || ' (' || TD_CATEGORY_ID3 || ')') AS C3_CT_NAME_C3_CT_CODE, " &
                "(C4.CT_NAME || ' (' || TD_CATEGORY_ID4 || ')') AS C4_CT_NAME_C4_CT_CODE, " &
                "(TD_CATEGORY_ID1) AS C1_CAT_CODE, " &
                "(TD_CATEGORY_ID2) AS C2_CAT_CODE, " &
                "(TD_CATEGORY_ID3) AS C3_CAT_CODE, " &
                "(TD_CATEGORY_ID4) AS C4_CAT_CODE, " &
                "(TD_PRODUCTCODE) AS TD_PRODUCTCODE, " &
                "(CASE CHAR_LENGTH(TD_SUB_TYPE1) When 0 Then TD_DESCRIPTION Else SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' End) As TD_DESCRIPTION, " &
                "(TD_PRODUCTCODE || ' - ' || (CASE CHAR_LENGTH(TD_SUB_TYPE1) WHEN 0 THEN TD_DESCRIPTION Else SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' End)) As TD_PRODUCTCODE_TD_DESCRIPTION, " &
                "(-TD_SIGN * TD_QTY * TD_PACK_QTY) As TD_LINE_QTY, " &
                "(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) - (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00)) As TD_LINE_VALUE, " &
                "(-TD_SIGN * (CASE TH_TRANSACTION_TAX_TYPE WHEN 0 THEN TD_DISCOUNT_AMOUNT + (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00 Else TD_DISCOUNT_AMOUNT + TD_LINE_VALUE_EXCLUSIVE * 00.00 End)) AS TD_DISCOUNT_AMOUNT, " &
                "(CAST(-TD_SIGN * (TD_LINE_TAX - TD_LINE_TAX * 00.00) As NUMERIC(18, 2))) As TD_LINE_TAX, " &
                "(CAST(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) As NUMERIC(18, 2))) As TD_LINE_VALUE_EXCLUSIVE, " &
                "(-TD_SIGN * TD_COST_VALUE) As TD_COST_VALUE, " &
                "(PM_USERFIELD2) As TR_COST, " &
                "(TD_LOCATION_ID) As TD_LOCATION_ID, " &
                "(TD_SUB_TYPE1) As TD_SUB_TYPE1, " &
                "(TD_SUB_TYPE2) As TD_SUB_TYPE2, " &
                "(CAST(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) - TD_COST_VALUE) As NUMERIC(18, 2))) As TD_GROSS_PROFIT, " &
                "(PB_NAME) As PB_NAME, " &
                "(PB_NAME || PB_ID) As PB_NAME_PB_ID, " &
                "(U1.UF_ID) As U1_UF_ID, " &
                "(U1.UF_NAME) As U1_UF_NAME, " &
                "(U2.UF_ID) As U2_UF_ID, " &
                "(U2.UF_NAME) As U2_UF_NAME, " &
                "(PS_ID) As PS_ID, " &
                "(PS_NAME) As PS_NAME " &
                "/* " &
                "((SELECT (PXC_COLOUR_DESCRIPTION) FROM PRODUCT_COLOUR WHERE PXC_PRODUCTCODE= D.TD_PRODUCTCODE And PXC_COLOURCODE = D.TD_SUB_TYPE1) || ' - ' || TD_SUB_TYPE1) AS COLOURNAME, " &
                "((SELECT (PXS_SIZE_DESCRIPTION) FROM PRODUCT_SIZE WHERE PXS_PRODUCTCODE= D.TD_PRODUCTCODE And PXS_SIZECODE = D.TD_SUB_TYPE2) || ' - ' || TD_SUB_TYPE2) AS SIZENAME, " &
                "//((SELECT MAX (CL_DESCRIPTION) FROM COLOUR_TYPES WHERE CL_CODE=D.TD_SUB_TYPE1 GROUP BY CL_CODE) || ' - ' || TD_SUB_TYPE1) AS COLOURNAME, " &
                "//((SELECT MAX (SZ_DESCRIPTION) FROM SIZE_TYPES WHERE SZ_CODE=D.TD_SUB_TYPE2 GROUP BY SZ_CODE) || ' - ' || TD_SUB_TYPE2) AS SIZENAME " &
                "*/ " &
                "FROM SALES_TRANSACTION_HEADER " &
                "JOIN TRANSACTION_TYPES ON (TT_ID=TH_TYPE) " &
                "LEFT OUTER JOIN STORES ON (ST_ID=TH_STORE_ID) " &
                "LEFT OUTER JOIN DECORATORS ON (DC_ID=TH_DECORATOR_ID) " &
                "LEFT OUTER JOIN REGIONS ON (RG_ID=ST_REGION_ID) " &
                "LEFT OUTER JOIN WORKSTATION_SETUP ON (WK_ID=TH_WORKSTATION_ID And WK_STORE_ID=TH_STORE_ID) " &
                "LEFT OUTER JOIN USERS ON (US_ID=TH_USER_ID And US_STORE_ID=TH_STORE_ID) " &
                "JOIN SALES_TRANSACTION_DETAIL D ON (TD_TYPE=TH_TYPE And TD_STORE_ID=TH_STORE_ID And TD_DOCUMENT_ID=TH_ID) " &
                "LEFT OUTER JOIN LOCATIONS ON (LC_ID=TD_LOCATION_ID) " &
                "LEFT OUTER JOIN SALES_REPS ON (SR_ID=TD_SALESREP_ID And SR_STORE_ID=TH_STORE_ID) " &
                "LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=TD_PRODUCTCODE And PK_COSTINGPACK <> 0) " &
                "LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=TD_CATEGORY_ID1 And C1.CT_TYPE='0') " &
                "LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=TD_CATEGORY_ID2 And C2.CT_TYPE='1') " &
                "LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=TD_CATEGORY_ID3 And C3.CT_TYPE='2') " &
                "LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=TD_CATEGORY_ID4 And C4.CT_TYPE='3') " &
                "LEFT OUTER JOIN PRODUCTS ON (PM_PRODUCTCODE=TD_PRODUCTCODE) " &
                "LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) " &
                "LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 And U1.UF_TYPE=0) " &
                "LEFT OUTER JOIN PRODUCT_USER_FIELDS U2 ON (U2.UF_ID=PM_USERFIELD2 And U2.UF_TYPE=1) " &
                "LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) " &
                "WHERE TH_TRANSACTION_DATE > '1900-01-01' AND TH_STORE_ID IN (" & StoreIdList(DBTraCmd, TraStoreID) & ")  AND TH_TYPE IN (0, 1, 2, 3, 34, 35)  AND (TH_TRANSACTION_DATE > '" & Format(CDate(TraDateFrom), "yyyy-MM-dd") & "' OR (TH_TRANSACTION_DATE = '" & Format(CDate(TraDateFrom), "yyyy-MM-dd") & "' AND TH_TRANSACTION_TIME >= '" & SqlText(TraTimeFrom) & "')) AND (TH_TRANSACTION_DATE < '" & Format(CDate(TraDateTo), "yyyy-MM-dd") & "' OR (TH_TRANSACTION_DATE = '" & Format(CDate(TraDateTo), "yyyy-MM-dd") & "' AND TH_TRANSACTION_TIME <= '" & SqlText(TraTimeTo) & "')) ORDER BY (TD_PRODUCTCODE), ((SELECT (PXC_COLOUR_DESCRIPTION) FROM PRODUCT_COLOUR WHERE PXC_PRODUCTCODE= D.TD_PRODUCTCODE And PXC_COLOURCODE = D.TD_SUB_TYPE1)), ((SELECT (PXS_SORT) FROM PRODUCT_SIZE WHERE PXS_PRODUCTCODE= D.TD_PRODUCTCODE And PXS_SIZECODE = D.TD_SUB_TYPE2))"

            DBRepCmd.CommandText = "Select Max(TT_NAME),Max(TH_TYPE),Max(TH_TRANSACTION_DATE),Max(TH_TRANSACTION_MONTH),Max(RG_NAME),Max(ST_NAME_ST_ID),Max(ST_ID),Max(ST_NAME),Max(DC_NAME_DC_ID),Max(DC_ID),Max(DC_NAME),Max(WK_NAME_WK_STORE_ID_WK_ID),Max(WK_NAME),Max(US_NAME_US_STORE_ID_US_ID),Max(US_NAME),Max(SR_NAME_SR_STORE_ID_SR_ID),Max(SR_NAME),Max(LC_NAME_LC_ID),Max(LC_NAME),Max(PM_ITEMTYPE),Max(PK_QTY),Max(C1_CT_NAME_C1_CT_CODE),Max(C2_CT_NAME_C2_CT_CODE),Max(C3_CT_NAME_C3_CT_CODE),Max(C4_CT_NAME_C4_CT_CODE),Max(C1_CAT_CODE),Max(C2_CAT_CODE),Max(C3_CAT_CODE),Max(C4_CAT_CODE),(TD_PRODUCTCODE),Max(TD_DESCRIPTION),Max(TD_PRODUCTCODE_TD_DESCRIPTION),Max(TD_LINE_QTY),Max(TD_LINE_VALUE),Max(TD_DISCOUNT_AMOUNT),Max(TD_LINE_TAX),Max(TD_LINE_VALUE_EXCLUSIVE),Max(TD_COST_VALUE),Max(TR_COST),Max(TD_LOCATION_ID),Max(TD_SUB_TYPE1),Max(TD_SUB_TYPE2),Max(TD_GROSS_PROFIT),Max(PB_NAME),Max(PB_NAME_PB_ID),Max(U1_UF_ID),Max(U1_UF_NAME),Max(U2_UF_ID),Max(U2_UF_NAME),Max(PS_ID),Max(PS_NAME)" &
                "FROM RPT_SALESBYITEM " &
                "GROUP BY TD_PRODUCTCODE " &
                "ORDER BY TD_PRODUCTCODE"

            SyteRoMainForm.lblStatus.Text = "Loading sales by item."
            ' DoEvents repaints the label before ExecuteReader blocks the UI thread while the
            ' query runs.
            Application.DoEvents()
            ' The WHERE keeps header types 0, 1, 2, 3, 34 and 35 in the chosen stores, within a
            ' date-time window. Days strictly between the two dates count in full, the first day
            ' only from TraTimeFrom on, and the last day only up to TraTimeTo; when both dates are
            ' the same day, a row must meet both time limits. Rows arrive sorted by product, then
            ' colour description, then size sort order, each taken from a correlated subquery that
            ' Firebird requires to return at most one row.
            bsrDB = DBTraCmd.ExecuteReader()

            ' RecCount counts the rows read so far and feeds both the status text and the progress
            ' bar.
            Dim RecCount As Integer = 0
            While bsrDB.Read()
                RecCount = RecCount + 1

                ' Every column below follows the same steps. The ordinal is looked up by alias,
                ' and a DBNull or a value whose text is "" becomes a default: "None" for text, 0
                ' for numbers, Date.Now for dates. Any other value is converted implicitly to the
                ' local's type, which relies on Option Strict Off. An alias missing from the
                ' SELECT makes GetOrdinal throw.
                Dim TH_TYPE_TT_NAME_ndx As Integer = bsrDB.GetOrdinal("TT_NAME")
                If bsrDB.IsDBNull(TH_TYPE_TT_NAME_ndx) Then
                    TH_TYPE_TT_NAME = "None"
                ElseIf CStr(bsrDB.Item(TH_TYPE_TT_NAME_ndx)) = "" Then
                    TH_TYPE_TT_NAME = "None"
                Else
                    TH_TYPE_TT_NAME = bsrDB.Item(TH_TYPE_TT_NAME_ndx)
                End If

                Dim TH_TYPE_ndx As Integer = bsrDB.GetOrdinal("TH_TYPE")
                If bsrDB.IsDBNull(TH_TYPE_ndx) Then
                    TH_TYPE = 0
                ElseIf CStr(bsrDB.Item(TH_TYPE_ndx)) = "" Then
                    TH_TYPE = 0
                Else
                    TH_TYPE = bsrDB.Item(TH_TYPE_ndx)
                End If

                Dim TH_TRANSACTION_DATE_ndx As Integer = bsrDB.GetOrdinal("TH_TRANSACTION_DATE")
                If bsrDB.IsDBNull(TH_TRANSACTION_DATE_ndx) Then
                    ' A missing date becomes the moment of loading, because the Date local cannot
                    ' hold a null.
                    TH_TRANSACTION_DATE = Date.Now
                ElseIf CStr(bsrDB.Item(TH_TRANSACTION_DATE_ndx)) = "" Then
                    TH_TRANSACTION_DATE = Date.Now
                Else
                    TH_TRANSACTION_DATE = bsrDB.Item(TH_TRANSACTION_DATE_ndx)
                End If

                ' The query builds the month by keeping the first seven characters of the date
                ' text and appending '-01'. A transaction on the 17th of a month is therefore
                ' filed under the 1st of the same month, and the value arrives as a Date.
                Dim TH_TRANSACTION_MONTH_ndx As Integer = bsrDB.GetOrdinal("TH_TRANSACTION_MONTH")
                If bsrDB.IsDBNull(TH_TRANSACTION_MONTH_ndx) Then
                    TH_TRANSACTION_MONTH = Date.Now
                ElseIf CStr(bsrDB.Item(TH_TRANSACTION_MONTH_ndx)) = "" Then
                    TH_TRANSACTION_MONTH = Date.Now
                Else
                    TH_TRANSACTION_MONTH = bsrDB.Item(TH_TRANSACTION_MONTH_ndx)
                End If

                Dim RG_NAME_ndx As Integer = bsrDB.GetOrdinal("RG_NAME")
                If bsrDB.IsDBNull(RG_NAME_ndx) Then
                    RG_NAME = "None"
                ElseIf CStr(bsrDB.Item(RG_NAME_ndx)) = "" Then
                    RG_NAME = "None"
                Else
                    RG_NAME = bsrDB.Item(RG_NAME_ndx)
                End If

                Dim ST_NAME_ST_ID_ndx As Integer = bsrDB.GetOrdinal("ST_NAME_ST_ID")
                If bsrDB.IsDBNull(ST_NAME_ST_ID_ndx) Then
                    ' ST_NAME_ST_ID is NULL both when the header's store has no STORES row and
                    ' when the store name is NULL; either case stores "None".
                    ST_NAME_ST_ID = "None"
                ElseIf CStr(bsrDB.Item(ST_NAME_ST_ID_ndx)) = "" Then
                    ST_NAME_ST_ID = "None"
                Else
                    ST_NAME_ST_ID = bsrDB.Item(ST_NAME_ST_ID_ndx)
                End If

                Dim ST_ID_ndx As Integer = bsrDB.GetOrdinal("ST_ID")
                If bsrDB.IsDBNull(ST_ID_ndx) Then
                    ST_ID = 0
                ElseIf CStr(bsrDB.Item(ST_ID_ndx)) = "" Then
                    ST_ID = 0
                Else
                    ST_ID = bsrDB.Item(ST_ID_ndx)
                End If

                Dim ST_NAME_ndx As Integer = bsrDB.GetOrdinal("ST_NAME")
                If bsrDB.IsDBNull(ST_NAME_ndx) Then
                    ST_NAME = "None"
                ElseIf CStr(bsrDB.Item(ST_NAME_ndx)) = "" Then
                    ST_NAME = "None"
                Else
                    ST_NAME = bsrDB.Item(ST_NAME_ndx)
                End If

                Dim DC_NAME_DC_ID_ndx As Integer = bsrDB.GetOrdinal("DC_NAME_DC_ID")
                If bsrDB.IsDBNull(DC_NAME_DC_ID_ndx) Then
                    DC_NAME_DC_ID = "None"
                ElseIf CStr(bsrDB.Item(DC_NAME_DC_ID_ndx)) = "" Then
                    DC_NAME_DC_ID = "None"
                Else
                    DC_NAME_DC_ID = bsrDB.Item(DC_NAME_DC_ID_ndx)
                End If

                Dim DC_ID_ndx As Integer = bsrDB.GetOrdinal("DC_ID")
                If bsrDB.IsDBNull(DC_ID_ndx) Then
                    DC_ID = 0
                ElseIf CStr(bsrDB.Item(DC_ID_ndx)) = "" Then
                    DC_ID = 0
                Else
                    DC_ID = bsrDB.Item(DC_ID_ndx)
                End If

                Dim DC_NAME_ndx As Integer = bsrDB.GetOrdinal("DC_NAME")
                If bsrDB.IsDBNull(DC_NAME_ndx) Then
                    DC_NAME = "None"
                ElseIf CStr(bsrDB.Item(DC_NAME_ndx)) = "" Then
                    DC_NAME = "None"
                Else
                    DC_NAME = bsrDB.Item(DC_NAME_ndx)
                End If

                Dim WK_NAME_WK_STORE_ID_WK_ID_ndx As Integer = bsrDB.GetOrdinal("WK_NAME_WK_STORE_ID_WK_ID")
                If bsrDB.IsDBNull(WK_NAME_WK_STORE_ID_WK_ID_ndx) Then
                    ' The workstation key appends store id times 10000 plus workstation id to the
                    ' name. For example, store 3 and workstation 12 append 30012, so equal names
                    ' in different stores stay apart while ids stay below 10000.
                    WK_NAME_WK_STORE_ID_WK_ID = "None"
                ElseIf CStr(bsrDB.Item(WK_NAME_WK_STORE_ID_WK_ID_ndx)) = "" Then
                    WK_NAME_WK_STORE_ID_WK_ID = "None"
                Else
                    WK_NAME_WK_STORE_ID_WK_ID = bsrDB.Item(WK_NAME_WK_STORE_ID_WK_ID_ndx)
                End If

                Dim WK_NAME_ndx As Integer = bsrDB.GetOrdinal("WK_NAME")
                If bsrDB.IsDBNull(WK_NAME_ndx) Then
                    WK_NAME = "None"
                ElseIf CStr(bsrDB.Item(WK_NAME_ndx)) = "" Then
                    WK_NAME = "None"
                Else
                    WK_NAME = bsrDB.Item(WK_NAME_ndx)
                End If

                Dim US_NAME_US_STORE_ID_US_ID_ndx As Integer = bsrDB.GetOrdinal("US_NAME_US_STORE_ID_US_ID")
                If bsrDB.IsDBNull(US_NAME_US_STORE_ID_US_ID_ndx) Then
                    ' Users and sales reps use the same store-times-10000 key as workstations.
                    US_NAME_US_STORE_ID_US_ID = "None"
                ElseIf CStr(bsrDB.Item(US_NAME_US_STORE_ID_US_ID_ndx)) = "" Then
                    US_NAME_US_STORE_ID_US_ID = "None"
                Else
                    US_NAME_US_STORE_ID_US_ID = bsrDB.Item(US_NAME_US_STORE_ID_US_ID_ndx)
                End If

                Dim US_NAME_ndx As Integer = bsrDB.GetOrdinal("US_NAME")
                If bsrDB.IsDBNull(US_NAME_ndx) Then
                    US_NAME = "None"
                ElseIf CStr(bsrDB.Item(US_NAME_ndx)) = "" Then
                    US_NAME = "None"
                Else
                    US_NAME = bsrDB.Item(US_NAME_ndx)
                End If

                Dim SR_NAME_SR_STORE_ID_SR_ID_ndx As Integer = bsrDB.GetOrdinal("SR_NAME_SR_STORE_ID_SR_ID")
                If bsrDB.IsDBNull(SR_NAME_SR_STORE_ID_SR_ID_ndx) Then
                    SR_NAME_SR_STORE_ID_SR_ID = "None"
                ElseIf CStr(bsrDB.Item(SR_NAME_SR_STORE_ID_SR_ID_ndx)) = "" Then
                    SR_NAME_SR_STORE_ID_SR_ID = "None"
                Else
                    SR_NAME_SR_STORE_ID_SR_ID = bsrDB.Item(SR_NAME_SR_STORE_ID_SR_ID_ndx)
                End If

                Dim SR_NAME_ndx As Integer = bsrDB.GetOrdinal("SR_NAME")
                If bsrDB.IsDBNull(SR_NAME_ndx) Then
                    SR_NAME = "None"
                ElseIf CStr(bsrDB.Item(SR_NAME_ndx)) = "" Then
                    SR_NAME = "None"
                Else
                    SR_NAME = bsrDB.Item(SR_NAME_ndx)
                End If

                Dim LC_NAME_LC_ID_ndx As Integer = bsrDB.GetOrdinal("LC_NAME_LC_ID")
                If bsrDB.IsDBNull(LC_NAME_LC_ID_ndx) Then
                    LC_NAME_LC_ID = "None"
                ElseIf CStr(bsrDB.Item(LC_NAME_LC_ID_ndx)) = "" Then
                    LC_NAME_LC_ID = "None"
                Else
                    LC_NAME_LC_ID = bsrDB.Item(LC_NAME_LC_ID_ndx)
                End If

                Dim LC_NAME_ndx As Integer = bsrDB.GetOrdinal("LC_NAME")
                If bsrDB.IsDBNull(LC_NAME_ndx) Then
                    LC_NAME = "None"
                ElseIf CStr(bsrDB.Item(LC_NAME_ndx)) = "" Then
                    LC_NAME = "None"
                Else
                    LC_NAME = bsrDB.Item(LC_NAME_ndx)
                End If

                Dim PM_ITEMTYPE_ndx As Integer = bsrDB.GetOrdinal("PM_ITEMTYPE")
                If bsrDB.IsDBNull(PM_ITEMTYPE_ndx) Then
                    PM_ITEMTYPE = 0
                ElseIf CStr(bsrDB.Item(PM_ITEMTYPE_ndx)) = "" Then
                    PM_ITEMTYPE = 0
                Else
                    ' PM_ITEMTYPE is taken from the detail line's TD_ITEMTYPE, not from the
                    ' product record.
                    PM_ITEMTYPE = bsrDB.Item(PM_ITEMTYPE_ndx)
                End If

                ' PK_QTY comes from PRODUCT_PACKS rows whose PK_COSTINGPACK is not 0. A product
                ' with more than one such row returns the sales line once per pack, and a product
                ' with none gives 0.
                Dim PK_QTY_ndx As Integer = bsrDB.GetOrdinal("PK_QTY")
                If bsrDB.IsDBNull(PK_QTY_ndx) Then
                    PK_QTY = 0
                ElseIf CStr(bsrDB.Item(PK_QTY_ndx)) = "" Then
                    PK_QTY = 0
                Else
                    PK_QTY = bsrDB.Item(PK_QTY_ndx)
                End If
                ' "####0.00" always gives two decimals and no group separators, but it uses the
                ' culture's decimal mark. Replacing a comma with a point keeps the SQL literal the
                ' same on any machine: 12.5 under a comma culture gives "12,50", then "12.50".
                ' Spaces are removed as well.
                PK_QTY_FORMAT = PK_QTY.ToString("####0.00")
                If PK_QTY_FORMAT.Contains(",") Then
                    PK_QTY_FORMAT = Replace(PK_QTY_FORMAT, ",", ".")
                End If
                If PK_QTY_FORMAT.Contains(" ") Then
                    PK_QTY_FORMAT = Replace(PK_QTY_FORMAT, " ", "")
                End If

                ' The category text is "name (code)". It is NULL when no CATEGORY row of that
                ' level's CT_TYPE ('0' to '3') matches, so the four levels fall back to "None"
                ' independently.
                Dim C1_CT_NAME_C1_CT_CODE_ndx As Integer = bsrDB.GetOrdinal("C1_CT_NAME_C1_CT_CODE")
                If bsrDB.IsDBNull(C1_CT_NAME_C1_CT_CODE_ndx) Then
                    C1_CT_NAME_C1_CT_CODE = "None"
                ElseIf CStr(bsrDB.Item(C1_CT_NAME_C1_CT_CODE_ndx)) = "" Then
                    C1_CT_NAME_C1_CT_CODE = "None"
                Else
                    C1_CT_NAME_C1_CT_CODE = bsrDB.Item(C1_CT_NAME_C1_CT_CODE_ndx)
                End If

                Dim C2_CT_NAME_C2_CT_CODE_ndx As Integer = bsrDB.GetOrdinal("C2_CT_NAME_C2_CT_CODE")
                If bsrDB.IsDBNull(C2_CT_NAME_C2_CT_CODE_ndx) Then
                    C2_CT_NAME_C2_CT_CODE = "None"
                ElseIf CStr(bsrDB.Item(C2_CT_NAME_C2_CT_CODE_ndx)) = "" Then
                    C2_CT_NAME_C2_CT_CODE = "None"
                Else
                    C2_CT_NAME_C2_CT_CODE = bsrDB.Item(C2_CT_NAME_C2_CT_CODE_ndx)
                End If

                Dim C3_CT_NAME_C3_CT_CODE_ndx As Integer = bsrDB.GetOrdinal("C3_CT_NAME_C3_CT_CODE")
                If bsrDB.IsDBNull(C3_CT_NAME_C3_CT_CODE_ndx) Then
                    C3_CT_NAME_C3_CT_CODE = "None"
                ElseIf CStr(bsrDB.Item(C3_CT_NAME_C3_CT_CODE_ndx)) = "" Then
                    C3_CT_NAME_C3_CT_CODE = "None"
                Else
                    C3_CT_NAME_C3_CT_CODE = bsrDB.Item(C3_CT_NAME_C3_CT_CODE_ndx)
                End If

                Dim C4_CT_NAME_C4_CT_CODE_ndx As Integer = bsrDB.GetOrdinal("C4_CT_NAME_C4_CT_CODE")
                If bsrDB.IsDBNull(C4_CT_NAME_C4_CT_CODE_ndx) Then
                    C4_CT_NAME_C4_CT_CODE = "None"
                ElseIf CStr(bsrDB.Item(C4_CT_NAME_C4_CT_CODE_ndx)) = "" Then
                    C4_CT_NAME_C4_CT_CODE = "None"
                Else
                    C4_CT_NAME_C4_CT_CODE = bsrDB.Item(C4_CT_NAME_C4_CT_CODE_ndx)
                End If

                ' The bare category codes come straight from the detail line. A code can be
                ' present while its combined name column above is "None".
                Dim C1_CAT_CODE_ndx As Integer = bsrDB.GetOrdinal("C1_CAT_CODE")
                If bsrDB.IsDBNull(C1_CAT_CODE_ndx) Then
                    C1_CAT_CODE = "None"
                ElseIf CStr(bsrDB.Item(C1_CAT_CODE_ndx)) = "" Then
                    C1_CAT_CODE = "None"
                Else
                    C1_CAT_CODE = bsrDB.Item(C1_CAT_CODE_ndx)
                End If

                Dim C2_CAT_CODE_ndx As Integer = bsrDB.GetOrdinal("C2_CAT_CODE")
                If bsrDB.IsDBNull(C2_CAT_CODE_ndx) Then
                    C2_CAT_CODE = "None"
                ElseIf CStr(bsrDB.Item(C2_CAT_CODE_ndx)) = "" Then
                    C2_CAT_CODE = "None"
                Else
                    C2_CAT_CODE = bsrDB.Item(C2_CAT_CODE_ndx)
                End If

                Dim C3_CAT_CODE_ndx As Integer = bsrDB.GetOrdinal("C3_CAT_CODE")
                If bsrDB.IsDBNull(C3_CAT_CODE_ndx) Then
                    C3_CAT_CODE = "None"
                ElseIf CStr(bsrDB.Item(C3_CAT_CODE_ndx)) = "" Then
                    C3_CAT_CODE = "None"
                Else
                    C3_CAT_CODE = bsrDB.Item(C3_CAT_CODE_ndx)
                End If

                Dim C4_CAT_CODE_ndx As Integer = bsrDB.GetOrdinal("C4_CAT_CODE")
                If bsrDB.IsDBNull(C4_CAT_CODE_ndx) Then
                    C4_CAT_CODE = "None"
                ElseIf CStr(bsrDB.Item(C4_CAT_CODE_ndx)) = "" Then
                    C4_CAT_CODE = "None"
                Else
                    C4_CAT_CODE = bsrDB.Item(C4_CAT_CODE_ndx)
                End If

                ' The product code is also shown in the error message when that row's insert
                ' fails.
                Dim TD_PRODUCTCODE_ndx As Integer = bsrDB.GetOrdinal("TD_PRODUCTCODE")
                If bsrDB.IsDBNull(TD_PRODUCTCODE_ndx) Then
                    TD_PRODUCTCODE = "None"
                ElseIf CStr(bsrDB.Item(TD_PRODUCTCODE_ndx)) = "" Then
                    TD_PRODUCTCODE = "None"
                Else
                    TD_PRODUCTCODE = bsrDB.Item(TD_PRODUCTCODE_ndx)
                End If

                ' The query gives the full description when TD_SUB_TYPE1 is empty, and otherwise
                ' its first 30 characters plus a space. A NULL sub type takes the second branch,
                ' because CASE with a NULL operand matches no WHEN.
                Dim TD_DESCRIPTION_ndx As Integer = bsrDB.GetOrdinal("TD_DESCRIPTION")
                If bsrDB.IsDBNull(TD_DESCRIPTION_ndx) Then
                    TD_DESCRIPTION = "None"
                ElseIf CStr(bsrDB.Item(TD_DESCRIPTION_ndx)) = "" Then
                    TD_DESCRIPTION = "None"
                Else
                    TD_DESCRIPTION = bsrDB.Item(TD_DESCRIPTION_ndx)
                End If

                Dim TD_PRODUCTCODE_TD_DESCRIPTION_ndx As Integer = bsrDB.GetOrdinal("TD_PRODUCTCODE_TD_DESCRIPTION")
                If bsrDB.IsDBNull(TD_PRODUCTCODE_TD_DESCRIPTION_ndx) Then
                    TD_PRODUCTCODE_TD_DESCRIPTION = "None"
                ElseIf CStr(bsrDB.Item(TD_PRODUCTCODE_TD_DESCRIPTION_ndx)) = "" Then
                    TD_PRODUCTCODE_TD_DESCRIPTION = "None"
                Else
                    TD_PRODUCTCODE_TD_DESCRIPTION = bsrDB.Item(TD_PRODUCTCODE_TD_DESCRIPTION_ndx)
                End If

                Dim TD_LINE_QTY_ndx As Integer = bsrDB.GetOrdinal("TD_LINE_QTY")
                ' The format text is reset to "0.00" before the null check, so a null quantity
                ' writes 0.00 instead of the previous row's text.
                TD_LINE_QTY_FORMAT = "0.00"
                If bsrDB.IsDBNull(TD_LINE_QTY_ndx) Then
                    ' 0I is an Integer literal widened to the Double local.
                    TD_LINE_QTY = 0I
                ElseIf CStr(bsrDB.Item(TD_LINE_QTY_ndx)) = "" Then
                    TD_LINE_QTY = 0I
                Else
                    TD_LINE_QTY = bsrDB.Item(TD_LINE_QTY_ndx)
                    ' The query already applied the sign: with TD_QTY 3 and TD_PACK_QTY 1, TD_SIGN
                    ' -1 gives "3.00" and TD_SIGN +1 gives "-3.00".
                    TD_LINE_QTY_FORMAT = TD_LINE_QTY.ToString("####0.00")
                    If TD_LINE_QTY_FORMAT.Contains(",") Then
                        TD_LINE_QTY_FORMAT = Replace(TD_LINE_QTY_FORMAT, ",", ".")
                    End If
                    If TD_LINE_QTY_FORMAT.Contains(" ") Then
                        TD_LINE_QTY_FORMAT = Replace(TD_LINE_QTY_FORMAT, " ", "")
                    End If
                End If

                Dim TD_LINE_VALUE_ndx As Integer = bsrDB.GetOrdinal("TD_LINE_VALUE")
                ' Same reset-then-format steps as the quantity, applied to exclusive value plus
                ' tax, signed by -TD_SIGN.
                TD_LINE_VALUE_FORMAT = "0.00"
                If bsrDB.IsDBNull(TD_LINE_VALUE_ndx) Then
                    TD_LINE_VALUE = 0I
                ElseIf CStr(bsrDB.Item(TD_LINE_VALUE_ndx)) = "" Then
                    TD_LINE_VALUE = 0I
                Else
                    TD_LINE_VALUE = bsrDB.Item(TD_LINE_VALUE_ndx)
                    TD_LINE_VALUE_FORMAT = TD_LINE_VALUE.ToString("####0.00")
                    If TD_LINE_VALUE_FORMAT.Contains(",") Then
                        TD_LINE_VALUE_FORMAT = Replace(TD_LINE_VALUE_FORMAT, ",", ".")
                    End If
                    If TD_LINE_VALUE_FORMAT.Contains(" ") Then
                        TD_LINE_VALUE_FORMAT = Replace(TD_LINE_VALUE_FORMAT, " ", "")
                    End If
                End If

                Dim TD_DISCOUNT_AMOUNT_ndx As Integer = bsrDB.GetOrdinal("TD_DISCOUNT_AMOUNT")
                ' Both CASE branches on TH_TRANSACTION_TAX_TYPE add a term multiplied by zero, so
                ' the tax type does not change the discount that arrives here.
                TD_DISCOUNT_AMOUNT_FORMAT = "0.00"
                If bsrDB.IsDBNull(TD_DISCOUNT_AMOUNT_ndx) Then
                    TD_DISCOUNT_AMOUNT = 0I
                ElseIf CStr(bsrDB.Item(TD_DISCOUNT_AMOUNT_ndx)) = "" Then
                    TD_DISCOUNT_AMOUNT = 0I
                Else
                    TD_DISCOUNT_AMOUNT = bsrDB.Item(TD_DISCOUNT_AMOUNT_ndx)
                    TD_DISCOUNT_AMOUNT_FORMAT = TD_DISCOUNT_AMOUNT.ToString("####0.00")
                    If TD_DISCOUNT_AMOUNT_FORMAT.Contains(",") Then
                        TD_DISCOUNT_AMOUNT_FORMAT = Replace(TD_DISCOUNT_AMOUNT_FORMAT, ",", ".")
                    End If
                    If TD_DISCOUNT_AMOUNT_FORMAT.Contains(" ") Then
                        TD_DISCOUNT_AMOUNT_FORMAT = Replace(TD_DISCOUNT_AMOUNT_FORMAT, " ", "")
                    End If
                End If

                Dim TD_LINE_TAX_ndx As Integer = bsrDB.GetOrdinal("TD_LINE_TAX")
                ' TD_LINE_TAX is already cast to NUMERIC(18,2) in the query, so "####0.00" adds no
                ' further rounding.
                TD_LINE_TAX_FORMAT = "0.00"
                If bsrDB.IsDBNull(TD_LINE_TAX_ndx) Then
                    TD_LINE_TAX = 0I
                ElseIf CStr(bsrDB.Item(TD_LINE_TAX_ndx)) = "" Then
                    TD_LINE_TAX = 0I
                Else
                    TD_LINE_TAX = bsrDB.Item(TD_LINE_TAX_ndx)
                    TD_LINE_TAX_FORMAT = TD_LINE_TAX.ToString("####0.00")
                    If TD_LINE_TAX_FORMAT.Contains(",") Then
                        TD_LINE_TAX_FORMAT = Replace(TD_LINE_TAX_FORMAT, ",", ".")
                    End If
                    If TD_LINE_TAX_FORMAT.Contains(" ") Then
                        TD_LINE_TAX_FORMAT = Replace(TD_LINE_TAX_FORMAT, " ", "")
                    End If
                End If

                Dim TD_LINE_VALUE_EXCLUSIVE_ndx As Integer = bsrDB.GetOrdinal("TD_LINE_VALUE_EXCLUSIVE")
                TD_LINE_VALUE_EXCLUSIVE_FORMAT = "0.00"
                If bsrDB.IsDBNull(TD_LINE_VALUE_EXCLUSIVE_ndx) Then
                    TD_LINE_VALUE_EXCLUSIVE = 0I
                ElseIf CStr(bsrDB.Item(TD_LINE_VALUE_EXCLUSIVE_ndx)) = "" Then
                    TD_LINE_VALUE_EXCLUSIVE = 0I
                Else
                    TD_LINE_VALUE_EXCLUSIVE = bsrDB.Item(TD_LINE_VALUE_EXCLUSIVE_ndx)
                    TD_LINE_VALUE_EXCLUSIVE_FORMAT = TD_LINE_VALUE_EXCLUSIVE.ToString("####0.00")
                    If TD_LINE_VALUE_EXCLUSIVE_FORMAT.Contains(",") Then
                        TD_LINE_VALUE_EXCLUSIVE_FORMAT = Replace(TD_LINE_VALUE_EXCLUSIVE_FORMAT, ",", ".")
                    End If
                    If TD_LINE_VALUE_EXCLUSIVE_FORMAT.Contains(" ") Then
                        TD_LINE_VALUE_EXCLUSIVE_FORMAT = Replace(TD_LINE_VALUE_EXCLUSIVE_FORMAT, " ", "")
                    End If
                End If

                Dim TD_COST_VALUE_ndx As Integer = bsrDB.GetOrdinal("TD_COST_VALUE")
                TD_COST_VALUE_FORMAT = "0.00"
                If bsrDB.IsDBNull(TD_COST_VALUE_ndx) Then
                    TD_COST_VALUE = 0I
                ElseIf CStr(bsrDB.Item(TD_COST_VALUE_ndx)) = "" Then
                    TD_COST_VALUE = 0I
                Else
                    TD_COST_VALUE = bsrDB.Item(TD_COST_VALUE_ndx)
                    ' TD_COST_VALUE is not rounded in the query; "####0.00" rounds it here, e.g.
                    ' 10.456 becomes "10.46".
                    TD_COST_VALUE_FORMAT = TD_COST_VALUE.ToString("####0.00")
                    If TD_COST_VALUE_FORMAT.Contains(",") Then
                        TD_COST_VALUE_FORMAT = Replace(TD_COST_VALUE_FORMAT, ",", ".")
                    End If
                    If TD_COST_VALUE_FORMAT.Contains(" ") Then
                        TD_COST_VALUE_FORMAT = Replace(TD_COST_VALUE_FORMAT, " ", "")
                    End If
                End If

                ' TR_COST comes from the product's PM_USERFIELD2 text. Null, empty or non-numeric
                ' text becomes "0". The point is turned into the current culture's decimal mark
                ' before the IsNumeric check, and that check uses the current culture.
                Dim TR_COST_ndx As Integer = bsrDB.GetOrdinal("TR_COST")
                ' TR_COST_FORMAT starts at "0" on each row, so null or empty cost text writes "0".
                TR_COST_FORMAT = "0"
                If bsrDB.IsDBNull(TR_COST_ndx) Then
                    TR_COST = "0"
                ElseIf CStr(bsrDB.Item(TR_COST_ndx)) = "" Then
                    TR_COST = "0"
                Else
                    TR_COST = bsrDB.Item(TR_COST_ndx)
                    ' Format the numeric value into monetary value.
                    If TR_COST.Contains(".") Then
                        ' For example, "12.5" under a comma culture turns into "12,5", passes
                        ' IsNumeric, is formatted as "12,50" and written as "12.50". Under a point
                        ' culture it stays "12.5" and gives "12.50" directly. Text such as "n/a"
                        ' gives "0".
                        TR_COST = Replace(TR_COST, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                    End If
                    If TR_COST.Contains(" ") Then
                        TR_COST = Replace(TR_COST, " ", "")
                    End If
                    ' Check if the string is numeric.
                    If IsNumeric(TR_COST) Then
                        ' Use Format function to format the amount.
                        TR_COST_FORMAT = Format(CDbl(TR_COST), "###0.00")
                    Else
                        ' TR_COST itself goes back to "0" because the multiplication below
                        ' converts this string to a number.
                        TR_COST = "0"
                        TR_COST_FORMAT = TR_COST
                    End If
                    ' Replace , separator with . separator.
                    If TR_COST_FORMAT.Contains(",") Then
                        TR_COST_FORMAT = Replace(TR_COST_FORMAT, ",", ".")
                    End If
                End If

                ' Get TR_COST_VALUE.

                TR_COST_VALUE = TD_LINE_QTY * TR_COST
                ' TD_LINE_QTY times TR_COST converts the cost text with the current culture, which
                ' the decimal-mark rewrite above prepared; 3 units at "12.5" give 37.5. When the
                ' IsNumeric check below passes, the stored text is Format(TR_COST_VALUE,
                ' "###0.00") with any comma turned into a point, here "37.50"; otherwise it is
                ' "0".
                TR_COST_VALUE_FORMAT = CStr(TR_COST_VALUE)
                ' Replace . separator with , separator.
                If TR_COST_VALUE_FORMAT.Contains(".") Then
                    TR_COST_VALUE_FORMAT = Replace(TR_COST_VALUE_FORMAT, ".", ",")
                End If
                If TR_COST_VALUE_FORMAT.Contains(" ") Then
                    TR_COST_VALUE_FORMAT = Replace(TR_COST_VALUE_FORMAT, " ", "")
                End If
                ' Check if the string is numeric.
                If IsNumeric(TR_COST_VALUE_FORMAT) Then
                    ' Use Format function to format the amount.
                    TR_COST_VALUE_FORMAT = Format(TR_COST_VALUE, "###0.00")
                Else
                    TR_COST_VALUE_FORMAT = "0"
                End If
                ' Replace , separator with . separator.
                If TR_COST_VALUE_FORMAT.Contains(",") Then
                    ' A comma from a comma culture becomes a point, so the SQL literal reads the
                    ' same on any machine.
                    TR_COST_VALUE_FORMAT = Replace(TR_COST_VALUE_FORMAT, ",", ".")
                End If

                Dim TD_LOCATION_ID_ndx As Integer = bsrDB.GetOrdinal("TD_LOCATION_ID")
                If bsrDB.IsDBNull(TD_LOCATION_ID_ndx) Then
                    TD_LOCATION_ID = 0
                ElseIf CStr(bsrDB.Item(TD_LOCATION_ID_ndx)) = "" Then
                    TD_LOCATION_ID = 0
                Else
                    TD_LOCATION_ID = bsrDB.Item(TD_LOCATION_ID_ndx)
                End If

                Dim TD_SUB_TYPE1_ndx As Integer = bsrDB.GetOrdinal("TD_SUB_TYPE1")
                If bsrDB.IsDBNull(TD_SUB_TYPE1_ndx) Then
                    TD_SUB_TYPE1 = "None"
                ElseIf CStr(bsrDB.Item(TD_SUB_TYPE1_ndx)) = "" Then
                    TD_SUB_TYPE1 = "None"
                Else
                    TD_SUB_TYPE1 = bsrDB.Item(TD_SUB_TYPE1_ndx)
                End If

                Dim TD_SUB_TYPE2_ndx As Integer = bsrDB.GetOrdinal("TD_SUB_TYPE2")
                If bsrDB.IsDBNull(TD_SUB_TYPE2_ndx) Then
                    TD_SUB_TYPE2 = "None"
                ElseIf CStr(bsrDB.Item(TD_SUB_TYPE2_ndx)) = "" Then
                    TD_SUB_TYPE2 = "None"
                Else
                    TD_SUB_TYPE2 = bsrDB.Item(TD_SUB_TYPE2_ndx)
                End If

                Dim TD_GROSS_PROFIT_ndx As Integer = bsrDB.GetOrdinal("TD_GROSS_PROFIT")
                TD_GROSS_PROFIT_FORMAT = "0.00"
                If bsrDB.IsDBNull(TD_GROSS_PROFIT_ndx) Then
                    ' TD_GROSS_PROFIT is a Decimal, so 0I widens exactly; the query already cast
                    ' the value to NUMERIC(18,2).
                    TD_GROSS_PROFIT = 0I
                ElseIf CStr(bsrDB.Item(TD_GROSS_PROFIT_ndx)) = "" Then
                    TD_GROSS_PROFIT = 0I
                Else
                    TD_GROSS_PROFIT = bsrDB.Item(TD_GROSS_PROFIT_ndx)
                    TD_GROSS_PROFIT_FORMAT = TD_GROSS_PROFIT.ToString("####0.00")
                    If TD_GROSS_PROFIT_FORMAT.Contains(",") Then
                        TD_GROSS_PROFIT_FORMAT = Replace(TD_GROSS_PROFIT_FORMAT, ",", ".")
                    End If
                    If TD_GROSS_PROFIT_FORMAT.Contains(" ") Then
                        TD_GROSS_PROFIT_FORMAT = Replace(TD_GROSS_PROFIT_FORMAT, " ", "")
                    End If
                End If

                Dim PB_NAME_ndx As Integer = bsrDB.GetOrdinal("PB_NAME")
                If bsrDB.IsDBNull(PB_NAME_ndx) Then
                    PB_NAME = "None"
                ElseIf CStr(bsrDB.Item(PB_NAME_ndx)) = "" Then
                    PB_NAME = "None"
                Else
                    PB_NAME = bsrDB.Item(PB_NAME_ndx)
                End If

                Dim PB_NAME_PB_ID_ndx As Integer = bsrDB.GetOrdinal("PB_NAME_PB_ID")
                If bsrDB.IsDBNull(PB_NAME_PB_ID_ndx) Then
                    PB_NAME_PB_ID = "None"
                ElseIf CStr(bsrDB.Item(PB_NAME_PB_ID_ndx)) = "" Then
                    PB_NAME_PB_ID = "None"
                Else
                    PB_NAME_PB_ID = bsrDB.Item(PB_NAME_PB_ID_ndx)
                End If

                ' U1 and U2 come from PRODUCT_USER_FIELDS rows of type 0 and 1, matched to the
                ' product's first and second user field. An unmatched field gives "None".
                Dim U1_UF_ID_ndx As Integer = bsrDB.GetOrdinal("U1_UF_ID")
                If bsrDB.IsDBNull(U1_UF_ID_ndx) Then
                    U1_UF_ID = "None"
                ElseIf CStr(bsrDB.Item(U1_UF_ID_ndx)) = "" Then
                    U1_UF_ID = "None"
                Else
                    U1_UF_ID = bsrDB.Item(U1_UF_ID_ndx)
                End If

                Dim U1_UF_NAME_ndx As Integer = bsrDB.GetOrdinal("U1_UF_NAME")
                If bsrDB.IsDBNull(U1_UF_NAME_ndx) Then
                    U1_UF_NAME = "None"
                ElseIf CStr(bsrDB.Item(U1_UF_NAME_ndx)) = "" Then
                    U1_UF_NAME = "None"
                Else
                    U1_UF_NAME = bsrDB.Item(U1_UF_NAME_ndx)
                End If

                ' U2 matches PM_USERFIELD2, the same product field TR_COST reads as raw text. So
                ' the U2 columns are filled only when that text is also a UF_ID of type 1.
                Dim U2_UF_ID_ndx As Integer = bsrDB.GetOrdinal("U2_UF_ID")
                If bsrDB.IsDBNull(U2_UF_ID_ndx) Then
                    U2_UF_ID = "None"
                ElseIf CStr(bsrDB.Item(U2_UF_ID_ndx)) = "" Then
                    U2_UF_ID = "None"
                Else
                    U2_UF_ID = bsrDB.Item(U2_UF_ID_ndx)
                End If

                Dim U2_UF_NAME_ndx As Integer = bsrDB.GetOrdinal("U2_UF_NAME")
                If bsrDB.IsDBNull(U2_UF_NAME_ndx) Then
                    U2_UF_NAME = "None"
                ElseIf CStr(bsrDB.Item(U2_UF_NAME_ndx)) = "" Then
                    U2_UF_NAME = "None"
                Else
                    U2_UF_NAME = bsrDB.Item(U2_UF_NAME_ndx)
                End If

                Dim PS_ID_ndx As Integer = bsrDB.GetOrdinal("PS_ID")
                If bsrDB.IsDBNull(PS_ID_ndx) Then
                    PS_ID = 0
                ElseIf CStr(bsrDB.Item(PS_ID_ndx)) = "" Then
                    PS_ID = 0
                Else
                    PS_ID = bsrDB.Item(PS_ID_ndx)
                End If

                Dim PS_NAME_ndx As Integer = bsrDB.GetOrdinal("PS_NAME")
                If bsrDB.IsDBNull(PS_NAME_ndx) Then
                    PS_NAME = "None"
                ElseIf CStr(bsrDB.Item(PS_NAME_ndx)) = "" Then
                    PS_NAME = "None"
                Else
                    PS_NAME = bsrDB.Item(PS_NAME_ndx)
                End If

                ' Each row is written with its own INSERT whose values are all quoted literals.
                ' Text passes through SqlText, amounts use the point-decimal *_FORMAT strings, ids
                ' use VB's number-to-text conversion, and the two Date values use VB's
                ' current-culture date text, which the reports database must parse. Any failure in
                ' building or running it goes to the Catch below.
                Try
                    DBRepCmd.CommandText = "INSERT INTO RPT_SALESBYITEM (TT_NAME, TH_TYPE, TH_TRANSACTION_DATE, TH_TRANSACTION_MONTH, RG_NAME, ST_NAME_ST_ID, ST_ID, ST_NAME, DC_NAME_DC_ID, DC_ID, DC_NAME, WK_NAME_WK_STORE_ID_WK_ID, WK_NAME, US_NAME_US_STORE_ID_US_ID, US_NAME, SR_NAME_SR_STORE_ID_SR_ID, SR_NAME, LC_NAME_LC_ID, LC_NAME, PM_ITEMTYPE, PK_QTY, C1_CT_NAME_C1_CT_CODE, C2_CT_NAME_C2_CT_CODE, C3_CT_NAME_C3_CT_CODE, C4_CT_NAME_C4_CT_CODE, C1_CAT_CODE, C2_CAT_CODE, C3_CAT_CODE, C4_CAT_CODE, TD_PRODUCTCODE, TD_DESCRIPTION, TD_PRODUCTCODE_TD_DESCRIPTION, TD_LINE_QTY, TD_LINE_VALUE, TD_DISCOUNT_AMOUNT, TD_LINE_TAX, TD_LINE_VALUE_EXCLUSIVE, TD_COST_VALUE, TR_COST, TR_COST_VALUE, TD_LOCATION_ID, TD_SUB_TYPE1, TD_SUB_TYPE2, TD_GROSS_PROFIT, PB_NAME, PB_NAME_PB_ID, U1_UF_ID, U1_UF_NAME, U2_UF_ID, U2_UF_NAME, PS_ID, PS_NAME) values('" & SqlText(TH_TYPE_TT_NAME) & "','" & TH_TYPE & "','" & TH_TRANSACTION_DATE & "','" & TH_TRANSACTION_MONTH & "','" & SqlText(RG_NAME) & "','" & SqlText(ST_NAME_ST_ID) & "','" & ST_ID & "','" & SqlText(ST_NAME) & "','" & SqlText(DC_NAME_DC_ID) & "','" & DC_ID & "','" & SqlText(DC_NAME) & "','" & SqlText(WK_NAME_WK_STORE_ID_WK_ID) & "','" & SqlText(WK_NAME) & "','" & SqlText(US_NAME_US_STORE_ID_US_ID) & "','" & SqlText(US_NAME) & "','" & SqlText(SR_NAME_SR_STORE_ID_SR_ID) & "','" & SqlText(SR_NAME) & "','" & SqlText(LC_NAME_LC_ID) & "','" & SqlText(LC_NAME) & "','" & PM_ITEMTYPE & "','" & PK_QTY_FORMAT & "','" & SqlText(C1_CT_NAME_C1_CT_CODE) & "','" & SqlText(C2_CT_NAME_C2_CT_CODE) & "','" & SqlText(C3_CT_NAME_C3_CT_CODE) & "','" & SqlText(C4_CT_NAME_C4_CT_CODE) & "','" & SqlText(C1_CAT_CODE) & "','" & SqlText(C2_CAT_CODE) & "','" & SqlText(C3_CAT_CODE) & "','" & SqlText(C4_CAT_CODE) & "','" & SqlText(TD_PRODUCTCODE) & "','" & SqlText(TD_DESCRIPTION) & "','" & SqlText(TD_PRODUCTCODE_TD_DESCRIPTION) & "','" & TD_LINE_QTY_FORMAT & "','" & TD_LINE_VALUE_FORMAT & "','" & TD_DISCOUNT_AMOUNT_FORMAT & "','" & TD_LINE_TAX_FORMAT & "','" & TD_LINE_VALUE_EXCLUSIVE_FORMAT & "','" & TD_COST_VALUE_FORMAT & "','" & SqlText(TR_COST_FORMAT) & "','" & TR_COST_VALUE_FORMAT & "','" & TD_LOCATION_ID & "','" & SqlText(TD_SUB_TYPE1) & "','" & SqlText(TD_SUB_TYPE2) & "','" & TD_GROSS_PROFIT_FORMAT & "','" & SqlText(PB_NAME) & "','" & SqlText(PB_NAME_PB_ID) & "','" & SqlText(U1_UF_ID) & "','" & SqlText(U1_UF_NAME) & "','" & SqlText(U2_UF_ID) & "','" & SqlText(U2_UF_NAME) & "','" & PS_ID & "','" & SqlText(PS_NAME) & "')"
                    DBRepCmd.ExecuteNonQuery()
                    SyteRoMainForm.lblStatus.Text = "Loading sales by item " & RecCount
                    ' Maximum is raised before Value, so the value never exceeds it. With both
                    ' equal to RecCount, the bar stays full and the label carries the running
                    ' count.
                    SyteRoMainForm.PrgMain.Maximum = RecCount
                    SyteRoMainForm.PrgMain.Value = RecCount
                    ' DoEvents on every row keeps the main window painting and responsive while
                    ' the loop runs.
                    Application.DoEvents()
                Catch Ex As Exception
                    ' The first failed insert stops the copy. The message names the product code,
                    ' then the reader, data components and both connections are released and the
                    ' UI is reset. Rows inserted before the failure stay in the table until the
                    ' next load or FormClosing deletes them.
                    MessageBox.Show("Errors where detected in this line:" & vbCrLf & TD_PRODUCTCODE & vbCrLf & Ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    bsrDB.Close()
                    Me.RPT_SALESBYITEMTableAdapter.Dispose()
                    Me.RPT_SALESBYITEMBindingSource.Dispose()
                    DBRepCon.Close()
                    DBRepCon.Dispose()
                    DBTraCon.Close()
                    DBTraCon.Dispose()
                    SyteRoMainForm.PrgMain.Maximum = 100
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Application.DoEvents()
                    ' Exit Sub still runs the outer Finally, but it skips the Fill and
                    ' RefreshReport after the Try, so the viewer is not refreshed.
                    Exit Sub
                End Try
            End While
            ' The reader is closed before its connection; the outer Finally then closes and
            ' disposes both connections.
            bsrDB.Close()
            DBTraCon.Close()
            DBTraCon.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
        Finally
            ' This Finally runs on normal completion, after Exit Sub and when an exception leaves
            ' the Try, resetting the progress bar and label each time.
            DBRepCon.Close()
            DBRepCon.Dispose()
            DBTraCon.Close()
            DBTraCon.Dispose()
            SyteRoMainForm.PrgMain.Maximum = 100
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()
        End Try

        ' Fill reads the reports database through the form's table adapter into
        ' DSSyteRo.RPT_SALESBYITEM after the copy connections are closed. RefreshReport then
        ' renders with the parameters set at the start of Load.
        Me.RPT_SALESBYITEMTableAdapter.Fill(Me.DSSyteRo.RPT_SALESBYITEM)
        Me.SyteRoSalesByItemReportViewer.RefreshReport()

    End Sub

    ' Doubles single quotes so a text value can sit inside a quoted SQL literal.
    Private Shared Function SqlText(ByVal Value As String) As String
        ' For example, it's becomes it''s, which the database reads back as it's inside a quoted
        ' literal.
        Return Replace(Value, "'", "''")
    End Function

    ' Adds each store id of a comma separated list as a command parameter and returns the parameter names for an IN list.
    Private Shared Function StoreIdList(ByVal Command As FbCommand, ByVal StoreIds As String) As String
        ' Names also serves as the counter for parameter names, so the names are numbered from 0.
        Dim Names As New System.Collections.Generic.List(Of String)
        ' RemoveEmptyEntries drops the empty pieces left by doubled or trailing commas. A piece of
        ' only spaces is kept, and Integer.Parse then throws FormatException.
        For Each Part As String In StoreIds.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
            ' For example, "1, 3,,7" gives @STORE_ID0 = 1, @STORE_ID1 = 3 and @STORE_ID2 = 7.
            Dim Name As String = "@STORE_ID" & Names.Count
            ' Parsing with the invariant culture keeps the ids independent of regional settings.
            ' The parameters are added to the command passed in, so it must be the command that
            ' later runs the returned text.
            Command.Parameters.AddWithValue(Name, Integer.Parse(Part.Trim(), System.Globalization.CultureInfo.InvariantCulture))
            Names.Add(Name)
        Next
        ' Returns "@STORE_ID0, @STORE_ID1, @STORE_ID2" for that example, or "" when the list held
        ' no ids.
        Return String.Join(", ", Names)
    End Function

End Class
