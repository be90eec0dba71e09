<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConversionForm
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

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConversionForm))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbLoadStep1 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbLoadStep2 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ucSpeed1 = New UnitConversion.UnitConvert()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ucSpeed2 = New UnitConversion.UnitConvert()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ucSpeed3 = New UnitConversion.UnitConvert()
        Me.DischargePressureStep = New UnitConversion.UnitConvert()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DischargePressureMax = New UnitConversion.UnitConvert()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DischargePressureMin = New UnitConversion.UnitConvert()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SuctionPressureStep = New UnitConversion.UnitConvert()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SuctionPressureMax = New UnitConversion.UnitConvert()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.SuctionPressureMin = New UnitConversion.UnitConvert()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Stage1TempStep = New UnitConversion.UnitConvert()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Stage1TempMax = New UnitConversion.UnitConvert()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Stage1TempMin = New UnitConversion.UnitConvert()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ucTs2_3 = New UnitConversion.UnitConvert()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ucTs2_2 = New UnitConversion.UnitConvert()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.SeriesConverter21 = New UnitConversion.UnitConvert()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.SeriesConverter3 = New UnitConversion.UnitConvert()
        Me.SeriesConverter4 = New UnitConversion.UnitConvert()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.SeriesConverter5 = New UnitConversion.UnitConvert()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.SeriesConverter6 = New UnitConversion.UnitConvert()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ucMinTorque = New UnitConversion.UnitConvert()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ucMaxTorque = New UnitConversion.UnitConvert()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ucTorqueInc = New UnitConversion.UnitConvert()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lstItems = New System.Windows.Forms.CheckedListBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.chkErrorNumbers = New System.Windows.Forms.CheckBox()
        Me.chkAutomationItems = New System.Windows.Forms.CheckBox()
        Me.chkBetaFormat = New System.Windows.Forms.CheckBox()
        Me.chkSuppressNOGs = New System.Windows.Forms.CheckBox()
        Me.cmdSetFileName = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmdProceed = New System.Windows.Forms.Button()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.cmdListOptions = New System.Windows.Forms.Button()
        Me.mnuLstOpts = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuChkAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuUnchkAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDefaults = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.lblSpecial2StgText = New System.Windows.Forms.Label()
        Me.mnuLstOpts.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(705, 37)
        Me.Label1.TabIndex = 117
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(6, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(209, 16)
        Me.Label8.TabIndex = 118
        Me.Label8.Text = "Vary Load Steps from:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbLoadStep1
        '
        Me.cmbLoadStep1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoadStep1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmbLoadStep1.FormattingEnabled = True
        Me.cmbLoadStep1.Location = New System.Drawing.Point(221, 46)
        Me.cmbLoadStep1.Name = "cmbLoadStep1"
        Me.cmbLoadStep1.Size = New System.Drawing.Size(226, 21)
        Me.cmbLoadStep1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(451, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 16)
        Me.Label2.TabIndex = 120
        Me.Label2.Text = "to"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbLoadStep2
        '
        Me.cmbLoadStep2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoadStep2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmbLoadStep2.FormattingEnabled = True
        Me.cmbLoadStep2.Location = New System.Drawing.Point(479, 46)
        Me.cmbLoadStep2.Name = "cmbLoadStep2"
        Me.cmbLoadStep2.Size = New System.Drawing.Size(230, 21)
        Me.cmbLoadStep2.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(6, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(209, 16)
        Me.Label3.TabIndex = 122
        Me.Label3.Text = "Vary Speeds from:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ucSpeed1
        '
        Me.ucSpeed1.ActualText = "0"
        Me.ucSpeed1.AtmPressure = 14.696!
        Me.ucSpeed1.AutoAdjustMinMax = False
        Me.ucSpeed1.BackColor = System.Drawing.Color.Transparent
        Me.ucSpeed1.BasePressurePSIA = 14.696!
        Me.ucSpeed1.BaseTemperatureR = 519.67!
        Me.ucSpeed1.BaseZ = 0.9971!
        Me.ucSpeed1.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucSpeed1.Density_g_cm3 = 1.0!
        Me.ucSpeed1.DisplayUnit = "rpm"
        Me.ucSpeed1.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeSpeed
        Me.ucSpeed1.DisplayValue = 0!
        Me.ucSpeed1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucSpeed1.FormatNumber = "######0"
        Me.ucSpeed1.HideRightSide = True
        Me.ucSpeed1.HideSlider = False
        Me.ucSpeed1.HideTooltipOnTextbox = False
        Me.ucSpeed1.Location = New System.Drawing.Point(221, 77)
        Me.ucSpeed1.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucSpeed1.LockText = False
        Me.ucSpeed1.LockUnits = False
        Me.ucSpeed1.Margin = New System.Windows.Forms.Padding(0)
        Me.ucSpeed1.Max = 99999!
        Me.ucSpeed1.Min = -99999!
        Me.ucSpeed1.MoleWeight = 16.94745!
        Me.ucSpeed1.Name = "ucSpeed1"
        Me.ucSpeed1.Redraw = True
        Me.ucSpeed1.ReturnUnit = "rpm"
        Me.ucSpeed1.ReturnValue = 0.0!
        Me.ucSpeed1.ScrollBarLargeChange = 100
        Me.ucSpeed1.ScrollBarMax = 10099
        Me.ucSpeed1.ScrollBarMin = 0
        Me.ucSpeed1.ScrollBarSmallChange = 10
        Me.ucSpeed1.ShowOnlyUnits = False
        Me.ucSpeed1.Size = New System.Drawing.Size(60, 21)
        Me.ucSpeed1.SpecificGravity = 0.585!
        Me.ucSpeed1.SuppressMsgs = True
        Me.ucSpeed1.TabIndex = 2
        Me.ucSpeed1.TextBackColor = System.Drawing.Color.White
        Me.ucSpeed1.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucSpeed1.TextBoxWidth = CType(0, Long)
        Me.ucSpeed1.TextForeColor = System.Drawing.Color.Black
        Me.ucSpeed1.TurnsPerInch = 8.0!
        Me.ucSpeed1.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucSpeed1.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(284, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 16)
        Me.Label4.TabIndex = 124
        Me.Label4.Text = "to"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ucSpeed2
        '
        Me.ucSpeed2.ActualText = "0"
        Me.ucSpeed2.AtmPressure = 14.696!
        Me.ucSpeed2.AutoAdjustMinMax = False
        Me.ucSpeed2.BackColor = System.Drawing.Color.Transparent
        Me.ucSpeed2.BasePressurePSIA = 14.696!
        Me.ucSpeed2.BaseTemperatureR = 519.67!
        Me.ucSpeed2.BaseZ = 0.9971!
        Me.ucSpeed2.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucSpeed2.Density_g_cm3 = 1.0!
        Me.ucSpeed2.DisplayUnit = "rpm"
        Me.ucSpeed2.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeSpeed
        Me.ucSpeed2.DisplayValue = 0!
        Me.ucSpeed2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucSpeed2.FormatNumber = "######0"
        Me.ucSpeed2.HideRightSide = True
        Me.ucSpeed2.HideSlider = False
        Me.ucSpeed2.HideTooltipOnTextbox = False
        Me.ucSpeed2.Location = New System.Drawing.Point(310, 77)
        Me.ucSpeed2.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucSpeed2.LockText = False
        Me.ucSpeed2.LockUnits = False
        Me.ucSpeed2.Margin = New System.Windows.Forms.Padding(0)
        Me.ucSpeed2.Max = 99999!
        Me.ucSpeed2.Min = -99999!
        Me.ucSpeed2.MoleWeight = 16.94745!
        Me.ucSpeed2.Name = "ucSpeed2"
        Me.ucSpeed2.Redraw = True
        Me.ucSpeed2.ReturnUnit = "rpm"
        Me.ucSpeed2.ReturnValue = 0.0!
        Me.ucSpeed2.ScrollBarLargeChange = 100
        Me.ucSpeed2.ScrollBarMax = 10099
        Me.ucSpeed2.ScrollBarMin = 0
        Me.ucSpeed2.ScrollBarSmallChange = 10
        Me.ucSpeed2.ShowOnlyUnits = False
        Me.ucSpeed2.Size = New System.Drawing.Size(60, 21)
        Me.ucSpeed2.SpecificGravity = 0.585!
        Me.ucSpeed2.SuppressMsgs = True
        Me.ucSpeed2.TabIndex = 3
        Me.ucSpeed2.TextBackColor = System.Drawing.Color.White
        Me.ucSpeed2.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucSpeed2.TextBoxWidth = CType(0, Long)
        Me.ucSpeed2.TextForeColor = System.Drawing.Color.Black
        Me.ucSpeed2.TurnsPerInch = 8.0!
        Me.ucSpeed2.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucSpeed2.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(373, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 16)
        Me.Label5.TabIndex = 126
        Me.Label5.Text = "step"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ucSpeed3
        '
        Me.ucSpeed3.ActualText = "0"
        Me.ucSpeed3.AtmPressure = 14.696!
        Me.ucSpeed3.AutoAdjustMinMax = False
        Me.ucSpeed3.BackColor = System.Drawing.Color.Transparent
        Me.ucSpeed3.BasePressurePSIA = 14.696!
        Me.ucSpeed3.BaseTemperatureR = 519.67!
        Me.ucSpeed3.BaseZ = 0.9971!
        Me.ucSpeed3.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucSpeed3.Density_g_cm3 = 1.0!
        Me.ucSpeed3.DisplayUnit = "rpm"
        Me.ucSpeed3.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeSpeed
        Me.ucSpeed3.DisplayValue = 0!
        Me.ucSpeed3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucSpeed3.FormatNumber = "######0"
        Me.ucSpeed3.HideRightSide = False
        Me.ucSpeed3.HideSlider = False
        Me.ucSpeed3.HideTooltipOnTextbox = False
        Me.ucSpeed3.Location = New System.Drawing.Point(413, 77)
        Me.ucSpeed3.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucSpeed3.LockText = False
        Me.ucSpeed3.LockUnits = False
        Me.ucSpeed3.Margin = New System.Windows.Forms.Padding(0)
        Me.ucSpeed3.Max = 99999!
        Me.ucSpeed3.Min = -99999!
        Me.ucSpeed3.MoleWeight = 16.94745!
        Me.ucSpeed3.Name = "ucSpeed3"
        Me.ucSpeed3.Redraw = True
        Me.ucSpeed3.ReturnUnit = "rpm"
        Me.ucSpeed3.ReturnValue = 0.0!
        Me.ucSpeed3.ScrollBarLargeChange = 100
        Me.ucSpeed3.ScrollBarMax = 10099
        Me.ucSpeed3.ScrollBarMin = 0
        Me.ucSpeed3.ScrollBarSmallChange = 10
        Me.ucSpeed3.ShowOnlyUnits = False
        Me.ucSpeed3.Size = New System.Drawing.Size(158, 21)
        Me.ucSpeed3.SpecificGravity = 0.585!
        Me.ucSpeed3.SuppressMsgs = True
        Me.ucSpeed3.TabIndex = 4
        Me.ucSpeed3.TextBackColor = System.Drawing.Color.White
        Me.ucSpeed3.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucSpeed3.TextBoxWidth = CType(79, Long)
        Me.ucSpeed3.TextForeColor = System.Drawing.Color.Black
        Me.ucSpeed3.TurnsPerInch = 8.0!
        Me.ucSpeed3.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucSpeed3.UnitsForeColor = System.Drawing.Color.Black
        '
        'DischargePressureStep
        '
        Me.DischargePressureStep.ActualText = "0.00"
        Me.DischargePressureStep.AtmPressure = 14.696!
        Me.DischargePressureStep.AutoAdjustMinMax = False
        Me.DischargePressureStep.BackColor = System.Drawing.Color.Transparent
        Me.DischargePressureStep.BasePressurePSIA = 14.696!
        Me.DischargePressureStep.BaseTemperatureR = 519.67!
        Me.DischargePressureStep.BaseZ = 0.9971!
        Me.DischargePressureStep.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.DischargePressureStep.Density_g_cm3 = 1.0!
        Me.DischargePressureStep.DisplayUnit = "psiG"
        Me.DischargePressureStep.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.DischargePressureStep.DisplayValue = 0!
        Me.DischargePressureStep.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.DischargePressureStep.FormatNumber = "######0.00"
        Me.DischargePressureStep.HideRightSide = False
        Me.DischargePressureStep.HideSlider = False
        Me.DischargePressureStep.HideTooltipOnTextbox = False
        Me.DischargePressureStep.Location = New System.Drawing.Point(413, 104)
        Me.DischargePressureStep.LockedUnitBackColor = System.Drawing.Color.Red
        Me.DischargePressureStep.LockText = False
        Me.DischargePressureStep.LockUnits = False
        Me.DischargePressureStep.Margin = New System.Windows.Forms.Padding(0)
        Me.DischargePressureStep.Max = 99999!
        Me.DischargePressureStep.Min = -99999!
        Me.DischargePressureStep.MoleWeight = 16.94745!
        Me.DischargePressureStep.Name = "ucPd3"
        Me.DischargePressureStep.Redraw = True
        Me.DischargePressureStep.ReturnUnit = "psiG"
        Me.DischargePressureStep.ReturnValue = 0.0!
        Me.DischargePressureStep.ScrollBarLargeChange = 100
        Me.DischargePressureStep.ScrollBarMax = 10099
        Me.DischargePressureStep.ScrollBarMin = 0
        Me.DischargePressureStep.ScrollBarSmallChange = 10
        Me.DischargePressureStep.ShowOnlyUnits = False
        Me.DischargePressureStep.Size = New System.Drawing.Size(158, 21)
        Me.DischargePressureStep.SpecificGravity = 0.585!
        Me.DischargePressureStep.SuppressMsgs = True
        Me.DischargePressureStep.TabIndex = 7
        Me.DischargePressureStep.TextBackColor = System.Drawing.Color.White
        Me.DischargePressureStep.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DischargePressureStep.TextBoxWidth = CType(79, Long)
        Me.DischargePressureStep.TextForeColor = System.Drawing.Color.Black
        Me.DischargePressureStep.TurnsPerInch = 8.0!
        Me.DischargePressureStep.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.DischargePressureStep.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(373, 106)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 16)
        Me.Label6.TabIndex = 132
        Me.Label6.Text = "step"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DischargePressureMax
        '
        Me.DischargePressureMax.ActualText = "0.00"
        Me.DischargePressureMax.AtmPressure = 14.696!
        Me.DischargePressureMax.AutoAdjustMinMax = False
        Me.DischargePressureMax.BackColor = System.Drawing.Color.Transparent
        Me.DischargePressureMax.BasePressurePSIA = 14.696!
        Me.DischargePressureMax.BaseTemperatureR = 519.67!
        Me.DischargePressureMax.BaseZ = 0.9971!
        Me.DischargePressureMax.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.DischargePressureMax.Density_g_cm3 = 1.0!
        Me.DischargePressureMax.DisplayUnit = "psiG"
        Me.DischargePressureMax.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.DischargePressureMax.DisplayValue = 0!
        Me.DischargePressureMax.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.DischargePressureMax.FormatNumber = "######0.00"
        Me.DischargePressureMax.HideRightSide = True
        Me.DischargePressureMax.HideSlider = False
        Me.DischargePressureMax.HideTooltipOnTextbox = False
        Me.DischargePressureMax.Location = New System.Drawing.Point(310, 104)
        Me.DischargePressureMax.LockedUnitBackColor = System.Drawing.Color.Red
        Me.DischargePressureMax.LockText = False
        Me.DischargePressureMax.LockUnits = False
        Me.DischargePressureMax.Margin = New System.Windows.Forms.Padding(0)
        Me.DischargePressureMax.Max = 99999!
        Me.DischargePressureMax.Min = -99999!
        Me.DischargePressureMax.MoleWeight = 16.94745!
        Me.DischargePressureMax.Name = "ucPd2"
        Me.DischargePressureMax.Redraw = True
        Me.DischargePressureMax.ReturnUnit = "psiG"
        Me.DischargePressureMax.ReturnValue = 0.0!
        Me.DischargePressureMax.ScrollBarLargeChange = 100
        Me.DischargePressureMax.ScrollBarMax = 10099
        Me.DischargePressureMax.ScrollBarMin = 0
        Me.DischargePressureMax.ScrollBarSmallChange = 10
        Me.DischargePressureMax.ShowOnlyUnits = False
        Me.DischargePressureMax.Size = New System.Drawing.Size(60, 21)
        Me.DischargePressureMax.SpecificGravity = 0.585!
        Me.DischargePressureMax.SuppressMsgs = True
        Me.DischargePressureMax.TabIndex = 6
        Me.DischargePressureMax.TextBackColor = System.Drawing.Color.White
        Me.DischargePressureMax.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DischargePressureMax.TextBoxWidth = CType(0, Long)
        Me.DischargePressureMax.TextForeColor = System.Drawing.Color.Black
        Me.DischargePressureMax.TurnsPerInch = 8.0!
        Me.DischargePressureMax.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.DischargePressureMax.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(284, 106)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(22, 16)
        Me.Label7.TabIndex = 130
        Me.Label7.Text = "to"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DischargePressureMin
        '
        Me.DischargePressureMin.ActualText = "0.00"
        Me.DischargePressureMin.AtmPressure = 14.696!
        Me.DischargePressureMin.AutoAdjustMinMax = False
        Me.DischargePressureMin.BackColor = System.Drawing.Color.Transparent
        Me.DischargePressureMin.BasePressurePSIA = 14.696!
        Me.DischargePressureMin.BaseTemperatureR = 519.67!
        Me.DischargePressureMin.BaseZ = 0.9971!
        Me.DischargePressureMin.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.DischargePressureMin.Density_g_cm3 = 1.0!
        Me.DischargePressureMin.DisplayUnit = "psiG"
        Me.DischargePressureMin.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.DischargePressureMin.DisplayValue = 0!
        Me.DischargePressureMin.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.DischargePressureMin.FormatNumber = "######0.00"
        Me.DischargePressureMin.HideRightSide = True
        Me.DischargePressureMin.HideSlider = False
        Me.DischargePressureMin.HideTooltipOnTextbox = False
        Me.DischargePressureMin.Location = New System.Drawing.Point(221, 104)
        Me.DischargePressureMin.LockedUnitBackColor = System.Drawing.Color.Red
        Me.DischargePressureMin.LockText = False
        Me.DischargePressureMin.LockUnits = False
        Me.DischargePressureMin.Margin = New System.Windows.Forms.Padding(0)
        Me.DischargePressureMin.Max = 99999!
        Me.DischargePressureMin.Min = -99999!
        Me.DischargePressureMin.MoleWeight = 16.94745!
        Me.DischargePressureMin.Name = "ucPd1"
        Me.DischargePressureMin.Redraw = True
        Me.DischargePressureMin.ReturnUnit = "psiG"
        Me.DischargePressureMin.ReturnValue = 0.0!
        Me.DischargePressureMin.ScrollBarLargeChange = 100
        Me.DischargePressureMin.ScrollBarMax = 10099
        Me.DischargePressureMin.ScrollBarMin = 0
        Me.DischargePressureMin.ScrollBarSmallChange = 10
        Me.DischargePressureMin.ShowOnlyUnits = False
        Me.DischargePressureMin.Size = New System.Drawing.Size(60, 21)
        Me.DischargePressureMin.SpecificGravity = 0.585!
        Me.DischargePressureMin.SuppressMsgs = True
        Me.DischargePressureMin.TabIndex = 5
        Me.DischargePressureMin.TextBackColor = System.Drawing.Color.White
        Me.DischargePressureMin.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DischargePressureMin.TextBoxWidth = CType(0, Long)
        Me.DischargePressureMin.TextForeColor = System.Drawing.Color.Black
        Me.DischargePressureMin.TurnsPerInch = 8.0!
        Me.DischargePressureMin.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.DischargePressureMin.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(6, 106)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(209, 16)
        Me.Label9.TabIndex = 128
        Me.Label9.Text = "Vary Discharge Pressures from:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SuctionPressureStep
        '
        Me.SuctionPressureStep.ActualText = "0.00"
        Me.SuctionPressureStep.AtmPressure = 14.696!
        Me.SuctionPressureStep.AutoAdjustMinMax = False
        Me.SuctionPressureStep.BackColor = System.Drawing.Color.Transparent
        Me.SuctionPressureStep.BasePressurePSIA = 14.696!
        Me.SuctionPressureStep.BaseTemperatureR = 519.67!
        Me.SuctionPressureStep.BaseZ = 0.9971!
        Me.SuctionPressureStep.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.SuctionPressureStep.Density_g_cm3 = 1.0!
        Me.SuctionPressureStep.DisplayUnit = "psiG"
        Me.SuctionPressureStep.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.SuctionPressureStep.DisplayValue = 0!
        Me.SuctionPressureStep.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.SuctionPressureStep.FormatNumber = "######0.00"
        Me.SuctionPressureStep.HideRightSide = False
        Me.SuctionPressureStep.HideSlider = False
        Me.SuctionPressureStep.HideTooltipOnTextbox = False
        Me.SuctionPressureStep.Location = New System.Drawing.Point(413, 131)
        Me.SuctionPressureStep.LockedUnitBackColor = System.Drawing.Color.Red
        Me.SuctionPressureStep.LockText = False
        Me.SuctionPressureStep.LockUnits = False
        Me.SuctionPressureStep.Margin = New System.Windows.Forms.Padding(0)
        Me.SuctionPressureStep.Max = 99999!
        Me.SuctionPressureStep.Min = -99999!
        Me.SuctionPressureStep.MoleWeight = 16.94745!
        Me.SuctionPressureStep.Name = "ucPs3"
        Me.SuctionPressureStep.Redraw = True
        Me.SuctionPressureStep.ReturnUnit = "psiG"
        Me.SuctionPressureStep.ReturnValue = 0.0!
        Me.SuctionPressureStep.ScrollBarLargeChange = 100
        Me.SuctionPressureStep.ScrollBarMax = 10099
        Me.SuctionPressureStep.ScrollBarMin = 0
        Me.SuctionPressureStep.ScrollBarSmallChange = 10
        Me.SuctionPressureStep.ShowOnlyUnits = False
        Me.SuctionPressureStep.Size = New System.Drawing.Size(158, 21)
        Me.SuctionPressureStep.SpecificGravity = 0.585!
        Me.SuctionPressureStep.SuppressMsgs = True
        Me.SuctionPressureStep.TabIndex = 10
        Me.SuctionPressureStep.TextBackColor = System.Drawing.Color.White
        Me.SuctionPressureStep.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SuctionPressureStep.TextBoxWidth = CType(79, Long)
        Me.SuctionPressureStep.TextForeColor = System.Drawing.Color.Black
        Me.SuctionPressureStep.TurnsPerInch = 8.0!
        Me.SuctionPressureStep.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.SuctionPressureStep.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(373, 133)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 16)
        Me.Label10.TabIndex = 138
        Me.Label10.Text = "step"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SuctionPressureMax
        '
        Me.SuctionPressureMax.ActualText = "0.00"
        Me.SuctionPressureMax.AtmPressure = 14.696!
        Me.SuctionPressureMax.AutoAdjustMinMax = False
        Me.SuctionPressureMax.BackColor = System.Drawing.Color.Transparent
        Me.SuctionPressureMax.BasePressurePSIA = 14.696!
        Me.SuctionPressureMax.BaseTemperatureR = 519.67!
        Me.SuctionPressureMax.BaseZ = 0.9971!
        Me.SuctionPressureMax.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.SuctionPressureMax.Density_g_cm3 = 1.0!
        Me.SuctionPressureMax.DisplayUnit = "psiG"
        Me.SuctionPressureMax.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.SuctionPressureMax.DisplayValue = 0!
        Me.SuctionPressureMax.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.SuctionPressureMax.FormatNumber = "######0.00"
        Me.SuctionPressureMax.HideRightSide = True
        Me.SuctionPressureMax.HideSlider = False
        Me.SuctionPressureMax.HideTooltipOnTextbox = False
        Me.SuctionPressureMax.Location = New System.Drawing.Point(310, 131)
        Me.SuctionPressureMax.LockedUnitBackColor = System.Drawing.Color.Red
        Me.SuctionPressureMax.LockText = False
        Me.SuctionPressureMax.LockUnits = False
        Me.SuctionPressureMax.Margin = New System.Windows.Forms.Padding(0)
        Me.SuctionPressureMax.Max = 99999!
        Me.SuctionPressureMax.Min = -99999!
        Me.SuctionPressureMax.MoleWeight = 16.94745!
        Me.SuctionPressureMax.Name = "ucPs2"
        Me.SuctionPressureMax.Redraw = True
        Me.SuctionPressureMax.ReturnUnit = "psiG"
        Me.SuctionPressureMax.ReturnValue = 0.0!
        Me.SuctionPressureMax.ScrollBarLargeChange = 100
        Me.SuctionPressureMax.ScrollBarMax = 10099
        Me.SuctionPressureMax.ScrollBarMin = 0
        Me.SuctionPressureMax.ScrollBarSmallChange = 10
        Me.SuctionPressureMax.ShowOnlyUnits = False
        Me.SuctionPressureMax.Size = New System.Drawing.Size(60, 21)
        Me.SuctionPressureMax.SpecificGravity = 0.585!
        Me.SuctionPressureMax.SuppressMsgs = True
        Me.SuctionPressureMax.TabIndex = 9
        Me.SuctionPressureMax.TextBackColor = System.Drawing.Color.White
        Me.SuctionPressureMax.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SuctionPressureMax.TextBoxWidth = CType(0, Long)
        Me.SuctionPressureMax.TextForeColor = System.Drawing.Color.Black
        Me.SuctionPressureMax.TurnsPerInch = 8.0!
        Me.SuctionPressureMax.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.SuctionPressureMax.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(284, 133)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(22, 16)
        Me.Label11.TabIndex = 136
        Me.Label11.Text = "to"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SuctionPressureMin
        '
        Me.SuctionPressureMin.ActualText = "0.00"
        Me.SuctionPressureMin.AtmPressure = 14.696!
        Me.SuctionPressureMin.AutoAdjustMinMax = False
        Me.SuctionPressureMin.BackColor = System.Drawing.Color.Transparent
        Me.SuctionPressureMin.BasePressurePSIA = 14.696!
        Me.SuctionPressureMin.BaseTemperatureR = 519.67!
        Me.SuctionPressureMin.BaseZ = 0.9971!
        Me.SuctionPressureMin.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.SuctionPressureMin.Density_g_cm3 = 1.0!
        Me.SuctionPressureMin.DisplayUnit = "psiG"
        Me.SuctionPressureMin.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.SuctionPressureMin.DisplayValue = 0!
        Me.SuctionPressureMin.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.SuctionPressureMin.FormatNumber = "######0.00"
        Me.SuctionPressureMin.HideRightSide = True
        Me.SuctionPressureMin.HideSlider = False
        Me.SuctionPressureMin.HideTooltipOnTextbox = False
        Me.SuctionPressureMin.Location = New System.Drawing.Point(221, 131)
        Me.SuctionPressureMin.LockedUnitBackColor = System.Drawing.Color.Red
        Me.SuctionPressureMin.LockText = False
        Me.SuctionPressureMin.LockUnits = False
        Me.SuctionPressureMin.Margin = New System.Windows.Forms.Padding(0)
        Me.SuctionPressureMin.Max = 99999!
        Me.SuctionPressureMin.Min = -99999!
        Me.SuctionPressureMin.MoleWeight = 16.94745!
        Me.SuctionPressureMin.Name = "ucPs1"
        Me.SuctionPressureMin.Redraw = True
        Me.SuctionPressureMin.ReturnUnit = "psiG"
        Me.SuctionPressureMin.ReturnValue = 0.0!
        Me.SuctionPressureMin.ScrollBarLargeChange = 100
        Me.SuctionPressureMin.ScrollBarMax = 10099
        Me.SuctionPressureMin.ScrollBarMin = 0
        Me.SuctionPressureMin.ScrollBarSmallChange = 10
        Me.SuctionPressureMin.ShowOnlyUnits = False
        Me.SuctionPressureMin.Size = New System.Drawing.Size(60, 21)
        Me.SuctionPressureMin.SpecificGravity = 0.585!
        Me.SuctionPressureMin.SuppressMsgs = True
        Me.SuctionPressureMin.TabIndex = 8
        Me.SuctionPressureMin.TextBackColor = System.Drawing.Color.White
        Me.SuctionPressureMin.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SuctionPressureMin.TextBoxWidth = CType(0, Long)
        Me.SuctionPressureMin.TextForeColor = System.Drawing.Color.Black
        Me.SuctionPressureMin.TurnsPerInch = 8.0!
        Me.SuctionPressureMin.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.SuctionPressureMin.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(6, 133)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(209, 16)
        Me.Label12.TabIndex = 134
        Me.Label12.Text = "Vary Suction Pressures from:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Stage1TempStep
        '
        Me.Stage1TempStep.ActualText = "0.00"
        Me.Stage1TempStep.AtmPressure = 14.696!
        Me.Stage1TempStep.AutoAdjustMinMax = False
        Me.Stage1TempStep.BackColor = System.Drawing.Color.Transparent
        Me.Stage1TempStep.BasePressurePSIA = 14.696!
        Me.Stage1TempStep.BaseTemperatureR = 519.67!
        Me.Stage1TempStep.BaseZ = 0.9971!
        Me.Stage1TempStep.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Stage1TempStep.Density_g_cm3 = 1.0!
        Me.Stage1TempStep.DisplayUnit = "° F"
        Me.Stage1TempStep.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeTemperature
        Me.Stage1TempStep.DisplayValue = 0!
        Me.Stage1TempStep.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Stage1TempStep.FormatNumber = "######0.00"
        Me.Stage1TempStep.HideRightSide = False
        Me.Stage1TempStep.HideSlider = False
        Me.Stage1TempStep.HideTooltipOnTextbox = False
        Me.Stage1TempStep.Location = New System.Drawing.Point(413, 157)
        Me.Stage1TempStep.LockedUnitBackColor = System.Drawing.Color.Red
        Me.Stage1TempStep.LockText = False
        Me.Stage1TempStep.LockUnits = False
        Me.Stage1TempStep.Margin = New System.Windows.Forms.Padding(0)
        Me.Stage1TempStep.Max = 99999!
        Me.Stage1TempStep.Min = -99999!
        Me.Stage1TempStep.MoleWeight = 16.94745!
        Me.Stage1TempStep.Name = "ucTs1_3"
        Me.Stage1TempStep.Redraw = True
        Me.Stage1TempStep.ReturnUnit = "° F"
        Me.Stage1TempStep.ReturnValue = 0.0!
        Me.Stage1TempStep.ScrollBarLargeChange = 100
        Me.Stage1TempStep.ScrollBarMax = 10099
        Me.Stage1TempStep.ScrollBarMin = 0
        Me.Stage1TempStep.ScrollBarSmallChange = 10
        Me.Stage1TempStep.ShowOnlyUnits = False
        Me.Stage1TempStep.Size = New System.Drawing.Size(158, 21)
        Me.Stage1TempStep.SpecificGravity = 0.585!
        Me.Stage1TempStep.SuppressMsgs = True
        Me.Stage1TempStep.TabIndex = 13
        Me.Stage1TempStep.TextBackColor = System.Drawing.Color.White
        Me.Stage1TempStep.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Stage1TempStep.TextBoxWidth = CType(79, Long)
        Me.Stage1TempStep.TextForeColor = System.Drawing.Color.Black
        Me.Stage1TempStep.TurnsPerInch = 8.0!
        Me.Stage1TempStep.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.Stage1TempStep.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(373, 159)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 16)
        Me.Label13.TabIndex = 144
        Me.Label13.Text = "step"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Stage1TempMax
        '
        Me.Stage1TempMax.ActualText = "0.00"
        Me.Stage1TempMax.AtmPressure = 14.696!
        Me.Stage1TempMax.AutoAdjustMinMax = False
        Me.Stage1TempMax.BackColor = System.Drawing.Color.Transparent
        Me.Stage1TempMax.BasePressurePSIA = 14.696!
        Me.Stage1TempMax.BaseTemperatureR = 519.67!
        Me.Stage1TempMax.BaseZ = 0.9971!
        Me.Stage1TempMax.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Stage1TempMax.Density_g_cm3 = 1.0!
        Me.Stage1TempMax.DisplayUnit = "° F"
        Me.Stage1TempMax.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeTemperature
        Me.Stage1TempMax.DisplayValue = 0!
        Me.Stage1TempMax.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Stage1TempMax.FormatNumber = "######0.00"
        Me.Stage1TempMax.HideRightSide = True
        Me.Stage1TempMax.HideSlider = False
        Me.Stage1TempMax.HideTooltipOnTextbox = False
        Me.Stage1TempMax.Location = New System.Drawing.Point(310, 157)
        Me.Stage1TempMax.LockedUnitBackColor = System.Drawing.Color.Red
        Me.Stage1TempMax.LockText = False
        Me.Stage1TempMax.LockUnits = False
        Me.Stage1TempMax.Margin = New System.Windows.Forms.Padding(0)
        Me.Stage1TempMax.Max = 99999!
        Me.Stage1TempMax.Min = -99999!
        Me.Stage1TempMax.MoleWeight = 16.94745!
        Me.Stage1TempMax.Name = "ucTs1_2"
        Me.Stage1TempMax.Redraw = True
        Me.Stage1TempMax.ReturnUnit = "° F"
        Me.Stage1TempMax.ReturnValue = 0.0!
        Me.Stage1TempMax.ScrollBarLargeChange = 100
        Me.Stage1TempMax.ScrollBarMax = 10099
        Me.Stage1TempMax.ScrollBarMin = 0
        Me.Stage1TempMax.ScrollBarSmallChange = 10
        Me.Stage1TempMax.ShowOnlyUnits = False
        Me.Stage1TempMax.Size = New System.Drawing.Size(60, 21)
        Me.Stage1TempMax.SpecificGravity = 0.585!
        Me.Stage1TempMax.SuppressMsgs = True
        Me.Stage1TempMax.TabIndex = 12
        Me.Stage1TempMax.TextBackColor = System.Drawing.Color.White
        Me.Stage1TempMax.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Stage1TempMax.TextBoxWidth = CType(0, Long)
        Me.Stage1TempMax.TextForeColor = System.Drawing.Color.Black
        Me.Stage1TempMax.TurnsPerInch = 8.0!
        Me.Stage1TempMax.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.Stage1TempMax.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(284, 159)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(22, 16)
        Me.Label14.TabIndex = 142
        Me.Label14.Text = "to"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Stage1TempMin
        '
        Me.Stage1TempMin.ActualText = "0.00"
        Me.Stage1TempMin.AtmPressure = 14.696!
        Me.Stage1TempMin.AutoAdjustMinMax = False
        Me.Stage1TempMin.BackColor = System.Drawing.Color.Transparent
        Me.Stage1TempMin.BasePressurePSIA = 14.696!
        Me.Stage1TempMin.BaseTemperatureR = 519.67!
        Me.Stage1TempMin.BaseZ = 0.9971!
        Me.Stage1TempMin.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Stage1TempMin.Density_g_cm3 = 1.0!
        Me.Stage1TempMin.DisplayUnit = "° F"
        Me.Stage1TempMin.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeTemperature
        Me.Stage1TempMin.DisplayValue = 0!
        Me.Stage1TempMin.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Stage1TempMin.FormatNumber = "######0.00"
        Me.Stage1TempMin.HideRightSide = True
        Me.Stage1TempMin.HideSlider = False
        Me.Stage1TempMin.HideTooltipOnTextbox = False
        Me.Stage1TempMin.Location = New System.Drawing.Point(221, 157)
        Me.Stage1TempMin.LockedUnitBackColor = System.Drawing.Color.Red
        Me.Stage1TempMin.LockText = False
        Me.Stage1TempMin.LockUnits = False
        Me.Stage1TempMin.Margin = New System.Windows.Forms.Padding(0)
        Me.Stage1TempMin.Max = 99999!
        Me.Stage1TempMin.Min = -99999!
        Me.Stage1TempMin.MoleWeight = 16.94745!
        Me.Stage1TempMin.Name = "ucTs1_1"
        Me.Stage1TempMin.Redraw = True
        Me.Stage1TempMin.ReturnUnit = "° F"
        Me.Stage1TempMin.ReturnValue = 0.0!
        Me.Stage1TempMin.ScrollBarLargeChange = 100
        Me.Stage1TempMin.ScrollBarMax = 10099
        Me.Stage1TempMin.ScrollBarMin = 0
        Me.Stage1TempMin.ScrollBarSmallChange = 10
        Me.Stage1TempMin.ShowOnlyUnits = False
        Me.Stage1TempMin.Size = New System.Drawing.Size(60, 21)
        Me.Stage1TempMin.SpecificGravity = 0.585!
        Me.Stage1TempMin.SuppressMsgs = True
        Me.Stage1TempMin.TabIndex = 11
        Me.Stage1TempMin.TextBackColor = System.Drawing.Color.White
        Me.Stage1TempMin.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Stage1TempMin.TextBoxWidth = CType(0, Long)
        Me.Stage1TempMin.TextForeColor = System.Drawing.Color.Black
        Me.Stage1TempMin.TurnsPerInch = 8.0!
        Me.Stage1TempMin.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.Stage1TempMin.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(6, 159)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(209, 16)
        Me.Label15.TabIndex = 140
        Me.Label15.Text = "Vary Stage-1 Suction Temperature:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ucTs2_3
        '
        Me.ucTs2_3.ActualText = "0.00"
        Me.ucTs2_3.AtmPressure = 14.696!
        Me.ucTs2_3.AutoAdjustMinMax = False
        Me.ucTs2_3.BackColor = System.Drawing.Color.Transparent
        Me.ucTs2_3.BasePressurePSIA = 14.696!
        Me.ucTs2_3.BaseTemperatureR = 519.67!
        Me.ucTs2_3.BaseZ = 0.9971!
        Me.ucTs2_3.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucTs2_3.Density_g_cm3 = 1.0!
        Me.ucTs2_3.DisplayUnit = "° F"
        Me.ucTs2_3.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeTemperature
        Me.ucTs2_3.DisplayValue = 0!
        Me.ucTs2_3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucTs2_3.FormatNumber = "######0.00"
        Me.ucTs2_3.HideRightSide = False
        Me.ucTs2_3.HideSlider = False
        Me.ucTs2_3.HideTooltipOnTextbox = False
        Me.ucTs2_3.Location = New System.Drawing.Point(413, 184)
        Me.ucTs2_3.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucTs2_3.LockText = False
        Me.ucTs2_3.LockUnits = False
        Me.ucTs2_3.Margin = New System.Windows.Forms.Padding(0)
        Me.ucTs2_3.Max = 99999!
        Me.ucTs2_3.Min = -99999!
        Me.ucTs2_3.MoleWeight = 16.94745!
        Me.ucTs2_3.Name = "ucTs2_3"
        Me.ucTs2_3.Redraw = True
        Me.ucTs2_3.ReturnUnit = "° F"
        Me.ucTs2_3.ReturnValue = 0.0!
        Me.ucTs2_3.ScrollBarLargeChange = 100
        Me.ucTs2_3.ScrollBarMax = 10099
        Me.ucTs2_3.ScrollBarMin = 0
        Me.ucTs2_3.ScrollBarSmallChange = 10
        Me.ucTs2_3.ShowOnlyUnits = False
        Me.ucTs2_3.Size = New System.Drawing.Size(158, 21)
        Me.ucTs2_3.SpecificGravity = 0.585!
        Me.ucTs2_3.SuppressMsgs = True
        Me.ucTs2_3.TabIndex = 16
        Me.ucTs2_3.TextBackColor = System.Drawing.Color.White
        Me.ucTs2_3.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucTs2_3.TextBoxWidth = CType(79, Long)
        Me.ucTs2_3.TextForeColor = System.Drawing.Color.Black
        Me.ucTs2_3.TurnsPerInch = 8.0!
        Me.ucTs2_3.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucTs2_3.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(373, 186)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 16)
        Me.Label16.TabIndex = 150
        Me.Label16.Text = "step"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ucTs2_2
        '
        Me.ucTs2_2.ActualText = "0.00"
        Me.ucTs2_2.AtmPressure = 14.696!
        Me.ucTs2_2.AutoAdjustMinMax = False
        Me.ucTs2_2.BackColor = System.Drawing.Color.Transparent
        Me.ucTs2_2.BasePressurePSIA = 14.696!
        Me.ucTs2_2.BaseTemperatureR = 519.67!
        Me.ucTs2_2.BaseZ = 0.9971!
        Me.ucTs2_2.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucTs2_2.Density_g_cm3 = 1.0!
        Me.ucTs2_2.DisplayUnit = "° F"
        Me.ucTs2_2.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeTemperature
        Me.ucTs2_2.DisplayValue = 0!
        Me.ucTs2_2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucTs2_2.FormatNumber = "######0.00"
        Me.ucTs2_2.HideRightSide = True
        Me.ucTs2_2.HideSlider = False
        Me.ucTs2_2.HideTooltipOnTextbox = False
        Me.ucTs2_2.Location = New System.Drawing.Point(310, 184)
        Me.ucTs2_2.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucTs2_2.LockText = False
        Me.ucTs2_2.LockUnits = False
        Me.ucTs2_2.Margin = New System.Windows.Forms.Padding(0)
        Me.ucTs2_2.Max = 99999!
        Me.ucTs2_2.Min = -99999!
        Me.ucTs2_2.MoleWeight = 16.94745!
        Me.ucTs2_2.Name = "ucTs2_2"
        Me.ucTs2_2.Redraw = True
        Me.ucTs2_2.ReturnUnit = "° F"
        Me.ucTs2_2.ReturnValue = 0.0!
        Me.ucTs2_2.ScrollBarLargeChange = 100
        Me.ucTs2_2.ScrollBarMax = 10099
        Me.ucTs2_2.ScrollBarMin = 0
        Me.ucTs2_2.ScrollBarSmallChange = 10
        Me.ucTs2_2.ShowOnlyUnits = False
        Me.ucTs2_2.Size = New System.Drawing.Size(60, 21)
        Me.ucTs2_2.SpecificGravity = 0.585!
        Me.ucTs2_2.SuppressMsgs = True
        Me.ucTs2_2.TabIndex = 15
        Me.ucTs2_2.TextBackColor = System.Drawing.Color.White
        Me.ucTs2_2.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucTs2_2.TextBoxWidth = CType(0, Long)
        Me.ucTs2_2.TextForeColor = System.Drawing.Color.Black
        Me.ucTs2_2.TurnsPerInch = 8.0!
        Me.ucTs2_2.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucTs2_2.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(284, 186)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(22, 16)
        Me.Label17.TabIndex = 148
        Me.Label17.Text = "to"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SeriesConverter21
        '
        Me.SeriesConverter21.ActualText = "0.00"
        Me.SeriesConverter21.AtmPressure = 14.696!
        Me.SeriesConverter21.AutoAdjustMinMax = False
        Me.SeriesConverter21.BackColor = System.Drawing.Color.Transparent
        Me.SeriesConverter21.BasePressurePSIA = 14.696!
        Me.SeriesConverter21.BaseTemperatureR = 519.67!
        Me.SeriesConverter21.BaseZ = 0.9971!
        Me.SeriesConverter21.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.SeriesConverter21.Density_g_cm3 = 1.0!
        Me.SeriesConverter21.DisplayUnit = "° F"
        Me.SeriesConverter21.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeTemperature
        Me.SeriesConverter21.DisplayValue = 0!
        Me.SeriesConverter21.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.SeriesConverter21.FormatNumber = "######0.00"
        Me.SeriesConverter21.HideRightSide = True
        Me.SeriesConverter21.HideSlider = False
        Me.SeriesConverter21.HideTooltipOnTextbox = False
        Me.SeriesConverter21.Location = New System.Drawing.Point(221, 184)
        Me.SeriesConverter21.LockedUnitBackColor = System.Drawing.Color.Red
        Me.SeriesConverter21.LockText = False
        Me.SeriesConverter21.LockUnits = False
        Me.SeriesConverter21.Margin = New System.Windows.Forms.Padding(0)
        Me.SeriesConverter21.Max = 99999!
        Me.SeriesConverter21.Min = -99999!
        Me.SeriesConverter21.MoleWeight = 16.94745!
        Me.SeriesConverter21.Name = "ucTs2_1"
        Me.SeriesConverter21.Redraw = True
        Me.SeriesConverter21.ReturnUnit = "° F"
        Me.SeriesConverter21.ReturnValue = 0.0!
        Me.SeriesConverter21.ScrollBarLargeChange = 100
        Me.SeriesConverter21.ScrollBarMax = 10099
        Me.SeriesConverter21.ScrollBarMin = 0
        Me.SeriesConverter21.ScrollBarSmallChange = 10
        Me.SeriesConverter21.ShowOnlyUnits = False
        Me.SeriesConverter21.Size = New System.Drawing.Size(60, 21)
        Me.SeriesConverter21.SpecificGravity = 0.585!
        Me.SeriesConverter21.SuppressMsgs = True
        Me.SeriesConverter21.TabIndex = 14
        Me.SeriesConverter21.TextBackColor = System.Drawing.Color.White
        Me.SeriesConverter21.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SeriesConverter21.TextBoxWidth = CType(0, Long)
        Me.SeriesConverter21.TextForeColor = System.Drawing.Color.Black
        Me.SeriesConverter21.TurnsPerInch = 8.0!
        Me.SeriesConverter21.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.SeriesConverter21.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(6, 186)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(209, 16)
        Me.Label18.TabIndex = 146
        Me.Label18.Text = "Vary Stage-2 Suction Temperature:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(6, 213)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(209, 16)
        Me.Label19.TabIndex = 152
        Me.Label19.Text = "Stage-3 Suction Temperature:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SeriesConverter3
        '
        Me.SeriesConverter3.ActualText = "0.00"
        Me.SeriesConverter3.AtmPressure = 14.696!
        Me.SeriesConverter3.AutoAdjustMinMax = False
        Me.SeriesConverter3.BackColor = System.Drawing.Color.Transparent
        Me.SeriesConverter3.BasePressurePSIA = 14.696!
        Me.SeriesConverter3.BaseTemperatureR = 519.67!
        Me.SeriesConverter3.BaseZ = 0.9971!
        Me.SeriesConverter3.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.SeriesConverter3.Density_g_cm3 = 1.0!
        Me.SeriesConverter3.DisplayUnit = "° F"
        Me.SeriesConverter3.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeTemperature
        Me.SeriesConverter3.DisplayValue = 0!
        Me.SeriesConverter3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.SeriesConverter3.FormatNumber = "######0.00"
        Me.SeriesConverter3.HideRightSide = False
        Me.SeriesConverter3.HideSlider = False
        Me.SeriesConverter3.HideTooltipOnTextbox = False
        Me.SeriesConverter3.Location = New System.Drawing.Point(221, 213)
        Me.SeriesConverter3.LockedUnitBackColor = System.Drawing.Color.Red
        Me.SeriesConverter3.LockText = False
        Me.SeriesConverter3.LockUnits = False
        Me.SeriesConverter3.Margin = New System.Windows.Forms.Padding(0)
        Me.SeriesConverter3.Max = 99999!
        Me.SeriesConverter3.Min = -99999!
        Me.SeriesConverter3.MoleWeight = 16.94745!
        Me.SeriesConverter3.Name = "ucTs3"
        Me.SeriesConverter3.Redraw = True
        Me.SeriesConverter3.ReturnUnit = "° F"
        Me.SeriesConverter3.ReturnValue = 0.0!
        Me.SeriesConverter3.ScrollBarLargeChange = 100
        Me.SeriesConverter3.ScrollBarMax = 10099
        Me.SeriesConverter3.ScrollBarMin = 0
        Me.SeriesConverter3.ScrollBarSmallChange = 10
        Me.SeriesConverter3.ShowOnlyUnits = False
        Me.SeriesConverter3.Size = New System.Drawing.Size(126, 21)
        Me.SeriesConverter3.SpecificGravity = 0.585!
        Me.SeriesConverter3.SuppressMsgs = True
        Me.SeriesConverter3.TabIndex = 17
        Me.SeriesConverter3.TextBackColor = System.Drawing.Color.White
        Me.SeriesConverter3.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SeriesConverter3.TextBoxWidth = CType(63, Long)
        Me.SeriesConverter3.TextForeColor = System.Drawing.Color.Black
        Me.SeriesConverter3.TurnsPerInch = 8.0!
        Me.SeriesConverter3.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.SeriesConverter3.UnitsForeColor = System.Drawing.Color.Black
        '
        'SeriesConverter4
        '
        Me.SeriesConverter4.ActualText = "0.00"
        Me.SeriesConverter4.AtmPressure = 14.696!
        Me.SeriesConverter4.AutoAdjustMinMax = False
        Me.SeriesConverter4.BackColor = System.Drawing.Color.Transparent
        Me.SeriesConverter4.BasePressurePSIA = 14.696!
        Me.SeriesConverter4.BaseTemperatureR = 519.67!
        Me.SeriesConverter4.BaseZ = 0.9971!
        Me.SeriesConverter4.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.SeriesConverter4.Density_g_cm3 = 1.0!
        Me.SeriesConverter4.DisplayUnit = "° F"
        Me.SeriesConverter4.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeTemperature
        Me.SeriesConverter4.DisplayValue = 0!
        Me.SeriesConverter4.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.SeriesConverter4.FormatNumber = "######0.00"
        Me.SeriesConverter4.HideRightSide = False
        Me.SeriesConverter4.HideSlider = False
        Me.SeriesConverter4.HideTooltipOnTextbox = False
        Me.SeriesConverter4.Location = New System.Drawing.Point(221, 243)
        Me.SeriesConverter4.LockedUnitBackColor = System.Drawing.Color.Red
        Me.SeriesConverter4.LockText = False
        Me.SeriesConverter4.LockUnits = False
        Me.SeriesConverter4.Margin = New System.Windows.Forms.Padding(0)
        Me.SeriesConverter4.Max = 99999!
        Me.SeriesConverter4.Min = -99999!
        Me.SeriesConverter4.MoleWeight = 16.94745!
        Me.SeriesConverter4.Name = "ucTs4"
        Me.SeriesConverter4.Redraw = True
        Me.SeriesConverter4.ReturnUnit = "° F"
        Me.SeriesConverter4.ReturnValue = 0.0!
        Me.SeriesConverter4.ScrollBarLargeChange = 100
        Me.SeriesConverter4.ScrollBarMax = 10099
        Me.SeriesConverter4.ScrollBarMin = 0
        Me.SeriesConverter4.ScrollBarSmallChange = 10
        Me.SeriesConverter4.ShowOnlyUnits = False
        Me.SeriesConverter4.Size = New System.Drawing.Size(126, 21)
        Me.SeriesConverter4.SpecificGravity = 0.585!
        Me.SeriesConverter4.SuppressMsgs = True
        Me.SeriesConverter4.TabIndex = 18
        Me.SeriesConverter4.TextBackColor = System.Drawing.Color.White
        Me.SeriesConverter4.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SeriesConverter4.TextBoxWidth = CType(63, Long)
        Me.SeriesConverter4.TextForeColor = System.Drawing.Color.Black
        Me.SeriesConverter4.TurnsPerInch = 8.0!
        Me.SeriesConverter4.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.SeriesConverter4.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(6, 243)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(209, 16)
        Me.Label20.TabIndex = 154
        Me.Label20.Text = "Stage-4 Suction Temperature:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SeriesConverter5
        '
        Me.SeriesConverter5.ActualText = "0.00"
        Me.SeriesConverter5.AtmPressure = 14.696!
        Me.SeriesConverter5.AutoAdjustMinMax = False
        Me.SeriesConverter5.BackColor = System.Drawing.Color.Transparent
        Me.SeriesConverter5.BasePressurePSIA = 14.696!
        Me.SeriesConverter5.BaseTemperatureR = 519.67!
        Me.SeriesConverter5.BaseZ = 0.9971!
        Me.SeriesConverter5.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.SeriesConverter5.Density_g_cm3 = 1.0!
        Me.SeriesConverter5.DisplayUnit = "° F"
        Me.SeriesConverter5.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeTemperature
        Me.SeriesConverter5.DisplayValue = 0!
        Me.SeriesConverter5.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.SeriesConverter5.FormatNumber = "######0.00"
        Me.SeriesConverter5.HideRightSide = False
        Me.SeriesConverter5.HideSlider = False
        Me.SeriesConverter5.HideTooltipOnTextbox = False
        Me.SeriesConverter5.Location = New System.Drawing.Point(221, 275)
        Me.SeriesConverter5.LockedUnitBackColor = System.Drawing.Color.Red
        Me.SeriesConverter5.LockText = False
        Me.SeriesConverter5.LockUnits = False
        Me.SeriesConverter5.Margin = New System.Windows.Forms.Padding(0)
        Me.SeriesConverter5.Max = 99999!
        Me.SeriesConverter5.Min = -99999!
        Me.SeriesConverter5.MoleWeight = 16.94745!
        Me.SeriesConverter5.Name = "ucTs5"
        Me.SeriesConverter5.Redraw = True
        Me.SeriesConverter5.ReturnUnit = "° F"
        Me.SeriesConverter5.ReturnValue = 0.0!
        Me.SeriesConverter5.ScrollBarLargeChange = 100
        Me.SeriesConverter5.ScrollBarMax = 10099
        Me.SeriesConverter5.ScrollBarMin = 0
        Me.SeriesConverter5.ScrollBarSmallChange = 10
        Me.SeriesConverter5.ShowOnlyUnits = False
        Me.SeriesConverter5.Size = New System.Drawing.Size(126, 21)
        Me.SeriesConverter5.SpecificGravity = 0.585!
        Me.SeriesConverter5.SuppressMsgs = True
        Me.SeriesConverter5.TabIndex = 19
        Me.SeriesConverter5.TextBackColor = System.Drawing.Color.White
        Me.SeriesConverter5.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SeriesConverter5.TextBoxWidth = CType(63, Long)
        Me.SeriesConverter5.TextForeColor = System.Drawing.Color.Black
        Me.SeriesConverter5.TurnsPerInch = 8.0!
        Me.SeriesConverter5.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.SeriesConverter5.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(6, 275)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(209, 16)
        Me.Label21.TabIndex = 156
        Me.Label21.Text = "Stage-5 Suction Temperature:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SeriesConverter6
        '
        Me.SeriesConverter6.ActualText = "0.00"
        Me.SeriesConverter6.AtmPressure = 14.696!
        Me.SeriesConverter6.AutoAdjustMinMax = False
        Me.SeriesConverter6.BackColor = System.Drawing.Color.Transparent
        Me.SeriesConverter6.BasePressurePSIA = 14.696!
        Me.SeriesConverter6.BaseTemperatureR = 519.67!
        Me.SeriesConverter6.BaseZ = 0.9971!
        Me.SeriesConverter6.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.SeriesConverter6.Density_g_cm3 = 1.0!
        Me.SeriesConverter6.DisplayUnit = "° F"
        Me.SeriesConverter6.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeTemperature
        Me.SeriesConverter6.DisplayValue = 0!
        Me.SeriesConverter6.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.SeriesConverter6.FormatNumber = "######0.00"
        Me.SeriesConverter6.HideRightSide = False
        Me.SeriesConverter6.HideSlider = False
        Me.SeriesConverter6.HideTooltipOnTextbox = False
        Me.SeriesConverter6.Location = New System.Drawing.Point(221, 305)
        Me.SeriesConverter6.LockedUnitBackColor = System.Drawing.Color.Red
        Me.SeriesConverter6.LockText = False
        Me.SeriesConverter6.LockUnits = False
        Me.SeriesConverter6.Margin = New System.Windows.Forms.Padding(0)
        Me.SeriesConverter6.Max = 99999!
        Me.SeriesConverter6.Min = -99999!
        Me.SeriesConverter6.MoleWeight = 16.94745!
        Me.SeriesConverter6.Name = "ucTs6"
        Me.SeriesConverter6.Redraw = True
        Me.SeriesConverter6.ReturnUnit = "° F"
        Me.SeriesConverter6.ReturnValue = 0.0!
        Me.SeriesConverter6.ScrollBarLargeChange = 100
        Me.SeriesConverter6.ScrollBarMax = 10099
        Me.SeriesConverter6.ScrollBarMin = 0
        Me.SeriesConverter6.ScrollBarSmallChange = 10
        Me.SeriesConverter6.ShowOnlyUnits = False
        Me.SeriesConverter6.Size = New System.Drawing.Size(126, 21)
        Me.SeriesConverter6.SpecificGravity = 0.585!
        Me.SeriesConverter6.SuppressMsgs = True
        Me.SeriesConverter6.TabIndex = 20
        Me.SeriesConverter6.TextBackColor = System.Drawing.Color.White
        Me.SeriesConverter6.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SeriesConverter6.TextBoxWidth = CType(63, Long)
        Me.SeriesConverter6.TextForeColor = System.Drawing.Color.Black
        Me.SeriesConverter6.TurnsPerInch = 8.0!
        Me.SeriesConverter6.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.SeriesConverter6.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(6, 305)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(209, 16)
        Me.Label22.TabIndex = 158
        Me.Label22.Text = "Stage-6 Suction Temperature:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ucMinTorque
        '
        Me.ucMinTorque.ActualText = "0"
        Me.ucMinTorque.AtmPressure = 14.696!
        Me.ucMinTorque.AutoAdjustMinMax = False
        Me.ucMinTorque.BackColor = System.Drawing.Color.Transparent
        Me.ucMinTorque.BasePressurePSIA = 14.696!
        Me.ucMinTorque.BaseTemperatureR = 519.67!
        Me.ucMinTorque.BaseZ = 0.9971!
        Me.ucMinTorque.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMinTorque.Density_g_cm3 = 1.0!
        Me.ucMinTorque.DisplayUnit = "%"
        Me.ucMinTorque.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucMinTorque.DisplayValue = 0!
        Me.ucMinTorque.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMinTorque.FormatNumber = "##0"
        Me.ucMinTorque.HideRightSide = False
        Me.ucMinTorque.HideSlider = False
        Me.ucMinTorque.HideTooltipOnTextbox = False
        Me.ucMinTorque.Location = New System.Drawing.Point(221, 333)
        Me.ucMinTorque.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucMinTorque.LockText = False
        Me.ucMinTorque.LockUnits = False
        Me.ucMinTorque.Margin = New System.Windows.Forms.Padding(0)
        Me.ucMinTorque.Max = 99999!
        Me.ucMinTorque.Min = -99999!
        Me.ucMinTorque.MoleWeight = 16.94745!
        Me.ucMinTorque.Name = "ucMinTorque"
        Me.ucMinTorque.Redraw = True
        Me.ucMinTorque.ReturnUnit = "%"
        Me.ucMinTorque.ReturnValue = 0.0!
        Me.ucMinTorque.ScrollBarLargeChange = 100
        Me.ucMinTorque.ScrollBarMax = 10099
        Me.ucMinTorque.ScrollBarMin = 0
        Me.ucMinTorque.ScrollBarSmallChange = 10
        Me.ucMinTorque.ShowOnlyUnits = False
        Me.ucMinTorque.Size = New System.Drawing.Size(126, 21)
        Me.ucMinTorque.SpecificGravity = 0.585!
        Me.ucMinTorque.SuppressMsgs = True
        Me.ucMinTorque.TabIndex = 21
        Me.ucMinTorque.TextBackColor = System.Drawing.Color.White
        Me.ucMinTorque.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucMinTorque.TextBoxWidth = CType(63, Long)
        Me.ucMinTorque.TextForeColor = System.Drawing.Color.Black
        Me.ucMinTorque.TurnsPerInch = 8.0!
        Me.ucMinTorque.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucMinTorque.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(6, 333)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(209, 16)
        Me.Label23.TabIndex = 160
        Me.Label23.Text = "Minimum Torque:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ucMaxTorque
        '
        Me.ucMaxTorque.ActualText = "0"
        Me.ucMaxTorque.AtmPressure = 14.696!
        Me.ucMaxTorque.AutoAdjustMinMax = False
        Me.ucMaxTorque.BackColor = System.Drawing.Color.Transparent
        Me.ucMaxTorque.BasePressurePSIA = 14.696!
        Me.ucMaxTorque.BaseTemperatureR = 519.67!
        Me.ucMaxTorque.BaseZ = 0.9971!
        Me.ucMaxTorque.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMaxTorque.Density_g_cm3 = 1.0!
        Me.ucMaxTorque.DisplayUnit = "%"
        Me.ucMaxTorque.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucMaxTorque.DisplayValue = 0!
        Me.ucMaxTorque.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMaxTorque.FormatNumber = "##0"
        Me.ucMaxTorque.HideRightSide = False
        Me.ucMaxTorque.HideSlider = False
        Me.ucMaxTorque.HideTooltipOnTextbox = False
        Me.ucMaxTorque.Location = New System.Drawing.Point(221, 362)
        Me.ucMaxTorque.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucMaxTorque.LockText = False
        Me.ucMaxTorque.LockUnits = False
        Me.ucMaxTorque.Margin = New System.Windows.Forms.Padding(0)
        Me.ucMaxTorque.Max = 99999!
        Me.ucMaxTorque.Min = -99999!
        Me.ucMaxTorque.MoleWeight = 16.94745!
        Me.ucMaxTorque.Name = "ucMaxTorque"
        Me.ucMaxTorque.Redraw = True
        Me.ucMaxTorque.ReturnUnit = "%"
        Me.ucMaxTorque.ReturnValue = 0.0!
        Me.ucMaxTorque.ScrollBarLargeChange = 100
        Me.ucMaxTorque.ScrollBarMax = 10099
        Me.ucMaxTorque.ScrollBarMin = 0
        Me.ucMaxTorque.ScrollBarSmallChange = 10
        Me.ucMaxTorque.ShowOnlyUnits = False
        Me.ucMaxTorque.Size = New System.Drawing.Size(126, 21)
        Me.ucMaxTorque.SpecificGravity = 0.585!
        Me.ucMaxTorque.SuppressMsgs = True
        Me.ucMaxTorque.TabIndex = 22
        Me.ucMaxTorque.TextBackColor = System.Drawing.Color.White
        Me.ucMaxTorque.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucMaxTorque.TextBoxWidth = CType(63, Long)
        Me.ucMaxTorque.TextForeColor = System.Drawing.Color.Black
        Me.ucMaxTorque.TurnsPerInch = 8.0!
        Me.ucMaxTorque.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucMaxTorque.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(6, 362)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(209, 16)
        Me.Label24.TabIndex = 162
        Me.Label24.Text = "Maximum Torque:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ucTorqueInc
        '
        Me.ucTorqueInc.ActualText = "0"
        Me.ucTorqueInc.AtmPressure = 14.696!
        Me.ucTorqueInc.AutoAdjustMinMax = False
        Me.ucTorqueInc.BackColor = System.Drawing.Color.Transparent
        Me.ucTorqueInc.BasePressurePSIA = 14.696!
        Me.ucTorqueInc.BaseTemperatureR = 519.67!
        Me.ucTorqueInc.BaseZ = 0.9971!
        Me.ucTorqueInc.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucTorqueInc.Density_g_cm3 = 1.0!
        Me.ucTorqueInc.DisplayUnit = "%"
        Me.ucTorqueInc.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucTorqueInc.DisplayValue = 0!
        Me.ucTorqueInc.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucTorqueInc.FormatNumber = "##0"
        Me.ucTorqueInc.HideRightSide = False
        Me.ucTorqueInc.HideSlider = False
        Me.ucTorqueInc.HideTooltipOnTextbox = False
        Me.ucTorqueInc.Location = New System.Drawing.Point(221, 391)
        Me.ucTorqueInc.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucTorqueInc.LockText = False
        Me.ucTorqueInc.LockUnits = False
        Me.ucTorqueInc.Margin = New System.Windows.Forms.Padding(0)
        Me.ucTorqueInc.Max = 99999!
        Me.ucTorqueInc.Min = -99999!
        Me.ucTorqueInc.MoleWeight = 16.94745!
        Me.ucTorqueInc.Name = "ucTorqueInc"
        Me.ucTorqueInc.Redraw = True
        Me.ucTorqueInc.ReturnUnit = "%"
        Me.ucTorqueInc.ReturnValue = 0.0!
        Me.ucTorqueInc.ScrollBarLargeChange = 100
        Me.ucTorqueInc.ScrollBarMax = 10099
        Me.ucTorqueInc.ScrollBarMin = 0
        Me.ucTorqueInc.ScrollBarSmallChange = 10
        Me.ucTorqueInc.ShowOnlyUnits = False
        Me.ucTorqueInc.Size = New System.Drawing.Size(126, 21)
        Me.ucTorqueInc.SpecificGravity = 0.585!
        Me.ucTorqueInc.SuppressMsgs = True
        Me.ucTorqueInc.TabIndex = 23
        Me.ucTorqueInc.TextBackColor = System.Drawing.Color.White
        Me.ucTorqueInc.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucTorqueInc.TextBoxWidth = CType(63, Long)
        Me.ucTorqueInc.TextForeColor = System.Drawing.Color.Black
        Me.ucTorqueInc.TurnsPerInch = 8.0!
        Me.ucTorqueInc.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucTorqueInc.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(6, 391)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(209, 16)
        Me.Label25.TabIndex = 164
        Me.Label25.Text = "Torque Increment:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lstItems
        '
        Me.lstItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstItems.FormattingEnabled = True
        Me.lstItems.Items.AddRange(New Object() {"Load Step #", "Speed", "Pd", "Ps", "Unit Load", "Unit Flow", "Unit Torque (%)", "Max Allowed Load", "Operating Issues ", "Ts per Stage", "Td per Stage", "Zs per Stage", "Zd per Stage", "Ratio per Stage", "Load per Stage", "Flow per Stage", "Gas-K Value per Stage", "Flange Rod Loads per Throw (%)", "Internal Gas Rod Loads per Throw (%)", "Inertia Rod Loads per Throw (%)", "Min Pin Reversals per Throw (degree)", "Ps per End", "Pd per End", "Ts per End", "Td per End", "Zs per End", "Zd per End", "VEs per End (%)", "VEd per End (%)", "Effective Clearance per End (%)", "Adiabatic Load per End", "Valve Loss Load per End", "Parasitic Load per End", "Load per End", "Flow per End", "Ps@Gage per Stage", "Ps@Flange per Stage", "Pd@Flange per Stage", "Pd@Gage per Stage", "Unit Isentropic Efficiency (%)"})
        Me.lstItems.Location = New System.Drawing.Point(350, 213)
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(264, 340)
        Me.lstItems.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.lstItems, "All data saved in currently used units of measure.")
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(620, 213)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(88, 155)
        Me.Label26.TabIndex = 168
        Me.Label26.Text = "Select items to write to the data file from the adjacent list. Checked items will" &
    " be written to the specified file in a format usuable by most programs."
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(587, 135)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(106, 70)
        Me.Label27.TabIndex = 169
        Me.Label27.Text = "A maximum of 100 million operating points may be generated per file."
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkErrorNumbers
        '
        Me.chkErrorNumbers.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkErrorNumbers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkErrorNumbers.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkErrorNumbers.Location = New System.Drawing.Point(6, 417)
        Me.chkErrorNumbers.Name = "chkErrorNumbers"
        Me.chkErrorNumbers.Size = New System.Drawing.Size(338, 17)
        Me.chkErrorNumbers.TabIndex = 25
        Me.chkErrorNumbers.Text = "Output Error Numbers instead of Text"
        Me.chkErrorNumbers.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkErrorNumbers, " When checked, Operating Issues output as bit-set Longs instead of English Errors" &
        ". ")
        Me.chkErrorNumbers.UseVisualStyleBackColor = False
        '
        'chkAutomationItems
        '
        Me.chkAutomationItems.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAutomationItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutomationItems.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkAutomationItems.Location = New System.Drawing.Point(6, 440)
        Me.chkAutomationItems.Name = "chkAutomationItems"
        Me.chkAutomationItems.Size = New System.Drawing.Size(338, 17)
        Me.chkAutomationItems.TabIndex = 26
        Me.chkAutomationItems.Text = "Include Automation Control Variables"
        Me.chkAutomationItems.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkAutomationItems, " NOTE: This option also IGNORES Unit Underloading issues! ")
        Me.chkAutomationItems.UseVisualStyleBackColor = False
        '
        'chkBetaFormat
        '
        Me.chkBetaFormat.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBetaFormat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBetaFormat.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkBetaFormat.Location = New System.Drawing.Point(6, 463)
        Me.chkBetaFormat.Name = "chkBetaFormat"
        Me.chkBetaFormat.Size = New System.Drawing.Size(338, 17)
        Me.chkBetaFormat.TabIndex = 27
        Me.chkBetaFormat.Text = "Create ACI/Beta SPM Formatted File"
        Me.chkBetaFormat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkBetaFormat, " This option overrides other options! ")
        Me.chkBetaFormat.UseVisualStyleBackColor = False
        '
        'chkSuppressNOGs
        '
        Me.chkSuppressNOGs.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSuppressNOGs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSuppressNOGs.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkSuppressNOGs.Location = New System.Drawing.Point(6, 486)
        Me.chkSuppressNOGs.Name = "chkSuppressNOGs"
        Me.chkSuppressNOGs.Size = New System.Drawing.Size(338, 17)
        Me.chkSuppressNOGs.TabIndex = 28
        Me.chkSuppressNOGs.Text = "Suppress Non-Obtainable Goal Records"
        Me.chkSuppressNOGs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.chkSuppressNOGs, " Skip records flagged with Non-obtainable Goal errors. ")
        Me.chkSuppressNOGs.UseVisualStyleBackColor = False
        '
        'cmdSetFileName
        '
        Me.cmdSetFileName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdSetFileName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdSetFileName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdSetFileName.Location = New System.Drawing.Point(6, 513)
        Me.cmdSetFileName.Name = "cmdSetFileName"
        Me.cmdSetFileName.Size = New System.Drawing.Size(114, 38)
        Me.cmdSetFileName.TabIndex = 31
        Me.cmdSetFileName.Text = "Specify File"
        Me.cmdSetFileName.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(127, 508)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(220, 43)
        Me.Label28.TabIndex = 179
        Me.Label28.Text = "Select or create an output file for the data. Data saved in a spreadsheet compati" &
    "ble form."
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.LightGray
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(3, 554)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(705, 58)
        Me.Label29.TabIndex = 180
        '
        'cmdProceed
        '
        Me.cmdProceed.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdProceed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdProceed.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdProceed.Location = New System.Drawing.Point(6, 562)
        Me.cmdProceed.Name = "cmdProceed"
        Me.cmdProceed.Size = New System.Drawing.Size(114, 38)
        Me.cmdProceed.TabIndex = 32
        Me.cmdProceed.Text = "Proceed"
        Me.cmdProceed.UseVisualStyleBackColor = False
        '
        'lblCount
        '
        Me.lblCount.BackColor = System.Drawing.Color.LightGray
        Me.lblCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.Color.Black
        Me.lblCount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCount.Location = New System.Drawing.Point(127, 557)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(334, 20)
        Me.lblCount.TabIndex = 182
        Me.lblCount.Text = "Reviewing 0 Points..."
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.LightGray
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label30.Location = New System.Drawing.Point(127, 589)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(220, 20)
        Me.Label30.TabIndex = 183
        Me.Label30.Text = "This can take a while. Press [Esc] to cancel."
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(467, 570)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(147, 23)
        Me.ProgressBar1.TabIndex = 184
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdClose.Location = New System.Drawing.Point(623, 562)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(78, 38)
        Me.cmdClose.TabIndex = 30
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Text Files (*.txt)|*.txt"
        '
        'cmdListOptions
        '
        Me.cmdListOptions.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdListOptions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdListOptions.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdListOptions.Location = New System.Drawing.Point(623, 417)
        Me.cmdListOptions.Name = "cmdListOptions"
        Me.cmdListOptions.Size = New System.Drawing.Size(78, 52)
        Me.cmdListOptions.TabIndex = 29
        Me.cmdListOptions.Text = "List Options"
        Me.cmdListOptions.UseVisualStyleBackColor = False
        '
        'mnuLstOpts
        '
        Me.mnuLstOpts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuChkAll, Me.ToolStripSeparator1, Me.mnuUnchkAll, Me.ToolStripSeparator2, Me.mnuDefaults, Me.ToolStripSeparator3, Me.mnuCancel})
        Me.mnuLstOpts.Name = "ContextMenuStrip1"
        Me.mnuLstOpts.Size = New System.Drawing.Size(209, 110)
        '
        'mnuChkAll
        '
        Me.mnuChkAll.Name = "mnuChkAll"
        Me.mnuChkAll.Size = New System.Drawing.Size(208, 22)
        Me.mnuChkAll.Text = "Check All"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(205, 6)
        '
        'mnuUnchkAll
        '
        Me.mnuUnchkAll.Name = "mnuUnchkAll"
        Me.mnuUnchkAll.Size = New System.Drawing.Size(208, 22)
        Me.mnuUnchkAll.Text = "Uncheck All"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(205, 6)
        '
        'mnuDefaults
        '
        Me.mnuDefaults.Name = "mnuDefaults"
        Me.mnuDefaults.Size = New System.Drawing.Size(208, 22)
        Me.mnuDefaults.Text = "Only Check Default Items"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(205, 6)
        '
        'mnuCancel
        '
        Me.mnuCancel.Name = "mnuCancel"
        Me.mnuCancel.Size = New System.Drawing.Size(208, 22)
        Me.mnuCancel.Text = "Cancel"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "Text File (*.txt)|*.txt"
        '
        'lblSpecial2StgText
        '
        Me.lblSpecial2StgText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpecial2StgText.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSpecial2StgText.Location = New System.Drawing.Point(571, 74)
        Me.lblSpecial2StgText.Name = "lblSpecial2StgText"
        Me.lblSpecial2StgText.Size = New System.Drawing.Size(122, 53)
        Me.lblSpecial2StgText.TabIndex = 185
        Me.lblSpecial2StgText.Text = "<Special 2 stage mode text>"
        Me.lblSpecial2StgText.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSpecial2StgText.Visible = False
        '
        'ConversionForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(713, 616)
        Me.Controls.Add(Me.lblSpecial2StgText)
        Me.Controls.Add(Me.cmdListOptions)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.cmdProceed)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.cmdSetFileName)
        Me.Controls.Add(Me.chkSuppressNOGs)
        Me.Controls.Add(Me.chkBetaFormat)
        Me.Controls.Add(Me.chkAutomationItems)
        Me.Controls.Add(Me.chkErrorNumbers)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.lstItems)
        Me.Controls.Add(Me.ucTorqueInc)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.ucMaxTorque)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.ucMinTorque)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.SeriesConverter6)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.SeriesConverter5)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.SeriesConverter4)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.SeriesConverter3)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.ucTs2_3)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.ucTs2_2)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.SeriesConverter21)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Stage1TempStep)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Stage1TempMax)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Stage1TempMin)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.SuctionPressureStep)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.SuctionPressureMax)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.SuctionPressureMin)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.DischargePressureStep)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DischargePressureMax)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.DischargePressureMin)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ucSpeed3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ucSpeed2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ucSpeed1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbLoadStep2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbLoadStep1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOutputData"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Generate Raw Performance Data File"
        Me.mnuLstOpts.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
