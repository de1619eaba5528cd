Imports System.IO

''' <summary>
''' Program collection tests share the Started fixture; each Job copies its home into JobHome, so a
''' job's file changes do not reach another test.
''' </summary>
<Collection("Program")>
Public Class MainWindowTests

    <Fact>
    Public Sub UpdateIRReportsDBBacksUpTheReportsDatabaseAndCopiesTheShippedOne()
        ' Jobs.Run points each brand at the local share, waits for the main window's Shown, then
        ' calls PerformClick on the item.
        Dim shown As DataSet = Job("Main", "Click=GetReportsUpdateToolStripMenuItem")
        Assert.Contains("Question: Database exists, do you want to create a backup before upgrading?", Messages(shown))
        Assert.Equal("Information: Database upgrade done.", Messages(shown).Last())
        ' The backup keeps the lists the start loaded; the shipped database has none.
        Dim backup As String = Path.Combine(JobHome, "SyteRo", "Backup", "SyteRo" & Date.Now.ToString("yyyyMMdd") & ".FDB")
        ' Count swaps the reports file path in the connection string for the backup, so the same
        ' query reads the file taken before the copy.
        Assert.Equal(9, Count("STORES", backup))
        Assert.Equal(0, Count("STORES", Path.Combine(JobHome, "SyteRo", "SYTERO.FDB")))
    End Sub

    <Fact>
    Public Sub UpdateTraderDBAsksAndCopiesTheShareAgain()
        ' Starting one second early keeps a write in the same second from comparing as earlier
        ' when the file time is rounded down.
        Dim before As DateTime = DateTime.Now.AddSeconds(-1)
        Dim shown As DataSet = Job("Main", "Click=GetTraderUpdateToolStripMenuItem")
        ' Asked once by the start and once by the menu item, both answered Yes.
        Assert.Equal(2, Messages(shown).Where(Function(m) m.StartsWith("Question: Trader database exists with timestamp")).Count())
        Assert.True(File.GetLastWriteTime(Path.Combine(JobHome, "TraderDB", "TRADEROLD.FDB")) > before)
        Assert.Equal(3, Directory.GetFiles(Path.Combine(JobHome, "TraderDB", "Images")).Length)
        Assert.Equal("Ready.", State(shown, "lblStatus"))
        ' The Boolean Enabled value lands in a text column, so it reads back as "True".
        Assert.Equal("True", State(shown, "MnuMain"))
    End Sub

    <Fact>
    Public Sub SwitchDatabaseAndTheBrandComboMoveToAnotherBrandsTraderCopy()
        Dim switched As DataSet = Job("Main", "Click=SwitchDatabaseToolStripMenuItem")
        Assert.Equal("DMF", State(switched, "SelectDB"))
        Assert.Contains(Path.Combine(JobHome, "TraderDB", "TRADERDMF.FDB") & ";", State(switched, "CSTrader"))
        Assert.True(File.Exists(Path.Combine(JobHome, "TraderDB", "TRADERDMF.FDB")))
        Assert.Equal(9, Count("STORES", Path.Combine(JobHome, "SyteRo", "SYTERO.FDB")))

        ' ToolStripDB is a ToolStripComboBox, so Jobs.Run sets its SelectedItem rather than its
        ' Text.
        Dim chosen As DataSet = Job("Main", "ToolStripDB=ART")
        Assert.Equal("ART", State(chosen, "SelectDB"))
        Assert.True(File.Exists(Path.Combine(JobHome, "TraderDB", "TRADERART.FDB")))
        Assert.Equal(9, Count("STORES", Path.Combine(JobHome, "SyteRo", "SYTERO.FDB")))
    End Sub

    <Fact>
    Public Sub TheBrandComboAsksTheNewBrandsServer()
        ' Cre@tivity's server is not on the network, so the start keeps its local copy; DMF's answers.
        Dim chosen As DataSet = Job("Main", "CreativityDBServerName=\\nohost.invalid", "ToolStripDB=DMF")
        ' CreativityDBServerName names a setting, so Jobs.Run saves it before the start instead of
        ' typing it; the start's failed lookup is thus the first message.
        Assert.Equal("Information:  Server nohost.invalid not found on network", Messages(chosen).First())
        Assert.Contains(Path.Combine(JobHome, "TraderDB", "TRADERDMF.FDB") & ";", State(chosen, "CSTrader"))
        Assert.Equal("Ready.", State(chosen, "lblStatus"))
    End Sub

    <Fact>
    Public Sub OptionsSaveOnlyWithEveryServerAndPath()
        ' Two boxes per brand in order, name then path, so index 9 is Agt's path.
        Dim boxes As String() = {"Creativity", "Dmf", "Art", "Ihk", "Agt"}.SelectMany(Function(b) {"txt" & b & "DBServerName=\\host" & b, "txt" & b & "DBServerPath=\path" & b}).ToArray()
        ' The last path is missing: Save refuses; once it is typed, all ten are saved.
        Dim shown As DataSet = Job("Options", boxes.Take(9).Concat({"Click=ButSave", boxes(9), "Click=ButSave"}).ToArray())
        Assert.Equal({"Error: Agt Server/path not selected. Please select server before running any scans."}, Messages(shown))
        Assert.Equal("\\hostCreativity", State(shown, "CreativityDBServerName"))
        Assert.Equal("\pathAgt", State(shown, "AgtDBServerPath"))
    End Sub

    <Fact>
    Public Sub OptionsBrowseButtonsTakeTheServerAndPathOfThePickedFolder()
        ' The folder comes back as a UNC path (\\tmp\syterotest-job\TraderDB): the host goes to the name, the rest to the path.
        Dim picked As String = Path.Combine(JobHome, "TraderDB")
        ' Pick sets Child.Picked before either browse button is clicked, so both take the same
        ' folder.
        Dim shown As DataSet = Job("Options", "Pick=" & picked, "Click=ButCreativityDBServerName", "Click=ButCreativityDBServerPath")
        Assert.Empty(Messages(shown))
        ' Splitting on / gives an empty first segment, so index 1 is the top folder, tmp for
        ' /tmp/syterotest-job/TraderDB.
        Assert.Equal("\\" & picked.Split("/"c)(1), State(shown, "CreativityDBServerName"))
        ' With picked /tmp/syterotest-job/TraderDB, name \\tmp and path \syterotest-job\TraderDB
        ' join to \ plus \tmp\syterotest-job\TraderDB.
        Assert.Equal("\" & picked.Replace("/", "\"), State(shown, "CreativityDBServerName") & State(shown, "CreativityDBServerPath"))
    End Sub

    <Fact>
    Public Sub OptionsDefaultsFillOnlyTheEmptyBoxes()
        Dim shown As DataSet = Job("Options", "txtCreativityDBServerName=\\mine", "Click=ButDefault")
        ' The typed name survives ButDefault while Creativity's path and Dmf's name take default
        ' values.
        Assert.Equal("\\mine", State(shown, "CreativityDBServerName"))
        Assert.Equal("\Firebird\Firebird_1_5", State(shown, "CreativityDBServerPath"))
        Assert.Equal("\\dbhost2.example", State(shown, "DmfDBServerName"))
    End Sub

    <Fact>
    Public Sub OptionsCloseWithAPairMissingShutsTheProgramDown()
        Dim shown As DataSet = Job("Options", "Click=butClose")
        Assert.Equal({"Error: Server/path not selected. Program will now close."}, Messages(shown))
        ' StrState reads Shutdown once the missing pair makes the dialog close the program.
        Assert.Equal("Shutdown", State(shown, "StrState"))
    End Sub
End Class
