Imports System.Data.OleDb
Imports System.Convert
Imports System.IO
Imports System.Data.DataColumn
Imports System.Xml
Imports System.Data
Imports System.Data.DataRow
Imports System.Data.DataTable
Imports System.Data.DataSet
Imports System.Runtime.InteropServices

''' <summary>
''' Shows the customer details held in shared ws* variables, lets the user edit only the comments,
''' inspection site, estimate type and flags, and writes those choices back to the shared variables
''' on Submit. Nothing is saved to the estimate file here; Submit only sets FileChanged and enables
''' the main window's save commands.
''' </summary>
Public Class frmK1_Entry

    ''' <summary>
    ''' When this form loses activation, for example after one of its handlers shows a new menu or
    ''' facility form as an MDI child, it closes itself. Every navigation path therefore leaves at
    ''' most one copy of this screen open.
    ''' </summary>
    Private Sub frmK1_Entry_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate

        Me.Close()

    End Sub


    Private Sub frmK1_Entry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The customer fields are read-only on this screen, so they are filled once from the
        ' shared customer variables and never written back.
        txtK1_Entry_Customer_Name.Text = wsCustName
        txtK1_Entry_Address_1.Text = wsCustAddr1
        txtK1_Entry_Address_2.Text = wsCustAddr2
        txtK1_Entry_City.Text = wsCustCity
        txtK1_Entry_State.Text = wsCustST
        txtK1_Entry_ZipCode.Text = wsCustZipCode

        txtK1_Entry_PhoneHome.Text = wsCustPhoneHome
        txtK1_Entry_PhoneCell.Text = wsCustPhoneCell
        txtK1_Entry_PhoneWork.Text = wsCustPhoneWork

        txtK1_Entry_Email.Text = wsCustEmail
        txtK1_Entry_Comments.Text = wsCustComment
        txtK1_Entry_Inspection_Site.Text = wsCustInspection

        ' Any value other than R, W or I, including an empty one, leaves all three estimate type
        ' boxes unchecked.
        Select Case wsCustRIW
            Case "R"
                chkbxK1_Entry_Retail.Checked = True
            Case "W"
                chkbxK1_Entry_Warranty.Checked = True
            Case "I"
                chkbxK1_Entry_Internal.Checked = True
        End Select

        'If wsInvNumber is not empty disable create invoice checkbox
        '
        If wsRecType(0) = "A99" Then
            chkbxK1_Entry_Finalize.Checked = True
            chkbxK1_Entry_Finalize.Enabled = False
            Me.txtK1_Entry_Comments.Enabled = False
            Me.btnK1_Entry_Submit.Enabled = False
            Me.chkbxK1_Entry_Assgn_Invoice.Enabled = False
        Else
            chkbxK1_Entry_Finalize.Checked = False
        End If

        ' An estimate that already has an invoice number cannot be given a second one from this
        ' screen.
        If wsInvNumber <> "" Then
            chkbxK1_Entry_Assgn_Invoice.Enabled = False
        End If


    End Sub

    Private Sub lnklblK1_Entry_Back_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblK1_Entry_Back.LinkClicked

        ' A fresh menu form is shown, and activating it triggers the Deactivate handler that
        ' closes this form.
        Dim oMenu As New frmMenu()
        oMenu.MdiParent = mdiMain
        oMenu.Show()

    End Sub

    Private Sub tmrK1_Entry_Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrK1_Entry_Timer.Tick

        ' The timer disables itself on its first tick, so the update label is hidden once, 4000 ms
        ' after the timer is started.
        tmrK1_Entry_Timer.Enabled = False
        lblK1_Entry_11.Visible = False

    End Sub

    Private Sub btnK1_Entry_Submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnK1_Entry_Submit.Click

        'submit customer information for saving to XML file
        '
        ' create create an XMLfile for use to save
        '

        Dim dsForSave As New DataSet("fibrgest")
        ' The invoice and final tables are built only when the matching file does not exist yet.
        ' Otherwise they are replaced by the table read back from disk.
        Dim dataRowNewTableRow As DataRow
        Dim xmlFileName As String


        'this table will hold invoice numbers, file names to use when saving and reading io.
        '
        Dim dtInvoice As New DataTable("invoice")

        Dim dsFinal As New DataSet("fibrgest_final")
        Dim dataRowFinalTableRow As DataRow
        'this table will hold final (A99) invoice numbers, file names to use when determining if estimate can be updated.
        '
        Dim dtFinal As New DataTable("final")

        ' This check runs before anything else, so a refused finalize leaves every shared variable
        ' and file untouched. In VB, a Nothing wsInvNumber also equals "", so it fails the check
        ' unless Create invoice is ticked.
        If chkbxK1_Entry_Finalize.Checked = True And wsInvNumber = "" And chkbxK1_Entry_Assgn_Invoice.Checked = False Then
            MessageBox.Show("Can not finalize estimate/supplement until Invoice Number is assigned", "Finalize Estimate Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            chkbxK1_Entry_Finalize.Checked = False
            Exit Sub
        End If


        wsCustComment = txtK1_Entry_Comments.Text
        wsCustInspection = txtK1_Entry_Inspection_Site.Text

        ' The invoice step runs before the finalize step so that a number assigned in this Submit
        ' is the one recorded in the final list.
        If chkbxK1_Entry_Assgn_Invoice.Checked = True Then
            ' The counter is advanced and saved before the XML write. For example, a setting of
            ' 1005 gives wsInvNumber "1005" and stores 1006, so the next estimate cannot reuse
            ' 1005 even if the write below throws.
            wsInvNumber = My.Settings.NEXT_INVOICE_NUMBER.ToString
            My.Settings.NEXT_INVOICE_NUMBER += 1
            My.Settings.Save()

            xmlFileName = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & "fibrgest_invoice.xml"
            ' The first invoice creates the file with its schema. Later invoices read the whole
            ' file with that schema, append one row and rewrite the whole file.
            If Not System.IO.File.Exists(xmlFileName) Then
                'Create new columns since this file does not exist 
                '
                dtInvoice.Columns.Add("InvoiceNumber", Type.GetType("System.String"))
                dtInvoice.Columns.Add("FileName", Type.GetType("System.String"))
                dsForSave.Tables.Add(dtInvoice)
                ' Create a new row in memory and write data to row.
                '
                dataRowNewTableRow = dsForSave.Tables("invoice").[NewRow]()
                dataRowNewTableRow("InvoiceNumber") = wsInvNumber
                dataRowNewTableRow("FileName") = FREFileName

                dtInvoice.Rows.Add(dataRowNewTableRow)
                dsForSave.WriteXml(xmlFileName, XmlWriteMode.WriteSchema)
                dtInvoice.Dispose()
                dsForSave.Dispose()
            Else
                'xml file exists already and we need to read in the data and add new row then write back to file.
                '
                dsForSave.ReadXml(xmlFileName, XmlReadMode.ReadSchema)
                dtInvoice = dsForSave.Tables("invoice")
                ' Create a new row in memory and write data to row.
                '
                dataRowNewTableRow = dtInvoice.NewRow()
                dataRowNewTableRow("InvoiceNumber") = wsInvNumber
                dataRowNewTableRow("FileName") = FREFileName
                dtInvoice.Rows.Add(dataRowNewTableRow)
                dsForSave.WriteXml(xmlFileName, XmlWriteMode.WriteSchema)

            End If

        End If


        If chkbxK1_Entry_Finalize.Checked = True Then
            ' Setting the record type to A99 is what makes Load lock this screen the next time it
            ' opens for the same estimate.
            wsRecType(0) = "A99"
            xmlFileName = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & "fibrgest_final.xml"
            If Not System.IO.File.Exists(xmlFileName) Then
                'Create new columns since this file does not exist 
                '
                dtFinal.Columns.Add("InvoiceNumber", Type.GetType("System.String"))
                dtFinal.Columns.Add("FileName", Type.GetType("System.String"))
                dsFinal.Tables.Add(dtFinal)
                ' Create a new row in memory and write data to row.
                '
                dataRowFinalTableRow = dsFinal.Tables("final").[NewRow]()
                ' A missing invoice number is stored as "0" so that the final list always has a
                ' value in InvoiceNumber.
                If wsInvNumber Is Nothing Then
                    dataRowFinalTableRow("InvoiceNumber") = "0"
                Else
                    dataRowFinalTableRow("InvoiceNumber") = wsInvNumber
                End If

                dataRowFinalTableRow("FileName") = FREFileName

                dtFinal.Rows.Add(dataRowFinalTableRow)
                dsFinal.WriteXml(xmlFileName, XmlWriteMode.WriteSchema)
                dtFinal.Dispose()
                dsFinal.Dispose()
            Else
                'xml file exists already and we need to read in the data and add new row then write back to file.
                '
                dsFinal.ReadXml(xmlFileName, XmlReadMode.ReadSchema)
                dtFinal = dsFinal.Tables("final")
                ' Create a new row in memory and write data to row.
                '
                dataRowFinalTableRow = dtFinal.NewRow()
                If wsInvNumber Is Nothing Then
                    dataRowFinalTableRow("InvoiceNumber") = "0"
                Else
                    dataRowFinalTableRow("InvoiceNumber") = wsInvNumber
                End If

                dataRowFinalTableRow("FileName") = FREFileName

                dtFinal.Rows.Add(dataRowFinalTableRow)
                dsFinal.WriteXml(xmlFileName, XmlWriteMode.WriteSchema)

            End If


        End If

        ' The change handlers keep at most one type box checked. If none is checked, the estimate
        ' type is cleared to an empty string.
        If chkbxK1_Entry_Retail.Checked = True Then
            wsCustRIW = "R"
        ElseIf chkbxK1_Entry_Warranty.Checked = True Then
            wsCustRIW = "W"
        ElseIf chkbxK1_Entry_Internal.Checked = True Then
            wsCustRIW = "I"
        Else : wsCustRIW = ""
        End If

        ' Ticking the remove box clears every repair facility variable at once, so no partial
        ' facility data is left on the estimate.
        If chkbxK1_Entry_Remove_RF.Checked = True Then
            wsRFacNum = Nothing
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

        End If

        ' Marking the file as changed is what blocks Create Supplement until the user saves.
        FileChanged = True
        mdiMain.SaveToolStripMenuItem.Enabled = True
        ' Save As is offered only for the base estimate, which has supplement "00".
        If wsSupplement = "00" Then
            mdiMain.SaveAsToolStripMenuItem.Enabled = True
        End If

        mdiMain.SaveToolStripButton.Enabled = True

        ' Show menu screen again.
        '
        Dim oMenu As New frmMenu()
        oMenu.MdiParent = mdiMain
        oMenu.Show()

    End Sub

    Private Sub btnK1_Entry_AddPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnK1_Entry_AddPhoto.Click

        ' Bring up Select Photo option screen
        '
        dlgP1.ShowDialog()

    End Sub

    ''' <summary>
    ''' Return and the pipe character are swallowed as they are typed, keeping the comment to a
    ''' single line without that character.
    ''' </summary>
    Private Sub txtK1_Entry_Comments_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtK1_Entry_Comments.KeyPress

        If e.KeyChar = ChrW(13) Or e.KeyChar = "|"c Then
            ' Do not allow RETURN or an | in the text box
            e.Handled = True
        End If

    End Sub

    Private Sub txtK1_Entry_Comments_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtK1_Entry_Comments.TextChanged

        ' Text pasted in bypasses KeyPress, so any line breaks it carries are replaced with spaces
        ' here.
        txtK1_Entry_Comments.Text = txtK1_Entry_Comments.Text.Replace(Environment.NewLine, " ").Replace("|", "")

    End Sub

    Private Sub btnK1_evaluation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnK1_evaluation.Click

        ' Bring up evaluation screen
        '
        cEvalOpt = "E"c
        dlgV1.ShowDialog()
        dlgV1.Dispose()

    End Sub

    Private Sub btnK1_Entry_Vehicle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnK1_Entry_Vehicle.Click

        ' Bring up vehicle screen
        '
        dlgE1.ShowDialog()
        dlgE1.Dispose()

    End Sub

    Private Sub btnK1_Entry_Insurance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnK1_Entry_Insurance.Click

        ' Bring up Insurance screen
        '
        dlgE2.ShowDialog()
        dlgE2.Dispose()

    End Sub

    Private Sub btnK1_Entry_Adjustments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnK1_Entry_Adjustments.Click

        ' Bring up Adjustment screen
        '
        dlgE3.ShowDialog()
        dlgE3.Dispose()

    End Sub

    Private Sub btnK1_Entry_RFac_Profile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnK1_Entry_RFac_Profile.Click

        ' Bring up Repair Facility screen
        '
        Dim oRepairFacility As New frmR1_Entry
        oRepairFacility.MdiParent = mdiMain
        oRepairFacility.Show()

    End Sub

    Private Sub btnK1_Entry_Supplement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnK1_Entry_Supplement.Click


        'If FileChanged is true then there is unsaved data.
        '
        If FileChanged = True Then
            MessageBox.Show("Save current file before creating supplement", "Create supplement error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        'check if this is an old version and only the base estimate exists
        '
        Dim sTempSupp As String = Format(CInt(wsSupplement) + 1, "00")
        Dim sTempFileName As String
        ' For the base file the four-character extension is stripped, so "Boat.fre" becomes "Boat
        ' S01.fre". Later files also drop the eight-character " Snn.fre" tail, so "Boat S01.fre"
        ' becomes "Boat S02.fre".
        If sTempSupp = "01" Then
            sTempFileName = Mid(FREFileName, 1, Len(FREFileName) - 4) & " S01.fre"
        Else
            sTempFileName = Mid(FREFileName, 1, Len(FREFileName) - 8) & " S" & sTempSupp & ".fre"
        End If

        ' An existing supplement file is never overwritten. The user gets an error and no shared
        ' state changes.
        If System.IO.File.Exists(sTempFileName) Then
            MessageBox.Show("Supplement S" & sTempSupp & " already exists.", "Create supplement error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            wsSupplement = sTempSupp
            'Name the file again
            FREFileName = sTempFileName
            NewEstimate = True
        End If

        ' Keep customer information.
        ' Set estimate information to blanks.
        ' Set the Add Photos and Documents to Estimate are left and set the file name.

        'need to increment wsSub - will indicate how many rows are in tables.
        '
        wsSub = 0
        'this will indicate how many rows are in P1 table 
        '
        wsSubPhoto = -1
        ' The record type goes back to A01, so the new supplement opens unlocked even if the
        ' estimate it came from was finalized.
        wsRecType(0) = "A01"

        'Disable the Save and SaveAs menu options
        '
        mdiMain.SaveToolStripMenuItem.Enabled = False
        mdiMain.SaveAsToolStripMenuItem.Enabled = False
        mdiMain.SaveToolStripButton.Enabled = False

        ' Customer data is kept, while the cost adjustments and the invoice and estimate numbers
        ' are cleared for the supplement.
        wsEstDeductible = Nothing
        wsEstSublet = Nothing
        wsEstSubletDesc = Nothing
        wsEstDiscount = Nothing
        wsEstDiscountDesc = Nothing
        wsEstBetterment = Nothing
        wsEstBettermentDesc = Nothing
        wsEstBetterment2 = Nothing
        wsEstBettermentDesc2 = Nothing
        wsEstBetterment3 = Nothing
        wsEstBettermentDesc3 = Nothing
        wsEstBetterment4 = Nothing
        wsEstBettermentDesc4 = Nothing
        wsEstBetterment5 = Nothing
        wsEstBettermentDesc5 = Nothing
        wsEstMiscChrg = Nothing
        wsEstMiscChrgDesc = Nothing
        wsInvNumber = Nothing
        wsEstNumber = Nothing


        wsSub += 1
        FileChanged = False
        'this gets filled in if it has values
        EstimateDate = Now()

        ' NewEstimate was just set to True on the only path that reaches this point, so every new
        ' supplement takes the next estimate number from settings. The number and the new file
        ' name are recorded in the estimate XML list in the same read, append and rewrite pattern
        ' used for invoices.
        If NewEstimate = True Then
            ' As with invoices, the setting is incremented and saved before the XML write, so a
            ' number is never handed out twice.
            wsEstNumber = My.Settings.NEXT_ESTIMATE_NUMBER.ToString
            My.Settings.NEXT_ESTIMATE_NUMBER += 1
            My.Settings.Save()
            Dim dsForSave As New DataSet("fibrgest")
            Dim dataRowNewTableRow As DataRow
            Dim xmlFileName As String

            'this table will hold estimate numbers and file names.
            '
            Dim dtEstimate As New DataTable("estimate")

            xmlFileName = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & "fibrgest_estimate.xml"
            If Not System.IO.File.Exists(xmlFileName) Then
                'Create new columns since this file does not exist 
                '
                dtEstimate.Columns.Add("EstimateNumber", Type.GetType("System.String"))
                dtEstimate.Columns.Add("FileName", Type.GetType("System.String"))
                dsForSave.Tables.Add(dtEstimate)
                ' Create a new row in memory and write data to row.
                '
                dataRowNewTableRow = dsForSave.Tables("estimate").[NewRow]()
                dataRowNewTableRow("EstimateNumber") = wsEstNumber
                dataRowNewTableRow("FileName") = FREFileName

                dtEstimate.Rows.Add(dataRowNewTableRow)
                dsForSave.WriteXml(xmlFileName, XmlWriteMode.WriteSchema)
                dtEstimate.Dispose()
                dsForSave.Dispose()
            Else
                'xml file exists already and we need to read in the data and add new row then write back to file.
                '
                dsForSave.ReadXml(xmlFileName, XmlReadMode.ReadSchema)
                dtEstimate = dsForSave.Tables("estimate")
                ' Create a new row in memory and write data to row.
                '
                dataRowNewTableRow = dtEstimate.NewRow()
                dataRowNewTableRow("EstimateNumber") = wsEstNumber
                dataRowNewTableRow("FileName") = FREFileName

                dtEstimate.Rows.Add(dataRowNewTableRow)
                dsForSave.WriteXml(xmlFileName, XmlWriteMode.WriteSchema)

            End If
        End If

        ' Bring up Menu Screen.
        '
        Dim oMenu As New frmMenu()
        oMenu.MdiParent = mdiMain
        oMenu.Show()

    End Sub

    Private Sub chkbxK1_Entry_Retail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxK1_Entry_Retail.CheckedChanged

        ' Unchecking the other two boxes raises their CheckedChanged events, but those handlers
        ' act only when their box is checked, so the chain stops there.
        If chkbxK1_Entry_Retail.Checked Then
            ' Retial and the others are mutually exclusive.
            chkbxK1_Entry_Warranty.Checked = False
            chkbxK1_Entry_Internal.Checked = False
        End If

    End Sub

    Private Sub chkbxK1_Entry_Warranty_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxK1_Entry_Warranty.CheckedChanged

        ' Same exclusivity rule as Retail. The events raised by unchecking the others do nothing
        ' further.
        If chkbxK1_Entry_Warranty.Checked Then
            ' Warranty and the others are mutually exclusive.
            chkbxK1_Entry_Retail.Checked = False
            chkbxK1_Entry_Internal.Checked = False
        End If

    End Sub

    Private Sub chkbxK1_Entry_Internal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxK1_Entry_Internal.CheckedChanged

        ' Same exclusivity rule as Retail. Together the three handlers keep at most one estimate
        ' type checked.
        If chkbxK1_Entry_Internal.Checked Then
            ' Internal and the others are mutually exclusive.
            chkbxK1_Entry_Retail.Checked = False
            chkbxK1_Entry_Warranty.Checked = False
        End If

    End Sub
End Class
