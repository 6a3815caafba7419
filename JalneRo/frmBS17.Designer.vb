<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBS17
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBS17))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblZiel = New System.Windows.Forms.Label()
        Me.lblZielML = New System.Windows.Forms.Label()
        Me.lblAuf = New System.Windows.Forms.Label()
        Me.lblAufML = New System.Windows.Forms.Label()
        Me.lblMenge = New System.Windows.Forms.Label()
        Me.lblMengeML = New System.Windows.Forms.Label()
        Me.lblLP = New System.Windows.Forms.Label()
        Me.lblLPML = New System.Windows.Forms.Label()
        Me.lblLO = New System.Windows.Forms.Label()
        Me.lblLOML = New System.Windows.Forms.Label()
        Me.lblArtBez2 = New System.Windows.Forms.Label()
        Me.lblArtBez1 = New System.Windows.Forms.Label()
        Me.lblArtNr = New System.Windows.Forms.Label()
        Me.lblArtNrML = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtLP = New System.Windows.Forms.TextBox()
        Me.lblLP1ML = New System.Windows.Forms.Label()
        Me.lblBME = New System.Windows.Forms.Label()
        Me.txtMenge = New System.Windows.Forms.TextBox()
        Me.lblMgeML = New System.Windows.Forms.Label()
        Me.btnSaveML = New OpenNETCF.Windows.Forms.Button2()
        Me.btnBackML = New OpenNETCF.Windows.Forms.Button2()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblZiel)
        Me.Panel1.Controls.Add(Me.lblZielML)
        Me.Panel1.Controls.Add(Me.lblAuf)
        Me.Panel1.Controls.Add(Me.lblAufML)
        Me.Panel1.Controls.Add(Me.lblMenge)
        Me.Panel1.Controls.Add(Me.lblMengeML)
        Me.Panel1.Controls.Add(Me.lblLP)
        Me.Panel1.Controls.Add(Me.lblLPML)
        Me.Panel1.Controls.Add(Me.lblLO)
        Me.Panel1.Controls.Add(Me.lblLOML)
        Me.Panel1.Controls.Add(Me.lblArtBez2)
        Me.Panel1.Controls.Add(Me.lblArtBez1)
        Me.Panel1.Controls.Add(Me.lblArtNr)
        Me.Panel1.Controls.Add(Me.lblArtNrML)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(234, 154)
        '
        'lblZiel
        '
        Me.lblZiel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblZiel.Location = New System.Drawing.Point(46, 133)
        Me.lblZiel.Name = "lblZiel"
        Me.lblZiel.Size = New System.Drawing.Size(185, 20)
        Me.lblZiel.Text = "1234567890"
        '
        'lblZielML
        '
        Me.lblZielML.Location = New System.Drawing.Point(4, 133)
        Me.lblZielML.Name = "lblZielML"
        Me.lblZielML.Size = New System.Drawing.Size(98, 20)
        Me.lblZielML.Text = "Ziel:"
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
        'lblMenge
        '
        Me.lblMenge.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblMenge.Location = New System.Drawing.Point(69, 81)
        Me.lblMenge.Name = "lblMenge"
        Me.lblMenge.Size = New System.Drawing.Size(165, 20)
        Me.lblMenge.Text = "1234567890"
        '
        'lblMengeML
        '
        Me.lblMengeML.Location = New System.Drawing.Point(4, 81)
        Me.lblMengeML.Name = "lblMengeML"
        Me.lblMengeML.Size = New System.Drawing.Size(98, 20)
        Me.lblMengeML.Text = "Menge:"
        '
        'lblLP
        '
        Me.lblLP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblLP.Location = New System.Drawing.Point(69, 115)
        Me.lblLP.Name = "lblLP"
        Me.lblLP.Size = New System.Drawing.Size(162, 20)
        Me.lblLP.Text = "1234567890"
        '
        'lblLPML
        '
        Me.lblLPML.Location = New System.Drawing.Point(4, 115)
        Me.lblLPML.Name = "lblLPML"
        Me.lblLPML.Size = New System.Drawing.Size(98, 20)
        Me.lblLPML.Text = "Lagerplatz:"
        '
        'lblLO
        '
        Me.lblLO.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblLO.Location = New System.Drawing.Point(69, 98)
        Me.lblLO.Name = "lblLO"
        Me.lblLO.Size = New System.Drawing.Size(168, 20)
        Me.lblLO.Text = "1234567890"
        '
        'lblLOML
        '
        Me.lblLOML.Location = New System.Drawing.Point(4, 98)
        Me.lblLOML.Name = "lblLOML"
        Me.lblLOML.Size = New System.Drawing.Size(98, 20)
        Me.lblLOML.Text = "Lagerort:"
        '
        'lblArtBez2
        '
        Me.lblArtBez2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtBez2.Location = New System.Drawing.Point(2, 54)
        Me.lblArtBez2.Name = "lblArtBez2"
        Me.lblArtBez2.Size = New System.Drawing.Size(281, 20)
        Me.lblArtBez2.Text = "123456789012345678901234567890"
        '
        'lblArtBez1
        '
        Me.lblArtBez1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtBez1.Location = New System.Drawing.Point(2, 37)
        Me.lblArtBez1.Name = "lblArtBez1"
        Me.lblArtBez1.Size = New System.Drawing.Size(281, 20)
        Me.lblArtBez1.Text = "123456789012345678901234567890"
        '
        'lblArtNr
        '
        Me.lblArtNr.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtNr.Location = New System.Drawing.Point(69, 20)
        Me.lblArtNr.Name = "lblArtNr"
        Me.lblArtNr.Size = New System.Drawing.Size(202, 20)
        Me.lblArtNr.Text = "12345678901234567890"
        '
        'lblArtNrML
        '
        Me.lblArtNrML.Location = New System.Drawing.Point(2, 20)
        Me.lblArtNrML.Name = "lblArtNrML"
        Me.lblArtNrML.Size = New System.Drawing.Size(100, 20)
        Me.lblArtNrML.Text = "Artikelnr.:"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.Controls.Add(Me.txtLP)
        Me.Panel2.Controls.Add(Me.lblLP1ML)
        Me.Panel2.Controls.Add(Me.lblBME)
        Me.Panel2.Controls.Add(Me.txtMenge)
        Me.Panel2.Controls.Add(Me.lblMgeML)
        Me.Panel2.Location = New System.Drawing.Point(3, 157)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(234, 73)
        '
        'txtLP
        '
        Me.txtLP.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.txtLP.Location = New System.Drawing.Point(84, 44)
        Me.txtLP.Name = "txtLP"
        Me.txtLP.Size = New System.Drawing.Size(100, 24)
        Me.txtLP.TabIndex = 8
        Me.txtLP.Text = "1234567890"
        '
        'lblLP1ML
        '
        Me.lblLP1ML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblLP1ML.Location = New System.Drawing.Point(3, 44)
        Me.lblLP1ML.Name = "lblLP1ML"
        Me.lblLP1ML.Size = New System.Drawing.Size(100, 20)
        Me.lblLP1ML.Text = "Lagerplatz"
        '
        'lblBME
        '
        Me.lblBME.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblBME.Location = New System.Drawing.Point(185, 7)
        Me.lblBME.Name = "lblBME"
        Me.lblBME.Size = New System.Drawing.Size(100, 20)
        Me.lblBME.Text = "12345"
        '
        'txtMenge
        '
        Me.txtMenge.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.txtMenge.Location = New System.Drawing.Point(84, 6)
        Me.txtMenge.Name = "txtMenge"
        Me.txtMenge.Size = New System.Drawing.Size(100, 24)
        Me.txtMenge.TabIndex = 3
        Me.txtMenge.Text = "1234567.12"
        '
        'lblMgeML
        '
        Me.lblMgeML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblMgeML.Location = New System.Drawing.Point(3, 6)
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
        Me.btnSaveML.TabIndex = 59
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
        Me.btnBackML.TabIndex = 58
        Me.btnBackML.Text = "Zurück"
        Me.btnBackML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
        '
        'frmBS17
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnSaveML)
        Me.Controls.Add(Me.btnBackML)
        Me.Controls.Add(Me.Panel1)
        Me.MinimizeBox = False
        Me.Name = "frmBS17"
        Me.Text = "Kommi Details (BS17)"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblAuf As System.Windows.Forms.Label
    Friend WithEvents lblAufML As System.Windows.Forms.Label
    Friend WithEvents lblMenge As System.Windows.Forms.Label
    Friend WithEvents lblMengeML As System.Windows.Forms.Label
    Friend WithEvents lblLP As System.Windows.Forms.Label
    Friend WithEvents lblLPML As System.Windows.Forms.Label
    Friend WithEvents lblLO As System.Windows.Forms.Label
    Friend WithEvents lblLOML As System.Windows.Forms.Label
    Friend WithEvents lblArtBez2 As System.Windows.Forms.Label
    Friend WithEvents lblArtBez1 As System.Windows.Forms.Label
    Friend WithEvents lblArtNr As System.Windows.Forms.Label
    Friend WithEvents lblArtNrML As System.Windows.Forms.Label
    Friend WithEvents lblZiel As System.Windows.Forms.Label
    Friend WithEvents lblZielML As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtLP As System.Windows.Forms.TextBox
    Friend WithEvents lblLP1ML As System.Windows.Forms.Label
    Friend WithEvents lblBME As System.Windows.Forms.Label
    Friend WithEvents txtMenge As System.Windows.Forms.TextBox
    Friend WithEvents lblMgeML As System.Windows.Forms.Label
    Friend WithEvents btnSaveML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnBackML As OpenNETCF.Windows.Forms.Button2
End Class
