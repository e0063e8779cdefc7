<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmC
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmC))
        Me.txtC_1 = New System.Windows.Forms.TextBox
        Me.btnC_Painting_NC = New System.Windows.Forms.Button
        Me.btnC_Painting_C = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lnklblC_Desc_13 = New System.Windows.Forms.LinkLabel
        Me.lblC_Footer = New System.Windows.Forms.Label
        Me.lnklblC_Back = New System.Windows.Forms.LinkLabel
        Me.ttC = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnklblC_Desc_13_2 = New System.Windows.Forms.LinkLabel
        Me.lnklblC_Desc_50 = New System.Windows.Forms.LinkLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnC_Painting2_C = New System.Windows.Forms.Button
        Me.txtC_2 = New System.Windows.Forms.TextBox
        Me.btnC_Painting2_NC = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtC_1
        '
        Me.txtC_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtC_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtC_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC_1.Location = New System.Drawing.Point(61, 46)
        Me.txtC_1.Multiline = True
        Me.txtC_1.Name = "txtC_1"
        Me.txtC_1.ReadOnly = True
        Me.txtC_1.Size = New System.Drawing.Size(213, 20)
        Me.txtC_1.TabIndex = 11
        Me.txtC_1.TabStop = False
        Me.txtC_1.Text = "Single Stage"
        Me.txtC_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnC_Painting_NC
        '
        Me.btnC_Painting_NC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnC_Painting_NC.Location = New System.Drawing.Point(60, 124)
        Me.btnC_Painting_NC.Name = "btnC_Painting_NC"
        Me.btnC_Painting_NC.Size = New System.Drawing.Size(102, 27)
        Me.btnC_Painting_NC.TabIndex = 0
        Me.btnC_Painting_NC.Text = "Non Complex"
        Me.btnC_Painting_NC.UseVisualStyleBackColor = True
        '
        'btnC_Painting_C
        '
        Me.btnC_Painting_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnC_Painting_C.Location = New System.Drawing.Point(172, 124)
        Me.btnC_Painting_C.Name = "btnC_Painting_C"
        Me.btnC_Painting_C.Size = New System.Drawing.Size(102, 27)
        Me.btnC_Painting_C.TabIndex = 1
        Me.btnC_Painting_C.Text = "Very Complex"
        Me.btnC_Painting_C.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.lnklblC_Desc_13)
        Me.Panel2.Controls.Add(Me.btnC_Painting_C)
        Me.Panel2.Controls.Add(Me.txtC_1)
        Me.Panel2.Controls.Add(Me.btnC_Painting_NC)
        Me.Panel2.Location = New System.Drawing.Point(209, 113)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(343, 158)
        Me.Panel2.TabIndex = 11
        '
        'lnklblC_Desc_13
        '
        Me.lnklblC_Desc_13.AutoSize = True
        Me.lnklblC_Desc_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC_Desc_13.Location = New System.Drawing.Point(143, 28)
        Me.lnklblC_Desc_13.Name = "lnklblC_Desc_13"
        Me.lnklblC_Desc_13.Size = New System.Drawing.Size(52, 15)
        Me.lnklblC_Desc_13.TabIndex = 12
        Me.lnklblC_Desc_13.TabStop = True
        Me.lnklblC_Desc_13.Text = "Painting"
        Me.ttC.SetToolTip(Me.lnklblC_Desc_13, "Tell me more...")
        '
        'lblC_Footer
        '
        Me.lblC_Footer.AutoSize = True
        Me.lblC_Footer.Location = New System.Drawing.Point(161, 580)
        Me.lblC_Footer.Name = "lblC_Footer"
        Me.lblC_Footer.Size = New System.Drawing.Size(34, 13)
        Me.lblC_Footer.TabIndex = 15
        Me.lblC_Footer.Text = "footer"
        '
        'lnklblC_Back
        '
        Me.lnklblC_Back.AutoSize = True
        Me.lnklblC_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC_Back.Image = CType(resources.GetObject("lnklblC_Back.Image"), System.Drawing.Image)
        Me.lnklblC_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblC_Back.Location = New System.Drawing.Point(12, 606)
        Me.lnklblC_Back.Name = "lnklblC_Back"
        Me.lnklblC_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblC_Back.TabIndex = 17
        Me.lnklblC_Back.TabStop = True
        Me.lnklblC_Back.Text = "      "
        Me.ttC.SetToolTip(Me.lnklblC_Back, "Back")
        '
        'lnklblC_Desc_13_2
        '
        Me.lnklblC_Desc_13_2.AutoSize = True
        Me.lnklblC_Desc_13_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC_Desc_13_2.Location = New System.Drawing.Point(143, 28)
        Me.lnklblC_Desc_13_2.Name = "lnklblC_Desc_13_2"
        Me.lnklblC_Desc_13_2.Size = New System.Drawing.Size(52, 15)
        Me.lnklblC_Desc_13_2.TabIndex = 12
        Me.lnklblC_Desc_13_2.TabStop = True
        Me.lnklblC_Desc_13_2.Text = "Painting"
        Me.ttC.SetToolTip(Me.lnklblC_Desc_13_2, "Tell me more...")
        '
        'lnklblC_Desc_50
        '
        Me.lnklblC_Desc_50.AutoSize = True
        Me.lnklblC_Desc_50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC_Desc_50.Location = New System.Drawing.Point(272, 489)
        Me.lnklblC_Desc_50.Name = "lnklblC_Desc_50"
        Me.lnklblC_Desc_50.Size = New System.Drawing.Size(213, 15)
        Me.lnklblC_Desc_50.TabIndex = 18
        Me.lnklblC_Desc_50.TabStop = True
        Me.lnklblC_Desc_50.Text = "How to determine Painting complexity"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lnklblC_Desc_13_2)
        Me.Panel1.Controls.Add(Me.btnC_Painting2_C)
        Me.Panel1.Controls.Add(Me.txtC_2)
        Me.Panel1.Controls.Add(Me.btnC_Painting2_NC)
        Me.Panel1.Location = New System.Drawing.Point(209, 297)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(343, 158)
        Me.Panel1.TabIndex = 19
        '
        'btnC_Painting2_C
        '
        Me.btnC_Painting2_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnC_Painting2_C.Location = New System.Drawing.Point(172, 124)
        Me.btnC_Painting2_C.Name = "btnC_Painting2_C"
        Me.btnC_Painting2_C.Size = New System.Drawing.Size(102, 27)
        Me.btnC_Painting2_C.TabIndex = 1
        Me.btnC_Painting2_C.Text = "Very Complex"
        Me.btnC_Painting2_C.UseVisualStyleBackColor = True
        '
        'txtC_2
        '
        Me.txtC_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtC_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtC_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC_2.Location = New System.Drawing.Point(61, 46)
        Me.txtC_2.Multiline = True
        Me.txtC_2.Name = "txtC_2"
        Me.txtC_2.ReadOnly = True
        Me.txtC_2.Size = New System.Drawing.Size(213, 20)
        Me.txtC_2.TabIndex = 11
        Me.txtC_2.TabStop = False
        Me.txtC_2.Text = "Base Coat / Clear Coat"
        Me.txtC_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnC_Painting2_NC
        '
        Me.btnC_Painting2_NC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnC_Painting2_NC.Location = New System.Drawing.Point(60, 124)
        Me.btnC_Painting2_NC.Name = "btnC_Painting2_NC"
        Me.btnC_Painting2_NC.Size = New System.Drawing.Size(102, 27)
        Me.btnC_Painting2_NC.TabIndex = 0
        Me.btnC_Painting2_NC.Text = "Non Complex"
        Me.btnC_Painting2_NC.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(189, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(388, 39)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Add additional labor and materials to prime and sand all repairs before refinish" & _
            "ing. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You can add this on the repair page in other repai" & _
            "rs. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(A new primer e" & _
            "stimating page coming soon)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(338, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Tag = ""
        Me.Label2.Text = "IMPORTANT"
        '
        'frmC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lnklblC_Desc_50)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lnklblC_Back)
        Me.Controls.Add(Me.lblC_Footer)
        Me.Name = "frmC"
        Me.Text = "Painting"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtC_1 As System.Windows.Forms.TextBox
    Friend WithEvents btnC_Painting_NC As System.Windows.Forms.Button
    Friend WithEvents btnC_Painting_C As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lnklblC_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents lblC_Footer As System.Windows.Forms.Label
    Friend WithEvents ttC As System.Windows.Forms.ToolTip
    Friend WithEvents lnklblC_Desc_50 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblC_Desc_13 As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lnklblC_Desc_13_2 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnC_Painting2_C As System.Windows.Forms.Button
    Friend WithEvents txtC_2 As System.Windows.Forms.TextBox
    Friend WithEvents btnC_Painting2_NC As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
