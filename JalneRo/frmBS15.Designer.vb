<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBS15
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBS15))
        Me.txtLSNr = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblLSNrML = New System.Windows.Forms.Label
        Me.lblInfoML = New System.Windows.Forms.Label
        Me.smlPos = New OpenNETCF.Windows.Forms.SmartList
        Me.btnOKML = New OpenNETCF.Windows.Forms.Button2
        Me.btnCancelML = New OpenNETCF.Windows.Forms.Button2
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtLSNr
        '
        Me.txtLSNr.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.txtLSNr.Location = New System.Drawing.Point(61, 4)
        Me.txtLSNr.MaxLength = 20
        Me.txtLSNr.Name = "txtLSNr"
        Me.txtLSNr.Size = New System.Drawing.Size(170, 24)
        Me.txtLSNr.TabIndex = 1
        Me.txtLSNr.Text = "1234567890"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.txtLSNr)
        Me.Panel1.Controls.Add(Me.lblLSNrML)
        Me.Panel1.Location = New System.Drawing.Point(3, 194)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(234, 33)
        '
        'lblLSNrML
        '
        Me.lblLSNrML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblLSNrML.Location = New System.Drawing.Point(3, 4)
        Me.lblLSNrML.Name = "lblLSNrML"
        Me.lblLSNrML.Size = New System.Drawing.Size(100, 20)
        Me.lblLSNrML.Text = "LS-Nr.:"
        '
        'lblInfoML
        '
        Me.lblInfoML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblInfoML.Location = New System.Drawing.Point(3, 2)
        Me.lblInfoML.Name = "lblInfoML"
        Me.lblInfoML.Size = New System.Drawing.Size(234, 20)
        Me.lblInfoML.Text = "Gescannte LS-Nummern"
        '
        'smlPos
        '
        Me.smlPos.BackColor = System.Drawing.SystemColors.Window
        Me.smlPos.DataSource = Nothing
        Me.smlPos.DisplayMember = Nothing
        Me.smlPos.DrawMode = OpenNETCF.Windows.Forms.DrawMode.Normal
        Me.smlPos.EvenItemColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.smlPos.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular)
        Me.smlPos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.smlPos.ImageList = Nothing
        Me.smlPos.ItemHeight = 15
        Me.smlPos.LineColor = System.Drawing.SystemColors.ControlText
        Me.smlPos.Location = New System.Drawing.Point(3, 25)
        Me.smlPos.Name = "smlPos"
        Me.smlPos.SelectedIndex = -1
        Me.smlPos.ShowLines = True
        Me.smlPos.Size = New System.Drawing.Size(234, 165)
        Me.smlPos.TabIndex = 26
        Me.smlPos.WrapText = False
        '
        'btnOKML
        '
        Me.btnOKML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnOKML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOKML.Image = CType(resources.GetObject("btnOKML.Image"), System.Drawing.Image)
        Me.btnOKML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
        Me.btnOKML.Location = New System.Drawing.Point(163, 233)
        Me.btnOKML.Name = "btnOKML"
        Me.btnOKML.Size = New System.Drawing.Size(74, 36)
        Me.btnOKML.TabIndex = 28
        Me.btnOKML.Text = "Weiter"
        Me.btnOKML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        '
        'btnCancelML
        '
        Me.btnCancelML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancelML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancelML.Image = CType(resources.GetObject("btnCancelML.Image"), System.Drawing.Image)
        Me.btnCancelML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnCancelML.Location = New System.Drawing.Point(3, 233)
        Me.btnCancelML.Name = "btnCancelML"
        Me.btnCancelML.Size = New System.Drawing.Size(74, 36)
        Me.btnCancelML.TabIndex = 27
        Me.btnCancelML.Text = "Zurück"
        Me.btnCancelML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
        '
        'frmBS15
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnOKML)
        Me.Controls.Add(Me.btnCancelML)
        Me.Controls.Add(Me.lblInfoML)
        Me.Controls.Add(Me.smlPos)
        Me.MinimizeBox = False
        Me.Name = "frmBS15"
        Me.Text = "Komm. Einstieg (BS15)"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtLSNr As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblLSNrML As System.Windows.Forms.Label
    Friend WithEvents btnOKML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnCancelML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents lblInfoML As System.Windows.Forms.Label
    Friend WithEvents smlPos As OpenNETCF.Windows.Forms.SmartList
End Class
