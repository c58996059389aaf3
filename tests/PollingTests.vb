Imports System.IO

''' <summary>Form1's polling jobs against the amplifier stand-in.</summary>
Public Class PollingTests
    Implements IClassFixture(Of AmplifierStandIn)

    ''' <summary>13.8 V, 21.5 A, 850 W (peak 900), 45.5 W reflected (peak 52), 41.2 °C, scale 1200.</summary>
    Private Const Sample As String = "123,001,138,215,850,900,455,520,412,1,0,1,0,1,0,0,1,0,1,0,1,0,1,0,1"

    Private ReadOnly amplifier As AmplifierStandIn

    Public Sub New(ByVal amplifier As AmplifierStandIn)
        Me.amplifier = amplifier
    End Sub

    ''' <summary>The sample reply with one field replaced.</summary>
    Private Shared Function WithField(ByVal index As Integer, ByVal value As String) As String
        ' Sample has 25 fields, indexes 0 to 24, and an index outside that range makes the
        ' assignment throw.
        Dim fields As String() = Sample.Split(","c)
        fields(index) = value
        Return String.Join(",", fields)
    End Function

    ''' <summary>
    ''' Makes the stand-in answer reply, opens Form1 with Home QSO unticked, types 127.0.0.1, presses
    ''' Connect and runs test on the form.
    ''' </summary>
    Private Sub Connected(ByVal reply As String, ByVal test As Action(Of Form1))
        File.WriteAllText(amplifier.Readings, reply)
        ' Ui.Run carries the whole body, test included, onto the single UI thread and throws any
        ' failed assertion back on the caller's thread.
        Ui.Run(Sub()
                   Using form As New Form1()
                       form.Show()
                       ' The box is unticked so that polls go to /data; HomeQsoAsksDataH shows the
                       ' ticked box asking for /data_h.
                       form.CheckBox2.Checked = False
                       form.TextBox1.Text = "127.0.0.1"
                       form.Button1.PerformClick()
                       test(form)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Sub ConnectPollsAndDisconnectStops()
        Connected(Sample, Sub(form)
                              Assert.Equal("Disconnect", form.Button1.Text)
                              ' These tests wait for Button2 to become enabled as the sign that a
                              ' reply was handled. WaitFor pumps messages meanwhile so Timer1 can
                              ' tick.
                              Assert.True(WaitFor(Function() form.Button2.Enabled))
                              form.Button1.PerformClick()
                              Assert.Equal("Connect", form.Button1.Text)
                              Assert.False(form.Button2.Enabled)
                              For Each indicator As Label In {form.Label8, form.Label9, form.Label10, form.Label11, form.Label12, form.Label23}
                                  Assert.Equal(Color.Silver, indicator.BackColor)
                              Next
                              amplifier.Clear()
                              ' WaitFor pumps messages for three seconds and expects no /range_0
                              ' request in that time after Disconnect.
                              Assert.False(WaitFor(Function() amplifier.Asked("/range_0"), 3))
                          End Sub)
    End Sub

    <Fact>
    Sub PollShowsTheReadings()
        Connected(WithField(17, "1"), Sub(form)
                                          Assert.True(WaitFor(Function() form.Button2.Enabled))
                                          ' Joining the Double 13.8 into the string formats it
                                          ' with the current culture, so the expected text uses
                                          ' that culture's decimal separator.
                                          Assert.Equal("Voltage: " & 13.8 & " V", form.Label1.Text)
                                          Assert.Equal("Current: " & 21.5 & " A", form.Label2.Text)
                                          Assert.Equal("Temperature: " & 41.2 & " °C", form.Label7.Text)
                                          Assert.Equal("850 W", form.Label3.Text)
                                          Assert.Equal("PWR peak: 900 W", form.Label4.Text)
                                          Assert.Equal(45.5 & " W", form.Label5.Text)
                                          Assert.Equal("REF peak: 52 W", form.Label6.Text)
                                          ' Scale 600: 850 W pins the forward bar at full.
                                          Assert.Equal(600, form.ProgressBar1.Value)
                                          ' The reflected bar holds the raw field value 455, not
                                          ' the 45.5 W shown in Label5.
                                          Assert.Equal(455, form.ProgressBar2.Value)
                                          Assert.StartsWith("0         50       100", form.Label17.Text)
                                          Assert.StartsWith("0          5         10", form.Label18.Text)
                                          Assert.Equal({Color.Red, Color.Black, Color.Red, Color.Black, Color.Red, Color.Black, Color.Red},
                                                       {form.Label1.ForeColor, form.Label2.ForeColor, form.Label7.ForeColor, form.Label3.ForeColor, form.Label5.ForeColor, form.Label4.ForeColor, form.Label6.ForeColor})
                                          Assert.Equal({Color.Red, Color.LimeGreen, Color.Red, Color.LimeGreen, Color.Red, Color.Red},
                                                       {form.Label8.BackColor, form.Label9.BackColor, form.Label10.BackColor, form.Label11.BackColor, form.Label12.BackColor, form.Label23.BackColor})
                                      End Sub)
    End Sub

    <Fact>
    Sub Field17SetsTheScale()
        Connected(Sample, Sub(form)
                              ' Sample's field 17 is "0", which gives the 1200 scale, so the 850 W
                              ' reading fits on the bar unchanged.
                              Assert.True(WaitFor(Function() form.ProgressBar1.Maximum = 1200))
                              Assert.Equal(850, form.ProgressBar1.Value)
                              ' The file is rewritten while the form keeps polling; the next reply
                              ' carries "7" in field 17, which the waits below expect to raise
                              ' both bars to 2400.
                              File.WriteAllText(amplifier.Readings, WithField(17, "7"))
                              Assert.True(WaitFor(Function() form.ProgressBar1.Maximum = 2400))
                              Assert.Equal(2400, form.ProgressBar2.Maximum)
                              Assert.EndsWith("2200    2400", form.Label17.Text)
                              Assert.EndsWith("220      240", form.Label18.Text)
                          End Sub)
    End Sub

    <Fact>
    Sub ForeignOrShortRepliesChangeNothing()
        Connected(Sample, Sub(form)
                              Assert.True(WaitFor(Function() form.Button2.Enabled))
                              ' Field 2 set to 120 would show a voltage other than 13.8 V if it
                              ' were read. An unchanged label therefore shows that each reply
                              ' below was ignored: one whose first field is 124, one cut to 16
                              ' fields, and one cut to 24.
                              Dim changed As String = WithField(2, "120")
                              ' The last one, cut to 24 fields, would switch to the 600 scale if it were read.
                              For Each reply As String In {"124" & changed.Substring(3), String.Join(",", changed.Split(","c), 0, 16), String.Join(",", WithField(17, "1").Split(","c), 0, 24)}
                                  File.WriteAllText(amplifier.Readings, reply)
                                  ' The paths are cleared after the write, so the wait counts only
                                  ' a request made once the new reply was in the file.
                                  amplifier.Clear()
                                  Assert.True(WaitFor(Function() amplifier.Asked("/data")))
                                  Assert.Equal("Voltage: " & 13.8 & " V", form.Label1.Text)
                                  Assert.Equal(1200, form.ProgressBar1.Maximum)
                              Next
                          End Sub)
    End Sub

    <Fact>
    Sub RefusedConnectionKeepsPolling()
        amplifier.Stop()
        Connected(Sample, Sub(form)
                              ' A condition that never holds makes WaitFor just pump messages for
                              ' two seconds, giving Timer1 time to tick against the refused port.
                              WaitFor(Function() False, 2)
                              Dim polling As Boolean = form.Timer1.Enabled
                              amplifier.Start()
                              Assert.True(polling)
                              Assert.True(WaitFor(Function() form.Button2.Enabled))
                          End Sub)
    End Sub

    <Fact>
    Sub BandButtonSwitchesTheRange()
        Connected(Sample, Sub(form)
                              form.Button3.PerformClick()
                              Assert.Equal("432 MHz/50 MHz", form.Button3.Text)
                              amplifier.Clear()
                              ' The first press is expected to request /range_1 and the second
                              ' /range_0, with the button text switching each time.
                              Assert.True(WaitFor(Function() amplifier.Asked("/range_1")))
                              form.Button3.PerformClick()
                              Assert.Equal("144 MHz/70 MHz", form.Button3.Text)
                              amplifier.Clear()
                              Assert.True(WaitFor(Function() amplifier.Asked("/range_0")))
                          End Sub)
    End Sub

    <Fact>
    Sub HomeQsoAsksDataH()
        Connected(Sample, Sub(form)
                              form.CheckBox2.Checked = True
                              amplifier.Clear()
                              Assert.True(WaitFor(Function() amplifier.Asked("/data_h")))
                          End Sub)
    End Sub

    <Fact>
    Sub ResetSendsResetAndPollingComesBack()
        Connected(Sample, Sub(form)
                              Assert.True(WaitFor(Function() form.Button2.Enabled))
                              amplifier.Clear()
                              form.Button2.PerformClick()
                              Assert.True(WaitFor(Function() amplifier.Asked("/reset")))
                              ' Both controls must already be enabled once /reset has been
                              ' requested, before polling is seen to resume.
                              Assert.True(form.Button1.Enabled And form.Timer1.Enabled)
                              Assert.True(WaitFor(Function() amplifier.Asked("/data")))
                          End Sub)
    End Sub

End Class
