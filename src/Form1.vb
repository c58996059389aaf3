' Polls a device on port 80 with short HTTP-style GET requests and shows its readings, alarms and
' status lamps on the form. Each timer tick opens one connection to send the selected range and a
' second to fetch a comma-separated data record, which is parsed field by field into labels,
' colours and progress bars. The range field, toggled by Button3, decides which range request the
' next tick sends, and CheckBox2 chooses between two data paths. The timer is switched off while a
' tick or a reset is talking to the device and switched back on afterwards, so exchanges do not
' overlap. The device address and mode are saved when the form closes and restored on load.
Imports System.Net.Sockets
Imports System.Threading
Imports System.Text
Imports System.Math

Public Class Form1

    ''' <summary>
    ''' Range selector shared by Button3_Click_1 and Timer1_Tick: 0 makes the tick request /range_0,
    ''' any other value /range_1, and only 0 and 1 are ever assigned.
    ''' </summary>
    Dim range As Byte = 0

    ''' <summary>
    ''' Toggles polling, using the timer's Enabled state as the connected flag. Stopping also
    ''' disables reset and greys the six status lamps so stale red or green colours are not left
    ''' showing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If Timer1.Enabled = True Then
            Timer1.Enabled = False
            Button1.Text = "Connect"
            Button2.Enabled = False
            Label8.BackColor = Color.Silver
            Label9.BackColor = Color.Silver
            Label10.BackColor = Color.Silver
            Label11.BackColor = Color.Silver
            Label12.BackColor = Color.Silver
            Label23.BackColor = Color.Silver
        Else
            Timer1.Enabled = True
            Button1.Text = "Disconnect"
        End If

    End Sub

    ''' <summary>
    ''' Reads only the bytes already buffered on the stream, turning each byte into one character,
    ''' so the result holds whatever has arrived by the time of the call and nothing that comes
    ''' later; with nothing buffered it returns an empty string. Timer1_Tick waits before calling it
    ''' for this reason.
    ''' </summary>
    Public Function ReadResponse(ByVal ns As NetworkStream) As String
        Dim bytRead As Byte
        Dim sResponse As String = ""

        While ns.DataAvailable
            bytRead = CByte(ns.ReadByte())
            If bytRead > -1 Then
                sResponse = sResponse & ChrW(bytRead)
            End If
        End While

        Return sResponse
    End Function

    ''' <summary>
    ''' Runs one poll cycle over two separate connections: the first sets the range on the device,
    ''' the second fetches the readings and updates the display.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim strGet As String = "GET /data HTTP/1.1" & vbCrLf & vbCrLf

        ' The range request is sent and followed by a 500 ms pause, but its reply is never read.
        If range = 0 Then
            strGet = "GET /range_0 HTTP/1.1" & vbCrLf & vbCrLf
        Else
            strGet = "GET /range_1 HTTP/1.1" & vbCrLf & vbCrLf
        End If

        ' Using disposes the client even when an exception leaves the Try block.
        Using tcpClient As New TcpClient()
            Try
                Console.WriteLine("Connecting...")
                tcpClient.Connect(TextBox1.Text, 80)
                tcpClient.ReceiveTimeout = 1000

                If tcpClient.Connected Then
                    Console.WriteLine("Connected. Sending request...")
                    Dim ns As NetworkStream = tcpClient.GetStream()

                    Dim bytReq As Byte() = System.Text.Encoding.ASCII.GetBytes(strGet)

                    If ns.CanWrite Then
                        ns.Write(bytReq, 0, bytReq.Length)

                        ' Give the server some time to reply
                        Thread.Sleep(500)

                    Else
                        Console.WriteLine("Stream not writable")
                    End If

                Else
                    Console.WriteLine("Failed to connect")
                    Timer1.Enabled = False
                    Button1.Text = "Connect"
                    Button2.Enabled = False
                End If

            Catch e1 As Exception
                Console.WriteLine(e1.Message & vbCrLf & e1.StackTrace)
            End Try

            tcpClient.Close()
        End Using

        ' The second connection fetches the readings; a checked CheckBox2 switches the path from
        ' /data to /data_h.
        strGet = "GET /data HTTP/1.1" & vbCrLf & vbCrLf

        If CheckBox2.CheckState = CheckState.Checked Then
            strGet = "GET /data_h HTTP/1.1" & vbCrLf & vbCrLf
        End If

        ' The timer stays off for the rest of this tick so another tick cannot start mid-exchange;
        ' it is switched back on at the end of the method.
        Timer1.Enabled = False

        Using tcpClient As New TcpClient()
            Try
                Console.WriteLine("Connecting...")
                tcpClient.Connect(TextBox1.Text, 80)
                tcpClient.ReceiveTimeout = 5000

                If tcpClient.Connected Then
                    Console.WriteLine("Connected. Sending request...")
                    Dim ns As NetworkStream = tcpClient.GetStream()
                    ' Send a request:

                    Dim bytReq As Byte() = System.Text.Encoding.ASCII.GetBytes(strGet)

                    Dim sArray As String()

                    If ns.CanWrite Then
                        ns.Write(bytReq, 0, bytReq.Length)

                        ' Give the server some time to reply
                        Thread.Sleep(500)

                        ' Waits in 500 ms steps for the first bytes, up to three extra times, so
                        ' at most 2000 ms pass including the sleep above before ReadResponse takes
                        ' whatever is buffered.
                        If ns.DataAvailable = False Then
                            Thread.Sleep(500)
                        End If
                        If ns.DataAvailable = False Then
                            Thread.Sleep(500)
                        End If
                        If ns.DataAvailable = False Then
                            Thread.Sleep(500)
                        End If
                    Else
                        Console.WriteLine("Stream not writable")
                    End If

                    ' The reply is one comma-separated record; more than 24 fields are required
                    ' because indexes up to 24 are read below.
                    sArray = Split(ReadResponse(ns), ",")
                    If sArray.Length > 24 Then

                        ' A wrong marker in field 0 skips every display update, but the client is
                        ' still closed and the timer re-enabled.
                        If sArray(0) <> "123" Then
                            Exit Try
                        End If

                        ' Field 1 must be 001 for anything to be shown, and reset is offered only
                        ' after such a reply.
                        If sArray(1) = "001" Then
                            Button2.Enabled = True

                            ' Field 17 sets the full scale of both bars and their scale labels: 0
                            ' gives 1200, 1 gives 600, any other value 2400. The second scale
                            ' label shows the same steps divided by ten.
                            If Val(Trim(sArray(17))) = 0 Then 'power range
                                ProgressBar1.Maximum = 1200
                                ProgressBar2.Maximum = 1200
                                Label17.Text = "0        100      200      300      400      500      600      700      800      900     1000    1100    1200"
                                Label18.Text = "0         10        20        30        40        50        60        70        80        90       100      110      120"
                            ElseIf Val(Trim(sArray(17))) = 1 Then
                                ProgressBar1.Maximum = 600
                                ProgressBar2.Maximum = 600
                                Label17.Text = "0         50       100      150      200      250      300      350      400      450     500       550      600"
                                Label18.Text = "0          5         10        15        20        25        30        35        40        45        50        55        60"
                            Else
                                ProgressBar1.Maximum = 2400
                                ProgressBar2.Maximum = 2400
                                Label17.Text = "0        200      400      600      800     1000    1200    1400    1600    1800    2000    2200    2400"
                                Label18.Text = "0         20        40        60        80       100      120      140      160      180      200      220      240"
                            End If

                            ' Fields 18 to 24 are alarm flags, and a value of 1 turns the matching
                            ' reading red. All but the power and reflected alarms also beep for
                            ' 100 ms at 1100 Hz, so several active alarms beep one after another.
                            If Val(Trim(sArray(20))) = 1 Then 'temp alarm
                                Label7.ForeColor = Color.Red
                                Console.Beep(1100, 100)
                            Else
                                Label7.ForeColor = Color.Black
                            End If
                            If Val(Trim(sArray(19))) = 1 Then 'current alarm
                                Label2.ForeColor = Color.Red
                                Console.Beep(1100, 100)
                            Else
                                Label2.ForeColor = Color.Black
                            End If
                            If Val(Trim(sArray(18))) = 1 Then 'voltage alarm
                                Label1.ForeColor = Color.Red
                                Console.Beep(1100, 100)
                            Else
                                Label1.ForeColor = Color.Black
                            End If
                            If Val(Trim(sArray(21))) = 1 Then 'pwr alarm
                                Label3.ForeColor = Color.Red
                            Else
                                Label3.ForeColor = Color.Black
                            End If
                            If Val(Trim(sArray(22))) = 1 Then 'ref alarm
                                Label5.ForeColor = Color.Red
                            Else
                                Label5.ForeColor = Color.Black
                            End If
                            If Val(Trim(sArray(23))) = 1 Then 'pwr peak alarm
                                Label4.ForeColor = Color.Red
                                Console.Beep(1100, 100)
                            Else
                                Label4.ForeColor = Color.Black
                            End If
                            If Val(Trim(sArray(24))) = 1 Then 'ref peak alarm
                                Label6.ForeColor = Color.Red
                                Console.Beep(1100, 100)
                            Else
                                Label6.ForeColor = Color.Black
                            End If

                            ' Fields 9 to 13 and field 16 drive status lamps: 1 shows red, any
                            ' other value green.
                            If Val(Trim(sArray(9))) = 1 Then
                                Label8.BackColor = Color.Red
                            Else
                                Label8.BackColor = Color.LimeGreen
                            End If
                            If Val(Trim(sArray(10))) = 1 Then 'current alarm status
                                Label9.BackColor = Color.Red
                            Else
                                Label9.BackColor = Color.LimeGreen
                            End If
                            If Val(Trim(sArray(11))) = 1 Then
                                Label10.BackColor = Color.Red
                            Else
                                Label10.BackColor = Color.LimeGreen
                            End If
                            If Val(Trim(sArray(12))) = 1 Then
                                Label11.BackColor = Color.Red
                            Else
                                Label11.BackColor = Color.LimeGreen
                            End If
                            If Val(Trim(sArray(13))) = 1 Then
                                Label12.BackColor = Color.Red
                            Else
                                Label12.BackColor = Color.LimeGreen
                            End If

                            If Val(Trim(sArray(16))) = 1 Then 'PTT
                                Label23.BackColor = Color.Red
                            Else
                                Label23.BackColor = Color.LimeGreen
                            End If

                            ' Temperature, current and voltage arrive in tenths, so a field of 235
                            ' shows as 23.5 °C.
                            Label7.Text = "Temperature: " & Val(Trim(sArray(8))) / 10 & " °C"
                            Label2.Text = "Current: " & Val(Trim(sArray(3))) / 10 & " A"
                            Label1.Text = "Voltage: " & Val(Trim(sArray(2))) / 10 & " V"

                            'set values for progressbars
                            If Val(Trim(sArray(4))) <= ProgressBar1.Maximum Then
                                ProgressBar1.Value = Val(Trim(sArray(4)))
                            Else
                                ' Readings above the bar's maximum are clamped, so 1500 on a 1200
                                ' scale fills the bar at 1200 instead of raising an out-of-range
                                ' error.
                                ProgressBar1.Value = ProgressBar1.Maximum
                            End If
                            If Val(Trim(sArray(6))) <= ProgressBar2.Maximum Then
                                ProgressBar2.Value = Val(Trim(sArray(6)))
                            Else
                                ProgressBar2.Value = ProgressBar2.Maximum
                            End If

                            ' Forward power and its peak are shown as received, while reflected
                            ' power and its peak are divided by ten, so 125 in field 6 reads 12.5
                            ' W even though the reflected bar uses the raw 125.
                            Label3.Text = Val(Trim(sArray(4))) & " W"
                            Label4.Text = "PWR peak: " & Val(Trim(sArray(5))) & " W"
                            Label5.Text = Val(Trim(sArray(6))) / 10 & " W"
                            Label6.Text = "REF peak: " & Val(Trim(sArray(7))) / 10 & " W"

                        End If
                    Else
                        ' Too few fields: pause five seconds before the timer is switched back on.
                        Console.WriteLine("Failed response")
                        Thread.Sleep(5000)
                    End If

                Else
                    Console.WriteLine("Failed to connect")
                    Timer1.Enabled = False
                    Button1.Text = "Connect"
                    Button2.Enabled = False
                    ' Greys the lamps the same way the Disconnect button does.
                    Label8.BackColor = Color.Silver
                    Label9.BackColor = Color.Silver
                    Label10.BackColor = Color.Silver
                    Label11.BackColor = Color.Silver
                    Label12.BackColor = Color.Silver
                    Label23.BackColor = Color.Silver
                End If

            Catch e1 As Exception
                ' Errors, connection failures included, are only written to the console; the tick
                ' still re-enables the timer afterwards, so polling carries on.
                Console.WriteLine(e1.Message & vbCrLf & e1.StackTrace)
            End Try

            tcpClient.Close()
            Console.WriteLine("Press Enter to exit")
        End Using

        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Sends /reset to the device without reading a reply. Polling and the connect button are
    ''' disabled during the exchange so a tick cannot open a second connection at the same time, and
    ''' both are re-enabled afterwards even if the request failed.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Timer1.Enabled = False
        Button1.Enabled = False

        Dim strGet As String = "GET /reset HTTP/1.1" & vbCrLf & vbCrLf

        Using tcpClient As New TcpClient()
            Try
                Console.WriteLine("Connecting...")
                tcpClient.Connect(TextBox1.Text, 80)
                tcpClient.ReceiveTimeout = 1000

                If tcpClient.Connected Then
                    Console.WriteLine("Connected. Sending request...")
                    Dim ns As NetworkStream = tcpClient.GetStream()

                    Dim bytReq As Byte() = System.Text.Encoding.ASCII.GetBytes(strGet)

                    If ns.CanWrite Then
                        ns.Write(bytReq, 0, bytReq.Length)

                        ' Give the server some time to reply
                        Thread.Sleep(500)

                    Else
                        Console.WriteLine("Stream not writable")
                    End If

                Else
                    Console.WriteLine("Failed to connect")
                    Timer1.Enabled = False
                    Button1.Text = "Connect"
                    Button2.Enabled = False
                End If

            Catch e1 As Exception
                Console.WriteLine(e1.Message & vbCrLf & e1.StackTrace)
            End Try

            tcpClient.Close()
        End Using

        Button1.Enabled = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Saves the address and the mode checkbox so Form1_Load can restore them on the next start.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        My.Settings.IP = TextBox1.Text
        My.Settings.Mode = CheckBox2.CheckState

    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TextBox1.Text = My.Settings.IP
        CheckBox2.Checked = My.Settings.Mode

        ' Appends the application version to the window title.
        Me.Text = Me.Text + My.Application.Info.Version.ToString
    End Sub

    ''' <summary>
    ''' Each of these click handlers opens a fixed web page with the system's default handler for
    ''' the link.
    ''' </summary>
    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click
        System.Diagnostics.Process.Start("http://www.brimevik.sk")
    End Sub

    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.Click
        System.Diagnostics.Process.Start("http://www.radioshop.example")
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        System.Diagnostics.Process.Start("http://brimevik.sk/index.php/en/produkty/search?keyword=tajfun+1000&limitstart=0&option=com_virtuemart&view=category")
    End Sub

    Private Sub Label22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label22.Click
        System.Diagnostics.Process.Start("http://www.radioshop.example")
    End Sub

    ''' <summary>
    ''' Checks for and installs a ClickOnce update, and does nothing unless the application was
    ''' deployed over the network. Each failure during the check shows a message and returns, while
    ''' a successful update restarts the application.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
            Dim currentApp As System.Deployment.Application.ApplicationDeployment
            Dim bNewUpdate As Boolean = False
            currentApp = System.Deployment.Application.ApplicationDeployment.CurrentDeployment

            Try

                bNewUpdate = currentApp.CheckForUpdate()

            Catch ex As System.Deployment.Application.DeploymentDownloadException

                MessageBox.Show("The application cannot check for the existence of a new version at this time. " & vbLf & vbLf & _
                                "Please check your network connection, or try again later. Message: " & ex.Message)
                Return


            Catch ex As System.Deployment.Application.InvalidDeploymentException

                MessageBox.Show("The application cannot check for an update. The ClickOnce deployment is corrupt. " & _
                              "Please redeploy the application and try again. Message: " & ex.Message)
                Return


            Catch ex As InvalidOperationException

                MessageBox.Show("The application cannot check for an update. This most likely happened because " + _
                               "the application is already updating. Message: " & ex.Message)
                Return

            End Try

            ' Only a download failure is caught while updating, and its message asks the user to
            ' try again later.
            If (bNewUpdate) Then
                Try
                    currentApp.Update()
                    MessageBox.Show("The application has been upgraded, and will now restart.")
                    Application.Restart()

                Catch ex As System.Deployment.Application.DeploymentDownloadException

                    MessageBox.Show("Cannot install the latest version of the application. " & _
                                    vbLf & vbLf & "Please check your network connection, or try again later.")

                End Try

            End If
        End If

    End Sub

    ''' <summary>
    ''' Flips range between 0 and 1 and relabels the button; the change takes effect with the next
    ''' tick's range request.
    ''' </summary>
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If range = 0 Then
            Button3.Text = "432 MHz/50 MHz"
            range = 1
        Else
            Button3.Text = "144 MHz/70 MHz"
            range = 0
        End If
    End Sub

End Class
