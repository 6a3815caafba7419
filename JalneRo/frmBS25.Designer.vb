<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBS25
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBS25))
        Me.smlPos = New OpenNETCF.Windows.Forms.SmartList
        Me.btnExitML = New OpenNETCF.Windows.Forms.Button2
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cbxErlML = New System.Windows.Forms.CheckBox
        Me.lblKundName = New System.Windows.Forms.Label
        Me.lblKunde = New System.Windows.Forms.Label
        Me.lblAuf = New System.Windows.Forms.Label
        Me.lblAufML = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txtArtNr = New System.Windows.Forms.TextBox
        Me.lblArtNrML = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblCaption2ML = New System.Windows.Forms.Label
        Me.lblCaption1ML = New System.Windows.Forms.Label
        Me.btnNextML = New OpenNETCF.Windows.Forms.Button2
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.smlPos.Location = New System.Drawing.Point(3, 105)
        Me.smlPos.Name = "smlPos"
        Me.smlPos.SelectedIndex = -1
        Me.smlPos.ShowLines = True
        Me.smlPos.Size = New System.Drawing.Size(235, 90)
        Me.smlPos.TabIndex = 52
        Me.smlPos.Text = "SmartList1"
        Me.smlPos.WrapText = False
        '
        'btnExitML
        '
        Me.btnExitML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnExitML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExitML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnExitML.Location = New System.Drawing.Point(3, 233)
        Me.btnExitML.Name = "btnExitML"
        Me.btnExitML.Size = New System.Drawing.Size(74, 36)
        Me.btnExitML.TabIndex = 53
        Me.btnExitML.Text = "Beenden"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.cbxErlML)
        Me.Panel2.Controls.Add(Me.lblKundName)
        Me.Panel2.Controls.Add(Me.lblKunde)
        Me.Panel2.Controls.Add(Me.lblAuf)
        Me.Panel2.Controls.Add(Me.lblAufML)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(235, 64)
        '
        'cbxErlML
        '
        Me.cbxErlML.Location = New System.Drawing.Point(194, 3)
        Me.cbxErlML.Name = "cbxErlML"
        Me.cbxErlML.Size = New System.Drawing.Size(100, 20)
        Me.cbxErlML.TabIndex = 5
        Me.cbxErlML.Text = "Erl."
        '
        'lblKundName
        '
        Me.lblKundName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblKundName.Location = New System.Drawing.Point(3, 44)
        Me.lblKundName.Name = "lblKundName"
        Me.lblKundName.Size = New System.Drawing.Size(247, 20)
        Me.lblKundName.Text = "123456789012345678901234567890"
        '
        'lblKunde
        '
        Me.lblKunde.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblKunde.Location = New System.Drawing.Point(3, 23)
        Me.lblKunde.Name = "lblKunde"
        Me.lblKunde.Size = New System.Drawing.Size(276, 20)
        Me.lblKunde.Text = "123456789012345678901234567890"
        '
        'lblAuf
        '
        Me.lblAuf.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblAuf.Location = New System.Drawing.Point(77, 3)
        Me.lblAuf.Name = "lblAuf"
        Me.lblAuf.Size = New System.Drawing.Size(155, 20)
        Me.lblAuf.Text = "12345678901"
        '
        'lblAufML
        '
        Me.lblAufML.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblAufML.Location = New System.Drawing.Point(3, 3)
        Me.lblAufML.Name = "lblAufML"
        Me.lblAufML.Size = New System.Drawing.Size(117, 20)
        Me.lblAufML.Text = "Lagerauftr.:"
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
        Me.txtArtNr.Location = New System.Drawing.Point(91, 2)
        Me.txtArtNr.MaxLength = 100
        Me.txtArtNr.Name = "txtArtNr"
        Me.txtArtNr.Size = New System.Drawing.Size(136, 24)
        Me.txtArtNr.TabIndex = 1
        Me.txtArtNr.Text = "1234567890"
        '
        'lblArtNrML
        '
        Me.lblArtNrML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtNrML.Location = New System.Drawing.Point(2, 3)
        Me.lblArtNrML.Name = "lblArtNrML"
        Me.lblArtNrML.Size = New System.Drawing.Size(107, 20)
        Me.lblArtNrML.Text = "Artikelnr."
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.lblCaption2ML)
        Me.Panel1.Controls.Add(Me.lblCaption1ML)
        Me.Panel1.Location = New System.Drawing.Point(3, 69)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(235, 35)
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
        Me.btnNextML.TabIndex = 55
        Me.btnNextML.Text = "Weiter"
        Me.btnNextML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        '
        'frmBS25
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.smlPos)
        Me.Controls.Add(Me.btnExitML)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnNextML)
        Me.MinimizeBox = False
        Me.Name = "frmBS25"
        Me.Text = "Versand Positionen (BS25)"
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents smlPos As OpenNETCF.Windows.Forms.SmartList
    Friend WithEvents btnExitML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cbxErlML As System.Windows.Forms.CheckBox
    Friend WithEvents lblKundName As System.Windows.Forms.Label
    Friend WithEvents lblKunde As System.Windows.Forms.Label
    Friend WithEvents lblAuf As System.Windows.Forms.Label
    Friend WithEvents lblAufML As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtArtNr As System.Windows.Forms.TextBox
    Friend WithEvents lblArtNrML As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblCaption2ML As System.Windows.Forms.Label
    Friend WithEvents lblCaption1ML As System.Windows.Forms.Label
    Friend WithEvents btnNextML As OpenNETCF.Windows.Forms.Button2
End Class
