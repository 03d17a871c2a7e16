Option Strict On
Option Explicit On


Namespace My

    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            ' Under Mono a WCF call made on the window's thread (CacheReset on save) can wait for work posted
            ' back to that same thread, and hangs until its timeout; without the window's synchronization
            ' context that work runs on the thread pool.
            WindowsFormsSynchronizationContext.AutoInstall = False
            Me.MainForm = Global.AdmonConnectionStrings.frmAdmonConnectionsStrings
        End Sub
    End Class
End Namespace
