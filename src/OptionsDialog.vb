''' <summary>
''' Lets the user view and change the application's settings, filling the controls from
''' ServerTester's getters when the dialog loads. On OK, each setting is formatted as key="value",
''' the settings are joined with ",," and the result is passed to WriteSettings. WriteSettings
''' splits it back into one line per setting and overwrites settings.cfg. ServerTester's timer is
''' then reset, and if the source path changed, its result panels are emptied and rebuilt.
''' </summary>
Public Class OptionsDialog
    Private Sub OptionsDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txtFilePath.Text = ServerTester.GetSource
        txtTimerInterval.Text = ServerTester.GetTimerInterval
        ' Any stored choice other than "seconds" selects minutes.
        If ServerTester.GetTimerChoice = "seconds" Then
            TimerChoice("seconds")
        Else
            TimerChoice("minutes")
        End If
        ' Only the exact value "no" clears the checkbox; anything else, including an empty value,
        ' checks it.
        If ServerTester.GetEmailError = "no" Then
            chkEmailError.Checked = False
        Else
            chkEmailError.Checked = True
        End If
        txtEmailErrorTo.Text = ServerTester.GetEmailErrorTo
        txtSmtpClient.Text = ServerTester.GetEmailClient

        ' CInt throws on a port that is empty or not numeric; the exception is swallowed so the
        ' text box keeps its current text.
        Try : txtSmtpPort.Text = CStr(CInt(ServerTester.GetEmailPort)) : Catch ex As Exception : End Try
        txtEmailFromAddress.Text = ServerTester.GetEmailFromAddress
        txtEmailFromName.Text = ServerTester.GetEmailFromName

    End Sub

    ''' <summary>
    ''' Both radio buttons are set explicitly so exactly one ends up checked.
    ''' </summary>
    Private Sub TimerChoice(ByVal strChoice)
        If strChoice = "seconds" Then
            rdbTimerSeconds.Checked = True
            rdbTimerMinutes.Checked = False
        Else
            rdbTimerSeconds.Checked = False
            rdbTimerMinutes.Checked = True
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Dim tmpTimerChoice As String
        Dim tmpTimerInterval As String
        ' The stored source is kept unformatted here so it can be compared with the text box
        ' before being wrapped as a key line.
        Dim tmpSource As String = ServerTester.GetSource
        Dim tmpForceRebuild As String = "no"

        ' Defaults to the stored interval so that leaving the box blank keeps the current value.
        tmpTimerInterval = "timer_interval=" & Chr(34) & ServerTester.GetTimerInterval & Chr(34)
        tmpTimerChoice = ServerTester.GetTimerChoice

        ' A blank path keeps the stored source; a non-empty path that differs from it sets the
        ' rebuild flag.
        If txtFilePath.Text <> "" Then
            If tmpSource <> txtFilePath.Text Then
                tmpForceRebuild = "yes"
            End If
            tmpSource = "source=" & Chr(34) & txtFilePath.Text & Chr(34)
        Else
            tmpSource = "source=" & Chr(34) & tmpSource & Chr(34)
        End If

        If txtTimerInterval.Text <> "" Then
            tmpTimerInterval = "timer_interval=" & Chr(34) & txtTimerInterval.Text & Chr(34)
        End If

        If rdbTimerSeconds.Checked = True Then
            tmpTimerChoice = "timer_choice=" & Chr(34) & "seconds" & Chr(34)
        Else
            tmpTimerChoice = "timer_choice=" & Chr(34) & "minutes" & Chr(34)
        End If

        Dim tmpEmailError As String
        If chkEmailError.Checked = True Then
            tmpEmailError = "email_error=" & Chr(34) & "yes" & Chr(34)
        Else
            tmpEmailError = "email_error=" & Chr(34) & "no" & Chr(34)
        End If

        Dim tmpEmailErrorTo As String = "email_error_to=" & Chr(34) & txtEmailErrorTo.Text & Chr(34)
        Dim tmpSmtpClient As String = "email_smtp_client=" & Chr(34) & txtSmtpClient.Text & Chr(34)
        Dim tmpSmtpPort As String = "email_smtp_port=" & Chr(34) & txtSmtpPort.Text & Chr(34)
        Dim tmpEmailFromAddress As String = "email_from_address=" & Chr(34) & txtEmailFromAddress.Text & Chr(34)
        Dim tmpEmailFromName As String = "email_from_name=" & Chr(34) & txtEmailFromName.Text & Chr(34)

        ' The ",," separator is what WriteSettings splits on, so a value that itself contains ",,"
        ' would be written as extra lines.
        WriteSettings(tmpSource & ",," & tmpTimerInterval & ",," & tmpTimerChoice & ",," & tmpEmailError & ",," & tmpEmailErrorTo & ",," & tmpSmtpClient & ",," & tmpSmtpPort & ",," & tmpEmailFromAddress & ",," & tmpEmailFromName)

        ServerTester.GetTimerInterval()
        ServerTester.GetTimerChoice()
        ServerTester.SetTimer()

        ' Stopping and restarting a running timer makes the new interval count from now; an idle
        ' timer is left stopped.
        If ServerTester.tmrPing.Enabled = True Then
            ServerTester.tmrPing.Stop()
            ServerTester.tmrCountDown.Stop()

            ServerTester.stbArea1.Text = ""

            ServerTester.tmrPing.Start()
            ServerTester.tmrCountDown.Start()
        End If

        If tmpForceRebuild = "yes" Then
            ' Each panel is emptied by removing its last control until none remain, so
            ' BuildApplication starts from blank panels.
            Do While ServerTester.pnlInclude.Controls.Count <> 0
                ServerTester.pnlInclude.Controls.RemoveAt(ServerTester.pnlInclude.Controls.Count - 1)
            Loop
            Do While ServerTester.pnlDestination.Controls.Count <> 0
                ServerTester.pnlDestination.Controls.RemoveAt(ServerTester.pnlDestination.Controls.Count - 1)
            Loop
            Do While ServerTester.pnlAddress.Controls.Count <> 0
                ServerTester.pnlAddress.Controls.RemoveAt(ServerTester.pnlAddress.Controls.Count - 1)
            Loop
            Do While ServerTester.pnlRoundtripTime.Controls.Count <> 0
                ServerTester.pnlRoundtripTime.Controls.RemoveAt(ServerTester.pnlRoundtripTime.Controls.Count - 1)
            Loop
            Do While ServerTester.pnlStatus.Controls.Count <> 0
                ServerTester.pnlStatus.Controls.RemoveAt(ServerTester.pnlStatus.Controls.Count - 1)
            Loop

            ServerTester.BuildApplication()
        End If

        ' Setting DialogResult lets the caller of ShowDialog tell OK from Cancel.
        DialogResult = Windows.Forms.DialogResult.OK
        Close()


    End Sub

    Public Sub WriteSettings(ByVal Settings)
        Dim aSettings As String()
        ' The path is relative to the executable's folder; WriteAllLines overwrites the file but
        ' throws if the settings folder does not exist.
        Dim strFilePath As String = Application.StartupPath & "\settings\settings.cfg"

        ' The split gives one element per setting, so the file gets one key="value" line each, in
        ' the order OK_Button_Click built them.
        aSettings = Split(Settings, ",,")
        ' Write the array back out
        System.IO.File.WriteAllLines(strFilePath, aSettings)
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()

    End Sub

    ''' <summary>
    ''' FileOk is raised only when the user confirms a file, so cancelling the picker leaves the
    ''' path unchanged.
    ''' </summary>
    Private Sub ofdSelectSource_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ofdSelectSource.FileOk
        txtFilePath.Text = ofdSelectSource.FileName
    End Sub

    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click
        ofdSelectSource.ShowDialog()
    End Sub

  
End Class
