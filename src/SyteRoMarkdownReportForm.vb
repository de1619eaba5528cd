Imports FirebirdSql.Data.FirebirdClient
Imports Microsoft.Reporting.WinForms

''' <summary>
''' Form that rebuilds the scratch table RPT_MARKDOWN in the reports database from the trader
''' database each time it loads, then binds that table to a local report. Load first empties the
''' table and inserts one row per product. Later passes update columns of those rows, matched on
''' PM_PRODUCTCODE. FormClosing empties the table again. Each pass opens its own pair of connections
''' and reports progress through SyteRoMainForm's PrgMain bar and lblStatus label; both methods
''' reset these to a maximum of 100, a value of 0 and "Ready." when they finish.
''' </summary>
Public Class SyteRoMarkdownReportForm
    Private Const V As Integer = 1

    ''' <summary>
    ''' Runs while the form closes. It empties RPT_MARKDOWN so the rows built by Load do not stay in
    ''' the reports database, releases the form's data components and resets the main form's
    ''' progress display. A failed delete is only shown in a message box; e.Cancel is never set, so
    ''' the form still closes.
    ''' </summary>
    Private Sub SyteRoMarkdownReportForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Uses My.Settings.CSReports, the same connection string Load writes RPT_MARKDOWN through,
        ' so the delete reaches the table the report reads.
        Using sqlc = New FbConnection(My.Settings.CSReports)
            Dim Cmd = New FbCommand
            Try
                sqlc.Open()

                Cmd.Connection = sqlc
                ' There is no WHERE clause, so every row in RPT_MARKDOWN is removed, whichever run
                ' wrote it.
                Cmd.CommandText = "delete from RPT_MARKDOWN"

                ' This function executes the Firebird statement (this delete process      
                Cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' Catching here keeps a database error from stopping the close. The user sees the
                ' full exception text, including the stack trace.
                MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Finally

                sqlc.Close()
                sqlc.Dispose()
                Cmd.Dispose()

            End Try
            ' The adapter and binding source are disposed only after the delete, since nothing on
            ' this form uses them once it closes.
            RPT_MARKDOWNTableAdapter.Dispose()
            RPT_MARKDOWNBindingSource.Dispose()
        End Using
        ' Drops every pooled Firebird connection, not just the one opened here, so no idle
        ' physical connection from this form stays open after it closes.
        FbConnection.ClearAllPools()


        ' Puts the shared progress bar and status label of SyteRoMainForm back to their idle
        ' state. DoEvents lets the main form repaint before this form goes away.
        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Builds the report data on load, in a fixed order. First the report parameters are set and
    ''' RPT_MARKDOWN is emptied. The product pass then inserts one row per product. The later passes
    ''' (warehouse, global and integrity stock, sale dates, selected-range sales, all sales, losses,
    ''' margin) only update rows that insert created, matched on PM_PRODUCTCODE. The table is filled
    ''' into DSSyteRo and the viewer refreshed only when no pass exits early or throws. All the work
    ''' runs on the UI thread, kept responsive by Application.DoEvents after each row.
    ''' </summary>
    Private Sub SyteRoMarkdownReportForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DBTrader As String = ""
        ' Brands the branches below do not name (Cre@tivity) keep the store ids that the Sup and
        ' SOH markdown reports use for every brand.
        Dim INDORGItem As String = "33"
        Dim INDMIXItem As String = "36"
        Dim IntegrityWhsSoh As String = "49"
        Dim INDVALUEItem As String = "43"
        Dim DMFSOHItem As String = "22"
        Dim INDPRC As String = "1"
        Dim DBInd As String = ""
        Dim Cateforie As String = ""


        ' The store, season and department selections are copied as text and later pasted verbatim
        ' inside SQL IN (...) lists. Each must therefore already be a comma-separated list of
        ' values Firebird accepts there. DBTrader also appears inside the losses query's store
        ' list, next to INDMIXItem and INDORGItem.
        DBTrader = SyteRoSelectionForm.TraStoreID
        DBInd = SyteRoSelectionForm.TraSeasonID
        Cateforie = SyteRoSelectionForm.TraDepartmentID
        ' The from and to dates are kept as text. Later they are turned back into dates with CDate
        ' and formatted as yyyy-MM-dd for the SQL, so they must be in a form CDate reads under the
        ' current culture.
        Dim Datefromstr As String = SyteRoSelectionForm.DateFrom
        Dim DateToStr As String = SyteRoSelectionForm.DateTo

        ' The times are not reformatted. They are pasted into the SQL as quoted text and compared
        ' with TH_TRANSACTION_TIME only on the boundary days of a range.
        Dim TimeFromStr As String = SyteRoSelectionForm.TimeFrom
        Dim TimeToStr As String = SyteRoSelectionForm.TimeTo


        ' Fixed start of the range used for the DateFromP report parameter and for the all-sales
        ' pass. Unlike the selection dates, it is pasted into that query as written, without going
        ' through CDate and Format.
        Dim DateFromStrp As String = "2013/01/01"

        ' Adding zero days leaves the selected end date unchanged. Assigning it to a String
        ' converts it with the current culture, and the all-sales query later converts it back
        ' with CDate before formatting it.
        Dim DateToStrp As String = SyteRoSelectionForm.DateTo.AddDays(0)

        ' The SOH and cost column captions follow the database name shown in
        ' SyteRoMainForm.ToolStripDB. Any name not matched below gets the same captions as the
        ' first branch.
        Dim MelviliaCaption As String
        Dim MelviliaCostCaption As String
        If SyteRoMainForm.ToolStripDB.Text = "Peltevo" Then
            MelviliaCaption = "Retail SOH"
            MelviliaCostCaption = "Valteto Cost"
        ElseIf SyteRoMainForm.ToolStripDB.Text = "MELVILIA" Then
            MelviliaCaption = "MELVILIA SOH"
            MelviliaCostCaption = "MELVILIA Cost"
        ElseIf SyteRoMainForm.ToolStripDB.Text = "ART" Then
            MelviliaCaption = "Retail SOH"
            MelviliaCostCaption = "ART Cost"
        ElseIf SyteRoMainForm.ToolStripDB.Text = "TALLALOR" Then
            MelviliaCaption = "TALLALOR SOH"
            MelviliaCostCaption = "TALLALOR Cost"
        ElseIf SyteRoMainForm.ToolStripDB.Text = "VELDAZA" Then
            MelviliaCaption = "VELDAZA SOH"
            MelviliaCostCaption = "VELDAZA Cost"
        Else
            MelviliaCaption = "Retail SOH"
            MelviliaCostCaption = "Valteto Cost"
        End If


        ' Each ReportParameter name must match a parameter defined in the local report, otherwise
        ' SetParameters throws and Load stops before any data is loaded. DateFrom and DateTo carry
        ' the selection range; DateFromP and DateToP carry the range used by the all-sales pass.
        Dim parameterDateFrom As New ReportParameter("DateFrom", Datefromstr)
        Dim parameterDateTo As New ReportParameter("DateTo", DateToStr)
        Dim parameterDateFromp As New ReportParameter("DateFromP", DateFromStrp)
        Dim parameterDateToP As New ReportParameter("DateToP", DateToStrp)
        Dim parameterMelvilia As New ReportParameter("MelviliaSoh", MelviliaCaption)
        Dim parameterMelviliaCost As New ReportParameter("MelviliaCost", MelviliaCostCaption)

        ' The parameters are set one at a time before the data is built, so the report already has
        ' its captions and ranges when RefreshReport runs at the end of Load.
        SyteRoMarkdownReportViewer.LocalReport.SetParameters(parameterDateFrom)
        SyteRoMarkdownReportViewer.LocalReport.SetParameters(parameterDateTo)
        SyteRoMarkdownReportViewer.LocalReport.SetParameters(parameterDateFromp)
        SyteRoMarkdownReportViewer.LocalReport.SetParameters(parameterDateToP)
        SyteRoMarkdownReportViewer.LocalReport.SetParameters(parameterMelvilia)
        SyteRoMarkdownReportViewer.LocalReport.SetParameters(parameterMelviliaCost)


        ' DoEvents after each status change lets the main form repaint its label, because all the
        ' work below runs on the UI thread.
        SyteRoMainForm.lblStatus.Text = "Clearing markdown data."
        Application.DoEvents()

        ' Empties RPT_MARKDOWN before the product pass inserts fresh rows. Later passes update by
        ' PM_PRODUCTCODE, so rows left from an earlier run would share codes with the new rows and
        ' be updated and reported alongside them. There is no Catch here, so a failed delete
        ' leaves Load with the exception before the loading Try: the table is not rebuilt and the
        ' viewer is not filled.
        Using sqlc = New FbConnection(My.Settings.CSReports)
            Dim Cmd = New FbCommand
            sqlc.Open()
            Try

                Cmd.Connection = sqlc
                Cmd.CommandText = "delete from RPT_MARKDOWN"

                ' This function executes the Firebird statement (this delete process      
                Cmd.ExecuteNonQuery()
            Finally

                ' ClearPool discards the pooled physical connection behind sqlc, and ClearAllPools
                ' after the Using does the same for every pool, so each pass below starts from
                ' newly opened connections.
                FbConnection.ClearPool(sqlc)
                sqlc.Close()
                sqlc.Dispose()
                Cmd.Dispose()

            End Try

        End Using
        FbConnection.ClearAllPools()

        ' Values are carried as strings throughout. The INSERT and UPDATE statements receive them
        ' as string parameters, leaving conversion to the column types to Firebird.
        Dim PrBalance As String = "0"
        Dim PMSOH As String = "0"
        Dim PMSOHGLO As String = "0"
        Dim PMSOHIND As String = "0"
        Dim SELLDATE As String = "none"
        Dim PMLOSE As String = "0"
        Dim scanlossesneg As String = "0"
        Dim scanlossespos As String = "0"
        Dim PMYTD As String
        Dim PmYtdvalue As String
        Dim PMSalesCODE As String

        Dim STDATE As Integer
        Dim STDATE1 As Date
        Dim sellDays As Long

        ' sellDays counts the days from the most recent March 1 up to now; in January and February
        ' that date lies in the previous year. On the 10th of April it is 40 (31 March days plus
        ' 9); on the 10th of January it is 315. It appears only in the status text of the product
        ' pass.
        If Month(Date.Now) = 1 Or Month(Date.Now) = 2 Then
            STDATE = Year(Date.Now.Date) - 1
            STDATE1 = New Date(STDATE, 3, 1)

            sellDays = DateDiff(DateInterval.Day, STDATE1, Date.Now)
        Else
            STDATE = Year(Date.Now.Date)
            STDATE1 = New Date(STDATE, 3, 1)

            sellDays = DateDiff(DateInterval.Day, STDATE1, Date.Now)
        End If


        ' The store ids come from My.Settings.SelectDB, while the captions and the optional passes
        ' below follow SyteRoMainForm.ToolStripDB.Text. When SelectDB matches none of these names,
        ' the ids keep their declared defaults. The ids go into IN lists in the stock and loss
        ' passes and into single "<>" comparisons in the all-sales pass, so each must hold exactly
        ' one id.
        If My.Settings.SelectDB = "Peltevo" Then
            INDORGItem = "33"
            INDMIXItem = "36"
            INDVALUEItem = "43"
            DMFSOHItem = "22"
            IntegrityWhsSoh = "49"
            INDPRC = "1"

        ElseIf My.Settings.SelectDB = "MELVILIA" Then
            INDORGItem = "1"
            INDMIXItem = "0"
            INDVALUEItem = "0"
            DMFSOHItem = "0"
            IntegrityWhsSoh = "0"
            INDPRC = "1"


        ElseIf My.Settings.SelectDB = "ART" Then
            INDORGItem = "21"
            INDMIXItem = "20"
            INDVALUEItem = "0"
            DMFSOHItem = "0"
            IntegrityWhsSoh = "0"
            INDPRC = "1"


        ElseIf My.Settings.SelectDB = "TALLALOR" Then
            INDORGItem = "1"
            INDMIXItem = "0"
            INDVALUEItem = "0"
            DMFSOHItem = "0"
            IntegrityWhsSoh = "0"
            INDPRC = "1"


        ElseIf My.Settings.SelectDB = "VELDAZA" Then
            INDORGItem = "1"
            INDMIXItem = "0"
            INDVALUEItem = "0"
            DMFSOHItem = "0"
            IntegrityWhsSoh = "0"
            INDPRC = "1"

        End If
        ' This Try has a Finally but no Catch. Whatever ends the loading passes (normal
        ' completion, an Exit Sub on an error path, or an unhandled exception), the Finally resets
        ' the main form's progress display. An exception still propagates out of Load after that
        ' and skips the Fill below.
        Try


            ' sellDays only feeds this text; the product query itself has no date filter.
            SyteRoMainForm.lblStatus.Text = "Loading Markdown Data, Invoices And Excluding Sales For " & sellDays & " Days."
            Application.DoEvents()
            ' Each pass pairs a reader on the trader database (CSTrader) with a second connection
            ' to the reports database (CSReports). The reader streams source rows while the second
            ' connection's command writes to RPT_MARKDOWN for each one, so the reader stays open
            ' through the whole loop.
            Using sqlc = New FbConnection(My.Settings.CSTrader)
                Dim Cmd = New FbCommand
                Dim DMFread As FbDataReader
                Using Dmfc = New FbConnection(My.Settings.CSReports)
                    Dim DMFommand = New FbCommand
                    DMFommand.Connection = Dmfc
                    Dmfc.Open()
                    sqlc.Open()
                    Dim PrCode As String
                    Dim PrBalanceInt As Integer
                    Dim CtName As String
                    Dim CtType As String
                    Dim PrRefs As String

                    Dim PrCat4 As String
                    Dim PrBrand As String

                    Dim PrUser As String

                    Dim PMDATE As String
                    Dim PMDESC As String
                    Dim PMCOSTPRICE As String
                    Dim PMSELLPRICE As String
                    Dim PMMARKDOWN As String
                    Dim PMYTDQTY As String
                    Dim PmYtdperc As String
                    Dim PMINTRONSTQTY As String
                    Dim PMUNITDES As String
                    Dim PMONLAYBYEQTY As String
                    Dim PMLAYBYEQTY As Integer


                    Cmd.Connection = sqlc
                    ' Returns one row per product code. The colour and size joins have the
                    ' condition 1 = 0, so they never match and PXC_COLOURCODE and PXS_SIZECODE are
                    ' always null. The ledger join therefore keeps only ledger rows with empty
                    ' PL_SUBTYPE1 and PL_SUBTYPE2, summed over the stores in DBTrader. Because the
                    ' ledger join is outer and the sums use coalesce, a product with no such rows
                    ' still appears with zero quantities and values. PS_ALLOWEDIT <> 1 also drops
                    ' products with no status row, since a comparison with null is not true.
                    Cmd.CommandText = "SELECT PM_PRODUCTCODE, Max(CT_NAME) AS CT_NAME, Max(CT_TYPE) AS CT_TYPE, Max(PM_USERFIELD1) AS PM_USERFIELD1, Max(PM_CATEGORY_ID1), Max(PM_CATEGORY_ID4) AS PM_CATEGORY_ID4, Max(PB_NAME) AS PB_NAME, Max(PM_CAPTUREDATE) AS PM_CAPTUREDATE, Max(PM_DESCRIPTION) AS PM_DESCRIPTION, Max(PM_USERFIELD2) AS PM_USERFIELD2, Max(PM_CURRENTCOSTPRICE) AS PM_CURRENTCOSTPRICE, Max(PM_STDSELLINGPRICE) AS PM_STDSELLINGPRICE, Max(UF_NAME) AS UF_NAME, Sum(coalesce(PL_QTYONHAND, 0)) AS PL_QTYONHAND, Sum(coalesce(PL_SALES_QTY_YTD, 0)) AS PL_SALES_QTY_YTD, Sum(coalesce(PL_SALES_VALUE_YTD, 0)) AS PL_SALES_VALUE_YTD, Sum(coalesce(PL_COST_VALUE_YTD, 0)) AS PL_COST_VALUE_YTD, Sum(coalesce(PL_QTYINTRANSIT, 0)) AS PL_QTYINTRANSIT, Max(PL_STORE_ID), Max(PM_UNITDESCRIPTION) AS PM_UNITDESCRIPTION, Sum(COALESCE(PL_QTYONLAYBYE, 0.0)) AS PL_QTYONLAYBYE FROM PRODUCTS LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) LEFT OUTER JOIN PRODUCT_USER_FIELDS ON (PM_USERFIELD1 = UF_ID) LEFT OUTER JOIN PRODUCT_BRANDS ON (PM_BRAND_ID = PB_ID) LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (" + DBTrader + ") AND PM_PRODUCTCODE = PL_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2=''))), CATEGORY WHERE PM_CATEGORY_ID1 IN (" + Cateforie + ") AND PM_CATEGORY_ID1 = CT_CODE AND PM_CATEGORY_ID4 IN (" + DBInd + ") AND CT_TYPE = 0 AND (PS_ALLOWEDIT <> 1) GROUP BY PM_PRODUCTCODE ORDER BY PM_PRODUCTCODE"
                    DMFread = Cmd.ExecuteReader
                    ' itemcount serves as the progress value and also appears in the status text.
                    Dim itemcount As Integer = 0

                    While DMFread.Read
                        itemcount += 1
                        ' The row count is not known in advance, so the maximum is raised one step
                        ' ahead of the value set after the insert. Keeping Value below Maximum
                        ' avoids the ArgumentOutOfRangeException a ProgressBar throws for a value
                        ' above its maximum.
                        SyteRoMainForm.PrgMain.Maximum = itemcount + 1
                        ' Each null column is replaced with placeholder text ("No Product Code",
                        ' "None", "-" or "0"), so the insert never receives DBNull. Reading Item
                        ' into a String relies on implicit conversion.
                        Dim PrColum As Integer = DMFread.GetOrdinal("PM_PRODUCTCODE")
                        If DMFread.IsDBNull(PrColum) Then
                            PrCode = "No Product Code"

                        Else
                            PrCode = DMFread.Item(PrColum)
                        End If
                        Dim Colum As Integer = DMFread.GetOrdinal("PL_QTYONHAND")
                        If DMFread.IsDBNull(Colum) Then
                            PrBalance = "0"
                        Else
                            PrBalance = DMFread.Item(Colum)
                        End If

                        ' Negative on-hand quantities are stored as "0". If the text is not an
                        ' integer, TryParse leaves PrBalanceInt at 0 and the text is kept as read.
                        Integer.TryParse(PrBalance, PrBalanceInt)
                        If PrBalanceInt < 0 Then
                            PrBalance = "0"
                        End If

                        Dim CtNameCol As Integer = DMFread.GetOrdinal("CT_NAME")
                        If DMFread.IsDBNull(CtNameCol) Then
                            CtName = "None"
                        Else
                            CtName = DMFread.Item(CtNameCol)
                        End If

                        Dim CtTypeCol As Integer = DMFread.GetOrdinal("CT_TYPE")
                        If DMFread.IsDBNull(CtTypeCol) Then
                            CtType = "None"

                        Else
                            CtType = DMFread.Item(CtTypeCol)
                        End If

                        Dim Prcat4Col As Integer = DMFread.GetOrdinal("PM_CATEGORY_ID4")
                        If DMFread.IsDBNull(Prcat4Col) Then
                            PrCat4 = "None"
                        Else
                            PrCat4 = DMFread.Item(Prcat4Col)

                        End If

                        Dim PrNameCol As Integer = DMFread.GetOrdinal("PB_NAME")
                        If DMFread.IsDBNull(PrNameCol) Then
                            PrBrand = "None"
                        Else
                            PrBrand = DMFread.Item(PrNameCol)
                        End If
                        Dim PrUserCol As Integer = DMFread.GetOrdinal("PM_USERFIELD1")
                        Dim FirstP As String = "-"
                        Dim LastP As String = "0"
                        If DMFread.IsDBNull(PrUserCol) Then

                            PrUser = "-"
                        Else
                            PrUser = DMFread.Item(PrUserCol)
                            If PrUser.Contains("Pro") Or PrUser.Contains("pro") Then
                                FirstP = PrUser.Split(New Char() {"P"c}).First
                                LastP = PrUser.Split(New Char() {"P"c}).Last
                            ElseIf PrUser.Contains("pro") Then
                                FirstP = PrUser.Split(New Char() {"p"c}).First
                                LastP = PrUser.Split(New Char() {"p"c}).Last
                            End If
                        End If

                        ' A missing capture date is replaced by the current time, so that product
                        ' gets 0 weeks below.
                        Dim PMCAPCol As Integer = DMFread.GetOrdinal("PM_CAPTUREDATE")
                        Dim PMCAPDATE As Date
                        If DMFread.IsDBNull(PMCAPCol) Then
                            PMCAPDATE = Date.Now
                            PMDATE = Date.Now
                        Else
                            PMDATE = DMFread.Item(PMCAPCol)
                            PMCAPDATE = CDate(PMDATE)
                        End If
                        Try
                            ' DateDiff with DateInterval.Weekday counts whole weeks between now
                            ' and the capture date. PM_CAPTUREDATE in RPT_MARKDOWN therefore holds
                            ' a week count, not a date, and it is negative for past dates: a
                            ' product captured 21 days ago gives "-3".
                            PMDATE = CStr(DateDiff(DateInterval.Weekday, CDate(Now), (PMCAPDATE)))
                        Catch ex As Exception
                            MessageBox.Show("Not a valid Date value " & PMDATE & ".", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)


                        End Try

                        Dim PmDescCol As Integer = DMFread.GetOrdinal("PM_DESCRIPTION")
                        If DMFread.IsDBNull(PmDescCol) Then
                            PMDESC = "No Description"
                        Else
                            PMDESC = DMFread.Item(PmDescCol)
                        End If


                        ' PM_USERFIELD2 is read as the markdown amount. Null or empty gives 0;
                        ' otherwise the text must consist only of digits, dots and commas.
                        Dim PmMarCol As Integer = DMFread.GetOrdinal("PM_USERFIELD2")
                        Dim PMMARKDOWNDEC As Decimal
                        If DMFread.IsDBNull(PmMarCol) Then

                            PMMARKDOWNDEC = 0
                        Else
                            PMMARKDOWN = DMFread.Item(PmMarCol)
                            If PMMARKDOWN = "" Then
                                PMMARKDOWNDEC = 0
                            Else

                                ' Any other character stops the whole load. After the message, the
                                ' connections, commands, table adapter and binding source are
                                ' closed or disposed and Load exits. The Finally then resets the
                                ' progress display, and the report is never filled.
                                If System.Text.RegularExpressions.Regex.IsMatch(PMMARKDOWN, "^[0-9.,]+$") Then
                                    If PMMARKDOWN.Contains(".") Then

                                        ' Dots are swapped for the current culture's decimal
                                        ' separator before the implicit String-to-Decimal
                                        ' conversion, which also reads with the current culture.
                                        ' On a culture whose separator is a comma, "12.50" becomes
                                        ' "12,50" and then 12.5. Text without a dot goes straight
                                        ' to CDec, so any commas in it are read by the current
                                        ' culture's rules.
                                        PMMARKDOWNDEC = Replace(PMMARKDOWN, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                                    Else
                                        PMMARKDOWNDEC = CDec(PMMARKDOWN)
                                    End If


                                Else

                                    MessageBox.Show("The cost for " & PrCode & " is not a number. Please correct, update the database and restart the report.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                    FbConnection.ClearPool(Dmfc)
                                    Dmfc.Close()
                                    Dmfc.Dispose()

                                    FbConnection.ClearPool(sqlc)
                                    sqlc.Close()
                                    sqlc.Dispose()

                                    DMFommand.Dispose()
                                    Cmd.Dispose()
                                    RPT_MARKDOWNTableAdapter.Dispose()
                                    RPT_MARKDOWNBindingSource.Dispose()
                                    SyteRoMainForm.PrgMain.Maximum = 100
                                    SyteRoMainForm.PrgMain.Value = 0
                                    SyteRoMainForm.lblStatus.Text = "Ready."
                                    Application.DoEvents()
                                    Exit Sub
                                End If


                            End If
                        End If

                        ' Money values are stored as currency text formatted with the en-za
                        ' culture rather than the current one. The margin pass later parses
                        ' PL_SALES_VALUE_YTD and PL_COST_VALUE_YTD back with NumberStyles.Currency
                        ' and the same culture, so both places must keep using that one culture.
                        PMMARKDOWN = PMMARKDOWNDEC.ToString("C", New System.Globalization.CultureInfo("en-za"))

                        Dim PmCostCol As Integer = DMFread.GetOrdinal("PM_CURRENTCOSTPRICE")
                        Dim PMCOSTPRICEDEC As Decimal
                        If DMFread.IsDBNull(PmCostCol) Then

                            PMCOSTPRICEDEC = 0
                        Else
                            PMCOSTPRICE = DMFread.Item(PmCostCol)
                            ' The cost uses the same dot-to-separator conversion as the markdown
                            ' value, but with no character check. Text that is not a number makes
                            ' the conversion throw; that is not caught inside the loop and ends
                            ' Load through the outer Finally.
                            If PMCOSTPRICE.Contains(".") Then

                                PMCOSTPRICEDEC = Replace(PMCOSTPRICE, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                            Else
                                PMCOSTPRICEDEC = CDec(PMCOSTPRICE)
                            End If
                        End If
                        PMCOSTPRICE = PMCOSTPRICEDEC.ToString("C", New System.Globalization.CultureInfo("en-za"))


                        Dim PmSellCol As Integer = DMFread.GetOrdinal("PM_STDSELLINGPRICE")
                        'If the ID is NULL then set it to zero so avoid a crash
                        Dim PMSELLPRICEDEC As Decimal
                        If DMFread.IsDBNull(PmSellCol) Then

                            PMSELLPRICEDEC = 0
                        Else
                            PMSELLPRICE = DMFread.Item(PmSellCol)
                            If PMSELLPRICE.Contains(".") Then

                                PMSELLPRICEDEC = Replace(PMSELLPRICE, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                                If PMSELLPRICE.Contains(" ") Then
                                    PMSELLPRICEDEC = Replace(PMSELLPRICE, " ", "")
                                End If

                            Else
                                PMSELLPRICEDEC = CDec(PMSELLPRICE)
                            End If
                        End If
                        ' The selling price ends up as en-za currency text like the cost and
                        ' markdown, with 0 when the column is null.
                        PMSELLPRICE = PMSELLPRICEDEC.ToString("C", New System.Globalization.CultureInfo("en-za"))

                        Dim PrUGoreCol As Integer = DMFread.GetOrdinal("UF_NAME")
                        If DMFread.IsDBNull(PrUGoreCol) Then
                            PrRefs = "-"
                        Else
                            PrRefs = DMFread.Item(PrUGoreCol)
                            ' Only the text "MARKDOWN " with its trailing space is replaced, so a
                            ' name such as "MARKDOWN X" is stored as "-X". Other names are stored
                            ' as read.
                            If (PrRefs.Contains("MARKDOWN")) Then
                                PrRefs = Replace(PrRefs, "MARKDOWN ", "-")
                            End If
                        End If

                        Dim PMYTDQTCol As Integer = DMFread.GetOrdinal("PL_SALES_QTY_YTD")
                        'If the ID is NULL then set it to zero so avoid a crash
                        If DMFread.IsDBNull(PMYTDQTCol) Then
                            PMYTDQTY = "0"
                        Else
                            PMYTDQTY = DMFread.Item(PMYTDQTCol)

                        End If

                        ' The YTD sales value gets the same conversion as the cost and is stored
                        ' as en-za currency text, the format the margin pass parses.
                        Dim PMYTDCol As Integer = DMFread.GetOrdinal("PL_SALES_VALUE_YTD")
                        Dim PMYTDDEC As Decimal
                        If DMFread.IsDBNull(PMYTDCol) Then

                            PMYTDDEC = 0
                        Else
                            PMYTD = DMFread.Item(PMYTDCol)
                            If PMYTD.Contains(".") Then

                                PMYTDDEC = Replace(PMYTD, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                            Else
                                PMYTDDEC = CDec(PMYTD)
                            End If
                        End If
                        PMYTD = PMYTDDEC.ToString("C", New System.Globalization.CultureInfo("en-za"))

                        Dim PMYTDPERDOUB As Double

                        ' This is the sell-through ratio: YTD quantity sold divided by on-hand
                        ' plus YTD quantity sold. With 30 on hand and 10 sold it is 10 / 40 =
                        ' 0.25, which FormatPercent with two decimals turns into 25 percent in the
                        ' current culture's format. CDbl reads both strings with the current
                        ' culture.
                        PMYTDPERDOUB = CDbl(PrBalance) + CDbl(PMYTDQTY)
                        PMYTDPERDOUB = CDbl(PMYTDQTY) / PMYTDPERDOUB
                        If IsDBNull(PMYTDPERDOUB) Or IsNothing(PMYTDPERDOUB) Then
                            PMYTDPERDOUB = 0.0
                        End If


                        PmYtdperc = FormatPercent(PMYTDPERDOUB, 2).ToString()

                        ' With nothing on hand and nothing sold, the division is 0 / 0, which
                        ' gives NaN for a Double, and FormatPercent returns the NaN text. That
                        ' case is stored as the fixed string "0,00%", which uses a comma whatever
                        ' the current culture.
                        If PmYtdperc = "NaN" Then
                            PmYtdperc = "0,00%"
                        End If

                        ' The YTD cost value is converted like the sales value and stored as en-za
                        ' currency text for the margin pass.
                        Dim PMYTDVALUECol As Integer = DMFread.GetOrdinal("PL_COST_VALUE_YTD")
                        Dim PmYtdvalueDEC As Decimal
                        If DMFread.IsDBNull(PMYTDVALUECol) Then

                            PmYtdvalueDEC = 0
                        Else
                            PmYtdvalue = DMFread.Item(PMYTDVALUECol)
                            If PmYtdvalue.Contains(".") Then

                                PmYtdvalueDEC = Replace(PmYtdvalue, ".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                            Else
                                PmYtdvalueDEC = CDec(PmYtdvalue)
                            End If
                        End If
                        PmYtdvalue = PmYtdvalueDEC.ToString("C", New System.Globalization.CultureInfo("en-za"))

                        Dim PMINTRONSTQTYCol As Integer = DMFread.GetOrdinal("PL_QTYINTRANSIT")
                        'If the ID is NULL then set it to zero so avoid a crash
                        If DMFread.IsDBNull(PMINTRONSTQTYCol) Then
                            PMINTRONSTQTY = "0"
                        Else
                            PMINTRONSTQTY = DMFread.Item(PMINTRONSTQTYCol)
                        End If
                        If PMINTRONSTQTY < "0" Then
                            PMINTRONSTQTY = "0"
                        End If

                        Dim PMUNITCol As Integer = DMFread.GetOrdinal("PM_UNITDESCRIPTION")
                        If DMFread.IsDBNull(PMUNITCol) Then
                            PMUNITDES = "-"
                        Else
                            PMUNITDES = DMFread.Item(PMUNITCol)

                        End If

                        ' The layby quantity is stored in TD_QTY_E. Negative integer values become
                        ' "0"; text that is not an integer parses to 0 and is kept as read.
                        Dim PMONLAYBYEQTYCol As Integer = DMFread.GetOrdinal("PL_QTYONLAYBYE")
                        If DMFread.IsDBNull(PMONLAYBYEQTYCol) Then
                            PMONLAYBYEQTY = "0"
                        Else

                            PMONLAYBYEQTY = DMFread.Item(PMONLAYBYEQTYCol)
                        End If
                        Integer.TryParse(PMONLAYBYEQTY, PMLAYBYEQTY)
                        If PMLAYBYEQTY < 0 Then
                            PMONLAYBYEQTY = "0"
                        End If

                        ' This Try covers only building and running the insert; conversion errors
                        ' earlier in the row are not caught here.
                        Try


                            ' Inserts one row per product, passing every value as a string
                            ' parameter. Columns not listed here are filled by the later passes
                            ' through UPDATE statements keyed on PM_PRODUCTCODE: PL_QTYONHAND_WHS,
                            ' PL_QTYONHAND_GLO, PL_QTYONHAND_IND, the sell-date columns,
                            ' TD_LINE_QTY, PL_SALES_QTY_ALL, TD_QTY_L and SALES_MG_YTD.
                            ' CLEARANCE_YTD receives the sell-through percentage, and TD_QTY_E the
                            ' layby quantity.
                            DMFommand.CommandText = "INSERT INTO RPT_MARKDOWN (" _
                        & "PM_PRODUCTCODE, " _
                        & "CT_NAME, " _
                        & "CT_TYPE, " _
                        & "PM_USERFIELD1, " _
                        & "PM_CATEGORY_ID4, " _
                        & "PB_NAME, " _
                        & "PM_CAPTUREDATE, " _
                        & "PM_DESCRIPTION, " _
                        & "PM_USERFIELD2, " _
                        & "PM_CURRENTCOSTPRICE, " _
                        & "PM_STDSELLINGPRICE, " _
                        & "UF_NAME, " _
                        & "PL_QTYONHAND, " _
                        & "PL_SALES_QTY_YTD, " _
                        & "PL_SALES_VALUE_YTD, " _
                        & "CLEARANCE_YTD, " _
                        & "PL_COST_VALUE_YTD, " _
                        & "PL_QTYINTRANSIT, " _
                        & "PM_UNITDESCRIPTION, " _
                        & "TD_QTY_E) " _
                        & "values(" _
                        & "@PM_PRODUCTCODE, @CT_NAME, @CT_TYPE, @PM_USERFIELD1, @PM_CATEGORY_ID4, @PB_NAME, @PM_CAPTUREDATE, @PM_DESCRIPTION, @PM_USERFIELD2, @PM_CURRENTCOSTPRICE, " _
                        & "@PM_STDSELLINGPRICE, @UF_NAME, @PL_QTYONHAND, @PL_SALES_QTY_YTD, @PL_SALES_VALUE_YTD, @CLEARANCE_YTD, @PL_COST_VALUE_YTD, @PL_QTYINTRANSIT, @PM_UNITDESCRIPTION, @TD_QTY_E)"
                            ' The same command object is reused for every row, so its parameters
                            ' must be cleared first; otherwise each AddWithValue would add another
                            ' parameter with the same name.
                            DMFommand.Parameters.Clear()
                            DMFommand.Parameters.AddWithValue("@PM_PRODUCTCODE", PrCode)
                            DMFommand.Parameters.AddWithValue("@CT_NAME", CtName)
                            DMFommand.Parameters.AddWithValue("@CT_TYPE", CtType)
                            DMFommand.Parameters.AddWithValue("@PM_USERFIELD1", PrUser)
                            DMFommand.Parameters.AddWithValue("@PM_CATEGORY_ID4", PrCat4)
                            DMFommand.Parameters.AddWithValue("@PB_NAME", PrBrand)
                            DMFommand.Parameters.AddWithValue("@PM_CAPTUREDATE", PMDATE)
                            DMFommand.Parameters.AddWithValue("@PM_DESCRIPTION", PMDESC)
                            DMFommand.Parameters.AddWithValue("@PM_USERFIELD2", PMMARKDOWN)
                            DMFommand.Parameters.AddWithValue("@PM_CURRENTCOSTPRICE", PMCOSTPRICE)
                            DMFommand.Parameters.AddWithValue("@PM_STDSELLINGPRICE", PMSELLPRICE)
                            DMFommand.Parameters.AddWithValue("@UF_NAME", PrRefs)
                            DMFommand.Parameters.AddWithValue("@PL_QTYONHAND", PrBalance)
                            DMFommand.Parameters.AddWithValue("@PL_SALES_QTY_YTD", PMYTDQTY)
                            DMFommand.Parameters.AddWithValue("@PL_SALES_VALUE_YTD", PMYTD)
                            DMFommand.Parameters.AddWithValue("@CLEARANCE_YTD", PmYtdperc)
                            DMFommand.Parameters.AddWithValue("@PL_COST_VALUE_YTD", PmYtdvalue)
                            DMFommand.Parameters.AddWithValue("@PL_QTYINTRANSIT", PMINTRONSTQTY)
                            DMFommand.Parameters.AddWithValue("@PM_UNITDESCRIPTION", PMUNITDES)
                            DMFommand.Parameters.AddWithValue("@TD_QTY_E", PMONLAYBYEQTY)

                            DMFommand.ExecuteNonQuery()

                            SyteRoMainForm.lblStatus.Text = "Loading Markdown Data, Invoices And Excluding Sales For " & sellDays & " Days. Item Number <" & itemcount & ">"
                            ' Value stays below the Maximum set at the top of the iteration
                            ' (itemcount + 1).
                            SyteRoMainForm.PrgMain.Value = itemcount
                            Application.DoEvents()

                        Catch ex As Exception

                            MessageBox.Show("Errors where detected in this line:" & Chr(13) & Chr(10) _
                                             & PrCode & " - " & CtName & " - " & CtType & " - " & PrUser & " - " & PrCat4 & " - " & PrBrand & " - " & PMDATE & " - " & PMDESC & " - " & PMMARKDOWN & " - " & PMCOSTPRICE & " - " _
                                             & PMSELLPRICE & " - " & PrRefs & " -" & PrBalance & " - " & PMYTDQTY & Chr(13) & Chr(10) & ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                            Dim errs() As DataRow = DSSyteRo.RPT_MARKDOWN.GetErrors()
                            Debug.WriteLine("YourDataTable Errors:" & errs.Length)
                            For i As Integer = 0 To errs.Length - 1
                                Dim cols() As DataColumn = errs(i).GetColumnsInError()
                                For Each col As DataColumn In cols
                                    Debug.WriteLine(col.ColumnName & ":" & errs(i).GetColumnError(col))

                                    MessageBox.Show("ColumnName: " & col.ColumnName & " - " & errs(i).GetColumnError(col))

                                Next
                            Next

                            ' On the error path, once the details are shown, the reader and both
                            ' connections are closed and their pools cleared. The commands, table
                            ' adapter and binding source are disposed and Load exits; the Finally
                            ' then resets the progress bar maximum and label. The Fill at the end
                            ' of Load is not reached, so the disposed adapter is not used again in
                            ' this method.
                            DMFread.Close()
                            FbConnection.ClearPool(Dmfc)
                            Dmfc.Close()
                            Dmfc.Dispose()

                            FbConnection.ClearPool(sqlc)
                            sqlc.Close()
                            sqlc.Dispose()

                            DMFommand.Dispose()
                            Cmd.Dispose()
                            RPT_MARKDOWNTableAdapter.Dispose()
                            RPT_MARKDOWNBindingSource.Dispose()
                            SyteRoMainForm.PrgMain.Value = 0
                            SyteRoMainForm.lblStatus.Text = "Ready."
                            Application.DoEvents()
                            Exit Sub
                        End Try


                    End While
                    ' At the normal end of the pass, the reports connection is closed inside its
                    ' Using, then the reader and the trader connection after it. ClearAllPools
                    ' drops pooled connections before the next pass opens its own pair.
                    FbConnection.ClearPool(Dmfc)
                    Dmfc.Close()
                    Dmfc.Dispose()


                End Using
                DMFread.Close()
                FbConnection.ClearPool(sqlc)
                sqlc.Close()
                sqlc.Dispose()
                Cmd.Dispose()
                FbConnection.ClearAllPools()
                SyteRoMainForm.PrgMain.Value = 0
            End Using
            ' Only the status text follows the database name; this pass runs whatever the name is.
            If SyteRoMainForm.ToolStripDB.Text = "MELVILIA" Then
                SyteRoMainForm.lblStatus.Text = "Loading Melvilia HO SOH."

            ElseIf SyteRoMainForm.ToolStripDB.Text = "TALLALOR" Then
                SyteRoMainForm.lblStatus.Text = "Loading Tallalor HO SOH"

            ElseIf SyteRoMainForm.ToolStripDB.Text = "VELDAZA" Then
                SyteRoMainForm.lblStatus.Text = "Loading Veldaza HO SO"

            Else
                SyteRoMainForm.lblStatus.Text = "Loading Retail SOH."
            End If

            Application.DoEvents()

            ' In the warehouse stock pass, a new reader on the trader database feeds UPDATEs of
            ' PL_QTYONHAND_WHS through a new reports connection.
            Using sqlc = New FbConnection(My.Settings.CSTrader)
                Dim Cmd = New FbCommand
                Dim DMFread As FbDataReader
                Using ItemSoh = New FbConnection(My.Settings.CSReports)
                    Dim ItemSohCommand = New FbCommand
                    ItemSohCommand.Connection = ItemSoh
                    ItemSoh.Open()
                    sqlc.Open()
                    Dim PMSOHCODE As String

                    Cmd.Connection = sqlc
                    ' Uses the same product filter as the first pass, but sums quantities only
                    ' over the stores in INDORGItem and reads only the code and on-hand total.
                    ' With the same filters and an outer ledger join, it returns the product codes
                    ' the first pass inserted, as long as the trader data has not changed in
                    ' between. Each code gets 0 when those stores hold no matching ledger rows.
                    Cmd.CommandText = "SELECT PM_PRODUCTCODE, Max(PM_CATEGORY_ID1), Max(PM_CATEGORY_ID4), Sum(coalesce(PL_QTYONHAND, 0)) AS PL_QTYONHAND FROM PRODUCTS LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (" + INDORGItem + ") AND PM_PRODUCTCODE = PL_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2=''))), CATEGORY WHERE PM_CATEGORY_ID1 IN (" + Cateforie + ") AND PM_CATEGORY_ID1 = CT_CODE AND PM_CATEGORY_ID4 IN (" + DBInd + ") AND CT_TYPE = 0 AND (PS_ALLOWEDIT <> 1) GROUP BY PM_PRODUCTCODE ORDER BY PM_PRODUCTCODE"


                    DMFread = Cmd.ExecuteReader
                    Dim itemcount As Integer = 0

                    ' Progress restarts from 1 in each pass, because itemcount is declared inside
                    ' the pass.
                    While DMFread.Read
                        itemcount += 1
                        SyteRoMainForm.PrgMain.Maximum = itemcount + 1
                        Dim PRColum As Integer = DMFread.GetOrdinal("PM_PRODUCTCODE")
                        If DMFread.IsDBNull(PRColum) Then
                            PMSOHCODE = "No product code"

                        Else
                            PMSOHCODE = DMFread.Item(PRColum)
                        End If
                        Dim Colum As Integer = DMFread.GetOrdinal("PL_QTYONHAND")
                        If DMFread.IsDBNull(Colum) Then
                            PMSOH = "0"
                        Else

                            PMSOH = DMFread.Item(Colum)
                        End If
                        Dim PMSOHINT As Integer
                        ' Negative totals are written as "0", under the same Integer.TryParse rule
                        ' as the on-hand quantity of the first pass.
                        Integer.TryParse(PMSOH, PMSOHINT)
                        If PMSOHINT < 0 Then
                            PMSOH = "0"
                        End If

                        Try


                            ' The UPDATE matches on PM_PRODUCTCODE. A code with no row in
                            ' RPT_MARKDOWN changes nothing and raises no error; a code present in
                            ' several rows updates each of them.
                            ItemSohCommand.CommandText = "update RPT_MARKDOWN set PL_QTYONHAND_WHS=@QTY" _
                                                             & " WHERE PM_PRODUCTCODE =@CODE"
                            ItemSohCommand.Parameters.Clear()
                            ItemSohCommand.Parameters.AddWithValue("@QTY", PMSOH)
                            ItemSohCommand.Parameters.AddWithValue("@CODE", PMSOHCODE)


                            ItemSohCommand.ExecuteNonQuery()

                            If SyteRoMainForm.ToolStripDB.Text = "MELVILIA" Then
                                SyteRoMainForm.lblStatus.Text = "Loading Melvilia HO SOH. <" & itemcount & ">"

                            ElseIf SyteRoMainForm.ToolStripDB.Text = "TALLALOR" Then
                                SyteRoMainForm.lblStatus.Text = "Loading Tallalor HO SOH. <" & itemcount & ">"

                            ElseIf SyteRoMainForm.ToolStripDB.Text = "VELDAZA" Then
                                SyteRoMainForm.lblStatus.Text = "Loading Veldaza HO SO. <" & itemcount & ">"

                            Else
                                SyteRoMainForm.lblStatus.Text = "Loading Retail SOH. <" & itemcount & ">"
                            End If


                            SyteRoMainForm.PrgMain.Value = itemcount

                            Application.DoEvents()

                        Catch ex As Exception
                            MessageBox.Show("Errors where detected in this line:" & Chr(13) & Chr(10) _
                                             & PMSOH & Chr(13) & Chr(10) & ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)


                            ' Same abort sequence as the product pass: everything this pass opened
                            ' is closed, and Load exits without filling the report.
                            DMFread.Close()
                            FbConnection.ClearPool(ItemSoh)
                            ItemSoh.Close()
                            ItemSoh.Dispose()

                            FbConnection.ClearPool(sqlc)
                            sqlc.Close()
                            sqlc.Dispose()

                            ItemSohCommand.Dispose()
                            Cmd.Dispose()
                            RPT_MARKDOWNTableAdapter.Dispose()
                            RPT_MARKDOWNBindingSource.Dispose()
                            SyteRoMainForm.PrgMain.Value = 0
                            SyteRoMainForm.lblStatus.Text = "Ready."
                            Application.DoEvents()
                            Exit Sub
                        End Try

                    End While
                    FbConnection.ClearPool(ItemSoh)
                    ItemSoh.Close()
                    ItemSoh.Dispose()


                End Using
                DMFread.Close()
                FbConnection.ClearPool(sqlc)
                sqlc.Close()
                sqlc.Dispose()

                Cmd.Dispose()
                FbConnection.ClearAllPools()
                SyteRoMainForm.PrgMain.Value = 0
            End Using

            ' Global stock is loaded only for the two database names tested here; for other
            ' databases PL_QTYONHAND_GLO keeps whatever the insert left in it.
            If SyteRoMainForm.ToolStripDB.Text = "Peltevo" Or SyteRoMainForm.ToolStripDB.Text = "ART" Then
                SyteRoMainForm.lblStatus.Text = "Loading Global SOH."

                Application.DoEvents()
                Using sqlc = New FbConnection(My.Settings.CSTrader)
                    Dim ItemSohg = New FbCommand
                    Dim DMFread As FbDataReader
                    Using ItemSohGlo = New FbConnection(My.Settings.CSReports)
                        Dim ItemSohGlocommand = New FbCommand
                        ItemSohGlocommand.Connection = ItemSohGlo
                        ItemSohGlo.Open()
                        sqlc.Open()
                        Dim PMSOHGLOCODE As String

                        ItemSohg.Connection = sqlc
                        ' Same query shape as the warehouse pass, summed over the stores in
                        ' INDMIXItem.
                        ItemSohg.CommandText = "SELECT PM_PRODUCTCODE, Max(PM_CATEGORY_ID1), Max(PM_CATEGORY_ID4), Sum(coalesce(PL_QTYONHAND, 0)) AS PL_QTYONHAND FROM PRODUCTS LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (" + INDMIXItem + ") AND PM_PRODUCTCODE = PL_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2=''))), CATEGORY WHERE PM_CATEGORY_ID1 IN (" + Cateforie + ") AND PM_CATEGORY_ID1 = CT_CODE AND PM_CATEGORY_ID4 IN (" + DBInd + ") AND CT_TYPE = 0 AND (PS_ALLOWEDIT <> 1) GROUP BY PM_PRODUCTCODE ORDER BY PM_PRODUCTCODE"


                        DMFread = ItemSohg.ExecuteReader
                        Dim itemcount As Integer = 0

                        While DMFread.Read
                            itemcount += 1
                            SyteRoMainForm.PrgMain.Maximum = itemcount + 1
                            Dim PRColum As Integer = DMFread.GetOrdinal("PM_PRODUCTCODE")
                            If DMFread.IsDBNull(PRColum) Then
                                PMSOHGLOCODE = "No product code"

                            Else
                                PMSOHGLOCODE = DMFread.Item(PRColum)
                            End If
                            Dim Colum As Integer = DMFread.GetOrdinal("PL_QTYONHAND")
                            If DMFread.IsDBNull(Colum) Then
                                PMSOHGLO = "0"
                            Else

                                PMSOHGLO = DMFread.Item(Colum)
                            End If
                            Dim PMSOHINT As Integer
                            Integer.TryParse(PMSOHGLO, PMSOHINT)
                            If PMSOHINT < 0 Then
                                PMSOHGLO = "0"
                            End If

                            Try


                                ' Writes the global total into PL_QTYONHAND_GLO of the product's
                                ' row, clearing the reused command's parameters first.
                                ItemSohGlocommand.CommandText = "update RPT_MARKDOWN set PL_QTYONHAND_GLO=@QTY" _
                                                                 & " WHERE PM_PRODUCTCODE =@CODE"
                                ItemSohGlocommand.Parameters.Clear()
                                ItemSohGlocommand.Parameters.AddWithValue("@QTY", PMSOHGLO)
                                ItemSohGlocommand.Parameters.AddWithValue("@CODE", PMSOHGLOCODE)


                                ItemSohGlocommand.ExecuteNonQuery()
                                SyteRoMainForm.lblStatus.Text = "Loading Global SOH. <" & itemcount & ">"

                                SyteRoMainForm.PrgMain.Value = itemcount

                                Application.DoEvents()

                            Catch ex As Exception
                                MessageBox.Show("Errors where detected in this line:" & Chr(13) & Chr(10) _
                                                 & PMSOHGLO & Chr(13) & Chr(10) & ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)


                                DMFread.Close()
                                FbConnection.ClearPool(ItemSohGlo)
                                ItemSohGlo.Close()
                                ItemSohGlo.Dispose()
                                FbConnection.ClearPool(sqlc)
                                sqlc.Close()
                                sqlc.Dispose()
                                ItemSohGlocommand.Dispose()
                                ItemSohg.Dispose()
                                RPT_MARKDOWNTableAdapter.Dispose()
                                RPT_MARKDOWNBindingSource.Dispose()
                                SyteRoMainForm.PrgMain.Value = 0
                                SyteRoMainForm.lblStatus.Text = "Ready."
                                Application.DoEvents()
                                Exit Sub
                            End Try

                        End While

                        FbConnection.ClearPool(ItemSohGlo)
                        ItemSohGlo.Close()
                        ItemSohGlo.Dispose()

                    End Using

                    DMFread.Close()
                    FbConnection.ClearPool(sqlc)
                    sqlc.Close()
                    sqlc.Dispose()

                    ItemSohg.Dispose()
                    FbConnection.ClearAllPools()
                    SyteRoMainForm.PrgMain.Value = 0
                End Using
            End If

            ' Integrity stock is loaded only for this one database name, into PL_QTYONHAND_IND.
            If SyteRoMainForm.ToolStripDB.Text = "Peltevo" Then
                SyteRoMainForm.lblStatus.Text = "Loading Integrity SOH."

                Application.DoEvents()
                Using sqlc = New FbConnection(My.Settings.CSTrader)
                    Dim ItemSohI = New FbCommand
                    Dim DMFread As FbDataReader
                    Using ItemSohInd = New FbConnection(My.Settings.CSReports)
                        Dim ItemSohIndcommand = New FbCommand
                        ItemSohIndcommand.Connection = ItemSohInd
                        ItemSohInd.Open()
                        sqlc.Open()
                        Dim PMSOHINDCODE As String


                        ItemSohI.Connection = sqlc
                        ' Same query shape again, with IntegrityWhsSoh as the store list.
                        ItemSohI.CommandText = "SELECT PM_PRODUCTCODE, Max(PM_CATEGORY_ID1), Max(PM_CATEGORY_ID4), Sum(coalesce(PL_QTYONHAND, 0)) AS PL_QTYONHAND FROM PRODUCTS LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (" + IntegrityWhsSoh + ") AND PM_PRODUCTCODE = PL_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2=''))), CATEGORY WHERE PM_CATEGORY_ID1 IN (" + Cateforie + ") AND PM_CATEGORY_ID1 = CT_CODE AND PM_CATEGORY_ID4 IN (" + DBInd + ") AND CT_TYPE = 0 AND (PS_ALLOWEDIT <> 1) GROUP BY PM_PRODUCTCODE ORDER BY PM_PRODUCTCODE"


                        DMFread = ItemSohI.ExecuteReader
                        Dim itemcount As Integer = 0

                        While DMFread.Read
                            itemcount += 1
                            SyteRoMainForm.PrgMain.Maximum = itemcount + 1
                            Dim PRColum As Integer = DMFread.GetOrdinal("PM_PRODUCTCODE")
                            If DMFread.IsDBNull(PRColum) Then
                                PMSOHINDCODE = "No product code"

                            Else
                                PMSOHINDCODE = DMFread.Item(PRColum)
                            End If

                            Dim Colum As Integer = DMFread.GetOrdinal("PL_QTYONHAND")
                            If DMFread.IsDBNull(Colum) Then
                                PMSOHIND = "0"
                            Else

                                PMSOHIND = DMFread.Item(Colum)
                            End If
                            Dim PMSOHINT As Integer
                            Integer.TryParse(PMSOHIND, PMSOHINT)
                            If PMSOHINT < 0 Then
                                PMSOHIND = "0"
                            End If


                            Try


                                ItemSohIndcommand.CommandText = "update RPT_MARKDOWN set PL_QTYONHAND_IND=@QTY" _
                                                                 & " WHERE PM_PRODUCTCODE =@CODE"
                                ItemSohIndcommand.Parameters.Clear()
                                ItemSohIndcommand.Parameters.AddWithValue("@QTY", PMSOHIND)
                                ItemSohIndcommand.Parameters.AddWithValue("@CODE", PMSOHINDCODE)


                                ItemSohIndcommand.ExecuteNonQuery()

                                SyteRoMainForm.lblStatus.Text = "Loading Independence SOH. <" & itemcount & ">"

                                SyteRoMainForm.PrgMain.Value = itemcount

                                Application.DoEvents()

                            Catch ex As Exception
                                MessageBox.Show("Errors where detected in this line:" & Chr(13) & Chr(10) _
                                                 & PMSOHIND & Chr(13) & Chr(10) & ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)


                                DMFread.Close()
                                FbConnection.ClearPool(ItemSohInd)
                                ItemSohInd.Close()
                                ItemSohInd.Dispose()
                                FbConnection.ClearPool(sqlc)
                                sqlc.Close()
                                sqlc.Dispose()

                                ItemSohIndcommand.Dispose()
                                ItemSohI.Dispose()
                                RPT_MARKDOWNTableAdapter.Dispose()
                                RPT_MARKDOWNBindingSource.Dispose()
                                SyteRoMainForm.PrgMain.Value = 0
                                SyteRoMainForm.lblStatus.Text = "Ready."
                                Application.DoEvents()
                                Exit Sub
                            End Try
                        End While
                        FbConnection.ClearPool(ItemSohInd)
                        ItemSohInd.Close()
                        ItemSohInd.Dispose()
                    End Using
                    DMFread.Close()
                    FbConnection.ClearPool(sqlc)
                    sqlc.Close()
                    sqlc.Dispose()
                    ItemSohI.Dispose()
                    FbConnection.ClearAllPools()
                    SyteRoMainForm.PrgMain.Value = 0
                End Using
            End If


            '' Markdown date
            SyteRoMainForm.lblStatus.Text = "Loading Transaction Dates."

            Application.DoEvents()
            ' The sale dates pass records, for each product sold in the selected stores, the first
            ' and last transaction dates and the weeks since the first sale.
            Using sqlc = New FbConnection(My.Settings.CSTrader)
                Dim DatFirstSale = New FbCommand
                Using DatFirstSaleUpTrader = New FbConnection(My.Settings.CSReports)
                    Dim DatFirstSaleUpTradercommand = New FbCommand
                    DatFirstSaleUpTradercommand.Connection = DatFirstSaleUpTrader
                    DatFirstSaleUpTrader.Open()
                    sqlc.Open()
                    Dim FirstSale As String
                    Dim LastSale As String
                    Dim PmProductCode As String

                    DatFirstSale.Connection = sqlc
                    ' This query ignores the selected date range and categories. It takes the
                    ' earliest and latest transaction date over transaction types 0, 2 and 34 in
                    ' the DBTrader stores, matched to ledger rows of the same store and product.
                    ' Codes it returns that have no row in RPT_MARKDOWN update nothing.
                    DatFirstSale.CommandText = "SELECT td_productcode As Product_Code, min(th_transaction_date) As First_Sale, max(th_transaction_date) As Last_Sale from sales_transaction_detail Join sales_transaction_header On (th_id=td_document_id And th_type=td_type And th_store_id=td_store_id) Left OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID=TH_STORE_ID And PL_PRODUCTCODE = TD_PRODUCTCODE And PL_SUBTYPE1 = TD_SUB_TYPE1 And PL_SUBTYPE2 = TD_SUB_TYPE2 And PL_LOCATION_ID = TD_LOCATION_ID) where th_type in (0, 2, 34) And td_productcode = pl_productcode And PL_STORE_ID IN (" + DBTrader + ") AND th_store_id = pl_store_id And ((td_sub_type1 = pl_subtype1 And td_sub_type2 = pl_subtype2) Or pl_subtype1 ='') Group by td_productcode "
                    Dim DMFread As FbDataReader = DatFirstSale.ExecuteReader
                    Dim itemcount As Integer = 0


                    While DMFread.Read
                        itemcount += 1
                        SyteRoMainForm.PrgMain.Maximum = itemcount + 1
                        Dim PRColum As Integer = DMFread.GetOrdinal("PRODUCT_CODE")
                        If DMFread.IsDBNull(PRColum) Then
                            PmProductCode = "No product code"

                        Else
                            PmProductCode = DMFread.Item(PRColum)
                        End If
                        Dim PmSelDateCol As Integer = DMFread.GetOrdinal("FIRST_SALE")
                        If DMFread.IsDBNull(PmSelDateCol) Then
                            FirstSale = "No Data"
                        Else
                            FirstSale = DMFread.Item(PmSelDateCol)

                            ' A date that is null, not recognised by IsDate, or not later than the
                            ' threshold literal is stored as the text "No Data". A valid date is
                            ' reformatted as the current culture's short date.
                            If IsDate(FirstSale) Then


                                If CDate(FirstSale) > CDate("1899/12/30") Then
                                    Dim ConDate As DateTime = CDate(FirstSale)
                                    FirstSale = FormatDateTime(ConDate, DateFormat.ShortDate)
                                Else
                                    FirstSale = "No Data"
                                End If
                            Else
                                FirstSale = "No Data"
                            End If
                        End If

                        Dim PmLastSelDateCol As Integer = DMFread.GetOrdinal("LAST_SALE")
                        If DMFread.IsDBNull(PmLastSelDateCol) Then
                            LastSale = "No Data"
                        Else

                            LastSale = DMFread.Item(PmLastSelDateCol)

                            If IsDate(LastSale) Then


                                If CDate(LastSale) > CDate("1899/12/30") Then
                                    Dim ConDate As DateTime = CDate(LastSale)
                                    LastSale = FormatDateTime(ConDate, DateFormat.ShortDate)
                                Else
                                    LastSale = "No Data"
                                End If
                            Else
                                LastSale = "No Data"
                            End If
                        End If

                        ' When FirstSale is "No Data", the week count is skipped and the sell date
                        ' is also stored as "No Data". Otherwise SELLDATE is the whole-week
                        ' difference from now back to the first sale, negative for a past sale: a
                        ' sale 70 days ago gives "-10".
                        If Not FirstSale = "No Data" Then
                            Dim PmSelDateDate As Date = CDate(FirstSale)
                            Try
                                SELLDATE = CStr(DateDiff(DateInterval.Weekday, Now, PmSelDateDate)) & ""
                            Catch ex As Exception
                                MessageBox.Show("Not a valid Date value " & FirstSale & ".", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

                            End Try
                        Else
                            SELLDATE = "No Data"
                        End If


                        Try


                            ' One UPDATE sets all three sale-date columns of the product's row at
                            ' once.
                            DatFirstSaleUpTradercommand.CommandText = "update RPT_MARKDOWN set PL_FIRSTSELLDATE=@FIRSTSALE" _
                                                            & "," & "PL_LASTSELLDATE=@LASTSALE" _
                                                           & "," & "PL_SELLDATE=@SELLDATE" _
                                                           & " WHERE PM_PRODUCTCODE =@CODE"
                            DatFirstSaleUpTradercommand.Parameters.Clear()
                            DatFirstSaleUpTradercommand.Parameters.AddWithValue("@FIRSTSALE", FirstSale)
                            DatFirstSaleUpTradercommand.Parameters.AddWithValue("@LASTSALE", LastSale)
                            DatFirstSaleUpTradercommand.Parameters.AddWithValue("@SELLDATE", SELLDATE)
                            DatFirstSaleUpTradercommand.Parameters.AddWithValue("@CODE", PmProductCode)


                            DatFirstSaleUpTradercommand.ExecuteNonQuery()

                            SyteRoMainForm.lblStatus.Text = "Loading Transaction Dates. <" & itemcount & ">"

                            SyteRoMainForm.PrgMain.Value = itemcount

                            Application.DoEvents()

                        Catch ex As Exception
                            MessageBox.Show("Errors where detected in this line:" & Chr(13) & Chr(10) _
                                                 & PmProductCode & Chr(13) & Chr(10) & ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)


                            DMFread.Close()
                            FbConnection.ClearPool(DatFirstSaleUpTrader)
                            DatFirstSaleUpTrader.Close()
                            DatFirstSaleUpTrader.Dispose()
                            FbConnection.ClearPool(sqlc)
                            sqlc.Close()
                            sqlc.Dispose()
                            DatFirstSaleUpTradercommand.Dispose()
                            DatFirstSale.Dispose()
                            RPT_MARKDOWNTableAdapter.Dispose()
                            RPT_MARKDOWNBindingSource.Dispose()
                            SyteRoMainForm.PrgMain.Value = 0
                            SyteRoMainForm.lblStatus.Text = "Ready."
                            Exit Sub
                        End Try


                    End While
                    DMFread.Close()
                    FbConnection.ClearPool(DatFirstSaleUpTrader)
                    DatFirstSaleUpTrader.Close()
                    DatFirstSaleUpTrader.Dispose()
                    DatFirstSaleUpTradercommand.Dispose()

                End Using
                FbConnection.ClearPool(sqlc)
                sqlc.Close()
                sqlc.Dispose()
                DatFirstSale.Dispose()
                FbConnection.ClearAllPools()
                SyteRoMainForm.PrgMain.Value = 0
            End Using
            SyteRoMainForm.lblStatus.Text = "Loading 1 Week Sales."

            Application.DoEvents()
            '' Last Week Sales


            Using sqlc = New FbConnection(My.Settings.CSTrader)
                Dim ItemSalesW = New FbCommand
                Using ItemSalesWTrader = New FbConnection(My.Settings.CSReports)
                    Dim ItemSalesWTradercommand = New FbCommand
                    ItemSalesWTradercommand.Connection = ItemSalesWTrader
                    ItemSalesWTrader.Open()
                    sqlc.Open()
                    Dim PMSalesW As String

                    ItemSalesW.Connection = sqlc
                    ItemSalesW.CommandText = "SELECT MAX(TH_TYPE) AS TH_TYPE, MAX(TH_TRANSACTION_DATE) AS TH_TRANSACTION_DATE, MAX(CAST(SUBSTRING(TH_TRANSACTION_DATE FROM 1 FOR 7) || '-01' AS DATE)) AS TH_TRANSACTION_MONTH, MAX(C1.CT_NAME || ' (' || TD_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, MAX(C2.CT_NAME || ' (' || TD_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, MAX(C3.CT_NAME || ' (' || TD_CATEGORY_ID3 || ')') AS C3_CT_NAME_C3_CT_CODE, MAX(C4.CT_NAME || ' (' || TD_CATEGORY_ID4 || ')') AS C4_CT_NAME_C4_CT_CODE, MAX(TD_CATEGORY_ID1) AS C1_CAT_CODE, MAX(TD_CATEGORY_ID2) AS C2_CAT_CODE, MAX(TD_CATEGORY_ID3) AS C3_CAT_CODE, MAX(TD_CATEGORY_ID4) AS C4_CAT_CODE, TD_PRODUCTCODE AS TD_PRODUCTCODE, SUM(-TD_SIGN * TD_QTY * TD_PACK_QTY) AS TD_LINE_QTY /* MAX((SELECT (PXC_COLOUR_DESCRIPTION) FROM PRODUCT_COLOUR WHERE PXC_PRODUCTCODE=D.TD_PRODUCTCODE AND PXC_COLOURCODE=D.TD_SUB_TYPE1) || ' - ' || TD_SUB_TYPE1) AS COLOURNAME, MAX((SELECT (PXS_SIZE_DESCRIPTION) FROM PRODUCT_SIZE WHERE PXS_PRODUCTCODE=D.TD_PRODUCTCODE AND PXS_SIZECODE=D.TD_SUB_TYPE2) || ' - ' || TD_SUB_TYPE2) AS SIZENAME, //MAX((SELECT MAX (CL_DESCRIPTION) FROM COLOUR_TYPES WHERE CL_CODE=D.TD_SUB_TYPE1 GROUP BY CL_CODE) || ' - ' || TD_SUB_TYPE1) AS COLOURNAME, //MAX((SELECT MAX (SZ_DESCRIPTION) FROM SIZE_TYPES WHERE SZ_CODE=D.TD_SUB_TYPE2 GROUP BY SZ_CODE) || ' - ' || TD_SUB_TYPE2) AS SIZENAME */ FROM SALES_TRANSACTION_HEADER JOIN SALES_TRANSACTION_DETAIL AS D ON (TD_TYPE=TH_TYPE AND TD_STORE_ID=TH_STORE_ID AND TD_DOCUMENT_ID=TH_ID) LEFT OUTER JOIN CATEGORY AS C1 ON (C1.CT_CODE=TD_CATEGORY_ID1 AND C1.CT_TYPE='0') LEFT OUTER JOIN CATEGORY AS C2 ON (C2.CT_CODE=TD_CATEGORY_ID2 AND C2.CT_TYPE='1') LEFT OUTER JOIN CATEGORY AS C3 ON (C3.CT_CODE=TD_CATEGORY_ID3 AND C3.CT_TYPE='2') LEFT OUTER JOIN CATEGORY AS C4 ON (C4.CT_CODE=TD_CATEGORY_ID4 AND C4.CT_TYPE='3') LEFT OUTER JOIN PRODUCTS ON (PM_PRODUCTCODE=TD_PRODUCTCODE) WHERE TD_CATEGORY_ID1 IN (" + Cateforie + ") AND TD_CATEGORY_ID4 IN (" + DBInd + ") AND TH_STORE_ID IN (" + DBTrader + ") AND TH_TYPE IN (0,1,2,3,34,35) AND (TH_TRANSACTION_DATE > '" + Format(CDate(Datefromstr), "yyyy-MM-dd") + "' OR (TH_TRANSACTION_DATE = '" + Format(CDate(Datefromstr), "yyyy-MM-dd") + "' AND TH_TRANSACTION_TIME >= '" + TimeFromStr + "')) AND (TH_TRANSACTION_DATE < '" + Format(CDate(DateToStr), "yyyy-MM-dd") + "' OR (TH_TRANSACTION_DATE = '" + Format(CDate(DateToStr), "yyyy-MM-dd") + "' AND TH_TRANSACTION_TIME <= '" + TimeToStr + "')) GROUP BY TD_PRODUCTCODE ORDER BY MAX(TD_PRODUCTCODE), MAX((SELECT (PXC_COLOUR_DESCRIPTION) FROM PRODUCT_COLOUR WHERE PXC_PRODUCTCODE=D.TD_PRODUCTCODE AND PXC_COLOURCODE=D.TD_SUB_TYPE1)), MAX((SELECT (PXS_SORT) FROM PRODUCT_SIZE WHERE PXS_PRODUCTCODE=D.TD_PRODUCTCODE AND PXS_SIZECODE=D.TD_SUB_TYPE2))"


                    ' The reader streams rows while the updates go through ItemSalesWTrader, so it
                    ' stays open until the loop ends.
                    Dim DMFread As FbDataReader = ItemSalesW.ExecuteReader
                    Dim itemcount As Integer = 0

                    While DMFread.Read
                        itemcount += 1
                        SyteRoMainForm.PrgMain.Maximum = itemcount + 1
                        Dim PRColum As Integer = DMFread.GetOrdinal("TD_PRODUCTCODE")
                        If DMFread.IsDBNull(PRColum) Then
                            PMSalesCODE = "No product code"

                        Else
                            PMSalesCODE = DMFread.Item(PRColum)
                        End If
                        ' A null total is stored as "0".
                        Dim Sum As Integer = DMFread.GetOrdinal("TD_LINE_QTY")
                        If DMFread.IsDBNull(Sum) Then
                            PMSalesW = "0"

                        Else

                            PMSalesW = DMFread.Item(Sum)
                            If PMSalesW < "0" Then
                                PMSalesW = "0"
                            End If

                        End If
                        Try


                            ' Clears the reused command's parameters, then writes the quantity to
                            ' TD_LINE_QTY of the product's row.
                            ItemSalesWTradercommand.CommandText = "update RPT_MARKDOWN set TD_LINE_QTY=@QTY" _
                                                                & " WHERE PM_PRODUCTCODE =@CODE"
                            ItemSalesWTradercommand.Parameters.Clear()
                            ItemSalesWTradercommand.Parameters.AddWithValue("@QTY", PMSalesW)
                            ItemSalesWTradercommand.Parameters.AddWithValue("@CODE", PMSalesCODE)


                            ItemSalesWTradercommand.ExecuteNonQuery()

                            SyteRoMainForm.lblStatus.Text = "Loading 1 Week Sales. <" & itemcount & ">"

                            SyteRoMainForm.PrgMain.Value = itemcount

                            Application.DoEvents()

                        Catch ex As Exception
                            MessageBox.Show("Errors where detected in this line:" & Chr(13) & Chr(10) _
                                                 & PMSalesCODE & Chr(13) & Chr(10) & ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

                            DMFread.Close()
                            FbConnection.ClearPool(ItemSalesWTrader)
                            ItemSalesWTrader.Close()
                            ItemSalesWTrader.Dispose()

                            FbConnection.ClearPool(sqlc)
                            sqlc.Close()
                            sqlc.Dispose()

                            ItemSalesWTradercommand.Dispose()
                            ItemSalesW.Dispose()
                            RPT_MARKDOWNTableAdapter.Dispose()
                            RPT_MARKDOWNBindingSource.Dispose()
                            SyteRoMainForm.PrgMain.Value = 0
                            SyteRoMainForm.lblStatus.Text = "Ready."
                            Exit Sub
                        End Try


                    End While
                    DMFread.Close()
                    FbConnection.ClearPool(ItemSalesWTrader)
                    ItemSalesWTrader.Close()
                    ItemSalesWTrader.Dispose()
                    ItemSalesWTradercommand.Dispose()

                End Using

                FbConnection.ClearPool(sqlc)
                sqlc.Close()
                sqlc.Dispose()
                ItemSalesW.Dispose()
                FbConnection.ClearAllPools()
                SyteRoMainForm.PrgMain.Value = 0
            End Using
            SyteRoMainForm.lblStatus.Text = "Loading All Sales."

            Application.DoEvents()
            ''All Sales

            Using sqlc = New FbConnection(My.Settings.CSTrader)
                Dim ItemSales = New FbCommand
                Using ItemSalesTrader = New FbConnection(My.Settings.CSReports)
                    Dim ItemSalesTradercommand = New FbCommand
                    ItemSalesTradercommand.Connection = ItemSalesTrader
                    ItemSalesTrader.Open()
                    sqlc.Open()
                    Dim PMSales As String

                    ItemSales.Connection = sqlc
                    ' Unlike the other sales query, this one has no category or season filter and
                    ' selects stores by exclusion: TH_STORE_ID must differ from each of the six
                    ' ids set for the database. The range runs from the fixed DateFromStrp to
                    ' DateToStrp, with the same boundary-time rules, and the per-product total
                    ' goes to PL_SALES_QTY_ALL.
                    ItemSales.CommandText = "SELECT MAX(TH_TYPE) AS TH_TYPE, MAX(TH_TRANSACTION_DATE) AS TH_TRANSACTION_DATE, MAX(CAST(SUBSTRING(TH_TRANSACTION_DATE FROM 1 FOR 7) || '-01' AS DATE)) AS TH_TRANSACTION_MONTH, MAX(C1.CT_NAME || ' (' || TD_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, MAX(C2.CT_NAME || ' (' || TD_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, MAX(C3.CT_NAME || ' (' || TD_CATEGORY_ID3 || ')') AS C3_CT_NAME_C3_CT_CODE, MAX(C4.CT_NAME || ' (' || TD_CATEGORY_ID4 || ')') AS C4_CT_NAME_C4_CT_CODE, MAX(TD_CATEGORY_ID1) AS C1_CAT_CODE, MAX(TD_CATEGORY_ID2) AS C2_CAT_CODE, MAX(TD_CATEGORY_ID3) AS C3_CAT_CODE, MAX(TD_CATEGORY_ID4) AS C4_CAT_CODE, TD_PRODUCTCODE AS TD_PRODUCTCODE, SUM(-TD_SIGN * TD_QTY * TD_PACK_QTY) AS TD_LINE_QTY /* MAX((SELECT (PXC_COLOUR_DESCRIPTION) FROM PRODUCT_COLOUR WHERE PXC_PRODUCTCODE=D.TD_PRODUCTCODE AND PXC_COLOURCODE=D.TD_SUB_TYPE1) || ' - ' || TD_SUB_TYPE1) AS COLOURNAME, MAX((SELECT (PXS_SIZE_DESCRIPTION) FROM PRODUCT_SIZE WHERE PXS_PRODUCTCODE=D.TD_PRODUCTCODE AND PXS_SIZECODE=D.TD_SUB_TYPE2) || ' - ' || TD_SUB_TYPE2) AS SIZENAME, //MAX((SELECT MAX (CL_DESCRIPTION) FROM COLOUR_TYPES WHERE CL_CODE=D.TD_SUB_TYPE1 GROUP BY CL_CODE) || ' - ' || TD_SUB_TYPE1) AS COLOURNAME, //MAX((SELECT MAX (SZ_DESCRIPTION) FROM SIZE_TYPES WHERE SZ_CODE=D.TD_SUB_TYPE2 GROUP BY SZ_CODE) || ' - ' || TD_SUB_TYPE2) AS SIZENAME */ FROM SALES_TRANSACTION_HEADER JOIN SALES_TRANSACTION_DETAIL AS D ON (TD_TYPE=TH_TYPE AND TD_STORE_ID=TH_STORE_ID AND TD_DOCUMENT_ID=TH_ID) LEFT OUTER JOIN CATEGORY AS C1 ON (C1.CT_CODE=TD_CATEGORY_ID1 AND C1.CT_TYPE='0') LEFT OUTER JOIN CATEGORY AS C2 ON (C2.CT_CODE=TD_CATEGORY_ID2 AND C2.CT_TYPE='1') LEFT OUTER JOIN CATEGORY AS C3 ON (C3.CT_CODE=TD_CATEGORY_ID3 AND C3.CT_TYPE='2') LEFT OUTER JOIN CATEGORY AS C4 ON (C4.CT_CODE=TD_CATEGORY_ID4 AND C4.CT_TYPE='3') LEFT OUTER JOIN PRODUCTS ON (PM_PRODUCTCODE=TD_PRODUCTCODE) WHERE TH_STORE_ID <> " + INDPRC + " AND TH_STORE_ID <> " + INDVALUEItem + " AND TH_STORE_ID <> " + DMFSOHItem + " AND TH_STORE_ID <> " + INDMIXItem + " AND TH_STORE_ID <> " + INDORGItem + " AND TH_STORE_ID <> " + IntegrityWhsSoh + " AND TH_TYPE IN (0,1,2,3,34,35) AND (TH_TRANSACTION_DATE > '" + DateFromStrp + "' OR (TH_TRANSACTION_DATE = '" + DateFromStrp + "' AND TH_TRANSACTION_TIME >= '" + TimeFromStr + "')) AND (TH_TRANSACTION_DATE < '" + Format(CDate(DateToStrp), "yyyy-MM-dd") + "' OR (TH_TRANSACTION_DATE = '" + Format(CDate(DateToStrp), "yyyy-MM-dd") + "' AND TH_TRANSACTION_TIME <= '" + TimeToStr + "')) GROUP BY TD_PRODUCTCODE ORDER BY MAX(TD_PRODUCTCODE), MAX((SELECT (PXC_COLOUR_DESCRIPTION) FROM PRODUCT_COLOUR WHERE PXC_PRODUCTCODE=D.TD_PRODUCTCODE AND PXC_COLOURCODE=D.TD_SUB_TYPE1)), MAX((SELECT (PXS_SORT) FROM PRODUCT_SIZE WHERE PXS_PRODUCTCODE=D.TD_PRODUCTCODE AND PXS_SIZECODE=D.TD_SUB_TYPE2))"


                    Dim DMFread As FbDataReader = ItemSales.ExecuteReader
                    Dim itemcount As Integer = 0

                    While DMFread.Read
                        itemcount += 1
                        SyteRoMainForm.PrgMain.Maximum = itemcount + 1
                        Dim PRColum As Integer = DMFread.GetOrdinal("TD_PRODUCTCODE")
                        If DMFread.IsDBNull(PRColum) Then
                            PMSalesCODE = "No product code"

                        Else
                            PMSalesCODE = DMFread.Item(PRColum)
                        End If
                        Dim Sum As Integer = DMFread.GetOrdinal("TD_LINE_QTY")
                        If DMFread.IsDBNull(Sum) Then
                            PMSales = "0"

                        Else

                            PMSales = DMFread.Item(Sum)
                            If PMSales < "0" Then
                                PMSales = "0"
                            End If

                        End If
                        Try


                            ItemSalesTradercommand.CommandText = "update RPT_MARKDOWN set PL_SALES_QTY_ALL=@QTY" _
                                                                & " WHERE PM_PRODUCTCODE =@CODE"
                            ItemSalesTradercommand.Parameters.Clear()
                            ItemSalesTradercommand.Parameters.AddWithValue("@QTY", PMSales)
                            ItemSalesTradercommand.Parameters.AddWithValue("@CODE", PMSalesCODE)


                            ItemSalesTradercommand.ExecuteNonQuery()

                            SyteRoMainForm.lblStatus.Text = "Loading All Sales. <" & itemcount & ">"

                            SyteRoMainForm.PrgMain.Value = itemcount

                            Application.DoEvents()

                        Catch ex As Exception
                            MessageBox.Show("Errors where detected in this line:" & Chr(13) & Chr(10) _
                                                 & PMSalesCODE & Chr(13) & Chr(10) & ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

                            DMFread.Close()
                            FbConnection.ClearPool(ItemSalesTrader)
                            ItemSalesTrader.Close()
                            ItemSalesTrader.Dispose()

                            FbConnection.ClearPool(sqlc)
                            sqlc.Close()
                            sqlc.Dispose()

                            ItemSalesTradercommand.Dispose()
                            ItemSales.Dispose()
                            RPT_MARKDOWNTableAdapter.Dispose()
                            RPT_MARKDOWNBindingSource.Dispose()
                            SyteRoMainForm.PrgMain.Value = 0
                            SyteRoMainForm.lblStatus.Text = "Ready."
                            Exit Sub
                        End Try


                    End While
                    DMFread.Close()
                    FbConnection.ClearPool(ItemSalesTrader)
                    ItemSalesTrader.Close()
                    ItemSalesTrader.Dispose()
                    ItemSalesTradercommand.Dispose()

                End Using

                FbConnection.ClearPool(sqlc)
                sqlc.Close()
                sqlc.Dispose()

                ItemSales.Dispose()
                FbConnection.ClearAllPools()
                SyteRoMainForm.PrgMain.Value = 0
            End Using

            SyteRoMainForm.lblStatus.Text = "Loading Excesses and Losses."

            Application.DoEvents()
            ''Losses
            Using sqlc = New FbConnection(My.Settings.CSTrader)
                Dim ItemLose = New FbCommand
                Using ItemLosewh = New FbConnection(My.Settings.CSReports)
                    Dim ItemLosewhcommand = New FbCommand
                    ItemLosewhcommand.Connection = ItemLosewh
                    ItemLosewh.Open()
                    sqlc.Open()
                    Dim PMLOSECODE As String
                    ' PrevLoseCode and the two running sums carry state from one journal row to
                    ' the next.
                    Dim PrevLoseCode As String = ""
                    Dim LoseQty As String = "0"
                    ItemLose.Connection = sqlc
                    ' Reads inventory journal rows of types 6 and 7 in the DBTrader, INDMIXItem
                    ' and INDORGItem stores, within the selected date range and categories.
                    ' Grouping by document, product and both subtypes can return several rows per
                    ' product. Ordering by product code delivers those rows one after another,
                    ' which the running totals below depend on.
                    ItemLose.CommandText = "SELECT MAX(TT_NAME) As TT_NAME, MAX(TH_TRANSACTION_DATE) As TH_TRANSACTION_DATE, MAX(TH_TRANSACTION_TIME) As TH_TRANSACTION_TIME, MAX(TH_TRANSACTION_TOTAL * -TH_SIGN) As TH_TRANSACTION_TOTAL, MAX(ST_ID) As ST_ID, MAX(ST_NAME) As ST_NAME, (TD_PRODUCTCODE) AS TD_PRODUCTCODE, MAX(TD_DESCRIPTION || ' ' || TD_COLOUR_PACK_SERIAL) AS TD_DESCRIPTION, SUM(TD_QTY * TD_SIGN) As TD_QTY, SUM(TD_LINE_VALUE * TD_SIGN) As TD_LINE_VALUE, MAX(C1.CT_NAME || ' (' || TD_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, MAX(C2.CT_NAME || ' (' || TD_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, MAX(C3.CT_NAME || ' (' || TD_CATEGORY_ID3 || ')') AS C3_CT_NAME_C3_CT_CODE, MAX(C4.CT_NAME || ' (' || TD_CATEGORY_ID4 || ')') AS C4_CT_NAME_C4_CT_CODE, MAX(TD_CATEGORY_ID1) As C1_CAT_CODE, MAX(TD_CATEGORY_ID2) As C2_CAT_CODE, MAX(TD_CATEGORY_ID3) As C3_CAT_CODE, MAX(TD_CATEGORY_ID4) As C4_CAT_CODE FROM INVENTORY_JOURNAL_DETAIL d Join INVENTORY_JOURNAL_HEADER On (TH_TYPE=TD_TYPE And TH_STORE_ID=TD_STORE_ID And TH_ID=TD_DOCUMENT_ID) Left OUTER JOIN JOURNAL_REASONS On (JR_ID=TD_REASON_ID And JR_TYPE=0) Join TRANSACTION_TYPES On (TT_ID=TH_TYPE) Left OUTER JOIN STORES On (ST_ID=TH_STORE_ID) Left OUTER JOIN CATEGORY As C1 On (C1.CT_CODE=TD_CATEGORY_ID1 And C1.CT_TYPE='0') Left OUTER JOIN CATEGORY AS C2 ON (C2.CT_CODE=TD_CATEGORY_ID2 And C2.CT_TYPE='1') Left OUTER JOIN CATEGORY AS C3 ON (C3.CT_CODE=TD_CATEGORY_ID3 And C3.CT_TYPE='2') Left OUTER JOIN CATEGORY AS C4 ON (C4.CT_CODE=TD_CATEGORY_ID4 And C4.CT_TYPE='3') WHERE TH_TYPE In (6, 7) " _
        & " And TD_CATEGORY_ID1 IN (" + Cateforie + ") AND TD_CATEGORY_ID4 IN (" + DBInd + ") AND ST_ID IN (" + DBTrader + "," + INDMIXItem + "," + INDORGItem + ") AND (TH_TRANSACTION_DATE > '" + Format(CDate(Datefromstr), "yyyy-MM-dd") + "' OR (TH_TRANSACTION_DATE = '" + Format(CDate(Datefromstr), "yyyy-MM-dd") + "' AND TH_TRANSACTION_TIME >= '" + TimeFromStr + "')) AND (TH_TRANSACTION_DATE < '" + Format(CDate(DateToStr), "yyyy-MM-dd") + "' OR (TH_TRANSACTION_DATE = '" + Format(CDate(DateToStr), "yyyy-MM-dd") + "' AND TH_TRANSACTION_TIME <= '" + TimeToStr + "')) Group BY TD_TYPE, TD_STORE_ID, TD_DOCUMENT_ID, TD_PRODUCTCODE, TD_SUB_TYPE1, TD_SUB_TYPE2 ORDER BY MAX(TD_PRODUCTCODE), MAX((SELECT (PXC_COLOUR_DESCRIPTION) FROM PRODUCT_COLOUR WHERE PXC_PRODUCTCODE= D.TD_PRODUCTCODE And PXC_COLOURCODE = D.TD_SUB_TYPE1)), MAX((SELECT (PXS_SORT) FROM PRODUCT_SIZE WHERE PXS_PRODUCTCODE= D.TD_PRODUCTCODE And PXS_SIZECODE = D.TD_SUB_TYPE2)) "

                    Dim Lds As FbDataReader = ItemLose.ExecuteReader
                    Dim itemcount As Integer = 0


                    While Lds.Read
                        itemcount += 1
                        SyteRoMainForm.PrgMain.Maximum = itemcount + 1

                        Dim PrColum As Integer = Lds.GetOrdinal("TD_PRODUCTCODE")
                        If Lds.IsDBNull(PrColum) Then
                            PMLOSECODE = "No product code"

                        Else
                            PMLOSECODE = Lds.Item(PrColum)
                        End If
                        ' A new product code resets both totals, so the sums cover only the
                        ' consecutive rows of one product. The first row resets them unless its
                        ' code is empty, because PrevLoseCode starts empty.
                        If PMLOSECODE <> PrevLoseCode Then
                            scanlossesneg = "0"
                            scanlossespos = "0"
                            PrevLoseCode = PMLOSECODE
                        End If
                        Dim XQtyCol As Integer = Lds.GetOrdinal("TD_QTY")
                        If Lds.IsDBNull(XQtyCol) Then
                            PMLOSE = "0"
                        Else
                            PMLOSE = Lds.Item(XQtyCol)

                            ' Negative quantities are added into scanlossesneg and positive ones
                            ' into scanlossespos; a zero or null quantity changes neither.
                            If CDbl(PMLOSE) < 0 Then
                                scanlossesneg = CStr(CDbl(scanlossesneg) + CDbl(PMLOSE))
                            ElseIf CDbl(PMLOSE) > 0 Then
                                scanlossespos = CStr(CDbl(scanlossespos) + CDbl(PMLOSE))
                            End If
                        End If

                        ' A quantity is written only once the product has both positive and
                        ' negative rows. It is the positives minus the negatives, i.e. the sum of
                        ' both magnitudes. Rows +3, -2, +1 give 0 after the first row, 5 after the
                        ' second and 6 after the third. Because each row updates TD_QTY_L, the
                        ' product's last row leaves the final value, here 6.
                        If CDbl(scanlossespos) > 0 And CDbl(scanlossesneg) < 0 Then
                            LoseQty = CStr(CDbl(scanlossespos) - CDbl(scanlossesneg))
                        Else
                            LoseQty = "0"
                        End If
                        Try


                            ' TD_QTY_L is overwritten for each journal row of the product rather
                            ' than accumulated in the database; the accumulation happens in the
                            ' running sums above.
                            ItemLosewhcommand.CommandText = "update RPT_MARKDOWN Set TD_QTY_L=@QTY" _
                                                            & " WHERE PM_PRODUCTCODE =@CODE"
                            ItemLosewhcommand.Parameters.Clear()
                            ItemLosewhcommand.Parameters.AddWithValue("@QTY", LoseQty)
                            ItemLosewhcommand.Parameters.AddWithValue("@CODE", PMLOSECODE)


                            ItemLosewhcommand.ExecuteNonQuery()

                            SyteRoMainForm.lblStatus.Text = "Loading Excesses and Losses. <" & itemcount & ">"

                            SyteRoMainForm.PrgMain.Value = itemcount

                            Application.DoEvents()

                        Catch ex As Exception
                            MessageBox.Show("Errors where detected in this line:" & Chr(13) & Chr(10) _
                                                 & PMLOSECODE & Chr(13) & Chr(10) & ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)


                            Lds.Close()
                            FbConnection.ClearPool(ItemLosewh)
                            ItemLosewh.Close()
                            ItemLosewh.Dispose()

                            FbConnection.ClearPool(sqlc)
                            sqlc.Close()
                            sqlc.Dispose()
                            ItemLosewhcommand.Dispose()
                            ItemLose.Dispose()
                            RPT_MARKDOWNTableAdapter.Dispose()
                            RPT_MARKDOWNBindingSource.Dispose()
                            SyteRoMainForm.PrgMain.Value = 0
                            SyteRoMainForm.lblStatus.Text = "Ready."
                            Exit Sub
                        End Try


                    End While
                    Lds.Close()
                    FbConnection.ClearPool(ItemLosewh)
                    ItemLosewh.Close()
                    ItemLosewh.Dispose()
                    ItemLosewhcommand.Dispose()

                End Using

                FbConnection.ClearPool(sqlc)
                sqlc.Close()
                sqlc.Dispose()

                ItemLose.Dispose()
                FbConnection.ClearAllPools()
                SyteRoMainForm.PrgMain.Value = 0
            End Using


            SyteRoMainForm.lblStatus.Text = "Calculating Sales Margin."

            Application.DoEvents()
            ' The margin pass reads RPT_MARKDOWN itself rather than the trader database. It uses
            ' two connections to CSReports: one holds the reader open while the other runs the
            ' updates.
            Using SQLMG = New FbConnection(My.Settings.CSReports)

                Dim SQLMGCOMMAND = New FbCommand
                Using SQLMGCOMMANDI = New FbConnection(My.Settings.CSReports)

                    Dim SQLMGCOMMANDII = New FbCommand
                    SQLMGCOMMANDII.Connection = SQLMGCOMMANDI
                    SQLMGCOMMAND.Connection = SQLMG

                    SQLMGCOMMANDI.Open()
                    SQLMG.Open()
                    Dim PMCODE As String
                    Dim PERMG As String


                    ' Grouping by product code returns one row per code even if several rows share
                    ' it; the UPDATE below then writes the same margin to each of them.
                    SQLMGCOMMAND.CommandText = "Select PM_PRODUCTCODE, Max(PL_SALES_VALUE_YTD) AS PL_SALES_VALUE_YTD, Max(PL_COST_VALUE_YTD) AS PL_COST_VALUE_YTD FROM RPT_MARKDOWN GROUP BY PM_PRODUCTCODE ORDER BY PM_PRODUCTCODE"
                    Dim readmg As FbDataReader = SQLMGCOMMAND.ExecuteReader
                    Dim count As Integer = 0

                    ' count is local to this pass and drives the progress bar the same way
                    ' itemcount does in the others.
                    While readmg.Read
                        count += 1
                        SyteRoMainForm.PrgMain.Maximum = count + 1
                        Dim PRColum As Integer = readmg.GetOrdinal("PM_PRODUCTCODE")
                        If readmg.IsDBNull(PRColum) Then
                            PMCODE = "No product code"

                        Else
                            PMCODE = readmg.Item(PRColum)
                        End If
                        Dim Sum As Integer = readmg.GetOrdinal("PL_SALES_VALUE_YTD")
                        If readmg.IsDBNull(Sum) Then
                            PMYTD = "0"

                        Else
                            PMYTD = readmg.Item(Sum)

                        End If
                        Dim PMCOST As Integer = readmg.GetOrdinal("PL_COST_VALUE_YTD")
                        If readmg.IsDBNull(PMCOST) Then
                            PmYtdvalue = "0"

                        Else
                            PmYtdvalue = readmg.Item(PMCOST)

                        End If

                        ' The stored values are the en-za currency strings written by the product
                        ' pass, so they are parsed back with NumberStyles.Currency and the same
                        ' culture. Text that does not parse throws FormatException; that is
                        ' outside the inner Try and ends Load through the outer Finally.
                        Dim SalesYtd As Double = Double.Parse(PMYTD, System.Globalization.NumberStyles.Currency, New System.Globalization.CultureInfo("en-za"))
                        Dim CostYtd As Double = Double.Parse(PmYtdvalue, System.Globalization.NumberStyles.Currency, New System.Globalization.CultureInfo("en-za"))
                        ' Margin is a fraction of sales: sales 200 and cost 150 give (200 - 150) /
                        ' 200 = 0.25, formatted as 25 percent with two decimals in the current
                        ' culture. Zero sales give 0 instead of a division by zero.
                        Dim CaSumDiff As Double = SalesYtd - CostYtd
                        If SalesYtd <> 0 Then
                            CaSumDiff = (CaSumDiff / SalesYtd)
                        Else
                            CaSumDiff = 0
                        End If

                        If IsDBNull(CaSumDiff) Or IsNothing(CaSumDiff) Then
                            CaSumDiff = 0

                        End If
                        PERMG = FormatPercent(CaSumDiff, 2).ToString()

                        If PERMG = "NaN" Then
                            PERMG = "0,00%"
                        End If

                        Try


                            ' The formatted percentage is stored as text in SALES_MG_YTD of the
                            ' product's row.
                            SQLMGCOMMANDII.CommandText = "update RPT_MARKDOWN set SALES_MG_YTD=@MARGIN" _
                                                        & " WHERE PM_PRODUCTCODE =@CODE"
                            SQLMGCOMMANDII.Parameters.Clear()
                            SQLMGCOMMANDII.Parameters.AddWithValue("@MARGIN", PERMG)
                            SQLMGCOMMANDII.Parameters.AddWithValue("@CODE", PMCODE)


                            SQLMGCOMMANDII.ExecuteNonQuery()

                            SyteRoMainForm.lblStatus.Text = "Calculating Sales Margin. <" & count & ">"

                            SyteRoMainForm.PrgMain.Value = count

                            Application.DoEvents()

                        Catch ex As Exception
                            MessageBox.Show("Errors where detected in this line:" & Chr(13) & Chr(10) _
                                                 & PMCODE & Chr(13) & Chr(10) & ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

                            readmg.Close()
                            FbConnection.ClearPool(SQLMGCOMMANDI)
                            SQLMGCOMMANDI.Close()
                            SQLMGCOMMANDI.Dispose()
                            FbConnection.ClearPool(SQLMG)
                            SQLMG.Close()
                            SQLMG.Dispose()

                            SQLMGCOMMANDII.Dispose()
                            SQLMGCOMMAND.Dispose()
                            RPT_MARKDOWNTableAdapter.Dispose()
                            RPT_MARKDOWNBindingSource.Dispose()
                            SyteRoMainForm.PrgMain.Value = 0
                            SyteRoMainForm.lblStatus.Text = "Ready."
                            Application.DoEvents()
                            Exit Sub
                        End Try
                    End While
                    readmg.Close()
                    FbConnection.ClearPool(SQLMGCOMMANDI)
                    SQLMGCOMMANDI.Close()
                    SQLMGCOMMANDI.Dispose()

                    SQLMGCOMMANDII.Dispose()
                End Using
                FbConnection.ClearPool(SQLMG)
                SQLMG.Close()
                SQLMG.Dispose()

                SQLMGCOMMAND.Dispose()
                FbConnection.ClearAllPools()
                SyteRoMainForm.PrgMain.Value = 0
            End Using

        Finally
            ' Runs after the passes whatever happened, including an Exit Sub inside them, so the
            ' main form never keeps showing a pass's progress.
            SyteRoMainForm.PrgMain.Maximum = 100
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()


        End Try

        Try
            ' Fill loads RPT_MARKDOWN through the designer-generated adapter into the typed
            ' DSSyteRo table the report is bound to. RefreshReport then renders it with the
            ' parameters set at the start of Load. This point is reached only when all the passes
            ' complete.
            Me.RPT_MARKDOWNTableAdapter.Fill(Me.DSSyteRo.RPT_MARKDOWN)
            Me.SyteRoMarkdownReportViewer.RefreshReport()

        Catch ex As Exception

            ' When Fill fails on row constraints, the failing rows carry errors in the DataTable;
            ' each column error is written to the debug output and shown. When no row has errors,
            ' the exception itself is shown instead.
            Dim errs() As DataRow = DSSyteRo.RPT_MARKDOWN.GetErrors()
            Debug.WriteLine("YourDataTable Errors:" & errs.Length)
            If errs.Length = 0 Then MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            For i As Integer = 0 To errs.Length - 1
                Dim cols() As DataColumn = errs(i).GetColumnsInError()
                For Each col As DataColumn In cols
                    Debug.WriteLine(col.ColumnName & ":" & errs(i).GetColumnError(col))

                    MessageBox.Show("ColumnName: " & col.ColumnName & " - " & errs(i).GetColumnError(col))

                Next
            Next

        End Try

    End Sub


End Class
