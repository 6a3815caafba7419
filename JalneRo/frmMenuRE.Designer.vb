<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenuRE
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenuRE))
        Me.btnULML = New OpenNETCF.Windows.Forms.Button2
        Me.pnlMenuButtons = New System.Windows.Forms.Panel
        Me.btnENTML = New OpenNETCF.Windows.Forms.Button2
        Me.btnRepML = New OpenNETCF.Windows.Forms.Button2
        Me.btnRetML = New OpenNETCF.Windows.Forms.Button2
        Me.btnBackML = New OpenNETCF.Windows.Forms.Button2
        Me.pnlMenuButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnULML
        '
        Me.btnULML.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnULML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnULML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnULML.Location = New System.Drawing.Point(0, 141)
        Me.btnULML.Name = "btnULML"
        Me.btnULML.Size = New System.Drawing.Size(234, 40)
        Me.btnULML.TabIndex = 2
        Me.btnULML.Tag = ""
        Me.btnULML.Text = "Umlagerung"
        Me.btnULML.TransparentImage = False
        '
        'pnlMenuButtons
        '
        Me.pnlMenuButtons.Controls.Add(Me.btnENTML)
        Me.pnlMenuButtons.Controls.Add(Me.btnULML)
        Me.pnlMenuButtons.Controls.Add(Me.btnRepML)
        Me.pnlMenuButtons.Controls.Add(Me.btnRetML)
        Me.pnlMenuButtons.Location = New System.Drawing.Point(3, 3)
        Me.pnlMenuButtons.Name = "pnlMenuButtons"
        Me.pnlMenuButtons.Size = New System.Drawing.Size(234, 226)
        '
        'btnENTML
        '
        Me.btnENTML.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnENTML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnENTML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnENTML.Location = New System.Drawing.Point(0, 95)
        Me.btnENTML.Name = "btnENTML"
        Me.btnENTML.Size = New System.Drawing.Size(234, 40)
        Me.btnENTML.TabIndex = 3
        Me.btnENTML.Tag = ""
        Me.btnENTML.Text = "Entsorgung"
        Me.btnENTML.TransparentImage = False
        '
        'btnRepML
        '
        Me.btnRepML.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnRepML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRepML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnRepML.Location = New System.Drawing.Point(0, 49)
        Me.btnRepML.Name = "btnRepML"
        Me.btnRepML.Size = New System.Drawing.Size(234, 40)
        Me.btnRepML.TabIndex = 1
        Me.btnRepML.Tag = ""
        Me.btnRepML.Text = "Reparaturen"
        Me.btnRepML.TransparentImage = False
        '
        'btnRetML
        '
        Me.btnRetML.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnRetML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRetML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnRetML.Location = New System.Drawing.Point(0, 0)
        Me.btnRetML.Name = "btnRetML"
        Me.btnRetML.Size = New System.Drawing.Size(234, 44)
        Me.btnRetML.TabIndex = 0
        Me.btnRetML.Tag = ""
        Me.btnRetML.Text = "Retouren"
        Me.btnRetML.TransparentImage = False
        '
        'btnBackML
        '
        Me.btnBackML.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnBackML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBackML.Image = CType(resources.GetObject("btnBackML.Image"), System.Drawing.Image)
        Me.btnBackML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnBackML.Location = New System.Drawing.Point(3, 233)
        Me.btnBackML.Name = "btnBackML"
        Me.btnBackML.Size = New System.Drawing.Size(74, 36)
        Me.btnBackML.TabIndex = 1
        Me.btnBackML.Text = "Zurück"
        Me.btnBackML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
        '
        'frmMenuRE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlMenuButtons)
        Me.Controls.Add(Me.btnBackML)
        Me.MinimizeBox = False
        Me.Name = "frmMenuRE"
        Me.Text = "Retouren & Reparaturen"
        Me.pnlMenuButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnULML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents pnlMenuButtons As System.Windows.Forms.Panel
    Friend WithEvents btnRepML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnRetML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnBackML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnENTML As OpenNETCF.Windows.Forms.Button2
End Class
