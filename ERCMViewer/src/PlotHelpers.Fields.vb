Partial Module PlotHelpers

    Partial Public Structure CurveOptions
        ''' <summary>
        ''' Both arrays are declared without a size, so each stays Nothing until assigned or
        ''' ReDim'd.
        ''' </summary>
        Dim sStages() As String
        Dim fGaugPSet() As Single
    End Structure

    Partial Public Structure ReportItem
        Dim sCOMPort As String
    End Structure

End Module
