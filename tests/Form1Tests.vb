' Each test drives Form1 as a user does, against a page served on 127.0.0.1.
Public Class Form1Tests

    ' Answers one request on a free 127.0.0.1 port with html, after delay ms, and returns the address without "http://".
    ' asked, when given, is set once the request has arrived.
    Private Shared Function Serve(ByVal html As String, Optional ByVal delay As Integer = 0, Optional ByVal asked As EventWaitHandle = Nothing) As String
        ' Binding a listener to port 0 makes the system pick a free loopback port; it is stopped
        ' at once so that HttpListener can take the same port.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        ' The thread answers exactly one request: GetContext blocks until the form connects, and
        ' no later request is served.
        Dim t As New Thread(Sub()
                                Dim ctx As HttpListenerContext = listener.GetContext()
                                ' Signalled before the delay, so a test can act while the request
                                ' is in flight and the reply is still held back.
                                If asked IsNot Nothing Then asked.Set()
                                Thread.Sleep(delay)
                                ' Writing to a client that has already closed the connection
                                ' throws; the error is swallowed because an unhandled exception on
                                ' this thread would end the whole test process.
                                Try
                                    Dim body As Byte() = Encoding.ASCII.GetBytes(html)
                                    ctx.Response.OutputStream.Write(body, 0, body.Length)
                                    ctx.Response.Close()
                                Catch
                                End Try
                            End Sub)
        ' Background, so a thread still sleeping or waiting for a request does not keep the test
        ' run alive after the tests finish.
        t.IsBackground = True
        t.Start()
        Return "127.0.0.1:" & port & "/"
    End Function

    Private Shared Function Find(ByVal f As Form, ByVal name As String) As Control
        ' Searching all children finds controls inside containers; indexing the result throws when
        ' no control has that name, so a renamed control fails the test.
        Return f.Controls.Find(name, True)(0)
    End Function

    Private Shared Function Open() As webpagetitle.Form1
        Dim f As New webpagetitle.Form1
        ' Pumping messages once after Show lets load and focus messages run before the test
        ' asserts, such as the focus check on TxtUrl.
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ' The thread that runs Form1's current check.
    Private Shared Function Worker(ByVal f As Form) As Thread
        ' Reads Form1's private instance field Th by reflection, and the Object it returns is
        ' converted to Thread on return. If the field is renamed, GetField returns Nothing and
        ' this throws.
        Return GetType(webpagetitle.Form1).GetField("Th", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)
    End Function

    ' Pumps messages until done holds, for at most ten seconds.
    Private Shared Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim limit As Date = Now.AddSeconds(10)
        While Not done() AndAlso Now < limit
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        ' The condition is checked again after the loop, so a timeout fails the test instead of
        ' returning quietly.
        Assert.True(done())
    End Sub

    ' Once a form called formName opens, keeps the text of its Label1 and its place, and clicks its button.
    ' A form that belongs to another thread than the tests' own is marked so.
    Private Shared Function Answer(ByVal formName As String, ByVal button As String) As Func(Of String)
        ' Shared by the Tick handler and the returned function, and stays Nothing until the dialog
        ' has been seen.
        Dim seen As String = Nothing
        ' A Windows Forms timer ticks through the test thread's message loop, so it fires while
        ' WaitFor pumps or while a modal dialog's own loop runs.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each d As Form In Application.OpenForms
                                   If d.Name = formName AndAlso d.Visible Then
                                       ' Stopped first so that a later tick cannot answer the same
                                       ' dialog twice.
                                       t.Stop()
                                       ' For example, a label "Please enter the URL" on a dialog
                                       ' at (300, 250) gives "Please enter the URL at
                                       ' {X=300,Y=250}". The expected strings in the tests carry
                                       ' no thread suffix.
                                       seen = Find(d, "Label1").Text & " at " & d.Location.ToString() & If(d.InvokeRequired, " off the form's thread", "")
                                       Dim b As Button = Find(d, button)
                                       ' BeginInvoke posts the click to the dialog's own thread,
                                       ' so it works from any thread and lets this handler return
                                       ' before the dialog closes.
                                       d.BeginInvoke(New MethodInvoker(AddressOf b.PerformClick))
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Return Function() seen
    End Function

    Private Shared Sub Check(ByVal f As Form, ByVal url As String, ByVal withEnter As Boolean)
        Find(f, "TxtUrl").Text = url
        If withEnter Then
            ' OnKeyDown is protected, so it is invoked by reflection to raise the text box's
            ' KeyDown handlers as a real Enter key would.
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                .Invoke(Find(f, "TxtUrl"), New Object() {New KeyEventArgs(Keys.Enter)})
        Else
            CType(Find(f, "Button1"), Button).PerformClick()
        End If
        ' The check is over when its thread ends: "Done." is written before its last lines.
        WaitFor(Function() Not Worker(f).IsAlive)
        Assert.Equal("Done.", Find(f, "Label2").Text)
    End Sub

    <Fact>
    Public Sub StartOpensTheMainWindow()
        Dim f As webpagetitle.Form1 = Open()
        Assert.Equal("Meta Tags Checker - Developed By Prisalix Technology", f.Text)
        Assert.True(Find(f, "TxtUrl").Focused)
        Assert.Equal("Enter URL", Find(f, "Label1").Text)
        Assert.Equal("http://", Find(f, "Label3").Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub NameFirstTagsAreShown()
        Dim f As webpagetitle.Form1 = Open()
        ' Uppercase META tags with name before content. The second check below uses lowercase tags
        ' on the same form and expects the earlier values to be replaced.
        Check(f, Serve("<html><head><title>Home</title>" &
            "<META name=""keywords"" content=""red, blue"">" &
            "<META name=""description"" content=""A test page""></head></html>"), False)
        Assert.Equal("Home", Find(f, "lblTitle").Text)
        Assert.Equal("red, blue", Find(f, "txtKeys").Text)
        Assert.Equal("A test page", Find(f, "txtDes").Text)
        Assert.Equal("Start", Find(f, "Button1").Text)
        Check(f, Serve("<title>Low</title><meta name=""keywords"" content=""k"">" &
            "<meta name=""description"" content=""d"">"), False)
        Assert.Equal("k", Find(f, "txtKeys").Text)
        Assert.Equal("d", Find(f, "txtDes").Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub ContentFirstTagsAreShownInEitherOrder()
        Dim f As webpagetitle.Form1 = Open()
        ' Content comes before name, and the names are capitalised. This test drives the Enter key
        ' path instead of the button.
        Check(f, Serve("<title>T</title><meta content=""k1, k2"" name=""Keywords"">" &
            "<meta content=""About k"" name=""Description"">"), True)
        Assert.Equal("k1, k2", Find(f, "txtKeys").Text)
        Assert.Equal("About k", Find(f, "txtDes").Text)
        Check(f, Serve("<title>T</title><meta content=""About d"" name=""Description"">" &
            "<meta content=""d1"" name=""Keywords"">"), True)
        Assert.Equal("d1", Find(f, "txtKeys").Text)
        Assert.Equal("About d", Find(f, "txtDes").Text)
        ' Pages with only one of the two tags, or with another content-first tag.
        Check(f, Serve("<meta content=""Only d"" name=""Description"">"), True)
        ' Both boxes are joined so that one comparison covers them, for example "No KeyWords Found
        ' on the Page!Only d".
        Assert.Equal("No KeyWords Found on the Page!" & "Only d", Find(f, "txtKeys").Text & Find(f, "txtDes").Text)
        Check(f, Serve("<meta content=""Only k"" name=""Keywords"">"), True)
        Assert.Equal("Only k" & "No Description Found On the Page!", Find(f, "txtKeys").Text & Find(f, "txtDes").Text)
        ' An http-equiv tag with content first comes before the description, and only the
        ' description's content is expected in txtDes.
        Check(f, Serve("<meta content=""text/html"" http-equiv=""Content-Type""><META name=""description"" content=""e"">"), True)
        Assert.Equal("e", Find(f, "txtDes").Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub PageWithoutTagsSaysSo()
        Dim f As webpagetitle.Form1 = Open()
        Check(f, Serve("<html><body>plain</body></html>"), False)
        Assert.Equal("No Title Found on the Page!", Find(f, "lblTitle").Text)
        Assert.Equal("No KeyWords Found on the Page!", Find(f, "txtKeys").Text)
        Assert.Equal("No Description Found On the Page!", Find(f, "txtDes").Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub EmptyUrlAsksForOne()
        Dim f As webpagetitle.Form1 = Open()
        ' Answer is set up before the click because the test reads seen() right after the click
        ' without waiting, so the dialog must already have been shown and closed.
        Dim seen As Func(Of String) = Answer("FrmUrl", "Button1")
        CType(Find(f, "Button1"), Button).PerformClick()
        ' The dialog is expected 200 pixels right of and below the form's corner: a form at (100,
        ' 50) gives {X=300,Y=250}.
        Assert.Equal("Please enter the URL at " & New Point(f.Left + 200, f.Top + 200).ToString(), seen())
        f.Dispose()
    End Sub

    <Fact>
    Public Sub FailuresAreReported()
        Dim f As webpagetitle.Form1 = Open()
        ' An unresolvable host and a string with spaces are both expected to bring up the same
        ' failure dialog.
        For Each url As String In {"nosuchhost.invalid", "no such host"}
            Dim seen As Func(Of String) = Answer("FrmUrl", "Button1")
            Find(f, "TxtUrl").Text = url
            CType(Find(f, "Button1"), Button).PerformClick()
            ' Polled here, because this dialog comes up only after the click has returned and the
            ' check is under way.
            WaitFor(Function() seen() IsNot Nothing)
            Assert.Equal("Invalid URL or Connection Failed at " & New Point(f.Left + 200, f.Top + 200).ToString(), seen())
            WaitFor(Function() Not Worker(f).IsAlive)
            Assert.Equal("Start", Find(f, "Button1").Text)
        Next
        ' A refused connection ends the check and says so.
        Find(f, "TxtUrl").Text = "127.0.0.1:1/"
        CType(Find(f, "Button1"), Button).PerformClick()
        WaitFor(Function() Not Worker(f).IsAlive)
        Assert.Equal("Start", Find(f, "Button1").Text)
        Assert.False(Find(f, "PictureBox1").Visible)
        Assert.Equal("Request Failed.", Find(f, "Label2").Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub StopEndsARunningCheck()
        Dim f As webpagetitle.Form1 = Open()
        Dim asked As New ManualResetEvent(False)
        ' The reply is held for 30 seconds, well past WaitFor's 10 second limit, so the worker
        ' ending in time shows that Stop ended it.
        Find(f, "TxtUrl").Text = Serve("<title>Late</title>", 30000, asked)
        CType(Find(f, "Button1"), Button).PerformClick()
        Assert.Equal("Stop", Find(f, "Button1").Text)
        ' Stopped while the page is loading.
        WaitFor(Function() asked.WaitOne(0))
        CType(Find(f, "Button1"), Button).PerformClick()
        Assert.Equal("Start", Find(f, "Button1").Text)
        Assert.False(Find(f, "Label2").Visible)
        ' The stopped check ends at once, long before the slow page arrives, and leaves the boxes empty.
        WaitFor(Function() Not Worker(f).IsAlive)
        Assert.Equal("", Find(f, "lblTitle").Text & Find(f, "txtKeys").Text & Find(f, "txtDes").Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub AboutUsShowsTheProgram()
        Dim f As webpagetitle.Form1 = Open()
        Dim seen As Func(Of String) = Answer("about", "Button1")
        ' The first item of the form's main menu is expected to open the about window.
        f.Menu.MenuItems(0).PerformClick()
        Assert.Equal("Meta Tags Checker at " & New Point(f.Left + 135, f.Top + 70).ToString(), seen())
        f.Dispose()
    End Sub

    <Fact>
    Public Sub ClosingAsksAndNoKeepsTheWindow()
        Dim f As webpagetitle.Form1 = Open()
        ' Form2's Button2 closes only Form2, while its Button1 calls End, which would end the
        ' whole test process.
        Dim seen As Func(Of String) = Answer("Form2", "Button2")
        f.Close()
        Assert.Equal("Are U Sure to Exit? at " & New Point(f.Left + 200, f.Top + 200).ToString(), seen())
        ' The main form is expected to survive Close after the answer, still undisposed and
        ' visible.
        Assert.False(f.IsDisposed)
        Assert.True(f.Visible)
        f.Dispose()
    End Sub

End Class
