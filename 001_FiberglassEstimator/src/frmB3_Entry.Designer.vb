<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmB3_Entry
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmB3_Entry))
        Me.ttB3_Entry = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnklblB3_Entry_Desc_100 = New System.Windows.Forms.LinkLabel
        Me.lnklblB3_Entry_Desc_35 = New System.Windows.Forms.LinkLabel
        Me.cbxB3_Entry_Bottom = New System.Windows.Forms.CheckBox
        Me.lnklblB3_Entry_Back = New System.Windows.Forms.LinkLabel
        Me.lnklblB3_Entry_Menu = New System.Windows.Forms.LinkLabel
        Me.lnklblB3_Entry_Desc_19 = New System.Windows.Forms.LinkLabel
        Me.lnklblB3_Entry_Desc_29 = New System.Windows.Forms.LinkLabel
        Me.cbxB3_Entry_Cabin = New System.Windows.Forms.CheckBox
        Me.lnklblB3_Entry_Desc_38 = New System.Windows.Forms.LinkLabel
        Me.txtB3_Entry_1 = New System.Windows.Forms.TextBox
        Me.txtB3_Entry_Hrs2 = New System.Windows.Forms.TextBox
        Me.lblB3_Entry_3 = New System.Windows.Forms.Label
        Me.txtB3_Entry_Hrs1 = New System.Windows.Forms.TextBox
        Me.lblB3_Entry_SqFt = New System.Windows.Forms.Label
        Me.btnB3_Entry_Add = New System.Windows.Forms.Button
        Me.lblB3_Entry_11 = New System.Windows.Forms.Label
        Me.lblB3_Entry_9 = New System.Windows.Forms.Label
        Me.txtB3_Entry_Desc = New System.Windows.Forms.TextBox
        Me.lblB3_Entry_8 = New System.Windows.Forms.Label
        Me.lblB3_Entry_Footer = New System.Windows.Forms.Label
        Me.txtB3_Entry_MLow = New System.Windows.Forms.TextBox
        Me.txtB3_Entry_Low = New System.Windows.Forms.TextBox
        Me.lblB3_Entry_6 = New System.Windows.Forms.Label
        Me.btnB3_Entry_Reset = New System.Windows.Forms.Button
        Me.lblB3_Entry_2 = New System.Windows.Forms.Label
        Me.lblB3_Entry_7 = New System.Windows.Forms.Label
        Me.lblB3_Entry_1 = New System.Windows.Forms.Label
        Me.lblB3_Entry_5 = New System.Windows.Forms.Label
        Me.lblB3_Entry_4 = New System.Windows.Forms.Label
        Me.txtB3_Entry_Ovr_Mat = New System.Windows.Forms.TextBox
        Me.txtB3_Entry_Ovr_Hrs = New System.Windows.Forms.TextBox
        Me.txtB3_Entry_Hrs3 = New System.Windows.Forms.TextBox
        Me.txtB3_Entry_Count = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'lnklblB3_Entry_Desc_100
        '
        Me.lnklblB3_Entry_Desc_100.AutoSize = True
        Me.lnklblB3_Entry_Desc_100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB3_Entry_Desc_100.Location = New System.Drawing.Point(38, 92)
        Me.lnklblB3_Entry_Desc_100.Name = "lnklblB3_Entry_Desc_100"
        Me.lnklblB3_Entry_Desc_100.Size = New System.Drawing.Size(84, 15)
        Me.lnklblB3_Entry_Desc_100.TabIndex = 7
        Me.lnklblB3_Entry_Desc_100.TabStop = True
        Me.lnklblB3_Entry_Desc_100.Text = "Sand and Buff"
        Me.ttB3_Entry.SetToolTip(Me.lnklblB3_Entry_Desc_100, "Tell me more...")
        '
        'lnklblB3_Entry_Desc_35
        '
        Me.lnklblB3_Entry_Desc_35.AutoSize = True
        Me.lnklblB3_Entry_Desc_35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB3_Entry_Desc_35.Location = New System.Drawing.Point(38, 143)
        Me.lnklblB3_Entry_Desc_35.Name = "lnklblB3_Entry_Desc_35"
        Me.lnklblB3_Entry_Desc_35.Size = New System.Drawing.Size(99, 15)
        Me.lnklblB3_Entry_Desc_35.TabIndex = 9
        Me.lnklblB3_Entry_Desc_35.TabStop = True
        Me.lnklblB3_Entry_Desc_35.Text = "Boat Hull Bottom"
        Me.ttB3_Entry.SetToolTip(Me.lnklblB3_Entry_Desc_35, "Tell me more...")
        '
        'cbxB3_Entry_Bottom
        '
        Me.cbxB3_Entry_Bottom.AutoSize = True
        Me.cbxB3_Entry_Bottom.Location = New System.Drawing.Point(512, 142)
        Me.cbxB3_Entry_Bottom.Name = "cbxB3_Entry_Bottom"
        Me.cbxB3_Entry_Bottom.Size = New System.Drawing.Size(15, 14)
        Me.cbxB3_Entry_Bottom.TabIndex = 1
        Me.ttB3_Entry.SetToolTip(Me.cbxB3_Entry_Bottom, "Click if Boat Hull Bottom")
        Me.cbxB3_Entry_Bottom.UseVisualStyleBackColor = True
        '
        'lnklblB3_Entry_Back
        '
        Me.lnklblB3_Entry_Back.AutoSize = True
        Me.lnklblB3_Entry_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB3_Entry_Back.Image = My.Resources.Resources.Navigation_Arrow_Back
        Me.lnklblB3_Entry_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblB3_Entry_Back.Location = New System.Drawing.Point(12, 606)
        Me.lnklblB3_Entry_Back.Name = "lnklblB3_Entry_Back"
        Me.lnklblB3_Entry_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblB3_Entry_Back.TabIndex = 13
        Me.lnklblB3_Entry_Back.TabStop = True
        Me.lnklblB3_Entry_Back.Text = "      "
        Me.ttB3_Entry.SetToolTip(Me.lnklblB3_Entry_Back, "Back")
        '
        'lnklblB3_Entry_Menu
        '
        Me.lnklblB3_Entry_Menu.AutoSize = True
        Me.lnklblB3_Entry_Menu.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB3_Entry_Menu.Image = My.Resources.Resources.Menu
        Me.lnklblB3_Entry_Menu.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblB3_Entry_Menu.Location = New System.Drawing.Point(696, 595)
        Me.lnklblB3_Entry_Menu.Name = "lnklblB3_Entry_Menu"
        Me.lnklblB3_Entry_Menu.Size = New System.Drawing.Size(44, 37)
        Me.lnklblB3_Entry_Menu.TabIndex = 14
        Me.lnklblB3_Entry_Menu.TabStop = True
        Me.lnklblB3_Entry_Menu.Text = "   "
        Me.ttB3_Entry.SetToolTip(Me.lnklblB3_Entry_Menu, "Menu")
        '
        'lnklblB3_Entry_Desc_19
        '
        Me.lnklblB3_Entry_Desc_19.AutoSize = True
        Me.lnklblB3_Entry_Desc_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB3_Entry_Desc_19.Location = New System.Drawing.Point(325, 443)
        Me.lnklblB3_Entry_Desc_19.Name = "lnklblB3_Entry_Desc_19"
        Me.lnklblB3_Entry_Desc_19.Size = New System.Drawing.Size(58, 15)
        Me.lnklblB3_Entry_Desc_19.TabIndex = 11
        Me.lnklblB3_Entry_Desc_19.TabStop = True
        Me.lnklblB3_Entry_Desc_19.Text = "Materials"
        Me.ttB3_Entry.SetToolTip(Me.lnklblB3_Entry_Desc_19, "Tell me more...")
        '
        'lnklblB3_Entry_Desc_29
        '
        Me.lnklblB3_Entry_Desc_29.AutoSize = True
        Me.lnklblB3_Entry_Desc_29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB3_Entry_Desc_29.Location = New System.Drawing.Point(38, 107)
        Me.lnklblB3_Entry_Desc_29.Name = "lnklblB3_Entry_Desc_29"
        Me.lnklblB3_Entry_Desc_29.Size = New System.Drawing.Size(102, 15)
        Me.lnklblB3_Entry_Desc_29.TabIndex = 8
        Me.lnklblB3_Entry_Desc_29.TabStop = True
        Me.lnklblB3_Entry_Desc_29.Text = "Determine Sq. Ft."
        Me.ttB3_Entry.SetToolTip(Me.lnklblB3_Entry_Desc_29, "How to measure")
        '
        'cbxB3_Entry_Cabin
        '
        Me.cbxB3_Entry_Cabin.AutoSize = True
        Me.cbxB3_Entry_Cabin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxB3_Entry_Cabin.Location = New System.Drawing.Point(512, 189)
        Me.cbxB3_Entry_Cabin.Name = "cbxB3_Entry_Cabin"
        Me.cbxB3_Entry_Cabin.Size = New System.Drawing.Size(15, 14)
        Me.cbxB3_Entry_Cabin.TabIndex = 2
        Me.ttB3_Entry.SetToolTip(Me.cbxB3_Entry_Cabin, "Click if repair is insde the cockpit or cabin")
        Me.cbxB3_Entry_Cabin.UseVisualStyleBackColor = True
        '
        'lnklblB3_Entry_Desc_38
        '
        Me.lnklblB3_Entry_Desc_38.AutoSize = True
        Me.lnklblB3_Entry_Desc_38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB3_Entry_Desc_38.Location = New System.Drawing.Point(38, 188)
        Me.lnklblB3_Entry_Desc_38.Name = "lnklblB3_Entry_Desc_38"
        Me.lnklblB3_Entry_Desc_38.Size = New System.Drawing.Size(132, 15)
        Me.lnklblB3_Entry_Desc_38.TabIndex = 10
        Me.lnklblB3_Entry_Desc_38.TabStop = True
        Me.lnklblB3_Entry_Desc_38.Text = "Inside Cockpit or Cabin"
        Me.ttB3_Entry.SetToolTip(Me.lnklblB3_Entry_Desc_38, "Tell me more...")
        '
        'txtB3_Entry_1
        '
        Me.txtB3_Entry_1.BackColor = System.Drawing.Color.White
        Me.txtB3_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB3_Entry_1.Location = New System.Drawing.Point(512, 89)
        Me.txtB3_Entry_1.MaxLength = 8
        Me.txtB3_Entry_1.Name = "txtB3_Entry_1"
        Me.txtB3_Entry_1.Size = New System.Drawing.Size(70, 21)
        Me.txtB3_Entry_1.TabIndex = 0
        Me.ttB3_Entry.SetToolTip(Me.txtB3_Entry_1, "Press F5 to access square feet calculator")
        '
        'txtB3_Entry_Hrs2
        '
        Me.txtB3_Entry_Hrs2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB3_Entry_Hrs2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB3_Entry_Hrs2.Location = New System.Drawing.Point(601, 137)
        Me.txtB3_Entry_Hrs2.Name = "txtB3_Entry_Hrs2"
        Me.txtB3_Entry_Hrs2.ReadOnly = True
        Me.txtB3_Entry_Hrs2.Size = New System.Drawing.Size(118, 21)
        Me.txtB3_Entry_Hrs2.TabIndex = 107
        Me.txtB3_Entry_Hrs2.TabStop = False
        Me.txtB3_Entry_Hrs2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblB3_Entry_3
        '
        Me.lblB3_Entry_3.AutoSize = True
        Me.lblB3_Entry_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB3_Entry_3.Location = New System.Drawing.Point(12, 8)
        Me.lblB3_Entry_3.Name = "lblB3_Entry_3"
        Me.lblB3_Entry_3.Size = New System.Drawing.Size(617, 45)
        Me.lblB3_Entry_3.TabIndex = 106
        Me.lblB3_Entry_3.Text = resources.GetString("lblB3_Entry_3.Text")
        '
        'txtB3_Entry_Hrs1
        '
        Me.txtB3_Entry_Hrs1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB3_Entry_Hrs1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB3_Entry_Hrs1.Location = New System.Drawing.Point(601, 89)
        Me.txtB3_Entry_Hrs1.Name = "txtB3_Entry_Hrs1"
        Me.txtB3_Entry_Hrs1.ReadOnly = True
        Me.txtB3_Entry_Hrs1.Size = New System.Drawing.Size(118, 21)
        Me.txtB3_Entry_Hrs1.TabIndex = 105
        Me.txtB3_Entry_Hrs1.TabStop = False
        Me.txtB3_Entry_Hrs1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblB3_Entry_SqFt
        '
        Me.lblB3_Entry_SqFt.AutoSize = True
        Me.lblB3_Entry_SqFt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB3_Entry_SqFt.Location = New System.Drawing.Point(508, 59)
        Me.lblB3_Entry_SqFt.Name = "lblB3_Entry_SqFt"
        Me.lblB3_Entry_SqFt.Size = New System.Drawing.Size(74, 15)
        Me.lblB3_Entry_SqFt.TabIndex = 104
        Me.lblB3_Entry_SqFt.Text = "Square Feet"
        '
        'btnB3_Entry_Add
        '
        Me.btnB3_Entry_Add.Enabled = False
        Me.btnB3_Entry_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnB3_Entry_Add.Location = New System.Drawing.Point(669, 499)
        Me.btnB3_Entry_Add.Name = "btnB3_Entry_Add"
        Me.btnB3_Entry_Add.Size = New System.Drawing.Size(44, 24)
        Me.btnB3_Entry_Add.TabIndex = 6
        Me.btnB3_Entry_Add.Text = "ADD"
        Me.btnB3_Entry_Add.UseVisualStyleBackColor = True
        '
        'lblB3_Entry_11
        '
        Me.lblB3_Entry_11.AutoSize = True
        Me.lblB3_Entry_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB3_Entry_11.Location = New System.Drawing.Point(474, 443)
        Me.lblB3_Entry_11.Name = "lblB3_Entry_11"
        Me.lblB3_Entry_11.Size = New System.Drawing.Size(14, 15)
        Me.lblB3_Entry_11.TabIndex = 102
        Me.lblB3_Entry_11.Text = "$"
        '
        'lblB3_Entry_9
        '
        Me.lblB3_Entry_9.AutoSize = True
        Me.lblB3_Entry_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB3_Entry_9.Location = New System.Drawing.Point(572, 415)
        Me.lblB3_Entry_9.Name = "lblB3_Entry_9"
        Me.lblB3_Entry_9.Size = New System.Drawing.Size(26, 15)
        Me.lblB3_Entry_9.TabIndex = 100
        Me.lblB3_Entry_9.Text = "Hrs"
        '
        'txtB3_Entry_Desc
        '
        Me.txtB3_Entry_Desc.BackColor = System.Drawing.Color.White
        Me.txtB3_Entry_Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB3_Entry_Desc.Location = New System.Drawing.Point(408, 499)
        Me.txtB3_Entry_Desc.MaxLength = 120
        Me.txtB3_Entry_Desc.Multiline = True
        Me.txtB3_Entry_Desc.Name = "txtB3_Entry_Desc"
        Me.txtB3_Entry_Desc.Size = New System.Drawing.Size(234, 75)
        Me.txtB3_Entry_Desc.TabIndex = 5
        '
        'lblB3_Entry_8
        '
        Me.lblB3_Entry_8.AutoSize = True
        Me.lblB3_Entry_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB3_Entry_8.Location = New System.Drawing.Point(134, 499)
        Me.lblB3_Entry_8.Name = "lblB3_Entry_8"
        Me.lblB3_Entry_8.Size = New System.Drawing.Size(259, 75)
        Me.lblB3_Entry_8.TabIndex = 99
        Me.lblB3_Entry_8.Text = resources.GetString("lblB3_Entry_8.Text")
        '
        'lblB3_Entry_Footer
        '
        Me.lblB3_Entry_Footer.AutoSize = True
        Me.lblB3_Entry_Footer.Location = New System.Drawing.Point(126, 606)
        Me.lblB3_Entry_Footer.Name = "lblB3_Entry_Footer"
        Me.lblB3_Entry_Footer.Size = New System.Drawing.Size(34, 13)
        Me.lblB3_Entry_Footer.TabIndex = 98
        Me.lblB3_Entry_Footer.Text = "footer"
        '
        'txtB3_Entry_MLow
        '
        Me.txtB3_Entry_MLow.BackColor = System.Drawing.Color.White
        Me.txtB3_Entry_MLow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB3_Entry_MLow.Location = New System.Drawing.Point(496, 440)
        Me.txtB3_Entry_MLow.Name = "txtB3_Entry_MLow"
        Me.txtB3_Entry_MLow.ReadOnly = True
        Me.txtB3_Entry_MLow.Size = New System.Drawing.Size(70, 21)
        Me.txtB3_Entry_MLow.TabIndex = 96
        Me.txtB3_Entry_MLow.TabStop = False
        Me.txtB3_Entry_MLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB3_Entry_Low
        '
        Me.txtB3_Entry_Low.BackColor = System.Drawing.Color.White
        Me.txtB3_Entry_Low.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB3_Entry_Low.Location = New System.Drawing.Point(496, 409)
        Me.txtB3_Entry_Low.Name = "txtB3_Entry_Low"
        Me.txtB3_Entry_Low.ReadOnly = True
        Me.txtB3_Entry_Low.Size = New System.Drawing.Size(70, 21)
        Me.txtB3_Entry_Low.TabIndex = 94
        Me.txtB3_Entry_Low.TabStop = False
        Me.txtB3_Entry_Low.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblB3_Entry_6
        '
        Me.lblB3_Entry_6.AutoSize = True
        Me.lblB3_Entry_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB3_Entry_6.Location = New System.Drawing.Point(325, 412)
        Me.lblB3_Entry_6.Name = "lblB3_Entry_6"
        Me.lblB3_Entry_6.Size = New System.Drawing.Size(84, 15)
        Me.lblB3_Entry_6.TabIndex = 93
        Me.lblB3_Entry_6.Text = "Sand and Buff"
        '
        'btnB3_Entry_Reset
        '
        Me.btnB3_Entry_Reset.Location = New System.Drawing.Point(12, 517)
        Me.btnB3_Entry_Reset.Name = "btnB3_Entry_Reset"
        Me.btnB3_Entry_Reset.Size = New System.Drawing.Size(70, 29)
        Me.btnB3_Entry_Reset.TabIndex = 12
        Me.btnB3_Entry_Reset.Text = "Reset"
        Me.btnB3_Entry_Reset.UseVisualStyleBackColor = True
        '
        'lblB3_Entry_2
        '
        Me.lblB3_Entry_2.AutoSize = True
        Me.lblB3_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB3_Entry_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblB3_Entry_2.Location = New System.Drawing.Point(144, 107)
        Me.lblB3_Entry_2.Name = "lblB3_Entry_2"
        Me.lblB3_Entry_2.Size = New System.Drawing.Size(315, 15)
        Me.lblB3_Entry_2.TabIndex = 82
        Me.lblB3_Entry_2.Text = "(exact measurement including 4"" surrounding scratches)"
        '
        'lblB3_Entry_7
        '
        Me.lblB3_Entry_7.AutoSize = True
        Me.lblB3_Entry_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB3_Entry_7.ForeColor = System.Drawing.Color.Green
        Me.lblB3_Entry_7.Location = New System.Drawing.Point(598, 44)
        Me.lblB3_Entry_7.Name = "lblB3_Entry_7"
        Me.lblB3_Entry_7.Size = New System.Drawing.Size(146, 30)
        Me.lblB3_Entry_7.TabIndex = 127
        Me.lblB3_Entry_7.Text = "Press F5 to access " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "square feet calculator"
        Me.lblB3_Entry_7.Visible = False
        '
        'lblB3_Entry_1
        '
        Me.lblB3_Entry_1.AutoSize = True
        Me.lblB3_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB3_Entry_1.Location = New System.Drawing.Point(630, 391)
        Me.lblB3_Entry_1.Name = "lblB3_Entry_1"
        Me.lblB3_Entry_1.Size = New System.Drawing.Size(98, 15)
        Me.lblB3_Entry_1.TabIndex = 235
        Me.lblB3_Entry_1.Text = "Justified Change"
        '
        'lblB3_Entry_5
        '
        Me.lblB3_Entry_5.AutoSize = True
        Me.lblB3_Entry_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB3_Entry_5.Location = New System.Drawing.Point(621, 443)
        Me.lblB3_Entry_5.Name = "lblB3_Entry_5"
        Me.lblB3_Entry_5.Size = New System.Drawing.Size(14, 15)
        Me.lblB3_Entry_5.TabIndex = 234
        Me.lblB3_Entry_5.Text = "$"
        '
        'lblB3_Entry_4
        '
        Me.lblB3_Entry_4.AutoSize = True
        Me.lblB3_Entry_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB3_Entry_4.Location = New System.Drawing.Point(719, 415)
        Me.lblB3_Entry_4.Name = "lblB3_Entry_4"
        Me.lblB3_Entry_4.Size = New System.Drawing.Size(26, 15)
        Me.lblB3_Entry_4.TabIndex = 233
        Me.lblB3_Entry_4.Text = "Hrs"
        '
        'txtB3_Entry_Ovr_Mat
        '
        Me.txtB3_Entry_Ovr_Mat.BackColor = System.Drawing.Color.White
        Me.txtB3_Entry_Ovr_Mat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB3_Entry_Ovr_Mat.ForeColor = System.Drawing.Color.Red
        Me.txtB3_Entry_Ovr_Mat.Location = New System.Drawing.Point(643, 440)
        Me.txtB3_Entry_Ovr_Mat.MaxLength = 8
        Me.txtB3_Entry_Ovr_Mat.Name = "txtB3_Entry_Ovr_Mat"
        Me.txtB3_Entry_Ovr_Mat.Size = New System.Drawing.Size(70, 21)
        Me.txtB3_Entry_Ovr_Mat.TabIndex = 4
        Me.txtB3_Entry_Ovr_Mat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB3_Entry_Ovr_Hrs
        '
        Me.txtB3_Entry_Ovr_Hrs.BackColor = System.Drawing.Color.White
        Me.txtB3_Entry_Ovr_Hrs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB3_Entry_Ovr_Hrs.ForeColor = System.Drawing.Color.Red
        Me.txtB3_Entry_Ovr_Hrs.Location = New System.Drawing.Point(643, 409)
        Me.txtB3_Entry_Ovr_Hrs.MaxLength = 7
        Me.txtB3_Entry_Ovr_Hrs.Name = "txtB3_Entry_Ovr_Hrs"
        Me.txtB3_Entry_Ovr_Hrs.Size = New System.Drawing.Size(70, 21)
        Me.txtB3_Entry_Ovr_Hrs.TabIndex = 3
        Me.txtB3_Entry_Ovr_Hrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB3_Entry_Hrs3
        '
        Me.txtB3_Entry_Hrs3.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtB3_Entry_Hrs3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB3_Entry_Hrs3.Location = New System.Drawing.Point(601, 185)
        Me.txtB3_Entry_Hrs3.Name = "txtB3_Entry_Hrs3"
        Me.txtB3_Entry_Hrs3.ReadOnly = True
        Me.txtB3_Entry_Hrs3.Size = New System.Drawing.Size(118, 21)
        Me.txtB3_Entry_Hrs3.TabIndex = 232
        Me.txtB3_Entry_Hrs3.TabStop = False
        Me.txtB3_Entry_Hrs3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB3_Entry_Count
        '
        Me.txtB3_Entry_Count.Location = New System.Drawing.Point(669, 554)
        Me.txtB3_Entry_Count.Name = "txtB3_Entry_Count"
        Me.txtB3_Entry_Count.ReadOnly = True
        Me.txtB3_Entry_Count.Size = New System.Drawing.Size(29, 20)
        Me.txtB3_Entry_Count.TabIndex = 249
        '
        'frmB3_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtB3_Entry_Count)
        Me.Controls.Add(Me.lblB3_Entry_1)
        Me.Controls.Add(Me.lblB3_Entry_5)
        Me.Controls.Add(Me.lblB3_Entry_4)
        Me.Controls.Add(Me.txtB3_Entry_Ovr_Mat)
        Me.Controls.Add(Me.txtB3_Entry_Ovr_Hrs)
        Me.Controls.Add(Me.cbxB3_Entry_Cabin)
        Me.Controls.Add(Me.lnklblB3_Entry_Desc_38)
        Me.Controls.Add(Me.txtB3_Entry_Hrs3)
        Me.Controls.Add(Me.lblB3_Entry_7)
        Me.Controls.Add(Me.lnklblB3_Entry_Desc_100)
        Me.Controls.Add(Me.lnklblB3_Entry_Desc_35)
        Me.Controls.Add(Me.txtB3_Entry_Hrs2)
        Me.Controls.Add(Me.cbxB3_Entry_Bottom)
        Me.Controls.Add(Me.lblB3_Entry_3)
        Me.Controls.Add(Me.txtB3_Entry_Hrs1)
        Me.Controls.Add(Me.lblB3_Entry_SqFt)
        Me.Controls.Add(Me.btnB3_Entry_Add)
        Me.Controls.Add(Me.lblB3_Entry_11)
        Me.Controls.Add(Me.lblB3_Entry_9)
        Me.Controls.Add(Me.txtB3_Entry_1)
        Me.Controls.Add(Me.txtB3_Entry_Desc)
        Me.Controls.Add(Me.lblB3_Entry_8)
        Me.Controls.Add(Me.lnklblB3_Entry_Back)
        Me.Controls.Add(Me.lnklblB3_Entry_Menu)
        Me.Controls.Add(Me.lblB3_Entry_Footer)
        Me.Controls.Add(Me.lnklblB3_Entry_Desc_19)
        Me.Controls.Add(Me.txtB3_Entry_MLow)
        Me.Controls.Add(Me.txtB3_Entry_Low)
        Me.Controls.Add(Me.lblB3_Entry_6)
        Me.Controls.Add(Me.btnB3_Entry_Reset)
        Me.Controls.Add(Me.lnklblB3_Entry_Desc_29)
        Me.Controls.Add(Me.lblB3_Entry_2)
        Me.Name = "frmB3_Entry"
        Me.Text = "Sand & Buff"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ttB3_Entry As System.Windows.Forms.ToolTip
    Friend WithEvents lnklblB3_Entry_Desc_100 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB3_Entry_Desc_35 As System.Windows.Forms.LinkLabel
    Friend WithEvents cbxB3_Entry_Bottom As System.Windows.Forms.CheckBox
    Friend WithEvents lnklblB3_Entry_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB3_Entry_Menu As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB3_Entry_Desc_19 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB3_Entry_Desc_29 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtB3_Entry_Hrs2 As System.Windows.Forms.TextBox
    Friend WithEvents lblB3_Entry_3 As System.Windows.Forms.Label
    Friend WithEvents txtB3_Entry_Hrs1 As System.Windows.Forms.TextBox
    Friend WithEvents lblB3_Entry_SqFt As System.Windows.Forms.Label
    Friend WithEvents btnB3_Entry_Add As System.Windows.Forms.Button
    Friend WithEvents lblB3_Entry_11 As System.Windows.Forms.Label
    Friend WithEvents lblB3_Entry_9 As System.Windows.Forms.Label
    Friend WithEvents txtB3_Entry_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtB3_Entry_Desc As System.Windows.Forms.TextBox
    Friend WithEvents lblB3_Entry_8 As System.Windows.Forms.Label
    Friend WithEvents lblB3_Entry_Footer As System.Windows.Forms.Label
    Friend WithEvents txtB3_Entry_MLow As System.Windows.Forms.TextBox
    Friend WithEvents txtB3_Entry_Low As System.Windows.Forms.TextBox
    Friend WithEvents lblB3_Entry_6 As System.Windows.Forms.Label
    Friend WithEvents btnB3_Entry_Reset As System.Windows.Forms.Button
    Friend WithEvents lblB3_Entry_2 As System.Windows.Forms.Label
    Friend WithEvents lblB3_Entry_7 As System.Windows.Forms.Label
    Friend WithEvents lblB3_Entry_1 As System.Windows.Forms.Label
    Friend WithEvents lblB3_Entry_5 As System.Windows.Forms.Label
    Friend WithEvents lblB3_Entry_4 As System.Windows.Forms.Label
    Friend WithEvents txtB3_Entry_Ovr_Mat As System.Windows.Forms.TextBox
    Friend WithEvents txtB3_Entry_Ovr_Hrs As System.Windows.Forms.TextBox
    Friend WithEvents cbxB3_Entry_Cabin As System.Windows.Forms.CheckBox
    Friend WithEvents lnklblB3_Entry_Desc_38 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtB3_Entry_Hrs3 As System.Windows.Forms.TextBox
    Friend WithEvents txtB3_Entry_Count As System.Windows.Forms.TextBox
End Class
