<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBS7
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBS7))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblArtBez2 = New System.Windows.Forms.Label
        Me.lblArtBez1 = New System.Windows.Forms.Label
        Me.lblArtNr = New System.Windows.Forms.Label
        Me.lblArtNrML = New System.Windows.Forms.Label
        Me.lblPos = New System.Windows.Forms.Label
        Me.lblPosML = New System.Windows.Forms.Label
        Me.lblOffMge = New System.Windows.Forms.Label
        Me.lblOffMgeML = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblMenge = New System.Windows.Forms.Label
        Me.txtSn = New System.Windows.Forms.TextBox
        Me.lstSn = New System.Windows.Forms.ListBox
        Me.lblSnML = New System.Windows.Forms.Label
        Me.btnNextML = New OpenNETCF.Windows.Forms.Button2
        Me.btnBackML = New OpenNETCF.Windows.Forms.Button2
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblArtBez2)
        Me.Panel1.Controls.Add(Me.lblArtBez1)
        Me.Panel1.Controls.Add(Me.lblArtNr)
        Me.Panel1.Controls.Add(Me.lblArtNrML)
        Me.Panel1.Controls.Add(Me.lblPos)
        Me.Panel1.Controls.Add(Me.lblPosML)
        Me.Panel1.Controls.Add(Me.lblOffMge)
        Me.Panel1.Controls.Add(Me.lblOffMgeML)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(234, 104)
        '
        'lblArtBez2
        '
        Me.lblArtBez2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtBez2.Location = New System.Drawing.Point(3, 56)
        Me.lblArtBez2.Name = "lblArtBez2"
        Me.lblArtBez2.Size = New System.Drawing.Size(281, 20)
        Me.lblArtBez2.Text = "123456789012345678901234567890"
        '
        'lblArtBez1
        '
        Me.lblArtBez1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtBez1.Location = New System.Drawing.Point(3, 39)
        Me.lblArtBez1.Name = "lblArtBez1"
        Me.lblArtBez1.Size = New System.Drawing.Size(281, 20)
        Me.lblArtBez1.Text = "123456789012345678901234567890"
        '
        'lblArtNr
        '
        Me.lblArtNr.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtNr.Location = New System.Drawing.Point(70, 21)
        Me.lblArtNr.Name = "lblArtNr"
        Me.lblArtNr.Size = New System.Drawing.Size(202, 20)
        Me.lblArtNr.Text = "12345678901234567890"
        '
        'lblArtNrML
        '
        Me.lblArtNrML.Location = New System.Drawing.Point(3, 21)
        Me.lblArtNrML.Name = "lblArtNrML"
        Me.lblArtNrML.Size = New System.Drawing.Size(100, 20)
        Me.lblArtNrML.Text = "Artikelnr.:"
        '
        'lblPos
        '
        Me.lblPos.Location = New System.Drawing.Point(46, 2)
        Me.lblPos.Name = "lblPos"
        Me.lblPos.Size = New System.Drawing.Size(184, 20)
        Me.lblPos.Text = "1234567890"
        '
        'lblPosML
        '
        Me.lblPosML.Location = New System.Drawing.Point(3, 2)
        Me.lblPosML.Name = "lblPosML"
        Me.lblPosML.Size = New System.Drawing.Size(100, 20)
        Me.lblPosML.Text = "Pos.:"
        '
        'lblOffMge
        '
        Me.lblOffMge.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblOffMge.Location = New System.Drawing.Point(94, 81)
        Me.lblOffMge.Name = "lblOffMge"
        Me.lblOffMge.Size = New System.Drawing.Size(136, 20)
        Me.lblOffMge.Text = "1234567.12"
        '
        'lblOffMgeML
        '
        Me.lblOffMgeML.Location = New System.Drawing.Point(3, 81)
        Me.lblOffMgeML.Name = "lblOffMgeML"
        Me.lblOffMgeML.Size = New System.Drawing.Size(100, 20)
        Me.lblOffMgeML.Text = "Offene Menge:"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.Controls.Add(Me.lblMenge)
        Me.Panel2.Controls.Add(Me.txtSn)
        Me.Panel2.Controls.Add(Me.lstSn)
        Me.Panel2.Controls.Add(Me.lblSnML)
        Me.Panel2.Location = New System.Drawing.Point(3, 107)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(234, 120)
        '
        'lblMenge
        '
        Me.lblMenge.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblMenge.Location = New System.Drawing.Point(3, 92)
        Me.lblMenge.Name = "lblMenge"
        Me.lblMenge.Size = New System.Drawing.Size(227, 20)
        Me.lblMenge.Text = "1/1"
        Me.lblMenge.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtSn
        '
        Me.txtSn.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.txtSn.Location = New System.Drawing.Point(94, 4)
        Me.txtSn.Name = "txtSn"
        Me.txtSn.Size = New System.Drawing.Size(136, 24)
        Me.txtSn.TabIndex = 2
        Me.txtSn.Text = "12345678901234567890"
        '
        'lstSn
        '
        Me.lstSn.Location = New System.Drawing.Point(3, 31)
        Me.lstSn.Name = "lstSn"
        Me.lstSn.Size = New System.Drawing.Size(227, 58)
        Me.lstSn.TabIndex = 1
        '
        'lblSnML
        '
        Me.lblSnML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblSnML.Location = New System.Drawing.Point(3, 3)
        Me.lblSnML.Name = "lblSnML"
        Me.lblSnML.Size = New System.Drawing.Size(100, 20)
        Me.lblSnML.Text = "SN scannen:"
        '
        'btnNextML
        '
        Me.btnNextML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnNextML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNextML.Image = CType(resources.GetObject("btnNextML.Image"), System.Drawing.Image)
        Me.btnNextML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
        Me.btnNextML.Location = New System.Drawing.Point(163, 233)
        Me.btnNextML.Name = "btnNextML"
        Me.btnNextML.Size = New System.Drawing.Size(74, 36)
        Me.btnNextML.TabIndex = 25
        Me.btnNextML.Text = "Weiter"
        Me.btnNextML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        '
        'btnBackML
        '
        Me.btnBackML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnBackML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBackML.Image = CType(resources.GetObject("btnBackML.Image"), System.Drawing.Image)
        Me.btnBackML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnBackML.Location = New System.Drawing.Point(3, 233)
        Me.btnBackML.Name = "btnBackML"
        Me.btnBackML.Size = New System.Drawing.Size(74, 36)
        Me.btnBackML.TabIndex = 24
        Me.btnBackML.Text = "Zurück"
        Me.btnBackML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
        '
        'frmBS7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnNextML)
        Me.Controls.Add(Me.btnBackML)
        Me.MinimizeBox = False
        Me.Name = "frmBS7"
        Me.Text = "Ret Pos.details (BS7)"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnNextML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnBackML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblArtBez2 As System.Windows.Forms.Label
    Friend WithEvents lblArtBez1 As System.Windows.Forms.Label
    Friend WithEvents lblArtNr As System.Windows.Forms.Label
    Friend WithEvents lblArtNrML As System.Windows.Forms.Label
    Friend WithEvents lblPos As System.Windows.Forms.Label
    Friend WithEvents lblPosML As System.Windows.Forms.Label
    Friend WithEvents lblOffMge As System.Windows.Forms.Label
    Friend WithEvents lblOffMgeML As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtSn As System.Windows.Forms.TextBox
    Friend WithEvents lstSn As System.Windows.Forms.ListBox
    Friend WithEvents lblSnML As System.Windows.Forms.Label
    Friend WithEvents lblMenge As System.Windows.Forms.Label
End Class
