<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgE2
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.txtE2_Insurance_Co = New System.Windows.Forms.TextBox()
        Me.lblE2_1 = New System.Windows.Forms.Label()
        Me.txtE2_DateOfLoss = New System.Windows.Forms.TextBox()
        Me.lblE2_4 = New System.Windows.Forms.Label()
        Me.txtE2_ClaimNum = New System.Windows.Forms.TextBox()
        Me.lblE2_3 = New System.Windows.Forms.Label()
        Me.txtE2_Policy = New System.Windows.Forms.TextBox()
        Me.lblE2_2 = New System.Windows.Forms.Label()
        Me.txtE2_TypeOfLoss = New System.Windows.Forms.TextBox()
        Me.lblE2_5 = New System.Windows.Forms.Label()
        Me.txtE2_ClaimRep = New System.Windows.Forms.TextBox()
        Me.lblE2_6 = New System.Windows.Forms.Label()
        Me.txtE2_CR_Phone = New System.Windows.Forms.TextBox()
        Me.lblE2_7 = New System.Windows.Forms.Label()
        Me.txtE2_CR_Fax = New System.Windows.Forms.TextBox()
        Me.lblE2_8 = New System.Windows.Forms.Label()
        Me.txtE2_CR_Email = New System.Windows.Forms.TextBox()
        Me.lblE2_9 = New System.Windows.Forms.Label()
        Me.txtE2_FileNbr = New System.Windows.Forms.TextBox()
        Me.lblE2_10 = New System.Windows.Forms.Label()
        Me.txtE2_A_Email = New System.Windows.Forms.TextBox()
        Me.lblE2_16 = New System.Windows.Forms.Label()
        Me.txtE2_A_Fax = New System.Windows.Forms.TextBox()
        Me.lblE2_15 = New System.Windows.Forms.Label()
        Me.txtE2_A_Phone = New System.Windows.Forms.TextBox()
        Me.lblE2_14 = New System.Windows.Forms.Label()
        Me.txtE2_Agent = New System.Windows.Forms.TextBox()
        Me.lblE2_11 = New System.Windows.Forms.Label()
        Me.lblE2_13 = New System.Windows.Forms.Label()
        Me.lblE2_12 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(604, 506)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 10
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'txtE2_Insurance_Co
        '
        Me.txtE2_Insurance_Co.BackColor = System.Drawing.Color.White
        Me.txtE2_Insurance_Co.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE2_Insurance_Co.Location = New System.Drawing.Point(152, 34)
        Me.txtE2_Insurance_Co.MaxLength = 45
        Me.txtE2_Insurance_Co.Name = "txtE2_Insurance_Co"
        Me.txtE2_Insurance_Co.Size = New System.Drawing.Size(339, 21)
        Me.txtE2_Insurance_Co.TabIndex = 0
        '
        'lblE2_1
        '
        Me.lblE2_1.AutoSize = True
        Me.lblE2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE2_1.Location = New System.Drawing.Point(76, 37)
        Me.lblE2_1.Name = "lblE2_1"
        Me.lblE2_1.Size = New System.Drawing.Size(59, 15)
        Me.lblE2_1.TabIndex = 97
        Me.lblE2_1.Text = "Company"
        '
        'txtE2_DateOfLoss
        '
        Me.txtE2_DateOfLoss.BackColor = System.Drawing.Color.White
        Me.txtE2_DateOfLoss.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE2_DateOfLoss.Location = New System.Drawing.Point(152, 157)
        Me.txtE2_DateOfLoss.MaxLength = 10
        Me.txtE2_DateOfLoss.Name = "txtE2_DateOfLoss"
        Me.txtE2_DateOfLoss.Size = New System.Drawing.Size(118, 21)
        Me.txtE2_DateOfLoss.TabIndex = 3
        '
        'lblE2_4
        '
        Me.lblE2_4.AutoSize = True
        Me.lblE2_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE2_4.Location = New System.Drawing.Point(60, 160)
        Me.lblE2_4.Name = "lblE2_4"
        Me.lblE2_4.Size = New System.Drawing.Size(75, 15)
        Me.lblE2_4.TabIndex = 96
        Me.lblE2_4.Text = "Date of Loss"
        '
        'txtE2_ClaimNum
        '
        Me.txtE2_ClaimNum.BackColor = System.Drawing.Color.White
        Me.txtE2_ClaimNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE2_ClaimNum.Location = New System.Drawing.Point(152, 116)
        Me.txtE2_ClaimNum.MaxLength = 30
        Me.txtE2_ClaimNum.Name = "txtE2_ClaimNum"
        Me.txtE2_ClaimNum.Size = New System.Drawing.Size(244, 21)
        Me.txtE2_ClaimNum.TabIndex = 2
        '
        'lblE2_3
        '
        Me.lblE2_3.AutoSize = True
        Me.lblE2_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE2_3.Location = New System.Drawing.Point(86, 119)
        Me.lblE2_3.Name = "lblE2_3"
        Me.lblE2_3.Size = New System.Drawing.Size(49, 15)
        Me.lblE2_3.TabIndex = 95
        Me.lblE2_3.Text = "Claim #"
        '
        'txtE2_Policy
        '
        Me.txtE2_Policy.BackColor = System.Drawing.Color.White
        Me.txtE2_Policy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE2_Policy.Location = New System.Drawing.Point(152, 75)
        Me.txtE2_Policy.MaxLength = 30
        Me.txtE2_Policy.Name = "txtE2_Policy"
        Me.txtE2_Policy.Size = New System.Drawing.Size(244, 21)
        Me.txtE2_Policy.TabIndex = 1
        '
        'lblE2_2
        '
        Me.lblE2_2.AutoSize = True
        Me.lblE2_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE2_2.Location = New System.Drawing.Point(86, 78)
        Me.lblE2_2.Name = "lblE2_2"
        Me.lblE2_2.Size = New System.Drawing.Size(49, 15)
        Me.lblE2_2.TabIndex = 94
        Me.lblE2_2.Text = "Policy #"
        '
        'txtE2_TypeOfLoss
        '
        Me.txtE2_TypeOfLoss.BackColor = System.Drawing.Color.White
        Me.txtE2_TypeOfLoss.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE2_TypeOfLoss.Location = New System.Drawing.Point(152, 198)
        Me.txtE2_TypeOfLoss.MaxLength = 20
        Me.txtE2_TypeOfLoss.Name = "txtE2_TypeOfLoss"
        Me.txtE2_TypeOfLoss.Size = New System.Drawing.Size(175, 21)
        Me.txtE2_TypeOfLoss.TabIndex = 4
        '
        'lblE2_5
        '
        Me.lblE2_5.AutoSize = True
        Me.lblE2_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE2_5.Location = New System.Drawing.Point(60, 201)
        Me.lblE2_5.Name = "lblE2_5"
        Me.lblE2_5.Size = New System.Drawing.Size(75, 15)
        Me.lblE2_5.TabIndex = 99
        Me.lblE2_5.Text = "Type of Loss"
        '
        'txtE2_ClaimRep
        '
        Me.txtE2_ClaimRep.BackColor = System.Drawing.Color.White
        Me.txtE2_ClaimRep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE2_ClaimRep.Location = New System.Drawing.Point(441, 320)
        Me.txtE2_ClaimRep.MaxLength = 30
        Me.txtE2_ClaimRep.Name = "txtE2_ClaimRep"
        Me.txtE2_ClaimRep.Size = New System.Drawing.Size(230, 21)
        Me.txtE2_ClaimRep.TabIndex = 10
        '
        'lblE2_6
        '
        Me.lblE2_6.AutoSize = True
        Me.lblE2_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE2_6.Location = New System.Drawing.Point(491, 280)
        Me.lblE2_6.Name = "lblE2_6"
        Me.lblE2_6.Size = New System.Drawing.Size(124, 15)
        Me.lblE2_6.TabIndex = 101
        Me.lblE2_6.Text = "Claim Representative"
        '
        'txtE2_CR_Phone
        '
        Me.txtE2_CR_Phone.BackColor = System.Drawing.Color.White
        Me.txtE2_CR_Phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE2_CR_Phone.Location = New System.Drawing.Point(441, 361)
        Me.txtE2_CR_Phone.MaxLength = 30
        Me.txtE2_CR_Phone.Name = "txtE2_CR_Phone"
        Me.txtE2_CR_Phone.Size = New System.Drawing.Size(230, 21)
        Me.txtE2_CR_Phone.TabIndex = 11
        '
        'lblE2_7
        '
        Me.lblE2_7.AutoSize = True
        Me.lblE2_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE2_7.Location = New System.Drawing.Point(381, 364)
        Me.lblE2_7.Name = "lblE2_7"
        Me.lblE2_7.Size = New System.Drawing.Size(43, 15)
        Me.lblE2_7.TabIndex = 103
        Me.lblE2_7.Text = "Phone"
        '
        'txtE2_CR_Fax
        '
        Me.txtE2_CR_Fax.BackColor = System.Drawing.Color.White
        Me.txtE2_CR_Fax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE2_CR_Fax.Location = New System.Drawing.Point(441, 402)
        Me.txtE2_CR_Fax.MaxLength = 20
        Me.txtE2_CR_Fax.Name = "txtE2_CR_Fax"
        Me.txtE2_CR_Fax.Size = New System.Drawing.Size(175, 21)
        Me.txtE2_CR_Fax.TabIndex = 12
        '
        'lblE2_8
        '
        Me.lblE2_8.AutoSize = True
        Me.lblE2_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE2_8.Location = New System.Drawing.Point(397, 405)
        Me.lblE2_8.Name = "lblE2_8"
        Me.lblE2_8.Size = New System.Drawing.Size(27, 15)
        Me.lblE2_8.TabIndex = 105
        Me.lblE2_8.Text = "Fax"
        '
        'txtE2_CR_Email
        '
        Me.txtE2_CR_Email.BackColor = System.Drawing.Color.White
        Me.txtE2_CR_Email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE2_CR_Email.Location = New System.Drawing.Point(441, 443)
        Me.txtE2_CR_Email.MaxLength = 40
        Me.txtE2_CR_Email.Name = "txtE2_CR_Email"
        Me.txtE2_CR_Email.Size = New System.Drawing.Size(282, 21)
        Me.txtE2_CR_Email.TabIndex = 13
        '
        'lblE2_9
        '
        Me.lblE2_9.AutoSize = True
        Me.lblE2_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE2_9.Location = New System.Drawing.Point(385, 446)
        Me.lblE2_9.Name = "lblE2_9"
        Me.lblE2_9.Size = New System.Drawing.Size(39, 15)
        Me.lblE2_9.TabIndex = 107
        Me.lblE2_9.Text = "Email"
        '
        'txtE2_FileNbr
        '
        Me.txtE2_FileNbr.BackColor = System.Drawing.Color.White
        Me.txtE2_FileNbr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE2_FileNbr.Location = New System.Drawing.Point(152, 239)
        Me.txtE2_FileNbr.MaxLength = 30
        Me.txtE2_FileNbr.Name = "txtE2_FileNbr"
        Me.txtE2_FileNbr.Size = New System.Drawing.Size(244, 21)
        Me.txtE2_FileNbr.TabIndex = 5
        '
        'lblE2_10
        '
        Me.lblE2_10.AutoSize = True
        Me.lblE2_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE2_10.Location = New System.Drawing.Point(98, 242)
        Me.lblE2_10.Name = "lblE2_10"
        Me.lblE2_10.Size = New System.Drawing.Size(37, 15)
        Me.lblE2_10.TabIndex = 109
        Me.lblE2_10.Text = "File #"
        '
        'txtE2_A_Email
        '
        Me.txtE2_A_Email.BackColor = System.Drawing.Color.White
        Me.txtE2_A_Email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE2_A_Email.Location = New System.Drawing.Point(80, 443)
        Me.txtE2_A_Email.MaxLength = 40
        Me.txtE2_A_Email.Name = "txtE2_A_Email"
        Me.txtE2_A_Email.Size = New System.Drawing.Size(282, 21)
        Me.txtE2_A_Email.TabIndex = 9
        '
        'lblE2_16
        '
        Me.lblE2_16.AutoSize = True
        Me.lblE2_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE2_16.Location = New System.Drawing.Point(24, 446)
        Me.lblE2_16.Name = "lblE2_16"
        Me.lblE2_16.Size = New System.Drawing.Size(39, 15)
        Me.lblE2_16.TabIndex = 117
        Me.lblE2_16.Text = "Email"
        '
        'txtE2_A_Fax
        '
        Me.txtE2_A_Fax.BackColor = System.Drawing.Color.White
        Me.txtE2_A_Fax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE2_A_Fax.Location = New System.Drawing.Point(80, 402)
        Me.txtE2_A_Fax.MaxLength = 20
        Me.txtE2_A_Fax.Name = "txtE2_A_Fax"
        Me.txtE2_A_Fax.Size = New System.Drawing.Size(175, 21)
        Me.txtE2_A_Fax.TabIndex = 8
        '
        'lblE2_15
        '
        Me.lblE2_15.AutoSize = True
        Me.lblE2_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE2_15.Location = New System.Drawing.Point(36, 405)
        Me.lblE2_15.Name = "lblE2_15"
        Me.lblE2_15.Size = New System.Drawing.Size(27, 15)
        Me.lblE2_15.TabIndex = 116
        Me.lblE2_15.Text = "Fax"
        '
        'txtE2_A_Phone
        '
        Me.txtE2_A_Phone.BackColor = System.Drawing.Color.White
        Me.txtE2_A_Phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE2_A_Phone.Location = New System.Drawing.Point(80, 361)
        Me.txtE2_A_Phone.MaxLength = 30
        Me.txtE2_A_Phone.Name = "txtE2_A_Phone"
        Me.txtE2_A_Phone.Size = New System.Drawing.Size(230, 21)
        Me.txtE2_A_Phone.TabIndex = 7
        '
        'lblE2_14
        '
        Me.lblE2_14.AutoSize = True
        Me.lblE2_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE2_14.Location = New System.Drawing.Point(20, 364)
        Me.lblE2_14.Name = "lblE2_14"
        Me.lblE2_14.Size = New System.Drawing.Size(43, 15)
        Me.lblE2_14.TabIndex = 115
        Me.lblE2_14.Text = "Phone"
        '
        'txtE2_Agent
        '
        Me.txtE2_Agent.BackColor = System.Drawing.Color.White
        Me.txtE2_Agent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE2_Agent.Location = New System.Drawing.Point(80, 320)
        Me.txtE2_Agent.MaxLength = 30
        Me.txtE2_Agent.Name = "txtE2_Agent"
        Me.txtE2_Agent.Size = New System.Drawing.Size(230, 21)
        Me.txtE2_Agent.TabIndex = 6
        '
        'lblE2_11
        '
        Me.lblE2_11.AutoSize = True
        Me.lblE2_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE2_11.Location = New System.Drawing.Point(164, 280)
        Me.lblE2_11.Name = "lblE2_11"
        Me.lblE2_11.Size = New System.Drawing.Size(38, 15)
        Me.lblE2_11.TabIndex = 114
        Me.lblE2_11.Text = "Agent"
        '
        'lblE2_13
        '
        Me.lblE2_13.AutoSize = True
        Me.lblE2_13.Location = New System.Drawing.Point(389, 325)
        Me.lblE2_13.Name = "lblE2_13"
        Me.lblE2_13.Size = New System.Drawing.Size(35, 13)
        Me.lblE2_13.TabIndex = 118
        Me.lblE2_13.Text = "Name"
        '
        'lblE2_12
        '
        Me.lblE2_12.AutoSize = True
        Me.lblE2_12.Location = New System.Drawing.Point(28, 325)
        Me.lblE2_12.Name = "lblE2_12"
        Me.lblE2_12.Size = New System.Drawing.Size(35, 13)
        Me.lblE2_12.TabIndex = 119
        Me.lblE2_12.Text = "Name"
        '
        'dlgE2
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(762, 547)
        Me.Controls.Add(Me.lblE2_12)
        Me.Controls.Add(Me.lblE2_13)
        Me.Controls.Add(Me.txtE2_A_Email)
        Me.Controls.Add(Me.lblE2_16)
        Me.Controls.Add(Me.txtE2_A_Fax)
        Me.Controls.Add(Me.lblE2_15)
        Me.Controls.Add(Me.txtE2_A_Phone)
        Me.Controls.Add(Me.lblE2_14)
        Me.Controls.Add(Me.txtE2_Agent)
        Me.Controls.Add(Me.lblE2_11)
        Me.Controls.Add(Me.txtE2_FileNbr)
        Me.Controls.Add(Me.lblE2_10)
        Me.Controls.Add(Me.txtE2_CR_Email)
        Me.Controls.Add(Me.lblE2_9)
        Me.Controls.Add(Me.txtE2_CR_Fax)
        Me.Controls.Add(Me.lblE2_8)
        Me.Controls.Add(Me.txtE2_CR_Phone)
        Me.Controls.Add(Me.lblE2_7)
        Me.Controls.Add(Me.txtE2_ClaimRep)
        Me.Controls.Add(Me.lblE2_6)
        Me.Controls.Add(Me.txtE2_TypeOfLoss)
        Me.Controls.Add(Me.lblE2_5)
        Me.Controls.Add(Me.txtE2_Insurance_Co)
        Me.Controls.Add(Me.lblE2_1)
        Me.Controls.Add(Me.txtE2_DateOfLoss)
        Me.Controls.Add(Me.lblE2_4)
        Me.Controls.Add(Me.txtE2_ClaimNum)
        Me.Controls.Add(Me.lblE2_3)
        Me.Controls.Add(Me.txtE2_Policy)
        Me.Controls.Add(Me.lblE2_2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgE2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Insurance Info"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents txtE2_Insurance_Co As System.Windows.Forms.TextBox
    Friend WithEvents lblE2_1 As System.Windows.Forms.Label
    Friend WithEvents txtE2_DateOfLoss As System.Windows.Forms.TextBox
    Friend WithEvents lblE2_4 As System.Windows.Forms.Label
    Friend WithEvents txtE2_ClaimNum As System.Windows.Forms.TextBox
    Friend WithEvents lblE2_3 As System.Windows.Forms.Label
    Friend WithEvents txtE2_Policy As System.Windows.Forms.TextBox
    Friend WithEvents lblE2_2 As System.Windows.Forms.Label
    Friend WithEvents txtE2_TypeOfLoss As System.Windows.Forms.TextBox
    Friend WithEvents lblE2_5 As System.Windows.Forms.Label
    Friend WithEvents txtE2_ClaimRep As System.Windows.Forms.TextBox
    Friend WithEvents lblE2_6 As System.Windows.Forms.Label
    Friend WithEvents txtE2_CR_Phone As System.Windows.Forms.TextBox
    Friend WithEvents lblE2_7 As System.Windows.Forms.Label
    Friend WithEvents txtE2_CR_Fax As System.Windows.Forms.TextBox
    Friend WithEvents lblE2_8 As System.Windows.Forms.Label
    Friend WithEvents txtE2_CR_Email As System.Windows.Forms.TextBox
    Friend WithEvents lblE2_9 As System.Windows.Forms.Label
    Friend WithEvents txtE2_FileNbr As System.Windows.Forms.TextBox
    Friend WithEvents lblE2_10 As System.Windows.Forms.Label
    Friend WithEvents txtE2_A_Email As System.Windows.Forms.TextBox
    Friend WithEvents lblE2_16 As System.Windows.Forms.Label
    Friend WithEvents txtE2_A_Fax As System.Windows.Forms.TextBox
    Friend WithEvents lblE2_15 As System.Windows.Forms.Label
    Friend WithEvents txtE2_A_Phone As System.Windows.Forms.TextBox
    Friend WithEvents lblE2_14 As System.Windows.Forms.Label
    Friend WithEvents txtE2_Agent As System.Windows.Forms.TextBox
    Friend WithEvents lblE2_11 As System.Windows.Forms.Label
    Friend WithEvents lblE2_13 As System.Windows.Forms.Label
    Friend WithEvents lblE2_12 As System.Windows.Forms.Label

End Class
