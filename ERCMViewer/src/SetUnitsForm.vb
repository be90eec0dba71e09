' Lets the user choose display units for eight plotted quantities, reading and writing shared
' values held in PlotHelpers. On load, each unit control is filled from its PlotHelpers value.
' Save writes back only the units that differ and sets PlotHelpers.HasData for each one it
' changes. Each quick-set menu item overwrites all eight units with a fixed preset, whatever the
' controls show. Every button and menu path ends by closing the form, and Cancel writes nothing.
Imports UnitConversion

Public Class SetUnitsForm

    Public Sub New()
        ' InitializeComponent creates the unit controls and menu, so it must run before the Load
        ' handler fills them.
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub SetUnitsForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Load the current units
        ucFlowUnits.DisplayUnit = PlotHelpers.FlowRateUnit
        ucPressureUnits.DisplayUnit = PlotHelpers.PressureUnit
        ucTemperatureUnits.DisplayUnit = PlotHelpers.TemperatureLabel
        ucFuelRateUnits.DisplayUnit = PlotHelpers.FuelRateUnit
        ucLoadUnits.DisplayUnit = PlotHelpers.PowerUnit
        ucStrokeUnits.DisplayUnit = PlotHelpers.StrokeUnit
        ucDistanceUnits.DisplayUnit = PlotHelpers.LengthUnit
        ucForceUnits.DisplayUnit = PlotHelpers.ForceUnit

    End Sub

    ''' <summary>
    ''' Each control is compared with the current PlotHelpers value, so unchanged fields are not
    ''' rewritten. For example, if only pressure moves from psiG to kpag, only PressureUnit is
    ''' assigned. HasData is only ever set to True here, never back to False, so it keeps its
    ''' earlier value when nothing changed.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click

        'Save Units
        If ucFlowUnits.DisplayUnit <> PlotHelpers.FlowRateUnit Then
            PlotHelpers.FlowRateUnit = ucFlowUnits.DisplayUnit
            PlotHelpers.HasData = True
        End If

        If ucPressureUnits.DisplayUnit <> PlotHelpers.PressureUnit Then
            PlotHelpers.PressureUnit = ucPressureUnits.DisplayUnit
            PlotHelpers.HasData = True
        End If

        If ucTemperatureUnits.DisplayUnit <> PlotHelpers.TemperatureLabel Then
            PlotHelpers.TemperatureLabel = ucTemperatureUnits.DisplayUnit
            PlotHelpers.HasData = True
        End If

        If ucFuelRateUnits.DisplayUnit <> PlotHelpers.FuelRateUnit Then
            PlotHelpers.FuelRateUnit = ucFuelRateUnits.DisplayUnit
            PlotHelpers.HasData = True
        End If

        If ucLoadUnits.DisplayUnit <> PlotHelpers.PowerUnit Then
            PlotHelpers.PowerUnit = ucLoadUnits.DisplayUnit
            PlotHelpers.HasData = True
        End If

        If ucStrokeUnits.DisplayUnit <> PlotHelpers.StrokeUnit Then
            PlotHelpers.StrokeUnit = ucStrokeUnits.DisplayUnit
            PlotHelpers.HasData = True
        End If


        If ucDistanceUnits.DisplayUnit <> PlotHelpers.LengthUnit Then
            PlotHelpers.LengthUnit = ucDistanceUnits.DisplayUnit
            PlotHelpers.HasData = True
        End If

        If ucForceUnits.DisplayUnit <> PlotHelpers.ForceUnit Then
            PlotHelpers.ForceUnit = ucForceUnits.DisplayUnit
            PlotHelpers.HasData = True
        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' Closing without copying anything discards whatever was picked in the controls.
    ''' </summary>
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The preset assigns every unit with no comparison, so HasData ends up True even if the values
    ''' already matched. The repeated HasData assignments have the same effect as a single one.
    ''' </summary>
    Private Sub mnuEnglish_Click(sender As Object, e As EventArgs) Handles mnuEnglish.Click
        PlotHelpers.FlowRateUnit = "MMscfd"
        PlotHelpers.HasData = True

        PlotHelpers.PressureUnit = "psiG"
        PlotHelpers.HasData = True

        PlotHelpers.TemperatureLabel = "deg F"
        PlotHelpers.HasData = True

        PlotHelpers.FuelRateUnit = "scf/hr"
        PlotHelpers.HasData = True

        PlotHelpers.PowerUnit = "hp"
        PlotHelpers.HasData = True

        PlotHelpers.StrokeUnit = "%"
        PlotHelpers.HasData = True

        PlotHelpers.LengthUnit = "in"
        PlotHelpers.HasData = True

        PlotHelpers.ForceUnit = "lbf"
        PlotHelpers.HasData = True

        Me.Close()
    End Sub

    ''' <summary>
    ''' This preset differs from mnuMetricKPA only in power (KW instead of HP) and length (mm
    ''' instead of in).
    ''' </summary>
    Private Sub mnuCanadian_Click(sender As Object, e As EventArgs) Handles mnuCanadian.Click
        PlotHelpers.FlowRateUnit = "Mscmd"
        PlotHelpers.HasData = True

        PlotHelpers.PressureUnit = "kpag"
        PlotHelpers.HasData = True

        PlotHelpers.TemperatureLabel = "deg C"
        PlotHelpers.HasData = True

        PlotHelpers.FuelRateUnit = "scm/hr"
        PlotHelpers.HasData = True

        PlotHelpers.PowerUnit = "KW"
        PlotHelpers.HasData = True

        PlotHelpers.StrokeUnit = "%"
        PlotHelpers.HasData = True

        PlotHelpers.LengthUnit = "mm"
        PlotHelpers.HasData = True

        PlotHelpers.ForceUnit = "kg"
        PlotHelpers.HasData = True

        Me.Close()
    End Sub
    ''' <summary>
    ''' This preset matches mnuCanadian except for flow (MMscmd instead of Mscmd) and pressure (barg
    ''' instead of kpag).
    ''' </summary>
    Private Sub mnuMetricBar_Click(sender As Object, e As EventArgs) Handles mnuMetricBar.Click
        PlotHelpers.FlowRateUnit = "MMscmd"
        PlotHelpers.HasData = True

        PlotHelpers.PressureUnit = "barg"
        PlotHelpers.HasData = True

        PlotHelpers.TemperatureLabel = "deg C"
        PlotHelpers.HasData = True

        PlotHelpers.FuelRateUnit = "scm/hr"
        PlotHelpers.HasData = True

        PlotHelpers.PowerUnit = "KW"
        PlotHelpers.HasData = True

        PlotHelpers.StrokeUnit = "%"
        PlotHelpers.HasData = True

        PlotHelpers.LengthUnit = "mm"
        PlotHelpers.HasData = True

        PlotHelpers.ForceUnit = "kg"
        PlotHelpers.HasData = True

        Me.Close()
    End Sub

    ''' <summary>
    ''' The power string here is upper-case HP, whereas the English preset writes lower-case hp.
    ''' </summary>
    Private Sub mnuMetricKPA_Click(sender As Object, e As EventArgs) Handles mnuMetricKPA.Click
        PlotHelpers.FlowRateUnit = "Mscmd"
        PlotHelpers.HasData = True

        PlotHelpers.PressureUnit = "kpag"
        PlotHelpers.HasData = True

        PlotHelpers.TemperatureLabel = "deg C"
        PlotHelpers.HasData = True

        PlotHelpers.FuelRateUnit = "scm/hr"
        PlotHelpers.HasData = True

        PlotHelpers.PowerUnit = "HP"
        PlotHelpers.HasData = True

        PlotHelpers.StrokeUnit = "%"
        PlotHelpers.HasData = True

        PlotHelpers.LengthUnit = "in"
        PlotHelpers.HasData = True

        PlotHelpers.ForceUnit = "kg"
        PlotHelpers.HasData = True

        Me.Close()
    End Sub

    Private Sub cmdQuickSets_Click(sender As Object, e As EventArgs) Handles cmdQuickSets.Click
        ' The presets are reached only through this menu, which opens at the mouse pointer's
        ' screen position.
        mnuQuicks.Show(Cursor.Position)
    End Sub
End Class
