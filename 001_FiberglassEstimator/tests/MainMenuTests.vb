Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection

''' <summary>
''' Exit and close, the next start's restore from the backups and the trial's expiry, Help's
''' Licensing Code and About, and File's Print Form Preview.
''' </summary>
Public Class MainMenuTests
    Implements IDisposable

    Private ReadOnly docs As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
    Private ReadOnly settings As Global.FiberglassEstimator.My.MySettings = Global.FiberglassEstimator.My.MySettings.Default
    Private main As mdiMain

    Public Sub New()
        TestEnv.Fresh()
        main = TestEnv.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        GlobalVar.FileChanged = False
        If Not main.IsDisposed Then TestEnv.Close(main)
    End Sub

    ''' <summary>
    ''' Exit with unsaved changes: Yes saves, then the close question's No keeps the program open
    ''' (its position saved all the same); with the question turned off in Preferences it closes.
    ''' </summary>
    <Fact>
    Public Sub ExitSavesChangesAndAsksBeforeClosingUnlessTurnedOff()
        TestEnv.AnswerDialogs(AddressOf main.NewToolStripMenuItem.PerformClick, "Smith")
        GlobalVar.FileChanged = True
        main.DesktopLocation = New Point(40, 30)
        Dim titles = TestEnv.AnswerDialogs(AddressOf main.ExitToolStripMenuItem.PerformClick, DialogResult.Yes, DialogResult.No)

        Assert.Equal({"Warning", "Application Closing"}, titles)
        Assert.True(File.Exists(Path.Combine(docs, "Smith.fre")))
        Assert.False(main.IsDisposed)
        Assert.Equal({"40", "30"}, {settings.LOCATION_X, settings.LOCATION_Y})
        main.DisplayCloseProgramMessageToolStripMenuItem.PerformClick()
        Assert.Equal("False", settings.CLOSE_PROGRAM_OPTION)
        Assert.Empty(TestEnv.AnswerDialogs(AddressOf main.Close))
        Assert.True(main.IsDisposed)
    End Sub

    ''' <summary>
    ''' After a close has written the backups: a missing index comes back, a corrupt one when the
    ''' user agrees, the licence file with its serial number, and the settings from mysettings.bkp
    ''' when the repair.settings marker says the settings were reset.
    ''' </summary>
    <Fact>
    Public Sub NextStartRestoresMissingAndCorruptFilesFromTheBackups()
        File.WriteAllText(Path.Combine(docs, "fibrgest_estimate.xml"), "<fibrgest />")
        File.WriteAllText(Path.Combine(docs, "fibrgest_invoice.xml"), "<fibrgest />")
        settings.COMPANY_NAME = "Dock Works"
        Dim serial As String = GlobalVar.SerialNumber
        TestEnv.Close(main)
        File.Delete(Path.Combine(docs, "fibrgest_estimate.xml"))
        File.WriteAllText(Path.Combine(docs, "fibrgest_invoice.xml"), "<broken")
        File.Delete(GlobalVar.fibrgest_path & "fibrgest.xml")
        File.WriteAllText(GlobalVar.fibrgest_path & "backup/repair.settings", "")
        settings.COMPANY_NAME = ""
        settings.Save()

        Dim titles = TestEnv.AnswerDialogs(Sub() main = TestEnv.Start(), DialogResult.Yes)

        Assert.Equal({"Error"}, titles)
        Assert.Equal("<fibrgest />", File.ReadAllText(Path.Combine(docs, "fibrgest_estimate.xml")))
        Assert.Equal("<fibrgest />", File.ReadAllText(Path.Combine(docs, "fibrgest_invoice.xml")))
        Assert.Equal(serial, GlobalVar.SerialNumber)
        Assert.Equal("Dock Works", settings.COMPANY_NAME)
        Assert.False(File.Exists(GlobalVar.fibrgest_path & "backup/repair.settings"))
    End Sub

    ''' <summary>
    ''' A truncated user.config: the next start asks to reset the settings, and Yes deletes the file
    ''' and leaves the repair.settings marker for the start after. The program then ends its own
    ''' process, so it runs in one of its own here, answered with xdotool on this display.
    ''' </summary>
    <Fact>
    Public Sub CorruptUserSettingsAreDeletedOnYes()
        TestEnv.Close(main)
        Dim info As New ApplicationServices.AssemblyInfo(GetType(mdiMain).Assembly)
        Dim data As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), info.CompanyName, info.ProductName)
        Dim program As New ProcessStartInfo("mono", """" & Path.Combine(GlobalVar.appl_path, "FiberglassEstimator.exe") & """") With {.UseShellExecute = False}
        Dim home As String = Path.Combine(Path.GetTempPath(), "FiberglassEstimator.Tests", "corrupt")
        program.EnvironmentVariables("HOME") = home
        If Directory.Exists(home) Then Directory.Delete(home, True)
        Directory.CreateDirectory(home)
        ' A first start writes user.config; a close before has made the backup folder.
        Dim config As String = Nothing
        Using first As Process = Process.Start(program)
            Do Until config IsNot Nothing OrElse first.HasExited
                Threading.Thread.Sleep(500)
                config = Directory.GetFiles(home, "user.config", SearchOption.AllDirectories).SingleOrDefault()
            Loop
            Threading.Thread.Sleep(1000)
            first.Kill()
        End Using
        File.WriteAllText(config, File.ReadAllText(config).Substring(0, 100))
        Directory.CreateDirectory(Path.Combine(data, "backup"))
        File.Delete(Path.Combine(data, "backup", "repair.settings"))

        Using second As Process = Process.Start(program)
            XdoTool("search --sync --name ""Corrupt user settings"" sleep 1 key --window %1 Return")
            XdoTool("search --sync --name ""^Closing$"" sleep 1 key --window %1 Return")
            Assert.True(second.WaitForExit(20000))
        End Using
        Assert.False(File.Exists(config))
        Assert.True(File.Exists(Path.Combine(data, "backup", "repair.settings")))
        File.Delete(Path.Combine(data, "backup", "repair.settings"))
    End Sub

    Private Shared Sub XdoTool(ByVal arguments As String)
        Using xdotool As Process = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False})
            Assert.True(xdotool.WaitForExit(30000), "xdotool " & arguments)
            Assert.Equal(0, xdotool.ExitCode)
        End Using
    End Sub

    ''' <summary>
    ''' The trial installed 15 days ago warns; 30 days ago it has expired and the new and open
    ''' commands are off.
    ''' </summary>
    <Theory>
    <InlineData(15, "Warning")>
    <InlineData(30, "Expired License|Expired license error")>
    Public Sub StartWarnsBeforeAndStopsAfterTheTrial(ByVal daysAgo As Integer, ByVal expected As String)
        InstalledDaysAgo(daysAgo)

        Dim titles = TestEnv.AnswerDialogs(Sub() main = TestEnv.Start(), DialogResult.No, DialogResult.OK)

        Assert.Equal(expected.Split("|"c), titles)
        Assert.Equal(daysAgo = 30, GlobalVar.AppExpired)
        Assert.Equal(daysAgo < 30, main.NewToolStripMenuItem.Enabled And main.OpenToolStripButton.Enabled)
    End Sub

    Private Sub InstalledDaysAgo(ByVal daysAgo As Integer)
        TestEnv.Close(main)
        Dim licence As String = GlobalVar.fibrgest_path & "fibrgest.xml"
        Dim ds As New DataSet
        ds.ReadXml(licence, XmlReadMode.ReadSchema)
        ds.Tables("settings").Rows(0)("InstallDate") = Today.AddDays(-daysAgo)
        ds.WriteXml(licence, XmlWriteMode.WriteSchema)
    End Sub

    ''' <summary>
    ''' Expired, and Yes to renewal: no browser opens the page here, so Process.Start throws in
    ''' frmMain's Load, and the new and open commands are off all the same.
    ''' </summary>
    <Fact>
    Public Sub ExpiredTrialStaysLockedWhenTheRenewalPageFailsToOpen()
        InstalledDaysAgo(31)

        Dim titles = TestEnv.AnswerDialogs(Sub() main = TestEnv.Start(), DialogResult.Yes)

        Assert.Equal({"Expired License"}, titles)
        Assert.True(GlobalVar.AppExpired)
        Assert.False(main.NewToolStripMenuItem.Enabled)
    End Sub

    <Theory>
    <InlineData("")>
    <InlineData("1-2-3-4")>
    Public Sub LicensingCodeRefusesEmptyAndWrongCodes(ByVal code As String)
        Dim licence As String = File.ReadAllText(GlobalVar.fibrgest_path & "fibrgest.xml")
        Dim titles = TestEnv.AnswerDialogs(AddressOf main.LicensingCodeToolStripMenuItem.PerformClick, code, DialogResult.OK)

        Assert.Equal({"Licensing Code", "Error"}, titles)
        Assert.Equal(licence, File.ReadAllText(GlobalVar.fibrgest_path & "fibrgest.xml"))
        Assert.Equal(Today.AddDays(30), GlobalVar.ExpDate)
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramsInformation()
        Dim titles = TestEnv.AnswerDialogs(AddressOf main.AboutToolStripMenuItem.PerformClick, DialogResult.OK)

        Dim about As AboutBox = Global.FiberglassEstimator.My.MyProject.Forms.AboutBox
        Assert.Equal({"About FiberglassEstimator"}, titles)
        Assert.Equal({"Fiberglass Repair Estimator", "Version 1.0.0.0"}, {about.lblAbout_Product.Text, about.lblAbout_Version.Text})
    End Sub

    ''' <summary>
    ''' Mono's preview finds no printer here ("No printers are installed.", an error box before or
    ''' after the preview shows, or none once it is closed) and asks for no page, so
    ''' the page it would ask for is raised as PrintDocument raises it: the active form, frmMain, is
    ''' drawn at its size from the corner (Mono's DrawToBitmap paints the form without its controls).
    ''' </summary>
    <Fact>
    Public Sub PrintFormPreviewDrawsTheActiveForm()
        Dim titles = TestEnv.AnswerDialogs(AddressOf main.PrintFormPreviewToolStripMenuItem.PerformClick, DialogResult.OK, DialogResult.Cancel, DialogResult.OK)
        Assert.Contains("", titles)

        Dim page As New Bitmap(2000, 2000)
        Dim onPrintPage As MethodInfo = GetType(PrintDocument).GetMethod("OnPrintPage", BindingFlags.NonPublic Or BindingFlags.Instance)
        onPrintPage.Invoke(main.PrintDocument1, {New PrintPageEventArgs(Graphics.FromImage(page), Rectangle.Empty, Rectangle.Empty, New PageSettings())})
        Dim active As Form = main.ActiveMdiChild
        Assert.Equal("frmMain", active.Name)
        Assert.Equal(active.BackColor.ToArgb(), page.GetPixel(active.Width - 1, active.Height - 1).ToArgb())
        Assert.Equal(0, page.GetPixel(active.Width, active.Height).A)
    End Sub
End Class
