Imports System.IO

<Collection("Program")>
Public Class StartTests

    <Fact>
    Public Sub StartCopiesTheTraderDatabaseAndLoadsTheListsThatEveryAdapterReads()
        Assert.True(File.Exists(Path.Combine(Home, "TraderDB", "TRADEROLD.FDB")))
        Assert.Equal(3, Directory.GetFiles(Path.Combine(Home, "TraderDB", "Images"), "*.jpg").Length)
        Assert.Equal(9, Count("STORES"))
        Assert.Equal(3, Count("SEASON"))
        Assert.Equal(3, Count("DEPARTMENT"))
        Assert.Equal(4, Count("BRANDS"))

        ' Every table adapter reads the reports database the program set up, so a column that the
        ' schema and an adapter disagree on fails here.
        SyteRo.My.MySettings.Default("CSSyteRo") = ReportsConnection()
        Dim ds As New SyteRo.DSSyteRo()
        Dim adapters = GetType(SyteRo.DSSyteRo).Assembly.GetTypes().Where(Function(t) t.Namespace = "SyteRo.DSSyteRoTableAdapters").ToList()
        Assert.Equal(26, adapters.Count)
        For Each t As Type In adapters
            Dim adapter As Object = Activator.CreateInstance(t)
            Dim table As DataTable = ds.Tables(t.Name.Replace("TableAdapter", ""))
            CallByName(adapter, "Fill", CallType.Method, table)
        Next
        Assert.Equal(9, ds.STORES.Count)
    End Sub

    <Fact>
    Public Sub AStoreThatTheListCannotHoldStopsTheListsAndKeepsTheTraderCopy()
        ' A reports database whose store names hold 15 characters: SHOPCO @ HILLCREST does not fit.
        Dim shown As DataSet = JobAfter({"DROP TABLE STORES", "CREATE TABLE STORES (ST_ID SMALLINT, ST_NAME VARCHAR(15), ST_STORE_SIZE INTEGER)"}, "Main")
        Assert.Single(Messages(shown).Where(Function(m) m.StartsWith("Error: Errors where detected in this line:")))
        Assert.DoesNotContain(Messages(shown), Function(m) m.StartsWith("Error: The following error occured"))
        Assert.True(File.Exists(Path.Combine(JobHome, "TraderDB", "TRADEROLD.FDB")))
        Assert.Equal("Ready.", State(shown, "lblStatus"))
    End Sub
End Class
