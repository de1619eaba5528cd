Imports FirebirdSql.Data.FirebirdClient
Imports FirebirdSql.Data

''' <summary>
''' Builds and shows the inventory 123 report. On load it fills the RPT_INVENTORY123 table in the
''' CSReports database from ledger data in the CSTrader database. Two filtering passes then delete
''' rows from it, and the report viewer is bound to whatever rows remain. On close the table is
''' emptied again.
''' </summary>
Public Class SyteRoInventory123ReportForm

    Private Const V As Integer = 1

    ''' <summary>
    ''' Runs five steps in a fixed order: empty the table, copy aggregated stock rows into it,
    ''' delete product codes with any row at 4 or more, delete product codes whose quantity summed
    ''' across rows falls outside 1 to 3, then fill and refresh the report. Each later step reads
    ''' the table left by the one before, so reordering the steps changes which products appear.
    ''' </summary>
    Private Sub SyteRoInventory123ReportForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim TraStoreID, DateFrom, DateTo, TimeFrom, TimeTo, TraSeasonID, TraDepartmentID As String
        ' TraStoreID, TraDepartmentID and TraSeasonID are pasted as text into IN (...) lists in
        ' the trader query. They must already be comma-separated lists of SQL values. An empty
        ' string gives "IN ()", which is not a valid list.
        TraStoreID = SyteRoSelectionForm.TraStoreID
        DateFrom = SyteRoSelectionForm.DateFrom
        DateTo = SyteRoSelectionForm.DateTo
        TimeFrom = SyteRoSelectionForm.TimeFrom
        TimeTo = SyteRoSelectionForm.TimeTo
        TraSeasonID = SyteRoSelectionForm.TraSeasonID
        TraDepartmentID = SyteRoSelectionForm.TraDepartmentID

        ' Only the two dates reach the report, as parameters. They are applied at the end, after
        ' the table has been filled and filtered.
        Dim rpDateFrom As New Microsoft.Reporting.WinForms.ReportParameter("DateFrom", DateFrom)
        Dim rpDateTo As New Microsoft.Reporting.WinForms.ReportParameter("DateTo", DateTo)

        Dim cnReport As FbConnection
        Dim cmReport As FbCommand
        Dim sdrReport As FbDataReader

        Dim cnReportTransaction As FbConnection
        Dim cmReportTransaction As FbCommand

        Dim cnTrader As FbConnection
        Dim cmTrader As FbCommand
        Dim sdrTrader As FbDataReader

        Dim cnTrader1 As FbConnection
        Dim cmTrader1 As FbCommand

        ' strProductcode is reused by all three passes. The error messages show whichever code was
        ' read last when the failure happened.
        Dim strProductcode As String = "none"
        Dim strProductDescription As String
        Dim i_sdrReport_PM_CHILDCATEGORY3CODE As Integer
        ' Despite its name, this holds the store name that is written to ST_NAME, not a category
        ' code.
        Dim strI_sdrReport_PM_CHILDCATEGORY3CODE As String
        Dim strML_SupplierCode As String
        Dim strML_SupplierName As String
        Dim strDL_DepartmentCode As String
        Dim strDL_DepartmentName As String
        Dim strQty As String
        Dim strCostPrice As String
        Dim strSellingPrice As String
        Dim strCategory3 As String
        Dim strCategory4 As String
        Dim strQty1 As String
        Dim strMarkDown As String

        ' All work runs inside the Load event on the UI thread. Each status change is followed by
        ' DoEvents so the main form's label and progress bar repaint while the loops run.
        SyteRoMainForm.lblStatus.Text = "Clearing inventory 123 data."
        System.Windows.Forms.Application.DoEvents()

        cnReport = New FbConnection(My.Settings.CSReports)
        cmReport = New FbCommand

        ' This Open sits outside the Try, so a failed connection leaves Load straight away with
        ' nothing cleared and no report filled.
        cnReport.Open()
        Try
            cmReport.Connection = cnReport
            ' Removes rows left from an earlier run so they are not mixed into this report.
            ' FormClosing issues the same delete.
            cmReport.CommandText = "delete from RPT_INVENTORY123"
            cmReport.ExecuteNonQuery()

        Finally
            cnReport.Close()
            cnReport.Dispose()
        End Try


        ' Three connections are used. cnReportTransaction writes and re-reads the report table.
        ' cnTrader reads the source data. cnTrader1 is only opened in the third pass, where it
        ' runs the inner rescan of the report table.
        cnReportTransaction = New FbConnection(My.Settings.CSReports)
        cnTrader = New FbConnection(My.Settings.CSTrader)
        cnTrader1 = New FbConnection(My.Settings.CSReports)

        cmReport = New FbCommand
        cmTrader = New FbCommand
        cmTrader1 = New FbCommand

        Try
            cnReportTransaction.Open()
            cnTrader.Open()
            cmReport.Connection = cnReportTransaction
            cmTrader.Connection = cnTrader

            ' Produces one row per store and product. Colour and size joins carry "1 = 0" so they
            ' never match, which leaves one group per product per store. Quantities are summed
            ' over the matching ledger rows. Each ledger row must have PL_QTYONHAND of at least 1,
            ' which is what the two OR-ed conditions amount to. The ps_allowedit test applies to a
            ' left-joined table, so a product with no status row gives null there and is excluded.
            ' Only nine of the selected columns are read below. ORDER BY 6 sorts by ST_NAME, the
            ' sixth select column.
            cmTrader.CommandText = "SELECT (PM_PRODUCTCODE) AS PM_PRODUCTCODE, " & _
            " MAX(CASE CHAR_LENGTH(COALESCE(PXC_COLOUR_DESCRIPTION, '')) WHEN 0 then PM_DESCRIPTION || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') else SUBSTRING(PM_DESCRIPTION FROM 1 FOR 30) || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') end) as PM_DESCRIPTION, " & _
            " MAX('SPNAME' || ' (' || 'SPCODE' || ')') AS SP_NAME_SP_ACCOUNTCODE, MAX('SPNAME') AS SP_NAME, MAX('SPCODE') AS SP_ACCOUNTCODE, MAX(ST_NAME) AS ST_NAME, (ST_NAME || ST_ID) AS ST_NAME_ST_ID, MAX(COALESCE(PM_CURRENTCOSTPRICE, 0.0)) AS PM_CURRENTCOSTPRICE, MAX(PM_ITEMTYPE) AS PM_ITEMTYPE," & _
            " MAX(COALESCE(PK_QTY, 1)) AS PK_QTY, MAX(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE ELSE PM_STDSELLINGPRICE End, 0.0)) AS PM_SELLINGPRICE, SUM(COALESCE(PL_QTYONPURCHASEORDER, 0.0)) AS PL_QTYONPURCHASEORDER, SUM(COALESCE(PL_QTYONHAND, 0.0)) AS QTYONHAND," & _
            " SUM(COALESCE(PM_CURRENTCOSTPRICE * (PL_QTYONHAND), 0.0) / COALESCE(PK_QTY, 1.0))" & _
            " AS PM_COSTVALUE, SUM(CASE 0 WHEN 0 THEN CAST(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND) END, 0.0) * 100 / (100 + TX_RATE) AS NUMERIC(18,2)) ELSE COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND) END, 0.0) END) AS PM_RETAILVALUE, SUM(COALESCE(PL_SALES_QTY_MTD, 0.0)) AS PL_SALES_QTY_MTD, SUM(COALESCE(PL_SALES_QTY_YTD, 0.0)) AS PL_SALES_QTY_YTD, MAX(LC_NAME) AS LC_NAME, MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID," & _
            " MAX((C1.CT_NAME || ' (' || PM_CATEGORY_ID1 || ')')) AS C1_CT_NAME_C1_CT_CODE, MAX((C2.CT_NAME || ' (' || PM_CATEGORY_ID2 || ')')) AS C2_CT_NAME_C2_CT_CODE, MAX((C3.CT_NAME || ' (' || PM_CATEGORY_ID3 || ')')) AS C3_CT_NAME_C3_CT_CODE, MAX((C4.CT_NAME || ' (' || PM_CATEGORY_ID4 || ')')) AS C4_CT_NAME_C4_CT_CODE, MAX((PM_CATEGORY_ID1)) AS C1_CAT_CODE, MAX((PM_CATEGORY_ID2)) AS C2_CAT_CODE, MAX((PM_CATEGORY_ID3)) AS C3_CAT_CODE, MAX((PM_CATEGORY_ID4)) AS C4_CAT_CODE, (COALESCE(PXC_COLOURCODE, '')) AS PXC_COLOURCODE, MAX(PXC_COLOUR_DESCRIPTION || ' - ' || PXC_COLOURCODE) AS COLOURNAME, (COALESCE(PXS_SIZECODE, '')) AS PXS_SIZECODE, MAX(PXS_SIZE_DESCRIPTION || ' - ' || PXS_SIZECODE) AS SIZENAME," & _
            " MAX(U1.UF_ID) AS U1_UF_ID, MAX(U1.UF_NAME) AS U1_UF_NAME, MAX(PB_NAME) AS PB_NAME, MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID " & _
            " FROM PRODUCTS Join TAX_CODES ON (TX_ID=PM_TAXCODE_ID) LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID)" & _
            " /* LEFT OUTER JOIN PRODUCT_SUPPLIERS ON (PS_PRODUCTCODE=PM_PRODUCTCODE AND PS_PRIMARY=1) LEFT OUTER JOIN SUPPLIERS ON (SP_ACCOUNTCODE=PS_SUPPLIERCODE) */" & _
            " LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=PM_CATEGORY_ID1 AND C1.CT_TYPE='0') LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=PM_CATEGORY_ID2 AND C2.CT_TYPE='1') LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=PM_CATEGORY_ID3 AND C3.CT_TYPE='2') LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=PM_CATEGORY_ID4 AND C4.CT_TYPE='3') LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=PM_PRODUCTCODE AND PK_COSTINGPACK <> 0)" & _
            " LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) JOIN STORES ON (ST_ID not in (-1))" & _
            " LEFT OUTER JOIN PRODUCT_LOCATION ON (PLC_PRODUCTCODE=PM_PRODUCTCODE and PLC_LOCATION_ID in (-1)) LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID=ST_ID AND PL_PRODUCTCODE=PM_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2='')) AND (PL_LOCATION_ID=PLC_LOCATION_ID or (PLC_LOCATION_ID is null AND PL_LOCATION_ID=0)))" & _
            " LEFT OUTER JOIN LOCATIONS ON (LC_ID=PLC_LOCATION_ID) " & _
            " LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID)" & _
            " WHERE 1 = 1 And PL_STORE_ID IN (" & TraStoreID & ") And PM_CATEGORY_ID1 IN (" & TraDepartmentID & ") AND PM_CATEGORY_ID4 IN (" & TraSeasonID & ") AND (PL_QTYONHAND > 1 Or (PL_QTYONHAND = 1 And PL_QTYONHAND >= 1))" & _
             " And PM_STOCKTYPE <> 1 And (ps_allowedit <> 1) GROUP BY ST_NAME_ST_ID, PM_PRODUCTCODE, PXC_COLOURCODE, PXS_SIZECODE ORDER BY 6,MAX(PM_DESCRIPTION),MAX(PXC_COLOUR_DESCRIPTION),MAX(PXS_SORT)"

            ' This SELECT is never executed on this command. The loop below replaces CommandText
            ' with the INSERT before cmReport runs.
            cmReport.CommandText = "SELECT ST_NAME, PM_PRODUCTCODE, PM_DESCRIPTION, QTYONHAND FROM RPT_INVENTORY123"


            SyteRoMainForm.lblStatus.Text = "Loading inventory 123 data."
            System.Windows.Forms.Application.DoEvents()

            ' Streams the source rows and copies each one into the report table as soon as it is
            ' read. intRowCounter therefore counts rows inserted so far.
            sdrTrader = cmTrader.ExecuteReader
            Dim intRowCounter As Int32 = 0
            While sdrTrader.Read = True
                intRowCounter += 1

                ' Every column is checked for DBNull and given placeholder text instead, so the
                ' INSERT never binds a null value.
                Dim ST_NAMEColumn As Integer = sdrTrader.GetOrdinal("ST_NAME")
                If sdrTrader.IsDBNull(ST_NAMEColumn) Then
                    strI_sdrReport_PM_CHILDCATEGORY3CODE = "No Store"
                Else
                    strI_sdrReport_PM_CHILDCATEGORY3CODE = sdrTrader(ST_NAMEColumn)
                    ' Replace removes every occurrence of the fixed prefix, not only a leading
                    ' one. For example, "prefix Main" becomes "Main".
                    If strI_sdrReport_PM_CHILDCATEGORY3CODE.Contains("SHOPCO @ ") Then
                        strI_sdrReport_PM_CHILDCATEGORY3CODE = Replace(strI_sdrReport_PM_CHILDCATEGORY3CODE, "SHOPCO @ ", "")
                    End If
                End If

                Dim PM_PRODUCTCODEColumn As Integer = sdrTrader.GetOrdinal("PM_PRODUCTCODE")
                If sdrTrader.IsDBNull(PM_PRODUCTCODEColumn) Then
                    strProductcode = "No Product Code"
                Else
                    strProductcode = sdrTrader(PM_PRODUCTCODEColumn)
                End If

                Dim PM_DESCRIPTIONColumn As Integer = sdrTrader.GetOrdinal("PM_DESCRIPTION")
                If sdrTrader.IsDBNull(PM_DESCRIPTIONColumn) Then
                    strProductDescription = "No Product Description"
                Else
                    strProductDescription = sdrTrader(PM_DESCRIPTIONColumn)
                End If

                Dim QTYONHANDColumn As Integer = sdrTrader.GetOrdinal("QTYONHAND")
                If sdrTrader.IsDBNull(QTYONHANDColumn) Then
                    ' Numeric columns are carried as strings and bound as string parameters.
                    ' Assigning a reader value to a String relies on VB's implicit conversion,
                    ' which formats numbers using the current culture.
                    strQty = "0"
                Else
                    strQty = sdrTrader(QTYONHANDColumn)
                End If

                Dim PM_CURRENTCOSTPRICEIdx As Integer = sdrTrader.GetOrdinal("PM_CURRENTCOSTPRICE")
                If sdrTrader.IsDBNull(PM_CURRENTCOSTPRICEIdx) Then
                    strCostPrice = "0"
                Else
                    strCostPrice = sdrTrader(PM_CURRENTCOSTPRICEIdx)
                End If

                Dim PM_SELLINGPRICEIdx As Integer = sdrTrader.GetOrdinal("PM_SELLINGPRICE")
                If sdrTrader.IsDBNull(PM_SELLINGPRICEIdx) Then
                    strSellingPrice = "0"
                Else
                    strSellingPrice = sdrTrader(PM_SELLINGPRICEIdx)
                End If

                ' Category 1 appears in the report as the department and category 4 as the season.
                ' Each comes from the query as "name (code)". The variable names strCategory3 and
                ' strCategory4 do not match which categories they hold.
                Dim C1_CT_NAME_C1_CT_CODEIdx As Integer = sdrTrader.GetOrdinal("C1_CT_NAME_C1_CT_CODE")
                If sdrTrader.IsDBNull(C1_CT_NAME_C1_CT_CODEIdx) Then
                    strCategory3 = "NO DEPARTMENT"
                Else
                    strCategory3 = sdrTrader(C1_CT_NAME_C1_CT_CODEIdx)
                End If

                Dim C4_CT_NAME_C4_CT_CODEIdx As Integer = sdrTrader.GetOrdinal("C4_CT_NAME_C4_CT_CODE")
                If sdrTrader.IsDBNull(C4_CT_NAME_C4_CT_CODEIdx) Then
                    strCategory4 = "NO SEASON"
                Else
                    strCategory4 = sdrTrader(C4_CT_NAME_C4_CT_CODEIdx)
                End If

                Dim U1_UF_NAMEIdx As Integer = sdrTrader.GetOrdinal("U1_UF_NAME")
                If sdrTrader.IsDBNull(U1_UF_NAMEIdx) Then
                    strMarkDown = " NO MD"
                Else
                    ' Removes the word MARKDOWN from user field 1. For example, "MARKDOWN 20%"
                    ' becomes " 20%". A null field becomes " NO MD", which also starts with a
                    ' space.
                    strMarkDown = Replace(sdrTrader(U1_UF_NAMEIdx), "MARKDOWN", "")
                End If


                Try
                    ' The INSERT text is set again on every row and the parameters are cleared
                    ' first, so each execution binds only this row's nine values.
                    cmReport.CommandText = "INSERT INTO RPT_INVENTORY123 (ST_NAME, " & _
                                  "PM_PRODUCTCODE, PM_DESCRIPTION, QTYONHAND, PM_CURRENTCOSTPRICE, " & _
                                  "PM_SELLINGPRICE, C1_CT_NAME_C1_CT_CODE, C4_CT_NAME_C4_CT_CODE, U1_UF_NAME) " & _
                                  "values(@ST_NAME, @PM_PRODUCTCODE, @PM_DESCRIPTION, @QTYONHAND, @PM_CURRENTCOSTPRICE, " & _
                                  "@PM_SELLINGPRICE, @C1_CT_NAME_C1_CT_CODE, @C4_CT_NAME_C4_CT_CODE, @U1_UF_NAME)"
                    cmReport.Parameters.Clear()
                    cmReport.Parameters.AddWithValue("@ST_NAME", strI_sdrReport_PM_CHILDCATEGORY3CODE)
                    cmReport.Parameters.AddWithValue("@PM_PRODUCTCODE", strProductcode)
                    cmReport.Parameters.AddWithValue("@PM_DESCRIPTION", strProductDescription)
                    cmReport.Parameters.AddWithValue("@QTYONHAND", strQty)
                    cmReport.Parameters.AddWithValue("@PM_CURRENTCOSTPRICE", strCostPrice)
                    cmReport.Parameters.AddWithValue("@PM_SELLINGPRICE", strSellingPrice)
                    cmReport.Parameters.AddWithValue("@C1_CT_NAME_C1_CT_CODE", strCategory3)
                    cmReport.Parameters.AddWithValue("@C4_CT_NAME_C4_CT_CODE", strCategory4)
                    cmReport.Parameters.AddWithValue("@U1_UF_NAME", strMarkDown)

                    ' Each row is inserted separately with no explicit transaction. Rows inserted
                    ' before a failure stay in the table.
                    cmReport.ExecuteNonQuery()

                    SyteRoMainForm.lblStatus.Text = "Loading inventory 123 data. " & intRowCounter
                    ' The total row count is not known in advance, so Maximum and Value are both
                    ' set to the running count. The bar therefore shows full while rows load.
                    SyteRoMainForm.PrgMain.Maximum = intRowCounter
                    SyteRoMainForm.PrgMain.Value = intRowCounter
                    System.Windows.Forms.Application.DoEvents()

                Catch ex As Exception
                    ' Any failed insert (the message refers to a duplicate check) shows the store
                    ' name and the exception, closes the reader and both open connections, and
                    ' leaves Load. The Finally block still runs afterwards, and the report is
                    ' never filled.
                    MessageBox.Show("Errors where detected in this line: Duplicate check" & vbNewLine & strI_sdrReport_PM_CHILDCATEGORY3CODE & vbNewLine & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    sdrTrader.Close()
                    cnTrader.Close()
                    cnTrader.Dispose()
                    cnReportTransaction.Close()
                    cnReportTransaction.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    System.Windows.Forms.Application.DoEvents()
                    Exit Sub
                End Try

            End While
            ' Pass one is complete. The source reader and connection are released before the
            ' report table is reread.
            sdrTrader.Close()
            cnTrader.Close()
            cnTrader.Dispose()

            cnReportTransaction.Close()
            cnReportTransaction.Dispose()

            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            System.Windows.Forms.Application.DoEvents()

            '************************************************************************'
            '********************************FINDING ANY QTY GREATER THAN 3**********'
            '************************************************************************'
            cnReportTransaction = New FbConnection(My.Settings.CSReports)
            ' Pass two collects every product code that has at least one row in the report table
            ' with QTYONHAND of 4 or more.
            cmReport = New FbCommand

            cnReportTransaction.Open()

            cmReport.Connection = cnReportTransaction


            cmReport.CommandText = "SELECT ST_NAME, PM_PRODUCTCODE, PM_DESCRIPTION, QTYONHAND FROM RPT_INVENTORY123"

            SyteRoMainForm.lblStatus.Text = "Finding items greater than three."
            System.Windows.Forms.Application.DoEvents()

            sdrReport = cmReport.ExecuteReader

            Dim intRowCounter123 As Int32 = 0
            Dim decreportinventory123 As Decimal = 0
            Dim strproductCodeList123 As New List(Of String)
            Dim strproductCodeCount123 As Int32 = 0


            Try
                While sdrReport.Read = True
                    intRowCounter123 += 1
                    Dim PM_PRODUCTCODEOrdinal123 As Integer = sdrReport.GetOrdinal("PM_PRODUCTCODE")
                    If sdrReport.IsDBNull(PM_PRODUCTCODEOrdinal123) Then
                        strProductcode = "No Product Code"
                    Else
                        strProductcode = sdrReport(PM_PRODUCTCODEOrdinal123)
                    End If
                    Dim QTYONHANDOrdinal123 As Integer = sdrReport.GetOrdinal("QTYONHAND")
                    If sdrReport.IsDBNull(QTYONHANDOrdinal123) Then
                        strQty = "0"
                    Else
                        strQty = sdrReport(QTYONHANDOrdinal123)
                    End If

                    ' Converts the quantity string implicitly to Decimal. A string that does not
                    ' parse throws, and the Catch below reports it with the last product code
                    ' read.
                    decreportinventory123 = strQty
                    ' "Not < 4" means 4 or more. For example, 3.5 is left alone while 4 is
                    ' collected.
                    If Not decreportinventory123 < 4 Then
                        ' The first code is added directly and later codes only when they are
                        ' absent. The list therefore holds each code once, and
                        ' strproductCodeCount123 always equals its length.
                        If strproductCodeList123.Count = 0 Then
                            strproductCodeList123.Add(strProductcode)
                            strproductCodeCount123 += 1
                        Else
                            If Not strproductCodeList123.Contains(strProductcode) Then
                                strproductCodeList123.Add(strProductcode)
                                strproductCodeCount123 += 1
                            End If
                        End If


                    End If

                    SyteRoMainForm.lblStatus.Text = "Finding items greater than three. " & intRowCounter123
                    SyteRoMainForm.PrgMain.Maximum = intRowCounter123
                    SyteRoMainForm.PrgMain.Value = intRowCounter123
                    System.Windows.Forms.Application.DoEvents()
                End While

            Catch ex As Exception
                MessageBox.Show("Errors where detected in this line:" & vbNewLine & strProductcode & vbNewLine & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                sdrReport.Close()
                cnReportTransaction.Close()
                cnReportTransaction.Dispose()
                SyteRoMainForm.PrgMain.Value = 0
                SyteRoMainForm.lblStatus.Text = "Ready."
                System.Windows.Forms.Application.DoEvents()
                Exit Sub
            End Try

            sdrReport.Close()
            cnReportTransaction.Close()
            cnReportTransaction.Dispose()

            SyteRoMainForm.PrgMain.Value = 0

            SyteRoMainForm.lblStatus.Text = "Removing items greater than three."
            System.Windows.Forms.Application.DoEvents()

            ' The bar now runs from 0 to the number of distinct codes to delete.
            SyteRoMainForm.PrgMain.Maximum = strproductCodeCount123
            SyteRoMainForm.PrgMain.Value = 0

            Dim count123 As Int32
            count123 = strproductCodeCount123
            cnReport = New FbConnection(My.Settings.CSReports)
            ' One connection is reused and opened and closed around each delete.
            cmReport = New FbCommand With {.Connection = cnReport}

            ' Deletes by product code alone. A product with 4 or more in any one store is removed
            ' from every store's rows. Walking the list backwards does not affect the result.
            For intCounter = strproductCodeList123.Count - 1 To 0 Step -1
                cmReport.CommandText = "delete from RPT_INVENTORY123 where PM_PRODUCTCODE=@PM_PRODUCTCODE"
                cmReport.Parameters.Clear()
                cmReport.Parameters.AddWithValue("@PM_PRODUCTCODE", strproductCodeList123(intCounter))
                cnReport.Open()
                cmReport.ExecuteNonQuery()
                cnReport.Close()
                count123 -= 1
                SyteRoMainForm.lblStatus.Text = "Removing items greater than three. " & count123
                ' Value stops at Maximum, because a WinForms ProgressBar throws if Value is set
                ' above Maximum.
                If SyteRoMainForm.PrgMain.Value = strproductCodeCount123 Then
                    SyteRoMainForm.PrgMain.Value = strproductCodeCount123
                Else
                    SyteRoMainForm.PrgMain.Value += 1
                End If
                System.Windows.Forms.Application.DoEvents()
            Next


            ' Clears pass two's totals and list. Later code does not read them.
            strproductCodeCount123 = 0
            decreportinventory123 = 0
            strproductCodeList123.Clear()

            cnReport.Dispose()

            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            System.Windows.Forms.Application.DoEvents()


            '************************************************************************'
            '********************************FINDING ANY QTY NOT BETWEEN ONE AND THREE**********'
            '************************************************************************'
            cnReportTransaction = New FbConnection(My.Settings.CSReports)
            ' Pass three handles each remaining row in turn. It adds that row's QTYONHAND to the
            ' quantities of every other row with the same product code, found by rescanning the
            ' whole table through cnTrader1. Codes whose total is outside 1 to 3 are collected.
            cmReport = New FbCommand

            cnReportTransaction.Open()

            cmReport.Connection = cnReportTransaction


            cmReport.CommandText = "SELECT ST_NAME, PM_PRODUCTCODE, PM_DESCRIPTION, QTYONHAND FROM RPT_INVENTORY123"

            ' Opened here for the first time. It lets the inner scan run while the outer reader on
            ' cnReportTransaction is still open.
            cnTrader1.Open()

            cmTrader1.Connection = cnTrader1


            cmTrader1.CommandText = "SELECT ST_NAME, PM_PRODUCTCODE, PM_DESCRIPTION, QTYONHAND FROM RPT_INVENTORY123"

            SyteRoMainForm.lblStatus.Text = "Finding items not between one and three."
            System.Windows.Forms.Application.DoEvents()

            sdrReport = cmReport.ExecuteReader


            Dim intRowCounter1 As Int32 = 0
            Dim intRowCounter2 As Int32 = 0
            ' deccount is the inner scan's row position and intRowCounter2 is the outer row's
            ' position. A matching position is skipped so the current row is not counted twice.
            ' This only picks out the right row while both unordered SELECTs return rows in the
            ' same order.
            Dim deccount As Int32 = 0
            Dim decreportinventory As Decimal = 0
            Dim strproductCode1 As String = "0"
            Dim strproductCodeList As New List(Of String)
            Dim strproductCodeCount As Int32 = 0


            Try
                While sdrReport.Read = True
                    intRowCounter1 += 1
                    intRowCounter2 += 1

                    Dim PM_PRODUCTCODEOrdinal As Integer = sdrReport.GetOrdinal("PM_PRODUCTCODE")
                    If sdrReport.IsDBNull(PM_PRODUCTCODEOrdinal) Then
                        strProductcode = "No Product Code"
                    Else
                        strProductcode = sdrReport(PM_PRODUCTCODEOrdinal)
                    End If
                    Dim QTYONHANDOrdinal As Integer = sdrReport.GetOrdinal("QTYONHAND")
                    If sdrReport.IsDBNull(QTYONHANDOrdinal) Then
                        strQty = "0"
                    Else
                        strQty = sdrReport(QTYONHANDOrdinal)
                    End If

                    decreportinventory = strQty
                    ' The full table is rescanned once per outer row, so the work grows with the
                    ' square of the row count.
                    sdrTrader = cmTrader1.ExecuteReader
                    While sdrTrader.Read = True
                        deccount += 1
                        Dim PM_PRODUCTCODEOrdinal2 As Integer = sdrTrader.GetOrdinal("PM_PRODUCTCODE")
                        ' When the inner product code is null, strproductCode1 keeps its value
                        ' from the previous inner row, or "0" before any row has been read.
                        If Not sdrTrader.IsDBNull(PM_PRODUCTCODEOrdinal2) Then
                            strproductCode1 = sdrTrader(PM_PRODUCTCODEOrdinal2)
                        End If
                        If strproductCode1 = strProductcode And Not (intRowCounter2 = deccount) Then
                            Dim QTYONHANDOrdinal123 As Integer = sdrTrader.GetOrdinal("QTYONHAND")
                            If sdrTrader.IsDBNull(QTYONHANDOrdinal123) Then
                                strQty1 = "0"
                            Else
                                strQty1 = sdrTrader(QTYONHANDOrdinal123)
                            End If
                            ' Example: rows for store A with 2 and store B with 2 give 2 + 2 = 4,
                            ' so the code is collected. A with 1 and B with 1 give 2, so it is
                            ' kept.
                            decreportinventory = decreportinventory + CDec(strQty1)
                        End If
                    End While
                    deccount = 0
                    ' Only the Else branch acts, collecting totals below 1 or above 3. The list is
                    ' not deduplicated, so a product with several rows can be added once per row.
                    ' Repeated deletes of the same code just find nothing left.
                    If decreportinventory <= 3 And decreportinventory >= 1 Then
                    Else
                        strproductCodeList.Add(strProductcode)
                        strproductCodeCount += 1
                    End If

                    strQty = "0"
                    strQty1 = "0"
                    decreportinventory = 0
                    ' The inner reader has to be closed before cmTrader1 can execute again for the
                    ' next outer row.
                    sdrTrader.Close()

                    SyteRoMainForm.lblStatus.Text = "Finding items not between one and three. " & intRowCounter1
                    SyteRoMainForm.PrgMain.Maximum = intRowCounter1
                    SyteRoMainForm.PrgMain.Value = intRowCounter1
                    System.Windows.Forms.Application.DoEvents()
                End While
                ' Reset after the loop. The position matching only matters during the loop.
                intRowCounter2 = 0

            Catch ex As Exception
                MessageBox.Show("Errors where detected in this line:" & vbNewLine & strProductcode & vbNewLine & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                sdrReport.Close()
                cnReportTransaction.Close()
                cnReportTransaction.Dispose()
                cnTrader1.Close()
                cnTrader1.Dispose()
                SyteRoMainForm.PrgMain.Value = 0
                SyteRoMainForm.lblStatus.Text = "Ready."
                System.Windows.Forms.Application.DoEvents()
                Exit Sub
            End Try

            sdrReport.Close()
            cnReportTransaction.Close()
            cnReportTransaction.Dispose()
            cnTrader1.Close()
            cnTrader1.Dispose()
            SyteRoMainForm.PrgMain.Value = 0

            SyteRoMainForm.lblStatus.Text = "Removing items not between one and three."
            System.Windows.Forms.Application.DoEvents()

            ' strproductCodeCount counts every addition, including repeats, so the bar's maximum
            ' matches the number of delete calls below.
            SyteRoMainForm.PrgMain.Maximum = strproductCodeCount
            SyteRoMainForm.PrgMain.Value = 0

            Dim count As Int32
            count = strproductCodeCount
            cnReport = New FbConnection(My.Settings.CSReports)
            cmReport = New FbCommand With {.Connection = cnReport}

            ' Same delete pattern as pass two. Whatever survives both passes is exactly what the
            ' report shows.
            For intCounter = strproductCodeList.Count - 1 To 0 Step -1
                cmReport.CommandText = "delete from RPT_INVENTORY123 where PM_PRODUCTCODE=@PM_PRODUCTCODE"
                cmReport.Parameters.Clear()
                cmReport.Parameters.AddWithValue("@PM_PRODUCTCODE", strproductCodeList(intCounter))
                cnReport.Open()
                cmReport.ExecuteNonQuery()
                cnReport.Close()
                count -= 1
                SyteRoMainForm.lblStatus.Text = "Removing items not between one and three. " & count
                ' Caps Value at Maximum, the same way as the earlier delete loop.
                If SyteRoMainForm.PrgMain.Value = strproductCodeCount Then
                    SyteRoMainForm.PrgMain.Value = strproductCodeCount
                Else
                    SyteRoMainForm.PrgMain.Value += 1
                End If
                System.Windows.Forms.Application.DoEvents()
            Next


            strproductCodeCount = 0
            decreportinventory = 0
            strproductCodeList.Clear()

            cnReport.Dispose()

            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            System.Windows.Forms.Application.DoEvents()
        Finally

            ' Runs after normal completion, after each Exit Sub in the Catch blocks above, and
            ' when an exception escapes the Try. It releases all three connections and puts the
            ' bar back to Maximum 100, Value 0.
            cnReportTransaction.Close()
            cnReportTransaction.Dispose()

            cnTrader.Close()
            cnTrader.Dispose()

            cnTrader1.Close()
            cnTrader1.Dispose()

            SyteRoMainForm.PrgMain.Maximum = 100
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            System.Windows.Forms.Application.DoEvents()
        End Try

        ' Reached only when no Catch has exited the method. The dates are passed to the local
        ' report before the data is loaded.
        Me.SyteRoInventory123ReportViewer.LocalReport.SetParameters(rpDateFrom)
        Me.SyteRoInventory123ReportViewer.LocalReport.SetParameters(rpDateTo)

        ' Loads the surviving RPT_INVENTORY123 rows into the DSSyteRo dataset that the report is
        ' bound to. RefreshReport then renders them.
        Me.RPT_INVENTORY123TableAdapter.Fill(Me.DSSyteRo.RPT_INVENTORY123)

        Me.SyteRoInventory123ReportViewer.RefreshReport()

    End Sub

    ''' <summary>
    ''' Empties the report table when the form closes so its rows do not outlast the report. A
    ''' failure is shown but does not stop the close. The adapter and binding source are disposed,
    ''' and the main form's status is reset.
    ''' </summary>
    Private Sub SyteRoInventory123ReportForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim cnReport As FbConnection
        Dim cmReport As FbCommand

        cnReport = New FbConnection(My.Settings.CSReports)
        cmReport = New FbCommand

        Try
            cnReport.Open()
            cmReport.Connection = cnReport
            ' The same unconditional delete used at the start of Load, so the table is empty
            ' between runs.
            cmReport.CommandText = "delete from RPT_INVENTORY123"
            cmReport.ExecuteNonQuery()

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            cnReport.Close()
            cnReport.Dispose()
        End Try

        Me.RPT_INVENTORY123TableAdapter.Dispose()
        Me.RPT_INVENTORY123BindingSource.Dispose()

        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        System.Windows.Forms.Application.DoEvents()
    End Sub
End Class
