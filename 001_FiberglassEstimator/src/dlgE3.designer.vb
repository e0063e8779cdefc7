<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgE3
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.lblE3_3 = New System.Windows.Forms.Label
        Me.txtE3_Sublet_Desc = New System.Windows.Forms.TextBox
        Me.txtE3_Misc_Chrg = New System.Windows.Forms.TextBox
        Me.lblE3_8 = New System.Windows.Forms.Label
        Me.lblE3_6 = New System.Windows.Forms.Label
        Me.txtE3_Discount = New System.Windows.Forms.TextBox
        Me.txtE3_Sublet = New System.Windows.Forms.TextBox
        Me.lblE3_2 = New System.Windows.Forms.Label
        Me.lblE3_5 = New System.Windows.Forms.Label
        Me.txtE3_Betterment_Comment = New System.Windows.Forms.TextBox
        Me.txtE3_Betterment = New System.Windows.Forms.TextBox
        Me.lblE3_4 = New System.Windows.Forms.Label
        Me.txtE3_Deductible = New System.Windows.Forms.TextBox
        Me.lblE3_1 = New System.Windows.Forms.Label
        Me.lblE3_7 = New System.Windows.Forms.Label
        Me.txtE3_Discount_Comment = New System.Windows.Forms.TextBox
        Me.lblE3_9 = New System.Windows.Forms.Label
        Me.txtE3_Misc_Chrg_Comment = New System.Windows.Forms.TextBox
        Me.rbE3_1 = New System.Windows.Forms.RadioButton
        Me.rbE3_2 = New System.Windows.Forms.RadioButton
        Me.rbE3_3 = New System.Windows.Forms.RadioButton
        Me.rbE3_4 = New System.Windows.Forms.RadioButton
        Me.rbE3_5 = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(544, 422)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 9
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'lblE3_3
        '
        Me.lblE3_3.AutoSize = True
        Me.lblE3_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE3_3.Location = New System.Drawing.Point(336, 60)
        Me.lblE3_3.Name = "lblE3_3"
        Me.lblE3_3.Size = New System.Drawing.Size(69, 30)
        Me.lblE3_3.TabIndex = 106
        Me.lblE3_3.Text = "Sublet" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Description"
        Me.lblE3_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtE3_Sublet_Desc
        '
        Me.txtE3_Sublet_Desc.BackColor = System.Drawing.Color.White
        Me.txtE3_Sublet_Desc.Location = New System.Drawing.Point(419, 59)
        Me.txtE3_Sublet_Desc.MaxLength = 150
        Me.txtE3_Sublet_Desc.Multiline = True
        Me.txtE3_Sublet_Desc.Name = "txtE3_Sublet_Desc"
        Me.txtE3_Sublet_Desc.Size = New System.Drawing.Size(224, 54)
        Me.txtE3_Sublet_Desc.TabIndex = 2
        '
        'txtE3_Misc_Chrg
        '
        Me.txtE3_Misc_Chrg.BackColor = System.Drawing.Color.White
        Me.txtE3_Misc_Chrg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE3_Misc_Chrg.Location = New System.Drawing.Point(140, 341)
        Me.txtE3_Misc_Chrg.MaxLength = 10
        Me.txtE3_Misc_Chrg.Name = "txtE3_Misc_Chrg"
        Me.txtE3_Misc_Chrg.Size = New System.Drawing.Size(118, 21)
        Me.txtE3_Misc_Chrg.TabIndex = 7
        '
        'lblE3_8
        '
        Me.lblE3_8.AutoSize = True
        Me.lblE3_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE3_8.Location = New System.Drawing.Point(41, 342)
        Me.lblE3_8.Name = "lblE3_8"
        Me.lblE3_8.Size = New System.Drawing.Size(82, 15)
        Me.lblE3_8.TabIndex = 105
        Me.lblE3_8.Text = "Misc Charges"
        '
        'lblE3_6
        '
        Me.lblE3_6.AutoSize = True
        Me.lblE3_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE3_6.Location = New System.Drawing.Point(68, 250)
        Me.lblE3_6.Name = "lblE3_6"
        Me.lblE3_6.Size = New System.Drawing.Size(55, 15)
        Me.lblE3_6.TabIndex = 104
        Me.lblE3_6.Text = "Discount"
        '
        'txtE3_Discount
        '
        Me.txtE3_Discount.BackColor = System.Drawing.Color.White
        Me.txtE3_Discount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE3_Discount.Location = New System.Drawing.Point(140, 247)
        Me.txtE3_Discount.MaxLength = 10
        Me.txtE3_Discount.Name = "txtE3_Discount"
        Me.txtE3_Discount.Size = New System.Drawing.Size(118, 21)
        Me.txtE3_Discount.TabIndex = 5
        '
        'txtE3_Sublet
        '
        Me.txtE3_Sublet.BackColor = System.Drawing.Color.White
        Me.txtE3_Sublet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE3_Sublet.Location = New System.Drawing.Point(140, 59)
        Me.txtE3_Sublet.MaxLength = 10
        Me.txtE3_Sublet.Name = "txtE3_Sublet"
        Me.txtE3_Sublet.Size = New System.Drawing.Size(118, 21)
        Me.txtE3_Sublet.TabIndex = 1
        '
        'lblE3_2
        '
        Me.lblE3_2.AutoSize = True
        Me.lblE3_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE3_2.Location = New System.Drawing.Point(81, 62)
        Me.lblE3_2.Name = "lblE3_2"
        Me.lblE3_2.Size = New System.Drawing.Size(42, 15)
        Me.lblE3_2.TabIndex = 103
        Me.lblE3_2.Text = "Sublet"
        '
        'lblE3_5
        '
        Me.lblE3_5.AutoSize = True
        Me.lblE3_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE3_5.Location = New System.Drawing.Point(336, 154)
        Me.lblE3_5.Name = "lblE3_5"
        Me.lblE3_5.Size = New System.Drawing.Size(69, 30)
        Me.lblE3_5.TabIndex = 102
        Me.lblE3_5.Text = "Betterment" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Description"
        Me.lblE3_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtE3_Betterment_Comment
        '
        Me.txtE3_Betterment_Comment.BackColor = System.Drawing.Color.White
        Me.txtE3_Betterment_Comment.Location = New System.Drawing.Point(419, 153)
        Me.txtE3_Betterment_Comment.MaxLength = 150
        Me.txtE3_Betterment_Comment.Multiline = True
        Me.txtE3_Betterment_Comment.Name = "txtE3_Betterment_Comment"
        Me.txtE3_Betterment_Comment.Size = New System.Drawing.Size(224, 54)
        Me.txtE3_Betterment_Comment.TabIndex = 4
        '
        'txtE3_Betterment
        '
        Me.txtE3_Betterment.BackColor = System.Drawing.Color.White
        Me.txtE3_Betterment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE3_Betterment.Location = New System.Drawing.Point(140, 153)
        Me.txtE3_Betterment.MaxLength = 10
        Me.txtE3_Betterment.Name = "txtE3_Betterment"
        Me.txtE3_Betterment.Size = New System.Drawing.Size(118, 21)
        Me.txtE3_Betterment.TabIndex = 3
        '
        'lblE3_4
        '
        Me.lblE3_4.AutoSize = True
        Me.lblE3_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE3_4.Location = New System.Drawing.Point(51, 154)
        Me.lblE3_4.Name = "lblE3_4"
        Me.lblE3_4.Size = New System.Drawing.Size(72, 30)
        Me.lblE3_4.TabIndex = 101
        Me.lblE3_4.Text = "Deduct total" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "betterment"
        Me.lblE3_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtE3_Deductible
        '
        Me.txtE3_Deductible.BackColor = System.Drawing.Color.White
        Me.txtE3_Deductible.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE3_Deductible.Location = New System.Drawing.Point(140, 12)
        Me.txtE3_Deductible.MaxLength = 10
        Me.txtE3_Deductible.Name = "txtE3_Deductible"
        Me.txtE3_Deductible.Size = New System.Drawing.Size(118, 21)
        Me.txtE3_Deductible.TabIndex = 0
        '
        'lblE3_1
        '
        Me.lblE3_1.AutoSize = True
        Me.lblE3_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE3_1.Location = New System.Drawing.Point(57, 15)
        Me.lblE3_1.Name = "lblE3_1"
        Me.lblE3_1.Size = New System.Drawing.Size(66, 15)
        Me.lblE3_1.TabIndex = 100
        Me.lblE3_1.Text = "Deductible"
        '
        'lblE3_7
        '
        Me.lblE3_7.AutoSize = True
        Me.lblE3_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE3_7.Location = New System.Drawing.Point(336, 248)
        Me.lblE3_7.Name = "lblE3_7"
        Me.lblE3_7.Size = New System.Drawing.Size(69, 30)
        Me.lblE3_7.TabIndex = 108
        Me.lblE3_7.Text = "Discount" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Description"
        Me.lblE3_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtE3_Discount_Comment
        '
        Me.txtE3_Discount_Comment.BackColor = System.Drawing.Color.White
        Me.txtE3_Discount_Comment.Location = New System.Drawing.Point(419, 247)
        Me.txtE3_Discount_Comment.MaxLength = 150
        Me.txtE3_Discount_Comment.Multiline = True
        Me.txtE3_Discount_Comment.Name = "txtE3_Discount_Comment"
        Me.txtE3_Discount_Comment.Size = New System.Drawing.Size(224, 54)
        Me.txtE3_Discount_Comment.TabIndex = 6
        '
        'lblE3_9
        '
        Me.lblE3_9.AutoSize = True
        Me.lblE3_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE3_9.Location = New System.Drawing.Point(323, 342)
        Me.lblE3_9.Name = "lblE3_9"
        Me.lblE3_9.Size = New System.Drawing.Size(82, 30)
        Me.lblE3_9.TabIndex = 110
        Me.lblE3_9.Text = "Misc Charges" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Description"
        Me.lblE3_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtE3_Misc_Chrg_Comment
        '
        Me.txtE3_Misc_Chrg_Comment.BackColor = System.Drawing.Color.White
        Me.txtE3_Misc_Chrg_Comment.Location = New System.Drawing.Point(419, 341)
        Me.txtE3_Misc_Chrg_Comment.MaxLength = 150
        Me.txtE3_Misc_Chrg_Comment.Multiline = True
        Me.txtE3_Misc_Chrg_Comment.Name = "txtE3_Misc_Chrg_Comment"
        Me.txtE3_Misc_Chrg_Comment.Size = New System.Drawing.Size(224, 54)
        Me.txtE3_Misc_Chrg_Comment.TabIndex = 8
        '
        'rbE3_1
        '
        Me.rbE3_1.AutoSize = True
        Me.rbE3_1.Location = New System.Drawing.Point(13, 8)
        Me.rbE3_1.Name = "rbE3_1"
        Me.rbE3_1.Size = New System.Drawing.Size(31, 17)
        Me.rbE3_1.TabIndex = 111
        Me.rbE3_1.TabStop = True
        Me.rbE3_1.Text = "1"
        Me.rbE3_1.UseVisualStyleBackColor = True
        '
        'rbE3_2
        '
        Me.rbE3_2.AutoSize = True
        Me.rbE3_2.Location = New System.Drawing.Point(50, 8)
        Me.rbE3_2.Name = "rbE3_2"
        Me.rbE3_2.Size = New System.Drawing.Size(31, 17)
        Me.rbE3_2.TabIndex = 112
        Me.rbE3_2.TabStop = True
        Me.rbE3_2.Text = "2"
        Me.rbE3_2.UseVisualStyleBackColor = True
        '
        'rbE3_3
        '
        Me.rbE3_3.AutoSize = True
        Me.rbE3_3.Location = New System.Drawing.Point(87, 8)
        Me.rbE3_3.Name = "rbE3_3"
        Me.rbE3_3.Size = New System.Drawing.Size(31, 17)
        Me.rbE3_3.TabIndex = 113
        Me.rbE3_3.TabStop = True
        Me.rbE3_3.Text = "3"
        Me.rbE3_3.UseVisualStyleBackColor = True
        '
        'rbE3_4
        '
        Me.rbE3_4.AutoSize = True
        Me.rbE3_4.Location = New System.Drawing.Point(124, 8)
        Me.rbE3_4.Name = "rbE3_4"
        Me.rbE3_4.Size = New System.Drawing.Size(31, 17)
        Me.rbE3_4.TabIndex = 114
        Me.rbE3_4.TabStop = True
        Me.rbE3_4.Text = "4"
        Me.rbE3_4.UseVisualStyleBackColor = True
        '
        'rbE3_5
        '
        Me.rbE3_5.AutoSize = True
        Me.rbE3_5.Location = New System.Drawing.Point(161, 8)
        Me.rbE3_5.Name = "rbE3_5"
        Me.rbE3_5.Size = New System.Drawing.Size(31, 17)
        Me.rbE3_5.TabIndex = 115
        Me.rbE3_5.TabStop = True
        Me.rbE3_5.Text = "5"
        Me.rbE3_5.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbE3_5)
        Me.GroupBox1.Controls.Add(Me.rbE3_4)
        Me.GroupBox1.Controls.Add(Me.rbE3_3)
        Me.GroupBox1.Controls.Add(Me.rbE3_2)
        Me.GroupBox1.Controls.Add(Me.rbE3_1)
        Me.GroupBox1.Location = New System.Drawing.Point(96, 187)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(203, 29)
        Me.GroupBox1.TabIndex = 116
        Me.GroupBox1.TabStop = False
        '
        'dlgE3
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(702, 463)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblE3_9)
        Me.Controls.Add(Me.txtE3_Misc_Chrg_Comment)
        Me.Controls.Add(Me.lblE3_7)
        Me.Controls.Add(Me.txtE3_Discount_Comment)
        Me.Controls.Add(Me.lblE3_3)
        Me.Controls.Add(Me.txtE3_Sublet_Desc)
        Me.Controls.Add(Me.txtE3_Misc_Chrg)
        Me.Controls.Add(Me.lblE3_8)
        Me.Controls.Add(Me.lblE3_6)
        Me.Controls.Add(Me.txtE3_Discount)
        Me.Controls.Add(Me.txtE3_Sublet)
        Me.Controls.Add(Me.lblE3_2)
        Me.Controls.Add(Me.lblE3_5)
        Me.Controls.Add(Me.txtE3_Betterment_Comment)
        Me.Controls.Add(Me.txtE3_Betterment)
        Me.Controls.Add(Me.lblE3_4)
        Me.Controls.Add(Me.txtE3_Deductible)
        Me.Controls.Add(Me.lblE3_1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgE3"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cost Adjustments"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblE3_3 As System.Windows.Forms.Label
    Friend WithEvents txtE3_Sublet_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtE3_Misc_Chrg As System.Windows.Forms.TextBox
    Friend WithEvents lblE3_8 As System.Windows.Forms.Label
    Friend WithEvents lblE3_6 As System.Windows.Forms.Label
    Friend WithEvents txtE3_Discount As System.Windows.Forms.TextBox
    Friend WithEvents txtE3_Sublet As System.Windows.Forms.TextBox
    Friend WithEvents lblE3_2 As System.Windows.Forms.Label
    Friend WithEvents lblE3_5 As System.Windows.Forms.Label
    Friend WithEvents txtE3_Betterment_Comment As System.Windows.Forms.TextBox
    Friend WithEvents txtE3_Betterment As System.Windows.Forms.TextBox
    Friend WithEvents lblE3_4 As System.Windows.Forms.Label
    Friend WithEvents txtE3_Deductible As System.Windows.Forms.TextBox
    Friend WithEvents lblE3_1 As System.Windows.Forms.Label
    Friend WithEvents lblE3_7 As System.Windows.Forms.Label
    Friend WithEvents txtE3_Discount_Comment As System.Windows.Forms.TextBox
    Friend WithEvents lblE3_9 As System.Windows.Forms.Label
    Friend WithEvents txtE3_Misc_Chrg_Comment As System.Windows.Forms.TextBox
    Friend WithEvents rbE3_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbE3_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbE3_3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbE3_4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbE3_5 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

End Class
