' Shows a pick list of stores and writes the chosen store IDs back into the TxtStore box on
' SyteRoSelectionForm. Loading the form clears TxtStore, reads the STORES table into a two-column
' grid (name, then ID), and starts with no row selected. Rows appear only when
' SyteRoMainForm.RepChoice names one of the listed reports. OK joins the IDs of the selected rows
' with ", ", and Cancel or an empty selection writes "All Stores". While the form is open, the
' main form's status label reads "Loading shop names." until closing resets it to "Ready.".
Imports FirebirdSql.Data.FirebirdClient
Imports System.Data
Public Class SyteRoSelectionStoreForm

    ''' <summary>
    ''' StoresID holds the ID of the most recently seen selected row and PreStores the last ID
    ''' appended; both live on the form instance, not just one click.
    ''' </summary>
    Dim StoresID, PreStores As String

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        ' Cancel discards any picks, so the caller sees "All Stores" just as it does for an empty
        ' selection on OK.
        SyteRoSelectionForm.TxtStore.Text = "All Stores"
        Me.Close()
    End Sub

    Private Sub SyteRoSelectionStoreForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' TxtStore is emptied here so the OK handler can append ", ID" pieces and strip the
        ' leading separator.
        SyteRoSelectionForm.TxtStore.Text = ""
        SyteRoMainForm.lblStatus.Text = "Loading shop names."
        ' DoEvents lets the status label repaint before the database work blocks the UI thread.
        Application.DoEvents()

        Dim conn As New FbConnection(My.Settings.CSReports)
        Dim strSQL As String
        Dim storeName As String = "none"

        Dim cmd As New FbCommand
        Dim reader As FbDataReader

        Try
            conn.Open()
            cmd.Connection = conn

            cmd.CommandText = "SELECT * FROM STORES ORDER BY ST_NAME"
            cmd.ExecuteNonQuery()
            reader = cmd.ExecuteReader()
            While reader.Read
                Try
                    ' Columns are read by position: index 1 becomes the visible name (grid cell 0)
                    ' and index 0 the ID (grid cell 1) that OK returns.
                    storeName = reader.GetString(1)
                    strSQL = reader.GetString(0)

                    ' Each matching branch adds the same row; for any RepChoice not listed here,
                    ' no row is added and the grid stays empty.
                    If SyteRoMainForm.RepChoice = "SyteRoSalesComparisonReportForm" Then
                        GrdStores.Rows.Add(storeName, strSQL)

                    ElseIf SyteRoMainForm.RepChoice = "SyteRoSalesComparisonByDepReportForm" Then
                        GrdStores.Rows.Add(storeName, strSQL)

                    ElseIf SyteRoMainForm.RepChoice = "SyteRoSalesMarginByStoreReportForm" Then
                        GrdStores.Rows.Add(storeName, strSQL)

                    ElseIf SyteRoMainForm.RepChoice = "SyteRoSalesMarginByDepartmentReportForm" Then
                        GrdStores.Rows.Add(storeName, strSQL)

                    ElseIf SyteRoMainForm.RepChoice = "SyteRoSalesMarginBySeasonReportForm" Then
                        GrdStores.Rows.Add(storeName, strSQL)

                    ElseIf SyteRoMainForm.RepChoice = "SyteRoSalesMarginBySeasonByStoreReportForm" Then
                        GrdStores.Rows.Add(storeName, strSQL)

                    ElseIf SyteRoMainForm.RepChoice = "SyteRoMarkdownReportForm" Then
                        GrdStores.Rows.Add(storeName, strSQL)

                    ElseIf SyteRoMainForm.RepChoice = "SyteRoMarkdownSupReportForm" Then
                        GrdStores.Rows.Add(storeName, strSQL)

                    ElseIf SyteRoMainForm.RepChoice = "SyteRoMarkdownSOHReportForm" Then
                        GrdStores.Rows.Add(storeName, strSQL)

                    ElseIf SyteRoMainForm.RepChoice = "SyteRoAirtimeReorderReportForm" Then
                        GrdStores.Rows.Add(storeName, strSQL)

                    ElseIf SyteRoMainForm.RepChoice = "SyteRoInventory123ReportForm" Then
                        GrdStores.Rows.Add(storeName, strSQL)

                    ElseIf SyteRoMainForm.RepChoice = "SyteRoInventoryGlobalReportForm" Or SyteRoMainForm.RepChoice = "SyteRoInventoryGlobalSOHReportForm" Then
                        GrdStores.Rows.Add(storeName, strSQL)

                    ElseIf SyteRoMainForm.RepChoice = "SyteRoUEProductListingReportForm" Or SyteRoMainForm.RepChoice = "SyteRoUEPriceAndDiscountOverrideReportForm" Then
                        GrdStores.Rows.Add(storeName, strSQL)

                    ElseIf SyteRoMainForm.RepChoice = "SyteRoProductListingReportForm" Then
                        GrdStores.Rows.Add(storeName, strSQL)

                    ElseIf SyteRoMainForm.RepChoice = "SyteRoInventoryTopSellersReportForm" Then
                        GrdStores.Rows.Add(storeName, strSQL)

                    ElseIf SyteRoMainForm.RepChoice = "SyteRoSalesByItemReportForm" Or SyteRoMainForm.RepChoice = "SyteRoFootcountReportForm" Then
                        GrdStores.Rows.Add(storeName, strSQL)

                    ElseIf SyteRoMainForm.RepChoice = "SyteRoSalesBySupplierReportForm" Then
                        GrdStores.Rows.Add(storeName, strSQL)

                    ElseIf SyteRoMainForm.RepChoice = "SyteRoInventoryReplenishmentReportForm" Then
                        GrdStores.Rows.Add(storeName, strSQL)

                    ElseIf SyteRoMainForm.RepChoice = "SyteRoInventoryByValueByQtyReportForm" Then
                        GrdStores.Rows.Add(storeName, strSQL)
                    End If

                Catch ex As Exception

                    ' storeName still holds the last name read successfully, or "none" if the
                    ' first row failed, so the message may name the row before the bad one.
                    MessageBox.Show("Errors where detected in this line:" & vbNewLine & storeName & vbNewLine & ex.ToString, _
                            "Error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error, _
                            MessageBoxDefaultButton.Button1)
                    reader.Close()
                    conn.Close()
                    conn.Dispose()
                    ' Leaving the loop ends loading after the first bad row; rows added before it
                    ' stay in the grid.
                    Exit While
                End Try

            End While

        Catch ex As Exception
            MessageBox.Show("Errors where detected:" & vbNewLine & ex.ToString, _
                                     "Error", _
                                     MessageBoxButtons.OK, _
                                     MessageBoxIcon.Error, _
                                     MessageBoxDefaultButton.Button1)
            conn.Close()
            conn.Dispose()
            ' Exit Try still runs the Finally block, so the connection is closed again there.
            Exit Try

        Finally

            conn.Close()
            conn.Dispose()

        End Try

        ' Rows are deselected after loading so nothing is preselected when the user opens the
        ' form.
        For Each row As DataGridViewRow In GrdStores.Rows
            If row.Selected = True Then
                row.Selected = False
            End If
        Next
        BtnCancel.Focus()
    End Sub

    Private Sub SyteRoSelectionStoreForm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The grid selects its first row again when shown, so the selection is cleared here too.
        GrdStores.ClearSelection()
    End Sub

    Private Sub BtnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click

        ' Every row is visited, not just selected ones; for an unselected row StoresID keeps its
        ' previous value, which equals PreStores, so nothing is appended.
        For Each row As DataGridViewRow In GrdStores.Rows

            If row.Selected = True Then
                StoresID = row.Cells(1).Value.ToString

            End If

            ' Trace: rows with IDs 1 (selected), 2 (not), 3 (selected) give ", 1" then no change
            ' then ", 1, 3", which becomes "1, 3" after the leading ", " is removed.
            If StoresID <> PreStores Then
                SyteRoSelectionForm.TxtStore.Text = SyteRoSelectionForm.TxtStore.Text & ", " & StoresID
                PreStores = StoresID
            Else
                PreStores = StoresID
            End If
        Next

        If SyteRoSelectionForm.TxtStore.Text <> String.Empty Then
            ' Remove(0, 2) drops the ", " written before the first ID.
            SyteRoSelectionForm.TxtStore.Text = SyteRoSelectionForm.TxtStore.Text.Remove(0, 2)
        Else
            SyteRoSelectionForm.TxtStore.Text = "All Stores"
        End If

        Me.Close()

    End Sub

    Private Sub BtnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectAll.Click

        ' Select All only adds selections and never clears rows the user picked by hand.
        For cmPtr As Integer = 0 To GrdStores.Rows.Count - 1

            ' For the price and discount override report every store is selected.
            If SyteRoMainForm.RepChoice = "SyteRoUEPriceAndDiscountOverrideReportForm" Then 'ADDED TO ALLOW UE STORES TO RUN PRICE AND DISCOUNT REPORT
                GrdStores.Rows(cmPtr).Selected = True

            ElseIf SyteRoMainForm.RepChoice = "SyteRoSalesComparisonReportForm" Then

                ' For the sales comparison report, names containing any of these case-sensitive
                ' substrings are skipped; note "Storage" is used here instead of the leading-"Z"
                ' test.
                If GrdStores.Rows(cmPtr).Cells(0).Value.ToString.Contains("Storage") Or _
                   GrdStores.Rows(cmPtr).Cells(0).Value.ToString.Contains("SAMPLE STORE") Or _
                    GrdStores.Rows(cmPtr).Cells(0).Value.ToString.Contains("HEAD OFFICE") Or _
                    GrdStores.Rows(cmPtr).Cells(0).Value.ToString.Contains("UNITED ELECTRICAL") Or _
                    GrdStores.Rows(cmPtr).Cells(0).Value.ToString.Contains("WHS") Or _
                    GrdStores.Rows(cmPtr).Cells(0).Value.ToString.Contains("DC RETAIL") Then

                Else
                    GrdStores.Rows(cmPtr).Selected = True
                End If

            Else

                ' For every other report, names starting with "Z" or containing the listed
                ' substrings are left unselected.
                If GrdStores.Rows(cmPtr).Cells(0).Value.ToString.StartsWith("Z") Or _
                   GrdStores.Rows(cmPtr).Cells(0).Value.ToString.Contains("SAMPLE STORE") Or _
                    GrdStores.Rows(cmPtr).Cells(0).Value.ToString.Contains("HEAD OFFICE") Or _
                    GrdStores.Rows(cmPtr).Cells(0).Value.ToString.Contains("UNITED ELECTRICAL") Or _
                    GrdStores.Rows(cmPtr).Cells(0).Value.ToString.Contains("WHS") Or _
                    GrdStores.Rows(cmPtr).Cells(0).Value.ToString.Contains("DC RETAIL") Then

                Else
                    GrdStores.Rows(cmPtr).Selected = True
                End If

            End If
        Next

    End Sub

    Private Sub SyteRoSelectionStoreForm_Closing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closing
        ' Runs whenever the form closes, including after either button calls Me.Close, restoring
        ' the status text set on load.
        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()
    End Sub
End Class
