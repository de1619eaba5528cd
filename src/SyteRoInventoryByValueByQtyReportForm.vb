Imports Microsoft.Reporting.WinForms

''' <summary>
''' Builds a stock report of products whose selling price and on-hand quantity are at or below
''' limits the user chose, with a Firebird staging table between the source database and the report.
''' On load it reads the filter choices from SyteRoSelectionForm and empties
''' RPT_INVENTORYBYVALUEBYQTY. It then runs one grouped query against the CSTrader database and
''' inserts each result row into the staging table over a second CSReports connection. Finally it
''' fills the typed dataset from that table and refreshes the ReportViewer. While working it writes
''' progress to SyteRoMainForm's status label and progress bar, and on closing it empties the
''' staging table again and resets those controls.
''' </summary>
Public Class SyteRoInventoryByValueByQtyReportForm
    Const varInterbaseDateFormat As Integer = 1

    Private Sub SyteRoInventoryByValueByQtyReportForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Emptying the staging table on close leaves it with no rows once the form is gone. Load
        ' empties it again before inserting in any case.
        Dim FBConnection As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
        Dim FBCommand As New FirebirdSql.Data.FirebirdClient.FbCommand

        Try
            FBConnection.Open()
            FBCommand.Connection = FBConnection

            'Clear the Database table.
            FBCommand.CommandText = "delete from RPT_INVENTORYBYVALUEBYQTY"
            FBCommand.ExecuteNonQuery()

        Catch ex As Exception
            ' A failed delete is only shown to the user. The close still goes ahead and the
            ' disposal and reset below still run.
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            FBConnection.Close()
            FBConnection.Dispose()
        End Try

        RPT_INVENTORYBYVALUEBYQTYTableAdapter.Dispose()
        RPT_INVENTORYBYVALUEBYQTYBindingSource.Dispose()
        ' Maximum goes back to 100 before Value is zeroed, because Load leaves Maximum at the last
        ' row count. This returns the main form's bar and label to their idle state.
        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' The whole report run happens synchronously inside Load on the UI thread. The
    ''' Application.DoEvents calls let the status label and progress bar repaint between steps.
    ''' </summary>
    Private Sub SyteRoInventoryByValueByQtyReportForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim TraStoreID As String
        Dim ReportDate As String = ""
        Dim OHValue As String = ""
        Dim OHQty As String = ""
        Dim MTV As String = ""
        Dim MTQ As String = ""
        Dim PCSI As String = ""

        ' The store, season and department IDs are taken as text and placed inside IN (...) lists
        ' in the query below. Each must therefore be a comma-separated list of values the SQL
        ' accepts.
        TraStoreID = SyteRoSelectionForm.TraStoreID

        Dim DateFrom As String = SyteRoSelectionForm.DateFrom
        Dim DateTo As String = SyteRoSelectionForm.DateTo
        Dim TimeFrom As String = SyteRoSelectionForm.TimeFrom
        Dim TimeTo As String = SyteRoSelectionForm.TimeTo
        Dim TraSeasonID As String = SyteRoSelectionForm.TraSeasonID
        Dim TraDepartmentID As String = SyteRoSelectionForm.TraDepartmentID
        Dim TraOnVal As String = SyteRoSelectionForm.TraVal
        Dim TraOhqty As String = SyteRoSelectionForm.TraSoh

        ' An empty or non-numeric price limit falls back to 1. A numeric one is rewritten with the
        ' invariant culture so the SQL always gets a dot as decimal mark; for example, "12,5"
        ' typed under a comma culture becomes "12.5".
        If TraOnVal = "" Or Not IsNumeric(TraOnVal) Then TraOnVal = "1" Else TraOnVal = CDbl(TraOnVal).ToString(System.Globalization.CultureInfo.InvariantCulture)
        ' The on-hand quantity ceiling follows the same rule: "" or "x" gives "1", and 10 gives
        ' "10".
        If TraOhqty = "" Or Not IsNumeric(TraOhqty) Then TraOhqty = "1" Else TraOhqty = CDbl(TraOhqty).ToString(System.Globalization.CultureInfo.InvariantCulture)
        ' The date range goes to the report only as parameters. The query below does not filter on
        ' dates.
        Dim pt_DateFrom As New ReportParameter("DateFrom", DateFrom)
        Dim pt_DateTo As New ReportParameter("DateTo", DateTo)
        SyteRoInventoryByValueByQtyReportViewer.LocalReport.SetParameters(pt_DateFrom)
        SyteRoInventoryByValueByQtyReportViewer.LocalReport.SetParameters(pt_DateTo)

        ' SelectDB picks one of three fixed groups for these six strings. Any other setting leaves
        ' them as declared.
        If My.Settings.SelectDB = "Peltevo" Then
            ReportDate = "33"
            OHValue = "36"
            MTV = "43"
            MTQ = "22"
            OHQty = "49"
            PCSI = "1"
        ElseIf My.Settings.SelectDB = "MELVILIA" Then
            ReportDate = "1"
            OHValue = "0"
            MTV = "0"
            MTQ = "0"
            OHQty = "0"
            PCSI = "1"
        ElseIf My.Settings.SelectDB = "ART" Then
            ReportDate = "21"
            OHValue = "20"
            MTV = "0"
            MTQ = "0"
            OHQty = "0"
            PCSI = "1"
        End If


        'Clear old data from database table.
        SyteRoMainForm.lblStatus.Text = "Clearing inventory by value by quantity."
        Application.DoEvents()

        ' The staging table is emptied on its own short-lived CSReports connection before any data
        ' is read, so the report shows only this run's rows. There is no Catch, so a failed delete
        ' leaves Load through the exception after Finally closes the connection.
        Dim FBConnection As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
        Dim FBCommand As New FirebirdSql.Data.FirebirdClient.FbCommand

        FBConnection.Open()

        Try
            FBCommand.Connection = FBConnection

            'Clear the Database table.
            FBCommand.CommandText = "delete from RPT_INVENTORYBYVALUEBYQTY"
            FBCommand.ExecuteNonQuery()

        Finally
            FBConnection.Close()
            FBConnection.Dispose()
        End Try

        SyteRoMainForm.lblStatus.Text = "Inventory by value by quantity cleared."
        Application.DoEvents()

        ' This Try has only a Finally. Whether the loop completes, leaves early through Exit Sub
        ' or throws, the pools are cleared and the main form is reset.
        Try

            Using FBTraderConnection As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSTrader)
                Dim FBTraderCommand As New FirebirdSql.Data.FirebirdClient.FbCommand
                Dim FBTraderDataReader As FirebirdSql.Data.FirebirdClient.FbDataReader
                'Create new connection so data can be submitted whilst reading.
                Using FBProductReportsConnection As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
                    Dim FBProductReportsCommand As New FirebirdSql.Data.FirebirdClient.FbCommand

                    FBProductReportsCommand.Connection = FBProductReportsConnection
                    FBProductReportsConnection.Open()

                    FBTraderConnection.Open()

                    FBTraderCommand.Connection = FBTraderConnection

                    Dim PM_PRODUCTCODE As String
                    Dim PM_DESCRIPTION As String
                    Dim PM_STDSELLINGPRICE As Double
                    Dim PM_CURRENTCOSTPRICE As Double
                    Dim PM_AVGCOSTPRICE As Double
                    Dim PM_LASTCOSTPRICE As Double
                    Dim PM_USERFIELD2 As String
                    Dim PB_NAME As String
                    Dim ST_NAME As String
                    ' The query below pairs every product with every store whose ID is in the
                    ' chosen list and sums that store's ledger rows, giving one row per store name
                    ' and product code. ORDER BY 9, 1 sorts by the ninth selected column, ST_NAME,
                    ' then by product code. The colour and size joins carry 1 = 0 and never match,
                    ' so PXC and PXS columns are null. As a result the ledger join takes only rows
                    ' with empty PL_SUBTYPE1 and PL_SUBTYPE2, and the description is the full
                    ' PM_DESCRIPTION followed by two spaces.
                    Dim PL_QTYONHAND As Double

                    'Creates the commandline to act on the database.
                    FBTraderCommand.CommandText = "" & _
