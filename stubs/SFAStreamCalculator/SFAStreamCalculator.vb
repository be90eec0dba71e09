' Stands in for the SFAStreamCalculator flash library: only the settings GenerateTableForm sets.
Namespace SFAStreamCalculator

    Public Class NumericalParameters
        Public Property NormalizationThreshold As Double
    End Class

    Public Class SFAStreamCalculator
        Public Property FlashIsLLV As Boolean
        Public ReadOnly Property NumericalParameters As New NumericalParameters
    End Class

    Public Class clsSFAStreamCalculator
    End Class

End Namespace
