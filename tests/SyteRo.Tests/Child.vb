Imports System.IO
Imports System.Reflection

''' <summary>
''' The tests' own process for one run of the program's forms: a report or a main-window job runs
''' here, so a hang or a pool left behind ends with the process. It answers message boxes as a user
''' would (Yes, or OK) and writes what the screen showed (the report viewer's grids, parameters and
''' errors, every message box) to a file as a DataSet.
''' Arguments: the output file, the report's RepChoice, then Control=Text pairs for the selection
''' form and its pickers (Click=Button clicks; a picker's grid takes the names to select, joined by
''' ";"); or a main-window job (see Jobs).
''' </summary>
Friend Module Child
    Private ReadOnly Shown As New DataSet("Shown")
    ''' <summary>The folder that Mono's folder browser picks when it opens (a job's Pick= step).</summary>
    Friend Picked As String

    Public Sub Main(args As String())
        Dim messages As DataTable = Shown.Tables.Add("Messages")
        messages.Columns.Add("Text")
        Dim answer As New Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub() AnswerMessageBoxes(messages)
        answer.Start()
        ' An exception in a message handler (Mono's drawing of the status bar now and then fails while
        ' the workers report progress) is kept, and the program goes on, as after .NET's Continue;
        ' Mono would otherwise close every window.
        Dim threadExceptions As DataTable = Shown.Tables.Add("ThreadExceptions")
        threadExceptions.Columns.Add("Text")
        AddHandler Application.ThreadException, Sub(sender, e) threadExceptions.Rows.Add(e.Exception.ToString())
        Try
            If args(1) = "Options" OrElse args(1) = "Main" Then
                Jobs.Run(args(1), args.Skip(2).ToArray(), Shown)
            Else
                RunReport(args(1), args.Skip(2).ToArray())
            End If
        Catch ex As Exception
            Dim errors As DataTable = Shown.Tables.Add("Exception")
            errors.Columns.Add("Text")
            errors.Rows.Add(ex.ToString())
        End Try
        Shown.WriteXml(args(0), XmlWriteMode.WriteSchema)
        ' Ends at once: an orderly exit can wait on FirebirdClient's threads under Mono.
        Process.GetCurrentProcess().Kill()
    End Sub

    ''' <summary>Fills the selection form as a user does and clicks OK, then reads the report shown.</summary>
    Private Sub RunReport(repChoice As String, fields As String())
        Program.UseStartedProgram()
        Dim main As SyteRo.SyteRoMainForm = SyteRo.My.MyProject.Forms.SyteRoMainForm
        main.RepChoice = repChoice
        Dim selection As SyteRo.SyteRoSelectionForm = SyteRo.My.MyProject.Forms.SyteRoSelectionForm
        selection.Show()
        Application.DoEvents()
        For Each field As String In fields
            Dim name As String = field.Substring(0, field.IndexOf("="c))
            Dim value As String = field.Substring(name.Length + 1)
            If name = "Click" Then
                CType(Find(value), Button).PerformClick()
            ElseIf TypeOf Find(name) Is DateTimePicker Then
                CType(Find(name), DateTimePicker).Value = Date.Parse(value, Globalization.CultureInfo.InvariantCulture)
            ElseIf TypeOf Find(name) Is DataGridView Then
                ' A picker's list: the rows whose first cell is one of the names are selected.
                For Each row As DataGridViewRow In CType(Find(name), DataGridView).Rows
                    row.Selected = value.Split(";"c).Contains(CStr(row.Cells(0).Value))
                Next
            Else
                Find(name).Text = value
            End If
            Application.DoEvents()
        Next
        selection.BtnOk.PerformClick()
        ' OK makes the report by name and opens it inside the main window, which is not shown here
        ' (its Shown is the program's start, which the start test runs), so a report of that type
        ' is shown as a window of its own, reading the choices OK left in the selection form.
        Dim chosen As SyteRo.SyteRoSelectionForm = SyteRo.My.MyProject.Forms.SyteRoSelectionForm
        For Each field As FieldInfo In GetType(SyteRo.SyteRoSelectionForm).GetFields(BindingFlags.Public Or BindingFlags.Instance)
            field.SetValue(chosen, field.GetValue(selection))
        Next
        For Each opened As Form In main.MdiChildren
            Dim report As Form = Activator.CreateInstance(opened.GetType())
            report.Show()
            Application.DoEvents()
            For Each viewer As Microsoft.Reporting.WinForms.ReportViewer In Viewers(report)
                ReadViewer(viewer)
            Next
        Next
    End Sub

    ''' <summary>The control of that name on the form opened last (a picker before the selection form).</summary>
    Private Function Find(name As String) As Control
        Return Application.OpenForms.Cast(Of Form)().Reverse().Where(Function(f) f.Visible).SelectMany(Function(f) f.Controls.Find(name, True)).First()
    End Function

    Private Function Viewers(parent As Control) As IEnumerable(Of Microsoft.Reporting.WinForms.ReportViewer)
        Dim found As New List(Of Microsoft.Reporting.WinForms.ReportViewer)
        For Each c As Control In parent.Controls
            If TypeOf c Is Microsoft.Reporting.WinForms.ReportViewer Then found.Add(c) Else found.AddRange(Viewers(c))
        Next
        Return found
    End Function

    ''' <summary>Each grid becomes a table named after its data source; the labels become texts.</summary>
    Public Sub ReadViewer(viewer As Control)
        For Each label As String In {"ErrorLabel", "ParametersLabel"}
            For Each c As Control In viewer.Controls.Find(label, True)
                Dim table As DataTable = If(Shown.Tables(label), Shown.Tables.Add(label))
                If table.Columns.Count = 0 Then table.Columns.Add("Text")
                table.Rows.Add(c.Text)
            Next
        Next
        For Each grid As DataGridView In viewer.Controls.Find("ReportPanel", True).SelectMany(Function(p) p.Controls.OfType(Of DataGridView)())
            Dim rows As DataTable = CType(grid.DataSource, DataTable).Copy()
            rows.TableName = grid.Name
            Shown.Tables.Add(rows)
        Next
    End Sub

    ''' <summary>
    ''' Mono's message box is a form of its own; its text is kept and Yes or OK is clicked. Its folder
    ''' browser is one too: the Picked folder is chosen in its tree and OK is clicked.
    ''' </summary>
    Private Sub AnswerMessageBoxes(messages As DataTable)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Dim tree As TreeView = f.Controls.OfType(Of TreeView)().FirstOrDefault()
            If f.Visible AndAlso tree IsNot Nothing AndAlso tree.GetType().Name = "FolderBrowserTreeView" Then
                tree.GetType().GetProperty("SelectedPath", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).SetValue(tree, Picked)
                f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
            End If
            If f.GetType().Name <> "MessageBoxForm" OrElse Not f.Visible Then Continue For
            Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            messages.Rows.Add(f.Text & ": " & CStr(text.GetValue(f)))
            ' Its first button is Yes or OK.
            f.Controls.OfType(Of Button)().First().PerformClick()
        Next
    End Sub
End Module
