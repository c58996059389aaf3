' A plain stand-in for the amplifier, a device that is not to be had here. It listens on 127.0.0.1
' port 80 and prints the path of each request on its own line. /data and /data_h are answered with
' the first line of the readings file named on the command line, read afresh for every request, as
' a bare comma-separated list; any other path is answered with nothing. Each connection is closed
' after one request.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Module Amplifier

    Sub Main(ByVal args As String())
        Dim listener As New TcpListener(IPAddress.Loopback, 80)
        listener.Start()
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Dim stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Text.Encoding.ASCII)
                Dim request As String = reader.ReadLine()
                ' Reads up to the blank line that ends the request, so that nothing unread is left
                ' when the connection closes.
                Dim line As String = request
                Do While Not String.IsNullOrEmpty(line)
                    line = reader.ReadLine()
                Loop
                If request IsNot Nothing Then
                    Dim path As String = request.Split(" "c)(1)
                    Console.WriteLine(path)
                    If path = "/data" OrElse path = "/data_h" Then
                        Dim reply As Byte() = Text.Encoding.ASCII.GetBytes(File.ReadAllLines(args(0))(0))
                        stream.Write(reply, 0, reply.Length)
                    End If
                End If
            End Using
        Loop
    End Sub

End Module
