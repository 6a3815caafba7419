Imports OpenNETCF.Windows.Forms
Imports OpenNETCF.Drawing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBS19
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBS19))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblAufML = New System.Windows.Forms.Label
        Me.lblAuf = New System.Windows.Forms.Label
        Me.smlPos = New OpenNETCF.Windows.Forms.SmartList
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txtArtNr = New System.Windows.Forms.TextBox
        Me.lblArtNrML = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblCaption2ML = New System.Windows.Forms.Label
        Me.lblCaption1ML = New System.Windows.Forms.Label
        Me.btnNextML = New OpenNETCF.Windows.Forms.Button2
        Me.btnBackML = New OpenNETCF.Windows.Forms.Button2
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblAuf)
        Me.Panel1.Controls.Add(Me.lblAufML)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(234, 27)
        '
        'lblAufML
        '
        Me.lblAufML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblAufML.Location = New System.Drawing.Point(3, 4)
        Me.lblAufML.Name = "lblAufML"
        Me.lblAufML.Size = New System.Drawing.Size(100, 20)
        Me.lblAufML.Text = "Lagerauftr.:"
        '
        'lblAuf
        '
        Me.lblAuf.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblAuf.Location = New System.Drawing.Point(93, 4)
        Me.lblAuf.Name = "lblAuf"
        Me.lblAuf.Size = New System.Drawing.Size(169, 20)
        Me.lblAuf.Text = "1234567890"
        '
        'smlPos
        '
        Me.smlPos.BackColor = System.Drawing.SystemColors.Window
        Me.smlPos.DataSource = Nothing
        Me.smlPos.DisplayMember = Nothing
        Me.smlPos.DrawMode = OpenNETCF.Windows.Forms.DrawMode.Normal
        Me.smlPos.EvenItemColor = System.Drawing.SystemColors.Info
        Me.smlPos.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular)
        Me.smlPos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.smlPos.ImageList = Nothing
        Me.smlPos.ItemHeight = 45
        Me.smlPos.LineColor = System.Drawing.Color.Black
        Me.smlPos.Location = New System.Drawing.Point(3, 66)
        Me.smlPos.Name = "smlPos"
        Me.smlPos.SelectedIndex = -1
        Me.smlPos.ShowLines = True
        Me.smlPos.Size = New System.Drawing.Size(235, 135)
        Me.smlPos.TabIndex = 55
        Me.smlPos.Text = "SmartList1"
        Me.smlPos.WrapText = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel3.Controls.Add(Me.txtArtNr)
        Me.Panel3.Controls.Add(Me.lblArtNrML)
        Me.Panel3.Location = New System.Drawing.Point(3, 202)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(233, 28)
        '
        'txtArtNr
        '
        Me.txtArtNr.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.txtArtNr.Location = New System.Drawing.Point(104, 2)
        Me.txtArtNr.MaxLength = 100
        Me.txtArtNr.Name = "txtArtNr"
        Me.txtArtNr.Size = New System.Drawing.Size(123, 24)
        Me.txtArtNr.TabIndex = 1
        Me.txtArtNr.Text = "1234567890"
        '
        'lblArtNrML
        '
        Me.lblArtNrML.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblArtNrML.Location = New System.Drawing.Point(2, 3)
        Me.lblArtNrML.Name = "lblArtNrML"
        Me.lblArtNrML.Size = New System.Drawing.Size(107, 20)
        Me.lblArtNrML.Text = "Art.nr. (Hpt.eh.)"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.lblCaption2ML)
        Me.Panel2.Controls.Add(Me.lblCaption1ML)
        Me.Panel2.Location = New System.Drawing.Point(3, 30)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(235, 35)
        '
        'lblCaption2ML
        '
        Me.lblCaption2ML.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblCaption2ML.Location = New System.Drawing.Point(2, 18)
        Me.lblCaption2ML.Name = "lblCaption2ML"
        Me.lblCaption2ML.Size = New System.Drawing.Size(230, 19)
        Me.lblCaption2ML.Text = "Bezeichnung"
        '
        'lblCaption1ML
        '
        Me.lblCaption1ML.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblCaption1ML.Location = New System.Drawing.Point(2, 1)
        Me.lblCaption1ML.Name = "lblCaption1ML"
        Me.lblCaption1ML.Size = New System.Drawing.Size(230, 19)
        Me.lblCaption1ML.Text = "ArtNr               Menge EH"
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
        Me.btnNextML.TabIndex = 59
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
        Me.btnBackML.TabIndex = 58
        Me.btnBackML.Text = "Zurück"
        Me.btnBackML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
        '
        'frmBS19
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnNextML)
        Me.Controls.Add(Me.btnBackML)
        Me.Controls.Add(Me.smlPos)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.MinimizeBox = False
        Me.Name = "frmBS19"
        Me.Text = "Konfiguration Pos (BS19)"
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblAuf As System.Windows.Forms.Label
    Friend WithEvents lblAufML As System.Windows.Forms.Label
    Friend WithEvents smlPos As OpenNETCF.Windows.Forms.SmartList
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtArtNr As System.Windows.Forms.TextBox
    Friend WithEvents lblArtNrML As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblCaption2ML As System.Windows.Forms.Label
    Friend WithEvents lblCaption1ML As System.Windows.Forms.Label
    Friend WithEvents btnNextML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnBackML As OpenNETCF.Windows.Forms.Button2
End Class
