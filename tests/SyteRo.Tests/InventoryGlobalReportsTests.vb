<Collection("Program")>
Public Class InventoryGlobalReportsTests

    Private Shared Function Row(rows As DataTable, filter As String) As DataRow
        Return rows.Select(filter).Single()
    End Function

    <Fact>
    Public Sub AirtimeReorderSetsRangeSalesAndCoverPerStoreAndProduct()
        Dim rows As DataTable = Report("SyteRoAirtimeReorderReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10").Tables("DSSyteRo")
        ' 9 stores x 3 products of categories 050/060; airtime sold in the range: 5 + 10 + 4 + 1 + 2 + 3 (the last on 2026-12-10) = 25.
        Assert.Equal(27, rows.Rows.Count)
        Assert.Equal(25, rows.AsEnumerable().Sum(Function(r) CInt(r("TD_LINE_QTY"))))
        ' Bayview (PELTEVO prefix dropped) AT050: 3 on hand, 4 sold on 2026-11-10, cover 4 / 3.
        Dim bayview As DataRow = Row(rows, "ST_NAME = 'BAYVIEW' AND PM_PRODUCTCODE = 'AT050'")
        Assert.Equal({"3", "4", "1,33"}, {bayview("PL_QTYONHAND"), bayview("TD_LINE_QTY"), bayview("FWD_COVER")})
        ' Head office has no AT050 on hand: its cover is 0.
        Assert.Equal("0,00", Row(rows, "ST_NAME = 'HEAD OFFICE' AND PM_PRODUCTCODE = 'AT050'")("FWD_COVER"))
        ' Riverside AT010: 5 on hand at cost 9.00 = 45.00, at 11.50 incl = 57.50 / 1.15 = 50.00; YTD 7, minimum 5.
        Dim riverside As DataRow = Row(rows, "ST_NAME = 'SHOPCO @ RIVERSIDE' AND PM_PRODUCTCODE = 'AT010'")
        Assert.Equal({"R45,00", "R50,00", "7", "5"}, {riverside("PM_COSTVALUE"), riverside("PM_RETAILVALUE"), riverside("PL_SALES_QTY_YTD"), riverside("PL_MIN_REORDER_LEVEL")})
    End Sub

    <Fact>
    Public Sub InventoryGlobalAddsStockOfTheStoresWithStores33And36Apart()
        Dim rows As DataTable = Report("SyteRoInventoryGlobalReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10").Tables("DSSyteRo")
        ' All eight products have stock; SH001 on hand 6 + 4 + 2 + 10 + 40 + 60 + 15 = 137 in all stores, 60 in store 33, 15 in store 36; MTD -1, YTD 3 + 2.
        Assert.Equal(8, rows.Rows.Count)
        Dim shirt As DataRow = Row(rows, "PM_PRODUCTCODE = 'SH001'")
        Assert.Equal({"137", "60", "15", "-1", "5"}, {shirt("PM_QTYONHANDST"), shirt("PM_QTYONHANDWR"), shirt("PM_QTYONHANDWG"), shirt("PL_SALES_QTY_MTD"), shirt("PL_SALES_QTY_YTD")})
        ' KT001: 1 each in stores 2, 3 and 22, none in 33 or 36.
        Dim kettle As DataRow = Row(rows, "PM_PRODUCTCODE = 'KT001'")
        Assert.Equal("3", kettle("PM_QTYONHANDST"))
        Assert.True(kettle.IsNull("PM_QTYONHANDWR") AndAlso kettle.IsNull("PM_QTYONHANDWG"))
    End Sub

    <Fact>
    Public Sub InventoryGlobalSOHTakesTheChosenStoresForStoreStockOnly()
        Dim rows As DataTable = Report("SyteRoInventoryGlobalSOHReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10", "TxtStore=2, 4").Tables("DSSyteRo")
        ' Stores 2 and 4: SH001 6 + 2 = 8 on hand, MTD 0 - 1, while stores 33 (60) and 36 (15) stay; SK012 24 + 0, priced 276.00 a pack of 12.
        Assert.Equal(8, rows.Rows.Count)
        Dim shirt As DataRow = Row(rows, "PM_PRODUCTCODE = 'SH001'")
        Assert.Equal({"8", "60", "15", "-1"}, {shirt("PM_QTYONHANDST"), shirt("PM_QTYONHANDWR"), shirt("PM_QTYONHANDWG"), shirt("PL_SALES_QTY_MTD")})
        Dim socks As DataRow = Row(rows, "PM_PRODUCTCODE = 'SK012'")
        Assert.Equal({"24", "276"}, {socks("PM_QTYONHANDST"), socks("PM_SELLINGPRICE")})
    End Sub

    <Fact>
    Public Sub InventoryReplenishmentRanksSalesByGrossProfitWithStock()
        Dim rows As DataTable = Report("SyteRoInventoryReplenishmentReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10").Tables("DSSyteRo")
        ' Eight products sold; TR001 first: 2 + 1 sold, 800 + 400 excl, cost 600, GP 600 (50 %).
        Assert.Equal(8, rows.Rows.Count)
        Dim first As DataRow = Row(rows, "TD_LINENO = '1'")
        Assert.Equal({"TR001", "3", "1200,00", "50,00"}, {first("TD_PRODUCTCODE"), first("TD_LINE_QTY"), first("TD_LINE_VALUE_EXCLUSIVE"), first("GPPERCENT")})
        ' KT001: 1 + 1 + 2 sold (the customer order at store 36 is not a sale), 350 + 304.35 + 630 excl, cost 1000, GP 284.35 = 22.14 %; stock 3 in the stores, none in 33 or 36.
        Dim kettle As DataRow = Row(rows, "TD_PRODUCTCODE = 'KT001'")
        Assert.Equal({"3", "4", "1284,35", "22,14"}, {kettle("TD_LINENO"), kettle("TD_LINE_QTY"), kettle("TD_LINE_VALUE_EXCLUSIVE"), kettle("GPPERCENT")})
        Assert.Equal("3", kettle("PL_QTYONHAND_STO"))
        ' SH001: 2 + 1 + 3 sold less 2 returned = 4; stock 137 / 60 (store 33) / 15 (store 36). SK012: one pack of 12.
        Dim shirt As DataRow = Row(rows, "TD_PRODUCTCODE = 'SH001'")
        Assert.Equal({"4", "137", "60", "15"}, {shirt("TD_LINE_QTY"), shirt("PL_QTYONHAND_STO"), shirt("PL_QTYONHAND_RET"), shirt("PL_QTYONHAND_GLO")})
        Assert.Equal("12", Row(rows, "TD_PRODUCTCODE = 'SK012'")("TD_LINE_QTY"))
    End Sub

    <Fact>
    Public Sub UEPriceAndDiscountOverrideListsOverriddenLinesWithTheirChange()
        Dim rows As DataTable = Report("SyteRoUEPriceAndDiscountOverrideReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10").Tables("DSSyteRo")
        ' Three overridden lines with a reason in the range (data.sql): sales 1006, 4001 and 2004.
        Assert.Equal(3, rows.Rows.Count)
        ' Jane, KT001 at 350.00 for 402.50: markup change (350 - 402.50) / 250 cost = -21 %, value change -52.50.
        Dim price As DataRow = Row(rows, "SR_NAME = 'JANE'")
        Assert.Equal({"KT001", "350,00", "-21,00", "-52,50"}, {price("TD_PRODUCTCODE"), price("TD_RETAIL_PRICE"), price("TD_MARKUP_CHANGE"), price("TD_VALUE_CHANGE")})
        ' Dina, 2 x KT001 with 80.50 discount at the full price: markup unchanged, value 724.50 - 805.00.
        Dim discount As DataRow = Row(rows, "SR_NAME = 'DINA'")
        Assert.Equal({"2", "80,50", "0,00", "-80,50"}, {discount("TD_QTY"), discount("TD_DISCOUNT_AMOUNT"), discount("TD_MARKUP_CHANGE"), discount("TD_VALUE_CHANGE")})
        ' Ben, SH002 at 300.00 for 345.00, cost 150: -30 %, -45.00.
        Dim shirt As DataRow = Row(rows, "SR_NAME = 'BEN'")
        Assert.Equal({"-30,00", "-45,00"}, {shirt("TD_MARKUP_CHANGE"), shirt("TD_VALUE_CHANGE")})
    End Sub
End Class
