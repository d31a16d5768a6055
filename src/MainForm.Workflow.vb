' Drives the truck weighing workflow on MainForm against SQL Server through the shared sqlconn. A
' truck is found by license plate, weighed IN to open a scale transaction, then weighed OUT with
' its D/O lines saved. TbxTransaction decides the stage: empty means the IN weight is being saved,
' filled means the open transaction is being closed. LoadTransaction fills the form from the
' transaction getTransNo finds, ValidateSave checks weights, the getMinMaxDiff limits and the
' DT_DO scan flags, and SaveData calls the stored procedures. Each method here that runs SQL opens
' sqlconn itself and closes it in Finally, so none can be called while the connection is already
' open.
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Globalization
Imports DevExpress.XtraEditors


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Function Workflow"

    ''' <summary>
    ''' Builds the seven queries handed to the plate combo. All share one filter, so the only plates
    ''' offered are those whose transaction has no OUT date yet or has no D/O master sheet row. The
    ''' search and count queries match a prefix; the others step to the first, last, next, previous
    ''' or exact plate in plate order. _@KEY sits inside the quoted literals rather than being a SQL
    ''' parameter.
    ''' </summary>
    Private Sub GenLicensePlateCbo()
        Dim sqlCboSearch, sqlCboSearchCount As String
        Dim sqlCboFindFirst, sqlCboFindNext, sqlCboFindLast, sqlCboFindPrev, sqlCboFindEqual As String

        ' The LEFT JOIN keeps transactions with no D/O row at all. Those come back with a null
        ' DO_MASTER_SHEET_NO and so pass the filter.
        sqlCboSearch = "SELECT LICENSE_PLATE, ST.TRANS_NO, CONVERT(VARCHAR(10), IN_DATE, 103) [ชั่งเบา], CONVERT(VARCHAR(10), OUT_DATE, 103) [ชั่งหนัก], D.DO_MASTER_SHEET_NO [D/O]  FROM CSTS_SCALE_TRANS ST LEFT JOIN CSTS_DO_LIST D ON ST.TRANS_NO = D.TRANS_NO WHERE (ST.OUT_DATE IS NULL OR D.DO_MASTER_SHEET_NO IS NULL) AND LICENSE_PLATE LIKE '_@KEY' + '%'  ORDER BY LICENSE_PLATE  "
        sqlCboSearchCount = " SELECT COUNT(*) ITEM_COUNT  FROM CSTS_SCALE_TRANS ST LEFT JOIN CSTS_DO_LIST D ON ST.TRANS_NO = D.TRANS_NO WHERE (ST.OUT_DATE IS NULL OR D.DO_MASTER_SHEET_NO IS NULL)  AND LICENSE_PLATE LIKE '_@KEY' + '%' "
        sqlCboFindFirst = " SELECT TOP 1 LICENSE_PLATE  FROM CSTS_SCALE_TRANS ST LEFT JOIN CSTS_DO_LIST D ON ST.TRANS_NO = D.TRANS_NO WHERE (ST.OUT_DATE IS NULL OR D.DO_MASTER_SHEET_NO IS NULL)  ORDER BY LICENSE_PLATE ASC "
        sqlCboFindNext = " SELECT TOP 1 LICENSE_PLATE FROM CSTS_SCALE_TRANS ST LEFT JOIN CSTS_DO_LIST D ON ST.TRANS_NO = D.TRANS_NO WHERE (ST.OUT_DATE IS NULL OR D.DO_MASTER_SHEET_NO IS NULL)  AND LICENSE_PLATE  > '_@KEY' ORDER BY LICENSE_PLATE ASC "
        sqlCboFindLast = " SELECT TOP 1 LICENSE_PLATE FROM CSTS_SCALE_TRANS ST LEFT JOIN CSTS_DO_LIST D ON ST.TRANS_NO = D.TRANS_NO WHERE (ST.OUT_DATE IS NULL OR D.DO_MASTER_SHEET_NO IS NULL)  ORDER BY LICENSE_PLATE DESC "
        sqlCboFindPrev = " SELECT TOP 1 LICENSE_PLATE FROM CSTS_SCALE_TRANS ST LEFT JOIN CSTS_DO_LIST D ON ST.TRANS_NO = D.TRANS_NO WHERE (ST.OUT_DATE IS NULL OR D.DO_MASTER_SHEET_NO IS NULL)  AND LICENSE_PLATE  < '_@KEY' ORDER BY LICENSE_PLATE DESC "
        sqlCboFindEqual = " SELECT TOP 1 LICENSE_PLATE FROM CSTS_SCALE_TRANS ST LEFT JOIN CSTS_DO_LIST D ON ST.TRANS_NO = D.TRANS_NO WHERE (ST.OUT_DATE IS NULL OR D.DO_MASTER_SHEET_NO IS NULL)  AND LICENSE_PLATE = '_@KEY' "
        ' ComboBox Auto Complete
        CboLICENSE_PLATE.InitControlCustom(sqlconn, "LICENSE_PLATE", "", sqlCboSearch, sqlCboSearchCount, sqlCboFindFirst, sqlCboFindNext, sqlCboFindLast, sqlCboFindPrev, sqlCboFindEqual)
    End Sub

    ''' <summary>
    ''' Returns the TRANS_NO of the first row whose plate matches exactly under the combo's
    ''' open-transaction filter. It returns an empty string when the plate box is blank, when
    ''' nothing matches, or when the query fails (after showing the error).
    ''' </summary>
    Private Function getTransNo() As String
        getTransNo = ""
        If CboLICENSE_PLATE.Text.Trim <> "" Then
            Try
                sqlconn.Open()
                Dim sqlCmd As SqlCommand = sqlconn.CreateCommand
                sqlCmd.CommandText = "SELECT LICENSE_PLATE, ST.TRANS_NO, CONVERT(VARCHAR(10), IN_DATE, 103) [ชั่งเบา], CONVERT(VARCHAR(10), OUT_DATE, 103) [ชั่งหนัก], D.DO_MASTER_SHEET_NO [D/O]  FROM CSTS_SCALE_TRANS ST LEFT JOIN CSTS_DO_LIST D ON ST.TRANS_NO = D.TRANS_NO WHERE (ST.OUT_DATE IS NULL OR D.DO_MASTER_SHEET_NO IS NULL) AND LICENSE_PLATE = @LICENSE_PLATE  ORDER BY LICENSE_PLATE  "
                sqlCmd.Parameters.AddWithValue("@LICENSE_PLATE", CboLICENSE_PLATE.Text)
                Dim dataRdr As SqlDataReader = sqlCmd.ExecuteReader
                If dataRdr.Read Then
                    getTransNo = dataRdr("TRANS_NO").ToString
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            Finally
                sqlconn.Close()
            End Try
        End If
    End Function

    ''' <summary>
    ''' Sets the shared min_diff and max_diff limits that ValidateSave compares the D/O difference
    ''' percent against. The customer's band is looked up in CSTS_DIFF by the summed net weight.
    ''' When no band exists, fixed limits apply only if CFDataSource is CSMN.
    ''' </summary>
    Private Sub getMinMaxDiff()
        ' Limits not set below stay 0, so a previous truck's limits are never checked again.
        min_diff = 0
        max_diff = 0
        ' With no customer the limits stay 0, which makes ValidateSave skip the tolerance check.
        If TbxCustomer.Text.Trim <> "" Then

            Try
                sqlconn.Open()
                Dim sqlCmd As SqlCommand = sqlconn.CreateCommand
                sqlCmd.CommandText = " SELECT CUST_CODE, MIN_DIFF, MAX_DIFF, USER_ID, CONVERT(VARCHAR(10), [UPDATE_TIME], 103) UPDATE_TIME  " & vbNewLine & _
                 " FROM CSTS_DIFF " & vbNewLine & _
                 " WHERE CUST_CODE = @CUST_CODE " & vbNewLine & _
                 " AND @NET_WT >= WT_MIN AND @NET_WT <= WT_MAX "
                sqlCmd.Parameters.AddWithValue("@CUST_CODE", TbxCustomer.Text.Split("/")(0)) ' เพราะ item ใน combo มันจะเป็น ค่า / ค่า
                ' Val reads the leading number and gives 0 for blank or non-numeric text, so a bad
                ' sum is matched against the band covering 0 instead of raising an error.
                sqlCmd.Parameters.AddWithValue("@NET_WT", Val(TbxSumNetWt.Text.Trim))

                Dim dataRdr As SqlDataReader = sqlCmd.ExecuteReader
                If dataRdr.Read Then
                    ' CInt throws on blank or non-numeric text. The Catch shows the message and
                    ' leaves min_diff and max_diff at 0.
                    If CInt(TbxNetWt.Text.Trim) < 200 Then
                        min_diff = 0
                        max_diff = 0
                    Else
                        ' The band is chosen by TbxSumNetWt, while the 200 threshold above reads
                        ' TbxNetWt. The band's values are converted from their text into min_diff
                        ' and max_diff.
                        min_diff = dataRdr("MIN_DIFF").ToString
                        max_diff = dataRdr("MAX_DIFF").ToString
                    End If
                Else
                    ' Fallback when no band row exists. For example, a net weight of 850 gives -10
                    ' and 7.5, and 1200 gives -5 and 3. Any other data source leaves both limits
                    ' at 0.
                    If CFDataSource = "CSMN" Then
                        If CInt(TbxNetWt.Text.Trim) < 200 Then
                            min_diff = 0
                            max_diff = 0
                        ElseIf CInt(TbxNetWt.Text.Trim) >= 200 And CInt(TbxNetWt.Text.Trim) < 1000 Then
                            min_diff = -10
                            max_diff = 7.5D
                        ElseIf CInt(TbxNetWt.Text.Trim) >= 1000 Then
                            min_diff = -5
                            max_diff = 3
                        End If
                    End If
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            Finally
                sqlconn.Close()
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Returns the form to its empty state before another truck: weights are zeroed, both captions
    ''' go back to DarkGoldenrod, and the action buttons are disabled. In this file, LoadTransaction
    ''' and SaveData are what enable those buttons again.
    ''' </summary>
    Private Sub ClearControl()
        TbxDriverName.Text = ""
        TbxTransaction.Text = ""
        TbxInDate.Text = ""
        TbxInTime.Text = ""
        TbxOutDate.Text = ""
        TbxOutTime.Text = ""
        TbxTruckWt.EditValue = 0
        TbxLoadWt.EditValue = 0
        TbxNetWt.EditValue = 0
        TbxCustomer.Text = ""
        TbxVender.Text = ""
        TbxMasterSheetNo.Text = ""
        TbxSumNetWt.EditValue = 0
        TbxSumDOWt.EditValue = 0

        GC_IN.AppearanceCaption.BackColor = Color.DarkGoldenrod
        GC_OUT.AppearanceCaption.BackColor = Color.DarkGoldenrod
        BtnSave.Enabled = False
        BtnPrint.Enabled = False
        BtnCutStock.Enabled = False
        BtnINCancel.Enabled = False
        ' Clears the rows of every table in DataSet1 while keeping their schema.
        DataSet1.Clear()
    End Sub

    ''' <summary>
    ''' True when an uncancelled truck with this plate exists in CSTS_TRUCK; as a side effect, the
    ''' driver name box is filled from that row. A failed query shows the error and returns False,
    ''' the same result as an unknown plate.
    ''' </summary>
    Private Function IsValidTruck() As Boolean
        IsValidTruck = False
        Try
            sqlconn.Open()
            Dim sqlCmd As SqlCommand = sqlconn.CreateCommand
            sqlCmd.CommandText = " SELECT LICENSE_PLATE, DRIVER_NAME, TRUCK_TYPE " & vbNewLine & _
                        " FROM CSTS_TRUCK " & vbNewLine & _
                        " WHERE CANCEL_FLAG IS NULL AND LICENSE_PLATE = @LICENSE_PLATE "
            sqlCmd.Parameters.AddWithValue("@LICENSE_PLATE", CboLICENSE_PLATE.Text.Trim)
            Dim dataRdr As SqlDataReader = sqlCmd.ExecuteReader
            If dataRdr.Read Then
                TbxDriverName.Text = dataRdr("DRIVER_NAME").ToString
                IsValidTruck = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            sqlconn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Fills the IN and OUT fields for the plate's open transaction. SQL styles 103 and 108 give
    ''' dd/mm/yyyy and hh:mi:ss text, the same layout SaveData parses back with TryParseExact.
    ''' </summary>
    Private Sub LoadTransaction()
        Dim transNo As String = ""

        ' getTransNo opens and closes sqlconn on its own, so it has to run before the Open below.
        transNo = getTransNo()

        Try
            sqlconn.Open()

            Dim sqlCmd As SqlCommand = sqlconn.CreateCommand
            sqlCmd.CommandText = " SELECT TRANS_NO, CONVERT(VARCHAR(10),IN_DATE,103) IN_DATE, CONVERT(VARCHAR(10),IN_DATE,108) IN_TIME, TRUCK_WT" & vbNewLine & _
                                " , CONVERT(VARCHAR(10), OUT_DATE, 103) OUT_DATE, CONVERT(VARCHAR(10), OUT_DATE, 108) OUT_TIME, LOADED_WT, NET_WT " & vbNewLine & _
                                " FROM CSTS_SCALE_TRANS " & vbNewLine & _
                                " WHERE TRANS_NO = @TRANS_NO "
            sqlCmd.Parameters.AddWithValue("@TRANS_NO", transNo)
            Dim dataRdr As SqlDataReader = sqlCmd.ExecuteReader
            ' A row means the truck is already in, so the OUT caption is highlighted and Save is
            ' enabled for the loaded weighing. No row, including the case of an empty transNo,
            ' highlights the IN caption instead.
            If dataRdr.Read Then
                TbxTransaction.Text = dataRdr("TRANS_NO").ToString
                TbxInDate.Text = dataRdr("IN_DATE").ToString
                TbxInTime.Text = dataRdr("IN_TIME").ToString
                TbxTruckWt.EditValue = dataRdr("TRUCK_WT")
                TbxOutDate.Text = dataRdr("OUT_DATE").ToString
                TbxOutTime.Text = dataRdr("OUT_TIME").ToString
                TbxLoadWt.EditValue = dataRdr("LOADED_WT")
                TbxNetWt.EditValue = dataRdr("NET_WT")
                ' The summed net weight starts at this transaction's own net weight.
                TbxSumNetWt.EditValue = dataRdr("NET_WT")
                GC_OUT.AppearanceCaption.BackColor = Color.PaleVioletRed

                BtnSave.Enabled = True
            Else
                GC_IN.AppearanceCaption.BackColor = Color.PaleVioletRed

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            sqlconn.Close()
        End Try


        ' The IN record can be cancelled only once it exists and while no OUT date has been
        ' recorded.
        If TbxOutDate.Text.Trim <> "" Or TbxTransaction.Text.Trim = "" Then
            BtnINCancel.Enabled = False
        Else
            BtnINCancel.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first failure with a message: the plate,
    ''' then the weight for the current stage, then the tolerance limits, then the D/O scan flags.
    ''' </summary>
    Private Function ValidateSave() As Boolean
        'Check Readable Truck Info
        If CboLICENSE_PLATE.Text.Trim = "" Then
            MsgBox("Please Fill [Truck License Plate] before Save Data.", MsgBoxStyle.Exclamation)
            CboLICENSE_PLATE.Focus()
            Return False
        End If
        ' No transaction yet means the IN stage, which needs the empty truck weight; otherwise the
        ' loaded weight is required.
        If TbxTransaction.Text.Trim = "" Then
            If TbxTruckWt.EditValue = 0 Then
                MsgBox("Please Get IN Weight before Save Data.", MsgBoxStyle.Exclamation)
                BtnGetWeight.Focus()
                Return False
            End If
        ElseIf TbxLoadWt.EditValue = 0 Then
            MsgBox("Please Get Loaded Weight before Save Data.", MsgBoxStyle.Exclamation)
            BtnGetWeight.Focus()
            Return False
        End If


        'Check Cust Type 
        getMinMaxDiff()

        ' A zero limit on either side turns the whole check off. For example, limits of -5 and 3
        ' reject a difference of -6.1 or 4.2 and accept 2.9.
        If min_diff <> 0 And max_diff <> 0 Then
            If CDec(TbxSumDiffPercent.Text.Trim) < min_diff Then
                MsgBox("น้ำหนักชั่งจริงและน้ำหนัก D/O ต่างกันมากกว่า [ค่ามาตรฐานลบ] " & min_diff & " ไม่สามารถบันทึกได้ ", MsgBoxStyle.Exclamation)
                Return False
            ElseIf CDec(TbxSumDiffPercent.Text.Trim) > max_diff Then
                MsgBox("น้ำหนักชั่งจริงและน้ำหนัก D/O ต่างกันมากกว่า [ค่ามาตรฐานบวก] " & max_diff & " ไม่สามารถบันทึกได้ ", MsgBoxStyle.Exclamation)
                Return False
            End If
        End If

        ' Each flag turns False if any DT_DO row has an empty LD_CHECK or SL_CHECK. With no rows,
        ' both stay True and the check passes.
        Dim isAllSC_Check, isAllLD_Check As Boolean
        isAllSC_Check = True
        isAllLD_Check = True

        For Each _row As DataRow In DT_DO.Rows
            If _row("LD_CHECK").ToString = "" Then
                isAllLD_Check = False
            End If
        Next
        For Each _row As DataRow In DT_DO.Rows
            If _row("SL_CHECK").ToString = "" Then
                isAllSC_Check = False
            End If
        Next

        ' A SCRAP master sheet passes without scans. When both scans are missing, the loading
        ' message is the one shown.
        If (isAllSC_Check And isAllLD_Check) Or TbxMasterSheetNo.Text = "SCRAP" Then
            Return True
        ElseIf Not isAllLD_Check Then
            MsgBox("D/O นี้ยังไม่ได้ Scan Loading Check", MsgBoxStyle.Critical)
            Return False
        Else
            MsgBox("D/O นี้ยังไม่ได้ Scan Scale Check", MsgBoxStyle.Critical)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Saves whichever stage the form is in. With no transaction number, CSTS000_IN records the IN
    ''' weighing and returns the new number. Otherwise, CSTS000_OUT closes the transaction and
    ''' CSTS000_SAVE_DO writes one row per DT_DO line, all inside one SQL transaction.
    ''' </summary>
    Private Sub SaveData()
        Dim isSaved As Boolean = False
        If TbxTransaction.Text.Trim = "" Then ' Save Data Weight Only
            Try
                sqlconn.Open()
                Dim sqlCmd As SqlCommand = sqlconn.CreateCommand
                sqlCmd.CommandType = CommandType.StoredProcedure
                sqlCmd.CommandText = "[CSTS000_IN]"

                sqlCmd.Parameters.AddWithValue("@p_LICENSE_PLATE", CboLICENSE_PLATE.Text.Trim)

                Dim dt_truckInDate As DateTime = New DateTime()
                ' The en-US culture keeps the year on the Gregorian calendar whatever the
                ' machine's culture. If the boxes don't parse as dd/MM/yyyy HH:mm:ss, Exit Try
                ' leaves without calling the procedure; Finally still closes the connection, and
                ' no message is shown.
                If DateTime.TryParseExact(TbxInDate.Text.Trim + " " + TbxInTime.Text.Trim, "dd/MM/yyyy HH:mm:ss", New CultureInfo("en-US"), DateTimeStyles.None, dt_truckInDate) Then
                    sqlCmd.Parameters.AddWithValue("@p_IN_DATETIME", dt_truckInDate)
                Else
                    Exit Try
                End If
                sqlCmd.Parameters.AddWithValue("@p_TRUCK_WT", TbxTruckWt.EditValue)

                sqlCmd.Parameters.Add("@p_TRANS_NO", SqlDbType.VarChar, 50)
                sqlCmd.Parameters("@p_TRANS_NO").Direction = ParameterDirection.Output
                sqlCmd.Parameters.AddWithValue("@p_USER_ID", LoginUser)
                sqlCmd.ExecuteNonQuery()

                ' Writing the returned number into TbxTransaction switches the form to the OUT
                ' stage, so the next ValidateSave and SaveData take the loaded-weight path.
                TbxTransaction.Text = sqlCmd.Parameters("@p_TRANS_NO").Value

                MsgBox("Save IN Data Completed.")
                BtnSave.Enabled = False
                BtnINCancel.Enabled = True
                isSaved = True
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            Finally
                sqlconn.Close()
            End Try
            ' Runs after Finally, so sqlconn is closed again before the combo is rebuilt with it,
            ' and the plate list is refreshed after the save.
            If isSaved Then GenLicensePlateCbo()
        Else 'Save Data Weight, DO Load
            Try
                sqlconn.Open()

                Dim cmdTrans As SqlTransaction
                ' Both procedures run under this transaction. If anything throws, or Exit Try
                ' leaves, before Commit, closing the connection in Finally rolls back the
                ' uncommitted work, so no OUT is stored without its D/O rows.
                cmdTrans = sqlconn.BeginTransaction
                Dim sqlCmd As SqlCommand = sqlconn.CreateCommand
                Dim sqlCmdDO As SqlCommand
                sqlCmd.Transaction = cmdTrans
                sqlCmd.CommandType = CommandType.StoredProcedure
                sqlCmd.CommandText = "[CSTS000_OUT]"

                sqlCmd.Parameters.AddWithValue("@p_TRANS_NO", TbxTransaction.Text)

                Dim dt_truckOutDate As DateTime = New DateTime()
                If DateTime.TryParseExact(TbxOutDate.Text.Trim + " " + TbxOutTime.Text.Trim, "dd/MM/yyyy HH:mm:ss", New CultureInfo("en-US"), DateTimeStyles.None, dt_truckOutDate) Then
                    sqlCmd.Parameters.AddWithValue("@p_OUT_DATETIME", dt_truckOutDate)
                Else
                    Exit Try
                End If
                sqlCmd.Parameters.AddWithValue("@p_LOADED_WT", TbxLoadWt.EditValue)
                sqlCmd.Parameters.AddWithValue("@p_NET_WT", TbxNetWt.EditValue)
                sqlCmd.Parameters.AddWithValue("@p_DO_WT", TbxSumDOWt.EditValue)
                sqlCmd.Parameters.AddWithValue("@p_DIFF_WT", TbxSumDiffWt.EditValue)
                ' N/A in the percent box is sent as 0.
                sqlCmd.Parameters.AddWithValue("@p_DIFF_PERCENT", IIf(TbxSumDiffPercent.EditValue.ToString = "N/A", 0, TbxSumDiffPercent.EditValue))
                sqlCmd.Parameters.AddWithValue("@p_CUSTOMER", TbxCustomer.Text.Trim)
                sqlCmd.Parameters.AddWithValue("@p_VENDER", TbxVender.Text.Trim)
                sqlCmd.Parameters.AddWithValue("@p_MASTER_LIST", TbxMasterList.Text.Trim)
                sqlCmd.Parameters.AddWithValue("@p_USER_ID", LoginUser)
                sqlCmd.ExecuteNonQuery()

                sqlCmdDO = sqlconn.CreateCommand
                sqlCmdDO.Transaction = cmdTrans
                sqlCmdDO.CommandType = CommandType.StoredProcedure
                sqlCmdDO.CommandText = "[CSTS000_SAVE_DO]"

                sqlCmdDO.Parameters.AddWithValue("@p_TRANS_NO", TbxTransaction.Text)

                ' The per-row parameters are declared once, and only their values change in the
                ' loop; quantity and weight are sent as varchar.
                sqlCmdDO.Parameters.Add("@p_DO_MASTER_SHEET_NO", SqlDbType.VarChar, 50)
                sqlCmdDO.Parameters.Add("@p_DO_NO", SqlDbType.VarChar, 50)
                sqlCmdDO.Parameters.Add("@p_CUST_CODE", SqlDbType.VarChar, 50)
                sqlCmdDO.Parameters.Add("@p_VENDOR", SqlDbType.VarChar, 50)
                sqlCmdDO.Parameters.Add("@p_QTY", SqlDbType.VarChar, 50)
                sqlCmdDO.Parameters.Add("@p_WT", SqlDbType.VarChar, 50)
                sqlCmdDO.Parameters.AddWithValue("@p_USER_ID", LoginUser)

                For Each DR As DataRow In DT_DO.Rows
                    sqlCmdDO.Parameters("@p_DO_MASTER_SHEET_NO").Value = DR("MASTER_SHEET_NO")
                    sqlCmdDO.Parameters("@p_DO_NO").Value = DR("DO_NO")
                    sqlCmdDO.Parameters("@p_CUST_CODE").Value = DR("CUST_CODE")
                    sqlCmdDO.Parameters("@p_VENDOR").Value = DR("VENDOR_NAME")
                    sqlCmdDO.Parameters("@p_QTY").Value = DR("DO_QTY")
                    sqlCmdDO.Parameters("@p_WT").Value = DR("DO_WT")

                    sqlCmdDO.ExecuteNonQuery()
                Next
                ' Reached only when every D/O row has been saved.
                cmdTrans.Commit()
                MsgBox("Save OUT Data Completed.")


                BtnPrint.Enabled = True
                BtnCutStock.Enabled = True
                ' After OUT, the IN record can no longer be cancelled; Print and Cut Stock become
                ' available instead.
                BtnINCancel.Enabled = False
                isSaved = True
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            Finally
                sqlconn.Close()
            End Try
            If isSaved Then GenLicensePlateCbo()
        End If
    End Sub

    ''' <summary>
    ''' Cancels the IN record through CSTS000_DELETE_IN, finding the transaction by plate through
    ''' getTransNo. Only a transaction still matching the open filter is found, and with none, an
    ''' empty number is sent. The completion message appears whenever the procedure call doesn't
    ''' throw.
    ''' </summary>
    Private Sub DeleteINData()
        Dim transNo As String = ""

        transNo = getTransNo()

        Try
            sqlconn.Open()

            Dim sqlCmd As SqlCommand = sqlconn.CreateCommand
            sqlCmd.CommandType = CommandType.StoredProcedure
            sqlCmd.CommandText = "[CSTS000_DELETE_IN]"

            sqlCmd.Parameters.AddWithValue("@TRANS_NO", transNo)
            sqlCmd.Parameters.AddWithValue("@p_USER_ID", LoginUser)
            sqlCmd.ExecuteNonQuery()
            MsgBox("Delete Data Completed.")

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the IN delete, the transaction number comes from the form, so an OUT already saved
    ''' with its D/O rows, which getTransNo no longer finds, can still be cancelled.
    ''' </summary>
    Private Sub DeleteOUTData()

        Dim transNo As String = ""

        ' The value is passed untrimmed, exactly as the box holds it.
        transNo = TbxTransaction.Text

        Try
            sqlconn.Open()

            Dim sqlCmd As SqlCommand = sqlconn.CreateCommand
            sqlCmd.CommandType = CommandType.StoredProcedure
            sqlCmd.CommandText = "[CSTS000_DELETE_OUT]"

            sqlCmd.Parameters.AddWithValue("@TRANS_NO", transNo)
            sqlCmd.Parameters.AddWithValue("@p_USER_ID", LoginUser)
            ' As with the IN delete, success is reported whenever the call doesn't throw.
            sqlCmd.ExecuteNonQuery()
            MsgBox("Delete Data Completed.")

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try
    End Sub
#End Region


End Class
