Imports Microsoft.Reporting.WinForms
Imports FirebirdSql.Data.FirebirdClient

''' <summary>
''' Reads stock and two periods of sales into an in-memory map and computes store totals and ratios.
''' It writes the formatted results to RPT_SALESCOMPARISONBYDEP and fills the report from that
''' table.
''' </summary>
Public Class SyteRoSalesComparisonByDepReportForm

    Private Sub SyteRoSalesComparisonByDepReportForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Using conReports As New FbConnection(My.Settings.CSReports)
            Try
                conReports.Open()
                Using cmdReports As New FbCommand("delete from RPT_SALESCOMPARISONBYDEP", conReports)
                    cmdReports.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End Using
        RPT_SALESCOMPARISONBYDEPTableAdapter.Dispose()
        RPT_SALESCOMPARISONBYDEPBindingSource.Dispose()
        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' One row per store and department (C1 category): stock on hand now, and quantity, value,
    ''' contribution to the store and gross profit for the chosen period against the same period
    ''' a year earlier. The _TOT columns hold the store's totals.
    ''' </summary>
    Private Sub SyteRoSalesComparisonByDepReportForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim TYDateFrom As Date = SyteRoSelectionForm.DateFrom
        Dim TYDateTo As Date = SyteRoSelectionForm.DateTo
        ' Last year's range is the same dates one year back; DateAdd turns 29 Feb 2024 into 28 Feb
        ' 2023.
        Dim LYDateFrom As Date = DateAdd(DateInterval.Year, -1, TYDateFrom)
        Dim LYDateTo As Date = DateAdd(DateInterval.Year, -1, TYDateTo)
        SyteRoSalesComparisonByDepReportViewer.LocalReport.SetParameters(New ReportParameter("DateFrom", TYDateFrom.ToShortDateString))
        SyteRoSalesComparisonByDepReportViewer.LocalReport.SetParameters(New ReportParameter("DateTo", TYDateTo.ToShortDateString))
        SyteRoSalesComparisonByDepReportViewer.LocalReport.SetParameters(New ReportParameter("DateFromP", LYDateFrom.ToShortDateString))
        SyteRoSalesComparisonByDepReportViewer.LocalReport.SetParameters(New ReportParameter("DateToP", LYDateTo.ToShortDateString))

        ' Per row: 0 stock qty, 1 stock retail value, 2/3 qty LY/TY, 4/5 value LY/TY, 6/7 gross profit LY/TY.
        Dim rows As New SortedDictionary(Of String, Decimal())
        ' {0} takes a column prefix, giving its ID1 department column and ID4 season column.
        ' @DEPARTMENTS and @SEASONS must list codes each wrapped in single quotes, such as
        ' '10','12': code 10 matches '10', but code 1 does not, since '1' with its quotes is not
        ' in the text. The GROUP BY is added here, so the filter must end both queries.
        Dim filter As String = " AND POSITION('''' || {0}1 || '''' IN CAST(@DEPARTMENTS AS VARCHAR(8000))) > 0" &
            " AND POSITION('''' || {0}4 || '''' IN CAST(@SEASONS AS VARCHAR(8000))) > 0 GROUP BY ST_ID, {0}1"
        ' Each sum multiplies by -TD_SIGN, so a line with sign -1 adds and one with +1 subtracts;
        ' gross profit is the exclusive value less cost. The department label is the name and
        ' code, such as Shoes (12), or just (12) when no category row matches.
        Dim sqlSales As String = "SELECT MAX(ST_NAME) AS ST_NAME, MAX(COALESCE(C1.CT_NAME, '') || ' (' || TD_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, " &
            "SUM(-TD_SIGN * TD_QTY) AS TD_LINE_QTY, SUM(-TD_SIGN * TD_LINE_VALUE_EXCLUSIVE) AS TD_LINE_VALUE_EXCLUSIVE, SUM(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE - TD_COST_VALUE)) AS TD_GROSS_PROFIT " &
            "FROM SALES_TRANSACTION_HEADER JOIN SALES_TRANSACTION_DETAIL ON (TD_TYPE=TH_TYPE AND TD_STORE_ID=TH_STORE_ID AND TD_DOCUMENT_ID=TH_ID) " &
            "JOIN STORES ON (ST_ID=TH_STORE_ID) LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=TD_CATEGORY_ID1 AND C1.CT_TYPE='0') " &
            "WHERE TH_STORE_ID IN (@STORES) AND TH_TYPE IN (0,1,2,3,34,35)" &
            " AND (TH_TRANSACTION_DATE > @DATEFROM OR (TH_TRANSACTION_DATE = @DATEFROM AND TH_TRANSACTION_TIME >= @TIMEFROM))" &
            " AND (TH_TRANSACTION_DATE < @DATETO OR (TH_TRANSACTION_DATE = @DATETO AND TH_TRANSACTION_TIME <= @TIMETO))" &
            String.Format(filter, "TD_CATEGORY_ID")
        ' Stock includes quantity in transit. Retail value uses the pack price per unit for item
        ' type 1 and the product price otherwise, then takes out tax: 115 at a rate of 15 gives
        ' 100. It is rounded to two decimals per ledger row before summing.
        Dim sqlStock As String = "SELECT MAX(ST_NAME) AS ST_NAME, MAX(COALESCE(C1.CT_NAME, '') || ' (' || PM_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, " &
            "SUM(PL_QTYONHAND + PL_QTYINTRANSIT) AS QTYONHAND, SUM(CAST(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND + PL_QTYINTRANSIT) / PK_QTY " &
            "ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND + PL_QTYINTRANSIT) END, 0.0) * 100 / (100 + TX_RATE) AS NUMERIC(18,2))) AS PM_RETAILVALUE " &
            "FROM PRODUCTS JOIN TAX_CODES ON (TX_ID=PM_TAXCODE_ID) LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) " &
            "LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=PM_PRODUCTCODE AND PK_COSTINGPACK <> 0) " &
            "JOIN PRODUCT_LEDGER ON (PL_PRODUCTCODE=PM_PRODUCTCODE) JOIN STORES ON (ST_ID=PL_STORE_ID) " &
            "LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=PM_CATEGORY_ID1 AND C1.CT_TYPE='0') " &
            "WHERE PL_STORE_ID IN (@STORES) AND (PL_QTYONHAND + PL_QTYINTRANSIT) > 0.005 AND (PS_ALLOWEDIT <> 1)" &
            String.Format(filter, "PM_CATEGORY_ID")

        SyteRoMainForm.lblStatus.Text = "Loading sales comparison by department data"
        Application.DoEvents()
        Using conTrader As New FbConnection(My.Settings.CSTrader)
            conTrader.Open()
            ' The three reads share one connection and fill different slots of the same rows:
            ' stock into 0 and 1, last year into 2, 4 and 6, this year into 3, 5 and 7. The stock
            ' read passes no dates, so no date parameters are bound for it.
            ReadInto(New FbCommand(sqlStock, conTrader), rows, {0, 1})
            ReadInto(New FbCommand(sqlSales, conTrader), rows, {2, 4, 6}, LYDateFrom, LYDateTo)
            ReadInto(New FbCommand(sqlSales, conTrader), rows, {3, 5, 7}, TYDateFrom, TYDateTo)
        End Using

        ' Store totals: each row's eight figures are added to the store named before the tab,
        ' giving t below.
        Dim stores As New Dictionary(Of String, Decimal())
        For Each row In rows
            Dim strStore As String = row.Key.Split(vbTab)(0)
            If Not stores.ContainsKey(strStore) Then stores(strStore) = New Decimal(7) {}
            For i As Integer = 0 To 7
                stores(strStore)(i) += row.Value(i)
            Next
        Next

        ' Weeks in the period, counting both end days, with a minimum of one: 1 to 14 January is
        ' 14 days, or 2 weeks; a 3-day range gives 1, not 0.43.
        Dim weeks As Decimal = Math.Max(1D, (DateDiff(DateInterval.Day, TYDateFrom, TYDateTo) + 1) / 7D)
        Using conReport As New FbConnection(My.Settings.CSReports)
            conReport.Open()
            Using cmdClear As New FbCommand("delete from RPT_SALESCOMPARISONBYDEP", conReport)
                cmdClear.ExecuteNonQuery()
            End Using
            ' The values array built below is matched to these names by position, so both must
            ' keep the same 32 entries in the same order.
            Dim columns As String() = {"ST_NAME", "C1_CT_NAME_C1_CT_CODE", "QTYONHAND", "QTYONHAND_TOT", "PM_RETAILVALUE", "PM_RETAILVALUE_TOT",
                "TD_LINE_QTY_LY", "TD_LINE_QTY_TOT_LY", "TD_LINE_QTY", "TD_LINE_QTY_TOT", "WEEKLY_CLEARANCE", "SALES_QTY_VAR",
                "TD_LINE_VALUE_EXCLUSIVE_LY", "TD_LINE_VALUE_EXCLUSIVE_TOT_LY", "TD_LINE_CONT_EXCLUSIVE_LY", "TD_LINE_CONT_EXCLUSIVE_TOT_LY",
                "TD_LINE_VALUE_EXCLUSIVE", "TD_LINE_VALUE_EXCLUSIVE_TOT", "TD_LINE_CONT_EXCLUSIVE", "TD_LINE_CONT_EXCLUSIVE_TOT",
                "TD_GROSS_PROFIT_LY", "TD_GROSS_PROFIT_TOT_LY", "TD_GROSS_PROFIT", "TD_GROSS_PROFIT_TOT", "TD_GROSS_PROFIT_PERCENT_LY", "TD_GROSS_PROFIT_PERCENT",
                "PM_RETAILVALUE_CONT", "PM_RETAILVALUE_CONT_TOT", "TD_LINE_VALUE_COMP", "TD_LINE_VALUE_COMP_TOT", "TD_LINE_CONT_COMP", "TD_LINE_CONT_COMP_TOT"}
            Dim cmdInsert As New FbCommand("INSERT INTO RPT_SALESCOMPARISONBYDEP (" & String.Join(", ", columns) & ") values(@" & String.Join(", @", columns) & ")", conReport)
            For Each row In rows
                Dim names As String() = row.Key.Split(vbTab)
                Dim v As Decimal() = row.Value
                Dim t As Decimal() = stores(names(0))
                ' Worked figures: 20 sold this year over 2 weeks with 30 in stock gives a weekly
                ' clearance of 10 / 50 = 20.00%, and 120 against 100 last year gives a quantity
                ' variation of 20.00%. Contribution is a department's share of its store total, so
                ' the _TOT contributions are 100% unless the total is zero. The last pairs are
                ' value growth and the change in share, where 30% this year less 25% gives 5.00%.
                Dim values As String() = {names(0), names(1), Qty(v(0)), Qty(t(0)), Cur(v(1)), Cur(t(1)),
                    Qty(v(2)), Qty(t(2)), Qty(v(3)), Qty(t(3)), Pct(Div(v(3) / weeks, v(3) + v(0))), Pct(Growth(v(3), v(2))),
                    Cur(v(4)), Cur(t(4)), Pct(Div(v(4), t(4))), Pct(Div(t(4), t(4))),
                    Cur(v(5)), Cur(t(5)), Pct(Div(v(5), t(5))), Pct(Div(t(5), t(5))),
                    Cur(v(6)), Cur(t(6)), Cur(v(7)), Cur(t(7)), Pct(Div(v(6), v(4))), Pct(Div(v(7), v(5))),
                    Pct(Div(v(1), t(1))), Pct(Div(t(1), t(1))), Pct(Growth(v(5), v(4))), Pct(Growth(t(5), t(4))),
                    Pct(Div(v(5), t(5)) - Div(v(4), t(4))), Pct(Div(t(5), t(5)) - Div(t(4), t(4)))}
                ' Every value is passed as formatted text, and the parameters are rebuilt for each
                ' row.
                cmdInsert.Parameters.Clear()
                For i As Integer = 0 To columns.Length - 1
                    cmdInsert.Parameters.AddWithValue("@" & columns(i), values(i))
                Next
                cmdInsert.ExecuteNonQuery()
            Next
        End Using

        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()
        Me.RPT_SALESCOMPARISONBYDEPTableAdapter.Fill(Me.DSSyteRo.RPT_SALESCOMPARISONBYDEP)
        Me.SyteRoSalesComparisonByDepReportViewer.RefreshReport()
    End Sub

    ''' <summary>
    ''' Adds each result row's columns after the store and department names into that row's
    ''' figures at the given places.
    ''' </summary>
    Private Sub ReadInto(command As FbCommand, rows As SortedDictionary(Of String, Decimal()), places As Integer(), Optional dateFrom As Date = Nothing, Optional dateTo As Date = Nothing)
        ' Each call needs a new command, because @STORES is replaced in its text, parameters are
        ' added to it and it is disposed at the end.
        command.CommandText = command.CommandText.Replace("@STORES", SyteRoInventoryReplenishmentReportForm.AddInListParameters(command, "STORE", SyteRoSelectionForm.TraStoreID))
        command.Parameters.AddWithValue("@DEPARTMENTS", SyteRoSelectionForm.TraDepartmentID)
        command.Parameters.AddWithValue("@SEASONS", SyteRoSelectionForm.TraSeasonID)
        ' An omitted dateTo holds Date's default value, so only the sales calls bind the date and
        ' time parameters. The times are passed as the selection form holds them.
        If dateTo <> Nothing Then
            command.Parameters.AddWithValue("@DATEFROM", dateFrom)
            command.Parameters.AddWithValue("@DATETO", dateTo)
            command.Parameters.AddWithValue("@TIMEFROM", SyteRoSelectionForm.TimeFrom)
            command.Parameters.AddWithValue("@TIMETO", SyteRoSelectionForm.TimeTo)
        End If
        Using reader As FbDataReader = command.ExecuteReader()
            Do While reader.Read()
                Dim strStore As String = reader.GetString(0)
                ' The listed prefixes are removed from store names, so names that differ only by
                ' them share one key and their figures are added together.
                For Each prefix In {"PELTEVO @ ", "MELVILIA ", "ART "}
                    strStore = strStore.Replace(prefix, "")
                Next
                Dim key As String = strStore & vbTab & reader.GetString(1)
                ' New Decimal(7) {} has an upper bound of 7, so each row gets the eight zeroed
                ' slots described above.
                If Not rows.ContainsKey(key) Then rows(key) = New Decimal(7) {}
                For i As Integer = 0 To places.Length - 1
                    ' Result columns from index 2 onward map to places in order; a NULL sum leaves
                    ' its slot unchanged.
                    If Not reader.IsDBNull(i + 2) Then rows(key)(places(i)) += CDec(reader(i + 2))
                Next
            Loop
        End Using
        command.Dispose()
    End Sub

    Private Function Div(a As Decimal, b As Decimal) As Decimal
        Return If(b = 0, 0, a / b)
    End Function

    ''' <summary>
    ''' Gives zero when either side is zero, so growth from 0 to 50 shows 0.00%; otherwise 150
    ''' against 100 gives 0.5.
    ''' </summary>
    Private Function Growth(a As Decimal, b As Decimal) As Decimal
        Return If(a = 0 Or b = 0, 0, a / b - 1)
    End Function

    ''' <summary>
    ''' Two decimals in the current culture's percent format, so 0.2 shows as 20.00%.
    ''' </summary>
    Private Function Pct(a As Decimal) As String
        Return FormatPercent(a, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
    End Function

    ''' <summary>
    ''' Whole numbers with a leading digit, no parentheses and no grouping, so 1234.6 becomes 1235.
    ''' </summary>
    Private Function Qty(a As Decimal) As String
        Return FormatNumber(a, 0, TriState.True, TriState.False, TriState.False)
    End Function

    ''' <summary>
    ''' Currency in the current culture with no decimals, grouped digits and no parentheses for
    ''' negatives, so 1234.4 becomes $1,234 under US English.
    ''' </summary>
    Private Function Cur(a As Decimal) As String
        Return FormatCurrency(a, 0, TriState.True, TriState.False, TriState.True)
    End Function

End Class
