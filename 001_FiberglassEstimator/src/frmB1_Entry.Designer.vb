<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmB1_Entry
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmB1_Entry))
        Me.lblB1_Entry_2 = New System.Windows.Forms.Label()
        Me.lnklblB1_Entry_Desc_32 = New System.Windows.Forms.LinkLabel()
        Me.btnB1_Entry_Reset = New System.Windows.Forms.Button()
        Me.lblB1_Entry_4 = New System.Windows.Forms.Label()
        Me.lblB1_Entry_5 = New System.Windows.Forms.Label()
        Me.lblB1_Entry_6 = New System.Windows.Forms.Label()
        Me.txtB1_Entry_Low = New System.Windows.Forms.TextBox()
        Me.txtB1_Entry_High = New System.Windows.Forms.TextBox()
        Me.txtB1_Entry_MLow = New System.Windows.Forms.TextBox()
        Me.txtB1_Entry_MHigh = New System.Windows.Forms.TextBox()
        Me.lnklblB1_Entry_Desc_49 = New System.Windows.Forms.LinkLabel()
        Me.lnklblB1_Entry_Back = New System.Windows.Forms.LinkLabel()
        Me.lnklblB1_Entry_Menu = New System.Windows.Forms.LinkLabel()
        Me.lblB1_Entry_Footer = New System.Windows.Forms.Label()
        Me.lblB1_Entry_8 = New System.Windows.Forms.Label()
        Me.txtB1_Entry_Desc = New System.Windows.Forms.TextBox()
        Me.txtB1_Entry_1 = New System.Windows.Forms.TextBox()
        Me.lblB1_Entry_9 = New System.Windows.Forms.Label()
        Me.lblB1_Entry_10 = New System.Windows.Forms.Label()
        Me.lblB1_Entry_11 = New System.Windows.Forms.Label()
        Me.lblB1_Entry_12 = New System.Windows.Forms.Label()
        Me.btnB1_Entry_Add = New System.Windows.Forms.Button()
        Me.lblB1_Entry_SqFt = New System.Windows.Forms.Label()
        Me.txtB1_Entry_Hrs1 = New System.Windows.Forms.TextBox()
        Me.lblB1_Entry_16 = New System.Windows.Forms.Label()
        Me.ttB1_Entry = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnklblB1_Entry_Desc_35 = New System.Windows.Forms.LinkLabel()
        Me.lnklblB1_Entry_Desc_33 = New System.Windows.Forms.LinkLabel()
        Me.lnklblB1_Entry_Desc_23 = New System.Windows.Forms.LinkLabel()
        Me.cbxB1_Entry_Bottom = New System.Windows.Forms.CheckBox()
        Me.lnklblB1_Entry_Desc_38 = New System.Windows.Forms.LinkLabel()
        Me.lnklblB1_Entry_Desc_37 = New System.Windows.Forms.LinkLabel()
        Me.txtB1_Entry_Hrs2 = New System.Windows.Forms.TextBox()
        Me.lblB1_Entry_1 = New System.Windows.Forms.Label()
        Me.lblB1_Entry_7 = New System.Windows.Forms.Label()
        Me.lblB1_Entry_3 = New System.Windows.Forms.Label()
        Me.cbxB1_Entry_High = New System.Windows.Forms.CheckBox()
        Me.cbxB1_Entry_Average = New System.Windows.Forms.CheckBox()
        Me.lblB1_Entry_13 = New System.Windows.Forms.Label()
        Me.lblB1_Entry_15 = New System.Windows.Forms.Label()
        Me.lblB1_Entry_14 = New System.Windows.Forms.Label()
        Me.txtB1_Entry_Ovr_Mat = New System.Windows.Forms.TextBox()
        Me.txtB1_Entry_Ovr_Hrs = New System.Windows.Forms.TextBox()
        Me.cbxB1_Entry_Cabin = New System.Windows.Forms.CheckBox()
        Me.txtB1_Entry_Hrs3 = New System.Windows.Forms.TextBox()
        Me.txtB1_Entry_Count = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lblB1_Entry_2
        '
        Me.lblB1_Entry_2.AutoSize = True
        Me.lblB1_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB1_Entry_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblB1_Entry_2.Location = New System.Drawing.Point(144, 107)
        Me.lblB1_Entry_2.Name = "lblB1_Entry_2"
        Me.lblB1_Entry_2.Size = New System.Drawing.Size(295, 15)
        Me.lblB1_Entry_2.TabIndex = 1
        Me.lblB1_Entry_2.Text = "(exact measurement including 3"" surrounding repair)"
        '
        'lnklblB1_Entry_Desc_32
        '
        Me.lnklblB1_Entry_Desc_32.AutoSize = True
        Me.lnklblB1_Entry_Desc_32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB1_Entry_Desc_32.Location = New System.Drawing.Point(38, 107)
        Me.lnklblB1_Entry_Desc_32.Name = "lnklblB1_Entry_Desc_32"
        Me.lnklblB1_Entry_Desc_32.Size = New System.Drawing.Size(102, 15)
        Me.lnklblB1_Entry_Desc_32.TabIndex = 10
        Me.lnklblB1_Entry_Desc_32.TabStop = True
        Me.lnklblB1_Entry_Desc_32.Text = "Determine Sq. Ft."
        Me.ttB1_Entry.SetToolTip(Me.lnklblB1_Entry_Desc_32, "How to measure")
        '
        'btnB1_Entry_Reset
        '
        Me.btnB1_Entry_Reset.Location = New System.Drawing.Point(12, 517)
        Me.btnB1_Entry_Reset.Name = "btnB1_Entry_Reset"
        Me.btnB1_Entry_Reset.Size = New System.Drawing.Size(70, 29)
        Me.btnB1_Entry_Reset.TabIndex = 14
        Me.btnB1_Entry_Reset.Text = "Reset"
        Me.btnB1_Entry_Reset.UseVisualStyleBackColor = True
        '
        'lblB1_Entry_4
        '
        Me.lblB1_Entry_4.AutoSize = True
        Me.lblB1_Entry_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB1_Entry_4.Location = New System.Drawing.Point(395, 378)
        Me.lblB1_Entry_4.Name = "lblB1_Entry_4"
        Me.lblB1_Entry_4.Size = New System.Drawing.Size(85, 15)
        Me.lblB1_Entry_4.TabIndex = 8
        Me.lblB1_Entry_4.Text = "Less Complex"
        '
        'lblB1_Entry_5
        '
        Me.lblB1_Entry_5.AutoSize = True
        Me.lblB1_Entry_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB1_Entry_5.Location = New System.Drawing.Point(508, 378)
        Me.lblB1_Entry_5.Name = "lblB1_Entry_5"
        Me.lblB1_Entry_5.Size = New System.Drawing.Size(88, 15)
        Me.lblB1_Entry_5.TabIndex = 9
        Me.lblB1_Entry_5.Text = "More Complex"
        '
        'lblB1_Entry_6
        '
        Me.lblB1_Entry_6.AutoSize = True
        Me.lblB1_Entry_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB1_Entry_6.Location = New System.Drawing.Point(229, 424)
        Me.lblB1_Entry_6.Name = "lblB1_Entry_6"
        Me.lblB1_Entry_6.Size = New System.Drawing.Size(137, 15)
        Me.lblB1_Entry_6.TabIndex = 10
        Me.lblB1_Entry_6.Text = "Fill, sand and straighten"
        '
        'txtB1_Entry_Low
        '
        Me.txtB1_Entry_Low.BackColor = System.Drawing.Color.White
        Me.txtB1_Entry_Low.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB1_Entry_Low.Location = New System.Drawing.Point(400, 421)
        Me.txtB1_Entry_Low.Name = "txtB1_Entry_Low"
        Me.txtB1_Entry_Low.ReadOnly = True
        Me.txtB1_Entry_Low.Size = New System.Drawing.Size(70, 21)
        Me.txtB1_Entry_Low.TabIndex = 12
        Me.txtB1_Entry_Low.TabStop = False
        Me.txtB1_Entry_Low.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB1_Entry_High
        '
        Me.txtB1_Entry_High.BackColor = System.Drawing.Color.White
        Me.txtB1_Entry_High.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB1_Entry_High.Location = New System.Drawing.Point(512, 421)
        Me.txtB1_Entry_High.Name = "txtB1_Entry_High"
        Me.txtB1_Entry_High.ReadOnly = True
        Me.txtB1_Entry_High.Size = New System.Drawing.Size(70, 21)
        Me.txtB1_Entry_High.TabIndex = 13
        Me.txtB1_Entry_High.TabStop = False
        Me.txtB1_Entry_High.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB1_Entry_MLow
        '
        Me.txtB1_Entry_MLow.BackColor = System.Drawing.Color.White
        Me.txtB1_Entry_MLow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB1_Entry_MLow.Location = New System.Drawing.Point(400, 452)
        Me.txtB1_Entry_MLow.Name = "txtB1_Entry_MLow"
        Me.txtB1_Entry_MLow.ReadOnly = True
        Me.txtB1_Entry_MLow.Size = New System.Drawing.Size(70, 21)
        Me.txtB1_Entry_MLow.TabIndex = 15
        Me.txtB1_Entry_MLow.TabStop = False
        Me.txtB1_Entry_MLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB1_Entry_MHigh
        '
        Me.txtB1_Entry_MHigh.BackColor = System.Drawing.Color.White
        Me.txtB1_Entry_MHigh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB1_Entry_MHigh.Location = New System.Drawing.Point(512, 452)
        Me.txtB1_Entry_MHigh.Name = "txtB1_Entry_MHigh"
        Me.txtB1_Entry_MHigh.ReadOnly = True
        Me.txtB1_Entry_MHigh.Size = New System.Drawing.Size(70, 21)
        Me.txtB1_Entry_MHigh.TabIndex = 16
        Me.txtB1_Entry_MHigh.TabStop = False
        Me.txtB1_Entry_MHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lnklblB1_Entry_Desc_49
        '
        Me.lnklblB1_Entry_Desc_49.AutoSize = True
        Me.lnklblB1_Entry_Desc_49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB1_Entry_Desc_49.Location = New System.Drawing.Point(229, 455)
        Me.lnklblB1_Entry_Desc_49.Name = "lnklblB1_Entry_Desc_49"
        Me.lnklblB1_Entry_Desc_49.Size = New System.Drawing.Size(58, 15)
        Me.lnklblB1_Entry_Desc_49.TabIndex = 13
        Me.lnklblB1_Entry_Desc_49.TabStop = True
        Me.lnklblB1_Entry_Desc_49.Text = "Materials"
        Me.ttB1_Entry.SetToolTip(Me.lnklblB1_Entry_Desc_49, "Tell me more...")
        '
        'lnklblB1_Entry_Back
        '
        Me.lnklblB1_Entry_Back.AutoSize = True
        Me.lnklblB1_Entry_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB1_Entry_Back.Image = My.Resources.Resources.Navigation_Arrow_Back
        Me.lnklblB1_Entry_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblB1_Entry_Back.Location = New System.Drawing.Point(12, 606)
        Me.lnklblB1_Entry_Back.Name = "lnklblB1_Entry_Back"
        Me.lnklblB1_Entry_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblB1_Entry_Back.TabIndex = 15
        Me.lnklblB1_Entry_Back.TabStop = True
        Me.lnklblB1_Entry_Back.Text = "      "
        Me.ttB1_Entry.SetToolTip(Me.lnklblB1_Entry_Back, "Back")
        '
        'lnklblB1_Entry_Menu
        '
        Me.lnklblB1_Entry_Menu.AutoSize = True
        Me.lnklblB1_Entry_Menu.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB1_Entry_Menu.Image = My.Resources.Resources.Menu
        Me.lnklblB1_Entry_Menu.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblB1_Entry_Menu.Location = New System.Drawing.Point(696, 595)
        Me.lnklblB1_Entry_Menu.Name = "lnklblB1_Entry_Menu"
        Me.lnklblB1_Entry_Menu.Size = New System.Drawing.Size(44, 37)
        Me.lnklblB1_Entry_Menu.TabIndex = 16
        Me.lnklblB1_Entry_Menu.TabStop = True
        Me.lnklblB1_Entry_Menu.Text = "   "
        Me.ttB1_Entry.SetToolTip(Me.lnklblB1_Entry_Menu, "Menu")
        '
        'lblB1_Entry_Footer
        '
        Me.lblB1_Entry_Footer.AutoSize = True
        Me.lblB1_Entry_Footer.Location = New System.Drawing.Point(126, 606)
        Me.lblB1_Entry_Footer.Name = "lblB1_Entry_Footer"
        Me.lblB1_Entry_Footer.Size = New System.Drawing.Size(34, 13)
        Me.lblB1_Entry_Footer.TabIndex = 18
        Me.lblB1_Entry_Footer.Text = "footer"
        '
        'lblB1_Entry_8
        '
        Me.lblB1_Entry_8.AutoSize = True
        Me.lblB1_Entry_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB1_Entry_8.Location = New System.Drawing.Point(134, 499)
        Me.lblB1_Entry_8.Name = "lblB1_Entry_8"
        Me.lblB1_Entry_8.Size = New System.Drawing.Size(273, 75)
        Me.lblB1_Entry_8.TabIndex = 21
        Me.lblB1_Entry_8.Text = resources.GetString("lblB1_Entry_8.Text")
        '
        'txtB1_Entry_Desc
        '
        Me.txtB1_Entry_Desc.BackColor = System.Drawing.Color.White
        Me.txtB1_Entry_Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB1_Entry_Desc.Location = New System.Drawing.Point(408, 499)
        Me.txtB1_Entry_Desc.MaxLength = 120
        Me.txtB1_Entry_Desc.Multiline = True
        Me.txtB1_Entry_Desc.Name = "txtB1_Entry_Desc"
        Me.txtB1_Entry_Desc.Size = New System.Drawing.Size(234, 75)
        Me.txtB1_Entry_Desc.TabIndex = 7
        Me.ttB1_Entry.SetToolTip(Me.txtB1_Entry_Desc, "To enter pre-defined text, Press" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTL+F1 for Prep, fill & straighten")
        '
        'txtB1_Entry_1
        '
        Me.txtB1_Entry_1.BackColor = System.Drawing.Color.White
        Me.txtB1_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB1_Entry_1.Location = New System.Drawing.Point(512, 89)
        Me.txtB1_Entry_1.MaxLength = 8
        Me.txtB1_Entry_1.Name = "txtB1_Entry_1"
        Me.txtB1_Entry_1.Size = New System.Drawing.Size(70, 21)
        Me.txtB1_Entry_1.TabIndex = 0
        Me.ttB1_Entry.SetToolTip(Me.txtB1_Entry_1, "Press F5 to access square feet calculator")
        '
        'lblB1_Entry_9
        '
        Me.lblB1_Entry_9.AutoSize = True
        Me.lblB1_Entry_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB1_Entry_9.Location = New System.Drawing.Point(476, 427)
        Me.lblB1_Entry_9.Name = "lblB1_Entry_9"
        Me.lblB1_Entry_9.Size = New System.Drawing.Size(26, 15)
        Me.lblB1_Entry_9.TabIndex = 22
        Me.lblB1_Entry_9.Text = "Hrs"
        '
        'lblB1_Entry_10
        '
        Me.lblB1_Entry_10.AutoSize = True
        Me.lblB1_Entry_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB1_Entry_10.Location = New System.Drawing.Point(592, 427)
        Me.lblB1_Entry_10.Name = "lblB1_Entry_10"
        Me.lblB1_Entry_10.Size = New System.Drawing.Size(26, 15)
        Me.lblB1_Entry_10.TabIndex = 23
        Me.lblB1_Entry_10.Text = "Hrs"
        '
        'lblB1_Entry_11
        '
        Me.lblB1_Entry_11.AutoSize = True
        Me.lblB1_Entry_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB1_Entry_11.Location = New System.Drawing.Point(378, 455)
        Me.lblB1_Entry_11.Name = "lblB1_Entry_11"
        Me.lblB1_Entry_11.Size = New System.Drawing.Size(14, 15)
        Me.lblB1_Entry_11.TabIndex = 24
        Me.lblB1_Entry_11.Text = "$"
        '
        'lblB1_Entry_12
        '
        Me.lblB1_Entry_12.AutoSize = True
        Me.lblB1_Entry_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB1_Entry_12.Location = New System.Drawing.Point(490, 455)
        Me.lblB1_Entry_12.Name = "lblB1_Entry_12"
        Me.lblB1_Entry_12.Size = New System.Drawing.Size(14, 15)
        Me.lblB1_Entry_12.TabIndex = 25
        Me.lblB1_Entry_12.Text = "$"
        '
        'btnB1_Entry_Add
        '
        Me.btnB1_Entry_Add.Enabled = False
        Me.btnB1_Entry_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnB1_Entry_Add.Location = New System.Drawing.Point(669, 499)
        Me.btnB1_Entry_Add.Name = "btnB1_Entry_Add"
        Me.btnB1_Entry_Add.Size = New System.Drawing.Size(44, 24)
        Me.btnB1_Entry_Add.TabIndex = 8
        Me.btnB1_Entry_Add.Text = "ADD"
        Me.btnB1_Entry_Add.UseVisualStyleBackColor = True
        '
        'lblB1_Entry_SqFt
        '
        Me.lblB1_Entry_SqFt.AutoSize = True
        Me.lblB1_Entry_SqFt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB1_Entry_SqFt.Location = New System.Drawing.Point(508, 59)
        Me.lblB1_Entry_SqFt.Name = "lblB1_Entry_SqFt"
        Me.lblB1_Entry_SqFt.Size = New System.Drawing.Size(74, 15)
        Me.lblB1_Entry_SqFt.TabIndex = 69
        Me.lblB1_Entry_SqFt.Text = "Square Feet"
        '
        'txtB1_Entry_Hrs1
        '
        Me.txtB1_Entry_Hrs1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB1_Entry_Hrs1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB1_Entry_Hrs1.Location = New System.Drawing.Point(601, 89)
        Me.txtB1_Entry_Hrs1.Name = "txtB1_Entry_Hrs1"
        Me.txtB1_Entry_Hrs1.ReadOnly = True
        Me.txtB1_Entry_Hrs1.Size = New System.Drawing.Size(118, 21)
        Me.txtB1_Entry_Hrs1.TabIndex = 70
        Me.txtB1_Entry_Hrs1.TabStop = False
        Me.txtB1_Entry_Hrs1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblB1_Entry_16
        '
        Me.lblB1_Entry_16.AutoSize = True
        Me.lblB1_Entry_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB1_Entry_16.Location = New System.Drawing.Point(12, 8)
        Me.lblB1_Entry_16.Name = "lblB1_Entry_16"
        Me.lblB1_Entry_16.Size = New System.Drawing.Size(640, 30)
        Me.lblB1_Entry_16.TabIndex = 71
        Me.lblB1_Entry_16.Text = "Separate repair areas should be added and calculated separately." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Special circumstances " & _
            "and problem areas may require a larger taper meaning a larger repair area."
        '
        'ttB1_Entry
        '
        Me.ttB1_Entry.AutoPopDelay = 50000
        Me.ttB1_Entry.InitialDelay = 500
        Me.ttB1_Entry.ReshowDelay = 100
        '
        'lnklblB1_Entry_Desc_35
        '
        Me.lnklblB1_Entry_Desc_35.AutoSize = True
        Me.lnklblB1_Entry_Desc_35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB1_Entry_Desc_35.Location = New System.Drawing.Point(38, 147)
        Me.lnklblB1_Entry_Desc_35.Name = "lnklblB1_Entry_Desc_35"
        Me.lnklblB1_Entry_Desc_35.Size = New System.Drawing.Size(99, 15)
        Me.lnklblB1_Entry_Desc_35.TabIndex = 11
        Me.lnklblB1_Entry_Desc_35.TabStop = True
        Me.lnklblB1_Entry_Desc_35.Text = "Boat Hull Bottom"
        Me.ttB1_Entry.SetToolTip(Me.lnklblB1_Entry_Desc_35, "Tell me more...")
        '
        'lnklblB1_Entry_Desc_33
        '
        Me.lnklblB1_Entry_Desc_33.AutoSize = True
        Me.lnklblB1_Entry_Desc_33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB1_Entry_Desc_33.Location = New System.Drawing.Point(476, 363)
        Me.lnklblB1_Entry_Desc_33.Name = "lnklblB1_Entry_Desc_33"
        Me.lnklblB1_Entry_Desc_33.Size = New System.Drawing.Size(48, 15)
        Me.lnklblB1_Entry_Desc_33.TabIndex = 78
        Me.lnklblB1_Entry_Desc_33.TabStop = True
        Me.lnklblB1_Entry_Desc_33.Text = "Explain"
        Me.ttB1_Entry.SetToolTip(Me.lnklblB1_Entry_Desc_33, "Tell me more...")
        '
        'lnklblB1_Entry_Desc_23
        '
        Me.lnklblB1_Entry_Desc_23.AutoSize = True
        Me.lnklblB1_Entry_Desc_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB1_Entry_Desc_23.Location = New System.Drawing.Point(38, 92)
        Me.lnklblB1_Entry_Desc_23.Name = "lnklblB1_Entry_Desc_23"
        Me.lnklblB1_Entry_Desc_23.Size = New System.Drawing.Size(100, 15)
        Me.lnklblB1_Entry_Desc_23.TabIndex = 9
        Me.lnklblB1_Entry_Desc_23.TabStop = True
        Me.lnklblB1_Entry_Desc_23.Text = "Surface Damage"
        Me.ttB1_Entry.SetToolTip(Me.lnklblB1_Entry_Desc_23, "Tell me more...")
        '
        'cbxB1_Entry_Bottom
        '
        Me.cbxB1_Entry_Bottom.AutoSize = True
        Me.cbxB1_Entry_Bottom.Location = New System.Drawing.Point(512, 144)
        Me.cbxB1_Entry_Bottom.Name = "cbxB1_Entry_Bottom"
        Me.cbxB1_Entry_Bottom.Size = New System.Drawing.Size(15, 14)
        Me.cbxB1_Entry_Bottom.TabIndex = 1
        Me.ttB1_Entry.SetToolTip(Me.cbxB1_Entry_Bottom, "Click if Boat Hull Bottom")
        Me.cbxB1_Entry_Bottom.UseVisualStyleBackColor = True
        '
        'lnklblB1_Entry_Desc_38
        '
        Me.lnklblB1_Entry_Desc_38.AutoSize = True
        Me.lnklblB1_Entry_Desc_38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB1_Entry_Desc_38.Location = New System.Drawing.Point(38, 197)
        Me.lnklblB1_Entry_Desc_38.Name = "lnklblB1_Entry_Desc_38"
        Me.lnklblB1_Entry_Desc_38.Size = New System.Drawing.Size(132, 15)
        Me.lnklblB1_Entry_Desc_38.TabIndex = 12
        Me.lnklblB1_Entry_Desc_38.TabStop = True
        Me.lnklblB1_Entry_Desc_38.Text = "Inside Cockpit or Cabin"
        Me.ttB1_Entry.SetToolTip(Me.lnklblB1_Entry_Desc_38, "Tell me more...")
        '
        'lnklblB1_Entry_Desc_37
        '
        Me.lnklblB1_Entry_Desc_37.AutoSize = True
        Me.lnklblB1_Entry_Desc_37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB1_Entry_Desc_37.Location = New System.Drawing.Point(144, 92)
        Me.lnklblB1_Entry_Desc_37.Name = "lnklblB1_Entry_Desc_37"
        Me.lnklblB1_Entry_Desc_37.Size = New System.Drawing.Size(97, 15)
        Me.lnklblB1_Entry_Desc_37.TabIndex = 258
        Me.lnklblB1_Entry_Desc_37.TabStop = True
        Me.lnklblB1_Entry_Desc_37.Text = "Multiple Gouges"
        Me.ttB1_Entry.SetToolTip(Me.lnklblB1_Entry_Desc_37, "Tell me more...")
        '
        'txtB1_Entry_Hrs2
        '
        Me.txtB1_Entry_Hrs2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB1_Entry_Hrs2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB1_Entry_Hrs2.Location = New System.Drawing.Point(601, 139)
        Me.txtB1_Entry_Hrs2.Name = "txtB1_Entry_Hrs2"
        Me.txtB1_Entry_Hrs2.ReadOnly = True
        Me.txtB1_Entry_Hrs2.Size = New System.Drawing.Size(118, 21)
        Me.txtB1_Entry_Hrs2.TabIndex = 74
        Me.txtB1_Entry_Hrs2.TabStop = False
        Me.txtB1_Entry_Hrs2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblB1_Entry_1
        '
        Me.lblB1_Entry_1.AutoSize = True
        Me.lblB1_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB1_Entry_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblB1_Entry_1.Location = New System.Drawing.Point(12, 48)
        Me.lblB1_Entry_1.Name = "lblB1_Entry_1"
        Me.lblB1_Entry_1.Size = New System.Drawing.Size(415, 30)
        Me.lblB1_Entry_1.TabIndex = 75
        Me.lblB1_Entry_1.Text = "Scratches in the repair area that will sand out easily should not be included " & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in measurements.  This labor is included in gel coat or paint refinish times."
        '
        'lblB1_Entry_7
        '
        Me.lblB1_Entry_7.AutoSize = True
        Me.lblB1_Entry_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB1_Entry_7.ForeColor = System.Drawing.Color.Green
        Me.lblB1_Entry_7.Location = New System.Drawing.Point(598, 44)
        Me.lblB1_Entry_7.Name = "lblB1_Entry_7"
        Me.lblB1_Entry_7.Size = New System.Drawing.Size(146, 30)
        Me.lblB1_Entry_7.TabIndex = 126
        Me.lblB1_Entry_7.Text = "Press F5 to access " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "square feet calculator"
        Me.lblB1_Entry_7.Visible = False
        '
        'lblB1_Entry_3
        '
        Me.lblB1_Entry_3.AutoSize = True
        Me.lblB1_Entry_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB1_Entry_3.Location = New System.Drawing.Point(317, 398)
        Me.lblB1_Entry_3.Name = "lblB1_Entry_3"
        Me.lblB1_Entry_3.Size = New System.Drawing.Size(49, 15)
        Me.lblB1_Entry_3.TabIndex = 257
        Me.lblB1_Entry_3.Text = "Choose"
        '
        'cbxB1_Entry_High
        '
        Me.cbxB1_Entry_High.AutoSize = True
        Me.cbxB1_Entry_High.Location = New System.Drawing.Point(540, 400)
        Me.cbxB1_Entry_High.Name = "cbxB1_Entry_High"
        Me.cbxB1_Entry_High.Size = New System.Drawing.Size(15, 14)
        Me.cbxB1_Entry_High.TabIndex = 4
        Me.cbxB1_Entry_High.UseVisualStyleBackColor = True
        '
        'cbxB1_Entry_Average
        '
        Me.cbxB1_Entry_Average.AutoSize = True
        Me.cbxB1_Entry_Average.Checked = True
        Me.cbxB1_Entry_Average.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbxB1_Entry_Average.Location = New System.Drawing.Point(423, 400)
        Me.cbxB1_Entry_Average.Name = "cbxB1_Entry_Average"
        Me.cbxB1_Entry_Average.Size = New System.Drawing.Size(15, 14)
        Me.cbxB1_Entry_Average.TabIndex = 3
        Me.cbxB1_Entry_Average.UseVisualStyleBackColor = True
        '
        'lblB1_Entry_13
        '
        Me.lblB1_Entry_13.AutoSize = True
        Me.lblB1_Entry_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB1_Entry_13.Location = New System.Drawing.Point(631, 378)
        Me.lblB1_Entry_13.Name = "lblB1_Entry_13"
        Me.lblB1_Entry_13.Size = New System.Drawing.Size(98, 15)
        Me.lblB1_Entry_13.TabIndex = 256
        Me.lblB1_Entry_13.Text = "Justified Change"
        '
        'lblB1_Entry_15
        '
        Me.lblB1_Entry_15.AutoSize = True
        Me.lblB1_Entry_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB1_Entry_15.Location = New System.Drawing.Point(621, 455)
        Me.lblB1_Entry_15.Name = "lblB1_Entry_15"
        Me.lblB1_Entry_15.Size = New System.Drawing.Size(14, 15)
        Me.lblB1_Entry_15.TabIndex = 255
        Me.lblB1_Entry_15.Text = "$"
        '
        'lblB1_Entry_14
        '
        Me.lblB1_Entry_14.AutoSize = True
        Me.lblB1_Entry_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB1_Entry_14.Location = New System.Drawing.Point(719, 427)
        Me.lblB1_Entry_14.Name = "lblB1_Entry_14"
        Me.lblB1_Entry_14.Size = New System.Drawing.Size(26, 15)
        Me.lblB1_Entry_14.TabIndex = 254
        Me.lblB1_Entry_14.Text = "Hrs"
        '
        'txtB1_Entry_Ovr_Mat
        '
        Me.txtB1_Entry_Ovr_Mat.BackColor = System.Drawing.Color.White
        Me.txtB1_Entry_Ovr_Mat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB1_Entry_Ovr_Mat.ForeColor = System.Drawing.Color.Red
        Me.txtB1_Entry_Ovr_Mat.Location = New System.Drawing.Point(643, 452)
        Me.txtB1_Entry_Ovr_Mat.MaxLength = 8
        Me.txtB1_Entry_Ovr_Mat.Name = "txtB1_Entry_Ovr_Mat"
        Me.txtB1_Entry_Ovr_Mat.Size = New System.Drawing.Size(70, 21)
        Me.txtB1_Entry_Ovr_Mat.TabIndex = 6
        Me.txtB1_Entry_Ovr_Mat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB1_Entry_Ovr_Hrs
        '
        Me.txtB1_Entry_Ovr_Hrs.BackColor = System.Drawing.Color.White
        Me.txtB1_Entry_Ovr_Hrs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB1_Entry_Ovr_Hrs.ForeColor = System.Drawing.Color.Red
        Me.txtB1_Entry_Ovr_Hrs.Location = New System.Drawing.Point(643, 421)
        Me.txtB1_Entry_Ovr_Hrs.MaxLength = 7
        Me.txtB1_Entry_Ovr_Hrs.Name = "txtB1_Entry_Ovr_Hrs"
        Me.txtB1_Entry_Ovr_Hrs.Size = New System.Drawing.Size(70, 21)
        Me.txtB1_Entry_Ovr_Hrs.TabIndex = 5
        Me.txtB1_Entry_Ovr_Hrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbxB1_Entry_Cabin
        '
        Me.cbxB1_Entry_Cabin.AutoSize = True
        Me.cbxB1_Entry_Cabin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxB1_Entry_Cabin.Location = New System.Drawing.Point(511, 195)
        Me.cbxB1_Entry_Cabin.Name = "cbxB1_Entry_Cabin"
        Me.cbxB1_Entry_Cabin.Size = New System.Drawing.Size(15, 14)
        Me.cbxB1_Entry_Cabin.TabIndex = 2
        Me.cbxB1_Entry_Cabin.UseVisualStyleBackColor = True
        '
        'txtB1_Entry_Hrs3
        '
        Me.txtB1_Entry_Hrs3.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB1_Entry_Hrs3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB1_Entry_Hrs3.Location = New System.Drawing.Point(601, 191)
        Me.txtB1_Entry_Hrs3.Name = "txtB1_Entry_Hrs3"
        Me.txtB1_Entry_Hrs3.ReadOnly = True
        Me.txtB1_Entry_Hrs3.Size = New System.Drawing.Size(118, 21)
        Me.txtB1_Entry_Hrs3.TabIndex = 253
        Me.txtB1_Entry_Hrs3.TabStop = False
        Me.txtB1_Entry_Hrs3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB1_Entry_Count
        '
        Me.txtB1_Entry_Count.Location = New System.Drawing.Point(669, 554)
        Me.txtB1_Entry_Count.Name = "txtB1_Entry_Count"
        Me.txtB1_Entry_Count.ReadOnly = True
        Me.txtB1_Entry_Count.Size = New System.Drawing.Size(29, 20)
        Me.txtB1_Entry_Count.TabIndex = 259
        '
        'frmB1_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtB1_Entry_Count)
        Me.Controls.Add(Me.lnklblB1_Entry_Desc_37)
        Me.Controls.Add(Me.lblB1_Entry_3)
        Me.Controls.Add(Me.cbxB1_Entry_High)
        Me.Controls.Add(Me.cbxB1_Entry_Average)
        Me.Controls.Add(Me.lblB1_Entry_13)
        Me.Controls.Add(Me.lblB1_Entry_15)
        Me.Controls.Add(Me.lblB1_Entry_14)
        Me.Controls.Add(Me.txtB1_Entry_Ovr_Mat)
        Me.Controls.Add(Me.txtB1_Entry_Ovr_Hrs)
        Me.Controls.Add(Me.cbxB1_Entry_Cabin)
        Me.Controls.Add(Me.lnklblB1_Entry_Desc_38)
        Me.Controls.Add(Me.txtB1_Entry_Hrs3)
        Me.Controls.Add(Me.lblB1_Entry_7)
        Me.Controls.Add(Me.lnklblB1_Entry_Desc_23)
        Me.Controls.Add(Me.lnklblB1_Entry_Desc_33)
        Me.Controls.Add(Me.lnklblB1_Entry_Desc_35)
        Me.Controls.Add(Me.lblB1_Entry_1)
        Me.Controls.Add(Me.txtB1_Entry_Hrs2)
        Me.Controls.Add(Me.cbxB1_Entry_Bottom)
        Me.Controls.Add(Me.lblB1_Entry_16)
        Me.Controls.Add(Me.txtB1_Entry_Hrs1)
        Me.Controls.Add(Me.lblB1_Entry_SqFt)
        Me.Controls.Add(Me.btnB1_Entry_Add)
        Me.Controls.Add(Me.lblB1_Entry_12)
        Me.Controls.Add(Me.lblB1_Entry_11)
        Me.Controls.Add(Me.lblB1_Entry_10)
        Me.Controls.Add(Me.lblB1_Entry_9)
        Me.Controls.Add(Me.txtB1_Entry_1)
        Me.Controls.Add(Me.txtB1_Entry_Desc)
        Me.Controls.Add(Me.lblB1_Entry_8)
        Me.Controls.Add(Me.lnklblB1_Entry_Back)
        Me.Controls.Add(Me.lnklblB1_Entry_Menu)
        Me.Controls.Add(Me.lblB1_Entry_Footer)
        Me.Controls.Add(Me.lnklblB1_Entry_Desc_49)
        Me.Controls.Add(Me.txtB1_Entry_MHigh)
        Me.Controls.Add(Me.txtB1_Entry_MLow)
        Me.Controls.Add(Me.txtB1_Entry_High)
        Me.Controls.Add(Me.txtB1_Entry_Low)
        Me.Controls.Add(Me.lblB1_Entry_6)
        Me.Controls.Add(Me.lblB1_Entry_5)
        Me.Controls.Add(Me.lblB1_Entry_4)
        Me.Controls.Add(Me.btnB1_Entry_Reset)
        Me.Controls.Add(Me.lnklblB1_Entry_Desc_32)
        Me.Controls.Add(Me.lblB1_Entry_2)
        Me.Name = "frmB1_Entry"
        Me.Text = "Surface Repair"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblB1_Entry_2 As System.Windows.Forms.Label
    Friend WithEvents lnklblB1_Entry_Desc_32 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnB1_Entry_Reset As System.Windows.Forms.Button
    Friend WithEvents lblB1_Entry_4 As System.Windows.Forms.Label
    Friend WithEvents lblB1_Entry_5 As System.Windows.Forms.Label
    Friend WithEvents lblB1_Entry_6 As System.Windows.Forms.Label
    Friend WithEvents txtB1_Entry_Low As System.Windows.Forms.TextBox
    Friend WithEvents txtB1_Entry_High As System.Windows.Forms.TextBox
    Friend WithEvents txtB1_Entry_MLow As System.Windows.Forms.TextBox
    Friend WithEvents txtB1_Entry_MHigh As System.Windows.Forms.TextBox
    Friend WithEvents lnklblB1_Entry_Desc_49 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB1_Entry_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB1_Entry_Menu As System.Windows.Forms.LinkLabel
    Friend WithEvents lblB1_Entry_Footer As System.Windows.Forms.Label
    Friend WithEvents lblB1_Entry_8 As System.Windows.Forms.Label
    Friend WithEvents txtB1_Entry_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtB1_Entry_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblB1_Entry_9 As System.Windows.Forms.Label
    Friend WithEvents lblB1_Entry_10 As System.Windows.Forms.Label
    Friend WithEvents lblB1_Entry_11 As System.Windows.Forms.Label
    Friend WithEvents lblB1_Entry_12 As System.Windows.Forms.Label
    Friend WithEvents btnB1_Entry_Add As System.Windows.Forms.Button
    Friend WithEvents lblB1_Entry_SqFt As System.Windows.Forms.Label
    Friend WithEvents txtB1_Entry_Hrs1 As System.Windows.Forms.TextBox
    Friend WithEvents lblB1_Entry_16 As System.Windows.Forms.Label
    Friend WithEvents ttB1_Entry As System.Windows.Forms.ToolTip
    Friend WithEvents txtB1_Entry_Hrs2 As System.Windows.Forms.TextBox
    Friend WithEvents cbxB1_Entry_Bottom As System.Windows.Forms.CheckBox
    Friend WithEvents lblB1_Entry_1 As System.Windows.Forms.Label
    Friend WithEvents lnklblB1_Entry_Desc_35 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB1_Entry_Desc_33 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB1_Entry_Desc_23 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblB1_Entry_7 As System.Windows.Forms.Label
    Friend WithEvents lblB1_Entry_3 As System.Windows.Forms.Label
    Friend WithEvents cbxB1_Entry_High As System.Windows.Forms.CheckBox
    Friend WithEvents cbxB1_Entry_Average As System.Windows.Forms.CheckBox
    Friend WithEvents lblB1_Entry_13 As System.Windows.Forms.Label
    Friend WithEvents lblB1_Entry_15 As System.Windows.Forms.Label
    Friend WithEvents lblB1_Entry_14 As System.Windows.Forms.Label
    Friend WithEvents txtB1_Entry_Ovr_Mat As System.Windows.Forms.TextBox
    Friend WithEvents txtB1_Entry_Ovr_Hrs As System.Windows.Forms.TextBox
    Friend WithEvents cbxB1_Entry_Cabin As System.Windows.Forms.CheckBox
    Friend WithEvents lnklblB1_Entry_Desc_38 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtB1_Entry_Hrs3 As System.Windows.Forms.TextBox
    Friend WithEvents lnklblB1_Entry_Desc_37 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtB1_Entry_Count As System.Windows.Forms.TextBox
End Class
