<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBS28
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBS28))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblInfoML = New System.Windows.Forms.Label
        Me.txtLO = New System.Windows.Forms.TextBox
        Me.gpbTitleML = New OpenNETCF.Windows.Forms.GroupBox
        Me.lblLOML = New System.Windows.Forms.Label
        Me.txtInvList = New System.Windows.Forms.TextBox
        Me.lblInvML = New System.Windows.Forms.Label
        Me.btnNextML = New OpenNETCF.Windows.Forms.Button2
        Me.btnBackML = New OpenNETCF.Windows.Forms.Button2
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
        Me.lblInfoML.Text = "Gegen Sie bitte die Inventurliste und den Lagerort ein."
        '
        'txtLO
        '
        Me.txtLO.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtLO.Location = New System.Drawing.Point(109, 69)
        Me.txtLO.MaxLength = 15
        Me.txtLO.Name = "txtLO"
        Me.txtLO.Size = New System.Drawing.Size(116, 29)
        Me.txtLO.TabIndex = 4
        Me.txtLO.Text = "1234567890"
        '
        'gpbTitleML
        '
        Me.gpbTitleML.BackColor = System.Drawing.Color.White
        Me.gpbTitleML.Controls.Add(Me.txtLO)
        Me.gpbTitleML.Controls.Add(Me.lblLOML)
        Me.gpbTitleML.Controls.Add(Me.txtInvList)
        Me.gpbTitleML.Controls.Add(Me.lblInvML)
        Me.gpbTitleML.ForeColor = System.Drawing.Color.Blue
        Me.gpbTitleML.Location = New System.Drawing.Point(3, 64)
        Me.gpbTitleML.Name = "gpbTitleML"
        Me.gpbTitleML.Size = New System.Drawing.Size(234, 106)
        Me.gpbTitleML.TabIndex = 21
        Me.gpbTitleML.Text = "Einstieg in die Inventurerfassung"
        '
        'lblLOML
        '
        Me.lblLOML.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lblLOML.Location = New System.Drawing.Point(3, 69)
        Me.lblLOML.Name = "lblLOML"
        Me.lblLOML.Size = New System.Drawing.Size(114, 20)
        Me.lblLOML.Text = "Lagerort"
        '
        'txtInvList
        '
        Me.txtInvList.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtInvList.Location = New System.Drawing.Point(109, 34)
        Me.txtInvList.MaxLength = 20
        Me.txtInvList.Name = "txtInvList"
        Me.txtInvList.Size = New System.Drawing.Size(116, 29)
        Me.txtInvList.TabIndex = 1
        Me.txtInvList.Text = "1234567890"
        '
        'lblInvML
        '
        Me.lblInvML.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lblInvML.Location = New System.Drawing.Point(3, 37)
        Me.lblInvML.Name = "lblInvML"
        Me.lblInvML.Size = New System.Drawing.Size(100, 20)
        Me.lblInvML.Text = "Inventurliste"
        '
        'btnNextML
        '
        Me.btnNextML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnNextML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNextML.Image = CType(resources.GetObject("btnNextML.Image"), System.Drawing.Image)
        Me.btnNextML.ImageAlign = CType(CType(OpenNETCF.Drawing.ContentAlignment2.MiddleRight, OpenNETCF.Drawing.ContentAlignment2), OpenNETCF.Drawing.ContentAlignment2)
        Me.btnNextML.Location = New System.Drawing.Point(163, 233)
        Me.btnNextML.Name = "btnNextML"
        Me.btnNextML.Size = New System.Drawing.Size(74, 36)
        Me.btnNextML.TabIndex = 23
        Me.btnNextML.Text = "Weiter"
        Me.btnNextML.TextAlign = CType(CType(OpenNETCF.Drawing.ContentAlignment2.MiddleLeft, OpenNETCF.Drawing.ContentAlignment2), OpenNETCF.Drawing.ContentAlignment2)
        '
        'btnBackML
        '
        Me.btnBackML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnBackML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBackML.Image = CType(resources.GetObject("btnBackML.Image"), System.Drawing.Image)
        Me.btnBackML.ImageAlign = CType(CType(OpenNETCF.Drawing.ContentAlignment2.MiddleLeft, OpenNETCF.Drawing.ContentAlignment2), OpenNETCF.Drawing.ContentAlignment2)
        Me.btnBackML.Location = New System.Drawing.Point(3, 233)
        Me.btnBackML.Name = "btnBackML"
        Me.btnBackML.Size = New System.Drawing.Size(74, 36)
        Me.btnBackML.TabIndex = 22
        Me.btnBackML.Text = "Zurück"
        Me.btnBackML.TextAlign = CType(CType(OpenNETCF.Drawing.ContentAlignment2.MiddleRight, OpenNETCF.Drawing.ContentAlignment2), OpenNETCF.Drawing.ContentAlignment2)
        '
        'frmBS28
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnNextML)
        Me.Controls.Add(Me.gpbTitleML)
        Me.Controls.Add(Me.btnBackML)
        Me.MinimizeBox = False
        Me.Name = "frmBS28"
        Me.Text = "Inventur Einstieg (BS28)"
        Me.Panel1.ResumeLayout(False)
        Me.gpbTitleML.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblInfoML As System.Windows.Forms.Label
    Friend WithEvents btnNextML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents txtLO As System.Windows.Forms.TextBox
    Friend WithEvents gpbTitleML As OpenNETCF.Windows.Forms.GroupBox
    Friend WithEvents lblLOML As System.Windows.Forms.Label
    Friend WithEvents txtInvList As System.Windows.Forms.TextBox
    Friend WithEvents lblInvML As System.Windows.Forms.Label
    Friend WithEvents btnBackML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
End Class
