Imports System.IO

''' <summary>
''' Starting the program on a clean settings folder (mdiMain showing frmMain, the trial begun, the
''' settings' defaults kept under Mono) and closing it again with its backups written.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub FirstStartShowsFrmMainInTrialAndKeepsSettingDefaults()
        TestEnv.Fresh()
        Dim main As mdiMain = TestEnv.Start()
        Try
            Assert.Equal("frmMain", main.ActiveMdiChild.Name)
            Assert.True(File.Exists(GlobalVar.fibrgest_path & "fibrgest.xml"))
            Assert.Equal(Today.AddDays(30), GlobalVar.ExpDate)
            Assert.False(GlobalVar.AppExpired)
            ' Reading back what frmMain_Load saved: the defaults of Settings.Designer.vb, not blanks.
            Dim settings = Global.FiberglassEstimator.My.MySettings.Default
            settings.Reload()
            Assert.Equal("False", settings.CALLUPGRADE)
            Assert.Equal("True", settings.CLOSE_PROGRAM_OPTION)
            Assert.Equal("14.00", settings.MCOST_FACTOR_REPAIR)
        Finally
            TestEnv.Close(main)
        End Try
    End Sub

    <Fact>
    Public Sub ClosingWritesTheBackups()
        TestEnv.Fresh()
        Dim main As mdiMain = TestEnv.Start()
        File.WriteAllText(Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "fibrgest_estimate.xml"), "<fibrgest />")
        TestEnv.Close(main)

        Assert.True(main.IsDisposed)
        Dim backup As String = GlobalVar.fibrgest_path & "backup"
        Assert.True(File.Exists(Path.Combine(backup, "fibrgest.xml")))
        Assert.Equal("<fibrgest />", File.ReadAllText(Path.Combine(backup, "fibrgest_estimate.xml")))
        Dim lines As String() = File.ReadAllLines(Path.Combine(backup, "mysettings.bkp"))
        Assert.Contains("MCOST_FACTOR_GEL=19.00", lines)
        Assert.Contains("CLOSE_PROGRAM_OPTION=False", lines)
        Assert.DoesNotContain(lines, Function(line) line.StartsWith("COMPANY_NAME="))
    End Sub
End Class
