<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmD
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
        Me.lblD_Footer = New System.Windows.Forms.Label
        Me.btnB_Surface_Repair_C = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lnklblD_Desc_12 = New System.Windows.Forms.LinkLabel
        Me.btnD_Solid_Color_NC = New System.Windows.Forms.Button
        Me.lblTitle = New System.Windows.Forms.Label
        Me.btnD_Metal_Flake_C = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lnklblD_Desc_16 = New System.Windows.Forms.LinkLabel
        Me.btnD_Metal_Flake_NC = New System.Windows.Forms.Button
        Me.btnD_Non_Skid_Molded = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lnklblD_Desc_17 = New System.Windows.Forms.LinkLabel
        Me.btnD_Non_Skid_Rolled = New System.Windows.Forms.Button
        Me.lnklblD_Desc_50 = New System.Windows.Forms.LinkLabel
        Me.ttD = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnklblD_Back = New System.Windows.Forms.LinkLabel
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblD_Footer
        '
        Me.lblD_Footer.AutoSize = True
        Me.lblD_Footer.Location = New System.Drawing.Point(154, 606)
        Me.lblD_Footer.Name = "lblD_Footer"
        Me.lblD_Footer.Size = New System.Drawing.Size(34, 13)
        Me.lblD_Footer.TabIndex = 10
        Me.lblD_Footer.Text = "footer"
        '
        'btnB_Surface_Repair_C
        '
        Me.btnB_Surface_Repair_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnB_Surface_Repair_C.Location = New System.Drawing.Point(187, 56)
        Me.btnB_Surface_Repair_C.Name = "btnB_Surface_Repair_C"
        Me.btnB_Surface_Repair_C.Size = New System.Drawing.Size(102, 27)
        Me.btnB_Surface_Repair_C.TabIndex = 1
        Me.btnB_Surface_Repair_C.Text = "Complex"
        Me.btnB_Surface_Repair_C.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.btnB_Surface_Repair_C)
        Me.Panel2.Controls.Add(Me.lnklblD_Desc_12)
        Me.Panel2.Controls.Add(Me.btnD_Solid_Color_NC)
        Me.Panel2.Location = New System.Drawing.Point(189, 49)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(343, 96)
        Me.Panel2.TabIndex = 12
        '
        'lnklblD_Desc_12
        '
        Me.lnklblD_Desc_12.AutoSize = True
        Me.lnklblD_Desc_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD_Desc_12.Location = New System.Drawing.Point(130, 9)
        Me.lnklblD_Desc_12.Name = "lnklblD_Desc_12"
        Me.lnklblD_Desc_12.Size = New System.Drawing.Size(73, 15)
        Me.lnklblD_Desc_12.TabIndex = 5
        Me.lnklblD_Desc_12.TabStop = True
        Me.lnklblD_Desc_12.Text = "Solid Colors"
        Me.ttD.SetToolTip(Me.lnklblD_Desc_12, "Tell me more...")
        '
        'btnD_Solid_Color_NC
        '
        Me.btnD_Solid_Color_NC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnD_Solid_Color_NC.Location = New System.Drawing.Point(51, 56)
        Me.btnD_Solid_Color_NC.Name = "btnD_Solid_Color_NC"
        Me.btnD_Solid_Color_NC.Size = New System.Drawing.Size(102, 27)
        Me.btnD_Solid_Color_NC.TabIndex = 0
        Me.btnD_Solid_Color_NC.Text = "Non Complex"
        Me.btnD_Solid_Color_NC.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(306, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(97, 18)
        Me.lblTitle.TabIndex = 13
        Me.lblTitle.Text = "Gel Coating"
        '
        'btnD_Metal_Flake_C
        '
        Me.btnD_Metal_Flake_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnD_Metal_Flake_C.Location = New System.Drawing.Point(187, 56)
        Me.btnD_Metal_Flake_C.Name = "btnD_Metal_Flake_C"
        Me.btnD_Metal_Flake_C.Size = New System.Drawing.Size(102, 27)
        Me.btnD_Metal_Flake_C.TabIndex = 1
        Me.btnD_Metal_Flake_C.Text = "Complex"
        Me.btnD_Metal_Flake_C.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btnD_Metal_Flake_C)
        Me.Panel1.Controls.Add(Me.lnklblD_Desc_16)
        Me.Panel1.Controls.Add(Me.btnD_Metal_Flake_NC)
        Me.Panel1.Location = New System.Drawing.Point(189, 175)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(343, 96)
        Me.Panel1.TabIndex = 14
        '
        'lnklblD_Desc_16
        '
        Me.lnklblD_Desc_16.AutoSize = True
        Me.lnklblD_Desc_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD_Desc_16.Location = New System.Drawing.Point(132, 11)
        Me.lnklblD_Desc_16.Name = "lnklblD_Desc_16"
        Me.lnklblD_Desc_16.Size = New System.Drawing.Size(71, 15)
        Me.lnklblD_Desc_16.TabIndex = 5
        Me.lnklblD_Desc_16.TabStop = True
        Me.lnklblD_Desc_16.Text = "Metal Flake"
        Me.ttD.SetToolTip(Me.lnklblD_Desc_16, "Tell me more...")
        '
        'btnD_Metal_Flake_NC
        '
        Me.btnD_Metal_Flake_NC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnD_Metal_Flake_NC.Location = New System.Drawing.Point(51, 56)
        Me.btnD_Metal_Flake_NC.Name = "btnD_Metal_Flake_NC"
        Me.btnD_Metal_Flake_NC.Size = New System.Drawing.Size(102, 27)
        Me.btnD_Metal_Flake_NC.TabIndex = 0
        Me.btnD_Metal_Flake_NC.Text = "Non Complex"
        Me.btnD_Metal_Flake_NC.UseVisualStyleBackColor = True
        '
        'btnD_Non_Skid_Molded
        '
        Me.btnD_Non_Skid_Molded.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnD_Non_Skid_Molded.Location = New System.Drawing.Point(187, 56)
        Me.btnD_Non_Skid_Molded.Name = "btnD_Non_Skid_Molded"
        Me.btnD_Non_Skid_Molded.Size = New System.Drawing.Size(102, 27)
        Me.btnD_Non_Skid_Molded.TabIndex = 1
        Me.btnD_Non_Skid_Molded.Text = "Molded"
        Me.btnD_Non_Skid_Molded.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.btnD_Non_Skid_Molded)
        Me.Panel3.Controls.Add(Me.lnklblD_Desc_17)
        Me.Panel3.Controls.Add(Me.btnD_Non_Skid_Rolled)
        Me.Panel3.Location = New System.Drawing.Point(189, 303)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(343, 96)
        Me.Panel3.TabIndex = 15
        '
        'lnklblD_Desc_17
        '
        Me.lnklblD_Desc_17.AutoSize = True
        Me.lnklblD_Desc_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD_Desc_17.Location = New System.Drawing.Point(140, 11)
        Me.lnklblD_Desc_17.Name = "lnklblD_Desc_17"
        Me.lnklblD_Desc_17.Size = New System.Drawing.Size(57, 15)
        Me.lnklblD_Desc_17.TabIndex = 5
        Me.lnklblD_Desc_17.TabStop = True
        Me.lnklblD_Desc_17.Text = "Non Skid"
        Me.ttD.SetToolTip(Me.lnklblD_Desc_17, "Tell me more...")
        '
        'btnD_Non_Skid_Rolled
        '
        Me.btnD_Non_Skid_Rolled.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnD_Non_Skid_Rolled.Location = New System.Drawing.Point(51, 56)
        Me.btnD_Non_Skid_Rolled.Name = "btnD_Non_Skid_Rolled"
        Me.btnD_Non_Skid_Rolled.Size = New System.Drawing.Size(102, 27)
        Me.btnD_Non_Skid_Rolled.TabIndex = 0
        Me.btnD_Non_Skid_Rolled.Text = "Rolled"
        Me.btnD_Non_Skid_Rolled.UseVisualStyleBackColor = True
        '
        'lnklblD_Desc_50
        '
        Me.lnklblD_Desc_50.AutoSize = True
        Me.lnklblD_Desc_50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD_Desc_50.Location = New System.Drawing.Point(248, 458)
        Me.lnklblD_Desc_50.Name = "lnklblD_Desc_50"
        Me.lnklblD_Desc_50.Size = New System.Drawing.Size(232, 15)
        Me.lnklblD_Desc_50.TabIndex = 16
        Me.lnklblD_Desc_50.TabStop = True
        Me.lnklblD_Desc_50.Text = "How to determine Gel Coating complexity"
        '
        'lnklblD_Back
        '
        Me.lnklblD_Back.AutoSize = True
        Me.lnklblD_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD_Back.Image = My.Resources.Resources.Navigation_Arrow_Back
        Me.lnklblD_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblD_Back.Location = New System.Drawing.Point(12, 606)
        Me.lnklblD_Back.Name = "lnklblD_Back"
        Me.lnklblD_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblD_Back.TabIndex = 11
        Me.lnklblD_Back.TabStop = True
        Me.lnklblD_Back.Text = "      "
        Me.ttD.SetToolTip(Me.lnklblD_Back, "Back")
        '
        'frmD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.lnklblD_Desc_50)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lnklblD_Back)
        Me.Controls.Add(Me.lblD_Footer)
        Me.Name = "frmD"
        Me.Text = "Gel Coating"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lnklblD_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents lblD_Footer As System.Windows.Forms.Label
    Friend WithEvents btnB_Surface_Repair_C As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lnklblD_Desc_12 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnD_Solid_Color_NC As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btnD_Metal_Flake_C As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lnklblD_Desc_16 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnD_Metal_Flake_NC As System.Windows.Forms.Button
    Friend WithEvents btnD_Non_Skid_Molded As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lnklblD_Desc_17 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnD_Non_Skid_Rolled As System.Windows.Forms.Button
    Friend WithEvents lnklblD_Desc_50 As System.Windows.Forms.LinkLabel
    Friend WithEvents ttD As System.Windows.Forms.ToolTip
End Class
