''' <summary>
''' Estimates labour hours and material cost for one aluminium or sheet-metal repair line and writes
''' it into the shared ws arrays at row wsSub. Leaving the square-feet box computes base hours into
''' slot 0 of lhrs_low and lhrs_high, and the hull-bottom and cabin boxes derive slots 1 and 2 from
''' that base. Every change ends in G1_Entry_Totals, which sums the slots, fills the hours and
''' material boxes and sets swEst. Add becomes usable only when swEst is True and the description is
''' not empty, a rule both G1_Entry_Totals and the description TextChanged handler enforce. The
''' three Validating handlers share input_error; the LostFocus handlers skip recalculation for
''' text that is not a number.
''' </summary>
Public Class frmG1_Entry

    ''' <summary>
    ''' Holds the result of whichever Validating handler ran last; it is True only after text that
    ''' is not a number was rejected.
    ''' </summary>
    Dim input_error As Boolean
    ''' <summary>
    ''' True once the totals are above zero and Average, High or an override-hours value is chosen;
    ''' the description handler needs it before it enables Add.
    ''' </summary>
    Dim swEst As Boolean
    Dim sq_ft As Decimal
    ''' <summary>
    ''' Hours are kept as two-decimal strings: slot 0 is the base repair, slot 1 the hull bottom,
    ''' slot 2 the cockpit or cabin; Nothing means not calculated.
    ''' </summary>
    Dim lhrs_low(2) As String
    Dim lhrs_high(2) As String

    ''' <summary>
    ''' Closes the screen whenever it stops being the active form, so anything not yet added to the
    ''' estimate is dropped.
    ''' </summary>
    Private Sub frmG1_Entry_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Me.Close()
    End Sub

    Private Sub frmG1_Entry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Draw black line across the form.
        Dim blkLine As New Label
        ' The one-pixel black label at y 350 divides the inputs from the complexity and results
        ' area; its width is taken from Me.Width once, at load.
        blkLine.Location = New Point(0, 350)
        blkLine.Size = New Size(Me.Width, 1)
        blkLine.BorderStyle = BorderStyle.None
        blkLine.BackColor = Color.Black
        blkLine.Text = ""
        Me.Controls.Add(blkLine)

        ' Any varComplex other than "C" is titled Non Complex here, although the hours calculation
        ' only handles "C" and "N".
        If varComplex = "C" Then
            Me.Text = Me.Text & " / Complex"
        Else
            Me.Text = Me.Text & " / Non Complex"
        End If

        lblG1_Entry_Footer.Text = My.Resources.Footer_Text.ToString

        ' Starts the remaining-character counter at the full MaxLength of 120, matching the empty
        ' description.
        txtG1_Entry_Count.Text = txtG1_Entry_Desc.MaxLength.ToString
        swEst = False
        ' Clears every hour slot so G1_Entry_Totals starts with no calculated hours.
        lhrs_low(0) = Nothing
        lhrs_low(1) = Nothing
        lhrs_low(2) = Nothing
        lhrs_high(0) = Nothing
        lhrs_high(1) = Nothing
        lhrs_high(2) = Nothing

    End Sub

    Private Sub lnklblG1_Entry_Back_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblG1_Entry_Back.LinkClicked

        ' Opens frmG as a new child of mdiMain; this handler does not close the current form
        ' itself.
        Dim newMDIChild As New frmG()

        ' Set the Parent Form of the Child window.
        newMDIChild.MdiParent = mdiMain
        ' Display the new form.
        newMDIChild.Show()

    End Sub

    Private Sub lnklblG1_Entry_Menu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblG1_Entry_Menu.LinkClicked

        ' Opens a new frmMenu child of mdiMain; this handler does not close the current form
        ' itself.
        Dim newMDIChild As New frmMenu()

        ' Set the Parent Form of the Child window.
        newMDIChild.MdiParent = mdiMain
        ' Display the new form.
        newMDIChild.Show()

    End Sub

    ''' <summary>
    ''' The hint label shown here is hidden again at the end of the LostFocus handler.
    ''' </summary>
    Private Sub txtG1_Entry_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtG1_Entry_1.GotFocus

        ' Inform user of F5 square ft calculator.
        lblG1_Entry_7.Visible = True

    End Sub

    Private Sub txtG1_Entry_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtG1_Entry_1.KeyDown

        ' Open square feet calculator if F5 is pressed
        If e.KeyValue = Keys.F5 Then
            ' The calculator is modal, and once it closes the box text is replaced with wsAns
            ' unconditionally, bypassing the KeyPress filter.
            dlgS1.ShowDialog()
            txtG1_Entry_1.Text = wsAns
        End If

    End Sub

    ''' <summary>
    ''' And binds tighter than Or, so the filter keeps digits, control keys such as Backspace, and a
    ''' "." only while the text has none: after "2.5" a second "." is swallowed.
    ''' </summary>
    Private Sub txtG1_Entry_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtG1_Entry_1.KeyPress

        ' E-1 ====================================================
        e.Handled = Not (Char.IsDigit(e.KeyChar) _
                           Or Char.IsControl(e.KeyChar) _
                           Or (e.KeyChar = ".") _
                           And txtG1_Entry_1.Text.IndexOf(".") < 0)

    End Sub


    ''' <summary>
    ''' Restores the designer's starting state, including Average checked. Square feet is cleared
    ''' before the check boxes so their CheckedChanged calls to G1_Entry_Totals find no base hours
    ''' to add.
    ''' </summary>
    Private Sub btnG1_Entry_Reset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnG1_Entry_Reset.Click

        ' G-1 =====================================================
        txtG1_Entry_1.Text = ""
        cbxG1_Entry_Bottom.Checked = False
        cbxG1_Entry_Cabin.Checked = False
        txtG1_Entry_Hrs1.Text = ""
        txtG1_Entry_Hrs2.Text = ""
        txtG1_Entry_Hrs3.Text = ""
        txtG1_Entry_Low.Text = ""
        txtG1_Entry_High.Text = ""
        txtG1_Entry_MLow.Text = ""
        txtG1_Entry_MHigh.Text = ""
        cbxG1_Entry_Average.Checked = True
        cbxG1_Entry_High.Checked = False
        txtG1_Entry_Ovr_Hrs.Text = ""
        txtG1_Entry_Ovr_Mat.Text = ""
        txtG1_Entry_Ovr_Mat.Tag = Nothing
        lhrs_low(0) = Nothing
        lhrs_low(1) = Nothing
        lhrs_low(2) = Nothing
        lhrs_high(0) = Nothing
        lhrs_high(1) = Nothing
        lhrs_high(2) = Nothing
        swEst = False
        ' Add stays off until the totals set swEst again and a description is typed; clearing the
        ' description below also resets the counter to 120 through TextChanged.
        btnG1_Entry_Add.Enabled = False

        ' G-2 ==============================================
        txtG1_Entry_Desc.Text = ""
        txtG1_Entry_1.Focus()

    End Sub

    ''' <summary>
    ''' Writes one record into the parallel ws arrays at index wsSub, then advances wsSub, clears
    ''' the screen and opens the menu; the button is enabled only while swEst is True and the
    ''' description is not empty.
    ''' </summary>
    Private Sub btnG1_Entry_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnG1_Entry_Add.Click

        ' Record type G1C or G1N follows varComplex, using the same test as the title in Load.
        If varComplex = "C" Then
            wsRecType(wsSub) = "G1C"
        Else
            wsRecType(wsSub) = "G1N"
        End If
        wsDesc(wsSub) = txtG1_Entry_Desc.Text
        ' The low and high fields take the displayed totals, which include bottom and cabin hours,
        ' while the F1 fields below hold only the base slot.
        wsLbrHrsLow(wsSub) = txtG1_Entry_Low.Text
        wsLbrHrsHigh(wsSub) = txtG1_Entry_High.Text
        wsMatLow(wsSub) = txtG1_Entry_MLow.Text
        wsMatHigh(wsSub) = txtG1_Entry_MHigh.Text
        wsF1SqFt(wsSub) = txtG1_Entry_1.Text
        wsF1LHrs(wsSub) = lhrs_low(0)
        wsF1HHrs(wsSub) = lhrs_high(0)
        ' The second to fourth area fields and the SB, CM and CC hours are cleared so this row
        ' carries no values in fields this record type does not use.
        wsF2SqFt(wsSub) = Nothing
        wsF2LHrs(wsSub) = Nothing
        wsF2HHrs(wsSub) = Nothing
        wsF3SqFt(wsSub) = Nothing
        wsF3LHrs(wsSub) = Nothing
        wsF3HHrs(wsSub) = Nothing
        wsF4SqFt(wsSub) = Nothing
        wsF4LHrs(wsSub) = Nothing
        wsF4HHrs(wsSub) = Nothing
        ' wsOpt is a sum of flags, 1 for hull bottom and 2 for cabin: both checked gives 3,
        ' neither gives 0.
        If cbxG1_Entry_Bottom.Checked Then
            wsOpt(wsSub) = 1
            wsBBLHrs(wsSub) = lhrs_low(1)
            wsBBHHrs(wsSub) = lhrs_high(1)
        Else
            wsOpt(wsSub) = 0
            wsBBLHrs(wsSub) = Nothing
            wsBBHHrs(wsSub) = Nothing
        End If
        wsSBHrs(wsSub) = Nothing
        wsCMHrs(wsSub) = Nothing
        wsCCHrs(wsSub) = Nothing
        If cbxG1_Entry_Cabin.Checked Then
            wsOpt(wsSub) += 2
            wsICCLHrs(wsSub) = lhrs_low(2)
            wsICCHHrs(wsSub) = lhrs_high(2)
        Else
            wsICCLHrs(wsSub) = Nothing
            wsICCHHrs(wsSub) = Nothing
        End If
        wsLbrHrsOvr(wsSub) = txtG1_Entry_Ovr_Hrs.Text
        wsMatOvr(wsSub) = txtG1_Entry_Ovr_Mat.Text
        ' Override hours win over the check boxes: "O" whenever the override text is not empty,
        ' else "A" for Average, else "H"; since swEst needs one of the three, "H" here means High
        ' was checked.
        If wsLbrHrsOvr(wsSub) <> "" Then
            wsUseHigh(wsSub) = "O"
        ElseIf cbxG1_Entry_Average.Checked Then
            wsUseHigh(wsSub) = "A"
        Else
            wsUseHigh(wsSub) = "H"
        End If
        ' FileChanged marks the estimate as edited; the Save items are enabled further down.
        FileChanged = True
        ' wsSub advances only after every field of the row has been written, so the next Add fills
        ' the following row.
        wsSub += 1
        ' Clearing the description first raises TextChanged, which disables Add before any other
        ' field changes.
        txtG1_Entry_Desc.Text = ""
        txtG1_Entry_1.Text = ""
        cbxG1_Entry_Bottom.Checked = False
        cbxG1_Entry_Cabin.Checked = False
        txtG1_Entry_Hrs1.Text = ""
        txtG1_Entry_Hrs2.Text = ""
        txtG1_Entry_Hrs3.Text = ""
        txtG1_Entry_Low.Text = ""
        txtG1_Entry_High.Text = ""
        txtG1_Entry_MLow.Text = ""
        txtG1_Entry_MHigh.Text = ""
        ' Unlike Reset, Average is left unchecked here, so the next entry needs Average, High or
        ' an override before swEst can become True.
        cbxG1_Entry_Average.Checked = False
        cbxG1_Entry_High.Checked = False
        txtG1_Entry_Ovr_Hrs.Text = ""
        txtG1_Entry_Ovr_Mat.Text = ""
        txtG1_Entry_Ovr_Mat.Tag = Nothing
        lhrs_low(0) = Nothing
        lhrs_low(1) = Nothing
        lhrs_low(2) = Nothing
        lhrs_high(0) = Nothing
        lhrs_high(1) = Nothing
        lhrs_high(2) = Nothing
        swEst = False
        btnG1_Entry_Add.Enabled = False
        txtG1_Entry_1.Focus()
        mdiMain.SaveToolStripMenuItem.Enabled = True
        ' Save As is enabled only when wsSupplement is "00"; Save and the toolbar button are
        ' enabled in every case.
        If wsSupplement = "00" Then mdiMain.SaveAsToolStripMenuItem.Enabled = True
        mdiMain.SaveToolStripButton.Enabled = True

        ' Return to G - Entry Menu
        Dim newMDIChild As New frmMenu()
        ' Set the Parent Form of the Child window.
        newMDIChild.MdiParent = mdiMain
        ' Display the new form.
        newMDIChild.Show()

    End Sub

    Private Sub txtG1_Entry_Desc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtG1_Entry_Desc.KeyDown

        ' Ctrl+F1 replaces the whole description with the preset text rather than inserting at the
        ' caret, then moves the caret to the end.
        If e.Control And e.KeyCode = Keys.F1 Then
            txtG1_Entry_Desc.Text = "Bump, fill & straighten"
            txtG1_Entry_Desc.SelectionStart = txtG1_Entry_Desc.Text.Length
        End If

    End Sub

    ''' <summary>
    ''' Enter and "|" are blocked only at the keyboard; line breaks that arrive by paste are turned
    ''' into spaces in TextChanged.
    ''' </summary>
    Private Sub txtG1_Entry_Desc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtG1_Entry_Desc.KeyPress

        'dont allow carriage return or pipe char from keyboard
        If e.KeyChar = ControlChars.Cr Or e.KeyChar = "|"c Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Writing Text here raises TextChanged again; the nested pass finds no line break, leaves the
    ''' text unchanged and stops.
    ''' </summary>
    Private Sub txtG1_Entry_Desc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtG1_Entry_Desc.TextChanged

        ' display the remaining char count
        txtG1_Entry_Desc.Text = txtG1_Entry_Desc.Text.Replace(Environment.NewLine, " ").Replace("|", "")
        ' The counter is MaxLength minus the current length: the 23-character preset "Bump, fill &
        ' straighten" shows 97. Each CR LF pair replaced above becomes one space, so the count
        ' goes up by one.
        txtG1_Entry_Count.Text = Format(txtG1_Entry_Desc.MaxLength - Len(txtG1_Entry_Desc.Text), "##0")
        ' can only press add button if description is not null
        If txtG1_Entry_Desc.Text <> "" Then
            ' and only if an estimate has been entered
            If swEst Then
                btnG1_Entry_Add.Enabled = True
            Else
                btnG1_Entry_Add.Enabled = False
            End If
        Else
            btnG1_Entry_Add.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' intExpDesc is set before the modal dialog opens, so it holds this link's number while the
    ''' dialog is shown.
    ''' </summary>
    Private Sub lnklblG1_Entry_Desc_48_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblG1_Entry_Desc_48.LinkClicked

        ' Open expanded text form.
        intExpDesc = 48
        dlgExpDesc.ShowDialog()

    End Sub

    Private Sub lnklblG1_Entry_Desc_49_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblG1_Entry_Desc_49.LinkClicked

        ' Open expanded text form.
        intExpDesc = 49
        dlgExpDesc.ShowDialog()

    End Sub

    ''' <summary>
    ''' Base hours are square feet times the low or high factor for varComplex, formatted to two
    ''' decimals, raised to at least 1.00, and above 10 only 75 percent of the excess counts: a
    ''' product of 14.00 becomes 10 + 4 × 0.75 = 13.00, and 0.40 becomes 1.00.
    ''' </summary>
    Private Sub txtG1_Entry_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtG1_Entry_1.LostFocus

        ' check for null entry
        If txtG1_Entry_1.Text <> "" Then
            ' if entry is not a valid number, exit
            If Not IsDecimalNbr(txtG1_Entry_1.Text) Then Exit Sub
            ' Reached only when the box holds a valid number.
            sq_ft = CDec(txtG1_Entry_1.Text)
            ' A varComplex other than "C" or "N" computes nothing, so slot 0 and the Hrs1 box keep
            ' whatever they held before.
            Select Case varComplex
                ' gather G-1 data
                Case "C"
                    lhrs_low(0) = Format(sq_ft * LHRS_FACTOR_AS_C_LOW, "###0.00")
                    If CDec(lhrs_low(0)) < 1 Then lhrs_low(0) = "1.00" _
                    Else If CDec(lhrs_low(0)) > 10 Then _
                        lhrs_low(0) = Format(10 + ((CDec(lhrs_low(0)) - 10) * 0.75), "###0.00")
                    lhrs_high(0) = Format(sq_ft * LHRS_FACTOR_AS_C_HIGH, "###0.00")
                    If CDec(lhrs_high(0)) < 1 Then lhrs_high(0) = "1.00" _
                    Else If CDec(lhrs_high(0)) > 10 Then lhrs_high(0) = Format(10 + ((CDec(lhrs_high(0)) - 10) * 0.75), "###0.00")
                    txtG1_Entry_Hrs1.Text = lhrs_low(0) & " - " & lhrs_high(0) & " Hrs"
                Case "N"
                    lhrs_low(0) = Format(sq_ft * LHRS_FACTOR_AS_NC_LOW, "###0.00")
                    If CDec(lhrs_low(0)) < 1 Then lhrs_low(0) = "1.00" _
                    Else If CDec(lhrs_low(0)) > 10 Then lhrs_low(0) = Format(10 + ((CDec(lhrs_low(0)) - 10) * 0.75), "###0.00")
                    lhrs_high(0) = Format(sq_ft * LHRS_FACTOR_AS_NC_HIGH, "###0.00")
                    If CDec(lhrs_high(0)) < 1 Then lhrs_high(0) = "1.00" _
                    Else If CDec(lhrs_high(0)) > 10 Then lhrs_high(0) = Format(10 + ((CDec(lhrs_high(0)) - 10) * 0.75), "###0.00")
                    txtG1_Entry_Hrs1.Text = lhrs_low(0) & " - " & lhrs_high(0) & " Hrs"
            End Select
            ' Bottom and cabin hours are the base divided by 5 and multiplied by 0.75, that is 15
            ' percent, with a floor of 0.50: a base of 13.00 gives 1.95, and 2.00 gives 0.30,
            ' which is raised to 0.50. Both are recomputed here because the base has just changed.
            If cbxG1_Entry_Bottom.Checked Then
                lhrs_low(1) = Format((CDec(lhrs_low(0)) / 5) * 0.75, "###0.00")
                lhrs_high(1) = Format((CDec(lhrs_high(0)) / 5) * 0.75, "###0.00")
                If CDec(lhrs_low(1)) < 0.5 Then lhrs_low(1) = "0.50"
                If CDec(lhrs_high(1)) < 0.5 Then lhrs_high(1) = "0.50"
                txtG1_Entry_Hrs2.Text = lhrs_low(1) & " - " & lhrs_high(1) & " Hrs"
            End If
            If cbxG1_Entry_Cabin.Checked Then
                lhrs_low(2) = Format((CDec(lhrs_low(0)) / 5) * 0.75, "###0.00")
                lhrs_high(2) = Format((CDec(lhrs_high(0)) / 5) * 0.75, "###0.00")
                If CDec(lhrs_low(2)) < 0.5 Then lhrs_low(2) = "0.50"
                If CDec(lhrs_high(2)) < 0.5 Then lhrs_high(2) = "0.50"
                txtG1_Entry_Hrs3.Text = lhrs_low(2) & " - " & lhrs_high(2) & " Hrs"
            End If
        Else
            ' A blank area clears every result box and hour slot, but the check boxes and override
            ' fields keep their state.
            txtG1_Entry_Hrs1.Text = ""
            txtG1_Entry_Hrs2.Text = ""
            txtG1_Entry_Hrs3.Text = ""
            txtG1_Entry_Low.Text = ""
            txtG1_Entry_High.Text = ""
            txtG1_Entry_MLow.Text = ""
            txtG1_Entry_MHigh.Text = ""
            lhrs_low(0) = Nothing
            lhrs_low(1) = Nothing
            lhrs_low(2) = Nothing
            lhrs_high(0) = Nothing
            lhrs_high(1) = Nothing
            lhrs_high(2) = Nothing
        End If
        ' The hint is hidden and the totals are refreshed on both the filled and the blank path.
        lblG1_Entry_7.Visible = False
        G1_Entry_Totals()

    End Sub

    ''' <summary>
    ''' Checking derives slot 1 from the current base slot with the same 15 percent rule and 0.50
    ''' floor; unchecking empties slot 1 so G1_Entry_Totals no longer adds it.
    ''' </summary>
    Private Sub cbxG1_Entry_Bottom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxG1_Entry_Bottom.CheckedChanged

        If cbxG1_Entry_Bottom.Checked Then
            ' check if data has already been entered
            If txtG1_Entry_1.Text <> "" Then
                ' gather G-1 data
                lhrs_low(1) = Format((CDec(lhrs_low(0) / 5) * 0.75), "###0.00")
                lhrs_high(1) = Format((CDec(lhrs_high(0) / 5) * 0.75), "###0.00")
                If CDec(lhrs_low(1)) < 0.5 Then lhrs_low(1) = "0.50"
                If CDec(lhrs_high(1)) < 0.5 Then lhrs_high(1) = "0.50"
                txtG1_Entry_Hrs2.Text = lhrs_low(1) & " - " & lhrs_high(1) & " Hrs"
            Else
                txtG1_Entry_Hrs2.Text = ""
            End If
        Else
            txtG1_Entry_Hrs2.Text = ""
            lhrs_low(1) = Nothing
            lhrs_high(1) = Nothing
        End If
        G1_Entry_Totals()

    End Sub

    ''' <summary>
    ''' Slot 0 counts only while the square-feet box has text, and slots 1 and 2 only while their
    ''' boxes are checked. Example: a base of 3.10 to 4.20 with hull bottom adds 0.50 and 0.63
    ''' (0.465 is raised to the floor), giving 3.60 to 4.83 before rounding.
    ''' </summary>
    Private Sub G1_Entry_Totals()

        Dim totLow As Decimal = 0.0
        Dim totHigh As Decimal = 0.0
        Dim matLow As Decimal = 0.0
        Dim matHigh As Decimal = 0.0

        If txtG1_Entry_1.Text <> "" Then
            totLow += CDec(lhrs_low(0))
            totHigh += CDec(lhrs_high(0))
        End If
        If cbxG1_Entry_Bottom.Checked Then
            totLow += CDec(lhrs_low(1))
            totHigh += CDec(lhrs_high(1))
        End If
        If cbxG1_Entry_Cabin.Checked Then
            totLow += CDec(lhrs_low(2))
            totHigh += CDec(lhrs_high(2))
        End If

        ' if 0.0, zero all fields, set swEst to False, disable add button and exit
        If totLow > 0.0 Then
            ' The totals are formatted to two decimals and passed to BRound with 10; its results
            ' replace the totals and drive both the hours shown and the material.
            totLow = BRound(Format(totLow, "###0.00"), 10)
            totHigh = BRound(Format(totHigh, "###0.00"), 10)
            ' n.5 rounds to n ; n.5+ rounds to n+1
            matLow = totLow * wsMCOST_FACTOR_REPAIR
            ' Material is the rounded hours times wsMCOST_FACTOR_REPAIR, so the low and high
            ' material follow the low and high hours.
            matHigh = totHigh * wsMCOST_FACTOR_REPAIR
            txtG1_Entry_Low.Text = Format(totLow, "###0.00")
            txtG1_Entry_High.Text = Format(totHigh, "###0.00")
            txtG1_Entry_MLow.Text = Format(matLow, "####0.00")
            txtG1_Entry_MHigh.Text = Format(matHigh, "####0.00")
            ' check if any other option check boxes are also checked
            If cbxG1_Entry_Average.Checked Or cbxG1_Entry_High.Checked Or txtG1_Entry_Ovr_Hrs.Text <> "" Then
                ' swEst needs both a positive total and a chosen option; with an empty description
                ' Add stays as it is, and TextChanged enables it once text is typed.
                swEst = True
                ' now check for data entry in the Description field
                If txtG1_Entry_Desc.Text <> "" Then btnG1_Entry_Add.Enabled = True
            Else
                ' nope... disable ADD button
                swEst = False
                btnG1_Entry_Add.Enabled = False
            End If
        Else
            ' With no hours at all, the result boxes are emptied and Add is turned off whatever
            ' else is chosen.
            txtG1_Entry_Low.Text = ""
            txtG1_Entry_High.Text = ""
            txtG1_Entry_MLow.Text = ""
            txtG1_Entry_MHigh.Text = ""
            swEst = False
            btnG1_Entry_Add.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Only text that is not a number is rejected: e.Cancel keeps focus in the box, and LostFocus skips the
    ''' calculation for any text that is not a number. An empty box always passes.
    ''' </summary>
    Private Sub txtG1_Entry_1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtG1_Entry_1.Validating

        ' allow user to leave blank field
        If txtG1_Entry_1.Text <> "" Then
            ' only test for invalid entry if something is actually entered
            If Not IsDecimalNbr(txtG1_Entry_1.Text) Then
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

    Private Sub lnklblG1_Entry_Desc_35_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblG1_Entry_Desc_35.LinkClicked

        ' Open expanded text form.
        intExpDesc = 35
        dlgExpDesc.ShowDialog()

    End Sub

    Private Sub lnklblG1_Entry_Desc_33_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblG1_Entry_Desc_33.LinkClicked

        ' Open expanded text form.
        intExpDesc = 33
        dlgExpDesc.ShowDialog()

    End Sub

    Private Sub lnklblG1_Entry_Desc_38_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblG1_Entry_Desc_38.LinkClicked

        ' Open expanded text form.
        intExpDesc = 38
        dlgExpDesc.ShowDialog()

    End Sub

    ''' <summary>
    ''' Mirrors the hull-bottom handler for slot 2: same 15 percent rule and 0.50 floor, and
    ''' unchecking empties the slot before totals run.
    ''' </summary>
    Private Sub cbxG1_Entry_Cabin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxG1_Entry_Cabin.CheckedChanged

        If cbxG1_Entry_Cabin.Checked Then
            ' check if data has already been entered
            If txtG1_Entry_1.Text <> "" Then
                ' gather G-1 data
                lhrs_low(2) = Format((CDec(lhrs_low(0)) / 5) * 0.75, "###0.00")
                lhrs_high(2) = Format((CDec(lhrs_high(0)) / 5) * 0.75, "###0.00")
                If CDec(lhrs_low(2)) < 0.5 Then lhrs_low(2) = "0.50"
                If CDec(lhrs_high(2)) < 0.5 Then lhrs_high(2) = "0.50"
                txtG1_Entry_Hrs3.Text = lhrs_low(2) & " - " & lhrs_high(2) & " Hrs"
            Else
                txtG1_Entry_Hrs3.Text = ""
            End If
        Else
            txtG1_Entry_Hrs3.Text = ""
            lhrs_low(2) = Nothing
            lhrs_high(2) = Nothing
        End If
        G1_Entry_Totals()

    End Sub

    ''' <summary>
    ''' Same filter as the square-feet box: digits, control keys and one ".".
    ''' </summary>
    Private Sub txtG1_Entry_Ovr_Hrs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtG1_Entry_Ovr_Hrs.KeyPress

        e.Handled = Not (Char.IsDigit(e.KeyChar) _
                           Or Char.IsControl(e.KeyChar) _
                           Or (e.KeyChar = ".") _
                           And txtG1_Entry_Ovr_Hrs.Text.IndexOf(".") < 0)

    End Sub

    ''' <summary>
    ''' Override hours are reformatted to two decimals, so "4" becomes "4.00". The material Tag
    ''' holds the last material computed here: while Tag is Nothing or still equals the text, the
    ''' material is recomputed as hours times wsMCOST_FACTOR_REPAIR, while a typed amount differing
    ''' from Tag is kept. A blank value clears the material override and its Tag.
    ''' </summary>
    Private Sub txtG1_Entry_Ovr_Hrs_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtG1_Entry_Ovr_Hrs.LostFocus

        ' check for null entry
        If txtG1_Entry_Ovr_Hrs.Text <> "" Then
            ' if invalid entry created by Validating routine, exit
            If Not IsDecimalNbr(txtG1_Entry_Ovr_Hrs.Text) Then Exit Sub

            ' ensure controls are correct
            txtG1_Entry_Ovr_Hrs.Text = Format(CDec(txtG1_Entry_Ovr_Hrs.Text), "###0.00")
            ' if overriding mat and mat is blank or calculated, calculate new material
            If (txtG1_Entry_Ovr_Mat.Tag = Nothing And txtG1_Entry_Ovr_Mat.Text = "") Or txtG1_Entry_Ovr_Mat.Tag = txtG1_Entry_Ovr_Mat.Text Then
                txtG1_Entry_Ovr_Mat.Text = Format(CDec(txtG1_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_REPAIR, "####0.00")
                txtG1_Entry_Ovr_Mat.Tag = txtG1_Entry_Ovr_Mat.Text
            End If
            ' Unchecking Average and High runs their handlers, which only act on checking and then
            ' refresh the totals; the override text alone now keeps swEst True.
            cbxG1_Entry_Average.Checked = False
            cbxG1_Entry_High.Checked = False
        Else
            txtG1_Entry_Ovr_Mat.Text = ""
            txtG1_Entry_Ovr_Mat.Tag = Nothing
        End If
        G1_Entry_Totals()

    End Sub

    ''' <summary>
    ''' Same rule as the square-feet check and the same shared input_error, so it decides whether
    ''' the hours LostFocus computes.
    ''' </summary>
    Private Sub txtG1_Entry_Ovr_Hrs_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtG1_Entry_Ovr_Hrs.Validating

        ' allow user to leave blank field
        If txtG1_Entry_Ovr_Hrs.Text <> "" Then
            ' only test for invalid entry if something is actually entered
            If Not IsDecimalNbr(txtG1_Entry_Ovr_Hrs.Text) Then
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

    Private Sub txtG1_Entry_Ovr_Mat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtG1_Entry_Ovr_Mat.KeyPress

        e.Handled = Not (Char.IsDigit(e.KeyChar) _
                           Or Char.IsControl(e.KeyChar) _
                           Or (e.KeyChar = ".") _
                           And txtG1_Entry_Ovr_Mat.Text.IndexOf(".") < 0)

    End Sub

    ''' <summary>
    ''' A typed material is reformatted to two decimals; if the box is left blank while hours exist,
    ''' the material is recomputed and stored in Tag so later hour changes keep updating it. This
    ''' handler does not call G1_Entry_Totals, because the material override has no part in swEst.
    ''' </summary>
    Private Sub txtG1_Entry_Ovr_Mat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtG1_Entry_Ovr_Mat.LostFocus

        ' first check if data has been entered
        If txtG1_Entry_Ovr_Mat.Text <> "" Then
            ' if invalid entry created by Validating routine, exit
            If Not IsDecimalNbr(txtG1_Entry_Ovr_Mat.Text) Then Exit Sub
            ' ensure controls are correct
            txtG1_Entry_Ovr_Mat.Text = Format(CDec(txtG1_Entry_Ovr_Mat.Text), "####0.00")
        Else
            ' calculate material if hours are entered and input is NOT invalid
            If txtG1_Entry_Ovr_Hrs.Text <> "" And input_error = False Then
                txtG1_Entry_Ovr_Mat.Text = Format(CDec(txtG1_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_REPAIR, "####0.00")
                txtG1_Entry_Ovr_Mat.Tag = txtG1_Entry_Ovr_Mat.Text
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same rule as the other two checks, writing the shared input_error that the material
    ''' LostFocus reads.
    ''' </summary>
    Private Sub txtG1_Entry_Ovr_Mat_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtG1_Entry_Ovr_Mat.Validating

        ' allow user to leave blank field
        If txtG1_Entry_Ovr_Mat.Text <> "" Then
            ' only test for invalid entry if something is actually entered
            If Not IsDecimalNbr(txtG1_Entry_Ovr_Mat.Text) Then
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
    ''' Average and High work as a pair where checking one unchecks the other and clears both
    ''' overrides and the Tag; clearing the override text by code raises no LostFocus. Unchecking
    ''' the last one with no override leaves nothing chosen, and G1_Entry_Totals then sets swEst
    ''' False.
    ''' </summary>
    Private Sub cbxG1_Entry_Average_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxG1_Entry_Average.CheckedChanged

        If cbxG1_Entry_Average.Checked Then
            cbxG1_Entry_High.Checked = False
            txtG1_Entry_Ovr_Hrs.Text = ""
            txtG1_Entry_Ovr_Mat.Text = ""
            txtG1_Entry_Ovr_Mat.Tag = Nothing
        End If
        G1_Entry_Totals()

    End Sub

    ''' <summary>
    ''' Mirror of the Average handler: checking High unchecks Average, clears both overrides and the
    ''' Tag, then refreshes the totals.
    ''' </summary>
    Private Sub cbxG1_Entry_High_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxG1_Entry_High.CheckedChanged

        If cbxG1_Entry_High.Checked Then
            cbxG1_Entry_Average.Checked = False
            txtG1_Entry_Ovr_Hrs.Text = ""
            txtG1_Entry_Ovr_Mat.Text = ""
            txtG1_Entry_Ovr_Mat.Tag = Nothing
        End If
        G1_Entry_Totals()

    End Sub

    Private Sub lnklblG1_Entry_Desc_37_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        ' Open expanded text form.
        intExpDesc = 37
        dlgExpDesc.ShowDialog()

    End Sub

End Class
