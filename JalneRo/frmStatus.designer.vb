<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStatus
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStatus))
        Me.btnCancelML = New OpenNETCF.Windows.Forms.Button2
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblDeviceID = New System.Windows.Forms.Label
        Me.lblDevML = New System.Windows.Forms.Label
        Me.BatteryLife1 = New OpenNETCF.Windows.Forms.BatteryLife
        Me.lblBatML = New System.Windows.Forms.Label
        Me.btnSettingsML = New OpenNETCF.Windows.Forms.Button2
        Me.grbDevML = New OpenNETCF.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.grbNetML = New OpenNETCF.Windows.Forms.GroupBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnDkTestML = New OpenNETCF.Windows.Forms.Button2
        Me.prgRSSI = New OpenNETCF.Windows.Forms.ProgressBar2
        Me.lblRfMac = New System.Windows.Forms.Label
        Me.lblDalvoza = New System.Windows.Forms.Label
        Me.lblSSID = New System.Windows.Forms.Label
        Me.lblDatML = New System.Windows.Forms.Label
        Me.lblIP = New System.Windows.Forms.Label
        Me.lblRfML = New System.Windows.Forms.Label
        Me.lblRsML = New System.Windows.Forms.Label
        Me.lblSsML = New System.Windows.Forms.Label
        Me.lblIpML = New System.Windows.Forms.Label
        Me.tmrRefresh = New System.Windows.Forms.Timer
        Me.Panel1.SuspendLayout()
        Me.grbDevML.SuspendLayout()
        Me.grbNetML.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancelML
        '
        Me.btnCancelML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancelML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancelML.Image = CType(resources.GetObject("btnCancelML.Image"), System.Drawing.Image)
        Me.btnCancelML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnCancelML.Location = New System.Drawing.Point(3, 233)
        Me.btnCancelML.Name = "btnCancelML"
        Me.btnCancelML.Size = New System.Drawing.Size(74, 36)
        Me.btnCancelML.TabIndex = 7
        Me.btnCancelML.Text = "Zurück"
        Me.btnCancelML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.lblDeviceID)
        Me.Panel1.Controls.Add(Me.lblDevML)
        Me.Panel1.Controls.Add(Me.BatteryLife1)
        Me.Panel1.Controls.Add(Me.lblBatML)
        Me.Panel1.Location = New System.Drawing.Point(3, 14)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(228, 72)
        '
        'lblDeviceID
        '
        Me.lblDeviceID.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblDeviceID.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblDeviceID.Location = New System.Drawing.Point(4, 53)
        Me.lblDeviceID.Name = "lblDeviceID"
        Me.lblDeviceID.Size = New System.Drawing.Size(220, 14)
        Me.lblDeviceID.Text = "0000000-0000-00000000"
        Me.lblDeviceID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDevML
        '
        Me.lblDevML.Location = New System.Drawing.Point(8, 36)
        Me.lblDevML.Name = "lblDevML"
        Me.lblDevML.Size = New System.Drawing.Size(82, 14)
        Me.lblDevML.Text = "Device ID:"
        '
        'BatteryLife1
        '
        Me.BatteryLife1.BackColor = System.Drawing.Color.YellowGreen
        Me.BatteryLife1.Location = New System.Drawing.Point(101, 9)
        Me.BatteryLife1.Name = "BatteryLife1"
        Me.BatteryLife1.PercentageBarColor = System.Drawing.Color.DarkGreen
        Me.BatteryLife1.Size = New System.Drawing.Size(122, 18)
        Me.BatteryLife1.TabIndex = 3
        '
        'lblBatML
        '
        Me.lblBatML.Location = New System.Drawing.Point(8, 10)
        Me.lblBatML.Name = "lblBatML"
        Me.lblBatML.Size = New System.Drawing.Size(95, 19)
        Me.lblBatML.Text = "Batterie Status:"
        '
        'btnSettingsML
        '
        Me.btnSettingsML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnSettingsML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSettingsML.Image = CType(resources.GetObject("btnSettingsML.Image"), System.Drawing.Image)
        Me.btnSettingsML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.TopCenter
        Me.btnSettingsML.Location = New System.Drawing.Point(163, 233)
        Me.btnSettingsML.Name = "btnSettingsML"
        Me.btnSettingsML.Size = New System.Drawing.Size(74, 36)
        Me.btnSettingsML.TabIndex = 7
        Me.btnSettingsML.Text = " Setup"
        Me.btnSettingsML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.BottomCenter
        '
        'grbDevML
        '
        Me.grbDevML.BackColor = System.Drawing.SystemColors.Control
        Me.grbDevML.Controls.Add(Me.Panel1)
        Me.grbDevML.ForeColor = System.Drawing.Color.MediumBlue
        Me.grbDevML.Location = New System.Drawing.Point(3, 3)
        Me.grbDevML.Name = "grbDevML"
        Me.grbDevML.Size = New System.Drawing.Size(234, 89)
        Me.grbDevML.TabIndex = 1
        Me.grbDevML.Text = "Gerät"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(83, 214)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(74, 74)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'grbNetML
        '
        Me.grbNetML.BackColor = System.Drawing.SystemColors.Control
        Me.grbNetML.Controls.Add(Me.Panel2)
        Me.grbNetML.ForeColor = System.Drawing.Color.MediumBlue
        Me.grbNetML.Location = New System.Drawing.Point(3, 93)
        Me.grbNetML.Name = "grbNetML"
        Me.grbNetML.Size = New System.Drawing.Size(234, 134)
        Me.grbNetML.TabIndex = 0
        Me.grbNetML.Text = "Netzwerk"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.btnDkTestML)
        Me.Panel2.Controls.Add(Me.prgRSSI)
        Me.Panel2.Controls.Add(Me.lblRfMac)
        Me.Panel2.Controls.Add(Me.lblDalvoza)
        Me.Panel2.Controls.Add(Me.lblSSID)
        Me.Panel2.Controls.Add(Me.lblDatML)
        Me.Panel2.Controls.Add(Me.lblIP)
        Me.Panel2.Controls.Add(Me.lblRfML)
        Me.Panel2.Controls.Add(Me.lblRsML)
        Me.Panel2.Controls.Add(Me.lblSsML)
        Me.Panel2.Controls.Add(Me.lblIpML)
        Me.Panel2.Location = New System.Drawing.Point(3, 14)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(228, 117)
        '
        'btnDkTestML
        '
        Me.btnDkTestML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDkTestML.Location = New System.Drawing.Point(172, 87)
        Me.btnDkTestML.Name = "btnDkTestML"
        Me.btnDkTestML.Size = New System.Drawing.Size(45, 25)
        Me.btnDkTestML.TabIndex = 15
        Me.btnDkTestML.Text = "Test"
        '
        'prgRSSI
        '
        Me.prgRSSI.BackColor = System.Drawing.Color.YellowGreen
        Me.prgRSSI.BarColor = System.Drawing.Color.DarkGreen
        Me.prgRSSI.BarGradientColor = System.Drawing.Color.DarkSeaGreen
        Me.prgRSSI.BorderColor = System.Drawing.Color.DarkGreen
        Me.prgRSSI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.prgRSSI.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.prgRSSI.Location = New System.Drawing.Point(101, 45)
        Me.prgRSSI.Maximum = 50
        Me.prgRSSI.Name = "prgRSSI"
        Me.prgRSSI.ShowPercentValueText = True
        Me.prgRSSI.Size = New System.Drawing.Size(122, 18)
        Me.prgRSSI.Step = 0
        Me.prgRSSI.TabIndex = 5
        Me.prgRSSI.Value = 29
        '
        'lblRfMac
        '
        Me.lblRfMac.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblRfMac.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblRfMac.Location = New System.Drawing.Point(59, 69)
        Me.lblRfMac.Name = "lblRfMac"
        Me.lblRfMac.Size = New System.Drawing.Size(163, 14)
        Me.lblRfMac.Text = "Unbekannt ..."
        Me.lblRfMac.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDalvoza
        '
        Me.lblDalvoza.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblDalvoza.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblDalvoza.Location = New System.Drawing.Point(77, 90)
        Me.lblDalvoza.Name = "lblDalvoza"
        Me.lblDalvoza.Size = New System.Drawing.Size(88, 19)
        Me.lblDalvoza.Text = "Unbekannt ..."
        '
        'lblSSID
        '
        Me.lblSSID.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblSSID.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblSSID.Location = New System.Drawing.Point(101, 28)
        Me.lblSSID.Name = "lblSSID"
        Me.lblSSID.Size = New System.Drawing.Size(122, 19)
        Me.lblSSID.Text = "Unbekannt ..."
        '
        'lblDatML
        '
        Me.lblDatML.Location = New System.Drawing.Point(8, 90)
        Me.lblDatML.Name = "lblDatML"
        Me.lblDatML.Size = New System.Drawing.Size(95, 19)
        Me.lblDatML.Text = "DALVOZA:"
        '
        'lblIP
        '
        Me.lblIP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblIP.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblIP.Location = New System.Drawing.Point(101, 9)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(122, 19)
        Me.lblIP.Text = "Unbekannt ..."
        '
        'lblRfML
        '
        Me.lblRfML.Location = New System.Drawing.Point(8, 68)
        Me.lblRfML.Name = "lblRfML"
        Me.lblRfML.Size = New System.Drawing.Size(95, 19)
        Me.lblRfML.Text = "RF MAC:"
        '
        'lblRsML
        '
        Me.lblRsML.Location = New System.Drawing.Point(8, 47)
        Me.lblRsML.Name = "lblRsML"
        Me.lblRsML.Size = New System.Drawing.Size(95, 19)
        Me.lblRsML.Text = "RSSI:"
        '
        'lblSsML
        '
        Me.lblSsML.Location = New System.Drawing.Point(8, 28)
        Me.lblSsML.Name = "lblSsML"
        Me.lblSsML.Size = New System.Drawing.Size(95, 19)
        Me.lblSsML.Text = "SSID:"
        '
        'lblIpML
        '
        Me.lblIpML.Location = New System.Drawing.Point(8, 9)
        Me.lblIpML.Name = "lblIpML"
        Me.lblIpML.Size = New System.Drawing.Size(95, 19)
        Me.lblIpML.Text = "IP Adresse:"
        '
        'tmrRefresh
        '
        Me.tmrRefresh.Interval = 1000
        '
        'frmStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.grbNetML)
        Me.Controls.Add(Me.grbDevML)
        Me.Controls.Add(Me.btnSettingsML)
        Me.Controls.Add(Me.btnCancelML)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "frmStatus"
        Me.Text = "Status"
        Me.Panel1.ResumeLayout(False)
        Me.grbDevML.ResumeLayout(False)
        Me.grbNetML.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancelML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSettingsML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents lblBatML As System.Windows.Forms.Label
    Friend WithEvents BatteryLife1 As OpenNETCF.Windows.Forms.BatteryLife
    Friend WithEvents grbDevML As OpenNETCF.Windows.Forms.GroupBox
    Friend WithEvents lblDeviceID As System.Windows.Forms.Label
    Friend WithEvents lblDevML As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents grbNetML As OpenNETCF.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblIP As System.Windows.Forms.Label
    Friend WithEvents lblSsML As System.Windows.Forms.Label
    Friend WithEvents lblIpML As System.Windows.Forms.Label
    Friend WithEvents lblSSID As System.Windows.Forms.Label
    Friend WithEvents prgRSSI As OpenNETCF.Windows.Forms.ProgressBar2
    Friend WithEvents lblRfMac As System.Windows.Forms.Label
    Friend WithEvents lblRfML As System.Windows.Forms.Label
    Friend WithEvents lblRsML As System.Windows.Forms.Label
    Friend WithEvents tmrRefresh As System.Windows.Forms.Timer
    Friend WithEvents lblDalvoza As System.Windows.Forms.Label
    Friend WithEvents lblDatML As System.Windows.Forms.Label
    Friend WithEvents btnDkTestML As OpenNETCF.Windows.Forms.Button2
End Class
