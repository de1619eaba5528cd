<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SyteRoSelectionForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyteRoSelectionForm))
        Me.DtpDateFrom = New System.Windows.Forms.DateTimePicker()
        Me.GrpSelection = New System.Windows.Forms.GroupBox()
        Me.TxtSOH = New System.Windows.Forms.TextBox()
        Me.LblSOH = New System.Windows.Forms.Label()
        Me.TxtValue = New System.Windows.Forms.TextBox()
        Me.LblValue = New System.Windows.Forms.Label()
        Me.TxtSupplier = New System.Windows.Forms.Label()
        Me.CbxSupplier = New System.Windows.Forms.ComboBox()
        Me.TxtGroupBy = New System.Windows.Forms.Label()
        Me.CbxGroupBy = New System.Windows.Forms.ComboBox()
        Me.TxtQty = New System.Windows.Forms.Label()
        Me.CbxQty = New System.Windows.Forms.ComboBox()
        Me.BtnDepartment = New System.Windows.Forms.Button()
        Me.TxtDepartment = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BtnStore = New System.Windows.Forms.Button()
        Me.TxtStore = New System.Windows.Forms.TextBox()
        Me.BtnSeason = New System.Windows.Forms.Button()
        Me.TxtSeason = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DtpTimeTo = New System.Windows.Forms.DateTimePicker()
        Me.DtpTimeFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DtpDateTo = New System.Windows.Forms.DateTimePicker()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.GrpSelection.SuspendLayout()
        Me.SuspendLayout()
        '
        'DtpDateFrom
        '
        Me.DtpDateFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDateFrom.Location = New System.Drawing.Point(91, 20)
        Me.DtpDateFrom.Name = "DtpDateFrom"
        Me.DtpDateFrom.Size = New System.Drawing.Size(100, 20)
        Me.DtpDateFrom.TabIndex = 1
        '
        'GrpSelection
        '
        Me.GrpSelection.Controls.Add(Me.TxtSOH)
        Me.GrpSelection.Controls.Add(Me.LblSOH)
        Me.GrpSelection.Controls.Add(Me.TxtValue)
        Me.GrpSelection.Controls.Add(Me.LblValue)
        Me.GrpSelection.Controls.Add(Me.TxtSupplier)
        Me.GrpSelection.Controls.Add(Me.CbxSupplier)
        Me.GrpSelection.Controls.Add(Me.TxtGroupBy)
        Me.GrpSelection.Controls.Add(Me.CbxGroupBy)
        Me.GrpSelection.Controls.Add(Me.TxtQty)
        Me.GrpSelection.Controls.Add(Me.CbxQty)
        Me.GrpSelection.Controls.Add(Me.BtnDepartment)
        Me.GrpSelection.Controls.Add(Me.TxtDepartment)
        Me.GrpSelection.Controls.Add(Me.Label7)
        Me.GrpSelection.Controls.Add(Me.BtnStore)
        Me.GrpSelection.Controls.Add(Me.TxtStore)
        Me.GrpSelection.Controls.Add(Me.BtnSeason)
        Me.GrpSelection.Controls.Add(Me.TxtSeason)
        Me.GrpSelection.Controls.Add(Me.Label6)
        Me.GrpSelection.Controls.Add(Me.Label5)
        Me.GrpSelection.Controls.Add(Me.Label3)
        Me.GrpSelection.Controls.Add(Me.Label4)
        Me.GrpSelection.Controls.Add(Me.DtpTimeTo)
        Me.GrpSelection.Controls.Add(Me.DtpTimeFrom)
        Me.GrpSelection.Controls.Add(Me.Label2)
        Me.GrpSelection.Controls.Add(Me.Label1)
        Me.GrpSelection.Controls.Add(Me.DtpDateTo)
        Me.GrpSelection.Controls.Add(Me.DtpDateFrom)
        Me.GrpSelection.Location = New System.Drawing.Point(12, 12)
        Me.GrpSelection.Name = "GrpSelection"
        Me.GrpSelection.Size = New System.Drawing.Size(347, 301)
        Me.GrpSelection.TabIndex = 0
        Me.GrpSelection.TabStop = False
        Me.GrpSelection.Text = "Selection Criteria"
        '
        'TxtSOH
        '
        Me.TxtSOH.Location = New System.Drawing.Point(91, 258)
        Me.TxtSOH.Name = "TxtSOH"
        Me.TxtSOH.Size = New System.Drawing.Size(208, 20)
        Me.TxtSOH.TabIndex = 15
        Me.TxtSOH.Text = "1"
        Me.TxtSOH.Visible = False
        Me.TxtSOH.WordWrap = False
        '
        'LblSOH
        '
        Me.LblSOH.AutoSize = True
        Me.LblSOH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSOH.Location = New System.Drawing.Point(18, 261)
        Me.LblSOH.Name = "LblSOH"
        Me.LblSOH.Size = New System.Drawing.Size(67, 13)
        Me.LblSOH.TabIndex = 0
        Me.LblSOH.Text = "Stock Qty:"
        Me.LblSOH.Visible = False
        '
        'TxtValue
        '
        Me.TxtValue.Location = New System.Drawing.Point(91, 232)
        Me.TxtValue.Name = "TxtValue"
        Me.TxtValue.Size = New System.Drawing.Size(208, 20)
        Me.TxtValue.TabIndex = 14
        Me.TxtValue.Text = "1"
        Me.TxtValue.Visible = False
        Me.TxtValue.WordWrap = False
        '
        'LblValue
        '
        Me.LblValue.AutoSize = True
        Me.LblValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblValue.Location = New System.Drawing.Point(5, 235)
        Me.LblValue.Name = "LblValue"
        Me.LblValue.Size = New System.Drawing.Size(80, 13)
        Me.LblValue.TabIndex = 0
        Me.LblValue.Text = "Retail Value:"
        Me.LblValue.Visible = False
        '
        'TxtSupplier
        '
        Me.TxtSupplier.AutoSize = True
        Me.TxtSupplier.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSupplier.Location = New System.Drawing.Point(28, 208)
        Me.TxtSupplier.Name = "TxtSupplier"
        Me.TxtSupplier.Size = New System.Drawing.Size(57, 13)
        Me.TxtSupplier.TabIndex = 0
        Me.TxtSupplier.Text = "Supplier:"
        Me.TxtSupplier.Visible = False
        '
        'CbxSupplier
        '
        Me.CbxSupplier.FormattingEnabled = True
        Me.CbxSupplier.Location = New System.Drawing.Point(91, 205)
        Me.CbxSupplier.Name = "CbxSupplier"
        Me.CbxSupplier.Size = New System.Drawing.Size(243, 21)
        Me.CbxSupplier.TabIndex = 13
        Me.CbxSupplier.Text = "None"
        Me.CbxSupplier.Visible = False
        '
        'TxtGroupBy
        '
        Me.TxtGroupBy.AutoSize = True
        Me.TxtGroupBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGroupBy.Location = New System.Drawing.Point(22, 181)
        Me.TxtGroupBy.Name = "TxtGroupBy"
        Me.TxtGroupBy.Size = New System.Drawing.Size(63, 13)
        Me.TxtGroupBy.TabIndex = 0
        Me.TxtGroupBy.Text = "Group By:"
        Me.TxtGroupBy.Visible = False
        '
        'CbxGroupBy
        '
        Me.CbxGroupBy.FormattingEnabled = True
        Me.CbxGroupBy.Items.AddRange(New Object() {"Item", "Week", "Month"})
        Me.CbxGroupBy.Location = New System.Drawing.Point(91, 178)
        Me.CbxGroupBy.Name = "CbxGroupBy"
        Me.CbxGroupBy.Size = New System.Drawing.Size(243, 21)
        Me.CbxGroupBy.TabIndex = 12
        Me.CbxGroupBy.Text = "Item"
        Me.CbxGroupBy.Visible = False
        '
        'TxtQty
        '
        Me.TxtQty.AutoSize = True
        Me.TxtQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtQty.Location = New System.Drawing.Point(27, 154)
        Me.TxtQty.Name = "TxtQty"
        Me.TxtQty.Size = New System.Drawing.Size(58, 13)
        Me.TxtQty.TabIndex = 0
        Me.TxtQty.Text = "Quantity:"
        Me.TxtQty.Visible = False
        '
        'CbxQty
        '
        Me.CbxQty.FormattingEnabled = True
        Me.CbxQty.Items.AddRange(New Object() {"All", "50", "100", "150", "200", "250"})
        Me.CbxQty.Location = New System.Drawing.Point(91, 151)
        Me.CbxQty.Name = "CbxQty"
        Me.CbxQty.Size = New System.Drawing.Size(243, 21)
        Me.CbxQty.TabIndex = 11
        Me.CbxQty.Text = "All"
        Me.CbxQty.Visible = False
        '
        'BtnDepartment
        '
        Me.BtnDepartment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDepartment.Location = New System.Drawing.Point(305, 125)
        Me.BtnDepartment.Name = "BtnDepartment"
        Me.BtnDepartment.Size = New System.Drawing.Size(29, 21)
        Me.BtnDepartment.TabIndex = 10
        Me.BtnDepartment.Text = "..."
        Me.BtnDepartment.UseVisualStyleBackColor = True
        '
        'TxtDepartment
        '
        Me.TxtDepartment.Location = New System.Drawing.Point(91, 125)
        Me.TxtDepartment.Name = "TxtDepartment"
        Me.TxtDepartment.Size = New System.Drawing.Size(208, 20)
        Me.TxtDepartment.TabIndex = 9
        Me.TxtDepartment.WordWrap = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 129)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Department:"
        '
        'BtnStore
        '
        Me.BtnStore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnStore.Location = New System.Drawing.Point(305, 71)
        Me.BtnStore.Name = "BtnStore"
        Me.BtnStore.Size = New System.Drawing.Size(29, 21)
        Me.BtnStore.TabIndex = 6
        Me.BtnStore.Text = "..."
        Me.BtnStore.UseVisualStyleBackColor = True
        '
        'TxtStore
        '
        Me.TxtStore.Location = New System.Drawing.Point(91, 71)
        Me.TxtStore.Name = "TxtStore"
        Me.TxtStore.Size = New System.Drawing.Size(208, 20)
        Me.TxtStore.TabIndex = 5
        Me.TxtStore.WordWrap = False
        '
        'BtnSeason
        '
        Me.BtnSeason.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSeason.Location = New System.Drawing.Point(305, 98)
        Me.BtnSeason.Name = "BtnSeason"
        Me.BtnSeason.Size = New System.Drawing.Size(29, 21)
        Me.BtnSeason.TabIndex = 8
        Me.BtnSeason.Text = "..."
        Me.BtnSeason.UseVisualStyleBackColor = True
        '
        'TxtSeason
        '
        Me.TxtSeason.Location = New System.Drawing.Point(91, 98)
        Me.TxtSeason.Name = "TxtSeason"
        Me.TxtSeason.Size = New System.Drawing.Size(208, 20)
        Me.TxtSeason.TabIndex = 7
        Me.TxtSeason.WordWrap = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(32, 102)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Season:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(38, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Stores:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(203, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "to"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Time Range:"
        '
        'DtpTimeTo
        '
        Me.DtpTimeTo.CustomFormat = "HH:mm"
        Me.DtpTimeTo.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DtpTimeTo.Location = New System.Drawing.Point(234, 45)
        Me.DtpTimeTo.Name = "DtpTimeTo"
        Me.DtpTimeTo.ShowUpDown = True
        Me.DtpTimeTo.Size = New System.Drawing.Size(100, 20)
        Me.DtpTimeTo.TabIndex = 4
        Me.DtpTimeTo.Value = New Date(2016, 1, 16, 23, 59, 59, 0)
        '
        'DtpTimeFrom
        '
        Me.DtpTimeFrom.CustomFormat = "HH:mm:ss"
        Me.DtpTimeFrom.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DtpTimeFrom.Location = New System.Drawing.Point(91, 45)
        Me.DtpTimeFrom.Name = "DtpTimeFrom"
        Me.DtpTimeFrom.ShowUpDown = True
        Me.DtpTimeFrom.Size = New System.Drawing.Size(100, 20)
        Me.DtpTimeFrom.TabIndex = 3
        Me.DtpTimeFrom.Value = New Date(2016, 1, 16, 0, 0, 0, 0)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(203, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(18, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "to"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Date Range:"
        '
        'DtpDateTo
        '
        Me.DtpDateTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDateTo.Location = New System.Drawing.Point(234, 20)
        Me.DtpDateTo.Name = "DtpDateTo"
        Me.DtpDateTo.Size = New System.Drawing.Size(100, 20)
        Me.DtpDateTo.TabIndex = 2
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(283, 319)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(75, 23)
        Me.BtnOk.TabIndex = 2
        Me.BtnOk.Text = "Ok"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(202, 319)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.BtnCancel.TabIndex = 1
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'SyteRoSelectionForm
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(370, 349)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.GrpSelection)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SyteRoSelectionForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IR Reports Selection"
        Me.GrpSelection.ResumeLayout(False)
        Me.GrpSelection.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DtpDateFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents GrpSelection As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DtpTimeTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents DtpTimeFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DtpDateTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BtnSeason As System.Windows.Forms.Button
    Friend WithEvents TxtSeason As System.Windows.Forms.TextBox
    Friend WithEvents BtnStore As System.Windows.Forms.Button
    Friend WithEvents TxtStore As System.Windows.Forms.TextBox
    Friend WithEvents BtnDepartment As System.Windows.Forms.Button
    Friend WithEvents TxtDepartment As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtQty As System.Windows.Forms.Label
    Friend WithEvents CbxQty As System.Windows.Forms.ComboBox
    Friend WithEvents TxtGroupBy As System.Windows.Forms.Label
    Friend WithEvents CbxGroupBy As System.Windows.Forms.ComboBox
    Friend WithEvents TxtSupplier As System.Windows.Forms.Label
    Friend WithEvents CbxSupplier As System.Windows.Forms.ComboBox
    Friend WithEvents TxtSOH As System.Windows.Forms.TextBox
    Friend WithEvents LblSOH As System.Windows.Forms.Label
    Friend WithEvents TxtValue As System.Windows.Forms.TextBox
    Friend WithEvents LblValue As System.Windows.Forms.Label
End Class
