Imports System.ComponentModel
Imports System.IO

Public NotInheritable Class About

    Private Sub AboutBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim applicationTitle As String
        ' Falls back to the assembly name when no Title attribute is set.
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.lblProductName.Text = My.Application.Info.ProductName
        Me.lblVersion.Text = "Version (" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & ")"
        Me.lblCopyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub pbxPayPal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbxPayPal.Click

        Dim fileName As String = "http://www.sample-site.example"

        ' Any Win32Exception from the launch is shown in a message box instead of escaping the
        ' click handler.
        Try
            ' Get registry key... to retrieve .htm handler default program
            Dim sDefault As String = If(My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\htmlfile\shell\open\command", "", "none"), "none")

            ' A quoted program path ends at its closing quote, and what follows are its arguments,
            ' where %1 stands for the page. Without %1 the page is added at their end.
            Dim sArgs As String = fileName
            Dim iClosingQuote As Integer = InStr(2, sDefault, """")
            If Strings.Left(sDefault, 1) = """" AndAlso iClosingQuote > 0 Then
                sArgs = Mid(sDefault, iClosingQuote + 1)
                sArgs = If(InStr(sArgs, "%1") > 0, Replace(sArgs, "%1", fileName), sArgs & " " & fileName)
                sDefault = Strings.Left(sDefault, iClosingQuote)
            End If

            ' Strip Quotes...
            sDefault = Replace(sDefault, """", "")

            ' Remove IE "-nohome" flag...
            If InStr(sDefault, "iexplore") Then sDefault = Replace(sDefault, "-nohome", "") : sArgs = Replace(sArgs, "-nohome", "")

            ' Trim trailing spaces...
            sDefault = Trim(sDefault)

            ' The cleaned program is run with its arguments. If the registry key or its value is
            ' absent, "none" is what gets started.
            Dim lPInfo As New ProcessStartInfo(sDefault)
            lPInfo.Arguments = Trim(sArgs)
            Process.Start(lPInfo)

        Catch WinEx As Win32Exception When WinEx.ErrorCode = &H80004005
            MessageBox.Show(WinEx.Message)
        Catch WinEx As Win32Exception

            MessageBox.Show(WinEx.Message)
        End Try
    End Sub

End Class
