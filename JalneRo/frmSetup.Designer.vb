<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetup))
        Me.btnCancelML = New OpenNETCF.Windows.Forms.Button2
        Me.btnStatusML = New OpenNETCF.Windows.Forms.Button2
        Me.btnSaveML = New OpenNETCF.Windows.Forms.Button2
        Me.grbParML = New OpenNETCF.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lvwParameterML = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.cbxGroup = New System.Windows.Forms.ComboBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtValue = New System.Windows.Forms.TextBox
        Me.lblValML = New System.Windows.Forms.Label
        Me.SIP = New Microsoft.WindowsCE.Forms.InputPanel
        Me.grbParML.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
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
        Me.btnCancelML.TabIndex = 8
        Me.btnCancelML.Text = "Zurück"
        Me.btnCancelML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
        '
        'btnStatusML
        '
        Me.btnStatusML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnStatusML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnStatusML.Image = CType(resources.GetObject("btnStatusML.Image"), System.Drawing.Image)
        Me.btnStatusML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.TopCenter
        Me.btnStatusML.Location = New System.Drawing.Point(163, 233)
        Me.btnStatusML.Name = "btnStatusML"
        Me.btnStatusML.Size = New System.Drawing.Size(74, 36)
        Me.btnStatusML.TabIndex = 8
        Me.btnStatusML.Text = " Status"
        Me.btnStatusML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.BottomCenter
        '
        'btnSaveML
        '
        Me.btnSaveML.Enabled = False
        Me.btnSaveML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnSaveML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveML.Image = CType(resources.GetObject("btnSaveML.Image"), System.Drawing.Image)
        Me.btnSaveML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.TopCenter
        Me.btnSaveML.Location = New System.Drawing.Point(83, 233)
        Me.btnSaveML.Name = "btnSaveML"
        Me.btnSaveML.Size = New System.Drawing.Size(74, 36)
        Me.btnSaveML.TabIndex = 9
        Me.btnSaveML.Text = " Save"
        Me.btnSaveML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.BottomCenter
        '
        'grbParML
        '
        Me.grbParML.BackColor = System.Drawing.SystemColors.Control
        Me.grbParML.Controls.Add(Me.Panel1)
        Me.grbParML.ForeColor = System.Drawing.Color.MediumBlue
        Me.grbParML.Location = New System.Drawing.Point(3, 40)
        Me.grbParML.Name = "grbParML"
        Me.grbParML.Size = New System.Drawing.Size(234, 187)
        Me.grbParML.TabIndex = 1
        Me.grbParML.Text = "Parameterauswahl"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.lvwParameterML)
        Me.Panel1.Controls.Add(Me.cbxGroup)
        Me.Panel1.Location = New System.Drawing.Point(3, 15)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(228, 169)
        '
        'lvwParameterML
        '
        Me.lvwParameterML.Columns.Add(Me.ColumnHeader1)
        Me.lvwParameterML.Columns.Add(Me.ColumnHeader2)
        Me.lvwParameterML.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lvwParameterML.FullRowSelect = True
        Me.lvwParameterML.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwParameterML.Location = New System.Drawing.Point(4, 34)
        Me.lvwParameterML.Name = "lvwParameterML"
        Me.lvwParameterML.Size = New System.Drawing.Size(220, 132)
        Me.lvwParameterML.TabIndex = 2
        Me.lvwParameterML.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Parameter"
        Me.ColumnHeader1.Width = 99
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Wert"
        Me.ColumnHeader2.Width = 114
        '
        'cbxGroup
        '
        Me.cbxGroup.Location = New System.Drawing.Point(4, 6)
        Me.cbxGroup.Name = "cbxGroup"
        Me.cbxGroup.Size = New System.Drawing.Size(220, 22)
        Me.cbxGroup.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightCoral
        Me.Panel2.Controls.Add(Me.txtValue)
        Me.Panel2.Controls.Add(Me.lblValML)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(234, 31)
        '
        'txtValue
        '
        Me.txtValue.Enabled = False
        Me.txtValue.Location = New System.Drawing.Point(41, 5)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(188, 21)
        Me.txtValue.TabIndex = 1
        '
        'lblValML
        '
        Me.lblValML.Location = New System.Drawing.Point(5, 7)
        Me.lblValML.Name = "lblValML"
        Me.lblValML.Size = New System.Drawing.Size(35, 20)
        Me.lblValML.Text = "Wert:"
        '
        'frmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.grbParML)
        Me.Controls.Add(Me.btnSaveML)
        Me.Controls.Add(Me.btnStatusML)
        Me.Controls.Add(Me.btnCancelML)
        Me.Name = "frmSetup"
        Me.Text = "frmSetup"
        Me.grbParML.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancelML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnStatusML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnSaveML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents grbParML As OpenNETCF.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cbxGroup As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblValML As System.Windows.Forms.Label
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents lvwParameterML As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents SIP As Microsoft.WindowsCE.Forms.InputPanel
End Class
