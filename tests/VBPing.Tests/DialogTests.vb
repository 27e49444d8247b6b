''' <summary>
''' Drives the Options and About dialogs of the running main form and checks what they leave behind.
''' Each test lays down a server list and settings through Reset and starts the form on its own
''' thread through OnForm. It then opens a dialog through Modal, whose second step runs once the
''' modal dialog is up and reads or edits it through the per-thread My.Forms default instance. After
''' the dialog closes, the test compares the settings file, the ping timer and the row panels with
''' what the dialog should have applied.
''' </summary>
Public Class DialogTests

    Private Const BrowserKey As String = "HKEY_CLASSES_ROOT\htmlfile\shell\open\command"

    <Fact>
    Public Sub Options_OkWritesAllNineLines_AppliesTimer_RebuildsRowsForANewList()
        ' Starting from a 20-second interval and starting the timer before the dialog opens lets
        ' the test see that a new interval reaches a timer that is already running.
        Reset("localhost", interval:="20")
        Dim otherList = Path.Combine(Home, "settings", "other.txt")
        File.WriteAllText(otherList, "127.0.0.1" & vbNewLine & "localhost")
        OnForm(
            Sub(main)
                main.btnTimed.PerformClick()
                Modal(Sub() main.OptionsToolStripMenuItem.PerformClick(),
                    Sub()
                        Dim options = Global.VBPing.My.MyProject.Forms.OptionsDialog
                        ' The dialog must open showing the values Reset wrote, including email off
                        ' and port 25.
                        Assert.Equal(ListPath, options.txtFilePath.Text)
                        Assert.Equal("20", options.txtTimerInterval.Text)
                        Assert.True(options.rdbTimerSeconds.Checked)
                        Assert.False(options.chkEmailError.Checked)
                        Assert.Equal("25", options.txtSmtpPort.Text)
                        options.txtFilePath.Text = otherList
                        options.txtTimerInterval.Text = "3"
                        options.rdbTimerMinutes.Checked = True
                        options.chkEmailError.Checked = True
                        options.txtSmtpPort.Text = "2525"
                        options.OK_Button.PerformClick()
                    End Sub)
                ' OK rewrites all nine keys in a fixed order, changed and unchanged alike, each
                ' value in quotes.
                Assert.Equal({"source=""" & otherList & """", "timer_interval=""3""", "timer_choice=""minutes""",
                              "email_error=""yes""", "email_error_to=""ops@example.com""", "email_smtp_client=""127.0.0.1""",
                              "email_smtp_port=""2525""", "email_from_address=""tester@example.com""",
                              "email_from_name=""Server Tester"""}, File.ReadAllLines(ConfigPath))
                ' An interval of 3 with minutes chosen gives 3 × 60 × 1000 = 180000 ms, and the
                ' timer stays enabled because it was running when the dialog opened.
                Assert.Equal(180000, main.tmrPing.Interval)
                Assert.True(main.tmrPing.Enabled)
                ' Pointing source at a different list rebuilds the rows, with one destination box
                ' and one status label per host.
                Assert.Equal({"127.0.0.1", "localhost"}, main.pnlDestination.Controls.Cast(Of Control)().Select(Function(c) c.Text))
                Assert.Equal(2, main.pnlStatus.Controls.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub Options_OkWithTheSameListKeepsRows_CancelChangesNothing()
        Reset("localhost")
        OnForm(
            Sub(main)
                ' Marks the status label so that a rebuild of the rows, which would reset it,
                ' would show up after OK with the unchanged list.
                main.pnlStatus.Controls(0).Text = "2"
                Modal(Sub() main.OptionsToolStripMenuItem.PerformClick(),
                      Sub() Global.VBPing.My.MyProject.Forms.OptionsDialog.OK_Button.PerformClick())
                Assert.Equal("2", main.pnlStatus.Controls(0).Text)
                ' OK alone does not start the timer, and this test never started it.
                Assert.False(main.tmrPing.Enabled)
                Dim afterOk = File.ReadAllText(ConfigPath)
                Modal(Sub() main.OptionsToolStripMenuItem.PerformClick(),
                    Sub()
                        Dim options = Global.VBPing.My.MyProject.Forms.OptionsDialog
                        options.txtTimerInterval.Text = "99"
                        options.txtFilePath.Text = "elsewhere.txt"
                        options.Cancel_Button.PerformClick()
                    End Sub)
                ' Cancel must leave the file, the timer interval (still 20 s = 20000 ms) and the
                ' rows as they were.
                Assert.Equal(afterOk, File.ReadAllText(ConfigPath))
                Assert.Equal(20000, main.tmrPing.Interval)
                Assert.Equal("localhost", main.pnlDestination.Controls(0).Text)
                Modal(Sub() main.OptionsToolStripMenuItem.PerformClick(),
                    Sub()
                        Dim options = Global.VBPing.My.MyProject.Forms.OptionsDialog
                        options.txtFilePath.Text = ""
                        options.txtTimerInterval.Text = ""
                        options.OK_Button.PerformClick()
                    End Sub)
                ' A blank path and a blank interval on OK are expected to keep the earlier source
                ' and interval, not write empty values.
                Assert.Equal({"source=""" & ListPath & """", "timer_interval=""20"""}, File.ReadAllLines(ConfigPath).Take(2))
            End Sub)
    End Sub

    <Fact>
    Public Sub About_ShowsProductAndVersion_LogoStartsTheRegisteredBrowser()
        ' CodeBase gives the test assembly's location as a URI, and its LocalPath yields the
        ' output folder.
        Dim outputFolder = Path.GetDirectoryName(New Uri(GetType(DialogTests).Assembly.CodeBase).LocalPath)
        Dim stub = Path.Combine(outputFolder, "stub browser", "browser")
        Directory.CreateDirectory(Path.GetDirectoryName(stub))
        ' A stub browser from a stubs folder five levels above the output folder is copied in. It
        ' records the URL it is started with in the file named by STUB_BROWSER_LOG.
        File.Copy(Path.Combine(outputFolder, "..", "..", "..", "..", "..", "stubs", "browser"), stub, True)
        Dim opened = Path.Combine(outputFolder, "opened.txt")
        File.Delete(opened)
        Environment.SetEnvironmentVariable("STUB_BROWSER_LOG", opened)
        ' The current open command for htmlfile is saved and replaced with the stub, so the logo
        ' click starts the stub instead of a real browser.
        Dim previous = Registry.GetValue(BrowserKey, "", Nothing)
        Registry.SetValue(BrowserKey, "", """" & stub & """ ""%1""")
        Try
            Reset("localhost")
            OnForm(
                Sub(main)
                    Modal(Sub() main.AboutToolStripMenuItem.PerformClick(),
                        Sub()
                            Dim about = Global.VBPing.My.MyProject.Forms.About
                            Assert.Equal("Server Tester", about.lblProductName.Text)
                            Assert.Matches("^Version \(\d+\.\d+\)$", about.lblVersion.Text)
                            Assert.NotEqual("", about.RichTextBox1.Text)
                            ' A PictureBox has no PerformClick, so the protected OnClick is
                            ' invoked through reflection to raise the logo's Click event.
                            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                                .Invoke(about.pbxPayPal, {EventArgs.Empty})
                            about.OKButton.PerformClick()
                        End Sub)
                End Sub)
            ' The browser runs as a separate process, so the log file is polled for up to five
            ' seconds after the form has closed.
            WaitUntil(Function() File.Exists(opened), 5)
            Assert.Equal("http://www.sample-site.example", File.ReadAllText(opened).Trim())
        Finally
            ' If there was no earlier value, the whole htmlfile key is removed rather than left
            ' pointing at the stub; otherwise the saved command is written back.
            If previous Is Nothing Then
                Registry.ClassesRoot.DeleteSubKeyTree("htmlfile", False)
            Else
                Registry.SetValue(BrowserKey, "", previous)
            End If
        End Try
    End Sub

End Class
