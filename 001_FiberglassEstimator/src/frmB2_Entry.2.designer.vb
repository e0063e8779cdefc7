Partial Class frmB2_Entry
    Inherits System.Windows.Forms.Form

    Friend WithEvents lnklblB2_Entry_Desc_23 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB2_Entry_Desc_26 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnB2_Entry_Reset As System.Windows.Forms.Button
    Friend WithEvents lblB2_Entry_4 As System.Windows.Forms.Label
    Friend WithEvents lblB2_Entry_5 As System.Windows.Forms.Label
    Friend WithEvents txtB2_Entry_MLow As System.Windows.Forms.TextBox
    Friend WithEvents txtB2_Entry_MHigh As System.Windows.Forms.TextBox
    Friend WithEvents lnklblB2_Entry_Desc_19 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB2_Entry_Back As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB2_Entry_Menu As System.Windows.Forms.LinkLabel
    Friend WithEvents lblB2_Entry_Footer As System.Windows.Forms.Label
    Friend WithEvents lblB2_Entry_8 As System.Windows.Forms.Label
    Friend WithEvents txtB2_Entry_Desc As System.Windows.Forms.TextBox
    Friend WithEvents txtB2_Entry_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblB2_Entry_11 As System.Windows.Forms.Label
    Friend WithEvents lblB2_Entry_12 As System.Windows.Forms.Label
    Friend WithEvents btnB2_Entry_Add As System.Windows.Forms.Button
    Friend WithEvents txtB2_Entry_2 As System.Windows.Forms.TextBox
    Friend WithEvents lnklblB2_Entry_Desc_32 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB2_Entry_Desc_20 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtB2_Entry_3 As System.Windows.Forms.TextBox
    Friend WithEvents lnklblB2_Entry_Desc_21 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtB2_Entry_4 As System.Windows.Forms.TextBox
    Friend WithEvents lnklblB2_Entry_Desc_22 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblB2_Entry_7 As System.Windows.Forms.Label
    Friend WithEvents lblB2_Entry_9 As System.Windows.Forms.Label
    Friend WithEvents txtB2_Entry_Total_High As System.Windows.Forms.TextBox
    Friend WithEvents txtB2_Entry_Total_Low As System.Windows.Forms.TextBox
    Friend WithEvents lblB2_Entry_19 As System.Windows.Forms.Label
    Friend WithEvents txtB2_Entry_Hrs1 As System.Windows.Forms.TextBox
    Friend WithEvents txtB2_Entry_Hrs2 As System.Windows.Forms.TextBox
    Friend WithEvents txtB2_Entry_Hrs3 As System.Windows.Forms.TextBox
    Friend WithEvents txtB2_Entry_Hrs4 As System.Windows.Forms.TextBox
    Friend WithEvents lblB2_Entry_SqFt As System.Windows.Forms.Label
    Friend WithEvents lblB2_Entry_1 As System.Windows.Forms.Label
    Friend WithEvents cbxB2_Entry_Bottom As System.Windows.Forms.CheckBox
    Friend WithEvents txtB2_Entry_Hrs5 As System.Windows.Forms.TextBox
    Friend WithEvents ttB2_Entry As System.Windows.Forms.ToolTip
    Friend WithEvents lblB2_Entry_3 As System.Windows.Forms.Label
    Friend WithEvents lnklblB2_Entry_Desc_35 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB2_Entry_Desc_30 As System.Windows.Forms.LinkLabel
End Class
