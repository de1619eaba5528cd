<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SyteRoOptionsForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyteRoOptionsForm))
        Me.ButSave = New System.Windows.Forms.Button
        Me.butClose = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ButCreativityDBServerPath = New System.Windows.Forms.Button
        Me.txtCreativityDBServerPath = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ButCreativityDBServerName = New System.Windows.Forms.Button
        Me.txtCreativityDBServerName = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ButDmfDBServerPath = New System.Windows.Forms.Button
        Me.txtDmfDBServerPath = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ButDmfDBServerName = New System.Windows.Forms.Button
        Me.txtDmfDBServerName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ButArtDBServerPath = New System.Windows.Forms.Button
        Me.txtArtDBServerPath = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ButArtDBServerName = New System.Windows.Forms.Button
        Me.txtArtDBServerName = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.ButIhkDBServerPath = New System.Windows.Forms.Button
        Me.txtIhkDBServerPath = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ButIhkDBServerName = New System.Windows.Forms.Button
        Me.txtIhkDBServerName = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.ButAgtDBServerPath = New System.Windows.Forms.Button
        Me.txtAgtDBServerPath = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ButAgtDBServerName = New System.Windows.Forms.Button
        Me.txtAgtDBServerName = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.ButDefault = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButSave
        '
        Me.ButSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButSave.Location = New System.Drawing.Point(578, 249)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(75, 23)
        Me.ButSave.TabIndex = 0
        Me.ButSave.Text = "Save"
        Me.ButSave.UseVisualStyleBackColor = True
        '
        'butClose
        '
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butClose.Location = New System.Drawing.Point(659, 249)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(75, 23)
        Me.butClose.TabIndex = 1
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(32, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Server Name:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButCreativityDBServerPath)
        Me.GroupBox1.Controls.Add(Me.txtCreativityDBServerPath)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ButCreativityDBServerName)
        Me.GroupBox1.Controls.Add(Me.txtCreativityDBServerName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(364, 83)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Cre@tivity Database Options"
        '
        'ButCreativityDBServerPath
        '
        Me.ButCreativityDBServerPath.Location = New System.Drawing.Point(325, 45)
        Me.ButCreativityDBServerPath.Name = "ButCreativityDBServerPath"
        Me.ButCreativityDBServerPath.Size = New System.Drawing.Size(25, 20)
        Me.ButCreativityDBServerPath.TabIndex = 17
        Me.ButCreativityDBServerPath.Text = "..."
        Me.ButCreativityDBServerPath.UseVisualStyleBackColor = True
        '
        'txtCreativityDBServerPath
        '
        Me.txtCreativityDBServerPath.Location = New System.Drawing.Point(110, 45)
        Me.txtCreativityDBServerPath.Name = "txtCreativityDBServerPath"
        Me.txtCreativityDBServerPath.Size = New System.Drawing.Size(209, 20)
        Me.txtCreativityDBServerPath.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(38, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Server Path:"
        '
        'ButCreativityDBServerName
        '
        Me.ButCreativityDBServerName.Location = New System.Drawing.Point(325, 19)
        Me.ButCreativityDBServerName.Name = "ButCreativityDBServerName"
        Me.ButCreativityDBServerName.Size = New System.Drawing.Size(25, 20)
        Me.ButCreativityDBServerName.TabIndex = 14
        Me.ButCreativityDBServerName.Text = "..."
        Me.ButCreativityDBServerName.UseVisualStyleBackColor = True
        '
        'txtCreativityDBServerName
        '
        Me.txtCreativityDBServerName.Location = New System.Drawing.Point(110, 19)
        Me.txtCreativityDBServerName.Name = "txtCreativityDBServerName"
        Me.txtCreativityDBServerName.Size = New System.Drawing.Size(209, 20)
        Me.txtCreativityDBServerName.TabIndex = 3
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ButDmfDBServerPath)
        Me.GroupBox2.Controls.Add(Me.txtDmfDBServerPath)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.ButDmfDBServerName)
        Me.GroupBox2.Controls.Add(Me.txtDmfDBServerName)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 102)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(364, 82)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "DMF Database Options"
        '
        'ButDmfDBServerPath
        '
        Me.ButDmfDBServerPath.Location = New System.Drawing.Point(325, 45)
        Me.ButDmfDBServerPath.Name = "ButDmfDBServerPath"
        Me.ButDmfDBServerPath.Size = New System.Drawing.Size(25, 20)
        Me.ButDmfDBServerPath.TabIndex = 23
        Me.ButDmfDBServerPath.Text = "..."
        Me.ButDmfDBServerPath.UseVisualStyleBackColor = True
        '
        'txtDmfDBServerPath
        '
        Me.txtDmfDBServerPath.Location = New System.Drawing.Point(110, 45)
        Me.txtDmfDBServerPath.Name = "txtDmfDBServerPath"
        Me.txtDmfDBServerPath.Size = New System.Drawing.Size(209, 20)
        Me.txtDmfDBServerPath.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(38, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Server Path:"
        '
        'ButDmfDBServerName
        '
        Me.ButDmfDBServerName.Location = New System.Drawing.Point(325, 19)
        Me.ButDmfDBServerName.Name = "ButDmfDBServerName"
        Me.ButDmfDBServerName.Size = New System.Drawing.Size(25, 20)
        Me.ButDmfDBServerName.TabIndex = 20
        Me.ButDmfDBServerName.Text = "..."
        Me.ButDmfDBServerName.UseVisualStyleBackColor = True
        '
        'txtDmfDBServerName
        '
        Me.txtDmfDBServerName.Location = New System.Drawing.Point(110, 19)
        Me.txtDmfDBServerName.Name = "txtDmfDBServerName"
        Me.txtDmfDBServerName.Size = New System.Drawing.Size(209, 20)
        Me.txtDmfDBServerName.TabIndex = 19
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(32, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Server Name:"
        '
        'BackgroundWorker1
        '
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ButArtDBServerPath)
        Me.GroupBox3.Controls.Add(Me.txtArtDBServerPath)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.ButArtDBServerName)
        Me.GroupBox3.Controls.Add(Me.txtArtDBServerName)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 190)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(364, 82)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ART Database Options"
        '
        'ButArtDBServerPath
        '
        Me.ButArtDBServerPath.Location = New System.Drawing.Point(325, 45)
        Me.ButArtDBServerPath.Name = "ButArtDBServerPath"
        Me.ButArtDBServerPath.Size = New System.Drawing.Size(25, 20)
        Me.ButArtDBServerPath.TabIndex = 23
        Me.ButArtDBServerPath.Text = "..."
        Me.ButArtDBServerPath.UseVisualStyleBackColor = True
        '
        'txtArtDBServerPath
        '
        Me.txtArtDBServerPath.Location = New System.Drawing.Point(110, 45)
        Me.txtArtDBServerPath.Name = "txtArtDBServerPath"
        Me.txtArtDBServerPath.Size = New System.Drawing.Size(209, 20)
        Me.txtArtDBServerPath.TabIndex = 22
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(38, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Server Path:"
        '
        'ButArtDBServerName
        '
        Me.ButArtDBServerName.Location = New System.Drawing.Point(325, 19)
        Me.ButArtDBServerName.Name = "ButArtDBServerName"
        Me.ButArtDBServerName.Size = New System.Drawing.Size(25, 20)
        Me.ButArtDBServerName.TabIndex = 20
        Me.ButArtDBServerName.Text = "..."
        Me.ButArtDBServerName.UseVisualStyleBackColor = True
        '
        'txtArtDBServerName
        '
        Me.txtArtDBServerName.Location = New System.Drawing.Point(110, 19)
        Me.txtArtDBServerName.Name = "txtArtDBServerName"
        Me.txtArtDBServerName.Size = New System.Drawing.Size(209, 20)
        Me.txtArtDBServerName.TabIndex = 19
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(32, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Server Name:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ButIhkDBServerPath)
        Me.GroupBox4.Controls.Add(Me.txtIhkDBServerPath)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.ButIhkDBServerName)
        Me.GroupBox4.Controls.Add(Me.txtIhkDBServerName)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Location = New System.Drawing.Point(375, 13)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(364, 82)
        Me.GroupBox4.TabIndex = 24
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "IHK Database Options"
        '
        'ButIhkDBServerPath
        '
        Me.ButIhkDBServerPath.Location = New System.Drawing.Point(325, 45)
        Me.ButIhkDBServerPath.Name = "ButIhkDBServerPath"
        Me.ButIhkDBServerPath.Size = New System.Drawing.Size(25, 20)
        Me.ButIhkDBServerPath.TabIndex = 23
        Me.ButIhkDBServerPath.Text = "..."
        Me.ButIhkDBServerPath.UseVisualStyleBackColor = True
        '
        'txtIhkDBServerPath
        '
        Me.txtIhkDBServerPath.Location = New System.Drawing.Point(110, 45)
        Me.txtIhkDBServerPath.Name = "txtIhkDBServerPath"
        Me.txtIhkDBServerPath.Size = New System.Drawing.Size(209, 20)
        Me.txtIhkDBServerPath.TabIndex = 22
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(38, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Server Path:"
        '
        'ButIhkDBServerName
        '
        Me.ButIhkDBServerName.Location = New System.Drawing.Point(325, 19)
        Me.ButIhkDBServerName.Name = "ButIhkDBServerName"
        Me.ButIhkDBServerName.Size = New System.Drawing.Size(25, 20)
        Me.ButIhkDBServerName.TabIndex = 20
        Me.ButIhkDBServerName.Text = "..."
        Me.ButIhkDBServerName.UseVisualStyleBackColor = True
        '
        'txtIhkDBServerName
        '
        Me.txtIhkDBServerName.Location = New System.Drawing.Point(110, 19)
        Me.txtIhkDBServerName.Name = "txtIhkDBServerName"
        Me.txtIhkDBServerName.Size = New System.Drawing.Size(209, 20)
        Me.txtIhkDBServerName.TabIndex = 19
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(32, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Server Name:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ButAgtDBServerPath)
        Me.GroupBox5.Controls.Add(Me.txtAgtDBServerPath)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.ButAgtDBServerName)
        Me.GroupBox5.Controls.Add(Me.txtAgtDBServerName)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Location = New System.Drawing.Point(375, 102)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(364, 82)
        Me.GroupBox5.TabIndex = 25
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "AGT Database Options"
        '
        'ButAgtDBServerPath
        '
        Me.ButAgtDBServerPath.Location = New System.Drawing.Point(325, 45)
        Me.ButAgtDBServerPath.Name = "ButAgtDBServerPath"
        Me.ButAgtDBServerPath.Size = New System.Drawing.Size(25, 20)
        Me.ButAgtDBServerPath.TabIndex = 23
        Me.ButAgtDBServerPath.Text = "..."
        Me.ButAgtDBServerPath.UseVisualStyleBackColor = True
        '
        'txtAgtDBServerPath
        '
        Me.txtAgtDBServerPath.Location = New System.Drawing.Point(110, 45)
        Me.txtAgtDBServerPath.Name = "txtAgtDBServerPath"
        Me.txtAgtDBServerPath.Size = New System.Drawing.Size(209, 20)
        Me.txtAgtDBServerPath.TabIndex = 22
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(38, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Server Path:"
        '
        'ButAgtDBServerName
        '
        Me.ButAgtDBServerName.Location = New System.Drawing.Point(325, 19)
        Me.ButAgtDBServerName.Name = "ButAgtDBServerName"
        Me.ButAgtDBServerName.Size = New System.Drawing.Size(25, 20)
        Me.ButAgtDBServerName.TabIndex = 20
        Me.ButAgtDBServerName.Text = "..."
        Me.ButAgtDBServerName.UseVisualStyleBackColor = True
        '
        'txtAgtDBServerName
        '
        Me.txtAgtDBServerName.Location = New System.Drawing.Point(109, 19)
        Me.txtAgtDBServerName.Name = "txtAgtDBServerName"
        Me.txtAgtDBServerName.Size = New System.Drawing.Size(209, 20)
        Me.txtAgtDBServerName.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(32, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Server Name:"
        '
        'ButDefault
        '
        Me.ButDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButDefault.Location = New System.Drawing.Point(497, 249)
        Me.ButDefault.Name = "ButDefault"
        Me.ButDefault.Size = New System.Drawing.Size(75, 23)
        Me.ButDefault.TabIndex = 26
        Me.ButDefault.Text = "Default"
        Me.ButDefault.UseVisualStyleBackColor = True
        '
        'SyteRoOptionsForm
        '
        Me.AcceptButton = Me.ButSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butClose
        Me.ClientSize = New System.Drawing.Size(746, 284)
        Me.Controls.Add(Me.ButDefault)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.ButSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "SyteRoOptionsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IR Reports Options"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButSave As System.Windows.Forms.Button
    Friend WithEvents butClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCreativityDBServerName As System.Windows.Forms.TextBox
    Friend WithEvents ButCreativityDBServerName As System.Windows.Forms.Button
    Friend WithEvents ButCreativityDBServerPath As System.Windows.Forms.Button
    Friend WithEvents txtCreativityDBServerPath As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ButDmfDBServerPath As System.Windows.Forms.Button
    Friend WithEvents txtDmfDBServerPath As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButDmfDBServerName As System.Windows.Forms.Button
    Friend WithEvents txtDmfDBServerName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ButArtDBServerPath As System.Windows.Forms.Button
    Friend WithEvents txtArtDBServerPath As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButArtDBServerName As System.Windows.Forms.Button
    Friend WithEvents txtArtDBServerName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ButIhkDBServerPath As System.Windows.Forms.Button
    Friend WithEvents txtIhkDBServerPath As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ButIhkDBServerName As System.Windows.Forms.Button
    Friend WithEvents txtIhkDBServerName As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ButAgtDBServerPath As System.Windows.Forms.Button
    Friend WithEvents txtAgtDBServerPath As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ButAgtDBServerName As System.Windows.Forms.Button
    Friend WithEvents txtAgtDBServerName As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ButDefault As System.Windows.Forms.Button
End Class
