Imports System.IO
Imports System.Windows.Forms
Imports SetupConfig = RENVEDOR.DirectServerSetup.AppConfig

''' <summary>What the form tests share.</summary>
Public Module FormTestSupport

    ''' <summary>Acts on the next shown form of type T from a timer; a modal form still open five
    ''' seconds later is closed, so no test hangs. Disposing the timer ends both.</summary>
    Public Function ActOn(Of T As Form)(ByVal act As Action(Of T)) As Timer
        Dim started As Date = Date.Now
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each form As Form In Application.OpenForms
                                       If (Date.Now - started).TotalSeconds > 5 AndAlso form.Modal Then
                                           timer.Stop()
                                           form.Close()
                                           Return
                                       ElseIf act IsNot Nothing AndAlso TypeOf form Is T AndAlso form.Visible Then
                                           act(DirectCast(form, T))
                                           act = Nothing
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Return timer
    End Function

End Module

''' <summary>Points the setup program's settings at a file in a folder of the test's own, which
''' goes when the test ends.</summary>
Public MustInherit Class SetupSettingsTest
    Implements IDisposable

    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        SetupConfig.SettingsFilePath = Path.Combine(Folder, "settings.txt")
        SetupConfig.AutoStarted = False
    End Sub

    Protected Sub Save(ByVal ParamArray lines() As String)
        File.WriteAllLines(SetupConfig.SettingsFilePath, lines)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SetupConfig.AutoStarted = False
        Directory.Delete(Folder, True)
    End Sub

End Class
