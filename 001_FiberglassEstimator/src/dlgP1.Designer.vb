<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgP1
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
        Me.lstbxP1_FilePath = New System.Windows.Forms.ListBox()
        Me.btnP1_Add = New System.Windows.Forms.Button()
        Me.btnP1_Delete = New System.Windows.Forms.Button()
        Me.btnP1_Comments = New System.Windows.Forms.Button()
        Me.txtP1_Comment = New System.Windows.Forms.TextBox()
        Me.btnP1_OK_Comment = New System.Windows.Forms.Button()
        Me.lstbxP1_Comment = New System.Windows.Forms.ListBox()
        Me.lblP1_1 = New System.Windows.Forms.Label()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(277, 293)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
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
        'lstbxP1_FilePath
        '
        Me.lstbxP1_FilePath.BackColor = System.Drawing.Color.White
        Me.lstbxP1_FilePath.FormattingEnabled = True
        Me.lstbxP1_FilePath.HorizontalScrollbar = True
        Me.lstbxP1_FilePath.Location = New System.Drawing.Point(12, 101)
        Me.lstbxP1_FilePath.Name = "lstbxP1_FilePath"
        Me.lstbxP1_FilePath.Size = New System.Drawing.Size(411, 186)
        Me.lstbxP1_FilePath.TabIndex = 1
        Me.lstbxP1_FilePath.TabStop = False
        '
        'btnP1_Add
        '
        Me.btnP1_Add.Location = New System.Drawing.Point(12, 52)
        Me.btnP1_Add.Name = "btnP1_Add"
        Me.btnP1_Add.Size = New System.Drawing.Size(87, 40)
        Me.btnP1_Add.TabIndex = 2
        Me.btnP1_Add.Text = "Add new photo"
        Me.btnP1_Add.UseVisualStyleBackColor = True
        '
        'btnP1_Delete
        '
        Me.btnP1_Delete.Location = New System.Drawing.Point(322, 52)
        Me.btnP1_Delete.Name = "btnP1_Delete"
        Me.btnP1_Delete.Size = New System.Drawing.Size(101, 40)
        Me.btnP1_Delete.TabIndex = 3
        Me.btnP1_Delete.Text = "Delete selected photo"
        Me.btnP1_Delete.UseVisualStyleBackColor = True
        '
        'btnP1_Comments
        '
        Me.btnP1_Comments.Location = New System.Drawing.Point(215, 52)
        Me.btnP1_Comments.Name = "btnP1_Comments"
        Me.btnP1_Comments.Size = New System.Drawing.Size(101, 40)
        Me.btnP1_Comments.TabIndex = 4
        Me.btnP1_Comments.Text = "Add comments to selected photo"
        Me.btnP1_Comments.UseVisualStyleBackColor = True
        '
        'txtP1_Comment
        '
        Me.txtP1_Comment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtP1_Comment.Location = New System.Drawing.Point(12, 101)
        Me.txtP1_Comment.MaxLength = 300
        Me.txtP1_Comment.Multiline = True
        Me.txtP1_Comment.Name = "txtP1_Comment"
        Me.txtP1_Comment.Size = New System.Drawing.Size(411, 186)
        Me.txtP1_Comment.TabIndex = 5
        '
        'btnP1_OK_Comment
        '
        Me.btnP1_OK_Comment.Location = New System.Drawing.Point(12, 296)
        Me.btnP1_OK_Comment.Name = "btnP1_OK_Comment"
        Me.btnP1_OK_Comment.Size = New System.Drawing.Size(66, 26)
        Me.btnP1_OK_Comment.TabIndex = 6
        Me.btnP1_OK_Comment.Text = "OK"
        Me.btnP1_OK_Comment.UseVisualStyleBackColor = True
        '
        'lstbxP1_Comment
        '
        Me.lstbxP1_Comment.FormattingEnabled = True
        Me.lstbxP1_Comment.Location = New System.Drawing.Point(12, 101)
        Me.lstbxP1_Comment.Name = "lstbxP1_Comment"
        Me.lstbxP1_Comment.Size = New System.Drawing.Size(411, 186)
        Me.lstbxP1_Comment.TabIndex = 7
        Me.lstbxP1_Comment.TabStop = False
        Me.lstbxP1_Comment.Visible = False
        '
        'lblP1_1
        '
        Me.lblP1_1.AutoSize = True
        Me.lblP1_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP1_1.Location = New System.Drawing.Point(12, 9)
        Me.lblP1_1.Name = "lblP1_1"
        Me.lblP1_1.Size = New System.Drawing.Size(378, 30)
        Me.lblP1_1.TabIndex = 8
        Me.lblP1_1.Text = "Lower resolution pictures will result in smaller PDF files for emailing." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Documents" & _
            " must be scanned in jpeg format to attach."
        '
        'dlgP1
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(435, 334)
        Me.Controls.Add(Me.lblP1_1)
        Me.Controls.Add(Me.btnP1_OK_Comment)
        Me.Controls.Add(Me.btnP1_Comments)
        Me.Controls.Add(Me.btnP1_Delete)
        Me.Controls.Add(Me.btnP1_Add)
        Me.Controls.Add(Me.lstbxP1_FilePath)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.txtP1_Comment)
        Me.Controls.Add(Me.lstbxP1_Comment)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgP1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add photos to Final Estimate"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lstbxP1_FilePath As System.Windows.Forms.ListBox
    Friend WithEvents btnP1_Add As System.Windows.Forms.Button
    Friend WithEvents btnP1_Delete As System.Windows.Forms.Button
    Friend WithEvents btnP1_Comments As System.Windows.Forms.Button
    Friend WithEvents txtP1_Comment As System.Windows.Forms.TextBox
    Friend WithEvents btnP1_OK_Comment As System.Windows.Forms.Button
    Friend WithEvents lstbxP1_Comment As System.Windows.Forms.ListBox
    Friend WithEvents lblP1_1 As System.Windows.Forms.Label

End Class
