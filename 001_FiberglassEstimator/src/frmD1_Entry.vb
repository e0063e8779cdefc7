''' <summary>
''' Turns a square-footage entry and option checkboxes into gel coat labour hours and a material
''' cost, then writes them as one record into the shared ws arrays at index wsSub. Each input's
''' event handler recomputes its part of the hours into the lhrs_low string slots and then calls
''' D1_Entry_Totals, which sums them, fills the totals and sets swEst to decide whether Add may be
''' enabled. The labour factors are shared constants chosen by varComplex. The override boxes are
''' only formatted and carried into the record, and the LostFocus handlers convert only text that is
''' a number.
''' </summary>
Public Class frmD1_Entry

    ''' <summary>
    ''' True only after D1_Entry_Totals produced a positive total while square feet was filled in;
    ''' the description handler checks it so that typing text alone cannot enable Add.
    ''' </summary>
    Dim swEst As Boolean
    ''' <summary>
    ''' Shared by all three numeric boxes: a Validating handler sets it when the text is not a number;
    ''' each LostFocus handler returns early on such text, so CDec never sees it.
    ''' </summary>
    Dim input_error As Boolean
    ''' <summary>
    ''' Hours as two-decimal strings, one slot per estimate line: 0 gel coat, 1 colour match, 2 sand
    ''' and buff, 3 hull bottom, 4 cockpit or cabin; Nothing means the line is not charged.
    ''' </summary>
    Dim lhrs_low(4) As String
    ''' <summary>
    ''' Last parsed square footage, set only in txtD1_Entry_1_LostFocus.
    ''' </summary>
    Dim sq_ft As Decimal

    ''' <summary>
    ''' The form closes whenever it is deactivated, so its field values and lhrs_low never outlive a
    ''' switch to another window.
    ''' </summary>
    Private Sub D1_Entry_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Me.Close()

    End Sub
    Private Sub D1_Entry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A borderless one-pixel-high black label stretched across the form's width serves as the
        ' rule at y 350.
        Dim lines As New Label
        Dim i As Integer
        'Create faux Horizztonial Line
        With lines
            .Location = New Point(0, 350)
            .Size = New Size(Me.Width, 1)
            .BorderStyle = BorderStyle.None
            .BackColor = Color.Black
            .Text = ""
        End With
        Me.Controls.Add(lines)

        ' Title suffixes come from program-wide settings; any varComplex other than C or V is
        ' titled Non Complex.
        If cStripes = "Y" Then
            Me.Text = Me.Text & " - Stripes"    'adds stripes to forms titles
        End If

        If varComplex = "C" Then
            Me.Text = Me.Text & " / Complex"
        ElseIf varComplex = "V" Then
            Me.Text = Me.Text & " / Very Complex"
        Else
            Me.Text = Me.Text & " / Non Complex"
        End If

        'Set default values
        Me.lblD1_Entry_Footer.Text = My.Resources.Footer_Text.ToString
        ' The counter shows characters left and starts at the description's full MaxLength of 120.
        Me.txtD1_Entry_Count.Text = Me.txtD1_Entry_Desc.MaxLength.ToString

        swEst = False
        input_error = False

        'Create low_hbrs array
        i = 0
        ' Starts every slot at Nothing so no line is charged before its input is entered.
        Do
            lhrs_low(i) = Nothing
            i = i + 1
        Loop Until i > 4

    End Sub
    Private Sub txtD1_Entry_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD1_Entry_1.GotFocus
        'Show F5 prompt
        lblD1_Entry_5.Visible = True
    End Sub
    Private Sub txtD1_Entry_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD1_Entry_1.KeyDown
        ' F5 opens dlgS1 modally and copies wsAns into the square-feet box, replacing what was
        ' typed; the hours are still computed only on LostFocus.
        If e.KeyValue = Keys.F5 Then
            dlgS1.ShowDialog()
            txtD1_Entry_1.Text = wsAns
        End If
    End Sub
    Private Sub txtD1_Entry_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtD1_Entry_1.KeyPress
        'Accept only valid characters
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) _
         Or e.KeyChar = "." And Me.txtD1_Entry_1.Text.IndexOf(".") < 0 Then
            ' And binds tighter than Or, so a dot passes only when the text has none yet, while
            ' digits and control keys such as Backspace always pass; any other key is swallowed.
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub txtD1_Entry_Desc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD1_Entry_Desc.KeyDown
        'Accept function keys F1-F3 keys to input descriptions
        If e.Control Then
            ' Ctrl+F1 to F3 replace the whole description rather than inserting, and the caret is
            ' moved to the end so typing continues after the preset text.
            If e.KeyCode = Keys.F1 Then      'Mask, prep, re-gel, sand & buff
                txtD1_Entry_Desc.Text = "Mask, prep, re-gel, sand & buff"
                txtD1_Entry_Desc.SelectionStart = txtD1_Entry_Desc.Text.Length
            ElseIf e.KeyCode = Keys.F2 Then  'Match, mask, prep, re-gel & buff
                txtD1_Entry_Desc.Text = "Match, mask, prep, re-gel & buff"
                txtD1_Entry_Desc.SelectionStart = txtD1_Entry_Desc.Text.Length
            ElseIf e.KeyCode = Keys.F3 Then  'Re-gel
                txtD1_Entry_Desc.Text = "Re-gel"
                txtD1_Entry_Desc.SelectionStart = txtD1_Entry_Desc.Text.Length
            End If
        End If
    End Sub
    Private Sub btnD1_Entry_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnD1_Entry_Add.Click
        Dim subMenu As frmMenu

        ' The record type encodes this screen and the complexity: D1C, D1V, or D1N for any other
        ' varComplex.
        If varComplex = "C" Then
            wsRecType(wsSub) = "D1C"
        ElseIf varComplex = "V" Then
            wsRecType(wsSub) = "D1V"
        Else
            wsRecType(wsSub) = "D1N"
        End If
        wsDesc(wsSub) = Me.txtD1_Entry_Desc.Text

        ' Totals are stored as their displayed text; this screen fills only the low values and
        ' clears the high ones.
        wsLbrHrsLow(wsSub) = Me.txtD1_Entry_Total_Lbr.Text
        wsLbrHrsHigh(wsSub) = Nothing
        wsMatLow(wsSub) = Me.txtD1_Entry_Total_Mat.Text
        wsMatHigh(wsSub) = Nothing

        ' Only the first area slot is used; slots F2 to F4 are set to Nothing so a reused record
        ' index holds nothing from an earlier entry.
        wsF1SqFt(wsSub) = Me.txtD1_Entry_1.Text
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

        ' wsOpt is a set of flags: 1 bottom, 4 white, 8 other, 16 cabin; for example bottom, white
        ' and cabin give 1 + 4 + 16 = 21. This branch assigns rather than adds, so it also starts
        ' the value afresh.
        If Me.cbxD1_Entry_Bottom.Checked = True Then
            wsOpt(wsSub) = 1
            wsBBLHrs(wsSub) = lhrs_low(3)
            wsBBHHrs(wsSub) = Nothing
        Else
            wsOpt(wsSub) = 0
            wsBBLHrs(wsSub) = Nothing
            wsBBHHrs(wsSub) = Nothing
        End If
        ' The colour handlers keep White and Other exclusive, so at most one of 4 or 8 is added,
        ' and both store their hours from slot 1.
        If Me.cboxD1_Entry_White.Checked Then
            wsOpt(wsSub) += 4
            wsCMHrs(wsSub) = lhrs_low(1)
        ElseIf Me.cboxD1_Entry_Other.Checked Then
            wsOpt(wsSub) += 8
            wsCMHrs(wsSub) = lhrs_low(1)
        Else
            wsCMHrs(wsSub) = Nothing
        End If
        If Me.cbxD1_Entry_Cabin.Checked = True Then
            wsOpt(wsSub) += 16
            wsICCLHrs(wsSub) = lhrs_low(4)
            wsICCHHrs(wsSub) = Nothing
        Else
            wsICCLHrs(wsSub) = Nothing
            wsICCHHrs(wsSub) = Nothing
        End If
        wsSBHrs(wsSub) = lhrs_low(2)  'Sand & buff hrs required to refinish prep area
        wsCCHrs(wsSub) = Nothing      'Change Color hrs for prep area of refinished job when color changes are required between areas, not for use in solid gel work
        ' Override texts are stored as formatted by their LostFocus handlers, empty when not used.
        wsLbrHrsOvr(wsSub) = Me.txtD1_Entry_Ovr_Hrs.Text
        wsMatOvr(wsSub) = Me.txtD1_Entry_Ovr_Mat.Text

        ' Only the labour override chooses the flag; a material override with empty hours still
        ' leaves the record marked A.
        If wsLbrHrsOvr(wsSub) <> "" Then
            wsUseHigh(wsSub) = "O"   'Use override labor hours instead of automatic
        Else
            wsUseHigh(wsSub) = "A"
        End If

        ' Marks the estimate as changed; the save items are enabled further down.
        FileChanged = True

        ' The index advances only after every slot is written, so the next Add fills the next
        ' record.
        wsSub += 1
        txtD1_Entry_1.Text = ""
        ' Unchecking each box runs its CheckedChanged handler, which clears that box's hours and
        ' reruns D1_Entry_Totals; with square feet already blank those totals come out empty.
        Me.cboxD1_Entry_White.Checked = False
        Me.cboxD1_Entry_Other.Checked = False
        Me.cbxD1_Entry_Bottom.Checked = False
        Me.cbxD1_Entry_Cabin.Checked = False
        Me.txtD1_Entry_Hrs1.Text = ""
        Me.txtD1_Entry_Hrs2.Text = ""
        Me.txtD1_Entry_Hrs3.Text = ""
        Me.txtD1_Entry_Hrs4.Text = ""
        Me.txtD1_Entry_Hrs5.Text = ""
        Me.txtD1_Entry_Total_Lbr.Text = ""
        Me.txtD1_Entry_Total_Mat.Text = ""
        Me.txtD1_Entry_Ovr_Hrs.Text = ""
        Me.txtD1_Entry_Ovr_Mat.Text = ""
        Me.txtD1_Entry_Ovr_Mat.Tag = Nothing
        txtD1_Entry_Desc.Text = ""
        'Reset low_hbrs array
        Dim i As Integer
        i = 0
        ' Clears all five slots, 0 through 4.
        Do
            lhrs_low(i) = Nothing
            i = i + 1
        Loop Until i > 4

        swEst = False
        btnD1_Entry_Add.Enabled = False
        txtD1_Entry_1.Focus()
        mdiMain.SaveToolStripMenuItem.Enabled = True
        ' Save As is enabled only when wsSupplement is "00"; Save is always enabled after an Add.
        If wsSupplement = "00" Then
            mdiMain.SaveAsToolStripMenuItem.Enabled = True
        End If
        mdiMain.SaveToolStripButton.Enabled = True

        ' Return to the Main Menu screen
        subMenu = New frmMenu
        ' Opens a new frmMenu as a child of mdiMain.
        subMenu.MdiParent = mdiMain
        subMenu.Show()

    End Sub
    Private Sub lnklblD1_Entry_Back_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD1_Entry_Back.LinkClicked
        Dim subMenu As frmD

        ' Return to appropriate workspace
        subMenu = New frmD
        ' Opens a new frmD as a child of mdiMain.
        subMenu.MdiParent = mdiMain
        subMenu.Show()

    End Sub
    Private Sub btnD1_Entry_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnD1_Entry_Reset.Click
        Dim i As Integer

        ' Same clearing as Add, but nothing is stored and wsSub does not move.
        txtD1_Entry_1.Text = ""
        Me.cboxD1_Entry_White.Checked = False
        Me.cboxD1_Entry_Other.Checked = False
        Me.cbxD1_Entry_Bottom.Checked = False
        Me.cbxD1_Entry_Cabin.Checked = False
        Me.txtD1_Entry_Hrs1.Text = ""
        Me.txtD1_Entry_Hrs2.Text = ""
        Me.txtD1_Entry_Hrs3.Text = ""
        Me.txtD1_Entry_Hrs4.Text = ""
        Me.txtD1_Entry_Hrs5.Text = ""
        Me.txtD1_Entry_Total_Lbr.Text = ""
        Me.txtD1_Entry_Total_Mat.Text = ""
        Me.txtD1_Entry_Ovr_Hrs.Text = ""
        Me.txtD1_Entry_Ovr_Mat.Text = ""
        Me.txtD1_Entry_Ovr_Mat.Tag = Nothing
        txtD1_Entry_Desc.Text = ""
        'Reset low_hbrs array
        i = 0
        ' Slot 4 needs no clearing here: it is filled only while the cabin box is checked, and
        ' unchecking that box above sets it to Nothing.
        Do
            lhrs_low(i) = Nothing
            i += 1
        Loop Until i > 3

        swEst = False
        btnD1_Entry_Add.Enabled = False
        txtD1_Entry_1.Focus()

    End Sub
    Private Sub lnklblD1_Entry_Menu_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD1_Entry_Menu.LinkClicked
        Dim subMenu As frmMenu

        ' Return to the Main Menu screen
        subMenu = New frmMenu
        subMenu.MdiParent = mdiMain
        subMenu.Show()

    End Sub
    Private Sub lnklblD1_Entry_Desc_12_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD1_Entry_Desc_12.LinkClicked
        ' Each explanation link sets intExpDesc to its topic number and shows dlgExpDesc modally.
        intExpDesc = 12
        dlgExpDesc.ShowDialog()
    End Sub
    Private Sub lnklblD1_Entry_Desc_25_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD1_Entry_Desc_25.LinkClicked
        intExpDesc = 25
        dlgExpDesc.ShowDialog()
    End Sub
    Private Sub lnklblD1_Entry_Desc_11_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD1_Entry_Desc_11.LinkClicked
        intExpDesc = 11
        dlgExpDesc.ShowDialog()
    End Sub
    Private Sub lnklblD1_Entry_Desc_14_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD1_Entry_Desc_14.LinkClicked
        intExpDesc = 14
        dlgExpDesc.ShowDialog()
    End Sub
    Private Sub lnklblD1_Entry_Desc_35_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD1_Entry_Desc_35.LinkClicked
        intExpDesc = 35
        dlgExpDesc.ShowDialog()
    End Sub
    Private Sub lnklblD1_Entry_Desc_18_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD1_Entry_Desc_18.LinkClicked
        intExpDesc = 18
        dlgExpDesc.ShowDialog()
    End Sub
    Private Sub txtD1_Entry_Desc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtD1_Entry_Desc.KeyPress
        ' Enter and "|" are swallowed, so the description stays on one line and never contains a
        ' pipe character.
        If e.KeyChar = Chr(13) Or e.KeyChar = "|" Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtD1_Entry_Desc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD1_Entry_Desc.TextChanged
        ' Pasted line breaks become spaces; assigning Text raises TextChanged again, which finds
        ' no newline and leaves the text unchanged, so it stops after one extra pass.
        txtD1_Entry_Desc.Text = txtD1_Entry_Desc.Text.Replace(Environment.NewLine, " ").Replace("|", "")

        ' Characters left, for example 30 typed characters leave 90.
        Me.txtD1_Entry_Count.Text = Format(Me.txtD1_Entry_Desc.MaxLength - Len(Me.txtD1_Entry_Desc.Text), "##0")

        ' Add needs both a description and a finished estimate.
        If txtD1_Entry_Desc.Text <> "" Then
            If swEst Then
                btnD1_Entry_Add.Enabled = True
            Else
                btnD1_Entry_Add.Enabled = False
            End If
        Else
            btnD1_Entry_Add.Enabled = False
        End If
    End Sub
    Private Sub txtD1_Entry_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD1_Entry_1.LostFocus

        If txtD1_Entry_1.Text <> "" Then
            If Not IsDecimalNbr(txtD1_Entry_1.Text) Then
                Exit Sub
            End If

            ' Text that does not parse as a number, including pasted text, leaves above, so the text
            ' here parses as a number.
            sq_ft = CDec(Me.txtD1_Entry_1.Text)

            ' Only C, N and V assign hours; all three branches have the same steps with their own
            ' constants.
            Select Case varComplex
                Case "C"
                    ' Under 1 sq ft the hours scale linearly from the first-foot factor; from 1
                    ' upward the first foot costs FIRST and each further foot ADDITIONAL, so 3 sq
                    ' ft gives FIRST + 2 × ADDITIONAL.
                    If sq_ft < 1 Then
                        lhrs_low(0) = Format(sq_ft * LHRS_FACTOR_GC_C_FIRST, "###0.00")
                    Else
                        lhrs_low(0) = Format(LHRS_FACTOR_GC_C_FIRST + ((sq_ft - 1) * LHRS_FACTOR_GC_C_ADDITIONAL), "###0.00")
                    End If
                    'evaluate using minimum & maximum values
                    If CDec(lhrs_low(0)) < 0.75 Then
                        ' The floor is 0.75 hours; above 3.5 only three quarters of the excess
                        ' counts, so 5.50 becomes 3.5 + 2.0 × 0.75 = 5.00.
                        lhrs_low(0) = "0.75"
                    ElseIf CDec(lhrs_low(0)) > 3.5 Then
                        lhrs_low(0) = Format(3.5 + ((CDec(lhrs_low(0)) - 3.5) * 0.75), "###0.00")
                    End If

                    Me.txtD1_Entry_Hrs1.Text = lhrs_low(0) & " Hrs"

                    ' Sand and buff hours are the clamped gel coat hours times the sand-and-buff
                    ' factor, so they move with them.
                    lhrs_low(2) = Format(CDec(lhrs_low(0)) * LHRS_FACTOR_GC_C_SB, "###0.00")
                    Me.txtD1_Entry_Hrs3.Text = lhrs_low(2) & " Hrs"

                Case "N"
                    If sq_ft < 1 Then
                        ' Same steps as the C branch, using the non-complex constants.
                        lhrs_low(0) = Format(sq_ft * LHRS_FACTOR_GC_NC_FIRST, "###0.00")
                    Else
                        lhrs_low(0) = Format(LHRS_FACTOR_GC_NC_FIRST + ((sq_ft - 1) * LHRS_FACTOR_GC_NC_ADDITIONAL), "###0.00")
                    End If
                    'evaluate using minimum & maximum values
                    If CDec(lhrs_low(0)) < 0.75 Then
                        lhrs_low(0) = "0.75"
                    ElseIf CDec(lhrs_low(0)) > 3.5 Then
                        lhrs_low(0) = Format(3.5 + ((CDec(lhrs_low(0)) - 3.5) * 0.75), "###0.00")
                    End If

                    Me.txtD1_Entry_Hrs1.Text = lhrs_low(0) & " Hrs"

                    lhrs_low(2) = Format(CDec(lhrs_low(0)) * LHRS_FACTOR_GC_NC_SB, "###0.00")
                    Me.txtD1_Entry_Hrs3.Text = lhrs_low(2) & " Hrs"

                Case "V"
                    If sq_ft < 1 Then
                        ' Same steps as the C branch, using the very complex constants.
                        lhrs_low(0) = Format(sq_ft * LHRS_FACTOR_GC_VC_FIRST, "###0.00")
                    Else
                        lhrs_low(0) = Format(LHRS_FACTOR_GC_VC_FIRST + ((sq_ft - 1) * LHRS_FACTOR_GC_VC_ADDITIONAL), "###0.00")
                    End If
                    'evaluate using minimum & maximum values
                    If CDec(lhrs_low(0)) < 0.75 Then
                        lhrs_low(0) = "0.75"
                    ElseIf CDec(lhrs_low(0)) > 3.5 Then
                        lhrs_low(0) = Format(3.5 + ((CDec(lhrs_low(0)) - 3.5) * 0.75), "###0.00")
                    End If

                    Me.txtD1_Entry_Hrs1.Text = lhrs_low(0) & " Hrs"

                    lhrs_low(2) = Format(CDec(lhrs_low(0)) * LHRS_FACTOR_GC_VC_SB, "###0.00")
                    Me.txtD1_Entry_Hrs3.Text = lhrs_low(2) & " Hrs"
            End Select

            ' Hull bottom is (gel coat + sand and buff) / 5 × 0.75 with a 0.50 floor: 2.00 + 1.00
            ' gives 0.45, raised to 0.50, while 4.00 + 2.00 gives 0.90. Recomputed here because
            ' the box may have been checked before square feet was entered.
            If cbxD1_Entry_Bottom.Checked = True Then
                lhrs_low(3) = Format(((CDec(lhrs_low(0)) + CDec(lhrs_low(2))) / 5) * 0.75, "###0.00")    'Boat Hull Bottom
                If CDec(lhrs_low(3)) < 0.5 Then
                    lhrs_low(3) = "0.50"
                End If
                Me.txtD1_Entry_Hrs4.Text = lhrs_low(3) & " Hrs"
            End If

            If cbxD1_Entry_Cabin.Checked = True Then
                ' Cockpit or cabin uses the same formula and floor as the hull bottom.
                lhrs_low(4) = Format(((CDec(lhrs_low(0)) + CDec(lhrs_low(2))) / 5) * 0.75, "###0.00")    'Inside the Cockpit or Cabin
                If CDec(lhrs_low(4)) < 0.5 Then
                    lhrs_low(4) = "0.50"
                End If
                Me.txtD1_Entry_Hrs5.Text = lhrs_low(4) & " Hrs"
            End If
        Else
            ' Clearing square feet drops every size-based slot but keeps slot 1, because colour
            ' match is a flat charge that does not depend on area.
            lhrs_low(0) = Nothing
            lhrs_low(2) = Nothing
            lhrs_low(3) = Nothing
            lhrs_low(4) = Nothing
            Me.txtD1_Entry_Hrs1.Text = ""
            Me.txtD1_Entry_Hrs3.Text = ""
            Me.txtD1_Entry_Hrs4.Text = ""
            Me.txtD1_Entry_Hrs5.Text = ""
        End If

        ' Totals are rerun on both paths so the display always matches the slots.
        D1_Entry_Totals()

        lblD1_Entry_5.Visible = False

    End Sub
    Private Sub D1_Entry_Totals()
        Dim lbr_hrs As Decimal
        Dim matl_cost As Decimal

        lbr_hrs = Nothing
        matl_cost = Nothing

        If txtD1_Entry_1.Text <> "" Then
            ' Size-based hours are summed only when square feet is filled; otherwise their slots
            ' are Nothing.
            lbr_hrs = CDec(lhrs_low(0)) + CDec(lhrs_low(2))

            If cbxD1_Entry_Bottom.Checked = True Then
                lbr_hrs += CDec(lhrs_low(3))
            End If

            If cbxD1_Entry_Cabin.Checked = True Then
                lbr_hrs += CDec(lhrs_low(4))
            End If
        End If

        ' Colour match is added even without square feet, so a colour choice alone shows totals,
        ' yet swEst stays false and Add stays disabled.
        If Me.cboxD1_Entry_White.Checked = True Or Me.cboxD1_Entry_Other.Checked = True Then
            lbr_hrs += CDec(lhrs_low(1))
        End If

        If lbr_hrs > 0 Then
            ' The sum is first rounded to two decimals by Format, then passed through BRound with
            ' 10 before display.
            lbr_hrs = CDec(BRound(CDbl(Format(lbr_hrs, "###0.00")), 10))

            Me.txtD1_Entry_Total_Lbr.Text = Format(lbr_hrs, "###0.00")

            'Calculate material cost
            matl_cost = lbr_hrs * wsMCOST_FACTOR_GEL

            ' Material cost is total labour hours times wsMCOST_FACTOR_GEL, so every change in
            ' hours moves it too.
            Me.txtD1_Entry_Total_Mat.Text = Format(matl_cost, "####0.00")

            If txtD1_Entry_1.Text <> "" Then
                ' Add is enabled here only if a description already exists; otherwise the
                ' description handler enables it once text is typed.
                swEst = True

                If txtD1_Entry_Desc.Text <> "" Then
                    btnD1_Entry_Add.Enabled = True
                End If
            Else
                swEst = False
                btnD1_Entry_Add.Enabled = False
            End If
        Else
            Me.txtD1_Entry_Total_Lbr.Text = ""
            Me.txtD1_Entry_Total_Mat.Text = ""
            swEst = False
            btnD1_Entry_Add.Enabled = False
        End If
    End Sub
    Private Sub txtD1_Entry_1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtD1_Entry_1.Validating
        If txtD1_Entry_1.Text <> "" Then
            ' A lone dot or pasted text may not be a number; cancelling keeps focus in
            ' the box until it is fixed.
            If Not IsDecimalNbr(txtD1_Entry_1.Text) Then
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
    Private Sub cbxD1_Entry_Bottom_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxD1_Entry_Bottom.CheckedChanged
        If cbxD1_Entry_Bottom.Checked = True Then
            'Calculate Boat Hull Bottom low labor hours, with a minimum charge, for the repair task:
            If txtD1_Entry_1.Text <> "" Then
                ' Computed only when square feet is filled; otherwise the square-feet LostFocus
                ' handler fills slot 3 later, since it checks this box too.
                lhrs_low(3) = Format(((CDec(lhrs_low(0)) + CDec(lhrs_low(2))) / 5) * 0.75, "###0.00")    'Boat Hull Bottom
                If CDec(lhrs_low(3)) < 0.5 Then
                    lhrs_low(3) = "0.50"
                End If
                Me.txtD1_Entry_Hrs4.Text = lhrs_low(3) & " Hrs"
            End If
        Else
            Me.txtD1_Entry_Hrs4.Text = ""
            lhrs_low(3) = Nothing
        End If

        D1_Entry_Totals()

    End Sub
    Private Sub cboxD1_Entry_White_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxD1_Entry_White.CheckedChanged
        If cboxD1_Entry_White.Checked = True Then

            Select Case varComplex
                Case "C"
                    ' The colour-match charge is a flat amount per complexity, independent of
                    ' square feet.
                    lhrs_low(1) = Format(LHRS_FACTOR_GC_C_CM_WHITE, "###0.00")
                Case "N"
                    lhrs_low(1) = Format(LHRS_FACTOR_GC_NC_CM_WHITE, "###0.00")
                Case "V"
                    lhrs_low(1) = Format(LHRS_FACTOR_GC_VC_CM_WHITE, "###0.00")
            End Select

            Me.txtD1_Entry_Hrs2.Text = lhrs_low(1) & " Hrs"

            ' Unchecking Other runs its handler, which sees White checked and keeps slot 1, so
            ' totals are computed there and again below.
            Me.cboxD1_Entry_Other.Checked = False
        Else
            ' When White is cleared because Other was checked, slot 1 already holds Other's hours
            ' and must be kept.
            If cboxD1_Entry_Other.Checked <> True Then
                lhrs_low(1) = Nothing
                Me.txtD1_Entry_Hrs2.Text = ""
            End If

        End If

        D1_Entry_Totals()

    End Sub
    Private Sub cboxD1_Entry_Other_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxD1_Entry_Other.CheckedChanged
        If cboxD1_Entry_Other.Checked = True Then

            Select Case varComplex
                Case "C"
                    lhrs_low(1) = Format(LHRS_FACTOR_GC_C_CM_OTHER, "###0.00")
                Case "N"
                    lhrs_low(1) = Format(LHRS_FACTOR_GC_NC_CM_OTHER, "###0.00")
                Case "V"
                    lhrs_low(1) = Format(LHRS_FACTOR_GC_VC_CM_OTHER, "###0.00")
            End Select

            Me.txtD1_Entry_Hrs2.Text = lhrs_low(1) & " Hrs"

            ' Mirrors the White handler: clearing White here leaves slot 1 holding Other's hours.
            Me.cboxD1_Entry_White.Checked = False
        Else
            If cboxD1_Entry_White.Checked <> True Then
                lhrs_low(1) = Nothing
                Me.txtD1_Entry_Hrs2.Text = ""
            End If

        End If

        D1_Entry_Totals()

    End Sub
    Private Sub lnklblD1_Entry_Desc_38_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD1_Entry_Desc_38.LinkClicked
        intExpDesc = 38
        dlgExpDesc.ShowDialog()
    End Sub
    Private Sub cbxD1_Entry_Cabin_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxD1_Entry_Cabin.CheckedChanged
        If cbxD1_Entry_Cabin.Checked = True Then
            'Calculate Inside the Cockpit low labor hours, with a minimum charge, for the repair task:
            If txtD1_Entry_1.Text <> "" Then
                ' Same formula and 0.50 floor as the hull bottom, and likewise computed only when
                ' square feet is filled.
                lhrs_low(4) = Format(((CDec(lhrs_low(0)) + CDec(lhrs_low(2))) / 5) * 0.75, "###0.00")    'Inside the Cockpit or Cabin
                If CDec(lhrs_low(4)) < 0.5 Then
                    lhrs_low(4) = "0.50"
                End If
                Me.txtD1_Entry_Hrs5.Text = lhrs_low(4) & " Hrs"
            End If
        Else
            Me.txtD1_Entry_Hrs5.Text = ""
            lhrs_low(4) = Nothing
        End If

        D1_Entry_Totals()

    End Sub
    Private Sub txtD1_Entry_Ovr_Hrs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtD1_Entry_Ovr_Hrs.KeyPress
        'Accept only valid characters
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) _
         Or e.KeyChar = "." And Me.txtD1_Entry_Ovr_Hrs.Text.IndexOf(".") < 0 Then
            ' Same filter as the square-feet box: digits, control keys and a single dot.
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub txtD1_Entry_Ovr_Hrs_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD1_Entry_Ovr_Hrs.LostFocus
        If txtD1_Entry_Ovr_Hrs.Text <> "" Then
            If Not IsDecimalNbr(txtD1_Entry_Ovr_Hrs.Text) Then
                Exit Sub
            End If
            ' The material override follows the hours only while Tag and box are empty or Tag equals
            ' the last value it filled in; for example 2 hours fills 2.00 × wsMCOST_FACTOR_GEL,
            ' but a hand-typed amount no longer matches Tag and is kept.
            Me.txtD1_Entry_Ovr_Hrs.Text = Format(CDec(Me.txtD1_Entry_Ovr_Hrs.Text), "###0.00")
            If (Me.txtD1_Entry_Ovr_Mat.Tag = Nothing And Me.txtD1_Entry_Ovr_Mat.Text = "") Or Me.txtD1_Entry_Ovr_Mat.Tag = Me.txtD1_Entry_Ovr_Mat.Text Then
                Me.txtD1_Entry_Ovr_Mat.Text = Format(CDec(Me.txtD1_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_GEL, "####0.00")
                Me.txtD1_Entry_Ovr_Mat.Tag = Me.txtD1_Entry_Ovr_Mat.Text
            End If
        Else
            ' Clearing the hours also clears the material override and its Tag, including an
            ' amount typed by hand.
            Me.txtD1_Entry_Ovr_Mat.Text = ""
            Me.txtD1_Entry_Ovr_Mat.Tag = Nothing
        End If
    End Sub
    Private Sub txtD1_Entry_Ovr_Hrs_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtD1_Entry_Ovr_Hrs.Validating
        If txtD1_Entry_Ovr_Hrs.Text <> "" Then
            ' Same number check as the square-feet box, sharing input_error.
            If Not IsDecimalNbr(txtD1_Entry_Ovr_Hrs.Text) Then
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
    Private Sub txtD1_Entry_Ovr_Mat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtD1_Entry_Ovr_Mat.KeyPress
        'Accept only valid characters
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) _
         Or e.KeyChar = "." And Me.txtD1_Entry_Ovr_Mat.Text.IndexOf(".") < 0 Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub txtD1_Entry_Ovr_Mat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD1_Entry_Ovr_Mat.LostFocus
        If Me.txtD1_Entry_Ovr_Mat.Text <> "" Then
            If Not IsDecimalNbr(txtD1_Entry_Ovr_Mat.Text) Then
                Exit Sub
            End If
            ' A typed amount is only reformatted and Tag is left alone, so a different amount
            ' stops the hours handler from overwriting it.
            Me.txtD1_Entry_Ovr_Mat.Text = Format(CDec(Me.txtD1_Entry_Ovr_Mat.Text), "####0.00")
        Else
            ' An emptied material box is refilled from valid override hours and remembered in Tag,
            ' so it follows later changes to the hours again.
            If Me.txtD1_Entry_Ovr_Hrs.Text <> "" And Not input_error Then
                Me.txtD1_Entry_Ovr_Mat.Text = Format(CDec(Me.txtD1_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_GEL, "####0.00")
                Me.txtD1_Entry_Ovr_Mat.Tag = Me.txtD1_Entry_Ovr_Mat.Text
            End If
        End If
    End Sub
    Private Sub txtD1_Entry_Ovr_Mat_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtD1_Entry_Ovr_Mat.Validating
        If txtD1_Entry_Ovr_Mat.Text <> "" Then
            ' Same number check as the other numeric boxes.
            If Not IsDecimalNbr(txtD1_Entry_Ovr_Mat.Text) Then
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
End Class
