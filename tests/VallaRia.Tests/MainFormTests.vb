' J6-J16: MainWindow's plate search, transaction load, master sheet, save, cancel, scrap, cut
' stock, expand, print and web page.
<Collection("App")>
Public Class MainFormTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so this drops messages left by earlier tests and
    ''' each test's message asserts see only its own.
    ''' </summary>
    Public Sub New()
        TakeMessages()
    End Sub

    ' Leaves MainWindow as a blank plate leaves it: boxes and D/O list cleared.
    Public Sub Dispose() Implements IDisposable.Dispose
        UI(Sub()
               MainWindow.CboLICENSE_PLATE.Text = ""
               MainWindow.TbxMasterList.Text = ""
           End Sub)
        Raise(MainWindow, "CboLICENSE_PLATE_Leave")
        ' The messages raised by the reset are dropped, so they are not counted against the next
        ' test.
        TakeMessages()
    End Sub

    ''' <summary>
    ''' Works like Harness.Exec but in a chosen catalog and with no result, because AddDO writes to
    ''' several catalogs.
    ''' </summary>
    Private Shared Sub Run(ByVal catalog As String, ByVal sql As String, ByVal ParamArray nameValues() As Object)
        Using conn As SqlConnection = Connect(catalog)
            Dim cmd As SqlCommand = conn.CreateCommand()
            cmd.CommandText = sql
            For i As Integer = 0 To nameValues.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(nameValues(i)), nameValues(i + 1))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' IN is fixed at 05/03/2024 08:15:30 with a truck weight of 5000. Without outDate the row is
    ''' an open IN, with OUT_DATE NULL and weights 0; with outDate it is weighed out at 15000 loaded
    ''' and 10000 net.
    ''' </summary>
    Private Shared Sub AddTrans(ByVal no As String, ByVal plate As String, Optional ByVal outDate As Object = Nothing)
        Exec("INSERT INTO CSTS_SCALE_TRANS (TRANS_NO, LICENSE_PLATE, IN_DATE, OUT_DATE, TRUCK_WT, LOADED_WT, NET_WT) VALUES (@N, @P, @I, @O, 5000, @L, @W)",
             "@N", no, "@P", plate, "@I", New Date(2024, 3, 5, 8, 15, 30), "@O", If(outDate, DBNull.Value),
             "@L", If(outDate Is Nothing, 0, 15000), "@W", If(outDate Is Nothing, 0, 10000))
    End Sub

    ' A D/O of one item on a master sheet in catalog, with its loading check (if any) in checks.
    Private Shared Sub AddDO(ByVal catalog As String, ByVal checks As String, ByVal sheet As String, ByVal doNo As String, ByVal cust As String, ByVal wt As Decimal, ByVal status As String)
        ' The pack number and part code both reuse the D/O number, and the vendor is "V-" plus the
        ' customer, so customer "CA" shows vendor "V-CA".
        Run(catalog, "INSERT INTO CS_DO (DO_NO, DO_TYPE, CUST_CODE, DO_DATE) VALUES (@D, '1', @C, @T)", "@D", doNo, "@C", cust, "@T", New Date(2024, 3, 5))
        Run(catalog, "INSERT INTO CS_DO_ITEM (DO_NO, PACK_NO, DO_QTY, DO_WT) VALUES (@D, @D, 1, @W)", "@D", doNo, "@W", wt)
        Run(catalog, "INSERT INTO CS_FINISH_GOODS (PACK_NO, PART_CODE) VALUES (@D, @D)", "@D", doNo)
        Run(catalog, "INSERT INTO CS_PART_CODE (PART_CODE, VENDOR_NAME) VALUES (@D, @V)", "@D", doNo, "@V", "V-" & cust)
        Run(catalog, "INSERT INTO CS_DO_MASTER_SHEET (MASTER_SHEET_NO, DO_NO) VALUES (@S, @D)", "@S", sheet, "@D", doNo)
        ' With status Nothing no check row is written, which is the unscanned case that
        ' Save_OutRefusedUntilDOsAreScanned needs.
        If status IsNot Nothing Then Run(checks, "INSERT INTO CS_LOADING_CHECKED (DO_NO, STATUS) VALUES (@D, @S)", "@D", doNo, "@S", status)
    End Sub

    Private Shared Sub LeavePlate(ByVal plate As String)
        UI(Sub() MainWindow.CboLICENSE_PLATE.Text = plate)
        ' The Leave handler is called directly, since the test never moves focus out of the box.
        Raise(MainWindow, "CboLICENSE_PLATE_Leave")
    End Sub

    Private Shared Sub EnterSheet(ByVal text As String)
        UI(Sub() MainWindow.TbxMasterSheetNo.Text = text)
        ' This has the same effect as pressing Enter in the master sheet box.
        Raise(MainWindow, "TbxMasterSheetNo_KeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ' Stamps the exit weighing as Timer1 does after Get Weight.
    Private Shared Sub WeighOut(ByVal loaded As Integer)
        ' Net is loaded minus the truck weight already on the form; with a truck of 5000,
        ' WeighOut(15000) gives a net and sum net of 10000. The out time is fixed and the date is
        ' today's.
        UI(Sub()
               Dim w As MainForm = MainWindow
               w.TbxOutDate.Text = DateFunction.THDateNow()
               w.TbxOutTime.Text = "10:20:30"
               w.TbxLoadWt.EditValue = CDbl(loaded)
               w.TbxNetWt.EditValue = w.TbxLoadWt.EditValue - w.TbxTruckWt.EditValue
               w.TbxSumNetWt.EditValue = w.TbxNetWt.EditValue
               w.BtnSave.Enabled = True
           End Sub)
    End Sub

    Private Shared Function Rows() As DataRow()
        ' The empty filter keeps every row, sorted by DO_NO, so assertions can rely on the order.
        Return UI(Function() MainWindow.DT_DO.Select("", "DO_NO"))
    End Function

    Private Shared Function Num(ByVal box As DevExpress.XtraEditors.TextEdit) As Decimal
        Return UI(Function() CDec(box.EditValue))
    End Function

    ' An IN transaction loaded and weighed out, saved as a scrap load.
    Private Shared Sub SaveScrapOut(ByVal no As String, ByVal plate As String)
        ' A scrap line carries the net weight as its D/O weight, so the difference is 0 and the
        ' OUT saves without any master sheet.
        AddTrans(no, plate)
        LeavePlate(plate)
        WeighOut(15000)
        UI(Sub() MainWindow.BtnScrap.PerformClick())
        UI(Sub() MainWindow.BtnSave.PerformClick())
        Assert.Equal({"Save OUT Data Completed."}, TakeMessages())
    End Sub

    <Fact>
    Public Sub PlateSearch_PopupListsOpenTransactionsAndPageKeysStepWithWrap()
        ' T6A is open and T6B is weighed out without D/O rows; T6C is weighed out and has a D/O
        ' row, and the asserts below expect it left out of the popup.
        AddTrans("T6A", "0A-1")
        AddTrans("T6B", "0A-2", New Date(2024, 3, 5, 9, 0, 0))
        AddTrans("T6C", "0A-3", New Date(2024, 3, 5, 9, 0, 0))
        Exec("INSERT INTO CSTS_DO_LIST (TRANS_NO, DO_MASTER_SHEET_NO, DO_NO) VALUES ('T6C', 'MN1', 'D1')")
        Dim box As VallaRia.textboxSearchPFRF = UI(Function() MainWindow.CboLICENSE_PLATE)
        ' The lowercase "0a" is expected to find the uppercase plates.
        UI(Sub() box.Text = "0a")
        Raise(box, "PopUpTextBox_Popup")
        Assert.Equal({"0A-1", "0A-2"}, UI(Function() CType(box.GridControl1.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("LICENSE_PLATE"))).ToArray()))
        Assert.Equal("List Top 2 Items of 2 Items Found", UI(Function() box.LblCount.Text))
        ' A quote in the search text must give an empty list and raise no message.
        UI(Sub() box.Text = "0A'")
        Raise(box, "PopUpTextBox_Popup")
        Assert.Equal("List Top 0 Items of 0 Items Found", UI(Function() box.LblCount.Text))

        Dim press = Function(k As Keys) As String
                        Raise(box, "PopUpTextBox_KeyUp", New KeyEventArgs(k))
                        Return UI(Function() box.Text)
                    End Function
        UI(Sub() box.Text = "0A-1")
        Assert.Equal("0A-2", press(Keys.PageDown))
        Assert.Equal("0A-1", press(Keys.PageUp))
        ' "~" sorts after every plate, so PageDown is expected to wrap to the first plate, 0A-1.
        UI(Sub() box.Text = "~")
        Assert.Equal("0A-1", press(Keys.PageDown))
        Assert.Empty(TakeMessages())
    End Sub

    <Fact>
    Public Sub LeavingPlate_LoadsTransactionOrHighlightsInForUnknownPlate()
        ' An open IN shows IN in DarkGoldenrod and OUT in PaleVioletRed, with IN Cancel and Save
        ' enabled; the stored 2024-03-05 08:15:30 is shown as 05/03/2024 and 08:15:30.
        AddTrans("T7A", "J7-1")
        Exec("INSERT INTO CSTS_TRUCK (LICENSE_PLATE, DRIVER_NAME) VALUES ('J7-1', 'Somchai')")
        LeavePlate("J7-1")
        Assert.Equal({"T7A", "05/03/2024", "08:15:30", "", "Somchai"}, UI(Function() {MainWindow.TbxTransaction.Text, MainWindow.TbxInDate.Text, MainWindow.TbxInTime.Text, MainWindow.TbxOutDate.Text, MainWindow.TbxDriverName.Text}))
        Assert.Equal(5000D, Num(MainWindow.TbxTruckWt))
        Assert.Equal({Drawing.Color.DarkGoldenrod, Drawing.Color.PaleVioletRed}, UI(Function() {MainWindow.GC_IN.AppearanceCaption.BackColor, MainWindow.GC_OUT.AppearanceCaption.BackColor}))
        Assert.True(UI(Function() MainWindow.BtnINCancel.Enabled And MainWindow.BtnSave.Enabled))

        ' A weighed-out transaction fills the OUT boxes from the row's 15000/10000 weights and
        ' disables IN Cancel.
        AddTrans("T7B", "J7-2", New Date(2024, 3, 5, 9, 40, 0))
        LeavePlate("J7-2")
        Assert.Equal({"05/03/2024", "09:40:00"}, UI(Function() {MainWindow.TbxOutDate.Text, MainWindow.TbxOutTime.Text}))
        Assert.Equal({15000D, 10000D, 10000D}, {Num(MainWindow.TbxLoadWt), Num(MainWindow.TbxNetWt), Num(MainWindow.TbxSumNetWt)})
        Assert.False(UI(Function() MainWindow.BtnINCancel.Enabled))

        ' An unknown plate clears the boxes, swaps the two colours and disables Save.
        LeavePlate("J7-NONE")
        Assert.Equal({"", ""}, UI(Function() {MainWindow.TbxTransaction.Text, MainWindow.TbxDriverName.Text}))
        Assert.Equal({Drawing.Color.PaleVioletRed, Drawing.Color.DarkGoldenrod}, UI(Function() {MainWindow.GC_IN.AppearanceCaption.BackColor, MainWindow.GC_OUT.AppearanceCaption.BackColor}))
        Assert.False(UI(Function() MainWindow.BtnSave.Enabled))
        Assert.Empty(TakeMessages())
    End Sub

    <Fact>
    Public Sub MasterSheet_PrefixChoosesDatabaseAndTotalsFollow()
        ' Each sheet prefix reads D/Os from its own catalog: MN from CSMetal_SCALE, MW from
        ' CSMetal_WELLGROW with checks in ALVIREX_WELLGROW, MS from CSMetal_SRI with checks in
        ' ALVIREX_SRI.
        AddDO("CSMetal_SCALE", "CSMetal_SCALE", "MN-J8", "DO-J8A", "CA", 1000, "SCALE_CHECK_OK")
        ' The internal D/O has no vendor and no check row, so its vendor and both check columns
        ' stay blank.
        Exec("INSERT INTO CS_INTERNAL_DO (DO_NO, DO_TYPE, CUST_CODE, DO_DATE) VALUES ('DO-J8B', '2', 'CB', '2024-03-05')")
        Exec("INSERT INTO CS_INTERNAL_DO_ITEM (DO_NO, DO_QTY, DO_WT) VALUES ('DO-J8B', 2, 500)")
        Exec("INSERT INTO CS_DO_MASTER_SHEET (MASTER_SHEET_NO, DO_NO) VALUES ('MN-J8', 'DO-J8B')")
        AddDO("CSMetal_WELLGROW", "ALVIREX_WELLGROW", "MW-J8", "DO-J8W", "CW", 200, "LOADED")
        AddDO("CSMetal_SRI", "ALVIREX_SRI", "MS-J8", "DO-J8S", "CS", 300, "SCALE_CHECK_OK")
        UI(Sub()
               MainWindow.TbxNetWt.EditValue = 1470D
               MainWindow.TbxSumNetWt.EditValue = 1470D
           End Sub)

        EnterSheet("MN-J8")
        Assert.Equal({"DO-J8A|CA|V-CA|1000|*|*", "DO-J8B|CB||500||"}, Rows().Select(Function(r) String.Join("|", r("DO_NO"), r("CUST_CODE"), r("VENDOR_NAME"), CInt(r("DO_WT")), r("LD_CHECK"), r("SL_CHECK"))).ToArray())
        Assert.Equal({"CA/CB", "V-CA", "MN-J8"}, UI(Function() {MainWindow.TbxCustomer.Text, MainWindow.TbxVender.Text, MainWindow.TbxMasterList.Text}))
        ' D/O weight is 1000 + 500 = 1500 against a net of 1470, so the difference is -30 and the
        ' percent is -30 / 1500 × 100 = -2.
        Assert.Equal({1500D, -30D, -2D}, {Num(MainWindow.TbxSumDOWt), Num(MainWindow.TbxSumDiffWt), Num(MainWindow.TbxSumDiffPercent)})

        EnterSheet("MW-J8")
        EnterSheet("MS-J8")
        ' SCALE_CHECK_OK marks both checks and LOADED only the loading check; Skip(2) passes over
        ' the two MN rows in the DO_NO order.
        Assert.Equal({"DO-J8S|*|*", "DO-J8W|*|"}, Rows().Skip(2).Select(Function(r) String.Join("|", r("DO_NO"), r("LD_CHECK"), r("SL_CHECK"))).ToArray())
        ' The sheets were entered as MW then MS, yet the list reads MN/MS/MW; the weight total is
        ' 1500 + 200 + 300 = 2000.
        Assert.Equal({"MN-J8/MS-J8/MW-J8", "2000"}, UI(Function() {MainWindow.TbxMasterList.Text, CStr(CInt(MainWindow.TbxSumDOWt.EditValue))}))
        Assert.Empty(TakeMessages())

        ' An unknown sheet only raises the message; the four rows stay.
        EnterSheet("MN-NONE")
        Assert.Equal({"Not Found This Master Sheet No."}, TakeMessages())
        Assert.Equal(4, Rows().Length)
        UI(Sub() MainWindow.TbxCustomer.Text = "")
        ' After the customer box is blanked, entering "-" is expected to rebuild it from the
        ' customers of all four listed rows.
        EnterSheet("-")
        Assert.Equal("CA/CB/CS/CW", UI(Function() MainWindow.TbxCustomer.Text))
    End Sub

    <Fact>
    Public Sub ClearMasterList_EmptiesDOList()
        ' A scrap line gives the list one row for Clear to remove.
        UI(Sub() MainWindow.BtnScrap.PerformClick())
        Assert.Single(Rows())
        UI(Sub() MainWindow.BtnClearMasterList.PerformClick())
        Assert.Empty(Rows())
        Assert.Equal("", UI(Function() MainWindow.TbxMasterSheetNo.Text))
    End Sub

    <Fact>
    Public Sub Save_InCreatesTransactionThenOutSavesHeaderAndDOs()
        ' J10-1 has no transaction, so this Save creates an IN; its number is today's date as
        ' yyyyMMdd followed by four digits.
        LeavePlate("J10-1")
        UI(Sub()
               MainWindow.TbxInDate.Text = DateFunction.THDateNow()
               MainWindow.TbxInTime.Text = "08:00:00"
               MainWindow.TbxTruckWt.EditValue = 5000D
               MainWindow.BtnSave.Enabled = True
               MainWindow.BtnSave.PerformClick()
           End Sub)
        Assert.Equal({"Save IN Data Completed."}, TakeMessages())
        Dim no As String = UI(Function() MainWindow.TbxTransaction.Text)
        Assert.Matches("^" & Date.Today.ToString("yyyyMMdd") & "\d{4}$", no)
        Assert.Equal("J10-1|5000", Exec("SELECT LICENSE_PLATE || '|' || CAST(TRUCK_WT AS INT) FROM CSTS_SCALE_TRANS WHERE TRANS_NO = @N AND OUT_DATE IS NULL", "@N", no))

        AddDO("CSMetal_SCALE", "CSMetal_SCALE", "MN-J10", "DO-J10", "CT", 9900, "SCALE_CHECK_OK")
        LeavePlate("J10-1")
        ' Save is refused while the loaded weight is still missing.
        UI(Sub() MainWindow.BtnSave.PerformClick())
        Assert.Equal({"Please Get Loaded Weight before Save Data."}, TakeMessages())
        WeighOut(15000)
        EnterSheet("MN-J10")
        UI(Sub() MainWindow.BtnSave.PerformClick())
        Assert.Equal({"Save OUT Data Completed."}, TakeMessages())
        ' Net 15000 - 5000 = 10000 against D/O 9900 gives a difference of 100 and a percent of 100
        ' / 9900 × 100 ≈ 1.0101, stored as 1.01.
        Assert.Equal("15000|10000|9900|100|1.01|CT|V-CT|MN-J10",
                     Exec("SELECT CAST(LOADED_WT AS INT) || '|' || CAST(NET_WT AS INT) || '|' || CAST(DO_WT AS INT) || '|' || CAST(DIFF_WT AS INT) || '|' || DIFF_PERCENT || '|' || CUSTOMER || '|' || VENDER || '|' || MASTER_LIST FROM CSTS_SCALE_TRANS WHERE TRANS_NO = @N AND OUT_DATE IS NOT NULL", "@N", no))
        Assert.Equal("MN-J10|DO-J10|CT|V-CT|9900", Exec("SELECT DO_MASTER_SHEET_NO || '|' || DO_NO || '|' || CUST_CODE || '|' || VENDOR || '|' || CAST(WT AS INT) FROM CSTS_DO_LIST WHERE TRANS_NO = @N", "@N", no))
        Assert.True(UI(Function() MainWindow.BtnPrint.Enabled And MainWindow.BtnCutStock.Enabled))
    End Sub

    <Fact>
    Public Sub Save_OutRefusedOutsideToleranceOfCustomerBandOrDefaultNotUnder200()
        ' CT2 gets a band of -2 to 2 for weights from 5000 to 20000; CU has no row and so falls
        ' back on the default limits.
        Exec("INSERT INTO CSTS_DIFF (CUST_CODE, MIN_DIFF, MAX_DIFF, WT_MIN, WT_MAX) VALUES ('CT2', -2, 2, 5000, 20000)")
        AddTrans("T10T", "J10-T")
        LeavePlate("J10-T")
        WeighOut(15000)
        Dim save = Function(cust As String, doWt As Decimal) As String()
                       UI(Sub()
                              MainWindow.TbxCustomer.Text = cust
                              MainWindow.TbxSumDOWt.EditValue = doWt
                              MainWindow.BtnSave.PerformClick()
                          End Sub)
                       Return TakeMessages()
                   End Function
        Dim refused As String = "น้ำหนักชั่งจริงและน้ำหนัก D/O ต่างกันมากกว่า [ค่ามาตรฐานบวก] "
        ' Net 10000 against D/O 9500 is a difference of 500, about 5.26%; the refusal ends with
        ' the limit that applies, 2 for CT2.
        Assert.Equal({refused & "2 ไม่สามารถบันทึกได้ "}, save("CT2", 9500))
        Assert.Equal({refused & "3 ไม่สามารถบันทึกได้ "}, save("CU", 9500))
        WeighOut(5800)
        ' At net 800 against D/O 700 the refusal carries a limit of 7.5.
        Assert.Equal({refused & "7.5 ไม่สามารถบันทึกได้ "}, save("CU", 700))
        ' Refused saves leave the row open.
        Assert.Equal(DBNull.Value, Exec("SELECT OUT_DATE FROM CSTS_SCALE_TRANS WHERE TRANS_NO = 'T10T'"))
        WeighOut(5150)
        ' Net 150 is under 200, where no limit is expected, so a 50% difference still saves.
        Assert.Equal({"Save OUT Data Completed."}, save("CU", 100))
        Assert.Equal(150, CInt(Exec("SELECT NET_WT FROM CSTS_SCALE_TRANS WHERE TRANS_NO = 'T10T'")))

        ' A blank customer has no limits; the previous truck's are not kept.
        AddTrans("T10U", "J10-U")
        LeavePlate("J10-U")
        WeighOut(15000)
        Assert.Equal({refused & "2 ไม่สามารถบันทึกได้ "}, save("CT2", 9500))
        Assert.Equal({"Save OUT Data Completed."}, save("", 9500))
    End Sub

    <Fact>
    Public Sub Save_OutRefusedUntilDOsAreScanned()
        ' S1 has no check row and S2 only LOADED, so the two saves are refused at different
        ' checks.
        AddDO("CSMetal_SCALE", "CSMetal_SCALE", "MN-J10S1", "DO-J10S1", "CV", 10000, Nothing)
        AddDO("CSMetal_SCALE", "CSMetal_SCALE", "MN-J10S2", "DO-J10S2", "CV", 10000, "LOADED")
        AddTrans("T10S", "J10-S")
        LeavePlate("J10-S")
        WeighOut(15000)
        EnterSheet("MN-J10S1")
        UI(Sub() MainWindow.BtnSave.PerformClick())
        Assert.Equal({"D/O นี้ยังไม่ได้ Scan Loading Check"}, TakeMessages())
        ' Clearing the list first leaves only S2 for the second save.
        UI(Sub() MainWindow.BtnClearMasterList.PerformClick())
        EnterSheet("MN-J10S2")
        UI(Sub() MainWindow.BtnSave.PerformClick())
        Assert.Equal({"D/O นี้ยังไม่ได้ Scan Scale Check"}, TakeMessages())
        Assert.Equal(DBNull.Value, Exec("SELECT OUT_DATE FROM CSTS_SCALE_TRANS WHERE TRANS_NO = 'T10S'"))
    End Sub

    <Fact>
    Public Sub Cancel_InDeletesTransactionOutReturnsItToItsInWeighing()
        ' IN Cancel deletes the row outright.
        AddTrans("T11A", "J11-1")
        LeavePlate("J11-1")
        UI(Sub() MainWindow.BtnINCancel.PerformClick())
        Assert.Equal({"Delete Data Completed."}, TakeMessages())
        Assert.Equal(0, CInt(Exec("SELECT COUNT(*) FROM CSTS_SCALE_TRANS WHERE TRANS_NO = 'T11A'")))
        Assert.Equal({"", ""}, UI(Function() {MainWindow.TbxTransaction.Text, MainWindow.TbxInDate.Text}))
        Assert.False(UI(Function() MainWindow.BtnINCancel.Enabled))

        ' OUT Cancel keeps the truck weight of 5000 but clears OUT_DATE and sets the net weight to
        ' 0.
        AddTrans("T11B", "J11-2", New Date(2024, 3, 5, 9, 40, 0))
        LeavePlate("J11-2")
        UI(Sub() MainWindow.BtnOutCancel.PerformClick())
        Assert.Equal({"Delete Data Completed."}, TakeMessages())
        Assert.Equal("5000||0", Exec("SELECT CAST(TRUCK_WT AS INT) || '|' || IFNULL(OUT_DATE, '') || '|' || IFNULL(NET_WT, '') FROM CSTS_SCALE_TRANS WHERE TRANS_NO = 'T11B'"))
        Assert.Equal("", UI(Function() MainWindow.TbxOutDate.Text))

        ' An OUT just saved with its D/O rows is no longer open, yet Cancel OUT still returns it.
        SaveScrapOut("T11C", "J11-3")
        UI(Sub() MainWindow.BtnOutCancel.PerformClick())
        Assert.Equal({"Delete Data Completed."}, TakeMessages())
        ' Cancel also clears MASTER_LIST and deletes the transaction's D/O list rows.
        Assert.Equal("||0", Exec("SELECT IFNULL(OUT_DATE, '') || '|' || IFNULL(MASTER_LIST, '') || '|' || (SELECT COUNT(*) FROM CSTS_DO_LIST WHERE TRANS_NO = 'T11C') FROM CSTS_SCALE_TRANS WHERE TRANS_NO = 'T11C'"))
    End Sub

    <Fact>
    Public Sub Scrap_AddsScrapLineOfNetWeight()
        UI(Sub()
               MainWindow.TbxNetWt.EditValue = 12500D
               MainWindow.TbxSumNetWt.EditValue = 12500D
               MainWindow.TbxCustomer.Text = "CS"
               MainWindow.BtnScrap.PerformClick()
           End Sub)
        ' The scrap row takes the typed customer and the net weight.
        Assert.Equal({"SCRAP|SCRAP|CS|12500"}, Rows().Select(Function(r) String.Join("|", r("DO_NO"), r("MASTER_SHEET_NO"), r("CUST_CODE"), CInt(r("DO_WT")))).ToArray())
        Assert.Equal({"SCRAP", "SCRAP"}, UI(Function() {MainWindow.TbxMasterSheetNo.Text, MainWindow.TbxMasterList.Text}))
        ' The D/O sum equals the net weight, so the difference is 0.
        Assert.Equal({12500D, 0D}, {Num(MainWindow.TbxSumDOWt), Num(MainWindow.TbxSumDiffWt)})
        Assert.Empty(TakeMessages())
    End Sub

    <Fact>
    Public Sub CutStock_MarksSavedTransactionOnce()
        SaveScrapOut("T13", "J13-1")
        UI(Sub() MainWindow.BtnCutStock.PerformClick())
        Assert.Equal({"Cut Stock Completed."}, TakeMessages())
        ' Cut stock sets CUT_STOCK_FLAG to "*" and then disables the button, so a transaction is
        ' cut only once.
        Assert.Equal("*", Exec("SELECT CUT_STOCK_FLAG FROM CSTS_SCALE_TRANS WHERE TRANS_NO = 'T13'"))
        Assert.False(UI(Function() MainWindow.BtnCutStock.Enabled))
    End Sub

    <Fact>
    Public Sub Expand_HidesAndShowsWebPanel()
        UI(Sub() MainWindow.BtnExpand.PerformClick())
        Assert.True(UI(Function() MainWindow.SplitContainerControl1.Collapsed))
        UI(Sub() MainWindow.BtnExpand.PerformClick())
        Assert.False(UI(Function() MainWindow.SplitContainerControl1.Collapsed))
    End Sub

    <Fact>
    Public Sub Print_ShowsTicketOfSavedTransaction()
        SaveScrapOut("T15", "J15-1")
        UI(Sub() MainWindow.BtnPrint.PerformClick())
        ' Print opens exactly one TSR001 form; the viewer's text holds the report file and the
        ' selection for this transaction.
        Dim f As TSR001 = UI(Function() Application.OpenForms.OfType(Of TSR001).Single())
        Try
            Assert.Equal("TSR001_report.rpt" & vbCrLf & "TRANS_NO = T15", UI(Function() f.ReportViewerMini1.CrystalReportViewer1.Text))
        Finally
            ' The form is closed even when the assert fails, so later tests and WaitFor do not
            ' find it open.
            UI(Sub() f.Close())
        End Try
    End Sub

    ' Mono's WebBrowser here has no engine (Mono.Mozilla needs libgluezilla, not installed):
    ' Navigate then does nothing and Url stays Nothing. With an engine the page must be shown.
    <Fact>
    Public Sub WebRefresh_NavigatesToTypedAddress()
        Dim page As String = IO.Path.Combine(IO.Path.GetTempPath(), "vallaria-web.html")
        IO.File.WriteAllText(page, "<html><body>J16</body></html>")
        Dim address As String = New Uri(page).AbsoluteUri
        UI(Sub()
               MainWindow.TbxWebAddress.Text = address
               MainWindow.BtnWebRefresh.PerformClick()
           End Sub)
        Assert.Empty(TakeMessages())
        Dim shown As Uri = UI(Function() MainWindow.WebBrowser1.Url)
        ' Without an engine Url stays Nothing and only the absence of messages is checked.
        If shown IsNot Nothing Then Assert.Equal(address, shown.AbsoluteUri)
    End Sub
End Class
