Imports FiberglassEstimator.GlobalVar

''' <summary>
''' Collects hardware and labor lines in a read-only grid and then copies them into the shared
''' estimate arrays from GlobalVar. Add and Change fill the Panel1 editor (Change also sets
''' Change_Flag), OK checks the editor fields and writes them to a new row or the row Change loaded, and
''' Cancel just hides the panel. The grid's column order (quantity, price, non-taxable, part, part
''' description, hours, operation, labor description) is the index contract that OK, Change and
''' Submit all read and write by number. Submit appends records at wsSub, marks the file changed and
''' returns to the menu. Deactivate closes the form, so unsent grid rows are lost whenever another
''' form takes activation.
''' </summary>
Public Class frmF1_Entry

    ''' <summary>
    ''' True only between Change and OK; tells OK to overwrite the row Change loaded instead of
    ''' adding one.
    ''' </summary>
    Dim Change_Flag As Boolean = False

    ''' <summary>
    ''' The grid row that Change loaded into the editor.
    ''' </summary>
    Dim Change_Row As DataGridViewRow = Nothing

    Private Sub lnklblF1_Entry_Back_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblF1_Entry_Back.LinkClicked
        'if put focus back on menu - do not need to Close then reShow form unless saving between forms - then necessary
        Dim NewMDIChild As New frmMenu
        'MdiParent must be set before calling Show()
        NewMDIChild.MdiParent = mdiMain
        ' Showing the menu moves activation away, which fires Deactivate below and closes this
        ' form.
        NewMDIChild.Show()
    End Sub

    Private Sub frmF1_Entry_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' Closing on every deactivation is why Back and Submit open a fresh menu rather than
        ' returning to an existing one.
        Me.Close()
    End Sub

    Private Sub frmF1_Entry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim stWorkingPath As String
        stWorkingPath = appl_path & "\documentation\"
        ' Fills the read-only help box from Hardware.rtf in the documentation folder under
        ' appl_path.
        rtxtF1_Entry_Boat.LoadFile(stWorkingPath & "Hardware.rtf", RichTextBoxStreamType.RichText)
    End Sub

    Private Sub btnF1_Entry_Submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF1_Entry_Submit.Click
        Dim Inx1 As Integer = 0

        ' Each grid row can produce zero, one or two estimate records: a hardware record when
        ' Quantity is filled and a labor record when Labor Hours is filled, each advancing wsSub.
        ' For example a row with quantity 2, price 10.00, hours 1.50, operation Repair and
        ' description gelcoat yields an F2X record followed by an F1X record described as Repair
        ' gelcoat.
        For Inx1 = 0 To dgrdF1_Entry_Hardware.RowCount - 1
            'hard coding columns to match the datagrid columns
            'Hardware
            If dgrdF1_Entry_Hardware.Rows(Inx1).Cells(0).Value <> "" Then
                ' Hardware record: part number and description go to wsPartNbr and wsDesc, the
                ' quantity is stored in wsF1SqFt, the unit price in wsMatOvr and every other field
                ' is cleared.
                wsRecType(wsSub) = "F2X"
                wsPartNbr(wsSub) = dgrdF1_Entry_Hardware.Rows(Inx1).Cells(3).Value
                wsDesc(wsSub) = dgrdF1_Entry_Hardware.Rows(Inx1).Cells(4).Value
                wsLbrHrsLow(wsSub) = Nothing
                wsLbrHrsHigh(wsSub) = Nothing
                wsMatLow(wsSub) = Nothing
                wsMatHigh(wsSub) = Nothing
                wsF1SqFt(wsSub) = dgrdF1_Entry_Hardware.Rows(Inx1).Cells(0).Value
                wsF1LHrs(wsSub) = Nothing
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
                ' Column 2 holds the CheckState copied from the checkbox by OK, so a ticked Non
                ' Taxable box becomes wsOpt 1 and anything else 0.
                If dgrdF1_Entry_Hardware.Rows(Inx1).Cells(2).Value = CheckState.Checked Then
                    wsOpt(wsSub) = 1
                Else
                    wsOpt(wsSub) = 0
                End If
                wsBBLHrs(wsSub) = Nothing
                wsBBHHrs(wsSub) = Nothing
                wsSBHrs(wsSub) = Nothing
                wsCMHrs(wsSub) = Nothing
                wsCCHrs(wsSub) = Nothing
                wsICCLHrs(wsSub) = Nothing
                wsICCHHrs(wsSub) = Nothing
                wsLbrHrsOvr(wsSub) = Nothing
                wsMatOvr(wsSub) = dgrdF1_Entry_Hardware.Rows(Inx1).Cells(1).Value
                wsUseHigh(wsSub) = "O"
                wsSub = wsSub + 1
            End If

            'Labor
            If dgrdF1_Entry_Hardware.Rows(Inx1).Cells(5).Value <> "" Then
                ' Labor record: the description joins operation and labor description with one
                ' space when both exist, otherwise uses whichever is filled; the hours go to
                ' wsLbrHrsOvr.
                wsRecType(wsSub) = "F1X"
                If dgrdF1_Entry_Hardware.Rows(Inx1).Cells(6).Value <> "" Then
                    If dgrdF1_Entry_Hardware.Rows(Inx1).Cells(7).Value <> "" Then
                        wsDesc(wsSub) = dgrdF1_Entry_Hardware.Rows(Inx1).Cells(6).Value + " " + dgrdF1_Entry_Hardware.Rows(Inx1).Cells(7).Value
                    Else
                        wsDesc(wsSub) = dgrdF1_Entry_Hardware.Rows(Inx1).Cells(6).Value
                    End If
                Else
                    wsDesc(wsSub) = dgrdF1_Entry_Hardware.Rows(Inx1).Cells(7).Value
                End If
                wsLbrHrsLow(wsSub) = Nothing
                wsLbrHrsHigh(wsSub) = Nothing
                wsMatLow(wsSub) = Nothing
                wsMatHigh(wsSub) = Nothing
                wsF1SqFt(wsSub) = Nothing
                wsF1LHrs(wsSub) = Nothing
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
                wsSBHrs(wsSub) = Nothing
                wsCMHrs(wsSub) = Nothing
                wsCCHrs(wsSub) = Nothing
                wsICCLHrs(wsSub) = Nothing
                wsICCHHrs(wsSub) = Nothing
                wsLbrHrsOvr(wsSub) = dgrdF1_Entry_Hardware.Rows(Inx1).Cells(5).Value
                wsMatOvr(wsSub) = Nothing
                wsUseHigh(wsSub) = "O"
                wsSub = wsSub + 1
            End If

        Next Inx1
        'Mark file as changed (so user can save)
        FileChanged = True
        'Ensure save options are enabled
        mdiMain.SaveToolStripMenuItem.Enabled = True
        ' Save As is enabled only when wsSupplement is 00; Save and the toolbar save button are
        ' always enabled here.
        If wsSupplement = "00" Then
            mdiMain.SaveAsToolStripMenuItem.Enabled = True
        End If
        mdiMain.SaveToolStripButton.Enabled = True
        'if put focus back on menu - do not need to Close then reShow form unless saving between forms - then necessary
        Dim NewMDIChild As New frmMenu
        'MdiParent must be set before calling Show()
        NewMDIChild.MdiParent = mdiMain
        NewMDIChild.Show()

    End Sub

    Private Sub txtF1_Entry_Quantity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtF1_Entry_Quantity.KeyPress
        ' Accepts digits and control keys such as Backspace, so Quantity can only be typed as a
        ' whole number.
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtF1_Entry_Unit_Price_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtF1_Entry_Unit_Price.KeyPress
        ' A decimal point is accepted only while the box has none, so at most one point can be
        ' typed, e.g. 12.5 is allowed but a second point after it is rejected.
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or (e.KeyChar = "." And Me.txtF1_Entry_Unit_Price.Text.IndexOf(".") < 0) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtF1_Entry_Labor_Hours_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtF1_Entry_Labor_Hours.KeyPress
        ' Same rule as Unit Price: digits, control keys and a single decimal point.
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or (e.KeyChar = "." And Me.txtF1_Entry_Labor_Hours.Text.IndexOf(".") < 0) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtF1_Entry_Quantity_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtF1_Entry_Quantity.Validating
        If txtF1_Entry_Quantity.Text <> "" Then
            'validate quantity
            If Not IsNumeric(txtF1_Entry_Quantity.Text) OrElse txtF1_Entry_Quantity.Text = 0 Then
                e.Cancel = True
                MessageBox.Show("Quantity must be greater than zero", "Invalid Quantity", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    Private Sub txtF1_Entry_Unit_Price_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtF1_Entry_Unit_Price.Validating
        If Not txtF1_Entry_Unit_Price.Text = "" Then
            ' A lone point passes the KeyPress filter but is not a number, so it is caught here
            ' before CDec would see it.
            If Not IsDecimalNbr(Me.txtF1_Entry_Unit_Price.Text) Then
                e.Cancel = True
                MessageBox.Show("Must enter a valid number", "Invalid Unit Price", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                ' Normalizes to two decimals, e.g. 12.5 becomes 12.50, 3 becomes 3.00 and .5
                ' becomes 0.50; the grid then shows this text.
                txtF1_Entry_Unit_Price.Text = Format(CDec(txtF1_Entry_Unit_Price.Text), "####0.00")
            End If
        End If
    End Sub

    Private Sub txtF1_Entry_Labor_Hours_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtF1_Entry_Labor_Hours.Validating
        If Not txtF1_Entry_Labor_Hours.Text = "" Then
            If Not IsDecimalNbr(txtF1_Entry_Labor_Hours.Text) Then
                e.Cancel = True
                MessageBox.Show("Must enter a valid number", "Invalid Labor Hours", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                ' Same two-decimal normalization as Unit Price, e.g. 1.5 becomes 1.50.
                txtF1_Entry_Labor_Hours.Text = Format(CDec(txtF1_Entry_Labor_Hours.Text), "####0.00")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hides the editor without touching the grid, so an add or change in progress is dropped.
    ''' </summary>
    Private Sub btnF1_Entry_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF1_Entry_Cancel.Click
        'not saving information so hide the entry dialogue box
        Panel1.Visible = False

    End Sub

    ''' <summary>
    ''' Checks run in order and the first failure stops the save: hours need an operation or labor
    ''' description, a quantity needs a part or part description, at least one of quantity, price or
    ''' hours must be present, and quantity and price must be both filled or both empty. For example
    ''' quantity 3 with no price fails only at the last check.
    ''' </summary>
    Private Sub btnF1_Entry_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF1_Entry_OK.Click

        'Use to validate data syntax
        If txtF1_Entry_Description.Text = "" And cboxF1_Entry_Operation.Text = "" And txtF1_Entry_Labor_Hours.Text <> "" Then
            MessageBox.Show("Labor Operation and/or Labor Description is required when Labor Hours are specified", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If txtF1_Entry_Part_Desc.Text = "" And cboxF1_Entry_Part.Text = "" And txtF1_Entry_Quantity.Text <> "" Then
            MessageBox.Show("Part and/or Part Description is required when a Quantity is specified", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If txtF1_Entry_Quantity.Text = "" And txtF1_Entry_Unit_Price.Text = "" And txtF1_Entry_Labor_Hours.Text = "" Then
            MessageBox.Show("(Quantity and Unit Price) and/or Labor Hours is required", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If txtF1_Entry_Quantity.Text <> "" Then
            If txtF1_Entry_Unit_Price.Text = "" Then
                MessageBox.Show("Unit Price is required when a Quantity is specified", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else
            If txtF1_Entry_Unit_Price.Text <> "" Then
                MessageBox.Show("Quantity is required when a Unit Price is specified", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If
        'End data validation syntax

        'If Change flag is on then passed selected row and modify else add
        '  to the grid
        If Change_Flag = True AndAlso Change_Row.DataGridView IsNot Nothing Then
            ' The row that Change loaded has its cells overwritten by index in column order;
            ' if that row was removed meanwhile, the values are added as a new row instead.
            Change_Row.Cells(0).Value = txtF1_Entry_Quantity.Text
            Change_Row.Cells(1).Value = txtF1_Entry_Unit_Price.Text
            Change_Row.Cells(2).Value = chkbxF1_Entry_Non_Taxable.CheckState
            Change_Row.Cells(3).Value = cboxF1_Entry_Part.Text
            Change_Row.Cells(4).Value = txtF1_Entry_Part_Desc.Text.Replace("|", "")
            Change_Row.Cells(5).Value = txtF1_Entry_Labor_Hours.Text
            Change_Row.Cells(6).Value = cboxF1_Entry_Operation.Text
            Change_Row.Cells(7).Value = txtF1_Entry_Description.Text.Replace("|", "")
        Else
            ' Values are passed positionally and must stay in the grid's column order for Submit
            ' and Change to read them back correctly.
            dgrdF1_Entry_Hardware.Rows.Add(txtF1_Entry_Quantity.Text, txtF1_Entry_Unit_Price.Text, chkbxF1_Entry_Non_Taxable.CheckState, cboxF1_Entry_Part.Text, txtF1_Entry_Part_Desc.Text.Replace("|", ""), txtF1_Entry_Labor_Hours.Text, cboxF1_Entry_Operation.Text, txtF1_Entry_Description.Text.Replace("|", ""))
        End If
        Panel1.Visible = False

    End Sub

    ''' <summary>
    ''' Clears every editor field and resets the checkbox so a new line starts empty, and clears
    ''' Change_Flag so OK appends a row.
    ''' </summary>
    Private Sub btnF1_Entry_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF1_Entry_Add.Click
        'Initialize fields then pass to the entry form
        cboxF1_Entry_Operation.Text = Nothing
        txtF1_Entry_Description.Text = Nothing
        txtF1_Entry_Quantity.Text = Nothing
        txtF1_Entry_Unit_Price.Text = Nothing
        chkbxF1_Entry_Non_Taxable.CheckState = System.Windows.Forms.CheckState.Unchecked
        txtF1_Entry_Labor_Hours.Text = Nothing
        txtF1_Entry_Part_Desc.Text = Nothing
        cboxF1_Entry_Part.Text = Nothing
        Change_Flag = False
        Panel1.Visible = True
        txtF1_Entry_Quantity.Focus()


    End Sub

    Private Sub btnF1_Entry_Change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF1_Entry_Change.Click
        Dim iRecCount As Integer

        ' Nothing happens when no row is selected, leaving the editor hidden.
        iRecCount = dgrdF1_Entry_Hardware.Rows.GetRowCount(DataGridViewElementStates.Selected)
        If iRecCount = 0 Then
            Exit Sub
        End If
        'Initialize fields then pass to the entry form
        txtF1_Entry_Quantity.Text = dgrdF1_Entry_Hardware.SelectedRows.Item(0).Cells(0).Value
        txtF1_Entry_Unit_Price.Text = dgrdF1_Entry_Hardware.SelectedRows.Item(0).Cells(1).Value
        chkbxF1_Entry_Non_Taxable.CheckState = dgrdF1_Entry_Hardware.SelectedRows.Item(0).Cells(2).Value
        cboxF1_Entry_Part.Text = dgrdF1_Entry_Hardware.SelectedRows.Item(0).Cells(3).Value
        txtF1_Entry_Part_Desc.Text = dgrdF1_Entry_Hardware.SelectedRows.Item(0).Cells(4).Value
        txtF1_Entry_Labor_Hours.Text = dgrdF1_Entry_Hardware.SelectedRows.Item(0).Cells(5).Value
        cboxF1_Entry_Operation.Text = dgrdF1_Entry_Hardware.SelectedRows.Item(0).Cells(6).Value
        txtF1_Entry_Description.Text = dgrdF1_Entry_Hardware.SelectedRows.Item(0).Cells(7).Value
        Change_Row = dgrdF1_Entry_Hardware.SelectedRows.Item(0)
        Change_Flag = True
        Panel1.Visible = True
        txtF1_Entry_Quantity.Focus()

    End Sub

    Private Sub btnF1_Entry_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF1_Entry_Delete.Click
        Dim iRecCount As Integer

        iRecCount = dgrdF1_Entry_Hardware.Rows.GetRowCount(DataGridViewElementStates.Selected)
        If iRecCount = 0 Then
            Exit Sub
        Else
            ' Removes only the single selected row; with no selection the button does nothing.
            dgrdF1_Entry_Hardware.Rows.Remove(dgrdF1_Entry_Hardware.SelectedRows.Item(0))
        End If
    End Sub

    Private Sub txtF1_Entry_Description_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtF1_Entry_Description.KeyPress
        'Do not allow pipe symbol to be used 
        If e.KeyChar = "|"c Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtF1_Entry_Part_Desc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtF1_Entry_Part_Desc.KeyPress
        'Do not allow pipe symbol to be used 
        If e.KeyChar = "|"c Then
            e.Handled = True
        End If
    End Sub

    Private Sub btnF1_Entry_Parts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF1_Entry_Parts.Click
        ' Opens the parts links page through the shell, so it uses the default browser and needs
        ' internet access, as the panel label says.
        System.Diagnostics.Process.Start("http://www.marine-parts.example/partslinks.html")
    End Sub

    Private Sub btnF1_Entry_Labor_Times_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF1_Entry_Labor_Times.Click
        ' intExpDesc is assigned before dlgExpDesc is shown; keep this order when changing the
        ' call.
        intExpDesc = 101
        dlgExpDesc.Show()
    End Sub
End Class
