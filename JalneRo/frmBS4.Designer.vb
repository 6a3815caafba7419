<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBS4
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblArtBez2 = New System.Windows.Forms.Label
        Me.lblArtBez1 = New System.Windows.Forms.Label
        Me.lblArtNr = New System.Windows.Forms.Label
        Me.lblArtNrML = New System.Windows.Forms.Label
        Me.lblOffMge = New System.Windows.Forms.Label
        Me.lblMgeML = New System.Windows.Forms.Label
        Me.smlPos = New OpenNETCF.Windows.Forms.SmartList
        Me.lblHead1ML = New System.Windows.Forms.Label
        Me.btnOKML = New OpenNETCF.Windows.Forms.Button2
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblArtBez2)
        Me.Panel1.Controls.Add(Me.lblArtBez1)
        Me.Panel1.Controls.Add(Me.lblArtNr)
        Me.Panel1.Controls.Add(Me.lblArtNrML)
        Me.Panel1.Controls.Add(Me.lblOffMge)
        Me.Panel1.Controls.Add(Me.lblMgeML)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(234, 79)
        '
        'lblArtBez2
        '
        Me.lblArtBez2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtBez2.Location = New System.Drawing.Point(4, 39)
        Me.lblArtBez2.Name = "lblArtBez2"
        Me.lblArtBez2.Size = New System.Drawing.Size(281, 20)
        Me.lblArtBez2.Text = "123456789012345678901234567890"
        '
        'lblArtBez1
        '
        Me.lblArtBez1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtBez1.Location = New System.Drawing.Point(4, 20)
        Me.lblArtBez1.Name = "lblArtBez1"
        Me.lblArtBez1.Size = New System.Drawing.Size(281, 20)
        Me.lblArtBez1.Text = "123456789012345678901234567890"
        '
        'lblArtNr
        '
        Me.lblArtNr.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtNr.Location = New System.Drawing.Point(70, 2)
        Me.lblArtNr.Name = "lblArtNr"
        Me.lblArtNr.Size = New System.Drawing.Size(202, 20)
        Me.lblArtNr.Text = "12345678901234567890"
        '
        'lblArtNrML
        '
        Me.lblArtNrML.Location = New System.Drawing.Point(4, 2)
        Me.lblArtNrML.Name = "lblArtNrML"
        Me.lblArtNrML.Size = New System.Drawing.Size(100, 20)
        Me.lblArtNrML.Text = "Artikelnr.:"
        '
        'lblOffMge
        '
        Me.lblOffMge.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblOffMge.Location = New System.Drawing.Point(94, 59)
        Me.lblOffMge.Name = "lblOffMge"
        Me.lblOffMge.Size = New System.Drawing.Size(144, 20)
        Me.lblOffMge.Text = "1234567.12"
        '
        'lblMgeML
        '
        Me.lblMgeML.Location = New System.Drawing.Point(4, 59)
        Me.lblMgeML.Name = "lblMgeML"
        Me.lblMgeML.Size = New System.Drawing.Size(100, 20)
        Me.lblMgeML.Text = "Gesamtmenge:"
        '
        'smlPos
        '
        Me.smlPos.BackColor = System.Drawing.SystemColors.Window
        Me.smlPos.DataSource = Nothing
        Me.smlPos.DisplayMember = Nothing
        Me.smlPos.DrawMode = OpenNETCF.Windows.Forms.DrawMode.[Default]
        Me.smlPos.EvenItemColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.smlPos.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular)
        Me.smlPos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.smlPos.ImageList = Nothing
        Me.smlPos.ItemHeight = 15
        Me.smlPos.LineColor = System.Drawing.SystemColors.ControlText
        Me.smlPos.Location = New System.Drawing.Point(3, 107)
        Me.smlPos.Name = "smlPos"
        Me.smlPos.SelectedIndex = -1
        Me.smlPos.ShowLines = True
        Me.smlPos.Size = New System.Drawing.Size(234, 120)
        Me.smlPos.TabIndex = 17
        Me.smlPos.WrapText = False
        '
        'lblHead1ML
        '
        Me.lblHead1ML.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblHead1ML.Location = New System.Drawing.Point(6, 85)
        Me.lblHead1ML.Name = "lblHead1ML"
        Me.lblHead1ML.Size = New System.Drawing.Size(234, 20)
        Me.lblHead1ML.Text = "L.Ort    L.Platz    Menge EH"
        '
        'btnOKML
        '
        Me.btnOKML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnOKML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOKML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
        Me.btnOKML.Location = New System.Drawing.Point(163, 233)
        Me.btnOKML.Name = "btnOKML"
        Me.btnOKML.Size = New System.Drawing.Size(74, 36)
        Me.btnOKML.TabIndex = 19
        Me.btnOKML.Text = "OK"
        '
        'frmBS4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.smlPos)
        Me.Controls.Add(Me.lblHead1ML)
        Me.Controls.Add(Me.btnOKML)
        Me.MinimizeBox = False
        Me.Name = "frmBS4"
        Me.Text = "Bestandsinfo (BS4)"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents smlPos As OpenNETCF.Windows.Forms.SmartList
    Friend WithEvents lblHead1ML As System.Windows.Forms.Label
    Friend WithEvents btnOKML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents lblArtBez2 As System.Windows.Forms.Label
    Friend WithEvents lblArtBez1 As System.Windows.Forms.Label
    Friend WithEvents lblArtNr As System.Windows.Forms.Label
    Friend WithEvents lblArtNrML As System.Windows.Forms.Label
    Friend WithEvents lblOffMge As System.Windows.Forms.Label
    Friend WithEvents lblMgeML As System.Windows.Forms.Label
End Class
