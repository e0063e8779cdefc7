Imports System.IO

''' <summary>
''' Customer (frmL1_Entry) and repair facility (frmR1_Entry) profiles: view-only from frmMain's
''' buttons; from frmMenu and Estimate Info (frmK1_Entry) rows added, changed and deleted, written
''' to their .fre files by Submit and Select, and one selected into the estimate.
''' </summary>
Public Class ProfileTests

    Friend Shared ReadOnly Docs As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments

    ''' <summary>
    ''' A first start (TestEnv.Fresh, TestEnv.Start) without the close question, so that the
    ''' Application.Exit with which Mono meets an exception in a form's Load in the test host ends
    ''' the test rather than waiting for an answer.
    ''' </summary>
    Friend Shared Function StartProgram() As mdiMain
        TestEnv.Fresh()
        Dim main As mdiMain = TestEnv.Start()
        Global.FiberglassEstimator.My.MySettings.Default.CLOSE_PROGRAM_OPTION = "False"
        Return main
    End Function

    ''' <summary>
    ''' The newest child of mdiMain of type T, once pending events (Load, Deactivate) have run.
    ''' </summary>
    Friend Shared Function Child(Of T As Form)(ByVal main As mdiMain) As T
        Application.DoEvents()
        Return main.MdiChildren.OfType(Of T)().Last()
    End Function

    ''' <summary>
    ''' File > New with the identifier "Test" typed into its input box; returns the frmMenu shown.
    ''' </summary>
    Friend Shared Function NewEstimateMenu(ByVal main As mdiMain) As frmMenu
        TestEnv.AnswerDialogs(Sub() main.NewToolStripMenuItem.PerformClick(), "Test")
        Return Child(Of frmMenu)(main)
    End Function

    ''' <summary>
    ''' Closes the program, answering No to the unsaved-changes question if it comes.
    ''' </summary>
    Friend Shared Sub CloseProgram(ByVal main As mdiMain)
        TestEnv.AnswerDialogs(Sub() TestEnv.Close(main), DialogResult.No)
    End Sub

    ''' <summary>
    ''' A click on the link, as LinkLabel raises LinkClicked for it.
    ''' </summary>
    Private Shared Sub ClickLink(ByVal link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    ''' <summary>
    ''' A profile line as the forms write it: every cell followed by "|".
    ''' </summary>
    Private Shared Function Line(ByVal num As String, ByVal name As String, ByVal cells As Integer) As String
        Return num & "|" & name & New String("|"c, cells - 1)
    End Function

    <Theory>
    <InlineData("btnMain_Cust_Prof", "Customer_Profile.fre", "btnL1_Entry_", 11)>
    <InlineData("btnMain_Repair_Fac", "RFacility_Profile.fre", "btnR1_Entry_", 12)>
    Public Sub ProfilesFromFrmMainAreViewOnly(ByVal button As String, ByVal fileName As String, ByVal prefix As String, ByVal cells As Integer)
        Dim main As mdiMain = StartProgram()
        File.WriteAllLines(Path.Combine(Docs, fileName), {Line("3", "Bob", cells), Line("7", "Cy", cells)})
        Try
            CType(Child(Of frmMain)(main).Controls.Find(button, True)(0), Button).PerformClick()
            Dim profile As Form = Child(Of Form)(main)
            Assert.Equal(2, profile.Controls.OfType(Of DataGridView)().Single().Rows.Count)
            For Each name As String In {"Add", "Change", "Delete", "Submit", "Select"}
                Assert.False(profile.Controls.Find(prefix & name, True)(0).Enabled, name)
            Next
            Assert.False(main.NewToolStripMenuItem.Enabled)

            ClickLink(CType(profile.Controls.Find(prefix.Replace("btn", "lnklbl").Replace("_Entry_", "_Entry_Back"), True)(0), LinkLabel))
            Assert.IsType(Of frmMain)(Child(Of Form)(main))
            Assert.True(profile.IsDisposed)
            Assert.True(main.NewToolStripMenuItem.Enabled)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub CustomerProfilesAreEditedSubmittedAndOneSelected()
        Dim main As mdiMain = StartProgram()
        Dim fileName As String = Path.Combine(Docs, "Customer_Profile.fre")
        File.WriteAllLines(fileName, {Line("3", "Bob", 11)})
        Try
            NewEstimateMenu(main).btnMenu_CustProfile.PerformClick()
            Dim l1 As frmL1_Entry = Child(Of frmL1_Entry)(main)
            For Each name As String In {"Ann", "Cy"}
                l1.btnL1_Entry_Add.PerformClick()
                l1.txtL1_Entry_Name.Text = name
                l1.btnL1_Entry_OK.PerformClick()
            Next
            l1.dgrdL1_CustProfile.Rows(0).Selected = True
            l1.btnL1_Entry_Change.PerformClick()
            Assert.Equal("Bob", l1.txtL1_Entry_Name.Text)
            l1.txtL1_Entry_Name.Text = "Robert"
            l1.btnL1_Entry_OK.PerformClick()
            l1.dgrdL1_CustProfile.Rows(2).Selected = True
            l1.btnL1_Entry_Delete.PerformClick()
            l1.btnL1_Entry_Submit.PerformClick()
            Assert.Equal({Line("3", "Robert", 11), Line("4", "Ann", 11)}, File.ReadAllLines(fileName))

            Child(Of frmMenu)(main).btnMenu_CustProfile.PerformClick()
            l1 = Child(Of frmL1_Entry)(main)
            l1.dgrdL1_CustProfile.Rows(1).Selected = True
            l1.btnL1_Entry_Select.PerformClick()
            Assert.Equal("4", GlobalVar.wsCustNum)
            Assert.Equal("Ann", GlobalVar.wsCustName)
            Assert.True(GlobalVar.FileChanged)
            Assert.True(main.SaveToolStripMenuItem.Enabled)
            Assert.IsType(Of frmMenu)(Child(Of Form)(main))
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub RepairFacilityProfilesFromEstimateInfoAreEditedAndOneSelected()
        Dim main As mdiMain = StartProgram()
        Dim fileName As String = Path.Combine(Docs, "RFacility_Profile.fre")
        File.WriteAllLines(fileName, {Line("2", "Yard A", 12)})
        Try
            NewEstimateMenu(main).btnMenu_Customer_Info.PerformClick()
            Child(Of frmK1_Entry)(main).btnK1_Entry_RFac_Profile.PerformClick()
            Dim r1 As frmR1_Entry = Child(Of frmR1_Entry)(main)
            r1.btnR1_Entry_Add.PerformClick()
            r1.txtR1_Entry_Name.Text = "Yard B"
            r1.btnR1_Entry_OK.PerformClick()
            r1.dgrdR1_RFacProfile.Rows(0).Selected = True
            r1.btnR1_Entry_Change.PerformClick()
            r1.txtR1_Entry_Name.Text = "Yard A2"
            r1.btnR1_Entry_OK.PerformClick()
            r1.btnR1_Entry_Submit.PerformClick()
            Assert.Equal({Line("2", "Yard A2", 12), Line("3", "Yard B", 12)}, File.ReadAllLines(fileName))

            ' Select writes a pending delete before going back to Estimate Info.
            Child(Of frmK1_Entry)(main).btnK1_Entry_RFac_Profile.PerformClick()
            r1 = Child(Of frmR1_Entry)(main)
            r1.dgrdR1_RFacProfile.Rows(0).Selected = True
            r1.btnR1_Entry_Delete.PerformClick()
            r1.dgrdR1_RFacProfile.Rows(0).Selected = True
            r1.btnR1_Entry_Select.PerformClick()
            Assert.Equal({Line("3", "Yard B", 12)}, File.ReadAllLines(fileName))
            Assert.Equal("3", GlobalVar.wsRFacNum)
            Assert.Equal("Yard B", GlobalVar.wsRFacName)
            Assert.IsType(Of frmK1_Entry)(Child(Of Form)(main))
        Finally
            CloseProgram(main)
        End Try
    End Sub
End Class
