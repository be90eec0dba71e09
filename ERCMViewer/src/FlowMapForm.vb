Option Explicit On
Option Infer Off
Option Compare Binary
Imports UnitConversion

''' <summary>
''' Maps a grid of suction (X) and discharge (Y) pressures. Plot type 0 marks whether the target
''' flow is reachable in each cell; plot type 1 marks gaps in flow coverage. Both searches change
''' Kernel speed and operating conditions as they run.
''' </summary>
Public Class FlowMapForm
#Region "Member Variables"
    'Graph limits
    Private minX, maxX, minY, maxY As Single                   '(Min_x,Max_x,Min_y,Max_y)
    Private minSpeed, maxSpeed As Single                       '(Speed Limits)
    ''' <summary>
    ''' Indexes 0 to 6. Stages are stored from index 1, so NumberOfStages must not exceed 6.
    ''' </summary>
    Private suctionTemps() As Single = New Single(6) {}        'Storage for ts for all the stages
    ''' <summary>
    ''' Set to 25, 50 or 100 cells per axis, so a run evaluates 625, 2500 or 10000 points.
    ''' </summary>
    Private gridSize As Single                                 'Number of grid cells along each axis
    Private stopGenerate As Boolean
    Private flowRange As Single                                'Holds the flow closeness for scan
    Private greenColor As Color                                'Holds the color code for Green
    Private yellowColor As Color                               'Holds the color code for Yellow
    Private redColor As Color                                  'Holds the color code for Red
    ''' <summary>
    ''' Row 0 is unused. Load step numbers must stay within 1 to 150 to index this array.
    ''' </summary>
    Private vLines(150, 1) As Single                           'Lowest (0) and highest (1) flow for each load step
    Private limitedSpeed, limitedTorque As Single              'holds speed and % torque where the target flow was found
    Private limitedLoadStep As Integer                         'holds load step number where the target flow was found
    Private targetFlow As Single                               'Holds the user entered target flowrate selected
    Private stopPlot As Boolean                                'Used for breaking out of the plot loop
    'Plot drawing surface
    Private plotGraphics As Graphics
    Private plotBitmap As Bitmap
#End Region

