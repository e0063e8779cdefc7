<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgS1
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
        Me.txtS1_Entry_1 = New System.Windows.Forms.TextBox
        Me.txtS1_Entry_2 = New System.Windows.Forms.TextBox
        Me.lblS1_Entry_1 = New System.Windows.Forms.Label
        Me.txtS1_Entry_ans = New System.Windows.Forms.TextBox
        Me.rbtnS1_Entry_Inches_1 = New System.Windows.Forms.RadioButton
        Me.rbtnS1_Entry_Feet_1 = New System.Windows.Forms.RadioButton
        Me.rbtnS1_Entry_Inches_2 = New System.Windows.Forms.RadioButton
        Me.rbtnS1_Entry_Feet_2 = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblS1_Entry_2 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(148, 179)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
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
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'txtS1_Entry_1
        '
        Me.txtS1_Entry_1.BackColor = System.Drawing.Color.White
        Me.txtS1_Entry_1.Location = New System.Drawing.Point(76, 19)
        Me.txtS1_Entry_1.MaxLength = 8
        Me.txtS1_Entry_1.Name = "txtS1_Entry_1"
        Me.txtS1_Entry_1.Size = New System.Drawing.Size(70, 20)
        Me.txtS1_Entry_1.TabIndex = 0
        '
        'txtS1_Entry_2
        '
        Me.txtS1_Entry_2.BackColor = System.Drawing.Color.White
        Me.txtS1_Entry_2.Location = New System.Drawing.Point(76, 61)
        Me.txtS1_Entry_2.MaxLength = 8
        Me.txtS1_Entry_2.Name = "txtS1_Entry_2"
        Me.txtS1_Entry_2.Size = New System.Drawing.Size(70, 20)
        Me.txtS1_Entry_2.TabIndex = 1
        '
        'lblS1_Entry_1
        '
        Me.lblS1_Entry_1.AutoSize = True
        Me.lblS1_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblS1_Entry_1.Location = New System.Drawing.Point(22, 68)
        Me.lblS1_Entry_1.Name = "lblS1_Entry_1"
        Me.lblS1_Entry_1.Size = New System.Drawing.Size(18, 17)
        Me.lblS1_Entry_1.TabIndex = 3
        Me.lblS1_Entry_1.Text = "X"
        '
        'txtS1_Entry_ans
        '
        Me.txtS1_Entry_ans.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.txtS1_Entry_ans.Location = New System.Drawing.Point(76, 116)
        Me.txtS1_Entry_ans.Name = "txtS1_Entry_ans"
        Me.txtS1_Entry_ans.ReadOnly = True
        Me.txtS1_Entry_ans.Size = New System.Drawing.Size(70, 20)
        Me.txtS1_Entry_ans.TabIndex = 4
        Me.txtS1_Entry_ans.TabStop = False
        '
        'rbtnS1_Entry_Inches_1
        '
        Me.rbtnS1_Entry_Inches_1.AutoSize = True
        Me.rbtnS1_Entry_Inches_1.Checked = True
        Me.rbtnS1_Entry_Inches_1.Location = New System.Drawing.Point(6, 17)
        Me.rbtnS1_Entry_Inches_1.Name = "rbtnS1_Entry_Inches_1"
        Me.rbtnS1_Entry_Inches_1.Size = New System.Drawing.Size(57, 17)
        Me.rbtnS1_Entry_Inches_1.TabIndex = 5
        Me.rbtnS1_Entry_Inches_1.TabStop = True
        Me.rbtnS1_Entry_Inches_1.Text = "Inches"
        Me.rbtnS1_Entry_Inches_1.UseVisualStyleBackColor = True
        '
        'rbtnS1_Entry_Feet_1
        '
        Me.rbtnS1_Entry_Feet_1.AutoSize = True
        Me.rbtnS1_Entry_Feet_1.Location = New System.Drawing.Point(69, 17)
        Me.rbtnS1_Entry_Feet_1.Name = "rbtnS1_Entry_Feet_1"
        Me.rbtnS1_Entry_Feet_1.Size = New System.Drawing.Size(46, 17)
        Me.rbtnS1_Entry_Feet_1.TabIndex = 6
        Me.rbtnS1_Entry_Feet_1.Text = "Feet"
        Me.rbtnS1_Entry_Feet_1.UseVisualStyleBackColor = True
        '
        'rbtnS1_Entry_Inches_2
        '
        Me.rbtnS1_Entry_Inches_2.AutoSize = True
        Me.rbtnS1_Entry_Inches_2.Checked = True
        Me.rbtnS1_Entry_Inches_2.Location = New System.Drawing.Point(6, 14)
        Me.rbtnS1_Entry_Inches_2.Name = "rbtnS1_Entry_Inches_2"
        Me.rbtnS1_Entry_Inches_2.Size = New System.Drawing.Size(57, 17)
        Me.rbtnS1_Entry_Inches_2.TabIndex = 7
        Me.rbtnS1_Entry_Inches_2.TabStop = True
        Me.rbtnS1_Entry_Inches_2.Text = "Inches"
        Me.rbtnS1_Entry_Inches_2.UseVisualStyleBackColor = True
        '
        'rbtnS1_Entry_Feet_2
        '
        Me.rbtnS1_Entry_Feet_2.AutoSize = True
        Me.rbtnS1_Entry_Feet_2.Location = New System.Drawing.Point(69, 14)
        Me.rbtnS1_Entry_Feet_2.Name = "rbtnS1_Entry_Feet_2"
        Me.rbtnS1_Entry_Feet_2.Size = New System.Drawing.Size(46, 17)
        Me.rbtnS1_Entry_Feet_2.TabIndex = 8
        Me.rbtnS1_Entry_Feet_2.Text = "Feet"
        Me.rbtnS1_Entry_Feet_2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtnS1_Entry_Inches_1)
        Me.GroupBox1.Controls.Add(Me.rbtnS1_Entry_Feet_1)
        Me.GroupBox1.Location = New System.Drawing.Point(164, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(126, 37)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbtnS1_Entry_Inches_2)
        Me.GroupBox2.Controls.Add(Me.rbtnS1_Entry_Feet_2)
        Me.GroupBox2.Location = New System.Drawing.Point(164, 48)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(126, 37)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        '
        'lblS1_Entry_2
        '
        Me.lblS1_Entry_2.AutoSize = True
        Me.lblS1_Entry_2.Location = New System.Drawing.Point(22, 85)
        Me.lblS1_Entry_2.Name = "lblS1_Entry_2"
        Me.lblS1_Entry_2.Size = New System.Drawing.Size(127, 13)
        Me.lblS1_Entry_2.TabIndex = 11
        Me.lblS1_Entry_2.Text = "____________________"
        '
        'dlgS1
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(306, 220)
        Me.Controls.Add(Me.lblS1_Entry_2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtS1_Entry_ans)
        Me.Controls.Add(Me.lblS1_Entry_1)
        Me.Controls.Add(Me.txtS1_Entry_2)
        Me.Controls.Add(Me.txtS1_Entry_1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgS1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Square Feet Calculator"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents txtS1_Entry_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtS1_Entry_2 As System.Windows.Forms.TextBox
    Friend WithEvents lblS1_Entry_1 As System.Windows.Forms.Label
    Friend WithEvents txtS1_Entry_ans As System.Windows.Forms.TextBox
    Friend WithEvents rbtnS1_Entry_Inches_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnS1_Entry_Feet_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnS1_Entry_Inches_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnS1_Entry_Feet_2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblS1_Entry_2 As System.Windows.Forms.Label
End Class
