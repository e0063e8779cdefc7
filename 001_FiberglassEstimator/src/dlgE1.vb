''' <summary>
''' Edits values held outside the form: Load copies them into the text boxes and OK copies the boxes
''' back, so Cancel leaves them unchanged.
''' </summary>
Public Class dlgE1
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Every box is written back whether or not it was edited, so OK always marks the estimate
        ' as changed.
        wsCustMake = txtE1_Make.Text
        wsCustModel = txtE1_Model.Text
        wsCustYear = txtE1_Year.Text
        wsCustIDNum = txtE1_IDNum.Text
        wsCustMCLicense = txtE1_MC_License.Text
        wsCustMileage = txtE1_Miles_Hours.Text
        wsCustColor = txtE1_Color.Text
        wsCustCondition = txtE1_Condition.Text
        wsCustMCLicenseState = txtE1_Reg_State.Text
        FileChanged = True
        ' Setting DialogResult lets the caller of ShowDialog tell OK from Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgE1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtE1_Make.Text = wsCustMake
        txtE1_Model.Text = wsCustModel
        txtE1_Year.Text = wsCustYear
        txtE1_IDNum.Text = wsCustIDNum
        txtE1_MC_License.Text = wsCustMCLicense
        txtE1_Miles_Hours.Text = wsCustMileage
        txtE1_Color.Text = wsCustColor
        txtE1_Condition.Text = wsCustCondition
        txtE1_Reg_State.Text = wsCustMCLicenseState
        ' For an "A99" record all nine boxes are disabled: the loaded values still show, but the
        ' user cannot edit them, though OK still copies them back.
        If wsRecType(0) = "A99" Then
            txtE1_Make.Enabled = False
            txtE1_Model.Enabled = False
            txtE1_Year.Enabled = False
            txtE1_IDNum.Enabled = False
            txtE1_MC_License.Enabled = False
            txtE1_Miles_Hours.Enabled = False
            txtE1_Color.Enabled = False
            txtE1_Condition.Enabled = False
            txtE1_Reg_State.Enabled = False
        End If
    End Sub

End Class
