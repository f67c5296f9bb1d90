''' <summary>
''' Records an error to the trace output; shows no dialog.
''' </summary>
Friend Class ErrorReporter

    Public Shared Sub Report(ByVal kind As SetupTypes.ErrorKind, ByVal item As RENVEDOR.Common.RENVEDORDefine.ItemIds, ByVal message As String)
        System.Diagnostics.Trace.WriteLine(String.Format("{0} {1}: {2}", kind, item, message))
    End Sub

End Class
