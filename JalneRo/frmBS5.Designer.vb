<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBS5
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBS5))
        Me.lblInfoML = New System.Windows.Forms.Label
        Me.gpbTitleML = New OpenNETCF.Windows.Forms.GroupBox
        Me.txtRetNr1 = New System.Windows.Forms.TextBox
        Me.lblRetNrML = New System.Windows.Forms.Label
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
        Me.lblInfoML.Text = "Geben Sie bitte die Retourennummer ein."
        '
        'gpbTitleML
        '
        Me.gpbTitleML.BackColor = System.Drawing.Color.White
        Me.gpbTitleML.Controls.Add(Me.txtRetNr1)
        Me.gpbTitleML.Controls.Add(Me.lblRetNrML)
        Me.gpbTitleML.ForeColor = System.Drawing.Color.Blue
        Me.gpbTitleML.Location = New System.Drawing.Point(3, 82)
        Me.gpbTitleML.Name = "gpbTitleML"
        Me.gpbTitleML.Size = New System.Drawing.Size(234, 85)
        Me.gpbTitleML.TabIndex = 32
        Me.gpbTitleML.Text = "Einstieg in die Retouren"
        '
        'txtRetNr1
        '
        Me.txtRetNr1.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtRetNr1.Location = New System.Drawing.Point(101, 34)
        Me.txtRetNr1.MaxLength = 20
        Me.txtRetNr1.Name = "txtRetNr1"
        Me.txtRetNr1.Size = New System.Drawing.Size(128, 29)
        Me.txtRetNr1.TabIndex = 1
        Me.txtRetNr1.Text = "01234567890"
        '
        'lblRetNrML
        '
        Me.lblRetNrML.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lblRetNrML.Location = New System.Drawing.Point(3, 37)
        Me.lblRetNrML.Name = "lblRetNrML"
        Me.lblRetNrML.Size = New System.Drawing.Size(100, 20)
        Me.lblRetNrML.Text = "Retourennr.:"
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
        'frmBS5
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
        Me.Name = "frmBS5"
        Me.Text = "Ret Einstieg (BS5)"
        Me.gpbTitleML.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblInfoML As System.Windows.Forms.Label
    Friend WithEvents gpbTitleML As OpenNETCF.Windows.Forms.GroupBox
    Friend WithEvents txtRetNr1 As System.Windows.Forms.TextBox
    Friend WithEvents lblRetNrML As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnNextML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnBackML As OpenNETCF.Windows.Forms.Button2
End Class
