Imports System.IO

''' <summary>
''' Runs the amplifier stand-in from stubs/ on 127.0.0.1 port 80 with a readings file that the tests
''' write, and keeps the paths that it prints.
''' </summary>
Public Class AmplifierStandIn
    Implements IDisposable

    Public ReadOnly Readings As String = Path.GetTempFileName()

    Private ReadOnly paths As New List(Of String)

    Private process As Process

    Public Sub New()
        Start()
    End Sub

    Public Sub Start()
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Amplifier.exe") & """ """ & Readings & """")
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        process = Process.Start(info)
        AddHandler process.OutputDataReceived, Sub(sender, e)
                                                   SyncLock paths
                                                       paths.Add(e.Data)
                                                   End SyncLock
                                               End Sub
        process.BeginOutputReadLine()
    End Sub

    Public Sub [Stop]()
        process.Kill()
        process.WaitForExit()
    End Sub

    ''' <summary>Forgets the paths asked so far.</summary>
    Public Sub Clear()
        SyncLock paths
            paths.Clear()
        End SyncLock
    End Sub

    Public Function Asked(ByVal path As String) As Boolean
        SyncLock paths
            Return paths.Contains(path)
        End SyncLock
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        [Stop]()
        File.Delete(Readings)
    End Sub

End Class
