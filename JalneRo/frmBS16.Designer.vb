<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBS16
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBS16))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cbxErlML = New System.Windows.Forms.CheckBox
        Me.smlPos = New OpenNETCF.Windows.Forms.SmartList
        Me.btnExitML = New OpenNETCF.Windows.Forms.Button2
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txtArtNr = New System.Windows.Forms.TextBox
        Me.lblArtNrML = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblCaption2ML = New System.Windows.Forms.Label
        Me.lblCaption1ML = New System.Windows.Forms.Label
        Me.btnNextML = New OpenNETCF.Windows.Forms.Button2
        Me.btnPauseML = New OpenNETCF.Windows.Forms.Button2
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.cbxErlML)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(234, 24)
        '
        'cbxErlML
        '
        Me.cbxErlML.Location = New System.Drawing.Point(179, 2)
        Me.cbxErlML.Name = "cbxErlML"
        Me.cbxErlML.Size = New System.Drawing.Size(100, 20)
        Me.cbxErlML.TabIndex = 6
        Me.cbxErlML.Text = "Erl."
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
        Me.smlPos.Location = New System.Drawing.Point(3, 65)
        Me.smlPos.Name = "smlPos"
        Me.smlPos.SelectedIndex = -1
        Me.smlPos.ShowLines = True
        Me.smlPos.Size = New System.Drawing.Size(235, 135)
        Me.smlPos.TabIndex = 56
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
        Me.btnExitML.TabIndex = 57
        Me.btnExitML.Text = "Beenden"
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
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.lblCaption2ML)
        Me.Panel2.Controls.Add(Me.lblCaption1ML)
        Me.Panel2.Location = New System.Drawing.Point(3, 29)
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
        Me.lblCaption1ML.Text = "LPlatz   ArtNr      Menge EH"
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
        'btnPauseML
        '
        Me.btnPauseML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnPauseML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPauseML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnPauseML.Location = New System.Drawing.Point(83, 233)
        Me.btnPauseML.Name = "btnPauseML"
        Me.btnPauseML.Size = New System.Drawing.Size(74, 36)
        Me.btnPauseML.TabIndex = 61
        Me.btnPauseML.Text = "Pausieren"
        '
        'frmBS16
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnPauseML)
        Me.Controls.Add(Me.smlPos)
        Me.Controls.Add(Me.btnExitML)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnNextML)
        Me.Controls.Add(Me.Panel1)
        Me.MinimizeBox = False
        Me.Name = "frmBS16"
        Me.Text = "Komm.positionen (BS16)"
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cbxErlML As System.Windows.Forms.CheckBox
    Friend WithEvents smlPos As OpenNETCF.Windows.Forms.SmartList
    Friend WithEvents btnExitML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtArtNr As System.Windows.Forms.TextBox
    Friend WithEvents lblArtNrML As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblCaption2ML As System.Windows.Forms.Label
    Friend WithEvents lblCaption1ML As System.Windows.Forms.Label
    Friend WithEvents btnNextML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnPauseML As OpenNETCF.Windows.Forms.Button2
End Class
