''' <summary>
''' Values move as strings between the count boxes, the lhrs_low slots and the result boxes. Each
''' LostFocus or CheckedChanged handler recomputes its own part and then calls B5_Entry_Totals,
''' which sums the active parts.
''' </summary>
Public Class frmB5_Entry

    ''' <summary>
    ''' Shared by all four Validating handlers: it is set when one of them cancels for a zero count
    ''' or a lone ".", and cleared when any of them accepts. The LostFocus handlers skip their
    ''' calculation while it is set, so this one flag covers every input box.
    ''' </summary>
    Private input_error As Boolean
    ''' <summary>
    ''' True only while B5_Entry_Totals last found a positive hour total; the description's
    ''' TextChanged handler reads it when deciding whether ADD may be enabled.
    ''' </summary>
    Private swEst As Boolean
    ''' <summary>
    ''' Holds the parsed count for both count LostFocus handlers; it matters only during one
    ''' calculation.
    ''' </summary>
    Private nbr_chips As Integer

    'Array to hold low estimates from inputs
    Private lhrs_low(3) As String

    ''' <summary>
    ''' Any loss of activation closes the form. Opening the back screen, the menu, or the menu after
    ''' ADD therefore disposes it, along with any entries not yet added.
    ''' </summary>
    Private Sub frmB5_Entry_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Me.Close()
    End Sub

    ''' <summary>
    ''' Besides drawing the divider and the footer, Load sets the remaining-character counter to the
    ''' description's MaxLength of 120 and clears swEst and the four lhrs_low slots. Slot 0 holds
    ''' small-chip hours, 1 the hull-bottom extra, 2 the cabin extra and 3 larger-chip hours, each
    ''' as a two-decimal string.
    ''' </summary>
    Private Sub frmB5_Entry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'add boundary line to forms
        Dim l As New Label
        ' The 1-pixel black label at y 350 draws a rule between the count and checkbox rows above
        ' and the totals and override boxes below.
        l.Location = New Point(0, 350)
        l.Size = New Size(Me.Width, 1)
        l.BorderStyle = BorderStyle.None
        l.BackColor = Color.Black
        l.Text = ""
        Me.Controls.Add(l)

        lblB5_Entry_Footer.Text = My.Resources.Footer_Text.ToString

        'Initialize Description character count
        txtB5_Entry_Count.Text = txtB5_Entry_Desc.MaxLength.ToString

        swEst = False

        'Initialize array
        lhrs_low(0) = Nothing
        lhrs_low(1) = Nothing
        lhrs_low(2) = Nothing
        lhrs_low(3) = Nothing

    End Sub

    ''' <summary>
    ''' Opens frmB as a child of mdiMain; once that form takes activation, the Deactivate handler
    ''' closes this one.
    ''' </summary>
    Private Sub lnklblB5_Entry_Back_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB5_Entry_Back.LinkClicked
        Dim frmB As New frmB
        frmB.MdiParent = mdiMain
        frmB.Show()
        Exit Sub
    End Sub

    Private Sub lnklblB5_Entry_Menu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB5_Entry_Menu.LinkClicked
        Dim frmMenu As New frmMenu
        frmMenu.MdiParent = mdiMain
        frmMenu.Show()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Only digits and control keys such as Backspace get through. With MaxLength 3 the count can
    ''' run from 0 to 999, and the Validating handler refuses zero.
    ''' </summary>
    Private Sub txtB5_Entry_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB5_Entry_1.KeyPress

        'Allow only numeric input or control characters
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub

    Private Sub txtB5_Entry_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB5_Entry_2.KeyPress

        'Allow only numeric input or control characters
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub

    ''' <summary>
    ''' The count boxes are cleared before the checkboxes are unticked. Unticking raises the
    ''' CheckedChanged handlers, which call B5_Entry_Totals, and the last of those calls runs with
    ''' both counts empty and both boxes unticked, so the totals end blank. Clearing the description
    ''' raises its TextChanged handler, which keeps ADD disabled.
    ''' </summary>
    Private Sub btnB5_Entry_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB5_Entry_Reset.Click

        'Reset all labor and material points to original fresh screen and call focus to top of screen
        txtB5_Entry_1.Text = ""
        txtB5_Entry_2.Text = ""
        cbxB5_Entry_Bottom.Checked = False
        cbxB5_Entry_Cabin.Checked = False
        txtB5_Entry_Hrs1.Text = ""
        txtB5_Entry_Hrs2.Text = ""
        txtB5_Entry_Hrs3.Text = ""
        txtB5_Entry_Hrs4.Text = ""
        txtB5_Entry_Low.Text = ""
        txtB5_Entry_MLow.Text = ""
        txtB5_Entry_Ovr_Hrs.Text = ""
        txtB5_Entry_Ovr_Mat.Text = ""
        txtB5_Entry_Ovr_Mat.Tag = Nothing
        lhrs_low(0) = Nothing
        lhrs_low(1) = Nothing
        lhrs_low(2) = Nothing
        lhrs_low(3) = Nothing

        swEst = False
        btnB5_Entry_Add.Enabled = False
        txtB5_Entry_Desc.Text = ""
        txtB5_Entry_1.Focus()

    End Sub

    ''' <summary>
    ''' Writes the estimate into row wsSub of the shared worksheet arrays, then clears the screen,
    ''' enables saving and opens the menu. ADD is enabled only after B5_Entry_Totals has set swEst
    ''' and filled the hours and material boxes, with a description present.
    ''' </summary>
    Private Sub btnB5_Entry_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB5_Entry_Add.Click


        wsRecType(wsSub) = "B5N"

        wsDesc(wsSub) = txtB5_Entry_Desc.Text
        ' This screen produces a single estimate, so the same hours and material go into both the
        ' low and the high columns.
        wsLbrHrsLow(wsSub) = txtB5_Entry_Low.Text
        wsLbrHrsHigh(wsSub) = txtB5_Entry_Low.Text
        wsMatLow(wsSub) = txtB5_Entry_MLow.Text
        wsMatHigh(wsSub) = txtB5_Entry_MLow.Text

        wsF1SqFt(wsSub) = txtB5_Entry_1.Text
        ' F1 carries the small-chip count with lhrs_low(0), and F2 the larger-chip count with
        ' lhrs_low(3). The high-hours slots stay empty because there is no high estimate.
        wsF1LHrs(wsSub) = lhrs_low(0)
        wsF1HHrs(wsSub) = Nothing

        wsF2SqFt(wsSub) = txtB5_Entry_2.Text
        wsF2LHrs(wsSub) = lhrs_low(3)
        wsF2HHrs(wsSub) = Nothing

        ' Only two count rows exist here, so the third and fourth factor slots are always emptied.
        wsF3SqFt(wsSub) = Nothing
        wsF3LHrs(wsSub) = Nothing
        wsF3HHrs(wsSub) = Nothing

        wsF4SqFt(wsSub) = Nothing
        wsF4LHrs(wsSub) = Nothing
        wsF4HHrs(wsSub) = Nothing

        ' wsOpt works as a bit set: 1 for hull bottom plus 2 for cockpit or cabin. Both ticked
        ' gives 3, and neither gives 0.
        If cbxB5_Entry_Bottom.Checked = True Then
            wsOpt(wsSub) = 1
            wsBBLHrs(wsSub) = lhrs_low(1)
            wsBBHHrs(wsSub) = Nothing
        Else
            wsOpt(wsSub) = 0
            wsBBLHrs(wsSub) = Nothing
            wsBBHHrs(wsSub) = Nothing
        End If

        ' These three extra-hour slots have no control on this screen and are always stored empty.
        wsSBHrs(wsSub) = Nothing
        wsCMHrs(wsSub) = Nothing
        wsCCHrs(wsSub) = Nothing

        If cbxB5_Entry_Cabin.Checked = True Then
            wsOpt(wsSub) += 2
            wsICCLHrs(wsSub) = lhrs_low(2)
            wsICCHHrs(wsSub) = Nothing

        Else
            wsICCLHrs(wsSub) = Nothing
            wsICCHHrs(wsSub) = Nothing
        End If

        ' The overrides are stored as their LostFocus handlers formatted them; an empty box stores
        ' an empty string.
        wsLbrHrsOvr(wsSub) = txtB5_Entry_Ovr_Hrs.Text
        wsMatOvr(wsSub) = txtB5_Entry_Ovr_Mat.Text

        ' Only the hours override decides this flag: "O" when hours were overridden, otherwise
        ' "A", even when just the material was overridden.
        If wsLbrHrsOvr(wsSub) <> "" Then
            wsUseHigh(wsSub) = "O"
        Else
            wsUseHigh(wsSub) = "A"
        End If

        FileChanged = True

        ' The index moves on only after every field is written, so the next ADD fills a new row
        ' instead of overwriting this one.
        wsSub += 1

        'Clear contols of add to worksheet
        txtB5_Entry_Desc.Text = ""
        txtB5_Entry_1.Text = ""
        cbxB5_Entry_Bottom.Checked = False
        cbxB5_Entry_Cabin.Checked = False
        txtB5_Entry_Hrs1.Text = ""
        txtB5_Entry_Hrs2.Text = ""
        txtB5_Entry_Hrs3.Text = ""
        txtB5_Entry_Low.Text = ""
        txtB5_Entry_MLow.Text = ""
        txtB5_Entry_Ovr_Hrs.Text = ""
        txtB5_Entry_Ovr_Mat.Text = ""
        txtB5_Entry_Ovr_Mat.Tag = Nothing
        lhrs_low(0) = Nothing
        lhrs_low(1) = Nothing
        lhrs_low(2) = Nothing
        lhrs_low(3) = Nothing

        ' Unticking the boxes above reruns B5_Entry_Totals while the larger-chip count and
        ' lhrs_low(3) still hold values, which can set swEst back to True. It is reset here so the
        ' flag ends False.
        swEst = False
        btnB5_Entry_Add.Enabled = False
        txtB5_Entry_1.Focus()

        'Enable save to file
        mdiMain.SaveToolStripMenuItem.Enabled = True
        'Enable Save As... if supp# = 00
        If wsSupplement = "00" Then
            mdiMain.SaveAsToolStripMenuItem.Enabled = True
        End If
        mdiMain.SaveToolStripButton.Enabled = True

        'Call menu
        Dim frmMenu As New frmMenu
        frmMenu.MdiParent = mdiMain
        frmMenu.Show()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Ctrl+F1 replaces the whole description with the preset text rather than inserting it.
    ''' Assigning Text raises TextChanged, which updates the counter (120 − 17 = 103) and the ADD
    ''' state.
    ''' </summary>
    Private Sub txtB5_Entry_Desc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtB5_Entry_Desc.KeyDown

        If e.Control And e.KeyCode = Keys.F1 Then
            txtB5_Entry_Desc.Text = "Prep, fill & sand"
            'Set cursor position to end of text
            txtB5_Entry_Desc.SelectionStart = txtB5_Entry_Desc.Text.Length
        End If
    End Sub

    ''' <summary>
    ''' Enter (13) and the pipe character (124) are swallowed before they reach the box. The
    ''' TextChanged handler handles line breaks that arrive by other means.
    ''' </summary>
    Private Sub txtB5_Entry_Desc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB5_Entry_Desc.KeyPress

        'Block carriage returns and pipe characters

        If e.KeyChar = Chr(13) Or e.KeyChar = Chr(124) Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Each CR LF pair becomes one space, so the text shrinks by one character per break. The
    ''' counter shows MaxLength minus the length: a 30-character description leaves 90.
    ''' </summary>
    Private Sub txtB5_Entry_Desc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB5_Entry_Desc.TextChanged

        'Remove carriage returns
        txtB5_Entry_Desc.Text = txtB5_Entry_Desc.Text.Replace(Environment.NewLine, " ").Replace("|", "")

        'Decrement max length by text length
        txtB5_Entry_Count.Text = Format(txtB5_Entry_Desc.MaxLength - Len(txtB5_Entry_Desc.Text), "##0")

        'Enable Add button if text in desc and sq info
        If txtB5_Entry_Desc.Text <> "" Then
            If swEst = True Then
                btnB5_Entry_Add.Enabled = True
            Else
                btnB5_Entry_Add.Enabled = False
            End If
        Else
            btnB5_Entry_Add.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Each description link stores the number from its own name in the shared intExpDesc and only
    ''' then shows dlgExpDesc modally.
    ''' </summary>
    Private Sub lnklblB5_Entry_Desc_23_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB5_Entry_Desc_23.LinkClicked
        intExpDesc = 23
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblB5_Entry_Desc_49_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB5_Entry_Desc_49.LinkClicked
        intExpDesc = 49
        dlgExpDesc.ShowDialog()
    End Sub

    ''' <summary>
    ''' Turns the small-chip count into hours: the first chip costs LHRS_FACTOR_MCG_2_FIRST and each
    ''' further one LHRS_FACTOR_MCG_2_ADDITIONAL, so 4 chips give FIRST + 3 × ADDITIONAL. The
    ''' hull-bottom and cabin extras are then refreshed from the new value, and B5_Entry_Totals sums
    ''' everything.
    ''' </summary>
    Private Sub txtB5_Entry_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB5_Entry_1.LostFocus

        If txtB5_Entry_1.Text <> "" Then
            ' A value that is not a number skips the whole calculation, including the
            ' B5_Entry_Totals call at the end.
            If Not IsDecimalNbr(txtB5_Entry_1.Text) Then
                Exit Sub
            End If
            nbr_chips = CInt(txtB5_Entry_1.Text)

            If nbr_chips > 1 Then
                lhrs_low(0) = Format(LHRS_FACTOR_MCG_2_FIRST + ((nbr_chips - 1) * LHRS_FACTOR_MCG_2_ADDITIONAL), "###0.00")
            Else
                lhrs_low(0) = Format(nbr_chips * LHRS_FACTOR_MCG_2_FIRST, "###0.00")
            End If

            ' Hours above 10 keep only three quarters of the excess: 14.00 becomes 10 + 4 × 0.75 =
            ' 13.00, while 10.00 itself is unchanged.
            If CDec(lhrs_low(0)) > 10 Then
                lhrs_low(0) = Format(10 + CDbl((CDec(lhrs_low(0)) - 10)) * 0.75, "###0.00")
            End If

            txtB5_Entry_Hrs1.Text = lhrs_low(0) + " Hrs"

            If cbxB5_Entry_Bottom.Checked = True Then

                ' The extra is 15 % of small plus larger-chip hours ((a + b) / 5 × 0.75), and a
                ' slot still Nothing converts to 0. For example, 6.00 + 4.00 gives 10 / 5 × 0.75 =
                ' 1.50. The floor is 0.50, so 1.00 + 0 (which gives 0.15) becomes 0.50.
                lhrs_low(1) = Format(CDbl((CDec(lhrs_low(0)) + CDec(lhrs_low(3))) / 5) * 0.75, "###0.00")
                If CDbl(CDec(lhrs_low(1))) < 0.5 Then
                    lhrs_low(1) = "0.50"
                End If

                txtB5_Entry_Hrs2.Text = lhrs_low(1) + " Hrs"
            End If

            If cbxB5_Entry_Cabin.Checked = True Then

                ' The cabin extra uses the same formula and 0.50 floor as the hull bottom, so with
                ' both boxes ticked the two extras are equal.
                lhrs_low(2) = Format(CDbl((CDec(lhrs_low(0)) + CDec(lhrs_low(3))) / 5) * 0.75, "###0.00")
                If CDbl(CDec(lhrs_low(2))) < 0.5 Then
                    lhrs_low(2) = "0.50"
                End If
                txtB5_Entry_Hrs3.Text = lhrs_low(2) + " Hrs"
            End If

        Else
            txtB5_Entry_Hrs1.Text = ""
            lhrs_low(0) = Nothing
            'Recalculate the hull-bottom and cabin extras from the remaining chip hours
            If cbxB5_Entry_Bottom.Checked Then cbxB5_Entry_Bottom_CheckedChanged(sender, e)
            If cbxB5_Entry_Cabin.Checked Then cbxB5_Entry_Cabin_CheckedChanged(sender, e)
        End If

        'Check for non zero items and possibly calculate
        'Calculate labor hours and materials
        B5_Entry_Totals()

    End Sub

    ''' <summary>
    ''' Mirrors the small-chip handler using the MCG_4 factors, storing into slot 3 and Hrs4. The
    ''' 10-hour cap and the refresh of both extras work the same way.
    ''' </summary>
    Private Sub txtB5_Entry_2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB5_Entry_2.LostFocus

        If txtB5_Entry_2.Text <> "" Then
            If Not IsDecimalNbr(txtB5_Entry_2.Text) Then
                Exit Sub
            End If
            nbr_chips = CInt(txtB5_Entry_2.Text)

            If nbr_chips > 1 Then
                lhrs_low(3) = Format(LHRS_FACTOR_MCG_4_FIRST + ((nbr_chips - 1) * LHRS_FACTOR_MCG_4_ADDITIONAL), "###0.00")
            Else
                lhrs_low(3) = Format(nbr_chips * LHRS_FACTOR_MCG_4_FIRST, "###0.00")
            End If
            If CDec(lhrs_low(3)) > 10 Then
                lhrs_low(3) = Format(10 + CDbl((CDec(lhrs_low(3)) - 10)) * 0.75, "###0.00")
            End If
            txtB5_Entry_Hrs4.Text = lhrs_low(3) + " Hrs"

            If cbxB5_Entry_Bottom.Checked = True Then
                lhrs_low(1) = Format(CDbl((CDec(lhrs_low(0)) + CDec(lhrs_low(3))) / 5) * 0.75, "###0.00")
                If CDbl(CDec(lhrs_low(1))) < 0.5 Then
                    lhrs_low(1) = "0.50"
                End If

                txtB5_Entry_Hrs2.Text = lhrs_low(1) + " Hrs"
            End If

            If cbxB5_Entry_Cabin.Checked = True Then
                lhrs_low(2) = Format(CDbl((CDec(lhrs_low(0)) + CDec(lhrs_low(3))) / 5) * 0.75, "###0.00")
                If CDbl(CDec(lhrs_low(2))) < 0.5 Then
                    lhrs_low(2) = "0.50"
                End If
                txtB5_Entry_Hrs3.Text = lhrs_low(2) + " Hrs"
            End If
        Else
            txtB5_Entry_Hrs4.Text = ""
            lhrs_low(3) = Nothing
            'Recalculate the hull-bottom and cabin extras from the remaining chip hours
            If cbxB5_Entry_Bottom.Checked Then cbxB5_Entry_Bottom_CheckedChanged(sender, e)
            If cbxB5_Entry_Cabin.Checked Then cbxB5_Entry_Cabin_CheckedChanged(sender, e)
        End If

        'Check for non zero items and possibly calculate
        'Calculate labor hours and materials
        B5_Entry_Totals()

    End Sub
    ''' <summary>
    ''' Ticking computes the extra from the current counts only when at least one count box is
    ''' filled. Unticking clears the display and slot 1, so B5_Entry_Totals stops adding it.
    ''' </summary>
    Private Sub cbxB5_Entry_Bottom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxB5_Entry_Bottom.CheckedChanged
        If cbxB5_Entry_Bottom.Checked = True Then
            If txtB5_Entry_1.Text <> "" Or txtB5_Entry_2.Text <> "" Then
                lhrs_low(1) = Format(CDbl((CDec(lhrs_low(0)) + CDec(lhrs_low(3))) / 5) * 0.75, "###0.00")
                If CDbl(CDec(lhrs_low(1))) < 0.5 Then
                    lhrs_low(1) = "0.50"
                End If
                txtB5_Entry_Hrs2.Text = lhrs_low(1) + " Hrs"
            Else
                txtB5_Entry_Hrs2.Text = ""
                lhrs_low(1) = Nothing
            End If
        Else
            txtB5_Entry_Hrs2.Text = ""
            lhrs_low(1) = Nothing
        End If
        'Check for non zero items and possibly calculate
        'Calculate labor hours and materials
        B5_Entry_Totals()
    End Sub

    ''' <summary>
    ''' Adds only the parts whose controls are active: a non-empty count box or a ticked checkbox.
    ''' The string slots convert to Decimal as they are added. Override boxes are never read here;
    ''' they reach the worksheet only through ADD.
    ''' </summary>
    Private Sub B5_Entry_Totals()
        Dim lhrs As Decimal = 0
        Dim mat_cst As Decimal = 0

        If txtB5_Entry_1.Text <> "" Then
            lhrs = lhrs + lhrs_low(0)
        End If
        If txtB5_Entry_2.Text <> "" Then
            lhrs = lhrs + lhrs_low(3)
        End If
        If cbxB5_Entry_Bottom.Checked = True Then
            lhrs = lhrs + lhrs_low(1)
        End If
        If cbxB5_Entry_Cabin.Checked = True Then
            lhrs = lhrs + lhrs_low(2)
        End If
        ' A zero total blanks both result boxes and disables ADD, whatever the description holds.
        If lhrs > 0 Then

            'Round to nearest 10th 
            lhrs = BRound(Format(lhrs, "###0.00"), 10)
            ' Material cost follows hours at the fixed rate wsMCOST_FACTOR_REPAIR, so doubling the
            ' hours doubles the material figure.
            mat_cst = lhrs * wsMCOST_FACTOR_REPAIR
            txtB5_Entry_Low.Text = Format(lhrs, "###0.00")
            txtB5_Entry_MLow.Text = Format(mat_cst, "####0.00")
            ' swEst is set even with no description, so a description typed later still enables
            ' ADD through TextChanged.
            swEst = True
            If txtB5_Entry_Desc.Text <> "" Then
                btnB5_Entry_Add.Enabled = True
            End If
        Else
            txtB5_Entry_Low.Text = ""
            txtB5_Entry_MLow.Text = ""
            swEst = False
            btnB5_Entry_Add.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' An empty box is allowed. A value that converts to 0, such as "0" or "000", cancels
    ''' validation so focus stays, sets input_error and warns the user. Any other count clears
    ''' input_error.
    ''' </summary>
    Private Sub txtB5_Entry_1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB5_Entry_1.Validating

        If txtB5_Entry_1.Text <> "" Then
            If Not IsNumeric(txtB5_Entry_1.Text) OrElse CInt(txtB5_Entry_1.Text) = 0 Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Number must be greater than 0", "Invalid Entry", _
                 MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If

    End Sub

    Private Sub txtB5_Entry_2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB5_Entry_2.Validating

        If txtB5_Entry_2.Text <> "" Then
            If Not IsNumeric(txtB5_Entry_2.Text) OrElse CInt(txtB5_Entry_2.Text) = 0 Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Number must be greater than 0", "Invalid Entry", _
                 MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If

    End Sub

    Private Sub lnklblB5_Entry_Desc_35_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB5_Entry_Desc_35.LinkClicked
        intExpDesc = 35
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblB5_Entry_Desc_38_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB5_Entry_Desc_38.LinkClicked
        intExpDesc = 38
        dlgExpDesc.ShowDialog()
    End Sub

    ''' <summary>
    ''' Mirrors the hull-bottom handler for the cabin extra in slot 2.
    ''' </summary>
    Private Sub cbxB5_Entry_Cabin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxB5_Entry_Cabin.CheckedChanged
        If cbxB5_Entry_Cabin.Checked = True Then
            If txtB5_Entry_1.Text <> "" Or txtB5_Entry_2.Text <> "" Then
                lhrs_low(2) = Format(CDbl((CDec(lhrs_low(0)) + CDec(lhrs_low(3))) / 5) * 0.75, "###0.00")
                If CDbl(CDec(lhrs_low(2))) < 0.5 Then
                    lhrs_low(2) = "0.50"
                End If
                txtB5_Entry_Hrs3.Text = lhrs_low(2) + " Hrs"
            Else
                txtB5_Entry_Hrs3.Text = ""
                lhrs_low(2) = Nothing
            End If
        Else
            txtB5_Entry_Hrs3.Text = ""
            lhrs_low(2) = Nothing
        End If

        'Recalc totals
        B5_Entry_Totals()
    End Sub

    ''' <summary>
    ''' Digits and control keys always pass, and a "." passes only while the box has none. "12.5"
    ''' can be typed, but a second point is dropped. A lone "." can still remain and is caught in
    ''' Validating.
    ''' </summary>
    Private Sub txtB5_Entry_Ovr_Hrs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB5_Entry_Ovr_Hrs.KeyPress
        'Allow only numeric input, one decimal or control characters
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or ((e.KeyChar = ".") And txtB5_Entry_Ovr_Hrs.Text.IndexOf(".") < 0)) Then
            e.Handled = True
        Else
            e.Handled = False

        End If

    End Sub

    ''' <summary>
    ''' Formats the hours, so "3.5" becomes "3.50". The material override's Tag holds the value last
    ''' filled in automatically. While Tag is Nothing or still equals the text, material is
    ''' recomputed as hours × wsMCOST_FACTOR_REPAIR; a different typed figure is kept. Clearing
    ''' hours also clears the material override and its Tag. The closing B5_Entry_Totals call does
    ''' not read either override.
    ''' </summary>
    Private Sub txtB5_Entry_Ovr_Hrs_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB5_Entry_Ovr_Hrs.LostFocus

        'Format hours to two decimals
        If txtB5_Entry_Ovr_Hrs.Text <> "" Then
            If Not IsDecimalNbr(txtB5_Entry_Ovr_Hrs.Text) Then
                Exit Sub
            End If
            txtB5_Entry_Ovr_Hrs.Text = Format(CDec(txtB5_Entry_Ovr_Hrs.Text), "###0.00")

            'Use overridden hours to calculate cost of materials if materials not overridden
            If (txtB5_Entry_Ovr_Mat.Tag = Nothing And txtB5_Entry_Ovr_Mat.Text = "") Or txtB5_Entry_Ovr_Mat.Tag = txtB5_Entry_Ovr_Mat.Text Then
                txtB5_Entry_Ovr_Mat.Text = Format(CDec(txtB5_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_REPAIR, "####0.00")
                txtB5_Entry_Ovr_Mat.Tag = txtB5_Entry_Ovr_Mat.Text
            End If

        Else
            txtB5_Entry_Ovr_Mat.Text = ""
            txtB5_Entry_Ovr_Mat.Tag = Nothing
        End If

        'Recalc totals
        B5_Entry_Totals()
    End Sub

    ''' <summary>
    ''' A lone "." passes the KeyPress filter but is no number, so it is refused here: focus is kept
    ''' and input_error is set.
    ''' </summary>
    Private Sub txtB5_Entry_Ovr_Hrs_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB5_Entry_Ovr_Hrs.Validating

        If txtB5_Entry_Ovr_Hrs.Text <> "" Then
            If Not IsDecimalNbr(txtB5_Entry_Ovr_Hrs.Text) Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                 MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If

    End Sub

    Private Sub txtB5_Entry_Ovr_Mat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB5_Entry_Ovr_Mat.KeyPress
        'Allow only numeric input, one decimal or control characters
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or ((e.KeyChar = ".") And txtB5_Entry_Ovr_Mat.Text.IndexOf(".") < 0)) Then
            e.Handled = True
        Else
            e.Handled = False

        End If
    End Sub

    ''' <summary>
    ''' A typed value is formatted, so "45" becomes "45.00"; unless it equals Tag, later hour
    ''' changes keep it. If the box is emptied while an hours override exists, it is refilled from
    ''' hours × wsMCOST_FACTOR_REPAIR and Tag is reset to match. An hours override therefore always
    ''' carries a material figure.
    ''' </summary>
    Private Sub txtB5_Entry_Ovr_Mat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB5_Entry_Ovr_Mat.LostFocus

        'Format materials to two decimals
        If txtB5_Entry_Ovr_Mat.Text <> "" Then
            If Not IsDecimalNbr(txtB5_Entry_Ovr_Mat.Text) Then
                Exit Sub
            End If
            txtB5_Entry_Ovr_Mat.Text = Format(CDec(txtB5_Entry_Ovr_Mat.Text), "####0.00")
        Else
            'Use overridden hours to calculate cost of materials if materials removed and hours exist
            If txtB5_Entry_Ovr_Hrs.Text <> "" And Not input_error Then
                txtB5_Entry_Ovr_Mat.Text = Format(CDec(txtB5_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_REPAIR, "####0.00")
                txtB5_Entry_Ovr_Mat.Tag = txtB5_Entry_Ovr_Mat.Text
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same rule as the hours override: only text that is not a number is refused, and an empty box clears
    ''' input_error.
    ''' </summary>
    Private Sub txtB5_Entry_Ovr_Mat_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB5_Entry_Ovr_Mat.Validating
        If txtB5_Entry_Ovr_Mat.Text <> "" Then
            If Not IsDecimalNbr(txtB5_Entry_Ovr_Mat.Text) Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                 MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub

    Private Sub lnklblB5_Entry_Desc_53_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB5_Entry_Desc_53.LinkClicked
        intExpDesc = 53
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblB5_Entry_Desc_54_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB5_Entry_Desc_54.LinkClicked
        intExpDesc = 54
        dlgExpDesc.ShowDialog()
    End Sub
End Class
