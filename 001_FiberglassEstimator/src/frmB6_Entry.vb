''' <summary>
''' Holds one repair line while it is being built. The count boxes and check boxes feed lhrs_low,
''' B6_Entry_Totals turns it into the labour and material totals, and ADD copies everything into the
''' worksheet arrays at index wsSub.
''' </summary>
Public Class frmB6_Entry

    'Option(1) = 1 =Bottom, 2= Cabin, 3= Bottom & Cabin

    Dim input_error As Boolean               'generic entry error flag
    ''' <summary>
    ''' Set True by B6_Entry_Totals only when total labour is above zero. The ADD button is enabled
    ''' only when this is True and the description is not blank.
    ''' </summary>
    Dim swEst As Boolean                     'Get Some Estimate... anything entered?
    ''' <summary>
    ''' Shared scratch value for both count boxes. It is overwritten on every LostFocus, so it holds
    ''' only the most recent box's count, not a running total.
    ''' </summary>
    Dim nbr_chips As Integer                 'Total number of chips entered
    ''' <summary>
    ''' Hours are stored as text already formatted to two decimals, e.g. "3.25", and are converted
    ''' back with CDec wherever they are summed. The index order is not the screen order: 0 = 1"
    ''' repairs, 1 = hull bottom, 2 = cabin, 3 = 2" repairs.
    ''' </summary>
    Dim lhrs_low(0 To 3) As String   '1st,Bottom,Interior,2nd

    ''' <summary>
    ''' The form closes whenever it stops being the active form. Anything not yet added with ADD is
    ''' discarded, and the next visit starts from Load with empty fields.
    ''' </summary>
    Private Sub frmB6_Entry_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Me.Close()
    End Sub

    ''' <summary>
    ''' Puts the screen into its empty starting state. The counter shows the full description
    ''' allowance and ADD stays unavailable until both hours and a description exist.
    ''' </summary>
    Private Sub frmB6_Entry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Add Black line above Footer
        Dim lbl_line As New Label()
        ' The line is created at run time, so it does not appear in the designer. Its width comes
        ' from the form's current Width.
        lbl_line.Location = New Point(0, 350)
        lbl_line.Size = New System.Drawing.Size(Me.Width, 1)
        lbl_line.BorderStyle = BorderStyle.None
        lbl_line.BackColor = Color.Black
        lbl_line.Text = ""
        Me.Controls.Add(lbl_line)
        'Add Footer text
        lblB6_Entry_Footer.Text = My.Resources.Footer_Text.ToString
        'display maximum number of characters remaining
        txtB6_Entry_Count.Text = txtB6_Entry_Desc.MaxLength.ToString
        'Set estimate flag to false until an estimate is entered
        swEst = False
        'Reset low hour array
        lhrs_low(0) = Nothing    '1st Chip
        ' Clearing all four entries matters because the bottom and cabin formulas always read both
        ' slot 0 and slot 3, whichever count boxes are filled.
        lhrs_low(1) = Nothing    'Bottom
        lhrs_low(2) = Nothing    'Interior
        lhrs_low(3) = Nothing    '2st Chip
    End Sub

    Private Sub lnklblB6_Entry_Back_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB6_Entry_Back.LinkClicked
        Dim frmB As New frmB
        frmB.MdiParent = mdiMain
        frmB.Show()
    End Sub

    Private Sub lnklblB6_Entry_Menu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB6_Entry_Menu.LinkClicked
        Dim frmMenu As New frmMenu
        frmMenu.MdiParent = mdiMain
        frmMenu.Show()
    End Sub

    Private Sub txtB6_Entry_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB6_Entry_1.KeyPress
        'Only allow digits and control characters.
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else    'if not a digit then handlekeypress = true.
            e.Handled = True
        End If
    End Sub

    Private Sub txtB6_Entry_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB6_Entry_2.KeyPress
        'Only allow digits and control characters.
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else    'if not a digit then handlekeypress = true.
            e.Handled = True
        End If
    End Sub


    Private Sub btnB6_Entry_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB6_Entry_Reset.Click
        ' Clears every input, display box and cached hour value. It also drops the Tag on the
        ' material override, so the next override hours value again fills in materials
        ' automatically.
        txtB6_Entry_1.Text = ""
        txtB6_Entry_2.Text = ""
        cbxB6_Entry_Bottom.Checked = False
        cbxB6_Entry_Cabin.Checked = False
        txtB6_Entry_Hrs1.Text = ""
        txtB6_Entry_Hrs2.Text = ""
        txtB6_Entry_Hrs3.Text = ""
        txtB6_Entry_Hrs4.Text = ""
        txtB6_Entry_Low.Text = ""
        txtB6_Entry_MLow.Text = ""
        txtB6_Entry_Ovr_Hrs.Text = ""
        txtB6_Entry_Ovr_Mat.Text = ""
        ' An empty Tag tells the override-hours handler that materials have not been typed by
        ' hand.
        txtB6_Entry_Ovr_Mat.Tag = Nothing
        lhrs_low(0) = Nothing    '1st Chip
        lhrs_low(1) = Nothing    'Bottom
        lhrs_low(2) = Nothing    'Interior
        lhrs_low(3) = Nothing    '2st Chip
        swEst = False
        btnB6_Entry_Add.Enabled = False
        txtB6_Entry_Desc.Text = ""
        txtB6_Entry_1.Focus()
    End Sub

    ''' <summary>
    ''' Writes the current screen into the shared worksheet arrays at row wsSub, moves to the next
    ''' row, clears the screen and opens the menu. The screen's values are copied as text, exactly
    ''' as shown in the read-only boxes.
    ''' </summary>
    Private Sub btnB6_Entry_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB6_Entry_Add.Click
        ' Every worksheet field for this row is assigned, including ones this screen never uses.
        ' This overwrites anything left in the row from an earlier line.
        wsRecType(wsSub) = "B6N"
        wsDesc(wsSub) = txtB6_Entry_Desc.Text
        wsLbrHrsLow(wsSub) = txtB6_Entry_Low.Text
        ' This screen produces a single figure, so the low and high columns carry the same labour
        ' hours; the same applies to materials two lines down.
        wsLbrHrsHigh(wsSub) = txtB6_Entry_Low.Text  'set high value same as low
        wsMatLow(wsSub) = txtB6_Entry_MLow.Text
        wsMatHigh(wsSub) = txtB6_Entry_MLow.Text    'set high value same as low
        wsF1SqFt(wsSub) = txtB6_Entry_1.Text
        ' The repair counts go into the square-feet slots and their hours into the low-hours
        ' slots. Slot 1 takes the 1" repairs (lhrs_low(0)) and slot 2 takes the 2" repairs
        ' (lhrs_low(3)).
        wsF1LHrs(wsSub) = lhrs_low(0)
        wsF1HHrs(wsSub) = Nothing
        wsF2SqFt(wsSub) = txtB6_Entry_2.Text
        wsF2LHrs(wsSub) = lhrs_low(3)
        wsF2HHrs(wsSub) = Nothing
        wsF3SqFt(wsSub) = Nothing
        wsF3LHrs(wsSub) = Nothing
        wsF3HHrs(wsSub) = Nothing
        wsF4SqFt(wsSub) = Nothing
        wsF4LHrs(wsSub) = Nothing
        wsF4HHrs(wsSub) = Nothing
        ' wsOpt is built as a sum: bottom adds 1 and cabin adds 2. Both checked gives 3, which
        ' matches the option codes noted at the top of the class.
        If cbxB6_Entry_Bottom.Checked Then
            wsOpt(wsSub) = 1
            wsBBLHrs(wsSub) = lhrs_low(1)
            wsBBHHrs(wsSub) = Nothing
        Else
            wsOpt(wsSub) = 0
            wsBBLHrs(wsSub) = Nothing
            wsBBHHrs(wsSub) = Nothing
        End If
        wsSBHrs(wsSub) = Nothing
        wsCMHrs(wsSub) = Nothing
        wsCCHrs(wsSub) = Nothing
        If cbxB6_Entry_Cabin.Checked Then
            ' Adds 2 to the value set just above. If bottom is unchecked that value is 0, so cabin
            ' alone gives 2.
            wsOpt(wsSub) += 2
            wsICCLHrs(wsSub) = lhrs_low(2)
            wsICCHHrs(wsSub) = Nothing
        Else
            wsICCLHrs(wsSub) = Nothing
            wsICCHHrs(wsSub) = Nothing
        End If
        ' The override boxes are stored even when empty, so an empty string reaches the worksheet
        ' whenever no justified change was made.
        wsLbrHrsOvr(wsSub) = txtB6_Entry_Ovr_Hrs.Text
        wsMatOvr(wsSub) = txtB6_Entry_Ovr_Mat.Text
        ' The row is marked "O" whenever override hours were entered and "A" otherwise. The
        ' override materials value alone does not change this flag.
        If wsLbrHrsOvr(wsSub) <> "" Then
            wsUseHigh(wsSub) = "O"
        Else
            wsUseHigh(wsSub) = "A"
        End If
        ' Marks the estimate as changed. The Save menu item and toolbar button are enabled a few
        ' lines below.
        FileChanged = True

        'move to the next worksheet line
        wsSub += 1

        'clear data fields to prepare for next estimate entry
        txtB6_Entry_Desc.Text = ""
        ' Clears the screen for a new entry, as Reset does. The flags must go back to False so
        ' that ADD cannot be pressed twice for the same worksheet row.
        txtB6_Entry_1.Text = ""
        cbxB6_Entry_Bottom.Checked = False
        cbxB6_Entry_Cabin.Checked = False
        txtB6_Entry_Hrs1.Text = ""
        txtB6_Entry_Hrs2.Text = ""
        txtB6_Entry_Hrs3.Text = ""
        txtB6_Entry_Low.Text = ""
        txtB6_Entry_MLow.Text = ""
        txtB6_Entry_Ovr_Hrs.Text = ""
        txtB6_Entry_Ovr_Mat.Text = ""
        txtB6_Entry_Ovr_Mat.Tag = Nothing
        lhrs_low(0) = Nothing    '1st Chip
        lhrs_low(1) = Nothing    'Bottom
        lhrs_low(2) = Nothing    'Interior
        lhrs_low(3) = Nothing    '2st Chip
        swEst = False
        btnB6_Entry_Add.Enabled = False
        txtB6_Entry_1.Focus()

        'Activate file Save and SaveAs menu options
        mdiMain.SaveToolStripMenuItem.Enabled = True
        ' Save As becomes available only when wsSupplement is "00". Save is enabled in every case.
        If wsSupplement = "00" Then mdiMain.SaveAsToolStripMenuItem.Enabled = True
        mdiMain.SaveToolStripButton.Enabled = True

        'Load Choose Option Screen
        Dim frmMenu As New frmMenu
        ' Showing the menu as an MDI child moves activation away from this form, and the
        ' Deactivate handler then closes it.
        frmMenu.MdiParent = mdiMain
        frmMenu.Show()
    End Sub

    ''' <summary>
    ''' Ctrl+F1 and Ctrl+F2 replace the entire description with fixed text rather than inserting at
    ''' the cursor. The caret is then moved to the end of the new text.
    ''' </summary>
    Private Sub txtB6_Entry_Desc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtB6_Entry_Desc.KeyDown
        'Display predefined words in cursor position
        'CNTRL-F1 = "Grind, laminate & straighten"
        'CNTRL-F2 = "Repair"
        If e.Control Then
            If e.KeyCode = Keys.F1 Then
                txtB6_Entry_Desc.Text = "Grind, laminate & straighten"
                txtB6_Entry_Desc.SelectionStart = txtB6_Entry_Desc.Text.Length
            ElseIf e.KeyCode = Keys.F2 Then
                txtB6_Entry_Desc.Text = "Repair"
                txtB6_Entry_Desc.SelectionStart = txtB6_Entry_Desc.Text.Length
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Enter key and the "|" character are swallowed before they reach the box. Line breaks
    ''' that arrive by pasting are handled in TextChanged.
    ''' </summary>
    Private Sub txtB6_Entry_Desc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB6_Entry_Desc.KeyPress
        'Do NOT allow carriage return or vertical bars in repair description
        If e.KeyChar = ChrW(Keys.Enter) Or e.KeyChar = "|"c Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Pasted line breaks are turned into spaces. Reassigning Text raises this event again, but the
    ''' second pass finds nothing to replace, so it settles after one extra call.
    ''' </summary>
    Private Sub txtB6_Entry_Desc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB6_Entry_Desc.TextChanged
        'Do NOT allow carriage return characters
        txtB6_Entry_Desc.Text = txtB6_Entry_Desc.Text.Replace(Environment.NewLine, " ").Replace("|", "")
        'count number of characters entered
        txtB6_Entry_Count.Text = Format(((txtB6_Entry_Desc.MaxLength) - Len(txtB6_Entry_Desc.Text)), "##0")
        ' ADD needs both a non-blank description and a computed estimate (swEst). This mirrors the
        ' check at the end of B6_Entry_Totals, so the two events can happen in either order.
        If txtB6_Entry_Desc.Text <> "" Then
            If swEst Then
                'if something has been entered, make ADD button available.
                btnB6_Entry_Add.Enabled = True
            Else
                btnB6_Entry_Add.Enabled = False
            End If
        Else
            btnB6_Entry_Add.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each link sets intExpDesc to its own number before opening the shared explanation dialog
    ''' modally; the other link handlers follow the same pattern.
    ''' </summary>
    Private Sub lnklblB6_Entry_Desc_20_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB6_Entry_Desc_20.LinkClicked
        intExpDesc = 20
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblB6_Entry_Desc_19_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB6_Entry_Desc_19.LinkClicked
        intExpDesc = 19
        dlgExpDesc.ShowDialog()
    End Sub

    ''' <summary>
    ''' Recomputes the hours for the 1" repairs. Bottom and cabin hours are also recomputed if
    ''' checked, because both are derived from the combined repair hours.
    ''' </summary>
    Private Sub txtB6_Entry_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB6_Entry_1.LostFocus
        If txtB6_Entry_1.Text <> "" Then
            'Don't attempt to estimate if the text is not a number
            If Not IsDecimalNbr(txtB6_Entry_1.Text) Then Exit Sub
            ' Digits only, at most three, so the count is 1 to 999. The Validating handler rejects
            ' 0 and keeps focus in the box.
            nbr_chips = CInt(txtB6_Entry_1.Text)
            'Calculate LABOR HOURS for first set of chips
            If nbr_chips > 1 Then
                ' The first repair is charged the FIRST factor and each further one the ADDITIONAL
                ' factor. For a count of 1, the else branch gives exactly the FIRST factor.
                lhrs_low(0) = Format((LHRS_FACTOR_MFR_1_FIRST + ((nbr_chips - 1) * LHRS_FACTOR_MFR_1_ADDITIONAL)), "###0.00")
            Else
                lhrs_low(0) = Format((nbr_chips * LHRS_FACTOR_MFR_1_FIRST), "###0.00")
            End If
            ' Hours above 10 are tapered: only three quarters of the excess counts. For example,
            ' 14.00 becomes 10 + 4 × 0.75 = 13.00.
            If CDec(lhrs_low(0)) > 10 Then
                lhrs_low(0) = Format(10 + ((CDec(lhrs_low(0)) - 10) * 0.75), "###0.00")
            End If
            txtB6_Entry_Hrs1.Text = lhrs_low(0) + " Hrs"
            'Recalculate bottom time if bottom work was also selected
            If cbxB6_Entry_Bottom.Checked Then
                'derive bottom time from the chip hours
                lhrs_low(1) = Format(((CDec(lhrs_low(0)) + CDec(lhrs_low(3))) / 5) * 0.75, "###0.00")
                ' Bottom time is 15% of the combined 1" and 2" hours, since dividing by 5 and
                ' multiplying by 0.75 gives 0.15. For example, 4.00 + 2.00 = 6.00 gives 0.90. A
                ' small job such as 2.00 would give 0.30, which is raised to the 0.50 floor.
                If CDec(lhrs_low(1)) < 0.5 Then
                    'minimum of half an hour
                    lhrs_low(1) = "0.50"
                End If
                txtB6_Entry_Hrs2.Text = lhrs_low(1) + " Hrs"
            End If
            'Recalculate cabin time if cabin work was also selected
            If cbxB6_Entry_Cabin.Checked Then
                'derive cabin time from the chip hours
                lhrs_low(2) = Format(((CDec(lhrs_low(0)) + CDec(lhrs_low(3))) / 5) * 0.75, "###0.00")
                ' Cabin time uses the same 15% formula and 0.50 floor as bottom time, so the two
                ' extras always show the same value when both are checked.
                If CDec(lhrs_low(2)) < 0.5 Then
                    'minimum of half an hour
                    lhrs_low(2) = "0.50"
                End If
                txtB6_Entry_Hrs3.Text = lhrs_low(2) + " Hrs"
            End If
        Else
            ' An emptied count box clears its hours. B6_Entry_Totals then leaves this slot out
            ' because it checks the box text, not the cached value.
            txtB6_Entry_Hrs1.Text = ""
            lhrs_low(0) = Nothing
            'Recalculate bottom and cabin time from the remaining chip hours
            If cbxB6_Entry_Bottom.Checked Then cbxB6_Entry_Bottom_CheckedChanged(sender, e)
            If cbxB6_Entry_Cabin.Checked Then cbxB6_Entry_Cabin_CheckedChanged(sender, e)
        End If
        'calculate costs
        B6_Entry_Totals()
    End Sub

    ''' <summary>
    ''' Mirror of the 1" handler for the 2" repairs. It uses the MFR_2 factors and slot 3, and
    ''' applies the same taper above 10 hours and the same bottom and cabin rules.
    ''' </summary>
    Private Sub txtB6_Entry_2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB6_Entry_2.LostFocus
        If txtB6_Entry_2.Text <> "" Then
            'Don't attempt to estimate if the text is not a number
            If Not IsDecimalNbr(txtB6_Entry_2.Text) Then Exit Sub
            nbr_chips = CInt(txtB6_Entry_2.Text)
            'Calculate LABOR HOURS for second set of chips
            If nbr_chips > 1 Then
                lhrs_low(3) = Format((LHRS_FACTOR_MFR_2_FIRST + ((nbr_chips - 1) * LHRS_FACTOR_MFR_2_ADDITIONAL)), "###0.00")
            Else
                lhrs_low(3) = Format((nbr_chips * LHRS_FACTOR_MFR_2_FIRST), "###0.00")
            End If
            ' Each repair size is tapered on its own. The combined bottom and cabin base is
            ' therefore the sum of two values that may already be tapered.
            If CDec(lhrs_low(3)) > 10 Then
                lhrs_low(3) = Format(10 + ((CDec(lhrs_low(3)) - 10) * 0.75), "###0.00")
            End If
            txtB6_Entry_Hrs4.Text = lhrs_low(3) + " Hrs"
            'Recalculate bottom time if bottom work was also selected
            If cbxB6_Entry_Bottom.Checked Then
                'derive bottom time from the chip hours
                lhrs_low(1) = Format(((CDec(lhrs_low(0)) + CDec(lhrs_low(3))) / 5) * 0.75, "###0.00")
                If CDec(lhrs_low(1)) < 0.5 Then
                    'minimum of half an hour
                    lhrs_low(1) = "0.50"
                End If
                txtB6_Entry_Hrs2.Text = lhrs_low(1) + " Hrs"
            End If
            'Recalculate cabin time if cabin work was also selected
            If cbxB6_Entry_Cabin.Checked Then
                'derive cabin time from the chip hours
                lhrs_low(2) = Format(((CDec(lhrs_low(0)) + CDec(lhrs_low(3))) / 5) * 0.75, "###0.00")
                If CDec(lhrs_low(2)) < 0.5 Then
                    'minimum of half an hour
                    lhrs_low(2) = "0.50"
                End If
                txtB6_Entry_Hrs3.Text = lhrs_low(2) + " Hrs"
            End If
        Else
            txtB6_Entry_Hrs4.Text = ""
            lhrs_low(3) = Nothing
            'Recalculate bottom and cabin time from the remaining chip hours
            If cbxB6_Entry_Bottom.Checked Then cbxB6_Entry_Bottom_CheckedChanged(sender, e)
            If cbxB6_Entry_Cabin.Checked Then cbxB6_Entry_Cabin_CheckedChanged(sender, e)
        End If
        'calculate costs
        B6_Entry_Totals()
    End Sub

    ''' <summary>
    ''' Checking the box derives bottom time only if at least one count box has text. Unchecking it
    ''' discards the stored value, so B6_Entry_Totals no longer adds it.
    ''' </summary>
    Private Sub cbxB6_Entry_Bottom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxB6_Entry_Bottom.CheckedChanged
        If cbxB6_Entry_Bottom.Checked Then
            ' With both count boxes empty, nothing is stored in slot 1. The total then stays at
            ' zero and ADD stays disabled.
            If txtB6_Entry_1.Text <> "" Or txtB6_Entry_2.Text <> "" Then
                'only adjust bottom time if a valid repair count is entered
                lhrs_low(1) = Format(((CDec(lhrs_low(0)) + CDec(lhrs_low(3))) / 5) * 0.75, "###0.00")
                If CDec(lhrs_low(1)) < 0.5 Then
                    'minimum of half an hour
                    lhrs_low(1) = "0.50"
                End If
                txtB6_Entry_Hrs2.Text = lhrs_low(1) + " Hrs"
            Else
                txtB6_Entry_Hrs2.Text = ""
                lhrs_low(1) = Nothing
            End If
        Else
            txtB6_Entry_Hrs2.Text = ""
            lhrs_low(1) = Nothing
        End If
        'calculate costs
        B6_Entry_Totals()
    End Sub

    ''' <summary>
    ''' Sums every active hour source, then rounds, prices materials and refreshes the totals. It is
    ''' the only place that sets swEst to True, and every input handler ends by calling it, so the
    ''' totals always follow the latest entry.
    ''' </summary>
    Private Sub B6_Entry_Totals()
        Dim total_lhrs As Decimal = 0
        Dim total_mhrs As Decimal = 0
        ' A chip slot is counted only while its box has text, so a stale cached value in lhrs_low
        ' is ignored.
        If txtB6_Entry_1.Text <> "" Then
            total_lhrs += CDec(lhrs_low(0))
        End If
        If txtB6_Entry_2.Text <> "" Then
            total_lhrs += CDec(lhrs_low(3))
        End If
        ' Bottom and cabin hours are added from their cached strings, which the check-box and
        ' count-box handlers refresh before calling this method.
        If cbxB6_Entry_Bottom.Checked Then
            total_lhrs += CDec(lhrs_low(1))
        End If
        If cbxB6_Entry_Cabin.Checked Then
            total_lhrs += CDec(lhrs_low(2))
        End If
        ' A zero total means there is nothing to add to the worksheet. The displays are blanked
        ' and ADD is disabled, even if a description exists.
        If total_lhrs > 0 Then
            total_lhrs = BRound(CDbl(Format((total_lhrs), "###0.00")), 10)
            ' Materials are a flat rate per labour hour: the rounded hours times
            ' wsMCOST_FACTOR_REPAIR.
            total_mhrs = total_lhrs * wsMCOST_FACTOR_REPAIR
            txtB6_Entry_Low.Text = Format((total_lhrs), "###0.00")
            txtB6_Entry_MLow.Text = Format((total_mhrs), "####0.00")
            ' Marks that a usable estimate exists. ADD becomes available at once if a description
            ' was typed first.
            swEst = True
            If txtB6_Entry_Desc.Text <> "" Then btnB6_Entry_Add.Enabled = True
        Else
            txtB6_Entry_Low.Text = ""
            txtB6_Entry_MLow.Text = ""
            swEst = False
            btnB6_Entry_Add.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Blocks leaving the box when the count is 0 and shows a warning. input_error is shared by all
    ''' the Validating handlers, so the most recent validation decides whether the LostFocus
    ''' handlers compute.
    ''' </summary>
    Private Sub txtB6_Entry_1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB6_Entry_1.Validating
        If txtB6_Entry_1.Text <> "" Then
            ' Only zero needs checking here, because KeyPress and MaxLength already limit the box
            ' to at most three digits.
            If Not IsNumeric(txtB6_Entry_1.Text) OrElse CInt(txtB6_Entry_1.Text) = 0 Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Number must be greater than 0", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub

    ''' <summary>
    ''' Same zero check for the 2" count, writing to the same shared input_error flag.
    ''' </summary>
    Private Sub txtB6_Entry_2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB6_Entry_2.Validating
        If txtB6_Entry_2.Text <> "" Then
            If Not IsNumeric(txtB6_Entry_2.Text) OrElse CInt(txtB6_Entry_2.Text) = 0 Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Number must be greater than 0", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub

    Private Sub lnklblB6_Entry_Desc_35_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB6_Entry_Desc_35.LinkClicked
        intExpDesc = 35
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblB6_Entry_Desc_38_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB6_Entry_Desc_38.LinkClicked
        intExpDesc = 38
        dlgExpDesc.ShowDialog()
    End Sub


    ''' <summary>
    ''' Works the same way as the bottom check box, but for cabin time in slot 2.
    ''' </summary>
    Private Sub cbxB6_Entry_Cabin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxB6_Entry_Cabin.CheckedChanged
        If cbxB6_Entry_Cabin.Checked Then
            'only adjust cabin time if a valid repair count is entered
            If txtB6_Entry_1.Text <> "" Or txtB6_Entry_2.Text <> "" Then
                'derive cabin time from the chip hours
                lhrs_low(2) = Format(((CDec(lhrs_low(0)) + CDec(lhrs_low(3))) / 5) * 0.75, "###0.00")
                If CDec(lhrs_low(2)) < 0.5 Then
                    'minimum of half an hour
                    lhrs_low(2) = "0.50"
                End If
                txtB6_Entry_Hrs3.Text = lhrs_low(2) + " Hrs"
            Else
                txtB6_Entry_Hrs3.Text = ""
                lhrs_low(2) = Nothing
            End If
        Else
            txtB6_Entry_Hrs3.Text = ""
            lhrs_low(2) = Nothing
        End If
        'calculate costs
        B6_Entry_Totals()
    End Sub

    ''' <summary>
    ''' Allows digits, control keys such as Backspace, and a single decimal point. A "." is rejected
    ''' once the text already contains one.
    ''' </summary>
    Private Sub txtB6_Entry_Ovr_Hrs_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB6_Entry_Ovr_Hrs.KeyPress
        'Only allow digits and control characters.
        If (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar)) Or (e.KeyChar = "." And txtB6_Entry_Ovr_Hrs.Text.IndexOf(".") < 0) Then
            e.Handled = False
        Else    'if not a digit then handlekeypress = true.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Formats the override hours and, unless materials were typed by hand, refills the override
    ''' materials at hours × wsMCOST_FACTOR_REPAIR.
    ''' </summary>
    Private Sub txtB6_Entry_Ovr_Hrs_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB6_Entry_Ovr_Hrs.LostFocus
        'if entry exists
        If txtB6_Entry_Ovr_Hrs.Text <> "" Then
            'test for input errors elswehere
            If Not IsDecimalNbr(txtB6_Entry_Ovr_Hrs.Text) Then Exit Sub
            ' Normalizes the typed value, so "3" or "3." becomes "3.00".
            txtB6_Entry_Ovr_Hrs.Text = Format(CDec(txtB6_Entry_Ovr_Hrs.Text), "###0.00")
            ' Tag holds the last materials value filled in automatically. An empty Tag with empty text, or text
            ' still equal to it, means the user has not typed materials, so it is safe to
            ' recompute. For example, after a typed 50.00 the Tag differs and the 50.00 is kept.
            If (txtB6_Entry_Ovr_Mat.Tag = Nothing And txtB6_Entry_Ovr_Mat.Text = "") Or txtB6_Entry_Ovr_Mat.Tag = txtB6_Entry_Ovr_Mat.Text Then
                'calculate new material / labor ratio, only if ovrr_mat was not manually overridden
                txtB6_Entry_Ovr_Mat.Text = Format((CDec(txtB6_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_REPAIR), "####0.00")
                ' Records the value just filled in, so a later hours change can tell it apart from
                ' a hand-typed amount.
                txtB6_Entry_Ovr_Mat.Tag = txtB6_Entry_Ovr_Mat.Text
            End If
        Else    'if no entry made, then set related entries to null.
            ' Clearing the hours clears materials and forgets the Tag, even if materials were
            ' typed by hand.
            txtB6_Entry_Ovr_Mat.Text = ""
            txtB6_Entry_Ovr_Mat.Tag = Nothing
        End If
        'calculate costs
        B6_Entry_Totals()
    End Sub

    ''' <summary>
    ''' A lone "." or pasted text gets past the KeyPress filter and is still not a number, so only
    ''' that is rejected here.
    ''' </summary>
    Private Sub txtB6_Entry_Ovr_Hrs_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB6_Entry_Ovr_Hrs.Validating
        If txtB6_Entry_Ovr_Hrs.Text <> "" Then
            If Not IsDecimalNbr(txtB6_Entry_Ovr_Hrs.Text) Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub

    ''' <summary>
    ''' Same digits-plus-one-decimal-point filter as the override hours box.
    ''' </summary>
    Private Sub txtB6_Entry_Ovr_Mat_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB6_Entry_Ovr_Mat.KeyPress
        'Only allow digits and control characters.
        If (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar)) Or (e.KeyChar = "." And txtB6_Entry_Ovr_Mat.Text.IndexOf(".") < 0) Then
            e.Handled = False
        Else    'if not a digit then handlekeypress = true.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Formats hand-typed materials. If materials are left blank while override hours exist, it
    ''' refills them from the rate and records that value in Tag as automatic.
    ''' </summary>
    Private Sub txtB6_Entry_Ovr_Mat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB6_Entry_Ovr_Mat.LostFocus
        'if something has been entered in field
        If txtB6_Entry_Ovr_Mat.Text <> "" Then
            'Exit if input error exists elsewhere on the form
            If Not IsDecimalNbr(txtB6_Entry_Ovr_Mat.Text) Then Exit Sub
            ' A typed value is formatted but Tag is not updated. From then on Tag no longer
            ' matches the text, so later changes to the hours will not overwrite it.
            txtB6_Entry_Ovr_Mat.Text = Format(CDec(txtB6_Entry_Ovr_Mat.Text), "####0.00")
        ElseIf txtB6_Entry_Ovr_Hrs.Text <> "" And Not input_error Then
            'if hrs entered, then set material to default ratio*hrs.
            txtB6_Entry_Ovr_Mat.Text = Format((CDec(txtB6_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_REPAIR), "####0.00")
            txtB6_Entry_Ovr_Mat.Tag = txtB6_Entry_Ovr_Mat.Text
        End If
    End Sub

    ''' <summary>
    ''' Same lone "." check as the override hours box. It also writes to the shared input_error
    ''' flag.
    ''' </summary>
    Private Sub txtB6_Entry_Ovr_Mat_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB6_Entry_Ovr_Mat.Validating
        If txtB6_Entry_Ovr_Mat.Text <> "" Then
            If Not IsDecimalNbr(txtB6_Entry_Ovr_Mat.Text) Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the explanation dialog with entry 55; the next handler does the same with 56.
    ''' </summary>
    Private Sub lnklblB6_Entry_Desc_55_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB6_Entry_Desc_55.LinkClicked
        intExpDesc = 55
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblB6_Entry_Desc_56_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB6_Entry_Desc_56.LinkClicked
        intExpDesc = 56
        dlgExpDesc.ShowDialog()
    End Sub
End Class
