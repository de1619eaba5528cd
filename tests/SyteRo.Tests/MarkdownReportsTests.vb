<Collection("Program")>
Public Class MarkdownReportsTests

    Private Shared Function Item(rows As DataTable, code As String) As DataRow
        Return rows.Select("PM_PRODUCTCODE = '" & code & "'").Single()
    End Function

    <Fact>
    Public Sub MarkdownSumsTheStoresAndReadsTheWarehouseOfTheBrand()
        Dim rows As DataTable = Report("SyteRoMarkdownReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10").Tables("DSSyteRo")
        Assert.Equal(8, rows.Rows.Count)
        Dim kettle As DataRow = Item(rows, "KT001")
        ' KT001 ledger: 1 on hand in stores 2, 3 and 22; YTD 1 + 2 + 1 sold for 350.00 + 630.00 + 304.35, cost 1000.00.
        Assert.Equal("3", kettle("PL_QTYONHAND"))
        Assert.Equal("4", kettle("PL_SALES_QTY_YTD"))
        ' Sold 4 of 3 + 4 = 57,14%; margin (1284.35 - 1000) / 1284.35 = 22,14%.
        Assert.Equal("57,14%", kettle("CLEARANCE_YTD"))
        Assert.Equal("22,14%", kettle("SALES_MG_YTD"))
        ' In the range: sales 1002 (1), 2004 (2), 4001 (1); since 2013 without store 22: 1002, 2004 and 1900 (1).
        Assert.Equal("4", kettle("TD_LINE_QTY"))
        Assert.Equal("4", kettle("PL_SALES_QTY_ALL"))
        ' Cre@tivity takes the warehouse ids of the other markdown reports: SH001 has 60 in store 33.
        Assert.Equal("60", Item(rows, "SH001")("PL_QTYONHAND_WHS"))
    End Sub

    <Fact>
    Public Sub MarkdownForOneStoreKeepsTheWarehouseAndAllSales()
        Dim rows As DataTable = Report("SyteRoMarkdownReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10", "TxtStore=2").Tables("DSSyteRo")
        Dim shirt As DataRow = Item(rows, "SH001")
        ' SH001 in store 2: 6 on hand, 3 sold this year; in the range 1001 (2) + 1002 (1) - refund 1004 (1).
        Assert.Equal("6", shirt("PL_QTYONHAND"))
        Assert.Equal("33,33%", shirt("CLEARANCE_YTD"))
        Assert.Equal("2", shirt("TD_LINE_QTY"))
        ' Store 33 and the sales of every shop (900, 1000, 1001, 1002, 3002 less refunds 1004, 3003) stay.
        Assert.Equal("60", shirt("PL_QTYONHAND_WHS"))
        Assert.Equal("7", shirt("PL_SALES_QTY_ALL"))
    End Sub

    <Fact>
    Public Sub MarkdownBySupplierAddsTheGlobalStockAndSellDates()
        Dim rows As DataTable = Report("SyteRoMarkdownSupReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10").Tables("DSReports")
        Assert.Equal(8, rows.Rows.Count)
        Dim voucher As DataRow = Item(rows, "AT010")
        ' AT010: 437 on hand in all stores, 200 in store 33, 50 in store 36; sold 7 + 10 = 17 for 170.00 at cost 153.00.
        Assert.Equal("437", voucher("PL_QTYONHAND"))
        Assert.Equal("200", voucher("PL_QTYONHAND_WHS"))
        Assert.Equal("50", voucher("PL_QTYONHAND_GLO"))
        Assert.Equal("10,00%", voucher("SALES_MG_YTD"))
        ' Ledger first sell dates 2026-10-20 (store 2) and 2026-11-05 (store 3), last 2026-11-02 and 2026-11-05.
        Assert.Equal("2026/10/20", voucher("PL_FIRSTSELLDATE"))
        Assert.Equal("2026/11/05", voucher("PL_LASTSELLDATE"))
        Assert.Equal("CELLNET", voucher("PB_NAME"))
    End Sub

    <Fact>
    Public Sub MarkdownStockOnHandCountsEachProductOnceInItsDepartment()
        Dim rows As DataTable = Report("SyteRoMarkdownSOHReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10").Tables("DSReports")
        Assert.Equal(8, rows.Rows.Count)
        ' SH001: 6 + 4 + 2 + 10 + 40 + 60 + 15 on hand, 60 in store 33, 15 in store 36; YTD 3 + 2 for 1000.00 at cost 500.00.
        Dim shirt As DataRow = Item(rows, "SH001")
        Assert.Equal("CLOTHING", shirt("CT_NAME"))
        Assert.Equal("137", shirt("PL_QTYONHAND"))
        Assert.Equal("60", shirt("PL_QTYONHAND_WHS"))
        Assert.Equal("15", shirt("PL_QTYONHAND_GLO"))
        Assert.Equal("5", shirt("PL_SALES_QTY_YTD"))
        Assert.Equal("50,00%", shirt("SALES_MG_YTD"))
        Assert.Equal("ELECTRICAL", Item(rows, "KT001")("CT_NAME"))
    End Sub
End Class
