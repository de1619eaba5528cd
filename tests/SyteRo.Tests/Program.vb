Imports System.IO
Imports System.Text.RegularExpressions
Imports FirebirdSql.Data.FirebirdClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The program started once, as StartAndStop leaves it, for every test of the collection.</summary>
Public Class Started
    Public Sub New()
        PointOptionsAtShare()
        StartAndStop()
    End Sub
End Class

<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of Started)
End Class

''' <summary>
''' Starts the program as its users do (mono, under the test's X display) with a home folder of its
''' own and its options pointing at the stand-in trader share on this machine.
''' </summary>
Friend Module Program
    Public ReadOnly Home As String = Path.Combine(Path.GetTempPath(), "syterotest-home")
    Public ReadOnly Exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SyteRo.exe")

    Private Function Launch() As Process
        Dim info As New ProcessStartInfo("mono", """" & Exe & """") With {.UseShellExecute = False, .WorkingDirectory = Path.GetDirectoryName(Exe)}
        info.EnvironmentVariables("HOME") = Home
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        info.EnvironmentVariables("LANG") = "en_ZA.UTF-8"
        Return Process.Start(info)
    End Function

    Private Function WaitFor(condition As Func(Of Boolean), seconds As Integer) As Boolean
        Dim until As DateTime = DateTime.Now.AddSeconds(seconds)
        Do Until condition()
            If DateTime.Now > until Then Return False
            Threading.Thread.Sleep(200)
        Loop
        Return True
    End Function

    Private Function UserConfig() As String
        Dim folder As String = Path.Combine(Home, ".local", "share")
        If Not Directory.Exists(folder) Then Return Nothing
        Return Directory.GetFiles(folder, "user.config", SearchOption.AllDirectories).FirstOrDefault()
    End Function

    ''' <summary>
    ''' A first start writes the settings file; its server names and paths are then set to the share,
    ''' as a user does in Tools > Options.
    ''' </summary>
    Public Sub PointOptionsAtShare()
        If Directory.Exists(Home) Then Directory.Delete(Home, True)
        Directory.CreateDirectory(Home)
        Directory.CreateDirectory(Environment.GetEnvironmentVariable("FIREBIRD_LOCK"))
        Using first As Process = Launch()
            Assert.True(WaitFor(Function() UserConfig() IsNot Nothing, 60), "The program wrote no settings.")
            Threading.Thread.Sleep(500)
            first.Kill()
            first.WaitForExit()
        End Using
        Dim text As String = File.ReadAllText(UserConfig())
        For Each brand As String In {"Creativity", "Dmf", "Art", "Ihk", "Agt"}
            text = Regex.Replace(text, "(<setting name=""" & brand & "DBServerName"" serializeAs=""String"">\s*<value>)[^<]*", "${1}\\localhost")
            text = Regex.Replace(text, "(<setting name=""" & brand & "DBServerPath"" serializeAs=""String"">\s*<value>)[^<]*", "${1}\TraderShare")
        Next
        File.WriteAllText(UserConfig(), text)
        For Each folder As String In {"SyteRo", "TraderDB"}
            If Directory.Exists(Path.Combine(Home, folder)) Then Directory.Delete(Path.Combine(Home, folder), True)
        Next
    End Sub

    ''' <summary>Starts the program, lets it copy the trader database and load the lists, and ends it.</summary>
    Public Sub StartAndStop()
        Using app As Process = Launch()
            Dim images As String = Path.Combine(Home, "TraderDB", "Images")
            Assert.True(WaitFor(Function() Directory.Exists(images) AndAlso Directory.GetFiles(images).Length > 0, 90), "No images were written.")
            ' The lists load after the images; give the program time to finish them.
            Threading.Thread.Sleep(8000)
            app.Kill()
            app.WaitForExit()
        End Using
    End Sub

    Public Function ReportsConnection() As String
        Return "character set=WIN1251;data source=localhost;initial catalog=" & Path.Combine(Home, "SyteRo", "SYTERO.FDB") & ";user id=SYSDBA;password=masterkey;server type=1;pooling=false"
    End Function

    ''' <summary>The connections the started program set for the Cre@tivity brand.</summary>
    Public Sub UseStartedProgram()
        SyteRo.My.MySettings.Default("CSReports") = ReportsConnection()
        SyteRo.My.MySettings.Default("CSSyteRo") = ReportsConnection()
        SyteRo.My.MySettings.Default("CSTrader") = ReportsConnection().Replace(Path.Combine("SyteRo", "SYTERO.FDB"), Path.Combine("TraderDB", "TRADEROLD.FDB"))
    End Sub

    ''' <summary>
    ''' Runs a report in the tests' own child process (see Child) with the selection form's fields
    ''' given as Control=Text, and returns what it showed.
    ''' </summary>
    Public Function Report(repChoice As String, ParamArray fields As String()) As DataSet
        Dim shown As DataSet = RunChild(Home, {repChoice}.Concat(fields))
        For Each failure As String In {"Exception", "ErrorLabel"}
            If shown.Tables.Contains(failure) Then Assert.True(False, CStr(shown.Tables(failure).Rows(0)(0)))
        Next
        Return shown
    End Function

    ''' <summary>The home folder of a main-window job: a copy of the started program's.</summary>
    Public ReadOnly JobHome As String = Path.Combine(Path.GetTempPath(), "syterotest-job")

    ''' <summary>Runs a main-window job (see Jobs) in a copy of the started program's home.</summary>
    Public Function Job(name As String, ParamArray steps As String()) As DataSet
        Return JobAfter({}, name, steps)
    End Function

    ''' <summary>Runs a main-window job once the copy's reports database has taken the SQL statements given.</summary>
    Public Function JobAfter(reportsSql As String(), name As String, ParamArray steps As String()) As DataSet
        If Directory.Exists(JobHome) Then Directory.Delete(JobHome, True)
        For Each folder As String In Directory.GetDirectories(Home, "*", SearchOption.AllDirectories)
            Directory.CreateDirectory(folder.Replace(Home, JobHome))
        Next
        For Each file As String In Directory.GetFiles(Home, "*", SearchOption.AllDirectories)
            IO.File.Copy(file, file.Replace(Home, JobHome))
        Next
        If reportsSql.Length > 0 Then
            Using con As New FbConnection(ReportsConnection().Replace(Home, JobHome))
                con.Open()
                For Each sql As String In reportsSql
                    Using cmd As New FbCommand(sql, con)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
            End Using
        End If
        Dim shown As DataSet = RunChild(JobHome, {name}.Concat(steps))
        If shown.Tables.Contains("Exception") Then Assert.True(False, String.Join(vbLf, Messages(shown)) & vbLf & CStr(shown.Tables("Exception").Rows(0)(0)))
        Return shown
    End Function

    ''' <summary>A setting or status value that a job recorded.</summary>
    Public Function State(shown As DataSet, name As String) As String
        Return CStr(shown.Tables("State").Select("Name = '" & name & "'")(0)("Value"))
    End Function

    ''' <summary>The texts of the message boxes shown, caption first.</summary>
    Public Function Messages(shown As DataSet) As List(Of String)
        Return shown.Tables("Messages").AsEnumerable().Select(Function(r) CStr(r("Text"))).ToList()
    End Function

    Private Function RunChild(childHome As String, arguments As IEnumerable(Of String)) As DataSet
        Dim output As String = Path.Combine(Path.GetTempPath(), "syterotest-shown.xml")
        File.Delete(output)
        ' Mono splits the command line as a shell does: inside quotes a backslash escapes the next one.
        Dim quoted As String = String.Join(" ", {output}.Concat(arguments).Select(Function(a) """" & a.Replace("\", "\\") & """"))
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SyteRo.Tests.exe") & """ " & quoted) With {.UseShellExecute = False}
        info.EnvironmentVariables("HOME") = childHome
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        info.EnvironmentVariables("LANG") = "en_ZA.UTF-8"
        ' Mono's drawing library now and then brings a process down while it paints; a run that
        ' left no output is made once more.
        For attempt As Integer = 1 To 2
            Using child As Process = Process.Start(info)
                If Not child.WaitForExit(180000) Then
                    child.Kill()
                    Assert.True(False, String.Join(" ", arguments) & ": did not finish within three minutes.")
                End If
            End Using
            If File.Exists(output) Then Exit For
        Next
        Dim shown As New DataSet()
        shown.ReadXml(output, XmlReadMode.ReadSchema)
        Return shown
    End Function

    ''' <summary>Rows in a table of the reports database, or of another Firebird file.</summary>
    Public Function Count(table As String, Optional database As String = Nothing) As Integer
        Dim connection As String = ReportsConnection()
        If database IsNot Nothing Then connection = connection.Replace(Path.Combine(Home, "SyteRo", "SYTERO.FDB"), database)
        Using con As New FbConnection(connection)
            con.Open()
            Using cmd As New FbCommand("SELECT COUNT(*) FROM " & table, con)
                Return CInt(cmd.ExecuteScalar())
            End Using
        End Using
    End Function
End Module
