Partial Public Class MainForm
    Inherits Form

    Private LiqDropoutPerMass As Boolean

    ''' <summary>
    ''' Fills one stage's placeholders in the RTF report text WtStr, in place: "[SSn]" takes the
    ''' stage heading and "[Sn" &amp; key &amp; "]" the stage grid's row, for n = PlaceholderNum. A
    ''' stage beyond NumberOfStages leaves every tag empty. Magenta grid cells are emphasised as
    ''' in FillThrowPlaceholders.
    ''' </summary>
    Private Sub FillStagePlaceholders(ByVal StageNum As Integer, ByVal FroIdx As Integer, ByRef WtStr As String, ByVal PlaceholderNum As Integer)
        Dim Keys() As String = {"PS", "PD", "TS", "TD", "ZS", "ZD", "K", "RATIO", "PSF", "PDF", "POW", "FLOW", "LIQ", "EFF"}
        Dim StageIsBlank As Boolean = StageNum > PlotHelpers.Kernel.NumberOfStages
        Dim tmpStr As String, Test As String, Start As Integer

        For row As Integer = -1 To Keys.Length - 1
            If row = -1 Then
                tmpStr = If(StageIsBlank, "", "Stage-" & StageNum)
                Test = "[SS" & PlaceholderNum & "]"
            Else
                If StageIsBlank Then
                    tmpStr = ""
                Else
                    tmpStr = gridStages.Item(StageNum, row).Value & ""
                    If gridStages.Item(StageNum, row).Style.ForeColor = Drawing.Color.Magenta Then tmpStr = "\b\ul\i\cf6 " & tmpStr & "\b0\ul0\i0\cf1"
                End If
                Test = "[S" & PlaceholderNum & Keys(row) & "]"
            End If
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            End If
        Next
    End Sub

End Class
