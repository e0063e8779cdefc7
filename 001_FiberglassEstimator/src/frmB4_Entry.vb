''' <summary>
''' The form is a single-entry screen: two numeric boxes (hours in txtB4_Entry_Low, dollars in
''' txtB4_Entry_MLow) and a description must all be filled before ADD is enabled, and ADD writes one
''' worksheet row at index wsSub.
''' </summary>
Public Class frmB4_Entry

    ''' <summary>
    ''' One flag is shared by both number boxes, so a failed Validating in either box stops the
    ''' LostFocus formatting in both until a later Validating of either box clears it.
    ''' </summary>
    Private input_error As Boolean = False                          'Set to True if data entry error (data validation)

    ''' <summary>
    ''' Each click opens a fresh frmB as an MDI child of mdiMain; the Deactivate handler below then
    ''' closes this form.
    ''' </summary>
    Private Sub lnklblB4_Entry_Back_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB4_Entry_Back.LinkClicked
        Dim frmB_New As New frmB
        frmB_New.MdiParent = mdiMain
        frmB_New.Show()
    End Sub

    ''' <summary>
    ''' Each click opens a new frmMenu in the MDI parent, and this form closes when it loses
    ''' activation.
    ''' </summary>
    Private Sub lnklblB4_Entry_Menu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB4_Entry_Menu.LinkClicked
        Dim frmMenu_New As New frmMenu
        frmMenu_New.MdiParent = mdiMain
        frmMenu_New.Show()
    End Sub

    ''' <summary>
    ''' Only the two number boxes are cleared; the description and its character counter are kept,
    ''' and ADD stays off until both numbers are entered again.
    ''' </summary>
    Private Sub btnB4_Entry_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB4_Entry_Reset.Click
        txtB4_Entry_Low.Text = ""
        txtB4_Entry_MLow.Text = ""
        btnB4_Entry_Add.Enabled = False
        Me.txtB4_Entry_Low.Focus()
    End Sub

    ''' <summary>
    ''' intExpDesc is set to 19 before the dialog opens, because ShowDialog blocks and the value
    ''' must already be in place while dlgExpDesc is shown.
    ''' </summary>
    Private Sub lnklblB4_Entry_Desc_19_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB4_Entry_Desc_19.LinkClicked
        intExpDesc = 19
        dlgExpDesc.ShowDialog()
    End Sub

    ''' <summary>
    ''' In VB, And binds tighter than Or, so a key passes if it is a digit, a control key such as
    ''' Backspace, or a "." when the box has no "." yet; typing "." into "12.5" is rejected.
    ''' </summary>
    Private Sub txtB4_Entry_Low_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB4_Entry_Low.KeyPress
        ' Allows only numeric data
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) _
            Or e.KeyChar = "." And txtB4_Entry_Low.Text.IndexOf(".") < 0 Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Uses the same digit, control key and single decimal point rule as the hours box, applied to
    ''' the materials dollar amount.
    ''' </summary>
    Private Sub txtB4_Entry_MLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB4_Entry_MLow.KeyPress
        ' Allows only numeric data
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) _
            Or e.KeyChar = "." And txtB4_Entry_MLow.Text.IndexOf(".") < 0 Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Formats the hours with "###0.00", so "7" becomes "7.00" and "1234.5" becomes "1234.50", then
    ''' enables ADD only when the description and materials are also filled; an empty box turns ADD
    ''' off.
    ''' </summary>
    Private Sub txtB4_Entry_Low_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB4_Entry_Low.LostFocus
        If txtB4_Entry_Low.Text <> "" Then
            If Not IsDecimalNbr(txtB4_Entry_Low.Text) Then Exit Sub
            txtB4_Entry_Low.Text = Format(CDec(txtB4_Entry_Low.Text), "###0.00")
            If txtB4_Entry_Desc.Text <> "" And txtB4_Entry_MLow.Text <> "" Then
                btnB4_Entry_Add.Enabled = True
            Else
                btnB4_Entry_Add.Enabled = False
            End If
        Else
            btnB4_Entry_Add.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The key filter still lets a lone "." or pasted text through, which cannot be converted, so
    ''' that case is caught here: Cancel keeps focus in the box, and LostFocus skips the
    ''' conversion of text that is not a number.
    ''' </summary>
    Private Sub txtB4_Entry_Low_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB4_Entry_Low.Validating
        ' Data validation
        If txtB4_Entry_Low.Text <> "" Then
            If Not IsDecimalNbr(txtB4_Entry_Low.Text) Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", _
                                "Invalid Entry", MessageBoxButtons.OK, _
                                MessageBoxIcon.Exclamation)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the hours LostFocus: the amount is formatted to two decimals, and ADD needs the
    ''' description and the hours to be present as well.
    ''' </summary>
    Private Sub txtB4_Entry_MLow_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB4_Entry_MLow.LostFocus
        If txtB4_Entry_MLow.Text <> "" Then
            If Not IsDecimalNbr(txtB4_Entry_MLow.Text) Then Exit Sub
            txtB4_Entry_MLow.Text = Format(CDec(txtB4_Entry_MLow.Text), "###0.00")
            If txtB4_Entry_Desc.Text <> "" And txtB4_Entry_Low.Text <> "" Then
                btnB4_Entry_Add.Enabled = True
            Else
                btnB4_Entry_Add.Enabled = False
            End If
        Else
            btnB4_Entry_Add.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Rejects text that is not a valid number in the materials box in the same way as the hours
    ''' check, using the same shared input_error flag.
    ''' </summary>
    Private Sub txtB4_Entry_MLow_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB4_Entry_MLow.Validating
        ' Data validation
        If txtB4_Entry_MLow.Text <> "" Then
            If Not IsDecimalNbr(txtB4_Entry_MLow.Text) Then
                e.Cancel = True
                input_error = True
                MessageBox.Show("Must enter a valid number", _
                                "Invalid Entry", MessageBoxButtons.OK, _
                                MessageBoxIcon.Exclamation)
            Else
                input_error = False
            End If
        Else
            input_error = False
        End If
    End Sub

    ''' <summary>
    ''' Setting Handled to True drops the key before it reaches the box, so Enter cannot add a line
    ''' break and "|" cannot be typed.
    ''' </summary>
    Private Sub txtB4_Entry_Desc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB4_Entry_Desc.KeyPress
        'Eliminates carriage returns (Enter) and character | from user input
        'to avoid report columnation problems
        If e.KeyChar = ChrW(13) Or e.KeyChar = ChrW(124) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' When a newline is replaced, the new Text assignment raises TextChanged again, and that
    ''' second pass finds no newline. The counter shows the room left: with MaxLength 120 and 45
    ''' characters typed, it reads 75.
    ''' </summary>
    Private Sub txtB4_Entry_Desc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB4_Entry_Desc.TextChanged
        'Eliminates carriage returns (Enter) and character | from user input (copy/paste option)
        'to avoid report columnation problems
        txtB4_Entry_Desc.Text = txtB4_Entry_Desc.Text.Replace(System.Environment.NewLine, " ").Replace("|", "")

        'Increment/Decrement max characters counter
        txtB4_Entry_Count.Text = Format(txtB4_Entry_Desc.MaxLength - Len(txtB4_Entry_Desc.Text), "##0")

        If txtB4_Entry_Desc.Text <> "" And txtB4_Entry_Low.Text <> "" And txtB4_Entry_MLow.Text <> "" Then
            btnB4_Entry_Add.Enabled = True
        Else
            btnB4_Entry_Add.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Fills the worksheet row at wsSub and then advances wsSub, so each ADD takes the next free
    ''' row. The low and high labor and material values get the same number, because this screen
    ''' asks for only one figure each.
    ''' </summary>
    Private Sub btnB4_Entry_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB4_Entry_Add.Click
        wsRecType(wsSub) = "B4X"
        wsDesc(wsSub) = txtB4_Entry_Desc.Text
        wsLbrHrsLow(wsSub) = txtB4_Entry_Low.Text           'store labor hours
        wsLbrHrsHigh(wsSub) = txtB4_Entry_Low.Text          'store labor hours
        wsMatLow(wsSub) = txtB4_Entry_MLow.Text             'store labor/materials
        wsMatHigh(wsSub) = txtB4_Entry_MLow.Text            'store labor/materials

        'Simulate reset each form level from A2 - A1 to C3 in reverse order 
        wsF1SqFt(wsSub) = Nothing                           'logic for B/C Section - (A2)
        wsF1LHrs(wsSub) = Nothing                           'logic for B/C Section - (A2)
        wsF1HHrs(wsSub) = Nothing                           'logic for B/C Section - (A2)
        wsF2SqFt(wsSub) = Nothing                           'logic for B/C Section - (B4,B3)
        wsF2LHrs(wsSub) = Nothing                           'logic for B/C Section - (B4,B3)
        wsF2HHrs(wsSub) = Nothing                           'logic for B/C Section - (B4,B3)
        wsF3SqFt(wsSub) = Nothing                           'logic for Flat Floor  - (A2,A1,C2,C1)
        wsF3LHrs(wsSub) = Nothing                           'logic for Flat Floor  - (A2,A1,C2,C1)
        wsF3HHrs(wsSub) = Nothing                           'logic for Flat Floor  - (A2,A1,C2,C1)
        wsF4SqFt(wsSub) = Nothing                           'logic for Flat Floor  - (A2,A1,C2,C1)
        wsF4LHrs(wsSub) = Nothing                           'logic for Flat Floor  - (A2,A1,C2,C1)
        wsF4HHrs(wsSub) = Nothing                           'logic for Flat Floor  - (A2,A1,C2,C1)
        wsOpt(wsSub) = 0                                    'logic to append on frmB
        wsBBLHrs(wsSub) = Nothing                           'logic for Transom n' Bulkhead
        wsBBHHrs(wsSub) = Nothing                           'logic for Transom n' Bulkhead
        wsSBHrs(wsSub) = Nothing                            'logic for Stringers n' Bunks and Keel Structure
        wsCMHrs(wsSub) = Nothing                            'logic for Cabinetry and Countertop
        wsCCHrs(wsSub) = Nothing                            'logic for Ceiling
        wsICCLHrs(wsSub) = Nothing                          'logic for Insulated Cabin Cieling
        wsICCHHrs(wsSub) = Nothing                          'logic for Insulated Cabin Cieling
        'FirstDamageMeterSection_Load not activated from B4
        wsLbrHrsOvr(wsSub) = Nothing                        'Clear Log main form (frmA1)
        wsMatOvr(wsSub) = Nothing                           'Clear Log main form (frmA1)
        wsUseHigh(wsSub) = "A"

        ' Marks the estimate as unsaved, which pairs with enabling the Save commands below.
        FileChanged = True

        ' Incremented only after every field of the row is written, so all writes above go to the
        ' same row.
        wsSub += 1

        txtB4_Entry_Desc.Text = ""
        txtB4_Entry_Low.Text = ""
        txtB4_Entry_MLow.Text = ""
        btnB4_Entry_Add.Enabled = False
        mdiMain.SaveToolStripMenuItem.Enabled = True
        ' Save As is enabled only when wsSupplement equals "00"; Save and the toolbar button are
        ' always enabled after an ADD.
        If wsSupplement = "00" Then
            mdiMain.SaveAsToolStripMenuItem.Enabled = True
        End If
        mdiMain.SaveToolStripButton.Enabled = True
        Dim frmMenu_New As New frmMenu
        frmMenu_New.MdiParent = mdiMain
        frmMenu_New.Show()
    End Sub

    ''' <summary>
    ''' Closing on Deactivate means that any form taking activation, such as the menu or frmB opened
    ''' above, ends this screen, so its entries are not kept after it is left.
    ''' </summary>
    Private Sub frmB4_Entry_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Me.Close()
    End Sub

    ''' <summary>
    ''' The counter starts at MaxLength, which is 120, because the description box begins empty.
    ''' </summary>
    Private Sub frmB4_Entry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set footers for report
        lblB4_Entry_Footer.Text = My.Resources.Footer_Text.ToString

        'Reset max character counter
        txtB4_Entry_Count.Text = txtB4_Entry_Desc.MaxLength.ToString
    End Sub

End Class
