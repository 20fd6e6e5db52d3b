' Starts stubs/serve on a free loopback port for the tests, and stops it after them.
Public Class Site
    Implements IDisposable

    Private ReadOnly serve As Process
    Public ReadOnly Url As String

    Public Sub New()
        ' Binding port 0 makes the OS pick a free loopback port; the listener stops at once so the
        ' server can bind that port.
        Dim listener As New Sockets.TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As String = CType(listener.LocalEndpoint, IPEndPoint).Port.ToString()
        listener.Stop()
        Url = "http://127.0.0.1:" & port
        ' The script path is relative to the test output directory, four levels up.
        serve = Process.Start("bash", {AppContext.BaseDirectory & "../../../../stubs/serve", port})
        Using client As New HttpClient()
            ' Polls up to 600 times, 500 ms apart (about five minutes). Connection failures
            ' surface from Result as AggregateException and are swallowed, so the loop simply
            ' retries.
            For i As Integer = 1 To 600
                Try
                    If client.GetAsync(Url & "/logon.aspx").Result.IsSuccessStatusCode Then Exit For
                Catch ex As AggregateException
                End Try
                Threading.Thread.Sleep(500)
            Next
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Sends the default kill signal to the server process, then waits for it to exit.
        Process.Start("kill", serve.Id.ToString()).WaitForExit()
        serve.WaitForExit()
    End Sub
End Class

''' <summary>
''' Through the class fixture, all tests in this class share one running server.
''' </summary>
Public Class CheckedOutTests
    Implements IClassFixture(Of Site)

    Private ReadOnly site As Site
    ''' <summary>
    ''' The trailing ampersand lets tests append more keys. The sign-in page copies each key into
    ''' the session, then redirects to checkedout.aspx, which HttpClient follows.
    ''' </summary>
    Private Const SignIn As String = "/logon.aspx?UserID=1&CultureInfo=en-US&"

    Public Sub New(site As Site)
        Me.site = site
    End Sub

    ' Opens the path in the client's own session and returns the notice's text.
    Private Function Notice(client As HttpClient, path As String) As String
        Dim page As String = client.GetStringAsync(site.Url & path).Result
        Return Regex.Match(page, "<span id=""CheckedOutLabel"">(.*?)</span>").Groups(1).Value
    End Function

    <Fact>
    Public Sub ShowsHolderAndCheckInInUserCulture()
        Dim client As New HttpClient()
        ' The holder's name is HTML-encoded. The de-DE culture formats 2026-12-16 09:30 as
        ' 16.12.2026 09:30:00.
        Dim text As String = "This password record is currently checked out to Jane O&#39;Brien &amp; Co (42).<br><br>It will automatically be checked back in at 16.12.2026 09:30:00 if not manually checked in beforehand."
        Assert.Equal(text, Notice(client, SignIn & "UserCultureInfo=de-DE&CheckOutUserName=Jane%20O'Brien%20%26%20Co&CheckOutUserID=42&CheckInAt=2026-12-16%2009:30:00"))
        ' A reload shows the same notice.
        Dim page As String = client.GetStringAsync(site.Url & "/checkedout.aspx").Result
        Assert.Contains(text, page)
        Assert.Matches("<head[^>]*>[\s\S]*<style[\s\S]*</head>", page)
    End Sub

    <Fact>
    Public Sub FallsBackToSessionCulture()
        ' An empty UserCultureInfo falls back to CultureInfo en-US, so 21:05:09 is shown as
        ' 9:05:09 PM.
        Assert.Contains(" at 12/16/2026 9:05:09 PM if ", Notice(New HttpClient(), SignIn & "UserCultureInfo=&CheckInAt=2026-12-16%2021:05:09"))
    End Sub

    <Fact>
    Public Sub ShowsDisabledCheckIn()
        ' An empty CheckInAt selects the disabled-check-in wording.
        Assert.Equal("This password record is currently checked out to Jane (42).<br><br>Automatic check-in for this record has been disabled.",
                     Notice(New HttpClient(), SignIn & "UserCultureInfo=&CheckOutUserName=Jane&CheckOutUserID=42&CheckInAt="))
    End Sub

    <Fact>
    Public Sub RedirectsWithoutSignedInUser()
        ' With redirects off, the redirect response itself is inspected; this fresh client has no
        ' session.
        Dim response As HttpResponseMessage = New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False}).GetAsync(site.Url & "/checkedout.aspx").Result
        Assert.EndsWith("/logon.aspx?ReturnUrl=%2fcheckedout.aspx", response.Headers.Location.OriginalString)
        Assert.DoesNotContain("checked out", response.Content.ReadAsStringAsync().Result)
    End Sub
End Class
