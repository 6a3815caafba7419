<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBS12
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBS12))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblLO = New System.Windows.Forms.Label
        Me.lblLOML = New System.Windows.Forms.Label
        Me.lblArtBez2 = New System.Windows.Forms.Label
        Me.lblArtBez1 = New System.Windows.Forms.Label
        Me.lblArtNr = New System.Windows.Forms.Label
        Me.lblArtNrML = New System.Windows.Forms.Label
        Me.lblPos = New System.Windows.Forms.Label
        Me.lblPosML = New System.Windows.Forms.Label
        Me.lblOffMge = New System.Windows.Forms.Label
        Me.lblOffMgeML = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtLP = New System.Windows.Forms.TextBox
        Me.lblLPML = New System.Windows.Forms.Label
        Me.lblBME = New System.Windows.Forms.Label
        Me.txtMenge = New System.Windows.Forms.TextBox
        Me.lblSn = New System.Windows.Forms.Label
        Me.lblSnML = New System.Windows.Forms.Label
        Me.lblMgeML = New System.Windows.Forms.Label
        Me.btnSaveML = New OpenNETCF.Windows.Forms.Button2
        Me.btnBackML = New OpenNETCF.Windows.Forms.Button2
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblLO)
        Me.Panel1.Controls.Add(Me.lblLOML)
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
        Me.Panel1.Size = New System.Drawing.Size(234, 122)
        '
        'lblLO
        '
        Me.lblLO.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblLO.Location = New System.Drawing.Point(62, 99)
        Me.lblLO.Name = "lblLO"
        Me.lblLO.Size = New System.Drawing.Size(100, 20)
        Me.lblLO.Text = "1234567890"
        '
        'lblLOML
        '
        Me.lblLOML.Location = New System.Drawing.Point(3, 99)
        Me.lblLOML.Name = "lblLOML"
        Me.lblLOML.Size = New System.Drawing.Size(100, 20)
        Me.lblLOML.Text = "Lagerort:"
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
        Me.lblOffMge.Location = New System.Drawing.Point(94, 79)
        Me.lblOffMge.Name = "lblOffMge"
        Me.lblOffMge.Size = New System.Drawing.Size(100, 20)
        Me.lblOffMge.Text = "1234567.12"
        '
        'lblOffMgeML
        '
        Me.lblOffMgeML.Location = New System.Drawing.Point(3, 79)
        Me.lblOffMgeML.Name = "lblOffMgeML"
        Me.lblOffMgeML.Size = New System.Drawing.Size(100, 20)
        Me.lblOffMgeML.Text = "Offene Menge:"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.Controls.Add(Me.txtLP)
        Me.Panel2.Controls.Add(Me.lblLPML)
        Me.Panel2.Controls.Add(Me.lblBME)
        Me.Panel2.Controls.Add(Me.txtMenge)
        Me.Panel2.Controls.Add(Me.lblSn)
        Me.Panel2.Controls.Add(Me.lblSnML)
        Me.Panel2.Controls.Add(Me.lblMgeML)
        Me.Panel2.Location = New System.Drawing.Point(3, 125)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(234, 102)
        '
        'txtLP
        '
        Me.txtLP.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.txtLP.Location = New System.Drawing.Point(84, 75)
        Me.txtLP.Name = "txtLP"
        Me.txtLP.Size = New System.Drawing.Size(100, 24)
        Me.txtLP.TabIndex = 8
        Me.txtLP.Text = "1234567890"
        '
        'lblLPML
        '
        Me.lblLPML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblLPML.Location = New System.Drawing.Point(3, 75)
        Me.lblLPML.Name = "lblLPML"
        Me.lblLPML.Size = New System.Drawing.Size(100, 20)
        Me.lblLPML.Text = "Lagerplatz"
        '
        'lblBME
        '
        Me.lblBME.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblBME.Location = New System.Drawing.Point(185, 49)
        Me.lblBME.Name = "lblBME"
        Me.lblBME.Size = New System.Drawing.Size(100, 20)
        Me.lblBME.Text = "12345"
        '
        'txtMenge
        '
        Me.txtMenge.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.txtMenge.Location = New System.Drawing.Point(84, 48)
        Me.txtMenge.Name = "txtMenge"
        Me.txtMenge.Size = New System.Drawing.Size(100, 24)
        Me.txtMenge.TabIndex = 3
        Me.txtMenge.Text = "1234567.12"
        '
        'lblSn
        '
        Me.lblSn.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblSn.Location = New System.Drawing.Point(135, 15)
        Me.lblSn.Name = "lblSn"
        Me.lblSn.Size = New System.Drawing.Size(95, 20)
        Me.lblSn.Text = "1234"
        '
        'lblSnML
        '
        Me.lblSnML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblSnML.Location = New System.Drawing.Point(3, 15)
        Me.lblSnML.Name = "lblSnML"
        Me.lblSnML.Size = New System.Drawing.Size(130, 20)
        Me.lblSnML.Text = "Seriennummern:"
        '
        'lblMgeML
        '
        Me.lblMgeML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblMgeML.Location = New System.Drawing.Point(3, 48)
        Me.lblMgeML.Name = "lblMgeML"
        Me.lblMgeML.Size = New System.Drawing.Size(100, 20)
        Me.lblMgeML.Text = "Menge"
        '
        'btnSaveML
        '
        Me.btnSaveML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnSaveML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnSaveML.Location = New System.Drawing.Point(163, 233)
        Me.btnSaveML.Name = "btnSaveML"
        Me.btnSaveML.Size = New System.Drawing.Size(74, 36)
        Me.btnSaveML.TabIndex = 45
        Me.btnSaveML.Text = "Buchen"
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
        Me.btnBackML.TabIndex = 19
        Me.btnBackML.Text = "Zurück"
        Me.btnBackML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
        '
        'frmBS12
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSaveML)
        Me.Controls.Add(Me.btnBackML)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.MinimizeBox = False
        Me.Name = "frmBS12"
        Me.Text = "Rep Menge (BS12)"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblArtBez2 As System.Windows.Forms.Label
    Friend WithEvents lblArtBez1 As System.Windows.Forms.Label
    Friend WithEvents lblArtNr As System.Windows.Forms.Label
    Friend WithEvents lblArtNrML As System.Windows.Forms.Label
    Friend WithEvents lblPos As System.Windows.Forms.Label
    Friend WithEvents lblPosML As System.Windows.Forms.Label
    Friend WithEvents lblLO As System.Windows.Forms.Label
    Friend WithEvents lblLOML As System.Windows.Forms.Label
    Friend WithEvents lblOffMge As System.Windows.Forms.Label
    Friend WithEvents lblOffMgeML As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtMenge As System.Windows.Forms.TextBox
    Friend WithEvents lblSn As System.Windows.Forms.Label
    Friend WithEvents lblSnML As System.Windows.Forms.Label
    Friend WithEvents lblMgeML As System.Windows.Forms.Label
    Friend WithEvents lblBME As System.Windows.Forms.Label
    Friend WithEvents btnBackML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnSaveML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents txtLP As System.Windows.Forms.TextBox
    Friend WithEvents lblLPML As System.Windows.Forms.Label
End Class
