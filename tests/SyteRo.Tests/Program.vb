Imports System.IO
Imports System.Text.RegularExpressions
Imports FirebirdSql.Data.FirebirdClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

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
        Return "character set=WIN1251;data source=localhost;initial catalog=" & Path.Combine(Home, "SyteRo", "SYTERO.FDB") & ";user id=SYSDBA;password=masterkey;server type=1"
    End Function

    Public Function Count(table As String) As Integer
        Using con As New FbConnection(ReportsConnection())
            con.Open()
            Using cmd As New FbCommand("SELECT COUNT(*) FROM " & table, con)
                Return CInt(cmd.ExecuteScalar())
            End Using
        End Using
    End Function
End Module
