' Stand-in for the proxy list web API (not the real service): on 127.0.0.1 it answers
' GET /v2/?request=getproxies&protocol=P with the proxies of protocol P listed in proxies.txt beside it.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading

Public Module ProxyApi

    Sub Main(args As String())
        Dim port = If(args.Length > 0, CInt(args(0)), 8080)
        Start(port)
        Console.WriteLine("Proxy API stand-in listening on http://127.0.0.1:" & port & "/v2/")
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>Starts answering on the port; Stop the listener to end.</summary>
    Public Function Start(port As Integer) As HttpListener
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        listener.BeginGetContext(AddressOf Answer, listener)
        Return listener
    End Function

    Private Sub Answer(result As IAsyncResult)
        Dim listener = CType(result.AsyncState, HttpListener)
        If Not listener.IsListening Then Return
        Dim context = listener.EndGetContext(result)
        listener.BeginGetContext(AddressOf Answer, listener)
        Dim query = context.Request.QueryString
        Dim data = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "proxies.txt")
        Dim proxies = File.ReadAllLines(data).Select(Function(line) line.Split(" "c)).
            Where(Function(fields) fields(0) = query("protocol")).Select(Function(fields) fields(1)).ToArray()
        Dim text As String
        If context.Request.Url.AbsolutePath = "/v2/" AndAlso query("request") = "getproxies" AndAlso proxies.Length > 0 Then
            text = String.Join(vbCrLf, proxies)
        Else
            context.Response.StatusCode = 400
            text = "Invalid request"
        End If
        Dim body = Encoding.UTF8.GetBytes(text)
        context.Response.ContentType = "text/plain"
        context.Response.OutputStream.Write(body, 0, body.Length)
        context.Response.Close()
    End Sub

End Module
