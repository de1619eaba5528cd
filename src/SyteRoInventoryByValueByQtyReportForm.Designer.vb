<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SyteRoInventoryByValueByQtyReportForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyteRoInventoryByValueByQtyReportForm))
        Me.DSSyteRo = New SyteRo.DSSyteRo()
        Me.SyteRoInventoryByValueByQtyReportViewer = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.RPT_INVENTORYBYVALUEBYQTYBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RPT_INVENTORYBYVALUEBYQTYTableAdapter = New SyteRo.DSSyteRoTableAdapters.RPT_INVENTORYBYVALUEBYQTYTableAdapter()
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPT_INVENTORYBYVALUEBYQTYBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DSSyteRo
        '
        Me.DSSyteRo.DataSetName = "DSSyteRo"
        Me.DSSyteRo.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SyteRoInventoryByValueByQtyReportViewer
        '
        Me.SyteRoInventoryByValueByQtyReportViewer.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DSSyteRo"
        ReportDataSource1.Value = Me.RPT_INVENTORYBYVALUEBYQTYBindingSource
        Me.SyteRoInventoryByValueByQtyReportViewer.LocalReport.DataSources.Add(ReportDataSource1)
        Me.SyteRoInventoryByValueByQtyReportViewer.LocalReport.ReportEmbeddedResource = "SyteRo.SyteRoInventoryByValueByQtyReport.rdlc"
        Me.SyteRoInventoryByValueByQtyReportViewer.Location = New System.Drawing.Point(0, 0)
        Me.SyteRoInventoryByValueByQtyReportViewer.Name = "SyteRoInventoryByValueByQtyReportViewer"
        Me.SyteRoInventoryByValueByQtyReportViewer.Size = New System.Drawing.Size(815, 440)
        Me.SyteRoInventoryByValueByQtyReportViewer.TabIndex = 0
        '
        'RPT_INVENTORYBYVALUEBYQTYBindingSource
        '
        Me.RPT_INVENTORYBYVALUEBYQTYBindingSource.DataMember = "RPT_INVENTORYBYVALUEBYQTY"
        Me.RPT_INVENTORYBYVALUEBYQTYBindingSource.DataSource = Me.DSSyteRo
        '
        'RPT_INVENTORYBYVALUEBYQTYTableAdapter
        '
        Me.RPT_INVENTORYBYVALUEBYQTYTableAdapter.ClearBeforeFill = True
        '
        'SyteRoInventoryByValueByQtyReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 440)
        Me.Controls.Add(Me.SyteRoInventoryByValueByQtyReportViewer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SyteRoInventoryByValueByQtyReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Inventory by Value by Quantity Report"
        CType(Me.DSSyteRo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPT_INVENTORYBYVALUEBYQTYBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DSSyteRo As SyteRo.DSSyteRo
    Friend WithEvents SyteRoInventoryByValueByQtyReportViewer As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents RPT_INVENTORYBYVALUEBYQTYBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RPT_INVENTORYBYVALUEBYQTYTableAdapter As SyteRo.DSSyteRoTableAdapters.RPT_INVENTORYBYVALUEBYQTYTableAdapter
End Class
