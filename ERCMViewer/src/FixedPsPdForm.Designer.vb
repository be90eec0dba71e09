<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FixedPsPdForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FixedPsPdForm))
        Me.ucUsePressure = New UnitConversion.UnitConvert()
        Me.radioUsePs = New System.Windows.Forms.RadioButton()
        Me.radioUsePd = New System.Windows.Forms.RadioButton()
        Me.lblOffline = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbLSSelection = New System.Windows.Forms.ComboBox()
        Me.cmdProceed = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ucMaxLoad = New UnitConversion.UnitConvert()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ucMinLoad = New UnitConversion.UnitConvert()
        Me.ucMinFlow = New UnitConversion.UnitConvert()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ucMaxFlow = New UnitConversion.UnitConvert()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblCalcCanceled = New System.Windows.Forms.Label()
        Me.lblBadPress = New System.Windows.Forms.Label()
        Me.lblSpecial2StgText = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ucUsePressure
        '
        Me.ucUsePressure.ActualText = "0.000"
        Me.ucUsePressure.AtmPressure = 14.696!
        Me.ucUsePressure.AutoAdjustMinMax = False
        Me.ucUsePressure.BackColor = System.Drawing.Color.Transparent
        Me.ucUsePressure.BasePressurePSIA = 14.696!
        Me.ucUsePressure.BaseTemperatureR = CType(519.67!, Single)
        Me.ucUsePressure.BaseZ = 0.9971!
        Me.ucUsePressure.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucUsePressure.Density_g_cm3 = 1.0!
        Me.ucUsePressure.DisplayUnit = "psiG"
        Me.ucUsePressure.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucUsePressure.DisplayValue = 0.0!
        resources.ApplyResources(Me.ucUsePressure, "ucUsePressure")
        Me.ucUsePressure.FormatNumber = "######0.000"
        Me.ucUsePressure.HideRightSide = False
        Me.ucUsePressure.HideSlider = False
        Me.ucUsePressure.HideTooltipOnTextbox = False
        Me.ucUsePressure.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucUsePressure.LockText = False
        Me.ucUsePressure.LockUnits = False
        Me.ucUsePressure.Max = 99999.0!
        Me.ucUsePressure.Min = -99999.0!
        Me.ucUsePressure.MoleWeight = 16.94745!
        Me.ucUsePressure.Name = "ucUsePressure"
        Me.ucUsePressure.Redraw = True
        Me.ucUsePressure.ReturnUnit = "psiG"
        Me.ucUsePressure.ReturnValue = 0.0!
        Me.ucUsePressure.ScrollBarLargeChange = 100
        Me.ucUsePressure.ScrollBarMax = 10099
        Me.ucUsePressure.ScrollBarMin = 0
        Me.ucUsePressure.ScrollBarSmallChange = 10
        Me.ucUsePressure.ShowOnlyUnits = False
        Me.ucUsePressure.SpecificGravity = 0.585!
        Me.ucUsePressure.SuppressMsgs = True
        Me.ucUsePressure.TextBackColor = System.Drawing.Color.White
        Me.ucUsePressure.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucUsePressure.TextBoxWidth = CType(65, Long)
        Me.ucUsePressure.TextForeColor = System.Drawing.Color.Black
        Me.ucUsePressure.TurnsPerInch = 8.0!
        Me.ucUsePressure.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucUsePressure.UnitsForeColor = System.Drawing.Color.Black
        '
        'radioUsePs
        '
        Me.radioUsePs.Checked = True
        resources.ApplyResources(Me.radioUsePs, "radioUsePs")
        Me.radioUsePs.Name = "radioUsePs"
        Me.radioUsePs.TabStop = True
        Me.radioUsePs.UseVisualStyleBackColor = True
        '
        'radioUsePd
        '
        resources.ApplyResources(Me.radioUsePd, "radioUsePd")
        Me.radioUsePd.Name = "radioUsePd"
        Me.radioUsePd.UseVisualStyleBackColor = True
        '
        'lblOffline
        '
        resources.ApplyResources(Me.lblOffline, "lblOffline")
        Me.lblOffline.Name = "lblOffline"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Name = "Label8"
        '
        'cmbLSSelection
        '
        Me.cmbLSSelection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbLSSelection, "cmbLSSelection")
        Me.cmbLSSelection.FormattingEnabled = True
        Me.cmbLSSelection.Items.AddRange(New Object() {resources.GetString("cmbLSSelection.Items")})
        Me.cmbLSSelection.Name = "cmbLSSelection"
        '
        'cmdProceed
        '
        Me.cmdProceed.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.cmdProceed, "cmdProceed")
        Me.cmdProceed.Name = "cmdProceed"
        Me.cmdProceed.UseVisualStyleBackColor = False
        '
        'ProgressBar1
        '
        resources.ApplyResources(Me.ProgressBar1, "ProgressBar1")
        Me.ProgressBar1.Name = "ProgressBar1"
        '
        'ucMaxLoad
        '
        Me.ucMaxLoad.ActualText = "0.000"
        Me.ucMaxLoad.AtmPressure = 14.696!
        Me.ucMaxLoad.AutoAdjustMinMax = False
        Me.ucMaxLoad.BackColor = System.Drawing.Color.Transparent
        Me.ucMaxLoad.BasePressurePSIA = 14.696!
        Me.ucMaxLoad.BaseTemperatureR = CType(519.67!, Single)
        Me.ucMaxLoad.BaseZ = 0.9971!
        Me.ucMaxLoad.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMaxLoad.Density_g_cm3 = 1.0!
        Me.ucMaxLoad.DisplayUnit = "HP"
        Me.ucMaxLoad.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePower
        Me.ucMaxLoad.DisplayValue = 0.0!
        resources.ApplyResources(Me.ucMaxLoad, "ucMaxLoad")
        Me.ucMaxLoad.FormatNumber = "######0.000"
        Me.ucMaxLoad.HideRightSide = False
        Me.ucMaxLoad.HideSlider = False
        Me.ucMaxLoad.HideTooltipOnTextbox = False
        Me.ucMaxLoad.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        Me.ucMaxLoad.LockText = True
        Me.ucMaxLoad.LockUnits = False
        Me.ucMaxLoad.Max = 99999.0!
        Me.ucMaxLoad.Min = -99999.0!
        Me.ucMaxLoad.MoleWeight = 16.94745!
        Me.ucMaxLoad.Name = "ucMaxLoad"
        Me.ucMaxLoad.Redraw = True
        Me.ucMaxLoad.ReturnUnit = "HP"
        Me.ucMaxLoad.ReturnValue = 0.0!
        Me.ucMaxLoad.ScrollBarLargeChange = 100
        Me.ucMaxLoad.ScrollBarMax = 10099
        Me.ucMaxLoad.ScrollBarMin = 0
        Me.ucMaxLoad.ScrollBarSmallChange = 10
        Me.ucMaxLoad.ShowOnlyUnits = False
        Me.ucMaxLoad.SpecificGravity = 0.585!
        Me.ucMaxLoad.SuppressMsgs = True
        Me.ucMaxLoad.TextBackColor = System.Drawing.Color.Gainsboro
        Me.ucMaxLoad.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucMaxLoad.TextBoxWidth = CType(65, Long)
        Me.ucMaxLoad.TextForeColor = System.Drawing.Color.Black
        Me.ucMaxLoad.TurnsPerInch = 8.0!
        Me.ucMaxLoad.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucMaxLoad.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Name = "Label2"
        '
        'ucMinLoad
        '
        Me.ucMinLoad.ActualText = "0.000"
        Me.ucMinLoad.AtmPressure = 14.696!
        Me.ucMinLoad.AutoAdjustMinMax = False
        Me.ucMinLoad.BackColor = System.Drawing.Color.Transparent
        Me.ucMinLoad.BasePressurePSIA = 14.696!
        Me.ucMinLoad.BaseTemperatureR = CType(519.67!, Single)
        Me.ucMinLoad.BaseZ = 0.9971!
        Me.ucMinLoad.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMinLoad.Density_g_cm3 = 1.0!
        Me.ucMinLoad.DisplayUnit = "HP"
        Me.ucMinLoad.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePower
        Me.ucMinLoad.DisplayValue = 0.0!
        resources.ApplyResources(Me.ucMinLoad, "ucMinLoad")
        Me.ucMinLoad.FormatNumber = "######0.000"
        Me.ucMinLoad.HideRightSide = False
        Me.ucMinLoad.HideSlider = False
        Me.ucMinLoad.HideTooltipOnTextbox = False
        Me.ucMinLoad.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        Me.ucMinLoad.LockText = True
        Me.ucMinLoad.LockUnits = False
        Me.ucMinLoad.Max = 99999.0!
        Me.ucMinLoad.Min = -99999.0!
        Me.ucMinLoad.MoleWeight = 16.94745!
        Me.ucMinLoad.Name = "ucMinLoad"
        Me.ucMinLoad.Redraw = True
        Me.ucMinLoad.ReturnUnit = "HP"
        Me.ucMinLoad.ReturnValue = 0.0!
        Me.ucMinLoad.ScrollBarLargeChange = 100
        Me.ucMinLoad.ScrollBarMax = 10099
        Me.ucMinLoad.ScrollBarMin = 0
        Me.ucMinLoad.ScrollBarSmallChange = 10
        Me.ucMinLoad.ShowOnlyUnits = False
        Me.ucMinLoad.SpecificGravity = 0.585!
        Me.ucMinLoad.SuppressMsgs = True
        Me.ucMinLoad.TextBackColor = System.Drawing.Color.Gainsboro
        Me.ucMinLoad.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucMinLoad.TextBoxWidth = CType(65, Long)
        Me.ucMinLoad.TextForeColor = System.Drawing.Color.Black
        Me.ucMinLoad.TurnsPerInch = 8.0!
        Me.ucMinLoad.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucMinLoad.UnitsForeColor = System.Drawing.Color.Black
        '
        'ucMinFlow
        '
        Me.ucMinFlow.ActualText = "0.000"
        Me.ucMinFlow.AtmPressure = 14.696!
        Me.ucMinFlow.AutoAdjustMinMax = False
        Me.ucMinFlow.BackColor = System.Drawing.Color.Transparent
        Me.ucMinFlow.BasePressurePSIA = 14.696!
        Me.ucMinFlow.BaseTemperatureR = CType(519.67!, Single)
        Me.ucMinFlow.BaseZ = 0.9971!
        Me.ucMinFlow.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMinFlow.Density_g_cm3 = 1.0!
        Me.ucMinFlow.DisplayUnit = "MMscfd"
        Me.ucMinFlow.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeFlowRate
        Me.ucMinFlow.DisplayValue = 0.0!
        resources.ApplyResources(Me.ucMinFlow, "ucMinFlow")
        Me.ucMinFlow.FormatNumber = "######0.000"
        Me.ucMinFlow.HideRightSide = False
        Me.ucMinFlow.HideSlider = False
        Me.ucMinFlow.HideTooltipOnTextbox = False
        Me.ucMinFlow.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        Me.ucMinFlow.LockText = True
        Me.ucMinFlow.LockUnits = False
        Me.ucMinFlow.Max = 99999.0!
        Me.ucMinFlow.Min = -99999.0!
        Me.ucMinFlow.MoleWeight = 16.94745!
        Me.ucMinFlow.Name = "ucMinFlow"
        Me.ucMinFlow.Redraw = True
        Me.ucMinFlow.ReturnUnit = "MMscfd"
        Me.ucMinFlow.ReturnValue = 0.0!
        Me.ucMinFlow.ScrollBarLargeChange = 100
        Me.ucMinFlow.ScrollBarMax = 10099
        Me.ucMinFlow.ScrollBarMin = 0
        Me.ucMinFlow.ScrollBarSmallChange = 10
        Me.ucMinFlow.ShowOnlyUnits = False
        Me.ucMinFlow.SpecificGravity = 0.585!
        Me.ucMinFlow.SuppressMsgs = True
        Me.ucMinFlow.TextBackColor = System.Drawing.Color.Gainsboro
        Me.ucMinFlow.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucMinFlow.TextBoxWidth = CType(65, Long)
        Me.ucMinFlow.TextForeColor = System.Drawing.Color.Black
        Me.ucMinFlow.TurnsPerInch = 8.0!
        Me.ucMinFlow.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucMinFlow.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Name = "Label4"
        '
        'ucMaxFlow
        '
        Me.ucMaxFlow.ActualText = "0.000"
        Me.ucMaxFlow.AtmPressure = 14.696!
        Me.ucMaxFlow.AutoAdjustMinMax = False
        Me.ucMaxFlow.BackColor = System.Drawing.Color.Transparent
        Me.ucMaxFlow.BasePressurePSIA = 14.696!
        Me.ucMaxFlow.BaseTemperatureR = CType(519.67!, Single)
        Me.ucMaxFlow.BaseZ = 0.9971!
        Me.ucMaxFlow.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMaxFlow.Density_g_cm3 = 1.0!
        Me.ucMaxFlow.DisplayUnit = "MMscfd"
        Me.ucMaxFlow.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeFlowRate
        Me.ucMaxFlow.DisplayValue = 0.0!
        resources.ApplyResources(Me.ucMaxFlow, "ucMaxFlow")
        Me.ucMaxFlow.FormatNumber = "######0.000"
        Me.ucMaxFlow.HideRightSide = False
        Me.ucMaxFlow.HideSlider = False
        Me.ucMaxFlow.HideTooltipOnTextbox = False
        Me.ucMaxFlow.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        Me.ucMaxFlow.LockText = True
        Me.ucMaxFlow.LockUnits = False
        Me.ucMaxFlow.Max = 99999.0!
        Me.ucMaxFlow.Min = -99999.0!
        Me.ucMaxFlow.MoleWeight = 16.94745!
        Me.ucMaxFlow.Name = "ucMaxFlow"
        Me.ucMaxFlow.Redraw = True
        Me.ucMaxFlow.ReturnUnit = "MMscfd"
        Me.ucMaxFlow.ReturnValue = 0.0!
        Me.ucMaxFlow.ScrollBarLargeChange = 100
        Me.ucMaxFlow.ScrollBarMax = 10099
        Me.ucMaxFlow.ScrollBarMin = 0
        Me.ucMaxFlow.ScrollBarSmallChange = 10
        Me.ucMaxFlow.ShowOnlyUnits = False
        Me.ucMaxFlow.SpecificGravity = 0.585!
        Me.ucMaxFlow.SuppressMsgs = True
        Me.ucMaxFlow.TextBackColor = System.Drawing.Color.Gainsboro
        Me.ucMaxFlow.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucMaxFlow.TextBoxWidth = CType(65, Long)
        Me.ucMaxFlow.TextForeColor = System.Drawing.Color.Black
        Me.ucMaxFlow.TurnsPerInch = 8.0!
        Me.ucMaxFlow.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucMaxFlow.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Name = "Label3"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ucMinFlow)
        Me.GroupBox1.Controls.Add(Me.ucMaxLoad)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ucMinLoad)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ucMaxFlow)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lblCalcCanceled
        '
        Me.lblCalcCanceled.BackColor = System.Drawing.Color.Firebrick
        resources.ApplyResources(Me.lblCalcCanceled, "lblCalcCanceled")
        Me.lblCalcCanceled.ForeColor = System.Drawing.Color.White
        Me.lblCalcCanceled.Name = "lblCalcCanceled"
        '
        'lblBadPress
        '
        Me.lblBadPress.BackColor = System.Drawing.Color.Firebrick
        resources.ApplyResources(Me.lblBadPress, "lblBadPress")
        Me.lblBadPress.ForeColor = System.Drawing.Color.White
        Me.lblBadPress.Name = "lblBadPress"
        '
        'lblSpecial2StgText
        '
        resources.ApplyResources(Me.lblSpecial2StgText, "lblSpecial2StgText")
        Me.lblSpecial2StgText.Name = "lblSpecial2StgText"
        '
        'frmFixedPsPd
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.Controls.Add(Me.lblSpecial2StgText)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lblBadPress)
        Me.Controls.Add(Me.lblCalcCanceled)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdProceed)
        Me.Controls.Add(Me.cmbLSSelection)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblOffline)
        Me.Controls.Add(Me.radioUsePd)
        Me.Controls.Add(Me.radioUsePs)
        Me.Controls.Add(Me.ucUsePressure)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFixedPsPd"
        Me.ShowInTaskbar = False
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ucUsePressure As UnitConversion.UnitConvert
    Friend WithEvents radioUsePs As RadioButton
    Friend WithEvents radioUsePd As RadioButton
    Friend WithEvents lblOffline As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents cmbLSSelection As ComboBox
    Friend WithEvents cmdProceed As Button
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents ucMaxLoad As UnitConversion.UnitConvert
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents ucMinLoad As UnitConversion.UnitConvert
    Friend WithEvents ucMinFlow As UnitConversion.UnitConvert
    Friend WithEvents Label4 As Label
    Friend WithEvents ucMaxFlow As UnitConversion.UnitConvert
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lblCalcCanceled As Label
    Friend WithEvents lblBadPress As Label
    Friend WithEvents lblSpecial2StgText As Label
End Class
