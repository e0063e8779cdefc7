<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmE1_Entry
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmE1_Entry))
        Me.lblE1_Entry_SqFt = New System.Windows.Forms.Label()
        Me.lblE1_Entry_2 = New System.Windows.Forms.Label()
        Me.lblE1_Entry_7 = New System.Windows.Forms.Label()
        Me.lblE1_Entry_6 = New System.Windows.Forms.Label()
        Me.txtE1_Entry_Ovr_Mat = New System.Windows.Forms.TextBox()
        Me.txtE1_Entry_Ovr_Hrs = New System.Windows.Forms.TextBox()
        Me.lblE1_Entry_5 = New System.Windows.Forms.Label()
        Me.lnklblE1_Entry_Desc_42 = New System.Windows.Forms.LinkLabel()
        Me.lnklblE1_Entry_Desc_40 = New System.Windows.Forms.LinkLabel()
        Me.lblE1_Entry_1 = New System.Windows.Forms.Label()
        Me.txtE1_Entry_Hrs1 = New System.Windows.Forms.TextBox()
        Me.lblE1_Entry_9 = New System.Windows.Forms.Label()
        Me.txtE1_Entry_Total_Lbr = New System.Windows.Forms.TextBox()
        Me.lblE1_Entry_19 = New System.Windows.Forms.Label()
        Me.btnE1_Entry_Add = New System.Windows.Forms.Button()
        Me.lblE1_Entry_11 = New System.Windows.Forms.Label()
        Me.txtE1_Entry_1 = New System.Windows.Forms.TextBox()
        Me.txtE1_Entry_Desc = New System.Windows.Forms.TextBox()
        Me.lblE1_Entry_8 = New System.Windows.Forms.Label()
        Me.lnklblE1_Entry_Back = New System.Windows.Forms.LinkLabel()
        Me.lblE1_Entry_Footer = New System.Windows.Forms.Label()
        Me.txtE1_Entry_Total_Mat = New System.Windows.Forms.TextBox()
        Me.btnE1_Entry_Reset = New System.Windows.Forms.Button()
        Me.ttE1_Entry = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnklblE1_Entry_Menu = New System.Windows.Forms.LinkLabel()
        Me.lnklblE1_Entry_Desc_41 = New System.Windows.Forms.LinkLabel()
        Me.lblE1_Entry_3 = New System.Windows.Forms.Label()
        Me.lblE1_Entry_4 = New System.Windows.Forms.Label()
        Me.txtE1_Entry_Count = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lblE1_Entry_SqFt
        '
        Me.lblE1_Entry_SqFt.AutoSize = True
        Me.lblE1_Entry_SqFt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE1_Entry_SqFt.Location = New System.Drawing.Point(514, 76)
        Me.lblE1_Entry_SqFt.Name = "lblE1_Entry_SqFt"
        Me.lblE1_Entry_SqFt.Size = New System.Drawing.Size(74, 15)
        Me.lblE1_Entry_SqFt.TabIndex = 292
        Me.lblE1_Entry_SqFt.Text = "Square Feet"
        '
        'lblE1_Entry_2
        '
        Me.lblE1_Entry_2.AutoSize = True
        Me.lblE1_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE1_Entry_2.Location = New System.Drawing.Point(615, 388)
        Me.lblE1_Entry_2.Name = "lblE1_Entry_2"
        Me.lblE1_Entry_2.Size = New System.Drawing.Size(98, 15)
        Me.lblE1_Entry_2.TabIndex = 297
        Me.lblE1_Entry_2.Text = "Justified Change"
        '
        'lblE1_Entry_7
        '
        Me.lblE1_Entry_7.AutoSize = True
        Me.lblE1_Entry_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE1_Entry_7.Location = New System.Drawing.Point(606, 440)
        Me.lblE1_Entry_7.Name = "lblE1_Entry_7"
        Me.lblE1_Entry_7.Size = New System.Drawing.Size(14, 15)
        Me.lblE1_Entry_7.TabIndex = 296
        Me.lblE1_Entry_7.Text = "$"
        '
        'lblE1_Entry_6
        '
        Me.lblE1_Entry_6.AutoSize = True
        Me.lblE1_Entry_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE1_Entry_6.Location = New System.Drawing.Point(704, 412)
        Me.lblE1_Entry_6.Name = "lblE1_Entry_6"
        Me.lblE1_Entry_6.Size = New System.Drawing.Size(26, 15)
        Me.lblE1_Entry_6.TabIndex = 295
        Me.lblE1_Entry_6.Text = "Hrs"
        '
        'txtE1_Entry_Ovr_Mat
        '
        Me.txtE1_Entry_Ovr_Mat.BackColor = System.Drawing.Color.White
        Me.txtE1_Entry_Ovr_Mat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE1_Entry_Ovr_Mat.ForeColor = System.Drawing.Color.Red
        Me.txtE1_Entry_Ovr_Mat.Location = New System.Drawing.Point(628, 437)
        Me.txtE1_Entry_Ovr_Mat.MaxLength = 8
        Me.txtE1_Entry_Ovr_Mat.Name = "txtE1_Entry_Ovr_Mat"
        Me.txtE1_Entry_Ovr_Mat.Size = New System.Drawing.Size(70, 21)
        Me.txtE1_Entry_Ovr_Mat.TabIndex = 275
        Me.txtE1_Entry_Ovr_Mat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtE1_Entry_Ovr_Hrs
        '
        Me.txtE1_Entry_Ovr_Hrs.BackColor = System.Drawing.Color.White
        Me.txtE1_Entry_Ovr_Hrs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE1_Entry_Ovr_Hrs.ForeColor = System.Drawing.Color.Red
        Me.txtE1_Entry_Ovr_Hrs.Location = New System.Drawing.Point(628, 406)
        Me.txtE1_Entry_Ovr_Hrs.MaxLength = 7
        Me.txtE1_Entry_Ovr_Hrs.Name = "txtE1_Entry_Ovr_Hrs"
        Me.txtE1_Entry_Ovr_Hrs.Size = New System.Drawing.Size(70, 21)
        Me.txtE1_Entry_Ovr_Hrs.TabIndex = 274
        Me.txtE1_Entry_Ovr_Hrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblE1_Entry_5
        '
        Me.lblE1_Entry_5.AutoSize = True
        Me.lblE1_Entry_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE1_Entry_5.ForeColor = System.Drawing.Color.Green
        Me.lblE1_Entry_5.Location = New System.Drawing.Point(606, 61)
        Me.lblE1_Entry_5.Name = "lblE1_Entry_5"
        Me.lblE1_Entry_5.Size = New System.Drawing.Size(146, 30)
        Me.lblE1_Entry_5.TabIndex = 294
        Me.lblE1_Entry_5.Text = "Press F5 to access " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "square feet calculator"
        Me.lblE1_Entry_5.Visible = False
        '
        'lnklblE1_Entry_Desc_42
        '
        Me.lnklblE1_Entry_Desc_42.AutoSize = True
        Me.lnklblE1_Entry_Desc_42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblE1_Entry_Desc_42.Location = New System.Drawing.Point(327, 440)
        Me.lnklblE1_Entry_Desc_42.Name = "lnklblE1_Entry_Desc_42"
        Me.lnklblE1_Entry_Desc_42.Size = New System.Drawing.Size(58, 15)
        Me.lnklblE1_Entry_Desc_42.TabIndex = 280
        Me.lnklblE1_Entry_Desc_42.TabStop = True
        Me.lnklblE1_Entry_Desc_42.Text = "Materials"
        Me.ttE1_Entry.SetToolTip(Me.lnklblE1_Entry_Desc_42, "Tell me more...")
        '
        'lnklblE1_Entry_Desc_40
        '
        Me.lnklblE1_Entry_Desc_40.AutoSize = True
        Me.lnklblE1_Entry_Desc_40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblE1_Entry_Desc_40.Location = New System.Drawing.Point(42, 108)
        Me.lnklblE1_Entry_Desc_40.Name = "lnklblE1_Entry_Desc_40"
        Me.lnklblE1_Entry_Desc_40.Size = New System.Drawing.Size(73, 15)
        Me.lnklblE1_Entry_Desc_40.TabIndex = 278
        Me.lnklblE1_Entry_Desc_40.TabStop = True
        Me.lnklblE1_Entry_Desc_40.Text = "Vinyl Stripes"
        Me.ttE1_Entry.SetToolTip(Me.lnklblE1_Entry_Desc_40, "Tell me more...")
        '
        'lblE1_Entry_1
        '
        Me.lblE1_Entry_1.AutoSize = True
        Me.lblE1_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE1_Entry_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblE1_Entry_1.Location = New System.Drawing.Point(11, 9)
        Me.lblE1_Entry_1.Name = "lblE1_Entry_1"
        Me.lblE1_Entry_1.Size = New System.Drawing.Size(369, 30)
        Me.lblE1_Entry_1.TabIndex = 293
        Me.lblE1_Entry_1.Text = "The time to remove decals with heat gun or eraser, remove all glue" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "clean surface, align an" & _
            "d apply new decals."
        '
        'txtE1_Entry_Hrs1
        '
        Me.txtE1_Entry_Hrs1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtE1_Entry_Hrs1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE1_Entry_Hrs1.Location = New System.Drawing.Point(618, 108)
        Me.txtE1_Entry_Hrs1.Name = "txtE1_Entry_Hrs1"
        Me.txtE1_Entry_Hrs1.ReadOnly = True
        Me.txtE1_Entry_Hrs1.Size = New System.Drawing.Size(118, 21)
        Me.txtE1_Entry_Hrs1.TabIndex = 291
        Me.txtE1_Entry_Hrs1.TabStop = False
        Me.txtE1_Entry_Hrs1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblE1_Entry_9
        '
        Me.lblE1_Entry_9.AutoSize = True
        Me.lblE1_Entry_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE1_Entry_9.Location = New System.Drawing.Point(562, 412)
        Me.lblE1_Entry_9.Name = "lblE1_Entry_9"
        Me.lblE1_Entry_9.Size = New System.Drawing.Size(26, 15)
        Me.lblE1_Entry_9.TabIndex = 290
        Me.lblE1_Entry_9.Text = "Hrs"
        '
        'txtE1_Entry_Total_Lbr
        '
        Me.txtE1_Entry_Total_Lbr.BackColor = System.Drawing.Color.White
        Me.txtE1_Entry_Total_Lbr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE1_Entry_Total_Lbr.Location = New System.Drawing.Point(486, 406)
        Me.txtE1_Entry_Total_Lbr.Name = "txtE1_Entry_Total_Lbr"
        Me.txtE1_Entry_Total_Lbr.ReadOnly = True
        Me.txtE1_Entry_Total_Lbr.Size = New System.Drawing.Size(70, 21)
        Me.txtE1_Entry_Total_Lbr.TabIndex = 289
        Me.txtE1_Entry_Total_Lbr.TabStop = False
        Me.txtE1_Entry_Total_Lbr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblE1_Entry_19
        '
        Me.lblE1_Entry_19.AutoSize = True
        Me.lblE1_Entry_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE1_Entry_19.Location = New System.Drawing.Point(327, 412)
        Me.lblE1_Entry_19.Name = "lblE1_Entry_19"
        Me.lblE1_Entry_19.Size = New System.Drawing.Size(81, 15)
        Me.lblE1_Entry_19.TabIndex = 288
        Me.lblE1_Entry_19.Text = "Replacement"
        '
        'btnE1_Entry_Add
        '
        Me.btnE1_Entry_Add.Enabled = False
        Me.btnE1_Entry_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnE1_Entry_Add.Location = New System.Drawing.Point(686, 501)
        Me.btnE1_Entry_Add.Name = "btnE1_Entry_Add"
        Me.btnE1_Entry_Add.Size = New System.Drawing.Size(44, 24)
        Me.btnE1_Entry_Add.TabIndex = 277
        Me.btnE1_Entry_Add.Text = "ADD"
        Me.btnE1_Entry_Add.UseVisualStyleBackColor = True
        '
        'lblE1_Entry_11
        '
        Me.lblE1_Entry_11.AutoSize = True
        Me.lblE1_Entry_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE1_Entry_11.Location = New System.Drawing.Point(464, 437)
        Me.lblE1_Entry_11.Name = "lblE1_Entry_11"
        Me.lblE1_Entry_11.Size = New System.Drawing.Size(14, 15)
        Me.lblE1_Entry_11.TabIndex = 287
        Me.lblE1_Entry_11.Text = "$"
        '
        'txtE1_Entry_1
        '
        Me.txtE1_Entry_1.BackColor = System.Drawing.Color.White
        Me.txtE1_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE1_Entry_1.Location = New System.Drawing.Point(518, 108)
        Me.txtE1_Entry_1.MaxLength = 8
        Me.txtE1_Entry_1.Name = "txtE1_Entry_1"
        Me.txtE1_Entry_1.Size = New System.Drawing.Size(70, 21)
        Me.txtE1_Entry_1.TabIndex = 273
        Me.ttE1_Entry.SetToolTip(Me.txtE1_Entry_1, "Press F5 to access square feet calculator")
        '
        'txtE1_Entry_Desc
        '
        Me.txtE1_Entry_Desc.BackColor = System.Drawing.Color.White
        Me.txtE1_Entry_Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE1_Entry_Desc.Location = New System.Drawing.Point(412, 499)
        Me.txtE1_Entry_Desc.MaxLength = 120
        Me.txtE1_Entry_Desc.Multiline = True
        Me.txtE1_Entry_Desc.Name = "txtE1_Entry_Desc"
        Me.txtE1_Entry_Desc.Size = New System.Drawing.Size(234, 75)
        Me.txtE1_Entry_Desc.TabIndex = 276
        '
        'lblE1_Entry_8
        '
        Me.lblE1_Entry_8.AutoSize = True
        Me.lblE1_Entry_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE1_Entry_8.Location = New System.Drawing.Point(136, 501)
        Me.lblE1_Entry_8.Name = "lblE1_Entry_8"
        Me.lblE1_Entry_8.Size = New System.Drawing.Size(259, 75)
        Me.lblE1_Entry_8.TabIndex = 286
        Me.lblE1_Entry_8.Text = resources.GetString("lblE1_Entry_8.Text")
        '
        'lnklblE1_Entry_Back
        '
        Me.lnklblE1_Entry_Back.AutoSize = True
        Me.lnklblE1_Entry_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblE1_Entry_Back.Image = My.Resources.Resources.Navigation_Arrow_Back
        Me.lnklblE1_Entry_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblE1_Entry_Back.Location = New System.Drawing.Point(14, 606)
        Me.lnklblE1_Entry_Back.Name = "lnklblE1_Entry_Back"
        Me.lnklblE1_Entry_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblE1_Entry_Back.TabIndex = 282
        Me.lnklblE1_Entry_Back.TabStop = True
        Me.lnklblE1_Entry_Back.Text = "      "
        Me.ttE1_Entry.SetToolTip(Me.lnklblE1_Entry_Back, "Back")
        '
        'lblE1_Entry_Footer
        '
        Me.lblE1_Entry_Footer.AutoSize = True
        Me.lblE1_Entry_Footer.Location = New System.Drawing.Point(144, 606)
        Me.lblE1_Entry_Footer.Name = "lblE1_Entry_Footer"
        Me.lblE1_Entry_Footer.Size = New System.Drawing.Size(34, 13)
        Me.lblE1_Entry_Footer.TabIndex = 285
        Me.lblE1_Entry_Footer.Text = "footer"
        '
        'txtE1_Entry_Total_Mat
        '
        Me.txtE1_Entry_Total_Mat.BackColor = System.Drawing.Color.White
        Me.txtE1_Entry_Total_Mat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE1_Entry_Total_Mat.Location = New System.Drawing.Point(486, 437)
        Me.txtE1_Entry_Total_Mat.Name = "txtE1_Entry_Total_Mat"
        Me.txtE1_Entry_Total_Mat.ReadOnly = True
        Me.txtE1_Entry_Total_Mat.Size = New System.Drawing.Size(70, 21)
        Me.txtE1_Entry_Total_Mat.TabIndex = 284
        Me.txtE1_Entry_Total_Mat.TabStop = False
        Me.txtE1_Entry_Total_Mat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnE1_Entry_Reset
        '
        Me.btnE1_Entry_Reset.Location = New System.Drawing.Point(14, 517)
        Me.btnE1_Entry_Reset.Name = "btnE1_Entry_Reset"
        Me.btnE1_Entry_Reset.Size = New System.Drawing.Size(70, 29)
        Me.btnE1_Entry_Reset.TabIndex = 281
        Me.btnE1_Entry_Reset.Text = "Reset"
        Me.btnE1_Entry_Reset.UseVisualStyleBackColor = True
        '
        'lnklblE1_Entry_Menu
        '
        Me.lnklblE1_Entry_Menu.AutoSize = True
        Me.lnklblE1_Entry_Menu.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblE1_Entry_Menu.Image = My.Resources.Resources.Menu
        Me.lnklblE1_Entry_Menu.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblE1_Entry_Menu.Location = New System.Drawing.Point(698, 595)
        Me.lnklblE1_Entry_Menu.Name = "lnklblE1_Entry_Menu"
        Me.lnklblE1_Entry_Menu.Size = New System.Drawing.Size(44, 37)
        Me.lnklblE1_Entry_Menu.TabIndex = 283
        Me.lnklblE1_Entry_Menu.TabStop = True
        Me.lnklblE1_Entry_Menu.Text = "   "
        Me.ttE1_Entry.SetToolTip(Me.lnklblE1_Entry_Menu, "Menu")
        '
        'lnklblE1_Entry_Desc_41
        '
        Me.lnklblE1_Entry_Desc_41.AutoSize = True
        Me.lnklblE1_Entry_Desc_41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblE1_Entry_Desc_41.Location = New System.Drawing.Point(42, 123)
        Me.lnklblE1_Entry_Desc_41.Name = "lnklblE1_Entry_Desc_41"
        Me.lnklblE1_Entry_Desc_41.Size = New System.Drawing.Size(102, 15)
        Me.lnklblE1_Entry_Desc_41.TabIndex = 279
        Me.lnklblE1_Entry_Desc_41.TabStop = True
        Me.lnklblE1_Entry_Desc_41.Text = "Determine Sq. Ft."
        Me.ttE1_Entry.SetToolTip(Me.lnklblE1_Entry_Desc_41, "How to measure")
        '
        'lblE1_Entry_3
        '
        Me.lblE1_Entry_3.AutoSize = True
        Me.lblE1_Entry_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE1_Entry_3.Location = New System.Drawing.Point(42, 267)
        Me.lblE1_Entry_3.Name = "lblE1_Entry_3"
        Me.lblE1_Entry_3.Size = New System.Drawing.Size(570, 30)
        Me.lblE1_Entry_3.TabIndex = 298
        Me.lblE1_Entry_3.Text = resources.GetString("lblE1_Entry_3.Text")
        '
        'lblE1_Entry_4
        '
        Me.lblE1_Entry_4.AutoSize = True
        Me.lblE1_Entry_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE1_Entry_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblE1_Entry_4.Location = New System.Drawing.Point(150, 123)
        Me.lblE1_Entry_4.Name = "lblE1_Entry_4"
        Me.lblE1_Entry_4.Size = New System.Drawing.Size(274, 15)
        Me.lblE1_Entry_4.TabIndex = 299
        Me.lblE1_Entry_4.Text = "Add 2"" to total width of all stripes per side x length"
        '
        'txtE1_Entry_Count
        '
        Me.txtE1_Entry_Count.Location = New System.Drawing.Point(686, 554)
        Me.txtE1_Entry_Count.Name = "txtE1_Entry_Count"
        Me.txtE1_Entry_Count.ReadOnly = True
        Me.txtE1_Entry_Count.Size = New System.Drawing.Size(29, 20)
        Me.txtE1_Entry_Count.TabIndex = 300
        '
        'frmE1_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtE1_Entry_Count)
        Me.Controls.Add(Me.lblE1_Entry_4)
        Me.Controls.Add(Me.lblE1_Entry_3)
        Me.Controls.Add(Me.lblE1_Entry_SqFt)
        Me.Controls.Add(Me.lblE1_Entry_2)
        Me.Controls.Add(Me.lblE1_Entry_7)
        Me.Controls.Add(Me.lblE1_Entry_6)
        Me.Controls.Add(Me.txtE1_Entry_Ovr_Mat)
        Me.Controls.Add(Me.txtE1_Entry_Ovr_Hrs)
        Me.Controls.Add(Me.lblE1_Entry_5)
        Me.Controls.Add(Me.lnklblE1_Entry_Desc_42)
        Me.Controls.Add(Me.lnklblE1_Entry_Desc_40)
        Me.Controls.Add(Me.lblE1_Entry_1)
        Me.Controls.Add(Me.txtE1_Entry_Hrs1)
        Me.Controls.Add(Me.lblE1_Entry_9)
        Me.Controls.Add(Me.txtE1_Entry_Total_Lbr)
        Me.Controls.Add(Me.lblE1_Entry_19)
        Me.Controls.Add(Me.btnE1_Entry_Add)
        Me.Controls.Add(Me.lblE1_Entry_11)
        Me.Controls.Add(Me.txtE1_Entry_1)
        Me.Controls.Add(Me.txtE1_Entry_Desc)
        Me.Controls.Add(Me.lblE1_Entry_8)
        Me.Controls.Add(Me.lnklblE1_Entry_Back)
        Me.Controls.Add(Me.lblE1_Entry_Footer)
        Me.Controls.Add(Me.txtE1_Entry_Total_Mat)
        Me.Controls.Add(Me.btnE1_Entry_Reset)
        Me.Controls.Add(Me.lnklblE1_Entry_Menu)
        Me.Controls.Add(Me.lnklblE1_Entry_Desc_41)
        Me.Name = "frmE1_Entry"
        Me.Text = "Vinyl Stripes"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblE1_Entry_SqFt As System.Windows.Forms.Label
    Friend WithEvents lblE1_Entry_2 As System.Windows.Forms.Label
    Friend WithEvents lblE1_Entry_7 As System.Windows.Forms.Label
    Friend WithEvents lblE1_Entry_6 As System.Windows.Forms.Label
    Friend WithEvents txtE1_Entry_Ovr_Mat As System.Windows.Forms.TextBox
    Friend WithEvents txtE1_Entry_Ovr_Hrs As System.Windows.Forms.TextBox
    Friend WithEvents lblE1_Entry_5 As System.Windows.Forms.Label
    Friend WithEvents lnklblE1_Entry_Desc_42 As System.Windows.Forms.LinkLabel
    Friend WithEvents ttE1_Entry As System.Windows.Forms.ToolTip
    Friend WithEvents lnklblE1_Entry_Desc_40 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblE1_Entry_1 As System.Windows.Forms.Label
    Friend WithEvents txtE1_Entry_Hrs1 As System.Windows.Forms.TextBox
    Friend WithEvents lblE1_Entry_9 As System.Windows.Forms.Label
    Friend WithEvents txtE1_Entry_Total_Lbr As System.Windows.Forms.TextBox
    Friend WithEvents lblE1_Entry_19 As System.Windows.Forms.Label
    Friend WithEvents btnE1_Entry_Add As System.Windows.Forms.Button
    Friend WithEvents lblE1_Entry_11 As System.Windows.Forms.Label
    Friend WithEvents txtE1_Entry_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtE1_Entry_Desc As System.Windows.Forms.TextBox
    Friend WithEvents lblE1_Entry_8 As System.Windows.Forms.Label
    Friend WithEvents lnklblE1_Entry_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents lblE1_Entry_Footer As System.Windows.Forms.Label
    Friend WithEvents txtE1_Entry_Total_Mat As System.Windows.Forms.TextBox
    Friend WithEvents btnE1_Entry_Reset As System.Windows.Forms.Button
    Friend WithEvents lnklblE1_Entry_Menu As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblE1_Entry_Desc_41 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblE1_Entry_3 As System.Windows.Forms.Label
    Friend WithEvents lblE1_Entry_4 As System.Windows.Forms.Label
    Friend WithEvents txtE1_Entry_Count As System.Windows.Forms.TextBox
End Class
