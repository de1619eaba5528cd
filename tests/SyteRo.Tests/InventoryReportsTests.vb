<Collection("Program")>
Public Class InventoryReportsTests

    <Fact>
    Public Sub Inventory123ListsTheStoresOfProductsWithOneToThreeOnHand()
        Dim shown As DataSet = Report("SyteRoInventory123ReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10")
        Dim rows As DataTable = shown.Tables("DSSyteRo")
        ' Only KT001 has 1 to 3 on hand in all: 1 each at Riverside, Hillcrest and United Electrical (data.sql).
        Assert.Equal({"HILLCREST", "RIVERSIDE", "UNITED ELECTRICAL"}, rows.AsEnumerable().Select(Function(r) CStr(r("ST_NAME"))).OrderBy(Function(s) s))
        Assert.All(rows.AsEnumerable(), Sub(r) Assert.Equal("KT001", CStr(r("PM_PRODUCTCODE"))))
        Assert.Equal(3, rows.AsEnumerable().Sum(Function(r) CInt(r("QTYONHAND"))))
        Assert.Contains("DateFrom = 2026/11/01", CStr(shown.Tables("ParametersLabel").Rows(0)("Text")))
    End Sub

    <Fact>
    Public Sub InventoryByValueByQtyKeepsStockUnderTheQuantityAndPriceLimits()
        Dim rows As DataTable = Report("SyteRoInventoryByValueByQtyReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10", "TxtSOH=2", "TxtValue=400").Tables("DSSyteRo")
        ' 1 or 2 on hand and priced up to 400: SH001 (2) and SH002 (1) at Bayview, AT050 (2) at Riverside;
        ' KT001 (1 in three stores) costs 402.50, SH002 at Riverside has 3.
        Assert.Equal({"AT050 SHOPCO @ RIVERSIDE 2", "SH001 PELTEVO @ BAYVIEW 2", "SH002 PELTEVO @ BAYVIEW 1"},
                     rows.AsEnumerable().Select(Function(r) r("PM_PRODUCTCODE") & " " & r("ST_NAME") & " " & r("PL_QTYONHAND")).OrderBy(Function(s) s))

        ' A limit typed with the decimal comma takes KT001 in, and the prices keep their cents.
        Dim cents As DataTable = Report("SyteRoInventoryByValueByQtyReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10", "TxtSOH=2", "TxtValue=402,50").Tables("DSSyteRo")
        Assert.Equal({402.5, 402.5, 402.5}, cents.Select("PM_PRODUCTCODE = 'KT001'").Select(Function(r) CDbl(r("PM_STDSELLINGPRICE"))))
        Assert.Equal(57.5, CDbl(cents.Select("PM_PRODUCTCODE = 'AT050'")(0)("PM_STDSELLINGPRICE")))
    End Sub

    <Fact>
    Public Sub TopSellersRanksTheProductsByGrossProfit()
        Dim rows As DataTable = Report("SyteRoInventoryTopSellersReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10").Tables("DSSyteRo")
        ' Eight products sold; TR001 first: 2 + 1 sold, 1200.00 excl less 600.00 cost; KT001 4 sold for 350.00 + 630.00 + 304.35.
        Assert.Equal(8, rows.Rows.Count)
        Dim first As DataRow = rows.Select("TD_LINENO = '1'").Single()
        Assert.Equal("TR001", first("TD_PRODUCTCODE"))
        Assert.Equal("3", first("TD_LINE_QTY"))
        Assert.Equal("600", first("TD_GROSS_PROFIT"))
        Assert.Equal("1284,35", rows.Select("TD_PRODUCTCODE = 'KT001'").Single()("TD_LINE_VALUE_EXCLUSIVE"))
    End Sub

    <Fact>
    Public Sub TopSellersQuantityKeepsOnlyTheTopLines()
        Dim rows As DataTable = Report("SyteRoInventoryTopSellersReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10", "CbxQty=2").Tables("DSSyteRo")
        ' The two largest gross profits: TR001 600.00 and SH001 400.00.
        Assert.Equal({"SH001", "TR001"}, rows.AsEnumerable().Select(Function(r) CStr(r("TD_PRODUCTCODE"))).OrderBy(Function(s) s))
    End Sub
End Class
