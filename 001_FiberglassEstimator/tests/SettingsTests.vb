Imports System.Drawing
Imports System.IO

''' <summary>
''' The company profile (frmJ1_Entry, with its logo and dlgV1's additional information) and the cost
''' settings (frmU1_Entry) opened from frmMenu.
''' </summary>
Public Class SettingsTests

    Private Shared ReadOnly Property Settings As Global.FiberglassEstimator.My.MySettings
        Get
            Return Global.FiberglassEstimator.My.MySettings.Default
        End Get
    End Property

    <Fact>
    Public Sub CompanyProfileIsSavedAndShownAgainWithLogoAndAdditionalInformation()
        Dim main As mdiMain = ProfileTests.StartProgram()
        Dim logo As String = Path.Combine(ProfileTests.Docs, "logo.bmp")
        Using image As New Bitmap(150, 75)
            image.Save(logo, Imaging.ImageFormat.Bmp)
        End Using
        Try
            ProfileTests.NewEstimateMenu(main).btnMenu_Company_Profile.PerformClick()
            Dim j1 As frmJ1_Entry = ProfileTests.Child(Of frmJ1_Entry)(main)
            Assert.False(j1.btnJ1_Entry_Remove.Visible)
            ' The file dialog: the path typed into its file name box, then Open.
            TestEnv.AnswerDialogs(Sub() j1.btnJ1_Entry_Logo.PerformClick(), logo)
            TestEnv.AnswerDialogs(Sub() j1.btnJ1_Entry_Disclaimer.PerformClick(),
                   New Action(Of Form)(Sub(f)
                                           CType(f, dlgV1).txtV1_Evaluation.Text = "Line 1" & Environment.NewLine & "Line 2"
                                           CType(f, dlgV1).OK_Button.PerformClick()
                                       End Sub))
            j1.txtJ1_Entry_Company_Name.Text = "Harbor Marine"
            j1.txtJ1_Entry_EstNbr.Text = "0500"
            j1.cboxJ1_Entry_Cust_Auth.Checked = False
            j1.btnJ1_Entry_Submit.PerformClick()

            Settings.Reload()
            Assert.Equal("Line 1~Line 2", Settings.ADDITIONAL_DISCLAIMER)
            ProfileTests.Child(Of frmMenu)(main).btnMenu_Company_Profile.PerformClick()
            j1 = ProfileTests.Child(Of frmJ1_Entry)(main)
            Assert.Equal("Harbor Marine", j1.txtJ1_Entry_Company_Name.Text)
            Assert.Equal("500", j1.txtJ1_Entry_EstNbr.Text)
            Assert.False(j1.cboxJ1_Entry_Cust_Auth.Checked)
            Assert.Equal(logo, j1.pbJ1_Entry_Logo.ImageLocation)
            Assert.True(j1.btnJ1_Entry_Remove.Visible)

            j1.btnJ1_Entry_Remove.PerformClick()
            Settings.Reload()
            Assert.Equal("", Settings.LOGO & "")
            Assert.False(j1.btnJ1_Entry_Remove.Visible)
            Assert.Null(j1.pbJ1_Entry_Logo.Image)
        Finally
            ProfileTests.CloseProgram(main)
        End Try
    End Sub

    <Theory>
    <InlineData(True, "15.50", 23.0, "")>
    <InlineData(False, "14.00", 30.0, "Current Estimate Cost Settings")>
    Public Sub CostSettingsGoToTheEstimateAndForANewEstimateToTheSettings(ByVal isNew As Boolean, ByVal savedRepair As String, ByVal paint As Decimal, ByVal notice As String)
        Dim main As mdiMain = ProfileTests.StartProgram()
        Try
            Dim menu As frmMenu = ProfileTests.NewEstimateMenu(main)
            ' False stands for an estimate opened from its file (open_estimate).
            GlobalVar.NewEstimate = isNew
            GlobalVar.wsDEDUCTIBLE = False
            Dim titles As List(Of String) = TestEnv.AnswerDialogs(Sub() menu.btnMenu_Update_MCost.PerformClick())
            Dim u1 As frmU1_Entry = ProfileTests.Child(Of frmU1_Entry)(main)
            Assert.Equal(notice, String.Join("", titles))
            Assert.Equal("14.00", u1.txtU1_Entry_1.Text)
            ' An opened estimate shows its own deductible flag, a new one the stored default (True).
            Assert.Equal(isNew, u1.cbxU1_Entry_Deductible.Checked)
            u1.txtU1_Entry_2.Text = "30.00"
            ' Default Values is there for a new estimate only.
            u1.btnU1_Default.PerformClick()
            u1.txtU1_Entry_1.Text = "15.50"
            u1.cbxU1_Entry_Deductible.Checked = False
            u1.btnU1_Entry_Submit.PerformClick()

            Assert.Equal(15.5D, GlobalVar.wsMCOST_FACTOR_REPAIR)
            Assert.Equal(paint, GlobalVar.wsMCOST_FACTOR_PAINT)
            Assert.False(GlobalVar.wsDEDUCTIBLE)
            Settings.Reload()
            Assert.Equal(savedRepair, Settings.MCOST_FACTOR_REPAIR)
            Assert.Equal("False", Settings.DEDUCTIBLE)
            Assert.IsType(Of frmMenu)(ProfileTests.Child(Of Form)(main))
        Finally
            ProfileTests.CloseProgram(main)
        End Try
    End Sub
End Class
