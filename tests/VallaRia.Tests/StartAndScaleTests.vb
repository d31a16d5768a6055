' J1-J5: login, the scale's line, its three frame formats, Get Weight and Up/Down.
<Collection("App")>
Public Class StartAndScaleTests
    ''' <summary>
    ''' Runs before every test in the shared "App" collection so that messages left by earlier tests
    ''' do not leak into this test's TakeMessages and StartMessages checks.
    ''' </summary>
    Public Sub New()
        TakeMessages()
    End Sub

    <Fact>
    Public Sub Login_RefusesWrongPasswordThenShowsMainFormWithUser()
        ' The startup login is expected to hit one refused attempt before succeeding as "op", and
        ' both the main form's label and LoginUser must then show that user.
        Assert.Contains("Wrong [User ID] or [Password].", StartMessages)
        Assert.Equal("op", UI(Function() MainWindow.LblLoginUser.Text))
        Assert.Equal("op", LoginUser)
    End Sub

    <Fact>
    Public Sub Login_EmptyEntryIsRefusedAndCancelClosesWithCancel()
        ' The dialog first gets an empty user and password pair, which must be refused with a
        ' message, and then Nothing, which the test expects to end the dialog with Cancel.
        LoginAnswers.Enqueue(New String() {"", ""})
        LoginAnswers.Enqueue(Nothing)
        Dim result As DialogResult = UI(Function() New LoginForm().ShowDialog())
        Assert.Equal(DialogResult.Cancel, result)
        Assert.Contains("Please Fill [User ID] and [Password].", TakeMessages())
    End Sub

    ''' <summary>
    ''' A Tag other than "DISCONNECT" means the line is open, so one click closes it first. That
    ''' re-enables the branch box before the branch and port are set and connect is clicked.
    ''' </summary>
    Private Sub ConnectScale(ByVal branch As String)
        UI(Sub()
               If MainWindow.BtnConnect.Tag <> "DISCONNECT" Then MainWindow.BtnConnect.PerformClick()
               MainWindow.CboBranch.Text = branch
               MainWindow.CboCOM.Text = ScalePort
               MainWindow.BtnConnect.PerformClick()
           End Sub)
    End Sub

    <Fact>
    Public Sub Connect_SavesBranchAndPortAndDisconnectFreesTheChoice()
        ' Connecting to SRIRACHA and then to NAVA checks that the second connect takes NAVA's line
        ' settings and saves NAVA, not the branch used before.
        ConnectScale("SRIRACHA")
        ConnectScale("NAVA")
        Assert.Equal("CONNECTED", UI(Function() CStr(MainWindow.BtnConnect.Tag)))
        ' The line is opened with the chosen branch's settings, not the previously saved one's.
        Assert.Equal({"2400", "8", "None"}, CType(GetType(MainForm).GetField("COMPARAMS", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(MainWindow), String()).Skip(1).Take(3).ToArray())
        Assert.Equal("NAVA", VallaRia.My.MySettings.Default.BRANCH)
        Assert.Equal(ScalePort, VallaRia.My.MySettings.Default.COM_PORT)
        ' The branch choice stays locked while connected and is freed again by the disconnect
        ' click.
        Assert.False(UI(Function() MainWindow.CboBranch.Enabled))
        UI(Sub() MainWindow.BtnConnect.PerformClick())
        Assert.Equal("DISCONNECT", UI(Function() CStr(MainWindow.BtnConnect.Tag)))
        Assert.True(UI(Function() MainWindow.CboBranch.Enabled))
        Assert.Empty(TakeMessages())
    End Sub

    ''' <summary>
    ''' Each case gives a branch's frame and the weight digits expected in the raw weight box.
    ''' WELLGROW frames open with CR and end with ETX, NAVA frames open with "+ " and end with LF,
    ''' and SRIRACHA frames open with STX and end with CR.
    ''' </summary>
    <Theory>
    <InlineData("WELLGROW", vbCr & " 001250ABCDEFGHI" & ChrW(3), "001250")>
    <InlineData("NAVA", "+ 000012345 kg " & vbLf, "000012345")>
    <InlineData("SRIRACHA", ChrW(2) & "ABC004560DEFGHI" & vbCr, "004560")>
    Public Sub ReadWeight_EachBranchFrameShowsInRawWeight(ByVal branch As String, ByVal frame As String, ByVal weight As String)
        ConnectScale(branch)
        Try
            SendFrameUntil(frame, weight)
        Finally
            ' Disconnecting in Finally closes the line even when the weight never shows, so later
            ' tests start disconnected.
            UI(Sub() MainWindow.BtnConnect.PerformClick())
        End Try
    End Sub

    <Fact>
    Public Sub ReadWeight_NegativeWellgrowFrameKeepsSign()
        ConnectScale("WELLGROW")
        Try
            ' A '-' in the sign position must carry into the raw weight as "-000300".
            SendFrameUntil(vbCr & "-000300ABCDEFGHI" & ChrW(3), "-000300")
        Finally
            UI(Sub() MainWindow.BtnConnect.PerformClick())
        End Try
    End Sub

    <Fact>
    Public Sub GetWeight_RefusedWithoutPlate()
        UI(Sub()
               MainWindow.CboLICENSE_PLATE.Text = ""
               MainWindow.BtnGetWeight.PerformClick()
           End Sub)
        Assert.Contains("Please Input [Truck Plate]", TakeMessages())
        ' A refused request must not start the timer that drives weighing.
        Assert.False(UI(Function() MainWindow.Timer1.Enabled))
    End Sub

    <Fact>
    Public Sub GetWeight_StampsCheckInAfterStableTicksThenCheckOut()
        UI(Sub()
               MainWindow.CboLICENSE_PLATE.Text = "GW-1"
               MainWindow.TbxTransaction.Text = ""
               MainWindow.TbxRawWt.Text = "001200"
               ' An empty transaction makes this a check-in: raw "001200" becomes truck weight
               ' 1200. The button stays disabled until enough stable ticks pass, and the test
               ' waits up to 15.
               MainWindow.BtnGetWeight.PerformClick()
           End Sub)
        Assert.False(UI(Function() MainWindow.BtnGetWeight.Enabled))
        WaitFor(Function() UI(Function() MainWindow.BtnGetWeight.Enabled), 15)
        Assert.Equal(1200, CInt(UI(Function() MainWindow.TbxTruckWt.EditValue)))
        Assert.Equal(DateFunction.THDateNow(), UI(Function() MainWindow.TbxInDate.Text))

        UI(Sub()
               MainWindow.TbxTransaction.Text = "T-GW"
               MainWindow.TbxRawWt.Text = "005200"
               ' With a transaction set, this is a check-out: load 5200 minus truck 1200 gives net
               ' and summed net of 4000.
               MainWindow.BtnGetWeight.PerformClick()
           End Sub)
        WaitFor(Function() UI(Function() MainWindow.BtnGetWeight.Enabled), 15)
        Assert.Equal(5200, CInt(UI(Function() MainWindow.TbxLoadWt.EditValue)))
        Assert.Equal(4000, CInt(UI(Function() MainWindow.TbxNetWt.EditValue)))
        Assert.Equal(4000, CInt(UI(Function() MainWindow.TbxSumNetWt.EditValue)))
        Assert.Equal(DateFunction.THDateNow(), UI(Function() MainWindow.TbxOutDate.Text))
    End Sub

    <Fact>
    Public Sub UpDown_StepRawWeightByHundred()
        UI(Sub()
               MainWindow.TbxRawWt.Text = "001200"
               ' Up adds 100 and keeps six digits, so 1200 becomes "001300". Down from zero gives
               ' -100, shown with its sign as "-000100".
               MainWindow.BtnUp.PerformClick()
           End Sub)
        Assert.Equal("001300", UI(Function() MainWindow.TbxRawWt.Text))
        UI(Sub()
               MainWindow.TbxRawWt.Text = "000000"
               MainWindow.BtnDown.PerformClick()
           End Sub)
        Assert.Equal("-000100", UI(Function() MainWindow.TbxRawWt.Text))
    End Sub
End Class
