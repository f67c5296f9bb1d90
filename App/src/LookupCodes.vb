''' <summary>
''' Short-backed priority levels: Low 0, Medium 1, High 2.
''' </summary>
Friend Class LookupCodes

    Public Enum Priority As Short
        Low
        Medium
        High
    End Enum

End Class
