<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmG1_Entry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmG1_Entry))
        Me.lblG1_Entry_2 = New System.Windows.Forms.Label
        Me.btnG1_Entry_Reset = New System.Windows.Forms.Button
        Me.lblG1_Entry_4 = New System.Windows.Forms.Label
        Me.lblG1_Entry_5 = New System.Windows.Forms.Label
        Me.lblG1_Entry_6 = New System.Windows.Forms.Label
        Me.txtG1_Entry_Low = New System.Windows.Forms.TextBox
        Me.txtG1_Entry_High = New System.Windows.Forms.TextBox
        Me.txtG1_Entry_MLow = New System.Windows.Forms.TextBox
        Me.txtG1_Entry_MHigh = New System.Windows.Forms.TextBox
        Me.lnklblG1_Entry_Desc_49 = New System.Windows.Forms.LinkLabel
        Me.lnklblG1_Entry_Back = New System.Windows.Forms.LinkLabel
        Me.lnklblG1_Entry_Menu = New System.Windows.Forms.LinkLabel
        Me.lblG1_Entry_Footer = New System.Windows.Forms.Label
        Me.lblG1_Entry_8 = New System.Windows.Forms.Label
        Me.txtG1_Entry_Desc = New System.Windows.Forms.TextBox
        Me.txtG1_Entry_1 = New System.Windows.Forms.TextBox
        Me.lblG1_Entry_9 = New System.Windows.Forms.Label
        Me.lblG1_Entry_10 = New System.Windows.Forms.Label
        Me.lblG1_Entry_11 = New System.Windows.Forms.Label
        Me.lblG1_Entry_12 = New System.Windows.Forms.Label
        Me.btnG1_Entry_Add = New System.Windows.Forms.Button
        Me.lblG1_Entry_SqFt = New System.Windows.Forms.Label
        Me.txtG1_Entry_Hrs1 = New System.Windows.Forms.TextBox
        Me.lblG1_Entry_16 = New System.Windows.Forms.Label
        Me.ttG1_Entry = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnklblG1_Entry_Desc_35 = New System.Windows.Forms.LinkLabel
        Me.lnklblG1_Entry_Desc_33 = New System.Windows.Forms.LinkLabel
        Me.lnklblG1_Entry_Desc_48 = New System.Windows.Forms.LinkLabel
        Me.cbxG1_Entry_Bottom = New System.Windows.Forms.CheckBox
        Me.lnklblG1_Entry_Desc_38 = New System.Windows.Forms.LinkLabel
        Me.txtG1_Entry_Hrs2 = New System.Windows.Forms.TextBox
        Me.lblG1_Entry_7 = New System.Windows.Forms.Label
        Me.lblG1_Entry_3 = New System.Windows.Forms.Label
        Me.cbxG1_Entry_High = New System.Windows.Forms.CheckBox
        Me.cbxG1_Entry_Average = New System.Windows.Forms.CheckBox
        Me.lblG1_Entry_13 = New System.Windows.Forms.Label
        Me.lblG1_Entry_15 = New System.Windows.Forms.Label
        Me.lblG1_Entry_14 = New System.Windows.Forms.Label
        Me.txtG1_Entry_Ovr_Mat = New System.Windows.Forms.TextBox
        Me.txtG1_Entry_Ovr_Hrs = New System.Windows.Forms.TextBox
        Me.cbxG1_Entry_Cabin = New System.Windows.Forms.CheckBox
        Me.txtG1_Entry_Hrs3 = New System.Windows.Forms.TextBox
        Me.txtG1_Entry_Count = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'lblG1_Entry_2
        '
        Me.lblG1_Entry_2.AutoSize = True
        Me.lblG1_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG1_Entry_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblG1_Entry_2.Location = New System.Drawing.Point(175, 92)
        Me.lblG1_Entry_2.Name = "lblG1_Entry_2"
        Me.lblG1_Entry_2.Size = New System.Drawing.Size(295, 15)
        Me.lblG1_Entry_2.TabIndex = 1
        Me.lblG1_Entry_2.Text = "(exact measurement including 1"" surrounding repair)"
        '
        'btnG1_Entry_Reset
        '
        Me.btnG1_Entry_Reset.Location = New System.Drawing.Point(12, 517)
        Me.btnG1_Entry_Reset.Name = "btnG1_Entry_Reset"
        Me.btnG1_Entry_Reset.Size = New System.Drawing.Size(70, 29)
        Me.btnG1_Entry_Reset.TabIndex = 14
        Me.btnG1_Entry_Reset.Text = "Reset"
        Me.btnG1_Entry_Reset.UseVisualStyleBackColor = True
        '
        'lblG1_Entry_4
        '
        Me.lblG1_Entry_4.AutoSize = True
        Me.lblG1_Entry_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG1_Entry_4.Location = New System.Drawing.Point(395, 380)
        Me.lblG1_Entry_4.Name = "lblG1_Entry_4"
        Me.lblG1_Entry_4.Size = New System.Drawing.Size(85, 15)
        Me.lblG1_Entry_4.TabIndex = 8
        Me.lblG1_Entry_4.Text = "Less Complex"
        '
        'lblG1_Entry_5
        '
        Me.lblG1_Entry_5.AutoSize = True
        Me.lblG1_Entry_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG1_Entry_5.Location = New System.Drawing.Point(508, 380)
        Me.lblG1_Entry_5.Name = "lblG1_Entry_5"
        Me.lblG1_Entry_5.Size = New System.Drawing.Size(88, 15)
        Me.lblG1_Entry_5.TabIndex = 9
        Me.lblG1_Entry_5.Text = "More Complex"
        '
        'lblG1_Entry_6
        '
        Me.lblG1_Entry_6.AutoSize = True
        Me.lblG1_Entry_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG1_Entry_6.Location = New System.Drawing.Point(229, 424)
        Me.lblG1_Entry_6.Name = "lblG1_Entry_6"
        Me.lblG1_Entry_6.Size = New System.Drawing.Size(139, 15)
        Me.lblG1_Entry_6.TabIndex = 10
        Me.lblG1_Entry_6.Text = "Bump, fill and straighten"
        '
        'txtG1_Entry_Low
        '
        Me.txtG1_Entry_Low.BackColor = System.Drawing.Color.White
        Me.txtG1_Entry_Low.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG1_Entry_Low.Location = New System.Drawing.Point(400, 421)
        Me.txtG1_Entry_Low.Name = "txtG1_Entry_Low"
        Me.txtG1_Entry_Low.ReadOnly = True
        Me.txtG1_Entry_Low.Size = New System.Drawing.Size(70, 21)
        Me.txtG1_Entry_Low.TabIndex = 12
        Me.txtG1_Entry_Low.TabStop = False
        Me.txtG1_Entry_Low.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtG1_Entry_High
        '
        Me.txtG1_Entry_High.BackColor = System.Drawing.Color.White
        Me.txtG1_Entry_High.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG1_Entry_High.Location = New System.Drawing.Point(512, 421)
        Me.txtG1_Entry_High.Name = "txtG1_Entry_High"
        Me.txtG1_Entry_High.ReadOnly = True
        Me.txtG1_Entry_High.Size = New System.Drawing.Size(70, 21)
        Me.txtG1_Entry_High.TabIndex = 13
        Me.txtG1_Entry_High.TabStop = False
        Me.txtG1_Entry_High.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtG1_Entry_MLow
        '
        Me.txtG1_Entry_MLow.BackColor = System.Drawing.Color.White
        Me.txtG1_Entry_MLow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG1_Entry_MLow.Location = New System.Drawing.Point(400, 452)
        Me.txtG1_Entry_MLow.Name = "txtG1_Entry_MLow"
        Me.txtG1_Entry_MLow.ReadOnly = True
        Me.txtG1_Entry_MLow.Size = New System.Drawing.Size(70, 21)
        Me.txtG1_Entry_MLow.TabIndex = 15
        Me.txtG1_Entry_MLow.TabStop = False
        Me.txtG1_Entry_MLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtG1_Entry_MHigh
        '
        Me.txtG1_Entry_MHigh.BackColor = System.Drawing.Color.White
        Me.txtG1_Entry_MHigh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG1_Entry_MHigh.Location = New System.Drawing.Point(512, 452)
        Me.txtG1_Entry_MHigh.Name = "txtG1_Entry_MHigh"
        Me.txtG1_Entry_MHigh.ReadOnly = True
        Me.txtG1_Entry_MHigh.Size = New System.Drawing.Size(70, 21)
        Me.txtG1_Entry_MHigh.TabIndex = 16
        Me.txtG1_Entry_MHigh.TabStop = False
        Me.txtG1_Entry_MHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lnklblG1_Entry_Desc_49
        '
        Me.lnklblG1_Entry_Desc_49.AutoSize = True
        Me.lnklblG1_Entry_Desc_49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblG1_Entry_Desc_49.Location = New System.Drawing.Point(229, 455)
        Me.lnklblG1_Entry_Desc_49.Name = "lnklblG1_Entry_Desc_49"
        Me.lnklblG1_Entry_Desc_49.Size = New System.Drawing.Size(58, 15)
        Me.lnklblG1_Entry_Desc_49.TabIndex = 13
        Me.lnklblG1_Entry_Desc_49.TabStop = True
        Me.lnklblG1_Entry_Desc_49.Text = "Materials"
        Me.ttG1_Entry.SetToolTip(Me.lnklblG1_Entry_Desc_49, "Tell me more...")
        '
        'lnklblG1_Entry_Back
        '
        Me.lnklblG1_Entry_Back.AutoSize = True
        Me.lnklblG1_Entry_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,  _
        Byte))
        Me.lnklblG1_Entry_Back.Image = My.Resources.Resources.Navigation_Arrow_Back
        Me.lnklblG1_Entry_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblG1_Entry_Back.Location = New System.Drawing.Point(12, 606)
        Me.lnklblG1_Entry_Back.Name = "lnklblG1_Entry_Back"
        Me.lnklblG1_Entry_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblG1_Entry_Back.TabIndex = 15
        Me.lnklblG1_Entry_Back.TabStop = True
        Me.lnklblG1_Entry_Back.Text = "      "
        Me.ttG1_Entry.SetToolTip(Me.lnklblG1_Entry_Back, "Back")
        '
        'lnklblG1_Entry_Menu
        '
        Me.lnklblG1_Entry_Menu.AutoSize = True
        Me.lnklblG1_Entry_Menu.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblG1_Entry_Menu.Image = My.Resources.Resources.Menu
        Me.lnklblG1_Entry_Menu.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblG1_Entry_Menu.Location = New System.Drawing.Point(696, 595)
        Me.lnklblG1_Entry_Menu.Name = "lnklblG1_Entry_Menu"
        Me.lnklblG1_Entry_Menu.Size = New System.Drawing.Size(44, 37)
        Me.lnklblG1_Entry_Menu.TabIndex = 16
        Me.lnklblG1_Entry_Menu.TabStop = True
        Me.lnklblG1_Entry_Menu.Text = "   "
        Me.ttG1_Entry.SetToolTip(Me.lnklblG1_Entry_Menu, "Menu")
        '
        'lblG1_Entry_Footer
        '
        Me.lblG1_Entry_Footer.AutoSize = True
        Me.lblG1_Entry_Footer.Location = New System.Drawing.Point(126, 606)
        Me.lblG1_Entry_Footer.Name = "lblG1_Entry_Footer"
        Me.lblG1_Entry_Footer.Size = New System.Drawing.Size(34, 13)
        Me.lblG1_Entry_Footer.TabIndex = 18
        Me.lblG1_Entry_Footer.Text = "footer"
        '
        'lblG1_Entry_8
        '
        Me.lblG1_Entry_8.AutoSize = True
        Me.lblG1_Entry_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG1_Entry_8.Location = New System.Drawing.Point(134, 499)
        Me.lblG1_Entry_8.Name = "lblG1_Entry_8"
        Me.lblG1_Entry_8.Size = New System.Drawing.Size(264, 75)
        Me.lblG1_Entry_8.TabIndex = 21
        Me.lblG1_Entry_8.Text = resources.GetString("lblG1_Entry_8.Text")
        '
        'txtG1_Entry_Desc
        '
        Me.txtG1_Entry_Desc.BackColor = System.Drawing.Color.White
        Me.txtG1_Entry_Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG1_Entry_Desc.Location = New System.Drawing.Point(408, 499)
        Me.txtG1_Entry_Desc.MaxLength = 120
        Me.txtG1_Entry_Desc.Multiline = True
        Me.txtG1_Entry_Desc.Name = "txtG1_Entry_Desc"
        Me.txtG1_Entry_Desc.Size = New System.Drawing.Size(234, 75)
        Me.txtG1_Entry_Desc.TabIndex = 7
        Me.ttG1_Entry.SetToolTip(Me.txtG1_Entry_Desc, "To enter pre-defined text, Press" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTL+F1 for Prep, fill & straighten")
        '
        'txtG1_Entry_1
        '
        Me.txtG1_Entry_1.BackColor = System.Drawing.Color.White
        Me.txtG1_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG1_Entry_1.Location = New System.Drawing.Point(512, 89)
        Me.txtG1_Entry_1.MaxLength = 8
        Me.txtG1_Entry_1.Name = "txtG1_Entry_1"
        Me.txtG1_Entry_1.Size = New System.Drawing.Size(70, 21)
        Me.txtG1_Entry_1.TabIndex = 0
        Me.ttG1_Entry.SetToolTip(Me.txtG1_Entry_1, "Press F5 to access square feet calculator")
        '
        'lblG1_Entry_9
        '
        Me.lblG1_Entry_9.AutoSize = True
        Me.lblG1_Entry_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG1_Entry_9.Location = New System.Drawing.Point(476, 427)
        Me.lblG1_Entry_9.Name = "lblG1_Entry_9"
        Me.lblG1_Entry_9.Size = New System.Drawing.Size(26, 15)
        Me.lblG1_Entry_9.TabIndex = 22
        Me.lblG1_Entry_9.Text = "Hrs"
        '
        'lblG1_Entry_10
        '
        Me.lblG1_Entry_10.AutoSize = True
        Me.lblG1_Entry_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG1_Entry_10.Location = New System.Drawing.Point(592, 427)
        Me.lblG1_Entry_10.Name = "lblG1_Entry_10"
        Me.lblG1_Entry_10.Size = New System.Drawing.Size(26, 15)
        Me.lblG1_Entry_10.TabIndex = 23
        Me.lblG1_Entry_10.Text = "Hrs"
        '
        'lblG1_Entry_11
        '
        Me.lblG1_Entry_11.AutoSize = True
        Me.lblG1_Entry_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG1_Entry_11.Location = New System.Drawing.Point(378, 455)
        Me.lblG1_Entry_11.Name = "lblG1_Entry_11"
        Me.lblG1_Entry_11.Size = New System.Drawing.Size(14, 15)
        Me.lblG1_Entry_11.TabIndex = 24
        Me.lblG1_Entry_11.Text = "$"
        '
        'lblG1_Entry_12
        '
        Me.lblG1_Entry_12.AutoSize = True
        Me.lblG1_Entry_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG1_Entry_12.Location = New System.Drawing.Point(490, 455)
        Me.lblG1_Entry_12.Name = "lblG1_Entry_12"
        Me.lblG1_Entry_12.Size = New System.Drawing.Size(14, 15)
        Me.lblG1_Entry_12.TabIndex = 25
        Me.lblG1_Entry_12.Text = "$"
        '
        'btnG1_Entry_Add
        '
        Me.btnG1_Entry_Add.Enabled = False
        Me.btnG1_Entry_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnG1_Entry_Add.Location = New System.Drawing.Point(669, 499)
        Me.btnG1_Entry_Add.Name = "btnG1_Entry_Add"
        Me.btnG1_Entry_Add.Size = New System.Drawing.Size(44, 24)
        Me.btnG1_Entry_Add.TabIndex = 8
        Me.btnG1_Entry_Add.Text = "ADD"
        Me.btnG1_Entry_Add.UseVisualStyleBackColor = True
        '
        'lblG1_Entry_SqFt
        '
        Me.lblG1_Entry_SqFt.AutoSize = True
        Me.lblG1_Entry_SqFt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG1_Entry_SqFt.Location = New System.Drawing.Point(508, 59)
        Me.lblG1_Entry_SqFt.Name = "lblG1_Entry_SqFt"
        Me.lblG1_Entry_SqFt.Size = New System.Drawing.Size(74, 15)
        Me.lblG1_Entry_SqFt.TabIndex = 69
        Me.lblG1_Entry_SqFt.Text = "Square Feet"
        '
        'txtG1_Entry_Hrs1
        '
        Me.txtG1_Entry_Hrs1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtG1_Entry_Hrs1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG1_Entry_Hrs1.Location = New System.Drawing.Point(601, 89)
        Me.txtG1_Entry_Hrs1.Name = "txtG1_Entry_Hrs1"
        Me.txtG1_Entry_Hrs1.ReadOnly = True
        Me.txtG1_Entry_Hrs1.Size = New System.Drawing.Size(118, 21)
        Me.txtG1_Entry_Hrs1.TabIndex = 70
        Me.txtG1_Entry_Hrs1.TabStop = False
        Me.txtG1_Entry_Hrs1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblG1_Entry_16
        '
        Me.lblG1_Entry_16.AutoSize = True
        Me.lblG1_Entry_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG1_Entry_16.Location = New System.Drawing.Point(12, 8)
        Me.lblG1_Entry_16.Name = "lblG1_Entry_16"
        Me.lblG1_Entry_16.Size = New System.Drawing.Size(430, 15)
        Me.lblG1_Entry_16.TabIndex = 71
        Me.lblG1_Entry_16.Text = "Separate repair areas should be added and calculated separately."
        '
        'ttG1_Entry
        '
        Me.ttG1_Entry.AutoPopDelay = 50000
        Me.ttG1_Entry.InitialDelay = 500
        Me.ttG1_Entry.ReshowDelay = 100
        '
        'lnklblG1_Entry_Desc_35
        '
        Me.lnklblG1_Entry_Desc_35.AutoSize = True
        Me.lnklblG1_Entry_Desc_35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblG1_Entry_Desc_35.Location = New System.Drawing.Point(38, 147)
        Me.lnklblG1_Entry_Desc_35.Name = "lnklblG1_Entry_Desc_35"
        Me.lnklblG1_Entry_Desc_35.Size = New System.Drawing.Size(99, 15)
        Me.lnklblG1_Entry_Desc_35.TabIndex = 11
        Me.lnklblG1_Entry_Desc_35.TabStop = True
        Me.lnklblG1_Entry_Desc_35.Text = "Boat Hull Bottom"
        Me.ttG1_Entry.SetToolTip(Me.lnklblG1_Entry_Desc_35, "Tell me more...")
        '
        'lnklblG1_Entry_Desc_33
        '
        Me.lnklblG1_Entry_Desc_33.AutoSize = True
        Me.lnklblG1_Entry_Desc_33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblG1_Entry_Desc_33.Location = New System.Drawing.Point(467, 365)
        Me.lnklblG1_Entry_Desc_33.Name = "lnklblG1_Entry_Desc_33"
        Me.lnklblG1_Entry_Desc_33.Size = New System.Drawing.Size(48, 15)
        Me.lnklblG1_Entry_Desc_33.TabIndex = 78
        Me.lnklblG1_Entry_Desc_33.TabStop = True
        Me.lnklblG1_Entry_Desc_33.Text = "Explain"
        Me.ttG1_Entry.SetToolTip(Me.lnklblG1_Entry_Desc_33, "Tell me more...")
        '
        'lnklblG1_Entry_Desc_48
        '
        Me.lnklblG1_Entry_Desc_48.AutoSize = True
        Me.lnklblG1_Entry_Desc_48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblG1_Entry_Desc_48.Location = New System.Drawing.Point(38, 92)
        Me.lnklblG1_Entry_Desc_48.Name = "lnklblG1_Entry_Desc_48"
        Me.lnklblG1_Entry_Desc_48.Size = New System.Drawing.Size(135, 15)
        Me.lnklblG1_Entry_Desc_48.TabIndex = 9
        Me.lnklblG1_Entry_Desc_48.TabStop = True
        Me.lnklblG1_Entry_Desc_48.Text = "Aluminum / Sheetmetal"
        Me.ttG1_Entry.SetToolTip(Me.lnklblG1_Entry_Desc_48, "Tell me more...")
        '
        'cbxG1_Entry_Bottom
        '
        Me.cbxG1_Entry_Bottom.AutoSize = True
        Me.cbxG1_Entry_Bottom.Location = New System.Drawing.Point(512, 144)
        Me.cbxG1_Entry_Bottom.Name = "cbxG1_Entry_Bottom"
        Me.cbxG1_Entry_Bottom.Size = New System.Drawing.Size(15, 14)
        Me.cbxG1_Entry_Bottom.TabIndex = 1
        Me.ttG1_Entry.SetToolTip(Me.cbxG1_Entry_Bottom, "Click if Boat Hull Bottom")
        Me.cbxG1_Entry_Bottom.UseVisualStyleBackColor = True
        '
        'lnklblG1_Entry_Desc_38
        '
        Me.lnklblG1_Entry_Desc_38.AutoSize = True
        Me.lnklblG1_Entry_Desc_38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblG1_Entry_Desc_38.Location = New System.Drawing.Point(38, 197)
        Me.lnklblG1_Entry_Desc_38.Name = "lnklblG1_Entry_Desc_38"
        Me.lnklblG1_Entry_Desc_38.Size = New System.Drawing.Size(132, 15)
        Me.lnklblG1_Entry_Desc_38.TabIndex = 12
        Me.lnklblG1_Entry_Desc_38.TabStop = True
        Me.lnklblG1_Entry_Desc_38.Text = "Inside Cockpit or Cabin"
        Me.ttG1_Entry.SetToolTip(Me.lnklblG1_Entry_Desc_38, "Tell me more...")
        '
        'txtG1_Entry_Hrs2
        '
        Me.txtG1_Entry_Hrs2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtG1_Entry_Hrs2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG1_Entry_Hrs2.Location = New System.Drawing.Point(601, 139)
        Me.txtG1_Entry_Hrs2.Name = "txtG1_Entry_Hrs2"
        Me.txtG1_Entry_Hrs2.ReadOnly = True
        Me.txtG1_Entry_Hrs2.Size = New System.Drawing.Size(118, 21)
        Me.txtG1_Entry_Hrs2.TabIndex = 74
        Me.txtG1_Entry_Hrs2.TabStop = False
        Me.txtG1_Entry_Hrs2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblG1_Entry_7
        '
        Me.lblG1_Entry_7.AutoSize = True
        Me.lblG1_Entry_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG1_Entry_7.ForeColor = System.Drawing.Color.Green
        Me.lblG1_Entry_7.Location = New System.Drawing.Point(599, 44)
        Me.lblG1_Entry_7.Name = "lblG1_Entry_7"
        Me.lblG1_Entry_7.Size = New System.Drawing.Size(146, 30)
        Me.lblG1_Entry_7.TabIndex = 126
        Me.lblG1_Entry_7.Text = "Press F5 to access " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "square feet calculator"
        Me.lblG1_Entry_7.Visible = False
        '
        'lblG1_Entry_3
        '
        Me.lblG1_Entry_3.AutoSize = True
        Me.lblG1_Entry_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG1_Entry_3.Location = New System.Drawing.Point(317, 398)
        Me.lblG1_Entry_3.Name = "lblG1_Entry_3"
        Me.lblG1_Entry_3.Size = New System.Drawing.Size(49, 15)
        Me.lblG1_Entry_3.TabIndex = 257
        Me.lblG1_Entry_3.Text = "Choose"
        '
        'cbxG1_Entry_High
        '
        Me.cbxG1_Entry_High.AutoSize = True
        Me.cbxG1_Entry_High.Location = New System.Drawing.Point(540, 400)
        Me.cbxG1_Entry_High.Name = "cbxG1_Entry_High"
        Me.cbxG1_Entry_High.Size = New System.Drawing.Size(15, 14)
        Me.cbxG1_Entry_High.TabIndex = 4
        Me.cbxG1_Entry_High.UseVisualStyleBackColor = True
        '
        'cbxG1_Entry_Average
        '
        Me.cbxG1_Entry_Average.AutoSize = True
        Me.cbxG1_Entry_Average.Checked = True
        Me.cbxG1_Entry_Average.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbxG1_Entry_Average.Location = New System.Drawing.Point(423, 400)
        Me.cbxG1_Entry_Average.Name = "cbxG1_Entry_Average"
        Me.cbxG1_Entry_Average.Size = New System.Drawing.Size(15, 14)
        Me.cbxG1_Entry_Average.TabIndex = 3
        Me.cbxG1_Entry_Average.UseVisualStyleBackColor = True
        '
        'lblG1_Entry_13
        '
        Me.lblG1_Entry_13.AutoSize = True
        Me.lblG1_Entry_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG1_Entry_13.Location = New System.Drawing.Point(631, 378)
        Me.lblG1_Entry_13.Name = "lblG1_Entry_13"
        Me.lblG1_Entry_13.Size = New System.Drawing.Size(98, 15)
        Me.lblG1_Entry_13.TabIndex = 256
        Me.lblG1_Entry_13.Text = "Justified Change"
        '
        'lblG1_Entry_15
        '
        Me.lblG1_Entry_15.AutoSize = True
        Me.lblG1_Entry_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG1_Entry_15.Location = New System.Drawing.Point(621, 455)
        Me.lblG1_Entry_15.Name = "lblG1_Entry_15"
        Me.lblG1_Entry_15.Size = New System.Drawing.Size(14, 15)
        Me.lblG1_Entry_15.TabIndex = 255
        Me.lblG1_Entry_15.Text = "$"
        '
        'lblG1_Entry_14
        '
        Me.lblG1_Entry_14.AutoSize = True
        Me.lblG1_Entry_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG1_Entry_14.Location = New System.Drawing.Point(719, 427)
        Me.lblG1_Entry_14.Name = "lblG1_Entry_14"
        Me.lblG1_Entry_14.Size = New System.Drawing.Size(26, 15)
        Me.lblG1_Entry_14.TabIndex = 254
        Me.lblG1_Entry_14.Text = "Hrs"
        '
        'txtG1_Entry_Ovr_Mat
        '
        Me.txtG1_Entry_Ovr_Mat.BackColor = System.Drawing.Color.White
        Me.txtG1_Entry_Ovr_Mat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG1_Entry_Ovr_Mat.ForeColor = System.Drawing.Color.Red
        Me.txtG1_Entry_Ovr_Mat.Location = New System.Drawing.Point(643, 452)
        Me.txtG1_Entry_Ovr_Mat.MaxLength = 8
        Me.txtG1_Entry_Ovr_Mat.Name = "txtG1_Entry_Ovr_Mat"
        Me.txtG1_Entry_Ovr_Mat.Size = New System.Drawing.Size(70, 21)
        Me.txtG1_Entry_Ovr_Mat.TabIndex = 6
        Me.txtG1_Entry_Ovr_Mat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtG1_Entry_Ovr_Hrs
        '
        Me.txtG1_Entry_Ovr_Hrs.BackColor = System.Drawing.Color.White
        Me.txtG1_Entry_Ovr_Hrs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG1_Entry_Ovr_Hrs.ForeColor = System.Drawing.Color.Red
        Me.txtG1_Entry_Ovr_Hrs.Location = New System.Drawing.Point(643, 421)
        Me.txtG1_Entry_Ovr_Hrs.MaxLength = 7
        Me.txtG1_Entry_Ovr_Hrs.Name = "txtG1_Entry_Ovr_Hrs"
        Me.txtG1_Entry_Ovr_Hrs.Size = New System.Drawing.Size(70, 21)
        Me.txtG1_Entry_Ovr_Hrs.TabIndex = 5
        Me.txtG1_Entry_Ovr_Hrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbxG1_Entry_Cabin
        '
        Me.cbxG1_Entry_Cabin.AutoSize = True
        Me.cbxG1_Entry_Cabin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxG1_Entry_Cabin.Location = New System.Drawing.Point(511, 195)
        Me.cbxG1_Entry_Cabin.Name = "cbxG1_Entry_Cabin"
        Me.cbxG1_Entry_Cabin.Size = New System.Drawing.Size(15, 14)
        Me.cbxG1_Entry_Cabin.TabIndex = 2
        Me.cbxG1_Entry_Cabin.UseVisualStyleBackColor = True
        '
        'txtG1_Entry_Hrs3
        '
        Me.txtG1_Entry_Hrs3.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtG1_Entry_Hrs3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG1_Entry_Hrs3.Location = New System.Drawing.Point(601, 191)
        Me.txtG1_Entry_Hrs3.Name = "txtG1_Entry_Hrs3"
        Me.txtG1_Entry_Hrs3.ReadOnly = True
        Me.txtG1_Entry_Hrs3.Size = New System.Drawing.Size(118, 21)
        Me.txtG1_Entry_Hrs3.TabIndex = 253
        Me.txtG1_Entry_Hrs3.TabStop = False
        Me.txtG1_Entry_Hrs3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtG1_Entry_Count
        '
        Me.txtG1_Entry_Count.Location = New System.Drawing.Point(669, 554)
        Me.txtG1_Entry_Count.Name = "txtG1_Entry_Count"
        Me.txtG1_Entry_Count.ReadOnly = True
        Me.txtG1_Entry_Count.Size = New System.Drawing.Size(29, 20)
        Me.txtG1_Entry_Count.TabIndex = 259
        '
        'frmG1_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtG1_Entry_Count)
        Me.Controls.Add(Me.lblG1_Entry_3)
        Me.Controls.Add(Me.cbxG1_Entry_High)
        Me.Controls.Add(Me.cbxG1_Entry_Average)
        Me.Controls.Add(Me.lblG1_Entry_13)
        Me.Controls.Add(Me.lblG1_Entry_15)
        Me.Controls.Add(Me.lblG1_Entry_14)
        Me.Controls.Add(Me.txtG1_Entry_Ovr_Mat)
        Me.Controls.Add(Me.txtG1_Entry_Ovr_Hrs)
        Me.Controls.Add(Me.cbxG1_Entry_Cabin)
        Me.Controls.Add(Me.lnklblG1_Entry_Desc_38)
        Me.Controls.Add(Me.txtG1_Entry_Hrs3)
        Me.Controls.Add(Me.lblG1_Entry_7)
        Me.Controls.Add(Me.lnklblG1_Entry_Desc_48)
        Me.Controls.Add(Me.lnklblG1_Entry_Desc_33)
        Me.Controls.Add(Me.lnklblG1_Entry_Desc_35)
        Me.Controls.Add(Me.txtG1_Entry_Hrs2)
        Me.Controls.Add(Me.cbxG1_Entry_Bottom)
        Me.Controls.Add(Me.lblG1_Entry_16)
        Me.Controls.Add(Me.txtG1_Entry_Hrs1)
        Me.Controls.Add(Me.lblG1_Entry_SqFt)
        Me.Controls.Add(Me.btnG1_Entry_Add)
        Me.Controls.Add(Me.lblG1_Entry_12)
        Me.Controls.Add(Me.lblG1_Entry_11)
        Me.Controls.Add(Me.lblG1_Entry_10)
        Me.Controls.Add(Me.lblG1_Entry_9)
        Me.Controls.Add(Me.txtG1_Entry_1)
        Me.Controls.Add(Me.txtG1_Entry_Desc)
        Me.Controls.Add(Me.lblG1_Entry_8)
        Me.Controls.Add(Me.lnklblG1_Entry_Back)
        Me.Controls.Add(Me.lnklblG1_Entry_Menu)
        Me.Controls.Add(Me.lblG1_Entry_Footer)
        Me.Controls.Add(Me.lnklblG1_Entry_Desc_49)
        Me.Controls.Add(Me.txtG1_Entry_MHigh)
        Me.Controls.Add(Me.txtG1_Entry_MLow)
        Me.Controls.Add(Me.txtG1_Entry_High)
        Me.Controls.Add(Me.txtG1_Entry_Low)
        Me.Controls.Add(Me.lblG1_Entry_6)
        Me.Controls.Add(Me.lblG1_Entry_5)
        Me.Controls.Add(Me.lblG1_Entry_4)
        Me.Controls.Add(Me.btnG1_Entry_Reset)
        Me.Controls.Add(Me.lblG1_Entry_2)
        Me.Name = "frmG1_Entry"
        Me.Text = "Aluminum / Sheetmetal Repair"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblG1_Entry_2 As System.Windows.Forms.Label
    Friend WithEvents btnG1_Entry_Reset As System.Windows.Forms.Button
    Friend WithEvents lblG1_Entry_4 As System.Windows.Forms.Label
    Friend WithEvents lblG1_Entry_5 As System.Windows.Forms.Label
    Friend WithEvents lblG1_Entry_6 As System.Windows.Forms.Label
    Friend WithEvents txtG1_Entry_Low As System.Windows.Forms.TextBox
    Friend WithEvents txtG1_Entry_High As System.Windows.Forms.TextBox
    Friend WithEvents txtG1_Entry_MLow As System.Windows.Forms.TextBox
    Friend WithEvents txtG1_Entry_MHigh As System.Windows.Forms.TextBox
    Friend WithEvents lnklblG1_Entry_Desc_49 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblG1_Entry_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblG1_Entry_Menu As System.Windows.Forms.LinkLabel
    Friend WithEvents lblG1_Entry_Footer As System.Windows.Forms.Label
    Friend WithEvents lblG1_Entry_8 As System.Windows.Forms.Label
    Friend WithEvents txtG1_Entry_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtG1_Entry_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblG1_Entry_9 As System.Windows.Forms.Label
    Friend WithEvents lblG1_Entry_10 As System.Windows.Forms.Label
    Friend WithEvents lblG1_Entry_11 As System.Windows.Forms.Label
    Friend WithEvents lblG1_Entry_12 As System.Windows.Forms.Label
    Friend WithEvents btnG1_Entry_Add As System.Windows.Forms.Button
    Friend WithEvents lblG1_Entry_SqFt As System.Windows.Forms.Label
    Friend WithEvents txtG1_Entry_Hrs1 As System.Windows.Forms.TextBox
    Friend WithEvents lblG1_Entry_16 As System.Windows.Forms.Label
    Friend WithEvents ttG1_Entry As System.Windows.Forms.ToolTip
    Friend WithEvents txtG1_Entry_Hrs2 As System.Windows.Forms.TextBox
    Friend WithEvents cbxG1_Entry_Bottom As System.Windows.Forms.CheckBox
    Friend WithEvents lnklblG1_Entry_Desc_35 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblG1_Entry_Desc_33 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblG1_Entry_Desc_48 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblG1_Entry_7 As System.Windows.Forms.Label
    Friend WithEvents lblG1_Entry_3 As System.Windows.Forms.Label
    Friend WithEvents cbxG1_Entry_High As System.Windows.Forms.CheckBox
    Friend WithEvents cbxG1_Entry_Average As System.Windows.Forms.CheckBox
    Friend WithEvents lblG1_Entry_13 As System.Windows.Forms.Label
    Friend WithEvents lblG1_Entry_15 As System.Windows.Forms.Label
    Friend WithEvents lblG1_Entry_14 As System.Windows.Forms.Label
    Friend WithEvents txtG1_Entry_Ovr_Mat As System.Windows.Forms.TextBox
    Friend WithEvents txtG1_Entry_Ovr_Hrs As System.Windows.Forms.TextBox
    Friend WithEvents cbxG1_Entry_Cabin As System.Windows.Forms.CheckBox
    Friend WithEvents lnklblG1_Entry_Desc_38 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtG1_Entry_Hrs3 As System.Windows.Forms.TextBox
    Friend WithEvents txtG1_Entry_Count As System.Windows.Forms.TextBox
End Class
