Imports System.IO

' The program keeps its state in shared places (GlobalVar, My.Settings, My Documents, the data
' folder), so its tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Shared set-up for tests that run the program in this process. HOME (My Documents and the user
''' settings) is the test run's own folder (FiberglassEstimator.Tests.runsettings); the data folder
''' (fibrgest_path) is the system-wide one Mono gives this test host, not the installed program's.
''' </summary>
Public Module TestEnv

    ''' <summary>
    ''' Empties My Documents (user settings included) and the data folder's licence file and backups,
    ''' reloads the settings to their defaults and sets the GlobalVar fields as mdiMain_Load and
    ''' frmMain_Load do, so the next start is a first run inside the 30-day trial.
    ''' </summary>
    Public Sub Fresh()
        Dim docs As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        If Not docs.StartsWith(Path.GetTempPath()) Then Throw New InvalidOperationException("HOME is not the test run's folder: " & docs)
        Directory.CreateDirectory(docs)
        ' Files only: the settings provider keeps the path of its folder for the whole process.
        For Each fileName As String In Directory.GetFiles(docs, "*", SearchOption.AllDirectories)
            File.Delete(fileName)
        Next
        GlobalVar.appl_path = Application.StartupPath
        GlobalVar.fibrgest_path = My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData.TrimEnd("0123456789.".ToCharArray())
        File.Delete(GlobalVar.fibrgest_path & "fibrgest.xml")
        If Directory.Exists(GlobalVar.fibrgest_path & "backup") Then Directory.Delete(GlobalVar.fibrgest_path & "backup", True)
        Global.FiberglassEstimator.My.MySettings.Default.Reload()
        GlobalVar.FileChanged = False
        GlobalVar.wsXMLerror = False
        GlobalVar.AppExpired = False
        GlobalVar.cCustRepairOnly = "N"c
    End Sub

    ''' <summary>
    ''' Starts the program as My.Application does: shows the mdiMain default instance, whose Load
    ''' shows frmMain.
    ''' </summary>
    Public Function Start() As mdiMain
        Dim main As mdiMain = Global.FiberglassEstimator.My.MyProject.Forms.mdiMain
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>
    ''' Closes mdiMain with the close-program question turned off, so no dialog waits for an answer.
    ''' </summary>
    Public Sub Close(ByVal main As mdiMain)
        Global.FiberglassEstimator.My.MySettings.Default.CLOSE_PROGRAM_OPTION = "False"
        main.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs action while a timer answers each modal window it opens (message boxes, input boxes,
    ''' dialogs) with the next of answers: a String goes into the window's first text box and the
    ''' window closes with OK; a DialogResult closes it with that result; once the answers run out,
    ''' windows close with Cancel. Returns the titles of the windows answered, so that no dialog
    ''' waits for a person.
    ''' </summary>
    Public Function AnswerDialogs(ByVal action As Action, ByVal ParamArray answers() As Object) As List(Of String)
        Dim titles As New List(Of String)
        Dim answerer As New Timer With {.Interval = 100}
        AddHandler answerer.Tick, Sub()
                                      For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                          If f.Modal AndAlso f.Visible Then
                                              Dim answer As Object = If(titles.Count < answers.Length, answers(titles.Count), DialogResult.Cancel)
                                              titles.Add(f.Text)
                                              If TypeOf answer Is String Then
                                                  FindTextBox(f).Text = CStr(answer)
                                                  answer = DialogResult.OK
                                              End If
                                              f.DialogResult = CType(answer, DialogResult)
                                          End If
                                      Next
                                  End Sub
        answerer.Start()
        Try
            action()
        Finally
            answerer.Dispose()
        End Try
        Return titles
    End Function

    Private Function FindTextBox(ByVal parent As Control) As TextBoxBase
        For Each c As Control In parent.Controls
            If TypeOf c Is TextBoxBase Then Return CType(c, TextBoxBase)
            Dim inner As TextBoxBase = FindTextBox(c)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function
End Module
