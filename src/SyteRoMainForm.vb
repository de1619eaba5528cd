' Main MDI window of a reporting tool that keeps two local Firebird databases in the user's
' Documents folder. One is a reports database copied from the application folder. The other is a
' trader database copied from a network share chosen by the SelectDB setting. At startup, Load
' picks the local trader file and the window look, and Shown resolves the remote path, then runs
' AppDB, NetAvailable, UpdTrader and ClrStores in that order, so the reports database's store,
' season, department and brand tables are refilled from the trader copy. UpdTrader drives two
' BackgroundWorkers, BkwCopy for the file copy and BkwImages for extracting product images, and
' waits on each by pumping messages. The path fields, the availability flags and the fileError,
' ExitSub and AppStart flags are form-level state shared by these steps, so their order matters.
Imports System.ComponentModel
Imports System.Deployment.Application
Imports System.IO
Imports FirebirdSql.Data.FirebirdClient
Imports System.Text
Imports System.Net.NetworkInformation


Public Class SyteRoMainForm
#Region "Declarations"
    Private Const V As Integer = 1
    ''' <summary>
    ''' Documents folder of the current user, resolved once when the form is constructed; every
    ''' local path below is built from it.
    ''' </summary>
    Private ReadOnly strDocFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    ''' <summary>
    ''' Public and ending with a backslash, so file and folder names are appended directly; the
    ''' Shown handler creates this folder when it is missing.
    ''' </summary>
    Public strSyteRoDir As String = strDocFolder & "\SyteRo\"
    ''' <summary>
    ''' Working copy of the reports database. AppDB points the CSReports and CSSyteRo connection
    ''' strings at this file, and both upgrade paths overwrite it with the file from the startup
    ''' folder.
    ''' </summary>
    Private ReadOnly strSyteRoLocalDB As String = strSyteRoDir & "SYTERO.FDB"
    ''' <summary>
    ''' Stays NotSet until AppDB, the ClickOnce block in Load or the reports update handler sets it
    ''' to SYTERO.FDB in Application.StartupPath.
    ''' </summary>
    Dim strSyteRoAppDB As String = "NotSet"
    ''' <summary>
    ''' Every handler that changes the brand reassigns this to the same Documents\TraderDB folder,
    ''' so it is fixed in practice; only strTraderLocalDb changes per brand.
    ''' </summary>
    Dim strTraderLocalFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
    ''' <summary>
    ''' TRADER.FDB is only the initial value; Load replaces it with one of the five brand file names
    ''' before any database work runs.
    ''' </summary>
    Dim strTraderLocalDb As String = strTraderLocalFolder & "\TRADER.FDB"
    ''' <summary>
    ''' Despite the prefix this holds a FileInfo; its LastWriteTime is what the Trader Date label
    ''' shows after each copy or check.
    ''' </summary>
    Dim strTraderLocalDbDate As FileInfo
    ''' <summary>
    ''' Backup folder for the reports database, used by the ClickOnce upgrade in Load and by the
    ''' reports update menu, and created on first use by either.
    ''' </summary>
    Private ReadOnly strBackup As String = strSyteRoDir & "Backup\"
    ''' <summary>
    ''' Computed once from the initial trader folder, so every brand writes product images into the
    ''' same Documents\TraderDB\Images folder; BkwImages fills it and deletes empty files from it.
    ''' </summary>
    Public strImageDir As String = strTraderLocalFolder & "\Images\"
    ''' <summary>
    ''' Error flag shared across threads: BkwCopy's DoWork sets it from the worker thread, both
    ''' RunWorkerCompleted handlers set it on the UI thread, and UpdTrader reads it and resets it
    ''' after each wait loop.
    ''' </summary>
    Dim fileError As Boolean = False
    ''' <summary>
    ''' Holds a UNC server prefix from the settings; NetAvailable strips the doubled backslashes
    ''' from it to get a host name it can ping.
    ''' </summary>
    Dim strTraderRemoteServer As String
    Dim strTraderRemotePath As String = "\Firebird\Firebird_1_5\trader.fdb"
    ''' <summary>
    ''' Evaluated while strTraderRemoteServer is still Nothing, so it starts as the bare path;
    ''' Shown, UpdTrader and SelectedIndexChanged rebuild it from the settings before BkwCopy opens
    ''' it.
    ''' </summary>
    Dim strTraderRemoteDir As String = strTraderRemoteServer & strTraderRemotePath
    ''' <summary>
    ''' Compared only against Shutdown. After the options dialog or its defaults have run, that
    ''' value makes this form close and keeps Shown from starting the database work.
    ''' </summary>
    Public StrState As String = "NotSet"
    ''' <summary>
    ''' Despite the prefix this is an integer countdown: ClrStores sets it to the row count plus one
    ''' and subtracts one per inserted row, to prefix the status text.
    ''' </summary>
    Dim strMax As Integer
    ''' <summary>
    ''' Name of the report form the user picked; every report menu handler sets it before showing
    ''' the selection or report form.
    ''' </summary>
    Public RepChoice As String
    ''' <summary>
    ''' NetAvail reports whether any network is up, SrvAvail whether the trader server answers a
    ''' ping, and DirAvail whether the remote trader file exists; NetAvailable sets all three and
    ''' UpdTrader chooses its branch from them.
    ''' </summary>
    Dim NetAvail As Boolean = False
    Dim SrvAvail As Boolean = False
    Dim DirAvail As Boolean = False
    ''' <summary>
    ''' Set by UpdTrader when it stops early; Shown and the trader update menu check it to skip
    ''' their remaining steps, and reset it to False.
    ''' </summary>
    Dim ExitSub As Boolean = False
    ''' <summary>
    ''' Row count of the current ClrStores query, reused as the progress bar maximum and reset to
    ''' zero when a pass ends.
    ''' </summary>
    Dim rowcount As Integer = 0
    ''' <summary>
    ''' Shared loop variable for the searches of Me.Controls that find the MdiClient area and
    ''' recolour it.
    ''' </summary>
    Dim C As System.Windows.Forms.Control
    ''' <summary>
    ''' True from Load until Shown finishes its full startup sequence; while it is True,
    ''' SelectedIndexChanged only updates paths and visuals and does not reload the databases.
    ''' </summary>
    Dim AppStart As Boolean = False
    ''' <summary>
    ''' Per-brand trader file names, appended to the local folder and to the remote path whenever
    ''' the selected brand changes.
    ''' </summary>
    Private ReadOnly TraderDMF As String = "TRADERDMF.FDB"
    Private ReadOnly TraderART As String = "TRADERART.FDB"
    Private ReadOnly TraderIHK As String = "TRADERIHK.FDB"
    Private ReadOnly TraderAGT As String = "TRADERAGT.FDB"
    Private ReadOnly TraderOLD As String = "TRADEROLD.FDB"