#Region "Form Load Event Procedure"
    Private Sub frmFlowMap_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim kk As Integer
        Dim XX, YY As Single

        'Set compressor stages determination settings
        Select Case Kernel.Special2StageMode
            Case 1
                ' Only modes 1 and 2 set this text. Any other mode leaves lblSpecial2StgText
                ' unchanged.
                lblSpecial2StgText.Text = "Based on a fixed n-stg pressure of " & Format(MainForm.ucFlow.Convert(CSng(Kernel.StageInfo(1, 139)), UnitTypeEnum.TypePressure, "psiG", PressureUnit), "#######0.000") & " " & PressureUnit
                lblSpecial2StgText.Visible = True
            Case 2
                lblSpecial2StgText.Text = "Based on a Side Stream Out of " & Format(MainForm.ucFlow.Convert(CSng(Kernel.StageInfo(1, 130)), UnitTypeEnum.TypeFlowRate, "MMscfd", FlowRateUnit), "#######0.000") & " " & FlowRateUnit
                lblSpecial2StgText.Visible = True
        End Select

        'Set the form's Text
        SetAtmPressureRecursive(Me, CSng(Kernel.AtmPress))
        Me.Text = Me.Text & BuildSuctionTempText()
        lblGraphCaption.Text = lblGraphCaption.Text & "(" & PressureUnit & ")"

        'Save the min and max pressures and speeds for plotting
        With Kernel
            minX = CSng(.RangeInfo(1, 1))
            maxX = CSng(.RangeInfo(1, 2))
            minY = CSng(.RangeInfo(1, 3))
            maxY = CSng(.RangeInfo(1, 4))
            minSpeed = CSng(.RangeInfo(1, 5))
            maxSpeed = CSng(.RangeInfo(1, 6))
            'Save suction temperatures for all the stages
            suctionTemps(1) = CSng(.StageInfo(1, 21))
            ' Stage 1 is always stored above; with a single stage this loop does not run.
            For kk = 2 To .NumberOfStages
                suctionTemps(kk) = CSng(.StageInfo(kk, 21))
            Next
        End With

        'Set the X Axis Labels
        YY = CSng(ucTargetFlow.Convert(minX + (maxX - minX) / 5, UnitTypeEnum.TypePressure, "psig", PressureUnit) - ucTargetFlow.Convert(minX, UnitTypeEnum.TypePressure, "psig", PressureUnit))
        XX = CSng(ucTargetFlow.Convert(minX, UnitTypeEnum.TypePressure, "psig", PressureUnit))
        lblXAxis0.Text = Format(XX, "######0.00")
        lblXAxis1.Text = Format(XX + YY, "######0.00")
        lblXAxis2.Text = Format(XX + 2 * YY, "######0.00")
        lblXAxis3.Text = Format(XX + 3 * YY, "######0.00")
        lblXAxis4.Text = Format(XX + 4 * YY, "######0.00")
        XX = CSng(ucTargetFlow.Convert(maxX, UnitTypeEnum.TypePressure, "psig", PressureUnit))
        lblXAxis5.Text = Format(XX, "######0.00")

        'Set the Y Axis Labels
        YY = CSng(ucTargetFlow.Convert(minY + (maxY - minY) / 5, UnitTypeEnum.TypePressure, "psig", PressureUnit) - ucTargetFlow.Convert(minY, UnitTypeEnum.TypePressure, "psig", PressureUnit))
        XX = CSng(ucTargetFlow.Convert(minY, UnitTypeEnum.TypePressure, "psig", PressureUnit))
        ' Y labels are filled top-down: lblYAxis0 holds maxY. This matches the maxY, minY order
        ' passed to ApplyPlotScale.
        lblYAxis5.Text = Format(XX, "######0.00")
        lblYAxis4.Text = Format(XX + YY, "######0.00")
        lblYAxis3.Text = Format(XX + 2 * YY, "######0.00")
        lblYAxis2.Text = Format(XX + 3 * YY, "######0.00")
        lblYAxis1.Text = Format(XX + 4 * YY, "######0.00")
        XX = CSng(ucTargetFlow.Convert(maxY, UnitTypeEnum.TypePressure, "psig", PressureUnit))
        lblYAxis0.Text = Format(XX, "######0.00")

        'Initialize/Setup the Form
        stopPlot = False
        cmbPlotType.SelectedIndex = 0
        cmbResolution.SelectedIndex = 0
        cmbFlowCloseness.SelectedIndex = 0
        greenColor = Color.FromArgb(148, 220, 148)
        yellowColor = Color.FromArgb(220, 220, 148)
        redColor = Color.FromArgb(220, 148, 148)

        'Set legend colors
        lblLegend0.BackColor = greenColor
        lblLegend1.BackColor = yellowColor
        lblLegend2.BackColor = redColor
        lblLegend4.BackColor = Color.PowderBlue

        'Load the target flow unit converter
        ucTargetFlow.Location = cmbFlowCloseness.Location
        ucTargetFlow.QuickSet(0.0, UnitTypeEnum.TypeFlowRate, FlowRateUnit, "MMscfd", "#######0.00", Color.PeachPuff)
        ucTargetFlow.BasePressurePSIA = BasePressurePsia
        ucTargetFlow.BaseTemperatureR = BaseTemperatureR
        ucTargetFlow.BaseZ = GasBaseZ
        ucTargetFlow.SpecificGravity = GasSpecificGravity
        ucTargetFlow.MoleWeight = GasMoleWeight

        'Draw the axis on the plotting picturebox
        plotBitmap = New Bitmap(pbGraph.Width, pbGraph.Height)
        pbGraph.Image = plotBitmap
        plotGraphics = Graphics.FromImage(plotBitmap)
        Using gridPen As New Pen(Brushes.LightGray)
            DrawScaledGrid(pbGraph, plotGraphics, gridPen, 5, 5, 25, 25)
        End Using

        'Default flow closeness of 2%
        flowRange = 0.02

        'Initialize the plot title
        lblPlotTitle.Text = LocalizedText.GetString("sDesiredFlowRate")

        'Handlers
        AddHandler cmbFlowCloseness.SelectedIndexChanged, AddressOf cmbFlowCloseness_SelectedIndexChanged
        AddHandler cmbPlotType.SelectedIndexChanged, AddressOf cmbPlotType_SelectedIndexChanged
        AddHandler cmbResolution.SelectedIndexChanged, AddressOf cmbResolution_SelectedIndexChanged
        AddHandler ucTargetFlow.UnitsChanged, AddressOf ucTargetFlow_UnitsChanged

        'Set the probing big enough
        gridSize = 25
    End Sub
