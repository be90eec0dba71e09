' Fills the results tabs of the form from the calculation results held by PlotHelpers.Kernel: a
' stage grid, a throw grid, a cylinder grid with an HE row and a CE row per cylinder, and row 7 of
' the performance error grid. RefreshResults walks stages, then throws, then cylinders. It colors
' cells against limits and appends entries such as "Stg 2," or "T3," to the form's error-text
' fields, which it clears at the start of each run. Once the grids are filled it runs the error
' highlighting, curve, status bar, automation and viewer refreshes, then sets per-stage tooltips.
' The two shared functions compute stage isentropic gas hp and unit isentropic efficiency from the
' same kernel arrays, feeding the stage efficiency row and the Isentropic Eff. field. Kernel OEM
' ids 26 and 7 take a separate power path throughout.
Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Rebuilds the stage, throw and cylinder grids and the error list from PlotHelpers.Kernel.
    ''' suppressViewerRefresh skips only the final RefreshViewer call;
    ''' PlotHelpers.AutomationPanel.RefreshViewer still runs while the automation panel is open.
    ''' </summary>
    Public Sub RefreshResults(Optional ByVal suppressViewerRefresh As Boolean = False)


        'populats the cylinder, performance, stage, and throw tabs with the proforma information
        Dim factor As Single
        Dim i As Integer
        Dim cyl As Integer
        Dim value3 As Single
        Dim atmPress As Single
        ' value, value2, value3 and factor are scratch values reused with a different meaning in
        ' each section (stage limits, power sums, load ratios, reversal values), so every section
        ' sets them before it reads them.
        Dim value As Single
        Dim cellCol As Integer
        Dim stage As Integer
        Dim value2 As Single
        Dim decimals As String
        Dim unitText As String

        Dim col As Integer
        Dim row As Integer
        ' stageHp is reused three times: first as the stage brake power, then as the gas-to-brake
        ' efficiency ratio, then as the liquid dropout fraction.
        Dim stageHp As Single
        ' throwHp is indexed by ACI_CylindersThrowNum, so throw numbers 0 to 12 fit; the cylinder
        ' loop adds each end's outgoing power to its throw's slot, so a throw carrying two ends
        ' sums both.
        Dim throwHp(12) As Single
        Dim cylHp As Single
        Dim stageGasHp As Single

        Dim lbl As Label

        ' With a blank or whitespace-only file name the whole refresh is skipped, leaving every
        ' grid, label and error field as the previous refresh left it.
        If PlotHelpers.CurrentFileName.Trim <> "" Then


            gridPerfErrors.Cursor = Me.Cursor

            'clearing out prior results
            For i = 0 To (gridPerfErrors.RowCount - 1)
                ' Resets colors and text in both columns of every error row, so a warning raised
                ' by an earlier refresh, such as the row 7 load message, does not linger when the
                ' new results no longer trigger it.
                gridPerfErrors(0, i).Style.BackColor = gridPerfErrors.DefaultCellStyle.BackColor
                gridPerfErrors(0, i).Style.ForeColor = gridPerfErrors.DefaultCellStyle.ForeColor
                gridPerfErrors(1, i).Style.BackColor = gridPerfErrors.DefaultCellStyle.BackColor
                gridPerfErrors(1, i).Style.ForeColor = gridPerfErrors.DefaultCellStyle.ForeColor
                gridPerfErrors(1, i).Value = ""

            Next

            ' The error-text fields are rebuilt from scratch on every refresh; each section below
            ' appends comma-terminated entries, so a run can leave text such as "Stg 1,Stg 3," or
            ' "Cyl 2 HE,".
            _cylPressureErrors = ""
            _cylTempErrors = ""
            _cylVolEffErrors = ""
            _stageRatioHighErrors = ""
            _stageRatioLowErrors = ""
            _throwOverloadErrors = ""
            _throwReversalErrors = ""
            _miscErrors = ""

            'stage results

            'pressure outside the unit in psig
            atmPress = PlotHelpers.Kernel.AtmPress

            ' Stage i fills grid column i; column 0 is not written here.
            For i = 1 To PlotHelpers.Kernel.NumberOfStages
                ' stageGasHp must restart at zero for each stage because the OEM 26/7 branch below
                ' assigns it from a running sum.
                stageGasHp = 0

                col = i
                ' Convert is told the source unit is psiG for rows 0 and 1 and deg F for row 2;
                ' only the display unit follows the PlotHelpers unit settings.
                gridStages(col, 0).Value = Format(ucOptCond0.Convert(PlotHelpers.Kernel.StageInfo(i, 1), UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "###0.00")
                gridStages(col, 1).Value = Format(ucOptCond0.Convert(PlotHelpers.Kernel.StageInfo(i, 2), UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "####0.00")
                gridStages(col, 2).Value = Format(ucOptCond0.Convert(PlotHelpers.Kernel.StageInfo(i, 3), UnitConversion.UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel), "##0.00")

                ' Subtracting 459.67 turns a Rankine value into deg F before both the 300 deg F
                ' check and the conversion; e.g. 760 R gives 300.33 deg F, which is above 300 and
                ' shows magenta.
                value = PlotHelpers.Kernel.StageInfo(i, 142) - 459.67
                row = 3
                If value > 300 Then
                    gridStages(col, row).Style.ForeColor = Color.Magenta
                Else
                    gridStages(col, row).Style.ForeColor = Color.Black
                End If
                gridStages(col, row).Value = Format(ucOptCond0.Convert(value, UnitConversion.UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel), "##0.0")

                row = 4
                ' Rows 4 and 5 share the 0.78 lower bound; 0.7799 shows magenta while exactly 0.78
                ' stays black.
                If PlotHelpers.Kernel.StageInfo(i, 5) < 0.78 Then
                    gridStages(col, row).Style.ForeColor = Color.Magenta
                Else
                    gridStages(col, row).Style.ForeColor = Color.Black
                End If
                gridStages(col, row).Value = Format(PlotHelpers.Kernel.StageInfo(i, 5), "0.0000")

                row = 5
                If PlotHelpers.Kernel.StageInfo(i, 6) < 0.78 Then
                    gridStages(col, row).Style.ForeColor = Color.Magenta
                Else
                    gridStages(col, row).Style.ForeColor = Color.Black
                End If
                gridStages(col, row).Value = Format(PlotHelpers.Kernel.StageInfo(i, 6), "0.0000")

                'find the actual k to show on the screen
                Select Case PlotHelpers.Kernel.OEMID()
                    Case 1 'cooper
                        ' value holds the upper ratio limit only until the ratio check below: 5.5
                        ' for OEM id 1 and 3.5 for every other id.
                        value = 5.5
                    Case Else
                        value = 3.5
                End Select
                ' Row 6 is filled only when the kernel uses a dynamic K for this stage; otherwise
                ' it is blanked so a value from an earlier refresh cannot remain.
                If PlotHelpers.Kernel.ACI_StageDataUseDynamicGasK(i) Then
                    gridStages(col, 6).Value = Format(PlotHelpers.Kernel.StageInfo(i, 7), "0.0000")
                Else
                    gridStages(col, 6).Value = ""
                End If

                row = 7
                ' The ratio is flagged when it is above the OEM limit or below 1.2, and each side
                ' goes to its own error field; e.g. with the 3.5 limit a ratio of 4.0 adds "Stg
                ' 1," to the high list and 1.1 adds it to the low list.
                If PlotHelpers.Kernel.StageInfo(i, 8) > value Or PlotHelpers.Kernel.StageInfo(i, 8) < 1.2 Then
                    gridStages(col, row).Style.ForeColor = Color.Magenta
                    If PlotHelpers.Kernel.StageInfo(i, 8) > value Then _stageRatioHighErrors = _stageRatioHighErrors + "Stg " & i & ","
                    If PlotHelpers.Kernel.StageInfo(i, 8) < 1.2 Then _stageRatioLowErrors = _stageRatioLowErrors + "Stg " & i & ","
                Else
                    gridStages(col, row).Style.ForeColor = Color.Black
                End If
                gridStages(col, 7).Value = Format(PlotHelpers.Kernel.StageInfo(i, 8), "#0.0000")

                ' AtmPress is subtracted from both kernel values before Convert treats them as
                ' psiG.
                gridStages(col, 8).Value = Format(ucOptCond0.Convert(PlotHelpers.Kernel.StageInfo(i, 26) - atmPress, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "###0.00")
                gridStages(col, 9).Value = Format(ucOptCond0.Convert(PlotHelpers.Kernel.StageInfo(i, 22) - atmPress, UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "###0.00")

                ' The three sums restart per stage and are filled only from cylinders whose
                ' ACI_CylinderStage equals this stage.
                value = 0
                value2 = 0
                value3 = 0

                For cyl = 1 To PlotHelpers.Kernel.NumberOfCylinders
                    If PlotHelpers.Kernel.ACI_CylinderStage(cyl) = i Then
                        ' For OEM ids 26 and 7 the kernel's per-cylinder BHP is divided by the
                        ' frame HP adjustment and halved, value mirrors value2 and value3 stays
                        ' zero, so stageHp below becomes the stage's total BHP; e.g. two cylinders
                        ' of 200 hp with adjustment 1 give value2 = 200 and stageHp = 1 × (200 +
                        ' 200) = 400.
                        If (PlotHelpers.Kernel.OEMID() = 26 Or PlotHelpers.Kernel.OEMID() = 7) Then
                            value2 = value2 + PlotHelpers.Kernel.ACI_BHPPerCylinder(cyl) / PlotHelpers.Kernel.ACI_FrameHPAdjustment / 2 'vendor information provides total bhp for both ends and we are wanting it for 1 as that is what showsin the cylinder tab
                            value3 = 0
                            value = value2
                            stageGasHp = value2

                        Else
                            ' Other OEMs sum both ends of three per-end terms, each scaled by its
                            ' own stage factor: value takes the 130 terms with factor 119, value2
                            ' the 132 terms with 125, value3 the 131 terms with 124; cylHp is the
                            ' current cylinder's share of value.
                            cylHp = (PlotHelpers.Kernel.HECylinderInfo(cyl, 130) + PlotHelpers.Kernel.CECylinderInfo(cyl, 130)) * PlotHelpers.Kernel.StageInfo(PlotHelpers.Kernel.ACI_CylinderStage(cyl), 119)
                            value = value + cylHp
                            value2 = value2 + (PlotHelpers.Kernel.HECylinderInfo(cyl, 132) + PlotHelpers.Kernel.CECylinderInfo(cyl, 132)) * PlotHelpers.Kernel.StageInfo(PlotHelpers.Kernel.ACI_CylinderStage(cyl), 125)
                            value3 = value3 + (PlotHelpers.Kernel.HECylinderInfo(cyl, 131) + PlotHelpers.Kernel.CECylinderInfo(cyl, 131)) * PlotHelpers.Kernel.StageInfo(PlotHelpers.Kernel.ACI_CylinderStage(cyl), 124)
                        End If
                    End If
                Next

                ' The frame HP adjustment scales value and value2 but not value3; e.g. adjustment
                ' 1.05, value 400, value2 20 and value3 10 give 1.05 × 420 + 10 = 451 hp. The
                ' cylinder grid's columns 12, 13 and 15 split power the same way.
                stageHp = PlotHelpers.Kernel.ACI_FrameHPAdjustment * (value + value2) + value3
                ' For OEM ids 26 and 7 gas hp is the halved BHP sum times the adjustment, which
                ' works out to exactly half of stageHp, and the efficiency row shows n/a for them;
                ' other OEMs take StageIsentropicHp, which applies mechanical efficiencies.
                If PlotHelpers.Kernel.OEMID() = 26 Or PlotHelpers.Kernel.OEMID() = 7 Then stageGasHp = stageGasHp * PlotHelpers.Kernel.ACI_FrameHPAdjustment Else stageGasHp = StageIsentropicHp(i)
                ' The brake power is written here, before stageHp is overwritten with the
                ' efficiency ratio, into the row indexed by ColumnPadding.
                gridStages(col, ColumnPadding).Value = Format(ucOptCond0.Convert(stageHp, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "####0.00")

                'stage efficiencies
                If stageHp > 0 Then stageHp = stageGasHp / stageHp Else stageHp = 0
                'don't show this intermediate isentropic efficiency for infolink applications
                If PlotHelpers.Kernel.OEMID() = 26 Or PlotHelpers.Kernel.OEMID() = 7 Then
                    gridStages(col, 13).Value = "n/a"
                Else
                    ' stageHp now holds gas hp over brake hp; a zero brake power was turned into 0
                    ' above, so the row reads 0.00% rather than failing.
                    gridStages(col, 13).Value = Format(stageHp, "##0.00%")
                End If

                ' The flow row is shown only when the stage ratio is above 1, so a stage with no
                ' pressure rise reads n/a.
                value = PlotHelpers.Kernel.ACI_FlowPerStage(i)

                If PlotHelpers.Kernel.StageInfo(i, 8) > 1 Then
                    gridStages(col, 11).Value = Format(ucFlow.Convert(value, UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit), "###0.00")
                Else
                    gridStages(col, 11).Value = "n/a"
                End If

                'drop out - liquids formation
                With PlotHelpers.Kernel
                    ' Liquid dropout is computed only when GetGasInfo(0) returns 7; any other
                    ' setting shows N/A in row 12.
                    If PlotHelpers.Kernel.GetGasInfo(0) = 7 Then
                        ' A new converter per stage carries the plot's base temperature and
                        ' pressure, and Z, mole weight and specific gravity are set before each
                        ' Convert call so that each flow is converted with the gas properties of
                        ' the stage it belongs to.
                        Dim converter As New UnitConversion.UnitConvert
                        converter.BaseTemperatureR = PlotHelpers.BaseTemperatureR
                        converter.BasePressurePSIA = PlotHelpers.BasePressurePsia

                        ' Stage 1 has no upstream stage, so its reference flow is its own flow
                        ' raised by the kernel's dropout percentage; e.g. a flow of 100 with 5%
                        ' becomes 105, giving 1 - 100/105 ≈ 4.8% before the two differing
                        ' conversions shift it.
                        If i = 1 Then
                            value = .StageInfo(i, 12)
                            value2 = value + value * (.ProSim_FB_LiquidDropout(i) * 0.01)
                            converter.BaseZ = 1
                            converter.MoleWeight = .ProSim_GlobalMolecularWeight(0)
                            ' Specific gravity is the global mole weight over 28.96499, the mole
                            ' weight of air, and the reference flow is converted with a base Z of
                            ' 1.
                            converter.SpecificGravity = converter.MoleWeight / 28.96499F
                            value2 = converter.Convert(value2, UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit)
                            converter.BaseZ = .StageInfo(i, 15)
                            converter.MoleWeight = .StageInfo(i, 17)
                            converter.SpecificGravity = .StageInfo(i, 16)
                            value = converter.Convert(value, UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit)
                            stageHp = 1 - value / value2
                            gridStages(col, 12).Value = Format(stageHp, "###0.0%")
                        Else
                            'drop out from stage is the difference between stage flow and total inlet flows from the stage before
                            'mass flow rates
                            '.StageInfo(8, 130) = massflow of odor in dry lbs/min
                            value = .StageInfo(i, 12)
                            ' For later stages the reference flow is the previous stage's flow
                            ' plus its 129 term minus its 130 term, then raised by its 140 factor,
                            ' and it is converted with the previous stage's gas properties.
                            value2 = .StageInfo(i - 1, 12) + .StageInfo(i - 1, 129) - .StageInfo(i - 1, 130)
                            value2 = value2 + value2 * .StageInfo(i - 1, 140)
                            converter.BaseZ = .StageInfo(i - 1, 15)
                            converter.MoleWeight = .StageInfo(i - 1, 17)
                            converter.SpecificGravity = .StageInfo(i - 1, 16)
                            value2 = converter.Convert(value2, UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit)
                            converter.BaseZ = .StageInfo(i, 15)
                            converter.MoleWeight = .StageInfo(i, 17)
                            converter.SpecificGravity = .StageInfo(i, 16)
                            value = converter.Convert(value, UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit)

                            ' Dropout is the fraction of the reference flow missing from this
                            ' stage. A negative result is clamped to zero only when the previous
                            ' stage's 130 term is zero; otherwise a negative dropout is displayed
                            ' as computed.
                            stageHp = 1 - value / value2

                            'so things dont go wacky
                            If .StageInfo(i - 1, 130) = 0 And stageHp < 0 Then stageHp = 0

                            gridStages(col, 12).Value = Format(stageHp, "###0.0%")
                        End If

                    Else
                        gridStages(col, 12).Value = "N/A"
                    End If
                End With

            Next


            ' The unit efficiency is computed only when unit BHP is positive and the OEM id is
            ' neither 26 nor 7, which also keeps UnitIsentropicEfficiency from dividing by zero;
            ' in all other cases the field shows 0.
            If PlotHelpers.Kernel.ACI_SinglePointUnitBHP() > 0 And (PlotHelpers.Kernel.OEMID <> 26) And (PlotHelpers.Kernel.OEMID <> 7) Then
                'compute unit isentropic efficiency ... this is the total gas hp over the total brake hp to the unit
                'should be same at every stage
                ucIsenEff.ReturnValue = UnitIsentropicEfficiency()
            Else
                ucIsenEff.ReturnValue = 0
            End If


            'throws parameters & loading
            value = 0
            ' value collects the largest load-to-limit ratio over all non-blank throws, and value3
            ' the smallest of the throws' 108 and 109 values, starting at 180 so that any
            ' qualifying throw can lower it.
            value3 = 180

            For i = 1 To PlotHelpers.Kernel.NumberOfThrows
                With PlotHelpers.Kernel
                    ' Throws marked left blank are skipped in both throw loops, so they neither
                    ' affect the extremes nor have their grid row touched.
                    If .ACI_ThrowLeftBlank(i) = False Then
                        'using defualt piston rod allowable load percentages as defined by the specification for any OEM (including unidentified as is chosen in the model,
                        'USING ACTUAL PISTON ROD DB VALUES MAKES VERY LITTLE SENSE AS ROD DIAMETERS ARE OFTEN ASSUMPTIONS

                        'NRL Percent
                        If .OEMID = 1 Or .ThrowInfo(i, 22) = 0 Then
                            'normal large single tapered polished rod with minimum 6.5% section modulus margin
                            factor = .ThrowInfo(i, 24) / .ThrowInfo(i, 11)
                            ' For OEM id 1, or when ThrowInfo(i, 22) is zero, the ratios are the
                            ' 24 and 27 terms over the 11 and 12 limits; e.g. a load of 30000
                            ' against a limit of 40000 gives 0.75.
                            If factor > value Then value = factor

                            factor = .ThrowInfo(i, 27) / .ThrowInfo(i, 12)
                            If factor > value Then value = factor

                        Else
                            'any multi stepped rod construction
                            If .ACI_IgnoreInternalGasRodLoadErrors = 0 Then
                                'only checked if designed to be pressure reversed
                                factor = .ThrowInfo(i, 29) / .ThrowInfo(i, 11)
                                ' The 29 and 30 ratios count only when internal gas rod load
                                ' errors are not ignored, while the 25 and 26 ratios against the
                                ' kernel's max NRL compression and tension count for every
                                ' multi-step throw.
                                If factor > value Then value = factor

                                factor = .ThrowInfo(i, 30) / .ThrowInfo(i, 12)
                                If factor > value Then value = factor
                            End If

                            factor = .ThrowInfo(i, 25) / .ACI_ThrowsMaxNRLCompression(i)
                            If factor > value Then value = factor

                            factor = .ThrowInfo(i, 26) / .ACI_ThrowsMaxNRLTension(i)
                            If factor > value Then value = factor

                        End If


                        'uid clearance - clearance incresase return to head end
                        If .ThrowInfo(i, 23) > 0.01 Then
                            ' Only throws with ThrowInfo(i, 23) above 0.01 lower the minimum, the
                            ' same test that fills reversal columns 7 and 8 below.
                            If value3 > .ThrowInfo(i, 108) Then value3 = .ThrowInfo(i, 108)
                            If value3 > .ThrowInfo(i, 109) Then value3 = .ThrowInfo(i, 109)
                        End If
                    End If
                End With



            Next

            ' The largest ratio is stored as a percent, e.g. 0.75 becomes 75, and the smallest
            ' 108/109 value, or 180 when no throw qualified, goes to TotalPower.
            PlotHelpers.TotalFlow = value * 100
            PlotHelpers.TotalPower = value3

            ' In percent mode each column sets factor to 1% of its own limit, so load / factor
            ' reads as percent of limit. In force mode factor stays 1 and values are converted
            ' from lbf only when the display unit differs.
            If _percentForce Then
                unitText = " %"
                decimals = ".0"
            Else
                factor = 1
                unitText = " " & PlotHelpers.ForceUnit
                decimals = ""
            End If


            For i = 1 To PlotHelpers.Kernel.NumberOfThrows

                With PlotHelpers.Kernel
                    ' row is the throw number minus one, so throw 1 lands in grid row 0; col is
                    ' then reset to the first load column.
                    col = i
                    row = col - 1
                    col = 1

                    If Not .ACI_ThrowLeftBlank(i) Then

                        ' OEM ids 3, 14 and 27 fill columns 1 and 2 from the 29 and 30 terms, and
                        ' every other id from 24 and 27; both cases compare against limits 11 and
                        ' 12.
                        If .OEMID = 3 Or .OEMID = 14 Or .OEMID = 27 Then
                            'move kinney numbers over to lunbe format

                            'NRL HE compression
                            If _percentForce Then factor = .ThrowInfo(i, 11) * 0.01
                            ' Exceeding a limit colors the cell red and marks the throw "M"
                            ' through ACI_SetThrowsPassedNRL. This happens before the reversal
                            ' Select below reads the mark back, so when the reversal columns are
                            ' filled the same throw shows HiForce and joins the overload list.
                            If .ThrowInfo(i, 29) > .ThrowInfo(i, 11) Then
                                gridThrows(col, row).Style.ForeColor = Color.Red
                                .ACI_SetThrowsPassedNRL(i, "M"c)
                            Else
                                gridThrows(col, row).Style.ForeColor = Color.Black
                            End If
                            ' In percent mode a limit of 40000 sets factor to 400, so a load of
                            ' 30000 shows as 75 %.
                            value = .ThrowInfo(i, 29) / factor
                            If PlotHelpers.ForceUnit <> "lbf" And Not _percentForce Then
                                value = ucOptCond0.Convert(value, UnitConversion.UnitTypeEnum.TypeForce, "lbf", PlotHelpers.ForceUnit)
                            End If
                            ' The number is formatted with thousands separators, extended by the
                            ' extra decimals in percent mode, and followed by " %" or the force
                            ' unit.
                            gridThrows(1, row).Value = Format(value, "###,##0.0" & decimals) & unitText

                            'nrl rod compression
                            col = 2
                            If _percentForce Then factor = .ThrowInfo(i, 12) * 0.01
                            If .ThrowInfo(i, 30) > .ThrowInfo(i, 12) Then
                                gridThrows(col, row).Style.ForeColor = Color.Red
                                .ACI_SetThrowsPassedNRL(i, "M"c)
                            Else
                                gridThrows(col, row).Style.ForeColor = Color.Black
                            End If
                            value = .ThrowInfo(i, 30) / factor
                            If PlotHelpers.ForceUnit <> "lbf" And Not _percentForce Then
                                value = ucOptCond0.Convert(value, UnitConversion.UnitTypeEnum.TypeForce, "lbf", PlotHelpers.ForceUnit)
                            End If
                            gridThrows(2, row).Value = Format(value, "###,##0.0" & decimals) & unitText
                        Else


                            'NRL HE compression
                            If _percentForce Then factor = .ThrowInfo(i, 11) * 0.01
                            If .ThrowInfo(i, 24) > .ThrowInfo(i, 11) Then
                                gridThrows(col, row).Style.ForeColor = Color.Red
                                .ACI_SetThrowsPassedNRL(i, "M"c)
                            Else
                                gridThrows(col, row).Style.ForeColor = Color.Black
                            End If
                            value = .ThrowInfo(i, 24) / factor
                            If PlotHelpers.ForceUnit <> "lbf" And Not _percentForce Then
                                value = ucOptCond0.Convert(value, UnitConversion.UnitTypeEnum.TypeForce, "lbf", PlotHelpers.ForceUnit)
                            End If
                            gridThrows(1, row).Value = Format(value, "###,##0.0" & decimals) & unitText

                            'nrl rod compression
                            col = 2
                            If _percentForce Then factor = .ThrowInfo(i, 12) * 0.01
                            If .ThrowInfo(i, 27) > .ThrowInfo(i, 12) Then
                                gridThrows(col, row).Style.ForeColor = Color.Red
                                .ACI_SetThrowsPassedNRL(i, "M"c)
                            Else
                                gridThrows(col, row).Style.ForeColor = Color.Black
                            End If
                            value = .ThrowInfo(i, 27) / factor
                            If PlotHelpers.ForceUnit <> "lbf" And Not _percentForce Then
                                value = ucOptCond0.Convert(value, UnitConversion.UnitTypeEnum.TypeForce, "lbf", PlotHelpers.ForceUnit)
                            End If
                            gridThrows(2, row).Value = Format(value, "###,##0.0" & decimals) & unitText
                        End If


                        ' Columns 3 to 6 are filled only when ThrowInfo(i, 22) is above 0.01.
                        ' These columns color cells but never call ACI_SetThrowsPassedNRL, so they
                        ' leave the throw's pass mark unchanged.
                        If .ThrowInfo(i, 22) > 0.01 Then

                            'ihc rod stress internal gas rod load as a part of the overall recipricating mass
                            If .ACI_IgnoreInternalGasRodLoadErrors = 0 Then
                                ' Columns 3 and 4 are skipped when internal gas rod load errors
                                ' are ignored, so those cells keep whatever an earlier refresh
                                ' wrote.
                                col = 3
                                If _percentForce Then factor = .ThrowInfo(i, 11) * 0.01
                                If .ThrowInfo(i, 29) > .ThrowInfo(i, 11) Then
                                    gridThrows(col, row).Style.ForeColor = Color.Red
                                Else
                                    gridThrows(col, row).Style.ForeColor = Color.Black
                                End If
                                value = .ThrowInfo(i, 29) / factor
                                If PlotHelpers.ForceUnit <> "lbf" And Not _percentForce Then
                                    value = ucOptCond0.Convert(value, UnitConversion.UnitTypeEnum.TypeForce, "lbf", PlotHelpers.ForceUnit)
                                End If
                                gridThrows(3, row).Value = Format(value, "###,##0.0" & decimals) & unitText
                            End If

                            'ihc rod stress combined load
                            col = 5
                            ' Columns 5 and 6 use the kernel's max NRL compression and tension
                            ' both as the red threshold and, in percent mode, as the 100% base.
                            If _percentForce Then factor = .ACI_ThrowsMaxNRLCompression(i) * 0.01
                            If .ThrowInfo(i, 25) > .ACI_ThrowsMaxNRLCompression(i) Then
                                gridThrows(col, row).Style.ForeColor = Color.Red
                            Else
                                gridThrows(col, row).Style.ForeColor = Color.Black
                            End If
                            value = .ThrowInfo(i, 25) / factor
                            If PlotHelpers.ForceUnit <> "lbf" And Not _percentForce Then
                                value = ucOptCond0.Convert(value, UnitConversion.UnitTypeEnum.TypeForce, "lbf", PlotHelpers.ForceUnit)
                            End If
                            gridThrows(5, row).Value = Format(value, "###,##0.0" & decimals) & unitText


                            If .ACI_IgnoreInternalGasRodLoadErrors = 0 Then
                                'ihc rod stress internal gas rod load as a part of the overall recipricating mass
                                col = 4
                                If _percentForce Then factor = .ThrowInfo(i, 12) * 0.01
                                If .ThrowInfo(i, 30) > .ThrowInfo(i, 12) Then
                                    gridThrows(col, row).Style.ForeColor = Color.Red
                                Else
                                    gridThrows(col, row).Style.ForeColor = Color.Black
                                End If
                                value = .ThrowInfo(i, 30) / factor
                                If PlotHelpers.ForceUnit <> "lbf" And Not _percentForce Then
                                    value = ucOptCond0.Convert(value, UnitConversion.UnitTypeEnum.TypeForce, "lbf", PlotHelpers.ForceUnit)
                                End If
                                gridThrows(4, row).Value = Format(value, "###,##0.0" & decimals) & unitText
                            End If


                            'ihc rod stress combined load
                            col = 6
                            If _percentForce Then factor = .ACI_ThrowsMaxNRLTension(i) * 0.01
                            If .ThrowInfo(i, 26) > .ACI_ThrowsMaxNRLTension(i) Then
                                gridThrows(col, row).Style.ForeColor = Color.Red
                            Else
                                gridThrows(col, row).Style.ForeColor = Color.Black
                            End If
                            value = .ThrowInfo(i, 26) / factor
                            If PlotHelpers.ForceUnit <> "lbf" And Not _percentForce Then
                                value = ucOptCond0.Convert(value, UnitConversion.UnitTypeEnum.TypeForce, "lbf", PlotHelpers.ForceUnit)
                            End If
                            gridThrows(6, row).Value = Format(value, "###,##0.0" & decimals) & unitText
                        End If


                        ' Reversal columns 7 and 8 are filled only when ThrowInfo(i, 23) exceeds
                        ' 0.01; column 7 starts red and column 8 black, and each case resets the
                        ' colors it needs.
                        If .ThrowInfo(i, 23) > 0.01 Then

                            'u/d uid clearance return to head end
                            col = 7
                            gridThrows(col, row).Style.ForeColor = Color.Red
                            gridThrows(8, row).Style.ForeColor = Color.Black

                            ' "P" shows the 108/109 pair with Pass. "F" shows None!/Fail! when
                            ' kernel error bit &H2000 is set and the pair with LoForce otherwise.
                            ' "X" shows the frame minimum with Fail, "M" shows the pair with
                            ' HiForce, and any other code shows N/A. F and X add to the reversal
                            ' list and M adds to the overload list.
                            Select Case .ACI_ThrowsPassedNRL(i)
                                Case "P"
                                    gridThrows(7, row).Style.ForeColor = Color.Black
                                    gridThrows(7, row).Value() = Format(.ThrowInfo(i, 108), "##0") & "/" & Format(.ThrowInfo(i, 109), "##0")
                                    gridThrows(8, row).Value = "Pass"
                                Case "F" 'force reversal
                                    ' This is the same &H2000 bit that sets the
                                    ' all-results-erroneous message in error row 7 at the end of
                                    ' the refresh.
                                    If (.ACI_ErrorsFound And &H2000) <> 0 Then
                                        gridThrows(7, row).Value = "None!"
                                        gridThrows(8, row).Value = "Fail!"
                                        gridThrows(8, row).Style.ForeColor = Color.Red
                                    Else
                                        gridThrows(7, row).Value() = Format(.ThrowInfo(i, 108), "##0") & "/" & Format(.ThrowInfo(i, 109), "##0")
                                        gridThrows(8, row).Style.ForeColor = Color.Black
                                        gridThrows(8, row).Value() = "LoForce"
                                    End If


                                    _throwReversalErrors = _throwReversalErrors & "T" & i & ","

                                Case "X"
                                    ' For "X" column 7 shows the frame's minimum degrees with a
                                    ' less-than sign instead of the throw's own pair.
                                    gridThrows(7, row).Value = "< " & Format(.ACI_FrameMinDegreesOfReversal, "##0") & "°"
                                    gridThrows(8, row).Value = "Fail"
                                    gridThrows(8, row).Style.ForeColor = Color.Red
                                    _throwReversalErrors = _throwReversalErrors & "T" & i & ","
                                Case "M" 'manual setting
                                    gridThrows(7, row).Style.ForeColor = Color.Black
                                    gridThrows(7, row).Value() = Format(.ThrowInfo(i, 108), "##0") & "/" & Format(.ThrowInfo(i, 109), "##0")
                                    gridThrows(8, row).Value() = "HiForce"
                                    gridThrows(8, row).Style.ForeColor = Color.Red
                                    _throwOverloadErrors = _throwOverloadErrors & "T" & i & ","
                                Case Else
                                    gridThrows(7, row).Style.ForeColor = Color.Black
                                    gridThrows(7, row).Value() = "N/A"
                                    gridThrows(8, row).Value() = "N/A"
                            End Select

                        End If

                        'horse power used by cylinder
                        gridThrows(9, row).Value() = Format(ucFlow.Convert(PlotHelpers.Kernel.ThrowInfo(i, 141), UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "#######0.0")

                    End If

                End With


            Next


            'cylinder parameters & loading
            For i = 1 To PlotHelpers.Kernel.NumberOfCylinders * 2 Step 2
                ' The loop steps by 2 so that i yields the HE row directly: i = 1, 3, 5 gives
                ' cylinders 1, 2, 3 and rows 0, 2, 4, with each CE row at row + 1.
                cyl = i \ 2 + 1
                row = i - 1

                'he
                stage = PlotHelpers.Kernel.ACI_CylinderStage(cyl)
                value = PlotHelpers.Kernel.StageInfo(stage, 118)
                ' An HE row is filled only when HECylinderInfo(cyl, 18) is positive; otherwise all
                ' 16 columns are blanked.
                If PlotHelpers.Kernel.HECylinderInfo(cyl, 18) > 0 Then
                    gridCylinders(1, row).Value = Format(ucOptCond0.Convert(PlotHelpers.Kernel.HECylinderInfo(cyl, 1), UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "###0.00")
                    'cw
                    If PlotHelpers.Kernel.HECylinderInfo(cyl, 2) > PlotHelpers.Kernel.HECylinderInfo(cyl, 24) Then
                        ' Column 2 turns red above the 24 limit, which also adds "Cyl n," to the
                        ' pressure list, and magenta above 95% of it; e.g. with a limit of 1000,
                        ' 960 is magenta and 1010 is red.
                        gridCylinders(2, row).Style.ForeColor = Color.Red
                        _cylPressureErrors = _cylPressureErrors + "Cyl " & cyl & ","
                    ElseIf PlotHelpers.Kernel.HECylinderInfo(cyl, 2) > 0.95 * PlotHelpers.Kernel.HECylinderInfo(cyl, 24) Then
                        gridCylinders(2, row).Style.ForeColor = Color.Magenta
                    Else
                        gridCylinders(2, row).Style.ForeColor = Color.Black
                    End If
                    gridCylinders(2, row).Value = Format(ucOptCond0.Convert(PlotHelpers.Kernel.HECylinderInfo(cyl, 2), UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "###0.00")

                    gridCylinders(3, row).Value = Format(ucOptCond0.Convert(PlotHelpers.Kernel.HECylinderInfo(cyl, 3), UnitConversion.UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel), "###0.00")

                    ' The same Rankine-to-deg F shift as in the stage grid, here checked against
                    ' the end's own limit in column 33; a red cell adds the cylinder to the
                    ' temperature list.
                    value = PlotHelpers.Kernel.HECylinderInfo(cyl, 137) - 459.67
                    col = 4
                    If value > PlotHelpers.Kernel.HECylinderInfo(cyl, 33) Then
                        gridCylinders(col, row).Style.ForeColor = Color.Red
                        _cylTempErrors = _cylTempErrors + "Cyl " & cyl & ","
                    Else
                        gridCylinders(col, row).Style.ForeColor = Color.Black
                    End If
                    gridCylinders(4, row).Value = Format(ucOptCond0.Convert(value, UnitConversion.UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel), "###0.0")
                    'cgg
                    col = 5
                    If PlotHelpers.Kernel.HECylinderInfo(cyl, 5) < 0.78 Then
                        gridCylinders(col, row).Style.ForeColor = Color.Magenta
                    Else
                        gridCylinders(col, row).Style.ForeColor = Color.Black
                    End If
                    gridCylinders(5, row).Value = Format(PlotHelpers.Kernel.HECylinderInfo(cyl, 5), "0.000")
                    'kgg
                    col = 6
                    If PlotHelpers.Kernel.HECylinderInfo(cyl, 6) < 0.78 Then
                        gridCylinders(col, row).Style.ForeColor = Color.Magenta
                    Else
                        gridCylinders(col, row).Style.ForeColor = Color.Black
                    End If
                    gridCylinders(6, row).Value = Format(PlotHelpers.Kernel.HECylinderInfo(cyl, 6), "0.000")

                    ' Columns 7 to ColumnPadding are filled only when HECylinderInfo(cyl, 20) is
                    ' 1. Otherwise the loop below writes N/A starting at column 4, which also
                    ' replaces the values just written to columns 4 to 6.
                    If PlotHelpers.Kernel.HECylinderInfo(cyl, 20) = 1 Then
                        'throw can hold vv if vv or both ends exist
                        'cve
                        col = 7
                        ' The color checks use the 136 term while the cell shows the 7 term. Below
                        ' 0.3 the cell is magenta; below the frame minimum VE it turns red and
                        ' adds "Cyl n HE," to the volumetric efficiency list, and red wins when
                        ' both hold.
                        If PlotHelpers.Kernel.HECylinderInfo(cyl, 136) < 0.3 Then
                            gridCylinders(col, row).Style.ForeColor = Color.Magenta
                        Else
                            gridCylinders(col, row).Style.ForeColor = Color.Black
                        End If
                        'is the volumetric efficiency below the frame static settings limit
                        If PlotHelpers.Kernel.HECylinderInfo(cyl, 136) < PlotHelpers.Kernel.ACI_FrameMinVE() Then
                            gridCylinders(col, row).Style.ForeColor = Color.Red
                            _cylVolEffErrors = _cylVolEffErrors + "Cyl " & cyl & " HE,"
                        End If

                        gridCylinders(7, row).Value = Format(PlotHelpers.Kernel.HECylinderInfo(cyl, 7), "##0.00")

                        'VVD
                        col = 8
                        ' Below the frame minimum VEd the cell is red only at 600 rpm or more and
                        ' magenta below that; e.g. at 599 rpm it is magenta.
                        If PlotHelpers.Kernel.HECylinderInfo(cyl, 135) < PlotHelpers.Kernel.ACI_FrameMinVEd() Then
                            'at or above 600 rpm an vvd error is definately meanigful
                            If PlotHelpers.Kernel.ACI_CurrentRPM >= 600 Then
                                gridCylinders(col, row).Style.ForeColor = Color.Red
                            Else
                                gridCylinders(col, row).Style.ForeColor = Color.Magenta
                            End If

                        Else
                            gridCylinders(col, row).Style.ForeColor = Color.Black
                        End If
                        gridCylinders(8, row).Value = Format(PlotHelpers.Kernel.HECylinderInfo(cyl, 8), "##0.00")

                        'real clearance volumes
                        gridCylinders(9, row).Value = Format(PlotHelpers.Kernel.HECylinderInfo(cyl, 9), "###0.00")
                        'ptp
                        gridCylinders(ColumnPadding, row).Value = Format(PlotHelpers.Kernel.HECylinderInfo(cyl, ColumnPadding), "###0.00")
                    Else
                        'clean up from previous values or from tunning off a dca
                        For cellCol = 4 To ColumnPadding
                            ' N/A rather than blank marks columns that this end cannot report
                            ' while the row itself is active.
                            gridCylinders(cellCol, row).Value = "N/A"
                        Next
                    End If

                    ' OEM ids 26 and 7 show the kernel's per-cylinder BHP in columns 12 and 15,
                    ' set columns 11, 13 and 14 to n/a, and still compute the column 16 flow.
                    If (PlotHelpers.Kernel.OEMID() = 26 Or PlotHelpers.Kernel.OEMID() = 7) Then
                        'kn - in coming
                        value = PlotHelpers.Kernel.ACI_BHPPerCylinder(cyl)
                        gridCylinders(12, row).Value = Format(ucLoad.Convert(value, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "###0.0")

                        'kr - out going
                        gridCylinders(13, row).Value = "n/a"

                        'cwp/he - in coming
                        gridCylinders(14, row).Value = "n/a"

                        'crp - out going
                        gridCylinders(15, row).Value = Format(ucLoad.Convert(value, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "###0.0")

                        'vep - end pressure
                        'volumetric flows - end pressure
                        gridCylinders(16, row).Value = Format(ucFlow.Convert(PlotHelpers.Kernel.HECylinderInfo(cyl, 134) * PlotHelpers.Kernel.ACI_CurrentRPM * PlotHelpers.Kernel.ACI_CylindersNonLunbeFactor(cyl) * PlotHelpers.Kernel.ACI_FrameFlowAdjustment() * PlotHelpers.Kernel.StageInfo(stage, 120), UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit), "###0.00")

                        gridCylinders(11, row).Value = "n/a"

                    Else
                        'kn - in coming
                        value = PlotHelpers.Kernel.StageInfo(stage, 119) * PlotHelpers.Kernel.ACI_FrameHPAdjustment() 'cylinder power doesn't get adimentionalized to the frame level until the frme level calculations are done
                        ' value holds the stage's 119 factor times the frame HP adjustment, so
                        ' columns 12 and 13 are the 130 and 132 terms at frame level, while column
                        ' 14 scales the 131 term by the stage factor alone.
                        gridCylinders(12, row).Value = Format(ucOptCond0.Convert(PlotHelpers.Kernel.HECylinderInfo(cyl, 130) * value, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "###0.0")

                        'kr - out going
                        gridCylinders(13, row).Value = Format(ucOptCond0.Convert(PlotHelpers.Kernel.HECylinderInfo(cyl, 132) * value, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "###0.00")

                        'cwp/he - in coming
                        value3 = PlotHelpers.Kernel.HECylinderInfo(cyl, 131) * PlotHelpers.Kernel.StageInfo(stage, 119)
                        gridCylinders(14, row).Value = Format(ucOptCond0.Convert(value3, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "###0.00")

                        'crp - out going
                        value = (PlotHelpers.Kernel.HECylinderInfo(cyl, 130) + PlotHelpers.Kernel.HECylinderInfo(cyl, 132)) * value + value3
                        ' The end's outgoing power, the 130 and 132 terms at frame level plus the
                        ' 131 power, is added to its throw's throwHp slot.
                        throwHp(PlotHelpers.Kernel.ACI_CylindersThrowNum(cyl)) = throwHp(PlotHelpers.Kernel.ACI_CylindersThrowNum(cyl)) + value
                        gridCylinders(15, row).Value = Format(ucOptCond0.Convert(value, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "###0.00")

                        'vep - end pressure
                        'volumetric flows - end pressure
                        gridCylinders(16, row).Value = Format(ucFlow.Convert(PlotHelpers.Kernel.HECylinderInfo(cyl, 134) * PlotHelpers.Kernel.ACI_CurrentRPM * PlotHelpers.Kernel.ACI_CylindersNonLunbeFactor(cyl) * PlotHelpers.Kernel.ACI_FrameFlowAdjustment() * PlotHelpers.Kernel.StageInfo(stage, 120), UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit), "###0.00")

                        ' A cylinder mechanical efficiency of exactly 1 is replaced by the
                        ' frame's. The result is the 130 term times that efficiency over the sum
                        ' of 130, 132 and the 131 power divided back by the adjustment; e.g. 100,
                        ' 5 and 10 hp at adjustment 1 with frame efficiency 0.95 give 95/115 ≈
                        ' 82.6%. A zero 130 term yields 0 without dividing.
                        If PlotHelpers.Kernel.ACI_CylinderMechEffCyl(cyl) = 1 Then
                            If PlotHelpers.Kernel.HECylinderInfo(cyl, 130) = 0 Then
                                value = 0
                            Else
                                value = PlotHelpers.Kernel.HECylinderInfo(cyl, 130) * PlotHelpers.Kernel.ACI_FrameMechEff / (PlotHelpers.Kernel.HECylinderInfo(cyl, 130) + PlotHelpers.Kernel.HECylinderInfo(cyl, 132) + value3 / PlotHelpers.Kernel.ACI_FrameHPAdjustment)
                            End If
                        ElseIf PlotHelpers.Kernel.HECylinderInfo(cyl, 130) = 0 Then
                            value = 0
                        Else
                            value = PlotHelpers.Kernel.HECylinderInfo(cyl, 130) * PlotHelpers.Kernel.ACI_CylinderMechEffCyl(cyl) / (PlotHelpers.Kernel.HECylinderInfo(cyl, 130) + PlotHelpers.Kernel.HECylinderInfo(cyl, 132) + value3 / PlotHelpers.Kernel.ACI_FrameHPAdjustment) 'the cylinder mechanical efficiency of the frame mechanical effciency if only 1 end is used
                        End If

                        gridCylinders(11, row).Value = Format(value, "##0.0%")
                    End If

                    ' value is the mechanical efficiency for most OEMs and the per-cylinder BHP
                    ' for ids 26 and 7; whenever it is zero the flow in column 16 is replaced by
                    ' N/A.
                    If value = 0 Then
                        gridCylinders(16, row).Value = "N/A"
                    End If

                Else
                    ' A missing end is blanked across columns 1 to 16, clearing values left by an
                    ' earlier refresh.
                    For cellCol = 1 To 16
                        gridCylinders(cellCol, row).Value = ""
                    Next
                End If


                'ce
                If PlotHelpers.Kernel.CECylinderInfo(cyl, 18) > 0 Then
                    ' The CE row at row + 1 follows the HE rules column for column. The colors
                    ' match, but here only the VE check appends to an error list, so an over-limit
                    ' CE pressure or temperature colors its cell without being listed.
                    gridCylinders(1, row + 1).Value = Format(ucOptCond0.Convert(PlotHelpers.Kernel.CECylinderInfo(cyl, 1), UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "###0.00")
                    'cw
                    If PlotHelpers.Kernel.CECylinderInfo(cyl, 2) > PlotHelpers.Kernel.CECylinderInfo(cyl, 24) Then
                        gridCylinders(2, row + 1).Style.ForeColor = Color.Red
                    ElseIf PlotHelpers.Kernel.CECylinderInfo(cyl, 2) > 0.95 * PlotHelpers.Kernel.CECylinderInfo(cyl, 24) Then
                        gridCylinders(2, row + 1).Style.ForeColor = Color.Magenta
                    Else
                        gridCylinders(2, row + 1).Style.ForeColor = Color.Black
                    End If
                    gridCylinders(2, row + 1).Value = Format(ucOptCond0.Convert(PlotHelpers.Kernel.CECylinderInfo(cyl, 2), UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "###0.00")
                    gridCylinders(3, row + 1).Value = Format(ucOptCond0.Convert(PlotHelpers.Kernel.CECylinderInfo(cyl, 3), UnitConversion.UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel), "###0.00")

                    value = PlotHelpers.Kernel.CECylinderInfo(cyl, 137) - 459.67
                    col = 4
                    If value > PlotHelpers.Kernel.CECylinderInfo(cyl, 33) Then
                        gridCylinders(col, row + 1).Style.ForeColor = Color.Red
                    Else
                        gridCylinders(col, row + 1).Style.ForeColor = Color.Black
                    End If
                    gridCylinders(4, row + 1).Value = Format(ucOptCond0.Convert(value, UnitConversion.UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel), "###0.0")
                    'cgg
                    col = 5
                    If PlotHelpers.Kernel.CECylinderInfo(cyl, 5) < 0.78 Then
                        gridCylinders(col, row + 1).Style.ForeColor = Color.Magenta
                    Else
                        gridCylinders(col, row + 1).Style.ForeColor = Color.Black
                    End If
                    gridCylinders(5, row + 1).Value = Format(PlotHelpers.Kernel.CECylinderInfo(cyl, 5), "0.000")
                    'kgg
                    col = 6
                    If PlotHelpers.Kernel.CECylinderInfo(cyl, 6) < 0.78 Then
                        gridCylinders(col, row + 1).Style.ForeColor = Color.Magenta
                    Else
                        gridCylinders(col, row + 1).Style.ForeColor = Color.Black
                    End If
                    gridCylinders(6, row + 1).Value = Format(PlotHelpers.Kernel.CECylinderInfo(cyl, 6), "0.000")

                    If PlotHelpers.Kernel.CECylinderInfo(cyl, 20) = 1 Then
                        'cve
                        col = 7
                        If PlotHelpers.Kernel.CECylinderInfo(cyl, 136) < 0.3 Then
                            gridCylinders(col, row + 1).Style.ForeColor = Color.Magenta
                        Else
                            gridCylinders(col, row + 1).Style.ForeColor = Color.Black
                        End If
                        'is the volumetric efficiency below the frame static settings limit
                        If PlotHelpers.Kernel.CECylinderInfo(cyl, 136) < PlotHelpers.Kernel.ACI_FrameMinVE() Then
                            gridCylinders(col, row + 1).Style.ForeColor = Color.Red
                            _cylVolEffErrors = _cylVolEffErrors + "Cyl " & cyl & " CE,"
                        End If

                        gridCylinders(7, row + 1).Value = Format(PlotHelpers.Kernel.CECylinderInfo(cyl, 7), "##0.00")

                        'VVD
                        col = 8
                        If PlotHelpers.Kernel.CECylinderInfo(cyl, 135) < PlotHelpers.Kernel.ACI_FrameMinVEd() Then
                            'at or above 600 rpm an vvd error is definately meanigful
                            If PlotHelpers.Kernel.ACI_CurrentRPM >= 600 Then
                                gridCylinders(col, row + 1).Style.ForeColor = Color.Red
                            Else
                                gridCylinders(col, row + 1).Style.ForeColor = Color.Magenta
                            End If

                        Else
                            gridCylinders(col, row + 1).Style.ForeColor = Color.Black
                        End If
                        gridCylinders(8, row + 1).Value = Format(PlotHelpers.Kernel.CECylinderInfo(cyl, 8), "##0.00")

                        'real clearance volumes
                        gridCylinders(9, row + 1).Value = Format(PlotHelpers.Kernel.CECylinderInfo(cyl, 9), "###0.00")
                        'ptp
                        gridCylinders(ColumnPadding, row + 1).Value = Format(PlotHelpers.Kernel.CECylinderInfo(cyl, ColumnPadding), "###0.00")
                    Else
                        'clean up from previous values or from tunning off a dca
                        For cellCol = 4 To ColumnPadding
                            gridCylinders(cellCol, row + 1).Value = "N/A"
                        Next
                    End If

                    ' For OEM ids 26 and 7 the CE row shows n/a in columns 11 to 15; value still
                    ' holds the per-cylinder BHP for the zero test below.
                    If (PlotHelpers.Kernel.OEMID() = 26 Or PlotHelpers.Kernel.OEMID() = 7) Then
                        'knn in coming
                        value = PlotHelpers.Kernel.ACI_BHPPerCylinder(cyl)
                        gridCylinders(12, row + 1).Value = "n/a"

                        'kr - out going
                        gridCylinders(13, row + 1).Value = "n/a"

                        'cwp/he - in coming
                        gridCylinders(14, row + 1).Value = "n/a"

                        'crp - out going
                        gridCylinders(15, row + 1).Value = "n/a"

                        'vep - end pressure
                        'volumetric flows - end pressure
                        gridCylinders(16, row + 1).Value = Format(ucOptCond0.Convert(PlotHelpers.Kernel.CECylinderInfo(cyl, 134) * PlotHelpers.Kernel.ACI_CurrentRPM * PlotHelpers.Kernel.ACI_CylindersNonLunbeFactor(cyl) * PlotHelpers.Kernel.ACI_FrameFlowAdjustment() * PlotHelpers.Kernel.StageInfo(stage, 120), UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit), "###0.00")

                        gridCylinders(11, row + 1).Value = "n/a"

                    Else


                        'kn - in coming
                        value = PlotHelpers.Kernel.StageInfo(stage, 119) * PlotHelpers.Kernel.ACI_FrameHPAdjustment 'cylinder power doesn't get adimentionalized to the frame level until the frme level calculations are done

                        gridCylinders(12, row + 1).Value = Format(ucOptCond0.Convert(PlotHelpers.Kernel.CECylinderInfo(cyl, 130) * value, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "###0.0") 'real HP in gas with adjusment for using the current frames compressibility factors
                        'kr - out going
                        gridCylinders(13, row + 1).Value = Format(ucOptCond0.Convert(PlotHelpers.Kernel.CECylinderInfo(cyl, 132) * value, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "###0.00") 'high speed side
                        'cwp/he - in coming
                        value3 = PlotHelpers.Kernel.CECylinderInfo(cyl, 131) * PlotHelpers.Kernel.StageInfo(stage, 119)
                        gridCylinders(14, row + 1).Value = Format(ucOptCond0.Convert(value3, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "###0.00")

                        'crp - out going
                        value = (PlotHelpers.Kernel.CECylinderInfo(cyl, 130) + PlotHelpers.Kernel.CECylinderInfo(cyl, 132)) * value + value3
                        ' CE outgoing power goes into the same throw slot as the cylinder's HE
                        ' power.
                        throwHp(PlotHelpers.Kernel.ACI_CylindersThrowNum(cyl)) = throwHp(PlotHelpers.Kernel.ACI_CylindersThrowNum(cyl)) + value
                        gridCylinders(15, row + 1).Value = Format(ucOptCond0.Convert(value, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "###0.00")

                        'vep - end pressure
                        'volumetric flows - end pressure
                        gridCylinders(16, row + 1).Value = Format(ucFlow.Convert(PlotHelpers.Kernel.CECylinderInfo(cyl, 134) * PlotHelpers.Kernel.ACI_CurrentRPM * PlotHelpers.Kernel.ACI_CylindersNonLunbeFactor(cyl) * PlotHelpers.Kernel.ACI_FrameFlowAdjustment() * PlotHelpers.Kernel.StageInfo(stage, 120), UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit), "###0.00") 'real value

                        ' The same mechanical efficiency rule as the HE row, using the CE terms
                        ' and this end's 131 power held in value3.
                        If PlotHelpers.Kernel.ACI_CylinderMechEffCyl(cyl) = 1 Then
                            If PlotHelpers.Kernel.CECylinderInfo(cyl, 130) = 0 Then
                                value = 0
                            Else
                                value = PlotHelpers.Kernel.CECylinderInfo(cyl, 130) * PlotHelpers.Kernel.ACI_FrameMechEff / (PlotHelpers.Kernel.CECylinderInfo(cyl, 130) + PlotHelpers.Kernel.CECylinderInfo(cyl, 132) + value3 / PlotHelpers.Kernel.ACI_FrameHPAdjustment) 'the cylinder mechanical efficiency
                            End If
                        ElseIf PlotHelpers.Kernel.CECylinderInfo(cyl, 130) = 0 Then
                            value = 0
                        Else
                            value = PlotHelpers.Kernel.CECylinderInfo(cyl, 130) * PlotHelpers.Kernel.ACI_CylinderMechEffCyl(cyl) / (PlotHelpers.Kernel.CECylinderInfo(cyl, 130) + PlotHelpers.Kernel.CECylinderInfo(cyl, 132) + value3 / PlotHelpers.Kernel.ACI_FrameHPAdjustment) 'the cylinder mechanical efficiency of the frame mechanical effciency if only 1 end is used
                        End If

                        gridCylinders(11, row + 1).Value = Format(value, "##0.0%")
                    End If

                    If value = 0 Then
                        gridCylinders(16, row + 1).Value = "N/A"
                    End If
                Else
                    ' As on the HE side, a missing CE end has all 16 columns blanked.
                    For cellCol = 1 To 16
                        gridCylinders(cellCol, row + 1).Value = ""
                    Next
                End If




            Next

            'display error messages for the erorr button and menu item

            'rated HP 
            If PlotHelpers.Kernel.ACI_SinglePointUnitBHP() > PlotHelpers.Kernel.ACI_FrameRatedBHP Then
                ' Rated BHP is checked first, and allowed BHP scaled by PlotHelpers.SafetyFactor
                ' only when rated passes, so row 7 shows at most one load message, highlighted in
                ' yellow.
                gridPerfErrors(0, 7).Style.BackColor = Color.Yellow
                gridPerfErrors(0, 7).Style.ForeColor = Color.Black
                gridPerfErrors(1, 7).Style.BackColor = Color.Yellow
                gridPerfErrors(1, 7).Style.ForeColor = Color.Black
                gridPerfErrors(1, 7).Value = "Over Rated Load! "
                'Allowed BHP
            ElseIf PlotHelpers.Kernel.ACI_SinglePointUnitBHP() > PlotHelpers.Kernel.ACI_FrameMaxAllowedBHP() * PlotHelpers.SafetyFactor Then
                gridPerfErrors(0, 7).Style.BackColor = Color.Yellow
                gridPerfErrors(0, 7).Style.ForeColor = Color.Black
                gridPerfErrors(1, 7).Style.BackColor = Color.Yellow
                gridPerfErrors(1, 7).Style.ForeColor = Color.Black
                gridPerfErrors(1, 7).Value = "Over Allowed Load! "
            End If
            ' This check runs after the load checks and overwrites any load message already placed
            ' in row 7.
            If (PlotHelpers.Kernel.ACI_ErrorsFound() And &H2000) = &H2000 Then
                gridPerfErrors(0, 7).Style.BackColor = Color.Yellow
                gridPerfErrors(0, 7).Style.ForeColor = Color.Black
                gridPerfErrors(1, 7).Style.BackColor = Color.Yellow
                gridPerfErrors(1, 7).Style.ForeColor = Color.Black
                gridPerfErrors(1, 7).Value = "Non-obtainable Goal: ALL RESULTS ERRONEOUS (no flow balance possible between stages, bad compressibility factors, liquid formation during compression event, etc.)!"
            End If

            ' The follow-up refreshes run only after every grid and error field is rebuilt, in
            ' this order: error highlights, then curves when the safety cushion item is checked,
            ' then the status bar when tab 8 is selected, then the automation load step, then the
            ' viewer unless suppressed.
            RefreshErrorHighlights()

            If mnuDisplaySafetyCushion.Checked Then CalculateCurves()
            If tabPointPerf.SelectedIndex = 8 Then UpdateStatusBarLabels()
            If PlotHelpers.AutomationPanelOpen = True Then PlotHelpers.AutomationPanel.RunLoadStepCalculation()
            If suppressViewerRefresh = False Then RefreshViewer()
            ' Each stage's lblOptTs label on Panel8 gets a tooltip with the kernel's minimum
            ' temperature before liquids form; a zero result clears the tooltip instead of showing
            ' 0.
            For i = 1 To PlotHelpers.Kernel.NumberOfStages
                lbl = PlotHelpers.FindControlByName(Panel8, "lblOptTs" & i)
                value = PlotHelpers.Kernel.StgMinTsLiquids_degF(i)
                If value = 0 Then
                    ToolTip1.SetToolTip(lbl, "")
                Else
                    ' The kernel value is in deg F and is converted to the display temperature
                    ' unit before it is put into the tooltip text.
                    value = ucFlow.Convert(value, UnitConversion.UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel)
                    ToolTip1.SetToolTip(lbl, "Estimated Minimum Temperature before liquids form: " & Format(value, "###0.0"))
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Gas hp of stage s at the kernel's last point as the isentropic efficiencies count it: each
    ''' cylinder's gas hp times its mechanical efficiency (exactly 1 means ACI_FrameMechEff, the rule
    ''' the cylinder grid applies per end), times the frame HP adjustment.
    ''' </summary>
    Public Shared Function StageIsentropicHp(s As Integer) As Single
        ' The function accumulates into its own return variable, which starts at zero on each
        ' call, and multiplies the total by the frame HP adjustment once at the end.
        With PlotHelpers.Kernel
            For cyl As Integer = 1 To .NumberOfCylinders
                ' Only cylinders in stage s count. Both ends' 130 terms are summed and scaled by
                ' the stage's 119 factor and the cylinder's mechanical efficiency; e.g. 100 + 80
                ' hp with factor 1 and efficiency 0.95 give 171 hp.
                If .ACI_CylinderStage(cyl) = s Then StageIsentropicHp += (.HECylinderInfo(cyl, 130) + .CECylinderInfo(cyl, 130)) * .StageInfo(s, 119) * If(.ACI_CylinderMechEffCyl(cyl) = 1, .ACI_FrameMechEff, .ACI_CylinderMechEffCyl(cyl))
            Next
            Return StageIsentropicHp * .ACI_FrameHPAdjustment
        End With
    End Function

    ''' <summary>The unit's isentropic efficiency, %: the stages' isentropic gas hp over the unit BHP (the Isentropic Eff. field and its map).</summary>
    Public Shared Function UnitIsentropicEfficiency() As Single
        ' Sums StageIsentropicHp over every stage, and each call walks every cylinder again.
        For s As Integer = 1 To PlotHelpers.Kernel.NumberOfStages
            UnitIsentropicEfficiency += StageIsentropicHp(s)
        Next
        ' Dividing by unit BHP and multiplying by 100 gives a percent; e.g. stages of 900 and 600
        ' hp over 2000 BHP give 75. RefreshResults calls this only when unit BHP is positive.
        Return UnitIsentropicEfficiency / PlotHelpers.Kernel.ACI_SinglePointUnitBHP * 100
    End Function

End Class
