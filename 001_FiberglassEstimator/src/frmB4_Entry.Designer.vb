<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmB4_Entry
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
        Me.btnB4_Entry_Add = New System.Windows.Forms.Button
        Me.lblB4_Entry_11 = New System.Windows.Forms.Label
        Me.lblB4_Entry_9 = New System.Windows.Forms.Label
        Me.txtB4_Entry_Desc = New System.Windows.Forms.TextBox
        Me.lblB4_Entry_8 = New System.Windows.Forms.Label
        Me.lblB4_Entry_Footer = New System.Windows.Forms.Label
        Me.lnklblB4_Entry_Desc_19 = New System.Windows.Forms.LinkLabel
        Me.txtB4_Entry_MLow = New System.Windows.Forms.TextBox
        Me.txtB4_Entry_Low = New System.Windows.Forms.TextBox
        Me.lblB4_Entry_6 = New System.Windows.Forms.Label
        Me.btnB4_Entry_Reset = New System.Windows.Forms.Button
        Me.lnklblB4_Entry_Back = New System.Windows.Forms.LinkLabel
        Me.lnklblB4_Entry_Menu = New System.Windows.Forms.LinkLabel
        Me.lblB4_Entry_1 = New System.Windows.Forms.Label
        Me.txtB4_Entry_Count = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'btnB4_Entry_Add
        '
        Me.btnB4_Entry_Add.Enabled = False
        Me.btnB4_Entry_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnB4_Entry_Add.Location = New System.Drawing.Point(668, 299)
        Me.btnB4_Entry_Add.Name = "btnB4_Entry_Add"
        Me.btnB4_Entry_Add.Size = New System.Drawing.Size(44, 24)
        Me.btnB4_Entry_Add.TabIndex = 3
        Me.btnB4_Entry_Add.Text = "ADD"
        Me.btnB4_Entry_Add.UseVisualStyleBackColor = True
        '
        'lblB4_Entry_11
        '
        Me.lblB4_Entry_11.AutoSize = True
        Me.lblB4_Entry_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB4_Entry_11.Location = New System.Drawing.Point(474, 243)
        Me.lblB4_Entry_11.Name = "lblB4_Entry_11"
        Me.lblB4_Entry_11.Size = New System.Drawing.Size(14, 15)
        Me.lblB4_Entry_11.TabIndex = 115
        Me.lblB4_Entry_11.Text = "$"
        '
        'lblB4_Entry_9
        '
        Me.lblB4_Entry_9.AutoSize = True
        Me.lblB4_Entry_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB4_Entry_9.Location = New System.Drawing.Point(572, 215)
        Me.lblB4_Entry_9.Name = "lblB4_Entry_9"
        Me.lblB4_Entry_9.Size = New System.Drawing.Size(26, 15)
        Me.lblB4_Entry_9.TabIndex = 114
        Me.lblB4_Entry_9.Text = "Hrs"
        '
        'txtB4_Entry_Desc
        '
        Me.txtB4_Entry_Desc.BackColor = System.Drawing.Color.White
        Me.txtB4_Entry_Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB4_Entry_Desc.Location = New System.Drawing.Point(408, 299)
        Me.txtB4_Entry_Desc.MaxLength = 120
        Me.txtB4_Entry_Desc.Multiline = True
        Me.txtB4_Entry_Desc.Name = "txtB4_Entry_Desc"
        Me.txtB4_Entry_Desc.Size = New System.Drawing.Size(234, 75)
        Me.txtB4_Entry_Desc.TabIndex = 2
        '
        'lblB4_Entry_8
        '
        Me.lblB4_Entry_8.AutoSize = True
        Me.lblB4_Entry_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB4_Entry_8.Location = New System.Drawing.Point(134, 299)
        Me.lblB4_Entry_8.Name = "lblB4_Entry_8"
        Me.lblB4_Entry_8.Size = New System.Drawing.Size(259, 75)
        Me.lblB4_Entry_8.TabIndex = 113
        Me.lblB4_Entry_8.Text = "Enter repair area description then press ADD" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to add labor and materials to worksheet and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "final estimate." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For shorter repair estimat" & _
            "es, limit repair" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "description to one line (approx. 70 characters)."
        '
        'lblB4_Entry_Footer
        '
        Me.lblB4_Entry_Footer.AutoSize = True
        Me.lblB4_Entry_Footer.Location = New System.Drawing.Point(124, 606)
        Me.lblB4_Entry_Footer.Name = "lblB4_Entry_Footer"
        Me.lblB4_Entry_Footer.Size = New System.Drawing.Size(34, 13)
        Me.lblB4_Entry_Footer.TabIndex = 112
        Me.lblB4_Entry_Footer.Text = "footer"
        '
        'lnklblB4_Entry_Desc_19
        '
        Me.lnklblB4_Entry_Desc_19.AutoSize = True
        Me.lnklblB4_Entry_Desc_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB4_Entry_Desc_19.Location = New System.Drawing.Point(325, 243)
        Me.lnklblB4_Entry_Desc_19.Name = "lnklblB4_Entry_Desc_19"
        Me.lnklblB4_Entry_Desc_19.Size = New System.Drawing.Size(58, 15)
        Me.lnklblB4_Entry_Desc_19.TabIndex = 4
        Me.lnklblB4_Entry_Desc_19.TabStop = True
        Me.lnklblB4_Entry_Desc_19.Text = "Materials"
        '
        'txtB4_Entry_MLow
        '
        Me.txtB4_Entry_MLow.BackColor = System.Drawing.Color.White
        Me.txtB4_Entry_MLow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB4_Entry_MLow.Location = New System.Drawing.Point(496, 240)
        Me.txtB4_Entry_MLow.Name = "txtB4_Entry_MLow"
        Me.txtB4_Entry_MLow.Size = New System.Drawing.Size(70, 21)
        Me.txtB4_Entry_MLow.TabIndex = 1
        Me.txtB4_Entry_MLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtB4_Entry_Low
        '
        Me.txtB4_Entry_Low.BackColor = System.Drawing.Color.White
        Me.txtB4_Entry_Low.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB4_Entry_Low.Location = New System.Drawing.Point(496, 209)
        Me.txtB4_Entry_Low.Name = "txtB4_Entry_Low"
        Me.txtB4_Entry_Low.Size = New System.Drawing.Size(70, 21)
        Me.txtB4_Entry_Low.TabIndex = 0
        Me.txtB4_Entry_Low.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblB4_Entry_6
        '
        Me.lblB4_Entry_6.AutoSize = True
        Me.lblB4_Entry_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB4_Entry_6.Location = New System.Drawing.Point(325, 212)
        Me.lblB4_Entry_6.Name = "lblB4_Entry_6"
        Me.lblB4_Entry_6.Size = New System.Drawing.Size(83, 15)
        Me.lblB4_Entry_6.TabIndex = 109
        Me.lblB4_Entry_6.Text = "Other Repairs"
        '
        'btnB4_Entry_Reset
        '
        Me.btnB4_Entry_Reset.Location = New System.Drawing.Point(12, 317)
        Me.btnB4_Entry_Reset.Name = "btnB4_Entry_Reset"
        Me.btnB4_Entry_Reset.Size = New System.Drawing.Size(70, 29)
        Me.btnB4_Entry_Reset.TabIndex = 7
        Me.btnB4_Entry_Reset.Text = "Reset"
        Me.btnB4_Entry_Reset.UseVisualStyleBackColor = True
        '
        'lnklblB4_Entry_Back
        '
        Me.lnklblB4_Entry_Back.AutoSize = True
        Me.lnklblB4_Entry_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB4_Entry_Back.Image = My.Resources.Resources.Navigation_Arrow_Back
        Me.lnklblB4_Entry_Back.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblB4_Entry_Back.Location = New System.Drawing.Point(10, 606)
        Me.lnklblB4_Entry_Back.Name = "lnklblB4_Entry_Back"
        Me.lnklblB4_Entry_Back.Size = New System.Drawing.Size(48, 26)
        Me.lnklblB4_Entry_Back.TabIndex = 5
        Me.lnklblB4_Entry_Back.TabStop = True
        Me.lnklblB4_Entry_Back.Text = "      "
        '
        'lnklblB4_Entry_Menu
        '
        Me.lnklblB4_Entry_Menu.AutoSize = True
        Me.lnklblB4_Entry_Menu.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblB4_Entry_Menu.Image = My.Resources.Resources.Menu
        Me.lnklblB4_Entry_Menu.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnklblB4_Entry_Menu.Location = New System.Drawing.Point(694, 595)
        Me.lnklblB4_Entry_Menu.Name = "lnklblB4_Entry_Menu"
        Me.lnklblB4_Entry_Menu.Size = New System.Drawing.Size(44, 37)
        Me.lnklblB4_Entry_Menu.TabIndex = 6
        Me.lnklblB4_Entry_Menu.TabStop = True
        Me.lnklblB4_Entry_Menu.Text = "   "
        '
        'lblB4_Entry_1
        '
        Me.lblB4_Entry_1.AutoSize = True
        Me.lblB4_Entry_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB4_Entry_1.Location = New System.Drawing.Point(12, 9)
        Me.lblB4_Entry_1.Name = "lblB4_Entry_1"
        Me.lblB4_Entry_1.Size = New System.Drawing.Size(490, 30)
        Me.lblB4_Entry_1.TabIndex = 116
        Me.lblB4_Entry_1.Text = "Use this estimating page for Stringers, Transoms, Floors, Core replacement" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or any other repairs" & _
            " not calculated by Estimator" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtB4_Entry_Count
        '
        Me.txtB4_Entry_Count.Location = New System.Drawing.Point(668, 354)
        Me.txtB4_Entry_Count.Name = "txtB4_Entry_Count"
        Me.txtB4_Entry_Count.ReadOnly = True
        Me.txtB4_Entry_Count.Size = New System.Drawing.Size(29, 20)
        Me.txtB4_Entry_Count.TabIndex = 249
        '
        'frmB4_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtB4_Entry_Count)
        Me.Controls.Add(Me.lblB4_Entry_1)
        Me.Controls.Add(Me.btnB4_Entry_Add)
        Me.Controls.Add(Me.lblB4_Entry_11)
        Me.Controls.Add(Me.lblB4_Entry_9)
        Me.Controls.Add(Me.txtB4_Entry_Desc)
        Me.Controls.Add(Me.lblB4_Entry_8)
        Me.Controls.Add(Me.lnklblB4_Entry_Back)
        Me.Controls.Add(Me.lnklblB4_Entry_Menu)
        Me.Controls.Add(Me.lblB4_Entry_Footer)
        Me.Controls.Add(Me.lnklblB4_Entry_Desc_19)
        Me.Controls.Add(Me.txtB4_Entry_MLow)
        Me.Controls.Add(Me.txtB4_Entry_Low)
        Me.Controls.Add(Me.lblB4_Entry_6)
        Me.Controls.Add(Me.btnB4_Entry_Reset)
        Me.Name = "frmB4_Entry"
        Me.Text = "Other Repairs"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnB4_Entry_Add As System.Windows.Forms.Button
    Friend WithEvents lblB4_Entry_11 As System.Windows.Forms.Label
    Friend WithEvents lblB4_Entry_9 As System.Windows.Forms.Label
    Friend WithEvents txtB4_Entry_Desc As System.Windows.Forms.TextBox
    Friend WithEvents lblB4_Entry_8 As System.Windows.Forms.Label
    Friend WithEvents lnklblB4_Entry_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB4_Entry_Menu As System.Windows.Forms.LinkLabel
    Friend WithEvents lblB4_Entry_Footer As System.Windows.Forms.Label
    Friend WithEvents lnklblB4_Entry_Desc_19 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtB4_Entry_MLow As System.Windows.Forms.TextBox
    Friend WithEvents txtB4_Entry_Low As System.Windows.Forms.TextBox
    Friend WithEvents lblB4_Entry_6 As System.Windows.Forms.Label
    Friend WithEvents btnB4_Entry_Reset As System.Windows.Forms.Button
    Friend WithEvents lblB4_Entry_1 As System.Windows.Forms.Label
    Friend WithEvents txtB4_Entry_Count As System.Windows.Forms.TextBox
End Class
