<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetUnitsForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SetUnitsForm))
        Me.ucPressureUnits = New UnitConversion.UnitConvert()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ucTemperatureUnits = New UnitConversion.UnitConvert()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ucLoadUnits = New UnitConversion.UnitConvert()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ucFlowUnits = New UnitConversion.UnitConvert()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ucFuelRateUnits = New UnitConversion.UnitConvert()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ucStrokeUnits = New UnitConversion.UnitConvert()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.ucForceUnits = New UnitConversion.UnitConvert()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ucDistanceUnits = New UnitConversion.UnitConvert()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdQuickSets = New System.Windows.Forms.Button()
        Me.mnuQuicks = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuEnglish = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCanadian = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMetricBar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMetricKPA = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQuicks.SuspendLayout()
        Me.SuspendLayout()
        '
        'ucPressureUnits
        '
        Me.ucPressureUnits.ActualText = "0.0"
        Me.ucPressureUnits.AtmPressure = 14.696!
        Me.ucPressureUnits.AutoAdjustMinMax = False
        Me.ucPressureUnits.BackColor = System.Drawing.Color.Transparent
        Me.ucPressureUnits.BasePressurePSIA = 14.696!
        Me.ucPressureUnits.BaseTemperatureR = 519.67!
        Me.ucPressureUnits.BaseZ = 0.9971!
        Me.ucPressureUnits.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucPressureUnits.Density_g_cm3 = 1.0!
        Me.ucPressureUnits.DisplayUnit = "psiG"
        Me.ucPressureUnits.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucPressureUnits.DisplayValue = 0!
        resources.ApplyResources(Me.ucPressureUnits, "ucPressureUnits")
        Me.ucPressureUnits.FormatNumber = "######0.0"
        Me.ucPressureUnits.HideRightSide = False
        Me.ucPressureUnits.HideSlider = False
        Me.ucPressureUnits.HideTooltipOnTextbox = False
        Me.ucPressureUnits.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucPressureUnits.LockText = False
        Me.ucPressureUnits.LockUnits = False
        Me.ucPressureUnits.Max = 99999.0!
        Me.ucPressureUnits.Min = -99999.0!
        Me.ucPressureUnits.MoleWeight = 16.94745!
        Me.ucPressureUnits.Name = "ucPressureUnits"
        Me.ucPressureUnits.Redraw = True
        Me.ucPressureUnits.ReturnUnit = "psiG"
        Me.ucPressureUnits.ReturnValue = 0!
        Me.ucPressureUnits.ScrollBarLargeChange = 100
        Me.ucPressureUnits.ScrollBarMax = 10099
        Me.ucPressureUnits.ScrollBarMin = 0
        Me.ucPressureUnits.ScrollBarSmallChange = 10
        Me.ucPressureUnits.ShowOnlyUnits = True
        Me.ucPressureUnits.SpecificGravity = 0.585!
        Me.ucPressureUnits.SuppressMsgs = True
        Me.ucPressureUnits.TextBackColor = System.Drawing.Color.Gainsboro
        Me.ucPressureUnits.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucPressureUnits.TextBoxWidth = 0
        Me.ucPressureUnits.TextForeColor = System.Drawing.Color.Black
        Me.ucPressureUnits.TurnsPerInch = 8.0!
        Me.ucPressureUnits.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucPressureUnits.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'ucTemperatureUnits
        '
        Me.ucTemperatureUnits.ActualText = "0.0"
        Me.ucTemperatureUnits.AtmPressure = 14.696!
        Me.ucTemperatureUnits.AutoAdjustMinMax = False
        Me.ucTemperatureUnits.BackColor = System.Drawing.Color.Transparent
        Me.ucTemperatureUnits.BasePressurePSIA = 14.696!
        Me.ucTemperatureUnits.BaseTemperatureR = 519.67!
        Me.ucTemperatureUnits.BaseZ = 0.9971!
        Me.ucTemperatureUnits.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucTemperatureUnits.Density_g_cm3 = 1.0!
        Me.ucTemperatureUnits.DisplayUnit = "° F"
        Me.ucTemperatureUnits.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeTemperature
        Me.ucTemperatureUnits.DisplayValue = -7.459852E-06!
        resources.ApplyResources(Me.ucTemperatureUnits, "ucTemperatureUnits")
        Me.ucTemperatureUnits.FormatNumber = "######0.0"
        Me.ucTemperatureUnits.HideRightSide = False
        Me.ucTemperatureUnits.HideSlider = False
        Me.ucTemperatureUnits.HideTooltipOnTextbox = False
        Me.ucTemperatureUnits.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucTemperatureUnits.LockText = False
        Me.ucTemperatureUnits.LockUnits = False
        Me.ucTemperatureUnits.Max = 99999.0!
        Me.ucTemperatureUnits.Min = -99999.0!
        Me.ucTemperatureUnits.MoleWeight = 16.94745!
        Me.ucTemperatureUnits.Name = "ucTemperatureUnits"
        Me.ucTemperatureUnits.Redraw = True
        Me.ucTemperatureUnits.ReturnUnit = "° F"
        Me.ucTemperatureUnits.ReturnValue = -7.459852E-06!
        Me.ucTemperatureUnits.ScrollBarLargeChange = 100
        Me.ucTemperatureUnits.ScrollBarMax = 10099
        Me.ucTemperatureUnits.ScrollBarMin = 0
        Me.ucTemperatureUnits.ScrollBarSmallChange = 10
        Me.ucTemperatureUnits.ShowOnlyUnits = True
        Me.ucTemperatureUnits.SpecificGravity = 0.585!
        Me.ucTemperatureUnits.SuppressMsgs = True
        Me.ucTemperatureUnits.TextBackColor = System.Drawing.Color.Gainsboro
        Me.ucTemperatureUnits.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucTemperatureUnits.TextBoxWidth = 0
        Me.ucTemperatureUnits.TextForeColor = System.Drawing.Color.Black
        Me.ucTemperatureUnits.TurnsPerInch = 8.0!
        Me.ucTemperatureUnits.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucTemperatureUnits.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'ucLoadUnits
        '
        Me.ucLoadUnits.ActualText = "0.0"
        Me.ucLoadUnits.AtmPressure = 14.696!
        Me.ucLoadUnits.AutoAdjustMinMax = False
        Me.ucLoadUnits.BackColor = System.Drawing.Color.Transparent
        Me.ucLoadUnits.BasePressurePSIA = 14.696!
        Me.ucLoadUnits.BaseTemperatureR = 519.67!
        Me.ucLoadUnits.BaseZ = 0.9971!
        Me.ucLoadUnits.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucLoadUnits.Density_g_cm3 = 1.0!
        Me.ucLoadUnits.DisplayUnit = "HP"
        Me.ucLoadUnits.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePower
        Me.ucLoadUnits.DisplayValue = 0!
        resources.ApplyResources(Me.ucLoadUnits, "ucLoadUnits")
        Me.ucLoadUnits.FormatNumber = "######0.0"
        Me.ucLoadUnits.HideRightSide = False
        Me.ucLoadUnits.HideSlider = False
        Me.ucLoadUnits.HideTooltipOnTextbox = False
        Me.ucLoadUnits.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucLoadUnits.LockText = False
        Me.ucLoadUnits.LockUnits = False
        Me.ucLoadUnits.Max = 99999.0!
        Me.ucLoadUnits.Min = -99999.0!
        Me.ucLoadUnits.MoleWeight = 16.94745!
        Me.ucLoadUnits.Name = "ucLoadUnits"
        Me.ucLoadUnits.Redraw = True
        Me.ucLoadUnits.ReturnUnit = "HP"
        Me.ucLoadUnits.ReturnValue = 0!
        Me.ucLoadUnits.ScrollBarLargeChange = 100
        Me.ucLoadUnits.ScrollBarMax = 10099
        Me.ucLoadUnits.ScrollBarMin = 0
        Me.ucLoadUnits.ScrollBarSmallChange = 10
        Me.ucLoadUnits.ShowOnlyUnits = True
        Me.ucLoadUnits.SpecificGravity = 0.585!
        Me.ucLoadUnits.SuppressMsgs = True
        Me.ucLoadUnits.TextBackColor = System.Drawing.Color.Gainsboro
        Me.ucLoadUnits.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucLoadUnits.TextBoxWidth = 0
        Me.ucLoadUnits.TextForeColor = System.Drawing.Color.Black
        Me.ucLoadUnits.TurnsPerInch = 8.0!
        Me.ucLoadUnits.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucLoadUnits.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'ucFlowUnits
        '
        Me.ucFlowUnits.ActualText = "0.0"
        Me.ucFlowUnits.AtmPressure = 14.696!
        Me.ucFlowUnits.AutoAdjustMinMax = False
        Me.ucFlowUnits.BackColor = System.Drawing.Color.Transparent
        Me.ucFlowUnits.BasePressurePSIA = 14.696!
        Me.ucFlowUnits.BaseTemperatureR = 519.67!
        Me.ucFlowUnits.BaseZ = 0.9971!
        Me.ucFlowUnits.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucFlowUnits.Density_g_cm3 = 1.0!
        Me.ucFlowUnits.DisplayUnit = "ft³/hr"
        Me.ucFlowUnits.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeFlowRate
        Me.ucFlowUnits.DisplayValue = 0!
        resources.ApplyResources(Me.ucFlowUnits, "ucFlowUnits")
        Me.ucFlowUnits.FormatNumber = "######0.0"
        Me.ucFlowUnits.HideRightSide = False
        Me.ucFlowUnits.HideSlider = False
        Me.ucFlowUnits.HideTooltipOnTextbox = False
        Me.ucFlowUnits.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucFlowUnits.LockText = False
        Me.ucFlowUnits.LockUnits = False
        Me.ucFlowUnits.Max = 99999.0!
        Me.ucFlowUnits.Min = -99999.0!
        Me.ucFlowUnits.MoleWeight = 16.94745!
        Me.ucFlowUnits.Name = "ucFlowUnits"
        Me.ucFlowUnits.Redraw = True
        Me.ucFlowUnits.ReturnUnit = "MMscfd"
        Me.ucFlowUnits.ReturnValue = 0!
        Me.ucFlowUnits.ScrollBarLargeChange = 100
        Me.ucFlowUnits.ScrollBarMax = 10099
        Me.ucFlowUnits.ScrollBarMin = 0
        Me.ucFlowUnits.ScrollBarSmallChange = 10
        Me.ucFlowUnits.ShowOnlyUnits = True
        Me.ucFlowUnits.SpecificGravity = 0.585!
        Me.ucFlowUnits.SuppressMsgs = True
        Me.ucFlowUnits.TextBackColor = System.Drawing.Color.Gainsboro
        Me.ucFlowUnits.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucFlowUnits.TextBoxWidth = 0
        Me.ucFlowUnits.TextForeColor = System.Drawing.Color.Black
        Me.ucFlowUnits.TurnsPerInch = 8.0!
        Me.ucFlowUnits.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucFlowUnits.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'ucFuelRateUnits
        '
        Me.ucFuelRateUnits.ActualText = "0.0"
        Me.ucFuelRateUnits.AtmPressure = 14.696!
        Me.ucFuelRateUnits.AutoAdjustMinMax = False
        Me.ucFuelRateUnits.BackColor = System.Drawing.Color.Transparent
        Me.ucFuelRateUnits.BasePressurePSIA = 14.696!
        Me.ucFuelRateUnits.BaseTemperatureR = 519.67!
        Me.ucFuelRateUnits.BaseZ = 0.9971!
        Me.ucFuelRateUnits.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucFuelRateUnits.Density_g_cm3 = 1.0!
        Me.ucFuelRateUnits.DisplayUnit = "scf/hr"
        Me.ucFuelRateUnits.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeFuelRate
        Me.ucFuelRateUnits.DisplayValue = 0!
        resources.ApplyResources(Me.ucFuelRateUnits, "ucFuelRateUnits")
        Me.ucFuelRateUnits.FormatNumber = "######0.0"
        Me.ucFuelRateUnits.HideRightSide = False
        Me.ucFuelRateUnits.HideSlider = False
        Me.ucFuelRateUnits.HideTooltipOnTextbox = False
        Me.ucFuelRateUnits.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucFuelRateUnits.LockText = False
        Me.ucFuelRateUnits.LockUnits = False
        Me.ucFuelRateUnits.Max = 99999.0!
        Me.ucFuelRateUnits.Min = -99999.0!
        Me.ucFuelRateUnits.MoleWeight = 16.94745!
        Me.ucFuelRateUnits.Name = "ucFuelRateUnits"
        Me.ucFuelRateUnits.Redraw = True
        Me.ucFuelRateUnits.ReturnUnit = "scf/hr"
        Me.ucFuelRateUnits.ReturnValue = 0!
        Me.ucFuelRateUnits.ScrollBarLargeChange = 100
        Me.ucFuelRateUnits.ScrollBarMax = 10099
        Me.ucFuelRateUnits.ScrollBarMin = 0
        Me.ucFuelRateUnits.ScrollBarSmallChange = 10
        Me.ucFuelRateUnits.ShowOnlyUnits = True
        Me.ucFuelRateUnits.SpecificGravity = 0.585!
        Me.ucFuelRateUnits.SuppressMsgs = True
        Me.ucFuelRateUnits.TextBackColor = System.Drawing.Color.Gainsboro
        Me.ucFuelRateUnits.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucFuelRateUnits.TextBoxWidth = 0
        Me.ucFuelRateUnits.TextForeColor = System.Drawing.Color.Black
        Me.ucFuelRateUnits.TurnsPerInch = 8.0!
        Me.ucFuelRateUnits.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucFuelRateUnits.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'ucStrokeUnits
        '
        Me.ucStrokeUnits.ActualText = "0.0"
        Me.ucStrokeUnits.AtmPressure = 14.696!
        Me.ucStrokeUnits.AutoAdjustMinMax = False
        Me.ucStrokeUnits.BackColor = System.Drawing.Color.Transparent
        Me.ucStrokeUnits.BasePressurePSIA = 14.696!
        Me.ucStrokeUnits.BaseTemperatureR = 519.67!
        Me.ucStrokeUnits.BaseZ = 0.9971!
        Me.ucStrokeUnits.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucStrokeUnits.Density_g_cm3 = 1.0!
        Me.ucStrokeUnits.DisplayUnit = "in"
        Me.ucStrokeUnits.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeStroke
        Me.ucStrokeUnits.DisplayValue = 0!
        resources.ApplyResources(Me.ucStrokeUnits, "ucStrokeUnits")
        Me.ucStrokeUnits.FormatNumber = "######0.0"
        Me.ucStrokeUnits.HideRightSide = False
        Me.ucStrokeUnits.HideSlider = False
        Me.ucStrokeUnits.HideTooltipOnTextbox = False
        Me.ucStrokeUnits.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucStrokeUnits.LockText = False
        Me.ucStrokeUnits.LockUnits = False
        Me.ucStrokeUnits.Max = 99999.0!
        Me.ucStrokeUnits.Min = -99999.0!
        Me.ucStrokeUnits.MoleWeight = 16.94745!
        Me.ucStrokeUnits.Name = "ucStrokeUnits"
        Me.ucStrokeUnits.Redraw = True
        Me.ucStrokeUnits.ReturnUnit = "in"
        Me.ucStrokeUnits.ReturnValue = 0!
        Me.ucStrokeUnits.ScrollBarLargeChange = 100
        Me.ucStrokeUnits.ScrollBarMax = 10099
        Me.ucStrokeUnits.ScrollBarMin = 0
        Me.ucStrokeUnits.ScrollBarSmallChange = 10
        Me.ucStrokeUnits.ShowOnlyUnits = True
        Me.ucStrokeUnits.SpecificGravity = 0.585!
        Me.ucStrokeUnits.SuppressMsgs = True
        Me.ucStrokeUnits.TextBackColor = System.Drawing.Color.Gainsboro
        Me.ucStrokeUnits.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucStrokeUnits.TextBoxWidth = 0
        Me.ucStrokeUnits.TextForeColor = System.Drawing.Color.Black
        Me.ucStrokeUnits.TurnsPerInch = 8.0!
        Me.ucStrokeUnits.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucStrokeUnits.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.cmdSave, "cmdSave")
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.cmdCancel, "cmdCancel")
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'ucForceUnits
        '
        Me.ucForceUnits.ActualText = "0.0"
        Me.ucForceUnits.AtmPressure = 14.696!
        Me.ucForceUnits.AutoAdjustMinMax = False
        Me.ucForceUnits.BackColor = System.Drawing.Color.Transparent
        Me.ucForceUnits.BasePressurePSIA = 14.696!
        Me.ucForceUnits.BaseTemperatureR = 519.67!
        Me.ucForceUnits.BaseZ = 0.9971!
        Me.ucForceUnits.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucForceUnits.Density_g_cm3 = 1.0!
        Me.ucForceUnits.DisplayUnit = "lbf"
        Me.ucForceUnits.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeForce
        Me.ucForceUnits.DisplayValue = 0!
        resources.ApplyResources(Me.ucForceUnits, "ucForceUnits")
        Me.ucForceUnits.FormatNumber = "######0.0"
        Me.ucForceUnits.HideRightSide = False
        Me.ucForceUnits.HideSlider = False
        Me.ucForceUnits.HideTooltipOnTextbox = False
        Me.ucForceUnits.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucForceUnits.LockText = False
        Me.ucForceUnits.LockUnits = False
        Me.ucForceUnits.Max = 99999.0!
        Me.ucForceUnits.Min = -99999.0!
        Me.ucForceUnits.MoleWeight = 16.94745!
        Me.ucForceUnits.Name = "ucForceUnits"
        Me.ucForceUnits.Redraw = True
        Me.ucForceUnits.ReturnUnit = "lbf"
        Me.ucForceUnits.ReturnValue = 0!
        Me.ucForceUnits.ScrollBarLargeChange = 100
        Me.ucForceUnits.ScrollBarMax = 10099
        Me.ucForceUnits.ScrollBarMin = 0
        Me.ucForceUnits.ScrollBarSmallChange = 10
        Me.ucForceUnits.ShowOnlyUnits = True
        Me.ucForceUnits.SpecificGravity = 0.585!
        Me.ucForceUnits.SuppressMsgs = True
        Me.ucForceUnits.TextBackColor = System.Drawing.Color.Gainsboro
        Me.ucForceUnits.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucForceUnits.TextBoxWidth = 0
        Me.ucForceUnits.TextForeColor = System.Drawing.Color.Black
        Me.ucForceUnits.TurnsPerInch = 8.0!
        Me.ucForceUnits.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucForceUnits.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'ucDistanceUnits
        '
        Me.ucDistanceUnits.ActualText = "0.0"
        Me.ucDistanceUnits.AtmPressure = 14.696!
        Me.ucDistanceUnits.AutoAdjustMinMax = False
        Me.ucDistanceUnits.BackColor = System.Drawing.Color.Transparent
        Me.ucDistanceUnits.BasePressurePSIA = 14.696!
        Me.ucDistanceUnits.BaseTemperatureR = 519.67!
        Me.ucDistanceUnits.BaseZ = 0.9971!
        Me.ucDistanceUnits.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucDistanceUnits.Density_g_cm3 = 1.0!
        Me.ucDistanceUnits.DisplayUnit = "in"
        Me.ucDistanceUnits.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeDistance
        Me.ucDistanceUnits.DisplayValue = 0!
        resources.ApplyResources(Me.ucDistanceUnits, "ucDistanceUnits")
        Me.ucDistanceUnits.FormatNumber = "######0.0"
        Me.ucDistanceUnits.HideRightSide = False
        Me.ucDistanceUnits.HideSlider = False
        Me.ucDistanceUnits.HideTooltipOnTextbox = False
        Me.ucDistanceUnits.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucDistanceUnits.LockText = False
        Me.ucDistanceUnits.LockUnits = False
        Me.ucDistanceUnits.Max = 99999.0!
        Me.ucDistanceUnits.Min = -99999.0!
        Me.ucDistanceUnits.MoleWeight = 16.94745!
        Me.ucDistanceUnits.Name = "ucDistanceUnits"
        Me.ucDistanceUnits.Redraw = True
        Me.ucDistanceUnits.ReturnUnit = "in"
        Me.ucDistanceUnits.ReturnValue = 0!
        Me.ucDistanceUnits.ScrollBarLargeChange = 100
        Me.ucDistanceUnits.ScrollBarMax = 10099
        Me.ucDistanceUnits.ScrollBarMin = 0
        Me.ucDistanceUnits.ScrollBarSmallChange = 10
        Me.ucDistanceUnits.ShowOnlyUnits = True
        Me.ucDistanceUnits.SpecificGravity = 0.585!
        Me.ucDistanceUnits.SuppressMsgs = True
        Me.ucDistanceUnits.TextBackColor = System.Drawing.Color.Gainsboro
        Me.ucDistanceUnits.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucDistanceUnits.TextBoxWidth = 0
        Me.ucDistanceUnits.TextForeColor = System.Drawing.Color.Black
        Me.ucDistanceUnits.TurnsPerInch = 8.0!
        Me.ucDistanceUnits.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucDistanceUnits.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'cmdQuickSets
        '
        Me.cmdQuickSets.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.cmdQuickSets, "cmdQuickSets")
        Me.cmdQuickSets.Name = "cmdQuickSets"
        Me.cmdQuickSets.UseVisualStyleBackColor = False
        '
        'mnuQuicks
        '
        Me.mnuQuicks.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEnglish, Me.mnuCanadian, Me.mnuMetricBar, Me.mnuMetricKPA})
        Me.mnuQuicks.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.mnuQuicks, "mnuQuicks")
        '
        'mnuEnglish
        '
        Me.mnuEnglish.Name = "mnuEnglish"
        resources.ApplyResources(Me.mnuEnglish, "mnuEnglish")
        '
        'mnuCanadian
        '
        Me.mnuCanadian.Name = "mnuCanadian"
        resources.ApplyResources(Me.mnuCanadian, "mnuCanadian")
        '
        'mnuMetricBar
        '
        Me.mnuMetricBar.Name = "mnuMetricBar"
        resources.ApplyResources(Me.mnuMetricBar, "mnuMetricBar")
        '
        'mnuMetricKPA
        '
        Me.mnuMetricKPA.Name = "mnuMetricKPA"
        resources.ApplyResources(Me.mnuMetricKPA, "mnuMetricKPA")
        '
        'frmSetUnits
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.Controls.Add(Me.cmdQuickSets)
        Me.Controls.Add(Me.ucDistanceUnits)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ucForceUnits)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.ucStrokeUnits)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ucFuelRateUnits)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ucFlowUnits)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ucLoadUnits)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ucTemperatureUnits)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ucPressureUnits)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetUnits"
        Me.ShowInTaskbar = False
        Me.mnuQuicks.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ucPressureUnits As UnitConversion.UnitConvert
    Friend WithEvents Label1 As Label
    Friend WithEvents ucTemperatureUnits As UnitConversion.UnitConvert
    Friend WithEvents Label2 As Label
    Friend WithEvents ucLoadUnits As UnitConversion.UnitConvert
    Friend WithEvents Label3 As Label
    Friend WithEvents ucFlowUnits As UnitConversion.UnitConvert
    Friend WithEvents Label4 As Label
    Friend WithEvents ucFuelRateUnits As UnitConversion.UnitConvert
    Friend WithEvents Label5 As Label
    Friend WithEvents ucStrokeUnits As UnitConversion.UnitConvert
    Friend WithEvents Label6 As Label
    Friend WithEvents cmdSave As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents ucForceUnits As UnitConversion.UnitConvert
    Friend WithEvents Label7 As Label
    Friend WithEvents ucDistanceUnits As UnitConversion.UnitConvert
    Friend WithEvents Label8 As Label
    Friend WithEvents cmdQuickSets As Button
    Friend WithEvents mnuQuicks As ContextMenuStrip
    Friend WithEvents mnuEnglish As ToolStripMenuItem
    Friend WithEvents mnuCanadian As ToolStripMenuItem
    Friend WithEvents mnuMetricBar As ToolStripMenuItem
    Friend WithEvents mnuMetricKPA As ToolStripMenuItem
End Class
