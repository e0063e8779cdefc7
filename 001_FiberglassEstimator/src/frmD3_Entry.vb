Imports FiberglassEstimator.modFibrgest
''' <summary>
''' Works as a scratchpad for one non-skid gel-coat line. Each input handler recomputes its own
''' hours, then calls D3_Entry_Totals to rebuild the totals. ADD copies the result into the shared
''' estimate arrays at slot wsSub.
''' </summary>
Public Class frmD3_Entry

    ''' <summary>
    ''' Shared by the Validating handlers of all three numeric boxes. It is set when a box holds
    ''' text that is not a number and cleared when a box is valid or empty. The LostFocus handlers
    ''' skip their calculation while their text is not a number, so CDec never sees it.
    ''' </summary>
    Private input_error As Boolean
    ''' <summary>
    ''' True only after D3_Entry_Totals has found a non-empty square-feet entry and positive hours.
    ''' The description handler uses it to decide whether ADD may be enabled.
    ''' </summary>
    Private swEst As Boolean
    Private sq_ft As Decimal
    ''' <summary>
    ''' Formatted hour strings kept between events. Index 0 is the area hours, 1 the colour-match
    ''' hours and 2 the cockpit/cabin hours. Nothing means the part is not in use.
    ''' </summary>
    Private lhrs_low(2) As String

    ''' <summary>
    ''' The form closes as soon as it loses activation, so its entries do not survive switching to
    ''' another form.
    ''' </summary>
    Private Sub frmD3_Entry_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Me.Close()
    End Sub

    Private Sub frmD3_Entry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Add a line under the instructions.
        Dim modTitlebar As New Label
        ' Draws a one-pixel black rule across the full form width at y=350, below the instruction
        ' text.
        modTitlebar.Location = New System.Drawing.Point(0, 350)
        modTitlebar.Size = New System.Drawing.Size(Me.Width, 1)
        modTitlebar.BorderStyle = BorderStyle.None
        modTitlebar.BackColor = Color.Black
        modTitlebar.Text = ""
        Me.Controls.Add(modTitlebar)

        ' "R" selects the rolled pricing path and shows the 12-inch minimum-width note. Any other
        ' value is treated as molded. The same test later picks both the hour factors and the
        ' record type.
        If varComplex = "R" Then
            Me.Text = Me.Text & " / Rolled"
            lblD3_Entry_10.Visible = True
        Else
            Me.Text = Me.Text & " / Molded"
            lblD3_Entry_10.Visible = False
        End If

        ' The character counter starts at MaxLength, which is 120, because the description is
        ' empty on load.
        lblD3_Entry_Footer.Text = My.Resources.Footer_Text.ToString
        ' Set the character counter to the maximum number of characters.
        txtD3_Entry_Count.Text = txtD3_Entry_Desc.MaxLength.ToString

        ' Starts with no estimate and no stored hours, so ADD stays disabled until the area is
        ' entered again.
        swEst = False
        lhrs_low(0) = Nothing
        lhrs_low(1) = Nothing
        lhrs_low(2) = Nothing
    End Sub


    ''' <summary>
    ''' Opens a new frmD under the MDI parent. This form then closes through its Deactivate handler.
    ''' </summary>
    Private Sub lnklblD3_Entry_Back_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD3_Entry_Back.LinkClicked
        Dim x As New frmD
        x.MdiParent = mdiMain
        x.Show()
    End Sub

    ''' <summary>
    ''' Same pattern as Back, but it opens the main menu.
    ''' </summary>
    Private Sub lnklblD3_Entry_Menu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD3_Entry_Menu.LinkClicked
        Dim x As New frmMenu
        x.MdiParent = mdiMain
        x.Show()
    End Sub

    Private Sub txtD3_Entry_1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtD3_Entry_1.GotFocus
        ' Make the label visible.
        lblD3_Entry_5.Visible = True
    End Sub

    Private Sub txtD3_Entry_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD3_Entry_1.KeyDown
        ' Access the square feet calculator.
        If e.KeyValue = Keys.F5 Then
            ' The calculator dialog is modal. After it closes, its result in wsAns replaces the
            ' area text without going through KeyPress filtering.
            dlgS1.ShowDialog()
            txtD3_Entry_1.Text = wsAns
        End If
    End Sub

    ''' <summary>
    ''' And binds tighter than Or in VB, so "." is accepted only when the box has no decimal point
    ''' yet. Digits and control keys such as Backspace are always allowed.
    ''' </summary>
    Private Sub txtD3_Entry_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtD3_Entry_1.KeyPress
        ' Only allow keystrokes of a number, a decimal point, or a control if the square feet is entered.
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or e.KeyChar = "." And txtD3_Entry_1.Text.IndexOf(".") < 0 Then ' Allow only the first decimal.
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtD3_Entry_Desc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD3_Entry_Desc.KeyDown
        ' Access the predefined entry values if CTRL+F1 is pressed.
        If e.Control AndAlso e.KeyCode = Keys.F1 Then
            ' Ctrl+F1 replaces any existing text rather than appending to it, and puts the caret
            ' at the end.
            txtD3_Entry_Desc.Text = "Mask, prep & roll"
            txtD3_Entry_Desc.SelectionStart = txtD3_Entry_Desc.Text.Length
        End If
    End Sub

    ''' <summary>
    ''' Clears the same state as the post-ADD reset, including the Tag that marks an auto-filled
    ''' material override. Any stale value would otherwise affect the next line.
    ''' </summary>
    Private Sub btnD3_Entry_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnD3_Entry_Reset.Click
        ' Reset the data fields on the screen.
        txtD3_Entry_1.Text = ""
        cboxD3_Entry_White.Checked = False
        cboxD3_Entry_Other.Checked = False
        cboxD3_Entry_Cabin.Checked = False
        txtD3_Entry_Hrs1.Text = ""
        txtD3_Entry_Hrs2.Text = ""
        txtD3_Entry_Hrs3.Text = ""
        txtD3_Entry_Hours.Text = ""
        txtD3_Entry_Mat.Text = ""
        txtD3_Entry_Ovr_Hrs.Text = ""
        txtD3_Entry_Ovr_Mat.Text = ""
        txtD3_Entry_Ovr_Mat.Tag = Nothing
        lhrs_low(0) = Nothing
        lhrs_low(1) = Nothing
        lhrs_low(2) = Nothing
        swEst = False
        btnD3_Entry_Add.Enabled = False
        txtD3_Entry_Desc.Text = ""
        txtD3_Entry_1.Focus()
    End Sub

    Private Sub btnD3_Entry_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnD3_Entry_Add.Click
        ' Determine the record type.
        If varComplex = "R" Then
            ' The record type encodes the rolled or molded choice made when the form opened, so it
            ' matches the hour factors used.
            wsRecType(wsSub) = "D3R"
        Else
            wsRecType(wsSub) = "D3M"
        End If

        ' Enter the record into the table.
        wsDesc(wsSub) = txtD3_Entry_Desc.Text
        ' Totals, area and component hours are stored as the display strings. The high and unused
        ' F2–F4 or other slots are explicitly set to Nothing so that values left from earlier use
        ' of this slot cannot leak in.
        wsLbrHrsLow(wsSub) = txtD3_Entry_Hours.Text
        wsLbrHrsHigh(wsSub) = Nothing
        wsMatLow(wsSub) = txtD3_Entry_Mat.Text
        wsMatHigh(wsSub) = Nothing
        wsF1SqFt(wsSub) = txtD3_Entry_1.Text
        wsF1LHrs(wsSub) = lhrs_low(0) : wsF1HHrs(wsSub) = Nothing
        wsF2SqFt(wsSub) = Nothing : wsF2LHrs(wsSub) = Nothing
        wsF2HHrs(wsSub) = Nothing
        wsF3SqFt(wsSub) = Nothing : wsF3LHrs(wsSub) = Nothing
        wsF3HHrs(wsSub) = Nothing
        wsF4SqFt(wsSub) = Nothing : wsF4LHrs(wsSub) = Nothing
        wsF4HHrs(wsSub) = Nothing
        If cboxD3_Entry_White.Checked = True Then
            wsOpt(wsSub) = 1
            wsCMHrs(wsSub) = lhrs_low(1)
        ElseIf cboxD3_Entry_Other.Checked = True Then
            wsOpt(wsSub) = 2
            wsCMHrs(wsSub) = lhrs_low(1)
        Else
            wsOpt(wsSub) = 0
            wsCMHrs(wsSub) = Nothing
        End If
        wsBBLHrs(wsSub) = Nothing : wsBBHHrs(wsSub) = Nothing
        wsSBHrs(wsSub) = Nothing : wsCCHrs(wsSub) = Nothing
        If cboxD3_Entry_Cabin.Checked = True Then
            wsOpt(wsSub) = wsOpt(wsSub) + 4
            wsICCLHrs(wsSub) = lhrs_low(2) : wsICCHHrs(wsSub) = Nothing
        Else
            wsICCLHrs(wsSub) = Nothing : wsICCHHrs(wsSub) = Nothing
        End If
        ' The overrides are stored as typed. A non-empty hours override sets the flag to "O",
        ' otherwise "A". A material override without hours still gives "A".
        wsLbrHrsOvr(wsSub) = txtD3_Entry_Ovr_Hrs.Text
        wsMatOvr(wsSub) = txtD3_Entry_Ovr_Mat.Text
        ' Determine if overrides were entered or not.
        If wsLbrHrsOvr(wsSub) <> "" Then
            wsUseHigh(wsSub) = "O"
        Else
            wsUseHigh(wsSub) = "A"
        End If

        ' Marks the estimate as modified, and wsSub advances so the next ADD fills a new slot.
        FileChanged = True

        ' Increment the table subscript.
        wsSub = wsSub + 1

        ' Reset the data fields for more data entry.
        txtD3_Entry_Desc.Text = ""
        txtD3_Entry_1.Text = ""
        cboxD3_Entry_White.Checked = False
        cboxD3_Entry_Other.Checked = False
        cboxD3_Entry_Cabin.Checked = False
        txtD3_Entry_Hrs1.Text = ""
        txtD3_Entry_Hrs2.Text = ""
        txtD3_Entry_Hrs3.Text = ""
        txtD3_Entry_Hours.Text = ""
        txtD3_Entry_Mat.Text = ""
        txtD3_Entry_Ovr_Hrs.Text = ""
        txtD3_Entry_Ovr_Mat.Text = ""
        txtD3_Entry_Ovr_Mat.Tag = Nothing
        lhrs_low(0) = Nothing
        lhrs_low(1) = Nothing
        lhrs_low(2) = Nothing
        swEst = False
        btnD3_Entry_Add.Enabled = False

        ' Set the focus on the first data input field.
        txtD3_Entry_1.Focus()

        ' Enable save and save as menu options and toolbar buttons if they have been disabled.
        mdiMain.SaveToolStripMenuItem.Enabled = True
        ' Save As is re-enabled only when wsSupplement is "00". Save is always re-enabled.
        If wsSupplement = "00" Then
            mdiMain.SaveAsToolStripMenuItem.Enabled = True
        End If
        mdiMain.SaveToolStripButton.Enabled = True

        ' After the line is added, the main menu opens. This form then closes through Deactivate.
        Dim x As New frmMenu
        x.MdiParent = mdiMain
        x.Show()
    End Sub

    ''' <summary>
    ''' Enter and "|" are blocked so a description can never contain a line break or a pipe
    ''' character.
    ''' </summary>
    Private Sub txtD3_Entry_Desc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtD3_Entry_Desc.KeyPress
        ' Do not allow carriage returns or field marks for numbered word descriptions.
        If e.KeyChar = ChrW(13) Or e.KeyChar = "|"c Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Pasted newlines become spaces. Setting Text inside its own TextChanged fires the handler
    ''' once more, and that second pass finds nothing to replace. The counter shows the remaining
    ''' characters, so 100 characters out of 120 shows "20".
    ''' </summary>
    Private Sub txtD3_Entry_Desc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtD3_Entry_Desc.TextChanged
        ' Make sure a new line is not in the description.
        txtD3_Entry_Desc.Text = txtD3_Entry_Desc.Text.Replace(Environment.NewLine, " ").Replace("|", "")
        ' Set the character counter.
        txtD3_Entry_Count.Text = Format(txtD3_Entry_Desc.MaxLength - Len(txtD3_Entry_Desc.Text), "##0")

        ' Turn off the add button if the descripiton has no data.
        If txtD3_Entry_Desc.Text <> "" Then
            ' Turn on the add button if the estimate is done.
            If swEst = True Then
                ' ADD needs both a description and a finished estimate. The same pair of checks is
                ' repeated at the end of D3_Entry_Totals, so the order of entry does not matter.
                btnD3_Entry_Add.Enabled = True
            Else
                btnD3_Entry_Add.Enabled = False
            End If
        Else
            btnD3_Entry_Add.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' intExpDesc selects which expanded description dlgExpDesc shows. The four other links set 25,
    ''' 11, 18 and 38 before opening the same dialog.
    ''' </summary>
    Private Sub lnklblD3_Entry_Desc_17_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD3_Entry_Desc_17.LinkClicked
        ' Display the field expanded description.
        intExpDesc = 17
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblD3_Entry_Desc_25_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD3_Entry_Desc_25.LinkClicked
        ' Display the second field expanded description.
        intExpDesc = 25
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblD3_Entry_Desc_11_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD3_Entry_Desc_11.LinkClicked
        ' Display the second field expanded description.
        intExpDesc = 11
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblD3_Entry_Desc_18_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD3_Entry_Desc_18.LinkClicked
        ' Display the second field expanded description.
        intExpDesc = 18
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub txtD3_Entry_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD3_Entry_1.LostFocus
        ' Calculate the estimate if square feet is entered.
        If txtD3_Entry_1.Text <> "" Then
            ' Skipped while the last validation failed, which leaves any previous hours in place.
            If Not IsDecimalNbr(txtD3_Entry_1.Text) Then
                Exit Sub
            End If
            sq_ft = CDec(txtD3_Entry_1.Text)
            ' Calculate the labor hours.
            If varComplex = "R" Then
                ' Under one square foot the area is scaled by the first-foot factor alone. From
                ' one foot up, the first foot uses the FIRST factor and each further foot the
                ' ADDITIONAL factor.
                If sq_ft < 1 Then
                    lhrs_low(0) = Format(sq_ft * LHRS_FACTOR_GC_NS_R_FIRST, "")
                Else
                    lhrs_low(0) = Format(LHRS_FACTOR_GC_NS_R_FIRST + ((sq_ft - 1) * LHRS_FACTOR_GC_NS_R_ADDITIONAL), "###0.00")
                End If
                ' Rolled work has a minimum of 0.50 hours. Above 10 hours, only 75% of the excess
                ' counts: a raw 14.00 becomes 10 + 4 × 0.75 = 13.00.
                If CDec(lhrs_low(0)) < 0.5 Then
                    lhrs_low(0) = "0.50"
                ElseIf CDec(lhrs_low(0)) > 10 Then
                    lhrs_low(0) = Format(10 + ((CDec(lhrs_low(0)) - 10) * 0.75), "###0.00")
                End If
                txtD3_Entry_Hrs1.Text = lhrs_low(0) & " Hrs"
            Else
                If sq_ft < 1 Then
                    lhrs_low(0) = Format(sq_ft * LHRS_FACTOR_GC_NS_M_FIRST, "")
                Else
                    lhrs_low(0) = Format(LHRS_FACTOR_GC_NS_M_FIRST + ((sq_ft - 1) * LHRS_FACTOR_GC_NS_M_ADDITIONAL), "###0.00")
                End If
                ' The molded path uses the same 10-hour taper, but its minimum is 1.50 hours.
                If CDec(lhrs_low(0)) < 1.5 Then
                    lhrs_low(0) = "1.50"
                ElseIf CDec(lhrs_low(0)) > 10 Then
                    lhrs_low(0) = Format(10 + ((CDec(lhrs_low(0)) - 10) * 0.75), "###0.00")
                End If
                txtD3_Entry_Hrs1.Text = lhrs_low(0) & " Hrs"
            End If

            ' Get the cabin hours.
            If cboxD3_Entry_Cabin.Checked Then
                ' Cabin hours are the area hours divided by 5 and multiplied by 0.75, with a floor
                ' of 0.50. For example, 6.00 gives 0.90, while 2.00 gives 0.30, which is raised to
                ' 0.50. This is recomputed here so a change in area updates an already-ticked
                ' cabin box.
                lhrs_low(2) = Format((CDec(lhrs_low(0)) / 5) * 0.75, "###0.00")
                If CDec(lhrs_low(2)) < 0.5 Then lhrs_low(2) = "0.50"
                txtD3_Entry_Hrs3.Text = lhrs_low(2) & " Hrs"
            End If

        Else
            ' Clearing the area drops the area and cabin hours but keeps the colour match, which
            ' depends only on its checkbox.
            txtD3_Entry_Hrs1.Text = ""
            txtD3_Entry_Hrs3.Text = ""
            lhrs_low(0) = Nothing
            lhrs_low(2) = Nothing
        End If

        ' Always runs, so the totals and ADD state follow every area change, including a cleared
        ' box.
        D3_Entry_Totals()

        ' Hide the label.
        lblD3_Entry_5.Visible = False

    End Sub

    ''' <summary>
    ''' Adds up the area, cabin and colour-match hours. It rounds the sum, derives the material from
    ''' the hours, and is the only place that sets swEst to True.
    ''' </summary>
    Private Sub D3_Entry_Totals()
        ' Calculate and display the estimate totals.

        Dim lhrs, mat As Decimal
        lhrs = 0 : mat = 0

        ' Get the total estimate.
        If txtD3_Entry_1.Text <> "" Then
            ' The cabin hours count only when an area exists, because they are derived from the
            ' area hours.
            lhrs = CDec(lhrs_low(0))
            ' Check if estimate is for entry inside a cockpit or cabin.
            If cboxD3_Entry_Cabin.Checked Then
                lhrs = lhrs + CDec(lhrs_low(2))
            End If
        End If
        ' Add the color match.
        If cboxD3_Entry_White.Checked Or cboxD3_Entry_Other.Checked Then
            ' The colour match counts even without an area, so ticking White alone shows hours and
            ' material. swEst stays False, however, and ADD stays disabled.
            lhrs = lhrs + CDec(lhrs_low(1))
        End If

        ' Display the estimate.
        If lhrs > 0 Then
            ' The sum is first formatted to two decimals, then passed through BRound with 10, and
            ' the result is what is shown and saved.
            lhrs = BRound(CDbl(Format(lhrs, "###0.00")), 10)
            txtD3_Entry_Hours.Text = Format(lhrs, "###0.00")
            ' Material cost is the rounded hours multiplied by wsMCOST_FACTOR_GEL. It does not
            ' depend on area, colour or cabin.
            mat = lhrs * wsMCOST_FACTOR_GEL
            txtD3_Entry_Mat.Text = Format(mat, "####0.00")
            ' Set the estimate flag.
            If txtD3_Entry_1.Text <> "" Then
                swEst = True
                ' Turn on the add button if the description is done.
                If txtD3_Entry_Desc.Text <> "" Then
                    btnD3_Entry_Add.Enabled = True
                End If
            Else
                ' Hours that come only from a colour match do not count as a finished estimate.
                swEst = False
                ' Turn off the add button.
                btnD3_Entry_Add.Enabled = False
            End If
        Else
            txtD3_Entry_Hours.Text = ""
            txtD3_Entry_Mat.Text = ""
            ' Set the estimate flag.
            swEst = False
            ' Turn off the add button.
            btnD3_Entry_Add.Enabled = False
        End If
    End Sub

    Private Sub txtD3_Entry_1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtD3_Entry_1.Validating
        ' Make sure that numeric field has a number entered.
        If txtD3_Entry_1.Text <> "" Then
            ' KeyPress already limits input to digits and one decimal point. A lone "." is the
            ' only typed value CDec would reject. Setting Cancel keeps focus in the box until it
            ' is corrected.
            If Not IsDecimalNbr(txtD3_Entry_1.Text) Then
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

    Private Sub cboxD3_Entry_White_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxD3_Entry_White.CheckedChanged
        ' Add the color match if white is selected.
        If cboxD3_Entry_White.Checked Then
            lhrs_low(1) = Format(LHRS_FACTOR_GC_NC_CM_WHITE, "###0.00")
            txtD3_Entry_Hrs2.Text = lhrs_low(1) & " Hrs"
            ' White and Other act as a pair of mutually exclusive options. Ticking one clears the
            ' other. The other box's unchecked branch then sees this box still ticked and keeps
            ' the hours just set.
            cboxD3_Entry_Other.Checked = False
        Else
            If Not cboxD3_Entry_Other.Checked Then
                lhrs_low(1) = Nothing
                txtD3_Entry_Hrs2.Text = ""
            End If
        End If
        D3_Entry_Totals()
    End Sub
    
    ''' <summary>
    ''' This mirrors the White handler, using the OTHER colour-match factor instead.
    ''' </summary>
    Private Sub cboxD3_Entry_Other_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxD3_Entry_Other.CheckedChanged
        ' Add the color match for other colors.
        If cboxD3_Entry_Other.Checked Then
            lhrs_low(1) = Format(LHRS_FACTOR_GC_NC_CM_OTHER, "###0.00")
            txtD3_Entry_Hrs2.Text = lhrs_low(1) & " Hrs"
            cboxD3_Entry_White.Checked = False
        Else
            If Not cboxD3_Entry_White.Checked Then
                lhrs_low(1) = Nothing
                txtD3_Entry_Hrs2.Text = ""
            End If
        End If
        D3_Entry_Totals()
    End Sub

    Private Sub cboxD3_Entry_Cabin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxD3_Entry_Cabin.CheckedChanged
        ' Add or subtract the cabin estimate.
        If cboxD3_Entry_Cabin.Checked Then
            ' This uses the same divide-by-5, times-0.75, floor-0.50 rule as the area handler,
            ' based on the area hours currently stored.
            lhrs_low(2) = Format((CDec(lhrs_low(0)) / 5) * 0.75, "###0.00")
            If CDec(lhrs_low(2)) < 0.5 Then lhrs_low(2) = "0.50"
            txtD3_Entry_Hrs3.Text = lhrs_low(2) & " Hrs"
        Else
            lhrs_low(2) = Nothing
            txtD3_Entry_Hrs3.Text = ""
        End If
        D3_Entry_Totals()
    End Sub

    Private Sub lnklblD3_Entry_Desc_38_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD3_Entry_Desc_38.LinkClicked
        ' Display the field expanded description.
        intExpDesc = 38
        dlgExpDesc.ShowDialog()
    End Sub


    Private Sub txtD3_Entry_Ovr_Hrs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtD3_Entry_Ovr_Hrs.KeyPress
        ' Only allow keystrokes of a number, a decimal point, or a control if an override labor hours and materials are entered.
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or e.KeyChar = "." And txtD3_Entry_Ovr_Hrs.Text.IndexOf(".") < 0 Then ' Allow only the first decimal.
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtD3_Entry_Ovr_Hrs_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD3_Entry_Ovr_Hrs.LostFocus
        ' Calculate the overridden estimate.
        If txtD3_Entry_Ovr_Hrs.Text <> "" Then
            If Not IsDecimalNbr(txtD3_Entry_Ovr_Hrs.Text) Then
                Exit Sub
            End If
            ' The override hours are normalised to two decimals, so "3" becomes "3.00".
            txtD3_Entry_Ovr_Hrs.Text = Format(CDec(txtD3_Entry_Ovr_Hrs.Text), "###0.00")

            ' Change the overriding material cost if the hours were changed and auto calculated before.
            If (txtD3_Entry_Ovr_Mat.Tag = Nothing And txtD3_Entry_Ovr_Mat.Text = "") Or txtD3_Entry_Ovr_Mat.Tag = txtD3_Entry_Ovr_Mat.Text Then
                ' The material override is recalculated only when it is unset, or still equal to
                ' the value last auto-filled (held in Tag). A material figure the user typed is
                ' kept when the hours change again.
                txtD3_Entry_Ovr_Mat.Text = Format(CDec(txtD3_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_GEL, "####0.00")
                txtD3_Entry_Ovr_Mat.Tag = txtD3_Entry_Ovr_Mat.Text
            End If
        Else
            ' Clearing the hours override also clears the material override and its auto-fill
            ' marker.
            txtD3_Entry_Ovr_Mat.Text = ""
            txtD3_Entry_Ovr_Mat.Tag = Nothing
        End If

    End Sub

    ''' <summary>
    ''' This is the same lone-"." check as the area box, and it writes to the same shared
    ''' input_error flag.
    ''' </summary>
    Private Sub txtD3_Entry_Ovr_Hrs_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtD3_Entry_Ovr_Hrs.Validating
        ' Make sure that numeric field has a number entered.
        If txtD3_Entry_Ovr_Hrs.Text <> "" Then
            If Not IsDecimalNbr(txtD3_Entry_Ovr_Hrs.Text) Then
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

    Private Sub txtD3_Entry_Ovr_Mat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtD3_Entry_Ovr_Mat.KeyPress
        ' Only allow keystrokes of a number, a decimal point, or a control if an override labor hours and materials are entered.
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or e.KeyChar = "." And txtD3_Entry_Ovr_Mat.Text.IndexOf(".") < 0 Then ' Allow only the first decimal.
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtD3_Entry_Ovr_Mat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD3_Entry_Ovr_Mat.LostFocus
        ' Format the material cost.
        If txtD3_Entry_Ovr_Mat.Text <> "" Then
            If Not IsDecimalNbr(txtD3_Entry_Ovr_Mat.Text) Then
                Exit Sub
            End If
            ' A typed material override is only reformatted to two decimals. Tag is left alone, so
            ' the value now differs from Tag and counts as user-entered.
            txtD3_Entry_Ovr_Mat.Text = Format(CDec(txtD3_Entry_Ovr_Mat.Text), "####0.00")
        Else
            ' autogenerate if hours exists
            If txtD3_Entry_Ovr_Hrs.Text <> "" And input_error = False Then
                ' An emptied material box is refilled from the hours override and marked as
                ' auto-filled again.
                txtD3_Entry_Ovr_Mat.Text = Format(CDec(txtD3_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_GEL, "####0.00")
                txtD3_Entry_Ovr_Mat.Tag = txtD3_Entry_Ovr_Mat.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' This applies the same lone-"." rule to the material override, again sharing input_error with
    ''' the other numeric boxes.
    ''' </summary>
    Private Sub txtD3_Entry_Ovr_Mat_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtD3_Entry_Ovr_Mat.Validating
        ' Make sure that numeric field has a number entered.
        If txtD3_Entry_Ovr_Mat.Text <> "" Then
            If Not IsDecimalNbr(txtD3_Entry_Ovr_Mat.Text) Then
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
End Class
