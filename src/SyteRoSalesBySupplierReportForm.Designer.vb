<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SyteRoSalesBySupplierReportForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyteRoSalesBySupplierReportForm))
        Me.DSSyteRo = New SyteRo.DSSyteRo()
        Me.SyteRoSalesBySupplierReportViewer = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.RPT_SALESBYSUPPLIERBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RPT_SALESBYSUPPLIERTableAdapter = New SyteRo.DSSyteRoTableAdapters.RPT_SALESBYSUPPLIERTableAdapter()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPT_SALESBYSUPPLIERBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DSSyteRo
        '
        Me.DSSyteRo.DataSetName = "DSSyteRo"
        Me.DSSyteRo.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SyteRoSalesBySupplierReportViewer
        '
        Me.SyteRoSalesBySupplierReportViewer.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DSReports"
        ReportDataSource1.Value = Me.RPT_SALESBYSUPPLIERBindingSource
        Me.SyteRoSalesBySupplierReportViewer.LocalReport.DataSources.Add(ReportDataSource1)
        Me.SyteRoSalesBySupplierReportViewer.LocalReport.ReportEmbeddedResource = "SyteRo.SyteRoSalesBySupplierReport.rdlc"
        Me.SyteRoSalesBySupplierReportViewer.Location = New System.Drawing.Point(0, 0)
        Me.SyteRoSalesBySupplierReportViewer.Name = "SyteRoSalesBySupplierReportViewer"
        Me.SyteRoSalesBySupplierReportViewer.Size = New System.Drawing.Size(815, 440)
        Me.SyteRoSalesBySupplierReportViewer.TabIndex = 0
        '
        'RPT_SALESBYSUPPLIERBindingSource
        '
        Me.RPT_SALESBYSUPPLIERBindingSource.DataMember = "RPT_SALESBYSUPPLIER"
        Me.RPT_SALESBYSUPPLIERBindingSource.DataSource = Me.DSSyteRo
        '
        'RPT_SALESBYSUPPLIERTableAdapter
        '
        Me.RPT_SALESBYSUPPLIERTableAdapter.ClearBeforeFill = True
        '
        'SyteRoSalesBySupplierReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 440)
        Me.Controls.Add(Me.SyteRoSalesBySupplierReportViewer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SyteRoSalesBySupplierReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sales by Supplier Report"
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPT_SALESBYSUPPLIERBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SyteRoSalesBySupplierReportViewer As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents DSSyteRo As SyteRo.DSSyteRo
    Friend WithEvents RPT_SALESBYSUPPLIERBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RPT_SALESBYSUPPLIERTableAdapter As SyteRo.DSSyteRoTableAdapters.RPT_SALESBYSUPPLIERTableAdapter
End Class
