' Builds one tab-separated row of compressor results for export. Every value is read from the
' shared kernel held in PlotHelpers.Kernel and converted through ucSpeed1 into the units chosen in
' PlotHelpers. A column group is written only when its entry in the checked list lstItems is
' ticked, so the index passed to GetItemChecked fixes both which values appear and where they sit.
' Groups follow a fixed sequence: unit-wide values, per-stage values, per-throw limit ratios,
' per-cylinder head and crank end values, per-stage pressures, a total HP percentage and,
' optionally, automation grid cells. A value that cannot be computed is written as "-999999", so
' it still occupies its column.
Imports eRCM_Kernel
Imports UnitConversion

Partial Public Class ConversionForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the row for the given speed. iRPM is written as-is in the first column, while every
    ''' other value comes from the kernel's current state. Nothing here recomputes, so the row
    ''' reflects whatever the kernel last calculated. The returned string has no trailing tab.
    ''' </summary>
    Private Function BuildExportLine(ByVal iRPM As Integer) As String

        Dim i As Integer
        Dim sRet As String = ""
        Dim sB As String = ""
        Dim temp As Single
        Dim cylHP As Single
        Dim HPvalueHE As Single
        Dim HPvalueCE As Single
        ' Brackets are needed because Throw is a reserved word. This index is reused by several
        ' loops, over stages' cylinders, throws and cylinders in turn.
        Dim [throw] As Integer
        Dim myRCM As eRCM_KernelControl
        Dim AtmPress As Single

        myRCM = PlotHelpers.Kernel
        ' Cached once and used in the final stage loop to turn stage pressures into gauge values.
        AtmPress = myRCM.AtmPress

        ' Each appended field ends with vbTab; the last tab is cut off just before returning.
        If lstItems.GetItemChecked(0) Then sRet = sRet & Format(iRPM) & vbTab 'rpm
        If lstItems.GetItemChecked(1) Then sRet = sRet & Format(myRCM.ACI_CurrentRPM) & vbTab 'pumping speed 
        ' Discharge pressure is read from the last stage and suction pressure from stage 1. Both
        ' are converted from psiG into PlotHelpers.PressureUnit.
        If lstItems.GetItemChecked(2) Then sRet = sRet & Format(ucSpeed1.Convert(myRCM.StageInfo(myRCM.NumberOfStages, 2), UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)) & vbTab 'Discharge pressure
        If lstItems.GetItemChecked(3) Then sRet = sRet & Format(ucSpeed1.Convert(myRCM.StageInfo(1, 1), UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)) & vbTab 'suction pressure
        If lstItems.GetItemChecked(4) Then sRet = sRet & Format(ucSpeed1.Convert(myRCM.ACI_SinglePointUnitBHP, UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit)) & vbTab 'unit BHP
        If lstItems.GetItemChecked(5) Then sRet = sRet & Format(ucSpeed1.Convert(myRCM.ACI_SinglePointUnitFlow, UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit)) & vbTab 'unit flow
        ' The torque value is multiplied by 100 and is not unit-converted, so 0.85 becomes 85.
        If lstItems.GetItemChecked(6) Then sRet = sRet & Format(myRCM.ACI_TorquePoint(myRCM.ACI_SinglePointUnitBHP) * 100) & vbTab 'unit Torque
        If lstItems.GetItemChecked(7) Then sRet = sRet & Format(ucSpeed1.Convert(myRCM.ACI_FrameMaxAllowedBHP, UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit)) & vbTab 'frame HP
        If lstItems.GetItemChecked(8) Then
            'unit errors
            If chkErrorNumbers.Checked Then
                ' sB is still empty at this point, so the raw error value gets no prefix.
                sRet = sRet & sB & Format(myRCM.ACI_ErrorsFound) & vbTab
            Else
                ' Otherwise the readable error text is prefixed with "Over Load, " when unit BHP
                ' exceeds the frame's allowed BHP, e.g. 1050 against 1000.
                If myRCM.ACI_SinglePointUnitBHP > myRCM.ACI_FrameMaxAllowedBHP Then
                    sB = "Over Load, "
                Else
                    sB = ""
                End If
                sRet = sRet & sB & myRCM.ShortEnglishErrors(myRCM.ACI_ErrorsFound) & vbTab
            End If
        End If
        ' Items 9 to 16 repeat for each stage in turn. With two stages and items 9 and 10 ticked,
        ' the order is SCT1, SDT1, SCT2, SDT2.
        For i = 1 To myRCM.NumberOfStages
            If lstItems.GetItemChecked(9) Then
                temp = ucSpeed1.Convert(myRCM.StageInfo(i, 3), UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel) 'SCT
                sRet = sRet & temp & vbTab
            End If
            If lstItems.GetItemChecked(10) Then
                ' Subtracting 459.67 turns an absolute Rankine value into deg F before conversion.
                temp = ucSpeed1.Convert(myRCM.StageInfo(i, 23) - 459.67, UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel) 'SDT
                sRet = sRet & temp & vbTab
            End If

            ' Items 11 to 13 and 16 are written straight from StageInfo with no unit conversion.
            If lstItems.GetItemChecked(11) Then
                temp = (myRCM.StageInfo(i, 5))
                sRet = sRet & temp & vbTab 'stage ratio
            End If
            If lstItems.GetItemChecked(12) Then
                temp = myRCM.StageInfo(i, 6)
                sRet = sRet & temp & vbTab 'ec
            End If
            If lstItems.GetItemChecked(13) Then
                temp = myRCM.StageInfo(i, 8)
                sRet = sRet & temp & vbTab 'stage flow
            End If

            'cylinder HP

            cylHP = 0
            ' Sums indicated HP for the current stage over every cylinder whose ACI_CylinderStage
            ' equals i. cylHP is reset to 0 just above, so one stage's total does not carry into
            ' the next.
            For [throw] = 1 To myRCM.NumberOfCylinders
                If myRCM.ACI_CylinderStage([throw]) = i Then
                    ' For OEMID 26 or 7 the kernel's per-cylinder BHP is used directly. Other OEMs
                    ' build it from three head-plus-crank components, weighted by stage factors
                    ' 119, 125 and 124; only the first two are also scaled by
                    ' ACI_FrameHPAdjustment.
                    If myRCM.OEMID = 26 Or myRCM.OEMID = 7 Then
                        cylHP = cylHP + myRCM.ACI_BHPPerCylinder([throw])
                    Else
                        cylHP = cylHP + (myRCM.ACI_FrameHPAdjustment * (myRCM.HECylinderInfo([throw], 130) + myRCM.CECylinderInfo([throw], 130)) * myRCM.StageInfo(myRCM.ACI_CylinderStage([throw]), 119))
                        cylHP = cylHP + (myRCM.ACI_FrameHPAdjustment * (myRCM.HECylinderInfo([throw], 132) + myRCM.CECylinderInfo([throw], 132)) * myRCM.StageInfo(myRCM.ACI_CylinderStage([throw]), 125))
                        cylHP = cylHP + ((myRCM.HECylinderInfo([throw], 131) + myRCM.CECylinderInfo([throw], 131)) * myRCM.StageInfo(myRCM.ACI_CylinderStage([throw]), 124))
                    End If
                End If
            Next

            ' Converted once on the stage total. It is computed even when item 14 is unticked, and
            ' cylHP then serves as scratch for items 15 and 16.
            cylHP = ucSpeed1.Convert(cylHP, UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit)
            If lstItems.GetItemChecked(14) Then
                sRet = sRet & cylHP & vbTab 'Ind HP / stage
            End If

            If lstItems.GetItemChecked(15) Then
                ' Overwrites cylHP with the converted stage flow; the stage HP has already been
                ' written by this point.
                cylHP = ucSpeed1.Convert(myRCM.ACI_FlowPerStage(i), UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit)
                sRet = sRet & cylHP & vbTab 'stage flow / stage
            End If

            If lstItems.GetItemChecked(16) Then
                cylHP = myRCM.StageInfo(i, 7)
                sRet = sRet & cylHP & vbTab 's/u temp ct
            End If
        Next
        'Cylinder specific results
        Dim throwIsEmpty As Boolean
        ' Each ticked item from 17 to 20 writes exactly two fields per throw in every branch, so
        ' blank throws and throws failing the checks keep the same column count.
        For [throw] = 1 To myRCM.NumberOfThrows

            throwIsEmpty = myRCM.ACI_ThrowLeftBlank([throw])

            ' For a throw reported blank by ACI_ThrowLeftBlank, all of its ticked limit columns
            ' get the -999999 placeholder.
            If throwIsEmpty = True Then

                If lstItems.GetItemChecked(17) Then 'HP limit
                    sRet = sRet & "-999999" & vbTab 'cylinder % of HP limit
                    sRet = sRet & "-999999" & vbTab 'cylinder % of Load limit
                End If

                If lstItems.GetItemChecked(18) Then 'cyclic PR limit
                    sRet = sRet & "-999999" & vbTab 'cyclic load
                    sRet = sRet & "-999999" & vbTab 'cyclic HP
                End If

                If lstItems.GetItemChecked(19) Then 'cylinder temperature limit 
                    sRet = sRet & "-999999" & vbTab 'cylinder % of temperature limit
                    sRet = sRet & "-999999" & vbTab 'cylinder % of loading limit
                End If

                If lstItems.GetItemChecked(20) Then 'cyclic temperature limit
                    sRet = sRet & "-999999" & vbTab 'cyclic temperature
                    sRet = sRet & "-999999" & vbTab 'cyclic load
                End If

            Else

                If lstItems.GetItemChecked(17) Then 'HP limit
                    If myRCM.ThrowInfo([throw], 11) > 0 And myRCM.ThrowInfo([throw], 12) Then
                        ' A "%" format multiplies by 100, so a ratio of 0.823 is written as
                        ' "82.3000%".
                        sRet = sRet & Format(myRCM.ThrowInfo([throw], 24) / myRCM.ThrowInfo([throw], 11), "##0.0000%") & vbTab 'cylinder % of HP limit
                        sRet = sRet & Format(myRCM.ThrowInfo([throw], 27) / myRCM.ThrowInfo([throw], 12), "##0.0000%") & vbTab 'cylinder % of Load limit
                    Else
                        sRet = sRet & "-999999" & vbTab 'cylinder % of HP limit
                        sRet = sRet & "-999999" & vbTab 'cylinder % of Load limit
                    End If
                End If

                If lstItems.GetItemChecked(18) Then 'cyclic PR limit
                    If myRCM.ThrowInfo([throw], 22) > 1 And myRCM.ThrowInfo([throw], 11) And myRCM.ThrowInfo([throw], 12) <> 0 Then
                        ' When ACI_IgnoreInternalGasRodLoadErrors is 1, the cyclic columns reuse
                        ' the item 17 ratios (columns 24 and 27), with both divisors required to
                        ' be positive. Otherwise columns 29 and 30 are used.
                        If myRCM.ACI_IgnoreInternalGasRodLoadErrors = 1 Then
                            If myRCM.ThrowInfo([throw], 11) > 0 And myRCM.ThrowInfo([throw], 12) > 0 Then
                                sRet = sRet & Format(myRCM.ThrowInfo([throw], 24) / myRCM.ThrowInfo([throw], 11), "##0.0000%") & vbTab
                                sRet = sRet & Format(myRCM.ThrowInfo([throw], 27) / myRCM.ThrowInfo([throw], 12), "##0.0000%") & vbTab
                            Else
                                sRet = sRet & "-999999" & vbTab
                                sRet = sRet & "-999999" & vbTab
                            End If
                        Else
                            sRet = sRet & Format(myRCM.ThrowInfo([throw], 29) / myRCM.ThrowInfo([throw], 11), "##0.0000%") & vbTab 'cyclic load
                            sRet = sRet & Format(myRCM.ThrowInfo([throw], 30) / myRCM.ThrowInfo([throw], 12), "##0.0000%") & vbTab 'cyclic HP
                        End If
                    Else
                        sRet = sRet & "-999999" & vbTab 'cyclic load
                        sRet = sRet & "-999999" & vbTab 'cyclic HP
                    End If
                End If

                If lstItems.GetItemChecked(19) Then 'cylinder temperature limit 
                    ' Items 19 and 20 share this guard: column 23 above 1 and both divisors,
                    ' columns 15 and 16, positive. Item 20 then writes columns 108 and 109
                    ' unscaled.
                    If myRCM.ThrowInfo([throw], 23) > 1 And myRCM.ThrowInfo([throw], 15) > 0 And myRCM.ThrowInfo([throw], 16) > 0 Then
                        sRet = sRet & Format(myRCM.ThrowInfo([throw], 25) / myRCM.ThrowInfo([throw], 15), "##0.0000%") & vbTab 'cylinder % of temperature limit
                        sRet = sRet & Format(myRCM.ThrowInfo([throw], 26) / myRCM.ThrowInfo([throw], 16), "##0.0000%") & vbTab 'cylinder % of loading limit
                    Else
                        sRet = sRet & "-999999" & vbTab 'cylinder % of temperature limit
                        sRet = sRet & "-999999" & vbTab 'cylinder % of loading limit
                    End If
                End If

                If lstItems.GetItemChecked(20) Then 'cyclic temperature limit
                    If myRCM.ThrowInfo([throw], 23) > 1 And myRCM.ThrowInfo([throw], 15) > 0 And myRCM.ThrowInfo([throw], 16) > 0 Then
                        sRet = sRet & myRCM.ThrowInfo([throw], 108) & vbTab 'cyclic temperature
                        sRet = sRet & myRCM.ThrowInfo([throw], 109) & vbTab 'cyclic load
                    Else
                        sRet = sRet & "-999999" & vbTab 'cyclic temperature
                        sRet = sRet & "-999999" & vbTab 'cyclic load
                    End If
                End If

            End If

        Next

        ' Each ticked item from 21 to 34 writes a head end field, then a crank end field, for
        ' every cylinder.
        For [throw] = 1 To myRCM.NumberOfCylinders
            If lstItems.GetItemChecked(21) Then 'measured pressure
                'head end
                temp = ucSpeed1.Convert(myRCM.HECylinderInfo([throw], 1), UnitTypeEnum.TypePressure, "psig", PlotHelpers.PressureUnit)
                sRet = sRet & temp & vbTab
                'crank end
                temp = ucSpeed1.Convert(myRCM.CECylinderInfo([throw], 1), UnitTypeEnum.TypePressure, "psig", PlotHelpers.PressureUnit)
                sRet = sRet & temp & vbTab
            End If

            If lstItems.GetItemChecked(22) Then 'min
                'head end
                temp = ucSpeed1.Convert(myRCM.HECylinderInfo([throw], 2), UnitTypeEnum.TypePressure, "psig", PlotHelpers.PressureUnit)
                sRet = sRet & temp & vbTab
                'crank end
                temp = ucSpeed1.Convert(myRCM.CECylinderInfo([throw], 2), UnitTypeEnum.TypePressure, "psig", PlotHelpers.PressureUnit)
                sRet = sRet & temp & vbTab
            End If

            If lstItems.GetItemChecked(23) Then 'measured temp
                'head end
                temp = ucSpeed1.Convert(myRCM.HECylinderInfo([throw], 3), UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel)
                sRet = sRet & temp & vbTab
                'crank end
                temp = ucSpeed1.Convert(myRCM.CECylinderInfo([throw], 3), UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel)
                sRet = sRet & temp & vbTab
            End If
            ' For items 24 to 29 and 34, a zero in an end's column 20 turns that end's field into
            ' -999999. Items 21 to 23 and 30 to 33 are written without this check.
            If lstItems.GetItemChecked(24) Then 'min
                'head end
                If myRCM.HECylinderInfo([throw], 20) <> 0 Then
                    temp = ucSpeed1.Convert(myRCM.HECylinderInfo([throw], 4), UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel)
                    sRet = sRet & temp & vbTab
                Else
                    sRet = sRet & "-999999" & vbTab
                End If
                'crank end
                If myRCM.CECylinderInfo([throw], 20) <> 0 Then
                    temp = ucSpeed1.Convert(myRCM.CECylinderInfo([throw], 4), UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel)
                    sRet = sRet & temp & vbTab
                Else
                    sRet = sRet & "-999999" & vbTab
                End If
            End If

            If lstItems.GetItemChecked(25) Then 'Delivery temperature

                'head end
                If Not myRCM.HECylinderInfo([throw], 20) = 0 Then
                    sRet = sRet & myRCM.HECylinderInfo([throw], 5) & vbTab

                Else
                    sRet = sRet & "-999999" & vbTab

                End If
                'crank end
                If Not myRCM.CECylinderInfo([throw], 20) = 0 Then
                    sRet = sRet & myRCM.CECylinderInfo([throw], 5) & vbTab

                Else
                    sRet = sRet & "-999999" & vbTab

                End If
            End If

            If lstItems.GetItemChecked(26) Then 'Suction temperature
                'head end
                If Not myRCM.HECylinderInfo([throw], 20) = 0 Then
                    sRet = sRet & myRCM.HECylinderInfo([throw], 6) & vbTab

                Else
                    sRet = sRet & "-999999" & vbTab

                End If
                'crank end
                If Not myRCM.CECylinderInfo([throw], 20) = 0 Then
                    sRet = sRet & myRCM.CECylinderInfo([throw], 6) & vbTab

                Else
                    sRet = sRet & "-999999" & vbTab

                End If

            End If
            If lstItems.GetItemChecked(27) Then 'Percent Vol Eff
                'head end
                If Not myRCM.HECylinderInfo([throw], 20) = 0 Then
                    ' Column 136 minus column 22, times 100. For example, (0.90 - 0.02) * 100
                    ' gives 88.
                    sRet = sRet & (myRCM.HECylinderInfo([throw], 136) - myRCM.HECylinderInfo([throw], 22)) * 100 & vbTab

                Else
                    sRet = sRet & "-999999" & vbTab

                End If
                'crank end
                If Not myRCM.CECylinderInfo([throw], 20) = 0 Then
                    sRet = sRet & (myRCM.CECylinderInfo([throw], 136) - myRCM.CECylinderInfo([throw], 22)) * 100 & vbTab
                Else
                    sRet = sRet & "-999999" & vbTab
                End If

            End If

            If lstItems.GetItemChecked(28) Then 'Percent COMP Eff
                Dim stgRV As Single

                ' The exponent is taken from the cylinder's stage (column 118) and is shared by
                ' both ends.
                stgRV = myRCM.StageInfo(myRCM.ACI_CylinderStage([throw]), 118)

                'head end
                If Not myRCM.HECylinderInfo([throw], 20) = 0 Then
                    ' Column 135 minus column 22 divided by (column 145 raised to stgRV, times
                    ' column 146), then times 100. For example, 0.95 - 0.05 / (2^0.5 * 1) is about
                    ' 0.9146, written as about 91.46.
                    sRet = sRet & (myRCM.HECylinderInfo([throw], 135) - (myRCM.HECylinderInfo([throw], 22) / ((System.Math.Pow(myRCM.HECylinderInfo([throw], 145), stgRV)) * myRCM.HECylinderInfo([throw], 146)))) * 100 & vbTab

                Else
                    sRet = sRet & "-999999" & vbTab

                End If
                'crank end 
                If Not myRCM.CECylinderInfo([throw], 20) = 0 Then
                    sRet = sRet & (myRCM.CECylinderInfo([throw], 135) - (myRCM.CECylinderInfo([throw], 22) / ((System.Math.Pow(myRCM.CECylinderInfo([throw], 145), stgRV)) * myRCM.CECylinderInfo([throw], 146)))) * 100 & vbTab
                Else
                    sRet = sRet & "-999999" & vbTab
                End If

            End If

            If lstItems.GetItemChecked(29) Then 'Peak Under Atm HE 
                If Not myRCM.HECylinderInfo([throw], 20) = 0 Then
                    sRet = sRet & myRCM.HECylinderInfo([throw], 10) & vbTab
                Else
                    sRet = sRet & "-999999" & vbTab
                End If

                If Not myRCM.CECylinderInfo([throw], 20) = 0 Then
                    sRet = sRet & myRCM.CECylinderInfo([throw], 10) & vbTab
                Else
                    sRet = sRet & "-999999" & vbTab
                End If

            End If

            ' cylHP now holds a multiplier: stage factor 119 times ACI_FrameHPAdjustment. It is
            ' applied to columns 130 and 132 for items 30 and 31 and in the end totals below.
            cylHP = myRCM.StageInfo(myRCM.ACI_CylinderStage([throw]), 119) * myRCM.ACI_FrameHPAdjustment
            If lstItems.GetItemChecked(30) Then 'HP
                'head end
                temp = myRCM.HECylinderInfo([throw], 130) * cylHP
                temp = ucSpeed1.Convert(temp, UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit)
                sRet = sRet & temp & vbTab
                'crank end
                temp = myRCM.CECylinderInfo([throw], 130) * cylHP
                temp = ucSpeed1.Convert(temp, UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit)
                sRet = sRet & temp & vbTab
            End If

            If lstItems.GetItemChecked(31) Then 'gas rod load

                'head end
                temp = myRCM.HECylinderInfo([throw], 132) * cylHP
                temp = ucSpeed1.Convert(temp, UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit)
                sRet = sRet & temp & vbTab
                'crank end
                temp = myRCM.CECylinderInfo([throw], 132) * cylHP
                temp = ucSpeed1.Convert(temp, UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit)
                sRet = sRet & temp & vbTab
            End If


            ' The end totals are built whether or not items 30 to 33 are ticked, so item 33 gives
            ' full totals on its own.
            HPvalueHE = (myRCM.HECylinderInfo([throw], 130) + myRCM.HECylinderInfo([throw], 132)) * cylHP
            HPvalueCE = (myRCM.CECylinderInfo([throw], 130) + myRCM.CECylinderInfo([throw], 132)) * cylHP

            ' The multiplier for column 131 is stage factor 119 without the frame adjustment. For
            ' example, a factor of 2 and an adjustment of 0.98 give 1.96 above but 2 here.
            cylHP = myRCM.StageInfo(myRCM.ACI_CylinderStage([throw]), 119)


            If lstItems.GetItemChecked(32) Then
                'add cylinder rod load HP
                temp = myRCM.HECylinderInfo([throw], 131) * cylHP
                temp = ucSpeed1.Convert(temp, UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit)
                sRet = sRet & temp & vbTab
                temp = myRCM.CECylinderInfo([throw], 131) * cylHP
                temp = ucSpeed1.Convert(temp, UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit)
                sRet = sRet & temp & vbTab
            End If

            ' Adds the column 131 part, completing the end totals written by item 33.
            HPvalueHE = HPvalueHE + (myRCM.HECylinderInfo([throw], 131) * cylHP)
            HPvalueCE = HPvalueCE + (myRCM.CECylinderInfo([throw], 131) * cylHP)

            If lstItems.GetItemChecked(33) Then
                'add cylinder total HP 
                temp = ucSpeed1.Convert(HPvalueHE, UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit)
                sRet = sRet & temp & vbTab
                temp = ucSpeed1.Convert(HPvalueCE, UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit)
                sRet = sRet & temp & vbTab

            End If

            ' cylHP is reused as a flow multiplier: current RPM times ACI_CylindersNonLunbeFactor
            ' times ACI_FrameFlowAdjustment times stage factor 120. It is applied to column 134
            ' for item 34.
            cylHP = myRCM.ACI_CurrentRPM * myRCM.ACI_CylindersNonLunbeFactor([throw]) * myRCM.ACI_FrameFlowAdjustment * myRCM.StageInfo(myRCM.ACI_CylinderStage([throw]), 120)

            If lstItems.GetItemChecked(34) Then
                If Not (myRCM.HECylinderInfo([throw], 20) = 0) Then
                    temp = myRCM.HECylinderInfo([throw], 134) * cylHP
                    temp = ucSpeed1.Convert(temp, UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit)
                    sRet = sRet & temp & vbTab
                Else
                    sRet = sRet & "-999999" & vbTab
                End If
                If Not (myRCM.CECylinderInfo([throw], 20) = 0) Then
                    temp = myRCM.CECylinderInfo([throw], 134) * cylHP
                    temp = ucSpeed1.Convert(temp, UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit)
                    sRet = sRet & temp & vbTab
                Else
                    sRet = sRet & "-999999" & vbTab
                End If
            End If

        Next 'throw

        ' This second stage loop comes after all cylinder columns. Subtracting AtmPress gives
        ' gauge values before converting from psig; for example, 114.7 with AtmPress 14.7 gives
        ' 100.
        For i = 1 To myRCM.NumberOfStages
            If lstItems.GetItemChecked(35) Then
                temp = (myRCM.StageInfo(i, 127) - AtmPress)
                temp = ucSpeed1.Convert(temp, UnitTypeEnum.TypePressure, "psig", PlotHelpers.PressureUnit)
                sRet = sRet & temp & vbTab 'Discharge pressure
            End If
            If lstItems.GetItemChecked(36) Then
                temp = (myRCM.StageInfo(i, 26) - AtmPress)
                temp = ucSpeed1.Convert(temp, UnitTypeEnum.TypePressure, "psig", PlotHelpers.PressureUnit)
                sRet = sRet & temp & vbTab 'suction pressure
            End If
            If lstItems.GetItemChecked(37) Then
                temp = (myRCM.StageInfo(i, 22) - AtmPress)
                temp = ucSpeed1.Convert(temp, UnitTypeEnum.TypePressure, "psig", PlotHelpers.PressureUnit)
                sRet = sRet & temp & vbTab 'Disc Plen
            End If
            If lstItems.GetItemChecked(38) Then
                temp = (myRCM.StageInfo(i, 128) - AtmPress)
                temp = ucSpeed1.Convert(temp, UnitTypeEnum.TypePressure, "psig", PlotHelpers.PressureUnit)
                sRet = sRet & temp & vbTab 'sUCT
            End If
        Next
        Dim pctOfHP As Single
        ' Sums cylinder HP over all cylinders and divides by unit BHP, giving a single percentage
        ' field; 300 plus 200 against 1000 gives "50.00%". Only OEMID 26 uses per-cylinder BHP
        ' here, while the stage sum above also does so for OEMID 7.
        If lstItems.GetItemChecked(39) Then

            pctOfHP = 0
            cylHP = 0
            For [throw] = 1 To myRCM.NumberOfCylinders
                If myRCM.OEMID = 26 Then
                    cylHP = myRCM.ACI_BHPPerCylinder([throw])
                Else
                    cylHP = myRCM.ACI_FrameHPAdjustment * (myRCM.HECylinderInfo([throw], 130) + myRCM.CECylinderInfo([throw], 130)) * myRCM.StageInfo(myRCM.ACI_CylinderStage([throw]), 119)
                    ' A head end column 21 of exactly 1 selects ACI_FrameMechEff as the
                    ' multiplier; any other value is used as the multiplier itself.
                    If myRCM.HECylinderInfo([throw], 21) = 1 Then
                        cylHP = cylHP * myRCM.ACI_FrameMechEff

                    Else
                        cylHP = cylHP * myRCM.HECylinderInfo([throw], 21)
                    End If

                End If
                pctOfHP = pctOfHP + cylHP
            Next
            pctOfHP = pctOfHP / myRCM.ACI_SinglePointUnitBHP

            sRet = sRet & (Format(pctOfHP, "##0.00%") & vbTab) 'pct of total hp
        End If
        'automation stuff
        If chkAutomationItems.Checked Then


            ' Cells are read from the automation panel's Grid1 at the moment of export. Cells
            ' (1,0), (1,2) and (1,7) are trimmed, and "-1" is rewritten to the -999999
            ' placeholder. Cells (1,3) to (1,6) are copied unchanged.
            sB = Trim(PlotHelpers.AutomationPanel.Grid1(1, 0).Value)
            If sB = "-1" Then sB = "-999999"

            sRet = sRet & sB & vbTab

            sB = Trim(PlotHelpers.AutomationPanel.Grid1(1, 2).Value)
            If sB = "-1" Then sB = "-999999"

            sRet = sRet & sB & vbTab 'npsh req

            sRet = sRet & PlotHelpers.AutomationPanel.Grid1(1, 3).Value & vbTab 'deltap
            sRet = sRet & PlotHelpers.AutomationPanel.Grid1(1, 4).Value & vbTab
            sRet = sRet & PlotHelpers.AutomationPanel.Grid1(1, 5).Value & vbTab
            sRet = sRet & PlotHelpers.AutomationPanel.Grid1(1, 6).Value & vbTab

            sB = Trim(PlotHelpers.AutomationPanel.Grid1(1, 7).Value)
            If sB = "-1" Then sB = "-999999"

            sRet = sRet & sB & vbTab


        End If

        'clean up tail
        myRCM = Nothing
        ' Trim removes spaces only, leaving the trailing tab for the next step to cut off. If no
        ' item is ticked and automation is off, sRet is empty and Strings.Left receives a length
        ' of -1, which throws an ArgumentException.
        sRet = Trim(sRet)
        'trim tailing tab
        BuildExportLine = Strings.Left(sRet, Len(sRet) - 1)

    End Function
End Class
