Public Class frmE1_Entry
    ''' <summary>
    ''' Set True by E1_Entry_Totals once a positive labour figure exists for a non-empty square-feet
    ''' entry. The description TextChanged handler reads it to decide whether ADD may be enabled.
    ''' Load, Reset and ADD all clear it.
    ''' </summary>
    Dim swEst As Boolean
    ''' <summary>
    ''' Shared by all three numeric boxes and holds the result of whichever Validating handler ran
    ''' last. While it is True, each LostFocus handler returns before parsing, so a lone "." is
    ''' never converted to a number.
    ''' </summary>
    Dim input_error As Boolean
    ''' <summary>
    ''' A one-element array holding the computed hours as a two-decimal string, or Nothing when the
    ''' square-feet box is empty. E1_Entry_Totals reads it, and ADD copies it into wsF1LHrs.
    ''' </summary>
    Dim lhrs_low(0) As String
    Dim sq_ft As Decimal

    ''' <summary>
    ''' Runs once when the form opens. It adds a divider, loads the footer text and puts the
    ''' per-line state back to its empty starting values.
    ''' </summary>
    Private Sub frmE1_Entry_Load(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles Me.Load

        ' A one-pixel-high black label as wide as the form serves as a horizontal rule at y 350.
        ' No field refers to it after it is added.
        Dim iLine As New Label

        iLine.Location = New Point(0, 350)
        iLine.Size = New Size(Me.Width, 1)
        iLine.BorderStyle = BorderStyle.None
        iLine.BackColor = Color.Black
        iLine.Text = ""

        Me.Controls.Add(iLine)

        lblE1_Entry_Footer.Text = My.Resources.Footer_Text.ToString
        ' The description box starts empty, so the remaining-character counter starts at the full
        ' MaxLength of 120.
        txtE1_Entry_Count.Text = txtE1_Entry_Desc.MaxLength.ToString
        swEst = False
        input_error = False
        lhrs_low(0) = Nothing
    End Sub
    Private Sub txtE1_Entry_1_GotFocus(ByVal sender As Object, _
                              ByVal e As System.EventArgs) Handles txtE1_Entry_1.GotFocus
        ' Shows the F5 hint only while the square-feet box has focus. The end of its LostFocus
        ' handler hides it again.
        lblE1_Entry_5.Visible = True
    End Sub

    Private Sub txtE1_Entry_1_KeyDown(ByVal sender As Object, _
                             ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtE1_Entry_1.KeyDown
        ' F5 opens dlgS1, as the hint label and tooltip say. The dialog is modal. When it
        ' closes, wsAns is copied into the box as it stands and does not pass through the KeyPress
        ' filter.
        If e.KeyValue = Keys.F5 Then
            dlgS1.ShowDialog()
            txtE1_Entry_1.Text = wsAns
        End If
    End Sub

    Private Sub txtE1_Entry_1_KeyPress(ByVal sender As Object, _
                              ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtE1_Entry_1.KeyPress
        ' Allows digits, control keys such as Backspace, and one decimal point. A second "." is
        ' dropped because IndexOf already finds one. For example, typing "1..5" leaves "1.5".
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or
            (e.KeyChar = "." And txtE1_Entry_1.Text.IndexOf(".") < 0) Then

            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub btnE1_Entry_Add_Click(ByVal sender As System.Object, _
                                          ByVal e As System.EventArgs) Handles btnE1_Entry_Add.Click

        ' Writes this line into slot wsSub of the shared estimate arrays. The high columns are
        ' "0", and every unused F2-F4, option and hours field is reset, so a reused slot keeps no
        ' earlier values.
        wsRecType(wsSub) = "E1N"
        wsDesc(wsSub) = txtE1_Entry_Desc.Text
        wsLbrHrsLow(wsSub) = txtE1_Entry_Total_Lbr.Text
        wsLbrHrsHigh(wsSub) = "0"
        wsMatLow(wsSub) = txtE1_Entry_Total_Mat.Text
        wsMatHigh(wsSub) = "0"
        wsF1SqFt(wsSub) = txtE1_Entry_1.Text
        ' Stores the hours after the 0.25 minimum from LostFocus, not the total shown after
        ' BRound.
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
        wsLbrHrsOvr(wsSub) = txtE1_Entry_Ovr_Hrs.Text
        wsMatOvr(wsSub) = txtE1_Entry_Ovr_Mat.Text
        ' "O" marks an hours override. A material override on its own still records "A".
        If wsLbrHrsOvr(wsSub) <> "" Then
            wsUseHigh(wsSub) = "O"
        Else
            wsUseHigh(wsSub) = "A"
        End If
        FileChanged = True
        ' The slot is advanced only after every array at the old index has been written.
        wsSub = wsSub + 1
        ' The same clearing as Reset, so the form is ready for the next line with ADD disabled.
        txtE1_Entry_1.Text = ""
        txtE1_Entry_Hrs1.Text = ""
        txtE1_Entry_Total_Lbr.Text = ""
        txtE1_Entry_Total_Mat.Text = ""
        txtE1_Entry_Ovr_Hrs.Text = ""
        txtE1_Entry_Ovr_Mat.Text = ""
        txtE1_Entry_Ovr_Mat.Tag = Nothing
        txtE1_Entry_Desc.Text = ""
        lhrs_low(0) = Nothing
        swEst = False
        btnE1_Entry_Add.Enabled = False
        txtE1_Entry_1.Focus()
        mdiMain.SaveToolStripMenuItem.Enabled = True
        ' Save As is enabled only when wsSupplement is "00", while Save is always enabled after an
        ' add.
        If wsSupplement = "00" Then
            mdiMain.SaveAsToolStripMenuItem.Enabled = True
        End If
        mdiMain.SaveToolStripButton.Enabled = True

        ' Opens a new menu form as an MDI child. Once activation moves to it, the Deactivate
        ' handler closes this form.
        Dim obj_menu As New frmMenu
        obj_menu.MdiParent = mdiMain
        obj_menu.Show()
    End Sub

    Private Sub lnklblE1_Entry_Back_LinkClicked(ByVal sender As System.Object, _
                              ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
                              Handles lnklblE1_Entry_Back.LinkClicked

        Dim obj_menu As New frmMenu
        obj_menu.MdiParent = mdiMain
        obj_menu.Show()
    End Sub

    Private Sub btnE1_Entry_Reset_Click(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) Handles btnE1_Entry_Reset.Click

        ' Clears the inputs and state without touching the estimate arrays. Clearing the
        ' description also resets the counter through TextChanged.
        txtE1_Entry_1.Text = ""
        txtE1_Entry_Hrs1.Text = ""
        txtE1_Entry_Total_Lbr.Text = ""
        txtE1_Entry_Total_Mat.Text = ""
        txtE1_Entry_Ovr_Hrs.Text = ""
        txtE1_Entry_Ovr_Mat.Text = ""
        txtE1_Entry_Ovr_Mat.Tag = Nothing
        txtE1_Entry_Desc.Text = ""
        lhrs_low(0) = Nothing
        swEst = False
        btnE1_Entry_Add.Enabled = False
        txtE1_Entry_1.Focus()
    End Sub

    Private Sub frmE1_Entry_Deactivate(ByVal sender As Object, _
                              ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' Any loss of activation closes the form, and figures not yet added are discarded.
        Me.Close()
    End Sub

    Private Sub lnklblE1_Entry_Menu_LinkClicked(ByVal sender As System.Object, _
                                                ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
                                                Handles lnklblE1_Entry_Menu.LinkClicked
        Dim objMenu As New frmMenu
        objMenu.MdiParent = mdiMain
        objMenu.Show()
    End Sub

    Private Sub lnklblE1_Entry_Desc_40_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblE1_Entry_Desc_40.LinkClicked
        ' intExpDesc tells dlgExpDesc which explanation to show. Each link sets its own number
        ' before opening the dialog.
        intExpDesc = 40
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblE1_Entry_Desc_41_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblE1_Entry_Desc_41.LinkClicked
        intExpDesc = 41
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblE1_Entry_Desc_42_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblE1_Entry_Desc_42.LinkClicked
        intExpDesc = 42
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub txtE1_Entry_Desc_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtE1_Entry_Desc.KeyPress
        ' Enter and character 124 are swallowed, so typed text cannot hold either.
        If e.KeyChar = Chr(Keys.Return) Or e.KeyChar = Chr(124) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtE1_Entry_Desc_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtE1_Entry_Desc.TextChanged
        ' Pasted line breaks become spaces. Assigning Text raises TextChanged again, and that
        ' second pass finds no line break and only recounts. For example, 30 characters leaves the
        ' counter at 90.
        txtE1_Entry_Desc.Text = txtE1_Entry_Desc.Text.Replace(Environment.NewLine, " ").Replace("|", "")
        txtE1_Entry_Count.Text = Format(txtE1_Entry_Desc.MaxLength - Len(txtE1_Entry_Desc.Text), "##0")
        If txtE1_Entry_Desc.Text <> "" Then
            If swEst Then
                btnE1_Entry_Add.Enabled = True
            Else
                btnE1_Entry_Add.Enabled = False
            End If
        Else
            btnE1_Entry_Add.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Works out the hours for the entered square feet, using LHRS_FACTOR_VS_FIRST for the first
    ''' square foot and LHRS_FACTOR_VS_ADDITIONAL for each one after it. It then refreshes the
    ''' totals. On invalid input it exits before the totals are refreshed or the hint is hidden.
    ''' </summary>
    Private Sub txtE1_Entry_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtE1_Entry_1.LostFocus
        If txtE1_Entry_1.Text <> "" Then
            If Not IsDecimalNbr(txtE1_Entry_1.Text) Then
                Exit Sub
            Else
                sq_ft = txtE1_Entry_1.Text
                If sq_ft < 1 Then
                    ' Below one square foot the first-foot factor is scaled down. For example, 0.5
                    ' gives half of LHRS_FACTOR_VS_FIRST, and 3.5 gives the first factor plus 2.5
                    ' times the additional factor.
                    lhrs_low(0) = Format(sq_ft * LHRS_FACTOR_VS_FIRST, "###0.00")
                Else
                    lhrs_low(0) = Format(LHRS_FACTOR_VS_FIRST + ((sq_ft - 1) * LHRS_FACTOR_VS_ADDITIONAL), "###0.00")
                End If
                ' Enforces a 0.25-hour minimum. An entry of "0" gives 0 × factor = 0.00, which
                ' becomes "0.25".
                If CDec(lhrs_low(0)) < 0.25 Then
                    lhrs_low(0) = "0.25"
                End If
                txtE1_Entry_Hrs1.Text = lhrs_low(0) + " Hrs"
            End If
        Else
            lhrs_low(0) = Nothing
            txtE1_Entry_Hrs1.Text = ""
        End If
        E1_Entry_Totals()
        lblE1_Entry_5.Visible = False
    End Sub

    ''' <summary>
    ''' Turns lhrs_low(0) into the labour and material totals and sets swEst. Only the square-feet
    ''' LostFocus calls it. Because of the 0.25 floor, any non-empty entry takes the positive
    ''' branch.
    ''' </summary>
    Private Sub E1_Entry_Totals()
        Dim wsE1_Entry_Total_Lhrs As Decimal = 0
        Dim wsE1_Entry_Total_Cost As Decimal = 0
        If txtE1_Entry_1.Text <> "" Then
            wsE1_Entry_Total_Lhrs = lhrs_low(0)
        End If
        If wsE1_Entry_Total_Lhrs > 0 Then
            wsE1_Entry_Total_Lhrs = BRound(Format(wsE1_Entry_Total_Lhrs, "###0.00"), 10)
            txtE1_Entry_Total_Lbr.Text = Format(wsE1_Entry_Total_Lhrs, "###0.00")
            ' Material cost is the rounded hours times wsMCOST_FACTOR_STRIPES. For example, 2.00
            ' hours gives twice the factor, shown with two decimals.
            wsE1_Entry_Total_Cost = wsE1_Entry_Total_Lhrs * wsMCOST_FACTOR_STRIPES
            txtE1_Entry_Total_Mat.Text = Format(wsE1_Entry_Total_Cost, "####0.00")
            If txtE1_Entry_1.Text <> "" Then
                swEst = True
                If txtE1_Entry_Desc.Text <> "" Then
                    btnE1_Entry_Add.Enabled = True
                End If
            Else
                swEst = False
                btnE1_Entry_Add.Enabled = False
            End If
        Else
            txtE1_Entry_Total_Lbr.Text = ""
            txtE1_Entry_Total_Mat.Text = ""
            swEst = False
            btnE1_Entry_Add.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A lone "." is rejected, and so is any other non-numeric text, such as pasted text that
    ''' bypasses the KeyPress filter. Cancelling keeps focus in the box, and LostFocus skips
    ''' parsing such text.
    ''' </summary>
    Private Sub txtE1_Entry_1_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtE1_Entry_1.Validating

        If txtE1_Entry_1.Text <> "" Then
            If Not IsDecimalNbr(txtE1_Entry_1.Text) Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub

    Private Sub txtE1_Entry_Ovr_Hrs_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtE1_Entry_Ovr_Hrs.KeyPress
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or
            (e.KeyChar = "." And txtE1_Entry_Ovr_Hrs.Text.IndexOf(".") < 0) Then

            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Normalises the hours override to two decimals and keeps the material override in step with
    ''' it. Clearing the hours clears both the material override and its Tag.
    ''' </summary>
    Private Sub txtE1_Entry_Ovr_Hrs_LostFocus(sender As Object, e As System.EventArgs) Handles txtE1_Entry_Ovr_Hrs.LostFocus
        If txtE1_Entry_Ovr_Hrs.Text <> "" Then
            If Not IsDecimalNbr(txtE1_Entry_Ovr_Hrs.Text) Then
                Exit Sub
            Else
                txtE1_Entry_Ovr_Hrs.Text = Format(CDec(txtE1_Entry_Ovr_Hrs.Text), "###0.00")
                ' Tag holds the material figure last filled in automatically. If Text still equals
                ' Tag, or both are empty, the figure is recomputed. Once the user types a different
                ' figure, for example 30.00 over an automatic 25.00, later hours changes leave it
                ' alone.
                If (txtE1_Entry_Ovr_Mat.Tag = Nothing And txtE1_Entry_Ovr_Mat.Text = "") Or txtE1_Entry_Ovr_Mat.Tag = txtE1_Entry_Ovr_Mat.Text Then
                    txtE1_Entry_Ovr_Mat.Text = Format(CDec(txtE1_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_STRIPES, "####0.00")
                    txtE1_Entry_Ovr_Mat.Tag = txtE1_Entry_Ovr_Mat.Text
                End If
            End If
        Else
            txtE1_Entry_Ovr_Mat.Text = ""
            txtE1_Entry_Ovr_Mat.Tag = Nothing
        End If
    End Sub

    Private Sub txtE1_Entry_Ovr_Hrs_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtE1_Entry_Ovr_Hrs.Validating
        If txtE1_Entry_Ovr_Hrs.Text <> "" Then
            If Not IsDecimalNbr(txtE1_Entry_Ovr_Hrs.Text) Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub

    Private Sub txtE1_Entry_Ovr_Mat_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtE1_Entry_Ovr_Mat.KeyPress
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or
            (e.KeyChar = "." And txtE1_Entry_Ovr_Mat.Text.IndexOf(".") < 0) Then

            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Normalises the material override to two decimals. If it is emptied while hours remain, it is
    ''' refilled from the hours and Tag is reset, so it tracks the hours again.
    ''' </summary>
    Private Sub txtE1_Entry_Ovr_Mat_LostFocus(sender As Object, e As System.EventArgs) Handles txtE1_Entry_Ovr_Mat.LostFocus
        If txtE1_Entry_Ovr_Mat.Text <> "" Then
            If Not IsDecimalNbr(txtE1_Entry_Ovr_Mat.Text) Then
                Exit Sub
            Else
                txtE1_Entry_Ovr_Mat.Text = Format(CDec(txtE1_Entry_Ovr_Mat.Text), "####0.00")
            End If
        Else
            If txtE1_Entry_Ovr_Hrs.Text <> "" And input_error = False Then
                txtE1_Entry_Ovr_Mat.Text = Format(CDec(txtE1_Entry_Ovr_Hrs.Text) * wsMCOST_FACTOR_STRIPES, "####0.00")
                txtE1_Entry_Ovr_Mat.Tag = txtE1_Entry_Ovr_Mat.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same lone-"." check as the other numeric boxes, and it updates the same shared input_error
    ''' flag.
    ''' </summary>
    Private Sub txtE1_Entry_Ovr_Mat_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtE1_Entry_Ovr_Mat.Validating
        If txtE1_Entry_Ovr_Mat.Text <> "" Then
            If Not IsDecimalNbr(txtE1_Entry_Ovr_Mat.Text) Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub
End Class
