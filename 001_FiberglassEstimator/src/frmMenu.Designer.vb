<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenu))
        Me.lblMenu_Title = New System.Windows.Forms.Label()
        Me.btnMenu_Estimating = New System.Windows.Forms.Button()
        Me.btnMenu_Questionable = New System.Windows.Forms.Button()
        Me.btnMenu_Worksheet = New System.Windows.Forms.Button()
        Me.btnMenu_Boat_Terminology = New System.Windows.Forms.Button()
        Me.btnMenu_Repair = New System.Windows.Forms.Button()
        Me.btnMenu_Paint = New System.Windows.Forms.Button()
        Me.btnMenu_Gel_Coat = New System.Windows.Forms.Button()
        Me.btnMenu_Warranty_WS = New System.Windows.Forms.Button()
        Me.btnMenu_Alum = New System.Windows.Forms.Button()
        Me.btnMenu_Update_MCost = New System.Windows.Forms.Button()
        Me.btnMenu_Company_Profile = New System.Windows.Forms.Button()
        Me.btnMenu_Vinyl_Stripes = New System.Windows.Forms.Button()
        Me.btnMenu_AF_Painting = New System.Windows.Forms.Button()
        Me.btnMenu_Customer_Info = New System.Windows.Forms.Button()
        Me.lblMenu_Heading1 = New System.Windows.Forms.Label()
        Me.lblMenu_Heading3 = New System.Windows.Forms.Label()
        Me.lblMenu_Heading2 = New System.Windows.Forms.Label()
        Me.btnMenu_Misc = New System.Windows.Forms.Button()
        Me.btnMenu_FinalEst = New System.Windows.Forms.Button()
        Me.btnMenu_PrtInfo = New System.Windows.Forms.Button()
        Me.btnMenu_Remove = New System.Windows.Forms.Button()
        Me.btnMenu_CustProfile = New System.Windows.Forms.Button()
        Me.lblMenu_2 = New System.Windows.Forms.Label()
        Me.lblMenu_1 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnMenu_NADA = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblMenu_Title
        '
        Me.lblMenu_Title.AutoSize = True
        Me.lblMenu_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMenu_Title.Location = New System.Drawing.Point(242, 9)
        Me.lblMenu_Title.Name = "lblMenu_Title"
        Me.lblMenu_Title.Size = New System.Drawing.Size(266, 24)
        Me.lblMenu_Title.TabIndex = 0
        Me.lblMenu_Title.Text = "Fiberglass Repair Estimator"
        '
        'btnMenu_Estimating
        '
        Me.btnMenu_Estimating.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMenu_Estimating.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu_Estimating.Location = New System.Drawing.Point(91, 66)
        Me.btnMenu_Estimating.Name = "btnMenu_Estimating"
        Me.btnMenu_Estimating.Size = New System.Drawing.Size(115, 34)
        Me.btnMenu_Estimating.TabIndex = 0
        Me.btnMenu_Estimating.Text = "Estimating"
        Me.btnMenu_Estimating.UseVisualStyleBackColor = False
        '
        'btnMenu_Questionable
        '
        Me.btnMenu_Questionable.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMenu_Questionable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu_Questionable.Location = New System.Drawing.Point(91, 120)
        Me.btnMenu_Questionable.Name = "btnMenu_Questionable"
        Me.btnMenu_Questionable.Size = New System.Drawing.Size(115, 45)
        Me.btnMenu_Questionable.TabIndex = 1
        Me.btnMenu_Questionable.Text = "Questionable Insurance Claims"
        Me.btnMenu_Questionable.UseVisualStyleBackColor = False
        '
        'btnMenu_Worksheet
        '
        Me.btnMenu_Worksheet.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMenu_Worksheet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu_Worksheet.Location = New System.Drawing.Point(91, 388)
        Me.btnMenu_Worksheet.Name = "btnMenu_Worksheet"
        Me.btnMenu_Worksheet.Size = New System.Drawing.Size(115, 34)
        Me.btnMenu_Worksheet.TabIndex = 4
        Me.btnMenu_Worksheet.Text = "Worksheet pdf"
        Me.btnMenu_Worksheet.UseVisualStyleBackColor = False
        '
        'btnMenu_Boat_Terminology
        '
        Me.btnMenu_Boat_Terminology.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMenu_Boat_Terminology.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu_Boat_Terminology.Location = New System.Drawing.Point(91, 185)
        Me.btnMenu_Boat_Terminology.Name = "btnMenu_Boat_Terminology"
        Me.btnMenu_Boat_Terminology.Size = New System.Drawing.Size(115, 34)
        Me.btnMenu_Boat_Terminology.TabIndex = 2
        Me.btnMenu_Boat_Terminology.Text = "Boat Terminology"
        Me.btnMenu_Boat_Terminology.UseVisualStyleBackColor = False
        '
        'btnMenu_Repair
        '
        Me.btnMenu_Repair.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMenu_Repair.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu_Repair.Location = New System.Drawing.Point(535, 66)
        Me.btnMenu_Repair.Name = "btnMenu_Repair"
        Me.btnMenu_Repair.Size = New System.Drawing.Size(115, 45)
        Me.btnMenu_Repair.TabIndex = 11
        Me.btnMenu_Repair.Text = "Repair"
        Me.btnMenu_Repair.UseVisualStyleBackColor = False
        '
        'btnMenu_Paint
        '
        Me.btnMenu_Paint.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMenu_Paint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu_Paint.Location = New System.Drawing.Point(535, 138)
        Me.btnMenu_Paint.Name = "btnMenu_Paint"
        Me.btnMenu_Paint.Size = New System.Drawing.Size(115, 45)
        Me.btnMenu_Paint.TabIndex = 12
        Me.btnMenu_Paint.Text = "Paint"
        Me.btnMenu_Paint.UseVisualStyleBackColor = False
        '
        'btnMenu_Gel_Coat
        '
        Me.btnMenu_Gel_Coat.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMenu_Gel_Coat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu_Gel_Coat.Location = New System.Drawing.Point(535, 210)
        Me.btnMenu_Gel_Coat.Name = "btnMenu_Gel_Coat"
        Me.btnMenu_Gel_Coat.Size = New System.Drawing.Size(115, 45)
        Me.btnMenu_Gel_Coat.TabIndex = 13
        Me.btnMenu_Gel_Coat.Text = "Gel Coating"
        Me.btnMenu_Gel_Coat.UseVisualStyleBackColor = False
        '
        'btnMenu_Warranty_WS
        '
        Me.btnMenu_Warranty_WS.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMenu_Warranty_WS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu_Warranty_WS.Location = New System.Drawing.Point(91, 445)
        Me.btnMenu_Warranty_WS.Name = "btnMenu_Warranty_WS"
        Me.btnMenu_Warranty_WS.Size = New System.Drawing.Size(126, 45)
        Me.btnMenu_Warranty_WS.TabIndex = 5
        Me.btnMenu_Warranty_WS.Text = "Warranty/Insurance Estimate pdf"
        Me.btnMenu_Warranty_WS.UseVisualStyleBackColor = False
        '
        'btnMenu_Alum
        '
        Me.btnMenu_Alum.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMenu_Alum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu_Alum.Location = New System.Drawing.Point(535, 282)
        Me.btnMenu_Alum.Name = "btnMenu_Alum"
        Me.btnMenu_Alum.Size = New System.Drawing.Size(115, 45)
        Me.btnMenu_Alum.TabIndex = 14
        Me.btnMenu_Alum.Text = "Aluminum /" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sheetmetal"
        Me.btnMenu_Alum.UseVisualStyleBackColor = False
        '
        'btnMenu_Update_MCost
        '
        Me.btnMenu_Update_MCost.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMenu_Update_MCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu_Update_MCost.Location = New System.Drawing.Point(318, 138)
        Me.btnMenu_Update_MCost.Name = "btnMenu_Update_MCost"
        Me.btnMenu_Update_MCost.Size = New System.Drawing.Size(115, 45)
        Me.btnMenu_Update_MCost.TabIndex = 8
        Me.btnMenu_Update_MCost.Text = "Update Cost Settings"
        Me.btnMenu_Update_MCost.UseVisualStyleBackColor = False
        '
        'btnMenu_Company_Profile
        '
        Me.btnMenu_Company_Profile.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMenu_Company_Profile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu_Company_Profile.Location = New System.Drawing.Point(318, 66)
        Me.btnMenu_Company_Profile.Name = "btnMenu_Company_Profile"
        Me.btnMenu_Company_Profile.Size = New System.Drawing.Size(115, 45)
        Me.btnMenu_Company_Profile.TabIndex = 7
        Me.btnMenu_Company_Profile.Text = "Update Company Profile"
        Me.btnMenu_Company_Profile.UseVisualStyleBackColor = False
        '
        'btnMenu_Vinyl_Stripes
        '
        Me.btnMenu_Vinyl_Stripes.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMenu_Vinyl_Stripes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu_Vinyl_Stripes.Location = New System.Drawing.Point(535, 354)
        Me.btnMenu_Vinyl_Stripes.Name = "btnMenu_Vinyl_Stripes"
        Me.btnMenu_Vinyl_Stripes.Size = New System.Drawing.Size(115, 45)
        Me.btnMenu_Vinyl_Stripes.TabIndex = 16
        Me.btnMenu_Vinyl_Stripes.Text = "Vinyl Stripes"
        Me.btnMenu_Vinyl_Stripes.UseVisualStyleBackColor = False
        '
        'btnMenu_AF_Painting
        '
        Me.btnMenu_AF_Painting.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMenu_AF_Painting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu_AF_Painting.Location = New System.Drawing.Point(535, 498)
        Me.btnMenu_AF_Painting.Name = "btnMenu_AF_Painting"
        Me.btnMenu_AF_Painting.Size = New System.Drawing.Size(115, 45)
        Me.btnMenu_AF_Painting.TabIndex = 18
        Me.btnMenu_AF_Painting.Text = "Antifouling Painting"
        Me.btnMenu_AF_Painting.UseVisualStyleBackColor = False
        '
        'btnMenu_Customer_Info
        '
        Me.btnMenu_Customer_Info.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMenu_Customer_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu_Customer_Info.Location = New System.Drawing.Point(318, 282)
        Me.btnMenu_Customer_Info.Name = "btnMenu_Customer_Info"
        Me.btnMenu_Customer_Info.Size = New System.Drawing.Size(115, 45)
        Me.btnMenu_Customer_Info.TabIndex = 9
        Me.btnMenu_Customer_Info.Text = "Estimate Info"
        Me.btnMenu_Customer_Info.UseVisualStyleBackColor = False
        '
        'lblMenu_Heading1
        '
        Me.lblMenu_Heading1.AutoSize = True
        Me.lblMenu_Heading1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMenu_Heading1.Location = New System.Drawing.Point(106, 45)
        Me.lblMenu_Heading1.Name = "lblMenu_Heading1"
        Me.lblMenu_Heading1.Size = New System.Drawing.Size(85, 18)
        Me.lblMenu_Heading1.TabIndex = 16
        Me.lblMenu_Heading1.Text = "Reference"
        '
        'lblMenu_Heading3
        '
        Me.lblMenu_Heading3.AutoSize = True
        Me.lblMenu_Heading3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMenu_Heading3.Location = New System.Drawing.Point(547, 45)
        Me.lblMenu_Heading3.Name = "lblMenu_Heading3"
        Me.lblMenu_Heading3.Size = New System.Drawing.Size(87, 18)
        Me.lblMenu_Heading3.TabIndex = 17
        Me.lblMenu_Heading3.Text = "Estimating"
        '
        'lblMenu_Heading2
        '
        Me.lblMenu_Heading2.AutoSize = True
        Me.lblMenu_Heading2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMenu_Heading2.Location = New System.Drawing.Point(278, 45)
        Me.lblMenu_Heading2.Name = "lblMenu_Heading2"
        Me.lblMenu_Heading2.Size = New System.Drawing.Size(191, 18)
        Me.lblMenu_Heading2.TabIndex = 18
        Me.lblMenu_Heading2.Text = "Company/Customer Info"
        '
        'btnMenu_Misc
        '
        Me.btnMenu_Misc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMenu_Misc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu_Misc.Location = New System.Drawing.Point(535, 426)
        Me.btnMenu_Misc.Name = "btnMenu_Misc"
        Me.btnMenu_Misc.Size = New System.Drawing.Size(115, 45)
        Me.btnMenu_Misc.TabIndex = 17
        Me.btnMenu_Misc.Text = "Hardware" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "/Mechanical"
        Me.btnMenu_Misc.UseVisualStyleBackColor = False
        '
        'btnMenu_FinalEst
        '
        Me.btnMenu_FinalEst.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMenu_FinalEst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu_FinalEst.Location = New System.Drawing.Point(91, 510)
        Me.btnMenu_FinalEst.Name = "btnMenu_FinalEst"
        Me.btnMenu_FinalEst.Size = New System.Drawing.Size(115, 34)
        Me.btnMenu_FinalEst.TabIndex = 6
        Me.btnMenu_FinalEst.Text = "Estimate pdf"
        Me.btnMenu_FinalEst.UseVisualStyleBackColor = False
        '
        'btnMenu_PrtInfo
        '
        Me.btnMenu_PrtInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMenu_PrtInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu_PrtInfo.Location = New System.Drawing.Point(91, 240)
        Me.btnMenu_PrtInfo.Name = "btnMenu_PrtInfo"
        Me.btnMenu_PrtInfo.Size = New System.Drawing.Size(115, 45)
        Me.btnMenu_PrtInfo.TabIndex = 10
        Me.btnMenu_PrtInfo.Text = "Print Info Sheets"
        Me.btnMenu_PrtInfo.UseVisualStyleBackColor = False
        '
        'btnMenu_Remove
        '
        Me.btnMenu_Remove.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMenu_Remove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu_Remove.Location = New System.Drawing.Point(91, 334)
        Me.btnMenu_Remove.Name = "btnMenu_Remove"
        Me.btnMenu_Remove.Size = New System.Drawing.Size(115, 34)
        Me.btnMenu_Remove.TabIndex = 3
        Me.btnMenu_Remove.Text = "Edit Estimate"
        Me.btnMenu_Remove.UseVisualStyleBackColor = False
        '
        'btnMenu_CustProfile
        '
        Me.btnMenu_CustProfile.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMenu_CustProfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu_CustProfile.Location = New System.Drawing.Point(318, 210)
        Me.btnMenu_CustProfile.Name = "btnMenu_CustProfile"
        Me.btnMenu_CustProfile.Size = New System.Drawing.Size(115, 45)
        Me.btnMenu_CustProfile.TabIndex = 19
        Me.btnMenu_CustProfile.Text = "Update Customer Profiles"
        Me.btnMenu_CustProfile.UseVisualStyleBackColor = False
        '
        'lblMenu_2
        '
        Me.lblMenu_2.AutoSize = True
        Me.lblMenu_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMenu_2.Location = New System.Drawing.Point(12, 572)
        Me.lblMenu_2.Name = "lblMenu_2"
        Me.lblMenu_2.Size = New System.Drawing.Size(480, 60)
        Me.lblMenu_2.TabIndex = 20
        Me.lblMenu_2.Text = resources.GetString("lblMenu_2.Text")
        '
        'lblMenu_1
        '
        Me.lblMenu_1.AutoSize = True
        Me.lblMenu_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMenu_1.Location = New System.Drawing.Point(236, 456)
        Me.lblMenu_1.Name = "lblMenu_1"
        Me.lblMenu_1.Size = New System.Drawing.Size(179, 15)
        Me.lblMenu_1.TabIndex = 21
        Me.lblMenu_1.Text = "pdf requires Adobe Reader"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(265, 572)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 15)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Exact Measurements,"
        '
        'btnMenu_NADA
        '
        Me.btnMenu_NADA.BackColor = System.Drawing.Color.Navy
        Me.btnMenu_NADA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMenu_NADA.ForeColor = System.Drawing.Color.White
        Me.btnMenu_NADA.Location = New System.Drawing.Point(281, 512)
        Me.btnMenu_NADA.Name = "btnMenu_NADA"
        Me.btnMenu_NADA.Size = New System.Drawing.Size(172, 46)
        Me.btnMenu_NADA.TabIndex = 23
        Me.btnMenu_NADA.Text = "Check Value" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Internet Required)"
        Me.btnMenu_NADA.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(236, 419)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(197, 30)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "pdf format last opened will be" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "pdf saved or e" & _
            "mailed"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnMenu_NADA)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblMenu_1)
        Me.Controls.Add(Me.lblMenu_2)
        Me.Controls.Add(Me.btnMenu_CustProfile)
        Me.Controls.Add(Me.btnMenu_Remove)
        Me.Controls.Add(Me.btnMenu_PrtInfo)
        Me.Controls.Add(Me.btnMenu_FinalEst)
        Me.Controls.Add(Me.btnMenu_Misc)
        Me.Controls.Add(Me.lblMenu_Heading2)
        Me.Controls.Add(Me.lblMenu_Heading3)
        Me.Controls.Add(Me.lblMenu_Heading1)
        Me.Controls.Add(Me.btnMenu_Customer_Info)
        Me.Controls.Add(Me.btnMenu_AF_Painting)
        Me.Controls.Add(Me.btnMenu_Vinyl_Stripes)
        Me.Controls.Add(Me.btnMenu_Company_Profile)
        Me.Controls.Add(Me.btnMenu_Update_MCost)
        Me.Controls.Add(Me.btnMenu_Alum)
        Me.Controls.Add(Me.btnMenu_Warranty_WS)
        Me.Controls.Add(Me.btnMenu_Gel_Coat)
        Me.Controls.Add(Me.btnMenu_Paint)
        Me.Controls.Add(Me.btnMenu_Repair)
        Me.Controls.Add(Me.btnMenu_Boat_Terminology)
        Me.Controls.Add(Me.btnMenu_Worksheet)
        Me.Controls.Add(Me.btnMenu_Questionable)
        Me.Controls.Add(Me.btnMenu_Estimating)
        Me.Controls.Add(Me.lblMenu_Title)
        Me.Name = "frmMenu"
        Me.Text = "Menu"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMenu_Title As System.Windows.Forms.Label
    Friend WithEvents btnMenu_Estimating As System.Windows.Forms.Button
    Friend WithEvents btnMenu_Questionable As System.Windows.Forms.Button
    Friend WithEvents btnMenu_Worksheet As System.Windows.Forms.Button
    Friend WithEvents btnMenu_Boat_Terminology As System.Windows.Forms.Button
    Friend WithEvents btnMenu_Repair As System.Windows.Forms.Button
    Friend WithEvents btnMenu_Paint As System.Windows.Forms.Button
    Friend WithEvents btnMenu_Gel_Coat As System.Windows.Forms.Button
    Friend WithEvents btnMenu_Warranty_WS As System.Windows.Forms.Button
    Friend WithEvents btnMenu_Alum As System.Windows.Forms.Button
    Friend WithEvents btnMenu_Update_MCost As System.Windows.Forms.Button
    Friend WithEvents btnMenu_Company_Profile As System.Windows.Forms.Button
    Friend WithEvents btnMenu_Vinyl_Stripes As System.Windows.Forms.Button
    Friend WithEvents btnMenu_AF_Painting As System.Windows.Forms.Button
    Friend WithEvents btnMenu_Customer_Info As System.Windows.Forms.Button
    Friend WithEvents lblMenu_Heading1 As System.Windows.Forms.Label
    Friend WithEvents lblMenu_Heading3 As System.Windows.Forms.Label
    Friend WithEvents lblMenu_Heading2 As System.Windows.Forms.Label
    Friend WithEvents btnMenu_Misc As System.Windows.Forms.Button
    Friend WithEvents btnMenu_FinalEst As System.Windows.Forms.Button
    Friend WithEvents btnMenu_PrtInfo As System.Windows.Forms.Button
    Friend WithEvents btnMenu_Remove As System.Windows.Forms.Button
    Friend WithEvents btnMenu_CustProfile As System.Windows.Forms.Button
    Friend WithEvents lblMenu_2 As System.Windows.Forms.Label
    Friend WithEvents lblMenu_1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnMenu_NADA As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
