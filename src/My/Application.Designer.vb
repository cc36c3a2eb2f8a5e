Option Strict On
Option Explicit On

Namespace My

    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        ''' <summary>
        ''' The first command-line argument is the user type: D (dealer), C (CSC) or F (FC).
        ''' </summary>
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Dim Menu As Global.ReturnForm52.MenuPage = Global.ReturnForm52.My.MyProject.Forms.MenuPage
            If Me.CommandLineArgs.Count > 0 Then Menu.SetUserType(Me.CommandLineArgs(0))
            Me.MainForm = Menu
        End Sub
    End Class

End Namespace
