Namespace My

    'The start: the main window is the one in the language that the user chose last.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            'The language items show the other window before they close their own.
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            If My.Settings.EnglishCheck Then
                Me.MainForm = Global.TweakPrefetch.Frm_main_EN
            Else
                Me.MainForm = Global.TweakPrefetch.Frm_main_IT
            End If
        End Sub
    End Class

End Namespace
