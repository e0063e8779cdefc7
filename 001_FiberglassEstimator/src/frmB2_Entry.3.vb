Partial Public Class frmB2_Entry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' F5 opens dlgS1 modally, then replaces the box text with wsAns, discarding whatever was
    ''' typed.
    ''' </summary>
    Private Sub txtB2_Entry_4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtB2_Entry_4.KeyDown
        If e.KeyValue = Keys.F5 Then
            dlgS1.ShowDialog()
            txtB2_Entry_4.Text = wsAns
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' In VB, And binds tighter than Or. A key therefore passes if it is a digit, a control key
    ''' such as Backspace, or a period when the text has none yet. For example, a second "." typed
    ''' into "2.5" is rejected. Text pasted into the box does not go through this filter.
    ''' </summary>
    Private Sub txtB2_Entry_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB2_Entry_4.KeyPress
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or (e.KeyChar = ".") And txtB2_Entry_4.Text.IndexOf(".") < 0 Then
            e.Handled = False
        Else
            e.Handled = True
        End If
        Exit Sub
    End Sub


    ''' <summary>
    ''' The hint label stays visible until the end of one of the two area LostFocus handlers, which
    ''' hide it after the totals run.
    ''' </summary>
    Private Sub txtB2_Entry_3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB2_Entry_3.GotFocus
        lblB2_Entry_2.Visible = True
    End Sub


    ''' <summary>
    ''' Same F5 behaviour as box 4: after the modal dialog closes, the box text is replaced with
    ''' wsAns.
    ''' </summary>
    Private Sub txtB2_Entry_3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtB2_Entry_3.KeyDown
        If e.KeyValue = Keys.F5 Then
            dlgS1.ShowDialog()
            txtB2_Entry_3.Text = wsAns
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same key filter as box 4: digits, control keys and a single period are allowed.
    ''' </summary>
    Private Sub txtB2_Entry_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB2_Entry_3.KeyPress
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or (e.KeyChar = ".") And txtB2_Entry_3.Text.IndexOf(".") < 0 Then
            e.Handled = False
        Else
            e.Handled = True
        End If
        Exit Sub
    End Sub

    Private Sub lnklblB2_Entry_26_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        intExpDesc = 26
        dlgExpDesc.ShowDialog()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Each link stores its own number in the shared intExpDesc before showing dlgExpDesc modally,
    ''' so intExpDesc holds the number of the last link clicked.
    ''' </summary>
    Private Sub lnklblB2_Entry_Desc_20_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB2_Entry_Desc_20.LinkClicked
        intExpDesc = 20
        dlgExpDesc.ShowDialog()
        Exit Sub
    End Sub

    Private Sub lnklblB2_Entry_Desc_26_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB2_Entry_Desc_26.LinkClicked
        intExpDesc = 26
        dlgExpDesc.ShowDialog()
        Exit Sub
    End Sub

    Private Sub lnklblB2_Entry_Desc_23_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB2_Entry_Desc_23.LinkClicked
        intExpDesc = 23
        dlgExpDesc.ShowDialog()
        Exit Sub
    End Sub

    Private Sub lnklblB2_Entry_Desc_32_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB2_Entry_Desc_32.LinkClicked
        intExpDesc = 32
        dlgExpDesc.ShowDialog()
        Exit Sub
    End Sub

    Private Sub lnklblB2_Entry_Desc_21_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB2_Entry_Desc_21.LinkClicked
        intExpDesc = 21
        dlgExpDesc.ShowDialog()
        Exit Sub
    End Sub

    Private Sub lnklblB2_Entry_Desc_22_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB2_Entry_Desc_22.LinkClicked
        intExpDesc = 22
        dlgExpDesc.ShowDialog()
        Exit Sub
    End Sub

    Private Sub lnklblB2_Entry_Desc_19_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB2_Entry_Desc_19.LinkClicked
        intExpDesc = 19
        dlgExpDesc.ShowDialog()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Recomputes area 1, then the bottom and cabin allowances (both depend on areas 1 and 2), then
    ''' the totals. This order matters: the allowances read slot 0, and the totals read every slot.
    ''' </summary>
    Private Sub txtB2_Entry_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB2_Entry_1.LostFocus
        If txtB2_Entry_1.Text <> "" Then

            If Not IsDecimalNbr(txtB2_Entry_1.Text) Then
                Exit Sub
            End If

            sq_ft = CDec(txtB2_Entry_1.Text)

            ' varComplex picks the rate pair. A value other than C, N or V matches no case,
            ' leaving slot 0 and the hours box unchanged.
            Select Case varComplex
                Case "C"c
                    ' Low hours are square feet times the rate, rounded to two decimals by Format.
                    ' The result is then raised to at least 1.00. Above 10, only 75% of the excess
                    ' counts. For example, a raw 14.00 becomes 10 + 4 × 0.75 = 13.00, and a raw
                    ' 0.60 becomes 1.00.
                    lhrs_low(0) = Format((sq_ft * LHRS_FACTOR_FR_C_LOW), "###0.00")
                    If CDbl(CDec(lhrs_low(0))) < 1 Then
                        lhrs_low(0) = "1.00"
                    ElseIf CDec(lhrs_low(0)) > 10 Then
                        lhrs_low(0) = Format((10 + (CDec(lhrs_low(0)) - 10) * 0.75), "###0.00")
                    End If

                    ' The high bound uses the high rate, with the same 1.00 floor and the same 75%
                    ' taper above 10.
                    lhrs_high(0) = Format((sq_ft * LHRS_FACTOR_FR_C_HIGH), "###0.00")
                    If CDbl(CDec(lhrs_high(0))) < 1 Then
                        lhrs_high(0) = "1.00"
                    ElseIf CDec(lhrs_high(0)) > 10 Then
                        lhrs_high(0) = Format((10 + (CDec(lhrs_high(0)) - 10) * 0.75), "###0.00")
                    End If

                    txtB2_Entry_Hrs1.Text = lhrs_low(0) & " - " & lhrs_high(0) & " Hrs"

                ' Same steps as "C", using the N rate pair for the low and high bounds.
                Case "N"c
                    lhrs_low(0) = Format((sq_ft * LHRS_FACTOR_FR_NC_LOW), "###0.00")
                    If CDbl(CDec(lhrs_low(0))) < 1 Then
                        lhrs_low(0) = "1.00"
                    ElseIf CDec(lhrs_low(0)) > 10 Then
                        lhrs_low(0) = Format((10 + (CDec(lhrs_low(0)) - 10) * 0.75), "###0.00")
                    End If

                    lhrs_high(0) = Format((sq_ft * LHRS_FACTOR_FR_NC_HIGH), "###0.00")
                    If CDbl(CDec(lhrs_high(0))) < 1 Then
                        lhrs_high(0) = "1.00"
                    ElseIf CDec(lhrs_high(0)) > 10 Then
                        lhrs_high(0) = Format((10 + (CDec(lhrs_high(0)) - 10) * 0.75), "###0.00")
                    End If

                    txtB2_Entry_Hrs1.Text = lhrs_low(0) & " - " & lhrs_high(0) & " Hrs"

                ' "V" uses a single rate. The low value is computed, floored and tapered, then
                ' copied to high, and the box shows one figure instead of a range.
                Case "V"c
                    lhrs_low(0) = Format((sq_ft * LHRS_FACTOR_FR_VC), "###0.00")
                    If CDbl(CDec(lhrs_low(0))) < 1 Then
                        lhrs_low(0) = "1.00"
                    ElseIf CDec(lhrs_low(0)) > 10 Then
                        lhrs_low(0) = Format((10 + (CDec(lhrs_low(0)) - 10) * 0.75), "###0.00")
                    End If
                    lhrs_high(0) = lhrs_low(0)
                    txtB2_Entry_Hrs1.Text = lhrs_low(0) & " Hrs"
            End Select
        Else
            ' Clearing the box empties both slots, so the allowance check below and the totals
            ' treat area 1 as absent.
            lhrs_low(0) = Nothing
            lhrs_high(0) = Nothing
            txtB2_Entry_Hrs1.Text = ""
        End If

        ' The bottom allowance is (low0 + low1) / 5 × 0.75, i.e. 15% of the combined area hours,
        ' with a floor of 0.50. For example, 4.00 and 2.00 give 6 / 5 × 0.75 = 0.90, and 1.00 and
        ' 1.00 give 0.30, raised to 0.50. The allowance is cleared only when both area slots are
        ' Nothing. If the box is unchecked, slot 4 keeps its old value, but the totals skip it.
        If cbxB2_Entry_Bottom.Checked = True Then
            If lhrs_low(0) Is Nothing And lhrs_low(1) Is Nothing Then
                lhrs_low(4) = Nothing
                lhrs_high(4) = Nothing
                txtB2_Entry_Hrs5.Text = ""
            Else
                lhrs_low(4) = Format((((CDec(lhrs_low(0)) + CDec(lhrs_low(1))) / CDec(5)) * 0.75), "###0.00")
                lhrs_high(4) = Format((((CDec(lhrs_high(0)) + CDec(lhrs_high(1))) / CDec(5)) * 0.75), "###0.00")
                If CDbl(CDec(lhrs_low(4))) < 0.5 Then
                    lhrs_low(4) = "0.50"
                End If
                If CDbl(CDec(lhrs_high(4))) < 0.5 Then
                    lhrs_high(4) = "0.50"
                End If
                If varComplex = "V" Then
                    txtB2_Entry_Hrs5.Text = lhrs_low(4) & " Hrs"
                Else
                    txtB2_Entry_Hrs5.Text = lhrs_low(4) & " - " & lhrs_high(4) & " Hrs"
                End If
            End If
        End If

        ' The cabin allowance uses the same formula, floor and display rule as the bottom
        ' allowance, but is stored in slot 5 and shown in its own box.
        If cbxB2_Entry_Cabin.Checked = True Then
            If lhrs_low(0) Is Nothing And lhrs_low(1) Is Nothing Then
                lhrs_low(5) = Nothing
                lhrs_high(5) = Nothing
                txtB2_Entry_Hrs6.Text = ""
            Else
                lhrs_low(5) = Format((((CDec(lhrs_low(0)) + CDec(lhrs_low(1))) / CDec(5)) * 0.75), "###0.00")
                lhrs_high(5) = Format((((CDec(lhrs_high(0)) + CDec(lhrs_high(1))) / CDec(5)) * 0.75), "###0.00")
                If CDbl(CDec(lhrs_low(5))) < 0.5 Then
                    lhrs_low(5) = "0.50"
                End If
                If CDbl(CDec(lhrs_high(5))) < 0.5 Then
                    lhrs_high(5) = "0.50"
                End If
                If varComplex = "V" Then
                    txtB2_Entry_Hrs6.Text = lhrs_low(5) & " Hrs"
                Else
                    txtB2_Entry_Hrs6.Text = lhrs_low(5) & " - " & lhrs_high(5) & " Hrs"
                End If
            End If
        End If

        ' Totals run even when the entry was just cleared, so emptying a box removes its hours
        ' from the totals at once.
        B2_Entry_Totals()
        lblB2_Entry_2.Visible = False
        Exit Sub
    End Sub

    ''' <summary>
    ''' Sums every hour slot whose entry box has text, plus each checked allowance, then derives
    ''' material cost and decides whether the add button is enabled. It selects slots by box text,
    ''' not by whether the slot is Nothing, so a slot must hold a number string whenever its box is
    ''' non-empty.
    ''' </summary>
    Private Sub B2_Entry_Totals()
        Dim total_mhrs_low As Decimal = 0
        Dim total_mhrs_high As Decimal = 0
        Dim mat_cost_low As Decimal = 0
        Dim mat_cost_high As Decimal = 0

        ' totals
        If txtB2_Entry_1.Text <> "" Then
            total_mhrs_low = total_mhrs_low + CDec(lhrs_low(0))
            total_mhrs_high = total_mhrs_high + CDec(lhrs_high(0))
        End If
        If txtB2_Entry_2.Text <> "" Then
            total_mhrs_low = total_mhrs_low + CDec(lhrs_low(1))
            total_mhrs_high = total_mhrs_high + CDec(lhrs_high(1))
        End If
        If txtB2_Entry_3.Text <> "" Then
            total_mhrs_low = total_mhrs_low + CDec(lhrs_low(2))
            total_mhrs_high = total_mhrs_high + CDec(lhrs_high(2))
        End If
        If txtB2_Entry_4.Text <> "" Then
            total_mhrs_low = total_mhrs_low + CDec(lhrs_low(3))
            total_mhrs_high = total_mhrs_high + CDec(lhrs_high(3))
        End If
        If cbxB2_Entry_Bottom.Checked = True Then
            total_mhrs_low = total_mhrs_low + CDec(lhrs_low(4))
            total_mhrs_high = total_mhrs_high + CDec(lhrs_high(4))
        End If

        If cbxB2_Entry_Cabin.Checked = True Then
            total_mhrs_low = total_mhrs_low + CDec(lhrs_low(5))
            total_mhrs_high = total_mhrs_high + CDec(lhrs_high(5))
        End If

        ' Only the low total is tested here. When it is zero, every output box is cleared, the
        ' estimate is marked incomplete and the add button is disabled.
        If total_mhrs_low > 0 Then
            ' Each total is formatted to two decimals, converted to Double and passed to BRound
            ' with 10. The value BRound returns is what is displayed and what the material cost is
            ' based on.
            total_mhrs_low = BRound(CDbl(Format((total_mhrs_low), "###0.00")), 10)
            total_mhrs_high = BRound(CDbl(Format((total_mhrs_high), "###0.00")), 10)
            ' Material cost is total hours times wsMCOST_FACTOR_REPAIR, computed for both bounds,
            ' so it follows the rounded hours rather than the raw sum.
            mat_cost_low = total_mhrs_low * wsMCOST_FACTOR_REPAIR
            mat_cost_high = total_mhrs_high * wsMCOST_FACTOR_REPAIR

            ' populate the totals
            txtB2_Entry_Total_Low.Text = Format((total_mhrs_low), "###0.00")
            ' For "V" only the low total and low cost are shown. The high boxes are blanked
            ' because high equals low.
            If varComplex = "V" Then
                txtB2_Entry_Total_High.Text = ""
            Else
                txtB2_Entry_Total_High.Text = Format((total_mhrs_high), "###0.00")
            End If
            txtB2_Entry_MLow.Text = Format((mat_cost_low), "####0.00")
            If varComplex = "V" Then
                txtB2_Entry_MHigh.Text = ""
            Else
                txtB2_Entry_MHigh.Text = Format((mat_cost_high), "####0.00")
            End If
            ' The estimate counts as complete when any one of these choices is present. The add
            ' button is enabled only if a description is also entered. A missing description does
            ' not disable the button here, so it keeps its previous state.
            If varComplex = "V" Or cbxB2_Entry_Average.Checked = True Or cbxB2_Entry_High.Checked = True Or txtB2_Entry_Ovr_Hrs.Text <> "" Then
                swEst = True
                If txtB2_Entry_Desc.Text <> "" Then
                    btnB2_Entry_Add.Enabled = True
                End If
            Else
                swEst = False
                btnB2_Entry_Add.Enabled = False
            End If
        Else
            txtB2_Entry_Total_Low.Text = ""
            txtB2_Entry_Total_High.Text = ""
            txtB2_Entry_MLow.Text = ""
            txtB2_Entry_MHigh.Text = ""
            swEst = False
            btnB2_Entry_Add.Enabled = False
        End If

        Exit Sub
    End Sub

    ''' <summary>
    ''' Follows the same flow as area 1 (compute, allowances, totals, hide the hint). The difference
    ''' is that hours are priced from a first-square-foot rate plus an additional rate, with a lower
    ''' floor.
    ''' </summary>
    Private Sub txtB2_Entry_2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB2_Entry_2.LostFocus
        If txtB2_Entry_2.Text <> "" Then

            If Not IsDecimalNbr(txtB2_Entry_2.Text) Then
                Exit Sub
            End If

            sq_ft = CDec(txtB2_Entry_2.Text)

            Select Case varComplex
                Case "C"c
                    ' Under 1 sq ft, the first rate is prorated. From 1 sq ft on, the first square
                    ' foot costs LHRS_FACTOR_SD_FIRST and each further square foot costs the
                    ' additional rate. For example, 3 sq ft gives FIRST + 2 × additional, and 0.5
                    ' sq ft gives 0.5 × FIRST.
                    If CDbl(sq_ft) < 1 Then
                        lhrs_low(1) = Format((sq_ft * LHRS_FACTOR_SD_FIRST), "###0.00")
                    Else
                        lhrs_low(1) = Format((LHRS_FACTOR_SD_FIRST + ((sq_ft - 1) * LHRS_FACTOR_SD_C_LOW_ADDITIONAL)), "###0.00")
                    End If
                    ' The floor here is 0.50 rather than area 1's 1.00. Above 10, the excess is
                    ' still counted at 75%, so a raw 12.00 becomes 11.50.
                    If CDbl(CDec(lhrs_low(1))) < 0.5 Then
                        lhrs_low(1) = "0.50"
                    ElseIf CDec(lhrs_low(1)) > 10 Then
                        lhrs_low(1) = Format((10 + (CDec(lhrs_low(1)) - 10) * 0.75), "###0.00")
                    End If

                    ' The high bound uses the same prorating and first-square-foot rule, but with
                    ' the C high additional rate.
                    If CDbl(sq_ft) < 1 Then
                        lhrs_high(1) = Format((sq_ft * LHRS_FACTOR_SD_FIRST), "###0.00")
                    Else
                        lhrs_high(1) = Format((LHRS_FACTOR_SD_FIRST + ((sq_ft - 1) * LHRS_FACTOR_SD_C_HIGH_ADDITIONAL)), "###0.00")
                    End If
                    If CDbl(CDec(lhrs_high(1))) < 0.5 Then
                        lhrs_high(1) = "0.50"
                    ElseIf CDec(lhrs_high(1)) > 10 Then
                        lhrs_high(1) = Format((10 + (CDec(lhrs_high(1)) - 10) * 0.75), "###0.00")
                    End If

                    txtB2_Entry_Hrs2.Text = lhrs_low(1) & " - " & lhrs_high(1) & " Hrs"

                ' Same steps as "C", using the N low and high additional rates.
                Case "N"c
                    If CDbl(sq_ft) < 1 Then
                        lhrs_low(1) = Format((sq_ft * LHRS_FACTOR_SD_FIRST), "###0.00")
                    Else
                        lhrs_low(1) = Format((LHRS_FACTOR_SD_FIRST + ((sq_ft - 1) * LHRS_FACTOR_SD_NC_LOW_ADDITIONAL)), "###0.00")
                    End If
                    If CDbl(CDec(lhrs_low(1))) < 0.5 Then
                        lhrs_low(1) = "0.50"
                    ElseIf CDec(lhrs_low(1)) > 10 Then
                        lhrs_low(1) = Format((10 + (CDec(lhrs_low(1)) - 10) * 0.75), "###0.00")
                    End If

                    If CDbl(sq_ft) < 1 Then
                        lhrs_high(1) = Format((sq_ft * LHRS_FACTOR_SD_FIRST), "###0.00")
                    Else
                        lhrs_high(1) = Format((LHRS_FACTOR_SD_FIRST + ((sq_ft - 1) * LHRS_FACTOR_SD_NC_HIGH_ADDITIONAL)), "###0.00")
                    End If
                    If CDbl(CDec(lhrs_high(1))) < 0.5 Then
                        lhrs_high(1) = "0.50"
                    ElseIf CDec(lhrs_high(1)) > 10 Then
                        lhrs_high(1) = Format((10 + (CDec(lhrs_high(1)) - 10) * 0.75), "###0.00")
                    End If

                    txtB2_Entry_Hrs2.Text = lhrs_low(1) & " - " & lhrs_high(1) & " Hrs"

                ' "V" computes the low value with the C high additional rate, applies the 0.50
                ' floor and taper, then copies it to high for a single figure.
                Case "V"c
                    If CDbl(sq_ft) < 1 Then
                        lhrs_low(1) = Format((sq_ft * LHRS_FACTOR_SD_FIRST), "###0.00")
                    Else
                        lhrs_low(1) = Format((LHRS_FACTOR_SD_FIRST + ((sq_ft - 1) * LHRS_FACTOR_SD_C_HIGH_ADDITIONAL)), "###0.00")
                    End If
                    If CDbl(CDec(lhrs_low(1))) < 0.5 Then
                        lhrs_low(1) = "0.50"
                    ElseIf CDec(lhrs_low(1)) > 10 Then
                        lhrs_low(1) = Format((10 + (CDec(lhrs_low(1)) - 10) * 0.75), "###0.00")
                    End If
                    lhrs_high(1) = lhrs_low(1)
                    txtB2_Entry_Hrs2.Text = lhrs_low(1) & " Hrs"
            End Select
        Else
            ' Clearing area 2 empties slot 1, so the allowances below depend on area 1 alone, or
            ' are cleared if area 1 is empty too.
            lhrs_low(1) = Nothing
            lhrs_high(1) = Nothing
            txtB2_Entry_Hrs2.Text = ""
        End If

        ' Both allowances are recomputed because slot 1 has just changed. Their formula, 0.50
        ' floor and "V" single-figure display match area 1's handler.
        If cbxB2_Entry_Bottom.Checked = True Then
            If lhrs_low(0) Is Nothing And lhrs_low(1) Is Nothing Then
                lhrs_low(4) = Nothing
                lhrs_high(4) = Nothing
                txtB2_Entry_Hrs5.Text = ""
            Else
                lhrs_low(4) = Format((((CDec(lhrs_low(0)) + CDec(lhrs_low(1))) / CDec(5)) * 0.75), "###0.00")
                lhrs_high(4) = Format((((CDec(lhrs_high(0)) + CDec(lhrs_high(1))) / CDec(5)) * 0.75), "###0.00")
                If CDbl(CDec(lhrs_low(4))) < 0.5 Then
                    lhrs_low(4) = "0.50"
                End If
                If CDbl(CDec(lhrs_high(4))) < 0.5 Then
                    lhrs_high(4) = "0.50"
                End If
                If varComplex = "V" Then
                    txtB2_Entry_Hrs5.Text = lhrs_low(4) & " Hrs"
                Else
                    txtB2_Entry_Hrs5.Text = lhrs_low(4) & " - " & lhrs_high(4) & " Hrs"
                End If
            End If
        End If

        ' The cabin allowance uses the same recomputation as the bottom allowance, written to slot
        ' 5.
        If cbxB2_Entry_Cabin.Checked = True Then
            If lhrs_low(0) Is Nothing And lhrs_low(1) Is Nothing Then
                lhrs_low(5) = Nothing
                lhrs_high(5) = Nothing
                txtB2_Entry_Hrs6.Text = ""
            Else
                lhrs_low(5) = Format((((CDec(lhrs_low(0)) + CDec(lhrs_low(1))) / CDec(5)) * 0.75), "###0.00")
                lhrs_high(5) = Format((((CDec(lhrs_high(0)) + CDec(lhrs_high(1))) / CDec(5)) * 0.75), "###0.00")
                If CDbl(CDec(lhrs_low(5))) < 0.5 Then
                    lhrs_low(5) = "0.50"
                End If
                If CDbl(CDec(lhrs_high(5))) < 0.5 Then
                    lhrs_high(5) = "0.50"
                End If
                If varComplex = "V" Then
                    txtB2_Entry_Hrs6.Text = lhrs_low(5) & " Hrs"
                Else
                    txtB2_Entry_Hrs6.Text = lhrs_low(5) & " - " & lhrs_high(5) & " Hrs"
                End If
            End If
        End If

        ' The totals pick up the new slot 1 and allowance values. Hiding the hint label afterwards
        ' ends the cycle begun when box 3 gained focus.
        B2_Entry_Totals()
        lblB2_Entry_2.Visible = False
        Exit Sub
    End Sub

End Class
