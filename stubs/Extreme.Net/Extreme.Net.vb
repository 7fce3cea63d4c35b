' Stand-in for the Extreme.Net HTTP library (not served by NuGet): only the members that Proxy Grabber calls,
' doing a real GET through the framework's HttpWebRequest.
Imports System.IO
Imports System.Net
Imports System.Security.Authentication

''' <summary>Each request object keeps its own connections, kept alive between its requests until it is disposed.</summary>
Public Class HttpRequest
    Implements IDisposable

    Private ReadOnly connectionGroup As String = Guid.NewGuid().ToString()
    Private ReadOnly servicePoints As New HashSet(Of ServicePoint)
    Public Property SslProtocols As SslProtocols
    Public Property Cookies As CookieDictionary
    ''' <summary>The last response, also when the server answered with an error status.</summary>
    Public Property Response As HttpResponse

    Public Function [Get](address As String, Optional urlParams As IDictionary(Of String, String) = Nothing) As HttpResponse
        If urlParams IsNot Nothing Then
            For Each pair In urlParams
                address &= If(address.Contains("?"), "&", "?") & Uri.EscapeDataString(pair.Key) & "=" & Uri.EscapeDataString(pair.Value)
            Next
        End If
        Response = Nothing
        Dim request = CType(WebRequest.Create(address), HttpWebRequest)
        If request.RequestUri.Scheme = Uri.UriSchemeHttps AndAlso SslProtocols <> SslProtocols.None Then
            ServicePointManager.SecurityProtocol = CType(SslProtocols, SecurityProtocolType)
        End If
        request.ConnectionGroupName = connectionGroup
        servicePoints.Add(request.ServicePoint)
        request.CookieContainer = New CookieContainer
        If Cookies IsNot Nothing Then
            For Each cookie In Cookies
                request.CookieContainer.Add(request.RequestUri, New Cookie(cookie.Key, cookie.Value))
            Next
        End If
        Try
            Using answer = CType(request.GetResponse(), HttpWebResponse)
                Return Receive(answer)
            End Using
        Catch ex As WebException
            If ex.Response IsNot Nothing Then Receive(CType(ex.Response, HttpWebResponse))
            Throw New HttpException(ex.Message, ex)
        End Try
    End Function

    Private Function Receive(answer As HttpWebResponse) As HttpResponse
        If Cookies IsNot Nothing AndAlso Not Cookies.IsLocked Then
            For Each cookie As Cookie In answer.Cookies
                Cookies(cookie.Name) = cookie.Value
            Next
        End If
        Using reader As New StreamReader(answer.GetResponseStream())
            Response = New HttpResponse(reader.ReadToEnd())
        End Using
        Return Response
    End Function

    ''' <summary>Closes this object's connections.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each point In servicePoints
            point.CloseConnectionGroup(connectionGroup)
        Next
    End Sub
End Class

Public Class HttpResponse
    Private ReadOnly body As String

    Public Sub New(body As String)
        Me.body = body
    End Sub

    ''' <summary>The response's body.</summary>
    Public Overrides Function ToString() As String
        Return body
    End Function
End Class

''' <summary>Cookies sent with each request; unless locked, the server's cookies are kept in it.</summary>
Public Class CookieDictionary
    Inherits Dictionary(Of String, String)

    Public ReadOnly Property IsLocked As Boolean

    Public Sub New(Optional isLocked As Boolean = False)
        Me.IsLocked = isLocked
    End Sub
End Class

''' <summary>Thrown when a request fails or the server answers with an error status.</summary>
Public Class HttpException
    Inherits Exception

    Public Sub New(message As String, inner As Exception)
        MyBase.New(message, inner)
    End Sub
End Class
