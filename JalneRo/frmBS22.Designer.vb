<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBS22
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
        Me.lblAuf = New System.Windows.Forms.Label
        Me.lblAufML = New System.Windows.Forms.Label
        Me.lblArtBez1 = New System.Windows.Forms.Label
        Me.lblHArtNr = New System.Windows.Forms.Label
        Me.lblHArtNrML = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblArtBez2 = New System.Windows.Forms.Label
        Me.lblKArtNr = New System.Windows.Forms.Label
        Me.lblKArtNrML = New System.Windows.Forms.Label
        Me.btnExitML = New OpenNETCF.Windows.Forms.Button2
        Me.btnNextML = New OpenNETCF.Windows.Forms.Button2
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtSn = New System.Windows.Forms.TextBox
        Me.lstSn = New System.Windows.Forms.ListBox
        Me.lblSnML = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblAuf
        '
        Me.lblAuf.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblAuf.Location = New System.Drawing.Point(69, 2)
        Me.lblAuf.Name = "lblAuf"
        Me.lblAuf.Size = New System.Drawing.Size(202, 20)
        Me.lblAuf.Text = "12345678901234567890"
        '
        'lblAufML
        '
        Me.lblAufML.Location = New System.Drawing.Point(2, 2)
        Me.lblAufML.Name = "lblAufML"
        Me.lblAufML.Size = New System.Drawing.Size(100, 20)
        Me.lblAufML.Text = "Lagerauftr.:"
        '
        'lblArtBez1
        '
        Me.lblArtBez1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtBez1.Location = New System.Drawing.Point(3, 60)
        Me.lblArtBez1.Name = "lblArtBez1"
        Me.lblArtBez1.Size = New System.Drawing.Size(281, 20)
        Me.lblArtBez1.Text = "123456789012345678901234567890"
        '
        'lblHArtNr
        '
        Me.lblHArtNr.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblHArtNr.Location = New System.Drawing.Point(78, 20)
        Me.lblHArtNr.Name = "lblHArtNr"
        Me.lblHArtNr.Size = New System.Drawing.Size(193, 20)
        Me.lblHArtNr.Text = "12345678901234567890"
        '
        'lblHArtNrML
        '
        Me.lblHArtNrML.Location = New System.Drawing.Point(2, 20)
        Me.lblHArtNrML.Name = "lblHArtNrML"
        Me.lblHArtNrML.Size = New System.Drawing.Size(100, 20)
        Me.lblHArtNrML.Text = "H-Artikellnr.:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblArtBez2)
        Me.Panel1.Controls.Add(Me.lblKArtNr)
        Me.Panel1.Controls.Add(Me.lblKArtNrML)
        Me.Panel1.Controls.Add(Me.lblAuf)
        Me.Panel1.Controls.Add(Me.lblAufML)
        Me.Panel1.Controls.Add(Me.lblHArtNr)
        Me.Panel1.Controls.Add(Me.lblArtBez1)
        Me.Panel1.Controls.Add(Me.lblHArtNrML)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(234, 105)
        '
        'lblArtBez2
        '
        Me.lblArtBez2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtBez2.Location = New System.Drawing.Point(3, 80)
        Me.lblArtBez2.Name = "lblArtBez2"
        Me.lblArtBez2.Size = New System.Drawing.Size(281, 20)
        Me.lblArtBez2.Text = "123456789012345678901234567890"
        '
        'lblKArtNr
        '
        Me.lblKArtNr.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblKArtNr.Location = New System.Drawing.Point(78, 40)
        Me.lblKArtNr.Name = "lblKArtNr"
        Me.lblKArtNr.Size = New System.Drawing.Size(193, 20)
        Me.lblKArtNr.Text = "12345678901234567890"
        '
        'lblKArtNrML
        '
        Me.lblKArtNrML.Location = New System.Drawing.Point(2, 40)
        Me.lblKArtNrML.Name = "lblKArtNrML"
        Me.lblKArtNrML.Size = New System.Drawing.Size(100, 20)
        Me.lblKArtNrML.Text = "K-Artikellnr.:"
        '
        'btnExitML
        '
        Me.btnExitML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnExitML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExitML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnExitML.Location = New System.Drawing.Point(3, 233)
        Me.btnExitML.Name = "btnExitML"
        Me.btnExitML.Size = New System.Drawing.Size(74, 36)
        Me.btnExitML.TabIndex = 49
        Me.btnExitML.Text = "Beenden"
        '
        'btnNextML
        '
        Me.btnNextML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnNextML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNextML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnNextML.Location = New System.Drawing.Point(163, 233)
        Me.btnNextML.Name = "btnNextML"
        Me.btnNextML.Size = New System.Drawing.Size(74, 36)
        Me.btnNextML.TabIndex = 50
        Me.btnNextML.Text = "Nächste S/N"
        Me.btnNextML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.TopCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.Controls.Add(Me.txtSn)
        Me.Panel2.Controls.Add(Me.lstSn)
        Me.Panel2.Controls.Add(Me.lblSnML)
        Me.Panel2.Location = New System.Drawing.Point(3, 107)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(234, 120)
        '
        'txtSn
        '
        Me.txtSn.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.txtSn.Location = New System.Drawing.Point(3, 29)
        Me.txtSn.Name = "txtSn"
        Me.txtSn.Size = New System.Drawing.Size(227, 24)
        Me.txtSn.TabIndex = 2
        Me.txtSn.Text = "12345678901234567890"
        '
        'lstSn
        '
        Me.lstSn.Location = New System.Drawing.Point(3, 59)
        Me.lstSn.Name = "lstSn"
        Me.lstSn.Size = New System.Drawing.Size(227, 58)
        Me.lstSn.TabIndex = 1
        '
        'lblSnML
        '
        Me.lblSnML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblSnML.Location = New System.Drawing.Point(3, 3)
        Me.lblSnML.Name = "lblSnML"
        Me.lblSnML.Size = New System.Drawing.Size(228, 20)
        Me.lblSnML.Text = "SN Komponente:"
        '
        'frmBS22
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnNextML)
        Me.Controls.Add(Me.btnExitML)
        Me.Controls.Add(Me.Panel1)
        Me.MinimizeBox = False
        Me.Name = "frmBS22"
        Me.Text = "Konfig. Komp. S/N (BS22)"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblAuf As System.Windows.Forms.Label
    Friend WithEvents lblAufML As System.Windows.Forms.Label
    Friend WithEvents lblArtBez1 As System.Windows.Forms.Label
    Friend WithEvents lblHArtNr As System.Windows.Forms.Label
    Friend WithEvents lblHArtNrML As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblKArtNr As System.Windows.Forms.Label
    Friend WithEvents lblKArtNrML As System.Windows.Forms.Label
    Friend WithEvents lblArtBez2 As System.Windows.Forms.Label
    Friend WithEvents btnExitML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnNextML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtSn As System.Windows.Forms.TextBox
    Friend WithEvents lstSn As System.Windows.Forms.ListBox
    Friend WithEvents lblSnML As System.Windows.Forms.Label
End Class
