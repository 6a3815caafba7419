<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBS13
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBS13))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtArtNr = New System.Windows.Forms.TextBox
        Me.lblArtNrML = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblArtBez2 = New System.Windows.Forms.Label
        Me.lblArtBez1 = New System.Windows.Forms.Label
        Me.btnExitML = New OpenNETCF.Windows.Forms.Button2
        Me.btnNextML = New OpenNETCF.Windows.Forms.Button2
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblBME = New System.Windows.Forms.Label
        Me.txtMenge = New System.Windows.Forms.TextBox
        Me.lblMengeML = New System.Windows.Forms.Label
        Me.txtQLP = New System.Windows.Forms.TextBox
        Me.lblQLPML = New System.Windows.Forms.Label
        Me.txtQLO = New System.Windows.Forms.TextBox
        Me.lblQLOML = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.txtArtNr)
        Me.Panel1.Controls.Add(Me.lblArtNrML)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(234, 35)
        '
        'txtArtNr
        '
        Me.txtArtNr.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.txtArtNr.Location = New System.Drawing.Point(68, 5)
        Me.txtArtNr.Name = "txtArtNr"
        Me.txtArtNr.Size = New System.Drawing.Size(163, 24)
        Me.txtArtNr.TabIndex = 1
        Me.txtArtNr.Text = "12345678901234567890"
        '
        'lblArtNrML
        '
        Me.lblArtNrML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblArtNrML.Location = New System.Drawing.Point(3, 5)
        Me.lblArtNrML.Name = "lblArtNrML"
        Me.lblArtNrML.Size = New System.Drawing.Size(100, 20)
        Me.lblArtNrML.Text = "Artikelnr."
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.lblArtBez2)
        Me.Panel2.Controls.Add(Me.lblArtBez1)
        Me.Panel2.Location = New System.Drawing.Point(3, 38)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(234, 44)
        '
        'lblArtBez2
        '
        Me.lblArtBez2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtBez2.Location = New System.Drawing.Point(3, 20)
        Me.lblArtBez2.Name = "lblArtBez2"
        Me.lblArtBez2.Size = New System.Drawing.Size(281, 21)
        Me.lblArtBez2.Text = "123456789012345678901234567890"
        '
        'lblArtBez1
        '
        Me.lblArtBez1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtBez1.Location = New System.Drawing.Point(3, 3)
        Me.lblArtBez1.Name = "lblArtBez1"
        Me.lblArtBez1.Size = New System.Drawing.Size(281, 21)
        Me.lblArtBez1.Text = "123456789012345678901234567890"
        '
        'btnExitML
        '
        Me.btnExitML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnExitML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExitML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnExitML.Location = New System.Drawing.Point(3, 233)
        Me.btnExitML.Name = "btnExitML"
        Me.btnExitML.Size = New System.Drawing.Size(74, 36)
        Me.btnExitML.TabIndex = 56
        Me.btnExitML.Text = "Beenden"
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
        Me.btnNextML.TabIndex = 57
        Me.btnNextML.Text = "Weiter"
        Me.btnNextML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel3.Controls.Add(Me.lblBME)
        Me.Panel3.Controls.Add(Me.txtMenge)
        Me.Panel3.Controls.Add(Me.lblMengeML)
        Me.Panel3.Controls.Add(Me.txtQLP)
        Me.Panel3.Controls.Add(Me.lblQLPML)
        Me.Panel3.Controls.Add(Me.txtQLO)
        Me.Panel3.Controls.Add(Me.lblQLOML)
        Me.Panel3.Location = New System.Drawing.Point(3, 82)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(234, 145)
        '
        'lblBME
        '
        Me.lblBME.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblBME.Location = New System.Drawing.Point(184, 103)
        Me.lblBME.Name = "lblBME"
        Me.lblBME.Size = New System.Drawing.Size(100, 20)
        Me.lblBME.Text = "12345"
        '
        'txtMenge
        '
        Me.txtMenge.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.txtMenge.Location = New System.Drawing.Point(88, 103)
        Me.txtMenge.Name = "txtMenge"
        Me.txtMenge.Size = New System.Drawing.Size(91, 24)
        Me.txtMenge.TabIndex = 9
        Me.txtMenge.Text = "1234567890"
        '
        'lblMengeML
        '
        Me.lblMengeML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblMengeML.Location = New System.Drawing.Point(3, 103)
        Me.lblMengeML.Name = "lblMengeML"
        Me.lblMengeML.Size = New System.Drawing.Size(100, 20)
        Me.lblMengeML.Text = "Menge"
        '
        'txtQLP
        '
        Me.txtQLP.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.txtQLP.Location = New System.Drawing.Point(88, 59)
        Me.txtQLP.Name = "txtQLP"
        Me.txtQLP.Size = New System.Drawing.Size(143, 24)
        Me.txtQLP.TabIndex = 6
        Me.txtQLP.Text = "1234567890"
        '
        'lblQLPML
        '
        Me.lblQLPML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblQLPML.Location = New System.Drawing.Point(3, 59)
        Me.lblQLPML.Name = "lblQLPML"
        Me.lblQLPML.Size = New System.Drawing.Size(100, 20)
        Me.lblQLPML.Text = "Quell-LP"
        '
        'txtQLO
        '
        Me.txtQLO.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.txtQLO.Location = New System.Drawing.Point(88, 14)
        Me.txtQLO.Name = "txtQLO"
        Me.txtQLO.Size = New System.Drawing.Size(143, 24)
        Me.txtQLO.TabIndex = 3
        Me.txtQLO.Text = "1234567890"
        '
        'lblQLOML
        '
        Me.lblQLOML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblQLOML.Location = New System.Drawing.Point(3, 14)
        Me.lblQLOML.Name = "lblQLOML"
        Me.lblQLOML.Size = New System.Drawing.Size(100, 20)
        Me.lblQLOML.Text = "Quell-LO"
        '
        'frmBS13
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnExitML)
        Me.Controls.Add(Me.btnNextML)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.MinimizeBox = False
        Me.Name = "frmBS13"
        Me.Text = "Umlagerung Quell-LO (BS13)"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtArtNr As System.Windows.Forms.TextBox
    Friend WithEvents lblArtNrML As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblArtBez2 As System.Windows.Forms.Label
    Friend WithEvents lblArtBez1 As System.Windows.Forms.Label
    Friend WithEvents btnExitML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnNextML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblBME As System.Windows.Forms.Label
    Friend WithEvents txtMenge As System.Windows.Forms.TextBox
    Friend WithEvents lblMengeML As System.Windows.Forms.Label
    Friend WithEvents txtQLP As System.Windows.Forms.TextBox
    Friend WithEvents lblQLPML As System.Windows.Forms.Label
    Friend WithEvents txtQLO As System.Windows.Forms.TextBox
    Friend WithEvents lblQLOML As System.Windows.Forms.Label
End Class
