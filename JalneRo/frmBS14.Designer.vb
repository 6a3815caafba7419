<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBS14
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBS14))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblMenge = New System.Windows.Forms.Label
        Me.lblMengeML = New System.Windows.Forms.Label
        Me.lblLP = New System.Windows.Forms.Label
        Me.lblQLPML = New System.Windows.Forms.Label
        Me.lblLO = New System.Windows.Forms.Label
        Me.lblQLOML = New System.Windows.Forms.Label
        Me.lblArtBez2 = New System.Windows.Forms.Label
        Me.lblArtBez1 = New System.Windows.Forms.Label
        Me.lblArtNr = New System.Windows.Forms.Label
        Me.lblArtNrML = New System.Windows.Forms.Label
        Me.btnSaveML = New OpenNETCF.Windows.Forms.Button2
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtZLP = New System.Windows.Forms.TextBox
        Me.lblZLPML = New System.Windows.Forms.Label
        Me.txtZLO = New System.Windows.Forms.TextBox
        Me.lblZLOML = New System.Windows.Forms.Label
        Me.btnBackML = New OpenNETCF.Windows.Forms.Button2
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblMenge)
        Me.Panel1.Controls.Add(Me.lblMengeML)
        Me.Panel1.Controls.Add(Me.lblLP)
        Me.Panel1.Controls.Add(Me.lblQLPML)
        Me.Panel1.Controls.Add(Me.lblLO)
        Me.Panel1.Controls.Add(Me.lblQLOML)
        Me.Panel1.Controls.Add(Me.lblArtBez2)
        Me.Panel1.Controls.Add(Me.lblArtBez1)
        Me.Panel1.Controls.Add(Me.lblArtNr)
        Me.Panel1.Controls.Add(Me.lblArtNrML)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(234, 132)
        '
        'lblMenge
        '
        Me.lblMenge.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblMenge.Location = New System.Drawing.Point(69, 105)
        Me.lblMenge.Name = "lblMenge"
        Me.lblMenge.Size = New System.Drawing.Size(165, 20)
        Me.lblMenge.Text = "1234567890"
        '
        'lblMengeML
        '
        Me.lblMengeML.Location = New System.Drawing.Point(4, 105)
        Me.lblMengeML.Name = "lblMengeML"
        Me.lblMengeML.Size = New System.Drawing.Size(98, 20)
        Me.lblMengeML.Text = "Menge:"
        '
        'lblLP
        '
        Me.lblLP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblLP.Location = New System.Drawing.Point(108, 85)
        Me.lblLP.Name = "lblLP"
        Me.lblLP.Size = New System.Drawing.Size(129, 20)
        Me.lblLP.Text = "1234567890"
        '
        'lblQLPML
        '
        Me.lblQLPML.Location = New System.Drawing.Point(4, 85)
        Me.lblQLPML.Name = "lblQLPML"
        Me.lblQLPML.Size = New System.Drawing.Size(98, 20)
        Me.lblQLPML.Text = "Quell-Lagerplatz:"
        '
        'lblLO
        '
        Me.lblLO.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblLO.Location = New System.Drawing.Point(108, 68)
        Me.lblLO.Name = "lblLO"
        Me.lblLO.Size = New System.Drawing.Size(129, 20)
        Me.lblLO.Text = "1234567890"
        '
        'lblQLOML
        '
        Me.lblQLOML.Location = New System.Drawing.Point(4, 68)
        Me.lblQLOML.Name = "lblQLOML"
        Me.lblQLOML.Size = New System.Drawing.Size(98, 20)
        Me.lblQLOML.Text = "Quell-Lagerort:"
        '
        'lblArtBez2
        '
        Me.lblArtBez2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtBez2.Location = New System.Drawing.Point(2, 39)
        Me.lblArtBez2.Name = "lblArtBez2"
        Me.lblArtBez2.Size = New System.Drawing.Size(281, 20)
        Me.lblArtBez2.Text = "123456789012345678901234567890"
        '
        'lblArtBez1
        '
        Me.lblArtBez1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtBez1.Location = New System.Drawing.Point(2, 22)
        Me.lblArtBez1.Name = "lblArtBez1"
        Me.lblArtBez1.Size = New System.Drawing.Size(281, 20)
        Me.lblArtBez1.Text = "123456789012345678901234567890"
        '
        'lblArtNr
        '
        Me.lblArtNr.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtNr.Location = New System.Drawing.Point(69, 4)
        Me.lblArtNr.Name = "lblArtNr"
        Me.lblArtNr.Size = New System.Drawing.Size(202, 20)
        Me.lblArtNr.Text = "12345678901234567890"
        '
        'lblArtNrML
        '
        Me.lblArtNrML.Location = New System.Drawing.Point(2, 4)
        Me.lblArtNrML.Name = "lblArtNrML"
        Me.lblArtNrML.Size = New System.Drawing.Size(100, 20)
        Me.lblArtNrML.Text = "Artikelnr.:"
        '
        'btnSaveML
        '
        Me.btnSaveML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnSaveML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnSaveML.Location = New System.Drawing.Point(163, 233)
        Me.btnSaveML.Name = "btnSaveML"
        Me.btnSaveML.Size = New System.Drawing.Size(74, 36)
        Me.btnSaveML.TabIndex = 58
        Me.btnSaveML.Text = "Buchen"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.Controls.Add(Me.txtZLP)
        Me.Panel2.Controls.Add(Me.lblZLPML)
        Me.Panel2.Controls.Add(Me.txtZLO)
        Me.Panel2.Controls.Add(Me.lblZLOML)
        Me.Panel2.Location = New System.Drawing.Point(3, 131)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(234, 96)
        '
        'txtZLP
        '
        Me.txtZLP.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.txtZLP.Location = New System.Drawing.Point(88, 59)
        Me.txtZLP.Name = "txtZLP"
        Me.txtZLP.Size = New System.Drawing.Size(143, 24)
        Me.txtZLP.TabIndex = 10
        Me.txtZLP.Text = "1234567890"
        '
        'lblZLPML
        '
        Me.lblZLPML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblZLPML.Location = New System.Drawing.Point(3, 59)
        Me.lblZLPML.Name = "lblZLPML"
        Me.lblZLPML.Size = New System.Drawing.Size(100, 20)
        Me.lblZLPML.Text = "Ziel-LP"
        '
        'txtZLO
        '
        Me.txtZLO.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.txtZLO.Location = New System.Drawing.Point(88, 14)
        Me.txtZLO.Name = "txtZLO"
        Me.txtZLO.Size = New System.Drawing.Size(143, 24)
        Me.txtZLO.TabIndex = 9
        Me.txtZLO.Text = "1234567890"
        '
        'lblZLOML
        '
        Me.lblZLOML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblZLOML.Location = New System.Drawing.Point(3, 14)
        Me.lblZLOML.Name = "lblZLOML"
        Me.lblZLOML.Size = New System.Drawing.Size(100, 20)
        Me.lblZLOML.Text = "Ziel-LO"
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
        Me.btnBackML.TabIndex = 57
        Me.btnBackML.Text = "Zurück"
        Me.btnBackML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
        '
        'frmBS14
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
        Me.Name = "frmBS14"
        Me.Text = "Umlagerung Ziel-LO (BS14)"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblArtBez2 As System.Windows.Forms.Label
    Friend WithEvents lblArtBez1 As System.Windows.Forms.Label
    Friend WithEvents lblArtNr As System.Windows.Forms.Label
    Friend WithEvents lblArtNrML As System.Windows.Forms.Label
    Friend WithEvents lblMenge As System.Windows.Forms.Label
    Friend WithEvents lblMengeML As System.Windows.Forms.Label
    Friend WithEvents lblLP As System.Windows.Forms.Label
    Friend WithEvents lblQLPML As System.Windows.Forms.Label
    Friend WithEvents lblLO As System.Windows.Forms.Label
    Friend WithEvents lblQLOML As System.Windows.Forms.Label
    Friend WithEvents btnSaveML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnBackML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtZLP As System.Windows.Forms.TextBox
    Friend WithEvents lblZLPML As System.Windows.Forms.Label
    Friend WithEvents txtZLO As System.Windows.Forms.TextBox
    Friend WithEvents lblZLOML As System.Windows.Forms.Label
End Class
