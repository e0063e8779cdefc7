''' <summary>
''' Editing one text box serves two targets chosen by GlobalVar.cEvalOpt: "E" means the estimate's
''' evaluation in GlobalVar.wsEvaluation, and anything else means the saved disclaimer setting. Load
''' reads the chosen target and turns each "~" back into a line break. OK writes the text back with
''' line breaks turned into "~", so the two conversions must stay mirror images.
''' </summary>
Public Class dlgV1
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = Windows.Forms.DialogResult.OK

        If txtV1_Evaluation.Text <> "" Then
            If GlobalVar.cEvalOpt = "E" Then
                ' Example: "a", line break, "b" is stored as "a~b".
                GlobalVar.wsEvaluation = txtV1_Evaluation.Text.Replace(Environment.NewLine, "~").Replace("|", "")
            Else
                My.Settings.ADDITIONAL_DISCLAIMER = txtV1_Evaluation.Text.Replace(Environment.NewLine, "~")
                My.Settings.Save()
            End If
        Else
            If GlobalVar.cEvalOpt = "E" Then
                ' Empty text clears the evaluation to Nothing, which load checks for; the
                ' disclaimer is cleared to an empty string instead.
                GlobalVar.wsEvaluation = Nothing
            Else
                My.Settings.ADDITIONAL_DISCLAIMER = ""
                My.Settings.Save()
            End If
        End If

        ' Set on every OK in evaluation mode, even when the text is unchanged.
        If GlobalVar.cEvalOpt = "E" Then GlobalVar.FileChanged = True

        Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel

        Close()
    End Sub

    Private Sub dlgV1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If GlobalVar.cEvalOpt = "E" Then
            Text = "Add written evaluation to Final Estimate"
            ' Overrides the designer's limit for each mode: 10000 characters here, 15000 for
            ' disclaimers.
            txtV1_Evaluation.MaxLength = 10000

            If GlobalVar.wsEvaluation Is Nothing Then
                txtV1_Evaluation.Text = ""
            Else
                txtV1_Evaluation.Text = GlobalVar.wsEvaluation.Replace("~", Environment.NewLine)
            End If
        Else
            Text = "Add disclaimer to Final Estimate"
            txtV1_Evaluation.MaxLength = 15000

            If My.Settings.ADDITIONAL_DISCLAIMER = "" Then
                txtV1_Evaluation.Text = ""
            Else
                txtV1_Evaluation.Text = My.Settings.ADDITIONAL_DISCLAIMER.Replace("~", Environment.NewLine)
            End If
        End If

        txtV1_Evaluation.Focus()
        ' Clearing the selection after focusing leaves the caret at the start with nothing
        ' selected.
        txtV1_Evaluation.SelectionStart = 0
        txtV1_Evaluation.SelectionLength = 0
    End Sub

    Private Sub txtV1_Evaluation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtV1_Evaluation.KeyPress
        ' Setting Handled keeps a typed marker or separator out of the box.
        If e.KeyChar = "~" Or e.KeyChar = "|" Then
            e.Handled = True
            Beep()
        Else
            e.Handled = False
        End If
    End Sub
End Class
