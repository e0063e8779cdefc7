Imports System.IO

''' <summary>
''' New estimate, opening one (by file, invoice, finalized estimate, estimate number), Save and
''' Save As: mdiMain's commands as the menus and frmMain's buttons run them.
''' </summary>
Public Class EstimateFileTests
    Implements IDisposable

    Private ReadOnly docs As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
    Private ReadOnly main As mdiMain

    Public Sub New()
        TestEnv.Fresh()
        GlobalVar.FREFileName = Nothing
        main = TestEnv.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        GlobalVar.FileChanged = False
        TestEnv.Close(main)
    End Sub

    Private ReadOnly Property MainForm As frmMain
        Get
            Return main.MdiChildren.OfType(Of frmMain).First()
        End Get
    End Property

    ''' <summary>
    ''' File > Open, Open by Invoice Number, Open by Finalized Estimate, Open by Estimate Number.
    ''' </summary>
    Private Function OpenCommand(ByVal index As Integer) As ToolStripMenuItem
        Return {main.OpenToolStripMenuItem, main.OpenInvoiceToolStripMenuItem, main.OpenByFinalEstimatePaidInvoiceToolStripMenuItem, main.OpenEstimateToolStripMenuItem}(index)
    End Function

    <Fact>
    Public Sub NewEstimateTakesTheNextNumberAndShowsTheMenu()
        GlobalVar.wsCustName = "Old"
        Dim titles = TestEnv.AnswerDialogs(Sub() MainForm.btnMain_New.PerformClick(), "Smith")

        Assert.Equal({"File Name"}, titles)
        Assert.Equal("frmMenu", main.ActiveMdiChild.Name)
        Assert.Equal(Path.Combine(docs, "Smith.fre"), GlobalVar.FREFileName)
        Assert.Null(GlobalVar.wsCustName)
        Assert.Equal(14D, GlobalVar.wsMCOST_FACTOR_REPAIR)
        Assert.Equal("1001", GlobalVar.wsEstNumber)
        Assert.Equal("1002", Global.FiberglassEstimator.My.MySettings.Default.NEXT_ESTIMATE_NUMBER)
        Dim index As New DataSet
        index.ReadXml(Path.Combine(docs, "fibrgest_estimate.xml"), XmlReadMode.ReadSchema)
        Assert.Equal({"1001", GlobalVar.FREFileName}, index.Tables("estimate").Rows(0).ItemArray)
    End Sub

    ''' <summary>
    ''' A name with a character not allowed in file names is asked again, and an empty one ends the
    ''' command: no number taken, no menu.
    ''' </summary>
    <Fact>
    Public Sub NewEstimateRefusesInvalidAndEmptyIdentifiers()
        Dim titles = TestEnv.AnswerDialogs(Sub() main.NewToolStripMenuItem.PerformClick(), "a/b", DialogResult.OK, "", DialogResult.OK)

        Assert.Equal({"File Name", "File name error", "File Name", "New estimate error"}, titles)
        Assert.Equal("frmMain", main.ActiveMdiChild.Name)
        Assert.Equal("1001", Global.FiberglassEstimator.My.MySettings.Default.NEXT_ESTIMATE_NUMBER)
    End Sub

    ''' <summary>
    ''' Declining to overwrite an existing file leaves the open estimate on its own file, so a later
    ''' Save cannot write it into the declined one.
    ''' </summary>
    <Fact>
    Public Sub NewEstimateDeclinedOverwriteKeepsTheOpenFile()
        TestEnv.AnswerDialogs(AddressOf main.NewToolStripMenuItem.PerformClick, "Jones")
        File.WriteAllText(Path.Combine(docs, "Smith.fre"), "kept")
        Dim titles = TestEnv.AnswerDialogs(AddressOf main.NewToolStripMenuItem.PerformClick, "Smith", DialogResult.No)

        Assert.Equal({"File Name", "New estimate error"}, titles)
        Assert.Equal(Path.Combine(docs, "Jones.fre"), GlobalVar.FREFileName)
    End Sub

    ''' <summary>
    ''' Writes an XML index as frmK1_Entry does: one row tying number to the open estimate's file.
    ''' </summary>
    Private Sub WriteIndex(ByVal file As String, ByVal table As String, ByVal number As String)
        Dim rows As New DataTable(table)
        rows.Columns.Add("InvoiceNumber")
        rows.Columns.Add("FileName")
        rows.Rows.Add(number, GlobalVar.FREFileName)
        Dim ds As New DataSet("fibrgest")
        ds.Tables.Add(rows)
        ds.WriteXml(Path.Combine(docs, file), XmlWriteMode.WriteSchema)
    End Sub

    ''' <summary>
    ''' The estimate "Smith" (number 1001, invoice 17, customer C1 and facility R1 in their profile
    ''' files) saved, then opened again by each command: the records, profiles and both numbers come
    ''' back and frmMenu shows.
    ''' </summary>
    <Theory>
    <InlineData(0, "Smith.fre")>
    <InlineData(1, 0)>
    <InlineData(2, 0)>
    <InlineData(3, 0)>
    Public Sub OpenFillsTheEstimateFromFileProfilesAndIndexes(ByVal command As Integer, ByVal pick As Object)
        TestEnv.AnswerDialogs(Sub() main.NewToolStripMenuItem.PerformClick(), "Smith")
        GlobalVar.wsCustNum = "C1"
        GlobalVar.wsRFacNum = "R1"
        main.save_estimate()
        WriteIndex("fibrgest_invoice.xml", "invoice", "17")
        WriteIndex("fibrgest_final.xml", "final", "17")
        File.WriteAllText(Path.Combine(docs, "Customer_Profile.fre"), "C0|Other|||||||||" & vbCrLf & "C1|Ann Smith|1 Quay||Port|ME|04000|555|||ann@example.com|" & vbCrLf)
        File.WriteAllText(Path.Combine(docs, "RFacility_Profile.fre"), "R1|Dock Yard|2 Pier||Port|ME|04000|556|557|Bo|L9|dock@example.com|" & vbCrLf)
        GlobalVar.wsCustNum = Nothing : GlobalVar.wsRFacNum = Nothing : GlobalVar.wsEstNumber = Nothing : GlobalVar.wsInvNumber = Nothing

        Dim titles = TestEnv.AnswerDialogs(AddressOf OpenCommand(command).PerformClick, If(TypeOf pick Is String, Path.Combine(docs, CStr(pick)), pick))

        Assert.Single(titles)
        Assert.Equal("frmMenu", main.ActiveMdiChild.Name)
        Assert.Equal(Path.Combine(docs, "Smith.fre"), GlobalVar.FREFileName)
        Assert.Equal({"A01", "Smith"}, {GlobalVar.wsRecType(0), GlobalVar.wsDesc(0)})
        Assert.Equal({"Ann Smith", "ann@example.com"}, {GlobalVar.wsCustName, GlobalVar.wsCustEmail})
        Assert.Equal({"Dock Yard", "dock@example.com"}, {GlobalVar.wsRFacName, GlobalVar.wsRFacEmail})
        Assert.Equal({"1001", "17"}, {GlobalVar.wsEstNumber, GlobalVar.wsInvNumber})
    End Sub

    <Theory>
    <InlineData("Customer_Profile.fre")>
    <InlineData("RFacility_Profile.fre")>
    Public Sub OpenFileRefusesTheProfileFiles(ByVal profile As String)
        File.WriteAllText(Path.Combine(docs, profile), "C1|Ann|" & vbCrLf)
        Dim titles = TestEnv.AnswerDialogs(AddressOf MainForm.btnMain_Open.PerformClick, Path.Combine(docs, profile), DialogResult.OK)

        Assert.Equal({"Open", "Error"}, titles)
        Assert.Null(GlobalVar.FREFileName)
        Assert.Equal("frmMain", main.ActiveMdiChild.Name)
    End Sub

    ''' <summary>
    ''' With no index file the list dialog says so and closes itself as cancelled from its Load
    ''' (an OK would be given to it if it stayed): nothing opens.
    ''' </summary>
    <Theory>
    <InlineData(1)>
    <InlineData(2)>
    <InlineData(3)>
    Public Sub OpenByNumberWithoutIndexOpensNothing(ByVal command As Integer)
        Dim titles = TestEnv.AnswerDialogs(AddressOf OpenCommand(command).PerformClick, DialogResult.OK, DialogResult.OK)

        Assert.Equal({"Open estimate error"}, titles)
        Assert.Null(GlobalVar.FREFileName)
        Assert.Equal("frmMain", main.ActiveMdiChild.Name)
    End Sub

    ''' <summary>
    ''' Items (an F2X part among them), a photo, the evaluation, changed rates, the supplement and
    ''' header and extension fields: saved by File > Save, saved again by Save As, and read back by
    ''' open_estimate as they were.
    ''' </summary>
    <Fact>
    Public Sub SaveAndSaveAsWriteWhatOpenReadsBack()
        TestEnv.AnswerDialogs(Sub() main.NewToolStripMenuItem.PerformClick(), "Smith")
        GlobalVar.wsRecType(1) = "B1N" : GlobalVar.wsDesc(1) = "Surface repair" : GlobalVar.wsMatOvr(1) = "5"
        GlobalVar.wsRecType(2) = "F2X" : GlobalVar.wsDesc(2) = "Cleat" : GlobalVar.wsPartNbr(2) = "P-7"
        GlobalVar.wsSub = 3
        GlobalVar.wsSubPhoto = 0 : GlobalVar.wsPhotoFilePath(0) = "/tmp/bow.jpg" : GlobalVar.wsPhotoComment(0) = "bow"
        GlobalVar.wsEvaluation = "Sound~hull"
        GlobalVar.wsPAINTING_LABOR = 80D : GlobalVar.wsDEDUCTIBLE = False : GlobalVar.wsSupplement = "02"
        GlobalVar.wsInsCompany = "Acme" : GlobalVar.wsCustMileage = "12" : GlobalVar.wsEstBettermentDesc5 = "b5"
        ' As the entry screens do after adding an item.
        GlobalVar.FileChanged = True
        main.SaveToolStripMenuItem.Enabled = True : main.SaveAsToolStripMenuItem.Enabled = True
        main.SaveToolStripMenuItem.PerformClick()
        Dim titles = TestEnv.AnswerDialogs(AddressOf main.SaveAsToolStripMenuItem.PerformClick, Path.Combine(docs, "Jones.fre"))

        Assert.Equal({"Save As"}, titles)
        Assert.False(GlobalVar.FileChanged)
        Assert.Equal(Path.Combine(docs, "Jones.fre"), GlobalVar.FREFileName)
        Assert.Equal(File.ReadAllText(Path.Combine(docs, "Smith.fre")), File.ReadAllText(GlobalVar.FREFileName))
        GlobalVar.wsDesc(1) = Nothing : GlobalVar.wsPartNbr(2) = Nothing : GlobalVar.wsPAINTING_LABOR = 0 : GlobalVar.wsEstBettermentDesc5 = Nothing
        main.open_estimate()
        Assert.Equal(3, GlobalVar.wsSub)
        Assert.Equal({"A01", "Smith", "Surface repair", "5", "F2X", "P-7"}, {GlobalVar.wsRecType(0), GlobalVar.wsDesc(0), GlobalVar.wsDesc(1), GlobalVar.wsMatOvr(1), GlobalVar.wsRecType(2), GlobalVar.wsPartNbr(2)})
        Assert.Equal({"/tmp/bow.jpg", "bow", "Sound~hull", "02"}, {GlobalVar.wsPhotoFilePath(0), GlobalVar.wsPhotoComment(0), GlobalVar.wsEvaluation, GlobalVar.wsSupplement})
        Assert.Equal({"Acme", "12", "b5"}, {GlobalVar.wsInsCompany, GlobalVar.wsCustMileage, GlobalVar.wsEstBettermentDesc5})
        Assert.Equal({80D, 14D}, {GlobalVar.wsPAINTING_LABOR, GlobalVar.wsMCOST_FACTOR_REPAIR})
        Assert.False(GlobalVar.wsDEDUCTIBLE)
    End Sub
End Class
