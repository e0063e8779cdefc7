Partial Public Class frmB2_Entry
    Inherits System.Windows.Forms.Form


#Region "Bottom Panel"
    ''' <summary>
    ''' Recomputes slot 2 from the entered area whenever the box loses focus, using the low and high
    ''' factor pair chosen by varComplex, and then refreshes the totals. An empty box clears slot 2
    ''' instead.
    ''' </summary>
    Private Sub txtB2_Entry_3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB2_Entry_3.LostFocus
        If Not txtB2_Entry_3.Text = "" Then
            ' This exit skips CDec on text such as "." that is not a number. Slot 2, the
            ' display and the totals all keep their previous values.
            If Not IsDecimalNbr(txtB2_Entry_3.Text) Then Exit Sub
            sq_ft = CDec(txtB2_Entry_3.Text)
            ' Only C, N and V match a case. Any other code leaves slot 2 and its display
            ' unchanged, although the totals still rerun.
            Select Case varComplex
                Case "C"
                    lhrs_low(2) = Format(sq_ft * LHRS_FACTOR_BP_C_LOW, "###0.00")
                    ' Each bound has a floor of 0.50 hours. Above 10 hours only three quarters of
                    ' the excess counts, so a product of 14.00 becomes 10 + 4 × 0.75 = 13.00.
                    If CDec(lhrs_low(2)) < 0.5 Then lhrs_low(2) = "0.50"
                    If CDec(lhrs_low(2)) > 10 Then lhrs_low(2) = Format(10 + ((CDec(lhrs_low(2)) - 10) * 0.75), "###0.00")
                    lhrs_high(2) = Format(sq_ft * LHRS_FACTOR_BP_C_HIGH, "###0.00")
                    If CDec(lhrs_high(2)) < 0.5 Then lhrs_high(2) = "0.50"
                    If CDec(lhrs_high(2)) > 10 Then lhrs_high(2) = Format(10 + ((CDec(lhrs_high(2)) - 10) * 0.75), "###0.00")
                    ' The result is shown as a range, for example "1.20 - 1.80 Hrs".
                    txtB2_Entry_Hrs3.Text = lhrs_low(2) & " - " & lhrs_high(2) & " Hrs"
                Case "N"
                    lhrs_low(2) = Format(sq_ft * LHRS_FACTOR_BP_NC_LOW, "###0.00")
                    If CDec(lhrs_low(2)) < 0.5 Then lhrs_low(2) = "0.50"
                    If CDec(lhrs_low(2)) > 10 Then lhrs_low(2) = Format(10 + ((CDec(lhrs_low(2)) - 10) * 0.75), "###0.00")
                    lhrs_high(2) = Format(sq_ft * LHRS_FACTOR_BP_NC_HIGH, "###0.00")
                    If CDec(lhrs_high(2)) < 0.5 Then lhrs_high(2) = "0.50"
                    If CDec(lhrs_high(2)) > 10 Then lhrs_high(2) = Format(10 + ((CDec(lhrs_high(2)) - 10) * 0.75), "###0.00")
                    txtB2_Entry_Hrs3.Text = lhrs_low(2) & " - " & lhrs_high(2) & " Hrs"
                Case "V"
                    ' V has a single factor, so the high bound is copied from the low one and only
                    ' one figure is shown.
                    lhrs_low(2) = Format(sq_ft * LHRS_FACTOR_BP_VC, "###0.00")
                    If CDec(lhrs_low(2)) < 0.5 Then lhrs_low(2) = "0.50"
                    If CDec(lhrs_low(2)) > 10 Then lhrs_low(2) = Format(10 + ((CDec(lhrs_low(2)) - 10) * 0.75), "###0.00")
                    lhrs_high(2) = lhrs_low(2)
                    txtB2_Entry_Hrs3.Text = lhrs_low(2) & " Hrs"
            End Select

        Else
            ' Both slots are reset so that no stale bottom-panel hours remain when the totals are
            ' recalculated.
            lhrs_low(2) = Nothing
            lhrs_high(2) = Nothing
            txtB2_Entry_Hrs3.Text = ""
        End If

        B2_Entry_Totals()
        lblB2_Entry_2.Visible = False
    End Sub

    ''' <summary>
    ''' Follows the same pattern for slot 3, with a different curve. Under 1 sq ft the hours scale
    ''' with area. From 1 sq ft up, the base factor covers the first foot and each further foot adds
    ''' LHRS_FACTOR_LI_ADDITIONAL.
    ''' </summary>
    Private Sub txtB2_Entry_4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB2_Entry_4.LostFocus
        If Not txtB2_Entry_4.Text = "" Then
            If Not IsDecimalNbr(txtB2_Entry_4.Text) Then Exit Sub
            sq_ft = CDec(txtB2_Entry_4.Text)
            Select Case varComplex
                Case "C"
                    ' At 0.4 sq ft the low bound is 0.4 × the base factor. At 3 sq ft it is the
                    ' base factor + 2 × the additional factor.
                    If CDbl(sq_ft) < 1 Then
                        lhrs_low(3) = Format(sq_ft * LHRS_FACTOR_LI_C_LOW, "###0.00")
                    Else
                        lhrs_low(3) = Format(LHRS_FACTOR_LI_C_LOW + ((sq_ft - 1) * LHRS_FACTOR_LI_ADDITIONAL), "###0.00")
                    End If
                    ' The floor here is 1.00 hour rather than 0.50. The same over-10 taper then
                    ' applies.
                    If CDec(lhrs_low(3)) < 1.0 Then lhrs_low(3) = "1.00"
                    If CDec(lhrs_low(3)) > 10 Then lhrs_low(3) = Format(10 + ((CDec(lhrs_low(3)) - 10) * 0.75), "###0.00")

                    ' The high bound uses its own base factor but the same per-foot increment.
                    ' From 1 sq ft upward, high and low therefore differ by a fixed amount before
                    ' the floor and taper are applied.
                    If CDbl(sq_ft) < 1 Then
                        lhrs_high(3) = Format(sq_ft * LHRS_FACTOR_LI_C_HIGH, "###0.00")
                    Else
                        lhrs_high(3) = Format(LHRS_FACTOR_LI_C_HIGH + ((sq_ft - 1) * LHRS_FACTOR_LI_ADDITIONAL), "###0.00")
                    End If
                    If CDec(lhrs_high(3)) < 1.0 Then lhrs_high(3) = "1.00"
                    If CDec(lhrs_high(3)) > 10 Then lhrs_high(3) = Format(10 + ((CDec(lhrs_high(3)) - 10) * 0.75), "###0.00")
                    txtB2_Entry_Hrs4.Text = lhrs_low(3) & " - " & lhrs_high(3) & " Hrs"
                Case "N"

                    If CDbl(sq_ft) < 1 Then
                        lhrs_low(3) = Format(sq_ft * LHRS_FACTOR_LI_NC_LOW, "###0.00")
                    Else
                        lhrs_low(3) = Format(LHRS_FACTOR_LI_NC_LOW + ((sq_ft - 1) * LHRS_FACTOR_LI_ADDITIONAL), "###0.00")
                    End If
                    If CDec(lhrs_low(3)) < 1.0 Then lhrs_low(3) = "1.00"
                    If CDec(lhrs_low(3)) > 10 Then lhrs_low(3) = Format(10 + ((CDec(lhrs_low(3)) - 10) * 0.75), "###0.00")

                    If CDbl(sq_ft) < 1 Then
                        lhrs_high(3) = Format(sq_ft * LHRS_FACTOR_LI_NC_HIGH, "###0.00")
                    Else
                        lhrs_high(3) = Format(LHRS_FACTOR_LI_NC_HIGH + ((sq_ft - 1) * LHRS_FACTOR_LI_ADDITIONAL), "###0.00")
                    End If
                    If CDec(lhrs_high(3)) < 1.0 Then lhrs_high(3) = "1.00"
                    If CDec(lhrs_high(3)) > 10 Then lhrs_high(3) = Format(10 + ((CDec(lhrs_high(3)) - 10) * 0.75), "###0.00")
                    txtB2_Entry_Hrs4.Text = lhrs_low(3) & " - " & lhrs_high(3) & " Hrs"
                Case "V"

                    If CDbl(sq_ft) < 1 Then
                        lhrs_low(3) = Format(sq_ft * LHRS_FACTOR_LI_VC, "###0.00")
                    Else
                        lhrs_low(3) = Format(LHRS_FACTOR_LI_VC + ((sq_ft - 1) * LHRS_FACTOR_LI_ADDITIONAL), "###0.00")
                    End If
                    If CDec(lhrs_low(3)) < 1.0 Then lhrs_low(3) = "1.00"
                    If CDec(lhrs_low(3)) > 10 Then lhrs_low(3) = Format(10 + ((CDec(lhrs_low(3)) - 10) * 0.75), "###0.00")

                    ' As on the bottom panel, V yields a single figure, so high mirrors low.
                    lhrs_high(3) = lhrs_low(3)
                    txtB2_Entry_Hrs4.Text = lhrs_low(3) & " Hrs"
            End Select

        Else
            lhrs_low(3) = Nothing
            lhrs_high(3) = Nothing
            txtB2_Entry_Hrs4.Text = ""
        End If
        B2_Entry_Totals()
        lblB2_Entry_2.Visible = False
    End Sub

    ''' <summary>
    ''' Prices an optional item from slots 0 and 1. Their sum is divided by 5 and scaled by 0.75,
    ''' separately for low and high, with a 0.50 floor. Slots 4 and 6 give (10 / 5) × 0.75 = 1.50,
    ''' while 1 and 1 give 0.30, which is raised to 0.50.
    ''' </summary>
    Private Sub cbxB2_Entry_Bottom_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxB2_Entry_Bottom.CheckedChanged
        If cbxB2_Entry_Bottom.Checked Then
            ' The item is only priced when at least one of the first two entry boxes has text.
            ' Otherwise just the display is blanked, and slot 4 keeps whatever it held.
            If Not (txtB2_Entry_1.Text = "") Or Not (txtB2_Entry_2.Text = "") Then
                lhrs_low(4) = Format(((CDec(lhrs_low(0)) + CDec(lhrs_low(1))) / 5) * 0.75, "###0.00")
                lhrs_high(4) = Format(((CDec(lhrs_high(0)) + CDec(lhrs_high(1))) / 5) * 0.75, "###0.00")
                If CDec(lhrs_low(4)) < 0.5 Then lhrs_low(4) = "0.50"
                If CDec(lhrs_high(4)) < 0.5 Then lhrs_high(4) = "0.50"
                ' Under V only the low figure is displayed, matching the single-value lines above,
                ' even though a separate high figure was computed.
                If varComplex = "V" Then
                    txtB2_Entry_Hrs5.Text = lhrs_low(4) & " Hrs"
                Else
                    txtB2_Entry_Hrs5.Text = lhrs_low(4) & " - " & lhrs_high(4) & " Hrs"
                End If
            Else
                txtB2_Entry_Hrs5.Text = ""
            End If
        Else
            ' Unchecking clears both the display and slot 4.
            txtB2_Entry_Hrs5.Text = ""
            lhrs_low(4) = Nothing
            lhrs_high(4) = Nothing
        End If
        B2_Entry_Totals()
    End Sub

    ''' <summary>
    ''' Only a lone "." or other text that is not a number is rejected; any other text passes and clears input_error. Setting e.Cancel
    ''' keeps focus in the box, and the flag makes the LostFocus handlers skip their conversions.
    ''' </summary>
    Private Sub txtB2_Entry_1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB2_Entry_1.Validating
        If Not txtB2_Entry_1.Text = "" Then
            If Not IsDecimalNbr(txtB2_Entry_1.Text) Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub

    ''' <summary>
    ''' Runs the same lone-point check for txtB2_Entry_2. It writes to the same shared flag.
    ''' </summary>
    Private Sub txtB2_Entry_2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB2_Entry_2.Validating
        If Not txtB2_Entry_2.Text = "" Then
            If Not IsDecimalNbr(txtB2_Entry_2.Text) Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub

    ''' <summary>
    ''' Runs the same check for the bottom-panel area box. Its result decides whether
    ''' txtB2_Entry_3_LostFocus calculates.
    ''' </summary>
    Private Sub txtB2_Entry_3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB2_Entry_3.Validating
        If Not txtB2_Entry_3.Text = "" Then
            If Not IsDecimalNbr(txtB2_Entry_3.Text) Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub

    ''' <summary>
    ''' Runs the same check for txtB2_Entry_4, which controls its LostFocus calculation.
    ''' </summary>
    Private Sub txtB2_Entry_4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB2_Entry_4.Validating
        If Not txtB2_Entry_4.Text = "" Then
            If Not IsDecimalNbr(txtB2_Entry_4.Text) Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub

    ''' <summary>
    ''' Each help link stores its own number in intExpDesc before opening dlgExpDesc. ShowDialog is
    ''' modal, so the form waits until the dialog closes.
    ''' </summary>
    Private Sub lnklblB2_Entry_Desc_35_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB2_Entry_Desc_35.LinkClicked
        intExpDesc = 35
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblB2_Entry_Desc_30_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB2_Entry_Desc_30.LinkClicked
        intExpDesc = 30
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblB2_Entry_Desc_33_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB2_Entry_Desc_33.LinkClicked
        intExpDesc = 33
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblB2_Entry_Desc_36_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB2_Entry_Desc_36.LinkClicked
        intExpDesc = 36
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblB2_Entry_Desc_37_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB2_Entry_Desc_37.LinkClicked
        intExpDesc = 37
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblB2_Entry_Desc_38_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB2_Entry_Desc_38.LinkClicked
        intExpDesc = 38
        dlgExpDesc.ShowDialog()
    End Sub
#End Region


#Region "Cabin Complete"
    ''' <summary>
    ''' Uses the same formula as the bottom checkbox, written to slot 5 and Hrs6. With the box
    ''' checked but both entry boxes empty, only the display is blanked.
    ''' </summary>
    Private Sub cbxB2_Entry_Cabin_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxB2_Entry_Cabin.CheckedChanged
        If cbxB2_Entry_Cabin.Checked Then
            If Not (txtB2_Entry_1.Text = "") Or Not (txtB2_Entry_2.Text = "") Then
                lhrs_low(5) = Format(((CDec(lhrs_low(0)) + CDec(lhrs_low(1))) / 5) * 0.75, "###0.00")
                lhrs_high(5) = Format(((CDec(lhrs_high(0)) + CDec(lhrs_high(1))) / 5) * 0.75, "###0.00")
                If CDec(lhrs_low(5)) < 0.5 Then lhrs_low(5) = "0.50"
                If CDec(lhrs_high(5)) < 0.5 Then lhrs_high(5) = "0.50"
                If varComplex = "V" Then
                    txtB2_Entry_Hrs6.Text = lhrs_low(5) & " Hrs"
                Else
                    txtB2_Entry_Hrs6.Text = lhrs_low(5) & " - " & lhrs_high(5) & " Hrs"
                End If
            Else
                txtB2_Entry_Hrs6.Text = ""
            End If
        Else
            txtB2_Entry_Hrs6.Text = ""
            lhrs_low(5) = Nothing
            lhrs_high(5) = Nothing
        End If
        B2_Entry_Totals()
    End Sub
#End Region


#Region "Overall %"
    ''' <summary>
    ''' Lets through digits, control keys such as Backspace, and a decimal point only while the text
    ''' has none, so at most one "." can be typed. Setting e.Handled = True discards the key.
    ''' </summary>
    Private Sub txtB2_Entry_Ovr_Hrs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB2_Entry_Ovr_Hrs.KeyPress
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or (e.KeyChar = "." And txtB2_Entry_Ovr_Hrs.Text.IndexOf(".") < 0) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Normalises the hour override to two decimals and may derive material from it. Tag holds the
    ''' last derived material text. If Tag is Nothing or still equals the text, material is
    ''' recomputed as hours × wsMCOST_FACTOR_REPAIR. A hand-edited value no longer matches Tag and
    ''' is kept. For an entry of 8, the text becomes "8.00" and material becomes 8 × the factor.
    ''' </summary>
    Private Sub txtB2_Entry_Ovr_Hrs_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB2_Entry_Ovr_Hrs.LostFocus
        If Not (txtB2_Entry_Ovr_Hrs.Text = "") Then
            If Not IsDecimalNbr(txtB2_Entry_Ovr_Hrs.Text) Then Exit Sub
            txtB2_Entry_Ovr_Hrs.Text = Format(CDec(txtB2_Entry_Ovr_Hrs.Text), "###0.00")
            If (txtB2_Entry_Ovr_Mat.Tag = Nothing And txtB2_Entry_Ovr_Mat.Text = "") Or txtB2_Entry_Ovr_Mat.Tag = txtB2_Entry_Ovr_Mat.Text Then
                txtB2_Entry_Ovr_Mat.Text = Format(CDec(txtB2_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_REPAIR, "####0.00")
                txtB2_Entry_Ovr_Mat.Tag = txtB2_Entry_Ovr_Mat.Text
            End If
            ' An hours override excludes both the Average and High options. Each uncheck that
            ' changes state fires that box's handler, which recalculates the totals again.
            cbxB2_Entry_Average.Checked = False
            cbxB2_Entry_High.Checked = False

        Else
            ' Clearing the hours also clears material and drops the Tag, so the next hours entry
            ' derives material from scratch.
            txtB2_Entry_Ovr_Mat.Text = ""
            txtB2_Entry_Ovr_Mat.Tag = Nothing
        End If
        B2_Entry_Totals()
    End Sub

    Private Sub txtB2_Entry_Ovr_Hrs_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB2_Entry_Ovr_Hrs.Validating
        If Not txtB2_Entry_Ovr_Hrs.Text = "" Then
            If Not IsDecimalNbr(txtB2_Entry_Ovr_Hrs.Text) Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub

    ''' <summary>
    ''' Uses the same one-decimal-point key filter as the hours override.
    ''' </summary>
    Private Sub txtB2_Entry_Ovr_Mat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB2_Entry_Ovr_Mat.KeyPress
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or (e.KeyChar = "." And txtB2_Entry_Ovr_Mat.Text.IndexOf(".") < 0) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Formats a typed material value to two decimals. If the box is left empty while hours exist,
    ''' it restores the derived value and records it in Tag, so later hour changes keep it in step.
    ''' </summary>
    Private Sub txtB2_Entry_Ovr_Mat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB2_Entry_Ovr_Mat.LostFocus
        If Not (txtB2_Entry_Ovr_Mat.Text = "") Then
            If Not IsDecimalNbr(txtB2_Entry_Ovr_Mat.Text) Then Exit Sub
            txtB2_Entry_Ovr_Mat.Text = Format(CDec(txtB2_Entry_Ovr_Mat.Text), "####0.00")
        Else
            If Not (txtB2_Entry_Ovr_Hrs.Text = "") Then
                If input_error = True Then Exit Sub
                ' The value is derived exactly as in the hours handler, so an emptied material box
                ' reverts to the automatic figure.
                txtB2_Entry_Ovr_Mat.Text = Format(CDec(txtB2_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_REPAIR, "####0.00")
                txtB2_Entry_Ovr_Mat.Tag = txtB2_Entry_Ovr_Mat.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the same lone-point check for the material override, which gates both branches of its
    ''' LostFocus handler.
    ''' </summary>
    Private Sub txtB2_Entry_Ovr_Mat_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB2_Entry_Ovr_Mat.Validating
        If Not txtB2_Entry_Ovr_Mat.Text = "" Then
            If Not IsDecimalNbr(txtB2_Entry_Ovr_Mat.Text) Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub


    ''' <summary>
    ''' Average and High exclude each other. Checking one unchecks the other and wipes both
    ''' overrides and the Tag. Unchecking only refreshes the totals.
    ''' </summary>
    Private Sub cbxB2_Entry_Average_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxB2_Entry_Average.CheckedChanged
        If cbxB2_Entry_Average.Checked Then
            cbxB2_Entry_High.Checked = False

            ' Setting Text in code does not move focus, so the override LostFocus handlers do not
            ' run here.
            txtB2_Entry_Ovr_Hrs.Text = ""
            txtB2_Entry_Ovr_Mat.Text = ""
            txtB2_Entry_Ovr_Mat.Tag = Nothing
        End If
        B2_Entry_Totals()
    End Sub

    ''' <summary>
    ''' Mirrors the Average handler. Checking High clears Average along with the hour and material
    ''' overrides.
    ''' </summary>
    Private Sub cbxB2_Entry_High_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxB2_Entry_High.CheckedChanged
        If cbxB2_Entry_High.Checked Then
            cbxB2_Entry_Average.Checked = False

            txtB2_Entry_Ovr_Hrs.Text = ""
            txtB2_Entry_Ovr_Mat.Text = ""
            txtB2_Entry_Ovr_Mat.Tag = Nothing
        End If
        B2_Entry_Totals()
    End Sub

    ''' <summary>
    ''' Stores help number 43 and opens the description dialog modally, in the same way as the other
    ''' links.
    ''' </summary>
    Private Sub lnklblB2_Entry_Desc_43_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        intExpDesc = 43
        dlgExpDesc.ShowDialog()
    End Sub

    ''' <summary>
    ''' Stores help number 44 before showing the same modal dialog.
    ''' </summary>
    Private Sub lnklblB2_Entry_Desc_44_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB2_Entry_Desc_44.LinkClicked
        intExpDesc = 44
        dlgExpDesc.ShowDialog()
    End Sub
#End Region


End Class
