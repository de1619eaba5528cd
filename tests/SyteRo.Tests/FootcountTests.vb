''' <summary>
''' Runs the footcount report over a date range and checks one row per store and day against the
''' seeded sales.
''' </summary>
<Collection("Program")>
Public Class FootcountTests

    <Fact>
    Public Sub FootcountCountsTheSalesOfEachStoreAndDay()
        Dim rows As DataTable = Report("SyteRoFootcountReportForm", "DtpDateFrom=2026-11-01", "DtpDateTo=2026-12-10").Tables("DSSyteRo")
        ' 14 sales on 14 store days (data.sql); Riverside sold on six days.
        Assert.Equal(14, rows.Rows.Count)
        Assert.Equal(6, rows.Select("ST_NAME = 'SHOPCO @ RIVERSIDE'").Length)
        ' Summing FOOTCOUNT checks the counts themselves, not just the number of rows.
        Assert.Equal(14, rows.AsEnumerable().Sum(Function(r) CInt(r("FOOTCOUNT"))))
    End Sub
End Class
