' Runs the main weighing screen: after a login dialog it loads saved settings, serial ports and
' database connections, then lets the operator capture a steady scale reading for a truck. Get
' Weight starts Timer1, whose ticks watch the raw reading in TbxRawWt until it holds still, then
' stamp date, time and weight as check-in or check-out. The choice depends on whether
' TbxTransaction holds a value. Check-out yields a net weight, and SummaryWt compares it with the
' DO weight. Leaving the plate box clears the form and loads data for that truck.
Imports System.Data.SqlClient
Imports System.Threading

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Main Form"
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.JalvoNix_Scale

        ' The form stays hidden while the modal login runs, and End stops the whole application
        ' unless the login returns OK.
        Me.Hide()
        If FormLogin.ShowDialog() = DialogResult.OK Then
            LblLoginUser.Text = LoginUser
            Me.Show()
        Else
            End
        End If

        Dim PortNames As String() = System.IO.Ports.SerialPort.GetPortNames()
        CboBranch.Text = My.Settings.BRANCH
        CboCOM.Properties.Items.AddRange(PortNames)
        CboCOM.Text = My.Settings.COM_PORT

        sqlconn.ConnectionString = GetSqlConnString()
        GenLicensePlateCbo()
        ClearControl()

        ' Each connection is only built here, not opened, and all of them share the same user and
        ' password values.
        sqlconn_CSMW = New SqlConnection("packet size=4096;user id=" & CFUser & ";password=" & CFPasswd & ";data source=CSMW;persist security info=False;initial catalog=CSMetal_WELLGROW")
        sqlconn_CSMB = New SqlConnection("packet size=4096;user id=" & CFUser & ";password=" & CFPasswd & ";data source=CSMB;persist security info=False;initial catalog=CSMetal_BLANKING")
        sqlconn_CSMI = New SqlConnection("packet size=4096;user id=" & CFUser & ";password=" & CFPasswd & ";data source=CSMI;persist security info=False;initial catalog=CSMetal_BOI")
        sqlconn_CSMA = New SqlConnection("packet size=4096;user id=" & CFUser & ";password=" & CFPasswd & ";data source=CSMA;persist security info=False;initial catalog=CSMetal_AME")
        sqlconn_CSMS = New SqlConnection("packet size=4096;user id=" & CFUser & ";password=" & CFPasswd & ";data source=CSMS;persist security info=False;initial catalog=CSMetal_SRI")

        LblVersion.Text = "1.01"

    End Sub

    ''' <summary>
    ''' This handler and the four after it open their window modelessly, then disable their own
    ''' button so further clicks cannot open another copy.
    ''' </summary>
    Private Sub BtnTruckData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTruckData.Click
        Dim FormTS001 As New TS001
        FormTS001.Show()
        BtnTruckData.Enabled = False
    End Sub

    Private Sub BtnHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHistory.Click
        Dim FormTS002 As New TS002
        FormTS002.Show()
        BtnHistory.Enabled = False
    End Sub

    Private Sub BtnDefineDiff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDefineDiff.Click
        Dim FormTS003 As New TS003
        FormTS003.Show()
        BtnDefineDiff.Enabled = False
    End Sub

    Private Sub BtnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReport.Click
        Dim FormTSR000 As New TSR000
        FormTSR000.Show()
        BtnReport.Enabled = False
    End Sub

    Private Sub BtnEditTrans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditTrans.Click
        Dim FormTS004 As New TS004
        FormTS004.Show()
        BtnEditTrans.Enabled = False
    End Sub

    Private Sub BtnWebRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWebRefresh.Click
        WebBrowser1.Navigate(TbxWebAddress.Text)
    End Sub

    Private Sub BtnExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExpand.Click
        SplitContainerControl1.Collapsed = Not SplitContainerControl1.Collapsed
    End Sub

#End Region

