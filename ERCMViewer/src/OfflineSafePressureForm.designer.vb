<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OfflineSafePressureForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OfflineSafePressureForm))
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ucMaxPd1 = New UnitConversion.UnitConvert()
        Me.ucMinPd1 = New UnitConversion.UnitConvert()
        Me.ucMaxPs1 = New UnitConversion.UnitConvert()
        Me.ucMinPs1 = New UnitConversion.UnitConvert()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ucMaxPd2 = New UnitConversion.UnitConvert()
        Me.ucMinPd2 = New UnitConversion.UnitConvert()
        Me.ucMaxPs2 = New UnitConversion.UnitConvert()
        Me.ucMinPs2 = New UnitConversion.UnitConvert()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(8, 7)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(355, 50)
        Me.Label47.TabIndex = 64
        Me.Label47.Text = "At current speed and load step, if suction and discharge pressure remain in one o" & _
            "r both ranges, current operating point is considered safe when disconnected from" & _
            " eRCM Express." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(18, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(207, 21)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "Minimum Suction Pressure:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(18, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(207, 21)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "Maximum Suction Pressure:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(18, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(207, 21)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "Maximum Discharge Pressure:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(18, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(207, 21)
        Me.Label4.TabIndex = 67
        Me.Label4.Text = "Minimum Discharge Pressure:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ucMaxPd1)
        Me.GroupBox1.Controls.Add(Me.ucMinPd1)
        Me.GroupBox1.Controls.Add(Me.ucMaxPs1)
        Me.GroupBox1.Controls.Add(Me.ucMinPs1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(11, 60)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 133)
        Me.GroupBox1.TabIndex = 69
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Area 1:"
        '
        'ucMaxPd1
        '
        Me.ucMaxPd1.ActualText = "0.0"
        Me.ucMaxPd1.AtmPressure = 14.696!
        Me.ucMaxPd1.AutoAdjustMinMax = False
        Me.ucMaxPd1.BackColor = System.Drawing.Color.Transparent
        Me.ucMaxPd1.BasePressurePSIA = 14.696!
        Me.ucMaxPd1.BaseTemperatureR = 519.67!
        Me.ucMaxPd1.BaseZ = 0.9971!
        Me.ucMaxPd1.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMaxPd1.Density_g_cm3 = 1.0!
        Me.ucMaxPd1.DisplayUnit = "psiG"
        Me.ucMaxPd1.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucMaxPd1.DisplayValue = 0.0!
        Me.ucMaxPd1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMaxPd1.FormatNumber = "######0.0"
        Me.ucMaxPd1.HideRightSide = False
        Me.ucMaxPd1.HideSlider = False
        Me.ucMaxPd1.HideTooltipOnTextbox = False
        Me.ucMaxPd1.Location = New System.Drawing.Point(228, 108)
        Me.ucMaxPd1.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucMaxPd1.LockText = True
        Me.ucMaxPd1.LockUnits = False
        Me.ucMaxPd1.Margin = New System.Windows.Forms.Padding(0)
        Me.ucMaxPd1.Max = 99999!
        Me.ucMaxPd1.Min = -99999!
        Me.ucMaxPd1.MoleWeight = 16.94745!
        Me.ucMaxPd1.Name = "ucMaxPd1"
        Me.ucMaxPd1.Redraw = True
        Me.ucMaxPd1.ReturnUnit = "psiG"
        Me.ucMaxPd1.ReturnValue = 0.0!
        Me.ucMaxPd1.ScrollBarLargeChange = CType(100, Short)
        Me.ucMaxPd1.ScrollBarMax = CType(10099, Short)
        Me.ucMaxPd1.ScrollBarMin = CType(0, Short)
        Me.ucMaxPd1.ScrollBarSmallChange = CType(10, Short)
        Me.ucMaxPd1.ShowOnlyUnits = False
        Me.ucMaxPd1.Size = New System.Drawing.Size(148, 21)
        Me.ucMaxPd1.SpecificGravity = 0.585!
        Me.ucMaxPd1.SuppressMsgs = True
        Me.ucMaxPd1.TabIndex = 73
        Me.ucMaxPd1.TextBackColor = System.Drawing.Color.LightGray
        Me.ucMaxPd1.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucMaxPd1.TextBoxWidth = 74
        Me.ucMaxPd1.TextForeColor = System.Drawing.Color.Black
        Me.ucMaxPd1.TurnsPerInch = 8.0!
        Me.ucMaxPd1.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucMaxPd1.UnitsForeColor = System.Drawing.Color.Black
        '
        'ucMinPd1
        '
        Me.ucMinPd1.ActualText = "0.0"
        Me.ucMinPd1.AtmPressure = 14.696!
        Me.ucMinPd1.AutoAdjustMinMax = False
        Me.ucMinPd1.BackColor = System.Drawing.Color.Transparent
        Me.ucMinPd1.BasePressurePSIA = 14.696!
        Me.ucMinPd1.BaseTemperatureR = 519.67!
        Me.ucMinPd1.BaseZ = 0.9971!
        Me.ucMinPd1.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMinPd1.Density_g_cm3 = 1.0!
        Me.ucMinPd1.DisplayUnit = "psiG"
        Me.ucMinPd1.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucMinPd1.DisplayValue = 0.0!
        Me.ucMinPd1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMinPd1.FormatNumber = "######0.0"
        Me.ucMinPd1.HideRightSide = False
        Me.ucMinPd1.HideSlider = False
        Me.ucMinPd1.HideTooltipOnTextbox = False
        Me.ucMinPd1.Location = New System.Drawing.Point(228, 78)
        Me.ucMinPd1.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucMinPd1.LockText = True
        Me.ucMinPd1.LockUnits = False
        Me.ucMinPd1.Margin = New System.Windows.Forms.Padding(0)
        Me.ucMinPd1.Max = 99999!
        Me.ucMinPd1.Min = -99999!
        Me.ucMinPd1.MoleWeight = 16.94745!
        Me.ucMinPd1.Name = "ucMinPd1"
        Me.ucMinPd1.Redraw = True
        Me.ucMinPd1.ReturnUnit = "psiG"
        Me.ucMinPd1.ReturnValue = 0.0!
        Me.ucMinPd1.ScrollBarLargeChange = CType(100, Short)
        Me.ucMinPd1.ScrollBarMax = CType(10099, Short)
        Me.ucMinPd1.ScrollBarMin = CType(0, Short)
        Me.ucMinPd1.ScrollBarSmallChange = CType(10, Short)
        Me.ucMinPd1.ShowOnlyUnits = False
        Me.ucMinPd1.Size = New System.Drawing.Size(148, 21)
        Me.ucMinPd1.SpecificGravity = 0.585!
        Me.ucMinPd1.SuppressMsgs = True
        Me.ucMinPd1.TabIndex = 72
        Me.ucMinPd1.TextBackColor = System.Drawing.Color.LightGray
        Me.ucMinPd1.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucMinPd1.TextBoxWidth = 74
        Me.ucMinPd1.TextForeColor = System.Drawing.Color.Black
        Me.ucMinPd1.TurnsPerInch = 8.0!
        Me.ucMinPd1.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucMinPd1.UnitsForeColor = System.Drawing.Color.Black
        '
        'ucMaxPs1
        '
        Me.ucMaxPs1.ActualText = "0.0"
        Me.ucMaxPs1.AtmPressure = 14.696!
        Me.ucMaxPs1.AutoAdjustMinMax = False
        Me.ucMaxPs1.BackColor = System.Drawing.Color.Transparent
        Me.ucMaxPs1.BasePressurePSIA = 14.696!
        Me.ucMaxPs1.BaseTemperatureR = 519.67!
        Me.ucMaxPs1.BaseZ = 0.9971!
        Me.ucMaxPs1.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMaxPs1.Density_g_cm3 = 1.0!
        Me.ucMaxPs1.DisplayUnit = "psiG"
        Me.ucMaxPs1.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucMaxPs1.DisplayValue = 0.0!
        Me.ucMaxPs1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMaxPs1.FormatNumber = "######0.0"
        Me.ucMaxPs1.HideRightSide = False
        Me.ucMaxPs1.HideSlider = False
        Me.ucMaxPs1.HideTooltipOnTextbox = False
        Me.ucMaxPs1.Location = New System.Drawing.Point(228, 48)
        Me.ucMaxPs1.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucMaxPs1.LockText = True
        Me.ucMaxPs1.LockUnits = False
        Me.ucMaxPs1.Margin = New System.Windows.Forms.Padding(0)
        Me.ucMaxPs1.Max = 99999!
        Me.ucMaxPs1.Min = -99999!
        Me.ucMaxPs1.MoleWeight = 16.94745!
        Me.ucMaxPs1.Name = "ucMaxPs1"
        Me.ucMaxPs1.Redraw = True
        Me.ucMaxPs1.ReturnUnit = "psiG"
        Me.ucMaxPs1.ReturnValue = 0.0!
        Me.ucMaxPs1.ScrollBarLargeChange = CType(100, Short)
        Me.ucMaxPs1.ScrollBarMax = CType(10099, Short)
        Me.ucMaxPs1.ScrollBarMin = CType(0, Short)
        Me.ucMaxPs1.ScrollBarSmallChange = CType(10, Short)
        Me.ucMaxPs1.ShowOnlyUnits = False
        Me.ucMaxPs1.Size = New System.Drawing.Size(148, 21)
        Me.ucMaxPs1.SpecificGravity = 0.585!
        Me.ucMaxPs1.SuppressMsgs = True
        Me.ucMaxPs1.TabIndex = 71
        Me.ucMaxPs1.TextBackColor = System.Drawing.Color.LightGray
        Me.ucMaxPs1.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucMaxPs1.TextBoxWidth = 74
        Me.ucMaxPs1.TextForeColor = System.Drawing.Color.Black
        Me.ucMaxPs1.TurnsPerInch = 8.0!
        Me.ucMaxPs1.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucMaxPs1.UnitsForeColor = System.Drawing.Color.Black
        '
        'ucMinPs1
        '
        Me.ucMinPs1.ActualText = "0.0"
        Me.ucMinPs1.AtmPressure = 14.696!
        Me.ucMinPs1.AutoAdjustMinMax = False
        Me.ucMinPs1.BackColor = System.Drawing.Color.Transparent
        Me.ucMinPs1.BasePressurePSIA = 14.696!
        Me.ucMinPs1.BaseTemperatureR = 519.67!
        Me.ucMinPs1.BaseZ = 0.9971!
        Me.ucMinPs1.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMinPs1.Density_g_cm3 = 1.0!
        Me.ucMinPs1.DisplayUnit = "psiG"
        Me.ucMinPs1.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucMinPs1.DisplayValue = 0.0!
        Me.ucMinPs1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMinPs1.FormatNumber = "######0.0"
        Me.ucMinPs1.HideRightSide = False
        Me.ucMinPs1.HideSlider = False
        Me.ucMinPs1.HideTooltipOnTextbox = False
        Me.ucMinPs1.Location = New System.Drawing.Point(228, 18)
        Me.ucMinPs1.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucMinPs1.LockText = True
        Me.ucMinPs1.LockUnits = False
        Me.ucMinPs1.Margin = New System.Windows.Forms.Padding(0)
        Me.ucMinPs1.Max = 99999!
        Me.ucMinPs1.Min = -99999!
        Me.ucMinPs1.MoleWeight = 16.94745!
        Me.ucMinPs1.Name = "ucMinPs1"
        Me.ucMinPs1.Redraw = True
        Me.ucMinPs1.ReturnUnit = "psiG"
        Me.ucMinPs1.ReturnValue = 0.0!
        Me.ucMinPs1.ScrollBarLargeChange = CType(100, Short)
        Me.ucMinPs1.ScrollBarMax = CType(10099, Short)
        Me.ucMinPs1.ScrollBarMin = CType(0, Short)
        Me.ucMinPs1.ScrollBarSmallChange = CType(10, Short)
        Me.ucMinPs1.ShowOnlyUnits = False
        Me.ucMinPs1.Size = New System.Drawing.Size(148, 21)
        Me.ucMinPs1.SpecificGravity = 0.585!
        Me.ucMinPs1.SuppressMsgs = True
        Me.ucMinPs1.TabIndex = 70
        Me.ucMinPs1.TextBackColor = System.Drawing.Color.LightGray
        Me.ucMinPs1.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucMinPs1.TextBoxWidth = 74
        Me.ucMinPs1.TextForeColor = System.Drawing.Color.Black
        Me.ucMinPs1.TurnsPerInch = 8.0!
        Me.ucMinPs1.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucMinPs1.UnitsForeColor = System.Drawing.Color.Black
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ucMaxPd2)
        Me.GroupBox2.Controls.Add(Me.ucMinPd2)
        Me.GroupBox2.Controls.Add(Me.ucMaxPs2)
        Me.GroupBox2.Controls.Add(Me.ucMinPs2)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(11, 199)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(392, 133)
        Me.GroupBox2.TabIndex = 70
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Area 2:"
        '
        'ucMaxPd2
        '
        Me.ucMaxPd2.ActualText = "0.0"
        Me.ucMaxPd2.AtmPressure = 14.696!
        Me.ucMaxPd2.AutoAdjustMinMax = False
        Me.ucMaxPd2.BackColor = System.Drawing.Color.Transparent
        Me.ucMaxPd2.BasePressurePSIA = 14.696!
        Me.ucMaxPd2.BaseTemperatureR = 519.67!
        Me.ucMaxPd2.BaseZ = 0.9971!
        Me.ucMaxPd2.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMaxPd2.Density_g_cm3 = 1.0!
        Me.ucMaxPd2.DisplayUnit = "psiG"
        Me.ucMaxPd2.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucMaxPd2.DisplayValue = 0.0!
        Me.ucMaxPd2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMaxPd2.FormatNumber = "######0.0"
        Me.ucMaxPd2.HideRightSide = False
        Me.ucMaxPd2.HideSlider = False
        Me.ucMaxPd2.HideTooltipOnTextbox = False
        Me.ucMaxPd2.Location = New System.Drawing.Point(228, 108)
        Me.ucMaxPd2.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucMaxPd2.LockText = True
        Me.ucMaxPd2.LockUnits = False
        Me.ucMaxPd2.Margin = New System.Windows.Forms.Padding(0)
        Me.ucMaxPd2.Max = 99999!
        Me.ucMaxPd2.Min = -99999!
        Me.ucMaxPd2.MoleWeight = 16.94745!
        Me.ucMaxPd2.Name = "ucMaxPd2"
        Me.ucMaxPd2.Redraw = True
        Me.ucMaxPd2.ReturnUnit = "psiG"
        Me.ucMaxPd2.ReturnValue = 0.0!
        Me.ucMaxPd2.ScrollBarLargeChange = CType(100, Short)
        Me.ucMaxPd2.ScrollBarMax = CType(10099, Short)
        Me.ucMaxPd2.ScrollBarMin = CType(0, Short)
        Me.ucMaxPd2.ScrollBarSmallChange = CType(10, Short)
        Me.ucMaxPd2.ShowOnlyUnits = False
        Me.ucMaxPd2.Size = New System.Drawing.Size(148, 21)
        Me.ucMaxPd2.SpecificGravity = 0.585!
        Me.ucMaxPd2.SuppressMsgs = True
        Me.ucMaxPd2.TabIndex = 73
        Me.ucMaxPd2.TextBackColor = System.Drawing.Color.LightGray
        Me.ucMaxPd2.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucMaxPd2.TextBoxWidth = 74
        Me.ucMaxPd2.TextForeColor = System.Drawing.Color.Black
        Me.ucMaxPd2.TurnsPerInch = 8.0!
        Me.ucMaxPd2.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucMaxPd2.UnitsForeColor = System.Drawing.Color.Black
        '
        'ucMinPd2
        '
        Me.ucMinPd2.ActualText = "0.0"
        Me.ucMinPd2.AtmPressure = 14.696!
        Me.ucMinPd2.AutoAdjustMinMax = False
        Me.ucMinPd2.BackColor = System.Drawing.Color.Transparent
        Me.ucMinPd2.BasePressurePSIA = 14.696!
        Me.ucMinPd2.BaseTemperatureR = 519.67!
        Me.ucMinPd2.BaseZ = 0.9971!
        Me.ucMinPd2.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMinPd2.Density_g_cm3 = 1.0!
        Me.ucMinPd2.DisplayUnit = "psiG"
        Me.ucMinPd2.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucMinPd2.DisplayValue = 0.0!
        Me.ucMinPd2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMinPd2.FormatNumber = "######0.0"
        Me.ucMinPd2.HideRightSide = False
        Me.ucMinPd2.HideSlider = False
        Me.ucMinPd2.HideTooltipOnTextbox = False
        Me.ucMinPd2.Location = New System.Drawing.Point(228, 78)
        Me.ucMinPd2.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucMinPd2.LockText = True
        Me.ucMinPd2.LockUnits = False
        Me.ucMinPd2.Margin = New System.Windows.Forms.Padding(0)
        Me.ucMinPd2.Max = 99999!
        Me.ucMinPd2.Min = -99999!
        Me.ucMinPd2.MoleWeight = 16.94745!
        Me.ucMinPd2.Name = "ucMinPd2"
        Me.ucMinPd2.Redraw = True
        Me.ucMinPd2.ReturnUnit = "psiG"
        Me.ucMinPd2.ReturnValue = 0.0!
        Me.ucMinPd2.ScrollBarLargeChange = CType(100, Short)
        Me.ucMinPd2.ScrollBarMax = CType(10099, Short)
        Me.ucMinPd2.ScrollBarMin = CType(0, Short)
        Me.ucMinPd2.ScrollBarSmallChange = CType(10, Short)
        Me.ucMinPd2.ShowOnlyUnits = False
        Me.ucMinPd2.Size = New System.Drawing.Size(148, 21)
        Me.ucMinPd2.SpecificGravity = 0.585!
        Me.ucMinPd2.SuppressMsgs = True
        Me.ucMinPd2.TabIndex = 72
        Me.ucMinPd2.TextBackColor = System.Drawing.Color.LightGray
        Me.ucMinPd2.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucMinPd2.TextBoxWidth = 74
        Me.ucMinPd2.TextForeColor = System.Drawing.Color.Black
        Me.ucMinPd2.TurnsPerInch = 8.0!
        Me.ucMinPd2.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucMinPd2.UnitsForeColor = System.Drawing.Color.Black
        '
        'ucMaxPs2
        '
        Me.ucMaxPs2.ActualText = "0.0"
        Me.ucMaxPs2.AtmPressure = 14.696!
        Me.ucMaxPs2.AutoAdjustMinMax = False
        Me.ucMaxPs2.BackColor = System.Drawing.Color.Transparent
        Me.ucMaxPs2.BasePressurePSIA = 14.696!
        Me.ucMaxPs2.BaseTemperatureR = 519.67!
        Me.ucMaxPs2.BaseZ = 0.9971!
        Me.ucMaxPs2.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMaxPs2.Density_g_cm3 = 1.0!
        Me.ucMaxPs2.DisplayUnit = "psiG"
        Me.ucMaxPs2.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucMaxPs2.DisplayValue = 0.0!
        Me.ucMaxPs2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMaxPs2.FormatNumber = "######0.0"
        Me.ucMaxPs2.HideRightSide = False
        Me.ucMaxPs2.HideSlider = False
        Me.ucMaxPs2.HideTooltipOnTextbox = False
        Me.ucMaxPs2.Location = New System.Drawing.Point(228, 48)
        Me.ucMaxPs2.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucMaxPs2.LockText = True
        Me.ucMaxPs2.LockUnits = False
        Me.ucMaxPs2.Margin = New System.Windows.Forms.Padding(0)
        Me.ucMaxPs2.Max = 99999!
        Me.ucMaxPs2.Min = -99999!
        Me.ucMaxPs2.MoleWeight = 16.94745!
        Me.ucMaxPs2.Name = "ucMaxPs2"
        Me.ucMaxPs2.Redraw = True
        Me.ucMaxPs2.ReturnUnit = "psiG"
        Me.ucMaxPs2.ReturnValue = 0.0!
        Me.ucMaxPs2.ScrollBarLargeChange = CType(100, Short)
        Me.ucMaxPs2.ScrollBarMax = CType(10099, Short)
        Me.ucMaxPs2.ScrollBarMin = CType(0, Short)
        Me.ucMaxPs2.ScrollBarSmallChange = CType(10, Short)
        Me.ucMaxPs2.ShowOnlyUnits = False
        Me.ucMaxPs2.Size = New System.Drawing.Size(148, 21)
        Me.ucMaxPs2.SpecificGravity = 0.585!
        Me.ucMaxPs2.SuppressMsgs = True
        Me.ucMaxPs2.TabIndex = 71
        Me.ucMaxPs2.TextBackColor = System.Drawing.Color.LightGray
        Me.ucMaxPs2.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucMaxPs2.TextBoxWidth = 74
        Me.ucMaxPs2.TextForeColor = System.Drawing.Color.Black
        Me.ucMaxPs2.TurnsPerInch = 8.0!
        Me.ucMaxPs2.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucMaxPs2.UnitsForeColor = System.Drawing.Color.Black
        '
        'ucMinPs2
        '
        Me.ucMinPs2.ActualText = "0.0"
        Me.ucMinPs2.AtmPressure = 14.696!
        Me.ucMinPs2.AutoAdjustMinMax = False
        Me.ucMinPs2.BackColor = System.Drawing.Color.Transparent
        Me.ucMinPs2.BasePressurePSIA = 14.696!
        Me.ucMinPs2.BaseTemperatureR = 519.67!
        Me.ucMinPs2.BaseZ = 0.9971!
        Me.ucMinPs2.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMinPs2.Density_g_cm3 = 1.0!
        Me.ucMinPs2.DisplayUnit = "psiG"
        Me.ucMinPs2.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucMinPs2.DisplayValue = 0.0!
        Me.ucMinPs2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMinPs2.FormatNumber = "######0.0"
        Me.ucMinPs2.HideRightSide = False
        Me.ucMinPs2.HideSlider = False
        Me.ucMinPs2.HideTooltipOnTextbox = False
        Me.ucMinPs2.Location = New System.Drawing.Point(228, 18)
        Me.ucMinPs2.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucMinPs2.LockText = True
        Me.ucMinPs2.LockUnits = False
        Me.ucMinPs2.Margin = New System.Windows.Forms.Padding(0)
        Me.ucMinPs2.Max = 99999!
        Me.ucMinPs2.Min = -99999!
        Me.ucMinPs2.MoleWeight = 16.94745!
        Me.ucMinPs2.Name = "ucMinPs2"
        Me.ucMinPs2.Redraw = True
        Me.ucMinPs2.ReturnUnit = "psiG"
        Me.ucMinPs2.ReturnValue = 0.0!
        Me.ucMinPs2.ScrollBarLargeChange = CType(100, Short)
        Me.ucMinPs2.ScrollBarMax = CType(10099, Short)
        Me.ucMinPs2.ScrollBarMin = CType(0, Short)
        Me.ucMinPs2.ScrollBarSmallChange = CType(10, Short)
        Me.ucMinPs2.ShowOnlyUnits = False
        Me.ucMinPs2.Size = New System.Drawing.Size(148, 21)
        Me.ucMinPs2.SpecificGravity = 0.585!
        Me.ucMinPs2.SuppressMsgs = True
        Me.ucMinPs2.TabIndex = 70
        Me.ucMinPs2.TextBackColor = System.Drawing.Color.LightGray
        Me.ucMinPs2.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucMinPs2.TextBoxWidth = 74
        Me.ucMinPs2.TextForeColor = System.Drawing.Color.Black
        Me.ucMinPs2.TurnsPerInch = 8.0!
        Me.ucMinPs2.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucMinPs2.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(18, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(207, 21)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "Minimum Suction Pressure:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(18, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(207, 21)
        Me.Label6.TabIndex = 68
        Me.Label6.Text = "Maximum Discharge Pressure:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(18, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(207, 21)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "Maximum Suction Pressure:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(18, 78)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(207, 21)
        Me.Label8.TabIndex = 67
        Me.Label8.Text = "Minimum Discharge Pressure:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Black
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(26, 144)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(337, 124)
        Me.Label9.TabIndex = 71
        Me.Label9.Text = "6/5/2025 moved to automation table form"
        '
        'frmOfflineSafePressureAreas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(407, 338)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label47)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOfflineSafePressureAreas"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Offline Safe Pressure Ranges"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ucMaxPd1 As UnitConversion.UnitConvert
    Friend WithEvents ucMinPd1 As UnitConversion.UnitConvert
    Friend WithEvents ucMaxPs1 As UnitConversion.UnitConvert
    Friend WithEvents ucMinPs1 As UnitConversion.UnitConvert
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ucMaxPd2 As UnitConversion.UnitConvert
    Friend WithEvents ucMinPd2 As UnitConversion.UnitConvert
    Friend WithEvents ucMaxPs2 As UnitConversion.UnitConvert
    Friend WithEvents ucMinPs2 As UnitConversion.UnitConvert
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As Label
End Class
