''' <summary>
''' Starts the main form as the program does, each test on a thread of its own, so the My.Forms
''' default instances, which are kept per thread, start fresh. settings/ and logs/ beside the
''' start-up path are emptied first, and a server list and settings can be laid down there.
''' </summary>
Friend Module Harness

    Friend ReadOnly Home As String = Application.StartupPath
    Friend ReadOnly ListPath As String = Path.Combine(Home, "settings", "serverlist.txt")
    Friend ReadOnly ConfigPath As String = Path.Combine(Home, "settings", "settings.cfg")

    Friend Sub Reset(Optional servers As String = Nothing, Optional interval As String = "20",
                     Optional choice As String = "seconds", Optional mail As String = "no",
                     Optional port As String = "25")
        For Each folder In {"settings", "logs"}
            If Directory.Exists(Path.Combine(Home, folder)) Then Directory.Delete(Path.Combine(Home, folder), True)
        Next
        If servers Is Nothing Then Return
        Directory.CreateDirectory(Path.Combine(Home, "settings"))
        File.WriteAllText(ListPath, servers)
        File.WriteAllLines(ConfigPath, {"source=""" & ListPath & """", "timer_interval=""" & interval & """",
            "timer_choice=""" & choice & """", "email_error=""" & mail & """", "email_error_to=""ops@example.com""",
            "email_smtp_client=""127.0.0.1""", "email_smtp_port=""" & port & """",
            "email_from_address=""tester@example.com""", "email_from_name=""Server Tester"""})
    End Sub

    Friend Sub OnForm(body As Action(Of VBPing.ServerTester))
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim ui As New Thread(
            Sub()
                Try
                    Dim main = Global.VBPing.My.MyProject.Forms.ServerTester
                    main.Show()
                    body(main)
                Catch ex As Exception
                    failure = ExceptionDispatchInfo.Capture(ex)
                Finally
                    For Each open In Application.OpenForms.Cast(Of Form)().ToList()
                        open.Dispose()
                    Next
                End Try
            End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        If Not ui.Join(60000) Then Throw New TimeoutException("The form still runs after a minute: a message box may wait.")
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>Runs the message loop for a while, so timers tick.</summary>
    Friend Sub Pump(milliseconds As Integer)
        Dim stopAt = DateTime.Now.AddMilliseconds(milliseconds)
        Do While DateTime.Now < stopAt
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Polls the condition every 100 ms until it holds or the seconds are up.</summary>
    Friend Sub WaitUntil(condition As Func(Of Boolean), seconds As Integer)
        Dim stopAt = DateTime.Now.AddSeconds(seconds)
        Do Until condition() OrElse DateTime.Now > stopAt
            Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>
    ''' Calls open, which shows a modal dialog, and runs the step once the dialog is up; what the
    ''' step throws is thrown again after the dialog has closed.
    ''' </summary>
    Friend Sub Modal(open As Action, stepInside As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim wait As New Windows.Forms.Timer With {.Interval = 300}
        AddHandler wait.Tick,
            Sub()
                wait.Stop()
                Try
                    stepInside()
                Catch ex As Exception
                    failure = ExceptionDispatchInfo.Capture(ex)
                    For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                        dialog.Close()
                    Next
                End Try
            End Sub
        wait.Start()
        open()
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    Friend Function TodaysLog() As String()
        Return File.ReadAllLines(Path.Combine(Home, "logs", DateTime.Now.ToString("yyyy-MM-dd") & ".log"))
    End Function

End Module
