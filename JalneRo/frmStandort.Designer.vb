<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStandort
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStandort))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblUserName = New System.Windows.Forms.Label
        Me.lblUser = New System.Windows.Forms.Label
        Me.lblUserML = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cbxStandort = New System.Windows.Forms.ComboBox
        Me.lblStandortML = New System.Windows.Forms.Label
        Me.btnLogoffML = New OpenNETCF.Windows.Forms.Button2
        Me.btnNextML = New OpenNETCF.Windows.Forms.Button2
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.lblUserName)
        Me.Panel2.Controls.Add(Me.lblUser)
        Me.Panel2.Controls.Add(Me.lblUserML)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(234, 109)
        '
        'lblUserName
        '
        Me.lblUserName.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblUserName.Location = New System.Drawing.Point(3, 50)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(228, 40)
        Me.lblUserName.Text = "123456789012345678901234567890"
        '
        'lblUser
        '
        Me.lblUser.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblUser.Location = New System.Drawing.Point(90, 30)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(141, 20)
        Me.lblUser.Text = "1234567890"
        '
        'lblUserML
        '
        Me.lblUserML.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lblUserML.Location = New System.Drawing.Point(3, 30)
        Me.lblUserML.Name = "lblUserML"
        Me.lblUserML.Size = New System.Drawing.Size(100, 20)
        Me.lblUserML.Text = "Benutzer:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.cbxStandort)
        Me.Panel1.Controls.Add(Me.lblStandortML)
        Me.Panel1.Location = New System.Drawing.Point(3, 112)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(234, 100)
        '
        'cbxStandort
        '
        Me.cbxStandort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxStandort.Location = New System.Drawing.Point(80, 37)
        Me.cbxStandort.Name = "cbxStandort"
        Me.cbxStandort.Size = New System.Drawing.Size(151, 22)
        Me.cbxStandort.TabIndex = 2
        '
        'lblStandortML
        '
        Me.lblStandortML.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lblStandortML.Location = New System.Drawing.Point(3, 37)
        Me.lblStandortML.Name = "lblStandortML"
        Me.lblStandortML.Size = New System.Drawing.Size(100, 20)
        Me.lblStandortML.Text = "Standort"
        '
        'btnLogoffML
        '
        Me.btnLogoffML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnLogoffML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnLogoffML.Image = CType(resources.GetObject("btnLogoffML.Image"), System.Drawing.Image)
        Me.btnLogoffML.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btnLogoffML.Location = New System.Drawing.Point(3, 233)
        Me.btnLogoffML.Name = "btnLogoffML"
        Me.btnLogoffML.Size = New System.Drawing.Size(89, 34)
        Me.btnLogoffML.TabIndex = 4
        Me.btnLogoffML.Text = "Abmelden"
        Me.btnLogoffML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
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
        Me.btnNextML.TabIndex = 11
        Me.btnNextML.Text = "Weiter"
        Me.btnNextML.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        '
        'frmStandort
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnNextML)
        Me.Controls.Add(Me.btnLogoffML)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.MinimizeBox = False
        Me.Name = "frmStandort"
        Me.Text = "Userinformation"
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents lblUserML As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cbxStandort As System.Windows.Forms.ComboBox
    Friend WithEvents lblStandortML As System.Windows.Forms.Label
    Friend WithEvents btnLogoffML As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btnNextML As OpenNETCF.Windows.Forms.Button2
End Class