#End Region

#Region "Close policies"
    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
#End Region

#Region "Unit conversions"
    Private Sub ucTargetFlow_UnitsChanged(ByVal whichUnitChanged As Object)
        FlowRateUnit = ucTargetFlow.DisplayUnit
        HasData = True
    End Sub
#End Region

#Region "Combobox Events"
    Private Sub cmbResolution_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Example: index 2 gives 25 * 4 = 100 cells per axis.
        gridSize = 25 * (2 ^ cmbResolution.SelectedIndex)
    End Sub

    Private Sub cmbPlotType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Select Case cmbPlotType.SelectedIndex
            Case 0
                Label0.Visible = True
                Label1.Visible = False
                Label2.Visible = True
            Case 1
                Label0.Visible = False
                Label1.Visible = True
                Label2.Visible = False
        End Select
        ' Legend entries 2 and 4 are shown only for plot type 0.
        lblLegend2.Visible = Label0.Visible
        lblLegendText2.Visible = lblLegend2.Visible
        lblLegend4.Visible = Label0.Visible
        lblLegendText4.Visible = lblLegend4.Visible
        ClearPlot()
        ToolTip1.SetToolTip(pbGraph, "")
        If Label0.Visible Then
            lblLegendText0.Text = LocalizedText.GetString("sTargetFlow")
            lblLegendText1.Text = LocalizedText.GetString("sBelowTargetFlow")
            ucTargetFlow.Visible = True
            lblPlotTitle.Text = LocalizedText.GetString("sDesiredFlowRate")
            lblFlowText.Text = LocalizedText.GetString("sTargetFlow")
            cmbFlowCloseness.Visible = False
        Else
            lblLegendText0.Text = LocalizedText.GetString("sContinuousFlowRates")
            lblLegendText1.Text = LocalizedText.GetString("sDiscreteFlowRates")
            ucTargetFlow.Visible = False
            lblPlotTitle.Text = LocalizedText.GetString("sFlowRatesConsideredWithin") & " " & flowRange * 100 & "%"
            lblFlowText.Text = LocalizedText.GetString("sFlowCloseness")
            cmbFlowCloseness.Visible = True
        End If
    End Sub

    Private Sub ClearPlot()
        plotGraphics.Clear(Color.White)
        ' Clears any transform left on plotGraphics so the grid is drawn in pixel units.
        plotGraphics.ResetTransform()
        Using gridPen As New Pen(Brushes.LightGray)
            DrawScaledGrid(pbGraph, plotGraphics, gridPen, 5, 5, 25, 25)
        End Using
        pbGraph.Refresh()
    End Sub

    Private Sub cmbFlowCloseness_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Select Case cmbFlowCloseness.SelectedIndex
            Case 0
                flowRange = 0.02
            Case 1
                flowRange = 0.03
            Case 2
                flowRange = 0.04
            Case 3
                flowRange = 0.05
        End Select
        lblPlotTitle.Text = LocalizedText.GetString("sFlowRatesConsideredWithin") & " " & flowRange * 100 & "%"
    End Sub
#End Region