"SELECT " & _
"(PM_PRODUCTCODE) As PM_PRODUCTCODE, " & _
"MAX(CASE STRLEN(COALESCE(PXC_COLOUR_DESCRIPTION, '')) WHEN 0 then " & _
"PM_DESCRIPTION || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') " & _
"ELSE " & _
"SUBSTR(PM_DESCRIPTION, 1, 30) || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '')" & _
"end) As PM_DESCRIPTION, " & _
"MAX(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE Else PM_STDSELLINGPRICE End, 0.0)) AS PM_STDSELLINGPRICE, " & _
"MAX(COALESCE(PM_CURRENTCOSTPRICE, 0.0)) As PM_CURRENTCOSTPRICE, " & _
"MAX(COALESCE(PM_AVGCOSTPRICE, 0.0)) As PM_AVGCOSTPRICE, " & _
"MAX(COALESCE(PM_LASTCOSTPRICE, 0.0)) As PM_LASTCOSTPRICE, " & _
"MAX(COALESCE(PM_USERFIELD2, 0.0)) As PM_USERFIELD2, " & _
"MAX(PB_NAME) As PB_NAME, " & _
"(ST_NAME) AS ST_NAME, " & _
"SUM(COALESCE(PL_QTYONHAND, 0.0)) As PL_QTYONHAND, " & _
"MAX('SPNAME' || ' (' || 'SPCODE' || ')') AS SP_NAME_SP_ACCOUNTCODE, " & _
"MAX('SPNAME') AS SP_NAME, " & _
"MAX('SPCODE') AS SP_ACCOUNTCODE, " & _
"MAX(ST_NAME || ST_ID) As ST_NAME_ST_ID, " & _
"MAX(PM_ITEMTYPE) As PM_ITEMTYPE, " & _
"MAX(COALESCE(PK_QTY, 1)) As PK_QTY, " & _
"SUM(COALESCE(PL_QTYONPURCHASEORDER, 0.0)) As PL_QTYONPURCHASEORDER, " & _
"SUM(COALESCE(PM_CURRENTCOSTPRICE * (PL_QTYONHAND), 0.0) / COALESCE(PK_QTY, 1.0)) As PM_COSTVALUE, " & _
"SUM(" & _
"CASE 0 WHEN 0 THEN CAST(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY Else PM_STDSELLINGPRICE * (PL_QTYONHAND) End, 0.0) * 100 / (100 + TX_RATE) As NUMERIC(18,2)) " & _
"Else COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY Else PM_STDSELLINGPRICE * (PL_QTYONHAND)End, 0.0)" & _
"End" & _
") As PM_RETAILVALUE, " & _
"SUM(COALESCE(PL_SALES_QTY_MTD, 0.0)) As PL_SALES_QTY_MTD, " & _
"SUM(COALESCE(PL_SALES_QTY_YTD, 0.0)) As PL_SALES_QTY_YTD, " & _
"MAX(LC_NAME) As LC_NAME, " & _
"MAX(LC_NAME || LC_ID) As LC_NAME_LC_ID, " & _
"MAX((C1.CT_NAME || ' (' || PM_CATEGORY_ID1 || ')')) AS C1_CT_NAME_C1_CT_CODE, " & _
"MAX((C2.CT_NAME || ' (' || PM_CATEGORY_ID2 || ')')) AS C2_CT_NAME_C2_CT_CODE, " & _
"MAX((C3.CT_NAME || ' (' || PM_CATEGORY_ID3 || ')')) AS C3_CT_NAME_C3_CT_CODE, " & _
"MAX((C4.CT_NAME || ' (' || PM_CATEGORY_ID4 || ')')) AS C4_CT_NAME_C4_CT_CODE, " & _
"MAX((PM_CATEGORY_ID1)) As C1_CAT_CODE, " & _
"MAX((PM_CATEGORY_ID2)) As C2_CAT_CODE, " & _
"MAX((PM_CATEGORY_ID3)) As C3_CAT_CODE, " & _
"MAX((PM_CATEGORY_ID4)) As C4_CAT_CODE, " & _
"MAX(COALESCE(PXC_COLOURCODE, '')) AS PXC_COLOURCODE, " & _
"MAX(PXC_COLOUR_DESCRIPTION || ' - ' || PXC_COLOURCODE) AS COLOURNAME, " & _
"MAX(COALESCE(PXS_SIZECODE, '')) AS PXS_SIZECODE, " & _
"MAX(PXS_SIZE_DESCRIPTION || ' - ' || PXS_SIZECODE) AS SIZENAME, " & _
"MAX(PS_ID) As PS_ID, " & _
"MAX(PS_NAME) As PS_NAME, " & _
"MAX(U1.UF_ID) As U1_UF_ID, " & _
"MAX(U1.UF_NAME) As U1_UF_NAME, " & _
"MAX(PB_NAME || PB_ID) As PB_NAME_PB_ID " & _
"FROM PRODUCTS " & _
"JOIN TAX_CODES ON (TX_ID=PM_TAXCODE_ID) " & _
"LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) /*" & _
" LEFT OUTER JOIN PRODUCT_SUPPLIERS ON (PS_PRODUCTCODE=PM_PRODUCTCODE And PS_PRIMARY=1)" & _
" LEFT OUTER JOIN SUPPLIERS ON (SP_ACCOUNTCODE=PS_SUPPLIERCODE) */" & _
" LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=PM_CATEGORY_ID1 And C1.CT_TYPE='0')" & _
" LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=PM_CATEGORY_ID2 And C2.CT_TYPE='1')" & _
" LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=PM_CATEGORY_ID3 And C3.CT_TYPE='2')" & _
" LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=PM_CATEGORY_ID4 And C4.CT_TYPE='3')" & _
" LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=PM_PRODUCTCODE And PK_COSTINGPACK <> 0)" & _
" LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE And 1 = 0)" & _
" LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE And 1 = 0)" & _
" JOIN STORES ON (ST_ID Not in (-1))" & _
" LEFT OUTER JOIN PRODUCT_LOCATION ON (PLC_PRODUCTCODE=PM_PRODUCTCODE And PLC_LOCATION_ID in (-1))" & _
" LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID=ST_ID And PL_PRODUCTCODE=PM_PRODUCTCODE" & _
" And (PL_SUBTYPE1=PXC_COLOURCODE Or (PXC_COLOURCODE Is null And PL_SUBTYPE1=''))" & _
" AND (PL_SUBTYPE2=PXS_SIZECODE Or (PXS_SIZECODE Is null And PL_SUBTYPE2=''))" & _
" AND (PL_LOCATION_ID=PLC_LOCATION_ID Or (PLC_LOCATION_ID Is null And PL_LOCATION_ID=0)))" & _
" LEFT OUTER JOIN LOCATIONS ON (LC_ID=PLC_LOCATION_ID)" & _
" LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 And U1.UF_TYPE=0)" & _
" LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID)" & _
" WHERE 1 = 1" & _
" And PM_CATEGORY_ID1 IN (" & TraDepartmentID & ")" & _
" AND PM_CATEGORY_ID4 IN (" & TraSeasonID & ")" & _
" AND ST_ID IN (" & TraStoreID & ")" & _
" AND PM_STDSELLINGPRICE <= (" & TraOnVal & ")" & _
" AND PM_STDSELLINGPRICE > (0)" & _
" AND PL_QTYONHAND <= " & TraOhqty & _
" AND PL_QTYONHAND <> (0)" & _
" AND (ps_allowedit <> 1)" & _
" GROUP BY ST_NAME, PM_PRODUCTCODE" & _
" ORDER BY 9, 1 "
                    ' The WHERE filters apply to each ledger row before grouping: selling price
                    ' above 0 and at most the price limit, and quantity on hand non-zero and at
                    ' most the quantity limit. A product with no status row is dropped, because
                    ' ps_allowedit <> 1 is not true for null. PLC_LOCATION_ID in (-1) matches only
                    ' location -1; otherwise the ledger join needs PL_LOCATION_ID 0.
                    SyteRoMainForm.lblStatus.Text = "Loading inventory by value by quantity data"
                    Application.DoEvents()

                    'Open the recordset.
                    FBTraderDataReader = FBTraderCommand.ExecuteReader()

                    ' Count is the number of rows read so far, and it drives the status text and
                    ' the progress bar.
                    Dim Count As Integer = 0

                    While FBTraderDataReader.Read()

                        Count = Count + 1

                        'PM_PRODUCTCODE
                        Dim PM_PRODUCTCODE_Ord As Integer = FBTraderDataReader.GetOrdinal("PM_PRODUCTCODE")
                        ' GetOrdinal is looked up again on every row. A null column gets a fixed
                        ' placeholder so the insert always has a value.
                        If FBTraderDataReader.IsDBNull(PM_PRODUCTCODE_Ord) Then
                            PM_PRODUCTCODE = "No Product Code"
                        Else
                            PM_PRODUCTCODE = FBTraderDataReader.Item(PM_PRODUCTCODE_Ord)
                        End If

                        'PM_DESCRIPTION
                        Dim PM_DESCRIPTION_Ord As Integer = FBTraderDataReader.GetOrdinal("PM_DESCRIPTION")
                        If FBTraderDataReader.IsDBNull(PM_DESCRIPTION_Ord) Then
                            PM_DESCRIPTION = "No Product Description"
                        Else
                            PM_DESCRIPTION = FBTraderDataReader.Item(PM_DESCRIPTION_Ord)
                        End If

                        'PM_STDSELLINGPRICE
                        Dim PM_STDSELLINGPRICE_Ord As Integer = FBTraderDataReader.GetOrdinal("PM_STDSELLINGPRICE")
                        If FBTraderDataReader.IsDBNull(PM_STDSELLINGPRICE_Ord) Then
                            PM_STDSELLINGPRICE = 0
                        Else
                            PM_STDSELLINGPRICE = FBTraderDataReader.Item(PM_STDSELLINGPRICE_Ord)
                        End If
                        ' Format turns 3.456 into the text "3.46", and the assignment converts it
                        ' back to a Double. The stored price is therefore rounded to two decimals,
                        ' and zero skips the round trip.
                        If PM_STDSELLINGPRICE <> 0 Then
                            PM_STDSELLINGPRICE = Format(PM_STDSELLINGPRICE, "0.00")
                        End If

                        'PM_CURRENTCOSTPRICE
                        Dim PM_CURRENTCOSTPRICE_Ord As Integer = FBTraderDataReader.GetOrdinal("PM_CURRENTCOSTPRICE")
                        If FBTraderDataReader.IsDBNull(PM_CURRENTCOSTPRICE_Ord) Then
                            PM_CURRENTCOSTPRICE = 0
                        Else
                            PM_CURRENTCOSTPRICE = FBTraderDataReader.Item(PM_CURRENTCOSTPRICE_Ord)
                        End If
                        ' The current, average and last cost prices use the same two-decimal
                        ' rounding as the selling price.
                        If PM_CURRENTCOSTPRICE <> 0 Then
                            PM_CURRENTCOSTPRICE = Format(PM_CURRENTCOSTPRICE, "0.00")
                        End If

                        'PM_AVGCOSTPRICE
                        Dim PM_AVGCOSTPRICE_Ord As Integer = FBTraderDataReader.GetOrdinal("PM_AVGCOSTPRICE")
                        If FBTraderDataReader.IsDBNull(PM_AVGCOSTPRICE_Ord) Then
                            PM_AVGCOSTPRICE = 0
                        Else
                            PM_AVGCOSTPRICE = FBTraderDataReader.Item(PM_AVGCOSTPRICE_Ord)
                        End If
                        If PM_AVGCOSTPRICE <> 0 Then
                            PM_AVGCOSTPRICE = Format(PM_AVGCOSTPRICE, "0.00")
                        End If

                        'PM_LASTCOSTPRICE
                        Dim PM_LASTCOSTPRICE_Ord As Integer = FBTraderDataReader.GetOrdinal("PM_LASTCOSTPRICE")
                        If FBTraderDataReader.IsDBNull(PM_LASTCOSTPRICE_Ord) Then
                            PM_LASTCOSTPRICE = 0
                        Else
                            PM_LASTCOSTPRICE = FBTraderDataReader.Item(PM_LASTCOSTPRICE_Ord)
                        End If
                        If PM_LASTCOSTPRICE <> 0 Then
                            PM_LASTCOSTPRICE = Format(PM_LASTCOSTPRICE, "0.00")
                        End If

                        'PM_USERFIELD2
                        Dim PM_USERFIELD2_Ord As Integer = FBTraderDataReader.GetOrdinal("PM_USERFIELD2")
                        If FBTraderDataReader.IsDBNull(PM_USERFIELD2_Ord) Then
                            PM_USERFIELD2 = "0"
                        Else
                            PM_USERFIELD2 = FBTraderDataReader.Item(PM_USERFIELD2_Ord)
                        End If
                        ' The user field is text. An empty value becomes "0" and commas become
                        ' dots, so "2,5" is stored as "2.5".
                        If PM_USERFIELD2 <> "0" Then
                            If PM_USERFIELD2 = "" Then
                                PM_USERFIELD2 = "0"
                            End If
                            If PM_USERFIELD2.Contains(",") Then
                                PM_USERFIELD2 = PM_USERFIELD2.Replace(",", ".")
                            End If
                        End If

                        'PB_NAME
                        Dim PB_NAME_Ord As Integer = FBTraderDataReader.GetOrdinal("PB_NAME")
                        If FBTraderDataReader.IsDBNull(PB_NAME_Ord) Then
                            PB_NAME = "No Brand"
                        Else
                            PB_NAME = FBTraderDataReader.Item(PB_NAME_Ord)
                        End If

                        'ST_NAME
                        Dim ST_NAME_Ord As Integer = FBTraderDataReader.GetOrdinal("ST_NAME")
                        If FBTraderDataReader.IsDBNull(ST_NAME_Ord) Then
                            ST_NAME = "No Store"
                        Else
                            ST_NAME = FBTraderDataReader.Item(ST_NAME_Ord)
                        End If

                        'PL_QTYONHAND
                        Dim PL_QTYONHAND_Ord As Integer = FBTraderDataReader.GetOrdinal("PL_QTYONHAND")
                        If FBTraderDataReader.IsDBNull(PL_QTYONHAND_Ord) Then
                            PL_QTYONHAND = 0
                        Else
                            PL_QTYONHAND = FBTraderDataReader.Item(PL_QTYONHAND_Ord)
                        End If


                        'Insert all the data in the database table
                        Try
                            ' One parameterised insert runs per source row. The parameters are
                            ' cleared each time so no value from the previous row remains.
                            FBProductReportsCommand.CommandText = "" & _
                            "INSERT INTO RPT_INVENTORYBYVALUEBYQTY" & _
                            " (" & _
                            "PM_PRODUCTCODE, " & _
                            "PM_DESCRIPTION, " & _
                            "PM_STDSELLINGPRICE, " & _
                            "PM_CURRENTCOSTPRICE, " & _
                            "PM_AVGCOSTPRICE, " & _
                            "PM_LASTCOSTPRICE, " & _
                            "PM_USERFIELD2, " & _
                            "PB_NAME, " & _
                            "ST_NAME, " & _
                            "PL_QTYONHAND" & _
                            ") values(" & _
                            "@PM_PRODUCTCODE," & _
                            "@PM_DESCRIPTION," & _
                            "@PM_STDSELLINGPRICE," & _
                            "@PM_CURRENTCOSTPRICE," & _
                            "@PM_AVGCOSTPRICE," & _
                            "@PM_LASTCOSTPRICE," & _
                            "@PM_USERFIELD2," & _
                            "@PB_NAME," & _
                            "@ST_NAME," & _
                            "@PL_QTYONHAND" & _
                            ")"
                            FBProductReportsCommand.Parameters.Clear()
                            FBProductReportsCommand.Parameters.AddWithValue("@PM_PRODUCTCODE", PM_PRODUCTCODE)
                            FBProductReportsCommand.Parameters.AddWithValue("@PM_DESCRIPTION", PM_DESCRIPTION)
                            FBProductReportsCommand.Parameters.AddWithValue("@PM_STDSELLINGPRICE", PM_STDSELLINGPRICE)
                            FBProductReportsCommand.Parameters.AddWithValue("@PM_CURRENTCOSTPRICE", PM_CURRENTCOSTPRICE)
                            FBProductReportsCommand.Parameters.AddWithValue("@PM_AVGCOSTPRICE", PM_AVGCOSTPRICE)
                            FBProductReportsCommand.Parameters.AddWithValue("@PM_LASTCOSTPRICE", PM_LASTCOSTPRICE)
                            FBProductReportsCommand.Parameters.AddWithValue("@PM_USERFIELD2", PM_USERFIELD2)
                            FBProductReportsCommand.Parameters.AddWithValue("@PB_NAME", PB_NAME)
                            FBProductReportsCommand.Parameters.AddWithValue("@ST_NAME", ST_NAME)
                            FBProductReportsCommand.Parameters.AddWithValue("@PL_QTYONHAND", PL_QTYONHAND)
                            FBProductReportsCommand.ExecuteNonQuery()

                            SyteRoMainForm.lblStatus.Text = "Loading inventory by value by quantity data <" & Count & ">"
                            ' Maximum is raised to Count before Value is set to it, because a
                            ' ProgressBar rejects a Value above its Maximum. The bar therefore
                            ' shows full while rows load.
                            SyteRoMainForm.PrgMain.Maximum = Count
                            SyteRoMainForm.PrgMain.Value = Count
                            Application.DoEvents()
                        Catch ex As Exception
                            ' Any insert failure stops the whole load: the product code is shown
                            ' and both connections and their pools are released. Exit Sub then
                            ' skips the fill below, so the viewer is not refreshed, but the outer
                            ' Finally still resets the main form.
                            MessageBox.Show("Errors where detected in this line:" & Chr(13) & Chr(10) & PM_PRODUCTCODE & Chr(13) & Chr(10) & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

                            FBTraderDataReader.Close()
                            FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(FBTraderConnection)
                            FBTraderConnection.Close()
                            FBTraderConnection.Dispose()
                            FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(FBProductReportsConnection)
                            FBProductReportsConnection.Close()
                            FBProductReportsConnection.Dispose()

                            FBTraderCommand.Dispose()
                            FBProductReportsCommand.Dispose()

                            RPT_INVENTORYBYVALUEBYQTYTableAdapter.Dispose()
                            RPT_INVENTORYBYVALUEBYQTYBindingSource.Dispose()
                            SyteRoMainForm.PrgMain.Value = 0
                            SyteRoMainForm.lblStatus.Text = "Ready."
                            Application.DoEvents()
                            Exit Sub
                        End Try

                    End While
                    ' After the last row the reports connection is released first. The reader and
                    ' the trader connection are closed below.
                    FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(FBProductReportsConnection)
                    FBProductReportsConnection.Close()
                    FBProductReportsConnection.Dispose()
                End Using

                ' The reader, trader connection and command are closed explicitly, and then every
                ' Firebird pool is cleared.
                FBTraderDataReader.Close()
                FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(FBTraderConnection)
                FBTraderConnection.Close()
                FBTraderConnection.Dispose()
                FBTraderCommand.Dispose()
                FirebirdSql.Data.FirebirdClient.FbConnection.ClearAllPools()

                SyteRoMainForm.PrgMain.Value = 0
            End Using
        Finally
            ' This runs on success, on Exit Sub and on an exception from the query. An exception
            ' still leaves Load afterwards, because there is no Catch.
            FirebirdSql.Data.FirebirdClient.FbConnection.ClearAllPools()
            SyteRoMainForm.PrgMain.Maximum = 100
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()
        End Try

        Try
            'Load the recordset output in the datagridview.
            RPT_INVENTORYBYVALUEBYQTYTableAdapter.Fill(DSSyteRo.RPT_INVENTORYBYVALUEBYQTY)

            Me.SyteRoInventoryByValueByQtyReportViewer.RefreshReport()
        Catch ex As Exception
            ' GetErrors returns rows the fill marked with errors, such as constraint failures.
            ' With none, the raw exception is shown; otherwise each column in error gets its own
            ' message box and a debug output line.
            Dim dte() As System.Data.DataRow = DSSyteRo.RPT_INVENTORYBYVALUEBYQTY.GetErrors
            System.Diagnostics.Debug.WriteLine("YourDataTable Errors:" & dte.Length)
            If dte.Length = 0 Then MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            For i As Integer = 0 To dte.Length - 1
                For Each dc As System.Data.DataColumn In dte(i).GetColumnsInError()
                    System.Diagnostics.Debug.WriteLine(dc.ColumnName & ":" & dte(i).GetColumnError(dc))
                    MessageBox.Show("ColumnName: " & dc.ColumnName & " - " & dte(i).GetColumnError(dc))
                Next
            Next
        End Try
    End Sub

End Class
