' Lets the operator build up a list of delivery orders on the main form. They type master sheet
' numbers into TbxMasterSheetNo and press Enter. Each number either adds a SCRAP row, skips the
' lookup ("-"), or queries the delivery orders linked to that sheet and appends them to the shared
' table DT_DO. After every Enter, the customer, vendor and master sheet boxes are rebuilt from all
' rows then in DT_DO, and the weight total comes from GridView1's DO_WT summary. The remaining
' handlers clear the list, save after validation, print, run the stock-cut procedure, or cancel an
' in/out transaction.
Imports System.Data.SqlClient

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Master Sheet"

    ''' <summary>
    ''' Runs only for the Enter key with non-blank trimmed input. Each path ends at Filter_DO, so
    ''' the header boxes are always rebuilt from DT_DO. A failed query still reaches Filter_DO,
    ''' because its Catch block falls through.
    ''' </summary>
    Private Sub TbxMasterSheetNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbxMasterSheetNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            If TbxMasterSheetNo.Text.Trim <> "" Then
                ' The match is exact and case-sensitive after trimming. "scrap" does not match
                ' here, so it goes to the database lookup as an ordinary sheet number.
                If TbxMasterSheetNo.Text.Trim = "SCRAP" Then
                    TbxMasterList.Text = "SCRAP"
                    Try
                        ' Builds a row by hand with the same columns the query returns. DO_NO and
                        ' MASTER_SHEET_NO are both "SCRAP", so the header lists show SCRAP as a
                        ' master sheet. No duplicate check is made: each Enter or Scrap click
                        ' appends another SCRAP row.
                        Dim DR As DataRow = DT_DO.NewRow
                        DR("DO_NO") = "SCRAP"
                        DR("MASTER_SHEET_NO") = "SCRAP"
                        ' Copies the current header text, which may already be a slash-joined list
                        ' such as "C1/C2". The customer list rebuilt below then treats that whole
                        ' string as one value.
                        DR("CUST_CODE") = TbxCustomer.Text
                        DR("VENDOR_NAME") = TbxVender.Text
                        ' The quantity is zero and only the weight counts. The row therefore adds
                        ' to the DO_WT total without adding to any quantity sum.
                        DR("DO_QTY") = 0
                        ' Val reads the leading numeric part of the text. "1250.5" gives 1250.5,
                        ' "1250.5 kg" also gives 1250.5, and "" or "abc" gives 0. Non-numeric
                        ' weight text therefore adds a zero-weight row instead of raising an
                        ' error.
                        DR("DO_WT") = Val(TbxNetWt.Text.Trim)
                        ' Sets both check columns to DBNull, so the SCRAP row shows no loading or
                        ' scale-check mark, unlike rows from the query, which can carry '*'.
                        DR("LD_CHECK") = DBNull.Value
                        DR("SL_CHECK") = DBNull.Value
                        DT_DO.Rows.Add(DR)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                    If DT_DO.Rows.Count > 0 Then
                        ' The total is read from the grid's DO_WT footer summary, not summed from
                        ' DT_DO directly. It therefore reflects the rows the grid shows after the
                        ' new row is added.
                        TbxSumDOWt.EditValue = GridView1.Columns("DO_WT").SummaryItem.SummaryValue
                    End If

                ElseIf TbxMasterSheetNo.Text.Trim = "-" Then
                    ' "-" skips any lookup and jumps straight to rebuilding the customer, vendor
                    ' and master lists from the rows already in DT_DO.
                    GoTo Filter_DO

                Else
                    Dim SQLDA As SqlDataAdapter
                    Try
                        '--------------------------------Select Data to DataAdapter--------------------------------------
                        SQLDA = New SqlDataAdapter
                        ' The trimmed sheet number picks both the connection, by its two-letter
                        ' prefix, and the SQL text below. The two choices are made separately, so
                        ' the same prefix can lead to different pairs.
                        Dim masterSheetNo As String = TbxMasterSheetNo.Text.Trim
                        Dim currentCon As SqlConnection
                        ' Prefixes MW, MB, MI, MA and MS each have their own connection. Any other
                        ' prefix, MN included, falls through to the default sqlconn.
                        If masterSheetNo.StartsWith("MW") Then
                            currentCon = sqlconn_CSMW
                        ElseIf masterSheetNo.StartsWith("MB") Then
                            currentCon = sqlconn_CSMB
                        ElseIf masterSheetNo.StartsWith("MI") Then
                            currentCon = sqlconn_CSMI
                        ElseIf masterSheetNo.StartsWith("MA") Then
                            currentCon = sqlconn_CSMA
                        ElseIf masterSheetNo.StartsWith("MS") Then
                            currentCon = sqlconn_CSMS
                        Else
                            currentCon = sqlconn
                        End If
                        ' Fill opens and closes the connection itself when it is closed, so no
                        ' explicit Open is needed on this path.
                        SQLDA.SelectCommand = currentCon.CreateCommand
                        ' MN sheets read CS_LOADING_CHECKED on the connected database itself. The
                        ' MS branch and the final branch read it through a four-part linked-server
                        ' name instead. The rest of the query is the same in all three texts, so a
                        ' change to one usually has to be repeated in the other two.
                        If masterSheetNo.StartsWith("MN") Then
                            ' The query is a UNION of four sources. First, regular orders, whose
                            ' vendor is the delivery-trip location or else the part's vendor.
                            ' Second and third, two temporary or TD order tables, both forced to
                            ' DO_TYPE '3'. Fourth, internal orders with an empty vendor. Each
                            ' source keeps only rows with no cancel flag and whose DO_NO is listed
                            ' for the sheet in CS_DO_MASTER_SHEET. LD_CHECK is '*' when any
                            ' non-null loading status exists. SL_CHECK is '*' only when that
                            ' status is SCALE_CHECK_OK.
                            SQLDA.SelectCommand.CommandText = " SELECT @MASTER_SHEET_NO MASTER_SHEET_NO, A.DO_NO, A.DO_TYPE, A.CUST_CODE, A.VENDOR_NAME, DO_QTY, DO_WT, " & _
                                                              "LD_CHECK, SL_CHECK FROM ( " & vbCrLf & _
                                                              "   SELECT D.DO_NO, D.DO_TYPE, D.CUST_CODE, ISNULL(DD.LOCATION, P.VENDOR_NAME) VENDOR_NAME, convert(varchar(10), D.DO_DATE, 103) DO_DATE " & vbCrLf & _
                                                              " " & vbTab & ", sum(DI.DO_QTY) DO_QTY, SUM(DI.DO_WT) DO_WT " & vbCrLf & _
                                                              " " & vbTab & ", CASE WHEN L.DO_NO IS NOT NULL THEN '*' ELSE NULL END LD_CHECK " & vbCrLf & _
                                                              "   , CASE WHEN L.DO_NO IS NOT NULL AND L.[STATUS] = 'SCALE_CHECK_OK' THEN '*' ELSE NULL END SL_CHECK " & vbCrLf & _
                                                              "   FROM CS_DO D LEFT JOIN CS_DELIVERY_TRIP_ITEM DD ON D.DO_NO = DD.DO_NO " & vbCrLf & _
                                                              "                               LEFT JOIN (SELECT DISTINCT DO_NO, [STATUS] FROM CS_LOADING_CHECKED WHERE [STATUS] IS NOT NULL) L ON D.DO_NO = L.DO_NO " & vbCrLf & _
                                                              "               , CS_DO_ITEM DI LEFT JOIN CS_FINISH_GOODS FG ON DI.PACK_NO = FG.PACK_NO " & vbCrLf & _
                                                              "                               LEFT JOIN CS_PART_CODE P ON FG.PART_CODE = P.PART_CODE " & vbCrLf & _
                                                              "   WHERE D.CANCEL_FLAG IS NULL " & vbCrLf & _
                                                              "     AND D.DO_NO = DI.DO_NO " & vbCrLf & _
                                                              "     AND D.DO_NO IN (SELECT DO_NO FROM CS_DO_MASTER_SHEET WHERE MASTER_SHEET_NO = @MASTER_SHEET_NO) " & vbCrLf & _
                                                              "   GROUP BY D.DO_NO, D.DO_TYPE, D.CUST_CODE, D.DO_DATE, ISNULL(DD.LOCATION, P.VENDOR_NAME), L.DO_NO, L.[STATUS]  " & vbCrLf & _
                                                              " UNION " & vbCrLf & _
                                                              "   SELECT TDO_NO DO_NO, '3' DO_TYPE, T.CUST_CODE, P.VENDOR_NAME, convert(varchar(10), TDO_DATE, 103) DO_DATE " & vbCrLf & _
                                                              " " & vbTab & ", sum(TDO_QTY) DO_QTY, SUM(TDO_WT) DO_WT " & vbCrLf & _
                                                              " " & vbTab & ", CASE WHEN L.DO_NO IS NOT NULL THEN '*' ELSE NULL END LD_CHECK " & vbCrLf & _
                                                              "   , CASE WHEN L.DO_NO IS NOT NULL AND L.[STATUS] = 'SCALE_CHECK_OK' THEN '*' ELSE NULL END SL_CHECK " & vbCrLf & _
                                                              "   FROM CS_TEMP_DO T LEFT JOIN CS_FINISH_GOODS FG ON T.PACK_NO = FG.PACK_NO " & vbCrLf & _
                                                              "                       LEFT JOIN (SELECT DISTINCT DO_NO, [STATUS] FROM CS_LOADING_CHECKED WHERE [STATUS] IS NOT NULL) L ON T.TDO_NO = L.DO_NO " & vbCrLf & _
                                                              "                       LEFT JOIN CS_PART_CODE P ON FG.PART_CODE = P.PART_CODE " & vbCrLf & _
                                                              "   WHERE T.CANCEL_FLAG IS NULL " & vbCrLf & _
                                                              "     AND TDO_NO IN (SELECT DO_NO FROM CS_DO_MASTER_SHEET WHERE MASTER_SHEET_NO = @MASTER_SHEET_NO) " & vbCrLf & _
                                                              "   GROUP BY TDO_NO, T.CUST_CODE, TDO_DATE, P.VENDOR_NAME, L.DO_NO, L.[STATUS] " & vbCrLf & _
                                                              " UNION " & vbCrLf & _
                                                              "   SELECT TD.DO_NO, '3' DO_TYPE, TD.CUST_CODE, P.VENDOR_NAME, convert(varchar(10), TD.DO_DATE, 103) DO_DATE " & vbCrLf & _
                                                              " " & vbTab & ", sum(T.DO_QTY) DO_QTY, SUM(T.DO_WT) DO_WT " & vbCrLf & _
                                                              " " & vbTab & ", CASE WHEN L.DO_NO IS NOT NULL THEN '*' ELSE NULL END LD_CHECK " & vbCrLf & _
                                                              "   , CASE WHEN L.DO_NO IS NOT NULL AND L.[STATUS] = 'SCALE_CHECK_OK' THEN '*' ELSE NULL END SL_CHECK " & vbCrLf & _
                                                              "   FROM CS_DO_TD TD LEFT JOIN (SELECT DISTINCT DO_NO, [STATUS] FROM CS_LOADING_CHECKED WHERE [STATUS] IS NOT NULL) L ON TD.DO_NO = L.DO_NO " & vbCrLf & _
                                                              "       , CS_DO_TD_ITEM T LEFT JOIN CS_FINISH_GOODS FG ON T.PACK_NO = FG.PACK_NO " & vbCrLf & _
                                                              "                       LEFT JOIN CS_PART_CODE P ON FG.PART_CODE = P.PART_CODE " & vbCrLf & _
                                                              "   WHERE TD.DO_NO = T.DO_NO AND TD.CANCEL_FLAG IS NULL " & vbCrLf & _
                                                              "     AND T.DO_NO IN (SELECT DO_NO FROM CS_DO_MASTER_SHEET WHERE MASTER_SHEET_NO = @MASTER_SHEET_NO) " & vbCrLf & _
                                                              "   GROUP BY TD.DO_NO, TD.CUST_CODE, TD.DO_DATE, P.VENDOR_NAME, L.DO_NO, L.[STATUS] " & vbCrLf & _
                                                              " UNION " & vbCrLf & _
                                                              "   SELECT D.DO_NO, D.DO_TYPE, D.CUST_CODE, '' VENDOR_NAME, convert(varchar(10), D.DO_DATE, 103) DO_DATE  " & vbCrLf & _
                                                              " " & vbTab & ", sum(DI.DO_QTY) DO_QTY, SUM(DI.DO_WT) DO_WT " & vbCrLf & _
                                                              " " & vbTab & ", CASE WHEN L.DO_NO IS NOT NULL THEN '*' ELSE NULL END LD_CHECK " & vbCrLf & _
                                                              "   , CASE WHEN L.DO_NO IS NOT NULL AND L.[STATUS] = 'SCALE_CHECK_OK' THEN '*' ELSE NULL END SL_CHECK " & vbCrLf & _
                                                              "   FROM  CS_INTERNAL_DO D LEFT JOIN (SELECT DISTINCT DO_NO, [STATUS] FROM CS_LOADING_CHECKED WHERE [STATUS] IS NOT NULL) L ON D.DO_NO = L.DO_NO " & vbCrLf & _
                                                              "       , CS_INTERNAL_DO_ITEM DI " & vbCrLf & _
                                                              "   WHERE D.CANCEL_FLAG IS NULL " & vbCrLf & _
                                                              "     AND D.DO_NO = DI.DO_NO " & vbCrLf & _
                                                              "     AND D.DO_NO IN (SELECT DO_NO FROM CS_DO_MASTER_SHEET WHERE MASTER_SHEET_NO = @MASTER_SHEET_NO) " & vbCrLf & _
                                                              "   GROUP BY D.DO_NO, D.DO_TYPE, D.CUST_CODE, D.DO_DATE, L.DO_NO, L.[STATUS] " & vbCrLf & _
                                                              " ) A " & vbCrLf & _
                                                              " ORDER BY A.DO_NO "
                        ElseIf masterSheetNo.StartsWith("MS") Then
                            ' Same query as the MN text, except that CS_LOADING_CHECKED comes from
                            ' a linked server. Every source groups by L.DO_NO and L.[STATUS]. An
                            ' order with two distinct loading statuses therefore returns two rows,
                            ' each with the same summed quantity and weight.
                            SQLDA.SelectCommand.CommandText = " SELECT @MASTER_SHEET_NO MASTER_SHEET_NO, A.DO_NO, A.DO_TYPE, A.CUST_CODE, A.VENDOR_NAME, DO_QTY, DO_WT, " & _
                                                              "LD_CHECK, SL_CHECK FROM ( " & vbCrLf & _
                                                              "   SELECT D.DO_NO, D.DO_TYPE, D.CUST_CODE, ISNULL(DD.LOCATION, P.VENDOR_NAME) VENDOR_NAME, convert(varchar(10), D.DO_DATE, 103) DO_DATE " & vbCrLf & _
                                                              " " & vbTab & ", sum(DI.DO_QTY) DO_QTY, SUM(DI.DO_WT) DO_WT " & vbCrLf & _
                                                              " " & vbTab & ", CASE WHEN L.DO_NO IS NOT NULL THEN '*' ELSE NULL END LD_CHECK " & vbCrLf & _
                                                              "   , CASE WHEN L.DO_NO IS NOT NULL AND L.[STATUS] = 'SCALE_CHECK_OK' THEN '*' ELSE NULL END SL_CHECK " & vbCrLf & _
                                                              "   FROM CS_DO D LEFT JOIN CS_DELIVERY_TRIP_ITEM DD ON D.DO_NO = DD.DO_NO " & vbCrLf & _
                                                              "                               LEFT JOIN (SELECT DISTINCT DO_NO, [STATUS] FROM CSMS.ALVIREX_SRI.DBO.CS_LOADING_CHECKED WHERE [STATUS] IS NOT NULL) L ON D.DO_NO = L.DO_NO " & vbCrLf & _
                                                              "               , CS_DO_ITEM DI LEFT JOIN CS_FINISH_GOODS FG ON DI.PACK_NO = FG.PACK_NO " & vbCrLf & _
                                                              "                               LEFT JOIN CS_PART_CODE P ON FG.PART_CODE = P.PART_CODE " & vbCrLf & _
                                                              "   WHERE D.CANCEL_FLAG IS NULL " & vbCrLf & _
                                                              "     AND D.DO_NO = DI.DO_NO " & vbCrLf & _
                                                              "     AND D.DO_NO IN (SELECT DO_NO FROM CS_DO_MASTER_SHEET WHERE MASTER_SHEET_NO = @MASTER_SHEET_NO) " & vbCrLf & _
                                                              "   GROUP BY D.DO_NO, D.DO_TYPE, D.CUST_CODE, D.DO_DATE, ISNULL(DD.LOCATION, P.VENDOR_NAME), L.DO_NO, L.[STATUS]  " & vbCrLf & _
                                                              " UNION " & vbCrLf & _
                                                              "   SELECT TDO_NO DO_NO, '3' DO_TYPE, T.CUST_CODE, P.VENDOR_NAME, convert(varchar(10), TDO_DATE, 103) DO_DATE " & vbCrLf & _
                                                              " " & vbTab & ", sum(TDO_QTY) DO_QTY, SUM(TDO_WT) DO_WT " & vbCrLf & _
                                                              " " & vbTab & ", CASE WHEN L.DO_NO IS NOT NULL THEN '*' ELSE NULL END LD_CHECK " & vbCrLf & _
                                                              "   , CASE WHEN L.DO_NO IS NOT NULL AND L.[STATUS] = 'SCALE_CHECK_OK' THEN '*' ELSE NULL END SL_CHECK " & vbCrLf & _
                                                              "   FROM CS_TEMP_DO T LEFT JOIN CS_FINISH_GOODS FG ON T.PACK_NO = FG.PACK_NO " & vbCrLf & _
                                                              "                       LEFT JOIN (SELECT DISTINCT DO_NO, [STATUS] FROM CSMS.ALVIREX_SRI.DBO.CS_LOADING_CHECKED WHERE [STATUS] IS NOT NULL) L ON T.TDO_NO = L.DO_NO " & vbCrLf & _
                                                              "                       LEFT JOIN CS_PART_CODE P ON FG.PART_CODE = P.PART_CODE " & vbCrLf & _
                                                              "   WHERE T.CANCEL_FLAG IS NULL " & vbCrLf & _
                                                              "     AND TDO_NO IN (SELECT DO_NO FROM CS_DO_MASTER_SHEET WHERE MASTER_SHEET_NO = @MASTER_SHEET_NO) " & vbCrLf & _
                                                              "   GROUP BY TDO_NO, T.CUST_CODE, TDO_DATE, P.VENDOR_NAME, L.DO_NO, L.[STATUS] " & vbCrLf & _
                                                              " UNION " & vbCrLf & _
                                                              "   SELECT TD.DO_NO, '3' DO_TYPE, TD.CUST_CODE, P.VENDOR_NAME, convert(varchar(10), TD.DO_DATE, 103) DO_DATE " & vbCrLf & _
                                                              " " & vbTab & ", sum(T.DO_QTY) DO_QTY, SUM(T.DO_WT) DO_WT " & vbCrLf & _
                                                              " " & vbTab & ", CASE WHEN L.DO_NO IS NOT NULL THEN '*' ELSE NULL END LD_CHECK " & vbCrLf & _
                                                              "   , CASE WHEN L.DO_NO IS NOT NULL AND L.[STATUS] = 'SCALE_CHECK_OK' THEN '*' ELSE NULL END SL_CHECK " & vbCrLf & _
                                                              "   FROM CS_DO_TD TD LEFT JOIN (SELECT DISTINCT DO_NO, [STATUS] FROM CSMS.ALVIREX_SRI.DBO.CS_LOADING_CHECKED WHERE [STATUS] IS NOT NULL) L ON TD.DO_NO = L.DO_NO " & vbCrLf & _
                                                              "       , CS_DO_TD_ITEM T LEFT JOIN CS_FINISH_GOODS FG ON T.PACK_NO = FG.PACK_NO " & vbCrLf & _
                                                              "                       LEFT JOIN CS_PART_CODE P ON FG.PART_CODE = P.PART_CODE " & vbCrLf & _
                                                              "   WHERE TD.DO_NO = T.DO_NO AND TD.CANCEL_FLAG IS NULL " & vbCrLf & _
                                                              "     AND T.DO_NO IN (SELECT DO_NO FROM CS_DO_MASTER_SHEET WHERE MASTER_SHEET_NO = @MASTER_SHEET_NO) " & vbCrLf & _
                                                              "   GROUP BY TD.DO_NO, TD.CUST_CODE, TD.DO_DATE, P.VENDOR_NAME, L.DO_NO, L.[STATUS] " & vbCrLf & _
                                                              " UNION " & vbCrLf & _
                                                              "   SELECT D.DO_NO, D.DO_TYPE, D.CUST_CODE, '' VENDOR_NAME, convert(varchar(10), D.DO_DATE, 103) DO_DATE  " & vbCrLf & _
                                                              " " & vbTab & ", sum(DI.DO_QTY) DO_QTY, SUM(DI.DO_WT) DO_WT " & vbCrLf & _
                                                              " " & vbTab & ", CASE WHEN L.DO_NO IS NOT NULL THEN '*' ELSE NULL END LD_CHECK " & vbCrLf & _
                                                              "   , CASE WHEN L.DO_NO IS NOT NULL AND L.[STATUS] = 'SCALE_CHECK_OK' THEN '*' ELSE NULL END SL_CHECK " & vbCrLf & _
                                                              "   FROM  CS_INTERNAL_DO D LEFT JOIN (SELECT DISTINCT DO_NO, [STATUS] FROM CSMS.ALVIREX_SRI.DBO.CS_LOADING_CHECKED WHERE [STATUS] IS NOT NULL) L ON D.DO_NO = L.DO_NO " & vbCrLf & _
                                                              "       , CS_INTERNAL_DO_ITEM DI " & vbCrLf & _
                                                              "   WHERE D.CANCEL_FLAG IS NULL " & vbCrLf & _
                                                              "     AND D.DO_NO = DI.DO_NO " & vbCrLf & _
                                                              "     AND D.DO_NO IN (SELECT DO_NO FROM CS_DO_MASTER_SHEET WHERE MASTER_SHEET_NO = @MASTER_SHEET_NO) " & vbCrLf & _
                                                              "   GROUP BY D.DO_NO, D.DO_TYPE, D.CUST_CODE, D.DO_DATE, L.DO_NO, L.[STATUS] " & vbCrLf & _
                                                              " ) A " & vbCrLf & _
                                                              " ORDER BY A.DO_NO "
                        Else
                            ' This text serves every prefix other than MN and MS, including
                            ' unprefixed numbers, which run on sqlconn. The loading-check table
                            ' comes from a different linked server than in the MS text.
                            SQLDA.SelectCommand.CommandText = " SELECT @MASTER_SHEET_NO MASTER_SHEET_NO, A.DO_NO, A.DO_TYPE, A.CUST_CODE, A.VENDOR_NAME, DO_QTY, DO_WT, " & _
                                                              "LD_CHECK, SL_CHECK FROM ( " & vbCrLf & _
                                                              "   SELECT D.DO_NO, D.DO_TYPE, D.CUST_CODE, ISNULL(DD.LOCATION, P.VENDOR_NAME) VENDOR_NAME, convert(varchar(10), D.DO_DATE, 103) DO_DATE " & vbCrLf & _
                                                              " " & vbTab & ", sum(DI.DO_QTY) DO_QTY, SUM(DI.DO_WT) DO_WT " & vbCrLf & _
                                                              " " & vbTab & ", CASE WHEN L.DO_NO IS NOT NULL THEN '*' ELSE NULL END LD_CHECK " & vbCrLf & _
                                                              "   , CASE WHEN L.DO_NO IS NOT NULL AND L.[STATUS] = 'SCALE_CHECK_OK' THEN '*' ELSE NULL END SL_CHECK " & vbCrLf & _
                                                              "   FROM CS_DO D LEFT JOIN CS_DELIVERY_TRIP_ITEM DD ON D.DO_NO = DD.DO_NO " & vbCrLf & _
                                                              "                               LEFT JOIN (SELECT DISTINCT DO_NO, [STATUS] FROM CSMW.ALVIREX_WELLGROW.DBO.CS_LOADING_CHECKED WHERE [STATUS] IS NOT NULL) L ON D.DO_NO = L.DO_NO " & vbCrLf & _
                                                              "               , CS_DO_ITEM DI LEFT JOIN CS_FINISH_GOODS FG ON DI.PACK_NO = FG.PACK_NO " & vbCrLf & _
                                                              "                               LEFT JOIN CS_PART_CODE P ON FG.PART_CODE = P.PART_CODE " & vbCrLf & _
                                                              "   WHERE D.CANCEL_FLAG IS NULL " & vbCrLf & _
                                                              "     AND D.DO_NO = DI.DO_NO " & vbCrLf & _
                                                              "     AND D.DO_NO IN (SELECT DO_NO FROM CS_DO_MASTER_SHEET WHERE MASTER_SHEET_NO = @MASTER_SHEET_NO) " & vbCrLf & _
                                                              "   GROUP BY D.DO_NO, D.DO_TYPE, D.CUST_CODE, D.DO_DATE, ISNULL(DD.LOCATION, P.VENDOR_NAME), L.DO_NO, L.[STATUS]  " & vbCrLf & _
                                                              " UNION " & vbCrLf & _
                                                              "   SELECT TDO_NO DO_NO, '3' DO_TYPE, T.CUST_CODE, P.VENDOR_NAME, convert(varchar(10), TDO_DATE, 103) DO_DATE " & vbCrLf & _
                                                              " " & vbTab & ", sum(TDO_QTY) DO_QTY, SUM(TDO_WT) DO_WT " & vbCrLf & _
                                                              " " & vbTab & ", CASE WHEN L.DO_NO IS NOT NULL THEN '*' ELSE NULL END LD_CHECK " & vbCrLf & _
                                                              "   , CASE WHEN L.DO_NO IS NOT NULL AND L.[STATUS] = 'SCALE_CHECK_OK' THEN '*' ELSE NULL END SL_CHECK " & vbCrLf & _
                                                              "   FROM CS_TEMP_DO T LEFT JOIN CS_FINISH_GOODS FG ON T.PACK_NO = FG.PACK_NO " & vbCrLf & _
                                                              "                       LEFT JOIN (SELECT DISTINCT DO_NO, [STATUS] FROM CSMW.ALVIREX_WELLGROW.DBO.CS_LOADING_CHECKED WHERE [STATUS] IS NOT NULL) L ON T.TDO_NO = L.DO_NO " & vbCrLf & _
                                                              "                       LEFT JOIN CS_PART_CODE P ON FG.PART_CODE = P.PART_CODE " & vbCrLf & _
                                                              "   WHERE T.CANCEL_FLAG IS NULL " & vbCrLf & _
                                                              "     AND TDO_NO IN (SELECT DO_NO FROM CS_DO_MASTER_SHEET WHERE MASTER_SHEET_NO = @MASTER_SHEET_NO) " & vbCrLf & _
                                                              "   GROUP BY TDO_NO, T.CUST_CODE, TDO_DATE, P.VENDOR_NAME, L.DO_NO, L.[STATUS] " & vbCrLf & _
                                                              " UNION " & vbCrLf & _
                                                              "   SELECT TD.DO_NO, '3' DO_TYPE, TD.CUST_CODE, P.VENDOR_NAME, convert(varchar(10), TD.DO_DATE, 103) DO_DATE " & vbCrLf & _
                                                              " " & vbTab & ", sum(T.DO_QTY) DO_QTY, SUM(T.DO_WT) DO_WT " & vbCrLf & _
                                                              " " & vbTab & ", CASE WHEN L.DO_NO IS NOT NULL THEN '*' ELSE NULL END LD_CHECK " & vbCrLf & _
                                                              "   , CASE WHEN L.DO_NO IS NOT NULL AND L.[STATUS] = 'SCALE_CHECK_OK' THEN '*' ELSE NULL END SL_CHECK " & vbCrLf & _
                                                              "   FROM CS_DO_TD TD LEFT JOIN (SELECT DISTINCT DO_NO, [STATUS] FROM CSMW.ALVIREX_WELLGROW.DBO.CS_LOADING_CHECKED WHERE [STATUS] IS NOT NULL) L ON TD.DO_NO = L.DO_NO " & vbCrLf & _
                                                              "       , CS_DO_TD_ITEM T LEFT JOIN CS_FINISH_GOODS FG ON T.PACK_NO = FG.PACK_NO " & vbCrLf & _
                                                              "                       LEFT JOIN CS_PART_CODE P ON FG.PART_CODE = P.PART_CODE " & vbCrLf & _
                                                              "   WHERE TD.DO_NO = T.DO_NO AND TD.CANCEL_FLAG IS NULL " & vbCrLf & _
                                                              "     AND T.DO_NO IN (SELECT DO_NO FROM CS_DO_MASTER_SHEET WHERE MASTER_SHEET_NO = @MASTER_SHEET_NO) " & vbCrLf & _
                                                              "   GROUP BY TD.DO_NO, TD.CUST_CODE, TD.DO_DATE, P.VENDOR_NAME, L.DO_NO, L.[STATUS] " & vbCrLf & _
                                                              " UNION " & vbCrLf & _
                                                              "   SELECT D.DO_NO, D.DO_TYPE, D.CUST_CODE, '' VENDOR_NAME, convert(varchar(10), D.DO_DATE, 103) DO_DATE  " & vbCrLf & _
                                                              " " & vbTab & ", sum(DI.DO_QTY) DO_QTY, SUM(DI.DO_WT) DO_WT " & vbCrLf & _
                                                              " " & vbTab & ", CASE WHEN L.DO_NO IS NOT NULL THEN '*' ELSE NULL END LD_CHECK " & vbCrLf & _
                                                              "   , CASE WHEN L.DO_NO IS NOT NULL AND L.[STATUS] = 'SCALE_CHECK_OK' THEN '*' ELSE NULL END SL_CHECK " & vbCrLf & _
                                                              "   FROM  CS_INTERNAL_DO D LEFT JOIN (SELECT DISTINCT DO_NO, [STATUS] FROM CSMW.ALVIREX_WELLGROW.DBO.CS_LOADING_CHECKED WHERE [STATUS] IS NOT NULL) L ON D.DO_NO = L.DO_NO " & vbCrLf & _
                                                              "       , CS_INTERNAL_DO_ITEM DI " & vbCrLf & _
                                                              "   WHERE D.CANCEL_FLAG IS NULL " & vbCrLf & _
                                                              "     AND D.DO_NO = DI.DO_NO " & vbCrLf & _
                                                              "     AND D.DO_NO IN (SELECT DO_NO FROM CS_DO_MASTER_SHEET WHERE MASTER_SHEET_NO = @MASTER_SHEET_NO) " & vbCrLf & _
                                                              "   GROUP BY D.DO_NO, D.DO_TYPE, D.CUST_CODE, D.DO_DATE, L.DO_NO, L.[STATUS] " & vbCrLf & _
                                                              " ) A " & vbCrLf & _
                                                              " ORDER BY A.DO_NO "
                        End If
                        ' One parameter feeds both the MASTER_SHEET_NO column in the select list
                        ' and each of the four IN subqueries. Every returned row is therefore
                        ' tagged with the sheet number that was typed.
                        SQLDA.SelectCommand.Parameters.AddWithValue("@MASTER_SHEET_NO", TbxMasterSheetNo.Text.Trim)

                        ' Rows are counted before and after Fill. Any growth is treated as found.
                        ' A sheet with no matching, uncancelled orders adds no rows and gets the
                        ' not-found message.
                        Dim old_rows As Integer = DT_DO.Rows.Count
                        ' Fill appends to DT_DO and does not replace it. Entering several sheet
                        ' numbers in turn therefore builds up one combined list of orders.
                        SQLDA.Fill(DT_DO)
                        If DT_DO.Rows.Count > old_rows Then
                            ' Expands all groups and fits the columns so the new rows are visible.
                            ' The total is then refreshed from the grid summary, as on the SCRAP
                            ' path.
                            GridView1.ExpandAllGroups()
                            GridView1.BestFitColumns()
                            TbxSumDOWt.EditValue = GridView1.Columns("DO_WT").SummaryItem.SummaryValue
                            ' Both outcomes select the box text, so the next sheet number typed
                            ' replaces it instead of being appended to it.
                            TbxMasterSheetNo.SelectAll()
                        Else
                            MsgBox("Not Found This Master Sheet No.", MsgBoxStyle.Exclamation)
                            TbxMasterSheetNo.SelectAll()
                        End If

                    Catch ex As Exception
                        ' A connection or SQL failure is only reported here. Control continues to
                        ' Filter_DO, so the header boxes are still rebuilt from the rows DT_DO
                        ' already held.
                        MsgBox(ex.Message, MsgBoxStyle.Critical)
                    End Try
                End If
' This label is the shared end of all three input paths. Each of the three lists below is built by
' sorting a copy, then walking it and appending a value with a "/" only when it differs from the
' previous row's value. Sorting puts equal values next to each other, so each one appears once.
Filter_DO:
                Dim DT_DO_Cust, DT_DO_Vender, DT_DO_Master As DataTable
                Dim SortCust, SortVender, SortMaster As DataView
                ' The work is done on copies, so DT_DO's own row order, and the grid showing it,
                ' are left as they are.
                DT_DO_Cust = DT_DO.Copy
                SortCust = New DataView(DT_DO_Cust)
                SortCust.Sort = "CUST_CODE ASC"
                DT_DO_Cust = SortCust.ToTable
                DT_DO_Cust.AcceptChanges()
                Dim CUST_CODE_STR, CUST_CODE_PEV As String
                CUST_CODE_STR = "" : CUST_CODE_PEV = ""
                ' Example: rows with CUST_CODE C2, C1 and C2 sort to C1, C2, C2 and give "C1/C2".
                ' A null converts to "" through ToString and sorts first, and it is skipped,
                ' because the previous value starts as "". Empty or null codes are therefore left
                ' out of the list.
                For Each dr As DataRow In DT_DO_Cust.Rows
                    ' Only a change from the previous value is appended. This deduplication relies
                    ' on the ascending sort done just before.
                    If CUST_CODE_PEV <> dr("CUST_CODE").ToString Then
                        If CUST_CODE_STR = "" Then
                            CUST_CODE_STR = dr("CUST_CODE").ToString
                            CUST_CODE_PEV = dr("CUST_CODE").ToString
                        Else
                            CUST_CODE_STR = CUST_CODE_STR & "/" & dr("CUST_CODE").ToString
                            CUST_CODE_PEV = dr("CUST_CODE").ToString
                        End If
                    End If
                Next

                DT_DO_Vender = DT_DO.Copy
                SortVender = New DataView(DT_DO_Cust)
                SortVender.Sort = "VENDOR_NAME ASC"
                DT_DO_Vender = SortVender.ToTable
                DT_DO_Vender.AcceptChanges()
                Dim VENDOR_NAME_STR, VENDOR_NAME_PEV As String
                VENDOR_NAME_STR = "" : VENDOR_NAME_PEV = ""
                ' Internal orders carry an empty VENDOR_NAME, and those empty values are skipped
                ' just like null customer codes. A sheet containing only internal orders therefore
                ' leaves TbxVender blank.
                For Each dr As DataRow In DT_DO_Vender.Rows
                    If VENDOR_NAME_PEV <> dr("VENDOR_NAME").ToString Then
                        If VENDOR_NAME_STR = "" Then
                            VENDOR_NAME_STR = dr("VENDOR_NAME").ToString
                            VENDOR_NAME_PEV = dr("VENDOR_NAME").ToString
                        Else
                            VENDOR_NAME_STR = VENDOR_NAME_STR & "/" & dr("VENDOR_NAME").ToString
                            VENDOR_NAME_PEV = dr("VENDOR_NAME").ToString
                        End If
                    End If
                Next

                ' As with the vendor list, the rows come from DT_DO_Cust, re-sorted by
                ' MASTER_SHEET_NO. Every row loaded by one lookup carries the same sheet number,
                ' so each sheet appears once in the joined result.
                DT_DO_Master = DT_DO.Copy
                SortMaster = New DataView(DT_DO_Cust)
                SortMaster.Sort = "MASTER_SHEET_NO ASC"
                DT_DO_Master = SortMaster.ToTable
                DT_DO_Master.AcceptChanges()
                Dim MASTER_SHEET_NO_STR, MASTER_SHEET_NO_PEV As String
                MASTER_SHEET_NO_STR = "" : MASTER_SHEET_NO_PEV = ""
                ' Example: sheets MW1 and MB2 were loaded and one SCRAP row was added. The sorted
                ' values give "MB2/MW1/SCRAP".
                For Each dr As DataRow In DT_DO_Master.Rows
                    If MASTER_SHEET_NO_PEV <> dr("MASTER_SHEET_NO").ToString Then
                        If MASTER_SHEET_NO_STR = "" Then
                            MASTER_SHEET_NO_STR = dr("MASTER_SHEET_NO").ToString
                            MASTER_SHEET_NO_PEV = dr("MASTER_SHEET_NO").ToString
                        Else
                            MASTER_SHEET_NO_STR = MASTER_SHEET_NO_STR & "/" & dr("MASTER_SHEET_NO").ToString
                            MASTER_SHEET_NO_PEV = dr("MASTER_SHEET_NO").ToString
                        End If
                    End If
                Next

                ' When DT_DO is empty, all three strings are still "", so the boxes are cleared.
                ' Entering "-" after clearing the list therefore resets the header.
                TbxCustomer.Text = CUST_CODE_STR
                TbxVender.Text = VENDOR_NAME_STR
                TbxMasterList.Text = MASTER_SHEET_NO_STR
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears only the rows of DT_DO and the input box. The customer, vendor, master list and
    ''' weight total boxes keep their old text until the next Enter rebuilds them.
    ''' </summary>
    Private Sub BtnClearMasterList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClearMasterList.Click
        DT_DO.Clear()
        TbxMasterSheetNo.Text = ""
    End Sub

    ''' <summary>
    ''' Selects the whole text when the box gets focus, so typing a new sheet number replaces the
    ''' old one.
    ''' </summary>
    Private Sub TbxMasterSheetNo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxMasterSheetNo.Enter
        TbxMasterSheetNo.SelectAll()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Saving happens only when ValidateSave returns True. Its checks come first and can block
        ' SaveData entirely.
        If ValidateSave() = True Then
            SaveData()
        End If
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ' The report is opened for the trimmed transaction number in TbxTransaction. The master
        ' sheet list does not take part in choosing the report.
        Dim criteria As Boolean = True

        If criteria Or (TbxMasterSheetNo.Text = "SCRAP") Then
            ' The report receives only the transaction number. The orders in DT_DO reach it only
            ' if they were saved under that transaction beforehand.
            TSR001.ViewReport(TbxTransaction.Text.Trim)
        Else
            MsgBox("D/O นี้ยังไม่ได้ Scan Loading Check", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub BtnScrap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnScrap.Click
        ' Reuses the Enter path by setting the text to "SCRAP" and calling the KeyDown handler
        ' with a made-up Enter event. It therefore gets the same SCRAP row, weight total and
        ' header rebuild as typing SCRAP by hand.
        TbxMasterSheetNo.Text = "SCRAP"
        TbxMasterSheetNo_KeyDown(TbxMasterSheetNo, New KeyEventArgs(Keys.Enter))
    End Sub

    Private Sub BtnINCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnINCancel.Click
        ' The deletion runs first, then the form is reset, then the license plate list is rebuilt.
        ' The rebuild is last so that it runs after the data has been deleted.
        DeleteINData()
        ClearControl()
        GenLicensePlateCbo()
    End Sub

    Private Sub BtnOutCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOutCancel.Click
        ' Same order as the IN cancel: deletion, then form reset, then rebuilding the license
        ' plate list.
        DeleteOUTData()
        ClearControl()
        GenLicensePlateCbo()
    End Sub

    ''' <summary>
    ''' Runs the stock-cut stored procedure for the current transaction and the logged-in user. The
    ''' button is disabled only when the call succeeds, so a failed cut can be tried again from the
    ''' same screen.
    ''' </summary>
    Private Sub BtnCutStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCutStock.Click
        Try
            ' Unlike Fill, ExecuteNonQuery needs an open connection, so the connection is opened
            ' explicitly here. If sqlconn is already open, Open throws, that error is shown as a
            ' message, and Finally still closes the connection.
            sqlconn.Open()
            Dim sqlCmd As SqlCommand = sqlconn.CreateCommand
            ' With the StoredProcedure command type, CommandText holds only the bracketed
            ' procedure name, and the two parameter names must match the procedure's own
            ' parameters.
            sqlCmd.CommandType = CommandType.StoredProcedure
            sqlCmd.CommandText = "[CSTS000_CUT_STOCK]"
            sqlCmd.Parameters.AddWithValue("@p_TRANS_NO", TbxTransaction.Text.Trim)
            sqlCmd.Parameters.AddWithValue("@p_USER_ID", LoginUser)
            sqlCmd.ExecuteNonQuery()
            MsgBox("Cut Stock Completed.")
            ' Disabled only after a successful run, so this button cannot start a second cut for
            ' the same transaction until other code enables it again.
            BtnCutStock.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            ' Close runs on success and on failure, so the shared sqlconn is always left closed
            ' for the next handler that opens it.
            sqlconn.Close()
        End Try
    End Sub

#End Region


End Class
