<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SyteRoFootcountReportForm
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
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyteRoFootcountReportForm))
        Me.SyteRoFootcountReportViewer = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.SuspendLayout()
        '
        'SyteRoFootcountReportViewer
        '
        Me.SyteRoFootcountReportViewer.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DSSyteRo"
        ReportDataSource1.Value = Nothing
        Me.SyteRoFootcountReportViewer.LocalReport.DataSources.Add(ReportDataSource1)
        Me.SyteRoFootcountReportViewer.LocalReport.ReportEmbeddedResource = "SyteRo.SyteRoFootcountReport.rdlc"
        Me.SyteRoFootcountReportViewer.Location = New System.Drawing.Point(0, 0)
        Me.SyteRoFootcountReportViewer.Name = "SyteRoFootcountReportViewer"
        Me.SyteRoFootcountReportViewer.Size = New System.Drawing.Size(815, 440)
        Me.SyteRoFootcountReportViewer.TabIndex = 0
        '
        'SyteRoFootcountReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 440)
        Me.Controls.Add(Me.SyteRoFootcountReportViewer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SyteRoFootcountReportForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Footcount"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SyteRoFootcountReportViewer As Microsoft.Reporting.WinForms.ReportViewer
End Class
