''' <summary>
''' Keeps the grid as the working copy of the profile file. Load fills it, the Panel1 editor adds or
''' edits rows in it, and only save_cust_profile writes it back, called from Submit or Select when
''' profileChanged is set. Select copies one row into the shared ws customer fields for the open
''' estimate.
''' </summary>
Public Class frmL1_Entry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Full path of the profile file; set in Load and reused by save_cust_profile, so reads and
    ''' writes go to the same file.
    ''' </summary>
    Dim fName As String = ""
    ''' <summary>
    ''' Set by OK and Delete; Submit and Select write the file only when it is True, so an untouched
    ''' grid is never rewritten.
    ''' </summary>
    Dim profileChanged As Boolean = False
    ''' <summary>
    ''' Highest customer number seen. Load raises it to the file maximum and OK adds one before each
    ''' new row. Example: file numbers 3, 7 and 5 leave 7, so the next new customer gets 8; deleting
    ''' 8 and adding again gives 9, because Delete never lowers it.
    ''' </summary>
    Dim iLastCustNum As Integer = 0
    ''' <summary>
    ''' True after Change and False after Add; OK reads it to choose between editing the selected
    ''' row and appending a new one.
    ''' </summary>
    Dim Change_Flag As Boolean = False
    Private Sub frmL1_Entry_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        'frmL1_Entry_Deactivate - if form loses focus, make it look like the stuff
        '  beind it is really deactived.
        Me.Close()
    End Sub

    Private Sub frmL1_Entry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sAryString() As String
        Dim sLine As String = ""
        ' Panel1 covers the same area as the grid, so it starts hidden and only Add or Change
        ' opens it.
        Panel1.Visible = False
        ' The file sits in the user's Documents folder; when it is absent the grid starts empty
        ' and the first new customer gets number 1.
        fName = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Customer_Profile.fre"
        If System.IO.File.Exists(fName) Then
            Using oRead As System.IO.StreamReader = _
                New System.IO.StreamReader(fName)
            ' Peek returns -1 at end of stream, so each pass reads exactly one line.
            While oRead.Peek <> -1
                sLine = oRead.ReadLine()
                ' Fields come in grid column order with the customer number first; lines written
                ' by save_cust_profile end in '|', so Split also yields an empty last field, which
                ' is dropped here: Mono's Rows.Add throws on more values than columns.
                sAryString = Split(sLine, "|")
                ReDim Preserve sAryString(Me.dgrdL1_CustProfile.Columns.Count - 1)
                Me.dgrdL1_CustProfile.Rows.Add(sAryString)
                ' CInt throws on a first field it cannot convert, such as an empty string, so
                ' every line needs a numeric customer number.
                If CInt(sAryString(0)) > iLastCustNum Then iLastCustNum = CInt(sAryString(0))
            End While
            End Using
        End If
        ' In repair-only mode the screen is view only: the main window's Open, New and Save items
        ' and every action button here are disabled, leaving only the back link.
        If GlobalVar.cCustRepairOnly = "Y" Then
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
            btnL1_Entry_Select.Enabled = False
            btnL1_Entry_Submit.Enabled = False
            btnL1_Entry_Add.Enabled = False
            btnL1_Entry_Change.Enabled = False
            btnL1_Entry_Delete.Enabled = False
        End If
    End Sub

    Private Sub btnL1_Entry_Submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnL1_Entry_Submit.Click
        'btnL1_Entry_Submit Click: save customer profile file, and go to L1 menu
        '   foreground.
        Dim iRowIndex As Integer = 0
        ' Before writing, the estimate's cached customer fields are cleared and refilled from the
        ' row whose number matches wsCustNum, so edits made here to that customer carry into the
        ' estimate; if that row was deleted they stay Nothing.
        If profileChanged Then
            wsCustName = Nothing
            wsCustAddr1 = Nothing
            wsCustAddr2 = Nothing
            wsCustCity = Nothing
            wsCustST = Nothing
            wsCustZipCode = Nothing
            wsCustPhoneHome = Nothing
            wsCustPhoneCell = Nothing
            wsCustPhoneWork = Nothing
            wsCustEmail = Nothing
            ' AllowUserToAddRows is off, so Rows.Count has no trailing blank row to skip.
            For iRowIndex = 0 To Me.dgrdL1_CustProfile.Rows.Count - 1


                ' Cell 0 is the hidden customer number column; the first match is copied and ends
                ' the scan.
                If Me.dgrdL1_CustProfile.Item(0, iRowIndex).Value = wsCustNum Then
                    wsCustName = Me.dgrdL1_CustProfile.Item(1, iRowIndex).Value
                    wsCustAddr1 = Me.dgrdL1_CustProfile.Item(2, iRowIndex).Value
                    wsCustAddr2 = Me.dgrdL1_CustProfile.Item(3, iRowIndex).Value
                    wsCustCity = Me.dgrdL1_CustProfile.Item(4, iRowIndex).Value
                    wsCustST = Me.dgrdL1_CustProfile.Item(5, iRowIndex).Value
                    wsCustZipCode = Me.dgrdL1_CustProfile.Item(6, iRowIndex).Value
                    wsCustPhoneHome = Me.dgrdL1_CustProfile.Item(7, iRowIndex).Value
                    wsCustPhoneCell = Me.dgrdL1_CustProfile.Item(8, iRowIndex).Value
                    wsCustPhoneWork = Me.dgrdL1_CustProfile.Item(9, iRowIndex).Value
                    wsCustEmail = Me.dgrdL1_CustProfile.Item(10, iRowIndex).Value
                    Exit For
                End If
            Next
            save_cust_profile()
        End If
        ' The menu is shown whether or not anything was saved.
        Dim fm_L1_Menu As New frmMenu
        fm_L1_Menu.MdiParent = mdiMain
        fm_L1_Menu.Show()
    End Sub

    ''' <summary>
    ''' This path never calls save_cust_profile, so grid changes not already written by Submit or
    ''' Select are not saved from here.
    ''' </summary>
    Private Sub lnklblL1_Entry_Back_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblL1_Entry_Back.LinkClicked
        'lnklblL1_Entry_Back: go to main menu foreground.
        If GlobalVar.cCustRepairOnly = "Y" Then
            ' Restores the Open and New items that Load turned off; the Save items are left
            ' disabled.
            mdiMain.OpenByFinalEstimatePaidInvoiceToolStripMenuItem.Enabled = True
            mdiMain.OpenEstimateToolStripMenuItem.Enabled = True
            mdiMain.OpenInvoiceToolStripMenuItem.Enabled = True
            mdiMain.OpenToolStripButton.Enabled = True
            mdiMain.OpenToolStripMenuItem.Enabled = True
            mdiMain.NewToolStripButton.Enabled = True
            mdiMain.NewToolStripMenuItem.Enabled = True
            ' Clearing the flag makes later checks for "Y" fail, ending repair-only mode; that
            ' mode returns to frmMain while normal mode returns to frmMenu.
            cCustRepairOnly = vbNullChar

            Dim fm_L0_Main As New frmMain
            fm_L0_Main.MdiParent = mdiMain
            fm_L0_Main.Show()
        Else
            Dim fm_L1_Menu As New frmMenu
            fm_L1_Menu.MdiParent = mdiMain
            fm_L1_Menu.Show()
        End If
    End Sub

    Private Sub btnL1_Entry_Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnL1_Entry_Select.Click
        'btnL1_Entry_Select Click: customer number and data in customer file selected
        '  for estimate.  Go to L1 menu foreground.
        If FREFileName = "" Then
            ' A customer can only be attached once an estimate is open or new, shown by a
            ' non-empty FREFileName.
            MessageBox.Show("Must open or create a new estimate first.", "Estimate error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim iSelectedRowCount As Integer
        ' Determine the number of rows selected. 
        iSelectedRowCount = _
            dgrdL1_CustProfile.Rows. _
                GetRowCount(DataGridViewElementStates.Selected)

        ' MultiSelect is off, so the count is 0 or 1; at 0 nothing changes.
        If iSelectedRowCount = 0 Then Exit Sub
        ' All eleven cells, customer number included, are copied in grid column order into the
        ' shared ws fields, so the estimate holds its own copy of this customer.
        wsCustNum = dgrdL1_CustProfile.SelectedRows(0).Cells(0).Value
        wsCustName = dgrdL1_CustProfile.SelectedRows(0).Cells(1).Value
        wsCustAddr1 = dgrdL1_CustProfile.SelectedRows(0).Cells(2).Value
        wsCustAddr2 = dgrdL1_CustProfile.SelectedRows(0).Cells(3).Value
        wsCustCity = dgrdL1_CustProfile.SelectedRows(0).Cells(4).Value
        wsCustST = dgrdL1_CustProfile.SelectedRows(0).Cells(5).Value
        wsCustZipCode = dgrdL1_CustProfile.SelectedRows(0).Cells(6).Value
        wsCustPhoneHome = dgrdL1_CustProfile.SelectedRows(0).Cells(7).Value
        wsCustPhoneCell = dgrdL1_CustProfile.SelectedRows(0).Cells(8).Value
        wsCustPhoneWork = dgrdL1_CustProfile.SelectedRows(0).Cells(9).Value
        wsCustEmail = dgrdL1_CustProfile.SelectedRows(0).Cells(10).Value
        ' Pending grid edits are written first so the file matches the customer just selected.
        If profileChanged = True Then
            save_cust_profile()
        End If
        ' Marks the estimate as modified and enables Save; Save As is enabled only when
        ' wsSupplement is "00".
        FileChanged = True
        mdiMain.SaveToolStripMenuItem.Enabled = True
        If wsSupplement = "00" Then
            mdiMain.SaveAsToolStripMenuItem.Enabled = True
        End If
        mdiMain.SaveToolStripButton.Enabled = True
        Dim fm_L1_Menu As New frmMenu
        fm_L1_Menu.MdiParent = mdiMain
        fm_L1_Menu.Show()
    End Sub

    ''' <summary>
    ''' Overwrites the whole file (append False) with one line per grid row, every cell followed by
    ''' '|'. Example: a row with number 4, name A and nine empty cells is written as "4|A|" followed
    ''' by nine more '|' characters, eleven in all.
    ''' </summary>
    Private Sub save_cust_profile()
        Dim sCol As String
        Dim iColIdx As Integer = 0
        Dim iRowIndex As Integer = 0
        Dim sLine As String = ""
        Dim oWrite As New System.IO.StreamWriter(fName, False)
        ' Rows are written in the grid's current order, so a column sort made on screen changes
        ' the line order in the file.
        For iRowIndex = 0 To Me.dgrdL1_CustProfile.Rows.Count - 1
            For iColIdx = 0 To Me.dgrdL1_CustProfile.Columns.Count - 1
                ' Cells holding Nothing are written as empty fields, so every line keeps the same
                ' field positions.
                If Not Me.dgrdL1_CustProfile.Item(iColIdx, iRowIndex).Value Is Nothing Then
                    ' A '|' inside a value is stored as a broken bar so each line keeps eleven fields.
                    sCol = Replace(CStr(Me.dgrdL1_CustProfile.Item(iColIdx, iRowIndex).Value), "|", ChrW(166))
                Else
                    sCol = ""
                End If
                sLine = sLine & sCol & "|"

            Next
            oWrite.WriteLine(sLine)
            sLine = ""
        Next
        ' Close flushes the writer; the file is complete only after this call.
        oWrite.Close()
    End Sub

    Private Sub dgrdL1_CustProfile_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgrdL1_CustProfile.SelectionChanged
        'dgrdL1_CustProfile SelectionChanged: examine selected rows to determine whether
        '   to enable the Select button.
        If GlobalVar.cCustRepairOnly = "Y" Then Exit Sub
        Dim iSelectedRowCount As Integer

        ' Determine the number of rows selected. 
        iSelectedRowCount = _
            dgrdL1_CustProfile.Rows. _
                GetRowCount(DataGridViewElementStates.Selected)

        ' Select is enabled only with exactly one selected row; in repair-only mode the early exit
        ' keeps it disabled, as Load left it.
        If iSelectedRowCount = 1 Then
            btnL1_Entry_Select.Enabled = True
        Else
            btnL1_Entry_Select.Enabled = False
        End If
    End Sub

    Private Sub btnL1_Entry_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnL1_Entry_OK.Click
        'btnL1_Entry_OK Click - put the entered data in the grid (change selected row
        '          or add a new row), hide Panel1 and enable saving.
        If (txtL1_Entry_Name.Text = "") Then
            ' Only the name is required; the other boxes may be empty and are stored as empty
            ' strings.
            System.Windows.Forms.MessageBox.Show("Customer name is required", _
                                                 "Validation Error", _
                                                 System.Windows.Forms.MessageBoxButtons.OK, _
                                                 Windows.Forms.MessageBoxIcon.Error)
            Return
        End If
        ' Editing overwrites cells 1 to 10 of the selected row in place; the customer number in
        ' cell 0 is kept.
        If Change_Flag Then
            dgrdL1_CustProfile.SelectedRows(0).Cells(1).Value = txtL1_Entry_Name.Text
            dgrdL1_CustProfile.SelectedRows(0).Cells(2).Value = txtL1_Entry_Addr1.Text
            dgrdL1_CustProfile.SelectedRows(0).Cells(3).Value = txtL1_Entry_Addr2.Text
            dgrdL1_CustProfile.SelectedRows(0).Cells(4).Value = txtL1_Entry_City.Text
            dgrdL1_CustProfile.SelectedRows(0).Cells(5).Value = txtL1_Entry_State.Text
            dgrdL1_CustProfile.SelectedRows(0).Cells(6).Value = txtL1_Entry_ZipCode.Text
            dgrdL1_CustProfile.SelectedRows(0).Cells(7).Value = txtL1_Entry_HomePhone.Text
            dgrdL1_CustProfile.SelectedRows(0).Cells(8).Value = txtL1_Entry_CellPhone.Text
            dgrdL1_CustProfile.SelectedRows(0).Cells(9).Value = txtL1_Entry_WorkPhone.Text
            dgrdL1_CustProfile.SelectedRows(0).Cells(10).Value = txtL1_Entry_Email.Text
        Else
            ' A new row takes the next number after the highest seen, stored as a string like the
            ' numbers read from the file.
            iLastCustNum = iLastCustNum + 1
            dgrdL1_CustProfile.Rows.Add(iLastCustNum.ToString, txtL1_Entry_Name.Text, txtL1_Entry_Addr1.Text, _
                                        txtL1_Entry_Addr2.Text, txtL1_Entry_City.Text, txtL1_Entry_State.Text, _
                                        txtL1_Entry_ZipCode.Text, txtL1_Entry_HomePhone.Text, txtL1_Entry_CellPhone.Text, _
                                        txtL1_Entry_WorkPhone.Text, txtL1_Entry_Email.Text)
        End If
        Panel1.Visible = False
        ' Marks pending changes and enables Save; nothing is written to disk until Submit or
        ' Select.
        profileChanged = True
        btnL1_Entry_Submit.Enabled = True
    End Sub

    ''' <summary>
    ''' Discards the box contents without touching the grid or Change_Flag; the next Add or Change
    ''' resets both.
    ''' </summary>
    Private Sub btnL1_Entry_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnL1_Entry_Cancel.Click
        'btnL1_Entry_Cancel Click - hide Panel1
        Panel1.Visible = False
    End Sub

    Private Sub btnL1_Entry_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnL1_Entry_Add.Click
        'btnL1_Entry_Add Click - clear data entry boxes in Panel1,
        '           show Panel1, focus cursor on Name.
        txtL1_Entry_Name.Text = Nothing
        ' Clearing every box keeps values left over from an earlier Change out of a new customer.
        txtL1_Entry_Addr1.Text = Nothing
        txtL1_Entry_Addr2.Text = Nothing
        txtL1_Entry_City.Text = Nothing
        txtL1_Entry_State.Text = Nothing
        txtL1_Entry_ZipCode.Text = Nothing
        txtL1_Entry_HomePhone.Text = Nothing
        txtL1_Entry_CellPhone.Text = Nothing
        txtL1_Entry_WorkPhone.Text = Nothing
        txtL1_Entry_Email.Text = Nothing
        Change_Flag = False
        Panel1.Visible = True
        txtL1_Entry_Name.Focus()
    End Sub

    Private Sub btnL1_Entry_Change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnL1_Entry_Change.Click
        'btnL1_Entry_Change Click - read selected row into txtL1_Entry boxes 
        '              set flag to indicate update for OK click.
        '              show Panel1 
        Dim iSelectedRowCount As Integer
        ' Determine the number of rows selected. 
        iSelectedRowCount = _
            dgrdL1_CustProfile.Rows. _
                GetRowCount(DataGridViewElementStates.Selected)
        ' With nothing selected the panel stays hidden and Change_Flag is unchanged.
        If iSelectedRowCount = 0 Then Exit Sub
        ' Cell values are Objects; an empty cell's Nothing shows as empty text.
        txtL1_Entry_Name.Text = dgrdL1_CustProfile.SelectedRows(0).Cells(1).Value
        txtL1_Entry_Addr1.Text = dgrdL1_CustProfile.SelectedRows(0).Cells(2).Value
        txtL1_Entry_Addr2.Text = dgrdL1_CustProfile.SelectedRows(0).Cells(3).Value
        txtL1_Entry_City.Text = dgrdL1_CustProfile.SelectedRows(0).Cells(4).Value
        txtL1_Entry_State.Text = dgrdL1_CustProfile.SelectedRows(0).Cells(5).Value
        txtL1_Entry_ZipCode.Text = dgrdL1_CustProfile.SelectedRows(0).Cells(6).Value
        txtL1_Entry_HomePhone.Text = dgrdL1_CustProfile.SelectedRows(0).Cells(7).Value
        txtL1_Entry_CellPhone.Text = dgrdL1_CustProfile.SelectedRows(0).Cells(8).Value
        txtL1_Entry_WorkPhone.Text = dgrdL1_CustProfile.SelectedRows(0).Cells(9).Value
        txtL1_Entry_Email.Text = dgrdL1_CustProfile.SelectedRows(0).Cells(10).Value
        Change_Flag = True
        Panel1.Visible = True
        txtL1_Entry_Name.Focus()

    End Sub

    Private Sub btnL1_Entry_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnL1_Entry_Delete.Click
        'btnL1_Entry_Delete Click - remove row from grid.
        '               set file changed flag.
        Dim iSelectedRowCount As Integer

        ' Determine the number of rows selected. 
        iSelectedRowCount = _
            dgrdL1_CustProfile.Rows. _
                GetRowCount(DataGridViewElementStates.Selected)
        ' With MultiSelect off, SelectedRows(0) is the only selected row; its number is not reused
        ' because iLastCustNum is left unchanged.
        If iSelectedRowCount = 0 Then Exit Sub
        dgrdL1_CustProfile.Rows.Remove(dgrdL1_CustProfile.SelectedRows(0))
        profileChanged = True
        btnL1_Entry_Submit.Enabled = True
 
    End Sub
End Class