#End Region

    ''' <summary>
    ''' Closes and disposes every MDI child. MdiChildren returns an array, so closing forms inside
    ''' the loop does not change the collection being walked.
    ''' </summary>
    Public Sub ClsChild()

        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
            ChildForm.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Refreshes the three availability flags that UpdTrader branches on, so it has to run right
    ''' before each UpdTrader call or the flags are stale. Ping and file-check failures are shown in
    ''' a message box and turned into False rather than thrown.
    ''' </summary>
    Public Sub NetAvailable()
        Dim strServer As String = ""
        ' When no network is up, the ping and the file check are both skipped; DirAvail then keeps
        ' whatever value an earlier call stored.
        If My.Computer.Network.IsAvailable = True Then
            NetAvail = True
        Else
            NetAvail = False
        End If
        If NetAvail = True Then
            Dim ping As New Ping()
            Dim reply As PingReply
            Try
                ' The settings hold a UNC prefix, so removing the doubled backslashes turns a
                ' value such as two backslashes followed by SRV01 into the host name SRV01 for
                ' Ping.Send.
                strServer = Replace(strTraderRemoteServer, "\\", "")
                ' Ping.Send returns a reply object even when the host does not answer in time,
                ' so SrvAvail is taken from the reply's status.
                reply = ping.Send(strServer)
                SrvAvail = (reply.Status = IPStatus.Success)
            Catch ex As Exception
                MessageBox.Show(" Server " & strServer & " not found on network", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                SrvAvail = False
            End Try
        Else : SrvAvail = False
        End If
        If NetAvail = True Then
            Try
                ' File.Exists on the full UNC path checks the share and the file together; a
                ' missing share, a missing file and denied access all give False.
                If File.Exists(strTraderRemoteDir) Then
                    DirAvail = True
                Else
                    DirAvail = False
                End If
            Catch ex As Exception
                MessageBox.Show(strTraderRemoteDir & " not found on server " & strServer & ".", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                DirAvail = False
            End Try
        Else : SrvAvail = False
        End If
    End Sub

    ''' <summary>
    ''' Decides what to do with the local trader copy from three facts: whether the local file
    ''' exists, SrvAvail and DirAvail. The branches are tested in order, so the second one catches a
    ''' reachable server without the remote file even when a local copy exists. The copy branches
    ''' start BkwCopy and then BkwImages, wait for each, and write the CSTrader connection string
    ''' only after both succeed; any early exit sets ExitSub for the caller.
    ''' </summary>
    Public Sub UpdTrader()
        lblStatus.Text = "Checking if trader database exists."
        Application.DoEvents()
        ' First case: no local file and no server, for example a first run away from the network;
        ' the menu is disabled because there is nothing to query.
        If My.Computer.FileSystem.FileExists(strTraderLocalDb) = False And SrvAvail = False Then
            MessageBox.Show("Database not available. Application will not run." & vbCrLf & "Connect to server's network and restart application.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            MnuMain.Enabled = False
            lblStatus.Text = "Error: Database not available. Application will not run."
            lblTraderDate.Text = "Trader Date: Not Available"
            Application.DoEvents()
            ' Offers the options dialog so the user can correct the server settings. The remote
            ' fields are then rebuilt from the newly saved SelectDB, but no copy is attempted
            ' until an update runs again.
            If MessageBox.Show("Do you want to check settings?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                SyteRoOptionsForm.ShowDialog()
                ' Execution continues after Me.Close returns, so the lines below still run;
                ' ExitSub is what stops the caller.
                If StrState = "Shutdown" Then Me.Close()
                ' The five SelectDB checks are independent If blocks; a value matching none of
                ' them leaves the remote fields unchanged.
                If My.Settings.SelectDB = "Cre@tivity" Then
                    strTraderRemoteServer = My.Settings.CreativityDBServerName
                    strTraderRemotePath = My.Settings.CreativityDBServerPath
                    strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & TraderOLD
                End If
                If My.Settings.SelectDB = "DMF" Then
                    strTraderRemoteServer = My.Settings.DmfDBServerName
                    strTraderRemotePath = My.Settings.DmfDBServerPath
                    strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & TraderDMF
                End If
                If My.Settings.SelectDB = "ART" Then
                    strTraderRemoteServer = My.Settings.ArtDBServerName
                    strTraderRemotePath = My.Settings.ArtDBServerPath
                    strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & TraderART
                End If
                If My.Settings.SelectDB = "IHK" Then
                    strTraderRemoteServer = My.Settings.IhkDBServerName
                    strTraderRemotePath = My.Settings.IhkDBServerPath
                    strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & TraderIHK
                End If
                If My.Settings.SelectDB = "AGT" Then
                    strTraderRemoteServer = My.Settings.AgtDBServerName
                    strTraderRemotePath = My.Settings.AgtDBServerPath
                    strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & TraderAGT
                End If
            End If
            ExitSub = True
            Exit Sub
        ElseIf DirAvail = False And SrvAvail = True Then
            MessageBox.Show("Server exists but Database not available. Application will not run." & vbCrLf & "Check settings and restart application.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            MnuMain.Enabled = False
            lblStatus.Text = "Error: Server exists but Database not available. Application will not run."
            lblTraderDate.Text = "Trader Date: Not Available"
            ' The menu is disabled and then enabled again before the question, so in this case the
            ' user keeps menu access while the status line still shows the error.
            MnuMain.Enabled = True
            Application.DoEvents()
            If MessageBox.Show("Do you want to check settings?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                SyteRoOptionsForm.ShowDialog()
                If StrState = "Shutdown" Then Me.Close()
                If My.Settings.SelectDB = "Cre@tivity" Then
                    strTraderRemoteServer = My.Settings.CreativityDBServerName
                    strTraderRemotePath = My.Settings.CreativityDBServerPath
                    strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & TraderOLD
                End If
                If My.Settings.SelectDB = "DMF" Then
                    strTraderRemoteServer = My.Settings.DmfDBServerName
                    strTraderRemotePath = My.Settings.DmfDBServerPath
                    strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & TraderDMF
                End If
                If My.Settings.SelectDB = "ART" Then
                    strTraderRemoteServer = My.Settings.ArtDBServerName
                    strTraderRemotePath = My.Settings.ArtDBServerPath
                    strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & TraderART
                End If
                If My.Settings.SelectDB = "IHK" Then
                    strTraderRemoteServer = My.Settings.IhkDBServerName
                    strTraderRemotePath = My.Settings.IhkDBServerPath
                    strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & TraderIHK
                End If
                If My.Settings.SelectDB = "AGT" Then
                    strTraderRemoteServer = My.Settings.AgtDBServerName
                    strTraderRemotePath = My.Settings.AgtDBServerPath
                    strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & TraderAGT
                End If
                ' Application.Restart closes this instance and starts a new one, which reads the
                ' saved settings again in Shown; the fields rebuilt above matter only until
                ' shutdown.
                Application.Restart()
            End If
            ExitSub = True
            Exit Sub
        ElseIf My.Computer.FileSystem.FileExists(strTraderLocalDb) = False And SrvAvail = True Then
            lblStatus.Text = "Creating Trader Database"
            Application.DoEvents()
            ' RunWorkerAsync returns at once. The loop keeps the UI thread pumping messages so the
            ' worker's ProgressChanged and RunWorkerCompleted handlers can run, and keeps the menu
            ' disabled in the meantime.
            BkwCopy.RunWorkerAsync()
            Do While Me.BkwCopy.IsBusy
                MnuMain.Enabled = False
                Application.DoEvents()
            Loop
            If Me.BkwCopy.IsBusy = False Then
                ' fileError is set by BkwCopy's DoWork catch when the copy throws. It is cleared
                ' here so the next update starts clean, and CSTrader is left at its previous
                ' value.
                If fileError = True Then
                    fileError = False
                    MnuMain.Enabled = True
                    Application.DoEvents()
                    ExitSub = True
                    Exit Sub
                End If
            End If
            ' Images are read from the freshly copied local file, so this worker may start only
            ' after BkwCopy has finished.
            BkwImages.RunWorkerAsync()
            Do While Me.BkwImages.IsBusy
                MnuMain.Enabled = False
                Application.DoEvents()
            Loop
            If Me.BkwImages.IsBusy = False Then
                If fileError = True Then
                    fileError = False
                    MnuMain.Enabled = True
                    Application.DoEvents()
                    ExitSub = True
                    Exit Sub
                End If
            End If
            ' CSTrader is saved only after both workers finish, so ClrStores and the reports read
            ' the new local file. On Windows, replacing backslashes with DirectorySeparatorChar
            ' leaves the path unchanged.
            My.Settings.Item("CSTrader") = "character set=WIN1251;data source=localhost;initial catalog=" + strTraderLocalDb.Replace("\", Path.DirectorySeparatorChar) + ";user id=SYSDBA;password=masterkey;server type=1;pooling=false"
            My.Settings.Save()
            strTraderLocalDbDate = My.Computer.FileSystem.GetFileInfo(strTraderLocalDb)
            lblTraderDate.Text = "Trader Date: " & strTraderLocalDbDate.LastWriteTime

        ElseIf My.Computer.FileSystem.FileExists(strTraderLocalDb) = True And SrvAvail = False Then
            My.Settings.Item("CSTrader") = "character set=WIN1251;data source=localhost;initial catalog=" + strTraderLocalDb.Replace("\", Path.DirectorySeparatorChar) + ";user id=SYSDBA;password=masterkey;server type=1;pooling=false"
            My.Settings.Save()
            strTraderLocalDbDate = My.Computer.FileSystem.GetFileInfo(strTraderLocalDb)
            lblTraderDate.Text = "Trader Date: " & strTraderLocalDbDate.LastWriteTime
        ElseIf My.Computer.FileSystem.FileExists(strTraderLocalDb) = True And SrvAvail = True Then
            strTraderLocalDbDate = My.Computer.FileSystem.GetFileInfo(strTraderLocalDb)
            If MessageBox.Show("Trader database exists with timestamp " & strTraderLocalDbDate.LastWriteTime & " Do you want to update it?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                lblStatus.Text = "Updating Trader Database"
                Application.DoEvents()
                ' The old local file is deleted before copying; if the copy then fails, no local
                ' trader file is left and CSTrader keeps its previous value.
                My.Computer.FileSystem.DeleteFile(strTraderLocalDb)
                BkwCopy.RunWorkerAsync()
                Do While Me.BkwCopy.IsBusy
                    MnuMain.Enabled = False
                    Application.DoEvents()
                Loop
                If Me.BkwCopy.IsBusy = False Then
                    If fileError = True Then
                        fileError = False
                        MnuMain.Enabled = True
                        Application.DoEvents()
                        ExitSub = True
                        Exit Sub
                    End If
                End If
                BkwImages.RunWorkerAsync()
                Do While Me.BkwImages.IsBusy
                    MnuMain.Enabled = False
                    ' Exceptions raised by message handlers during this wait are swallowed, so the
                    ' loop keeps polling until the worker stops.
                    Try : Application.DoEvents() : Catch ex As Exception : End Try
                Loop
                If Me.BkwImages.IsBusy = False Then
                    If fileError = True Then
                        fileError = False
                        MnuMain.Enabled = True
                        Application.DoEvents()
                        ExitSub = True
                        Exit Sub
                    End If
                End If
                My.Settings.Item("CSTrader") = "character set=WIN1251;data source=localhost;initial catalog=" + strTraderLocalDb.Replace("\", Path.DirectorySeparatorChar) + ";user id=SYSDBA;password=masterkey;server type=1;pooling=false"
                My.Settings.Save()
                strTraderLocalDbDate = My.Computer.FileSystem.GetFileInfo(strTraderLocalDb)
                lblTraderDate.Text = "Trader Date: " & strTraderLocalDbDate.LastWriteTime
            Else
                My.Settings.Item("CSTrader") = "character set=WIN1251;data source=localhost;initial catalog=" + strTraderLocalDb.Replace("\", Path.DirectorySeparatorChar) + ";user id=SYSDBA;password=masterkey;server type=1;pooling=false"
                My.Settings.Save()
                strTraderLocalDbDate = My.Computer.FileSystem.GetFileInfo(strTraderLocalDb)
                lblTraderDate.Text = "Trader Date: " & strTraderLocalDbDate.LastWriteTime
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds four lookup tables in the reports database from the local trader database: STORES,
    ''' SEASON, DEPARTMENT and BRANDS. All four are emptied first, then each is loaded in its own
    ''' pass that uses one read connection and one write connection. Each pass runs its query twice,
    ''' once to count rows for the progress bar and once to copy them. A failed insert ends the
    ''' whole method, so the tables of later passes stay empty.
    ''' </summary>
    Public Sub ClrStores()
        Try
            lblStatus.Text = "Clearing store data."
            Application.DoEvents()
            Dim strsname, strccname, strstoresize, strcname, stradname, strnumber, strname As String
            Dim intuid As Int16
            Dim strstatusname As String
            ' CSReports must already point at the local reports file, which AppDB sets, so
            ' ClrStores has to run after AppDB.
            Using saConn As New FbConnection(My.Settings.CSReports)
                Dim saCmd As New FbCommand
                saConn.Open()
                Try
                    saCmd.Connection = saConn
                    ' The deletes run before any load, so if a later step fails, the reports
                    ' tables hold only the rows loaded up to that point.
                    saCmd.CommandText = "delete from STORES"
                    saCmd.ExecuteNonQuery()
                    saCmd.CommandText = "delete from SEASON"
                    saCmd.ExecuteNonQuery()
                    saCmd.CommandText = "delete from DEPARTMENT"
                    saCmd.ExecuteNonQuery()
                    saCmd.CommandText = "delete from BRANDS"
                    saCmd.ExecuteNonQuery()
                Finally
                    saConn.Close()
                    saConn.Dispose()
                End Try
            End Using



            ' CSTrader is the connection string UpdTrader saves for the local trader file; it has
            ' to be set before this pass reads from it.
            Using consa As New FbConnection(My.Settings.CSTrader)
                Dim cmdsa As New FbCommand
                consa.Open()
                Try
                    cmdsa.Connection = consa
                    ' SELECT * makes the column indexes below depend on the STORES column order:
                    ' index 0 supplies the id, 1 the name and 79 the store size.
                    cmdsa.CommandText = "SELECT * FROM STORES ORDER BY ST_NAME"
                    lblStatus.Text = "Counting shop names."
                    Application.DoEvents()
                    Dim myreader As FbDataReader
                    myreader = cmdsa.ExecuteReader
                    ' Counting first lets the progress bar maximum match the number of inserts;
                    ' the second ExecuteReader on the same command then starts again from the
                    ' first row.
                    rowcount = 0
                    Do While myreader.Read
                        rowcount += 1
                    Loop
                    myreader.Close()
                    PrgMain.Maximum = rowcount
                    PrgMain.Value = 0
                    ' The countdown starts one above the row count and is decremented before it is
                    ' shown, so with 3 rows the status reads 3, 2 and then 1.
                    strMax = rowcount + 1
                    myreader = cmdsa.ExecuteReader
                    lblStatus.Text = "Loading shop data"
                    Application.DoEvents()
                    Using consb As New FbConnection(My.Settings.CSReports)
                        Dim cmdsb As New FbCommand
                        consb.Open()
                        Do While myreader.Read
                            strsname = myreader.GetString(0)
                            ' An empty value is replaced with the placeholder 0, so every inserted
                            ' row has an id, a name and a size.
                            If strsname = "" Or IsDBNull(strsname) Or IsNothing(strsname) Then
                                strsname = "0"
                            End If
                            strccname = myreader.GetString(1)
                            If strccname = "" Or IsDBNull(strccname) Or IsNothing(strccname) Then
                                strccname = "0"
                            End If
                            strstoresize = myreader.GetString(79)
                            If strstoresize = "" Or IsDBNull(strstoresize) Or IsNothing(strstoresize) Then
                                strstoresize = "0"
                            End If
                            Try
                                cmdsb.Connection = consb
                                ' Parameters are cleared and added again for each row because one
                                ' command object is reused for every insert.
                                cmdsb.CommandText = "INSERT INTO STORES (ST_ID, ST_NAME, ST_STORE_SIZE) values(@stid, @stname, @stsize)"
                                cmdsb.Parameters.Clear()
                                cmdsb.Parameters.AddWithValue("@stid", strsname)
                                cmdsb.Parameters.AddWithValue("@stname", strccname)
                                cmdsb.Parameters.AddWithValue("@stsize", strstoresize)
                                cmdsb.ExecuteNonQuery()
                                strMax -= 1
                                lblStatus.Text = strMax & " Loading shop names and data."
                                ' Both guards raise the maximum when the value would pass it,
                                ' since assigning a ProgressBar a Value above its Maximum throws.
                                If PrgMain.Value > PrgMain.Maximum Then
                                    PrgMain.Maximum = PrgMain.Value + 1
                                End If
                                PrgMain.Value += 1
                                If PrgMain.Maximum < PrgMain.Value Then PrgMain.Maximum = PrgMain.Value + 1
                                Application.DoEvents()
                            Catch ex As Exception
                                ' On a failed insert both connections are closed and the method
                                ' ends; the enclosing Finally still runs and resets the bar, the
                                ' row count and the status.
                                MessageBox.Show("Errors where detected in this line:" & vbCrLf & strsname & vbCrLf & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                myreader.Close()
                                consa.Close()
                                consa.Dispose()
                                consb.Close()
                                consb.Dispose()
                                rowcount = 0
                                PrgMain.Value = 0
                                lblStatus.Text = "Ready."
                                Application.DoEvents()
                                Exit Sub
                            End Try
                        Loop
                        myreader.Close()
                    End Using
                Finally
                    consa.Close()
                    consa.Dispose()
                    rowcount = 0
                    PrgMain.Value = 0
                    lblStatus.Text = "Ready."
                    Application.DoEvents()
                End Try
            End Using


            Using consa As New FbConnection(My.Settings.CSTrader)
                Dim cmdsa As New FbCommand
                consa.Open()
                Try
                    cmdsa.Connection = consa
                    ' Groups by category name and keeps the highest PM_CATEGORY_ID4 per name,
                    ' counting only categories whose code and type match a product's
                    ' PM_CATEGORY_ID4 and PM_CATEGORY_TYPE4; column 0 is the name and column 1 the
                    ' code.
                    cmdsa.CommandText = "SELECT CT_NAME, Max(PM_CATEGORY_ID4) AS PM_CATEGORY_ID4 FROM CATEGORY, PRODUCTS WHERE CT_CODE = PM_CATEGORY_ID4 And CT_TYPE = PM_CATEGORY_TYPE4 GROUP BY CT_NAME"
                    lblStatus.Text = "Counting seasons."
                    Application.DoEvents()
                    Dim myreader As FbDataReader
                    myreader = cmdsa.ExecuteReader
                    rowcount = 0
                    Do While myreader.Read
                        rowcount += 1
                    Loop
                    myreader.Close()
                    PrgMain.Maximum = rowcount
                    PrgMain.Value = 0
                    strMax = rowcount + 1
                    myreader = cmdsa.ExecuteReader
                    lblStatus.Text = "Loading season data"
                    Application.DoEvents()
                    Using consb As New FbConnection(My.Settings.CSReports)
                        Dim cmdsb As New FbCommand
                        consb.Open()
                        Do While myreader.Read
                            ' Columns are read in the reverse of the SELECT order. An empty code
                            ' becomes 0, and an empty name becomes No Season.
                            strcname = myreader.GetString(1)
                            If strcname = "" Or IsDBNull(strcname) Or IsNothing(strcname) Then
                                strcname = "0"
                            End If
                            stradname = myreader.GetString(0)
                            If stradname = "" Or IsDBNull(stradname) Or IsNothing(stradname) Then
                                stradname = "No Season"
                            End If
                            Try
                                cmdsb.Connection = consb
                                cmdsb.CommandText = "INSERT INTO SEASON (CT_CODE, CT_NAME) values(@ctcode, @ctname)"
                                cmdsb.Parameters.Clear()
                                cmdsb.Parameters.AddWithValue("@ctcode", strcname)
                                cmdsb.Parameters.AddWithValue("@ctname", stradname)
                                cmdsb.ExecuteNonQuery()
                                strMax -= 1
                                lblStatus.Text = strMax & " Loading season names and data."
                                PrgMain.Value += 1
                                If PrgMain.Maximum < PrgMain.Value Then PrgMain.Maximum = PrgMain.Value + 1
                                Application.DoEvents()
                            Catch ex As Exception
                                MessageBox.Show("Errors where detected in this line:" & vbCrLf & stradname & vbCrLf & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                ' This error path closes the read connection and leaves the write
                                ' connection to its Using block; the Finally below resets
                                ' rowcount.
                                myreader.Close()
                                consa.Close()
                                consa.Dispose()
                                PrgMain.Value = 0
                                lblStatus.Text = "Ready."
                                Application.DoEvents()
                                Exit Sub
                            End Try
                        Loop
                        myreader.Close()
                    End Using
                Finally
                    consa.Close()
                    consa.Dispose()
                    rowcount = 0
                    PrgMain.Value = 0
                    lblStatus.Text = "Ready."
                    Application.DoEvents()
                End Try
            End Using

            Using consa As New FbConnection(My.Settings.CSTrader)
                Dim cmdsa As New FbCommand
                consa.Open()
                Try
                    cmdsa.Connection = consa
                    ' CT_TYPE 0 selects the category rows that are loaded as departments; an empty
                    ' code becomes 000, and an empty name becomes No Department.
                    cmdsa.CommandText = "SELECT CT_CODE, CT_NAME FROM CATEGORY WHERE CT_TYPE= 0"
                    lblStatus.Text = "Counting departments."
                    Application.DoEvents()
                    Dim myreader As FbDataReader
                    myreader = cmdsa.ExecuteReader
                    rowcount = 0
                    Do While myreader.Read
                        rowcount += 1
                    Loop
                    myreader.Close()
                    PrgMain.Maximum = rowcount
                    PrgMain.Value = 0
                    strMax = rowcount + 1
                    myreader = cmdsa.ExecuteReader
                    lblStatus.Text = "Loading department data"
                    Application.DoEvents()
                    Using consb As New FbConnection(My.Settings.CSReports)
                        Dim cmdsb As New FbCommand
                        consb.Open()
                        Do While myreader.Read
                            strnumber = myreader.GetString(0)
                            If strnumber = "" Or IsDBNull(strnumber) Or IsNothing(strnumber) Then
                                strnumber = "000"
                            End If
                            strname = myreader.GetString(1)
                            If strname = "" Or IsDBNull(strname) Or IsNothing(strname) Then
                                strname = "No Department"
                            End If
                            Try
                                cmdsb.Connection = consb
                                cmdsb.CommandText = "INSERT INTO DEPARTMENT (CT_CODEDEP, CT_NAMEDEP) values(@ctcodedep, @ctnamedep)"
                                cmdsb.Parameters.Clear()
                                cmdsb.Parameters.AddWithValue("@ctcodedep", strnumber)
                                cmdsb.Parameters.AddWithValue("@ctnamedep", strname)
                                cmdsb.ExecuteNonQuery()
                                strMax -= 1
                                lblStatus.Text = strMax & " Loading department names and data."
                                PrgMain.Value += 1
                                If PrgMain.Maximum < PrgMain.Value Then PrgMain.Maximum = PrgMain.Value + 1
                                Application.DoEvents()
                            Catch ex As Exception
                                MessageBox.Show("Errors where detected in this line:" & vbCrLf & strname & vbCrLf & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                myreader.Close()
                                consa.Close()
                                consa.Dispose()
                                PrgMain.Value = 0
                                lblStatus.Text = "Ready."
                                Application.DoEvents()
                                Exit Sub
                            End Try
                        Loop
                        myreader.Close()
                    End Using
                Finally
                    consa.Close()
                    consa.Dispose()
                    rowcount = 0
                    PrgMain.Value = 0
                    lblStatus.Text = "Ready."
                    Application.DoEvents()
                End Try
            End Using
            Using consa As New FbConnection(My.Settings.CSTrader)
                Dim cmdsa As New FbCommand
                consa.Open()
                Try
                    cmdsa.Connection = consa
                    ' Brand ids are read as 16-bit integers and stored as text through CStr, so
                    ' the id 42 is inserted as the string 42; an empty brand name becomes No
                    ' Brand.
                    cmdsa.CommandText = "SELECT PB_ID, PB_NAME FROM PRODUCT_BRANDS"
                    lblStatus.Text = "Counting brands."
                    Application.DoEvents()
                    Dim myreader As FbDataReader
                    myreader = cmdsa.ExecuteReader
                    rowcount = 0
                    Do While myreader.Read
                        rowcount += 1
                    Loop
                    myreader.Close()
                    PrgMain.Maximum = rowcount
                    PrgMain.Value = 0
                    strMax = rowcount + 1
                    myreader = cmdsa.ExecuteReader
                    lblStatus.Text = "Loading brands data"
                    Application.DoEvents()
                    Using consb As New FbConnection(My.Settings.CSReports)
                        Dim cmdsb As New FbCommand
                        consb.Open()
                        Do While myreader.Read
                            intuid = myreader.GetInt16(0)
                            If Not IsNumeric(intuid) Or IsDBNull(intuid) Or IsNothing(intuid) Then
                                intuid = 0
                            End If
                            strstatusname = myreader.GetString(1)
                            If strstatusname = "" Or IsDBNull(strstatusname) Or IsNothing(strstatusname) Then
                                strstatusname = "No Brand"
                            End If
                            Try
                                cmdsb.Connection = consb
                                cmdsb.CommandText = "INSERT INTO BRANDS (PB_ID, PB_NAME) values(@pbid, @pbname)"
                                cmdsb.Parameters.Clear()
                                cmdsb.Parameters.AddWithValue("@pbid", CStr(intuid))
                                cmdsb.Parameters.AddWithValue("@pbname", strstatusname)
                                cmdsb.ExecuteNonQuery()
                                strMax -= 1
                                lblStatus.Text = strMax & " Loading brand names and data."
                                PrgMain.Value += 1
                                If PrgMain.Maximum < PrgMain.Value Then PrgMain.Maximum = PrgMain.Value + 1
                                Application.DoEvents()
                            Catch ex As Exception
                                MessageBox.Show("Errors where detected in this line:" & vbCrLf & strstatusname & vbCrLf & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                myreader.Close()
                                consa.Close()
                                consa.Dispose()
                                PrgMain.Value = 0
                                lblStatus.Text = "Ready."
                                Application.DoEvents()
                                Exit Sub
                            End Try
                        Loop
                        myreader.Close()
                    End Using
                Finally
                    consa.Close()
                    consa.Dispose()
                    rowcount = 0
                    PrgMain.Value = 0
                    lblStatus.Text = "Ready."
                    Application.DoEvents()
                End Try
            End Using
        Catch ex As Exception
            ' Any failure outside the per-row handlers ends up here. The local trader file is
            ' deleted so that the next start copies a fresh one, and the application restarts.
            MessageBox.Show("The following error occured: " & vbCrLf & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            lblStatus.Text = "Error: Parsing trader database."
            MnuMain.Enabled = False
            If My.Computer.FileSystem.FileExists(strTraderLocalDb) Then
                My.Computer.FileSystem.DeleteFile(strTraderLocalDb)
            End If
            Application.Restart()
            Exit Sub
        End Try
        ' Releases pooled Firebird connections only after all four passes succeed; the early exits
        ' above skip this call.
        FbConnection.ClearAllPools()

    End Sub

    ''' <summary>
    ''' The reports database shipped next to the executable is copied to MyDocuments\SyteRo only
    ''' when no local copy exists yet. An existing local copy and its data are kept. Both reports
    ''' connection strings always point at the local copy.
    ''' </summary>
    Private Sub AppDB()
        lblStatus.Text = "Setting up application database."
        Application.DoEvents()
        ' The source is SYTERO.FDB in the folder the executable runs from.
        strSyteRoAppDB = Application.StartupPath & "\SYTERO.FDB"
        If My.Computer.FileSystem.FileExists(strSyteRoLocalDB) Then
            My.Settings.Item("CSReports") = "character set=WIN1251;data source=localhost;initial catalog=" + strSyteRoLocalDB.Replace("\", Path.DirectorySeparatorChar) + ";user id=SYSDBA;password=masterkey;server type=1;pooling=false"
            My.Settings.Item("CSSyteRo") = "character set=WIN1251;data source=localhost;initial catalog=" + strSyteRoLocalDB.Replace("\", Path.DirectorySeparatorChar) + ";user id=SYSDBA;password=masterkey;server type=1;pooling=false"
            My.Settings.Save()
        Else
            Try
                ' Overwrite is True, but this branch runs only when no local copy exists. If the
                ' copy throws, the connection strings keep their previous values.
                My.Computer.FileSystem.CopyFile(strSyteRoAppDB, strSyteRoLocalDB, True)
                My.Settings.Item("CSReports") = "character set=WIN1251;data source=localhost;initial catalog=" + strSyteRoLocalDB.Replace("\", Path.DirectorySeparatorChar) + ";user id=SYSDBA;password=masterkey;server type=1;pooling=false"
                My.Settings.Item("CSSyteRo") = "character set=WIN1251;data source=localhost;initial catalog=" + strSyteRoLocalDB.Replace("\", Path.DirectorySeparatorChar) + ";user id=SYSDBA;password=masterkey;server type=1;pooling=false"
                My.Settings.Save()
            Catch error_ As Exception
                MessageBox.Show("Error: " & vbCrLf & error_.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        lblStatus.Text = "Ready."
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Runs before the form is shown. It selects the local trader file name, the combo entry, the
    ''' MDI background colour and the logo for the saved SelectDB value. Then, under ClickOnce
    ''' deployment only, it replaces the local reports database with a newly shipped one. It sets
    ''' AppStart first so that SelectedIndexChanged, raised by the SelectedIndex assignments here,
    ''' does not start database work before Shown runs.
    ''' </summary>
    Private Sub SyteRoMainForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        AppStart = True
        lblStatus.Text = "Please Wait..."
        Application.DoEvents()

        ' The first test uses the literal Ce@tivity, so a saved Cre@tivity value does not match it
        ' and reaches the final Else branch, which saves Cre@tivity again and selects the same
        ' local file and logo.
        If My.Settings.SelectDB = "Ce@tivity" Then
            ' Assigning SelectedIndex raises SelectedIndexChanged when the index changes; while
            ' AppStart is True that handler only updates the paths and visuals.
            ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
            strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
            strTraderLocalDb = strTraderLocalFolder & "\" & TraderOLD
            ' The MDI client area is its own control covering the form's client area, so its
            ' colour is set on it directly; the loop stops at the first MdiClient.
            For Each C In Me.Controls
                If TypeOf C Is MdiClient Then
                    C.BackColor = Color.White
                    Exit For
                End If
            Next C
            Me.BackgroundImage = My.Resources.CreativityLogo
        ElseIf My.Settings.SelectDB = "DMF" Then
            ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
            strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
            strTraderLocalDb = strTraderLocalFolder & "\" & TraderDMF
            For Each C In Me.Controls
                If TypeOf C Is MdiClient Then
                    C.BackColor = Color.FromArgb(31, 25, 25)
                    Exit For
                End If
            Next C
            Me.BackgroundImage = My.Resources.DMFLogo
        ElseIf My.Settings.SelectDB = "ART" Then
            ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
            strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
            strTraderLocalDb = strTraderLocalFolder & "\" & TraderART
            For Each C In Me.Controls
                If TypeOf C Is MdiClient Then
                    C.BackColor = Color.FromArgb(241, 248, 164)
                    Exit For
                End If
            Next C
            Me.BackgroundImage = My.Resources.ARTLogo
        ElseIf My.Settings.SelectDB = "IHK" Then
            ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
            strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
            strTraderLocalDb = strTraderLocalFolder & "\" & TraderIHK
            For Each C In Me.Controls
                If TypeOf C Is MdiClient Then
                    C.BackColor = Color.FromArgb(0, 76, 136)
                    Exit For
                End If
            Next C
            Me.BackgroundImage = My.Resources.IHKLogo
        ElseIf My.Settings.SelectDB = "AGT" Then
            ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
            strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
            strTraderLocalDb = strTraderLocalFolder & "\" & TraderAGT
            For Each C In Me.Controls
                If TypeOf C Is MdiClient Then
                    C.BackColor = Color.White
                    Exit For
                End If
            Next C
            Me.BackgroundImage = My.Resources.AGTLogo
        Else
            My.Settings.Item("SelectDB") = "Cre@tivity"
            My.Settings.Save()
            ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
            strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
            strTraderLocalDb = strTraderLocalFolder & "\" & TraderOLD
            For Each C In Me.Controls
                If TypeOf C Is MdiClient Then
                    C.BackColor = Color.White
                    Exit For
                End If
            Next C
            Me.BackgroundImage = My.Resources.CreativityLogo
        End If

        ' This block runs only under ClickOnce. When a new SYTERO.FDB ships with the
        ' application, it replaces the local reports database, after an optional backup, and then
        ' restarts.
        If (ApplicationDeployment.IsNetworkDeployed) Then
            Try
                lblStatus.Text = "Updating local database."
                Application.DoEvents()
                strSyteRoAppDB = Application.StartupPath & "\SYTERO.FDB"
                ' Without a shipped SYTERO.FDB in the startup folder, Exit Try skips the message
                ' and the restart, and startup goes on normally.
                If My.Computer.FileSystem.FileExists(strSyteRoAppDB) Then
                    If My.Computer.FileSystem.FileExists(strSyteRoLocalDB) Then
                        If MessageBox.Show("Database exists, do you want to create a backup before upgrading?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                            If My.Computer.FileSystem.DirectoryExists(strBackup) = False Then
                                lblStatus.Text = "Create backup directory."
                                Application.DoEvents()
                                My.Computer.FileSystem.CreateDirectory(strBackup)
                            End If
                            lblStatus.Text = "Backup copy file"
                            Application.DoEvents()
                            ' The backup name is SyteRo followed by the current date in the
                            ' machine's short date format with its slashes removed, so a second
                            ' backup on the same day overwrites the first.
                            My.Computer.FileSystem.CopyFile(strSyteRoLocalDB, strBackup + "\SyteRo" & Replace(Date.Now.Date, "/", "") & ".FDB", True)
                        End If
                    End If
                    lblStatus.Text = "Update copy file"
                    Application.DoEvents()
                    ' Overwrite is True, so all data in the local reports database is replaced by
                    ' the shipped file.
                    My.Computer.FileSystem.CopyFile(strSyteRoAppDB, strSyteRoLocalDB, True)
                    If System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
                        lblStatus.Text = "Update delete file"
                        Application.DoEvents()
                        ' Deleting the shipped file after copying means the next start finds
                        ' nothing to upgrade, so this block and its restart run once per new file.
                        My.Computer.FileSystem.DeleteFile(strSyteRoAppDB)
                    End If
                Else
                    Exit Try
                End If
                MessageBox.Show("Database upgrade done.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                lblStatus.Text = "Ready."
                ' Restart launches a fresh instance, which passes through this block without
                ' upgrading because the shipped file is gone.
                Application.Restart()
            Catch ex As Exception
                MessageBox.Show("The following error occured: " & vbCrLf & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Exit Try
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Runs the startup sequence once the window is visible. It rebuilds the remote and local
    ''' trader paths from the settings and asks for options when a server setting is NotSet. Then it
    ''' runs AppDB, sets the version label, creates the folders and runs NetAvailable, UpdTrader and
    ''' ClrStores. ClrStores needs both connection strings that AppDB and UpdTrader save, so the
    ''' order matters. AppStart is cleared and the menu enabled only at the very end.
    ''' </summary>
    Private Sub SyteRoMainForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        lblStatus.Text = "Setting up environment."
        Application.DoEvents()

        ' Unlike Load, this chain also loads the server name and path for the brand; for an
        ' unmatched value no branch runs and the remote fields keep their previous values.
        If My.Settings.SelectDB = "Cre@tivity" Then
            strTraderRemoteServer = My.Settings.CreativityDBServerName
            strTraderRemotePath = My.Settings.CreativityDBServerPath
            strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & "\" & TraderOLD
            strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
            strTraderLocalDb = strTraderLocalFolder & "\" & TraderOLD
            ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
            For Each C In Me.Controls
                If TypeOf C Is MdiClient Then
                    C.BackColor = Color.White
                    Exit For
                End If
            Next C
            Me.BackgroundImage = My.Resources.CreativityLogo
        ElseIf My.Settings.SelectDB = "DMF" Then
            strTraderRemoteServer = My.Settings.DmfDBServerName
            strTraderRemotePath = My.Settings.DmfDBServerPath
            strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & "\" & TraderDMF
            strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
            strTraderLocalDb = strTraderLocalFolder & "\" & TraderDMF
            ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
            For Each C In Me.Controls
                If TypeOf C Is MdiClient Then
                    C.BackColor = Color.FromArgb(31, 25, 25)
                    Exit For
                End If
            Next C
            Me.BackgroundImage = My.Resources.DMFLogo
        ElseIf My.Settings.SelectDB = "ART" Then
            strTraderRemoteServer = My.Settings.ArtDBServerName
            strTraderRemotePath = My.Settings.ArtDBServerPath
            strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & "\" & TraderART
            strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
            strTraderLocalDb = strTraderLocalFolder & "\" & TraderART
            ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
            For Each C In Me.Controls
                If TypeOf C Is MdiClient Then
                    C.BackColor = Color.FromArgb(241, 248, 164)
                    Exit For
                End If
            Next C
            Me.BackgroundImage = My.Resources.ARTLogo
        ElseIf My.Settings.SelectDB = "IHK" Then
            strTraderRemoteServer = My.Settings.IhkDBServerName
            strTraderRemotePath = My.Settings.IhkDBServerPath
            strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & "\" & TraderIHK
            strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
            strTraderLocalDb = strTraderLocalFolder & "\" & TraderIHK
            ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
            For Each C In Me.Controls
                If TypeOf C Is MdiClient Then
                    C.BackColor = Color.FromArgb(0, 76, 136)
                    Exit For
                End If
            Next C
            Me.BackgroundImage = My.Resources.IHKLogo
        ElseIf My.Settings.SelectDB = "AGT" Then
            strTraderRemoteServer = My.Settings.AgtDBServerName
            strTraderRemotePath = My.Settings.AgtDBServerPath
            strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & "\" & TraderAGT
            strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
            strTraderLocalDb = strTraderLocalFolder & "\" & TraderAGT
            ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
            For Each C In Me.Controls
                If TypeOf C Is MdiClient Then
                    C.BackColor = Color.White
                    Exit For
                End If
            Next C
            Me.BackgroundImage = My.Resources.AGTLogo
        End If

        ' A remote server or path equal to NotSet triggers the options step: either LdDefault
        ' fills in defaults or the options dialog lets the user enter values, and the chain below
        ' reloads the fields from the saved settings.
        If strTraderRemoteServer = "NotSet" Or strTraderRemotePath = "NotSet" Then
            If MessageBox.Show("Options not selected, Do you want to load the default options?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                SyteRoOptionsForm.LdDefault()
            Else
                SyteRoOptionsForm.ShowDialog()
            End If
            ' Execution continues after Me.Close returns, so the StrState test further down is
            ' what keeps the startup work from running on a closing form.
            If StrState = "Shutdown" Then Me.Close()
            If My.Settings.SelectDB = "Cre@tivity" Then
                strTraderRemoteServer = My.Settings.CreativityDBServerName
                strTraderRemotePath = My.Settings.CreativityDBServerPath
                strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & "\" & TraderOLD
                strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
                strTraderLocalDb = strTraderLocalFolder & "\" & TraderOLD
                ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
                For Each C In Me.Controls
                    If TypeOf C Is MdiClient Then
                        C.BackColor = Color.White
                        Exit For
                    End If
                Next C
                Me.BackgroundImage = My.Resources.CreativityLogo
            ElseIf My.Settings.SelectDB = "DMF" Then

                strTraderRemoteServer = My.Settings.DmfDBServerName
                strTraderRemotePath = My.Settings.DmfDBServerPath
                strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & "\" & TraderDMF
                strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
                strTraderLocalDb = strTraderLocalFolder & "\" & TraderDMF
                ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
                For Each C In Me.Controls
                    If TypeOf C Is MdiClient Then
                        C.BackColor = Color.FromArgb(31, 25, 25)
                        Exit For
                    End If
                Next C
                Me.BackgroundImage = My.Resources.DMFLogo
            ElseIf My.Settings.SelectDB = "ART" Then

                strTraderRemoteServer = My.Settings.ArtDBServerName
                strTraderRemotePath = My.Settings.ArtDBServerPath
                strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & "\" & TraderART
                strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
                strTraderLocalDb = strTraderLocalFolder & "\" & TraderART
                ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
                For Each C In Me.Controls
                    If TypeOf C Is MdiClient Then
                        C.BackColor = Color.FromArgb(241, 248, 164)
                        Exit For
                    End If
                Next C
                Me.BackgroundImage = My.Resources.ARTLogo
            ElseIf My.Settings.SelectDB = "IHK" Then

                strTraderRemoteServer = My.Settings.IhkDBServerName
                strTraderRemotePath = My.Settings.IhkDBServerPath
                strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & "\" & TraderIHK
                strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
                strTraderLocalDb = strTraderLocalFolder & "\" & TraderIHK
                ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
                For Each C In Me.Controls
                    If TypeOf C Is MdiClient Then
                        C.BackColor = Color.FromArgb(0, 76, 136)
                        Exit For
                    End If
                Next C
                Me.BackgroundImage = My.Resources.IHKLogo
            ElseIf My.Settings.SelectDB = "AGT" Then

                strTraderRemoteServer = My.Settings.AgtDBServerName
                strTraderRemotePath = My.Settings.AgtDBServerPath
                strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & "\" & TraderAGT
                strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
                strTraderLocalDb = strTraderLocalFolder & "\" & TraderAGT
                ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
                For Each C In Me.Controls
                    If TypeOf C Is MdiClient Then
                        C.BackColor = Color.White
                        Exit For
                    End If
                Next C
                Me.BackgroundImage = My.Resources.AGTLogo
            End If
        End If

        If StrState <> "Shutdown" Then
            ' AppDB runs first so that CSReports points at the local reports file before ClrStores
            ' uses it.
            AppDB()
            lblStatus.Text = "Checking IR Reports version."
            Application.DoEvents()
            Dim strver As String
            ' ClickOnce builds show the deployment version with a v prefix and other builds the
            ' assembly version with dv, so the label tells the two apart.
            If ApplicationDeployment.IsNetworkDeployed Then
                strver = String.Format("v{0}",
                         ApplicationDeployment.CurrentDeployment.CurrentVersion.ToString)
            Else
                strver = String.Format("dv{0}",
                         My.Application.Info.Version.ToString)
            End If
            lblVersion.Text = strver
            lblStatus.Text = "Ready."
            Application.DoEvents()

            lblStatus.Text = "Check if database directory exist."
            Application.DoEvents()
            Try
                ' Folder creation errors are shown but do not stop startup; later steps that write
                ' into the folder then fail on their own.
                If My.Computer.FileSystem.DirectoryExists(strTraderLocalFolder) = False Then
                    My.Computer.FileSystem.CreateDirectory(strTraderLocalFolder)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                lblStatus.Text = "Ready."
                Application.DoEvents()
                Exit Try
            End Try

            lblStatus.Text = "Checking if IR Reports directory exists and creating if needed."
            Application.DoEvents()
            Try
                If My.Computer.FileSystem.DirectoryExists(strSyteRoDir) = False Then
                    My.Computer.FileSystem.CreateDirectory(strSyteRoDir)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Exit Try
            End Try
            lblStatus.Text = "Ready."
            Application.DoEvents()

            lblStatus.Text = "Checking if Images directory exists and creating if needed."
            Application.DoEvents()
            Try
                If My.Computer.FileSystem.DirectoryExists(strImageDir) = False Then
                    My.Computer.FileSystem.CreateDirectory(strImageDir)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Exit Try
            End Try

            lblStatus.Text = "Please Wait..."
            Application.DoEvents()
            ' NetAvailable refreshes the flags immediately before UpdTrader, which branches on
            ' them.
            NetAvailable()
            Try
                UpdTrader()
                ' When UpdTrader stopped early, ClrStores is skipped, and the menu, AppStart and
                ' the progress bar stay as UpdTrader left them.
                If ExitSub = True Then
                    ExitSub = False
                    Exit Sub
                End If
            Catch error_ As Exception
                Exit Sub
            End Try
            ClrStores()
            ' From here on a change in the database combo runs the full reload in
            ' SelectedIndexChanged.
            AppStart = False
            MnuMain.Enabled = True
            PrgMain.Maximum = 100
            PrgMain.Value = 0
            rowcount = 0
            lblStatus.Text = "Ready."
            Application.DoEvents()
        End If
    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OptionsToolStripMenuItem.Click
        ' The dialog does not refresh the path fields here; only the StrState check decides
        ' whether the application closes.
        SyteRoOptionsForm.ShowDialog()
        If StrState = "Shutdown" Then Me.Close()
    End Sub

    ' Tools menu functions
    Private Sub GetTraderUpdateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GetTraderUpdateToolStripMenuItem.Click
        lblStatus.Text = "Checking if trader database exists."
        Application.DoEvents()
        Try
            NetAvailable()
            UpdTrader()
            If ExitSub = True Then
                ExitSub = False
                Exit Sub
            End If

        Catch error_ As Exception
            MessageBox.Show(error_.ToString(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            If ExitSub = True Then
                ExitSub = False
                Exit Sub
            End If
        End Try
        MnuMain.Enabled = True
        PrgMain.Value = 0
        lblStatus.Text = "Ready."
        Application.DoEvents()
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseAllToolStripMenuItem.Click
        ClsChild()
    End Sub

    ''' <summary>
    ''' Performs the same upgrade as the ClickOnce block in Load, but on demand and without a
    ''' restart. It backs up the local reports database on request, overwrites it with SYTERO.FDB
    ''' from the startup folder, and deletes the shipped file only under ClickOnce.
    ''' </summary>
    Private Sub GetReportsUpdateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GetReportsUpdateToolStripMenuItem.Click
        Try
            lblStatus.Text = "Updating local database."
            Application.DoEvents()
            strSyteRoAppDB = Application.StartupPath & "\SYTERO.FDB"
            If My.Computer.FileSystem.FileExists(strSyteRoAppDB) Then
                If My.Computer.FileSystem.FileExists(strSyteRoLocalDB) Then
                    If MessageBox.Show("Database exists, do you want to create a backup before upgrading?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                        If My.Computer.FileSystem.DirectoryExists(strBackup) = False Then
                            lblStatus.Text = "Create backup directory."
                            Application.DoEvents()
                            My.Computer.FileSystem.CreateDirectory(strBackup)
                        End If
                        lblStatus.Text = "Backup copy file"
                        Application.DoEvents()
                        My.Computer.FileSystem.CopyFile(strSyteRoLocalDB, strBackup + "\SyteRo" & Replace(Date.Now.Date, "/", "") & ".FDB", True)
                    End If
                End If
                lblStatus.Text = "Update copy file"
                Application.DoEvents()
                My.Computer.FileSystem.CopyFile(strSyteRoAppDB, strSyteRoLocalDB, True)
                If System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
                    lblStatus.Text = "Update delete file"
                    Application.DoEvents()
                    My.Computer.FileSystem.DeleteFile(strSyteRoAppDB)
                End If
            Else
                ' No shipped file in the startup folder means there is nothing to upgrade, which
                ' is also the state after an earlier upgrade deleted it.
                MessageBox.Show("Upgrade not required.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

        Catch ex As Exception
            MessageBox.Show("The following error occured: " & vbCrLf & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End Try
        ' Reached only after a successful copy; both the error path and the no-upgrade path leave
        ' through Exit Sub above.
        MessageBox.Show("Database upgrade done.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        lblStatus.Text = "Ready."
    End Sub

    ''' <summary>
    ''' Each branch maps the current brand (SelectDB) to the next one, in the order Cre@tivity, DMF, ART, IHK,
    ''' AGT and back to Cre@tivity. Only the local paths are set here. The remote paths come from
    ''' SelectedIndexChanged, which the SelectedIndex assignment raises when the index changes.
    ''' </summary>
    Private Sub SwitchDatabaseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SwitchDatabaseToolStripMenuItem.Click
        If My.Settings.SelectDB = "Cre@tivity" Then
            Me.BackgroundImage = My.Resources.DMFLogo
            My.Settings.Item("SelectDB") = "DMF"
            My.Settings.Save()
            ' This assignment raises SelectedIndexChanged, which saves the combo text as SelectDB
            ' and, outside startup, runs AppDB, NetAvailable, UpdTrader and ClrStores before the
            ' lines below execute.
            ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
            strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
            strTraderLocalDb = strTraderLocalFolder & "\" & TraderDMF
            For Each C In Me.Controls
                If TypeOf C Is MdiClient Then
                    C.BackColor = Color.FromArgb(31, 25, 25)
                    Exit For
                End If
            Next C
        ElseIf My.Settings.SelectDB = "DMF" Then
            Me.BackgroundImage = My.Resources.ARTLogo
            My.Settings.Item("SelectDB") = "ART"
            My.Settings.Save()
            ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
            strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
            strTraderLocalDb = strTraderLocalFolder & "\" & TraderART
            For Each C In Me.Controls
                If TypeOf C Is MdiClient Then
                    C.BackColor = Color.FromArgb(241, 248, 164)
                    Exit For
                End If
            Next C
        ElseIf My.Settings.SelectDB = "ART" Then
            Me.BackgroundImage = My.Resources.IHKLogo
            My.Settings.Item("SelectDB") = "IHK"
            My.Settings.Save()
            ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
            strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
            strTraderLocalDb = strTraderLocalFolder & "\" & TraderIHK
            For Each C In Me.Controls
                If TypeOf C Is MdiClient Then
                    C.BackColor = Color.FromArgb(0, 76, 136)
                    Exit For
                End If
            Next C
        ElseIf My.Settings.SelectDB = "IHK" Then
            Me.BackgroundImage = My.Resources.AGTLogo
            My.Settings.Item("SelectDB") = "AGT"
            My.Settings.Save()
            ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
            strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
            strTraderLocalDb = strTraderLocalFolder & "\" & TraderAGT
            For Each C In Me.Controls
                If TypeOf C Is MdiClient Then
                    C.BackColor = Color.White
                    Exit For
                End If
            Next C
        ElseIf My.Settings.SelectDB = "AGT" Then
            Me.BackgroundImage = My.Resources.CreativityLogo
            My.Settings.Item("SelectDB") = "Cre@tivity"
            My.Settings.Save()
            ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
            strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
            strTraderLocalDb = strTraderLocalFolder & "\" & TraderOLD
            For Each C In Me.Controls
                If TypeOf C Is MdiClient Then
                    C.BackColor = Color.White
                    Exit For
                End If
            Next C
        End If
        ' When the SelectedIndex assignment raised SelectedIndexChanged with AppStart False, that
        ' handler has already run UpdTrader and ClrStores, so this call loads the lookup tables
        ' again from the file CSTrader now names.
        ClrStores()
        MnuMain.Enabled = True
        PrgMain.Maximum = 100
        PrgMain.Value = 0
        rowcount = 0
        lblStatus.Text = "Ready."
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Handles both a user choice in the combo and SelectedIndex changes made by Load, Shown and
    ''' the switch menu. It saves the combo text as SelectDB and rebuilds the remote and local
    ''' trader paths and visuals for it. Once startup has finished, it also reloads everything in
    ''' startup order: AppDB, NetAvailable, UpdTrader and ClrStores.
    ''' </summary>
    Private Sub ToolStripDB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripDB.SelectedIndexChanged
        My.Settings.Item("SelectDB") = ToolStripDB.Text
        My.Settings.Save()
        If My.Settings.SelectDB = "Cre@tivity" Then
            strTraderRemoteServer = My.Settings.CreativityDBServerName
            strTraderRemotePath = My.Settings.CreativityDBServerPath
            strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & "\" & TraderOLD
            strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
            strTraderLocalDb = strTraderLocalFolder & "\" & TraderOLD
            ' The index found here is the one the combo already holds, so this assignment leaves
            ' SelectedIndex unchanged and raises no second event.
            ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
            For Each C In Me.Controls
                If TypeOf C Is MdiClient Then
                    C.BackColor = Color.White
                    Exit For
                End If
            Next C
            Me.BackgroundImage = My.Resources.CreativityLogo
        ElseIf My.Settings.SelectDB = "DMF" Then
            strTraderRemoteServer = My.Settings.DmfDBServerName
            strTraderRemotePath = My.Settings.DmfDBServerPath
            strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & "\" & TraderDMF
            strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
            strTraderLocalDb = strTraderLocalFolder & "\" & TraderDMF
            ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
            For Each C In Me.Controls
                If TypeOf C Is MdiClient Then
                    C.BackColor = Color.FromArgb(31, 25, 25)
                    Exit For
                End If
            Next C
            Me.BackgroundImage = My.Resources.DMFLogo
        ElseIf My.Settings.SelectDB = "ART" Then
            strTraderRemoteServer = My.Settings.ArtDBServerName
            strTraderRemotePath = My.Settings.ArtDBServerPath
            strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & "\" & TraderART
            strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
            strTraderLocalDb = strTraderLocalFolder & "\" & TraderART
            ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
            For Each C In Me.Controls
                If TypeOf C Is MdiClient Then
                    C.BackColor = Color.FromArgb(241, 248, 164)
                    Exit For
                End If
            Next C
            Me.BackgroundImage = My.Resources.ARTLogo
        ElseIf My.Settings.SelectDB = "IHK" Then
            strTraderRemoteServer = My.Settings.IhkDBServerName
            strTraderRemotePath = My.Settings.IhkDBServerPath
            strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & "\" & TraderIHK
            strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
            strTraderLocalDb = strTraderLocalFolder & "\" & TraderIHK
            ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
            For Each C In Me.Controls
                If TypeOf C Is MdiClient Then
                    C.BackColor = Color.FromArgb(0, 76, 136)
                    Exit For
                End If
            Next C
            Me.BackgroundImage = My.Resources.IHKLogo
        ElseIf My.Settings.SelectDB = "AGT" Then
            strTraderRemoteServer = My.Settings.AgtDBServerName
            strTraderRemotePath = My.Settings.AgtDBServerPath
            strTraderRemoteDir = strTraderRemoteServer & strTraderRemotePath & "\" & TraderAGT
            strTraderLocalFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\TraderDB"
            strTraderLocalDb = strTraderLocalFolder & "\" & TraderAGT
            ToolStripDB.SelectedIndex = ToolStripDB.FindStringExact(My.Settings.SelectDB)
            For Each C In Me.Controls
                If TypeOf C Is MdiClient Then
                    C.BackColor = Color.White
                    Exit For
                End If
            Next C
            Me.BackgroundImage = My.Resources.AGTLogo
        End If
        ' During startup AppStart is True, so index changes made by Load and Shown only refresh
        ' paths and visuals; Shown performs the reload itself.
        If AppStart = False Then
            AppDB()
            NetAvailable()
            UpdTrader()
            ClrStores()
        End If
        MnuMain.Enabled = True
        PrgMain.Maximum = 100
        PrgMain.Value = 0
        rowcount = 0
        lblStatus.Text = "Ready."
        Application.DoEvents()
    End Sub
#Region "BkwCopy"
    '----------------------------------| Copy trader database |----------------------------
    Private Sub BkwCopy_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BkwCopy.DoWork

        Try
            ' FileShare.ReadWrite lets the copy open the remote file while other processes hold it
            ' open for writing; the local target is created or truncated and locked with
            ' FileShare.None during the copy.
            Dim fs As FileStream = New FileStream(strTraderRemoteDir, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Dim fd As FileStream = New FileStream(strTraderLocalDb, FileMode.Create, FileAccess.Write, FileShare.None)
            ' len is one below the file length and serves both as the loop bound and as the
            ' divisor for progress; an empty file gives -1 and skips the loop.
            Dim len As Long = fs.Length - 1
            Dim data As Byte()
            ' ReDim with upper bound 4096 allocates 4097 bytes; each Read asks for at most 4096 of
            ' them.
            ReDim data(4096)
            While fs.Position < len
                If BkwCopy.CancellationPending Then
                    e.Cancel = True
                    Exit While
                End If
                ' Progress is position over len; for example, position 4096 in a 10000-byte file
                ' gives 4096 / 9999 * 100, which CInt rounds to 41.
                BkwCopy.ReportProgress(CInt(fs.Position / len * 100))
                Dim bytesread As Integer = fs.Read(data, 0, 4096)
                ' Only the bytes actually read are written, so a short final chunk is copied
                ' without padding.
                fd.Write(data, 0, bytesread)
            End While
            fd.Flush()
            fd.Close()
            fs.Close()
        Catch error_ As Exception
            ' Errors are caught here, so RunWorkerCompleted normally sees no e.Error; fileError
            ' carries the failure to UpdTrader instead.
            MessageBox.Show("The following error occurred:" & vbCrLf & error_.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            fileError = True
            Application.DoEvents()
        End Try
        ' Reporting 100 with a Cancelled state object fills the bar; ProgressChanged reads only
        ' the percentage, not the state.
        If BkwCopy.CancellationPending Then
            e.Cancel = True
            BkwCopy.ReportProgress(100, "Cancelled.")
        End If
    End Sub
    ''' <summary>
    ''' Raised on the UI thread for each ReportProgress call, so the progress bar can be set
    ''' directly.
    ''' </summary>
    Private Sub BkwCopy_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BkwCopy.ProgressChanged
        PrgMain.Value = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' Raised on the UI thread after DoWork returns. e.Error holds an exception that escaped DoWork
    ''' and e.Cancelled reflects e.Cancel; otherwise the label shows the local file's new timestamp.
    ''' </summary>
    Private Sub BkwCopy_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BkwCopy.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            fileError = True
            lblStatus.Text = "Error: " + e.Error.Message
        ElseIf e.Cancelled Then
            PrgMain.Value = 0
            lblStatus.Text = "Copy Canceled."
        Else
            ' fileError was set by DoWork's catch. The timestamp is still read, so the label shows
            ' the date of whatever local file is present.
            If fileError = True Then
                lblStatus.Text = "Error!"
                PrgMain.Value = 0
                strTraderLocalDbDate = My.Computer.FileSystem.GetFileInfo(strTraderLocalDb)
                lblTraderDate.Text = "Trader Date: " & strTraderLocalDbDate.LastWriteTime

            Else
                lblStatus.Text = "Copy complete!"
                PrgMain.Value = 0
                strTraderLocalDbDate = My.Computer.FileSystem.GetFileInfo(strTraderLocalDb)
                lblTraderDate.Text = "Trader Date: " & strTraderLocalDbDate.LastWriteTime
                lblStatus.Text = "Ready."
            End If
        End If
    End Sub
#End Region

#Region "Bkw_Images"
    ''' <summary>
    ''' Runs on a worker thread against the freshly copied local trader file. It writes each
    ''' PRODUCT_IMAGES blob to the images folder as the product code plus .jpg, keeps files already
    ''' on disk, and finally deletes every zero-length file in that folder. Label updates go through
    ''' Me.Invoke because controls belong to the UI thread.
    ''' </summary>
    Private Sub BkwImages_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BkwImages.DoWork
        ' Create image files that do not exist yet.

        Dim con As FbConnection = New FbConnection
        Dim cmd As FbCommand = New FbCommand
        Dim strSql As String
        Dim strConnect As String
        Dim myreader As FbDataReader
        Dim filename As String
        Dim filePath As String
        Dim FileNum As Integer = 0

        '***
        '*** Connect to firebird
        '***
        Me.Invoke(Sub() lblStatus.Text = "Connect to firebird.")
        ' Built here from strTraderLocalDb rather than read from CSTrader, because UpdTrader saves
        ' CSTrader only after this worker has finished.
        strConnect = "character set=WIN1251;data source=localhost;initial catalog=" + strTraderLocalDb.Replace("\", Path.DirectorySeparatorChar) + ";user id=SYSDBA;password=masterkey;Server Type=1;pooling=false"
        con.ConnectionString = strConnect
        ' The open and the query are outside any Try, so a connection or SQL failure ends DoWork
        ' and reaches RunWorkerCompleted as e.Error.
        con.Open()

        strSql = "SELECT PI_PRODUCTCODE, PI_IMAGE FROM PRODUCT_IMAGES"
        cmd.Connection = con
        cmd.CommandText = strSql
        myreader = cmd.ExecuteReader

        Me.Invoke(Sub() lblStatus.Text = "Creating images:")

        Do While myreader.Read
            If Me.BkwImages.CancellationPending Then
                e.Cancel = True
                Exit Do
            End If
            filename = myreader("PI_PRODUCTCODE").ToString() + ".jpg"
            ' A slash in a product code would be taken as a folder separator, so it becomes a
            ' dash: the code AB/12 is written as AB-12.jpg.
            If filename.Contains("/") Then filename = Replace(filename, "/", "-")
            filePath = Path.Combine(strImageDir, filename)

            ' The status text is built as a finished string first, so the Invoke delegate only
            ' copies it into the label.
            Dim imageStatus As String = "Creating images: " + myreader("PI_PRODUCTCODE").ToString() + ".jpg"
            Me.Invoke(Sub() lblStatus.Text = imageStatus)
            ' Existing files are left as they are, so an image that changed in the database is
            ' written only after its file has been removed.
            If Not File.Exists(filePath) Then
                Using fs As New FileStream(filePath, FileMode.Create)
                    ' A row without image data still creates the file, left empty; the cleanup
                    ' after the loop deletes such files, so they are tried again on the next run.
                    If Not IsDBNull(myreader("PI_IMAGE")) Then
                        Dim img As Byte()
                        img = CType(myreader("PI_IMAGE"), Byte())
                        fs.Write(img, 0, img.Length)
                    End If
                End Using
            End If

            ' FileNum counts up to PrgMain.Maximum and then wraps to 1, so the bar cycles instead
            ' of showing a percentage; with Maximum 100, file 100 is followed by 1.
            If FileNum <= PrgMain.Maximum - 1 Then
                FileNum = FileNum + 1
                Me.BkwImages.ReportProgress(FileNum)
            Else
                FileNum = 1
                Me.BkwImages.ReportProgress(FileNum)
            End If
        Loop

        myreader.Close()
        con.Close()
        con.Dispose()
        cmd.Dispose()

        ' Every zero-length file in the folder is removed, including files from earlier runs and
        ' other brands, since all brands share the folder.
        Dim dirInfo As DirectoryInfo = New DirectoryInfo(strImageDir)
        For Each imageFile As FileInfo In dirInfo.GetFiles()
            If imageFile.Length = 0 Then
                imageFile.Delete()
            End If
        Next


        If Me.BkwImages.CancellationPending Then
            e.Cancel = True
            Me.BkwImages.ReportProgress(100, "Cancelled.")
        End If
    End Sub

    ''' <summary>
    ''' Receives the wrapping file counter, not a percentage, and sets it as the bar value on the UI
    ''' thread.
    ''' </summary>
    Private Sub BkwImages_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BkwImages.ProgressChanged
        Me.PrgMain.Value = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' On success the Trader Date label shows the local file's timestamp again; on error fileError
    ''' is set for UpdTrader to check after its wait loop.
    ''' </summary>
    Private Sub BkwImages_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BkwImages.RunWorkerCompleted
        If (e.Error IsNot Nothing) Then
            MessageBox.Show(e.Error.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            fileError = True
            Me.lblStatus.Text = "Error: " + e.Error.Message
        ElseIf (e.Cancelled) Then
            Me.PrgMain.Value = 0
            Me.lblStatus.Text = "Image Update Canceled."
        Else
            Me.lblStatus.Text = "Image Update complete!"
            PrgMain.Value = 0
            strTraderLocalDbDate = My.Computer.FileSystem.GetFileInfo(strTraderLocalDb)
            lblTraderDate.Text = "Trader Date: " & strTraderLocalDbDate.LastWriteTime
            lblStatus.Text = "Ready."
        End If
    End Sub

#End Region

#Region "ReportsMenu"
    ''' <summary>
    ''' Each report handler stores the report form's name in RepChoice and then shows the selection
    ''' form as an MDI child of this window. The selection form is the default instance, so repeated
    ''' clicks reuse one window.
    ''' </summary>
    Private Sub MarkdownReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarkdownReportToolStripMenuItem.Click
        RepChoice = "SyteRoMarkdownReportForm"

        SyteRoSelectionForm.MdiParent = Me
        SyteRoSelectionForm.Show()

    End Sub

    Private Sub SalesMarginByStoreToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalesMarginByStoreToolStripMenuItem.Click
        RepChoice = "SyteRoSalesMarginByStoreReportForm"

        SyteRoSelectionForm.MdiParent = Me
        SyteRoSelectionForm.Show()
    End Sub

    Private Sub SalesMarginByDepartmentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalesMarginByDepartmentToolStripMenuItem.Click
        RepChoice = "SyteRoSalesMarginByDepartmentReportForm"

        SyteRoSelectionForm.MdiParent = Me
        SyteRoSelectionForm.Show()
    End Sub

    ''' <summary>
    ''' Repaints the whole form on resize so the background logo is redrawn for the new size.
    ''' </summary>
    Private Sub SyteRoMainForm_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        Me.Refresh()
    End Sub

    Private Sub AirtimeReorderReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AirtimeReorderReportToolStripMenuItem.Click
        RepChoice = "SyteRoAirtimeReorderReportForm"

        SyteRoSelectionForm.MdiParent = Me
        SyteRoSelectionForm.Show()
    End Sub

    Private Sub SalesMarginBySeasonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalesMarginBySeasonToolStripMenuItem.Click
        RepChoice = "SyteRoSalesMarginBySeasonReportForm"

        SyteRoSelectionForm.MdiParent = Me
        SyteRoSelectionForm.Show()
    End Sub

    Private Sub SalesComparisonReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalesComparisonReportToolStripMenuItem.Click
        RepChoice = "SyteRoSalesComparisonReportForm"

        SyteRoSelectionForm.MdiParent = Me
        SyteRoSelectionForm.Show()
    End Sub

    Private Sub Inventory123ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Inventory123ToolStripMenuItem.Click
        RepChoice = "SyteRoInventory123ReportForm"

        SyteRoSelectionForm.MdiParent = Me
        SyteRoSelectionForm.Show()
    End Sub

    Private Sub InventoryGlobalReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InventoryGlobalReportToolStripMenuItem.Click
        RepChoice = "SyteRoInventoryGlobalReportForm"

        SyteRoSelectionForm.MdiParent = Me
        SyteRoSelectionForm.Show()
    End Sub

    Private Sub InventoryGlobalSOHReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InventoryGlobalSOHReportToolStripMenuItem.Click
        RepChoice = "SyteRoInventoryGlobalSOHReportForm"

        SyteRoSelectionForm.MdiParent = Me
        SyteRoSelectionForm.Show()
    End Sub

    ''' <summary>
    ''' This handler and the product listing handler open their report form directly instead of the
    ''' selection form, though RepChoice is still set.
    ''' </summary>
    Private Sub UEProductListingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UEProductListingToolStripMenuItem.Click
        RepChoice = "SyteRoUEProductListingReportForm"

        SyteRoUEProductListingReportForm.MdiParent = Me
        SyteRoUEProductListingReportForm.Show()
    End Sub

    Private Sub InventoryTopSellersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InventoryTopSellersToolStripMenuItem.Click
        RepChoice = "SyteRoInventoryTopSellersReportForm"

        SyteRoSelectionForm.MdiParent = Me
        SyteRoSelectionForm.Show()
    End Sub

    Private Sub UEPriceDiscountOverrideReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UEPriceDiscountOverrideReportToolStripMenuItem.Click
        RepChoice = "SyteRoUEPriceAndDiscountOverrideReportForm"

        SyteRoSelectionForm.MdiParent = Me
        SyteRoSelectionForm.Show()
    End Sub

    ''' <summary>
    ''' Opens the product listing report form directly as an MDI child, after recording its name in
    ''' RepChoice like the other handlers.
    ''' </summary>
    Private Sub ProductListingReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProductListingReportToolStripMenuItem.Click
        RepChoice = "SyteRoProductListingReportForm"

        SyteRoProductListingReportForm.MdiParent = Me
        SyteRoProductListingReportForm.Show()
    End Sub

    Private Sub InventoryReplenishmentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InventoryReplenishmentToolStripMenuItem.Click
        RepChoice = "SyteRoInventoryReplenishmentReportForm"

        SyteRoSelectionForm.MdiParent = Me
        SyteRoSelectionForm.Show()
    End Sub

    Private Sub SalesComparisonByDepartmentReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalesComparisonByDepartmentReportToolStripMenuItem.Click
        RepChoice = "SyteRoSalesComparisonByDepReportForm"

        SyteRoSelectionForm.MdiParent = Me
        SyteRoSelectionForm.Show()
    End Sub

    Private Sub MarkdownBySupplierReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarkdownBySupplierReportToolStripMenuItem.Click
        RepChoice = "SyteRoMarkdownSupReportForm"

        SyteRoSelectionForm.MdiParent = Me
        SyteRoSelectionForm.Show()
    End Sub

    Private Sub SalesMarginBySeasonByStoreToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalesMarginBySeasonByStoreToolStripMenuItem.Click
        RepChoice = "SyteRoSalesMarginBySeasonByStoreReportForm"

        SyteRoSelectionForm.MdiParent = Me
        SyteRoSelectionForm.Show()
    End Sub

    Private Sub MarkdownStockOnHandToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarkdownStockOnHandToolStripMenuItem.Click
        RepChoice = "SyteRoMarkdownSOHReportForm"

        SyteRoSelectionForm.MdiParent = Me
        SyteRoSelectionForm.Show()
    End Sub

    Private Sub SalesByItemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalesByItemToolStripMenuItem.Click
        RepChoice = "SyteRoSalesByItemReportForm"

        SyteRoSelectionForm.MdiParent = Me
        SyteRoSelectionForm.Show()
    End Sub

    Private Sub SalesBySupplierToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalesBySupplierToolStripMenuItem.Click
        RepChoice = "SyteRoSalesBySupplierReportForm"

        SyteRoSelectionForm.MdiParent = Me
        SyteRoSelectionForm.Show()
    End Sub

    Private Sub FootcountToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FootcountToolStripMenuItem.Click
        RepChoice = "SyteRoFootcountReportForm"

        SyteRoSelectionForm.MdiParent = Me
        SyteRoSelectionForm.Show()
    End Sub

    Private Sub InventoryByValueByQuantityToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InventoryByValueByQuantityToolStripMenuItem.Click
        RepChoice = "SyteRoInventoryByValueByQtyReportForm"

        SyteRoSelectionForm.MdiParent = Me
        SyteRoSelectionForm.Show()
    End Sub
#End Region

End Class
