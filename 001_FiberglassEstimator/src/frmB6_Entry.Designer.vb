<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmB6_Entry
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
        Me.btnB6_Entry_Reset = New System.Windows.Forms.Button()
        Me.lblB6_Entry_6 = New System.Windows.Forms.Label()
        Me.txtB6_Entry_Low = New System.Windows.Forms.TextBox()
        Me.txtB6_Entry_MLow = New System.Windows.Forms.TextBox()
        Me.lnklblB6_Entry_Desc_19 = New System.Windows.Forms.LinkLabel()
        Me.lnklblB6_Entry_Back = New System.Windows.Forms.LinkLabel()
        Me.lnklblB6_Entry_Menu = New System.Windows.Forms.LinkLabel()
        Me.lblB6_Entry_Footer = New System.Windows.Forms.Label()
        Me.lblB6_Entry_8 = New System.Windows.Forms.Label()
        Me.txtB6_Entry_Desc = New System.Windows.Forms.TextBox()
        Me.txtB6_Entry_1 = New System.Windows.Forms.TextBox()
        Me.lblB6_Entry_9 = New System.Windows.Forms.Label()
        Me.lblB6_Entry_11 = New System.Windows.Forms.Label()
        Me.btnB6_Entry_Add = New System.Windows.Forms.Button()
        Me.txtB6_Entry_Hrs1 = New System.Windows.Forms.TextBox()
        Me.ttB6_Entry = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnklblB6_Entry_Desc_35 = New System.Windows.Forms.LinkLabel()
        Me.lnklblB6_Entry_Desc_20 = New System.Windows.Forms.LinkLabel()
        Me.cbxB6_Entry_Bottom = New System.Windows.Forms.CheckBox()
        Me.lnklblB6_Entry_Desc_38 = New System.Windows.Forms.LinkLabel()
        Me.lnklblB6_Entry_Desc_55 = New System.Windows.Forms.LinkLabel()
        Me.lnklblB6_Entry_Desc_56 = New System.Windows.Forms.LinkLabel()
        Me.txtB6_Entry_2 = New System.Windows.Forms.TextBox()
        Me.txtB6_Entry_Hrs2 = New System.Windows.Forms.TextBox()
        Me.lblB6_Entry_13 = New System.Windows.Forms.Label()
        Me.lblB6_Entry_15 = New System.Windows.Forms.Label()
        Me.lblB6_Entry_14 = New System.Windows.Forms.Label()
        Me.txtB6_Entry_Ovr_Mat = New System.Windows.Forms.TextBox()
        Me.txtB6_Entry_Ovr_Hrs = New System.Windows.Forms.TextBox()
        Me.cbxB6_Entry_Cabin = New System.Windows.Forms.CheckBox()
        Me.txtB6_Entry_Hrs3 = New System.Windows.Forms.TextBox()
        Me.txtB6_Entry_Count = New System.Windows.Forms.TextBox()
        Me.txtB6_Entry_Hrs4 = New System.Windows.Forms.TextBox()
        Me.lblB6_Entry_1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnB6_Entry_Reset
        '
        Me.btnB6_Entry_Reset.Location = New System.Drawing.Point(12, 517)
        Me.btnB6_Entry_Reset.Name = "btnB6_Entry_Reset"
        Me.btnB6_Entry_Reset.Size = New System.Drawing.Size(70, 29)
        Me.btnB6_Entry_Reset.TabIndex = 15
        Me.btnB6_Entry_Reset.Text = "Reset"
        Me.btnB6_Entry_Reset.UseVisualStyleBackColor = True
        '
        'lblB6_Entry_6
        '
        Me.lblB6_Entry_6.AutoSize = True
        Me.lblB6_Entry_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB6_Entry_6.Location = New System.Drawing.Point(229, 424)
        Me.lblB6_Entry_6.Name = "lblB6_Entry_6"
        Me.lblB6_Entry_6.Size = New System.Drawing.Size(100, 15)
        Me.lblB6_Entry_6.TabIndex = 10
        Me.lblB6_Entry_6.Text = "Total repair labor"
        '
        'txtB6_Entry_Low
        '
        Me.txtB6_Entry_Low.BackColor = System.Drawing.Color.White
        Me.txtB6_Entry_Low.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB6_Entry_Low.Location = New System.Drawing.Point(400, 421)
        Me.txtB6_Entry_Low.Name = "txtB6_Entry_Low"
        Me.txtB6_Entry_Low.ReadOnly = True
        Me.txtB6_Entry_Low.Size = New System.Drawing.Size(70, 21)
        Me.txtB6_Entry_Low.TabIndex = 12
        Me.txtB6_Entry_Low.TabStop = False
        Me.txtB6_Entry_Low.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB6_Entry_MLow
        '
        Me.txtB6_Entry_MLow.BackColor = System.Drawing.Color.White
        Me.txtB6_Entry_MLow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB6_Entry_MLow.Location = New System.Drawing.Point(400, 452)
        Me.txtB6_Entry_MLow.Name = "txtB6_Entry_MLow"
        Me.txtB6_Entry_MLow.ReadOnly = True
        Me.txtB6_Entry_MLow.Size = New System.Drawing.Size(70, 21)
        Me.txtB6_Entry_MLow.TabIndex = 15
        Me.txtB6_Entry_MLow.TabStop = False
        Me.txtB6_Entry_MLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lnklblB6_Entry_Desc_19
        '
        Me.lnklblB6_Entry_Desc_19.AutoSize = True
        Me.lnklblB6_Entry_Desc_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB6_Entry_Desc_19.Location = New System.Drawing.Point(229, 455)
        Me.lnklblB6_Entry_Desc_19.Name = "lnklblB6_Entry_Desc_19"
        Me.lnklblB6_Entry_Desc_19.Size = New System.Drawing.Size(58, 15)
        Me.lnklblB6_Entry_Desc_19.TabIndex = 14
        Me.lnklblB6_Entry_Desc_19.TabStop = True
        Me.lnklblB6_Entry_Desc_19.Text = "Materials"
        Me.ttB6_Entry.SetToolTip(Me.lnklblB6_Entry_Desc_19, "Tell me more...")
        '
        'lnklblB6_Entry_Back
        '
        Me.lnklblB6_Entry_Back.AutoSize = True
        Me.lnklblB6_Entry_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB6_Entry_Back.Image = My.Resources.Resources.Navigation_Arrow_Back
        Me.lnklblB6_Entry_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblB6_Entry_Back.Location = New System.Drawing.Point(12, 606)
        Me.lnklblB6_Entry_Back.Name = "lnklblB6_Entry_Back"
        Me.lnklblB6_Entry_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblB6_Entry_Back.TabIndex = 17
        Me.lnklblB6_Entry_Back.TabStop = True
        Me.lnklblB6_Entry_Back.Text = "      "
        Me.ttB6_Entry.SetToolTip(Me.lnklblB6_Entry_Back, "Back")
        '
        'lnklblB6_Entry_Menu
        '
        Me.lnklblB6_Entry_Menu.AutoSize = True
        Me.lnklblB6_Entry_Menu.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB6_Entry_Menu.Image = My.Resources.Resources.Menu
        Me.lnklblB6_Entry_Menu.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblB6_Entry_Menu.Location = New System.Drawing.Point(696, 595)
        Me.lnklblB6_Entry_Menu.Name = "lnklblB6_Entry_Menu"
        Me.lnklblB6_Entry_Menu.Size = New System.Drawing.Size(44, 37)
        Me.lnklblB6_Entry_Menu.TabIndex = 16
        Me.lnklblB6_Entry_Menu.TabStop = True
        Me.lnklblB6_Entry_Menu.Text = "   "
        Me.ttB6_Entry.SetToolTip(Me.lnklblB6_Entry_Menu, "Menu")
        '
        'lblB6_Entry_Footer
        '
        Me.lblB6_Entry_Footer.AutoSize = True
        Me.lblB6_Entry_Footer.Location = New System.Drawing.Point(126, 606)
        Me.lblB6_Entry_Footer.Name = "lblB6_Entry_Footer"
        Me.lblB6_Entry_Footer.Size = New System.Drawing.Size(34, 13)
        Me.lblB6_Entry_Footer.TabIndex = 18
        Me.lblB6_Entry_Footer.Text = "footer"
        '
        'lblB6_Entry_8
        '
        Me.lblB6_Entry_8.AutoSize = True
        Me.lblB6_Entry_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB6_Entry_8.Location = New System.Drawing.Point(134, 499)
        Me.lblB6_Entry_8.Name = "lblB6_Entry_8"
        Me.lblB6_Entry_8.Size = New System.Drawing.Size(259, 75)
        Me.lblB6_Entry_8.TabIndex = 21
        Me.lblB6_Entry_8.Text = "Enter repair area description then press ADD" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to add lab" & _
            "or and materials to worksheet and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "final estimate." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For shorter r" & _
            "epair estimates, limit repair" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "description to one li" & _
            "ne (approx. 70 characters)."
        '
        'txtB6_Entry_Desc
        '
        Me.txtB6_Entry_Desc.BackColor = System.Drawing.Color.White
        Me.txtB6_Entry_Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB6_Entry_Desc.Location = New System.Drawing.Point(408, 499)
        Me.txtB6_Entry_Desc.MaxLength = 120
        Me.txtB6_Entry_Desc.Multiline = True
        Me.txtB6_Entry_Desc.Name = "txtB6_Entry_Desc"
        Me.txtB6_Entry_Desc.Size = New System.Drawing.Size(234, 75)
        Me.txtB6_Entry_Desc.TabIndex = 6
        Me.ttB6_Entry.SetToolTip(Me.txtB6_Entry_Desc, "To enter pre-defined text, Press" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTL+F1 for Grind, laminate & straighten" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTL+F2 for R" & _
                "epair")
        '
        'txtB6_Entry_1
        '
        Me.txtB6_Entry_1.BackColor = System.Drawing.Color.White
        Me.txtB6_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB6_Entry_1.Location = New System.Drawing.Point(511, 109)
        Me.txtB6_Entry_1.MaxLength = 3
        Me.txtB6_Entry_1.Name = "txtB6_Entry_1"
        Me.txtB6_Entry_1.Size = New System.Drawing.Size(47, 21)
        Me.txtB6_Entry_1.TabIndex = 0
        Me.ttB6_Entry.SetToolTip(Me.txtB6_Entry_1, "Press F5 to access square feet calculator")
        '
        'lblB6_Entry_9
        '
        Me.lblB6_Entry_9.AutoSize = True
        Me.lblB6_Entry_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB6_Entry_9.Location = New System.Drawing.Point(476, 427)
        Me.lblB6_Entry_9.Name = "lblB6_Entry_9"
        Me.lblB6_Entry_9.Size = New System.Drawing.Size(26, 15)
        Me.lblB6_Entry_9.TabIndex = 22
        Me.lblB6_Entry_9.Text = "Hrs"
        '
        'lblB6_Entry_11
        '
        Me.lblB6_Entry_11.AutoSize = True
        Me.lblB6_Entry_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB6_Entry_11.Location = New System.Drawing.Point(378, 455)
        Me.lblB6_Entry_11.Name = "lblB6_Entry_11"
        Me.lblB6_Entry_11.Size = New System.Drawing.Size(14, 15)
        Me.lblB6_Entry_11.TabIndex = 24
        Me.lblB6_Entry_11.Text = "$"
        '
        'btnB6_Entry_Add
        '
        Me.btnB6_Entry_Add.Enabled = False
        Me.btnB6_Entry_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnB6_Entry_Add.Location = New System.Drawing.Point(669, 499)
        Me.btnB6_Entry_Add.Name = "btnB6_Entry_Add"
        Me.btnB6_Entry_Add.Size = New System.Drawing.Size(44, 24)
        Me.btnB6_Entry_Add.TabIndex = 7
        Me.btnB6_Entry_Add.Text = "ADD"
        Me.btnB6_Entry_Add.UseVisualStyleBackColor = True
        '
        'txtB6_Entry_Hrs1
        '
        Me.txtB6_Entry_Hrs1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB6_Entry_Hrs1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB6_Entry_Hrs1.Location = New System.Drawing.Point(601, 109)
        Me.txtB6_Entry_Hrs1.Name = "txtB6_Entry_Hrs1"
        Me.txtB6_Entry_Hrs1.ReadOnly = True
        Me.txtB6_Entry_Hrs1.Size = New System.Drawing.Size(118, 21)
        Me.txtB6_Entry_Hrs1.TabIndex = 70
        Me.txtB6_Entry_Hrs1.TabStop = False
        Me.txtB6_Entry_Hrs1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ttB6_Entry
        '
        Me.ttB6_Entry.AutoPopDelay = 50000
        Me.ttB6_Entry.InitialDelay = 500
        Me.ttB6_Entry.ReshowDelay = 100
        '
        'lnklblB6_Entry_Desc_35
        '
        Me.lnklblB6_Entry_Desc_35.AutoSize = True
        Me.lnklblB6_Entry_Desc_35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB6_Entry_Desc_35.Location = New System.Drawing.Point(38, 193)
        Me.lnklblB6_Entry_Desc_35.Name = "lnklblB6_Entry_Desc_35"
        Me.lnklblB6_Entry_Desc_35.Size = New System.Drawing.Size(99, 15)
        Me.lnklblB6_Entry_Desc_35.TabIndex = 12
        Me.lnklblB6_Entry_Desc_35.TabStop = True
        Me.lnklblB6_Entry_Desc_35.Text = "Boat Hull Bottom"
        Me.ttB6_Entry.SetToolTip(Me.lnklblB6_Entry_Desc_35, "Tell me more...")
        '
        'lnklblB6_Entry_Desc_20
        '
        Me.lnklblB6_Entry_Desc_20.AutoSize = True
        Me.lnklblB6_Entry_Desc_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB6_Entry_Desc_20.Location = New System.Drawing.Point(38, 92)
        Me.lnklblB6_Entry_Desc_20.Name = "lnklblB6_Entry_Desc_20"
        Me.lnklblB6_Entry_Desc_20.Size = New System.Drawing.Size(104, 15)
        Me.lnklblB6_Entry_Desc_20.TabIndex = 8
        Me.lnklblB6_Entry_Desc_20.TabStop = True
        Me.lnklblB6_Entry_Desc_20.Text = "Fiberglass Repair"
        Me.ttB6_Entry.SetToolTip(Me.lnklblB6_Entry_Desc_20, "Tell me more...")
        '
        'cbxB6_Entry_Bottom
        '
        Me.cbxB6_Entry_Bottom.AutoSize = True
        Me.cbxB6_Entry_Bottom.Location = New System.Drawing.Point(512, 190)
        Me.cbxB6_Entry_Bottom.Name = "cbxB6_Entry_Bottom"
        Me.cbxB6_Entry_Bottom.Size = New System.Drawing.Size(15, 14)
        Me.cbxB6_Entry_Bottom.TabIndex = 2
        Me.ttB6_Entry.SetToolTip(Me.cbxB6_Entry_Bottom, "Click if Boat Hull Bottom")
        Me.cbxB6_Entry_Bottom.UseVisualStyleBackColor = True
        '
        'lnklblB6_Entry_Desc_38
        '
        Me.lnklblB6_Entry_Desc_38.AutoSize = True
        Me.lnklblB6_Entry_Desc_38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB6_Entry_Desc_38.Location = New System.Drawing.Point(38, 243)
        Me.lnklblB6_Entry_Desc_38.Name = "lnklblB6_Entry_Desc_38"
        Me.lnklblB6_Entry_Desc_38.Size = New System.Drawing.Size(132, 15)
        Me.lnklblB6_Entry_Desc_38.TabIndex = 13
        Me.lnklblB6_Entry_Desc_38.TabStop = True
        Me.lnklblB6_Entry_Desc_38.Text = "Inside Cockpit or Cabin"
        Me.ttB6_Entry.SetToolTip(Me.lnklblB6_Entry_Desc_38, "Tell me more...")
        '
        'lnklblB6_Entry_Desc_55
        '
        Me.lnklblB6_Entry_Desc_55.AutoSize = True
        Me.lnklblB6_Entry_Desc_55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB6_Entry_Desc_55.Location = New System.Drawing.Point(144, 115)
        Me.lnklblB6_Entry_Desc_55.Name = "lnklblB6_Entry_Desc_55"
        Me.lnklblB6_Entry_Desc_55.Size = New System.Drawing.Size(202, 15)
        Me.lnklblB6_Entry_Desc_55.TabIndex = 10
        Me.lnklblB6_Entry_Desc_55.TabStop = True
        Me.lnklblB6_Entry_Desc_55.Text = "Enter number of 1"" diameter repairs"
        Me.ttB6_Entry.SetToolTip(Me.lnklblB6_Entry_Desc_55, "Tell me more...")
        '
        'lnklblB6_Entry_Desc_56
        '
        Me.lnklblB6_Entry_Desc_56.AutoSize = True
        Me.lnklblB6_Entry_Desc_56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB6_Entry_Desc_56.Location = New System.Drawing.Point(144, 145)
        Me.lnklblB6_Entry_Desc_56.Name = "lnklblB6_Entry_Desc_56"
        Me.lnklblB6_Entry_Desc_56.Size = New System.Drawing.Size(202, 15)
        Me.lnklblB6_Entry_Desc_56.TabIndex = 11
        Me.lnklblB6_Entry_Desc_56.TabStop = True
        Me.lnklblB6_Entry_Desc_56.Text = "Enter number of 2"" diameter repairs"
        Me.ttB6_Entry.SetToolTip(Me.lnklblB6_Entry_Desc_56, "Tell me more...")
        '
        'txtB6_Entry_2
        '
        Me.txtB6_Entry_2.BackColor = System.Drawing.Color.White
        Me.txtB6_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB6_Entry_2.Location = New System.Drawing.Point(511, 139)
        Me.txtB6_Entry_2.MaxLength = 3
        Me.txtB6_Entry_2.Name = "txtB6_Entry_2"
        Me.txtB6_Entry_2.Size = New System.Drawing.Size(47, 21)
        Me.txtB6_Entry_2.TabIndex = 1
        Me.ttB6_Entry.SetToolTip(Me.txtB6_Entry_2, "Press F5 to access square feet calculator")
        '
        'txtB6_Entry_Hrs2
        '
        Me.txtB6_Entry_Hrs2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB6_Entry_Hrs2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB6_Entry_Hrs2.Location = New System.Drawing.Point(601, 185)
        Me.txtB6_Entry_Hrs2.Name = "txtB6_Entry_Hrs2"
        Me.txtB6_Entry_Hrs2.ReadOnly = True
        Me.txtB6_Entry_Hrs2.Size = New System.Drawing.Size(118, 21)
        Me.txtB6_Entry_Hrs2.TabIndex = 74
        Me.txtB6_Entry_Hrs2.TabStop = False
        Me.txtB6_Entry_Hrs2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblB6_Entry_13
        '
        Me.lblB6_Entry_13.AutoSize = True
        Me.lblB6_Entry_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB6_Entry_13.Location = New System.Drawing.Point(631, 378)
        Me.lblB6_Entry_13.Name = "lblB6_Entry_13"
        Me.lblB6_Entry_13.Size = New System.Drawing.Size(98, 15)
        Me.lblB6_Entry_13.TabIndex = 256
        Me.lblB6_Entry_13.Text = "Justified Change"
        '
        'lblB6_Entry_15
        '
        Me.lblB6_Entry_15.AutoSize = True
        Me.lblB6_Entry_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB6_Entry_15.Location = New System.Drawing.Point(621, 455)
        Me.lblB6_Entry_15.Name = "lblB6_Entry_15"
        Me.lblB6_Entry_15.Size = New System.Drawing.Size(14, 15)
        Me.lblB6_Entry_15.TabIndex = 255
        Me.lblB6_Entry_15.Text = "$"
        '
        'lblB6_Entry_14
        '
        Me.lblB6_Entry_14.AutoSize = True
        Me.lblB6_Entry_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB6_Entry_14.Location = New System.Drawing.Point(719, 427)
        Me.lblB6_Entry_14.Name = "lblB6_Entry_14"
        Me.lblB6_Entry_14.Size = New System.Drawing.Size(26, 15)
        Me.lblB6_Entry_14.TabIndex = 254
        Me.lblB6_Entry_14.Text = "Hrs"
        '
        'txtB6_Entry_Ovr_Mat
        '
        Me.txtB6_Entry_Ovr_Mat.BackColor = System.Drawing.Color.White
        Me.txtB6_Entry_Ovr_Mat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB6_Entry_Ovr_Mat.ForeColor = System.Drawing.Color.Red
        Me.txtB6_Entry_Ovr_Mat.Location = New System.Drawing.Point(643, 452)
        Me.txtB6_Entry_Ovr_Mat.MaxLength = 8
        Me.txtB6_Entry_Ovr_Mat.Name = "txtB6_Entry_Ovr_Mat"
        Me.txtB6_Entry_Ovr_Mat.Size = New System.Drawing.Size(70, 21)
        Me.txtB6_Entry_Ovr_Mat.TabIndex = 5
        Me.txtB6_Entry_Ovr_Mat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB6_Entry_Ovr_Hrs
        '
        Me.txtB6_Entry_Ovr_Hrs.BackColor = System.Drawing.Color.White
        Me.txtB6_Entry_Ovr_Hrs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB6_Entry_Ovr_Hrs.ForeColor = System.Drawing.Color.Red
        Me.txtB6_Entry_Ovr_Hrs.Location = New System.Drawing.Point(643, 421)
        Me.txtB6_Entry_Ovr_Hrs.MaxLength = 7
        Me.txtB6_Entry_Ovr_Hrs.Name = "txtB6_Entry_Ovr_Hrs"
        Me.txtB6_Entry_Ovr_Hrs.Size = New System.Drawing.Size(70, 21)
        Me.txtB6_Entry_Ovr_Hrs.TabIndex = 4
        Me.txtB6_Entry_Ovr_Hrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbxB6_Entry_Cabin
        '
        Me.cbxB6_Entry_Cabin.AutoSize = True
        Me.cbxB6_Entry_Cabin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxB6_Entry_Cabin.Location = New System.Drawing.Point(511, 241)
        Me.cbxB6_Entry_Cabin.Name = "cbxB6_Entry_Cabin"
        Me.cbxB6_Entry_Cabin.Size = New System.Drawing.Size(15, 14)
        Me.cbxB6_Entry_Cabin.TabIndex = 3
        Me.cbxB6_Entry_Cabin.UseVisualStyleBackColor = True
        '
        'txtB6_Entry_Hrs3
        '
        Me.txtB6_Entry_Hrs3.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB6_Entry_Hrs3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB6_Entry_Hrs3.Location = New System.Drawing.Point(601, 237)
        Me.txtB6_Entry_Hrs3.Name = "txtB6_Entry_Hrs3"
        Me.txtB6_Entry_Hrs3.ReadOnly = True
        Me.txtB6_Entry_Hrs3.Size = New System.Drawing.Size(118, 21)
        Me.txtB6_Entry_Hrs3.TabIndex = 253
        Me.txtB6_Entry_Hrs3.TabStop = False
        Me.txtB6_Entry_Hrs3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB6_Entry_Count
        '
        Me.txtB6_Entry_Count.Location = New System.Drawing.Point(669, 554)
        Me.txtB6_Entry_Count.Name = "txtB6_Entry_Count"
        Me.txtB6_Entry_Count.ReadOnly = True
        Me.txtB6_Entry_Count.Size = New System.Drawing.Size(29, 20)
        Me.txtB6_Entry_Count.TabIndex = 259
        '
        'txtB6_Entry_Hrs4
        '
        Me.txtB6_Entry_Hrs4.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB6_Entry_Hrs4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB6_Entry_Hrs4.Location = New System.Drawing.Point(601, 139)
        Me.txtB6_Entry_Hrs4.Name = "txtB6_Entry_Hrs4"
        Me.txtB6_Entry_Hrs4.ReadOnly = True
        Me.txtB6_Entry_Hrs4.Size = New System.Drawing.Size(118, 21)
        Me.txtB6_Entry_Hrs4.TabIndex = 262
        Me.txtB6_Entry_Hrs4.TabStop = False
        Me.txtB6_Entry_Hrs4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblB6_Entry_1
        '
        Me.lblB6_Entry_1.AutoSize = True
        Me.lblB6_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB6_Entry_1.Location = New System.Drawing.Point(38, 32)
        Me.lblB6_Entry_1.Name = "lblB6_Entry_1"
        Me.lblB6_Entry_1.Size = New System.Drawing.Size(453, 30)
        Me.lblB6_Entry_1.TabIndex = 263
        Me.lblB6_Entry_1.Text = "Separate multiple fiberglass repairs up to 1 or 2 inches in diameter only" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Lar" & _
            "ger repair area's should be added separately on the fiberglass estimating page"
        '
        'frmB6_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblB6_Entry_1)
        Me.Controls.Add(Me.lnklblB6_Entry_Desc_56)
        Me.Controls.Add(Me.txtB6_Entry_Hrs4)
        Me.Controls.Add(Me.txtB6_Entry_2)
        Me.Controls.Add(Me.lnklblB6_Entry_Desc_55)
        Me.Controls.Add(Me.txtB6_Entry_Count)
        Me.Controls.Add(Me.lblB6_Entry_13)
        Me.Controls.Add(Me.lblB6_Entry_15)
        Me.Controls.Add(Me.lblB6_Entry_14)
        Me.Controls.Add(Me.txtB6_Entry_Ovr_Mat)
        Me.Controls.Add(Me.txtB6_Entry_Ovr_Hrs)
        Me.Controls.Add(Me.cbxB6_Entry_Cabin)
        Me.Controls.Add(Me.lnklblB6_Entry_Desc_38)
        Me.Controls.Add(Me.txtB6_Entry_Hrs3)
        Me.Controls.Add(Me.lnklblB6_Entry_Desc_20)
        Me.Controls.Add(Me.lnklblB6_Entry_Desc_35)
        Me.Controls.Add(Me.txtB6_Entry_Hrs2)
        Me.Controls.Add(Me.cbxB6_Entry_Bottom)
        Me.Controls.Add(Me.txtB6_Entry_Hrs1)
        Me.Controls.Add(Me.btnB6_Entry_Add)
        Me.Controls.Add(Me.lblB6_Entry_11)
        Me.Controls.Add(Me.lblB6_Entry_9)
        Me.Controls.Add(Me.txtB6_Entry_1)
        Me.Controls.Add(Me.txtB6_Entry_Desc)
        Me.Controls.Add(Me.lblB6_Entry_8)
        Me.Controls.Add(Me.lnklblB6_Entry_Back)
        Me.Controls.Add(Me.lnklblB6_Entry_Menu)
        Me.Controls.Add(Me.lblB6_Entry_Footer)
        Me.Controls.Add(Me.lnklblB6_Entry_Desc_19)
        Me.Controls.Add(Me.txtB6_Entry_MLow)
        Me.Controls.Add(Me.txtB6_Entry_Low)
        Me.Controls.Add(Me.lblB6_Entry_6)
        Me.Controls.Add(Me.btnB6_Entry_Reset)
        Me.Name = "frmB6_Entry"
        Me.Text = "Multiple Fiberglass Repairs"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnB6_Entry_Reset As System.Windows.Forms.Button
    Friend WithEvents lblB6_Entry_6 As System.Windows.Forms.Label
    Friend WithEvents txtB6_Entry_Low As System.Windows.Forms.TextBox
    Friend WithEvents txtB6_Entry_MLow As System.Windows.Forms.TextBox
    Friend WithEvents lnklblB6_Entry_Desc_19 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB6_Entry_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB6_Entry_Menu As System.Windows.Forms.LinkLabel
    Friend WithEvents lblB6_Entry_Footer As System.Windows.Forms.Label
    Friend WithEvents lblB6_Entry_8 As System.Windows.Forms.Label
    Friend WithEvents txtB6_Entry_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtB6_Entry_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblB6_Entry_9 As System.Windows.Forms.Label
    Friend WithEvents lblB6_Entry_11 As System.Windows.Forms.Label
    Friend WithEvents btnB6_Entry_Add As System.Windows.Forms.Button
    Friend WithEvents txtB6_Entry_Hrs1 As System.Windows.Forms.TextBox
    Friend WithEvents ttB6_Entry As System.Windows.Forms.ToolTip
    Friend WithEvents txtB6_Entry_Hrs2 As System.Windows.Forms.TextBox
    Friend WithEvents cbxB6_Entry_Bottom As System.Windows.Forms.CheckBox
    Friend WithEvents lnklblB6_Entry_Desc_35 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB6_Entry_Desc_20 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblB6_Entry_13 As System.Windows.Forms.Label
    Friend WithEvents lblB6_Entry_15 As System.Windows.Forms.Label
    Friend WithEvents lblB6_Entry_14 As System.Windows.Forms.Label
    Friend WithEvents txtB6_Entry_Ovr_Mat As System.Windows.Forms.TextBox
    Friend WithEvents txtB6_Entry_Ovr_Hrs As System.Windows.Forms.TextBox
    Friend WithEvents cbxB6_Entry_Cabin As System.Windows.Forms.CheckBox
    Friend WithEvents lnklblB6_Entry_Desc_38 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtB6_Entry_Hrs3 As System.Windows.Forms.TextBox
    Friend WithEvents txtB6_Entry_Count As System.Windows.Forms.TextBox
    Friend WithEvents lnklblB6_Entry_Desc_55 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB6_Entry_Desc_56 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtB6_Entry_Hrs4 As System.Windows.Forms.TextBox
    Friend WithEvents txtB6_Entry_2 As System.Windows.Forms.TextBox
    Friend WithEvents lblB6_Entry_1 As System.Windows.Forms.Label
End Class
