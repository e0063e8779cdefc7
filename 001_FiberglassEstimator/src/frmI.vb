''' <summary>
''' Shows the worksheet arrays (wsRecType, wsDesc, the labor and material arrays) as a grid in three
''' sections, each opened by a heading row marked "Z" in hidden column 0. Every other row holds its
''' array index in column 0, which edits and deletions use to reach the matching array element.
''' Load_Worksheet fills the grid once and then sets Grid_Loaded, so the cell events ignore the rows
''' added while loading. An edit passes through CellValidating (checks input, sets Cell_Validated),
''' then CellValueChanged (turns that into Cell_Updated), then CellValidated (writes the value back
''' to the arrays and sets FileChanged).
''' </summary>
Public Class frmI
    ''' <summary>
    ''' Stays False while Load_Worksheet adds rows, so CellEnter, CellValueChanged, CellValidating
    ''' and CellValidated do nothing during loading.
    ''' </summary>
    Dim Grid_Loaded As Boolean = False
    ''' <summary>
    ''' Set only by CellValueChanged after a passed validation, and cleared by CellValidated once it
    ''' has written the value back.
    ''' </summary>
    Dim Cell_Updated As Boolean = False
    ''' <summary>
    ''' Set True by CellValidating only for an accepted entry in columns 1, 2, 3 or 5;
    ''' CellValueChanged clears it, so one passed validation allows one write-back.
    ''' </summary>
    Dim Cell_Validated As Boolean = False  'Prevents validation code stepping on itself.

    ''' <summary>
    ''' The form closes whenever it is deactivated, so it does not stay open behind another form.
    ''' </summary>
    Private Sub frmI_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Me.Close()
    End Sub

    Private Sub frmI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Load_Worksheet()
    End Sub

    ''' <summary>
    ''' wsUseHigh picks which figures of record wsNdx go into the Labor (3) and Material (5)
    ''' columns: "O" shows the override pair, "H" the high pair, and anything else the low pair.
    ''' </summary>
    Private Sub Show_Hours_And_Material(ByVal ArrayWsRow() As String, ByVal wsNdx As Integer)
        If wsUseHigh(wsNdx) = "O" Then
            ArrayWsRow(3) = wsLbrHrsOvr(wsNdx)
            ArrayWsRow(5) = wsMatOvr(wsNdx)
        ElseIf wsUseHigh(wsNdx) = "H" Then
            ArrayWsRow(3) = wsLbrHrsHigh(wsNdx)
            ArrayWsRow(5) = wsMatHigh(wsNdx)
        Else
            ArrayWsRow(3) = wsLbrHrsLow(wsNdx)
            ArrayWsRow(5) = wsMatLow(wsNdx)
        End If
    End Sub

    ''' <summary>
    ''' Each six-element row array fills grid columns 0 to 5; the Delete checkbox in column 6 is
    ''' left unset. Three passes over records 0 to wsSub - 1 place each record under its section
    ''' heading, e.g. a "C2" record at index 4 goes under Repair with column 0 = 4.
    ''' </summary>
    Private Sub Load_Worksheet()
        Dim ArrayWsRow(5) As String

        ArrayWsRow(0) = ""
        ArrayWsRow(1) = ""
        ArrayWsRow(2) = ""
        ArrayWsRow(3) = ""
        ArrayWsRow(4) = ""
        ArrayWsRow(5) = ""

        ' The "Z" marker makes this row read-only below and makes CellValidating skip it.
        ArrayWsRow(0) = "Z"       'Repair section heading row.
        ArrayWsRow(1) = ""
        ArrayWsRow(2) = "==== Repair ===="
        ArrayWsRow(3) = ""
        ArrayWsRow(4) = ""
        ArrayWsRow(5) = ""
        dgWorkSheet.Rows.Add(ArrayWsRow)

        '   Add repair section rows.
        For wsNdx As Integer = 0 To wsSub - 1
            ' Types are matched by prefix, so any type starting with "B" or "G" qualifies. Records
            ' deleted as "ZZZ" match none of the three sections and are not reloaded.
            If Mid(wsRecType(wsNdx), 1, 1) = "B" Or Mid(wsRecType(wsNdx), 1, 2) = "C2" _
                    Or Mid(wsRecType(wsNdx), 1, 1) = "G" Then
                'wsRecType = B, C2 or G
                '   Column indexes:  0 = wsNdx, 1 = wsPartNbr, 2 = wsDesc, 3 = wsLbrHrsOvr,
                '       5 = wsMatOvr.
                ArrayWsRow(0) = wsNdx
                ArrayWsRow(1) = ""
                ArrayWsRow(2) = wsDesc(wsNdx)
                Show_Hours_And_Material(ArrayWsRow, wsNdx)

                ' Column 4 (Quantity) stays empty here because the heading row cleared it and this
                ' loop never sets it.
                dgWorkSheet.Rows.Add(ArrayWsRow)
            End If
        Next wsNdx

        ArrayWsRow(0) = "Z"       'Refinish section heading row.
        ArrayWsRow(1) = ""
        ArrayWsRow(2) = "==== Refinish ===="
        ArrayWsRow(3) = ""
        ArrayWsRow(4) = ""
        ArrayWsRow(5) = ""
        dgWorkSheet.Rows.Add(ArrayWsRow)

        '   Add refinish section rows.
        For wsNdx As Integer = 0 To wsSub - 1
            ' Refinish takes the C1, C3 and D prefixes, which the Repair test does not match, so
            ' no record appears in both sections.
            If Mid(wsRecType(wsNdx), 1, 2) = "C1" Or Mid(wsRecType(wsNdx), 1, 2) = "C3" _
                    Or Mid(wsRecType(wsNdx), 1, 1) = "D" Then
                'wsRecType = C1 or C3 or D
                '   Column indexes:  0 = wsNdx, 1 = wsPartNbr, 2 = wsDesc, 3 = wsLbrHrsOvr,
                '       5 = wsMatOvr.
                ArrayWsRow(0) = wsNdx
                ArrayWsRow(1) = ""
                ArrayWsRow(2) = wsDesc(wsNdx)
                Show_Hours_And_Material(ArrayWsRow, wsNdx)
                dgWorkSheet.Rows.Add(ArrayWsRow)
            End If
        Next wsNdx

        ArrayWsRow(0) = "Z"       'Hardware/Mechanical section heading row.
        ArrayWsRow(1) = ""
        ArrayWsRow(2) = "==== Hardware/Mechanical ===="
        ArrayWsRow(3) = ""
        ArrayWsRow(4) = ""
        ArrayWsRow(5) = ""
        dgWorkSheet.Rows.Add(ArrayWsRow)

        '   Add hardware and mechanical section rows.
        For wsNdx As Integer = 0 To wsSub - 1
            ' Only records whose type starts with "E" or "F" reach the Hardware/Mechanical
            ' section.
            If Mid(wsRecType(wsNdx), 1, 1) = "E" Or Mid(wsRecType(wsNdx), 1, 1) = "F" Then
                'wsRecType = E or F
                '   Column indexes:  0 = wsNdx, 1 = wsPartNbr, 2 = wsDesc, 3 = wsLbrHrsOvr,
                '       4 = wsF1SqFt 5 = wsMatOvr.
                ArrayWsRow(0) = wsNdx
                ' Only F2 lines show a part number; every other line gets "", which locks its part
                ' cell below.
                If Mid(wsRecType(wsNdx), 1, 2) = "F2" Then
                    ArrayWsRow(1) = wsPartNbr(wsNdx)
                Else
                    ArrayWsRow(1) = ""
                End If

                ArrayWsRow(2) = wsDesc(wsNdx)
                ' E lines show the pair wsUseHigh picks, as above, and no quantity (not an earlier
                ' F line's); F lines show the override pair plus wsF1SqFt in the read-only
                ' Quantity column.
                If Mid(wsRecType(wsNdx), 1, 1) = "E" Then
                    ArrayWsRow(4) = ""
                    Show_Hours_And_Material(ArrayWsRow, wsNdx)
                Else
                    ArrayWsRow(3) = wsLbrHrsOvr(wsNdx)
                    ArrayWsRow(4) = wsF1SqFt(wsNdx)
                    ArrayWsRow(5) = wsMatOvr(wsNdx)
                End If
                dgWorkSheet.Rows.Add(ArrayWsRow)
            End If
        Next wsNdx

        '   Disable reading and update from section heading rows.
        For dgRowsNdx As Integer = dgWorkSheet.RowCount - 1 To 0 Step -1
            ' Heading rows lock Delete, Part, Description, Labor and Material, so they cannot be
            ' checked for deletion or edited.
            If dgWorkSheet.Rows(dgRowsNdx).Cells(0).Value = "Z" Then
                dgWorkSheet.Rows(dgRowsNdx).Cells(6).ReadOnly = True
                dgWorkSheet.Rows(dgRowsNdx).Cells(1).ReadOnly = True
                dgWorkSheet.Rows(dgRowsNdx).Cells(2).ReadOnly = True
                dgWorkSheet.Rows(dgRowsNdx).Cells(3).ReadOnly = True
                dgWorkSheet.Rows(dgRowsNdx).Cells(5).ReadOnly = True
            End If

            '   Disable editing of part number for non-F2 (part or kit) lines.
            If dgWorkSheet.Rows(dgRowsNdx).Cells(1).Value = "" Then
                dgWorkSheet.Rows(dgRowsNdx).Cells(1).ReadOnly = True
            End If
        Next dgRowsNdx

        ' Enables the grid event handlers only after every row exists.
        Grid_Loaded = True
    End Sub

    Private Sub btnI_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnI_OK.Click
        ' Opens a new main menu as a child of mdiMain; this form is not closed in this handler.
        Dim main_menu As New frmMenu
        main_menu.MdiParent = mdiMain
        main_menu.Show()
    End Sub

    Private Sub btnI_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnI_Delete.Click
        '   This will work backward thru the worksheet.  Any rows checked for deletion will be removed.
        '   The wsRecType value of a deleted row will be marked as "ZZZ".
        '   The dgRecIndex column value for that row will be used to identify that array element.

        Dim wsNbr As Integer

        ' Walking from the last row keeps the indexes of rows not yet visited valid after each
        ' Remove.
        For dgRowNdx As Integer = dgWorkSheet.RowCount - 1 To 0 Step -1
            If dgWorkSheet.Rows(dgRowNdx).Cells(6).Value = True Then
                wsNbr = dgWorkSheet.Rows(dgRowNdx).Cells(0).Value
                ' The array element stays in place and is only marked, so the indexes held in
                ' other rows' column 0 remain correct.
                wsRecType(wsNbr) = "ZZZ"
                dgWorkSheet.Rows.Remove(dgWorkSheet.Rows(dgRowNdx))
                FileChanged = True
            End If
        Next dgRowNdx
    End Sub

    Private Sub dgWorkSheet_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgWorkSheet.CellEnter
        If Grid_Loaded Then
            If dgWorkSheet.CurrentCell.ColumnIndex = 1 Then
                ' BeginEdit(False) starts editing without selecting the existing part number text.
                dgWorkSheet.BeginEdit(False)
            End If
        End If
    End Sub

    Private Sub dgWorkSheet_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgWorkSheet.CellValidated
        Dim wsNdx As Integer

        If Grid_Loaded Then
            If Cell_Updated Then
                ' Only one of these four column tests can match, since they all read the same
                ' current column.
                If dgWorkSheet.CurrentCell.ColumnIndex = 1 Then
                    '   Part Number.
                    wsNdx = dgWorkSheet.CurrentRow.Cells(0).Value
                    wsPartNbr(wsNdx) = dgWorkSheet.CurrentRow.Cells(1).Value
                    FileChanged = True
                End If

                If dgWorkSheet.CurrentCell.ColumnIndex = 2 Then
                    '   Description.
                    wsNdx = dgWorkSheet.CurrentRow.Cells(0).Value
                    wsDesc(wsNdx) = dgWorkSheet.CurrentRow.Cells(2).Value
                    FileChanged = True
                End If

                If dgWorkSheet.CurrentCell.ColumnIndex = 3 Then
                    '   Labor Hours
                    wsNdx = dgWorkSheet.CurrentRow.Cells(0).Value
                    ' Example: entering 1.5 stores "1.50", and the material cell's current value
                    ' is copied into wsMatOvr. With wsUseHigh = "O", both figures come from the
                    ' override arrays from then on.
                    wsLbrHrsOvr(wsNdx) = Format(CDec(dgWorkSheet.CurrentRow.Cells(3).Value), "###0.00")
                    wsMatOvr(wsNdx) = dgWorkSheet.CurrentRow.Cells(5).Value
                    wsUseHigh(wsNdx) = "O"
                    dgWorkSheet.CurrentRow.Cells(3).Value = wsLbrHrsOvr(wsNdx)
                    FileChanged = True
                End If

                If dgWorkSheet.CurrentCell.ColumnIndex = 5 Then
                    '   Material Cost
                    wsNdx = dgWorkSheet.CurrentRow.Cells(0).Value
                    ' Example: entering 120 stores "120.00", and the labor cell is copied into
                    ' wsLbrHrsOvr so the override pair stays together.
                    wsMatOvr(wsNdx) = Format(CDec(dgWorkSheet.CurrentRow.Cells(5).Value), "####0.00")
                    wsLbrHrsOvr(wsNdx) = dgWorkSheet.CurrentRow.Cells(3).Value
                    wsUseHigh(wsNdx) = "O"
                    dgWorkSheet.CurrentRow.Cells(5).Value = wsMatOvr(wsNdx)
                    FileChanged = True
                End If

                ' Clearing the flag stops a later validation with no value change from writing
                ' back again.
                Cell_Updated = False
            End If
        End If
    End Sub

    Private Sub dgWorkSheet_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgWorkSheet.CellValueChanged
        If Grid_Loaded Then
            If Cell_Validated Then
                ' Only a value change that follows a passed validation is marked for write-back.
                Cell_Updated = True
                Cell_Validated = False
                ' Mono raises CellValidated before the edited value is committed, so the
                ' write-back runs here too; where CellValidated comes last it then finds nothing.
                dgWorkSheet_CellValidated(sender, e)
            End If
        End If
    End Sub

    Private Sub dgWorkSheet_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgWorkSheet.CellValidating

        ' Heading rows are skipped, so nothing typed on them is validated or stored.
        If Grid_Loaded AndAlso Not (dgWorkSheet.CurrentRow.Cells(0).Value = "Z") Then 'Skip validation if not loaded or updating section row.
            ' Part numbers are accepted as typed; the column limits them to 20 characters.
            If dgWorkSheet.CurrentCell.ColumnIndex = 1 Then  'Part Number.
                Cell_Validated = True
                Exit Sub
            End If

            If dgWorkSheet.CurrentCell.ColumnIndex = 2 Then
                'Description is required.
                If Len(e.FormattedValue.ToString) < 1 AndAlso dgWorkSheet.CurrentRow.Cells(1).Value = "" Then
                    MessageBox.Show("Description is required", "Edit Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Cell_Validated = False
                    e.Cancel = True
                Else
                    Cell_Validated = True
                End If
                Exit Sub
            End If

            If dgWorkSheet.CurrentCell.ColumnIndex = 3 Then  'Labor Hours.
                Dim value As Decimal
                Dim wsNdx As Integer

                wsNdx = dgWorkSheet.CurrentRow.Cells(0).Value
                ' The check reads the cell's value from before the edit: an F line with no labor
                ' hours may not receive any. An empty entry is allowed, but Cell_Validated stays
                ' False, so nothing is written back.
                If Mid(wsRecType(wsNdx), 1, 1) = "F" AndAlso dgWorkSheet.CurrentRow.Cells(3).Value = "" Then
                    If Not (e.FormattedValue = "") Then
                        MessageBox.Show("Can not add labor hours", "Edit Error", _
                                 MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        e.Cancel = True
                    End If
                    Cell_Validated = False
                ElseIf Not (Decimal.TryParse(e.FormattedValue.ToString, value)) OrElse value < 0.01 Then
                    MessageBox.Show("Invalid labor hours", "Edit Error", _
                             MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Cell_Validated = False
                    e.Cancel = True
                Else
                    Cell_Validated = True
                End If
                Exit Sub
            End If

            If dgWorkSheet.CurrentCell.ColumnIndex = 5 Then  'Materials cost.
                Dim value As Decimal
                Dim wsNdx As Integer

                wsNdx = dgWorkSheet.CurrentRow.Cells(0).Value
                ' Same rule as labor hours: an F line with no unit price may not receive one.
                If Mid(wsRecType(wsNdx), 1, 1) = "F" AndAlso dgWorkSheet.CurrentRow.Cells(5).Value = "" Then
                    If Not (e.FormattedValue = "") Then
                        MessageBox.Show("Can not add part unit price", "Edit Error", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        e.Cancel = True
                    End If
                    Cell_Validated = False
                ElseIf Not (Decimal.TryParse(e.FormattedValue.ToString, value)) OrElse value < 0.01 Then
                    MessageBox.Show("Invalid material cost or part unit price", "Edit Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Cell_Validated = False
                    e.Cancel = True
                Else
                    Cell_Validated = True
                End If
                Exit Sub
            End If

            '   Quantity and Delete columns.
            Cell_Validated = False
        End If
    End Sub

End Class
