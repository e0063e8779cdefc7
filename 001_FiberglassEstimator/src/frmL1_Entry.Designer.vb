<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmL1_Entry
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
        Me.dgrdL1_CustProfile = New System.Windows.Forms.DataGridView
        Me.dgrdCustNum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdCustName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdCustAddr1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdCustAddr2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdCustCity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdCustState = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdCustZip = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdCustHomePhone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdCustCellPhone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdCustWorkPhone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdCustEmail = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lnklblL1_Entry_Back = New System.Windows.Forms.LinkLabel
        Me.btnL1_Entry_Submit = New System.Windows.Forms.Button
        Me.btnL1_Entry_Select = New System.Windows.Forms.Button
        Me.lblL1_Entry_1 = New System.Windows.Forms.Label
        Me.lblL1_Entry_2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtL1_Entry_Email = New System.Windows.Forms.TextBox
        Me.lblL1_Entry_12 = New System.Windows.Forms.Label
        Me.txtL1_Entry_State = New System.Windows.Forms.TextBox
        Me.txtL1_Entry_CellPhone = New System.Windows.Forms.TextBox
        Me.txtL1_Entry_WorkPhone = New System.Windows.Forms.TextBox
        Me.txtL1_Entry_HomePhone = New System.Windows.Forms.TextBox
        Me.txtL1_Entry_ZipCode = New System.Windows.Forms.TextBox
        Me.txtL1_Entry_City = New System.Windows.Forms.TextBox
        Me.txtL1_Entry_Addr2 = New System.Windows.Forms.TextBox
        Me.txtL1_Entry_Addr1 = New System.Windows.Forms.TextBox
        Me.txtL1_Entry_Name = New System.Windows.Forms.TextBox
        Me.btnL1_Entry_Cancel = New System.Windows.Forms.Button
        Me.btnL1_Entry_OK = New System.Windows.Forms.Button
        Me.lblL1_Entry_11 = New System.Windows.Forms.Label
        Me.lblL1_Entry_10 = New System.Windows.Forms.Label
        Me.lblL1_Entry_9 = New System.Windows.Forms.Label
        Me.lblL1_Entry_8 = New System.Windows.Forms.Label
        Me.lblL1_Entry_7 = New System.Windows.Forms.Label
        Me.lblL1_Entry_6 = New System.Windows.Forms.Label
        Me.lblL1_Entry_5 = New System.Windows.Forms.Label
        Me.lblL1_Entry_4 = New System.Windows.Forms.Label
        Me.lblL1_Entry_3 = New System.Windows.Forms.Label
        Me.btnL1_Entry_Add = New System.Windows.Forms.Button
        Me.btnL1_Entry_Change = New System.Windows.Forms.Button
        Me.btnL1_Entry_Delete = New System.Windows.Forms.Button
        CType(Me.dgrdL1_CustProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgrdL1_CustProfile
        '
        Me.dgrdL1_CustProfile.AllowUserToAddRows = False
        Me.dgrdL1_CustProfile.AllowUserToDeleteRows = False
        Me.dgrdL1_CustProfile.AllowUserToResizeRows = False
        Me.dgrdL1_CustProfile.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgrdL1_CustProfile.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgrdCustNum, Me.dgrdCustName, Me.dgrdCustAddr1, Me.dgrdCustAddr2, Me.dgrdCustCity, Me.dgrdCustState, Me.dgrdCustZip, Me.dgrdCustHomePhone, Me.dgrdCustCellPhone, Me.dgrdCustWorkPhone, Me.dgrdCustEmail})
        Me.dgrdL1_CustProfile.Location = New System.Drawing.Point(12, 31)
        Me.dgrdL1_CustProfile.MultiSelect = False
        Me.dgrdL1_CustProfile.Name = "dgrdL1_CustProfile"
        Me.dgrdL1_CustProfile.ReadOnly = True
        Me.dgrdL1_CustProfile.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgrdL1_CustProfile.Size = New System.Drawing.Size(728, 514)
        Me.dgrdL1_CustProfile.TabIndex = 0
        '
        'dgrdCustNum
        '
        Me.dgrdCustNum.Frozen = True
        Me.dgrdCustNum.HeaderText = "Customer Number"
        Me.dgrdCustNum.Name = "dgrdCustNum"
        Me.dgrdCustNum.ReadOnly = True
        Me.dgrdCustNum.Visible = False
        '
        'dgrdCustName
        '
        Me.dgrdCustName.Frozen = True
        Me.dgrdCustName.HeaderText = "Name"
        Me.dgrdCustName.MaxInputLength = 50
        Me.dgrdCustName.Name = "dgrdCustName"
        Me.dgrdCustName.ReadOnly = True
        Me.dgrdCustName.Width = 200
        '
        'dgrdCustAddr1
        '
        Me.dgrdCustAddr1.HeaderText = "Address 1"
        Me.dgrdCustAddr1.MaxInputLength = 50
        Me.dgrdCustAddr1.Name = "dgrdCustAddr1"
        Me.dgrdCustAddr1.ReadOnly = True
        Me.dgrdCustAddr1.Width = 200
        '
        'dgrdCustAddr2
        '
        Me.dgrdCustAddr2.HeaderText = "Address 2"
        Me.dgrdCustAddr2.MaxInputLength = 50
        Me.dgrdCustAddr2.Name = "dgrdCustAddr2"
        Me.dgrdCustAddr2.ReadOnly = True
        Me.dgrdCustAddr2.Width = 200
        '
        'dgrdCustCity
        '
        Me.dgrdCustCity.HeaderText = "City"
        Me.dgrdCustCity.MaxInputLength = 25
        Me.dgrdCustCity.Name = "dgrdCustCity"
        Me.dgrdCustCity.ReadOnly = True
        '
        'dgrdCustState
        '
        Me.dgrdCustState.HeaderText = "State"
        Me.dgrdCustState.MaxInputLength = 2
        Me.dgrdCustState.Name = "dgrdCustState"
        Me.dgrdCustState.ReadOnly = True
        Me.dgrdCustState.Width = 50
        '
        'dgrdCustZip
        '
        Me.dgrdCustZip.HeaderText = "Zip Code"
        Me.dgrdCustZip.MaxInputLength = 10
        Me.dgrdCustZip.Name = "dgrdCustZip"
        Me.dgrdCustZip.ReadOnly = True
        '
        'dgrdCustHomePhone
        '
        Me.dgrdCustHomePhone.HeaderText = "Home Phone"
        Me.dgrdCustHomePhone.MaxInputLength = 25
        Me.dgrdCustHomePhone.Name = "dgrdCustHomePhone"
        Me.dgrdCustHomePhone.ReadOnly = True
        '
        'dgrdCustCellPhone
        '
        Me.dgrdCustCellPhone.HeaderText = "Cell Phone"
        Me.dgrdCustCellPhone.MaxInputLength = 25
        Me.dgrdCustCellPhone.Name = "dgrdCustCellPhone"
        Me.dgrdCustCellPhone.ReadOnly = True
        '
        'dgrdCustWorkPhone
        '
        Me.dgrdCustWorkPhone.HeaderText = "Work Phone"
        Me.dgrdCustWorkPhone.MaxInputLength = 25
        Me.dgrdCustWorkPhone.Name = "dgrdCustWorkPhone"
        Me.dgrdCustWorkPhone.ReadOnly = True
        '
        'dgrdCustEmail
        '
        Me.dgrdCustEmail.HeaderText = "Email"
        Me.dgrdCustEmail.MaxInputLength = 50
        Me.dgrdCustEmail.Name = "dgrdCustEmail"
        Me.dgrdCustEmail.ReadOnly = True
        '
        'lnklblL1_Entry_Back
        '
        Me.lnklblL1_Entry_Back.AutoSize = True
        Me.lnklblL1_Entry_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblL1_Entry_Back.Image = My.Resources.Resources.Navigation_Arrow_Back
        Me.lnklblL1_Entry_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblL1_Entry_Back.Location = New System.Drawing.Point(12, 606)
        Me.lnklblL1_Entry_Back.Name = "lnklblL1_Entry_Back"
        Me.lnklblL1_Entry_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblL1_Entry_Back.TabIndex = 5
        Me.lnklblL1_Entry_Back.TabStop = True
        Me.lnklblL1_Entry_Back.Text = "      "
        '
        'btnL1_Entry_Submit
        '
        Me.btnL1_Entry_Submit.Enabled = False
        Me.btnL1_Entry_Submit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnL1_Entry_Submit.Location = New System.Drawing.Point(599, 601)
        Me.btnL1_Entry_Submit.Name = "btnL1_Entry_Submit"
        Me.btnL1_Entry_Submit.Size = New System.Drawing.Size(141, 28)
        Me.btnL1_Entry_Submit.TabIndex = 4
        Me.btnL1_Entry_Submit.Text = "Save Customer Profile"
        Me.btnL1_Entry_Submit.UseVisualStyleBackColor = True
        '
        'btnL1_Entry_Select
        '
        Me.btnL1_Entry_Select.Enabled = False
        Me.btnL1_Entry_Select.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnL1_Entry_Select.Location = New System.Drawing.Point(492, 601)
        Me.btnL1_Entry_Select.Name = "btnL1_Entry_Select"
        Me.btnL1_Entry_Select.Size = New System.Drawing.Size(81, 28)
        Me.btnL1_Entry_Select.TabIndex = 3
        Me.btnL1_Entry_Select.Text = "Select"
        Me.btnL1_Entry_Select.UseVisualStyleBackColor = True
        '
        'lblL1_Entry_1
        '
        Me.lblL1_Entry_1.AutoSize = True
        Me.lblL1_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL1_Entry_1.Location = New System.Drawing.Point(66, 598)
        Me.lblL1_Entry_1.Name = "lblL1_Entry_1"
        Me.lblL1_Entry_1.Size = New System.Drawing.Size(385, 30)
        Me.lblL1_Entry_1.TabIndex = 4
        Me.lblL1_Entry_1.Text = "To select customer for estimate, click in the left box and press 'Select'." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To delete customer" & _
            ", click in the left box and press the delete button."
        '
        'lblL1_Entry_2
        '
        Me.lblL1_Entry_2.AutoSize = True
        Me.lblL1_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL1_Entry_2.Location = New System.Drawing.Point(12, 9)
        Me.lblL1_Entry_2.Name = "lblL1_Entry_2"
        Me.lblL1_Entry_2.Size = New System.Drawing.Size(219, 15)
        Me.lblL1_Entry_2.TabIndex = 5
        Me.lblL1_Entry_2.Text = "Click on column header to sort column."
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtL1_Entry_Email)
        Me.Panel1.Controls.Add(Me.lblL1_Entry_12)
        Me.Panel1.Controls.Add(Me.txtL1_Entry_State)
        Me.Panel1.Controls.Add(Me.txtL1_Entry_CellPhone)
        Me.Panel1.Controls.Add(Me.txtL1_Entry_WorkPhone)
        Me.Panel1.Controls.Add(Me.txtL1_Entry_HomePhone)
        Me.Panel1.Controls.Add(Me.txtL1_Entry_ZipCode)
        Me.Panel1.Controls.Add(Me.txtL1_Entry_City)
        Me.Panel1.Controls.Add(Me.txtL1_Entry_Addr2)
        Me.Panel1.Controls.Add(Me.txtL1_Entry_Addr1)
        Me.Panel1.Controls.Add(Me.txtL1_Entry_Name)
        Me.Panel1.Controls.Add(Me.btnL1_Entry_Cancel)
        Me.Panel1.Controls.Add(Me.btnL1_Entry_OK)
        Me.Panel1.Controls.Add(Me.lblL1_Entry_11)
        Me.Panel1.Controls.Add(Me.lblL1_Entry_10)
        Me.Panel1.Controls.Add(Me.lblL1_Entry_9)
        Me.Panel1.Controls.Add(Me.lblL1_Entry_8)
        Me.Panel1.Controls.Add(Me.lblL1_Entry_7)
        Me.Panel1.Controls.Add(Me.lblL1_Entry_6)
        Me.Panel1.Controls.Add(Me.lblL1_Entry_5)
        Me.Panel1.Controls.Add(Me.lblL1_Entry_4)
        Me.Panel1.Controls.Add(Me.lblL1_Entry_3)
        Me.Panel1.Location = New System.Drawing.Point(12, 9)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(728, 620)
        Me.Panel1.TabIndex = 6
        '
        'txtL1_Entry_Email
        '
        Me.txtL1_Entry_Email.BackColor = System.Drawing.Color.White
        Me.txtL1_Entry_Email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL1_Entry_Email.Location = New System.Drawing.Point(178, 350)
        Me.txtL1_Entry_Email.MaxLength = 50
        Me.txtL1_Entry_Email.Name = "txtL1_Entry_Email"
        Me.txtL1_Entry_Email.Size = New System.Drawing.Size(200, 21)
        Me.txtL1_Entry_Email.TabIndex = 9
        '
        'lblL1_Entry_12
        '
        Me.lblL1_Entry_12.AutoSize = True
        Me.lblL1_Entry_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL1_Entry_12.Location = New System.Drawing.Point(120, 353)
        Me.lblL1_Entry_12.Name = "lblL1_Entry_12"
        Me.lblL1_Entry_12.Size = New System.Drawing.Size(39, 15)
        Me.lblL1_Entry_12.TabIndex = 11
        Me.lblL1_Entry_12.Text = "Email"
        '
        'txtL1_Entry_State
        '
        Me.txtL1_Entry_State.BackColor = System.Drawing.Color.White
        Me.txtL1_Entry_State.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL1_Entry_State.Location = New System.Drawing.Point(178, 182)
        Me.txtL1_Entry_State.MaxLength = 2
        Me.txtL1_Entry_State.Name = "txtL1_Entry_State"
        Me.txtL1_Entry_State.Size = New System.Drawing.Size(30, 21)
        Me.txtL1_Entry_State.TabIndex = 4
        '
        'txtL1_Entry_CellPhone
        '
        Me.txtL1_Entry_CellPhone.BackColor = System.Drawing.Color.White
        Me.txtL1_Entry_CellPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL1_Entry_CellPhone.Location = New System.Drawing.Point(178, 281)
        Me.txtL1_Entry_CellPhone.MaxLength = 25
        Me.txtL1_Entry_CellPhone.Name = "txtL1_Entry_CellPhone"
        Me.txtL1_Entry_CellPhone.Size = New System.Drawing.Size(200, 21)
        Me.txtL1_Entry_CellPhone.TabIndex = 7
        '
        'txtL1_Entry_WorkPhone
        '
        Me.txtL1_Entry_WorkPhone.BackColor = System.Drawing.Color.White
        Me.txtL1_Entry_WorkPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL1_Entry_WorkPhone.Location = New System.Drawing.Point(178, 314)
        Me.txtL1_Entry_WorkPhone.MaxLength = 25
        Me.txtL1_Entry_WorkPhone.Name = "txtL1_Entry_WorkPhone"
        Me.txtL1_Entry_WorkPhone.Size = New System.Drawing.Size(200, 21)
        Me.txtL1_Entry_WorkPhone.TabIndex = 8
        '
        'txtL1_Entry_HomePhone
        '
        Me.txtL1_Entry_HomePhone.BackColor = System.Drawing.Color.White
        Me.txtL1_Entry_HomePhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL1_Entry_HomePhone.Location = New System.Drawing.Point(178, 248)
        Me.txtL1_Entry_HomePhone.MaxLength = 25
        Me.txtL1_Entry_HomePhone.Name = "txtL1_Entry_HomePhone"
        Me.txtL1_Entry_HomePhone.Size = New System.Drawing.Size(200, 21)
        Me.txtL1_Entry_HomePhone.TabIndex = 6
        '
        'txtL1_Entry_ZipCode
        '
        Me.txtL1_Entry_ZipCode.BackColor = System.Drawing.Color.White
        Me.txtL1_Entry_ZipCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL1_Entry_ZipCode.Location = New System.Drawing.Point(178, 215)
        Me.txtL1_Entry_ZipCode.MaxLength = 10
        Me.txtL1_Entry_ZipCode.Name = "txtL1_Entry_ZipCode"
        Me.txtL1_Entry_ZipCode.Size = New System.Drawing.Size(103, 21)
        Me.txtL1_Entry_ZipCode.TabIndex = 5
        '
        'txtL1_Entry_City
        '
        Me.txtL1_Entry_City.BackColor = System.Drawing.Color.White
        Me.txtL1_Entry_City.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL1_Entry_City.Location = New System.Drawing.Point(178, 149)
        Me.txtL1_Entry_City.MaxLength = 25
        Me.txtL1_Entry_City.Name = "txtL1_Entry_City"
        Me.txtL1_Entry_City.Size = New System.Drawing.Size(200, 21)
        Me.txtL1_Entry_City.TabIndex = 3
        '
        'txtL1_Entry_Addr2
        '
        Me.txtL1_Entry_Addr2.BackColor = System.Drawing.Color.White
        Me.txtL1_Entry_Addr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL1_Entry_Addr2.Location = New System.Drawing.Point(178, 116)
        Me.txtL1_Entry_Addr2.MaxLength = 50
        Me.txtL1_Entry_Addr2.Name = "txtL1_Entry_Addr2"
        Me.txtL1_Entry_Addr2.Size = New System.Drawing.Size(400, 21)
        Me.txtL1_Entry_Addr2.TabIndex = 2
        '
        'txtL1_Entry_Addr1
        '
        Me.txtL1_Entry_Addr1.BackColor = System.Drawing.Color.White
        Me.txtL1_Entry_Addr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL1_Entry_Addr1.Location = New System.Drawing.Point(178, 83)
        Me.txtL1_Entry_Addr1.MaxLength = 50
        Me.txtL1_Entry_Addr1.Name = "txtL1_Entry_Addr1"
        Me.txtL1_Entry_Addr1.Size = New System.Drawing.Size(400, 21)
        Me.txtL1_Entry_Addr1.TabIndex = 1
        '
        'txtL1_Entry_Name
        '
        Me.txtL1_Entry_Name.BackColor = System.Drawing.Color.White
        Me.txtL1_Entry_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL1_Entry_Name.Location = New System.Drawing.Point(178, 50)
        Me.txtL1_Entry_Name.MaxLength = 50
        Me.txtL1_Entry_Name.Name = "txtL1_Entry_Name"
        Me.txtL1_Entry_Name.Size = New System.Drawing.Size(400, 21)
        Me.txtL1_Entry_Name.TabIndex = 0
        '
        'btnL1_Entry_Cancel
        '
        Me.btnL1_Entry_Cancel.Location = New System.Drawing.Point(402, 421)
        Me.btnL1_Entry_Cancel.Name = "btnL1_Entry_Cancel"
        Me.btnL1_Entry_Cancel.Size = New System.Drawing.Size(81, 41)
        Me.btnL1_Entry_Cancel.TabIndex = 11
        Me.btnL1_Entry_Cancel.Text = "Cancel"
        Me.btnL1_Entry_Cancel.UseVisualStyleBackColor = True
        '
        'btnL1_Entry_OK
        '
        Me.btnL1_Entry_OK.Location = New System.Drawing.Point(244, 421)
        Me.btnL1_Entry_OK.Name = "btnL1_Entry_OK"
        Me.btnL1_Entry_OK.Size = New System.Drawing.Size(84, 41)
        Me.btnL1_Entry_OK.TabIndex = 10
        Me.btnL1_Entry_OK.Text = "OK"
        Me.btnL1_Entry_OK.UseVisualStyleBackColor = True
        '
        'lblL1_Entry_11
        '
        Me.lblL1_Entry_11.AutoSize = True
        Me.lblL1_Entry_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL1_Entry_11.Location = New System.Drawing.Point(92, 284)
        Me.lblL1_Entry_11.Name = "lblL1_Entry_11"
        Me.lblL1_Entry_11.Size = New System.Drawing.Size(67, 15)
        Me.lblL1_Entry_11.TabIndex = 8
        Me.lblL1_Entry_11.Text = "Cell Phone"
        '
        'lblL1_Entry_10
        '
        Me.lblL1_Entry_10.AutoSize = True
        Me.lblL1_Entry_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL1_Entry_10.Location = New System.Drawing.Point(85, 317)
        Me.lblL1_Entry_10.Name = "lblL1_Entry_10"
        Me.lblL1_Entry_10.Size = New System.Drawing.Size(74, 15)
        Me.lblL1_Entry_10.TabIndex = 7
        Me.lblL1_Entry_10.Text = "Work Phone"
        '
        'lblL1_Entry_9
        '
        Me.lblL1_Entry_9.AutoSize = True
        Me.lblL1_Entry_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL1_Entry_9.Location = New System.Drawing.Point(79, 251)
        Me.lblL1_Entry_9.Name = "lblL1_Entry_9"
        Me.lblL1_Entry_9.Size = New System.Drawing.Size(80, 15)
        Me.lblL1_Entry_9.TabIndex = 6
        Me.lblL1_Entry_9.Text = "Home Phone"
        '
        'lblL1_Entry_8
        '
        Me.lblL1_Entry_8.AutoSize = True
        Me.lblL1_Entry_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL1_Entry_8.Location = New System.Drawing.Point(103, 218)
        Me.lblL1_Entry_8.Name = "lblL1_Entry_8"
        Me.lblL1_Entry_8.Size = New System.Drawing.Size(56, 15)
        Me.lblL1_Entry_8.TabIndex = 5
        Me.lblL1_Entry_8.Text = "Zip Code"
        '
        'lblL1_Entry_7
        '
        Me.lblL1_Entry_7.AutoSize = True
        Me.lblL1_Entry_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL1_Entry_7.Location = New System.Drawing.Point(124, 185)
        Me.lblL1_Entry_7.Name = "lblL1_Entry_7"
        Me.lblL1_Entry_7.Size = New System.Drawing.Size(35, 15)
        Me.lblL1_Entry_7.TabIndex = 4
        Me.lblL1_Entry_7.Text = "State"
        '
        'lblL1_Entry_6
        '
        Me.lblL1_Entry_6.AutoSize = True
        Me.lblL1_Entry_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL1_Entry_6.Location = New System.Drawing.Point(133, 152)
        Me.lblL1_Entry_6.Name = "lblL1_Entry_6"
        Me.lblL1_Entry_6.Size = New System.Drawing.Size(26, 15)
        Me.lblL1_Entry_6.TabIndex = 3
        Me.lblL1_Entry_6.Text = "City"
        '
        'lblL1_Entry_5
        '
        Me.lblL1_Entry_5.AutoSize = True
        Me.lblL1_Entry_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL1_Entry_5.Location = New System.Drawing.Point(98, 119)
        Me.lblL1_Entry_5.Name = "lblL1_Entry_5"
        Me.lblL1_Entry_5.Size = New System.Drawing.Size(61, 15)
        Me.lblL1_Entry_5.TabIndex = 2
        Me.lblL1_Entry_5.Text = "Address 2"
        '
        'lblL1_Entry_4
        '
        Me.lblL1_Entry_4.AutoSize = True
        Me.lblL1_Entry_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL1_Entry_4.Location = New System.Drawing.Point(98, 86)
        Me.lblL1_Entry_4.Name = "lblL1_Entry_4"
        Me.lblL1_Entry_4.Size = New System.Drawing.Size(61, 15)
        Me.lblL1_Entry_4.TabIndex = 1
        Me.lblL1_Entry_4.Text = "Address 1"
        '
        'lblL1_Entry_3
        '
        Me.lblL1_Entry_3.AutoSize = True
        Me.lblL1_Entry_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL1_Entry_3.Location = New System.Drawing.Point(118, 53)
        Me.lblL1_Entry_3.Name = "lblL1_Entry_3"
        Me.lblL1_Entry_3.Size = New System.Drawing.Size(41, 15)
        Me.lblL1_Entry_3.TabIndex = 0
        Me.lblL1_Entry_3.Text = "Name"
        '
        'btnL1_Entry_Add
        '
        Me.btnL1_Entry_Add.Location = New System.Drawing.Point(12, 551)
        Me.btnL1_Entry_Add.Name = "btnL1_Entry_Add"
        Me.btnL1_Entry_Add.Size = New System.Drawing.Size(131, 25)
        Me.btnL1_Entry_Add.TabIndex = 0
        Me.btnL1_Entry_Add.Text = "Add New Customer"
        Me.btnL1_Entry_Add.UseVisualStyleBackColor = True
        '
        'btnL1_Entry_Change
        '
        Me.btnL1_Entry_Change.Location = New System.Drawing.Point(149, 551)
        Me.btnL1_Entry_Change.Name = "btnL1_Entry_Change"
        Me.btnL1_Entry_Change.Size = New System.Drawing.Size(148, 25)
        Me.btnL1_Entry_Change.TabIndex = 1
        Me.btnL1_Entry_Change.Text = "Change Selected Customer"
        Me.btnL1_Entry_Change.UseVisualStyleBackColor = True
        '
        'btnL1_Entry_Delete
        '
        Me.btnL1_Entry_Delete.Location = New System.Drawing.Point(303, 551)
        Me.btnL1_Entry_Delete.Name = "btnL1_Entry_Delete"
        Me.btnL1_Entry_Delete.Size = New System.Drawing.Size(148, 25)
        Me.btnL1_Entry_Delete.TabIndex = 2
        Me.btnL1_Entry_Delete.Text = "Delete Selected Customer"
        Me.btnL1_Entry_Delete.UseVisualStyleBackColor = True
        '
        'frmL1_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblL1_Entry_2)
        Me.Controls.Add(Me.lblL1_Entry_1)
        Me.Controls.Add(Me.btnL1_Entry_Select)
        Me.Controls.Add(Me.btnL1_Entry_Submit)
        Me.Controls.Add(Me.lnklblL1_Entry_Back)
        Me.Controls.Add(Me.dgrdL1_CustProfile)
        Me.Controls.Add(Me.btnL1_Entry_Add)
        Me.Controls.Add(Me.btnL1_Entry_Change)
        Me.Controls.Add(Me.btnL1_Entry_Delete)
        Me.Name = "frmL1_Entry"
        Me.Text = "Customer Profile"
        CType(Me.dgrdL1_CustProfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgrdL1_CustProfile As System.Windows.Forms.DataGridView
    Friend WithEvents lnklblL1_Entry_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents btnL1_Entry_Submit As System.Windows.Forms.Button
    Friend WithEvents btnL1_Entry_Select As System.Windows.Forms.Button
    Friend WithEvents lblL1_Entry_1 As System.Windows.Forms.Label
    Friend WithEvents lblL1_Entry_2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblL1_Entry_11 As System.Windows.Forms.Label
    Friend WithEvents lblL1_Entry_10 As System.Windows.Forms.Label
    Friend WithEvents lblL1_Entry_9 As System.Windows.Forms.Label
    Friend WithEvents lblL1_Entry_8 As System.Windows.Forms.Label
    Friend WithEvents lblL1_Entry_7 As System.Windows.Forms.Label
    Friend WithEvents lblL1_Entry_6 As System.Windows.Forms.Label
    Friend WithEvents lblL1_Entry_5 As System.Windows.Forms.Label
    Friend WithEvents lblL1_Entry_4 As System.Windows.Forms.Label
    Friend WithEvents lblL1_Entry_3 As System.Windows.Forms.Label
    Friend WithEvents txtL1_Entry_CellPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtL1_Entry_WorkPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtL1_Entry_HomePhone As System.Windows.Forms.TextBox
    Friend WithEvents txtL1_Entry_ZipCode As System.Windows.Forms.TextBox
    Friend WithEvents txtL1_Entry_City As System.Windows.Forms.TextBox
    Friend WithEvents txtL1_Entry_Addr2 As System.Windows.Forms.TextBox
    Friend WithEvents txtL1_Entry_Addr1 As System.Windows.Forms.TextBox
    Friend WithEvents txtL1_Entry_Name As System.Windows.Forms.TextBox
    Friend WithEvents btnL1_Entry_Cancel As System.Windows.Forms.Button
    Friend WithEvents btnL1_Entry_OK As System.Windows.Forms.Button
    Friend WithEvents txtL1_Entry_State As System.Windows.Forms.TextBox
    Friend WithEvents btnL1_Entry_Add As System.Windows.Forms.Button
    Friend WithEvents btnL1_Entry_Change As System.Windows.Forms.Button
    Friend WithEvents btnL1_Entry_Delete As System.Windows.Forms.Button
    Friend WithEvents txtL1_Entry_Email As System.Windows.Forms.TextBox
    Friend WithEvents lblL1_Entry_12 As System.Windows.Forms.Label
    Friend WithEvents dgrdCustNum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdCustName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdCustAddr1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdCustAddr2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdCustCity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdCustState As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdCustZip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdCustHomePhone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdCustCellPhone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdCustWorkPhone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdCustEmail As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