#Region "Generate graph logic"
    ''' <summary>
    ''' Only a result of 0 sets all three of limitedLoadStep, limitedSpeed and limitedTorque.
    ''' MouseMove reads them right after calling this.
    ''' </summary>
    Private Function ACI_DesiredFlowIn1VLine(ByVal P_suct As Single, ByVal P_disch As Single) As Integer
        'if this function returns "0", the target flow is achievable on a load step within the torque limit
        'if this function returns "1", the target flow is less than the minimum flow
        'if this function returns "-1", the target flow is more than the maximum flow
        'if this function returns "2", the target flow is within the range but not achieved on any load step
        'if this function returns "-2", no load step is usable at these pressures
        Dim speed As Single
        Dim LS As Integer
        Dim stg As Integer
        Dim LimitedFlow, TempFlow, MaxTorque As Single
        Dim SpeedLimitFlag As Integer

        Kernel.ACI_ChangeSpeed(maxSpeed)
        ' A load step counts only if its BHP is within the allowed BHP scaled by SafetyFactor.
        MaxTorque = Kernel.ACI_FindMaxAllowedBHP(maxSpeed) * SafetyFactor

        Kernel.ACI_ImplementLoadStepClrs(1)
        Kernel.ACI_ChangeOperatingConditionsTs1Ps1PdN(suctionTemps(1), P_suct, P_disch)
        Kernel.ACI_ImplementLoadStepPressures(1)
        For stg = 2 To Kernel.NumberOfStages
            Call Kernel.ACI_ChangeSuctTempF(suctionTemps(stg), stg, True)
        Next

        Kernel.ACI_CalcAllLoadSteps()
        LimitedFlow = 0.0
        'Find the highest flow within the torque limit at the highest speed
        For LS = 1 To Kernel.NumberOfLoadSteps
            If Kernel.ACI_OneVLineYErrors(LS) = 0 And Kernel.ACI_LoadStepActive(LS) Then
                If Kernel.ACI_OneVLineYBHP(LS) <= MaxTorque Then
                    If Kernel.ACI_OneVLineYFlow(LS) > LimitedFlow Then
                        LimitedFlow = Kernel.ACI_OneVLineYFlow(LS)
                    End If
                End If
            End If
        Next

        ' LimitedFlow stays 0 when no active, error-free load step fits the limit at maximum
        ' speed.
        If LimitedFlow = 0 Then
            'The whole Vline is shut-in by the hmax limit
            ACI_DesiredFlowIn1VLine = -2
            Exit Function
        End If

        TempFlow = 100000000!

        'Find the lowest flow within the torque limit at the lowest speed
        Kernel.ACI_ChangeSpeed(minSpeed)
        MaxTorque = Kernel.ACI_FindMaxAllowedBHP(minSpeed) * SafetyFactor
        Kernel.ACI_CalcAllLoadSteps()

        For LS = 1 To Kernel.NumberOfLoadSteps
            If Kernel.ACI_OneVLineYErrors(LS) = 0 And Kernel.ACI_OneVLineYBHP(LS) <= MaxTorque And Kernel.ACI_LoadStepActive(LS) Then
                If Kernel.ACI_OneVLineYFlow(LS) < TempFlow Then
                    TempFlow = Kernel.ACI_OneVLineYFlow(LS)
                End If
            End If
        Next

        If TempFlow = 100000000! Then TempFlow = 0

        SpeedLimitFlag = -2
        ' The speed scan runs only when the target lies between these two bounds. Otherwise the
        ' result comes from the tests after the scan.
        If targetFlow >= TempFlow And targetFlow <= LimitedFlow Then
            'The desired flow is between the lowest flow at the lowest speed and the highest flow at the highest speed
            'So scan the speeds and check each load step for a flow within 2% of the desired flow.
            LimitedFlow = 0.0 'reprocess this VLine
            TempFlow = 100000000! 'reprocess this VLine
            ' Speeds step down by 5 from maxSpeed, e.g. 100 to 70 gives 100, 95, ..., 70. If the
            ' span is not a multiple of 5, minSpeed itself is never evaluated.
            For speed = maxSpeed To minSpeed Step -5.0
                Kernel.ACI_ChangeSpeed(speed)
                MaxTorque = Kernel.ACI_FindMaxAllowedBHP(speed) * SafetyFactor
                Kernel.ACI_CalcAllLoadSteps()
                For LS = 1 To Kernel.NumberOfLoadSteps
                    If Kernel.ACI_LoadStepActive(LS) Then
                        If Kernel.ACI_OneVLineYErrors(LS) = 0 And Kernel.ACI_OneVLineYBHP(LS) <= MaxTorque Then
                            ' The tolerance here is always 2% and does not follow
                            ' cmbFlowCloseness. Example: a target of 10 accepts flows strictly
                            ' between 9.8 and 10.2. The first match wins, so the highest matching
                            ' speed and the lowest matching load step number are reported.
                            If Math.Abs(Kernel.ACI_OneVLineYFlow(LS) / targetFlow - 1) < 0.02 Then
                                SpeedLimitFlag = 0
                                limitedLoadStep = LS
                                limitedSpeed = speed
                                ' Percent of the scaled limit, e.g. 450 BHP against a limit of 500
                                ' gives 90.
                                limitedTorque = Kernel.ACI_OneVLineYBHP(LS) / MaxTorque * 100
                                ACI_DesiredFlowIn1VLine = SpeedLimitFlag
                                Exit Function
                            Else
                                If Kernel.ACI_OneVLineYFlow(LS) > LimitedFlow Then
                                    LimitedFlow = Kernel.ACI_OneVLineYFlow(LS)
                                End If
                                If Kernel.ACI_OneVLineYFlow(LS) < TempFlow Then
                                    TempFlow = Kernel.ACI_OneVLineYFlow(LS)
                                End If
                            End If
                        End If
                    End If
                Next LS
            Next speed
        End If

        ' The tests run in this order. If none matches, the result keeps -2.
        If (targetFlow < TempFlow And TempFlow <> 100000000!) Then
            SpeedLimitFlag = 1
            limitedLoadStep = 1
            limitedSpeed = 1.0
        ElseIf (targetFlow > LimitedFlow) Then
            'Desired flow greater than flow at highest speed
            SpeedLimitFlag = -1
        ElseIf ((targetFlow > TempFlow) And (targetFlow < LimitedFlow)) Then
            'Desired flow within the range but not matched on any load step
            SpeedLimitFlag = 2
        End If
        ACI_DesiredFlowIn1VLine = SpeedLimitFlag
    End Function

    ''' <summary>
    ''' There is no As clause, so the Integer result is returned as Object.
    ''' </summary>
    Private Function ACI_DesiredSpeedPressureSearch(ByVal P_suct As Single, ByVal P_disch As Single)
        'Builds the lowest and highest flow of each load step over the speed range for this suct/disch pressure pair
        'the function returns "-2" if no load step is usable at this pressure pair
        'the function returns "0" if the load steps cover the whole flow range
        'the function returns "-1" if part of the flow range is not covered by any load step
        Dim cc As Integer
        Dim PercentSpeed, MaxTorque As Single
        Dim stg As Integer, LS As Integer

        'Reset the lowest (0) and highest (1) flow of each load step
        For LS = 1 To Kernel.NumberOfLoadSteps
            vLines(LS, 1) = 0
            vLines(LS, 0) = 999999
        Next LS
        Kernel.ACI_ImplementLoadStepClrs(1)
        Kernel.ACI_ChangeOperatingConditionsTs1Ps1PdN(suctionTemps(1), P_suct, P_disch)
        Kernel.ACI_ImplementLoadStepPressures(1)
        For stg = 2 To Kernel.NumberOfStages
            Kernel.ACI_ChangeSuctTempF(suctionTemps(stg), stg, True)
        Next

        'Find the lowest and highest flow on each load step over the speed range
        For PercentSpeed = maxSpeed To minSpeed Step -5.0
            Kernel.ACI_ChangeSpeed(PercentSpeed)

            'Get the maximum allowed horsepower at this speed
            MaxTorque = Kernel.ACI_FindMaxAllowedBHP(PercentSpeed)

            'Set result to possible high/low points on speed line
            Kernel.ACI_CalcAllLoadSteps()
            For LS = 1 To Kernel.NumberOfLoadSteps
                If Kernel.ACI_LoadStepActive(LS) Then
                    If Kernel.ACI_OneVLineYErrors(LS) = 0 And Kernel.ACI_OneVLineYBHP(LS) <= MaxTorque Then
                        If Kernel.ACI_OneVLineYFlow(LS) > vLines(LS, 1) Then
                            vLines(LS, 1) = Kernel.ACI_OneVLineYFlow(LS)
                        End If
                        If Kernel.ACI_OneVLineYFlow(LS) < vLines(LS, 0) Then
                            vLines(LS, 0) = Kernel.ACI_OneVLineYFlow(LS)
                        End If
                    End If
                End If
            Next LS
        Next PercentSpeed

        'Pack the usable load steps into the first cc rows of the array
        cc = 0
        For LS = 1 To Kernel.NumberOfLoadSteps
            If (vLines(LS, 0) <> 0 And (vLines(LS, 0) <> 999999)) Then
                cc += 1
                If cc < LS Then
                    vLines(cc, 0) = vLines(LS, 0)
                    vLines(cc, 1) = vLines(LS, 1)
                End If
            End If
        Next

        'If no load step is usable then just exit
        If cc = 0 Then
            ACI_DesiredSpeedPressureSearch = -2
            Exit Function
        End If
        ' With one usable step there can be no gap between steps, so its range counts as covered.
        If cc = 1 Then
            ACI_DesiredSpeedPressureSearch = 0
            Exit Function
        End If

        Dim d1 As Single
        Dim d2 As Single
        Dim x2 As Single
        Dim LowLim As Single

        'LowLim = lowest flow, d2 = highest flow, d1 = half the flow closeness of the highest flow
        LowLim = 100000000.0!
        d2 = -LowLim
        For LS = 1 To cc 'get max and min value
            If (LowLim > vLines(LS, 0)) Then LowLim = vLines(LS, 0)
            If (d2 < vLines(LS, 1)) Then d2 = vLines(LS, 1)
        Next LS
        d1 = d2 * flowRange / 2
        'Scan the flow range in 1% steps for flows not covered by any load step
        For PercentSpeed = 0 To 100
            x2 = LowLim + PercentSpeed / 100 * (d2 - LowLim) 'searchpoint
            For LS = 1 To cc 'for each load step
                If (x2 >= (vLines(LS, 0) - d1) And x2 <= (vLines(LS, 1) + d1)) Then Exit For
            Next LS
            ' When the loop finishes without Exit For, LS ends at cc + 1.
            If LS > cc Then
                'no load step covers this flow
                ACI_DesiredSpeedPressureSearch = -1
                Exit Function
            End If
        Next PercentSpeed

        ACI_DesiredSpeedPressureSearch = 0
    End Function
#End Region

#Region "Generate graph object"
    Private Sub cmdGenerate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGenerate.Click
        cmdGenerate_Click()
    End Sub

    ''' <summary>
    ''' Plot type 0 draws green for 0, red for 1, yellow for -1 and orange for 2. Plot type 1 draws
    ''' green for 0 and yellow for -1. A result of -2 leaves the cell white.
    ''' </summary>
    Private Sub cmdGenerate_Click()
        'This function plots the flowmap
        Dim MicroX_p, MicroY_p, Micro_x, Micro_y, XX, YY As Single
        Dim pt As Integer
        Dim MsgB As New ACI_Message_Box.ACIMsgBox
        Dim MyOutlinePen As New Pen(Brushes.Black)
        Dim MyFillBrush As New SolidBrush(Color.Black)
        Dim cntrl As Boolean

        targetFlow = ucTargetFlow.ReturnValue
        cntrl = cmbPlotType.SelectedIndex = 0
        'If the target flow is specified and it is not above 0 then warn them
        If targetFlow <= 0 And cntrl Then
            MsgB.Display(LocalizedText.GetString("sNegativeTargetFlow"), MsgBoxStyle.OkOnly, "eRCM Viewer", "", LocalizedText.GetString("sOk"), "", Nothing, Nothing)
            MyOutlinePen.Dispose()
            MyFillBrush.Dispose()
            Exit Sub
        End If
        ' DoEvents runs during the loop. Disabling these controls keeps their clicks from starting
        ' a second run or closing the form mid-run.
        cmdClose.Enabled = False
        cmdCopy.Enabled = False
        cmdGenerate.Enabled = False
        cmbResolution.Enabled = False
        cmbPlotType.Enabled = False
        cmbFlowCloseness.Enabled = False
        ucTargetFlow.Enabled = False
        stopPlot = False

        'Clear the drawing area
        ClearPlot()

        'Set up the scaling parameters for an essentially direct plot point evaluating function
        ApplyPlotScale(pbGraph.Width, pbGraph.Height, minX, maxX, maxY, minY, plotGraphics, MyOutlinePen)

        'Initialize the progress bar
        ProgressBar1.Value = 0

        'Calculate the increments for x and y
        Micro_x = (maxX - minX) / gridSize
        Micro_y = (maxY - minY) / gridSize
        ' XX is the total cell count and YY counts the cells done. Progress is scaled to the bar
        ' maximum of 10000 and updated every 100 cells.
        XX = gridSize * gridSize
        Me.Cursor = Cursors.WaitCursor
        YY = 0
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Loop through all the points in the map
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        For MicroX_p = minX To maxX - Micro_x Step Micro_x
            For MicroY_p = minY To maxY - Micro_y Step Micro_y

                'Determine the proper value in the probing region MicroX_p->MicroX_p+Micro_x, MicroY_p->MicroY_p+Micro_y
                If cntrl Then
                    pt = ACI_DesiredFlowIn1VLine(MicroX_p, MicroY_p)
                Else
                    pt = ACI_DesiredSpeedPressureSearch(MicroX_p, MicroY_p)
                End If

                'Draw the appropriate symbol
                Select Case pt
                    Case -1
                        'Draw an ellipse (yellow)
                        MyFillBrush.Color = yellowColor
                        ' Coordinates are in pressure units. The ellipse is half the cell size and
                        ' centred in the cell, e.g. a 20-wide cell gets a 10-wide ellipse starting
                        ' 5 in.
                        plotGraphics.FillEllipse(MyFillBrush, _
                                 MicroX_p + Micro_x / 4, MicroY_p + Micro_y / 4, Micro_x / 2, Micro_y / 2)
                    Case 1
                        'Draw ellipse (red)
                        MyFillBrush.Color = redColor
                        plotGraphics.FillEllipse(MyFillBrush, _
                                 MicroX_p + Micro_x / 4, MicroY_p + Micro_y / 4, Micro_x / 2, Micro_y / 2)
                    Case 0
                        '' Draw Rectangle (green)
                        MyFillBrush.Color = greenColor
                        plotGraphics.FillRectangle(MyFillBrush, _
                                 MicroX_p, MicroY_p, Micro_x, Micro_y)
                    Case 2
                        'Draw ellipse (Orange)
                        MyFillBrush.Color = Color.Orange
                        plotGraphics.FillEllipse(MyFillBrush, _
                                 MicroX_p + Micro_x / 4, MicroY_p + Micro_y / 4, Micro_x / 2, Micro_y / 2)
                End Select

                YY += 1
                If YY Mod 100 = 0 Then
                    ProgressBar1.Value = CInt(YY / XX * 10000)
                    pbGraph.Refresh()
                    Application.DoEvents()
                    If stopPlot Then Exit For
                End If
            Next
            Application.DoEvents()
            If stopPlot Then Exit For
        Next
        ProgressBar1.Value = ProgressBar1.Maximum
        Me.Cursor = Cursors.Default
        cmdClose.Enabled = True
        cmdGenerate.Enabled = True
        cmdCopy.Enabled = True
        ucTargetFlow.Enabled = True
        cmbResolution.Enabled = True
        cmbPlotType.Enabled = True
        cmbFlowCloseness.Enabled = True
        MyOutlinePen.Dispose()
        MyFillBrush.Dispose()

        'Redraw the picture box
        pbGraph.Refresh()
    End Sub
#End Region

#Region "Enable Stopping"
    Private Sub frmFlowMap_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' The designer sets KeyPreview to True, so Escape reaches the form even while a child
        ' control has focus. The flag is checked only after DoEvents.
        If e.KeyCode = Keys.Escape Then stopPlot = True
    End Sub

    Private Sub ucTargetFlow_TextAltered(ByVal sender As Object) Handles ucTargetFlow.TextAltered
        targetFlow = ucTargetFlow.ReturnValue
    End Sub
#End Region

#Region "Graphnode copy submitbutton_click()"
    Private Sub cmdCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCopy.Click
        Dim MsgB As New ACI_Message_Box.ACIMsgBox
        ' The whole form is captured, so the axis labels and legend are copied along with the map.
        System.Windows.Forms.Clipboard.SetImage(CaptureControl(Me))
        MsgB.Display(LocalizedText.GetString("sPlotImgInClip"), MsgBoxStyle.OkOnly, "eRCM Viewer", "", LocalizedText.GetString("sOk"), "", Nothing, Nothing)
    End Sub
#End Region

    ''' <summary>
    ''' Runs a full ACI_DesiredFlowIn1VLine on every move in plot type 0. This changes Kernel state
    ''' and the limited fields. Static mx and my keep the last screen position; their starting value
    ''' of 0,0 forces the first evaluation.
    ''' </summary>
    Private Sub pbGraph_MouseMove(sender As Object, e As MouseEventArgs) Handles pbGraph.MouseMove
        'Variables
        Static mx, my As Long

        Dim szTmp1 As String
        Dim DesiredFlowPt As PointF
        Dim xmin, ymin, xmax, ymax As Single

        If cmbPlotType.SelectedIndex = 0 Then

            ' The bounds are parsed back from the axis label text, so hover pressures carry the
            ' labels' two-decimal rounding.
            xmin = ucTargetFlow.Convert(ParseFloatOrZero(lblXAxis5.Text), UnitTypeEnum.TypePressure, PressureUnit, "psiG")
            xmax = ucTargetFlow.Convert(ParseFloatOrZero(lblXAxis0.Text), UnitTypeEnum.TypePressure, PressureUnit, "psiG")

            ymin = ucTargetFlow.Convert(ParseFloatOrZero(lblYAxis0.Text), UnitTypeEnum.TypePressure, PressureUnit, "psiG")
            ymax = ucTargetFlow.Convert(ParseFloatOrZero(lblYAxis5.Text), UnitTypeEnum.TypePressure, PressureUnit, "psiG")

            'Check to see if the mouse is stationary or is it moving
            If (mx = 0 And my = 0) Then
                DesiredFlowPt = ToClientCoordinates(pbGraph.PointToClient(Control.MousePosition), pbGraph, xmax, xmin, ymax, ymin) 'Get the coordinates of the graph based on the current mouse cursor location
            ElseIf ((System.Math.Abs(Control.MousePosition.X - mx) > 0) Or (System.Math.Abs(Control.MousePosition.Y - my) > 0)) Then
                DesiredFlowPt = ToClientCoordinates(pbGraph.PointToClient(Control.MousePosition), pbGraph, xmax, xmin, ymax, ymin) 'Get the coordinates of the graph based on the current mouse cursor location
            Else
                Exit Sub ' The mouse has not moved since the last evaluation
            End If


            'Check to see if the desired flow is achievable at this point
            If ACI_DesiredFlowIn1VLine(DesiredFlowPt.X, DesiredFlowPt.Y) = 0 Then
                szTmp1 = "Desired Flow achievable: Load Step=" _
                                & StepNames(limitedLoadStep) _
                                & ", Speed=" _
                                & Format(limitedSpeed, "###0") _
                                & ", Torque=" _
                                & Format(limitedTorque, "##0.0") _
                                & "%. "
            Else
                szTmp1 = "Desired Flow not achievable! "
            End If
            ' The point is evaluated in psiG and converted back only for display.
            DesiredFlowPt.X = ucTargetFlow.Convert(DesiredFlowPt.X, UnitTypeEnum.TypePressure, "psiG", PressureUnit)
            DesiredFlowPt.Y = ucTargetFlow.Convert(DesiredFlowPt.Y, UnitTypeEnum.TypePressure, "psiG", PressureUnit)
            szTmp1 = " Ps=" _
                            & Format(DesiredFlowPt.X, "####0.0") _
                            & PressureUnit _
                            & ", Pd=" _
                            & Format(DesiredFlowPt.Y, "####0.0") _
                            & PressureUnit _
                            & ", " _
                            & szTmp1

            ToolTip1.SetToolTip(pbGraph, szTmp1)
            mx = Control.MousePosition.X
            my = Control.MousePosition.Y
        End If
    End Sub
End Class
