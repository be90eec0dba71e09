<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class YAxisLimitsDialog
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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(YAxisLimitsDialog))
        Me.cmdContinueYAxisChange = New System.Windows.Forms.Button()
        Me.cmdCancelYAxisChange = New System.Windows.Forms.Button()
        Me.lblY5 = New System.Windows.Forms.Label()
        Me.lblY4 = New System.Windows.Forms.Label()
        Me.lblY3 = New System.Windows.Forms.Label()
        Me.lblY2 = New System.Windows.Forms.Label()
        Me.lblY1 = New System.Windows.Forms.Label()
        Me.lblY0 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ucNewYAxisMin = New UnitConversion.UnitConvert()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ucNewYAxisMax = New UnitConversion.UnitConvert()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdContinueYAxisChange
        '
        Me.cmdContinueYAxisChange.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdContinueYAxisChange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdContinueYAxisChange.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdContinueYAxisChange.Location = New System.Drawing.Point(198, 113)
        Me.cmdContinueYAxisChange.Name = "cmdContinueYAxisChange"
        Me.cmdContinueYAxisChange.Size = New System.Drawing.Size(93, 29)
        Me.cmdContinueYAxisChange.TabIndex = 29
        Me.cmdContinueYAxisChange.Text = "Continue"
        Me.cmdContinueYAxisChange.UseVisualStyleBackColor = False
        '
        'cmdCancelYAxisChange
        '
        Me.cmdCancelYAxisChange.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdCancelYAxisChange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdCancelYAxisChange.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCancelYAxisChange.Location = New System.Drawing.Point(12, 113)
        Me.cmdCancelYAxisChange.Name = "cmdCancelYAxisChange"
        Me.cmdCancelYAxisChange.Size = New System.Drawing.Size(93, 29)
        Me.cmdCancelYAxisChange.TabIndex = 28
        Me.cmdCancelYAxisChange.Text = "Cancel"
        Me.cmdCancelYAxisChange.UseVisualStyleBackColor = False
        '
        'lblY5
        '
        Me.lblY5.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblY5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblY5.Location = New System.Drawing.Point(302, 162)
        Me.lblY5.Name = "lblY5"
        Me.lblY5.Size = New System.Drawing.Size(58, 16)
        Me.lblY5.TabIndex = 40
        Me.lblY5.Text = "--"
        '
        'lblY4
        '
        Me.lblY4.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblY4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblY4.Location = New System.Drawing.Point(302, 131)
        Me.lblY4.Name = "lblY4"
        Me.lblY4.Size = New System.Drawing.Size(58, 16)
        Me.lblY4.TabIndex = 39
        Me.lblY4.Text = "--"
        '
        'lblY3
        '
        Me.lblY3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblY3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblY3.Location = New System.Drawing.Point(302, 100)
        Me.lblY3.Name = "lblY3"
        Me.lblY3.Size = New System.Drawing.Size(58, 16)
        Me.lblY3.TabIndex = 38
        Me.lblY3.Text = "--"
        '
        'lblY2
        '
        Me.lblY2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblY2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblY2.Location = New System.Drawing.Point(302, 69)
        Me.lblY2.Name = "lblY2"
        Me.lblY2.Size = New System.Drawing.Size(58, 16)
        Me.lblY2.TabIndex = 37
        Me.lblY2.Text = "--"
        '
        'lblY1
        '
        Me.lblY1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblY1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblY1.Location = New System.Drawing.Point(302, 38)
        Me.lblY1.Name = "lblY1"
        Me.lblY1.Size = New System.Drawing.Size(58, 16)
        Me.lblY1.TabIndex = 36
        Me.lblY1.Text = "--"
        '
        'lblY0
        '
        Me.lblY0.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblY0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblY0.Location = New System.Drawing.Point(302, 7)
        Me.lblY0.Name = "lblY0"
        Me.lblY0.Size = New System.Drawing.Size(58, 16)
        Me.lblY0.TabIndex = 34
        Me.lblY0.Text = "--"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Black
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(297, 7)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(2, 171)
        Me.Label35.TabIndex = 35
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label34.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(13, 146)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(278, 32)
        Me.Label34.TabIndex = 33
        Me.Label34.Text = "These limits will stay in effect until you change graphs or load in a new file."
        '
        'ucNewYAxisMin
        '
        Me.ucNewYAxisMin.ActualText = "0.0"
        Me.ucNewYAxisMin.AtmPressure = 14.696!
        Me.ucNewYAxisMin.AutoAdjustMinMax = False
        Me.ucNewYAxisMin.BackColor = System.Drawing.Color.Transparent
        Me.ucNewYAxisMin.BasePressurePSIA = 14.696!
        Me.ucNewYAxisMin.BaseTemperatureR = 519.67!
        Me.ucNewYAxisMin.BaseZ = 0.9971!
        Me.ucNewYAxisMin.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucNewYAxisMin.Density_g_cm3 = 1!
        Me.ucNewYAxisMin.DisplayUnit = "in"
        Me.ucNewYAxisMin.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeStroke
        Me.ucNewYAxisMin.DisplayValue = 0!
        Me.ucNewYAxisMin.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucNewYAxisMin.FormatNumber = "######0.0"
        Me.ucNewYAxisMin.HideRightSide = False
        Me.ucNewYAxisMin.HideSlider = True
        Me.ucNewYAxisMin.HideTooltipOnTextbox = False
        Me.ucNewYAxisMin.Location = New System.Drawing.Point(153, 80)
        Me.ucNewYAxisMin.LockedUnitBackColor = System.Drawing.Color.SandyBrown
        Me.ucNewYAxisMin.LockText = False
        Me.ucNewYAxisMin.LockUnits = True
        Me.ucNewYAxisMin.Margin = New System.Windows.Forms.Padding(0)
        Me.ucNewYAxisMin.Max = 1000000000.0!
        Me.ucNewYAxisMin.Min = -1000000000.0!
        Me.ucNewYAxisMin.MoleWeight = 16.94745!
        Me.ucNewYAxisMin.Name = "ucNewYAxisMin"
        Me.ucNewYAxisMin.Redraw = True
        Me.ucNewYAxisMin.ReturnUnit = Nothing
        Me.ucNewYAxisMin.ReturnValue = 0!
        Me.ucNewYAxisMin.ScrollBarLargeChange = 100
        Me.ucNewYAxisMin.ScrollBarMax = 10099
        Me.ucNewYAxisMin.ScrollBarMin = 0
        Me.ucNewYAxisMin.ScrollBarSmallChange = 10
        Me.ucNewYAxisMin.ShowOnlyUnits = False
        Me.ucNewYAxisMin.Size = New System.Drawing.Size(108, 21)
        Me.ucNewYAxisMin.SpecificGravity = 0.585!
        Me.ucNewYAxisMin.SuppressMsgs = True
        Me.ucNewYAxisMin.TabIndex = 27
        Me.ucNewYAxisMin.TextBackColor = System.Drawing.Color.White
        Me.ucNewYAxisMin.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucNewYAxisMin.TextBoxWidth = CType(54, Long)
        Me.ucNewYAxisMin.TextForeColor = System.Drawing.Color.Black
        Me.ucNewYAxisMin.TurnsPerInch = 8.0!
        Me.ucNewYAxisMin.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucNewYAxisMin.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label32.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label32.Location = New System.Drawing.Point(13, 82)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(138, 16)
        Me.Label32.TabIndex = 32
        Me.Label32.Text = "New Y axis Minimum:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ucNewYAxisMax
        '
        Me.ucNewYAxisMax.ActualText = "0.0"
        Me.ucNewYAxisMax.AtmPressure = 14.696!
        Me.ucNewYAxisMax.AutoAdjustMinMax = False
        Me.ucNewYAxisMax.BackColor = System.Drawing.Color.Transparent
        Me.ucNewYAxisMax.BasePressurePSIA = 14.696!
        Me.ucNewYAxisMax.BaseTemperatureR = 519.67!
        Me.ucNewYAxisMax.BaseZ = 0.9971!
        Me.ucNewYAxisMax.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucNewYAxisMax.Density_g_cm3 = 1!
        Me.ucNewYAxisMax.DisplayUnit = "in"
        Me.ucNewYAxisMax.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeStroke
        Me.ucNewYAxisMax.DisplayValue = 0!
        Me.ucNewYAxisMax.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucNewYAxisMax.FormatNumber = "######0.0"
        Me.ucNewYAxisMax.HideRightSide = False
        Me.ucNewYAxisMax.HideSlider = True
        Me.ucNewYAxisMax.HideTooltipOnTextbox = False
        Me.ucNewYAxisMax.Location = New System.Drawing.Point(153, 53)
        Me.ucNewYAxisMax.LockedUnitBackColor = System.Drawing.Color.SandyBrown
        Me.ucNewYAxisMax.LockText = False
        Me.ucNewYAxisMax.LockUnits = True
        Me.ucNewYAxisMax.Margin = New System.Windows.Forms.Padding(0)
        Me.ucNewYAxisMax.Max = 1000000000.0!
        Me.ucNewYAxisMax.Min = -1000000000.0!
        Me.ucNewYAxisMax.MoleWeight = 16.94745!
        Me.ucNewYAxisMax.Name = "ucNewYAxisMax"
        Me.ucNewYAxisMax.Redraw = True
        Me.ucNewYAxisMax.ReturnUnit = Nothing
        Me.ucNewYAxisMax.ReturnValue = 0!
        Me.ucNewYAxisMax.ScrollBarLargeChange = 100
        Me.ucNewYAxisMax.ScrollBarMax = 10099
        Me.ucNewYAxisMax.ScrollBarMin = 0
        Me.ucNewYAxisMax.ScrollBarSmallChange = 10
        Me.ucNewYAxisMax.ShowOnlyUnits = False
        Me.ucNewYAxisMax.Size = New System.Drawing.Size(108, 21)
        Me.ucNewYAxisMax.SpecificGravity = 0.585!
        Me.ucNewYAxisMax.SuppressMsgs = True
        Me.ucNewYAxisMax.TabIndex = 26
        Me.ucNewYAxisMax.TextBackColor = System.Drawing.Color.White
        Me.ucNewYAxisMax.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucNewYAxisMax.TextBoxWidth = CType(54, Long)
        Me.ucNewYAxisMax.TextForeColor = System.Drawing.Color.Black
        Me.ucNewYAxisMax.TurnsPerInch = 8.0!
        Me.ucNewYAxisMax.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucNewYAxisMax.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label16.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(13, 55)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(138, 16)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "New Y axis Maximum:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(12, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(278, 32)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "Enter the new limits for the Y axis then press the Continue button."
        '
        'frmYAxisLimits
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(364, 182)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdContinueYAxisChange)
        Me.Controls.Add(Me.cmdCancelYAxisChange)
        Me.Controls.Add(Me.lblY5)
        Me.Controls.Add(Me.lblY4)
        Me.Controls.Add(Me.lblY3)
        Me.Controls.Add(Me.lblY2)
        Me.Controls.Add(Me.lblY1)
        Me.Controls.Add(Me.lblY0)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.ucNewYAxisMin)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.ucNewYAxisMax)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label11)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmYAxisLimits"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Set New Y Axis Limits"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdContinueYAxisChange As System.Windows.Forms.Button
    Friend WithEvents cmdCancelYAxisChange As System.Windows.Forms.Button
    Friend WithEvents lblY5 As System.Windows.Forms.Label
    Friend WithEvents lblY4 As System.Windows.Forms.Label
    Friend WithEvents lblY3 As System.Windows.Forms.Label
    Friend WithEvents lblY2 As System.Windows.Forms.Label
    Friend WithEvents lblY1 As System.Windows.Forms.Label
    Friend WithEvents lblY0 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ucNewYAxisMin As UnitConversion.UnitConvert
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ucNewYAxisMax As UnitConversion.UnitConvert
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
