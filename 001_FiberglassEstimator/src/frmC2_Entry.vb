''' <summary>
''' Takes an antifouling area in square feet, turns it into labour hours and a material cost, and
''' appends one line to the estimate held in the shared ws arrays at index wsSub. When the
''' square-feet box loses focus it computes lhrs_low(0), then C2_Entry_Totals derives both totals
''' and sets swEst. ADD is enabled only when swEst is true and a description exists, a condition
''' checked both by the totals routine and by the description's TextChanged. The three numeric boxes
''' share one input_error flag, set by their Validating handlers; their LostFocus handlers convert
''' only text that is a number. After adding, the form clears itself and opens the menu.
''' </summary>
Public Class frmC2_Entry
    ''' <summary>
    ''' True once C2_Entry_Totals has produced a positive labour total from a non-empty area; it is
    ''' one of the two conditions for enabling ADD, and every clearing path resets it.
    ''' </summary>
    Dim swEst As Boolean
    ''' <summary>
    ''' Shared by all three numeric boxes: set when a Validating handler rejects a lone ".", and
    ''' cleared when that box is empty or holds anything else, so it reflects whichever box
    ''' validated last.
    ''' </summary>
    Dim input_error As Boolean
    ''' <summary>
    ''' Single-slot array holding the computed labour hours as two-decimal text, or Nothing when no
    ''' area is entered; C2_Entry_Totals converts it back to Decimal and ADD stores it as the
    ''' record's F1 hours.
    ''' </summary>
    Dim lhrs_low(0) As String
    Dim sq_ft As Decimal
    '
    Private Sub frmC2_Entry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Draws a one-pixel black rule across the full form width at y=350, between the entry row
        ' and the totals below it.
        Dim lblL As Label = New Label
        lblL.Location = New Point(0, 350)
        lblL.Size = New Size(Me.Width, 1)
        lblL.BorderStyle = BorderStyle.None
        lblL.BackColor = Color.Black
        lblL.Text = ""
        Me.Controls.Add(lblL)
        lblC2_Entry_Footer.Text = My.Resources.Footer_Text.ToString
        ' The counter starts at the description's MaxLength (120) because the box is empty;
        ' TextChanged keeps it at the characters remaining.
        txtC2_Entry_Count.Text = txtC2_Entry_Desc.MaxLength.ToString
        swEst = False
        input_error = False
        lhrs_low(0) = Nothing
    End Sub
    '
    Private Sub txtC2_Entry_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC2_Entry_1.GotFocus
        lblC2_Entry_5.Visible = True
    End Sub
    '
    Private Sub txtC2_Entry_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtC2_Entry_1.KeyDown
        ' F5 runs the calculator dialog modally, and the value it leaves in
        ' wsAns replaces the area text without passing through the keystroke filter.
        If e.KeyValue = Keys.F5 Then
            dlgS1.ShowDialog()
            txtC2_Entry_1.Text = wsAns
        End If
    End Sub
    '
    Private Sub txtC2_Entry_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtC2_Entry_1.KeyPress
        ' Accepts digits, control keys such as Backspace, and a decimal point only if the text has
        ' none yet, so "12.5" can be typed but a second "." is dropped.
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or (e.KeyChar = "." And txtC2_Entry_1.Text.IndexOf(".") < 0) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    '
    Private Sub btnC2_Entry_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnC2_Entry_Add.Click
        ' Fills the record at the current wsSub slot. "C2N" marks this line type, the high labour
        ' and material values are forced to "0", and only the first area/hours pair is used, so
        ' every other segment is set to Nothing.
        wsRecType(wsSub) = "C2N"
        wsDesc(wsSub) = txtC2_Entry_Desc.Text
        ' The low labour figure is the on-screen total after BRound, while wsF1LHrs below gets
        ' lhrs_low(0) as computed before that step.
        wsLbrHrsLow(wsSub) = txtC2_Entry_Total_Lbr.Text
        wsLbrHrsHigh(wsSub) = "0"
        wsMatLow(wsSub) = txtC2_Entry_Total_Mat.Text
        wsMatHigh(wsSub) = "0"
        wsF1SqFt(wsSub) = txtC2_Entry_1.Text
        wsF1LHrs(wsSub) = lhrs_low(0)
        wsF1HHrs(wsSub) = Nothing
        wsF2SqFt(wsSub) = Nothing
        wsF2LHrs(wsSub) = Nothing
        wsF2HHrs(wsSub) = Nothing
        wsF3SqFt(wsSub) = Nothing
        wsF3LHrs(wsSub) = Nothing
        wsF3HHrs(wsSub) = Nothing
        wsF4SqFt(wsSub) = Nothing
        wsF4LHrs(wsSub) = Nothing
        wsF4HHrs(wsSub) = Nothing
        wsOpt(wsSub) = 0
        wsBBLHrs(wsSub) = Nothing
        wsBBHHrs(wsSub) = Nothing
        wsCCHrs(wsSub) = Nothing
        wsCMHrs(wsSub) = Nothing
        wsSBHrs(wsSub) = Nothing
        wsICCLHrs(wsSub) = Nothing
        wsICCHHrs(wsSub) = Nothing
        wsLbrHrsOvr(wsSub) = txtC2_Entry_Ovr_Hrs.Text
        wsMatOvr(wsSub) = txtC2_Entry_Ovr_Mat.Text
        ' Any override hours mark the record "O", otherwise "A"; an override material figure alone
        ' does not change this flag.
        If wsLbrHrsOvr(wsSub) <> "" Then
            wsUseHigh(wsSub) = "O"
        Else
            wsUseHigh(wsSub) = "A"
        End If
        FileChanged = True ' Mark file as changed.
        ' Advancing wsSub after the write sends the next added line to a new slot; the form then
        ' resets itself the same way Reset does.
        wsSub = wsSub + 1
        txtC2_Entry_1.Text = ""
        txtC2_Entry_Hrs1.Text = ""
        txtC2_Entry_Total_Lbr.Text = ""
        txtC2_Entry_Total_Mat.Text = ""
        txtC2_Entry_Ovr_Hrs.Text = ""
        txtC2_Entry_Ovr_Mat.Text = ""
        txtC2_Entry_Ovr_Mat.Tag = Nothing
        txtC2_Entry_Desc.Text = ""
        lhrs_low(0) = Nothing
        swEst = False
        btnC2_Entry_Add.Enabled = False
        txtC2_Entry_1.Focus()
        mdiMain.SaveToolStripMenuItem.Enabled = True
        ' Save As is enabled only when wsSupplement is "00"; Save and the toolbar save button are
        ' enabled for any supplement.
        If wsSupplement = "00" Then
            mdiMain.SaveAsToolStripMenuItem.Enabled = True
        End If
        mdiMain.SaveToolStripButton.Enabled = True
        'GoTo MENU
        Dim frmMenu As New frmMenu
        frmMenu.MdiParent = mdiMain
        frmMenu.Show()
    End Sub
    '
    Private Sub lnklblC2_Entry_Back_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC2_Entry_Back.LinkClicked
        'GoTo MENU
        Dim frmMenu As New frmMenu
        frmMenu.MdiParent = mdiMain
        frmMenu.Show()
    End Sub
    '
    Private Sub btnC2_Entry_Reset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnC2_Entry_Reset.Click
        txtC2_Entry_1.Text = ""
        txtC2_Entry_Hrs1.Text = ""
        txtC2_Entry_Total_Lbr.Text = ""
        txtC2_Entry_Total_Mat.Text = ""
        txtC2_Entry_Ovr_Hrs.Text = ""
        txtC2_Entry_Ovr_Mat.Text = ""
        txtC2_Entry_Ovr_Mat.Tag = Nothing
        txtC2_Entry_Desc.Text = ""
        lhrs_low(0) = Nothing
        swEst = False
        btnC2_Entry_Add.Enabled = False
        txtC2_Entry_1.Focus()
    End Sub
    '
    Private Sub frmC2_Entry_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' Closing on any loss of activation means a half-entered line is discarded when another
        ' window takes over, including the menu opened by ADD, Back or Menu.
        Me.Close()
    End Sub
    '
    Private Sub lnklblC2_Entry_Menu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC2_Entry_Menu.LinkClicked
        'GoTo MENU
        Dim frmMenu As New frmMenu
        frmMenu.MdiParent = mdiMain
        frmMenu.Show()
    End Sub
    '
    Private Sub lnklblC2_Entry_Desc_39_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC2_Entry_Desc_39.LinkClicked
        ' intExpDesc selects what dlgExpDesc explains; each of the three links sets its own value
        ' before showing the dialog.
        intExpDesc = 39
        dlgExpDesc.ShowDialog()
    End Sub
    '
    Private Sub lnklblC2_Entry_Desc_25_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC2_Entry_Desc_25.LinkClicked
        intExpDesc = 25
        dlgExpDesc.ShowDialog()
    End Sub
    '
    Private Sub lnklblC2_Entry_Desc_31_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC2_Entry_Desc_31.LinkClicked
        intExpDesc = 31
        dlgExpDesc.ShowDialog()
    End Sub
    '
    Private Sub txtC2_Entry_Desc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtC2_Entry_Desc.KeyPress
        ' Enter and "|" (Chr 124) are swallowed, so neither can be typed into the description.
        If e.KeyChar = Chr(13) Or e.KeyChar = Chr(124) Then
            e.Handled = True
        End If
    End Sub
    '
    Private Sub txtC2_Entry_Desc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC2_Entry_Desc.TextChanged
        ' Pasted text can still carry line breaks; each becomes a space. Assigning Text raises
        ' TextChanged again, but the second pass finds nothing to replace.
        txtC2_Entry_Desc.Text = txtC2_Entry_Desc.Text.Replace(Environment.NewLine, " ").Replace("|", "")
        ' Shows the characters remaining; for example, 30 typed of 120 gives "90".
        txtC2_Entry_Count.Text = Format(txtC2_Entry_Desc.MaxLength - Len(txtC2_Entry_Desc.Text), "##0")
        '
        If txtC2_Entry_Desc.Text <> "" Then
            If swEst = True Then
                btnC2_Entry_Add.Enabled = True
            Else
                btnC2_Entry_Add.Enabled = False
            End If
        Else
            btnC2_Entry_Add.Enabled = False
        End If
    End Sub
    '
    Private Sub txtC2_Entry_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC2_Entry_1.LostFocus
        If txtC2_Entry_1.Text <> "" Then
            ' After a rejected lone ".", conversion is skipped; the F5 hint also stays visible and
            ' the totals are not recomputed.
            If Not IsDecimalNbr(txtC2_Entry_1.Text) Then Exit Sub
            sq_ft = txtC2_Entry_1.Text
            ' Below one square foot the first-foot factor is prorated; from one upward the first
            ' foot costs LHRS_FACTOR_BP_FIRST and each further foot LHRS_FACTOR_BP_ADDITIONAL.
            If sq_ft < 1 Then
                lhrs_low(0) = Format((sq_ft * LHRS_FACTOR_BP_FIRST), "###0.00")
            Else
                lhrs_low(0) = Format((LHRS_FACTOR_BP_FIRST + ((sq_ft - 1) * LHRS_FACTOR_BP_ADDITIONAL)), "###0.00")
            End If
            ' THRESHOLD OF 1 HOUR MINIMUM
            If CDec(lhrs_low(0)) < 1.0 Then
                lhrs_low(0) = "1.00"
            ElseIf CDec(lhrs_low(0)) > 10.0 Then
                ' Hours above 10 count at three quarters: a raw 14.00 becomes 10 + 4 × 0.75 =
                ' 13.00.
                lhrs_low(0) = Format((10 + ((CDec(lhrs_low(0)) - 10) * 0.75)), "###0.00")
            End If
            txtC2_Entry_Hrs1.Text = lhrs_low(0) & " Hrs"
        Else
            ' Clearing the area drops the hours, so C2_Entry_Totals blanks both totals and
            ' disables ADD.
            lhrs_low(0) = Nothing
            txtC2_Entry_Hrs1.Text = ""
        End If
        '
        C2_Entry_Totals()
        lblC2_Entry_5.Visible = False
    End Sub
    '
    Private Sub C2_Entry_Totals()
        ' Both totals come from lhrs_low(0) alone; zero or absent hours blank them and turn swEst
        ' off.
        Dim tl As Decimal = 0
        Dim tm As Decimal = 0
        If txtC2_Entry_1.Text <> "" Then
            tl = lhrs_low(0)
        End If
        If tl > 0 Then
            tl = BRound(Format(tl, "###0.00"), 10)
            txtC2_Entry_Total_Lbr.Text = Format(tl, "###0.00")
            ' Material follows the hours after BRound, not the area, so any change to the hours
            ' formula also moves it; 2.00 hours gives 2.00 × wsMCOST_FACTOR_BOTTOM_PAINT.
            tm = tl * wsMCOST_FACTOR_BOTTOM_PAINT
            txtC2_Entry_Total_Mat.Text = Format(tm, "####0.00")
            If txtC2_Entry_1.Text <> "" Then
                swEst = True
                If txtC2_Entry_Desc.Text <> "" Then
                    ' With no description yet, ADD stays off here, and the description's
                    ' TextChanged enables it once text is typed.
                    btnC2_Entry_Add.Enabled = True
                End If
            Else
                swEst = False
                btnC2_Entry_Add.Enabled = False
            End If
        Else
            txtC2_Entry_Total_Lbr.Text = ""
            txtC2_Entry_Total_Mat.Text = ""
            swEst = False
            btnC2_Entry_Add.Enabled = False
        End If
    End Sub
    '
    Private Sub txtC2_Entry_1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtC2_Entry_1.Validating
        If txtC2_Entry_1.Text <> "" Then
            ' A lone "." or pasted text cannot convert; cancelling keeps focus in the box, and
            ' LostFocus skips its conversion.
            If Not IsDecimalNbr(txtC2_Entry_1.Text) Then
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
    '
    Private Sub txtC2_Entry_Ovr_Hrs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtC2_Entry_Ovr_Hrs.KeyPress
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or (e.KeyChar = "." And txtC2_Entry_Ovr_Hrs.Text.IndexOf(".") < 0) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    '
    Private Sub txtC2_Entry_Ovr_Hrs_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC2_Entry_Ovr_Hrs.LostFocus
        If txtC2_Entry_Ovr_Hrs.Text <> "" Then
            If Not IsDecimalNbr(txtC2_Entry_Ovr_Hrs.Text) Then Exit Sub
            ' Normalises the override to two decimals; for example, "3.5" becomes "3.50".
            txtC2_Entry_Ovr_Hrs.Text = Format(CDec(txtC2_Entry_Ovr_Hrs.Text), "###0.00")
            ' Tag holds the material value last filled in automatically. If Tag is Nothing with an
            ' empty box, or Tag still equals the box, the user has not typed a figure, so it is
            ' recomputed from the hours. For example, hours of 3 fill both the box and Tag; typing
            ' 50 over the box makes them differ, and later changes to the hours leave 50 alone.
            If ((txtC2_Entry_Ovr_Mat.Tag = Nothing And txtC2_Entry_Ovr_Mat.Text = "") Or txtC2_Entry_Ovr_Mat.Tag = txtC2_Entry_Ovr_Mat.Text) Then
                txtC2_Entry_Ovr_Mat.Text = Format((CDec(txtC2_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_BOTTOM_PAINT), "####0.00")
                txtC2_Entry_Ovr_Mat.Tag = txtC2_Entry_Ovr_Mat.Text
            End If
        Else
            ' Removing the override hours also removes the override material and resets Tag.
            txtC2_Entry_Ovr_Mat.Text = ""
            txtC2_Entry_Ovr_Mat.Tag = Nothing
        End If
    End Sub
    '
    Private Sub txtC2_Entry_Ovr_Hrs_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtC2_Entry_Ovr_Hrs.Validating
        If txtC2_Entry_Ovr_Hrs.Text <> "" Then
            If Not IsDecimalNbr(txtC2_Entry_Ovr_Hrs.Text) Then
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
    '
    Private Sub txtC2_Entry_Ovr_Mat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtC2_Entry_Ovr_Mat.KeyPress
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or (e.KeyChar = "." And txtC2_Entry_Ovr_Mat.Text.IndexOf(".") < 0) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    '
    Private Sub txtC2_Entry_Ovr_Mat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC2_Entry_Ovr_Mat.LostFocus
        If txtC2_Entry_Ovr_Mat.Text <> "" Then
            If Not IsDecimalNbr(txtC2_Entry_Ovr_Mat.Text) Then Exit Sub
            ' A typed figure is only reformatted and Tag is left alone, so it now differs from Tag
            ' and automatic refills stop.
            txtC2_Entry_Ovr_Mat.Text = Format(CDec(txtC2_Entry_Ovr_Mat.Text), "####0.00")
        Else
            ' Emptying the material box while override hours exist refills it from the hours and
            ' resets Tag, so it follows the hours again.
            If txtC2_Entry_Ovr_Hrs.Text <> "" And input_error = False Then
                txtC2_Entry_Ovr_Mat.Text = Format((CDec(txtC2_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_BOTTOM_PAINT), "####0.00")
                txtC2_Entry_Ovr_Mat.Tag = txtC2_Entry_Ovr_Mat.Text
            End If
        End If
    End Sub
    '
    Private Sub txtC2_Entry_Ovr_Mat_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtC2_Entry_Ovr_Mat.Validating
        ' Same rule as the other boxes; because input_error is shared, a valid entry here clears a
        ' flag another box may have set.
        If txtC2_Entry_Ovr_Mat.Text <> "" Then
            If Not IsDecimalNbr(txtC2_Entry_Ovr_Mat.Text) Then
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
    '
End Class
