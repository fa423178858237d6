Option Strict On
Option Explicit On


Namespace My

    'NOTE: StartScreen is the startup form: it alone shows Scan, and then it only hides itself.
    'Closing Scan ends the program (Scan_FormClosed calls Application.Exit).
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = false
            Me.EnableVisualStyles = true
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.PelvoVex.StartScreen
        End Sub
    End Class
End Namespace
