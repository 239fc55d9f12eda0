<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pbSwitch = New System.Windows.Forms.PictureBox()
        Me.pDev = New System.Windows.Forms.Panel()
        Me.lllDev = New System.Windows.Forms.LinkLabel()
        Me.llDev = New System.Windows.Forms.Label()
        Me.pbDev = New System.Windows.Forms.PictureBox()
        Me.llStatus = New System.Windows.Forms.Label()
        CType(Me.pbSwitch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pDev.SuspendLayout()
        CType(Me.pbDev, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbSwitch
        '
        Me.pbSwitch.Image = Global.WDSA.My.Resources.Resources.iOff
        Me.pbSwitch.Location = New System.Drawing.Point(14, 45)
        Me.pbSwitch.Margin = New System.Windows.Forms.Padding(5)
        Me.pbSwitch.Name = "pbSwitch"
        Me.pbSwitch.Size = New System.Drawing.Size(179, 51)
        Me.pbSwitch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbSwitch.TabIndex = 0
        Me.pbSwitch.TabStop = False
        '
        'pDev
        '
        Me.pDev.Controls.Add(Me.lllDev)
        Me.pDev.Controls.Add(Me.llDev)
        Me.pDev.Controls.Add(Me.pbDev)
        Me.pDev.Location = New System.Drawing.Point(14, 106)
        Me.pDev.Margin = New System.Windows.Forms.Padding(5)
        Me.pDev.Name = "pDev"
        Me.pDev.Size = New System.Drawing.Size(179, 50)
        Me.pDev.TabIndex = 2
        '
        'lllDev
        '
        Me.lllDev.Location = New System.Drawing.Point(50, 25)
        Me.lllDev.Name = "lllDev"
        Me.lllDev.Size = New System.Drawing.Size(129, 25)
        Me.lllDev.TabIndex = 2
        Me.lllDev.TabStop = True
        Me.lllDev.Text = "lantevan.com"
        Me.lllDev.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'llDev
        '
        Me.llDev.Font = New System.Drawing.Font("Comic Sans MS", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llDev.Location = New System.Drawing.Point(50, 0)
        Me.llDev.Name = "llDev"
        Me.llDev.Size = New System.Drawing.Size(129, 25)
        Me.llDev.TabIndex = 1
        Me.llDev.Text = "Brinolia Bramevel"
        Me.llDev.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbDev
        '
        Me.pbDev.Image = Global.WDSA.My.Resources.Resources.DeveloperIcon
        Me.pbDev.Location = New System.Drawing.Point(0, 0)
        Me.pbDev.Name = "pbDev"
        Me.pbDev.Size = New System.Drawing.Size(50, 50)
        Me.pbDev.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbDev.TabIndex = 0
        Me.pbDev.TabStop = False
        '
        'llStatus
        '
        Me.llStatus.AutoSize = True
        Me.llStatus.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.llStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.llStatus.Location = New System.Drawing.Point(14, 14)
        Me.llStatus.Margin = New System.Windows.Forms.Padding(5)
        Me.llStatus.Name = "llStatus"
        Me.llStatus.Size = New System.Drawing.Size(179, 21)
        Me.llStatus.TabIndex = 6
        Me.llStatus.Text = "DreamScene is currently"
        Me.llStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(207, 170)
        Me.Controls.Add(Me.llStatus)
        Me.Controls.Add(Me.pDev)
        Me.Controls.Add(Me.pbSwitch)
        Me.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Main"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DreamScene Activator"
        Me.TopMost = True
        CType(Me.pbSwitch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pDev.ResumeLayout(False)
        CType(Me.pbDev, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pbSwitch As System.Windows.Forms.PictureBox
    Friend WithEvents pDev As System.Windows.Forms.Panel
    Friend WithEvents lllDev As System.Windows.Forms.LinkLabel
    Friend WithEvents llDev As System.Windows.Forms.Label
    Friend WithEvents pbDev As System.Windows.Forms.PictureBox
    Friend WithEvents llStatus As System.Windows.Forms.Label

End Class
