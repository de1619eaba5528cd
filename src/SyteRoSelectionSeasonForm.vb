' Lists the rows of the SEASON table in a grid and writes the user's choice back into
' SyteRoSelectionForm.TxtSeason. Load clears that text box and fills the grid. The Ok button turns
' the selected rows into a comma-separated list of quoted values, or "All Seasons" when none is
' chosen. Cancel always writes "All Seasons", and closing the form resets the main form's status
' label.
Imports FirebirdSql.Data.FirebirdClient

Public Class SyteRoSelectionSeasonForm
    Dim SeasonID As String
    Dim PreSeason As String
    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCancel.Click
        SyteRoSelectionForm.TxtSeason.Text = "All Seasons"
        Me.Close()
    End Sub
    Private Sub SyteRoSelectionSeasonForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Cleared so that the Ok handler can append to an empty string.
        SyteRoSelectionForm.TxtSeason.Text = ""
        SyteRoMainForm.lblStatus.Text = "Loading season names."
        ' Lets the status label repaint before the query blocks the UI thread.
        Application.DoEvents()

        Dim SeasonName As String
        Dim dbc As FbConnection = New FbConnection(My.Settings.CSReports)
        Dim dcm As FbCommand = New FbCommand
        Dim dr As FbDataReader
        Dim Temp As String = "none"

        Try
            dbc.Open()
            With dcm
                .Connection = dbc
                .CommandText = "SELECT * FROM SEASON ORDER BY CT_NAME"
                .ExecuteNonQuery()
                dr = .ExecuteReader
            End With

            Do While (dr.Read)
                Try
                    Temp = dr.GetString(1)
                    SeasonName = dr.GetString(0)
                    ' Grid column 0 gets the row's second field and column 1 its first field; the
                    ' Ok handler reads column 1.
                    GrdSeason.Rows.Add(Temp, SeasonName)
                Catch ex As Exception
                    MessageBox.Show("Errors where detected in this line:" + vbNewLine & Temp + vbNewLine & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    ' On a bad row the reader and connection are closed and the loop stops, so the
                    ' rows already added stay in the grid.
                    dr.Close()
                    dbc.Close()
                    dbc.Dispose()
                    Exit Do
                End Try
            Loop

        Catch ex As Exception
            MessageBox.Show("Errors where detected:" + vbNewLine & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            dbc.Close()
            dbc.Dispose()
        Finally
            dbc.Close()
            dbc.Dispose()
        End Try

        For Each row As DataGridViewRow In GrdSeason.Rows
            If row.Selected = True Then
                row.Selected = False
            End If
        Next

        BtnCancel.Focus()
    End Sub

    Private Sub SyteRoSelectionSeasonForm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        ' The grid selects its first row again when shown, so the selection is cleared here too.
        GrdSeason.ClearSelection()
    End Sub
    Private Sub BtnSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click

        ' SeasonID is set only on selected rows, so unselected rows carry the last selected value.
        ' Comparing it with PreSeason stops that value from being appended again. For example,
        ' selected values 3 and 7 give ",'3','7'".
        For Each row As DataGridViewRow In GrdSeason.Rows
            If row.Selected = True Then
                SeasonID = row.Cells(1).Value.ToString
            End If
            If SeasonID <> PreSeason Then
                SyteRoSelectionForm.TxtSeason.Text = SyteRoSelectionForm.TxtSeason.Text + ",'" + SeasonID + "'"
                PreSeason = SeasonID
            Else
                PreSeason = SeasonID
            End If
        Next

        If SyteRoSelectionForm.TxtSeason.Text <> String.Empty Then
            ' Drops the leading comma, so ",'3','7'" becomes "'3','7'".
            SyteRoSelectionForm.TxtSeason.Text = SyteRoSelectionForm.TxtSeason.Text.Remove(0, 1)
        Else
            SyteRoSelectionForm.TxtSeason.Text = "All Seasons"
        End If
        Me.Close()
    End Sub

    Private Sub BtnSelectAll_Click(sender As Object, e As EventArgs) Handles BtnSelectAll.Click
        GrdSeason.SelectAll()
    End Sub

    ''' <summary>
    ''' Runs whenever the form closes, whether by Ok, Cancel or the window's close box.
    ''' </summary>
    Private Sub SyteRoSelectionSeasonForm_Closing(sender As Object, e As EventArgs) Handles MyBase.Closing
        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()
    End Sub
End Class
