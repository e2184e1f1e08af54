Namespace My

    Partial Friend Class MyApplication

        'Makes frmMain the form that the application starts with and runs until it closes.
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.CharityShopClicker.frmMain
        End Sub
    End Class
End Namespace
