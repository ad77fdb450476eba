Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Net.Sockets

''' <summary>
''' The site served by ./start on a free port, for the tests; each request gets a client of its
''' own, so each sign-in is a session of its own.
''' </summary>
Public Class Site
    Implements IDisposable

    Private ReadOnly server As Process
    Private ReadOnly address As String

    Public Sub New()
        Dim root = AppContext.BaseDirectory
        Do Until File.Exists(Path.Combine(root, "App.slnx"))
            root = Path.GetDirectoryName(root.TrimEnd("/"c))
        Loop
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        address = $"http://127.0.0.1:{port}/"
        Dim info As New ProcessStartInfo(Path.Combine(root, "start"))
        info.Environment("PORT") = port.ToString()
        server = Process.Start(info)
        ' The site is up once nginx answers on the port.
        Using client As New HttpClient()
            For attempt = 1 To 150
                Try
                    client.GetAsync(address).Wait()
                    Exit For
                Catch ex As AggregateException
                    Threading.Thread.Sleep(200)
                End Try
            Next
        End Using
    End Sub

    Public Function Open(path As String) As HttpResponseMessage
        Dim handler As New HttpClientHandler With {.CookieContainer = New CookieContainer()}
        Using client As New HttpClient(handler) With {.BaseAddress = New Uri(address)}
            Return client.GetAsync(path).Result
        End Using
    End Function

    ''' <summary>Signs in through SignIn.ashx with the query's values; returns the page it opens.</summary>
    Public Function SignIn(query As String) As String
        Dim response = Open("SignIn.ashx?" & query)
        response.EnsureSuccessStatusCode()
        Return response.Content.ReadAsStringAsync().Result
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ./start stops nginx and the FastCGI server when it is terminated.
        Process.Start("kill", server.Id.ToString()).WaitForExit()
        server.WaitForExit()
    End Sub

End Class
