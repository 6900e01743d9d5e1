' Each test serves its update file from 127.0.0.1 and drives the real dialog.
Public Class UpdateWizardTests

    ' Serves each path's bytes on a free port of 127.0.0.1; returns the server's address.
    Private Shared Function Serve(ByVal files As Dictionary(Of String, Byte())) As String
        ' Binding to port 0 makes the system pick a free port; the probe is stopped right away so
        ' that the HttpListener below can take that same port.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim address As String = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim listener As New HttpListener()
        listener.Prefixes.Add(address & "/")
        listener.Start()
        ' The server thread reads the dictionary on every request, so entries added after Serve
        ' returns are still served.
        Dim server As New Thread(Sub()
                                     While True
                                         Dim context = listener.GetContext()
                                         Dim body = files(context.Request.Url.AbsolutePath)
                                         context.Response.ContentLength64 = body.Length
                                         context.Response.OutputStream.Write(body, 0, body.Length)
                                         context.Response.Close()
                                     End While
                                 End Sub)
        ' A background thread does not keep the test process alive once the tests finish.
        server.IsBackground = True
        server.Start()
        Return address
    End Function

    Private Shared Function ServeUpdate(ByVal update As String) As String
        ' The result is the full address of the update file, which is what the wizard expects as
        ' its third argument.
        Return Serve(New Dictionary(Of String, Byte()) From {{"/version.txt", Encoding.UTF8.GetBytes(update)}}) & "/version.txt"
    End Function

    Private Shared Function Open(ByVal currentVersion As String, ByVal address As String) As UpdateWizard
        Dim wizard As New UpdateWizard("My App", currentVersion, address)
        wizard.Show()
        Return wizard
    End Function

    Private Shared Function Find(ByVal wizard As Form, ByVal name As String) As Control
        ' The search covers nested controls because of the True argument, and it takes the first
        ' match, so an unknown name throws IndexOutOfRangeException.
        Return wizard.Controls.Find(name, True)(0)
    End Function

    ' Pumps the dialog's messages until the condition holds (the check sleeps 3 s first, so at
    ' most 15 s), then one second more, so that whatever follows it has run too.
    Private Shared Sub WaitUntil(ByVal condition As Func(Of Boolean))
        Dim watch = Stopwatch.StartNew()
        Dim until As Long = 15000
        While watch.ElapsedMilliseconds < until
            ' While until is still 15000, the condition has not yet held; once it holds, the
            ' deadline moves to one second later. For example, if it first holds at 4200 ms, the
            ' loop ends at 5200 ms.
            If until = 15000 AndAlso condition() Then until = watch.ElapsedMilliseconds + 1000
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    <Fact>
    Public Sub CheckingPanelNamesTheApplicationAndTheVersion()
        ' The served update file has three fields separated by backticks: the offered version, the
        ' release notes and the installer link.
        Dim wizard = Open("1.0.0", ServeUpdate("1.0.0`notes`http://127.0.0.1/setup"))
        Dim text = Find(wizard, "lblCheckUpdateText").Text
        Assert.Contains("My App", text)
        Assert.Contains("1.0.0", text)
        Assert.DoesNotContain("A.K.A.", text)
        wizard.Close()
    End Sub

    <Fact>
    Public Sub SameVersionShowsNoUpdatesAndExitCloses()
        Dim wizard = Open("1.0.0", ServeUpdate("1.0.0`notes`http://127.0.0.1/setup"))
        WaitUntil(Function() Find(wizard, "pnlUpdateUnavailable").Visible)
        Assert.True(Find(wizard, "pnlUpdateUnavailable").Visible)
        Dim exitButton = CType(Find(wizard, "btnCancel"), Button)
        Assert.Equal("Exit", exitButton.Text)
        exitButton.PerformClick()
        Assert.True(wizard.IsDisposed)
    End Sub

    ' Versions are compared as versions where both parse (1.10.0 is newer than 1.9.0), else as text.
    <Theory>
    <InlineData("1.9.0", "1.10.0")>
    <InlineData("10.0-beta", "2.0-beta")>
    Public Sub NewerVersionShowsUpdateAvailableWithItsNotes(ByVal currentVersion As String, ByVal offered As String)
        Dim notes = "First note." & vbCrLf & "Second note."
        Dim wizard = Open(currentVersion, ServeUpdate(offered & "`" & notes & "`http://127.0.0.1/setup"))
        WaitUntil(Function() Find(wizard, "pnlUpdateAvailable").Visible)
        Assert.True(Find(wizard, "pnlUpdateAvailable").Visible)
        ' The notes box is asserted visible only after the check box is ticked.
        CType(Find(wizard, "CheckBox1"), CheckBox).Checked = True
        Assert.True(Find(wizard, "txtReleaseInfo").Visible)
        Assert.Equal(notes, Find(wizard, "txtReleaseInfo").Text)
        wizard.Close()
    End Sub

    <Fact>
    Public Sub StartDownloadsTheInstallerIntoLocalAppDataAndCloses()
        ' The test assembly's own bytes serve as the installer, so the download can be compared
        ' byte for byte.
        Dim installer = File.ReadAllBytes(GetType(UpdateWizardTests).Assembly.Location)
        Dim target = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "My App", "MyApp-110")
        ' Deleting any earlier file ensures that only this run's download can satisfy the final
        ' assertion.
        File.Delete(target)
        Dim files As New Dictionary(Of String, Byte()) From {{"/setup.exe", installer}}
        Dim address = Serve(files)
        ' The update file is added after Serve because its installer link needs the server's
        ' address.
        files("/version.txt") = Encoding.UTF8.GetBytes("1.1.0`notes`" & address & "/setup.exe")
        Dim wizard = Open("1.0.0", address & "/version.txt")
        WaitUntil(Function() Find(wizard, "pnlUpdateAvailable").Visible)
        CType(Find(wizard, "btnNext"), Button).PerformClick()
        WaitUntil(Function() wizard.IsDisposed)
        Assert.True(wizard.IsDisposed)
        Assert.Equal(installer, File.ReadAllBytes(target))
    End Sub

    ' An unreadable update file (""), one without notes and link, or an unreadable installer link
    ' each ends on the Error panel with the failure's message.
    <Theory>
    <InlineData("", False)>
    <InlineData("1.2.0", False)>
    <InlineData("1.2.0`notes`", True)>
    Public Sub FailureShowsTheErrorPanelWithItsMessage(ByVal update As String, ByVal start As Boolean)
        ' Nothing is expected to listen on port 1 of the loopback address, so requests to it fail.
        Dim unreadable = "http://127.0.0.1:1/setup.exe"
        ' Without backticks, "1.2.0" is expected to end with the default IndexOutOfRangeException
        ' message.
        Dim message As String = New IndexOutOfRangeException().Message
        ' Making the same failing request here captures the exact WebException message the wizard
        ' should show, whatever its wording on this machine.
        If update = "" OrElse start Then
            Try
                Call New WebClient().OpenRead(unreadable)
            Catch ex As WebException
                message = ex.Message
            End Try
        End If
        ' With "", the wizard is pointed straight at the unreadable address; with start, the
        ' unreadable address becomes the installer link after "1.2.0`notes`".
        Dim wizard = Open("1.0.0", If(update = "", unreadable, ServeUpdate(update & If(start, unreadable, ""))))
        If start Then
            WaitUntil(Function() Find(wizard, "pnlUpdateAvailable").Visible)
            CType(Find(wizard, "btnNext"), Button).PerformClick()
        End If
        WaitUntil(Function() Find(wizard, "pnlError").Visible)
        Assert.True(Find(wizard, "pnlError").Visible)
        ' The failure must not also be shown as "no updates available".
        Assert.False(Find(wizard, "pnlUpdateUnavailable").Visible)
        Assert.Equal(message, Find(wizard, "TextBox1").Text)
        wizard.Close()
    End Sub

End Class
