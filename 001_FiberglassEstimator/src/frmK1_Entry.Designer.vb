<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmK1_Entry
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
        Me.components = New System.ComponentModel.Container
        Me.lblK1_Entry_11 = New System.Windows.Forms.Label
        Me.btnK1_Entry_Submit = New System.Windows.Forms.Button
        Me.lblK1_Entry_7 = New System.Windows.Forms.Label
        Me.tmrK1_Entry_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.lblK1_Entry_6 = New System.Windows.Forms.Label
        Me.txtK1_Entry_State = New System.Windows.Forms.TextBox
        Me.lblK1_Entry_5 = New System.Windows.Forms.Label
        Me.txtK1_Entry_City = New System.Windows.Forms.TextBox
        Me.lblK1_Entry_4 = New System.Windows.Forms.Label
        Me.txtK1_Entry_Address_2 = New System.Windows.Forms.TextBox
        Me.lblK1_Entry_3 = New System.Windows.Forms.Label
        Me.txtK1_Entry_Address_1 = New System.Windows.Forms.TextBox
        Me.lblK1_Entry_2 = New System.Windows.Forms.Label
        Me.txtK1_Entry_Customer_Name = New System.Windows.Forms.TextBox
        Me.lblK1_Entry_1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnklblK1_Entry_Back = New System.Windows.Forms.LinkLabel
        Me.txtK1_Entry_Comments = New System.Windows.Forms.TextBox
        Me.lblK1_Entry_17 = New System.Windows.Forms.Label
        Me.lblK1_Entry_18 = New System.Windows.Forms.Label
        Me.lblK1_Entry_24 = New System.Windows.Forms.Label
        Me.lblK1_Entry_25 = New System.Windows.Forms.Label
        Me.txtK1_Entry_ZipCode = New System.Windows.Forms.TextBox
        Me.txtK1_Entry_PhoneHome = New System.Windows.Forms.TextBox
        Me.txtK1_Entry_PhoneCell = New System.Windows.Forms.TextBox
        Me.txtK1_Entry_PhoneWork = New System.Windows.Forms.TextBox
        Me.btnK1_Entry_AddPhoto = New System.Windows.Forms.Button
        Me.chkbxK1_Entry_Finalize = New System.Windows.Forms.CheckBox
        Me.chkbxK1_Entry_Assgn_Invoice = New System.Windows.Forms.CheckBox
        Me.btnK1_evaluation = New System.Windows.Forms.Button
        Me.btnK1_Entry_Vehicle = New System.Windows.Forms.Button
        Me.btnK1_Entry_Insurance = New System.Windows.Forms.Button
        Me.btnK1_Entry_Adjustments = New System.Windows.Forms.Button
        Me.btnK1_Entry_RFac_Profile = New System.Windows.Forms.Button
        Me.txtK1_Entry_Inspection_Site = New System.Windows.Forms.TextBox
        Me.lblK1_Entry_8 = New System.Windows.Forms.Label
        Me.btnK1_Entry_Supplement = New System.Windows.Forms.Button
        Me.txtK1_Entry_Email = New System.Windows.Forms.TextBox
        Me.lblK1_Entry_12 = New System.Windows.Forms.Label
        Me.lblK1_Entry_9 = New System.Windows.Forms.Label
        Me.lblK1_Entry_10 = New System.Windows.Forms.Label
        Me.chkbxK1_Entry_Remove_RF = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblK1_Entry_13 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkbxK1_Entry_Internal = New System.Windows.Forms.CheckBox
        Me.chkbxK1_Entry_Warranty = New System.Windows.Forms.CheckBox
        Me.chkbxK1_Entry_Retail = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblK1_Entry_11
        '
        Me.lblK1_Entry_11.AutoSize = True
        Me.lblK1_Entry_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK1_Entry_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblK1_Entry_11.Location = New System.Drawing.Point(270, 616)
        Me.lblK1_Entry_11.Name = "lblK1_Entry_11"
        Me.lblK1_Entry_11.Size = New System.Drawing.Size(203, 15)
        Me.lblK1_Entry_11.TabIndex = 48
        Me.lblK1_Entry_11.Text = "Customer Information Updated"
        Me.lblK1_Entry_11.Visible = False
        '
        'btnK1_Entry_Submit
        '
        Me.btnK1_Entry_Submit.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnK1_Entry_Submit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnK1_Entry_Submit.Location = New System.Drawing.Point(558, 595)
        Me.btnK1_Entry_Submit.Name = "btnK1_Entry_Submit"
        Me.btnK1_Entry_Submit.Size = New System.Drawing.Size(83, 34)
        Me.btnK1_Entry_Submit.TabIndex = 13
        Me.btnK1_Entry_Submit.Text = "Submit"
        Me.btnK1_Entry_Submit.UseVisualStyleBackColor = True
        '
        'lblK1_Entry_7
        '
        Me.lblK1_Entry_7.AutoSize = True
        Me.lblK1_Entry_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK1_Entry_7.Location = New System.Drawing.Point(435, 41)
        Me.lblK1_Entry_7.Name = "lblK1_Entry_7"
        Me.lblK1_Entry_7.Size = New System.Drawing.Size(43, 15)
        Me.lblK1_Entry_7.TabIndex = 44
        Me.lblK1_Entry_7.Text = "Phone"
        '
        'tmrK1_Entry_Timer
        '
        Me.tmrK1_Entry_Timer.Interval = 4000
        '
        'lblK1_Entry_6
        '
        Me.lblK1_Entry_6.AutoSize = True
        Me.lblK1_Entry_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK1_Entry_6.Location = New System.Drawing.Point(226, 149)
        Me.lblK1_Entry_6.Name = "lblK1_Entry_6"
        Me.lblK1_Entry_6.Size = New System.Drawing.Size(56, 15)
        Me.lblK1_Entry_6.TabIndex = 41
        Me.lblK1_Entry_6.Text = "Zip Code"
        '
        'txtK1_Entry_State
        '
        Me.txtK1_Entry_State.BackColor = System.Drawing.Color.LightGray
        Me.txtK1_Entry_State.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtK1_Entry_State.Location = New System.Drawing.Point(139, 146)
        Me.txtK1_Entry_State.MaxLength = 2
        Me.txtK1_Entry_State.Name = "txtK1_Entry_State"
        Me.txtK1_Entry_State.ReadOnly = True
        Me.txtK1_Entry_State.Size = New System.Drawing.Size(37, 21)
        Me.txtK1_Entry_State.TabIndex = 4
        Me.txtK1_Entry_State.TabStop = False
        '
        'lblK1_Entry_5
        '
        Me.lblK1_Entry_5.AutoSize = True
        Me.lblK1_Entry_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK1_Entry_5.Location = New System.Drawing.Point(87, 149)
        Me.lblK1_Entry_5.Name = "lblK1_Entry_5"
        Me.lblK1_Entry_5.Size = New System.Drawing.Size(35, 15)
        Me.lblK1_Entry_5.TabIndex = 39
        Me.lblK1_Entry_5.Text = "State"
        '
        'txtK1_Entry_City
        '
        Me.txtK1_Entry_City.AcceptsReturn = True
        Me.txtK1_Entry_City.BackColor = System.Drawing.Color.LightGray
        Me.txtK1_Entry_City.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtK1_Entry_City.Location = New System.Drawing.Point(139, 119)
        Me.txtK1_Entry_City.MaxLength = 50
        Me.txtK1_Entry_City.Name = "txtK1_Entry_City"
        Me.txtK1_Entry_City.ReadOnly = True
        Me.txtK1_Entry_City.Size = New System.Drawing.Size(224, 21)
        Me.txtK1_Entry_City.TabIndex = 3
        Me.txtK1_Entry_City.TabStop = False
        '
        'lblK1_Entry_4
        '
        Me.lblK1_Entry_4.AutoSize = True
        Me.lblK1_Entry_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK1_Entry_4.Location = New System.Drawing.Point(96, 122)
        Me.lblK1_Entry_4.Name = "lblK1_Entry_4"
        Me.lblK1_Entry_4.Size = New System.Drawing.Size(26, 15)
        Me.lblK1_Entry_4.TabIndex = 36
        Me.lblK1_Entry_4.Text = "City"
        '
        'txtK1_Entry_Address_2
        '
        Me.txtK1_Entry_Address_2.BackColor = System.Drawing.Color.LightGray
        Me.txtK1_Entry_Address_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtK1_Entry_Address_2.Location = New System.Drawing.Point(139, 92)
        Me.txtK1_Entry_Address_2.MaxLength = 50
        Me.txtK1_Entry_Address_2.Name = "txtK1_Entry_Address_2"
        Me.txtK1_Entry_Address_2.ReadOnly = True
        Me.txtK1_Entry_Address_2.Size = New System.Drawing.Size(224, 21)
        Me.txtK1_Entry_Address_2.TabIndex = 2
        Me.txtK1_Entry_Address_2.TabStop = False
        '
        'lblK1_Entry_3
        '
        Me.lblK1_Entry_3.AutoSize = True
        Me.lblK1_Entry_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK1_Entry_3.Location = New System.Drawing.Point(61, 95)
        Me.lblK1_Entry_3.Name = "lblK1_Entry_3"
        Me.lblK1_Entry_3.Size = New System.Drawing.Size(61, 15)
        Me.lblK1_Entry_3.TabIndex = 33
        Me.lblK1_Entry_3.Text = "Address 2"
        '
        'txtK1_Entry_Address_1
        '
        Me.txtK1_Entry_Address_1.BackColor = System.Drawing.Color.LightGray
        Me.txtK1_Entry_Address_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtK1_Entry_Address_1.Location = New System.Drawing.Point(139, 65)
        Me.txtK1_Entry_Address_1.MaxLength = 50
        Me.txtK1_Entry_Address_1.Name = "txtK1_Entry_Address_1"
        Me.txtK1_Entry_Address_1.ReadOnly = True
        Me.txtK1_Entry_Address_1.Size = New System.Drawing.Size(224, 21)
        Me.txtK1_Entry_Address_1.TabIndex = 1
        Me.txtK1_Entry_Address_1.TabStop = False
        '
        'lblK1_Entry_2
        '
        Me.lblK1_Entry_2.AutoSize = True
        Me.lblK1_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK1_Entry_2.Location = New System.Drawing.Point(61, 68)
        Me.lblK1_Entry_2.Name = "lblK1_Entry_2"
        Me.lblK1_Entry_2.Size = New System.Drawing.Size(61, 15)
        Me.lblK1_Entry_2.TabIndex = 30
        Me.lblK1_Entry_2.Text = "Address 1"
        '
        'txtK1_Entry_Customer_Name
        '
        Me.txtK1_Entry_Customer_Name.BackColor = System.Drawing.Color.LightGray
        Me.txtK1_Entry_Customer_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtK1_Entry_Customer_Name.Location = New System.Drawing.Point(139, 38)
        Me.txtK1_Entry_Customer_Name.MaxLength = 50
        Me.txtK1_Entry_Customer_Name.Name = "txtK1_Entry_Customer_Name"
        Me.txtK1_Entry_Customer_Name.ReadOnly = True
        Me.txtK1_Entry_Customer_Name.Size = New System.Drawing.Size(224, 21)
        Me.txtK1_Entry_Customer_Name.TabIndex = 0
        Me.txtK1_Entry_Customer_Name.TabStop = False
        '
        'lblK1_Entry_1
        '
        Me.lblK1_Entry_1.AutoSize = True
        Me.lblK1_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK1_Entry_1.Location = New System.Drawing.Point(25, 41)
        Me.lblK1_Entry_1.Name = "lblK1_Entry_1"
        Me.lblK1_Entry_1.Size = New System.Drawing.Size(97, 15)
        Me.lblK1_Entry_1.TabIndex = 27
        Me.lblK1_Entry_1.Text = "Customer Name"
        '
        'lnklblK1_Entry_Back
        '
        Me.lnklblK1_Entry_Back.AutoSize = True
        Me.lnklblK1_Entry_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblK1_Entry_Back.Image = My.Resources.Resources.Navigation_Arrow_Back
        Me.lnklblK1_Entry_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblK1_Entry_Back.Location = New System.Drawing.Point(12, 606)
        Me.lnklblK1_Entry_Back.Name = "lnklblK1_Entry_Back"
        Me.lnklblK1_Entry_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblK1_Entry_Back.TabIndex = 14
        Me.lnklblK1_Entry_Back.TabStop = True
        Me.lnklblK1_Entry_Back.Text = "      "
        Me.ToolTip1.SetToolTip(Me.lnklblK1_Entry_Back, "Back")
        '
        'txtK1_Entry_Comments
        '
        Me.txtK1_Entry_Comments.BackColor = System.Drawing.Color.White
        Me.txtK1_Entry_Comments.Location = New System.Drawing.Point(140, 288)
        Me.txtK1_Entry_Comments.MaxLength = 500
        Me.txtK1_Entry_Comments.Multiline = True
        Me.txtK1_Entry_Comments.Name = "txtK1_Entry_Comments"
        Me.txtK1_Entry_Comments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtK1_Entry_Comments.Size = New System.Drawing.Size(501, 63)
        Me.txtK1_Entry_Comments.TabIndex = 2
        '
        'lblK1_Entry_17
        '
        Me.lblK1_Entry_17.AutoSize = True
        Me.lblK1_Entry_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK1_Entry_17.Location = New System.Drawing.Point(16, 288)
        Me.lblK1_Entry_17.Name = "lblK1_Entry_17"
        Me.lblK1_Entry_17.Size = New System.Drawing.Size(118, 15)
        Me.lblK1_Entry_17.TabIndex = 66
        Me.lblK1_Entry_17.Text = "Estimate Comments"
        Me.lblK1_Entry_17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblK1_Entry_18
        '
        Me.lblK1_Entry_18.AutoSize = True
        Me.lblK1_Entry_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK1_Entry_18.Location = New System.Drawing.Point(664, 41)
        Me.lblK1_Entry_18.Name = "lblK1_Entry_18"
        Me.lblK1_Entry_18.Size = New System.Drawing.Size(41, 15)
        Me.lblK1_Entry_18.TabIndex = 67
        Me.lblK1_Entry_18.Text = "Home"
        '
        'lblK1_Entry_24
        '
        Me.lblK1_Entry_24.AutoSize = True
        Me.lblK1_Entry_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK1_Entry_24.Location = New System.Drawing.Point(664, 68)
        Me.lblK1_Entry_24.Name = "lblK1_Entry_24"
        Me.lblK1_Entry_24.Size = New System.Drawing.Size(28, 15)
        Me.lblK1_Entry_24.TabIndex = 69
        Me.lblK1_Entry_24.Text = "Cell"
        '
        'lblK1_Entry_25
        '
        Me.lblK1_Entry_25.AutoSize = True
        Me.lblK1_Entry_25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK1_Entry_25.Location = New System.Drawing.Point(664, 95)
        Me.lblK1_Entry_25.Name = "lblK1_Entry_25"
        Me.lblK1_Entry_25.Size = New System.Drawing.Size(35, 15)
        Me.lblK1_Entry_25.TabIndex = 71
        Me.lblK1_Entry_25.Text = "Work"
        '
        'txtK1_Entry_ZipCode
        '
        Me.txtK1_Entry_ZipCode.BackColor = System.Drawing.Color.LightGray
        Me.txtK1_Entry_ZipCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtK1_Entry_ZipCode.Location = New System.Drawing.Point(288, 146)
        Me.txtK1_Entry_ZipCode.Name = "txtK1_Entry_ZipCode"
        Me.txtK1_Entry_ZipCode.ReadOnly = True
        Me.txtK1_Entry_ZipCode.Size = New System.Drawing.Size(75, 21)
        Me.txtK1_Entry_ZipCode.TabIndex = 72
        Me.txtK1_Entry_ZipCode.TabStop = False
        '
        'txtK1_Entry_PhoneHome
        '
        Me.txtK1_Entry_PhoneHome.BackColor = System.Drawing.Color.LightGray
        Me.txtK1_Entry_PhoneHome.Location = New System.Drawing.Point(492, 40)
        Me.txtK1_Entry_PhoneHome.Name = "txtK1_Entry_PhoneHome"
        Me.txtK1_Entry_PhoneHome.ReadOnly = True
        Me.txtK1_Entry_PhoneHome.Size = New System.Drawing.Size(148, 20)
        Me.txtK1_Entry_PhoneHome.TabIndex = 73
        Me.txtK1_Entry_PhoneHome.TabStop = False
        '
        'txtK1_Entry_PhoneCell
        '
        Me.txtK1_Entry_PhoneCell.BackColor = System.Drawing.Color.LightGray
        Me.txtK1_Entry_PhoneCell.Location = New System.Drawing.Point(492, 67)
        Me.txtK1_Entry_PhoneCell.Name = "txtK1_Entry_PhoneCell"
        Me.txtK1_Entry_PhoneCell.ReadOnly = True
        Me.txtK1_Entry_PhoneCell.Size = New System.Drawing.Size(148, 20)
        Me.txtK1_Entry_PhoneCell.TabIndex = 74
        Me.txtK1_Entry_PhoneCell.TabStop = False
        '
        'txtK1_Entry_PhoneWork
        '
        Me.txtK1_Entry_PhoneWork.BackColor = System.Drawing.Color.LightGray
        Me.txtK1_Entry_PhoneWork.Location = New System.Drawing.Point(492, 94)
        Me.txtK1_Entry_PhoneWork.Name = "txtK1_Entry_PhoneWork"
        Me.txtK1_Entry_PhoneWork.ReadOnly = True
        Me.txtK1_Entry_PhoneWork.Size = New System.Drawing.Size(148, 20)
        Me.txtK1_Entry_PhoneWork.TabIndex = 75
        Me.txtK1_Entry_PhoneWork.TabStop = False
        '
        'btnK1_Entry_AddPhoto
        '
        Me.btnK1_Entry_AddPhoto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnK1_Entry_AddPhoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnK1_Entry_AddPhoto.Location = New System.Drawing.Point(498, 411)
        Me.btnK1_Entry_AddPhoto.Name = "btnK1_Entry_AddPhoto"
        Me.btnK1_Entry_AddPhoto.Size = New System.Drawing.Size(144, 43)
        Me.btnK1_Entry_AddPhoto.TabIndex = 9
        Me.btnK1_Entry_AddPhoto.Text = "Add Photos and Documents to Estimate"
        Me.btnK1_Entry_AddPhoto.UseVisualStyleBackColor = False
        '
        'chkbxK1_Entry_Finalize
        '
        Me.chkbxK1_Entry_Finalize.AutoSize = True
        Me.chkbxK1_Entry_Finalize.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.chkbxK1_Entry_Finalize.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbxK1_Entry_Finalize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbxK1_Entry_Finalize.Location = New System.Drawing.Point(482, 362)
        Me.chkbxK1_Entry_Finalize.Name = "chkbxK1_Entry_Finalize"
        Me.chkbxK1_Entry_Finalize.Size = New System.Drawing.Size(137, 19)
        Me.chkbxK1_Entry_Finalize.TabIndex = 4
        Me.chkbxK1_Entry_Finalize.Text = "Finalize Estimate"
        Me.chkbxK1_Entry_Finalize.UseVisualStyleBackColor = False
        '
        'chkbxK1_Entry_Assgn_Invoice
        '
        Me.chkbxK1_Entry_Assgn_Invoice.AutoSize = True
        Me.chkbxK1_Entry_Assgn_Invoice.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.chkbxK1_Entry_Assgn_Invoice.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbxK1_Entry_Assgn_Invoice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbxK1_Entry_Assgn_Invoice.Location = New System.Drawing.Point(140, 362)
        Me.chkbxK1_Entry_Assgn_Invoice.Name = "chkbxK1_Entry_Assgn_Invoice"
        Me.chkbxK1_Entry_Assgn_Invoice.Size = New System.Drawing.Size(117, 19)
        Me.chkbxK1_Entry_Assgn_Invoice.TabIndex = 3
        Me.chkbxK1_Entry_Assgn_Invoice.Text = "Create invoice"
        Me.chkbxK1_Entry_Assgn_Invoice.UseVisualStyleBackColor = False
        '
        'btnK1_evaluation
        '
        Me.btnK1_evaluation.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnK1_evaluation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnK1_evaluation.Location = New System.Drawing.Point(498, 460)
        Me.btnK1_evaluation.Name = "btnK1_evaluation"
        Me.btnK1_evaluation.Size = New System.Drawing.Size(143, 43)
        Me.btnK1_evaluation.TabIndex = 10
        Me.btnK1_evaluation.Text = "Add written Evaluation to Estimate"
        Me.btnK1_evaluation.UseVisualStyleBackColor = False
        '
        'btnK1_Entry_Vehicle
        '
        Me.btnK1_Entry_Vehicle.BackColor = System.Drawing.Color.White
        Me.btnK1_Entry_Vehicle.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnK1_Entry_Vehicle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnK1_Entry_Vehicle.Location = New System.Drawing.Point(140, 412)
        Me.btnK1_Entry_Vehicle.Name = "btnK1_Entry_Vehicle"
        Me.btnK1_Entry_Vehicle.Size = New System.Drawing.Size(105, 42)
        Me.btnK1_Entry_Vehicle.TabIndex = 5
        Me.btnK1_Entry_Vehicle.Text = "Product Type Info"
        Me.btnK1_Entry_Vehicle.UseVisualStyleBackColor = False
        '
        'btnK1_Entry_Insurance
        '
        Me.btnK1_Entry_Insurance.BackColor = System.Drawing.Color.White
        Me.btnK1_Entry_Insurance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnK1_Entry_Insurance.Location = New System.Drawing.Point(140, 460)
        Me.btnK1_Entry_Insurance.Name = "btnK1_Entry_Insurance"
        Me.btnK1_Entry_Insurance.Size = New System.Drawing.Size(105, 42)
        Me.btnK1_Entry_Insurance.TabIndex = 6
        Me.btnK1_Entry_Insurance.Text = "Insurance Info"
        Me.btnK1_Entry_Insurance.UseVisualStyleBackColor = False
        '
        'btnK1_Entry_Adjustments
        '
        Me.btnK1_Entry_Adjustments.BackColor = System.Drawing.Color.White
        Me.btnK1_Entry_Adjustments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnK1_Entry_Adjustments.Location = New System.Drawing.Point(140, 508)
        Me.btnK1_Entry_Adjustments.Name = "btnK1_Entry_Adjustments"
        Me.btnK1_Entry_Adjustments.Size = New System.Drawing.Size(105, 42)
        Me.btnK1_Entry_Adjustments.TabIndex = 7
        Me.btnK1_Entry_Adjustments.Text = "Cost Adjustments"
        Me.btnK1_Entry_Adjustments.UseVisualStyleBackColor = False
        '
        'btnK1_Entry_RFac_Profile
        '
        Me.btnK1_Entry_RFac_Profile.BackColor = System.Drawing.Color.White
        Me.btnK1_Entry_RFac_Profile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnK1_Entry_RFac_Profile.Location = New System.Drawing.Point(140, 556)
        Me.btnK1_Entry_RFac_Profile.Name = "btnK1_Entry_RFac_Profile"
        Me.btnK1_Entry_RFac_Profile.Size = New System.Drawing.Size(105, 30)
        Me.btnK1_Entry_RFac_Profile.TabIndex = 8
        Me.btnK1_Entry_RFac_Profile.Text = "Repair Facility"
        Me.btnK1_Entry_RFac_Profile.UseVisualStyleBackColor = False
        '
        'txtK1_Entry_Inspection_Site
        '
        Me.txtK1_Entry_Inspection_Site.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtK1_Entry_Inspection_Site.Location = New System.Drawing.Point(140, 249)
        Me.txtK1_Entry_Inspection_Site.MaxLength = 30
        Me.txtK1_Entry_Inspection_Site.Name = "txtK1_Entry_Inspection_Site"
        Me.txtK1_Entry_Inspection_Site.Size = New System.Drawing.Size(353, 21)
        Me.txtK1_Entry_Inspection_Site.TabIndex = 1
        '
        'lblK1_Entry_8
        '
        Me.lblK1_Entry_8.AutoSize = True
        Me.lblK1_Entry_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK1_Entry_8.Location = New System.Drawing.Point(47, 250)
        Me.lblK1_Entry_8.Name = "lblK1_Entry_8"
        Me.lblK1_Entry_8.Size = New System.Drawing.Size(87, 15)
        Me.lblK1_Entry_8.TabIndex = 78
        Me.lblK1_Entry_8.Text = "Inspection Site"
        '
        'btnK1_Entry_Supplement
        '
        Me.btnK1_Entry_Supplement.Location = New System.Drawing.Point(322, 412)
        Me.btnK1_Entry_Supplement.Name = "btnK1_Entry_Supplement"
        Me.btnK1_Entry_Supplement.Size = New System.Drawing.Size(96, 41)
        Me.btnK1_Entry_Supplement.TabIndex = 11
        Me.btnK1_Entry_Supplement.Text = "Create Supplement"
        Me.btnK1_Entry_Supplement.UseVisualStyleBackColor = True
        '
        'txtK1_Entry_Email
        '
        Me.txtK1_Entry_Email.BackColor = System.Drawing.Color.LightGray
        Me.txtK1_Entry_Email.Location = New System.Drawing.Point(438, 122)
        Me.txtK1_Entry_Email.Name = "txtK1_Entry_Email"
        Me.txtK1_Entry_Email.ReadOnly = True
        Me.txtK1_Entry_Email.Size = New System.Drawing.Size(202, 20)
        Me.txtK1_Entry_Email.TabIndex = 80
        Me.txtK1_Entry_Email.TabStop = False
        '
        'lblK1_Entry_12
        '
        Me.lblK1_Entry_12.AutoSize = True
        Me.lblK1_Entry_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK1_Entry_12.Location = New System.Drawing.Point(664, 123)
        Me.lblK1_Entry_12.Name = "lblK1_Entry_12"
        Me.lblK1_Entry_12.Size = New System.Drawing.Size(39, 15)
        Me.lblK1_Entry_12.TabIndex = 79
        Me.lblK1_Entry_12.Text = "Email"
        '
        'lblK1_Entry_9
        '
        Me.lblK1_Entry_9.AutoSize = True
        Me.lblK1_Entry_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK1_Entry_9.Location = New System.Drawing.Point(286, 474)
        Me.lblK1_Entry_9.Name = "lblK1_Entry_9"
        Me.lblK1_Entry_9.Size = New System.Drawing.Size(150, 30)
        Me.lblK1_Entry_9.TabIndex = 81
        Me.lblK1_Entry_9.Text = "Must save estimate before" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "creating a supplement."
        '
        'lblK1_Entry_10
        '
        Me.lblK1_Entry_10.AutoSize = True
        Me.lblK1_Entry_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK1_Entry_10.Location = New System.Drawing.Point(250, 564)
        Me.lblK1_Entry_10.Name = "lblK1_Entry_10"
        Me.lblK1_Entry_10.Size = New System.Drawing.Size(114, 15)
        Me.lblK1_Entry_10.TabIndex = 82
        Me.lblK1_Entry_10.Text = "Insurance Adjusting"
        '
        'chkbxK1_Entry_Remove_RF
        '
        Me.chkbxK1_Entry_Remove_RF.AutoSize = True
        Me.chkbxK1_Entry_Remove_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbxK1_Entry_Remove_RF.Location = New System.Drawing.Point(140, 592)
        Me.chkbxK1_Entry_Remove_RF.Name = "chkbxK1_Entry_Remove_RF"
        Me.chkbxK1_Entry_Remove_RF.Size = New System.Drawing.Size(231, 19)
        Me.chkbxK1_Entry_Remove_RF.TabIndex = 12
        Me.chkbxK1_Entry_Remove_RF.Text = "Remove Repair Facility from Estimate"
        Me.chkbxK1_Entry_Remove_RF.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(25, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(491, 15)
        Me.Label1.TabIndex = 84
        Me.Label1.Text = "Note: Enter or change Customer Information on the Customer Profile screen"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(625, 362)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(123, 39)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "Checking this option" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "will prevent any" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "changes to the estimate."
        '
        'lblK1_Entry_13
        '
        Me.lblK1_Entry_13.AutoSize = True
        Me.lblK1_Entry_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK1_Entry_13.Location = New System.Drawing.Point(526, 542)
        Me.lblK1_Entry_13.Name = "lblK1_Entry_13"
        Me.lblK1_Entry_13.Size = New System.Drawing.Size(179, 30)
        Me.lblK1_Entry_13.TabIndex = 86
        Me.lblK1_Entry_13.Text = "Must submit to add any" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "information to an estimate."
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.chkbxK1_Entry_Internal)
        Me.Panel1.Controls.Add(Me.chkbxK1_Entry_Warranty)
        Me.Panel1.Controls.Add(Me.chkbxK1_Entry_Retail)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(140, 184)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(300, 48)
        Me.Panel1.TabIndex = 0
        '
        'chkbxK1_Entry_Internal
        '
        Me.chkbxK1_Entry_Internal.AutoSize = True
        Me.chkbxK1_Entry_Internal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbxK1_Entry_Internal.Location = New System.Drawing.Point(191, 26)
        Me.chkbxK1_Entry_Internal.Name = "chkbxK1_Entry_Internal"
        Me.chkbxK1_Entry_Internal.Size = New System.Drawing.Size(67, 19)
        Me.chkbxK1_Entry_Internal.TabIndex = 6
        Me.chkbxK1_Entry_Internal.Text = "Internal"
        Me.chkbxK1_Entry_Internal.UseVisualStyleBackColor = True
        '
        'chkbxK1_Entry_Warranty
        '
        Me.chkbxK1_Entry_Warranty.AutoSize = True
        Me.chkbxK1_Entry_Warranty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbxK1_Entry_Warranty.Location = New System.Drawing.Point(99, 26)
        Me.chkbxK1_Entry_Warranty.Name = "chkbxK1_Entry_Warranty"
        Me.chkbxK1_Entry_Warranty.Size = New System.Drawing.Size(74, 19)
        Me.chkbxK1_Entry_Warranty.TabIndex = 5
        Me.chkbxK1_Entry_Warranty.Text = "Warranty"
        Me.chkbxK1_Entry_Warranty.UseVisualStyleBackColor = True
        '
        'chkbxK1_Entry_Retail
        '
        Me.chkbxK1_Entry_Retail.AutoSize = True
        Me.chkbxK1_Entry_Retail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbxK1_Entry_Retail.Location = New System.Drawing.Point(18, 26)
        Me.chkbxK1_Entry_Retail.Name = "chkbxK1_Entry_Retail"
        Me.chkbxK1_Entry_Retail.Size = New System.Drawing.Size(58, 19)
        Me.chkbxK1_Entry_Retail.TabIndex = 4
        Me.chkbxK1_Entry_Retail.Text = "Retail"
        Me.chkbxK1_Entry_Retail.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Estimate Type"
        '
        'frmK1_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblK1_Entry_13)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkbxK1_Entry_Remove_RF)
        Me.Controls.Add(Me.lblK1_Entry_10)
        Me.Controls.Add(Me.lblK1_Entry_9)
        Me.Controls.Add(Me.txtK1_Entry_Email)
        Me.Controls.Add(Me.lblK1_Entry_12)
        Me.Controls.Add(Me.btnK1_Entry_Supplement)
        Me.Controls.Add(Me.lblK1_Entry_8)
        Me.Controls.Add(Me.txtK1_Entry_Inspection_Site)
        Me.Controls.Add(Me.btnK1_Entry_RFac_Profile)
        Me.Controls.Add(Me.btnK1_Entry_Adjustments)
        Me.Controls.Add(Me.btnK1_Entry_Insurance)
        Me.Controls.Add(Me.btnK1_Entry_Vehicle)
        Me.Controls.Add(Me.btnK1_evaluation)
        Me.Controls.Add(Me.chkbxK1_Entry_Assgn_Invoice)
        Me.Controls.Add(Me.chkbxK1_Entry_Finalize)
        Me.Controls.Add(Me.btnK1_Entry_AddPhoto)
        Me.Controls.Add(Me.txtK1_Entry_PhoneWork)
        Me.Controls.Add(Me.txtK1_Entry_PhoneCell)
        Me.Controls.Add(Me.txtK1_Entry_PhoneHome)
        Me.Controls.Add(Me.txtK1_Entry_ZipCode)
        Me.Controls.Add(Me.lblK1_Entry_25)
        Me.Controls.Add(Me.lblK1_Entry_24)
        Me.Controls.Add(Me.lblK1_Entry_18)
        Me.Controls.Add(Me.lblK1_Entry_17)
        Me.Controls.Add(Me.txtK1_Entry_Comments)
        Me.Controls.Add(Me.lblK1_Entry_11)
        Me.Controls.Add(Me.lnklblK1_Entry_Back)
        Me.Controls.Add(Me.btnK1_Entry_Submit)
        Me.Controls.Add(Me.lblK1_Entry_7)
        Me.Controls.Add(Me.lblK1_Entry_6)
        Me.Controls.Add(Me.txtK1_Entry_State)
        Me.Controls.Add(Me.lblK1_Entry_5)
        Me.Controls.Add(Me.txtK1_Entry_City)
        Me.Controls.Add(Me.lblK1_Entry_4)
        Me.Controls.Add(Me.txtK1_Entry_Address_2)
        Me.Controls.Add(Me.lblK1_Entry_3)
        Me.Controls.Add(Me.txtK1_Entry_Address_1)
        Me.Controls.Add(Me.lblK1_Entry_2)
        Me.Controls.Add(Me.txtK1_Entry_Customer_Name)
        Me.Controls.Add(Me.lblK1_Entry_1)
        Me.Name = "frmK1_Entry"
        Me.Text = "Estimate Options"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblK1_Entry_11 As System.Windows.Forms.Label
    Friend WithEvents lnklblK1_Entry_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnK1_Entry_Submit As System.Windows.Forms.Button
    Friend WithEvents lblK1_Entry_7 As System.Windows.Forms.Label
    Friend WithEvents tmrK1_Entry_Timer As System.Windows.Forms.Timer
    Friend WithEvents lblK1_Entry_6 As System.Windows.Forms.Label
    Friend WithEvents txtK1_Entry_State As System.Windows.Forms.TextBox
    Friend WithEvents lblK1_Entry_5 As System.Windows.Forms.Label
    Friend WithEvents txtK1_Entry_City As System.Windows.Forms.TextBox
    Friend WithEvents lblK1_Entry_4 As System.Windows.Forms.Label
    Friend WithEvents txtK1_Entry_Address_2 As System.Windows.Forms.TextBox
    Friend WithEvents lblK1_Entry_3 As System.Windows.Forms.Label
    Friend WithEvents txtK1_Entry_Address_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblK1_Entry_2 As System.Windows.Forms.Label
    Friend WithEvents txtK1_Entry_Customer_Name As System.Windows.Forms.TextBox
    Friend WithEvents lblK1_Entry_1 As System.Windows.Forms.Label
    Friend WithEvents txtK1_Entry_Comments As System.Windows.Forms.TextBox
    Friend WithEvents lblK1_Entry_17 As System.Windows.Forms.Label
    Friend WithEvents lblK1_Entry_18 As System.Windows.Forms.Label
    Friend WithEvents lblK1_Entry_24 As System.Windows.Forms.Label
    Friend WithEvents lblK1_Entry_25 As System.Windows.Forms.Label
    Friend WithEvents txtK1_Entry_ZipCode As System.Windows.Forms.TextBox
    Friend WithEvents txtK1_Entry_PhoneHome As System.Windows.Forms.TextBox
    Friend WithEvents txtK1_Entry_PhoneCell As System.Windows.Forms.TextBox
    Friend WithEvents txtK1_Entry_PhoneWork As System.Windows.Forms.TextBox
    Friend WithEvents btnK1_Entry_AddPhoto As System.Windows.Forms.Button
    Friend WithEvents chkbxK1_Entry_Finalize As System.Windows.Forms.CheckBox
    Friend WithEvents chkbxK1_Entry_Assgn_Invoice As System.Windows.Forms.CheckBox
    Friend WithEvents btnK1_evaluation As System.Windows.Forms.Button
    Friend WithEvents btnK1_Entry_Vehicle As System.Windows.Forms.Button
    Friend WithEvents btnK1_Entry_Insurance As System.Windows.Forms.Button
    Friend WithEvents btnK1_Entry_Adjustments As System.Windows.Forms.Button
    Friend WithEvents btnK1_Entry_RFac_Profile As System.Windows.Forms.Button
    Friend WithEvents txtK1_Entry_Inspection_Site As System.Windows.Forms.TextBox
    Friend WithEvents lblK1_Entry_8 As System.Windows.Forms.Label
    Friend WithEvents btnK1_Entry_Supplement As System.Windows.Forms.Button
    Friend WithEvents txtK1_Entry_Email As System.Windows.Forms.TextBox
    Friend WithEvents lblK1_Entry_12 As System.Windows.Forms.Label
    Friend WithEvents lblK1_Entry_9 As System.Windows.Forms.Label
    Friend WithEvents lblK1_Entry_10 As System.Windows.Forms.Label
    Friend WithEvents chkbxK1_Entry_Remove_RF As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblK1_Entry_13 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkbxK1_Entry_Retail As System.Windows.Forms.CheckBox
    Friend WithEvents chkbxK1_Entry_Warranty As System.Windows.Forms.CheckBox
    Friend WithEvents chkbxK1_Entry_Internal As System.Windows.Forms.CheckBox
End Class
