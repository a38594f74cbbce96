<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One test's surroundings: a temporary working directory for init.ini, the server stand-in on a
''' free loopback port when asked for, and the Main windows it opened, closed at the end.
''' </summary>
Public Class Session
    Implements IDisposable

    Public ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Public Port As Integer
    Private ReadOnly log As New List(Of String)
    Private ReadOnly forms As New List(Of Main)
    Private ReadOnly oldDir As String = Environment.CurrentDirectory
    Private server As Process

    Public Sub New()
        Directory.CreateDirectory(Dir)
        Environment.CurrentDirectory = Dir
        For i = 0 To data.msg_s_count - 1
            data.msg_s(i).msg_wnd.Dispose()
        Next
        data.msg_s = New data.msg_struct(100) {}
        data.msg_s_count = 0
    End Sub

    Public Sub StartServer()
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Port = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Dim stubs = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs")
        Dim info As New ProcessStartInfo(Path.Combine(stubs, "uic-server"), Port & " " & Path.Combine(stubs, "accounts"))
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        server = Process.Start(info)
        AddHandler server.OutputDataReceived, Sub(o, e)
                                                  SyncLock log
                                                      log.Add(e.Data)
                                                  End SyncLock
                                              End Sub
        server.BeginOutputReadLine()
        Assert.True(Pump(Function() Saw("listening on 127.0.0.1:" & Port)))
    End Sub

    Public Sub WriteIni(user As String, pass As String)
        File.WriteAllLines("init.ini", {"serverIP: 127.0.0.1", "serverPort: " & Port, "userName: " & user,
                                        "UserPass: " & pass, "nickName: " & user})
    End Sub

    ''' <summary>Whether the server stand-in has printed this line.</summary>
    Public Function Saw(line As String) As Boolean
        SyncLock log
            Return log.Contains(line)
        End SyncLock
    End Function

    ''' <summary>Shows Main as the program does, which runs its Load.</summary>
    Public Function Open() As Main
        Dim m As New Main
        forms.Add(m)
        m.Show()
        Return m
    End Function

    ''' <summary>Opens Main as User1 and waits until the server stand-in has signed it on.</summary>
    Public Function SignOn() As Main
        WriteIni("User1", "pass1")
        Dim m = Open()
        Assert.True(Pump(Function() m.lblUICNumber.Text = "1000111"))
        Return m
    End Function

    ''' <summary>Selects a buddy-list row and raises its DoubleClick as the form does.</summary>
    Public Shared Sub DoubleClick(m As Main, row As Integer)
        m.lvContacts.Items(row).Selected = True
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m.lvContacts, {EventArgs.Empty})
    End Sub

    ''' <summary>Handles the form's messages until cond holds or the time is up.</summary>
    Public Shared Function Pump(cond As Func(Of Boolean), Optional seconds As Double = 10) As Boolean
        Dim until = DateTime.Now.AddSeconds(seconds)
        While Not cond() AndAlso DateTime.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return cond()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each m In forms
            If Not m.IsDisposed Then m.Close()
        Next
        If server IsNot Nothing Then server.Kill()
        Environment.CurrentDirectory = oldDir
        Directory.Delete(Dir, True)
    End Sub
End Class

''' <summary>A second user on the server stand-in: a plain TCP connection speaking the frame format.</summary>
Public Class Peer
    Implements IDisposable

    Private ReadOnly client As New TcpClient

    Public Sub New(port As Integer, user As String, pass As String, uic As String)
        client.Connect(IPAddress.Loopback, port)
        client.ReceiveTimeout = 10000
        Send("4:" & user & ":" & pass)
        Assert.Equal("4:" & uic, Receive())
    End Sub

    Public Sub Send(text As String)
        Dim bytes = System.Text.Encoding.UTF8.GetBytes(text & vbNullChar)
        client.GetStream().Write(bytes, 0, bytes.Length)
    End Sub

    Public Function Receive() As String
        Dim frame As New List(Of Byte)
        Dim b = client.GetStream().ReadByte()
        While b > 0
            frame.Add(CByte(b))
            b = client.GetStream().ReadByte()
        End While
        Return System.Text.Encoding.UTF8.GetString(frame.ToArray())
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        client.Close()
    End Sub
End Class
