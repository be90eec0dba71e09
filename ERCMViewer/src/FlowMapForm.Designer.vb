<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FlowMapForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FlowMapForm))
        Me.lblGraphCaption = New System.Windows.Forms.Label()
        Me.lblYAxis2 = New System.Windows.Forms.Label()
        Me.lblYAxis3 = New System.Windows.Forms.Label()
        Me.lblYAxis4 = New System.Windows.Forms.Label()
        Me.lblYAxis5 = New System.Windows.Forms.Label()
        Me.lblYAxis1 = New System.Windows.Forms.Label()
        Me.lblYAxis0 = New System.Windows.Forms.Label()
        Me.lblXAxis5 = New System.Windows.Forms.Label()
        Me.lblXAxis4 = New System.Windows.Forms.Label()
        Me.lblXAxis3 = New System.Windows.Forms.Label()
        Me.lblXAxis2 = New System.Windows.Forms.Label()
        Me.lblXAxis1 = New System.Windows.Forms.Label()
        Me.lblXAxis0 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbPlotType = New System.Windows.Forms.ComboBox()
        Me.Label0 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbResolution = New System.Windows.Forms.ComboBox()
        Me.lblLegend0 = New System.Windows.Forms.Label()
        Me.lblLegendText0 = New System.Windows.Forms.Label()
        Me.lblLegendText1 = New System.Windows.Forms.Label()
        Me.lblLegend1 = New System.Windows.Forms.Label()
        Me.lblLegendText2 = New System.Windows.Forms.Label()
        Me.lblLegend2 = New System.Windows.Forms.Label()
        Me.lblLegendText3 = New System.Windows.Forms.Label()
        Me.lblLegend3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblLegendText4 = New System.Windows.Forms.Label()
        Me.lblLegend4 = New System.Windows.Forms.Label()
        Me.lblFlowText = New System.Windows.Forms.Label()
        Me.cmbFlowCloseness = New System.Windows.Forms.ComboBox()
        Me.ucTargetFlow = New UnitConversion.UnitConvert()
        Me.lblOffline = New System.Windows.Forms.Label()
        Me.cmdGenerate = New System.Windows.Forms.Button()
        Me.cmdCopy = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblPlotTitle = New System.Windows.Forms.Label()
        Me.pbGraph = New System.Windows.Forms.PictureBox()
        Me.lblSpecial2StgText = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pbGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblGraphCaption
        '
        resources.ApplyResources(Me.lblGraphCaption, "lblGraphCaption")
        Me.lblGraphCaption.ForeColor = System.Drawing.Color.Black
        Me.lblGraphCaption.Name = "lblGraphCaption"
        '
        'lblYAxis2
        '
        resources.ApplyResources(Me.lblYAxis2, "lblYAxis2")
        Me.lblYAxis2.Name = "lblYAxis2"
        '
        'lblYAxis3
        '
        resources.ApplyResources(Me.lblYAxis3, "lblYAxis3")
        Me.lblYAxis3.Name = "lblYAxis3"
        '
        'lblYAxis4
        '
        resources.ApplyResources(Me.lblYAxis4, "lblYAxis4")
        Me.lblYAxis4.Name = "lblYAxis4"
        '
        'lblYAxis5
        '
        resources.ApplyResources(Me.lblYAxis5, "lblYAxis5")
        Me.lblYAxis5.Name = "lblYAxis5"
        '
        'lblYAxis1
        '
        resources.ApplyResources(Me.lblYAxis1, "lblYAxis1")
        Me.lblYAxis1.Name = "lblYAxis1"
        '
        'lblYAxis0
        '
        resources.ApplyResources(Me.lblYAxis0, "lblYAxis0")
        Me.lblYAxis0.Name = "lblYAxis0"
        '
        'lblXAxis5
        '
        resources.ApplyResources(Me.lblXAxis5, "lblXAxis5")
        Me.lblXAxis5.Name = "lblXAxis5"
        '
        'lblXAxis4
        '
        resources.ApplyResources(Me.lblXAxis4, "lblXAxis4")
        Me.lblXAxis4.Name = "lblXAxis4"
        '
        'lblXAxis3
        '
        resources.ApplyResources(Me.lblXAxis3, "lblXAxis3")
        Me.lblXAxis3.Name = "lblXAxis3"
        '
        'lblXAxis2
        '
        resources.ApplyResources(Me.lblXAxis2, "lblXAxis2")
        Me.lblXAxis2.Name = "lblXAxis2"
        '
        'lblXAxis1
        '
        resources.ApplyResources(Me.lblXAxis1, "lblXAxis1")
        Me.lblXAxis1.Name = "lblXAxis1"
        '
        'lblXAxis0
        '
        resources.ApplyResources(Me.lblXAxis0, "lblXAxis0")
        Me.lblXAxis0.Name = "lblXAxis0"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Name = "Label8"
        '
        'cmbPlotType
        '
        Me.cmbPlotType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbPlotType, "cmbPlotType")
        Me.cmbPlotType.FormattingEnabled = True
        Me.cmbPlotType.Items.AddRange(New Object() {resources.GetString("cmbPlotType.Items"), resources.GetString("cmbPlotType.Items1")})
        Me.cmbPlotType.Name = "cmbPlotType"
        '
        'Label0
        '
        resources.ApplyResources(Me.Label0, "Label0")
        Me.Label0.ForeColor = System.Drawing.Color.Black
        Me.Label0.Name = "Label0"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Name = "Label3"
        '
        'cmbResolution
        '
        Me.cmbResolution.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbResolution, "cmbResolution")
        Me.cmbResolution.FormattingEnabled = True
        Me.cmbResolution.Items.AddRange(New Object() {resources.GetString("cmbResolution.Items"), resources.GetString("cmbResolution.Items1"), resources.GetString("cmbResolution.Items2")})
        Me.cmbResolution.Name = "cmbResolution"
        '
        'lblLegend0
        '
        Me.lblLegend0.BackColor = System.Drawing.Color.White
        Me.lblLegend0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblLegend0, "lblLegend0")
        Me.lblLegend0.ForeColor = System.Drawing.Color.Black
        Me.lblLegend0.Name = "lblLegend0"
        '
        'lblLegendText0
        '
        resources.ApplyResources(Me.lblLegendText0, "lblLegendText0")
        Me.lblLegendText0.ForeColor = System.Drawing.Color.Black
        Me.lblLegendText0.Name = "lblLegendText0"
        '
        'lblLegendText1
        '
        resources.ApplyResources(Me.lblLegendText1, "lblLegendText1")
        Me.lblLegendText1.ForeColor = System.Drawing.Color.Black
        Me.lblLegendText1.Name = "lblLegendText1"
        '
        'lblLegend1
        '
        Me.lblLegend1.BackColor = System.Drawing.Color.White
        Me.lblLegend1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblLegend1, "lblLegend1")
        Me.lblLegend1.ForeColor = System.Drawing.Color.Black
        Me.lblLegend1.Name = "lblLegend1"
        '
        'lblLegendText2
        '
        resources.ApplyResources(Me.lblLegendText2, "lblLegendText2")
        Me.lblLegendText2.ForeColor = System.Drawing.Color.Black
        Me.lblLegendText2.Name = "lblLegendText2"
        '
        'lblLegend2
        '
        Me.lblLegend2.BackColor = System.Drawing.Color.White
        Me.lblLegend2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblLegend2, "lblLegend2")
        Me.lblLegend2.ForeColor = System.Drawing.Color.Black
        Me.lblLegend2.Name = "lblLegend2"
        '
        'lblLegendText3
        '
        resources.ApplyResources(Me.lblLegendText3, "lblLegendText3")
        Me.lblLegendText3.ForeColor = System.Drawing.Color.Black
        Me.lblLegendText3.Name = "lblLegendText3"
        '
        'lblLegend3
        '
        Me.lblLegend3.BackColor = System.Drawing.Color.White
        Me.lblLegend3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblLegend3, "lblLegend3")
        Me.lblLegend3.ForeColor = System.Drawing.Color.Black
        Me.lblLegend3.Name = "lblLegend3"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblLegendText4)
        Me.GroupBox1.Controls.Add(Me.lblLegend4)
        Me.GroupBox1.Controls.Add(Me.lblLegend1)
        Me.GroupBox1.Controls.Add(Me.lblLegend0)
        Me.GroupBox1.Controls.Add(Me.lblLegendText3)
        Me.GroupBox1.Controls.Add(Me.lblLegendText1)
        Me.GroupBox1.Controls.Add(Me.lblLegend2)
        Me.GroupBox1.Controls.Add(Me.lblLegend3)
        Me.GroupBox1.Controls.Add(Me.lblLegendText0)
        Me.GroupBox1.Controls.Add(Me.lblLegendText2)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lblLegendText4
        '
        resources.ApplyResources(Me.lblLegendText4, "lblLegendText4")
        Me.lblLegendText4.ForeColor = System.Drawing.Color.Black
        Me.lblLegendText4.Name = "lblLegendText4"
        '
        'lblLegend4
        '
        Me.lblLegend4.BackColor = System.Drawing.Color.White
        Me.lblLegend4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblLegend4, "lblLegend4")
        Me.lblLegend4.ForeColor = System.Drawing.Color.Black
        Me.lblLegend4.Name = "lblLegend4"
        '
        'lblFlowText
        '
        resources.ApplyResources(Me.lblFlowText, "lblFlowText")
        Me.lblFlowText.ForeColor = System.Drawing.Color.Black
        Me.lblFlowText.Name = "lblFlowText"
        '
        'cmbFlowCloseness
        '
        Me.cmbFlowCloseness.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbFlowCloseness, "cmbFlowCloseness")
        Me.cmbFlowCloseness.FormattingEnabled = True
        Me.cmbFlowCloseness.Items.AddRange(New Object() {resources.GetString("cmbFlowCloseness.Items"), resources.GetString("cmbFlowCloseness.Items1"), resources.GetString("cmbFlowCloseness.Items2"), resources.GetString("cmbFlowCloseness.Items3")})
        Me.cmbFlowCloseness.Name = "cmbFlowCloseness"
        '
        'ucTargetFlow
        '
        Me.ucTargetFlow.ActualText = "0.000"
        Me.ucTargetFlow.AtmPressure = 14.696!
        Me.ucTargetFlow.AutoAdjustMinMax = False
        Me.ucTargetFlow.BackColor = System.Drawing.Color.Transparent
        Me.ucTargetFlow.BasePressurePSIA = 14.696!
        Me.ucTargetFlow.BaseTemperatureR = 519.67!
        Me.ucTargetFlow.BaseZ = 0.9971!
        Me.ucTargetFlow.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucTargetFlow.Density_g_cm3 = 1.0!
        Me.ucTargetFlow.DisplayUnit = "psiG"
        Me.ucTargetFlow.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucTargetFlow.DisplayValue = 0.0!
        resources.ApplyResources(Me.ucTargetFlow, "ucTargetFlow")
        Me.ucTargetFlow.FormatNumber = "######0.000"
        Me.ucTargetFlow.HideRightSide = False
        Me.ucTargetFlow.HideSlider = False
        Me.ucTargetFlow.HideTooltipOnTextbox = False
        Me.ucTargetFlow.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucTargetFlow.LockText = False
        Me.ucTargetFlow.LockUnits = False
        Me.ucTargetFlow.Max = 99999.0!
        Me.ucTargetFlow.Min = 0.0!
        Me.ucTargetFlow.MoleWeight = 16.94745!
        Me.ucTargetFlow.Name = "ucTargetFlow"
        Me.ucTargetFlow.Redraw = True
        Me.ucTargetFlow.ReturnUnit = "psiG"
        Me.ucTargetFlow.ReturnValue = 0.0!
        Me.ucTargetFlow.ScrollBarLargeChange = 100
        Me.ucTargetFlow.ScrollBarMax = 10099
        Me.ucTargetFlow.ScrollBarMin = 0
        Me.ucTargetFlow.ScrollBarSmallChange = 10
        Me.ucTargetFlow.ShowOnlyUnits = False
        Me.ucTargetFlow.SpecificGravity = 0.585!
        Me.ucTargetFlow.SuppressMsgs = True
        Me.ucTargetFlow.TextBackColor = System.Drawing.Color.White
        Me.ucTargetFlow.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucTargetFlow.TextBoxWidth = CType(86, Long)
        Me.ucTargetFlow.TextForeColor = System.Drawing.Color.Black
        Me.ucTargetFlow.TurnsPerInch = 8.0!
        Me.ucTargetFlow.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucTargetFlow.UnitsForeColor = System.Drawing.Color.Black
        '
        'lblOffline
        '
        resources.ApplyResources(Me.lblOffline, "lblOffline")
        Me.lblOffline.Name = "lblOffline"
        '
        'cmdGenerate
        '
        Me.cmdGenerate.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.cmdGenerate, "cmdGenerate")
        Me.cmdGenerate.Name = "cmdGenerate"
        Me.cmdGenerate.UseVisualStyleBackColor = False
        '
        'cmdCopy
        '
        Me.cmdCopy.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.cmdCopy, "cmdCopy")
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.cmdClose, "cmdClose")
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'ProgressBar1
        '
        resources.ApplyResources(Me.ProgressBar1, "ProgressBar1")
        Me.ProgressBar1.Maximum = 10000
        Me.ProgressBar1.Name = "ProgressBar1"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Name = "Label1"
        '
        'lblPlotTitle
        '
        resources.ApplyResources(Me.lblPlotTitle, "lblPlotTitle")
        Me.lblPlotTitle.ForeColor = System.Drawing.Color.Black
        Me.lblPlotTitle.Name = "lblPlotTitle"
        '
        'pbGraph
        '
        Me.pbGraph.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.pbGraph, "pbGraph")
        Me.pbGraph.Name = "pbGraph"
        Me.pbGraph.TabStop = False
        '
        'lblSpecial2StgText
        '
        resources.ApplyResources(Me.lblSpecial2StgText, "lblSpecial2StgText")
        Me.lblSpecial2StgText.Name = "lblSpecial2StgText"
        '
        'frmFlowMap
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.Controls.Add(Me.lblSpecial2StgText)
        Me.Controls.Add(Me.lblPlotTitle)
        Me.Controls.Add(Me.Label0)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdCopy)
        Me.Controls.Add(Me.cmdGenerate)
        Me.Controls.Add(Me.lblOffline)
        Me.Controls.Add(Me.ucTargetFlow)
        Me.Controls.Add(Me.lblFlowText)
        Me.Controls.Add(Me.cmbFlowCloseness)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbResolution)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbPlotType)
        Me.Controls.Add(Me.lblXAxis5)
        Me.Controls.Add(Me.lblXAxis4)
        Me.Controls.Add(Me.lblXAxis3)
        Me.Controls.Add(Me.lblXAxis2)
        Me.Controls.Add(Me.lblXAxis1)
        Me.Controls.Add(Me.lblXAxis0)
        Me.Controls.Add(Me.lblYAxis2)
        Me.Controls.Add(Me.lblYAxis3)
        Me.Controls.Add(Me.lblYAxis4)
        Me.Controls.Add(Me.lblYAxis5)
        Me.Controls.Add(Me.lblYAxis1)
        Me.Controls.Add(Me.lblYAxis0)
        Me.Controls.Add(Me.pbGraph)
        Me.Controls.Add(Me.lblGraphCaption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFlowMap"
        Me.ShowInTaskbar = False
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.pbGraph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblGraphCaption As System.Windows.Forms.Label
    Friend WithEvents pbGraph As System.Windows.Forms.PictureBox
    Friend WithEvents lblYAxis2 As System.Windows.Forms.Label
    Friend WithEvents lblYAxis3 As System.Windows.Forms.Label
    Friend WithEvents lblYAxis4 As System.Windows.Forms.Label
    Friend WithEvents lblYAxis5 As System.Windows.Forms.Label
    Friend WithEvents lblYAxis1 As System.Windows.Forms.Label
    Friend WithEvents lblYAxis0 As System.Windows.Forms.Label
    Friend WithEvents lblXAxis5 As System.Windows.Forms.Label
    Friend WithEvents lblXAxis4 As System.Windows.Forms.Label
    Friend WithEvents lblXAxis3 As System.Windows.Forms.Label
    Friend WithEvents lblXAxis2 As System.Windows.Forms.Label
    Friend WithEvents lblXAxis1 As System.Windows.Forms.Label
    Friend WithEvents lblXAxis0 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbPlotType As System.Windows.Forms.ComboBox
    Friend WithEvents Label0 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbResolution As System.Windows.Forms.ComboBox
    Friend WithEvents lblLegend0 As System.Windows.Forms.Label
    Friend WithEvents lblLegendText0 As System.Windows.Forms.Label
    Friend WithEvents lblLegendText1 As System.Windows.Forms.Label
    Friend WithEvents lblLegend1 As System.Windows.Forms.Label
    Friend WithEvents lblLegendText2 As System.Windows.Forms.Label
    Friend WithEvents lblLegend2 As System.Windows.Forms.Label
    Friend WithEvents lblLegendText3 As System.Windows.Forms.Label
    Friend WithEvents lblLegend3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblFlowText As System.Windows.Forms.Label
    Friend WithEvents cmbFlowCloseness As System.Windows.Forms.ComboBox
    Friend WithEvents ucTargetFlow As UnitConversion.UnitConvert
    Friend WithEvents lblOffline As System.Windows.Forms.Label
    Friend WithEvents cmdGenerate As System.Windows.Forms.Button
    Friend WithEvents cmdCopy As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblPlotTitle As System.Windows.Forms.Label
    Friend WithEvents lblLegendText4 As System.Windows.Forms.Label
    Friend WithEvents lblLegend4 As System.Windows.Forms.Label
    Friend WithEvents lblSpecial2StgText As System.Windows.Forms.Label
End Class
