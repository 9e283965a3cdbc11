' The start that Visual Studio generates from Application.myapp; the .NET SDK does not, so it is written here.
Namespace My

    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            ' Under Mono the SMS client's web requests complete through the synchronization context;
            ' the WinForms one would wait for the UI thread that blocks in the request.
            Global.System.Windows.Forms.WindowsFormsSynchronizationContext.AutoInstall = False
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            ' The forms' DbRun fields read these when the forms are built.
            PublicModule.HospitalConnectionString = My.Settings.HospitalConnectionString
            PublicModule.User_Code = My.Settings.User_Code
            Me.MainForm = Global.SmsManager.Frm_SMS_Template_Group
        End Sub

    End Class

End Namespace
