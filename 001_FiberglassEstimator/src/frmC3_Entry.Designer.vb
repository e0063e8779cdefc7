<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmC3_Entry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmC3_Entry))
        Me.lblC3_Entry_SqFt = New System.Windows.Forms.Label
        Me.txtC3_Entry_Hrs1 = New System.Windows.Forms.TextBox
        Me.lblC3_Entry_20 = New System.Windows.Forms.Label
        Me.lblC3_Entry_9 = New System.Windows.Forms.Label
        Me.txtC3_Entry_Total_Lbr = New System.Windows.Forms.TextBox
        Me.lblC3_Entry_19 = New System.Windows.Forms.Label
        Me.btnC3_Entry_Add = New System.Windows.Forms.Button
        Me.lblC3_Entry_11 = New System.Windows.Forms.Label
        Me.txtC3_Entry_1 = New System.Windows.Forms.TextBox
        Me.txtC3_Entry_Desc = New System.Windows.Forms.TextBox
        Me.lblC3_Entry_8 = New System.Windows.Forms.Label
        Me.lblC3_Entry_Footer = New System.Windows.Forms.Label
        Me.txtC3_Entry_Total_Mat = New System.Windows.Forms.TextBox
        Me.btnC3_Entry_Reset = New System.Windows.Forms.Button
        Me.lnklblC3_Entry_Desc_25 = New System.Windows.Forms.LinkLabel
        Me.ttC3_Entry = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnklblC3_Entry_Desc_13 = New System.Windows.Forms.LinkLabel
        Me.lnklblC3_Entry_Desc_35 = New System.Windows.Forms.LinkLabel
        Me.lnklblC3_Entry_Desc_18 = New System.Windows.Forms.LinkLabel
        Me.cbxC3_Entry_Bottom = New System.Windows.Forms.CheckBox
        Me.lnklblC3_Entry_Back = New System.Windows.Forms.LinkLabel
        Me.lnklblC3_Entry_Menu = New System.Windows.Forms.LinkLabel
        Me.cbxC3_Entry_Cabin = New System.Windows.Forms.CheckBox
        Me.lnklblC3_Entry_Desc_38 = New System.Windows.Forms.LinkLabel
        Me.txtC3_Entry_Hrs5 = New System.Windows.Forms.TextBox
        Me.lblC3_Entry_1 = New System.Windows.Forms.Label
        Me.lblC3_Entry_10 = New System.Windows.Forms.Label
        Me.lblC3_Entry_5 = New System.Windows.Forms.Label
        Me.txtC3_Entry_Hrs6 = New System.Windows.Forms.TextBox
        Me.lblC3_Entry_2 = New System.Windows.Forms.Label
        Me.lblC3_Entry_7 = New System.Windows.Forms.Label
        Me.lblC3_Entry_6 = New System.Windows.Forms.Label
        Me.txtC3_Entry_Ovr_Mat = New System.Windows.Forms.TextBox
        Me.txtC3_Entry_Ovr_Hrs = New System.Windows.Forms.TextBox
        Me.txtC3_Entry_Count = New System.Windows.Forms.TextBox
        Me.lblC3_Entry_3 = New System.Windows.Forms.Label
        Me.txtC3_Entry_3 = New System.Windows.Forms.TextBox
        Me.lnklblC3_Entry_Desc_57 = New System.Windows.Forms.LinkLabel
        Me.txtC3_Entry_Hrs3 = New System.Windows.Forms.TextBox
        Me.txtC3_Entry_2 = New System.Windows.Forms.TextBox
        Me.lnklblC3_Entry_Desc_57_2 = New System.Windows.Forms.LinkLabel
        Me.txtC3_Entry_Hrs2 = New System.Windows.Forms.TextBox
        Me.lblC3_Entry_4 = New System.Windows.Forms.Label
        Me.lnklblC3_Entry_Desc_58 = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'lblC3_Entry_SqFt
        '
        Me.lblC3_Entry_SqFt.AutoSize = True
        Me.lblC3_Entry_SqFt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC3_Entry_SqFt.Location = New System.Drawing.Point(511, 47)
        Me.lblC3_Entry_SqFt.Name = "lblC3_Entry_SqFt"
        Me.lblC3_Entry_SqFt.Size = New System.Drawing.Size(74, 15)
        Me.lblC3_Entry_SqFt.TabIndex = 109
        Me.lblC3_Entry_SqFt.Text = "Square Feet"
        '
        'txtC3_Entry_Hrs1
        '
        Me.txtC3_Entry_Hrs1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtC3_Entry_Hrs1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3_Entry_Hrs1.Location = New System.Drawing.Point(615, 77)
        Me.txtC3_Entry_Hrs1.Name = "txtC3_Entry_Hrs1"
        Me.txtC3_Entry_Hrs1.ReadOnly = True
        Me.txtC3_Entry_Hrs1.Size = New System.Drawing.Size(118, 21)
        Me.txtC3_Entry_Hrs1.TabIndex = 105
        Me.txtC3_Entry_Hrs1.TabStop = False
        Me.txtC3_Entry_Hrs1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblC3_Entry_20
        '
        Me.lblC3_Entry_20.AutoSize = True
        Me.lblC3_Entry_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC3_Entry_20.Location = New System.Drawing.Point(12, 8)
        Me.lblC3_Entry_20.Name = "lblC3_Entry_20"
        Me.lblC3_Entry_20.Size = New System.Drawing.Size(440, 15)
        Me.lblC3_Entry_20.TabIndex = 104
        Me.lblC3_Entry_20.Text = "Separate refinish areas should be added and calculated separately."
        '
        'lblC3_Entry_9
        '
        Me.lblC3_Entry_9.AutoSize = True
        Me.lblC3_Entry_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC3_Entry_9.Location = New System.Drawing.Point(560, 412)
        Me.lblC3_Entry_9.Name = "lblC3_Entry_9"
        Me.lblC3_Entry_9.Size = New System.Drawing.Size(26, 15)
        Me.lblC3_Entry_9.TabIndex = 102
        Me.lblC3_Entry_9.Text = "Hrs"
        '
        'txtC3_Entry_Total_Lbr
        '
        Me.txtC3_Entry_Total_Lbr.BackColor = System.Drawing.Color.White
        Me.txtC3_Entry_Total_Lbr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3_Entry_Total_Lbr.Location = New System.Drawing.Point(484, 406)
        Me.txtC3_Entry_Total_Lbr.Name = "txtC3_Entry_Total_Lbr"
        Me.txtC3_Entry_Total_Lbr.ReadOnly = True
        Me.txtC3_Entry_Total_Lbr.Size = New System.Drawing.Size(70, 21)
        Me.txtC3_Entry_Total_Lbr.TabIndex = 100
        Me.txtC3_Entry_Total_Lbr.TabStop = False
        Me.txtC3_Entry_Total_Lbr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblC3_Entry_19
        '
        Me.lblC3_Entry_19.AutoSize = True
        Me.lblC3_Entry_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC3_Entry_19.Location = New System.Drawing.Point(325, 412)
        Me.lblC3_Entry_19.Name = "lblC3_Entry_19"
        Me.lblC3_Entry_19.Size = New System.Drawing.Size(117, 15)
        Me.lblC3_Entry_19.TabIndex = 99
        Me.lblC3_Entry_19.Text = "Total Refinish Labor"
        '
        'btnC3_Entry_Add
        '
        Me.btnC3_Entry_Add.Enabled = False
        Me.btnC3_Entry_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnC3_Entry_Add.Location = New System.Drawing.Point(667, 501)
        Me.btnC3_Entry_Add.Name = "btnC3_Entry_Add"
        Me.btnC3_Entry_Add.Size = New System.Drawing.Size(44, 24)
        Me.btnC3_Entry_Add.TabIndex = 8
        Me.btnC3_Entry_Add.Text = "ADD"
        Me.btnC3_Entry_Add.UseVisualStyleBackColor = True
        '
        'lblC3_Entry_11
        '
        Me.lblC3_Entry_11.AutoSize = True
        Me.lblC3_Entry_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC3_Entry_11.Location = New System.Drawing.Point(462, 437)
        Me.lblC3_Entry_11.Name = "lblC3_Entry_11"
        Me.lblC3_Entry_11.Size = New System.Drawing.Size(14, 15)
        Me.lblC3_Entry_11.TabIndex = 94
        Me.lblC3_Entry_11.Text = "$"
        '
        'txtC3_Entry_1
        '
        Me.txtC3_Entry_1.BackColor = System.Drawing.Color.White
        Me.txtC3_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3_Entry_1.Location = New System.Drawing.Point(515, 77)
        Me.txtC3_Entry_1.MaxLength = 8
        Me.txtC3_Entry_1.Name = "txtC3_Entry_1"
        Me.txtC3_Entry_1.Size = New System.Drawing.Size(70, 21)
        Me.txtC3_Entry_1.TabIndex = 0
        Me.ttC3_Entry.SetToolTip(Me.txtC3_Entry_1, "Press F5 to access square feet calculator")
        '
        'txtC3_Entry_Desc
        '
        Me.txtC3_Entry_Desc.BackColor = System.Drawing.Color.White
        Me.txtC3_Entry_Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3_Entry_Desc.Location = New System.Drawing.Point(410, 499)
        Me.txtC3_Entry_Desc.MaxLength = 120
        Me.txtC3_Entry_Desc.Multiline = True
        Me.txtC3_Entry_Desc.Name = "txtC3_Entry_Desc"
        Me.txtC3_Entry_Desc.Size = New System.Drawing.Size(234, 75)
        Me.txtC3_Entry_Desc.TabIndex = 7
        Me.ttC3_Entry.SetToolTip(Me.txtC3_Entry_Desc, "To enter pre-defined text, Press" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTL+F1 for Mask, prep & refinish" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTL+F2 for Mask, prep, refinish, sand & buff" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTL+F3 for" & _
                " Match, mask, prep, refinish & buff" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTL+F4 for Refinish")
        '
        'lblC3_Entry_8
        '
        Me.lblC3_Entry_8.AutoSize = True
        Me.lblC3_Entry_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC3_Entry_8.Location = New System.Drawing.Point(134, 501)
        Me.lblC3_Entry_8.Name = "lblC3_Entry_8"
        Me.lblC3_Entry_8.Size = New System.Drawing.Size(0, 15)
        Me.lblC3_Entry_8.TabIndex = 93
        '
        'lblC3_Entry_Footer
        '
        Me.lblC3_Entry_Footer.AutoSize = True
        Me.lblC3_Entry_Footer.Location = New System.Drawing.Point(142, 606)
        Me.lblC3_Entry_Footer.Name = "lblC3_Entry_Footer"
        Me.lblC3_Entry_Footer.Size = New System.Drawing.Size(34, 13)
        Me.lblC3_Entry_Footer.TabIndex = 92
        Me.lblC3_Entry_Footer.Text = "footer"
        '
        'txtC3_Entry_Total_Mat
        '
        Me.txtC3_Entry_Total_Mat.BackColor = System.Drawing.Color.White
        Me.txtC3_Entry_Total_Mat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3_Entry_Total_Mat.Location = New System.Drawing.Point(484, 437)
        Me.txtC3_Entry_Total_Mat.Name = "txtC3_Entry_Total_Mat"
        Me.txtC3_Entry_Total_Mat.ReadOnly = True
        Me.txtC3_Entry_Total_Mat.Size = New System.Drawing.Size(70, 21)
        Me.txtC3_Entry_Total_Mat.TabIndex = 87
        Me.txtC3_Entry_Total_Mat.TabStop = False
        Me.txtC3_Entry_Total_Mat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnC3_Entry_Reset
        '
        Me.btnC3_Entry_Reset.Location = New System.Drawing.Point(12, 517)
        Me.btnC3_Entry_Reset.Name = "btnC3_Entry_Reset"
        Me.btnC3_Entry_Reset.Size = New System.Drawing.Size(70, 29)
        Me.btnC3_Entry_Reset.TabIndex = 16
        Me.btnC3_Entry_Reset.Text = "Reset"
        Me.btnC3_Entry_Reset.UseVisualStyleBackColor = True
        '
        'lnklblC3_Entry_Desc_25
        '
        Me.lnklblC3_Entry_Desc_25.AutoSize = True
        Me.lnklblC3_Entry_Desc_25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC3_Entry_Desc_25.Location = New System.Drawing.Point(39, 94)
        Me.lnklblC3_Entry_Desc_25.Name = "lnklblC3_Entry_Desc_25"
        Me.lnklblC3_Entry_Desc_25.Size = New System.Drawing.Size(102, 15)
        Me.lnklblC3_Entry_Desc_25.TabIndex = 10
        Me.lnklblC3_Entry_Desc_25.TabStop = True
        Me.lnklblC3_Entry_Desc_25.Text = "Determine Sq. Ft."
        Me.ttC3_Entry.SetToolTip(Me.lnklblC3_Entry_Desc_25, "How to measure")
        Me.ttC3_Entry.AutoPopDelay = 50000
        Me.ttC3_Entry.InitialDelay = 500
        Me.ttC3_Entry.ReshowDelay = 100
        '
        'lnklblC3_Entry_Desc_13
        '
        Me.lnklblC3_Entry_Desc_13.AutoSize = True
        Me.lnklblC3_Entry_Desc_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC3_Entry_Desc_13.Location = New System.Drawing.Point(39, 79)
        Me.lnklblC3_Entry_Desc_13.Name = "lnklblC3_Entry_Desc_13"
        Me.lnklblC3_Entry_Desc_13.Size = New System.Drawing.Size(52, 15)
        Me.lnklblC3_Entry_Desc_13.TabIndex = 9
        Me.lnklblC3_Entry_Desc_13.TabStop = True
        Me.lnklblC3_Entry_Desc_13.Text = "Painting"
        Me.ttC3_Entry.SetToolTip(Me.lnklblC3_Entry_Desc_13, "Tell me more...")
        '
        'lnklblC3_Entry_Desc_35
        '
        Me.lnklblC3_Entry_Desc_35.AutoSize = True
        Me.lnklblC3_Entry_Desc_35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC3_Entry_Desc_35.Location = New System.Drawing.Point(39, 212)
        Me.lnklblC3_Entry_Desc_35.Name = "lnklblC3_Entry_Desc_35"
        Me.lnklblC3_Entry_Desc_35.Size = New System.Drawing.Size(99, 15)
        Me.lnklblC3_Entry_Desc_35.TabIndex = 13
        Me.lnklblC3_Entry_Desc_35.TabStop = True
        Me.lnklblC3_Entry_Desc_35.Text = "Boat Hull Bottom"
        Me.ttC3_Entry.SetToolTip(Me.lnklblC3_Entry_Desc_35, "Tell me more...")
        '
        'lnklblC3_Entry_Desc_18
        '
        Me.lnklblC3_Entry_Desc_18.AutoSize = True
        Me.lnklblC3_Entry_Desc_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC3_Entry_Desc_18.Location = New System.Drawing.Point(325, 440)
        Me.lnklblC3_Entry_Desc_18.Name = "lnklblC3_Entry_Desc_18"
        Me.lnklblC3_Entry_Desc_18.Size = New System.Drawing.Size(58, 15)
        Me.lnklblC3_Entry_Desc_18.TabIndex = 15
        Me.lnklblC3_Entry_Desc_18.TabStop = True
        Me.lnklblC3_Entry_Desc_18.Text = "Materials"
        Me.ttC3_Entry.SetToolTip(Me.lnklblC3_Entry_Desc_18, "Tell me more...")
        '
        'cbxC3_Entry_Bottom
        '
        Me.cbxC3_Entry_Bottom.AutoSize = True
        Me.cbxC3_Entry_Bottom.Location = New System.Drawing.Point(514, 214)
        Me.cbxC3_Entry_Bottom.Name = "cbxC3_Entry_Bottom"
        Me.cbxC3_Entry_Bottom.Size = New System.Drawing.Size(15, 14)
        Me.cbxC3_Entry_Bottom.TabIndex = 3
        Me.ttC3_Entry.SetToolTip(Me.cbxC3_Entry_Bottom, "Click if Boat Hull Bottom")
        Me.cbxC3_Entry_Bottom.UseVisualStyleBackColor = True
        '
        'lnklblC3_Entry_Back
        '
        Me.lnklblC3_Entry_Back.AutoSize = True
        Me.lnklblC3_Entry_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC3_Entry_Back.Image = My.Resources.Resources.Navigation_Arrow_Back
        Me.lnklblC3_Entry_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblC3_Entry_Back.Location = New System.Drawing.Point(12, 606)
        Me.lnklblC3_Entry_Back.Name = "lnklblC3_Entry_Back"
        Me.lnklblC3_Entry_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblC3_Entry_Back.TabIndex = 17
        Me.lnklblC3_Entry_Back.TabStop = True
        Me.lnklblC3_Entry_Back.Text = "      "
        Me.ttC3_Entry.SetToolTip(Me.lnklblC3_Entry_Back, "Back")
        '
        'lnklblC3_Entry_Menu
        '
        Me.lnklblC3_Entry_Menu.AutoSize = True
        Me.lnklblC3_Entry_Menu.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC3_Entry_Menu.Image = My.Resources.Resources.Menu
        Me.lnklblC3_Entry_Menu.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblC3_Entry_Menu.Location = New System.Drawing.Point(696, 595)
        Me.lnklblC3_Entry_Menu.Name = "lnklblC3_Entry_Menu"
        Me.lnklblC3_Entry_Menu.Size = New System.Drawing.Size(44, 37)
        Me.lnklblC3_Entry_Menu.TabIndex = 18
        Me.lnklblC3_Entry_Menu.TabStop = True
        Me.lnklblC3_Entry_Menu.Text = "   "
        Me.ttC3_Entry.SetToolTip(Me.lnklblC3_Entry_Menu, "Menu")
        '
        'cbxC3_Entry_Cabin
        '
        Me.cbxC3_Entry_Cabin.AutoSize = True
        Me.cbxC3_Entry_Cabin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxC3_Entry_Cabin.Location = New System.Drawing.Point(514, 257)
        Me.cbxC3_Entry_Cabin.Name = "cbxC3_Entry_Cabin"
        Me.cbxC3_Entry_Cabin.Size = New System.Drawing.Size(15, 14)
        Me.cbxC3_Entry_Cabin.TabIndex = 4
        Me.ttC3_Entry.SetToolTip(Me.cbxC3_Entry_Cabin, "Click if repair is insde the cockpit or cabin")
        Me.cbxC3_Entry_Cabin.UseVisualStyleBackColor = True
        '
        'lnklblC3_Entry_Desc_38
        '
        Me.lnklblC3_Entry_Desc_38.AutoSize = True
        Me.lnklblC3_Entry_Desc_38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC3_Entry_Desc_38.Location = New System.Drawing.Point(39, 256)
        Me.lnklblC3_Entry_Desc_38.Name = "lnklblC3_Entry_Desc_38"
        Me.lnklblC3_Entry_Desc_38.Size = New System.Drawing.Size(132, 15)
        Me.lnklblC3_Entry_Desc_38.TabIndex = 14
        Me.lnklblC3_Entry_Desc_38.TabStop = True
        Me.lnklblC3_Entry_Desc_38.Text = "Inside Cockpit or Cabin"
        Me.ttC3_Entry.SetToolTip(Me.lnklblC3_Entry_Desc_38, "Tell me more...")
        '
        'txtC3_Entry_Hrs5
        '
        Me.txtC3_Entry_Hrs5.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtC3_Entry_Hrs5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3_Entry_Hrs5.Location = New System.Drawing.Point(615, 209)
        Me.txtC3_Entry_Hrs5.Name = "txtC3_Entry_Hrs5"
        Me.txtC3_Entry_Hrs5.ReadOnly = True
        Me.txtC3_Entry_Hrs5.Size = New System.Drawing.Size(118, 21)
        Me.txtC3_Entry_Hrs5.TabIndex = 119
        Me.txtC3_Entry_Hrs5.TabStop = False
        Me.txtC3_Entry_Hrs5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblC3_Entry_1
        '
        Me.lblC3_Entry_1.AutoSize = True
        Me.lblC3_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC3_Entry_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblC3_Entry_1.Location = New System.Drawing.Point(12, 32)
        Me.lblC3_Entry_1.Name = "lblC3_Entry_1"
        Me.lblC3_Entry_1.Size = New System.Drawing.Size(277, 30)
        Me.lblC3_Entry_1.TabIndex = 120
        Me.lblC3_Entry_1.Text = "Measurements should include adequate room for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "blending or to nearest panel, edge or bodyline."
        '
        'lblC3_Entry_10
        '
        Me.lblC3_Entry_10.AutoSize = True
        Me.lblC3_Entry_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC3_Entry_10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblC3_Entry_10.Location = New System.Drawing.Point(142, 94)
        Me.lblC3_Entry_10.Name = "lblC3_Entry_10"
        Me.lblC3_Entry_10.Size = New System.Drawing.Size(127, 15)
        Me.lblC3_Entry_10.TabIndex = 124
        Me.lblC3_Entry_10.Text = "(Minimum width of 9"")"
        '
        'lblC3_Entry_5
        '
        Me.lblC3_Entry_5.AutoSize = True
        Me.lblC3_Entry_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC3_Entry_5.ForeColor = System.Drawing.Color.Green
        Me.lblC3_Entry_5.Location = New System.Drawing.Point(604, 32)
        Me.lblC3_Entry_5.Name = "lblC3_Entry_5"
        Me.lblC3_Entry_5.Size = New System.Drawing.Size(146, 30)
        Me.lblC3_Entry_5.TabIndex = 125
        Me.lblC3_Entry_5.Text = "Press F5 to access " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "square feet calculator"
        Me.lblC3_Entry_5.Visible = False
        '
        'txtC3_Entry_Hrs6
        '
        Me.txtC3_Entry_Hrs6.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtC3_Entry_Hrs6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3_Entry_Hrs6.Location = New System.Drawing.Point(615, 253)
        Me.txtC3_Entry_Hrs6.Name = "txtC3_Entry_Hrs6"
        Me.txtC3_Entry_Hrs6.ReadOnly = True
        Me.txtC3_Entry_Hrs6.Size = New System.Drawing.Size(118, 21)
        Me.txtC3_Entry_Hrs6.TabIndex = 220
        Me.txtC3_Entry_Hrs6.TabStop = False
        Me.txtC3_Entry_Hrs6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblC3_Entry_2
        '
        Me.lblC3_Entry_2.AutoSize = True
        Me.lblC3_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC3_Entry_2.Location = New System.Drawing.Point(613, 388)
        Me.lblC3_Entry_2.Name = "lblC3_Entry_2"
        Me.lblC3_Entry_2.Size = New System.Drawing.Size(98, 15)
        Me.lblC3_Entry_2.TabIndex = 227
        Me.lblC3_Entry_2.Text = "Justified Change"
        '
        'lblC3_Entry_7
        '
        Me.lblC3_Entry_7.AutoSize = True
        Me.lblC3_Entry_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC3_Entry_7.Location = New System.Drawing.Point(604, 440)
        Me.lblC3_Entry_7.Name = "lblC3_Entry_7"
        Me.lblC3_Entry_7.Size = New System.Drawing.Size(14, 15)
        Me.lblC3_Entry_7.TabIndex = 226
        Me.lblC3_Entry_7.Text = "$"
        '
        'lblC3_Entry_6
        '
        Me.lblC3_Entry_6.AutoSize = True
        Me.lblC3_Entry_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC3_Entry_6.Location = New System.Drawing.Point(702, 412)
        Me.lblC3_Entry_6.Name = "lblC3_Entry_6"
        Me.lblC3_Entry_6.Size = New System.Drawing.Size(26, 15)
        Me.lblC3_Entry_6.TabIndex = 225
        Me.lblC3_Entry_6.Text = "Hrs"
        '
        'txtC3_Entry_Ovr_Mat
        '
        Me.txtC3_Entry_Ovr_Mat.BackColor = System.Drawing.Color.White
        Me.txtC3_Entry_Ovr_Mat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3_Entry_Ovr_Mat.ForeColor = System.Drawing.Color.Red
        Me.txtC3_Entry_Ovr_Mat.Location = New System.Drawing.Point(626, 437)
        Me.txtC3_Entry_Ovr_Mat.MaxLength = 8
        Me.txtC3_Entry_Ovr_Mat.Name = "txtC3_Entry_Ovr_Mat"
        Me.txtC3_Entry_Ovr_Mat.Size = New System.Drawing.Size(70, 21)
        Me.txtC3_Entry_Ovr_Mat.TabIndex = 6
        Me.txtC3_Entry_Ovr_Mat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtC3_Entry_Ovr_Hrs
        '
        Me.txtC3_Entry_Ovr_Hrs.BackColor = System.Drawing.Color.White
        Me.txtC3_Entry_Ovr_Hrs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3_Entry_Ovr_Hrs.ForeColor = System.Drawing.Color.Red
        Me.txtC3_Entry_Ovr_Hrs.Location = New System.Drawing.Point(626, 406)
        Me.txtC3_Entry_Ovr_Hrs.MaxLength = 7
        Me.txtC3_Entry_Ovr_Hrs.Name = "txtC3_Entry_Ovr_Hrs"
        Me.txtC3_Entry_Ovr_Hrs.Size = New System.Drawing.Size(70, 21)
        Me.txtC3_Entry_Ovr_Hrs.TabIndex = 5
        Me.txtC3_Entry_Ovr_Hrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtC3_Entry_Count
        '
        Me.txtC3_Entry_Count.Location = New System.Drawing.Point(667, 554)
        Me.txtC3_Entry_Count.Name = "txtC3_Entry_Count"
        Me.txtC3_Entry_Count.ReadOnly = True
        Me.txtC3_Entry_Count.Size = New System.Drawing.Size(29, 20)
        Me.txtC3_Entry_Count.TabIndex = 260
        '
        'lblC3_Entry_3
        '
        Me.lblC3_Entry_3.AutoSize = True
        Me.lblC3_Entry_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC3_Entry_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblC3_Entry_3.Location = New System.Drawing.Point(97, 79)
        Me.lblC3_Entry_3.Name = "lblC3_Entry_3"
        Me.lblC3_Entry_3.Size = New System.Drawing.Size(273, 15)
        Me.lblC3_Entry_3.TabIndex = 261
        Me.lblC3_Entry_3.Text = "Total sq ft to refinish including blending and clear"
        '
        'txtC3_Entry_3
        '
        Me.txtC3_Entry_3.BackColor = System.Drawing.Color.White
        Me.txtC3_Entry_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3_Entry_3.Location = New System.Drawing.Point(515, 165)
        Me.txtC3_Entry_3.MaxLength = 2
        Me.txtC3_Entry_3.Name = "txtC3_Entry_3"
        Me.txtC3_Entry_3.Size = New System.Drawing.Size(33, 21)
        Me.txtC3_Entry_3.TabIndex = 2
        '
        'lnklblC3_Entry_Desc_57
        '
        Me.lnklblC3_Entry_Desc_57.AutoSize = True
        Me.lnklblC3_Entry_Desc_57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC3_Entry_Desc_57.Location = New System.Drawing.Point(39, 168)
        Me.lnklblC3_Entry_Desc_57.Name = "lnklblC3_Entry_Desc_57"
        Me.lnklblC3_Entry_Desc_57.Size = New System.Drawing.Size(203, 15)
        Me.lnklblC3_Entry_Desc_57.TabIndex = 12
        Me.lnklblC3_Entry_Desc_57.TabStop = True
        Me.lnklblC3_Entry_Desc_57.Text = "Number of metallic colors to refinish"
        '
        'txtC3_Entry_Hrs3
        '
        Me.txtC3_Entry_Hrs3.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtC3_Entry_Hrs3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3_Entry_Hrs3.Location = New System.Drawing.Point(615, 165)
        Me.txtC3_Entry_Hrs3.Name = "txtC3_Entry_Hrs3"
        Me.txtC3_Entry_Hrs3.ReadOnly = True
        Me.txtC3_Entry_Hrs3.Size = New System.Drawing.Size(118, 21)
        Me.txtC3_Entry_Hrs3.TabIndex = 264
        Me.txtC3_Entry_Hrs3.TabStop = False
        Me.txtC3_Entry_Hrs3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtC3_Entry_2
        '
        Me.txtC3_Entry_2.BackColor = System.Drawing.Color.White
        Me.txtC3_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3_Entry_2.Location = New System.Drawing.Point(515, 121)
        Me.txtC3_Entry_2.MaxLength = 2
        Me.txtC3_Entry_2.Name = "txtC3_Entry_2"
        Me.txtC3_Entry_2.Size = New System.Drawing.Size(33, 21)
        Me.txtC3_Entry_2.TabIndex = 1
        '
        'lnklblC3_Entry_Desc_57_2
        '
        Me.lnklblC3_Entry_Desc_57_2.AutoSize = True
        Me.lnklblC3_Entry_Desc_57_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC3_Entry_Desc_57_2.Location = New System.Drawing.Point(39, 124)
        Me.lnklblC3_Entry_Desc_57_2.Name = "lnklblC3_Entry_Desc_57_2"
        Me.lnklblC3_Entry_Desc_57_2.Size = New System.Drawing.Size(186, 15)
        Me.lnklblC3_Entry_Desc_57_2.TabIndex = 11
        Me.lnklblC3_Entry_Desc_57_2.TabStop = True
        Me.lnklblC3_Entry_Desc_57_2.Text = "Number of solid colors to refinish"
        '
        'txtC3_Entry_Hrs2
        '
        Me.txtC3_Entry_Hrs2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtC3_Entry_Hrs2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3_Entry_Hrs2.Location = New System.Drawing.Point(615, 121)
        Me.txtC3_Entry_Hrs2.Name = "txtC3_Entry_Hrs2"
        Me.txtC3_Entry_Hrs2.ReadOnly = True
        Me.txtC3_Entry_Hrs2.Size = New System.Drawing.Size(118, 21)
        Me.txtC3_Entry_Hrs2.TabIndex = 267
        Me.txtC3_Entry_Hrs2.TabStop = False
        Me.txtC3_Entry_Hrs2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblC3_Entry_4
        '
        Me.lblC3_Entry_4.AutoSize = True
        Me.lblC3_Entry_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC3_Entry_4.Location = New System.Drawing.Point(145, 499)
        Me.lblC3_Entry_4.Name = "lblC3_Entry_4"
        Me.lblC3_Entry_4.Size = New System.Drawing.Size(259, 75)
        Me.lblC3_Entry_4.TabIndex = 268
        Me.lblC3_Entry_4.Text = resources.GetString("lblC3_Entry_4.Text")
        '
        'lnklblC3_Entry_Desc_58
        '
        Me.lnklblC3_Entry_Desc_58.AutoSize = True
        Me.lnklblC3_Entry_Desc_58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC3_Entry_Desc_58.Location = New System.Drawing.Point(298, 94)
        Me.lnklblC3_Entry_Desc_58.Name = "lnklblC3_Entry_Desc_58"
        Me.lnklblC3_Entry_Desc_58.Size = New System.Drawing.Size(106, 15)
        Me.lnklblC3_Entry_Desc_58.TabIndex = 269
        Me.lnklblC3_Entry_Desc_58.TabStop = True
        Me.lnklblC3_Entry_Desc_58.Text = "Blending to Match"
        '
        'frmC3_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.lnklblC3_Entry_Desc_58)
        Me.Controls.Add(Me.lblC3_Entry_4)
        Me.Controls.Add(Me.txtC3_Entry_2)
        Me.Controls.Add(Me.lnklblC3_Entry_Desc_57_2)
        Me.Controls.Add(Me.txtC3_Entry_Hrs2)
        Me.Controls.Add(Me.txtC3_Entry_3)
        Me.Controls.Add(Me.lnklblC3_Entry_Desc_57)
        Me.Controls.Add(Me.txtC3_Entry_Hrs3)
        Me.Controls.Add(Me.lblC3_Entry_3)
        Me.Controls.Add(Me.txtC3_Entry_Count)
        Me.Controls.Add(Me.lblC3_Entry_2)
        Me.Controls.Add(Me.lblC3_Entry_7)
        Me.Controls.Add(Me.lblC3_Entry_6)
        Me.Controls.Add(Me.txtC3_Entry_Ovr_Mat)
        Me.Controls.Add(Me.txtC3_Entry_Ovr_Hrs)
        Me.Controls.Add(Me.cbxC3_Entry_Cabin)
        Me.Controls.Add(Me.lnklblC3_Entry_Desc_38)
        Me.Controls.Add(Me.txtC3_Entry_Hrs6)
        Me.Controls.Add(Me.lblC3_Entry_5)
        Me.Controls.Add(Me.lnklblC3_Entry_Desc_18)
        Me.Controls.Add(Me.lnklblC3_Entry_Desc_35)
        Me.Controls.Add(Me.lblC3_Entry_10)
        Me.Controls.Add(Me.lnklblC3_Entry_Desc_13)
        Me.Controls.Add(Me.lblC3_Entry_1)
        Me.Controls.Add(Me.txtC3_Entry_Hrs5)
        Me.Controls.Add(Me.cbxC3_Entry_Bottom)
        Me.Controls.Add(Me.lblC3_Entry_SqFt)
        Me.Controls.Add(Me.txtC3_Entry_Hrs1)
        Me.Controls.Add(Me.lblC3_Entry_20)
        Me.Controls.Add(Me.lblC3_Entry_9)
        Me.Controls.Add(Me.txtC3_Entry_Total_Lbr)
        Me.Controls.Add(Me.lblC3_Entry_19)
        Me.Controls.Add(Me.btnC3_Entry_Add)
        Me.Controls.Add(Me.lblC3_Entry_11)
        Me.Controls.Add(Me.txtC3_Entry_1)
        Me.Controls.Add(Me.txtC3_Entry_Desc)
        Me.Controls.Add(Me.lblC3_Entry_8)
        Me.Controls.Add(Me.lnklblC3_Entry_Back)
        Me.Controls.Add(Me.lnklblC3_Entry_Menu)
        Me.Controls.Add(Me.lblC3_Entry_Footer)
        Me.Controls.Add(Me.txtC3_Entry_Total_Mat)
        Me.Controls.Add(Me.btnC3_Entry_Reset)
        Me.Controls.Add(Me.lnklblC3_Entry_Desc_25)
        Me.Name = "frmC3_Entry"
        Me.Text = "Base Coat / Clear Coat Painting"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblC3_Entry_SqFt As System.Windows.Forms.Label
    Friend WithEvents txtC3_Entry_Hrs1 As System.Windows.Forms.TextBox
    Friend WithEvents lblC3_Entry_20 As System.Windows.Forms.Label
    Friend WithEvents lblC3_Entry_9 As System.Windows.Forms.Label
    Friend WithEvents txtC3_Entry_Total_Lbr As System.Windows.Forms.TextBox
    Friend WithEvents lblC3_Entry_19 As System.Windows.Forms.Label
    Friend WithEvents btnC3_Entry_Add As System.Windows.Forms.Button
    Friend WithEvents lblC3_Entry_11 As System.Windows.Forms.Label
    Friend WithEvents txtC3_Entry_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtC3_Entry_Desc As System.Windows.Forms.TextBox
    Friend WithEvents lblC3_Entry_8 As System.Windows.Forms.Label
    Friend WithEvents lnklblC3_Entry_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblC3_Entry_Menu As System.Windows.Forms.LinkLabel
    Friend WithEvents lblC3_Entry_Footer As System.Windows.Forms.Label
    Friend WithEvents txtC3_Entry_Total_Mat As System.Windows.Forms.TextBox
    Friend WithEvents btnC3_Entry_Reset As System.Windows.Forms.Button
    Friend WithEvents lnklblC3_Entry_Desc_25 As System.Windows.Forms.LinkLabel
    Friend WithEvents ttC3_Entry As System.Windows.Forms.ToolTip
    Friend WithEvents txtC3_Entry_Hrs5 As System.Windows.Forms.TextBox
    Friend WithEvents cbxC3_Entry_Bottom As System.Windows.Forms.CheckBox
    Friend WithEvents lblC3_Entry_1 As System.Windows.Forms.Label
    Friend WithEvents lnklblC3_Entry_Desc_13 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblC3_Entry_10 As System.Windows.Forms.Label
    Friend WithEvents lnklblC3_Entry_Desc_35 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblC3_Entry_Desc_18 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblC3_Entry_5 As System.Windows.Forms.Label
    Friend WithEvents cbxC3_Entry_Cabin As System.Windows.Forms.CheckBox
    Friend WithEvents lnklblC3_Entry_Desc_38 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtC3_Entry_Hrs6 As System.Windows.Forms.TextBox
    Friend WithEvents lblC3_Entry_2 As System.Windows.Forms.Label
    Friend WithEvents lblC3_Entry_7 As System.Windows.Forms.Label
    Friend WithEvents lblC3_Entry_6 As System.Windows.Forms.Label
    Friend WithEvents txtC3_Entry_Ovr_Mat As System.Windows.Forms.TextBox
    Friend WithEvents txtC3_Entry_Ovr_Hrs As System.Windows.Forms.TextBox
    Friend WithEvents txtC3_Entry_Count As System.Windows.Forms.TextBox
    Friend WithEvents lblC3_Entry_3 As System.Windows.Forms.Label
    Friend WithEvents txtC3_Entry_3 As System.Windows.Forms.TextBox
    Friend WithEvents lnklblC3_Entry_Desc_57 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtC3_Entry_Hrs3 As System.Windows.Forms.TextBox
    Friend WithEvents txtC3_Entry_2 As System.Windows.Forms.TextBox
    Friend WithEvents lnklblC3_Entry_Desc_57_2 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtC3_Entry_Hrs2 As System.Windows.Forms.TextBox
    Friend WithEvents lblC3_Entry_4 As System.Windows.Forms.Label
    Friend WithEvents lnklblC3_Entry_Desc_58 As System.Windows.Forms.LinkLabel
End Class
