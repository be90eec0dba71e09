''' <summary>
''' A dialog that lets the user choose new Y-axis limits for the curve plot on the main form's
''' selected tab. Tabs 0 and 2 are treated as power and every other tab as flow rate. On load, the
''' dialog fills both entry controls from _minValue and _maxValue, which the caller sets before
''' showing it, and labels six evenly spaced ticks. Editing either box relabels the ticks. Continue
''' checks that the maximum exceeds the minimum, sends the limits to the kernel, then converts them
''' to display units and stores them on MainForm. PlotHelpers.DialogAccepted tells the caller which
''' button closed the dialog.
''' </summary>
Public Class YAxisLimitsDialog
    Public _minValue As Single ' the original Y Axis Minimum
    Public _maxValue As Single  ' the original Y Axis Maximum
    ''' <summary>
    ''' Reset to False on every load.
    ''' </summary>
    Public _isDirty As Boolean     ' if true then settings were altered
    '
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    '
    Private Sub YAxisLimitsDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' note: tabs are zero based in .net
        If MainForm.tabCurves.SelectedIndex = 0 Or _
            MainForm.tabCurves.SelectedIndex = 2 Then
            ' then it is power
            ucNewYAxisMax.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePower
            ucNewYAxisMax.DisplayUnit = PlotHelpers.PowerUnit
            '5.28.2
            ucNewYAxisMax.ReturnUnit = "HP"
            '
            ucNewYAxisMin.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePower
            ucNewYAxisMin.DisplayUnit = PlotHelpers.PowerUnit
            '5.28.2
            ucNewYAxisMin.ReturnUnit = "HP"
        Else            ' flowrate
            ucNewYAxisMax.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeFlowRate
            ucNewYAxisMax.DisplayUnit = PlotHelpers.FlowRateUnit
            '5.28.2
            ucNewYAxisMax.ReturnUnit = "MMscfd"
            '
            ucNewYAxisMin.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeFlowRate
            ucNewYAxisMin.DisplayUnit = PlotHelpers.FlowRateUnit
            '5.28.2
            ucNewYAxisMin.ReturnUnit = "MMscfd"
        End If
        '
        ucNewYAxisMax.DisplayValue = Me._maxValue
        ' The entry controls show these in the current display unit, while ReturnValue gives them
        ' back in HP or MMscfd.
        ucNewYAxisMin.DisplayValue = Me._minValue
        '
        Dim yStep As Single
        '
        yStep = CSng(0.2 * (Me._maxValue - Me._minValue))
        '
        lblY0.Text = Format(Me._maxValue, "######0.00")
        ' The span is split into five equal steps from top to bottom. For example, min 0 and max
        ' 100 give a step of 20 and labels 100.00, 80.00, 60.00, 40.00, 20.00 and 0.00.
        lblY1.Text = Format(Me._minValue + (4 * yStep), "######0.00")
        lblY2.Text = Format(Me._minValue + (3 * yStep), "######0.00")
        lblY3.Text = Format(Me._minValue + (2 * yStep), "######0.00")
        lblY4.Text = Format(Me._minValue + (1 * yStep), "######0.00")
        lblY5.Text = Format(Me._minValue, "######0.00")
        '
        Me._isDirty = False
    End Sub
    '
    Private Sub cmdCancelYAxisChange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelYAxisChange.Click
        ' Cancel clears DialogAccepted, and Continue sets it.
        PlotHelpers.DialogAccepted = False
        Me.Close()
    End Sub
    '
    Private Sub cmdContinueYAxisChange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdContinueYAxisChange.Click
        ' test for valid values
        Dim newMax As Single
        Dim newMin As Single
        ' Both values are in the same return unit, so they can be compared directly. An equal or
        ' reversed pair leaves the dialog open and DialogAccepted untouched.
        If Me.ucNewYAxisMax.ReturnValue <= Me.ucNewYAxisMin.ReturnValue Then
            Dim msgBox As New ACI_Message_Box.ACIMsgBox
            msgBox.Display("The maximum can't be less than or equal to the minimum!", MsgBoxStyle.OkOnly, "Contoso's eRCM Viewer", "", "Ok", "", Nothing, Nothing)
            Exit Sub
        End If
        newMax = ucNewYAxisMax.ReturnValue
        newMin = ucNewYAxisMin.ReturnValue
        '
        With PlotHelpers.Kernel
            ' if choosing power then use standard conditions before sending values to APEX
            ' note: tab's zero based not one based in .net
            If MainForm.tabCurves.SelectedIndex = 0 Or _
                MainForm.tabCurves.SelectedIndex = 2 Then
                ' The kernel gets the limits in HP before the conversion below, so this call must
                ' come before newMax and newMin are overwritten.
                .ACI_SetFullMap(5, 0, newMax)    'Y3 Max
                .ACI_SetFullMap(4, 0, newMin)    'Y3 Min
                '
                newMax = _
                    CSng(MainForm.ucFlow.Convert(newMax, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit))
                '
                newMin = _
                    CSng(MainForm.ucFlow.Convert(newMin, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit))
            Else
                ' Flow-rate limits go to kernel slots 7 and 6, in MMscfd.
                .ACI_SetFullMap(7, 0, newMax)   'Y4 Max
                .ACI_SetFullMap(6, 0, newMin)   'Y4 Min
                '
                newMax = _
                    CSng(MainForm.ucFlow.Convert(newMax, UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit))
                '
                newMin = _
                    CSng(MainForm.ucFlow.Convert(newMin, UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", PlotHelpers.FlowRateUnit))
            End If
            ' MainForm stores the limits in the user's display unit, not the unit sent to the
            ' kernel.
            MainForm.sngYAxisMax = newMax
            MainForm.sngYAxisMin = newMin
        End With
        ' Set before closing, so the caller can read it once the dialog returns.
        PlotHelpers.DialogAccepted = True
        Me.Close()
    End Sub
    '
    Private Sub ucNewYAxis_TextAltered(ByVal sender As Object) Handles ucNewYAxisMin.TextAltered, ucNewYAxisMax.TextAltered
        Dim yMax As Single
        Dim yMin As Single
        Dim yStep As Single
        '
        yMax = CSng(ucNewYAxisMax.ActualText)
        yMin = CSng(ucNewYAxisMin.ActualText)
        '
        If yMax <= yMin Then
            ' This only affects the preview labels, and the boxes keep their text. For example,
            ' min 50 and max 40 become max 51, with a step of 0.2 and labels running from 51.00
            ' down to 50.00.
            yMax = yMin + CSng(1)
        End If
        '
        yStep = CSng(0.2 * (yMax - yMin))
        '
        lblY0.Text = Format(yMax, "#######0.00")
        lblY1.Text = Format(yMin + (4 * yStep), "#######0.00")
        lblY2.Text = Format(yMin + (3 * yStep), "#######0.00")
        lblY3.Text = Format(yMin + (2 * yStep), "#######0.00")
        lblY4.Text = Format(yMin + (1 * yStep), "#######0.00")
        lblY5.Text = Format(yMin, "#######0.00")
    End Sub
    Private Sub ucNewYAxis_EnterKeyPressed(ByVal sender As Object) Handles ucNewYAxisMin.EnterKeyPressed, ucNewYAxisMax.EnterKeyPressed
        ' Enter moves focus to the next tab-stop control and wraps around at the end.
        Me.SelectNextControl(CType(sender, UnitConversion.UnitConvert), True, True, True, True)
    End Sub
End Class
