Imports Microsoft.Reporting.WinForms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SyteRoSalesMarginBySeasonByStoreReportForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and shows the sales-and-margin-by-season-by-store report. On load it reads the season
    ''' rows once and writes them through a shared helper into two Firebird report tables. It then
    ''' fills the matching DataTables in DSSyteRo, which the two binding sources hand to the
    ''' embedded RDLC report. On close it empties both tables, disposes the adapters and binding
    ''' sources, and resets the main window's progress bar and status.
    ''' </summary>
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
            ' Sits in Finally so the base form is still disposed even if disposing the component
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource2 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource3 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyteRoSalesMarginBySeasonByStoreReportForm))
        Me.RPT_SALESMARGINBYSEASONBYSTOREBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSSyteRo = New SyteRo.DSSyteRo()
        Me.RPT_SALESMARGINBYSEASONBYSTOREPBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SyteRoSalesMarginBySeasonByStoreReportViewer = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.RPT_SALESMARGINBYSEASONBYSTORETableAdapter = New SyteRo.DSSyteRoTableAdapters.RPT_SALESMARGINBYSEASONBYSTORETableAdapter()
        Me.RPT_SALESMARGINBYSEASONBYSTOREPTableAdapter = New SyteRo.DSSyteRoTableAdapters.RPT_SALESMARGINBYSEASONBYSTOREPTableAdapter()
        CType(Me.RPT_SALESMARGINBYSEASONBYSTOREBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPT_SALESMARGINBYSEASONBYSTOREPBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RPT_SALESMARGINBYSEASONBYSTOREBindingSource
        '
        Me.RPT_SALESMARGINBYSEASONBYSTOREBindingSource.DataMember = "RPT_SALESMARGINBYSEASONBYSTORE"
        Me.RPT_SALESMARGINBYSEASONBYSTOREBindingSource.DataSource = Me.DSSyteRo
        '
        'DSSyteRo
        '
        Me.DSSyteRo.DataSetName = "DSSyteRo"
        Me.DSSyteRo.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RPT_SALESMARGINBYSEASONBYSTOREPBindingSource
        '
        Me.RPT_SALESMARGINBYSEASONBYSTOREPBindingSource.DataMember = "RPT_SALESMARGINBYSEASONBYSTOREP"
        Me.RPT_SALESMARGINBYSEASONBYSTOREPBindingSource.DataSource = Me.DSSyteRo
        '
        'SyteRoSalesMarginBySeasonByStoreReportViewer
        '
        Me.SyteRoSalesMarginBySeasonByStoreReportViewer.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DSSyteRo"
        ReportDataSource1.Value = Me.RPT_SALESMARGINBYSEASONBYSTOREBindingSource
        ReportDataSource2.Name = "DSSyteRoNPT"
        ReportDataSource3.Name = "DSSyteRoPT"
        ReportDataSource3.Value = Me.RPT_SALESMARGINBYSEASONBYSTOREPBindingSource
        Me.SyteRoSalesMarginBySeasonByStoreReportViewer.LocalReport.DataSources.Add(ReportDataSource1)
        Me.SyteRoSalesMarginBySeasonByStoreReportViewer.LocalReport.DataSources.Add(ReportDataSource2)
        Me.SyteRoSalesMarginBySeasonByStoreReportViewer.LocalReport.DataSources.Add(ReportDataSource3)
        Me.SyteRoSalesMarginBySeasonByStoreReportViewer.LocalReport.ReportEmbeddedResource = "SyteRo.SyteRoSalesMarginBySeasonByStoreReport.rdlc"
        Me.SyteRoSalesMarginBySeasonByStoreReportViewer.Location = New System.Drawing.Point(0, 0)
        Me.SyteRoSalesMarginBySeasonByStoreReportViewer.Name = "SyteRoSalesMarginBySeasonByStoreReportViewer"
        Me.SyteRoSalesMarginBySeasonByStoreReportViewer.Size = New System.Drawing.Size(815, 440)
        Me.SyteRoSalesMarginBySeasonByStoreReportViewer.TabIndex = 0
        '
        'RPT_SALESMARGINBYSEASONBYSTORETableAdapter
        '
        Me.RPT_SALESMARGINBYSEASONBYSTORETableAdapter.ClearBeforeFill = True
        '
        'RPT_SALESMARGINBYSEASONBYSTOREPTableAdapter
        '
        Me.RPT_SALESMARGINBYSEASONBYSTOREPTableAdapter.ClearBeforeFill = True
        '
        'SyteRoSalesMarginBySeasonByStoreReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 440)
        Me.Controls.Add(Me.SyteRoSalesMarginBySeasonByStoreReportViewer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SyteRoSalesMarginBySeasonByStoreReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sales and Margin by Season by Store Report"
        CType(Me.RPT_SALESMARGINBYSEASONBYSTOREBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPT_SALESMARGINBYSEASONBYSTOREPBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DSSyteRo As SyteRo.DSSyteRo
    Friend WithEvents SyteRoSalesMarginBySeasonByStoreReportViewer As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents RPT_SALESMARGINBYSEASONBYSTOREBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Feeds the report data source named DSSyteRoPT; DSSyteRo is fed by the other binding
    ''' source.
    ''' </summary>
    Friend WithEvents RPT_SALESMARGINBYSEASONBYSTOREPBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' ClearBeforeFill is True for both adapters, so each Fill empties its DataTable before
    ''' reloading and repeated loads do not stack rows.
    ''' </summary>
    Friend WithEvents RPT_SALESMARGINBYSEASONBYSTORETableAdapter As SyteRo.DSSyteRoTableAdapters.RPT_SALESMARGINBYSEASONBYSTORETableAdapter
    Friend WithEvents RPT_SALESMARGINBYSEASONBYSTOREPTableAdapter As SyteRo.DSSyteRoTableAdapters.RPT_SALESMARGINBYSEASONBYSTOREPTableAdapter

    Private Sub SyteRoSalesMarginBySeasonByStoreReportForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both dates are read from the selection form's DateFrom and DateTo when this form loads
        ' and are passed as text, using the current culture's date format.
        SyteRoSalesMarginBySeasonByStoreReportViewer.LocalReport.SetParameters(New ReportParameter("DateFrom", CStr(SyteRoSelectionForm.DateFrom)))
        SyteRoSalesMarginBySeasonByStoreReportViewer.LocalReport.SetParameters(New ReportParameter("DateTo", CStr(SyteRoSelectionForm.DateTo)))

        ' One set of season rows feeds both table writes below, so the two tables come from the
        ' same data.
        Dim Rows As Dictionary(Of String, Decimal()) = SyteRoSalesMarginBySeasonReportForm.LoadSeasonRows()

        ' The P table holds each season's rows store by store.
        Using CN As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
            CN.Open()
            ' Both calls pass the same rows and a predicate that accepts every store; only the
            ' last flag differs, which picks the table layout.
            SyteRoSalesMarginBySeasonReportForm.WriteSeasonTable(CN, "RPT_SALESMARGINBYSEASONBYSTORE", Rows, Function(Store) True, False)
            SyteRoSalesMarginBySeasonReportForm.WriteSeasonTable(CN, "RPT_SALESMARGINBYSEASONBYSTOREP", Rows, Function(Store) True, True)
        End Using

        SyteRoMainForm.lblStatus.Text = "Ready."

        ' The tables must be filled after the writes above, or the report would show whatever the
        ' tables held before.
        Me.RPT_SALESMARGINBYSEASONBYSTORETableAdapter.Fill(Me.DSSyteRo.RPT_SALESMARGINBYSEASONBYSTORE)
        Me.RPT_SALESMARGINBYSEASONBYSTOREPTableAdapter.Fill(Me.DSSyteRo.RPT_SALESMARGINBYSEASONBYSTOREP)

        ' Renders the report with the parameters set and the DataTables just filled.
        SyteRoSalesMarginBySeasonByStoreReportViewer.RefreshReport()
    End Sub

    ''' <summary>
    ''' Runs on every close, however the window is shut. If the open or either delete throws, the
    ''' error is shown and the disposal and main-window reset below still run.
    ''' </summary>
    Private Sub SyteRoSalesMarginBySeasonByStoreReportForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim MyConnection As FirebirdSql.Data.FirebirdClient.FbConnection
        Dim MyCommand As FirebirdSql.Data.FirebirdClient.FbCommand

        MyConnection = New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
        MyCommand = New FirebirdSql.Data.FirebirdClient.FbCommand()

        Try
            ' If Open throws, both deletes are skipped and only the error message is shown.
            MyConnection.Open()

            MyCommand.Connection = MyConnection
            ' Both deletes have no filter, so they remove every row in these tables, not just the
            ' rows this window showed.
            MyCommand.CommandText = "delete from RPT_SALESMARGINBYSEASONBYSTORE"
            MyCommand.ExecuteNonQuery()

            MyCommand.Connection = MyConnection
            MyCommand.CommandText = "delete from RPT_SALESMARGINBYSEASONBYSTOREP"
            MyCommand.ExecuteNonQuery()

        Catch ex As Exception
            ' ex.ToString includes the exception type and stack trace, not just the message.
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            MyCommand.Dispose()
            ' The connection is closed and then disposed whether or not the deletes succeeded.
            MyConnection.Close()
            MyConnection.Dispose()
        End Try

        ' These are released only after the deletes, and only on close, since the report reads
        ' through the binding sources while open.
        Me.RPT_SALESMARGINBYSEASONBYSTORETableAdapter.Dispose()
        Me.RPT_SALESMARGINBYSEASONBYSTOREBindingSource.Dispose()
        Me.RPT_SALESMARGINBYSEASONBYSTOREPTableAdapter.Dispose()
        Me.RPT_SALESMARGINBYSEASONBYSTOREPBindingSource.Dispose()

        ' Maximum goes back to 100 and Value to 0, so the next run's progress bar starts empty.
        My.Forms.SyteRoMainForm.PrgMain.Maximum = 100
        My.Forms.SyteRoMainForm.PrgMain.Value = 0
        My.Forms.SyteRoMainForm.lblStatus.Text = "Ready."
        ' Lets the main window repaint the reset progress bar and "Ready." status before this
        ' close finishes.
        System.Windows.Forms.Application.DoEvents()

    End Sub

End Class
