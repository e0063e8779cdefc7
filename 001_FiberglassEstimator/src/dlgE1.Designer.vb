<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgE1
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
        Me.lblE1_8 = New System.Windows.Forms.Label
        Me.txtE1_MC_License = New System.Windows.Forms.TextBox
        Me.txtE1_IDNum = New System.Windows.Forms.TextBox
        Me.lblE1_7 = New System.Windows.Forms.Label
        Me.txtE1_Year = New System.Windows.Forms.TextBox
        Me.lblE1_1 = New System.Windows.Forms.Label
        Me.txtE1_Model = New System.Windows.Forms.TextBox
        Me.lblE1_3 = New System.Windows.Forms.Label
        Me.txtE1_Make = New System.Windows.Forms.TextBox
        Me.lblE1_2 = New System.Windows.Forms.Label
        Me.txtE1_Color = New System.Windows.Forms.TextBox
        Me.lblE1_4 = New System.Windows.Forms.Label
        Me.txtE1_Condition = New System.Windows.Forms.TextBox
        Me.lblE1_5 = New System.Windows.Forms.Label
        Me.txtE1_Miles_Hours = New System.Windows.Forms.TextBox
        Me.lblE1_6 = New System.Windows.Forms.Label
        Me.txtE1_Reg_State = New System.Windows.Forms.TextBox
        Me.lblE1_9 = New System.Windows.Forms.Label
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(432, 437)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 8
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
        'lblE1_8
        '
        Me.lblE1_8.AutoSize = True
        Me.lblE1_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE1_8.Location = New System.Drawing.Point(15, 367)
        Me.lblE1_8.Name = "lblE1_8"
        Me.lblE1_8.Size = New System.Drawing.Size(125, 15)
        Me.lblE1_8.TabIndex = 87
        Me.lblE1_8.Text = "Registration / License"
        '
        'txtE1_MC_License
        '
        Me.txtE1_MC_License.BackColor = System.Drawing.Color.White
        Me.txtE1_MC_License.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE1_MC_License.Location = New System.Drawing.Point(154, 364)
        Me.txtE1_MC_License.MaxLength = 20
        Me.txtE1_MC_License.Name = "txtE1_MC_License"
        Me.txtE1_MC_License.Size = New System.Drawing.Size(224, 21)
        Me.txtE1_MC_License.TabIndex = 7
        '
        'txtE1_IDNum
        '
        Me.txtE1_IDNum.BackColor = System.Drawing.Color.White
        Me.txtE1_IDNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE1_IDNum.Location = New System.Drawing.Point(154, 318)
        Me.txtE1_IDNum.MaxLength = 25
        Me.txtE1_IDNum.Name = "txtE1_IDNum"
        Me.txtE1_IDNum.Size = New System.Drawing.Size(224, 21)
        Me.txtE1_IDNum.TabIndex = 6
        '
        'lblE1_7
        '
        Me.lblE1_7.AutoSize = True
        Me.lblE1_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE1_7.Location = New System.Drawing.Point(42, 321)
        Me.lblE1_7.Name = "lblE1_7"
        Me.lblE1_7.Size = New System.Drawing.Size(98, 15)
        Me.lblE1_7.TabIndex = 86
        Me.lblE1_7.Text = "VIN / Hull # / ID #"
        '
        'txtE1_Year
        '
        Me.txtE1_Year.BackColor = System.Drawing.Color.White
        Me.txtE1_Year.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE1_Year.Location = New System.Drawing.Point(154, 42)
        Me.txtE1_Year.MaxLength = 4
        Me.txtE1_Year.Name = "txtE1_Year"
        Me.txtE1_Year.Size = New System.Drawing.Size(61, 21)
        Me.txtE1_Year.TabIndex = 0
        '
        'lblE1_1
        '
        Me.lblE1_1.AutoSize = True
        Me.lblE1_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE1_1.Location = New System.Drawing.Point(108, 45)
        Me.lblE1_1.Name = "lblE1_1"
        Me.lblE1_1.Size = New System.Drawing.Size(32, 15)
        Me.lblE1_1.TabIndex = 85
        Me.lblE1_1.Text = "Year"
        '
        'txtE1_Model
        '
        Me.txtE1_Model.BackColor = System.Drawing.Color.White
        Me.txtE1_Model.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE1_Model.Location = New System.Drawing.Point(154, 134)
        Me.txtE1_Model.MaxLength = 20
        Me.txtE1_Model.Name = "txtE1_Model"
        Me.txtE1_Model.Size = New System.Drawing.Size(224, 21)
        Me.txtE1_Model.TabIndex = 2
        '
        'lblE1_3
        '
        Me.lblE1_3.AutoSize = True
        Me.lblE1_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE1_3.Location = New System.Drawing.Point(98, 137)
        Me.lblE1_3.Name = "lblE1_3"
        Me.lblE1_3.Size = New System.Drawing.Size(42, 15)
        Me.lblE1_3.TabIndex = 84
        Me.lblE1_3.Text = "Model"
        '
        'txtE1_Make
        '
        Me.txtE1_Make.BackColor = System.Drawing.Color.White
        Me.txtE1_Make.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE1_Make.Location = New System.Drawing.Point(154, 88)
        Me.txtE1_Make.MaxLength = 20
        Me.txtE1_Make.Name = "txtE1_Make"
        Me.txtE1_Make.Size = New System.Drawing.Size(224, 21)
        Me.txtE1_Make.TabIndex = 1
        '
        'lblE1_2
        '
        Me.lblE1_2.AutoSize = True
        Me.lblE1_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE1_2.Location = New System.Drawing.Point(102, 91)
        Me.lblE1_2.Name = "lblE1_2"
        Me.lblE1_2.Size = New System.Drawing.Size(38, 15)
        Me.lblE1_2.TabIndex = 83
        Me.lblE1_2.Text = "Make"
        '
        'txtE1_Color
        '
        Me.txtE1_Color.BackColor = System.Drawing.Color.White
        Me.txtE1_Color.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE1_Color.Location = New System.Drawing.Point(154, 180)
        Me.txtE1_Color.MaxLength = 15
        Me.txtE1_Color.Name = "txtE1_Color"
        Me.txtE1_Color.Size = New System.Drawing.Size(130, 21)
        Me.txtE1_Color.TabIndex = 3
        '
        'lblE1_4
        '
        Me.lblE1_4.AutoSize = True
        Me.lblE1_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE1_4.Location = New System.Drawing.Point(104, 183)
        Me.lblE1_4.Name = "lblE1_4"
        Me.lblE1_4.Size = New System.Drawing.Size(36, 15)
        Me.lblE1_4.TabIndex = 89
        Me.lblE1_4.Text = "Color"
        '
        'txtE1_Condition
        '
        Me.txtE1_Condition.BackColor = System.Drawing.Color.White
        Me.txtE1_Condition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE1_Condition.Location = New System.Drawing.Point(154, 226)
        Me.txtE1_Condition.MaxLength = 15
        Me.txtE1_Condition.Name = "txtE1_Condition"
        Me.txtE1_Condition.Size = New System.Drawing.Size(130, 21)
        Me.txtE1_Condition.TabIndex = 4
        '
        'lblE1_5
        '
        Me.lblE1_5.AutoSize = True
        Me.lblE1_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE1_5.Location = New System.Drawing.Point(81, 229)
        Me.lblE1_5.Name = "lblE1_5"
        Me.lblE1_5.Size = New System.Drawing.Size(59, 15)
        Me.lblE1_5.TabIndex = 91
        Me.lblE1_5.Text = "Condition"
        '
        'txtE1_Miles_Hours
        '
        Me.txtE1_Miles_Hours.BackColor = System.Drawing.Color.White
        Me.txtE1_Miles_Hours.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE1_Miles_Hours.Location = New System.Drawing.Point(154, 272)
        Me.txtE1_Miles_Hours.MaxLength = 15
        Me.txtE1_Miles_Hours.Name = "txtE1_Miles_Hours"
        Me.txtE1_Miles_Hours.Size = New System.Drawing.Size(130, 21)
        Me.txtE1_Miles_Hours.TabIndex = 5
        '
        'lblE1_6
        '
        Me.lblE1_6.AutoSize = True
        Me.lblE1_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE1_6.Location = New System.Drawing.Point(52, 275)
        Me.lblE1_6.Name = "lblE1_6"
        Me.lblE1_6.Size = New System.Drawing.Size(88, 15)
        Me.lblE1_6.TabIndex = 93
        Me.lblE1_6.Text = "Mileage/Hours"
        '
        'txtE1_Reg_State
        '
        Me.txtE1_Reg_State.BackColor = System.Drawing.Color.White
        Me.txtE1_Reg_State.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtE1_Reg_State.Location = New System.Drawing.Point(486, 367)
        Me.txtE1_Reg_State.MaxLength = 2
        Me.txtE1_Reg_State.Name = "txtE1_Reg_State"
        Me.txtE1_Reg_State.Size = New System.Drawing.Size(45, 21)
        Me.txtE1_Reg_State.TabIndex = 8
        '
        'lblE1_9
        '
        Me.lblE1_9.AutoSize = True
        Me.lblE1_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE1_9.Location = New System.Drawing.Point(434, 370)
        Me.lblE1_9.Name = "lblE1_9"
        Me.lblE1_9.Size = New System.Drawing.Size(35, 15)
        Me.lblE1_9.TabIndex = 95
        Me.lblE1_9.Text = "State"
        '
        'dlgE1
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(590, 478)
        Me.Controls.Add(Me.txtE1_Reg_State)
        Me.Controls.Add(Me.lblE1_9)
        Me.Controls.Add(Me.txtE1_Miles_Hours)
        Me.Controls.Add(Me.lblE1_6)
        Me.Controls.Add(Me.txtE1_Condition)
        Me.Controls.Add(Me.lblE1_5)
        Me.Controls.Add(Me.txtE1_Color)
        Me.Controls.Add(Me.lblE1_4)
        Me.Controls.Add(Me.lblE1_8)
        Me.Controls.Add(Me.txtE1_MC_License)
        Me.Controls.Add(Me.txtE1_IDNum)
        Me.Controls.Add(Me.lblE1_7)
        Me.Controls.Add(Me.txtE1_Year)
        Me.Controls.Add(Me.lblE1_1)
        Me.Controls.Add(Me.txtE1_Model)
        Me.Controls.Add(Me.lblE1_3)
        Me.Controls.Add(Me.txtE1_Make)
        Me.Controls.Add(Me.lblE1_2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgE1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Product Type Info"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblE1_8 As System.Windows.Forms.Label
    Friend WithEvents txtE1_MC_License As System.Windows.Forms.TextBox
    Friend WithEvents txtE1_IDNum As System.Windows.Forms.TextBox
    Friend WithEvents lblE1_7 As System.Windows.Forms.Label
    Friend WithEvents txtE1_Year As System.Windows.Forms.TextBox
    Friend WithEvents lblE1_1 As System.Windows.Forms.Label
    Friend WithEvents txtE1_Model As System.Windows.Forms.TextBox
    Friend WithEvents lblE1_3 As System.Windows.Forms.Label
    Friend WithEvents txtE1_Make As System.Windows.Forms.TextBox
    Friend WithEvents lblE1_2 As System.Windows.Forms.Label
    Friend WithEvents txtE1_Color As System.Windows.Forms.TextBox
    Friend WithEvents lblE1_4 As System.Windows.Forms.Label
    Friend WithEvents txtE1_Condition As System.Windows.Forms.TextBox
    Friend WithEvents lblE1_5 As System.Windows.Forms.Label
    Friend WithEvents txtE1_Miles_Hours As System.Windows.Forms.TextBox
    Friend WithEvents lblE1_6 As System.Windows.Forms.Label
    Friend WithEvents txtE1_Reg_State As System.Windows.Forms.TextBox
    Friend WithEvents lblE1_9 As System.Windows.Forms.Label

End Class
