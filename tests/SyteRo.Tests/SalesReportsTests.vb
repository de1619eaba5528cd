<Collection("Program")>
Public Class SalesReportsTests

    <Fact>
    Public Sub SalesByItemListsEachSaleLine()
        Dim rows As DataTable = Report("SyteRoSalesByItemReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10").Tables("DSReports")
        ' 20 lines of sales, refunds and lay-byes (data.sql); Bayview's SH001: 3 sold, 1 refunded; excl. total 2450,87 + 1430 + 700 + 304,35.
        Assert.Equal(20, rows.Rows.Count)
        Assert.Equal(2, rows.Select("ST_NAME = 'PELTEVO @ BAYVIEW' AND TD_PRODUCTCODE = 'SH001'").Sum(Function(r) CInt(r("TD_LINE_QTY"))))
        Assert.Equal(4885.22, rows.AsEnumerable().Sum(Function(r) CDbl(r("TD_LINE_VALUE_EXCLUSIVE"))), 2)
    End Sub

    <Fact>
    Public Sub SalesBySupplierListsTheBrandsProducts()
        Dim rows As DataTable = Report("SyteRoSalesBySupplierReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10", "CbxSupplier=CELLNET").Tables("DSReports")
        ' CELLNET makes AT010, AT050 and DB001; AT010 sold 5 at Riverside and 10 at Hillcrest in the period.
        Assert.Equal(3, rows.Rows.Count)
        Assert.Equal("15", CStr(rows.Select("PM_PRODUCTCODE = 'AT010'")(0)("TD_LINE_QTY")))
    End Sub

    <Fact>
    Public Sub SalesBySupplierRefusesNoSupplier()
        Dim shown As DataSet = Report("SyteRoSalesBySupplierReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10")
        Assert.Equal("Error: Please select a supplier to continue.", CStr(shown.Tables("Messages").Rows(0)("Text")))
        Assert.False(shown.Tables.Contains("DSReports"))
    End Sub

    <Fact>
    Public Sub SalesComparisonComparesEachStoreWithLastYear()
        Dim rows As DataTable = Report("SyteRoSalesComparisonReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10").Tables("DSSyteRo")
        ' Bayview: 3001 + 3002 - refund 3003 = 7 units, 700 excl., 240 profit; last year 2900: 2 units, 100 excl., 10 profit.
        Dim bayview As DataRow = rows.Select("ST_NAME = 'BAYVIEW'")(0)
        Assert.Equal({"7", "R700", "R240", "2", "R100", "R10", "250,00%"},
                     {"TD_LINE_QTY", "TD_LINE_VALUE_EXCLUSIVE", "TD_GROSS_PROFIT", "TD_LINE_QTYP", "TD_LINE_VALUE_EXCLUSIVEP", "TD_GROSS_PROFITP", "TD_LINE_QTYT"}.Select(Function(c) CStr(bayview(c))))
        ' Head Office sold nothing in either year; the totals count the four stores that did: 39 units this year, 5 last year.
        Assert.Equal("0", CStr(rows.Select("ST_NAME = 'HEAD OFFICE'")(0)("TD_LINE_QTY")))
        Assert.Equal("39", CStr(bayview("TD_LINE_QTY_TOT")))
        Assert.Equal("5", CStr(bayview("TD_LINE_QTY_TOTP")))
        ' Each row's margin totals add up every store: 34,29 + 34,27 + 40,43 + 17,76 this year, 10 + 28,57 + 50 last year, up 38,18.
        Assert.All(rows.AsEnumerable(), Sub(r) Assert.Equal({"126,75", "88,57", "38,18%"},
            {"TD_GROSS_PROFIT_PERCENT_TOT", "TD_GROSS_PROFIT_PERCENT_TOTP", "TD_GROSS_PROFIT_PERCENT_TOTT"}.Select(Function(c) CStr(r(c)))))
    End Sub

    <Fact>
    Public Sub SalesComparisonByDepartmentSplitsEachStore()
        Dim rows As DataTable = Report("SyteRoSalesComparisonByDepReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10").Tables("DSSyteRo")
        ' Bayview's airtime (30): AT050 4 + DB001 1 = 5 units, 300 excl., 40 profit, of the store's 7 units; last year 2 units, 100 excl.
        Dim airtime As DataRow = rows.Select("ST_NAME = 'BAYVIEW' AND C1_CT_NAME_C1_CT_CODE = 'AIRTIME (30)'")(0)
        Assert.Equal({"5", "7", "R300", "R40", "2", "R100"},
                     {"TD_LINE_QTY", "TD_LINE_QTY_TOT", "TD_LINE_VALUE_EXCLUSIVE", "TD_GROSS_PROFIT", "TD_LINE_QTY_LY", "TD_LINE_VALUE_EXCLUSIVE_LY"}.Select(Function(c) CStr(airtime(c))))
    End Sub
End Class
