<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmD2_Entry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmD2_Entry))
        Me.lblD2_Entry_12 = New System.Windows.Forms.Label
        Me.txtD2_Entry_Total_Lbr = New System.Windows.Forms.TextBox
        Me.lblD2_Entry_19 = New System.Windows.Forms.Label
        Me.lnklblD2_Entry_Desc_16 = New System.Windows.Forms.LinkLabel
        Me.btnD2_Entry_Add = New System.Windows.Forms.Button
        Me.lblD2_Entry_11 = New System.Windows.Forms.Label
        Me.txtD2_Entry_1 = New System.Windows.Forms.TextBox
        Me.txtD2_Entry_Desc = New System.Windows.Forms.TextBox
        Me.lblD2_Entry_8 = New System.Windows.Forms.Label
        Me.lblD2_Entry_Footer = New System.Windows.Forms.Label
        Me.lnklblD2_Entry_Desc_18 = New System.Windows.Forms.LinkLabel
        Me.txtD2_Entry_Total_Mat = New System.Windows.Forms.TextBox
        Me.btnD2_Entry_Reset = New System.Windows.Forms.Button
        Me.lnklblD2_Entry_Desc_25 = New System.Windows.Forms.LinkLabel
        Me.lnklblD2_Entry_Desc_47 = New System.Windows.Forms.LinkLabel
        Me.lblD2_Entry_3 = New System.Windows.Forms.Label
        Me.lnklblD2_Entry_Desc_35 = New System.Windows.Forms.LinkLabel
        Me.lblD2_Entry_1 = New System.Windows.Forms.Label
        Me.txtD2_Entry_Hrs4 = New System.Windows.Forms.TextBox
        Me.cbxD2_Entry_Bottom = New System.Windows.Forms.CheckBox
        Me.lnklblD2_Entry_Desc_14 = New System.Windows.Forms.LinkLabel
        Me.txtD2_Entry_Hrs3 = New System.Windows.Forms.TextBox
        Me.ttD2_Entry = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnklblD2_Entry_Back = New System.Windows.Forms.LinkLabel
        Me.lnklblD2_Entry_Menu = New System.Windows.Forms.LinkLabel
        Me.cbxD2_Entry_Cabin = New System.Windows.Forms.CheckBox
        Me.lnklblD2_Entry_Desc_38 = New System.Windows.Forms.LinkLabel
        Me.lnklblD2_Entry_Desc_45 = New System.Windows.Forms.LinkLabel
        Me.lnklblD2_Entry_Desc_46 = New System.Windows.Forms.LinkLabel
        Me.txtD2_Entry_2 = New System.Windows.Forms.TextBox
        Me.txtD2_Entry_3 = New System.Windows.Forms.TextBox
        Me.txtD2_Entry_Hrs2 = New System.Windows.Forms.TextBox
        Me.lblD2_Entry_SqFt = New System.Windows.Forms.Label
        Me.txtD2_Entry_Hrs1 = New System.Windows.Forms.TextBox
        Me.lblD2_Entry_20 = New System.Windows.Forms.Label
        Me.lblD2_Entry_5 = New System.Windows.Forms.Label
        Me.txtD2_Entry_Hrs5 = New System.Windows.Forms.TextBox
        Me.lblD2_Entry_2 = New System.Windows.Forms.Label
        Me.lblD2_Entry_6 = New System.Windows.Forms.Label
        Me.lblD2_Entry_4 = New System.Windows.Forms.Label
        Me.txtD2_Entry_Ovr_Mat = New System.Windows.Forms.TextBox
        Me.txtD2_Entry_Ovr_Hrs = New System.Windows.Forms.TextBox
        Me.txtD2_Entry_Count = New System.Windows.Forms.TextBox
        Me.txtD2_Entry_Hrs6 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'lblD2_Entry_12
        '
        Me.lblD2_Entry_12.AutoSize = True
        Me.lblD2_Entry_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD2_Entry_12.Location = New System.Drawing.Point(536, 415)
        Me.lblD2_Entry_12.Name = "lblD2_Entry_12"
        Me.lblD2_Entry_12.Size = New System.Drawing.Size(26, 15)
        Me.lblD2_Entry_12.TabIndex = 186
        Me.lblD2_Entry_12.Text = "Hrs"
        '
        'txtD2_Entry_Total_Lbr
        '
        Me.txtD2_Entry_Total_Lbr.BackColor = System.Drawing.Color.White
        Me.txtD2_Entry_Total_Lbr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_Entry_Total_Lbr.Location = New System.Drawing.Point(460, 409)
        Me.txtD2_Entry_Total_Lbr.Name = "txtD2_Entry_Total_Lbr"
        Me.txtD2_Entry_Total_Lbr.ReadOnly = True
        Me.txtD2_Entry_Total_Lbr.Size = New System.Drawing.Size(70, 21)
        Me.txtD2_Entry_Total_Lbr.TabIndex = 185
        Me.txtD2_Entry_Total_Lbr.TabStop = False
        Me.txtD2_Entry_Total_Lbr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblD2_Entry_19
        '
        Me.lblD2_Entry_19.AutoSize = True
        Me.lblD2_Entry_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD2_Entry_19.Location = New System.Drawing.Point(325, 412)
        Me.lblD2_Entry_19.Name = "lblD2_Entry_19"
        Me.lblD2_Entry_19.Size = New System.Drawing.Size(117, 15)
        Me.lblD2_Entry_19.TabIndex = 184
        Me.lblD2_Entry_19.Text = "Total Refinish Labor"
        '
        'lnklblD2_Entry_Desc_16
        '
        Me.lnklblD2_Entry_Desc_16.AutoSize = True
        Me.lnklblD2_Entry_Desc_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD2_Entry_Desc_16.Location = New System.Drawing.Point(39, 80)
        Me.lnklblD2_Entry_Desc_16.Name = "lnklblD2_Entry_Desc_16"
        Me.lnklblD2_Entry_Desc_16.Size = New System.Drawing.Size(121, 15)
        Me.lnklblD2_Entry_Desc_16.TabIndex = 9
        Me.lnklblD2_Entry_Desc_16.TabStop = True
        Me.lnklblD2_Entry_Desc_16.Text = "Metal Flake Gel Coat"
        Me.ttD2_Entry.SetToolTip(Me.lnklblD2_Entry_Desc_16, "Tell me more...")
        '
        'btnD2_Entry_Add
        '
        Me.btnD2_Entry_Add.Enabled = False
        Me.btnD2_Entry_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnD2_Entry_Add.Location = New System.Drawing.Point(673, 499)
        Me.btnD2_Entry_Add.Name = "btnD2_Entry_Add"
        Me.btnD2_Entry_Add.Size = New System.Drawing.Size(44, 24)
        Me.btnD2_Entry_Add.TabIndex = 8
        Me.btnD2_Entry_Add.Text = "ADD"
        Me.btnD2_Entry_Add.UseVisualStyleBackColor = True
        '
        'lblD2_Entry_11
        '
        Me.lblD2_Entry_11.AutoSize = True
        Me.lblD2_Entry_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD2_Entry_11.Location = New System.Drawing.Point(438, 440)
        Me.lblD2_Entry_11.Name = "lblD2_Entry_11"
        Me.lblD2_Entry_11.Size = New System.Drawing.Size(14, 15)
        Me.lblD2_Entry_11.TabIndex = 182
        Me.lblD2_Entry_11.Text = "$"
        '
        'txtD2_Entry_1
        '
        Me.txtD2_Entry_1.BackColor = System.Drawing.Color.White
        Me.txtD2_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_Entry_1.Location = New System.Drawing.Point(515, 77)
        Me.txtD2_Entry_1.MaxLength = 8
        Me.txtD2_Entry_1.Name = "txtD2_Entry_1"
        Me.txtD2_Entry_1.Size = New System.Drawing.Size(70, 21)
        Me.txtD2_Entry_1.TabIndex = 0
        Me.ttD2_Entry.SetToolTip(Me.txtD2_Entry_1, "Press F5 to access square feet calculator")
        '
        'txtD2_Entry_Desc
        '
        Me.txtD2_Entry_Desc.BackColor = System.Drawing.Color.White
        Me.txtD2_Entry_Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_Entry_Desc.Location = New System.Drawing.Point(410, 499)
        Me.txtD2_Entry_Desc.MaxLength = 120
        Me.txtD2_Entry_Desc.Multiline = True
        Me.txtD2_Entry_Desc.Name = "txtD2_Entry_Desc"
        Me.txtD2_Entry_Desc.Size = New System.Drawing.Size(234, 75)
        Me.txtD2_Entry_Desc.TabIndex = 7
        Me.ttD2_Entry.SetToolTip(Me.txtD2_Entry_Desc, " To enter pre-defined text, Press" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTL+F1 for Mask, prep, re-flake & clear" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTL+F2 for Re-flake")
        '
        'lblD2_Entry_8
        '
        Me.lblD2_Entry_8.AutoSize = True
        Me.lblD2_Entry_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD2_Entry_8.Location = New System.Drawing.Point(134, 501)
        Me.lblD2_Entry_8.Name = "lblD2_Entry_8"
        Me.lblD2_Entry_8.Size = New System.Drawing.Size(259, 75)
        Me.lblD2_Entry_8.TabIndex = 181
        Me.lblD2_Entry_8.Text = resources.GetString("lblD2_Entry_8.Text")
        '
        'lblD2_Entry_Footer
        '
        Me.lblD2_Entry_Footer.AutoSize = True
        Me.lblD2_Entry_Footer.Location = New System.Drawing.Point(142, 606)
        Me.lblD2_Entry_Footer.Name = "lblD2_Entry_Footer"
        Me.lblD2_Entry_Footer.Size = New System.Drawing.Size(34, 13)
        Me.lblD2_Entry_Footer.TabIndex = 180
        Me.lblD2_Entry_Footer.Text = "footer"
        '
        'lnklblD2_Entry_Desc_18
        '
        Me.lnklblD2_Entry_Desc_18.AutoSize = True
        Me.lnklblD2_Entry_Desc_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD2_Entry_Desc_18.Location = New System.Drawing.Point(325, 440)
        Me.lnklblD2_Entry_Desc_18.Name = "lnklblD2_Entry_Desc_18"
        Me.lnklblD2_Entry_Desc_18.Size = New System.Drawing.Size(58, 15)
        Me.lnklblD2_Entry_Desc_18.TabIndex = 17
        Me.lnklblD2_Entry_Desc_18.TabStop = True
        Me.lnklblD2_Entry_Desc_18.Text = "Materials"
        Me.ttD2_Entry.SetToolTip(Me.lnklblD2_Entry_Desc_18, "Tell me more...")
        '
        'txtD2_Entry_Total_Mat
        '
        Me.txtD2_Entry_Total_Mat.BackColor = System.Drawing.Color.White
        Me.txtD2_Entry_Total_Mat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_Entry_Total_Mat.Location = New System.Drawing.Point(460, 440)
        Me.txtD2_Entry_Total_Mat.Name = "txtD2_Entry_Total_Mat"
        Me.txtD2_Entry_Total_Mat.ReadOnly = True
        Me.txtD2_Entry_Total_Mat.Size = New System.Drawing.Size(70, 21)
        Me.txtD2_Entry_Total_Mat.TabIndex = 179
        Me.txtD2_Entry_Total_Mat.TabStop = False
        Me.txtD2_Entry_Total_Mat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnD2_Entry_Reset
        '
        Me.btnD2_Entry_Reset.Location = New System.Drawing.Point(12, 517)
        Me.btnD2_Entry_Reset.Name = "btnD2_Entry_Reset"
        Me.btnD2_Entry_Reset.Size = New System.Drawing.Size(70, 29)
        Me.btnD2_Entry_Reset.TabIndex = 18
        Me.btnD2_Entry_Reset.Text = "Reset"
        Me.btnD2_Entry_Reset.UseVisualStyleBackColor = True
        '
        'lnklblD2_Entry_Desc_25
        '
        Me.lnklblD2_Entry_Desc_25.AutoSize = True
        Me.lnklblD2_Entry_Desc_25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD2_Entry_Desc_25.Location = New System.Drawing.Point(39, 95)
        Me.lnklblD2_Entry_Desc_25.Name = "lnklblD2_Entry_Desc_25"
        Me.lnklblD2_Entry_Desc_25.Size = New System.Drawing.Size(102, 15)
        Me.lnklblD2_Entry_Desc_25.TabIndex = 10
        Me.lnklblD2_Entry_Desc_25.TabStop = True
        Me.lnklblD2_Entry_Desc_25.Text = "Determine Sq. Ft."
        Me.ttD2_Entry.SetToolTip(Me.lnklblD2_Entry_Desc_25, "How to measure")
        '
        'lnklblD2_Entry_Desc_47
        '
        Me.lnklblD2_Entry_Desc_47.AutoSize = True
        Me.lnklblD2_Entry_Desc_47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD2_Entry_Desc_47.Location = New System.Drawing.Point(39, 149)
        Me.lnklblD2_Entry_Desc_47.Name = "lnklblD2_Entry_Desc_47"
        Me.lnklblD2_Entry_Desc_47.Size = New System.Drawing.Size(158, 15)
        Me.lnklblD2_Entry_Desc_47.TabIndex = 13
        Me.lnklblD2_Entry_Desc_47.TabStop = True
        Me.lnklblD2_Entry_Desc_47.Text = "Number of colors to re-flake"
        Me.ttD2_Entry.SetToolTip(Me.lnklblD2_Entry_Desc_47, "Tell me more...")
        '
        'lblD2_Entry_3
        '
        Me.lblD2_Entry_3.AutoSize = True
        Me.lblD2_Entry_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD2_Entry_3.Location = New System.Drawing.Point(511, 198)
        Me.lblD2_Entry_3.Name = "lblD2_Entry_3"
        Me.lblD2_Entry_3.Size = New System.Drawing.Size(54, 15)
        Me.lblD2_Entry_3.TabIndex = 196
        Me.lblD2_Entry_3.Text = "Included"
        '
        'lnklblD2_Entry_Desc_35
        '
        Me.lnklblD2_Entry_Desc_35.AutoSize = True
        Me.lnklblD2_Entry_Desc_35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD2_Entry_Desc_35.Location = New System.Drawing.Point(39, 251)
        Me.lnklblD2_Entry_Desc_35.Name = "lnklblD2_Entry_Desc_35"
        Me.lnklblD2_Entry_Desc_35.Size = New System.Drawing.Size(99, 15)
        Me.lnklblD2_Entry_Desc_35.TabIndex = 15
        Me.lnklblD2_Entry_Desc_35.TabStop = True
        Me.lnklblD2_Entry_Desc_35.Text = "Boat Hull Bottom"
        Me.ttD2_Entry.SetToolTip(Me.lnklblD2_Entry_Desc_35, "Tell me more...")
        '
        'lblD2_Entry_1
        '
        Me.lblD2_Entry_1.AutoSize = True
        Me.lblD2_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD2_Entry_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblD2_Entry_1.Location = New System.Drawing.Point(12, 32)
        Me.lblD2_Entry_1.Name = "lblD2_Entry_1"
        Me.lblD2_Entry_1.Size = New System.Drawing.Size(277, 30)
        Me.lblD2_Entry_1.TabIndex = 195
        Me.lblD2_Entry_1.Text = "Measurements should include adequate room for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "blending or to nearest panel, ed" & _
            "ge or bodyline."
        '
        'txtD2_Entry_Hrs4
        '
        Me.txtD2_Entry_Hrs4.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtD2_Entry_Hrs4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_Entry_Hrs4.Location = New System.Drawing.Point(615, 248)
        Me.txtD2_Entry_Hrs4.Name = "txtD2_Entry_Hrs4"
        Me.txtD2_Entry_Hrs4.ReadOnly = True
        Me.txtD2_Entry_Hrs4.Size = New System.Drawing.Size(118, 21)
        Me.txtD2_Entry_Hrs4.TabIndex = 194
        Me.txtD2_Entry_Hrs4.TabStop = False
        Me.txtD2_Entry_Hrs4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbxD2_Entry_Bottom
        '
        Me.cbxD2_Entry_Bottom.AutoSize = True
        Me.cbxD2_Entry_Bottom.Location = New System.Drawing.Point(514, 253)
        Me.cbxD2_Entry_Bottom.Name = "cbxD2_Entry_Bottom"
        Me.cbxD2_Entry_Bottom.Size = New System.Drawing.Size(15, 14)
        Me.cbxD2_Entry_Bottom.TabIndex = 3
        Me.ttD2_Entry.SetToolTip(Me.cbxD2_Entry_Bottom, "Click if Boat Hull Bottom")
        Me.cbxD2_Entry_Bottom.UseVisualStyleBackColor = True
        '
        'lnklblD2_Entry_Desc_14
        '
        Me.lnklblD2_Entry_Desc_14.AutoSize = True
        Me.lnklblD2_Entry_Desc_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD2_Entry_Desc_14.Location = New System.Drawing.Point(39, 198)
        Me.lnklblD2_Entry_Desc_14.Name = "lnklblD2_Entry_Desc_14"
        Me.lnklblD2_Entry_Desc_14.Size = New System.Drawing.Size(93, 15)
        Me.lnklblD2_Entry_Desc_14.TabIndex = 14
        Me.lnklblD2_Entry_Desc_14.TabStop = True
        Me.lnklblD2_Entry_Desc_14.Text = "Sand && Buff Gel"
        Me.ttD2_Entry.SetToolTip(Me.lnklblD2_Entry_Desc_14, "Tell me more...")
        '
        'txtD2_Entry_Hrs3
        '
        Me.txtD2_Entry_Hrs3.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtD2_Entry_Hrs3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_Entry_Hrs3.Location = New System.Drawing.Point(615, 195)
        Me.txtD2_Entry_Hrs3.Name = "txtD2_Entry_Hrs3"
        Me.txtD2_Entry_Hrs3.ReadOnly = True
        Me.txtD2_Entry_Hrs3.Size = New System.Drawing.Size(118, 21)
        Me.txtD2_Entry_Hrs3.TabIndex = 192
        Me.txtD2_Entry_Hrs3.TabStop = False
        Me.txtD2_Entry_Hrs3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ttD2_Entry
        '
        Me.ttD2_Entry.AutoPopDelay = 50000
        Me.ttD2_Entry.InitialDelay = 500
        Me.ttD2_Entry.ReshowDelay = 100
        '
        'lnklblD2_Entry_Back
        '
        Me.lnklblD2_Entry_Back.AutoSize = True
        Me.lnklblD2_Entry_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD2_Entry_Back.Image = My.Resources.Navigation_Arrow_Back
        Me.lnklblD2_Entry_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblD2_Entry_Back.Location = New System.Drawing.Point(12, 606)
        Me.lnklblD2_Entry_Back.Name = "lnklblD2_Entry_Back"
        Me.lnklblD2_Entry_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblD2_Entry_Back.TabIndex = 20
        Me.lnklblD2_Entry_Back.TabStop = True
        Me.lnklblD2_Entry_Back.Text = "      "
        Me.ttD2_Entry.SetToolTip(Me.lnklblD2_Entry_Back, "Back")
        '
        'lnklblD2_Entry_Menu
        '
        Me.lnklblD2_Entry_Menu.AutoSize = True
        Me.lnklblD2_Entry_Menu.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD2_Entry_Menu.Image = My.Resources.Menu
        Me.lnklblD2_Entry_Menu.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblD2_Entry_Menu.Location = New System.Drawing.Point(696, 595)
        Me.lnklblD2_Entry_Menu.Name = "lnklblD2_Entry_Menu"
        Me.lnklblD2_Entry_Menu.Size = New System.Drawing.Size(44, 37)
        Me.lnklblD2_Entry_Menu.TabIndex = 19
        Me.lnklblD2_Entry_Menu.TabStop = True
        Me.lnklblD2_Entry_Menu.Text = "   "
        Me.ttD2_Entry.SetToolTip(Me.lnklblD2_Entry_Menu, "Menu")
        '
        'cbxD2_Entry_Cabin
        '
        Me.cbxD2_Entry_Cabin.AutoSize = True
        Me.cbxD2_Entry_Cabin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxD2_Entry_Cabin.Location = New System.Drawing.Point(515, 306)
        Me.cbxD2_Entry_Cabin.Name = "cbxD2_Entry_Cabin"
        Me.cbxD2_Entry_Cabin.Size = New System.Drawing.Size(15, 14)
        Me.cbxD2_Entry_Cabin.TabIndex = 4
        Me.ttD2_Entry.SetToolTip(Me.cbxD2_Entry_Cabin, "Click if repair is insde the cockpit or cabin")
        Me.cbxD2_Entry_Cabin.UseVisualStyleBackColor = True
        '
        'lnklblD2_Entry_Desc_38
        '
        Me.lnklblD2_Entry_Desc_38.AutoSize = True
        Me.lnklblD2_Entry_Desc_38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD2_Entry_Desc_38.Location = New System.Drawing.Point(40, 305)
        Me.lnklblD2_Entry_Desc_38.Name = "lnklblD2_Entry_Desc_38"
        Me.lnklblD2_Entry_Desc_38.Size = New System.Drawing.Size(132, 15)
        Me.lnklblD2_Entry_Desc_38.TabIndex = 16
        Me.lnklblD2_Entry_Desc_38.TabStop = True
        Me.lnklblD2_Entry_Desc_38.Text = "Inside Cockpit or Cabin"
        Me.ttD2_Entry.SetToolTip(Me.lnklblD2_Entry_Desc_38, "Tell me more...")
        '
        'lnklblD2_Entry_Desc_45
        '
        Me.lnklblD2_Entry_Desc_45.AutoSize = True
        Me.lnklblD2_Entry_Desc_45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD2_Entry_Desc_45.Location = New System.Drawing.Point(176, 80)
        Me.lnklblD2_Entry_Desc_45.Name = "lnklblD2_Entry_Desc_45"
        Me.lnklblD2_Entry_Desc_45.Size = New System.Drawing.Size(174, 15)
        Me.lnklblD2_Entry_Desc_45.TabIndex = 11
        Me.lnklblD2_Entry_Desc_45.TabStop = True
        Me.lnklblD2_Entry_Desc_45.Text = "Total Sq Ft to re-flake all colors"
        Me.ttD2_Entry.SetToolTip(Me.lnklblD2_Entry_Desc_45, "Tell me more...")
        '
        'lnklblD2_Entry_Desc_46
        '
        Me.lnklblD2_Entry_Desc_46.AutoSize = True
        Me.lnklblD2_Entry_Desc_46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD2_Entry_Desc_46.Location = New System.Drawing.Point(176, 107)
        Me.lnklblD2_Entry_Desc_46.Name = "lnklblD2_Entry_Desc_46"
        Me.lnklblD2_Entry_Desc_46.Size = New System.Drawing.Size(177, 15)
        Me.lnklblD2_Entry_Desc_46.TabIndex = 12
        Me.lnklblD2_Entry_Desc_46.TabStop = True
        Me.lnklblD2_Entry_Desc_46.Text = "Total Sq Ft to clear entire repair"
        Me.ttD2_Entry.SetToolTip(Me.lnklblD2_Entry_Desc_46, "Tell me more...")
        '
        'txtD2_Entry_2
        '
        Me.txtD2_Entry_2.BackColor = System.Drawing.Color.White
        Me.txtD2_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_Entry_2.Location = New System.Drawing.Point(515, 104)
        Me.txtD2_Entry_2.MaxLength = 8
        Me.txtD2_Entry_2.Name = "txtD2_Entry_2"
        Me.txtD2_Entry_2.Size = New System.Drawing.Size(70, 21)
        Me.txtD2_Entry_2.TabIndex = 1
        Me.ttD2_Entry.SetToolTip(Me.txtD2_Entry_2, "Press F5 to access square feet calculator")
        '
        'txtD2_Entry_3
        '
        Me.txtD2_Entry_3.BackColor = System.Drawing.Color.White
        Me.txtD2_Entry_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_Entry_3.Location = New System.Drawing.Point(515, 146)
        Me.txtD2_Entry_3.MaxLength = 2
        Me.txtD2_Entry_3.Name = "txtD2_Entry_3"
        Me.txtD2_Entry_3.Size = New System.Drawing.Size(33, 21)
        Me.txtD2_Entry_3.TabIndex = 2
        Me.ttD2_Entry.SetToolTip(Me.txtD2_Entry_3, "Press F5 to access square feet calculator")
        '
        'txtD2_Entry_Hrs2
        '
        Me.txtD2_Entry_Hrs2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtD2_Entry_Hrs2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_Entry_Hrs2.Location = New System.Drawing.Point(615, 146)
        Me.txtD2_Entry_Hrs2.Name = "txtD2_Entry_Hrs2"
        Me.txtD2_Entry_Hrs2.ReadOnly = True
        Me.txtD2_Entry_Hrs2.Size = New System.Drawing.Size(118, 21)
        Me.txtD2_Entry_Hrs2.TabIndex = 190
        Me.txtD2_Entry_Hrs2.TabStop = False
        Me.txtD2_Entry_Hrs2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblD2_Entry_SqFt
        '
        Me.lblD2_Entry_SqFt.AutoSize = True
        Me.lblD2_Entry_SqFt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD2_Entry_SqFt.Location = New System.Drawing.Point(511, 47)
        Me.lblD2_Entry_SqFt.Name = "lblD2_Entry_SqFt"
        Me.lblD2_Entry_SqFt.Size = New System.Drawing.Size(74, 15)
        Me.lblD2_Entry_SqFt.TabIndex = 189
        Me.lblD2_Entry_SqFt.Text = "Square Feet"
        '
        'txtD2_Entry_Hrs1
        '
        Me.txtD2_Entry_Hrs1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtD2_Entry_Hrs1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_Entry_Hrs1.Location = New System.Drawing.Point(615, 77)
        Me.txtD2_Entry_Hrs1.Name = "txtD2_Entry_Hrs1"
        Me.txtD2_Entry_Hrs1.ReadOnly = True
        Me.txtD2_Entry_Hrs1.Size = New System.Drawing.Size(118, 21)
        Me.txtD2_Entry_Hrs1.TabIndex = 188
        Me.txtD2_Entry_Hrs1.TabStop = False
        Me.txtD2_Entry_Hrs1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblD2_Entry_20
        '
        Me.lblD2_Entry_20.AutoSize = True
        Me.lblD2_Entry_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD2_Entry_20.Location = New System.Drawing.Point(12, 8)
        Me.lblD2_Entry_20.Name = "lblD2_Entry_20"
        Me.lblD2_Entry_20.Size = New System.Drawing.Size(511, 15)
        Me.lblD2_Entry_20.TabIndex = 187
        Me.lblD2_Entry_20.Text = "Separate refinish areas and colors should be added and calculated separately."
        '
        'lblD2_Entry_5
        '
        Me.lblD2_Entry_5.AutoSize = True
        Me.lblD2_Entry_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD2_Entry_5.ForeColor = System.Drawing.Color.Green
        Me.lblD2_Entry_5.Location = New System.Drawing.Point(602, 32)
        Me.lblD2_Entry_5.Name = "lblD2_Entry_5"
        Me.lblD2_Entry_5.Size = New System.Drawing.Size(146, 30)
        Me.lblD2_Entry_5.TabIndex = 199
        Me.lblD2_Entry_5.Text = "Press F5 to access " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "square feet calculator"
        Me.lblD2_Entry_5.Visible = False
        '
        'txtD2_Entry_Hrs5
        '
        Me.txtD2_Entry_Hrs5.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtD2_Entry_Hrs5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_Entry_Hrs5.Location = New System.Drawing.Point(615, 302)
        Me.txtD2_Entry_Hrs5.Name = "txtD2_Entry_Hrs5"
        Me.txtD2_Entry_Hrs5.ReadOnly = True
        Me.txtD2_Entry_Hrs5.Size = New System.Drawing.Size(118, 21)
        Me.txtD2_Entry_Hrs5.TabIndex = 207
        Me.txtD2_Entry_Hrs5.TabStop = False
        Me.txtD2_Entry_Hrs5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblD2_Entry_2
        '
        Me.lblD2_Entry_2.AutoSize = True
        Me.lblD2_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD2_Entry_2.Location = New System.Drawing.Point(602, 391)
        Me.lblD2_Entry_2.Name = "lblD2_Entry_2"
        Me.lblD2_Entry_2.Size = New System.Drawing.Size(98, 15)
        Me.lblD2_Entry_2.TabIndex = 214
        Me.lblD2_Entry_2.Text = "Justified Change"
        '
        'lblD2_Entry_6
        '
        Me.lblD2_Entry_6.AutoSize = True
        Me.lblD2_Entry_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD2_Entry_6.Location = New System.Drawing.Point(593, 443)
        Me.lblD2_Entry_6.Name = "lblD2_Entry_6"
        Me.lblD2_Entry_6.Size = New System.Drawing.Size(14, 15)
        Me.lblD2_Entry_6.TabIndex = 213
        Me.lblD2_Entry_6.Text = "$"
        '
        'lblD2_Entry_4
        '
        Me.lblD2_Entry_4.AutoSize = True
        Me.lblD2_Entry_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD2_Entry_4.Location = New System.Drawing.Point(691, 415)
        Me.lblD2_Entry_4.Name = "lblD2_Entry_4"
        Me.lblD2_Entry_4.Size = New System.Drawing.Size(26, 15)
        Me.lblD2_Entry_4.TabIndex = 212
        Me.lblD2_Entry_4.Text = "Hrs"
        '
        'txtD2_Entry_Ovr_Mat
        '
        Me.txtD2_Entry_Ovr_Mat.BackColor = System.Drawing.Color.White
        Me.txtD2_Entry_Ovr_Mat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_Entry_Ovr_Mat.ForeColor = System.Drawing.Color.Red
        Me.txtD2_Entry_Ovr_Mat.Location = New System.Drawing.Point(615, 440)
        Me.txtD2_Entry_Ovr_Mat.MaxLength = 8
        Me.txtD2_Entry_Ovr_Mat.Name = "txtD2_Entry_Ovr_Mat"
        Me.txtD2_Entry_Ovr_Mat.Size = New System.Drawing.Size(70, 21)
        Me.txtD2_Entry_Ovr_Mat.TabIndex = 6
        Me.txtD2_Entry_Ovr_Mat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD2_Entry_Ovr_Hrs
        '
        Me.txtD2_Entry_Ovr_Hrs.BackColor = System.Drawing.Color.White
        Me.txtD2_Entry_Ovr_Hrs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_Entry_Ovr_Hrs.ForeColor = System.Drawing.Color.Red
        Me.txtD2_Entry_Ovr_Hrs.Location = New System.Drawing.Point(615, 409)
        Me.txtD2_Entry_Ovr_Hrs.MaxLength = 7
        Me.txtD2_Entry_Ovr_Hrs.Name = "txtD2_Entry_Ovr_Hrs"
        Me.txtD2_Entry_Ovr_Hrs.Size = New System.Drawing.Size(70, 21)
        Me.txtD2_Entry_Ovr_Hrs.TabIndex = 5
        Me.txtD2_Entry_Ovr_Hrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD2_Entry_Count
        '
        Me.txtD2_Entry_Count.Location = New System.Drawing.Point(673, 554)
        Me.txtD2_Entry_Count.Name = "txtD2_Entry_Count"
        Me.txtD2_Entry_Count.ReadOnly = True
        Me.txtD2_Entry_Count.Size = New System.Drawing.Size(29, 20)
        Me.txtD2_Entry_Count.TabIndex = 274
        '
        'txtD2_Entry_Hrs6
        '
        Me.txtD2_Entry_Hrs6.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtD2_Entry_Hrs6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD2_Entry_Hrs6.Location = New System.Drawing.Point(615, 104)
        Me.txtD2_Entry_Hrs6.Name = "txtD2_Entry_Hrs6"
        Me.txtD2_Entry_Hrs6.ReadOnly = True
        Me.txtD2_Entry_Hrs6.Size = New System.Drawing.Size(118, 21)
        Me.txtD2_Entry_Hrs6.TabIndex = 278
        Me.txtD2_Entry_Hrs6.TabStop = False
        Me.txtD2_Entry_Hrs6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmD2_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtD2_Entry_3)
        Me.Controls.Add(Me.txtD2_Entry_2)
        Me.Controls.Add(Me.txtD2_Entry_Hrs6)
        Me.Controls.Add(Me.lnklblD2_Entry_Desc_46)
        Me.Controls.Add(Me.lnklblD2_Entry_Desc_45)
        Me.Controls.Add(Me.txtD2_Entry_Count)
        Me.Controls.Add(Me.lblD2_Entry_2)
        Me.Controls.Add(Me.lblD2_Entry_6)
        Me.Controls.Add(Me.lblD2_Entry_4)
        Me.Controls.Add(Me.txtD2_Entry_Ovr_Mat)
        Me.Controls.Add(Me.txtD2_Entry_Ovr_Hrs)
        Me.Controls.Add(Me.cbxD2_Entry_Cabin)
        Me.Controls.Add(Me.lnklblD2_Entry_Desc_38)
        Me.Controls.Add(Me.txtD2_Entry_Hrs5)
        Me.Controls.Add(Me.txtD2_Entry_1)
        Me.Controls.Add(Me.lblD2_Entry_5)
        Me.Controls.Add(Me.lblD2_Entry_12)
        Me.Controls.Add(Me.txtD2_Entry_Total_Lbr)
        Me.Controls.Add(Me.lblD2_Entry_19)
        Me.Controls.Add(Me.lnklblD2_Entry_Desc_16)
        Me.Controls.Add(Me.btnD2_Entry_Add)
        Me.Controls.Add(Me.lblD2_Entry_11)
        Me.Controls.Add(Me.txtD2_Entry_Desc)
        Me.Controls.Add(Me.lblD2_Entry_8)
        Me.Controls.Add(Me.lblD2_Entry_Footer)
        Me.Controls.Add(Me.lnklblD2_Entry_Desc_18)
        Me.Controls.Add(Me.txtD2_Entry_Total_Mat)
        Me.Controls.Add(Me.btnD2_Entry_Reset)
        Me.Controls.Add(Me.lnklblD2_Entry_Desc_25)
        Me.Controls.Add(Me.lnklblD2_Entry_Desc_47)
        Me.Controls.Add(Me.lblD2_Entry_3)
        Me.Controls.Add(Me.lnklblD2_Entry_Desc_35)
        Me.Controls.Add(Me.lblD2_Entry_1)
        Me.Controls.Add(Me.txtD2_Entry_Hrs4)
        Me.Controls.Add(Me.cbxD2_Entry_Bottom)
        Me.Controls.Add(Me.lnklblD2_Entry_Desc_14)
        Me.Controls.Add(Me.txtD2_Entry_Hrs3)
        Me.Controls.Add(Me.txtD2_Entry_Hrs2)
        Me.Controls.Add(Me.lblD2_Entry_SqFt)
        Me.Controls.Add(Me.txtD2_Entry_Hrs1)
        Me.Controls.Add(Me.lblD2_Entry_20)
        Me.Controls.Add(Me.lnklblD2_Entry_Back)
        Me.Controls.Add(Me.lnklblD2_Entry_Menu)
        Me.Name = "frmD2_Entry"
        Me.Text = "Gel Coat Metal Flake"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblD2_Entry_12 As System.Windows.Forms.Label
    Friend WithEvents txtD2_Entry_Total_Lbr As System.Windows.Forms.TextBox
    Friend WithEvents lblD2_Entry_19 As System.Windows.Forms.Label
    Friend WithEvents lnklblD2_Entry_Desc_16 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnD2_Entry_Add As System.Windows.Forms.Button
    Friend WithEvents lblD2_Entry_11 As System.Windows.Forms.Label
    Friend WithEvents txtD2_Entry_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtD2_Entry_Desc As System.Windows.Forms.TextBox
    Friend WithEvents lblD2_Entry_8 As System.Windows.Forms.Label
    Friend WithEvents lblD2_Entry_Footer As System.Windows.Forms.Label
    Friend WithEvents lnklblD2_Entry_Desc_18 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtD2_Entry_Total_Mat As System.Windows.Forms.TextBox
    Friend WithEvents btnD2_Entry_Reset As System.Windows.Forms.Button
    Friend WithEvents lnklblD2_Entry_Desc_25 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblD2_Entry_Desc_47 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblD2_Entry_3 As System.Windows.Forms.Label
    Friend WithEvents lnklblD2_Entry_Desc_35 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblD2_Entry_1 As System.Windows.Forms.Label
    Friend WithEvents txtD2_Entry_Hrs4 As System.Windows.Forms.TextBox
    Friend WithEvents cbxD2_Entry_Bottom As System.Windows.Forms.CheckBox
    Friend WithEvents lnklblD2_Entry_Desc_14 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtD2_Entry_Hrs3 As System.Windows.Forms.TextBox
    Friend WithEvents ttD2_Entry As System.Windows.Forms.ToolTip
    Friend WithEvents lnklblD2_Entry_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblD2_Entry_Menu As System.Windows.Forms.LinkLabel
    Friend WithEvents txtD2_Entry_Hrs2 As System.Windows.Forms.TextBox
    Friend WithEvents lblD2_Entry_SqFt As System.Windows.Forms.Label
    Friend WithEvents txtD2_Entry_Hrs1 As System.Windows.Forms.TextBox
    Friend WithEvents lblD2_Entry_20 As System.Windows.Forms.Label
    Friend WithEvents lblD2_Entry_5 As System.Windows.Forms.Label
    Friend WithEvents cbxD2_Entry_Cabin As System.Windows.Forms.CheckBox
    Friend WithEvents lnklblD2_Entry_Desc_38 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtD2_Entry_Hrs5 As System.Windows.Forms.TextBox
    Friend WithEvents lblD2_Entry_2 As System.Windows.Forms.Label
    Friend WithEvents lblD2_Entry_6 As System.Windows.Forms.Label
    Friend WithEvents lblD2_Entry_4 As System.Windows.Forms.Label
    Friend WithEvents txtD2_Entry_Ovr_Mat As System.Windows.Forms.TextBox
    Friend WithEvents txtD2_Entry_Ovr_Hrs As System.Windows.Forms.TextBox
    Friend WithEvents txtD2_Entry_Count As System.Windows.Forms.TextBox
    Friend WithEvents lnklblD2_Entry_Desc_45 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblD2_Entry_Desc_46 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtD2_Entry_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtD2_Entry_Hrs6 As System.Windows.Forms.TextBox
    Friend WithEvents txtD2_Entry_3 As System.Windows.Forms.TextBox

End Class
