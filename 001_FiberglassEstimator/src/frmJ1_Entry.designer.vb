<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJ1_Entry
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
        Me.lblJ1_Entry_1 = New System.Windows.Forms.Label()
        Me.txtJ1_Entry_Company_Name = New System.Windows.Forms.TextBox()
        Me.txtJ1_Entry_Address_1 = New System.Windows.Forms.TextBox()
        Me.lblJ1_Entry_2 = New System.Windows.Forms.Label()
        Me.txtJ1_Entry_Address_2 = New System.Windows.Forms.TextBox()
        Me.lblJ1_Entry_3 = New System.Windows.Forms.Label()
        Me.txtJ1_Entry_City = New System.Windows.Forms.TextBox()
        Me.lblJ1_Entry_4 = New System.Windows.Forms.Label()
        Me.txtJ1_Entry_State = New System.Windows.Forms.TextBox()
        Me.lblJ1_Entry_5 = New System.Windows.Forms.Label()
        Me.lblJ1_Entry_6 = New System.Windows.Forms.Label()
        Me.lblJ1_Entry_7 = New System.Windows.Forms.Label()
        Me.lblJ1_Entry_8 = New System.Windows.Forms.Label()
        Me.txtJ1_Entry_WebSite = New System.Windows.Forms.TextBox()
        Me.lblJ1_Entry_9 = New System.Windows.Forms.Label()
        Me.txtJ1_Entry_Contact_Name = New System.Windows.Forms.TextBox()
        Me.lblJ1_Entry_10 = New System.Windows.Forms.Label()
        Me.btnJ1_Entry_Submit = New System.Windows.Forms.Button()
        Me.lnklblJ1_Entry_Back = New System.Windows.Forms.LinkLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtJ1_Entry_Zip_Code = New System.Windows.Forms.TextBox()
        Me.txtJ1_Entry_Phone = New System.Windows.Forms.TextBox()
        Me.txtJ1_Entry_Fax = New System.Windows.Forms.TextBox()
        Me.txtJ1_Entry_Disclaimer = New System.Windows.Forms.TextBox()
        Me.lblJ1_Entry_12 = New System.Windows.Forms.Label()
        Me.txtJ1_Entry_InvNbr = New System.Windows.Forms.TextBox()
        Me.lblJ1_Entry_13 = New System.Windows.Forms.Label()
        Me.btnJ1_Entry_Logo = New System.Windows.Forms.Button()
        Me.lblJ1_Entry_14 = New System.Windows.Forms.Label()
        Me.pbJ1_Entry_Logo = New System.Windows.Forms.PictureBox()
        Me.btnJ1_Entry_Remove = New System.Windows.Forms.Button()
        Me.btnJ1_Entry_Disclaimer = New System.Windows.Forms.Button()
        Me.lblJ1_Entry_15 = New System.Windows.Forms.Label()
        Me.lblJ1_Entry_16 = New System.Windows.Forms.Label()
        Me.txtJ1_Entry_TAX_ID = New System.Windows.Forms.TextBox()
        Me.cboxJ1_Entry_Cust_Auth = New System.Windows.Forms.CheckBox()
        Me.txtJ1_Entry_Email = New System.Windows.Forms.TextBox()
        Me.lblJ1_Entry_11 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtJ1_Entry_EstNbr = New System.Windows.Forms.TextBox()
        CType(Me.pbJ1_Entry_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblJ1_Entry_1
        '
        Me.lblJ1_Entry_1.AutoSize = True
        Me.lblJ1_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJ1_Entry_1.Location = New System.Drawing.Point(18, 31)
        Me.lblJ1_Entry_1.Name = "lblJ1_Entry_1"
        Me.lblJ1_Entry_1.Size = New System.Drawing.Size(96, 15)
        Me.lblJ1_Entry_1.TabIndex = 0
        Me.lblJ1_Entry_1.Text = "Company Name"
        '
        'txtJ1_Entry_Company_Name
        '
        Me.txtJ1_Entry_Company_Name.BackColor = System.Drawing.Color.White
        Me.txtJ1_Entry_Company_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJ1_Entry_Company_Name.Location = New System.Drawing.Point(139, 28)
        Me.txtJ1_Entry_Company_Name.MaxLength = 50
        Me.txtJ1_Entry_Company_Name.Name = "txtJ1_Entry_Company_Name"
        Me.txtJ1_Entry_Company_Name.Size = New System.Drawing.Size(224, 21)
        Me.txtJ1_Entry_Company_Name.TabIndex = 0
        '
        'txtJ1_Entry_Address_1
        '
        Me.txtJ1_Entry_Address_1.BackColor = System.Drawing.Color.White
        Me.txtJ1_Entry_Address_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJ1_Entry_Address_1.Location = New System.Drawing.Point(139, 55)
        Me.txtJ1_Entry_Address_1.MaxLength = 50
        Me.txtJ1_Entry_Address_1.Name = "txtJ1_Entry_Address_1"
        Me.txtJ1_Entry_Address_1.Size = New System.Drawing.Size(224, 21)
        Me.txtJ1_Entry_Address_1.TabIndex = 1
        '
        'lblJ1_Entry_2
        '
        Me.lblJ1_Entry_2.AutoSize = True
        Me.lblJ1_Entry_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJ1_Entry_2.Location = New System.Drawing.Point(53, 58)
        Me.lblJ1_Entry_2.Name = "lblJ1_Entry_2"
        Me.lblJ1_Entry_2.Size = New System.Drawing.Size(61, 15)
        Me.lblJ1_Entry_2.TabIndex = 2
        Me.lblJ1_Entry_2.Text = "Address 1"
        '
        'txtJ1_Entry_Address_2
        '
        Me.txtJ1_Entry_Address_2.BackColor = System.Drawing.Color.White
        Me.txtJ1_Entry_Address_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJ1_Entry_Address_2.Location = New System.Drawing.Point(139, 84)
        Me.txtJ1_Entry_Address_2.MaxLength = 50
        Me.txtJ1_Entry_Address_2.Name = "txtJ1_Entry_Address_2"
        Me.txtJ1_Entry_Address_2.Size = New System.Drawing.Size(224, 21)
        Me.txtJ1_Entry_Address_2.TabIndex = 2
        '
        'lblJ1_Entry_3
        '
        Me.lblJ1_Entry_3.AutoSize = True
        Me.lblJ1_Entry_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJ1_Entry_3.Location = New System.Drawing.Point(53, 87)
        Me.lblJ1_Entry_3.Name = "lblJ1_Entry_3"
        Me.lblJ1_Entry_3.Size = New System.Drawing.Size(61, 15)
        Me.lblJ1_Entry_3.TabIndex = 4
        Me.lblJ1_Entry_3.Text = "Address 2"
        '
        'txtJ1_Entry_City
        '
        Me.txtJ1_Entry_City.BackColor = System.Drawing.Color.White
        Me.txtJ1_Entry_City.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJ1_Entry_City.Location = New System.Drawing.Point(139, 111)
        Me.txtJ1_Entry_City.MaxLength = 50
        Me.txtJ1_Entry_City.Name = "txtJ1_Entry_City"
        Me.txtJ1_Entry_City.Size = New System.Drawing.Size(224, 21)
        Me.txtJ1_Entry_City.TabIndex = 3
        '
        'lblJ1_Entry_4
        '
        Me.lblJ1_Entry_4.AutoSize = True
        Me.lblJ1_Entry_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJ1_Entry_4.Location = New System.Drawing.Point(88, 114)
        Me.lblJ1_Entry_4.Name = "lblJ1_Entry_4"
        Me.lblJ1_Entry_4.Size = New System.Drawing.Size(26, 15)
        Me.lblJ1_Entry_4.TabIndex = 6
        Me.lblJ1_Entry_4.Text = "City"
        '
        'txtJ1_Entry_State
        '
        Me.txtJ1_Entry_State.BackColor = System.Drawing.Color.White
        Me.txtJ1_Entry_State.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJ1_Entry_State.Location = New System.Drawing.Point(139, 138)
        Me.txtJ1_Entry_State.MaxLength = 2
        Me.txtJ1_Entry_State.Name = "txtJ1_Entry_State"
        Me.txtJ1_Entry_State.Size = New System.Drawing.Size(37, 21)
        Me.txtJ1_Entry_State.TabIndex = 4
        '
        'lblJ1_Entry_5
        '
        Me.lblJ1_Entry_5.AutoSize = True
        Me.lblJ1_Entry_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJ1_Entry_5.Location = New System.Drawing.Point(79, 139)
        Me.lblJ1_Entry_5.Name = "lblJ1_Entry_5"
        Me.lblJ1_Entry_5.Size = New System.Drawing.Size(35, 15)
        Me.lblJ1_Entry_5.TabIndex = 8
        Me.lblJ1_Entry_5.Text = "State"
        '
        'lblJ1_Entry_6
        '
        Me.lblJ1_Entry_6.AutoSize = True
        Me.lblJ1_Entry_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJ1_Entry_6.Location = New System.Drawing.Point(216, 139)
        Me.lblJ1_Entry_6.Name = "lblJ1_Entry_6"
        Me.lblJ1_Entry_6.Size = New System.Drawing.Size(56, 15)
        Me.lblJ1_Entry_6.TabIndex = 10
        Me.lblJ1_Entry_6.Text = "Zip Code"
        '
        'lblJ1_Entry_7
        '
        Me.lblJ1_Entry_7.AutoSize = True
        Me.lblJ1_Entry_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJ1_Entry_7.Location = New System.Drawing.Point(425, 31)
        Me.lblJ1_Entry_7.Name = "lblJ1_Entry_7"
        Me.lblJ1_Entry_7.Size = New System.Drawing.Size(43, 15)
        Me.lblJ1_Entry_7.TabIndex = 12
        Me.lblJ1_Entry_7.Text = "Phone"
        '
        'lblJ1_Entry_8
        '
        Me.lblJ1_Entry_8.AutoSize = True
        Me.lblJ1_Entry_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJ1_Entry_8.Location = New System.Drawing.Point(441, 58)
        Me.lblJ1_Entry_8.Name = "lblJ1_Entry_8"
        Me.lblJ1_Entry_8.Size = New System.Drawing.Size(27, 15)
        Me.lblJ1_Entry_8.TabIndex = 14
        Me.lblJ1_Entry_8.Text = "Fax"
        '
        'txtJ1_Entry_WebSite
        '
        Me.txtJ1_Entry_WebSite.BackColor = System.Drawing.Color.White
        Me.txtJ1_Entry_WebSite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJ1_Entry_WebSite.Location = New System.Drawing.Point(493, 84)
        Me.txtJ1_Entry_WebSite.MaxLength = 50
        Me.txtJ1_Entry_WebSite.Name = "txtJ1_Entry_WebSite"
        Me.txtJ1_Entry_WebSite.Size = New System.Drawing.Size(224, 21)
        Me.txtJ1_Entry_WebSite.TabIndex = 8
        '
        'lblJ1_Entry_9
        '
        Me.lblJ1_Entry_9.AutoSize = True
        Me.lblJ1_Entry_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJ1_Entry_9.Location = New System.Drawing.Point(412, 87)
        Me.lblJ1_Entry_9.Name = "lblJ1_Entry_9"
        Me.lblJ1_Entry_9.Size = New System.Drawing.Size(56, 15)
        Me.lblJ1_Entry_9.TabIndex = 16
        Me.lblJ1_Entry_9.Text = "Web Site"
        '
        'txtJ1_Entry_Contact_Name
        '
        Me.txtJ1_Entry_Contact_Name.BackColor = System.Drawing.Color.White
        Me.txtJ1_Entry_Contact_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJ1_Entry_Contact_Name.Location = New System.Drawing.Point(493, 148)
        Me.txtJ1_Entry_Contact_Name.MaxLength = 50
        Me.txtJ1_Entry_Contact_Name.Name = "txtJ1_Entry_Contact_Name"
        Me.txtJ1_Entry_Contact_Name.Size = New System.Drawing.Size(224, 21)
        Me.txtJ1_Entry_Contact_Name.TabIndex = 10
        '
        'lblJ1_Entry_10
        '
        Me.lblJ1_Entry_10.AutoSize = True
        Me.lblJ1_Entry_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJ1_Entry_10.Location = New System.Drawing.Point(394, 139)
        Me.lblJ1_Entry_10.Name = "lblJ1_Entry_10"
        Me.lblJ1_Entry_10.Size = New System.Drawing.Size(74, 30)
        Me.lblJ1_Entry_10.TabIndex = 18
        Me.lblJ1_Entry_10.Text = "Damage" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Assessed by"
        Me.lblJ1_Entry_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnJ1_Entry_Submit
        '
        Me.btnJ1_Entry_Submit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnJ1_Entry_Submit.Location = New System.Drawing.Point(634, 581)
        Me.btnJ1_Entry_Submit.Name = "btnJ1_Entry_Submit"
        Me.btnJ1_Entry_Submit.Size = New System.Drawing.Size(83, 34)
        Me.btnJ1_Entry_Submit.TabIndex = 19
        Me.btnJ1_Entry_Submit.Text = "Submit"
        Me.btnJ1_Entry_Submit.UseVisualStyleBackColor = True
        '
        'lnklblJ1_Entry_Back
        '
        Me.lnklblJ1_Entry_Back.AutoSize = True
        Me.lnklblJ1_Entry_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblJ1_Entry_Back.Image = My.Resources.Resources.Navigation_Arrow_Back
        Me.lnklblJ1_Entry_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblJ1_Entry_Back.Location = New System.Drawing.Point(12, 606)
        Me.lnklblJ1_Entry_Back.Name = "lnklblJ1_Entry_Back"
        Me.lnklblJ1_Entry_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblJ1_Entry_Back.TabIndex = 20
        Me.lnklblJ1_Entry_Back.TabStop = True
        Me.lnklblJ1_Entry_Back.Text = "      "
        Me.ToolTip1.SetToolTip(Me.lnklblJ1_Entry_Back, "Back")
        '
        'txtJ1_Entry_Zip_Code
        '
        Me.txtJ1_Entry_Zip_Code.BackColor = System.Drawing.Color.White
        Me.txtJ1_Entry_Zip_Code.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJ1_Entry_Zip_Code.Location = New System.Drawing.Point(288, 138)
        Me.txtJ1_Entry_Zip_Code.MaxLength = 10
        Me.txtJ1_Entry_Zip_Code.Name = "txtJ1_Entry_Zip_Code"
        Me.txtJ1_Entry_Zip_Code.Size = New System.Drawing.Size(75, 21)
        Me.txtJ1_Entry_Zip_Code.TabIndex = 5
        '
        'txtJ1_Entry_Phone
        '
        Me.txtJ1_Entry_Phone.BackColor = System.Drawing.Color.White
        Me.txtJ1_Entry_Phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJ1_Entry_Phone.Location = New System.Drawing.Point(493, 30)
        Me.txtJ1_Entry_Phone.MaxLength = 25
        Me.txtJ1_Entry_Phone.Name = "txtJ1_Entry_Phone"
        Me.txtJ1_Entry_Phone.Size = New System.Drawing.Size(130, 21)
        Me.txtJ1_Entry_Phone.TabIndex = 6
        '
        'txtJ1_Entry_Fax
        '
        Me.txtJ1_Entry_Fax.BackColor = System.Drawing.Color.White
        Me.txtJ1_Entry_Fax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJ1_Entry_Fax.Location = New System.Drawing.Point(493, 57)
        Me.txtJ1_Entry_Fax.MaxLength = 25
        Me.txtJ1_Entry_Fax.Name = "txtJ1_Entry_Fax"
        Me.txtJ1_Entry_Fax.Size = New System.Drawing.Size(130, 21)
        Me.txtJ1_Entry_Fax.TabIndex = 7
        '
        'txtJ1_Entry_Disclaimer
        '
        Me.txtJ1_Entry_Disclaimer.BackColor = System.Drawing.Color.White
        Me.txtJ1_Entry_Disclaimer.Location = New System.Drawing.Point(153, 387)
        Me.txtJ1_Entry_Disclaimer.MaxLength = 1100
        Me.txtJ1_Entry_Disclaimer.Multiline = True
        Me.txtJ1_Entry_Disclaimer.Name = "txtJ1_Entry_Disclaimer"
        Me.txtJ1_Entry_Disclaimer.Size = New System.Drawing.Size(490, 121)
        Me.txtJ1_Entry_Disclaimer.TabIndex = 15
        '
        'lblJ1_Entry_12
        '
        Me.lblJ1_Entry_12.AutoSize = True
        Me.lblJ1_Entry_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJ1_Entry_12.Location = New System.Drawing.Point(18, 438)
        Me.lblJ1_Entry_12.Name = "lblJ1_Entry_12"
        Me.lblJ1_Entry_12.Size = New System.Drawing.Size(117, 15)
        Me.lblJ1_Entry_12.TabIndex = 30
        Me.lblJ1_Entry_12.Text = "Estimate Disclaimer"
        '
        'txtJ1_Entry_InvNbr
        '
        Me.txtJ1_Entry_InvNbr.BackColor = System.Drawing.Color.White
        Me.txtJ1_Entry_InvNbr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJ1_Entry_InvNbr.Location = New System.Drawing.Point(139, 250)
        Me.txtJ1_Entry_InvNbr.MaxLength = 9
        Me.txtJ1_Entry_InvNbr.Name = "txtJ1_Entry_InvNbr"
        Me.txtJ1_Entry_InvNbr.Size = New System.Drawing.Size(133, 21)
        Me.txtJ1_Entry_InvNbr.TabIndex = 13
        '
        'lblJ1_Entry_13
        '
        Me.lblJ1_Entry_13.AutoSize = True
        Me.lblJ1_Entry_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJ1_Entry_13.Location = New System.Drawing.Point(14, 253)
        Me.lblJ1_Entry_13.Name = "lblJ1_Entry_13"
        Me.lblJ1_Entry_13.Size = New System.Drawing.Size(100, 15)
        Me.lblJ1_Entry_13.TabIndex = 31
        Me.lblJ1_Entry_13.Text = "Starting Invoice #"
        '
        'btnJ1_Entry_Logo
        '
        Me.btnJ1_Entry_Logo.Location = New System.Drawing.Point(493, 204)
        Me.btnJ1_Entry_Logo.Name = "btnJ1_Entry_Logo"
        Me.btnJ1_Entry_Logo.Size = New System.Drawing.Size(85, 39)
        Me.btnJ1_Entry_Logo.TabIndex = 16
        Me.btnJ1_Entry_Logo.Text = "Logo"
        Me.btnJ1_Entry_Logo.UseVisualStyleBackColor = True
        '
        'lblJ1_Entry_14
        '
        Me.lblJ1_Entry_14.AutoSize = True
        Me.lblJ1_Entry_14.ForeColor = System.Drawing.Color.DarkRed
        Me.lblJ1_Entry_14.Location = New System.Drawing.Point(584, 209)
        Me.lblJ1_Entry_14.Name = "lblJ1_Entry_14"
        Me.lblJ1_Entry_14.Size = New System.Drawing.Size(143, 39)
        Me.lblJ1_Entry_14.TabIndex = 33
        Me.lblJ1_Entry_14.Text = "Note: Logo can not be larger" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "than 150 pixels wide x " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "75 pixels h" & _
            "igh."
        '
        'pbJ1_Entry_Logo
        '
        Me.pbJ1_Entry_Logo.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.pbJ1_Entry_Logo.Location = New System.Drawing.Point(493, 264)
        Me.pbJ1_Entry_Logo.Name = "pbJ1_Entry_Logo"
        Me.pbJ1_Entry_Logo.Size = New System.Drawing.Size(150, 75)
        Me.pbJ1_Entry_Logo.TabIndex = 34
        Me.pbJ1_Entry_Logo.TabStop = False
        '
        'btnJ1_Entry_Remove
        '
        Me.btnJ1_Entry_Remove.Location = New System.Drawing.Point(669, 269)
        Me.btnJ1_Entry_Remove.Name = "btnJ1_Entry_Remove"
        Me.btnJ1_Entry_Remove.Size = New System.Drawing.Size(57, 57)
        Me.btnJ1_Entry_Remove.TabIndex = 17
        Me.btnJ1_Entry_Remove.Text = "Remove" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Logo"
        Me.btnJ1_Entry_Remove.UseVisualStyleBackColor = True
        '
        'btnJ1_Entry_Disclaimer
        '
        Me.btnJ1_Entry_Disclaimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnJ1_Entry_Disclaimer.Location = New System.Drawing.Point(153, 526)
        Me.btnJ1_Entry_Disclaimer.Name = "btnJ1_Entry_Disclaimer"
        Me.btnJ1_Entry_Disclaimer.Size = New System.Drawing.Size(89, 56)
        Me.btnJ1_Entry_Disclaimer.TabIndex = 18
        Me.btnJ1_Entry_Disclaimer.Text = "Additional Estimate Information"
        Me.btnJ1_Entry_Disclaimer.UseVisualStyleBackColor = True
        '
        'lblJ1_Entry_15
        '
        Me.lblJ1_Entry_15.AutoSize = True
        Me.lblJ1_Entry_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJ1_Entry_15.Location = New System.Drawing.Point(248, 538)
        Me.lblJ1_Entry_15.Name = "lblJ1_Entry_15"
        Me.lblJ1_Entry_15.Size = New System.Drawing.Size(158, 30)
        Me.lblJ1_Entry_15.TabIndex = 35
        Me.lblJ1_Entry_15.Text = "Information pages will " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "appear on all estimates"
        '
        'lblJ1_Entry_16
        '
        Me.lblJ1_Entry_16.AutoSize = True
        Me.lblJ1_Entry_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJ1_Entry_16.Location = New System.Drawing.Point(70, 178)
        Me.lblJ1_Entry_16.Name = "lblJ1_Entry_16"
        Me.lblJ1_Entry_16.Size = New System.Drawing.Size(44, 15)
        Me.lblJ1_Entry_16.TabIndex = 37
        Me.lblJ1_Entry_16.Text = "TAX ID"
        '
        'txtJ1_Entry_TAX_ID
        '
        Me.txtJ1_Entry_TAX_ID.BackColor = System.Drawing.Color.White
        Me.txtJ1_Entry_TAX_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJ1_Entry_TAX_ID.Location = New System.Drawing.Point(139, 175)
        Me.txtJ1_Entry_TAX_ID.MaxLength = 15
        Me.txtJ1_Entry_TAX_ID.Name = "txtJ1_Entry_TAX_ID"
        Me.txtJ1_Entry_TAX_ID.Size = New System.Drawing.Size(133, 21)
        Me.txtJ1_Entry_TAX_ID.TabIndex = 11
        '
        'cboxJ1_Entry_Cust_Auth
        '
        Me.cboxJ1_Entry_Cust_Auth.AutoSize = True
        Me.cboxJ1_Entry_Cust_Auth.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cboxJ1_Entry_Cust_Auth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxJ1_Entry_Cust_Auth.Location = New System.Drawing.Point(12, 293)
        Me.cboxJ1_Entry_Cust_Auth.Name = "cboxJ1_Entry_Cust_Auth"
        Me.cboxJ1_Entry_Cust_Auth.Size = New System.Drawing.Size(198, 19)
        Me.cboxJ1_Entry_Cust_Auth.TabIndex = 14
        Me.cboxJ1_Entry_Cust_Auth.Text = "Print 'Authorization' on estimate"
        Me.cboxJ1_Entry_Cust_Auth.UseVisualStyleBackColor = True
        '
        'txtJ1_Entry_Email
        '
        Me.txtJ1_Entry_Email.BackColor = System.Drawing.Color.White
        Me.txtJ1_Entry_Email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJ1_Entry_Email.Location = New System.Drawing.Point(493, 111)
        Me.txtJ1_Entry_Email.MaxLength = 50
        Me.txtJ1_Entry_Email.Name = "txtJ1_Entry_Email"
        Me.txtJ1_Entry_Email.Size = New System.Drawing.Size(224, 21)
        Me.txtJ1_Entry_Email.TabIndex = 9
        '
        'lblJ1_Entry_11
        '
        Me.lblJ1_Entry_11.AutoSize = True
        Me.lblJ1_Entry_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJ1_Entry_11.Location = New System.Drawing.Point(429, 114)
        Me.lblJ1_Entry_11.Name = "lblJ1_Entry_11"
        Me.lblJ1_Entry_11.Size = New System.Drawing.Size(39, 15)
        Me.lblJ1_Entry_11.TabIndex = 39
        Me.lblJ1_Entry_11.Text = "Email"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 215)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 15)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Starting Estimate #"
        '
        'txtJ1_Entry_EstNbr
        '
        Me.txtJ1_Entry_EstNbr.BackColor = System.Drawing.Color.White
        Me.txtJ1_Entry_EstNbr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJ1_Entry_EstNbr.Location = New System.Drawing.Point(139, 212)
        Me.txtJ1_Entry_EstNbr.MaxLength = 9
        Me.txtJ1_Entry_EstNbr.Name = "txtJ1_Entry_EstNbr"
        Me.txtJ1_Entry_EstNbr.Size = New System.Drawing.Size(133, 21)
        Me.txtJ1_Entry_EstNbr.TabIndex = 12
        '
        'frmJ1_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtJ1_Entry_EstNbr)
        Me.Controls.Add(Me.txtJ1_Entry_Email)
        Me.Controls.Add(Me.lblJ1_Entry_11)
        Me.Controls.Add(Me.cboxJ1_Entry_Cust_Auth)
        Me.Controls.Add(Me.lblJ1_Entry_16)
        Me.Controls.Add(Me.txtJ1_Entry_TAX_ID)
        Me.Controls.Add(Me.lblJ1_Entry_15)
        Me.Controls.Add(Me.btnJ1_Entry_Disclaimer)
        Me.Controls.Add(Me.btnJ1_Entry_Remove)
        Me.Controls.Add(Me.pbJ1_Entry_Logo)
        Me.Controls.Add(Me.lblJ1_Entry_14)
        Me.Controls.Add(Me.btnJ1_Entry_Logo)
        Me.Controls.Add(Me.lblJ1_Entry_13)
        Me.Controls.Add(Me.txtJ1_Entry_InvNbr)
        Me.Controls.Add(Me.lblJ1_Entry_12)
        Me.Controls.Add(Me.txtJ1_Entry_Disclaimer)
        Me.Controls.Add(Me.txtJ1_Entry_Fax)
        Me.Controls.Add(Me.txtJ1_Entry_Phone)
        Me.Controls.Add(Me.txtJ1_Entry_Zip_Code)
        Me.Controls.Add(Me.lnklblJ1_Entry_Back)
        Me.Controls.Add(Me.btnJ1_Entry_Submit)
        Me.Controls.Add(Me.txtJ1_Entry_Contact_Name)
        Me.Controls.Add(Me.lblJ1_Entry_10)
        Me.Controls.Add(Me.txtJ1_Entry_WebSite)
        Me.Controls.Add(Me.lblJ1_Entry_9)
        Me.Controls.Add(Me.lblJ1_Entry_8)
        Me.Controls.Add(Me.lblJ1_Entry_7)
        Me.Controls.Add(Me.lblJ1_Entry_6)
        Me.Controls.Add(Me.txtJ1_Entry_State)
        Me.Controls.Add(Me.lblJ1_Entry_5)
        Me.Controls.Add(Me.txtJ1_Entry_City)
        Me.Controls.Add(Me.lblJ1_Entry_4)
        Me.Controls.Add(Me.txtJ1_Entry_Address_2)
        Me.Controls.Add(Me.lblJ1_Entry_3)
        Me.Controls.Add(Me.txtJ1_Entry_Address_1)
        Me.Controls.Add(Me.lblJ1_Entry_2)
        Me.Controls.Add(Me.txtJ1_Entry_Company_Name)
        Me.Controls.Add(Me.lblJ1_Entry_1)
        Me.Name = "frmJ1_Entry"
        Me.Text = "Company Profile"
        CType(Me.pbJ1_Entry_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblJ1_Entry_1 As System.Windows.Forms.Label
    Friend WithEvents txtJ1_Entry_Company_Name As System.Windows.Forms.TextBox
    Friend WithEvents txtJ1_Entry_Address_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblJ1_Entry_2 As System.Windows.Forms.Label
    Friend WithEvents txtJ1_Entry_Address_2 As System.Windows.Forms.TextBox
    Friend WithEvents lblJ1_Entry_3 As System.Windows.Forms.Label
    Friend WithEvents txtJ1_Entry_City As System.Windows.Forms.TextBox
    Friend WithEvents lblJ1_Entry_4 As System.Windows.Forms.Label
    Friend WithEvents txtJ1_Entry_State As System.Windows.Forms.TextBox
    Friend WithEvents lblJ1_Entry_5 As System.Windows.Forms.Label
    Friend WithEvents lblJ1_Entry_6 As System.Windows.Forms.Label
    Friend WithEvents lblJ1_Entry_7 As System.Windows.Forms.Label
    Friend WithEvents lblJ1_Entry_8 As System.Windows.Forms.Label
    Friend WithEvents txtJ1_Entry_WebSite As System.Windows.Forms.TextBox
    Friend WithEvents lblJ1_Entry_9 As System.Windows.Forms.Label
    Friend WithEvents txtJ1_Entry_Contact_Name As System.Windows.Forms.TextBox
    Friend WithEvents lblJ1_Entry_10 As System.Windows.Forms.Label
    Friend WithEvents btnJ1_Entry_Submit As System.Windows.Forms.Button
    Friend WithEvents lnklblJ1_Entry_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtJ1_Entry_Zip_Code As System.Windows.Forms.TextBox
    Friend WithEvents txtJ1_Entry_Phone As System.Windows.Forms.TextBox
    Friend WithEvents txtJ1_Entry_Fax As System.Windows.Forms.TextBox
    Friend WithEvents txtJ1_Entry_Disclaimer As System.Windows.Forms.TextBox
    Friend WithEvents lblJ1_Entry_12 As System.Windows.Forms.Label
    Friend WithEvents txtJ1_Entry_InvNbr As System.Windows.Forms.TextBox
    Friend WithEvents lblJ1_Entry_13 As System.Windows.Forms.Label
    Friend WithEvents btnJ1_Entry_Logo As System.Windows.Forms.Button
    Friend WithEvents lblJ1_Entry_14 As System.Windows.Forms.Label
    Friend WithEvents pbJ1_Entry_Logo As System.Windows.Forms.PictureBox
    Friend WithEvents btnJ1_Entry_Remove As System.Windows.Forms.Button
    Friend WithEvents btnJ1_Entry_Disclaimer As System.Windows.Forms.Button
    Friend WithEvents lblJ1_Entry_15 As System.Windows.Forms.Label
    Friend WithEvents lblJ1_Entry_16 As System.Windows.Forms.Label
    Friend WithEvents txtJ1_Entry_TAX_ID As System.Windows.Forms.TextBox
    Friend WithEvents cboxJ1_Entry_Cust_Auth As System.Windows.Forms.CheckBox
    Friend WithEvents txtJ1_Entry_Email As System.Windows.Forms.TextBox
    Friend WithEvents lblJ1_Entry_11 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtJ1_Entry_EstNbr As System.Windows.Forms.TextBox
End Class
