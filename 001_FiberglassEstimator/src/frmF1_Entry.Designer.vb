<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmF1_Entry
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lnklblF1_Entry_Back = New System.Windows.Forms.LinkLabel
        Me.ttF_Back = New System.Windows.Forms.ToolTip(Me.components)
        Me.rtxtF1_Entry_Boat = New System.Windows.Forms.RichTextBox
        Me.dgrdF1_Entry_Hardware = New System.Windows.Forms.DataGridView
        Me.dgrdF1_Entry_Qty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdF1_Entry_Price = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdF1_Entry_Taxable = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.dgrdF1_Entry_Part = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdF1_Entry_Part_Desc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdF1_Entry_Labor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdF1_Entry_Operation = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdF1_Entry_Description = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnF1_Entry_Submit = New System.Windows.Forms.Button
        Me.lblF1_Entry_1 = New System.Windows.Forms.Label
        Me.lblF1_Entry_3 = New System.Windows.Forms.Label
        Me.cboxF1_Entry_Operation = New System.Windows.Forms.ComboBox
        Me.lblF1_Entry_4 = New System.Windows.Forms.Label
        Me.txtF1_Entry_Description = New System.Windows.Forms.TextBox
        Me.lblF1_Entry_5 = New System.Windows.Forms.Label
        Me.txtF1_Entry_Quantity = New System.Windows.Forms.TextBox
        Me.lblF1_Entry_6 = New System.Windows.Forms.Label
        Me.txtF1_Entry_Unit_Price = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnF1_Entry_Labor_Times = New System.Windows.Forms.Button
        Me.lblF1_Entry_2 = New System.Windows.Forms.Label
        Me.btnF1_Entry_Parts = New System.Windows.Forms.Button
        Me.cboxF1_Entry_Part = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtF1_Entry_Part_Desc = New System.Windows.Forms.TextBox
        Me.lblF1_Entry_9 = New System.Windows.Forms.Label
        Me.btnF1_Entry_Cancel = New System.Windows.Forms.Button
        Me.btnF1_Entry_OK = New System.Windows.Forms.Button
        Me.chkbxF1_Entry_Non_Taxable = New System.Windows.Forms.CheckBox
        Me.txtF1_Entry_Labor_Hours = New System.Windows.Forms.TextBox
        Me.lblF1_Entry_8 = New System.Windows.Forms.Label
        Me.lblF1_Entry_7 = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.btnF1_Entry_Delete = New System.Windows.Forms.Button
        Me.btnF1_Entry_Change = New System.Windows.Forms.Button
        Me.btnF1_Entry_Add = New System.Windows.Forms.Button
        CType(Me.dgrdF1_Entry_Hardware, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lnklblF1_Entry_Back
        '
        Me.lnklblF1_Entry_Back.AutoSize = True
        Me.lnklblF1_Entry_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblF1_Entry_Back.Image = My.Resources.Resources.Navigation_Arrow_Back
        Me.lnklblF1_Entry_Back.LinkArea = New System.Windows.Forms.LinkArea(0, 8)
        Me.lnklblF1_Entry_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblF1_Entry_Back.Location = New System.Drawing.Point(12, 606)
        Me.lnklblF1_Entry_Back.Name = "lnklblF1_Entry_Back"
        Me.lnklblF1_Entry_Back.Size = New System.Drawing.Size(43, 30)
        Me.lnklblF1_Entry_Back.TabIndex = 4
        Me.lnklblF1_Entry_Back.TabStop = True
        Me.lnklblF1_Entry_Back.Text = "      "
        Me.ttF_Back.SetToolTip(Me.lnklblF1_Entry_Back, "Back")
        Me.lnklblF1_Entry_Back.UseCompatibleTextRendering = True
        '
        'rtxtF1_Entry_Boat
        '
        Me.rtxtF1_Entry_Boat.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.rtxtF1_Entry_Boat.Location = New System.Drawing.Point(12, 372)
        Me.rtxtF1_Entry_Boat.Name = "rtxtF1_Entry_Boat"
        Me.rtxtF1_Entry_Boat.ReadOnly = True
        Me.rtxtF1_Entry_Boat.Size = New System.Drawing.Size(728, 231)
        Me.rtxtF1_Entry_Boat.TabIndex = 5
        Me.rtxtF1_Entry_Boat.Text = ""
        '
        'dgrdF1_Entry_Hardware
        '
        Me.dgrdF1_Entry_Hardware.AllowUserToAddRows = False
        Me.dgrdF1_Entry_Hardware.AllowUserToDeleteRows = False
        Me.dgrdF1_Entry_Hardware.AllowUserToResizeRows = False
        Me.dgrdF1_Entry_Hardware.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgrdF1_Entry_Hardware.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgrdF1_Entry_Qty, Me.dgrdF1_Entry_Price, Me.dgrdF1_Entry_Taxable, Me.dgrdF1_Entry_Part, Me.dgrdF1_Entry_Part_Desc, Me.dgrdF1_Entry_Labor, Me.dgrdF1_Entry_Operation, Me.dgrdF1_Entry_Description})
        Me.dgrdF1_Entry_Hardware.Location = New System.Drawing.Point(12, 38)
        Me.dgrdF1_Entry_Hardware.MultiSelect = False
        Me.dgrdF1_Entry_Hardware.Name = "dgrdF1_Entry_Hardware"
        Me.dgrdF1_Entry_Hardware.ReadOnly = True
        Me.dgrdF1_Entry_Hardware.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgrdF1_Entry_Hardware.Size = New System.Drawing.Size(728, 293)
        Me.dgrdF1_Entry_Hardware.TabIndex = 0
        '
        'dgrdF1_Entry_Qty
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgrdF1_Entry_Qty.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgrdF1_Entry_Qty.HeaderText = "Quantity"
        Me.dgrdF1_Entry_Qty.MaxInputLength = 4
        Me.dgrdF1_Entry_Qty.Name = "dgrdF1_Entry_Qty"
        Me.dgrdF1_Entry_Qty.ReadOnly = True
        Me.dgrdF1_Entry_Qty.Width = 75
        '
        'dgrdF1_Entry_Price
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.dgrdF1_Entry_Price.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgrdF1_Entry_Price.HeaderText = "Unit Price"
        Me.dgrdF1_Entry_Price.MaxInputLength = 8
        Me.dgrdF1_Entry_Price.Name = "dgrdF1_Entry_Price"
        Me.dgrdF1_Entry_Price.ReadOnly = True
        Me.dgrdF1_Entry_Price.Width = 75
        '
        'dgrdF1_Entry_Taxable
        '
        Me.dgrdF1_Entry_Taxable.HeaderText = "Non Taxable"
        Me.dgrdF1_Entry_Taxable.Name = "dgrdF1_Entry_Taxable"
        Me.dgrdF1_Entry_Taxable.ReadOnly = True
        Me.dgrdF1_Entry_Taxable.Width = 75
        '
        'dgrdF1_Entry_Part
        '
        Me.dgrdF1_Entry_Part.HeaderText = "Part"
        Me.dgrdF1_Entry_Part.Name = "dgrdF1_Entry_Part"
        Me.dgrdF1_Entry_Part.ReadOnly = True
        Me.dgrdF1_Entry_Part.Width = 175
        '
        'dgrdF1_Entry_Part_Desc
        '
        Me.dgrdF1_Entry_Part_Desc.HeaderText = "Part Description"
        Me.dgrdF1_Entry_Part_Desc.MaxInputLength = 45
        Me.dgrdF1_Entry_Part_Desc.Name = "dgrdF1_Entry_Part_Desc"
        Me.dgrdF1_Entry_Part_Desc.ReadOnly = True
        Me.dgrdF1_Entry_Part_Desc.Width = 200
        '
        'dgrdF1_Entry_Labor
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgrdF1_Entry_Labor.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgrdF1_Entry_Labor.HeaderText = "Labor Hours"
        Me.dgrdF1_Entry_Labor.MaxInputLength = 8
        Me.dgrdF1_Entry_Labor.Name = "dgrdF1_Entry_Labor"
        Me.dgrdF1_Entry_Labor.ReadOnly = True
        Me.dgrdF1_Entry_Labor.Width = 75
        '
        'dgrdF1_Entry_Operation
        '
        Me.dgrdF1_Entry_Operation.HeaderText = "Labor Operation"
        Me.dgrdF1_Entry_Operation.Name = "dgrdF1_Entry_Operation"
        Me.dgrdF1_Entry_Operation.ReadOnly = True
        Me.dgrdF1_Entry_Operation.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgrdF1_Entry_Operation.Width = 175
        '
        'dgrdF1_Entry_Description
        '
        Me.dgrdF1_Entry_Description.HeaderText = "Labor Description"
        Me.dgrdF1_Entry_Description.MaxInputLength = 45
        Me.dgrdF1_Entry_Description.Name = "dgrdF1_Entry_Description"
        Me.dgrdF1_Entry_Description.ReadOnly = True
        Me.dgrdF1_Entry_Description.Width = 200
        '
        'btnF1_Entry_Submit
        '
        Me.btnF1_Entry_Submit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF1_Entry_Submit.Location = New System.Drawing.Point(625, 337)
        Me.btnF1_Entry_Submit.Name = "btnF1_Entry_Submit"
        Me.btnF1_Entry_Submit.Size = New System.Drawing.Size(115, 29)
        Me.btnF1_Entry_Submit.TabIndex = 3
        Me.btnF1_Entry_Submit.Text = "Send to Estimate"
        Me.btnF1_Entry_Submit.UseVisualStyleBackColor = True
        '
        'lblF1_Entry_1
        '
        Me.lblF1_Entry_1.AutoSize = True
        Me.lblF1_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF1_Entry_1.Location = New System.Drawing.Point(12, 9)
        Me.lblF1_Entry_1.Name = "lblF1_Entry_1"
        Me.lblF1_Entry_1.Size = New System.Drawing.Size(391, 15)
        Me.lblF1_Entry_1.TabIndex = 6
        Me.lblF1_Entry_1.Text = "Add Mechanical, Parts, Hardware or Misc Labor to estimate."
        '
        'lblF1_Entry_3
        '
        Me.lblF1_Entry_3.AutoSize = True
        Me.lblF1_Entry_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF1_Entry_3.Location = New System.Drawing.Point(41, 222)
        Me.lblF1_Entry_3.Name = "lblF1_Entry_3"
        Me.lblF1_Entry_3.Size = New System.Drawing.Size(96, 15)
        Me.lblF1_Entry_3.TabIndex = 0
        Me.lblF1_Entry_3.Text = "Labor Operation"
        '
        'cboxF1_Entry_Operation
        '
        Me.cboxF1_Entry_Operation.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboxF1_Entry_Operation.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboxF1_Entry_Operation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxF1_Entry_Operation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxF1_Entry_Operation.FormattingEnabled = True
        Me.cboxF1_Entry_Operation.Items.AddRange(New Object() {"", "Additional Labor", "Check and Advise", "Haul out", "Install", "Launch", "R&R and Block from trailer", "Remove", "Remove/Re-install", "Remove/Replace", "Repair", "Replace", "Winterize"})
        Me.cboxF1_Entry_Operation.Location = New System.Drawing.Point(143, 219)
        Me.cboxF1_Entry_Operation.MaxDropDownItems = 10
        Me.cboxF1_Entry_Operation.Name = "cboxF1_Entry_Operation"
        Me.cboxF1_Entry_Operation.Size = New System.Drawing.Size(168, 23)
        Me.cboxF1_Entry_Operation.Sorted = True
        Me.cboxF1_Entry_Operation.TabIndex = 6
        '
        'lblF1_Entry_4
        '
        Me.lblF1_Entry_4.AutoSize = True
        Me.lblF1_Entry_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF1_Entry_4.Location = New System.Drawing.Point(33, 251)
        Me.lblF1_Entry_4.Name = "lblF1_Entry_4"
        Me.lblF1_Entry_4.Size = New System.Drawing.Size(104, 15)
        Me.lblF1_Entry_4.TabIndex = 2
        Me.lblF1_Entry_4.Text = "Labor Description"
        '
        'txtF1_Entry_Description
        '
        Me.txtF1_Entry_Description.BackColor = System.Drawing.Color.White
        Me.txtF1_Entry_Description.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtF1_Entry_Description.Location = New System.Drawing.Point(143, 248)
        Me.txtF1_Entry_Description.MaxLength = 105
        Me.txtF1_Entry_Description.Name = "txtF1_Entry_Description"
        Me.txtF1_Entry_Description.Size = New System.Drawing.Size(544, 21)
        Me.txtF1_Entry_Description.TabIndex = 7
        '
        'lblF1_Entry_5
        '
        Me.lblF1_Entry_5.AutoSize = True
        Me.lblF1_Entry_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF1_Entry_5.Location = New System.Drawing.Point(86, 31)
        Me.lblF1_Entry_5.Name = "lblF1_Entry_5"
        Me.lblF1_Entry_5.Size = New System.Drawing.Size(51, 15)
        Me.lblF1_Entry_5.TabIndex = 4
        Me.lblF1_Entry_5.Text = "Quantity"
        '
        'txtF1_Entry_Quantity
        '
        Me.txtF1_Entry_Quantity.BackColor = System.Drawing.Color.White
        Me.txtF1_Entry_Quantity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtF1_Entry_Quantity.Location = New System.Drawing.Point(143, 28)
        Me.txtF1_Entry_Quantity.MaxLength = 4
        Me.txtF1_Entry_Quantity.Name = "txtF1_Entry_Quantity"
        Me.txtF1_Entry_Quantity.Size = New System.Drawing.Size(82, 21)
        Me.txtF1_Entry_Quantity.TabIndex = 0
        Me.txtF1_Entry_Quantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblF1_Entry_6
        '
        Me.lblF1_Entry_6.AutoSize = True
        Me.lblF1_Entry_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF1_Entry_6.Location = New System.Drawing.Point(77, 58)
        Me.lblF1_Entry_6.Name = "lblF1_Entry_6"
        Me.lblF1_Entry_6.Size = New System.Drawing.Size(60, 15)
        Me.lblF1_Entry_6.TabIndex = 6
        Me.lblF1_Entry_6.Text = "Unit Price"
        '
        'txtF1_Entry_Unit_Price
        '
        Me.txtF1_Entry_Unit_Price.BackColor = System.Drawing.Color.White
        Me.txtF1_Entry_Unit_Price.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtF1_Entry_Unit_Price.Location = New System.Drawing.Point(143, 55)
        Me.txtF1_Entry_Unit_Price.MaxLength = 8
        Me.txtF1_Entry_Unit_Price.Name = "txtF1_Entry_Unit_Price"
        Me.txtF1_Entry_Unit_Price.Size = New System.Drawing.Size(82, 21)
        Me.txtF1_Entry_Unit_Price.TabIndex = 1
        Me.txtF1_Entry_Unit_Price.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnF1_Entry_Labor_Times)
        Me.Panel1.Controls.Add(Me.lblF1_Entry_2)
        Me.Panel1.Controls.Add(Me.btnF1_Entry_Parts)
        Me.Panel1.Controls.Add(Me.cboxF1_Entry_Part)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtF1_Entry_Part_Desc)
        Me.Panel1.Controls.Add(Me.lblF1_Entry_9)
        Me.Panel1.Controls.Add(Me.btnF1_Entry_Cancel)
        Me.Panel1.Controls.Add(Me.btnF1_Entry_OK)
        Me.Panel1.Controls.Add(Me.chkbxF1_Entry_Non_Taxable)
        Me.Panel1.Controls.Add(Me.txtF1_Entry_Labor_Hours)
        Me.Panel1.Controls.Add(Me.lblF1_Entry_8)
        Me.Panel1.Controls.Add(Me.lblF1_Entry_7)
        Me.Panel1.Controls.Add(Me.txtF1_Entry_Unit_Price)
        Me.Panel1.Controls.Add(Me.lblF1_Entry_6)
        Me.Panel1.Controls.Add(Me.txtF1_Entry_Quantity)
        Me.Panel1.Controls.Add(Me.lblF1_Entry_5)
        Me.Panel1.Controls.Add(Me.txtF1_Entry_Description)
        Me.Panel1.Controls.Add(Me.lblF1_Entry_4)
        Me.Panel1.Controls.Add(Me.cboxF1_Entry_Operation)
        Me.Panel1.Controls.Add(Me.lblF1_Entry_3)
        Me.Panel1.Controls.Add(Me.ShapeContainer1)
        Me.Panel1.Location = New System.Drawing.Point(12, 35)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(728, 331)
        Me.Panel1.TabIndex = 0
        '
        'btnF1_Entry_Labor_Times
        '
        Me.btnF1_Entry_Labor_Times.BackColor = System.Drawing.Color.SandyBrown
        Me.btnF1_Entry_Labor_Times.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF1_Entry_Labor_Times.Location = New System.Drawing.Point(560, 290)
        Me.btnF1_Entry_Labor_Times.Name = "btnF1_Entry_Labor_Times"
        Me.btnF1_Entry_Labor_Times.Size = New System.Drawing.Size(139, 41)
        Me.btnF1_Entry_Labor_Times.TabIndex = 16
        Me.btnF1_Entry_Labor_Times.Text = "Labor times recommendations"
        Me.btnF1_Entry_Labor_Times.UseVisualStyleBackColor = False
        '
        'lblF1_Entry_2
        '
        Me.lblF1_Entry_2.AutoSize = True
        Me.lblF1_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF1_Entry_2.Location = New System.Drawing.Point(363, 296)
        Me.lblF1_Entry_2.Name = "lblF1_Entry_2"
        Me.lblF1_Entry_2.Size = New System.Drawing.Size(119, 15)
        Me.lblF1_Entry_2.TabIndex = 16
        Me.lblF1_Entry_2.Text = "Internet Required"
        '
        'btnF1_Entry_Parts
        '
        Me.btnF1_Entry_Parts.BackColor = System.Drawing.Color.LightSalmon
        Me.btnF1_Entry_Parts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF1_Entry_Parts.Location = New System.Drawing.Point(243, 290)
        Me.btnF1_Entry_Parts.Name = "btnF1_Entry_Parts"
        Me.btnF1_Entry_Parts.Size = New System.Drawing.Size(114, 27)
        Me.btnF1_Entry_Parts.TabIndex = 15
        Me.btnF1_Entry_Parts.Text = "Parts Links"
        Me.btnF1_Entry_Parts.UseVisualStyleBackColor = False
        '
        'cboxF1_Entry_Part
        '
        Me.cboxF1_Entry_Part.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboxF1_Entry_Part.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboxF1_Entry_Part.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxF1_Entry_Part.FormattingEnabled = True
        Me.cboxF1_Entry_Part.Items.AddRange(New Object() {"", "Additional Cost", "Hazardous Waste Cost", "Shipping"})
        Me.cboxF1_Entry_Part.Location = New System.Drawing.Point(143, 102)
        Me.cboxF1_Entry_Part.MaxDropDownItems = 10
        Me.cboxF1_Entry_Part.MaxLength = 20
        Me.cboxF1_Entry_Part.Name = "cboxF1_Entry_Part"
        Me.cboxF1_Entry_Part.Size = New System.Drawing.Size(168, 23)
        Me.cboxF1_Entry_Part.Sorted = True
        Me.cboxF1_Entry_Part.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(60, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 15)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Part Number"
        '
        'txtF1_Entry_Part_Desc
        '
        Me.txtF1_Entry_Part_Desc.BackColor = System.Drawing.Color.White
        Me.txtF1_Entry_Part_Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtF1_Entry_Part_Desc.Location = New System.Drawing.Point(143, 131)
        Me.txtF1_Entry_Part_Desc.MaxLength = 105
        Me.txtF1_Entry_Part_Desc.Name = "txtF1_Entry_Part_Desc"
        Me.txtF1_Entry_Part_Desc.Size = New System.Drawing.Size(544, 21)
        Me.txtF1_Entry_Part_Desc.TabIndex = 4
        '
        'lblF1_Entry_9
        '
        Me.lblF1_Entry_9.AutoSize = True
        Me.lblF1_Entry_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF1_Entry_9.Location = New System.Drawing.Point(43, 134)
        Me.lblF1_Entry_9.Name = "lblF1_Entry_9"
        Me.lblF1_Entry_9.Size = New System.Drawing.Size(94, 15)
        Me.lblF1_Entry_9.TabIndex = 12
        Me.lblF1_Entry_9.Text = "Part Description"
        '
        'btnF1_Entry_Cancel
        '
        Me.btnF1_Entry_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF1_Entry_Cancel.Location = New System.Drawing.Point(116, 290)
        Me.btnF1_Entry_Cancel.Name = "btnF1_Entry_Cancel"
        Me.btnF1_Entry_Cancel.Size = New System.Drawing.Size(90, 27)
        Me.btnF1_Entry_Cancel.TabIndex = 9
        Me.btnF1_Entry_Cancel.Text = "Cancel"
        Me.btnF1_Entry_Cancel.UseVisualStyleBackColor = True
        '
        'btnF1_Entry_OK
        '
        Me.btnF1_Entry_OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF1_Entry_OK.Location = New System.Drawing.Point(20, 290)
        Me.btnF1_Entry_OK.Name = "btnF1_Entry_OK"
        Me.btnF1_Entry_OK.Size = New System.Drawing.Size(90, 27)
        Me.btnF1_Entry_OK.TabIndex = 8
        Me.btnF1_Entry_OK.Text = "OK"
        Me.btnF1_Entry_OK.UseVisualStyleBackColor = True
        '
        'chkbxF1_Entry_Non_Taxable
        '
        Me.chkbxF1_Entry_Non_Taxable.AutoSize = True
        Me.chkbxF1_Entry_Non_Taxable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbxF1_Entry_Non_Taxable.Location = New System.Drawing.Point(143, 82)
        Me.chkbxF1_Entry_Non_Taxable.Name = "chkbxF1_Entry_Non_Taxable"
        Me.chkbxF1_Entry_Non_Taxable.Size = New System.Drawing.Size(15, 14)
        Me.chkbxF1_Entry_Non_Taxable.TabIndex = 2
        Me.chkbxF1_Entry_Non_Taxable.UseVisualStyleBackColor = True
        '
        'txtF1_Entry_Labor_Hours
        '
        Me.txtF1_Entry_Labor_Hours.BackColor = System.Drawing.Color.White
        Me.txtF1_Entry_Labor_Hours.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtF1_Entry_Labor_Hours.Location = New System.Drawing.Point(143, 190)
        Me.txtF1_Entry_Labor_Hours.MaxLength = 8
        Me.txtF1_Entry_Labor_Hours.Name = "txtF1_Entry_Labor_Hours"
        Me.txtF1_Entry_Labor_Hours.Size = New System.Drawing.Size(82, 21)
        Me.txtF1_Entry_Labor_Hours.TabIndex = 5
        Me.txtF1_Entry_Labor_Hours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblF1_Entry_8
        '
        Me.lblF1_Entry_8.AutoSize = True
        Me.lblF1_Entry_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF1_Entry_8.Location = New System.Drawing.Point(62, 193)
        Me.lblF1_Entry_8.Name = "lblF1_Entry_8"
        Me.lblF1_Entry_8.Size = New System.Drawing.Size(75, 15)
        Me.lblF1_Entry_8.TabIndex = 10
        Me.lblF1_Entry_8.Text = "Labor Hours"
        '
        'lblF1_Entry_7
        '
        Me.lblF1_Entry_7.AutoSize = True
        Me.lblF1_Entry_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF1_Entry_7.Location = New System.Drawing.Point(60, 81)
        Me.lblF1_Entry_7.Name = "lblF1_Entry_7"
        Me.lblF1_Entry_7.Size = New System.Drawing.Size(77, 15)
        Me.lblF1_Entry_7.TabIndex = 8
        Me.lblF1_Entry_7.Text = "Non Taxable"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape2, Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(728, 331)
        Me.ShapeContainer1.TabIndex = 13
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape2
        '
        Me.RectangleShape2.Location = New System.Drawing.Point(20, 17)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(678, 150)
        '
        'RectangleShape1
        '
        Me.RectangleShape1.Location = New System.Drawing.Point(20, 178)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(678, 101)
        '
        'btnF1_Entry_Delete
        '
        Me.btnF1_Entry_Delete.Location = New System.Drawing.Point(271, 337)
        Me.btnF1_Entry_Delete.Name = "btnF1_Entry_Delete"
        Me.btnF1_Entry_Delete.Size = New System.Drawing.Size(147, 29)
        Me.btnF1_Entry_Delete.TabIndex = 2
        Me.btnF1_Entry_Delete.Text = "Delete Selected Record"
        Me.btnF1_Entry_Delete.UseVisualStyleBackColor = True
        '
        'btnF1_Entry_Change
        '
        Me.btnF1_Entry_Change.Location = New System.Drawing.Point(123, 337)
        Me.btnF1_Entry_Change.Name = "btnF1_Entry_Change"
        Me.btnF1_Entry_Change.Size = New System.Drawing.Size(142, 29)
        Me.btnF1_Entry_Change.TabIndex = 1
        Me.btnF1_Entry_Change.Text = "Change Selected Record"
        Me.btnF1_Entry_Change.UseVisualStyleBackColor = True
        '
        'btnF1_Entry_Add
        '
        Me.btnF1_Entry_Add.Location = New System.Drawing.Point(12, 337)
        Me.btnF1_Entry_Add.Name = "btnF1_Entry_Add"
        Me.btnF1_Entry_Add.Size = New System.Drawing.Size(105, 29)
        Me.btnF1_Entry_Add.TabIndex = 0
        Me.btnF1_Entry_Add.Text = "Add New Record"
        Me.btnF1_Entry_Add.UseVisualStyleBackColor = True
        '
        'frmF1_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnF1_Entry_Add)
        Me.Controls.Add(Me.lblF1_Entry_1)
        Me.Controls.Add(Me.btnF1_Entry_Submit)
        Me.Controls.Add(Me.dgrdF1_Entry_Hardware)
        Me.Controls.Add(Me.rtxtF1_Entry_Boat)
        Me.Controls.Add(Me.lnklblF1_Entry_Back)
        Me.Controls.Add(Me.btnF1_Entry_Delete)
        Me.Controls.Add(Me.btnF1_Entry_Change)
        Me.Name = "frmF1_Entry"
        Me.Text = "Hardware/Misc Labor"
        CType(Me.dgrdF1_Entry_Hardware, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lnklblF1_Entry_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents ttF_Back As System.Windows.Forms.ToolTip
    Friend WithEvents rtxtF1_Entry_Boat As System.Windows.Forms.RichTextBox
    Friend WithEvents dgrdF1_Entry_Hardware As System.Windows.Forms.DataGridView
    Friend WithEvents btnF1_Entry_Submit As System.Windows.Forms.Button
    Friend WithEvents lblF1_Entry_1 As System.Windows.Forms.Label
    Friend WithEvents lblF1_Entry_3 As System.Windows.Forms.Label
    Friend WithEvents cboxF1_Entry_Operation As System.Windows.Forms.ComboBox
    Friend WithEvents lblF1_Entry_4 As System.Windows.Forms.Label
    Friend WithEvents txtF1_Entry_Description As System.Windows.Forms.TextBox
    Friend WithEvents lblF1_Entry_5 As System.Windows.Forms.Label
    Friend WithEvents txtF1_Entry_Quantity As System.Windows.Forms.TextBox
    Friend WithEvents lblF1_Entry_6 As System.Windows.Forms.Label
    Friend WithEvents txtF1_Entry_Unit_Price As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtF1_Entry_Labor_Hours As System.Windows.Forms.TextBox
    Friend WithEvents lblF1_Entry_8 As System.Windows.Forms.Label
    Friend WithEvents lblF1_Entry_7 As System.Windows.Forms.Label
    Friend WithEvents chkbxF1_Entry_Non_Taxable As System.Windows.Forms.CheckBox
    Friend WithEvents btnF1_Entry_Cancel As System.Windows.Forms.Button
    Friend WithEvents btnF1_Entry_OK As System.Windows.Forms.Button
    Friend WithEvents btnF1_Entry_Delete As System.Windows.Forms.Button
    Friend WithEvents btnF1_Entry_Change As System.Windows.Forms.Button
    Friend WithEvents btnF1_Entry_Add As System.Windows.Forms.Button
    Friend WithEvents txtF1_Entry_Part_Desc As System.Windows.Forms.TextBox
    Friend WithEvents lblF1_Entry_9 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents cboxF1_Entry_Part As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgrdF1_Entry_Qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdF1_Entry_Price As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdF1_Entry_Taxable As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgrdF1_Entry_Part As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdF1_Entry_Part_Desc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdF1_Entry_Labor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdF1_Entry_Operation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdF1_Entry_Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnF1_Entry_Parts As System.Windows.Forms.Button
    Friend WithEvents lblF1_Entry_2 As System.Windows.Forms.Label
    Friend WithEvents btnF1_Entry_Labor_Times As System.Windows.Forms.Button
End Class
