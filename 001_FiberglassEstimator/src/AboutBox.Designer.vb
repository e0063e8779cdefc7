<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutBox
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
        Me.lblAbout_Product = New System.Windows.Forms.Label
        Me.lblAbout_Version = New System.Windows.Forms.Label
        Me.lblAbout_Copyright = New System.Windows.Forms.Label
        Me.txtAbout_Description = New System.Windows.Forms.TextBox
        Me.OK_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblAbout_Product
        '
        Me.lblAbout_Product.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAbout_Product.Location = New System.Drawing.Point(12, 12)
        Me.lblAbout_Product.Name = "lblAbout_Product"
        Me.lblAbout_Product.Size = New System.Drawing.Size(376, 23)
        Me.lblAbout_Product.TabIndex = 0
        '
        'lblAbout_Version
        '
        Me.lblAbout_Version.Location = New System.Drawing.Point(12, 42)
        Me.lblAbout_Version.Name = "lblAbout_Version"
        Me.lblAbout_Version.Size = New System.Drawing.Size(376, 17)
        Me.lblAbout_Version.TabIndex = 1
        '
        'lblAbout_Copyright
        '
        Me.lblAbout_Copyright.Location = New System.Drawing.Point(12, 64)
        Me.lblAbout_Copyright.Name = "lblAbout_Copyright"
        Me.lblAbout_Copyright.Size = New System.Drawing.Size(376, 17)
        Me.lblAbout_Copyright.TabIndex = 2
        '
        'txtAbout_Description
        '
        Me.txtAbout_Description.Location = New System.Drawing.Point(12, 90)
        Me.txtAbout_Description.Multiline = True
        Me.txtAbout_Description.Name = "txtAbout_Description"
        Me.txtAbout_Description.ReadOnly = True
        Me.txtAbout_Description.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAbout_Description.Size = New System.Drawing.Size(376, 90)
        Me.txtAbout_Description.TabIndex = 3
        Me.txtAbout_Description.TabStop = False
        '
        'OK_Button
        '
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OK_Button.Location = New System.Drawing.Point(313, 192)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 25)
        Me.OK_Button.TabIndex = 4
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = True
        '
        'AboutBox
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.OK_Button
        Me.ClientSize = New System.Drawing.Size(400, 229)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.txtAbout_Description)
        Me.Controls.Add(Me.lblAbout_Copyright)
        Me.Controls.Add(Me.lblAbout_Version)
        Me.Controls.Add(Me.lblAbout_Product)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutBox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "AboutBox"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAbout_Product As System.Windows.Forms.Label
    Friend WithEvents lblAbout_Version As System.Windows.Forms.Label
    Friend WithEvents lblAbout_Copyright As System.Windows.Forms.Label
    Friend WithEvents txtAbout_Description As System.Windows.Forms.TextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
End Class
