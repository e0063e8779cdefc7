<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmG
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
        Me.components = New System.ComponentModel.Container
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblG_Footer = New System.Windows.Forms.Label
        Me.btnG_Alum_Repair_NC = New System.Windows.Forms.Button
        Me.txtG_1 = New System.Windows.Forms.TextBox
        Me.btnG_Alum_Repair_C = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lnklblG_Desc_48 = New System.Windows.Forms.LinkLabel
        Me.lnklblG_Desc_24 = New System.Windows.Forms.LinkLabel
        Me.ttG = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnklblG_Back = New System.Windows.Forms.LinkLabel
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(263, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(256, 18)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "Aluminum and Sheetmetal Repair"
        '
        'lblG_Footer
        '
        Me.lblG_Footer.AutoSize = True
        Me.lblG_Footer.Location = New System.Drawing.Point(154, 606)
        Me.lblG_Footer.Name = "lblG_Footer"
        Me.lblG_Footer.Size = New System.Drawing.Size(34, 13)
        Me.lblG_Footer.TabIndex = 8
        Me.lblG_Footer.Text = "footer"
        '
        'btnG_Alum_Repair_NC
        '
        Me.btnG_Alum_Repair_NC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnG_Alum_Repair_NC.Location = New System.Drawing.Point(60, 94)
        Me.btnG_Alum_Repair_NC.Name = "btnG_Alum_Repair_NC"
        Me.btnG_Alum_Repair_NC.Size = New System.Drawing.Size(102, 27)
        Me.btnG_Alum_Repair_NC.TabIndex = 0
        Me.btnG_Alum_Repair_NC.Text = "Non Complex"
        Me.btnG_Alum_Repair_NC.UseVisualStyleBackColor = True
        '
        'txtG_1
        '
        Me.txtG_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtG_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtG_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG_1.Location = New System.Drawing.Point(61, 37)
        Me.txtG_1.Multiline = True
        Me.txtG_1.Name = "txtG_1"
        Me.txtG_1.ReadOnly = True
        Me.txtG_1.Size = New System.Drawing.Size(213, 36)
        Me.txtG_1.TabIndex = 11
        Me.txtG_1.TabStop = False
        Me.txtG_1.Text = "Bump, fill & straighten"
        Me.txtG_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnG_Alum_Repair_C
        '
        Me.btnG_Alum_Repair_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnG_Alum_Repair_C.Location = New System.Drawing.Point(172, 94)
        Me.btnG_Alum_Repair_C.Name = "btnG_Alum_Repair_C"
        Me.btnG_Alum_Repair_C.Size = New System.Drawing.Size(102, 27)
        Me.btnG_Alum_Repair_C.TabIndex = 1
        Me.btnG_Alum_Repair_C.Text = "Complex"
        Me.btnG_Alum_Repair_C.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.lnklblG_Desc_48)
        Me.Panel2.Controls.Add(Me.btnG_Alum_Repair_C)
        Me.Panel2.Controls.Add(Me.txtG_1)
        Me.Panel2.Controls.Add(Me.btnG_Alum_Repair_NC)
        Me.Panel2.Location = New System.Drawing.Point(211, 71)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(343, 128)
        Me.Panel2.TabIndex = 1
        '
        'lnklblG_Desc_48
        '
        Me.lnklblG_Desc_48.AutoSize = True
        Me.lnklblG_Desc_48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblG_Desc_48.Location = New System.Drawing.Point(72, 10)
        Me.lnklblG_Desc_48.Name = "lnklblG_Desc_48"
        Me.lnklblG_Desc_48.Size = New System.Drawing.Size(193, 15)
        Me.lnklblG_Desc_48.TabIndex = 2
        Me.lnklblG_Desc_48.TabStop = True
        Me.lnklblG_Desc_48.Text = "Aluminum and Sheetmetal Repair"
        Me.ttG.SetToolTip(Me.lnklblG_Desc_48, "Tell me more...")
        '
        'lnklblG_Desc_24
        '
        Me.lnklblG_Desc_24.AutoSize = True
        Me.lnklblG_Desc_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblG_Desc_24.Location = New System.Drawing.Point(518, 544)
        Me.lnklblG_Desc_24.Name = "lnklblG_Desc_24"
        Me.lnklblG_Desc_24.Size = New System.Drawing.Size(165, 15)
        Me.lnklblG_Desc_24.TabIndex = 5
        Me.lnklblG_Desc_24.TabStop = True
        Me.lnklblG_Desc_24.Text = "How to determine complexity"
        '
        'lnklblG_Back
        '
        Me.lnklblG_Back.AutoSize = True
        Me.lnklblG_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblG_Back.Image = My.Resources.Navigation_Arrow_Back
        Me.lnklblG_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblG_Back.Location = New System.Drawing.Point(12, 606)
        Me.lnklblG_Back.Name = "lnklblG_Back"
        Me.lnklblG_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblG_Back.TabIndex = 6
        Me.lnklblG_Back.TabStop = True
        Me.lnklblG_Back.Text = "      "
        Me.ttG.SetToolTip(Me.lnklblG_Back, "Back")
        '
        'frmG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.lnklblG_Desc_24)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lnklblG_Back)
        Me.Controls.Add(Me.lblG_Footer)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "frmG"
        Me.Text = "Repair"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lnklblG_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents lblG_Footer As System.Windows.Forms.Label
    Friend WithEvents btnG_Alum_Repair_NC As System.Windows.Forms.Button
    Friend WithEvents txtG_1 As System.Windows.Forms.TextBox
    Friend WithEvents btnG_Alum_Repair_C As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lnklblG_Desc_24 As System.Windows.Forms.LinkLabel
    Friend WithEvents ttG As System.Windows.Forms.ToolTip
    Friend WithEvents lnklblG_Desc_48 As System.Windows.Forms.LinkLabel
End Class
