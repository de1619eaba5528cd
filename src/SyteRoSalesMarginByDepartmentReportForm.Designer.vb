<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SyteRoSalesMarginByDepartmentReportForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyteRoSalesMarginByDepartmentReportForm))
        Me.SyteRoSalesMarginByDepartmentReportViewer = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.DSSyteRo = New SyteRo.DSSyteRo()
        Me.RPT_SALESMARGINBYDEPARTMENTBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RPT_SALESMARGINBYDEPARTMENTTableAdapter = New SyteRo.DSSyteRoTableAdapters.RPT_SALESMARGINBYDEPARTMENTTableAdapter()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPT_SALESMARGINBYDEPARTMENTBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SyteRoSalesMarginByDepartmentReportViewer
        '
        Me.SyteRoSalesMarginByDepartmentReportViewer.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DSSyteRo"
        ReportDataSource1.Value = Me.RPT_SALESMARGINBYDEPARTMENTBindingSource
        Me.SyteRoSalesMarginByDepartmentReportViewer.LocalReport.DataSources.Add(ReportDataSource1)
        Me.SyteRoSalesMarginByDepartmentReportViewer.LocalReport.ReportEmbeddedResource = "SyteRo.SyteRoSalesMarginByDepartmentReport.rdlc"
        Me.SyteRoSalesMarginByDepartmentReportViewer.Location = New System.Drawing.Point(0, 0)
        Me.SyteRoSalesMarginByDepartmentReportViewer.Name = "SyteRoSalesMarginByDepartmentReportViewer"
        Me.SyteRoSalesMarginByDepartmentReportViewer.Size = New System.Drawing.Size(815, 440)
        Me.SyteRoSalesMarginByDepartmentReportViewer.TabIndex = 0
        '
        'DSSyteRo
        '
        Me.DSSyteRo.DataSetName = "DSSyteRo"
        Me.DSSyteRo.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RPT_SALESMARGINBYDEPARTMENTBindingSource
        '
        Me.RPT_SALESMARGINBYDEPARTMENTBindingSource.DataMember = "RPT_SALESMARGINBYDEPARTMENT"
        Me.RPT_SALESMARGINBYDEPARTMENTBindingSource.DataSource = Me.DSSyteRo
        '
        'RPT_SALESMARGINBYDEPARTMENTTableAdapter
        '
        Me.RPT_SALESMARGINBYDEPARTMENTTableAdapter.ClearBeforeFill = True
        '
        'SyteRoSalesMarginByDepartmentReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 440)
        Me.Controls.Add(Me.SyteRoSalesMarginByDepartmentReportViewer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SyteRoSalesMarginByDepartmentReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sales and Margin by Department Report"
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPT_SALESMARGINBYDEPARTMENTBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DSSyteRo As SyteRo.DSSyteRo
    Friend WithEvents SyteRoSalesMarginByDepartmentReportViewer As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents RPT_SALESMARGINBYDEPARTMENTBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RPT_SALESMARGINBYDEPARTMENTTableAdapter As SyteRo.DSSyteRoTableAdapters.RPT_SALESMARGINBYDEPARTMENTTableAdapter
End Class
