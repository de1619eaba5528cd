<Collection("Program")>
Public Class SelectionFormTests

    <Fact>
    Public Sub ChosenStoresPassToTheReportAsTyped()
        Dim rows As DataTable = Report("SyteRoFootcountReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10", "TxtStore=2").Tables("DSSyteRo")
        Assert.Equal(6, rows.Rows.Count)
        Assert.All(rows.AsEnumerable(), Sub(r) Assert.Equal("SHOPCO @ RIVERSIDE", r("ST_NAME")))
    End Sub

    <Fact>
    Public Sub StockAndValueOptionsTakeNumbersOnly()
        Dim shown As DataSet = Report("SyteRoInventoryByValueByQtyReportForm", "TxtSOH=many")
        Assert.Equal({"Error: Numbers Only"}, Messages(shown))
    End Sub
End Class
