Public NotInheritable Class SplashScreen

#Region "Form Event Handlers"

    Private Sub SplashScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'Set the title of the form.
        If My.Application.Info.Title <> "" Then
            lblApplicationTitle.Text = My.Application.Info.Title
        Else
            ' An empty title falls back to the assembly name without any extension.
            lblApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        ' Initialize the rest of the text displayed on the splash screen.
        lblVersion.Text = "Version (" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & ")"
        lblCopyright.Text = My.Application.Info.Copyright

    End Sub

#End Region

End Class
