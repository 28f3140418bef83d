Imports System.Threading

' The tests share one UI thread, where a test waiting for a timer would run another's body.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test code on one UI thread with a message loop, as the program runs: the default form
''' instances (My.Forms) belong to the thread that creates them.
''' </summary>
Friend Module Ui
    Private ReadOnly host As Form = StartHost()

    Private Function StartHost() As Form
        Dim created As Form = Nothing
        Dim ready As New ManualResetEventSlim()
        Dim uiThread As New Thread(Sub()
                                       created = New Form()
                                       Dim handle = created.Handle
                                       ready.Set()
                                       Application.Run()
                                   End Sub)
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        ready.Wait()
        Return created
    End Function

    ''' <summary>Runs the test body on the UI thread, after disposing every form of My.Forms.</summary>
    Sub Run(body As Action)
        Dim failure As Exception = Nothing
        host.Invoke(Sub()
                        Try
                            Dim forms = MyProject.Forms
                            For Each formProperty In forms.GetType().GetProperties()
                                formProperty.SetValue(forms, Nothing)
                            Next
                            body()
                        Catch ex As Exception
                            failure = ex
                        End Try
                    End Sub)
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Handles the window's messages until the condition holds or the time runs out.</summary>
    Function WaitFor(condition As Func(Of Boolean), Optional seconds As Double = 5) As Boolean
        Dim deadline = DateTime.Now.AddSeconds(seconds)
        While Not condition()
            If DateTime.Now > deadline Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Return True
    End Function
End Module
