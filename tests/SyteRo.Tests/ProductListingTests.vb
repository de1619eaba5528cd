''' <summary>
''' Runs the product listing reports with no selection fields and checks how many products each
''' lists and their stock on hand.
''' </summary>
<Collection("Program")>
Public Class ProductListingTests

    <Fact>
    Public Sub ProductListingShowsEachProductsStockInTheChosenStores()
        ' Only the report name is passed, so the selection form's fields keep their starting
        ' values.
        Dim rows As DataTable = Report("SyteRoProductListingReportForm").Tables("DSSyteRo")
        Assert.Equal(8, rows.Rows.Count)
        ' AT010 in stock at stores 2, 3, 4, 20, 21, 22, 33 and 36: 5 + 8 + 4 + 50 + 100 + 20 + 200 + 50.
        Dim at010 As DataRow = rows.Select("PM_PRODUCTCODE = 'AT010'").Single()
        Assert.Equal(437, CInt(at010("PL_QTYONHAND")))
        Assert.Equal("CELLNET WHOLESALE", at010("SP_NAME"))
    End Sub

    <Fact>
    Public Sub UEProductListingShowsTheStockOfUnitedElectrical()
        Dim rows As DataTable = Report("SyteRoUEProductListingReportForm").Tables("DSSyteRo")
        ' Only four of the eight products appear here.
        Assert.Equal(4, rows.Rows.Count)
        ' Store 22 holds 20 of AT010.
        Assert.Equal(20, CInt(rows.Select("PM_PRODUCTCODE = 'AT010'").Single()("PL_QTYONHAND")))
    End Sub
End Class
