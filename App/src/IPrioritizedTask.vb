''' <summary>
''' Declares an executable task carrying a settable integer priority and Handler target.
''' </summary>
Friend Interface IPrioritizedTask
    Property Priority() As Integer
    Property Target() As Handler
    Sub Execute()
End Interface
