<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class ServerTesterTests

    ''' <summary>
    ''' Samples the pixel at (8, 8) of the tray icon's bitmap, which the tests use to read the
    ''' colour the form gave the tray icon.
    ''' </summary>
    Private Shared Function TrayColour(main As VBPing.ServerTester) As Drawing.Color
        Return main.ntiTrayIcon.Icon.ToBitmap().GetPixel(8, 8)
    End Function

    <Fact>
    Public Sub Start_ShowsSplashThenMainWindow_WritesDefaultsOnce()
        ' Reset without a list empties settings and logs and writes nothing, so start-up has to
        ' create the defaults itself.
        Reset()
        OnForm(
            Sub(main)
                Dim splash = Global.VBPing.My.MyProject.Forms.SplashScreen
                Assert.True(splash.Visible)
                Assert.Equal("Server Tester", splash.lblApplicationTitle.Text)
                Assert.Matches("^Version \(\d+\.\d+\)$", splash.lblVersion.Text)
                Assert.NotEqual("", splash.lblCopyright.Text)
                ' Runs the message loop for 3.5 seconds so the splash screen's timers can tick. By
                ' then the splash must be disposed and the main form fully opaque.
                Pump(3500)
                Assert.True(splash.IsDisposed)
                Assert.Equal(1.0, main.Opacity)

                Dim config = File.ReadAllLines(ConfigPath)
                Assert.Equal(9, config.Length)
                Assert.Equal("timer_interval=""20""", config(1))
                Assert.True(Directory.Exists(Path.Combine(Home, "logs")))
                Assert.Equal({"www.download.com", "www.google.com"},
                             main.pnlDestination.Controls.Cast(Of Control)().Select(Function(c) c.Text))
                Assert.Equal(2, main.pnlStatus.Controls.Count)

                ' Changes both files and then calls CreateFiles again. Existing files must be left
                ' as they are, so defaults are written only when the files are missing.
                File.WriteAllText(ListPath, "localhost")
                File.WriteAllText(ConfigPath, String.Join(vbNewLine, config).Replace("""20""", """5"""))
                main.CreateFiles()
                Assert.Equal("localhost", File.ReadAllText(ListPath))
                Assert.Equal("timer_interval=""5""", File.ReadAllLines(ConfigPath)(1))
            End Sub)
    End Sub

    <Fact>
    Public Sub Ping_OkFillsRow_FailuresWarnThenErrorOnTheFourth()
        ' The blank line between the two hosts is skipped, which leaves two rows. The second
        ' status label is named lblStatus2, so row names count from 1.
        Reset("localhost" & vbNewLine & vbNewLine & "no-such-host.invalid")
        OnForm(
            Sub(main)
                Dim good = main.pnlStatus.Controls(0), bad = main.pnlStatus.Controls(1)
                Assert.Equal("lblStatus2", bad.Name)
                main.btnPing.PerformClick()
                Assert.Equal("127.0.0.1", main.pnlAddress.Controls(0).Text)
                Assert.NotEqual("", main.pnlRoundtripTime.Controls(0).Text)
                ' The status label holds the run of consecutive failures. A reply sets it to 0 on
                ' green, and a first failure sets it to 1 on yellow with a warning balloon.
                Assert.Equal("0", good.Text)
                Assert.Equal(Drawing.Color.Green, good.BackColor)
                Assert.Equal("1", bad.Text)
                Assert.Equal(Drawing.Color.Yellow, bad.BackColor)
                Assert.Equal(ToolTipIcon.Warning, main.ntiTrayIcon.BalloonTipIcon)
                Assert.Equal("Server no-such-host.invalid did not respond.", main.ntiTrayIcon.BalloonTipText)
                Assert.Equal("Errors have occured - please check log files.", main.stbArea2.Text)

                ' The Ping menu item pings like the button, so after this click and the next the
                ' failing host has failed three times and is still yellow.
                main.PingToolStripMenuItem.PerformClick()
                main.btnPing.PerformClick()
                Assert.Equal("3", bad.Text)
                Assert.Equal(Drawing.Color.Yellow, bad.BackColor)
                ' The fourth failure turns the row red, unchecks its include box and raises an
                ' error balloon, while the label stays at 3.
                main.btnPing.PerformClick()
                Assert.Equal("3", bad.Text)
                Assert.Equal(Drawing.Color.Red, bad.BackColor)
                Assert.False(CType(main.pnlInclude.Controls(1), CheckBox).Checked)
                Assert.Equal(ToolTipIcon.Error, main.ntiTrayIcon.BalloonTipIcon)
                Assert.Equal("Server no-such-host.invalid is down!", main.ntiTrayIcon.BalloonTipText)

                ' A fifth round does not ping the excluded row but still logs it as Untested.
                main.btnPing.PerformClick()
                Dim log = TodaysLog()
                ' The day's log keeps one four-line header however many rounds append to it, and
                ' #Fields is the header's last line.
                Assert.StartsWith("#Software: Server Tester", log(0))
                Assert.Equal("#Fields: time destination address roundtriptime status", log(3))
                Assert.Equal(1, log.Count(Function(l) l.StartsWith("#Software")))
                Dim lines = log.Skip(4).ToArray()
                Assert.Equal(10, lines.Length)
                Assert.Matches("^\d\d:\d\d:\d\d localhost 127\.0\.0\.1 \d+ Ok$", lines(0))
                Assert.Matches(" no-such-host\.invalid 0\.0\.0\.0 -1 Warning$", lines(1))
                Assert.EndsWith(" Warning", lines(5))
                Assert.EndsWith(" no-such-host.invalid 0.0.0.0 -1 Error", lines(7))
                Assert.EndsWith(" no-such-host.invalid 0.0.0.0 -1 Untested", lines(9))
            End Sub)
    End Sub

    <Fact>
    Public Sub Ping_SuccessAfterFailuresResetsTheCounter()
        Reset("no-such-host.invalid")
        OnForm(
            Sub(main)
                main.btnPing.PerformClick()
                main.btnPing.PerformClick()
                Assert.Equal("2", main.pnlStatus.Controls(0).Text)
                ' The destination box is read at each ping, so pointing it at a reachable host
                ' makes the next ping succeed and reset the count to 0.
                main.pnlDestination.Controls(0).Text = "localhost"
                main.btnPing.PerformClick()
                Assert.Equal("0", main.pnlStatus.Controls(0).Text)
                Assert.Equal(Drawing.Color.Green, main.pnlStatus.Controls(0).BackColor)
            End Sub)
    End Sub

    <Fact>
    Public Sub MailAlert_RedRowSendsOneMailThroughTheConfiguredServer()
        ' Binding to port 0 lets the system pick a free port. The listener is stopped again so the
        ' SMTP debugging server can bind that port.
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Dim received As New Text.StringBuilder()
        ' The aiosmtpd module, run by python3, prints each message it receives to standard output,
        ' which is collected line by line.
        Dim server As New Process With {.StartInfo = New ProcessStartInfo("/usr/bin/python3", "-u -m aiosmtpd -n -l 127.0.0.1:" & port) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}}
        AddHandler server.OutputDataReceived,
            Sub(s, e)
                ' Output lines arrive on another thread, so appends are serialised under a lock on
                ' the builder.
                SyncLock received
                    received.AppendLine(e.Data)
                End SyncLock
            End Sub
        server.Start()
        server.BeginOutputReadLine()
        Try
            ' Waits up to ten seconds until a TCP connection to the port succeeds, that is, until
            ' the server is listening.
            WaitUntil(Function()
                          Try
                              Using client As New Net.Sockets.TcpClient("127.0.0.1", port)
                              End Using
                              Return True
                          Catch ex As Net.Sockets.SocketException
                              Return False
                          End Try
                      End Function, 10)
            Reset("no-such-host.invalid", mail:="yes", port:=port.ToString())
            OnForm(
                Sub(main)
                    ' Four failed rounds turn the only row red, which is when the alert is sent.
                    For round = 1 To 4
                        main.btnPing.PerformClick()
                    Next
                End Sub)
            ' Sending may finish after the form is gone, so the output is polled for up to ten
            ' seconds for the server's end-of-message marker.
            WaitUntil(Function() received.ToString().Contains("END MESSAGE"), 10)
        Finally
            ' The kill is in Finally so the server never outlives a failing test.
            server.Kill()
        End Try
        Dim mail = received.ToString()
        ' Exactly one MESSAGE FOLLOWS block means one mail for the four rounds. That mail must
        ' carry both a plain-text and an HTML part.
        Assert.Equal(1, Text.RegularExpressions.Regex.Matches(mail, "MESSAGE FOLLOWS").Count)
        Assert.Contains("Subject: Server Down!", mail)
        Assert.Contains("To: ops@example.com", mail)
        Assert.Contains("Importance: high", mail)
        Assert.Contains("Warning, server(s) ""no-such-host.invalid"" are down!", mail)
        Assert.Contains("text/plain", mail)
        Assert.Contains("text/html", mail)
    End Sub

    <Fact>
    Public Sub Timer_StartCountsDownAndPings_StopHalts()
        Reset("localhost", interval:="2")
        OnForm(
            Sub(main)
                ' An interval of 2 seconds gives 2000 ms.
                Assert.Equal(2000, main.tmrPing.Interval)
                main.btnTimed.PerformClick()
                Assert.Equal("Stop", main.btnTimed.Text)
                ' After 1.4 s of the 2 s interval the countdown shows 1 second left. Another 1.2
                ' s, 2.6 s in all, passes the first tick, which pings and logs Ok.
                Pump(1400)
                Assert.Equal("Seconds until next ping: 1", main.stbArea1.Text)
                Pump(1200)
                Assert.Contains(TodaysLog(), Function(l) l.EndsWith(" Ok"))
                ' Stopping disables both timers and clears the countdown text.
                main.btnTimed.PerformClick()
                Assert.False(main.tmrPing.Enabled)
                Assert.False(main.tmrCountDown.Enabled)
                Assert.Equal("", main.stbArea1.Text)

                ' The Start and Stop menu items act like the button and keep its caption in step.
                main.StartToolStripMenuItem.PerformClick()
                Assert.True(main.tmrPing.Enabled)
                Assert.Equal("Stop", main.btnTimed.Text)
                main.StopToolStripMenuItem.PerformClick()
                Assert.False(main.tmrPing.Enabled)
                Assert.Equal("Start", main.btnTimed.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Clear_EmptiesColumnsAndTurnsTrayGreen()
        Reset("localhost" & vbNewLine & "no-such-host.invalid")
        OnForm(
            Sub(main)
                main.btnPing.PerformClick()
                ' One failing host turns the tray yellow. Colours are compared by ARGB because
                ' GetPixel returns unnamed colours, which do not equal named ones such as
                ' Color.Green.
                Assert.Equal(Drawing.Color.FromArgb(255, 255, 255, 0), TrayColour(main))
                ' Clear empties the address and round-trip columns and turns the tray green, but
                ' keeps the failure counts.
                main.ClearToolStripMenuItem.PerformClick()
                Assert.Equal("", main.pnlAddress.Controls(0).Text)
                Assert.Equal("", main.pnlRoundtripTime.Controls(0).Text)
                Assert.Equal(Drawing.Color.FromArgb(255, 0, 128, 0), TrayColour(main))
                Assert.Equal("1", main.pnlStatus.Controls(1).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub EnterInAServersBox_Pings()
        Reset("localhost")
        OnForm(
            Sub(main)
                Dim box = main.pnlDestination.Controls(0)
                ' OnKeyDown is protected, so it is invoked through reflection to simulate Enter in
                ' the destination box, which pings that row.
                GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                    .Invoke(box, {New KeyEventArgs(Keys.Enter)})
                Assert.Equal("127.0.0.1", main.pnlAddress.Controls(0).Text)
                ' The logged line must carry the same round-trip time that the row shows.
                Assert.Contains(TodaysLog(), Function(l) l.EndsWith(" localhost 127.0.0.1 " & main.pnlRoundtripTime.Controls(0).Text & " Ok"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Exit_EndsTheProgram()
        Reset("localhost")
        OnForm(
            Sub(main)
                ' The Exit item must dispose the main form, and OnForm then disposes whatever
                ' forms remain.
                main.ExitToolStripMenuItem.PerformClick()
                Assert.True(main.IsDisposed)
            End Sub)
    End Sub

End Class
