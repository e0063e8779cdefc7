Imports System.IO
Imports System.Text

''' <summary>
''' mdiMain is the MDI container for the whole program. It shows frmMain at startup and opens a
''' frmMenu child for each new or loaded estimate. All estimate data lives in GlobalVar fields.
''' open_estimate fills those fields from a pipe-delimited .fre file and save_estimate writes them
''' back in a fixed record order. Estimate and invoice numbers are tied to .fre paths through
''' fibrgest_estimate.xml and fibrgest_invoice.xml in My Documents. When the form closes, those XML
''' files and the settings are copied into a backup folder under fibrgest_path.
''' </summary>
Public Class mdiMain
    ''' <summary>
    ''' Holds the byte array that TDES.Encrypt returns in LicensingCodeToolStripMenuItem_Click; only
    ''' bytes 0 to 15 are used to build the expected licensing code.
    ''' </summary>
    Private KeyByte() As Byte
    ''' <summary>
    ''' The only use of this object in this class is its Encrypt call on the serial-number-and-year
    ''' string when a licensing code is entered.
    ''' </summary>
    Private TDES As New TripleDES
    Private m_ChildFormNumber As Integer = 0

    ''' <summary>
    ''' Starts a new estimate. It settles any unsaved changes, asks for an identifier that becomes
    ''' the file name, and resets every GlobalVar estimate field. It then seeds the rates from
    ''' My.Settings, takes the next estimate number and records it in the estimate index before
    ''' showing frmMenu. No .fre file is written here; the file on disk appears only when
    ''' save_estimate runs later.
    ''' </summary>
    Private Sub ShowNewForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click, NewToolStripButton.Click
        Dim answer As DialogResult
        Dim EstimateNotOpen As Boolean = False
        Dim EstimateNotSaved As String = Nothing
        Dim oDS As DataSet = New DataSet("fibrgest")
        Dim oDT As DataTable = New DataTable("estimate")
        Dim oNewRow As DataRow

        ' Three-way prompt used before every command that replaces the worksheet. Yes saves
        ' through SaveToolStripMenuItem_Click and then carries on, No discards the changes and
        ' carries on, and Cancel leaves the current estimate untouched. The Lf followed by CrLf
        ' puts a blank line between the two sentences.
        If GlobalVar.FileChanged = True Then
            answer = MessageBox.Show("The worksheet has unsaved changes" + ControlChars.Lf + ControlChars.CrLf + "Do you want to save the changes?", _
                "Warning", _
                MessageBoxButtons.YesNoCancel, _
                MessageBoxIcon.Exclamation, _
                MessageBoxDefaultButton.Button1)
            If answer = DialogResult.Yes Then
                SaveToolStripMenuItem_Click(sender, e)
            Else
                If answer = DialogResult.Cancel Then
                    Exit Sub
                End If
            End If
        End If

        ' Repeats until the text has no character that is invalid in a file name. The previous
        ' entry is passed back as the default so the user can correct it, e.g. "Smith/12" is
        ' rejected for the slash and shown again. Cancel returns an empty string, which contains
        ' no invalid characters, so it leaves the loop and is caught by the empty check below.
        Do While EstimateNotOpen = False
            EstimateNotSaved = InputBox("Enter estimate identifier" + vbCr + vbLf + "Save file description (ie. last name, Hull #, etc)", "File Name", EstimateNotSaved)
            If EstimateNotSaved.IndexOfAny(System.IO.Path.GetInvalidFileNameChars) = -1 Then
                EstimateNotOpen = True
            Else
                MessageBox.Show(EstimateNotSaved + ControlChars.Lf & ControlChars.Cr & "File name is invalid - name can not contain \/:*?""<>|", "File name error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Loop
        ' Leading blanks and trailing dots are removed before the name is used, e.g. " Smith.."
        ' becomes "Smith", while "..." becomes "" and is rejected as no identifier.
        EstimateNotSaved = EstimateNotSaved.TrimStart()
        EstimateNotSaved = EstimateNotSaved.TrimEnd(".")

        If EstimateNotSaved = "" Then
            MessageBox.Show("No estimate identifier entered.  Create new estimate failed.", "New estimate error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' A new estimate is always placed directly in My Documents, e.g. identifier "Smith" gives
        ' ...\Documents\Smith.fre. FREFileName is the path that save_estimate writes to and that
        ' the index row below records. Path.Combine joins with the system's separator, so the
        ' recorded path matches the one the open dialog returns (under Mono a "\" join did not,
        ' and opening by file found neither number).
        Dim path_to_file As String = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, EstimateNotSaved & ".fre")

        Dim file_exists As Boolean
        file_exists = File.Exists(path_to_file)

        ' The overwrite question defaults to No. Answering Yes does not delete anything; the old
        ' file is replaced only when the new estimate is saved.
        If file_exists = True Then
            answer = MessageBox.Show("File " + EstimateNotSaved + ".fre already exists.  Overwrite file?", "New estimate error", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If answer = DialogResult.No Then
                Exit Sub
            End If
        End If
        ' Taken only now: set before the question, a declined overwrite left the open estimate
        ' saving into the declined file.
        GlobalVar.FREFileName = path_to_file
        ' wsSub is the index of the next free record slot and wsSubPhoto the index of the last
        ' photo. -1 means no photos, so save_estimate's photo loop (0 To -1) writes nothing. Save
        ' stays disabled here; the commands are re-enabled only when an existing estimate is
        ' opened.
        GlobalVar.NewEstimate = True
        GlobalVar.wsSub = 0
        GlobalVar.wsSubPhoto = -1
        SaveToolStripMenuItem.Enabled = False
        SaveAsToolStripMenuItem.Enabled = False
        SaveToolStripButton.Enabled = False
        ' Slot 0 becomes the A01 header record, with the identifier as its description.
        ' save_estimate writes any slot whose type starts with "A" using the shared customer and
        ' insurance fields.
        GlobalVar.wsRecType(GlobalVar.wsSub) = "A01"
        GlobalVar.wsDesc(GlobalVar.wsSub) = EstimateNotSaved
        ' Every customer, insurance, estimate and repair facility field is cleared so that nothing
        ' from the previously open estimate leaks into the new one.
        GlobalVar.wsCustNum = Nothing
        GlobalVar.wsCustName = Nothing
        GlobalVar.wsCustAddr1 = Nothing
        GlobalVar.wsCustAddr2 = Nothing
        GlobalVar.wsCustCity = Nothing
        GlobalVar.wsCustST = Nothing
        GlobalVar.wsCustZipCode = Nothing
        GlobalVar.wsCustPhoneHome = Nothing
        GlobalVar.wsCustPhoneCell = Nothing
        GlobalVar.wsCustPhoneWork = Nothing
        GlobalVar.wsCustEmail = Nothing
        GlobalVar.wsCustMake = Nothing
        GlobalVar.wsCustModel = Nothing
        GlobalVar.wsCustYear = Nothing
        GlobalVar.wsCustIDNum = Nothing
        GlobalVar.wsCustMCLicense = Nothing
        GlobalVar.wsCustMCLicenseState = Nothing
        GlobalVar.wsCustMileage = Nothing
        GlobalVar.wsCustColor = Nothing
        GlobalVar.wsCustCondition = Nothing
        GlobalVar.wsInsCompany = Nothing
        GlobalVar.wsInsPolicy = Nothing
        GlobalVar.wsInsClaimNum = Nothing
        GlobalVar.wsInsDateOfLoss = Nothing
        GlobalVar.wsInsTypeOfLoss = Nothing
        GlobalVar.wsInsClaimRep = Nothing
        GlobalVar.wsInsCRPhone = Nothing
        GlobalVar.wsInsCRFax = Nothing
        GlobalVar.wsInsCREmail = Nothing
        GlobalVar.wsInsFileNbr = Nothing
        GlobalVar.wsInsAgent = Nothing
        GlobalVar.wsInsAPhone = Nothing
        GlobalVar.wsInsAFax = Nothing
        GlobalVar.wsInsAEmail = Nothing
        GlobalVar.wsEstDeductible = Nothing
        GlobalVar.wsEstSublet = Nothing
        GlobalVar.wsEstSubletDesc = Nothing
        GlobalVar.wsEstDiscount = Nothing
        GlobalVar.wsEstDiscountDesc = Nothing
        GlobalVar.wsEstBetterment = Nothing
        GlobalVar.wsEstBettermentDesc = Nothing
        GlobalVar.wsEstBetterment2 = Nothing
        GlobalVar.wsEstBettermentDesc2 = Nothing
        GlobalVar.wsEstBetterment3 = Nothing
        GlobalVar.wsEstBettermentDesc3 = Nothing
        GlobalVar.wsEstBetterment4 = Nothing
        GlobalVar.wsEstBettermentDesc4 = Nothing
        GlobalVar.wsEstBetterment5 = Nothing
        GlobalVar.wsEstBettermentDesc5 = Nothing
        GlobalVar.wsEstMiscChrg = Nothing
        GlobalVar.wsEstMiscChrgDesc = Nothing
        GlobalVar.wsCustRIW = Nothing
        GlobalVar.wsCustComment = Nothing
        GlobalVar.wsCustInspection = Nothing
        GlobalVar.wsInvNumber = Nothing
        GlobalVar.wsEstNumber = Nothing
        GlobalVar.wsEvaluation = Nothing
        GlobalVar.wsRFacNum = Nothing
        GlobalVar.wsRFacName = Nothing
        GlobalVar.wsRFacAddr1 = Nothing
        GlobalVar.wsRFacAddr2 = Nothing
        GlobalVar.wsRFacCity = Nothing
        GlobalVar.wsRFacST = Nothing
        GlobalVar.wsRFacZipCode = Nothing
        GlobalVar.wsRFacPhone = Nothing
        GlobalVar.wsRFacFax = Nothing
        GlobalVar.wsRFacContact = Nothing
        GlobalVar.wsRFacLicense = Nothing
        GlobalVar.wsRFacEmail = Nothing
        ' "00" means no supplement; save_estimate writes an S record only when this value is
        ' something else.
        GlobalVar.wsSupplement = "00"
        ' Moves past the header so the first line item goes to index 1. The save loop 0 To wsSub -
        ' 1 then includes the header.
        GlobalVar.wsSub = GlobalVar.wsSub + 1
        ' Cleared so that creating or opening another estimate straight away does not raise the
        ' unsaved-changes prompt.
        GlobalVar.FileChanged = False
        ' A new estimate is dated now, whereas open_estimate dates a loaded one by the file's
        ' creation time.
        GlobalVar.EstimateDate = Now()
        ' The current shop rates are copied into per-estimate fields. save_estimate stores them in
        ' the R02 record and open_estimate reads them back over the settings defaults, so a saved
        ' estimate keeps its own rates after the settings change.
        GlobalVar.wsMCOST_FACTOR_REPAIR = My.Settings.MCOST_FACTOR_REPAIR
        GlobalVar.wsMCOST_FACTOR_PAINT = My.Settings.MCOST_FACTOR_PAINT
        GlobalVar.wsMCOST_FACTOR_GEL = My.Settings.MCOST_FACTOR_GEL
        GlobalVar.wsMCOST_FACTOR_SAND_BUFF = My.Settings.MCOST_FACTOR_SAND_BUFF
        GlobalVar.wsMCOST_FACTOR_BOTTOM_PAINT = My.Settings.MCOST_FACTOR_BOTTOM_PAINT
        GlobalVar.wsMCOST_FACTOR_STRIPES = My.Settings.MCOST_FACTOR_STRIPES
        GlobalVar.wsSALES_TAX_RATE = My.Settings.SALES_TAX_RATE
        GlobalVar.wsLABOR_TAX_RATE = My.Settings.LABOR_TAX_RATE
        GlobalVar.wsPAINTING_LABOR = My.Settings.PAINTING_LABOR
        GlobalVar.wsFIBERGLASS_LABOR = My.Settings.FIBERGLASS_LABOR
        GlobalVar.wsHARDWARE_LABOR = My.Settings.HARDWARE_LABOR
        GlobalVar.wsGEL_COAT_LABOR = My.Settings.GEL_COAT_LABOR
        GlobalVar.wsDEDUCTIBLE = My.Settings.DEDUCTIBLE

        ' NewEstimate was set to True a few lines above, so this block always runs for a new
        ' estimate.
        If GlobalVar.NewEstimate = True Then
            ' The counter is read, incremented and saved at once, so the number is used up even if
            ' the estimate is never saved. For example, a setting of 105 gives estimate "105" and
            ' leaves 106 for the next one.
            GlobalVar.wsEstNumber = My.Settings.NEXT_ESTIMATE_NUMBER.ToString()
            My.Settings.NEXT_ESTIMATE_NUMBER += 1
            My.Settings.Save()

            ' The estimate index maps each estimate number to its .fre path. OpenFile and the
            ' open-by-number commands search it by FileName.
            Dim Path As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\fibrgest_estimate.xml"

            ' On first use the table is built with two string columns and written with its schema.
            ' Later ReadXml calls with ReadSchema then get back a table named "estimate" with the
            ' same columns.
            If Not File.Exists(Path) Then
                oDT.Columns.Add("EstimateNumber", System.Type.GetType("System.String"))
                oDT.Columns.Add("FileName", System.Type.GetType("System.String"))
                oDS.Tables.Add(oDT)
                oNewRow = oDS.Tables("estimate").NewRow()
                oNewRow("EstimateNumber") = GlobalVar.wsEstNumber
                oNewRow("FileName") = GlobalVar.FREFileName
                oDT.Rows.Add(oNewRow)
                oDS.WriteXml(Path, XmlWriteMode.WriteSchema)
                oDT.Dispose()
                oDS.Dispose()
            Else
                ' When the index exists, the whole file is read, one row is appended and
                ' everything is rewritten. Reusing an identifier adds a second row for the same
                ' path, and lookups stop at the first matching row.
                oDS.ReadXml(Path, XmlReadMode.ReadSchema)
                oDT = oDS.Tables("estimate")
                oNewRow = oDT.NewRow()
                oNewRow("EstimateNumber") = GlobalVar.wsEstNumber
                oNewRow("FileName") = GlobalVar.FREFileName
                oDT.Rows.Add(oNewRow)
                oDS.WriteXml(Path, XmlWriteMode.WriteSchema)
            End If
        End If
        ' The estimate is worked on in a new frmMenu child, which reads the GlobalVar fields set
        ' above.
        Dim ChildForm As New frmMenu
        ChildForm.MdiParent = Me
        ChildForm.Show()
    End Sub

    ''' <summary>
    ''' Opens a .fre file chosen in a dialog. It settles unsaved changes and refuses the two profile
    ''' files, loads the records with open_estimate, and then fills customer and repair facility
    ''' details from their profile files. Finally it looks up the estimate and invoice numbers for
    ''' the path in the two XML indexes before showing frmMenu. The order matters, because the
    ''' profile lookups depend on numbers that open_estimate reads from the file.
    ''' </summary>
    Private Sub OpenFile(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripButton.Click
        Dim answer As DialogResult
        Dim OpenFileDialog As OpenFileDialog
        Dim FileToOpen As String

        Dim oDS As DataSet = New DataSet("fibrgest")

        If GlobalVar.FileChanged = True Then
            answer = MessageBox.Show("The worksheet has unsaved changes" + ControlChars.Lf + ControlChars.CrLf + "Do you want to save the changes?", _
                "Warning", _
                MessageBoxButtons.YesNoCancel, _
                MessageBoxIcon.Exclamation, _
                MessageBoxDefaultButton.Button1)
            If answer = DialogResult.Yes Then
                SaveToolStripMenuItem_Click(sender, e)
            Else
                If answer = DialogResult.Cancel Then
                    Exit Sub
                End If
            End If
        End If

        OpenFileDialog = New OpenFileDialog()

        OpenFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog.Filter = "Estimator Files (*.fre)" + "|*.fre"

        If OpenFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            FileToOpen = OpenFileDialog.FileName
            ' The profile files share the .fre extension but hold one customer or facility per
            ' line, so they are rejected by their exact trailing name. "Customer_Profile.fre" is
            ' 20 characters long, and the comparison is case-sensitive.
            If Microsoft.VisualBasic.Right(FileToOpen, 20) = "Customer_Profile.fre" Then
                MessageBox.Show("Can not open Customer Profile as an estimate", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' "RFacility_Profile.fre" is 21 characters long, which is why 21 trailing characters
            ' are compared.
            If Microsoft.VisualBasic.Right(FileToOpen, 21) = "RFacility_Profile.fre" Then
                MessageBox.Show("Can not open Repair Facility Profile as an estimate", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' open_estimate reads from FREFileName, and a later Save writes back to the same path,
            ' so it must be set before loading.
            GlobalVar.FREFileName = FileToOpen
            open_estimate()

            ' open_estimate sets OpenError when a record has too few fields. The active child is
            ' closed unless it is the startup frmMain, and no frmMenu is shown.
            If GlobalVar.OpenError = True Then
                If Not ActiveMdiChild.Name = "frmMain" Then
                    ActiveMdiChild.Close()
                End If
                Exit Sub
            End If

            ' get_customer keys on wsCustNum from the A record, and get_rfacility keys on
            ' wsRFacNum from the @00 record, so both must run after open_estimate.
            get_customer()

            get_rfacility()

            Dim i As Integer
            ' Cleared first so that a path with no row in the index leaves Nothing instead of the
            ' previous estimate's number. The match is an exact string comparison against the full
            ' path as it was stored.
            GlobalVar.wsEstNumber = Nothing
            Dim path As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\fibrgest_estimate.xml"
            If File.Exists(path) Then
                oDS.ReadXml(path, XmlReadMode.ReadSchema)
                For i = 0 To oDS.Tables("estimate").Rows.Count - 1 Step 1
                    If oDS.Tables("estimate").Rows(i)("FileName") = GlobalVar.FREFileName Then
                        GlobalVar.wsEstNumber = oDS.Tables("estimate").Rows(i)("EstimateNumber")
                        Exit For
                    End If
                Next
            End If

            Dim j As Integer
            ' Same lookup against the invoice index. Its InvoiceNumber column is read into
            ' wsInvNumber, with Nothing when no row matches.
            GlobalVar.wsInvNumber = Nothing
            path = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\fibrgest_invoice.xml"
            If File.Exists(path) Then
                oDS.ReadXml(path, XmlReadMode.ReadSchema)
                For j = 0 To oDS.Tables("invoice").Rows.Count - 1 Step 1
                    If oDS.Tables("invoice").Rows(j)("FileName") = GlobalVar.FREFileName Then
                        GlobalVar.wsInvNumber = oDS.Tables("invoice").Rows(j)("InvoiceNumber")
                        Exit For
                    End If
                Next
            End If

            ' Save is enabled because the estimate now has a known path.
            SaveToolStripMenuItem.Enabled = True
            SaveAsToolStripMenuItem.Enabled = True
            SaveToolStripButton.Enabled = True

            ' Loading assigns many GlobalVar fields, so the changed flag is reset afterwards; the
            ' worksheet starts out clean.
            GlobalVar.FileChanged = False

            Dim ChildForm As New frmMenu
            ChildForm.MdiParent = Me
            ChildForm.Show()
        End If
    End Sub


    ''' <summary>
    ''' Writes the estimate to a path chosen by the user. FREFileName switches to that path, so
    ''' later plain Saves go there. The estimate and invoice indexes are not updated here and keep
    ''' the earlier path.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        Dim SaveFileDialog As SaveFileDialog
        SaveFileDialog = New SaveFileDialog()

        SaveFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        SaveFileDialog.Filter = "Estimator Files (*.fre)" + "|*.fre"

        If SaveFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' save_estimate reads the path from FREFileName, so it is assigned before the call.
            GlobalVar.FREFileName = SaveFileDialog.FileName
            save_estimate()
            GlobalVar.FileChanged = False
            GlobalVar.NewEstimate = False
        End If
    End Sub
    ''' <summary>
    ''' Exit runs the same save prompt, and then Application.Exit raises mdiMain_FormClosing. If the
    ''' user answered No, FileChanged is still True, so the closing handler asks again; after Yes it
    ''' was cleared by the save.
    ''' </summary>
    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dim answer As DialogResult
        If GlobalVar.FileChanged = True Then
            answer = MessageBox.Show("The worksheet has unsaved changes" + ControlChars.Lf + ControlChars.CrLf + "Do you want to save the changes?", _
                "Warning", _
                MessageBoxButtons.YesNoCancel, _
                MessageBoxIcon.Exclamation, _
                MessageBoxDefaultButton.Button1)
            If answer = DialogResult.Yes Then
                SaveToolStripMenuItem_Click(sender, e)
            Else
                If answer = DialogResult.Cancel Then
                    Exit Sub
                End If
            End If
        End If

        Application.Exit()

    End Sub
    ''' <summary>
    ''' Runs whenever the main window closes. It asks about unsaved changes, or asks for
    ''' confirmation when CLOSE_PROGRAM_OPTION is on, and setting e.Cancel keeps the window open.
    ''' Nothing returns early, so the window position, settings save and all backups below run even
    ''' when closing is cancelled.
    ''' </summary>
    Private Sub mdiMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim answer As DialogResult
        If GlobalVar.FileChanged = True Then
            answer = MessageBox.Show("The worksheet has unsaved changes" + ControlChars.Lf + ControlChars.CrLf + "Do you want to save the changes?", _
                "Warning", _
                MessageBoxButtons.YesNoCancel, _
                MessageBoxIcon.Exclamation, _
                MessageBoxDefaultButton.Button1)
            If answer = DialogResult.Yes Then
                SaveToolStripMenuItem_Click(sender, e)
            Else
                If answer = DialogResult.Cancel Then
                    e.Cancel = True
                End If
            End If
        Else
            ' CLOSE_PROGRAM_OPTION holds "True" or "False" as written by
            ' DisplayCloseProgramMessageToolStripMenuItem_Click, and CBool turns that text back
            ' into a Boolean.
            If CBool(My.Settings.CLOSE_PROGRAM_OPTION) Then
                answer = MessageBox.Show("Are you sure you want to close program?", _
                    "Application Closing", _
                    MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question)
                If answer = DialogResult.No Then
                    e.Cancel = True
                End If
            End If
        End If

        ' The position is stored as text in the LOCATION_X and LOCATION_Y settings.
        My.Settings.LOCATION_X = CStr(Me.DesktopLocation.X)
        My.Settings.LOCATION_Y = CStr(Me.DesktopLocation.Y)

        My.Settings.Save()

        ''''xml back up data
        If GlobalVar.wsXMLerror = False Then
            ' Copies every fibrgest*.xml in the top level of My Documents (the estimate and
            ' invoice indexes) into the backup folder, overwriting older copies. This step is
            ' skipped when wsXMLerror is set. fibrgest_path already ends with a separator, so the
            ' doubled backslash in the joined path is tolerated by the file APIs.
            For Each fileName As String In My.Computer.FileSystem.GetFiles(My.Computer.FileSystem.SpecialDirectories.MyDocuments, FileIO.SearchOption.SearchTopLevelOnly, "fibrgest*.xml")
                My.Computer.FileSystem.CopyFile(fileName, GlobalVar.fibrgest_path & "\backup\" & My.Computer.FileSystem.GetName(fileName), True)
            Next fileName
        End If

        ' fibrgest.xml sits directly in fibrgest_path and holds the settings row used by the
        ' licensing command. It is backed up even when wsXMLerror is set.
        My.Computer.FileSystem.CopyFile(GlobalVar.fibrgest_path & "fibrgest.xml", GlobalVar.fibrgest_path & "\backup\fibrgest.xml", True)

        '''backup mysettings

        FileSystem.FileOpen(1, GlobalVar.fibrgest_path & "\backup\mysettings.bkp", OpenMode.Output, OpenAccess.Write)
        ' Builds a NAME=value text file, one line per setting, with empty settings left out. For
        ' example, an empty FAX produces no FAX line, while CITY set to Springfield produces
        ' "CITY=Springfield".
        Dim new_data As StringBuilder = New StringBuilder
        If Not My.Settings.COMPANY_NAME = "" Then
            new_data.Append("COMPANY_NAME=" & My.Settings.COMPANY_NAME)
            new_data.AppendLine()
        End If
        If Not My.Settings.ADDRESS_1 = "" Then
            new_data.Append("ADDRESS_1=" & My.Settings.ADDRESS_1)
            new_data.AppendLine()
        End If
        If Not My.Settings.ADDRESS_2 = "" Then
            new_data.Append("ADDRESS_2=" & My.Settings.ADDRESS_2)
            new_data.AppendLine()
        End If
        If Not My.Settings.CITY = "" Then
            new_data.Append("CITY=" & My.Settings.CITY)
            new_data.AppendLine()
        End If
        If Not My.Settings.STATE = "" Then
            new_data.Append("STATE=" & My.Settings.STATE)
            new_data.AppendLine()
        End If
        If Not My.Settings.ZIP_CODE = "" Then
            new_data.Append("ZIP_CODE=" & My.Settings.ZIP_CODE)
            new_data.AppendLine()
        End If
        If Not My.Settings.PHONE = "" Then
            new_data.Append("PHONE=" & My.Settings.PHONE)
            new_data.AppendLine()
        End If
        If Not My.Settings.FAX = "" Then
            new_data.Append("FAX=" & My.Settings.FAX)
            new_data.AppendLine()
        End If
        If Not My.Settings.WEBSITE = "" Then
            new_data.Append("WEBSITE=" & My.Settings.WEBSITE)
            new_data.AppendLine()
        End If
        If Not My.Settings.CONTACT_NAME = "" Then
            new_data.Append("CONTACT_NAME=" & My.Settings.CONTACT_NAME)
            new_data.AppendLine()
        End If
        If Not My.Settings.DISCLAIMER = "" Then
            new_data.Append("DISCLAIMER=" & My.Settings.DISCLAIMER)
            new_data.AppendLine()
        End If
        If Not My.Settings.NEXT_INVOICE_NUMBER = "" Then
            new_data.Append("NEXT_INVOICE_NUMBER=" & My.Settings.NEXT_INVOICE_NUMBER)
            new_data.AppendLine()
        End If
        If Not My.Settings.TAX_ID = "" Then
            new_data.Append("TAX_ID=" & My.Settings.TAX_ID)
            new_data.AppendLine()
        End If
        If Not My.Settings.CUST_AUTH = "" Then
            new_data.Append("CUST_AUTH=" & My.Settings.CUST_AUTH)
            new_data.AppendLine()
        End If
        If Not My.Settings.CLOSE_PROGRAM_OPTION = "" Then
            new_data.Append("CLOSE_PROGRAM_OPTION=" & My.Settings.CLOSE_PROGRAM_OPTION)
            new_data.AppendLine()
        End If
        If Not My.Settings.LOCATION_X = "" Then
            new_data.Append("LOCATION_X=" & My.Settings.LOCATION_X)
            new_data.AppendLine()
        End If
        If Not My.Settings.LOCATION_Y = "" Then
            new_data.Append("LOCATION_Y=" & My.Settings.LOCATION_Y)
            new_data.AppendLine()
        End If
        If Not My.Settings.EMAIL = "" Then
            new_data.Append("EMAIL=" & My.Settings.EMAIL)
            new_data.AppendLine()
        End If
        If Not My.Settings.SALES_TAX_RATE = "" Then
            new_data.Append("SALES_TAX_RATE=" & My.Settings.SALES_TAX_RATE)
            new_data.AppendLine()
        End If
        If Not My.Settings.LABOR_TAX_RATE = "" Then
            new_data.Append("LABOR_TAX_RATE=" & My.Settings.LABOR_TAX_RATE)
            new_data.AppendLine()
        End If
        If Not My.Settings.PAINTING_LABOR = "" Then
            new_data.Append("PAINTING_LABOR=" & My.Settings.PAINTING_LABOR)
            new_data.AppendLine()
        End If
        If Not My.Settings.FIBERGLASS_LABOR = "" Then
            new_data.Append("FIBERGLASS_LABOR=" & My.Settings.FIBERGLASS_LABOR)
            new_data.AppendLine()
        End If
        If Not My.Settings.HARDWARE_LABOR = "" Then
            new_data.Append("HARDWARE_LABOR=" & My.Settings.HARDWARE_LABOR)
            new_data.AppendLine()
        End If
        If Not My.Settings.GEL_COAT_LABOR = "" Then
            new_data.Append("GEL_COAT_LABOR=" & My.Settings.GEL_COAT_LABOR)
            new_data.AppendLine()
        End If
        If Not My.Settings.MCOST_FACTOR_BOTTOM_PAINT = "" Then
            new_data.Append("MCOST_FACTOR_BOTTOM_PAINT=" & My.Settings.MCOST_FACTOR_BOTTOM_PAINT)
            new_data.AppendLine()
        End If
        If Not My.Settings.MCOST_FACTOR_STRIPES = "" Then
            new_data.Append("MCOST_FACTOR_STRIPES=" & My.Settings.MCOST_FACTOR_STRIPES)
            new_data.AppendLine()
        End If
        If Not My.Settings.DEDUCTIBLE = "" Then
            new_data.Append("DEDUCTIBLE=" & My.Settings.DEDUCTIBLE)
            new_data.AppendLine()
        End If
        If Not My.Settings.LOGO = "" Then
            new_data.Append("LOGO=" & My.Settings.LOGO)
            new_data.AppendLine()
        End If
        If Not My.Settings.SHOW_LABOR_RATE = "" Then
            new_data.Append("SHOW_LABOR_RATE=" & My.Settings.SHOW_LABOR_RATE)
            new_data.AppendLine()
        End If
        If Not My.Settings.ADDITIONAL_DISCLAIMER = "" Then
            new_data.Append("ADDITIONAL_DISCLAIMER=" & My.Settings.ADDITIONAL_DISCLAIMER)
            new_data.AppendLine()
        End If
        If Not My.Settings.TAX_MATERIALS = "" Then
            new_data.Append("TAX_MATERIALS=" & My.Settings.TAX_MATERIALS)
            new_data.AppendLine()
        End If
        If Not My.Settings.NEXT_ESTIMATE_NUMBER = "" Then
            new_data.Append("NEXT_ESTIMATE_NUMBER=" & My.Settings.NEXT_ESTIMATE_NUMBER)
            new_data.AppendLine()
        End If
        If Not My.Settings.MCOST_FACTOR_GEL = "" Then
            new_data.Append("MCOST_FACTOR_GEL=" & My.Settings.MCOST_FACTOR_GEL)
            new_data.AppendLine()
        End If
        If Not My.Settings.MCOST_FACTOR_REPAIR = "" Then
            new_data.Append("MCOST_FACTOR_REPAIR=" & My.Settings.MCOST_FACTOR_REPAIR)
            new_data.AppendLine()
        End If
        If Not My.Settings.MCOST_FACTOR_PAINT = "" Then
            new_data.Append("MCOST_FACTOR_PAINT=" & My.Settings.MCOST_FACTOR_PAINT)
            new_data.AppendLine()
        End If
        If Not My.Settings.MCOST_FACTOR_SAND_BUFF = "" Then
            new_data.Append("MCOST_FACTOR_SAND_BUFF=" & My.Settings.MCOST_FACTOR_SAND_BUFF)
            new_data.AppendLine()
        End If

        ' Print writes the text without adding its own line end; every line already ends with the
        ' line break added by AppendLine.
        FileSystem.Print(1, new_data.ToString)
        ' Releases file number 1, which save_estimate also opens, so the two writes must not
        ' overlap.
        FileSystem.FileClose(1)


    End Sub
    ''' <summary>
    ''' Prepares the main window. Save commands stay off until an estimate exists, the data folder
    ''' is worked out, and the startup frmMain child is shown.
    ''' </summary>
    Private Sub mdiMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        SaveToolStripMenuItem.Enabled = False
        SaveAsToolStripMenuItem.Enabled = False
        SaveToolStripButton.Enabled = False

        ' Kept in GlobalVar for use by the rest of the program.
        GlobalVar.appl_path = Application.StartupPath

        ' SpecialDirectories.AllUsersApplicationData ends in a folder whose name is made only of
        ' digits and dots. Trimming those characters from the end leaves the parent folder path
        ' with its trailing backslash. Backups and fibrgest.xml are placed under this folder.
        GlobalVar.fibrgest_path = My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData.TrimEnd(New Char() _
            {"0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c, "."c})

        ' frmMain is the child that the close-on-error checks in the open commands leave open, by
        ' testing ActiveMdiChild.Name against "frmMain".
        Dim ChildForm As New frmMain
        ChildForm.MdiParent = Me
        ChildForm.Show()

    End Sub
    ''' <summary>
    ''' A blank path falls through to Save As; otherwise the estimate is written to its current
    ''' file. After a successful write, the changed and new flags are cleared so the close and open
    ''' prompts stay quiet.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click, SaveToolStripButton.Click
        If GlobalVar.FREFileName = "" Then
            SaveAsToolStripMenuItem_Click(sender, e)
        Else
            save_estimate()
            GlobalVar.FileChanged = False
            GlobalVar.NewEstimate = False
        End If
    End Sub
    ''' <summary>
    ''' Print raises PrintDocument1.PrintPage, where the active child window is drawn onto the page.
    ''' </summary>
    Private Sub PrintFormToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintFormToolStripMenuItem.Click, PrintToolStripButton.Click
        PrintDocument1.Print()
        Refresh()
    End Sub
    ''' <summary>
    ''' The designer links the preview dialog to PrintDocument1, so the preview uses the same
    ''' PrintPage drawing as printing.
    ''' </summary>
    Private Sub PrintFormPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintFormPreviewToolStripMenuItem.Click
        PrintPreviewDialog1.ShowDialog()
        Refresh()
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens an estimate chosen by invoice number. dlgInvNbr's only output used here is
    ''' GlobalVar.FREFileName, read after a non-Cancel result. Unlike OpenFile, this command looks
    ''' up only the estimate number and leaves wsInvNumber as it stands.
    ''' </summary>
    Private Sub OpenInvoiceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenInvoiceToolStripMenuItem.Click
        Dim answer As DialogResult

        Dim oDS As DataSet = New DataSet("fibrgest")
        Dim oDT As DataTable = New DataTable("estimate")

        If GlobalVar.FileChanged = True Then
            answer = MessageBox.Show("The worksheet has unsaved changes" + ControlChars.Lf + ControlChars.CrLf + "Do you want to save the changes?", _
                "Warning", _
                MessageBoxButtons.YesNoCancel, _
                MessageBoxIcon.Exclamation, _
                MessageBoxDefaultButton.Button1)
            If answer = DialogResult.Yes Then
                SaveToolStripMenuItem_Click(sender, e)
            Else
                If answer = DialogResult.Cancel Then
                    Exit Sub
                End If
            End If
        End If


        ' The dialog is shown modally; anything other than Cancel goes on to load the path now
        ' held in GlobalVar.FREFileName.
        dlgInvNbr.ShowDialog()

        If dlgInvNbr.DialogResult = DialogResult.Cancel Then
            Exit Sub
        End If

        '''match invoice nbr with fre file'''''''''''''
        Dim path_to_file As String = GlobalVar.FREFileName

        Dim file_exists As Boolean
        file_exists = File.Exists(path_to_file)

        ' The index can point at a file that has since been moved or deleted. A missing file is
        ' reported, and the active child is closed unless it is frmMain.
        If file_exists = False Then
            MessageBox.Show("File " + GlobalVar.FREFileName + " is missing.", "Open estimate error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If Not ActiveMdiChild.Name = "frmMain" Then
                ActiveMdiChild.Close()
            End If
            Exit Sub
        End If


        ' Same load sequence as OpenFile: the records first, then the customer and facility
        ' profiles keyed on numbers read from the file.
        open_estimate()

        If GlobalVar.OpenError = True Then
            If Not ActiveMdiChild.Name = "frmMain" Then
                ActiveMdiChild.Close()
            End If
            Exit Sub
        End If

        get_customer()

        get_rfacility()

        Dim i As Integer
        GlobalVar.wsEstNumber = Nothing
        Dim path As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\fibrgest_estimate.xml"
        If File.Exists(path) Then
            oDS.ReadXml(path, XmlReadMode.ReadSchema)
            For i = 0 To oDS.Tables("estimate").Rows.Count - 1 Step 1
                If oDS.Tables("estimate").Rows(i)("FileName") = GlobalVar.FREFileName Then
                    GlobalVar.wsEstNumber = oDS.Tables("estimate").Rows(i)("EstimateNumber")
                    Exit For
                End If
            Next
        End If

        SaveToolStripMenuItem.Enabled = True
        SaveAsToolStripMenuItem.Enabled = True
        SaveToolStripButton.Enabled = True
        GlobalVar.FileChanged = False
        Dim ChildForm As New frmMenu
        ChildForm.MdiParent = Me
        ChildForm.Show()

    End Sub

    Sub open_estimate()
        '''open file
        GlobalVar.OpenError = False

        ' A loaded estimate is dated by the file's creation time, not by when it was last saved.
        GlobalVar.EstimateDate = File.GetCreationTime(GlobalVar.FREFileName)


        ' Fields are split on "|". Every record that save_estimate writes ends with a "|", so
        ' ReadFields returns one extra empty field at the end, e.g. "V00|ok|" gives "V00", "ok"
        ' and "".
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(GlobalVar.FREFileName)
            MyReader.TextFieldType = FileIO.FieldType.Delimited
            MyReader.SetDelimiters("|")
            Dim currentRow As String()
            ' wsSub restarts at 0 so records overwrite the slot arrays from the start. wsSubPhoto
            ' restarts at -1 so the first photo lands at index 0.
            GlobalVar.NewEstimate = False
            GlobalVar.wsSub = 0
            GlobalVar.wsSubPhoto = -1
            ' The fields carried only by @00 and @01 records, and the inspection field, are
            ' cleared so a file without those records shows them empty rather than keeping the
            ' previous estimate's values.
            GlobalVar.wsEvaluation = Nothing
            GlobalVar.wsCustMileage = Nothing
            GlobalVar.wsCustColor = Nothing
            GlobalVar.wsCustCondition = Nothing
            GlobalVar.wsCustMCLicenseState = Nothing
            GlobalVar.wsInsTypeOfLoss = Nothing
            GlobalVar.wsInsClaimRep = Nothing
            GlobalVar.wsInsCRPhone = Nothing
            GlobalVar.wsInsCRFax = Nothing
            GlobalVar.wsInsCREmail = Nothing
            GlobalVar.wsInsFileNbr = Nothing
            GlobalVar.wsInsAgent = Nothing
            GlobalVar.wsInsAPhone = Nothing
            GlobalVar.wsInsAFax = Nothing
            GlobalVar.wsInsAEmail = Nothing
            GlobalVar.wsEstDiscountDesc = Nothing
            GlobalVar.wsEstMiscChrgDesc = Nothing
            GlobalVar.wsCustRIW = Nothing
            GlobalVar.wsRFacNum = Nothing
            GlobalVar.wsEstBetterment2 = Nothing
            GlobalVar.wsEstBettermentDesc2 = Nothing
            GlobalVar.wsEstBetterment3 = Nothing
            GlobalVar.wsEstBettermentDesc3 = Nothing
            GlobalVar.wsEstBetterment4 = Nothing
            GlobalVar.wsEstBettermentDesc4 = Nothing
            GlobalVar.wsEstBetterment5 = Nothing
            GlobalVar.wsEstBettermentDesc5 = Nothing
            GlobalVar.wsCustInspection = Nothing

            '''default supplement number
            GlobalVar.wsSupplement = "00"

            '''''default material cost factors if missing from file
            GlobalVar.wsMCOST_FACTOR_REPAIR = My.Settings.MCOST_FACTOR_REPAIR
            ' The rate fields are seeded from the current settings here; the R-record branch below
            ' replaces them with the file's own values.
            GlobalVar.wsMCOST_FACTOR_PAINT = My.Settings.MCOST_FACTOR_PAINT
            GlobalVar.wsMCOST_FACTOR_GEL = My.Settings.MCOST_FACTOR_GEL
            GlobalVar.wsMCOST_FACTOR_SAND_BUFF = My.Settings.MCOST_FACTOR_SAND_BUFF
            GlobalVar.wsMCOST_FACTOR_BOTTOM_PAINT = My.Settings.MCOST_FACTOR_BOTTOM_PAINT
            GlobalVar.wsMCOST_FACTOR_STRIPES = My.Settings.MCOST_FACTOR_STRIPES
            '''''default labor and tax rates if missing from file
            GlobalVar.wsSALES_TAX_RATE = My.Settings.SALES_TAX_RATE
            GlobalVar.wsLABOR_TAX_RATE = My.Settings.LABOR_TAX_RATE
            GlobalVar.wsPAINTING_LABOR = My.Settings.PAINTING_LABOR
            GlobalVar.wsFIBERGLASS_LABOR = My.Settings.FIBERGLASS_LABOR
            GlobalVar.wsHARDWARE_LABOR = My.Settings.HARDWARE_LABOR
            GlobalVar.wsGEL_COAT_LABOR = My.Settings.GEL_COAT_LABOR
            GlobalVar.wsDEDUCTIBLE = My.Settings.DEDUCTIBLE

            ' Records are handled in file order. Header and line-item records share the wsRecType
            ' and wsDesc slots, so their relative order is kept when saving.
            Do Until MyReader.EndOfData
                Try
                    currentRow = MyReader.ReadFields()
                    ' The header is stored in the slot arrays at the current wsSub, like a line
                    ' item, with its customer and insurance values in shared scalar fields. Fields
                    ' 0 to 17 are read for every A code, so any A record needs at least 18 fields.
                    If Mid(currentRow(0), 1, 1) = "A" Then
                        GlobalVar.wsRecType(GlobalVar.wsSub) = currentRow(0)
                        GlobalVar.wsDesc(GlobalVar.wsSub) = currentRow(1)
                        GlobalVar.wsCustNum = currentRow(2)
                        GlobalVar.wsCustMake = currentRow(3)
                        GlobalVar.wsCustModel = currentRow(4)
                        GlobalVar.wsCustYear = currentRow(5)
                        GlobalVar.wsCustIDNum = currentRow(6)
                        GlobalVar.wsInsPolicy = currentRow(7)
                        GlobalVar.wsEstDeductible = currentRow(8)
                        GlobalVar.wsEstBetterment = currentRow(9)
                        GlobalVar.wsEstBettermentDesc = currentRow(10)
                        GlobalVar.wsCustComment = currentRow(11)
                        GlobalVar.wsCustMCLicense = currentRow(12)
                        GlobalVar.wsInsClaimNum = currentRow(13)
                        GlobalVar.wsInsDateOfLoss = currentRow(14)
                        GlobalVar.wsEstSublet = currentRow(15)
                        GlobalVar.wsEstDiscount = currentRow(16)
                        GlobalVar.wsEstMiscChrg = currentRow(17)
                        ' A01 must carry fields 18 and 19. A99 may lack them, which is caught
                        ' locally and leaves both fields empty. Any other A code is relabelled A01
                        ' with both fields cleared, e.g. an "A00" header is saved back as "A01"
                        ' with an empty insurance company.
                        If currentRow(0) = "A01" Then
                            GlobalVar.wsInsCompany = currentRow(18)
                            GlobalVar.wsEstSubletDesc = currentRow(19)
                        Else
                            If currentRow(0) = "A99" Then
                                Try
                                    GlobalVar.wsInsCompany = currentRow(18)
                                    GlobalVar.wsEstSubletDesc = currentRow(19)
                                Catch ex As IndexOutOfRangeException
                                    GlobalVar.wsInsCompany = Nothing
                                    GlobalVar.wsEstSubletDesc = Nothing
                                End Try
                            Else
                                GlobalVar.wsInsCompany = Nothing
                                GlobalVar.wsEstSubletDesc = Nothing
                                GlobalVar.wsRecType(GlobalVar.wsSub) = "A01"
                            End If
                        End If
                        GlobalVar.wsSub = GlobalVar.wsSub + 1
                    Else
                        ' Each P record adds one photo. Only P01 carries a comment in field 2;
                        ' other P codes keep just the path. save_estimate writes every photo back
                        ' as P01.
                        If Mid(currentRow(0), 1, 1) = "P" Then
                            GlobalVar.wsSubPhoto = GlobalVar.wsSubPhoto + 1
                            GlobalVar.wsPhotoFilePath(GlobalVar.wsSubPhoto) = currentRow(1)
                            If currentRow(0) = "P01" Then
                                GlobalVar.wsPhotoComment(GlobalVar.wsSubPhoto) = currentRow(2)
                            Else
                                GlobalVar.wsPhotoComment(GlobalVar.wsSubPhoto) = Nothing
                            End If
                        Else
                            ' Fields 1 to 11 must be present in every R record.
                            If Mid(currentRow(0), 1, 1) = "R" Then
                                '' material cost factor record
                                GlobalVar.wsMCOST_FACTOR_REPAIR = currentRow(1)
                                GlobalVar.wsMCOST_FACTOR_PAINT = currentRow(2)
                                GlobalVar.wsMCOST_FACTOR_GEL = currentRow(3)
                                GlobalVar.wsMCOST_FACTOR_SAND_BUFF = currentRow(4)
                                GlobalVar.wsMCOST_FACTOR_BOTTOM_PAINT = currentRow(5)
                                GlobalVar.wsMCOST_FACTOR_STRIPES = currentRow(6)

                                '''''tax rates and labor cost rates
                                GlobalVar.wsSALES_TAX_RATE = currentRow(7)
                                GlobalVar.wsLABOR_TAX_RATE = currentRow(8)
                                GlobalVar.wsPAINTING_LABOR = currentRow(9)
                                GlobalVar.wsFIBERGLASS_LABOR = currentRow(10)
                                GlobalVar.wsHARDWARE_LABOR = currentRow(11)
                                ' R01 and R02 carry the deductible flag in field 13; other R codes
                                ' take it from the current setting. Only the exact text "True"
                                ' yields True; save_estimate writes Boolean.ToString, which gives
                                ' "True" or "False".
                                If currentRow(0) = "R01" Or currentRow(0) = "R02" Then
                                    If currentRow(13) = "True" Then
                                        GlobalVar.wsDEDUCTIBLE = True
                                    Else
                                        GlobalVar.wsDEDUCTIBLE = False
                                    End If
                                Else
                                    GlobalVar.wsDEDUCTIBLE = My.Settings.DEDUCTIBLE
                                End If
                                ' Only R02 stores gel coat labour, in field 12. Older R codes
                                ' reuse painting labour from field 9, e.g. an R01 with painting
                                ' labour 65 also gives gel coat labour 65.
                                If currentRow(0) = "R02" Then
                                    GlobalVar.wsGEL_COAT_LABOR = currentRow(12)
                                Else
                                    GlobalVar.wsGEL_COAT_LABOR = currentRow(9)
                                End If
                            Else
                                ' Field 1 of a V record is the whole evaluation text.
                                If Mid(currentRow(0), 1, 1) = "V" Then
                                    GlobalVar.wsEvaluation = currentRow(1)
                                Else
                                    '' cust/rf/ext data
                                    If currentRow(0) = "@00" Then
                                        ' Field positions 1 to 15 must match the order
                                        ' save_estimate writes for @00. wsRFacNum comes from field
                                        ' 14 and is the key get_rfacility searches on.
                                        GlobalVar.wsCustMileage = currentRow(1)
                                        GlobalVar.wsCustColor = currentRow(2)
                                        GlobalVar.wsCustCondition = currentRow(3)
                                        GlobalVar.wsCustMCLicenseState = currentRow(4)
                                        GlobalVar.wsInsTypeOfLoss = currentRow(5)
                                        GlobalVar.wsInsClaimRep = currentRow(6)
                                        GlobalVar.wsInsCRPhone = currentRow(7)
                                        GlobalVar.wsInsCRFax = currentRow(8)
                                        GlobalVar.wsInsCREmail = currentRow(9)
                                        GlobalVar.wsInsFileNbr = currentRow(10)
                                        GlobalVar.wsEstDiscountDesc = currentRow(11)
                                        GlobalVar.wsEstMiscChrgDesc = currentRow(12)
                                        GlobalVar.wsCustRIW = currentRow(13)
                                        GlobalVar.wsRFacNum = currentRow(14)
                                        GlobalVar.wsCustInspection = currentRow(15)
                                    Else
                                        ' @01 carries the insurance agent contact and betterments
                                        ' 2 to 5, in fields 1 to 12.
                                        If currentRow(0) = "@01" Then
                                            ''more ext data      
                                            GlobalVar.wsInsAgent = currentRow(1)
                                            GlobalVar.wsInsAPhone = currentRow(2)
                                            GlobalVar.wsInsAFax = currentRow(3)
                                            GlobalVar.wsInsAEmail = currentRow(4)
                                            GlobalVar.wsEstBetterment2 = currentRow(5)
                                            GlobalVar.wsEstBettermentDesc2 = currentRow(6)
                                            GlobalVar.wsEstBetterment3 = currentRow(7)
                                            GlobalVar.wsEstBettermentDesc3 = currentRow(8)
                                            GlobalVar.wsEstBetterment4 = currentRow(9)
                                            GlobalVar.wsEstBettermentDesc4 = currentRow(10)
                                            GlobalVar.wsEstBetterment5 = currentRow(11)
                                            GlobalVar.wsEstBettermentDesc5 = currentRow(12)
                                        Else
                                            ' Characters 2 and 3 of the code are the supplement
                                            ' number, e.g. "S03" gives "03". Because of the order
                                            ' of these tests, line-item codes must not begin with
                                            ' A, P, R, V or S or equal @00 or @01, or they would
                                            ' be read as those records.
                                            If Mid(currentRow(0), 1, 1) = "S" Then
                                                '''supplement nbr
                                                GlobalVar.wsSupplement = Mid(currentRow(0), 2, 2)

                                            Else
                                                ' A line item needs fields 0 to 28. F2X items also
                                                ' carry a part number in field 29. wsSub is advanced
                                                ' only for stored records, so it ends as the count
                                                ' of header and item slots used by save_estimate.
                                                GlobalVar.wsRecType(GlobalVar.wsSub) = currentRow(0)
                                                GlobalVar.wsDesc(GlobalVar.wsSub) = currentRow(1)
                                                GlobalVar.wsLbrHrsLow(GlobalVar.wsSub) = currentRow(2)
                                                GlobalVar.wsLbrHrsHigh(GlobalVar.wsSub) = currentRow(3)
                                                GlobalVar.wsMatLow(GlobalVar.wsSub) = currentRow(4)
                                                GlobalVar.wsMatHigh(GlobalVar.wsSub) = currentRow(5)
                                                GlobalVar.wsF1SqFt(GlobalVar.wsSub) = currentRow(6)
                                                GlobalVar.wsF2SqFt(GlobalVar.wsSub) = currentRow(7)
                                                GlobalVar.wsF3SqFt(GlobalVar.wsSub) = currentRow(8)
                                                GlobalVar.wsF4SqFt(GlobalVar.wsSub) = currentRow(9)
                                                GlobalVar.wsOpt(GlobalVar.wsSub) = currentRow(10)
                                                GlobalVar.wsF1LHrs(GlobalVar.wsSub) = currentRow(11)
                                                GlobalVar.wsF1HHrs(GlobalVar.wsSub) = currentRow(12)
                                                GlobalVar.wsF2LHrs(GlobalVar.wsSub) = currentRow(13)
                                                GlobalVar.wsF2HHrs(GlobalVar.wsSub) = currentRow(14)
                                                GlobalVar.wsF3LHrs(GlobalVar.wsSub) = currentRow(15)
                                                GlobalVar.wsF3HHrs(GlobalVar.wsSub) = currentRow(16)
                                                GlobalVar.wsF4LHrs(GlobalVar.wsSub) = currentRow(17)
                                                GlobalVar.wsF4HHrs(GlobalVar.wsSub) = currentRow(18)
                                                GlobalVar.wsBBLHrs(GlobalVar.wsSub) = currentRow(19)
                                                GlobalVar.wsBBHHrs(GlobalVar.wsSub) = currentRow(20)
                                                GlobalVar.wsSBHrs(GlobalVar.wsSub) = currentRow(21)
                                                GlobalVar.wsCMHrs(GlobalVar.wsSub) = currentRow(22)
                                                GlobalVar.wsCCHrs(GlobalVar.wsSub) = currentRow(23)
                                                GlobalVar.wsUseHigh(GlobalVar.wsSub) = currentRow(24)
                                                GlobalVar.wsICCLHrs(GlobalVar.wsSub) = currentRow(25)
                                                GlobalVar.wsICCHHrs(GlobalVar.wsSub) = currentRow(26)
                                                GlobalVar.wsLbrHrsOvr(GlobalVar.wsSub) = currentRow(27)
                                                GlobalVar.wsMatOvr(GlobalVar.wsSub) = currentRow(28)
                                                If currentRow(0) = "F2X" Then
                                                    GlobalVar.wsPartNbr(GlobalVar.wsSub) = currentRow(29)
                                                End If
                                                GlobalVar.wsSub = GlobalVar.wsSub + 1
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Catch MalformedLineException As Microsoft.VisualBasic.FileIO.MalformedLineException
                    ' A line the parser cannot split is announced and skipped, and reading
                    ' continues with the next line.
                    MsgBox("Line " & MalformedLineException.Message & "is not valid and will be skipped.")

                Catch ex As IndexOutOfRangeException
                    ' A record with fewer fields than its code requires ends the load at once.
                    ' Fields assigned before this point stay set; callers check OpenError and
                    ' abandon the open. Exit Sub still disposes the parser, since it sits inside
                    ' Using.
                    MsgBox("Old file format, must create new file")
                    GlobalVar.OpenError = True
                    Exit Sub
                End Try

            Loop

        End Using
    End Sub
    ''' <summary>
    ''' Fills the customer name, address, phones and email from Customer_Profile.fre for wsCustNum.
    ''' All of these are cleared first, so a missing file or an unmatched number leaves them empty.
    ''' </summary>
    Sub get_customer()

        GlobalVar.wsCustName = Nothing
        GlobalVar.wsCustAddr1 = Nothing
        GlobalVar.wsCustAddr2 = Nothing
        GlobalVar.wsCustCity = Nothing
        GlobalVar.wsCustST = Nothing
        GlobalVar.wsCustZipCode = Nothing
        GlobalVar.wsCustPhoneHome = Nothing
        GlobalVar.wsCustPhoneCell = Nothing
        GlobalVar.wsCustPhoneWork = Nothing
        GlobalVar.wsCustEmail = Nothing

        ' In VB string comparison Nothing equals "", so an estimate without a customer number
        ' skips the file entirely.
        If GlobalVar.wsCustNum Is Nothing Or GlobalVar.wsCustNum = "" Then
            Exit Sub
        End If

        Dim Path As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Customer_Profile.fre"
        Dim ioFile As StreamReader
        Dim strline As String = ""
        Dim str() As String

        If File.Exists(Path) Then
            ioFile = New StreamReader(Path)
            ' Peek returns -1 at the end of the stream, so each line is read until the end or
            ' until the first match.
            Do While Not ioFile.Peek = -1
                strline = ioFile.ReadLine()
                ' The first line whose field 0 equals the customer number wins. A matching line
                ' must have at least 11 pipe-separated fields (indices 0 to 10).
                str = Split(strline, "|")
                If GlobalVar.wsCustNum = str(0) Then
                    GlobalVar.wsCustName = str(1)
                    GlobalVar.wsCustAddr1 = str(2)
                    GlobalVar.wsCustAddr2 = str(3)
                    GlobalVar.wsCustCity = str(4)
                    GlobalVar.wsCustST = str(5)
                    GlobalVar.wsCustZipCode = str(6)
                    GlobalVar.wsCustPhoneHome = str(7)
                    GlobalVar.wsCustPhoneCell = str(8)
                    GlobalVar.wsCustPhoneWork = str(9)
                    GlobalVar.wsCustEmail = str(10)
                    Exit Do
                End If
            Loop
            ' Reached on both a match and the end of the file, so the reader is released in either
            ' case.
            ioFile.Close()
        End If
    End Sub

    Sub get_rfacility()

        GlobalVar.wsRFacName = Nothing
        GlobalVar.wsRFacAddr1 = Nothing
        GlobalVar.wsRFacAddr2 = Nothing
        GlobalVar.wsRFacCity = Nothing
        GlobalVar.wsRFacST = Nothing
        GlobalVar.wsRFacZipCode = Nothing
        GlobalVar.wsRFacPhone = Nothing
        GlobalVar.wsRFacFax = Nothing
        GlobalVar.wsRFacContact = Nothing
        GlobalVar.wsRFacLicense = Nothing
        GlobalVar.wsRFacEmail = Nothing

        If GlobalVar.wsRFacNum Is Nothing Or GlobalVar.wsRFacNum = "" Then
            Exit Sub
        End If

        Dim Path As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\RFacility_Profile.fre"
        Dim ioFile As StreamReader
        Dim strline As String = ""
        Dim str() As String

        If File.Exists(Path) Then
            ioFile = New StreamReader(Path)
            Do While Not ioFile.Peek = -1
                strline = ioFile.ReadLine()
                str = Split(strline, "|")
                If GlobalVar.wsRFacNum = str(0) Then
                    GlobalVar.wsRFacName = str(1)
                    GlobalVar.wsRFacAddr1 = str(2)
                    GlobalVar.wsRFacAddr2 = str(3)
                    GlobalVar.wsRFacCity = str(4)
                    GlobalVar.wsRFacST = str(5)
                    GlobalVar.wsRFacZipCode = str(6)
                    GlobalVar.wsRFacPhone = str(7)
                    GlobalVar.wsRFacFax = str(8)
                    GlobalVar.wsRFacContact = str(9)
                    GlobalVar.wsRFacLicense = str(10)
                    GlobalVar.wsRFacEmail = str(11)
                    Exit Do
                End If
            Loop
            ioFile.Close()
        End If
    End Sub

    Sub save_estimate()
        FileSystem.FileOpen(1, GlobalVar.FREFileName, OpenMode.Output, OpenAccess.Write)
        Dim i As Integer
        Dim new_data As StringBuilder = New StringBuilder
        ' Covers slots 0 to wsSub - 1, the header plus all line items in their current order.
        For i = 0 To GlobalVar.wsSub - 1
            ' Slots marked ZZZ remain in the arrays but are not written. After the next
            ' open_estimate the later items therefore move down to fill the gap.
            If GlobalVar.wsRecType(i) = "ZZZ" Then
                'prevent flush
            Else
                ' Header slots take their type and description from the arrays but all other
                ' values from shared scalar fields. Every A slot therefore writes the same
                ' customer and insurance data, 20 fields in the order open_estimate reads them.
                If Mid(GlobalVar.wsRecType(i), 1, 1) = "A" Then
                    new_data.Append(GlobalVar.wsRecType(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsDesc(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsCustNum)
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsCustMake)
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsCustModel)
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsCustYear)
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsCustIDNum)
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsInsPolicy)
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsEstDeductible)
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsEstBetterment)
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsEstBettermentDesc)
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsCustComment)
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsCustMCLicense)
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsInsClaimNum)
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsInsDateOfLoss)
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsEstSublet)
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsEstDiscount)
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsEstMiscChrg)
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsInsCompany)
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsEstSubletDesc)
                    new_data.Append("|")
                    new_data.Append(ControlChars.CrLf)
                Else
                    ' Line items are written as 29 fields, indices 0 to 28, matching the reads in
                    ' open_estimate.
                    new_data.Append(GlobalVar.wsRecType(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsDesc(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsLbrHrsLow(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsLbrHrsHigh(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsMatLow(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsMatHigh(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsF1SqFt(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsF2SqFt(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsF3SqFt(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsF4SqFt(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsOpt(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsF1LHrs(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsF1HHrs(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsF2LHrs(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsF2HHrs(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsF3LHrs(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsF3HHrs(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsF4LHrs(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsF4HHrs(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsBBLHrs(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsBBHHrs(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsSBHrs(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsCMHrs(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsCCHrs(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsUseHigh(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsICCLHrs(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsICCHHrs(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsLbrHrsOvr(i))
                    new_data.Append("|")
                    new_data.Append(GlobalVar.wsMatOvr(i))
                    new_data.Append("|")
                    ' Only F2X items get the extra part-number field, which open_estimate reads as
                    ' field 29 for that code.
                    If GlobalVar.wsRecType(i) = "F2X" Then
                        new_data.Append(GlobalVar.wsPartNbr(i))
                        new_data.Append("|")
                    End If
                    new_data.Append(ControlChars.CrLf)

                End If
                ' Print adds no line end of its own, so the CrLf appended above ends the record.
                ' Setting Length to 0 empties the builder for the next record.
                FileSystem.Print(1, new_data.ToString)
                new_data.Length = 0
            End If
        Next
        'material cost factor record
        new_data.Append("R02")
        ' Always written as R02, the only R code whose gel coat labour (field 12) and deductible
        ' flag (field 13) are read back from the file.
        new_data.Append("|")
        new_data.Append(GlobalVar.wsMCOST_FACTOR_REPAIR.ToString)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsMCOST_FACTOR_PAINT.ToString)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsMCOST_FACTOR_GEL.ToString)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsMCOST_FACTOR_SAND_BUFF.ToString)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsMCOST_FACTOR_BOTTOM_PAINT.ToString)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsMCOST_FACTOR_STRIPES.ToString)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsSALES_TAX_RATE.ToString)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsLABOR_TAX_RATE.ToString)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsPAINTING_LABOR.ToString)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsFIBERGLASS_LABOR.ToString)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsHARDWARE_LABOR.ToString)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsGEL_COAT_LABOR.ToString)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsDEDUCTIBLE.ToString)
        new_data.Append("|")
        new_data.Append(ControlChars.CrLf)
        FileSystem.Print(1, new_data.ToString)
        new_data.Length = 0

        ' One P01 per photo from index 0 to wsSubPhoto; with wsSubPhoto at -1 the loop writes
        ' nothing.
        For i = 0 To GlobalVar.wsSubPhoto
            new_data.Append("P01")
            new_data.Append("|")
            new_data.Append(GlobalVar.wsPhotoFilePath(i))
            new_data.Append("|")
            new_data.Append(GlobalVar.wsPhotoComment(i))
            new_data.Append("|")
            new_data.Append(ControlChars.CrLf)
            FileSystem.Print(1, new_data.ToString)
            new_data.Length = 0
        Next
        ' V00 is written even when the evaluation is empty, which reloads as an empty string.
        new_data.Append("V00")
        new_data.Append("|")
        new_data.Append(GlobalVar.wsEvaluation)
        new_data.Append("|")
        new_data.Append(ControlChars.CrLf)
        FileSystem.Print(1, new_data.ToString)
        new_data.Length = 0
        ' Field order here is the one open_estimate expects for @00, with the repair facility
        ' number in field 14.
        new_data.Append("@00")
        new_data.Append("|")
        new_data.Append(GlobalVar.wsCustMileage)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsCustColor)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsCustCondition)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsCustMCLicenseState)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsInsTypeOfLoss)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsInsClaimRep)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsInsCRPhone)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsInsCRFax)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsInsCREmail)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsInsFileNbr)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsEstDiscountDesc)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsEstMiscChrgDesc)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsCustRIW)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsRFacNum)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsCustInspection)
        new_data.Append("|")
        new_data.Append(ControlChars.CrLf)
        FileSystem.Print(1, new_data.ToString)
        new_data.Length = 0
        ' @01 field order matches the reads in open_estimate: the agent's details in fields 1 to
        ' 4, then four betterment amount-and-description pairs.
        new_data.Append("@01")
        new_data.Append("|")
        new_data.Append(GlobalVar.wsInsAgent)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsInsAPhone)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsInsAFax)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsInsAEmail)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsEstBetterment2)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsEstBettermentDesc2)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsEstBetterment3)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsEstBettermentDesc3)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsEstBetterment4)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsEstBettermentDesc4)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsEstBetterment5)
        new_data.Append("|")
        new_data.Append(GlobalVar.wsEstBettermentDesc5)
        new_data.Append("|")
        new_data.Append(ControlChars.CrLf)
        FileSystem.Print(1, new_data.ToString)
        new_data.Length = 0

        ' The supplement is written as "S" plus its two characters, e.g. "02" gives "S02|"; "00"
        ' writes nothing and reloads as the default.
        If Not GlobalVar.wsSupplement = "00" Then
            new_data.Append("S")
            new_data.Append(GlobalVar.wsSupplement)
            new_data.Append("|")
            new_data.Append(ControlChars.CrLf)
            FileSystem.Print(1, new_data.ToString)
            new_data.Length = 0
        End If

        ' Closing file number 1 flushes the output and frees the number for the settings backup in
        ' mdiMain_FormClosing.
        FileSystem.FileClose(1)
    End Sub

    ''' <summary>
    ''' Opens an estimate chosen through dlgFinal. The path arrives in GlobalVar.FREFileName, and
    ''' the command keeps wsInvNumber from the dialog unless it is zero. It then loads the file and
    ''' profiles and looks up the estimate number in the estimate index.
    ''' </summary>
    Private Sub OpenByFinalEstimatePaidInvoiceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenByFinalEstimatePaidInvoiceToolStripMenuItem.Click
        Dim answer As DialogResult

        Dim oDS As DataSet = New DataSet("fibrgest")
        Dim oDT As DataTable = New DataTable("estimate")

        If GlobalVar.FileChanged = True Then
            answer = MessageBox.Show("The worksheet has unsaved changes" + ControlChars.Lf + ControlChars.CrLf + "Do you want to save the changes?", _
                "Warning", _
                MessageBoxButtons.YesNoCancel, _
                MessageBoxIcon.Exclamation, _
                MessageBoxDefaultButton.Button1)
            If answer = DialogResult.Yes Then
                SaveToolStripMenuItem_Click(sender, e)
            Else
                If answer = DialogResult.Cancel Then
                    Exit Sub
                End If
            End If
        End If


        ' Only a Cancel result stops here; otherwise the path placed in GlobalVar.FREFileName is
        ' opened.
        dlgFinal.ShowDialog()

        If dlgFinal.DialogResult = DialogResult.Cancel Then
            Exit Sub
        End If

        Dim path_to_file As String = GlobalVar.FREFileName

        Dim file_exists As Boolean
        file_exists = File.Exists(path_to_file)

        If file_exists = False Then
            MessageBox.Show("File " + GlobalVar.FREFileName + " is missing.", "Open estimate error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If Not ActiveMdiChild.Name = "frmMain" Then
                ActiveMdiChild.Close()
            End If
            Exit Sub
        Else
            ' A zero invoice number is treated as none, e.g. "0" becomes Nothing while "17" is
            ' kept. open_estimate does not touch wsInvNumber, so this value survives the load.
            If CInt(GlobalVar.wsInvNumber) = 0 Then GlobalVar.wsInvNumber = Nothing
        End If

        open_estimate()

        If GlobalVar.OpenError = True Then
            If Not ActiveMdiChild.Name = "frmMain" Then
                ActiveMdiChild.Close()
            End If
            Exit Sub
        End If

        get_customer()

        get_rfacility()

        Dim i As Integer
        ' Cleared first so an unindexed path shows no estimate number rather than the previous
        ' one.
        GlobalVar.wsEstNumber = Nothing
        Dim oDS_path As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\fibrgest_estimate.xml"
        If File.Exists(oDS_path) Then
            oDS.ReadXml(oDS_path, XmlReadMode.ReadSchema)
            For i = 0 To oDS.Tables("estimate").Rows.Count - 1 Step 1
                If oDS.Tables("estimate").Rows(i)("FileName") = GlobalVar.FREFileName Then
                    GlobalVar.wsEstNumber = oDS.Tables("estimate").Rows(i)("EstimateNumber")
                    Exit For
                End If
            Next
        End If

        SaveToolStripMenuItem.Enabled = True
        SaveAsToolStripMenuItem.Enabled = True
        SaveToolStripButton.Enabled = True
        GlobalVar.FileChanged = False
        Dim ChildForm As New frmMenu
        ChildForm.MdiParent = Me
        ChildForm.Show()

    End Sub

    ''' <summary>
    ''' Accepts a yearly licensing code. The expected code is four group sums over the bytes that
    ''' TDES.Encrypt returns for the serial number followed by the current year, so it changes each
    ''' calendar year. A valid, unused code extends or restarts the one-year period stored in
    ''' fibrgest.xml, records itself as used, and re-enables the commands that create and open
    ''' estimates.
    ''' </summary>
    Private Sub LicensingCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LicensingCodeToolStripMenuItem.Click
        Dim Answer As String = ""
        Dim Check As Boolean = True
        Dim Days As System.TimeSpan
        Dim ActCodeYears As Integer
        Dim K1 As Integer
        Dim K2 As Integer
        Dim K3 As Integer
        Dim K4 As Integer
        Dim ActCode As String
        Dim LenCodeAnswer As Integer
        Dim CodeAnswer As String = ""

        Dim oDS As DataSet = New DataSet("fibrgest")
        Dim path As String

        path = GlobalVar.fibrgest_path
        path = path & "fibrgest.xml"

        ' The input is the serial number's text immediately followed by the current four-digit
        ' year.
        KeyByte = TDES.Encrypt(GlobalVar.SerialNumber.ToString & DateAndTime.Year(Today()).ToString)

        ' Each group is the sum of four consecutive bytes. CInt on the first byte makes the
        ' addition Integer, so a group ranges from 0 to 1020; e.g. bytes 10, 200, 30 and 40 give
        ' 280. When the array is too short for a group, that group stays 0.
        K1 = 0
        If KeyByte.Length > 3 Then
            K1 = CInt(KeyByte(0)) + KeyByte(1) + KeyByte(2) + KeyByte(3)
        End If

        K2 = 0
        If KeyByte.Length > 7 Then
            K2 = CInt(KeyByte(4)) + KeyByte(5) + KeyByte(6) + KeyByte(7)
        End If

        K3 = 0
        If KeyByte.Length > 11 Then
            K3 = CInt(KeyByte(8)) + KeyByte(9) + KeyByte(10) + KeyByte(11)
        End If

        K4 = 0
        If KeyByte.Length > 15 Then
            K4 = CInt(KeyByte(12)) + KeyByte(13) + KeyByte(14) + KeyByte(15)
        End If

        ' The expected code is the four sums joined by hyphens, e.g. "280-15-999-4", and must be
        ' typed exactly like that.
        ActCode = K1.ToString & "-" & K2.ToString & "-" & K3.ToString & "-" & K4.ToString

        Answer = InputBox("Enter Licensing Code", "Licensing Code", "")

        ' An empty entry, which is also what Cancel returns, skips reading the settings file and
        ' falls through to the invalid-code message.
        If Len(Answer) > 0 Then

            oDS.ReadXml(path, XmlReadMode.ReadSchema)
            ' The settings file is expected to hold a "settings" table whose row 0 has the
            ' UsedActCodes, InstallDate and ActCodeYears columns.
            LenCodeAnswer = Len(oDS.Tables("settings").Rows(0)("UsedActCodes"))

            ' Only the most recently accepted code is remembered, so entering the same code again
            ' is refused with a separate message before the validity test.
            If LenCodeAnswer > 0 Then
                CodeAnswer = oDS.Tables("settings").Rows(0)("UsedActCodes")
                If Answer = CodeAnswer Then
                    MessageBox.Show("Licensing Code has already been used.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

        Else
            Check = False
        End If

        ' The comparison is an exact string match, so extra spaces or a different separator make
        ' the code invalid.
        If Not ActCode = Answer Then
            Check = False
        End If

        If Check = False Then
            MessageBox.Show("Invalid Licensing Code", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ActCodeYears = 1

        ' The current expiry is InstallDate plus one year, and Days is the time left from today to
        ' that expiry.
        GlobalVar.ExpDate = oDS.Tables("settings").Rows(0)("InstallDate")
        GlobalVar.ExpDate = GlobalVar.ExpDate.AddYears(ActCodeYears)
        Days = GlobalVar.ExpDate.Subtract(Today())

        ' An expiry today or already past restarts the period from today. Otherwise the new year
        ' is added on top of the remaining time, unless ActCodeYears is "0". For example, with 65
        ' days still left, InstallDate moves to the old expiry, so the new expiry falls one year
        ' after it.
        If Days.Days < 1 Then
            oDS.Tables("settings").Rows(0)("InstallDate") = Today()
        Else
            If oDS.Tables("settings").Rows(0)("ActCodeYears") = "0" Then
                oDS.Tables("settings").Rows(0)("InstallDate") = Today()
            Else
                oDS.Tables("settings").Rows(0)("InstallDate") = GlobalVar.ExpDate
            End If
        End If
        ' The years, the accepted code and the new InstallDate are written back with the schema so
        ' the next ReadXml with ReadSchema reads the same table.
        oDS.Tables("settings").Rows(0)("ActCodeYears") = ActCodeYears.ToString
        oDS.Tables("settings").Rows(0)("UsedActCodes") = ActCode
        oDS.WriteXml(path, XmlWriteMode.WriteSchema)

        ' ExpDate is recomputed from the updated InstallDate so the rest of the program sees the
        ' new expiry.
        GlobalVar.ExpDate = oDS.Tables("settings").Rows(0)("InstallDate")
        GlobalVar.ExpDate = GlobalVar.ExpDate.AddYears(ActCodeYears)

        ' The commands that create and open estimates are switched back on, and the expired flag
        ' is cleared.
        NewToolStripButton.Enabled = True
        NewToolStripMenuItem.Enabled = True
        OpenByFinalEstimatePaidInvoiceToolStripMenuItem.Enabled = True
        OpenInvoiceToolStripMenuItem.Enabled = True
        OpenEstimateToolStripMenuItem.Enabled = True
        OpenToolStripButton.Enabled = True
        OpenToolStripMenuItem.Enabled = True
        GlobalVar.AppExpired = False
    End Sub
    ''' <summary>
    ''' Prints the active child window as an image: it is copied into a bitmap of the window's size
    ''' and drawn at full size from the page's top-left corner. HasMorePages is never set, so output
    ''' is always one page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim bmp As New Bitmap(ActiveMdiChild.Width, ActiveMdiChild.Height)
        Dim rec As New Rectangle(New Point(0, 0), ActiveMdiChild.Size)

        ActiveMdiChild.DrawToBitmap(bmp, rec)

        e.Graphics.DrawImage(bmp, New Point(0, 0))
    End Sub

    ''' <summary>
    ''' CheckOnClick flips the check before Click is raised, so Checked already holds the new state.
    ''' It is stored as the text "True" or "False", which mdiMain_FormClosing reads back with CBool.
    ''' </summary>
    Private Sub DisplayCloseProgramMessageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayCloseProgramMessageToolStripMenuItem.Click
        If DisplayCloseProgramMessageToolStripMenuItem.Checked = True Then
            My.Settings.CLOSE_PROGRAM_OPTION = CStr(True)
        Else
            My.Settings.CLOSE_PROGRAM_OPTION = CStr(False)
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Opens an estimate chosen by estimate number through dlgEstNbr. The chosen path arrives in
    ''' GlobalVar.FREFileName. After loading the file and profiles, the invoice number is looked up
    ''' in the invoice index instead of keeping the dialog's value.
    ''' </summary>
    Private Sub OpenEstimateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenEstimateToolStripMenuItem.Click
        Dim answer As DialogResult

        Dim oDS As DataSet = New DataSet("fibrgest")
        Dim oDT As DataTable = New DataTable("invoice")

        If GlobalVar.FileChanged = True Then
            answer = MessageBox.Show("The worksheet has unsaved changes" + ControlChars.Lf + ControlChars.CrLf + "Do you want to save the changes?", _
                "Warning", _
                MessageBoxButtons.YesNoCancel, _
                MessageBoxIcon.Exclamation, _
                MessageBoxDefaultButton.Button1)
            If answer = DialogResult.Yes Then
                SaveToolStripMenuItem_Click(sender, e)
            Else
                If answer = DialogResult.Cancel Then
                    Exit Sub
                End If
            End If
        End If


        ' Only Cancel stops the command; any other result opens the path left in
        ' GlobalVar.FREFileName.
        dlgEstNbr.ShowDialog()

        If dlgEstNbr.DialogResult = DialogResult.Cancel Then
            Exit Sub
        End If

        '''match estimate nbr with fre file'''''''''''''
        Dim path_to_file As String = GlobalVar.FREFileName

        Dim file_exists As Boolean
        file_exists = File.Exists(path_to_file)

        If file_exists = False Then
            MessageBox.Show("File " + GlobalVar.FREFileName + " is missing.", "Open estimate error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If Not ActiveMdiChild.Name = "frmMain" Then
                ActiveMdiChild.Close()
            End If
            Exit Sub
        Else
            ' Same zero check as in the finalized-estimate command; here wsInvNumber is cleared
            ' again and looked up after the load anyway.
            If CInt(GlobalVar.wsInvNumber) = 0 Then GlobalVar.wsInvNumber = Nothing
        End If


        open_estimate()

        If GlobalVar.OpenError = True Then
            If Not ActiveMdiChild.Name = "frmMain" Then
                ActiveMdiChild.Close()
            End If
            Exit Sub
        End If

        get_customer()

        get_rfacility()

        Dim i As Integer
        ' Cleared before the search so an estimate with no invoice row shows no invoice number.
        ' The match is an exact comparison of full path strings.
        GlobalVar.wsInvNumber = Nothing
        Dim path As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\fibrgest_invoice.xml"
        If File.Exists(path) Then
            oDS.ReadXml(path, XmlReadMode.ReadSchema)
            For i = 0 To oDS.Tables("invoice").Rows.Count - 1 Step 1
                If oDS.Tables("invoice").Rows(i)("FileName") = GlobalVar.FREFileName Then
                    GlobalVar.wsInvNumber = oDS.Tables("invoice").Rows(i)("InvoiceNumber")
                    Exit For
                End If
            Next
        End If

        SaveToolStripMenuItem.Enabled = True
        SaveAsToolStripMenuItem.Enabled = True
        SaveToolStripButton.Enabled = True
        GlobalVar.FileChanged = False
        Dim ChildForm As New frmMenu
        ChildForm.MdiParent = Me
        ChildForm.Show()
    End Sub
End Class
