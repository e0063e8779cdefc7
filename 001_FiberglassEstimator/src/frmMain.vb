Imports System.IO

''' <summary>
''' Start screen shown inside mdiMain. Its Load handler repairs settings and data files and works
''' out the licence expiry. Its buttons either forward to mdiMain's menu commands or open profile
''' entry forms, and all of them refuse to act once the shared AppExpired flag is set.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' The steps run in a fixed order: settings corruption check, settings restore from backup,
    ''' data file check and restore, first-run creation of the licence file, settings upgrade and
    ''' one-time fixes, then the expiry check. The expired branch exits early, so any step added
    ''' after it is skipped for an expired licence.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim result As DialogResult
        Dim sSubStr As String

        '***********************************************
        'reset settings if they are corrupt
        '***********************************************
        Dim CompanyName As String
        Try
            ' Reading any setting makes the settings system load the user settings file, so a
            ' corrupt file shows up here as a ConfigurationErrorsException.
            CompanyName = My.Settings.COMPANY_NAME
        Catch ex As System.Configuration.ConfigurationErrorsException
            'Settings file is corrupt
            ' The inner exception names the file where it is a ConfigurationErrorsException; under
            ' Mono it is the XML error or none, and the exception itself names the file.
            Dim sFileName As String = If(TryCast(ex.InnerException, System.Configuration.ConfigurationErrorsException), ex).Filename
            ' Yes deletes the broken settings file and leaves a repair.settings marker in the
            ' backup folder, so the next start restores values from mysettings.bkp. No ends the
            ' process and leaves the file in place for manual repair.
            If MessageBox.Show("Fibrgest has detected that your user settings file has become corrupted. This may be due to a crash or improper exiting of the program. Fibrgest must reset your user settings in order to continue." + Environment.NewLine + "Click Yes to reset your user settings and continue." + Environment.NewLine + _
                            "Click No if you wish to attempt manual repair or to rescue information before proceeding.", "Corrupt user settings", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Yes Then
                ' sFileName is the path of the settings file that failed to load, and that file
                ' is the one deleted.
                IO.File.Delete(sFileName)
                MessageBox.Show("Fibrgest needs to close to prepare for the rebuilding of the user settings.  Please start the program again to restore the user settings", "Closing", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' The file is opened for output and closed at once, so it is empty; only its
                ' existence matters, because on the next start it triggers the restore block
                ' below.
                FileOpen(1, fibrgest_path + "\backup\repair.settings", OpenMode.Output, OpenAccess.Write)
                FileClose(1)
                ' Kill ends the process immediately, so none of the remaining Load steps run after
                ' the settings file has been deleted.
                System.Diagnostics.Process.GetCurrentProcess().Kill()
            Else
                System.Diagnostics.Process.GetCurrentProcess().Kill()
            End If
        End Try
        ''**********************************************************
        If IO.File.Exists(fibrgest_path + "\backup\repair.settings") Then
            ' Without mysettings.bkp nothing is restored and the defaults stay, but the marker is
            ' still deleted below, so the restore is not tried again.
            If IO.File.Exists(fibrgest_path + "\backup\mysettings.bkp") Then
                ' Each line of the backup is split on '=' into a key and a value, so
                ' "ZIP_CODE=12345" gives the fields ZIP_CODE and 12345. Only the second field is
                ' used, which drops any text after a second '=' in a value.
                Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(fibrgest_path + "\backup\mysettings.bkp")
                    With MyReader
                        .TextFieldType = FileIO.FieldType.Delimited
                        .SetDelimiters("=")
                        Dim currentRow As String()

                        While Not MyReader.EndOfData
                            currentRow = MyReader.ReadFields()
                            sSubStr = currentRow(0)
                            ' Keys not listed here are skipped, and a key that appears twice keeps
                            ' its last value. Values arrive as strings and are converted to each
                            ' setting's type implicitly, so a non-numeric value for a numeric
                            ' setting throws.
                            Select Case sSubStr
                                Case Is = "COMPANY_NAME"
                                    My.Settings.COMPANY_NAME = currentRow(1)
                                Case Is = "ADDRESS_1"
                                    My.Settings.ADDRESS_1 = currentRow(1)
                                Case Is = "ADDRESS_2"
                                    My.Settings.ADDRESS_2 = currentRow(1)
                                Case Is = "CITY"
                                    My.Settings.CITY = currentRow(1)
                                Case Is = "STATE"
                                    My.Settings.STATE = currentRow(1)
                                Case Is = "ZIP_CODE"
                                    My.Settings.ZIP_CODE = currentRow(1)
                                Case Is = "PHONE"
                                    My.Settings.PHONE = currentRow(1)
                                Case Is = "FAX"
                                    My.Settings.FAX = currentRow(1)
                                Case Is = "WEBSITE"
                                    My.Settings.WEBSITE = currentRow(1)
                                Case Is = "CONTACT_NAME"
                                    My.Settings.CONTACT_NAME = currentRow(1)
                                Case Is = "DISCLAIMER"
                                    My.Settings.DISCLAIMER = currentRow(1)
                                Case Is = "NEXT_INVOICE_NUMBER"
                                    My.Settings.NEXT_INVOICE_NUMBER = currentRow(1)
                                Case Is = "TAX_ID"
                                    My.Settings.TAX_ID = currentRow(1)
                                Case Is = "CUST_AUTH"
                                    My.Settings.CUST_AUTH = currentRow(1)
                                Case Is = "CLOSE_PROGRAM_OPTION"
                                    My.Settings.CLOSE_PROGRAM_OPTION = currentRow(1)
                                Case Is = "LOCATION_X"
                                    My.Settings.LOCATION_X = currentRow(1)
                                Case Is = "LOCATION_Y"
                                    My.Settings.LOCATION_Y = currentRow(1)
                                Case Is = "EMAIL"
                                    My.Settings.EMAIL = currentRow(1)
                                Case Is = "SALES_TAX_RATE"
                                    My.Settings.SALES_TAX_RATE = currentRow(1)
                                Case Is = "LABOR_TAX_RATE"
                                    My.Settings.LABOR_TAX_RATE = currentRow(1)
                                Case Is = "PAINTING_LABOR"
                                    My.Settings.PAINTING_LABOR = currentRow(1)
                                Case Is = "FIBERGLASS_LABOR"
                                    My.Settings.FIBERGLASS_LABOR = currentRow(1)
                                Case Is = "HARDWARE_LABOR"
                                    My.Settings.HARDWARE_LABOR = currentRow(1)
                                Case Is = "GEL_COAT_LABOR"
                                    My.Settings.GEL_COAT_LABOR = currentRow(1)
                                Case Is = "MCOST_FACTOR_BOTTOM_PAINT"
                                    My.Settings.MCOST_FACTOR_BOTTOM_PAINT = currentRow(1)
                                Case Is = "MCOST_FACTOR_STRIPES"
                                    My.Settings.MCOST_FACTOR_STRIPES = currentRow(1)
                                Case Is = "DEDUCTIBLE"
                                    My.Settings.DEDUCTIBLE = currentRow(1)
                                Case Is = "LOGO"
                                    My.Settings.LOGO = currentRow(1)
                                Case Is = "SHOW_LABOR_RATE"
                                    My.Settings.SHOW_LABOR_RATE = currentRow(1)
                                Case Is = "ADDITIONAL_DISCLAIMER"
                                    My.Settings.ADDITIONAL_DISCLAIMER = currentRow(1)
                                Case Is = "TAX_MATERIALS"
                                    My.Settings.TAX_MATERIALS = currentRow(1)
                                Case Is = "NEXT_ESTIMATE_NUMBER"
                                    My.Settings.NEXT_ESTIMATE_NUMBER = currentRow(1)
                                Case Is = "MCOST_FACTOR_GEL"
                                    My.Settings.MCOST_FACTOR_GEL = currentRow(1)
                                Case Is = "MCOST_FACTOR_REPAIR"
                                    My.Settings.MCOST_FACTOR_REPAIR = currentRow(1)
                                Case Is = "MCOST_FACTOR_PAINT"
                                    My.Settings.MCOST_FACTOR_PAINT = currentRow(1)
                                Case Is = "MCOST_FACTOR_SAND_BUFF"
                                    My.Settings.MCOST_FACTOR_SAND_BUFF = currentRow(1)
                            End Select
                        End While
                    End With
                End Using
                ' Clearing this flag before saving stops the one-time MCOST_FACTOR_GEL reset
                ' further down from overwriting the value just restored.
                My.Settings.Update_MCOST_111229 = False
                My.Settings.Save()
            End If

            ' Removing the marker makes the restore run only once for each settings reset.
            IO.File.Delete(fibrgest_path + "\backup\repair.settings")
        End If

        '******************************************************
        'restore files from documents or backup or terminate
        '******************************************************
        Dim ds As New DataSet
        ' These three data files live in My Documents, and copies with the same names are kept in
        ' the backup folder under fibrgest_path.
        Dim arrayFiles(2) As String
        arrayFiles(0) = "fibrgest_estimate.xml"
        arrayFiles(1) = "fibrgest_invoice.xml"
        arrayFiles(2) = "fibrgest_final.xml"
        ' A file that exists is parsed to prove it is readable, and if that fails the user may
        ' overwrite it with the backup copy. A missing file is replaced by the backup copy when
        ' there is one, and a file absent from both places stays absent.
        For Each sSubStr In arrayFiles
            If (IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + sSubStr)) Then
                Try
                    ' The DataSet only serves as a parse check: its contents are never read, and
                    ' it is disposed after all the files are checked.
                    ds.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + sSubStr, XmlReadMode.ReadSchema)
                Catch ex As Exception
                    result = MessageBox.Show("File " + sSubStr + " is corrupt. Attempt to restore file?", "Error", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    If result = Windows.Forms.DialogResult.Yes Then
                        ' The backup copy is parsed again with no handler around it, so an
                        ' unreadable or missing backup throws out of Load.
                        My.Computer.FileSystem.CopyFile(fibrgest_path + "\backup\" + sSubStr, My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + sSubStr, True)
                        ds.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + sSubStr, XmlReadMode.ReadSchema)
                    Else
                        ' Declining sets the shared wsXMLerror flag before asking the application
                        ' to exit.
                        wsXMLerror = True
                        Application.Exit()
                        Exit Sub
                    End If
                End Try
            Else
                If IO.File.Exists(fibrgest_path + "\backup\" + sSubStr) Then
                    My.Computer.FileSystem.CopyFile(fibrgest_path + "\backup\" + sSubStr, My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + sSubStr, True)
                    ds.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + sSubStr, XmlReadMode.ReadSchema)
                End If
            End If
        Next

        ' fibrgest.xml, which also holds the licence data read below, gets the same check and
        ' restore, but it sits directly under fibrgest_path rather than in My Documents.
        Dim sDataPath As String = fibrgest_path + "\"
        If (IO.File.Exists(sDataPath + "fibrgest.xml")) Then
            Try
                ds.ReadXml(sDataPath + "fibrgest.xml", XmlReadMode.ReadSchema)
            Catch ex As Exception
                result = MessageBox.Show("File fibrgest.xml is corrupt. Attempt to restore file?", "Error", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                If result = Windows.Forms.DialogResult.Yes Then
                    My.Computer.FileSystem.CopyFile(fibrgest_path + "\backup\fibrgest.xml", sDataPath + "fibrgest.xml", True)
                    ds.ReadXml(sDataPath + "fibrgest.xml", XmlReadMode.ReadSchema)
                Else
                    wsXMLerror = True
                    Application.Exit()
                    Exit Sub
                End If
            End Try
        Else
            If IO.File.Exists(fibrgest_path + "\backup\fibrgest.xml") Then
                My.Computer.FileSystem.CopyFile(fibrgest_path + "\backup\fibrgest.xml", sDataPath + "fibrgest.xml", True)
                ds.ReadXml(sDataPath + "fibrgest.xml", XmlReadMode.ReadSchema)
            End If
        End If
        ds.Dispose()
        '*******************************************************

        'Sync aspect settings version with Startup date setting
        Dim password As String = Nothing
        Dim aes As New TripleDES
        ' The licence file is modelled as a DataSet named fibrgest holding one table, settings,
        ' with a single row.
        Dim ds1 As New DataSet("fibrgest")
        Dim dt1 As New DataTable("settings")
        ' Only the height is checked; a shorter screen produces a notice and loading continues.
        Dim scrnHeight = Screen.PrimaryScreen.Bounds.Height
        If (scrnHeight < 800) Then
            MessageBox.Show("Your screen resolution must be at least 1280 x 800 for the program to display properly", "Screen Resolution", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' This shared state is reset on every load. The profile buttons below switch
        ' cCustRepairOnly to "Y" before opening their forms, and the expiry check may set
        ' AppExpired.
        cCustRepairOnly = "N"c
        AppExpired = False

        'check for existence of the settings file
        'If file exists then read "SerialNumber", "Version" and "InstallDate" values, verify consistency and compare with System Date for expiration
        'If file not present then create the file and set initial values for SerialNumber, Version, and InstallDate
        Dim sSetFileName As String = fibrgest_path
        sSetFileName = sSetFileName & "fibrgest.xml"
        'Check for existence of the serial number, version and install date file.
        'If file not found this must be the first use of software so create settings file.
        If System.IO.File.Exists(sSetFileName) = False Then
            'If file missing then write file with default values
            dt1.Columns.Add("SerialNumber", Type.GetType("System.String"))
            ' The first-run row starts the licence: Version 0, no used activation codes and
            ' ActCodeYears "0". The expiry check reads that as a 30-day period counted from
            ' InstallDate, which is today.
            dt1.Columns.Add("InstallDate", Type.GetType("System.DateTime"))
            dt1.Columns.Add("Version", Type.GetType("System.Int16"))
            dt1.Columns.Add("UsedActCodes", Type.GetType("System.String"))
            dt1.Columns.Add("ActCodeYears", Type.GetType("System.String"))
            ds1.Tables.Add(dt1)
            Dim settingsR1 As DataRow = ds1.Tables.Item("settings").NewRow
            Randomize()
            ' Rnd returns a value in [0, 1), so 9000000 * Rnd() + 1000000 lies in [1000000,
            ' 10000000). Int then gives a seven-digit serial from 1000000 to 9999999, and
            ' Randomize above seeds the generator from the timer.
            settingsR1.Item("SerialNumber") = CStr(Int(9000000 * Rnd() + 1000000))
            settingsR1.Item("InstallDate") = Today
            settingsR1.Item("Version") = CInt(0)
            settingsR1.Item("UsedActCodes") = ""
            settingsR1.Item("ActCodeYears") = "0"
            dt1.Rows.Add(settingsR1)
            ' Writing the schema with the data keeps the DateTime and Int16 column types when the
            ' file is read back with ReadSchema.
            ds1.WriteXml(sSetFileName, XmlWriteMode.WriteSchema)
            dt1.Dispose()
            ds1.Dispose()
        End If

        'If the program was just upgraded then all settings values will be reset
        'In this case restore all settings values from the previous version
        If My.Settings.CALLUPGRADE = True Then
            ' Upgrade copies the values saved by the previous installed version into the current
            ' settings. Clearing CALLUPGRADE and saving limits this to the first run after an
            ' upgrade.
            My.Settings.Upgrade()
            My.Settings.CALLUPGRADE = False
            My.Settings.Save()
        End If
        '======================================================================
        'Need to ensure the that the MCOST_FACTOR values are validated 
        'reset based on the version number. This workaround corrects 
        'the error that resulted in reset of MCOST_FACTOR values 
        'upon initial program install or upgrade to v0.2.1
        'This IF clause forces reset of MCOST_FACTOR_GEL to 19.00% 
        'if the Update_MCOST_111229 flag is not set to false.
        'Do not reset every time or user-entered values will be lost
        '======================================================================
        If My.Settings.Update_MCOST_111229 = True Then
            ' The gel factor is forced to 19.00 only while Update_MCOST_111229 is True. Clearing
            ' and saving the flag straight after keeps later user edits of this factor from being
            ' overwritten.
            My.Settings.MCOST_FACTOR_GEL = CDec("19.00")
            My.Settings.Update_MCOST_111229 = False
            My.Settings.Save()
        End If


        'Restore DesktopLocation 
        mdiMain.DesktopLocation = New Point(My.Settings.LOCATION_X, My.Settings.LOCATION_Y)
        'Retrieve Serial Number, Version, and Expiration Date
        'Build data table containing data from fibrgest.XML
        ds1.ReadXml(sSetFileName, XmlReadMode.ReadSchema)

        'This should only be done once when user upgrades
        If (ds1.Tables.Item("settings").Columns.Contains("ActCodeYears") = False) Then
            ' Licence files without the activation columns get them added here. Once the file is
            ' rewritten, the check above finds ActCodeYears and skips this block from then on.
            ds1.Tables.Item("settings").Columns.Add("UsedActCodes", Type.GetType("System.String"))
            ds1.Tables.Item("settings").Columns.Add("ActCodeYears", Type.GetType("System.String"))
            ds1.Tables.Item("settings").Rows(0).Item("UsedActCodes") = ""
            'Update activation code for no info (initialized to zero) they are a 30-day trial user
            If ds1.Tables.Item("settings").Rows(0).Item("Version") = 0 Then
                ' A Version of 0 is treated as a trial: ActCodeYears "0" plus InstallDate reset to
                ' today gives a fresh 30 days from this start. Any other Version gets a one-year
                ' period counted from its existing InstallDate.
                ds1.Tables.Item("settings").Rows(0).Item("ActCodeYears") = "0"
                ds1.Tables.Item("settings").Rows(0).Item("InstallDate") = Today
            Else
                'For all other existing users give them an annual subscription
                ds1.Tables.Item("settings").Rows(0).Item("ActCodeYears") = "1"
            End If

            ' Saving and then reloading keeps the file and the in-memory table in the same shape
            ' for the reads that follow.
            ds1.WriteXml(sSetFileName, XmlWriteMode.WriteSchema)
            ds1.ReadXml(sSetFileName, XmlReadMode.ReadSchema)
        End If

        'get activation code data from settings
        SerialNumber = ds1.Tables.Item("settings").Rows(0).Item("SerialNumber")
        ' SerialNumber, Version and ExpDate are shared values. ExpDate starts as the install date
        ' and is turned into the expiry date below.
        GlobalVar.Version = ds1.Tables.Item("settings").Rows(0).Item("Version")
        ExpDate = ds1.Tables.Item("settings").Rows(0).Item("InstallDate")

        Dim timediff As TimeSpan
        ' ActCodeYears is stored as text: "0" means a 30-day trial, and any other value is a whole
        ' number of years added to the install date. For example, "2" with an install two years
        ' minus ten days ago puts the expiry ten days away.
        If ds1.Tables.Item("settings").Rows(0).Item("ActCodeYears") = "0" Then
            ExpDate = ExpDate.AddDays(30)
        Else
            ExpDate = ExpDate.AddYears(ds1.Tables.Item("settings").Rows(0).Item("ActCodeYears"))
        End If
        ' timediff.Days counts whole days to expiry, so a 30-day trial installed 25 days ago gives
        ' 5. On the expiry date itself it is 0, which already counts as expired.
        timediff = ExpDate.Subtract(Today)

        'date has elapsed and disable all menu items
        'unless you enter a valid upgrade code
        If timediff.Days < 1 Then
            Dim result1 As DialogResult
            ' Expired: the user may open the renewal page in the browser, but either way
            ' AppExpired is set and mdiMain's new and open commands are disabled.
            ' Every button handler on this form checks this flag first, so it also blocks the
            ' profile buttons, which have no menu command disabled here.
            AppExpired = True
            mdiMain.NewToolStripButton.Enabled = False
            mdiMain.NewToolStripMenuItem.Enabled = False
            mdiMain.OpenByFinalEstimatePaidInvoiceToolStripMenuItem.Enabled = False
            mdiMain.OpenEstimateToolStripMenuItem.Enabled = False
            mdiMain.OpenInvoiceToolStripMenuItem.Enabled = False
            mdiMain.OpenToolStripButton.Enabled = False
            mdiMain.OpenToolStripMenuItem.Enabled = False
            result1 = MessageBox.Show("Fiberglass Repair Estimator license has expired.  Would you like to purchase or renew license?", "Expired License", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If result1 = Windows.Forms.DialogResult.Yes Then
                Process.Start("http://www.harborcrestworks.example/cost.html")
            Else
                MessageBox.Show("Fiberglass Repair Estimator license has expired." + Chr(13) + Chr(10) + "You must purchase or renew the license to continue using the program." + Chr(13) + Chr(10) + "For ordering information contact orders@harborcrestworks.example" + Chr(13) + Chr(10) + "or call (555) 010-0199", "Expired license error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' Leaving here skips syncing the close-program option at the end of Load.
            Exit Sub
        ElseIf timediff.Days < 20 Then
            Dim result1 As DialogResult
            ' With 1 to 19 days left (for example 5) a warning shows the day count and offers
            ' renewal; with 20 or more days nothing is shown.
            result1 = MessageBox.Show("Fiberglass Repair Estimator will expire in " + timediff.Days.ToString + " days." + Chr(13) + Chr(10) + "Would you like to purchase or renew license?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If result1 = Windows.Forms.DialogResult.Yes Then
                Process.Start("http://www.harborcrestworks.example/cost.html")
            End If
        End If

        'Check on settings value for close program message 
        mdiMain.DisplayCloseProgramMessageToolStripMenuItem.Checked =
                 My.Settings.CLOSE_PROGRAM_OPTION

    End Sub

    ''' <summary>
    ''' Forwards to mdiMain's open toolbar button, so opening by file name behaves exactly as it
    ''' does from the main window. After expiry the AppExpired check makes the click do nothing.
    ''' </summary>
    Private Sub btnMain_Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMain_Open.Click
        If AppExpired = True Then Exit Sub
        mdiMain.OpenToolStripButton.PerformClick()
    End Sub

    ''' <summary>
    ''' Forwards to mdiMain's new-estimate toolbar button unless the licence has expired.
    ''' </summary>
    Private Sub btnMain_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMain_New.Click
        If AppExpired = True Then Exit Sub
        mdiMain.NewToolStripButton.PerformClick()
    End Sub

    ''' <summary>
    ''' Forwards to mdiMain's open-invoice menu command unless the licence has expired.
    ''' </summary>
    Private Sub btnMain_Open_Invoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMain_Open_Invoice.Click
        If AppExpired = True Then Exit Sub
        mdiMain.OpenInvoiceToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Forwards to mdiMain's finalized-estimate menu command unless the licence has expired.
    ''' </summary>
    Private Sub btnMain_Open_Final_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMain_Open_Final.Click
        If AppExpired = True Then Exit Sub
        mdiMain.OpenByFinalEstimatePaidInvoiceToolStripMenuItem.PerformClick()
    End Sub

    Private Sub btnMain_Cust_Prof_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMain_Cust_Prof.Click
        If AppExpired = True Then Exit Sub
        ' cCustRepairOnly is set to "Y" for the entry form opened here; the next Load of this form
        ' resets it to "N".
        cCustRepairOnly = "Y"c
        ' Each click creates a new entry form as a child window of mdiMain, so repeated clicks
        ' open separate windows.
        Dim current_form As New frmL1_Entry
        current_form.MdiParent = mdiMain
        current_form.Show()
    End Sub

    Private Sub btnMain_Repair_Fac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMain_Repair_Fac.Click
        If AppExpired = True Then Exit Sub
        ' Same flag and child-window handling as the customer profile button, but for the repair
        ' facility entry form.
        cCustRepairOnly = "Y"c
        Dim current_form As New frmR1_Entry
        current_form.MdiParent = mdiMain
        current_form.Show()
    End Sub

    ''' <summary>
    ''' Forwards to mdiMain's open-by-estimate-number menu command unless the licence has expired.
    ''' </summary>
    Private Sub btnMain_Open_Estimate2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMain_Open_Estimate2.Click
        If AppExpired = True Then Exit Sub
        mdiMain.OpenEstimateToolStripMenuItem.PerformClick()
    End Sub
End Class
