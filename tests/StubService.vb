Imports System.Net

''' <summary>Runs the stand-in of stubs/ on a free loopback port and keeps the lines it prints.</summary>
Public Class StubService
    Implements IDisposable

    Public ReadOnly Port As Integer
    Public ReadOnly Lines As New Concurrent.ConcurrentQueue(Of String)
    ReadOnly _process As Process

    Public Sub New()
        ' Binding port 0 lets the system pick a free port, which is then released so the stub
        ' process can listen on it.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TranslateStub.exe")
        _process = New Process With {.StartInfo = New ProcessStartInfo(exe, Port.ToString()) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}}
        ' Lines arrive on a background reader; a null Data marks the end of the stream and is
        ' dropped.
        AddHandler _process.OutputDataReceived, Sub(s, e) If e.Data IsNot Nothing Then Lines.Enqueue(e.Data)
        _process.Start()
        _process.BeginOutputReadLine()
        ' The stub prints a line once it listens, so the first queued line means it is ready;
        ' after 20 seconds construction goes on regardless.
        Dim deadline = Date.Now.AddSeconds(20)
        While Lines.IsEmpty AndAlso Date.Now < deadline
            Threading.Thread.Sleep(50)
        End While
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _process.Kill()
    End Sub
End Class
