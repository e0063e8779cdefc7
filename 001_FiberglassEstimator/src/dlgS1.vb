Public Class dlgS1

    ''' <summary>
    ''' Setting DialogResult ends the modal dialog. wsAns is filled from the read-only answer box
    ''' first, so the caller gets the last area calculate_sqft wrote, or an empty string if nothing
    ''' was calculated.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = Windows.Forms.DialogResult.OK
        wsAns = Me.txtS1_Entry_ans.Text
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Clears wsAns so a cancelled dialog never passes back an earlier answer.
        DialogResult = Windows.Forms.DialogResult.Cancel
        wsAns = ""
        Me.Close()
    End Sub

    Private Sub txtS1_Entry_1_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtS1_Entry_1.KeyPress

        ' Allows digits, control keys such as backspace, and a dot only while the box has none
        ' yet. Any other key is marked handled and never appears.
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) _
        Or ((e.KeyChar = ".") And (txtS1_Entry_1.Text.IndexOf(".") < 0))) Then
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub

    ''' <summary>
    ''' Same filter as the first box, applied to the second dimension.
    ''' </summary>
    Private Sub txtS1_Entry_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtS1_Entry_2.KeyPress
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) _
        Or ((e.KeyChar = ".") And (txtS1_Entry_2.Text.IndexOf(".") < 0))) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Recalculates only when both boxes hold text, otherwise it leaves the answer as it was. Each
    ''' unit mix needs its own formula: 24 in by 36 in gives 864 / 144 = 6.00, and 72 in by 3 ft
    ''' gives 72 / 12 * 3 = 18.00. The format string always shows two decimals.
    ''' </summary>
    Private Sub calculate_sqft()

        If IsDecimalNbr(txtS1_Entry_1.Text) Then
            If IsDecimalNbr(txtS1_Entry_2.Text) Then
                ' both have stuff in them
                If rbtnS1_Entry_Inches_1.Checked = True Then
                    ' rb1 in inches
                    If rbtnS1_Entry_Inches_2.Checked = True Then
                        'both in inches
                        txtS1_Entry_ans.Text = Format(((CDec(txtS1_Entry_1.Text) * CDec(txtS1_Entry_2.Text)) / 144), "####0.00")
                    Else
                        ' The first box is in inches and the second in feet, so only the first is
                        ' divided by 12.
                        txtS1_Entry_ans.Text = Format(((CDec(txtS1_Entry_1.Text) / 12) * CDec(txtS1_Entry_2.Text)), "####0.00")
                    End If
                ElseIf rbtnS1_Entry_Inches_2.Checked Then
                    ' rb1 in feet, rb2 in inches
                    txtS1_Entry_ans.Text = Format(((CDec(txtS1_Entry_1.Text) * (CDec(txtS1_Entry_2.Text) / 12))), "####0.00")
                Else
                    'both in feet
                    txtS1_Entry_ans.Text = Format(((CDec(txtS1_Entry_1.Text) * CDec(txtS1_Entry_2.Text))), "####0.00")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Leaving either box refreshes the area, so the answer updates as the user tabs between
    ''' fields.
    ''' </summary>
    Private Sub txtS1_Entry_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtS1_Entry_1.LostFocus
        calculate_sqft()
    End Sub

    Private Sub txtS1_Entry_2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtS1_Entry_2.LostFocus
        calculate_sqft()
    End Sub

    ''' <summary>
    ''' The text boxes are cleared before the radio buttons are reset, so any CheckedChanged this
    ''' triggers finds empty fields and leaves the answer blank.
    ''' </summary>
    Private Sub dlgS1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtS1_Entry_1.Text = ""
        txtS1_Entry_2.Text = ""
        txtS1_Entry_ans.Text = ""
        rbtnS1_Entry_Inches_1.Checked = True
        rbtnS1_Entry_Inches_2.Checked = True
    End Sub

    ''' <summary>
    ''' Each pair of unit buttons shares one group box, so choosing Feet also unchecks Inches. This
    ''' one handler therefore covers both directions.
    ''' </summary>
    Private Sub rbtnS1_Entry_Inches_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnS1_Entry_Inches_1.CheckedChanged
        calculate_sqft()
    End Sub

    Private Sub rbtnS1_Entry_Inches_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnS1_Entry_Inches_2.CheckedChanged
        calculate_sqft()
    End Sub

    Private Sub txtS1_Entry_1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtS1_Entry_1.Validating
        If txtS1_Entry_1.Text <> "" Then
            ' A lone dot or pasted text gets past the key filter without being a number. Cancelling keeps
            ' focus in the box until it is corrected.
            If Not IsDecimalNbr(txtS1_Entry_1.Text) Then
                ' Cancel the event and warn the user.
                e.Cancel = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    Private Sub txtS1_Entry_2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtS1_Entry_2.Validating
        If txtS1_Entry_2.Text <> "" Then
            If Not IsDecimalNbr(txtS1_Entry_2.Text) Then
                ' Cancel the event and warn the user.
                e.Cancel = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End If
        End If
    End Sub
End Class
