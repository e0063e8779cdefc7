Imports System.IO

''' <summary>
''' Estimate Info (frmK1_Entry) on an estimate made by File > New: its dialogs fill the estimate,
''' Submit creates the invoice and finalizes (header A99), and Create Supplement starts the next
''' supplement file with a new estimate number.
''' </summary>
Public Class EstimateInfoTests

    ''' <summary>A dialog step: types text into the named box, leaves it (so it is validated) and presses OK.</summary>
    Private Shared Function Typed(ByVal box As String, ByVal text As String) As Action(Of Form)
        Return Sub(f)
                   Dim entry As Control = f.Controls.Find(box, True).Single()
                   Dim ok As Button = CType(f.Controls.Find("OK_Button", True).Single(), Button)
                   entry.Focus()
                   entry.Text = text
                   ok.Focus()
                   ok.PerformClick()
               End Sub
    End Function

    Private Shared Function EstimateInfo(ByVal main As mdiMain) As frmK1_Entry
        CType(main.ActiveMdiChild, frmMenu).btnMenu_Customer_Info.PerformClick()
        Return CType(main.ActiveMdiChild, frmK1_Entry)
    End Function

    <Fact>
    Public Sub EstimateInfoDialogsInvoiceFinalizeAndSupplement()
        Dim main As mdiMain = Nothing
        ReferenceTests.StartWithEstimate(main)
        Dim docs As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        ' The photo has a folder of its own: Mono's file dialog makes thumbnails of the pictures in
        ' the folder it lists on a thread that can deadlock with its Open button.
        Dim photo As String = Path.Combine(docs, "photos", "hull.jpg")
        Directory.CreateDirectory(Path.GetDirectoryName(photo))
        File.WriteAllText(photo, "")
        Try
            Dim k1 As frmK1_Entry = EstimateInfo(main)
            TestEnv.AnswerDialogs(Sub() k1.btnK1_Entry_Vehicle.PerformClick(), Typed("txtE1_Make", "Bayliner"))
            TestEnv.AnswerDialogs(Sub() k1.btnK1_Entry_Insurance.PerformClick(), Typed("txtE2_Insurance_Co", "Harbor Mutual"))
            TestEnv.AnswerDialogs(Sub() k1.btnK1_Entry_Adjustments.PerformClick(), Typed("txtE3_Deductible", "500"))
            TestEnv.AnswerDialogs(Sub() k1.btnK1_evaluation.PerformClick(), Typed("txtV1_Evaluation", "Cracked" & Environment.NewLine & "transom"))
            ' Add opens the file dialog: the path goes into its file name box and Open is pressed.
            TestEnv.AnswerDialogs(Sub() k1.btnK1_Entry_AddPhoto.PerformClick(), New Action(Of Form)(Sub(f)
                                                                     Dim d As dlgP1 = CType(f, dlgP1)
                                                                     TestEnv.AnswerDialogs(Sub() d.btnP1_Add.PerformClick(), photo)
                                                                     d.lstbxP1_FilePath.SelectedIndex = 0
                                                                     d.btnP1_Comments.PerformClick()
                                                                     d.txtP1_Comment.Text = "stern"
                                                                     d.btnP1_OK_Comment.PerformClick()
                                                                     d.OK_Button.PerformClick()
                                                                 End Sub))
            Assert.Equal({"Bayliner", "Harbor Mutual", "500.00", "Cracked~transom", photo, "stern"},
                         {GlobalVar.wsCustMake, GlobalVar.wsInsCompany, GlobalVar.wsEstDeductible, GlobalVar.wsEvaluation, GlobalVar.wsPhotoFilePath(0), GlobalVar.wsPhotoComment(0)})

            ' Finalizing needs an invoice number: refused without one, nothing recorded.
            k1.chkbxK1_Entry_Finalize.Checked = True
            Assert.Equal({"Finalize Estimate Error"}, TestEnv.AnswerDialogs(Sub() k1.btnK1_Entry_Submit.PerformClick()))
            Assert.Equal("A01", GlobalVar.wsRecType(0))
            k1.chkbxK1_Entry_Assgn_Invoice.Checked = True
            k1.chkbxK1_Entry_Finalize.Checked = True
            Assert.Empty(TestEnv.AnswerDialogs(Sub() k1.btnK1_Entry_Submit.PerformClick()))
            Assert.Equal({"A99", "1", "2"}, {GlobalVar.wsRecType(0), GlobalVar.wsInvNumber, Global.FiberglassEstimator.My.MySettings.Default.NEXT_INVOICE_NUMBER})
            For Each index As String In {"fibrgest_invoice.xml", "fibrgest_final.xml"}
                Dim ds As New DataSet()
                ds.ReadXml(Path.Combine(docs, index))
                Assert.Equal({"1", GlobalVar.FREFileName}, ds.Tables(0).Rows(0).ItemArray)
            Next
            Assert.Empty(TestEnv.AnswerDialogs(Sub() main.SaveToolStripMenuItem.PerformClick()))
            Assert.Contains("P01|" & photo & "|stern|", File.ReadAllLines(GlobalVar.FREFileName))
            Assert.StartsWith("A99|Hull 7||Bayliner|", File.ReadAllText(GlobalVar.FREFileName))

            ' Estimate Info now opens locked (A99); the supplement starts unlocked under the next name.
            k1 = EstimateInfo(main)
            Assert.False(k1.btnK1_Entry_Submit.Enabled)
            Assert.Empty(TestEnv.AnswerDialogs(Sub() k1.btnK1_Entry_Supplement.PerformClick()))
            Assert.Equal({IO.Path.Combine(docs, "Hull 7 S01.fre"), "01", "A01", "1002"},
                         {GlobalVar.FREFileName, GlobalVar.wsSupplement, GlobalVar.wsRecType(0), GlobalVar.wsEstNumber})
            Assert.Contains("<FileName>" & GlobalVar.FREFileName & "</FileName>", File.ReadAllText(Path.Combine(docs, "fibrgest_estimate.xml")))
            Assert.IsType(Of frmMenu)(main.ActiveMdiChild)
        Finally
            TestEnv.Close(main)
        End Try
    End Sub

    ''' <summary>The supplement starts without the estimate's betterments, the first as the other four.</summary>
    <Fact>
    Public Sub SupplementClearsEveryBetterment()
        Dim main As mdiMain = Nothing
        ReferenceTests.StartWithEstimate(main)
        Try
            ' As the cost adjustments dialog leaves them.
            GlobalVar.wsEstBetterment = "50.00"
            GlobalVar.wsEstBettermentDesc = "Rails"
            GlobalVar.wsEstBetterment2 = "75.00"
            GlobalVar.wsEstBettermentDesc2 = "Cleats"
            Assert.Empty(TestEnv.AnswerDialogs(Sub() EstimateInfo(main).btnK1_Entry_Supplement.PerformClick()))
            Assert.Equal("01", GlobalVar.wsSupplement)
            Assert.All({GlobalVar.wsEstBetterment, GlobalVar.wsEstBettermentDesc, GlobalVar.wsEstBetterment2, GlobalVar.wsEstBettermentDesc2}, AddressOf Assert.Null)
        Finally
            TestEnv.Close(main)
        End Try
    End Sub
End Class
