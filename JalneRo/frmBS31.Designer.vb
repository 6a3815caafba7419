<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBS31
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
        Me.txtSNEtt = New System.Windows.Forms.TextBox
        Me.lblSNEttML = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblArtBez2 = New System.Windows.Forms.Label
        Me.lblArtBez1 = New System.Windows.Forms.Label
        Me.btnSaveML = New OpenNETCF.Windows.Forms.Button2
        Me.btnExitML = New OpenNETCF.Windows.Forms.Button2
        Me.btnTastML = New OpenNETCF.Windows.Forms.Button2
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txtSN = New System.Windows.Forms.TextBox
        Me.lblSnML = New System.Windows.Forms.Label
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.txtSNEtt)
        Me.Panel1.Controls.Add(Me.lblSNEttML)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(234, 69)
        '
        'txtSNEtt
        '
        Me.txtSNEtt.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.txtSNEtt.Location = New System.Drawing.Point(3, 29)
        Me.txtSNEtt.Name = "txtSNEtt"
        Me.txtSNEtt.Size = New System.Drawing.Size(228, 26)
        Me.txtSNEtt.TabIndex = 1
        Me.txtSNEtt.Text = "TextBox1"
        '
        'lblSNEttML
        '
        Me.lblSNEttML.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lblSNEttML.Location = New System.Drawing.Point(3, 2)
        Me.lblSNEttML.Name = "lblSNEttML"
        Me.lblSNEttML.Size = New System.Drawing.Size(100, 20)
        Me.lblSNEttML.Text = "S/N-Etikett"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.lblArtBez2)
        Me.Panel2.Controls.Add(Me.lblArtBez1)
        Me.Panel2.Location = New System.Drawing.Point(3, 72)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(234, 46)
        '
        'lblArtBez2
        '
        Me.lblArtBez2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblArtBez2.Location = New System.Drawing.Point(3, 23)
        Me.lblArtBez2.Name = "lblArtBez2"
        Me.lblArtBez2.Size = New System.Drawing.Size(250, 20)
        Me.lblArtBez2.Text = "123456789012345678901234567890"
        '
        'lblArtBez1
        '
        Me.lblArtBez1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblArtBez1.Location = New System.Drawing.Point(3, 3)
        Me.lblArtBez1.Name = "lblArtBez1"
        Me.lblArtBez1.Size = New System.Drawing.Size(250, 20)
        Me.lblArtBez1.Text = "123456789012345678901234567890"
        '
        'btnSaveML
        '
        Me.btnSaveML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnSaveML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnSaveML.Location = New System.Drawing.Point(163, 233)
        Me.btnSaveML.Name = "btnSaveML"
        Me.btnSaveML.Size = New System.Drawing.Size(74, 36)
        Me.btnSaveML.TabIndex = 56
        Me.btnSaveML.Text = "Buchen"
        '
        'btnExitML
        '
        Me.btnExitML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnExitML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExitML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnExitML.Location = New System.Drawing.Point(3, 233)
        Me.btnExitML.Name = "btnExitML"
        Me.btnExitML.Size = New System.Drawing.Size(74, 36)
        Me.btnExitML.TabIndex = 57
        Me.btnExitML.Text = "Beenden"
        '
        'btnTastML
        '
        Me.btnTastML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnTastML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnTastML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnTastML.Location = New System.Drawing.Point(83, 233)
        Me.btnTastML.Name = "btnTastML"
        Me.btnTastML.Size = New System.Drawing.Size(74, 36)
        Me.btnTastML.TabIndex = 58
        Me.btnTastML.Text = "Tastatur"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel3.Controls.Add(Me.txtSN)
        Me.Panel3.Controls.Add(Me.lblSnML)
        Me.Panel3.Location = New System.Drawing.Point(3, 113)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(234, 57)
        '
        'txtSN
        '
        Me.txtSN.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.txtSN.Location = New System.Drawing.Point(47, 16)
        Me.txtSN.Name = "txtSN"
        Me.txtSN.Size = New System.Drawing.Size(184, 26)
        Me.txtSN.TabIndex = 1
        Me.txtSN.Text = "TextBox1"
        '
        'lblSnML
        '
        Me.lblSnML.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lblSnML.Location = New System.Drawing.Point(3, 16)
        Me.lblSnML.Name = "lblSnML"
        Me.lblSnML.Size = New System.Drawing.Size(100, 20)
        Me.lblSnML.Text = "S/N"
        '
        'frmBS31
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnTastML)
        Me.Controls.Add(Me.btnExitML)
        Me.Controls.Add(Me.btnSaveML)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.MinimizeBox = False
        Me.Name = "frmBS31"
        Me.Text = "Entsorgung (BS31)"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtSNEtt As System.Windows.Forms.TextBox
    Friend WithEvents lblSNEttML As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblArtBez2 As System.Windows.Forms.Label
    Friend WithEvents lblArtBez1 As System.Windows.Forms.Label
    Friend WithEvents btnSaveML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnExitML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnTastML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtSN As System.Windows.Forms.TextBox
    Friend WithEvents lblSnML As System.Windows.Forms.Label
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
End Class
