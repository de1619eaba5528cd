Imports FirebirdSql.Data.FirebirdClient
Imports Microsoft.Reporting.WinForms
''' <summary>
''' Builds its report by copying rows from the trader database into RPT_PRODUCTLISTING in the
''' reports database, then fills the bound dataset from that table; closing empties the table again.
''' </summary>
Public Class SyteRoProductListingReportForm

    ''' <summary>
    ''' Empties the report table and puts the main form's progress bar and status back to their
    ''' idle state.
    ''' </summary>
    Private Sub SyteRoProductListing_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A failure to clear is only shown in a message box; the form still closes and the status
        ' reset below still runs.
        Using conReports As New FbConnection(My.Settings.CSReports)
            Try
                conReports.Open()
                Using cmdReports As New FbCommand("delete from RPT_PRODUCTLISTING", conReports)
                    cmdReports.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End Using

        Me.RPT_PRODUCTLISTINGTableAdapter.Dispose()
        Me.RPT_PRODUCTLISTINGBindingSource.Dispose()
        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Lists every stocked product with its stock on hand and on order over all stores, its
    ''' primary supplier and its image, as the UE listing does for the UE store alone.
    ''' </summary>
    Private Sub SyteRoProductListing_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SyteRoProductListingReportViewer.LocalReport.SetParameters(New ReportParameter("DateFrom", SyteRoSelectionForm.DateFrom))
        SyteRoProductListingReportViewer.LocalReport.SetParameters(New ReportParameter("DateTo", SyteRoSelectionForm.DateTo))

        SyteRoMainForm.lblStatus.Text = "Loading product data"
        Application.DoEvents()
        Using conTrader As New FbConnection(My.Settings.CSTrader), conReport As New FbConnection(My.Settings.CSReports)
            conTrader.Open()
            conReport.Open()
            ' Clears any rows left by an earlier run, for example when the delete on closing
            ' failed, before this run refills the table.
            Using cmdClear As New FbCommand("delete from RPT_PRODUCTLISTING", conReport)
                cmdClear.ExecuteNonQuery()
            End Using
            ' Gives one row per product and supplier account. The HAVING clause keeps only
            ' products whose summed stock on hand is above zero, and ORDER BY 3, 2 sorts by
            ' supplier name, then description. Because ps_allowedit <> 1 is unknown when the
            ' status join finds no row, products without a status row are left out too.
            Dim cmdTrader As New FbCommand("SELECT PM_PRODUCTCODE, MAX(PM_DESCRIPTION) AS PM_DESCRIPTION, MAX(SP_NAME) AS SP_NAME, " &
                "SUM(COALESCE(PL_QTYONHAND, 0.0)) AS QTYONHAND, SUM(COALESCE(PL_QTYONPURCHASEORDER, 0.0)) AS PL_QTYONPURCHASEORDER, MAX(PI_IMAGE) AS PI_IMAGE " &
                "FROM PRODUCTS LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) " &
                "LEFT OUTER JOIN PRODUCT_SUPPLIERS ON (PS_PRODUCTCODE=PM_PRODUCTCODE AND PS_PRIMARY=1) " &
                "LEFT OUTER JOIN SUPPLIERS ON (SP_ACCOUNTCODE=PS_SUPPLIERCODE) " &
                "LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_PRODUCTCODE=PM_PRODUCTCODE) " &
                "LEFT OUTER JOIN PRODUCT_IMAGES ON (PM_PRODUCTCODE=PI_PRODUCTCODE) WHERE (ps_allowedit <> 1) " &
                "GROUP BY SP_ACCOUNTCODE, PM_PRODUCTCODE HAVING SUM(COALESCE(PL_QTYONHAND, 0.0)) > 0 ORDER BY 3, 2", conTrader)
            ' Reused for every row. Its parameters are cleared and added again each time because
            ' the image parameter's size depends on the row.
            Dim cmdInsert As New FbCommand("INSERT INTO RPT_PRODUCTLISTING (PM_PRODUCTCODE, PM_DESCRIPTION, PL_QTYONHAND, PL_QTYONPURCHASEORDER, SP_NAME, PI_DIR, PI_IMAGE) " &
                "values(@PM_PRODUCTCODE, @PM_DESCRIPTION, @PL_QTYONHAND, @PL_QTYONPURCHASEORDER, @SP_NAME, @PI_DIR, @PI_IMAGE)", conReport)
            Dim iii As Integer = 0
            Using rdrTrader As FbDataReader = cmdTrader.ExecuteReader
                Do While rdrTrader.Read
                    iii += 1
                    Dim strCode As String = rdrTrader("PM_PRODUCTCODE").ToString
                    cmdInsert.Parameters.Clear()
                    cmdInsert.Parameters.AddWithValue("@PM_PRODUCTCODE", strCode)
                    ' Reader columns are read by position, matching the SELECT order: 1 is the
                    ' description, 2 the supplier name and 5 the image.
                    cmdInsert.Parameters.AddWithValue("@PM_DESCRIPTION", If(rdrTrader.IsDBNull(1), "NO DESCRIPTION", rdrTrader.GetString(1)))
                    ' Quantities are written as text with no decimals and no grouping, so 1234.6
                    ' on hand is written as 1235.
                    cmdInsert.Parameters.AddWithValue("@PL_QTYONHAND", FormatNumber(rdrTrader("QTYONHAND"), 0, TriState.False, TriState.False, TriState.False))
                    cmdInsert.Parameters.AddWithValue("@PL_QTYONPURCHASEORDER", FormatNumber(rdrTrader("PL_QTYONPURCHASEORDER"), 0, TriState.False, TriState.False, TriState.False))
                    cmdInsert.Parameters.AddWithValue("@SP_NAME", If(rdrTrader.IsDBNull(2), "NO SUPPLIER", rdrTrader.GetString(2)))
                    ' With no image, both the path and the image are null. Otherwise the path is
                    ' the image folder joined with the product code and .jpg, so code A100 gives
                    ' A100.jpg in strImageDir.
                    If rdrTrader.IsDBNull(5) Then
                        cmdInsert.Parameters.AddWithValue("@PI_DIR", DBNull.Value)
                        cmdInsert.Parameters.Add("@PI_IMAGE", FbDbType.Binary).Value = DBNull.Value
                    Else
                        Dim imnow As Byte() = DirectCast(rdrTrader("PI_IMAGE"), Byte())
                        cmdInsert.Parameters.AddWithValue("@PI_DIR", System.IO.Path.Combine(SyteRoMainForm.strImageDir, strCode + ".jpg"))
                        cmdInsert.Parameters.Add("@PI_IMAGE", FbDbType.Binary, imnow.Length).Value = imnow
                    End If
                    cmdInsert.ExecuteNonQuery()
                    SyteRoMainForm.lblStatus.Text = "Loading product data. " & iii
                    ' The row count is not known in advance, so Maximum follows the count. The bar
                    ' stays full while the status shows the running number.
                    SyteRoMainForm.PrgMain.Maximum = iii
                    SyteRoMainForm.PrgMain.Value = iii
                    Application.DoEvents()
                Loop
            End Using
        End Using

        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()
        ' The viewer shows what the table adapter reads back from RPT_PRODUCTLISTING, not the
        ' trader rows directly.
        Me.RPT_PRODUCTLISTINGTableAdapter.Fill(Me.DSSyteRo.RPT_PRODUCTLISTING)
        Me.SyteRoProductListingReportViewer.RefreshReport()
    End Sub

End Class
