' Stand-in for Microsoft ReportViewer (Microsoft.Reporting.WinForms), which is not available here.
' Only the members the SyteRo forms call. RefreshReport reads the .rdlc named by
' LocalReport.ReportEmbeddedResource from the program's manifest resources, checks the data source
' and parameter names against its DataSets and ReportParameters, and shows the parameter values and
' the rows of each data source in read-only grids (or the errors in ErrorLabel).
Namespace Global.Microsoft.Reporting.WinForms

    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly _localReport As New LocalReport()
        Private ReadOnly _serverReport As New ServerReport()

        Public ReadOnly Property LocalReport As LocalReport
            Get
                Return _localReport
            End Get
        End Property

        Public ReadOnly Property ServerReport As ServerReport
            Get
                Return _serverReport
            End Get
        End Property

        ''' <summary>
        ''' Microsoft.Reporting's ReportViewer processes and renders the report in the background
        ''' after RefreshReport returns; this stub builds its whole display before returning and
        ''' renders no report layout.
        ''' </summary>
        Public Sub RefreshReport()
            SuspendLayout()
            Do While Controls.Count > 0
                Controls(0).Dispose()
            Loop

            Dim errors As New List(Of String)
            Dim resourceName As String = _localReport.ReportEmbeddedResource
            Dim definition As XDocument = Nothing
            If String.IsNullOrEmpty(resourceName) Then
                errors.Add("No report definition has been specified.")
            Else
                Dim stream As System.IO.Stream = FindDefinition(resourceName)
                If stream Is Nothing Then
                    errors.Add("Report definition '" & resourceName & "' not found.")
                Else
                    Try
                        definition = XDocument.Load(stream)
                    Catch ex As Exception
                        errors.Add("Report definition '" & resourceName & "' could not be read: " & ex.Message)
                    Finally
                        stream.Dispose()
                    End Try
                End If
            End If

            If definition IsNot Nothing Then
                Dim dataSetNames As List(Of String) = DefinitionNames(definition, "DataSets", "DataSet")
                Dim parameterNames As List(Of String) = DefinitionNames(definition, "ReportParameters", "ReportParameter")
                For Each source As ReportDataSource In _localReport.DataSources
                    If Not dataSetNames.Contains(source.Name) Then
                        errors.Add("The report definition '" & resourceName & "' has no data set named '" & source.Name & "'.")
                    End If
                Next
                For Each parameter As ReportParameter In _localReport.Parameters
                    If Not parameterNames.Contains(parameter.Name) Then
                        errors.Add("The report definition '" & resourceName & "' has no parameter named '" & parameter.Name & "'.")
                    End If
                Next
            End If

            If errors.Count > 0 Then
                Dim errorLabel As New Label()
                errorLabel.Name = "ErrorLabel"
                errorLabel.Dock = DockStyle.Fill
                errorLabel.Text = String.Join(Environment.NewLine, errors)
                Controls.Add(errorLabel)
            Else
                ShowReport()
            End If
            ResumeLayout()
        End Sub

        Private Sub ShowReport()
            Dim panel As New TableLayoutPanel()
            panel.Name = "ReportPanel"
            panel.Dock = DockStyle.Fill
            panel.ColumnCount = 1
            panel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))

            Dim parameterLines As New List(Of String)
            For Each parameter As ReportParameter In _localReport.Parameters
                parameterLines.Add(parameter.Name & " = " & String.Join(", ", parameter.Values))
            Next
            Dim parametersLabel As New Label()
            parametersLabel.Name = "ParametersLabel"
            parametersLabel.AutoSize = True
            parametersLabel.Text = String.Join(Environment.NewLine, parameterLines)
            panel.RowStyles.Add(New RowStyle(SizeType.AutoSize))
            panel.Controls.Add(parametersLabel, 0, 0)

            Dim sourceCount As Integer = _localReport.DataSources.Count
            For Each source As ReportDataSource In _localReport.DataSources
                Dim nameLabel As New Label()
                nameLabel.Name = source.Name & "Label"
                nameLabel.AutoSize = True
                nameLabel.Text = source.Name
                panel.RowStyles.Add(New RowStyle(SizeType.AutoSize))
                panel.Controls.Add(nameLabel, 0, panel.RowStyles.Count - 1)

                Dim grid As New DataGridView()
                grid.Name = source.Name
                grid.Dock = DockStyle.Fill
                grid.ReadOnly = True
                grid.AllowUserToAddRows = False
                grid.AllowUserToDeleteRows = False
                grid.DataSource = Rows(source.Value)
                panel.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0F / sourceCount))
                panel.Controls.Add(grid, 0, panel.RowStyles.Count - 1)
            Next
            panel.RowCount = panel.RowStyles.Count
            Controls.Add(panel)
        End Sub

        Private Function FindDefinition(resourceName As String) As System.IO.Stream
            Dim candidates As New List(Of System.Reflection.Assembly)
            candidates.Add(System.Reflection.Assembly.GetEntryAssembly())
            If ParentForm IsNot Nothing Then
                candidates.Add(ParentForm.GetType().Assembly)
            End If
            candidates.Add(GetType(ReportViewer).Assembly)
            candidates.AddRange(AppDomain.CurrentDomain.GetAssemblies())
            For Each candidate As System.Reflection.Assembly In candidates
                If candidate IsNot Nothing AndAlso Not candidate.IsDynamic AndAlso
                   Array.IndexOf(candidate.GetManifestResourceNames(), resourceName) >= 0 Then
                    Return candidate.GetManifestResourceStream(resourceName)
                End If
            Next
            Return Nothing
        End Function

        Private Shared Function DefinitionNames(definition As XDocument, listName As String, itemName As String) As List(Of String)
            Dim names As New List(Of String)
            For Each list As XElement In definition.Root.Elements()
                If list.Name.LocalName = listName Then
                    For Each item As XElement In list.Elements()
                        If item.Name.LocalName = itemName AndAlso item.Attribute("Name") IsNot Nothing Then
                            names.Add(item.Attribute("Name").Value)
                        End If
                    Next
                End If
            Next
            Return names
        End Function

        Private Shared Function Rows(value As Object) As DataTable
            Dim table As DataTable = TryCast(value, DataTable)
            If table IsNot Nothing Then
                Return table.DefaultView.ToTable()
            End If

            Dim result As New DataTable()
            Dim source As BindingSource = TryCast(value, BindingSource)
            If source Is Nothing Then
                Return result
            End If
            Dim columns As New List(Of System.ComponentModel.PropertyDescriptor)
            For Each column As System.ComponentModel.PropertyDescriptor In source.GetItemProperties(Nothing)
                If column.PropertyType IsNot GetType(System.ComponentModel.IBindingList) Then
                    columns.Add(column)
                    result.Columns.Add(column.Name, If(Nullable.GetUnderlyingType(column.PropertyType), column.PropertyType))
                End If
            Next
            For Each item As Object In source.List
                Dim row As DataRow = result.NewRow()
                For Each column As System.ComponentModel.PropertyDescriptor In columns
                    row(column.Name) = If(column.GetValue(item), DBNull.Value)
                Next
                result.Rows.Add(row)
            Next
            Return result
        End Function

    End Class

    Public Class LocalReport

        Private ReadOnly _dataSources As New List(Of ReportDataSource)
        Private ReadOnly _parameters As New List(Of ReportParameter)

        Public Property ReportEmbeddedResource As String

        Public ReadOnly Property DataSources As List(Of ReportDataSource)
            Get
                Return _dataSources
            End Get
        End Property

        Friend ReadOnly Property Parameters As List(Of ReportParameter)
            Get
                Return _parameters
            End Get
        End Property

        ''' <summary>
        ''' Microsoft.Reporting's LocalReport throws when a parameter the report definition does not
        ''' declare is set. This stub accepts any name and reports an unknown one only at
        ''' RefreshReport.
        ''' </summary>
        Public Sub SetParameters(parameter As ReportParameter)
            _parameters.RemoveAll(Function(p) p.Name = parameter.Name)
            _parameters.Add(parameter)
        End Sub

    End Class

    ''' <summary>
    ''' Holds only BearerToken. Microsoft.Reporting's ServerReport also has members such as
    ''' ReportServerUrl and ReportPath, which are absent here.
    ''' </summary>
    Public Class ServerReport

        Public Property BearerToken As String

    End Class

    ''' <summary>
    ''' Microsoft.Reporting's ReportDataSource also has constructors taking a name and a value; this
    ''' stub has only the parameterless one, so both properties must be set.
    ''' </summary>
    Public Class ReportDataSource

        Public Property Name As String

        Public Property Value As Object

    End Class

    Public Class ReportParameter

        Private ReadOnly _values As New List(Of String)

        Public Sub New(name As String, value As String)
            Me.Name = name
            _values.Add(value)
        End Sub

        Public Property Name As String

        Public ReadOnly Property Values As List(Of String)
            Get
                Return _values
            End Get
        End Property

    End Class

End Namespace