#Region "Weight Reader & Control"
    ''' <summary>
    ''' Stability check: any change in the reading resets the counter, so it reaches 30 only after
    ''' 30 ticks in a row with the same value. TbxTimer shows the count divided by 10.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim BufferWt As Integer = 0
        BufferWt = CInt(TbxRawWt.Text)
        If BufferWt <> Configuration.BufferWt Then Configuration.TimeCounter = 0
        Configuration.BufferWt = BufferWt
        Configuration.TimeCounter += 1
        TbxTimer.Text = CStr(CInt(Configuration.TimeCounter / 10))

        'Condition Save Weight & Stamp Time
        If Configuration.TimeCounter >= 30 Then
            'CHECK
            If TbxTransaction.Text.Trim = "" Then
                'CHECK IN
                TbxInDate.Text = THDateNow()
                ' With no transaction loaded, the steady reading becomes the empty-truck weight.
                TbxInTime.Text = DateTime.Now.ToString("HH:mm:ss")
                TbxTruckWt.EditValue = Val(TbxRawWt.Text)
                BtnSave.Enabled = True
            Else
                'CHECK OUT
                TbxOutDate.Text = THDateNow()
                TbxOutTime.Text = DateTime.Now.ToString("HH:mm:ss")
                TbxLoadWt.EditValue = Val(TbxRawWt.Text)
                'Load weight - truck weight
                TbxNetWt.EditValue = TbxLoadWt.EditValue - TbxTruckWt.EditValue
                TbxSumNetWt.EditValue = TbxNetWt.EditValue
                BtnSave.Enabled = True
            End If
            BtnGetWeight.Enabled = True

            ' Stopping the timer and resetting the counter means each Get Weight click stamps
            ' exactly one reading.
            Timer1.Enabled = False
            Configuration.TimeCounter = 0
        End If

    End Sub

    Private Sub BtnGetWeight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGetWeight.Click
        If CboLICENSE_PLATE.Text.Trim = "" Then
            MsgBox("Please Input [Truck Plate]")
            CboLICENSE_PLATE.Focus()
            Exit Sub
        End If
        ' The button stays disabled until Timer1_Tick records a steady weight and enables it
        ' again.
        BtnGetWeight.Enabled = False
        Timer1.Enabled = True
    End Sub

    'Calculate Summary Weight
    Private Sub SummaryWt(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbxSumDOWt.EditValueChanged, TbxSumNetWt.EditValueChanged
        ' Both totals must be filled before anything is computed. For example, a net of 9100
        ' against a DO of 9000 gives a difference of 100 and about 1.11 percent.
        If TbxSumNetWt.Text.Trim <> "" And TbxSumDOWt.Text.Trim <> "" Then
            Dim DiffWt As Decimal = 0
            DiffWt = Val(TbxSumNetWt.EditValue) - Val(TbxSumDOWt.EditValue)
            TbxSumDiffWt.EditValue = DiffWt
            If TbxSumDOWt.EditValue <> 0 Then
                TbxSumDiffPercent.EditValue = (DiffWt / Val(TbxSumDOWt.EditValue)) * 100
            Else
                ' A zero DO weight sets the percentage to 0 instead of dividing by zero.
                TbxSumDiffPercent.EditValue = "0"
            End If
        End If

    End Sub
#End Region

#Region "Control Panel"
    Private Sub CboLICENSE_PLATE_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboLICENSE_PLATE.Leave
        ' The form is cleared even when the plate is blank, but lookup and loading only run for a
        ' non-blank plate.
        ClearControl()
        If CboLICENSE_PLATE.Text.Trim <> "" Then
            IsValidTruck()
            LoadTransaction()
        End If
    End Sub

    Private Sub BtnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUp.Click
        ' Adds 100 to the raw reading and pads it to six digits, so 012300 becomes 012400. Any
        ' change resets the stability count in Timer1_Tick.
        TbxRawWt.Text = (Val(TbxRawWt.Text) + 100).ToString("000000")
    End Sub

    Private Sub BtnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDown.Click
        TbxRawWt.Text = (Val(TbxRawWt.Text) - 100).ToString("000000")
    End Sub

#End Region

End Class
