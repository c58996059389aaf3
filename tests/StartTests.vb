''' <summary>
''' Checks start-up and shutdown through the program's real entry point, run on Ui's single thread.
''' The settings are primed beforehand and reloaded from storage afterwards.
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' The program's own Main opens Form1 with the saved address and Home QSO state and the version
    ''' in its title; what the window holds when it closes is saved.
    ''' </summary>
    <Fact>
    Sub StartShowsTheSettingsAndClosingSavesThem()
        Ui.Run(Sub()
                   ' Saving known values first means the form's opening state can be traced to
                   ' these settings.
                   My.Settings.IP = ""
                   My.Settings.Mode = CheckState.Checked
                   My.Settings.Save()
                   Dim title As String = Nothing, address As String = Nothing, homeQso As Boolean
                   Dim onIdle As EventHandler = Nothing
                   ' The handler removes itself at once so it runs only on the first idle. It then
                   ' reads the window, changes it and closes it, which ends the entry point.
                   onIdle = Sub()
                                RemoveHandler Application.Idle, onIdle
                                Dim form As Form1 = CType(Application.OpenForms(0), Form1)
                                title = form.Text
                                address = form.TextBox1.Text
                                homeQso = form.CheckBox2.Checked
                                form.TextBox1.Text = "127.0.0.1"
                                form.CheckBox2.Checked = False
                                form.Close()
                            End Sub
                   AddHandler Application.Idle, onIdle
                   ' This call blocks until the window closes.
                   GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})

                   Assert.EndsWith("ver.: " & GetType(Form1).Assembly.GetName().Version.ToString(), title)
                   Assert.Equal("", address)
                   Assert.True(homeQso)
                   ' Reload rereads the stored settings, so the assertions see what closing the
                   ' window saved.
                   My.Settings.Reload()
                   Assert.Equal("127.0.0.1", My.Settings.IP)
                   Assert.Equal(CInt(CheckState.Unchecked), My.Settings.Mode)
               End Sub)
    End Sub

End Class
