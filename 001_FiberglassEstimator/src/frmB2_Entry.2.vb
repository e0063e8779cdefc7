Partial Public Class frmB2_Entry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes the form as soon as it loses activation, so values entered but not yet added are
    ''' discarded rather than kept for later.
    ''' </summary>
    Private Sub frmB2_Entry_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Me.Close()
    End Sub

    Private Sub frmB2_Entry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SplitLine As New Label

        ' Draws a 1-pixel black divider across the full form width at y = 350, using an empty
        ' label as the line.
        SplitLine.Location = New Point(0, 350)
        SplitLine.Size = New Size(Me.Width, 1)
        SplitLine.BorderStyle = BorderStyle.None
        SplitLine.BackColor = Color.Black
        SplitLine.Text = ""
        Me.Controls.Add(SplitLine)

        '   Control which type by marking the title bar
        If varComplex = "C" Then
            Me.Text = Me.Text & " / Complex"
        ElseIf varComplex = "V" Then
            Me.Text = Me.Text & " / Very Complex"
            ' Very Complex work has a single labor figure, so the Average/High choice and the
            ' Maximum fields are hidden; Add then always records "A" for this type.
            lblB2_Entry_6.Visible = False
            cbxB2_Entry_Average.Visible = False
            cbxB2_Entry_High.Visible = False
            lblB2_Entry_5.Visible = False   'Minimum
            lblB2_Entry_7.Visible = False   'Maximum
            lblB2_Entry_12.Visible = False  'Minimum
            txtB2_Entry_Total_High.Visible = False 'Maximum
            txtB2_Entry_MHigh.Visible = False     'Maximum
        Else
            Me.Text = Me.Text & " / Non Complex"
        End If

        '   Load the footer text
        lblB2_Entry_Footer.Text = My.Resources.Footer_Text.ToString

        '   Make the max text number visible
        txtB2_Entry_Count.Text = txtB2_Entry_Desc.MaxLength.ToString

        '   Variable used to control if an estimate has be completed for the current row
        swEst = False

        '   Clear low / average and high numbers
        Dim CTR1 As Integer
        ' Slots 0 to 5 of lhrs_low and lhrs_high hold four damaged areas (0-3), the bottom option
        ' (4) and the cabin option (5), so the loop must run through index 5.
        CTR1 = 0
        Do Until CTR1 > 5       '   changed for the 2nd time to 5 when adding option of cabin contact covers
            lhrs_low(CTR1) = Nothing
            lhrs_high(CTR1) = Nothing
            CTR1 = CTR1 + 1
        Loop

    End Sub

    ''' <summary>
    ''' Opens the previous screen as a new MDI child of mdiMain; this form stays open until its
    ''' Deactivate handler closes it.
    ''' </summary>
    Private Sub lnklblB2_Entry_Back_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB2_Entry_Back.LinkClicked
        '   Show the proper screen
        Dim FrmSF1 As New frmB()
        FrmSF1.MdiParent = mdiMain
        FrmSF1.Show()
    End Sub

    Private Sub lnklblB2_Entry_Menu_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB2_Entry_Menu.LinkClicked
        '   Show the Menu Form
        Dim FrmMenu As New frmMenu()
        FrmMenu.MdiParent = mdiMain
        FrmMenu.Show()
    End Sub

    ''' <summary>
    ''' Focus on area boxes 1, 2 and 4 shows lblB2_Entry_2; nothing in this class hides it again.
    ''' </summary>
    Private Sub txtB2_Entry_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB2_Entry_1.GotFocus
        lblB2_Entry_2.Visible = True
    End Sub

    Private Sub txtB2_Entry_Desc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtB2_Entry_Desc.KeyDown
        '   Description word substitution
        If e.Control Then
            If e.KeyCode = Keys.F1 Then
                txtB2_Entry_Desc.Text = "Grind, laminate & straighten"
                txtB2_Entry_Desc.SelectionStart = txtB2_Entry_Desc.Text.Length
            ElseIf e.KeyCode = Keys.F2 Then
                txtB2_Entry_Desc.Text = "Repair"
                txtB2_Entry_Desc.SelectionStart = txtB2_Entry_Desc.Text.Length
            End If
        End If
    End Sub

    Private Sub txtB2_Entry_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtB2_Entry_1.KeyDown
        ' F5 opens dlgS1 modally and, once it closes, copies wsAns into the box, replacing what
        ' was there.
        If e.KeyValue = Keys.F5 Then    'Calculator
            dlgS1.ShowDialog()
            txtB2_Entry_1.Text = wsAns
        End If
    End Sub

    Private Sub txtB2_Entry_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB2_Entry_1.KeyPress
        '   Only allow numbers and a decimal point
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or ((e.KeyChar = ".") And (txtB2_Entry_1.Text.IndexOf(".")) < 0)) Then
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub

    Private Sub btnB2_Entry_Reset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnB2_Entry_Reset.Click
        Dim X As Integer

        '   Clear Data Screen
        X = 0
        ' Clears all six hour slots, matching the loop in Load and Add.
        Do Until X > 5      '   changed from 2 after adding txtB2_Entry_4
            lhrs_low(X) = Nothing
            lhrs_high(X) = Nothing
            X = X + 1
        Loop

        txtB2_Entry_1.Text = ""
        txtB2_Entry_2.Text = ""
        txtB2_Entry_3.Text = ""
        txtB2_Entry_4.Text = ""
        cbxB2_Entry_Bottom.Checked = False
        cbxB2_Entry_Cabin.Checked = False
        txtB2_Entry_Hrs1.Text = ""
        txtB2_Entry_Hrs2.Text = ""
        txtB2_Entry_Hrs3.Text = ""
        txtB2_Entry_Hrs4.Text = ""
        txtB2_Entry_Hrs5.Text = ""
        txtB2_Entry_Hrs6.Text = ""
        txtB2_Entry_Total_Low.Text = ""
        txtB2_Entry_Total_High.Text = ""
        cbxB2_Entry_Average.Checked = True
        cbxB2_Entry_High.Checked = False
        txtB2_Entry_MLow.Text = ""
        txtB2_Entry_MHigh.Text = ""
        txtB2_Entry_Ovr_Hrs.Text = ""
        txtB2_Entry_Ovr_Mat.Text = ""
        ' Clearing Tag as well as Text keeps any value held there from carrying over to the next
        ' line.
        txtB2_Entry_Ovr_Mat.Tag = Nothing
        ' With swEst False, Add stays disabled even after a description is typed, because
        ' TextChanged enables Add only when swEst is True.
        swEst = False
        btnB2_Entry_Add.Enabled = False
        txtB2_Entry_Desc.Text = ""

        txtB2_Entry_1.Focus()       '   Set the cursor to the first index

    End Sub

    ''' <summary>
    ''' Writes the screen into slot wsSub of the shared ws arrays, then advances wsSub so the next
    ''' line uses a fresh slot.
    ''' </summary>
    Private Sub btnB2_Entry_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnB2_Entry_Add.Click
        Dim X As Integer

        '   Assign to ws Arrays
        If varComplex = "C" Then
            ' The record type joins "B2" with the complexity letter, giving "B2C", "B2V", or "B2N"
            ' for any other value of varComplex.
            wsRecType(wsSub) = "B2C"
        ElseIf varComplex = "V" Then
            wsRecType(wsSub) = "B2V"
        Else
            wsRecType(wsSub) = "B2N"
        End If
        wsDesc(wsSub) = txtB2_Entry_Desc.Text
        wsLbrHrsLow(wsSub) = txtB2_Entry_Total_Low.Text
        wsLbrHrsHigh(wsSub) = txtB2_Entry_Total_High.Text
        wsMatLow(wsSub) = txtB2_Entry_MLow.Text
        wsMatHigh(wsSub) = txtB2_Entry_MHigh.Text
        wsF1SqFt(wsSub) = txtB2_Entry_1.Text
        ' The per-area hours come from the lhrs arrays, not from the visible Hrs text boxes.
        wsF1LHrs(wsSub) = lhrs_low(0)
        wsF1HHrs(wsSub) = lhrs_high(0)
        wsF2SqFt(wsSub) = txtB2_Entry_2.Text
        wsF2LHrs(wsSub) = lhrs_low(1)
        wsF2HHrs(wsSub) = lhrs_high(1)
        wsF3SqFt(wsSub) = txtB2_Entry_3.Text
        wsF3LHrs(wsSub) = lhrs_low(2)
        wsF3HHrs(wsSub) = lhrs_high(2)
        wsF4SqFt(wsSub) = txtB2_Entry_4.Text
        wsF4LHrs(wsSub) = lhrs_low(3)
        wsF4HHrs(wsSub) = lhrs_high(3)
        ' wsOpt is a sum of option codes: bottom adds 1 and cabin adds 2, so both checked gives 3
        ' and neither gives 0.
        If cbxB2_Entry_Bottom.Checked = True Then
            wsOpt(wsSub) = 1
            wsBBLHrs(wsSub) = lhrs_low(4)
            wsBBHHrs(wsSub) = lhrs_high(4)
        Else
            wsOpt(wsSub) = 0
            wsBBLHrs(wsSub) = Nothing
            wsBBHHrs(wsSub) = Nothing
        End If
        ' These hour fields are always cleared for this line type, so no value is left over from
        ' an earlier use of the slot.
        wsSBHrs(wsSub) = Nothing
        wsCMHrs(wsSub) = Nothing
        wsCCHrs(wsSub) = Nothing
        If cbxB2_Entry_Cabin.Checked = True Then
            wsOpt(wsSub) += 2
            wsICCLHrs(wsSub) = lhrs_low(5)
            wsICCHHrs(wsSub) = lhrs_high(5)
        Else
            wsICCLHrs(wsSub) = Nothing
            wsICCHHrs(wsSub) = Nothing
        End If
        wsLbrHrsOvr(wsSub) = txtB2_Entry_Ovr_Hrs.Text
        wsMatOvr(wsSub) = txtB2_Entry_Ovr_Mat.Text
        ' Any text in override hours makes the line use the override ("O"); otherwise Very Complex
        ' or a checked Average gives "A", and only Non Complex or Complex with Average unchecked
        ' gives "H".
        If wsLbrHrsOvr(wsSub) <> "" Then
            wsUseHigh(wsSub) = "O"      '   Override
        Else
            If cbxB2_Entry_Average.Checked = True Or varComplex = "V" Then
                wsUseHigh(wsSub) = "A"     '   Average
            Else
                wsUseHigh(wsSub) = "H"     '   High
            End If
        End If
        ' wsSub is advanced only after every array for this line is filled, so all fields of one
        ' line share the same index.
        FileChanged = True          '   Mark the file as changed to turn on the 'Save' menu function
        wsSub += 1

        '   Clear Data Screen
        X = 0
        ' Clears the screen the same way Reset does, except that the Average box is left unchecked
        ' here.
        Do Until X > 5      '   changed from 2 after adding txtB2_Entry_4
            lhrs_low(X) = Nothing
            lhrs_high(X) = Nothing
            X = X + 1
        Loop
        txtB2_Entry_1.Text = ""
        txtB2_Entry_2.Text = ""
        txtB2_Entry_3.Text = ""
        txtB2_Entry_4.Text = ""
        cbxB2_Entry_Bottom.Checked = False
        cbxB2_Entry_Cabin.Checked = False
        txtB2_Entry_Hrs1.Text = ""
        txtB2_Entry_Hrs2.Text = ""
        txtB2_Entry_Hrs3.Text = ""
        txtB2_Entry_Hrs4.Text = ""
        txtB2_Entry_Hrs5.Text = ""
        txtB2_Entry_Hrs6.Text = ""
        txtB2_Entry_Total_Low.Text = ""
        txtB2_Entry_Total_High.Text = ""
        cbxB2_Entry_Average.Checked = False
        cbxB2_Entry_High.Checked = False
        txtB2_Entry_MLow.Text = ""
        txtB2_Entry_MHigh.Text = ""
        txtB2_Entry_Ovr_Hrs.Text = ""
        txtB2_Entry_Ovr_Mat.Text = ""
        txtB2_Entry_Ovr_Mat.Tag = Nothing
        txtB2_Entry_Desc.Text = ""
        swEst = False
        btnB2_Entry_Add.Enabled = False

        '   Return to the data entry screen
        txtB2_Entry_1.Focus()       '   Set the cursor to the first index

        '   Reset the ribbon menu's save options based on the contents of wsSupplement
        mdiMain.SaveToolStripMenuItem.Enabled = True
        ' Save is always enabled after an add, but Save As only when wsSupplement is "00".
        If wsSupplement = "00" Then
            mdiMain.SaveAsToolStripMenuItem.Enabled = True
        End If
        mdiMain.SaveToolStripButton.Enabled = True

        '   Show the menu for a new line item
        Dim FrmMenu As New frmMenu()
        FrmMenu.MdiParent = mdiMain
        FrmMenu.Show()
    End Sub

    Private Sub txtB2_Entry_Desc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB2_Entry_Desc.KeyPress
        '   Cannot use a carriage return or a | in the description
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Or e.KeyChar = "|" Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtB2_Entry_Desc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB2_Entry_Desc.TextChanged
        '   Made the text box read only and the data will be entered using the menu or function keys
        txtB2_Entry_Desc.Text = txtB2_Entry_Desc.Text.Replace(System.Environment.NewLine, " ").Replace("|", "")
        ' Remaining count is MaxLength minus the current length; for example, a limit of 60 with
        ' "Repair" (6 characters) shows 54.
        txtB2_Entry_Count.Text = Format((txtB2_Entry_Desc.MaxLength - Len(txtB2_Entry_Desc.Text)), "##0")
        ' Add is enabled only when the description is non-empty and swEst is True; clearing the
        ' text always disables it.
        If txtB2_Entry_Desc.Text <> "" Then
            If swEst = True Then
                btnB2_Entry_Add.Enabled = True
            Else
                btnB2_Entry_Add.Enabled = False
            End If
        Else
            btnB2_Entry_Add.Enabled = False
        End If
    End Sub

    Private Sub txtB2_Entry_2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB2_Entry_2.GotFocus
        lblB2_Entry_2.Visible = True
    End Sub

    ''' <summary>
    ''' Same F5 behavior as the first area box, writing the dialog's answer into area 2.
    ''' </summary>
    Private Sub txtB2_Entry_2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtB2_Entry_2.KeyDown
        If e.KeyValue = Keys.F5 Then    'Calculator
            dlgS1.ShowDialog()
            txtB2_Entry_2.Text = wsAns
        End If
    End Sub

    Private Sub txtB2_Entry_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB2_Entry_2.KeyPress
        '   Only allow numbers and a decimal point
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or ((e.KeyChar = ".") And (txtB2_Entry_2.Text.IndexOf(".")) < 0)) Then
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub

    Private Sub txtB2_Entry_4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtB2_Entry_4.GotFocus
        lblB2_Entry_2.Visible = True
    End Sub
End Class
