<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmC2_Entry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmC2_Entry))
        Me.lblC2_Entry_2 = New System.Windows.Forms.Label
        Me.lblC2_Entry_7 = New System.Windows.Forms.Label
        Me.lblC2_Entry_6 = New System.Windows.Forms.Label
        Me.ttC2_Entry = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnklblC2_Entry_Desc_31 = New System.Windows.Forms.LinkLabel
        Me.lnklblC2_Entry_Desc_39 = New System.Windows.Forms.LinkLabel
        Me.lnklblC2_Entry_Desc_25 = New System.Windows.Forms.LinkLabel
        Me.lnklblC2_Entry_Back = New System.Windows.Forms.LinkLabel
        Me.lnklblC2_Entry_Menu = New System.Windows.Forms.LinkLabel
        Me.txtC2_Entry_1 = New System.Windows.Forms.TextBox
        Me.txtC2_Entry_Ovr_Mat = New System.Windows.Forms.TextBox
        Me.txtC2_Entry_Ovr_Hrs = New System.Windows.Forms.TextBox
        Me.lblC2_Entry_5 = New System.Windows.Forms.Label
        Me.lblC2_Entry_1 = New System.Windows.Forms.Label
        Me.lblC2_Entry_SqFt = New System.Windows.Forms.Label
        Me.txtC2_Entry_Hrs1 = New System.Windows.Forms.TextBox
        Me.lblC2_Entry_9 = New System.Windows.Forms.Label
        Me.txtC2_Entry_Total_Lbr = New System.Windows.Forms.TextBox
        Me.lblC2_Entry_19 = New System.Windows.Forms.Label
        Me.btnC2_Entry_Add = New System.Windows.Forms.Button
        Me.lblC2_Entry_11 = New System.Windows.Forms.Label
        Me.txtC2_Entry_Desc = New System.Windows.Forms.TextBox
        Me.lblC2_Entry_8 = New System.Windows.Forms.Label
        Me.lblC2_Entry_Footer = New System.Windows.Forms.Label
        Me.txtC2_Entry_Total_Mat = New System.Windows.Forms.TextBox
        Me.btnC2_Entry_Reset = New System.Windows.Forms.Button
        Me.txtC2_Entry_Count = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'lblC2_Entry_2
        '
        Me.lblC2_Entry_2.AutoSize = True
        Me.lblC2_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC2_Entry_2.Location = New System.Drawing.Point(613, 388)
        Me.lblC2_Entry_2.Name = "lblC2_Entry_2"
        Me.lblC2_Entry_2.Size = New System.Drawing.Size(98, 15)
        Me.lblC2_Entry_2.TabIndex = 272
        Me.lblC2_Entry_2.Text = "Justified Change"
        '
        'lblC2_Entry_7
        '
        Me.lblC2_Entry_7.AutoSize = True
        Me.lblC2_Entry_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC2_Entry_7.Location = New System.Drawing.Point(604, 440)
        Me.lblC2_Entry_7.Name = "lblC2_Entry_7"
        Me.lblC2_Entry_7.Size = New System.Drawing.Size(14, 15)
        Me.lblC2_Entry_7.TabIndex = 271
        Me.lblC2_Entry_7.Text = "$"
        '
        'lblC2_Entry_6
        '
        Me.lblC2_Entry_6.AutoSize = True
        Me.lblC2_Entry_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC2_Entry_6.Location = New System.Drawing.Point(702, 412)
        Me.lblC2_Entry_6.Name = "lblC2_Entry_6"
        Me.lblC2_Entry_6.Size = New System.Drawing.Size(26, 15)
        Me.lblC2_Entry_6.TabIndex = 270
        Me.lblC2_Entry_6.Text = "Hrs"
        '
        'lnklblC2_Entry_Desc_31
        '
        Me.lnklblC2_Entry_Desc_31.AutoSize = True
        Me.lnklblC2_Entry_Desc_31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC2_Entry_Desc_31.Location = New System.Drawing.Point(325, 440)
        Me.lnklblC2_Entry_Desc_31.Name = "lnklblC2_Entry_Desc_31"
        Me.lnklblC2_Entry_Desc_31.Size = New System.Drawing.Size(58, 15)
        Me.lnklblC2_Entry_Desc_31.TabIndex = 7
        Me.lnklblC2_Entry_Desc_31.TabStop = True
        Me.lnklblC2_Entry_Desc_31.Text = "Materials"
        Me.ttC2_Entry.SetToolTip(Me.lnklblC2_Entry_Desc_31, "Tell me more...")
        '
        'lnklblC2_Entry_Desc_39
        '
        Me.lnklblC2_Entry_Desc_39.AutoSize = True
        Me.lnklblC2_Entry_Desc_39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC2_Entry_Desc_39.Location = New System.Drawing.Point(40, 108)
        Me.lnklblC2_Entry_Desc_39.Name = "lnklblC2_Entry_Desc_39"
        Me.lnklblC2_Entry_Desc_39.Size = New System.Drawing.Size(112, 15)
        Me.lnklblC2_Entry_Desc_39.TabIndex = 5
        Me.lnklblC2_Entry_Desc_39.TabStop = True
        Me.lnklblC2_Entry_Desc_39.Text = "Antifouling Painting"
        Me.ttC2_Entry.SetToolTip(Me.lnklblC2_Entry_Desc_39, "Tell me more...")
        '
        'lnklblC2_Entry_Desc_25
        '
        Me.lnklblC2_Entry_Desc_25.AutoSize = True
        Me.lnklblC2_Entry_Desc_25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC2_Entry_Desc_25.Location = New System.Drawing.Point(40, 123)
        Me.lnklblC2_Entry_Desc_25.Name = "lnklblC2_Entry_Desc_25"
        Me.lnklblC2_Entry_Desc_25.Size = New System.Drawing.Size(102, 15)
        Me.lnklblC2_Entry_Desc_25.TabIndex = 6
        Me.lnklblC2_Entry_Desc_25.TabStop = True
        Me.lnklblC2_Entry_Desc_25.Text = "Determine Sq. Ft."
        Me.ttC2_Entry.SetToolTip(Me.lnklblC2_Entry_Desc_25, "How to measure")
        '
        'lnklblC2_Entry_Back
        '
        Me.lnklblC2_Entry_Back.AutoSize = True
        Me.lnklblC2_Entry_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC2_Entry_Back.Image = My.Resources.Resources.Navigation_Arrow_Back
        Me.lnklblC2_Entry_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblC2_Entry_Back.Location = New System.Drawing.Point(12, 606)
        Me.lnklblC2_Entry_Back.Name = "lnklblC2_Entry_Back"
        Me.lnklblC2_Entry_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblC2_Entry_Back.TabIndex = 9
        Me.lnklblC2_Entry_Back.TabStop = True
        Me.lnklblC2_Entry_Back.Text = "      "
        Me.ttC2_Entry.SetToolTip(Me.lnklblC2_Entry_Back, "Back")
        '
        'lnklblC2_Entry_Menu
        '
        Me.lnklblC2_Entry_Menu.AutoSize = True
        Me.lnklblC2_Entry_Menu.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblC2_Entry_Menu.Image = My.Resources.Resources.Menu
        Me.lnklblC2_Entry_Menu.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblC2_Entry_Menu.Location = New System.Drawing.Point(696, 595)
        Me.lnklblC2_Entry_Menu.Name = "lnklblC2_Entry_Menu"
        Me.lnklblC2_Entry_Menu.Size = New System.Drawing.Size(44, 37)
        Me.lnklblC2_Entry_Menu.TabIndex = 10
        Me.lnklblC2_Entry_Menu.TabStop = True
        Me.lnklblC2_Entry_Menu.Text = "   "
        Me.ttC2_Entry.SetToolTip(Me.lnklblC2_Entry_Menu, "Menu")
        '
        'txtC2_Entry_1
        '
        Me.txtC2_Entry_1.BackColor = System.Drawing.Color.White
        Me.txtC2_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC2_Entry_1.Location = New System.Drawing.Point(516, 106)
        Me.txtC2_Entry_1.MaxLength = 8
        Me.txtC2_Entry_1.Name = "txtC2_Entry_1"
        Me.txtC2_Entry_1.Size = New System.Drawing.Size(70, 21)
        Me.txtC2_Entry_1.TabIndex = 0
        Me.ttC2_Entry.SetToolTip(Me.txtC2_Entry_1, "Press F5 to access square feet calculator")
        '
        'txtC2_Entry_Ovr_Mat
        '
        Me.txtC2_Entry_Ovr_Mat.BackColor = System.Drawing.Color.White
        Me.txtC2_Entry_Ovr_Mat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC2_Entry_Ovr_Mat.ForeColor = System.Drawing.Color.Red
        Me.txtC2_Entry_Ovr_Mat.Location = New System.Drawing.Point(626, 437)
        Me.txtC2_Entry_Ovr_Mat.MaxLength = 8
        Me.txtC2_Entry_Ovr_Mat.Name = "txtC2_Entry_Ovr_Mat"
        Me.txtC2_Entry_Ovr_Mat.Size = New System.Drawing.Size(70, 21)
        Me.txtC2_Entry_Ovr_Mat.TabIndex = 2
        Me.txtC2_Entry_Ovr_Mat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtC2_Entry_Ovr_Hrs
        '
        Me.txtC2_Entry_Ovr_Hrs.BackColor = System.Drawing.Color.White
        Me.txtC2_Entry_Ovr_Hrs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC2_Entry_Ovr_Hrs.ForeColor = System.Drawing.Color.Red
        Me.txtC2_Entry_Ovr_Hrs.Location = New System.Drawing.Point(626, 406)
        Me.txtC2_Entry_Ovr_Hrs.MaxLength = 7
        Me.txtC2_Entry_Ovr_Hrs.Name = "txtC2_Entry_Ovr_Hrs"
        Me.txtC2_Entry_Ovr_Hrs.Size = New System.Drawing.Size(70, 21)
        Me.txtC2_Entry_Ovr_Hrs.TabIndex = 1
        Me.txtC2_Entry_Ovr_Hrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblC2_Entry_5
        '
        Me.lblC2_Entry_5.AutoSize = True
        Me.lblC2_Entry_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC2_Entry_5.ForeColor = System.Drawing.Color.Green
        Me.lblC2_Entry_5.Location = New System.Drawing.Point(604, 61)
        Me.lblC2_Entry_5.Name = "lblC2_Entry_5"
        Me.lblC2_Entry_5.Size = New System.Drawing.Size(146, 30)
        Me.lblC2_Entry_5.TabIndex = 268
        Me.lblC2_Entry_5.Text = "Press F5 to access " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "square feet calculator"
        Me.lblC2_Entry_5.Visible = False
        '
        'lblC2_Entry_1
        '
        Me.lblC2_Entry_1.AutoSize = True
        Me.lblC2_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC2_Entry_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblC2_Entry_1.Location = New System.Drawing.Point(9, 9)
        Me.lblC2_Entry_1.Name = "lblC2_Entry_1"
        Me.lblC2_Entry_1.Size = New System.Drawing.Size(334, 15)
        Me.lblC2_Entry_1.TabIndex = 264
        Me.lblC2_Entry_1.Text = "Antifouling is calculated for repair labor only. (not completes)"
        '
        'lblC2_Entry_SqFt
        '
        Me.lblC2_Entry_SqFt.AutoSize = True
        Me.lblC2_Entry_SqFt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC2_Entry_SqFt.Location = New System.Drawing.Point(512, 76)
        Me.lblC2_Entry_SqFt.Name = "lblC2_Entry_SqFt"
        Me.lblC2_Entry_SqFt.Size = New System.Drawing.Size(74, 15)
        Me.lblC2_Entry_SqFt.TabIndex = 259
        Me.lblC2_Entry_SqFt.Text = "Square Feet"
        '
        'txtC2_Entry_Hrs1
        '
        Me.txtC2_Entry_Hrs1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtC2_Entry_Hrs1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC2_Entry_Hrs1.Location = New System.Drawing.Point(616, 106)
        Me.txtC2_Entry_Hrs1.Name = "txtC2_Entry_Hrs1"
        Me.txtC2_Entry_Hrs1.ReadOnly = True
        Me.txtC2_Entry_Hrs1.Size = New System.Drawing.Size(118, 21)
        Me.txtC2_Entry_Hrs1.TabIndex = 258
        Me.txtC2_Entry_Hrs1.TabStop = False
        Me.txtC2_Entry_Hrs1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblC2_Entry_9
        '
        Me.lblC2_Entry_9.AutoSize = True
        Me.lblC2_Entry_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC2_Entry_9.Location = New System.Drawing.Point(560, 412)
        Me.lblC2_Entry_9.Name = "lblC2_Entry_9"
        Me.lblC2_Entry_9.Size = New System.Drawing.Size(26, 15)
        Me.lblC2_Entry_9.TabIndex = 256
        Me.lblC2_Entry_9.Text = "Hrs"
        '
        'txtC2_Entry_Total_Lbr
        '
        Me.txtC2_Entry_Total_Lbr.BackColor = System.Drawing.Color.White
        Me.txtC2_Entry_Total_Lbr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC2_Entry_Total_Lbr.Location = New System.Drawing.Point(484, 406)
        Me.txtC2_Entry_Total_Lbr.Name = "txtC2_Entry_Total_Lbr"
        Me.txtC2_Entry_Total_Lbr.ReadOnly = True
        Me.txtC2_Entry_Total_Lbr.Size = New System.Drawing.Size(70, 21)
        Me.txtC2_Entry_Total_Lbr.TabIndex = 255
        Me.txtC2_Entry_Total_Lbr.TabStop = False
        Me.txtC2_Entry_Total_Lbr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblC2_Entry_19
        '
        Me.lblC2_Entry_19.AutoSize = True
        Me.lblC2_Entry_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC2_Entry_19.Location = New System.Drawing.Point(325, 412)
        Me.lblC2_Entry_19.Name = "lblC2_Entry_19"
        Me.lblC2_Entry_19.Size = New System.Drawing.Size(117, 15)
        Me.lblC2_Entry_19.TabIndex = 254
        Me.lblC2_Entry_19.Text = "Total Refinish Labor"
        '
        'btnC2_Entry_Add
        '
        Me.btnC2_Entry_Add.Enabled = False
        Me.btnC2_Entry_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnC2_Entry_Add.Location = New System.Drawing.Point(667, 501)
        Me.btnC2_Entry_Add.Name = "btnC2_Entry_Add"
        Me.btnC2_Entry_Add.Size = New System.Drawing.Size(44, 24)
        Me.btnC2_Entry_Add.TabIndex = 4
        Me.btnC2_Entry_Add.Text = "ADD"
        Me.btnC2_Entry_Add.UseVisualStyleBackColor = True
        '
        'lblC2_Entry_11
        '
        Me.lblC2_Entry_11.AutoSize = True
        Me.lblC2_Entry_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC2_Entry_11.Location = New System.Drawing.Point(462, 437)
        Me.lblC2_Entry_11.Name = "lblC2_Entry_11"
        Me.lblC2_Entry_11.Size = New System.Drawing.Size(14, 15)
        Me.lblC2_Entry_11.TabIndex = 252
        Me.lblC2_Entry_11.Text = "$"
        '
        'txtC2_Entry_Desc
        '
        Me.txtC2_Entry_Desc.BackColor = System.Drawing.Color.White
        Me.txtC2_Entry_Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC2_Entry_Desc.Location = New System.Drawing.Point(410, 499)
        Me.txtC2_Entry_Desc.MaxLength = 120
        Me.txtC2_Entry_Desc.Multiline = True
        Me.txtC2_Entry_Desc.Name = "txtC2_Entry_Desc"
        Me.txtC2_Entry_Desc.Size = New System.Drawing.Size(234, 75)
        Me.txtC2_Entry_Desc.TabIndex = 3
        '
        'lblC2_Entry_8
        '
        Me.lblC2_Entry_8.AutoSize = True
        Me.lblC2_Entry_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC2_Entry_8.Location = New System.Drawing.Point(134, 501)
        Me.lblC2_Entry_8.Name = "lblC2_Entry_8"
        Me.lblC2_Entry_8.Size = New System.Drawing.Size(259, 75)
        Me.lblC2_Entry_8.TabIndex = 251
        Me.lblC2_Entry_8.Text = resources.GetString("lblC2_Entry_8.Text")
        '
        'lblC2_Entry_Footer
        '
        Me.lblC2_Entry_Footer.AutoSize = True
        Me.lblC2_Entry_Footer.Location = New System.Drawing.Point(142, 606)
        Me.lblC2_Entry_Footer.Name = "lblC2_Entry_Footer"
        Me.lblC2_Entry_Footer.Size = New System.Drawing.Size(34, 13)
        Me.lblC2_Entry_Footer.TabIndex = 250
        Me.lblC2_Entry_Footer.Text = "footer"
        '
        'txtC2_Entry_Total_Mat
        '
        Me.txtC2_Entry_Total_Mat.BackColor = System.Drawing.Color.White
        Me.txtC2_Entry_Total_Mat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC2_Entry_Total_Mat.Location = New System.Drawing.Point(484, 437)
        Me.txtC2_Entry_Total_Mat.Name = "txtC2_Entry_Total_Mat"
        Me.txtC2_Entry_Total_Mat.ReadOnly = True
        Me.txtC2_Entry_Total_Mat.Size = New System.Drawing.Size(70, 21)
        Me.txtC2_Entry_Total_Mat.TabIndex = 249
        Me.txtC2_Entry_Total_Mat.TabStop = False
        Me.txtC2_Entry_Total_Mat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnC2_Entry_Reset
        '
        Me.btnC2_Entry_Reset.Location = New System.Drawing.Point(12, 517)
        Me.btnC2_Entry_Reset.Name = "btnC2_Entry_Reset"
        Me.btnC2_Entry_Reset.Size = New System.Drawing.Size(70, 29)
        Me.btnC2_Entry_Reset.TabIndex = 8
        Me.btnC2_Entry_Reset.Text = "Reset"
        Me.btnC2_Entry_Reset.UseVisualStyleBackColor = True
        '
        'txtC2_Entry_Count
        '
        Me.txtC2_Entry_Count.Location = New System.Drawing.Point(667, 554)
        Me.txtC2_Entry_Count.Name = "txtC2_Entry_Count"
        Me.txtC2_Entry_Count.ReadOnly = True
        Me.txtC2_Entry_Count.Size = New System.Drawing.Size(29, 20)
        Me.txtC2_Entry_Count.TabIndex = 273
        '
        'frmC2_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtC2_Entry_Count)
        Me.Controls.Add(Me.lblC2_Entry_SqFt)
        Me.Controls.Add(Me.lblC2_Entry_2)
        Me.Controls.Add(Me.lblC2_Entry_7)
        Me.Controls.Add(Me.lblC2_Entry_6)
        Me.Controls.Add(Me.txtC2_Entry_Ovr_Mat)
        Me.Controls.Add(Me.txtC2_Entry_Ovr_Hrs)
        Me.Controls.Add(Me.lblC2_Entry_5)
        Me.Controls.Add(Me.lnklblC2_Entry_Desc_31)
        Me.Controls.Add(Me.lnklblC2_Entry_Desc_39)
        Me.Controls.Add(Me.lblC2_Entry_1)
        Me.Controls.Add(Me.txtC2_Entry_Hrs1)
        Me.Controls.Add(Me.lblC2_Entry_9)
        Me.Controls.Add(Me.txtC2_Entry_Total_Lbr)
        Me.Controls.Add(Me.lblC2_Entry_19)
        Me.Controls.Add(Me.btnC2_Entry_Add)
        Me.Controls.Add(Me.lblC2_Entry_11)
        Me.Controls.Add(Me.txtC2_Entry_1)
        Me.Controls.Add(Me.txtC2_Entry_Desc)
        Me.Controls.Add(Me.lblC2_Entry_8)
        Me.Controls.Add(Me.lnklblC2_Entry_Back)
        Me.Controls.Add(Me.lnklblC2_Entry_Menu)
        Me.Controls.Add(Me.lblC2_Entry_Footer)
        Me.Controls.Add(Me.txtC2_Entry_Total_Mat)
        Me.Controls.Add(Me.btnC2_Entry_Reset)
        Me.Controls.Add(Me.lnklblC2_Entry_Desc_25)
        Me.Name = "frmC2_Entry"
        Me.Text = "Antifouling Painting"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblC2_Entry_2 As System.Windows.Forms.Label
    Friend WithEvents lblC2_Entry_7 As System.Windows.Forms.Label
    Friend WithEvents lblC2_Entry_6 As System.Windows.Forms.Label
    Friend WithEvents ttC2_Entry As System.Windows.Forms.ToolTip
    Friend WithEvents lnklblC2_Entry_Desc_31 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblC2_Entry_Desc_39 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblC2_Entry_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblC2_Entry_Menu As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblC2_Entry_Desc_25 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtC2_Entry_Ovr_Mat As System.Windows.Forms.TextBox
    Friend WithEvents txtC2_Entry_Ovr_Hrs As System.Windows.Forms.TextBox
    Friend WithEvents lblC2_Entry_5 As System.Windows.Forms.Label
    Friend WithEvents lblC2_Entry_1 As System.Windows.Forms.Label
    Friend WithEvents lblC2_Entry_SqFt As System.Windows.Forms.Label
    Friend WithEvents txtC2_Entry_Hrs1 As System.Windows.Forms.TextBox
    Friend WithEvents lblC2_Entry_9 As System.Windows.Forms.Label
    Friend WithEvents txtC2_Entry_Total_Lbr As System.Windows.Forms.TextBox
    Friend WithEvents lblC2_Entry_19 As System.Windows.Forms.Label
    Friend WithEvents btnC2_Entry_Add As System.Windows.Forms.Button
    Friend WithEvents lblC2_Entry_11 As System.Windows.Forms.Label
    Friend WithEvents txtC2_Entry_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtC2_Entry_Desc As System.Windows.Forms.TextBox
    Friend WithEvents lblC2_Entry_8 As System.Windows.Forms.Label
    Friend WithEvents lblC2_Entry_Footer As System.Windows.Forms.Label
    Friend WithEvents txtC2_Entry_Total_Mat As System.Windows.Forms.TextBox
    Friend WithEvents btnC2_Entry_Reset As System.Windows.Forms.Button
    Friend WithEvents txtC2_Entry_Count As System.Windows.Forms.TextBox
End Class
