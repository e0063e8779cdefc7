<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmB5_Entry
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
        Me.btnB5_Entry_Reset = New System.Windows.Forms.Button
        Me.lblB5_Entry_6 = New System.Windows.Forms.Label
        Me.txtB5_Entry_Low = New System.Windows.Forms.TextBox
        Me.txtB5_Entry_MLow = New System.Windows.Forms.TextBox
        Me.lnklblB5_Entry_Desc_49 = New System.Windows.Forms.LinkLabel
        Me.lnklblB5_Entry_Back = New System.Windows.Forms.LinkLabel
        Me.lnklblB5_Entry_Menu = New System.Windows.Forms.LinkLabel
        Me.lblB5_Entry_Footer = New System.Windows.Forms.Label
        Me.lblB5_Entry_8 = New System.Windows.Forms.Label
        Me.txtB5_Entry_Desc = New System.Windows.Forms.TextBox
        Me.txtB5_Entry_1 = New System.Windows.Forms.TextBox
        Me.lblB5_Entry_9 = New System.Windows.Forms.Label
        Me.lblB5_Entry_11 = New System.Windows.Forms.Label
        Me.btnB5_Entry_Add = New System.Windows.Forms.Button
        Me.txtB5_Entry_Hrs1 = New System.Windows.Forms.TextBox
        Me.ttB5_Entry = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnklblB5_Entry_Desc_35 = New System.Windows.Forms.LinkLabel
        Me.lnklblB5_Entry_Desc_23 = New System.Windows.Forms.LinkLabel
        Me.cbxB5_Entry_Bottom = New System.Windows.Forms.CheckBox
        Me.lnklblB5_Entry_Desc_38 = New System.Windows.Forms.LinkLabel
        Me.lnklblB5_Entry_Desc_53 = New System.Windows.Forms.LinkLabel
        Me.lnklblB5_Entry_Desc_54 = New System.Windows.Forms.LinkLabel
        Me.txtB5_Entry_2 = New System.Windows.Forms.TextBox
        Me.txtB5_Entry_Hrs2 = New System.Windows.Forms.TextBox
        Me.lblB5_Entry_1 = New System.Windows.Forms.Label
        Me.lblB5_Entry_13 = New System.Windows.Forms.Label
        Me.lblB5_Entry_15 = New System.Windows.Forms.Label
        Me.lblB5_Entry_14 = New System.Windows.Forms.Label
        Me.txtB5_Entry_Ovr_Mat = New System.Windows.Forms.TextBox
        Me.txtB5_Entry_Ovr_Hrs = New System.Windows.Forms.TextBox
        Me.cbxB5_Entry_Cabin = New System.Windows.Forms.CheckBox
        Me.txtB5_Entry_Hrs3 = New System.Windows.Forms.TextBox
        Me.txtB5_Entry_Count = New System.Windows.Forms.TextBox
        Me.txtB5_Entry_Hrs4 = New System.Windows.Forms.TextBox
        Me.lblB5_Entry_2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnB5_Entry_Reset
        '
        Me.btnB5_Entry_Reset.Location = New System.Drawing.Point(12, 517)
        Me.btnB5_Entry_Reset.Name = "btnB5_Entry_Reset"
        Me.btnB5_Entry_Reset.Size = New System.Drawing.Size(70, 29)
        Me.btnB5_Entry_Reset.TabIndex = 15
        Me.btnB5_Entry_Reset.Text = "Reset"
        Me.btnB5_Entry_Reset.UseVisualStyleBackColor = True
        '
        'lblB5_Entry_6
        '
        Me.lblB5_Entry_6.AutoSize = True
        Me.lblB5_Entry_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB5_Entry_6.Location = New System.Drawing.Point(229, 424)
        Me.lblB5_Entry_6.Name = "lblB5_Entry_6"
        Me.lblB5_Entry_6.Size = New System.Drawing.Size(77, 15)
        Me.lblB5_Entry_6.TabIndex = 10
        Me.lblB5_Entry_6.Text = "Fill and sand"
        '
        'txtB5_Entry_Low
        '
        Me.txtB5_Entry_Low.BackColor = System.Drawing.Color.White
        Me.txtB5_Entry_Low.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB5_Entry_Low.Location = New System.Drawing.Point(400, 421)
        Me.txtB5_Entry_Low.Name = "txtB5_Entry_Low"
        Me.txtB5_Entry_Low.ReadOnly = True
        Me.txtB5_Entry_Low.Size = New System.Drawing.Size(70, 21)
        Me.txtB5_Entry_Low.TabIndex = 12
        Me.txtB5_Entry_Low.TabStop = False
        Me.txtB5_Entry_Low.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB5_Entry_MLow
        '
        Me.txtB5_Entry_MLow.BackColor = System.Drawing.Color.White
        Me.txtB5_Entry_MLow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB5_Entry_MLow.Location = New System.Drawing.Point(400, 452)
        Me.txtB5_Entry_MLow.Name = "txtB5_Entry_MLow"
        Me.txtB5_Entry_MLow.ReadOnly = True
        Me.txtB5_Entry_MLow.Size = New System.Drawing.Size(70, 21)
        Me.txtB5_Entry_MLow.TabIndex = 15
        Me.txtB5_Entry_MLow.TabStop = False
        Me.txtB5_Entry_MLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lnklblB5_Entry_Desc_49
        '
        Me.lnklblB5_Entry_Desc_49.AutoSize = True
        Me.lnklblB5_Entry_Desc_49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB5_Entry_Desc_49.Location = New System.Drawing.Point(229, 455)
        Me.lnklblB5_Entry_Desc_49.Name = "lnklblB5_Entry_Desc_49"
        Me.lnklblB5_Entry_Desc_49.Size = New System.Drawing.Size(58, 15)
        Me.lnklblB5_Entry_Desc_49.TabIndex = 14
        Me.lnklblB5_Entry_Desc_49.TabStop = True
        Me.lnklblB5_Entry_Desc_49.Text = "Materials"
        Me.ttB5_Entry.SetToolTip(Me.lnklblB5_Entry_Desc_49, "Tell me more...")
        '
        'lnklblB5_Entry_Back
        '
        Me.lnklblB5_Entry_Back.AutoSize = True
        Me.lnklblB5_Entry_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB5_Entry_Back.Image = Global.FiberglassEstimator.My.Resources.Resources.Navigation_Arrow_Back
        Me.lnklblB5_Entry_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblB5_Entry_Back.Location = New System.Drawing.Point(12, 606)
        Me.lnklblB5_Entry_Back.Name = "lnklblB5_Entry_Back"
        Me.lnklblB5_Entry_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblB5_Entry_Back.TabIndex = 17
        Me.lnklblB5_Entry_Back.TabStop = True
        Me.lnklblB5_Entry_Back.Text = "      "
        Me.ttB5_Entry.SetToolTip(Me.lnklblB5_Entry_Back, "Back")
        '
        'lnklblB5_Entry_Menu
        '
        Me.lnklblB5_Entry_Menu.AutoSize = True
        Me.lnklblB5_Entry_Menu.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB5_Entry_Menu.Image = Global.FiberglassEstimator.My.Resources.Resources.Menu
        Me.lnklblB5_Entry_Menu.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblB5_Entry_Menu.Location = New System.Drawing.Point(696, 595)
        Me.lnklblB5_Entry_Menu.Name = "lnklblB5_Entry_Menu"
        Me.lnklblB5_Entry_Menu.Size = New System.Drawing.Size(44, 37)
        Me.lnklblB5_Entry_Menu.TabIndex = 16
        Me.lnklblB5_Entry_Menu.TabStop = True
        Me.lnklblB5_Entry_Menu.Text = "   "
        Me.ttB5_Entry.SetToolTip(Me.lnklblB5_Entry_Menu, "Menu")
        '
        'lblB5_Entry_Footer
        '
        Me.lblB5_Entry_Footer.AutoSize = True
        Me.lblB5_Entry_Footer.Location = New System.Drawing.Point(126, 606)
        Me.lblB5_Entry_Footer.Name = "lblB5_Entry_Footer"
        Me.lblB5_Entry_Footer.Size = New System.Drawing.Size(34, 13)
        Me.lblB5_Entry_Footer.TabIndex = 18
        Me.lblB5_Entry_Footer.Text = "footer"
        '
        'lblB5_Entry_8
        '
        Me.lblB5_Entry_8.AutoSize = True
        Me.lblB5_Entry_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB5_Entry_8.Location = New System.Drawing.Point(134, 499)
        Me.lblB5_Entry_8.Name = "lblB5_Entry_8"
        Me.lblB5_Entry_8.Size = New System.Drawing.Size(259, 75)
        Me.lblB5_Entry_8.TabIndex = 21
        Me.lblB5_Entry_8.Text = "Enter repair area description then press ADD" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to add labor and materials" & _
            " to worksheet and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "final estimate." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For sho" & _
            "rter repair estimates, limit repair" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "description to one line (approx. 70 " & _
            "characters)."
        '
        'txtB5_Entry_Desc
        '
        Me.txtB5_Entry_Desc.BackColor = System.Drawing.Color.White
        Me.txtB5_Entry_Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB5_Entry_Desc.Location = New System.Drawing.Point(408, 499)
        Me.txtB5_Entry_Desc.MaxLength = 120
        Me.txtB5_Entry_Desc.Multiline = True
        Me.txtB5_Entry_Desc.Name = "txtB5_Entry_Desc"
        Me.txtB5_Entry_Desc.Size = New System.Drawing.Size(234, 75)
        Me.txtB5_Entry_Desc.TabIndex = 6
        Me.ttB5_Entry.SetToolTip(Me.txtB5_Entry_Desc, "To enter pre-defined text, Press" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTL+F1 for Prep, fill & straighten")
        '
        'txtB5_Entry_1
        '
        Me.txtB5_Entry_1.BackColor = System.Drawing.Color.White
        Me.txtB5_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB5_Entry_1.Location = New System.Drawing.Point(511, 109)
        Me.txtB5_Entry_1.MaxLength = 3
        Me.txtB5_Entry_1.Name = "txtB5_Entry_1"
        Me.txtB5_Entry_1.Size = New System.Drawing.Size(47, 21)
        Me.txtB5_Entry_1.TabIndex = 0
        Me.ttB5_Entry.SetToolTip(Me.txtB5_Entry_1, "Press F5 to access square feet calculator")
        '
        'lblB5_Entry_9
        '
        Me.lblB5_Entry_9.AutoSize = True
        Me.lblB5_Entry_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB5_Entry_9.Location = New System.Drawing.Point(476, 427)
        Me.lblB5_Entry_9.Name = "lblB5_Entry_9"
        Me.lblB5_Entry_9.Size = New System.Drawing.Size(26, 15)
        Me.lblB5_Entry_9.TabIndex = 22
        Me.lblB5_Entry_9.Text = "Hrs"
        '
        'lblB5_Entry_11
        '
        Me.lblB5_Entry_11.AutoSize = True
        Me.lblB5_Entry_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB5_Entry_11.Location = New System.Drawing.Point(378, 455)
        Me.lblB5_Entry_11.Name = "lblB5_Entry_11"
        Me.lblB5_Entry_11.Size = New System.Drawing.Size(14, 15)
        Me.lblB5_Entry_11.TabIndex = 24
        Me.lblB5_Entry_11.Text = "$"
        '
        'btnB5_Entry_Add
        '
        Me.btnB5_Entry_Add.Enabled = False
        Me.btnB5_Entry_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnB5_Entry_Add.Location = New System.Drawing.Point(669, 499)
        Me.btnB5_Entry_Add.Name = "btnB5_Entry_Add"
        Me.btnB5_Entry_Add.Size = New System.Drawing.Size(44, 24)
        Me.btnB5_Entry_Add.TabIndex = 7
        Me.btnB5_Entry_Add.Text = "ADD"
        Me.btnB5_Entry_Add.UseVisualStyleBackColor = True
        '
        'txtB5_Entry_Hrs1
        '
        Me.txtB5_Entry_Hrs1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB5_Entry_Hrs1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB5_Entry_Hrs1.Location = New System.Drawing.Point(601, 109)
        Me.txtB5_Entry_Hrs1.Name = "txtB5_Entry_Hrs1"
        Me.txtB5_Entry_Hrs1.ReadOnly = True
        Me.txtB5_Entry_Hrs1.Size = New System.Drawing.Size(118, 21)
        Me.txtB5_Entry_Hrs1.TabIndex = 70
        Me.txtB5_Entry_Hrs1.TabStop = False
        Me.txtB5_Entry_Hrs1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ttB5_Entry
        '
        Me.ttB5_Entry.AutoPopDelay = 50000
        Me.ttB5_Entry.InitialDelay = 500
        Me.ttB5_Entry.ReshowDelay = 100
        '
        'lnklblB5_Entry_Desc_35
        '
        Me.lnklblB5_Entry_Desc_35.AutoSize = True
        Me.lnklblB5_Entry_Desc_35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB5_Entry_Desc_35.Location = New System.Drawing.Point(38, 193)
        Me.lnklblB5_Entry_Desc_35.Name = "lnklblB5_Entry_Desc_35"
        Me.lnklblB5_Entry_Desc_35.Size = New System.Drawing.Size(99, 15)
        Me.lnklblB5_Entry_Desc_35.TabIndex = 12
        Me.lnklblB5_Entry_Desc_35.TabStop = True
        Me.lnklblB5_Entry_Desc_35.Text = "Boat Hull Bottom"
        Me.ttB5_Entry.SetToolTip(Me.lnklblB5_Entry_Desc_35, "Tell me more...")
        '
        'lnklblB5_Entry_Desc_23
        '
        Me.lnklblB5_Entry_Desc_23.AutoSize = True
        Me.lnklblB5_Entry_Desc_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB5_Entry_Desc_23.Location = New System.Drawing.Point(38, 92)
        Me.lnklblB5_Entry_Desc_23.Name = "lnklblB5_Entry_Desc_23"
        Me.lnklblB5_Entry_Desc_23.Size = New System.Drawing.Size(100, 15)
        Me.lnklblB5_Entry_Desc_23.TabIndex = 8
        Me.lnklblB5_Entry_Desc_23.TabStop = True
        Me.lnklblB5_Entry_Desc_23.Text = "Surface Damage"
        Me.ttB5_Entry.SetToolTip(Me.lnklblB5_Entry_Desc_23, "Tell me more...")
        '
        'cbxB5_Entry_Bottom
        '
        Me.cbxB5_Entry_Bottom.AutoSize = True
        Me.cbxB5_Entry_Bottom.Location = New System.Drawing.Point(512, 190)
        Me.cbxB5_Entry_Bottom.Name = "cbxB5_Entry_Bottom"
        Me.cbxB5_Entry_Bottom.Size = New System.Drawing.Size(15, 14)
        Me.cbxB5_Entry_Bottom.TabIndex = 2
        Me.ttB5_Entry.SetToolTip(Me.cbxB5_Entry_Bottom, "Click if Boat Hull Bottom")
        Me.cbxB5_Entry_Bottom.UseVisualStyleBackColor = True
        '
        'lnklblB5_Entry_Desc_38
        '
        Me.lnklblB5_Entry_Desc_38.AutoSize = True
        Me.lnklblB5_Entry_Desc_38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB5_Entry_Desc_38.Location = New System.Drawing.Point(38, 243)
        Me.lnklblB5_Entry_Desc_38.Name = "lnklblB5_Entry_Desc_38"
        Me.lnklblB5_Entry_Desc_38.Size = New System.Drawing.Size(132, 15)
        Me.lnklblB5_Entry_Desc_38.TabIndex = 13
        Me.lnklblB5_Entry_Desc_38.TabStop = True
        Me.lnklblB5_Entry_Desc_38.Text = "Inside Cockpit or Cabin"
        Me.ttB5_Entry.SetToolTip(Me.lnklblB5_Entry_Desc_38, "Tell me more...")
        '
        'lnklblB5_Entry_Desc_53
        '
        Me.lnklblB5_Entry_Desc_53.AutoSize = True
        Me.lnklblB5_Entry_Desc_53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB5_Entry_Desc_53.Location = New System.Drawing.Point(144, 115)
        Me.lnklblB5_Entry_Desc_53.Name = "lnklblB5_Entry_Desc_53"
        Me.lnklblB5_Entry_Desc_53.Size = New System.Drawing.Size(294, 15)
        Me.lnklblB5_Entry_Desc_53.TabIndex = 10
        Me.lnklblB5_Entry_Desc_53.TabStop = True
        Me.lnklblB5_Entry_Desc_53.Text = "Enter number of chips or gouges up to 2"" in diameter"
        Me.ttB5_Entry.SetToolTip(Me.lnklblB5_Entry_Desc_53, "Tell me more...")
        '
        'lnklblB5_Entry_Desc_54
        '
        Me.lnklblB5_Entry_Desc_54.AutoSize = True
        Me.lnklblB5_Entry_Desc_54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB5_Entry_Desc_54.Location = New System.Drawing.Point(144, 145)
        Me.lnklblB5_Entry_Desc_54.Name = "lnklblB5_Entry_Desc_54"
        Me.lnklblB5_Entry_Desc_54.Size = New System.Drawing.Size(294, 15)
        Me.lnklblB5_Entry_Desc_54.TabIndex = 11
        Me.lnklblB5_Entry_Desc_54.TabStop = True
        Me.lnklblB5_Entry_Desc_54.Text = "Enter number of chips or gouges up to 4"" in diameter"
        Me.ttB5_Entry.SetToolTip(Me.lnklblB5_Entry_Desc_54, "Tell me more...")
        '
        'txtB5_Entry_2
        '
        Me.txtB5_Entry_2.BackColor = System.Drawing.Color.White
        Me.txtB5_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB5_Entry_2.Location = New System.Drawing.Point(511, 139)
        Me.txtB5_Entry_2.MaxLength = 3
        Me.txtB5_Entry_2.Name = "txtB5_Entry_2"
        Me.txtB5_Entry_2.Size = New System.Drawing.Size(47, 21)
        Me.txtB5_Entry_2.TabIndex = 1
        Me.ttB5_Entry.SetToolTip(Me.txtB5_Entry_2, "Press F5 to access square feet calculator")
        '
        'txtB5_Entry_Hrs2
        '
        Me.txtB5_Entry_Hrs2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB5_Entry_Hrs2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB5_Entry_Hrs2.Location = New System.Drawing.Point(601, 185)
        Me.txtB5_Entry_Hrs2.Name = "txtB5_Entry_Hrs2"
        Me.txtB5_Entry_Hrs2.ReadOnly = True
        Me.txtB5_Entry_Hrs2.Size = New System.Drawing.Size(118, 21)
        Me.txtB5_Entry_Hrs2.TabIndex = 74
        Me.txtB5_Entry_Hrs2.TabStop = False
        Me.txtB5_Entry_Hrs2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblB5_Entry_1
        '
        Me.lblB5_Entry_1.AutoSize = True
        Me.lblB5_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB5_Entry_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblB5_Entry_1.Location = New System.Drawing.Point(12, 48)
        Me.lblB5_Entry_1.Name = "lblB5_Entry_1"
        Me.lblB5_Entry_1.Size = New System.Drawing.Size(415, 30)
        Me.lblB5_Entry_1.TabIndex = 75
        Me.lblB5_Entry_1.Text = "Scratches in the repair area that will sand out easily should not be included " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in measurements.  This labor is" & _
            " included in gel coat or paint refinish times."
        '
        'lblB5_Entry_13
        '
        Me.lblB5_Entry_13.AutoSize = True
        Me.lblB5_Entry_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB5_Entry_13.Location = New System.Drawing.Point(631, 378)
        Me.lblB5_Entry_13.Name = "lblB5_Entry_13"
        Me.lblB5_Entry_13.Size = New System.Drawing.Size(98, 15)
        Me.lblB5_Entry_13.TabIndex = 256
        Me.lblB5_Entry_13.Text = "Justified Change"
        '
        'lblB5_Entry_15
        '
        Me.lblB5_Entry_15.AutoSize = True
        Me.lblB5_Entry_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB5_Entry_15.Location = New System.Drawing.Point(621, 455)
        Me.lblB5_Entry_15.Name = "lblB5_Entry_15"
        Me.lblB5_Entry_15.Size = New System.Drawing.Size(14, 15)
        Me.lblB5_Entry_15.TabIndex = 255
        Me.lblB5_Entry_15.Text = "$"
        '
        'lblB5_Entry_14
        '
        Me.lblB5_Entry_14.AutoSize = True
        Me.lblB5_Entry_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB5_Entry_14.Location = New System.Drawing.Point(719, 427)
        Me.lblB5_Entry_14.Name = "lblB5_Entry_14"
        Me.lblB5_Entry_14.Size = New System.Drawing.Size(26, 15)
        Me.lblB5_Entry_14.TabIndex = 254
        Me.lblB5_Entry_14.Text = "Hrs"
        '
        'txtB5_Entry_Ovr_Mat
        '
        Me.txtB5_Entry_Ovr_Mat.BackColor = System.Drawing.Color.White
        Me.txtB5_Entry_Ovr_Mat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB5_Entry_Ovr_Mat.ForeColor = System.Drawing.Color.Red
        Me.txtB5_Entry_Ovr_Mat.Location = New System.Drawing.Point(643, 452)
        Me.txtB5_Entry_Ovr_Mat.MaxLength = 8
        Me.txtB5_Entry_Ovr_Mat.Name = "txtB5_Entry_Ovr_Mat"
        Me.txtB5_Entry_Ovr_Mat.Size = New System.Drawing.Size(70, 21)
        Me.txtB5_Entry_Ovr_Mat.TabIndex = 5
        Me.txtB5_Entry_Ovr_Mat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB5_Entry_Ovr_Hrs
        '
        Me.txtB5_Entry_Ovr_Hrs.BackColor = System.Drawing.Color.White
        Me.txtB5_Entry_Ovr_Hrs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB5_Entry_Ovr_Hrs.ForeColor = System.Drawing.Color.Red
        Me.txtB5_Entry_Ovr_Hrs.Location = New System.Drawing.Point(643, 421)
        Me.txtB5_Entry_Ovr_Hrs.MaxLength = 7
        Me.txtB5_Entry_Ovr_Hrs.Name = "txtB5_Entry_Ovr_Hrs"
        Me.txtB5_Entry_Ovr_Hrs.Size = New System.Drawing.Size(70, 21)
        Me.txtB5_Entry_Ovr_Hrs.TabIndex = 4
        Me.txtB5_Entry_Ovr_Hrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbxB5_Entry_Cabin
        '
        Me.cbxB5_Entry_Cabin.AutoSize = True
        Me.cbxB5_Entry_Cabin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxB5_Entry_Cabin.Location = New System.Drawing.Point(511, 241)
        Me.cbxB5_Entry_Cabin.Name = "cbxB5_Entry_Cabin"
        Me.cbxB5_Entry_Cabin.Size = New System.Drawing.Size(15, 14)
        Me.cbxB5_Entry_Cabin.TabIndex = 3
        Me.cbxB5_Entry_Cabin.UseVisualStyleBackColor = True
        '
        'txtB5_Entry_Hrs3
        '
        Me.txtB5_Entry_Hrs3.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB5_Entry_Hrs3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB5_Entry_Hrs3.Location = New System.Drawing.Point(601, 237)
        Me.txtB5_Entry_Hrs3.Name = "txtB5_Entry_Hrs3"
        Me.txtB5_Entry_Hrs3.ReadOnly = True
        Me.txtB5_Entry_Hrs3.Size = New System.Drawing.Size(118, 21)
        Me.txtB5_Entry_Hrs3.TabIndex = 253
        Me.txtB5_Entry_Hrs3.TabStop = False
        Me.txtB5_Entry_Hrs3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB5_Entry_Count
        '
        Me.txtB5_Entry_Count.Location = New System.Drawing.Point(669, 554)
        Me.txtB5_Entry_Count.Name = "txtB5_Entry_Count"
        Me.txtB5_Entry_Count.ReadOnly = True
        Me.txtB5_Entry_Count.Size = New System.Drawing.Size(29, 20)
        Me.txtB5_Entry_Count.TabIndex = 259
        '
        'txtB5_Entry_Hrs4
        '
        Me.txtB5_Entry_Hrs4.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB5_Entry_Hrs4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB5_Entry_Hrs4.Location = New System.Drawing.Point(601, 139)
        Me.txtB5_Entry_Hrs4.Name = "txtB5_Entry_Hrs4"
        Me.txtB5_Entry_Hrs4.ReadOnly = True
        Me.txtB5_Entry_Hrs4.Size = New System.Drawing.Size(118, 21)
        Me.txtB5_Entry_Hrs4.TabIndex = 262
        Me.txtB5_Entry_Hrs4.TabStop = False
        Me.txtB5_Entry_Hrs4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblB5_Entry_2
        '
        Me.lblB5_Entry_2.AutoSize = True
        Me.lblB5_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB5_Entry_2.Location = New System.Drawing.Point(14, 20)
        Me.lblB5_Entry_2.Name = "lblB5_Entry_2"
        Me.lblB5_Entry_2.Size = New System.Drawing.Size(441, 15)
        Me.lblB5_Entry_2.TabIndex = 263
        Me.lblB5_Entry_2.Text = "Seperate multiple chips or gouges requiring filler only up to 4 inches in diamete" & _
            "r"
        '
        'frmB5_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblB5_Entry_2)
        Me.Controls.Add(Me.lnklblB5_Entry_Desc_54)
        Me.Controls.Add(Me.txtB5_Entry_Hrs4)
        Me.Controls.Add(Me.txtB5_Entry_2)
        Me.Controls.Add(Me.lnklblB5_Entry_Desc_53)
        Me.Controls.Add(Me.txtB5_Entry_Count)
        Me.Controls.Add(Me.lblB5_Entry_13)
        Me.Controls.Add(Me.lblB5_Entry_15)
        Me.Controls.Add(Me.lblB5_Entry_14)
        Me.Controls.Add(Me.txtB5_Entry_Ovr_Mat)
        Me.Controls.Add(Me.txtB5_Entry_Ovr_Hrs)
        Me.Controls.Add(Me.cbxB5_Entry_Cabin)
        Me.Controls.Add(Me.lnklblB5_Entry_Desc_38)
        Me.Controls.Add(Me.txtB5_Entry_Hrs3)
        Me.Controls.Add(Me.lnklblB5_Entry_Desc_23)
        Me.Controls.Add(Me.lnklblB5_Entry_Desc_35)
        Me.Controls.Add(Me.lblB5_Entry_1)
        Me.Controls.Add(Me.txtB5_Entry_Hrs2)
        Me.Controls.Add(Me.cbxB5_Entry_Bottom)
        Me.Controls.Add(Me.txtB5_Entry_Hrs1)
        Me.Controls.Add(Me.btnB5_Entry_Add)
        Me.Controls.Add(Me.lblB5_Entry_11)
        Me.Controls.Add(Me.lblB5_Entry_9)
        Me.Controls.Add(Me.txtB5_Entry_1)
        Me.Controls.Add(Me.txtB5_Entry_Desc)
        Me.Controls.Add(Me.lblB5_Entry_8)
        Me.Controls.Add(Me.lnklblB5_Entry_Back)
        Me.Controls.Add(Me.lnklblB5_Entry_Menu)
        Me.Controls.Add(Me.lblB5_Entry_Footer)
        Me.Controls.Add(Me.lnklblB5_Entry_Desc_49)
        Me.Controls.Add(Me.txtB5_Entry_MLow)
        Me.Controls.Add(Me.txtB5_Entry_Low)
        Me.Controls.Add(Me.lblB5_Entry_6)
        Me.Controls.Add(Me.btnB5_Entry_Reset)
        Me.Name = "frmB5_Entry"
        Me.Text = "Multiple Chips and Gouges"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnB5_Entry_Reset As System.Windows.Forms.Button
    Friend WithEvents lblB5_Entry_6 As System.Windows.Forms.Label
    Friend WithEvents txtB5_Entry_Low As System.Windows.Forms.TextBox
    Friend WithEvents txtB5_Entry_MLow As System.Windows.Forms.TextBox
    Friend WithEvents lnklblB5_Entry_Desc_49 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB5_Entry_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB5_Entry_Menu As System.Windows.Forms.LinkLabel
    Friend WithEvents lblB5_Entry_Footer As System.Windows.Forms.Label
    Friend WithEvents lblB5_Entry_8 As System.Windows.Forms.Label
    Friend WithEvents txtB5_Entry_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtB5_Entry_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblB5_Entry_9 As System.Windows.Forms.Label
    Friend WithEvents lblB5_Entry_11 As System.Windows.Forms.Label
    Friend WithEvents btnB5_Entry_Add As System.Windows.Forms.Button
    Friend WithEvents txtB5_Entry_Hrs1 As System.Windows.Forms.TextBox
    Friend WithEvents ttB5_Entry As System.Windows.Forms.ToolTip
    Friend WithEvents txtB5_Entry_Hrs2 As System.Windows.Forms.TextBox
    Friend WithEvents cbxB5_Entry_Bottom As System.Windows.Forms.CheckBox
    Friend WithEvents lblB5_Entry_1 As System.Windows.Forms.Label
    Friend WithEvents lnklblB5_Entry_Desc_35 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB5_Entry_Desc_23 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblB5_Entry_13 As System.Windows.Forms.Label
    Friend WithEvents lblB5_Entry_15 As System.Windows.Forms.Label
    Friend WithEvents lblB5_Entry_14 As System.Windows.Forms.Label
    Friend WithEvents txtB5_Entry_Ovr_Mat As System.Windows.Forms.TextBox
    Friend WithEvents txtB5_Entry_Ovr_Hrs As System.Windows.Forms.TextBox
    Friend WithEvents cbxB5_Entry_Cabin As System.Windows.Forms.CheckBox
    Friend WithEvents lnklblB5_Entry_Desc_38 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtB5_Entry_Hrs3 As System.Windows.Forms.TextBox
    Friend WithEvents txtB5_Entry_Count As System.Windows.Forms.TextBox
    Friend WithEvents lnklblB5_Entry_Desc_53 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB5_Entry_Desc_54 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtB5_Entry_Hrs4 As System.Windows.Forms.TextBox
    Friend WithEvents txtB5_Entry_2 As System.Windows.Forms.TextBox
    Friend WithEvents lblB5_Entry_2 As System.Windows.Forms.Label
End Class
