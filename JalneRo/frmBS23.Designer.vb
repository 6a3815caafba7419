<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBS23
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBS23))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblSn = New System.Windows.Forms.Label()
        Me.lblSnML = New System.Windows.Forms.Label()
        Me.lblArtBez2 = New System.Windows.Forms.Label()
        Me.lblKArtNr = New System.Windows.Forms.Label()
        Me.lblKArtNrML = New System.Windows.Forms.Label()
        Me.lblAuf = New System.Windows.Forms.Label()
        Me.lblAufML = New System.Windows.Forms.Label()
        Me.lblHArtNr = New System.Windows.Forms.Label()
        Me.lblArtBez1 = New System.Windows.Forms.Label()
        Me.lblHArtNrML = New System.Windows.Forms.Label()
        Me.btnBackML = New OpenNETCF.Windows.Forms.Button2()
        Me.btnSaveML = New OpenNETCF.Windows.Forms.Button2()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cbxDefML = New System.Windows.Forms.CheckBox()
        Me.txtZLP = New System.Windows.Forms.TextBox()
        Me.lblLPML = New System.Windows.Forms.Label()
        Me.txtZLO = New System.Windows.Forms.TextBox()
        Me.lblLOML = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblSn)
        Me.Panel1.Controls.Add(Me.lblSnML)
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
        Me.Panel1.Size = New System.Drawing.Size(234, 120)
        '
        'lblSn
        '
        Me.lblSn.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblSn.Location = New System.Drawing.Point(35, 100)
        Me.lblSn.Name = "lblSn"
        Me.lblSn.Size = New System.Drawing.Size(236, 20)
        Me.lblSn.Text = "12345678901234567890"
        '
        'lblSnML
        '
        Me.lblSnML.Location = New System.Drawing.Point(2, 100)
        Me.lblSnML.Name = "lblSnML"
        Me.lblSnML.Size = New System.Drawing.Size(100, 20)
        Me.lblSnML.Text = "S/N:"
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
        'lblHArtNr
        '
        Me.lblHArtNr.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblHArtNr.Location = New System.Drawing.Point(78, 20)
        Me.lblHArtNr.Name = "lblHArtNr"
        Me.lblHArtNr.Size = New System.Drawing.Size(193, 20)
        Me.lblHArtNr.Text = "12345678901234567890"
        '
        'lblArtBez1
        '
        Me.lblArtBez1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtBez1.Location = New System.Drawing.Point(3, 60)
        Me.lblArtBez1.Name = "lblArtBez1"
        Me.lblArtBez1.Size = New System.Drawing.Size(281, 20)
        Me.lblArtBez1.Text = "123456789012345678901234567890"
        '
        'lblHArtNrML
        '
        Me.lblHArtNrML.Location = New System.Drawing.Point(2, 20)
        Me.lblHArtNrML.Name = "lblHArtNrML"
        Me.lblHArtNrML.Size = New System.Drawing.Size(100, 20)
        Me.lblHArtNrML.Text = "H-Artikellnr.:"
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
        Me.btnBackML.TabIndex = 21
        Me.btnBackML.Text = "Zurück"
        Me.btnBackML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
        '
        'btnSaveML
        '
        Me.btnSaveML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnSaveML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnSaveML.Location = New System.Drawing.Point(163, 233)
        Me.btnSaveML.Name = "btnSaveML"
        Me.btnSaveML.Size = New System.Drawing.Size(74, 36)
        Me.btnSaveML.TabIndex = 53
        Me.btnSaveML.Text = "Entfernen"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.Controls.Add(Me.cbxDefML)
        Me.Panel2.Controls.Add(Me.txtZLP)
        Me.Panel2.Controls.Add(Me.lblLPML)
        Me.Panel2.Controls.Add(Me.txtZLO)
        Me.Panel2.Controls.Add(Me.lblLOML)
        Me.Panel2.Location = New System.Drawing.Point(3, 124)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(234, 96)
        '
        'cbxDefML
        '
        Me.cbxDefML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.cbxDefML.Location = New System.Drawing.Point(3, 69)
        Me.cbxDefML.Name = "cbxDefML"
        Me.cbxDefML.Size = New System.Drawing.Size(100, 20)
        Me.cbxDefML.TabIndex = 13
        Me.cbxDefML.Text = "Defekt"
        '
        'txtZLP
        '
        Me.txtZLP.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.txtZLP.Location = New System.Drawing.Point(88, 39)
        Me.txtZLP.Name = "txtZLP"
        Me.txtZLP.Size = New System.Drawing.Size(143, 24)
        Me.txtZLP.TabIndex = 10
        Me.txtZLP.Text = "1234567890"
        '
        'lblLPML
        '
        Me.lblLPML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblLPML.Location = New System.Drawing.Point(3, 39)
        Me.lblLPML.Name = "lblLPML"
        Me.lblLPML.Size = New System.Drawing.Size(100, 20)
        Me.lblLPML.Text = "Lagerplatz"
        '
        'txtZLO
        '
        Me.txtZLO.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.txtZLO.Location = New System.Drawing.Point(88, 7)
        Me.txtZLO.Name = "txtZLO"
        Me.txtZLO.Size = New System.Drawing.Size(143, 24)
        Me.txtZLO.TabIndex = 9
        Me.txtZLO.Text = "1234567890"
        '
        'lblLOML
        '
        Me.lblLOML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblLOML.Location = New System.Drawing.Point(3, 7)
        Me.lblLOML.Name = "lblLOML"
        Me.lblLOML.Size = New System.Drawing.Size(100, 20)
        Me.lblLOML.Text = "Lagerort"
        '
        'frmBS23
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
        Me.Name = "frmBS23"
        Me.Text = "Konf. Komp. entfernen (BS23)"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblArtBez2 As System.Windows.Forms.Label
    Friend WithEvents lblKArtNr As System.Windows.Forms.Label
    Friend WithEvents lblKArtNrML As System.Windows.Forms.Label
    Friend WithEvents lblAuf As System.Windows.Forms.Label
    Friend WithEvents lblAufML As System.Windows.Forms.Label
    Friend WithEvents lblHArtNr As System.Windows.Forms.Label
    Friend WithEvents lblArtBez1 As System.Windows.Forms.Label
    Friend WithEvents lblHArtNrML As System.Windows.Forms.Label
    Friend WithEvents lblSn As System.Windows.Forms.Label
    Friend WithEvents lblSnML As System.Windows.Forms.Label
    Friend WithEvents btnBackML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnSaveML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtZLP As System.Windows.Forms.TextBox
    Friend WithEvents lblLPML As System.Windows.Forms.Label
    Friend WithEvents txtZLO As System.Windows.Forms.TextBox
    Friend WithEvents lblLOML As System.Windows.Forms.Label
    Friend WithEvents cbxDefML As System.Windows.Forms.CheckBox

End Class
