<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmR1_Entry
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
        Me.dgrdR1_RFacProfile = New System.Windows.Forms.DataGridView
        Me.dgrdRFacNum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdRFacName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdRFacAddr1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdRFacAddr2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdRFacCity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdRFacState = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdRFacZip = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdRFacPhone = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdRFacFax = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdRFacContact = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdRFacLicense = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgrdRFacEmail = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblR1_Entry_2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtR1_Entry_Email = New System.Windows.Forms.TextBox
        Me.lblR1_Entry_13 = New System.Windows.Forms.Label
        Me.txtR1_Entry_License = New System.Windows.Forms.TextBox
        Me.lblR1_Entry_12 = New System.Windows.Forms.Label
        Me.txtR1_Entry_State = New System.Windows.Forms.TextBox
        Me.txtR1_Entry_Fax = New System.Windows.Forms.TextBox
        Me.txtR1_Entry_Contact = New System.Windows.Forms.TextBox
        Me.txtR1_Entry_Phone = New System.Windows.Forms.TextBox
        Me.txtR1_Entry_ZipCode = New System.Windows.Forms.TextBox
        Me.txtR1_Entry_City = New System.Windows.Forms.TextBox
        Me.txtR1_Entry_Addr2 = New System.Windows.Forms.TextBox
        Me.txtR1_Entry_Addr1 = New System.Windows.Forms.TextBox
        Me.txtR1_Entry_Name = New System.Windows.Forms.TextBox
        Me.btnR1_Entry_Cancel = New System.Windows.Forms.Button
        Me.btnR1_Entry_OK = New System.Windows.Forms.Button
        Me.lblR1_Entry_11 = New System.Windows.Forms.Label
        Me.lblR1_Entry_10 = New System.Windows.Forms.Label
        Me.lblR1_Entry_9 = New System.Windows.Forms.Label
        Me.lblR1_Entry_8 = New System.Windows.Forms.Label
        Me.lblR1_Entry_7 = New System.Windows.Forms.Label
        Me.lblR1_Entry_6 = New System.Windows.Forms.Label
        Me.lblR1_Entry_5 = New System.Windows.Forms.Label
        Me.lblR1_Entry_4 = New System.Windows.Forms.Label
        Me.lblR1_Entry_3 = New System.Windows.Forms.Label
        Me.lblR1_Entry_1 = New System.Windows.Forms.Label
        Me.btnR1_Entry_Select = New System.Windows.Forms.Button
        Me.btnR1_Entry_Submit = New System.Windows.Forms.Button
        Me.lnklblR1_Entry_Back = New System.Windows.Forms.LinkLabel
        Me.btnR1_Entry_Add = New System.Windows.Forms.Button
        Me.btnR1_Entry_Change = New System.Windows.Forms.Button
        Me.btnR1_Entry_Delete = New System.Windows.Forms.Button
        CType(Me.dgrdR1_RFacProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgrdR1_RFacProfile
        '
        Me.dgrdR1_RFacProfile.AllowUserToAddRows = False
        Me.dgrdR1_RFacProfile.AllowUserToDeleteRows = False
        Me.dgrdR1_RFacProfile.AllowUserToResizeRows = False
        Me.dgrdR1_RFacProfile.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgrdR1_RFacProfile.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgrdRFacNum, Me.dgrdRFacName, Me.dgrdRFacAddr1, Me.dgrdRFacAddr2, Me.dgrdRFacCity, Me.dgrdRFacState, Me.dgrdRFacZip, Me.dgrdRFacPhone, Me.dgrdRFacFax, Me.dgrdRFacContact, Me.dgrdRFacLicense, Me.dgrdRFacEmail})
        Me.dgrdR1_RFacProfile.Location = New System.Drawing.Point(10, 27)
        Me.dgrdR1_RFacProfile.MultiSelect = False
        Me.dgrdR1_RFacProfile.Name = "dgrdR1_RFacProfile"
        Me.dgrdR1_RFacProfile.ReadOnly = True
        Me.dgrdR1_RFacProfile.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgrdR1_RFacProfile.Size = New System.Drawing.Size(730, 492)
        Me.dgrdR1_RFacProfile.TabIndex = 0
        '
        'dgrdRFacNum
        '
        Me.dgrdRFacNum.Frozen = True
        Me.dgrdRFacNum.HeaderText = "Customer Number"
        Me.dgrdRFacNum.Name = "dgrdRFacNum"
        Me.dgrdRFacNum.ReadOnly = True
        Me.dgrdRFacNum.Visible = False
        '
        'dgrdRFacName
        '
        Me.dgrdRFacName.Frozen = True
        Me.dgrdRFacName.HeaderText = "Name"
        Me.dgrdRFacName.MaxInputLength = 50
        Me.dgrdRFacName.Name = "dgrdRFacName"
        Me.dgrdRFacName.ReadOnly = True
        Me.dgrdRFacName.Width = 200
        '
        'dgrdRFacAddr1
        '
        Me.dgrdRFacAddr1.HeaderText = "Address 1"
        Me.dgrdRFacAddr1.MaxInputLength = 50
        Me.dgrdRFacAddr1.Name = "dgrdRFacAddr1"
        Me.dgrdRFacAddr1.ReadOnly = True
        Me.dgrdRFacAddr1.Width = 200
        '
        'dgrdRFacAddr2
        '
        Me.dgrdRFacAddr2.HeaderText = "Address 2"
        Me.dgrdRFacAddr2.MaxInputLength = 50
        Me.dgrdRFacAddr2.Name = "dgrdRFacAddr2"
        Me.dgrdRFacAddr2.ReadOnly = True
        Me.dgrdRFacAddr2.Width = 200
        '
        'dgrdRFacCity
        '
        Me.dgrdRFacCity.HeaderText = "City"
        Me.dgrdRFacCity.MaxInputLength = 25
        Me.dgrdRFacCity.Name = "dgrdRFacCity"
        Me.dgrdRFacCity.ReadOnly = True
        '
        'dgrdRFacState
        '
        Me.dgrdRFacState.HeaderText = "State"
        Me.dgrdRFacState.MaxInputLength = 2
        Me.dgrdRFacState.Name = "dgrdRFacState"
        Me.dgrdRFacState.ReadOnly = True
        Me.dgrdRFacState.Width = 50
        '
        'dgrdRFacZip
        '
        Me.dgrdRFacZip.HeaderText = "Zip Code"
        Me.dgrdRFacZip.MaxInputLength = 10
        Me.dgrdRFacZip.Name = "dgrdRFacZip"
        Me.dgrdRFacZip.ReadOnly = True
        '
        'dgrdRFacPhone
        '
        Me.dgrdRFacPhone.HeaderText = "Phone"
        Me.dgrdRFacPhone.MaxInputLength = 25
        Me.dgrdRFacPhone.Name = "dgrdRFacPhone"
        Me.dgrdRFacPhone.ReadOnly = True
        '
        'dgrdRFacFax
        '
        Me.dgrdRFacFax.HeaderText = "Fax"
        Me.dgrdRFacFax.MaxInputLength = 25
        Me.dgrdRFacFax.Name = "dgrdRFacFax"
        Me.dgrdRFacFax.ReadOnly = True
        '
        'dgrdRFacContact
        '
        Me.dgrdRFacContact.HeaderText = "Contact"
        Me.dgrdRFacContact.MaxInputLength = 30
        Me.dgrdRFacContact.Name = "dgrdRFacContact"
        Me.dgrdRFacContact.ReadOnly = True
        '
        'dgrdRFacLicense
        '
        Me.dgrdRFacLicense.HeaderText = "License/ID"
        Me.dgrdRFacLicense.MaxInputLength = 25
        Me.dgrdRFacLicense.Name = "dgrdRFacLicense"
        Me.dgrdRFacLicense.ReadOnly = True
        '
        'dgrdRFacEmail
        '
        Me.dgrdRFacEmail.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.dgrdRFacEmail.HeaderText = "Email"
        Me.dgrdRFacEmail.MaxInputLength = 50
        Me.dgrdRFacEmail.Name = "dgrdRFacEmail"
        Me.dgrdRFacEmail.ReadOnly = True
        Me.dgrdRFacEmail.Width = 57
        '
        'lblR1_Entry_2
        '
        Me.lblR1_Entry_2.AutoSize = True
        Me.lblR1_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR1_Entry_2.Location = New System.Drawing.Point(12, 9)
        Me.lblR1_Entry_2.Name = "lblR1_Entry_2"
        Me.lblR1_Entry_2.Size = New System.Drawing.Size(219, 15)
        Me.lblR1_Entry_2.TabIndex = 5
        Me.lblR1_Entry_2.Text = "Click on column header to sort column."
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtR1_Entry_Email)
        Me.Panel1.Controls.Add(Me.lblR1_Entry_13)
        Me.Panel1.Controls.Add(Me.txtR1_Entry_License)
        Me.Panel1.Controls.Add(Me.lblR1_Entry_12)
        Me.Panel1.Controls.Add(Me.txtR1_Entry_State)
        Me.Panel1.Controls.Add(Me.txtR1_Entry_Fax)
        Me.Panel1.Controls.Add(Me.txtR1_Entry_Contact)
        Me.Panel1.Controls.Add(Me.txtR1_Entry_Phone)
        Me.Panel1.Controls.Add(Me.txtR1_Entry_ZipCode)
        Me.Panel1.Controls.Add(Me.txtR1_Entry_City)
        Me.Panel1.Controls.Add(Me.txtR1_Entry_Addr2)
        Me.Panel1.Controls.Add(Me.txtR1_Entry_Addr1)
        Me.Panel1.Controls.Add(Me.txtR1_Entry_Name)
        Me.Panel1.Controls.Add(Me.btnR1_Entry_Cancel)
        Me.Panel1.Controls.Add(Me.btnR1_Entry_OK)
        Me.Panel1.Controls.Add(Me.lblR1_Entry_11)
        Me.Panel1.Controls.Add(Me.lblR1_Entry_10)
        Me.Panel1.Controls.Add(Me.lblR1_Entry_9)
        Me.Panel1.Controls.Add(Me.lblR1_Entry_8)
        Me.Panel1.Controls.Add(Me.lblR1_Entry_7)
        Me.Panel1.Controls.Add(Me.lblR1_Entry_6)
        Me.Panel1.Controls.Add(Me.lblR1_Entry_5)
        Me.Panel1.Controls.Add(Me.lblR1_Entry_4)
        Me.Panel1.Controls.Add(Me.lblR1_Entry_3)
        Me.Panel1.Location = New System.Drawing.Point(10, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(730, 619)
        Me.Panel1.TabIndex = 6
        '
        'txtR1_Entry_Email
        '
        Me.txtR1_Entry_Email.BackColor = System.Drawing.Color.White
        Me.txtR1_Entry_Email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR1_Entry_Email.Location = New System.Drawing.Point(178, 390)
        Me.txtR1_Entry_Email.MaxLength = 50
        Me.txtR1_Entry_Email.Name = "txtR1_Entry_Email"
        Me.txtR1_Entry_Email.Size = New System.Drawing.Size(200, 21)
        Me.txtR1_Entry_Email.TabIndex = 12
        '
        'lblR1_Entry_13
        '
        Me.lblR1_Entry_13.AutoSize = True
        Me.lblR1_Entry_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR1_Entry_13.Location = New System.Drawing.Point(120, 393)
        Me.lblR1_Entry_13.Name = "lblR1_Entry_13"
        Me.lblR1_Entry_13.Size = New System.Drawing.Size(39, 15)
        Me.lblR1_Entry_13.TabIndex = 13
        Me.lblR1_Entry_13.Text = "Email"
        '
        'txtR1_Entry_License
        '
        Me.txtR1_Entry_License.BackColor = System.Drawing.Color.White
        Me.txtR1_Entry_License.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR1_Entry_License.Location = New System.Drawing.Point(178, 350)
        Me.txtR1_Entry_License.MaxLength = 30
        Me.txtR1_Entry_License.Name = "txtR1_Entry_License"
        Me.txtR1_Entry_License.Size = New System.Drawing.Size(200, 21)
        Me.txtR1_Entry_License.TabIndex = 9
        '
        'lblR1_Entry_12
        '
        Me.lblR1_Entry_12.AutoSize = True
        Me.lblR1_Entry_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR1_Entry_12.Location = New System.Drawing.Point(94, 353)
        Me.lblR1_Entry_12.Name = "lblR1_Entry_12"
        Me.lblR1_Entry_12.Size = New System.Drawing.Size(65, 15)
        Me.lblR1_Entry_12.TabIndex = 11
        Me.lblR1_Entry_12.Text = "License/ID"
        '
        'txtR1_Entry_State
        '
        Me.txtR1_Entry_State.BackColor = System.Drawing.Color.White
        Me.txtR1_Entry_State.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR1_Entry_State.Location = New System.Drawing.Point(178, 182)
        Me.txtR1_Entry_State.MaxLength = 2
        Me.txtR1_Entry_State.Name = "txtR1_Entry_State"
        Me.txtR1_Entry_State.Size = New System.Drawing.Size(30, 21)
        Me.txtR1_Entry_State.TabIndex = 4
        '
        'txtR1_Entry_Fax
        '
        Me.txtR1_Entry_Fax.BackColor = System.Drawing.Color.White
        Me.txtR1_Entry_Fax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR1_Entry_Fax.Location = New System.Drawing.Point(178, 281)
        Me.txtR1_Entry_Fax.MaxLength = 25
        Me.txtR1_Entry_Fax.Name = "txtR1_Entry_Fax"
        Me.txtR1_Entry_Fax.Size = New System.Drawing.Size(200, 21)
        Me.txtR1_Entry_Fax.TabIndex = 7
        '
        'txtR1_Entry_Contact
        '
        Me.txtR1_Entry_Contact.BackColor = System.Drawing.Color.White
        Me.txtR1_Entry_Contact.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR1_Entry_Contact.Location = New System.Drawing.Point(178, 314)
        Me.txtR1_Entry_Contact.MaxLength = 30
        Me.txtR1_Entry_Contact.Name = "txtR1_Entry_Contact"
        Me.txtR1_Entry_Contact.Size = New System.Drawing.Size(261, 21)
        Me.txtR1_Entry_Contact.TabIndex = 8
        '
        'txtR1_Entry_Phone
        '
        Me.txtR1_Entry_Phone.BackColor = System.Drawing.Color.White
        Me.txtR1_Entry_Phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR1_Entry_Phone.Location = New System.Drawing.Point(178, 248)
        Me.txtR1_Entry_Phone.MaxLength = 25
        Me.txtR1_Entry_Phone.Name = "txtR1_Entry_Phone"
        Me.txtR1_Entry_Phone.Size = New System.Drawing.Size(200, 21)
        Me.txtR1_Entry_Phone.TabIndex = 6
        '
        'txtR1_Entry_ZipCode
        '
        Me.txtR1_Entry_ZipCode.BackColor = System.Drawing.Color.White
        Me.txtR1_Entry_ZipCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR1_Entry_ZipCode.Location = New System.Drawing.Point(178, 215)
        Me.txtR1_Entry_ZipCode.MaxLength = 10
        Me.txtR1_Entry_ZipCode.Name = "txtR1_Entry_ZipCode"
        Me.txtR1_Entry_ZipCode.Size = New System.Drawing.Size(103, 21)
        Me.txtR1_Entry_ZipCode.TabIndex = 5
        '
        'txtR1_Entry_City
        '
        Me.txtR1_Entry_City.BackColor = System.Drawing.Color.White
        Me.txtR1_Entry_City.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR1_Entry_City.Location = New System.Drawing.Point(178, 149)
        Me.txtR1_Entry_City.MaxLength = 25
        Me.txtR1_Entry_City.Name = "txtR1_Entry_City"
        Me.txtR1_Entry_City.Size = New System.Drawing.Size(200, 21)
        Me.txtR1_Entry_City.TabIndex = 3
        '
        'txtR1_Entry_Addr2
        '
        Me.txtR1_Entry_Addr2.BackColor = System.Drawing.Color.White
        Me.txtR1_Entry_Addr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR1_Entry_Addr2.Location = New System.Drawing.Point(178, 116)
        Me.txtR1_Entry_Addr2.MaxLength = 50
        Me.txtR1_Entry_Addr2.Name = "txtR1_Entry_Addr2"
        Me.txtR1_Entry_Addr2.Size = New System.Drawing.Size(400, 21)
        Me.txtR1_Entry_Addr2.TabIndex = 2
        '
        'txtR1_Entry_Addr1
        '
        Me.txtR1_Entry_Addr1.BackColor = System.Drawing.Color.White
        Me.txtR1_Entry_Addr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR1_Entry_Addr1.Location = New System.Drawing.Point(178, 83)
        Me.txtR1_Entry_Addr1.MaxLength = 50
        Me.txtR1_Entry_Addr1.Name = "txtR1_Entry_Addr1"
        Me.txtR1_Entry_Addr1.Size = New System.Drawing.Size(400, 21)
        Me.txtR1_Entry_Addr1.TabIndex = 1
        '
        'txtR1_Entry_Name
        '
        Me.txtR1_Entry_Name.BackColor = System.Drawing.Color.White
        Me.txtR1_Entry_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtR1_Entry_Name.Location = New System.Drawing.Point(178, 50)
        Me.txtR1_Entry_Name.MaxLength = 50
        Me.txtR1_Entry_Name.Name = "txtR1_Entry_Name"
        Me.txtR1_Entry_Name.Size = New System.Drawing.Size(400, 21)
        Me.txtR1_Entry_Name.TabIndex = 0
        '
        'btnR1_Entry_Cancel
        '
        Me.btnR1_Entry_Cancel.Location = New System.Drawing.Point(406, 476)
        Me.btnR1_Entry_Cancel.Name = "btnR1_Entry_Cancel"
        Me.btnR1_Entry_Cancel.Size = New System.Drawing.Size(81, 41)
        Me.btnR1_Entry_Cancel.TabIndex = 11
        Me.btnR1_Entry_Cancel.Text = "Cancel"
        Me.btnR1_Entry_Cancel.UseVisualStyleBackColor = True
        '
        'btnR1_Entry_OK
        '
        Me.btnR1_Entry_OK.Location = New System.Drawing.Point(248, 476)
        Me.btnR1_Entry_OK.Name = "btnR1_Entry_OK"
        Me.btnR1_Entry_OK.Size = New System.Drawing.Size(84, 41)
        Me.btnR1_Entry_OK.TabIndex = 10
        Me.btnR1_Entry_OK.Text = "OK"
        Me.btnR1_Entry_OK.UseVisualStyleBackColor = True
        '
        'lblR1_Entry_11
        '
        Me.lblR1_Entry_11.AutoSize = True
        Me.lblR1_Entry_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR1_Entry_11.Location = New System.Drawing.Point(132, 284)
        Me.lblR1_Entry_11.Name = "lblR1_Entry_11"
        Me.lblR1_Entry_11.Size = New System.Drawing.Size(27, 15)
        Me.lblR1_Entry_11.TabIndex = 8
        Me.lblR1_Entry_11.Text = "Fax"
        '
        'lblR1_Entry_10
        '
        Me.lblR1_Entry_10.AutoSize = True
        Me.lblR1_Entry_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR1_Entry_10.Location = New System.Drawing.Point(111, 317)
        Me.lblR1_Entry_10.Name = "lblR1_Entry_10"
        Me.lblR1_Entry_10.Size = New System.Drawing.Size(48, 15)
        Me.lblR1_Entry_10.TabIndex = 7
        Me.lblR1_Entry_10.Text = "Contact"
        '
        'lblR1_Entry_9
        '
        Me.lblR1_Entry_9.AutoSize = True
        Me.lblR1_Entry_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR1_Entry_9.Location = New System.Drawing.Point(116, 251)
        Me.lblR1_Entry_9.Name = "lblR1_Entry_9"
        Me.lblR1_Entry_9.Size = New System.Drawing.Size(43, 15)
        Me.lblR1_Entry_9.TabIndex = 6
        Me.lblR1_Entry_9.Text = "Phone"
        '
        'lblR1_Entry_8
        '
        Me.lblR1_Entry_8.AutoSize = True
        Me.lblR1_Entry_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR1_Entry_8.Location = New System.Drawing.Point(103, 218)
        Me.lblR1_Entry_8.Name = "lblR1_Entry_8"
        Me.lblR1_Entry_8.Size = New System.Drawing.Size(56, 15)
        Me.lblR1_Entry_8.TabIndex = 5
        Me.lblR1_Entry_8.Text = "Zip Code"
        '
        'lblR1_Entry_7
        '
        Me.lblR1_Entry_7.AutoSize = True
        Me.lblR1_Entry_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR1_Entry_7.Location = New System.Drawing.Point(124, 185)
        Me.lblR1_Entry_7.Name = "lblR1_Entry_7"
        Me.lblR1_Entry_7.Size = New System.Drawing.Size(35, 15)
        Me.lblR1_Entry_7.TabIndex = 4
        Me.lblR1_Entry_7.Text = "State"
        '
        'lblR1_Entry_6
        '
        Me.lblR1_Entry_6.AutoSize = True
        Me.lblR1_Entry_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR1_Entry_6.Location = New System.Drawing.Point(133, 152)
        Me.lblR1_Entry_6.Name = "lblR1_Entry_6"
        Me.lblR1_Entry_6.Size = New System.Drawing.Size(26, 15)
        Me.lblR1_Entry_6.TabIndex = 3
        Me.lblR1_Entry_6.Text = "City"
        '
        'lblR1_Entry_5
        '
        Me.lblR1_Entry_5.AutoSize = True
        Me.lblR1_Entry_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR1_Entry_5.Location = New System.Drawing.Point(98, 119)
        Me.lblR1_Entry_5.Name = "lblR1_Entry_5"
        Me.lblR1_Entry_5.Size = New System.Drawing.Size(61, 15)
        Me.lblR1_Entry_5.TabIndex = 2
        Me.lblR1_Entry_5.Text = "Address 2"
        '
        'lblR1_Entry_4
        '
        Me.lblR1_Entry_4.AutoSize = True
        Me.lblR1_Entry_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR1_Entry_4.Location = New System.Drawing.Point(98, 86)
        Me.lblR1_Entry_4.Name = "lblR1_Entry_4"
        Me.lblR1_Entry_4.Size = New System.Drawing.Size(61, 15)
        Me.lblR1_Entry_4.TabIndex = 1
        Me.lblR1_Entry_4.Text = "Address 1"
        '
        'lblR1_Entry_3
        '
        Me.lblR1_Entry_3.AutoSize = True
        Me.lblR1_Entry_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR1_Entry_3.Location = New System.Drawing.Point(118, 53)
        Me.lblR1_Entry_3.Name = "lblR1_Entry_3"
        Me.lblR1_Entry_3.Size = New System.Drawing.Size(41, 15)
        Me.lblR1_Entry_3.TabIndex = 0
        Me.lblR1_Entry_3.Text = "Name"
        '
        'lblR1_Entry_1
        '
        Me.lblR1_Entry_1.AutoSize = True
        Me.lblR1_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR1_Entry_1.Location = New System.Drawing.Point(66, 596)
        Me.lblR1_Entry_1.Name = "lblR1_Entry_1"
        Me.lblR1_Entry_1.Size = New System.Drawing.Size(402, 30)
        Me.lblR1_Entry_1.TabIndex = 11
        Me.lblR1_Entry_1.Text = "To select repair facility for estimate, click in the left box and press 'Select'." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To delete repair f" & _
            "acility, click in the left box and press the delete button."
        '
        'btnR1_Entry_Select
        '
        Me.btnR1_Entry_Select.Enabled = False
        Me.btnR1_Entry_Select.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnR1_Entry_Select.Location = New System.Drawing.Point(524, 603)
        Me.btnR1_Entry_Select.Name = "btnR1_Entry_Select"
        Me.btnR1_Entry_Select.Size = New System.Drawing.Size(66, 26)
        Me.btnR1_Entry_Select.TabIndex = 10
        Me.btnR1_Entry_Select.Text = "Select"
        Me.btnR1_Entry_Select.UseVisualStyleBackColor = True
        '
        'btnR1_Entry_Submit
        '
        Me.btnR1_Entry_Submit.Enabled = False
        Me.btnR1_Entry_Submit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnR1_Entry_Submit.Location = New System.Drawing.Point(596, 603)
        Me.btnR1_Entry_Submit.Name = "btnR1_Entry_Submit"
        Me.btnR1_Entry_Submit.Size = New System.Drawing.Size(144, 26)
        Me.btnR1_Entry_Submit.TabIndex = 12
        Me.btnR1_Entry_Submit.Text = "Save Repair Facility Profile"
        Me.btnR1_Entry_Submit.UseVisualStyleBackColor = True
        '
        'lnklblR1_Entry_Back
        '
        Me.lnklblR1_Entry_Back.AutoSize = True
        Me.lnklblR1_Entry_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblR1_Entry_Back.Image = My.Resources.Resources.Navigation_Arrow_Back
        Me.lnklblR1_Entry_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblR1_Entry_Back.Location = New System.Drawing.Point(12, 600)
        Me.lnklblR1_Entry_Back.Name = "lnklblR1_Entry_Back"
        Me.lnklblR1_Entry_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblR1_Entry_Back.TabIndex = 13
        Me.lnklblR1_Entry_Back.TabStop = True
        Me.lnklblR1_Entry_Back.Text = "      "
        '
        'btnR1_Entry_Add
        '
        Me.btnR1_Entry_Add.Location = New System.Drawing.Point(12, 525)
        Me.btnR1_Entry_Add.Name = "btnR1_Entry_Add"
        Me.btnR1_Entry_Add.Size = New System.Drawing.Size(131, 25)
        Me.btnR1_Entry_Add.TabIndex = 8
        Me.btnR1_Entry_Add.Text = "Add New Repair Facility"
        Me.btnR1_Entry_Add.UseVisualStyleBackColor = True
        '
        'btnR1_Entry_Change
        '
        Me.btnR1_Entry_Change.Location = New System.Drawing.Point(149, 525)
        Me.btnR1_Entry_Change.Name = "btnR1_Entry_Change"
        Me.btnR1_Entry_Change.Size = New System.Drawing.Size(179, 25)
        Me.btnR1_Entry_Change.TabIndex = 9
        Me.btnR1_Entry_Change.Text = "Change Selected Repair Facility" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnR1_Entry_Change.UseVisualStyleBackColor = True
        '
        'btnR1_Entry_Delete
        '
        Me.btnR1_Entry_Delete.Location = New System.Drawing.Point(334, 525)
        Me.btnR1_Entry_Delete.Name = "btnR1_Entry_Delete"
        Me.btnR1_Entry_Delete.Size = New System.Drawing.Size(173, 25)
        Me.btnR1_Entry_Delete.TabIndex = 14
        Me.btnR1_Entry_Delete.Text = "Delete Selected Repair Facility"
        Me.btnR1_Entry_Delete.UseVisualStyleBackColor = True
        '
        'frmR1_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblR1_Entry_2)
        Me.Controls.Add(Me.lblR1_Entry_1)
        Me.Controls.Add(Me.btnR1_Entry_Select)
        Me.Controls.Add(Me.btnR1_Entry_Submit)
        Me.Controls.Add(Me.btnR1_Entry_Add)
        Me.Controls.Add(Me.dgrdR1_RFacProfile)
        Me.Controls.Add(Me.btnR1_Entry_Change)
        Me.Controls.Add(Me.lnklblR1_Entry_Back)
        Me.Controls.Add(Me.btnR1_Entry_Delete)
        Me.Name = "frmR1_Entry"
        Me.Text = "Repair Facility Profile"
        CType(Me.dgrdR1_RFacProfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgrdR1_RFacProfile As System.Windows.Forms.DataGridView
    Friend WithEvents lblR1_Entry_2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblR1_Entry_11 As System.Windows.Forms.Label
    Friend WithEvents lblR1_Entry_10 As System.Windows.Forms.Label
    Friend WithEvents lblR1_Entry_9 As System.Windows.Forms.Label
    Friend WithEvents lblR1_Entry_8 As System.Windows.Forms.Label
    Friend WithEvents lblR1_Entry_7 As System.Windows.Forms.Label
    Friend WithEvents lblR1_Entry_6 As System.Windows.Forms.Label
    Friend WithEvents lblR1_Entry_5 As System.Windows.Forms.Label
    Friend WithEvents lblR1_Entry_4 As System.Windows.Forms.Label
    Friend WithEvents lblR1_Entry_3 As System.Windows.Forms.Label
    Friend WithEvents txtR1_Entry_Fax As System.Windows.Forms.TextBox
    Friend WithEvents txtR1_Entry_Contact As System.Windows.Forms.TextBox
    Friend WithEvents txtR1_Entry_Phone As System.Windows.Forms.TextBox
    Friend WithEvents txtR1_Entry_ZipCode As System.Windows.Forms.TextBox
    Friend WithEvents txtR1_Entry_City As System.Windows.Forms.TextBox
    Friend WithEvents txtR1_Entry_Addr2 As System.Windows.Forms.TextBox
    Friend WithEvents txtR1_Entry_Addr1 As System.Windows.Forms.TextBox
    Friend WithEvents txtR1_Entry_Name As System.Windows.Forms.TextBox
    Friend WithEvents btnR1_Entry_Cancel As System.Windows.Forms.Button
    Friend WithEvents btnR1_Entry_OK As System.Windows.Forms.Button
    Friend WithEvents txtR1_Entry_State As System.Windows.Forms.TextBox
    Friend WithEvents txtR1_Entry_License As System.Windows.Forms.TextBox
    Friend WithEvents lblR1_Entry_12 As System.Windows.Forms.Label
    Friend WithEvents lblR1_Entry_1 As System.Windows.Forms.Label
    Friend WithEvents btnR1_Entry_Submit As System.Windows.Forms.Button
    Friend WithEvents btnR1_Entry_Select As System.Windows.Forms.Button
    Friend WithEvents lnklblR1_Entry_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents btnR1_Entry_Add As System.Windows.Forms.Button
    Friend WithEvents btnR1_Entry_Change As System.Windows.Forms.Button
    Friend WithEvents btnR1_Entry_Delete As System.Windows.Forms.Button
    Friend WithEvents txtR1_Entry_Email As System.Windows.Forms.TextBox
    Friend WithEvents lblR1_Entry_13 As System.Windows.Forms.Label
    Friend WithEvents dgrdRFacNum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdRFacName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdRFacAddr1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdRFacAddr2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdRFacCity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdRFacState As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdRFacZip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdRFacPhone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdRFacFax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdRFacContact As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdRFacLicense As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgrdRFacEmail As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
