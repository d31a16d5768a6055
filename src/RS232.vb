' The scale's serial line. Reads run on a thread of their own, since Mono's SerialPort raises no
' DataReceived, and each chunk is handed to the thread that called connect.
Public Class RS232
    Public Event Datareceived(ByVal buffer As Byte())

    Private port As System.IO.Ports.SerialPort
    Private context As Threading.SynchronizationContext

    ' Port, baud, data bits, parity, stop bits, then the read and write timeouts in seconds.
    Public Shared ReadOnly Property DefaultParams() As String()
        Get
            Return New String() {"COM1", "9600", "8", "None", "One", "1", "1"}
        End Get
    End Property

    Public Sub connect(ByVal params() As String)
        port = New System.IO.Ports.SerialPort(params(0), CInt(params(1)), CType([Enum].Parse(GetType(System.IO.Ports.Parity), params(3)), System.IO.Ports.Parity), CInt(params(2)), CType([Enum].Parse(GetType(System.IO.Ports.StopBits), params(4)), System.IO.Ports.StopBits))
        port.ReadTimeout = CInt(params(5)) * 1000
        port.WriteTimeout = CInt(params(6)) * 1000
        port.Open()
        context = Threading.SynchronizationContext.Current
        Dim reader As New Threading.Thread(AddressOf ReadLoop)
        reader.IsBackground = True
        reader.Start(port)
    End Sub

    Public Sub disconnect()
        If port IsNot Nothing Then port.Close()
        port = Nothing
    End Sub

    Private Sub ReadLoop(ByVal p As Object)
        Dim sp As System.IO.Ports.SerialPort = CType(p, System.IO.Ports.SerialPort)
        Dim buffer(63) As Byte
        While sp.IsOpen
            Try
                Dim n As Integer = sp.Read(buffer, 0, buffer.Length)
                Dim chunk(n - 1) As Byte
                Array.Copy(buffer, chunk, n)
                context.Post(Sub() RaiseEvent Datareceived(chunk), Nothing)
            Catch ex As TimeoutException
            Catch ex As IO.IOException
                ' A read that found nothing after all; the line stays open.
            Catch ex As Exception
                Exit While
            End Try
        End While
    End Sub
End Class
