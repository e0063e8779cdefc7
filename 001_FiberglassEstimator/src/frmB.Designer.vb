<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmB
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
        Me.lnklblB_Desc_26 = New System.Windows.Forms.LinkLabel
        Me.lblB_Footer = New System.Windows.Forms.Label
        Me.txtB_2 = New System.Windows.Forms.TextBox
        Me.btnB_Fiberglass_Repair_NC = New System.Windows.Forms.Button
        Me.btnB_Fiberglass_Repair_C = New System.Windows.Forms.Button
        Me.btnB_Fiberglass_Repair_VC = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtB_6 = New System.Windows.Forms.TextBox
        Me.lnklblB_Desc_20 = New System.Windows.Forms.LinkLabel
        Me.btnB_Surface_Repair_NC = New System.Windows.Forms.Button
        Me.txtB_1 = New System.Windows.Forms.TextBox
        Me.btnB_Surface_Repair_C = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtB_4 = New System.Windows.Forms.TextBox
        Me.lnklblB_Desc_23 = New System.Windows.Forms.LinkLabel
        Me.lnklblB_Desc_24 = New System.Windows.Forms.LinkLabel
        Me.ttB = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnklblB_Scratches = New System.Windows.Forms.LinkLabel
        Me.lnklblB_Back = New System.Windows.Forms.LinkLabel
        Me.lnklblB_Desc_51 = New System.Windows.Forms.LinkLabel
        Me.lnklblB_Desc_52 = New System.Windows.Forms.LinkLabel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txtB_3 = New System.Windows.Forms.TextBox
        Me.btnB_Sand_Buff_NC = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.txtB_5 = New System.Windows.Forms.Label
        Me.btnB_Other_Repairs = New System.Windows.Forms.Button
        Me.lblB_1 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.btnB_Mult_Chips = New System.Windows.Forms.Button
        Me.btnB_Mult_Fiberglass = New System.Windows.Forms.Button
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.lblB_2 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(263, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(235, 18)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "Fiberglass and Surface Repair"
        '
        'lnklblB_Desc_26
        '
        Me.lnklblB_Desc_26.AutoSize = True
        Me.lnklblB_Desc_26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB_Desc_26.Location = New System.Drawing.Point(51, 544)
        Me.lnklblB_Desc_26.Name = "lnklblB_Desc_26"
        Me.lnklblB_Desc_26.Size = New System.Drawing.Size(190, 15)
        Me.lnklblB_Desc_26.TabIndex = 6
        Me.lnklblB_Desc_26.TabStop = True
        Me.lnklblB_Desc_26.Text = "Help determine extent of damage"
        '
        'lblB_Footer
        '
        Me.lblB_Footer.AutoSize = True
        Me.lblB_Footer.Location = New System.Drawing.Point(154, 606)
        Me.lblB_Footer.Name = "lblB_Footer"
        Me.lblB_Footer.Size = New System.Drawing.Size(34, 13)
        Me.lblB_Footer.TabIndex = 8
        Me.lblB_Footer.Text = "footer"
        '
        'txtB_2
        '
        Me.txtB_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtB_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB_2.Location = New System.Drawing.Point(27, 30)
        Me.txtB_2.Multiline = True
        Me.txtB_2.Name = "txtB_2"
        Me.txtB_2.ReadOnly = True
        Me.txtB_2.Size = New System.Drawing.Size(280, 24)
        Me.txtB_2.TabIndex = 13
        Me.txtB_2.TabStop = False
        Me.txtB_2.Text = "Broken, delaminated, stress cracks"
        Me.txtB_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnB_Fiberglass_Repair_NC
        '
        Me.btnB_Fiberglass_Repair_NC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnB_Fiberglass_Repair_NC.Location = New System.Drawing.Point(9, 94)
        Me.btnB_Fiberglass_Repair_NC.Name = "btnB_Fiberglass_Repair_NC"
        Me.btnB_Fiberglass_Repair_NC.Size = New System.Drawing.Size(102, 27)
        Me.btnB_Fiberglass_Repair_NC.TabIndex = 0
        Me.btnB_Fiberglass_Repair_NC.Text = "Non Complex"
        Me.btnB_Fiberglass_Repair_NC.UseVisualStyleBackColor = True
        '
        'btnB_Fiberglass_Repair_C
        '
        Me.btnB_Fiberglass_Repair_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnB_Fiberglass_Repair_C.Location = New System.Drawing.Point(117, 94)
        Me.btnB_Fiberglass_Repair_C.Name = "btnB_Fiberglass_Repair_C"
        Me.btnB_Fiberglass_Repair_C.Size = New System.Drawing.Size(102, 27)
        Me.btnB_Fiberglass_Repair_C.TabIndex = 1
        Me.btnB_Fiberglass_Repair_C.Text = "Complex"
        Me.btnB_Fiberglass_Repair_C.UseVisualStyleBackColor = True
        '
        'btnB_Fiberglass_Repair_VC
        '
        Me.btnB_Fiberglass_Repair_VC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnB_Fiberglass_Repair_VC.Location = New System.Drawing.Point(225, 94)
        Me.btnB_Fiberglass_Repair_VC.Name = "btnB_Fiberglass_Repair_VC"
        Me.btnB_Fiberglass_Repair_VC.Size = New System.Drawing.Size(102, 27)
        Me.btnB_Fiberglass_Repair_VC.TabIndex = 2
        Me.btnB_Fiberglass_Repair_VC.Text = "Very Complex"
        Me.btnB_Fiberglass_Repair_VC.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtB_6)
        Me.Panel1.Controls.Add(Me.lnklblB_Desc_20)
        Me.Panel1.Controls.Add(Me.btnB_Fiberglass_Repair_VC)
        Me.Panel1.Controls.Add(Me.btnB_Fiberglass_Repair_C)
        Me.Panel1.Controls.Add(Me.btnB_Fiberglass_Repair_NC)
        Me.Panel1.Controls.Add(Me.txtB_2)
        Me.Panel1.Location = New System.Drawing.Point(54, 310)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(343, 128)
        Me.Panel1.TabIndex = 2
        '
        'txtB_6
        '
        Me.txtB_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB_6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtB_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB_6.ForeColor = System.Drawing.Color.Red
        Me.txtB_6.Location = New System.Drawing.Point(23, 55)
        Me.txtB_6.Multiline = True
        Me.txtB_6.Name = "txtB_6"
        Me.txtB_6.ReadOnly = True
        Me.txtB_6.Size = New System.Drawing.Size(292, 33)
        Me.txtB_6.TabIndex = 14
        Me.txtB_6.TabStop = False
        Me.txtB_6.Text = "Choose estimated hours in non complex " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unless 75% or more of the repair is co" & _
            "mplex."
        '
        'lnklblB_Desc_20
        '
        Me.lnklblB_Desc_20.AutoSize = True
        Me.lnklblB_Desc_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB_Desc_20.Location = New System.Drawing.Point(117, 12)
        Me.lnklblB_Desc_20.Name = "lnklblB_Desc_20"
        Me.lnklblB_Desc_20.Size = New System.Drawing.Size(104, 15)
        Me.lnklblB_Desc_20.TabIndex = 3
        Me.lnklblB_Desc_20.TabStop = True
        Me.lnklblB_Desc_20.Text = "Fiberglass Repair"
        Me.ttB.SetToolTip(Me.lnklblB_Desc_20, "Tell me more...")
        '
        'btnB_Surface_Repair_NC
        '
        Me.btnB_Surface_Repair_NC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnB_Surface_Repair_NC.Location = New System.Drawing.Point(60, 94)
        Me.btnB_Surface_Repair_NC.Name = "btnB_Surface_Repair_NC"
        Me.btnB_Surface_Repair_NC.Size = New System.Drawing.Size(102, 27)
        Me.btnB_Surface_Repair_NC.TabIndex = 0
        Me.btnB_Surface_Repair_NC.Text = "Non Complex"
        Me.btnB_Surface_Repair_NC.UseVisualStyleBackColor = True
        '
        'txtB_1
        '
        Me.txtB_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtB_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB_1.Location = New System.Drawing.Point(27, 28)
        Me.txtB_1.Multiline = True
        Me.txtB_1.Name = "txtB_1"
        Me.txtB_1.ReadOnly = True
        Me.txtB_1.Size = New System.Drawing.Size(288, 21)
        Me.txtB_1.TabIndex = 11
        Me.txtB_1.TabStop = False
        Me.txtB_1.Text = "gouges, scrapes - no fiberglass laminate needed"
        Me.txtB_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnB_Surface_Repair_C
        '
        Me.btnB_Surface_Repair_C.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnB_Surface_Repair_C.Location = New System.Drawing.Point(172, 94)
        Me.btnB_Surface_Repair_C.Name = "btnB_Surface_Repair_C"
        Me.btnB_Surface_Repair_C.Size = New System.Drawing.Size(102, 27)
        Me.btnB_Surface_Repair_C.TabIndex = 1
        Me.btnB_Surface_Repair_C.Text = "Complex"
        Me.btnB_Surface_Repair_C.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.txtB_4)
        Me.Panel2.Controls.Add(Me.lnklblB_Desc_23)
        Me.Panel2.Controls.Add(Me.btnB_Surface_Repair_C)
        Me.Panel2.Controls.Add(Me.txtB_1)
        Me.Panel2.Controls.Add(Me.btnB_Surface_Repair_NC)
        Me.Panel2.Location = New System.Drawing.Point(54, 165)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(343, 128)
        Me.Panel2.TabIndex = 1
        '
        'txtB_4
        '
        Me.txtB_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB_4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtB_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB_4.ForeColor = System.Drawing.Color.Red
        Me.txtB_4.Location = New System.Drawing.Point(27, 55)
        Me.txtB_4.Multiline = True
        Me.txtB_4.Name = "txtB_4"
        Me.txtB_4.ReadOnly = True
        Me.txtB_4.Size = New System.Drawing.Size(292, 33)
        Me.txtB_4.TabIndex = 12
        Me.txtB_4.TabStop = False
        Me.txtB_4.Text = "Choose estimated hours in non complex " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "unless 75% or more of the repair is co" & _
            "mplex."
        '
        'lnklblB_Desc_23
        '
        Me.lnklblB_Desc_23.AutoSize = True
        Me.lnklblB_Desc_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB_Desc_23.Location = New System.Drawing.Point(122, 10)
        Me.lnklblB_Desc_23.Name = "lnklblB_Desc_23"
        Me.lnklblB_Desc_23.Size = New System.Drawing.Size(89, 15)
        Me.lnklblB_Desc_23.TabIndex = 2
        Me.lnklblB_Desc_23.TabStop = True
        Me.lnklblB_Desc_23.Text = "Surface Repair"
        Me.ttB.SetToolTip(Me.lnklblB_Desc_23, "Tell me more...")
        '
        'lnklblB_Desc_24
        '
        Me.lnklblB_Desc_24.AutoSize = True
        Me.lnklblB_Desc_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB_Desc_24.Location = New System.Drawing.Point(518, 544)
        Me.lnklblB_Desc_24.Name = "lnklblB_Desc_24"
        Me.lnklblB_Desc_24.Size = New System.Drawing.Size(200, 15)
        Me.lnklblB_Desc_24.TabIndex = 7
        Me.lnklblB_Desc_24.TabStop = True
        Me.lnklblB_Desc_24.Text = "How to determine repair complexity"
        '
        'lnklblB_Scratches
        '
        Me.lnklblB_Scratches.AutoSize = True
        Me.lnklblB_Scratches.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB_Scratches.Location = New System.Drawing.Point(127, 10)
        Me.lnklblB_Scratches.Name = "lnklblB_Scratches"
        Me.lnklblB_Scratches.Size = New System.Drawing.Size(84, 15)
        Me.lnklblB_Scratches.TabIndex = 1
        Me.lnklblB_Scratches.TabStop = True
        Me.lnklblB_Scratches.Text = "Sand and Buff"
        Me.ttB.SetToolTip(Me.lnklblB_Scratches, "Tell me more...")
        '
        'lnklblB_Back
        '
        Me.lnklblB_Back.AutoSize = True
        Me.lnklblB_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB_Back.Image = My.Resources.Navigation_Arrow_Back
        Me.lnklblB_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblB_Back.Location = New System.Drawing.Point(12, 606)
        Me.lnklblB_Back.Name = "lnklblB_Back"
        Me.lnklblB_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblB_Back.TabIndex = 8
        Me.lnklblB_Back.TabStop = True
        Me.lnklblB_Back.Text = "      "
        Me.ttB.SetToolTip(Me.lnklblB_Back, "Back")
        '
        'lnklblB_Desc_51
        '
        Me.lnklblB_Desc_51.AutoSize = True
        Me.lnklblB_Desc_51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB_Desc_51.Location = New System.Drawing.Point(74, 10)
        Me.lnklblB_Desc_51.Name = "lnklblB_Desc_51"
        Me.lnklblB_Desc_51.Size = New System.Drawing.Size(190, 15)
        Me.lnklblB_Desc_51.TabIndex = 1
        Me.lnklblB_Desc_51.TabStop = True
        Me.lnklblB_Desc_51.Text = "Multiple Small Chips and Gouges"
        Me.ttB.SetToolTip(Me.lnklblB_Desc_51, "Tell me more...")
        '
        'lnklblB_Desc_52
        '
        Me.lnklblB_Desc_52.AutoSize = True
        Me.lnklblB_Desc_52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB_Desc_52.Location = New System.Drawing.Point(74, 10)
        Me.lnklblB_Desc_52.Name = "lnklblB_Desc_52"
        Me.lnklblB_Desc_52.Size = New System.Drawing.Size(192, 15)
        Me.lnklblB_Desc_52.TabIndex = 1
        Me.lnklblB_Desc_52.TabStop = True
        Me.lnklblB_Desc_52.Text = "Multiple Small Fiberglass Repairs"
        Me.ttB.SetToolTip(Me.lnklblB_Desc_52, "Tell me more...")
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.lnklblB_Scratches)
        Me.Panel3.Controls.Add(Me.txtB_3)
        Me.Panel3.Controls.Add(Me.btnB_Sand_Buff_NC)
        Me.Panel3.Location = New System.Drawing.Point(54, 46)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(343, 103)
        Me.Panel3.TabIndex = 0
        '
        'txtB_3
        '
        Me.txtB_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtB_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB_3.Location = New System.Drawing.Point(61, 37)
        Me.txtB_3.Multiline = True
        Me.txtB_3.Name = "txtB_3"
        Me.txtB_3.ReadOnly = True
        Me.txtB_3.Size = New System.Drawing.Size(213, 30)
        Me.txtB_3.TabIndex = 11
        Me.txtB_3.TabStop = False
        Me.txtB_3.Text = "scratches that will sand and buff out"
        Me.txtB_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnB_Sand_Buff_NC
        '
        Me.btnB_Sand_Buff_NC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnB_Sand_Buff_NC.Location = New System.Drawing.Point(117, 68)
        Me.btnB_Sand_Buff_NC.Name = "btnB_Sand_Buff_NC"
        Me.btnB_Sand_Buff_NC.Size = New System.Drawing.Size(102, 27)
        Me.btnB_Sand_Buff_NC.TabIndex = 0
        Me.btnB_Sand_Buff_NC.Text = "Non Complex"
        Me.btnB_Sand_Buff_NC.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.txtB_5)
        Me.Panel4.Controls.Add(Me.btnB_Other_Repairs)
        Me.Panel4.Location = New System.Drawing.Point(403, 310)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(315, 73)
        Me.Panel4.TabIndex = 5
        '
        'txtB_5
        '
        Me.txtB_5.AutoSize = True
        Me.txtB_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB_5.Location = New System.Drawing.Point(120, 11)
        Me.txtB_5.Name = "txtB_5"
        Me.txtB_5.Size = New System.Drawing.Size(99, 15)
        Me.txtB_5.TabIndex = 1
        Me.txtB_5.Text = "All Other Repairs"
        '
        'btnB_Other_Repairs
        '
        Me.btnB_Other_Repairs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnB_Other_Repairs.Location = New System.Drawing.Point(117, 39)
        Me.btnB_Other_Repairs.Name = "btnB_Other_Repairs"
        Me.btnB_Other_Repairs.Size = New System.Drawing.Size(102, 27)
        Me.btnB_Other_Repairs.TabIndex = 0
        Me.btnB_Other_Repairs.Text = "Other Repairs"
        Me.btnB_Other_Repairs.UseVisualStyleBackColor = True
        '
        'lblB_1
        '
        Me.lblB_1.AutoSize = True
        Me.lblB_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB_1.ForeColor = System.Drawing.Color.Red
        Me.lblB_1.Location = New System.Drawing.Point(518, 559)
        Me.lblB_1.Name = "lblB_1"
        Me.lblB_1.Size = New System.Drawing.Size(93, 15)
        Me.lblB_1.TabIndex = 9
        Me.lblB_1.Text = "new description"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.lblB_2)
        Me.Panel5.Controls.Add(Me.lnklblB_Desc_51)
        Me.Panel5.Controls.Add(Me.btnB_Mult_Chips)
        Me.Panel5.Location = New System.Drawing.Point(403, 46)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(315, 103)
        Me.Panel5.TabIndex = 3
        '
        'btnB_Mult_Chips
        '
        Me.btnB_Mult_Chips.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnB_Mult_Chips.Location = New System.Drawing.Point(117, 68)
        Me.btnB_Mult_Chips.Name = "btnB_Mult_Chips"
        Me.btnB_Mult_Chips.Size = New System.Drawing.Size(102, 27)
        Me.btnB_Mult_Chips.TabIndex = 0
        Me.btnB_Mult_Chips.Text = "Select"
        Me.btnB_Mult_Chips.UseVisualStyleBackColor = True
        '
        'btnB_Mult_Fiberglass
        '
        Me.btnB_Mult_Fiberglass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnB_Mult_Fiberglass.Location = New System.Drawing.Point(117, 68)
        Me.btnB_Mult_Fiberglass.Name = "btnB_Mult_Fiberglass"
        Me.btnB_Mult_Fiberglass.Size = New System.Drawing.Size(102, 27)
        Me.btnB_Mult_Fiberglass.TabIndex = 0
        Me.btnB_Mult_Fiberglass.Text = "Select"
        Me.btnB_Mult_Fiberglass.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.lnklblB_Desc_52)
        Me.Panel6.Controls.Add(Me.btnB_Mult_Fiberglass)
        Me.Panel6.Location = New System.Drawing.Point(403, 165)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(315, 103)
        Me.Panel6.TabIndex = 4
        '
        'lblB_2
        '
        Me.lblB_2.AutoSize = True
        Me.lblB_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB_2.Location = New System.Drawing.Point(113, 37)
        Me.lblB_2.Name = "lblB_2"
        Me.lblB_2.Size = New System.Drawing.Size(112, 15)
        Me.lblB_2.TabIndex = 2
        Me.lblB_2.Text = "Requiring filler only"
        '
        'frmB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.lblB_1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lnklblB_Desc_24)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lnklblB_Back)
        Me.Controls.Add(Me.lblB_Footer)
        Me.Controls.Add(Me.lnklblB_Desc_26)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "frmB"
        Me.Text = "Repair"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lnklblB_Desc_26 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents lblB_Footer As System.Windows.Forms.Label
    Friend WithEvents txtB_2 As System.Windows.Forms.TextBox
    Friend WithEvents btnB_Fiberglass_Repair_NC As System.Windows.Forms.Button
    Friend WithEvents btnB_Fiberglass_Repair_C As System.Windows.Forms.Button
    Friend WithEvents btnB_Fiberglass_Repair_VC As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnB_Surface_Repair_NC As System.Windows.Forms.Button
    Friend WithEvents txtB_1 As System.Windows.Forms.TextBox
    Friend WithEvents btnB_Surface_Repair_C As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lnklblB_Desc_24 As System.Windows.Forms.LinkLabel
    Friend WithEvents ttB As System.Windows.Forms.ToolTip
    Friend WithEvents lnklblB_Desc_23 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB_Desc_20 As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lnklblB_Scratches As System.Windows.Forms.LinkLabel
    Friend WithEvents txtB_3 As System.Windows.Forms.TextBox
    Friend WithEvents btnB_Sand_Buff_NC As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnB_Other_Repairs As System.Windows.Forms.Button
    Friend WithEvents txtB_5 As System.Windows.Forms.Label
    Friend WithEvents txtB_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtB_6 As System.Windows.Forms.TextBox
    Friend WithEvents lblB_1 As System.Windows.Forms.Label
    Friend WithEvents lnklblB_Desc_51 As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnB_Mult_Chips As System.Windows.Forms.Button
    Friend WithEvents lnklblB_Desc_52 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnB_Mult_Fiberglass As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents lblB_2 As System.Windows.Forms.Label
End Class
