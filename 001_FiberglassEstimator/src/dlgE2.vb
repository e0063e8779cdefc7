''' <summary>
''' Copies the insurance fields between shared ws-prefixed variables and the form's text boxes: Load
''' fills the boxes from those variables, and OK writes every box back. Those variables are the
''' dialog's only input and output, so the caller sets them before showing it and reads them once it
''' returns OK. Cancel closes without touching them.
''' </summary>
Public Class dlgE2


    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        wsInsCompany = txtE2_Insurance_Co.Text
        wsInsPolicy = txtE2_Policy.Text
        wsInsClaimNum = txtE2_ClaimNum.Text
        wsInsDateOfLoss = txtE2_DateOfLoss.Text
        wsInsTypeOfLoss = txtE2_TypeOfLoss.Text
        wsInsClaimRep = txtE2_ClaimRep.Text
        wsInsCRPhone = txtE2_CR_Phone.Text
        wsInsCRFax = txtE2_CR_Fax.Text
        wsInsCREmail = txtE2_CR_Email.Text
        wsInsFileNbr = txtE2_FileNbr.Text
        wsInsAgent = txtE2_Agent.Text
        wsInsAPhone = txtE2_A_Phone.Text
        wsInsAFax = txtE2_A_Fax.Text
        wsInsAEmail = txtE2_A_Email.Text
        ' Set on every OK, even when no text was edited, so confirming always marks the estimate
        ' changed.
        FileChanged = True
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Esc also lands here, since this button is the form's CancelButton. The ws variables keep
        ' their earlier values.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgE2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txtE2_Insurance_Co.Text = wsInsCompany
        txtE2_Policy.Text = wsInsPolicy
        txtE2_ClaimNum.Text = wsInsClaimNum
        txtE2_DateOfLoss.Text = wsInsDateOfLoss
        txtE2_TypeOfLoss.Text = wsInsTypeOfLoss
        txtE2_ClaimRep.Text = wsInsClaimRep
        txtE2_CR_Phone.Text = wsInsCRPhone
        txtE2_CR_Fax.Text = wsInsCRFax
        txtE2_CR_Email.Text = wsInsCREmail
        txtE2_FileNbr.Text = wsInsFileNbr
        txtE2_Agent.Text = wsInsAgent
        txtE2_A_Phone.Text = wsInsAPhone
        txtE2_A_Fax.Text = wsInsAFax
        txtE2_A_Email.Text = wsInsAEmail
        ' Only the first element of wsRecType is tested, and any other value leaves every field
        ' editable. Disabled boxes keep their loaded text, so OK writes the same values back.
        If wsRecType(0) = "A99" Then
            txtE2_Insurance_Co.Enabled = False
            txtE2_Policy.Enabled = False
            txtE2_ClaimNum.Enabled = False
            txtE2_DateOfLoss.Enabled = False
            txtE2_TypeOfLoss.Enabled = False
            txtE2_ClaimRep.Enabled = False
            txtE2_CR_Phone.Enabled = False
            txtE2_CR_Fax.Enabled = False
            txtE2_CR_Email.Enabled = False
            txtE2_Agent.Enabled = False
            txtE2_A_Phone.Enabled = False
            txtE2_A_Fax.Enabled = False
            txtE2_A_Email.Enabled = False
            txtE2_FileNbr.Enabled = False

        End If
    End Sub
End Class
