Friend Class Class1

    ''' <summary>
    ''' The proxies that Help.getProxy picks from.
    ''' </summary>
    Public Shared proxies As New List(Of String)

End Class
