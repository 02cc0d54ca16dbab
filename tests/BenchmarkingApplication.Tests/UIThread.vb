'Forms are used on the thread that made them: every test that uses one runs on this thread.
Friend Module UIThread
    Private ReadOnly Work As New Concurrent.BlockingCollection(Of Action)

    Private ReadOnly Runner As Threading.Thread = StartRunner()

    Private Function StartRunner() As Threading.Thread
        Dim thread As New Threading.Thread(Sub()
                                               For Each action In Work.GetConsumingEnumerable()
                                                   action()
                                               Next
                                           End Sub) With {.IsBackground = True}
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        Return thread
    End Function

    Public Sub Run(test As Action)
        Dim failure As Exception = Nothing
        Using done As New Threading.ManualResetEventSlim
            Work.Add(Sub()
                         Try
                             test()
                         Catch ex As Exception
                             failure = ex
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub
End Module
