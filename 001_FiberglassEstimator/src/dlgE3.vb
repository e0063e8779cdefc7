Public Class dlgE3
    ''' <summary>
    ''' Slots 0 to 4 hold the amount for betterments 1 to 5, matched to rbE3_1 through rbE3_5. The
    ''' single betterment box only ever shows the slot of the checked radio button, so these arrays,
    ''' not the box, carry all five values between Load and OK.
    ''' </summary>
    Dim Betterment(5) As String
    Dim Betterment_Comment(5) As String

    ''' <summary>
    ''' Copies every field back into the shared ws* estimate values. Nothing is written to them
    ''' until OK is pressed.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        wsEstDeductible = txtE3_Deductible.Text
        wsEstSublet = txtE3_Sublet.Text
        wsEstSubletDesc = txtE3_Sublet_Desc.Text
        wsEstDiscount = txtE3_Discount.Text
        wsEstDiscountDesc = txtE3_Discount_Comment.Text
        ' Betterments are read from the arrays rather than from txtE3_Betterment. This is because
        ' the box holds only the current slot, which the Validating and comment handlers below
        ' copy into the arrays.
        wsEstBetterment = Betterment(0)
        wsEstBettermentDesc = Betterment_Comment(0)
        wsEstBetterment2 = Betterment(1)
        wsEstBettermentDesc2 = Betterment_Comment(1)
        wsEstBetterment3 = Betterment(2)
        wsEstBettermentDesc3 = Betterment_Comment(2)
        wsEstBetterment4 = Betterment(3)
        wsEstBettermentDesc4 = Betterment_Comment(3)
        wsEstBetterment5 = Betterment(4)
        wsEstBettermentDesc5 = Betterment_Comment(4)
        wsEstMiscChrg = txtE3_Misc_Chrg.Text
        wsEstMiscChrgDesc = txtE3_Misc_Chrg_Comment.Text

        ' This is set on every OK, whether or not any value actually differs from what Load copied
        ' in.
        FileChanged = True

        ' Setting DialogResult lets the caller of ShowDialog tell OK from Cancel after the form
        ' closes.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' The ws* values are left untouched, so all edits made in the dialog are discarded.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub txtE3_Betterment_Comment_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtE3_Betterment_Comment.TextChanged
        ' The box is multiline, so Enter would insert a line break. Each break is swapped for a
        ' space here, keeping the stored description on one line.
        txtE3_Betterment_Comment.Text = txtE3_Betterment_Comment.Text.Replace(Environment.NewLine, " ").Replace("|", "")

        ' The comment is stored into the slot of whichever betterment radio button is checked. If
        ' none is checked, the text stays only in the box.
        If rbE3_1.Checked Then
            Betterment_Comment(0) = txtE3_Betterment_Comment.Text
        ElseIf rbE3_2.Checked Then
            Betterment_Comment(1) = txtE3_Betterment_Comment.Text
        ElseIf rbE3_3.Checked Then
            Betterment_Comment(2) = txtE3_Betterment_Comment.Text
        ElseIf rbE3_4.Checked Then
            Betterment_Comment(3) = txtE3_Betterment_Comment.Text
        ElseIf rbE3_5.Checked Then
            Betterment_Comment(4) = txtE3_Betterment_Comment.Text
        End If

    End Sub

    Private Sub txtE3_Sublet_Desc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtE3_Sublet_Desc.TextChanged
        ' Same line-break flattening as the betterment description, for the sublet description.
        txtE3_Sublet_Desc.Text = txtE3_Sublet_Desc.Text.Replace(Environment.NewLine, " ").Replace("|", "")
    End Sub

    Private Sub txtE3_Discount_Comment_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtE3_Discount_Comment.TextChanged
        txtE3_Discount_Comment.Text = txtE3_Discount_Comment.Text.Replace(Environment.NewLine, " ").Replace("|", "")
    End Sub

    Private Sub txtE3_Misc_Chrg_Comment_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtE3_Misc_Chrg_Comment.TextChanged
        txtE3_Misc_Chrg_Comment.Text = txtE3_Misc_Chrg_Comment.Text.Replace(Environment.NewLine, " ").Replace("|", "")

    End Sub
    ''' <summary>
    ''' For example, with "12.5" already in the box, a further "." is rejected because IndexOf finds
    ''' one. Backspace passes as a control character, and digits are always accepted.
    ''' </summary>
    Private Sub txtE3_Misc_Chrg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtE3_Misc_Chrg.KeyPress
        ' Allow only digits, control keys and a single decimal point.
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or _
                ((e.KeyChar = ".") And Not (txtE3_Misc_Chrg.Text.IndexOf(".") >= 0))) Then
            ' The pressed key is not a control or digit key.
            e.Handled = True

        Else
            ' Leaving Handled False lets the TextBox insert the character normally.
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the box. An empty box is accepted as is, text that is not a number is refused, and
    ''' anything else is normalised to two decimals.
    ''' </summary>
    Private Sub txtE3_Misc_Chrg_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtE3_Misc_Chrg.Validating
        If txtE3_Misc_Chrg.Text <> "" Then
            If Not IsDecimalNbr(txtE3_Misc_Chrg.Text) Then
                ' Cancelling keeps focus in the box until a usable amount is typed or the box is
                ' emptied. A lone "." or pasted text passes the KeyPress filter but cannot be
                ' read as a number.
                e.Cancel = True
                MessageBox.Show("Must enter a valid amount", "Invalid Other Entry", _
                      MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Else
                ' "####0.00" always shows at least one integer digit and exactly two decimals. So
                ' "7" becomes "7.00", ".5" becomes "0.50" and "12.345" is rounded to two places.
                txtE3_Misc_Chrg.Text = Format(CDec(txtE3_Misc_Chrg.Text), "####0.00")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same keystroke rule as the other amount boxes: for example, "300" plus "." is allowed once,
    ''' giving "300.".
    ''' </summary>
    Private Sub txtE3_Sublet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtE3_Sublet.KeyPress
        ' Allow only digits, control keys and a single decimal point.
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or _
                ((e.KeyChar = ".") And Not (txtE3_Sublet.Text.IndexOf(".") >= 0))) Then
            ' The pressed key is not a control or digit key.
            e.Handled = True

        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Same empty, lone-"." and two-decimal rules as the misc charge box.
    ''' </summary>
    Private Sub txtE3_Sublet_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtE3_Sublet.Validating
        If txtE3_Sublet.Text <> "" Then
            If Not IsDecimalNbr(txtE3_Sublet.Text) Then
                e.Cancel = True
                MessageBox.Show("Must enter a valid amount", "Invalid Sublet Entry", _
                      MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Else
                txtE3_Sublet.Text = Format(CDec(txtE3_Sublet.Text), "####0.00")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Keystroke filter for the deductible, identical to the other amount boxes.
    ''' </summary>
    Private Sub txtE3_Deductible_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtE3_Deductible.KeyPress
        ' Allow only digits, control keys and a single decimal point.
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or _
                ((e.KeyChar = ".") And Not (txtE3_Deductible.Text.IndexOf(".") >= 0))) Then
            ' The pressed key is not a control or digit key.
            e.Handled = True

        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' For example, "500" leaves the box as "500.00". An empty box stays empty and is later copied
    ''' back as empty text.
    ''' </summary>
    Private Sub txtE3_Deductible_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtE3_Deductible.Validating
        If txtE3_Deductible.Text <> "" Then
            If Not IsDecimalNbr(txtE3_Deductible.Text) Then
                e.Cancel = True
                MessageBox.Show("Must enter a valid amount", "Invalid Deductible Entry", _
                      MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Else
                txtE3_Deductible.Text = Format(CDec(txtE3_Deductible.Text), "####0.00")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Keystroke filter for whichever betterment slot is currently shown.
    ''' </summary>
    Private Sub txtE3_Betterment_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtE3_Betterment.KeyPress
        ' Allow only digits, control keys and a single decimal point.
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or _
                ((e.KeyChar = ".") And Not (txtE3_Betterment.Text.IndexOf(".") >= 0))) Then
            ' The pressed key is not a control or digit key.
            e.Handled = True

        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Besides formatting, this is the only place a typed betterment amount reaches the Betterment
    ''' array. The value goes into the checked slot.
    ''' </summary>
    Private Sub txtE3_Betterment_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtE3_Betterment.Validating
        If txtE3_Betterment.Text <> "" Then
            If Not IsDecimalNbr(txtE3_Betterment.Text) Then
                e.Cancel = True
                MessageBox.Show("Must enter a valid amount", "Invalid Betterment Entry", _
                      MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Else
                txtE3_Betterment.Text = Format(CDec(txtE3_Betterment.Text), "####0.00")

                ' The formatted text, for example "250.00", is stored rather than the raw input.
                If rbE3_1.Checked Then
                    Betterment(0) = txtE3_Betterment.Text
                ElseIf rbE3_2.Checked Then
                    Betterment(1) = txtE3_Betterment.Text
                ElseIf rbE3_3.Checked Then
                    Betterment(2) = txtE3_Betterment.Text
                ElseIf rbE3_4.Checked Then
                    Betterment(3) = txtE3_Betterment.Text
                ElseIf rbE3_5.Checked Then
                    Betterment(4) = txtE3_Betterment.Text
                End If

            End If
        Else
            ' An emptied box clears the checked slot, so OK copies back an empty betterment for
            ' it.
            If rbE3_1.Checked Then
                Betterment(0) = txtE3_Betterment.Text
            ElseIf rbE3_2.Checked Then
                Betterment(1) = txtE3_Betterment.Text
            ElseIf rbE3_3.Checked Then
                Betterment(2) = txtE3_Betterment.Text
            ElseIf rbE3_4.Checked Then
                Betterment(3) = txtE3_Betterment.Text
            ElseIf rbE3_5.Checked Then
                Betterment(4) = txtE3_Betterment.Text
            End If
        End If

    End Sub


    ''' <summary>
    ''' Keystroke filter for the discount amount, identical to the others.
    ''' </summary>
    Private Sub txtE3_Discount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtE3_Discount.KeyPress
        ' Allow only digits, control keys and a single decimal point.
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or _
                ((e.KeyChar = ".") And Not (txtE3_Discount.Text.IndexOf(".") >= 0))) Then
            ' The pressed key is not a control or digit key.
            e.Handled = True

        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Same empty, lone-"." and two-decimal rules as the other amount boxes.
    ''' </summary>
    Private Sub txtE3_Discount_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtE3_Discount.Validating
        If txtE3_Discount.Text <> "" Then
            If Not IsDecimalNbr(txtE3_Discount.Text) Then
                e.Cancel = True
                MessageBox.Show("Must enter a valid amount", "Invalid Discount Entry", _
                      MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Else
                txtE3_Discount.Text = Format(CDec(txtE3_Discount.Text), "####0.00")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the boxes and betterment arrays from the shared ws* values, so reopening the dialog
    ''' shows what the last OK saved.
    ''' </summary>
    Private Sub dlgE3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtE3_Deductible.Text = wsEstDeductible
        txtE3_Sublet.Text = wsEstSublet
        txtE3_Sublet_Desc.Text = wsEstSubletDesc
        txtE3_Discount.Text = wsEstDiscount
        txtE3_Discount_Comment.Text = wsEstDiscountDesc

        ' The arrays must be filled before rbE3_1 is checked below, because checking it loads slot
        ' 0 into the betterment boxes.
        Betterment(0) = wsEstBetterment
        Betterment_Comment(0) = wsEstBettermentDesc
        Betterment(1) = wsEstBetterment2
        Betterment_Comment(1) = wsEstBettermentDesc2
        Betterment(2) = wsEstBetterment3
        Betterment_Comment(2) = wsEstBettermentDesc3
        Betterment(3) = wsEstBetterment4
        Betterment_Comment(3) = wsEstBettermentDesc4
        Betterment(4) = wsEstBetterment5
        Betterment_Comment(4) = wsEstBettermentDesc5

        ' The designer leaves every radio button unchecked, so this raises rbE3_1_CheckedChanged.
        ' That shows betterment 1 and focuses its amount box.
        rbE3_1.Checked = True
        txtE3_Misc_Chrg.Text = wsEstMiscChrg
        txtE3_Misc_Chrg_Comment.Text = wsEstMiscChrgDesc

        ' The following appraisal types do not have to enter estimate amounts
        If wsRecType(0) = "A99" Then
            ' When wsRecType(0) is "A99", every entry box is disabled. The radio buttons stay
            ' enabled, so the five betterments can still be viewed. OK still copies the loaded
            ' values back unchanged.
            txtE3_Deductible.Enabled = False
            txtE3_Sublet.Enabled = False
            txtE3_Sublet_Desc.Enabled = False
            txtE3_Discount.Enabled = False
            txtE3_Discount_Comment.Enabled = False
            txtE3_Betterment.Enabled = False
            txtE3_Betterment_Comment.Enabled = False
            txtE3_Misc_Chrg.Enabled = False
            txtE3_Misc_Chrg_Comment.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged is raised both when this button becomes checked and when it is cleared, so
    ''' slot 0 is loaded into the boxes only when it becomes checked. Setting the comment text raises its
    ''' TextChanged handler, which writes it to the checked slot.
    ''' </summary>
    Private Sub rbE3_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbE3_1.CheckedChanged
        If Not rbE3_1.Checked Then Exit Sub
        txtE3_Betterment.Text = Betterment(0)
        txtE3_Betterment_Comment.Text = Betterment_Comment(0)
        ' Focusing and selecting the whole amount means the next keystroke replaces it rather than
        ' appending.
        txtE3_Betterment.Focus()
        txtE3_Betterment.SelectAll()

    End Sub

    ''' <summary>
    ''' Same slot switch as rbE3_1, for slot 1.
    ''' </summary>
    Private Sub rbE3_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbE3_2.CheckedChanged
        If Not rbE3_2.Checked Then Exit Sub
        txtE3_Betterment.Text = Betterment(1)
        txtE3_Betterment_Comment.Text = Betterment_Comment(1)
        txtE3_Betterment.Focus()
        txtE3_Betterment.SelectAll()

    End Sub

    ''' <summary>
    ''' Same slot switch as rbE3_1, for slot 2.
    ''' </summary>
    Private Sub rbE3_3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbE3_3.CheckedChanged
        If Not rbE3_3.Checked Then Exit Sub
        txtE3_Betterment.Text = Betterment(2)
        txtE3_Betterment_Comment.Text = Betterment_Comment(2)
        txtE3_Betterment.Focus()
        txtE3_Betterment.SelectAll()

    End Sub

    ''' <summary>
    ''' Same slot switch as rbE3_1, for slot 3.
    ''' </summary>
    Private Sub rbE3_4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbE3_4.CheckedChanged
        If Not rbE3_4.Checked Then Exit Sub
        txtE3_Betterment.Text = Betterment(3)
        txtE3_Betterment_Comment.Text = Betterment_Comment(3)
        txtE3_Betterment.Focus()
        txtE3_Betterment.SelectAll()

    End Sub

    ''' <summary>
    ''' Same slot switch as rbE3_1, for slot 4, the last betterment that OK copies back.
    ''' </summary>
    Private Sub rbE3_5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbE3_5.CheckedChanged
        If Not rbE3_5.Checked Then Exit Sub
        txtE3_Betterment.Text = Betterment(4)
        txtE3_Betterment_Comment.Text = Betterment_Comment(4)
        txtE3_Betterment.Focus()
        txtE3_Betterment.SelectAll()

    End Sub
End Class
