''' <summary>
''' Turns three entries (re-flake square feet, clear square feet and number of colours) into
''' per-step labour hours, a labour total and a material cost, then writes the line into the shared
''' estimate arrays at index wsSub. The LostFocus handler of each entry box and the CheckedChanged
''' handler of each checkbox fill their slots of lhrs_low and display them. Once all three boxes
''' hold text, these handlers call D2_Entry_Totals to sum the slots. The Validating handlers set
''' input_error, and every LostFocus handler calculates only from text that is a number. swEst records that a
''' total exists, so the description box can enable Add. Add stores the record with any manual hour
''' or material overrides as typed, marks the estimate changed, clears the form and opens the menu.
''' </summary>
Public Class frmD2_Entry

    ''' <summary>
    ''' Set True by D2_Entry_Totals once a positive total exists and the re-flake box has text. The
    ''' description handler needs it True, besides non-empty text, before it enables Add.
    ''' </summary>
    Dim swEst As Boolean
    ''' <summary>
    ''' One flag shared by all five validated boxes. Each Validating handler overwrites it, and
    ''' every LostFocus handler returns early while it is True, so hours and totals keep their last
    ''' values until the entry is corrected.
    ''' </summary>
    Dim input_error As Boolean
    ''' <summary>
    ''' Six hour values kept as two-decimal strings: 0 re-flake, 1 clear, 2 their sum, 3 hull
    ''' bottom, 4 cockpit or cabin, 5 colour count. An unset slot holds vbNullString, which CDec
    ''' reads as zero, so sums work before every box is filled.
    ''' </summary>
    Dim lhrs_low(5) As String
    ''' <summary>
    ''' Square feet from whichever area box last lost focus. Each of the two LostFocus handlers
    ''' reloads it before use.
    ''' </summary>
    Dim sq_ft As Decimal
    ''' <summary>
    ''' Any loss of activation closes the form, so its entries and lhrs_low are discarded rather
    ''' than kept for a later return.
    ''' </summary>
    Private Sub frmD2_Entry_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prepares the heading, footer and character counter each time the form opens. Hours and flags
    ''' start empty, and Add starts disabled from the designer, so nothing can be added until a full
    ''' set of entries is totalled.
    ''' </summary>
    Private Sub frmD2_Entry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        ' --- Add Lines ---
        'add misc line 
        Dim chtbox As New Windows.Forms.Label()
        ' A black label one pixel high and the width of the form draws a divider at y 350, between
        ' the option rows and the totals.
        chtbox.Location = New Point(0, 350)
        chtbox.Size = New Size(Me.Width, 1)
        chtbox.BorderStyle = BorderStyle.None
        chtbox.BackColor = Color.Black
        chtbox.Text = ""
        Me.Controls.Add(chtbox)
        ' --- Add Text to Heading ---
        If cStripes = "Y" Then
            ' The title collects suffixes. With cStripes "Y" and varComplex "C" it reads "Gel Coat
            ' Metal Flake - Stripes / Complex". Any varComplex other than "C" gets " / Non
            ' Complex".
            Me.Text = Me.Text + " - Stripes"
        End If
        ' --- Complex ---
        If varComplex = "C" Then
            Me.Text = Me.Text + " / Complex"
        Else
            Me.Text = Me.Text + " / Non Complex"
        End If

        ' --- Footer ---
        'set up info line at bottom of screen 
        lblD2_Entry_Footer.Text = My.Resources.Footer_Text.ToString

        ' --- Set Count ---
        txtD2_Entry_Count.Text = txtD2_Entry_Desc.MaxLength.ToString
        'set form variables'
        swEst = False
        input_error = False
        ' Empties all six hour slots so CDec reads each as zero until its entry is made.
        For i = 0 To 5
            lhrs_low(i) = vbNullString
        Next i
    End Sub

    ''' <summary>
    ''' Shows the F5 hint only while the re-flake box has focus. All three entry LostFocus handlers
    ''' hide it again.
    ''' </summary>
    Private Sub txtD2_Entry_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD2_Entry_1.GotFocus

        lblD2_Entry_5.Visible = True

    End Sub
    ''' <summary>
    ''' F5 opens the square-feet dialog modally and then copies wsAns into the box, replacing what
    ''' was typed. That text does not pass through the KeyPress filter; only Validating and the
    ''' LostFocus conversion see it.
    ''' </summary>
    Private Sub txtD2_Entry_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD2_Entry_1.KeyDown

        If e.KeyValue = Keys.F5 Then
            dlgS1.ShowDialog()
            txtD2_Entry_1.Text = wsAns
        End If

    End Sub

    ''' <summary>
    ''' Accepts digits, control keys such as Backspace, and a decimal point only when the box has
    ''' none yet. Setting e.Handled True swallows every other key. A lone "." can still get through,
    ''' which the Validating handler refuses.
    ''' </summary>
    Private Sub txtD2_Entry_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtD2_Entry_1.KeyPress

        If (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar)) Or _
            (e.KeyChar = "." And txtD2_Entry_1.Text.IndexOf(".") < 0) Then

            e.Handled = False

        Else

            e.Handled = True

        End If

    End Sub

    ''' <summary>
    ''' Same F5 behaviour as the re-flake box, for the clear area.
    ''' </summary>
    Private Sub txtD2_Entry_2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD2_Entry_2.KeyDown

        If e.KeyValue = Keys.F5 Then
            dlgS1.ShowDialog()
            txtD2_Entry_2.Text = wsAns
        End If

    End Sub
    ''' <summary>
    ''' Same filter as the re-flake box: digits, control keys and at most one decimal point.
    ''' </summary>
    Private Sub txtD2_Entry_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtD2_Entry_2.KeyPress

        If (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar)) Or _
            (e.KeyChar = "." And txtD2_Entry_2.Text.IndexOf(".") < 0) Then

            e.Handled = False

        Else

            e.Handled = True

        End If

    End Sub
    ''' <summary>
    ''' Whole numbers only, with no decimal point. With MaxLength 2 the typed colour count stays
    ''' within 0 to 99, and Validating refuses 0.
    ''' </summary>
    Private Sub txtD2_Entry_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtD2_Entry_3.KeyPress

        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then

            e.Handled = False

        Else

            e.Handled = True

        End If

    End Sub

    ''' <summary>
    ''' Ctrl+F1 and Ctrl+F2 replace the whole description with preset text, and TextChanged then
    ''' updates the counter. For example, the 28-character Ctrl+F1 text leaves 92 of 120 and the
    ''' Ctrl+F2 text leaves 112.
    ''' </summary>
    Private Sub txtD2_Entry_Desc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD2_Entry_Desc.KeyDown

        If e.Control Then
            If e.KeyCode = Keys.F1 Then
                txtD2_Entry_Desc.Text = "Mask, prep, re-flake & clear"
                'If makes text appear as though started from end of string'
                txtD2_Entry_Desc.SelectionStart = txtD2_Entry_Desc.Text.Length
            ElseIf e.KeyCode = Keys.F2 Then
                txtD2_Entry_Desc.Text = "Re-flake"
                'If makes text appear as though started from end of string'
                txtD2_Entry_Desc.SelectionStart = txtD2_Entry_Desc.Text.Length
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes the current line into the shared estimate arrays at wsSub, then advances wsSub,
    ''' clears the form and opens the menu. It copies the displayed totals and the lhrs_low strings
    ''' rather than recomputing them, so it relies on D2_Entry_Totals having run, which the Add
    ''' button's enabled state ensures.
    ''' </summary>
    Private Sub btnD2_Entry_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnD2_Entry_Add.Click
        Dim i As Integer

        ' --- Rec Type ---
        If varComplex = "C" Then
            ' The record type carries varComplex: "C" gives D2C, "V" gives D2V and any other value
            ' gives D2N.
            wsRecType(wsSub) = "D2C"
        ElseIf varComplex = "V" Then
            wsRecType(wsSub) = "D2V"
        Else
            wsRecType(wsSub) = "D2N"
        End If

        ' --- Check Desc & Totals ---
        wsDesc(wsSub) = txtD2_Entry_Desc.Text
        ' Totals are stored as the text shown, already formatted to two decimals. Every high-hour
        ' and high-material field of this record is left empty.
        wsLbrHrsLow(wsSub) = txtD2_Entry_Total_Lbr.Text
        wsLbrHrsHigh(wsSub) = vbNullString
        wsMatLow(wsSub) = txtD2_Entry_Total_Mat.Text
        wsMatHigh(wsSub) = vbNullString

        ' --- Sq Ft's, Hrs Low (High cleared) ---
        wsF1SqFt(wsSub) = txtD2_Entry_1.Text
        ' Slot mapping: the re-flake area pairs with lhrs_low(0), the clear area with lhrs_low(1),
        ' and the colour count, stored in the F3 square-feet slot, with lhrs_low(5).
        wsF1LHrs(wsSub) = lhrs_low(0)
        wsF1HHrs(wsSub) = vbNullString

        wsF2SqFt(wsSub) = txtD2_Entry_2.Text
        wsF2LHrs(wsSub) = lhrs_low(1)
        wsF2HHrs(wsSub) = vbNullString

        wsF3SqFt(wsSub) = txtD2_Entry_3.Text
        wsF3LHrs(wsSub) = lhrs_low(5)
        wsF3HHrs(wsSub) = vbNullString

        ' The fourth area set has no entry on this screen and is always emptied for this record
        ' type.
        wsF4SqFt(wsSub) = vbNullString
        wsF4LHrs(wsSub) = vbNullString
        wsF4HHrs(wsSub) = vbNullString

        ' --- Bottom --- Not Default only for bottom check box'
        If cbxD2_Entry_Bottom.Checked = True Then
            ' wsOpt is a bit set: 1 for hull bottom, plus 4 for cabin, so both give 5 and neither
            ' gives 0. This branch must assign it first because the cabin branch adds to it.
            wsOpt(wsSub) = 1
            wsBBLHrs(wsSub) = lhrs_low(3)
            wsBBHHrs(wsSub) = vbNullString
        Else
            wsOpt(wsSub) = 0
            wsBBLHrs(wsSub) = vbNullString
            wsBBHHrs(wsSub) = vbNullString
        End If

        ' --- Clear Hrs ---
        wsCMHrs(wsSub) = vbNullString

        ' --- Cabin ---
        If cbxD2_Entry_Cabin.Checked = True Then
            wsOpt(wsSub) += 4
            wsICCLHrs(wsSub) = lhrs_low(4)
            wsICCHHrs(wsSub) = vbNullString
        Else
            wsICCLHrs(wsSub) = vbNullString
            wsICCHHrs(wsSub) = vbNullString
        End If

        ' --- Color Sand Hrs ---
        wsSBHrs(wsSub) = lhrs_low(2)

        ' --- Mask Tape Clean ---
        wsCCHrs(wsSub) = vbNullString

        ' --- Override Hrs & Mat Set Use High to Default ---
        wsLbrHrsOvr(wsSub) = txtD2_Entry_Ovr_Hrs.Text
        ' Overrides are copied as typed, already formatted by their LostFocus handlers.
        wsMatOvr(wsSub) = txtD2_Entry_Ovr_Mat.Text
        ' A labour override marks the record "O" even without a material override; otherwise the
        ' record gets "A". A material override on its own leaves "A".
        If wsLbrHrsOvr(wsSub) <> "" Then
            wsUseHigh(wsSub) = "O"
        Else
            wsUseHigh(wsSub) = "A"
        End If

        ' --- Set to Save Estimate ---
        FileChanged = True

        'Increment begining of file pointer'
        wsSub += 1

        ' The re-flake box is cleared before the checkboxes on purpose. Unchecking raises
        ' CheckedChanged, which then finds the box empty and clears totals, swEst and Add instead
        ' of recomputing.
        txtD2_Entry_1.Text = ""
        txtD2_Entry_2.Text = ""
        txtD2_Entry_3.Text = ""
        cbxD2_Entry_Bottom.Checked = False
        cbxD2_Entry_Cabin.Checked = False
        txtD2_Entry_Hrs1.Text = ""
        txtD2_Entry_Hrs2.Text = ""
        txtD2_Entry_Hrs3.Text = ""
        txtD2_Entry_Hrs4.Text = ""
        txtD2_Entry_Hrs5.Text = ""
        txtD2_Entry_Hrs6.Text = ""
        txtD2_Entry_Total_Lbr.Text = ""
        txtD2_Entry_Total_Mat.Text = ""
        txtD2_Entry_Ovr_Hrs.Text = ""
        txtD2_Entry_Ovr_Mat.Text = ""
        ' A Tag of Nothing tells the labour-override handler that the material override may be
        ' auto-filled again.
        txtD2_Entry_Ovr_Mat.Tag = vbNullString
        ' Emptying the description raises TextChanged, which resets the counter to 120 and keeps
        ' Add disabled.
        txtD2_Entry_Desc.Text = ""
        For i = 0 To 5
            lhrs_low(i) = vbNullString
        Next i
        swEst = False
        btnD2_Entry_Add.Enabled = False
        txtD2_Entry_1.Focus()

        ' --- Enable Save Menu & Button ---
        mdiMain.SaveToolStripMenuItem.Enabled = True
        ' Save is always enabled after an add; Save As is enabled only when wsSupplement is "00".
        If wsSupplement = "00" Then
            mdiMain.SaveAsToolStripMenuItem.Enabled = True
        End If
        mdiMain.SaveToolStripButton.Enabled = True

        ' --- Go Back to Menu ---
        Dim frmM As New frmMenu
        ' A new menu form is created as a child of mdiMain on every add.
        frmM.MdiParent = mdiMain
        frmM.Show()

    End Sub

    ''' <summary>
    ''' Opens a new frmD as a child of mdiMain. This handler itself does not close the current form.
    ''' </summary>
    Private Sub lnklblD2_Entry_Back_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD2_Entry_Back.LinkClicked

        Dim frmD As New frmD
        frmD.MdiParent = mdiMain
        frmD.Show()
    End Sub

    ''' <summary>
    ''' Clears the entry in the same order as the end of the Add handler. It writes nothing to the
    ''' estimate arrays and leaves wsSub, FileChanged and the save controls alone.
    ''' </summary>
    Private Sub btnD2_Entry_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnD2_Entry_Reset.Click
        Dim i As Integer

        txtD2_Entry_1.Text = ""
        txtD2_Entry_2.Text = ""
        txtD2_Entry_3.Text = ""
        cbxD2_Entry_Bottom.Checked = False
        cbxD2_Entry_Cabin.Checked = False
        txtD2_Entry_Hrs1.Text = ""
        txtD2_Entry_Hrs2.Text = ""
        txtD2_Entry_Hrs3.Text = ""
        txtD2_Entry_Hrs4.Text = ""
        txtD2_Entry_Hrs5.Text = ""
        txtD2_Entry_Hrs6.Text = ""
        txtD2_Entry_Total_Lbr.Text = ""
        txtD2_Entry_Total_Mat.Text = ""
        txtD2_Entry_Ovr_Hrs.Text = ""
        txtD2_Entry_Ovr_Mat.Text = ""
        txtD2_Entry_Ovr_Mat.Tag = vbNullString
        txtD2_Entry_Desc.Text = ""
        For i = 0 To 5
            lhrs_low(i) = vbNullString
        Next i
        swEst = False
        btnD2_Entry_Add.Enabled = False
        txtD2_Entry_1.Focus()
    End Sub

    Private Sub lnklblD2_Entry_Menu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD2_Entry_Menu.LinkClicked
        Dim frmM As New frmMenu
        frmM.MdiParent = mdiMain
        frmM.Show()
    End Sub

    ''' <summary>
    ''' Each explanation link sets intExpDesc to the number in its own name and then shows
    ''' dlgExpDesc modally.
    ''' </summary>
    Private Sub lnklblD2_Entry_Desc_16_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD2_Entry_Desc_16.LinkClicked
        intExpDesc = 16
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblD2_Entry_Desc_25_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD2_Entry_Desc_25.LinkClicked
        intExpDesc = 25
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblD2_Entry_Desc_47_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD2_Entry_Desc_47.LinkClicked
        intExpDesc = 47
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblD2_Entry_Desc_14_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD2_Entry_Desc_14.LinkClicked
        intExpDesc = 14
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblD2_Entry_Desc_35_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD2_Entry_Desc_35.LinkClicked
        intExpDesc = 35
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblD2_Entry_Desc_18_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD2_Entry_Desc_18.LinkClicked
        intExpDesc = 18
        dlgExpDesc.ShowDialog()
    End Sub

    ''' <summary>
    ''' Enter and "|" are swallowed here. Line breaks that arrive by pasting are handled in
    ''' TextChanged instead.
    ''' </summary>
    Private Sub txtD2_Entry_Desc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtD2_Entry_Desc.KeyPress

        'return and pipe characters not allowed'
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Or e.KeyChar = "|"c Then

            e.Handled = True

        End If

    End Sub

    ''' <summary>
    ''' Keeps the description on one line, refreshes the remaining-character count and decides
    ''' whether Add is enabled.
    ''' </summary>
    Private Sub txtD2_Entry_Desc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD2_Entry_Desc.TextChanged

        'Replace return character if is in description will not allow more than one line'
        txtD2_Entry_Desc.Text = txtD2_Entry_Desc.Text.Replace(Environment.NewLine, " ").Replace("|", "")
        'Set count'
        txtD2_Entry_Count.Text = Format(txtD2_Entry_Desc.MaxLength - Len(txtD2_Entry_Desc.Text), "##0")

        ' Add needs both a non-empty description and swEst. Text typed before totals exist leaves
        ' Add disabled, and D2_Entry_Totals enables it later from the other side.
        If txtD2_Entry_Desc.Text <> vbNullString Then

            'If Total Labor not populated turn add button off. Prevents from being enabled if estimate already entered and then change desc'
            If swEst = True Then

                btnD2_Entry_Add.Enabled = True

            Else

                btnD2_Entry_Add.Enabled = False

            End If

        Else

            'Turn add button Off'
            btnD2_Entry_Add.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Recomputes the re-flake hours, their sum with the clear hours, and any bottom or cabin hours
    ''' derived from them. It then totals the line if all three boxes are filled.
    ''' </summary>
    Private Sub txtD2_Entry_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD2_Entry_1.LostFocus

        If txtD2_Entry_1.Text <> vbNullString Then

            'If invalid input just leave if entered previous if valid but new invalid entry leave previous
            'valid entered otherwise NULL'
            If Not IsDecimalNbr(txtD2_Entry_1.Text) Then

                'Validating Event will mark with error and not pass focus'

                Exit Sub

            End If

            ' Implicit conversion of the text to Decimal. Text that is not a number left above, so
            ' this is digits with at most one point.
            sq_ft = txtD2_Entry_1.Text

            ' ---- Low Hrs ---
            Select Case varComplex

                Case Is = "C"

                    ' Under one square foot the area is charged pro rata at the first-foot rate.
                    ' From one foot upward the first foot costs FIRST and each further foot
                    ' ADDITIONAL, so 4 sq ft gives FIRST + 3 × ADDITIONAL.
                    If sq_ft < 1 Then
                        lhrs_low(0) = Format(sq_ft * LHRS_FACTOR_GC_C_MF_FIRST, "###0.00")
                    Else
                        lhrs_low(0) = Format(LHRS_FACTOR_GC_C_MF_FIRST + ((sq_ft - 1) * LHRS_FACTOR_GC_C_MF_ADDITIONAL), "###0.00")
                    End If

                    'lhrs_low is less than one hour make one'
                    If CDec(lhrs_low(0)) < 1.0 Then
                        ' Floor of one hour, and above three hours only 75% of the excess counts.
                        ' A raw 5.00 becomes 3 + 2 × 0.75 = 4.50, and a raw 0.40 becomes 1.00.
                        lhrs_low(0) = "1.00"
                    ElseIf CDec(lhrs_low(0)) > 3 Then
                        lhrs_low(0) = Format(3.0 + (CDec(lhrs_low(0)) - 3) * 0.75, "###0.00")
                    End If
                    txtD2_Entry_Hrs1.Text = lhrs_low(0) & " Hrs"

                    ' lhrs_low(2), shown on the sand and buff line, is re-flake plus clear hours.
                    ' If the clear box is still empty its slot adds zero.
                    lhrs_low(2) = Format(CDec(lhrs_low(0)) + CDec(lhrs_low(1)), "###0.00")
                    txtD2_Entry_Hrs3.Text = lhrs_low(2) & " Hrs"

                ' The non-complex branch applies the same pro-rata rule, one-hour floor and 75%
                ' taper, using the NC factors.
                Case Is = "N"

                    If sq_ft < 1 Then
                        lhrs_low(0) = Format(sq_ft * LHRS_FACTOR_GC_NC_MF_FIRST, "###0.00")
                    Else
                        lhrs_low(0) = Format(LHRS_FACTOR_GC_NC_MF_FIRST + ((sq_ft - 1) * LHRS_FACTOR_GC_NC_MF_ADDITIONAL), "###0.00")
                    End If

                    'lhrs_low is less than one hour make one'
                    If CDec(lhrs_low(0)) < 1.0 Then
                        lhrs_low(0) = "1.00"
                    ElseIf CDec(lhrs_low(0)) > 3 Then
                        lhrs_low(0) = Format(3.0 + (CDec(lhrs_low(0)) - 3) * 0.75, "###0.00")
                    End If
                    txtD2_Entry_Hrs1.Text = lhrs_low(0) & " Hrs"

                    lhrs_low(2) = Format(CDec(lhrs_low(0)) + CDec(lhrs_low(1)), "###0.00")
                    txtD2_Entry_Hrs3.Text = lhrs_low(2) & " Hrs"

            End Select

            ' --- Sand Buff if Bottom ---
            If cbxD2_Entry_Bottom.Checked = True Then

                ' Bottom hours are (re-flake + sand and buff) / 5 × 0.75, with a 0.50 minimum.
                ' Re-flake 2.00 and sand and buff 3.00 give 5.00 / 5 × 0.75 = 0.75, so re-flake
                ' enters twice, once directly and once inside lhrs_low(2).
                lhrs_low(3) = Format(((CDec(lhrs_low(0)) + CDec(lhrs_low(2))) / 5) * 0.75, "###0.00")
                If CDec(lhrs_low(3)) < 0.5 Then lhrs_low(3) = "0.50"
                txtD2_Entry_Hrs4.Text = lhrs_low(3) & " Hrs"

            End If

            ' --- Sand Buff if Chk Only when entering estimate ---
            If cbxD2_Entry_Cabin.Checked = True Then

                ' Cabin hours use the same formula and minimum as the bottom, so the two slots
                ' hold equal values when both boxes are checked.
                lhrs_low(4) = Format(((CDec(lhrs_low(0)) + CDec(lhrs_low(2))) / 5) * 0.75, "###0.00")
                If CDec(lhrs_low(4)) < 0.5 Then lhrs_low(4) = "0.50"
                txtD2_Entry_Hrs5.Text = lhrs_low(4) & " Hrs"

            End If

        Else

            ' An emptied re-flake box clears every slot derived from it. lhrs_low(1) and
            ' lhrs_low(5) belong to the other boxes and keep their values.
            lhrs_low(0) = vbNullString
            lhrs_low(2) = vbNullString
            lhrs_low(3) = vbNullString
            lhrs_low(4) = vbNullString
            txtD2_Entry_Hrs1.Text = vbNullString
            txtD2_Entry_Hrs3.Text = vbNullString
            txtD2_Entry_Hrs4.Text = vbNullString
            txtD2_Entry_Hrs5.Text = vbNullString

        End If

        ' Totals are attempted only when all three boxes hold text. Otherwise the totals, swEst
        ' and Add are all cleared, so an out-of-date total cannot be added.
        If txtD2_Entry_1.Text <> vbNullString And txtD2_Entry_2.Text <> vbNullString And txtD2_Entry_3.Text <> vbNullString Then

            'if all entries have value calculate'
            D2_Entry_Totals()

        Else

            'clear'
            txtD2_Entry_Total_Lbr.Text = vbNullString
            txtD2_Entry_Total_Mat.Text = vbNullString
            swEst = False
            'turn add button Off'
            btnD2_Entry_Add.Enabled = False

        End If

        lblD2_Entry_5.Visible = False

    End Sub
    Private Sub txtD2_Entry_2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD2_Entry_2.LostFocus

        If txtD2_Entry_2.Text <> vbNullString Then

            'If invalid input just leave if entered previous if valid but new invalid entry leave previous
            'valid entered otherwise NULL'
            If Not IsDecimalNbr(txtD2_Entry_2.Text) Then

                'Validating Event will mark with error and not pass focus'

                Exit Sub

            End If

            ' Reuses the shared sq_ft field, now holding the clear area.
            sq_ft = txtD2_Entry_2.Text

            ' ---- Low Hrs ---
            Select Case varComplex

                Case Is = "C"

                    ' Clear hours follow the same rule with the CLEAR factors: pro rata under one
                    ' foot, otherwise the first foot plus the rest. For example, 2.5 sq ft gives
                    ' FIRST + 1.5 × ADDITIONAL.
                    If sq_ft < 1 Then
                        lhrs_low(1) = Format(sq_ft * LHRS_FACTOR_GC_C_MF_CLEAR_FIRST, "###0.00")
                    Else
                        lhrs_low(1) = Format(LHRS_FACTOR_GC_C_MF_CLEAR_FIRST + ((sq_ft - 1) * LHRS_FACTOR_GC_C_MF_CLEAR_ADDITIONAL), "###0.00")
                    End If

                    'lhrs_low is less than half an hour make half'
                    If CDec(lhrs_low(1)) < 0.5 Then
                        ' The floor here is half an hour, stored as ".50" without a leading zero.
                        ' CDec reads it as 0.5 and the display shows ".50 Hrs". The same 75% taper
                        ' applies above three hours.
                        lhrs_low(1) = ".50"
                    ElseIf CDec(lhrs_low(1)) > 3 Then
                        lhrs_low(1) = Format(3.0 + (CDec(lhrs_low(1)) - 3) * 0.75, "###0.00")
                    End If
                    txtD2_Entry_Hrs6.Text = lhrs_low(1) & " Hrs"

                    ' The sum slot is refreshed here too, so the sand and buff line follows
                    ' whichever area box changed last.
                    lhrs_low(2) = Format(CDec(lhrs_low(0)) + CDec(lhrs_low(1)), "###0.00")
                    txtD2_Entry_Hrs3.Text = lhrs_low(2) & " Hrs"

                Case Is = "N"

                    If sq_ft < 1 Then
                        lhrs_low(1) = Format(sq_ft * LHRS_FACTOR_GC_NC_MF_CLEAR_FIRST, "###0.00")
                    Else
                        lhrs_low(1) = Format(LHRS_FACTOR_GC_NC_MF_CLEAR_FIRST + ((sq_ft - 1) * LHRS_FACTOR_GC_NC_MF_CLEAR_ADDITIONAL), "###0.00")
                    End If

                    'lhrs_low is less than half an hour make half'
                    If CDec(lhrs_low(1)) < 0.5 Then
                        lhrs_low(1) = ".50"
                    ElseIf CDec(lhrs_low(1)) > 3 Then
                        lhrs_low(1) = Format(3.0 + (CDec(lhrs_low(1)) - 3) * 0.75, "###0.00")
                    End If
                    txtD2_Entry_Hrs6.Text = lhrs_low(1) & " Hrs"

                    lhrs_low(2) = Format(CDec(lhrs_low(0)) + CDec(lhrs_low(1)), "###0.00")
                    txtD2_Entry_Hrs3.Text = lhrs_low(2) & " Hrs"

            End Select

            ' --- Sand Buff if Bottom or Cabin, which depend on the sum slot ---
            If cbxD2_Entry_Bottom.Checked Then cbxD2_Entry_Bottom_CheckedChanged(sender, e)
            If cbxD2_Entry_Cabin.Checked Then cbxD2_Entry_Cabin_CheckedChanged(sender, e)

        Else

            ' Only the clear slot and its display are emptied here.
            lhrs_low(1) = vbNullString
            txtD2_Entry_Hrs6.Text = vbNullString


        End If

        ' Same completeness check as the re-flake box: totals are computed or cleared after every
        ' change.
        If txtD2_Entry_1.Text <> vbNullString And txtD2_Entry_2.Text <> vbNullString And txtD2_Entry_3.Text <> vbNullString Then

            'if all entries have value calculate'
            D2_Entry_Totals()

        Else

            'clear'
            txtD2_Entry_Total_Lbr.Text = vbNullString
            txtD2_Entry_Total_Mat.Text = vbNullString
            swEst = False
            'turn add button Off'
            btnD2_Entry_Add.Enabled = False

        End If

        lblD2_Entry_5.Visible = False

    End Sub
    Private Sub txtD2_Entry_3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD2_Entry_3.LostFocus

        If txtD2_Entry_3.Text <> vbNullString Then

            'If invalid input just leave if entered previous if valid but new invalid entry leave previous
            'valid entered otherwise NULL'
            If Not IsDecimalNbr(txtD2_Entry_3.Text) Then

                'Validating Event will mark with error and not pass focus'

                Exit Sub

            End If

            Dim color_nbr As Integer
            ' Implicit conversion to Integer. KeyPress allows only digits, so typed text converts.
            color_nbr = txtD2_Entry_3.Text

            ' ---- Low Hrs ---
            Select Case varComplex

                Case Is = "C"

                    ' One colour costs the FIRST factor alone, and each further colour adds
                    ' ADDITIONAL, so 3 colours give FIRST + 2 × ADDITIONAL. This slot gets no
                    ' floor or taper.
                    If color_nbr = 1 Then
                        lhrs_low(5) = Format(LHRS_FACTOR_GC_C_MF_NBR_COLOR_FIRST, "###0.00")
                    Else
                        lhrs_low(5) = Format(LHRS_FACTOR_GC_C_MF_NBR_COLOR_FIRST + ((color_nbr - 1) * LHRS_FACTOR_GC_C_MF_NBR_COLOR_ADDITIONAL), "###0.00")
                    End If

                    txtD2_Entry_Hrs2.Text = lhrs_low(5) & " Hrs"

                Case Is = "N"

                    If color_nbr = 1 Then
                        lhrs_low(5) = Format(LHRS_FACTOR_GC_NC_MF_NBR_COLOR_FIRST, "###0.00")
                    Else
                        lhrs_low(5) = Format(LHRS_FACTOR_GC_NC_MF_NBR_COLOR_FIRST + ((color_nbr - 1) * LHRS_FACTOR_GC_NC_MF_NBR_COLOR_ADDITIONAL), "###0.00")
                    End If

                    txtD2_Entry_Hrs2.Text = lhrs_low(5) & " Hrs"

            End Select


        Else

            ' Only the colour slot and its display are emptied.
            lhrs_low(5) = vbNullString
            txtD2_Entry_Hrs2.Text = vbNullString


        End If

        If txtD2_Entry_1.Text <> vbNullString And txtD2_Entry_2.Text <> vbNullString And txtD2_Entry_3.Text <> vbNullString Then

            'if all entries have value calculate'
            D2_Entry_Totals()

        Else

            'clear'
            txtD2_Entry_Total_Lbr.Text = vbNullString
            txtD2_Entry_Total_Mat.Text = vbNullString
            swEst = False
            'turn add button Off'
            btnD2_Entry_Add.Enabled = False

        End If

        lblD2_Entry_5.Visible = False

    End Sub
    ''' <summary>
    ''' Sums the hour slots into total labour, derives materials at wsMCOST_FACTOR_GEL per labour
    ''' hour, and sets swEst and the Add button. Callers run it only after all three boxes hold
    ''' text.
    ''' </summary>
    Private Sub D2_Entry_Totals()
        Dim total_lhrs As Decimal
        Dim total_mat As Decimal
        total_lhrs = 0.0
        total_mat = 0.0
        ' -- Low --
        total_lhrs = CDec(lhrs_low(0)) + CDec(lhrs_low(1)) + CDec(lhrs_low(2)) + CDec(lhrs_low(5))
        ' The base adds re-flake, clear, their sum and colour hours, so re-flake and clear each
        ' count twice. For example, 2.00, 1.00, 3.00 and 0.50 give 6.50, and a checked bottom at
        ' 0.75 raises it to 7.25.
        If cbxD2_Entry_Bottom.Checked = True Then
            total_lhrs = total_lhrs + CDec(lhrs_low(3))
        End If
        If cbxD2_Entry_Cabin.Checked = True Then
            total_lhrs = total_lhrs + CDec(lhrs_low(4))
        End If

        ' -- Labor Total --
        If total_lhrs > 0 Then

            'previous function's results had unexpected affects called direct zero results'
            total_lhrs = BRound(Format(total_lhrs, "###0.00"), 10)
            ' BRound receives the two-decimal text and 10. Its result is formatted again to two
            ' decimals for display.
            txtD2_Entry_Total_Lbr.Text = Format(total_lhrs, "###0.00")
            ' --- Materials Total ---
            total_mat = total_lhrs * wsMCOST_FACTOR_GEL
            ' Material cost is the rounded labour total × wsMCOST_FACTOR_GEL, shown to two
            ' decimals. A total of 7.25 hours with factor F shows 7.25 × F.
            txtD2_Entry_Total_Mat.Text = Format(total_mat, "####0.00")

            ' --- Check Desc if Filled Add Enabled --- 
            If txtD2_Entry_1.Text <> vbNullString Then
                ' A total now exists. Add is enabled only when a description is also present;
                ' otherwise the description handler enables it later.
                swEst = True
                'Estimate Entered now if description entered enable Add button'
                If txtD2_Entry_Desc.Text <> vbNullString Then

                    btnD2_Entry_Add.Enabled = True

                End If
            Else

                swEst = False
                'turn add button Off'
                btnD2_Entry_Add.Enabled = False

            End If

        Else

            'clear'
            txtD2_Entry_Total_Lbr.Text = vbNullString
            txtD2_Entry_Total_Mat.Text = vbNullString
            swEst = False
            'turn add button Off'
            btnD2_Entry_Add.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Checking the box computes bottom hours only when the re-flake box has text, and unchecking
    ''' clears them. Either way the totals are redone or cleared, so a checkbox change updates the
    ''' totals without any box losing focus.
    ''' </summary>
    Private Sub cbxD2_Entry_Bottom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxD2_Entry_Bottom.CheckedChanged
        If cbxD2_Entry_Bottom.Checked = True Then

            If txtD2_Entry_1.Text <> vbNullString Then

                ' --- Sand Buff ---
                lhrs_low(3) = Format(((CDec(lhrs_low(0)) + CDec(lhrs_low(2))) / 5) * 0.75, "###0.00")
                If CDec(lhrs_low(3)) < 0.5 Then lhrs_low(3) = "0.50"
                txtD2_Entry_Hrs4.Text = lhrs_low(3) & " Hrs"

            End If

        Else

            'Clear Entry & Low Hour Field'
            txtD2_Entry_Hrs4.Text = vbNullString
            lhrs_low(3) = vbNullString

        End If

        If txtD2_Entry_1.Text <> vbNullString And txtD2_Entry_2.Text <> vbNullString And txtD2_Entry_3.Text <> vbNullString Then

            'if all entries have value calculate'
            D2_Entry_Totals()

        Else

            'clear'
            txtD2_Entry_Total_Lbr.Text = vbNullString
            txtD2_Entry_Total_Mat.Text = vbNullString
            swEst = False
            'turn add button Off'
            btnD2_Entry_Add.Enabled = False

        End If


    End Sub

    ''' <summary>
    ''' Only a lone "." or pasted text is refused here, because only those get through the key
    ''' filter and will not convert. e.Cancel keeps focus in the box.
    ''' </summary>
    Private Sub txtD2_Entry_1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtD2_Entry_1.Validating

        If txtD2_Entry_1.Text <> vbNullString Then

            ' --- No Entry for Text Box Clear Hour & Calculations ---
            If Not IsDecimalNbr(txtD2_Entry_1.Text) Then

                ' ---  Cancel Changes & deterine if correct ---
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Else

                ' ---  Acceptable Entry No Cancel of Changes ---
                input_error = False

            End If


        Else

            ' ---  Acceptable Entry No Cancel of Changes ---
            input_error = False

        End If

    End Sub

    Private Sub txtD2_Entry_2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtD2_Entry_2.Validating

        If txtD2_Entry_2.Text <> vbNullString Then

            ' --- No Entry for Text Box Clear Hour & Calculations ---
            If Not IsDecimalNbr(txtD2_Entry_2.Text) Then

                ' ---  Cancel Changes & deterine if correct ---
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Else

                ' ---  Acceptable Entry No Cancel of Changes ---
                input_error = False

            End If

        Else

            ' ---  Acceptable Entry No Cancel of Changes ---
            input_error = False

        End If

    End Sub

    ''' <summary>
    ''' CInt turns "0" and "00" into zero, which is refused. Any other typed value is 1 to 99.
    ''' </summary>
    Private Sub txtD2_Entry_3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtD2_Entry_3.Validating

        If txtD2_Entry_3.Text <> vbNullString Then

            ' --- Error Entering Number ---
            If Not IsNumeric(txtD2_Entry_3.Text) OrElse CInt(txtD2_Entry_3.Text) = 0 Then

                ' ---  Cancel Changes & deterine if correct ---
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must be greater than 0", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Else

                ' ---  Acceptable Entry No Cancel of Changes ---
                input_error = False

            End If

        Else

            ' --- No Entry No Cancel of Changes ---
            input_error = False

        End If

    End Sub
    Private Sub lnklblD2_Entry_Desc_38_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD2_Entry_Desc_38.LinkClicked
        intExpDesc = 38
        dlgExpDesc.ShowDialog()
    End Sub

    ''' <summary>
    ''' Mirrors the bottom checkbox for lhrs_low(4) and the cabin line, with the same re-flake guard
    ''' and the same totals step.
    ''' </summary>
    Private Sub cbxD2_Entry_Cabin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxD2_Entry_Cabin.CheckedChanged

        If cbxD2_Entry_Cabin.Checked = True Then

            If txtD2_Entry_1.Text <> vbNullString Then

                ' --- Sand Buff ---
                lhrs_low(4) = Format(((CDec(lhrs_low(0)) + CDec(lhrs_low(2))) / 5) * 0.75, "###0.00")
                If CDec(lhrs_low(4)) < 0.5 Then lhrs_low(4) = "0.50"
                txtD2_Entry_Hrs5.Text = lhrs_low(4) & " Hrs"

            End If

        Else

            'Clear Entry & Low Hour Field'
            txtD2_Entry_Hrs5.Text = vbNullString
            lhrs_low(4) = vbNullString

        End If

        If txtD2_Entry_1.Text <> vbNullString And txtD2_Entry_2.Text <> vbNullString And txtD2_Entry_3.Text <> vbNullString Then

            'if all entries have value calculate'
            D2_Entry_Totals()

        Else

            'clear'
            txtD2_Entry_Total_Lbr.Text = vbNullString
            txtD2_Entry_Total_Mat.Text = vbNullString
            swEst = False
            'turn add button Off'
            btnD2_Entry_Add.Enabled = False

        End If

    End Sub


    ''' <summary>
    ''' Same filter as the area boxes: digits, control keys and at most one decimal point.
    ''' </summary>
    Private Sub txtD2_Entry_Ovr_Hrs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtD2_Entry_Ovr_Hrs.KeyPress

        If (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar)) Or _
            (e.KeyChar = "." And txtD2_Entry_Ovr_Hrs.Text.IndexOf(".") < 0) Then

            e.Handled = False

        Else

            e.Handled = True

        End If

    End Sub


    ''' <summary>
    ''' Normalises the labour override to two decimals and fills the material override from it,
    ''' unless the user has typed a material figure of their own.
    ''' </summary>
    Private Sub txtD2_Entry_Ovr_Hrs_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD2_Entry_Ovr_Hrs.LostFocus

        If txtD2_Entry_Ovr_Hrs.Text <> vbNullString Then

            'If invalid input just leave if entered previous if valid but new invalid entry leave previous
            'valid entered otherwise NULL'
            If Not IsDecimalNbr(txtD2_Entry_Ovr_Hrs.Text) Then

                'Validating Event will mark with error and not pass focus'

                Exit Sub

            End If

            ' --- Populate Override Hrs Clear Mat ---
            txtD2_Entry_Ovr_Hrs.Text = Format(CDec(txtD2_Entry_Ovr_Hrs.Text), "###0.00")
            ' Tag holds the last auto-filled material text. Nothing with empty text, or a Tag equal to the current
            ' text, means the box was not hand-edited, so it is refilled. For example, override 4
            ' gives "4.00" and 4.00 × wsMCOST_FACTOR_GEL; if the user then types 150.00, the Tag
            ' no longer matches and a later hours change leaves 150.00.
            If (txtD2_Entry_Ovr_Mat.Tag = Nothing And txtD2_Entry_Ovr_Mat.Text = "") Or txtD2_Entry_Ovr_Mat.Tag = txtD2_Entry_Ovr_Mat.Text Then
                txtD2_Entry_Ovr_Mat.Text = Format(CDec(txtD2_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_GEL, "####0.00")
                'set flag that no update to material override, auto populated'
                txtD2_Entry_Ovr_Mat.Tag = txtD2_Entry_Ovr_Mat.Text
            End If

        Else

            'Override field no longer apply so clear ovveride mat also
            txtD2_Entry_Ovr_Mat.Text = vbNullString
            ' Emptying the labour override also empties the material override and its Tag, even
            ' when the material figure was typed by hand.
            txtD2_Entry_Ovr_Mat.Tag = Nothing

        End If

    End Sub


    ''' <summary>
    ''' Same lone-"." check as the area boxes, using the same shared input_error flag.
    ''' </summary>
    Private Sub txtD2_Entry_Ovr_Hrs_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtD2_Entry_Ovr_Hrs.Validating

        If txtD2_Entry_Ovr_Hrs.Text <> vbNullString Then

            ' --- No Entry for Text Box Clear Hour & Calculations ---
            If Not IsDecimalNbr(txtD2_Entry_Ovr_Hrs.Text) Then

                ' ---  Cancel Changes & deterine if correct ---
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Else

                ' ---  Acceptable Entry No Cancel of Changes ---
                input_error = False

            End If


        Else

            ' ---  Acceptable Entry No Cancel of Changes ---
            input_error = False

        End If

    End Sub

    ''' <summary>
    ''' Same key filter for the material override.
    ''' </summary>
    Private Sub txtD2_Entry_Ovr_Mat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtD2_Entry_Ovr_Mat.KeyPress

        If (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar)) Or _
            (e.KeyChar = "." And txtD2_Entry_Ovr_Mat.Text.IndexOf(".") < 0) Then

            e.Handled = False

        Else

            e.Handled = True

        End If


    End Sub

    ''' <summary>
    ''' Formats a typed material override, or refills it from the labour override when it has been
    ''' emptied.
    ''' </summary>
    Private Sub txtD2_Entry_Ovr_Mat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD2_Entry_Ovr_Mat.LostFocus

        ' --- Format If Populated ---
        If txtD2_Entry_Ovr_Mat.Text <> vbNullString Then

            'If invalid input just leave if entered previous if valid but new invalid entry leave previous
            'valid entered otherwise NULL'
            If Not IsDecimalNbr(txtD2_Entry_Ovr_Mat.Text) Then

                'Validating Event will mark with error and not pass focus'

                Exit Sub

            End If

            ' Formatting leaves the Tag as it was, so a hand-typed value still differs from it and
            ' survives later labour changes.
            txtD2_Entry_Ovr_Mat.Text = Format(CDec(txtD2_Entry_Ovr_Mat.Text), "####0.00")

        Else

            ' An emptied material box with a labour override present is refilled and marked as
            ' auto-filled again. Without a labour override it stays empty.
            If txtD2_Entry_Ovr_Hrs.Text <> vbNullString And input_error = False Then

                'material override cleared but hours override present, recalculate from hours'
                txtD2_Entry_Ovr_Mat.Text = Format(CDec(txtD2_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_GEL, "####0.00")
                'set flag that no update to material override, auto populated'
                txtD2_Entry_Ovr_Mat.Tag = txtD2_Entry_Ovr_Mat.Text

            End If

        End If

    End Sub

    ''' <summary>
    ''' Same lone-"." check for the material override.
    ''' </summary>
    Private Sub txtD2_Entry_Ovr_Mat_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtD2_Entry_Ovr_Mat.Validating

        If txtD2_Entry_Ovr_Mat.Text <> vbNullString Then

            ' --- No Entry for Text Box Clear Hour & Calculations ---
            If Not IsDecimalNbr(txtD2_Entry_Ovr_Mat.Text) Then

                ' ---  Cancel Changes & deterine if correct ---
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Else

                ' ---  Acceptable Entry No Cancel of Changes ---
                input_error = False

            End If

        Else

            ' --- No Entry No Cancel of Changes ---
            input_error = False

        End If
    End Sub

    ''' <summary>
    ''' Same explanation-link pattern, with topic 45.
    ''' </summary>
    Private Sub lnklblD2_Entry_Desc_45_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD2_Entry_Desc_45.LinkClicked
        intExpDesc = 45
        dlgExpDesc.ShowDialog()
    End Sub


    ''' <summary>
    ''' Same explanation-link pattern, with topic 46.
    ''' </summary>
    Private Sub lnklblD2_Entry_Desc_46_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD2_Entry_Desc_46.LinkClicked
        intExpDesc = 46
        dlgExpDesc.ShowDialog()
    End Sub
End Class
