<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMenu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenu))
        Me.pnlMenuButtons = New System.Windows.Forms.Panel
        Me.btnIVML = New OpenNETCF.Windows.Forms.Button2
        Me.btnVEML = New OpenNETCF.Windows.Forms.Button2
        Me.btnKOML = New OpenNETCF.Windows.Forms.Button2
        Me.btnKOFML = New OpenNETCF.Windows.Forms.Button2
        Me.btnREML = New OpenNETCF.Windows.Forms.Button2
        Me.btnELML = New OpenNETCF.Windows.Forms.Button2
        Me.btnSettingsML = New OpenNETCF.Windows.Forms.Button2
        Me.btnLogoffML = New OpenNETCF.Windows.Forms.Button2
        Me.pnlMenuButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMenuButtons
        '
        Me.pnlMenuButtons.Controls.Add(Me.btnIVML)
        Me.pnlMenuButtons.Controls.Add(Me.btnVEML)
        Me.pnlMenuButtons.Controls.Add(Me.btnKOML)
        Me.pnlMenuButtons.Controls.Add(Me.btnKOFML)
        Me.pnlMenuButtons.Controls.Add(Me.btnREML)
        Me.pnlMenuButtons.Controls.Add(Me.btnELML)
        Me.pnlMenuButtons.Location = New System.Drawing.Point(3, 3)
        Me.pnlMenuButtons.Name = "pnlMenuButtons"
        Me.pnlMenuButtons.Size = New System.Drawing.Size(234, 226)
        '
        'btnIVML
        '
        Me.btnIVML.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnIVML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnIVML.Image = CType(resources.GetObject("btnIVML.Image"), System.Drawing.Image)
        Me.btnIVML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnIVML.Location = New System.Drawing.Point(0, 190)
        Me.btnIVML.Name = "btnIVML"
        Me.btnIVML.Size = New System.Drawing.Size(234, 35)
        Me.btnIVML.TabIndex = 5
        Me.btnIVML.Tag = "IV"
        Me.btnIVML.Text = "Inventur"
        Me.btnIVML.TransparentImage = False
        '
        'btnVEML
        '
        Me.btnVEML.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnVEML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnVEML.Image = CType(resources.GetObject("btnVEML.Image"), System.Drawing.Image)
        Me.btnVEML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnVEML.Location = New System.Drawing.Point(0, 152)
        Me.btnVEML.Name = "btnVEML"
        Me.btnVEML.Size = New System.Drawing.Size(234, 35)
        Me.btnVEML.TabIndex = 4
        Me.btnVEML.Tag = "VE"
        Me.btnVEML.Text = "Versand"
        Me.btnVEML.TransparentImage = False
        '
        'btnKOML
        '
        Me.btnKOML.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnKOML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnKOML.Image = CType(resources.GetObject("btnKOML.Image"), System.Drawing.Image)
        Me.btnKOML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnKOML.Location = New System.Drawing.Point(0, 76)
        Me.btnKOML.Name = "btnKOML"
        Me.btnKOML.Size = New System.Drawing.Size(234, 35)
        Me.btnKOML.TabIndex = 2
        Me.btnKOML.Tag = "KO"
        Me.btnKOML.Text = "Kommissionierung"
        Me.btnKOML.TransparentImage = False
        '
        'btnKOFML
        '
        Me.btnKOFML.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnKOFML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnKOFML.Image = CType(resources.GetObject("btnKOFML.Image"), System.Drawing.Image)
        Me.btnKOFML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnKOFML.Location = New System.Drawing.Point(0, 114)
        Me.btnKOFML.Name = "btnKOFML"
        Me.btnKOFML.Size = New System.Drawing.Size(234, 35)
        Me.btnKOFML.TabIndex = 3
        Me.btnKOFML.Tag = "KOF"
        Me.btnKOFML.Text = "Konfiguration"
        Me.btnKOFML.TransparentImage = False
        '
        'btnREML
        '
        Me.btnREML.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnREML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnREML.Image = CType(resources.GetObject("btnREML.Image"), System.Drawing.Image)
        Me.btnREML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnREML.Location = New System.Drawing.Point(0, 38)
        Me.btnREML.Name = "btnREML"
        Me.btnREML.Size = New System.Drawing.Size(234, 35)
        Me.btnREML.TabIndex = 1
        Me.btnREML.Tag = "RE"
        Me.btnREML.Text = "Retouren&Reparatur"
        Me.btnREML.TransparentImage = False
        '
        'btnELML
        '
        Me.btnELML.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnELML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnELML.Image = CType(resources.GetObject("btnELML.Image"), System.Drawing.Image)
        Me.btnELML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnELML.Location = New System.Drawing.Point(0, 0)
        Me.btnELML.Name = "btnELML"
        Me.btnELML.Size = New System.Drawing.Size(234, 35)
        Me.btnELML.TabIndex = 0
        Me.btnELML.Tag = "EL"
        Me.btnELML.Text = "Einlagerung"
        Me.btnELML.TransparentImage = False
        '
        'btnSettingsML
        '
        Me.btnSettingsML.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnSettingsML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSettingsML.Image = CType(resources.GetObject("btnSettingsML.Image"), System.Drawing.Image)
        Me.btnSettingsML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
        Me.btnSettingsML.Location = New System.Drawing.Point(148, 235)
        Me.btnSettingsML.Name = "btnSettingsML"
        Me.btnSettingsML.Size = New System.Drawing.Size(89, 34)
        Me.btnSettingsML.TabIndex = 1
        Me.btnSettingsML.Text = "Settings"
        Me.btnSettingsML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        '
        'btnLogoffML
        '
        Me.btnLogoffML.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnLogoffML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnLogoffML.Image = CType(resources.GetObject("btnLogoffML.Image"), System.Drawing.Image)
        Me.btnLogoffML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnLogoffML.Location = New System.Drawing.Point(3, 235)
        Me.btnLogoffML.Name = "btnLogoffML"
        Me.btnLogoffML.Size = New System.Drawing.Size(89, 34)
        Me.btnLogoffML.TabIndex = 0
        Me.btnLogoffML.Text = "Abmelden"
        Me.btnLogoffML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
        '
        'frmMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlMenuButtons)
        Me.Controls.Add(Me.btnSettingsML)
        Me.Controls.Add(Me.btnLogoffML)
        Me.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.MinimizeBox = False
        Me.Name = "frmMenu"
        Me.Text = "Hauptmenü"
        Me.pnlMenuButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnLogoffML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnSettingsML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents pnlMenuButtons As System.Windows.Forms.Panel
    Friend WithEvents btnVEML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnKOML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnKOFML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnREML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnELML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnIVML As OpenNETCF.Windows.Forms.Button2
End Class
