Imports FirebirdSql.Data.FirebirdClient
Imports Microsoft.Reporting.WinForms
''' <summary>
''' Shows a foot-count report: on load it queries the trader database for transactions per store and
''' day, and on close it resets the main form's progress bar and status.
''' </summary>
Public Class SyteRoFootcountReportForm

    ''' <summary>
    ''' Resets the progress bar and status label on the main form, which this form's load step and
    ''' the other report forms also drive.
    ''' </summary>
    Private Sub SyteRoFootcountReportForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Counts the sales transactions (the foot count) of each chosen store on each day of the
    ''' chosen date and time range.
    ''' </summary>
    Private Sub SyteRoFootcountReportForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SyteRoFootcountReportViewer.LocalReport.SetParameters(New ReportParameter("DateFrom", SyteRoSelectionForm.DateFrom))
        SyteRoFootcountReportViewer.LocalReport.SetParameters(New ReportParameter("DateTo", SyteRoSelectionForm.DateTo))

        SyteRoMainForm.lblStatus.Text = "Loading footcount data."
        Application.DoEvents()
        Dim tblFootcount As New DataTable("FOOTCOUNT")
        Using conTrader As New FbConnection(My.Settings.CSTrader)
            conTrader.Open()
            ' The time bounds apply only at the ends of the range: Mon 09:00 to Wed 17:00 counts
            ' Monday from 09:00, all of Tuesday, and Wednesday up to 17:00, not 09:00 to 17:00 on
            ' each day.
            Using cmdTrader As New FbCommand("SELECT ST_NAME, TH_TRANSACTION_DATE, COUNT(*) AS FOOTCOUNT " &
                "FROM SALES_TRANSACTION_HEADER JOIN STORES ON (ST_ID=TH_STORE_ID) " &
                "WHERE TH_STORE_ID IN (@STORES) AND TH_TYPE IN (0,1,2,3,34,35) AND " &
                "(TH_TRANSACTION_DATE > @DFROM OR (TH_TRANSACTION_DATE = @DFROM AND TH_TRANSACTION_TIME >= @TFROM)) AND " &
                "(TH_TRANSACTION_DATE < @DTO OR (TH_TRANSACTION_DATE = @DTO AND TH_TRANSACTION_TIME <= @TTO)) " &
                "GROUP BY ST_NAME, TH_TRANSACTION_DATE ORDER BY ST_NAME, TH_TRANSACTION_DATE", conTrader)
                ' @STORES is put into the text rather than bound, because an IN list needs one
                ' placeholder per value; the text comes from AddInListParameters, which is also
                ' handed the command.
                cmdTrader.CommandText = cmdTrader.CommandText.Replace("@STORES", SyteRoInventoryReplenishmentReportForm.AddInListParameters(cmdTrader, "STORE", SyteRoSelectionForm.TraStoreID))
                cmdTrader.Parameters.AddWithValue("@DFROM", SyteRoSelectionForm.DateFrom)
                cmdTrader.Parameters.AddWithValue("@DTO", SyteRoSelectionForm.DateTo)
                ' TimeFrom and TimeTo must parse as times such as 09:00; otherwise TimeSpan.Parse
                ' throws out of Load.
                cmdTrader.Parameters.AddWithValue("@TFROM", TimeSpan.Parse(SyteRoSelectionForm.TimeFrom))
                cmdTrader.Parameters.AddWithValue("@TTO", TimeSpan.Parse(SyteRoSelectionForm.TimeTo))
                Using adpTrader As New FbDataAdapter(cmdTrader)
                    adpTrader.Fill(tblFootcount)
                End Using
            End Using
        End Using

        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()
        ' The designer's first data source receives the table; its columns ST_NAME,
        ' TH_TRANSACTION_DATE and FOOTCOUNT come from the query's names.
        Me.SyteRoFootcountReportViewer.LocalReport.DataSources(0).Value = tblFootcount
        Me.SyteRoFootcountReportViewer.RefreshReport()
    End Sub

End Class
