Imports System.Collections.Concurrent
Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' Runs the tests' form work on one thread, as the program runs all of its own on its one UI
''' thread: My.Application, to which My.Settings hands its save on exit, belongs to one thread.
''' </summary>
Friend Module Ui

    Private ReadOnly work As New BlockingCollection(Of Action)()

    Private ReadOnly worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim thread As New Thread(Sub()
                                     For Each item As Action In work.GetConsumingEnumerable()
                                         item()
                                     Next
                                 End Sub)
        thread.IsBackground = True
        thread.Start()
        Return thread
    End Function

    ''' <summary>Runs body on the UI thread and throws again what it throws.</summary>
    Sub Run(ByVal body As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ExceptionDispatchInfo.Capture(ex)
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>
    ''' Handles the UI thread's messages, Timer1's ticks among them, until condition holds; False
    ''' when it still does not after the given seconds.
    ''' </summary>
    Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20) As Boolean
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > deadline Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return True
    End Function

End Module
