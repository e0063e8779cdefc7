Imports System.IO
Imports FiberglassEstimator

''' <summary>
''' Printing (PrintWS.PrintWarrantyWorkSheet) of the worksheet (W), warranty/insurance estimate (A)
''' and estimate (F): from frmMenu's pdf buttons the library refuses its licence and the program
''' goes on; behind the check, a test-only document takes the drawing as far as the library goes.
''' </summary>
Public Class PrintTests
    Implements IDisposable

    Private ReadOnly estimateDir As String = Path.Combine(Path.GetTempPath(), "PrintTests-" & Guid.NewGuid().ToString("N"))

    ''' <summary>
    ''' An open estimate "Test.fre" with one repair line.
    ''' </summary>
    Private Sub OpenTestEstimate()
        Directory.CreateDirectory(estimateDir)
        GlobalVar.FREFileName = Path.Combine(estimateDir, "Test.fre")
        GlobalVar.wsRecType(0) = "A01" : GlobalVar.wsDesc(0) = "Test"
        GlobalVar.wsRecType(1) = "B1N" : GlobalVar.wsDesc(1) = "Surface repair"
        GlobalVar.wsLbrHrsLow(1) = "2.00" : GlobalVar.wsMatLow(1) = "24.00" : GlobalVar.wsUseHigh(1) = "A"
        GlobalVar.wsSub = 2
        GlobalVar.wsSupplement = "00"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(estimateDir) Then Directory.Delete(estimateDir, True)
    End Sub

    <Theory>
    <InlineData("btnMenu_Worksheet")>
    <InlineData("btnMenu_Warranty_WS")>
    <InlineData("btnMenu_FinalEst")>
    Public Sub PdfButtonEndsInLicenceRefusal(ByVal buttonName As String)
        OpenTestEstimate()
        Dim menu As New frmMenu
        menu.Show()
        Dim button As Button = CType(menu.Controls.Find(buttonName, True)(0), Button)

        Dim titles = TestEnv.AnswerDialogs(Sub() button.PerformClick())

        Assert.Equal(New String() {"PDF document error"}, titles)
        Assert.Empty(Directory.GetFiles(estimateDir, "*.pdf"))
        menu.Dispose()
    End Sub

    ''' <summary>
    ''' Behind the licence check the sheet's first page is added and its heading written by the
    ''' library, which stops at the heading's first rule: DrawLine writes an operator that is a
    ''' hidden string (CstPDFPage.PathsAndAnnotations.cs, WriteOperatorSetup), so nothing is saved.
    ''' </summary>
    <Theory>
    <InlineData("W"c)>
    <InlineData("A"c)>
    <InlineData("F"c)>
    Public Sub SheetStopsAtLibraryHiddenOperator(ByVal printOpt As Char)
        OpenTestEstimate()
        GlobalVar.cPrintOpt = printOpt
        Dim doc As Obretec.PDFOneCreate.PDFDocument = TestPDFDoc.Create()

        Dim ex = Assert.Throws(Of Obretec.PDFOneCreate.PDFException)(Sub() Call New PrintWS().PrintWarrantyWorkSheet(doc))

        Assert.Contains("WriteLineSegment", ex.StackTrace)
        Assert.Equal(1, doc.GetPageCount())
        Assert.Empty(Directory.GetFiles(estimateDir, "*.pdf"))
    End Sub

End Class
