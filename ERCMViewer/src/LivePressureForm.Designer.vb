<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LivePressureForm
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ucStgPs1 = New UnitConversion.UnitConvert()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblStgPd1 = New System.Windows.Forms.Label()
        Me.ucStgPd1 = New UnitConversion.UnitConvert()
        Me.lblStgPd2 = New System.Windows.Forms.Label()
        Me.lblStgPd3 = New System.Windows.Forms.Label()
        Me.ucStgPd3 = New UnitConversion.UnitConvert()
        Me.lblStgPd6 = New System.Windows.Forms.Label()
        Me.ucStgPd6 = New UnitConversion.UnitConvert()
        Me.lblStgPd5 = New System.Windows.Forms.Label()
        Me.ucStgPd5 = New UnitConversion.UnitConvert()
        Me.lblStgPd4 = New System.Windows.Forms.Label()
        Me.ucStgPd4 = New UnitConversion.UnitConvert()
        Me.ucStgPd2 = New UnitConversion.UnitConvert()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblLivePressUsed = New System.Windows.Forms.Label()
        Me.lblLoadStep = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkUseLivePressures = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(5, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(190, 16)
        Me.Label4.TabIndex = 71
        Me.Label4.Text = "Stage-1 Suction Pressure:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ucStgPs1
        '
        Me.ucStgPs1.ActualText = "0.000"
        Me.ucStgPs1.AtmPressure = 14.696!
        Me.ucStgPs1.AutoAdjustMinMax = False
        Me.ucStgPs1.BackColor = System.Drawing.Color.Transparent
        Me.ucStgPs1.BasePressurePSIA = 14.696!
        Me.ucStgPs1.BaseTemperatureR = 519.67!
        Me.ucStgPs1.BaseZ = 0.9971!
        Me.ucStgPs1.ControlFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucStgPs1.Density_g_cm3 = 1.0!
        Me.ucStgPs1.DisplayUnit = "psiG"
        Me.ucStgPs1.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucStgPs1.DisplayValue = 0.0!
        Me.ucStgPs1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucStgPs1.FormatNumber = "######0.000"
        Me.ucStgPs1.HideRightSide = False
        Me.ucStgPs1.HideSlider = False
        Me.ucStgPs1.HideTooltipOnTextbox = False
        Me.ucStgPs1.Location = New System.Drawing.Point(202, 70)
        Me.ucStgPs1.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucStgPs1.LockText = False
        Me.ucStgPs1.LockUnits = False
        Me.ucStgPs1.Margin = New System.Windows.Forms.Padding(0)
        Me.ucStgPs1.Max = 99999.0!
        Me.ucStgPs1.Min = -99999.0!
        Me.ucStgPs1.MoleWeight = 16.94745!
        Me.ucStgPs1.Name = "ucStgPs1"
        Me.ucStgPs1.Redraw = True
        Me.ucStgPs1.ReturnUnit = "psiG"
        Me.ucStgPs1.ReturnValue = 0.0!
        Me.ucStgPs1.ScrollBarLargeChange = 100
        Me.ucStgPs1.ScrollBarMax = 10099
        Me.ucStgPs1.ScrollBarMin = 0
        Me.ucStgPs1.ScrollBarSmallChange = 10
        Me.ucStgPs1.ShowOnlyUnits = False
        Me.ucStgPs1.Size = New System.Drawing.Size(152, 22)
        Me.ucStgPs1.SpecificGravity = 0.585!
        Me.ucStgPs1.SuppressMsgs = True
        Me.ucStgPs1.TabIndex = 1
        Me.ucStgPs1.TextBackColor = System.Drawing.Color.White
        Me.ucStgPs1.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucStgPs1.TextBoxWidth = 76
        Me.ucStgPs1.TextForeColor = System.Drawing.Color.Black
        Me.ucStgPs1.TurnsPerInch = 8.0!
        Me.ucStgPs1.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucStgPs1.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(339, 16)
        Me.Label1.TabIndex = 72
        Me.Label1.Text = "Enter Live Pressure Readings per Stage"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblStgPd1
        '
        Me.lblStgPd1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStgPd1.ForeColor = System.Drawing.Color.Black
        Me.lblStgPd1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStgPd1.Location = New System.Drawing.Point(5, 102)
        Me.lblStgPd1.Name = "lblStgPd1"
        Me.lblStgPd1.Size = New System.Drawing.Size(190, 16)
        Me.lblStgPd1.TabIndex = 74
        Me.lblStgPd1.Text = "Stage-1 Discharge Pressure:"
        Me.lblStgPd1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ucStgPd1
        '
        Me.ucStgPd1.ActualText = "0.000"
        Me.ucStgPd1.AtmPressure = 14.696!
        Me.ucStgPd1.AutoAdjustMinMax = False
        Me.ucStgPd1.BackColor = System.Drawing.Color.Transparent
        Me.ucStgPd1.BasePressurePSIA = 14.696!
        Me.ucStgPd1.BaseTemperatureR = 519.67!
        Me.ucStgPd1.BaseZ = 0.9971!
        Me.ucStgPd1.ControlFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucStgPd1.Density_g_cm3 = 1.0!
        Me.ucStgPd1.DisplayUnit = "psiG"
        Me.ucStgPd1.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucStgPd1.DisplayValue = 0.0!
        Me.ucStgPd1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucStgPd1.FormatNumber = "######0.000"
        Me.ucStgPd1.HideRightSide = False
        Me.ucStgPd1.HideSlider = False
        Me.ucStgPd1.HideTooltipOnTextbox = False
        Me.ucStgPd1.Location = New System.Drawing.Point(202, 100)
        Me.ucStgPd1.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucStgPd1.LockText = False
        Me.ucStgPd1.LockUnits = False
        Me.ucStgPd1.Margin = New System.Windows.Forms.Padding(0)
        Me.ucStgPd1.Max = 99999.0!
        Me.ucStgPd1.Min = -99999.0!
        Me.ucStgPd1.MoleWeight = 16.94745!
        Me.ucStgPd1.Name = "ucStgPd1"
        Me.ucStgPd1.Redraw = True
        Me.ucStgPd1.ReturnUnit = "psiG"
        Me.ucStgPd1.ReturnValue = 0.0!
        Me.ucStgPd1.ScrollBarLargeChange = 100
        Me.ucStgPd1.ScrollBarMax = 10099
        Me.ucStgPd1.ScrollBarMin = 0
        Me.ucStgPd1.ScrollBarSmallChange = 10
        Me.ucStgPd1.ShowOnlyUnits = False
        Me.ucStgPd1.Size = New System.Drawing.Size(152, 22)
        Me.ucStgPd1.SpecificGravity = 0.585!
        Me.ucStgPd1.SuppressMsgs = True
        Me.ucStgPd1.TabIndex = 2
        Me.ucStgPd1.TextBackColor = System.Drawing.Color.White
        Me.ucStgPd1.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucStgPd1.TextBoxWidth = 76
        Me.ucStgPd1.TextForeColor = System.Drawing.Color.Black
        Me.ucStgPd1.TurnsPerInch = 8.0!
        Me.ucStgPd1.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucStgPd1.UnitsForeColor = System.Drawing.Color.Black
        '
        'lblStgPd2
        '
        Me.lblStgPd2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStgPd2.ForeColor = System.Drawing.Color.Black
        Me.lblStgPd2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStgPd2.Location = New System.Drawing.Point(5, 133)
        Me.lblStgPd2.Name = "lblStgPd2"
        Me.lblStgPd2.Size = New System.Drawing.Size(190, 16)
        Me.lblStgPd2.TabIndex = 76
        Me.lblStgPd2.Text = "Stage-2 Discharge Pressure:"
        Me.lblStgPd2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblStgPd3
        '
        Me.lblStgPd3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStgPd3.ForeColor = System.Drawing.Color.Black
        Me.lblStgPd3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStgPd3.Location = New System.Drawing.Point(5, 166)
        Me.lblStgPd3.Name = "lblStgPd3"
        Me.lblStgPd3.Size = New System.Drawing.Size(190, 16)
        Me.lblStgPd3.TabIndex = 78
        Me.lblStgPd3.Text = "Stage-3 Discharge Pressure:"
        Me.lblStgPd3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ucStgPd3
        '
        Me.ucStgPd3.ActualText = "0.000"
        Me.ucStgPd3.AtmPressure = 14.696!
        Me.ucStgPd3.AutoAdjustMinMax = False
        Me.ucStgPd3.BackColor = System.Drawing.Color.Transparent
        Me.ucStgPd3.BasePressurePSIA = 14.696!
        Me.ucStgPd3.BaseTemperatureR = 519.67!
        Me.ucStgPd3.BaseZ = 0.9971!
        Me.ucStgPd3.ControlFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucStgPd3.Density_g_cm3 = 1.0!
        Me.ucStgPd3.DisplayUnit = "psiG"
        Me.ucStgPd3.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucStgPd3.DisplayValue = 0.0!
        Me.ucStgPd3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucStgPd3.FormatNumber = "######0.000"
        Me.ucStgPd3.HideRightSide = False
        Me.ucStgPd3.HideSlider = False
        Me.ucStgPd3.HideTooltipOnTextbox = False
        Me.ucStgPd3.Location = New System.Drawing.Point(202, 165)
        Me.ucStgPd3.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucStgPd3.LockText = False
        Me.ucStgPd3.LockUnits = False
        Me.ucStgPd3.Margin = New System.Windows.Forms.Padding(0)
        Me.ucStgPd3.Max = 99999.0!
        Me.ucStgPd3.Min = -99999.0!
        Me.ucStgPd3.MoleWeight = 16.94745!
        Me.ucStgPd3.Name = "ucStgPd3"
        Me.ucStgPd3.Redraw = True
        Me.ucStgPd3.ReturnUnit = "psiG"
        Me.ucStgPd3.ReturnValue = 0.0!
        Me.ucStgPd3.ScrollBarLargeChange = 100
        Me.ucStgPd3.ScrollBarMax = 10099
        Me.ucStgPd3.ScrollBarMin = 0
        Me.ucStgPd3.ScrollBarSmallChange = 10
        Me.ucStgPd3.ShowOnlyUnits = False
        Me.ucStgPd3.Size = New System.Drawing.Size(152, 22)
        Me.ucStgPd3.SpecificGravity = 0.585!
        Me.ucStgPd3.SuppressMsgs = True
        Me.ucStgPd3.TabIndex = 4
        Me.ucStgPd3.TextBackColor = System.Drawing.Color.White
        Me.ucStgPd3.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucStgPd3.TextBoxWidth = 76
        Me.ucStgPd3.TextForeColor = System.Drawing.Color.Black
        Me.ucStgPd3.TurnsPerInch = 8.0!
        Me.ucStgPd3.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucStgPd3.UnitsForeColor = System.Drawing.Color.Black
        '
        'lblStgPd6
        '
        Me.lblStgPd6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStgPd6.ForeColor = System.Drawing.Color.Black
        Me.lblStgPd6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStgPd6.Location = New System.Drawing.Point(5, 264)
        Me.lblStgPd6.Name = "lblStgPd6"
        Me.lblStgPd6.Size = New System.Drawing.Size(190, 16)
        Me.lblStgPd6.TabIndex = 84
        Me.lblStgPd6.Text = "Stage-6 Discharge Pressure:"
        Me.lblStgPd6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ucStgPd6
        '
        Me.ucStgPd6.ActualText = "0.000"
        Me.ucStgPd6.AtmPressure = 14.696!
        Me.ucStgPd6.AutoAdjustMinMax = False
        Me.ucStgPd6.BackColor = System.Drawing.Color.Transparent
        Me.ucStgPd6.BasePressurePSIA = 14.696!
        Me.ucStgPd6.BaseTemperatureR = 519.67!
        Me.ucStgPd6.BaseZ = 0.9971!
        Me.ucStgPd6.ControlFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucStgPd6.Density_g_cm3 = 1.0!
        Me.ucStgPd6.DisplayUnit = "psiG"
        Me.ucStgPd6.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucStgPd6.DisplayValue = 0.0!
        Me.ucStgPd6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucStgPd6.FormatNumber = "######0.000"
        Me.ucStgPd6.HideRightSide = False
        Me.ucStgPd6.HideSlider = False
        Me.ucStgPd6.HideTooltipOnTextbox = False
        Me.ucStgPd6.Location = New System.Drawing.Point(202, 262)
        Me.ucStgPd6.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucStgPd6.LockText = False
        Me.ucStgPd6.LockUnits = False
        Me.ucStgPd6.Margin = New System.Windows.Forms.Padding(0)
        Me.ucStgPd6.Max = 99999.0!
        Me.ucStgPd6.Min = -99999.0!
        Me.ucStgPd6.MoleWeight = 16.94745!
        Me.ucStgPd6.Name = "ucStgPd6"
        Me.ucStgPd6.Redraw = True
        Me.ucStgPd6.ReturnUnit = "psiG"
        Me.ucStgPd6.ReturnValue = 0.0!
        Me.ucStgPd6.ScrollBarLargeChange = 100
        Me.ucStgPd6.ScrollBarMax = 10099
        Me.ucStgPd6.ScrollBarMin = 0
        Me.ucStgPd6.ScrollBarSmallChange = 10
        Me.ucStgPd6.ShowOnlyUnits = False
        Me.ucStgPd6.Size = New System.Drawing.Size(152, 22)
        Me.ucStgPd6.SpecificGravity = 0.585!
        Me.ucStgPd6.SuppressMsgs = True
        Me.ucStgPd6.TabIndex = 7
        Me.ucStgPd6.TextBackColor = System.Drawing.Color.White
        Me.ucStgPd6.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucStgPd6.TextBoxWidth = 76
        Me.ucStgPd6.TextForeColor = System.Drawing.Color.Black
        Me.ucStgPd6.TurnsPerInch = 8.0!
        Me.ucStgPd6.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucStgPd6.UnitsForeColor = System.Drawing.Color.Black
        '
        'lblStgPd5
        '
        Me.lblStgPd5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStgPd5.ForeColor = System.Drawing.Color.Black
        Me.lblStgPd5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStgPd5.Location = New System.Drawing.Point(5, 230)
        Me.lblStgPd5.Name = "lblStgPd5"
        Me.lblStgPd5.Size = New System.Drawing.Size(190, 16)
        Me.lblStgPd5.TabIndex = 82
        Me.lblStgPd5.Text = "Stage-5 Discharge Pressure:"
        Me.lblStgPd5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ucStgPd5
        '
        Me.ucStgPd5.ActualText = "0.000"
        Me.ucStgPd5.AtmPressure = 14.696!
        Me.ucStgPd5.AutoAdjustMinMax = False
        Me.ucStgPd5.BackColor = System.Drawing.Color.Transparent
        Me.ucStgPd5.BasePressurePSIA = 14.696!
        Me.ucStgPd5.BaseTemperatureR = 519.67!
        Me.ucStgPd5.BaseZ = 0.9971!
        Me.ucStgPd5.ControlFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucStgPd5.Density_g_cm3 = 1.0!
        Me.ucStgPd5.DisplayUnit = "psiG"
        Me.ucStgPd5.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucStgPd5.DisplayValue = 0.0!
        Me.ucStgPd5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucStgPd5.FormatNumber = "######0.000"
        Me.ucStgPd5.HideRightSide = False
        Me.ucStgPd5.HideSlider = False
        Me.ucStgPd5.HideTooltipOnTextbox = False
        Me.ucStgPd5.Location = New System.Drawing.Point(202, 229)
        Me.ucStgPd5.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucStgPd5.LockText = False
        Me.ucStgPd5.LockUnits = False
        Me.ucStgPd5.Margin = New System.Windows.Forms.Padding(0)
        Me.ucStgPd5.Max = 99999.0!
        Me.ucStgPd5.Min = -99999.0!
        Me.ucStgPd5.MoleWeight = 16.94745!
        Me.ucStgPd5.Name = "ucStgPd5"
        Me.ucStgPd5.Redraw = True
        Me.ucStgPd5.ReturnUnit = "psiG"
        Me.ucStgPd5.ReturnValue = 0.0!
        Me.ucStgPd5.ScrollBarLargeChange = 100
        Me.ucStgPd5.ScrollBarMax = 10099
        Me.ucStgPd5.ScrollBarMin = 0
        Me.ucStgPd5.ScrollBarSmallChange = 10
        Me.ucStgPd5.ShowOnlyUnits = False
        Me.ucStgPd5.Size = New System.Drawing.Size(152, 22)
        Me.ucStgPd5.SpecificGravity = 0.585!
        Me.ucStgPd5.SuppressMsgs = True
        Me.ucStgPd5.TabIndex = 6
        Me.ucStgPd5.TextBackColor = System.Drawing.Color.White
        Me.ucStgPd5.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucStgPd5.TextBoxWidth = 76
        Me.ucStgPd5.TextForeColor = System.Drawing.Color.Black
        Me.ucStgPd5.TurnsPerInch = 8.0!
        Me.ucStgPd5.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucStgPd5.UnitsForeColor = System.Drawing.Color.Black
        '
        'lblStgPd4
        '
        Me.lblStgPd4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStgPd4.ForeColor = System.Drawing.Color.Black
        Me.lblStgPd4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStgPd4.Location = New System.Drawing.Point(5, 198)
        Me.lblStgPd4.Name = "lblStgPd4"
        Me.lblStgPd4.Size = New System.Drawing.Size(190, 16)
        Me.lblStgPd4.TabIndex = 80
        Me.lblStgPd4.Text = "Stage-4 Discharge Pressure:"
        Me.lblStgPd4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ucStgPd4
        '
        Me.ucStgPd4.ActualText = "0.000"
        Me.ucStgPd4.AtmPressure = 14.696!
        Me.ucStgPd4.AutoAdjustMinMax = False
        Me.ucStgPd4.BackColor = System.Drawing.Color.Transparent
        Me.ucStgPd4.BasePressurePSIA = 14.696!
        Me.ucStgPd4.BaseTemperatureR = 519.67!
        Me.ucStgPd4.BaseZ = 0.9971!
        Me.ucStgPd4.ControlFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucStgPd4.Density_g_cm3 = 1.0!
        Me.ucStgPd4.DisplayUnit = "psiG"
        Me.ucStgPd4.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucStgPd4.DisplayValue = 0.0!
        Me.ucStgPd4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucStgPd4.FormatNumber = "######0.000"
        Me.ucStgPd4.HideRightSide = False
        Me.ucStgPd4.HideSlider = False
        Me.ucStgPd4.HideTooltipOnTextbox = False
        Me.ucStgPd4.Location = New System.Drawing.Point(202, 197)
        Me.ucStgPd4.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucStgPd4.LockText = False
        Me.ucStgPd4.LockUnits = False
        Me.ucStgPd4.Margin = New System.Windows.Forms.Padding(0)
        Me.ucStgPd4.Max = 99999.0!
        Me.ucStgPd4.Min = -99999.0!
        Me.ucStgPd4.MoleWeight = 16.94745!
        Me.ucStgPd4.Name = "ucStgPd4"
        Me.ucStgPd4.Redraw = True
        Me.ucStgPd4.ReturnUnit = "psiG"
        Me.ucStgPd4.ReturnValue = 0.0!
        Me.ucStgPd4.ScrollBarLargeChange = 100
        Me.ucStgPd4.ScrollBarMax = 10099
        Me.ucStgPd4.ScrollBarMin = 0
        Me.ucStgPd4.ScrollBarSmallChange = 10
        Me.ucStgPd4.ShowOnlyUnits = False
        Me.ucStgPd4.Size = New System.Drawing.Size(152, 22)
        Me.ucStgPd4.SpecificGravity = 0.585!
        Me.ucStgPd4.SuppressMsgs = True
        Me.ucStgPd4.TabIndex = 5
        Me.ucStgPd4.TextBackColor = System.Drawing.Color.White
        Me.ucStgPd4.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucStgPd4.TextBoxWidth = 76
        Me.ucStgPd4.TextForeColor = System.Drawing.Color.Black
        Me.ucStgPd4.TurnsPerInch = 8.0!
        Me.ucStgPd4.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucStgPd4.UnitsForeColor = System.Drawing.Color.Black
        '
        'ucStgPd2
        '
        Me.ucStgPd2.ActualText = "0.000"
        Me.ucStgPd2.AtmPressure = 14.696!
        Me.ucStgPd2.AutoAdjustMinMax = False
        Me.ucStgPd2.BackColor = System.Drawing.Color.Transparent
        Me.ucStgPd2.BasePressurePSIA = 14.696!
        Me.ucStgPd2.BaseTemperatureR = 519.67!
        Me.ucStgPd2.BaseZ = 0.9971!
        Me.ucStgPd2.ControlFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucStgPd2.Density_g_cm3 = 1.0!
        Me.ucStgPd2.DisplayUnit = "psiG"
        Me.ucStgPd2.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucStgPd2.DisplayValue = 0.0!
        Me.ucStgPd2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucStgPd2.FormatNumber = "######0.000"
        Me.ucStgPd2.HideRightSide = False
        Me.ucStgPd2.HideSlider = False
        Me.ucStgPd2.HideTooltipOnTextbox = False
        Me.ucStgPd2.Location = New System.Drawing.Point(202, 132)
        Me.ucStgPd2.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucStgPd2.LockText = False
        Me.ucStgPd2.LockUnits = False
        Me.ucStgPd2.Margin = New System.Windows.Forms.Padding(0)
        Me.ucStgPd2.Max = 99999.0!
        Me.ucStgPd2.Min = -99999.0!
        Me.ucStgPd2.MoleWeight = 16.94745!
        Me.ucStgPd2.Name = "ucStgPd2"
        Me.ucStgPd2.Redraw = True
        Me.ucStgPd2.ReturnUnit = "psiG"
        Me.ucStgPd2.ReturnValue = 0.0!
        Me.ucStgPd2.ScrollBarLargeChange = 100
        Me.ucStgPd2.ScrollBarMax = 10099
        Me.ucStgPd2.ScrollBarMin = 0
        Me.ucStgPd2.ScrollBarSmallChange = 10
        Me.ucStgPd2.ShowOnlyUnits = False
        Me.ucStgPd2.Size = New System.Drawing.Size(152, 22)
        Me.ucStgPd2.SpecificGravity = 0.585!
        Me.ucStgPd2.SuppressMsgs = True
        Me.ucStgPd2.TabIndex = 3
        Me.ucStgPd2.TextBackColor = System.Drawing.Color.White
        Me.ucStgPd2.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucStgPd2.TextBoxWidth = 76
        Me.ucStgPd2.TextForeColor = System.Drawing.Color.Black
        Me.ucStgPd2.TurnsPerInch = 8.0!
        Me.ucStgPd2.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucStgPd2.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(5, 321)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(190, 16)
        Me.Label9.TabIndex = 86
        Me.Label9.Text = "Live Pressures being Used:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLivePressUsed
        '
        Me.lblLivePressUsed.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLivePressUsed.ForeColor = System.Drawing.Color.Black
        Me.lblLivePressUsed.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLivePressUsed.Location = New System.Drawing.Point(200, 321)
        Me.lblLivePressUsed.Name = "lblLivePressUsed"
        Me.lblLivePressUsed.Size = New System.Drawing.Size(95, 16)
        Me.lblLivePressUsed.TabIndex = 87
        '
        'lblLoadStep
        '
        Me.lblLoadStep.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoadStep.ForeColor = System.Drawing.Color.Black
        Me.lblLoadStep.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLoadStep.Location = New System.Drawing.Point(200, 349)
        Me.lblLoadStep.Name = "lblLoadStep"
        Me.lblLoadStep.Size = New System.Drawing.Size(95, 16)
        Me.lblLoadStep.TabIndex = 89
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(5, 349)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(190, 16)
        Me.Label12.TabIndex = 88
        Me.Label12.Text = "Apparent Load Step:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkUseLivePressures
        '
        Me.chkUseLivePressures.AutoSize = True
        Me.chkUseLivePressures.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseLivePressures.Location = New System.Drawing.Point(119, 33)
        Me.chkUseLivePressures.Name = "chkUseLivePressures"
        Me.chkUseLivePressures.Size = New System.Drawing.Size(126, 18)
        Me.chkUseLivePressures.TabIndex = 0
        Me.chkUseLivePressures.Text = "Use Live Pressures"
        Me.chkUseLivePressures.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(14, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(337, 124)
        Me.Label2.TabIndex = 90
        Me.Label2.Text = "6/5/2025 moved to automation table form"
        '
        'frmLivePressureseRCMExpress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(365, 377)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkUseLivePressures)
        Me.Controls.Add(Me.lblLoadStep)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblLivePressUsed)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ucStgPd2)
        Me.Controls.Add(Me.lblStgPd6)
        Me.Controls.Add(Me.ucStgPd6)
        Me.Controls.Add(Me.lblStgPd5)
        Me.Controls.Add(Me.ucStgPd5)
        Me.Controls.Add(Me.lblStgPd4)
        Me.Controls.Add(Me.ucStgPd4)
        Me.Controls.Add(Me.lblStgPd3)
        Me.Controls.Add(Me.ucStgPd3)
        Me.Controls.Add(Me.lblStgPd2)
        Me.Controls.Add(Me.lblStgPd1)
        Me.Controls.Add(Me.ucStgPd1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ucStgPs1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLivePressureseRCMExpress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "eRCM Express Live Pressures"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ucStgPs1 As UnitConversion.UnitConvert
    Friend WithEvents Label1 As Label
    Friend WithEvents lblStgPd1 As Label
    Friend WithEvents ucStgPd1 As UnitConversion.UnitConvert
    Friend WithEvents lblStgPd2 As Label
    Friend WithEvents lblStgPd3 As Label
    Friend WithEvents ucStgPd3 As UnitConversion.UnitConvert
    Friend WithEvents lblStgPd6 As Label
    Friend WithEvents ucStgPd6 As UnitConversion.UnitConvert
    Friend WithEvents lblStgPd5 As Label
    Friend WithEvents ucStgPd5 As UnitConversion.UnitConvert
    Friend WithEvents lblStgPd4 As Label
    Friend WithEvents ucStgPd4 As UnitConversion.UnitConvert
    Friend WithEvents ucStgPd2 As UnitConversion.UnitConvert
    Friend WithEvents Label9 As Label
    Friend WithEvents lblLivePressUsed As Label
    Friend WithEvents lblLoadStep As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents chkUseLivePressures As CheckBox
    Friend WithEvents Label2 As Label
End Class
