' This form loads a list of host names from a file named in a settings file, builds one row of
' controls per host, and pings each checked host when the Ping button is clicked, when Enter is
' pressed in a host box, from the tray menu, or on a repeating timer. On load, CreateFiles writes
' any missing defaults first, and then BuildApplication reads the list and sets the ping interval,
' so the files must exist before any settings getter runs. Each getter rereads settings.cfg and
' picks its value by line position, so the line order is the file's contract. Controls in the same
' row share a numeric name suffix across five panels, and btnPing_Click matches them by that
' suffix. It keeps a count of consecutive failures in each status label, appends one line per row
' to a daily log, updates the tray icon and balloon, and may send a mail through MailUser.
Imports System.IO
Imports System.Net.Mail
Imports System.Net.NetworkInformation

Public Class ServerTester

    ''' <summary>
    ''' The form stays loaded but invisible behind the splash while its rows are built, and
    ''' tmrSplash shows it again after 3000 ms.
    ''' </summary>
    Private Sub PingApplication_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'SPLASH SCREEN
        Me.Opacity = 0
        SplashScreen.Show()
        tmrSplash.Interval = 3000
        tmrSplash.Start()
        Me.Icon = My.Resources.ping_blue

        ' CreateFiles must run first, because BuildApplication reads settings.cfg and the server
        ' list and throws if either is missing.
        Call CreateFiles()
        Call BuildApplication()


    End Sub
    ''' <summary>
    ''' Stopping the timer here makes this a one-shot handler, so the splash is closed only once.
    ''' </summary>
    Private Sub tmrSplash_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrSplash.Tick
        SplashScreen.Close()
        Me.Opacity = 100
        tmrSplash.Stop()
    End Sub
    ''' <summary>
    ''' Creates only what is missing and never overwrites an existing settings file or server list,
    ''' so user edits survive restarts.
    ''' </summary>
    Public Sub CreateFiles()

        ' CHECK FOR SETTINGS DIRECTORY & FILE

        If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\settings\") = False Then
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath & "\settings\")
        End If

        Dim strFileContents As String
        Dim strEmailError As String
        Dim strEmailErrorTo As String
        Dim strEmailClient As String
        Dim strTimerInterval As String
        Dim strTimerChoice As String
        Dim strEmailPort As String
        Dim strEmailFromAddress As String
        Dim strEmailFromName As String
        Dim strSource As String
        Dim strServerList As String


        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\settings\settings.cfg") = False Then

            ' The path is wrapped in literal double quotes, and GetSource strips them again, so a
            ' path with spaces stays on one line intact.
            strSource = "source=" & """" & Application.StartupPath & "\settings\serverlist.txt" & """"
            strTimerInterval = "timer_interval=""20"""
            strTimerChoice = "timer_choice=""seconds"""
            strEmailError = "email_error=""no"""
            strEmailErrorTo = "email_error_to=""me@me.com"""
            strEmailClient = "email_smtp_client=""servername"""
            strEmailPort = "email_smtp_port=""25"""
            strEmailFromAddress = "email_from_address=""me@me.com"""
            strEmailFromName = "email_from_name=""Server Tester"""

            ' The lines are joined with vbNewLine and no trailing newline, so ReadAllLines returns
            ' exactly nine entries.
            strFileContents = strSource & vbNewLine & strTimerInterval & vbNewLine & strTimerChoice & vbNewLine & strEmailError & vbNewLine & strEmailErrorTo & vbNewLine & strEmailClient & vbNewLine & strEmailPort & vbNewLine & _
            strEmailFromAddress & vbNewLine & strEmailFromName

            My.Computer.FileSystem.WriteAllText( _
                Application.StartupPath & "\settings\settings.cfg", _
                strFileContents, False)
        End If
        ' This default list is created only at the startup path, so a settings file whose source
        ' points elsewhere still needs that file to exist.
        If My.Computer.FileSystem.FileExists(Application.StartupPath & "\settings\serverlist.txt") = False Then
            strServerList = "www.download.com" & vbNewLine & "www.google.com"
            My.Computer.FileSystem.WriteAllText( _
                Application.StartupPath & "\settings\serverlist.txt", _
                strServerList, True)
        End If
        ' btnPing_Click writes one log file per day into this folder.
        If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\logs\") = False Then
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath & "\logs\")
        End If

    End Sub
    ''' <summary>
    ''' Adds one row per non-blank line of the server list. Each row has a checkbox, a host textbox,
    ''' address and round-trip labels and a status label, all placed at the same vertical offset in
    ''' their own panels and named with the line index i as suffix. Blank lines consume an index but
    ''' get no row, so suffixes can have gaps, and every later lookup matches by suffix rather than
    ''' by position.
    ''' </summary>
    Public Sub BuildApplication()

        '********************************************
        '****** CREATES THE NEEDED TEXTBOXES ********
        '********************************************

        Dim arrayServers As Array
        arrayServers = GetServers()

        ' Only the interval is set here; tmrPing is not started until Start is chosen from the
        ' button or the menu.
        Call SetTimer()

        Dim i As Integer

        ' Destination textboxes take tab indexes 7, 8, 9 and so on, in row order.
        Dim intTabIndex As Integer = 7

        ' Starting at -22 with a spacing of 22 puts the first row at y=0, and each row then moves
        ' down by row height plus 4, so the rows sit at 0, 24, 48.
        Dim intTopLocation As Integer = -22
        Dim intLeftLocation As Integer = 0
        Dim intFormHeight As Integer = 500
        Dim intFormWidth As Integer = 500
        Dim intComputerSpacing As Integer = 22
        Dim intTop As Integer = 8
        Dim intRowHeight As Integer = 20
        Dim intCheckBoxLabelHeight As Integer = 2
        Dim intStatusBarHeight As Integer = 24

        ' For an empty server file UBound is -1, so no rows are built.
        For i = 0 To UBound(arrayServers)

            ' A blank line, such as a trailing empty line, is skipped here, but its index is still
            ' used up.
            If arrayServers(i) <> "" Then

                ' INCLUDE CHECKBOX
                Dim chkInclude As New CheckBox
                chkInclude.Location = New Point(intLeftLocation, intTopLocation + intComputerSpacing)
                chkInclude.Size = New Size(15, 20)
                ' Stripping the prefix "chkInclude" from this name gives the suffix btnPing_Click
                ' compares against the textbox suffix.
                chkInclude.Name = "chkInclude" & i
                ' Every row built by this loop starts checked, so every listed server is pinged
                ' until a row is unchecked.
                If i <> UBound(arrayServers) + 1 Then
                    chkInclude.Checked = True
                End If

                Me.pnlInclude.Controls.Add(chkInclude)

                ' DESTINATION SERVER
                Dim txtDestination As New TextBox
                txtDestination.Location = New Point(intLeftLocation, intTopLocation + intComputerSpacing)
                txtDestination.Size = New Size(130, 20)
                If i <> UBound(arrayServers) + 1 Then
                    txtDestination.Text = arrayServers(i)
                End If
                txtDestination.Name = "txtDestination" & i
                ' Enter in any host box runs a full pass over all rows, not only the row that was
                ' edited.
                AddHandler txtDestination.KeyDown, AddressOf txtDestination_KeyDown
                txtDestination.TabIndex = intTabIndex
                intTabIndex = intTabIndex + 1

                Me.pnlDestination.Controls.Add(txtDestination)

                ' ADDRESS
                Dim lblAddress As New Label
                lblAddress.Location = New Point(intLeftLocation, intTopLocation + intComputerSpacing)
                lblAddress.Size = New Size(100, 20)
                lblAddress.BorderStyle = BorderStyle.Fixed3D
                lblAddress.Name = "lblAddress" & i

                Me.pnlAddress.Controls.Add(lblAddress)

                ' ROUND TRIP TIME
                Dim lblRoundtripTime As New Label
                lblRoundtripTime.Location = New Point(intLeftLocation, intTopLocation + intComputerSpacing)
                lblRoundtripTime.Size = New Size(100, 20)
                lblRoundtripTime.BorderStyle = BorderStyle.Fixed3D
                lblRoundtripTime.Name = "lblRoundtripTime" & i

                Me.pnlRoundtripTime.Controls.Add(lblRoundtripTime)

                ' STATUS LABEL
                Dim lblStatus As New Label
                lblStatus.Location = New Point(intLeftLocation, intTopLocation + intComputerSpacing)
                lblStatus.Size = New Size(100, 20)
                lblStatus.BorderStyle = BorderStyle.None
                lblStatus.Name = "lblStatus" & i
                ' The text is the consecutive-failure counter that btnPing_Click parses with
                ' Convert.ToInt32, so it must stay numeric; the matching fore and back colours
                ' hide the number.
                lblStatus.Text = "0"
                lblStatus.TextAlign = ContentAlignment.TopCenter
                lblStatus.ForeColor = Color.Green
                lblStatus.BackColor = Color.Green

                Me.pnlStatus.Controls.Add(lblStatus)


                ' The offset moves on only for rows actually built, so blank lines leave no visual
                ' gap.
                intTopLocation = intTopLocation + intRowHeight + 4
            End If
        Next

        ' Height counts every line of the list, blank ones included. For two servers: 8*2 + 24 +
        ' 2*2 + 20 + 2*24 + 75 = 187.
        intFormHeight = ((intTop * 2) + intStatusBarHeight + (intCheckBoxLabelHeight * 2) + (intRowHeight) + ((UBound(arrayServers) + 1) * (intRowHeight + 4)) + 75)

        ' The fixed part adds up to 139, and each line adds 24, so a list of 20 or more lines
        ' reaches 619 and is clamped to 600. The width grows to 525 at the same time.
        If intFormHeight > 600 Then intFormHeight = 600 : intFormWidth = 525

        Me.Size = New Size(intFormWidth, intFormHeight)
        ' The panel is kept 115 smaller than the form, 72 for the two-server example, and its
        ' maximum is set to the same size.
        Me.pnlComplete.MaximumSize = New Size(505, intFormHeight - 115)
        Me.pnlComplete.Size = New Size(505, intFormHeight - 115)
        Me.ntiTrayIcon.Icon = My.Resources.green

    End Sub
    Public Function GetSource()
        ' GETS THE VARIABLES FOR THE CONFIGURATION
        Dim readConfig() As String = IO.File.ReadAllLines(Application.StartupPath & "\settings\settings.cfg")

        Dim strSourceLine As String = readConfig(0)
        Dim strSourceVariable As String

        strSourceVariable = Replace(strSourceLine, "source=", "")
        strSourceVariable = Replace(strSourceVariable, """", "")

        GetSource = strSourceVariable

    End Function
    ''' <summary>
    ''' Returns every line of the file named by the source setting, blank lines included.
    ''' BuildApplication skips the blank ones.
    ''' </summary>
    Public Function GetServers()

        GetServers = IO.File.ReadAllLines(GetSource)

    End Function
    ''' <summary>
    ''' Any choice other than exactly "seconds" counts as minutes. The interval string is converted
    ''' to Integer on assignment, so "20" gives 20000 ms in seconds mode or 1200000 ms in minutes
    ''' mode; a non-numeric value throws here.
    ''' </summary>
    Public Sub SetTimer()

        Dim intTimerInterval As Integer = GetTimerInterval()
        Dim strTimerChoice As String = GetTimerChoice()

        If strTimerChoice = "seconds" Then
            tmrPing.Interval = intTimerInterval * 1000
        Else
            tmrPing.Interval = intTimerInterval * 1000 * 60
        End If

    End Sub
    Public Function GetTimerChoice()
        ' GETS THE VARIABLES FOR THE CONFIGURATION
        Dim readConfig() As String = IO.File.ReadAllLines(Application.StartupPath & "\settings\settings.cfg")

        Dim strSourceLine As String = readConfig(2)
        Dim strSourceVariable As String

        strSourceVariable = Replace(strSourceLine, "timer_choice=", "")
        strSourceVariable = Replace(strSourceVariable, """", "")

        GetTimerChoice = strSourceVariable

    End Function
    Public Function GetTimerInterval()
        ' GETS THE VARIABLES FOR THE CONFIGURATION
        Dim readConfig() As String = IO.File.ReadAllLines(Application.StartupPath & "\settings\settings.cfg")

        Dim strSourceLine As String = readConfig(1)
        Dim strSourceVariable As String

        strSourceVariable = Replace(strSourceLine, "timer_interval=", "")
        strSourceVariable = Replace(strSourceVariable, """", "")

        GetTimerInterval = strSourceVariable

    End Function
    Public Function GetEmailError()
        ' GETS THE VARIABLES FOR THE CONFIGURATION
        Dim readConfig() As String = IO.File.ReadAllLines(Application.StartupPath & "\settings\settings.cfg")

        Dim strSourceLine As String = readConfig(3)
        Dim strSourceVariable As String

        strSourceVariable = Replace(strSourceLine, "email_error=", "")
        strSourceVariable = Replace(strSourceVariable, """", "")

        GetEmailError = strSourceVariable

    End Function
    Public Function GetEmailErrorTo()
        ' GETS THE VARIABLES FOR THE CONFIGURATION
        Dim readConfig() As String = IO.File.ReadAllLines(Application.StartupPath & "\settings\settings.cfg")

        Dim strSourceLine As String = readConfig(4)
        Dim strSourceVariable As String

        strSourceVariable = Replace(strSourceLine, "email_error_to=", "")
        strSourceVariable = Replace(strSourceVariable, """", "")

        GetEmailErrorTo = strSourceVariable

    End Function
    Public Function GetEmailClient()
        ' GETS THE VARIABLES FOR THE CONFIGURATION
        Dim readConfig() As String = IO.File.ReadAllLines(Application.StartupPath & "\settings\settings.cfg")

        Dim strSourceLine As String = readConfig(5)
        Dim strSourceVariable As String

        strSourceVariable = Replace(strSourceLine, "email_smtp_client=", "")
        strSourceVariable = Replace(strSourceVariable, """", "")

        GetEmailClient = strSourceVariable

    End Function
    Public Function GetEmailPort()
        ' GETS THE VARIABLES FOR THE CONFIGURATION
        Dim readConfig() As String = IO.File.ReadAllLines(Application.StartupPath & "\settings\settings.cfg")

        Dim strSourceLine As String = readConfig(6)
        Dim strSourceVariable As String

        strSourceVariable = Replace(strSourceLine, "email_smtp_port=", "")
        strSourceVariable = Replace(strSourceVariable, """", "")

        GetEmailPort = strSourceVariable

    End Function
    Public Function GetEmailFromAddress()
        ' GETS THE VARIABLES FOR THE CONFIGURATION
        Dim readConfig() As String = IO.File.ReadAllLines(Application.StartupPath & "\settings\settings.cfg")

        Dim strSourceLine As String = readConfig(7)
        Dim strSourceVariable As String

        strSourceVariable = Replace(strSourceLine, "email_from_address=", "")
        strSourceVariable = Replace(strSourceVariable, """", "")

        GetEmailFromAddress = strSourceVariable

    End Function
    Public Function GetEmailFromName()
        ' GETS THE VARIABLES FOR THE CONFIGURATION
        Dim readConfig() As String = IO.File.ReadAllLines(Application.StartupPath & "\settings\settings.cfg")

        Dim strSourceLine As String = readConfig(8)
        Dim strSourceVariable As String

        strSourceVariable = Replace(strSourceLine, "email_from_name=", "")
        strSourceVariable = Replace(strSourceVariable, """", "")

        GetEmailFromName = strSourceVariable

    End Function

    ''' <summary>
    ''' Runs one pass over every row in pnlDestination. Checked rows are pinged one after another on
    ''' the UI thread, so the form waits for each reply or timeout. Every row, checked or not, gets
    ''' one log line. pingFailedServers and pingImageError build up across the rows and decide the
    ''' tray icon and balloon after the loop.
    ''' </summary>
    Private Sub btnPing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPing.Click

        ' HOUSEKEEPING
        Dim currentStatus As Integer
        Dim pingFailedServers As String = ""
        Dim pingImageError As String = ""
        Dim pingSeparator As String

        '*************************************
        '*********** RUN PING'S **************
        '*************************************
        For Each destination As Control In Me.pnlDestination.Controls

            ' HOUSEKEEPING
            Dim pingServer As String = destination.Text
            ' These defaults are what a row that is unchecked, or that failed, writes to the log.
            Dim pingAddress As String = "0.0.0.0"
            ' The Integer -1 is stored as the text "-1", which goes into the log's round-trip
            ' field when there was no reply.
            Dim pingRoundtripTime As String = -1
            ' Result codes map to log words at the Select below: 1 Untested, 2 Ok, 3 Warning, 4
            ' Error.
            Dim pingResult As Integer = 1
            Dim pingElementName As String
            Dim pingProblem As String = ""
            Dim lblAddress As String
            Dim lblRoundtripTime As String
            Dim lblStatus As String
            Dim pingYear As String
            Dim pingMonth As String
            Dim pingDay As String
            Dim pingDate As String
            Dim resultText As String = ""

            ' CHECKBOX VALIDATION
            pingElementName = destination.Name
            ' Leaves only the row suffix, such as "3" from "txtDestination3", which each inner
            ' loop compares with its own stripped name.
            pingElementName = Replace(pingElementName, "txtDestination", "")
            pingProblem = ""
            ' Each inner loop scans a whole panel to find the one control with the matching
            ' suffix, so the work per pass grows with the square of the row count.
            For Each chkcheck As CheckBox In pnlInclude.Controls
                Dim compName As String = chkcheck.Name
                compName = Replace(compName, "chkInclude", "")
                If compName = pingElementName Then
                    If chkcheck.Checked Then

                        ' PING SERVERS
                        Try

                            Dim ping As Ping = New Ping
                            ' An exception, from Send or from reading the reply, marks the row as
                            ' a problem, and so does a reply whose Status is not Success.
                            Dim pingReply As PingReply = ping.Send(destination.Text)
                            ' The reply is read only after the Ping object is disposed, so
                            ' everything used below must come from pingReply.
                            ping.Dispose()
                            If pingReply.Status <> IPStatus.Success Then Throw New PingException(pingReply.Status.ToString)
                            ' BUILD ADDRESS COMPUTER ID
                            For Each destinationResult As Control In pnlAddress.Controls
                                lblAddress = destinationResult.Name
                                lblAddress = Replace(lblAddress, "lblAddress", "")
                                If lblAddress = pingElementName Then
                                    destinationResult.Text = pingReply.Address.ToString
                                    pingAddress = pingReply.Address.ToString
                                End If
                            Next

                            ' BUILD ROUND TRIP TIME
                            For Each destinationResult As Control In pnlRoundtripTime.Controls
                                lblRoundtripTime = destinationResult.Name
                                lblRoundtripTime = Replace(lblRoundtripTime, "lblRoundtripTime", "")
                                If lblRoundtripTime = pingElementName Then
                                    ' RoundtripTime is in milliseconds; the same number is shown
                                    ' in the label and written to the log.
                                    destinationResult.Text = pingReply.RoundtripTime
                                    pingRoundtripTime = pingReply.RoundtripTime
                                End If
                            Next

                        Catch ex As Exception
                            pingProblem = "Problem"
                        End Try

                        ' BUILD STATUS
                        For Each destinationResult As Control In pnlStatus.Controls
                            lblStatus = destinationResult.Name
                            lblStatus = Replace(lblStatus, "lblStatus", "")
                            If lblStatus = pingElementName Then
                                ' Reads the counter that the previous pass left in the label,
                                ' starting at "0" from BuildApplication.
                                currentStatus = Convert.ToInt32(destinationResult.Text)
                                If pingProblem = "Problem" Then
                                    ' Failed servers build up in pingFailedServers as a
                                    ' comma-separated list. Later, the presence of a comma chooses
                                    ' between the singular and plural wording.
                                    If pingFailedServers = "" Then
                                        pingSeparator = ""
                                    Else
                                        pingSeparator = ","
                                    End If

                                    ' The status text is a consecutive-failure counter. Failures
                                    ' one to three turn the row yellow and raise it to 3. The
                                    ' fourth failure in a row finds 3 already, leaves it there,
                                    ' and turns the row red. A single success resets it to 0.
                                    If currentStatus < 3 Then
                                        destinationResult.BackColor = Color.Yellow
                                        destinationResult.ForeColor = Color.Black
                                        currentStatus += 1
                                        destinationResult.Text = currentStatus
                                        pingImageError = "Warning"
                                        pingFailedServers = pingFailedServers & pingSeparator & destination.Text
                                        ' When timed pinging is running, the two calls stop and
                                        ' then restart tmrPing and tmrCountDown. This restarts the
                                        ' full interval from now and clears the countdown text.
                                        If btnTimed.Text = "Stop" Then
                                            btnTimed.Text = "Stop"
                                            Call btnTimed_Click(sender, e)
                                            btnTimed.Text = "Start"
                                            Call btnTimed_Click(sender, e)
                                        End If
                                        pingResult = 3
                                    Else
                                        ' The counter is written back unchanged at 3, so only a
                                        ' success returns the row to green.
                                        destinationResult.Text = currentStatus
                                        destinationResult.BackColor = Color.Red
                                        destinationResult.ForeColor = Color.Red
                                        pingFailedServers = pingFailedServers & pingSeparator & destination.Text
                                        pingImageError = "Error"

                                        ' UNCHECK THE BOX UP TOP


                                        For Each chkReset As CheckBox In pnlInclude.Controls
                                            ' An unchecked row is skipped by later passes and
                                            ' logged as Untested until it is checked again. Its
                                            ' counter stays at 3, so the first failure after it is
                                            ' checked again goes straight to red.
                                            Dim resetBox As String = Replace(chkReset.Name, "chkInclude", "")
                                            If resetBox = pingElementName Then
                                                chkReset.Checked = False
                                            End If
                                        Next

                                        If btnTimed.Text = "Stop" Then
                                            btnTimed.Text = "Stop"
                                            Call btnTimed_Click(sender, e)
                                            btnTimed.Text = "Start"
                                            Call btnTimed_Click(sender, e)
                                        End If

                                        ' Mail is sent once for each row that turns red, and each
                                        ' mail lists the rows that failed earlier in this pass,
                                        ' yellow or red, together with this one, but none from
                                        ' later rows.
                                        If GetEmailError() = "yes" Then

                                            Dim ServerPlural As String = "Server"
                                            ' InStr returns the position of the first comma, and
                                            ' any non-zero position counts as True, so two or more
                                            ' names choose the plural.
                                            If InStr(pingFailedServers, ",") Then
                                                ServerPlural = "Servers"
                                            End If

                                            Dim strSubject As String = ServerPlural & " Down!"
                                            Dim strMessage As String = "Warning, server(s) " & """" & pingFailedServers & """" & " are down!"

                                            ' Priority 3 maps to MailPriority.High in MailUser.
                                            Call MailUser(strSubject, strMessage, 3)
                                        End If

                                        pingResult = 4
                                    End If

                                Else
                                    ' One success clears the count, so a later failure starts
                                    ' again at yellow.
                                    currentStatus = 0
                                    destinationResult.Text = currentStatus
                                    destinationResult.BackColor = Color.Green
                                    destinationResult.ForeColor = Color.Green
                                    pingResult = 2
                                End If
                            End If
                        Next
                    End If
                End If
            Next

            ' BUILD DOC PRIOR TO ENTRY
            pingYear = Year(Now())

            ' Month and day are padded to two digits, so March 5 gives a name such as 2xxx-03-05,
            ' which sorts in date order.
            pingMonth = Month(Now())
            If Len(pingMonth) = 1 Then
                pingMonth = "0" & pingMonth
            End If

            pingDay = DateAndTime.Day(Now())
            If Len(pingDay) = 1 Then
                pingDay = "0" & pingDay
            End If

            pingDate = pingYear & "-" & pingMonth & "-" & pingDay

            resultText = ""

            ' ADD HEADER TO EACH FILE IF IT DOESNT EXIST
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\logs\" & pingDate & ".log") = False Then
                resultText = "#Software: Server Tester" & vbNewLine
                resultText = resultText & "#Version: 1.0" & vbNewLine
                resultText = resultText & "#Date: " & pingDate & " " & TimeString & vbNewLine
                resultText = resultText & "#Fields: time destination address roundtriptime status" & vbNewLine
            End If

            ' BUILD STATUS FOR LOGS
            Dim strError As String = ""
            ' A checked row whose suffix finds no status label keeps code 1 and is logged as
            ' Untested.
            Select Case pingResult
                Case 1
                    strError = "Untested"
                Case 2
                    strError = "Ok"
                Case 3
                    strError = "Warning"
                Case 4
                    strError = "Error"
            End Select

            ' RECORD THE LOGS
            Dim logLine As String = resultText & TimeString & " " & pingServer & " " & pingAddress & " " & pingRoundtripTime & " " & strError
            ' True appends, so each pass adds lines to the day's file.
            My.Computer.FileSystem.WriteAllText( _
                Application.StartupPath & "\logs\" & pingDate & ".log", _
                logLine & vbNewLine, True)

        Next

        ' UPDATE STATUS BAR
        If pingImageError = "Error" Then
            ntiTrayIcon.Icon = My.Resources.red

            If InStr(pingFailedServers, ",") = 0 Then
                ntiTrayIcon.BalloonTipText = "Server " & pingFailedServers & " is down!"
            Else
                ntiTrayIcon.BalloonTipText = "Servers " & pingFailedServers & " are down!"
            End If

            ntiTrayIcon.BalloonTipIcon = ToolTipIcon.Error
            ntiTrayIcon.ShowBalloonTip(10000)

            ' stbArea2 is not cleared by later successful passes, so this message stays until
            ' something else sets it.
            stbArea2.Text = "Errors have occured - please check log files."


        ElseIf pingImageError = "Warning" Then
            ntiTrayIcon.Icon = My.Resources.yellow

            If InStr(pingFailedServers, ",") = 0 Then
                ntiTrayIcon.BalloonTipText = "Server " & pingFailedServers & " did not respond."
            Else
                ntiTrayIcon.BalloonTipText = "Servers " & pingFailedServers & " did not respond."
            End If


            stbArea2.Text = "Errors have occured - please check log files."
            ntiTrayIcon.BalloonTipIcon = ToolTipIcon.Warning
            ntiTrayIcon.ShowBalloonTip(10000)

        ElseIf ntiTrayIcon.BalloonTipIcon <> ToolTipIcon.Error Then
            ntiTrayIcon.Icon = My.Resources.green
        End If

    End Sub
    ''' <summary>
    ''' Builds a message with plain-text and HTML alternate views of the same text. Recipient,
    ''' sender, SMTP host and port are read again from settings.cfg on each call. A failure inside
    ''' Send is shown in a message box instead of being raised, and the ping pass resumes once the
    ''' box is closed.
    ''' </summary>
    Private Sub MailUser(ByVal strSubject, ByVal strMessage, ByVal intPriority)

        Dim footer As String
        Dim htmlfooter As String
        Dim htmlbody As String
        Dim textbody As String
        Dim smtpClient As SmtpClient
        Dim htmlview As AlternateView
        Dim textview As AlternateView

        Dim emailMessage As New MailMessage()

        emailMessage.To.Add(GetEmailErrorTo())
        emailMessage.ReplyTo = New MailAddress(GetEmailFromAddress, GetEmailFromName)
        emailMessage.Sender = New MailAddress(GetEmailFromAddress, GetEmailFromName)
        emailMessage.From = New MailAddress(GetEmailFromAddress, GetEmailFromName)

        emailMessage.Subject = strSubject

        textbody = ""

        ' CONFIGURE EMAIL BODY
        footer = vbCr & "________________________" & vbCr

        footer = footer & "Server Tester"

        footer = Replace(footer, "--SNGQTE--", "'")
        footer = Replace(footer, "--ATSYMBOL--", "%")

        ' htmlbody opens the page, the table cell and a font element, and htmlfooter closes them,
        ' so strMessage must be placed between the two.
        htmlbody = "<html><head><title>Server Tester</title>" & _
             "</head>" & _
             "<body bgcolor='#FFFFFF'><div align='center'><table cellspacing='0' cellpadding='2' border='0' width='600'><tr>" & _
             "<td bgcolor='#CCCCCC' width='600' style='border-style: solid; border-top-width: 1px; border-bottom-width: 1px; border-left-width: 1px; border-right-width: 1px; border-color: #D3D3D3 #808080 #808080 #D3D3D3;'><font size='2' family='Verdana' color='#000080'>"

        htmlfooter = "<br />" & "________________________" & "<br />"

        htmlfooter = htmlfooter & "Server Tester" & "</font></td>" & _
         "</tr></table></div></body></html>"

        htmlfooter = Replace(htmlfooter, "--SNGQTE--", "'")
        htmlfooter = Replace(htmlfooter, "--ATSYMBOL--", "%")


        ' Passing Nothing as the encoding leaves the choice of character encoding to
        ' AlternateView.
        textview = AlternateView.CreateAlternateViewFromString(textbody & strMessage & footer, Nothing, System.Net.Mime.MediaTypeNames.Text.Plain)
        htmlview = AlternateView.CreateAlternateViewFromString(htmlbody & strMessage & htmlfooter, Nothing, System.Net.Mime.MediaTypeNames.Text.Html)

        emailMessage.AlternateViews.Add(textview)
        emailMessage.AlternateViews.Add(htmlview)

        ' The codes are 1 for Low and 3 for High, and any other value gives Normal.
        Select Case intPriority
            Case 1
                emailMessage.Priority = MailPriority.Low
            Case 3
                emailMessage.Priority = MailPriority.High
            Case Else
                emailMessage.Priority = MailPriority.Normal
        End Select

        smtpClient = New SmtpClient(GetEmailClient)
        ' The port text is converted to Integer on assignment; a non-numeric value throws here,
        ' outside the Try.
        smtpClient.Port = GetEmailPort()

        Try
            smtpClient.Send(emailMessage)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Disposing the form closes it.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The menu item runs the same full pass as the Ping button.
    ''' </summary>
    Private Sub PingToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PingToolStripMenuItem.Click
        Call btnPing_Click(sender, e)
    End Sub
    ''' <summary>
    ''' This handler is attached to every destination textbox by AddHandler in BuildApplication, not
    ''' by a Handles clause.
    ''' </summary>
    Private Sub txtDestination_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            Call btnPing_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Blanks only the address and round-trip labels. The failure counters, the status colours and
    ''' the checkboxes stay as they are.
    ''' </summary>
    Private Sub ClearToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        For Each addr As Control In pnlAddress.Controls
            addr.Text = ""
        Next
        For Each addr As Control In pnlRoundtripTime.Controls
            addr.Text = ""
        Next
        ntiTrayIcon.Icon = My.Resources.green
    End Sub
    ''' <summary>
    ''' Each tick of tmrPing runs a full ping pass, using the interval set by SetTimer.
    ''' </summary>
    Private Sub tmrPing_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrPing.Tick
        Call btnPing_Click(sender, e)
    End Sub
    ''' <summary>
    ''' When the form is minimized its taskbar button is hidden, and a double-click on the tray icon
    ''' restores both.
    ''' </summary>
    Private Sub PingApplication_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.ShowInTaskbar = False
        End If
    End Sub
    Private Sub ntiTrayIcon_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ntiTrayIcon.MouseDoubleClick
        If Me.WindowState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Normal
            Me.ShowInTaskbar = True
        End If
    End Sub
    ''' <summary>
    ''' Does the same as btnTimed_Click in its Start branch, including the button text that
    ''' btnPing_Click checks.
    ''' </summary>
    Private Sub StartToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartToolStripMenuItem.Click
        Me.tmrPing.Start()
        Me.tmrCountDown.Start()
        Me.btnTimed.Text = "Stop"
    End Sub
    ''' <summary>
    ''' Does the same as btnTimed_Click in its Stop branch, clearing the countdown text so the next
    ''' start counts from the full interval.
    ''' </summary>
    Private Sub StopToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StopToolStripMenuItem.Click
        Me.tmrPing.Stop()
        Me.tmrCountDown.Stop()
        Me.btnTimed.Text = "Start"
        Me.stbArea1.Text = ""
    End Sub
    ''' <summary>
    ''' The button text is the running state. "Stop" means the timers are running, and btnPing_Click
    ''' tests for that text to decide whether to restart them.
    ''' </summary>
    Private Sub btnTimed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimed.Click
        If Me.btnTimed.Text = "Start" Then
            Me.tmrPing.Start()
            Me.tmrCountDown.Start()
            Me.btnTimed.Text = "Stop"
        Else
            Me.tmrPing.Stop()
            Me.tmrCountDown.Stop()
            Me.btnTimed.Text = "Start"
            Me.stbArea1.Text = ""
        End If
    End Sub
    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        OptionsDialog.ShowDialog()
    End Sub
    ''' <summary>
    ''' The countdown keeps its state only in the status text. If tmrCountDown ticks every 1000 ms
    ''' and tmrPing every 20000 ms, the first tick finds no number and shows 19, each later tick
    ''' takes 1 away, and when the text reaches 0 the next tick starts again from the full interval.
    ''' </summary>
    Private Sub tmrCountDown_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrCountDown.Tick
        Dim leftText As String = Replace(stbArea1.Text, "Seconds until next ping: ", "")
        If leftText = "" Then leftText = 0
        Dim leftNumber As Integer = CInt(leftText) * 1000
        Dim leftResult As Integer

        If leftNumber = 0 Then
            leftResult = tmrPing.Interval - tmrCountDown.Interval
        Else
            leftResult = leftNumber - tmrCountDown.Interval
        End If

        ' Dividing by 1000 gives seconds; the next tick parses this text back with CInt.
        stbArea1.Text = "Seconds until next ping: " & leftResult / 1000

    End Sub
    Private Sub XMLReportToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        About.ShowDialog()
    End Sub

End Class
