<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SyteRoAirtimeReorderReportForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyteRoAirtimeReorderReportForm))
        Me.SyteRoAirtimeReorderReportViewer = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.DSSyteRo = New SyteRo.DSSyteRo()
        Me.RPT_AIRTIMEREORDERBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RPT_AIRTIMEREORDERTableAdapter = New SyteRo.DSSyteRoTableAdapters.RPT_AIRTIMEREORDERTableAdapter()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPT_AIRTIMEREORDERBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SyteRoAirtimeReorderReportViewer
        '
        Me.SyteRoAirtimeReorderReportViewer.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DSSyteRo"
        ReportDataSource1.Value = Me.RPT_AIRTIMEREORDERBindingSource
        Me.SyteRoAirtimeReorderReportViewer.LocalReport.DataSources.Add(ReportDataSource1)
        Me.SyteRoAirtimeReorderReportViewer.LocalReport.ReportEmbeddedResource = "SyteRo.SyteRoAirtimeReorderReport.rdlc"
        Me.SyteRoAirtimeReorderReportViewer.Location = New System.Drawing.Point(0, 0)
        Me.SyteRoAirtimeReorderReportViewer.Name = "SyteRoAirtimeReorderReportViewer"
        Me.SyteRoAirtimeReorderReportViewer.Size = New System.Drawing.Size(815, 440)
        Me.SyteRoAirtimeReorderReportViewer.TabIndex = 0
        '
        'DSSyteRo
        '
        Me.DSSyteRo.DataSetName = "DSSyteRo"
        Me.DSSyteRo.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RPT_AIRTIMEREORDERBindingSource
        '
        Me.RPT_AIRTIMEREORDERBindingSource.DataMember = "RPT_AIRTIMEREORDER"
        Me.RPT_AIRTIMEREORDERBindingSource.DataSource = Me.DSSyteRo
        '
        'RPT_AIRTIMEREORDERTableAdapter
        '
        Me.RPT_AIRTIMEREORDERTableAdapter.ClearBeforeFill = True
        '
        'SyteRoAirtimeReorderReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 440)
        Me.Controls.Add(Me.SyteRoAirtimeReorderReportViewer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SyteRoAirtimeReorderReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Airtime Reorder Report"
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPT_AIRTIMEREORDERBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DSSyteRo As SyteRo.DSSyteRo
    Friend WithEvents SyteRoAirtimeReorderReportViewer As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents RPT_AIRTIMEREORDERBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RPT_AIRTIMEREORDERTableAdapter As SyteRo.DSSyteRoTableAdapters.RPT_AIRTIMEREORDERTableAdapter
End Class
