''' <summary>
''' Lets the user pick a server name and a database folder for each of five databases (Creativity,
''' Dmf, Art, Ihk and Agt) and keeps them in ten matching My.Settings entries, where the value
''' "NotSet" marks an entry that has never been configured. On load, each setting other than
''' "NotSet" is copied into its text box. Every browse button goes through GetNetworkFolders and
''' then trims the picked UNC path. A name button keeps only "\\host" and a path button keeps only
''' the part after the host, so joining the two gives back the picked location. ButSave and
''' LdDefault write the boxes back and persist them with My.Settings.Save, while ButClose will not
''' close the form while any pair is blank or unset.
''' </summary>
Public Class SyteRoOptionsForm

    ''' <summary>
    ''' Shows the given dialog and returns the chosen folder, or an empty string when the user
    ''' cancels. Every browse handler below treats that empty result as "nothing selected". The
    ''' function is Shared, so it touches no control of the form and works only through the dialog
    ''' it is handed.
    ''' </summary>
    Shared Function GetNetworkFolders(ByVal oFolderBrowserDialog As FolderBrowserDialog) As String
        Dim dialogType As Type = oFolderBrowserDialog.GetType()
        ' Looks up the dialog's non-public instance field "rootFolder" by reflection. The public
        ' RootFolder property is not used here, because the value below is written straight into
        ' that field.
        Dim field As System.Reflection.FieldInfo = dialogType.GetField("rootFolder", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
        ' The raw value is written into the field directly, so the browser opens at that special
        ' folder. Unix has no such folder, so there the browser keeps its default root.
        If Environment.OSVersion.Platform <> PlatformID.Unix Then field.SetValue(oFolderBrowserDialog, CType(18, Environment.SpecialFolder))
        ' Only an OK result yields a path. Cancel, or closing the dialog, falls through to the
        ' empty-string branch.
        If oFolderBrowserDialog.ShowDialog = DialogResult.OK Then
            ' A share picked on Unix as /host/share/... is handed on as \\host\share\..., the form the callers parse.
            If oFolderBrowserDialog.SelectedPath.StartsWith("/") Then Return "\" & oFolderBrowserDialog.SelectedPath.Replace("/", "\")
            ' On Windows the path is returned as the dialog gives it, for example "\\srv\share\db"
            ' for a folder on a network share.
            Return oFolderBrowserDialog.SelectedPath
        Else
            ' Callers put this empty string straight into their text box, so a cancelled browse
            ' wipes the box's earlier value.
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Fills every blank server name or path box with a fixed default, copies all ten boxes into
    ''' My.Settings, and then saves. A box that already holds text keeps it, so "default values"
    ''' only replace the empty ones. For example, a Dmf name box showing "\\srvA" stays "\\srvA" and
    ''' is saved unchanged.
    ''' </summary>
    Public Sub LdDefault()
        If txtCreativityDBServerPath.Text <> "" Then
            My.Settings("CreativityDBServerPath") = txtCreativityDBServerPath.Text
        Else
            ' All five path defaults are the same folder. They start with "\" and carry no host,
            ' the same form the path browse handlers produce.
            txtCreativityDBServerPath.Text = "\Firebird\Firebird_1_5"
            My.Settings("CreativityDBServerPath") = txtCreativityDBServerPath.Text
        End If

        If txtCreativityDBServerName.Text <> "" Then
            My.Settings("CreativityDBServerName") = txtCreativityDBServerName.Text
        Else
            ' The name defaults carry the leading "\\" that the name browse handlers also add, so
            ' a default looks like a browsed server name.
            txtCreativityDBServerName.Text = "\\dbhost1.example"
            My.Settings("CreativityDBServerName") = txtCreativityDBServerName.Text
        End If

        If txtDmfDBServerPath.Text <> "" Then
            My.Settings("DmfDBServerPath") = txtDmfDBServerPath.Text
        Else
            txtDmfDBServerPath.Text = "\Firebird\Firebird_1_5"
            My.Settings("DmfDBServerPath") = txtDmfDBServerPath.Text
        End If

        If txtDmfDBServerName.Text <> "" Then
            My.Settings("DmfDBServerName") = txtDmfDBServerName.Text
        Else
            txtDmfDBServerName.Text = "\\dbhost2.example"
            My.Settings("DmfDBServerName") = txtDmfDBServerName.Text
        End If

        If txtArtDBServerPath.Text <> "" Then
            My.Settings("ArtDBServerPath") = txtArtDBServerPath.Text
        Else
            txtArtDBServerPath.Text = "\Firebird\Firebird_1_5"
            My.Settings("ArtDBServerPath") = txtArtDBServerPath.Text
        End If

        If txtArtDBServerName.Text <> "" Then
            My.Settings("ArtDBServerName") = txtArtDBServerName.Text
        Else
            txtArtDBServerName.Text = "\\dbhost3.example"
            My.Settings("ArtDBServerName") = txtArtDBServerName.Text
        End If

        If txtIhkDBServerPath.Text <> "" Then
            My.Settings("IhkDBServerPath") = txtIhkDBServerPath.Text
        Else
            txtIhkDBServerPath.Text = "\Firebird\Firebird_1_5"
            My.Settings("IhkDBServerPath") = txtIhkDBServerPath.Text
        End If

        If txtIhkDBServerName.Text <> "" Then
            My.Settings("IhkDBServerName") = txtIhkDBServerName.Text
        Else
            ' Ihk uses the same default server as Dmf, and Agt below uses the same one as Art.
            txtIhkDBServerName.Text = "\\dbhost2.example"
            My.Settings("IhkDBServerName") = txtIhkDBServerName.Text
        End If

        If txtAgtDBServerPath.Text <> "" Then
            My.Settings("AgtDBServerPath") = txtAgtDBServerPath.Text
        Else
            txtAgtDBServerPath.Text = "\Firebird\Firebird_1_5"
            My.Settings("AgtDBServerPath") = txtAgtDBServerPath.Text
        End If

        If txtAgtDBServerName.Text <> "" Then
            My.Settings("AgtDBServerName") = txtAgtDBServerName.Text
        Else
            txtAgtDBServerName.Text = "\\dbhost3.example"
            My.Settings("AgtDBServerName") = txtAgtDBServerName.Text
        End If
        ' One Save after all ten assignments persists them together. The browse handlers only
        ' change My.Settings in memory and never call Save themselves.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Browses for a network folder and keeps only its host as the Creativity server name. The four
    ''' other name handlers below repeat these steps for their own box and setting.
    ''' </summary>
    Private Sub ButCreativityDBServerName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCreativityDBServerName.Click

        Dim myString As String
        Dim myFolderBrowser As FolderBrowserDialog = New FolderBrowserDialog
        ' The raw pick goes into the box first. On cancel the box becomes empty, which removes any
        ' earlier name and leads to the error branch.
        txtCreativityDBServerName.Text = GetNetworkFolders(myFolderBrowser)

        If txtCreativityDBServerName.Text <> "" Then
            ' Removes every "\\" pair, not just the leading one, so "\\srv\share\db" becomes
            ' "srv\share\db" before the host is cut out.
            myString = Replace(txtCreativityDBServerName.Text, "\\", "")
            ' Keeps the text up to the first remaining backslash, so "srv\share\db" becomes "srv".
            ' A bare host with no further "\" is kept whole.
            myString = Strings.Left(myString, InStr(myString & "\", "\") - 1)
            ' Puts the UNC prefix back, giving "\\srv" in the example above.
            myString = "\\" + myString
            txtCreativityDBServerName.Text = myString
            ' The setting changes in memory only. It reaches disk when ButSave or LdDefault calls
            ' My.Settings.Save.
            My.Settings("CreativityDBServerName") = txtCreativityDBServerName.Text
        Else
            ' The box is left empty and gets focus, so the user can type a name or browse again.
            MessageBox.Show("Creativity database server not selected. Please try again.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            txtCreativityDBServerName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the Creativity name handler, applied to the Dmf box and setting.
    ''' </summary>
    Private Sub ButDmfDBServerName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDmfDBServerName.Click

        Dim myString As String
        Dim myFolderBrowser As FolderBrowserDialog = New FolderBrowserDialog
        txtDmfDBServerName.Text = GetNetworkFolders(myFolderBrowser)

        ' An empty result here always means the dialog was cancelled, since GetNetworkFolders
        ' returns "" only in that case.
        If txtDmfDBServerName.Text <> "" Then
            myString = Replace(txtDmfDBServerName.Text, "\\", "")
            myString = Strings.Left(myString, InStr(myString & "\", "\") - 1)
            myString = "\\" + myString
            txtDmfDBServerName.Text = myString
            My.Settings("DmfDBServerName") = txtDmfDBServerName.Text
        Else
            MessageBox.Show("Dmf database server not selected. Please try again.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            txtDmfDBServerName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the Creativity name handler, applied to the Art box and setting.
    ''' </summary>
    Private Sub ButArtDBServerName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButArtDBServerName.Click

        Dim myString As String
        Dim myFolderBrowser As FolderBrowserDialog = New FolderBrowserDialog
        txtArtDBServerName.Text = GetNetworkFolders(myFolderBrowser)

        If txtArtDBServerName.Text <> "" Then
            myString = Replace(txtArtDBServerName.Text, "\\", "")
            myString = Strings.Left(myString, InStr(myString & "\", "\") - 1)
            myString = "\\" + myString
            txtArtDBServerName.Text = myString
            My.Settings("ArtDBServerName") = txtArtDBServerName.Text
        Else
            MessageBox.Show("Art database server not selected. Please try again.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            txtArtDBServerName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the Creativity name handler, applied to the Ihk box and setting.
    ''' </summary>
    Private Sub ButIhkDBServerName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButIhkDBServerName.Click

        Dim myString As String
        Dim myFolderBrowser As FolderBrowserDialog = New FolderBrowserDialog
        txtIhkDBServerName.Text = GetNetworkFolders(myFolderBrowser)

        If txtIhkDBServerName.Text <> "" Then
            myString = Replace(txtIhkDBServerName.Text, "\\", "")
            myString = Strings.Left(myString, InStr(myString & "\", "\") - 1)
            myString = "\\" + myString
            txtIhkDBServerName.Text = myString
            My.Settings("IhkDBServerName") = txtIhkDBServerName.Text
        Else
            MessageBox.Show("Ihk database server not selected. Please try again.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            txtIhkDBServerName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the Creativity name handler, applied to the Agt box and setting.
    ''' </summary>
    Private Sub ButAgtDBServerName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAgtDBServerName.Click

        Dim myString As String
        Dim myFolderBrowser As FolderBrowserDialog = New FolderBrowserDialog
        txtAgtDBServerName.Text = GetNetworkFolders(myFolderBrowser)

        If txtAgtDBServerName.Text <> "" Then
            myString = Replace(txtAgtDBServerName.Text, "\\", "")
            myString = Strings.Left(myString, InStr(myString & "\", "\") - 1)
            myString = "\\" + myString
            txtAgtDBServerName.Text = myString
            My.Settings("AgtDBServerName") = txtAgtDBServerName.Text
        Else
            MessageBox.Show("Agt database server not selected. Please try again.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            txtAgtDBServerName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Browses for a folder and keeps the part after the host as the Creativity path. The
    ''' Creativity server name box must not be empty. The four other path handlers below follow the
    ''' same steps.
    ''' </summary>
    Private Sub ButCreativityDBServerPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCreativityDBServerPath.Click

        Dim myString As String
        Dim myFolderBrowser As FolderBrowserDialog = New FolderBrowserDialog
        ' The box is overwritten before either check runs, which is why both error branches clear
        ' it again.
        txtCreativityDBServerPath.Text = GetNetworkFolders(myFolderBrowser)

        ' This check runs after browsing. With no server name, the pick is discarded and focus
        ' moves to the name box instead.
        If txtCreativityDBServerName.Text <> "" Then
            ' A usable pick must still contain a "\" once the "\\" pairs are gone, so it needs a
            ' folder below the host. For example, "\\srv" becomes "srv" and fails, while
            ' "\\srv\share" passes. AndAlso skips the InStr test when the dialog was cancelled.
            If txtCreativityDBServerPath.Text <> "" AndAlso InStr(Replace(txtCreativityDBServerPath.Text, "\\", ""), "\") > 0 Then
                myString = Replace(txtCreativityDBServerPath.Text, "\\", "")
                ' Mid starts at the first "\" and keeps that backslash, so "srv\share\db" becomes
                ' "\share\db".
                myString = Mid(myString, InStr(myString, "\"))
                txtCreativityDBServerPath.Text = myString
                My.Settings("CreativityDBServerPath") = txtCreativityDBServerPath.Text
            Else
                MessageBox.Show("Database path not selected. Please try again.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                ' Clears whatever the dialog returned, so no unusable value stays in the box.
                txtCreativityDBServerPath.Text = ""
                txtCreativityDBServerPath.Focus()
            End If
        Else
            MessageBox.Show("Creativity database server not selected. Please try again.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            txtCreativityDBServerPath.Text = ""
            ' Focus goes to the missing server name, not to the path box.
            txtCreativityDBServerName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the Creativity path handler, applied to the Dmf boxes and setting.
    ''' </summary>
    Private Sub ButDmfDBServerPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDmfDBServerPath.Click

        Dim myString As String
        Dim myFolderBrowser As FolderBrowserDialog = New FolderBrowserDialog
        txtDmfDBServerPath.Text = GetNetworkFolders(myFolderBrowser)

        If txtDmfDBServerName.Text <> "" Then
            If txtDmfDBServerPath.Text <> "" AndAlso InStr(Replace(txtDmfDBServerPath.Text, "\\", ""), "\") > 0 Then
                myString = Replace(txtDmfDBServerPath.Text, "\\", "")
                myString = Mid(myString, InStr(myString, "\"))
                txtDmfDBServerPath.Text = myString
                My.Settings("DmfDBServerPath") = txtDmfDBServerPath.Text
            Else
                MessageBox.Show("Dmf database path not selected. Please try again.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                txtDmfDBServerPath.Text = ""
                txtDmfDBServerPath.Focus()
            End If
        Else
            MessageBox.Show("Dmf database server not selected. Please try again.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            txtDmfDBServerPath.Text = ""
            txtDmfDBServerName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the Creativity path handler, applied to the Art boxes and setting.
    ''' </summary>
    Private Sub ButArtDBServerPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButArtDBServerPath.Click

        Dim myString As String
        Dim myFolderBrowser As FolderBrowserDialog = New FolderBrowserDialog
        txtArtDBServerPath.Text = GetNetworkFolders(myFolderBrowser)

        If txtArtDBServerName.Text <> "" Then
            If txtArtDBServerPath.Text <> "" AndAlso InStr(Replace(txtArtDBServerPath.Text, "\\", ""), "\") > 0 Then
                myString = Replace(txtArtDBServerPath.Text, "\\", "")
                myString = Mid(myString, InStr(myString, "\"))
                txtArtDBServerPath.Text = myString
                My.Settings("ArtDBServerPath") = txtArtDBServerPath.Text
            Else
                MessageBox.Show("Art database path not selected. Please try again.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                txtArtDBServerPath.Text = ""
                txtArtDBServerPath.Focus()
            End If
        Else
            MessageBox.Show("Art database server not selected. Please try again.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            txtArtDBServerPath.Text = ""
            txtArtDBServerName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the Creativity path handler, applied to the Ihk boxes and setting.
    ''' </summary>
    Private Sub ButIhkDBServerPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButIhkDBServerPath.Click

        Dim myString As String
        Dim myFolderBrowser As FolderBrowserDialog = New FolderBrowserDialog
        txtIhkDBServerPath.Text = GetNetworkFolders(myFolderBrowser)

        If txtIhkDBServerName.Text <> "" Then
            If txtIhkDBServerPath.Text <> "" AndAlso InStr(Replace(txtIhkDBServerPath.Text, "\\", ""), "\") > 0 Then
                myString = Replace(txtIhkDBServerPath.Text, "\\", "")
                myString = Mid(myString, InStr(myString, "\"))
                txtIhkDBServerPath.Text = myString
                My.Settings("IhkDBServerPath") = txtIhkDBServerPath.Text
            Else
                MessageBox.Show("Ihk database path not selected. Please try again.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                txtIhkDBServerPath.Text = ""
                txtIhkDBServerPath.Focus()
            End If
        Else
            MessageBox.Show("Ihk database server not selected. Please try again.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            txtIhkDBServerPath.Text = ""
            txtIhkDBServerName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the Creativity path handler, applied to the Agt boxes and setting.
    ''' </summary>
    Private Sub ButAgtDBServerPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAgtDBServerPath.Click

        Dim myString As String
        Dim myFolderBrowser As FolderBrowserDialog = New FolderBrowserDialog
        txtAgtDBServerPath.Text = GetNetworkFolders(myFolderBrowser)

        If txtAgtDBServerName.Text <> "" Then
            If txtAgtDBServerPath.Text <> "" AndAlso InStr(Replace(txtAgtDBServerPath.Text, "\\", ""), "\") > 0 Then
                myString = Replace(txtAgtDBServerPath.Text, "\\", "")
                myString = Mid(myString, InStr(myString, "\"))
                txtAgtDBServerPath.Text = myString
                My.Settings("AgtDBServerPath") = txtAgtDBServerPath.Text
            Else
                MessageBox.Show("Agt database path not selected. Please try again.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                txtAgtDBServerPath.Text = ""
                txtAgtDBServerPath.Focus()
            End If
        Else
            MessageBox.Show("Agt database server not selected. Please try again.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            txtAgtDBServerPath.Text = ""
            txtAgtDBServerName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Closes the form only when all ten boxes are filled and none of the ten stored settings is
    ''' still "NotSet". A value that was only typed into a box leaves its setting unchanged, so it
    ''' can still fail this test until it is browsed or saved.
    ''' </summary>
    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClose.Click
        ' Or evaluates every operand, so all twenty tests run even after one is true. The result
        ' is the same as it would be with OrElse.
        If txtCreativityDBServerName.Text = "" Or My.Settings.CreativityDBServerName = "NotSet" _
               Or txtCreativityDBServerPath.Text = "" Or My.Settings.CreativityDBServerPath = "NotSet" Or _
               txtDmfDBServerName.Text = "" Or My.Settings.DmfDBServerName = "NotSet" _
               Or txtDmfDBServerPath.Text = "" Or My.Settings.DmfDBServerPath = "NotSet" Or _
               txtArtDBServerName.Text = "" Or My.Settings.ArtDBServerName = "NotSet" _
               Or txtArtDBServerPath.Text = "" Or My.Settings.ArtDBServerPath = "NotSet" Or _
               txtIhkDBServerName.Text = "" Or My.Settings.IhkDBServerName = "NotSet" _
               Or txtIhkDBServerPath.Text = "" Or My.Settings.IhkDBServerPath = "NotSet" Or _
               txtAgtDBServerName.Text = "" Or My.Settings.AgtDBServerName = "NotSet" Or _
               txtAgtDBServerPath.Text = "" Or My.Settings.AgtDBServerPath = "NotSet" Then
            MessageBox.Show("Server/path not selected. Program will now close.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' Instead of closing this form, sets SyteRoMainForm's shared StrState to "Shutdown",
            ' as the message announces.
            SyteRoMainForm.StrState = "Shutdown"
        Else
            ' This point is reached only when every pair is filled in and stored.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Checks the five name/path pairs in order and stops at the first incomplete one, focusing its
    ''' name box and saving nothing. Only when all five pass are the ten boxes written to
    ''' My.Settings, saved, and the form closed.
    ''' </summary>
    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
        If txtCreativityDBServerName.Text = "" Or txtCreativityDBServerPath.Text = "" Then
            MessageBox.Show("Creativity Server/path not selected. Please select server before running any scans.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            txtCreativityDBServerName.Focus()
            Exit Sub
        End If
        If txtDmfDBServerName.Text = "" Or txtDmfDBServerPath.Text = "" Then
            MessageBox.Show("Dmf Server/path not selected. Please select server before running any scans.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            txtDmfDBServerName.Focus()
            Exit Sub
        End If
        If txtArtDBServerName.Text = "" Or txtArtDBServerPath.Text = "" Then
            MessageBox.Show("Art Server/path not selected. Please select server before running any scans.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            txtArtDBServerName.Focus()
            Exit Sub
        End If
        If txtIhkDBServerName.Text = "" Or txtIhkDBServerPath.Text = "" Then
            MessageBox.Show("Ihk Server/path not selected. Please select server before running any scans.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            txtIhkDBServerName.Focus()
            Exit Sub
        End If
        If txtAgtDBServerName.Text = "" Or txtAgtDBServerPath.Text = "" Then
            MessageBox.Show("Agt Server/path not selected. Please select server before running any scans.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            txtAgtDBServerName.Focus()
            Exit Sub
        End If
        ' All ten boxes are known to be non-empty here, so each of the ten assignments below takes
        ' place.
        If txtCreativityDBServerPath.Text <> "" Then
            My.Settings("CreativityDBServerPath") = txtCreativityDBServerPath.Text
        End If

        If txtCreativityDBServerName.Text <> "" Then
            My.Settings("CreativityDBServerName") = txtCreativityDBServerName.Text
        End If

        If txtDmfDBServerPath.Text <> "" Then
            My.Settings("DmfDBServerPath") = txtDmfDBServerPath.Text
        End If

        If txtDmfDBServerName.Text <> "" Then
            My.Settings("DmfDBServerName") = txtDmfDBServerName.Text
        End If

        If txtArtDBServerPath.Text <> "" Then
            My.Settings("ArtDBServerPath") = txtArtDBServerPath.Text
        End If

        If txtArtDBServerName.Text <> "" Then
            My.Settings("ArtDBServerName") = txtArtDBServerName.Text
        End If

        If txtIhkDBServerPath.Text <> "" Then
            My.Settings("IhkDBServerPath") = txtIhkDBServerPath.Text
        End If

        If txtIhkDBServerName.Text <> "" Then
            My.Settings("IhkDBServerName") = txtIhkDBServerName.Text
        End If

        If txtAgtDBServerPath.Text <> "" Then
            My.Settings("AgtDBServerPath") = txtAgtDBServerPath.Text
        End If

        If txtAgtDBServerName.Text <> "" Then
            My.Settings("AgtDBServerName") = txtAgtDBServerName.Text
        End If
        ' Persists the in-memory settings, including any values set earlier by the browse
        ' handlers.
        My.Settings.Save()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies each stored setting into its box unless it is "NotSet". In that case the box keeps
    ''' its current text.
    ''' </summary>
    Private Sub SyteRoOptionsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The five server names are loaded first and the five paths after. The order has no
        ' effect, since each box depends only on its own setting.
        If My.Settings.CreativityDBServerName <> "NotSet" Then
            txtCreativityDBServerName.Text = My.Settings.CreativityDBServerName
        End If
        If My.Settings.DmfDBServerName <> "NotSet" Then
            txtDmfDBServerName.Text = My.Settings.DmfDBServerName
        End If
        If My.Settings.ArtDBServerName <> "NotSet" Then
            txtArtDBServerName.Text = My.Settings.ArtDBServerName
        End If
        If My.Settings.IhkDBServerName <> "NotSet" Then
            txtIhkDBServerName.Text = My.Settings.IhkDBServerName
        End If
        If My.Settings.AgtDBServerName <> "NotSet" Then
            txtAgtDBServerName.Text = My.Settings.AgtDBServerName
        End If
        If My.Settings.CreativityDBServerPath <> "NotSet" Then
            txtCreativityDBServerPath.Text = My.Settings.CreativityDBServerPath
        End If
        If My.Settings.DmfDBServerPath <> "NotSet" Then
            txtDmfDBServerPath.Text = My.Settings.DmfDBServerPath
        End If
        If My.Settings.ArtDBServerPath <> "NotSet" Then
            txtArtDBServerPath.Text = My.Settings.ArtDBServerPath
        End If
        If My.Settings.IhkDBServerPath <> "NotSet" Then
            txtIhkDBServerPath.Text = My.Settings.IhkDBServerPath
        End If
        If My.Settings.AgtDBServerPath <> "NotSet" Then
            txtAgtDBServerPath.Text = My.Settings.AgtDBServerPath
        End If
        ' Focus is set only when the first Creativity name box is empty. Other empty boxes get no
        ' focus.
        If txtCreativityDBServerName.Text = "" Then
            txtCreativityDBServerName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Asks before loading defaults, because LdDefault saves at once.
    ''' </summary>
    Private Sub ButDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDefault.Click
        ' Only a Yes answer runs LdDefault. It fills the blanks and saves with no further prompt,
        ' and the form stays open.
        If MessageBox.Show("Load default values?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            LdDefault()
        End If
    End Sub

End Class
