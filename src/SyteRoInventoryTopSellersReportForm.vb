Imports Microsoft.Reporting.WinForms
Imports FirebirdSql.Data.FirebirdClient
Imports System.ComponentModel

Public Class SyteRoInventoryTopSellersReportForm

    Private Const V As Integer = 1

    Private Sub SyteRoInventoryTopSellersReportForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim SQLReportsConnection As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
        Dim SQLReportsCommand As New FirebirdSql.Data.FirebirdClient.FbCommand

        Try
            SQLReportsConnection.Open()

            SQLReportsCommand.Connection = SQLReportsConnection
            SQLReportsCommand.CommandText = "delete from RPT_INVENTORYTOPSELLERS"
            SQLReportsCommand.ExecuteNonQuery()

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            SQLReportsConnection.Close()
            SQLReportsConnection.Dispose()
        End Try

        Me.RPT_INVENTORYTOPSELLERSTableAdapter.Dispose()
        Me.RPT_INVENTORYTOPSELLERSBindingSource.Dispose()
        SyteRoMainForm.PrgMain.Maximum = 100
        SyteRoMainForm.PrgMain.Value = 0
        SyteRoMainForm.lblStatus.Text = "Ready."
        Application.DoEvents()

    End Sub

    Private Sub SyteRoInventoryTopSellersReportForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim TraStoreID, TraTraStoreIDFO, TraTraStoreIDPO, TraTraStoreIDSB, TraTraStoreIDRR, TraStoreIDRAPC, TraStoreIDRAPA As String
        Dim TraTransactionDateFrom, TraTransactionDateTo, MelviliaSoh, TraTimeFrom, TraTimeTo, TraSeasonID, TraDepartmentID, TraQty As String

        TraTraStoreIDFO = "0"
        TraTraStoreIDPO = "0"
        TraTraStoreIDSB = ""
        TraTraStoreIDRR = ""
        TraStoreIDRAPC = ""
        TraStoreIDRAPA = ""

        TraStoreID = SyteRoSelectionForm.TraStoreID
        TraTransactionDateFrom = SyteRoSelectionForm.DateFrom
        TraTransactionDateTo = SyteRoSelectionForm.DateTo
        TraTimeFrom = SyteRoSelectionForm.TimeFrom
        TraTimeTo = SyteRoSelectionForm.TimeTo
        TraSeasonID = SyteRoSelectionForm.TraSeasonID
        TraDepartmentID = SyteRoSelectionForm.TraDepartmentID
        TraQty = SyteRoSelectionForm.TraQty

        If SyteRoMainForm.ToolStripDB.Text = "Peltevo" Then
            MelviliaSoh = "Retail On Hand"
        ElseIf SyteRoMainForm.ToolStripDB.Text = "MELVILIA" Then
            MelviliaSoh = "Melvilia HO On Hand"
        ElseIf SyteRoMainForm.ToolStripDB.Text = "ART" Then
            MelviliaSoh = "Retail On Hand"
        Else
            MelviliaSoh = "Retail SOH"
        End If

        Dim DataCheckupInventoryTransactionDateFrom As New ReportParameter("DateFrom", TraTransactionDateFrom)
        Dim DataCheckupInventoryTransactionDateTo As New ReportParameter("DateTo", TraTransactionDateTo)
        Dim DataCheckupInventoryMelviliaSoh As New ReportParameter("MelviliaSoh", MelviliaSoh)

        Me.SyteRoInventoryTopSellersReportViewer.LocalReport.SetParameters(DataCheckupInventoryTransactionDateFrom)
        Me.SyteRoInventoryTopSellersReportViewer.LocalReport.SetParameters(DataCheckupInventoryTransactionDateTo)
        Me.SyteRoInventoryTopSellersReportViewer.LocalReport.SetParameters(DataCheckupInventoryMelviliaSoh)

        If My.Settings.SelectDB = "Peltevo" Then
            TraTraStoreIDFO = "33"
            TraTraStoreIDPO = "36"
            TraStoreIDRAPC = "43"
            TraStoreIDRAPA = "22"
            TraTraStoreIDSB = "49"
            TraTraStoreIDRR = "1"
        ElseIf My.Settings.SelectDB = "MELVILIA" Then
            TraTraStoreIDFO = "1"
            TraTraStoreIDPO = "0"
            TraStoreIDRAPC = "0"
            TraStoreIDRAPA = "0"
            TraTraStoreIDSB = "0"
            TraTraStoreIDRR = "1"
        ElseIf My.Settings.SelectDB = "ART" Then
            TraTraStoreIDFO = "21"
            TraTraStoreIDPO = "20"
            TraStoreIDRAPC = "0"
            TraStoreIDRAPA = "0"
            TraTraStoreIDSB = "0"
            TraTraStoreIDRR = "1"
        End If

        SyteRoMainForm.lblStatus.Text = "Clearing inventory top sellers data."
        Application.DoEvents()

        Dim SQLReportsConnection As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
        Dim SQLReportsCommand As New FirebirdSql.Data.FirebirdClient.FbCommand

        SQLReportsConnection.Open()

        Try

            SQLReportsCommand.Connection = SQLReportsConnection
            SQLReportsCommand.CommandText = "delete from RPT_INVENTORYTOPSELLERS"
            SQLReportsCommand.ExecuteNonQuery()

        Finally
            SQLReportsConnection.Close()
            SQLReportsConnection.Dispose()
        End Try

        SyteRoMainForm.lblStatus.Text = "Inventory top sellers data cleared."
        Application.DoEvents()

        Try

            Dim TraPRODUCTCODE, TraTD_DESCRIPTION, TraTD_LINE_QTY, TraTD_LINE_VALUE_EXCLUSIVE, TraTD_LINE_VALUE, TraTD_COST_VALUE, TraTD_GROSS_PROFIT, TraTD_GP_PERCENTAGE, TraTD_SUBTYPE1, TraTD_SUBTYPE2 As String
            Dim Content As Integer

            Using SQLTraderConnection As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSTrader)
                Dim SQLTraderCommand As New FirebirdSql.Data.FirebirdClient.FbCommand
                Dim mySqlTraderDataReader As FirebirdSql.Data.FirebirdClient.FbDataReader

                Using SQLReportsConnection1 As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
                    Dim SQLReportsCommand1 As New FirebirdSql.Data.FirebirdClient.FbCommand

                    SQLReportsCommand1.Connection = SQLReportsConnection1
                    SQLReportsConnection1.Open()

                    SQLTraderConnection.Open()
                    SQLTraderCommand.Connection = SQLTraderConnection

                    SQLTraderCommand.CommandText = "SELECT Case SUM(CAST(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE) As NUMERIC(18, 2))) When 0 Then MAX(100) Else 100 * SUM(CAST(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE - TD_COST_VALUE) AS NUMERIC(18,2))) / SUM(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE)) END AS GPPERCENT, SUM(-TD_SIGN * TD_QTY * TD_PACK_QTY) As TD_LINE_QTY, MAX(TH_TYPE) As TH_TYPE, MAX(TH_TRANSACTION_DATE) As TH_TRANSACTION_DATE,  MAX(RG_NAME) As RG_NAME, MAX(ST_NAME || ST_ID) As ST_NAME_ST_ID, MAX(ST_ID) As ST_ID, MAX(ST_NAME) As ST_NAME, MAX(LC_NAME || LC_ID) As LC_NAME_LC_ID, MAX(LC_NAME) As LC_NAME, MAX((C1.CT_NAME || ' (' || TD_CATEGORY_ID1 || ')')) AS C1_CT_NAME_C1_CT_CODE, MAX((C2.CT_NAME || ' (' || TD_CATEGORY_ID2 || ')')) AS C2_CT_NAME_C2_CT_CODE, MAX((C3.CT_NAME || ' (' || TD_CATEGORY_ID3 || ')')) AS C3_CT_NAME_C3_CT_CODE, MAX((C4.CT_NAME || ' (' || TD_CATEGORY_ID4 || ')')) AS C4_CT_NAME_C4_CT_CODE, MAX((TD_CATEGORY_ID1)) AS C1_CAT_CODE, MAX((TD_CATEGORY_ID2)) AS C2_CAT_CODE, MAX((TD_CATEGORY_ID3)) AS C3_CAT_CODE, MAX((TD_CATEGORY_ID4)) AS C4_CAT_CODE, MAX(TD_ITEMTYPE) As PM_ITEMTYPE, MAX(PK_QTY) As PK_QTY, (TD_PRODUCTCODE) AS TD_PRODUCTCODE, MAX(TD_DESCRIPTION) As TD_DESCRIPTION, MAX(TD_SUB_TYPE1) As TD_SUBTYPE1, MAX(TD_SUB_TYPE2) As TD_SUBTYPE2, SUM(-TD_SIGN * ((TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) - (TD_LINE_VALUE_EXCLUSIVE + TD_LINE_TAX) * 00.00)) As TD_LINE_VALUE, SUM(CAST(-TD_SIGN * (TD_LINE_TAX - TD_LINE_TAX * 00.00) As NUMERIC(18, 2))) As TD_LINE_TAX, SUM(CAST(-TD_SIGN * TD_LINE_VALUE_EXCLUSIVE As NUMERIC(18, 2))) As TD_LINE_VALUE_EXCLUSIVE, SUM(-TD_SIGN * TD_COST_VALUE) As TD_COST_VALUE, SUM(CAST(-TD_SIGN * (TD_LINE_VALUE_EXCLUSIVE - TD_COST_VALUE) As NUMERIC(18, 2))) As TD_GROSS_PROFIT FROM SALES_TRANSACTION_HEADER JOIN TRANSACTION_TYPES ON (TT_ID=TH_TYPE) LEFT OUTER JOIN STORES ON (ST_ID=TH_STORE_ID) LEFT OUTER JOIN REGIONS ON (RG_ID=ST_REGION_ID) JOIN SALES_TRANSACTION_DETAIL ON (TD_TYPE=TH_TYPE And TD_STORE_ID=TH_STORE_ID And TD_DOCUMENT_ID=TH_ID) LEFT OUTER JOIN LOCATIONS ON (LC_ID=TD_LOCATION_ID) LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=TD_PRODUCTCODE And PK_COSTINGPACK <> 0) LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=TD_CATEGORY_ID1 And C1.CT_TYPE='0') LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=TD_CATEGORY_ID2 And C2.CT_TYPE='1') LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=TD_CATEGORY_ID3 And C3.CT_TYPE='2') LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=TD_CATEGORY_ID4 And C4.CT_TYPE='3') WHERE TH_TRANSACTION_DATE > '1900-01-01' AND TH_STORE_ID In (" + TraStoreID + ") AND TD_CATEGORY_ID1 IN (" + TraDepartmentID + ") AND TD_CATEGORY_ID4 IN (" + TraSeasonID + ") AND TH_TYPE IN (0, 1, 2, 3, 34, 35) AND (TH_TRANSACTION_DATE > '" + Format(CDate(TraTransactionDateFrom), "yyyy-MM-dd") + "' OR (TH_TRANSACTION_DATE = '" + Format(CDate(TraTransactionDateFrom), "yyyy-MM-dd") + "' AND TH_TRANSACTION_TIME >= '" + TraTimeFrom + "')) AND (TH_TRANSACTION_DATE < '" + Format(CDate(TraTransactionDateTo), "yyyy-MM-dd") + "' OR (TH_TRANSACTION_DATE = '" + Format(CDate(TraTransactionDateTo), "yyyy-MM-dd") + "' AND TH_TRANSACTION_TIME <= '" + TraTimeTo + "')) GROUP BY TD_PRODUCTCODE ORDER BY TD_GROSS_PROFIT DESC "

                    SyteRoMainForm.lblStatus.Text = "Loading top inventory data"
                    Application.DoEvents()

                    mySqlTraderDataReader = SQLTraderCommand.ExecuteReader

                    Content = 0

                    Do While mySqlTraderDataReader.Read

                        Content = Content + 1

                        Dim dbOrdProductCode As Int32 = mySqlTraderDataReader.GetOrdinal("TD_PRODUCTCODE")
                        If mySqlTraderDataReader.IsDBNull(dbOrdProductCode) Then
                            TraPRODUCTCODE = "No Product Code"
                        Else
                            TraPRODUCTCODE = mySqlTraderDataReader(dbOrdProductCode)
                        End If

                        Dim dbOrdTD_DESCRIPTION As Int32 = mySqlTraderDataReader.GetOrdinal("TD_DESCRIPTION")
                        If mySqlTraderDataReader.IsDBNull(dbOrdTD_DESCRIPTION) Then
                            TraTD_DESCRIPTION = "No Product Description"
                        Else
                            TraTD_DESCRIPTION = mySqlTraderDataReader(dbOrdTD_DESCRIPTION)
                        End If

                        Dim dbOrdTD_LINE_QTY As Int32 = mySqlTraderDataReader.GetOrdinal("TD_LINE_QTY")
                        If mySqlTraderDataReader.IsDBNull(dbOrdTD_LINE_QTY) Then
                            TraTD_LINE_QTY = "0"
                        Else
                            TraTD_LINE_QTY = mySqlTraderDataReader(dbOrdTD_LINE_QTY)
                        End If
                        If TraTD_LINE_QTY <> "0" Then
                            TraTD_LINE_QTY = FormatNumber(TraTD_LINE_QTY, 0, TriState.False, TriState.False, TriState.False)
                        End If

                        Dim dbOrdTD_LINE_VALUE_EXCLUSIVE As Int32 = mySqlTraderDataReader.GetOrdinal("TD_LINE_VALUE_EXCLUSIVE")
                        If mySqlTraderDataReader.IsDBNull(dbOrdTD_LINE_VALUE_EXCLUSIVE) Then
                            TraTD_LINE_VALUE_EXCLUSIVE = "0"
                        Else
                            TraTD_LINE_VALUE_EXCLUSIVE = mySqlTraderDataReader(dbOrdTD_LINE_VALUE_EXCLUSIVE)
                        End If
                        If TraTD_LINE_VALUE_EXCLUSIVE <> "0" Then
                            TraTD_LINE_VALUE_EXCLUSIVE = FormatNumber(TraTD_LINE_VALUE_EXCLUSIVE, 2, TriState.False, TriState.False, TriState.False)
                        End If

                        Dim dbOrdTD_LINE_VALUE As Int32 = mySqlTraderDataReader.GetOrdinal("TD_LINE_VALUE")
                        If mySqlTraderDataReader.IsDBNull(dbOrdTD_LINE_VALUE) Then
                            TraTD_LINE_VALUE = "0"
                        Else
                            TraTD_LINE_VALUE = mySqlTraderDataReader(dbOrdTD_LINE_VALUE)
                        End If
                        If TraTD_LINE_VALUE <> "0" Then
                            TraTD_LINE_VALUE = FormatNumber(TraTD_LINE_VALUE, 2, TriState.False, TriState.False, TriState.False)
                        End If

                        Dim dbOrdTD_COST_VALUE As Int32 = mySqlTraderDataReader.GetOrdinal("TD_COST_VALUE")
                        If mySqlTraderDataReader.IsDBNull(dbOrdTD_COST_VALUE) Then
                            TraTD_COST_VALUE = "0"
                        Else
                            TraTD_COST_VALUE = mySqlTraderDataReader(dbOrdTD_COST_VALUE)
                        End If
                        If TraTD_COST_VALUE <> "0" Then
                            TraTD_COST_VALUE = FormatNumber(TraTD_COST_VALUE, 2, TriState.False, TriState.False, TriState.False)
                        End If

                        Dim dbOrdTD_GROSS_PROFIT As Int32 = mySqlTraderDataReader.GetOrdinal("TD_GROSS_PROFIT")
                        If mySqlTraderDataReader.IsDBNull(dbOrdTD_GROSS_PROFIT) Then
                            TraTD_GROSS_PROFIT = "0"
                        Else
                            TraTD_GROSS_PROFIT = mySqlTraderDataReader(dbOrdTD_GROSS_PROFIT)
                        End If

                        Dim dbOrdGPPERCENT As Int32 = mySqlTraderDataReader.GetOrdinal("GPPERCENT")
                        If mySqlTraderDataReader.IsDBNull(dbOrdGPPERCENT) Then
                            TraTD_GP_PERCENTAGE = "0"
                        Else
                            TraTD_GP_PERCENTAGE = mySqlTraderDataReader(dbOrdGPPERCENT)
                        End If
                        If TraTD_GP_PERCENTAGE <> "0" Then
                            TraTD_GP_PERCENTAGE = FormatNumber(TraTD_GP_PERCENTAGE, 2, TriState.False, TriState.False, TriState.False)
                        End If

                        Dim dbOrdSubType1 As Int32 = mySqlTraderDataReader.GetOrdinal("TD_SUBTYPE1")
                        If mySqlTraderDataReader.IsDBNull(dbOrdSubType1) Then
                            TraTD_SUBTYPE1 = "NO COLOUR"
                        Else
                            TraTD_SUBTYPE1 = mySqlTraderDataReader(dbOrdSubType1)
                        End If

                        Dim dbOrdSubType2 As Int32 = mySqlTraderDataReader.GetOrdinal("TD_SUBTYPE2")
                        If mySqlTraderDataReader.IsDBNull(dbOrdSubType2) Then
                            TraTD_SUBTYPE2 = "NO SIZE"
                        Else
                            TraTD_SUBTYPE2 = mySqlTraderDataReader(dbOrdSubType2)
                        End If

                        Try

                            SQLReportsCommand1.CommandText = "INSERT INTO RPT_INVENTORYTOPSELLERS (TD_LINENO, TD_PRODUCTCODE, TD_DESCRIPTION, TD_LINE_QTY, TD_LINE_VALUE_EXCLUSIVE, TD_LINE_VALUE, TD_COST_VALUE, TD_GROSS_PROFIT, GPPERCENT, TD_SUBTYPE1, TD_SUBTYPE2) values(@TD_LINENO, @TD_PRODUCTCODE, @TD_DESCRIPTION, @TD_LINE_QTY, @TD_LINE_VALUE_EXCLUSIVE, @TD_LINE_VALUE, @TD_COST_VALUE, @TD_GROSS_PROFIT, @GPPERCENT, @TD_SUBTYPE1, @TD_SUBTYPE2)"
                            SQLReportsCommand1.Parameters.Clear()
                            SQLReportsCommand1.Parameters.AddWithValue("@TD_LINENO", CStr(Content))
                            SQLReportsCommand1.Parameters.AddWithValue("@TD_PRODUCTCODE", TraPRODUCTCODE)
                            SQLReportsCommand1.Parameters.AddWithValue("@TD_DESCRIPTION", TraTD_DESCRIPTION)
                            SQLReportsCommand1.Parameters.AddWithValue("@TD_LINE_QTY", TraTD_LINE_QTY)
                            SQLReportsCommand1.Parameters.AddWithValue("@TD_LINE_VALUE_EXCLUSIVE", TraTD_LINE_VALUE_EXCLUSIVE)
                            SQLReportsCommand1.Parameters.AddWithValue("@TD_LINE_VALUE", TraTD_LINE_VALUE)
                            SQLReportsCommand1.Parameters.AddWithValue("@TD_COST_VALUE", TraTD_COST_VALUE)
                            SQLReportsCommand1.Parameters.AddWithValue("@TD_GROSS_PROFIT", TraTD_GROSS_PROFIT)
                            SQLReportsCommand1.Parameters.AddWithValue("@GPPERCENT", TraTD_GP_PERCENTAGE)
                            SQLReportsCommand1.Parameters.AddWithValue("@TD_SUBTYPE1", TraTD_SUBTYPE1)
                            SQLReportsCommand1.Parameters.AddWithValue("@TD_SUBTYPE2", TraTD_SUBTYPE2)
                            SQLReportsCommand1.ExecuteNonQuery()

                            SyteRoMainForm.lblStatus.Text = "Loading top inventory data " & Content
                            SyteRoMainForm.PrgMain.Maximum = Content
                            SyteRoMainForm.PrgMain.Value = Content
                            Application.DoEvents()

                        Catch ex As Exception
                            MessageBox.Show("Errors where detected in this line:" & vbCrLf & _
                                    TraPRODUCTCODE & vbCrLf & _
                                    ex.ToString, _
                                    "Error", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error, _
                                    MessageBoxDefaultButton.Button1)
                            mySqlTraderDataReader.Close()
                            FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLTraderConnection)
                            SQLTraderConnection.Close()
                            SQLTraderConnection.Dispose()
                            FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLReportsConnection1)
                            SQLReportsConnection1.Close()
                            SQLReportsConnection1.Dispose()
                            SQLTraderCommand.Dispose()
                            SQLReportsCommand1.Dispose()
                            Me.RPT_INVENTORYTOPSELLERSTableAdapter.Dispose()
                            Me.RPT_INVENTORYTOPSELLERSBindingSource.Dispose()
                            SyteRoMainForm.PrgMain.Value = 0
                            SyteRoMainForm.lblStatus.Text = "Ready."
                            Application.DoEvents()
                            Exit Sub
                        End Try
                    Loop

                    FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLReportsConnection1)
                    SQLReportsConnection1.Close()
                    SQLReportsConnection1.Dispose()

                End Using

                mySqlTraderDataReader.Close()
                FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLTraderConnection)
                SQLTraderConnection.Close()
                SQLTraderConnection.Dispose()
                SQLTraderCommand.Dispose()
                FirebirdSql.Data.FirebirdClient.FbConnection.ClearAllPools()
                SyteRoMainForm.PrgMain.Value = 0

            End Using

            '**********************UPDATE STORE 

            Using SQLTraderConnectionUpStore As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSTrader)
                Dim SQLTraderCommandUpStore As New FirebirdSql.Data.FirebirdClient.FbCommand
                Dim mySqlTraderDataReaderStore As FirebirdSql.Data.FirebirdClient.FbDataReader
                Dim TraProductCodeStore, TraQtyOnHandStore, TraProductBrandStore As String
                Dim ContentStore As Integer

                Using SQLReportsConnectionUpdateStore As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
                    Dim SQLReportsCommandUpdateStore As New FirebirdSql.Data.FirebirdClient.FbCommand

                    SQLReportsCommandUpdateStore.Connection = SQLReportsConnectionUpdateStore

                    SQLReportsConnectionUpdateStore.Open()
                    SQLTraderConnectionUpStore.Open()

                    SQLTraderCommandUpStore.Connection = SQLTraderConnectionUpStore

                    SQLTraderCommandUpStore.CommandText = "SELECT (PM_PRODUCTCODE) AS PM_PRODUCTCODE,MAX(CASE CHAR_LENGTH(COALESCE(PXC_COLOUR_DESCRIPTION, '')) WHEN 0 then PM_DESCRIPTION || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') else SUBSTRING(PM_DESCRIPTION FROM 1 FOR 30) || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '')end) as PM_DESCRIPTION, MAX('SP_NAME' || ' (' || 'SP_CODE' || ')') AS SP_NAME_SP_ACCOUNTCODE, MAX('SP_NAME') AS SP_NAME, MAX('SPCODE') AS SP_ACCOUNTCODE, MAX(CAST('STORE' AS VARCHAR(50))) AS ST_NAME, MAX(CAST('STORE' AS VARCHAR(50)) || CAST(1 AS SMALLINT)) AS ST_NAME_ST_ID, MAX(COALESCE(PM_CURRENTCOSTPRICE, 0.0)) AS PM_CURRENTCOSTPRICE, MAX(PM_ITEMTYPE) AS PM_ITEMTYPE, MAX(COALESCE(PK_QTY, 1)) AS PK_QTY, MAX(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE ELSE PM_STDSELLINGPRICE END, 0.0)) AS PM_SELLINGPRICE, SUM(COALESCE(PL_QTYONPURCHASEORDER, 0.0)) AS PL_QTYONPURCHASEORDER, SUM(COALESCE(PL_QTYONHAND, 0.0)) AS QTYONHAND, SUM(COALESCE(PM_CURRENTCOSTPRICE * (PL_QTYONHAND), 0.0) / COALESCE(PK_QTY, 1.0)) AS PM_COSTVALUE, SUM(CASE 0 WHEN 0 THEN CAST(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0) * 100 / (100 + TX_RATE) AS NUMERIC(18,2)) ELSE COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0)END) AS PM_RETAILVALUE, SUM(COALESCE(PL_SALES_QTY_MTD, 0.0)) AS PL_SALES_QTY_MTD, SUM(COALESCE(PL_SALES_QTY_YTD, 0.0)) AS PL_SALES_QTY_YTD, MAX(LC_NAME) AS LC_NAME, MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, MAX((C1.CT_NAME || ' (' || PM_CATEGORY_ID1 || ')')) AS C1_CT_NAME_C1_CT_CODE, MAX((C2.CT_NAME || ' (' || PM_CATEGORY_ID2 || ')')) AS C2_CT_NAME_C2_CT_CODE, MAX((C3.CT_NAME || ' (' || PM_CATEGORY_ID3 || ')')) AS C3_CT_NAME_C3_CT_CODE, MAX((C4.CT_NAME || ' (' || PM_CATEGORY_ID4 || ')')) AS C4_CT_NAME_C4_CT_CODE, MAX((PM_CATEGORY_ID1)) AS C1_CAT_CODE, MAX((PM_CATEGORY_ID2)) AS C2_CAT_CODE, MAX((PM_CATEGORY_ID3)) AS C3_CAT_CODE, MAX((PM_CATEGORY_ID4)) AS C4_CAT_CODE, (COALESCE(PXC_COLOURCODE, '')) AS PXC_COLOURCODE, MAX(PXC_COLOUR_DESCRIPTION || ' - ' || PXC_COLOURCODE) AS COLOURNAME, (COALESCE(PXS_SIZECODE, '')) AS PXS_SIZECODE, MAX(PXS_SIZE_DESCRIPTION || ' - ' || PXS_SIZECODE) AS SIZENAME, MAX(U1.UF_ID) AS U1_UF_ID, MAX(U1.UF_NAME) AS U1_UF_NAME, MAX(PB_NAME) AS PB_NAME, MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID FROM PRODUCTS Join TAX_CODES ON (TX_ID=PM_TAXCODE_ID) LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) /* LEFT OUTER JOIN PRODUCT_SUPPLIERS ON (PS_PRODUCTCODE=PM_PRODUCTCODE AND PS_PRIMARY=1) LEFT OUTER JOIN SUPPLIERS ON (SP_ACCOUNTCODE=PS_SUPPLIERCODE) */ LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=PM_CATEGORY_ID1 AND C1.CT_TYPE='0') LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=PM_CATEGORY_ID2 AND C2.CT_TYPE='1') LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=PM_CATEGORY_ID3 AND C3.CT_TYPE='2') LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=PM_CATEGORY_ID4 AND C4.CT_TYPE='3') LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=PM_PRODUCTCODE AND PK_COSTINGPACK <> 0) LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) /* JOIN STORES ON (ST_ID in (" + TraStoreID + ")) */ LEFT OUTER JOIN PRODUCT_LOCATION ON (PLC_PRODUCTCODE=PM_PRODUCTCODE and PLC_LOCATION_ID in (-1)) LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (" + TraStoreID + ") AND PL_PRODUCTCODE=PM_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2='')) AND (PL_LOCATION_ID=PLC_LOCATION_ID or (PLC_LOCATION_ID is null AND PL_LOCATION_ID=0))) LEFT OUTER JOIN LOCATIONS ON (LC_ID=PLC_LOCATION_ID) LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) WHERE 1 = 1 And PL_QTYONHAND >= 0 And PM_CATEGORY_ID1 IN (" + TraDepartmentID + ") AND PM_CATEGORY_ID4 IN (" + TraSeasonID + ") AND (ps_allowedit <> 1) GROUP BY C4.CT_NAME, C4.CT_CODE, PM_PRODUCTCODE, PXC_COLOURCODE, PXS_SIZECODE ORDER BY C4.CT_NAME, C4.CT_CODE, MAX(PM_PRODUCTCODE), MAX(PXC_COLOUR_DESCRIPTION), MAX(PXS_SORT)"

                    SyteRoMainForm.lblStatus.Text = "Loading inventory stores data"
                    Application.DoEvents()

                    mySqlTraderDataReaderStore = SQLTraderCommandUpStore.ExecuteReader

                    ContentStore = 0

                    Do While mySqlTraderDataReaderStore.Read

                        ContentStore = ContentStore + 1


                        Dim dbOrdProductCodeStore As Int32 = mySqlTraderDataReaderStore.GetOrdinal("PM_PRODUCTCODE")
                        If mySqlTraderDataReaderStore.IsDBNull(dbOrdProductCodeStore) Then
                            TraProductCodeStore = "No Product Code"
                        Else
                            TraProductCodeStore = mySqlTraderDataReaderStore(dbOrdProductCodeStore)
                        End If

                        Dim dbOrdQtyOnHandStore As Int32 = mySqlTraderDataReaderStore.GetOrdinal("QTYONHAND")
                        If mySqlTraderDataReaderStore.IsDBNull(dbOrdQtyOnHandStore) Then
                            TraQtyOnHandStore = "0"
                        Else
                            TraQtyOnHandStore = mySqlTraderDataReaderStore(dbOrdQtyOnHandStore)
                        End If

                        Dim dbOrdProductBrandStore As Int32 = mySqlTraderDataReaderStore.GetOrdinal("PB_NAME")
                        If mySqlTraderDataReaderStore.IsDBNull(dbOrdProductBrandStore) Then
                            TraProductBrandStore = "None"
                        Else
                            TraProductBrandStore = mySqlTraderDataReaderStore(dbOrdProductBrandStore)
                        End If

                        Try
                            SQLReportsCommandUpdateStore.CommandText = "update RPT_INVENTORYTOPSELLERS set PL_QTYONHAND_STO=@QTYONHAND, PB_NAME=@PB_NAME WHERE TD_PRODUCTCODE =@TD_PRODUCTCODE"
                            SQLReportsCommandUpdateStore.Parameters.Clear()
                            SQLReportsCommandUpdateStore.Parameters.AddWithValue("@QTYONHAND", TraQtyOnHandStore)
                            SQLReportsCommandUpdateStore.Parameters.AddWithValue("@PB_NAME", TraProductBrandStore)
                            SQLReportsCommandUpdateStore.Parameters.AddWithValue("@TD_PRODUCTCODE", TraProductCodeStore)
                            SQLReportsCommandUpdateStore.ExecuteNonQuery()

                            SyteRoMainForm.lblStatus.Text = "Loading inventory store data " & ContentStore
                            SyteRoMainForm.PrgMain.Maximum = ContentStore
                            SyteRoMainForm.PrgMain.Value = ContentStore
                            Application.DoEvents()

                        Catch ex As Exception
                            MessageBox.Show("Errors where detected in this line:" & vbCrLf & _
                                    TraProductCodeStore & vbCrLf & _
                                    ex.ToString, _
                                    "Error", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error, _
                                    MessageBoxDefaultButton.Button1)
                            mySqlTraderDataReaderStore.Close()
                            FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLTraderConnectionUpStore)
                            SQLTraderConnectionUpStore.Close()
                            SQLTraderConnectionUpStore.Dispose()
                            FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLReportsConnectionUpdateStore)
                            SQLReportsConnectionUpdateStore.Close()
                            SQLReportsConnectionUpdateStore.Dispose()
                            SQLTraderCommandUpStore.Dispose()
                            SQLReportsCommandUpdateStore.Dispose()
                            Me.RPT_INVENTORYTOPSELLERSTableAdapter.Dispose()
                            Me.RPT_INVENTORYTOPSELLERSBindingSource.Dispose()
                            SyteRoMainForm.PrgMain.Value = 0
                            SyteRoMainForm.lblStatus.Text = "Ready."
                            Application.DoEvents()
                            Exit Sub
                        End Try

                    Loop

                    FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLReportsConnectionUpdateStore)
                    SQLReportsConnectionUpdateStore.Close()
                    SQLReportsConnectionUpdateStore.Dispose()

                End Using

                mySqlTraderDataReaderStore.Close()
                FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLTraderConnectionUpStore)
                SQLTraderConnectionUpStore.Close()
                SQLTraderConnectionUpStore.Dispose()
                SQLTraderCommandUpStore.Dispose()
                FirebirdSql.Data.FirebirdClient.FbConnection.ClearAllPools()
                SyteRoMainForm.PrgMain.Value = 0

            End Using

            '*******************UPDATE RETAIL

            Using SQLTraderConnectionUpRetail As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSTrader)
                Dim SQLTraderCommandUpRetail As New FirebirdSql.Data.FirebirdClient.FbCommand
                Dim mySqlTraderDataReaderRetail As FirebirdSql.Data.FirebirdClient.FbDataReader
                Dim TraProductCodeRetail, TraQtyOnHandRetail, TraProductBrandRetail As String
                Dim ContentRetail As Integer

                Using SQLReportsConnectionUpdateRetail As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
                    Dim SQLReportsCommandUpdateRetail As New FirebirdSql.Data.FirebirdClient.FbCommand

                    SQLReportsCommandUpdateRetail.Connection = SQLReportsConnectionUpdateRetail
                    SQLReportsConnectionUpdateRetail.Open()
                    SQLTraderConnectionUpRetail.Open()

                    SQLTraderCommandUpRetail.Connection = SQLTraderConnectionUpRetail

                    SQLTraderCommandUpRetail.CommandText = "SELECT (PM_PRODUCTCODE) AS PM_PRODUCTCODE,MAX(CASE CHAR_LENGTH(COALESCE(PXC_COLOUR_DESCRIPTION, '')) WHEN 0 then PM_DESCRIPTION || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') else SUBSTRING(PM_DESCRIPTION FROM 1 FOR 30) || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '')end) as PM_DESCRIPTION, MAX('SPNAME' || ' (' || 'SPCODE' || ')') AS SP_NAME_SP_ACCOUNTCODE, MAX('SPNAME') AS SP_NAME, MAX('SPCODE') AS SP_ACCOUNTCODE, MAX(CAST('STORE' AS VARCHAR(50))) AS ST_NAME, MAX(CAST('STORE' AS VARCHAR(50)) || CAST(1 AS SMALLINT)) AS ST_NAME_ST_ID, MAX(COALESCE(PM_CURRENTCOSTPRICE, 0.0)) AS PM_CURRENTCOSTPRICE, MAX(PM_ITEMTYPE) AS PM_ITEMTYPE, MAX(COALESCE(PK_QTY, 1)) AS PK_QTY, MAX(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE ELSE PM_STDSELLINGPRICE END, 0.0)) AS PM_SELLINGPRICE, SUM(COALESCE(PL_QTYONPURCHASEORDER, 0.0)) AS PL_QTYONPURCHASEORDER, SUM(COALESCE(PL_QTYONHAND, 0.0)) AS QTYONHAND, SUM(COALESCE(PM_CURRENTCOSTPRICE * (PL_QTYONHAND), 0.0) / COALESCE(PK_QTY, 1.0)) AS PM_COSTVALUE, SUM(CASE 0 WHEN 0 THEN CAST(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0) * 100 / (100 + TX_RATE) AS NUMERIC(18,2)) ELSE COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0)END) AS PM_RETAILVALUE, SUM(COALESCE(PL_SALES_QTY_MTD, 0.0)) AS PL_SALES_QTY_MTD, SUM(COALESCE(PL_SALES_QTY_YTD, 0.0)) AS PL_SALES_QTY_YTD, MAX(LC_NAME) AS LC_NAME, MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, MAX((C1.CT_NAME || ' (' || PM_CATEGORY_ID1 || ')')) AS C1_CT_NAME_C1_CT_CODE, MAX((C2.CT_NAME || ' (' || PM_CATEGORY_ID2 || ')')) AS C2_CT_NAME_C2_CT_CODE, MAX((C3.CT_NAME || ' (' || PM_CATEGORY_ID3 || ')')) AS C3_CT_NAME_C3_CT_CODE, MAX((C4.CT_NAME || ' (' || PM_CATEGORY_ID4 || ')')) AS C4_CT_NAME_C4_CT_CODE, MAX((PM_CATEGORY_ID1)) AS C1_CAT_CODE, MAX((PM_CATEGORY_ID2)) AS C2_CAT_CODE, MAX((PM_CATEGORY_ID3)) AS C3_CAT_CODE, MAX((PM_CATEGORY_ID4)) AS C4_CAT_CODE, (COALESCE(PXC_COLOURCODE, '')) AS PXC_COLOURCODE, MAX(PXC_COLOUR_DESCRIPTION || ' - ' || PXC_COLOURCODE) AS COLOURNAME, (COALESCE(PXS_SIZECODE, '')) AS PXS_SIZECODE, MAX(PXS_SIZE_DESCRIPTION || ' - ' || PXS_SIZECODE) AS SIZENAME, MAX(U1.UF_ID) AS U1_UF_ID, MAX(U1.UF_NAME) AS U1_UF_NAME, MAX(PB_NAME) AS PB_NAME, MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID FROM PRODUCTS Join TAX_CODES ON (TX_ID=PM_TAXCODE_ID) LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) /* LEFT OUTER JOIN PRODUCT_SUPPLIERS ON (PS_PRODUCTCODE=PM_PRODUCTCODE AND PS_PRIMARY=1) LEFT OUTER JOIN SUPPLIERS ON (SP_ACCOUNTCODE=PS_SUPPLIERCODE) */ LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=PM_CATEGORY_ID1 AND C1.CT_TYPE='0') LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=PM_CATEGORY_ID2 AND C2.CT_TYPE='1') LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=PM_CATEGORY_ID3 AND C3.CT_TYPE='2') LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=PM_CATEGORY_ID4 AND C4.CT_TYPE='3') LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=PM_PRODUCTCODE AND PK_COSTINGPACK <> 0) LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) /* JOIN STORES ON (ST_ID in (" + TraTraStoreIDFO + ")) */ LEFT OUTER JOIN PRODUCT_LOCATION ON (PLC_PRODUCTCODE=PM_PRODUCTCODE and PLC_LOCATION_ID in (-1)) LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (" + TraTraStoreIDFO + ") AND PL_PRODUCTCODE=PM_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2='')) AND (PL_LOCATION_ID=PLC_LOCATION_ID or (PLC_LOCATION_ID is null AND PL_LOCATION_ID=0))) LEFT OUTER JOIN LOCATIONS ON (LC_ID=PLC_LOCATION_ID) LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) WHERE 1 = 1 And PL_QTYONHAND >= 0 And PM_CATEGORY_ID1 IN (" + TraDepartmentID + ") AND PM_CATEGORY_ID4 IN (" + TraSeasonID + ") AND (ps_allowedit <> 1) GROUP BY C4.CT_NAME, C4.CT_CODE, PM_PRODUCTCODE, PXC_COLOURCODE, PXS_SIZECODE ORDER BY C4.CT_NAME, C4.CT_CODE, MAX(PM_PRODUCTCODE), MAX(PXC_COLOUR_DESCRIPTION), MAX(PXS_SORT)"

                    If SyteRoMainForm.ToolStripDB.Text = "Peltevo" Or SyteRoMainForm.ToolStripDB.Text = "ART" Then
                        SyteRoMainForm.lblStatus.Text = "Loading inventory retail data"
                        Application.DoEvents()
                    ElseIf SyteRoMainForm.ToolStripDB.Text = "MELVILIA" Then
                        SyteRoMainForm.lblStatus.Text = "Loading inventory Melvilia data"
                        Application.DoEvents()
                    End If

                    mySqlTraderDataReaderRetail = SQLTraderCommandUpRetail.ExecuteReader

                    ContentRetail = 0

                    Do While mySqlTraderDataReaderRetail.Read

                        ContentRetail = ContentRetail + 1

                        Dim dbOrdProductCodeRetail As Int32 = mySqlTraderDataReaderRetail.GetOrdinal("PM_PRODUCTCODE")
                        If mySqlTraderDataReaderRetail.IsDBNull(dbOrdProductCodeRetail) Then
                            TraProductCodeRetail = "No Product Code"
                        Else
                            TraProductCodeRetail = mySqlTraderDataReaderRetail(dbOrdProductCodeRetail)
                        End If

                        Dim dbOrdQtyOnHandRetail As Int32 = mySqlTraderDataReaderRetail.GetOrdinal("QTYONHAND")
                        If mySqlTraderDataReaderRetail.IsDBNull(dbOrdQtyOnHandRetail) Then
                            TraQtyOnHandRetail = "0"
                        Else
                            TraQtyOnHandRetail = mySqlTraderDataReaderRetail(dbOrdQtyOnHandRetail)
                        End If

                        Dim dbOrdProductBrandRetail As Int32 = mySqlTraderDataReaderRetail.GetOrdinal("PB_NAME")
                        If mySqlTraderDataReaderRetail.IsDBNull(dbOrdProductBrandRetail) Then
                            TraProductBrandRetail = "None"
                        Else
                            TraProductBrandRetail = mySqlTraderDataReaderRetail(dbOrdProductBrandRetail)
                        End If

                        Try
                            SQLReportsCommandUpdateRetail.CommandText = "update RPT_INVENTORYTOPSELLERS set PL_QTYONHAND_RET=@QTYONHAND, PB_NAME=@PB_NAME WHERE TD_PRODUCTCODE =@TD_PRODUCTCODE"
                            SQLReportsCommandUpdateRetail.Parameters.Clear()
                            SQLReportsCommandUpdateRetail.Parameters.AddWithValue("@QTYONHAND", TraQtyOnHandRetail)
                            SQLReportsCommandUpdateRetail.Parameters.AddWithValue("@PB_NAME", TraProductBrandRetail)
                            SQLReportsCommandUpdateRetail.Parameters.AddWithValue("@TD_PRODUCTCODE", TraProductCodeRetail)
                            SQLReportsCommandUpdateRetail.ExecuteNonQuery()

                            If SyteRoMainForm.ToolStripDB.Text = "Peltevo" Or SyteRoMainForm.ToolStripDB.Text = "ART" Then
                                SyteRoMainForm.lblStatus.Text = "Loading inventory retail data " & ContentRetail
                            ElseIf SyteRoMainForm.ToolStripDB.Text = "MELVILIA" Then
                                SyteRoMainForm.lblStatus.Text = "Loading inventory Melvilia data " & ContentRetail
                            End If

                            SyteRoMainForm.PrgMain.Maximum = ContentRetail
                            SyteRoMainForm.PrgMain.Value = ContentRetail
                            Application.DoEvents()


                        Catch ex As Exception
                            MessageBox.Show("Errors where detected in this line:" & vbCrLf & _
                                    TraProductCodeRetail & vbCrLf & _
                                    ex.ToString, _
                                    "Error", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error, _
                                    MessageBoxDefaultButton.Button1)
                            mySqlTraderDataReaderRetail.Close()
                            FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLTraderConnectionUpRetail)
                            SQLTraderConnectionUpRetail.Close()
                            SQLTraderConnectionUpRetail.Dispose()
                            FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLReportsConnectionUpdateRetail)
                            SQLReportsConnectionUpdateRetail.Close()
                            SQLReportsConnectionUpdateRetail.Dispose()
                            SQLTraderCommandUpRetail.Dispose()
                            SQLReportsCommandUpdateRetail.Dispose()
                            Me.RPT_INVENTORYTOPSELLERSTableAdapter.Dispose()
                            Me.RPT_INVENTORYTOPSELLERSBindingSource.Dispose()
                            SyteRoMainForm.PrgMain.Value = 0
                            SyteRoMainForm.lblStatus.Text = "Ready."
                            Application.DoEvents()
                            Exit Sub
                        End Try

                    Loop

                    FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLReportsConnectionUpdateRetail)
                    SQLReportsConnectionUpdateRetail.Close()
                    SQLReportsConnectionUpdateRetail.Dispose()

                End Using

                mySqlTraderDataReaderRetail.Close()
                FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLTraderConnectionUpRetail)
                SQLTraderConnectionUpRetail.Close()
                SQLTraderConnectionUpRetail.Dispose()
                SQLTraderCommandUpRetail.Dispose()
                FirebirdSql.Data.FirebirdClient.FbConnection.ClearAllPools()
                SyteRoMainForm.PrgMain.Value = 0

            End Using

            '****************UPDATE GLOBAL

            Using SQLTraderConnectionUpGlobal As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSTrader)
                Dim SQLTraderCommandUpGlobal As New FirebirdSql.Data.FirebirdClient.FbCommand
                Dim mySqlTraderDataReaderGlobal As FirebirdSql.Data.FirebirdClient.FbDataReader
                Dim TraProductCodeGlobal, TraQtyOnHandGlobal, TraProductBrandGlobal As String
                Dim ContentGlobal As Integer

                Using SQLReportsConnectionUpdateGlobal As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
                    Dim SQLReportsCommandUpdateGlobal As New FirebirdSql.Data.FirebirdClient.FbCommand

                    SQLReportsCommandUpdateGlobal.Connection = SQLReportsConnectionUpdateGlobal

                    SQLReportsConnectionUpdateGlobal.Open()
                    SQLTraderConnectionUpGlobal.Open()

                    SQLTraderCommandUpGlobal.Connection = SQLTraderConnectionUpGlobal

                    SQLTraderCommandUpGlobal.CommandText = "SELECT (PM_PRODUCTCODE) AS PM_PRODUCTCODE,MAX(CASE CHAR_LENGTH(COALESCE(PXC_COLOUR_DESCRIPTION, '')) WHEN 0 then PM_DESCRIPTION || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '') else SUBSTRING(PM_DESCRIPTION FROM 1 FOR 30) || ' ' || COALESCE(PXC_COLOUR_DESCRIPTION, '') || ' ' || COALESCE(PXS_SIZE_DESCRIPTION, '')end) as PM_DESCRIPTION, MAX('SPNAME' || ' (' || 'SPCODE' || ')') AS SP_NAME_SP_ACCOUNTCODE, MAX('SPNAME') AS SP_NAME, MAX('SPCODE') AS SP_ACCOUNTCODE, MAX(CAST('STORE' AS VARCHAR(50))) AS ST_NAME, MAX(CAST('STORE' AS VARCHAR(50)) || CAST(1 AS SMALLINT)) AS ST_NAME_ST_ID, MAX(COALESCE(PM_CURRENTCOSTPRICE, 0.0)) AS PM_CURRENTCOSTPRICE, MAX(PM_ITEMTYPE) AS PM_ITEMTYPE, MAX(COALESCE(PK_QTY, 1)) AS PK_QTY, MAX(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE ELSE PM_STDSELLINGPRICE END, 0.0)) AS PM_SELLINGPRICE, SUM(COALESCE(PL_QTYONPURCHASEORDER, 0.0)) AS PL_QTYONPURCHASEORDER, SUM(COALESCE(PL_QTYONHAND, 0.0)) AS QTYONHAND, SUM(COALESCE(PM_CURRENTCOSTPRICE * (PL_QTYONHAND), 0.0) / COALESCE(PK_QTY, 1.0)) AS PM_COSTVALUE, SUM(CASE 0 WHEN 0 THEN CAST(COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0) * 100 / (100 + TX_RATE) AS NUMERIC(18,2)) ELSE COALESCE(CASE PM_ITEMTYPE WHEN 1 THEN PK_STDSELLINGPRICE * (PL_QTYONHAND) / PK_QTY ELSE PM_STDSELLINGPRICE * (PL_QTYONHAND)END, 0.0)END) AS PM_RETAILVALUE, SUM(COALESCE(PL_SALES_QTY_MTD, 0.0)) AS PL_SALES_QTY_MTD, SUM(COALESCE(PL_SALES_QTY_YTD, 0.0)) AS PL_SALES_QTY_YTD, MAX(LC_NAME) AS LC_NAME, MAX(LC_NAME || LC_ID) AS LC_NAME_LC_ID, MAX((C1.CT_NAME || ' (' || PM_CATEGORY_ID1 || ')')) AS C1_CT_NAME_C1_CT_CODE, MAX((C2.CT_NAME || ' (' || PM_CATEGORY_ID2 || ')')) AS C2_CT_NAME_C2_CT_CODE, MAX((C3.CT_NAME || ' (' || PM_CATEGORY_ID3 || ')')) AS C3_CT_NAME_C3_CT_CODE, MAX((C4.CT_NAME || ' (' || PM_CATEGORY_ID4 || ')')) AS C4_CT_NAME_C4_CT_CODE, MAX((PM_CATEGORY_ID1)) AS C1_CAT_CODE, MAX((PM_CATEGORY_ID2)) AS C2_CAT_CODE, MAX((PM_CATEGORY_ID3)) AS C3_CAT_CODE, MAX((PM_CATEGORY_ID4)) AS C4_CAT_CODE, (COALESCE(PXC_COLOURCODE, '')) AS PXC_COLOURCODE, MAX(PXC_COLOUR_DESCRIPTION || ' - ' || PXC_COLOURCODE) AS COLOURNAME, (COALESCE(PXS_SIZECODE, '')) AS PXS_SIZECODE, MAX(PXS_SIZE_DESCRIPTION || ' - ' || PXS_SIZECODE) AS SIZENAME, MAX(U1.UF_ID) AS U1_UF_ID, MAX(U1.UF_NAME) AS U1_UF_NAME, MAX(PB_NAME) AS PB_NAME, MAX(PB_NAME || PB_ID) AS PB_NAME_PB_ID FROM PRODUCTS Join TAX_CODES ON (TX_ID=PM_TAXCODE_ID) LEFT OUTER JOIN PRODUCT_STATUS ON (PS_ID=PM_STATUS_ID) /* LEFT OUTER JOIN PRODUCT_SUPPLIERS ON (PS_PRODUCTCODE=PM_PRODUCTCODE AND PS_PRIMARY=1) LEFT OUTER JOIN SUPPLIERS ON (SP_ACCOUNTCODE=PS_SUPPLIERCODE) */ LEFT OUTER JOIN CATEGORY C1 ON (C1.CT_CODE=PM_CATEGORY_ID1 AND C1.CT_TYPE='0') LEFT OUTER JOIN CATEGORY C2 ON (C2.CT_CODE=PM_CATEGORY_ID2 AND C2.CT_TYPE='1') LEFT OUTER JOIN CATEGORY C3 ON (C3.CT_CODE=PM_CATEGORY_ID3 AND C3.CT_TYPE='2') LEFT OUTER JOIN CATEGORY C4 ON (C4.CT_CODE=PM_CATEGORY_ID4 AND C4.CT_TYPE='3') LEFT OUTER JOIN PRODUCT_PACKS ON (PK_PRODUCTCODE=PM_PRODUCTCODE AND PK_COSTINGPACK <> 0) LEFT OUTER JOIN PRODUCT_COLOUR ON (PXC_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) LEFT OUTER JOIN PRODUCT_SIZE ON (PXS_PRODUCTCODE=PM_PRODUCTCODE AND 1 = 0) /* JOIN STORES ON (ST_ID in (" + TraTraStoreIDPO + ")) */ LEFT OUTER JOIN PRODUCT_LOCATION ON (PLC_PRODUCTCODE=PM_PRODUCTCODE and PLC_LOCATION_ID in (-1)) LEFT OUTER JOIN PRODUCT_LEDGER ON (PL_STORE_ID in (" + TraTraStoreIDPO + ") AND PL_PRODUCTCODE=PM_PRODUCTCODE AND (PL_SUBTYPE1=PXC_COLOURCODE or (PXC_COLOURCODE is null and PL_SUBTYPE1='')) AND (PL_SUBTYPE2=PXS_SIZECODE or (PXS_SIZECODE is null and PL_SUBTYPE2='')) AND (PL_LOCATION_ID=PLC_LOCATION_ID or (PLC_LOCATION_ID is null AND PL_LOCATION_ID=0))) LEFT OUTER JOIN LOCATIONS ON (LC_ID=PLC_LOCATION_ID) LEFT OUTER JOIN PRODUCT_USER_FIELDS U1 ON (U1.UF_ID=PM_USERFIELD1 AND U1.UF_TYPE=0) LEFT OUTER JOIN PRODUCT_BRANDS ON (PB_ID=PM_BRAND_ID) WHERE 1 = 1 And PL_QTYONHAND >= 0 And PM_CATEGORY_ID1 IN (" + TraDepartmentID + ") AND PM_CATEGORY_ID4 IN (" + TraSeasonID + ") AND (ps_allowedit <> 1) GROUP BY C4.CT_NAME, C4.CT_CODE, PM_PRODUCTCODE, PXC_COLOURCODE, PXS_SIZECODE ORDER BY C4.CT_NAME, C4.CT_CODE, MAX(PM_PRODUCTCODE), MAX(PXC_COLOUR_DESCRIPTION), MAX(PXS_SORT)"

                    SyteRoMainForm.lblStatus.Text = "Loading inventory global data"
                    Application.DoEvents()

                    mySqlTraderDataReaderGlobal = SQLTraderCommandUpGlobal.ExecuteReader

                    ContentGlobal = 0

                    Do While mySqlTraderDataReaderGlobal.Read

                        ContentGlobal = ContentGlobal + 1

                        Dim dbOrdProductCodeGlobal As Int32 = mySqlTraderDataReaderGlobal.GetOrdinal("PM_PRODUCTCODE")
                        If mySqlTraderDataReaderGlobal.IsDBNull(dbOrdProductCodeGlobal) Then
                            TraProductCodeGlobal = "No Product Code"
                        Else
                            TraProductCodeGlobal = mySqlTraderDataReaderGlobal(dbOrdProductCodeGlobal)
                        End If

                        Dim dbOrdQtyOnHandGlobal As Int32 = mySqlTraderDataReaderGlobal.GetOrdinal("QTYONHAND")
                        If mySqlTraderDataReaderGlobal.IsDBNull(dbOrdQtyOnHandGlobal) Then
                            TraQtyOnHandGlobal = "0"
                        Else
                            TraQtyOnHandGlobal = mySqlTraderDataReaderGlobal(dbOrdQtyOnHandGlobal)
                        End If

                        Dim dbOrdProductBrandGlobal As Int32 = mySqlTraderDataReaderGlobal.GetOrdinal("PB_NAME")
                        If mySqlTraderDataReaderGlobal.IsDBNull(dbOrdProductBrandGlobal) Then
                            TraProductBrandGlobal = "None"
                        Else
                            TraProductBrandGlobal = mySqlTraderDataReaderGlobal(dbOrdProductBrandGlobal)
                        End If

                        Try
                            SQLReportsCommandUpdateGlobal.CommandText = "update RPT_INVENTORYTOPSELLERS set PL_QTYONHAND_GLO=@QTYONHAND, PB_NAME=@PB_NAME WHERE TD_PRODUCTCODE =@TD_PRODUCTCODE"
                            SQLReportsCommandUpdateGlobal.Parameters.Clear()
                            SQLReportsCommandUpdateGlobal.Parameters.AddWithValue("@QTYONHAND", TraQtyOnHandGlobal)
                            SQLReportsCommandUpdateGlobal.Parameters.AddWithValue("@PB_NAME", TraProductBrandGlobal)
                            SQLReportsCommandUpdateGlobal.Parameters.AddWithValue("@TD_PRODUCTCODE", TraProductCodeGlobal)
                            SQLReportsCommandUpdateGlobal.ExecuteNonQuery()

                            SyteRoMainForm.lblStatus.Text = "Loading inventory global data " & ContentGlobal
                            SyteRoMainForm.PrgMain.Maximum = ContentGlobal
                            SyteRoMainForm.PrgMain.Value = ContentGlobal
                            Application.DoEvents()


                        Catch ex As Exception
                            MessageBox.Show("Errors where detected in this line:" & vbCrLf & _
                                    TraProductCodeGlobal & vbCrLf & _
                                    ex.ToString, _
                                    "Error", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error, _
                                    MessageBoxDefaultButton.Button1)
                            mySqlTraderDataReaderGlobal.Close()
                            FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLTraderConnectionUpGlobal)
                            SQLTraderConnectionUpGlobal.Close()
                            SQLTraderConnectionUpGlobal.Dispose()
                            FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLReportsConnectionUpdateGlobal)
                            SQLReportsConnectionUpdateGlobal.Close()
                            SQLReportsConnectionUpdateGlobal.Dispose()
                            SQLTraderCommandUpGlobal.Dispose()
                            SQLReportsCommandUpdateGlobal.Dispose()
                            Me.RPT_INVENTORYTOPSELLERSTableAdapter.Dispose()
                            Me.RPT_INVENTORYTOPSELLERSBindingSource.Dispose()
                            SyteRoMainForm.PrgMain.Value = 0
                            SyteRoMainForm.lblStatus.Text = "Ready."
                            Application.DoEvents()
                            Exit Sub
                        End Try

                    Loop

                    FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLReportsConnectionUpdateGlobal)
                    SQLReportsConnectionUpdateGlobal.Close()
                    SQLReportsConnectionUpdateGlobal.Dispose()

                End Using

                mySqlTraderDataReaderGlobal.Close()
                FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLTraderConnectionUpGlobal)
                SQLTraderConnectionUpGlobal.Close()
                SQLTraderConnectionUpGlobal.Dispose()
                SQLTraderCommandUpGlobal.Dispose()
                FirebirdSql.Data.FirebirdClient.FbConnection.ClearAllPools()
                SyteRoMainForm.PrgMain.Value = 0

            End Using

            '*************** LINE NUMBER

            Using SQLReportsConnectionLineNumber As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
                Dim SQLReportsCommandLineNumber As New FirebirdSql.Data.FirebirdClient.FbCommand
                Dim mySqlReportsDataReader As FirebirdSql.Data.FirebirdClient.FbDataReader
                Dim ContentLng As Integer

                Using SQLReportsConnectionUpdateLineNumber As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
                    Dim SQLReportsCommandUpdateLineNumber As New FirebirdSql.Data.FirebirdClient.FbCommand

                    SQLReportsCommandUpdateLineNumber.Connection = SQLReportsConnectionUpdateLineNumber
                    SQLReportsConnectionUpdateLineNumber.Open()

                    SQLReportsConnectionLineNumber.Open()
                    SQLReportsCommandLineNumber.Connection = SQLReportsConnectionLineNumber

                    SQLReportsCommandLineNumber.CommandText = "SELECT TD_LINENO, TD_PRODUCTCODE, TD_SUBTYPE1, TD_SUBTYPE2, TD_DESCRIPTION, PL_QTYONHAND_GLO, PL_QTYONHAND_RET, PL_QTYONHAND_STO, PL_QTYONHAND_TOT, TD_LINE_QTY, TD_LINE_VALUE_EXCLUSIVE, TD_LINE_VALUE, TD_COST_VALUE, TD_GROSS_PROFIT, GPPERCENT, TD_QTY_CQ, TH_TRANSACTION_DATE_CQ, US_NAME_CQ FROM RPT_INVENTORYTOPSELLERS ORDER BY CAST(TD_LINENO AS INTEGER)"

                    SyteRoMainForm.lblStatus.Text = "Loading inventory line number"
                    Application.DoEvents()

                    mySqlReportsDataReader = SQLReportsCommandLineNumber.ExecuteReader

                    ContentLng = 0
                    Content = 0
                    Do While mySqlReportsDataReader.Read

                        ContentLng = ContentLng + 1
                        Content = Content + 1

                        Dim dbOrdPRODUCTCODE As Int32 = mySqlReportsDataReader.GetOrdinal("TD_PRODUCTCODE")
                        If mySqlReportsDataReader.IsDBNull(dbOrdPRODUCTCODE) Then
                            TraPRODUCTCODE = "No Product Code"
                        Else
                            TraPRODUCTCODE = mySqlReportsDataReader(dbOrdPRODUCTCODE)
                        End If

                        Try
                            SQLReportsCommandUpdateLineNumber.CommandText = "update RPT_INVENTORYTOPSELLERS set TD_LINENO=@TD_LINENO WHERE TD_PRODUCTCODE =@TD_PRODUCTCODE"
                            SQLReportsCommandUpdateLineNumber.Parameters.Clear()
                            SQLReportsCommandUpdateLineNumber.Parameters.AddWithValue("@TD_LINENO", CStr(Content))
                            SQLReportsCommandUpdateLineNumber.Parameters.AddWithValue("@TD_PRODUCTCODE", TraPRODUCTCODE)
                            SQLReportsCommandUpdateLineNumber.ExecuteNonQuery()

                            SyteRoMainForm.lblStatus.Text = "Loading inventory line number " & ContentLng
                            SyteRoMainForm.PrgMain.Maximum = ContentLng
                            SyteRoMainForm.PrgMain.Value = ContentLng
                            Application.DoEvents()

                        Catch ex As Exception
                            MessageBox.Show("Errors where detected in this line:" & vbCrLf & _
                                    TraPRODUCTCODE & vbCrLf & _
                                    ex.ToString, _
                                    "Error", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error, _
                                    MessageBoxDefaultButton.Button1)
                            mySqlReportsDataReader.Close()
                            FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLReportsConnectionLineNumber)
                            SQLReportsConnectionLineNumber.Close()
                            SQLReportsConnectionLineNumber.Dispose()
                            FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLReportsConnectionUpdateLineNumber)
                            SQLReportsConnectionUpdateLineNumber.Close()
                            SQLReportsConnectionUpdateLineNumber.Dispose()
                            SQLReportsCommandLineNumber.Dispose()
                            SQLReportsCommandUpdateLineNumber.Dispose()
                            Me.RPT_INVENTORYTOPSELLERSTableAdapter.Dispose()
                            Me.RPT_INVENTORYTOPSELLERSBindingSource.Dispose()
                            SyteRoMainForm.PrgMain.Value = 0
                            SyteRoMainForm.lblStatus.Text = "Ready."
                            Application.DoEvents()
                            Exit Sub
                        End Try
                    Loop

                    FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLReportsConnectionUpdateLineNumber)
                    SQLReportsConnectionUpdateLineNumber.Close()
                    SQLReportsConnectionUpdateLineNumber.Dispose()

                End Using

                mySqlReportsDataReader.Close()
                FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLReportsConnectionLineNumber)
                SQLReportsConnectionLineNumber.Close()
                SQLReportsConnectionLineNumber.Dispose()
                SQLReportsCommandLineNumber.Dispose()
                FirebirdSql.Data.FirebirdClient.FbConnection.ClearAllPools()
                SyteRoMainForm.PrgMain.Value = 0

            End Using

            '*********Global Requested******************

            Using SQLTraderConnectionGlobal As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSTrader)
                Dim SQLTraderCommandGlobal As New FirebirdSql.Data.FirebirdClient.FbCommand
                Dim mySqlTraderDataReaderGlobal As FirebirdSql.Data.FirebirdClient.FbDataReader
                Dim TD_QTY_CQ, TH_TRANSACTION_DATE_CQ, US_NAME_CQ As String
                Dim ContentGloReq As Integer

                Using SQLReportsConnectionUpdateGlobal As New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
                    Dim SQLReportsCommandUpdateGlobal As New FirebirdSql.Data.FirebirdClient.FbCommand

                    SQLReportsCommandUpdateGlobal.Connection = SQLReportsConnectionUpdateGlobal
                    SQLReportsConnectionUpdateGlobal.Open()

                    SQLTraderConnectionGlobal.Open()
                    SQLTraderCommandGlobal.Connection = SQLTraderConnectionGlobal

                    SQLTraderCommandGlobal.CommandText = "SELECT TH_STORE_ID || TH_ID As TH_STORE_ID_TH_ID, MAX(TD_PRODUCTCODE) As TD_PRODUCTCODE, MAX(CASE CHAR_LENGTH(TD_SUB_TYPE1) When 0 Then TD_DESCRIPTION || ' ' || TD_SUB_TYPE1 || ' ' || TD_SUB_TYPE2 Else SUBSTRING(TD_DESCRIPTION FROM 1 For 30) || ' ' || TD_SUB_TYPE1 || ' ' || TD_SUB_TYPE2 End) As TD_DESCRIPTION, MAX(TD_QTY) As TD_QTY, MAX(TD_RETAIL_PRICE) As TD_RETAIL_PRICE, MAX(TD_LINE_VALUE) As TD_LINE_VALUE, MAX(TD_DISCOUNT_AMOUNT) As TD_DISCOUNT_AMOUNT, MAX(TH_ACCOUNTCODE) As TH_ACCOUNTCODE, MAX(TH_CUSTOMER_NAME) As TH_CUSTOMER_NAME, MAX(TH_ADDRESS_1 || CASE TH_ADDRESS_2 WHEN '' THEN '' ELSE ', ' || TH_ADDRESS_2 END || CASE TH_ADDRESS_3 WHEN '' THEN '' ELSE ', ' || TH_ADDRESS_3 END || CASE TH_ADDRESS_4 WHEN '' THEN '' ELSE ', ' || TH_ADDRESS_4 END || CASE TH_ADDRESS_5 WHEN '' THEN '' ELSE ', ' || TH_ADDRESS_5 END) AS TH_ADDRESS, MAX(COALESCE(DB_TELEPHONE1, DB_TELEPHONE2, DB_MOBILE, TH_TELEPHONE)) As TH_TELEPHONE, (TH_ID) as TH_ID, MAX(TH_TYPE) As TH_TYPE, MAX(TH_TRANSACTION_DATE) As TH_TRANSACTION_DATE, MAX(TH_TRANSACTION_TIME) As TH_TRANSACTION_TIME, MAX(TH_TRANSACTION_TOTAL - TH_DEPOSIT_AMOUNT) As TH_TRANSACTION_TOTAL, MAX(TH_TRANSACTION_TOTAL) As TH_BEFORE_TOTAL, MAX(TH_DEPOSIT_AMOUNT) As TH_DEPOSIT_AMOUNT, MAX(CASE TH_TYPE WHEN 4 THEN 'CURRENT' ELSE 'CANCELLED' END) AS STATUS, MAX(ST_NAME || ST_ID) As ST_NAME_ST_ID, MAX(ST_ID) As ST_ID, MAX(ST_NAME) As ST_NAME, MAX(WK_NAME || (WK_STORE_ID * 10000 + WK_ID)) As WK_NAME_WK_STORE_ID_WK_ID, MAX(WK_NAME) As WK_NAME, MAX(US_NAME || (US_STORE_ID * 10000 + US_ID)) As US_NAME_US_STORE_ID_US_ID, MAX(US_NAME) As US_NAME, MAX(SR_NAME || (SR_STORE_ID * 10000 + SR_ID)) As SR_NAME_SR_STORE_ID_SR_ID, MAX(SR_NAME) As SR_NAME FROM SALES_TRANSACTION_HEADER Left OUTER JOIN CUSTOMERS ON (DB_ACCOUNTCODE=TH_ACCOUNTCODE) Left OUTER JOIN STORES ON (ST_ID=TH_STORE_ID) Left OUTER JOIN WORKSTATION_SETUP ON (WK_ID=TH_WORKSTATION_ID And WK_STORE_ID=TH_STORE_ID) Left OUTER JOIN USERS ON (US_ID=TH_USER_ID And US_STORE_ID=TH_STORE_ID) Left OUTER JOIN SALES_REPS ON (SR_ID=TH_DEFAULT_REP And SR_STORE_ID=TH_STORE_ID) Left OUTER JOIN SALES_TRANSACTION_DETAIL ON (TD_STORE_ID=TH_STORE_ID And TD_TYPE=TH_TYPE And TD_DOCUMENT_ID=TH_ID) WHERE TH_TRANSACTION_DATE > '1900-01-01' AND TH_TYPE = 4 And (TH_TRANSACTION_DATE > '" + Format(CDate(TraTransactionDateFrom), "yyyy-MM-dd") + "' OR (TH_TRANSACTION_DATE = '" + Format(CDate(TraTransactionDateFrom), "yyyy-MM-dd") + "' AND TH_TRANSACTION_TIME >= '" + TraTimeFrom + "')) AND (TH_TRANSACTION_DATE < '" + Format(CDate(TraTransactionDateTo), "yyyy-MM-dd") + "' OR (TH_TRANSACTION_DATE = '" + Format(CDate(TraTransactionDateTo), "yyyy-MM-dd") + "' AND TH_TRANSACTION_TIME <= '" + TraTimeTo + "')) AND TH_STORE_ID In (" + TraTraStoreIDPO + ") GROUP BY TH_STORE_ID, TH_ID, TD_LINE_ID ORDER BY 9"

                    SyteRoMainForm.lblStatus.Text = "Loading Global requested stock"
                    Application.DoEvents()

                    mySqlTraderDataReaderGlobal = SQLTraderCommandGlobal.ExecuteReader

                    ContentGloReq = 0
                    Content = 0
                    Do While mySqlTraderDataReaderGlobal.Read

                        ContentGloReq = ContentGloReq + 1
                        Content = Content + 1

                        Dim dbOrdPRODUCTCODE As Int32 = mySqlTraderDataReaderGlobal.GetOrdinal("TD_PRODUCTCODE")
                        If mySqlTraderDataReaderGlobal.IsDBNull(dbOrdPRODUCTCODE) Then
                            TraPRODUCTCODE = "No Product Code"
                        Else
                            TraPRODUCTCODE = mySqlTraderDataReaderGlobal(dbOrdPRODUCTCODE)
                        End If

                        Dim dbOrdTD_QTY_CQ As Int32 = mySqlTraderDataReaderGlobal.GetOrdinal("TD_QTY")
                        If mySqlTraderDataReaderGlobal.IsDBNull(dbOrdTD_QTY_CQ) Then
                            TD_QTY_CQ = "0"
                        Else
                            TD_QTY_CQ = mySqlTraderDataReaderGlobal(dbOrdTD_QTY_CQ)
                        End If

                        Dim dbOrdTH_TRANSACTION_DATE_CQ As Int32 = mySqlTraderDataReaderGlobal.GetOrdinal("TH_TRANSACTION_DATE")
                        If mySqlTraderDataReaderGlobal.IsDBNull(dbOrdTH_TRANSACTION_DATE_CQ) Then
                            TH_TRANSACTION_DATE_CQ = "0"
                        Else
                            TH_TRANSACTION_DATE_CQ = mySqlTraderDataReaderGlobal(dbOrdTH_TRANSACTION_DATE_CQ)
                        End If

                        Dim dbOrdUS_NAME_CQ As Int32 = mySqlTraderDataReaderGlobal.GetOrdinal("US_NAME")
                        If mySqlTraderDataReaderGlobal.IsDBNull(dbOrdUS_NAME_CQ) Then
                            US_NAME_CQ = "no name"
                        Else
                            US_NAME_CQ = mySqlTraderDataReaderGlobal(dbOrdUS_NAME_CQ)
                        End If

                        Try
                            SQLReportsCommandUpdateGlobal.CommandText = "update RPT_INVENTORYTOPSELLERS set TD_QTY_CQ=@TD_QTY_CQ, TH_TRANSACTION_DATE_CQ=@TH_TRANSACTION_DATE_CQ, US_NAME_CQ=@US_NAME_CQ WHERE TD_PRODUCTCODE =@TD_PRODUCTCODE"
                            SQLReportsCommandUpdateGlobal.Parameters.Clear()
                            SQLReportsCommandUpdateGlobal.Parameters.AddWithValue("@TD_QTY_CQ", TD_QTY_CQ)
                            SQLReportsCommandUpdateGlobal.Parameters.AddWithValue("@TH_TRANSACTION_DATE_CQ", TH_TRANSACTION_DATE_CQ)
                            SQLReportsCommandUpdateGlobal.Parameters.AddWithValue("@US_NAME_CQ", US_NAME_CQ)
                            SQLReportsCommandUpdateGlobal.Parameters.AddWithValue("@TD_PRODUCTCODE", TraPRODUCTCODE)
                            SQLReportsCommandUpdateGlobal.ExecuteNonQuery()

                            SyteRoMainForm.lblStatus.Text = "Loading Global requested stock " & ContentGloReq
                            SyteRoMainForm.PrgMain.Maximum = ContentGloReq
                            SyteRoMainForm.PrgMain.Value = ContentGloReq
                            Application.DoEvents()

                        Catch ex As Exception
                            MessageBox.Show("Errors where detected in this line:" & vbCrLf & _
                                    TraPRODUCTCODE & vbCrLf & _
                                    ex.ToString, _
                                    "Error", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error, _
                                    MessageBoxDefaultButton.Button1)
                            mySqlTraderDataReaderGlobal.Close()
                            FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLTraderConnectionGlobal)
                            SQLTraderConnectionGlobal.Close()
                            SQLTraderConnectionGlobal.Dispose()
                            FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLReportsConnectionUpdateGlobal)
                            SQLReportsConnectionUpdateGlobal.Close()
                            SQLReportsConnectionUpdateGlobal.Dispose()
                            SQLTraderCommandGlobal.Dispose()
                            SQLReportsCommandUpdateGlobal.Dispose()
                            Me.RPT_INVENTORYTOPSELLERSTableAdapter.Dispose()
                            Me.RPT_INVENTORYTOPSELLERSBindingSource.Dispose()
                            SyteRoMainForm.PrgMain.Value = 0
                            SyteRoMainForm.lblStatus.Text = "Ready."
                            Application.DoEvents()
                            Exit Sub
                        End Try
                    Loop

                    FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLReportsConnectionUpdateGlobal)
                    SQLReportsConnectionUpdateGlobal.Close()
                    SQLReportsConnectionUpdateGlobal.Dispose()

                End Using

                mySqlTraderDataReaderGlobal.Close()
                FirebirdSql.Data.FirebirdClient.FbConnection.ClearPool(SQLTraderConnectionGlobal)
                SQLTraderConnectionGlobal.Close()
                SQLTraderConnectionGlobal.Dispose()
                SQLTraderCommandGlobal.Dispose()
                FirebirdSql.Data.FirebirdClient.FbConnection.ClearAllPools()
                SyteRoMainForm.PrgMain.Value = 0

            End Using

            SyteRoMainForm.lblStatus.Text = "Enumerating inventory top sellers data."
            Application.DoEvents()

            If TraQty <> "All" Then

                SQLReportsConnection = New FirebirdSql.Data.FirebirdClient.FbConnection(My.Settings.CSReports)
                SQLReportsCommand = New FirebirdSql.Data.FirebirdClient.FbCommand

                SQLReportsConnection.Open()

                Try

                    SQLReportsCommand.Connection = SQLReportsConnection
                    SQLReportsCommand.CommandText = "delete from RPT_INVENTORYTOPSELLERS where cast(TD_LINENO as integer) > '" & CInt(TraQty) & "'"
                    SQLReportsCommand.ExecuteNonQuery()

                Finally
                    SQLReportsConnection.Close()
                    SQLReportsConnection.Dispose()
                End Try

            End If

            SyteRoMainForm.lblStatus.Text = "Enumeration top sellers data done."
            Application.DoEvents()

        Finally

            FirebirdSql.Data.FirebirdClient.FbConnection.ClearAllPools()
            SyteRoMainForm.PrgMain.Maximum = 100
            SyteRoMainForm.PrgMain.Value = 0
            SyteRoMainForm.lblStatus.Text = "Ready."
            Application.DoEvents()

        End Try

        Try

            Me.RPT_INVENTORYTOPSELLERSTableAdapter.Fill(Me.DSSyteRo.RPT_INVENTORYTOPSELLERS)

            Me.SyteRoInventoryTopSellersReportViewer.RefreshReport()

        Catch ex As Exception
            ' Use this method to ensure that we get all errors
            Dim TraErrors() As DataRow = Me.DSSyteRo.RPT_INVENTORYTOPSELLERS.GetErrors()

            Debug.WriteLine("YourDataTable Errors:" & TraErrors.Length())
            If TraErrors.Length = 0 Then MessageBox.Show(ex.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            For i As Integer = 0 To TraErrors.Length() - 1
                Dim tabColumnsWithErrors() As DataColumn = TraErrors(i).GetColumnsInError()
                For Each col As DataColumn In tabColumnsWithErrors
                    Debug.WriteLine(col.ColumnName & ":" & TraErrors(i).GetColumnError(col))
                    MessageBox.Show("ColumnName: " & col.ColumnName & " - " & TraErrors(i).GetColumnError(col))
                Next
            Next
        End Try

    End Sub

End Class
