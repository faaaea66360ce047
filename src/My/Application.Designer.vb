Namespace My
    
    Partial Friend Class MyApplication
        
        Public Delegate Sub ApplyHighDpiModeEventHandler(sender As Object, e As ApplyHighDpiModeEventArgs)

        Public Event ApplyHighDpiMode As ApplyHighDpiModeEventHandler

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = false
            Me.EnableVisualStyles = true
            Me.SaveMySettingsOnExit = true
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.PONG.frm_Pantalla
        End Sub
    End Class

    Public Class ApplyHighDpiModeEventArgs
        Inherits Global.System.EventArgs

        Public Property HighDpiMode As Global.System.Windows.Forms.HighDpiMode

    End Class
End Namespace
