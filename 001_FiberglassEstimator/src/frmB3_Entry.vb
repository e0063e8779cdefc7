''' <summary>
''' Turns a square-footage entry and two location options into sand-and-buff labour hours and a
''' material cost, and on Add writes one non-complex record into row wsSub of the shared estimate
''' arrays. Leaving the square-feet box fills lhrs_low with base and option hours, and
''' B3_Entry_Totals then sums them, derives material and sets swEst. Add is enabled only while swEst
''' is set and the description is not empty, a rule kept by both B3_Entry_Totals and the
''' description's TextChanged handler. Override hours and material are reformatted when their boxes
''' are left and are stored next to the computed figures. The three numeric boxes share one
''' keystroke filter pattern and one input_error flag, which their Validating handlers set; their
''' LostFocus handlers skip text that is not a number.
''' </summary>
Public Class frmB3_Entry
    ''' <summary>
    ''' Set by any of the three Validating handlers when a box holds only "."; the LostFocus
    ''' handlers return early while it is set, because CDec cannot convert a lone ".".
    ''' </summary>
    Private input_error As Boolean
    ''' <summary>
    ''' True once B3_Entry_Totals has produced hours above zero for a non-empty square-feet entry;
    ''' cleared by Reset, by Add and by an empty total.
    ''' </summary>
    Dim swEst As Boolean

    Dim sq_ft As Decimal
    ''' <summary>
    ''' Hours kept as two-decimal strings: slot 0 is the base sand-and-buff hours, slot 1 the hull
    ''' bottom extra, slot 2 the cockpit or cabin extra; Nothing means not computed or option off.
    ''' </summary>
    Dim lhrs_low(2) As String

    ''' <summary>
    ''' Any loss of activation closes the form, so partly entered figures are discarded rather than
    ''' kept.
    ''' </summary>
    Private Sub frmB3_Entry_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Me.Close()
    End Sub

    Private Sub frmB3_Entry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A one-pixel black label across the full width at y 350 draws a divider between the input
        ' area and the totals and override area below it.
        Dim l As New Label
        l.Location = New Point(0, 350)
        l.Size = New Size(Me.Width, 1)
        l.BorderStyle = BorderStyle.None
        l.BackColor = Color.Black
        l.Text = ""
        Me.Controls.Add(l)

        Me.Text = Me.Text & " / Non Complex"
        '*** footer global count entry screen ***
        lblB3_Entry_Footer.Text = My.Resources.Resources.Footer_Text.ToString
        '*** entry count maximum ***
        txtB3_Entry_Count.Text = txtB3_Entry_Desc.MaxLength.ToString

        '*** initialize ***
        swEst = False
        lhrs_low(0) = Nothing
        lhrs_low(1) = Nothing
    End Sub

    Private Sub lnklblB3_Entry_Back_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB3_Entry_Back.LinkClicked
        Dim frmEntryComplex As New frmB
        frmEntryComplex.MdiParent = mdiMain

        frmEntryComplex.Show()
    End Sub

    Private Sub lnklblB3_Entry_Menu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB3_Entry_Menu.LinkClicked
        Dim frmMain As New frmMenu
        frmMain.MdiParent = mdiMain

        frmMain.Show()
    End Sub

    ''' <summary>
    ''' Shows the F5 hint while the square-feet box has focus; the LostFocus handler hides it again.
    ''' </summary>
    Private Sub txtB3_Entry_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB3_Entry_1.GotFocus
        lblB3_Entry_7.Visible = True
    End Sub

    Private Sub txtB3_Entry_1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtB3_Entry_1.KeyDown
        Select Case e.KeyValue
            Case Keys.F5
                ' Modal calculator; after it closes, the field takes whatever wsAns holds, and no
                ' hours are computed until the box loses focus.
                dlgS1.ShowDialog()
                txtB3_Entry_1.Text = wsAns
        End Select
    End Sub

    Private Sub txtB3_Entry_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB3_Entry_1.KeyPress
        ' And binds tighter than Or, so this accepts a digit, a control key such as Backspace, or
        ' a "." only while the text has none: typing "." into "12.5" is rejected. Both override
        ' boxes use the same filter.
        If Not (Char.IsDigit(e.KeyChar) Or _
           Char.IsControl(e.KeyChar) Or _
           e.KeyChar = "." And _
           txtB3_Entry_1.Text.IndexOf(".") < 0) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Clears every input, result and override, the lhrs_low slots and swEst, and disables Add,
    ''' returning the screen to its starting state.
    ''' </summary>
    Private Sub btnB3_Entry_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB3_Entry_Reset.Click
        txtB3_Entry_1.Text = ""
        cbxB3_Entry_Bottom.Checked = False
        cbxB3_Entry_Cabin.Checked = False

        txtB3_Entry_Hrs1.Text = ""
        txtB3_Entry_Hrs2.Text = ""
        txtB3_Entry_Hrs3.Text = ""

        txtB3_Entry_Low.Text = ""
        txtB3_Entry_MLow.Text = ""

        txtB3_Entry_Ovr_Hrs.Text = ""
        txtB3_Entry_Ovr_Mat.Text = ""
        ' An empty-string Tag compares equal to Nothing in the override checks, so this reset
        ' behaves like the one after Add.
        txtB3_Entry_Ovr_Mat.Tag = ""    'initialize tag (flag) to empty

        lhrs_low(0) = Nothing
        lhrs_low(1) = Nothing
        lhrs_low(2) = Nothing

        swEst = False

        btnB3_Entry_Add.Enabled = False

        txtB3_Entry_Desc.Text = ""
        txtB3_Entry_1.Focus()
    End Sub

    Private Sub btnB3_Entry_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB3_Entry_Add.Click
        ' Writes the entry into row wsSub of the shared estimate arrays, tagged "B3N".
        wsRecType(wsSub) = "B3N"
        wsDesc(wsSub) = txtB3_Entry_Desc.Text
        ' Non-complex work yields a single figure, so the low and high slots for both hours and
        ' material take the same value.
        wsLbrHrsLow(wsSub) = txtB3_Entry_Low.Text
        wsLbrHrsHigh(wsSub) = txtB3_Entry_Low.Text
        wsMatLow(wsSub) = txtB3_Entry_MLow.Text
        wsMatHigh(wsSub) = txtB3_Entry_MLow.Text
        ' Only the first factor group is used: it gets the square feet and base hours, while
        ' groups two to four and every high-hour slot are cleared.
        wsF1SqFt(wsSub) = txtB3_Entry_1.Text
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

        ' wsOpt is built as bit values: 1 for hull bottom plus 2 for cabin, so both options store
        ' 3.
        If cbxB3_Entry_Bottom.Checked = True Then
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
        If cbxB3_Entry_Cabin.Checked = True Then
            wsOpt(wsSub) += 2
            wsICCLHrs(wsSub) = lhrs_low(2)
            wsICCHHrs(wsSub) = Nothing
        Else
            wsICCLHrs(wsSub) = Nothing
            wsICCHHrs(wsSub) = Nothing
        End If
        wsLbrHrsOvr(wsSub) = txtB3_Entry_Ovr_Hrs.Text
        wsMatOvr(wsSub) = txtB3_Entry_Ovr_Mat.Text
        ' An override hours entry marks the row "O", otherwise "A"; an override material amount
        ' alone does not change this mark.
        If wsLbrHrsOvr(wsSub) <> "" Then
            wsUseHigh(wsSub) = "O"
        Else
            wsUseHigh(wsSub) = "A"
        End If

        ' Flags unsaved changes and advances to the next row; the clearing that follows mirrors
        ' Reset.
        FileChanged = True

        wsSub = wsSub + 1

        txtB3_Entry_Desc.Text = ""
        txtB3_Entry_1.Text = ""
        cbxB3_Entry_Bottom.Checked = False
        cbxB3_Entry_Cabin.Checked = False

        txtB3_Entry_Hrs1.Text = ""
        txtB3_Entry_Hrs2.Text = ""
        txtB3_Entry_Hrs3.Text = ""

        txtB3_Entry_Low.Text = ""
        txtB3_Entry_MLow.Text = ""

        txtB3_Entry_Ovr_Hrs.Text = ""
        txtB3_Entry_Ovr_Mat.Text = ""
        txtB3_Entry_Ovr_Mat.Tag = Nothing    'initialize tag (flag) to nothing

        lhrs_low(0) = Nothing
        lhrs_low(1) = Nothing
        lhrs_low(2) = Nothing

        swEst = False

        btnB3_Entry_Add.Enabled = False

        txtB3_Entry_1.Focus()
        mdiMain.SaveToolStripMenuItem.Enabled = True
        ' Save As is offered only when wsSupplement is "00".
        If wsSupplement = "00" Then
            mdiMain.SaveAsToolStripMenuItem.Enabled = True
        End If
        mdiMain.SaveToolStripButton.Enabled = True


        ' After a successful add, control goes to a new menu form.
        Dim frmMain As New frmMenu
        frmMain.MdiParent = mdiMain

        frmMain.Show()
    End Sub

    Private Sub txtB3_Entry_Desc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB3_Entry_Desc.KeyPress
        If e.KeyChar = Chr(13) Or e.KeyChar = "|" Then
            'suppress carriage return/enter or pipe symbol
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Pasted line breaks become spaces, then the counter shows the characters left of MaxLength
    ''' 120: 30 typed characters shows 90.
    ''' </summary>
    Private Sub txtB3_Entry_Desc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtB3_Entry_Desc.TextChanged
        'suppress crlf
        txtB3_Entry_Desc.Text = txtB3_Entry_Desc.Text.Replace(Environment.NewLine, " ").Replace("|", "")
        txtB3_Entry_Count.Text = Format(txtB3_Entry_Desc.MaxLength - Len(txtB3_Entry_Desc.Text), "##0")

        ' Add needs both a description and a finished estimate (swEst); if either is missing, Add
        ' is disabled.
        If txtB3_Entry_Desc.Text <> "" Then
            If swEst = True Then
                btnB3_Entry_Add.Enabled = True
            Else
                btnB3_Entry_Add.Enabled = False
            End If
        Else
            btnB3_Entry_Add.Enabled = False
        End If
    End Sub

    Private Sub lnklblB3_Entry_Desc_100_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB3_Entry_Desc_100.LinkClicked
        ' Each help link stores its own code in the shared intExpDesc before opening the one
        ' dlgExpDesc dialog, so the assignment must come before ShowDialog.
        intExpDesc = 100
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblB3_Entry_Desc_29_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB3_Entry_Desc_29.LinkClicked
        intExpDesc = 29
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblB3_Entry_Desc_35_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB3_Entry_Desc_35.LinkClicked
        intExpDesc = 35
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblB3_Entry_Desc_19_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB3_Entry_Desc_19.LinkClicked
        intExpDesc = 19
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub txtB3_Entry_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB3_Entry_1.LostFocus
        If txtB3_Entry_1.Text <> "" Then
            'need to check input error for trailing "."
            If Not IsDecimalNbr(txtB3_Entry_1.Text) Then Exit Sub

            ' Text that gets this far has passed the keystroke filter and the lone "." check; even
            ' 0 still yields hours through the floor below.
            sq_ft = CDec(txtB3_Entry_1.Text)
            ' Under one square foot the first-foot factor is prorated, so 0.5 sq ft gives half of
            ' LHRS_FACTOR_SB_NC_FIRST. From one foot up, the first foot takes the full first
            ' factor and each further foot the additional one, so 3 sq ft gives FIRST + 2 ×
            ' ADDITIONAL.
            If sq_ft < 1 Then
                'initial factor only
                lhrs_low(0) = Format(sq_ft * LHRS_FACTOR_SB_NC_FIRST, "###0.00")
            Else
                'initial and subsequent factor
                lhrs_low(0) = Format(LHRS_FACTOR_SB_NC_FIRST + ((sq_ft - 1) * LHRS_FACTOR_SB_NC_ADDITIONAL), "###0.00")
            End If

            ' Base hours are floored at 0.50, so any entry, even 0, yields at least 0.50. Above 10
            ' hours the excess counts at 75%: 14.00 becomes 10 + 4 × 0.75 = 13.00.
            If CDbl(CDec(lhrs_low(0))) < 0.5 Then
                lhrs_low(0) = "0.50"
            ElseIf CDec(lhrs_low(0)) > 10 Then
                lhrs_low(0) = Format(10 + ((CDec(lhrs_low(0)) - 10) * 0.75), "###0.00")
            End If
            txtB3_Entry_Hrs1.Text = lhrs_low(0) & " Hrs"
            If cbxB3_Entry_Bottom.Checked = True Then
                ' Each location option adds 15% of base hours (one fifth times 0.75), floored at
                ' 0.50: base 13.00 gives 1.95, and base 2.00 gives 0.30, which is raised to 0.50.
                ' The checkbox handlers repeat this formula for changes made after square feet are
                ' entered.
                lhrs_low(1) = Format(((CDec(lhrs_low(0)) / 5)) * 0.75, "###0.00")
                If CDbl(CDec(lhrs_low(1))) < 0.5 Then lhrs_low(1) = "0.50"
                txtB3_Entry_Hrs2.Text = lhrs_low(1) & " Hrs"
            End If
            If cbxB3_Entry_Cabin.Checked = True Then
                lhrs_low(2) = Format(((CDec(lhrs_low(0)) / 5)) * 0.75, "###0.00")
                If CDbl(CDec(lhrs_low(2))) < 0.5 Then lhrs_low(2) = "0.50"
                txtB3_Entry_Hrs3.Text = lhrs_low(2) & " Hrs"
            End If
        Else
            ' An emptied square-feet box drops every computed figure, leaving B3_Entry_Totals
            ' nothing to total.
            txtB3_Entry_Hrs1.Text = ""
            txtB3_Entry_Hrs2.Text = ""
            txtB3_Entry_Hrs3.Text = ""

            txtB3_Entry_Low.Text = ""
            txtB3_Entry_MLow.Text = ""

            lhrs_low(0) = Nothing
            lhrs_low(1) = Nothing
            lhrs_low(2) = Nothing
        End If
        lblB3_Entry_7.Visible = False

        ' Runs on every exit that gets past the number check, including the empty case, so
        ' swEst and Add follow the current entry.
        B3_Entry_Totals()
    End Sub

    ''' <summary>
    ''' Sums the base hours with the hours of each checked option, rounds the sum, derives material
    ''' from it, then decides swEst and the Add button. Example: base 13.00 plus hull bottom 1.95
    ''' gives 14.95 hours, and material is 14.95 × wsMCOST_FACTOR_SAND_BUFF shown to two decimals.
    ''' </summary>
    Private Sub B3_Entry_Totals()
        Dim lhrs As Decimal = 0.0
        Dim mcost As Decimal = 0.0
        If txtB3_Entry_1.Text <> "" Then
            lhrs = CDec(lhrs_low(0))
            If cbxB3_Entry_Bottom.Checked = True Then
                lhrs += CDec(lhrs_low(1))
            End If
            If cbxB3_Entry_Cabin.Checked = True Then
                lhrs += CDec(lhrs_low(2))
            End If
        End If
        If lhrs > 0 Then
            ' Format cuts the sum to two decimals before it is passed to BRound with 10.
            lhrs = BRound(CDbl(Format(lhrs, "###0.00")), 10)
            txtB3_Entry_Low.Text = Format(lhrs, "###0.00")

            mcost = lhrs * wsMCOST_FACTOR_SAND_BUFF
            txtB3_Entry_MLow.Text = Format(mcost, "####0.00")

            If txtB3_Entry_1.Text <> "" Then
                swEst = True

                If txtB3_Entry_Desc.Text <> "" Then
                    btnB3_Entry_Add.Enabled = True
                End If
            Else
                swEst = False
                btnB3_Entry_Add.Enabled = False
            End If
        Else
            txtB3_Entry_Low.Text = ""
            txtB3_Entry_MLow.Text = ""

            swEst = False
            btnB3_Entry_Add.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' When square feet are present, recomputes the hull bottom slot from the current base hours;
    ''' when unchecked, clears it. In both cases it re-totals, and with no square feet the change
    ''' only affects the totals.
    ''' </summary>
    Private Sub cbxB3_Entry_Bottom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxB3_Entry_Bottom.CheckedChanged
        If cbxB3_Entry_Bottom.Checked = True Then
            If txtB3_Entry_1.Text <> "" Then
                lhrs_low(1) = Format(((CDec(lhrs_low(0)) / 5)) * 0.75, "###0.00")
                If CDbl(CDec(lhrs_low(1))) < 0.5 Then lhrs_low(1) = "0.50"
                txtB3_Entry_Hrs2.Text = lhrs_low(1) & " Hrs"
            End If
        Else
            txtB3_Entry_Hrs2.Text = ""

            lhrs_low(1) = Nothing
        End If

        B3_Entry_Totals()
    End Sub

    ''' <summary>
    ''' A lone "." passes the keystroke filter but cannot convert, so validation is cancelled, which
    ''' keeps focus in the box, and input_error is raised; any other text clears the flag.
    ''' </summary>
    Private Sub txtB3_Entry_1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB3_Entry_1.Validating
        If txtB3_Entry_1.Text <> "" Then
            'check for trailing .
            If Not IsDecimalNbr(txtB3_Entry_1.Text) Then
                e.Cancel = True
                input_error = True
                Dim msg As String
                Dim title As String
                msg = "Must enter a valid number"
                title = "Invalid Entry"
                MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub

    Private Sub lnklblB3_Entry_Desc_38_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB3_Entry_Desc_38.LinkClicked
        intExpDesc = 38
        dlgExpDesc.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same as the hull bottom handler, but for slot 2.
    ''' </summary>
    Private Sub cbxB3_Entry_Cabin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxB3_Entry_Cabin.CheckedChanged
        If cbxB3_Entry_Cabin.Checked = True Then
            If txtB3_Entry_1.Text <> "" Then
                lhrs_low(2) = Format(((CDec(lhrs_low(0)) / 5)) * 0.75, "###0.00")
                If CDbl(CDec(lhrs_low(2))) < 0.5 Then lhrs_low(2) = "0.50"
                txtB3_Entry_Hrs3.Text = lhrs_low(2) & " Hrs"
            End If
        Else
            txtB3_Entry_Hrs3.Text = ""

            lhrs_low(2) = Nothing
        End If
        B3_Entry_Totals()

    End Sub

    Private Sub txtB3_Entry_Ovr_Hrs_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB3_Entry_Ovr_Hrs.KeyPress
        If Not (Char.IsDigit(e.KeyChar) Or _
           Char.IsControl(e.KeyChar) Or _
           e.KeyChar = "." And _
           txtB3_Entry_Ovr_Hrs.Text.IndexOf(".") < 0) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtB3_Entry_Ovr_Hrs_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB3_Entry_Ovr_Hrs.LostFocus
        If txtB3_Entry_Ovr_Hrs.Text <> "" Then
            'need to check input error for trailing "."
            If Not IsDecimalNbr(txtB3_Entry_Ovr_Hrs.Text) Then Exit Sub

            ' Normalises the override to two decimals, so "4.5" becomes "4.50".
            txtB3_Entry_Ovr_Hrs.Text = Format(CDec(txtB3_Entry_Ovr_Hrs.Text), "###0.00")
            ' Material is refilled from the hours only when it is empty and was never auto-filled
            ' (Tag is Nothing) or still equals the last auto-filled amount; a typed amount differs from
            ' Tag and is kept. Example: hours 4 fills 4 × factor and stores that in Tag, and a
            ' material of 50 typed afterwards survives later hour changes.
            If (txtB3_Entry_Ovr_Mat.Tag = Nothing And txtB3_Entry_Ovr_Mat.Text = "") Or txtB3_Entry_Ovr_Mat.Tag = txtB3_Entry_Ovr_Mat.Text Then
                txtB3_Entry_Ovr_Mat.Text = Format(CDec(txtB3_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_SAND_BUFF, "####0.00")
                txtB3_Entry_Ovr_Mat.Tag = txtB3_Entry_Ovr_Mat.Text
            End If
        Else
            ' Clearing the override hours also clears the override material and forgets its
            ' auto-filled value.
            txtB3_Entry_Ovr_Mat.Text = ""
            txtB3_Entry_Ovr_Mat.Tag = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same lone "." rule as the square-feet box; all three boxes write the one input_error flag.
    ''' </summary>
    Private Sub txtB3_Entry_Ovr_Hrs_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB3_Entry_Ovr_Hrs.Validating
        If txtB3_Entry_Ovr_Hrs.Text <> "" Then
            'check for trailing .
            If Not IsDecimalNbr(txtB3_Entry_Ovr_Hrs.Text) Then
                e.Cancel = True
                input_error = True
                Dim msg As String
                Dim title As String
                msg = "Must enter a valid number"
                title = "Invalid Entry"
                MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub

    Private Sub txtB3_Entry_Ovr_Mat_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB3_Entry_Ovr_Mat.KeyPress
        If Not (Char.IsDigit(e.KeyChar) Or _
           Char.IsControl(e.KeyChar) Or _
           e.KeyChar = "." And _
           txtB3_Entry_Ovr_Mat.Text.IndexOf(".") < 0) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtB3_Entry_Ovr_Mat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB3_Entry_Ovr_Mat.LostFocus
        If txtB3_Entry_Ovr_Mat.Text <> "" Then
            'need to check input error for trailing "."
            If Not IsDecimalNbr(txtB3_Entry_Ovr_Mat.Text) Then Exit Sub

            txtB3_Entry_Ovr_Mat.Text = Format(CDec(txtB3_Entry_Ovr_Mat.Text), "####0.00")
        Else
            ' An empty material box is refilled with the default when override hours are present,
            ' and Tag is updated so later hour edits keep tracking it.
            If txtB3_Entry_Ovr_Hrs.Text <> "" And input_error = False Then
                'provide default from labor hours override amount
                txtB3_Entry_Ovr_Mat.Text = Format(CDec(txtB3_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_SAND_BUFF, "####0.00")
                txtB3_Entry_Ovr_Mat.Tag = txtB3_Entry_Ovr_Mat.Text
            End If

        End If
    End Sub

    Private Sub txtB3_Entry_Ovr_Mat_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB3_Entry_Ovr_Mat.Validating
        If txtB3_Entry_Ovr_Mat.Text <> "" Then
            'check for trailing .
            If Not IsDecimalNbr(txtB3_Entry_Ovr_Mat.Text) Then
                e.Cancel = True
                input_error = True
                Dim msg As String
                Dim title As String
                msg = "Must enter a valid number"
                title = "Invalid Entry"
                MessageBox.Show(msg, title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub



End Class
