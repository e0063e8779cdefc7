<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmI))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgWorkSheet = New System.Windows.Forms.DataGridView()
        Me.btnI_OK = New System.Windows.Forms.Button()
        Me.btnI_Delete = New System.Windows.Forms.Button()
        Me.lblI_1 = New System.Windows.Forms.Label()
        Me.dgRecIndex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgPart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgLbr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgMatCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgDelete = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CType(Me.dgWorkSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgWorkSheet
        '
        Me.dgWorkSheet.AllowUserToAddRows = False
        Me.dgWorkSheet.AllowUserToDeleteRows = False
        Me.dgWorkSheet.AllowUserToResizeColumns = False
        Me.dgWorkSheet.AllowUserToResizeRows = False
        Me.dgWorkSheet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgWorkSheet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgRecIndex, Me.dgPart, Me.dgDesc, Me.dgLbr, Me.dgQty, Me.dgMatCost, Me.dgDelete})
        Me.dgWorkSheet.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgWorkSheet.Location = New System.Drawing.Point(12, 12)
        Me.dgWorkSheet.Name = "dgWorkSheet"
        Me.dgWorkSheet.Size = New System.Drawing.Size(728, 565)
        Me.dgWorkSheet.TabIndex = 0
        Me.dgWorkSheet.TabStop = False
        '
        'btnI_OK
        '
        Me.btnI_OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnI_OK.Location = New System.Drawing.Point(678, 601)
        Me.btnI_OK.Name = "btnI_OK"
        Me.btnI_OK.Size = New System.Drawing.Size(62, 28)
        Me.btnI_OK.TabIndex = 1
        Me.btnI_OK.Text = "OK"
        Me.btnI_OK.UseVisualStyleBackColor = True
        '
        'btnI_Delete
        '
        Me.btnI_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnI_Delete.Location = New System.Drawing.Point(12, 602)
        Me.btnI_Delete.Name = "btnI_Delete"
        Me.btnI_Delete.Size = New System.Drawing.Size(145, 27)
        Me.btnI_Delete.TabIndex = 3
        Me.btnI_Delete.Text = "Delete selected"
        Me.btnI_Delete.UseVisualStyleBackColor = True
        '
        'lblI_1
        '
        Me.lblI_1.AutoSize = True
        Me.lblI_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblI_1.Location = New System.Drawing.Point(166, 580)
        Me.lblI_1.Name = "lblI_1"
        Me.lblI_1.Size = New System.Drawing.Size(506, 52)
        Me.lblI_1.TabIndex = 4
        Me.lblI_1.Text = resources.GetString("lblI_1.Text")
        '
        'dgRecIndex
        '
        Me.dgRecIndex.HeaderText = "Column1"
        Me.dgRecIndex.Name = "dgRecIndex"
        Me.dgRecIndex.Visible = False
        '
        'dgPart
        '
        Me.dgPart.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgPart.HeaderText = "Part Number"
        Me.dgPart.MaxInputLength = 20
        Me.dgPart.Name = "dgPart"
        Me.dgPart.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgPart.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgDesc
        '
        Me.dgDesc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgDesc.HeaderText = "Repair / Refinish Description"
        Me.dgDesc.MaxInputLength = 105
        Me.dgDesc.Name = "dgDesc"
        Me.dgDesc.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgDesc.Width = 290
        '
        'dgLbr
        '
        Me.dgLbr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.NullValue = Nothing
        Me.dgLbr.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgLbr.HeaderText = "Labor Hours"
        Me.dgLbr.MaxInputLength = 7
        Me.dgLbr.Name = "dgLbr"
        Me.dgLbr.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgLbr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgLbr.Width = 75
        '
        'dgQty
        '
        Me.dgQty.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgQty.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgQty.HeaderText = "Quantity"
        Me.dgQty.Name = "dgQty"
        Me.dgQty.ReadOnly = True
        Me.dgQty.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgQty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgQty.Width = 75
        '
        'dgMatCost
        '
        Me.dgMatCost.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgMatCost.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgMatCost.HeaderText = "Material Cost"
        Me.dgMatCost.MaxInputLength = 8
        Me.dgMatCost.Name = "dgMatCost"
        Me.dgMatCost.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgMatCost.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgMatCost.Width = 75
        '
        'dgDelete
        '
        Me.dgDelete.HeaderText = "Delete?"
        Me.dgDelete.Name = "dgDelete"
        Me.dgDelete.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgDelete.Width = 50
        '
        'frmI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(752, 641)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblI_1)
        Me.Controls.Add(Me.btnI_Delete)
        Me.Controls.Add(Me.btnI_OK)
        Me.Controls.Add(Me.dgWorkSheet)
        Me.Name = "frmI"
        Me.Text = "Review and Edit Final Estimate"
        CType(Me.dgWorkSheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgWorkSheet As System.Windows.Forms.DataGridView
    Friend WithEvents btnI_OK As System.Windows.Forms.Button
    Friend WithEvents btnI_Delete As System.Windows.Forms.Button
    Friend WithEvents lblI_1 As System.Windows.Forms.Label
    Friend WithEvents dgRecIndex As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgPart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgLbr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgMatCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgDelete As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
