''' <summary>
''' Shared helpers: a month-day-hour-minute stamp fixed at first use, a Random, and getProxy, which
''' picks a random Class1.proxies entry.
''' </summary>
Friend Class Help

    Public Shared time As String = DateTime.Now.ToString("MM-dd-HH_mm")
    Public Shared Rand As Random
    Public Shared object_0 As Object = New Object()

    Shared Sub New()
        Rand = New Random()
    End Sub

    Public Shared Function getProxy() As String
        Return Class1.proxies.Item(Rand.Next(0, Class1.proxies.Count))
    End Function

End Class
