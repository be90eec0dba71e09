<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LimitErrorsForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LimitErrorsForm))
        Me.lblHasTuning = New System.Windows.Forms.Label()
        Me.DischargePressures = New System.Windows.Forms.CheckBox()
        Me.DischargeTemperatures = New System.Windows.Forms.CheckBox()
        Me.GasRodLoadLimits = New System.Windows.Forms.CheckBox()
        Me.NetRodLoadLimits = New System.Windows.Forms.CheckBox()
        Me.VolumetricEfficiencies = New System.Windows.Forms.CheckBox()
        Me.ThrottlingOccurs = New System.Windows.Forms.CheckBox()
        Me.GasCompressibilityPrediction = New System.Windows.Forms.CheckBox()
        Me.RodReversalFailures = New System.Windows.Forms.CheckBox()
        Me.PinReversalForces = New System.Windows.Forms.CheckBox()
        Me.ApiThreePercentRule = New System.Windows.Forms.CheckBox()
        Me.BlankOffOccurs = New System.Windows.Forms.CheckBox()
        Me.OemSpecialGasRodLoad = New System.Windows.Forms.CheckBox()
        Me.LowCompressionRatio = New System.Windows.Forms.CheckBox()
        Me.CoolerFlow = New System.Windows.Forms.CheckBox()
        Me.CylinderTemperatures = New System.Windows.Forms.CheckBox()
        Me.HighCompressionRatio = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdAll = New System.Windows.Forms.Button()
        Me.cmdNone = New System.Windows.Forms.Button()
        Me.cmdContinue = New System.Windows.Forms.Button()
        Me.PowerPerThrow = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'lblHasTuning
        '
        Me.lblHasTuning.BackColor = System.Drawing.Color.DarkRed
        Me.lblHasTuning.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHasTuning.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblHasTuning.ForeColor = System.Drawing.Color.White
        Me.lblHasTuning.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblHasTuning.Location = New System.Drawing.Point(6, 5)
        Me.lblHasTuning.Name = "lblHasTuning"
        Me.lblHasTuning.Size = New System.Drawing.Size(529, 49)
        Me.lblHasTuning.TabIndex = 9
        Me.lblHasTuning.Text = resources.GetString("lblHasTuning.Text")
        Me.lblHasTuning.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DischargePressures
        '
        Me.DischargePressures.Checked = True
        Me.DischargePressures.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DischargePressures.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DischargePressures.Location = New System.Drawing.Point(6, 59)
        Me.DischargePressures.Name = "chk0"
        Me.DischargePressures.Size = New System.Drawing.Size(413, 19)
        Me.DischargePressures.TabIndex = 10
        Me.DischargePressures.Tag = "1"
        Me.DischargePressures.Text = "Discharge Pressures Exceeded"
        Me.DischargePressures.UseVisualStyleBackColor = True
        '
        'DischargeTemperatures
        '
        Me.DischargeTemperatures.Checked = True
        Me.DischargeTemperatures.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DischargeTemperatures.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DischargeTemperatures.Location = New System.Drawing.Point(6, 84)
        Me.DischargeTemperatures.Name = "chk1"
        Me.DischargeTemperatures.Size = New System.Drawing.Size(413, 19)
        Me.DischargeTemperatures.TabIndex = 11
        Me.DischargeTemperatures.Tag = "2"
        Me.DischargeTemperatures.Text = "Discharge Temperatures Exceeded"
        Me.DischargeTemperatures.UseVisualStyleBackColor = True
        '
        'GasRodLoadLimits
        '
        Me.GasRodLoadLimits.Checked = True
        Me.GasRodLoadLimits.CheckState = System.Windows.Forms.CheckState.Checked
        Me.GasRodLoadLimits.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GasRodLoadLimits.ForeColor = System.Drawing.Color.DarkRed
        Me.GasRodLoadLimits.Location = New System.Drawing.Point(6, 109)
        Me.GasRodLoadLimits.Name = "chk2"
        Me.GasRodLoadLimits.Size = New System.Drawing.Size(413, 19)
        Me.GasRodLoadLimits.TabIndex = 12
        Me.GasRodLoadLimits.Tag = "4"
        Me.GasRodLoadLimits.Text = "Gas Rod Load Limits Exceeded"
        Me.GasRodLoadLimits.UseVisualStyleBackColor = True
        '
        'NetRodLoadLimits
        '
        Me.NetRodLoadLimits.Checked = True
        Me.NetRodLoadLimits.CheckState = System.Windows.Forms.CheckState.Checked
        Me.NetRodLoadLimits.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NetRodLoadLimits.ForeColor = System.Drawing.Color.DarkRed
        Me.NetRodLoadLimits.Location = New System.Drawing.Point(6, 134)
        Me.NetRodLoadLimits.Name = "chk3"
        Me.NetRodLoadLimits.Size = New System.Drawing.Size(413, 19)
        Me.NetRodLoadLimits.TabIndex = 13
        Me.NetRodLoadLimits.Tag = "8"
        Me.NetRodLoadLimits.Text = "Net (Inertia) Rod Load Limits Exceeded "
        Me.NetRodLoadLimits.UseVisualStyleBackColor = True
        '
        'VolumetricEfficiencies
        '
        Me.VolumetricEfficiencies.Checked = True
        Me.VolumetricEfficiencies.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VolumetricEfficiencies.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VolumetricEfficiencies.Location = New System.Drawing.Point(6, 159)
        Me.VolumetricEfficiencies.Name = "chk4"
        Me.VolumetricEfficiencies.Size = New System.Drawing.Size(413, 19)
        Me.VolumetricEfficiencies.TabIndex = 14
        Me.VolumetricEfficiencies.Tag = "16"
        Me.VolumetricEfficiencies.Text = "Low Suction/Discharge Volumetric Efficiencies Exceeded"
        Me.VolumetricEfficiencies.UseVisualStyleBackColor = True
        '
        'ThrottlingOccurs
        '
        Me.ThrottlingOccurs.Checked = True
        Me.ThrottlingOccurs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ThrottlingOccurs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThrottlingOccurs.Location = New System.Drawing.Point(6, 184)
        Me.ThrottlingOccurs.Name = "chk5"
        Me.ThrottlingOccurs.Size = New System.Drawing.Size(413, 19)
        Me.ThrottlingOccurs.TabIndex = 15
        Me.ThrottlingOccurs.Tag = "32"
        Me.ThrottlingOccurs.Text = "Throttling Occurs"
        Me.ThrottlingOccurs.UseVisualStyleBackColor = True
        '
        'GasCompressibilityPrediction
        '
        Me.GasCompressibilityPrediction.Checked = True
        Me.GasCompressibilityPrediction.CheckState = System.Windows.Forms.CheckState.Checked
        Me.GasCompressibilityPrediction.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GasCompressibilityPrediction.Location = New System.Drawing.Point(6, 209)
        Me.GasCompressibilityPrediction.Name = "chk6"
        Me.GasCompressibilityPrediction.Size = New System.Drawing.Size(413, 19)
        Me.GasCompressibilityPrediction.TabIndex = 16
        Me.GasCompressibilityPrediction.Tag = "64"
        Me.GasCompressibilityPrediction.Text = "Gas Compressibility Prediction Issues (Redlich-Kwong Methods Only)"
        Me.GasCompressibilityPrediction.UseVisualStyleBackColor = True
        '
        'RodReversalFailures
        '
        Me.RodReversalFailures.Checked = True
        Me.RodReversalFailures.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RodReversalFailures.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RodReversalFailures.ForeColor = System.Drawing.Color.DarkRed
        Me.RodReversalFailures.Location = New System.Drawing.Point(6, 234)
        Me.RodReversalFailures.Name = "chk7"
        Me.RodReversalFailures.Size = New System.Drawing.Size(413, 19)
        Me.RodReversalFailures.TabIndex = 17
        Me.RodReversalFailures.Tag = "1024"
        Me.RodReversalFailures.Text = "Throw Failed Rod Reversal Checks"
        Me.RodReversalFailures.UseVisualStyleBackColor = True
        '
        'PinReversalForces
        '
        Me.PinReversalForces.Checked = True
        Me.PinReversalForces.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PinReversalForces.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PinReversalForces.ForeColor = System.Drawing.Color.DarkRed
        Me.PinReversalForces.Location = New System.Drawing.Point(6, 259)
        Me.PinReversalForces.Name = "chk8"
        Me.PinReversalForces.Size = New System.Drawing.Size(413, 19)
        Me.PinReversalForces.TabIndex = 18
        Me.PinReversalForces.Tag = "2048"
        Me.PinReversalForces.Text = "Forces acting on Pin Reversal Exceeded"
        Me.PinReversalForces.UseVisualStyleBackColor = True
        '
        'ApiThreePercentRule
        '
        Me.ApiThreePercentRule.Checked = True
        Me.ApiThreePercentRule.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ApiThreePercentRule.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApiThreePercentRule.ForeColor = System.Drawing.Color.DarkRed
        Me.ApiThreePercentRule.Location = New System.Drawing.Point(6, 284)
        Me.ApiThreePercentRule.Name = "chk9"
        Me.ApiThreePercentRule.Size = New System.Drawing.Size(413, 19)
        Me.ApiThreePercentRule.TabIndex = 19
        Me.ApiThreePercentRule.Tag = "4096"
        Me.ApiThreePercentRule.Text = "API 3% Rule Not Met when determining Rod Reversal Issues"
        Me.ApiThreePercentRule.UseVisualStyleBackColor = True
        '
        'BlankOffOccurs
        '
        Me.BlankOffOccurs.Checked = True
        Me.BlankOffOccurs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BlankOffOccurs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BlankOffOccurs.Location = New System.Drawing.Point(6, 309)
        Me.BlankOffOccurs.Name = "chk10"
        Me.BlankOffOccurs.Size = New System.Drawing.Size(413, 19)
        Me.BlankOffOccurs.TabIndex = 20
        Me.BlankOffOccurs.Tag = "16384"
        Me.BlankOffOccurs.Text = "Blank Off Occurs"
        Me.BlankOffOccurs.UseVisualStyleBackColor = True
        '
        'OemSpecialGasRodLoad
        '
        Me.OemSpecialGasRodLoad.Checked = True
        Me.OemSpecialGasRodLoad.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OemSpecialGasRodLoad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OemSpecialGasRodLoad.ForeColor = System.Drawing.Color.DarkRed
        Me.OemSpecialGasRodLoad.Location = New System.Drawing.Point(6, 334)
        Me.OemSpecialGasRodLoad.Name = "chk11"
        Me.OemSpecialGasRodLoad.Size = New System.Drawing.Size(413, 19)
        Me.OemSpecialGasRodLoad.TabIndex = 21
        Me.OemSpecialGasRodLoad.Tag = "1048576"
        Me.OemSpecialGasRodLoad.Text = "Any OEM Special Gas Rod Load Checks"
        Me.OemSpecialGasRodLoad.UseVisualStyleBackColor = True
        '
        'LowCompressionRatio
        '
        Me.LowCompressionRatio.Checked = True
        Me.LowCompressionRatio.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LowCompressionRatio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LowCompressionRatio.Location = New System.Drawing.Point(6, 359)
        Me.LowCompressionRatio.Name = "chk12"
        Me.LowCompressionRatio.Size = New System.Drawing.Size(413, 19)
        Me.LowCompressionRatio.TabIndex = 22
        Me.LowCompressionRatio.Tag = "262144"
        Me.LowCompressionRatio.Text = "Low Compression Ratio Exceeded"
        Me.LowCompressionRatio.UseVisualStyleBackColor = True
        '
        'CoolerFlow
        '
        Me.CoolerFlow.Checked = True
        Me.CoolerFlow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CoolerFlow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoolerFlow.Location = New System.Drawing.Point(6, 384)
        Me.CoolerFlow.Name = "chk13"
        Me.CoolerFlow.Size = New System.Drawing.Size(413, 19)
        Me.CoolerFlow.TabIndex = 23
        Me.CoolerFlow.Tag = "16777216"
        Me.CoolerFlow.Text = "Cooler Flow Exceeded"
        Me.CoolerFlow.UseVisualStyleBackColor = True
        '
        'CylinderTemperatures
        '
        Me.CylinderTemperatures.Checked = True
        Me.CylinderTemperatures.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CylinderTemperatures.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CylinderTemperatures.Location = New System.Drawing.Point(6, 409)
        Me.CylinderTemperatures.Name = "chk14"
        Me.CylinderTemperatures.Size = New System.Drawing.Size(413, 19)
        Me.CylinderTemperatures.TabIndex = 24
        Me.CylinderTemperatures.Tag = "131072"
        Me.CylinderTemperatures.Text = "Estimated Cylinder Temperatures Exceed Cylinder Limits"
        Me.CylinderTemperatures.UseVisualStyleBackColor = True
        '
        'HighCompressionRatio
        '
        Me.HighCompressionRatio.Checked = True
        Me.HighCompressionRatio.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HighCompressionRatio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HighCompressionRatio.Location = New System.Drawing.Point(6, 434)
        Me.HighCompressionRatio.Name = "chk15"
        Me.HighCompressionRatio.Size = New System.Drawing.Size(413, 19)
        Me.HighCompressionRatio.TabIndex = 25
        Me.HighCompressionRatio.Tag = "524288"
        Me.HighCompressionRatio.Text = "High Compression Ratio Exceeded"
        Me.HighCompressionRatio.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(6, 486)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(529, 31)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Changes specified here are NOT saved with your modeling file. Changes are only te" &
    "mporarily implemented during this current active eRCM session."
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.DarkRed
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(6, 521)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(529, 21)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Items in this color can cause severe damage to property and human health."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(6, 547)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(529, 33)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'cmdAll
        '
        Me.cmdAll.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdAll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAll.Location = New System.Drawing.Point(6, 583)
        Me.cmdAll.Name = "cmdAll"
        Me.cmdAll.Size = New System.Drawing.Size(93, 48)
        Me.cmdAll.TabIndex = 206
        Me.cmdAll.Text = "Check All (Default)"
        Me.cmdAll.UseVisualStyleBackColor = False
        '
        'cmdNone
        '
        Me.cmdNone.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdNone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdNone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdNone.Location = New System.Drawing.Point(105, 583)
        Me.cmdNone.Name = "cmdNone"
        Me.cmdNone.Size = New System.Drawing.Size(93, 48)
        Me.cmdNone.TabIndex = 207
        Me.cmdNone.Text = "Uncheck All"
        Me.cmdNone.UseVisualStyleBackColor = False
        '
        'cmdContinue
        '
        Me.cmdContinue.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdContinue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdContinue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdContinue.Location = New System.Drawing.Point(442, 583)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.Size = New System.Drawing.Size(93, 48)
        Me.cmdContinue.TabIndex = 208
        Me.cmdContinue.Text = "Continue"
        Me.cmdContinue.UseVisualStyleBackColor = False
        '
        'PowerPerThrow
        '
        Me.PowerPerThrow.Checked = True
        Me.PowerPerThrow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PowerPerThrow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PowerPerThrow.ForeColor = System.Drawing.Color.DarkRed
        Me.PowerPerThrow.Location = New System.Drawing.Point(6, 459)
        Me.PowerPerThrow.Name = "chk16"
        Me.PowerPerThrow.Size = New System.Drawing.Size(413, 19)
        Me.PowerPerThrow.TabIndex = 337
        Me.PowerPerThrow.Tag = "2097152"
        Me.PowerPerThrow.Text = "Power per Throw"
        Me.PowerPerThrow.UseVisualStyleBackColor = True
        '
        'frmLimitErrors
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(542, 635)
        Me.Controls.Add(Me.PowerPerThrow)
        Me.Controls.Add(Me.cmdContinue)
        Me.Controls.Add(Me.cmdNone)
        Me.Controls.Add(Me.cmdAll)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.HighCompressionRatio)
        Me.Controls.Add(Me.CylinderTemperatures)
        Me.Controls.Add(Me.CoolerFlow)
        Me.Controls.Add(Me.LowCompressionRatio)
        Me.Controls.Add(Me.OemSpecialGasRodLoad)
        Me.Controls.Add(Me.BlankOffOccurs)
        Me.Controls.Add(Me.ApiThreePercentRule)
        Me.Controls.Add(Me.PinReversalForces)
        Me.Controls.Add(Me.RodReversalFailures)
        Me.Controls.Add(Me.GasCompressibilityPrediction)
        Me.Controls.Add(Me.ThrottlingOccurs)
        Me.Controls.Add(Me.VolumetricEfficiencies)
        Me.Controls.Add(Me.NetRodLoadLimits)
        Me.Controls.Add(Me.GasRodLoadLimits)
        Me.Controls.Add(Me.DischargeTemperatures)
        Me.Controls.Add(Me.DischargePressures)
        Me.Controls.Add(Me.lblHasTuning)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLimitErrors"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "eRCM Errors Checking Options"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHasTuning As System.Windows.Forms.Label
    Friend WithEvents DischargePressures As System.Windows.Forms.CheckBox
    Friend WithEvents DischargeTemperatures As System.Windows.Forms.CheckBox
    Friend WithEvents GasRodLoadLimits As System.Windows.Forms.CheckBox
    Friend WithEvents NetRodLoadLimits As System.Windows.Forms.CheckBox
    Friend WithEvents VolumetricEfficiencies As System.Windows.Forms.CheckBox
    Friend WithEvents ThrottlingOccurs As System.Windows.Forms.CheckBox
    Friend WithEvents GasCompressibilityPrediction As System.Windows.Forms.CheckBox
    Friend WithEvents RodReversalFailures As System.Windows.Forms.CheckBox
    Friend WithEvents PinReversalForces As System.Windows.Forms.CheckBox
    Friend WithEvents ApiThreePercentRule As System.Windows.Forms.CheckBox
    Friend WithEvents BlankOffOccurs As System.Windows.Forms.CheckBox
    Friend WithEvents OemSpecialGasRodLoad As System.Windows.Forms.CheckBox
    Friend WithEvents LowCompressionRatio As System.Windows.Forms.CheckBox
    Friend WithEvents CoolerFlow As System.Windows.Forms.CheckBox
    Friend WithEvents CylinderTemperatures As System.Windows.Forms.CheckBox
    Friend WithEvents HighCompressionRatio As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdAll As System.Windows.Forms.Button
    Friend WithEvents cmdNone As System.Windows.Forms.Button
    Friend WithEvents cmdContinue As System.Windows.Forms.Button
    Friend WithEvents PowerPerThrow As CheckBox
End Class
