''' <summary>
''' Keeps the repair-facility list in a grid loaded from a pipe-separated text file in the user's
''' Documents folder. The user adds, changes or deletes rows through an edit panel, the whole grid
''' can be written back to that file, and one row can be copied into the shared ws-prefixed facility
''' fields before the estimate form opens. Load fills the grid and records the highest facility
''' number. OK on the panel either overwrites the selected row or appends a row numbered one past
''' that highest, with Change_Flag telling it which. Save and Select rewrite the file only when
''' profileChanged was set by OK or Delete. When cCustRepairOnly is "Y" the form is view-only and
''' main-window file commands are switched off until the back link turns the open and new commands
''' on again.
''' </summary>
Public Class frmR1_Entry
    ''' <summary>
    ''' Full path of the profile file, set in Load and reused by every save.
    ''' </summary>
    Dim fName As String = ""
    ''' <summary>
    ''' Set by OK and Delete. Save and Select write the file only when it is True, and nothing
    ''' resets it after a save, so later Save or Select clicks write the file again.
    ''' </summary>
    Dim profileChanged As Boolean = False
    ''' <summary>
    ''' Highest facility number found in column 0. A new row takes this plus one, so file numbers 3,
    ''' 7 and 5 leave 7 here and the next added facility gets "8". Deleting rows does not lower it
    ''' during the session, but the next Load recomputes it from the rows left in the file.
    ''' </summary>
    Dim iLastRFacNum As Integer = 0
    ''' <summary>
    ''' True after Change, False after Add; OK uses it to choose between overwriting the selected
    ''' row and appending a new one.
    ''' </summary>
    Dim Change_Flag As Boolean = False

    ''' <summary>
    ''' Any loss of activation closes the form, so grid edits not yet written by Save or Select are
    ''' discarded.
    ''' </summary>
    Private Sub frmR1_Entry_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Close()
    End Sub

    Private Sub frmR1_Entry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim pField() As String
        Dim Line As String = ""

        ' The edit panel covers the grid and is shown only by Add or Change.
        Panel1.Visible = False

        ' If the file does not exist the grid starts empty and iLastRFacNum stays 0, so the first
        ' facility added gets number 1.
        fName = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\RFacility_Profile.fre"

        ' Read in Repair Facility file 
        If System.IO.File.Exists(fName) Then
            Using sr As New System.IO.StreamReader(fName)
            ' Each line holds one facility, with fields split on "|" into the grid columns in
            ' order, facility number first.
            While sr.Peek <> -1
                Line = sr.ReadLine
                pField = Split(Line, "|")
                ' Lines written by save_rfac_profile end in "|"; the empty field after it is dropped,
                ' as Mono's Rows.Add throws on more values than columns.
                ReDim Preserve pField(dgrdR1_RFacProfile.Columns.Count - 1)
                dgrdR1_RFacProfile.Rows.Add(pField)
                ' Keeps the largest number seen so that new rows are numbered above every loaded
                ' one.
                If CInt(pField(0)) > iLastRFacNum Then iLastRFacNum = CInt(pField(0))
            End While
            End Using
        End If

        ' Set buttons for customer repair mode 
        If cCustRepairOnly = "Y" Then
            ' Customer-repair mode makes the form view-only. Select also stays disabled afterwards
            ' because SelectionChanged returns early in this mode.
            mdiMain.SaveAsToolStripMenuItem.Enabled = False
            mdiMain.SaveToolStripButton.Enabled = False
            mdiMain.SaveToolStripMenuItem.Enabled = False
            mdiMain.OpenByFinalEstimatePaidInvoiceToolStripMenuItem.Enabled = False
            mdiMain.OpenEstimateToolStripMenuItem.Enabled = False
            mdiMain.OpenInvoiceToolStripMenuItem.Enabled = False
            mdiMain.OpenToolStripButton.Enabled = False
            mdiMain.OpenToolStripMenuItem.Enabled = False
            mdiMain.NewToolStripButton.Enabled = False
            mdiMain.NewToolStripMenuItem.Enabled = False
            btnR1_Entry_Select.Enabled = False
            btnR1_Entry_Submit.Enabled = False
            btnR1_Entry_Add.Enabled = False
            btnR1_Entry_Change.Enabled = False
            btnR1_Entry_Delete.Enabled = False
        End If
    End Sub

    Private Sub btnR1_Entry_Submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnR1_Entry_Submit.Click
        Dim irow As Integer = 0

        ' Only when the list changed, the shared facility fields are cleared and refilled from the
        ' row whose number matches wsRFacNum, so the estimate picks up edits to its chosen
        ' facility. If that row was deleted, the fields stay Nothing. The estimate form opens
        ' whether or not anything was saved.
        If profileChanged Then
            wsRFacName = Nothing
            wsRFacAddr1 = Nothing
            wsRFacAddr2 = Nothing
            wsRFacCity = Nothing
            wsRFacST = Nothing
            wsRFacZipCode = Nothing
            wsRFacPhone = Nothing
            wsRFacFax = Nothing
            wsRFacContact = Nothing
            wsRFacLicense = Nothing
            wsRFacEmail = Nothing

            ' loop thru grid for selected row '
            For irow = 0 To dgrdR1_RFacProfile.Rows.Count - 1
                ' Column 0 holds the facility number that Select stored in wsRFacNum.
                If dgrdR1_RFacProfile(0, irow).Value = wsRFacNum Then
                    wsRFacName = dgrdR1_RFacProfile(1, irow).Value
                    wsRFacAddr1 = dgrdR1_RFacProfile(2, irow).Value
                    wsRFacAddr2 = dgrdR1_RFacProfile(3, irow).Value
                    wsRFacCity = dgrdR1_RFacProfile(4, irow).Value
                    wsRFacST = dgrdR1_RFacProfile(5, irow).Value
                    wsRFacZipCode = dgrdR1_RFacProfile(6, irow).Value
                    wsRFacPhone = dgrdR1_RFacProfile(7, irow).Value
                    wsRFacFax = dgrdR1_RFacProfile(8, irow).Value
                    wsRFacContact = dgrdR1_RFacProfile(9, irow).Value
                    wsRFacLicense = dgrdR1_RFacProfile(10, irow).Value
                    wsRFacEmail = dgrdR1_RFacProfile(11, irow).Value
                    Exit For
                End If
            Next irow

            save_rfac_profile()

        End If
        ' Open the estimate form '
        ' Open new form
        Dim K1_Entry = New frmK1_Entry
        K1_Entry.MdiParent = mdiMain
        K1_Entry.Show()
    End Sub

    Private Sub lnklblR1_Entry_Back_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblR1_Entry_Back.LinkClicked
        If cCustRepairOnly = "Y" Then
            mdiMain.OpenByFinalEstimatePaidInvoiceToolStripMenuItem.Enabled = True
            mdiMain.OpenEstimateToolStripMenuItem.Enabled = True
            mdiMain.OpenInvoiceToolStripMenuItem.Enabled = True
            mdiMain.OpenToolStripButton.Enabled = True
            mdiMain.OpenToolStripMenuItem.Enabled = True
            mdiMain.NewToolStripButton.Enabled = True
            mdiMain.NewToolStripMenuItem.Enabled = True
            cCustRepairOnly = Nothing
            Dim Main = New FiberglassEstimator.frmMain
            Main.MdiParent = mdiMain
            Main.Show()
        Else
            ' Open the estimate form
            Dim K1_Entry = New frmK1_Entry
            K1_Entry.MdiParent = mdiMain
            K1_Entry.Show()
        End If
    End Sub

    Private Sub btnR1_Entry_Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnR1_Entry_Select.Click
        ' Counts only whole rows. With the grid's default selection mode a row is selected through
        ' its header box on the left, as the instruction label says; clicking a single cell leaves
        ' this count at 0, and the click then does nothing.
        Dim row_count As Integer
        Dim K1_Entry As frmK1_Entry

        ' make sure an estimate has been opened or so that can at least select repair facility
        If FREFileName = "" Then
            MessageBox.Show("Must open or create a new estimate first.", "Estimate error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' get the number of rows selected
        row_count = dgrdR1_RFacProfile.Rows.GetRowCount(DataGridViewElementStates.Selected)

        ' if no rows selected then just return
        If row_count = 0 Then Exit Sub

        ' there is only going to be 1 row selected so use the 1st row
        wsRFacNum = dgrdR1_RFacProfile.SelectedRows(0).Cells(0).Value      ' rac-num
        ' Cells are read by position, which matches the field order in the file. MultiSelect is
        ' off, so SelectedRows(0) is the only selected row.
        wsRFacName = dgrdR1_RFacProfile.SelectedRows(0).Cells(1).Value      ' name
        wsRFacAddr1 = dgrdR1_RFacProfile.SelectedRows(0).Cells(2).Value     ' addr1
        wsRFacAddr2 = dgrdR1_RFacProfile.SelectedRows(0).Cells(3).Value     ' addr2
        wsRFacCity = dgrdR1_RFacProfile.SelectedRows(0).Cells(4).Value      ' city
        wsRFacST = dgrdR1_RFacProfile.SelectedRows(0).Cells(5).Value        ' st
        wsRFacZipCode = dgrdR1_RFacProfile.SelectedRows(0).Cells(6).Value   ' zip
        wsRFacPhone = dgrdR1_RFacProfile.SelectedRows(0).Cells(7).Value    ' phone
        wsRFacFax = dgrdR1_RFacProfile.SelectedRows(0).Cells(8).Value     ' fax
        wsRFacContact = dgrdR1_RFacProfile.SelectedRows(0).Cells(9).Value   ' cont
        wsRFacLicense = dgrdR1_RFacProfile.SelectedRows(0).Cells(10).Value     ' lic
        wsRFacEmail = dgrdR1_RFacProfile.SelectedRows(0).Cells(11).Value     ' email

        'Save Repair Facility Profile
        If profileChanged Then
            ' Written here because this form closes when it loses activation, and unsaved edits
            ' would be lost.
            save_rfac_profile()
        End If

        FileChanged = True 'so when new estimate is selected it will prompt user
        'to save any changes to current estimate
        'before new is opened

        mdiMain.SaveToolStripMenuItem.Enabled = True

        If wsSupplement = "00" Then ' Cannot save as when a Supplement 
            mdiMain.SaveAsToolStripMenuItem.Enabled = True
        End If

        ' Save is re-enabled here because customer-repair mode may have disabled it in Load.
        mdiMain.SaveToolStripButton.Enabled = True

        ' Open the estimate form
        K1_Entry = New frmK1_Entry
        K1_Entry.MdiParent = mdiMain
        K1_Entry.Show()
    End Sub

    ''' <summary>
    ''' Overwrites the file with every grid row in its current display order, so a column sort done
    ''' by the user is kept. Each cell is followed by "|", so a row ends with a trailing separator,
    ''' e.g. "8|Name|...|email|".
    ''' </summary>
    Private Sub save_rfac_profile()
        Dim line As String
        Dim irow As Integer = 0
        Dim icol As Integer = 0
        Dim data As String = ""
        Dim Write_Line As String = ""
        Dim sw As New IO.StreamWriter(fName, False)

        ' Write the grid data to the file.
        For irow = 0 To dgrdR1_RFacProfile.Rows.Count - 1
            For icol = 0 To dgrdR1_RFacProfile.Columns.Count - 1
                ' A cell that was never set is written as empty text, so every row keeps one field
                ' per column and positions line up on reload.
                If dgrdR1_RFacProfile(icol, irow).Value IsNot Nothing Then
                    ' A '|' inside a value is stored as a broken bar so each line keeps one field per column.
                    line = Replace(CStr(dgrdR1_RFacProfile(icol, irow).Value), "|", ChrW(166))
                Else
                    line = ""
                End If
                Write_Line = Write_Line & line & "|"     ' Separate by "|" for now
            Next icol
            sw.WriteLine(Write_Line)
            Write_Line = ""
        Next irow

        sw.Close()          ' Close the file

    End Sub

    ''' <summary>
    ''' Select is enabled only when exactly one row is selected; in customer-repair mode it keeps
    ''' the disabled state set in Load.
    ''' </summary>
    Private Sub dgrdR1_RFacProfile_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgrdR1_RFacProfile.SelectionChanged
        If cCustRepairOnly = "Y" Then
            Exit Sub ' Customer repair mode 
        End If
        If dgrdR1_RFacProfile.Rows.GetRowCount(DataGridViewElementStates.Selected) = 1 Then
            btnR1_Entry_Select.Enabled = True
        Else
            btnR1_Entry_Select.Enabled = False
        End If
    End Sub

    Private Sub btnR1_Entry_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnR1_Entry_OK.Click
        ' Name is the only required field; every other field may be left blank.
        If txtR1_Entry_Name.Text = "" Then
            MessageBox.Show("Repair Facility name is required", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Change mode writes to whichever row is selected when OK is pressed and keeps that row's
        ' number in column 0.
        If Change_Flag = True Then
            ' Write the screen to the selected grid entry
            dgrdR1_RFacProfile.SelectedRows(0).Cells(1).Value = txtR1_Entry_Name.Text
            dgrdR1_RFacProfile.SelectedRows(0).Cells(2).Value = txtR1_Entry_Addr1.Text
            dgrdR1_RFacProfile.SelectedRows(0).Cells(3).Value = txtR1_Entry_Addr2.Text
            dgrdR1_RFacProfile.SelectedRows(0).Cells(4).Value = txtR1_Entry_City.Text
            dgrdR1_RFacProfile.SelectedRows(0).Cells(5).Value = txtR1_Entry_State.Text
            dgrdR1_RFacProfile.SelectedRows(0).Cells(6).Value = txtR1_Entry_ZipCode.Text
            dgrdR1_RFacProfile.SelectedRows(0).Cells(7).Value = txtR1_Entry_Phone.Text
            dgrdR1_RFacProfile.SelectedRows(0).Cells(8).Value = txtR1_Entry_Fax.Text
            dgrdR1_RFacProfile.SelectedRows(0).Cells(9).Value = txtR1_Entry_Contact.Text
            dgrdR1_RFacProfile.SelectedRows(0).Cells(10).Value = txtR1_Entry_License.Text
            dgrdR1_RFacProfile.SelectedRows(0).Cells(11).Value = txtR1_Entry_Email.Text

        Else
            ' Add the screen to the end of the grid
            iLastRFacNum = iLastRFacNum + 1
            ' Add mode: with iLastRFacNum at 7, the counter becomes 8 and the new row is numbered
            ' "8".
            dgrdR1_RFacProfile.Rows.Add(iLastRFacNum.ToString, txtR1_Entry_Name.Text, txtR1_Entry_Addr1.Text, txtR1_Entry_Addr2.Text, txtR1_Entry_City.Text, txtR1_Entry_State.Text, txtR1_Entry_ZipCode.Text, txtR1_Entry_Phone.Text, txtR1_Entry_Fax.Text, txtR1_Entry_Contact.Text, txtR1_Entry_License.Text, txtR1_Entry_Email.Text)
        End If

        ' Marks the list as changed and enables Save; the file itself is written only by Save or
        ' Select.
        Panel1.Visible = False
        profileChanged = True
        btnR1_Entry_Submit.Enabled = True
    End Sub

    Private Sub btnR1_Entry_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnR1_Entry_Cancel.Click
        ' Leaves the grid untouched; Change_Flag keeps its value until the next Add or Change sets
        ' it.
        Panel1.Visible = False
    End Sub

    Private Sub btnR1_Entry_Change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnR1_Entry_Change.Click
        ' get the number of rows selected
        Dim row_count As Integer
        row_count = dgrdR1_RFacProfile.Rows.GetRowCount(DataGridViewElementStates.Selected)

        ' if no rows selected then just return
        If row_count = 0 Then Exit Sub

        ' there is only going to be 1 row selected so use the 1st row
        txtR1_Entry_Name.Text = dgrdR1_RFacProfile.SelectedRows(0).Cells(1).Value
        ' Cell values go straight into the text boxes; a cell that was never set shows as an empty
        ' box.
        txtR1_Entry_Addr1.Text = dgrdR1_RFacProfile.SelectedRows(0).Cells(2).Value
        txtR1_Entry_Addr2.Text = dgrdR1_RFacProfile.SelectedRows(0).Cells(3).Value
        txtR1_Entry_City.Text = dgrdR1_RFacProfile.SelectedRows(0).Cells(4).Value
        txtR1_Entry_State.Text = dgrdR1_RFacProfile.SelectedRows(0).Cells(5).Value
        txtR1_Entry_ZipCode.Text = dgrdR1_RFacProfile.SelectedRows(0).Cells(6).Value
        txtR1_Entry_Phone.Text = dgrdR1_RFacProfile.SelectedRows(0).Cells(7).Value
        txtR1_Entry_Fax.Text = dgrdR1_RFacProfile.SelectedRows(0).Cells(8).Value
        txtR1_Entry_Contact.Text = dgrdR1_RFacProfile.SelectedRows(0).Cells(9).Value
        txtR1_Entry_License.Text = dgrdR1_RFacProfile.SelectedRows(0).Cells(10).Value
        txtR1_Entry_Email.Text = dgrdR1_RFacProfile.SelectedRows(0).Cells(11).Value

        ' Makes OK overwrite the selected row instead of appending.
        Change_Flag = True

        Panel1.Visible = True

        txtR1_Entry_Name.Focus() ' Position cursor to name line
    End Sub

    Private Sub btnR1_Entry_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnR1_Entry_Delete.Click
        ' get the number of rows selected
        Dim row_count As Integer
        row_count = dgrdR1_RFacProfile.Rows.GetRowCount(DataGridViewElementStates.Selected)

        ' if no rows selected then just return
        If row_count = 0 Then Exit Sub

        ' remove the selected row
        dgrdR1_RFacProfile.Rows.Remove(dgrdR1_RFacProfile.SelectedRows(0))

        ' The deletion stays in the grid until Save or Select writes the file, and iLastRFacNum is
        ' not lowered.
        profileChanged = True
        btnR1_Entry_Submit.Enabled = True    'enable submit button so when going back to estimate it prompts to save changes

    End Sub

    Private Sub btnR1_Entry_Add_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnR1_Entry_Add.Click
        txtR1_Entry_Name.Text = Nothing
        txtR1_Entry_Addr1.Text = Nothing
        txtR1_Entry_Addr2.Text = Nothing
        txtR1_Entry_City.Text = Nothing
        txtR1_Entry_State.Text = Nothing
        txtR1_Entry_ZipCode.Text = Nothing
        txtR1_Entry_Phone.Text = Nothing
        txtR1_Entry_Fax.Text = Nothing
        txtR1_Entry_Contact.Text = Nothing
        txtR1_Entry_License.Text = Nothing
        txtR1_Entry_Email.Text = Nothing

        'set flag to determine if change button was clicked
        Change_Flag = False

        ' All fields were cleared and Change_Flag was set to False above, so OK will append a row
        ' with the next number.
        Panel1.Visible = True
        txtR1_Entry_Name.Focus() 'position cursor to Name field
    End Sub
End Class
