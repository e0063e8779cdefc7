Option Strict On
Option Explicit On


Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Sets the application framework's startup options in the constructor, then supplies
        ''' mdiMain as the main form when the framework asks for it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            ' A second launch passes its command line to the running instance through
            ' StartupNextInstance instead of opening another window.
            Me.IsSingleInstance = True
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = My.Forms.mdiMain
        End Sub
    End Class
End Namespace
