Partial Class frmB2_Entry
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmB2_Entry))
        Me.lnklblB2_Entry_Desc_23 = New System.Windows.Forms.LinkLabel
        Me.lnklblB2_Entry_Desc_26 = New System.Windows.Forms.LinkLabel
        Me.btnB2_Entry_Reset = New System.Windows.Forms.Button
        Me.lblB2_Entry_4 = New System.Windows.Forms.Label
        Me.lblB2_Entry_5 = New System.Windows.Forms.Label
        Me.txtB2_Entry_MLow = New System.Windows.Forms.TextBox
        Me.txtB2_Entry_MHigh = New System.Windows.Forms.TextBox
        Me.lnklblB2_Entry_Desc_19 = New System.Windows.Forms.LinkLabel
        Me.lblB2_Entry_Footer = New System.Windows.Forms.Label
        Me.lblB2_Entry_8 = New System.Windows.Forms.Label
        Me.txtB2_Entry_Desc = New System.Windows.Forms.TextBox
        Me.txtB2_Entry_1 = New System.Windows.Forms.TextBox
        Me.lblB2_Entry_11 = New System.Windows.Forms.Label
        Me.lblB2_Entry_12 = New System.Windows.Forms.Label
        Me.btnB2_Entry_Add = New System.Windows.Forms.Button
        Me.txtB2_Entry_2 = New System.Windows.Forms.TextBox
        Me.lnklblB2_Entry_Desc_32 = New System.Windows.Forms.LinkLabel
        Me.lnklblB2_Entry_Desc_20 = New System.Windows.Forms.LinkLabel
        Me.txtB2_Entry_3 = New System.Windows.Forms.TextBox
        Me.lnklblB2_Entry_Desc_21 = New System.Windows.Forms.LinkLabel
        Me.txtB2_Entry_4 = New System.Windows.Forms.TextBox
        Me.lnklblB2_Entry_Desc_22 = New System.Windows.Forms.LinkLabel
        Me.lblB2_Entry_7 = New System.Windows.Forms.Label
        Me.lblB2_Entry_9 = New System.Windows.Forms.Label
        Me.txtB2_Entry_Total_High = New System.Windows.Forms.TextBox
        Me.txtB2_Entry_Total_Low = New System.Windows.Forms.TextBox
        Me.lblB2_Entry_19 = New System.Windows.Forms.Label
        Me.txtB2_Entry_Hrs1 = New System.Windows.Forms.TextBox
        Me.txtB2_Entry_Hrs2 = New System.Windows.Forms.TextBox
        Me.txtB2_Entry_Hrs3 = New System.Windows.Forms.TextBox
        Me.txtB2_Entry_Hrs4 = New System.Windows.Forms.TextBox
        Me.lblB2_Entry_SqFt = New System.Windows.Forms.Label
        Me.lblB2_Entry_1 = New System.Windows.Forms.Label
        Me.cbxB2_Entry_Bottom = New System.Windows.Forms.CheckBox
        Me.txtB2_Entry_Hrs5 = New System.Windows.Forms.TextBox
        Me.lnklblB2_Entry_Back = New System.Windows.Forms.LinkLabel
        Me.lnklblB2_Entry_Menu = New System.Windows.Forms.LinkLabel
        Me.ttB2_Entry = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnklblB2_Entry_Desc_35 = New System.Windows.Forms.LinkLabel
        Me.lnklblB2_Entry_Desc_33 = New System.Windows.Forms.LinkLabel
        Me.lnklblB2_Entry_Desc_36 = New System.Windows.Forms.LinkLabel
        Me.lnklblB2_Entry_Desc_37 = New System.Windows.Forms.LinkLabel
        Me.cbxB2_Entry_Cabin = New System.Windows.Forms.CheckBox
        Me.cbxB2_Entry_Average = New System.Windows.Forms.CheckBox
        Me.cbxB2_Entry_High = New System.Windows.Forms.CheckBox
        Me.lnklblB2_Entry_Desc_30 = New System.Windows.Forms.LinkLabel
        Me.lnklblB2_Entry_Desc_38 = New System.Windows.Forms.LinkLabel
        Me.lnklblB2_Entry_Desc_44 = New System.Windows.Forms.LinkLabel
        Me.lblB2_Entry_3 = New System.Windows.Forms.Label
        Me.lblB2_Entry_20 = New System.Windows.Forms.Label
        Me.lblB2_Entry_21 = New System.Windows.Forms.Label
        Me.lblB2_Entry_22 = New System.Windows.Forms.Label
        Me.lblB2_Entry_23 = New System.Windows.Forms.Label
        Me.lblB2_Entry_24 = New System.Windows.Forms.Label
        Me.lblB2_Entry_25 = New System.Windows.Forms.Label
        Me.lblB2_Entry_2 = New System.Windows.Forms.Label
        Me.lblB2_Entry_13 = New System.Windows.Forms.Label
        Me.lblB2_Entry_15 = New System.Windows.Forms.Label
        Me.lblB2_Entry_14 = New System.Windows.Forms.Label
        Me.txtB2_Entry_Ovr_Mat = New System.Windows.Forms.TextBox
        Me.txtB2_Entry_Ovr_Hrs = New System.Windows.Forms.TextBox
        Me.txtB2_Entry_Hrs6 = New System.Windows.Forms.TextBox
        Me.lblB2_Entry_6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtB2_Entry_Count = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'lnklblB2_Entry_Desc_23
        '
        Me.lnklblB2_Entry_Desc_23.AutoSize = True
        Me.lnklblB2_Entry_Desc_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB2_Entry_Desc_23.Location = New System.Drawing.Point(49, 145)
        Me.lnklblB2_Entry_Desc_23.Name = "lnklblB2_Entry_Desc_23"
        Me.lnklblB2_Entry_Desc_23.Size = New System.Drawing.Size(100, 15)
        Me.lnklblB2_Entry_Desc_23.TabIndex = 19
        Me.lnklblB2_Entry_Desc_23.TabStop = True
        Me.lnklblB2_Entry_Desc_23.Text = "Surface Damage"
        Me.ttB2_Entry.SetToolTip(Me.lnklblB2_Entry_Desc_23, "Tell me more...")
        '
        'lnklblB2_Entry_Desc_26
        '
        Me.lnklblB2_Entry_Desc_26.AutoSize = True
        Me.lnklblB2_Entry_Desc_26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB2_Entry_Desc_26.Location = New System.Drawing.Point(49, 116)
        Me.lnklblB2_Entry_Desc_26.Name = "lnklblB2_Entry_Desc_26"
        Me.lnklblB2_Entry_Desc_26.Size = New System.Drawing.Size(102, 15)
        Me.lnklblB2_Entry_Desc_26.TabIndex = 18
        Me.lnklblB2_Entry_Desc_26.TabStop = True
        Me.lnklblB2_Entry_Desc_26.Text = "Determine Sq. Ft."
        Me.ttB2_Entry.SetToolTip(Me.lnklblB2_Entry_Desc_26, "How to measure")
        '
        'btnB2_Entry_Reset
        '
        Me.btnB2_Entry_Reset.Location = New System.Drawing.Point(12, 516)
        Me.btnB2_Entry_Reset.Name = "btnB2_Entry_Reset"
        Me.btnB2_Entry_Reset.Size = New System.Drawing.Size(70, 29)
        Me.btnB2_Entry_Reset.TabIndex = 27
        Me.btnB2_Entry_Reset.Text = "Reset"
        Me.btnB2_Entry_Reset.UseVisualStyleBackColor = True
        '
        'lblB2_Entry_4
        '
        Me.lblB2_Entry_4.AutoSize = True
        Me.lblB2_Entry_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_4.Location = New System.Drawing.Point(404, 375)
        Me.lblB2_Entry_4.Name = "lblB2_Entry_4"
        Me.lblB2_Entry_4.Size = New System.Drawing.Size(85, 15)
        Me.lblB2_Entry_4.TabIndex = 8
        Me.lblB2_Entry_4.Text = "Less Complex"
        '
        'lblB2_Entry_5
        '
        Me.lblB2_Entry_5.AutoSize = True
        Me.lblB2_Entry_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_5.Location = New System.Drawing.Point(509, 375)
        Me.lblB2_Entry_5.Name = "lblB2_Entry_5"
        Me.lblB2_Entry_5.Size = New System.Drawing.Size(88, 15)
        Me.lblB2_Entry_5.TabIndex = 9
        Me.lblB2_Entry_5.Text = "More Complex"
        '
        'txtB2_Entry_MLow
        '
        Me.txtB2_Entry_MLow.BackColor = System.Drawing.Color.White
        Me.txtB2_Entry_MLow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB2_Entry_MLow.Location = New System.Drawing.Point(408, 449)
        Me.txtB2_Entry_MLow.Name = "txtB2_Entry_MLow"
        Me.txtB2_Entry_MLow.ReadOnly = True
        Me.txtB2_Entry_MLow.Size = New System.Drawing.Size(70, 21)
        Me.txtB2_Entry_MLow.TabIndex = 15
        Me.txtB2_Entry_MLow.TabStop = False
        Me.txtB2_Entry_MLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB2_Entry_MHigh
        '
        Me.txtB2_Entry_MHigh.BackColor = System.Drawing.Color.White
        Me.txtB2_Entry_MHigh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB2_Entry_MHigh.Location = New System.Drawing.Point(520, 449)
        Me.txtB2_Entry_MHigh.Name = "txtB2_Entry_MHigh"
        Me.txtB2_Entry_MHigh.ReadOnly = True
        Me.txtB2_Entry_MHigh.Size = New System.Drawing.Size(70, 21)
        Me.txtB2_Entry_MHigh.TabIndex = 16
        Me.txtB2_Entry_MHigh.TabStop = False
        Me.txtB2_Entry_MHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lnklblB2_Entry_Desc_19
        '
        Me.lnklblB2_Entry_Desc_19.AutoSize = True
        Me.lnklblB2_Entry_Desc_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB2_Entry_Desc_19.Location = New System.Drawing.Point(285, 452)
        Me.lnklblB2_Entry_Desc_19.Name = "lnklblB2_Entry_Desc_19"
        Me.lnklblB2_Entry_Desc_19.Size = New System.Drawing.Size(58, 15)
        Me.lnklblB2_Entry_Desc_19.TabIndex = 26
        Me.lnklblB2_Entry_Desc_19.TabStop = True
        Me.lnklblB2_Entry_Desc_19.Text = "Materials"
        Me.ttB2_Entry.SetToolTip(Me.lnklblB2_Entry_Desc_19, "Tell me more...")
        '
        'lblB2_Entry_Footer
        '
        Me.lblB2_Entry_Footer.AutoSize = True
        Me.lblB2_Entry_Footer.Location = New System.Drawing.Point(142, 606)
        Me.lblB2_Entry_Footer.Name = "lblB2_Entry_Footer"
        Me.lblB2_Entry_Footer.Size = New System.Drawing.Size(34, 13)
        Me.lblB2_Entry_Footer.TabIndex = 18
        Me.lblB2_Entry_Footer.Text = "footer"
        '
        'lblB2_Entry_8
        '
        Me.lblB2_Entry_8.AutoSize = True
        Me.lblB2_Entry_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_8.Location = New System.Drawing.Point(128, 499)
        Me.lblB2_Entry_8.Name = "lblB2_Entry_8"
        Me.lblB2_Entry_8.Size = New System.Drawing.Size(273, 75)
        Me.lblB2_Entry_8.TabIndex = 21
        Me.lblB2_Entry_8.Text = resources.GetString("lblB2_Entry_8.Text")
        '
        'txtB2_Entry_Desc
        '
        Me.txtB2_Entry_Desc.BackColor = System.Drawing.Color.White
        Me.txtB2_Entry_Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB2_Entry_Desc.Location = New System.Drawing.Point(408, 499)
        Me.txtB2_Entry_Desc.MaxLength = 120
        Me.txtB2_Entry_Desc.Multiline = True
        Me.txtB2_Entry_Desc.Name = "txtB2_Entry_Desc"
        Me.txtB2_Entry_Desc.Size = New System.Drawing.Size(234, 75)
        Me.txtB2_Entry_Desc.TabIndex = 10
        Me.ttB2_Entry.SetToolTip(Me.txtB2_Entry_Desc, "To enter pre-defined text, Press" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTL+F1 for Grind, laminate & st" & _
                "raighten" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTL+F2 for Repair")
        '
        'txtB2_Entry_1
        '
        Me.txtB2_Entry_1.BackColor = System.Drawing.Color.White
        Me.txtB2_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB2_Entry_1.Location = New System.Drawing.Point(513, 98)
        Me.txtB2_Entry_1.MaxLength = 8
        Me.txtB2_Entry_1.Name = "txtB2_Entry_1"
        Me.txtB2_Entry_1.Size = New System.Drawing.Size(70, 21)
        Me.txtB2_Entry_1.TabIndex = 0
        Me.ttB2_Entry.SetToolTip(Me.txtB2_Entry_1, "Press F5 to access square feet calculator")
        '
        'lblB2_Entry_11
        '
        Me.lblB2_Entry_11.AutoSize = True
        Me.lblB2_Entry_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_11.Location = New System.Drawing.Point(388, 452)
        Me.lblB2_Entry_11.Name = "lblB2_Entry_11"
        Me.lblB2_Entry_11.Size = New System.Drawing.Size(14, 15)
        Me.lblB2_Entry_11.TabIndex = 24
        Me.lblB2_Entry_11.Text = "$"
        '
        'lblB2_Entry_12
        '
        Me.lblB2_Entry_12.AutoSize = True
        Me.lblB2_Entry_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_12.Location = New System.Drawing.Point(498, 452)
        Me.lblB2_Entry_12.Name = "lblB2_Entry_12"
        Me.lblB2_Entry_12.Size = New System.Drawing.Size(14, 15)
        Me.lblB2_Entry_12.TabIndex = 25
        Me.lblB2_Entry_12.Text = "$"
        '
        'btnB2_Entry_Add
        '
        Me.btnB2_Entry_Add.Enabled = False
        Me.btnB2_Entry_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnB2_Entry_Add.Location = New System.Drawing.Point(670, 499)
        Me.btnB2_Entry_Add.Name = "btnB2_Entry_Add"
        Me.btnB2_Entry_Add.Size = New System.Drawing.Size(44, 24)
        Me.btnB2_Entry_Add.TabIndex = 11
        Me.btnB2_Entry_Add.Text = "ADD"
        Me.btnB2_Entry_Add.UseVisualStyleBackColor = True
        '
        'txtB2_Entry_2
        '
        Me.txtB2_Entry_2.BackColor = System.Drawing.Color.White
        Me.txtB2_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB2_Entry_2.Location = New System.Drawing.Point(513, 142)
        Me.txtB2_Entry_2.MaxLength = 8
        Me.txtB2_Entry_2.Name = "txtB2_Entry_2"
        Me.txtB2_Entry_2.Size = New System.Drawing.Size(70, 21)
        Me.txtB2_Entry_2.TabIndex = 1
        Me.ttB2_Entry.SetToolTip(Me.txtB2_Entry_2, "Press F5 to access square feet calculator")
        '
        'lnklblB2_Entry_Desc_32
        '
        Me.lnklblB2_Entry_Desc_32.AutoSize = True
        Me.lnklblB2_Entry_Desc_32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB2_Entry_Desc_32.Location = New System.Drawing.Point(49, 162)
        Me.lnklblB2_Entry_Desc_32.Name = "lnklblB2_Entry_Desc_32"
        Me.lnklblB2_Entry_Desc_32.Size = New System.Drawing.Size(102, 15)
        Me.lnklblB2_Entry_Desc_32.TabIndex = 20
        Me.lnklblB2_Entry_Desc_32.TabStop = True
        Me.lnklblB2_Entry_Desc_32.Text = "Determine Sq. Ft."
        Me.ttB2_Entry.SetToolTip(Me.lnklblB2_Entry_Desc_32, "How to measure")
        '
        'lnklblB2_Entry_Desc_20
        '
        Me.lnklblB2_Entry_Desc_20.AutoSize = True
        Me.lnklblB2_Entry_Desc_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB2_Entry_Desc_20.Location = New System.Drawing.Point(49, 101)
        Me.lnklblB2_Entry_Desc_20.Name = "lnklblB2_Entry_Desc_20"
        Me.lnklblB2_Entry_Desc_20.Size = New System.Drawing.Size(104, 15)
        Me.lnklblB2_Entry_Desc_20.TabIndex = 17
        Me.lnklblB2_Entry_Desc_20.TabStop = True
        Me.lnklblB2_Entry_Desc_20.Text = "Fiberglass Repair"
        Me.ttB2_Entry.SetToolTip(Me.lnklblB2_Entry_Desc_20, "Tell me more...")
        '
        'txtB2_Entry_3
        '
        Me.txtB2_Entry_3.BackColor = System.Drawing.Color.White
        Me.txtB2_Entry_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB2_Entry_3.Location = New System.Drawing.Point(513, 186)
        Me.txtB2_Entry_3.MaxLength = 8
        Me.txtB2_Entry_3.Name = "txtB2_Entry_3"
        Me.txtB2_Entry_3.Size = New System.Drawing.Size(70, 21)
        Me.txtB2_Entry_3.TabIndex = 2
        Me.ttB2_Entry.SetToolTip(Me.txtB2_Entry_3, "Press F5 to access square feet calculator")
        '
        'lnklblB2_Entry_Desc_21
        '
        Me.lnklblB2_Entry_Desc_21.AutoSize = True
        Me.lnklblB2_Entry_Desc_21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB2_Entry_Desc_21.Location = New System.Drawing.Point(49, 189)
        Me.lnklblB2_Entry_Desc_21.Name = "lnklblB2_Entry_Desc_21"
        Me.lnklblB2_Entry_Desc_21.Size = New System.Drawing.Size(109, 15)
        Me.lnklblB2_Entry_Desc_21.TabIndex = 21
        Me.lnklblB2_Entry_Desc_21.TabStop = True
        Me.lnklblB2_Entry_Desc_21.Text = "Pull Backing Patch"
        Me.ttB2_Entry.SetToolTip(Me.lnklblB2_Entry_Desc_21, "Tell me more...")
        '
        'txtB2_Entry_4
        '
        Me.txtB2_Entry_4.BackColor = System.Drawing.Color.White
        Me.txtB2_Entry_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB2_Entry_4.Location = New System.Drawing.Point(513, 230)
        Me.txtB2_Entry_4.MaxLength = 8
        Me.txtB2_Entry_4.Name = "txtB2_Entry_4"
        Me.txtB2_Entry_4.Size = New System.Drawing.Size(70, 21)
        Me.txtB2_Entry_4.TabIndex = 3
        Me.ttB2_Entry.SetToolTip(Me.txtB2_Entry_4, "Press F5 to access square feet calculator")
        '
        'lnklblB2_Entry_Desc_22
        '
        Me.lnklblB2_Entry_Desc_22.AutoSize = True
        Me.lnklblB2_Entry_Desc_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB2_Entry_Desc_22.Location = New System.Drawing.Point(49, 233)
        Me.lnklblB2_Entry_Desc_22.Name = "lnklblB2_Entry_Desc_22"
        Me.lnklblB2_Entry_Desc_22.Size = New System.Drawing.Size(129, 15)
        Me.lnklblB2_Entry_Desc_22.TabIndex = 22
        Me.lnklblB2_Entry_Desc_22.TabStop = True
        Me.lnklblB2_Entry_Desc_22.Text = "Laminate Inside Patch"
        Me.ttB2_Entry.SetToolTip(Me.lnklblB2_Entry_Desc_22, "Tell me more...")
        '
        'lblB2_Entry_7
        '
        Me.lblB2_Entry_7.AutoSize = True
        Me.lblB2_Entry_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_7.Location = New System.Drawing.Point(596, 424)
        Me.lblB2_Entry_7.Name = "lblB2_Entry_7"
        Me.lblB2_Entry_7.Size = New System.Drawing.Size(26, 15)
        Me.lblB2_Entry_7.TabIndex = 61
        Me.lblB2_Entry_7.Text = "Hrs"
        '
        'lblB2_Entry_9
        '
        Me.lblB2_Entry_9.AutoSize = True
        Me.lblB2_Entry_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_9.Location = New System.Drawing.Point(484, 424)
        Me.lblB2_Entry_9.Name = "lblB2_Entry_9"
        Me.lblB2_Entry_9.Size = New System.Drawing.Size(26, 15)
        Me.lblB2_Entry_9.TabIndex = 60
        Me.lblB2_Entry_9.Text = "Hrs"
        '
        'txtB2_Entry_Total_High
        '
        Me.txtB2_Entry_Total_High.BackColor = System.Drawing.Color.White
        Me.txtB2_Entry_Total_High.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB2_Entry_Total_High.Location = New System.Drawing.Point(520, 418)
        Me.txtB2_Entry_Total_High.Name = "txtB2_Entry_Total_High"
        Me.txtB2_Entry_Total_High.ReadOnly = True
        Me.txtB2_Entry_Total_High.Size = New System.Drawing.Size(70, 21)
        Me.txtB2_Entry_Total_High.TabIndex = 59
        Me.txtB2_Entry_Total_High.TabStop = False
        Me.txtB2_Entry_Total_High.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB2_Entry_Total_Low
        '
        Me.txtB2_Entry_Total_Low.BackColor = System.Drawing.Color.White
        Me.txtB2_Entry_Total_Low.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB2_Entry_Total_Low.Location = New System.Drawing.Point(408, 418)
        Me.txtB2_Entry_Total_Low.Name = "txtB2_Entry_Total_Low"
        Me.txtB2_Entry_Total_Low.ReadOnly = True
        Me.txtB2_Entry_Total_Low.Size = New System.Drawing.Size(70, 21)
        Me.txtB2_Entry_Total_Low.TabIndex = 58
        Me.txtB2_Entry_Total_Low.TabStop = False
        Me.txtB2_Entry_Total_Low.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblB2_Entry_19
        '
        Me.lblB2_Entry_19.AutoSize = True
        Me.lblB2_Entry_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_19.Location = New System.Drawing.Point(285, 421)
        Me.lblB2_Entry_19.Name = "lblB2_Entry_19"
        Me.lblB2_Entry_19.Size = New System.Drawing.Size(109, 15)
        Me.lblB2_Entry_19.TabIndex = 56
        Me.lblB2_Entry_19.Text = "Total Repair Labor"
        '
        'txtB2_Entry_Hrs1
        '
        Me.txtB2_Entry_Hrs1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB2_Entry_Hrs1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB2_Entry_Hrs1.Location = New System.Drawing.Point(612, 98)
        Me.txtB2_Entry_Hrs1.Name = "txtB2_Entry_Hrs1"
        Me.txtB2_Entry_Hrs1.ReadOnly = True
        Me.txtB2_Entry_Hrs1.Size = New System.Drawing.Size(118, 21)
        Me.txtB2_Entry_Hrs1.TabIndex = 64
        Me.txtB2_Entry_Hrs1.TabStop = False
        Me.txtB2_Entry_Hrs1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB2_Entry_Hrs2
        '
        Me.txtB2_Entry_Hrs2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB2_Entry_Hrs2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB2_Entry_Hrs2.Location = New System.Drawing.Point(612, 142)
        Me.txtB2_Entry_Hrs2.Name = "txtB2_Entry_Hrs2"
        Me.txtB2_Entry_Hrs2.ReadOnly = True
        Me.txtB2_Entry_Hrs2.Size = New System.Drawing.Size(118, 21)
        Me.txtB2_Entry_Hrs2.TabIndex = 65
        Me.txtB2_Entry_Hrs2.TabStop = False
        Me.txtB2_Entry_Hrs2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB2_Entry_Hrs3
        '
        Me.txtB2_Entry_Hrs3.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB2_Entry_Hrs3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB2_Entry_Hrs3.Location = New System.Drawing.Point(612, 186)
        Me.txtB2_Entry_Hrs3.Name = "txtB2_Entry_Hrs3"
        Me.txtB2_Entry_Hrs3.ReadOnly = True
        Me.txtB2_Entry_Hrs3.Size = New System.Drawing.Size(118, 21)
        Me.txtB2_Entry_Hrs3.TabIndex = 66
        Me.txtB2_Entry_Hrs3.TabStop = False
        Me.txtB2_Entry_Hrs3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB2_Entry_Hrs4
        '
        Me.txtB2_Entry_Hrs4.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB2_Entry_Hrs4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB2_Entry_Hrs4.Location = New System.Drawing.Point(612, 230)
        Me.txtB2_Entry_Hrs4.Name = "txtB2_Entry_Hrs4"
        Me.txtB2_Entry_Hrs4.ReadOnly = True
        Me.txtB2_Entry_Hrs4.Size = New System.Drawing.Size(118, 21)
        Me.txtB2_Entry_Hrs4.TabIndex = 67
        Me.txtB2_Entry_Hrs4.TabStop = False
        Me.txtB2_Entry_Hrs4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblB2_Entry_SqFt
        '
        Me.lblB2_Entry_SqFt.AutoSize = True
        Me.lblB2_Entry_SqFt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_SqFt.Location = New System.Drawing.Point(509, 69)
        Me.lblB2_Entry_SqFt.Name = "lblB2_Entry_SqFt"
        Me.lblB2_Entry_SqFt.Size = New System.Drawing.Size(74, 15)
        Me.lblB2_Entry_SqFt.TabIndex = 68
        Me.lblB2_Entry_SqFt.Text = "Square Feet"
        '
        'lblB2_Entry_1
        '
        Me.lblB2_Entry_1.AutoSize = True
        Me.lblB2_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_1.Location = New System.Drawing.Point(12, 8)
        Me.lblB2_Entry_1.Name = "lblB2_Entry_1"
        Me.lblB2_Entry_1.Size = New System.Drawing.Size(640, 30)
        Me.lblB2_Entry_1.TabIndex = 69
        Me.lblB2_Entry_1.Text = "Separate repair areas should be added and calculated separately." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Special circumstances and problem ar" & _
            "eas may require a larger taper meaning a larger repair area."
        '
        'cbxB2_Entry_Bottom
        '
        Me.cbxB2_Entry_Bottom.AutoSize = True
        Me.cbxB2_Entry_Bottom.Location = New System.Drawing.Point(512, 279)
        Me.cbxB2_Entry_Bottom.Name = "cbxB2_Entry_Bottom"
        Me.cbxB2_Entry_Bottom.Size = New System.Drawing.Size(15, 14)
        Me.cbxB2_Entry_Bottom.TabIndex = 4
        Me.ttB2_Entry.SetToolTip(Me.cbxB2_Entry_Bottom, "Click if Boat Hull Bottom")
        Me.cbxB2_Entry_Bottom.UseVisualStyleBackColor = True
        '
        'txtB2_Entry_Hrs5
        '
        Me.txtB2_Entry_Hrs5.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB2_Entry_Hrs5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB2_Entry_Hrs5.Location = New System.Drawing.Point(612, 274)
        Me.txtB2_Entry_Hrs5.Name = "txtB2_Entry_Hrs5"
        Me.txtB2_Entry_Hrs5.ReadOnly = True
        Me.txtB2_Entry_Hrs5.Size = New System.Drawing.Size(118, 21)
        Me.txtB2_Entry_Hrs5.TabIndex = 71
        Me.txtB2_Entry_Hrs5.TabStop = False
        Me.txtB2_Entry_Hrs5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lnklblB2_Entry_Back
        '
        Me.lnklblB2_Entry_Back.AutoSize = True
        Me.lnklblB2_Entry_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB2_Entry_Back.Image = CType(resources.GetObject("lnklblB2_Entry_Back.Image"), System.Drawing.Image)
        Me.lnklblB2_Entry_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblB2_Entry_Back.Location = New System.Drawing.Point(12, 606)
        Me.lnklblB2_Entry_Back.Name = "lnklblB2_Entry_Back"
        Me.lnklblB2_Entry_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblB2_Entry_Back.TabIndex = 28
        Me.lnklblB2_Entry_Back.TabStop = True
        Me.lnklblB2_Entry_Back.Text = "      "
        Me.ttB2_Entry.SetToolTip(Me.lnklblB2_Entry_Back, "Back")
        '
        'lnklblB2_Entry_Menu
        '
        Me.lnklblB2_Entry_Menu.AutoSize = True
        Me.lnklblB2_Entry_Menu.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB2_Entry_Menu.Image = My.Resources.Resources.Menu
        Me.lnklblB2_Entry_Menu.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblB2_Entry_Menu.Location = New System.Drawing.Point(697, 595)
        Me.lnklblB2_Entry_Menu.Name = "lnklblB2_Entry_Menu"
        Me.lnklblB2_Entry_Menu.Size = New System.Drawing.Size(44, 37)
        Me.lnklblB2_Entry_Menu.TabIndex = 29
        Me.lnklblB2_Entry_Menu.TabStop = True
        Me.lnklblB2_Entry_Menu.Text = "   "
        Me.ttB2_Entry.SetToolTip(Me.lnklblB2_Entry_Menu, "Menu")
        Me.ttB2_Entry.AutoPopDelay = 50000
        Me.ttB2_Entry.InitialDelay = 500
        Me.ttB2_Entry.ReshowDelay = 100
        '
        'lnklblB2_Entry_Desc_35
        '
        Me.lnklblB2_Entry_Desc_35.AutoSize = True
        Me.lnklblB2_Entry_Desc_35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB2_Entry_Desc_35.Location = New System.Drawing.Point(50, 277)
        Me.lnklblB2_Entry_Desc_35.Name = "lnklblB2_Entry_Desc_35"
        Me.lnklblB2_Entry_Desc_35.Size = New System.Drawing.Size(99, 15)
        Me.lnklblB2_Entry_Desc_35.TabIndex = 23
        Me.lnklblB2_Entry_Desc_35.TabStop = True
        Me.lnklblB2_Entry_Desc_35.Text = "Boat Hull Bottom"
        Me.ttB2_Entry.SetToolTip(Me.lnklblB2_Entry_Desc_35, "Tell me more...")
        '
        'lnklblB2_Entry_Desc_33
        '
        Me.lnklblB2_Entry_Desc_33.AutoSize = True
        Me.lnklblB2_Entry_Desc_33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB2_Entry_Desc_33.Location = New System.Drawing.Point(479, 360)
        Me.lnklblB2_Entry_Desc_33.Name = "lnklblB2_Entry_Desc_33"
        Me.lnklblB2_Entry_Desc_33.Size = New System.Drawing.Size(48, 15)
        Me.lnklblB2_Entry_Desc_33.TabIndex = 25
        Me.lnklblB2_Entry_Desc_33.TabStop = True
        Me.lnklblB2_Entry_Desc_33.Text = "Explain"
        Me.ttB2_Entry.SetToolTip(Me.lnklblB2_Entry_Desc_33, "Tell me more...")
        '
        'lnklblB2_Entry_Desc_36
        '
        Me.lnklblB2_Entry_Desc_36.AutoSize = True
        Me.lnklblB2_Entry_Desc_36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB2_Entry_Desc_36.Location = New System.Drawing.Point(189, 54)
        Me.lnklblB2_Entry_Desc_36.Name = "lnklblB2_Entry_Desc_36"
        Me.lnklblB2_Entry_Desc_36.Size = New System.Drawing.Size(91, 15)
        Me.lnklblB2_Entry_Desc_36.TabIndex = 13
        Me.lnklblB2_Entry_Desc_36.TabStop = True
        Me.lnklblB2_Entry_Desc_36.Text = "Multiple Cracks"
        Me.ttB2_Entry.SetToolTip(Me.lnklblB2_Entry_Desc_36, "Tell me more...")
        '
        'lnklblB2_Entry_Desc_37
        '
        Me.lnklblB2_Entry_Desc_37.AutoSize = True
        Me.lnklblB2_Entry_Desc_37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB2_Entry_Desc_37.Location = New System.Drawing.Point(286, 54)
        Me.lnklblB2_Entry_Desc_37.Name = "lnklblB2_Entry_Desc_37"
        Me.lnklblB2_Entry_Desc_37.Size = New System.Drawing.Size(97, 15)
        Me.lnklblB2_Entry_Desc_37.TabIndex = 14
        Me.lnklblB2_Entry_Desc_37.TabStop = True
        Me.lnklblB2_Entry_Desc_37.Text = "Multiple Gouges"
        Me.ttB2_Entry.SetToolTip(Me.lnklblB2_Entry_Desc_37, "Tell me more...")
        '
        'cbxB2_Entry_Cabin
        '
        Me.cbxB2_Entry_Cabin.AutoSize = True
        Me.cbxB2_Entry_Cabin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxB2_Entry_Cabin.Location = New System.Drawing.Point(512, 322)
        Me.cbxB2_Entry_Cabin.Name = "cbxB2_Entry_Cabin"
        Me.cbxB2_Entry_Cabin.Size = New System.Drawing.Size(15, 14)
        Me.cbxB2_Entry_Cabin.TabIndex = 5
        Me.ttB2_Entry.SetToolTip(Me.cbxB2_Entry_Cabin, "Click if repair is insde the cockpit or cabin")
        Me.cbxB2_Entry_Cabin.UseVisualStyleBackColor = True
        '
        'cbxB2_Entry_Average
        '
        Me.cbxB2_Entry_Average.AutoSize = True
        Me.cbxB2_Entry_Average.Checked = True
        Me.cbxB2_Entry_Average.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbxB2_Entry_Average.Location = New System.Drawing.Point(433, 399)
        Me.cbxB2_Entry_Average.Name = "cbxB2_Entry_Average"
        Me.cbxB2_Entry_Average.Size = New System.Drawing.Size(15, 14)
        Me.cbxB2_Entry_Average.TabIndex = 6
        Me.ttB2_Entry.SetToolTip(Me.cbxB2_Entry_Average, "Click to select the Average Hours")
        Me.cbxB2_Entry_Average.UseVisualStyleBackColor = True
        '
        'cbxB2_Entry_High
        '
        Me.cbxB2_Entry_High.AutoSize = True
        Me.cbxB2_Entry_High.Location = New System.Drawing.Point(543, 399)
        Me.cbxB2_Entry_High.Name = "cbxB2_Entry_High"
        Me.cbxB2_Entry_High.Size = New System.Drawing.Size(15, 14)
        Me.cbxB2_Entry_High.TabIndex = 7
        Me.ttB2_Entry.SetToolTip(Me.cbxB2_Entry_High, "Click to select the High Hours")
        Me.cbxB2_Entry_High.UseVisualStyleBackColor = True
        '
        'lnklblB2_Entry_Desc_30
        '
        Me.lnklblB2_Entry_Desc_30.AutoSize = True
        Me.lnklblB2_Entry_Desc_30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB2_Entry_Desc_30.Location = New System.Drawing.Point(50, 54)
        Me.lnklblB2_Entry_Desc_30.Name = "lnklblB2_Entry_Desc_30"
        Me.lnklblB2_Entry_Desc_30.Size = New System.Drawing.Size(133, 15)
        Me.lnklblB2_Entry_Desc_30.TabIndex = 12
        Me.lnklblB2_Entry_Desc_30.TabStop = True
        Me.lnklblB2_Entry_Desc_30.Text = "Fiberglass and Surface"
        Me.ttB2_Entry.SetToolTip(Me.lnklblB2_Entry_Desc_30, "Tell me more...")
        '
        'lnklblB2_Entry_Desc_38
        '
        Me.lnklblB2_Entry_Desc_38.AutoSize = True
        Me.lnklblB2_Entry_Desc_38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB2_Entry_Desc_38.Location = New System.Drawing.Point(49, 321)
        Me.lnklblB2_Entry_Desc_38.Name = "lnklblB2_Entry_Desc_38"
        Me.lnklblB2_Entry_Desc_38.Size = New System.Drawing.Size(132, 15)
        Me.lnklblB2_Entry_Desc_38.TabIndex = 24
        Me.lnklblB2_Entry_Desc_38.TabStop = True
        Me.lnklblB2_Entry_Desc_38.Text = "Inside Cockpit or Cabin"
        Me.ttB2_Entry.SetToolTip(Me.lnklblB2_Entry_Desc_38, "Tell me more...")
        '
        'lnklblB2_Entry_Desc_44
        '
        Me.lnklblB2_Entry_Desc_44.AutoSize = True
        Me.lnklblB2_Entry_Desc_44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB2_Entry_Desc_44.Location = New System.Drawing.Point(389, 54)
        Me.lnklblB2_Entry_Desc_44.Name = "lnklblB2_Entry_Desc_44"
        Me.lnklblB2_Entry_Desc_44.Size = New System.Drawing.Size(84, 15)
        Me.lnklblB2_Entry_Desc_44.TabIndex = 16
        Me.lnklblB2_Entry_Desc_44.TabStop = True
        Me.lnklblB2_Entry_Desc_44.Text = "Core Damage"
        Me.ttB2_Entry.SetToolTip(Me.lnklblB2_Entry_Desc_44, "Tell me more...")
        '
        'lblB2_Entry_3
        '
        Me.lblB2_Entry_3.AutoSize = True
        Me.lblB2_Entry_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblB2_Entry_3.Location = New System.Drawing.Point(49, 80)
        Me.lblB2_Entry_3.Name = "lblB2_Entry_3"
        Me.lblB2_Entry_3.Size = New System.Drawing.Size(265, 15)
        Me.lblB2_Entry_3.TabIndex = 72
        Me.lblB2_Entry_3.Text = "A larger taper only if repair is 1/2"" deep or more."
        '
        'lblB2_Entry_20
        '
        Me.lblB2_Entry_20.AutoSize = True
        Me.lblB2_Entry_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblB2_Entry_20.Location = New System.Drawing.Point(185, 189)
        Me.lblB2_Entry_20.Name = "lblB2_Entry_20"
        Me.lblB2_Entry_20.Size = New System.Drawing.Size(58, 15)
        Me.lblB2_Entry_20.TabIndex = 77
        Me.lblB2_Entry_20.Text = "if needed"
        '
        'lblB2_Entry_21
        '
        Me.lblB2_Entry_21.AutoSize = True
        Me.lblB2_Entry_21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_21.Location = New System.Drawing.Point(240, 189)
        Me.lblB2_Entry_21.Name = "lblB2_Entry_21"
        Me.lblB2_Entry_21.Size = New System.Drawing.Size(106, 15)
        Me.lblB2_Entry_21.TabIndex = 78
        Me.lblB2_Entry_21.Text = "(no access inside)"
        '
        'lblB2_Entry_22
        '
        Me.lblB2_Entry_22.AutoSize = True
        Me.lblB2_Entry_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_22.Location = New System.Drawing.Point(241, 233)
        Me.lblB2_Entry_22.Name = "lblB2_Entry_22"
        Me.lblB2_Entry_22.Size = New System.Drawing.Size(173, 15)
        Me.lblB2_Entry_22.TabIndex = 79
        Me.lblB2_Entry_22.Text = "(add access times to estimate)"
        '
        'lblB2_Entry_23
        '
        Me.lblB2_Entry_23.AutoSize = True
        Me.lblB2_Entry_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblB2_Entry_23.Location = New System.Drawing.Point(185, 233)
        Me.lblB2_Entry_23.Name = "lblB2_Entry_23"
        Me.lblB2_Entry_23.Size = New System.Drawing.Size(58, 15)
        Me.lblB2_Entry_23.TabIndex = 80
        Me.lblB2_Entry_23.Text = "if needed"
        '
        'lblB2_Entry_24
        '
        Me.lblB2_Entry_24.AutoSize = True
        Me.lblB2_Entry_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblB2_Entry_24.Location = New System.Drawing.Point(157, 101)
        Me.lblB2_Entry_24.Name = "lblB2_Entry_24"
        Me.lblB2_Entry_24.Size = New System.Drawing.Size(332, 15)
        Me.lblB2_Entry_24.TabIndex = 81
        Me.lblB2_Entry_24.Text = "broken (exact measurement including 3"" surrounding taper)"
        '
        'lblB2_Entry_25
        '
        Me.lblB2_Entry_25.AutoSize = True
        Me.lblB2_Entry_25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblB2_Entry_25.Location = New System.Drawing.Point(157, 145)
        Me.lblB2_Entry_25.Name = "lblB2_Entry_25"
        Me.lblB2_Entry_25.Size = New System.Drawing.Size(304, 15)
        Me.lblB2_Entry_25.TabIndex = 82
        Me.lblB2_Entry_25.Text = "(exact measurement including 3"" surrounding gouges)"
        '
        'lblB2_Entry_2
        '
        Me.lblB2_Entry_2.AutoSize = True
        Me.lblB2_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_2.ForeColor = System.Drawing.Color.Green
        Me.lblB2_Entry_2.Location = New System.Drawing.Point(600, 54)
        Me.lblB2_Entry_2.Name = "lblB2_Entry_2"
        Me.lblB2_Entry_2.Size = New System.Drawing.Size(146, 30)
        Me.lblB2_Entry_2.TabIndex = 128
        Me.lblB2_Entry_2.Text = "Press F5 to access " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "square feet calculator"
        Me.lblB2_Entry_2.Visible = False
        '
        'lblB2_Entry_13
        '
        Me.lblB2_Entry_13.AutoSize = True
        Me.lblB2_Entry_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_13.Location = New System.Drawing.Point(632, 375)
        Me.lblB2_Entry_13.Name = "lblB2_Entry_13"
        Me.lblB2_Entry_13.Size = New System.Drawing.Size(98, 15)
        Me.lblB2_Entry_13.TabIndex = 243
        Me.lblB2_Entry_13.Text = "Justified Change"
        '
        'lblB2_Entry_15
        '
        Me.lblB2_Entry_15.AutoSize = True
        Me.lblB2_Entry_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_15.Location = New System.Drawing.Point(622, 452)
        Me.lblB2_Entry_15.Name = "lblB2_Entry_15"
        Me.lblB2_Entry_15.Size = New System.Drawing.Size(14, 15)
        Me.lblB2_Entry_15.TabIndex = 242
        Me.lblB2_Entry_15.Text = "$"
        '
        'lblB2_Entry_14
        '
        Me.lblB2_Entry_14.AutoSize = True
        Me.lblB2_Entry_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_14.Location = New System.Drawing.Point(720, 424)
        Me.lblB2_Entry_14.Name = "lblB2_Entry_14"
        Me.lblB2_Entry_14.Size = New System.Drawing.Size(26, 15)
        Me.lblB2_Entry_14.TabIndex = 241
        Me.lblB2_Entry_14.Text = "Hrs"
        '
        'txtB2_Entry_Ovr_Mat
        '
        Me.txtB2_Entry_Ovr_Mat.BackColor = System.Drawing.Color.White
        Me.txtB2_Entry_Ovr_Mat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB2_Entry_Ovr_Mat.ForeColor = System.Drawing.Color.Red
        Me.txtB2_Entry_Ovr_Mat.Location = New System.Drawing.Point(644, 449)
        Me.txtB2_Entry_Ovr_Mat.MaxLength = 8
        Me.txtB2_Entry_Ovr_Mat.Name = "txtB2_Entry_Ovr_Mat"
        Me.txtB2_Entry_Ovr_Mat.Size = New System.Drawing.Size(70, 21)
        Me.txtB2_Entry_Ovr_Mat.TabIndex = 9
        Me.txtB2_Entry_Ovr_Mat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB2_Entry_Ovr_Hrs
        '
        Me.txtB2_Entry_Ovr_Hrs.BackColor = System.Drawing.Color.White
        Me.txtB2_Entry_Ovr_Hrs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB2_Entry_Ovr_Hrs.ForeColor = System.Drawing.Color.Red
        Me.txtB2_Entry_Ovr_Hrs.Location = New System.Drawing.Point(644, 418)
        Me.txtB2_Entry_Ovr_Hrs.MaxLength = 7
        Me.txtB2_Entry_Ovr_Hrs.Name = "txtB2_Entry_Ovr_Hrs"
        Me.txtB2_Entry_Ovr_Hrs.Size = New System.Drawing.Size(70, 21)
        Me.txtB2_Entry_Ovr_Hrs.TabIndex = 8
        Me.txtB2_Entry_Ovr_Hrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB2_Entry_Hrs6
        '
        Me.txtB2_Entry_Hrs6.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB2_Entry_Hrs6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB2_Entry_Hrs6.Location = New System.Drawing.Point(612, 318)
        Me.txtB2_Entry_Hrs6.Name = "txtB2_Entry_Hrs6"
        Me.txtB2_Entry_Hrs6.ReadOnly = True
        Me.txtB2_Entry_Hrs6.Size = New System.Drawing.Size(118, 21)
        Me.txtB2_Entry_Hrs6.TabIndex = 240
        Me.txtB2_Entry_Hrs6.TabStop = False
        Me.txtB2_Entry_Hrs6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblB2_Entry_6
        '
        Me.lblB2_Entry_6.AutoSize = True
        Me.lblB2_Entry_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB2_Entry_6.Location = New System.Drawing.Point(345, 397)
        Me.lblB2_Entry_6.Name = "lblB2_Entry_6"
        Me.lblB2_Entry_6.Size = New System.Drawing.Size(49, 15)
        Me.lblB2_Entry_6.TabIndex = 246
        Me.lblB2_Entry_6.Text = "Choose"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(157, 116)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(355, 15)
        Me.Label1.TabIndex = 247
        Me.Label1.Text = "(Gel cracks exact measurement including 2"" surrounding repair)"
        '
        'txtB2_Entry_Count
        '
        Me.txtB2_Entry_Count.Location = New System.Drawing.Point(673, 545)
        Me.txtB2_Entry_Count.Name = "txtB2_Entry_Count"
        Me.txtB2_Entry_Count.ReadOnly = True
        Me.txtB2_Entry_Count.Size = New System.Drawing.Size(29, 20)
        Me.txtB2_Entry_Count.TabIndex = 248
        '
        'frmB2_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtB2_Entry_Count)
        Me.Controls.Add(Me.lnklblB2_Entry_Desc_44)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblB2_Entry_6)
        Me.Controls.Add(Me.cbxB2_Entry_High)
        Me.Controls.Add(Me.cbxB2_Entry_Average)
        Me.Controls.Add(Me.lblB2_Entry_13)
        Me.Controls.Add(Me.lblB2_Entry_15)
        Me.Controls.Add(Me.lblB2_Entry_14)
        Me.Controls.Add(Me.txtB2_Entry_Ovr_Mat)
        Me.Controls.Add(Me.txtB2_Entry_Ovr_Hrs)
        Me.Controls.Add(Me.cbxB2_Entry_Cabin)
        Me.Controls.Add(Me.lnklblB2_Entry_Desc_38)
        Me.Controls.Add(Me.txtB2_Entry_Hrs6)
        Me.Controls.Add(Me.lnklblB2_Entry_Desc_37)
        Me.Controls.Add(Me.lnklblB2_Entry_Desc_36)
        Me.Controls.Add(Me.lblB2_Entry_2)
        Me.Controls.Add(Me.lblB2_Entry_25)
        Me.Controls.Add(Me.lblB2_Entry_24)
        Me.Controls.Add(Me.lblB2_Entry_23)
        Me.Controls.Add(Me.lblB2_Entry_22)
        Me.Controls.Add(Me.lblB2_Entry_21)
        Me.Controls.Add(Me.lblB2_Entry_20)
        Me.Controls.Add(Me.lnklblB2_Entry_Desc_33)
        Me.Controls.Add(Me.lnklblB2_Entry_Desc_30)
        Me.Controls.Add(Me.lnklblB2_Entry_Desc_35)
        Me.Controls.Add(Me.lblB2_Entry_3)
        Me.Controls.Add(Me.txtB2_Entry_Hrs5)
        Me.Controls.Add(Me.cbxB2_Entry_Bottom)
        Me.Controls.Add(Me.lblB2_Entry_1)
        Me.Controls.Add(Me.lblB2_Entry_SqFt)
        Me.Controls.Add(Me.txtB2_Entry_Hrs4)
        Me.Controls.Add(Me.txtB2_Entry_Hrs3)
        Me.Controls.Add(Me.txtB2_Entry_Hrs2)
        Me.Controls.Add(Me.txtB2_Entry_Hrs1)
        Me.Controls.Add(Me.lblB2_Entry_7)
        Me.Controls.Add(Me.lblB2_Entry_9)
        Me.Controls.Add(Me.txtB2_Entry_Total_High)
        Me.Controls.Add(Me.txtB2_Entry_Total_Low)
        Me.Controls.Add(Me.lblB2_Entry_19)
        Me.Controls.Add(Me.txtB2_Entry_4)
        Me.Controls.Add(Me.lnklblB2_Entry_Desc_22)
        Me.Controls.Add(Me.txtB2_Entry_3)
        Me.Controls.Add(Me.lnklblB2_Entry_Desc_21)
        Me.Controls.Add(Me.txtB2_Entry_2)
        Me.Controls.Add(Me.lnklblB2_Entry_Desc_32)
        Me.Controls.Add(Me.lnklblB2_Entry_Desc_20)
        Me.Controls.Add(Me.btnB2_Entry_Add)
        Me.Controls.Add(Me.lblB2_Entry_12)
        Me.Controls.Add(Me.lblB2_Entry_11)
        Me.Controls.Add(Me.txtB2_Entry_1)
        Me.Controls.Add(Me.txtB2_Entry_Desc)
        Me.Controls.Add(Me.lblB2_Entry_8)
        Me.Controls.Add(Me.lnklblB2_Entry_Back)
        Me.Controls.Add(Me.lnklblB2_Entry_Menu)
        Me.Controls.Add(Me.lblB2_Entry_Footer)
        Me.Controls.Add(Me.lnklblB2_Entry_Desc_19)
        Me.Controls.Add(Me.txtB2_Entry_MHigh)
        Me.Controls.Add(Me.txtB2_Entry_MLow)
        Me.Controls.Add(Me.lblB2_Entry_5)
        Me.Controls.Add(Me.lblB2_Entry_4)
        Me.Controls.Add(Me.btnB2_Entry_Reset)
        Me.Controls.Add(Me.lnklblB2_Entry_Desc_26)
        Me.Controls.Add(Me.lnklblB2_Entry_Desc_23)
        Me.Name = "frmB2_Entry"
        Me.Text = "Fiberglass Repair"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
