' Collects report criteria on a Windows Forms form and opens the report form chosen by
' SyteRoMainForm.RepChoice as an MDI child of the main form. Load turns RepChoice into a display
' name and shows the extra controls that report needs. BtnOk_Click creates the report form by
' reflection, then fills the public fields before showing it. When store, season or department is
' left at its "All" text, it reads every name from a Firebird table through My.Settings.CSReports
' and joins them into one string. A load error in a row sets loadFailed, and the form then closes
' through BtnCancel_Click without showing the report.
Imports FirebirdSql.Data.FirebirdClient
''' <summary>
''' Collects the date range, time range, store, season, department and report-specific options, then
''' opens the report form named by SyteRoMainForm.RepChoice. The chosen values are left in the
''' public Tra*, Date* and Time* fields.
''' </summary>
Public Class SyteRoSelectionForm
    ''' <summary>
    ''' Display name set in Load. BtnOk_Click compares it to the same literal texts to pick which
    ''' extra options to read and whether a supplier is required, so the strings in both methods
    ''' must match exactly.
    ''' </summary>
    Private reportName As String
    ''' <summary>
    ''' The chosen range. DateFrom and DateTo come from the pickers' display text, and TimeFrom and
    ''' TimeTo are 24-hour "HH:mm:ss" strings.
    ''' </summary>
    Public DateFrom As Date
    Public DateTo As Date
    Public TimeFrom As String
    Public TimeTo As String
    ''' <summary>
    ''' Either the text of TxtStore, or for "All Stores" the store names joined by ", " without
    ''' quotes, e.g. "North, South".
    ''' </summary>
    Public TraStoreID As String
    ''' <summary>
    ''' Either the box text, or for "All" a list of single-quoted names ending in an empty literal,
    ''' e.g. 'S1','S2',''.
    ''' </summary>
    Public TraSeasonID As String
    Public TraDepartmentID As String
    ''' <summary>
    ''' Set only when the matching report is chosen: quantity for Top Sellers, SOH and value for
    ''' Value by Quantity, grouping for Sales By Item, supplier for Sales By Supplier.
    ''' </summary>
    Public TraQty As String
    Public TraSoh As String
    Public TraVal As String
    Public TraGroupBy As String
    Public TraSupplier As String
    ''' <summary>
    ''' Accumulators for the "All" lists. PreSeason and PreDepartment hold the name read just
    ''' before, so a name equal to the previous row's is appended only once.
    ''' </summary>
    Private seasonID As String
    Private PreSeason As String
    Private storesID As String
    Private departmentID As String
    Private PreDepartment As String

    ''' <summary>
    ''' Maps RepChoice to a display name and, for four reports, shows extra controls. Those controls
    ''' are all placed in the same slot near y = 151, because only one report's extras show at a
    ''' time. If RepChoice matches no branch, reportName stays Nothing and the heading reads just "
    ''' Selection Criteria".
    ''' </summary>
    Private Sub SyteRoSelectionForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If SyteRoMainForm.RepChoice = "SyteRoSalesComparisonReportForm" Then
            reportName = "Sales Comparison Report"
        ElseIf SyteRoMainForm.RepChoice = "SyteRoSalesMarginByStoreReportForm" Then
            reportName = "Sales Margin By Store Report"
        ElseIf SyteRoMainForm.RepChoice = "SyteRoFootcountReportForm" Then
            reportName = "Footcount Report"
        ElseIf SyteRoMainForm.RepChoice = "SyteRoSalesMarginByDepartmentReportForm" Then
            reportName = "Sales Margin By Department Report"
        ElseIf SyteRoMainForm.RepChoice = "SyteRoSalesMarginBySeasonReportForm" Then
            reportName = "Sales Margin By Season Report"
        ElseIf SyteRoMainForm.RepChoice = "SyteRoSalesMarginBySeasonByStoreReportForm" Then
            reportName = "Sales Margin By Season By Store Report"
        ElseIf SyteRoMainForm.RepChoice = "SyteRoMarkdownReportForm" Then
            reportName = "Markdown Report"
        ElseIf SyteRoMainForm.RepChoice = "SyteRoMarkdownSupReportForm" Then
            reportName = "Markdown by Supplier Report"
        ElseIf SyteRoMainForm.RepChoice = "SyteRoMarkdownSOHReportForm" Then
            reportName = "Markdown Stock on Hand Report"
        ElseIf SyteRoMainForm.RepChoice = "SyteRoAirtimeReorderReportForm" Then
            reportName = "Airtime Reporder Report"
        ElseIf SyteRoMainForm.RepChoice = "SyteRoInventory123ReportForm" Then
            reportName = "Inventory 123 Report"
        ElseIf SyteRoMainForm.RepChoice = "SyteRoInventoryGlobalReportForm" Then
            reportName = "Inventory Global Report"
        ElseIf SyteRoMainForm.RepChoice = "SyteRoInventoryGlobalSOHReportForm" Then
            reportName = "Inventory Global SOH Report"
        ElseIf SyteRoMainForm.RepChoice = "SyteRoUEProductListingReportForm" Then
            reportName = "UE Product Listing Report"
        ElseIf SyteRoMainForm.RepChoice = "SyteRoUEPriceAndDiscountOverrideReportForm" Then
            reportName = "UE Price and Discount Override Report"
        ElseIf SyteRoMainForm.RepChoice = "SyteRoProductListingReportForm" Then
            reportName = "Product Listing Report"
        ElseIf SyteRoMainForm.RepChoice = "SyteRoInventoryTopSellersReportForm" Then
            reportName = "Inventory Top Sellers Report"
            TxtQty.Visible = True
            CbxQty.Visible = True
        ElseIf SyteRoMainForm.RepChoice = "SyteRoInventoryByValueByQtyReportForm" Then
            reportName = "Inventory by Value by Quantity Report"
            LblSOH.Visible = True
            LblSOH.Location = New Point(18, 154)
            TxtSOH.Visible = True
            TxtSOH.Location = New Point(91, 151)
            LblValue.Visible = True
            LblValue.Location = New Point(5, 181)
            TxtValue.Visible = True
            TxtValue.Location = New Point(91, 178)
        ElseIf SyteRoMainForm.RepChoice = "SyteRoSalesByItemReportForm" Then
            reportName = "Sales By Item Report"
            TxtGroupBy.Visible = True
            TxtGroupBy.Location = New Point(22, 154)
            CbxGroupBy.Visible = True
            CbxGroupBy.Location = New Point(91, 151)
        ElseIf SyteRoMainForm.RepChoice = "SyteRoSalesBySupplierReportForm" Then
            reportName = "Sales By Supplier Report"
            TxtSupplier.Visible = True
            TxtSupplier.Location = New Point(28, 154)
            CbxSupplier.Visible = True
            CbxSupplier.Location = New Point(91, 151)
        ElseIf SyteRoMainForm.RepChoice = "SyteRoInventoryReplenishmentReportForm" Then
            reportName = "Inventory Replenishment Report"
        ElseIf SyteRoMainForm.RepChoice = "SyteRoSalesComparisonByDepReportForm" Then
            reportName = "Sales Comparison By Department Report"
        End If
        GrpSelection.Text = reportName + " Selection Criteria"
        TxtSeason.Text = "All Seasons"
        TxtStore.Text = "All Stores"
        TxtDepartment.Text = "All Departments"
        ' These assignments raise the TextChanged handlers below, but "1" passes IsNumeric, so no
        ' message appears.
        TxtSOH.Text = "1"
        TxtValue.Text = "1"

        BtnCancel.Focus()
    End Sub

    ''' <summary>
    ''' Works in this order: create the report form, check the supplier, hide this form, fill the
    ''' fields from the database and controls, then show the report. With ignoreCase and
    ''' throwOnError true, a RepChoice that names no type in the root namespace
    ''' Application.ProductName throws before anything is hidden. For example, RepChoice
    ''' "SyteRoFootcountReportForm" resolves "&lt;ProductName&gt;.SyteRoFootcountReportForm". If the
    ''' supplier check fails, the new instance is dropped without being shown.
    ''' </summary>
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim stype As String = Application.ProductName + "." + SyteRoMainForm.RepChoice
        Dim t As Type = Type.GetType(stype, True, True)
        Dim frm As Form = CType(Activator.CreateInstance(t), Form)

        ' "None" or an empty box counts as no supplier chosen. The report is not opened without a
        ' supplier.
        If reportName = "Sales By Supplier Report" AndAlso (CbxSupplier.Text = "" Or CbxSupplier.Text = "None") Then
            MessageBox.Show("Please select a supplier to continue.", "Error",
            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The form is hidden while the lookups run. The status label and DoEvents keep the main
        ' window repainting during the queries.
        Hide()
        Dim loadFailed As Boolean = False

        ' Implicit conversion of the picker's display text to Date under the current culture.
        DateFrom = DtpDateFrom.Text
        DateTo = DtpDateTo.Text
        TimeFrom = Format(DtpTimeFrom.Value, "HH:mm:ss")
        TimeTo = Format(DtpTimeTo.Value, "HH:mm:ss")

        ' "All Stores" is replaced by the full store list read from column 0 of STORES.
        If TxtStore.Text = "All Stores" Then
            SyteRoMainForm.lblStatus.Text = "Loading shop names."
            Application.DoEvents()
            Dim myconstore As FbConnection = New FbConnection(My.Settings.CSReports)
            Dim mycomstore As FbCommand = New FbCommand()
            Dim myreadstore As FbDataReader
            Dim storename As String = "none"
            Dim prestore As String = Nothing
            myconstore.Open()
            Try
                mycomstore.Connection = myconstore
                mycomstore.CommandText = "SELECT * FROM STORES ORDER BY ST_NAME"
                mycomstore.ExecuteNonQuery()
                myreadstore = mycomstore.ExecuteReader()
                While myreadstore.Read()
                    Try
                        storename = myreadstore.GetString(0)
                        If storename <> prestore Then
                            ' Each name is appended with a leading ", ", and the first two
                            ' characters are removed afterwards. For rows A and B: ", A, B"
                            ' becomes "A, B".
                            storesID += ", " + storename
                            prestore = storename
                        Else
                            prestore = storename
                        End If

                    Catch ex As Exception
                        MessageBox.Show("Errors where detected in this line:" + vbCrLf +
                        storename + vbCrLf + ex.ToString(), "Error",
                        MessageBoxButtons.OK, MessageBoxIcon.Error,
                        MessageBoxDefaultButton.Button1)
                        ' Marks the load as failed. The remaining steps still run, and the check
                        ' near the end then closes the form instead of showing the report.
                        loadFailed = True
                        myreadstore.Close()
                        myconstore.Close()
                        myconstore.Dispose()
                        Exit While
                    End Try
                End While
            Catch ex As Exception
                MessageBox.Show("Errors where detected:" + vbCrLf +
                ex.ToString(), "Error",
                MessageBoxButtons.OK, MessageBoxIcon.Error,
                MessageBoxDefaultButton.Button1)
                myconstore.Close()
                myconstore.Dispose()
            Finally
                myconstore.Close()
                myconstore.Dispose()
            End Try
            ' With no rows, storesID is set to ", " so that Remove(0, 2) yields an empty string
            ' instead of failing on Nothing.
            If storesID Is Nothing Then storesID = ", "
            storesID = storesID.Remove(0, 2)
            TraStoreID = storesID

        Else
            TraStoreID = TxtStore.Text
        End If

        ' Season names come from column 0 of SEASON and are turned into SQL-style string literals.
        If TxtSeason.Text = "All Seasons" Then
            SyteRoMainForm.lblStatus.Text = "Loading season names."
            Application.DoEvents()
            Dim myconseason As FbConnection = New FbConnection(My.Settings.CSReports)
            Dim mycomseason As FbCommand = New FbCommand()
            Dim myreadseason As FbDataReader
            Dim seasonname As String = "none"
            myconseason.Open()
            Try
                mycomseason.Connection = myconseason
                mycomseason.CommandText = "SELECT * FROM SEASON ORDER BY CT_NAME"
                mycomseason.ExecuteNonQuery()
                myreadseason = mycomseason.ExecuteReader()
                While myreadseason.Read()
                    Try
                        seasonname = myreadseason.GetString(0)
                        If seasonname <> PreSeason Then
                            ' Embedded quotes are doubled inside the literal, e.g. O'Neil becomes
                            ' 'O''Neil'. Each literal carries a leading comma.
                            seasonID += ",'" + seasonname.Replace("'", "''") + "'"
                            PreSeason = seasonname
                        Else
                            PreSeason = seasonname
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Errors where detected in this line:" + vbCrLf +
                        seasonname + vbCrLf + ex.ToString(), "Error",
                        MessageBoxButtons.OK, MessageBoxIcon.Error,
                        MessageBoxDefaultButton.Button1)
                        loadFailed = True
                        myreadseason.Close()
                        myconseason.Close()
                        myconseason.Dispose()
                        Exit While
                    End Try
                End While
            Catch ex As Exception
                MessageBox.Show("Errors where detected:" + vbCrLf +
                ex.ToString(), "Error",
                MessageBoxButtons.OK, MessageBoxIcon.Error,
                MessageBoxDefaultButton.Button1)
                myconseason.Close()
                myconseason.Dispose()
            Finally
                myconseason.Close()
                myconseason.Dispose()
            End Try
            ' Appends an empty literal, then drops the first comma. For S1 and S2: ",'S1','S2'" +
            ' ",''" gives "'S1','S2',''". With no rows the result is "''".
            seasonID += ",''"
            seasonID = seasonID.Remove(0, 1)
            TraSeasonID = seasonID

        Else
            TraSeasonID = TxtSeason.Text
        End If

        ' Same pattern as seasons, reading column 0 of DEPARTMENT.
        If TxtDepartment.Text = "All Departments" Then
            SyteRoMainForm.lblStatus.Text = "Loading department names."
            Application.DoEvents()
            Dim myconDep As FbConnection = New FbConnection(My.Settings.CSReports)
            Dim mycomDep As FbCommand = New FbCommand()
            Dim myreadDep As FbDataReader
            Dim depname As String = "none"
            myconDep.Open()
            Try
                mycomDep.Connection = myconDep
                mycomDep.CommandText = "SELECT * FROM DEPARTMENT ORDER BY CT_NAMEDEP"
                mycomDep.ExecuteNonQuery()
                myreadDep = mycomDep.ExecuteReader()
                While myreadDep.Read()
                    Try

                        depname = myreadDep.GetString(0)
                        If depname <> PreDepartment Then
                            departmentID += ",'" + depname.Replace("'", "''") + "'"
                            PreDepartment = depname
                        Else
                            PreDepartment = depname
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Errors where detected in this line:" + vbCrLf +
                        depname + vbCrLf + ex.ToString(), "Error",
                        MessageBoxButtons.OK, MessageBoxIcon.Error,
                        MessageBoxDefaultButton.Button1)
                        loadFailed = True
                        myreadDep.Close()
                        myconDep.Close()
                        myconDep.Dispose()
                        Exit While
                    End Try
                End While
            Catch ex As Exception
                MessageBox.Show("Errors where detected:" + vbCrLf +
                ex.ToString(), "Error",
                MessageBoxButtons.OK, MessageBoxIcon.Error,
                MessageBoxDefaultButton.Button1)
                myconDep.Close()
                myconDep.Dispose()
            Finally
                myconDep.Close()
                myconDep.Dispose()
            End Try
            ' As for seasons: for D1 the result is "'D1',''", and with no rows it is "''".
            departmentID += ",''"
            departmentID = departmentID.Remove(0, 1)
            TraDepartmentID = departmentID

        Else
            TraDepartmentID = TxtDepartment.Text
        End If


        ' A blank quantity choice becomes "All" and is written back into the combo before being
        ' copied.
        If reportName = "Inventory Top Sellers Report" Then
            If CbxQty.Text = "" Then
                CbxQty.Text = "All"
            End If
            TraQty = CbxQty.Text
        End If

        ' A blank box falls back to "1". The TextChanged handlers already reset cleared text to
        ' "1", so this mostly passes the shown value through.
        If reportName = "Inventory by Value by Quantity Report" Then
            If TxtSOH.Text = "" Then
                TxtSOH.Text = "1"
            End If
            If TxtValue.Text = "" Then
                TxtValue.Text = "1"
            End If
            TraSoh = TxtSOH.Text
            TraVal = TxtValue.Text
        End If

        ' A blank grouping becomes "Item".
        If reportName = "Sales By Item Report" Then
            If CbxGroupBy.Text = "" Then
                CbxGroupBy.Text = "Item"
            End If
            TraGroupBy = CbxGroupBy.Text
        End If

        ' Already known to be neither empty nor "None" because of the check at the top.
        If reportName = "Sales By Supplier Report" Then
            TraSupplier = CbxSupplier.Text
        End If

        ' Checked only after all three lists and the options are read, so a failure in any one
        ' lookup stops the report.
        If loadFailed Then
            BtnCancel_Click(sender, e)
            Exit Sub
        End If

        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()
        ' All public fields are filled before the report form is shown as a child of the main MDI
        ' window.
        frm.MdiParent = SyteRoMainForm
        frm.Show()

        ' Returns the report-specific controls to hidden, the same set BtnCancel_Click hides.
        TxtQty.Visible = False
        CbxQty.Visible = False
        TxtGroupBy.Visible = False
        CbxGroupBy.Visible = False
        TxtSupplier.Visible = False
        CbxSupplier.Visible = False
        LblSOH.Visible = False
        TxtSOH.Visible = False
        LblValue.Visible = False
        TxtValue.Visible = False

        Close()
    End Sub

    ''' <summary>
    ''' Closes without opening a report. BtnOk_Click also calls it after a failed load, passing its
    ''' own sender and args. It hides the extra controls and resets the main status text.
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        TxtQty.Visible = False
        CbxQty.Visible = False
        TxtGroupBy.Visible = False
        CbxGroupBy.Visible = False
        TxtSupplier.Visible = False
        CbxSupplier.Visible = False
        LblSOH.Visible = False
        TxtSOH.Visible = False
        LblValue.Visible = False
        TxtValue.Visible = False

        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()
        Close()
    End Sub

    ''' <summary>
    ''' Opens a picker form through its VB default instance with Show, so this form does not wait
    ''' for a choice.
    ''' </summary>
    Private Sub BtnSeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeason.Click
        SyteRoSelectionSeasonForm.Show()
    End Sub

    Private Sub BtnStore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStore.Click
        SyteRoSelectionStoreForm.Show()
    End Sub

    Private Sub BtnDepartment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDepartment.Click
        SyteRoSelectionDepartmentForm.Show()
    End Sub

    ''' <summary>
    ''' Fills the supplier list only while the box is empty or "None". Once a real name is chosen,
    ''' further clicks do not query again. Names come from column 1 of BRANDS and are added once
    ''' each through Items.Contains. A row whose column 0 is not Int16 or whose column 1 is not a
    ''' string ends the load with a message.
    ''' </summary>
    Private Sub CbxSupplier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbxSupplier.Click
        If CbxSupplier.Text = "None" Or CbxSupplier.Text = "" Then
            SyteRoMainForm.lblStatus.Text = "Loading supplier names."
            Application.DoEvents()
            Dim myconstore As FbConnection = New FbConnection(My.Settings.CSReports)
            Dim mycomstore As FbCommand = New FbCommand()
            Dim myreadstore As FbDataReader
            Dim storename As String = "none"
            Dim storecode As Short
            myconstore.Open()
            Try
                mycomstore.Connection = myconstore
                mycomstore.CommandText = "SELECT * FROM BRANDS ORDER BY PB_NAME"
                mycomstore.ExecuteNonQuery()
                myreadstore = mycomstore.ExecuteReader()
                While myreadstore.Read()
                    Try
                        storename = myreadstore.GetString(1)
                        storecode = myreadstore.GetInt16(0)
                        If Not CbxSupplier.Items.Contains(storename) Then CbxSupplier.Items.Add(storename)
                    Catch ex As Exception
                        MessageBox.Show("Errors where detected in this line:" + vbCrLf +
                        storename + vbCrLf + ex.ToString(), "Error",
                        MessageBoxButtons.OK, MessageBoxIcon.Error,
                        MessageBoxDefaultButton.Button1)
                        myreadstore.Close()
                        myconstore.Close()
                        myconstore.Dispose()
                        Exit While
                    End Try
                End While
            Catch ex As Exception
                MessageBox.Show("Errors where detected:" + vbCrLf +
                ex.ToString(), "Error",
                MessageBoxButtons.OK, MessageBoxIcon.Error,
                MessageBoxDefaultButton.Button1)
                myconstore.Close()
                myconstore.Dispose()
            Finally
                myconstore.Close()
                myconstore.Dispose()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Any text IsNumeric rejects, including an empty box, shows a message and resets the box to
    ''' "1". That reset raises this handler again, and "1" passes. Decimal input such as "2.5" is
    ''' accepted here.
    ''' </summary>
    Private Sub TxtValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtValue.TextChanged
        If Not IsNumeric(TxtValue.Text) Then
            MessageBox.Show("Numbers Only", "Error")
            TxtValue.Text = "1"
            TxtValue.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same rule as TxtValue: non-numeric or empty text is reset to "1".
    ''' </summary>
    Private Sub TxtSOH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSOH.TextChanged
        If Not IsNumeric(TxtSOH.Text) Then
            MessageBox.Show("Numbers Only", "Error")
            TxtSOH.Text = "1"
            TxtSOH.Focus()
        End If
    End Sub

End Class
