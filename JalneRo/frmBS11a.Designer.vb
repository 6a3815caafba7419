<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBS11a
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBS11a))
        Me.cboPrinter = New System.Windows.Forms.ComboBox
        Me.lblPrinterML = New System.Windows.Forms.Label
        Me.btnBackML = New OpenNETCF.Windows.Forms.Button2
        Me.txtAnzEtt = New System.Windows.Forms.TextBox
        Me.lblAnzEttML = New System.Windows.Forms.Label
        Me.txtAnzSN = New System.Windows.Forms.TextBox
        Me.lblAnzSN = New System.Windows.Forms.Label
        Me.btnPrintML = New OpenNETCF.Windows.Forms.Button2
        Me.lblArtBez2 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblArtBez1 = New System.Windows.Forms.Label
        Me.lblArtNr = New System.Windows.Forms.Label
        Me.lblArtNrML = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblOffMge = New System.Windows.Forms.Label
        Me.lblOffMgeML = New System.Windows.Forms.Label
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboPrinter
        '
        Me.cboPrinter.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.cboPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrinter.Location = New System.Drawing.Point(3, 100)
        Me.cboPrinter.Name = "cboPrinter"
        Me.cboPrinter.Size = New System.Drawing.Size(228, 25)
        Me.cboPrinter.TabIndex = 7
        '
        'lblPrinterML
        '
        Me.lblPrinterML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblPrinterML.Location = New System.Drawing.Point(3, 78)
        Me.lblPrinterML.Name = "lblPrinterML"
        Me.lblPrinterML.Size = New System.Drawing.Size(170, 20)
        Me.lblPrinterML.Text = "Drucker"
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
        Me.btnBackML.TabIndex = 50
        Me.btnBackML.Text = "Zurück"
        Me.btnBackML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
        '
        'txtAnzEtt
        '
        Me.txtAnzEtt.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.txtAnzEtt.Location = New System.Drawing.Point(179, 46)
        Me.txtAnzEtt.MaxLength = 2
        Me.txtAnzEtt.Name = "txtAnzEtt"
        Me.txtAnzEtt.Size = New System.Drawing.Size(52, 24)
        Me.txtAnzEtt.TabIndex = 3
        Me.txtAnzEtt.Text = "12"
        '
        'lblAnzEttML
        '
        Me.lblAnzEttML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblAnzEttML.Location = New System.Drawing.Point(3, 46)
        Me.lblAnzEttML.Name = "lblAnzEttML"
        Me.lblAnzEttML.Size = New System.Drawing.Size(170, 20)
        Me.lblAnzEttML.Text = "Anzahl Etiketten je S/N"
        '
        'txtAnzSN
        '
        Me.txtAnzSN.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.txtAnzSN.Location = New System.Drawing.Point(179, 13)
        Me.txtAnzSN.MaxLength = 4
        Me.txtAnzSN.Name = "txtAnzSN"
        Me.txtAnzSN.Size = New System.Drawing.Size(52, 24)
        Me.txtAnzSN.TabIndex = 1
        Me.txtAnzSN.Text = "1234"
        '
        'lblAnzSN
        '
        Me.lblAnzSN.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblAnzSN.Location = New System.Drawing.Point(3, 13)
        Me.lblAnzSN.Name = "lblAnzSN"
        Me.lblAnzSN.Size = New System.Drawing.Size(170, 20)
        Me.lblAnzSN.Text = "Anzahl S/N"
        '
        'btnPrintML
        '
        Me.btnPrintML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnPrintML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrintML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnPrintML.Location = New System.Drawing.Point(163, 233)
        Me.btnPrintML.Name = "btnPrintML"
        Me.btnPrintML.Size = New System.Drawing.Size(74, 36)
        Me.btnPrintML.TabIndex = 51
        Me.btnPrintML.Text = "Drucken"
        '
        'lblArtBez2
        '
        Me.lblArtBez2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtBez2.Location = New System.Drawing.Point(3, 41)
        Me.lblArtBez2.Name = "lblArtBez2"
        Me.lblArtBez2.Size = New System.Drawing.Size(281, 20)
        Me.lblArtBez2.Text = "123456789012345678901234567890"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.Controls.Add(Me.cboPrinter)
        Me.Panel2.Controls.Add(Me.lblPrinterML)
        Me.Panel2.Controls.Add(Me.txtAnzEtt)
        Me.Panel2.Controls.Add(Me.lblAnzEttML)
        Me.Panel2.Controls.Add(Me.txtAnzSN)
        Me.Panel2.Controls.Add(Me.lblAnzSN)
        Me.Panel2.Location = New System.Drawing.Point(3, 98)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(234, 129)
        '
        'lblArtBez1
        '
        Me.lblArtBez1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtBez1.Location = New System.Drawing.Point(3, 22)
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
        Me.lblArtNrML.Location = New System.Drawing.Point(3, 4)
        Me.lblArtNrML.Name = "lblArtNrML"
        Me.lblArtNrML.Size = New System.Drawing.Size(100, 20)
        Me.lblArtNrML.Text = "Artikelnr.:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblArtBez2)
        Me.Panel1.Controls.Add(Me.lblArtBez1)
        Me.Panel1.Controls.Add(Me.lblArtNr)
        Me.Panel1.Controls.Add(Me.lblArtNrML)
        Me.Panel1.Controls.Add(Me.lblOffMge)
        Me.Panel1.Controls.Add(Me.lblOffMgeML)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(234, 100)
        '
        'lblOffMge
        '
        Me.lblOffMge.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblOffMge.Location = New System.Drawing.Point(93, 72)
        Me.lblOffMge.Name = "lblOffMge"
        Me.lblOffMge.Size = New System.Drawing.Size(144, 20)
        Me.lblOffMge.Text = "1234567.12"
        '
        'lblOffMgeML
        '
        Me.lblOffMgeML.Location = New System.Drawing.Point(3, 72)
        Me.lblOffMgeML.Name = "lblOffMgeML"
        Me.lblOffMgeML.Size = New System.Drawing.Size(100, 20)
        Me.lblOffMgeML.Text = "Offene Menge:"
        '
        'frmBS11a
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnBackML)
        Me.Controls.Add(Me.btnPrintML)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.MinimizeBox = False
        Me.Name = "frmBS11a"
        Me.Text = "Rep S/N-Etikett (BS11a)"
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents lblPrinterML As System.Windows.Forms.Label
    Friend WithEvents btnBackML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents txtAnzEtt As System.Windows.Forms.TextBox
    Friend WithEvents lblAnzEttML As System.Windows.Forms.Label
    Friend WithEvents txtAnzSN As System.Windows.Forms.TextBox
    Friend WithEvents lblAnzSN As System.Windows.Forms.Label
    Friend WithEvents btnPrintML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents lblArtBez2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblArtBez1 As System.Windows.Forms.Label
    Friend WithEvents lblArtNr As System.Windows.Forms.Label
    Friend WithEvents lblArtNrML As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblOffMge As System.Windows.Forms.Label
    Friend WithEvents lblOffMgeML As System.Windows.Forms.Label
End Class
