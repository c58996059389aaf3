Namespace My

    ''' <summary>
    ''' The application: Form1 is its main form, and My.Settings are saved when it closes.
    ''' </summary>
    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.SaveMySettingsOnExit = True
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Tajfun_1000_remote_display.Form1
        End Sub
    End Class
End Namespace
