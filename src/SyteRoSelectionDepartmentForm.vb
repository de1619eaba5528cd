Imports FirebirdSql.Data.FirebirdClient
Public Class SyteRoSelectionDepartmentForm
    ''' <summary>
    ''' Both fields start as Nothing; PreDepartment holds the last ID appended by the OK handler, so
    ''' an ID is not appended again for the rows that follow it.
    ''' </summary>
    Dim DepartmentID As String
    Dim PreDepartment As String

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        SyteRoSelectionForm.TxtDepartment.Text = "All Departments"
        Me.Close()
    End Sub

    Private Sub SyteRoSelectionDepartmentForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The text box is emptied so that the OK handler can build the ID list by appending to it;
        ' Cancel puts "All Departments" back.
        SyteRoSelectionForm.TxtDepartment.Text = ""
        SyteRoMainForm.lblStatus.Text = "Loading department names."
        ' DoEvents lets the status label repaint before the blocking database query runs.
        Application.DoEvents()

        Dim cn As New FbConnection(My.Settings.CSReports)
        Dim cmd As New FbCommand
        Dim dr As FbDataReader
        Dim cmdText As String
        Dim dString As String

        Dim DATA As String = "none"

        Try
            cn.Open()
            cmd.Connection = cn
            cmdText = "SELECT * FROM DEPARTMENT ORDER BY CT_NAMEDEP"
            cmd.CommandText = cmdText
            cmd.ExecuteNonQuery()
            dr = cmd.ExecuteReader
            While dr.Read()
                Try
                    ' Column 1 is the department name and column 0 its ID. They are added in name,
                    ' ID order, so grid cell 1 holds the ID that the OK handler reads.
                    DATA = dr.GetString(1)
                    dString = dr.GetString(0)

                    GrdDepartment.Rows.Add(DATA, dString)
                Catch ex As Exception
                    ' After a failed row, the reader and connection are closed and the loop ends,
                    ' so later rows are not loaded.
                    MessageBox.Show("Errors where detected in this line:" & ControlChars.NewLine & DATA & ControlChars.NewLine & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    dr.Close()
                    cn.Close()
                    cn.Dispose()
                    Exit While
                End Try
            End While

        Catch ex As Exception
            MessageBox.Show("Errors where detected:" & ControlChars.NewLine & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            cn.Close()
            cn.Dispose()
        Finally
            cn.Close()
            cn.Dispose()
        End Try

        ' Loading leaves the first row selected, so it is cleared here to avoid a default choice.
        For Each row As DataGridViewRow In GrdDepartment.Rows
            If row.Selected = True Then
                row.Selected = False
            End If
        Next row

        BtnCancel.Focus()

    End Sub

    Private Sub SyteRoSelectionDepartmentForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The grid selects its first row again when shown, so the selection is cleared here too.
        GrdDepartment.ClearSelection()
    End Sub

    Private Sub BtnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click

        ' DepartmentID keeps the ID of the last selected row it has seen, and unselected rows
        ' reuse it. For example, with A selected, B not selected and C selected: A appends ",'A'",
        ' B is skipped because its ID still equals PreDepartment, and C appends ",'C'".
        For Each row As DataGridViewRow In GrdDepartment.Rows
            If row.Selected = True Then
                DepartmentID = row.Cells.Item(1).Value.ToString
            End If
            If DepartmentID <> PreDepartment Then
                SyteRoSelectionForm.TxtDepartment.Text &= ",'" & DepartmentID & "'"
                PreDepartment = DepartmentID
            Else
                PreDepartment = DepartmentID
            End If
        Next
        ' Removing the first character drops the leading comma, giving "'A','C'". Empty text means
        ' no row was selected.
        If SyteRoSelectionForm.TxtDepartment.Text <> String.Empty Then
            SyteRoSelectionForm.TxtDepartment.Text = SyteRoSelectionForm.TxtDepartment.Text.Remove(0, 1)
        Else
            SyteRoSelectionForm.TxtDepartment.Text = "All Departments"
        End If

        Me.Close()

    End Sub

    Private Sub BtnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectAll.Click

        Me.GrdDepartment.SelectAll()

    End Sub

    ''' <summary>
    ''' The status set during loading is reset when the form closes, whichever button closed it.
    ''' </summary>
    Private Sub SyteRoSelectionDepartmentForm_Closing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closing
        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()
    End Sub
End Class
