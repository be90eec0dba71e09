' Builds a plain-text parameter report for the current compressor model and shows it in TextBox1
' when the form loads, and opens LinkLabel1's caption when it is clicked. On load, each stage's
' bore diameters are checked first; if any stage mixes different bores, a notice replaces the
' report. Otherwise PopulateReport builds one string section by section, reading
' PlotHelpers.Kernel directly and through helper functions that pick, sum, average or take the
' lowest value over cylinders, throws or stages. The clearance table moves the kernel through each
' load step in turn and collects one row per stage, then prints the rows grouped by stage. Several
' lines and columns change depending on whether OEMID is 3 or 27.
Imports UI = System.Windows.Forms

Public Class ClearanceReportForm

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As UI.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The caption is the target, so LinkLabel1.Text must stay a full URL. ShellOpen hands
        ' it to the shell's default handler.
        ShellOpen("" & LinkLabel1.Text)
    End Sub

    Private Sub frmStoner_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' PopulateReport runs only when every stage has a single bore size; otherwise the text box
        ' gets the fixed notice and no report is built.
        If Me.ArePistonBoresConsistent Then
            Call Me.PopulateReport()
        Else
            Me.TextBox1.Text = "SynerGEE/Stoner does not readily support models with" & vbCrLf & _
                                "bores of different sizes on the same stage!" & vbCrLf & vbCrLf & _
                                "Consult SynerGEE for more help."
        End If
    End Sub

    ''' <summary>
    ''' For each stage, remembers the column-18 value of the first qualifying cylinder and compares
    ''' every later cylinder of that stage against it. Returns False if any differs by more than
    ''' 0.05, and True when there are no stages or cylinders.
    ''' </summary>
    Private Function ArePistonBoresConsistent() As Boolean
        Dim ArePistonsConsistent As Boolean = True
        Dim nB As Integer = PlotHelpers.Kernel.NumberOfStages
        For i As Integer = 1 To nB
            ' -1 marks that no bore has been recorded yet for this stage, so the first qualifying
            ' cylinder sets the reference.
            Dim pB As Single = -1
            Dim nC As Integer = PlotHelpers.Kernel.NumberOfCylinders
            For j As Integer = 1 To nC
                ' Cylinders whose column-18 value is 0.01 or less are ignored for the check. VB's
                ' And evaluates both sides here.
                If i = PlotHelpers.Kernel.ACI_CylinderStage(j) And (PlotHelpers.Kernel.HECylinderInfo(j, 18) > 0.01) Then
                    If pB = -1 Then
                        pB = PlotHelpers.Kernel.HECylinderInfo(j, 18)
                    Else
                        ' Each value is compared with the stage's first one, not with its
                        ' neighbour. With 10.00 and 10.04 the stage passes (0.04); with 10.00 and
                        ' 10.10 it fails (0.10).
                        If Math.Abs(pB - PlotHelpers.Kernel.HECylinderInfo(j, 18)) > 0.05 Then
                            ArePistonsConsistent = False
                        End If
                    End If
                End If
            Next
        Next
        Return ArePistonsConsistent
    End Function

    ''' <summary>
    ''' Builds the whole report in S and assigns it to TextBox1 once at the end. The load-step loop
    ''' below changes kernel clearance state while it runs.
    ''' </summary>
    Private Sub PopulateReport()
        Dim S As String
        Dim nB As Integer
        Dim VC As Single
        '
        '   populate with reasonable text based on a desired heading
        '   and default values read directly from cs object contents
        '
        Dim Y1(6) As String
        With PlotHelpers.Kernel
            Dim Divider As String = New String("="c, 80) & vbCrLf
            '
            'v5.28 Include note in Stoner Export Tool.
            '
            S = "NOTE: SynerGEE v4.6.0 and higher support direct loading of eRCM Viewer files." & vbCrLf & vbCrLf
            S &= "Type of Compressor to Model in SynerGEE: "
            ' OEMID 3 or 27 selects the AN model type. The same test later adds the extra
            ' clearance columns and the frame power line, and drops the RN footnote.
            If .OEMID = 3 Or .OEMID = 27 Then
                S &= "Ariel N-stg Compressor (AN)"
            Else
                S &= "Generic N-stg Compressor (RN)"
            End If
            S &= vbCrLf & Divider & vbCrLf
            S &= "General TAB:" & vbCrLf
            S &= Divider
            S &= "  Max Compression Ratio       : " & .ACI_AbsMaxRatio & vbCrLf
            ' The helper returns the lowest rating among final-stage cylinders, or 999999 when
            ' none qualifies.
            S &= "  Max Working Pressure        : " & Me.GetMaxWorkingPressure & " psiG" & vbCrLf
            S &= "  Temperature Rise Coefficient: " & .StageInfo(1, 7) & vbCrLf
            VC = Me.GetFirstStagePressureDrop
            ' A negative first-stage drop is reported as 0.00.
            If VC < 0.0! Then
                VC = 0.0!
            End If
            S &= "  Pressure Drop into First Stage: " & Format$(VC, "##0.00") & " psiG" & vbCrLf & vbCrLf
            S &= "Speed Parameters TAB:" & vbCrLf
            S &= Divider
            S &= "  Max Speed: " & .RangeInfo(1, 6) & vbCrLf
            S &= "  Min Speed: " & .RangeInfo(1, 5) & vbCrLf & vbCrLf

            S &= "Stage Parameters TAB:" & vbCrLf
            S &= Divider
            S &= "  Number of Stages    : " & .NumberOfStages & vbCrLf
            S &= "  Number of Clearances: " & .NumberOfLoadSteps & vbCrLf & vbCrLf
            '
            'get cylinder data
            '
            For nB = 1 To .NumberOfStages
                S &= "  STAGE-" & Format$(nB) & vbCrLf
                S &= "    Compressor piston head area     : " & Me.GetPistonHeadArea(nB) & " in^2" & vbCrLf
                S &= "    Compressor piston rod area      : " & Me.GetPistonRodArea(nB) & " in^2" & vbCrLf
                S &= "    Gas Coefficient                 : " & .StageInfo(nB, 7) & vbCrLf

                Dim VECorrectionRatio As Single
                If .OEMID = 3 Or .OEMID = 27 Then
                    VECorrectionRatio = 0.98
                Else
                    VECorrectionRatio = 1.0
                End If
                ' Printed as 100 minus the corrected maximum VE in percent. For example, ratio
                ' 0.98 with ACI_FrameMaxVE 0.9 gives 100 - 88.2 = 11.80. The value does not depend
                ' on nB, so every stage shows the same figure.
                S &= "    Volumetric efficiency correction: " & Format$(100 - 100 * VECorrectionRatio * .ACI_FrameMaxVE, "##0.00") & vbCrLf
                S &= "    Correction ratio multiplier     : " & Format$(VECorrectionRatio, "0.0000") & vbCrLf

                S &= "    Temperature rise coefficient    : " & .StageInfo(nB, 7) & vbCrLf
                S &= "    Discharge pressure drop         : " & Format$(Me.GetDischargePressureDrop(nB), "##0.00") & " psiG" & vbCrLf & vbCrLf
            Next
            ' Starts every stage block empty so that the load-step loop can append rows to it.
            For nB = 1 To 6
                Y1(nB) = ""
            Next
            S &= "  Clearance Report Grouped by Unit Stages:" & vbCrLf
            S &= "  (Format: Index, Clr%, Max Clr%, Swept Vol ft^3, Eq Disch Vlv Area, Eq Suct Vlv Area"
            If .OEMID = 3 Or .OEMID = 27 Then
                S &= ", Eq Cyl Disch Area, Eq Cyl Suct Area)" & vbCrLf
            Else
                S &= "*)" & vbCrLf
            End If

            ' Only cylinder 1's non-lube factor decides whether the adjustment note is printed.
            VC = .ACI_CylindersNonLunbeFactor(1)
            If VC <> 1.0 Then
                S &= "  [Note: Values adjusted for Non-lube Application.]" & vbCrLf
            End If

            Dim k As Integer
            Dim ClearanceTG1 As Single
            Dim ClearanceTG2 As Single
            Dim VolumetricEfficiency As Single
            Dim SingleStageInfo As String
            '
            '   k = each load step of the unit
            '   nC = no. stages encountered in compressor
            '
            For k = 1 To .NumberOfLoadSteps
                ' Both kernel calls run before any value is read for step k, so StageInfo columns
                ' 132/133 and the cylinder data read in the inner loop come after this step's
                ' clearances have been applied.
                .ACI_ImplementLoadStepClrs(k)
                .ACI_DetermineEffectiveClearancePerStage(True)
                For nC As Integer = 1 To .NumberOfStages
                    ' Right-aligns the load-step index in three characters, so k = 3 becomes "
                    ' 3".
                    SingleStageInfo = Microsoft.VisualBasic.Right$("   " & Format$(k), 3)
                    Call Me.GetStageClearanceData(k, nC, ClearanceTG1, ClearanceTG2, VolumetricEfficiency)
                    VC = .StageInfo(nC, 132)
                    ' Each column is right-aligned to width 10 by padding and keeping the last 10
                    ' characters, so a longer value loses its leading characters. Column 132 is
                    ' scaled by 100 for a percentage.
                    SingleStageInfo &= vbTab & Microsoft.VisualBasic.Right$(Space(10) & Format$(VC * 100.0!, "###0.0000"), 10)
                    SingleStageInfo &= vbTab & Microsoft.VisualBasic.Right$(Space(10) & Format$(ClearanceTG1, "###0.0000"), 10)
                    VC = .StageInfo(nC, 133)
                    SingleStageInfo &= vbTab & Microsoft.VisualBasic.Right$(Space(10) & Format$(VC, "#0.000000"), 10)
                    SingleStageInfo &= vbTab & Microsoft.VisualBasic.Right$(Space(10) & Format$(ClearanceTG2, "###0.0000"), 10)

                    If .OEMID = 3 Or .OEMID = 27 Then
                        SingleStageInfo &= vbTab & Microsoft.VisualBasic.Right$(Space(10) & Format$(VolumetricEfficiency, "###0.0000"), 10)
                        ' The two AN-only area columns always print the fixed value 9000.
                        SingleStageInfo &= vbTab & Microsoft.VisualBasic.Right$(Space(10) & Format$(9000, "####0"), 10)
                        SingleStageInfo &= vbTab & Microsoft.VisualBasic.Right$(Space(10) & Format$(9000, "####0"), 10) & vbCrLf
                    Else
                        SingleStageInfo &= vbTab & Microsoft.VisualBasic.Right$(Space(10) & Format$(VolumetricEfficiency, "###0.0000"), 10) & vbCrLf
                    End If
                    ' Rows are appended per stage across all load steps. With two steps and two
                    ' stages, Y1(1) ends up holding the step-1 row and then the step-2 row for
                    ' stage 1.
                    Y1(nC) &= SingleStageInfo
                Next
            Next
            ' Emits the collected rows stage by stage, so the table reads grouped by stage rather
            ' than by load step.
            For nB = 1 To .NumberOfStages
                S &= "  Stage-" & Format$(nB) & vbCrLf
                S &= Y1(nB) & vbCrLf
            Next
            S &= "  " & vbCrLf
            S &= "Optional Parameters TAB:" & vbCrLf
            S &= Divider

            'v5.20 - report VE min in %, instead of fractional value
            S &= "  Min Volumetric Efficiency    : " & .ACI_FrameMinVE * 100 & " %" & vbCrLf

            If .OEMID = 3 Or .OEMID = 27 Then
                ' Printed only for OEMID 3 or 27; the helper returns 0 for other types anyway.
                S &= "  Frame power per maximum speed: " & Me.GetFramePowerPerSpeed() & " hp/RPM" & vbCrLf
            End If
            ' Both stress helpers return the lowest per-throw limit, or 999999 when there are no
            ' throws.
            S &= "  Max Tensile Stress           : " & Me.GetMaxTensileLoad() & " lbf" & vbCrLf
            S &= "  Max Compressive Stress       : " & Me.GetMaxCompressiveLoad() & " lbf" & vbCrLf & vbCrLf
            S &= "Warnings TAB:" & vbCrLf
            S &= Divider
            S &= "  Max Discharge Temperature: " & Me.GetMaxDischargeTemperature() & " deg. F" & vbCrLf & vbCrLf
            S &= "Assemblies TAB:" & vbCrLf
            S &= Divider
            S &= "  No Data from eRCM Viewer is relevant to this section." & vbCrLf & vbCrLf
            S &= "Driver Object - Ratings tab: " & vbCrLf
            S &= Divider
            S &= "  Parasitic Load:" & Me.GetParasiticLoad() & " HP" & vbCrLf & vbCrLf

            ' The footnote explains the "*" marker written into the column header for non-AN
            ' types.
            If Not (.OEMID = 3 Or .OEMID = 27) Then
                S &= vbCrLf & "* NOTE: Manual creation of an RN model: Valve Losses based on Eq. Vlv Areas."
                S &= vbCrLf & " Direct loading of an eRCM Viewer File: Valve Losses based on Valve Loss Equation."
            End If
            Me.TextBox1.Text = S
        End With
    End Sub

    ''' <summary>
    ''' Starts from the frame's fixed auxiliary load and, for OEMID 3 or 27, adds FrameFriction.
    ''' </summary>
    Private Function GetParasiticLoad() As Single
        Dim Y1 As Single
        Dim Y2 As Single
        With PlotHelpers.Kernel
            'new code for version 5_20
            Y2 = .ACI_FrameFixedAuxLoad
            If .OEMID = 3 Or .OEMID = 27 Then
                If .OEMID <> 4 Then
                    Y2 += .FrameFriction
                End If
            End If
            Y1 = Y2
        End With
        Return Y1
    End Function

    ''' <summary>
    ''' For OEMID 3 or 27, returns (FrameFriction / ACI_FrameRatedSpeed) raised to
    ''' ACI_FrameAuxLoadExponent. For example, 50 / 1000 with exponent 1 gives 0.05. Other types get
    ''' 0.
    ''' </summary>
    Private Function GetFramePowerPerSpeed() As Single
        Dim Y1 As Single = 0.0!
        With PlotHelpers.Kernel
            If .OEMID = 3 Or .OEMID = 27 Then
                Y1 += (.FrameFriction / .ACI_FrameRatedSpeed) ^ .ACI_FrameAuxLoadExponent         'v4.6
            End If
        End With
        Return Y1
    End Function

    ''' <summary>
    ''' Returns stage 1's column 127 minus its column 26; the value can be negative, and
    ''' PopulateReport clamps it to zero.
    ''' </summary>
    Private Function GetFirstStagePressureDrop() As Single
        Dim Y1 As Single
        With PlotHelpers.Kernel
            Y1 = .StageInfo(1, 127) - .StageInfo(1, 26)
        End With
        Return Y1
    End Function

    ''' <summary>
    ''' For the last stage, subtracts that stage's column 128 from its column 22. For earlier
    ''' stages, subtracts the next stage's column 26 instead. The middle branch is reached only when
    ''' pC is above the stage count.
    ''' </summary>
    Private Function GetDischargePressureDrop(ByVal pC As Integer) As Single
        Dim Y1 As Single
        With PlotHelpers.Kernel
            If pC = .NumberOfStages Then
                Y1 = (.StageInfo(pC, 22) - .StageInfo(pC, 128))
            ElseIf pC + 1 > .NumberOfStages Then
                Y1 = (.StageInfo(pC, 22))
            Else
                Y1 = (.StageInfo(pC, 22) - .StageInfo(pC + 1, 26))
            End If
        End With
        Return Y1
    End Function

    ''' <summary>
    ''' Uses the first cylinder of stage pC whose column-18 value exceeds 0.01 and returns that
    ''' value squared times pi/4. For example, 10 gives about 78.54.
    ''' </summary>
    Private Function GetPistonHeadArea(ByVal pC As Integer) As Single
        Dim Y1 As Single
        Dim DiameterCoefficient As Single = Math.PI / 4.0!
        Dim CylinderIndexChosen As Integer
        CylinderIndexChosen = -1
        With PlotHelpers.Kernel
            For i As Integer = 1 To .NumberOfCylinders
                If .ACI_CylinderStage(i) = pC And .HECylinderInfo(i, 18) > 0.01 Then
                    CylinderIndexChosen = i
                    Exit For
                End If
            Next
            If CylinderIndexChosen > 0 Then
                Y1 = .HECylinderInfo(CylinderIndexChosen, 18) ^ 2 * DiameterCoefficient
            Else
                ' With no qualifying cylinder, -999999 is returned and printed as is in the
                ' report.
                Y1 = -999999.0!
            End If
        End With
        Return Y1
    End Function

    ''' <summary>
    ''' Picks the cylinder by the same head-end rule as GetPistonHeadArea, but squares the crank-end
    ''' column 19 value.
    ''' </summary>
    Private Function GetPistonRodArea(ByVal pC As Integer) As Single
        Dim Y1 As Single
        Dim DiameterCoefficient As Single = Math.PI / 4.0!
        Dim CylinderIndexChosen As Integer
        CylinderIndexChosen = -1
        With PlotHelpers.Kernel
            For i As Integer = 1 To .NumberOfCylinders
                If .ACI_CylinderStage(i) = pC And .HECylinderInfo(i, 18) > 0.01 Then
                    CylinderIndexChosen = i
                    Exit For
                End If
            Next
            If CylinderIndexChosen > 0 Then
                Y1 = .CECylinderInfo(CylinderIndexChosen, 19) ^ 2 * DiameterCoefficient
            Else
                Y1 = -999999.0!
            End If
        End With
        Return Y1
    End Function

    ''' <summary>
    ''' Scans only final-stage cylinders that are not omitted and keeps the lowest column-24 value
    ''' of either end. Starts at 999999, which is returned unchanged if nothing qualifies.
    ''' </summary>
    Private Function GetMaxWorkingPressure() As Single
        Dim nC As Integer
        Dim CylRating As Single = 999999.0!
        With PlotHelpers.Kernel
            For nC = 1 To .NumberOfCylinders
                If .ACI_CylinderStage(nC) = .NumberOfStages Then
                    If .ACI_CylindersOmitted(nC) = False Then
                        If .HECylinderInfo(nC, 24) < CylRating Then CylRating = .HECylinderInfo(nC, 24)
                        If .CECylinderInfo(nC, 24) < CylRating Then CylRating = .CECylinderInfo(nC, 24)
                    End If
                End If
            Next
        End With
        Return CylRating
    End Function

    ''' <summary>
    ''' Returns the smallest column-12 value over all throws; with zero throws the starting 999999
    ''' is returned.
    ''' </summary>
    Private Function GetMaxTensileLoad() As Single
        Dim nT As Integer
        Dim TR As Single = 999999.0!
        With PlotHelpers.Kernel
            For nT = 1 To .NumberOfThrows
                If .ThrowInfo(nT, 12) < TR Then TR = .ThrowInfo(nT, 12)
            Next
        End With
        Return TR
    End Function

    ''' <summary>
    ''' Same as GetMaxTensileLoad, but over column 11.
    ''' </summary>
    Private Function GetMaxCompressiveLoad() As Single
        Dim nT As Integer
        Dim TR As Single = 999999.0!
        With PlotHelpers.Kernel
            For nT = 1 To .NumberOfThrows
                If .ThrowInfo(nT, 11) < TR Then TR = .ThrowInfo(nT, 11)
            Next
        End With
        Return TR
    End Function

    ''' <summary>
    ''' Over cylinders whose head-end column 18 exceeds 0.01, keeps the lowest column-33 value of
    ''' either end; 999999 if none qualifies.
    ''' </summary>
    Private Function GetMaxDischargeTemperature() As Single
        Dim nC As Integer
        Dim WTR As Single = 999999.0!
        With PlotHelpers.Kernel
            For nC = 1 To .NumberOfCylinders
                If .HECylinderInfo(nC, 18) > 0.01 Then
                    If .HECylinderInfo(nC, 33) < WTR Then WTR = .HECylinderInfo(nC, 33)
                    If .CECylinderInfo(nC, 33) < WTR Then WTR = .CECylinderInfo(nC, 33)
                End If
            Next
        End With
        Return WTR
    End Function

    ''' <summary>
    ''' Averages per-end cylinder data for stage jK and returns the results through three ByRef
    ''' outputs. PopulateReport writes them into the clearance columns.
    ''' </summary>
    Private Sub GetStageClearanceData(ByVal Kld As Integer, ByVal jK As Integer, ByRef ClearanceStroke1 As Single, ByRef ClearanceStroke2 As Single, ByRef HorsepowerPerCylinder As Single)
        Dim v As Integer
        Dim TCNC1 As Single = 0.0!
        Dim DischargeTC As Single = 0.0!
        Dim HPs As Single = 0.0!
        Dim ClearanceCount As Single
        Dim HECount As Single
        Dim LowClearance As Single
        Dim HEClearance As Single
        Dim HEDisplacement As Single
        Dim HEDischargeArea As Single
        With PlotHelpers.Kernel
            For v = 1 To .NumberOfCylinders
                ' Tandem cylinders, cylinders of other stages and cylinders whose column-144 value
                ' is 0.01 or less contribute nothing.
                If jK = .ACI_CylinderStage(v) And Not .ACI_CylinderIsTandem(v) And .HECylinderInfo(v, 144) > 0.01 Then
                    '
                    'v5.28.1 - zero swept volume errors
                    '
                    If .HECylinderInfo(v, 20) <> 0.0 Then
                        '
                        '   cylinder properly modeled and in use
                        '
                        HECount += 1
                        HEClearance += .HECylinderInfo(v, 141)

                        ' An end with a non-zero column 20 counts toward both averages. Column 10
                        ' feeds the largest-value output, and columns 25/26 are summed, not
                        ' averaged.
                        ClearanceCount += 1
                        TCNC1 += .HECylinderInfo(v, 139)
                        DischargeTC += .HECylinderInfo(v, 148)
                        HPs += .HECylinderInfo(v, 147)
                        If .HECylinderInfo(v, 10) > LowClearance Then
                            LowClearance = .HECylinderInfo(v, 10)
                        End If
                        '
                        'get displacement and discharge area
                        '
                        HEDisplacement += .HECylinderInfo(v, 25)
                        HEDischargeArea += .HECylinderInfo(v, 26)
                    Else
                        ' An end with column 20 equal to zero counts only toward ClearanceCount,
                        ' uses columns 140 and 27 instead, and adds nothing to the discharge-area
                        ' sum.
                        ClearanceCount += 1
                        TCNC1 += .HECylinderInfo(v, 140)
                        HPs += .HECylinderInfo(v, 147)
                        HEDisplacement += .HECylinderInfo(v, 27)
                    End If

                    ' The crank end is handled exactly like the head end, adding into the same
                    ' totals and counters.
                    If .CECylinderInfo(v, 20) <> 0.0 Then
                        '
                        '   cylinder properly modeled and in use
                        '
                        HECount += 1
                        HEClearance += .CECylinderInfo(v, 141)

                        ClearanceCount += 1
                        TCNC1 += .CECylinderInfo(v, 139)
                        DischargeTC += .CECylinderInfo(v, 148)
                        HPs += .CECylinderInfo(v, 147)
                        If .CECylinderInfo(v, 10) > LowClearance Then
                            LowClearance = .CECylinderInfo(v, 10)
                        End If
                        '
                        'get displacement and discharge area
                        '
                        HEDisplacement += .CECylinderInfo(v, 25)
                        HEDischargeArea += .CECylinderInfo(v, 26)
                    Else
                        ClearanceCount += 1
                        TCNC1 += .CECylinderInfo(v, 140)
                        HPs += .CECylinderInfo(v, 147)
                        HEDisplacement += .CECylinderInfo(v, 27)
                    End If
                End If
            Next
        End With
        ' With no qualifying end, fixed defaults replace the averages so the square roots below
        ' never see a zero count.
        If HECount > 0 Then
            HEClearance = HEClearance / HECount
            DischargeTC = DischargeTC / HECount
        Else
            HEClearance = 100
            DischargeTC = 8
        End If
        If ClearanceCount > 0 Then
            TCNC1 = TCNC1 / ClearanceCount
            HPs = HPs / ClearanceCount
        Else
            TCNC1 = 100
            HPs = 8
        End If

        ' For example, DischargeTC 2, HEClearance 4 and HEDischargeArea 3 give 2.1303925 * 4 / 2 *
        ' 3 ≈ 12.78. The output below uses the same form with HPs, TCNC1 and HEDisplacement.
        ClearanceStroke2 = 2.1303925 * DischargeTC ^ 2 / Math.Sqrt(HEClearance) * HEDischargeArea
        HorsepowerPerCylinder = 2.1303925 * HPs ^ 2 / Math.Sqrt(TCNC1) * HEDisplacement
        ' This is the largest column-10 value found, and 0 when no end had a non-zero column 20.
        ClearanceStroke1 = LowClearance

    End Sub
End Class
