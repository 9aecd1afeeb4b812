''' <summary>
''' The start, Help, About and the version check.
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so Core is initialised before every
    ''' test.
    ''' </summary>
    Sub New()
        Core.Initialise()
    End Sub

    ''' <summary>
    ''' A port on 127.0.0.1 that nothing listens on.
    ''' </summary>
    Private Shared Function ClosedPort() As Integer
        ' Binding to port 0 makes the system pick a free port. Stopping the listener releases that
        ' port, so it is normally closed when used, though another process could take it first.
        Dim listener As New Sockets.TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Return port
    End Function

    Private Shared Sub PointVersionCheckAt(ByVal port As Integer)
        ' This changes the version-check address in the in-memory settings, so later calls to
        ' CheckForNewVersion contact this local port.
        _4eClassCreator.My.MySettings.Default("VersionCheckURL") = "http://127.0.0.1:" & port & "/version.txt"
    End Sub

    <Fact>
    Sub MainMenuStartsTheToolkit()
        PointVersionCheckAt(ClosedPort())
        ' Clearing PowerControls first shows that opening Main fills it again.
        Core.PowerControls = Nothing
        Using menu As New Main
            menu.Show()
            Assert.Equal("4e Power Toolkit v0.2 Beta", menu.Text)
            Assert.Equal(7, Core.PowerControls.Count)
            Assert.Equal(8 + 31, Core.ClassControls.Count)
            Assert.Equal(Core.Application.Version, Core.NewVersion)
        End Using
    End Sub

    <Fact>
    Sub HelpHasTextOnEveryTab()
        Using help As New _4eClassCreator.Help
            For Each page As TabPage In help.tc_Help.TabPages
                ' Single throws if a tab holds no TextBox or more than one, so each tab needs
                ' exactly one.
                Assert.NotEmpty(page.Controls.OfType(Of TextBox).Single.Text)
            Next
            Assert.Contains(".css", help.TextBox2.Text)
            Assert.Contains("0.2 Beta", help.TextBox4.Text)
        End Using
    End Sub

    <Fact>
    Sub AboutShowsNameVersionAndOnlyANewerVersion()
        Core.NewVersion = Core.Application.Version
        Using about As New About
            about.Show()
            Assert.Equal("4e Power Toolkit v0.2 Beta", about.lbl_NameVersion.Text)
            Assert.False(about.lbl_NewVersion.Visible)
        End Using
        ' Any value different from the running version makes the download label visible.
        Core.NewVersion = "0.3 Beta"
        Using about As New About
            about.Show()
            Assert.True(about.lbl_NewVersion.Visible)
            Assert.Equal("v0.3 Beta is available! Click here to download.", about.lbl_NewVersion.Text)
        End Using
    End Sub

    <Fact>
    Sub VersionCheckAsksTheVersionServer()
        Dim port As Integer = ClosedPort()
        Dim server As New HttpListener
        server.Prefixes.Add("http://127.0.0.1:" & port & "/")
        server.Start()
        ' A background task answers one request; Wait rethrows its failures before the listener
        ' stops.
        Dim answer = Threading.Tasks.Task.Run(
            Sub()
                Dim context As HttpListenerContext = server.GetContext()
                Dim body As Byte() = Text.Encoding.UTF8.GetBytes("0.3 Beta" & vbLf)
                context.Response.OutputStream.Write(body, 0, body.Length)
                context.Response.Close()
            End Sub)
        PointVersionCheckAt(port)
        Assert.Equal("0.3 Beta", VersionCheck.CheckForNewVersion())
        answer.Wait()
        server.Stop()
    End Sub

    <Fact>
    Sub VersionCheckWithoutServerGivesTheRunningVersion()
        PointVersionCheckAt(ClosedPort())
        ' With no reply, the check returns the running version.
        Assert.Equal("0.2 Beta", VersionCheck.CheckForNewVersion())
    End Sub

End Class
