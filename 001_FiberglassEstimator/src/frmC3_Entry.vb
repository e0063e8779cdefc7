''' <summary>
''' Form for one base coat / clear coat refinish line. Each input's LostFocus handler works out
''' hours for its own part and stores them in lhrs_low. C3_Entry_Totals then sums those parts into
''' the labour and material totals, and the ADD button copies everything into the GlobalVar estimate
''' arrays at row wsSub.
''' </summary>
Public Class frmC3_Entry
    ''' <summary>
    ''' True only after C3_Entry_Totals has produced a positive labour total with square feet
    ''' present. The ADD button is enabled only while this is True and the description is not empty.
    ''' </summary>
    Private swEst As Boolean
    ''' <summary>
    ''' A single flag shared by all five numeric fields. A Validating handler sets it when it
    ''' rejects an entry, and every LostFocus handler exits early while it is set, so no field
    ''' recalculates until a later Validating pass clears it.
    ''' </summary>
    Dim input_error As Boolean
    ''' <summary>
    ''' Hours per part, kept as formatted strings. Slot 0 is square-foot hours, 1 is solid colours,
    ''' 2 is metallic colours, 4 is the hull bottom add-on and 5 is the cockpit/cabin add-on. A slot
    ''' left as Nothing means that part is not in use.
    ''' </summary>
    Dim lhrs_low(5) As String
    ''' <summary>
    ''' Square-foot hours before the 1.5 floor and the taper above 7 hours are applied. It is reset
    ''' to 0 with the other working values.
    ''' </summary>
    Private lhrs_low_no_reduction As Decimal
    ''' <summary>
    ''' Last square-foot value parsed from txtC3_Entry_1. It is read as Decimal so fractional
    ''' entries such as 0.5 are kept.
    ''' </summary>
    Dim sq_ft As Decimal
    ''' <summary>
    ''' Prepares the form each time it opens: it draws a divider, builds the title from the job
    ''' flags and clears all working state.
    ''' </summary>
    Private Sub frmC3_Entry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lint_row As Integer
        ' A borderless label one pixel high, as wide as the form, filled black, acts as a
        ' horizontal rule at y = 350 between the inputs and the totals.
        Dim lLine As New Label
        lLine.Location = New Point(0, 350)
        lLine.Size = New Size(Me.Width, 1)
        lLine.BorderStyle = BorderStyle.None
        lLine.BackColor = Color.Black
        lLine.Text = ""
        Me.Controls.Add(lLine)
        ' The title shows the job type. Any varComplex value other than "V" is labelled Non
        ' Complex.
        If GlobalVar.cStripes = "Y" Then
            Me.Text = Me.Text & " - Stripes"
        End If
        If GlobalVar.varComplex = "V" Then
            Me.Text = Me.Text & " / Very Complex"
        Else
            Me.Text = Me.Text & " / Non Complex"
        End If
        lblC3_Entry_Footer.Text = My.Resources.Footer_Text.ToString
        ' The counter starts at the description's MaxLength (120) because the description is empty
        ' and all characters remain.
        txtC3_Entry_Count.Text = txtC3_Entry_Desc.MaxLength.ToString
        swEst = False
        input_error = False
        ' Clears every hours slot so that nothing from an earlier use of the form reaches
        ' C3_Entry_Totals or the ADD record.
        For lint_row = 0 To 5
            lhrs_low(lint_row) = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Shows the green F5 hint while the square-feet box has focus. The LostFocus handler hides it
    ''' again.
    ''' </summary>
    Private Sub txtC3_Entry_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC3_Entry_1.GotFocus
        lblC3_Entry_5.Visible = True
    End Sub

    ''' <summary>
    ''' F5 opens the square-feet calculator dialog modally and copies
    ''' GlobalVar.wsAns into the box. Hours are not recalculated until the box loses focus.
    ''' </summary>
    Private Sub txtC3_Entry_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtC3_Entry_1.KeyDown
        If e.KeyValue = Keys.F5 Then
            dlgS1.ShowDialog()
            txtC3_Entry_1.Text = GlobalVar.wsAns
        End If
    End Sub

    ''' <summary>
    ''' Accepts only digits, control keys such as Backspace, and a single decimal point.
    ''' </summary>
    Private Sub txtC3_Entry_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtC3_Entry_1.KeyPress
        ' And binds tighter than Or, so this reads as digit Or control Or (point And no point
        ' typed yet). A second "." is swallowed because e.Handled is set to True.
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or e.KeyChar = "." And txtC3_Entry_1.Text.IndexOf(".") < 0) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Ctrl+F1 to Ctrl+F4 insert the stock wording listed in the description tooltip.
    ''' </summary>
    Private Sub txtC3_Entry_Desc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtC3_Entry_Desc.KeyDown

        ' The stock text replaces the whole description rather than being added to it. The caret
        ' is then moved to the end so the user can keep typing after it.
        If e.Control = True Then
            If e.KeyCode = Keys.F1 Then
                txtC3_Entry_Desc.Text = "Mask, prep & refinish"
                txtC3_Entry_Desc.SelectionStart = txtC3_Entry_Desc.Text.Length
            ElseIf e.KeyCode = Keys.F2 Then
                txtC3_Entry_Desc.Text = "Mask, prep, refinish, sand & buff"
                txtC3_Entry_Desc.SelectionStart = txtC3_Entry_Desc.Text.Length
            ElseIf e.KeyCode = Keys.F3 Then
                txtC3_Entry_Desc.Text = "Match, mask, prep, refinish & buff"
                txtC3_Entry_Desc.SelectionStart = txtC3_Entry_Desc.Text.Length
            ElseIf e.KeyCode = Keys.F4 Then
                txtC3_Entry_Desc.Text = "Refinish"
                txtC3_Entry_Desc.SelectionStart = txtC3_Entry_Desc.Text.Length
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes the current entry as one record at row GlobalVar.wsSub of the shared parallel arrays,
    ''' then advances wsSub and resets the form. The record must be written before wsSub is
    ''' incremented and before lhrs_low is cleared, because both feed the stored values.
    ''' </summary>
    Private Sub btnC3_Entry_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC3_Entry_Add.Click
        Dim lint_row As Integer
        ' The record type carries the complexity, "C3V" for very complex and "C3N" otherwise, so
        ' the row can be told apart later.
        If GlobalVar.varComplex = "V" Then
            GlobalVar.wsRecType(GlobalVar.wsSub) = "C3V"
        Else
            GlobalVar.wsRecType(GlobalVar.wsSub) = "C3N"
        End If
        GlobalVar.wsDesc(GlobalVar.wsSub) = txtC3_Entry_Desc.Text
        ' Only the low columns are filled. The high labour and material columns are fixed at "0"
        ' for this kind of line.
        GlobalVar.wsLbrHrsLow(GlobalVar.wsSub) = txtC3_Entry_Total_Lbr.Text
        GlobalVar.wsLbrHrsHigh(GlobalVar.wsSub) = "0"
        GlobalVar.wsMatLow(GlobalVar.wsSub) = txtC3_Entry_Total_Mat.Text
        GlobalVar.wsMatHigh(GlobalVar.wsSub) = "0"
        GlobalVar.wsF1SqFt(GlobalVar.wsSub) = txtC3_Entry_1.Text
        ' The per-part hours are taken from lhrs_low as strings. Slot 3 is not used, and the
        ' fourth factor set is always stored as Nothing.
        GlobalVar.wsF1LHrs(GlobalVar.wsSub) = lhrs_low(0)
        GlobalVar.wsF1HHrs(GlobalVar.wsSub) = Nothing
        GlobalVar.wsF2SqFt(GlobalVar.wsSub) = txtC3_Entry_2.Text
        GlobalVar.wsF2LHrs(GlobalVar.wsSub) = lhrs_low(1)
        GlobalVar.wsF2HHrs(GlobalVar.wsSub) = Nothing
        GlobalVar.wsF3SqFt(GlobalVar.wsSub) = txtC3_Entry_3.Text
        GlobalVar.wsF3LHrs(GlobalVar.wsSub) = lhrs_low(2)
        GlobalVar.wsF3HHrs(GlobalVar.wsSub) = Nothing
        GlobalVar.wsF4SqFt(GlobalVar.wsSub) = Nothing
        GlobalVar.wsF4LHrs(GlobalVar.wsSub) = Nothing
        GlobalVar.wsF4HHrs(GlobalVar.wsSub) = Nothing
        ' wsOpt is a bit set built from the checkboxes. The bottom option adds 1 and the cabin
        ' option adds 16, so bottom plus cabin stores 17, cabin alone 16 and neither 0.
        If cbxC3_Entry_Bottom.Checked Then
            GlobalVar.wsOpt(GlobalVar.wsSub) = 1
            GlobalVar.wsBBLHrs(GlobalVar.wsSub) = lhrs_low(4)
            GlobalVar.wsBBHHrs(GlobalVar.wsSub) = Nothing
        Else
            GlobalVar.wsOpt(GlobalVar.wsSub) = 0
            GlobalVar.wsBBLHrs(GlobalVar.wsSub) = Nothing
            GlobalVar.wsBBHHrs(GlobalVar.wsSub) = Nothing
        End If
        ' These hour columns do not apply to this line type and are always cleared.
        GlobalVar.wsCCHrs(GlobalVar.wsSub) = Nothing
        GlobalVar.wsCMHrs(GlobalVar.wsSub) = Nothing
        GlobalVar.wsSBHrs(GlobalVar.wsSub) = Nothing
        If cbxC3_Entry_Cabin.Checked Then
            GlobalVar.wsOpt(GlobalVar.wsSub) += 16
            GlobalVar.wsICCLHrs(GlobalVar.wsSub) = lhrs_low(5)
            GlobalVar.wsICCHHrs(GlobalVar.wsSub) = Nothing
        Else
            GlobalVar.wsICCLHrs(GlobalVar.wsSub) = Nothing
            GlobalVar.wsICCHHrs(GlobalVar.wsSub) = Nothing
        End If
        ' Both override boxes are stored as typed, possibly empty. A non-empty hours override
        ' marks the row with "O"; otherwise the row is marked "A".
        GlobalVar.wsLbrHrsOvr(GlobalVar.wsSub) = txtC3_Entry_Ovr_Hrs.Text
        GlobalVar.wsMatOvr(GlobalVar.wsSub) = txtC3_Entry_Ovr_Mat.Text
        If GlobalVar.wsLbrHrsOvr(GlobalVar.wsSub) <> "" Then
            GlobalVar.wsUseHigh(GlobalVar.wsSub) = "O"
        Else
            GlobalVar.wsUseHigh(GlobalVar.wsSub) = "A"
        End If
        ' Marks the estimate as changed so that it counts as unsaved.
        GlobalVar.FileChanged = True
        ' Moves to the next free row. The next ADD from any entry form writes there.
        GlobalVar.wsSub = GlobalVar.wsSub + 1
        ' Clears the same fields, hours slots and flags as btnC3_Entry_Reset_Click, so that the
        ' next entry starts empty.
        txtC3_Entry_1.Text = ""
        txtC3_Entry_2.Text = ""
        txtC3_Entry_3.Text = ""
        cbxC3_Entry_Bottom.Checked = False
        cbxC3_Entry_Cabin.Checked = False
        txtC3_Entry_Hrs1.Text = ""
        txtC3_Entry_Hrs2.Text = ""
        txtC3_Entry_Hrs3.Text = ""
        txtC3_Entry_Hrs5.Text = ""
        txtC3_Entry_Hrs6.Text = ""
        txtC3_Entry_Total_Lbr.Text = ""
        txtC3_Entry_Total_Mat.Text = ""
        'Added 4/29/2011
        txtC3_Entry_Ovr_Hrs.Text = ""
        txtC3_Entry_Ovr_Mat.Text = ""
        txtC3_Entry_Ovr_Mat.Tag = Nothing
        'Added 5/12/2011(stop concatination of lead desc when adding multiple times)
        txtC3_Entry_Desc.Text = ""
        For lint_row = 0 To 5
            lhrs_low(lint_row) = Nothing
        Next
        lhrs_low_no_reduction = 0
        swEst = False
        ' Add stays disabled until a new square-feet entry produces a total and a description is
        ' typed.
        btnC3_Entry_Add.Enabled = False
        txtC3_Entry_1.Focus()
        ' Enables saving now that the estimate holds a new row. Save As is enabled only when
        ' wsSupplement is "00".
        mdiMain.SaveToolStripMenuItem.Enabled = True
        If GlobalVar.wsSupplement = "00" Then
            mdiMain.SaveAsToolStripMenuItem.Enabled = True
        End If
        mdiMain.SaveToolStripButton.Enabled = True
        ' Opens the menu as a new MDI child after each ADD, which returns the user to the menu.
        Dim frmMenu As New frmMenu
        frmMenu.MdiParent = mdiMain
        frmMenu.Show()
    End Sub

    ''' <summary>
    ''' Opens frmC as an MDI child, the screen this entry form is reached from.
    ''' </summary>
    Private Sub lnklblC3_Entry_Back_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC3_Entry_Back.LinkClicked
        Dim frmC As New frmC
        frmC.MdiParent = mdiMain
        frmC.Show()
    End Sub

    ''' <summary>
    ''' Returns the form to its empty state without writing anything to the estimate. Its clearing
    ''' steps match the tail of the ADD handler.
    ''' </summary>
    Private Sub btnC3_Entry_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC3_Entry_Reset.Click
        Dim lint_row As Integer
        txtC3_Entry_1.Text = ""
        txtC3_Entry_2.Text = ""
        txtC3_Entry_3.Text = ""
        cbxC3_Entry_Bottom.Checked = False
        cbxC3_Entry_Cabin.Checked = False
        txtC3_Entry_Hrs1.Text = ""
        txtC3_Entry_Hrs2.Text = ""
        txtC3_Entry_Hrs3.Text = ""
        txtC3_Entry_Hrs5.Text = ""
        txtC3_Entry_Hrs6.Text = ""
        txtC3_Entry_Total_Lbr.Text = ""
        txtC3_Entry_Total_Mat.Text = ""
        'Added 4/29/2011
        txtC3_Entry_Ovr_Hrs.Text = ""
        txtC3_Entry_Ovr_Mat.Text = ""
        txtC3_Entry_Ovr_Mat.Tag = Nothing
        'Added 5/12/2011(stop concatination of lead desc when adding multiple times)
        txtC3_Entry_Desc.Text = ""
        For lint_row = 0 To 5
            lhrs_low(lint_row) = Nothing
        Next
        lhrs_low_no_reduction = 0
        swEst = False
        btnC3_Entry_Add.Enabled = False
        txtC3_Entry_1.Focus()
    End Sub

    ''' <summary>
    ''' Closes the form as soon as it stops being the active form. Switching to another MDI child,
    ''' such as the menu opened by ADD or the back link, therefore ends this entry, and values not
    ''' yet added are lost.
    ''' </summary>
    Private Sub frmC3_Entry_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Me.Close()
    End Sub

    Private Sub lnklblC3_Entry_Menu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC3_Entry_Menu.LinkClicked
        Dim frmM As New frmMenu
        frmM.MdiParent = mdiMain
        frmM.Show()
    End Sub

    ''' <summary>
    ''' Each help link stores a topic number in GlobalVar.intExpDesc and then opens dlgExpDesc
    ''' modally, so the number must be set before ShowDialog.
    ''' </summary>
    Private Sub lnklblC3_Entry_Desc_13_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC3_Entry_Desc_13.LinkClicked
        GlobalVar.intExpDesc = 13
        dlgExpDesc.ShowDialog()

    End Sub

    Private Sub lnklblC3_Entry_Desc_25_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC3_Entry_Desc_25.LinkClicked
        GlobalVar.intExpDesc = 25
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblC3_Entry_Desc_11_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        GlobalVar.intExpDesc = 11
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblC3_Entry_Desc_15_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        GlobalVar.intExpDesc = 15
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblC3_Entry_Desc_34_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        GlobalVar.intExpDesc = 34
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblC3_Entry_Desc_18_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC3_Entry_Desc_18.LinkClicked
        GlobalVar.intExpDesc = 18
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub txtC3_Entry_Desc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtC3_Entry_Desc.KeyPress
        ' Enter (character 13) and "|" are rejected, so the description stays on one line and
        ' never contains a pipe.
        If e.KeyChar = Chr(13) Or e.KeyChar = "|" Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Newlines that arrive by pasting are replaced with spaces, and the remaining-character
    ''' counter is refreshed. For example, 20 characters typed leaves 120 - 20 = 100.
    ''' </summary>
    Private Sub txtC3_Entry_Desc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC3_Entry_Desc.TextChanged
        'Added 8/25/2011
        txtC3_Entry_Desc.Text = txtC3_Entry_Desc.Text.Replace(Environment.NewLine, " ").Replace("|", "")
        txtC3_Entry_Count.Text = Format(txtC3_Entry_Desc.MaxLength - Len(txtC3_Entry_Desc.Text), "##0")
        'Added 4/30/2011
        If txtC3_Entry_Desc.Text <> "" Then
            ' The description alone cannot enable ADD. swEst must also show that a valid total has
            ' been calculated.
            If swEst = True Then
                btnC3_Entry_Add.Enabled = True
            Else
                btnC3_Entry_Add.Enabled = False
            End If
        Else
            btnC3_Entry_Add.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Works out the square-foot labour hours. It also recalculates the bottom and cabin add-ons,
    ''' which depend on those hours, and then refreshes the totals.
    ''' </summary>
    Private Sub txtC3_Entry_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC3_Entry_1.LostFocus
        If txtC3_Entry_1.Text <> "" Then
            'Prevent the giving of a new number when the user clicks back into the form, after clicking outside of the form.
            If Not IsDecimalNbr(txtC3_Entry_1.Text) Then
                Exit Sub
            Else
                ' CDec would fail on a lone "."; that entry exits above and is then rejected by
                ' txtC3_Entry_1_Validating, so this line is skipped in that case.
                sq_ft = CDec(txtC3_Entry_1.Text)
            End If

            ' Only "V" and "N" are handled. Any other complexity value leaves lhrs_low(0) as it
            ' was.
            Select Case GlobalVar.varComplex
                Case "V"
                    ' Below one square foot the first-foot rate is charged in proportion. For
                    ' example, 0.5 sq ft gives half of LHRS_FACTOR_BC_VC_FIRST.
                    If sq_ft < 1 Then
                        lhrs_low(0) = Format(GlobalVar.LHRS_FACTOR_BC_VC_FIRST * sq_ft, "###0.00")
                    Else
                        ' From one square foot up, the first foot is charged at the FIRST rate and
                        ' each further foot at the ADDITIONAL rate. For example, 4 sq ft gives
                        ' FIRST + 3 × ADDITIONAL.
                        lhrs_low(0) = Format(GlobalVar.LHRS_FACTOR_BC_VC_FIRST + ((sq_ft - 1) * GlobalVar.LHRS_FACTOR_BC_VC_ADDITIONAL), "###0.00")
                    End If
                    ' The raw hours are kept before the floor and taper below change lhrs_low(0).
                    lhrs_low_no_reduction = CDec(lhrs_low(0))
                    ' Small jobs are raised to 1.5 hours. Hours above 7 are tapered: each hour
                    ' between 7 and 15 counts 0.75, and each hour above 15 counts 0.65.
                    If CDec(lhrs_low(0)) < 1.5 Then
                        lhrs_low(0) = "1.5"
                    ElseIf CDec(lhrs_low(0)) > 15 Then
                        ' The 6 is the 8 hours between 7 and 15 at 0.75, so both bands give 13 at
                        ' exactly 15. For example, raw 20 gives (5 × 0.65) + 6 + 7 = 16.25.
                        lhrs_low(0) = Format((((CDec(lhrs_low(0)) - 15) * 0.65) + 6) + 7, "###0.00")
                    ElseIf CDec(lhrs_low(0)) > 7 Then
                        ' For example, raw 10 gives (3 × 0.75) + 7 = 9.25.
                        lhrs_low(0) = Format(((CDec(lhrs_low(0)) - 7) * 0.75) + 7, "###0.00")
                    End If
                    txtC3_Entry_Hrs1.Text = lhrs_low(0) & " Hrs"
                Case "N"
                    If sq_ft < 1 Then
                        lhrs_low(0) = Format(GlobalVar.LHRS_FACTOR_BC_NC_FIRST * sq_ft, "###0.00")
                    Else
                        lhrs_low(0) = Format(GlobalVar.LHRS_FACTOR_BC_NC_FIRST + ((sq_ft - 1) * GlobalVar.LHRS_FACTOR_BC_NC_ADDITIONAL), "###0.00")
                    End If
                    lhrs_low_no_reduction = CDec(lhrs_low(0))
                    If CDec(lhrs_low(0)) < 1.5 Then
                        lhrs_low(0) = "1.5"
                    ElseIf CDec(lhrs_low(0)) > 15 Then
                        lhrs_low(0) = Format((((CDec(lhrs_low(0)) - 15) * 0.65) + 6) + 7, "###0.00")
                    ElseIf CDec(lhrs_low(0)) > 7 Then
                        lhrs_low(0) = Format(((CDec(lhrs_low(0)) - 7) * 0.75) + 7, "###0.00")
                    End If
                    txtC3_Entry_Hrs1.Text = lhrs_low(0) & " Hrs"
            End Select
            ' The bottom add-on is three quarters of one fifth of the square-foot hours, with a
            ' floor of 0.50. For example, 9.25 gives 1.85 × 0.75 = 1.3875, shown as 1.39; 1.5
            ' gives 0.225, which is raised to 0.50.
            If cbxC3_Entry_Bottom.Checked Then
                lhrs_low(4) = Format(((CDec(lhrs_low(0)) / 5) * 0.75), "###0.00")
                If CDec(lhrs_low(4)) < 0.5 Then
                    lhrs_low(4) = "0.50"
                End If
                txtC3_Entry_Hrs5.Text = lhrs_low(4) & " Hrs"
            End If
            'Added 10/05/2012
            If cbxC3_Entry_Cabin.Checked Then
                lhrs_low(5) = Format(((CDec(lhrs_low(0)) / 5) * 0.75), "###0.00")
                If CDec(lhrs_low(5)) < 0.5 Then
                    lhrs_low(5) = "0.50"
                End If
                txtC3_Entry_Hrs6.Text = lhrs_low(5) & " Hrs"
            End If
        Else
            ' Clearing square feet also drops both add-ons, because they depend on lhrs_low(0).
            ' Colour hours are left alone.
            lhrs_low(0) = Nothing
            lhrs_low(4) = Nothing
            lhrs_low(5) = Nothing
            txtC3_Entry_Hrs1.Text = ""
            txtC3_Entry_Hrs5.Text = ""
            txtC3_Entry_Hrs6.Text = ""
        End If
        ' Totals are refreshed on every path, including the cleared one, so ADD is disabled once
        ' square feet is emptied.
        C3_Entry_Totals()
        lblC3_Entry_5.Visible = False
    End Sub

    ''' <summary>
    ''' Sums the hours of the active parts into the labour total and multiplies it by the paint cost
    ''' factor to get material. It also sets swEst and the ADD button state.
    ''' </summary>
    Private Sub C3_Entry_Totals()
        Dim ldec_labor As Decimal = 0
        Dim ldec_Mat As Decimal = 0
        ' Nothing is summed without square feet, so colour counts alone give a zero total, which
        ' clears the totals and disables ADD. A slot still holding Nothing converts to 0 here.
        If txtC3_Entry_1.Text <> "" Then
            ldec_labor = CDec(lhrs_low(0))
            If cbxC3_Entry_Bottom.Checked Then
                ldec_labor = ldec_labor + CDec(lhrs_low(4))
            End If
            If cbxC3_Entry_Cabin.Checked Then
                ldec_labor = ldec_labor + CDec(lhrs_low(5))
            End If
            ' Colour hours are included only while their box has text. The hours string stored by
            ' that box's LostFocus handler is used.
            If txtC3_Entry_2.Text <> "" Then
                ldec_labor = ldec_labor + CDec(lhrs_low(1))
            End If
            If txtC3_Entry_3.Text <> "" Then
                ldec_labor = ldec_labor + CDec(lhrs_low(2))
            End If
        End If
        If ldec_labor > 0 Then
            ' The total is formatted to two decimals and then passed through BRound with 10 before
            ' it is displayed. For example, 9.25 + 1.39 = 10.64 hours goes in.
            ldec_labor = BRound(CDbl(Format(ldec_labor, "###0.00")), 10)
            txtC3_Entry_Total_Lbr.Text = Format(ldec_labor, "###0.00")
            ' Material is always derived from the computed labour, never from the override boxes.
            ' For example, 10.64 hours gives 10.64 × wsMCOST_FACTOR_PAINT.
            ldec_Mat = ldec_labor * GlobalVar.wsMCOST_FACTOR_PAINT
            txtC3_Entry_Total_Mat.Text = Format(ldec_Mat, "####0.00")
            ' This repeats the square-feet test because labour can be positive only when square
            ' feet is present. swEst is set here and read by the description's TextChanged
            ' handler.
            If txtC3_Entry_1.Text <> "" Then
                swEst = True
                If txtC3_Entry_Desc.Text <> "" Then
                    btnC3_Entry_Add.Enabled = True
                End If
            Else
                swEst = False
                btnC3_Entry_Add.Enabled = False
            End If

        Else
            ' With no positive labour the totals are blanked and ADD is locked until a valid
            ' recalculation.
            txtC3_Entry_Total_Lbr.Text = ""
            txtC3_Entry_Total_Mat.Text = ""
            swEst = False
            btnC3_Entry_Add.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Rejects a lone "." or other text that is not a number as the square-feet entry.
    ''' Cancelling keeps focus in the box, and the LostFocus handlers do not parse such text.
    ''' </summary>
    Private Sub txtC3_Entry_1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtC3_Entry_1.Validating
        If txtC3_Entry_1.Text <> "" Then
            'Prevent the giving of a new number when the user clicks back into the form, after clicking outside of the form.
            If Not IsDecimalNbr(txtC3_Entry_1.Text) Then
                ' Any other non-empty text clears input_error, because the KeyPress filter allows
                ' only digits and a single point.
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub

    ''' <summary>
    ''' Adds or removes the hull bottom hours as the box is ticked or cleared, then refreshes the
    ''' totals.
    ''' </summary>
    Private Sub cbxC3_Entry_Bottom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxC3_Entry_Bottom.CheckedChanged
        If cbxC3_Entry_Bottom.Checked Then
            If txtC3_Entry_1.Text <> "" Then
                ' The add-on is computed only when square feet is present. Otherwise slot 4 stays
                ' empty and counts as 0.
                lhrs_low(4) = Format(((CDec(lhrs_low(0)) / 5) * 0.75), "###0.00")
                If CDec(lhrs_low(4)) < 0.5 Then
                    lhrs_low(4) = "0.50"
                End If
                txtC3_Entry_Hrs5.Text = lhrs_low(4) & " Hrs"
            End If
        Else
            ' Unticking clears the hours so that ADD stores Nothing for this option and the total
            ' drops the add-on.
            txtC3_Entry_Hrs5.Text = ""
            lhrs_low(4) = Nothing
        End If
        C3_Entry_Totals()
    End Sub

    Private Sub lnklblC3_Entry_Desc_35_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC3_Entry_Desc_35.LinkClicked
        GlobalVar.intExpDesc = 35
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblC3_Entry_Desc_38_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC3_Entry_Desc_38.LinkClicked
        GlobalVar.intExpDesc = 38
        dlgExpDesc.ShowDialog()
    End Sub

    ''' <summary>
    ''' Adds or removes the cabin hours in slot 5 the same way as the bottom option, with the same
    ''' three-quarters-of-one-fifth formula and the same 0.50 floor.
    ''' </summary>
    Private Sub cbxC3_Entry_Cabin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxC3_Entry_Cabin.CheckedChanged
        If cbxC3_Entry_Cabin.Checked Then
            If txtC3_Entry_1.Text <> "" Then
                lhrs_low(5) = Format(((CDec(lhrs_low(0)) / 5) * 0.75), "###0.00")
                If CDec(lhrs_low(5)) < 0.5 Then
                    lhrs_low(5) = "0.50"
                End If
                txtC3_Entry_Hrs6.Text = lhrs_low(5) & " Hrs"
            End If
        Else
            txtC3_Entry_Hrs6.Text = ""
            lhrs_low(5) = Nothing
        End If
        C3_Entry_Totals()
    End Sub

    ''' <summary>
    ''' Uses the same key filter as the square-feet box: digits, control keys and one decimal point.
    ''' </summary>
    Private Sub txtC3_Entry_Ovr_Hrs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtC3_Entry_Ovr_Hrs.KeyPress
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or e.KeyChar = "." And txtC3_Entry_Ovr_Hrs.Text.IndexOf(".") < 0) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Normalises the hours override to two decimals and proposes a material override of hours ×
    ''' wsMCOST_FACTOR_PAINT. Neither override changes the computed totals shown on the form.
    ''' </summary>
    Private Sub txtC3_Entry_Ovr_Hrs_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC3_Entry_Ovr_Hrs.LostFocus
        If txtC3_Entry_Ovr_Hrs.Text <> "" Then
            'Prevent the giving of a new number when the user clicks back into the form, after clicking outside of the form.
            If Not IsDecimalNbr(txtC3_Entry_Ovr_Hrs.Text) Then
                Exit Sub
            End If
            ' For example, an entry of 3 becomes "3.00".
            txtC3_Entry_Ovr_Hrs.Text = Format(CDec(txtC3_Entry_Ovr_Hrs.Text), "###0.00")
            ' Tag holds the last material value this code filled in. The material is replaced only
            ' while it is empty and unset or still equals that value, so an amount the user typed over is
            ' kept.
            If (txtC3_Entry_Ovr_Mat.Tag = Nothing And txtC3_Entry_Ovr_Mat.Text = "") Or txtC3_Entry_Ovr_Mat.Tag = txtC3_Entry_Ovr_Mat.Text Then
                txtC3_Entry_Ovr_Mat.Text = Format(CDec(txtC3_Entry_Ovr_Hrs.Text) * GlobalVar.wsMCOST_FACTOR_PAINT, "####0.00")
                txtC3_Entry_Ovr_Mat.Tag = txtC3_Entry_Ovr_Mat.Text
            End If
        Else
            ' Removing the hours override also removes the material override and forgets the
            ' auto-filled value.
            txtC3_Entry_Ovr_Mat.Text = ""
            txtC3_Entry_Ovr_Mat.Tag = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Rejects a lone "." in the hours override in the same way as the square-feet check, and sets
    ''' the shared input_error flag.
    ''' </summary>
    Private Sub txtC3_Entry_Ovr_Hrs_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtC3_Entry_Ovr_Hrs.Validating
        If txtC3_Entry_Ovr_Hrs.Text <> "" Then
            'Prevent the giving of a new number when the user clicks back into the form, after clicking outside of the form.
            If Not IsDecimalNbr(txtC3_Entry_Ovr_Hrs.Text) Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub

    ''' <summary>
    ''' Uses the same key filter as the other decimal fields.
    ''' </summary>
    Private Sub txtC3_Entry_Ovr_Mat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtC3_Entry_Ovr_Mat.KeyPress
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or e.KeyChar = "." And txtC3_Entry_Ovr_Mat.Text.IndexOf(".") < 0) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Formats a typed material override to two decimals. If the box is left empty while an hours
    ''' override exists, it is refilled from hours × factor and re-tagged as auto-filled.
    ''' </summary>
    Private Sub txtC3_Entry_Ovr_Mat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC3_Entry_Ovr_Mat.LostFocus
        If txtC3_Entry_Ovr_Mat.Text <> "" Then
            'Prevent the giving of a new number when the user clicks back into the form, after clicking outside of the form.
            If Not IsDecimalNbr(txtC3_Entry_Ovr_Mat.Text) Then
                Exit Sub
            End If
            txtC3_Entry_Ovr_Mat.Text = Format(CDec(txtC3_Entry_Ovr_Mat.Text), "####0.00")
        ElseIf txtC3_Entry_Ovr_Hrs.Text <> "" And (Not input_error) Then
            txtC3_Entry_Ovr_Mat.Text = Format(CDec(txtC3_Entry_Ovr_Hrs.Text) * GlobalVar.wsMCOST_FACTOR_PAINT, "####0.00")
            txtC3_Entry_Ovr_Mat.Tag = txtC3_Entry_Ovr_Mat.Text
        End If
    End Sub

    ''' <summary>
    ''' Rejects a lone "." in the material override and sets the shared input_error flag.
    ''' </summary>
    Private Sub txtC3_Entry_Ovr_Mat_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtC3_Entry_Ovr_Mat.Validating
        If txtC3_Entry_Ovr_Mat.Text <> "" Then
            'Prevent the giving of a new number when the user clicks back into the form, after clicking outside of the form.
            If Not IsDecimalNbr(txtC3_Entry_Ovr_Mat.Text) Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub

    ''' <summary>
    ''' Colour counts are whole numbers. Only digits and control keys pass, and MaxLength 2 limits
    ''' the count to 99.
    ''' </summary>
    Private Sub txtC3_Entry_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtC3_Entry_2.KeyPress
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Works out the solid-colour hours. When metallic colours are also present, metallic hours are
    ''' recalculated too, because only the first colour of either kind is charged the FIRST rate.
    ''' </summary>
    Private Sub txtC3_Entry_2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC3_Entry_2.LostFocus
        Dim li_sc_SqFt As Integer
        Dim li_mc_SqFt As Integer
        If txtC3_Entry_2.Text <> "" Then
            'Prevent the giving of a new number when the user clicks back into the form, after clicking outside of the form.
            If Not IsDecimalNbr(txtC3_Entry_2.Text) Then
                Exit Sub
            End If
            ' The count was checked by txtC3_Entry_2_Validating, so it is at least 1 here.
            li_sc_SqFt = CInt(txtC3_Entry_2.Text)
            If txtC3_Entry_3.Text <> "" Then
                li_mc_SqFt = CInt(txtC3_Entry_3.Text)
            Else
                li_mc_SqFt = 0
            End If
            ' Solid colours alone are charged FIRST plus ADDITIONAL for each extra colour. For
            ' example, 3 solids gives SC_FIRST + 2 × SC_ADDITIONAL.
            If li_sc_SqFt = 1 And li_mc_SqFt = 0 Then
                lhrs_low(1) = Format(GlobalVar.LHRS_FACTOR_BC_SC_FIRST, "###0.00")
            ElseIf li_sc_SqFt > 1 And li_mc_SqFt = 0 Then
                lhrs_low(1) = Format(GlobalVar.LHRS_FACTOR_BC_SC_FIRST + ((li_sc_SqFt - 1) * GlobalVar.LHRS_FACTOR_BC_SC_ADDITIONAL), "###0.00")

            ElseIf li_sc_SqFt = 1 Then
                ' With metallics present the solids still take the first-colour charge, and every
                ' metallic colour is charged at MC_ADDITIONAL. For example, 1 solid and 2
                ' metallics gives SC_FIRST plus 2 × MC_ADDITIONAL.
                lhrs_low(1) = Format(GlobalVar.LHRS_FACTOR_BC_SC_FIRST, "###0.00")
                lhrs_low(2) = Format(GlobalVar.LHRS_FACTOR_BC_MC_ADDITIONAL * li_mc_SqFt, "###0.00")
            ElseIf li_sc_SqFt > 1 Then
                lhrs_low(1) = Format(GlobalVar.LHRS_FACTOR_BC_SC_FIRST + ((li_sc_SqFt - 1) * GlobalVar.LHRS_FACTOR_BC_SC_ADDITIONAL), "###0.00")
                lhrs_low(2) = Format(GlobalVar.LHRS_FACTOR_BC_MC_ADDITIONAL * li_mc_SqFt, "###0.00")
            End If
            txtC3_Entry_Hrs2.Text = lhrs_low(1) & " Hrs"
            ' The metallic display is refreshed only when metallics exist. Otherwise slot 2 keeps
            ' whatever txtC3_Entry_3 last stored.
            If li_mc_SqFt > 0 Then
                txtC3_Entry_Hrs3.Text = lhrs_low(2) & " Hrs"
            End If
        Else
            If txtC3_Entry_3.Text <> "" Then
                ' With solids removed, the metallic colours take the first-colour charge again.
                ' For example, 2 metallics gives MC_FIRST + MC_ADDITIONAL.
                li_mc_SqFt = CInt(txtC3_Entry_3.Text)
                If li_mc_SqFt = 1 Then
                    lhrs_low(2) = Format(GlobalVar.LHRS_FACTOR_BC_MC_FIRST, "###0.00")
                ElseIf li_mc_SqFt > 1 Then
                    lhrs_low(2) = Format(GlobalVar.LHRS_FACTOR_BC_MC_FIRST + ((li_mc_SqFt - 1) * GlobalVar.LHRS_FACTOR_BC_MC_ADDITIONAL), "###0.00")
                End If
                txtC3_Entry_Hrs3.Text = lhrs_low(2) & " Hrs"
            End If
            ' Clearing the solid count drops its hours so that the totals and the ADD record
            ' exclude it.
            lhrs_low(1) = Nothing
            txtC3_Entry_Hrs2.Text = ""
        End If
        C3_Entry_Totals()
    End Sub

    ''' <summary>
    ''' Rejects a count of zero, including "00", because a count of 0 has no charge rule in the
    ''' hours calculation.
    ''' </summary>
    Private Sub txtC3_Entry_2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtC3_Entry_2.Validating
        If txtC3_Entry_2.Text <> "" Then
            'Prevent the giving of a new number when the user clicks back into the form, after clicking outside of the form.
            If Not IsNumeric(txtC3_Entry_2.Text) OrElse CInt(txtC3_Entry_2.Text) = 0 Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must be greater than 0", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub

    ''' <summary>
    ''' Same whole-number filter as the solid-colour count.
    ''' </summary>
    Private Sub txtC3_Entry_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtC3_Entry_3.KeyPress
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Works out the metallic-colour hours. The solid-colour hours do not depend on metallics, so
    ''' only slot 2 is recalculated here.
    ''' </summary>
    Private Sub txtC3_Entry_3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC3_Entry_3.LostFocus
        Dim li_mc_SqFt As Integer
        Dim li_sc_SqFt As Integer
        If txtC3_Entry_3.Text <> "" Then
            'Prevent the giving of a new number when the user clicks back into the form, after clicking outside of the form.
            If Not IsDecimalNbr(txtC3_Entry_3.Text) Then
                Exit Sub
            End If
            li_mc_SqFt = CInt(txtC3_Entry_3.Text)
            If txtC3_Entry_2.Text <> "" Then
                li_sc_SqFt = CInt(txtC3_Entry_2.Text)
            Else
                li_sc_SqFt = 0
            End If
            ' Metallics alone take the first-colour charge. For example, 3 metallics gives
            ' MC_FIRST + 2 × MC_ADDITIONAL.
            If li_mc_SqFt = 1 And li_sc_SqFt = 0 Then
                lhrs_low(2) = Format(GlobalVar.LHRS_FACTOR_BC_MC_FIRST, "###0.00")
            ElseIf li_mc_SqFt > 1 And li_sc_SqFt = 0 Then
                lhrs_low(2) = Format(GlobalVar.LHRS_FACTOR_BC_MC_FIRST + ((li_mc_SqFt - 1) * GlobalVar.LHRS_FACTOR_BC_MC_ADDITIONAL), "###0.00")

            Else
                ' With solids present every metallic is charged at the additional rate. For
                ' example, 3 metallics gives 3 × MC_ADDITIONAL.
                lhrs_low(2) = Format(GlobalVar.LHRS_FACTOR_BC_MC_ADDITIONAL * li_mc_SqFt, "###0.00")
            End If
            txtC3_Entry_Hrs3.Text = lhrs_low(2) & " Hrs"
        Else
            ' Clearing the metallic count removes its hours from the totals and from the record.
            lhrs_low(2) = Nothing
            txtC3_Entry_Hrs3.Text = ""
        End If
        C3_Entry_Totals()
    End Sub

    ''' <summary>
    ''' Rejects a metallic count of zero and sets the shared input_error flag.
    ''' </summary>
    Private Sub txtC3_Entry_3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtC3_Entry_3.Validating
        If txtC3_Entry_3.Text <> "" Then
            'Prevent the giving of a new number when the user clicks back into the form, after clicking outside of the form.
            If Not IsNumeric(txtC3_Entry_3.Text) OrElse CInt(txtC3_Entry_3.Text) = 0 Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must be greater than 0", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub

    ''' <summary>
    ''' Both colour-count links open help topic 57.
    ''' </summary>
    Private Sub lnklblC3_Entry_Desc_57_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC3_Entry_Desc_57.LinkClicked
        GlobalVar.intExpDesc = 57
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblC3_Entry_Desc_57_2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC3_Entry_Desc_57_2.LinkClicked
        GlobalVar.intExpDesc = 57
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblC3_Entry_Desc_58_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC3_Entry_Desc_58.LinkClicked
        GlobalVar.intExpDesc = 58
        dlgExpDesc.ShowDialog()
    End Sub
End Class
