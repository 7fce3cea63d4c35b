Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports Proxy_Grabber_By_PJ
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' xUnit makes a new instance per test, so each test gets its own shown Form1; the assembly
''' attribute runs tests one at a time because they share Class1.proxies, the ProxyApi setting and
''' Application.OpenForms.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly form As New Form1

    Public Sub New()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the collection first, since closing a form removes it from OpenForms
        ' during the loop; this also closes any About, Donate or error form a test opened.
        For Each open In Application.OpenForms.Cast(Of Form).ToList()
            open.Close()
        Next
    End Sub

    ''' <summary>Raises a protected On* event method of a control, as a real mouse or click would.</summary>
    Private Shared Sub Raise(target As Control, method As String, e As EventArgs)
        ' Reflection reaches these protected methods, which run the same handlers a real event
        ' would.
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    Private Shared Function LeftButton(x As Integer, y As Integer) As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
    End Function

    ''' <summary>Starts the proxy API stand-in on a free port and points the program's setting at it.</summary>
    Private Shared Function Serve(apiPath As String) As IDisposable
        ' Port 0 lets the system pick a free port; stopping the probe frees that port for
        ' ProxyApi.Start.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Proxy_Grabber_By_PJ.My.MySettings.Default("ProxyApi") = "http://127.0.0.1:" & port & apiPath
        Return ProxyApi.Start(port)
    End Function

    <Fact>
    Public Sub Button5MinimizesTheWindow()
        form.Button5.PerformClick()
        ' The window manager minimizes the window; its state reaches the form through the event queue.
        Dim waited = Stopwatch.StartNew()
        ' The wait is capped at 5 seconds, so a window that never minimizes fails the assert
        ' instead of hanging the run.
        While form.WindowState <> FormWindowState.Minimized AndAlso waited.ElapsedMilliseconds < 5000
            Application.DoEvents()
        End While
        Assert.Equal(FormWindowState.Minimized, form.WindowState)
    End Sub

    <Fact>
    Public Sub Button3ClosesTheWindow()
        form.Button3.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub DraggingMovesTheWindowByTheMouseOffsetUntilMouseUp()
        Dim start = form.Location
        Raise(form, "OnMouseDown", LeftButton(10, 10))
        Raise(form, "OnMouseMove", LeftButton(30, 25))
        ' Mouse down at (10,10) and a move to (30,25) give an offset of 20 and 15; after mouse up,
        ' a further move must not shift the form.
        Assert.Equal(New Point(start.X + 20, start.Y + 15), form.Location)
        Raise(form, "OnMouseUp", LeftButton(30, 25))
        Raise(form, "OnMouseMove", LeftButton(60, 60))
        Assert.Equal(New Point(start.X + 20, start.Y + 15), form.Location)
    End Sub

    <Fact>
    Public Sub Button4OpensAbout()
        form.Button4.PerformClick()
        Dim about = Application.OpenForms.OfType(Of About).Single()
        Assert.True(about.Visible)
        Assert.StartsWith("Proxy Grabber 1.0", about.Label1.Text)
    End Sub

    <Fact>
    Public Sub PictureBox2OpensDonate()
        Raise(form.PictureBox2, "OnClick", EventArgs.Empty)
        Assert.True(Application.OpenForms.OfType(Of Donate).Single().Visible)
    End Sub

    <Fact>
    Public Sub GetProxyReturnsOneOfTheList()
        ' The shared list is never cleared here, so entries from earlier tests may remain; only
        ' membership is checked.
        Class1.proxies.AddRange({"192.0.2.1:80", "192.0.2.2:81"})
        Assert.Contains(Help.getProxy(), Class1.proxies)
    End Sub

    <Theory>
    <InlineData("Button1", "Https", "192.0.2.10:8080" & vbCrLf & "192.0.2.11:3128", "2")>
    <InlineData("Button2", "SOCKS4", "198.51.100.20:1080" & vbCrLf & "198.51.100.21:4145" & vbCrLf & "198.51.100.22:1080", "3")>
    <InlineData("Start", "SOCKS5", "203.0.113.30:1080", "1")>
    Public Sub FetchShowsCountsAndSavesTheProtocolsList(button As String, saveName As String, proxies As String, count As String)
        Dim saved = "Result/" & saveName & "[" & Help.time & "].txt"
        ' A file left from an earlier run would let the last assert pass without a save.
        File.Delete(saved)
        Using Serve("/v2/")
            CType(form.Controls.Find(button, True).Single(), Button).PerformClick()
            ' The click's request object is disposed, so it leaves no connection open.
            Assert.Equal(0, ServicePointManager.FindServicePoint(New Uri(CStr(Proxy_Grabber_By_PJ.My.MySettings.Default("ProxyApi")))).CurrentConnections)
        End Using
        Assert.Equal(proxies, form.TextBox1.Text)
        Assert.Equal(count, form.tproxy.Text)
        Assert.Equal(proxies, File.ReadAllText(saved))
    End Sub

    <Fact>
    Public Sub ServerErrorShowsItsTextAndEmptiesTheBox()
        form.TextBox1.Text = "192.0.2.1:80"
        form.tproxy.Text = "1"
        Dim shown As String = Nothing
        ' While a modal box titled Error is open, this UI-thread timer reads its private
        ' msgbox_text field and closes it so the click can return.
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick,
            Sub()
                Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(open) open.Text = "Error")
                If box Is Nothing Then Return
                closer.Stop()
                shown = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                box.Close()
            End Sub
        closer.Start()
        Using Serve("/v1/")
            form.Button1.PerformClick()
        End Using
        Assert.Equal("Invalid request", shown)
        ' The preset texts show that the box and the count were actually reset.
        Assert.Equal("", form.TextBox1.Text)
        Assert.Equal("0", form.tproxy.Text)
    End Sub

End Class
