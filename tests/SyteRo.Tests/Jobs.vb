''' <summary>
''' Main-window jobs for Child. "Options" opens Tools > Options' dialog; "Main" shows the main
''' window, whose Shown is the program's start (its options pointed at the test share first, as a
''' user sets them), then acts on the menu. Steps are Name=Text (a text box or the brand combo) or
''' Click=Name (a button or menu item), done in order (Pick=Folder sets the folder browser's choice;
''' Setting=Value sets an option before the start); the settings and status are then recorded.
''' </summary>
Friend Module Jobs
    Public Sub Run(job As String, steps As String(), shown As DataSet)
        Dim settings As SyteRo.My.MySettings = SyteRo.My.MySettings.Default
        Dim form As Form
        If job = "Options" Then
            form = SyteRo.My.MyProject.Forms.SyteRoOptionsForm
        Else
            For Each brand As String In {"Creativity", "Dmf", "Art", "Ihk", "Agt"}
                settings(brand & "DBServerName") = "\\localhost"
                settings(brand & "DBServerPath") = "\TraderShare"
            Next
            ' A step named after a setting is the user's option before the start.
            For Each [step] As String In steps.Where(Function(s) settings.Properties(s.Split("="c)(0)) IsNot Nothing)
                settings([step].Split("="c)(0)) = [step].Substring([step].IndexOf("="c) + 1)
            Next
            steps = steps.Where(Function(s) settings.Properties(s.Split("="c)(0)) Is Nothing).ToArray()
            settings.Save()
            form = SyteRo.My.MyProject.Forms.SyteRoMainForm
            Dim started As Boolean = False
            AddHandler form.Shown, Sub() started = True
            form.Show()
            Do Until started
                Application.DoEvents()
            Loop
        End If
        form.Show()
        Application.DoEvents()
        For Each [step] As String In steps
            Dim name As String = [step].Substring(0, [step].IndexOf("="c))
            Dim value As String = [step].Substring(name.Length + 1)
            If name = "Pick" Then
                Child.Picked = value
            ElseIf name = "Click" Then
                CallByName(Member(form, value), "PerformClick", CallType.Method)
            ElseIf TypeOf Member(form, name) Is ToolStripComboBox Then
                CType(Member(form, name), ToolStripComboBox).SelectedItem = value
            Else
                CType(Member(form, name), Control).Text = value
            End If
            Application.DoEvents()
        Next

        Dim state As DataTable = shown.Tables.Add("State")
        state.Columns.Add("Name")
        state.Columns.Add("Value")
        For Each p As Configuration.SettingsProperty In settings.Properties
            state.Rows.Add(p.Name, CStr(settings(p.Name)))
        Next
        Dim main As SyteRo.SyteRoMainForm = SyteRo.My.MyProject.Forms.SyteRoMainForm
        state.Rows.Add("StrState", main.StrState)
        state.Rows.Add("lblStatus", main.lblStatus.Text)
        state.Rows.Add("MnuMain", main.MnuMain.Enabled)
    End Sub

    ''' <summary>A control or menu item of the form (the designer's Friend members).</summary>
    Private Function Member(form As Form, name As String) As Object
        Return form.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).GetValue(form)
    End Function
End Module
