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
        ''' HerdMASTER starts the program with the output file and, optionally, the input file.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            CalledFromHerdMASTER = Me.CommandLineArgs.Count > 0
            OutputFileName = If(Me.CommandLineArgs.Count > 0, Me.CommandLineArgs(0), "")
            InputFileName = If(Me.CommandLineArgs.Count > 1, Me.CommandLineArgs(1), "")
            Me.MainForm = Global.UniversalFileImportUtility.frmMain
        End Sub
    End Class
End Namespace
