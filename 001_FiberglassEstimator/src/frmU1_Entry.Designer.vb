<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmU1_Entry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmU1_Entry))
        Me.lblU1_Entry_1 = New System.Windows.Forms.Label()
        Me.lblU1_Entry_2 = New System.Windows.Forms.Label()
        Me.lblU1_Entry_3 = New System.Windows.Forms.Label()
        Me.txtU1_Entry_1 = New System.Windows.Forms.TextBox()
        Me.txtU1_Entry_2 = New System.Windows.Forms.TextBox()
        Me.txtU1_Entry_3 = New System.Windows.Forms.TextBox()
        Me.btnU1_Entry_Submit = New System.Windows.Forms.Button()
        Me.lnklblU1_Entry_Back = New System.Windows.Forms.LinkLabel()
        Me.ttU1_Entry = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblU1_Entry_4 = New System.Windows.Forms.Label()
        Me.lblU1_Entry_5 = New System.Windows.Forms.Label()
        Me.btnU1_Default = New System.Windows.Forms.Button()
        Me.txtU1_Entry_4 = New System.Windows.Forms.TextBox()
        Me.lblU1_Entry_6 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblU1_Entry_15 = New System.Windows.Forms.Label()
        Me.txtU1_Entry_13 = New System.Windows.Forms.TextBox()
        Me.lblU1_Entry_14 = New System.Windows.Forms.Label()
        Me.txtU1_Entry_12 = New System.Windows.Forms.TextBox()
        Me.lblU1_Entry_7 = New System.Windows.Forms.Label()
        Me.txtU1_Entry_5 = New System.Windows.Forms.TextBox()
        Me.txtU1_Entry_6 = New System.Windows.Forms.TextBox()
        Me.lblU1_Entry_8 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkbxU1_Entry_Tax_Materials = New System.Windows.Forms.CheckBox()
        Me.lblU1_Entry_12 = New System.Windows.Forms.Label()
        Me.cbxU1_Entry_Deductible = New System.Windows.Forms.CheckBox()
        Me.txtU1_Entry_8 = New System.Windows.Forms.TextBox()
        Me.lblU1_Entry_10 = New System.Windows.Forms.Label()
        Me.txtU1_Entry_9 = New System.Windows.Forms.TextBox()
        Me.lblU1_Entry_11 = New System.Windows.Forms.Label()
        Me.txtU1_Entry_11 = New System.Windows.Forms.TextBox()
        Me.lblU1_Entry_13 = New System.Windows.Forms.Label()
        Me.txtU1_Entry_7 = New System.Windows.Forms.TextBox()
        Me.lblU1_Entry_9 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtU1_Entry_10 = New System.Windows.Forms.TextBox()
        Me.lblU1_Entry_16 = New System.Windows.Forms.Label()
        Me.chkbxU1_Entry_Show_Labor_Rate = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblU1_Entry_1
        '
        Me.lblU1_Entry_1.AutoSize = True
        Me.lblU1_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblU1_Entry_1.Location = New System.Drawing.Point(85, 56)
        Me.lblU1_Entry_1.Name = "lblU1_Entry_1"
        Me.lblU1_Entry_1.Size = New System.Drawing.Size(44, 15)
        Me.lblU1_Entry_1.TabIndex = 0
        Me.lblU1_Entry_1.Text = "Repair"
        '
        'lblU1_Entry_2
        '
        Me.lblU1_Entry_2.AutoSize = True
        Me.lblU1_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblU1_Entry_2.Location = New System.Drawing.Point(46, 89)
        Me.lblU1_Entry_2.Name = "lblU1_Entry_2"
        Me.lblU1_Entry_2.Size = New System.Drawing.Size(83, 15)
        Me.lblU1_Entry_2.TabIndex = 1
        Me.lblU1_Entry_2.Text = "Paint/Refinish"
        '
        'lblU1_Entry_3
        '
        Me.lblU1_Entry_3.AutoSize = True
        Me.lblU1_Entry_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblU1_Entry_3.Location = New System.Drawing.Point(75, 122)
        Me.lblU1_Entry_3.Name = "lblU1_Entry_3"
        Me.lblU1_Entry_3.Size = New System.Drawing.Size(54, 15)
        Me.lblU1_Entry_3.TabIndex = 2
        Me.lblU1_Entry_3.Text = "Gel Coat"
        '
        'txtU1_Entry_1
        '
        Me.txtU1_Entry_1.BackColor = System.Drawing.Color.White
        Me.txtU1_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtU1_Entry_1.Location = New System.Drawing.Point(135, 53)
        Me.txtU1_Entry_1.MaxLength = 7
        Me.txtU1_Entry_1.Name = "txtU1_Entry_1"
        Me.txtU1_Entry_1.Size = New System.Drawing.Size(59, 21)
        Me.txtU1_Entry_1.TabIndex = 1
        '
        'txtU1_Entry_2
        '
        Me.txtU1_Entry_2.BackColor = System.Drawing.Color.White
        Me.txtU1_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtU1_Entry_2.Location = New System.Drawing.Point(136, 86)
        Me.txtU1_Entry_2.MaxLength = 7
        Me.txtU1_Entry_2.Name = "txtU1_Entry_2"
        Me.txtU1_Entry_2.Size = New System.Drawing.Size(59, 21)
        Me.txtU1_Entry_2.TabIndex = 2
        '
        'txtU1_Entry_3
        '
        Me.txtU1_Entry_3.BackColor = System.Drawing.Color.White
        Me.txtU1_Entry_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtU1_Entry_3.Location = New System.Drawing.Point(135, 119)
        Me.txtU1_Entry_3.MaxLength = 7
        Me.txtU1_Entry_3.Name = "txtU1_Entry_3"
        Me.txtU1_Entry_3.Size = New System.Drawing.Size(59, 21)
        Me.txtU1_Entry_3.TabIndex = 3
        '
        'btnU1_Entry_Submit
        '
        Me.btnU1_Entry_Submit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnU1_Entry_Submit.Location = New System.Drawing.Point(290, 551)
        Me.btnU1_Entry_Submit.Name = "btnU1_Entry_Submit"
        Me.btnU1_Entry_Submit.Size = New System.Drawing.Size(94, 43)
        Me.btnU1_Entry_Submit.TabIndex = 0
        Me.btnU1_Entry_Submit.Text = "Submit Updates"
        Me.btnU1_Entry_Submit.UseVisualStyleBackColor = True
        '
        'lnklblU1_Entry_Back
        '
        Me.lnklblU1_Entry_Back.AutoSize = True
        Me.lnklblU1_Entry_Back.CausesValidation = False
        Me.lnklblU1_Entry_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblU1_Entry_Back.Image = My.Resources.Resources.Navigation_Arrow_Back
        Me.lnklblU1_Entry_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblU1_Entry_Back.Location = New System.Drawing.Point(12, 606)
        Me.lnklblU1_Entry_Back.Name = "lnklblU1_Entry_Back"
        Me.lnklblU1_Entry_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblU1_Entry_Back.TabIndex = 1
        Me.lnklblU1_Entry_Back.TabStop = True
        Me.lnklblU1_Entry_Back.Text = "      "
        Me.ttU1_Entry.SetToolTip(Me.lnklblU1_Entry_Back, "Back")
        '
        'lblU1_Entry_4
        '
        Me.lblU1_Entry_4.AutoSize = True
        Me.lblU1_Entry_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblU1_Entry_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblU1_Entry_4.Location = New System.Drawing.Point(444, 581)
        Me.lblU1_Entry_4.Name = "lblU1_Entry_4"
        Me.lblU1_Entry_4.Size = New System.Drawing.Size(200, 13)
        Me.lblU1_Entry_4.TabIndex = 5
        Me.lblU1_Entry_4.Text = "Cost Settings have been updated."
        Me.lblU1_Entry_4.Visible = False
        '
        'lblU1_Entry_5
        '
        Me.lblU1_Entry_5.AutoSize = True
        Me.lblU1_Entry_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblU1_Entry_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblU1_Entry_5.Location = New System.Drawing.Point(223, 20)
        Me.lblU1_Entry_5.Name = "lblU1_Entry_5"
        Me.lblU1_Entry_5.Size = New System.Drawing.Size(306, 150)
        Me.lblU1_Entry_5.TabIndex = 6
        Me.lblU1_Entry_5.Text = resources.GetString("lblU1_Entry_5.Text")
        '
        'btnU1_Default
        '
        Me.btnU1_Default.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnU1_Default.Location = New System.Drawing.Point(226, 179)
        Me.btnU1_Default.Name = "btnU1_Default"
        Me.btnU1_Default.Size = New System.Drawing.Size(148, 33)
        Me.btnU1_Default.TabIndex = 6
        Me.btnU1_Default.Text = "Default Values"
        Me.btnU1_Default.UseVisualStyleBackColor = True
        '
        'txtU1_Entry_4
        '
        Me.txtU1_Entry_4.BackColor = System.Drawing.Color.White
        Me.txtU1_Entry_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtU1_Entry_4.Location = New System.Drawing.Point(135, 20)
        Me.txtU1_Entry_4.MaxLength = 7
        Me.txtU1_Entry_4.Name = "txtU1_Entry_4"
        Me.txtU1_Entry_4.Size = New System.Drawing.Size(59, 21)
        Me.txtU1_Entry_4.TabIndex = 0
        '
        'lblU1_Entry_6
        '
        Me.lblU1_Entry_6.AutoSize = True
        Me.lblU1_Entry_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblU1_Entry_6.Location = New System.Drawing.Point(45, 23)
        Me.lblU1_Entry_6.Name = "lblU1_Entry_6"
        Me.lblU1_Entry_6.Size = New System.Drawing.Size(84, 15)
        Me.lblU1_Entry_6.TabIndex = 7
        Me.lblU1_Entry_6.Text = "Sand and Buff"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblU1_Entry_15)
        Me.Panel1.Controls.Add(Me.txtU1_Entry_13)
        Me.Panel1.Controls.Add(Me.lblU1_Entry_5)
        Me.Panel1.Controls.Add(Me.lblU1_Entry_14)
        Me.Panel1.Controls.Add(Me.txtU1_Entry_12)
        Me.Panel1.Controls.Add(Me.txtU1_Entry_4)
        Me.Panel1.Controls.Add(Me.lblU1_Entry_6)
        Me.Panel1.Controls.Add(Me.btnU1_Default)
        Me.Panel1.Controls.Add(Me.txtU1_Entry_3)
        Me.Panel1.Controls.Add(Me.txtU1_Entry_2)
        Me.Panel1.Controls.Add(Me.txtU1_Entry_1)
        Me.Panel1.Controls.Add(Me.lblU1_Entry_3)
        Me.Panel1.Controls.Add(Me.lblU1_Entry_2)
        Me.Panel1.Controls.Add(Me.lblU1_Entry_1)
        Me.Panel1.Location = New System.Drawing.Point(161, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(544, 223)
        Me.Panel1.TabIndex = 0
        '
        'lblU1_Entry_15
        '
        Me.lblU1_Entry_15.AutoSize = True
        Me.lblU1_Entry_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblU1_Entry_15.Location = New System.Drawing.Point(84, 188)
        Me.lblU1_Entry_15.Name = "lblU1_Entry_15"
        Me.lblU1_Entry_15.Size = New System.Drawing.Size(45, 15)
        Me.lblU1_Entry_15.TabIndex = 11
        Me.lblU1_Entry_15.Text = "Stripes"
        '
        'txtU1_Entry_13
        '
        Me.txtU1_Entry_13.BackColor = System.Drawing.Color.White
        Me.txtU1_Entry_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtU1_Entry_13.Location = New System.Drawing.Point(135, 185)
        Me.txtU1_Entry_13.MaxLength = 7
        Me.txtU1_Entry_13.Name = "txtU1_Entry_13"
        Me.txtU1_Entry_13.Size = New System.Drawing.Size(59, 21)
        Me.txtU1_Entry_13.TabIndex = 5
        '
        'lblU1_Entry_14
        '
        Me.lblU1_Entry_14.AutoSize = True
        Me.lblU1_Entry_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblU1_Entry_14.Location = New System.Drawing.Point(17, 155)
        Me.lblU1_Entry_14.Name = "lblU1_Entry_14"
        Me.lblU1_Entry_14.Size = New System.Drawing.Size(112, 15)
        Me.lblU1_Entry_14.TabIndex = 9
        Me.lblU1_Entry_14.Text = "Antifouling Painting"
        '
        'txtU1_Entry_12
        '
        Me.txtU1_Entry_12.BackColor = System.Drawing.Color.White
        Me.txtU1_Entry_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtU1_Entry_12.Location = New System.Drawing.Point(135, 152)
        Me.txtU1_Entry_12.MaxLength = 7
        Me.txtU1_Entry_12.Name = "txtU1_Entry_12"
        Me.txtU1_Entry_12.Size = New System.Drawing.Size(59, 21)
        Me.txtU1_Entry_12.TabIndex = 4
        '
        'lblU1_Entry_7
        '
        Me.lblU1_Entry_7.AutoSize = True
        Me.lblU1_Entry_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblU1_Entry_7.Location = New System.Drawing.Point(39, 24)
        Me.lblU1_Entry_7.Name = "lblU1_Entry_7"
        Me.lblU1_Entry_7.Size = New System.Drawing.Size(90, 15)
        Me.lblU1_Entry_7.TabIndex = 10
        Me.lblU1_Entry_7.Text = "Sales Tax Rate"
        '
        'txtU1_Entry_5
        '
        Me.txtU1_Entry_5.BackColor = System.Drawing.Color.White
        Me.txtU1_Entry_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtU1_Entry_5.Location = New System.Drawing.Point(136, 24)
        Me.txtU1_Entry_5.MaxLength = 7
        Me.txtU1_Entry_5.Name = "txtU1_Entry_5"
        Me.txtU1_Entry_5.Size = New System.Drawing.Size(59, 21)
        Me.txtU1_Entry_5.TabIndex = 0
        '
        'txtU1_Entry_6
        '
        Me.txtU1_Entry_6.BackColor = System.Drawing.Color.White
        Me.txtU1_Entry_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtU1_Entry_6.Location = New System.Drawing.Point(136, 67)
        Me.txtU1_Entry_6.MaxLength = 7
        Me.txtU1_Entry_6.Name = "txtU1_Entry_6"
        Me.txtU1_Entry_6.Size = New System.Drawing.Size(58, 21)
        Me.txtU1_Entry_6.TabIndex = 1
        '
        'lblU1_Entry_8
        '
        Me.lblU1_Entry_8.AutoSize = True
        Me.lblU1_Entry_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblU1_Entry_8.Location = New System.Drawing.Point(39, 67)
        Me.lblU1_Entry_8.Name = "lblU1_Entry_8"
        Me.lblU1_Entry_8.Size = New System.Drawing.Size(91, 15)
        Me.lblU1_Entry_8.TabIndex = 12
        Me.lblU1_Entry_8.Text = "Labor Tax Rate"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.chkbxU1_Entry_Tax_Materials)
        Me.Panel2.Controls.Add(Me.lblU1_Entry_12)
        Me.Panel2.Controls.Add(Me.cbxU1_Entry_Deductible)
        Me.Panel2.Controls.Add(Me.txtU1_Entry_6)
        Me.Panel2.Controls.Add(Me.lblU1_Entry_8)
        Me.Panel2.Controls.Add(Me.txtU1_Entry_5)
        Me.Panel2.Controls.Add(Me.lblU1_Entry_7)
        Me.Panel2.Location = New System.Drawing.Point(161, 233)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(544, 113)
        Me.Panel2.TabIndex = 1
        '
        'chkbxU1_Entry_Tax_Materials
        '
        Me.chkbxU1_Entry_Tax_Materials.AutoSize = True
        Me.chkbxU1_Entry_Tax_Materials.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbxU1_Entry_Tax_Materials.Location = New System.Drawing.Point(303, 26)
        Me.chkbxU1_Entry_Tax_Materials.Name = "chkbxU1_Entry_Tax_Materials"
        Me.chkbxU1_Entry_Tax_Materials.Size = New System.Drawing.Size(205, 19)
        Me.chkbxU1_Entry_Tax_Materials.TabIndex = 2
        Me.chkbxU1_Entry_Tax_Materials.Text = "Calculate Sales Tax on Materials"
        Me.chkbxU1_Entry_Tax_Materials.UseVisualStyleBackColor = True
        '
        'lblU1_Entry_12
        '
        Me.lblU1_Entry_12.AutoSize = True
        Me.lblU1_Entry_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblU1_Entry_12.Location = New System.Drawing.Point(300, 85)
        Me.lblU1_Entry_12.Name = "lblU1_Entry_12"
        Me.lblU1_Entry_12.Size = New System.Drawing.Size(190, 15)
        Me.lblU1_Entry_12.TabIndex = 14
        Me.lblU1_Entry_12.Text = "Insurance Company use only"
        '
        'cbxU1_Entry_Deductible
        '
        Me.cbxU1_Entry_Deductible.AutoSize = True
        Me.cbxU1_Entry_Deductible.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxU1_Entry_Deductible.Location = New System.Drawing.Point(303, 63)
        Me.cbxU1_Entry_Deductible.Name = "cbxU1_Entry_Deductible"
        Me.cbxU1_Entry_Deductible.Size = New System.Drawing.Size(211, 19)
        Me.cbxU1_Entry_Deductible.TabIndex = 3
        Me.cbxU1_Entry_Deductible.Text = "Subtract Deductible from estimate"
        Me.cbxU1_Entry_Deductible.UseVisualStyleBackColor = True
        '
        'txtU1_Entry_8
        '
        Me.txtU1_Entry_8.BackColor = System.Drawing.Color.White
        Me.txtU1_Entry_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtU1_Entry_8.Location = New System.Drawing.Point(379, 13)
        Me.txtU1_Entry_8.MaxLength = 7
        Me.txtU1_Entry_8.Name = "txtU1_Entry_8"
        Me.txtU1_Entry_8.Size = New System.Drawing.Size(57, 21)
        Me.txtU1_Entry_8.TabIndex = 1
        '
        'lblU1_Entry_10
        '
        Me.lblU1_Entry_10.AutoSize = True
        Me.lblU1_Entry_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblU1_Entry_10.Location = New System.Drawing.Point(199, 16)
        Me.lblU1_Entry_10.Name = "lblU1_Entry_10"
        Me.lblU1_Entry_10.Size = New System.Drawing.Size(175, 15)
        Me.lblU1_Entry_10.TabIndex = 15
        Me.lblU1_Entry_10.Text = "Mechanical, Hardware, Decals"
        Me.lblU1_Entry_10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtU1_Entry_9
        '
        Me.txtU1_Entry_9.BackColor = System.Drawing.Color.White
        Me.txtU1_Entry_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtU1_Entry_9.Location = New System.Drawing.Point(379, 57)
        Me.txtU1_Entry_9.MaxLength = 7
        Me.txtU1_Entry_9.Name = "txtU1_Entry_9"
        Me.txtU1_Entry_9.Size = New System.Drawing.Size(57, 21)
        Me.txtU1_Entry_9.TabIndex = 2
        '
        'lblU1_Entry_11
        '
        Me.lblU1_Entry_11.AutoSize = True
        Me.lblU1_Entry_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblU1_Entry_11.Location = New System.Drawing.Point(270, 60)
        Me.lblU1_Entry_11.Name = "lblU1_Entry_11"
        Me.lblU1_Entry_11.Size = New System.Drawing.Size(104, 15)
        Me.lblU1_Entry_11.TabIndex = 17
        Me.lblU1_Entry_11.Text = "Fiberglass Repair"
        '
        'txtU1_Entry_11
        '
        Me.txtU1_Entry_11.BackColor = System.Drawing.Color.White
        Me.txtU1_Entry_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtU1_Entry_11.Location = New System.Drawing.Point(380, 101)
        Me.txtU1_Entry_11.MaxLength = 7
        Me.txtU1_Entry_11.Name = "txtU1_Entry_11"
        Me.txtU1_Entry_11.Size = New System.Drawing.Size(56, 21)
        Me.txtU1_Entry_11.TabIndex = 3
        '
        'lblU1_Entry_13
        '
        Me.lblU1_Entry_13.AutoSize = True
        Me.lblU1_Entry_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblU1_Entry_13.Location = New System.Drawing.Point(320, 104)
        Me.lblU1_Entry_13.Name = "lblU1_Entry_13"
        Me.lblU1_Entry_13.Size = New System.Drawing.Size(54, 15)
        Me.lblU1_Entry_13.TabIndex = 21
        Me.lblU1_Entry_13.Text = "Gel Coat"
        '
        'txtU1_Entry_7
        '
        Me.txtU1_Entry_7.BackColor = System.Drawing.Color.White
        Me.txtU1_Entry_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtU1_Entry_7.Location = New System.Drawing.Point(135, 16)
        Me.txtU1_Entry_7.MaxLength = 7
        Me.txtU1_Entry_7.Name = "txtU1_Entry_7"
        Me.txtU1_Entry_7.Size = New System.Drawing.Size(57, 21)
        Me.txtU1_Entry_7.TabIndex = 0
        '
        'lblU1_Entry_9
        '
        Me.lblU1_Entry_9.AutoSize = True
        Me.lblU1_Entry_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblU1_Entry_9.Location = New System.Drawing.Point(5, 16)
        Me.lblU1_Entry_9.Name = "lblU1_Entry_9"
        Me.lblU1_Entry_9.Size = New System.Drawing.Size(124, 15)
        Me.lblU1_Entry_9.TabIndex = 23
        Me.lblU1_Entry_9.Text = "All Labor Rates equal"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.txtU1_Entry_10)
        Me.Panel3.Controls.Add(Me.lblU1_Entry_16)
        Me.Panel3.Controls.Add(Me.chkbxU1_Entry_Show_Labor_Rate)
        Me.Panel3.Controls.Add(Me.txtU1_Entry_7)
        Me.Panel3.Controls.Add(Me.lblU1_Entry_9)
        Me.Panel3.Controls.Add(Me.txtU1_Entry_11)
        Me.Panel3.Controls.Add(Me.lblU1_Entry_13)
        Me.Panel3.Controls.Add(Me.txtU1_Entry_9)
        Me.Panel3.Controls.Add(Me.lblU1_Entry_11)
        Me.Panel3.Controls.Add(Me.txtU1_Entry_8)
        Me.Panel3.Controls.Add(Me.lblU1_Entry_10)
        Me.Panel3.Location = New System.Drawing.Point(161, 345)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(544, 178)
        Me.Panel3.TabIndex = 2
        '
        'txtU1_Entry_10
        '
        Me.txtU1_Entry_10.BackColor = System.Drawing.Color.White
        Me.txtU1_Entry_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtU1_Entry_10.Location = New System.Drawing.Point(379, 140)
        Me.txtU1_Entry_10.MaxLength = 7
        Me.txtU1_Entry_10.Name = "txtU1_Entry_10"
        Me.txtU1_Entry_10.Size = New System.Drawing.Size(56, 21)
        Me.txtU1_Entry_10.TabIndex = 4
        '
        'lblU1_Entry_16
        '
        Me.lblU1_Entry_16.AutoSize = True
        Me.lblU1_Entry_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblU1_Entry_16.Location = New System.Drawing.Point(322, 143)
        Me.lblU1_Entry_16.Name = "lblU1_Entry_16"
        Me.lblU1_Entry_16.Size = New System.Drawing.Size(52, 15)
        Me.lblU1_Entry_16.TabIndex = 25
        Me.lblU1_Entry_16.Text = "Painting"
        '
        'chkbxU1_Entry_Show_Labor_Rate
        '
        Me.chkbxU1_Entry_Show_Labor_Rate.AutoSize = True
        Me.chkbxU1_Entry_Show_Labor_Rate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbxU1_Entry_Show_Labor_Rate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbxU1_Entry_Show_Labor_Rate.Location = New System.Drawing.Point(8, 140)
        Me.chkbxU1_Entry_Show_Labor_Rate.Name = "chkbxU1_Entry_Show_Labor_Rate"
        Me.chkbxU1_Entry_Show_Labor_Rate.Size = New System.Drawing.Size(179, 19)
        Me.chkbxU1_Entry_Show_Labor_Rate.TabIndex = 5
        Me.chkbxU1_Entry_Show_Labor_Rate.Text = "Show labor rate on estimate"
        Me.chkbxU1_Entry_Show_Labor_Rate.UseVisualStyleBackColor = True
        '
        'frmU1_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblU1_Entry_4)
        Me.Controls.Add(Me.lnklblU1_Entry_Back)
        Me.Controls.Add(Me.btnU1_Entry_Submit)
        Me.Name = "frmU1_Entry"
        Me.Text = "Update Cost Settings"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblU1_Entry_1 As System.Windows.Forms.Label
    Friend WithEvents lblU1_Entry_2 As System.Windows.Forms.Label
    Friend WithEvents lblU1_Entry_3 As System.Windows.Forms.Label
    Friend WithEvents txtU1_Entry_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtU1_Entry_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtU1_Entry_3 As System.Windows.Forms.TextBox
    Friend WithEvents btnU1_Entry_Submit As System.Windows.Forms.Button
    Friend WithEvents lnklblU1_Entry_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents ttU1_Entry As System.Windows.Forms.ToolTip
    Friend WithEvents lblU1_Entry_4 As System.Windows.Forms.Label
    Friend WithEvents lblU1_Entry_5 As System.Windows.Forms.Label
    Friend WithEvents btnU1_Default As System.Windows.Forms.Button
    Friend WithEvents txtU1_Entry_4 As System.Windows.Forms.TextBox
    Friend WithEvents lblU1_Entry_6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblU1_Entry_7 As System.Windows.Forms.Label
    Friend WithEvents txtU1_Entry_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtU1_Entry_6 As System.Windows.Forms.TextBox
    Friend WithEvents lblU1_Entry_8 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtU1_Entry_8 As System.Windows.Forms.TextBox
    Friend WithEvents lblU1_Entry_10 As System.Windows.Forms.Label
    Friend WithEvents txtU1_Entry_9 As System.Windows.Forms.TextBox
    Friend WithEvents lblU1_Entry_11 As System.Windows.Forms.Label
    Friend WithEvents txtU1_Entry_11 As System.Windows.Forms.TextBox
    Friend WithEvents lblU1_Entry_13 As System.Windows.Forms.Label
    Friend WithEvents txtU1_Entry_7 As System.Windows.Forms.TextBox
    Friend WithEvents lblU1_Entry_9 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblU1_Entry_14 As System.Windows.Forms.Label
    Friend WithEvents txtU1_Entry_12 As System.Windows.Forms.TextBox
    Friend WithEvents lblU1_Entry_15 As System.Windows.Forms.Label
    Friend WithEvents txtU1_Entry_13 As System.Windows.Forms.TextBox
    Friend WithEvents cbxU1_Entry_Deductible As System.Windows.Forms.CheckBox
    Friend WithEvents lblU1_Entry_12 As System.Windows.Forms.Label
    Friend WithEvents chkbxU1_Entry_Show_Labor_Rate As System.Windows.Forms.CheckBox
    Friend WithEvents chkbxU1_Entry_Tax_Materials As System.Windows.Forms.CheckBox
    Friend WithEvents txtU1_Entry_10 As System.Windows.Forms.TextBox
    Friend WithEvents lblU1_Entry_16 As System.Windows.Forms.Label
End Class
