Imports Microsoft.Reporting.WinForms
Imports FirebirdSql.Data.FirebirdClient
Imports System.IO
''' <summary>
''' Report form that copies overridden sale lines from the CSTrader database into the
''' RPT_UEPRICEANDDISCOUNTOVERRIDE staging table in the CSReports database, then shows that table in
''' the report viewer. The table is emptied when the form loads and again when it closes.
''' </summary>
Public Class SyteRoUEPriceAndDiscountOverrideReportForm
    ''' <summary>
    ''' Streams every PRODUCT_IMAGES row from the CSTrader database and writes each image blob to
    ''' strImageDir as "&lt;product code&gt;.jpg". It then deletes zero-length files from that
    ''' directory. For example, code A1 becomes strImageDir\A1.jpg. The main form's status label
    ''' shows each path as it is processed.
    ''' </summary>
    Sub TraderImageUpdate()
        Dim conn As New FbConnection
        Dim cmd As New FbCommand
        Dim dr As FbDataReader

        Dim SQLQuery As String
        ' Open the connection. 
        conn.ConnectionString = My.Settings.CSTrader
        ' The connection is opened before the Try, so a failed Open leaves the method without
        ' reaching the Finally block below.
        conn.Open()
        Try

            ' Write the file.
            SQLQuery = "SELECT PI_PRODUCTCODE, PI_IMAGE FROM PRODUCT_IMAGES"
            cmd.Connection = conn
            cmd.CommandText = SQLQuery
            ' The reader runs on the same connection that is opened above, and the Finally block
            ' closes both of them.
            dr = cmd.ExecuteReader
            Do While dr.Read
                ' Each row has its own Try, so a failed write shows a message and the loop moves
                ' on to the next product.
                Try
                    Dim strImageFile As String = Path.Combine(SyteRoMainForm.strImageDir, dr("PI_PRODUCTCODE").ToString + ".jpg")
                    SyteRoMainForm.lblStatus.Text = strImageFile
                    ' DoEvents lets the status label repaint while this long loop runs on the UI
                    ' thread.
                    Application.DoEvents()
                    ' An existing file is never overwritten, so an image already on disk is kept
                    ' even if the database blob differs.
                    If File.Exists(strImageFile) Then
                        SyteRoMainForm.lblStatus.Text = SyteRoMainForm.lblStatus.Text & " File exists"
                        Application.DoEvents()
                    Else
                        ' FileMode.Create makes the file before the null check, so a row with a
                        ' null PI_IMAGE leaves an empty file behind. The sweep after the loop
                        ' removes such files.
                        Using FS As New FileStream(strImageFile, FileMode.Create)
                            If IsDBNull(dr("PI_IMAGE")) = False Then
                                ' The blob column comes back as a byte array and is written out
                                ' whole in one call.
                                Dim Buffer() As Byte = CType(dr("PI_IMAGE"), Byte())
                                FS.Write(Buffer, 0, Buffer.Length)
                            End If
                        End Using
                    End If
                Catch ex As Exception
                    MessageBox.Show("Errors where detected writing the image file." & ex.ToString, "Error",
                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End Try
            Loop
            ' The sweep runs after all rows are written. It deletes every zero-length file in the
            ' directory, not just the files this loop created.
            Dim di As New IO.DirectoryInfo(SyteRoMainForm.strImageDir)
            Dim aryFi As IO.FileInfo() = di.GetFiles()
            Dim fi As IO.FileInfo

            For Each fi In aryFi
                If fi.Length = 0 Then
                    fi.Delete()
                End If
            Next

        Finally
            ' dr stays Nothing if ExecuteReader threw, which is why it is checked before Close.
            If dr IsNot Nothing Then dr.Close()
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Empties the staging table on the reports connection, so rows from this run do not carry over
    ''' to the next one. A failure is shown to the user, but closing carries on. The method then
    ''' disposes the adapter and binding source and resets the main form's progress bar and status
    ''' label.
    ''' </summary>
    Private Sub SyteRoUEPriceAndDiscountOverride_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Connection As New FbConnection(My.Settings.CSReports)
        Dim Command As New FbCommand
        Try
            Connection.Open()
            Command.Connection = Connection
            ' The delete has no WHERE clause, so every row in the staging table is removed.
            Command.CommandText = ("delete from RPT_UEPRICEANDDISCOUNTOVERRIDE")
            Command.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Connection.Close()
            Connection.Dispose()
        End Try
        'Dispose datasets before form closes to increase performance.
        RPT_UEPRICEANDDISCOUNTOVERRIDETableAdapter.Dispose()
        'Close the Binding Source.
        RPT_UEPRICEANDDISCOUNTOVERRIDEBindingSource.Dispose()
        ' The progress bar and status label belong to the main form and are shared by all reports,
        ' so they are put back to their idle state here.
        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Reads the user's choices from SyteRoSelectionForm and passes the date range to the report.
    ''' It clears the staging table, then reads matching sale lines from CSTrader. Each line has its
    ''' nulls replaced and its numbers rounded before it is inserted into the staging table. Only
    ''' after that loop are the dataset filled and the viewer refreshed, because the report reads
    ''' what the loop wrote.
    ''' </summary>
    Private Sub SyteRoUEPriceAndDiscountOverride_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' TraStoreID is pasted straight into the SQL as the contents of IN (...), so it has to be
        ' a list of store ids separated by commas.
        Dim strStores As String = SyteRoSelectionForm.TraStoreID
        Dim DateFrom As String = SyteRoSelectionForm.DateFrom
        Dim DateTo As String = SyteRoSelectionForm.DateTo
        Dim TimeFrom As String = SyteRoSelectionForm.TimeFrom
        Dim TimeTo As String = SyteRoSelectionForm.TimeTo
        Dim TraSeasonID As String = SyteRoSelectionForm.TraSeasonID
        Dim TraDepartmentID As String = SyteRoSelectionForm.TraDepartmentID

        ' The names DateFrom and DateTo must match parameters defined in the report; they carry
        ' the selected range into the rendered report.
        Dim PARD1 As New ReportParameter("DateFrom", DateFrom)
        Dim PARD2 As New ReportParameter("DateTo", DateTo)

        Me.SyteRoUEPriceAndDiscountOverrideReportViewer.LocalReport.SetParameters(PARD1)
        Me.SyteRoUEPriceAndDiscountOverrideReportViewer.LocalReport.SetParameters(PARD2)

        SyteRoMainForm.lblStatus.Text = "Clearing UE price and discount override data."
        Application.DoEvents()
        'Clean up the report table
        Dim ConnectionReports As New FbConnection(My.Settings.CSReports)
        Dim CommandReports As New FbCommand

        ' Opened outside the Try, so a failure to connect or delete leaves Load by exception
        ' before any data is read.
        ConnectionReports.Open()
        Try
            CommandReports.Connection = ConnectionReports
            CommandReports.CommandText = "delete from RPT_UEPRICEANDDISCOUNTOVERRIDE"
            CommandReports.ExecuteNonQuery()
        Finally
            CommandReports.Dispose()
            ConnectionReports.Close()
            ConnectionReports.Dispose()
        End Try

        Dim colorder As String
        Dim ConnectionTraderUE As New FbConnection(My.Settings.CSTrader)
        Dim ConnectionTraderUERPT As New FbConnection(My.Settings.CSReports)
        Dim commandT As New FbCommand
        Dim commandT2 As New FbCommand

        Dim SQLQuery As String
        Dim OrdinalSR_NAME As Integer
        Dim OrdinalC2_CT_NAME_C2_CT_CODE As Integer
        Dim OrdinalTH_TRANSACTION_DATE As Integer
        Dim OrdinalTD_PRODUCTCODE As Integer
        Dim OrdinalTD_DESCRIPTION As Integer
        Dim OrdinalTD_QTY As Integer
        Dim OrdinalTD_COST_PRICE As Integer
        Dim OrdinalTD_ORIGINAL_RETAIL_PRICE As Integer
        Dim OrdinalTD_RETAIL_PRICE As Integer
        Dim OrdinalTD_ORIGINAL_DISCOUNT_AMOUNT As Integer
        Dim OrdinalTD_DISCOUNT_AMOUNT As Integer
        Dim OrdinalTD_MARKUP_CHANGE As Integer
        Dim OrdinalTD_VALUE_CHANGE As Integer

        Dim FIELD_SR_NAME As String
        Dim FIELD_C2_CT_NAME_C2_CT_CODE As String
        Dim FIELD_TH_TRANSACTION_DATE As String
        Dim FIELD_TD_PRODUCTCODE As String
        Dim FIELD_TD_DESCRIPTION As String
        Dim FIELD_TD_QTY As Decimal
        Dim FIELD_TD_COST_PRICE As Decimal
        Dim FIELD_TD_ORIGINAL_RETAIL_PRICE As Decimal
        Dim FIELD_TD_RETAIL_PRICE As Decimal
        Dim FIELD_TD_ORIGINAL_DISCOUNT_AMOUNT As Decimal
        Dim FIELD_TD_DISCOUNT_AMOUNT As Decimal
        Dim FIELD_TD_MARKUP_CHANGE As Decimal
        Dim FIELD_TD_VALUE_CHANGE As Decimal

        Dim FieldC2_CT_NAME_C2_CT_CODE As String
        Dim FieldSR_NAME As String

        Dim FYFD As Integer
        Dim FYSDT As Date
        Dim daysofar As Long
        ' The year is taken to start on 1 March: in January or February the start is 1 March of
        ' the previous year. For example, 10 April gives a start of 1 March of the same year and
        ' daysofar = 31 + 9 = 40.
        If DateAndTime.Month(Date.Now) = 1 Or DateAndTime.Month(Date.Now) = 2 Then
            FYFD = Year(Date.Now.Date) - 1
            FYSDT = New Date(FYFD, 3, 1)
            daysofar = DateAndTime.DateDiff(DateInterval.Day, FYSDT, Date.Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        Else
            FYFD = Year(Date.Now.Date)
            FYSDT = New Date(FYFD, 3, 1)
            daysofar = DateAndTime.DateDiff(DateInterval.Day, FYSDT, Date.Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        End If

        ' The two connections point at different databases. The reader on ConnectionTraderUE stays
        ' open for the whole loop while commandT2 inserts through ConnectionTraderUERPT.
        Try
            ConnectionTraderUE.Open()
            ConnectionTraderUERPT.Open()
            commandT.Connection = ConnectionTraderUE
            commandT2.Connection = ConnectionTraderUERPT
            ' The query keeps only detail lines that have a price or discount override and a
            ' discount reason other than -1. It also limits transaction types to 0, 1, 2, 3, 34
            ' and 35 and stores to the selected list. The time limits apply only on the first and
            ' last day. For example, 09:00 to 17:00 keeps any time on the days in between, and
            ' only times of 09:00 or later on DateFrom and 17:00 or earlier on DateTo. The
            ' description is cut to 30 characters when TD_SUB_TYPE1 is not empty.
            commandT.CommandText = "SELECT (TT_NAME) AS TT_NAME, (TH_TYPE) As TH_TYPE, TH_TRANSACTION_DATE, TH_TRANSACTION_TIME, (ST_NAME || ST_ID) As ST_NAME_ST_ID, (ST_ID) AS ST_ID, (ST_NAME) As ST_NAME, (WK_NAME || (WK_STORE_ID * 10000 + WK_ID)) As WK_NAME_WK_STORE_ID_WK_ID, (WK_NAME) AS WK_NAME, (US_NAME || (US_STORE_ID * 10000 + US_ID)) AS US_NAME_US_STORE_ID_US_ID, (US_NAME) AS US_NAME, (LC_NAME || LC_ID) As LC_NAME_LC_ID, (LC_NAME) AS LC_NAME, (C1.CT_NAME || ' (' || TD_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, (C2.CT_NAME || ' (' || TD_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, (C3.CT_NAME || ' (' || TD_CATEGORY_ID3 || ')') AS C3_CT_NAME_C3_CT_CODE, (C4.CT_NAME || ' (' || TD_CATEGORY_ID4 || ')') AS C4_CT_NAME_C4_CT_CODE, (TD_CATEGORY_ID1) As C1_CAT_CODE, (TD_CATEGORY_ID2) AS C2_CAT_CODE, (TD_CATEGORY_ID3) AS C3_CAT_CODE, (TD_CATEGORY_ID4) AS C4_CAT_CODE, (TD_PRODUCTCODE) AS TD_PRODUCTCODE, CASE CHAR_LENGTH(TD_SUB_TYPE1) WHEN 0 THEN TD_DESCRIPTION || ' ' || TD_SUB_TYPE1 || ' ' || TD_SUB_TYPE2 Else SUBSTRING(TD_DESCRIPTION FROM 1 FOR 30) || ' ' || TD_SUB_TYPE1 || ' ' || TD_SUB_TYPE2 End As TD_DESCRIPTION, TD_QTY, TD_COST_PRICE,  TD_RETAIL_PRICE, TD_DISCOUNT_AMOUNT, TD_ORIGINAL_RETAIL_PRICE, TD_ORIGINAL_DISCOUNT_AMOUNT, TD_PRICE_OVERRIDE, TD_DISCOUNT_OVERRIDE, (SR_NAME || (SR_STORE_ID * 10000 + SR_ID)) AS SR_NAME_SR_STORE_ID_SR_ID, (SR_NAME) AS SR_NAME, DR_ID, COALESCE(DR_NAME, 'NO DISCOUNT REASON') AS DR_NAME, CASE TD_ORIGINAL_RETAIL_PRICE * TD_QTY - TD_ORIGINAL_DISCOUNT_AMOUNT WHEN 0 THEN 100 ELSE CAST(100 * (TD_LINE_VALUE - (TD_ORIGINAL_RETAIL_PRICE * TD_QTY - TD_ORIGINAL_DISCOUNT_AMOUNT)) / (TD_ORIGINAL_RETAIL_PRICE * TD_QTY - TD_ORIGINAL_DISCOUNT_AMOUNT) AS NUMERIC(18,2)) END AS TD_MARKUP_CHANGE, CAST(TD_LINE_VALUE - (TD_ORIGINAL_RETAIL_PRICE * TD_QTY - TD_ORIGINAL_DISCOUNT_AMOUNT) As NUMERIC(18, 2)) As TD_VALUE_CHANGE FROM SALES_TRANSACTION_HEADER JOIN TRANSACTION_TYPES ON (TT_ID=TH_TYPE) LEFT OUTER JOIN STORES ON (ST_ID=TH_STORE_ID) LEFT OUTER JOIN REGIONS ON (RG_ID=ST_REGION_ID) LEFT OUTER JOIN WORKSTATION_SETUP ON (WK_ID=TH_WORKSTATION_ID And WK_STORE_ID=TH_STORE_ID) LEFT OUTER JOIN USERS ON (US_ID=TH_USER_ID And US_STORE_ID=TH_STORE_ID) JOIN SALES_TRANSACTION_DETAIL ON (TD_TYPE=TH_TYPE And TD_STORE_ID=TH_STORE_ID And TD_DOCUMENT_ID=TH_ID) LEFT OUTER JOIN LOCATIONS ON (LC_ID=TD_LOCATION_ID) LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=TD_CATEGORY_ID1 And C1.CT_TYPE='0') LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=TD_CATEGORY_ID2 And C2.CT_TYPE='1') LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=TD_CATEGORY_ID3 And C3.CT_TYPE='2') LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=TD_CATEGORY_ID4 And C4.CT_TYPE='3') LEFT OUTER JOIN DISCOUNT_REASONS ON (DR_ID=TD_DISCOUNT_REASON_CODE) LEFT OUTER JOIN SALES_REPS ON (SR_ID=TD_SALESREP_ID And (SR_STORE_ID=TH_STORE_ID Or SR_GLOBAL_ID <> 0)) WHERE TH_TRANSACTION_DATE > '1900-01-01' AND TD_DISCOUNT_REASON_CODE <> -1 And (TD_DISCOUNT_OVERRIDE <> 0 Or TD_PRICE_OVERRIDE <> 0) And TH_TYPE In (0, 1, 2, 3, 34, 35)  And TH_STORE_ID IN (" & strStores & ") " & _
            " And (TH_TRANSACTION_DATE > '" & Format(CDate(DateFrom), "yyyy-MM-dd") & "' OR (TH_TRANSACTION_DATE = '" & Format(CDate(DateFrom), "yyyy-MM-dd") & "' AND TH_TRANSACTION_TIME >= '" & TimeFrom & "')) AND (TH_TRANSACTION_DATE < '" & Format(CDate(DateTo), "yyyy-MM-dd") & "' OR (TH_TRANSACTION_DATE = '" & Format(CDate(DateTo), "yyyy-MM-dd") & "' AND TH_TRANSACTION_TIME <= '" & TimeTo & "')) ORDER BY 32, C2.CT_NAME, C2.CT_CODE, 3, 4"
            'REQUIRED SELECT: SR_NAME, C2_CT_NAME_C2_CT_CODE, TH_TRANSACTION_DATE, TD_PRODUCTCODE, TD_DESCRIPTION, TD_QTY, TD_COST_PRICE, TD_ORIGINAL_RETAIL_PRICE, TD_RETAIL_PRICE, TD_ORIGINAL_DISCOUNT_AMOUNT, TD_DISCOUNT_AMOUNT, TD_MARKUP_CHANGE, TD_VALUE_CHANGE
            commandT2.CommandText = "SELECT SR_NAME, C2_CT_NAME_C2_CT_CODE, TH_TRANSACTION_DATE, TD_PRODUCTCODE, TD_DESCRIPTION, TD_QTY, TD_COST_PRICE, TD_ORIGINAL_RETAIL_PRICE, TD_RETAIL_PRICE, TD_ORIGINAL_DISCOUNT_AMOUNT, TD_DISCOUNT_AMOUNT, TD_MARKUP_CHANGE, TD_VALUE_CHANGE"
            SyteRoMainForm.lblStatus.Text = "Loading product data"
            Application.DoEvents()
            ' ORDER BY 32 refers to the 32nd selected column, SR_NAME_SR_STORE_ID_SR_ID. The sort
            ' is then by category 2 name and code, date and time. Adding or removing a column
            ' before position 32 changes this sort.
            Dim dr As FbDataReader = commandT.ExecuteReader
            Dim counter As Integer = 0
            ' Each column is looked up by name on every row. A null is replaced by placeholder
            ' text or by zero, so every insert gets a value for all 13 columns.
            Do While dr.Read
                counter = counter + 1
                OrdinalSR_NAME = dr.GetOrdinal("SR_NAME")
                If dr.IsDBNull(OrdinalSR_NAME) Then
                    FieldSR_NAME = "NO SALES REP"
                Else
                    ' The Object is turned into a String by implicit conversion, and the same goes
                    ' for the other text fields.
                    FieldSR_NAME = dr(OrdinalSR_NAME)
                End If
                OrdinalC2_CT_NAME_C2_CT_CODE = dr.GetOrdinal("C2_CT_NAME_C2_CT_CODE")
                If dr.IsDBNull(OrdinalC2_CT_NAME_C2_CT_CODE) Then
                    FieldC2_CT_NAME_C2_CT_CODE = "NO CATEGORY"
                Else
                    FieldC2_CT_NAME_C2_CT_CODE = dr(OrdinalC2_CT_NAME_C2_CT_CODE)
                End If
                OrdinalTH_TRANSACTION_DATE = dr.GetOrdinal("TH_TRANSACTION_DATE")
                If dr.IsDBNull(OrdinalTH_TRANSACTION_DATE) Then
                    FIELD_TH_TRANSACTION_DATE = "NO DATE"
                Else
                    ' The date is stored as text produced by implicit conversion, so its format
                    ' follows the current culture.
                    FIELD_TH_TRANSACTION_DATE = dr(OrdinalTH_TRANSACTION_DATE)
                End If
                OrdinalTD_PRODUCTCODE = dr.GetOrdinal("TD_PRODUCTCODE")
                If dr.IsDBNull(OrdinalTD_PRODUCTCODE) Then
                    FIELD_TD_PRODUCTCODE = "NO PRODUCT CODE"
                Else
                    FIELD_TD_PRODUCTCODE = dr(OrdinalTD_PRODUCTCODE)
                End If
                OrdinalTD_DESCRIPTION = dr.GetOrdinal("TD_DESCRIPTION")
                If dr.IsDBNull(OrdinalTD_DESCRIPTION) Then
                    FIELD_TD_DESCRIPTION = "NO DESCRIPTION"
                Else
                    FIELD_TD_DESCRIPTION = dr(OrdinalTD_DESCRIPTION)
                End If
                OrdinalTD_QTY = dr.GetOrdinal("TD_QTY")
                If dr.IsDBNull(OrdinalTD_QTY) Then
                    FIELD_TD_QTY = 0.0
                Else
                    FIELD_TD_QTY = dr(OrdinalTD_QTY)
                End If
                ' FormatNumber returns a rounded string, which turns back into a Decimal when it
                ' is assigned. The net effect is rounding: the quantity to whole units here and
                ' the money fields to 2 places below. Grouping is turned off so that, for example,
                ' 1234.567 becomes "1234.57" with no separator.
                If FIELD_TD_QTY <> 0 Then
                    FIELD_TD_QTY = FormatNumber(FIELD_TD_QTY, 0, False, False, False)
                End If
                OrdinalTD_COST_PRICE = dr.GetOrdinal("TD_COST_PRICE")
                If dr.IsDBNull(OrdinalTD_COST_PRICE) Then
                    FIELD_TD_COST_PRICE = 0.0
                Else
                    FIELD_TD_COST_PRICE = dr(OrdinalTD_COST_PRICE)
                End If
                If FIELD_TD_COST_PRICE <> 0 Then
                    FIELD_TD_COST_PRICE = FormatNumber(FIELD_TD_COST_PRICE, 2, False, False, False)
                End If
                OrdinalTD_ORIGINAL_RETAIL_PRICE = dr.GetOrdinal("TD_ORIGINAL_RETAIL_PRICE")
                If dr.IsDBNull(OrdinalTD_ORIGINAL_RETAIL_PRICE) Then
                    FIELD_TD_ORIGINAL_RETAIL_PRICE = 0.0
                Else
                    FIELD_TD_ORIGINAL_RETAIL_PRICE = dr(OrdinalTD_ORIGINAL_RETAIL_PRICE)
                End If
                If FIELD_TD_ORIGINAL_RETAIL_PRICE <> 0 Then
                    FIELD_TD_ORIGINAL_RETAIL_PRICE = FormatNumber(FIELD_TD_ORIGINAL_RETAIL_PRICE, 2, False, False, False)
                End If
                OrdinalTD_RETAIL_PRICE = dr.GetOrdinal("TD_RETAIL_PRICE")
                If dr.IsDBNull(OrdinalTD_RETAIL_PRICE) Then
                    FIELD_TD_RETAIL_PRICE = 0.0
                Else
                    FIELD_TD_RETAIL_PRICE = dr(OrdinalTD_RETAIL_PRICE)
                End If
                If FIELD_TD_RETAIL_PRICE <> 0 Then
                    FIELD_TD_RETAIL_PRICE = FormatNumber(FIELD_TD_RETAIL_PRICE, 2, False, False, False)
                End If
                OrdinalTD_ORIGINAL_DISCOUNT_AMOUNT = dr.GetOrdinal("TD_ORIGINAL_DISCOUNT_AMOUNT")
                If dr.IsDBNull(OrdinalTD_ORIGINAL_DISCOUNT_AMOUNT) Then
                    FIELD_TD_ORIGINAL_DISCOUNT_AMOUNT = 0.0
                Else
                    FIELD_TD_ORIGINAL_DISCOUNT_AMOUNT = dr(OrdinalTD_ORIGINAL_DISCOUNT_AMOUNT)
                End If
                If FIELD_TD_ORIGINAL_DISCOUNT_AMOUNT <> 0 Then
                    FIELD_TD_ORIGINAL_DISCOUNT_AMOUNT = FormatNumber(FIELD_TD_ORIGINAL_DISCOUNT_AMOUNT, 2, False, False, False)
                End If
                OrdinalTD_DISCOUNT_AMOUNT = dr.GetOrdinal("TD_DISCOUNT_AMOUNT")
                If dr.IsDBNull(OrdinalTD_DISCOUNT_AMOUNT) Then
                    FIELD_TD_DISCOUNT_AMOUNT = 0.0
                Else
                    FIELD_TD_DISCOUNT_AMOUNT = dr(OrdinalTD_DISCOUNT_AMOUNT)
                End If
                If FIELD_TD_DISCOUNT_AMOUNT <> 0 Then
                    FIELD_TD_DISCOUNT_AMOUNT = FormatNumber(FIELD_TD_DISCOUNT_AMOUNT, 2, False, False, False)
                End If
                ' The SQL TD_MARKUP_CHANGE is used only to test for null. Its value is replaced by
                ' a figure worked out from the rounded prices. When the cost is zero the figure is
                ' set to 0, so there is no division by zero.
                OrdinalTD_MARKUP_CHANGE = dr.GetOrdinal("TD_MARKUP_CHANGE")
                If dr.IsDBNull(OrdinalTD_MARKUP_CHANGE) Then
                    FIELD_TD_MARKUP_CHANGE = 0.0
                Else
                    If FIELD_TD_COST_PRICE = 0 Then
                        FIELD_TD_MARKUP_CHANGE = 0.0
                    Else
                        ' This works out to (retail minus original retail) divided by cost, times
                        ' 100. For example, with cost 5, original 10 and retail 8: (3/5 − 5/5) ×
                        ' 100 = −40.
                        FIELD_TD_MARKUP_CHANGE = ((FIELD_TD_RETAIL_PRICE - FIELD_TD_COST_PRICE) / FIELD_TD_COST_PRICE - (FIELD_TD_ORIGINAL_RETAIL_PRICE - FIELD_TD_COST_PRICE) / FIELD_TD_COST_PRICE) * 100
                    End If
                End If
                Dim TD_MarkUp As Decimal
                ' The Decimal is turned into a string and parsed back. With both steps in the same
                ' culture the parse succeeds, so TD_MarkUp gets the computed value, which is then
                ' rounded to 2 places.
                Dim TheMarkUp As String = FIELD_TD_MARKUP_CHANGE
                Dim OutputMarkUpValue As Decimal = 0.0
                ' IIf evaluates both of its arguments before it picks one, so the FIELD value is
                ' read whichever branch wins.
                TD_MarkUp = IIf(Decimal.TryParse(TheMarkUp, OutputMarkUpValue), FIELD_TD_MARKUP_CHANGE, 0)
                If TD_MarkUp <> 0 Then
                    TD_MarkUp = FormatNumber(TD_MarkUp, 2, False, False, False)
                End If
                FIELD_TD_MARKUP_CHANGE = TD_MarkUp
                OrdinalTD_VALUE_CHANGE = dr.GetOrdinal("TD_VALUE_CHANGE")
                If dr.IsDBNull(OrdinalTD_VALUE_CHANGE) Then
                    FIELD_TD_VALUE_CHANGE = 0.0
                Else
                    ' In SQL this is the line value minus (original price × qty − original
                    ' discount), cast to NUMERIC(18,2). For example, 18 − (10 × 2 − 0) = −2.00.
                    FIELD_TD_VALUE_CHANGE = dr(OrdinalTD_VALUE_CHANGE)
                End If
                Dim TD_VALUE_CHANGE As Decimal
                Dim TheChange As String = FIELD_TD_VALUE_CHANGE
                Dim OutputChangeValue As Decimal = 0.0
                ' This is the same round trip as for the markup. Because the SQL value already has
                ' 2 decimals, the rounding below seldom changes it.
                TD_VALUE_CHANGE = IIf(Decimal.TryParse(TheChange, OutputChangeValue), FIELD_TD_VALUE_CHANGE, 0)
                If TD_VALUE_CHANGE <> 0 Then
                    TD_VALUE_CHANGE = FormatNumber(TD_VALUE_CHANGE, 2, False, False, False)
                End If
                FIELD_TD_VALUE_CHANGE = TD_VALUE_CHANGE
                Try
                    ' The command text and parameters are rebuilt for each row. Parameters.Clear
                    ' stops the parameters from the last row from piling up. The numeric fields
                    ' are passed as strings made by CStr, which follows the current culture.
                    commandT2.CommandText = "INSERT INTO RPT_UEPRICEANDDISCOUNTOVERRIDE (SR_NAME, C2_CT_NAME_C2_CT_CODE, TH_TRANSACTION_DATE, TD_PRODUCTCODE, TD_DESCRIPTION, TD_QTY, TD_COST_PRICE, TD_ORIGINAL_RETAIL_PRICE, TD_RETAIL_PRICE, TD_ORIGINAL_DISCOUNT_AMOUNT, TD_DISCOUNT_AMOUNT, TD_MARKUP_CHANGE, TD_VALUE_CHANGE) values(@SR_NAME, @C2_CT_NAME_C2_CT_CODE, @TH_TRANSACTION_DATE, @TD_PRODUCTCODE, @TD_DESCRIPTION, @TD_QTY, @TD_COST_PRICE, @TD_ORIGINAL_RETAIL_PRICE, @TD_RETAIL_PRICE, @TD_ORIGINAL_DISCOUNT_AMOUNT, @TD_DISCOUNT_AMOUNT, @TD_MARKUP_CHANGE, @TD_VALUE_CHANGE)"
                    commandT2.Parameters.Clear()
                    commandT2.Parameters.AddWithValue("@SR_NAME", FieldSR_NAME)
                    commandT2.Parameters.AddWithValue("@C2_CT_NAME_C2_CT_CODE", FieldC2_CT_NAME_C2_CT_CODE)
                    commandT2.Parameters.AddWithValue("@TH_TRANSACTION_DATE", FIELD_TH_TRANSACTION_DATE)
                    commandT2.Parameters.AddWithValue("@TD_PRODUCTCODE", FIELD_TD_PRODUCTCODE)
                    commandT2.Parameters.AddWithValue("@TD_DESCRIPTION", FIELD_TD_DESCRIPTION)
                    commandT2.Parameters.AddWithValue("@TD_QTY", CStr(FIELD_TD_QTY))
                    commandT2.Parameters.AddWithValue("@TD_COST_PRICE", CStr(FIELD_TD_COST_PRICE))
                    commandT2.Parameters.AddWithValue("@TD_ORIGINAL_RETAIL_PRICE", CStr(FIELD_TD_ORIGINAL_RETAIL_PRICE))
                    commandT2.Parameters.AddWithValue("@TD_RETAIL_PRICE", CStr(FIELD_TD_RETAIL_PRICE))
                    commandT2.Parameters.AddWithValue("@TD_ORIGINAL_DISCOUNT_AMOUNT", CStr(FIELD_TD_ORIGINAL_DISCOUNT_AMOUNT))
                    commandT2.Parameters.AddWithValue("@TD_DISCOUNT_AMOUNT", CStr(FIELD_TD_DISCOUNT_AMOUNT))
                    commandT2.Parameters.AddWithValue("@TD_MARKUP_CHANGE", CStr(FIELD_TD_MARKUP_CHANGE))
                    commandT2.Parameters.AddWithValue("@TD_VALUE_CHANGE", CStr(FIELD_TD_VALUE_CHANGE))
                    commandT2.ExecuteNonQuery()
                    ' Maximum is set to the running count on each row, so the bar stays full and
                    ' only the label's counter shows progress.
                    SyteRoMainForm.lblStatus.Text = "Loading product data. " & counter
                    SyteRoMainForm.PrgMain.Maximum = counter
                    SyteRoMainForm.PrgMain.Value = counter
                    Application.DoEvents()
                Catch ex As Exception
                    MessageBox.Show("Errors where detected in this line:" & vbCrLf & FIELD_TD_PRODUCTCODE & vbCrLf & ex.ToString, "Error",
MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    dr.Close()
                    commandT2.Dispose()
                    ConnectionTraderUERPT.Close()
                    ConnectionTraderUERPT.Dispose()
                    commandT.Dispose()
                    ConnectionTraderUE.Close()
                    ConnectionTraderUE.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Application.DoEvents()
                    Exit Sub
                End Try
            Loop
            ' On a normal finish the reader is closed before the Finally block disposes the
            ' commands and connections.
            dr.Close()
            commandT.Dispose()
            ConnectionTraderUE.Close()
            ConnectionTraderUE.Dispose()
            SyteRoMainForm.PrgMain.Value = 0
        Finally
            commandT2.Dispose()
            ConnectionTraderUERPT.Close()
            ConnectionTraderUERPT.Dispose()
            commandT.Dispose()
            ConnectionTraderUE.Close()
            ConnectionTraderUE.Dispose()
            SyteRoMainForm.PrgMain.Maximum = 100
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()
        End Try
        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()
        ' Fill must come after the insert loop, because the typed adapter reads the staging table
        ' that the loop has just written into DSSyteRo, and the report is bound to that data.
        Me.RPT_UEPRICEANDDISCOUNTOVERRIDETableAdapter.Fill(Me.DSSyteRo.RPT_UEPRICEANDDISCOUNTOVERRIDE)
        Me.SyteRoUEPriceAndDiscountOverrideReportViewer.RefreshReport()
    End Sub
End Class
