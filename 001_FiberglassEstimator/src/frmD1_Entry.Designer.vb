<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmD1_Entry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmD1_Entry))
        Me.ttD1_Entry = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnklblD1_Entry_Back = New System.Windows.Forms.LinkLabel
        Me.lnklblD1_Entry_Menu = New System.Windows.Forms.LinkLabel
        Me.lnklblD1_Entry_Desc_35 = New System.Windows.Forms.LinkLabel
        Me.cbxD1_Entry_Bottom = New System.Windows.Forms.CheckBox
        Me.lnklblD1_Entry_Desc_14 = New System.Windows.Forms.LinkLabel
        Me.lnklblD1_Entry_Desc_12 = New System.Windows.Forms.LinkLabel
        Me.lnklblD1_Entry_Desc_18 = New System.Windows.Forms.LinkLabel
        Me.lnklblD1_Entry_Desc_25 = New System.Windows.Forms.LinkLabel
        Me.lnklblD1_Entry_Desc_11 = New System.Windows.Forms.LinkLabel
        Me.cbxD1_Entry_Cabin = New System.Windows.Forms.CheckBox
        Me.lnklblD1_Entry_Desc_38 = New System.Windows.Forms.LinkLabel
        Me.txtD1_Entry_1 = New System.Windows.Forms.TextBox
        Me.txtD1_Entry_Desc = New System.Windows.Forms.TextBox
        Me.lblD1_Entry_3 = New System.Windows.Forms.Label
        Me.lblD1_Entry_1 = New System.Windows.Forms.Label
        Me.txtD1_Entry_Hrs4 = New System.Windows.Forms.TextBox
        Me.txtD1_Entry_Hrs3 = New System.Windows.Forms.TextBox
        Me.txtD1_Entry_Hrs2 = New System.Windows.Forms.TextBox
        Me.lblD1_Entry_SqFt = New System.Windows.Forms.Label
        Me.txtD1_Entry_Hrs1 = New System.Windows.Forms.TextBox
        Me.lblD1_Entry_20 = New System.Windows.Forms.Label
        Me.lblD1_Entry_12 = New System.Windows.Forms.Label
        Me.txtD1_Entry_Total_Lbr = New System.Windows.Forms.TextBox
        Me.lblD1_Entry_19 = New System.Windows.Forms.Label
        Me.lblD1_Entry_13 = New System.Windows.Forms.Label
        Me.btnD1_Entry_Add = New System.Windows.Forms.Button
        Me.lblD1_Entry_11 = New System.Windows.Forms.Label
        Me.lblD1_Entry_8 = New System.Windows.Forms.Label
        Me.lblD1_Entry_Footer = New System.Windows.Forms.Label
        Me.txtD1_Entry_Total_Mat = New System.Windows.Forms.TextBox
        Me.btnD1_Entry_Reset = New System.Windows.Forms.Button
        Me.cboxD1_Entry_Other = New System.Windows.Forms.CheckBox
        Me.cboxD1_Entry_White = New System.Windows.Forms.CheckBox
        Me.lblD1_Entry_5 = New System.Windows.Forms.Label
        Me.lblD2_Entry_2 = New System.Windows.Forms.Label
        Me.lblD2_Entry_4 = New System.Windows.Forms.Label
        Me.lblD1_Entry_2 = New System.Windows.Forms.Label
        Me.lblD1_Entry_6 = New System.Windows.Forms.Label
        Me.lblD1_Entry_4 = New System.Windows.Forms.Label
        Me.txtD1_Entry_Ovr_Mat = New System.Windows.Forms.TextBox
        Me.txtD1_Entry_Ovr_Hrs = New System.Windows.Forms.TextBox
        Me.txtD1_Entry_Hrs5 = New System.Windows.Forms.TextBox
        Me.txtD1_Entry_Count = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'ttD1_Entry
        '
        Me.ttD1_Entry.AutoPopDelay = 50000
        Me.ttD1_Entry.InitialDelay = 500
        Me.ttD1_Entry.ReshowDelay = 100
        '
        'lnklblD1_Entry_Back
        '
        Me.lnklblD1_Entry_Back.AutoSize = True
        Me.lnklblD1_Entry_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD1_Entry_Back.Image = My.Resources.Navigation_Arrow_Back
        Me.lnklblD1_Entry_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblD1_Entry_Back.Location = New System.Drawing.Point(12, 606)
        Me.lnklblD1_Entry_Back.Name = "lnklblD1_Entry_Back"
        Me.lnklblD1_Entry_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblD1_Entry_Back.TabIndex = 16
        Me.lnklblD1_Entry_Back.TabStop = True
        Me.lnklblD1_Entry_Back.Text = "      "
        Me.ttD1_Entry.SetToolTip(Me.lnklblD1_Entry_Back, "Back")
        '
        'lnklblD1_Entry_Menu
        '
        Me.lnklblD1_Entry_Menu.AutoSize = True
        Me.lnklblD1_Entry_Menu.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD1_Entry_Menu.Image = My.Resources.Menu
        Me.lnklblD1_Entry_Menu.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblD1_Entry_Menu.Location = New System.Drawing.Point(696, 595)
        Me.lnklblD1_Entry_Menu.Name = "lnklblD1_Entry_Menu"
        Me.lnklblD1_Entry_Menu.Size = New System.Drawing.Size(44, 37)
        Me.lnklblD1_Entry_Menu.TabIndex = 17
        Me.lnklblD1_Entry_Menu.TabStop = True
        Me.lnklblD1_Entry_Menu.Text = "   "
        Me.ttD1_Entry.SetToolTip(Me.lnklblD1_Entry_Menu, "Menu")
        '
        'lnklblD1_Entry_Desc_35
        '
        Me.lnklblD1_Entry_Desc_35.AutoSize = True
        Me.lnklblD1_Entry_Desc_35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD1_Entry_Desc_35.Location = New System.Drawing.Point(39, 235)
        Me.lnklblD1_Entry_Desc_35.Name = "lnklblD1_Entry_Desc_35"
        Me.lnklblD1_Entry_Desc_35.Size = New System.Drawing.Size(99, 15)
        Me.lnklblD1_Entry_Desc_35.TabIndex = 13
        Me.lnklblD1_Entry_Desc_35.TabStop = True
        Me.lnklblD1_Entry_Desc_35.Text = "Boat Hull Bottom"
        Me.ttD1_Entry.SetToolTip(Me.lnklblD1_Entry_Desc_35, "Tell me more...")
        '
        'cbxD1_Entry_Bottom
        '
        Me.cbxD1_Entry_Bottom.AutoSize = True
        Me.cbxD1_Entry_Bottom.Location = New System.Drawing.Point(514, 237)
        Me.cbxD1_Entry_Bottom.Name = "cbxD1_Entry_Bottom"
        Me.cbxD1_Entry_Bottom.Size = New System.Drawing.Size(15, 14)
        Me.cbxD1_Entry_Bottom.TabIndex = 3
        Me.ttD1_Entry.SetToolTip(Me.cbxD1_Entry_Bottom, "Click if Boat Hull Bottom")
        Me.cbxD1_Entry_Bottom.UseVisualStyleBackColor = True
        '
        'lnklblD1_Entry_Desc_14
        '
        Me.lnklblD1_Entry_Desc_14.AutoSize = True
        Me.lnklblD1_Entry_Desc_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD1_Entry_Desc_14.Location = New System.Drawing.Point(39, 182)
        Me.lnklblD1_Entry_Desc_14.Name = "lnklblD1_Entry_Desc_14"
        Me.lnklblD1_Entry_Desc_14.Size = New System.Drawing.Size(93, 15)
        Me.lnklblD1_Entry_Desc_14.TabIndex = 12
        Me.lnklblD1_Entry_Desc_14.TabStop = True
        Me.lnklblD1_Entry_Desc_14.Text = "Sand && Buff Gel"
        Me.ttD1_Entry.SetToolTip(Me.lnklblD1_Entry_Desc_14, "Tell me more...")
        '
        'lnklblD1_Entry_Desc_12
        '
        Me.lnklblD1_Entry_Desc_12.AutoSize = True
        Me.lnklblD1_Entry_Desc_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD1_Entry_Desc_12.Location = New System.Drawing.Point(39, 80)
        Me.lnklblD1_Entry_Desc_12.Name = "lnklblD1_Entry_Desc_12"
        Me.lnklblD1_Entry_Desc_12.Size = New System.Drawing.Size(54, 15)
        Me.lnklblD1_Entry_Desc_12.TabIndex = 9
        Me.lnklblD1_Entry_Desc_12.TabStop = True
        Me.lnklblD1_Entry_Desc_12.Text = "Gel Coat"
        Me.ttD1_Entry.SetToolTip(Me.lnklblD1_Entry_Desc_12, "Tell me more...")
        '
        'lnklblD1_Entry_Desc_18
        '
        Me.lnklblD1_Entry_Desc_18.AutoSize = True
        Me.lnklblD1_Entry_Desc_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD1_Entry_Desc_18.Location = New System.Drawing.Point(325, 440)
        Me.lnklblD1_Entry_Desc_18.Name = "lnklblD1_Entry_Desc_18"
        Me.lnklblD1_Entry_Desc_18.Size = New System.Drawing.Size(58, 15)
        Me.lnklblD1_Entry_Desc_18.TabIndex = 11
        Me.lnklblD1_Entry_Desc_18.TabStop = True
        Me.lnklblD1_Entry_Desc_18.Text = "Materials"
        Me.ttD1_Entry.SetToolTip(Me.lnklblD1_Entry_Desc_18, "Tell me more...")
        '
        'lnklblD1_Entry_Desc_25
        '
        Me.lnklblD1_Entry_Desc_25.AutoSize = True
        Me.lnklblD1_Entry_Desc_25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD1_Entry_Desc_25.Location = New System.Drawing.Point(39, 95)
        Me.lnklblD1_Entry_Desc_25.Name = "lnklblD1_Entry_Desc_25"
        Me.lnklblD1_Entry_Desc_25.Size = New System.Drawing.Size(102, 15)
        Me.lnklblD1_Entry_Desc_25.TabIndex = 10
        Me.lnklblD1_Entry_Desc_25.TabStop = True
        Me.lnklblD1_Entry_Desc_25.Text = "Determine Sq. Ft."
        Me.ttD1_Entry.SetToolTip(Me.lnklblD1_Entry_Desc_25, "How to measure")
        '
        'lnklblD1_Entry_Desc_11
        '
        Me.lnklblD1_Entry_Desc_11.AutoSize = True
        Me.lnklblD1_Entry_Desc_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD1_Entry_Desc_11.Location = New System.Drawing.Point(39, 133)
        Me.lnklblD1_Entry_Desc_11.Name = "lnklblD1_Entry_Desc_11"
        Me.lnklblD1_Entry_Desc_11.Size = New System.Drawing.Size(73, 15)
        Me.lnklblD1_Entry_Desc_11.TabIndex = 11
        Me.lnklblD1_Entry_Desc_11.TabStop = True
        Me.lnklblD1_Entry_Desc_11.Text = "Color Match"
        Me.ttD1_Entry.SetToolTip(Me.lnklblD1_Entry_Desc_11, "Tell me more...")
        '
        'cbxD1_Entry_Cabin
        '
        Me.cbxD1_Entry_Cabin.AutoSize = True
        Me.cbxD1_Entry_Cabin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxD1_Entry_Cabin.Location = New System.Drawing.Point(515, 286)
        Me.cbxD1_Entry_Cabin.Name = "cbxD1_Entry_Cabin"
        Me.cbxD1_Entry_Cabin.Size = New System.Drawing.Size(15, 14)
        Me.cbxD1_Entry_Cabin.TabIndex = 4
        Me.ttD1_Entry.SetToolTip(Me.cbxD1_Entry_Cabin, "Click if repair is insde the cockpit or cabin")
        Me.cbxD1_Entry_Cabin.UseVisualStyleBackColor = True
        '
        'lnklblD1_Entry_Desc_38
        '
        Me.lnklblD1_Entry_Desc_38.AutoSize = True
        Me.lnklblD1_Entry_Desc_38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD1_Entry_Desc_38.Location = New System.Drawing.Point(40, 285)
        Me.lnklblD1_Entry_Desc_38.Name = "lnklblD1_Entry_Desc_38"
        Me.lnklblD1_Entry_Desc_38.Size = New System.Drawing.Size(132, 15)
        Me.lnklblD1_Entry_Desc_38.TabIndex = 14
        Me.lnklblD1_Entry_Desc_38.TabStop = True
        Me.lnklblD1_Entry_Desc_38.Text = "Inside Cockpit or Cabin"
        Me.ttD1_Entry.SetToolTip(Me.lnklblD1_Entry_Desc_38, "Tell me more...")
        '
        'txtD1_Entry_1
        '
        Me.txtD1_Entry_1.BackColor = System.Drawing.Color.White
        Me.txtD1_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD1_Entry_1.Location = New System.Drawing.Point(515, 77)
        Me.txtD1_Entry_1.MaxLength = 8
        Me.txtD1_Entry_1.Name = "txtD1_Entry_1"
        Me.txtD1_Entry_1.Size = New System.Drawing.Size(70, 21)
        Me.txtD1_Entry_1.TabIndex = 0
        Me.ttD1_Entry.SetToolTip(Me.txtD1_Entry_1, "Press F5 to access square feet calculator")
        '
        'txtD1_Entry_Desc
        '
        Me.txtD1_Entry_Desc.BackColor = System.Drawing.Color.White
        Me.txtD1_Entry_Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD1_Entry_Desc.Location = New System.Drawing.Point(410, 499)
        Me.txtD1_Entry_Desc.MaxLength = 120
        Me.txtD1_Entry_Desc.Multiline = True
        Me.txtD1_Entry_Desc.Name = "txtD1_Entry_Desc"
        Me.txtD1_Entry_Desc.Size = New System.Drawing.Size(234, 75)
        Me.txtD1_Entry_Desc.TabIndex = 7
        Me.ttD1_Entry.SetToolTip(Me.txtD1_Entry_Desc, " To enter pre-defined text, Press" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTL+F1 for Mask, prep, re-gel, sand & buff" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTL+F2 for Match, mask, p" & _
                "rep, re-gel & buff" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTL+F3 for Re-gel")
        '
        'lblD1_Entry_3
        '
        Me.lblD1_Entry_3.AutoSize = True
        Me.lblD1_Entry_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, Global.System.Convert.ToByte(0))
        Me.lblD1_Entry_3.Location = New System.Drawing.Point(511, 182)
        Me.lblD1_Entry_3.Name = "lblD1_Entry_3"
        Me.lblD1_Entry_3.Size = New System.Drawing.Size(54, 15)
        Me.lblD1_Entry_3.TabIndex = 161
        Me.lblD1_Entry_3.Text = "Included"
        '
        'lblD1_Entry_1
        '
        Me.lblD1_Entry_1.AutoSize = True
        Me.lblD1_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD1_Entry_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblD1_Entry_1.Location = New System.Drawing.Point(12, 32)
        Me.lblD1_Entry_1.Name = "lblD1_Entry_1"
        Me.lblD1_Entry_1.Size = New System.Drawing.Size(277, 30)
        Me.lblD1_Entry_1.TabIndex = 160
        Me.lblD1_Entry_1.Text = "Measurements should include adequate room for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "blending or to nearest panel" & _
            ", edge or bodyline."
        '
        'txtD1_Entry_Hrs4
        '
        Me.txtD1_Entry_Hrs4.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtD1_Entry_Hrs4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD1_Entry_Hrs4.Location = New System.Drawing.Point(615, 232)
        Me.txtD1_Entry_Hrs4.Name = "txtD1_Entry_Hrs4"
        Me.txtD1_Entry_Hrs4.ReadOnly = True
        Me.txtD1_Entry_Hrs4.Size = New System.Drawing.Size(118, 21)
        Me.txtD1_Entry_Hrs4.TabIndex = 159
        Me.txtD1_Entry_Hrs4.TabStop = False
        Me.txtD1_Entry_Hrs4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD1_Entry_Hrs3
        '
        Me.txtD1_Entry_Hrs3.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtD1_Entry_Hrs3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD1_Entry_Hrs3.Location = New System.Drawing.Point(615, 179)
        Me.txtD1_Entry_Hrs3.Name = "txtD1_Entry_Hrs3"
        Me.txtD1_Entry_Hrs3.ReadOnly = True
        Me.txtD1_Entry_Hrs3.Size = New System.Drawing.Size(118, 21)
        Me.txtD1_Entry_Hrs3.TabIndex = 157
        Me.txtD1_Entry_Hrs3.TabStop = False
        Me.txtD1_Entry_Hrs3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD1_Entry_Hrs2
        '
        Me.txtD1_Entry_Hrs2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtD1_Entry_Hrs2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD1_Entry_Hrs2.Location = New System.Drawing.Point(615, 130)
        Me.txtD1_Entry_Hrs2.Name = "txtD1_Entry_Hrs2"
        Me.txtD1_Entry_Hrs2.ReadOnly = True
        Me.txtD1_Entry_Hrs2.Size = New System.Drawing.Size(118, 21)
        Me.txtD1_Entry_Hrs2.TabIndex = 154
        Me.txtD1_Entry_Hrs2.TabStop = False
        Me.txtD1_Entry_Hrs2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblD1_Entry_SqFt
        '
        Me.lblD1_Entry_SqFt.AutoSize = True
        Me.lblD1_Entry_SqFt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, Global.System.Convert.ToByte(0))
        Me.lblD1_Entry_SqFt.Location = New System.Drawing.Point(511, 47)
        Me.lblD1_Entry_SqFt.Name = "lblD1_Entry_SqFt"
        Me.lblD1_Entry_SqFt.Size = New System.Drawing.Size(74, 15)
        Me.lblD1_Entry_SqFt.TabIndex = 153
        Me.lblD1_Entry_SqFt.Text = "Square Feet"
        '
        'txtD1_Entry_Hrs1
        '
        Me.txtD1_Entry_Hrs1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtD1_Entry_Hrs1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD1_Entry_Hrs1.Location = New System.Drawing.Point(615, 77)
        Me.txtD1_Entry_Hrs1.Name = "txtD1_Entry_Hrs1"
        Me.txtD1_Entry_Hrs1.ReadOnly = True
        Me.txtD1_Entry_Hrs1.Size = New System.Drawing.Size(118, 21)
        Me.txtD1_Entry_Hrs1.TabIndex = 152
        Me.txtD1_Entry_Hrs1.TabStop = False
        Me.txtD1_Entry_Hrs1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblD1_Entry_20
        '
        Me.lblD1_Entry_20.AutoSize = True
        Me.lblD1_Entry_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, Global.System.Convert.ToByte(0))
        Me.lblD1_Entry_20.Location = New System.Drawing.Point(12, 8)
        Me.lblD1_Entry_20.Name = "lblD1_Entry_20"
        Me.lblD1_Entry_20.Size = New System.Drawing.Size(511, 15)
        Me.lblD1_Entry_20.TabIndex = 151
        Me.lblD1_Entry_20.Text = "Separate refinish areas and colors should be added and calculated separately."
        '
        'lblD1_Entry_12
        '
        Me.lblD1_Entry_12.AutoSize = True
        Me.lblD1_Entry_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, Global.System.Convert.ToByte(0))
        Me.lblD1_Entry_12.Location = New System.Drawing.Point(560, 411)
        Me.lblD1_Entry_12.Name = "lblD1_Entry_12"
        Me.lblD1_Entry_12.Size = New System.Drawing.Size(26, 15)
        Me.lblD1_Entry_12.TabIndex = 150
        Me.lblD1_Entry_12.Text = "Hrs"
        '
        'txtD1_Entry_Total_Lbr
        '
        Me.txtD1_Entry_Total_Lbr.BackColor = System.Drawing.Color.White
        Me.txtD1_Entry_Total_Lbr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD1_Entry_Total_Lbr.Location = New System.Drawing.Point(484, 405)
        Me.txtD1_Entry_Total_Lbr.Name = "txtD1_Entry_Total_Lbr"
        Me.txtD1_Entry_Total_Lbr.ReadOnly = True
        Me.txtD1_Entry_Total_Lbr.Size = New System.Drawing.Size(70, 21)
        Me.txtD1_Entry_Total_Lbr.TabIndex = 149
        Me.txtD1_Entry_Total_Lbr.TabStop = False
        Me.txtD1_Entry_Total_Lbr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblD1_Entry_19
        '
        Me.lblD1_Entry_19.AutoSize = True
        Me.lblD1_Entry_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, Global.System.Convert.ToByte(0))
        Me.lblD1_Entry_19.Location = New System.Drawing.Point(325, 412)
        Me.lblD1_Entry_19.Name = "lblD1_Entry_19"
        Me.lblD1_Entry_19.Size = New System.Drawing.Size(117, 15)
        Me.lblD1_Entry_19.TabIndex = 148
        Me.lblD1_Entry_19.Text = "Total Refinish Labor"
        '
        'lblD1_Entry_13
        '
        Me.lblD1_Entry_13.AutoSize = True
        Me.lblD1_Entry_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD1_Entry_13.Location = New System.Drawing.Point(118, 133)
        Me.lblD1_Entry_13.Name = "lblD1_Entry_13"
        Me.lblD1_Entry_13.Size = New System.Drawing.Size(319, 30)
        Me.lblD1_Entry_13.TabIndex = 146
        Me.lblD1_Entry_13.Text = "(Required only once for multiple repairs in the same color" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " No color mat" & _
            "ch required for black)"
        '
        'btnD1_Entry_Add
        '
        Me.btnD1_Entry_Add.Enabled = False
        Me.btnD1_Entry_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnD1_Entry_Add.Location = New System.Drawing.Point(673, 499)
        Me.btnD1_Entry_Add.Name = "btnD1_Entry_Add"
        Me.btnD1_Entry_Add.Size = New System.Drawing.Size(44, 24)
        Me.btnD1_Entry_Add.TabIndex = 8
        Me.btnD1_Entry_Add.Text = "ADD"
        Me.btnD1_Entry_Add.UseVisualStyleBackColor = True
        '
        'lblD1_Entry_11
        '
        Me.lblD1_Entry_11.AutoSize = True
        Me.lblD1_Entry_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, Global.System.Convert.ToByte(0))
        Me.lblD1_Entry_11.Location = New System.Drawing.Point(462, 436)
        Me.lblD1_Entry_11.Name = "lblD1_Entry_11"
        Me.lblD1_Entry_11.Size = New System.Drawing.Size(14, 15)
        Me.lblD1_Entry_11.TabIndex = 145
        Me.lblD1_Entry_11.Text = "$"
        '
        'lblD1_Entry_8
        '
        Me.lblD1_Entry_8.AutoSize = True
        Me.lblD1_Entry_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, Global.System.Convert.ToByte(0))
        Me.lblD1_Entry_8.Location = New System.Drawing.Point(134, 501)
        Me.lblD1_Entry_8.Name = "lblD1_Entry_8"
        Me.lblD1_Entry_8.Size = New System.Drawing.Size(259, 75)
        Me.lblD1_Entry_8.TabIndex = 144
        Me.lblD1_Entry_8.Text = resources.GetString("lblD1_Entry_8.Text")
        '
        'lblD1_Entry_Footer
        '
        Me.lblD1_Entry_Footer.AutoSize = True
        Me.lblD1_Entry_Footer.Location = New System.Drawing.Point(142, 606)
        Me.lblD1_Entry_Footer.Name = "lblD1_Entry_Footer"
        Me.lblD1_Entry_Footer.Size = New System.Drawing.Size(34, 13)
        Me.lblD1_Entry_Footer.TabIndex = 143
        Me.lblD1_Entry_Footer.Text = "footer"
        '
        'txtD1_Entry_Total_Mat
        '
        Me.txtD1_Entry_Total_Mat.BackColor = System.Drawing.Color.White
        Me.txtD1_Entry_Total_Mat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD1_Entry_Total_Mat.Location = New System.Drawing.Point(484, 436)
        Me.txtD1_Entry_Total_Mat.Name = "txtD1_Entry_Total_Mat"
        Me.txtD1_Entry_Total_Mat.ReadOnly = True
        Me.txtD1_Entry_Total_Mat.Size = New System.Drawing.Size(70, 21)
        Me.txtD1_Entry_Total_Mat.TabIndex = 142
        Me.txtD1_Entry_Total_Mat.TabStop = False
        Me.txtD1_Entry_Total_Mat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnD1_Entry_Reset
        '
        Me.btnD1_Entry_Reset.Location = New System.Drawing.Point(12, 517)
        Me.btnD1_Entry_Reset.Name = "btnD1_Entry_Reset"
        Me.btnD1_Entry_Reset.Size = New System.Drawing.Size(70, 29)
        Me.btnD1_Entry_Reset.TabIndex = 15
        Me.btnD1_Entry_Reset.Text = "Reset"
        Me.btnD1_Entry_Reset.UseVisualStyleBackColor = True
        '
        'cboxD1_Entry_Other
        '
        Me.cboxD1_Entry_Other.AutoSize = True
        Me.cboxD1_Entry_Other.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxD1_Entry_Other.Location = New System.Drawing.Point(514, 143)
        Me.cboxD1_Entry_Other.Name = "cboxD1_Entry_Other"
        Me.cboxD1_Entry_Other.Size = New System.Drawing.Size(56, 19)
        Me.cboxD1_Entry_Other.TabIndex = 2
        Me.cboxD1_Entry_Other.Text = "Other"
        Me.cboxD1_Entry_Other.UseVisualStyleBackColor = True
        '
        'cboxD1_Entry_White
        '
        Me.cboxD1_Entry_White.AutoSize = True
        Me.cboxD1_Entry_White.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxD1_Entry_White.Location = New System.Drawing.Point(514, 128)
        Me.cboxD1_Entry_White.Name = "cboxD1_Entry_White"
        Me.cboxD1_Entry_White.Size = New System.Drawing.Size(57, 19)
        Me.cboxD1_Entry_White.TabIndex = 1
        Me.cboxD1_Entry_White.Text = "White"
        Me.cboxD1_Entry_White.UseVisualStyleBackColor = True
        '
        'lblD1_Entry_5
        '
        Me.lblD1_Entry_5.AutoSize = True
        Me.lblD1_Entry_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD1_Entry_5.ForeColor = System.Drawing.Color.Green
        Me.lblD1_Entry_5.Location = New System.Drawing.Point(602, 32)
        Me.lblD1_Entry_5.Name = "lblD1_Entry_5"
        Me.lblD1_Entry_5.Size = New System.Drawing.Size(146, 30)
        Me.lblD1_Entry_5.TabIndex = 200
        Me.lblD1_Entry_5.Text = "Press F5 to access " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "square feet calculator"
        Me.lblD1_Entry_5.Visible = False
        '
        'lblD2_Entry_2
        '
        Me.lblD2_Entry_2.AutoSize = True
        Me.lblD2_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD2_Entry_2.Location = New System.Drawing.Point(147, 95)
        Me.lblD2_Entry_2.Name = "lblD2_Entry_2"
        Me.lblD2_Entry_2.Size = New System.Drawing.Size(385, 15)
        Me.lblD2_Entry_2.TabIndex = 202
        Me.lblD2_Entry_2.Text = "Under 1 Sq Ft: enter exact measurement to bodylines or 3"" past repair"
        '
        'lblD2_Entry_4
        '
        Me.lblD2_Entry_4.AutoSize = True
        Me.lblD2_Entry_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD2_Entry_4.Location = New System.Drawing.Point(147, 77)
        Me.lblD2_Entry_4.Name = "lblD2_Entry_4"
        Me.lblD2_Entry_4.Size = New System.Drawing.Size(280, 15)
        Me.lblD2_Entry_4.TabIndex = 201
        Me.lblD2_Entry_4.Text = "Measurements should have a mininum width of 9"""
        '
        'lblD1_Entry_2
        '
        Me.lblD1_Entry_2.AutoSize = True
        Me.lblD1_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD1_Entry_2.Location = New System.Drawing.Point(602, 387)
        Me.lblD1_Entry_2.Name = "lblD1_Entry_2"
        Me.lblD1_Entry_2.Size = New System.Drawing.Size(98, 15)
        Me.lblD1_Entry_2.TabIndex = 222
        Me.lblD1_Entry_2.Text = "Justified Change"
        '
        'lblD1_Entry_6
        '
        Me.lblD1_Entry_6.AutoSize = True
        Me.lblD1_Entry_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD1_Entry_6.Location = New System.Drawing.Point(593, 439)
        Me.lblD1_Entry_6.Name = "lblD1_Entry_6"
        Me.lblD1_Entry_6.Size = New System.Drawing.Size(14, 15)
        Me.lblD1_Entry_6.TabIndex = 221
        Me.lblD1_Entry_6.Text = "$"
        '
        'lblD1_Entry_4
        '
        Me.lblD1_Entry_4.AutoSize = True
        Me.lblD1_Entry_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD1_Entry_4.Location = New System.Drawing.Point(691, 411)
        Me.lblD1_Entry_4.Name = "lblD1_Entry_4"
        Me.lblD1_Entry_4.Size = New System.Drawing.Size(26, 15)
        Me.lblD1_Entry_4.TabIndex = 220
        Me.lblD1_Entry_4.Text = "Hrs"
        '
        'txtD1_Entry_Ovr_Mat
        '
        Me.txtD1_Entry_Ovr_Mat.BackColor = System.Drawing.Color.White
        Me.txtD1_Entry_Ovr_Mat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD1_Entry_Ovr_Mat.ForeColor = System.Drawing.Color.Red
        Me.txtD1_Entry_Ovr_Mat.Location = New System.Drawing.Point(615, 436)
        Me.txtD1_Entry_Ovr_Mat.MaxLength = 8
        Me.txtD1_Entry_Ovr_Mat.Name = "txtD1_Entry_Ovr_Mat"
        Me.txtD1_Entry_Ovr_Mat.Size = New System.Drawing.Size(70, 21)
        Me.txtD1_Entry_Ovr_Mat.TabIndex = 6
        Me.txtD1_Entry_Ovr_Mat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD1_Entry_Ovr_Hrs
        '
        Me.txtD1_Entry_Ovr_Hrs.BackColor = System.Drawing.Color.White
        Me.txtD1_Entry_Ovr_Hrs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD1_Entry_Ovr_Hrs.ForeColor = System.Drawing.Color.Red
        Me.txtD1_Entry_Ovr_Hrs.Location = New System.Drawing.Point(615, 405)
        Me.txtD1_Entry_Ovr_Hrs.MaxLength = 7
        Me.txtD1_Entry_Ovr_Hrs.Name = "txtD1_Entry_Ovr_Hrs"
        Me.txtD1_Entry_Ovr_Hrs.Size = New System.Drawing.Size(70, 21)
        Me.txtD1_Entry_Ovr_Hrs.TabIndex = 5
        Me.txtD1_Entry_Ovr_Hrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD1_Entry_Hrs5
        '
        Me.txtD1_Entry_Hrs5.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtD1_Entry_Hrs5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD1_Entry_Hrs5.Location = New System.Drawing.Point(615, 282)
        Me.txtD1_Entry_Hrs5.Name = "txtD1_Entry_Hrs5"
        Me.txtD1_Entry_Hrs5.ReadOnly = True
        Me.txtD1_Entry_Hrs5.Size = New System.Drawing.Size(118, 21)
        Me.txtD1_Entry_Hrs5.TabIndex = 217
        Me.txtD1_Entry_Hrs5.TabStop = False
        Me.txtD1_Entry_Hrs5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD1_Entry_Count
        '
        Me.txtD1_Entry_Count.Location = New System.Drawing.Point(673, 554)
        Me.txtD1_Entry_Count.Name = "txtD1_Entry_Count"
        Me.txtD1_Entry_Count.ReadOnly = True
        Me.txtD1_Entry_Count.Size = New System.Drawing.Size(29, 20)
        Me.txtD1_Entry_Count.TabIndex = 274
        '
        'frmD1_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtD1_Entry_Count)
        Me.Controls.Add(Me.lblD1_Entry_2)
        Me.Controls.Add(Me.lblD1_Entry_6)
        Me.Controls.Add(Me.lblD1_Entry_4)
        Me.Controls.Add(Me.txtD1_Entry_Ovr_Mat)
        Me.Controls.Add(Me.txtD1_Entry_Ovr_Hrs)
        Me.Controls.Add(Me.cbxD1_Entry_Cabin)
        Me.Controls.Add(Me.lnklblD1_Entry_Desc_38)
        Me.Controls.Add(Me.txtD1_Entry_Hrs5)
        Me.Controls.Add(Me.txtD1_Entry_1)
        Me.Controls.Add(Me.lblD2_Entry_2)
        Me.Controls.Add(Me.lblD2_Entry_4)
        Me.Controls.Add(Me.lblD1_Entry_5)
        Me.Controls.Add(Me.cboxD1_Entry_Other)
        Me.Controls.Add(Me.cboxD1_Entry_White)
        Me.Controls.Add(Me.lblD1_Entry_3)
        Me.Controls.Add(Me.lnklblD1_Entry_Desc_35)
        Me.Controls.Add(Me.lblD1_Entry_1)
        Me.Controls.Add(Me.txtD1_Entry_Hrs4)
        Me.Controls.Add(Me.cbxD1_Entry_Bottom)
        Me.Controls.Add(Me.lnklblD1_Entry_Desc_14)
        Me.Controls.Add(Me.txtD1_Entry_Hrs3)
        Me.Controls.Add(Me.txtD1_Entry_Hrs2)
        Me.Controls.Add(Me.lblD1_Entry_SqFt)
        Me.Controls.Add(Me.txtD1_Entry_Hrs1)
        Me.Controls.Add(Me.lblD1_Entry_20)
        Me.Controls.Add(Me.lblD1_Entry_12)
        Me.Controls.Add(Me.txtD1_Entry_Total_Lbr)
        Me.Controls.Add(Me.lblD1_Entry_19)
        Me.Controls.Add(Me.lnklblD1_Entry_Desc_12)
        Me.Controls.Add(Me.lblD1_Entry_13)
        Me.Controls.Add(Me.btnD1_Entry_Add)
        Me.Controls.Add(Me.lblD1_Entry_11)
        Me.Controls.Add(Me.txtD1_Entry_Desc)
        Me.Controls.Add(Me.lblD1_Entry_8)
        Me.Controls.Add(Me.lnklblD1_Entry_Back)
        Me.Controls.Add(Me.lnklblD1_Entry_Menu)
        Me.Controls.Add(Me.lblD1_Entry_Footer)
        Me.Controls.Add(Me.lnklblD1_Entry_Desc_18)
        Me.Controls.Add(Me.txtD1_Entry_Total_Mat)
        Me.Controls.Add(Me.btnD1_Entry_Reset)
        Me.Controls.Add(Me.lnklblD1_Entry_Desc_25)
        Me.Controls.Add(Me.lnklblD1_Entry_Desc_11)
        Me.Name = "frmD1_Entry"
        Me.Text = "Gel Coat Solid Colors"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ttD1_Entry As System.Windows.Forms.ToolTip
    Friend WithEvents lnklblD1_Entry_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblD1_Entry_Menu As System.Windows.Forms.LinkLabel
    Friend WithEvents lblD1_Entry_3 As System.Windows.Forms.Label
    Friend WithEvents lnklblD1_Entry_Desc_35 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblD1_Entry_1 As System.Windows.Forms.Label
    Friend WithEvents txtD1_Entry_Hrs4 As System.Windows.Forms.TextBox
    Friend WithEvents cbxD1_Entry_Bottom As System.Windows.Forms.CheckBox
    Friend WithEvents lnklblD1_Entry_Desc_14 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtD1_Entry_Hrs3 As System.Windows.Forms.TextBox
    Friend WithEvents txtD1_Entry_Hrs2 As System.Windows.Forms.TextBox
    Friend WithEvents lblD1_Entry_SqFt As System.Windows.Forms.Label
    Friend WithEvents txtD1_Entry_Hrs1 As System.Windows.Forms.TextBox
    Friend WithEvents lblD1_Entry_20 As System.Windows.Forms.Label
    Friend WithEvents lblD1_Entry_12 As System.Windows.Forms.Label
    Friend WithEvents txtD1_Entry_Total_Lbr As System.Windows.Forms.TextBox
    Friend WithEvents lblD1_Entry_19 As System.Windows.Forms.Label
    Friend WithEvents lnklblD1_Entry_Desc_12 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblD1_Entry_13 As System.Windows.Forms.Label
    Friend WithEvents btnD1_Entry_Add As System.Windows.Forms.Button
    Friend WithEvents lblD1_Entry_11 As System.Windows.Forms.Label
    Friend WithEvents txtD1_Entry_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtD1_Entry_Desc As System.Windows.Forms.TextBox
    Friend WithEvents lblD1_Entry_8 As System.Windows.Forms.Label
    Friend WithEvents lblD1_Entry_Footer As System.Windows.Forms.Label
    Friend WithEvents lnklblD1_Entry_Desc_18 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtD1_Entry_Total_Mat As System.Windows.Forms.TextBox
    Friend WithEvents btnD1_Entry_Reset As System.Windows.Forms.Button
    Friend WithEvents lnklblD1_Entry_Desc_25 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblD1_Entry_Desc_11 As System.Windows.Forms.LinkLabel
    Friend WithEvents cboxD1_Entry_Other As System.Windows.Forms.CheckBox
    Friend WithEvents cboxD1_Entry_White As System.Windows.Forms.CheckBox
    Friend WithEvents lblD1_Entry_5 As System.Windows.Forms.Label
    Friend WithEvents lblD2_Entry_2 As System.Windows.Forms.Label
    Friend WithEvents lblD2_Entry_4 As System.Windows.Forms.Label
    Friend WithEvents lblD1_Entry_2 As System.Windows.Forms.Label
    Friend WithEvents lblD1_Entry_6 As System.Windows.Forms.Label
    Friend WithEvents lblD1_Entry_4 As System.Windows.Forms.Label
    Friend WithEvents txtD1_Entry_Ovr_Mat As System.Windows.Forms.TextBox
    Friend WithEvents txtD1_Entry_Ovr_Hrs As System.Windows.Forms.TextBox
    Friend WithEvents cbxD1_Entry_Cabin As System.Windows.Forms.CheckBox
    Friend WithEvents lnklblD1_Entry_Desc_38 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtD1_Entry_Hrs5 As System.Windows.Forms.TextBox
    Friend WithEvents txtD1_Entry_Count As System.Windows.Forms.TextBox

End Class
