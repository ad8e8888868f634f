'------------------------------------------------------------------------------
' The VB application model's start: the compiler's My template (MyType WindowsForms) supplies
' Sub Main, which runs this class. ApplicationEvents.vb prepares the connection and the working
' company in Startup, before the main form is created.
'------------------------------------------------------------------------------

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

        ' The main form is Genel.F_Ana: ANA, Fr_Rapor and Fr_rapor_Sec parent their windows to it.
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.TORREVIA.Genel.F_Ana
        End Sub
    End Class
End Namespace
