Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmBS2
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Friend WithEvents lblArtNrML As System.Windows.Forms.Label
    Friend WithEvents lblLiefName As System.Windows.Forms.Label
    Friend WithEvents lblCaption2ML As System.Windows.Forms.Label
    Friend WithEvents lblLief As System.Windows.Forms.Label
    Friend WithEvents lblLiefML As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblBeNr As System.Windows.Forms.Label
    Friend WithEvents lblBeNrML As System.Windows.Forms.Label
    Friend WithEvents txtArtNr As System.Windows.Forms.TextBox
    Friend WithEvents btnNextML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnExitML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents lblCaption1ML As System.Windows.Forms.Label
	'------------------------------------------------------------------
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	'------------------------------------------------------------------
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents smlPos As OpenNETCF.Windows.Forms.SmartList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cbxErlML As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBS2))
        Me.lblArtNrML = New System.Windows.Forms.Label
        Me.lblLiefName = New System.Windows.Forms.Label
        Me.lblCaption2ML = New System.Windows.Forms.Label
        Me.lblLief = New System.Windows.Forms.Label
        Me.lblLiefML = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cbxErlML = New System.Windows.Forms.CheckBox
        Me.lblBeNr = New System.Windows.Forms.Label
        Me.lblBeNrML = New System.Windows.Forms.Label
        Me.txtArtNr = New System.Windows.Forms.TextBox
        Me.btnExitML = New OpenNETCF.Windows.Forms.Button2
        Me.lblCaption1ML = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.smlPos = New OpenNETCF.Windows.Forms.SmartList
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnNextML = New OpenNETCF.Windows.Forms.Button2
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblArtNrML
        '
        Me.lblArtNrML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblArtNrML.Location = New System.Drawing.Point(2, 3)
        Me.lblArtNrML.Name = "lblArtNrML"
        Me.lblArtNrML.Size = New System.Drawing.Size(107, 20)
        Me.lblArtNrML.Text = "Artikelnr."
        '
        'lblLiefName
        '
        Me.lblLiefName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblLiefName.Location = New System.Drawing.Point(3, 44)
        Me.lblLiefName.Name = "lblLiefName"
        Me.lblLiefName.Size = New System.Drawing.Size(247, 20)
        Me.lblLiefName.Text = "123456789012345678901234567890"
        '
        'lblCaption2ML
        '
        Me.lblCaption2ML.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblCaption2ML.Location = New System.Drawing.Point(2, 18)
        Me.lblCaption2ML.Name = "lblCaption2ML"
        Me.lblCaption2ML.Size = New System.Drawing.Size(230, 19)
        Me.lblCaption2ML.Text = "Bezeichnung"
        '
        'lblLief
        '
        Me.lblLief.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblLief.Location = New System.Drawing.Point(79, 23)
        Me.lblLief.Name = "lblLief"
        Me.lblLief.Size = New System.Drawing.Size(153, 20)
        Me.lblLief.Text = "1234567890"
        '
        'lblLiefML
        '
        Me.lblLiefML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblLiefML.Location = New System.Drawing.Point(3, 23)
        Me.lblLiefML.Name = "lblLiefML"
        Me.lblLiefML.Size = New System.Drawing.Size(100, 20)
        Me.lblLiefML.Text = "Lieferant:"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.cbxErlML)
        Me.Panel2.Controls.Add(Me.lblLiefName)
        Me.Panel2.Controls.Add(Me.lblLief)
        Me.Panel2.Controls.Add(Me.lblLiefML)
        Me.Panel2.Controls.Add(Me.lblBeNr)
        Me.Panel2.Controls.Add(Me.lblBeNrML)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(235, 64)
        '
        'cbxErlML
        '
        Me.cbxErlML.Location = New System.Drawing.Point(192, 21)
        Me.cbxErlML.Name = "cbxErlML"
        Me.cbxErlML.Size = New System.Drawing.Size(100, 20)
        Me.cbxErlML.TabIndex = 5
        Me.cbxErlML.Text = "Erl."
        '
        'lblBeNr
        '
        Me.lblBeNr.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblBeNr.Location = New System.Drawing.Point(79, 3)
        Me.lblBeNr.Name = "lblBeNr"
        Me.lblBeNr.Size = New System.Drawing.Size(153, 20)
        Me.lblBeNr.Text = "12345678901"
        '
        'lblBeNrML
        '
        Me.lblBeNrML.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.lblBeNrML.Location = New System.Drawing.Point(3, 3)
        Me.lblBeNrML.Name = "lblBeNrML"
        Me.lblBeNrML.Size = New System.Drawing.Size(100, 20)
        Me.lblBeNrML.Text = "Bestellnr.:"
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
        'btnExitML
        '
        Me.btnExitML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnExitML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExitML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnExitML.Location = New System.Drawing.Point(3, 233)
        Me.btnExitML.Name = "btnExitML"
        Me.btnExitML.Size = New System.Drawing.Size(74, 36)
        Me.btnExitML.TabIndex = 44
        Me.btnExitML.Text = "Beenden"
        '
        'lblCaption1ML
        '
        Me.lblCaption1ML.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblCaption1ML.Location = New System.Drawing.Point(2, 1)
        Me.lblCaption1ML.Name = "lblCaption1ML"
        Me.lblCaption1ML.Size = New System.Drawing.Size(230, 19)
        Me.lblCaption1ML.Text = "Pos ArtNr           Menge EH"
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
        'smlPos
        '
        Me.smlPos.BackColor = System.Drawing.SystemColors.Window
        Me.smlPos.DataSource = Nothing
        Me.smlPos.DisplayMember = Nothing
        Me.smlPos.DrawMode = CType(0, OpenNETCF.Windows.Forms.DrawMode)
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
        Me.smlPos.TabIndex = 43
        Me.smlPos.Text = "SmartList1"
        Me.smlPos.WrapText = False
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
        'btnNextML
        '
        Me.btnNextML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnNextML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNextML.Image = CType(resources.GetObject("btnNextML.Image"), System.Drawing.Image)
        Me.btnNextML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
        Me.btnNextML.Location = New System.Drawing.Point(163, 233)
        Me.btnNextML.Name = "btnNextML"
        Me.btnNextML.Size = New System.Drawing.Size(74, 36)
        Me.btnNextML.TabIndex = 45
        Me.btnNextML.Text = "Weiter"
        Me.btnNextML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        '
        'frmBS2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnNextML)
        Me.Controls.Add(Me.btnExitML)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.smlPos)
        Me.Controls.Add(Me.Panel1)
        Me.MinimizeBox = False
        Me.Name = "frmBS2"
        Me.Text = "WE Positionen (BS2)"
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
