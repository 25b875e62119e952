Namespace My

    'The VB application framework: the default instance of Start is the main form.
    'Start_Load shows and disposes SplashScreen1 itself, so no framework splash screen is set.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.QC3x.Start
            ' Application.Exit in a dialog (reset settings or layouts, QCI import; Mono's own after an
            ' unhandled error, as in the update dialog's Download) ends Mono's modal loop with the quit
            ' message. Windows posts it again for the main loop; Mono does not, and the main loop waited
            ' on with no window. Once the main form is gone, that loop ends here (with no main form,
            ' Mono posts the quit to the thread's queue).
            Dim f = Me.MainForm
            AddHandler Global.System.Windows.Forms.Application.Idle,
                Sub()
                    If f.IsDisposed Then
                        Me.ApplicationContext.MainForm = Nothing
                        Global.System.Windows.Forms.Application.ExitThread()
                    End If
                End Sub
        End Sub
    End Class
End Namespace
