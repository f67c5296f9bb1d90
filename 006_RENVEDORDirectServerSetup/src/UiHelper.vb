Imports System.Media

Partial Friend Class UiHelper

    ''' <summary>
    ''' Plays the system sound of a severity; Silent plays none.
    ''' </summary>
    Public Shared Sub PlaySound(ByVal severity As ApplicationInfo.MessageSeverity)
        Select Case severity
            Case ApplicationInfo.MessageSeverity.Information
                SystemSounds.Asterisk.Play()
            Case ApplicationInfo.MessageSeverity.Question
                SystemSounds.Question.Play()
            Case ApplicationInfo.MessageSeverity.Warning
                SystemSounds.Exclamation.Play()
            Case ApplicationInfo.MessageSeverity.Error, ApplicationInfo.MessageSeverity.Critical
                SystemSounds.Hand.Play()
        End Select
    End Sub

End Class
