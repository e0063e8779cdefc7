<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmC1_Entry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmC1_Entry))
        Me.lblC1_Entry_SqFt = New System.Windows.Forms.Label
        Me.txtC1_Entry_Hrs1 = New System.Windows.Forms.TextBox
        Me.lblC1_Entry_20 = New System.Windows.Forms.Label
        Me.lblC1_Entry_9 = New System.Windows.Forms.Label
        Me.txtC1_Entry_Total_Lbr = New System.Windows.Forms.TextBox
        Me.lblC1_Entry_19 = New System.Windows.Forms.Label
        Me.lblC1_Entry_13 = New System.Windows.Forms.Label
        Me.btnC1_Entry_Add = New System.Windows.Forms.Button
        Me.lblC1_Entry_11 = New System.Windows.Forms.Label
        Me.txtC1_Entry_1 = New System.Windows.Forms.TextBox
        Me.txtC1_Entry_Desc = New System.Windows.Forms.TextBox
        Me.lblC1_Entry_8 = New System.Windows.Forms.Label
        Me.lblC1_Entry_Footer = New System.Windows.Forms.Label
        Me.txtC1_Entry_Total_Mat = New System.Windows.Forms.TextBox
        Me.btnC1_Entry_Reset = New System.Windows.Forms.Button
        Me.lnklblC1_Entry_Desc_25 = New System.Windows.Forms.LinkLabel
        Me.txtC1_Entry_Hrs2 = New System.Windows.Forms.TextBox
        Me.ttC1_Entry = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnklblC1_Entry_Desc_13 = New System.Windows.Forms.LinkLabel
        Me.lnklblC1_Entry_Desc_11 = New System.Windows.Forms.LinkLabel
        Me.lnklblC1_Entry_Desc_35 = New System.Windows.Forms.LinkLabel
        Me.lnklblC1_Entry_Desc_18 = New System.Windows.Forms.LinkLabel
        Me.cbxC1_Entry_Bottom = New System.Windows.Forms.CheckBox
        Me.lnklblC1_Entry_Back = New System.Windows.Forms.LinkLabel
        Me.lnklblC1_Entry_Menu = New System.Windows.Forms.LinkLabel
        Me.cbxC1_Entry_Cabin = New System.Windows.Forms.CheckBox
        Me.lnklblC1_Entry_Desc_38 = New System.Windows.Forms.LinkLabel
        Me.txtC1_Entry_Hrs5 = New System.Windows.Forms.TextBox
        Me.lblC1_Entry_1 = New System.Windows.Forms.Label
        Me.lblC1_Entry_10 = New System.Windows.Forms.Label
        Me.cboxC1_Entry_Solid = New System.Windows.Forms.CheckBox
        Me.cboxC1_Entry_Metallic = New System.Windows.Forms.CheckBox
        Me.lblC1_Entry_5 = New System.Windows.Forms.Label
        Me.txtC1_Entry_Hrs6 = New System.Windows.Forms.TextBox
        Me.lblC1_Entry_2 = New System.Windows.Forms.Label
        Me.lblC1_Entry_7 = New System.Windows.Forms.Label
        Me.lblC1_Entry_6 = New System.Windows.Forms.Label
        Me.txtC1_Entry_Ovr_Mat = New System.Windows.Forms.TextBox
        Me.txtC1_Entry_Ovr_Hrs = New System.Windows.Forms.TextBox
        Me.txtC1_Entry_Count = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'lblC1_Entry_SqFt
        '
        Me.lblC1_Entry_SqFt.AutoSize = True
        Me.lblC1_Entry_SqFt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC1_Entry_SqFt.Location = New System.Drawing.Point(511, 47)
        Me.lblC1_Entry_SqFt.Name = "lblC1_Entry_SqFt"
        Me.lblC1_Entry_SqFt.Size = New System.Drawing.Size(74, 15)
        Me.lblC1_Entry_SqFt.TabIndex = 109
        Me.lblC1_Entry_SqFt.Text = "Square Feet"
        '
        'txtC1_Entry_Hrs1
        '
        Me.txtC1_Entry_Hrs1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtC1_Entry_Hrs1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC1_Entry_Hrs1.Location = New System.Drawing.Point(615, 77)
        Me.txtC1_Entry_Hrs1.Name = "txtC1_Entry_Hrs1"
        Me.txtC1_Entry_Hrs1.ReadOnly = True
        Me.txtC1_Entry_Hrs1.Size = New System.Drawing.Size(118, 21)
        Me.txtC1_Entry_Hrs1.TabIndex = 105
        Me.txtC1_Entry_Hrs1.TabStop = False
        Me.txtC1_Entry_Hrs1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblC1_Entry_20
        '
        Me.lblC1_Entry_20.AutoSize = True
        Me.lblC1_Entry_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC1_Entry_20.Location = New System.Drawing.Point(12, 8)
        Me.lblC1_Entry_20.Name = "lblC1_Entry_20"
        Me.lblC1_Entry_20.Size = New System.Drawing.Size(511, 15)
        Me.lblC1_Entry_20.TabIndex = 104
        Me.lblC1_Entry_20.Text = "Separate refinish areas and colors should be added and calculated separately."
        '
        'lblC1_Entry_9
        '
        Me.lblC1_Entry_9.AutoSize = True
        Me.lblC1_Entry_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC1_Entry_9.Location = New System.Drawing.Point(560, 412)
        Me.lblC1_Entry_9.Name = "lblC1_Entry_9"
        Me.lblC1_Entry_9.Size = New System.Drawing.Size(26, 15)
        Me.lblC1_Entry_9.TabIndex = 102
        Me.lblC1_Entry_9.Text = "Hrs"
        '
        'txtC1_Entry_Total_Lbr
        '
        Me.txtC1_Entry_Total_Lbr.BackColor = System.Drawing.Color.White
        Me.txtC1_Entry_Total_Lbr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC1_Entry_Total_Lbr.Location = New System.Drawing.Point(484, 406)
        Me.txtC1_Entry_Total_Lbr.Name = "txtC1_Entry_Total_Lbr"
        Me.txtC1_Entry_Total_Lbr.ReadOnly = True
        Me.txtC1_Entry_Total_Lbr.Size = New System.Drawing.Size(70, 21)
        Me.txtC1_Entry_Total_Lbr.TabIndex = 100
        Me.txtC1_Entry_Total_Lbr.TabStop = False
        Me.txtC1_Entry_Total_Lbr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblC1_Entry_19
        '
        Me.lblC1_Entry_19.AutoSize = True
        Me.lblC1_Entry_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC1_Entry_19.Location = New System.Drawing.Point(325, 412)
        Me.lblC1_Entry_19.Name = "lblC1_Entry_19"
        Me.lblC1_Entry_19.Size = New System.Drawing.Size(117, 15)
        Me.lblC1_Entry_19.TabIndex = 99
        Me.lblC1_Entry_19.Text = "Total Refinish Labor"
        '
        'lblC1_Entry_13
        '
        Me.lblC1_Entry_13.AutoSize = True
        Me.lblC1_Entry_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC1_Entry_13.Location = New System.Drawing.Point(118, 126)
        Me.lblC1_Entry_13.Name = "lblC1_Entry_13"
        Me.lblC1_Entry_13.Size = New System.Drawing.Size(319, 30)
        Me.lblC1_Entry_13.TabIndex = 96
        Me.lblC1_Entry_13.Text = "(Required only once for multiple repairs in the same color" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " No color m" & _
            "atch required for black)"
        '
        'btnC1_Entry_Add
        '
        Me.btnC1_Entry_Add.Enabled = False
        Me.btnC1_Entry_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnC1_Entry_Add.Location = New System.Drawing.Point(667, 501)
        Me.btnC1_Entry_Add.Name = "btnC1_Entry_Add"
        Me.btnC1_Entry_Add.Size = New System.Drawing.Size(44, 24)
        Me.btnC1_Entry_Add.TabIndex = 10
        Me.btnC1_Entry_Add.Text = "ADD"
        Me.btnC1_Entry_Add.UseVisualStyleBackColor = True
        '
        'lblC1_Entry_11
        '
        Me.lblC1_Entry_11.AutoSize = True
        Me.lblC1_Entry_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC1_Entry_11.Location = New System.Drawing.Point(462, 437)
        Me.lblC1_Entry_11.Name = "lblC1_Entry_11"
        Me.lblC1_Entry_11.Size = New System.Drawing.Size(14, 15)
        Me.lblC1_Entry_11.TabIndex = 94
        Me.lblC1_Entry_11.Text = "$"
        '
        'txtC1_Entry_1
        '
        Me.txtC1_Entry_1.BackColor = System.Drawing.Color.White
        Me.txtC1_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC1_Entry_1.Location = New System.Drawing.Point(515, 77)
        Me.txtC1_Entry_1.MaxLength = 8
        Me.txtC1_Entry_1.Name = "txtC1_Entry_1"
        Me.txtC1_Entry_1.Size = New System.Drawing.Size(70, 21)
        Me.txtC1_Entry_1.TabIndex = 0
        Me.ttC1_Entry.SetToolTip(Me.txtC1_Entry_1, "Press F5 to access square feet calculator")
        '
        'txtC1_Entry_Desc
        '
        Me.txtC1_Entry_Desc.BackColor = System.Drawing.Color.White
        Me.txtC1_Entry_Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC1_Entry_Desc.Location = New System.Drawing.Point(410, 499)
        Me.txtC1_Entry_Desc.MaxLength = 120
        Me.txtC1_Entry_Desc.Multiline = True
        Me.txtC1_Entry_Desc.Name = "txtC1_Entry_Desc"
        Me.txtC1_Entry_Desc.Size = New System.Drawing.Size(234, 75)
        Me.txtC1_Entry_Desc.TabIndex = 9
        Me.ttC1_Entry.SetToolTip(Me.txtC1_Entry_Desc, "To enter pre-defined text, Press" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTL+F1 for Mask, prep & refinish" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTL+F2 for Mask, " & _
                "prep, refinish, sand & buff" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTL+F3 for Match, mask, prep, refinish & buff" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTL+F4 for Refin" & _
                "ish")
        '
        'lblC1_Entry_8
        '
        Me.lblC1_Entry_8.AutoSize = True
        Me.lblC1_Entry_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC1_Entry_8.Location = New System.Drawing.Point(134, 501)
        Me.lblC1_Entry_8.Name = "lblC1_Entry_8"
        Me.lblC1_Entry_8.Size = New System.Drawing.Size(259, 75)
        Me.lblC1_Entry_8.TabIndex = 93
        Me.lblC1_Entry_8.Text = resources.GetString("lblC1_Entry_8.Text")
        '
        'lblC1_Entry_Footer
        '
        Me.lblC1_Entry_Footer.AutoSize = True
        Me.lblC1_Entry_Footer.Location = New System.Drawing.Point(142, 606)
        Me.lblC1_Entry_Footer.Name = "lblC1_Entry_Footer"
        Me.lblC1_Entry_Footer.Size = New System.Drawing.Size(34, 13)
        Me.lblC1_Entry_Footer.TabIndex = 92
        Me.lblC1_Entry_Footer.Text = "footer"
        '
        'txtC1_Entry_Total_Mat
        '
        Me.txtC1_Entry_Total_Mat.BackColor = System.Drawing.Color.White
        Me.txtC1_Entry_Total_Mat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC1_Entry_Total_Mat.Location = New System.Drawing.Point(484, 437)
        Me.txtC1_Entry_Total_Mat.Name = "txtC1_Entry_Total_Mat"
        Me.txtC1_Entry_Total_Mat.ReadOnly = True
        Me.txtC1_Entry_Total_Mat.Size = New System.Drawing.Size(70, 21)
        Me.txtC1_Entry_Total_Mat.TabIndex = 87
        Me.txtC1_Entry_Total_Mat.TabStop = False
        Me.txtC1_Entry_Total_Mat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnC1_Entry_Reset
        '
        Me.btnC1_Entry_Reset.Location = New System.Drawing.Point(12, 517)
        Me.btnC1_Entry_Reset.Name = "btnC1_Entry_Reset"
        Me.btnC1_Entry_Reset.Size = New System.Drawing.Size(70, 29)
        Me.btnC1_Entry_Reset.TabIndex = 19
        Me.btnC1_Entry_Reset.Text = "Reset"
        Me.btnC1_Entry_Reset.UseVisualStyleBackColor = True
        '
        'lnklblC1_Entry_Desc_25
        '
        Me.lnklblC1_Entry_Desc_25.AutoSize = True
        Me.lnklblC1_Entry_Desc_25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC1_Entry_Desc_25.Location = New System.Drawing.Point(39, 94)
        Me.lnklblC1_Entry_Desc_25.Name = "lnklblC1_Entry_Desc_25"
        Me.lnklblC1_Entry_Desc_25.Size = New System.Drawing.Size(102, 15)
        Me.lnklblC1_Entry_Desc_25.TabIndex = 12
        Me.lnklblC1_Entry_Desc_25.TabStop = True
        Me.lnklblC1_Entry_Desc_25.Text = "Determine Sq. Ft."
        Me.ttC1_Entry.SetToolTip(Me.lnklblC1_Entry_Desc_25, "How to measure")
        '
        'txtC1_Entry_Hrs2
        '
        Me.txtC1_Entry_Hrs2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtC1_Entry_Hrs2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC1_Entry_Hrs2.Location = New System.Drawing.Point(615, 123)
        Me.txtC1_Entry_Hrs2.Name = "txtC1_Entry_Hrs2"
        Me.txtC1_Entry_Hrs2.ReadOnly = True
        Me.txtC1_Entry_Hrs2.Size = New System.Drawing.Size(118, 21)
        Me.txtC1_Entry_Hrs2.TabIndex = 113
        Me.txtC1_Entry_Hrs2.TabStop = False
        Me.txtC1_Entry_Hrs2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ttC1_Entry
        '
        Me.ttC1_Entry.AutoPopDelay = 50000
        Me.ttC1_Entry.InitialDelay = 500
        Me.ttC1_Entry.ReshowDelay = 100
        '
        'lnklblC1_Entry_Desc_13
        '
        Me.lnklblC1_Entry_Desc_13.AutoSize = True
        Me.lnklblC1_Entry_Desc_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC1_Entry_Desc_13.Location = New System.Drawing.Point(39, 79)
        Me.lnklblC1_Entry_Desc_13.Name = "lnklblC1_Entry_Desc_13"
        Me.lnklblC1_Entry_Desc_13.Size = New System.Drawing.Size(52, 15)
        Me.lnklblC1_Entry_Desc_13.TabIndex = 11
        Me.lnklblC1_Entry_Desc_13.TabStop = True
        Me.lnklblC1_Entry_Desc_13.Text = "Painting"
        Me.ttC1_Entry.SetToolTip(Me.lnklblC1_Entry_Desc_13, "Tell me more...")
        '
        'lnklblC1_Entry_Desc_11
        '
        Me.lnklblC1_Entry_Desc_11.AutoSize = True
        Me.lnklblC1_Entry_Desc_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC1_Entry_Desc_11.Location = New System.Drawing.Point(39, 126)
        Me.lnklblC1_Entry_Desc_11.Name = "lnklblC1_Entry_Desc_11"
        Me.lnklblC1_Entry_Desc_11.Size = New System.Drawing.Size(73, 15)
        Me.lnklblC1_Entry_Desc_11.TabIndex = 13
        Me.lnklblC1_Entry_Desc_11.TabStop = True
        Me.lnklblC1_Entry_Desc_11.Text = "Color Match"
        Me.ttC1_Entry.SetToolTip(Me.lnklblC1_Entry_Desc_11, "Tell me more...")
        '
        'lnklblC1_Entry_Desc_35
        '
        Me.lnklblC1_Entry_Desc_35.AutoSize = True
        Me.lnklblC1_Entry_Desc_35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC1_Entry_Desc_35.Location = New System.Drawing.Point(40, 174)
        Me.lnklblC1_Entry_Desc_35.Name = "lnklblC1_Entry_Desc_35"
        Me.lnklblC1_Entry_Desc_35.Size = New System.Drawing.Size(99, 15)
        Me.lnklblC1_Entry_Desc_35.TabIndex = 16
        Me.lnklblC1_Entry_Desc_35.TabStop = True
        Me.lnklblC1_Entry_Desc_35.Text = "Boat Hull Bottom"
        Me.ttC1_Entry.SetToolTip(Me.lnklblC1_Entry_Desc_35, "Tell me more...")
        '
        'lnklblC1_Entry_Desc_18
        '
        Me.lnklblC1_Entry_Desc_18.AutoSize = True
        Me.lnklblC1_Entry_Desc_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC1_Entry_Desc_18.Location = New System.Drawing.Point(325, 440)
        Me.lnklblC1_Entry_Desc_18.Name = "lnklblC1_Entry_Desc_18"
        Me.lnklblC1_Entry_Desc_18.Size = New System.Drawing.Size(58, 15)
        Me.lnklblC1_Entry_Desc_18.TabIndex = 18
        Me.lnklblC1_Entry_Desc_18.TabStop = True
        Me.lnklblC1_Entry_Desc_18.Text = "Materials"
        Me.ttC1_Entry.SetToolTip(Me.lnklblC1_Entry_Desc_18, "Tell me more...")
        '
        'cbxC1_Entry_Bottom
        '
        Me.cbxC1_Entry_Bottom.AutoSize = True
        Me.cbxC1_Entry_Bottom.Location = New System.Drawing.Point(514, 176)
        Me.cbxC1_Entry_Bottom.Name = "cbxC1_Entry_Bottom"
        Me.cbxC1_Entry_Bottom.Size = New System.Drawing.Size(15, 14)
        Me.cbxC1_Entry_Bottom.TabIndex = 5
        Me.ttC1_Entry.SetToolTip(Me.cbxC1_Entry_Bottom, "Click if Boat Hull Bottom")
        Me.cbxC1_Entry_Bottom.UseVisualStyleBackColor = True
        '
        'lnklblC1_Entry_Back
        '
        Me.lnklblC1_Entry_Back.AutoSize = True
        Me.lnklblC1_Entry_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC1_Entry_Back.Image = My.Resources.Resources.Navigation_Arrow_Back
        Me.lnklblC1_Entry_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblC1_Entry_Back.Location = New System.Drawing.Point(12, 606)
        Me.lnklblC1_Entry_Back.Name = "lnklblC1_Entry_Back"
        Me.lnklblC1_Entry_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblC1_Entry_Back.TabIndex = 20
        Me.lnklblC1_Entry_Back.TabStop = True
        Me.lnklblC1_Entry_Back.Text = "      "
        Me.ttC1_Entry.SetToolTip(Me.lnklblC1_Entry_Back, "Back")
        '
        'lnklblC1_Entry_Menu
        '
        Me.lnklblC1_Entry_Menu.AutoSize = True
        Me.lnklblC1_Entry_Menu.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC1_Entry_Menu.Image = My.Resources.Resources.Menu
        Me.lnklblC1_Entry_Menu.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblC1_Entry_Menu.Location = New System.Drawing.Point(696, 595)
        Me.lnklblC1_Entry_Menu.Name = "lnklblC1_Entry_Menu"
        Me.lnklblC1_Entry_Menu.Size = New System.Drawing.Size(44, 37)
        Me.lnklblC1_Entry_Menu.TabIndex = 21
        Me.lnklblC1_Entry_Menu.TabStop = True
        Me.lnklblC1_Entry_Menu.Text = "   "
        Me.ttC1_Entry.SetToolTip(Me.lnklblC1_Entry_Menu, "Menu")
        '
        'cbxC1_Entry_Cabin
        '
        Me.cbxC1_Entry_Cabin.AutoSize = True
        Me.cbxC1_Entry_Cabin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxC1_Entry_Cabin.Location = New System.Drawing.Point(514, 224)
        Me.cbxC1_Entry_Cabin.Name = "cbxC1_Entry_Cabin"
        Me.cbxC1_Entry_Cabin.Size = New System.Drawing.Size(15, 14)
        Me.cbxC1_Entry_Cabin.TabIndex = 6
        Me.ttC1_Entry.SetToolTip(Me.cbxC1_Entry_Cabin, "Click if repair is insde the cockpit or cabin")
        Me.cbxC1_Entry_Cabin.UseVisualStyleBackColor = True
        '
        'lnklblC1_Entry_Desc_38
        '
        Me.lnklblC1_Entry_Desc_38.AutoSize = True
        Me.lnklblC1_Entry_Desc_38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC1_Entry_Desc_38.Location = New System.Drawing.Point(40, 223)
        Me.lnklblC1_Entry_Desc_38.Name = "lnklblC1_Entry_Desc_38"
        Me.lnklblC1_Entry_Desc_38.Size = New System.Drawing.Size(132, 15)
        Me.lnklblC1_Entry_Desc_38.TabIndex = 17
        Me.lnklblC1_Entry_Desc_38.TabStop = True
        Me.lnklblC1_Entry_Desc_38.Text = "Inside Cockpit or Cabin"
        Me.ttC1_Entry.SetToolTip(Me.lnklblC1_Entry_Desc_38, "Tell me more...")
        '
        'txtC1_Entry_Hrs5
        '
        Me.txtC1_Entry_Hrs5.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtC1_Entry_Hrs5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC1_Entry_Hrs5.Location = New System.Drawing.Point(615, 171)
        Me.txtC1_Entry_Hrs5.Name = "txtC1_Entry_Hrs5"
        Me.txtC1_Entry_Hrs5.ReadOnly = True
        Me.txtC1_Entry_Hrs5.Size = New System.Drawing.Size(118, 21)
        Me.txtC1_Entry_Hrs5.TabIndex = 119
        Me.txtC1_Entry_Hrs5.TabStop = False
        Me.txtC1_Entry_Hrs5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblC1_Entry_1
        '
        Me.lblC1_Entry_1.AutoSize = True
        Me.lblC1_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC1_Entry_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblC1_Entry_1.Location = New System.Drawing.Point(12, 32)
        Me.lblC1_Entry_1.Name = "lblC1_Entry_1"
        Me.lblC1_Entry_1.Size = New System.Drawing.Size(277, 30)
        Me.lblC1_Entry_1.TabIndex = 120
        Me.lblC1_Entry_1.Text = "Measurements should include adequate room for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "blending or to neares" & _
            "t panel, edge or bodyline."
        '
        'lblC1_Entry_10
        '
        Me.lblC1_Entry_10.AutoSize = True
        Me.lblC1_Entry_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC1_Entry_10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblC1_Entry_10.Location = New System.Drawing.Point(142, 94)
        Me.lblC1_Entry_10.Name = "lblC1_Entry_10"
        Me.lblC1_Entry_10.Size = New System.Drawing.Size(127, 15)
        Me.lblC1_Entry_10.TabIndex = 124
        Me.lblC1_Entry_10.Text = "(Minimum width of 9"")"
        '
        'cboxC1_Entry_Solid
        '
        Me.cboxC1_Entry_Solid.AutoSize = True
        Me.cboxC1_Entry_Solid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxC1_Entry_Solid.Location = New System.Drawing.Point(515, 124)
        Me.cboxC1_Entry_Solid.Name = "cboxC1_Entry_Solid"
        Me.cboxC1_Entry_Solid.Size = New System.Drawing.Size(54, 19)
        Me.cboxC1_Entry_Solid.TabIndex = 1
        Me.cboxC1_Entry_Solid.Text = "Solid"
        Me.cboxC1_Entry_Solid.UseVisualStyleBackColor = True
        '
        'cboxC1_Entry_Metallic
        '
        Me.cboxC1_Entry_Metallic.AutoSize = True
        Me.cboxC1_Entry_Metallic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxC1_Entry_Metallic.Location = New System.Drawing.Point(515, 139)
        Me.cboxC1_Entry_Metallic.Name = "cboxC1_Entry_Metallic"
        Me.cboxC1_Entry_Metallic.Size = New System.Drawing.Size(69, 19)
        Me.cboxC1_Entry_Metallic.TabIndex = 2
        Me.cboxC1_Entry_Metallic.Text = "Metallic"
        Me.cboxC1_Entry_Metallic.UseVisualStyleBackColor = True
        '
        'lblC1_Entry_5
        '
        Me.lblC1_Entry_5.AutoSize = True
        Me.lblC1_Entry_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC1_Entry_5.ForeColor = System.Drawing.Color.Green
        Me.lblC1_Entry_5.Location = New System.Drawing.Point(604, 32)
        Me.lblC1_Entry_5.Name = "lblC1_Entry_5"
        Me.lblC1_Entry_5.Size = New System.Drawing.Size(146, 30)
        Me.lblC1_Entry_5.TabIndex = 125
        Me.lblC1_Entry_5.Text = "Press F5 to access " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "square feet calculator"
        Me.lblC1_Entry_5.Visible = False
        '
        'txtC1_Entry_Hrs6
        '
        Me.txtC1_Entry_Hrs6.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtC1_Entry_Hrs6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC1_Entry_Hrs6.Location = New System.Drawing.Point(615, 220)
        Me.txtC1_Entry_Hrs6.Name = "txtC1_Entry_Hrs6"
        Me.txtC1_Entry_Hrs6.ReadOnly = True
        Me.txtC1_Entry_Hrs6.Size = New System.Drawing.Size(118, 21)
        Me.txtC1_Entry_Hrs6.TabIndex = 220
        Me.txtC1_Entry_Hrs6.TabStop = False
        Me.txtC1_Entry_Hrs6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblC1_Entry_2
        '
        Me.lblC1_Entry_2.AutoSize = True
        Me.lblC1_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC1_Entry_2.Location = New System.Drawing.Point(613, 388)
        Me.lblC1_Entry_2.Name = "lblC1_Entry_2"
        Me.lblC1_Entry_2.Size = New System.Drawing.Size(98, 15)
        Me.lblC1_Entry_2.TabIndex = 227
        Me.lblC1_Entry_2.Text = "Justified Change"
        '
        'lblC1_Entry_7
        '
        Me.lblC1_Entry_7.AutoSize = True
        Me.lblC1_Entry_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC1_Entry_7.Location = New System.Drawing.Point(604, 440)
        Me.lblC1_Entry_7.Name = "lblC1_Entry_7"
        Me.lblC1_Entry_7.Size = New System.Drawing.Size(14, 15)
        Me.lblC1_Entry_7.TabIndex = 226
        Me.lblC1_Entry_7.Text = "$"
        '
        'lblC1_Entry_6
        '
        Me.lblC1_Entry_6.AutoSize = True
        Me.lblC1_Entry_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC1_Entry_6.Location = New System.Drawing.Point(702, 412)
        Me.lblC1_Entry_6.Name = "lblC1_Entry_6"
        Me.lblC1_Entry_6.Size = New System.Drawing.Size(26, 15)
        Me.lblC1_Entry_6.TabIndex = 225
        Me.lblC1_Entry_6.Text = "Hrs"
        '
        'txtC1_Entry_Ovr_Mat
        '
        Me.txtC1_Entry_Ovr_Mat.BackColor = System.Drawing.Color.White
        Me.txtC1_Entry_Ovr_Mat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC1_Entry_Ovr_Mat.ForeColor = System.Drawing.Color.Red
        Me.txtC1_Entry_Ovr_Mat.Location = New System.Drawing.Point(626, 437)
        Me.txtC1_Entry_Ovr_Mat.MaxLength = 8
        Me.txtC1_Entry_Ovr_Mat.Name = "txtC1_Entry_Ovr_Mat"
        Me.txtC1_Entry_Ovr_Mat.Size = New System.Drawing.Size(70, 21)
        Me.txtC1_Entry_Ovr_Mat.TabIndex = 8
        Me.txtC1_Entry_Ovr_Mat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtC1_Entry_Ovr_Hrs
        '
        Me.txtC1_Entry_Ovr_Hrs.BackColor = System.Drawing.Color.White
        Me.txtC1_Entry_Ovr_Hrs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC1_Entry_Ovr_Hrs.ForeColor = System.Drawing.Color.Red
        Me.txtC1_Entry_Ovr_Hrs.Location = New System.Drawing.Point(626, 406)
        Me.txtC1_Entry_Ovr_Hrs.MaxLength = 7
        Me.txtC1_Entry_Ovr_Hrs.Name = "txtC1_Entry_Ovr_Hrs"
        Me.txtC1_Entry_Ovr_Hrs.Size = New System.Drawing.Size(70, 21)
        Me.txtC1_Entry_Ovr_Hrs.TabIndex = 7
        Me.txtC1_Entry_Ovr_Hrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtC1_Entry_Count
        '
        Me.txtC1_Entry_Count.Location = New System.Drawing.Point(667, 554)
        Me.txtC1_Entry_Count.Name = "txtC1_Entry_Count"
        Me.txtC1_Entry_Count.ReadOnly = True
        Me.txtC1_Entry_Count.Size = New System.Drawing.Size(29, 20)
        Me.txtC1_Entry_Count.TabIndex = 260
        '
        'frmC1_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtC1_Entry_Count)
        Me.Controls.Add(Me.lblC1_Entry_2)
        Me.Controls.Add(Me.lblC1_Entry_7)
        Me.Controls.Add(Me.lblC1_Entry_6)
        Me.Controls.Add(Me.txtC1_Entry_Ovr_Mat)
        Me.Controls.Add(Me.txtC1_Entry_Ovr_Hrs)
        Me.Controls.Add(Me.cbxC1_Entry_Cabin)
        Me.Controls.Add(Me.lnklblC1_Entry_Desc_38)
        Me.Controls.Add(Me.txtC1_Entry_Hrs6)
        Me.Controls.Add(Me.lblC1_Entry_5)
        Me.Controls.Add(Me.cboxC1_Entry_Metallic)
        Me.Controls.Add(Me.cboxC1_Entry_Solid)
        Me.Controls.Add(Me.lnklblC1_Entry_Desc_18)
        Me.Controls.Add(Me.lnklblC1_Entry_Desc_35)
        Me.Controls.Add(Me.lnklblC1_Entry_Desc_11)
        Me.Controls.Add(Me.lblC1_Entry_10)
        Me.Controls.Add(Me.lnklblC1_Entry_Desc_13)
        Me.Controls.Add(Me.lblC1_Entry_1)
        Me.Controls.Add(Me.txtC1_Entry_Hrs5)
        Me.Controls.Add(Me.cbxC1_Entry_Bottom)
        Me.Controls.Add(Me.txtC1_Entry_Hrs2)
        Me.Controls.Add(Me.lblC1_Entry_SqFt)
        Me.Controls.Add(Me.txtC1_Entry_Hrs1)
        Me.Controls.Add(Me.lblC1_Entry_20)
        Me.Controls.Add(Me.lblC1_Entry_9)
        Me.Controls.Add(Me.txtC1_Entry_Total_Lbr)
        Me.Controls.Add(Me.lblC1_Entry_19)
        Me.Controls.Add(Me.lblC1_Entry_13)
        Me.Controls.Add(Me.btnC1_Entry_Add)
        Me.Controls.Add(Me.lblC1_Entry_11)
        Me.Controls.Add(Me.txtC1_Entry_1)
        Me.Controls.Add(Me.txtC1_Entry_Desc)
        Me.Controls.Add(Me.lblC1_Entry_8)
        Me.Controls.Add(Me.lnklblC1_Entry_Back)
        Me.Controls.Add(Me.lnklblC1_Entry_Menu)
        Me.Controls.Add(Me.lblC1_Entry_Footer)
        Me.Controls.Add(Me.txtC1_Entry_Total_Mat)
        Me.Controls.Add(Me.btnC1_Entry_Reset)
        Me.Controls.Add(Me.lnklblC1_Entry_Desc_25)
        Me.Name = "frmC1_Entry"
        Me.Text = " Single Stage Painting"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblC1_Entry_SqFt As System.Windows.Forms.Label
    Friend WithEvents txtC1_Entry_Hrs1 As System.Windows.Forms.TextBox
    Friend WithEvents lblC1_Entry_20 As System.Windows.Forms.Label
    Friend WithEvents lblC1_Entry_9 As System.Windows.Forms.Label
    Friend WithEvents txtC1_Entry_Total_Lbr As System.Windows.Forms.TextBox
    Friend WithEvents lblC1_Entry_19 As System.Windows.Forms.Label
    Friend WithEvents lblC1_Entry_13 As System.Windows.Forms.Label
    Friend WithEvents btnC1_Entry_Add As System.Windows.Forms.Button
    Friend WithEvents lblC1_Entry_11 As System.Windows.Forms.Label
    Friend WithEvents txtC1_Entry_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtC1_Entry_Desc As System.Windows.Forms.TextBox
    Friend WithEvents lblC1_Entry_8 As System.Windows.Forms.Label
    Friend WithEvents lnklblC1_Entry_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblC1_Entry_Menu As System.Windows.Forms.LinkLabel
    Friend WithEvents lblC1_Entry_Footer As System.Windows.Forms.Label
    Friend WithEvents txtC1_Entry_Total_Mat As System.Windows.Forms.TextBox
    Friend WithEvents btnC1_Entry_Reset As System.Windows.Forms.Button
    Friend WithEvents lnklblC1_Entry_Desc_25 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtC1_Entry_Hrs2 As System.Windows.Forms.TextBox
    Friend WithEvents ttC1_Entry As System.Windows.Forms.ToolTip
    Friend WithEvents txtC1_Entry_Hrs5 As System.Windows.Forms.TextBox
    Friend WithEvents cbxC1_Entry_Bottom As System.Windows.Forms.CheckBox
    Friend WithEvents lblC1_Entry_1 As System.Windows.Forms.Label
    Friend WithEvents lnklblC1_Entry_Desc_13 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblC1_Entry_10 As System.Windows.Forms.Label
    Friend WithEvents lnklblC1_Entry_Desc_11 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblC1_Entry_Desc_35 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblC1_Entry_Desc_18 As System.Windows.Forms.LinkLabel
    Friend WithEvents cboxC1_Entry_Solid As System.Windows.Forms.CheckBox
    Friend WithEvents cboxC1_Entry_Metallic As System.Windows.Forms.CheckBox
    Friend WithEvents lblC1_Entry_5 As System.Windows.Forms.Label
    Friend WithEvents cbxC1_Entry_Cabin As System.Windows.Forms.CheckBox
    Friend WithEvents lnklblC1_Entry_Desc_38 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtC1_Entry_Hrs6 As System.Windows.Forms.TextBox
    Friend WithEvents lblC1_Entry_2 As System.Windows.Forms.Label
    Friend WithEvents lblC1_Entry_7 As System.Windows.Forms.Label
    Friend WithEvents lblC1_Entry_6 As System.Windows.Forms.Label
    Friend WithEvents txtC1_Entry_Ovr_Mat As System.Windows.Forms.TextBox
    Friend WithEvents txtC1_Entry_Ovr_Hrs As System.Windows.Forms.TextBox
    Friend WithEvents txtC1_Entry_Count As System.Windows.Forms.TextBox
End Class
