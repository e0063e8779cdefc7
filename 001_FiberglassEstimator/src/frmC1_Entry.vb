''' <summary>
''' Estimates one single-stage painting line from square footage, color-match and location options,
''' and appends it to the shared GlobalVar estimate arrays. The square-feet LostFocus handler turns
''' the typed area into base hours and derives the bottom and cabin add-ons from them. Every input
''' handler then calls C1_Entry_Totals, which sums labor, prices material and decides whether the
''' line may be added. Add and Reset need swEst to be True and a description present. Override
''' fields get their own parsing and material auto-fill. Validating handlers raise input_error,
''' and the LostFocus handlers parse only text that is a number.
''' </summary>
Public Class frmC1_Entry

    ''' <summary>
    ''' Set only by C1_Entry_Totals, and only when a square footage is present and labor is
    ''' positive; the Add button is enabled only while this is True and the description is
    ''' non-empty.
    ''' </summary>
    Private swEst As Boolean
    ''' <summary>
    ''' Shared by all three numeric fields; whichever Validating handler ran last sets it. Each
    ''' LostFocus handler skips text that is not a number, so it never reaches CDec.
    ''' </summary>
    Private input_error As Boolean

    ''' <summary>
    ''' Formatted hour strings by slot: 0 base refinish, 1 color match, 4 hull bottom, 5 cabin.
    ''' Nothing means the option is off or the hours were not computed.
    ''' </summary>
    Private lhrs_low(5) As String

    ''' <summary>
    ''' Base hours before the 1.15 floor and the over-7 taper are applied.
    ''' </summary>
    Private lhrs_low_no_reduction As Decimal
    Private sq_ft As Decimal

    Private Sub frmC1_Entry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A one-pixel black label across the full form width serves as a divider at y=350.
        Dim line As New Label

        line.Location = New Point(0, 350)
        line.Size = New Size(Me.Width, 1)
        line.BorderStyle = BorderStyle.None
        line.BackColor = Color.Black
        line.Text = ""
        Me.Controls.Add(line)

        ' Suffixes are appended to the designer caption, e.g. " Single Stage Painting - Stripes /
        ' Very Complex"; any varComplex value other than "V" reads as Non Complex.
        If GlobalVar.cStripes = "Y" Then Me.Text = Me.Text & " - Stripes"

        If GlobalVar.varComplex = "V" Then
            Me.Text = Me.Text & " / Very Complex"
        Else
            Me.Text = Me.Text & " / Non Complex"
        End If
        Me.lblC1_Entry_Footer.Text = My.Resources.Footer_Text.ToString
        ' The counter starts at the full MaxLength, 120, because the description starts empty.
        Me.txtC1_Entry_Count.Text = Me.txtC1_Entry_Desc.MaxLength.ToString
        Me.swEst = False
        Me.input_error = False
        For j = 0 To 5
            Me.lhrs_low(j) = Nothing
        Next
    End Sub

    Private Sub txtC1_Entry_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC1_Entry_1.GotFocus
        Me.lblC1_Entry_5.Visible = True

    End Sub

    Private Sub txtC1_Entry_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtC1_Entry_1.KeyDown
        ' F5 opens dlgS1 modally and copies GlobalVar.wsAns into the field afterwards, replacing
        ' whatever was typed.
        If e.KeyValue = Keys.F5 Then
            dlgS1.ShowDialog()
            Me.txtC1_Entry_1.Text = GlobalVar.wsAns
        End If
    End Sub

    Private Sub txtC1_Entry_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtC1_Entry_1.KeyPress

        ' And binds tighter than Or, so a "." passes only when the text has no dot yet; digits and
        ' control keys such as Backspace always pass. A lone "." can still get through, and
        ' Validating catches it.
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or (e.KeyChar = ".") And (Me.txtC1_Entry_1.Text.IndexOf(".") < 0)) Then
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub

    Private Sub txtC1_Entry_Desc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtC1_Entry_Desc.KeyDown
        ' Ctrl+F1 to F4 replace the whole description with stock text and put the caret at the
        ' end; without Ctrl these keys do nothing here.
        If e.Control Then
            If e.KeyCode = System.Windows.Forms.Keys.F1 Then
                Me.txtC1_Entry_Desc.Text = "Mask, prep & refinish"
                Me.txtC1_Entry_Desc.SelectionStart = Me.txtC1_Entry_Desc.Text.Length
            ElseIf e.KeyCode = Keys.F2 Then
                Me.txtC1_Entry_Desc.Text = "Mask, prep, refinish, sand & buff"
                Me.txtC1_Entry_Desc.SelectionStart = Me.txtC1_Entry_Desc.Text.Length
            ElseIf e.KeyCode = Keys.F3 Then
                Me.txtC1_Entry_Desc.Text = "Match, mask, prep, refinish & buff"
                Me.txtC1_Entry_Desc.SelectionStart = Me.txtC1_Entry_Desc.Text.Length
            ElseIf e.KeyCode = Keys.F4 Then
                Me.txtC1_Entry_Desc.Text = "Refinish"
                Me.txtC1_Entry_Desc.SelectionStart = Me.txtC1_Entry_Desc.Text.Length
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the current line into the parallel GlobalVar arrays at index wsSub, advances wsSub,
    ''' clears the form and opens the menu. Only the low-hour fields and the F1 area are filled; the
    ''' F2 to F4 and high-hour slots are set to Nothing or "0".
    ''' </summary>
    Private Sub btnC1_Entry_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC1_Entry_Add.Click
        ' The record type matches the complexity in the form caption: "C1V" for very complex,
        ' "C1N" otherwise.
        If GlobalVar.varComplex = "V" Then
            GlobalVar.wsRecType(GlobalVar.wsSub) = "C1V"
        Else
            GlobalVar.wsRecType(GlobalVar.wsSub) = "C1N"
        End If
        GlobalVar.wsDesc(GlobalVar.wsSub) = Me.txtC1_Entry_Desc.Text
        GlobalVar.wsLbrHrsLow(GlobalVar.wsSub) = Me.txtC1_Entry_Total_Lbr.Text
        GlobalVar.wsLbrHrsHigh(GlobalVar.wsSub) = "0"
        GlobalVar.wsMatLow(GlobalVar.wsSub) = Me.txtC1_Entry_Total_Mat.Text
        GlobalVar.wsMatHigh(GlobalVar.wsSub) = "0"
        GlobalVar.wsF1SqFt(GlobalVar.wsSub) = Me.txtC1_Entry_1.Text
        ' lhrs_low(0) already includes the 1.15 floor and the taper, not lhrs_low_no_reduction.
        GlobalVar.wsF1LHrs(GlobalVar.wsSub) = Me.lhrs_low(0)
        GlobalVar.wsF1HHrs(GlobalVar.wsSub) = Nothing
        GlobalVar.wsF2SqFt(GlobalVar.wsSub) = Nothing
        GlobalVar.wsF2LHrs(GlobalVar.wsSub) = Nothing
        GlobalVar.wsF2HHrs(GlobalVar.wsSub) = Nothing
        GlobalVar.wsF3SqFt(GlobalVar.wsSub) = Nothing
        GlobalVar.wsF3LHrs(GlobalVar.wsSub) = Nothing
        GlobalVar.wsF3HHrs(GlobalVar.wsSub) = Nothing
        GlobalVar.wsF4SqFt(GlobalVar.wsSub) = Nothing
        GlobalVar.wsF4LHrs(GlobalVar.wsSub) = Nothing
        GlobalVar.wsF4HHrs(GlobalVar.wsSub) = Nothing
        ' wsOpt is a sum of flags: 1 bottom, 4 solid, 8 metallic, 16 cabin. Bottom plus metallic
        ' plus cabin gives 1+8+16 = 25. It must be reset to 0 or 1 here before the later steps add
        ' to it.
        If Me.cbxC1_Entry_Bottom.Checked = True Then
            GlobalVar.wsOpt(GlobalVar.wsSub) = 1
            GlobalVar.wsBBLHrs(GlobalVar.wsSub) = Me.lhrs_low(4)
            GlobalVar.wsBBHHrs(GlobalVar.wsSub) = Nothing
        Else
            GlobalVar.wsOpt(GlobalVar.wsSub) = 0
            GlobalVar.wsBBLHrs(GlobalVar.wsSub) = Nothing
            GlobalVar.wsBBHHrs(GlobalVar.wsSub) = Nothing
        End If
        GlobalVar.wsCCHrs(GlobalVar.wsSub) = Nothing
        ' Solid is tested first, but the two boxes uncheck each other, so at most one flag is
        ' added.
        If Me.cboxC1_Entry_Solid.Checked Then
            GlobalVar.wsOpt(GlobalVar.wsSub) += 4
            GlobalVar.wsCMHrs(GlobalVar.wsSub) = Me.lhrs_low(1)
        ElseIf Me.cboxC1_Entry_Metallic.Checked Then
            GlobalVar.wsOpt(GlobalVar.wsSub) += 8
            GlobalVar.wsCMHrs(GlobalVar.wsSub) = Me.lhrs_low(1)
        Else
            GlobalVar.wsCMHrs(GlobalVar.wsSub) = Nothing
        End If
        GlobalVar.wsSBHrs(GlobalVar.wsSub) = Nothing
        If Me.cbxC1_Entry_Cabin.Checked = True Then
            GlobalVar.wsOpt(GlobalVar.wsSub) += 16
            GlobalVar.wsICCLHrs(GlobalVar.wsSub) = Me.lhrs_low(5)
            GlobalVar.wsICCHHrs(GlobalVar.wsSub) = Nothing
        Else
            GlobalVar.wsICCLHrs(GlobalVar.wsSub) = Nothing
            GlobalVar.wsICCHHrs(GlobalVar.wsSub) = Nothing
        End If
        GlobalVar.wsLbrHrsOvr(GlobalVar.wsSub) = Me.txtC1_Entry_Ovr_Hrs.Text
        GlobalVar.wsMatOvr(GlobalVar.wsSub) = Me.txtC1_Entry_Ovr_Mat.Text
        ' Any non-empty override-hours text marks the record "O"; otherwise it is "A".
        If GlobalVar.wsLbrHrsOvr(GlobalVar.wsSub) <> "" Then
            GlobalVar.wsUseHigh(GlobalVar.wsSub) = "O"
        Else
            GlobalVar.wsUseHigh(GlobalVar.wsSub) = "A"
        End If
        FileChanged = True
        ' The next Add writes to the following slot, so this increment must come after all the
        ' writes above.
        GlobalVar.wsSub += 1

        ' Same clearing as Reset, so the form is ready for another line if it stays open.
        Me.txtC1_Entry_1.Text = ""

        Me.cboxC1_Entry_Solid.Checked = False
        Me.cboxC1_Entry_Metallic.Checked = False
        Me.cbxC1_Entry_Bottom.Checked = False
        Me.cbxC1_Entry_Cabin.Checked = False

        Me.txtC1_Entry_Hrs1.Text = ""
        Me.txtC1_Entry_Hrs2.Text = ""
        Me.txtC1_Entry_Hrs5.Text = ""
        Me.txtC1_Entry_Hrs6.Text = ""

        Me.txtC1_Entry_Total_Lbr.Text = ""
        Me.txtC1_Entry_Total_Mat.Text = ""

        Me.txtC1_Entry_Ovr_Hrs.Text = ""
        Me.txtC1_Entry_Ovr_Mat.Text = ""
        Me.txtC1_Entry_Ovr_Mat.Tag = Nothing

        Me.txtC1_Entry_Desc.Text = ""

        For j = 0 To 5
            Me.lhrs_low(j) = Nothing
        Next

        Me.lhrs_low_no_reduction = 0

        Me.swEst = False

        Me.btnC1_Entry_Add.Enabled = False
        Me.txtC1_Entry_1.Focus()
        mdiMain.SaveToolStripMenuItem.Enabled = True
        ' Save As is offered only when wsSupplement is "00"; Save is always enabled after an add.
        If GlobalVar.wsSupplement = "00" Then
            mdiMain.SaveAsToolStripMenuItem.Enabled = True
        End If
        mdiMain.SaveToolStripButton.Enabled = True

        ' Opening the menu activates another MDI child, and the Deactivate handler then closes
        ' this form.
        Dim siDW01 As New frmMenu

        siDW01.MdiParent = mdiMain
        siDW01.Show()
    End Sub

    Private Sub lnklblC1_Entry_Back_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC1_Entry_Back.LinkClicked
        Dim siC As New frmC

        siC.MdiParent = mdiMain
        siC.Show()
    End Sub

    ''' <summary>
    ''' Clearing the checkboxes fires their CheckedChanged handlers, which call C1_Entry_Totals;
    ''' with the area and options empty the totals end blank and swEst False.
    ''' </summary>
    Private Sub btnC1_Entry_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC1_Entry_Reset.Click
        Me.txtC1_Entry_1.Text = ""

        Me.cboxC1_Entry_Solid.Checked = False
        Me.cboxC1_Entry_Metallic.Checked = False
        Me.cbxC1_Entry_Bottom.Checked = False
        Me.cbxC1_Entry_Cabin.Checked = False

        Me.txtC1_Entry_Hrs1.Text = ""
        Me.txtC1_Entry_Hrs2.Text = ""
        Me.txtC1_Entry_Hrs5.Text = ""
        Me.txtC1_Entry_Hrs6.Text = ""

        Me.txtC1_Entry_Total_Lbr.Text = ""
        Me.txtC1_Entry_Total_Mat.Text = ""

        Me.txtC1_Entry_Ovr_Hrs.Text = ""
        Me.txtC1_Entry_Ovr_Mat.Text = ""
        Me.txtC1_Entry_Ovr_Mat.Tag = Nothing

        Me.txtC1_Entry_Desc.Text = ""

        For j = 0 To 5
            Me.lhrs_low(j) = Nothing
        Next

        Me.lhrs_low_no_reduction = 0

        Me.swEst = False

        Me.btnC1_Entry_Add.Enabled = False
        Me.txtC1_Entry_1.Focus()
    End Sub

    Private Sub frmC1_Entry_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' The form never survives losing activation, so unsaved entries are discarded whenever
        ' focus moves to another window or child.
        Me.Close()
    End Sub

    Private Sub lnklblC1_Entry_Menu_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC1_Entry_Menu.LinkClicked
        Dim siDW01 As New frmMenu

        siDW01.MdiParent = mdiMain
        siDW01.Show()
    End Sub

    Private Sub lnklblC1_Entry_Desc_13_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC1_Entry_Desc_13.LinkClicked
        ' The number is stored in the shared intExpDesc before dlgExpDesc opens modally.
        intExpDesc = 13
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblC1_Entry_Desc_25_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC1_Entry_Desc_25.LinkClicked
        intExpDesc = 25
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblC1_Entry_Desc_11_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC1_Entry_Desc_11.LinkClicked
        intExpDesc = 11
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblC1_Entry_Desc_15_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        intExpDesc = 15
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblC1_Entry_Desc_34_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        intExpDesc = 34
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblC1_Entry_Desc_18_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC1_Entry_Desc_18.LinkClicked
        intExpDesc = 18
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub txtC1_Entry_Desc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtC1_Entry_Desc.KeyPress
        ' Enter and the vertical bar are swallowed, so the multiline box never receives a typed
        ' line break or "|".
        If e.KeyChar = Chr(13) Or e.KeyChar = Chr(124) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtC1_Entry_Desc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC1_Entry_Desc.TextChanged
        ' Assigning Text raises TextChanged again; the second pass finds no newline and makes no
        ' further change. Pasted line breaks become spaces.
        Me.txtC1_Entry_Desc.Text = Me.txtC1_Entry_Desc.Text.Replace(Environment.NewLine, " ").Replace("|", "")
        ' Shows the characters left, e.g. 120 - 21 = 99 after "Mask, prep & refinish".
        Me.txtC1_Entry_Count.Text = Format((Me.txtC1_Entry_Desc.MaxLength - Len(Me.txtC1_Entry_Desc.Text)), "##0")
        If Me.txtC1_Entry_Desc.Text <> "" Then
            If Me.swEst = True Then
                Me.btnC1_Entry_Add.Enabled = True
            Else
                Me.btnC1_Entry_Add.Enabled = False
            End If
        Else
            Me.btnC1_Entry_Add.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Computes base hours from the area, then the bottom and cabin add-ons from those hours, then
    ''' totals. It runs on every focus loss, so changing the area also refreshes the dependent
    ''' add-ons.
    ''' </summary>
    Private Sub txtC1_Entry_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC1_Entry_1.LostFocus
        If Me.txtC1_Entry_1.Text <> "" Then
            ' A bare ".", which CDec would reject, stops parsing here whether or not Validating
            ' has flagged it yet, and the label stays visible.
            If Not IsDecimalNbr(Me.txtC1_Entry_1.Text) Then Exit Sub
            Me.sq_ft = CDec(Me.txtC1_Entry_1.Text)
            If GlobalVar.varComplex = "V" Then
                ' Below 1 sq ft the first-foot factor is scaled by the area. From 1 sq ft on, the
                ' first foot costs the FIRST factor and each further foot the ADDITIONAL factor.
                If Me.sq_ft < 1 Then
                    Me.lhrs_low(0) = Format(Me.sq_ft * GlobalVar.LHRS_FACTOR_RP_BC_VC_FIRST, "###0.00")
                Else
                    Me.lhrs_low(0) = Format(GlobalVar.LHRS_FACTOR_RP_BC_VC_FIRST + ((Me.sq_ft - 1) * GlobalVar.LHRS_FACTOR_RP_BC_VC_ADDITIONAL), "###0.00")
                End If
                ' Stores the value before the floor and taper below change it.
                Me.lhrs_low_no_reduction = Me.lhrs_low(0)
                ' Floor is 1.15 hours. Above 7 hours each extra hour counts 0.75, and above 15 it
                ' counts 0.65. E.g. 11 gives 7 + 4*0.75 = 10.00. 19 gives 7 + 4*0.65 + 6 = 15.60.
                ' At 15 both bands give 13, so the curve has no jump.
                If CDec(Me.lhrs_low(0)) < 1.15 Then
                    Me.lhrs_low(0) = "1.15"
                ElseIf CDec(Me.lhrs_low(0)) > 15 Then
                    Me.lhrs_low(0) = Format(7 + (((CDec(Me.lhrs_low(0)) - 15.0) * 0.65) + 6), "###0.00")
                ElseIf CDec(Me.lhrs_low(0)) > 7.0 Then
                    Me.lhrs_low(0) = Format(7 + ((CDec(Me.lhrs_low(0)) - 7.0) * 0.75), "###0.00")
                End If
                Me.txtC1_Entry_Hrs1.Text = Me.lhrs_low(0) & " Hrs"

            ElseIf GlobalVar.varComplex = "N" Then
                If Me.sq_ft < 1 Then
                    Me.lhrs_low(0) = Format(Me.sq_ft * GlobalVar.LHRS_FACTOR_RP_BC_NC_FIRST, "###0.00")
                Else
                    Me.lhrs_low(0) = Format(GlobalVar.LHRS_FACTOR_RP_BC_NC_FIRST + ((Me.sq_ft - 1) * GlobalVar.LHRS_FACTOR_RP_BC_NC_ADDITIONAL), "###0.00")
                End If
                Me.lhrs_low_no_reduction = Me.lhrs_low(0)
                If CDec(Me.lhrs_low(0)) < 1.15 Then
                    Me.lhrs_low(0) = "1.15"
                ElseIf CDec(Me.lhrs_low(0)) > 15 Then
                    Me.lhrs_low(0) = Format(7 + (((CDec(Me.lhrs_low(0)) - 15.0) * 0.65) + 6), "###0.00")
                ElseIf CDec(Me.lhrs_low(0)) > 7.0 Then
                    Me.lhrs_low(0) = Format(7 + ((CDec(Me.lhrs_low(0)) - 7.0) * 0.75), "###0.00")
                End If
                Me.txtC1_Entry_Hrs1.Text = Me.lhrs_low(0) & " Hrs"
            End If
            If Me.cbxC1_Entry_Bottom.Checked = True Then
                ' Add-on is a fifth of base hours times 0.75 with a 0.50 floor. E.g. 10.00 base
                ' gives 1.50, while 2.00 gives 0.30, which is raised to 0.50.
                Me.lhrs_low(4) = Format((CDec(Me.lhrs_low(0)) / 5) * 0.75, "###0.00")
                If CDec(Me.lhrs_low(4)) < 0.5 Then
                    Me.lhrs_low(4) = "0.50"
                End If
                Me.txtC1_Entry_Hrs5.Text = Me.lhrs_low(4) & " Hrs"
            End If
            If Me.cbxC1_Entry_Cabin.Checked = True Then
                Me.lhrs_low(5) = Format((CDec(Me.lhrs_low(0)) / 5) * 0.75, "###0.00")
                If CDec(Me.lhrs_low(5)) < 0.5 Then
                    Me.lhrs_low(5) = "0.50"
                End If
                Me.txtC1_Entry_Hrs6.Text = Me.lhrs_low(5) & " Hrs"
            End If
        Else
            ' An empty area drops the base and both add-ons. The color-match hours stay, because
            ' they do not depend on area.
            Me.lhrs_low(0) = Nothing
            Me.lhrs_low(4) = Nothing
            Me.lhrs_low(5) = Nothing

            Me.txtC1_Entry_Hrs1.Text = ""
            Me.txtC1_Entry_Hrs5.Text = ""
            Me.txtC1_Entry_Hrs6.Text = ""
        End If
        Call Me.C1_Entry_Totals()

        Me.lblC1_Entry_5.Visible = False
    End Sub

    ''' <summary>
    ''' Sums base, bottom and cabin hours when an area is entered, then adds the color-match
    ''' constant. It shows labor and material and sets swEst. Every input handler calls it, so it is
    ''' the single place that decides whether Add is allowed.
    ''' </summary>
    Private Sub C1_Entry_Totals()
        Dim lhrs_tot As Decimal = 0
        Dim mtl_tot As Decimal = 0
        If Me.txtC1_Entry_1.Text <> "" Then
            ' The string is converted implicitly; the callers fill lhrs_low(0) whenever the area
            ' text is non-empty, so it is not Nothing here in the usual flow.
            lhrs_tot = Me.lhrs_low(0)
            If Me.cbxC1_Entry_Bottom.Checked = True Then
                lhrs_tot += CDec(Me.lhrs_low(4))
            End If
            If Me.cbxC1_Entry_Cabin.Checked = True Then
                lhrs_tot += CDec(Me.lhrs_low(5))
            End If
        End If
        ' The factor constants are added directly rather than lhrs_low(1), so the total matches
        ' the text shown in Hrs2.
        If Me.cboxC1_Entry_Solid.Checked = True Then
            lhrs_tot += GlobalVar.LHRS_FACTOR_RP_CM_SOLID
        End If
        If Me.cboxC1_Entry_Metallic.Checked = True Then
            lhrs_tot += (GlobalVar.LHRS_FACTOR_RP_CM_METALLIC)
        End If
        If lhrs_tot > 0 Then
            ' Material is computed from this rounded labor, so the two totals stay consistent.
            lhrs_tot = BRound(Format(lhrs_tot, "###0.00"), 10)
            Me.txtC1_Entry_Total_Lbr.Text = Format(lhrs_tot, "###0.00")
            mtl_tot = lhrs_tot * GlobalVar.wsMCOST_FACTOR_PAINT
            Me.txtC1_Entry_Total_Mat.Text = Format(mtl_tot, "####0.00")
            ' Color match alone still shows totals, e.g. only Solid checked with no area, but
            ' swEst stays False and Add remains disabled.
            If Me.txtC1_Entry_1.Text <> "" Then
                Me.swEst = True
                If Me.txtC1_Entry_Desc.Text <> "" Then
                    Me.btnC1_Entry_Add.Enabled = True
                End If
            Else
                Me.swEst = False
                Me.btnC1_Entry_Add.Enabled = False
            End If
        Else
            Me.txtC1_Entry_Total_Lbr.Text = ""
            Me.txtC1_Entry_Total_Mat.Text = ""
            Me.swEst = False
            Me.btnC1_Entry_Add.Enabled = False
        End If
    End Sub

    Private Sub txtC1_Entry_1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtC1_Entry_1.Validating
        If Me.txtC1_Entry_1.Text <> "" Then
            ' The KeyPress filter admits only digits, control keys and one dot, so a bare "." is
            ' the only invalid text that needs catching. Cancelling keeps focus in the field.
            If Not IsDecimalNbr(Me.txtC1_Entry_1.Text) Then
                e.Cancel = True
                Me.input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                Me.input_error = False
            End If
        Else
            Me.input_error = False
        End If
    End Sub

    Private Sub cbxC1_Entry_Bottom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxC1_Entry_Bottom.CheckedChanged
        If cbxC1_Entry_Bottom.Checked = True Then
            ' Without an area nothing is computed yet; the area's LostFocus fills the add-on later
            ' because it checks this box.
            If Me.txtC1_Entry_1.Text <> "" Then
                Me.lhrs_low(4) = Format((CDec(Me.lhrs_low(0)) / 5) * 0.75, "###0.00")
                If CDec(Me.lhrs_low(4)) < 0.5 Then
                    Me.lhrs_low(4) = "0.50"
                End If
                Me.txtC1_Entry_Hrs5.Text = Me.lhrs_low(4) & " Hrs"
            End If
        Else
            Me.txtC1_Entry_Hrs5.Text = ""
            Me.lhrs_low(4) = Nothing
        End If
        Call C1_Entry_Totals()
    End Sub

    Private Sub lnklblC1_Entry_Desc_35_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC1_Entry_Desc_35.LinkClicked
        intExpDesc = 35
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub cboxC1_Entry_Solid_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxC1_Entry_Solid.CheckedChanged
        If cboxC1_Entry_Solid.Checked = True Then
            Me.lhrs_low(1) = Format(GlobalVar.LHRS_FACTOR_RP_CM_SOLID, "###0.00")
            Me.txtC1_Entry_Hrs2.Text = Me.lhrs_low(1) & " Hrs"
            ' Unchecking Metallic re-enters its handler. That handler sees Solid checked and
            ' leaves lhrs_low(1) alone, so the totals are recalculated twice with the same result.
            Me.cboxC1_Entry_Metallic.Checked = False
        Else
            ' Hours are cleared only when neither color box is left checked, so the programmatic
            ' uncheck from the other box does not wipe the new value.
            If Me.cboxC1_Entry_Metallic.Checked = False Then
                Me.lhrs_low(1) = Nothing
                Me.txtC1_Entry_Hrs2.Text = ""
            End If
        End If
        Call C1_Entry_Totals()
    End Sub

    Private Sub cboxC1_Entry_Metallic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxC1_Entry_Metallic.CheckedChanged
        If cboxC1_Entry_Metallic.Checked = True Then
            Me.lhrs_low(1) = Format(GlobalVar.LHRS_FACTOR_RP_CM_METALLIC, "###0.00")
            Me.txtC1_Entry_Hrs2.Text = Me.lhrs_low(1) & " Hrs"
            Me.cboxC1_Entry_Solid.Checked = False
        Else
            If Me.cboxC1_Entry_Solid.Checked = False Then
                Me.lhrs_low(1) = Nothing
                Me.txtC1_Entry_Hrs2.Text = ""
            End If
        End If
        Call C1_Entry_Totals()
    End Sub

    Private Sub lnklblC1_Entry_Desc_38_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC1_Entry_Desc_38.LinkClicked
        intExpDesc = 38
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub cbxC1_Entry_Cabin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxC1_Entry_Cabin.CheckedChanged
        If cbxC1_Entry_Cabin.Checked = True Then
            If Me.txtC1_Entry_1.Text <> "" Then
                Me.lhrs_low(5) = Format((CDec(Me.lhrs_low(0)) / 5) * 0.75, "###0.00")
                If CDec(Me.lhrs_low(5)) < 0.5 Then
                    Me.lhrs_low(5) = "0.50"
                End If
                Me.txtC1_Entry_Hrs6.Text = Me.lhrs_low(5) & " Hrs"
            End If
        Else
            Me.txtC1_Entry_Hrs6.Text = ""
            Me.lhrs_low(5) = Nothing
        End If
        Call C1_Entry_Totals()
    End Sub

    Private Sub txtC1_Entry_Ovr_Hrs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtC1_Entry_Ovr_Hrs.KeyPress
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or (e.KeyChar = ".") And (Me.txtC1_Entry_Ovr_Hrs.Text.IndexOf(".") < 0)) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtC1_Entry_Ovr_Hrs_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC1_Entry_Ovr_Hrs.LostFocus
        If Me.txtC1_Entry_Ovr_Hrs.Text <> "" Then
            If Not IsDecimalNbr(Me.txtC1_Entry_Ovr_Hrs.Text) Then Exit Sub
            Me.txtC1_Entry_Ovr_Hrs.Text = Format(CDec(Me.txtC1_Entry_Ovr_Hrs.Text), "###0.00")
            ' Tag holds the last auto-filled material text. If Tag and the field are empty, or Tag still equals
            ' the field, the user has not typed their own amount, so it is recalculated as hours times
            ' the paint cost factor. A typed amount is kept.
            If (Me.txtC1_Entry_Ovr_Mat.Tag = Nothing And Me.txtC1_Entry_Ovr_Mat.Text = "") Or Me.txtC1_Entry_Ovr_Mat.Tag = Me.txtC1_Entry_Ovr_Mat.Text Then
                Me.txtC1_Entry_Ovr_Mat.Text = Format(CDec(Me.txtC1_Entry_Ovr_Hrs.Text) * GlobalVar.wsMCOST_FACTOR_PAINT, "####0.00")
                Me.txtC1_Entry_Ovr_Mat.Tag = Me.txtC1_Entry_Ovr_Mat.Text
            End If
        Else
            ' Clearing the hours override also clears the material override and forgets the
            ' auto-fill marker.
            Me.txtC1_Entry_Ovr_Mat.Text = ""
            Me.txtC1_Entry_Ovr_Mat.Tag = Nothing
        End If
    End Sub


    Private Sub txtC1_Entry_Ovr_Hrs_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtC1_Entry_Ovr_Hrs.Validating
        If Me.txtC1_Entry_Ovr_Hrs.Text <> "" Then
            If Not IsDecimalNbr(Me.txtC1_Entry_Ovr_Hrs.Text) Then
                e.Cancel = True
                Me.input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                Me.input_error = False
            End If
        Else
            Me.input_error = False
        End If
    End Sub

    Private Sub txtC1_Entry_Ovr_Mat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtC1_Entry_Ovr_Mat.KeyPress
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or (e.KeyChar = ".") And (Me.txtC1_Entry_Ovr_Mat.Text.IndexOf(".") < 0)) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtC1_Entry_Ovr_Mat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC1_Entry_Ovr_Mat.LostFocus
        If Me.txtC1_Entry_Ovr_Mat.Text <> "" Then
            If Not IsDecimalNbr(Me.txtC1_Entry_Ovr_Mat.Text) Then Exit Sub
            Me.txtC1_Entry_Ovr_Mat.Text = Format(CDec(Me.txtC1_Entry_Ovr_Mat.Text), "####0.00")
        Else
            ' An emptied material override is refilled from the hours override, e.g. 2.50 hours
            ' gives 2.50 * wsMCOST_FACTOR_PAINT, and the result is marked as auto-filled again.
            If Me.txtC1_Entry_Ovr_Hrs.Text <> "" Then
                If Not Me.input_error Then
                    Me.txtC1_Entry_Ovr_Mat.Text = Format(CDec(Me.txtC1_Entry_Ovr_Hrs.Text) * GlobalVar.wsMCOST_FACTOR_PAINT, "####0.00")
                    Me.txtC1_Entry_Ovr_Mat.Tag = Me.txtC1_Entry_Ovr_Mat.Text
                End If
            End If
        End If
    End Sub

    Private Sub txtC1_Entry_Ovr_Mat_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtC1_Entry_Ovr_Mat.Validating
        If Me.txtC1_Entry_Ovr_Mat.Text <> "" Then
            ' Same single-dot check as the other numeric fields, sharing the same input_error
            ' flag.
            If Not IsDecimalNbr(Me.txtC1_Entry_Ovr_Mat.Text) Then
                e.Cancel = True
                Me.input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                Me.input_error = False
            End If
        Else
            Me.input_error = False
        End If
    End Sub

End Class
