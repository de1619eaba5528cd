Imports FirebirdSql.Data.FirebirdClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SyteRoSalesMarginBySeasonReportForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DSSyteRo As SyteRo.DSSyteRo
    Friend WithEvents SyteRoSalesMarginBySeasonReportViewer As Microsoft.Reporting.WinForms.ReportViewer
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

    ''' <summary>
    ''' Empties the shared report tables every time this window closes; e.Cancel is not read, so the
    ''' rows go even if the close is cancelled.
    ''' </summary>
    Private Sub SyteRoSalesMarginBySeasonReportForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Using CN As New FbConnection(My.Settings.CSReports)
            Dim CMD As New FbCommand

            CN.Open()

            'clear temporary report tables
            Try
                CMD.Connection = CN
                CMD.CommandText = "delete from RPT_SALESMARGINBYSEASON"

                ' A failed delete skips the deletes after it, so the tables can be left partly
                ' cleared.
                CMD.ExecuteNonQuery()

                CMD.Connection = CN
                CMD.CommandText = "delete from RPT_SALESMARGINBYSEASONNPT"

                CMD.ExecuteNonQuery()

                CMD.Connection = CN
                CMD.CommandText = "delete from RPT_SALESMARGINBYSEASONPT"

                CMD.ExecuteNonQuery()
            Finally
                ' Runs even when a delete throws, so the connection is still released.
                CN.Close()
                CN.Dispose()
                CMD.Dispose()
            End Try

            RPT_SALESMARGINBYSEASONTableAdapter.Dispose()
            RPT_SALESMARGINBYSEASONBindingSource.Dispose()

            RPT_SALESMARGINBYSEASONNPTTableAdapter.Dispose()
            RPT_SALESMARGINBYSEASONNPTBindingSource.Dispose()

            RPT_SALESMARGINBYSEASONPTTableAdapter.Dispose()
            RPT_SALESMARGINBYSEASONPTBindingSource.Dispose()
        End Using

        ' Clears every Firebird connection pool in the process, not only the one for CSReports.
        FbConnection.ClearAllPools()

        'reset status bar
        My.Forms.SyteRoMainForm.PrgMain.Maximum = 100
        ' Value must lie between Minimum and Maximum, or the progress bar throws.
        My.Forms.SyteRoMainForm.PrgMain.Value = 0
        My.Forms.SyteRoMainForm.lblStatus.Text = "Ready."
        ' Lets the main window repaint the reset status before this form finishes closing.
        Application.DoEvents()
    End Sub
End Class
