<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ServerTester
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
        Me.components = New System.ComponentModel.Container
        Me.btnPing = New System.Windows.Forms.Button
        Me.lblHeaderAddress = New System.Windows.Forms.Label
        Me.lblHeaderRoundtripTime = New System.Windows.Forms.Label
        Me.lblHeaderStatus = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ClearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PreferencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrPing = New System.Windows.Forms.Timer(Me.components)
        Me.ntiTrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.btnTimed = New System.Windows.Forms.Button
        Me.stbStatusBar = New System.Windows.Forms.StatusStrip
        Me.stbArea1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stbArea2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tmrCountDown = New System.Windows.Forms.Timer(Me.components)
        Me.tmrSplash = New System.Windows.Forms.Timer(Me.components)
        Me.tmrReports = New System.Windows.Forms.Timer(Me.components)
        Me.pnlComplete = New System.Windows.Forms.Panel
        Me.pnlStatus = New System.Windows.Forms.Panel
        Me.pnlRoundtripTime = New System.Windows.Forms.Panel
        Me.pnlAddress = New System.Windows.Forms.Panel
        Me.pnlDestination = New System.Windows.Forms.Panel
        Me.pnlInclude = New System.Windows.Forms.Panel
        Me.MenuStrip1.SuspendLayout()
        Me.stbStatusBar.SuspendLayout()
        Me.pnlComplete.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPing
        '
        Me.btnPing.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPing.Location = New System.Drawing.Point(12, 38)
        Me.btnPing.Name = "btnPing"
        Me.btnPing.Size = New System.Drawing.Size(80, 20)
        Me.btnPing.TabIndex = 0
        Me.btnPing.Text = "Ping"
        Me.btnPing.UseVisualStyleBackColor = True
        '
        'lblHeaderAddress
        '
        Me.lblHeaderAddress.AutoSize = True
        Me.lblHeaderAddress.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lblHeaderAddress.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeaderAddress.ForeColor = System.Drawing.Color.White
        Me.lblHeaderAddress.Location = New System.Drawing.Point(180, 38)
        Me.lblHeaderAddress.MinimumSize = New System.Drawing.Size(100, 20)
        Me.lblHeaderAddress.Name = "lblHeaderAddress"
        Me.lblHeaderAddress.Size = New System.Drawing.Size(100, 20)
        Me.lblHeaderAddress.TabIndex = 2
        Me.lblHeaderAddress.Text = "Address"
        Me.lblHeaderAddress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHeaderRoundtripTime
        '
        Me.lblHeaderRoundtripTime.AutoSize = True
        Me.lblHeaderRoundtripTime.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lblHeaderRoundtripTime.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeaderRoundtripTime.ForeColor = System.Drawing.Color.White
        Me.lblHeaderRoundtripTime.Location = New System.Drawing.Point(284, 38)
        Me.lblHeaderRoundtripTime.MinimumSize = New System.Drawing.Size(100, 20)
        Me.lblHeaderRoundtripTime.Name = "lblHeaderRoundtripTime"
        Me.lblHeaderRoundtripTime.Size = New System.Drawing.Size(100, 20)
        Me.lblHeaderRoundtripTime.TabIndex = 3
        Me.lblHeaderRoundtripTime.Text = "Round Trip Time"
        Me.lblHeaderRoundtripTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHeaderStatus
        '
        Me.lblHeaderStatus.AutoSize = True
        Me.lblHeaderStatus.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lblHeaderStatus.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeaderStatus.ForeColor = System.Drawing.Color.White
        Me.lblHeaderStatus.Location = New System.Drawing.Point(388, 38)
        Me.lblHeaderStatus.MinimumSize = New System.Drawing.Size(100, 20)
        Me.lblHeaderStatus.Name = "lblHeaderStatus"
        Me.lblHeaderStatus.Size = New System.Drawing.Size(100, 20)
        Me.lblHeaderStatus.TabIndex = 4
        Me.lblHeaderStatus.Text = "Status"
        Me.lblHeaderStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.PreferencesToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(517, 24)
        Me.MenuStrip1.TabIndex = 12
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TimerToolStripMenuItem, Me.PingToolStripMenuItem, Me.ToolStripSeparator1, Me.ClearToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'TimerToolStripMenuItem
        '
        Me.TimerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartToolStripMenuItem, Me.StopToolStripMenuItem})
        Me.TimerToolStripMenuItem.Name = "TimerToolStripMenuItem"
        Me.TimerToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.TimerToolStripMenuItem.Text = "&Timer"
        '
        'StartToolStripMenuItem
        '
        Me.StartToolStripMenuItem.Name = "StartToolStripMenuItem"
        Me.StartToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.StartToolStripMenuItem.Text = "&Start"
        '
        'StopToolStripMenuItem
        '
        Me.StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        Me.StopToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.StopToolStripMenuItem.Text = "Sto&p"
        '
        'PingToolStripMenuItem
        '
        Me.PingToolStripMenuItem.Name = "PingToolStripMenuItem"
        Me.PingToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.PingToolStripMenuItem.Text = "&Ping"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'ClearToolStripMenuItem
        '
        Me.ClearToolStripMenuItem.Name = "ClearToolStripMenuItem"
        Me.ClearToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ClearToolStripMenuItem.Text = "&Clear"
        '
        'PreferencesToolStripMenuItem
        '
        Me.PreferencesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem})
        Me.PreferencesToolStripMenuItem.Name = "PreferencesToolStripMenuItem"
        Me.PreferencesToolStripMenuItem.Size = New System.Drawing.Size(77, 20)
        Me.PreferencesToolStripMenuItem.Text = "&Preferences"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'ntiTrayIcon
        '
        Me.ntiTrayIcon.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Warning
        Me.ntiTrayIcon.BalloonTipTitle = "Ping"
        Me.ntiTrayIcon.Text = "Green = Ok" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Yellow = Warning" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Red = Server down"
        Me.ntiTrayIcon.Visible = True
        '
        'btnTimed
        '
        Me.btnTimed.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTimed.Location = New System.Drawing.Point(96, 38)
        Me.btnTimed.Name = "btnTimed"
        Me.btnTimed.Size = New System.Drawing.Size(80, 20)
        Me.btnTimed.TabIndex = 1
        Me.btnTimed.Text = "Start"
        Me.btnTimed.UseVisualStyleBackColor = True
        '
        'stbStatusBar
        '
        Me.stbStatusBar.AutoSize = False
        Me.stbStatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stbArea1, Me.stbArea2})
        Me.stbStatusBar.Location = New System.Drawing.Point(0, 103)
        Me.stbStatusBar.Name = "stbStatusBar"
        Me.stbStatusBar.Size = New System.Drawing.Size(517, 20)
        Me.stbStatusBar.TabIndex = 13
        Me.stbStatusBar.Text = "StatusStrip1"
        '
        'stbArea1
        '
        Me.stbArea1.AutoSize = False
        Me.stbArea1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stbArea1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stbArea1.Margin = New System.Windows.Forms.Padding(1)
        Me.stbArea1.Name = "stbArea1"
        Me.stbArea1.Padding = New System.Windows.Forms.Padding(1)
        Me.stbArea1.Size = New System.Drawing.Size(170, 18)
        Me.stbArea1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'stbArea2
        '
        Me.stbArea2.AutoSize = False
        Me.stbArea2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stbArea2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stbArea2.Margin = New System.Windows.Forms.Padding(1)
        Me.stbArea2.Name = "stbArea2"
        Me.stbArea2.Padding = New System.Windows.Forms.Padding(1)
        Me.stbArea2.Size = New System.Drawing.Size(280, 18)
        Me.stbArea2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tmrCountDown
        '
        Me.tmrCountDown.Interval = 1000
        '
        'tmrSplash
        '
        Me.tmrSplash.Interval = 4000
        '
        'tmrReports
        '
        Me.tmrReports.Interval = 10000
        '
        'pnlComplete
        '
        Me.pnlComplete.AutoScroll = True
        Me.pnlComplete.AutoSize = True
        Me.pnlComplete.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlComplete.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlComplete.Controls.Add(Me.pnlStatus)
        Me.pnlComplete.Controls.Add(Me.pnlRoundtripTime)
        Me.pnlComplete.Controls.Add(Me.pnlAddress)
        Me.pnlComplete.Controls.Add(Me.pnlDestination)
        Me.pnlComplete.Controls.Add(Me.pnlInclude)
        Me.pnlComplete.Location = New System.Drawing.Point(7, 63)
        Me.pnlComplete.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlComplete.MaximumSize = New System.Drawing.Size(505, 600)
        Me.pnlComplete.MinimumSize = New System.Drawing.Size(505, 30)
        Me.pnlComplete.Name = "pnlComplete"
        Me.pnlComplete.Padding = New System.Windows.Forms.Padding(2)
        Me.pnlComplete.Size = New System.Drawing.Size(505, 30)
        Me.pnlComplete.TabIndex = 14
        '
        'pnlStatus
        '
        Me.pnlStatus.AutoSize = True
        Me.pnlStatus.Location = New System.Drawing.Point(379, 5)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Size = New System.Drawing.Size(100, 10)
        Me.pnlStatus.TabIndex = 22
        '
        'pnlRoundtripTime
        '
        Me.pnlRoundtripTime.AutoSize = True
        Me.pnlRoundtripTime.Location = New System.Drawing.Point(275, 5)
        Me.pnlRoundtripTime.Name = "pnlRoundtripTime"
        Me.pnlRoundtripTime.Size = New System.Drawing.Size(100, 10)
        Me.pnlRoundtripTime.TabIndex = 21
        '
        'pnlAddress
        '
        Me.pnlAddress.AutoSize = True
        Me.pnlAddress.Location = New System.Drawing.Point(171, 5)
        Me.pnlAddress.Name = "pnlAddress"
        Me.pnlAddress.Size = New System.Drawing.Size(100, 10)
        Me.pnlAddress.TabIndex = 20
        '
        'pnlDestination
        '
        Me.pnlDestination.AutoSize = True
        Me.pnlDestination.Location = New System.Drawing.Point(19, 5)
        Me.pnlDestination.Name = "pnlDestination"
        Me.pnlDestination.Size = New System.Drawing.Size(148, 10)
        Me.pnlDestination.TabIndex = 19
        '
        'pnlInclude
        '
        Me.pnlInclude.AutoSize = True
        Me.pnlInclude.Location = New System.Drawing.Point(3, 5)
        Me.pnlInclude.Name = "pnlInclude"
        Me.pnlInclude.Size = New System.Drawing.Size(10, 10)
        Me.pnlInclude.TabIndex = 18
        '
        'ServerTester
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(517, 123)
        Me.Controls.Add(Me.pnlComplete)
        Me.Controls.Add(Me.stbStatusBar)
        Me.Controls.Add(Me.btnTimed)
        Me.Controls.Add(Me.lblHeaderStatus)
        Me.Controls.Add(Me.lblHeaderRoundtripTime)
        Me.Controls.Add(Me.lblHeaderAddress)
        Me.Controls.Add(Me.btnPing)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(525, 600)
        Me.MinimumSize = New System.Drawing.Size(525, 150)
        Me.Name = "ServerTester"
        Me.Text = "Server Tester"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.stbStatusBar.ResumeLayout(False)
        Me.stbStatusBar.PerformLayout()
        Me.pnlComplete.ResumeLayout(False)
        Me.pnlComplete.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnPing As System.Windows.Forms.Button
    Friend WithEvents lblHeaderAddress As System.Windows.Forms.Label
    Friend WithEvents lblHeaderRoundtripTime As System.Windows.Forms.Label
    Friend WithEvents lblHeaderStatus As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrPing As System.Windows.Forms.Timer
    Friend WithEvents ntiTrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents btnTimed As System.Windows.Forms.Button
    Friend WithEvents stbStatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents stbArea1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PreferencesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrCountDown As System.Windows.Forms.Timer
    Friend WithEvents stbArea2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tmrSplash As System.Windows.Forms.Timer
    Friend WithEvents tmrReports As System.Windows.Forms.Timer
    Friend WithEvents pnlComplete As System.Windows.Forms.Panel
    Friend WithEvents pnlStatus As System.Windows.Forms.Panel
    Friend WithEvents pnlRoundtripTime As System.Windows.Forms.Panel
    Friend WithEvents pnlAddress As System.Windows.Forms.Panel
    Friend WithEvents pnlDestination As System.Windows.Forms.Panel
    Friend WithEvents pnlInclude As System.Windows.Forms.Panel
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ClearToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
