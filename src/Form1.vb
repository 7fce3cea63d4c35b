' Runs a movable window that fetches proxy lists from the address in My.Settings.ProxyApi and
' saves them to disk. Three click handlers do the same steps and differ only in the protocol in
' the query. Each one clears the output, makes a TLS 1.2 GET request, shows the reply in TextBox1,
' puts the line count in tproxy, and appends the reply to a file in a Result folder. The three
' drag fields are set on left-button press, read while the mouse moves, and cleared on release.
Imports System.IO
Imports Extreme.Net
Public Class Form1

    ''' <summary>
    ''' Only while this is true does MouseMove shift the form.
    ''' </summary>
    Dim IsFormBeingDragged As Boolean = False
    ''' <summary>
    ''' The press point is relative to the form, so MouseMove moves the form by how far the cursor
    ''' has moved from it.
    ''' </summary>
    Dim MouseDownX As Integer
    Dim MouseDownY As Integer
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            IsFormBeingDragged = True
            MouseDownX = e.X
            MouseDownY = e.Y
        End If
    End Sub

    Private Sub Form1_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        If e.Button = MouseButtons.Left Then
            IsFormBeingDragged = False
        End If
    End Sub

    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If IsFormBeingDragged Then
            Dim temp As Point = Me.Location
            ' If the left button was pressed at X=100 and the cursor is now at X=110, the form
            ' moves 10 pixels right. The grabbed point then sits back under the cursor.
            temp.X += (e.X - MouseDownX)
            temp.Y += (e.Y - MouseDownY)
            Me.Location = temp
        End If
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Donate.Show()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        About.Show()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim req As New HttpRequest
        Try
            Dim Result As String
            ' This path is relative to the working directory. If the folder already exists, the
            ' call does nothing.
            Directory.CreateDirectory("Result")
            ' Clearing before the request means a failed fetch leaves an empty box and a count of
            ' 0.
            TextBox1.Text = Nothing
            tproxy.Text = "0"
            req.SslProtocols = Security.Authentication.SslProtocols.Tls12
            req.Cookies = New CookieDictionary(False)
            ' Only this query adds the ssl and anonymity filters. The other two differ just in
            ' protocol.
            Result = req.Get(My.Settings.ProxyApi & "?request=getproxies&protocol=http&timeout=10000&country=all&ssl=all&anonymity=all", Nothing).ToString
            TextBox1.Text = Result
            ' Splitting on CR and LF separately, with empty entries removed, counts "a\r\nb\r\n"
            ' as 2 lines, not 4.
            tproxy.Text = Result.Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries).Length.ToString
            ' Help.time is fixed once, when Help is first used. Repeated fetches in one run
            ' therefore append to the same file for each protocol.
            File.AppendAllText("Result\Https[" & Help.time & "].txt", Result)
        Catch ex As HttpException
            ' Shows the server's reply when there is one, otherwise the exception message. Only
            ' HttpException is caught, so file errors still propagate.
            MessageBox.Show(If(req.Response IsNot Nothing, req.Response.ToString, ex.Message), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on both success and failure, so the request is always disposed.
            req.Dispose()
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim req As New HttpRequest
        Try
            Dim Result As String
            Directory.CreateDirectory("Result")
            TextBox1.Text = Nothing
            tproxy.Text = "0"
            req.SslProtocols = Security.Authentication.SslProtocols.Tls12
            req.Cookies = New CookieDictionary(False)
            Result = req.Get(My.Settings.ProxyApi & "?request=getproxies&protocol=socks4&timeout=10000&country=all", Nothing).ToString
            TextBox1.Text = Result
            tproxy.Text = Result.Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries).Length.ToString
            File.AppendAllText("Result\SOCKS4[" & Help.time & "].txt", Result)
        Catch ex As HttpException
            MessageBox.Show(If(req.Response IsNot Nothing, req.Response.ToString, ex.Message), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            req.Dispose()
        End Try
    End Sub

    Private Sub Start_Click(sender As Object, e As EventArgs) Handles Start.Click
        Dim req As New HttpRequest
        Try
            Dim Result As String
            Directory.CreateDirectory("Result")
            TextBox1.Text = Nothing
            tproxy.Text = "0"
            req.SslProtocols = Security.Authentication.SslProtocols.Tls12
            req.Cookies = New CookieDictionary(False)
            Result = req.Get(My.Settings.ProxyApi & "?request=getproxies&protocol=socks5&timeout=10000&country=all", Nothing).ToString
            TextBox1.Text = Result
            tproxy.Text = Result.Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries).Length.ToString
            File.AppendAllText("Result\SOCKS5[" & Help.time & "].txt", Result)
        Catch ex As HttpException
            MessageBox.Show(If(req.Response IsNot Nothing, req.Response.ToString, ex.Message), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            req.Dispose()
        End Try
    End Sub

End Class
