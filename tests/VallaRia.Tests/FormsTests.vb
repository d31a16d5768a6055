' J17-J21 and the history side of J15: the forms MainWindow's buttons open.
<Collection("App")>
Public Class FormsTests
    ''' <summary>
    ''' Drains messages left by earlier tests, so each TakeMessages assertion below sees only the
    ''' messages this test produces.
    ''' </summary>
    Public Sub New()
        TakeMessages()
    End Sub

    ' Clicks a MainWindow button and returns the form it opened.
    Private Function Open(Of T As Form)(ByVal click As Action) As T
        UI(click)
        Return UI(Function() Application.OpenForms.OfType(Of T)().Single())
    End Function

    ' The grid's own DataGridView, focused on the row whose field holds value.
    Private Function Focus(ByVal grid As Control, ByVal field As String, ByVal value As Object) As DataGridView
        ' Rows with no DataBoundItem, such as the grid's new-row placeholder, are skipped, and
        ' First throws if no row holds the value. Setting CurrentCell moves the focused row, and
        ' the forms react to that: History enables or disables Print by it.
        Dim dgv As DataGridView = grid.Controls.OfType(Of DataGridView)().First()
        Dim row As DataGridViewRow = dgv.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.DataBoundItem IsNot Nothing AndAlso Object.Equals(CType(r.DataBoundItem, DataRowView)(field), value))
        dgv.CurrentCell = row.Cells(0)
        Return dgv
    End Function

    ''' <summary>
    ''' Weights are fixed so that truck 5000 plus net 10000 gives loaded 15000. A Nothing outDate is
    ''' stored as NULL, which marks a truck that has not yet gone out.
    ''' </summary>
    Private Sub AddTrans(ByVal no As String, ByVal inDate As Date, ByVal outDate As Object, Optional ByVal customer As String = "C1")
        Exec("INSERT INTO CSTS_SCALE_TRANS (TRANS_NO, LICENSE_PLATE, IN_DATE, OUT_DATE, TRUCK_WT, LOADED_WT, NET_WT, CUSTOMER, VENDER) VALUES (@N, @P, @I, @O, 5000, 15000, 10000, @C, 'V1')",
             "@N", no, "@P", "PL-" & no, "@I", inDate, "@O", If(outDate, DBNull.Value), "@C", customer)
    End Sub

    <Fact>
    Public Sub TruckData_ListsLoadsSavesCancelsReusesAndReenablesButton()
        Exec("INSERT INTO CS_CUSTOMER (CUST_CODE) VALUES ('CU-A')")
        Exec("INSERT INTO CS_CUSTOMER (CUST_CODE, CANCEL_FLAG) VALUES ('CU-X', '*')")
        Exec("INSERT INTO CSTS_TRUCK (LICENSE_PLATE, TRUCK_TYPE, TRUCK_WT, CUST_CODE, DRIVER_NAME) VALUES ('TD-1', '6W', 4200, 'CU-A', 'Somchai')")
        Dim f As TS001 = Open(Of TS001)(Sub() MainWindow.BtnTruckData.PerformClick())
        Try
            ' The main window's button is disabled while the form is open; the last assertion
            ' checks it is enabled again after Close.
            Assert.False(UI(Function() MainWindow.BtnTruckData.Enabled))
            Assert.Contains("CU-A", UI(Function() f.CboCUST_CODE.Properties.Items.Cast(Of Object).ToList()))
            Assert.DoesNotContain("CU-X", UI(Function() f.CboCUST_CODE.Properties.Items.Cast(Of Object).ToList()))
            Assert.Contains("TD-1", UI(Function() f.CboLICENSE_PLATE.Properties.Items.Cast(Of Object).ToList()))

            UI(Sub() f.CboLICENSE_PLATE.Text = "TD-1")
            Raise(f, "CboLICENSE_PLATE_Leave")
            ' The Cancel button's caption reads Cancel for an active truck and Reuse for a
            ' cancelled one; CANCEL_FLAG drives both the caption and ChkCANCEL_FLAG.
            Assert.Equal({"6W", "4200", "CU-A", "Somchai", "Cancel"}, UI(Function() {f.CboTRUCK_TYPE.Text, f.TbxTRUCK_WT.Text, f.CboCUST_CODE.Text, f.TbxDRIVER_NAME.Text, f.BtnCancel.Text}))
            Assert.True(UI(Function() f.BtnCancel.Enabled))

            UI(Sub()
                   f.TbxDRIVER_NAME.Text = "Somsak"
                   f.TbxTRUCK_WT.Text = "4300"
                   f.BtnSave.PerformClick()
               End Sub)
            Assert.Equal({"Save Data Completed."}, TakeMessages())
            Assert.Equal("Somsak", Exec("SELECT DRIVER_NAME FROM CSTS_TRUCK WHERE LICENSE_PLATE = 'TD-1'"))
            Assert.Equal(4300D, Convert.ToDecimal(Exec("SELECT TRUCK_WT FROM CSTS_TRUCK WHERE LICENSE_PLATE = 'TD-1'")))
            ' After the save, the user id box shows "op", the same value the other tests find in
            ' USER_ID after a save.
            Assert.Equal("op", UI(Function() f.TbxUSER_ID.Text))

            ' The first click sets CANCEL_FLAG to '*'. The second clears it to NULL, not to an
            ' empty string, and each click adds its own message, in click order.
            UI(Sub() f.BtnCancel.PerformClick())
            Assert.Equal("*", Exec("SELECT CANCEL_FLAG FROM CSTS_TRUCK WHERE LICENSE_PLATE = 'TD-1'"))
            Assert.Equal({"Reuse", "True"}, UI(Function() {f.BtnCancel.Text, f.ChkCANCEL_FLAG.Checked.ToString}))
            UI(Sub() f.BtnCancel.PerformClick())
            Assert.Equal(DBNull.Value, Exec("SELECT CANCEL_FLAG FROM CSTS_TRUCK WHERE LICENSE_PLATE = 'TD-1'"))
            Assert.Equal({"Cancel", "False"}, UI(Function() {f.BtnCancel.Text, f.ChkCANCEL_FLAG.Checked.ToString}))
            Assert.Equal({"Cancel Data Completed.", "Call Back Data Completed."}, TakeMessages())

            ' A cancelled truck loads as cancelled.
            Exec("UPDATE CSTS_TRUCK SET CANCEL_FLAG = '*' WHERE LICENSE_PLATE = 'TD-1'")
            Raise(f, "CboLICENSE_PLATE_Leave")
            Assert.Equal({"Reuse", "True"}, UI(Function() {f.BtnCancel.Text, f.ChkCANCEL_FLAG.Checked.ToString}))

            ' Clear blanks the text fields but puts the truck type back to its default 10W, and
            ' disables Cancel until a known plate is loaded again.
            UI(Sub() f.BtnClear.PerformClick())
            Assert.Equal({"", "", "10W", "False"}, UI(Function() {f.CboLICENSE_PLATE.Text, f.TbxDRIVER_NAME.Text, f.CboTRUCK_TYPE.Text, f.BtnCancel.Enabled.ToString}))
        Finally
            UI(Sub() f.Close())
        End Try
        Assert.True(UI(Function() MainWindow.BtnTruckData.Enabled))
    End Sub

    <Fact>
    Public Sub TruckData_SaveRefusesMissingFieldsThenInsertsUnknownPlateOnce()
        Dim f As TS001 = Open(Of TS001)(Sub() MainWindow.BtnTruckData.PerformClick())
        Try
            UI(Sub() f.BtnSave.PerformClick())
            UI(Sub()
                   f.CboLICENSE_PLATE.Text = "TD-NEW"
                   f.CboTRUCK_TYPE.Text = ""
                   f.BtnSave.PerformClick()
                   f.CboTRUCK_TYPE.Text = "18W"
                   f.BtnSave.PerformClick()
               End Sub)
            ' These are three saves with three different gaps: the first has no plate, the second
            ' has a plate but an empty type, and the third has a type but no driver. That gives
            ' one message per save.
            Assert.Equal({"Please Fill [Truck License Plate] before Save Data.", "Please Fill [Truck Type] before Save Data.", "Please Fill [Driver Name] before Save Data."}, TakeMessages())
            Assert.Equal(0, CInt(Exec("SELECT COUNT(*) FROM CSTS_TRUCK WHERE LICENSE_PLATE = 'TD-NEW'")))

            ' An unknown plate leaves the fields blank and Cancel disabled; Save adds it.
            Raise(f, "CboLICENSE_PLATE_Leave")
            ' Leave on the unknown plate resets the truck type from 18W back to 10W, which is why
            ' the row saved below has TRUCK_TYPE 10W.
            Assert.Equal({"", "10W", "False"}, UI(Function() {f.TbxDRIVER_NAME.Text, f.CboTRUCK_TYPE.Text, f.BtnCancel.Enabled.ToString}))
            UI(Sub()
                   f.TbxDRIVER_NAME.Text = "Anan"
                   f.BtnSave.PerformClick()
                   ' Two saves in a row still leave one row: the first inserts the plate, and the
                   ' second finds it and updates it. The plate also appears once in the list, and
                   ' Cancel becomes enabled once the plate exists.
                   f.BtnSave.PerformClick()
               End Sub)
            Assert.Equal({"Save Data Completed.", "Save Data Completed."}, TakeMessages())
            Assert.Equal(1, CInt(Exec("SELECT COUNT(*) FROM CSTS_TRUCK WHERE LICENSE_PLATE = 'TD-NEW'")))
            Assert.Equal("10W", Exec("SELECT TRUCK_TYPE FROM CSTS_TRUCK WHERE LICENSE_PLATE = 'TD-NEW'"))
            Assert.Equal(DBNull.Value, Exec("SELECT COMPANY_NAME FROM CSTS_TRUCK WHERE LICENSE_PLATE = 'TD-NEW'"))
            Assert.Equal(1, UI(Function() f.CboLICENSE_PLATE.Properties.Items.Cast(Of Object).Count(Function(p) CStr(p) = "TD-NEW")))
            Assert.True(UI(Function() f.BtnCancel.Enabled))
        Finally
            UI(Sub() f.Close())
        End Try
    End Sub

    <Fact>
    Public Sub History_ListsRangeWithDOsSavesEditsAndPrintsTicket()
        AddTrans("2001031501", #3/15/2001 8:00:00 AM#, #3/15/2001 9:30:00 AM#)
        AddTrans("2001031601", #3/16/2001 11:00:00 PM#, Nothing)
        AddTrans("2001031001", #3/10/2001 8:00:00 AM#, #3/10/2001 9:00:00 AM#)
        Exec("INSERT INTO CSTS_DO_LIST (TRANS_NO, DO_MASTER_SHEET_NO, DO_NO) VALUES ('2001031501', 'MN-1', 'DO-1')")
        Exec("INSERT INTO CSTS_DO_LIST (TRANS_NO, DO_MASTER_SHEET_NO, DO_NO) VALUES ('2001031501', 'MN-1', 'DO-2')")
        Dim f As TS002 = Open(Of TS002)(Sub() MainWindow.BtnHistory.PerformClick())
        Try
            Assert.False(UI(Function() MainWindow.BtnHistory.Enabled))
            Assert.Equal(DateFunction.THDateNow(), UI(Function() f.TbxR1_DateFrom.Text))
            UI(Sub()
                   f.TbxR1_DateFrom.Text = "15/03/2001"
                   f.TbxR1_DateTo.Text = "16/03/2001"
                   ' Clear reloads the list for the dates in the boxes; the History tests use it
                   ' as the refresh button.
                   f.BtnClear.PerformClick()
               End Sub)
            Assert.Equal({"2001031601", "2001031501"}, UI(Function() f.DT_TRANS.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("TRANS_NO"))).ToArray()))
            ' OUT_DATE reaches the table already as dd/MM/yyyy HH:mm:ss text.
            Assert.Equal("15/03/2001 09:30:00", UI(Function() CStr(f.DT_TRANS.Rows(1)("OUT_DATE"))))
            Assert.Equal({"DO-1", "DO-2"}, UI(Function() f.DT_TRANS.Rows(1).GetChildRows("D/O List").Select(Function(r) CStr(r("DO_NO"))).OrderBy(Function(s) s).ToArray()))
            ' A transaction without D/Os still has one child row, with DO_NO null, so every
            ' transaction shows a D/O level.
            Assert.Equal(DBNull.Value, UI(Function() f.DT_TRANS.Rows(0).GetChildRows("D/O List").Single()("DO_NO")))

            UI(Sub()
                   f.DT_TRANS.Rows(1)("CUSTOMER") = "C2"
                   f.DT_TRANS.Rows(1)("VENDER") = "V2"
                   f.BtnSave.PerformClick()
               End Sub)
            Assert.Equal({"Save Data Completed."}, TakeMessages())
            ' USER_ID becomes "op" only on the edited row; the unedited 2001031601 keeps NULL, so
            ' Save writes changed rows alone.
            Assert.Equal({"C2", "V2", "op"}, {Exec("SELECT CUSTOMER FROM CSTS_SCALE_TRANS WHERE TRANS_NO = '2001031501'"), Exec("SELECT VENDER FROM CSTS_SCALE_TRANS WHERE TRANS_NO = '2001031501'"), Exec("SELECT USER_ID FROM CSTS_SCALE_TRANS WHERE TRANS_NO = '2001031501'")})
            Assert.Equal(DBNull.Value, Exec("SELECT USER_ID FROM CSTS_SCALE_TRANS WHERE TRANS_NO = '2001031601'"))

            ' The grid's D/O level lists the focused row's D/Os.
            UI(Sub() Focus(f.GridControl1, "TRANS_NO", "2001031501"))
            ' The grid's last DataGridView is its detail level. Its first two cells give the
            ' master sheet and the D/O number, for example "MN-1 DO-1".
            Assert.Equal({"MN-1 DO-1", "MN-1 DO-2"}, UI(Function() f.GridControl1.Controls.OfType(Of DataGridView)().Last().Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).FormattedValue & " " & r.Cells(1).FormattedValue).OrderBy(Function(s) s).ToArray()))
            UI(Sub() f.BtnPrint.PerformClick())
            Dim ticket As TSR001 = UI(Function() Application.OpenForms.OfType(Of TSR001)().Single())
            ' The ticket viewer's text names the report file and the TRANS_NO parameter, taken
            ' from the row focused just above.
            Assert.Equal("TSR001_report.rpt" & vbCrLf & "TRANS_NO = 2001031501", UI(Function() ticket.ReportViewerMini1.CrystalReportViewer1.Text))
            UI(Sub() ticket.Close())
        Finally
            UI(Sub() f.Close())
        End Try
        Assert.True(UI(Function() MainWindow.BtnHistory.Enabled))
    End Sub

    <Fact>
    Public Sub History_PrintOnlyForRowWithOutDateAndReloadFollowsRange()
        AddTrans("2001041501", #4/15/2001 8:00:00 AM#, Nothing)
        AddTrans("2001041502", #4/15/2001 9:00:00 AM#, #4/15/2001 10:00:00 AM#)
        Dim f As TS002 = Open(Of TS002)(Sub() MainWindow.BtnHistory.PerformClick())
        Try
            UI(Sub()
                   f.TbxR1_DateFrom.Text = "15/04/2001"
                   f.TbxR1_DateTo.Text = "15/04/2001"
                   f.BtnClear.PerformClick()
               End Sub)
            UI(Sub() Focus(f.GridControl1, "TRANS_NO", "2001041501"))
            Assert.False(UI(Function() f.BtnPrint.Enabled))
            UI(Sub() Focus(f.GridControl1, "TRANS_NO", "2001041502"))
            Assert.True(UI(Function() f.BtnPrint.Enabled))

            ' Unsaved edits are dropped by a reload; a range without rows empties the list.
            UI(Sub()
                   f.DT_TRANS.Rows(0)("CUSTOMER") = "LOST"
                   f.BtnClear.PerformClick()
               End Sub)
            Assert.Equal("C1", UI(Function() CStr(f.DT_TRANS.Rows(0)("CUSTOMER"))))
            UI(Sub()
                   f.TbxR1_DateFrom.Text = "16/04/2001"
                   f.TbxR1_DateTo.Text = "17/04/2001"
                   f.BtnClear.PerformClick()
               End Sub)
            ' An empty range clears both the transaction table and the D/O table, and shows no
            ' message.
            Assert.Equal(0, UI(Function() f.DT_TRANS.Rows.Count + f.DT_DO.Rows.Count))
            Assert.Empty(TakeMessages())
        Finally
            UI(Sub() f.Close())
        End Try
    End Sub

    <Fact>
    Public Sub Tolerance_ListsAddsEditsRenamesDeletesAndSaves()
        Exec("INSERT INTO CSTS_DIFF (CUST_CODE, MIN_DIFF, MAX_DIFF, WT_MIN, WT_MAX) VALUES ('TA', -2, 2, 0, 1000)")
        Exec("INSERT INTO CSTS_DIFF (CUST_CODE, MIN_DIFF, MAX_DIFF, WT_MIN, WT_MAX) VALUES ('TB', -3, 3, 0, 5000)")
        Exec("INSERT INTO CSTS_DIFF (CUST_CODE, MIN_DIFF, MAX_DIFF, WT_MIN, WT_MAX) VALUES ('TC', -1, 1, 0, 100)")
        Dim f As TS003 = Open(Of TS003)(Sub() MainWindow.BtnDefineDiff.PerformClick())
        ' Deleted rows are skipped because reading a field of a deleted DataRow throws in ADO.NET.
        Dim rowOf As Func(Of String, DataRow) = Function(code) f.DataTable1.Rows.Cast(Of DataRow).Single(Function(r) r.RowState <> DataRowState.Deleted AndAlso CStr(r("CUST_CODE")) = code)
        Try
            Assert.False(UI(Function() MainWindow.BtnDefineDiff.Enabled))
            Assert.Equal(-3D, UI(Function() CDec(rowOf("TB")("MIN_DIFF"))))
            Assert.Equal(UI(Function() f.DataTable1.Rows.Count), UI(Function() f.GridControl1.Controls.OfType(Of DataGridView)().First().Rows.Count))
            UI(Sub()
                   ' Values are positional. As the saved line below shows, 10 and 20000 land in
                   ' WT_MIN and WT_MAX; the two Nothing values fill the columns before them.
                   f.DataTable1.Rows.Add("TD", -5D, 5D, Nothing, Nothing, 10, 20000)
                   rowOf("TA")("CUST_CODE") = "TA2"
                   rowOf("TA2")("MAX_DIFF") = 4.5D
                   rowOf("TC").Delete()
                   f.BtnSave.PerformClick()
               End Sub)
            Assert.Equal({"บันทึกข้อมูลเรียบร้อยแล้ว"}, TakeMessages())
            Dim saved As String = ""
            Using conn As SqlConnection = Connect()
                ' Reads back through SqlClient rather than the table. The 0.## format drops
                ' trailing zeros, so -2.00 prints as -2 and 4.50 as 4.5, and a NULL USER_ID prints
                ' as nothing.
                Dim dr As SqlDataReader = New SqlCommand("SELECT CUST_CODE, MIN_DIFF, MAX_DIFF, WT_MIN, WT_MAX, USER_ID FROM CSTS_DIFF WHERE CUST_CODE LIKE 'T_%' ORDER BY CUST_CODE", conn).ExecuteReader()
                While dr.Read()
                    saved &= String.Format("{0} {1:0.##} {2:0.##} {3} {4} {5};", dr(0), dr(1), dr(2), dr(3), dr(4), dr(5))
                End While
            End Using
            ' TB has no user id, so Save stamped USER_ID only on the added and changed rows. TC is
            ' gone, and TA survives only under its new code.
            Assert.Equal("TA2 -2 4.5 0 1000 op;TB -3 3 0 5000 ;TD -5 5 10 20000 op;", saved)
            Assert.Equal({"TA2", "TB", "TD"}, UI(Function() f.DataTable1.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("CUST_CODE"))).Where(Function(c) c.StartsWith("T")).ToArray()))
        Finally
            UI(Sub() f.Close())
        End Try
        Assert.True(UI(Function() MainWindow.BtnDefineDiff.Enabled))
    End Sub

    <Fact>
    Public Sub Tolerance_RowNeedsEveryFieldAndCellsKeepTheirSign()
        Dim f As TS003 = Open(Of TS003)(Sub() MainWindow.BtnDefineDiff.PerformClick())
        Try
            ' Each blank field is refused with its own text, the first blank one only.
            Dim texts As New List(Of String)
            ' The row comes from a clone of the table, so validating and filling it never touches
            ' the form's own rows.
            Dim row As DataRowView = UI(Function() f.DataTable1.Clone().DefaultView.AddNew())
            For Each field As String In {"CUST_CODE", "MIN_DIFF", "MAX_DIFF", "WT_MIN", "WT_MAX"}
                Dim e As New DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs(0, row)
                Raise(f, "GridView1_ValidateRow", e)
                ' Each pass checks the row and then fills the next field with 1, so the n-th
                ' message is the one for the n-th field being the first blank.
                texts.Add(If(e.Valid, "valid", e.ErrorText))
                row(field) = 1
            Next
            Dim full As New DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs(0, row)
            Raise(f, "GridView1_ValidateRow", full)
            Assert.True(full.Valid)
            Assert.Equal({"[CUST CODE] ห้ามเป็นค่าว่าง ", "[ค่ามาตรฐาน -] ห้ามเป็นค่าว่าง ", "[ค่ามาตรฐาน +] ห้ามเป็นค่าว่าง ", "[ค่าน้ำหนักน้อยสุด] ห้ามเป็นค่าว่าง ", "[ค่าน้ำหนักมากสุด] ห้ามเป็นค่าว่าง "}, texts)

            ' Typed through the grid as the operator does: MIN_DIFF may not be above 0 and MAX_DIFF not below 0;
            ' a refused value stays in its cell, out of the row, until it is corrected and Tab moves on.
            Dim dgv As DataGridView = UI(Function() f.GridControl1.Controls.OfType(Of DataGridView)().First())
            ' Clicks the first button in the grid's button strip, then puts the current cell in
            ' the last row's first column, where the typed values go.
            UI(Sub() CType(f.GridControl1.Controls.OfType(Of FlowLayoutPanel)().First().Controls(0), Button).PerformClick())
            UI(Sub() dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0))
            Dim results As New List(Of String)
            ' Tab moves through the columns in the order CUST_CODE, WT_MIN, WT_MAX, MIN_DIFF,
            ' MAX_DIFF. So "5" is refused for MIN_DIFF and "-3" then passes; "-1" is refused for
            ' MAX_DIFF and "0" passes.
            For Each text As String In {"TV", "-5", "99999", "5", "-3", "-1", "0"}
                results.Add(UI(Function()
                                   If Not dgv.IsCurrentCellInEditMode Then dgv.BeginEdit(True)
                                   dgv.EditingControl.Text = text
                                   ' ProcessDialogKey is protected, so it is called by reflection.
                                   ' Tab commits the edit, validates the cell and moves on only if
                                   ' the value is accepted.
                                   dgv.GetType().GetMethod("ProcessDialogKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dgv, New Object() {Keys.Tab})
                                   ' After a refusal the bound value printed after the error text
                                   ' is empty, which shows the refused value never reached the
                                   ' DataRowView.
                                   Return If(dgv.CurrentCell.ErrorText = "", "", dgv.CurrentCell.ErrorText & " " & Convert.ToString(CType(dgv.CurrentRow.DataBoundItem, DataRowView)(dgv.Columns(dgv.CurrentCell.ColumnIndex).DataPropertyName)))
                               End Function))
            Next
            Assert.Equal({"", "", "", "เป็นค่ามาตรฐานลบ [ต้องกรอกเป็นค่าติดลบ] ", "", "เป็นค่ามาตรฐานบวก [ต้องกรอกมากกว่า 0] ", ""}, results)
            UI(Sub() f.BtnSave.PerformClick())
            Assert.Equal({"บันทึกข้อมูลเรียบร้อยแล้ว"}, TakeMessages())
            ' These are the values the Tab trace above leaves in the row: MIN_DIFF -3, MAX_DIFF 0,
            ' WT_MIN -5, WT_MAX 99999.
            Assert.Equal("-3 0 -5 99999", String.Join(" ", {"MIN_DIFF", "MAX_DIFF", "WT_MIN", "WT_MAX"}.Select(Function(c) Convert.ToDecimal(Exec("SELECT " & c & " FROM CSTS_DIFF WHERE CUST_CODE = 'TV'")).ToString("0.##"))))
        Finally
            UI(Sub() f.Close())
        End Try
    End Sub

    <Fact>
    Public Sub Reports_ViewsDailyReportForRangeAndClears()
        Dim f As TSR000 = Open(Of TSR000)(Sub() MainWindow.BtnReport.PerformClick())
        Try
            Assert.False(UI(Function() MainWindow.BtnReport.Enabled))
            Assert.Equal(DateFunction.THDateNow(), UI(Function() f.TbxR1_DateTo.Text))
            UI(Sub()
                   f.TbxR1_DateFrom.Text = "01/03/2001"
                   f.TbxR1_DateTo.Text = "31/03/2001"
                   f.BtnViewReport.PerformClick()
               End Sub)
            ' The dd/MM/yyyy dates from the boxes reach the daily report as BDATE and EDATE
            ' parameters in yyyy-MM-dd form.
            Assert.Equal("TSR004_report.rpt" & vbCrLf & "BDATE = 2001-03-01" & vbCrLf & "EDATE = 2001-03-31", UI(Function() f.ReportViewerMini1.CrystalReportViewer1.Text))
            UI(Sub() f.BtnClear.PerformClick())
            Assert.Equal("", UI(Function() f.ReportViewerMini1.CrystalReportViewer1.Text))
        Finally
            UI(Sub() f.Close())
        End Try
        Assert.True(UI(Function() MainWindow.BtnReport.Enabled))
    End Sub

    <Fact>
    Public Sub EditTrans_LoadsEditsWeightsAndSavesNet()
        AddTrans("2001032001", #3/20/2001 8:15:30 AM#, #3/20/2001 10:45:00 AM#)
        Dim f As TS004 = Open(Of TS004)(Sub() MainWindow.BtnEditTrans.PerformClick())
        Try
            Assert.False(UI(Function() MainWindow.BtnEditTrans.Enabled))
            ' The surrounding spaces test that Leave trims the number before the lookup; the first
            ' value checked below is the trimmed number.
            UI(Sub() f.TbxTRANS_NO.Text = " 2001032001 ")
            Raise(f, "TbxTRANS_NO_Leave")
            Assert.Equal({"2001032001", "PL-2001032001", "20/03/2001", "08:15:30", "20/03/2001", "10:45:00", "5000", "15000", "10000"},
                         UI(Function() {f.TbxTRANS_NO.Text, f.TbxLICENSE_PLATE.Text, f.TbxIN_DATE.Text, f.TbxIN_TIME.Text, f.TbxOUT_DATE.Text, f.TbxOUT_TIME.Text, f.TbxTRUCK_WT.Text, f.TbxLOADED_WT.Text, f.TbxNET_WT.Text}))
            UI(Sub()
                   f.TbxTRUCK_WT.Text = "5200"
                   f.TbxLOADED_WT.Text = "15600"
                   f.BtnSave.PerformClick()
               End Sub)
            Assert.Equal({"Save Data Completed."}, TakeMessages())
            ' Save recomputes the net weight as loaded minus truck, 15600 - 5200 = 10400, and
            ' stores all three along with the user id.
            Assert.Equal({5200D, 15600D, 10400D}, {"TRUCK_WT", "LOADED_WT", "NET_WT"}.Select(Function(c) Convert.ToDecimal(Exec("SELECT " & c & " FROM CSTS_SCALE_TRANS WHERE TRANS_NO = '2001032001'"))).ToArray())
            Assert.Equal("op", Exec("SELECT USER_ID FROM CSTS_SCALE_TRANS WHERE TRANS_NO = '2001032001'"))
            Assert.Equal({"5200", "15600", "10400"}, UI(Function() {f.TbxTRUCK_WT.Text, f.TbxLOADED_WT.Text, f.TbxNET_WT.Text}))
        Finally
            UI(Sub() f.Close())
        End Try
        Assert.True(UI(Function() MainWindow.BtnEditTrans.Enabled))
    End Sub

    <Fact>
    Public Sub EditTrans_EmptyNumberRefusedUnknownNumberBlankAndClearEmpties()
        AddTrans("2001032101", #3/21/2001 8:00:00 AM#, Nothing)
        Dim f As TS004 = Open(Of TS004)(Sub() MainWindow.BtnEditTrans.PerformClick())
        Try
            UI(Sub() f.BtnSave.PerformClick())
            Assert.Equal({"Please Fill [Transaction No] before Save Data."}, TakeMessages())

            UI(Sub() f.TbxTRANS_NO.Text = "2001032101")
            Raise(f, "TbxTRANS_NO_Leave")
            ' A transaction with no OUT_DATE loads with the out-date box blank.
            Assert.Equal({"PL-2001032101", "", "5000"}, UI(Function() {f.TbxLICENSE_PLATE.Text, f.TbxOUT_DATE.Text, f.TbxTRUCK_WT.Text}))
            UI(Sub() f.TbxTRANS_NO.Text = "NO-SUCH")
            Raise(f, "TbxTRANS_NO_Leave")
            ' An unknown number keeps what was typed but blanks the other fields and sets the
            ' weights to 0, and it shows no message.
            Assert.Equal({"NO-SUCH", "", "", "0"}, UI(Function() {f.TbxTRANS_NO.Text, f.TbxLICENSE_PLATE.Text, f.TbxIN_DATE.Text, f.TbxTRUCK_WT.Text}))

            UI(Sub() f.BtnClear.PerformClick())
            ' Clear empties the text boxes and sets every weight box to 0.
            Assert.Equal({"", "", "0", "0"}, UI(Function() {f.TbxTRANS_NO.Text, f.TbxLICENSE_PLATE.Text, f.TbxLOADED_WT.Text, f.TbxNET_WT.Text}))
            Assert.Empty(TakeMessages())
        Finally
            UI(Sub() f.Close())
        End Try
    End Sub
End Class
