<Collection("Program")>
Public Class SalesMarginReportsTests

    ' Units, value excl VAT and gross profit of a row, then the same three for the whole table.
    Private Shared ReadOnly Sales As String() = {"TD_LINE_QTY", "TD_LINE_VALUE_EXCLUSIVE", "TD_GROSS_PROFIT", "TD_LINE_QTY_CONT_TOT", "TD_LINE_VALUE_EXCLUSIVE_CONT_TO", "TD_GROSS_PROFIT_CONT_TOT"}

    ' The figures as shown, without the no-break spaces that group thousands in en-ZA.
    Private Shared Function Figures(rows As DataTable, filter As String) As String()
        Dim row As DataRow = rows.Select(filter).Single()
        Return Sales.Select(Function(c) CStr(row(c)).Replace(ChrW(160), "")).ToArray()
    End Function

    Private Shared Function Run(repChoice As String) As DataSet
        Return Report(repChoice, "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10")
    End Function

    <Fact>
    Public Sub ByStoreShowsEveryStoreWithItsSales()
        Dim rows As DataTable = Run("SyteRoSalesMarginByStoreReportForm").Tables("DSSyteRo")
        ' Riverside 17 units (the SK012 pack counts 1), 2450.87 excl, GP 990.87; all stores 39, 4885.22, 1775.22 (data.sql).
        Assert.Equal({"17", "2451", "991", "39", "4885", "1775"}, Figures(rows, "ST_NAME = 'SHOPCO @ RIVERSIDE'"))
        ' All nine stores, also the warehouses that sold nothing.
        Assert.Equal(9, rows.Rows.Count)
        Assert.Equal("0", rows.Select("ST_NAME = 'WHS MIX'").Single()("TD_LINE_QTY"))
    End Sub

    <Fact>
    Public Sub ByStoreOpensForADayWithNoSalesAYearBefore()
        ' 2025-12-10 has no sales, so last year's units and their total are 0; only Riverside sold on 2026-12-10 (sale 1006).
        Dim rows As DataTable = Report("SyteRoSalesMarginByStoreReportForm", "DtpDateFrom=2026-12-10", "DtpDateTo=2026-12-10").Tables("DSSyteRo")
        Assert.Equal({"4", "411", "126", "4", "411", "126"}, Figures(rows, "ST_NAME = 'SHOPCO @ RIVERSIDE'"))
        Assert.Equal({"0", "0"}, {CStr(rows.Rows(0)("TD_LINE_QTY_1Y")), CStr(rows.Rows(0)("TD_LINE_QTY_1Y_TOT"))})
    End Sub

    <Fact>
    Public Sub ByDepartmentShowsEachDepartmentsSales()
        Dim rows As DataTable = Run("SyteRoSalesMarginByDepartmentReportForm").Tables("DSSyteRo")
        ' ELECTRICAL is KT001: 1 + 2 + 1 units, 350 + 630 + 304.35 excl, cost 250 + 500 + 250.
        Assert.Equal({"4", "1284", "284", "50", "4885", "1775"}, Figures(rows, "C1_CT_NAME_C1_CT_CODE = 'ELECTRICAL (20)'"))
    End Sub

    <Fact>
    Public Sub ByDepartmentOpensForADayWithoutSales()
        ' Nothing was sold on 2026-12-12: the three departments with stock show, with sales totals of 0.
        Dim rows As DataTable = Report("SyteRoSalesMarginByDepartmentReportForm", "DtpDateFrom=2026-12-12", "DtpDateTo=2026-12-12").Tables("DSSyteRo")
        Assert.Equal(3, rows.Rows.Count)
        Assert.Equal({"0", "0", "0"}, Sales.Skip(3).Select(Function(c) CStr(rows.Rows(0)(c))).ToArray())
    End Sub

    <Fact>
    Public Sub BySeasonShowsEachSeasonsSales()
        Dim rows As DataTable = Run("SyteRoSalesMarginBySeasonReportForm").Tables("DSSyteRo")
        ' SU26 (SH001, SH002): Riverside 3 units 660.87, Hillcrest 2 - 1 units 300, Bayview 3 - 1 units 400; GP 660.87.
        Assert.Equal({"6", "1361", "661", "50", "4885", "1775"}, Figures(rows, "C4_CT_NAME_C4_CT_CODE = 'SUMMER 2026 (SU26)'"))
    End Sub

    <Fact>
    Public Sub BySeasonSplitsPeltevoStoresFromTheOthers()
        Dim shown As DataSet = Run("SyteRoSalesMarginBySeasonReportForm")
        ' PT is Bayview alone (7 units, 700 excl, GP 240); NPT the other stores (50 - 7, 4885 - 700, 1775 - 240).
        Assert.Equal({"2", "400", "200", "7", "700", "240"}, Figures(shown.Tables("DSSyteRoPT"), "C4_CT_NAME_C4_CT_CODE = 'SUMMER 2026 (SU26)'"))
        Assert.Equal({"4", "961", "461", "43", "4185", "1535"}, Figures(shown.Tables("DSSyteRoNPT"), "C4_CT_NAME_C4_CT_CODE = 'SUMMER 2026 (SU26)'"))
    End Sub

    <Fact>
    Public Sub BySeasonByStoreShowsEachSeasonsSalesStoreByStore()
        Dim rows As DataTable = Run("SyteRoSalesMarginBySeasonByStoreReportForm").Tables("DSSyteRoPT")
        ' SU26 at Riverside: SH001 2 + 1 - 1 units (400 excl, cost 200) and SH002 1 unit (260.87, cost 150).
        Assert.Equal({"3", "661", "311", "50", "4885", "1775"}, Figures(rows, "C4_CT_NAME_C4_CT_CODE = 'SUMMER 2026 (SU26)' AND ST_NAME = 'SHOPCO @ RIVERSIDE'"))
    End Sub
End Class
