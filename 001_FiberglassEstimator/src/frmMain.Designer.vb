<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lblMain_Title = New System.Windows.Forms.Label
        Me.lblMain_Copyright = New System.Windows.Forms.Label
        Me.btnMain_Open = New System.Windows.Forms.Button
        Me.btnMain_New = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lblMain_3 = New System.Windows.Forms.Label
        Me.btnMain_Open_Invoice = New System.Windows.Forms.Button
        Me.btnMain_Open_Final = New System.Windows.Forms.Button
        Me.btnMain_Cust_Prof = New System.Windows.Forms.Button
        Me.btnMain_Repair_Fac = New System.Windows.Forms.Button
        Me.lblMain_1 = New System.Windows.Forms.Label
        Me.btnMain_Open_Estimate2 = New System.Windows.Forms.Button
        Me.lblMessage = New System.Windows.Forms.Label
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMain_Title
        '
        Me.lblMain_Title.AutoSize = True
        Me.lblMain_Title.Font = New System.Drawing.Font("Times New Roman", 36.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMain_Title.Location = New System.Drawing.Point(87, 80)
        Me.lblMain_Title.Name = "lblMain_Title"
        Me.lblMain_Title.Size = New System.Drawing.Size(584, 54)
        Me.lblMain_Title.TabIndex = 3
        Me.lblMain_Title.Text = "Fiberglass Repair Estimator"
        '
        'lblMain_Copyright
        '
        Me.lblMain_Copyright.AutoSize = True
        Me.lblMain_Copyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMain_Copyright.Location = New System.Drawing.Point(216, 575)
        Me.lblMain_Copyright.Name = "lblMain_Copyright"
        Me.lblMain_Copyright.Size = New System.Drawing.Size(499, 20)
        Me.lblMain_Copyright.TabIndex = 5
        Me.lblMain_Copyright.Text = "Copyright (C) Harbor Crest Works LLC 2006-2017"
        '
        'btnMain_Open
        '
        Me.btnMain_Open.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnMain_Open.Location = New System.Drawing.Point(272, 445)
        Me.btnMain_Open.Name = "btnMain_Open"
        Me.btnMain_Open.Size = New System.Drawing.Size(91, 54)
        Me.btnMain_Open.TabIndex = 0
        Me.btnMain_Open.Text = "Open Estimate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "by file name"
        Me.btnMain_Open.UseVisualStyleBackColor = False
        '
        'btnMain_New
        '
        Me.btnMain_New.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMain_New.Location = New System.Drawing.Point(272, 505)
        Me.btnMain_New.Name = "btnMain_New"
        Me.btnMain_New.Size = New System.Drawing.Size(91, 54)
        Me.btnMain_New.TabIndex = 4
        Me.btnMain_New.Text = "Start a New" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Estimate"
        Me.btnMain_New.UseVisualStyleBackColor = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.FRE_JSA
        Me.PictureBox4.Location = New System.Drawing.Point(404, 175)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(300, 188)
        Me.PictureBox4.TabIndex = 9
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.FRE_JSB
        Me.PictureBox3.Location = New System.Drawing.Point(36, 162)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(300, 201)
        Me.PictureBox3.TabIndex = 8
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.Globe_spin
        Me.PictureBox2.Location = New System.Drawing.Point(36, 459)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(174, 171)
        Me.PictureBox2.TabIndex = 7
        Me.PictureBox2.TabStop = False
        '
        'lblMain_3
        '
        Me.lblMain_3.AutoSize = True
        Me.lblMain_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMain_3.ForeColor = System.Drawing.Color.Red
        Me.lblMain_3.Location = New System.Drawing.Point(0, 393)
        Me.lblMain_3.Name = "lblMain_3"
        Me.lblMain_3.Size = New System.Drawing.Size(751, 31)
        Me.lblMain_3.TabIndex = 10
        Me.lblMain_3.Text = "Designed for Boat, RV and Heavy Truck repair estimates"
        '
        'btnMain_Open_Invoice
        '
        Me.btnMain_Open_Invoice.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMain_Open_Invoice.Location = New System.Drawing.Point(484, 445)
        Me.btnMain_Open_Invoice.Name = "btnMain_Open_Invoice"
        Me.btnMain_Open_Invoice.Size = New System.Drawing.Size(91, 54)
        Me.btnMain_Open_Invoice.TabIndex = 2
        Me.btnMain_Open_Invoice.Text = "Open Estimate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "by Invoice #"
        Me.btnMain_Open_Invoice.UseVisualStyleBackColor = False
        '
        'btnMain_Open_Final
        '
        Me.btnMain_Open_Final.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMain_Open_Final.Location = New System.Drawing.Point(378, 445)
        Me.btnMain_Open_Final.Name = "btnMain_Open_Final"
        Me.btnMain_Open_Final.Size = New System.Drawing.Size(91, 54)
        Me.btnMain_Open_Final.TabIndex = 1
        Me.btnMain_Open_Final.Text = "Open Finalized" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Estimates"
        Me.btnMain_Open_Final.UseVisualStyleBackColor = False
        '
        'btnMain_Cust_Prof
        '
        Me.btnMain_Cust_Prof.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnMain_Cust_Prof.Location = New System.Drawing.Point(378, 505)
        Me.btnMain_Cust_Prof.Name = "btnMain_Cust_Prof"
        Me.btnMain_Cust_Prof.Size = New System.Drawing.Size(91, 54)
        Me.btnMain_Cust_Prof.TabIndex = 5
        Me.btnMain_Cust_Prof.Text = "View Customer Profiles"
        Me.btnMain_Cust_Prof.UseVisualStyleBackColor = False
        '
        'btnMain_Repair_Fac
        '
        Me.btnMain_Repair_Fac.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMain_Repair_Fac.Location = New System.Drawing.Point(484, 505)
        Me.btnMain_Repair_Fac.Name = "btnMain_Repair_Fac"
        Me.btnMain_Repair_Fac.Size = New System.Drawing.Size(91, 54)
        Me.btnMain_Repair_Fac.TabIndex = 6
        Me.btnMain_Repair_Fac.Text = "View Repair Facility Profiles"
        Me.btnMain_Repair_Fac.UseVisualStyleBackColor = False
        '
        'lblMain_1
        '
        Me.lblMain_1.AutoSize = True
        Me.lblMain_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMain_1.ForeColor = System.Drawing.Color.Blue
        Me.lblMain_1.Location = New System.Drawing.Point(205, 39)
        Me.lblMain_1.Name = "lblMain_1"
        Me.lblMain_1.Size = New System.Drawing.Size(326, 25)
        Me.lblMain_1.TabIndex = 14
        Me.lblMain_1.Text = "Special lines estimating software"
        '
        'btnMain_Open_Estimate2
        '
        Me.btnMain_Open_Estimate2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnMain_Open_Estimate2.Location = New System.Drawing.Point(590, 445)
        Me.btnMain_Open_Estimate2.Name = "btnMain_Open_Estimate2"
        Me.btnMain_Open_Estimate2.Size = New System.Drawing.Size(91, 54)
        Me.btnMain_Open_Estimate2.TabIndex = 3
        Me.btnMain_Open_Estimate2.Text = "Open Estimate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "by Estimate #"
        Me.btnMain_Open_Estimate2.UseVisualStyleBackColor = False
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Location = New System.Drawing.Point(294, 611)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(0, 13)
        Me.lblMessage.TabIndex = 15
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 642)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.btnMain_Open_Estimate2)
        Me.Controls.Add(Me.lblMain_1)
        Me.Controls.Add(Me.btnMain_Repair_Fac)
        Me.Controls.Add(Me.btnMain_Cust_Prof)
        Me.Controls.Add(Me.btnMain_Open_Final)
        Me.Controls.Add(Me.btnMain_Open_Invoice)
        Me.Controls.Add(Me.lblMain_3)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.btnMain_New)
        Me.Controls.Add(Me.btnMain_Open)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lblMain_Copyright)
        Me.Controls.Add(Me.lblMain_Title)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.Text = "Main"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMain_Title As System.Windows.Forms.Label
    Friend WithEvents lblMain_Copyright As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnMain_Open As System.Windows.Forms.Button
    Friend WithEvents btnMain_New As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents lblMain_3 As System.Windows.Forms.Label
    Friend WithEvents btnMain_Open_Invoice As System.Windows.Forms.Button
    Friend WithEvents btnMain_Open_Final As System.Windows.Forms.Button
    Friend WithEvents btnMain_Cust_Prof As System.Windows.Forms.Button
    Friend WithEvents btnMain_Repair_Fac As System.Windows.Forms.Button
    Friend WithEvents lblMain_1 As System.Windows.Forms.Label
    Friend WithEvents btnMain_Open_Estimate2 As System.Windows.Forms.Button
    Friend WithEvents lblMessage As System.Windows.Forms.Label

End Class
