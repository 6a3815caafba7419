<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBS20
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBS20))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblAuf = New System.Windows.Forms.Label()
        Me.lblAufML = New System.Windows.Forms.Label()
        Me.lblArtBez2 = New System.Windows.Forms.Label()
        Me.lblArtBez1 = New System.Windows.Forms.Label()
        Me.lblArtNr = New System.Windows.Forms.Label()
        Me.lblArtNrML = New System.Windows.Forms.Label()
        Me.btnNextML = New OpenNETCF.Windows.Forms.Button2()
        Me.btnBackML = New OpenNETCF.Windows.Forms.Button2()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtSn = New System.Windows.Forms.TextBox()
        Me.lblSn = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblAuf)
        Me.Panel1.Controls.Add(Me.lblAufML)
        Me.Panel1.Controls.Add(Me.lblArtBez2)
        Me.Panel1.Controls.Add(Me.lblArtBez1)
        Me.Panel1.Controls.Add(Me.lblArtNr)
        Me.Panel1.Controls.Add(Me.lblArtNrML)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(234, 88)
        '
        'lblAuf
        '
        Me.lblAuf.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblAuf.Location = New System.Drawing.Point(69, 8)
        Me.lblAuf.Name = "lblAuf"
        Me.lblAuf.Size = New System.Drawing.Size(202, 20)
        Me.lblAuf.Text = "12345678901234567890"
        '
        'lblAufML
        '
        Me.lblAufML.Location = New System.Drawing.Point(2, 8)
        Me.lblAufML.Name = "lblAufML"
        Me.lblAufML.Size = New System.Drawing.Size(100, 20)
        Me.lblAufML.Text = "Lagerauftr.:"
        '
        'lblArtBez2
        '
        Me.lblArtBez2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtBez2.Location = New System.Drawing.Point(2, 60)
        Me.lblArtBez2.Name = "lblArtBez2"
        Me.lblArtBez2.Size = New System.Drawing.Size(281, 20)
        Me.lblArtBez2.Text = "123456789012345678901234567890"
        '
        'lblArtBez1
        '
        Me.lblArtBez1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtBez1.Location = New System.Drawing.Point(2, 43)
        Me.lblArtBez1.Name = "lblArtBez1"
        Me.lblArtBez1.Size = New System.Drawing.Size(281, 20)
        Me.lblArtBez1.Text = "123456789012345678901234567890"
        '
        'lblArtNr
        '
        Me.lblArtNr.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtNr.Location = New System.Drawing.Point(69, 26)
        Me.lblArtNr.Name = "lblArtNr"
        Me.lblArtNr.Size = New System.Drawing.Size(202, 20)
        Me.lblArtNr.Text = "12345678901234567890"
        '
        'lblArtNrML
        '
        Me.lblArtNrML.Location = New System.Drawing.Point(2, 26)
        Me.lblArtNrML.Name = "lblArtNrML"
        Me.lblArtNrML.Size = New System.Drawing.Size(100, 20)
        Me.lblArtNrML.Text = "Artikelnr.:"
        '
        'btnNextML
        '
        Me.btnNextML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnNextML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNextML.Image = CType(resources.GetObject("btnNextML.Image"), System.Drawing.Image)
        Me.btnNextML.ImageAlign = CType(OpenNETCF.Drawing.ContentAlignment2.MiddleRight, OpenNETCF.Drawing.ContentAlignment2)
        Me.btnNextML.Location = New System.Drawing.Point(163, 233)
        Me.btnNextML.Name = "btnNextML"
        Me.btnNextML.Size = New System.Drawing.Size(74, 36)
        Me.btnNextML.TabIndex = 21
        Me.btnNextML.Text = "Weiter"
        Me.btnNextML.TextAlign = CType(OpenNETCF.Drawing.ContentAlignment2.MiddleLeft, OpenNETCF.Drawing.ContentAlignment2)
        '
        'btnBackML
        '
        Me.btnBackML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnBackML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBackML.Image = CType(resources.GetObject("btnBackML.Image"), System.Drawing.Image)
        Me.btnBackML.ImageAlign = CType(OpenNETCF.Drawing.ContentAlignment2.MiddleLeft, OpenNETCF.Drawing.ContentAlignment2)
        Me.btnBackML.Location = New System.Drawing.Point(3, 233)
        Me.btnBackML.Name = "btnBackML"
        Me.btnBackML.Size = New System.Drawing.Size(74, 36)
        Me.btnBackML.TabIndex = 20
        Me.btnBackML.Text = "Zurück"
        Me.btnBackML.TextAlign = CType(OpenNETCF.Drawing.ContentAlignment2.MiddleRight, OpenNETCF.Drawing.ContentAlignment2)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.Controls.Add(Me.txtSn)
        Me.Panel2.Controls.Add(Me.lblSn)
        Me.Panel2.Location = New System.Drawing.Point(3, 86)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(234, 141)
        '
        'txtSn
        '
        Me.txtSn.Location = New System.Drawing.Point(3, 58)
        Me.txtSn.Name = "txtSn"
        Me.txtSn.Size = New System.Drawing.Size(228, 21)
        Me.txtSn.TabIndex = 1
        Me.txtSn.Text = "12345678901234567890"
        '
        'lblSn
        '
        Me.lblSn.Location = New System.Drawing.Point(3, 35)
        Me.lblSn.Name = "lblSn"
        Me.lblSn.Size = New System.Drawing.Size(228, 20)
        Me.lblSn.Text = "Seriennummer (Haupteinheit):"
        '
        'frmBS20
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnNextML)
        Me.Controls.Add(Me.btnBackML)
        Me.Controls.Add(Me.Panel1)
        Me.MinimizeBox = False
        Me.Name = "frmBS20"
        Me.Text = "Haupteinh. S/N (BS20)"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblAuf As System.Windows.Forms.Label
    Friend WithEvents lblAufML As System.Windows.Forms.Label
    Friend WithEvents lblArtBez2 As System.Windows.Forms.Label
    Friend WithEvents lblArtBez1 As System.Windows.Forms.Label
    Friend WithEvents lblArtNr As System.Windows.Forms.Label
    Friend WithEvents lblArtNrML As System.Windows.Forms.Label
    Friend WithEvents btnNextML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnBackML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtSn As System.Windows.Forms.TextBox
    Friend WithEvents lblSn As System.Windows.Forms.Label
End Class
