<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CrankAnalysisForm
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CrankAnalysisForm))
        Me.scrollCrankOffset = New System.Windows.Forms.HScrollBar()
        Me.lblCrankAngle = New System.Windows.Forms.Label()
        Me.gbOptions = New System.Windows.Forms.GroupBox()
        Me.chkCE = New System.Windows.Forms.CheckBox()
        Me.chkHE = New System.Windows.Forms.CheckBox()
        Me.radioPTCard = New System.Windows.Forms.RadioButton()
        Me.radioPVCard = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ucYCrossHair = New UnitConversion.UnitConvert()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ucXCrossHair = New UnitConversion.UnitConvert()
        Me.cmdPlotOptions = New System.Windows.Forms.Button()
        Me.scrollCylNum = New System.Windows.Forms.HScrollBar()
        Me.lblCylNum = New System.Windows.Forms.Label()
        Me.lblYAxisTitle = New System.Windows.Forms.Label()
        Me.lblYAxis3 = New System.Windows.Forms.Label()
        Me.lblYAxis2 = New System.Windows.Forms.Label()
        Me.lblYAxis1 = New System.Windows.Forms.Label()
        Me.lblYAxis0 = New System.Windows.Forms.Label()
        Me.lblYAxis4 = New System.Windows.Forms.Label()
        Me.lblXAxis4 = New System.Windows.Forms.Label()
        Me.lblXAxis3 = New System.Windows.Forms.Label()
        Me.lblXAxis2 = New System.Windows.Forms.Label()
        Me.lblXAxis1 = New System.Windows.Forms.Label()
        Me.lblXAxis0 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuPrintGraph = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopyGraph = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRawData = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblXAxisTitle = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.lblInvalidOptCond = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblBlankThrow = New System.Windows.Forms.Label()
        Me.gbDynamicAnalysis = New System.Windows.Forms.GroupBox()
        Me.HSDynAnalysis7 = New System.Windows.Forms.HScrollBar()
        Me.HSDynAnalysis6 = New System.Windows.Forms.HScrollBar()
        Me.HSDynAnalysis5 = New System.Windows.Forms.HScrollBar()
        Me.HSDynAnalysis4 = New System.Windows.Forms.HScrollBar()
        Me.HSDynAnalysis3 = New System.Windows.Forms.HScrollBar()
        Me.HSDynAnalysis2 = New System.Windows.Forms.HScrollBar()
        Me.HSDynAnalysis1 = New System.Windows.Forms.HScrollBar()
        Me.HSDynAnalysis0 = New System.Windows.Forms.HScrollBar()
        Me.ucDynAnalysis11 = New UnitConversion.UnitConvert()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ucDynAnalysis10 = New UnitConversion.UnitConvert()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ucDynAnalysis9 = New UnitConversion.UnitConvert()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ucDynAnalysis8 = New UnitConversion.UnitConvert()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ucDynAnalysis7 = New UnitConversion.UnitConvert()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ucDynAnalysis6 = New UnitConversion.UnitConvert()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ucDynAnalysis5 = New UnitConversion.UnitConvert()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ucDynAnalysis4 = New UnitConversion.UnitConvert()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ucDynAnalysis3 = New UnitConversion.UnitConvert()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ucDynAnalysis2 = New UnitConversion.UnitConvert()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ucDynAnalysis1 = New UnitConversion.UnitConvert()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ucDynAnalysis0 = New UnitConversion.UnitConvert()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCrankAngleOffset = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pbCurves = New System.Windows.Forms.PictureBox()
        Me.gbOptions.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.gbDynamicAnalysis.SuspendLayout()
        CType(Me.pbCurves, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'scrollCrankOffset
        '
        resources.ApplyResources(Me.scrollCrankOffset, "scrollCrankOffset")
        Me.scrollCrankOffset.Maximum = 189
        Me.scrollCrankOffset.Minimum = -180
        Me.scrollCrankOffset.Name = "scrollCrankOffset"
        '
        'lblCrankAngle
        '
        resources.ApplyResources(Me.lblCrankAngle, "lblCrankAngle")
        Me.lblCrankAngle.Name = "lblCrankAngle"
        '
        'gbOptions
        '
        Me.gbOptions.Controls.Add(Me.chkCE)
        Me.gbOptions.Controls.Add(Me.chkHE)
        Me.gbOptions.Controls.Add(Me.radioPTCard)
        Me.gbOptions.Controls.Add(Me.radioPVCard)
        resources.ApplyResources(Me.gbOptions, "gbOptions")
        Me.gbOptions.Name = "gbOptions"
        Me.gbOptions.TabStop = False
        '
        'chkCE
        '
        Me.chkCE.Checked = True
        Me.chkCE.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.chkCE, "chkCE")
        Me.chkCE.ForeColor = System.Drawing.Color.Magenta
        Me.chkCE.Name = "chkCE"
        Me.chkCE.UseVisualStyleBackColor = True
        '
        'chkHE
        '
        Me.chkHE.Checked = True
        Me.chkHE.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.chkHE, "chkHE")
        Me.chkHE.ForeColor = System.Drawing.Color.Blue
        Me.chkHE.Name = "chkHE"
        Me.chkHE.UseVisualStyleBackColor = True
        '
        'radioPTCard
        '
        resources.ApplyResources(Me.radioPTCard, "radioPTCard")
        Me.radioPTCard.Name = "radioPTCard"
        Me.radioPTCard.UseVisualStyleBackColor = True
        '
        'radioPVCard
        '
        Me.radioPVCard.Checked = True
        resources.ApplyResources(Me.radioPVCard, "radioPVCard")
        Me.radioPVCard.Name = "radioPVCard"
        Me.radioPVCard.TabStop = True
        Me.radioPVCard.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'ucYCrossHair
        '
        Me.ucYCrossHair.ActualText = "0.0"
        Me.ucYCrossHair.AtmPressure = 14.696!
        Me.ucYCrossHair.AutoAdjustMinMax = False
        Me.ucYCrossHair.BackColor = System.Drawing.Color.Transparent
        Me.ucYCrossHair.BasePressurePSIA = 14.696!
        Me.ucYCrossHair.BaseTemperatureR = 519.67!
        Me.ucYCrossHair.BaseZ = 0.9971!
        Me.ucYCrossHair.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucYCrossHair.Density_g_cm3 = 1.0!
        Me.ucYCrossHair.DisplayUnit = "psiG"
        Me.ucYCrossHair.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucYCrossHair.DisplayValue = 0.0!
        resources.ApplyResources(Me.ucYCrossHair, "ucYCrossHair")
        Me.ucYCrossHair.FormatNumber = "######0.0"
        Me.ucYCrossHair.HideRightSide = False
        Me.ucYCrossHair.HideSlider = True
        Me.ucYCrossHair.HideTooltipOnTextbox = False
        Me.ucYCrossHair.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        Me.ucYCrossHair.LockText = True
        Me.ucYCrossHair.LockUnits = False
        Me.ucYCrossHair.Max = 99999!
        Me.ucYCrossHair.Min = -99999!
        Me.ucYCrossHair.MoleWeight = 16.94745!
        Me.ucYCrossHair.Name = "ucYCrossHair"
        Me.ucYCrossHair.Redraw = True
        Me.ucYCrossHair.ReturnUnit = "psiG"
        Me.ucYCrossHair.ReturnValue = 0.0!
        Me.ucYCrossHair.ScrollBarLargeChange = 100
        Me.ucYCrossHair.ScrollBarMax = 10099
        Me.ucYCrossHair.ScrollBarMin = 0
        Me.ucYCrossHair.ScrollBarSmallChange = 10
        Me.ucYCrossHair.ShowOnlyUnits = False
        Me.ucYCrossHair.SpecificGravity = 0.585!
        Me.ucYCrossHair.SuppressMsgs = True
        Me.ucYCrossHair.TextBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.ucYCrossHair.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucYCrossHair.TextBoxWidth = CType(61, Long)
        Me.ucYCrossHair.TextForeColor = System.Drawing.Color.Black
        Me.ucYCrossHair.TurnsPerInch = 8.0!
        Me.ucYCrossHair.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucYCrossHair.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'ucXCrossHair
        '
        Me.ucXCrossHair.ActualText = "99999.0"
        Me.ucXCrossHair.AtmPressure = 14.696!
        Me.ucXCrossHair.AutoAdjustMinMax = False
        Me.ucXCrossHair.BackColor = System.Drawing.Color.Transparent
        Me.ucXCrossHair.BasePressurePSIA = 14.696!
        Me.ucXCrossHair.BaseTemperatureR = 519.67!
        Me.ucXCrossHair.BaseZ = 0.9971!
        Me.ucXCrossHair.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucXCrossHair.Density_g_cm3 = 1.0!
        Me.ucXCrossHair.DisplayUnit = "%"
        Me.ucXCrossHair.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucXCrossHair.DisplayValue = 99999.0!
        resources.ApplyResources(Me.ucXCrossHair, "ucXCrossHair")
        Me.ucXCrossHair.FormatNumber = "######0.0"
        Me.ucXCrossHair.HideRightSide = False
        Me.ucXCrossHair.HideSlider = True
        Me.ucXCrossHair.HideTooltipOnTextbox = False
        Me.ucXCrossHair.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        Me.ucXCrossHair.LockText = True
        Me.ucXCrossHair.LockUnits = False
        Me.ucXCrossHair.Max = 99999!
        Me.ucXCrossHair.Min = -99999!
        Me.ucXCrossHair.MoleWeight = 16.94745!
        Me.ucXCrossHair.Name = "ucXCrossHair"
        Me.ucXCrossHair.Redraw = True
        Me.ucXCrossHair.ReturnUnit = "%"
        Me.ucXCrossHair.ReturnValue = 99999.0!
        Me.ucXCrossHair.ScrollBarLargeChange = 100
        Me.ucXCrossHair.ScrollBarMax = 10099
        Me.ucXCrossHair.ScrollBarMin = 0
        Me.ucXCrossHair.ScrollBarSmallChange = 10
        Me.ucXCrossHair.ShowOnlyUnits = False
        Me.ucXCrossHair.SpecificGravity = 0.585!
        Me.ucXCrossHair.SuppressMsgs = True
        Me.ucXCrossHair.TextBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.ucXCrossHair.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucXCrossHair.TextBoxWidth = CType(61, Long)
        Me.ucXCrossHair.TextForeColor = System.Drawing.Color.Black
        Me.ucXCrossHair.TurnsPerInch = 8.0!
        Me.ucXCrossHair.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucXCrossHair.UnitsForeColor = System.Drawing.Color.Black
        '
        'cmdPlotOptions
        '
        Me.cmdPlotOptions.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.cmdPlotOptions, "cmdPlotOptions")
        Me.cmdPlotOptions.Name = "cmdPlotOptions"
        Me.cmdPlotOptions.UseVisualStyleBackColor = False
        '
        'scrollCylNum
        '
        resources.ApplyResources(Me.scrollCylNum, "scrollCylNum")
        Me.scrollCylNum.LargeChange = 1
        Me.scrollCylNum.Maximum = 10
        Me.scrollCylNum.Minimum = 1
        Me.scrollCylNum.Name = "scrollCylNum"
        Me.scrollCylNum.Value = 1
        '
        'lblCylNum
        '
        Me.lblCylNum.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.lblCylNum, "lblCylNum")
        Me.lblCylNum.Name = "lblCylNum"
        '
        'lblYAxisTitle
        '
        resources.ApplyResources(Me.lblYAxisTitle, "lblYAxisTitle")
        Me.lblYAxisTitle.ForeColor = System.Drawing.Color.Black
        Me.lblYAxisTitle.Name = "lblYAxisTitle"
        '
        'lblYAxis3
        '
        resources.ApplyResources(Me.lblYAxis3, "lblYAxis3")
        Me.lblYAxis3.Name = "lblYAxis3"
        '
        'lblYAxis2
        '
        resources.ApplyResources(Me.lblYAxis2, "lblYAxis2")
        Me.lblYAxis2.Name = "lblYAxis2"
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
        'lblYAxis4
        '
        resources.ApplyResources(Me.lblYAxis4, "lblYAxis4")
        Me.lblYAxis4.Name = "lblYAxis4"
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
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrintGraph, Me.mnuCopyGraph, Me.mnuRawData})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'mnuPrintGraph
        '
        Me.mnuPrintGraph.Name = "mnuPrintGraph"
        resources.ApplyResources(Me.mnuPrintGraph, "mnuPrintGraph")
        '
        'mnuCopyGraph
        '
        Me.mnuCopyGraph.Name = "mnuCopyGraph"
        resources.ApplyResources(Me.mnuCopyGraph, "mnuCopyGraph")
        '
        'mnuRawData
        '
        Me.mnuRawData.Name = "mnuRawData"
        resources.ApplyResources(Me.mnuRawData, "mnuRawData")
        '
        'lblXAxisTitle
        '
        resources.ApplyResources(Me.lblXAxisTitle, "lblXAxisTitle")
        Me.lblXAxisTitle.ForeColor = System.Drawing.Color.Black
        Me.lblXAxisTitle.Name = "lblXAxisTitle"
        Me.ToolTip1.SetToolTip(Me.lblXAxisTitle, resources.GetString("lblXAxisTitle.ToolTip"))
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'lblInvalidOptCond
        '
        Me.lblInvalidOptCond.BackColor = System.Drawing.Color.Firebrick
        resources.ApplyResources(Me.lblInvalidOptCond, "lblInvalidOptCond")
        Me.lblInvalidOptCond.ForeColor = System.Drawing.Color.White
        Me.lblInvalidOptCond.Name = "lblInvalidOptCond"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'lblBlankThrow
        '
        Me.lblBlankThrow.BackColor = System.Drawing.Color.Firebrick
        resources.ApplyResources(Me.lblBlankThrow, "lblBlankThrow")
        Me.lblBlankThrow.ForeColor = System.Drawing.Color.White
        Me.lblBlankThrow.Name = "lblBlankThrow"
        '
        'gbDynamicAnalysis
        '
        Me.gbDynamicAnalysis.Controls.Add(Me.HSDynAnalysis7)
        Me.gbDynamicAnalysis.Controls.Add(Me.HSDynAnalysis6)
        Me.gbDynamicAnalysis.Controls.Add(Me.HSDynAnalysis5)
        Me.gbDynamicAnalysis.Controls.Add(Me.HSDynAnalysis4)
        Me.gbDynamicAnalysis.Controls.Add(Me.HSDynAnalysis3)
        Me.gbDynamicAnalysis.Controls.Add(Me.HSDynAnalysis2)
        Me.gbDynamicAnalysis.Controls.Add(Me.HSDynAnalysis1)
        Me.gbDynamicAnalysis.Controls.Add(Me.HSDynAnalysis0)
        Me.gbDynamicAnalysis.Controls.Add(Me.ucDynAnalysis11)
        Me.gbDynamicAnalysis.Controls.Add(Me.Label18)
        Me.gbDynamicAnalysis.Controls.Add(Me.ucDynAnalysis10)
        Me.gbDynamicAnalysis.Controls.Add(Me.Label19)
        Me.gbDynamicAnalysis.Controls.Add(Me.ucDynAnalysis9)
        Me.gbDynamicAnalysis.Controls.Add(Me.Label20)
        Me.gbDynamicAnalysis.Controls.Add(Me.ucDynAnalysis8)
        Me.gbDynamicAnalysis.Controls.Add(Me.Label21)
        Me.gbDynamicAnalysis.Controls.Add(Me.ucDynAnalysis7)
        Me.gbDynamicAnalysis.Controls.Add(Me.Label14)
        Me.gbDynamicAnalysis.Controls.Add(Me.ucDynAnalysis6)
        Me.gbDynamicAnalysis.Controls.Add(Me.Label15)
        Me.gbDynamicAnalysis.Controls.Add(Me.ucDynAnalysis5)
        Me.gbDynamicAnalysis.Controls.Add(Me.Label16)
        Me.gbDynamicAnalysis.Controls.Add(Me.ucDynAnalysis4)
        Me.gbDynamicAnalysis.Controls.Add(Me.Label17)
        Me.gbDynamicAnalysis.Controls.Add(Me.ucDynAnalysis3)
        Me.gbDynamicAnalysis.Controls.Add(Me.Label13)
        Me.gbDynamicAnalysis.Controls.Add(Me.ucDynAnalysis2)
        Me.gbDynamicAnalysis.Controls.Add(Me.Label12)
        Me.gbDynamicAnalysis.Controls.Add(Me.ucDynAnalysis1)
        Me.gbDynamicAnalysis.Controls.Add(Me.Label11)
        Me.gbDynamicAnalysis.Controls.Add(Me.ucDynAnalysis0)
        Me.gbDynamicAnalysis.Controls.Add(Me.Label10)
        resources.ApplyResources(Me.gbDynamicAnalysis, "gbDynamicAnalysis")
        Me.gbDynamicAnalysis.Name = "gbDynamicAnalysis"
        Me.gbDynamicAnalysis.TabStop = False
        '
        'HSDynAnalysis7
        '
        resources.ApplyResources(Me.HSDynAnalysis7, "HSDynAnalysis7")
        Me.HSDynAnalysis7.Name = "HSDynAnalysis7"
        '
        'HSDynAnalysis6
        '
        resources.ApplyResources(Me.HSDynAnalysis6, "HSDynAnalysis6")
        Me.HSDynAnalysis6.Name = "HSDynAnalysis6"
        '
        'HSDynAnalysis5
        '
        resources.ApplyResources(Me.HSDynAnalysis5, "HSDynAnalysis5")
        Me.HSDynAnalysis5.Name = "HSDynAnalysis5"
        '
        'HSDynAnalysis4
        '
        resources.ApplyResources(Me.HSDynAnalysis4, "HSDynAnalysis4")
        Me.HSDynAnalysis4.Name = "HSDynAnalysis4"
        '
        'HSDynAnalysis3
        '
        resources.ApplyResources(Me.HSDynAnalysis3, "HSDynAnalysis3")
        Me.HSDynAnalysis3.Name = "HSDynAnalysis3"
        '
        'HSDynAnalysis2
        '
        resources.ApplyResources(Me.HSDynAnalysis2, "HSDynAnalysis2")
        Me.HSDynAnalysis2.Name = "HSDynAnalysis2"
        '
        'HSDynAnalysis1
        '
        resources.ApplyResources(Me.HSDynAnalysis1, "HSDynAnalysis1")
        Me.HSDynAnalysis1.Name = "HSDynAnalysis1"
        '
        'HSDynAnalysis0
        '
        resources.ApplyResources(Me.HSDynAnalysis0, "HSDynAnalysis0")
        Me.HSDynAnalysis0.Name = "HSDynAnalysis0"
        '
        'ucDynAnalysis11
        '
        Me.ucDynAnalysis11.ActualText = "1"
        Me.ucDynAnalysis11.AtmPressure = 14.696!
        Me.ucDynAnalysis11.AutoAdjustMinMax = False
        Me.ucDynAnalysis11.BackColor = System.Drawing.Color.Transparent
        Me.ucDynAnalysis11.BasePressurePSIA = 14.696!
        Me.ucDynAnalysis11.BaseTemperatureR = 519.67!
        Me.ucDynAnalysis11.BaseZ = 0.9971!
        Me.ucDynAnalysis11.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucDynAnalysis11.Density_g_cm3 = 1.0!
        Me.ucDynAnalysis11.DisplayUnit = "%"
        Me.ucDynAnalysis11.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucDynAnalysis11.DisplayValue = 0.8534136!
        resources.ApplyResources(Me.ucDynAnalysis11, "ucDynAnalysis11")
        Me.ucDynAnalysis11.FormatNumber = "######0"
        Me.ucDynAnalysis11.HideRightSide = False
        Me.ucDynAnalysis11.HideSlider = False
        Me.ucDynAnalysis11.HideTooltipOnTextbox = False
        Me.ucDynAnalysis11.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis11.LockText = False
        Me.ucDynAnalysis11.LockUnits = False
        Me.ucDynAnalysis11.Max = 25.0!
        Me.ucDynAnalysis11.Min = 0.0!
        Me.ucDynAnalysis11.MoleWeight = 16.94745!
        Me.ucDynAnalysis11.Name = "ucDynAnalysis11"
        Me.ucDynAnalysis11.Redraw = True
        Me.ucDynAnalysis11.ReturnUnit = "%"
        Me.ucDynAnalysis11.ReturnValue = 0.8534136!
        Me.ucDynAnalysis11.ScrollBarLargeChange = 5
        Me.ucDynAnalysis11.ScrollBarMax = 34
        Me.ucDynAnalysis11.ScrollBarMin = 0
        Me.ucDynAnalysis11.ScrollBarSmallChange = 1
        Me.ucDynAnalysis11.ShowOnlyUnits = False
        Me.ucDynAnalysis11.SpecificGravity = 0.585!
        Me.ucDynAnalysis11.SuppressMsgs = True
        Me.ucDynAnalysis11.TextBackColor = System.Drawing.Color.White
        Me.ucDynAnalysis11.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucDynAnalysis11.TextBoxWidth = CType(61, Long)
        Me.ucDynAnalysis11.TextForeColor = System.Drawing.Color.Black
        Me.ucDynAnalysis11.TurnsPerInch = 8.0!
        Me.ucDynAnalysis11.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis11.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'ucDynAnalysis10
        '
        Me.ucDynAnalysis10.ActualText = "1"
        Me.ucDynAnalysis10.AtmPressure = 14.696!
        Me.ucDynAnalysis10.AutoAdjustMinMax = False
        Me.ucDynAnalysis10.BackColor = System.Drawing.Color.Transparent
        Me.ucDynAnalysis10.BasePressurePSIA = 14.696!
        Me.ucDynAnalysis10.BaseTemperatureR = 519.67!
        Me.ucDynAnalysis10.BaseZ = 0.9971!
        Me.ucDynAnalysis10.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucDynAnalysis10.Density_g_cm3 = 1.0!
        Me.ucDynAnalysis10.DisplayUnit = "%"
        Me.ucDynAnalysis10.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucDynAnalysis10.DisplayValue = 0.8534136!
        resources.ApplyResources(Me.ucDynAnalysis10, "ucDynAnalysis10")
        Me.ucDynAnalysis10.FormatNumber = "######0"
        Me.ucDynAnalysis10.HideRightSide = False
        Me.ucDynAnalysis10.HideSlider = False
        Me.ucDynAnalysis10.HideTooltipOnTextbox = False
        Me.ucDynAnalysis10.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis10.LockText = False
        Me.ucDynAnalysis10.LockUnits = False
        Me.ucDynAnalysis10.Max = 25.0!
        Me.ucDynAnalysis10.Min = 0.0!
        Me.ucDynAnalysis10.MoleWeight = 16.94745!
        Me.ucDynAnalysis10.Name = "ucDynAnalysis10"
        Me.ucDynAnalysis10.Redraw = True
        Me.ucDynAnalysis10.ReturnUnit = "%"
        Me.ucDynAnalysis10.ReturnValue = 0.8534136!
        Me.ucDynAnalysis10.ScrollBarLargeChange = 5
        Me.ucDynAnalysis10.ScrollBarMax = 34
        Me.ucDynAnalysis10.ScrollBarMin = 0
        Me.ucDynAnalysis10.ScrollBarSmallChange = 1
        Me.ucDynAnalysis10.ShowOnlyUnits = False
        Me.ucDynAnalysis10.SpecificGravity = 0.585!
        Me.ucDynAnalysis10.SuppressMsgs = True
        Me.ucDynAnalysis10.TextBackColor = System.Drawing.Color.White
        Me.ucDynAnalysis10.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucDynAnalysis10.TextBoxWidth = CType(61, Long)
        Me.ucDynAnalysis10.TextForeColor = System.Drawing.Color.Black
        Me.ucDynAnalysis10.TurnsPerInch = 8.0!
        Me.ucDynAnalysis10.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis10.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'ucDynAnalysis9
        '
        Me.ucDynAnalysis9.ActualText = "300.00"
        Me.ucDynAnalysis9.AtmPressure = 14.696!
        Me.ucDynAnalysis9.AutoAdjustMinMax = False
        Me.ucDynAnalysis9.BackColor = System.Drawing.Color.Transparent
        Me.ucDynAnalysis9.BasePressurePSIA = 14.696!
        Me.ucDynAnalysis9.BaseTemperatureR = 519.67!
        Me.ucDynAnalysis9.BaseZ = 0.9971!
        Me.ucDynAnalysis9.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucDynAnalysis9.Density_g_cm3 = 1.0!
        Me.ucDynAnalysis9.DisplayUnit = "%"
        Me.ucDynAnalysis9.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucDynAnalysis9.DisplayValue = 300.0!
        resources.ApplyResources(Me.ucDynAnalysis9, "ucDynAnalysis9")
        Me.ucDynAnalysis9.FormatNumber = "######0.00"
        Me.ucDynAnalysis9.HideRightSide = False
        Me.ucDynAnalysis9.HideSlider = False
        Me.ucDynAnalysis9.HideTooltipOnTextbox = False
        Me.ucDynAnalysis9.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis9.LockText = False
        Me.ucDynAnalysis9.LockUnits = False
        Me.ucDynAnalysis9.Max = 300.0!
        Me.ucDynAnalysis9.Min = 0.0!
        Me.ucDynAnalysis9.MoleWeight = 16.94745!
        Me.ucDynAnalysis9.Name = "ucDynAnalysis9"
        Me.ucDynAnalysis9.Redraw = True
        Me.ucDynAnalysis9.ReturnUnit = "%"
        Me.ucDynAnalysis9.ReturnValue = 300.0!
        Me.ucDynAnalysis9.ScrollBarLargeChange = 100
        Me.ucDynAnalysis9.ScrollBarMax = 10099
        Me.ucDynAnalysis9.ScrollBarMin = 0
        Me.ucDynAnalysis9.ScrollBarSmallChange = 10
        Me.ucDynAnalysis9.ShowOnlyUnits = False
        Me.ucDynAnalysis9.SpecificGravity = 0.585!
        Me.ucDynAnalysis9.SuppressMsgs = True
        Me.ucDynAnalysis9.TextBackColor = System.Drawing.Color.White
        Me.ucDynAnalysis9.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucDynAnalysis9.TextBoxWidth = CType(61, Long)
        Me.ucDynAnalysis9.TextForeColor = System.Drawing.Color.Black
        Me.ucDynAnalysis9.TurnsPerInch = 8.0!
        Me.ucDynAnalysis9.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis9.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'ucDynAnalysis8
        '
        Me.ucDynAnalysis8.ActualText = "300.00"
        Me.ucDynAnalysis8.AtmPressure = 14.696!
        Me.ucDynAnalysis8.AutoAdjustMinMax = False
        Me.ucDynAnalysis8.BackColor = System.Drawing.Color.Transparent
        Me.ucDynAnalysis8.BasePressurePSIA = 14.696!
        Me.ucDynAnalysis8.BaseTemperatureR = 519.67!
        Me.ucDynAnalysis8.BaseZ = 0.9971!
        Me.ucDynAnalysis8.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucDynAnalysis8.Density_g_cm3 = 1.0!
        Me.ucDynAnalysis8.DisplayUnit = "%"
        Me.ucDynAnalysis8.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePercent
        Me.ucDynAnalysis8.DisplayValue = 300.0!
        resources.ApplyResources(Me.ucDynAnalysis8, "ucDynAnalysis8")
        Me.ucDynAnalysis8.FormatNumber = "######0.00"
        Me.ucDynAnalysis8.HideRightSide = False
        Me.ucDynAnalysis8.HideSlider = False
        Me.ucDynAnalysis8.HideTooltipOnTextbox = False
        Me.ucDynAnalysis8.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis8.LockText = False
        Me.ucDynAnalysis8.LockUnits = False
        Me.ucDynAnalysis8.Max = 300.0!
        Me.ucDynAnalysis8.Min = 0.0!
        Me.ucDynAnalysis8.MoleWeight = 16.94745!
        Me.ucDynAnalysis8.Name = "ucDynAnalysis8"
        Me.ucDynAnalysis8.Redraw = True
        Me.ucDynAnalysis8.ReturnUnit = "%"
        Me.ucDynAnalysis8.ReturnValue = 300.0!
        Me.ucDynAnalysis8.ScrollBarLargeChange = 100
        Me.ucDynAnalysis8.ScrollBarMax = 10099
        Me.ucDynAnalysis8.ScrollBarMin = 0
        Me.ucDynAnalysis8.ScrollBarSmallChange = 10
        Me.ucDynAnalysis8.ShowOnlyUnits = False
        Me.ucDynAnalysis8.SpecificGravity = 0.585!
        Me.ucDynAnalysis8.SuppressMsgs = True
        Me.ucDynAnalysis8.TextBackColor = System.Drawing.Color.White
        Me.ucDynAnalysis8.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucDynAnalysis8.TextBoxWidth = CType(61, Long)
        Me.ucDynAnalysis8.TextForeColor = System.Drawing.Color.Black
        Me.ucDynAnalysis8.TurnsPerInch = 8.0!
        Me.ucDynAnalysis8.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis8.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'ucDynAnalysis7
        '
        Me.ucDynAnalysis7.ActualText = "0"
        Me.ucDynAnalysis7.AtmPressure = 14.696!
        Me.ucDynAnalysis7.AutoAdjustMinMax = False
        Me.ucDynAnalysis7.BackColor = System.Drawing.Color.Transparent
        Me.ucDynAnalysis7.BasePressurePSIA = 14.696!
        Me.ucDynAnalysis7.BaseTemperatureR = 519.67!
        Me.ucDynAnalysis7.BaseZ = 0.9971!
        Me.ucDynAnalysis7.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucDynAnalysis7.Density_g_cm3 = 1.0!
        Me.ucDynAnalysis7.DisplayUnit = "psiG"
        Me.ucDynAnalysis7.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucDynAnalysis7.DisplayValue = 0.0!
        resources.ApplyResources(Me.ucDynAnalysis7, "ucDynAnalysis7")
        Me.ucDynAnalysis7.FormatNumber = "######0"
        Me.ucDynAnalysis7.HideRightSide = True
        Me.ucDynAnalysis7.HideSlider = False
        Me.ucDynAnalysis7.HideTooltipOnTextbox = False
        Me.ucDynAnalysis7.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis7.LockText = False
        Me.ucDynAnalysis7.LockUnits = False
        Me.ucDynAnalysis7.Max = 500.0!
        Me.ucDynAnalysis7.Min = 0.0!
        Me.ucDynAnalysis7.MoleWeight = 16.94745!
        Me.ucDynAnalysis7.Name = "ucDynAnalysis7"
        Me.ucDynAnalysis7.Redraw = True
        Me.ucDynAnalysis7.ReturnUnit = "psiG"
        Me.ucDynAnalysis7.ReturnValue = 0.0!
        Me.ucDynAnalysis7.ScrollBarLargeChange = 100
        Me.ucDynAnalysis7.ScrollBarMax = 10099
        Me.ucDynAnalysis7.ScrollBarMin = 0
        Me.ucDynAnalysis7.ScrollBarSmallChange = 10
        Me.ucDynAnalysis7.ShowOnlyUnits = False
        Me.ucDynAnalysis7.SpecificGravity = 0.585!
        Me.ucDynAnalysis7.SuppressMsgs = True
        Me.ucDynAnalysis7.TextBackColor = System.Drawing.Color.White
        Me.ucDynAnalysis7.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucDynAnalysis7.TextBoxWidth = CType(0, Long)
        Me.ucDynAnalysis7.TextForeColor = System.Drawing.Color.Black
        Me.ucDynAnalysis7.TurnsPerInch = 8.0!
        Me.ucDynAnalysis7.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis7.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'ucDynAnalysis6
        '
        Me.ucDynAnalysis6.ActualText = "0"
        Me.ucDynAnalysis6.AtmPressure = 14.696!
        Me.ucDynAnalysis6.AutoAdjustMinMax = False
        Me.ucDynAnalysis6.BackColor = System.Drawing.Color.Transparent
        Me.ucDynAnalysis6.BasePressurePSIA = 14.696!
        Me.ucDynAnalysis6.BaseTemperatureR = 519.67!
        Me.ucDynAnalysis6.BaseZ = 0.9971!
        Me.ucDynAnalysis6.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucDynAnalysis6.Density_g_cm3 = 1.0!
        Me.ucDynAnalysis6.DisplayUnit = "psiG"
        Me.ucDynAnalysis6.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucDynAnalysis6.DisplayValue = 0.0!
        resources.ApplyResources(Me.ucDynAnalysis6, "ucDynAnalysis6")
        Me.ucDynAnalysis6.FormatNumber = "######0"
        Me.ucDynAnalysis6.HideRightSide = True
        Me.ucDynAnalysis6.HideSlider = False
        Me.ucDynAnalysis6.HideTooltipOnTextbox = False
        Me.ucDynAnalysis6.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis6.LockText = False
        Me.ucDynAnalysis6.LockUnits = False
        Me.ucDynAnalysis6.Max = 500.0!
        Me.ucDynAnalysis6.Min = 0.0!
        Me.ucDynAnalysis6.MoleWeight = 16.94745!
        Me.ucDynAnalysis6.Name = "ucDynAnalysis6"
        Me.ucDynAnalysis6.Redraw = True
        Me.ucDynAnalysis6.ReturnUnit = "psiG"
        Me.ucDynAnalysis6.ReturnValue = 0.0!
        Me.ucDynAnalysis6.ScrollBarLargeChange = 100
        Me.ucDynAnalysis6.ScrollBarMax = 10099
        Me.ucDynAnalysis6.ScrollBarMin = 0
        Me.ucDynAnalysis6.ScrollBarSmallChange = 10
        Me.ucDynAnalysis6.ShowOnlyUnits = False
        Me.ucDynAnalysis6.SpecificGravity = 0.585!
        Me.ucDynAnalysis6.SuppressMsgs = True
        Me.ucDynAnalysis6.TextBackColor = System.Drawing.Color.White
        Me.ucDynAnalysis6.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucDynAnalysis6.TextBoxWidth = CType(0, Long)
        Me.ucDynAnalysis6.TextForeColor = System.Drawing.Color.Black
        Me.ucDynAnalysis6.TurnsPerInch = 8.0!
        Me.ucDynAnalysis6.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis6.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'ucDynAnalysis5
        '
        Me.ucDynAnalysis5.ActualText = "0"
        Me.ucDynAnalysis5.AtmPressure = 14.696!
        Me.ucDynAnalysis5.AutoAdjustMinMax = False
        Me.ucDynAnalysis5.BackColor = System.Drawing.Color.Transparent
        Me.ucDynAnalysis5.BasePressurePSIA = 14.696!
        Me.ucDynAnalysis5.BaseTemperatureR = 519.67!
        Me.ucDynAnalysis5.BaseZ = 0.9971!
        Me.ucDynAnalysis5.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucDynAnalysis5.Density_g_cm3 = 1.0!
        Me.ucDynAnalysis5.DisplayUnit = "psiG"
        Me.ucDynAnalysis5.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucDynAnalysis5.DisplayValue = 0.0!
        resources.ApplyResources(Me.ucDynAnalysis5, "ucDynAnalysis5")
        Me.ucDynAnalysis5.FormatNumber = "######0"
        Me.ucDynAnalysis5.HideRightSide = True
        Me.ucDynAnalysis5.HideSlider = False
        Me.ucDynAnalysis5.HideTooltipOnTextbox = False
        Me.ucDynAnalysis5.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis5.LockText = False
        Me.ucDynAnalysis5.LockUnits = False
        Me.ucDynAnalysis5.Max = 500.0!
        Me.ucDynAnalysis5.Min = 0.0!
        Me.ucDynAnalysis5.MoleWeight = 16.94745!
        Me.ucDynAnalysis5.Name = "ucDynAnalysis5"
        Me.ucDynAnalysis5.Redraw = True
        Me.ucDynAnalysis5.ReturnUnit = "psiG"
        Me.ucDynAnalysis5.ReturnValue = 0.0!
        Me.ucDynAnalysis5.ScrollBarLargeChange = 100
        Me.ucDynAnalysis5.ScrollBarMax = 10099
        Me.ucDynAnalysis5.ScrollBarMin = 0
        Me.ucDynAnalysis5.ScrollBarSmallChange = 10
        Me.ucDynAnalysis5.ShowOnlyUnits = False
        Me.ucDynAnalysis5.SpecificGravity = 0.585!
        Me.ucDynAnalysis5.SuppressMsgs = True
        Me.ucDynAnalysis5.TextBackColor = System.Drawing.Color.White
        Me.ucDynAnalysis5.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucDynAnalysis5.TextBoxWidth = CType(0, Long)
        Me.ucDynAnalysis5.TextForeColor = System.Drawing.Color.Black
        Me.ucDynAnalysis5.TurnsPerInch = 8.0!
        Me.ucDynAnalysis5.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis5.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'ucDynAnalysis4
        '
        Me.ucDynAnalysis4.ActualText = "0"
        Me.ucDynAnalysis4.AtmPressure = 14.696!
        Me.ucDynAnalysis4.AutoAdjustMinMax = False
        Me.ucDynAnalysis4.BackColor = System.Drawing.Color.Transparent
        Me.ucDynAnalysis4.BasePressurePSIA = 14.696!
        Me.ucDynAnalysis4.BaseTemperatureR = 519.67!
        Me.ucDynAnalysis4.BaseZ = 0.9971!
        Me.ucDynAnalysis4.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucDynAnalysis4.Density_g_cm3 = 1.0!
        Me.ucDynAnalysis4.DisplayUnit = "psiG"
        Me.ucDynAnalysis4.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucDynAnalysis4.DisplayValue = 0.0!
        resources.ApplyResources(Me.ucDynAnalysis4, "ucDynAnalysis4")
        Me.ucDynAnalysis4.FormatNumber = "######0"
        Me.ucDynAnalysis4.HideRightSide = True
        Me.ucDynAnalysis4.HideSlider = False
        Me.ucDynAnalysis4.HideTooltipOnTextbox = False
        Me.ucDynAnalysis4.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis4.LockText = False
        Me.ucDynAnalysis4.LockUnits = False
        Me.ucDynAnalysis4.Max = 500.0!
        Me.ucDynAnalysis4.Min = 0.0!
        Me.ucDynAnalysis4.MoleWeight = 16.94745!
        Me.ucDynAnalysis4.Name = "ucDynAnalysis4"
        Me.ucDynAnalysis4.Redraw = True
        Me.ucDynAnalysis4.ReturnUnit = "psiG"
        Me.ucDynAnalysis4.ReturnValue = 0.0!
        Me.ucDynAnalysis4.ScrollBarLargeChange = 100
        Me.ucDynAnalysis4.ScrollBarMax = 10099
        Me.ucDynAnalysis4.ScrollBarMin = 0
        Me.ucDynAnalysis4.ScrollBarSmallChange = 10
        Me.ucDynAnalysis4.ShowOnlyUnits = False
        Me.ucDynAnalysis4.SpecificGravity = 0.585!
        Me.ucDynAnalysis4.SuppressMsgs = True
        Me.ucDynAnalysis4.TextBackColor = System.Drawing.Color.White
        Me.ucDynAnalysis4.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucDynAnalysis4.TextBoxWidth = CType(0, Long)
        Me.ucDynAnalysis4.TextForeColor = System.Drawing.Color.Black
        Me.ucDynAnalysis4.TurnsPerInch = 8.0!
        Me.ucDynAnalysis4.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis4.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'ucDynAnalysis3
        '
        Me.ucDynAnalysis3.ActualText = "0"
        Me.ucDynAnalysis3.AtmPressure = 14.696!
        Me.ucDynAnalysis3.AutoAdjustMinMax = False
        Me.ucDynAnalysis3.BackColor = System.Drawing.Color.Transparent
        Me.ucDynAnalysis3.BasePressurePSIA = 14.696!
        Me.ucDynAnalysis3.BaseTemperatureR = 519.67!
        Me.ucDynAnalysis3.BaseZ = 0.9971!
        Me.ucDynAnalysis3.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucDynAnalysis3.Density_g_cm3 = 1.0!
        Me.ucDynAnalysis3.DisplayUnit = "psiG"
        Me.ucDynAnalysis3.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucDynAnalysis3.DisplayValue = 0.0!
        resources.ApplyResources(Me.ucDynAnalysis3, "ucDynAnalysis3")
        Me.ucDynAnalysis3.FormatNumber = "######0"
        Me.ucDynAnalysis3.HideRightSide = True
        Me.ucDynAnalysis3.HideSlider = False
        Me.ucDynAnalysis3.HideTooltipOnTextbox = False
        Me.ucDynAnalysis3.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis3.LockText = False
        Me.ucDynAnalysis3.LockUnits = False
        Me.ucDynAnalysis3.Max = 500.0!
        Me.ucDynAnalysis3.Min = 0.0!
        Me.ucDynAnalysis3.MoleWeight = 16.94745!
        Me.ucDynAnalysis3.Name = "ucDynAnalysis3"
        Me.ucDynAnalysis3.Redraw = True
        Me.ucDynAnalysis3.ReturnUnit = "psiG"
        Me.ucDynAnalysis3.ReturnValue = 0.0!
        Me.ucDynAnalysis3.ScrollBarLargeChange = 100
        Me.ucDynAnalysis3.ScrollBarMax = 10099
        Me.ucDynAnalysis3.ScrollBarMin = 0
        Me.ucDynAnalysis3.ScrollBarSmallChange = 10
        Me.ucDynAnalysis3.ShowOnlyUnits = False
        Me.ucDynAnalysis3.SpecificGravity = 0.585!
        Me.ucDynAnalysis3.SuppressMsgs = True
        Me.ucDynAnalysis3.TextBackColor = System.Drawing.Color.White
        Me.ucDynAnalysis3.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucDynAnalysis3.TextBoxWidth = CType(0, Long)
        Me.ucDynAnalysis3.TextForeColor = System.Drawing.Color.Black
        Me.ucDynAnalysis3.TurnsPerInch = 8.0!
        Me.ucDynAnalysis3.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis3.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'ucDynAnalysis2
        '
        Me.ucDynAnalysis2.ActualText = "0"
        Me.ucDynAnalysis2.AtmPressure = 14.696!
        Me.ucDynAnalysis2.AutoAdjustMinMax = False
        Me.ucDynAnalysis2.BackColor = System.Drawing.Color.Transparent
        Me.ucDynAnalysis2.BasePressurePSIA = 14.696!
        Me.ucDynAnalysis2.BaseTemperatureR = 519.67!
        Me.ucDynAnalysis2.BaseZ = 0.9971!
        Me.ucDynAnalysis2.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucDynAnalysis2.Density_g_cm3 = 1.0!
        Me.ucDynAnalysis2.DisplayUnit = "psiG"
        Me.ucDynAnalysis2.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucDynAnalysis2.DisplayValue = 0.0!
        resources.ApplyResources(Me.ucDynAnalysis2, "ucDynAnalysis2")
        Me.ucDynAnalysis2.FormatNumber = "######0"
        Me.ucDynAnalysis2.HideRightSide = True
        Me.ucDynAnalysis2.HideSlider = False
        Me.ucDynAnalysis2.HideTooltipOnTextbox = False
        Me.ucDynAnalysis2.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis2.LockText = False
        Me.ucDynAnalysis2.LockUnits = False
        Me.ucDynAnalysis2.Max = 500.0!
        Me.ucDynAnalysis2.Min = 0.0!
        Me.ucDynAnalysis2.MoleWeight = 16.94745!
        Me.ucDynAnalysis2.Name = "ucDynAnalysis2"
        Me.ucDynAnalysis2.Redraw = True
        Me.ucDynAnalysis2.ReturnUnit = "psiG"
        Me.ucDynAnalysis2.ReturnValue = 0.0!
        Me.ucDynAnalysis2.ScrollBarLargeChange = 100
        Me.ucDynAnalysis2.ScrollBarMax = 10099
        Me.ucDynAnalysis2.ScrollBarMin = 0
        Me.ucDynAnalysis2.ScrollBarSmallChange = 10
        Me.ucDynAnalysis2.ShowOnlyUnits = False
        Me.ucDynAnalysis2.SpecificGravity = 0.585!
        Me.ucDynAnalysis2.SuppressMsgs = True
        Me.ucDynAnalysis2.TextBackColor = System.Drawing.Color.White
        Me.ucDynAnalysis2.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucDynAnalysis2.TextBoxWidth = CType(0, Long)
        Me.ucDynAnalysis2.TextForeColor = System.Drawing.Color.Black
        Me.ucDynAnalysis2.TurnsPerInch = 8.0!
        Me.ucDynAnalysis2.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis2.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'ucDynAnalysis1
        '
        Me.ucDynAnalysis1.ActualText = "0"
        Me.ucDynAnalysis1.AtmPressure = 14.696!
        Me.ucDynAnalysis1.AutoAdjustMinMax = False
        Me.ucDynAnalysis1.BackColor = System.Drawing.Color.Transparent
        Me.ucDynAnalysis1.BasePressurePSIA = 14.696!
        Me.ucDynAnalysis1.BaseTemperatureR = 519.67!
        Me.ucDynAnalysis1.BaseZ = 0.9971!
        Me.ucDynAnalysis1.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucDynAnalysis1.Density_g_cm3 = 1.0!
        Me.ucDynAnalysis1.DisplayUnit = "psiG"
        Me.ucDynAnalysis1.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucDynAnalysis1.DisplayValue = 0.0!
        resources.ApplyResources(Me.ucDynAnalysis1, "ucDynAnalysis1")
        Me.ucDynAnalysis1.FormatNumber = "######0"
        Me.ucDynAnalysis1.HideRightSide = True
        Me.ucDynAnalysis1.HideSlider = False
        Me.ucDynAnalysis1.HideTooltipOnTextbox = False
        Me.ucDynAnalysis1.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis1.LockText = False
        Me.ucDynAnalysis1.LockUnits = False
        Me.ucDynAnalysis1.Max = 500.0!
        Me.ucDynAnalysis1.Min = 0.0!
        Me.ucDynAnalysis1.MoleWeight = 16.94745!
        Me.ucDynAnalysis1.Name = "ucDynAnalysis1"
        Me.ucDynAnalysis1.Redraw = True
        Me.ucDynAnalysis1.ReturnUnit = "psiG"
        Me.ucDynAnalysis1.ReturnValue = 0.0!
        Me.ucDynAnalysis1.ScrollBarLargeChange = 100
        Me.ucDynAnalysis1.ScrollBarMax = 10099
        Me.ucDynAnalysis1.ScrollBarMin = 0
        Me.ucDynAnalysis1.ScrollBarSmallChange = 10
        Me.ucDynAnalysis1.ShowOnlyUnits = False
        Me.ucDynAnalysis1.SpecificGravity = 0.585!
        Me.ucDynAnalysis1.SuppressMsgs = True
        Me.ucDynAnalysis1.TextBackColor = System.Drawing.Color.White
        Me.ucDynAnalysis1.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucDynAnalysis1.TextBoxWidth = CType(0, Long)
        Me.ucDynAnalysis1.TextForeColor = System.Drawing.Color.Black
        Me.ucDynAnalysis1.TurnsPerInch = 8.0!
        Me.ucDynAnalysis1.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis1.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'ucDynAnalysis0
        '
        Me.ucDynAnalysis0.ActualText = "0"
        Me.ucDynAnalysis0.AtmPressure = 14.696!
        Me.ucDynAnalysis0.AutoAdjustMinMax = False
        Me.ucDynAnalysis0.BackColor = System.Drawing.Color.Transparent
        Me.ucDynAnalysis0.BasePressurePSIA = 14.696!
        Me.ucDynAnalysis0.BaseTemperatureR = 519.67!
        Me.ucDynAnalysis0.BaseZ = 0.9971!
        Me.ucDynAnalysis0.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucDynAnalysis0.Density_g_cm3 = 1.0!
        Me.ucDynAnalysis0.DisplayUnit = "psiG"
        Me.ucDynAnalysis0.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucDynAnalysis0.DisplayValue = 0.0!
        resources.ApplyResources(Me.ucDynAnalysis0, "ucDynAnalysis0")
        Me.ucDynAnalysis0.FormatNumber = "######0"
        Me.ucDynAnalysis0.HideRightSide = True
        Me.ucDynAnalysis0.HideSlider = False
        Me.ucDynAnalysis0.HideTooltipOnTextbox = False
        Me.ucDynAnalysis0.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis0.LockText = False
        Me.ucDynAnalysis0.LockUnits = False
        Me.ucDynAnalysis0.Max = 500.0!
        Me.ucDynAnalysis0.Min = 0.0!
        Me.ucDynAnalysis0.MoleWeight = 16.94745!
        Me.ucDynAnalysis0.Name = "ucDynAnalysis0"
        Me.ucDynAnalysis0.Redraw = True
        Me.ucDynAnalysis0.ReturnUnit = "psiG"
        Me.ucDynAnalysis0.ReturnValue = 0.0!
        Me.ucDynAnalysis0.ScrollBarLargeChange = 100
        Me.ucDynAnalysis0.ScrollBarMax = 10099
        Me.ucDynAnalysis0.ScrollBarMin = 0
        Me.ucDynAnalysis0.ScrollBarSmallChange = 10
        Me.ucDynAnalysis0.ShowOnlyUnits = False
        Me.ucDynAnalysis0.SpecificGravity = 0.585!
        Me.ucDynAnalysis0.SuppressMsgs = True
        Me.ucDynAnalysis0.TextBackColor = System.Drawing.Color.White
        Me.ucDynAnalysis0.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucDynAnalysis0.TextBoxWidth = CType(0, Long)
        Me.ucDynAnalysis0.TextForeColor = System.Drawing.Color.Black
        Me.ucDynAnalysis0.TurnsPerInch = 8.0!
        Me.ucDynAnalysis0.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucDynAnalysis0.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'txtCrankAngleOffset
        '
        resources.ApplyResources(Me.txtCrankAngleOffset, "txtCrankAngleOffset")
        Me.txtCrankAngleOffset.Name = "txtCrankAngleOffset"
        '
        'pbCurves
        '
        Me.pbCurves.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.pbCurves, "pbCurves")
        Me.pbCurves.Name = "pbCurves"
        Me.pbCurves.TabStop = False
        '
        'CrankAnalysisForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.Controls.Add(Me.txtCrankAngleOffset)
        Me.Controls.Add(Me.gbDynamicAnalysis)
        Me.Controls.Add(Me.lblBlankThrow)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblInvalidOptCond)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblXAxisTitle)
        Me.Controls.Add(Me.cmdPlotOptions)
        Me.Controls.Add(Me.lblXAxis4)
        Me.Controls.Add(Me.lblXAxis3)
        Me.Controls.Add(Me.lblXAxis2)
        Me.Controls.Add(Me.lblXAxis1)
        Me.Controls.Add(Me.lblXAxis0)
        Me.Controls.Add(Me.lblYAxis3)
        Me.Controls.Add(Me.lblYAxis2)
        Me.Controls.Add(Me.lblYAxis1)
        Me.Controls.Add(Me.lblYAxis0)
        Me.Controls.Add(Me.lblYAxis4)
        Me.Controls.Add(Me.pbCurves)
        Me.Controls.Add(Me.lblYAxisTitle)
        Me.Controls.Add(Me.lblCylNum)
        Me.Controls.Add(Me.scrollCylNum)
        Me.Controls.Add(Me.ucXCrossHair)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ucYCrossHair)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.gbOptions)
        Me.Controls.Add(Me.lblCrankAngle)
        Me.Controls.Add(Me.scrollCrankOffset)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPVCards"
        Me.ShowInTaskbar = False
        Me.gbOptions.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.gbDynamicAnalysis.ResumeLayout(False)
        CType(Me.pbCurves, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
