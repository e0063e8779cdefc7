''' <summary>
''' Edits the material cost factors, the two tax rates, the labor rates and three display flags,
''' filling the boxes either from the open estimate's ws globals or, when NewEstimate is True, from
''' My.Settings. Each numeric box has a KeyPress filter that lets through only digits, control keys
''' and one decimal point. It also has a Validating handler that rejects empty or lone-dot text and
''' rewrites the value in a fixed format. Submit writes the boxes to My.Settings only for a new
''' estimate, always copies them into the ws globals, and opens frmMenu. Showing that menu
''' deactivates this form, and the Deactivate handler then closes it, first raising form_closing so
''' the Validating handlers stand aside.
''' </summary>
Public Class frmU1_Entry
    ''' <summary>
    ''' Set to True only by the Deactivate handler, just before Close. Every Validating handler
    ''' returns at once while it is True, so a box left empty or holding a lone dot cannot cancel
    ''' the close. It is never set back to False.
    ''' </summary>
    Dim form_closing As Boolean = False
    Dim ans As DialogResult

    ''' <summary>
    ''' Closes the form whenever it loses activation, and that is how it leaves after Submit or the
    ''' back link. Both of them show a new frmMenu inside mdiMain, and that child taking activation
    ''' raises this event.
    ''' </summary>
    Private Sub frmU1_Entry_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' Must come before Close. Closing validates the focused box, and a Validating handler that
        ' set e.Cancel would stop the form from closing.
        form_closing = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Chooses the data source by NewEstimate. An open saved estimate shows its own ws values, and
    ''' a new estimate shows the stored defaults from My.Settings.
    ''' </summary>
    Private Sub frmU1_Entry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If NewEstimate = False Then
            ' The Default Values button writes into My.Settings, the store used to fill new
            ' estimates, so it is switched off while a saved estimate is shown.
            btnU1_Default.Enabled = False
            txtU1_Entry_1.Text = wsMCOST_FACTOR_REPAIR
            txtU1_Entry_2.Text = wsMCOST_FACTOR_PAINT
            txtU1_Entry_3.Text = wsMCOST_FACTOR_GEL
            txtU1_Entry_4.Text = wsMCOST_FACTOR_SAND_BUFF
            txtU1_Entry_12.Text = wsMCOST_FACTOR_BOTTOM_PAINT
            txtU1_Entry_5.Text = wsSALES_TAX_RATE
            txtU1_Entry_6.Text = wsLABOR_TAX_RATE
            txtU1_Entry_8.Text = wsHARDWARE_LABOR
            txtU1_Entry_9.Text = wsFIBERGLASS_LABOR
            txtU1_Entry_13.Text = wsMCOST_FACTOR_STRIPES
            txtU1_Entry_10.Text = wsPAINTING_LABOR
            txtU1_Entry_11.Text = wsGEL_COAT_LABOR
        Else
            ' Same twelve boxes as the branch above, filled from the persisted settings that
            ' Submit saves for new estimates.
            txtU1_Entry_1.Text = My.Settings.MCOST_FACTOR_REPAIR
            txtU1_Entry_2.Text = My.Settings.MCOST_FACTOR_PAINT
            txtU1_Entry_3.Text = My.Settings.MCOST_FACTOR_GEL
            txtU1_Entry_4.Text = My.Settings.MCOST_FACTOR_SAND_BUFF
            txtU1_Entry_12.Text = My.Settings.MCOST_FACTOR_BOTTOM_PAINT
            txtU1_Entry_5.Text = My.Settings.SALES_TAX_RATE
            txtU1_Entry_6.Text = My.Settings.LABOR_TAX_RATE
            txtU1_Entry_8.Text = My.Settings.HARDWARE_LABOR
            txtU1_Entry_9.Text = My.Settings.FIBERGLASS_LABOR
            txtU1_Entry_13.Text = My.Settings.MCOST_FACTOR_STRIPES
            txtU1_Entry_10.Text = My.Settings.PAINTING_LABOR
            txtU1_Entry_11.Text = My.Settings.GEL_COAT_LABOR
        End If
        ' The two display check boxes always come from My.Settings. The deductible flag comes from
        ' wsDEDUCTIBLE for an open saved estimate, the value Submit copies it into.
        If NewEstimate = False Then
            cbxU1_Entry_Deductible.Checked = wsDEDUCTIBLE
        Else
            cbxU1_Entry_Deductible.Checked = My.Settings.DEDUCTIBLE
        End If
        chkbxU1_Entry_Show_Labor_Rate.Checked = My.Settings.SHOW_LABOR_RATE
        chkbxU1_Entry_Tax_Materials.Checked = My.Settings.TAX_MATERIALS
    End Sub

    ''' <summary>
    ''' Keystroke filter repeated for every numeric box. A key is accepted when it is a digit, a
    ''' control character such as Backspace, or a '.' while the box has no '.' yet, and setting
    ''' e.Handled to True drops it. Example: with '12' typed, '.' is accepted; with '12.5', a second
    ''' '.' is dropped, as is any letter or '-', so a minus sign cannot be typed.
    ''' </summary>
    Private Sub txtU1_Entry_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU1_Entry_1.KeyPress
        If Not (Char.IsDigit(e.KeyChar)) And Not (Char.IsControl(e.KeyChar)) _
            And Not ((e.KeyChar = ".") And txtU1_Entry_1.Text.IndexOf(".") < 0) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Same filter as txtU1_Entry_1, for the box Submit maps to MCOST_FACTOR_PAINT.
    ''' </summary>
    Private Sub txtU1_Entry_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU1_Entry_2.KeyPress
        If Not (Char.IsDigit(e.KeyChar)) And Not (Char.IsControl(e.KeyChar)) _
            And Not ((e.KeyChar = ".") And txtU1_Entry_2.Text.IndexOf(".") < 0) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Same filter, for the box Submit maps to MCOST_FACTOR_GEL.
    ''' </summary>
    Private Sub txtU1_Entry_3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU1_Entry_3.KeyPress
        If Not (Char.IsDigit(e.KeyChar)) And Not (Char.IsControl(e.KeyChar)) _
            And Not ((e.KeyChar = ".") And txtU1_Entry_3.Text.IndexOf(".") < 0) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the box and is skipped entirely while form_closing is set. Empty text,
    ''' a lone '.' or text that is not a number sets e.Cancel, which keeps focus in the box, and shows a message. Anything
    ''' else is parsed with CDec and rewritten with at least one integer digit and exactly two
    ''' decimals.
    ''' </summary>
    Private Sub txtU1_Entry_1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtU1_Entry_1.Validating
        'if user clicked x on form close validating should NOT run
        If form_closing Then Return
        If txtU1_Entry_1.Text <> "" Then
            If Not IsDecimalNbr(txtU1_Entry_1.Text) Then
                e.Cancel = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                ' Worked examples of the '###0.00' pattern: '7' becomes '7.00', '.5' becomes
                ' '0.50' because the 0 before the point forces an integer digit, and '3.456' is
                ' rounded to '3.46'.
                txtU1_Entry_1.Text = Format(CDec(txtU1_Entry_1.Text), "###0.00")
            End If
        Else
            e.Cancel = True
            MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        ' Hides the 'Cost Settings have been updated.' notice whenever this box is validated
        ' again, whether or not the entry passed. The notice therefore stands only from a Submit
        ' until the next edit.
        lblU1_Entry_4.Visible = False
    End Sub

    ''' <summary>
    ''' Same checks and two-decimal format as txtU1_Entry_1_Validating, for the MCOST_FACTOR_PAINT
    ''' box.
    ''' </summary>
    Private Sub txtU1_Entry_2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtU1_Entry_2.Validating
        'if user clicked x on form close validating should NOT run
        If form_closing Then Return
        If txtU1_Entry_2.Text <> "" Then
            If Not IsDecimalNbr(txtU1_Entry_2.Text) Then
                e.Cancel = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                txtU1_Entry_2.Text = Format(CDec(txtU1_Entry_2.Text), "###0.00")
            End If
        Else
            e.Cancel = True
            MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        lblU1_Entry_4.Visible = False
    End Sub

    ''' <summary>
    ''' Same checks and format, for the MCOST_FACTOR_GEL box.
    ''' </summary>
    Private Sub txtU1_Entry_3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtU1_Entry_3.Validating
        'if user clicked x on form close validating should NOT run
        If form_closing Then Return
        If txtU1_Entry_3.Text <> "" Then
            If Not IsDecimalNbr(txtU1_Entry_3.Text) Then
                e.Cancel = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                txtU1_Entry_3.Text = Format(CDec(txtU1_Entry_3.Text), "###0.00")
            End If
        Else
            e.Cancel = True
            MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        lblU1_Entry_4.Visible = False
    End Sub

    ''' <summary>
    ''' Turns the text of each box into a Decimal with CDec and stores it in up to two places. The
    ''' persisted My.Settings defaults change only for a new estimate, while the three check box
    ''' flags are saved in either case. The ws globals used by the open estimate are always
    ''' replaced.
    ''' </summary>
    Private Sub btnU1_Entry_Submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnU1_Entry_Submit.Click

        If NewEstimate = True Then
            ' Each box normally holds text already rewritten by its Validating handler, for
            ' example '14.00', which CDec turns back into a Decimal.
            My.Settings.MCOST_FACTOR_SAND_BUFF = CDec(txtU1_Entry_4.Text)
            My.Settings.MCOST_FACTOR_REPAIR = CDec(txtU1_Entry_1.Text)
            My.Settings.MCOST_FACTOR_PAINT = CDec(txtU1_Entry_2.Text)
            My.Settings.MCOST_FACTOR_GEL = CDec(txtU1_Entry_3.Text)
            My.Settings.MCOST_FACTOR_BOTTOM_PAINT = CDec(txtU1_Entry_12.Text)
            My.Settings.SALES_TAX_RATE = CDec(txtU1_Entry_5.Text)
            My.Settings.LABOR_TAX_RATE = CDec(txtU1_Entry_6.Text)
            My.Settings.HARDWARE_LABOR = CDec(txtU1_Entry_8.Text)
            My.Settings.FIBERGLASS_LABOR = CDec(txtU1_Entry_9.Text)
            My.Settings.MCOST_FACTOR_STRIPES = CDec(txtU1_Entry_13.Text)
            My.Settings.PAINTING_LABOR = CDec(txtU1_Entry_10.Text)
            My.Settings.GEL_COAT_LABOR = CDec(txtU1_Entry_11.Text)
        End If
        My.Settings.DEDUCTIBLE = cbxU1_Entry_Deductible.Checked
        My.Settings.SHOW_LABOR_RATE = chkbxU1_Entry_Show_Labor_Rate.Checked
        My.Settings.TAX_MATERIALS = chkbxU1_Entry_Tax_Materials.Checked
        ' Persists everything assigned to My.Settings so far, including the six factors the
        ' Default Values button set earlier while the form was open.
        My.Settings.Save()

        ' Done in both modes. Editing a saved estimate therefore changes only that estimate's
        ' values and leaves the stored defaults as they were.
        wsMCOST_FACTOR_REPAIR = CDec(txtU1_Entry_1.Text)
        wsMCOST_FACTOR_PAINT = CDec(txtU1_Entry_2.Text)
        wsMCOST_FACTOR_GEL = CDec(txtU1_Entry_3.Text)
        wsMCOST_FACTOR_SAND_BUFF = CDec(txtU1_Entry_4.Text)
        wsMCOST_FACTOR_BOTTOM_PAINT = CDec(txtU1_Entry_12.Text)
        wsMCOST_FACTOR_STRIPES = CDec(txtU1_Entry_13.Text)
        wsSALES_TAX_RATE = CDec(txtU1_Entry_5.Text)
        wsLABOR_TAX_RATE = CDec(txtU1_Entry_6.Text)
        wsPAINTING_LABOR = CDec(txtU1_Entry_10.Text)
        wsFIBERGLASS_LABOR = CDec(txtU1_Entry_9.Text)
        wsHARDWARE_LABOR = CDec(txtU1_Entry_8.Text)
        wsGEL_COAT_LABOR = CDec(txtU1_Entry_11.Text)
        ' Of the three flags, only the deductible one is copied into a ws global; the
        ' show-labor-rate and tax-materials flags are set only in My.Settings here.
        wsDEDUCTIBLE = cbxU1_Entry_Deductible.Checked
        ' Marks the open estimate as modified for any code that reads FileChanged.
        FileChanged = True
        ' The notice stays visible until the next Validating handler hides it or the form closes
        ' on deactivation.
        lblU1_Entry_4.Visible = True
        ' A new menu instance is created each time. Showing it moves activation away, and
        ' frmU1_Entry_Deactivate then closes this form.
        Dim frm As New frmMenu
        frm.MdiParent = mdiMain
        frm.Show()
    End Sub

    ''' <summary>
    ''' The link has CausesValidation set to False in the designer, so clicking it does not validate
    ''' the focused box. The form then closes through Deactivate once the menu appears, and
    ''' form_closing suppresses the checks there.
    ''' </summary>
    Private Sub lnklblU1_Entry_Back_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblU1_Entry_Back.LinkClicked
        Dim frm As New frmMenu
        frm.MdiParent = mdiMain
        frm.Show()
    End Sub

    ''' <summary>
    ''' Resets only the six material cost factors, not the tax or labor rates. They are written to
    ''' My.Settings first and then read back into the boxes, but they are kept on disk only if
    ''' Submit later calls Save.
    ''' </summary>
    Private Sub btnU1_Default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnU1_Default.Click
        My.Settings.MCOST_FACTOR_SAND_BUFF = CDec("12.00")
        My.Settings.MCOST_FACTOR_REPAIR = CDec("14.00")
        My.Settings.MCOST_FACTOR_PAINT = CDec("23.00")
        My.Settings.MCOST_FACTOR_GEL = CDec("19.00")
        My.Settings.MCOST_FACTOR_BOTTOM_PAINT = CDec("25.00")
        My.Settings.MCOST_FACTOR_STRIPES = CDec("30.00")

        ' These boxes are filled directly, so their Validating handlers do not run until the user
        ' visits them.
        txtU1_Entry_4.Text = My.Settings.MCOST_FACTOR_SAND_BUFF
        txtU1_Entry_1.Text = My.Settings.MCOST_FACTOR_REPAIR
        txtU1_Entry_2.Text = My.Settings.MCOST_FACTOR_PAINT
        txtU1_Entry_3.Text = My.Settings.MCOST_FACTOR_GEL
        txtU1_Entry_12.Text = My.Settings.MCOST_FACTOR_BOTTOM_PAINT
        txtU1_Entry_13.Text = My.Settings.MCOST_FACTOR_STRIPES
    End Sub

    ''' <summary>
    ''' Same filter, for the box Submit maps to MCOST_FACTOR_SAND_BUFF.
    ''' </summary>
    Private Sub txtU1_Entry_4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU1_Entry_4.KeyPress
        If Not (Char.IsDigit(e.KeyChar)) And Not (Char.IsControl(e.KeyChar)) _
            And Not ((e.KeyChar = ".") And txtU1_Entry_4.Text.IndexOf(".") < 0) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Same filter, for the sales tax rate box; its Validating handler adds a range check.
    ''' </summary>
    Private Sub txtU1_Entry_5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU1_Entry_5.KeyPress
        If Not (Char.IsDigit(e.KeyChar)) And Not (Char.IsControl(e.KeyChar)) _
            And Not ((e.KeyChar = ".") And txtU1_Entry_5.Text.IndexOf(".") < 0) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Same filter, for the labor tax rate box.
    ''' </summary>
    Private Sub txtU1_Entry_6_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU1_Entry_6.KeyPress
        If Not (Char.IsDigit(e.KeyChar)) And Not (Char.IsControl(e.KeyChar)) _
            And Not ((e.KeyChar = ".") And txtU1_Entry_6.Text.IndexOf(".") < 0) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Same checks and two-decimal format as the other factor boxes, for the MCOST_FACTOR_SAND_BUFF
    ''' box.
    ''' </summary>
    Private Sub txtU1_Entry_4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtU1_Entry_4.Validating
        'if user clicked x on form close validating should NOT run
        If form_closing Then Return
        If txtU1_Entry_4.Text <> "" Then
            If Not IsDecimalNbr(txtU1_Entry_4.Text) Then
                e.Cancel = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                txtU1_Entry_4.Text = Format(CDec(txtU1_Entry_4.Text), "###0.00")
            End If
        Else
            e.Cancel = True
            MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        lblU1_Entry_4.Visible = False
    End Sub

    ''' <summary>
    ''' Adds an upper bound: the rate must be entered as a fraction no greater than 1, for example
    ''' '0.0825', which is rewritten as '0.08250'. A value such as '8.25' fails the comparison, sets
    ''' e.Cancel and shows 'Invalid percentage'. Exactly 1 passes and becomes '1.00000'.
    ''' </summary>
    Private Sub txtU1_Entry_5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtU1_Entry_5.Validating
        'if user clicked x on form close validating should NOT run
        If form_closing Then Return
        If txtU1_Entry_5.Text <> "" Then
            If Not IsDecimalNbr(txtU1_Entry_5.Text) Then
                e.Cancel = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Convert.ToDouble(CDec(txtU1_Entry_5.Text)) > 1 Then
                e.Cancel = True
                MessageBox.Show("Invalid percentage", "Invalid Entry", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                ' Uses five decimals rather than the two used elsewhere, so small fractional rates
                ' keep their digits; '.07' becomes '0.07000'.
                txtU1_Entry_5.Text = Format(CDec(txtU1_Entry_5.Text), "0.00000")
            End If
        Else
            e.Cancel = True
            MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        lblU1_Entry_4.Visible = False
    End Sub

    ''' <summary>
    ''' Same fractional range and five-decimal format as the sales tax box, applied to the value
    ''' Submit stores as LABOR_TAX_RATE.
    ''' </summary>
    Private Sub txtU1_Entry_6_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtU1_Entry_6.Validating
        'if user clicked x on form close validating should NOT run
        If form_closing Then Return
        If txtU1_Entry_6.Text <> "" Then
            If Not IsDecimalNbr(txtU1_Entry_6.Text) Then
                e.Cancel = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Convert.ToDouble(CDec(txtU1_Entry_6.Text)) > 1 Then
                e.Cancel = True
                MessageBox.Show("Invalid percentage", "Invalid Entry", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                txtU1_Entry_6.Text = Format(CDec(txtU1_Entry_6.Text), "0.00000")
            End If
        Else
            e.Cancel = True
            MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        lblU1_Entry_4.Visible = False
    End Sub

    ''' <summary>
    ''' Same filter, for the box that sets all four labor rates at once.
    ''' </summary>
    Private Sub txtU1_Entry_7_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU1_Entry_7.KeyPress
        If Not (Char.IsDigit(e.KeyChar)) And Not (Char.IsControl(e.KeyChar)) _
            And Not ((e.KeyChar = ".") And txtU1_Entry_7.Text.IndexOf(".") < 0) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Copies one typed rate into txtU1_Entry_8, 9, 10 and 11, each with two decimals, so '45'
    ''' fills all four with '45.00'. Empty text or a lone '.' is skipped, leaving the individual
    ''' rates untouched. This box is never loaded from or saved to any setting; it only feeds those
    ''' four.
    ''' </summary>
    Private Sub txtU1_Entry_7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtU1_Entry_7.LostFocus
        If IsDecimalNbr(txtU1_Entry_7.Text) Then
            txtU1_Entry_8.Text = Format(CDec(txtU1_Entry_7.Text), "###0.00")
            txtU1_Entry_9.Text = Format(CDec(txtU1_Entry_7.Text), "###0.00")
            txtU1_Entry_10.Text = Format(CDec(txtU1_Entry_7.Text), "###0.00")
            txtU1_Entry_11.Text = Format(CDec(txtU1_Entry_7.Text), "###0.00")
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other boxes, empty text is accepted without a message and leaves the four labor
    ''' rates as they are; only text that is not a number is refused.
    ''' </summary>
    Private Sub txtU1_Entry_7_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtU1_Entry_7.Validating
        'if user clicked x on form close validating should NOT run
        If form_closing Then Return
        If txtU1_Entry_7.Text <> "" Then
            If Not IsDecimalNbr(txtU1_Entry_7.Text) Then
                e.Cancel = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                txtU1_Entry_7.Text = Format(CDec(txtU1_Entry_7.Text), "###0.00")
            End If
        End If
        lblU1_Entry_4.Visible = False
    End Sub

    ''' <summary>
    ''' Same filter, for the box Submit maps to HARDWARE_LABOR.
    ''' </summary>
    Private Sub txtU1_Entry_8_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU1_Entry_8.KeyPress
        If Not (Char.IsDigit(e.KeyChar)) And Not (Char.IsControl(e.KeyChar)) _
            And Not ((e.KeyChar = ".") And txtU1_Entry_8.Text.IndexOf(".") < 0) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Same checks and two-decimal format, for the HARDWARE_LABOR box, whose text txtU1_Entry_7's
    ''' LostFocus may already have overwritten.
    ''' </summary>
    Private Sub txtU1_Entry_8_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtU1_Entry_8.Validating
        'if user clicked x on form close validating should NOT run
        If form_closing Then Return
        If txtU1_Entry_8.Text <> "" Then
            If Not IsDecimalNbr(txtU1_Entry_8.Text) Then
                e.Cancel = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                txtU1_Entry_8.Text = Format(CDec(txtU1_Entry_8.Text), "###0.00")
            End If
        Else
            e.Cancel = True
            MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        lblU1_Entry_4.Visible = False
    End Sub

    ''' <summary>
    ''' Same filter, for the box Submit maps to FIBERGLASS_LABOR.
    ''' </summary>
    Private Sub txtU1_Entry_9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU1_Entry_9.KeyPress
        If Not (Char.IsDigit(e.KeyChar)) And Not (Char.IsControl(e.KeyChar)) _
            And Not ((e.KeyChar = ".") And txtU1_Entry_9.Text.IndexOf(".") < 0) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Same checks and format, for the FIBERGLASS_LABOR box.
    ''' </summary>
    Private Sub txtU1_Entry_9_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtU1_Entry_9.Validating
        'if user clicked x on form close validating should NOT run
        If form_closing Then Return
        If txtU1_Entry_9.Text <> "" Then
            If Not IsDecimalNbr(txtU1_Entry_9.Text) Then
                e.Cancel = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                txtU1_Entry_9.Text = Format(CDec(txtU1_Entry_9.Text), "###0.00")
            End If
        Else
            e.Cancel = True
            MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        lblU1_Entry_4.Visible = False
    End Sub

    ''' <summary>
    ''' Same filter, for the box Submit maps to GEL_COAT_LABOR.
    ''' </summary>
    Private Sub txtU1_Entry_11_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU1_Entry_11.KeyPress
        If Not (Char.IsDigit(e.KeyChar)) And Not (Char.IsControl(e.KeyChar)) _
            And Not ((e.KeyChar = ".") And txtU1_Entry_11.Text.IndexOf(".") < 0) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Same checks and format, for the GEL_COAT_LABOR box.
    ''' </summary>
    Private Sub txtU1_Entry_11_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtU1_Entry_11.Validating
        'if user clicked x on form close validating should NOT run
        If form_closing Then Return
        If txtU1_Entry_11.Text <> "" Then
            If Not IsDecimalNbr(txtU1_Entry_11.Text) Then
                e.Cancel = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                txtU1_Entry_11.Text = Format(CDec(txtU1_Entry_11.Text), "###0.00")
            End If
        Else
            e.Cancel = True
            MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        lblU1_Entry_4.Visible = False
    End Sub

    ''' <summary>
    ''' Same filter, for the box Submit maps to MCOST_FACTOR_BOTTOM_PAINT.
    ''' </summary>
    Private Sub txtU1_Entry_12_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU1_Entry_12.KeyPress
        If Not (Char.IsDigit(e.KeyChar)) And Not (Char.IsControl(e.KeyChar)) _
            And Not ((e.KeyChar = ".") And txtU1_Entry_12.Text.IndexOf(".") < 0) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Same checks and format, for the MCOST_FACTOR_BOTTOM_PAINT box, which the Default Values
    ''' button also resets.
    ''' </summary>
    Private Sub txtU1_Entry_12_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtU1_Entry_12.Validating
        'if user clicked x on form close validating should NOT run
        If form_closing Then Return
        If txtU1_Entry_12.Text <> "" Then
            If Not IsDecimalNbr(txtU1_Entry_12.Text) Then
                e.Cancel = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                txtU1_Entry_12.Text = Format(CDec(txtU1_Entry_12.Text), "###0.00")
            End If
        Else
            e.Cancel = True
            MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        lblU1_Entry_4.Visible = False
    End Sub

    ''' <summary>
    ''' Same filter, for the box Submit maps to MCOST_FACTOR_STRIPES.
    ''' </summary>
    Private Sub txtU1_Entry_13_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU1_Entry_13.KeyPress
        If Not (Char.IsDigit(e.KeyChar)) And Not (Char.IsControl(e.KeyChar)) _
            And Not ((e.KeyChar = ".") And txtU1_Entry_13.Text.IndexOf(".") < 0) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Same checks and format, for the MCOST_FACTOR_STRIPES box.
    ''' </summary>
    Private Sub txtU1_Entry_13_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtU1_Entry_13.Validating
        'if user clicked x on form close validating should NOT run
        If form_closing Then Return
        If txtU1_Entry_13.Text <> "" Then
            If Not IsDecimalNbr(txtU1_Entry_13.Text) Then
                e.Cancel = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                txtU1_Entry_13.Text = Format(CDec(txtU1_Entry_13.Text), "###0.00")
            End If
        Else
            e.Cancel = True
            MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        lblU1_Entry_4.Visible = False
    End Sub

    ''' <summary>
    ''' Shown fires after Load, so this message appears over boxes already filled from the open
    ''' estimate's ws values. For a new estimate nothing is shown.
    ''' </summary>
    Private Sub frmU1_Entry_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If NewEstimate = False Then
            MessageBox.Show("WHEN OPENING A SAVED ESTIMATE" & vbCrLf & _
                            "COST SETTINGS DISPLAYED REFLECT THE DATE ESTIMATE WAS SAVED" & vbCrLf & _
                            "STARTING A NEW ESTIMATE DISPLAYS LAST CURRENT SETTINGS", _
                            "Current Estimate Cost Settings", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Same filter, for the box Submit maps to PAINTING_LABOR.
    ''' </summary>
    Private Sub txtU1_Entry_10_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU1_Entry_10.KeyPress
        If Not (Char.IsDigit(e.KeyChar)) And Not (Char.IsControl(e.KeyChar)) _
           And Not ((e.KeyChar = ".") And txtU1_Entry_10.Text.IndexOf(".") < 0) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Same checks and format, for the PAINTING_LABOR box, the last of the four that
    ''' txtU1_Entry_7's LostFocus fills.
    ''' </summary>
    Private Sub txtU1_Entry_10_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtU1_Entry_10.Validating
        'if user clicked x on form close validating should NOT run
        If form_closing Then Return
        If txtU1_Entry_10.Text <> "" Then
            If Not IsDecimalNbr(txtU1_Entry_10.Text) Then
                e.Cancel = True
                MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                txtU1_Entry_10.Text = Format(CDec(txtU1_Entry_10.Text), "###0.00")
            End If
        Else
            e.Cancel = True
            MessageBox.Show("Must enter a valid number", "Invalid Entry", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        lblU1_Entry_4.Visible = False
    End Sub

End Class
