<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.ofdSelectSource = New System.Windows.Forms.OpenFileDialog()
        Me.tabOptions = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.grpTimerSettings = New System.Windows.Forms.GroupBox()
        Me.rdbTimerMinutes = New System.Windows.Forms.RadioButton()
        Me.rdbTimerSeconds = New System.Windows.Forms.RadioButton()
        Me.txtTimerInterval = New System.Windows.Forms.TextBox()
        Me.grpServerSource = New System.Windows.Forms.GroupBox()
        Me.btnSelectFile = New System.Windows.Forms.Button()
        Me.txtFilePath = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.grpEmailServer = New System.Windows.Forms.GroupBox()
        Me.txtEmailFromName = New System.Windows.Forms.TextBox()
        Me.lblEmailFromName = New System.Windows.Forms.Label()
        Me.txtEmailFromAddress = New System.Windows.Forms.TextBox()
        Me.lblEmailFromAddress = New System.Windows.Forms.Label()
        Me.txtSmtpPort = New System.Windows.Forms.TextBox()
        Me.lblSmtpPort = New System.Windows.Forms.Label()
        Me.txtSmtpClient = New System.Windows.Forms.TextBox()
        Me.lblSmtpClient = New System.Windows.Forms.Label()
        Me.grpEmailError = New System.Windows.Forms.GroupBox()
        Me.txtEmailErrorTo = New System.Windows.Forms.TextBox()
        Me.lblErrorEmailTo = New System.Windows.Forms.Label()
        Me.chkEmailError = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tabOptions.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.grpTimerSettings.SuspendLayout()
        Me.grpServerSource.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.grpEmailServer.SuspendLayout()
        Me.grpEmailError.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(5, 284)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'ofdSelectSource
        '
        Me.ofdSelectSource.DefaultExt = "csv"
        Me.ofdSelectSource.FileName = "serverlist.csv"
        Me.ofdSelectSource.Filter = "All Files (*.*)|*.*|Comma Seperated Variables (*.csv)|*.csv|Text Files (*.txt)|*.t" &
    "xt"
        Me.ofdSelectSource.InitialDirectory = Application.StartupPath
        '
        'tabOptions
        '
        Me.tabOptions.Controls.Add(Me.TabPage1)
        Me.tabOptions.Controls.Add(Me.TabPage2)
        Me.tabOptions.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold)
        Me.tabOptions.Location = New System.Drawing.Point(5, 5)
        Me.tabOptions.Name = "tabOptions"
        Me.tabOptions.SelectedIndex = 0
        Me.tabOptions.Size = New System.Drawing.Size(380, 273)
        Me.tabOptions.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.grpTimerSettings)
        Me.TabPage1.Controls.Add(Me.grpServerSource)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(372, 367)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General Settings"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'grpTimerSettings
        '
        Me.grpTimerSettings.Controls.Add(Me.rdbTimerMinutes)
        Me.grpTimerSettings.Controls.Add(Me.rdbTimerSeconds)
        Me.grpTimerSettings.Controls.Add(Me.txtTimerInterval)
        Me.grpTimerSettings.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTimerSettings.Location = New System.Drawing.Point(12, 74)
        Me.grpTimerSettings.Name = "grpTimerSettings"
        Me.grpTimerSettings.Size = New System.Drawing.Size(350, 50)
        Me.grpTimerSettings.TabIndex = 4
        Me.grpTimerSettings.TabStop = False
        Me.grpTimerSettings.Text = "Timer Settings"
        '
        'rdbTimerMinutes
        '
        Me.rdbTimerMinutes.AutoSize = True
        Me.rdbTimerMinutes.Location = New System.Drawing.Point(240, 20)
        Me.rdbTimerMinutes.Name = "rdbTimerMinutes"
        Me.rdbTimerMinutes.Size = New System.Drawing.Size(62, 16)
        Me.rdbTimerMinutes.TabIndex = 2
        Me.rdbTimerMinutes.Text = "Minutes"
        Me.rdbTimerMinutes.UseVisualStyleBackColor = True
        '
        'rdbTimerSeconds
        '
        Me.rdbTimerSeconds.AutoSize = True
        Me.rdbTimerSeconds.Location = New System.Drawing.Point(140, 20)
        Me.rdbTimerSeconds.Name = "rdbTimerSeconds"
        Me.rdbTimerSeconds.Size = New System.Drawing.Size(63, 16)
        Me.rdbTimerSeconds.TabIndex = 1
        Me.rdbTimerSeconds.Text = "Seconds"
        Me.rdbTimerSeconds.UseVisualStyleBackColor = True
        '
        'txtTimerInterval
        '
        Me.txtTimerInterval.Font = New System.Drawing.Font("Verdana", 6.75!)
        Me.txtTimerInterval.Location = New System.Drawing.Point(20, 20)
        Me.txtTimerInterval.Name = "txtTimerInterval"
        Me.txtTimerInterval.Size = New System.Drawing.Size(80, 18)
        Me.txtTimerInterval.TabIndex = 0
        '
        'grpServerSource
        '
        Me.grpServerSource.Controls.Add(Me.btnSelectFile)
        Me.grpServerSource.Controls.Add(Me.txtFilePath)
        Me.grpServerSource.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpServerSource.Location = New System.Drawing.Point(12, 12)
        Me.grpServerSource.Name = "grpServerSource"
        Me.grpServerSource.Size = New System.Drawing.Size(350, 50)
        Me.grpServerSource.TabIndex = 3
        Me.grpServerSource.TabStop = False
        Me.grpServerSource.Text = "Server Source"
        '
        'btnSelectFile
        '
        Me.btnSelectFile.Location = New System.Drawing.Point(300, 20)
        Me.btnSelectFile.Name = "btnSelectFile"
        Me.btnSelectFile.Size = New System.Drawing.Size(22, 18)
        Me.btnSelectFile.TabIndex = 1
        Me.btnSelectFile.Text = "..."
        Me.btnSelectFile.UseVisualStyleBackColor = True
        '
        'txtFilePath
        '
        Me.txtFilePath.Font = New System.Drawing.Font("Verdana", 6.75!)
        Me.txtFilePath.Location = New System.Drawing.Point(20, 20)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(270, 18)
        Me.txtFilePath.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.grpEmailServer)
        Me.TabPage2.Controls.Add(Me.grpEmailError)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(372, 248)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Email Settings"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'grpEmailServer
        '
        Me.grpEmailServer.Controls.Add(Me.txtEmailFromName)
        Me.grpEmailServer.Controls.Add(Me.lblEmailFromName)
        Me.grpEmailServer.Controls.Add(Me.txtEmailFromAddress)
        Me.grpEmailServer.Controls.Add(Me.lblEmailFromAddress)
        Me.grpEmailServer.Controls.Add(Me.txtSmtpPort)
        Me.grpEmailServer.Controls.Add(Me.lblSmtpPort)
        Me.grpEmailServer.Controls.Add(Me.txtSmtpClient)
        Me.grpEmailServer.Controls.Add(Me.lblSmtpClient)
        Me.grpEmailServer.Location = New System.Drawing.Point(12, 99)
        Me.grpEmailServer.Name = "grpEmailServer"
        Me.grpEmailServer.Size = New System.Drawing.Size(350, 136)
        Me.grpEmailServer.TabIndex = 2
        Me.grpEmailServer.TabStop = False
        Me.grpEmailServer.Text = "Email Server Settings"
        '
        'txtEmailFromName
        '
        Me.txtEmailFromName.Location = New System.Drawing.Point(125, 105)
        Me.txtEmailFromName.Name = "txtEmailFromName"
        Me.txtEmailFromName.Size = New System.Drawing.Size(210, 18)
        Me.txtEmailFromName.TabIndex = 8
        '
        'lblEmailFromName
        '
        Me.lblEmailFromName.AutoSize = True
        Me.lblEmailFromName.Location = New System.Drawing.Point(12, 105)
        Me.lblEmailFromName.Name = "lblEmailFromName"
        Me.lblEmailFromName.Size = New System.Drawing.Size(95, 12)
        Me.lblEmailFromName.TabIndex = 7
        Me.lblEmailFromName.Text = "Email From Name:"
        '
        'txtEmailFromAddress
        '
        Me.txtEmailFromAddress.Location = New System.Drawing.Point(125, 76)
        Me.txtEmailFromAddress.Name = "txtEmailFromAddress"
        Me.txtEmailFromAddress.Size = New System.Drawing.Size(210, 18)
        Me.txtEmailFromAddress.TabIndex = 6
        '
        'lblEmailFromAddress
        '
        Me.lblEmailFromAddress.AutoSize = True
        Me.lblEmailFromAddress.Location = New System.Drawing.Point(12, 76)
        Me.lblEmailFromAddress.Name = "lblEmailFromAddress"
        Me.lblEmailFromAddress.Size = New System.Drawing.Size(107, 12)
        Me.lblEmailFromAddress.TabIndex = 5
        Me.lblEmailFromAddress.Text = "Email From Address:"
        '
        'txtSmtpPort
        '
        Me.txtSmtpPort.Location = New System.Drawing.Point(125, 46)
        Me.txtSmtpPort.Name = "txtSmtpPort"
        Me.txtSmtpPort.Size = New System.Drawing.Size(50, 18)
        Me.txtSmtpPort.TabIndex = 4
        '
        'lblSmtpPort
        '
        Me.lblSmtpPort.AutoSize = True
        Me.lblSmtpPort.Location = New System.Drawing.Point(12, 46)
        Me.lblSmtpPort.Name = "lblSmtpPort"
        Me.lblSmtpPort.Size = New System.Drawing.Size(66, 12)
        Me.lblSmtpPort.TabIndex = 3
        Me.lblSmtpPort.Text = "Server Port:"
        '
        'txtSmtpClient
        '
        Me.txtSmtpClient.Location = New System.Drawing.Point(125, 17)
        Me.txtSmtpClient.Name = "txtSmtpClient"
        Me.txtSmtpClient.Size = New System.Drawing.Size(210, 18)
        Me.txtSmtpClient.TabIndex = 2
        '
        'lblSmtpClient
        '
        Me.lblSmtpClient.AutoSize = True
        Me.lblSmtpClient.Location = New System.Drawing.Point(12, 17)
        Me.lblSmtpClient.Name = "lblSmtpClient"
        Me.lblSmtpClient.Size = New System.Drawing.Size(84, 12)
        Me.lblSmtpClient.TabIndex = 1
        Me.lblSmtpClient.Text = "Server Address:"
        '
        'grpEmailError
        '
        Me.grpEmailError.Controls.Add(Me.txtEmailErrorTo)
        Me.grpEmailError.Controls.Add(Me.lblErrorEmailTo)
        Me.grpEmailError.Controls.Add(Me.chkEmailError)
        Me.grpEmailError.Location = New System.Drawing.Point(12, 12)
        Me.grpEmailError.Name = "grpEmailError"
        Me.grpEmailError.Size = New System.Drawing.Size(350, 75)
        Me.grpEmailError.TabIndex = 0
        Me.grpEmailError.TabStop = False
        Me.grpEmailError.Text = "Server Down Email Settings"
        '
        'txtEmailErrorTo
        '
        Me.txtEmailErrorTo.Location = New System.Drawing.Point(105, 46)
        Me.txtEmailErrorTo.Name = "txtEmailErrorTo"
        Me.txtEmailErrorTo.Size = New System.Drawing.Size(230, 18)
        Me.txtEmailErrorTo.TabIndex = 2
        '
        'lblErrorEmailTo
        '
        Me.lblErrorEmailTo.AutoSize = True
        Me.lblErrorEmailTo.Location = New System.Drawing.Point(12, 46)
        Me.lblErrorEmailTo.Name = "lblErrorEmailTo"
        Me.lblErrorEmailTo.Size = New System.Drawing.Size(78, 12)
        Me.lblErrorEmailTo.TabIndex = 1
        Me.lblErrorEmailTo.Text = "Send Email To:"
        '
        'chkEmailError
        '
        Me.chkEmailError.AutoSize = True
        Me.chkEmailError.Location = New System.Drawing.Point(12, 17)
        Me.chkEmailError.Name = "chkEmailError"
        Me.chkEmailError.Size = New System.Drawing.Size(172, 16)
        Me.chkEmailError.TabIndex = 0
        Me.chkEmailError.Text = "Send email when server down"
        Me.chkEmailError.UseVisualStyleBackColor = True
        '
        'OptionsDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 316)
        Me.Controls.Add(Me.tabOptions)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.tabOptions.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.grpTimerSettings.ResumeLayout(False)
        Me.grpTimerSettings.PerformLayout()
        Me.grpServerSource.ResumeLayout(False)
        Me.grpServerSource.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.grpEmailServer.ResumeLayout(False)
        Me.grpEmailServer.PerformLayout()
        Me.grpEmailError.ResumeLayout(False)
        Me.grpEmailError.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents ofdSelectSource As OpenFileDialog
    Friend WithEvents tabOptions As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents grpTimerSettings As GroupBox
    Friend WithEvents rdbTimerMinutes As RadioButton
    Friend WithEvents rdbTimerSeconds As RadioButton
    Friend WithEvents txtTimerInterval As TextBox
    Friend WithEvents grpServerSource As GroupBox
    Friend WithEvents btnSelectFile As Button
    Friend WithEvents txtFilePath As TextBox
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents grpEmailError As GroupBox
    Friend WithEvents chkEmailError As CheckBox
    Friend WithEvents txtEmailErrorTo As TextBox
    Friend WithEvents lblErrorEmailTo As Label
    Friend WithEvents grpEmailServer As GroupBox
    Friend WithEvents txtSmtpClient As TextBox
    Friend WithEvents lblSmtpClient As Label
    Friend WithEvents txtSmtpPort As TextBox
    Friend WithEvents lblSmtpPort As Label
    Friend WithEvents txtEmailFromAddress As TextBox
    Friend WithEvents lblEmailFromAddress As Label
    Friend WithEvents txtEmailFromName As TextBox
    Friend WithEvents lblEmailFromName As Label
End Class
