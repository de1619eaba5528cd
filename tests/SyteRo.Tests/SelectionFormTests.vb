''' <summary>
''' Runs report forms through their selection inputs (a typed store, a number-only option, and
''' picker grids that open with a button, are ticked, then closed with OK) and checks what the
''' report shows or which error it raises.
''' </summary>
<Collection("Program")>
Public Class SelectionFormTests

    <Fact>
    Public Sub ChosenStoresPassToTheReportAsTyped()
        ' The typed value limits the footcount to a single store.
        Dim rows As DataTable = Report("SyteRoFootcountReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10", "TxtStore=2").Tables("DSSyteRo")
        Assert.Equal(6, rows.Rows.Count)
        Assert.All(rows.AsEnumerable(), Sub(r) Assert.Equal("SHOPCO @ RIVERSIDE", r("ST_NAME")))
    End Sub

    <Fact>
    Public Sub StockAndValueOptionsTakeNumbersOnly()
        ' A non-numeric stock-on-hand value stops the report before it runs.
        Dim shown As DataSet = Report("SyteRoInventoryByValueByQtyReportForm", "TxtSOH=many")
        Assert.Equal({"Error: Numbers Only"}, Messages(shown))
    End Sub

    <Fact>
    Public Sub PickersChooseTheStoresSeasonsAndDepartments()
        ' The steps run in order: the button opens the picker, the grid value ticks each
        ' semicolon-separated name, and OK confirms.
        Dim stores As DataTable = Report("SyteRoSalesMarginByStoreReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10",
            "Click=BtnStore", "GrdStores=SHOPCO @ RIVERSIDE;PELTEVO @ BAYVIEW", "Click=BtnOk").Tables("DSSyteRo")
        ' Sorted, so the check does not depend on row order.
        Assert.Equal({"BAYVIEW", "SHOPCO @ RIVERSIDE"}, stores.AsEnumerable().Select(Function(r) CStr(r("ST_NAME"))).OrderBy(Function(n) n))

        ' Clothing sold 6 units of the summer range and 3 of the winter range (data.sql).
        Dim seasons As DataTable = Report("SyteRoSalesMarginBySeasonReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10",
            "Click=BtnSeason", "GrdSeason=SUMMER 2026;WINTER 2026", "Click=BtnOk", "Click=BtnDepartment", "GrdDepartment=CLOTHING", "Click=BtnOk").Tables("DSSyteRo")
        Assert.Equal({"SUMMER 2026 (SU26)", "WINTER 2026 (WI26)"}, seasons.AsEnumerable().Select(Function(r) CStr(r("C4_CT_NAME_C4_CT_CODE"))))
        ' The total column repeats on every row, so the first row is enough.
        Assert.Equal("9", seasons.Rows(0)("TD_LINE_QTY_CONT_TOT"))
    End Sub
End Class
