Imports System.IO
Imports Xunit

''' <summary>App's service start and stop, through ServiceHost's own OnStart and OnStop.</summary>
<Collection("Service")>
Public Class ServiceHostTests

    Private Class TestHost
        Inherits ServiceHost

        Public Sub StartWith(ByVal ParamArray args As String())
            OnStart(args)
        End Sub

        Public Sub StopNow()
            OnStop()
        End Sub
    End Class

    <Fact>
    Public Sub StartThenStop()
        Dim host As New TestHost()
        host.StartWith(Path.GetTempPath())
        Try
            Assert.Equal(0, host.ExitCode)
            Assert.True(GlobalState.IsStarting())
            Assert.True(GameData.GetSessionManager().IsEnabled)
        Finally
            host.StopNow()
        End Try
        Assert.False(GlobalState.IsStarting())
        Assert.False(GameData.GetSessionManager().IsEnabled)
        ' A second stop does no harm.
        host.StopNow()
    End Sub

    <Fact>
    Public Sub SecondStartInProcessFailsTheCheck()
        Dim first As New TestHost()
        first.StartWith(Path.GetTempPath())
        Try
            Dim second As New TestHost()
            second.StartWith(Path.GetTempPath())
            Assert.Equal(GlobalState.GetLastError(), second.ExitCode)
            Assert.NotEqual(0, second.ExitCode)
            ' The failed start stopped the session manager but left the running service alone.
            Assert.False(GameData.GetSessionManager().IsEnabled)
            Assert.True(GlobalState.IsStarting())
            second.StopNow()
            Assert.True(GlobalState.IsStarting())
        Finally
            first.StopNow()
        End Try
        Assert.False(GlobalState.IsStarting())
    End Sub

    <Fact>
    Public Sub MissingDataFolderFailsTheStart()
        Dim host As New TestHost()
        host.StartWith(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N")))
        Assert.Equal(GlobalState.GetLastError(), host.ExitCode)
        Assert.NotEqual(0, host.ExitCode)
        Assert.False(GlobalState.IsStarting())
        Assert.False(GameData.GetSessionManager().IsEnabled)
        ' The stop that follows the failed start.
        host.StopNow()
        Assert.False(GlobalState.IsStarting())
    End Sub

End Class
