<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashScreen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SplashScreen))
        Me.tblSplash = New System.Windows.Forms.TableLayoutPanel
        Me.pnlSplash = New System.Windows.Forms.Panel
        Me.lblApplicationTitle = New System.Windows.Forms.Label
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.pibTop = New System.Windows.Forms.PictureBox
        Me.pibLeft = New System.Windows.Forms.PictureBox
        Me.pibRight = New System.Windows.Forms.PictureBox
        Me.pibBottomRight = New System.Windows.Forms.PictureBox
        Me.pibLogo = New System.Windows.Forms.PictureBox
        Me.pibTopLeft = New System.Windows.Forms.PictureBox
        Me.pibTopRight = New System.Windows.Forms.PictureBox
        Me.pibBottomLeft = New System.Windows.Forms.PictureBox
        Me.tblSplash.SuspendLayout()
        Me.pnlSplash.SuspendLayout()
        CType(Me.pibTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pibLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pibRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pibBottomRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pibLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pibTopLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pibTopRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pibBottomLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tblSplash
        '
        Me.tblSplash.AutoSize = True
        Me.tblSplash.ColumnCount = 3
        Me.tblSplash.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblSplash.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 520.0!))
        Me.tblSplash.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblSplash.Controls.Add(Me.pnlSplash, 1, 2)
        Me.tblSplash.Controls.Add(Me.pibTop, 1, 0)
        Me.tblSplash.Controls.Add(Me.pibLeft, 0, 1)
        Me.tblSplash.Controls.Add(Me.pibRight, 2, 1)
        Me.tblSplash.Controls.Add(Me.pibBottomRight, 2, 2)
        Me.tblSplash.Controls.Add(Me.pibLogo, 1, 1)
        Me.tblSplash.Controls.Add(Me.pibTopLeft, 0, 0)
        Me.tblSplash.Controls.Add(Me.pibTopRight, 2, 0)
        Me.tblSplash.Location = New System.Drawing.Point(12, 9)
        Me.tblSplash.Margin = New System.Windows.Forms.Padding(0)
        Me.tblSplash.Name = "tblSplash"
        Me.tblSplash.RowCount = 3
        Me.tblSplash.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.tblSplash.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 14.0!))
        Me.tblSplash.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.tblSplash.Size = New System.Drawing.Size(560, 36)
        Me.tblSplash.TabIndex = 1
        '
        'pnlSplash
        '
        Me.pnlSplash.BackgroundImage = My.Resources.Side
        Me.pnlSplash.Controls.Add(Me.lblApplicationTitle)
        Me.pnlSplash.Controls.Add(Me.lblCopyright)
        Me.pnlSplash.Controls.Add(Me.lblVersion)
        Me.pnlSplash.Location = New System.Drawing.Point(20, 24)
        Me.pnlSplash.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlSplash.Name = "pnlSplash"
        Me.pnlSplash.Size = New System.Drawing.Size(520, 12)
        Me.pnlSplash.TabIndex = 11
        '
        'lblApplicationTitle
        '
        Me.lblApplicationTitle.AutoSize = True
        Me.lblApplicationTitle.BackColor = System.Drawing.Color.White
        Me.lblApplicationTitle.Font = New System.Drawing.Font("Verdana", 6.5!)
        Me.lblApplicationTitle.Location = New System.Drawing.Point(230, 0)
        Me.lblApplicationTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.lblApplicationTitle.MaximumSize = New System.Drawing.Size(200, 12)
        Me.lblApplicationTitle.Name = "lblApplicationTitle"
        Me.lblApplicationTitle.Size = New System.Drawing.Size(88, 12)
        Me.lblApplicationTitle.TabIndex = 5
        Me.lblApplicationTitle.Text = "Application Title"
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.BackColor = System.Drawing.Color.White
        Me.lblCopyright.Font = New System.Drawing.Font("Verdana", 6.5!)
        Me.lblCopyright.Location = New System.Drawing.Point(420, 0)
        Me.lblCopyright.Margin = New System.Windows.Forms.Padding(0)
        Me.lblCopyright.MaximumSize = New System.Drawing.Size(200, 12)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(80, 12)
        Me.lblCopyright.TabIndex = 10
        Me.lblCopyright.Text = "Copyright Text"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.BackColor = System.Drawing.Color.White
        Me.lblVersion.Font = New System.Drawing.Font("Verdana", 6.5!)
        Me.lblVersion.Location = New System.Drawing.Point(0, 0)
        Me.lblVersion.Margin = New System.Windows.Forms.Padding(0)
        Me.lblVersion.MaximumSize = New System.Drawing.Size(200, 12)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(70, 12)
        Me.lblVersion.TabIndex = 9
        Me.lblVersion.Text = "Version Text"
        '
        'pibTop
        '
        Me.pibTop.BackgroundImage = My.Resources.Side
        Me.pibTop.Location = New System.Drawing.Point(20, 0)
        Me.pibTop.Margin = New System.Windows.Forms.Padding(0)
        Me.pibTop.Name = "pibTop"
        Me.pibTop.Size = New System.Drawing.Size(520, 10)
        Me.pibTop.TabIndex = 7
        Me.pibTop.TabStop = False
        '
        'pibLeft
        '
        Me.pibLeft.BackgroundImage = My.Resources.Side
        Me.pibLeft.Location = New System.Drawing.Point(0, 10)
        Me.pibLeft.Margin = New System.Windows.Forms.Padding(0)
        Me.pibLeft.Name = "pibLeft"
        Me.pibLeft.Size = New System.Drawing.Size(20, 14)
        Me.pibLeft.TabIndex = 5
        Me.pibLeft.TabStop = False
        '
        'pibRight
        '
        Me.pibRight.BackgroundImage = My.Resources.Side
        Me.pibRight.Location = New System.Drawing.Point(540, 10)
        Me.pibRight.Margin = New System.Windows.Forms.Padding(0)
        Me.pibRight.Name = "pibRight"
        Me.pibRight.Size = New System.Drawing.Size(20, 14)
        Me.pibRight.TabIndex = 6
        Me.pibRight.TabStop = False
        '
        'pibBottomRight
        '
        Me.pibBottomRight.Image = CType(resources.GetObject("pibBottomRight.Image"), System.Drawing.Image)
        Me.pibBottomRight.Location = New System.Drawing.Point(540, 24)
        Me.pibBottomRight.Margin = New System.Windows.Forms.Padding(0)
        Me.pibBottomRight.Name = "pibBottomRight"
        Me.pibBottomRight.Size = New System.Drawing.Size(20, 12)
        Me.pibBottomRight.TabIndex = 5
        Me.pibBottomRight.TabStop = False
        '
        'pibLogo
        '
        Me.pibLogo.Image = CType(resources.GetObject("pibLogo.Image"), System.Drawing.Image)
        Me.pibLogo.Location = New System.Drawing.Point(20, 10)
        Me.pibLogo.Margin = New System.Windows.Forms.Padding(0)
        Me.pibLogo.Name = "pibLogo"
        Me.pibLogo.Size = New System.Drawing.Size(520, 14)
        Me.pibLogo.TabIndex = 2
        Me.pibLogo.TabStop = False
        '
        'pibTopLeft
        '
        Me.pibTopLeft.Image = CType(resources.GetObject("pibTopLeft.Image"), System.Drawing.Image)
        Me.pibTopLeft.Location = New System.Drawing.Point(0, 0)
        Me.pibTopLeft.Margin = New System.Windows.Forms.Padding(0)
        Me.pibTopLeft.Name = "pibTopLeft"
        Me.pibTopLeft.Size = New System.Drawing.Size(20, 10)
        Me.pibTopLeft.TabIndex = 2
        Me.pibTopLeft.TabStop = False
        '
        'pibTopRight
        '
        Me.pibTopRight.Image = CType(resources.GetObject("pibTopRight.Image"), System.Drawing.Image)
        Me.pibTopRight.InitialImage = CType(resources.GetObject("pibTopRight.InitialImage"), System.Drawing.Image)
        Me.pibTopRight.Location = New System.Drawing.Point(540, 0)
        Me.pibTopRight.Margin = New System.Windows.Forms.Padding(0)
        Me.pibTopRight.Name = "pibTopRight"
        Me.pibTopRight.Size = New System.Drawing.Size(20, 10)
        Me.pibTopRight.TabIndex = 3
        Me.pibTopRight.TabStop = False
        '
        'pibBottomLeft
        '
        Me.pibBottomLeft.Image = CType(resources.GetObject("pibBottomLeft.Image"), System.Drawing.Image)
        Me.pibBottomLeft.Location = New System.Drawing.Point(12, 33)
        Me.pibBottomLeft.Margin = New System.Windows.Forms.Padding(0)
        Me.pibBottomLeft.Name = "pibBottomLeft"
        Me.pibBottomLeft.Size = New System.Drawing.Size(20, 12)
        Me.pibBottomLeft.TabIndex = 4
        Me.pibBottomLeft.TabStop = False
        '
        'SplashScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lime
        Me.ClientSize = New System.Drawing.Size(600, 50)
        Me.ControlBox = False
        Me.Controls.Add(Me.pibBottomLeft)
        Me.Controls.Add(Me.tblSplash)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SplashScreen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TransparencyKey = System.Drawing.Color.Lime
        Me.tblSplash.ResumeLayout(False)
        Me.pnlSplash.ResumeLayout(False)
        Me.pnlSplash.PerformLayout()
        CType(Me.pibTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pibLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pibRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pibBottomRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pibLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pibTopLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pibTopRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pibBottomLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tblSplash As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pibLogo As System.Windows.Forms.PictureBox
    Friend WithEvents pibTopLeft As System.Windows.Forms.PictureBox
    Friend WithEvents pibTopRight As System.Windows.Forms.PictureBox
    Friend WithEvents pibBottomLeft As System.Windows.Forms.PictureBox
    Friend WithEvents pibBottomRight As System.Windows.Forms.PictureBox
    Friend WithEvents pibTop As System.Windows.Forms.PictureBox
    Friend WithEvents pibLeft As System.Windows.Forms.PictureBox
    Friend WithEvents pibRight As System.Windows.Forms.PictureBox
    Friend WithEvents lblApplicationTitle As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents pnlSplash As System.Windows.Forms.Panel

End Class
