Partial Friend Class ProgressForm

    ''' <summary>
    ''' A dialog that runs the callback on the thread pool, with this form as its state, once it is
    ''' shown. The callback ends it through IProgressReporter.Finish.
    ''' </summary>
    Public Sub New(ByVal callback As System.Threading.WaitCallback, ByVal canCancel As Boolean)
        Me.New()
        _workCallback = callback
        _canCancel = canCancel
    End Sub

    Public ReadOnly Property Result() As SetupTypes.WorkResult
        Get
            Return _result
        End Get
    End Property

    ''' <summary>
    ''' Records the result and closes the form on its own thread.
    ''' </summary>
    Public Sub Finish(ByVal result As SetupTypes.WorkResult) Implements IProgressReporter.Finish
        Me.Invoke(New MethodInvoker(Sub()
                                        _result = result
                                        Me.Close()
                                    End Sub))
    End Sub

End Class
