<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SyteRoMainForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyteRoMainForm))
        Me.MnuMain = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SwitchDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetReportsUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.GetTraderUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FootcountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarkdownReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarkdownReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarkdownBySupplierReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarkdownStockOnHandToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductListingReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalesReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesByItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesBySupplierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesMarginByDepartmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesMarginBySeasonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesMarginBySeasonByStoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesMarginByStoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesComparisonReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesComparisonByDepartmentReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.AirtimeReorderReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.InventoryReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Inventory123ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventoryByValueByQuantityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventoryGlobalReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventoryGlobalSOHReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventoryReplenishmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventoryTopSellersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.UEReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UEPriceDiscountOverrideReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UEProductListingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDB = New System.Windows.Forms.ToolStripComboBox()
        Me.StaMain = New System.Windows.Forms.StatusStrip()
        Me.PrgMain = New System.Windows.Forms.ToolStripProgressBar()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblTraderDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BkwCopy = New System.ComponentModel.BackgroundWorker()
        Me.BkwImages = New System.ComponentModel.BackgroundWorker()
        Me.MnuMain.SuspendLayout()
        Me.StaMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'MnuMain
        '
        Me.MnuMain.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.ReportsToolStripMenuItem, Me.WindowsToolStripMenuItem, Me.ToolStripDB})
        Me.MnuMain.Location = New System.Drawing.Point(0, 0)
        Me.MnuMain.Name = "MnuMain"
        Me.MnuMain.Size = New System.Drawing.Size(1170, 27)
        Me.MnuMain.TabIndex = 1
        Me.MnuMain.Text = "MnuMain"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 23)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.CloseToolStripMenuItem.Text = "&Close"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SwitchDatabaseToolStripMenuItem, Me.DatabaseToolStripMenuItem, Me.ToolStripSeparator1, Me.OptionsToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(46, 23)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'SwitchDatabaseToolStripMenuItem
        '
        Me.SwitchDatabaseToolStripMenuItem.Name = "SwitchDatabaseToolStripMenuItem"
        Me.SwitchDatabaseToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.SwitchDatabaseToolStripMenuItem.Text = "Switch Database"
        '
        'DatabaseToolStripMenuItem
        '
        Me.DatabaseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GetReportsUpdateToolStripMenuItem, Me.ToolStripSeparator3, Me.GetTraderUpdateToolStripMenuItem})
        Me.DatabaseToolStripMenuItem.Name = "DatabaseToolStripMenuItem"
        Me.DatabaseToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.DatabaseToolStripMenuItem.Text = "Database"
        '
        'GetReportsUpdateToolStripMenuItem
        '
        Me.GetReportsUpdateToolStripMenuItem.Name = "GetReportsUpdateToolStripMenuItem"
        Me.GetReportsUpdateToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.GetReportsUpdateToolStripMenuItem.Text = "Update IR Reports DB"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(183, 6)
        '
        'GetTraderUpdateToolStripMenuItem
        '
        Me.GetTraderUpdateToolStripMenuItem.Name = "GetTraderUpdateToolStripMenuItem"
        Me.GetTraderUpdateToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.GetTraderUpdateToolStripMenuItem.Text = "Update Trader DB"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(157, 6)
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'ReportsToolStripMenuItem
        '
        Me.ReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FootcountToolStripMenuItem, Me.MarkdownReportsToolStripMenuItem, Me.ProductListingReportToolStripMenuItem, Me.ToolStripSeparator2, Me.SalesReportsToolStripMenuItem, Me.ToolStripSeparator4, Me.AirtimeReorderReportToolStripMenuItem, Me.ToolStripSeparator5, Me.InventoryReportsToolStripMenuItem, Me.ToolStripSeparator6, Me.UEReportsToolStripMenuItem})
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        Me.ReportsToolStripMenuItem.Size = New System.Drawing.Size(59, 23)
        Me.ReportsToolStripMenuItem.Text = "&Reports"
        '
        'FootcountToolStripMenuItem
        '
        Me.FootcountToolStripMenuItem.Name = "FootcountToolStripMenuItem"
        Me.FootcountToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.FootcountToolStripMenuItem.Text = "Footcount"
        '
        'MarkdownReportsToolStripMenuItem
        '
        Me.MarkdownReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MarkdownReportToolStripMenuItem, Me.MarkdownBySupplierReportToolStripMenuItem, Me.MarkdownStockOnHandToolStripMenuItem})
        Me.MarkdownReportsToolStripMenuItem.Name = "MarkdownReportsToolStripMenuItem"
        Me.MarkdownReportsToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.MarkdownReportsToolStripMenuItem.Text = "Markdown Reports"
        '
        'MarkdownReportToolStripMenuItem
        '
        Me.MarkdownReportToolStripMenuItem.Name = "MarkdownReportToolStripMenuItem"
        Me.MarkdownReportToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.MarkdownReportToolStripMenuItem.Text = "Markdown"
        '
        'MarkdownBySupplierReportToolStripMenuItem
        '
        Me.MarkdownBySupplierReportToolStripMenuItem.Name = "MarkdownBySupplierReportToolStripMenuItem"
        Me.MarkdownBySupplierReportToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.MarkdownBySupplierReportToolStripMenuItem.Text = "Markdown by Supplier"
        '
        'MarkdownStockOnHandToolStripMenuItem
        '
        Me.MarkdownStockOnHandToolStripMenuItem.Name = "MarkdownStockOnHandToolStripMenuItem"
        Me.MarkdownStockOnHandToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.MarkdownStockOnHandToolStripMenuItem.Text = "Markdown Stock on Hand"
        '
        'ProductListingReportToolStripMenuItem
        '
        Me.ProductListingReportToolStripMenuItem.Name = "ProductListingReportToolStripMenuItem"
        Me.ProductListingReportToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ProductListingReportToolStripMenuItem.Text = "Product Listing"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(171, 6)
        '
        'SalesReportsToolStripMenuItem
        '
        Me.SalesReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalesByItemToolStripMenuItem, Me.SalesBySupplierToolStripMenuItem, Me.SalesMarginByDepartmentToolStripMenuItem, Me.SalesMarginBySeasonToolStripMenuItem, Me.SalesMarginBySeasonByStoreToolStripMenuItem, Me.SalesMarginByStoreToolStripMenuItem, Me.SalesComparisonReportToolStripMenuItem, Me.SalesComparisonByDepartmentReportToolStripMenuItem})
        Me.SalesReportsToolStripMenuItem.Name = "SalesReportsToolStripMenuItem"
        Me.SalesReportsToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.SalesReportsToolStripMenuItem.Text = "Sales Reports"
        '
        'SalesByItemToolStripMenuItem
        '
        Me.SalesByItemToolStripMenuItem.Name = "SalesByItemToolStripMenuItem"
        Me.SalesByItemToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.SalesByItemToolStripMenuItem.Text = "Sales By Item"
        '
        'SalesBySupplierToolStripMenuItem
        '
        Me.SalesBySupplierToolStripMenuItem.Name = "SalesBySupplierToolStripMenuItem"
        Me.SalesBySupplierToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.SalesBySupplierToolStripMenuItem.Text = "Sales By Supplier"
        '
        'SalesMarginByDepartmentToolStripMenuItem
        '
        Me.SalesMarginByDepartmentToolStripMenuItem.Name = "SalesMarginByDepartmentToolStripMenuItem"
        Me.SalesMarginByDepartmentToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.SalesMarginByDepartmentToolStripMenuItem.Text = "Sales Margin By Department"
        '
        'SalesMarginBySeasonToolStripMenuItem
        '
        Me.SalesMarginBySeasonToolStripMenuItem.Name = "SalesMarginBySeasonToolStripMenuItem"
        Me.SalesMarginBySeasonToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.SalesMarginBySeasonToolStripMenuItem.Text = "Sales Margin By Season"
        '
        'SalesMarginBySeasonByStoreToolStripMenuItem
        '
        Me.SalesMarginBySeasonByStoreToolStripMenuItem.Name = "SalesMarginBySeasonByStoreToolStripMenuItem"
        Me.SalesMarginBySeasonByStoreToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.SalesMarginBySeasonByStoreToolStripMenuItem.Text = "Sales Margin By Season By Store"
        '
        'SalesMarginByStoreToolStripMenuItem
        '
        Me.SalesMarginByStoreToolStripMenuItem.Name = "SalesMarginByStoreToolStripMenuItem"
        Me.SalesMarginByStoreToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.SalesMarginByStoreToolStripMenuItem.Text = "Sales Margin By Store"
        '
        'SalesComparisonReportToolStripMenuItem
        '
        Me.SalesComparisonReportToolStripMenuItem.Name = "SalesComparisonReportToolStripMenuItem"
        Me.SalesComparisonReportToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.SalesComparisonReportToolStripMenuItem.Text = "Sales Comparison"
        '
        'SalesComparisonByDepartmentReportToolStripMenuItem
        '
        Me.SalesComparisonByDepartmentReportToolStripMenuItem.Name = "SalesComparisonByDepartmentReportToolStripMenuItem"
        Me.SalesComparisonByDepartmentReportToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.SalesComparisonByDepartmentReportToolStripMenuItem.Text = "Sales Comparison By Department"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(171, 6)
        '
        'AirtimeReorderReportToolStripMenuItem
        '
        Me.AirtimeReorderReportToolStripMenuItem.Name = "AirtimeReorderReportToolStripMenuItem"
        Me.AirtimeReorderReportToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.AirtimeReorderReportToolStripMenuItem.Text = "Airtime Reorder"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(171, 6)
        '
        'InventoryReportsToolStripMenuItem
        '
        Me.InventoryReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Inventory123ToolStripMenuItem, Me.InventoryByValueByQuantityToolStripMenuItem, Me.InventoryGlobalReportToolStripMenuItem, Me.InventoryGlobalSOHReportToolStripMenuItem, Me.InventoryReplenishmentToolStripMenuItem, Me.InventoryTopSellersToolStripMenuItem})
        Me.InventoryReportsToolStripMenuItem.Name = "InventoryReportsToolStripMenuItem"
        Me.InventoryReportsToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.InventoryReportsToolStripMenuItem.Text = "Inventory Reports"
        '
        'Inventory123ToolStripMenuItem
        '
        Me.Inventory123ToolStripMenuItem.Name = "Inventory123ToolStripMenuItem"
        Me.Inventory123ToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.Inventory123ToolStripMenuItem.Text = "Inventory 123"
        '
        'InventoryByValueByQuantityToolStripMenuItem
        '
        Me.InventoryByValueByQuantityToolStripMenuItem.Name = "InventoryByValueByQuantityToolStripMenuItem"
        Me.InventoryByValueByQuantityToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.InventoryByValueByQuantityToolStripMenuItem.Text = "Inventory by Value by Quantity"
        '
        'InventoryGlobalReportToolStripMenuItem
        '
        Me.InventoryGlobalReportToolStripMenuItem.Name = "InventoryGlobalReportToolStripMenuItem"
        Me.InventoryGlobalReportToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.InventoryGlobalReportToolStripMenuItem.Text = "Inventory Global"
        '
        'InventoryGlobalSOHReportToolStripMenuItem
        '
        Me.InventoryGlobalSOHReportToolStripMenuItem.Name = "InventoryGlobalSOHReportToolStripMenuItem"
        Me.InventoryGlobalSOHReportToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.InventoryGlobalSOHReportToolStripMenuItem.Text = "Inventory Global SOH"
        '
        'InventoryReplenishmentToolStripMenuItem
        '
        Me.InventoryReplenishmentToolStripMenuItem.Name = "InventoryReplenishmentToolStripMenuItem"
        Me.InventoryReplenishmentToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.InventoryReplenishmentToolStripMenuItem.Text = "Inventory Replenishment"
        '
        'InventoryTopSellersToolStripMenuItem
        '
        Me.InventoryTopSellersToolStripMenuItem.Name = "InventoryTopSellersToolStripMenuItem"
        Me.InventoryTopSellersToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.InventoryTopSellersToolStripMenuItem.Text = "Inventory Top Sellers"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(171, 6)
        '
        'UEReportsToolStripMenuItem
        '
        Me.UEReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UEPriceDiscountOverrideReportToolStripMenuItem, Me.UEProductListingToolStripMenuItem})
        Me.UEReportsToolStripMenuItem.Name = "UEReportsToolStripMenuItem"
        Me.UEReportsToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.UEReportsToolStripMenuItem.Text = "UE Reports"
        '
        'UEPriceDiscountOverrideReportToolStripMenuItem
        '
        Me.UEPriceDiscountOverrideReportToolStripMenuItem.Name = "UEPriceDiscountOverrideReportToolStripMenuItem"
        Me.UEPriceDiscountOverrideReportToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.UEPriceDiscountOverrideReportToolStripMenuItem.Text = "UE Price and Discount Override"
        '
        'UEProductListingToolStripMenuItem
        '
        Me.UEProductListingToolStripMenuItem.Name = "UEProductListingToolStripMenuItem"
        Me.UEProductListingToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.UEProductListingToolStripMenuItem.Text = "UE Product Listing"
        '
        'WindowsToolStripMenuItem
        '
        Me.WindowsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseAllToolStripMenuItem})
        Me.WindowsToolStripMenuItem.Name = "WindowsToolStripMenuItem"
        Me.WindowsToolStripMenuItem.Size = New System.Drawing.Size(68, 23)
        Me.WindowsToolStripMenuItem.Text = "&Windows"
        '
        'CloseAllToolStripMenuItem
        '
        Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.CloseAllToolStripMenuItem.Text = "&Close All"
        '
        'ToolStripDB
        '
        Me.ToolStripDB.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripDB.Items.AddRange(New Object() {"ART", "Cre@tivity", "DMF", "IHK", "AGT"})
        Me.ToolStripDB.Name = "ToolStripDB"
        Me.ToolStripDB.Size = New System.Drawing.Size(121, 23)
        '
        'StaMain
        '
        Me.StaMain.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StaMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrgMain, Me.lblStatus, Me.ToolStripStatusLabel1, Me.lblTraderDate, Me.lblVersion})
        Me.StaMain.Location = New System.Drawing.Point(0, 598)
        Me.StaMain.Name = "StaMain"
        Me.StaMain.Size = New System.Drawing.Size(1170, 22)
        Me.StaMain.TabIndex = 2
        Me.StaMain.Text = "StaMain"
        '
        'PrgMain
        '
        Me.PrgMain.Name = "PrgMain"
        Me.PrgMain.Size = New System.Drawing.Size(100, 16)
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(39, 17)
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(900, 17)
        Me.ToolStripStatusLabel1.Spring = True
        '
        'lblTraderDate
        '
        Me.lblTraderDate.Name = "lblTraderDate"
        Me.lblTraderDate.Size = New System.Drawing.Size(69, 17)
        Me.lblTraderDate.Text = "Trader Date:"
        '
        'lblVersion
        '
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(45, 17)
        Me.lblVersion.Text = "Version"
        '
        'BkwCopy
        '
        Me.BkwCopy.WorkerReportsProgress = True
        Me.BkwCopy.WorkerSupportsCancellation = True
        '
        'BkwImages
        '
        Me.BkwImages.WorkerReportsProgress = True
        Me.BkwImages.WorkerSupportsCancellation = True
        '
        'SyteRoMainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = Global.SyteRo.My.Resources.Resources.CreativityLogo
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1170, 620)
        Me.Controls.Add(Me.StaMain)
        Me.Controls.Add(Me.MnuMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MnuMain
        Me.Name = "SyteRoMainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IR Reports"
        Me.TransparencyKey = System.Drawing.Color.White
        Me.MnuMain.ResumeLayout(False)
        Me.MnuMain.PerformLayout()
        Me.StaMain.ResumeLayout(False)
        Me.StaMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StaMain As System.Windows.Forms.StatusStrip
    Friend WithEvents PrgMain As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblVersion As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTraderDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents WindowsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetReportsUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GetTraderUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AirtimeReorderReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ProductListingReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BkwCopy As System.ComponentModel.BackgroundWorker
    Friend WithEvents FootcountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BkwImages As System.ComponentModel.BackgroundWorker
    Friend WithEvents SwitchDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDB As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents SalesReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventoryReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UEReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkdownReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkdownReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkdownBySupplierReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkdownStockOnHandToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesByItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesBySupplierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesMarginByDepartmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesMarginBySeasonToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesMarginBySeasonByStoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesMarginByStoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesComparisonReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesComparisonByDepartmentReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Inventory123ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventoryByValueByQuantityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventoryGlobalReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventoryGlobalSOHReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventoryReplenishmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventoryTopSellersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UEPriceDiscountOverrideReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UEProductListingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
