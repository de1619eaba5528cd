' Builds a product listing report by copying trading-database rows into a staging table in the
' reports database, then shows that table in a local report viewer and writes product images to
' disk. On load, the form passes the chosen date range to the report and empties
' RPT_UEPRODUCTLISTING. It then inserts one row per query group with code, description, quantities
' and supplier. A second pass attaches each product's image and folder path to its rows and writes
' the image file when it is missing. Only after both passes does the table adapter refill the
' dataset and the viewer refresh. Closing the form empties the staging table and resets the main
' form's progress bar and status label.
Imports FirebirdSql.Data.FirebirdClient
Imports Microsoft.Reporting.WinForms
Public Class SyteRoUEProductListingReportForm


    ''' <summary>
    ''' Writes each PRODUCT_IMAGES row to the image folder as the product code plus ".jpg". The
    ''' connection string comes from the CSTrader setting.
    ''' </summary>
    Sub TraderImageUpdate()
        ' Reads every image row on a single open reader and saves each one under the main form's
        ' image folder; the folder sweep runs only after the reader loop ends.
        Dim conImage As New FirebirdSql.Data.FirebirdClient.FbConnection
        Dim cmdImage As New FirebirdSql.Data.FirebirdClient.FbCommand

        conImage.ConnectionString = My.Settings.CSTrader
        conImage.Open()
        Dim strQueryImage As String
        strQueryImage = "SELECT PI_PRODUCTCODE, PI_IMAGE FROM PRODUCT_IMAGES"
        cmdImage.Connection = conImage
        cmdImage.CommandText = strQueryImage
        Dim rdrImage As FirebirdSql.Data.FirebirdClient.FbDataReader
        rdrImage = cmdImage.ExecuteReader

        Do While rdrImage.Read
            Try
                Dim strImagePath As String = _
                      System.IO.Path.Combine _
                      (SyteRoMainForm.strImageDir, _
                       rdrImage("PI_PRODUCTCODE").ToString + ".jpg")
                SyteRoMainForm.lblStatus.Text = strImagePath
                Application.DoEvents()

                ' Existing files are skipped, so a changed image in the database never replaces a
                ' file already on disk.
                If System.IO.File.Exists(strImagePath) Then
                    SyteRoMainForm.lblStatus.Text = SyteRoMainForm.lblStatus.Text + " File exists"
                    Application.DoEvents()
                    Continue Do
                End If

                ' FileMode.Create makes the file before the null check, so a row with a null image
                ' leaves a zero-byte file behind; the sweep after the loop removes such files.
                Using fs As IO.FileStream = _
                      New IO.FileStream(strImagePath, IO.FileMode.Create)
                    If Not IsDBNull(rdrImage("PI_IMAGE")) Then
                        Dim iming As Byte() = DirectCast(rdrImage("PI_IMAGE"), Byte())
                        fs.Write(iming, 0, iming.Length)
                    End If
                End Using
            Catch ex As System.Exception
                ' The error is shown and the loop moves on to the next row, so one failing file
                ' does not end the export.
                MessageBox.Show("Errors where detected writing the image file." & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try

        Loop

        ' Set the path to the image folder.
        Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(SyteRoMainForm.strImageDir)

        ' Loop through each file.
        For Each fi As IO.FileInfo In di.GetFiles()
            ' If the file size is 0 delete the file.
            If fi.Length = 0 Then
                ' The sweep covers every file in the folder, so a zero-byte file is deleted
                ' whether or not this method wrote it.
                fi.Delete()
            End If
        Next fi

        ' The reader is closed before its connection; an exception from Open or ExecuteReader
        ' leaves the method before either close runs.
        rdrImage.Close()
        conImage.Close()

    End Sub

    Private Sub SyteRoUEProductListing_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Emptying the staging table on close leaves it clear for the next load; a failure is
        ' shown, the form still closes, and Finally closes the connection either way.
        Dim conReports As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
        Dim cmdReports As New FirebirdSql.Data.FirebirdClient.FbCommand
        Try
            conReports.Open()
            cmdReports.Connection = conReports
            cmdReports.CommandText = "delete from RPT_UEPRODUCTLISTING"
            cmdReports.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            conReports.Close()
            conReports.Dispose()
        End Try

        ' The adapter and binding source are disposed here because the form is closing and will
        ' not refill the dataset.
        Me.RPT_UEPRODUCTLISTINGTableAdapter.Dispose()
        Me.RPT_UEPRODUCTLISTINGBindingSource.Dispose()
        ' Maximum goes back to 100 because the loading loops in Load set it to their running row
        ' counts.
        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()

    End Sub

    Private Sub SyteRoUEProductListing_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim traid As String = SyteRoSelectionForm.TraStoreID
        Dim txtDateFro As String = SyteRoSelectionForm.DateFrom
        Dim txtDateT As String = SyteRoSelectionForm.DateTo
        Dim txtTimeFro As String = SyteRoSelectionForm.TimeFrom
        Dim txtTimeT As String = SyteRoSelectionForm.TimeTo
        Dim SeasonId As String = SyteRoSelectionForm.TraSeasonID
        Dim Deptid As String = SyteRoSelectionForm.TraDepartmentID

        ' The date strings are passed to the report unchanged; the names DateFrom and DateTo must
        ' match parameters defined in the report.
        Dim parDateFrom As New ReportParameter("DateFrom", txtDateFro)
        Dim parDateTo As New ReportParameter("DateTo", txtDateT)

        SyteRoUEProductListingReportViewer.LocalReport.SetParameters(parDateFrom)
        SyteRoUEProductListingReportViewer.LocalReport.SetParameters(parDateTo)

        'report data
        SyteRoMainForm.lblStatus.Text = "Clearing UE product listing data."
        Application.DoEvents()

        Dim conReportSrc As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
        Dim cmdReportSrc As New FirebirdSql.Data.FirebirdClient.FbCommand
        ' Open sits outside the Try, so a failed connection leaves Load before any data is loaded
        ' or the report is filled.
        conReportSrc.Open()
        Try
            cmdReportSrc.Connection = conReportSrc
            ' Clearing first means the report shows only rows loaded by this run.
            cmdReportSrc.CommandText = "delete from RPT_UEPRODUCTLISTING"
            cmdReportSrc.ExecuteNonQuery()
        Finally
            cmdReportSrc.Dispose()
            conReportSrc.Close()
            conReportSrc.Dispose()
        End Try

        'get a year ago
        Dim Fday As Integer

        If Month(DateTime.Now) = 1 Or Month(DateTime.Now) = 2 Then
            Fday = Year(Date.Now.Date) - 1
        Else
            Fday = Year(Date.Now.Date)
        End If

        Dim dFd0101 As Date = New Date(Fday, 3, 1)
        Dim n1 As Long = DateDiff(DateInterval.Day, dFd0101, DateTime.Now)


        Dim conTrader As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSTrader)
        Dim cmdTrader As New FirebirdSql.Data.FirebirdClient.FbCommand

        ' New objects are needed because the earlier connection and command were disposed in the
        ' Finally above.
        conReportSrc = New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
        cmdReportSrc = New FirebirdSql.Data.FirebirdClient.FbCommand

        'images
        Dim conTraderImage As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSTrader)
        Dim cmdTraderImage As New FirebirdSql.Data.FirebirdClient.FbCommand

        Dim conReport As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
        Dim cmdReport As New FirebirdSql.Data.FirebirdClient.FbCommand

        Dim conReportC As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
        Dim cmdReportC As New FirebirdSql.Data.FirebirdClient.FbCommand

        ' Five connections are opened in turn; the Finally below closes all of them whether the
        ' passes finish, exit early or throw.
        Try
            conTrader.Open()
            conReportSrc.Open()
            conTraderImage.Open()
            conReport.Open()
            conReportC.Open()
            cmdTrader.Connection = conTrader
            cmdReportSrc.Connection = conReportSrc

            cmdTraderImage.Connection = conTraderImage
            cmdReport.Connection = conReport
            cmdReportC.Connection = conReportC

            ' Rows are kept only where the ledger quantity is above zero and the status has
            ' ps_allowedit other than 1, then grouped by supplier, product, colour and size. The
            ' colour and size joins carry 1 = 0, so they match nothing; their codes come back
            ' null, and the ledger join takes its empty-subtype branch. A description keeps its
            ' full length when the colour description is empty, otherwise only 30 characters.
            ' ORDER BY 4 sorts by SP_NAME, the fourth column. PM_RETAILVALUE removes tax: price
            ' 12, quantity 5 and TX_RATE 20 give 60 * 100 / 120 = 50.00.
            cmdTrader.CommandText = "SELECT (PM_PRODUCTCODE) AS PM_PRODUCTCODE, MAX(" & _
                  "CASE CHAR_LENGTH(COALESCE(PXC_COLOUR_DESCRIPTION, '')) " & _
                  "WHEN 0 then PM_DESCRIPTION || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') " & _
                  "ELSE SUBSTRING(PM_DESCRIPTION FROM 1 FOR 30) || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') " & _
                  "end) as PM_DESCRIPTION, MAX('SP_NAME' || ' (' || 'SP_ACCOUNTCODE' || ')') AS SP_NAME_SP_ACCOUNTCODE, MAX(SP_NAME) AS SP_NAME, (SP_ACCOUNTCODE) AS SP_ACCOUNTCODE, MAX(CAST('STORE' AS VARCHAR(50))) AS ST_NAME, MAX(CAST('STORE' AS VARCHAR(50)) || CAST(1 AS SMALLINT)) AS ST_NAME_ST_ID, " & _
                  "MAX(COALESCE(PM_CURRENTCOSTPRICE, 0.0)) AS PM_CURRENTCOSTPRICE, MAX(PM_ITEMTYPE) AS PM_ITEMTYPE, MAX(COALESCE(PK_QTY, 1)) AS PK_QTY, MAX(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE ELSE PM_STDSELLINGPRICE END, 0.0)) AS PM_SELLINGPRICE, SUM(COALESCE(PL_QTYONPURCHASEORDER, 0.0)) AS PL_QTYONPURCHASEORDER, SUM(COALESCE(PL_QTYONHAND, 0.0)) AS QTYONHAND, SUM(COALESCE(PM_CURRENTCOSTPRICE * (PL_QTYONHAND), 0.0) / COALESCE(PK_QTY, 1.0)) AS PM_COSTVALUE, SUM(CASE 0 WHEN 0 THEN " & _
                  "CAST(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND) END, 0.0) * 100 / (100 + " & _
                  "TX_RATE) AS NUMERIC(18,2)) ELSE COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND) END, 0.0) END) AS PM_RETAILVALUE, SUM(COALESCE(PL_SALES_QTY_MTD, 0.0)) AS PL_SALES_QTY_MTD, " & _
                  "SUM(COALESCE(PL_SALES_QTY_YTD, 0.0)) AS PL_SALES_QTY_YTD, MAX(LC_NAME) AS LC_NAME, MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, MAX(C1.CT_NAME || ' (' || PM_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, " & _
                  "MAX(C2.CT_NAME || ' (' || PM_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, MAX(C3.CT_NAME || ' (' || PM_CATEGORY_ID3 || ')') AS C3_CT_NAME_C3_CT_CODE, " & _
                  "MAX(C4.CT_NAME || ' (' || PM_CATEGORY_ID4 || ')') AS C4_CT_NAME_C4_CT_CODE, MAX(PM_CATEGORY_ID1) AS C1_CAT_CODE, MAX(PM_CATEGORY_ID2) AS C2_CAT_CODE, " & _
                  "MAX(PM_CATEGORY_ID3) AS C3_CAT_CODE, MAX(PM_CATEGORY_ID4) AS C4_CAT_CODE, (COALESCE(PXC_COLOURCODE, '')) AS PXC_COLOURCODE, " & _
                  "MAX(PXC_COLOUR_DESCRIPTION || ' - ' || PXC_COLOURCODE) AS COLOURNAME, (COALESCE(PXS_SIZECODE, '')) AS PXS_SIZECODE, " & _
                  "MAX(PXS_SIZE_DESCRIPTION || ' - ' || PXS_SIZECODE) AS SIZENAME, MAX(U1.UF_ID) AS U1_UF_ID, MAX(U1.UF_NAME) AS U1_UF_NAME, MAX(PB_NAME) AS PB_NAME, " & _
                  "MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID, MAX(PI_IMAGE) AS PI_IMAGE " & _
                  "FROM PRODUCTS Join TAX_CODES ON (TX_ID=PM_TAXCODE_ID) " & _
                  "LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) " & _
                  "LEFT OUTER JOIN PRODUCT_SUPPLIERS ON (PS_PRODUCTCODE=PM_PRODUCTCODE AND PS_PRIMARY=1) " & _
                  "LEFT OUTER JOIN SUPPLIERS ON (SP_ACCOUNTCODE=PS_SUPPLIERCODE) " & _
                  "LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=PM_CATEGORY_ID1 AND C1.CT_TYPE='0') " & _
                  "LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=PM_CATEGORY_ID2 AND C2.CT_TYPE='1') " & _
                  "LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=PM_CATEGORY_ID3 AND C3.CT_TYPE='2') " & _
                  "LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=PM_CATEGORY_ID4 AND C4.CT_TYPE='3') " & _
                  "LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=PM_PRODUCTCODE AND PK_COSTINGPACK <> 0) " & _
                  "LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " & _
                  "LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " & _
                  "/* JOIN STORES ON (ST_ID in (22)) */ " & _
                  "LEFT OUTER JOIN PRODUCT_LOCATION ON (PLC_PRODUCTCODE=PM_PRODUCTCODE and PLC_LOCATION_ID in (-1)) " & _
                  "LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (22) AND PL_PRODUCTCODE=PM_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2='')) AND (PL_LOCATION_ID=PLC_LOCATION_ID or (PLC_LOCATION_ID is null AND PL_LOCATION_ID=0))) " & _
                  "LEFT OUTER JOIN LOCATIONS ON (LC_ID=PLC_LOCATION_ID) " & _
                  "LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) " & _
                  "LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) " & _
                  "LEFT OUTER JOIN PRODUCT_IMAGES ON (PM_PRODUCTCODE=PI_PRODUCTCODE) WHERE 1 = 1 AND PL_QTYONHAND > 0 AND (ps_allowedit <> 1) " & _
                  "GROUP BY SP_ACCOUNTCODE, PM_PRODUCTCODE, PXC_COLOURCODE, PXS_SIZECODE ORDER BY 4, MAX(PM_DESCRIPTION), MAX(PXC_COLOUR_DESCRIPTION), MAX(PXS_SORT)"

            cmdReportSrc.CommandText = "SELECT PM_PRODUCTCODE, PM_DESCRIPTION, PL_QTYONHAND, PL_QTYONHAND_SUB, PL_QTYONHAND_TOT, PL_QTYONPURCHASEORDER, PL_QTYONPURCHASEORDER_SUB, PL_QTYONPURCHASEORDER_TOT, SP_NAME, PI_IMAGE"


            ' Same query as cmdTrader with MAX(PI_PRODUCTCODE) added, which the image pass reads
            ' to match staging rows. PM_COSTVALUE divides by the pack quantity, or by 1 without a
            ' costing pack: cost 10, quantity 6 and pack 2 give 30.
            cmdTraderImage.CommandText = "SELECT (PM_PRODUCTCODE) AS PM_PRODUCTCODE, MAX(" & _
                "CASE CHAR_LENGTH(COALESCE(PXC_COLOUR_DESCRIPTION, '')) " & _
                "WHEN 0 then PM_DESCRIPTION || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') " & _
                "ELSE SUBSTRING(PM_DESCRIPTION FROM 1 FOR 30) || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') " & _
                "end) as PM_DESCRIPTION, MAX('SP_NAME' || ' (' || 'SP_ACCOUNTCODE' || ')') AS SP_NAME_SP_ACCOUNTCODE, MAX(SP_NAME) AS SP_NAME, (SP_ACCOUNTCODE) AS SP_ACCOUNTCODE, MAX(CAST('STORE' AS VARCHAR(50))) AS ST_NAME, MAX(CAST('STORE' AS VARCHAR(50)) || CAST(1 AS SMALLINT)) AS ST_NAME_ST_ID, " & _
                "MAX(COALESCE(PM_CURRENTCOSTPRICE, 0.0)) AS PM_CURRENTCOSTPRICE, MAX(PM_ITEMTYPE) AS PM_ITEMTYPE, MAX(COALESCE(PK_QTY, 1)) AS PK_QTY, MAX(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE ELSE PM_STDSELLINGPRICE END, 0.0)) AS PM_SELLINGPRICE, SUM(COALESCE(PL_QTYONPURCHASEORDER, 0.0)) AS PL_QTYONPURCHASEORDER, SUM(COALESCE(PL_QTYONHAND, 0.0)) AS QTYONHAND, SUM(COALESCE(PM_CURRENTCOSTPRICE * (PL_QTYONHAND), 0.0) / COALESCE(PK_QTY, 1.0)) AS PM_COSTVALUE, SUM(CASE 0 WHEN 0 THEN " & _
                "CAST(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND) END, 0.0) * 100 / (100 + " & _
                "TX_RATE) AS NUMERIC(18,2)) ELSE COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND) END, 0.0) END) AS PM_RETAILVALUE, SUM(COALESCE(PL_SALES_QTY_MTD, 0.0)) AS PL_SALES_QTY_MTD, " & _
                "SUM(COALESCE(PL_SALES_QTY_YTD, 0.0)) AS PL_SALES_QTY_YTD, MAX(LC_NAME) AS LC_NAME, MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, MAX(C1.CT_NAME || ' (' || PM_CATEGORY_ID1 || ')') AS C1_CT_NAME_C1_CT_CODE, " & _
                "MAX(C2.CT_NAME || ' (' || PM_CATEGORY_ID2 || ')') AS C2_CT_NAME_C2_CT_CODE, MAX(C3.CT_NAME || ' (' || PM_CATEGORY_ID3 || ')') AS C3_CT_NAME_C3_CT_CODE, " & _
                "MAX(C4.CT_NAME || ' (' || PM_CATEGORY_ID4 || ')') AS C4_CT_NAME_C4_CT_CODE, MAX(PM_CATEGORY_ID1) AS C1_CAT_CODE, MAX(PM_CATEGORY_ID2) AS C2_CAT_CODE, " & _
                "MAX(PM_CATEGORY_ID3) AS C3_CAT_CODE, MAX(PM_CATEGORY_ID4) AS C4_CAT_CODE, (COALESCE(PXC_COLOURCODE, '')) AS PXC_COLOURCODE, " & _
                "MAX(PXC_COLOUR_DESCRIPTION || ' - ' || PXC_COLOURCODE) AS COLOURNAME, (COALESCE(PXS_SIZECODE, '')) AS PXS_SIZECODE, " & _
                "MAX(PXS_SIZE_DESCRIPTION || ' - ' || PXS_SIZECODE) AS SIZENAME, MAX(U1.UF_ID) AS U1_UF_ID, MAX(U1.UF_NAME) AS U1_UF_NAME, MAX(PB_NAME) AS PB_NAME, " & _
                "MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID, MAX(PI_PRODUCTCODE) AS PI_PRODUCTCODE, MAX(PI_IMAGE) AS PI_IMAGE " & _
                "FROM PRODUCTS Join TAX_CODES ON (TX_ID=PM_TAXCODE_ID) " & _
                "LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) " & _
                "LEFT OUTER JOIN PRODUCT_SUPPLIERS ON (PS_PRODUCTCODE=PM_PRODUCTCODE AND PS_PRIMARY=1) " & _
                "LEFT OUTER JOIN SUPPLIERS ON (SP_ACCOUNTCODE=PS_SUPPLIERCODE) " & _
                "LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=PM_CATEGORY_ID1 AND C1.CT_TYPE='0') " & _
                "LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=PM_CATEGORY_ID2 AND C2.CT_TYPE='1') " & _
                "LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=PM_CATEGORY_ID3 AND C3.CT_TYPE='2') " & _
                "LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=PM_CATEGORY_ID4 AND C4.CT_TYPE='3') " & _
                "LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=PM_PRODUCTCODE AND PK_COSTINGPACK <> 0) " & _
                "LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " & _
                "LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) " & _
                "/* JOIN STORES ON (ST_ID in (22)) */ " & _
                "LEFT OUTER JOIN PRODUCT_LOCATION ON (PLC_PRODUCTCODE=PM_PRODUCTCODE and PLC_LOCATION_ID in (-1)) " & _
                "LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (22) AND PL_PRODUCTCODE=PM_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2='')) AND (PL_LOCATION_ID=PLC_LOCATION_ID or (PLC_LOCATION_ID is null AND PL_LOCATION_ID=0))) " & _
                "LEFT OUTER JOIN LOCATIONS ON (LC_ID=PLC_LOCATION_ID) " & _
                "LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) " & _
                "LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) " & _
                "LEFT OUTER JOIN PRODUCT_IMAGES ON (PM_PRODUCTCODE=PI_PRODUCTCODE) WHERE 1 = 1 AND PL_QTYONHAND > 0 AND (ps_allowedit <> 1) " & _
                "GROUP BY SP_ACCOUNTCODE, PM_PRODUCTCODE, PXC_COLOURCODE, PXS_SIZECODE ORDER BY 4, MAX(PM_DESCRIPTION), MAX(PXC_COLOUR_DESCRIPTION), MAX(PXS_SORT)"

            cmdReportC.CommandText = "SELECT PM_PRODUCTCODE, PM_DESCRIPTION, PL_QTYONHAND, PL_QTYONHAND_SUB, PL_QTYONHAND_TOT, PL_QTYONPURCHASEORDER, PL_QTYONPURCHASEORDER_SUB, PL_QTYONPURCHASEORDER_TOT, SP_NAME, PI_IMAGE"
            cmdReport.CommandText = "SELECT PM_PRODUCTCODE, PM_DESCRIPTION, PL_QTYONHAND, PL_QTYONHAND_SUB, PL_QTYONHAND_TOT, PL_QTYONPURCHASEORDER, PL_QTYONPURCHASEORDER_SUB, PL_QTYONPURCHASEORDER_TOT, SP_NAME, PI_IMAGE"

            'get products
            SyteRoMainForm.lblStatus.Text = "Loading product data"
            Application.DoEvents()
            Dim rdrReportSrc As FirebirdSql.Data.FirebirdClient.FbDataReader
            ' The reader stays open on conTrader while each row is inserted through cmdReportSrc
            ' on its own reports connection.
            rdrReportSrc = cmdTrader.ExecuteReader
            Dim iii As Integer = 0
            ' iii counts rows read and drives the status label and progress bar.
            Do While rdrReportSrc.Read
                iii = iii + 1
                Dim strPM_PRODUCTCODE As String
                Dim strPM_DESCRIPTION As String
                Dim strQTYONHAND As String
                Dim strPL_QTYONPURCHASEORDER As String
                Dim strSP_NAME As String

                'code
                Dim ordPM_PRODUCTCODE As Integer = rdrReportSrc.GetOrdinal("PM_PRODUCTCODE")
                ' A null code becomes placeholder text so the insert always receives a value for
                ' the column.
                If rdrReportSrc.IsDBNull(ordPM_PRODUCTCODE) Then
                    strPM_PRODUCTCODE = "NO PRODUCTCODE"
                Else
                    strPM_PRODUCTCODE = rdrReportSrc(ordPM_PRODUCTCODE)
                End If

                'description +30 
                Dim ordPM_DESCRIPTION As Integer = rdrReportSrc.GetOrdinal("PM_DESCRIPTION")
                If rdrReportSrc.IsDBNull(ordPM_DESCRIPTION) Then
                    strPM_DESCRIPTION = "NO DESCRIPTION"
                Else
                    strPM_DESCRIPTION = rdrReportSrc(ordPM_DESCRIPTION)
                End If

                'qtyonhand
                Dim ordQTYONHAND As Integer = rdrReportSrc.GetOrdinal("QTYONHAND")
                If rdrReportSrc.IsDBNull(ordQTYONHAND) Then
                    strQTYONHAND = "0"
                Else
                    strQTYONHAND = rdrReportSrc(ordQTYONHAND)
                End If
                ' A summed quantity arrives with decimals, so a value such as 5.000 is not equal
                ' to "0" and FormatNumber turns it into "5" with no digit grouping; only a null,
                ' already set to "0", skips formatting.
                If strQTYONHAND <> "0" Then
                    strQTYONHAND = FormatNumber(strQTYONHAND, 0, TriState.False, TriState.False, TriState.False)
                End If

                'qtyonpurchase
                Dim ordQTYEXPECTED As Integer = rdrReportSrc.GetOrdinal("PL_QTYONPURCHASEORDER")
                If rdrReportSrc.IsDBNull(ordQTYEXPECTED) Then
                    strPL_QTYONPURCHASEORDER = "0"
                Else
                    strPL_QTYONPURCHASEORDER = rdrReportSrc(ordQTYEXPECTED)
                End If
                ' Same rule as the on-hand quantity: a null becomes "0", and any other value is
                ' formatted to a whole number without grouping.
                If strPL_QTYONPURCHASEORDER <> "0" Then
                    strPL_QTYONPURCHASEORDER = FormatNumber(strPL_QTYONPURCHASEORDER, 0, TriState.False, TriState.False, TriState.False)
                End If

                'supplier
                Dim ordSP_NAME As Integer = rdrReportSrc.GetOrdinal("SP_NAME")
                If rdrReportSrc.IsDBNull(ordSP_NAME) Then
                    strSP_NAME = "NO SUPPLIER"
                Else
                    strSP_NAME = rdrReportSrc(ordSP_NAME)
                End If

                Try
                    ' The command is reused for every row, so its text is reset and its parameters
                    ' cleared before each insert.
                    cmdReportSrc.CommandText = "INSERT INTO RPT_UEPRODUCTLISTING (PM_PRODUCTCODE, PM_DESCRIPTION, PL_QTYONHAND, PL_QTYONPURCHASEORDER, SP_NAME) values(@PM_PRODUCTCODE, @PM_DESCRIPTION, @PL_QTYONHAND, @PL_QTYONPURCHASEORDER, @SP_NAME)"
                    cmdReportSrc.Parameters.Clear()
                    cmdReportSrc.Parameters.AddWithValue("@PM_PRODUCTCODE", strPM_PRODUCTCODE)
                    cmdReportSrc.Parameters.AddWithValue("@PM_DESCRIPTION", strPM_DESCRIPTION)
                    cmdReportSrc.Parameters.AddWithValue("@PL_QTYONHAND", strQTYONHAND)
                    cmdReportSrc.Parameters.AddWithValue("@PL_QTYONPURCHASEORDER", strPL_QTYONPURCHASEORDER)
                    cmdReportSrc.Parameters.AddWithValue("@SP_NAME", strSP_NAME)

                    cmdReportSrc.ExecuteNonQuery()
                    ' Clearing after the insert also leaves the collection empty for the image
                    ' pass, which adds its parameters without clearing them first.
                    cmdReportSrc.Parameters.Clear()
                    SyteRoMainForm.lblStatus.Text = "Loading product data. " & iii
                    ' Maximum is set before Value because a Value above Maximum throws; with both
                    ' equal to the row count, the label carries the progress.
                    SyteRoMainForm.PrgMain.Maximum = iii
                    SyteRoMainForm.PrgMain.Value = iii
                    Application.DoEvents()

                Catch ex As System.Exception
                    ' Any insert error ends the load: objects are closed, the status is reset, and
                    ' Exit Sub skips the Fill and RefreshReport below, while the Finally still
                    ' runs.
                    MessageBox.Show("Errors where detected in this line:" & ControlChars.CrLf & strPM_PRODUCTCODE & ControlChars.CrLf & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    rdrReportSrc.Close()
                    cmdReportSrc.Dispose()
                    conReportSrc.Close()
                    conReportSrc.Dispose()
                    cmdTrader.Dispose()
                    conTrader.Close()
                    conTrader.Dispose()
                    SyteRoMainForm.PrgMain.Value = 0
                    SyteRoMainForm.lblStatus.Text = "Ready."
                    Application.DoEvents()
                    Exit Sub
                End Try
            Loop

            rdrReportSrc.Close()
            cmdTrader.Dispose()

            conTrader.Close()
            conTrader.Dispose()

            'get images
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Loading images data"
            Application.DoEvents()

            Dim rdrTraderImage As FirebirdSql.Data.FirebirdClient.FbDataReader
            ' The second pass re-runs the product query, now with the image columns, so the images
            ' follow the same row selection as the inserted data.
            rdrTraderImage = cmdTraderImage.ExecuteReader
            Dim ii As Integer = 0
            Do While rdrTraderImage.Read
                ii = ii + 1
                Dim strPI_PRODUCTCODEImage As String

                Dim ordPI_PRODUCTCODEImage As Integer = rdrTraderImage.GetOrdinal("PI_PRODUCTCODE")
                ' The code is null when the group has no PRODUCT_IMAGES row; such rows also have a
                ' null image and are skipped below.
                If rdrTraderImage.IsDBNull(ordPI_PRODUCTCODEImage) Then
                    strPI_PRODUCTCODEImage = "NO PRODUCTCODE"
                Else
                    strPI_PRODUCTCODEImage = rdrTraderImage(ordPI_PRODUCTCODEImage)
                End If

                ' Rows without an image still advance ii but neither update the staging table nor
                ' touch the progress display.
                If Not IsDBNull(rdrTraderImage("PI_IMAGE")) Then
                    Dim imnow As Byte() = DirectCast(rdrTraderImage("PI_IMAGE"), Byte())
                    Try

                        'path
                        Dim strImagePath As String = _
                                                  System.IO.Path.Combine _
                                                  (SyteRoMainForm.strImageDir, _
                                                   strPI_PRODUCTCODEImage.ToString + ".jpg")
                        SyteRoMainForm.lblStatus.Text = strImagePath
                        Application.DoEvents()

                        ' The UPDATE matches by product code alone, so every staging row with that
                        ' code gets the same image and path, even when grouping produced several
                        ' rows per code.
                        cmdReportSrc.CommandText = "UPDATE RPT_UEPRODUCTLISTING set PI_DIR=@PI_DIR, PI_IMAGE= (@PI_IMAGE) WHERE PM_PRODUCTCODE =@PM_PRODUCTCODE"
                        ' The binary parameter is sized to the array length so the whole image is
                        ' sent.
                        cmdReportSrc.Parameters.Add("@PI_IMAGE", FbDbType.Binary, imnow.Length).Value = imnow
                        cmdReportSrc.Parameters.AddWithValue("@PI_DIR", strImagePath)
                        cmdReportSrc.Parameters.AddWithValue("@PM_PRODUCTCODE", strPI_PRODUCTCODEImage)
                        ' The update runs before the file check, so the staging row gets its image
                        ' and path even when the file already exists on disk.
                        cmdReportSrc.ExecuteNonQuery()


                        ' Parameters must be cleared before Continue Do because the next row adds
                        ' the same parameter names again.
                        If System.IO.File.Exists(strImagePath) Then
                            SyteRoMainForm.lblStatus.Text = SyteRoMainForm.lblStatus.Text + " File exists"
                            Application.DoEvents()
                            imnow = Nothing
                            cmdReportSrc.Parameters.Clear()
                            Continue Do
                        End If

                        ' This point is reached only when no file exists at the path, so
                        ' FileMode.Create writes a new file and never replaces one.
                        Using fs As IO.FileStream = _
                              New IO.FileStream(strImagePath, IO.FileMode.Create)
                            fs.Write(imnow, 0, imnow.Length)
                        End Using

                        imnow = Nothing

                        SyteRoMainForm.lblStatus.Text = "Loading image data. " & ii
                        SyteRoMainForm.PrgMain.Maximum = ii
                        SyteRoMainForm.PrgMain.Value = ii
                        cmdReportSrc.Parameters.Clear()
                        Application.DoEvents()

                    Catch ex As System.Exception
                        ' As in the first pass, an error ends the load early, skipping the Fill
                        ' and RefreshReport, while the Finally still closes every connection.
                        MessageBox.Show("Errors where detected in this line:" & ControlChars.CrLf & strPI_PRODUCTCODEImage & ControlChars.CrLf & ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        rdrTraderImage.Close()
                        cmdReportSrc.Dispose()
                        conReportSrc.Close()
                        conReportSrc.Dispose()
                        cmdTraderImage.Dispose()
                        conTraderImage.Close()
                        conTraderImage.Dispose()
                        SyteRoMainForm.PrgMain.Value = 0
                        SyteRoMainForm.lblStatus.Text = "Ready."
                        Application.DoEvents()
                        Exit Sub
                    End Try
                End If
            Loop

            ' The image reader and its connection are released here on the normal path; the
            ' Finally repeats these closes for every exit path.
            rdrTraderImage.Close()
            cmdTraderImage.Dispose()

            conTraderImage.Close()
            conTraderImage.Dispose()
            SyteRoMainForm.PrgMain.Value = 0

        Finally
            ' This block runs after normal completion, after either early Exit Sub, and after an
            ' exception, so each connection is closed on every path.
            cmdReportSrc.Dispose()
            conReportSrc.Close()
            conReportSrc.Dispose()
            cmdTrader.Dispose()
            conTrader.Close()
            conTrader.Dispose()
            cmdTraderImage.Dispose()
            conTraderImage.Close()
            conTraderImage.Dispose()
            cmdReport.Dispose()
            conReport.Close()
            conReport.Dispose()
            cmdReportC.Dispose()
            conReportC.Close()
            conReportC.Dispose()

            SyteRoMainForm.PrgMain.Maximum = 100
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()
        End Try

        ' This point is reached only when neither pass exited early and nothing threw.
        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()
        ' Fill must follow both passes so the dataset reads the staging table with its images in
        ' place; RefreshReport then renders it.
        Me.RPT_UEPRODUCTLISTINGTableAdapter.Fill(Me.DSSyteRo.RPT_UEPRODUCTLISTING)

        Me.SyteRoUEProductListingReportViewer.RefreshReport()

    End Sub

End Class
