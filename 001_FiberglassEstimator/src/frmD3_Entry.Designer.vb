<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmD3_Entry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmD3_Entry))
        Me.lnklblD3_Entry_Desc_11 = New System.Windows.Forms.LinkLabel
        Me.txtD3_Entry_Hrs2 = New System.Windows.Forms.TextBox
        Me.lblD3_Entry_3 = New System.Windows.Forms.Label
        Me.lblD3_Entry_1 = New System.Windows.Forms.Label
        Me.txtD3_Entry_Hrs1 = New System.Windows.Forms.TextBox
        Me.lblD3_Entry_SqFt = New System.Windows.Forms.Label
        Me.btnD3_Entry_Add = New System.Windows.Forms.Button
        Me.lblD3_Entry_11 = New System.Windows.Forms.Label
        Me.lblD3_Entry_9 = New System.Windows.Forms.Label
        Me.txtD3_Entry_1 = New System.Windows.Forms.TextBox
        Me.txtD3_Entry_Desc = New System.Windows.Forms.TextBox
        Me.lblD3_Entry_8 = New System.Windows.Forms.Label
        Me.lblD3_Entry_Footer = New System.Windows.Forms.Label
        Me.lnklblD3_Entry_Desc_18 = New System.Windows.Forms.LinkLabel
        Me.txtD3_Entry_Mat = New System.Windows.Forms.TextBox
        Me.txtD3_Entry_Hours = New System.Windows.Forms.TextBox
        Me.lblD3_Entry_6 = New System.Windows.Forms.Label
        Me.btnD3_Entry_Reset = New System.Windows.Forms.Button
        Me.lnklblD3_Entry_Desc_25 = New System.Windows.Forms.LinkLabel
        Me.lnklblD3_Entry_Desc_17 = New System.Windows.Forms.LinkLabel
        Me.lblD3_Entry_4 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnklblD3_Entry_Back = New System.Windows.Forms.LinkLabel
        Me.lnklblD3_Entry_Menu = New System.Windows.Forms.LinkLabel
        Me.lnklblD3_Entry_Desc_38 = New System.Windows.Forms.LinkLabel
        Me.cboxD3_Entry_Cabin = New System.Windows.Forms.CheckBox
        Me.cboxD3_Entry_Other = New System.Windows.Forms.CheckBox
        Me.cboxD3_Entry_White = New System.Windows.Forms.CheckBox
        Me.lblD3_Entry_5 = New System.Windows.Forms.Label
        Me.txtD3_Entry_Hrs3 = New System.Windows.Forms.TextBox
        Me.lblD3_Entry_7 = New System.Windows.Forms.Label
        Me.lblD3_Entry_2 = New System.Windows.Forms.Label
        Me.txtD3_Entry_Ovr_Mat = New System.Windows.Forms.TextBox
        Me.txtD3_Entry_Ovr_Hrs = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblD3_Entry_10 = New System.Windows.Forms.Label
        Me.txtD3_Entry_Count = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'lnklblD3_Entry_Desc_11
        '
        Me.lnklblD3_Entry_Desc_11.AutoSize = True
        Me.lnklblD3_Entry_Desc_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD3_Entry_Desc_11.Location = New System.Drawing.Point(38, 147)
        Me.lnklblD3_Entry_Desc_11.Name = "lnklblD3_Entry_Desc_11"
        Me.lnklblD3_Entry_Desc_11.Size = New System.Drawing.Size(73, 15)
        Me.lnklblD3_Entry_Desc_11.TabIndex = 10
        Me.lnklblD3_Entry_Desc_11.TabStop = True
        Me.lnklblD3_Entry_Desc_11.Text = "Color Match"
        Me.ToolTip1.SetToolTip(Me.lnklblD3_Entry_Desc_11, "Tell me more...")
        '
        'txtD3_Entry_Hrs2
        '
        Me.txtD3_Entry_Hrs2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtD3_Entry_Hrs2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD3_Entry_Hrs2.Location = New System.Drawing.Point(601, 144)
        Me.txtD3_Entry_Hrs2.Name = "txtD3_Entry_Hrs2"
        Me.txtD3_Entry_Hrs2.ReadOnly = True
        Me.txtD3_Entry_Hrs2.Size = New System.Drawing.Size(118, 21)
        Me.txtD3_Entry_Hrs2.TabIndex = 99
        Me.txtD3_Entry_Hrs2.TabStop = False
        Me.txtD3_Entry_Hrs2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblD3_Entry_3
        '
        Me.lblD3_Entry_3.AutoSize = True
        Me.lblD3_Entry_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD3_Entry_3.Location = New System.Drawing.Point(117, 147)
        Me.lblD3_Entry_3.Name = "lblD3_Entry_3"
        Me.lblD3_Entry_3.Size = New System.Drawing.Size(319, 30)
        Me.lblD3_Entry_3.TabIndex = 98
        Me.lblD3_Entry_3.Text = "(Required only once for multiple repairs in the same color" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " No color match require" & _
            "d for black)"
        '
        'lblD3_Entry_1
        '
        Me.lblD3_Entry_1.AutoSize = True
        Me.lblD3_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD3_Entry_1.Location = New System.Drawing.Point(12, 8)
        Me.lblD3_Entry_1.Name = "lblD3_Entry_1"
        Me.lblD3_Entry_1.Size = New System.Drawing.Size(425, 15)
        Me.lblD3_Entry_1.TabIndex = 97
        Me.lblD3_Entry_1.Text = "Additional non skid areas and colors should be added separately."
        '
        'txtD3_Entry_Hrs1
        '
        Me.txtD3_Entry_Hrs1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtD3_Entry_Hrs1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD3_Entry_Hrs1.Location = New System.Drawing.Point(601, 95)
        Me.txtD3_Entry_Hrs1.Name = "txtD3_Entry_Hrs1"
        Me.txtD3_Entry_Hrs1.ReadOnly = True
        Me.txtD3_Entry_Hrs1.Size = New System.Drawing.Size(118, 21)
        Me.txtD3_Entry_Hrs1.TabIndex = 96
        Me.txtD3_Entry_Hrs1.TabStop = False
        Me.txtD3_Entry_Hrs1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblD3_Entry_SqFt
        '
        Me.lblD3_Entry_SqFt.AutoSize = True
        Me.lblD3_Entry_SqFt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD3_Entry_SqFt.Location = New System.Drawing.Point(508, 59)
        Me.lblD3_Entry_SqFt.Name = "lblD3_Entry_SqFt"
        Me.lblD3_Entry_SqFt.Size = New System.Drawing.Size(74, 15)
        Me.lblD3_Entry_SqFt.TabIndex = 95
        Me.lblD3_Entry_SqFt.Text = "Square Feet"
        '
        'btnD3_Entry_Add
        '
        Me.btnD3_Entry_Add.Enabled = False
        Me.btnD3_Entry_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnD3_Entry_Add.Location = New System.Drawing.Point(675, 499)
        Me.btnD3_Entry_Add.Name = "btnD3_Entry_Add"
        Me.btnD3_Entry_Add.Size = New System.Drawing.Size(44, 24)
        Me.btnD3_Entry_Add.TabIndex = 7
        Me.btnD3_Entry_Add.Text = "ADD"
        Me.btnD3_Entry_Add.UseVisualStyleBackColor = True
        '
        'lblD3_Entry_11
        '
        Me.lblD3_Entry_11.AutoSize = True
        Me.lblD3_Entry_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD3_Entry_11.Location = New System.Drawing.Point(436, 443)
        Me.lblD3_Entry_11.Name = "lblD3_Entry_11"
        Me.lblD3_Entry_11.Size = New System.Drawing.Size(14, 15)
        Me.lblD3_Entry_11.TabIndex = 94
        Me.lblD3_Entry_11.Text = "$"
        '
        'lblD3_Entry_9
        '
        Me.lblD3_Entry_9.AutoSize = True
        Me.lblD3_Entry_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD3_Entry_9.Location = New System.Drawing.Point(534, 415)
        Me.lblD3_Entry_9.Name = "lblD3_Entry_9"
        Me.lblD3_Entry_9.Size = New System.Drawing.Size(26, 15)
        Me.lblD3_Entry_9.TabIndex = 93
        Me.lblD3_Entry_9.Text = "Hrs"
        '
        'txtD3_Entry_1
        '
        Me.txtD3_Entry_1.BackColor = System.Drawing.Color.White
        Me.txtD3_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD3_Entry_1.Location = New System.Drawing.Point(513, 95)
        Me.txtD3_Entry_1.MaxLength = 8
        Me.txtD3_Entry_1.Name = "txtD3_Entry_1"
        Me.txtD3_Entry_1.Size = New System.Drawing.Size(70, 21)
        Me.txtD3_Entry_1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtD3_Entry_1, "Press F5 to access square feet calculator")
        '
        'txtD3_Entry_Desc
        '
        Me.txtD3_Entry_Desc.BackColor = System.Drawing.Color.White
        Me.txtD3_Entry_Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD3_Entry_Desc.Location = New System.Drawing.Point(408, 499)
        Me.txtD3_Entry_Desc.MaxLength = 120
        Me.txtD3_Entry_Desc.Multiline = True
        Me.txtD3_Entry_Desc.Name = "txtD3_Entry_Desc"
        Me.txtD3_Entry_Desc.Size = New System.Drawing.Size(234, 75)
        Me.txtD3_Entry_Desc.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtD3_Entry_Desc, " To enter pre-defined text, Press" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CTL+F1 for Mask, prep & roll")
        '
        'lblD3_Entry_8
        '
        Me.lblD3_Entry_8.AutoSize = True
        Me.lblD3_Entry_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD3_Entry_8.Location = New System.Drawing.Point(134, 499)
        Me.lblD3_Entry_8.Name = "lblD3_Entry_8"
        Me.lblD3_Entry_8.Size = New System.Drawing.Size(259, 75)
        Me.lblD3_Entry_8.TabIndex = 92
        Me.lblD3_Entry_8.Text = resources.GetString("lblD3_Entry_8.Text")
        '
        'lblD3_Entry_Footer
        '
        Me.lblD3_Entry_Footer.AutoSize = True
        Me.lblD3_Entry_Footer.Location = New System.Drawing.Point(126, 606)
        Me.lblD3_Entry_Footer.Name = "lblD3_Entry_Footer"
        Me.lblD3_Entry_Footer.Size = New System.Drawing.Size(34, 13)
        Me.lblD3_Entry_Footer.TabIndex = 91
        Me.lblD3_Entry_Footer.Text = "footer"
        '
        'lnklblD3_Entry_Desc_18
        '
        Me.lnklblD3_Entry_Desc_18.AutoSize = True
        Me.lnklblD3_Entry_Desc_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD3_Entry_Desc_18.Location = New System.Drawing.Point(325, 443)
        Me.lnklblD3_Entry_Desc_18.Name = "lnklblD3_Entry_Desc_18"
        Me.lnklblD3_Entry_Desc_18.Size = New System.Drawing.Size(58, 15)
        Me.lnklblD3_Entry_Desc_18.TabIndex = 8
        Me.lnklblD3_Entry_Desc_18.TabStop = True
        Me.lnklblD3_Entry_Desc_18.Text = "Materials"
        Me.ToolTip1.SetToolTip(Me.lnklblD3_Entry_Desc_18, "Tell me more...")
        '
        'txtD3_Entry_Mat
        '
        Me.txtD3_Entry_Mat.BackColor = System.Drawing.Color.White
        Me.txtD3_Entry_Mat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD3_Entry_Mat.Location = New System.Drawing.Point(458, 440)
        Me.txtD3_Entry_Mat.Name = "txtD3_Entry_Mat"
        Me.txtD3_Entry_Mat.ReadOnly = True
        Me.txtD3_Entry_Mat.Size = New System.Drawing.Size(70, 21)
        Me.txtD3_Entry_Mat.TabIndex = 90
        Me.txtD3_Entry_Mat.TabStop = False
        Me.txtD3_Entry_Mat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD3_Entry_Hours
        '
        Me.txtD3_Entry_Hours.BackColor = System.Drawing.Color.White
        Me.txtD3_Entry_Hours.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD3_Entry_Hours.Location = New System.Drawing.Point(458, 409)
        Me.txtD3_Entry_Hours.Name = "txtD3_Entry_Hours"
        Me.txtD3_Entry_Hours.ReadOnly = True
        Me.txtD3_Entry_Hours.Size = New System.Drawing.Size(70, 21)
        Me.txtD3_Entry_Hours.TabIndex = 88
        Me.txtD3_Entry_Hours.TabStop = False
        Me.txtD3_Entry_Hours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblD3_Entry_6
        '
        Me.lblD3_Entry_6.AutoSize = True
        Me.lblD3_Entry_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD3_Entry_6.Location = New System.Drawing.Point(325, 412)
        Me.lblD3_Entry_6.Name = "lblD3_Entry_6"
        Me.lblD3_Entry_6.Size = New System.Drawing.Size(55, 15)
        Me.lblD3_Entry_6.TabIndex = 86
        Me.lblD3_Entry_6.Text = "Non skid"
        '
        'btnD3_Entry_Reset
        '
        Me.btnD3_Entry_Reset.Location = New System.Drawing.Point(12, 517)
        Me.btnD3_Entry_Reset.Name = "btnD3_Entry_Reset"
        Me.btnD3_Entry_Reset.Size = New System.Drawing.Size(70, 29)
        Me.btnD3_Entry_Reset.TabIndex = 12
        Me.btnD3_Entry_Reset.Text = "Reset"
        Me.btnD3_Entry_Reset.UseVisualStyleBackColor = True
        '
        'lnklblD3_Entry_Desc_25
        '
        Me.lnklblD3_Entry_Desc_25.AutoSize = True
        Me.lnklblD3_Entry_Desc_25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD3_Entry_Desc_25.Location = New System.Drawing.Point(38, 113)
        Me.lnklblD3_Entry_Desc_25.Name = "lnklblD3_Entry_Desc_25"
        Me.lnklblD3_Entry_Desc_25.Size = New System.Drawing.Size(102, 15)
        Me.lnklblD3_Entry_Desc_25.TabIndex = 9
        Me.lnklblD3_Entry_Desc_25.TabStop = True
        Me.lnklblD3_Entry_Desc_25.Text = "Determine Sq. Ft."
        Me.ToolTip1.SetToolTip(Me.lnklblD3_Entry_Desc_25, "How to measure")
        '
        'lnklblD3_Entry_Desc_17
        '
        Me.lnklblD3_Entry_Desc_17.AutoSize = True
        Me.lnklblD3_Entry_Desc_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD3_Entry_Desc_17.Location = New System.Drawing.Point(38, 98)
        Me.lnklblD3_Entry_Desc_17.Name = "lnklblD3_Entry_Desc_17"
        Me.lnklblD3_Entry_Desc_17.Size = New System.Drawing.Size(57, 15)
        Me.lnklblD3_Entry_Desc_17.TabIndex = 8
        Me.lnklblD3_Entry_Desc_17.TabStop = True
        Me.lnklblD3_Entry_Desc_17.Text = "Non Skid"
        Me.ToolTip1.SetToolTip(Me.lnklblD3_Entry_Desc_17, "Tell me more...")
        '
        'lblD3_Entry_4
        '
        Me.lblD3_Entry_4.AutoSize = True
        Me.lblD3_Entry_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD3_Entry_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblD3_Entry_4.Location = New System.Drawing.Point(12, 44)
        Me.lblD3_Entry_4.Name = "lblD3_Entry_4"
        Me.lblD3_Entry_4.Size = New System.Drawing.Size(277, 30)
        Me.lblD3_Entry_4.TabIndex = 121
        Me.lblD3_Entry_4.Text = "Measurements should include adequate room for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "blending or to neare" & _
            "st panel, edge or bodyline."
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 50000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'lnklblD3_Entry_Back
        '
        Me.lnklblD3_Entry_Back.AutoSize = True
        Me.lnklblD3_Entry_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD3_Entry_Back.Image = My.Resources.Resources.Navigation_Arrow_Back
        Me.lnklblD3_Entry_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblD3_Entry_Back.Location = New System.Drawing.Point(12, 606)
        Me.lnklblD3_Entry_Back.Name = "lnklblD3_Entry_Back"
        Me.lnklblD3_Entry_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblD3_Entry_Back.TabIndex = 13
        Me.lnklblD3_Entry_Back.TabStop = True
        Me.lnklblD3_Entry_Back.Text = "      "
        Me.ToolTip1.SetToolTip(Me.lnklblD3_Entry_Back, "Back")
        '
        'lnklblD3_Entry_Menu
        '
        Me.lnklblD3_Entry_Menu.AutoSize = True
        Me.lnklblD3_Entry_Menu.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD3_Entry_Menu.Image = My.Resources.Resources.Menu
        Me.lnklblD3_Entry_Menu.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblD3_Entry_Menu.Location = New System.Drawing.Point(696, 595)
        Me.lnklblD3_Entry_Menu.Name = "lnklblD3_Entry_Menu"
        Me.lnklblD3_Entry_Menu.Size = New System.Drawing.Size(44, 37)
        Me.lnklblD3_Entry_Menu.TabIndex = 14
        Me.lnklblD3_Entry_Menu.TabStop = True
        Me.lnklblD3_Entry_Menu.Text = "   "
        Me.ToolTip1.SetToolTip(Me.lnklblD3_Entry_Menu, "Menu")
        '
        'lnklblD3_Entry_Desc_38
        '
        Me.lnklblD3_Entry_Desc_38.AutoSize = True
        Me.lnklblD3_Entry_Desc_38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblD3_Entry_Desc_38.Location = New System.Drawing.Point(38, 196)
        Me.lnklblD3_Entry_Desc_38.Name = "lnklblD3_Entry_Desc_38"
        Me.lnklblD3_Entry_Desc_38.Size = New System.Drawing.Size(132, 15)
        Me.lnklblD3_Entry_Desc_38.TabIndex = 11
        Me.lnklblD3_Entry_Desc_38.TabStop = True
        Me.lnklblD3_Entry_Desc_38.Text = "Inside Cockpit or Cabin"
        Me.ToolTip1.SetToolTip(Me.lnklblD3_Entry_Desc_38, "Tell me more...")
        '
        'cboxD3_Entry_Cabin
        '
        Me.cboxD3_Entry_Cabin.AutoSize = True
        Me.cboxD3_Entry_Cabin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxD3_Entry_Cabin.Location = New System.Drawing.Point(513, 197)
        Me.cboxD3_Entry_Cabin.Name = "cboxD3_Entry_Cabin"
        Me.cboxD3_Entry_Cabin.Size = New System.Drawing.Size(15, 14)
        Me.cboxD3_Entry_Cabin.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cboxD3_Entry_Cabin, "Click if repair is insde the cockpit or cabin")
        Me.cboxD3_Entry_Cabin.UseVisualStyleBackColor = True
        '
        'cboxD3_Entry_Other
        '
        Me.cboxD3_Entry_Other.AutoSize = True
        Me.cboxD3_Entry_Other.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxD3_Entry_Other.Location = New System.Drawing.Point(513, 153)
        Me.cboxD3_Entry_Other.Name = "cboxD3_Entry_Other"
        Me.cboxD3_Entry_Other.Size = New System.Drawing.Size(56, 19)
        Me.cboxD3_Entry_Other.TabIndex = 2
        Me.cboxD3_Entry_Other.Text = "Other"
        Me.cboxD3_Entry_Other.UseVisualStyleBackColor = True
        '
        'cboxD3_Entry_White
        '
        Me.cboxD3_Entry_White.AutoSize = True
        Me.cboxD3_Entry_White.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxD3_Entry_White.Location = New System.Drawing.Point(513, 138)
        Me.cboxD3_Entry_White.Name = "cboxD3_Entry_White"
        Me.cboxD3_Entry_White.Size = New System.Drawing.Size(57, 19)
        Me.cboxD3_Entry_White.TabIndex = 1
        Me.cboxD3_Entry_White.Text = "White"
        Me.cboxD3_Entry_White.UseVisualStyleBackColor = True
        '
        'lblD3_Entry_5
        '
        Me.lblD3_Entry_5.AutoSize = True
        Me.lblD3_Entry_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD3_Entry_5.ForeColor = System.Drawing.Color.Green
        Me.lblD3_Entry_5.Location = New System.Drawing.Point(598, 44)
        Me.lblD3_Entry_5.Name = "lblD3_Entry_5"
        Me.lblD3_Entry_5.Size = New System.Drawing.Size(146, 30)
        Me.lblD3_Entry_5.TabIndex = 201
        Me.lblD3_Entry_5.Text = "Press F5 to access " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "square feet calculator"
        Me.lblD3_Entry_5.Visible = False
        '
        'txtD3_Entry_Hrs3
        '
        Me.txtD3_Entry_Hrs3.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtD3_Entry_Hrs3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD3_Entry_Hrs3.Location = New System.Drawing.Point(601, 193)
        Me.txtD3_Entry_Hrs3.Name = "txtD3_Entry_Hrs3"
        Me.txtD3_Entry_Hrs3.ReadOnly = True
        Me.txtD3_Entry_Hrs3.Size = New System.Drawing.Size(118, 21)
        Me.txtD3_Entry_Hrs3.TabIndex = 204
        Me.txtD3_Entry_Hrs3.TabStop = False
        Me.txtD3_Entry_Hrs3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblD3_Entry_7
        '
        Me.lblD3_Entry_7.AutoSize = True
        Me.lblD3_Entry_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD3_Entry_7.Location = New System.Drawing.Point(579, 443)
        Me.lblD3_Entry_7.Name = "lblD3_Entry_7"
        Me.lblD3_Entry_7.Size = New System.Drawing.Size(14, 15)
        Me.lblD3_Entry_7.TabIndex = 208
        Me.lblD3_Entry_7.Text = "$"
        '
        'lblD3_Entry_2
        '
        Me.lblD3_Entry_2.AutoSize = True
        Me.lblD3_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD3_Entry_2.Location = New System.Drawing.Point(677, 415)
        Me.lblD3_Entry_2.Name = "lblD3_Entry_2"
        Me.lblD3_Entry_2.Size = New System.Drawing.Size(26, 15)
        Me.lblD3_Entry_2.TabIndex = 207
        Me.lblD3_Entry_2.Text = "Hrs"
        '
        'txtD3_Entry_Ovr_Mat
        '
        Me.txtD3_Entry_Ovr_Mat.BackColor = System.Drawing.Color.White
        Me.txtD3_Entry_Ovr_Mat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD3_Entry_Ovr_Mat.ForeColor = System.Drawing.Color.Red
        Me.txtD3_Entry_Ovr_Mat.Location = New System.Drawing.Point(601, 440)
        Me.txtD3_Entry_Ovr_Mat.MaxLength = 8
        Me.txtD3_Entry_Ovr_Mat.Name = "txtD3_Entry_Ovr_Mat"
        Me.txtD3_Entry_Ovr_Mat.Size = New System.Drawing.Size(70, 21)
        Me.txtD3_Entry_Ovr_Mat.TabIndex = 5
        Me.txtD3_Entry_Ovr_Mat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD3_Entry_Ovr_Hrs
        '
        Me.txtD3_Entry_Ovr_Hrs.BackColor = System.Drawing.Color.White
        Me.txtD3_Entry_Ovr_Hrs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtD3_Entry_Ovr_Hrs.ForeColor = System.Drawing.Color.Red
        Me.txtD3_Entry_Ovr_Hrs.Location = New System.Drawing.Point(601, 409)
        Me.txtD3_Entry_Ovr_Hrs.MaxLength = 7
        Me.txtD3_Entry_Ovr_Hrs.Name = "txtD3_Entry_Ovr_Hrs"
        Me.txtD3_Entry_Ovr_Hrs.Size = New System.Drawing.Size(70, 21)
        Me.txtD3_Entry_Ovr_Hrs.TabIndex = 4
        Me.txtD3_Entry_Ovr_Hrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(589, 391)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 15)
        Me.Label1.TabIndex = 209
        Me.Label1.Text = "Justified Change"
        '
        'lblD3_Entry_10
        '
        Me.lblD3_Entry_10.AutoSize = True
        Me.lblD3_Entry_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD3_Entry_10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblD3_Entry_10.Location = New System.Drawing.Point(146, 113)
        Me.lblD3_Entry_10.Name = "lblD3_Entry_10"
        Me.lblD3_Entry_10.Size = New System.Drawing.Size(134, 15)
        Me.lblD3_Entry_10.TabIndex = 210
        Me.lblD3_Entry_10.Text = "(Minimum width of 12"")"
        Me.lblD3_Entry_10.Visible = False
        '
        'txtD3_Entry_Count
        '
        Me.txtD3_Entry_Count.Location = New System.Drawing.Point(675, 554)
        Me.txtD3_Entry_Count.Name = "txtD3_Entry_Count"
        Me.txtD3_Entry_Count.ReadOnly = True
        Me.txtD3_Entry_Count.Size = New System.Drawing.Size(29, 20)
        Me.txtD3_Entry_Count.TabIndex = 274
        '
        'frmD3_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtD3_Entry_Count)
        Me.Controls.Add(Me.lblD3_Entry_10)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblD3_Entry_7)
        Me.Controls.Add(Me.lblD3_Entry_2)
        Me.Controls.Add(Me.txtD3_Entry_Ovr_Mat)
        Me.Controls.Add(Me.txtD3_Entry_Ovr_Hrs)
        Me.Controls.Add(Me.cboxD3_Entry_Cabin)
        Me.Controls.Add(Me.lnklblD3_Entry_Desc_38)
        Me.Controls.Add(Me.txtD3_Entry_Hrs3)
        Me.Controls.Add(Me.lblD3_Entry_5)
        Me.Controls.Add(Me.cboxD3_Entry_Other)
        Me.Controls.Add(Me.cboxD3_Entry_White)
        Me.Controls.Add(Me.lblD3_Entry_4)
        Me.Controls.Add(Me.lnklblD3_Entry_Desc_11)
        Me.Controls.Add(Me.txtD3_Entry_Hrs2)
        Me.Controls.Add(Me.lblD3_Entry_3)
        Me.Controls.Add(Me.lblD3_Entry_1)
        Me.Controls.Add(Me.txtD3_Entry_Hrs1)
        Me.Controls.Add(Me.lblD3_Entry_SqFt)
        Me.Controls.Add(Me.btnD3_Entry_Add)
        Me.Controls.Add(Me.lblD3_Entry_11)
        Me.Controls.Add(Me.lblD3_Entry_9)
        Me.Controls.Add(Me.txtD3_Entry_1)
        Me.Controls.Add(Me.txtD3_Entry_Desc)
        Me.Controls.Add(Me.lblD3_Entry_8)
        Me.Controls.Add(Me.lnklblD3_Entry_Back)
        Me.Controls.Add(Me.lnklblD3_Entry_Menu)
        Me.Controls.Add(Me.lblD3_Entry_Footer)
        Me.Controls.Add(Me.lnklblD3_Entry_Desc_18)
        Me.Controls.Add(Me.txtD3_Entry_Mat)
        Me.Controls.Add(Me.txtD3_Entry_Hours)
        Me.Controls.Add(Me.lblD3_Entry_6)
        Me.Controls.Add(Me.btnD3_Entry_Reset)
        Me.Controls.Add(Me.lnklblD3_Entry_Desc_25)
        Me.Controls.Add(Me.lnklblD3_Entry_Desc_17)
        Me.Name = "frmD3_Entry"
        Me.Text = "Gel Coating Non Skid"
        Me.ToolTip1.SetToolTip(Me, "Tell me more...")
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lnklblD3_Entry_Desc_11 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtD3_Entry_Hrs2 As System.Windows.Forms.TextBox
    Friend WithEvents lblD3_Entry_3 As System.Windows.Forms.Label
    Friend WithEvents lblD3_Entry_1 As System.Windows.Forms.Label
    Friend WithEvents txtD3_Entry_Hrs1 As System.Windows.Forms.TextBox
    Friend WithEvents lblD3_Entry_SqFt As System.Windows.Forms.Label
    Friend WithEvents btnD3_Entry_Add As System.Windows.Forms.Button
    Friend WithEvents lblD3_Entry_11 As System.Windows.Forms.Label
    Friend WithEvents lblD3_Entry_9 As System.Windows.Forms.Label
    Friend WithEvents txtD3_Entry_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtD3_Entry_Desc As System.Windows.Forms.TextBox
    Friend WithEvents lblD3_Entry_8 As System.Windows.Forms.Label
    Friend WithEvents lnklblD3_Entry_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblD3_Entry_Menu As System.Windows.Forms.LinkLabel
    Friend WithEvents lblD3_Entry_Footer As System.Windows.Forms.Label
    Friend WithEvents lnklblD3_Entry_Desc_18 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtD3_Entry_Mat As System.Windows.Forms.TextBox
    Friend WithEvents txtD3_Entry_Hours As System.Windows.Forms.TextBox
    Friend WithEvents lblD3_Entry_6 As System.Windows.Forms.Label
    Friend WithEvents btnD3_Entry_Reset As System.Windows.Forms.Button
    Friend WithEvents lnklblD3_Entry_Desc_25 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblD3_Entry_Desc_17 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblD3_Entry_4 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cboxD3_Entry_Other As System.Windows.Forms.CheckBox
    Friend WithEvents cboxD3_Entry_White As System.Windows.Forms.CheckBox
    Friend WithEvents lblD3_Entry_5 As System.Windows.Forms.Label
    Friend WithEvents cboxD3_Entry_Cabin As System.Windows.Forms.CheckBox
    Friend WithEvents lnklblD3_Entry_Desc_38 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtD3_Entry_Hrs3 As System.Windows.Forms.TextBox
    Friend WithEvents lblD3_Entry_7 As System.Windows.Forms.Label
    Friend WithEvents lblD3_Entry_2 As System.Windows.Forms.Label
    Friend WithEvents txtD3_Entry_Ovr_Mat As System.Windows.Forms.TextBox
    Friend WithEvents txtD3_Entry_Ovr_Hrs As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblD3_Entry_10 As System.Windows.Forms.Label
    Friend WithEvents txtD3_Entry_Count As System.Windows.Forms.TextBox
End Class
