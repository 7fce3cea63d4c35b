Friend Class Class1

    ''' <summary>
    ''' The proxies that Help.getProxy picks from.
    ''' </summary>
    Public Shared list_1 As New List(Of String)

End Class
