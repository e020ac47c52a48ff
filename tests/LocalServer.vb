Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

''' <summary>
''' An HTTP server on 127.0.0.1 that answers every request with its Text, for as long as it lives.
''' Like a web server, it tells the length of what it sends.
''' </summary>
Friend NotInheritable Class LocalServer
    Implements IDisposable

    Private ReadOnly listener As New HttpListener
    Public ReadOnly Property Url As String
    Public Property Text As String

    Public Sub New(text As String)
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Url = $"http://127.0.0.1:{CType(probe.LocalEndpoint, IPEndPoint).Port}/"
        probe.Stop()
        listener.Prefixes.Add(Url)
        listener.Start()
        Me.Text = text
        Dim serving As New Thread(
            Sub()
                Try
                    Do
                        Dim context = listener.GetContext()
                        Dim body = Encoding.UTF8.GetBytes(Me.Text)
                        context.Response.ContentType = "text/plain; charset=utf-8"
                        context.Response.KeepAlive = False
                        context.Response.ContentLength64 = body.Length
                        context.Response.OutputStream.Write(body, 0, body.Length)
                        context.Response.Close()
                    Loop
                Catch ex As Exception When Not listener.IsListening
                End Try
            End Sub) With {.IsBackground = True}
        serving.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Close()
    End Sub
End Class
