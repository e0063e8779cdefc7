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
    ''' shows frmMain. mdiMain_Load takes appl_path from Application.StartupPath, the test host's
    ''' folder here, so it is then pointed at the program's folder (documentation\Hardware.rtf), as
    ''' it is when the program itself runs.
    ''' </summary>
    Public Function Start() As mdiMain
        Dim main As mdiMain = Global.FiberglassEstimator.My.MyProject.Forms.mdiMain
        main.Show()
        GlobalVar.appl_path = Path.GetDirectoryName(New Uri(GetType(mdiMain).Assembly.CodeBase).LocalPath)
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
    ''' Runs action while a timer answers each modal window it opens, once, with the next of
    ''' answers: a String goes into the window's first text box and the window closes with OK, or,
    ''' in Mono's open/save dialog (no text box), into its file name box before Open/Save is
    ''' clicked; an Integer picks that row of a list dialog (dlgInvNbr, dlgFinal, dlgEstNbr) before
    ''' its OK; a DialogResult closes the window with that result; an Action(Of Form) is handed the
    ''' window to fill in and close itself. Once the answers run out, windows close with Cancel.
    ''' One window per tick, the topmost: a window closed under a message box it opened (the print
    ''' preview's) hangs Mono. Returns the titles of the windows answered, so that no dialog waits
    ''' for a person.
    ''' </summary>
    Public Function AnswerDialogs(ByVal action As Action, ByVal ParamArray answers() As Object) As List(Of String)
        Dim titles As New List(Of String)
        ' Windows already open are not the action's: a call made from an Action(Of Form) must not
        ' answer the dialog it was handed before the one it opens shows.
        Dim handled As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim answerer As New Timer With {.Interval = 100}
        Dim waiting As Form = Nothing
        AddHandler answerer.Tick, Sub()
                                      Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(w) w.Modal AndAlso w.Visible)
                                      If f Is Nothing OrElse handled.Contains(f) Then Return
                                      ' A form is answered on the second tick that finds it on top: one
                                      ' that closes itself from its Load after a message box is gone by
                                      ' then, since Mono can fire a tick between the two.
                                      If f IsNot waiting Then
                                          waiting = f
                                          Return
                                      End If
                                      handled.Add(f)
                                      Dim answer As Object = If(titles.Count < answers.Length, answers(titles.Count), DialogResult.Cancel)
                                      titles.Add(f.Text)
                                      If TypeOf answer Is Action(Of Form) Then
                                          CType(answer, Action(Of Form))(f)
                                      ElseIf TypeOf answer Is Integer Then
                                          f.Controls.OfType(Of ListBox).First().SelectedIndex = CInt(answer)
                                          CType(f.AcceptButton, Button).PerformClick()
                                      ElseIf TypeOf answer Is String AndAlso FindTextBox(f) Is Nothing Then
                                          f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = CStr(answer)
                                          f.Controls.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                                      ElseIf TypeOf answer Is String Then
                                          FindTextBox(f).Text = CStr(answer)
                                          f.DialogResult = DialogResult.OK
                                      Else
                                          f.DialogResult = CType(answer, DialogResult)
                                      End If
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
