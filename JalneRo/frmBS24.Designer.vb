<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBS24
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBS24))
        Me.lblInfoML = New System.Windows.Forms.Label
        Me.gpbTitleML = New OpenNETCF.Windows.Forms.GroupBox
        Me.txtAuf = New System.Windows.Forms.TextBox
        Me.lblAufNrML = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnNextML = New OpenNETCF.Windows.Forms.Button2
        Me.btnBackML = New OpenNETCF.Windows.Forms.Button2
        Me.gpbTitleML.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblInfoML
        '
        Me.lblInfoML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblInfoML.Location = New System.Drawing.Point(3, 9)
        Me.lblInfoML.Name = "lblInfoML"
        Me.lblInfoML.Size = New System.Drawing.Size(228, 43)
        Me.lblInfoML.Text = "Geben Sie bitte die Lagerauftragsnummer ein."
        '
        'gpbTitleML
        '
        Me.gpbTitleML.BackColor = System.Drawing.Color.White
        Me.gpbTitleML.Controls.Add(Me.txtAuf)
        Me.gpbTitleML.Controls.Add(Me.lblAufNrML)
        Me.gpbTitleML.ForeColor = System.Drawing.Color.Blue
        Me.gpbTitleML.Location = New System.Drawing.Point(3, 82)
        Me.gpbTitleML.Name = "gpbTitleML"
        Me.gpbTitleML.Size = New System.Drawing.Size(234, 85)
        Me.gpbTitleML.TabIndex = 32
        Me.gpbTitleML.Text = "Einstieg in den Versand"
        '
        'txtAuf
        '
        Me.txtAuf.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtAuf.Location = New System.Drawing.Point(101, 34)
        Me.txtAuf.MaxLength = 20
        Me.txtAuf.Name = "txtAuf"
        Me.txtAuf.Size = New System.Drawing.Size(128, 29)
        Me.txtAuf.TabIndex = 1
        Me.txtAuf.Text = "01234567890"
        '
        'lblAufNrML
        '
        Me.lblAufNrML.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lblAufNrML.Location = New System.Drawing.Point(3, 37)
        Me.lblAufNrML.Name = "lblAufNrML"
        Me.lblAufNrML.Size = New System.Drawing.Size(100, 20)
        Me.lblAufNrML.Text = "Lagerauftr.:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblInfoML)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(234, 59)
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
        Me.btnNextML.TabIndex = 35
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
        Me.btnBackML.TabIndex = 33
        Me.btnBackML.Text = "Zurück"
        Me.btnBackML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
        '
        'frmBS24
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.gpbTitleML)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnNextML)
        Me.Controls.Add(Me.btnBackML)
        Me.MinimizeBox = False
        Me.Name = "frmBS24"
        Me.Text = "Versand Einstieg (BS24)"
        Me.gpbTitleML.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblInfoML As System.Windows.Forms.Label
    Friend WithEvents gpbTitleML As OpenNETCF.Windows.Forms.GroupBox
    Friend WithEvents txtAuf As System.Windows.Forms.TextBox
    Friend WithEvents lblAufNrML As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnNextML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnBackML As OpenNETCF.Windows.Forms.Button2
End Class
