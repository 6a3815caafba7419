<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBS1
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBS1))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblInfoML = New System.Windows.Forms.Label
        Me.gpbTitleML = New OpenNETCF.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtBestNr1 = New System.Windows.Forms.TextBox
        Me.txtLiefNr = New System.Windows.Forms.TextBox
        Me.lblLiefNrML = New System.Windows.Forms.Label
        Me.txtBestNr2 = New System.Windows.Forms.TextBox
        Me.lblBeNrML = New System.Windows.Forms.Label
        Me.btnNextML = New OpenNETCF.Windows.Forms.Button2
        Me.btnBackML = New OpenNETCF.Windows.Forms.Button2
        Me.btnKeyML = New OpenNETCF.Windows.Forms.Button2
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.Panel1.SuspendLayout()
        Me.gpbTitleML.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblInfoML)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(234, 59)
        '
        'lblInfoML
        '
        Me.lblInfoML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblInfoML.Location = New System.Drawing.Point(3, 9)
        Me.lblInfoML.Name = "lblInfoML"
        Me.lblInfoML.Size = New System.Drawing.Size(228, 43)
        Me.lblInfoML.Text = "Geben Sie bitte die Bestellnummer ein."
        '
        'gpbTitleML
        '
        Me.gpbTitleML.BackColor = System.Drawing.Color.White
        Me.gpbTitleML.Controls.Add(Me.Label1)
        Me.gpbTitleML.Controls.Add(Me.txtBestNr1)
        Me.gpbTitleML.Controls.Add(Me.txtLiefNr)
        Me.gpbTitleML.Controls.Add(Me.lblLiefNrML)
        Me.gpbTitleML.Controls.Add(Me.txtBestNr2)
        Me.gpbTitleML.Controls.Add(Me.lblBeNrML)
        Me.gpbTitleML.ForeColor = System.Drawing.Color.Blue
        Me.gpbTitleML.Location = New System.Drawing.Point(3, 64)
        Me.gpbTitleML.Name = "gpbTitleML"
        Me.gpbTitleML.Size = New System.Drawing.Size(234, 94)
        Me.gpbTitleML.TabIndex = 17
        Me.gpbTitleML.Text = "Einstieg in den Wareneingang"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(113, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 20)
        Me.Label1.Text = "/"
        '
        'txtBestNr1
        '
        Me.txtBestNr1.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtBestNr1.Location = New System.Drawing.Point(80, 24)
        Me.txtBestNr1.MaxLength = 20
        Me.txtBestNr1.Name = "txtBestNr1"
        Me.txtBestNr1.Size = New System.Drawing.Size(30, 29)
        Me.txtBestNr1.TabIndex = 7
        Me.txtBestNr1.Text = "01"
        '
        'txtLiefNr
        '
        Me.txtLiefNr.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtLiefNr.Location = New System.Drawing.Point(116, 59)
        Me.txtLiefNr.MaxLength = 20
        Me.txtLiefNr.Name = "txtLiefNr"
        Me.txtLiefNr.Size = New System.Drawing.Size(109, 29)
        Me.txtLiefNr.TabIndex = 4
        Me.txtLiefNr.Text = "123456789012345"
        '
        'lblLiefNrML
        '
        Me.lblLiefNrML.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lblLiefNrML.Location = New System.Drawing.Point(3, 62)
        Me.lblLiefNrML.Name = "lblLiefNrML"
        Me.lblLiefNrML.Size = New System.Drawing.Size(114, 20)
        Me.lblLiefNrML.Text = "Lieferscheinnr."
        '
        'txtBestNr2
        '
        Me.txtBestNr2.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtBestNr2.Location = New System.Drawing.Point(128, 24)
        Me.txtBestNr2.MaxLength = 20
        Me.txtBestNr2.Name = "txtBestNr2"
        Me.txtBestNr2.Size = New System.Drawing.Size(97, 29)
        Me.txtBestNr2.TabIndex = 1
        Me.txtBestNr2.Text = "012345678"
        '
        'lblBeNrML
        '
        Me.lblBeNrML.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lblBeNrML.Location = New System.Drawing.Point(3, 27)
        Me.lblBeNrML.Name = "lblBeNrML"
        Me.lblBeNrML.Size = New System.Drawing.Size(100, 20)
        Me.lblBeNrML.Text = "Bestellnr."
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
        Me.btnNextML.TabIndex = 19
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
        Me.btnBackML.TabIndex = 18
        Me.btnBackML.Text = "Zurück"
        Me.btnBackML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
        '
        'btnKeyML
        '
        Me.btnKeyML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnKeyML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnKeyML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnKeyML.Location = New System.Drawing.Point(83, 233)
        Me.btnKeyML.Name = "btnKeyML"
        Me.btnKeyML.Size = New System.Drawing.Size(74, 36)
        Me.btnKeyML.TabIndex = 45
        Me.btnKeyML.Text = "Tastatur"
        '
        'frmBS1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnKeyML)
        Me.Controls.Add(Me.btnNextML)
        Me.Controls.Add(Me.btnBackML)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.gpbTitleML)
        Me.Name = "frmBS1"
        Me.Text = "WE Einstieg (BS1)"
        Me.Panel1.ResumeLayout(False)
        Me.gpbTitleML.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnNextML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnBackML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblInfoML As System.Windows.Forms.Label
    Friend WithEvents gpbTitleML As OpenNETCF.Windows.Forms.GroupBox
    Friend WithEvents txtLiefNr As System.Windows.Forms.TextBox
    Friend WithEvents lblLiefNrML As System.Windows.Forms.Label
    Friend WithEvents txtBestNr2 As System.Windows.Forms.TextBox
    Friend WithEvents lblBeNrML As System.Windows.Forms.Label
    Friend WithEvents txtBestNr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnKeyML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
End Class
