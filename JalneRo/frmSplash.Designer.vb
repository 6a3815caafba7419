<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplash))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblVer = New OpenNETCF.Windows.Forms.LinkLabel2
        Me.lblAd = New OpenNETCF.Windows.Forms.LinkLabel2
        Me.lblActivity = New OpenNETCF.Windows.Forms.LinkLabel2
        Me.ProgressBar = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(146, 30)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'lblVer
        '
        Me.lblVer.ActiveLinkColor = System.Drawing.SystemColors.ControlText
        Me.lblVer.BackColor = System.Drawing.Color.Lavender
        Me.lblVer.DisabledLinkColor = System.Drawing.SystemColors.ControlText
        Me.lblVer.Enabled = False
        Me.lblVer.LinkBehavior = OpenNETCF.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lblVer.LinkColor = System.Drawing.SystemColors.ControlText
        Me.lblVer.Location = New System.Drawing.Point(0, 32)
        Me.lblVer.Name = "lblVer"
        Me.lblVer.Size = New System.Drawing.Size(196, 17)
        Me.lblVer.TabIndex = 5
        Me.lblVer.Text = " DALVOZA Version ..."
        Me.lblVer.VisitedLinkColor = System.Drawing.SystemColors.ControlText
        '
        'lblAd
        '
        Me.lblAd.BackColor = System.Drawing.Color.Lavender
        Me.lblAd.DisabledLinkColor = System.Drawing.SystemColors.ControlText
        Me.lblAd.Enabled = False
        Me.lblAd.LinkBehavior = OpenNETCF.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lblAd.LinkColor = System.Drawing.SystemColors.ControlText
        Me.lblAd.Location = New System.Drawing.Point(0, 49)
        Me.lblAd.Name = "lblAd"
        Me.lblAd.Size = New System.Drawing.Size(196, 18)
        Me.lblAd.TabIndex = 6
        Me.lblAd.Text = " © 2010 B&M Lanrarex GmbH "
        Me.lblAd.VisitedLinkColor = System.Drawing.SystemColors.ControlText
        '
        'lblActivity
        '
        Me.lblActivity.ActiveLinkColor = System.Drawing.SystemColors.ControlText
        Me.lblActivity.BackColor = System.Drawing.Color.Lavender
        Me.lblActivity.DisabledLinkColor = System.Drawing.SystemColors.ControlText
        Me.lblActivity.Enabled = False
        Me.lblActivity.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblActivity.LinkBehavior = OpenNETCF.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lblActivity.LinkColor = System.Drawing.SystemColors.ControlText
        Me.lblActivity.Location = New System.Drawing.Point(0, 67)
        Me.lblActivity.Name = "lblActivity"
        Me.lblActivity.Size = New System.Drawing.Size(196, 18)
        Me.lblActivity.TabIndex = 7
        Me.lblActivity.Text = " Initializiere ..."
        Me.lblActivity.VisitedLinkColor = System.Drawing.SystemColors.ControlText
        '
        'ProgressBar
        '
        Me.ProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar.Location = New System.Drawing.Point(2, 93)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(190, 13)
        '
        'frmSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(196, 110)
        Me.ControlBox = False
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.lblActivity)
        Me.Controls.Add(Me.lblAd)
        Me.Controls.Add(Me.lblVer)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(25, 100)
        Me.MinimizeBox = False
        Me.Name = "frmSplash"
        Me.Text = "Lade ..."
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblVer As OpenNETCF.Windows.Forms.LinkLabel2
    Friend WithEvents lblAd As OpenNETCF.Windows.Forms.LinkLabel2
    Friend WithEvents lblActivity As OpenNETCF.Windows.Forms.LinkLabel2
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar

End Class
