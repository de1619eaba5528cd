<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SyteRoMarkdownReportForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyteRoMarkdownReportForm))
        Me.RPT_MARKDOWNBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSSyteRo = New SyteRo.DSSyteRo()
        Me.SyteRoMarkdownReportViewer = New Microsoft.Reporting.WinForms.ReportViewer()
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
        'SyteRoMarkdownReportViewer
        '
        Me.SyteRoMarkdownReportViewer.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DSSyteRo"
        ReportDataSource1.Value = Me.RPT_MARKDOWNBindingSource
        Me.SyteRoMarkdownReportViewer.LocalReport.DataSources.Add(ReportDataSource1)
        Me.SyteRoMarkdownReportViewer.LocalReport.ReportEmbeddedResource = "SyteRo.SyteRoMarkdownReport.rdlc"
        Me.SyteRoMarkdownReportViewer.Location = New System.Drawing.Point(0, 0)
        Me.SyteRoMarkdownReportViewer.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SyteRoMarkdownReportViewer.Name = "SyteRoMarkdownReportViewer"
        Me.SyteRoMarkdownReportViewer.ServerReport.BearerToken = Nothing
        Me.SyteRoMarkdownReportViewer.Size = New System.Drawing.Size(1087, 542)
        Me.SyteRoMarkdownReportViewer.TabIndex = 0
        '
        'RPT_MARKDOWNTableAdapter
        '
        Me.RPT_MARKDOWNTableAdapter.ClearBeforeFill = True
        '
        'SyteRoMarkdownReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1087, 542)
        Me.Controls.Add(Me.SyteRoMarkdownReportViewer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "SyteRoMarkdownReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Markdown Report"
        CType(Me.RPT_MARKDOWNBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SyteRoMarkdownReportViewer As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents RPT_MARKDOWNBindingSource As BindingSource
    Friend WithEvents DSSyteRo As DSSyteRo
    Friend WithEvents RPT_MARKDOWNTableAdapter As DSSyteRoTableAdapters.RPT_MARKDOWNTableAdapter
End Class
