Partial Class frmSplash
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    Friend WithEvents tmrMinSplash As System.Windows.Forms.Timer
    Friend WithEvents lblCopyR As System.Windows.Forms.Label
    Friend WithEvents pnlName As System.Windows.Forms.Panel
    Friend WithEvents pnlAbout As System.Windows.Forms.Panel
    Friend WithEvents lblAbout As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tmrMinSplash = New System.Windows.Forms.Timer(Me.components)
        Me.pnlName = New System.Windows.Forms.Panel()
        Me.pnlAbout = New System.Windows.Forms.Panel()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblAbout = New System.Windows.Forms.Label()
        Me.lblCopyR = New System.Windows.Forms.Label()
        Me.pnlAbout.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlName
        '
        Me.pnlName.Location = New System.Drawing.Point(8, 8)
        Me.pnlName.Name = "pnlName"
        Me.pnlName.Size = New System.Drawing.Size(248, 61)
        Me.pnlName.TabIndex = 205
        '
        'pnlAbout
        '
        Me.pnlAbout.BackColor = System.Drawing.SystemColors.Control
        Me.pnlAbout.Controls.Add(Me.lblCopyR)
        Me.pnlAbout.Controls.Add(Me.lblVersion)
        Me.pnlAbout.Controls.Add(Me.lblAbout)
        Me.pnlAbout.Location = New System.Drawing.Point(12, 80)
        Me.pnlAbout.Name = "pnlAbout"
        Me.pnlAbout.Size = New System.Drawing.Size(240, 152)
        Me.pnlAbout.TabIndex = 206
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(64, 24)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(120, 16)
        Me.lblVersion.TabIndex = 141
        Me.lblVersion.Text = "Version #"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAbout
        '
        Me.lblAbout.BackColor = System.Drawing.Color.Transparent
        Me.lblAbout.Location = New System.Drawing.Point(8, 48)
        Me.lblAbout.Name = "lblAbout"
        Me.lblAbout.Size = New System.Drawing.Size(224, 72)
        Me.lblAbout.TabIndex = 142
        Me.lblAbout.Text = "Establishing a connection to the Internet. The Internet is used to access help fe" & _
        "atures and health articles. The application will work without an Internet connec" & _
        "tion, but these features will be unavailable.."
        Me.lblAbout.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCopyR
        '
        Me.lblCopyR.BackColor = System.Drawing.Color.Transparent
        Me.lblCopyR.Location = New System.Drawing.Point(24, 120)
        Me.lblCopyR.Name = "lblCopyR"
        Me.lblCopyR.Size = New System.Drawing.Size(192, 24)
        Me.lblCopyR.TabIndex = 143
        Me.lblCopyR.Text = "COPYRIGHT. 2004 Example Works, llc ALL RIGHTS RESERVED"
        Me.lblCopyR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmSplash
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(264, 240)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlAbout)
        Me.Controls.Add(Me.pnlName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSplash"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.pnlAbout.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
