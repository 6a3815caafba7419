<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMsgBox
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
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblText3 = New System.Windows.Forms.Label
        Me.lblText2 = New System.Windows.Forms.Label
        Me.lblText = New System.Windows.Forms.Label
        Me.btn2 = New OpenNETCF.Windows.Forms.Button2
        Me.btn1 = New OpenNETCF.Windows.Forms.Button2
        Me.btn3 = New OpenNETCF.Windows.Forms.Button2
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.Controls.Add(Me.lblText3)
        Me.Panel2.Controls.Add(Me.lblText2)
        Me.Panel2.Controls.Add(Me.lblText)
        Me.Panel2.Location = New System.Drawing.Point(3, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(235, 224)
        '
        'lblText3
        '
        Me.lblText3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblText3.Location = New System.Drawing.Point(3, 93)
        Me.lblText3.Name = "lblText3"
        Me.lblText3.Size = New System.Drawing.Size(229, 76)
        Me.lblText3.Text = "Msg3"
        Me.lblText3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblText2
        '
        Me.lblText2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblText2.Location = New System.Drawing.Point(3, 146)
        Me.lblText2.Name = "lblText2"
        Me.lblText2.Size = New System.Drawing.Size(229, 72)
        Me.lblText2.Text = "Wollen Sie beenden?"
        '
        'lblText
        '
        Me.lblText.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblText.Location = New System.Drawing.Point(3, 11)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(229, 158)
        Me.lblText.Text = "Die Inventurerfassung wird beendet und kann nur mehr nach nochmaliger Freigabe am" & _
            " Leitstand fortgesetzt werden. "
        '
        'btn2
        '
        Me.btn2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btn2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn2.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
        Me.btn2.Location = New System.Drawing.Point(83, 230)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(74, 36)
        Me.btn2.TabIndex = 7
        Me.btn2.Text = "Nein"
        '
        'btn1
        '
        Me.btn1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btn1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn1.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        Me.btn1.Location = New System.Drawing.Point(3, 230)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(74, 36)
        Me.btn1.TabIndex = 6
        Me.btn1.Text = "Ja"
        '
        'btn3
        '
        Me.btn3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btn3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn3.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight
        Me.btn3.Location = New System.Drawing.Point(163, 230)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(74, 36)
        Me.btn3.TabIndex = 8
        Me.btn3.Text = "Nein"
        '
        'frmMsgBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btn2)
        Me.Controls.Add(Me.btn1)
        Me.Name = "frmMsgBox"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblText2 As System.Windows.Forms.Label
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents btn2 As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents btn1 As OpenNETCF.Windows.Forms.Button2
    Friend WithEvents lblText3 As System.Windows.Forms.Label
    Friend WithEvents btn3 As OpenNETCF.Windows.Forms.Button2
End Class
