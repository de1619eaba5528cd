Imports Microsoft.Reporting.WinForms
Imports FirebirdSql.Data.FirebirdClient

''' <summary>
''' Form that builds a per-store sales comparison in the RPT_SALESCOMPARISON table of the reports
''' database and shows it in a report viewer. Load works in five passes, in order: insert one row
''' per selected store, fill this year's sales, fill last year's sales, fill stock values, then
''' compute totals and year-on-year changes. Every pass after the first updates rows by store name,
''' so the insert pass must run first. Progress and status text go to controls on SyteRoMainForm
''' throughout, and FormClosing empties the table again.
''' </summary>
Public Class SyteRoSalesComparisonReportForm

    Private Const V As Integer = 1

    ''' <summary>
    ''' Empties the shared report table when the form closes, so the next Load starts with no rows.
    ''' A failure here is only shown in a message box, and the close still goes ahead. Afterwards
    ''' the adapter and binding source are disposed, and the main form's progress bar and status
    ''' label go back to their idle state: maximum 100, value 0 and "Ready.".
    ''' </summary>
    Private Sub SyteRoSalesComparisonReportForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim conn As New FbConnection(My.Settings.CSReports)
        Dim command As New FbCommand
        Try
            ' The delete runs on its own short-lived connection to the reports database, opened
            ' inside the Try, so a failed open is reported by the same message box as a failed
            ' delete.
            conn.Open()
            command.Connection = conn
            command.CommandText = "delete from RPT_SALESCOMPARISON"
            command.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            ' Close and Dispose are in Finally, so the connection is released whether or not the
            ' delete succeeded.
            conn.Close()
            conn.Dispose()
        End Try
        ' The table adapter and binding source are disposed here because the form is going away.
        ' The error paths of the update passes in Load dispose the same two objects.
        RPT_SALESCOMPARISONTableAdapter.Dispose()
        RPT_SALESCOMPARISONBindingSource.Dispose()
        ' Puts the shared progress bar back to its default range of 0 to 100, so the next screen
        ' that uses it starts from an empty bar. DoEvents lets the main form repaint before this
        ' form closes.
        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Builds the whole report inside Load, on the UI thread. Selections arrive from
    ''' SyteRoSelectionForm as strings and are joined into SQL text. Every figure is stored in the
    ''' report table as formatted text, and later passes read that text back with CDec and CDbl.
    ''' Parsing therefore depends on the current culture's number, percent and currency formats
    ''' matching the formats written earlier in the same run.
    ''' </summary>
    Private Sub SyteRoSalesComparisonReportForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim SelectedStore As String
        ' The six column strings start empty and get values only when My.Settings.SelectDB equals
        ' one of the database names tested below. For any other setting they keep the empty
        ' string.
        Dim ColTD_LINE_QTY = ""
        Dim ColTD_LINE_VALUE_EXCLUSIVE = ""
        Dim ColTD_GROSS_PROFIT = ""
        Dim ColTD_GROSS_PROFIT_PERCENT = ""
        Dim QTYCOL = ""
        Dim PERCENTCOL = ""

        ' SelectedStore, TYSeason and TYDepartment are placed verbatim inside SQL IN (...) lists.
        ' Each must already be a comma-separated list of IDs written as SQL literals, such as
        ' 3,7,12.
        SelectedStore = SyteRoSelectionForm.TraStoreID
        Dim LYDateFrom As String
        Dim LYDateTo As String
        ' Dates arrive as strings and are parsed with CDate before being reformatted to yyyy-MM-dd
        ' for the queries, so they must be parseable in the current culture. Times are compared as
        ' text with TH_TRANSACTION_TIME, exactly as given.
        Dim TYDateFrom As String = SyteRoSelectionForm.DateFrom
        Dim TYDateTo As String = SyteRoSelectionForm.DateTo
        Dim TYTimeFrom = SyteRoSelectionForm.TimeFrom
        Dim TYTimeTo = SyteRoSelectionForm.TimeTo
        Dim TYSeason = SyteRoSelectionForm.TraSeasonID
        Dim TYDepartment = SyteRoSelectionForm.TraDepartmentID
        ' The last-year window is the selected range moved back one calendar year. DateAdd clamps
        ' the day when the target month is shorter. The Date result is stored as a string in the
        ' current culture and read back with CDate by the last-year query. That query still uses
        ' this year's start and end times.
        LYDateFrom = DateAdd(DateInterval.Year, -1, SyteRoSelectionForm.DateFrom)
        LYDateTo = DateAdd(DateInterval.Year, -1, SyteRoSelectionForm.DateTo)
        Dim ColLINETOTAL_PER_TEMP As String
        Dim ColTD_GROSS_PROFIT_TOTT_TEMP As String
        Dim ColTD_GROSS_PROFIT_PERCENT_TOTT_TEMP As String

        ' The this-year and last-year range strings are passed unchanged as report parameters. The
        ' report shows them in whatever text form the selection form and the Date-to-string
        ' conversion produced. Each parameter is set on the local report with a separate call.
        Dim params1 = New ReportParameter("DateFrom", TYDateFrom)
        Dim params2 = New ReportParameter("DateTo", TYDateTo)
        Dim params3 = New ReportParameter("DateFromP", LYDateFrom)
        Dim params4 = New ReportParameter("DateToP", LYDateTo)
        SyteRoSalesComparisonReportViewer.LocalReport.SetParameters(params1)
        SyteRoSalesComparisonReportViewer.LocalReport.SetParameters(params2)
        SyteRoSalesComparisonReportViewer.LocalReport.SetParameters(params3)
        SyteRoSalesComparisonReportViewer.LocalReport.SetParameters(params4)

        ' Picks a set of column strings according to the configured database name. Three of the
        ' tested names receive identical values.
        If My.Settings.SelectDB = "Peltevo" Then
            ColTD_LINE_QTY = "33"
            ColTD_LINE_VALUE_EXCLUSIVE = "36"
            ColTD_GROSS_PROFIT = "43"
            ColTD_GROSS_PROFIT_PERCENT = "22"
            QTYCOL = "49"
            PERCENTCOL = "1"
        ElseIf My.Settings.SelectDB = "MELVILIA" Then
            ColTD_LINE_QTY = "1"
            ColTD_LINE_VALUE_EXCLUSIVE = "0"
            ColTD_GROSS_PROFIT = "0"
            ColTD_GROSS_PROFIT_PERCENT = "0"
            QTYCOL = "0"
            PERCENTCOL = "1"
        ElseIf My.Settings.SelectDB = "VELDAZA" Then
            ColTD_LINE_QTY = "1"
            ColTD_LINE_VALUE_EXCLUSIVE = "0"
            ColTD_GROSS_PROFIT = "0"
            ColTD_GROSS_PROFIT_PERCENT = "0"
            QTYCOL = "0"
            PERCENTCOL = "1"
        ElseIf My.Settings.SelectDB = "TALLALOR" Then
            ColTD_LINE_QTY = "1"
            ColTD_LINE_VALUE_EXCLUSIVE = "0"
            ColTD_GROSS_PROFIT = "0"
            ColTD_GROSS_PROFIT_PERCENT = "0"
            QTYCOL = "0"
            PERCENTCOL = "1"
        ElseIf My.Settings.SelectDB = "ART" Then
            ColTD_LINE_QTY = "21"
            ColTD_LINE_VALUE_EXCLUSIVE = "20"
            ColTD_GROSS_PROFIT = "0"
            ColTD_GROSS_PROFIT_PERCENT = "0"
            QTYCOL = "0"
            PERCENTCOL = "1"
        End If

        ' Removes rows left by any earlier run before new ones are inserted. The later passes
        ' update by store name, so a leftover row with the same name would also be updated. This
        ' block has no Catch, and the open comes before the Try. An open or delete failure
        ' therefore leaves Load at once, and none of the passes below run.
        SyteRoMainForm.lblStatus.Text = "Clearing sales comparison data."
        ' DoEvents lets the main form repaint its status label while this long synchronous Load
        ' runs on the UI thread. It also handles any other pending UI messages at that point.
        Application.DoEvents()
        Dim connRpt As New FbConnection(My.Settings.CSReports)
        Dim commandRpt As New FbCommand
        connRpt.Open()
        Try
            commandRpt.Connection = connRpt
            commandRpt.CommandText = "delete from RPT_SALESCOMPARISON"
            commandRpt.ExecuteNonQuery()
        Finally
            connRpt.Close()
            connRpt.Dispose()
        End Try

        ' PrgMainX is a countdown shown in the status text. Each pass resets it and decrements it
        ' once per processed row.
        Dim PrgMainX As Integer
        Dim ColST_NAME As String
        Dim ColST_STORE_SIZE As String
        Dim ColTD_LINE_QTYX As String
        ' The running totals start at zero because the totals pass adds every report row into
        ' them. The _TOTT change values are assigned before they are read in that pass, so they
        ' need no starting value.
        Dim ColTD_LINE_QTY_TOT As Decimal = 0
        Dim ColTD_LINE_VALUE_EXCLUSIVEX As String
        Dim ColTD_LINE_VALUE_EXCLUSIVE_TOT As Decimal = 0
        Dim ColTD_GROSS_PROFITX As String
        Dim ColTD_GROSS_PROFIT_TOT As Decimal = 0
        Dim ColTD_GROSS_PROFIT_PERCENTX As String
        Dim ColTD_GROSS_PROFIT_PERCENT_TOT As Decimal = 0
        Dim ColTD_LINE_QTYPX As String
        Dim ColTD_LINE_QTY_TOTP As Decimal = 0
        Dim ColTD_LINE_VALUE_EXCLUSIVEPX As String
        Dim ColTD_LINE_VALUE_EXCLUSIVE_TOTP As Decimal = 0
        Dim ColTD_GROSS_PROFITPX As String
        Dim ColTD_GROSS_PROFIT_TOTP As Decimal = 0
        Dim ColTD_GROSS_PROFIT_PERCENTPX As String
        Dim ColTD_GROSS_PROFIT_PERCENT_TOTP As Decimal = 0
        Dim ColTD_LINE_QTYT As String
        Dim ColTD_LINE_QTY_TOTT As Decimal
        Dim ColTD_LINE_VALUE_EXCLUSIVET As String
        Dim ColTD_LINE_VALUE_EXCLUSIVE_TOTT As Decimal
        Dim ColTD_GROSS_PROFITT As String
        Dim ColTD_GROSS_PROFIT_TOTT As Decimal
        Dim ColTD_GROSS_PROFIT_PERCENTT As String
        Dim ColTD_GROSS_PROFIT_PERCENT_TOTT As Decimal
        Dim ColPM_COSTVALUE As String
        Dim ColPM_COSTVALUE_TOT As Decimal = 0
        Dim ColPM_RETAILVALUE As String
        Dim ColPM_RETAILVALUE_TOT As Decimal = 0
        Dim ColQTYONHAND As String
        Dim ColQTYONHAND_TOT As Decimal = 0
        Dim MONTH_DATE As Date
        Dim STARTYEAR As Integer
        Dim CURRMONTH As Long
        Dim TEMPCONVER3 As Decimal
        Dim TEMPCONVER2 As Decimal

        ' Finds a year start of 1 March. In January or February that start is in the previous
        ' calendar year, otherwise in the current one. CURRMONTH holds the day boundaries crossed
        ' from that start to now, so being nine days past the start gives 9. Both branches differ
        ' only in STARTYEAR.
        If Month(Now) = 1 Or Month(Now) = 2 Then
            STARTYEAR = Year(Now.Date) - 1
            MONTH_DATE = New Date(STARTYEAR, 3, 1)
            CURRMONTH = DateDiff(DateInterval.Day, MONTH_DATE, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        Else
            STARTYEAR = Year(Now.Date)
            MONTH_DATE = New Date(STARTYEAR, 3, 1)
            CURRMONTH = DateDiff(DateInterval.Day, MONTH_DATE, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        End If

        ' TEMPSTORERecCount sizes the progress bar for the store, sales and stock passes.
        ' TOTALSRecCount sizes it for the totals pass.
        Dim TEMPSTORERecCount As Integer = 0
        Dim TOTALSRecCount As Integer = 0

        ' Everything from here to the report fill sits inside one Try whose Finally always resets
        ' the progress bar and status text. A Return from any inner error handler still runs that
        ' Finally, but the report fill after it is skipped.
        Try
            SyteRoMainForm.lblStatus.Text = "Loading selected shop names."
            Application.DoEvents()

            ' First pass: one report row per selected store. The store query runs twice on the
            ' same command: once to count rows for the progress bar, once to read them. A data
            ' reader only moves forward and cannot be rewound.
            Using conn As New FbConnection(My.Settings.CSTrader)
                Dim command As New FbCommand
                Dim reader As FbDataReader
                conn.Open()
                Try
                    command.Connection = conn
                    ' Only stores whose ST_ID is in the selection list are inserted. The later
                    ' passes update existing rows and never insert, so only these stores can
                    ' appear in the report.
                    command.CommandText = "SELECT * FROM STORES " & _
                                       " WHERE ST_ID IN (" & SelectedStore & ")" & _
                                       " ORDER BY ST_NAME"

                    SyteRoMainForm.lblStatus.Text = "Counting shop names."
                    Application.DoEvents()

                    reader = command.ExecuteReader()
                    Do While (reader.Read())
                        ' This loop only counts rows. The reader must be closed before the command
                        ' runs again on the same connection.
                        TEMPSTORERecCount = TEMPSTORERecCount + 1
                    Loop
                    reader.Close()

                    ' The progress bar maximum is the store count. PrgMainX starts one higher
                    ' because it is decremented before it is shown, so with 4 stores the status
                    ' text shows <4>, <3>, <2> and then <1>.
                    SyteRoMainForm.PrgMain.Maximum = TEMPSTORERecCount
                    PrgMainX = TEMPSTORERecCount + 1

                    reader = command.ExecuteReader()

                    SyteRoMainForm.lblStatus.Text = "Loading shop data"
                    Application.DoEvents()

                    ' connRpt was disposed after the clearing delete, so new connection and
                    ' command objects are created here for the inserts. The Finally below releases
                    ' them.
                    connRpt = New FbConnection(My.Settings.CSReports)
                    commandRpt = New FbCommand
                    connRpt.Open()
                    ' Always call Read before accessing data.
                    Do While (reader.Read())
                        ' A null store name becomes "No Store". Otherwise the first of three
                        ' literal prefixes found in the name is removed. Because of ElseIf, only
                        ' one prefix is tried per name, and Replace removes every occurrence of
                        ' that prefix, not just a leading one.
                        Dim STST_NAME = reader.GetOrdinal("ST_NAME")
                        If reader.IsDBNull(STST_NAME) Then
                            ColST_NAME = "No Store"
                        Else
                            ColST_NAME = reader.Item(STST_NAME)

                            ' This normalisation is repeated in every later pass that reads store
                            ' names. The UPDATE statements match rows by ST_NAME, so a name
                            ' stripped differently in one pass would update no row.
                            If ColST_NAME.Contains("PELTEVO @ ") = True Then
                                ColST_NAME = Replace(ColST_NAME, "PELTEVO @ ", "")
                            ElseIf ColST_NAME.Contains("MELVILIA ") = True Then
                                ColST_NAME = Replace(ColST_NAME, "MELVILIA ", "")
                            ElseIf ColST_NAME.Contains("ART ") = True Then
                                ColST_NAME = Replace(ColST_NAME, "ART ", "")
                            End If
                        End If

                        ' A null store size defaults to "0". A non-null value becomes a string
                        ' through implicit conversion on assignment.
                        Dim ColST_STORE_SIZEX = reader.GetOrdinal("ST_STORE_SIZE")
                        If reader.IsDBNull(ColST_STORE_SIZEX) Then
                            ColST_STORE_SIZE = "0"
                        Else
                            ColST_STORE_SIZE = reader.Item(ColST_STORE_SIZEX)
                        End If

                        Try
                            commandRpt.Connection = connRpt
                            ' The same command object is reused for every insert. Clearing its
                            ' parameters first keeps each execution to exactly the two values set
                            ' here.
                            commandRpt.Parameters.Clear()
                            commandRpt.CommandText = "INSERT INTO RPT_SALESCOMPARISON (ST_NAME, ST_STORE_SIZE) values(@ST_NAME, @ST_STORE_SIZE)"
                            commandRpt.Parameters.AddWithValue("@ST_NAME", ColST_NAME)
                            commandRpt.Parameters.AddWithValue("@ST_STORE_SIZE", ColST_STORE_SIZE)
                            commandRpt.ExecuteNonQuery()

                            ' The bar advances one step per inserted store, matching the maximum
                            ' taken from the count above.
                            PrgMainX -= 1
                            SyteRoMainForm.lblStatus.Text = "Loading shop names and data. <" & PrgMainX & ">"
                            SyteRoMainForm.PrgMain.Value += 1
                            Application.DoEvents()

                        Catch ex As Exception
                            ' On an insert failure the store name and exception are shown, the
                            ' reader and store connection are closed, and Load returns. Stores
                            ' already inserted stay in the table, no later pass runs, and the
                            ' report is not filled. The Finally below still runs and releases the
                            ' report connection.
                            MessageBox.Show("Errors where detected in this line:" & vbNewLine & ColST_NAME & vbNewLine & ex.ToString(), _
                                            "Error", _
                                            MessageBoxButtons.OK, _
                                            MessageBoxIcon.Error, _
                                            MessageBoxDefaultButton.Button1)
                            reader.Close()
                            conn.Close()
                            conn.Dispose()
                            SyteRoMainForm.PrgMain.Value = 0
                            SyteRoMainForm.lblStatus.Text = "Ready."
                            Application.DoEvents()
                            Return
                        End Try
                    Loop
                    reader.Close()
                Finally
                    ' ClearPool discards the pooled physical connections for that connection's
                    ' string instead of keeping them for reuse, and ClearAllPools does the same
                    ' for every pool. Each pass ends this way, so the next pass opens fresh
                    ' connections.
                    FbConnection.ClearPool(connRpt)
                    connRpt.Close()
                    connRpt.Dispose()
                    FbConnection.ClearPool(conn)
                    conn.Close()
                    conn.Dispose()
                    commandRpt.Dispose()
                    command.Dispose()
                    FbConnection.ClearAllPools()
                    ' The bar goes back to 0, but its maximum stays at the store count for the
                    ' next pass.
                    SyteRoMainForm.PrgMain.Value = 0
                End Try
            End Using


            ' Second pass: this year's sales. Two connections stay open together, one reading the
            ' sales database and one writing to the report database, so each grouped store row is
            ' written while the reader is still open.
            Using conn As New FbConnection(My.Settings.CSTrader)
                Dim command As New FbCommand
                Dim reader As FbDataReader
                Using conn2 As New FbConnection(My.Settings.CSReports)
                    Dim command2 As New FbCommand With {.Connection = conn2}
                    conn2.Open()
                    conn.Open()
                    command.Connection = conn
                    ' Returns one row per store with matching sales (grouped by ST_NAME and ST_ID;
                    ' ORDER BY 8 is the ST_NAME column). Only ST_NAME, TD_LINE_QTY,
                    ' TD_LINE_VALUE_EXCLUSIVE and TD_GROSS_PROFIT are read. Amounts are multiplied
                    ' by -TD_SIGN, so lines with opposite signs offset each other. Gross profit is
                    ' the exclusive line value minus cost. Rows pass the date filter when they
                    ' fall after the start date, or on it from the start time on, and likewise up
                    ' to the end date and time. Department filters category 1 and season filters
                    ' category 4.
                    command.CommandText = "SELECT MAX(TT_NAME) AS TT_NAME, MAX(TH_TYPE) AS TH_TYPE, MAX(TH_TRANSACTION_DATE) AS TH_TRANSACTION_DATE, MAX(CAST(SUBSTRING(TH_TRANSACTION_DATE FROM 1 FOR 7) || '-01' AS DATE)) AS TH_TRANSACTION_MONTH, MAX(RG_NAME) AS RG_NAME, MAX(ST_NAME || ST_ID) AS ST_NAME_ST_ID, (ST_ID) AS ST_ID, (ST_NAME) AS ST_NAME, MAX(DC_NAME || DC_ID) AS DC_NAME_DC_ID, MAX(DC_ID) AS DC_ID, MAX(DC_NAME) AS DC_NAME, MAX(WK_NAME || (WK_STORE_ID * 10000 + WK_ID)) AS WK_NAME_WK_STORE_ID_WK_ID, MAX(WK_NAME) AS WK_NAME, MAX(US_NAME || (US_STORE_ID * 10000 + US_ID)) AS US_NAME_US_STORE_ID_US_ID, MAX(US_NAME) AS US_NAME, MAX(SR_NAME || (SR_STORE_ID * 10000 + SR_ID)) AS SR_NAME_SR_STORE_ID_SR_ID, MAX(SR_NAME) AS SR_NAME, MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, MAX(LC_NAME) AS LC_NAME, MAX(TH_ACCOUNTCODE) AS TH_ACCOUNTCODE, MAX(TH_CUSTOMER_NAME) AS TH_CUSTOMER_NAME, MAX(TH_CUSTOMER_NAME || ' (' || TH_ACCOUNTCODE || ')') AS TH_CUSTOMER_NAME_TH_ACCOUNTCODE, MAX(C1.CT_NAME || ' (' || TD_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, MAX(C2.CT_NAME || ' (' || TD_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, MAX(C3.CT_NAME || ' (' || TD_CATEGORY_ID3 || ')') AS C3_CT_NAME_C3_CT_CODE, MAX(C4.CT_NAME || ' (' || TD_CATEGORY_ID4 || ')') AS C4_CT_NAME_C4_CT_CODE, MAX(TD_CATEGORY_ID1) AS C1_CAT_CODE, MAX(TD_CATEGORY_ID2) AS C2_CAT_CODE, MAX(TD_CATEGORY_ID3) AS C3_CAT_CODE, MAX(TD_CATEGORY_ID4) AS C4_CAT_CODE, MAX(TD_PRODUCTCODE) AS TD_PRODUCTCODE, MAX(CASE CHAR_LENGTH(TD_SUB_TYPE1) WHEN 0 THEN TD_DESCRIPTION || ' ' || TD_SUB_TYPE1 || ' ' || TD_SUB_TYPE2 ELSE SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' || TD_SUB_TYPE1 || ' ' || TD_SUB_TYPE2 END) AS TD_DESCRIPTION, SUM(-TD_SIGN * TD_QTY) AS TD_LINE_QTY, SUM(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) - (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00)) AS TD_LINE_VALUE, SUM(-TD_SIGN * (CASE TH_TRANSACTION_TAX_TYPE WHEN 0 THEN TD_DISCOUNT_AMOUNT + (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00 ELSE TD_DISCOUNT_AMOUNT + TD_LINE_VALUE_EXCLUSIVE * 00.00 End )) AS TD_DISCOUNT_AMOUNT, SUM(-TD_SIGN * (TD_LINE_TAX - TD_LINE_TAX * 00.00)) AS TD_LINE_TAX, SUM(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00)) AS TD_LINE_VALUE_EXCLUSIVE, SUM(-TD_SIGN * TD_COST_VALUE) AS TD_COST_VALUE, SUM(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) - TD_COST_VALUE)) AS TD_GROSS_PROFIT, MIN(PL_QTYONHAND) AS PL_QTYONHAND FROM SALES_TRANSACTION_HEADER JOIN TRANSACTION_TYPES ON (TT_ID=TH_TYPE) LEFT OUTER JOIN STORES ON (ST_ID=TH_STORE_ID) LEFT OUTER JOIN REGIONS ON (RG_ID=ST_REGION_ID) LEFT OUTER JOIN WORKSTATION_SETUP ON (WK_ID=TH_WORKSTATION_ID AND WK_STORE_ID=TH_STORE_ID) LEFT OUTER JOIN USERS ON (US_ID=TH_USER_ID AND US_STORE_ID=TH_STORE_ID) LEFT OUTER JOIN DECORATORS ON (DC_ID=TH_DECORATOR_ID) Join SALES_TRANSACTION_DETAIL ON (TD_TYPE=TH_TYPE AND TD_STORE_ID=TH_STORE_ID AND TD_DOCUMENT_ID=TH_ID) LEFT OUTER JOIN LOCATIONS ON (LC_ID=TD_LOCATION_ID) LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID=TH_STORE_ID AND PL_PRODUCTCODE=TD_PRODUCTCODE AND PL_SUBTYPE1=TD_SUB_TYPE1 AND PL_SUBTYPE2 = TD_SUB_TYPE2 AND PL_LOCATION_ID=TD_LOCATION_ID) LEFT OUTER JOIN SALES_REPS ON (SR_ID=TD_SALESREP_ID AND SR_STORE_ID=TH_STORE_ID) LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=TD_CATEGORY_ID1 AND C1.CT_TYPE='0') LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=TD_CATEGORY_ID2 AND C2.CT_TYPE='1') LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=TD_CATEGORY_ID3 AND C3.CT_TYPE='2') LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=TD_CATEGORY_ID4 AND C4.CT_TYPE='3') WHERE TH_STORE_ID IN (" & SelectedStore & ")" & _
                                        " AND TH_TYPE IN (0,1,2,3,34,35)" & _
                                        " AND (TH_TRANSACTION_DATE > '" & Format(CDate(TYDateFrom), "yyyy-MM-dd") & "'" & _
                                        " OR (TH_TRANSACTION_DATE = '" & Format(CDate(TYDateFrom), "yyyy-MM-dd") & "' AND TH_TRANSACTION_TIME >= '" & TYTimeFrom & "'))" & _
                                        " AND (TH_TRANSACTION_DATE < '" & Format(CDate(TYDateTo), "yyyy-MM-dd") & "'" & _
                                        " OR (TH_TRANSACTION_DATE = '" & Format(CDate(TYDateTo), "yyyy-MM-dd") & "' AND TH_TRANSACTION_TIME <= '" & TYTimeTo & "'))" & _
                                        " AND TD_CATEGORY_ID1 IN (" & TYDepartment & ")" & _
                                        " AND TD_CATEGORY_ID4 IN (" & TYSeason & ")" & _
                                        " GROUP BY ST_NAME, ST_ID ORDER BY 8"
                    ' The countdown and bar restart from the store count of the first pass, since
                    ' this query also yields at most one row per store.
                    PrgMainX = SyteRoMainForm.PrgMain.Maximum
                    SyteRoMainForm.PrgMain.Value = 0
                    reader = command.ExecuteReader()
                    SyteRoMainForm.lblStatus.Text = "Loading sales comparison data"
                    Application.DoEvents()
                    ' Always call Read before accessing data.
                    Do While (reader.Read())
                        ' Same name normalisation as the insert pass, so the UPDATE below finds
                        ' the row that pass created.
                        Dim STST_NAME = reader.GetOrdinal("ST_NAME")
                        If reader.IsDBNull(STST_NAME) Then
                            ColST_NAME = "No Store"
                        Else
                            ColST_NAME = reader.Item(STST_NAME)

                            If ColST_NAME.Contains("PELTEVO @ ") = True Then
                                ColST_NAME = Replace(ColST_NAME, "PELTEVO @ ", "")
                            ElseIf ColST_NAME.Contains("MELVILIA ") = True Then
                                ColST_NAME = Replace(ColST_NAME, "MELVILIA ", "")
                            ElseIf ColST_NAME.Contains("ART ") = True Then
                                ColST_NAME = Replace(ColST_NAME, "ART ", "")
                            End If
                        End If

                        ' A null quantity becomes "0". Any other quantity is formatted with no
                        ' decimals and no digit grouping, so 1234.0 becomes "1234".
                        Dim ColTD_LINE_QTYN = reader.GetOrdinal("TD_LINE_QTY")
                        If reader.IsDBNull(ColTD_LINE_QTYN) Then
                            ColTD_LINE_QTYX = "0"
                        Else
                            ColTD_LINE_QTYX = reader.Item(ColTD_LINE_QTYN)
                        End If
                        If ColTD_LINE_QTYX <> "0" Then
                            ColTD_LINE_QTYX = FormatNumber(ColTD_LINE_QTYX, 0, TriState.False, TriState.False, TriState.False)
                        End If

                        ' The exclusive line value is stored as a currency string rounded to whole
                        ' units, with digit grouping and a leading zero, all in the current
                        ' culture's currency format. A null stays the plain "0" and is not
                        ' formatted.
                        Dim ColTD_LINE_VALUE_EXCLUSIVEN = reader.GetOrdinal("TD_LINE_VALUE_EXCLUSIVE")
                        If reader.IsDBNull(ColTD_LINE_VALUE_EXCLUSIVEN) Then
                            ColTD_LINE_VALUE_EXCLUSIVEX = "0"
                        Else
                            ColTD_LINE_VALUE_EXCLUSIVEX = reader.Item(ColTD_LINE_VALUE_EXCLUSIVEN)
                        End If
                        If ColTD_LINE_VALUE_EXCLUSIVEX <> "0" Then
                            ColTD_LINE_VALUE_EXCLUSIVEX = FormatCurrency(ColTD_LINE_VALUE_EXCLUSIVEX, 0, TriState.True, TriState.False, TriState.True)
                        End If

                        ' Gross profit is first rounded to two decimals. Unlike the other columns
                        ' it then always goes through FormatCurrency, so even a null is stored as
                        ' a currency-formatted zero rather than "0".
                        Dim ColTD_GROSS_PROFITN = reader.GetOrdinal("TD_GROSS_PROFIT")
                        If reader.IsDBNull(ColTD_GROSS_PROFITN) Then
                            ColTD_GROSS_PROFITX = "0"

                        Else
                            ColTD_GROSS_PROFITX = reader.Item(ColTD_GROSS_PROFITN)
                            ColTD_GROSS_PROFITX = FormatNumber(CDbl(ColTD_GROSS_PROFITX), 2)
                        End If
                        ColTD_GROSS_PROFITX = FormatCurrency(ColTD_GROSS_PROFITX, 0, TriState.True, TriState.False, TriState.True)
                        ' Gross profit / line value
                        If CDec(ColTD_LINE_VALUE_EXCLUSIVEX) = 0 Then
                            TEMPCONVER3 = CDec(0)
                        Else
                            TEMPCONVER3 = CDec(ColTD_GROSS_PROFITX) / CDec(ColTD_LINE_VALUE_EXCLUSIVEX)
                        End If
                        ColTD_GROSS_PROFIT_PERCENTX = FormatPercent(TEMPCONVER3, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString

                        ' A "NaN" result is replaced by a fixed zero string written with a comma
                        ' decimal separator.
                        If ColTD_GROSS_PROFIT_PERCENTX = "NaN" Then
                            ColTD_GROSS_PROFIT_PERCENTX = "0,00%"
                        End If

                        '------------------------------------ update the database ------------------------------------
                        Try
                            command2.Parameters.Clear()
                            ' Writes this year's figures and also sets every last-year and change
                            ' column to '0'. Stores with no last-year sales are then left holding
                            ' numeric text in those columns, which the totals pass parses with
                            ' CDec and CDbl. Only stores that appear in this result are written,
                            ' so a store with no sales in the period keeps only what the insert
                            ' wrote.
                            command2.CommandText = "UPDATE RPT_SALESCOMPARISON SET TD_LINE_QTY=@TD_LINE_QTY, TD_LINE_VALUE_EXCLUSIVE=@TD_LINE_VALUE_EXCLUSIVE, TD_GROSS_PROFIT=@TD_GROSS_PROFIT, TD_GROSS_PROFIT_PERCENT=@TD_GROSS_PROFIT_PERCENT, TD_LINE_QTYP='0', TD_LINE_VALUE_EXCLUSIVEP='0', TD_GROSS_PROFITP='0', TD_GROSS_PROFIT_PERCENTP='0', TD_LINE_QTYT='0', TD_LINE_VALUE_EXCLUSIVET='0', TD_GROSS_PROFITT='0', TD_GROSS_PROFIT_PERCENTT='0' WHERE ST_NAME=@ST_NAME"
                            command2.Parameters.AddWithValue("@TD_LINE_QTY", ColTD_LINE_QTYX)
                            command2.Parameters.AddWithValue("@TD_LINE_VALUE_EXCLUSIVE", ColTD_LINE_VALUE_EXCLUSIVEX)
                            command2.Parameters.AddWithValue("@TD_GROSS_PROFIT", ColTD_GROSS_PROFITX)
                            command2.Parameters.AddWithValue("@TD_GROSS_PROFIT_PERCENT", ColTD_GROSS_PROFIT_PERCENTX)
                            ' ST_NAME is the only key. If two stores normalise to the same name,
                            ' both rows receive the figures of whichever store is read last.
                            command2.Parameters.AddWithValue("@ST_NAME", ColST_NAME)
                            command2.ExecuteNonQuery()

                            ' One bar step per store row written, matching the store-count
                            ' maximum.
                            PrgMainX -= 1
                            SyteRoMainForm.lblStatus.Text = "Loading sales comparison data. <" & PrgMainX & ">"
                            SyteRoMainForm.PrgMain.Value += 1
                            Application.DoEvents()

                        Catch ex As Exception
                            ' Any update failure ends Load the same way in every pass. The store
                            ' name and exception are shown; the pass's reader, connections and
                            ' commands are closed or disposed; the adapter and binding source are
                            ' disposed; and Return skips everything after this point except the
                            ' outer Finally.
                            MessageBox.Show("Errors where detected in this line:" & vbNewLine & ColST_NAME & vbNewLine & ex.ToString(), _
                                            "Error", _
                                            MessageBoxButtons.OK, _
                                            MessageBoxIcon.Error, _
                                            MessageBoxDefaultButton.Button1)
                            reader.Close()
                            FbConnection.ClearPool(conn)
                            conn.Close()
                            conn.Dispose()
                            FbConnection.ClearPool(conn2)
                            conn2.Close()
                            conn2.Dispose()
                            command.Dispose()
                            command2.Dispose()
                            RPT_SALESCOMPARISONTableAdapter.Dispose()
                            RPT_SALESCOMPARISONBindingSource.Dispose()
                            SyteRoMainForm.PrgMain.Value = 0
                            SyteRoMainForm.lblStatus.Text = "Ready."
                            Application.DoEvents()
                            Return
                        End Try
                    Loop
                    ' The report connection is taken out of the pool and closed here, inside its
                    ' Using. Then the reader and the sales connection are closed, so each pass
                    ' leaves no connection open for the next.
                    FbConnection.ClearPool(conn2)
                    conn2.Close()
                    conn2.Dispose()
                End Using
                reader.Close()
                FbConnection.ClearPool(conn)
                conn.Close()
                conn.Dispose()
                command.Dispose()
                FbConnection.ClearAllPools()
                SyteRoMainForm.PrgMain.Value = 0
            End Using


            ' Third pass: last year's sales. It is built like the previous pass but writes only
            ' the P columns. For stores missing from this result it relies on the previous pass
            ' having already set those columns to '0'.
            Using conn As New FbConnection(My.Settings.CSTrader)
                Dim command As New FbCommand
                Dim reader As FbDataReader
                Using conn2 As New FbConnection(My.Settings.CSReports)
                    Dim command2 As New FbCommand With {.Connection = conn2}
                    conn2.Open()
                    conn.Open()
                    command.Connection = conn
                    ' The query matches this year's except for the shifted last-year dates. The
                    ' start and end times are still TYTimeFrom and TYTimeTo.
                    command.CommandText = "SELECT MAX(TT_NAME) AS TT_NAME, MAX(TH_TYPE) AS TH_TYPE, MAX(TH_TRANSACTION_DATE) AS TH_TRANSACTION_DATE, MAX(CAST(SUBSTRING(TH_TRANSACTION_DATE FROM 1 FOR 7) || '-01' AS DATE)) AS TH_TRANSACTION_MONTH, MAX(RG_NAME) AS RG_NAME, MAX(ST_NAME || ST_ID) AS ST_NAME_ST_ID, (ST_ID) AS ST_ID, (ST_NAME) AS ST_NAME, MAX(DC_NAME || DC_ID) AS DC_NAME_DC_ID, MAX(DC_ID) AS DC_ID, MAX(DC_NAME) AS DC_NAME, MAX(WK_NAME || (WK_STORE_ID * 10000 + WK_ID)) AS WK_NAME_WK_STORE_ID_WK_ID, MAX(WK_NAME) AS WK_NAME, MAX(US_NAME || (US_STORE_ID * 10000 + US_ID)) AS US_NAME_US_STORE_ID_US_ID, MAX(US_NAME) AS US_NAME, MAX(SR_NAME || (SR_STORE_ID * 10000 + SR_ID)) AS SR_NAME_SR_STORE_ID_SR_ID, MAX(SR_NAME) AS SR_NAME, MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, MAX(LC_NAME) AS LC_NAME, MAX(TH_ACCOUNTCODE) AS TH_ACCOUNTCODE, MAX(TH_CUSTOMER_NAME) AS TH_CUSTOMER_NAME, MAX(TH_CUSTOMER_NAME || ' (' || TH_ACCOUNTCODE || ')') AS TH_CUSTOMER_NAME_TH_ACCOUNTCODE, MAX(C1.CT_NAME || ' (' || TD_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, MAX(C2.CT_NAME || ' (' || TD_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, MAX(C3.CT_NAME || ' (' || TD_CATEGORY_ID3 || ')') AS C3_CT_NAME_C3_CT_CODE, MAX(C4.CT_NAME || ' (' || TD_CATEGORY_ID4 || ')') AS C4_CT_NAME_C4_CT_CODE, MAX(TD_CATEGORY_ID1) AS C1_CAT_CODE, MAX(TD_CATEGORY_ID2) AS C2_CAT_CODE, MAX(TD_CATEGORY_ID3) AS C3_CAT_CODE, MAX(TD_CATEGORY_ID4) AS C4_CAT_CODE, MAX(TD_PRODUCTCODE) AS TD_PRODUCTCODE, MAX(CASE CHAR_LENGTH(TD_SUB_TYPE1) WHEN 0 THEN TD_DESCRIPTION || ' ' || TD_SUB_TYPE1 || ' ' || TD_SUB_TYPE2 ELSE SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' || TD_SUB_TYPE1 || ' ' || TD_SUB_TYPE2 END) AS TD_DESCRIPTION, SUM(-TD_SIGN * TD_QTY) AS TD_LINE_QTY, SUM(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) - (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00)) AS TD_LINE_VALUE, SUM(-TD_SIGN * (CASE TH_TRANSACTION_TAX_TYPE WHEN 0 THEN TD_DISCOUNT_AMOUNT + (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00 ELSE TD_DISCOUNT_AMOUNT + TD_LINE_VALUE_EXCLUSIVE * 00.00 End )) AS TD_DISCOUNT_AMOUNT, SUM(-TD_SIGN * (TD_LINE_TAX - TD_LINE_TAX * 00.00)) AS TD_LINE_TAX, SUM(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00)) AS TD_LINE_VALUE_EXCLUSIVE, SUM(-TD_SIGN * TD_COST_VALUE) AS TD_COST_VALUE, SUM(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE - TD_LINE_VALUE_EXCLUSIVE * 00.00) - TD_COST_VALUE)) AS TD_GROSS_PROFIT, MIN(PL_QTYONHAND) AS PL_QTYONHAND FROM SALES_TRANSACTION_HEADER JOIN TRANSACTION_TYPES ON (TT_ID=TH_TYPE) LEFT OUTER JOIN STORES ON (ST_ID=TH_STORE_ID) LEFT OUTER JOIN REGIONS ON (RG_ID=ST_REGION_ID) LEFT OUTER JOIN WORKSTATION_SETUP ON (WK_ID=TH_WORKSTATION_ID AND WK_STORE_ID=TH_STORE_ID) LEFT OUTER JOIN USERS ON (US_ID=TH_USER_ID AND US_STORE_ID=TH_STORE_ID) LEFT OUTER JOIN DECORATORS ON (DC_ID=TH_DECORATOR_ID) Join SALES_TRANSACTION_DETAIL ON (TD_TYPE=TH_TYPE AND TD_STORE_ID=TH_STORE_ID AND TD_DOCUMENT_ID=TH_ID) LEFT OUTER JOIN LOCATIONS ON (LC_ID=TD_LOCATION_ID) LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID=TH_STORE_ID AND PL_PRODUCTCODE=TD_PRODUCTCODE AND PL_SUBTYPE1=TD_SUB_TYPE1 AND PL_SUBTYPE2 = TD_SUB_TYPE2 AND PL_LOCATION_ID=TD_LOCATION_ID) LEFT OUTER JOIN SALES_REPS ON (SR_ID=TD_SALESREP_ID AND SR_STORE_ID=TH_STORE_ID) LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=TD_CATEGORY_ID1 AND C1.CT_TYPE='0') LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=TD_CATEGORY_ID2 AND C2.CT_TYPE='1') LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=TD_CATEGORY_ID3 AND C3.CT_TYPE='2') LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=TD_CATEGORY_ID4 AND C4.CT_TYPE='3') WHERE TH_STORE_ID IN (" & SelectedStore & ")" & _
                                    " AND TH_TYPE IN (0,1,2,3,34,35)" & _
                                    " AND (TH_TRANSACTION_DATE > '" & Format(CDate(LYDateFrom), "yyyy-MM-dd") & "'" & _
                                    " OR (TH_TRANSACTION_DATE = '" & Format(CDate(LYDateFrom), "yyyy-MM-dd") & "' AND TH_TRANSACTION_TIME >= '" & TYTimeFrom & "'))" & _
                                    " AND (TH_TRANSACTION_DATE < '" & Format(CDate(LYDateTo), "yyyy-MM-dd") & "'" & _
                                    " OR (TH_TRANSACTION_DATE = '" & Format(CDate(LYDateTo), "yyyy-MM-dd") & "' AND TH_TRANSACTION_TIME <= '" & TYTimeTo & "'))" & _
                                    " AND TD_CATEGORY_ID1 IN (" & TYDepartment & ")" & _
                                    " AND TD_CATEGORY_ID4 IN (" & TYSeason & ")" & _
                                    " GROUP BY ST_NAME, ST_ID ORDER BY 8"

                    SyteRoMainForm.lblStatus.Text = "Counting sales comparison last year rows."
                    Application.DoEvents()
                    ' The countdown and bar again start from the store count, since this query
                    ' also returns at most one row per store.
                    PrgMainX = SyteRoMainForm.PrgMain.Maximum
                    SyteRoMainForm.PrgMain.Value = 0
                    reader = command.ExecuteReader()
                    SyteRoMainForm.lblStatus.Text = "Loading sales comparison last year data"
                    Application.DoEvents()

                    ' Always call Read before accessing data.
                    Do While reader.Read()
                        Dim STST_NAME = reader.GetOrdinal("ST_NAME")
                        If reader.IsDBNull(STST_NAME) Then
                            ColST_NAME = "No Store"
                        Else
                            ColST_NAME = reader.Item(STST_NAME)

                            If ColST_NAME.Contains("PELTEVO @ ") = True Then
                                ColST_NAME = Replace(ColST_NAME, "PELTEVO @ ", "")
                            ElseIf ColST_NAME.Contains("MELVILIA ") = True Then
                                ColST_NAME = Replace(ColST_NAME, "MELVILIA ", "")
                            ElseIf ColST_NAME.Contains("ART ") = True Then
                                ColST_NAME = Replace(ColST_NAME, "ART ", "")
                            End If
                        End If

                        ' Last-year quantity follows the same rule as this year's: "0" for null,
                        ' otherwise whole units with no grouping.
                        Dim ColTD_LINE_QTYN = reader.GetOrdinal("TD_LINE_QTY")
                        If reader.IsDBNull(ColTD_LINE_QTYN) Then
                            ColTD_LINE_QTYPX = "0"
                        Else
                            ColTD_LINE_QTYPX = reader.Item(ColTD_LINE_QTYN)
                        End If
                        If ColTD_LINE_QTYPX <> "0" Then
                            ColTD_LINE_QTYPX = FormatNumber(ColTD_LINE_QTYPX, 0, TriState.False, TriState.False, TriState.False)
                        End If

                        ' Last-year line value becomes a whole-unit currency string, and a null
                        ' stays the plain "0" that the margin check below looks for.
                        Dim ColTD_LINE_VALUE_EXCLUSIVEN = reader.GetOrdinal("TD_LINE_VALUE_EXCLUSIVE")
                        If reader.IsDBNull(ColTD_LINE_VALUE_EXCLUSIVEN) Then
                            ColTD_LINE_VALUE_EXCLUSIVEPX = "0"

                        Else
                            ColTD_LINE_VALUE_EXCLUSIVEPX = reader.Item(ColTD_LINE_VALUE_EXCLUSIVEN)
                        End If
                        If ColTD_LINE_VALUE_EXCLUSIVEPX <> "0" Then
                            ColTD_LINE_VALUE_EXCLUSIVEPX = FormatCurrency(ColTD_LINE_VALUE_EXCLUSIVEPX, 0, TriState.True, TriState.False, TriState.True)
                        End If

                        ' In this pass gross profit goes straight to FormatCurrency without the
                        ' two-decimal rounding step of the this-year pass. A null becomes a
                        ' currency-formatted zero.
                        Dim ColTD_GROSS_PROFITN = reader.GetOrdinal("TD_GROSS_PROFIT")
                        If reader.IsDBNull(ColTD_GROSS_PROFITN) Then
                            ColTD_GROSS_PROFITPX = "0"

                        Else
                            ColTD_GROSS_PROFITPX = reader.Item(ColTD_GROSS_PROFITN)
                        End If
                        ColTD_GROSS_PROFITPX = FormatCurrency(ColTD_GROSS_PROFITPX, 0, TriState.True, TriState.False, TriState.True)

                        ' Gross profit / line value, avoiding a division by 0
                        If ColTD_LINE_VALUE_EXCLUSIVEPX = "0" Or ColTD_LINE_VALUE_EXCLUSIVEPX = "R0" Or ColTD_LINE_VALUE_EXCLUSIVEPX = "R 0" Then
                            TEMPCONVER2 = CDec(0)
                        Else
                            TEMPCONVER2 = CDec(ColTD_GROSS_PROFITPX) / CDec(ColTD_LINE_VALUE_EXCLUSIVEPX)
                        End If

                        ColTD_GROSS_PROFIT_PERCENTPX = FormatPercent(TEMPCONVER2, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString

                        If ColTD_GROSS_PROFIT_PERCENTPX = "NaN" Then
                            ColTD_GROSS_PROFIT_PERCENTPX = "0,00%"
                        End If
                        '------------------------------------ update the database ------------------------------------

                        Try
                            ' Only the last-year columns are written. The this-year and change
                            ' columns set by the previous pass are left as they are.
                            command2.Parameters.Clear()
                            command2.CommandText = "UPDATE RPT_SALESCOMPARISON SET TD_LINE_QTYP=@TD_LINE_QTYP, TD_LINE_VALUE_EXCLUSIVEP=@TD_LINE_VALUE_EXCLUSIVEP, TD_GROSS_PROFITP=@TD_GROSS_PROFITP, TD_GROSS_PROFIT_PERCENTP=@TD_GROSS_PROFIT_PERCENTP WHERE ST_NAME=@ST_NAME"
                            command2.Parameters.AddWithValue("@TD_LINE_QTYP", ColTD_LINE_QTYPX)
                            command2.Parameters.AddWithValue("@TD_LINE_VALUE_EXCLUSIVEP", ColTD_LINE_VALUE_EXCLUSIVEPX)
                            command2.Parameters.AddWithValue("@TD_GROSS_PROFITP", ColTD_GROSS_PROFITPX)
                            command2.Parameters.AddWithValue("@TD_GROSS_PROFIT_PERCENTP", ColTD_GROSS_PROFIT_PERCENTPX)
                            command2.Parameters.AddWithValue("@ST_NAME", ColST_NAME)
                            command2.ExecuteNonQuery()

                            PrgMainX -= 1
                            SyteRoMainForm.lblStatus.Text = "Loading sales comparison last year data. <" & PrgMainX & ">"
                            SyteRoMainForm.PrgMain.Value += 1
                            Application.DoEvents()

                        Catch ex As Exception
                            MessageBox.Show("Errors where detected in this line:" & vbNewLine & ColST_NAME & vbNewLine & ex.ToString(), _
                                            "Error", _
                                            MessageBoxButtons.OK, _
                                            MessageBoxIcon.Error, _
                                            MessageBoxDefaultButton.Button1)
                            reader.Close()
                            FbConnection.ClearPool(conn)
                            conn.Close()
                            conn.Dispose()
                            FbConnection.ClearPool(conn2)
                            conn2.Close()
                            conn2.Dispose()
                            command.Dispose()
                            command2.Dispose()
                            RPT_SALESCOMPARISONTableAdapter.Dispose()
                            RPT_SALESCOMPARISONBindingSource.Dispose()
                            SyteRoMainForm.PrgMain.Value = 0
                            SyteRoMainForm.lblStatus.Text = "Ready."
                            Application.DoEvents()
                            Return
                        End Try
                    Loop
                    FbConnection.ClearPool(conn2)
                    conn2.Close()
                    conn2.Dispose()
                End Using
                reader.Close()
                FbConnection.ClearPool(conn)
                conn.Close()
                conn.Dispose()
                command.Dispose()
                FbConnection.ClearAllPools()
                SyteRoMainForm.PrgMain.Value = 0
            End Using


            ' Fourth pass: stock values per store. Unlike the sales passes, this query has no
            ' store, department or season filter, so it returns rows for all stores with stock.
            ' Rows whose normalised name matches no report row update nothing.
            Using conn As New FbConnection(My.Settings.CSTrader)
                Dim command As New FbCommand
                Dim reader As FbDataReader
                Using conn2 As New FbConnection(My.Settings.CSReports)
                    Dim command2 As New FbCommand With {.Connection = conn2}
                    conn2.Open()
                    conn.Open()
                    command.Connection = conn
                    ' Rows are grouped per store (ORDER BY 6 is ST_NAME). Only products with
                    ' positive on-hand plus in-transit stock count, and only when their status has
                    ' PS_ALLOWEDIT other than 1. PM_COSTVALUE is the current cost price times that
                    ' stock, divided by the pack quantity. PM_RETAILVALUE is the selling price
                    ' (the pack price for item type 1) times stock. The CASE on the constant 0
                    ' always takes the branch that scales it by 100 / (100 + TX_RATE) and casts to
                    ' two decimals, so a retail amount of 115 at a rate of 15 becomes 100.
                    command.CommandText = "SELECT MAX(PM_PRODUCTCODE) AS PM_PRODUCTCODE, MAX(CASE STRLEN(COALESCE(PXC_COLOUR_DESCRIPTION, '')) WHEN 0 THEN PM_DESCRIPTION || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') ELSE SUBSTR(PM_DESCRIPTION,1,30) || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') END) AS PM_DESCRIPTION, MAX('SPNAME' || ' (' || 'SPCODE' || ')') AS SP_NAME_SP_ACCOUNTCODE, MAX('SPNAME') AS SP_NAME, MAX('SPCODE') AS SP_ACCOUNTCODE, (ST_NAME) AS ST_NAME, MAX(ST_NAME || ST_ID) AS ST_NAME_ST_ID, MAX(COALESCE(PM_CURRENTCOSTPRICE, 0.0)) AS PM_CURRENTCOSTPRICE, MAX(PM_ITEMTYPE) AS PM_ITEMTYPE, MAX(COALESCE(PK_QTY, 1)) AS PK_QTY, MAX(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE ELSE PM_STDSELLINGPRICE END, 0.0)) AS PM_SELLINGPRICE, SUM(COALESCE(PL_QTYONPURCHASEORDER, 0.0)) AS PL_QTYONPURCHASEORDER, SUM(COALESCE((PL_QTYONHAND + PL_QTYINTRANSIT), 0.0)) AS QTYONHAND, SUM(COALESCE(PM_CURRENTCOSTPRICE * ((PL_QTYONHAND + PL_QTYINTRANSIT)), 0.0) / COALESCE(PK_QTY, 1.0)) AS PM_COSTVALUE, SUM(CASE 0 WHEN 0 THEN CAST(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * ((PL_QTYONHAND + PL_QTYINTRANSIT)) / PK_QTY ELSE PM_STDSELLINGPRICE * ((PL_QTYONHAND + PL_QTYINTRANSIT))END, 0.0) * 100 / (100 + TX_RATE) AS NUMERIC(18,2)) ELSE COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * ((PL_QTYONHAND + PL_QTYINTRANSIT)) / PK_QTY ELSE PM_STDSELLINGPRICE * ((PL_QTYONHAND + PL_QTYINTRANSIT)) END, 0.0) END) AS PM_RETAILVALUE, SUM(COALESCE(PL_SALES_QTY_MTD, 0.0)) AS PL_SALES_QTY_MTD, SUM(COALESCE(PL_SALES_QTY_YTD, 0.0)) AS PL_SALES_QTY_YTD, MAX(LC_NAME) AS LC_NAME, MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, MAX(C1.CT_NAME || ' (' || PM_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, MAX(C2.CT_NAME || ' (' || PM_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, MAX(C3.CT_NAME || ' (' || PM_CATEGORY_ID3 || ')') AS C3_CT_NAME_C3_CT_CODE, MAX(C4.CT_NAME || ' (' || PM_CATEGORY_ID4 || ')') AS C4_CT_NAME_C4_CT_CODE, MAX(PM_CATEGORY_ID1) AS C1_CAT_CODE, MAX(PM_CATEGORY_ID2) AS C2_CAT_CODE, MAX(PM_CATEGORY_ID3) AS C3_CAT_CODE, MAX(PM_CATEGORY_ID4) AS C4_CAT_CODE, MAX(COALESCE(PXC_COLOURCODE, '')) AS PXC_COLOURCODE, MAX(PXC_COLOUR_DESCRIPTION || ' - ' || PXC_COLOURCODE) AS COLOURNAME, MAX(COALESCE(PXS_SIZECODE, '')) AS PXS_SIZECODE, MAX(PXS_SIZE_DESCRIPTION || ' - ' || PXS_SIZECODE) AS SIZENAME, MAX(PS_ID) AS PS_ID, MAX(PS_NAME) AS PS_NAME, MAX(U1.UF_ID) AS U1_UF_ID, MAX(U1.UF_NAME) AS U1_UF_NAME, MAX(PB_NAME) AS PB_NAME, MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID FROM PRODUCTS JOIN TAX_CODES ON (TX_ID=PM_TAXCODE_ID) LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) /* LEFT OUTER JOIN PRODUCT_SUPPLIERS ON (PS_PRODUCTCODE=PM_PRODUCTCODE And PS_PRIMARY=1) LEFT OUTER JOIN SUPPLIERS ON (SP_ACCOUNTCODE=PS_SUPPLIERCODE) */ LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=PM_CATEGORY_ID1 And C1.CT_TYPE='0') LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=PM_CATEGORY_ID2 AND C2.CT_TYPE='1') LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=PM_CATEGORY_ID3 AND C3.CT_TYPE='2') LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=PM_CATEGORY_ID4 AND C4.CT_TYPE='3') LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=PM_PRODUCTCODE AND PK_COSTINGPACK <> 0) LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE And 1 = 0) LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE And 1 = 0) JOIN STORES ON (ST_ID Not in (-1)) LEFT OUTER JOIN PRODUCT_LOCATION ON (PLC_PRODUCTCODE=PM_PRODUCTCODE And PLC_LOCATION_ID in (-1)) LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID=ST_ID AND PL_PRODUCTCODE=PM_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE OR (PXC_COLOURCODE IS NULL AND PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE OR (PXS_SIZECODE IS NULL AND PL_SUBTYPE2='')) AND (PL_LOCATION_ID=PLC_LOCATION_ID OR (PLC_LOCATION_ID IS NULL AND PL_LOCATION_ID=0))) LEFT OUTER JOIN LOCATIONS ON (LC_ID=PLC_LOCATION_ID) LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) WHERE 1 = 1 AND (PL_QTYONHAND + PL_QTYINTRANSIT) > 0.005 AND (PS_ALLOWEDIT <> 1)" & _
                        " GROUP BY ST_NAME, ST_ID ORDER BY 6"
                    SyteRoMainForm.lblStatus.Text = "Counting sales comparison SOH."
                    Application.DoEvents()
                    ' The countdown restarts from the store count, although this query can return
                    ' more rows than there are report rows.
                    PrgMainX = SyteRoMainForm.PrgMain.Maximum
                    SyteRoMainForm.PrgMain.Value = 0
                    reader = command.ExecuteReader()
                    SyteRoMainForm.lblStatus.Text = "Loading sales comparison SOH."
                    Application.DoEvents()

                    ' Always call Read before accessing data.
                    Do While (reader.Read())
                        Dim STST_NAME = reader.GetOrdinal("ST_NAME")
                        If reader.IsDBNull(STST_NAME) Then
                            ColST_NAME = "No Store"
                        Else
                            ColST_NAME = reader.Item(STST_NAME)

                            If ColST_NAME.Contains("PELTEVO @ ") = True Then
                                ColST_NAME = Replace(ColST_NAME, "PELTEVO @ ", "")
                            ElseIf ColST_NAME.Contains("MELVILIA ") = True Then
                                ColST_NAME = Replace(ColST_NAME, "MELVILIA ", "")
                            ElseIf ColST_NAME.Contains("ART ") = True Then
                                ColST_NAME = Replace(ColST_NAME, "ART ", "")
                            End If
                        End If

                        ' Cost and retail values become whole-unit currency strings with grouping.
                        ' A null stays "0".
                        Dim ColPM_COSTVALUEN = reader.GetOrdinal("PM_COSTVALUE")
                        If reader.IsDBNull(ColPM_COSTVALUEN) Then
                            ColPM_COSTVALUE = "0"
                        Else
                            ColPM_COSTVALUE = reader.Item(ColPM_COSTVALUEN)
                        End If
                        If ColPM_COSTVALUE <> "0" Then
                            ColPM_COSTVALUE = FormatCurrency(ColPM_COSTVALUE, 0, TriState.True, TriState.False, TriState.True)
                        End If

                        Dim ColPM_RETAILVALUEN = reader.GetOrdinal("PM_RETAILVALUE")
                        If reader.IsDBNull(ColPM_RETAILVALUEN) Then
                            ColPM_RETAILVALUE = "0"
                        Else
                            ColPM_RETAILVALUE = reader.Item(ColPM_RETAILVALUEN)
                        End If
                        If ColPM_RETAILVALUE <> "0" Then
                            ColPM_RETAILVALUE = FormatCurrency(ColPM_RETAILVALUE, 0, TriState.True, TriState.False, TriState.True)
                        End If

                        ' Stock on hand is formatted like the sales quantities: no decimals and no
                        ' grouping.
                        Dim colQTYONHANDN = reader.GetOrdinal("QTYONHAND")
                        If reader.IsDBNull(colQTYONHANDN) Then
                            ColQTYONHAND = "0"
                        Else
                            ColQTYONHAND = reader.Item(colQTYONHANDN)
                        End If
                        If ColQTYONHAND <> "0" Then
                            ColQTYONHAND = FormatNumber(ColQTYONHAND, 0, Microsoft.VisualBasic.TriState.False, _
                                                          Microsoft.VisualBasic.TriState.False, _
                                                          Microsoft.VisualBasic.TriState.False)
                        End If
                        '------------------------------------ update the database ------------------------------------

                        Try
                            command2.Parameters.Clear()
                            ' Writes only the three stock columns, keyed by the normalised store
                            ' name, leaving the sales figures from the earlier passes in place.
                            command2.CommandText = "UPDATE RPT_SALESCOMPARISON " & _
                            "SET PM_COSTVALUE=@PM_COSTVALUE, PM_RETAILVALUE=@PM_RETAILVALUE, " & _
                            "QTYONHAND=@QTYONHAND WHERE ST_NAME=@ST_NAME"
                            command2.Parameters.AddWithValue("@PM_COSTVALUE", ColPM_COSTVALUE)
                            command2.Parameters.AddWithValue("@PM_RETAILVALUE", ColPM_RETAILVALUE)
                            command2.Parameters.AddWithValue("@QTYONHAND", ColQTYONHAND)
                            command2.Parameters.AddWithValue("@ST_NAME", ColST_NAME)
                            command2.ExecuteNonQuery()

                            PrgMainX -= 1
                            SyteRoMainForm.lblStatus.Text = "Loading sales comparison SOH. <" & PrgMainX & ">"
                            SyteRoMainForm.PrgMain.Value += 0
                            Application.DoEvents()

                        Catch ex As Exception
                            MessageBox.Show("Errors where detected in this line:" & vbNewLine & ColST_NAME & vbNewLine & ex.ToString(), _
                                            "Error", _
                                            MessageBoxButtons.OK, _
                                            MessageBoxIcon.Error, _
                                            MessageBoxDefaultButton.Button1)
                            reader.Close()
                            FbConnection.ClearPool(conn)
                            conn.Close()
                            conn.Dispose()
                            FbConnection.ClearPool(conn2)
                            conn2.Close()
                            conn2.Dispose()
                            command.Dispose()
                            command2.Dispose()
                            RPT_SALESCOMPARISONTableAdapter.Dispose()
                            RPT_SALESCOMPARISONBindingSource.Dispose()
                            SyteRoMainForm.PrgMain.Value = 0
                            SyteRoMainForm.lblStatus.Text = "Ready."
                            Application.DoEvents()
                            Return
                        End Try
                    Loop
                    FbConnection.ClearPool(conn2)
                    conn2.Close()
                    conn2.Dispose()
                End Using
                reader.Close()
                FbConnection.ClearPool(conn)
                conn.Close()
                conn.Dispose()
                command.Dispose()
                FbConnection.ClearAllPools()
                SyteRoMainForm.PrgMain.Value = 0
            End Using


            ' Fifth pass: totals and changes. Both connections point at the reports database. One
            ' reads RPT_SALESCOMPARISON while the other updates it row by row.
            Using conn As New FbConnection(My.Settings.CSReports)
                Dim command As New FbCommand
                Dim reader As FbDataReader
                Using conn2 As New FbConnection(My.Settings.CSReports)
                    Dim command2 As New FbCommand With {.Connection = conn2}
                    conn2.Open()
                    conn.Open()
                    command.Connection = conn
                    ' The totals loops read columns by position, so this column list must stay in
                    ' step with the GetString indexes. Indexes 1, 3, 5 and 7 are this year's
                    ' quantity, value, profit and margin; 9, 11, 13 and 15 are the same for last
                    ' year. GetString expects each of these to hold non-null text.
                    command.CommandText = "SELECT ST_NAME, " & _
                                          "TD_LINE_QTY, " & _
                                          "TD_LINE_QTY_TOT, " & _
                                          "TD_LINE_VALUE_EXCLUSIVE, " & _
                                          "TD_LINE_VALUE_EXCLUSIVE_TOT, " & _
                                          "TD_GROSS_PROFIT, " & _
                                          "TD_GROSS_PROFIT_TOT, " & _
                                          "TD_GROSS_PROFIT_PERCENT, " & _
                                          "TD_GROSS_PROFIT_PERCENT_TOT, " & _
                                          "TD_LINE_QTYP, " & _
                                          "TD_LINE_QTY_TOTP, " & _
                                          "TD_LINE_VALUE_EXCLUSIVEP, " & _
                                          "TD_LINE_VALUE_EXCLUSIVE_TOTP, " & _
                                          "TD_GROSS_PROFITP, " & _
                                          "TD_GROSS_PROFIT_TOTP, " & _
                                          "TD_GROSS_PROFIT_PERCENTP, " & _
                                          "TD_GROSS_PROFIT_PERCENT_TOTP, " & _
                                          "TD_LINE_QTYT, " & _
                                          "TD_LINE_QTY_TOTT, " & _
                                          "TD_LINE_VALUE_EXCLUSIVET, " & _
                                          "TD_LINE_VALUE_EXCLUSIVE_TOTT, " & _
                                          "TD_GROSS_PROFITT, " & _
                                          "TD_GROSS_PROFIT_TOTT, " & _
                                          "TD_GROSS_PROFIT_PERCENTT, " & _
                                          "TD_GROSS_PROFIT_PERCENT_TOTT, " & _
                                          "ST_STORE_SIZE " & _
                                          "FROM RPT_SALESCOMPARISON"
                    SyteRoMainForm.lblStatus.Text = "Counting report totals rows."
                    Application.DoEvents()
                    ' The first read of the table only sums figures. The per-row changes need the
                    ' finished totals, so they come in a second read.
                    reader = command.ExecuteReader()

                    ' Always call Read before accessing data.
                    Do While (reader.Read())

                        'gets the total number of records
                        TOTALSRecCount = TOTALSRecCount + 1

                        ' The quantity and currency strings written by the earlier passes are
                        ' parsed back with CDec in the current culture and added to the running
                        ' totals.
                        ColTD_LINE_QTY_TOT = ColTD_LINE_QTY_TOT + CDec(reader.GetString(1)) 'retrieve column from select statement
                        ColTD_LINE_VALUE_EXCLUSIVE_TOT = ColTD_LINE_VALUE_EXCLUSIVE_TOT + CDec(reader.GetString(3)) 'retrieve column from select statement
                        ColTD_GROSS_PROFIT_TOT = ColTD_GROSS_PROFIT_TOT + CDec(reader.GetString(5)) 'retrieve column from select statement
                        ColTD_LINE_QTY_TOTP = ColTD_LINE_QTY_TOTP + CDec(reader.GetString(9)) 'retrieve column from select statement
                        ColTD_LINE_VALUE_EXCLUSIVE_TOTP = ColTD_LINE_VALUE_EXCLUSIVE_TOTP + CDec(reader.GetString(11)) 'retrieve column from select statement
                        ColTD_GROSS_PROFIT_TOTP = ColTD_GROSS_PROFIT_TOTP + CDec(reader.GetString(13)) 'retrieve column from select statement
                        ' Each margin string loses its "%" before parsing, so the margin totals
                        ' are sums of per-store percentages. Margins of 25 and 30 add up to 55,
                        ' not to a weighted margin.
                        ColTD_GROSS_PROFIT_PERCENT_TOTP = ColTD_GROSS_PROFIT_PERCENT_TOTP + CDec(Replace(reader.GetString(15), "%", ""))
                        ColTD_GROSS_PROFIT_PERCENT_TOT = ColTD_GROSS_PROFIT_PERCENT_TOT + CDec(Replace(reader.GetString(7), "%", ""))
                    Loop
                    ' Overall margins come from the summed money columns, not from the summed
                    ' percentages. For example, 300 total profit on 1200 total value gives 0.25.
                    ' The result is held in a String variable, so the Decimal becomes text here
                    ' and FormatPercent reads it back below.
                    If ColTD_LINE_VALUE_EXCLUSIVE_TOT = 0 Then
                        ColLINETOTAL_PER_TEMP = "0"

                    Else
                        ColLINETOTAL_PER_TEMP = ColTD_GROSS_PROFIT_TOT / ColTD_LINE_VALUE_EXCLUSIVE_TOT
                    End If

                    ' The same overall margin for last year: 200 total profit on 1000 total value
                    ' gives 0.2.
                    If ColTD_LINE_VALUE_EXCLUSIVE_TOTP = 0 Then
                        ColTD_GROSS_PROFIT_TOTT_TEMP = "0"
                    Else
                        ColTD_GROSS_PROFIT_TOTT_TEMP = ColTD_GROSS_PROFIT_TOTP / ColTD_LINE_VALUE_EXCLUSIVE_TOTP
                    End If

                    ' The margin change is this year's overall margin minus last year's. A side
                    ' whose total value is zero counts as 0, and both being zero gives 0. For
                    ' example, 0.25 minus 0.2 gives 0.05, formatted below as 5.00%.
                    If ColTD_LINE_VALUE_EXCLUSIVE_TOT = 0 And ColTD_LINE_VALUE_EXCLUSIVE_TOTP = 0 Then
                        ColTD_GROSS_PROFIT_PERCENT_TOTT_TEMP = 0
                    Else
                        If ColTD_LINE_VALUE_EXCLUSIVE_TOT = 0 Then
                            ColTD_GROSS_PROFIT_PERCENT_TOTT_TEMP = 0 - (ColTD_GROSS_PROFIT_TOTP / ColTD_LINE_VALUE_EXCLUSIVE_TOTP)
                        Else
                            If ColTD_LINE_VALUE_EXCLUSIVE_TOTP = 0 Then
                                ColTD_GROSS_PROFIT_PERCENT_TOTT_TEMP = (ColTD_GROSS_PROFIT_TOT / ColTD_LINE_VALUE_EXCLUSIVE_TOT) - 0
                            Else
                                ColTD_GROSS_PROFIT_PERCENT_TOTT_TEMP = (ColTD_GROSS_PROFIT_TOT / ColTD_LINE_VALUE_EXCLUSIVE_TOT) - (ColTD_GROSS_PROFIT_TOTP / ColTD_LINE_VALUE_EXCLUSIVE_TOTP)
                            End If
                        End If
                    End If

                    ' FormatPercent multiplies by 100 and keeps two decimals, so 0.25 becomes
                    ' 25.00% in the culture's format.
                    ColLINETOTAL_PER_TEMP = FormatPercent(ColLINETOTAL_PER_TEMP, 2, Microsoft.VisualBasic.TriState.UseDefault, _
                                                    Microsoft.VisualBasic.TriState.UseDefault, _
                                                    Microsoft.VisualBasic.TriState.UseDefault)

                    '---------------------------------LY----------------------------
                    ColTD_GROSS_PROFIT_TOTT_TEMP = FormatPercent(ColTD_GROSS_PROFIT_TOTT_TEMP, 2, Microsoft.VisualBasic.TriState.UseDefault, _
                                                    Microsoft.VisualBasic.TriState.UseDefault, _
                                                    Microsoft.VisualBasic.TriState.UseDefault)
                    '---------------------------------LY----------------------------

                    ColTD_GROSS_PROFIT_PERCENT_TOTT_TEMP = FormatPercent(ColTD_GROSS_PROFIT_PERCENT_TOTT_TEMP, 2, Microsoft.VisualBasic.TriState.UseDefault, _
                                                    Microsoft.VisualBasic.TriState.UseDefault, _
                                                    Microsoft.VisualBasic.TriState.UseDefault)

                    ' These three report-wide margins go to the report as parameters rather than
                    ' into the table, since each is one value for the whole report.
                    Dim params5 = New ReportParameter("GPTOTPER", ColLINETOTAL_PER_TEMP)
                    Dim params6 = New ReportParameter("GPTOTPPER", ColTD_GROSS_PROFIT_TOTT_TEMP)
                    Dim params7 = New ReportParameter("GPTOTPERT", ColTD_GROSS_PROFIT_PERCENT_TOTT_TEMP)
                    SyteRoSalesComparisonReportViewer.LocalReport.SetParameters(params5)
                    SyteRoSalesComparisonReportViewer.LocalReport.SetParameters(params6)
                    SyteRoSalesComparisonReportViewer.LocalReport.SetParameters(params7)
                    ' The first reader is closed before the same query runs again on the same
                    ' connection.
                    reader.Close()

                    ' The bar now counts report rows instead of stores. PrgMainX starts one above
                    ' the count, as in the first pass.
                    SyteRoMainForm.PrgMain.Maximum = TOTALSRecCount
                    PrgMainX = TOTALSRecCount + 1
                    reader = command.ExecuteReader()
                    SyteRoMainForm.lblStatus.Text = "Loading report totals."
                    Application.DoEvents()

                    Do While (reader.Read())
                        ' The name is taken exactly as stored, already normalised, so the UPDATE
                        ' below matches the row it came from.
                        ColST_NAME = reader.GetString(0)

                        ' The change against last year is this year divided by last year, minus
                        ' one; the * 1 leaves the value as it is. For example, quantity 120
                        ' against 100 gives 0.2, later shown as 20.00%. If either stored figure is
                        ' the plain text "0", the change is set to "0,00" instead, which also
                        ' avoids dividing by a zero last-year quantity.
                        If reader.GetString(9) = "0" Or reader.GetString(1) = "0" Then
                            ColTD_LINE_QTYT = "0,00"
                        Else
                            ColTD_LINE_QTYT = CDbl(reader.GetString(1)) / CDbl(reader.GetString(9)) * 1 - 1
                        End If
                        ' The same ratio-minus-one rule applies to the currency strings, which
                        ' CDbl reads back. A value of 1200 against 1000 gives 0.2.
                        If reader.GetString(11) = "0" Or reader.GetString(3) = "0" Then
                            ColTD_LINE_VALUE_EXCLUSIVET = "0,00"
                        Else
                            ColTD_LINE_VALUE_EXCLUSIVET = CDbl(reader.GetString(3)) / CDbl(reader.GetString(11)) * 1 - 1
                        End If
                        If reader.GetString(13) = "0" Or reader.GetString(5) = "0" Then
                            ColTD_GROSS_PROFITT = "0,00"
                        Else
                            ColTD_GROSS_PROFITT = CDbl(reader.GetString(5)) / CDbl(reader.GetString(13)) * 1 - 1
                        End If

                        ' The margin change is in percentage points. Both stored margins lose
                        ' their "%" and are subtracted, so 25,00 minus 20,00 gives 5, later
                        ' written as 5,00 followed by "%". If either margin string is "0", the
                        ' change is "0,00".
                        ColTD_GROSS_PROFIT_PERCENTPX = reader.GetString(15)
                        If ColTD_GROSS_PROFIT_PERCENTPX.Contains("%") Then
                            ColTD_GROSS_PROFIT_PERCENTPX = Replace(ColTD_GROSS_PROFIT_PERCENTPX, "%", "")
                        End If

                        ColTD_GROSS_PROFIT_PERCENTX = reader.GetString(7)
                        If ColTD_GROSS_PROFIT_PERCENTX.Contains("%") Then
                            ColTD_GROSS_PROFIT_PERCENTX = Replace(ColTD_GROSS_PROFIT_PERCENTX, "%", "")
                        End If

                        If ColTD_GROSS_PROFIT_PERCENTPX = "0" Or ColTD_GROSS_PROFIT_PERCENTX = "0" Then
                            ColTD_GROSS_PROFIT_PERCENTT = "0,00"
                        Else
                            ColTD_GROSS_PROFIT_PERCENTT = CDbl(ColTD_GROSS_PROFIT_PERCENTX) - CDbl(ColTD_GROSS_PROFIT_PERCENTPX)
                        End If

                        ' The report-wide changes use the same ratio-minus-one rule on the running
                        ' totals. For example, total value 1200 against 1000 gives 0.2. They do
                        ' not depend on the current row, so every store row receives the same
                        ' report-wide values.
                        If ColTD_LINE_QTY_TOTP = 0 Or ColTD_LINE_QTY_TOT = 0 Then
                            ColTD_LINE_QTY_TOTT = CDec("0,00")
                        Else
                            ColTD_LINE_QTY_TOTT = ColTD_LINE_QTY_TOT / ColTD_LINE_QTY_TOTP * 1 - 1
                        End If
                        If ColTD_LINE_VALUE_EXCLUSIVE_TOTP = 0 Or ColTD_LINE_VALUE_EXCLUSIVE_TOT = 0 Then
                            ColTD_LINE_VALUE_EXCLUSIVE_TOTT = CDec("0,00")
                        Else
                            ColTD_LINE_VALUE_EXCLUSIVE_TOTT = ColTD_LINE_VALUE_EXCLUSIVE_TOT / ColTD_LINE_VALUE_EXCLUSIVE_TOTP * 1 - 1
                        End If
                        If ColTD_GROSS_PROFIT_TOTP = 0 Or ColTD_GROSS_PROFIT_TOT = 0 Then
                            ColTD_GROSS_PROFIT_TOTT = CDec("0,00")
                        Else
                            ColTD_GROSS_PROFIT_TOTT = ColTD_GROSS_PROFIT_TOT / ColTD_GROSS_PROFIT_TOTP * 1 - 1
                        End If
                        ' The report-wide margin change subtracts the two sums of per-store
                        ' percentages, so with sums of 55 and 45 it is 10.
                        ColTD_GROSS_PROFIT_PERCENT_TOTT = ColTD_GROSS_PROFIT_PERCENT_TOT - ColTD_GROSS_PROFIT_PERCENT_TOTP

                        ' The ratio changes are formatted with FormatPercent. The margin-point
                        ' changes use FormatNumber with a literal "%" appended, because they are
                        ' already in percentage points and must not be multiplied by 100 again.
                        Dim ColTD_LINE_QTY_TOTT_PER As String = FormatPercent(ColTD_LINE_QTY_TOTT, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                        Dim ColTD_LINE_VALUE_EXCLUSIVE_TOTT_PER As String = FormatPercent(ColTD_LINE_VALUE_EXCLUSIVE_TOTT, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                        Dim ColTD_GROSS_PROFIT_TOTT_PER As String = FormatPercent(ColTD_GROSS_PROFIT_TOTT, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                        Dim ColTD_GROSS_PROFIT_PERCENT_TOTT_NUM As String = FormatNumber(ColTD_GROSS_PROFIT_PERCENT_TOTT, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                        ColTD_GROSS_PROFIT_PERCENT_TOTT_NUM = ColTD_GROSS_PROFIT_PERCENT_TOTT_NUM & "%"

                        ' The per-row changes are either a Double converted to text or the string
                        ' "0,00". FormatPercent reads them back, so "0,00" becomes a zero percent
                        ' under a comma-decimal culture.
                        ColTD_LINE_QTYT = FormatPercent(ColTD_LINE_QTYT, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                        ColTD_LINE_VALUE_EXCLUSIVET = FormatPercent(ColTD_LINE_VALUE_EXCLUSIVET, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                        ColTD_GROSS_PROFITT = FormatPercent(ColTD_GROSS_PROFITT, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                        ColTD_GROSS_PROFIT_PERCENTT = FormatNumber(ColTD_GROSS_PROFIT_PERCENTT, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                        ColTD_GROSS_PROFIT_PERCENTT = ColTD_GROSS_PROFIT_PERCENTT & "%"

                        ' The quantity totals are rounded to whole numbers in place, going through
                        ' a formatted string and back with CDec. This overwrites the running
                        ' totals. Repeating it on later rows changes nothing once they are whole
                        ' numbers, but from the second row on, the report-wide ratios above use
                        ' the rounded totals.
                        ColTD_LINE_QTY_TOT = CDec(FormatNumber(ColTD_LINE_QTY_TOT, 0, Microsoft.VisualBasic.TriState.UseDefault, _
                                        Microsoft.VisualBasic.TriState.UseDefault, _
                                        Microsoft.VisualBasic.TriState.UseDefault))

                        ' The money totals are formatted into separate string variables, leaving
                        ' the Decimal totals unchanged for the next row's calculations.
                        Dim ColTD_LINE_VALUE_EXCLUSIVE_TOT_CUR As String = FormatCurrency(ColTD_LINE_VALUE_EXCLUSIVE_TOT, 0, TriState.True, TriState.False, TriState.True)

                        Dim ColTD_GROSS_PROFIT_TOT_CUR As String = FormatCurrency(ColTD_GROSS_PROFIT_TOT, 0, TriState.True, TriState.False, TriState.True)

                        ColTD_LINE_QTY_TOTP = CDec(FormatNumber(ColTD_LINE_QTY_TOTP, 0, Microsoft.VisualBasic.TriState.UseDefault, _
                                        Microsoft.VisualBasic.TriState.UseDefault, _
                                        Microsoft.VisualBasic.TriState.UseDefault))

                        Dim ColTD_LINE_VALUE_EXCLUSIVE_TOTP_CUR As String = FormatCurrency(ColTD_LINE_VALUE_EXCLUSIVE_TOTP, 0, TriState.True, TriState.False, TriState.True)

                        Dim ColTD_GROSS_PROFIT_TOTP_CUR As String = FormatCurrency(ColTD_GROSS_PROFIT_TOTP, 0, TriState.True, TriState.False, TriState.True)

                        Try
                            command2.Parameters.Clear()
                            ' Writes this row's own changes together with the totals and
                            ' report-wide changes, which are the same on every row, matching on
                            ' the stored store name.
                            command2.CommandText = "update RPT_SALESCOMPARISON set TD_LINE_QTY_TOT=@TD_LINE_QTY_TOT, TD_LINE_VALUE_EXCLUSIVE_TOT=@TD_LINE_VALUE_EXCLUSIVE_TOT, TD_GROSS_PROFIT_TOT=@TD_GROSS_PROFIT_TOT, TD_GROSS_PROFIT_PERCENT_TOT=@TD_GROSS_PROFIT_PERCENT_TOT, TD_LINE_QTY_TOTP=@TD_LINE_QTY_TOTP, TD_LINE_VALUE_EXCLUSIVE_TOTP=@TD_LINE_VALUE_EXCLUSIVE_TOTP, TD_GROSS_PROFIT_TOTP=@TD_GROSS_PROFIT_TOTP, TD_GROSS_PROFIT_PERCENT_TOTP=@TD_GROSS_PROFIT_PERCENT_TOTP, TD_LINE_QTYT=@TD_LINE_QTYT, TD_LINE_VALUE_EXCLUSIVET=@TD_LINE_VALUE_EXCLUSIVET, TD_GROSS_PROFITT=@TD_GROSS_PROFITT, TD_GROSS_PROFIT_PERCENTT=@TD_GROSS_PROFIT_PERCENTT, TD_LINE_QTY_TOTT=@TD_LINE_QTY_TOTT, TD_LINE_VALUE_EXCLUSIVE_TOTT=@TD_LINE_VALUE_EXCLUSIVE_TOTT, TD_GROSS_PROFIT_TOTT=@TD_GROSS_PROFIT_TOTT, TD_GROSS_PROFIT_PERCENT_TOTT=@TD_GROSS_PROFIT_PERCENT_TOTT WHERE ST_NAME =@ST_NAME"
                            command2.Parameters.AddWithValue("@TD_LINE_QTY_TOT", CStr(ColTD_LINE_QTY_TOT))
                            command2.Parameters.AddWithValue("@TD_LINE_VALUE_EXCLUSIVE_TOT", ColTD_LINE_VALUE_EXCLUSIVE_TOT_CUR)
                            command2.Parameters.AddWithValue("@TD_GROSS_PROFIT_TOT", ColTD_GROSS_PROFIT_TOT_CUR)
                            ' The margin sums are written with CStr, as plain numbers without a
                            ' "%" sign.
                            command2.Parameters.AddWithValue("@TD_GROSS_PROFIT_PERCENT_TOT", CStr(ColTD_GROSS_PROFIT_PERCENT_TOT))
                            command2.Parameters.AddWithValue("@TD_LINE_QTY_TOTP", CStr(ColTD_LINE_QTY_TOTP))
                            command2.Parameters.AddWithValue("@TD_LINE_VALUE_EXCLUSIVE_TOTP", ColTD_LINE_VALUE_EXCLUSIVE_TOTP_CUR)
                            command2.Parameters.AddWithValue("@TD_GROSS_PROFIT_TOTP", ColTD_GROSS_PROFIT_TOTP_CUR)
                            command2.Parameters.AddWithValue("@TD_GROSS_PROFIT_PERCENT_TOTP", CStr(ColTD_GROSS_PROFIT_PERCENT_TOTP))
                            command2.Parameters.AddWithValue("@TD_LINE_QTYT", ColTD_LINE_QTYT)
                            command2.Parameters.AddWithValue("@TD_LINE_VALUE_EXCLUSIVET", ColTD_LINE_VALUE_EXCLUSIVET)
                            command2.Parameters.AddWithValue("@TD_GROSS_PROFITT", ColTD_GROSS_PROFITT)
                            command2.Parameters.AddWithValue("@TD_GROSS_PROFIT_PERCENTT", ColTD_GROSS_PROFIT_PERCENTT)
                            command2.Parameters.AddWithValue("@TD_LINE_QTY_TOTT", ColTD_LINE_QTY_TOTT_PER)
                            command2.Parameters.AddWithValue("@TD_LINE_VALUE_EXCLUSIVE_TOTT", ColTD_LINE_VALUE_EXCLUSIVE_TOTT_PER)
                            command2.Parameters.AddWithValue("@TD_GROSS_PROFIT_TOTT", ColTD_GROSS_PROFIT_TOTT_PER)
                            command2.Parameters.AddWithValue("@TD_GROSS_PROFIT_PERCENT_TOTT", ColTD_GROSS_PROFIT_PERCENT_TOTT_NUM)
                            command2.Parameters.AddWithValue("@ST_NAME", ColST_NAME)
                            command2.ExecuteNonQuery()

                            ' One bar step per report row, matching the maximum set from
                            ' TOTALSRecCount.
                            PrgMainX -= 1
                            SyteRoMainForm.lblStatus.Text = "Loading report totals. <" & PrgMainX & ">"
                            SyteRoMainForm.PrgMain.Value += 1
                            Application.DoEvents()

                        Catch ex As Exception
                            MessageBox.Show("Errors where detected in this line:" & vbNewLine & ColST_NAME & vbNewLine & ex.ToString(), _
                                            "Error", _
                                            MessageBoxButtons.OK, _
                                            MessageBoxIcon.Error, _
                                            MessageBoxDefaultButton.Button1)
                            reader.Close()
                            FbConnection.ClearPool(conn)
                            conn.Close()
                            conn.Dispose()
                            FbConnection.ClearPool(conn2)
                            conn2.Close()
                            conn2.Dispose()
                            command.Dispose()
                            command2.Dispose()
                            RPT_SALESCOMPARISONTableAdapter.Dispose()
                            RPT_SALESCOMPARISONBindingSource.Dispose()
                            SyteRoMainForm.PrgMain.Value = 0
                            SyteRoMainForm.lblStatus.Text = "Ready."
                            Application.DoEvents()
                            Return
                        End Try
                    Loop
                    ' As in the earlier passes, the update connection is taken out of the pool and
                    ' closed before the read side is released.
                    FbConnection.ClearPool(conn2)
                    conn2.Close()
                    conn2.Dispose()
                End Using
                reader.Close()
                FbConnection.ClearPool(conn)
                conn.Close()
                conn.Dispose()
                command.Dispose()
                FbConnection.ClearAllPools()
                SyteRoMainForm.PrgMain.Value = 0
            End Using
            ' Reached only when all five passes finish without an error handler returning.
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()
        Finally
            ' This Finally runs on normal completion, after a Return from any error handler, and
            ' when an exception escapes the passes. Each case leaves the bar at 0 of 100 with
            ' status "Ready.". An exception that escapes still leaves Load after this point, so
            ' the report fill below does not run.
            FbConnection.ClearAllPools()
            SyteRoMainForm.PrgMain.Maximum = 100
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()
        End Try

        Try
            ' Loads the finished report table into the typed dataset and redraws the viewer. This
            ' happens only when every pass completed, because each error handler returns before
            ' reaching it.
            Me.RPT_SALESCOMPARISONTableAdapter.Fill(Me.DSSyteRo.RPT_SALESCOMPARISON)

            Me.SyteRoSalesComparisonReportViewer.RefreshReport()
        Catch ex As Exception
            'lists every row in error and the column that caused the problem
            Dim ds As DataRow()
            ' On a fill failure the rows flagged with errors in the dataset table are collected.
            ' If there are none, the exception itself is shown. Otherwise each failing column name
            ' and its error text are written to the debug output and shown in a message box, one
            ' box per column.
            ds = DSSyteRo.RPT_SALESCOMPARISON.GetErrors()

            Debug.WriteLine("YourDataTable Errors:" & ds.Length)
            If ds.Length = 0 Then MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            For i As Integer = 0 To ds.Length - 1
                Dim ddc As DataColumn() = ds(i).GetColumnsInError()
                For Each dc As DataColumn In ddc
                    Debug.WriteLine(dc.ColumnName & ":" & ds(i).GetColumnError(dc))
                    MessageBox.Show("ColumnName: " & dc.ColumnName & " - " & ds(i).GetColumnError(dc))
                Next
            Next
        End Try

    End Sub

End Class
