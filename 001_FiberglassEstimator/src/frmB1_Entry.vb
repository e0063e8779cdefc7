Public Class frmB1_Entry
    ''' <summary>
    ''' Set by the Validating handlers of the square-feet box and both override boxes when the text
    ''' is a lone "." or pasted text, so all three boxes share this one flag; the LostFocus
    ''' handlers skip converting text that is not a number.
    ''' </summary>
    Dim input_error As Boolean
    ''' <summary>
    ''' True only when B1_Entry_Totals has found labour hours above zero and one of Average, High or
    ''' an override-hours value is chosen; the description TextChanged handler needs it, together
    ''' with a non-empty description, before it enables ADD.
    ''' </summary>
    Dim swEst As Boolean
    Dim sq_ft As Decimal
    ''' <summary>
    ''' Hour strings formatted as "###0.00", held as text and converted implicitly when compared or
    ''' summed: index 0 is the base surface-damage figure, 1 the hull-bottom add-on and 2 the
    ''' cockpit/cabin add-on. An entry is Nothing until computed, and the Decimal sums in
    ''' B1_Entry_Totals treat Nothing as zero.
    ''' </summary>
    Dim lhrs_low(2) As String
    Dim lhrs_high(2) As String

    ''' <summary>
    ''' The form closes whenever it loses activation, so opening frmB or frmMenu in the MDI parent,
    ''' including after ADD, ends this screen and discards any input not yet added.
    ''' </summary>
    Private Sub frmB1_Entry_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Me.Close()
    End Sub

    Private Sub frmB1_Entry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A one-pixel black label across the full form width at y=350 draws a divider line between
        ' the input area and the totals area below it.
        Dim LabelBreak As New Label() With {.Location = New Point(0, 350), .Size = New Size(Me.Width, 1), .BorderStyle = BorderStyle.None, .BackColor = Color.Black, .Text = ""}
        Me.Controls.Add(LabelBreak)

        ' varComplex also picks the formula branch in the square-feet LostFocus handler and the
        ' record type written by ADD, so the title suffix shows which set of factors applies.
        If varComplex = "C" Then
            Me.Text = Me.Text & " / Complex"
        Else
            Me.Text = Me.Text & " / Non Complex"
        End If
        Me.lblB1_Entry_Footer.Text = My.Resources.Footer_Text.ToString
        ' The remaining-character counter starts at the description's MaxLength (120), which
        ' matches an empty description.
        txtB1_Entry_Count.Text = txtB1_Entry_Desc.MaxLength.ToString
        swEst = False
        ' The hour slots start as Nothing so that B1_Entry_Totals adds zero for any area not yet
        ' computed.
        lhrs_low(0) = Nothing
        lhrs_low(1) = Nothing
        lhrs_low(2) = Nothing
        lhrs_high(0) = Nothing
        lhrs_high(1) = Nothing
        lhrs_high(2) = Nothing
    End Sub

    Private Sub lnklblB1_Entry_Back_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB1_Entry_Back.LinkClicked
        ' Showing the new form as an MDI child moves activation away from this one, so the
        ' Deactivate handler then closes this screen.
        Dim frmB As New frmB
        frmB.MdiParent = mdiMain
        frmB.Show()
    End Sub

    Private Sub lnklblB1_Entry_Menu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB1_Entry_Menu.LinkClicked
        Dim frmMenu As New frmMenu
        frmMenu.MdiParent = mdiMain
        frmMenu.Show()
    End Sub

    Private Sub txtB1_Entry_1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtB1_Entry_1.GotFocus
        ' Shows the F5 calculator hint while the square-feet box has focus; the box's LostFocus
        ' handler hides it again.
        Me.lblB1_Entry_7.Visible = True
    End Sub

    Private Sub txtB1_Entry_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtB1_Entry_1.KeyDown
        ' F5 opens dlgS1. After it closes, whatever wsAns holds replaces the square-feet
        ' text, and the usual LostFocus calculation then runs on that value.
        If e.KeyValue = Keys.F5 Then
            dlgS1.ShowDialog()
            txtB1_Entry_1.Text = wsAns
        End If
    End Sub

    Private Sub txtB1_Entry_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB1_Entry_1.KeyPress
        ' Allows only digits, control characters and a single "." in the text. Because of this
        ' filter, the Validating handler only needs to reject a lone "." or pasted text to keep
        ' the text convertible to Decimal.
        If Not (System.Char.IsDigit(e.KeyChar) Or System.Char.IsControl(e.KeyChar) Or (e.KeyChar = "." And txtB1_Entry_1.Text.IndexOf(".") < 0)) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns every control to its default, with Average checked. Setting the checkboxes raises
    ''' their CheckedChanged handlers, and those handlers run B1_Entry_Totals, so the totals are
    ''' cleared as a side effect of these steps as well.
    ''' </summary>
    Private Sub btnB1_Entry_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB1_Entry_Reset.Click
        txtB1_Entry_1.Text = ""
        cbxB1_Entry_Bottom.Checked = False
        cbxB1_Entry_Cabin.Checked = False
        txtB1_Entry_Hrs1.Text = ""
        txtB1_Entry_Hrs2.Text = ""
        txtB1_Entry_Hrs3.Text = ""
        txtB1_Entry_Low.Text = ""
        txtB1_Entry_High.Text = ""
        txtB1_Entry_MLow.Text = ""
        txtB1_Entry_MHigh.Text = ""
        cbxB1_Entry_Average.Checked = True
        cbxB1_Entry_High.Checked = False
        txtB1_Entry_Ovr_Hrs.Text = ""
        txtB1_Entry_Ovr_Mat.Text = ""
        txtB1_Entry_Ovr_Mat.Tag = Nothing
        lhrs_low(0) = Nothing
        lhrs_low(1) = Nothing
        lhrs_low(2) = Nothing
        lhrs_high(0) = Nothing
        lhrs_high(1) = Nothing
        lhrs_high(2) = Nothing
        swEst = False
        btnB1_Entry_Add.Enabled = False
        txtB1_Entry_Desc.Text = ""
        txtB1_Entry_1.Focus()
    End Sub

    ''' <summary>
    ''' Writes the current line into the shared ws arrays at slot wsSub, then advances wsSub. The
    ''' order matters: every assignment uses the old wsSub, and the increment comes only after the
    ''' last field is stored.
    ''' </summary>
    Private Sub btnB1_Entry_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB1_Entry_Add.Click
        If varComplex = "C" Then
            wsRecType(wsSub) = "B1C"
        Else
            wsRecType(wsSub) = "B1N"
        End If
        wsDesc(wsSub) = txtB1_Entry_Desc.Text
        wsLbrHrsLow(wsSub) = txtB1_Entry_Low.Text
        wsLbrHrsHigh(wsSub) = txtB1_Entry_High.Text
        wsMatLow(wsSub) = txtB1_Entry_MLow.Text
        wsMatHigh(wsSub) = txtB1_Entry_MHigh.Text
        '
        wsF1SqFt(wsSub) = txtB1_Entry_1.Text
        wsF1LHrs(wsSub) = lhrs_low(0)
        wsF1HHrs(wsSub) = lhrs_high(0)
        wsF2SqFt(wsSub) = Nothing
        wsF2LHrs(wsSub) = Nothing
        wsF2HHrs(wsSub) = Nothing
        wsF3SqFt(wsSub) = Nothing
        wsF3LHrs(wsSub) = Nothing
        wsF3HHrs(wsSub) = Nothing
        wsF4SqFt(wsSub) = Nothing
        wsF4LHrs(wsSub) = Nothing
        wsF4HHrs(wsSub) = Nothing
        ' wsOpt works as a bit set: hull bottom adds 1 and cabin adds 2. For example, both boxes
        ' checked gives 0 + 1, then += 2, for a total of 3.
        If cbxB1_Entry_Bottom.Checked = True Then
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
        If cbxB1_Entry_Cabin.Checked = True Then
            wsOpt(wsSub) += 2
            wsICCLHrs(wsSub) = lhrs_low(2)
            wsICCHHrs(wsSub) = lhrs_high(2)
        Else
            wsICCLHrs(wsSub) = Nothing
            wsICCHHrs(wsSub) = Nothing
        End If
        wsLbrHrsOvr(wsSub) = txtB1_Entry_Ovr_Hrs.Text
        wsMatOvr(wsSub) = txtB1_Entry_Ovr_Mat.Text
        ' The override takes priority over the checkboxes: any non-empty override-hours text
        ' stores "O" whatever Average or High shows, and otherwise "A" or "H" follows the Average
        ' checkbox.
        If Not wsLbrHrsOvr(wsSub) = "" Then
            wsUseHigh(wsSub) = "O"
        ElseIf cbxB1_Entry_Average.Checked = True Then
            wsUseHigh(wsSub) = "A"
        Else
            wsUseHigh(wsSub) = "H"
        End If
        ' FileChanged marks the estimate as modified, and the Save menu item and toolbar button
        ' are enabled below to match.
        FileChanged = True
        wsSub += 1
        '
        '***** Reset for next entry ***************************************************************
        txtB1_Entry_Desc.Text = ""
        txtB1_Entry_1.Text = ""
        cbxB1_Entry_Bottom.Checked = False
        cbxB1_Entry_Cabin.Checked = False
        txtB1_Entry_Hrs1.Text = ""
        txtB1_Entry_Hrs2.Text = ""
        txtB1_Entry_Hrs3.Text = ""
        txtB1_Entry_Low.Text = ""
        txtB1_Entry_High.Text = ""
        txtB1_Entry_MLow.Text = ""
        txtB1_Entry_MHigh.Text = ""
        ' Unlike Reset, both Average and High are left unchecked here, so a next entry needs one
        ' of them or an override before swEst can become True.
        cbxB1_Entry_Average.Checked = False
        cbxB1_Entry_High.Checked = False
        txtB1_Entry_Ovr_Hrs.Text = ""
        txtB1_Entry_Ovr_Mat.Text = ""
        txtB1_Entry_Ovr_Mat.Tag = Nothing
        lhrs_low(0) = Nothing
        lhrs_low(1) = Nothing
        lhrs_low(2) = Nothing
        lhrs_high(0) = Nothing
        lhrs_high(1) = Nothing
        lhrs_high(2) = Nothing
        swEst = False
        btnB1_Entry_Add.Enabled = False
        txtB1_Entry_1.Focus()
        mdiMain.SaveToolStripMenuItem.Enabled = True
        ' Save As is enabled only when wsSupplement is "00"; for any other value it keeps its
        ' current state.
        If wsSupplement = "00" Then
            mdiMain.SaveAsToolStripMenuItem.Enabled = True
        End If
        mdiMain.SaveToolStripButton.Enabled = True
        Dim frmMenu As New frmMenu
        frmMenu.MdiParent = mdiMain
        frmMenu.Show()
    End Sub

    Private Sub txtB1_Entry_Desc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtB1_Entry_Desc.KeyDown
        ' Ctrl+F1 replaces the whole description with the preset text instead of inserting it,
        ' then moves the caret to the end so typing continues after it.
        If e.Control And e.KeyCode = Keys.F1 Then
            Me.txtB1_Entry_Desc.Text = "Prep, fill & straighten"
            Me.txtB1_Entry_Desc.SelectionStart = Me.txtB1_Entry_Desc.Text.Length
        End If
    End Sub

    Private Sub txtB1_Entry_Desc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB1_Entry_Desc.KeyPress
        ' Blocks Enter (13) and "|" (124) at the keyboard; newlines that arrive another way, such
        ' as by paste, are replaced in TextChanged.
        If e.KeyChar = ChrW(13) Or e.KeyChar = ChrW(124) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtB1_Entry_Desc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB1_Entry_Desc.TextChanged
        ' Any CRLF is turned into a single space, which keeps the description on one line and
        ' counts it as one character.
        Me.txtB1_Entry_Desc.Text = Me.txtB1_Entry_Desc.Text.Replace(Environment.NewLine, " ").Replace("|", "")
        ' Shows how many characters are left: for example, MaxLength 120 minus the 22 characters
        ' of the Ctrl+F1 preset gives 98.
        Me.txtB1_Entry_Count.Text = Format((Me.txtB1_Entry_Desc.MaxLength - Len(Me.txtB1_Entry_Desc.Text)), "##0")
        ' ADD is enabled only when the description is non-empty and swEst is True; clearing the
        ' description always disables it.
        If Not Me.txtB1_Entry_Desc.Text = "" Then
            If swEst Then
                Me.btnB1_Entry_Add.Enabled = True
            Else
                Me.btnB1_Entry_Add.Enabled = False
            End If
        Else
            Me.btnB1_Entry_Add.Enabled = False
        End If
    End Sub

    Private Sub lnklblB1_Entry_Desc_23_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB1_Entry_Desc_23.LinkClicked
        ' Each explanation link sets the shared intExpDesc to its own number before opening
        ' dlgExpDesc modally; the links differ only in that number.
        intExpDesc = 23
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblB1_Entry_Desc_32_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB1_Entry_Desc_32.LinkClicked
        intExpDesc = 32
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblB1_Entry_Desc_49_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB1_Entry_Desc_49.LinkClicked
        intExpDesc = 49
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub txtB1_Entry_1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtB1_Entry_1.LostFocus
        ' An empty box takes the Else path, which clears every computed field. A non-empty box is
        ' converted only when it is a number.
        If Not txtB1_Entry_1.Text = "" Then
            If Not IsDecimalNbr(txtB1_Entry_1.Text) Then Exit Sub
            ' Implicit string-to-Decimal conversion; the keypress filter and the lone-"." check
            ' keep the text in digit-and-one-dot form.
            sq_ft = txtB1_Entry_1.Text
            ' Only "C" and "N" are handled; any other varComplex value leaves lhrs_low(0) and
            ' lhrs_high(0) unchanged from their previous values.
            Select Case varComplex
                Case "C"  'complex
                    ' Below 1 sq ft, low and high both use sq_ft × LHRS_FACTOR_SD_FIRST, so they
                    ' are equal. From 1 sq ft up, the first foot costs LHRS_FACTOR_SD_FIRST and
                    ' each further foot costs the complex low or high rate. At exactly 1 both
                    ' branches give LHRS_FACTOR_SD_FIRST.
                    If Convert.ToDouble(sq_ft) < 1 Then
                        lhrs_low(0) = Format(sq_ft * LHRS_FACTOR_SD_FIRST, "###0.00")
                    Else
                        lhrs_low(0) = Format(LHRS_FACTOR_SD_FIRST + (sq_ft - 1) * LHRS_FACTOR_SD_C_LOW_ADDITIONAL, "###0.00")
                    End If
                    ' Sets a 0.50-hour minimum, and above 10 hours only 75% of the excess counts.
                    ' For example, a computed 14.00 becomes 10 + 4 × 0.75 = 13.00.
                    If lhrs_low(0) < 0.5 Then
                        lhrs_low(0) = "0.50"
                    ElseIf lhrs_low(0) > 10 Then
                        lhrs_low(0) = Format(10 + ((lhrs_low(0) - 10) * 0.75), "###0.00")
                    End If

                    If Convert.ToDouble(sq_ft) < 1 Then
                        lhrs_high(0) = Format(sq_ft * LHRS_FACTOR_SD_FIRST, "###0.00")
                    Else
                        lhrs_high(0) = Format(LHRS_FACTOR_SD_FIRST + (sq_ft - 1) * LHRS_FACTOR_SD_C_HIGH_ADDITIONAL, "###0.00")
                    End If
                    If lhrs_high(0) < 0.5 Then
                        lhrs_high(0) = "0.50"
                    ElseIf lhrs_high(0) > 10 Then
                        lhrs_high(0) = Format(10 + ((lhrs_high(0) - 10) * 0.75), "###0.00")
                    End If
                    txtB1_Entry_Hrs1.Text = lhrs_low(0) & " - " & lhrs_high(0) & " Hrs"
                ' The non-complex branch has the same shape as the complex one, differing only in
                ' the per-foot rates for the low and high figures.
                Case "N"  'non-complex
                    If Convert.ToDouble(sq_ft) < 1 Then
                        lhrs_low(0) = Format(sq_ft * LHRS_FACTOR_SD_FIRST, "###0.00")
                    Else
                        lhrs_low(0) = Format(LHRS_FACTOR_SD_FIRST + (sq_ft - 1) * LHRS_FACTOR_SD_NC_LOW_ADDITIONAL, "###0.00")
                    End If
                    If lhrs_low(0) < 0.5 Then
                        lhrs_low(0) = "0.50"
                    ElseIf lhrs_low(0) > 10 Then
                        lhrs_low(0) = Format(10 + ((lhrs_low(0) - 10) * 0.75), "###0.00")
                    End If

                    If Convert.ToDouble(sq_ft) < 1 Then
                        lhrs_high(0) = Format(sq_ft * LHRS_FACTOR_SD_FIRST, "###0.00")
                    Else
                        lhrs_high(0) = Format(LHRS_FACTOR_SD_FIRST + (sq_ft - 1) * LHRS_FACTOR_SD_NC_HIGH_ADDITIONAL, "###0.00")
                    End If
                    If lhrs_high(0) < 0.5 Then
                        lhrs_high(0) = "0.50"
                    ElseIf lhrs_high(0) > 10 Then
                        lhrs_high(0) = Format(10 + ((lhrs_high(0) - 10) * 0.75), "###0.00")
                    End If
                    txtB1_Entry_Hrs1.Text = lhrs_low(0) & " - " & lhrs_high(0) & " Hrs"
            End Select
            ' The add-on figures are recomputed here because they depend on the new base hours.
            ' Each is 15% of the base (÷5 × 0.75): a base of 4.00 gives 0.60, while 2.00 gives
            ' 0.30 and is raised to the 0.50 minimum.
            If cbxB1_Entry_Bottom.Checked = True Then
                lhrs_low(1) = Format((lhrs_low(0) / 5) * 0.75, "###0.00")
                lhrs_high(1) = Format((lhrs_high(0) / 5) * 0.75, "###0.00")
                If lhrs_low(1) < 0.5 Then
                    lhrs_low(1) = "0.50"
                End If
                If lhrs_high(1) < 0.5 Then
                    lhrs_high(1) = "0.50"
                End If
                txtB1_Entry_Hrs2.Text = lhrs_low(1) & " - " & lhrs_high(1) & " Hrs"
            End If
            If cbxB1_Entry_Cabin.Checked = True Then
                lhrs_low(2) = Format((lhrs_low(0) / 5) * 0.75, "###0.00")
                lhrs_high(2) = Format((lhrs_high(0) / 5) * 0.75, "###0.00")
                If lhrs_low(2) < 0.5 Then
                    lhrs_low(2) = "0.50"
                End If
                If lhrs_high(2) < 0.5 Then
                    lhrs_high(2) = "0.50"
                End If
                txtB1_Entry_Hrs3.Text = lhrs_low(2) & " - " & lhrs_high(2) & " Hrs"
            End If
        Else
            ' The checkboxes stay checked when the square feet are cleared, but their hour slots
            ' are set to Nothing, so the totals fall to zero and ADD is disabled.
            txtB1_Entry_Hrs1.Text = ""
            txtB1_Entry_Hrs2.Text = ""
            txtB1_Entry_Hrs3.Text = ""
            txtB1_Entry_Low.Text = ""
            txtB1_Entry_High.Text = ""
            txtB1_Entry_MLow.Text = ""
            txtB1_Entry_MHigh.Text = ""
            lhrs_low(0) = Nothing
            lhrs_low(1) = Nothing
            lhrs_low(2) = Nothing
            lhrs_high(0) = Nothing
            lhrs_high(1) = Nothing
            lhrs_high(2) = Nothing
        End If
        Me.lblB1_Entry_7.Visible = False
        ' Runs on both paths, so the totals, the material figures and swEst always reflect the
        ' state just set.
        B1_Entry_Totals()
    End Sub

    ''' <summary>
    ''' Uses the same 15% rule and 0.50 minimum as the square-feet handler. When no square feet have
    ''' been entered, it clears only the display and leaves the slots as they were, which adds
    ''' nothing to the totals.
    ''' </summary>
    Private Sub cbxB1_Entry_Bottom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxB1_Entry_Bottom.CheckedChanged
        If cbxB1_Entry_Bottom.Checked = True Then
            If Not txtB1_Entry_1.Text = "" Then
                lhrs_low(1) = Format((lhrs_low(0) / 5) * 0.75, "###0.00")
                lhrs_high(1) = Format((lhrs_high(0) / 5) * 0.75, "###0.00")
                If lhrs_low(1) < 0.5 Then
                    lhrs_low(1) = "0.50"
                End If
                If lhrs_high(1) < 0.5 Then
                    lhrs_high(1) = "0.50"
                End If
                txtB1_Entry_Hrs2.Text = lhrs_low(1) & " - " & lhrs_high(1) & " Hrs"
            Else
                txtB1_Entry_Hrs2.Text = ""
            End If
        Else
            txtB1_Entry_Hrs2.Text = ""
            lhrs_low(1) = Nothing
            lhrs_high(1) = Nothing
        End If
        B1_Entry_Totals()
    End Sub

    ''' <summary>
    ''' Adds the base hours and each checked add-on, then derives material cost from the hours. For
    ''' example, a base of 4.00 with hull bottom 0.60 gives 4.60 low hours before rounding.
    ''' </summary>
    Private Sub B1_Entry_Totals()
        Dim lhrs_l, lhrs_h As Decimal
        lhrs_l = 0
        lhrs_h = 0
        Dim mat_l, mat_h As Decimal
        mat_l = 0
        mat_h = 0
        If Not txtB1_Entry_1.Text = "" Then
            lhrs_l += lhrs_low(0)
            lhrs_h += lhrs_high(0)
        End If
        If cbxB1_Entry_Bottom.Checked = True Then
            lhrs_l += lhrs_low(1)
            lhrs_h += lhrs_high(1)
        End If
        If cbxB1_Entry_Cabin.Checked = True Then
            lhrs_l += lhrs_low(2)
            lhrs_h += lhrs_high(2)
        End If
        ' A total of zero or less is treated as no estimate: the outputs are blanked and ADD is
        ' disabled.
        If lhrs_l > 0 Then
            ' The sum is formatted to two places and then passed through BRound with 10. Material
            ' cost is computed from that result, so the hours and the dollar figures shown always
            ' agree.
            lhrs_l = BRound((Format(lhrs_l, "###0.00")), 10)
            lhrs_h = BRound((Format(lhrs_h, "###0.00")), 10)
            ' Material cost is the hours multiplied by wsMCOST_FACTOR_REPAIR, worked out
            ' separately for the low and high figures.
            mat_l = lhrs_l * wsMCOST_FACTOR_REPAIR
            mat_h = lhrs_h * wsMCOST_FACTOR_REPAIR
            txtB1_Entry_Low.Text = Format(lhrs_l, "###0.00")
            txtB1_Entry_High.Text = Format(lhrs_h, "###0.00")
            txtB1_Entry_MLow.Text = Format(mat_l, "####0.00")
            txtB1_Entry_MHigh.Text = Format(mat_h, "####0.00")
            ' An estimate basis is required: Average, High or a non-empty override-hours value.
            ' Without one, swEst stays False even though the hours are shown.
            If cbxB1_Entry_Average.Checked = True Or cbxB1_Entry_High.Checked = True Or Not txtB1_Entry_Ovr_Hrs.Text = "" Then
                swEst = True
                If Not txtB1_Entry_Desc.Text = "" Then
                    btnB1_Entry_Add.Enabled = True
                End If
            Else
                swEst = False
                btnB1_Entry_Add.Enabled = False
            End If
        Else
            txtB1_Entry_Low.Text = ""
            txtB1_Entry_High.Text = ""
            txtB1_Entry_MLow.Text = ""
            txtB1_Entry_MHigh.Text = ""
            swEst = False
            btnB1_Entry_Add.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only a lone "." or pasted text needs rejecting here, because the keypress filter already
    ''' limits typed text to digits and one dot. Cancelling keeps focus in the box until the entry is corrected.
    ''' </summary>
    Private Sub txtB1_Entry_1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB1_Entry_1.Validating
        If Not txtB1_Entry_1.Text = "" Then
            If Not IsDecimalNbr(txtB1_Entry_1.Text) Then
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

    Private Sub lnklblB1_Entry_Desc_35_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB1_Entry_Desc_35.LinkClicked
        intExpDesc = 35
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblB1_Entry_Desc_33_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB1_Entry_Desc_33.LinkClicked
        intExpDesc = 33
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblB1_Entry_Desc_38_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB1_Entry_Desc_38.LinkClicked
        intExpDesc = 38
        dlgExpDesc.ShowDialog()
    End Sub

    ''' <summary>
    ''' The cabin checkbox mirrors the hull-bottom handler, but for slot 2 and the Hrs3 display.
    ''' </summary>
    Private Sub cbxB1_Entry_Cabin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxB1_Entry_Cabin.CheckedChanged
        If cbxB1_Entry_Cabin.Checked = True Then
            If Not txtB1_Entry_1.Text = "" Then
                lhrs_low(2) = Format((lhrs_low(0) / 5) * 0.75, "###0.00")
                lhrs_high(2) = Format((lhrs_high(0) / 5) * 0.75, "###0.00")
                If lhrs_low(2) < 0.5 Then
                    lhrs_low(2) = "0.50"
                End If
                If lhrs_high(2) < 0.5 Then
                    lhrs_high(2) = "0.50"
                End If
                txtB1_Entry_Hrs3.Text = lhrs_low(2) & " - " & lhrs_high(2) & " Hrs"
            Else
                txtB1_Entry_Hrs3.Text = ""
            End If
        Else
            txtB1_Entry_Hrs3.Text = ""
            lhrs_low(2) = Nothing
            lhrs_high(2) = Nothing
        End If
        B1_Entry_Totals()
    End Sub
    Private Sub txtB1_Entry_Ovr_Hrs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB1_Entry_Ovr_Hrs.KeyPress
        If Not (System.Char.IsDigit(e.KeyChar) Or System.Char.IsControl(e.KeyChar) Or (e.KeyChar = "." And txtB1_Entry_Ovr_Hrs.Text.IndexOf(".") < 0)) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtB1_Entry_Ovr_Hrs_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtB1_Entry_Ovr_Hrs.LostFocus
        If Not txtB1_Entry_Ovr_Hrs.Text = "" Then
            If Not IsDecimalNbr(txtB1_Entry_Ovr_Hrs.Text) Then Exit Sub
            ' Reformats the override to two decimals, so 3 becomes "3.00".
            txtB1_Entry_Ovr_Hrs.Text = Format(CDec(txtB1_Entry_Ovr_Hrs.Text), "###0.00")
            ' The Tag holds the material override the code last filled in. The material value is
            ' recomputed only when both are empty or the Tag still equals the text, so a figure the user
            ' typed in is kept. For example, with hours 3.00 the material is 3 ×
            ' wsMCOST_FACTOR_REPAIR.
            If (txtB1_Entry_Ovr_Mat.Tag = Nothing And txtB1_Entry_Ovr_Mat.Text = "") Or txtB1_Entry_Ovr_Mat.Tag = txtB1_Entry_Ovr_Mat.Text Then
                txtB1_Entry_Ovr_Mat.Text = Format((CDec(txtB1_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_REPAIR), "####0.00")
                txtB1_Entry_Ovr_Mat.Tag = txtB1_Entry_Ovr_Mat.Text
            End If
            ' Unchecking Average and High raises their handlers; these act only when a box becomes
            ' checked, so they just rerun the totals and the override stays in place.
            cbxB1_Entry_Average.Checked = False
            cbxB1_Entry_High.Checked = False
        Else
            ' Clearing the hours also clears the material override and its Tag, so the next hours
            ' entry fills it in again.
            txtB1_Entry_Ovr_Mat.Text = ""
            txtB1_Entry_Ovr_Mat.Tag = Nothing
        End If
        B1_Entry_Totals()
    End Sub

    Private Sub txtB1_Entry_Ovr_Hrs_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB1_Entry_Ovr_Hrs.Validating
        If Not txtB1_Entry_Ovr_Hrs.Text = "" Then
            If Not IsDecimalNbr(txtB1_Entry_Ovr_Hrs.Text) Then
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

    Private Sub txtB1_Entry_Ovr_Mat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB1_Entry_Ovr_Mat.KeyPress
        If Not (System.Char.IsDigit(e.KeyChar) Or System.Char.IsControl(e.KeyChar) Or (e.KeyChar = "." And txtB1_Entry_Ovr_Mat.Text.IndexOf(".") < 0)) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtB1_Entry_Ovr_Mat_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtB1_Entry_Ovr_Mat.LostFocus
        If Not txtB1_Entry_Ovr_Mat.Text = "" Then
            If Not IsDecimalNbr(txtB1_Entry_Ovr_Mat.Text) Then Exit Sub
            txtB1_Entry_Ovr_Mat.Text = Format(CDec(txtB1_Entry_Ovr_Mat.Text), "####0.00")
        Else
            ' An emptied material override is refilled from the override hours and its Tag is
            ' reset, so a later hours change can update it again. This handler does not rerun
            ' B1_Entry_Totals.
            If Not txtB1_Entry_Ovr_Hrs.Text = "" And Not input_error Then
                txtB1_Entry_Ovr_Mat.Text = Format((CDec(txtB1_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_REPAIR), "####0.00")
                txtB1_Entry_Ovr_Mat.Tag = txtB1_Entry_Ovr_Mat.Text
            End If
        End If
    End Sub

    Private Sub txtB1_Entry_Ovr_Mat_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB1_Entry_Ovr_Mat.Validating
        If Not txtB1_Entry_Ovr_Mat.Text = "" Then
            If Not IsDecimalNbr(txtB1_Entry_Ovr_Mat.Text) Then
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

    Private Sub cbxB1_Entry_Average_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxB1_Entry_Average.CheckedChanged
        ' Average and High work as a pair of exclusive choices: checking one unchecks the other,
        ' and either one discards the override hours, the material override and its Tag.
        ' Unchecking does nothing beyond rerunning the totals.
        If cbxB1_Entry_Average.Checked = True Then
            cbxB1_Entry_High.Checked = False
            txtB1_Entry_Ovr_Hrs.Text = ""
            txtB1_Entry_Ovr_Mat.Text = ""
            txtB1_Entry_Ovr_Mat.Tag = Nothing
        End If
        B1_Entry_Totals()
    End Sub

    Private Sub cbxB1_Entry_High_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxB1_Entry_High.CheckedChanged
        ' The High checkbox is the mirror of the Average handler; either choice makes
        ' B1_Entry_Totals able to set swEst.
        If cbxB1_Entry_High.Checked = True Then
            cbxB1_Entry_Average.Checked = False
            txtB1_Entry_Ovr_Hrs.Text = ""
            txtB1_Entry_Ovr_Mat.Text = ""
            txtB1_Entry_Ovr_Mat.Tag = Nothing
        End If
        B1_Entry_Totals()
    End Sub

    Private Sub lnklblB1_Entry_Desc_37_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB1_Entry_Desc_37.LinkClicked
        ' Same pattern as the other explanation links, with number 37.
        intExpDesc = 37
        dlgExpDesc.ShowDialog()
    End Sub
End Class
