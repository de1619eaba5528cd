' Builds the sales and margin by season report. On load, it reads stock and sales per season and
' store from the trader database. It then writes three summary tables into the reports database:
' all stores, stores not starting with PELTEVO, and PELTEVO stores. Finally it fills the dataset
' from those tables and renders the embedded report. LoadSeasonRows runs one stock query and four
' sales queries through AddSeasonRows, which sums each result into an eleven-value array per
' season and store. WriteSeasonTable then groups those arrays and inserts shares of totals,
' sell-off and cover as formatted text, and closing the form empties the tables again.
Imports FirebirdSql.Data.FirebirdClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SyteRoSalesMarginBySeasonReportForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DSSyteRo As SyteRo.DSSyteRo
    Friend WithEvents SyteRoSalesMarginBySeasonReportViewer As Microsoft.Reporting.WinForms.ReportViewer
    ''' <summary>
    ''' Each binding source points at one dataset table and is handed to the report as the data
    ''' source named DSSyteRo, DSSyteRoNPT or DSSyteRoPT, so those names must match the datasets in
    ''' the embedded report.
    ''' </summary>
    Friend WithEvents RPT_SALESMARGINBYSEASONBindingSource As BindingSource
    Friend WithEvents RPT_SALESMARGINBYSEASONNPTBindingSource As BindingSource
    Friend WithEvents RPT_SALESMARGINBYSEASONPTBindingSource As BindingSource
    Friend WithEvents RPT_SALESMARGINBYSEASONTableAdapter As SyteRo.DSSyteRoTableAdapters.RPT_SALESMARGINBYSEASONTableAdapter
    Friend WithEvents RPT_SALESMARGINBYSEASONNPTTableAdapter As SyteRo.DSSyteRoTableAdapters.RPT_SALESMARGINBYSEASONNPTTableAdapter
    Friend WithEvents RPT_SALESMARGINBYSEASONPTTableAdapter As SyteRo.DSSyteRoTableAdapters.RPT_SALESMARGINBYSEASONPTTableAdapter

    Private Const V As Integer = 1

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource2 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource3 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyteRoSalesMarginBySeasonReportForm))
        Me.SyteRoSalesMarginBySeasonReportViewer = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.DSSyteRo = New SyteRo.DSSyteRo()
        Me.RPT_SALESMARGINBYSEASONBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RPT_SALESMARGINBYSEASONTableAdapter = New SyteRo.DSSyteRoTableAdapters.RPT_SALESMARGINBYSEASONTableAdapter()
        Me.RPT_SALESMARGINBYSEASONNPTBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RPT_SALESMARGINBYSEASONNPTTableAdapter = New SyteRo.DSSyteRoTableAdapters.RPT_SALESMARGINBYSEASONNPTTableAdapter()
        Me.RPT_SALESMARGINBYSEASONPTBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RPT_SALESMARGINBYSEASONPTTableAdapter = New SyteRo.DSSyteRoTableAdapters.RPT_SALESMARGINBYSEASONPTTableAdapter()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPT_SALESMARGINBYSEASONBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPT_SALESMARGINBYSEASONNPTBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPT_SALESMARGINBYSEASONPTBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SyteRoSalesMarginBySeasonReportViewer
        '
        Me.SyteRoSalesMarginBySeasonReportViewer.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DSSyteRo"
        ReportDataSource1.Value = Me.RPT_SALESMARGINBYSEASONBindingSource
        ReportDataSource2.Name = "DSSyteRoNPT"
        ReportDataSource2.Value = Me.RPT_SALESMARGINBYSEASONNPTBindingSource
        ReportDataSource3.Name = "DSSyteRoPT"
        ReportDataSource3.Value = Me.RPT_SALESMARGINBYSEASONPTBindingSource
        Me.SyteRoSalesMarginBySeasonReportViewer.LocalReport.DataSources.Add(ReportDataSource1)
        Me.SyteRoSalesMarginBySeasonReportViewer.LocalReport.DataSources.Add(ReportDataSource2)
        Me.SyteRoSalesMarginBySeasonReportViewer.LocalReport.DataSources.Add(ReportDataSource3)
        Me.SyteRoSalesMarginBySeasonReportViewer.LocalReport.ReportEmbeddedResource = "SyteRo.SyteRoSalesMarginBySeasonReport.rdlc"
        Me.SyteRoSalesMarginBySeasonReportViewer.Location = New System.Drawing.Point(0, 0)
        Me.SyteRoSalesMarginBySeasonReportViewer.Name = "SyteRoSalesMarginBySeasonReportViewer"
        Me.SyteRoSalesMarginBySeasonReportViewer.Size = New System.Drawing.Size(815, 440)
        Me.SyteRoSalesMarginBySeasonReportViewer.TabIndex = 0
        '
        'DSSyteRo
        '
        Me.DSSyteRo.DataSetName = "DSSyteRo"
        Me.DSSyteRo.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RPT_SALESMARGINBYSEASONBindingSource
        '
        Me.RPT_SALESMARGINBYSEASONBindingSource.DataMember = "RPT_SALESMARGINBYSEASON"
        Me.RPT_SALESMARGINBYSEASONBindingSource.DataSource = Me.DSSyteRo
        '
        'RPT_SALESMARGINBYSEASONTableAdapter
        '
        Me.RPT_SALESMARGINBYSEASONTableAdapter.ClearBeforeFill = True
        '
        'RPT_SALESMARGINBYSEASONNPTBindingSource
        '
        Me.RPT_SALESMARGINBYSEASONNPTBindingSource.DataMember = "RPT_SALESMARGINBYSEASONNPT"
        Me.RPT_SALESMARGINBYSEASONNPTBindingSource.DataSource = Me.DSSyteRo
        '
        'RPT_SALESMARGINBYSEASONNPTTableAdapter
        '
        Me.RPT_SALESMARGINBYSEASONNPTTableAdapter.ClearBeforeFill = True
        '
        'RPT_SALESMARGINBYSEASONPTBindingSource
        '
        Me.RPT_SALESMARGINBYSEASONPTBindingSource.DataMember = "RPT_SALESMARGINBYSEASONPT"
        Me.RPT_SALESMARGINBYSEASONPTBindingSource.DataSource = Me.DSSyteRo
        '
        'RPT_SALESMARGINBYSEASONPTTableAdapter
        '
        Me.RPT_SALESMARGINBYSEASONPTTableAdapter.ClearBeforeFill = True
        '
        'SyteRoSalesMarginBySeasonReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 440)
        Me.Controls.Add(Me.SyteRoSalesMarginBySeasonReportViewer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SyteRoSalesMarginBySeasonReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sales and Margin by Season Report"
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPT_SALESMARGINBYSEASONBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPT_SALESMARGINBYSEASONNPTBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPT_SALESMARGINBYSEASONPTBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private Sub SyteRoSalesMarginBySeasonReportForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Dates go through CStr, so the report shows them in the current culture's date format.
        SyteRoSalesMarginBySeasonReportViewer.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("DateFrom", CStr(SyteRoSelectionForm.DateFrom)))
        SyteRoSalesMarginBySeasonReportViewer.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("DateTo", CStr(SyteRoSelectionForm.DateTo)))

        ' Read once and shared by all three tables below, so each table is a different store
        ' filter over the same figures.
        Dim Rows As Dictionary(Of String, Decimal()) = LoadSeasonRows()

        ' PT holds the PELTEVO stores, NPT the others.
        Using CN As New FbConnection(My.Settings.CSReports)
            CN.Open()
            ' Each table is grouped by season only and totals just the stores its filter accepts,
            ' so contribution percentages in the PT and NPT tables are shares of that subset.
            WriteSeasonTable(CN, "RPT_SALESMARGINBYSEASON", Rows, Function(Store) True, False)
            WriteSeasonTable(CN, "RPT_SALESMARGINBYSEASONNPT", Rows, Function(Store) Not Store.StartsWith("PELTEVO"), False)
            WriteSeasonTable(CN, "RPT_SALESMARGINBYSEASONPT", Rows, Function(Store) Store.StartsWith("PELTEVO"), False)
        End Using

        SyteRoMainForm.lblStatus.Text = "Ready."

        ' Fill must follow the writes above; ClearBeforeFill is set, so each fill replaces the
        ' dataset table rather than appending.
        Me.RPT_SALESMARGINBYSEASONTableAdapter.Fill(Me.DSSyteRo.RPT_SALESMARGINBYSEASON)
        Me.RPT_SALESMARGINBYSEASONNPTTableAdapter.Fill(Me.DSSyteRo.RPT_SALESMARGINBYSEASONNPT)
        Me.RPT_SALESMARGINBYSEASONPTTableAdapter.Fill(Me.DSSyteRo.RPT_SALESMARGINBYSEASONPT)

        SyteRoSalesMarginBySeasonReportViewer.RefreshReport()
    End Sub

    ''' <summary>
    ''' Reads the selection's stock and sales from the trader database by season (C4 category) and
    ''' store. The key is season, tab, store name; the values are SOH, retail value excl VAT, cost
    ''' value, units, discount, sales excl VAT, gross profit, 4 week sales, 18 week sales, month to
    ''' date units and month to date sales.
    ''' </summary>
    Friend Shared Function LoadSeasonRows() As Dictionary(Of String, Decimal())
        Dim Rows As New Dictionary(Of String, Decimal())
        Dim DateFrom As Date = SyteRoSelectionForm.DateFrom
        Dim DateTo As Date = SyteRoSelectionForm.DateTo
        ' Both lists arrive comma-wrapped, so wrapping the code in commas makes POSITION match
        ' whole items: code 12 matches ',3,12,' but not ',112,'. {0} is the column prefix, giving
        ' category 1 for department and 4 for season.
        Dim Filter As String = "POSITION(',' || {0}1 || ',' IN CAST(@Departments AS VARCHAR(4000))) > 0 AND POSITION(',' || {0}4 || ',' IN CAST(@Seasons AS VARCHAR(4000))) > 0"

        ' Retail uses the pack price per unit for type 1 items and strips VAT by multiplying by
        ' 100/(100+rate): 120 at 20% gives 100. Cost divides by the costing pack quantity, or 1
        ' when there is none.
        Dim StockSQL As String = "SELECT COALESCE(C4.CT_NAME || ' (' || PM_CATEGORY_ID4 || ')', 'NO SEASON'), ST_NAME, SUM(PL_QTYONHAND), SUM((CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * PL_QTYONHAND / PK_QTY ELSE PM_STDSELLINGPRICE * PL_QTYONHAND END) * 100 / (100 + TX_RATE)), SUM(PM_CURRENTCOSTPRICE * PL_QTYONHAND / COALESCE(PK_QTY, 1)) FROM PRODUCTS JOIN TAX_CODES ON (TX_ID=PM_TAXCODE_ID) JOIN PRODUCT_LEDGER ON (PL_PRODUCTCODE=PM_PRODUCTCODE AND PL_STORE_ID IN (@Stores)) JOIN STORES ON (ST_ID=PL_STORE_ID) LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=PM_PRODUCTCODE AND PK_COSTINGPACK <> 0) LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=PM_CATEGORY_ID4 AND C4.CT_TYPE='3') WHERE " & String.Format(Filter, "PM_CATEGORY_ID") & " GROUP BY 1, 2"
        ' -TD_SIGN makes sales count positive. Time of day bounds only the first and last date;
        ' dates between are taken whole.
        Dim SalesSQL As String = "SELECT COALESCE(C4.CT_NAME || ' (' || TD_CATEGORY_ID4 || ')', 'NO SEASON'), ST_NAME, SUM(-TD_SIGN * TD_QTY * TD_PACK_QTY), SUM(-TD_SIGN * TD_DISCOUNT_AMOUNT), SUM(-TD_SIGN * TD_LINE_VALUE_EXCLUSIVE), SUM(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE - TD_COST_VALUE)) FROM SALES_TRANSACTION_HEADER JOIN SALES_TRANSACTION_DETAIL ON (TD_TYPE=TH_TYPE AND TD_STORE_ID=TH_STORE_ID AND TD_DOCUMENT_ID=TH_ID) JOIN STORES ON (ST_ID=TH_STORE_ID) LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=TD_CATEGORY_ID4 AND C4.CT_TYPE='3') WHERE TH_STORE_ID IN (@Stores) AND TH_TYPE IN (0,1,2,3,34,35) AND " & String.Format(Filter, "TD_CATEGORY_ID") & " AND (TH_TRANSACTION_DATE > @DateFrom OR (TH_TRANSACTION_DATE = @DateFrom AND TH_TRANSACTION_TIME >= @TimeFrom)) AND (TH_TRANSACTION_DATE < @DateTo OR (TH_TRANSACTION_DATE = @DateTo AND TH_TRANSACTION_TIME <= @TimeTo)) GROUP BY 1, 2"

        SyteRoMainForm.lblStatus.Text = "Loading season stock and sales."
        ' Lets the status label repaint before the queries block the UI thread.
        Application.DoEvents()

        Using CN As New FbConnection(My.Settings.CSTrader)
            CN.Open()
            ' Targets give, for each result column after season and store, the value it adds to (-1: none).
            AddSeasonRows(CN, StockSQL, DateFrom, DateTo, {0, 1, 2}, Rows)
            AddSeasonRows(CN, SalesSQL, DateFrom, DateTo, {3, 4, 5, 6}, Rows)
            ' These windows start 21 and 119 days before DateFrom and keep only sales excl VAT, in
            ' slots 7 and 8; TimeFrom still applies on the shifted start date.
            AddSeasonRows(CN, SalesSQL, DateFrom.AddDays(-21), DateTo, {-1, -1, 7, -1}, Rows)
            AddSeasonRows(CN, SalesSQL, DateFrom.AddDays(-119), DateTo, {-1, -1, 8, -1}, Rows)
            ' Starts on the first of DateFrom's month and keeps units in slot 9 and sales in slot
            ' 10.
            AddSeasonRows(CN, SalesSQL, New Date(DateFrom.Year, DateFrom.Month, 1), DateTo, {9, -1, 10, -1}, Rows)
        End Using

        Return Rows
    End Function

    Private Shared Sub AddSeasonRows(CN As FbConnection, SQL As String, DateFrom As Date, DateTo As Date, Targets As Integer(), Rows As Dictionary(Of String, Decimal()))
        Using CMD As New FbCommand(SQL, CN)
            ' @Stores is replaced in the SQL text by what AddInListParameters returns for this
            ' command and the selected store IDs, not bound as one parameter.
            CMD.CommandText = SQL.Replace("@Stores", SyteRoInventoryReplenishmentReportForm.AddInListParameters(CMD, "Store", SyteRoSelectionForm.TraStoreID))
            ' Quotes and spaces are stripped and commas added to suit the POSITION filter: "'A',
            ' 'B'" becomes ",A,B,".
            CMD.Parameters.AddWithValue("@Departments", "," & SyteRoSelectionForm.TraDepartmentID.Replace("'", "").Replace(" ", "") & ",")
            CMD.Parameters.AddWithValue("@Seasons", "," & SyteRoSelectionForm.TraSeasonID.Replace("'", "").Replace(" ", "") & ",")
            ' Only the sales query has date placeholders. TimeFrom and TimeTo must be text that
            ' TimeSpan.Parse accepts, or the load throws.
            If SQL.Contains("@DateFrom") Then
                CMD.Parameters.AddWithValue("@DateFrom", DateFrom)
                CMD.Parameters.AddWithValue("@DateTo", DateTo)
                CMD.Parameters.AddWithValue("@TimeFrom", TimeSpan.Parse(SyteRoSelectionForm.TimeFrom))
                CMD.Parameters.AddWithValue("@TimeTo", TimeSpan.Parse(SyteRoSelectionForm.TimeTo))
            End If
            Using DR As FbDataReader = CMD.ExecuteReader()
                While DR.Read()
                    ' The tab lets WriteSeasonTable split season from store; a key seen in several
                    ' queries accumulates into one array.
                    Dim Key As String = DR.GetString(0) & vbTab & DR.GetString(1)
                    ' Decimal(10) allocates eleven slots, 0 to 10, one per figure listed above
                    ' LoadSeasonRows.
                    If Not Rows.ContainsKey(Key) Then Rows(Key) = New Decimal(10) {}
                    For i As Integer = 0 To Targets.Length - 1
                        ' Column i+2 skips season and store. With targets {-1,-1,7,-1}, a row with
                        ' sales of 500 adds 500 to slot 7 and ignores the rest; NULL sums are
                        ' skipped.
                        If Targets(i) >= 0 AndAlso Not DR.IsDBNull(i + 2) Then Rows(Key)(Targets(i)) += CDec(DR.GetValue(i + 2))
                    Next
                End While
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Empties TableName and writes to it one row a season (a season and store WithStore) from the
    ''' Rows of the stores InStores accepts, with each row's contribution to the table's totals.
    ''' </summary>
    Friend Shared Sub WriteSeasonTable(CN As FbConnection, TableName As String, Rows As Dictionary(Of String, Decimal()), InStores As Func(Of String, Boolean), WithStore As Boolean)
        ' Sorted by key, which becomes the insert order.
        Dim Groups As New SortedDictionary(Of String, Decimal())
        ' Sums every accepted row, giving the _TOT columns and the base of the contribution
        ' percentages.
        Dim Tot(10) As Decimal
        For Each Row As KeyValuePair(Of String, Decimal()) In Rows
            ' Part 1 of the key is the store name the filter tests.
            If Not InStores(Row.Key.Split(vbTab)(1)) Then Continue For
            Dim Key As String = If(WithStore, Row.Key, Row.Key.Split(vbTab)(0))
            If Not Groups.ContainsKey(Key) Then Groups(Key) = New Decimal(10) {}
            For i As Integer = 0 To 10
                Groups(Key)(i) += Row.Value(i)
                Tot(i) += Row.Value(i)
            Next
        Next

        ' x/y as a percentage with two decimals, or 0% when y is zero.
        Dim Pct = Function(x As Decimal, y As Decimal) FormatPercent(If(y = 0, 0, x / y), 2)
        ' Weeks of 18 week average sales that the stock's retail value covers.
        Dim Cvr = Function(v As Decimal()) If(v(8) = 0, 0, v(1) / (v(8) / 18))
        ' Columns and each group's Values are paired by index, so they must keep the same order
        ' and count: 38, plus ST_NAME last when WithStore.
        Dim Columns As New List(Of String)({"C4_CT_NAME_C4_CT_CODE", "PL_QTYONHAND", "PL_QTYONHAND_CONT", "PL_QTYONHAND_CONT_TOT", "PM_RETAILVALUE", "PM_RETAILVALUE_CONT", "PM_RETAILVALUE_CONT_TOT", "PM_COSTVALUE", "PM_COSTVALUE_CONT", "PM_COSTVALUE_CONT_TOT", "TD_LINE_QTY", "TD_LINE_QTY_CONT", "TD_LINE_QTY_CONT_TOT", "O_STOCK", "SELL_OFF", "TD_DISCOUNT_AMOUNT", "TD_DISCOUNT_AMOUNT_TOT", "TD_LINE_VALUE_EXCLUSIVE", "TD_LINE_VALUE_EXCLUSIVE_CONT", "TD_LINE_VALUE_EXCLUSIVE_CONT_TO", "TD_GROSS_PROFIT", "TD_GROSS_PROFIT_CONT", "TD_GROSS_PROFIT_CONT_TOT", "TD_GROSS_PROFIT_PERCENT", "TD_LINE_VALUE_EXCLUSIVE_4WK", "TD_LINE_VALUE_EXCLUSIVE_4WK_TOT", "SELL_OFF_4WK", "SELL_OFF_4WK_TOT", "TD_LINE_VALUE_EXCLUSIVE_18WK", "TD_LINE_VALUE_EXCLUSIVE_18WK_TO", "WEEK_FWD_CVR", "WEEK_FWD_CVR_TOT", "MONTH_FWD_CVR", "MONTH_FWD_CVR_TOT", "TD_LINE_QTY_MTD", "TD_LINE_QTY_MTD_TOT", "TD_LINE_VALUE_EXCLUSIVE_MTD", "TD_LINE_VALUE_EXCLUSIVE_MTD_TOT"})
        If WithStore Then Columns.Add("ST_NAME")

        ' Emptied first so rows from an earlier run never mix with this one.
        Using CMD As New FbCommand("delete from " & TableName, CN)
            CMD.ExecuteNonQuery()
            CMD.CommandText = "INSERT INTO " & TableName & " (" & String.Join(", ", Columns) & ") values(@" & String.Join(", @", Columns) & ")"
            For Each Group As KeyValuePair(Of String, Decimal()) In Groups
                Dim v As Decimal() = Group.Value
                ' Values go in as text in the current culture's number, currency and percent
                ' format. O_STOCK is stock plus units sold, and SELL_OFF is units sold over that:
                ' 60 on hand and 40 sold give 100 and 40.00%. SELL_OFF_4WK is 4 week sales over 4
                ' week sales plus retail value.
                Dim Values As New List(Of String)({Group.Key.Split(vbTab)(0),
                    FormatNumber(v(0), 0), Pct(v(0), Tot(0)), FormatNumber(Tot(0), 0),
                    FormatCurrency(v(1), 0), Pct(v(1), Tot(1)), FormatCurrency(Tot(1), 0),
                    FormatCurrency(v(2), 0), Pct(v(2), Tot(2)), FormatCurrency(Tot(2), 0),
                    FormatNumber(v(3), 0), Pct(v(3), Tot(3)), FormatNumber(Tot(3), 0),
                    FormatNumber(v(0) + v(3), 0), Pct(v(3), v(0) + v(3)),
                    FormatNumber(v(4), 0), FormatNumber(Tot(4), 0),
                    FormatNumber(v(5), 0), Pct(v(5), Tot(5)), FormatNumber(Tot(5), 0),
                    FormatNumber(v(6), 0), Pct(v(6), Tot(6)), FormatNumber(Tot(6), 0), Pct(v(6), v(5)),
                    FormatCurrency(v(7), 0), FormatCurrency(Tot(7), 0), Pct(v(7), v(7) + v(1)), Pct(Tot(7), Tot(7) + Tot(1)),
                    FormatCurrency(v(8) / 18, 0), FormatCurrency(Tot(8) / 18, 0),
                    FormatNumber(Cvr(v), 2), FormatNumber(Cvr(Tot), 2), FormatNumber(Cvr(v) / 4, 2), FormatNumber(Cvr(Tot) / 4, 2),
                    FormatNumber(v(9), 0), FormatNumber(Tot(9), 0), FormatNumber(v(10), 0), FormatNumber(Tot(10), 0)})
                If WithStore Then Values.Add(Group.Key.Split(vbTab)(1))
                ' The command is reused for each row, so its parameters are cleared before
                ' rebinding.
                CMD.Parameters.Clear()
                For i As Integer = 0 To Columns.Count - 1
                    CMD.Parameters.AddWithValue("@" & Columns(i), Values(i))
                Next
                CMD.ExecuteNonQuery()
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Empties the three report tables so their rows don't outlive the form, then releases the
    ''' adapters and binding sources and resets the main form's progress bar and status.
    ''' </summary>
    Private Sub SyteRoSalesMarginBySeasonReportForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Using CN As New FbConnection(My.Settings.CSReports)
            Dim CMD As New FbCommand

            'clear temporary report tables
            Try
                CN.Open()

                CMD.Connection = CN
                CMD.CommandText = "delete from RPT_SALESMARGINBYSEASON"

                ' A failed delete skips the deletes after it, so the tables can be left partly
                ' cleared; the next load empties them first.
                CMD.ExecuteNonQuery()

                CMD.Connection = CN
                CMD.CommandText = "delete from RPT_SALESMARGINBYSEASONNPT"

                CMD.ExecuteNonQuery()

                CMD.Connection = CN
                CMD.CommandText = "delete from RPT_SALESMARGINBYSEASONPT"

                CMD.ExecuteNonQuery()
            Catch ex As Exception
                MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Finally
                CN.Close()
                CN.Dispose()
                CMD.Dispose()
            End Try

            ' These disposals run even after a failed delete, since the error is caught and shown
            ' above.
            RPT_SALESMARGINBYSEASONTableAdapter.Dispose()
            RPT_SALESMARGINBYSEASONBindingSource.Dispose()

            RPT_SALESMARGINBYSEASONNPTTableAdapter.Dispose()
            RPT_SALESMARGINBYSEASONNPTBindingSource.Dispose()

            RPT_SALESMARGINBYSEASONPTTableAdapter.Dispose()
            RPT_SALESMARGINBYSEASONPTBindingSource.Dispose()
        End Using

        ' Closes the pooled Firebird connections left from this form's queries.
        FbConnection.ClearAllPools()

        'reset status bar
        My.Forms.SyteRoMainForm.PrgMain.Maximum = 100
        My.Forms.SyteRoMainForm.PrgMain.Value = 0
        My.Forms.SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()
    End Sub
End Class
