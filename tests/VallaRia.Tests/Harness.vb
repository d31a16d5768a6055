' Starts, once for all tests, what the program needs from stubs/ (the SQL Server stand-in on
' loopback and the scale's pseudo-terminal) and then the program itself through its own start, on
' a UI thread of its own. Message boxes are closed as they open and their texts kept; the login
' dialog is answered from LoginAnswers.
<CollectionDefinition("App")>
Public Class AppCollection
    Implements ICollectionFixture(Of AppFixture)
End Class

Public Class AppFixture
    Implements IDisposable

    Public Sub New()
        Try
            Harness.Start()
        Catch
            Harness.Stop()
            Throw
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Harness.Stop()
    End Sub
End Class

Public Module Harness
    Public Const ScalePort As String = "/dev/ttyS20"
    Public Const ScaleEnd As String = "/tmp/vallaria-scale"
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly LoginAnswers As New Queue(Of String())
    Public StartMessages As String()

    Private ReadOnly helpers As New List(Of Process)
    Private uiThread As Threading.Thread
    Private watcher As Timer
    Private startError As Exception
    Private answering As Boolean

    Public ReadOnly Property MainWindow() As MainForm
        Get
            Return CType(Application.OpenForms("MainForm"), MainForm)
        End Get
    End Property

    Public Sub Start()
        ' Deleting the data directory before the database process starts means every run begins
        ' with an empty database; the tests share that one database for the whole run, so each
        ' test uses its own plate, transaction and D/O names.
        Dim data As String = IO.Path.Combine(IO.Path.GetTempPath(), "vallaria-tests")
        If IO.Directory.Exists(data) Then IO.Directory.Delete(data, True)
        ' The path is relative, so it is found through the helper's working directory, which
        ' Background sets to the test output folder.
        Background("mono", "SqlServer.exe 1433 " & data)
        ' Start goes on only once a TCP connect to port 1433 succeeds, so the first Exec never
        ' races the server's startup.
        WaitFor(Function() PortOpen(1433), 30)
        ' This seeds the user "op" with password "pw", which the second queued login answer uses.
        Exec("INSERT INTO CSTS_USER (USER_ID, PASSWORD) VALUES (@U, @P)", "@U", "op", "@P", "pw")
        ' socat joins two pseudo-terminals and links them at ScalePort and ScaleEnd, so bytes
        ' written at ScaleEnd come out at ScalePort.
        Background("socat", "pty,raw,echo=0,link=" & ScalePort & " pty,raw,echo=0,link=" & ScaleEnd)
        WaitFor(Function() IO.File.Exists(ScalePort) And IO.File.Exists(ScaleEnd), 10)

        ' The first answer has a wrong password and the second the right one, so start runs
        ' through one refused login before a good one; any box the refusal opens ends up in
        ' StartMessages.
        LoginAnswers.Enqueue(New String() {"op", "wrong"})
        LoginAnswers.Enqueue(New String() {"op", "pw"})
        uiThread = New Threading.Thread(
            Sub()
                ' The timer is created on the UI thread, so its Tick runs in the message loop that
                ' the program's entry point starts on this same thread.
                watcher = New Timer With {.Interval = 50}
                AddHandler watcher.Tick, AddressOf Watch
                watcher.Start()
                Try
                    ' The program's Main is called with no arguments; it returns only when its
                    ' message loop ends, which Stop brings about with Application.Exit.
                    GetType(MainForm).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
                Catch ex As Exception
                    ' The exception is kept here so the WaitFor condition below can throw it on
                    ' the test thread, wrapped as "start failed".
                    startError = ex
                End Try
            End Sub)
        ' WinForms dialogs and controls need a single-threaded apartment.
        uiThread.SetApartmentState(Threading.ApartmentState.STA)
        ' As a background thread it cannot keep the test process alive if the message loop never
        ' ends.
        uiThread.IsBackground = True
        uiThread.Start()
        WaitFor(Function()
                    If startError IsNot Nothing Then Throw New Exception("start failed", startError)
                    ' Start counts as done only when a user is logged in, no LoginForm is left
                    ' open, and the main form is visible.
                    Return LoginUser <> "" AndAlso Application.OpenForms.OfType(Of LoginForm).Count = 0 AndAlso MainWindow.Visible
                End Function, 60)
        ' Messages raised during start are taken here, so the first test's constructor finds
        ' nothing left over from start.
        StartMessages = TakeMessages()
    End Sub

    ' Closes message boxes, keeping their text, and answers the login dialog.
    Private Sub Watch(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' Any error from WatchForms is stored as a message rather than thrown, so one bad tick
            ' does not stop the timer and the failure shows up in a test's message check.
            WatchForms()
        Catch ex As Exception
            SyncLock Messages
                Messages.Add(ex.ToString())
            End SyncLock
        End Try
    End Sub

    Private Sub WatchForms()
        ' The list is a snapshot, because Close inside the loop changes Application.OpenForms.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                SyncLock Messages
                    ' The type is matched by name and its text read from the non-public field
                    ' msgbox_text by reflection; an entry is added for every box that opens, in
                    ' the order it is seen.
                    Messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                End SyncLock
                f.Close()
            ElseIf TypeOf f Is LoginForm AndAlso LoginAnswers.Count > 0 AndAlso Not answering Then
                Dim login As LoginForm = CType(f, LoginForm)
                Dim answer As String() = LoginAnswers.Dequeue()
                ' Clicked after this tick returns: a tick that opens a message box would hold the
                ' timer until the box closes.
                answering = True
                ' A Nothing entry in LoginAnswers answers the dialog with Cancel instead of user
                ' and password.
                If answer Is Nothing Then
                    login.BeginInvoke(New Action(Sub()
                                                     login.BtnCancel.PerformClick()
                                                     answering = False
                                                 End Sub))
                Else
                    login.TbxUserID.Text = answer(0)
                    login.TbxPassword.Text = answer(1)
                    login.BeginInvoke(New Action(Sub()
                                                     login.BtnOK.PerformClick()
                                                     answering = False
                                                 End Sub))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copying and clearing under one lock means each message is returned by exactly one call, even
    ''' while the watcher adds more on the UI thread.
    ''' </summary>
    Public Function TakeMessages() As String()
        SyncLock Messages
            Dim all As String() = Messages.ToArray()
            Messages.Clear()
            Return all
        End SyncLock
    End Function

    ' Runs f on the program's UI thread.
    Public Function UI(Of T)(ByVal f As Func(Of T)) As T
        ' Invoke blocks until f has run on the UI thread and hands back its result as Object,
        ' hence the cast; it needs MainWindow to be open.
        Return CType(MainWindow.Invoke(f), T)
    End Function

    Public Sub UI(ByVal a As Action)
        MainWindow.Invoke(a)
    End Sub

    ' Calls a form's own event handler, as the control's event would.
    Public Sub Raise(ByVal target As Object, ByVal handler As String, Optional ByVal e As EventArgs = Nothing)
        ' The method is looked up by name among non-public instance methods and called with the
        ' target itself as sender, and with EventArgs.Empty when no e is given.
        UI(Sub() target.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, New Object() {target, If(e, EventArgs.Empty)}))
    End Sub

    ''' <summary>
    ''' The condition is polled every 50 ms on the calling thread; with seconds = 30 that is about
    ''' 600 tries before the timeout, whose text lists the open forms (marked when hidden) and the
    ''' pending messages.
    ''' </summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean), ByVal seconds As Integer)
        Dim limit As Date = Date.Now.AddSeconds(seconds)
        While Not condition()
            If Date.Now > limit Then Throw New TimeoutException("condition not met in " & seconds & " s; open: " & String.Join(", ", Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType().Name & If(f.Visible, "", " (hidden)"))) & "; messages: " & String.Join(" | ", Messages))
            Threading.Thread.Sleep(50)
        End While
    End Sub

    ' Writes a frame to the scale's end of the line a few bytes at a time, as a slow line gives it,
    ' and again, as a scale sends it over and over, until the raw weight box shows weight.
    Public Sub SendFrameUntil(ByVal frame As String, ByVal weight As String, Optional ByVal seconds As Integer = 10)
        ' The frame is written in chunks of 4 bytes; a 10-byte frame, for example, goes out as 4,
        ' 4 and 2 bytes, with 20 ms between them.
        Dim bytes As Byte() = Text.Encoding.ASCII.GetBytes(frame)
        WaitFor(Function()
                    Using s As New IO.FileStream(ScaleEnd, IO.FileMode.Open, IO.FileAccess.Write)
                        For i As Integer = 0 To bytes.Length - 1 Step 4
                            s.Write(bytes, i, Math.Min(4, bytes.Length - i))
                            s.Flush()
                            Threading.Thread.Sleep(20)
                        Next
                    End Using
                    ' Each round reopens ScaleEnd, sends the whole frame, then waits 200 ms before
                    ' checking TbxRawWt on the UI thread.
                    Threading.Thread.Sleep(200)
                    Return UI(Function() MainWindow.TbxRawWt.Text) = weight
                End Function, seconds)
    End Sub

    Public Function Connect(Optional ByVal catalog As String = "CSMetal_SCALE") As SqlConnection
        ' Every connection goes to data source CSMN with an empty user and password; only the
        ' catalog changes.
        Dim conn As New SqlConnection("user id=;password=;data source=CSMN;initial catalog=" & catalog)
        conn.Open()
        Return conn
    End Function

    ' Runs SQL with parameters given as name, value pairs; returns the first row's first value.
    Public Function Exec(ByVal sql As String, ByVal ParamArray nameValues() As Object) As Object
        Using conn As SqlConnection = Connect()
            Dim cmd As SqlCommand = conn.CreateCommand()
            cmd.CommandText = sql
            For i As Integer = 0 To nameValues.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(nameValues(i)), nameValues(i + 1))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Sub Background(ByVal file As String, ByVal args As String)
        ' Each process is kept, so Stop can kill it.
        helpers.Add(Process.Start(New ProcessStartInfo(file, args) With {.UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory}))
    End Sub

    Public Sub [Stop]()
        ' Application.Exit runs on the UI thread and ends the program's message loop; it is
        ' skipped when the main form never opened, as after a failed start.
        If MainWindow IsNot Nothing Then UI(Sub() Application.Exit())
        For Each p As Process In helpers
            If Not p.HasExited Then p.Kill()
        Next
    End Sub

    Private Function PortOpen(ByVal port As Integer) As Boolean
        Try
            ' Any failure to connect, such as a refused connection, counts as not open.
            Using c As New Net.Sockets.TcpClient("127.0.0.1", port)
                Return True
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function
End Module
