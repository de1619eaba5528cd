<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SyteRoUEPriceAndDiscountOverrideReportForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyteRoUEPriceAndDiscountOverrideReportForm))
        Me.RPT_UEPRICEANDDISCOUNTOVERRIDEBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DSSyteRo = New SyteRo.DSSyteRo()
        Me.SyteRoUEPriceAndDiscountOverrideReportViewer = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.RPT_UEPRICEANDDISCOUNTOVERRIDETableAdapter = New SyteRo.DSSyteRoTableAdapters.RPT_UEPRICEANDDISCOUNTOVERRIDETableAdapter()
        CType(Me.RPT_UEPRICEANDDISCOUNTOVERRIDEBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RPT_UEPRICEANDDISCOUNTOVERRIDEBindingSource
        '
        Me.RPT_UEPRICEANDDISCOUNTOVERRIDEBindingSource.DataMember = "RPT_UEPRICEANDDISCOUNTOVERRIDE"
        Me.RPT_UEPRICEANDDISCOUNTOVERRIDEBindingSource.DataSource = Me.DSSyteRo
        '
        'DSSyteRo
        '
        Me.DSSyteRo.DataSetName = "DSSyteRo"
        Me.DSSyteRo.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SyteRoUEPriceAndDiscountOverrideReportViewer
        '
        Me.SyteRoUEPriceAndDiscountOverrideReportViewer.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DSSyteRo"
        ReportDataSource1.Value = Me.RPT_UEPRICEANDDISCOUNTOVERRIDEBindingSource
        Me.SyteRoUEPriceAndDiscountOverrideReportViewer.LocalReport.DataSources.Add(ReportDataSource1)
        Me.SyteRoUEPriceAndDiscountOverrideReportViewer.LocalReport.ReportEmbeddedResource = "SyteRo.SyteRoUEPriceAndDiscountOverrideReeport.rdlc"
        Me.SyteRoUEPriceAndDiscountOverrideReportViewer.Location = New System.Drawing.Point(0, 0)
        Me.SyteRoUEPriceAndDiscountOverrideReportViewer.Name = "SyteRoUEPriceAndDiscountOverrideReportViewer"
        Me.SyteRoUEPriceAndDiscountOverrideReportViewer.Size = New System.Drawing.Size(815, 440)
        Me.SyteRoUEPriceAndDiscountOverrideReportViewer.TabIndex = 0
        '
        'RPT_UEPRICEANDDISCOUNTOVERRIDETableAdapter
        '
        Me.RPT_UEPRICEANDDISCOUNTOVERRIDETableAdapter.ClearBeforeFill = True
        '
        'SyteRoUEPriceAndDiscountOverrideReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 440)
        Me.Controls.Add(Me.SyteRoUEPriceAndDiscountOverrideReportViewer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SyteRoUEPriceAndDiscountOverrideReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "UE Price and Discount Override"
        CType(Me.RPT_UEPRICEANDDISCOUNTOVERRIDEBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SyteRoUEPriceAndDiscountOverrideReportViewer As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents RPT_UEPRICEANDDISCOUNTOVERRIDEBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DSSyteRo As SyteRo.DSSyteRo
    Friend WithEvents RPT_UEPRICEANDDISCOUNTOVERRIDETableAdapter As SyteRo.DSSyteRoTableAdapters.RPT_UEPRICEANDDISCOUNTOVERRIDETableAdapter
End Class
