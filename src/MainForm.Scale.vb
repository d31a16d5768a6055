' Reads weights from a serial-attached scale and shows them in TbxRawWt. The connect button
' toggles on its Tag: connecting fills COMPARAMS, opens the link through _rs232.connect, and saves
' the branch and port to settings. ReadData then picks a frame format from the saved BRANCH
' setting, not from the combo. Incoming chunks are gathered into the shared RawData buffer at
' RawDataIndex across calls, restarting at a start byte. Digits are extracted once the expected
' terminator sits at the frame's last position.
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Threading
Imports DevExpress.XtraEditors

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    Private Sub BtnConnect_Click(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles BtnConnect.Click
        ' A Tag of "DISCONNECT" marks the disconnected state, so this click connects; any other
        ' Tag value makes the click disconnect.
        If BtnConnect.Tag = "DISCONNECT" Then
            Try
                Dim portNames As String() = SerialPort.GetPortNames()
                ' With no serial ports on the machine, the click does nothing: no message, and the
                ' Tag and image are unchanged.
                If portNames.Length > 0 Then

                    COMPARAMS(0) = CboCOM.Text

                    ' The line settings follow the branch chosen in the combo, which the parser
                    ' reads from the BRANCH setting saved below; a branch not listed here keeps
                    ' whatever COMPARAMS already holds.
                    If CboBranch.Text = "WELLGROW" Then
                        COMPARAMS(1) = "2400"
                        COMPARAMS(2) = "8"
                        COMPARAMS(3) = "None"
                        COMPARAMS(4) = "One"
                        COMPARAMS(6) = "1"
                        COMPARAMS(5) = "1"
                    ElseIf CboBranch.Text = "NAVA" Then
                        COMPARAMS(1) = "2400"
                        COMPARAMS(2) = "8"
                        COMPARAMS(3) = "None"
                        COMPARAMS(4) = "One"
                        COMPARAMS(6) = "1"
                        COMPARAMS(5) = "1"
                    ElseIf CboBranch.Text = "SRIRACHA" Then
                        COMPARAMS(1) = "1200"
                        COMPARAMS(2) = "7"
                        COMPARAMS(3) = "Even"
                        COMPARAMS(4) = "One"
                        COMPARAMS(6) = "1"
                        COMPARAMS(5) = "1"

                    End If

                    ' Settings are saved and the Tag flipped only after connect returns. If it
                    ' throws, the catch shows the message and the combos stay editable.
                    _rs232.connect(COMPARAMS)
                    BtnConnect.Tag = "CONNECTED"
                    BtnConnect.Image = My.Resources.Connect_Color
                    My.Settings.BRANCH = CboBranch.Text
                    My.Settings.COM_PORT = CboCOM.Text
                    My.Settings.Save()
                    ' Locking both combos keeps the saved BRANCH matched to the open port while
                    ' data arrives.
                    CboCOM.Enabled = False
                    CboBranch.Enabled = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            _rs232.disconnect()
            BtnConnect.Tag = "DISCONNECT"
            BtnConnect.Image = My.Resources.Disconnect_Color
            CboCOM.Enabled = True
            CboBranch.Enabled = True
        End If
    End Sub

    Private Sub ReadData(ByVal buffer As Byte()) Handles _rs232.Datareceived
        If My.Settings.BRANCH = "WELLGROW" Then
            ' Chunks of 17 bytes or more are ignored whole, so a frame is built only from shorter
            ' pieces.
            If buffer.Length >= 17 Then
                Exit Sub
            End If
            For i As Integer = 0 To buffer.Length - 1
                ' A carriage return (13) clears the frame and is stored at position 0. Past
                ' position 17 the index wraps to 0.
                If buffer(i) = 13 Then
                    For j As Integer = 0 To 17
                        RawData(j) = CByte(0)
                    Next
                    RawDataIndex = 0
                End If
                If RawDataIndex > 17 Then RawDataIndex = 0
                RawData.SetValue(buffer(i), RawDataIndex)
                RawDataIndex += 1
            Next

            If RawData.Length > 17 Then
                ' A frame is complete when position 17 holds 3. If position 1 is "-" and positions
                ' 2–7 are "001250", the shown weight is "-001250".
                If RawData(17) = 3 Then
                    Dim valWay As String = String.Empty
                    If Chr(RawData(1)) = "-" Then valWay = valWay & Chr(RawData(1))
                    For k As Integer = 2 To 7
                        valWay = valWay & Chr(RawData(k))
                    Next
                    TbxRawWt.Text = valWay
                End If
            End If
        ElseIf My.Settings.BRANCH = "NAVA" Then
            If buffer.Length >= 17 Then
                Exit Sub
            End If

            For i As Integer = 0 To buffer.Length - 1
                ' "+" starts a NAVA frame at position 0. The frame is complete when position 15
                ' holds a line feed (10), and the nine characters at positions 2–10 form the
                ' weight.
                If buffer(i) = Asc("+") Then
                    For j As Integer = 0 To 15
                        RawData(j) = CByte(0)
                    Next
                    RawDataIndex = 0
                End If
                ' The index wraps at the end of RawData itself rather than at a fixed position.
                If RawDataIndex < 0 OrElse RawDataIndex >= RawData.Length Then RawDataIndex = 0
                RawData.SetValue(buffer(i), RawDataIndex)
                RawDataIndex += 1
            Next

            If RawData.Length > 15 Then
                If RawData(15) = 10 Then
                    Dim valWay As String = String.Empty
                    If Chr(RawData(1)) = "-" Then valWay = valWay & Chr(RawData(1))
                    For k As Integer = 2 To 10
                        valWay = valWay & Chr(RawData(k))
                    Next
                    TbxRawWt.Text = valWay
                End If
            End If
        ElseIf My.Settings.BRANCH = "SRIRACHA" Then

            ' No chunk-length limit applies here. Byte 2 starts the frame, a carriage return at
            ' position 16 completes it, and positions 4–9 give six characters with no sign check.
            For i As Integer = 0 To buffer.Length - 1
                If buffer(i) = Asc(Chr(2)) Then
                    For j As Integer = 0 To 16
                        RawData(j) = CByte(0)
                    Next
                    RawDataIndex = 0
                End If
                If RawDataIndex < 0 OrElse RawDataIndex >= RawData.Length Then RawDataIndex = 0
                RawData.SetValue(buffer(i), RawDataIndex)
                RawDataIndex += 1
            Next

            If RawData.Length > 16 Then
                If RawData(16) = Asc(Chr(13)) Then
                    Dim valWay As String = String.Empty
                    For k As Integer = 4 To 9
                        valWay = valWay & Chr(RawData(k))
                    Next
                    TbxRawWt.Text = valWay
                End If
            End If
        End If

    End Sub

End Class
