<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SyteRoMarkdownSupReportForm
    Inherits System.Windows.Forms.Form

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyteRoMarkdownSupReportForm))
        Me.RPT_MARKDOWNBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSSyteRo = New SyteRo.DSSyteRo()
        Me.SyteRoMarkdownSupReportViewer = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.RPT_MARKDOWNTableAdapter = New SyteRo.DSSyteRoTableAdapters.RPT_MARKDOWNTableAdapter()
        CType(Me.RPT_MARKDOWNBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RPT_MARKDOWNBindingSource
        '
        Me.RPT_MARKDOWNBindingSource.DataMember = "RPT_MARKDOWN"
        Me.RPT_MARKDOWNBindingSource.DataSource = Me.DSSyteRo
        '
        'DSSyteRo
        '
        Me.DSSyteRo.DataSetName = "DSSyteRo"
        Me.DSSyteRo.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SyteRoMarkdownSupReportViewer
        '
        Me.SyteRoMarkdownSupReportViewer.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DSReports"
        ReportDataSource1.Value = Me.RPT_MARKDOWNBindingSource
        Me.SyteRoMarkdownSupReportViewer.LocalReport.DataSources.Add(ReportDataSource1)
        Me.SyteRoMarkdownSupReportViewer.LocalReport.ReportEmbeddedResource = "SyteRo.SyteRoMarkdownSupReport.rdlc"
        Me.SyteRoMarkdownSupReportViewer.Location = New System.Drawing.Point(0, 0)
        Me.SyteRoMarkdownSupReportViewer.Name = "SyteRoMarkdownSupReportViewer"
        Me.SyteRoMarkdownSupReportViewer.Size = New System.Drawing.Size(815, 440)
        Me.SyteRoMarkdownSupReportViewer.TabIndex = 0
        '
        'RPT_MARKDOWNTableAdapter
        '
        Me.RPT_MARKDOWNTableAdapter.ClearBeforeFill = True
        '
        'SyteRoMarkdownSupReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 440)
        Me.Controls.Add(Me.SyteRoMarkdownSupReportViewer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SyteRoMarkdownSupReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Markdown by Supplier Report"
        CType(Me.RPT_MARKDOWNBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SyteRoMarkdownSupReportViewer As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents RPT_MARKDOWNBindingSource As BindingSource
    Friend WithEvents DSSyteRo As DSSyteRo
    Friend WithEvents RPT_MARKDOWNTableAdapter As DSSyteRoTableAdapters.RPT_MARKDOWNTableAdapter
End Class
