Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CurvePrintForm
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
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(CurvePrintForm))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRawData = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMultiCurves = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrintLSInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScreenShot = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlPrintArea = New System.Windows.Forms.Panel()
        Me.lblUnclipped = New System.Windows.Forms.Label()
        Me.lblUserMsg = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pbCurves = New System.Windows.Forms.PictureBox()
        Me.lblXAxis4 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblYAxis2 = New System.Windows.Forms.Label()
        Me.lblOptCond = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblUnitName = New System.Windows.Forms.Label()
        Me.lblYAxisTitle = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblYAxis0 = New System.Windows.Forms.Label()
        Me.lblXAxisTitle = New System.Windows.Forms.Label()
        Me.lblYAxis1 = New System.Windows.Forms.Label()
        Me.lblXAxis1 = New System.Windows.Forms.Label()
        Me.lblYAxis3 = New System.Windows.Forms.Label()
        Me.lblXAxis3 = New System.Windows.Forms.Label()
        Me.lblYAxis5 = New System.Windows.Forms.Label()
        Me.lblXAxis2 = New System.Windows.Forms.Label()
        Me.lblYAxis4 = New System.Windows.Forms.Label()
        Me.lblXAxis5 = New System.Windows.Forms.Label()
        Me.lblXAxis0 = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.pnlPrintArea.SuspendLayout()
        CType(Me.pbCurves, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Gainsboro
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions, Me.HelpMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(933, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRawData, Me.ToolStripSeparator1, Me.mnuMultiCurves, Me.ToolStripSeparator2, Me.mnuPrint, Me.ToolStripSeparator3, Me.mnuPrintLSInfo, Me.ToolStripSeparator4, Me.mnuClose})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "File"
        '
        'mnuRawData
        '
        Me.mnuRawData.Name = "mnuRawData"
        Me.mnuRawData.Size = New System.Drawing.Size(241, 22)
        Me.mnuRawData.Text = "Export Raw Data"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(238, 6)
        '
        'mnuMultiCurves
        '
        Me.mnuMultiCurves.Name = "mnuMultiCurves"
        Me.mnuMultiCurves.Size = New System.Drawing.Size(241, 22)
        Me.mnuMultiCurves.Text = "Setup and Print Multiple Curves"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(238, 6)
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(241, 22)
        Me.mnuPrint.Text = "Print"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(238, 6)
        '
        'mnuPrintLSInfo
        '
        Me.mnuPrintLSInfo.Name = "mnuPrintLSInfo"
        Me.mnuPrintLSInfo.Size = New System.Drawing.Size(241, 22)
        Me.mnuPrintLSInfo.Text = "Print Load Step Information"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(238, 6)
        '
        'mnuClose
        '
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Size = New System.Drawing.Size(241, 22)
        Me.mnuClose.Text = "Close"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSettings, Me.mnuScreenShot})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "Options"
        '
        'mnuSettings
        '
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.Size = New System.Drawing.Size(205, 22)
        Me.mnuSettings.Text = "Settings"
        '
        'mnuScreenShot
        '
        Me.mnuScreenShot.Name = "mnuScreenShot"
        Me.mnuScreenShot.Size = New System.Drawing.Size(205, 22)
        Me.mnuScreenShot.Text = "Copy graph to Clipboard"
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.Name = "mnuHelp"
        Me.HelpMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenuItem.Text = "Help"
        '
        'pnlPrintArea
        '
        Me.pnlPrintArea.BackColor = System.Drawing.Color.White
        Me.pnlPrintArea.Controls.Add(Me.lblUnclipped)
        Me.pnlPrintArea.Controls.Add(Me.lblUserMsg)
        Me.pnlPrintArea.Controls.Add(Me.Label4)
        Me.pnlPrintArea.Controls.Add(Me.Label3)
        Me.pnlPrintArea.Controls.Add(Me.Label1)
        Me.pnlPrintArea.Controls.Add(Me.pbCurves)
        Me.pnlPrintArea.Controls.Add(Me.lblXAxis4)
        Me.pnlPrintArea.Controls.Add(Me.lblTitle)
        Me.pnlPrintArea.Controls.Add(Me.lblYAxis2)
        Me.pnlPrintArea.Controls.Add(Me.lblOptCond)
        Me.pnlPrintArea.Controls.Add(Me.lblDate)
        Me.pnlPrintArea.Controls.Add(Me.Label2)
        Me.pnlPrintArea.Controls.Add(Me.lblUnitName)
        Me.pnlPrintArea.Controls.Add(Me.lblYAxisTitle)
        Me.pnlPrintArea.Controls.Add(Me.Label15)
        Me.pnlPrintArea.Controls.Add(Me.lblYAxis0)
        Me.pnlPrintArea.Controls.Add(Me.lblXAxisTitle)
        Me.pnlPrintArea.Controls.Add(Me.lblYAxis1)
        Me.pnlPrintArea.Controls.Add(Me.lblXAxis1)
        Me.pnlPrintArea.Controls.Add(Me.lblYAxis3)
        Me.pnlPrintArea.Controls.Add(Me.lblXAxis3)
        Me.pnlPrintArea.Controls.Add(Me.lblYAxis5)
        Me.pnlPrintArea.Controls.Add(Me.lblXAxis2)
        Me.pnlPrintArea.Controls.Add(Me.lblYAxis4)
        Me.pnlPrintArea.Controls.Add(Me.lblXAxis5)
        Me.pnlPrintArea.Controls.Add(Me.lblXAxis0)
        Me.pnlPrintArea.Location = New System.Drawing.Point(0, 26)
        Me.pnlPrintArea.Name = "pnlPrintArea"
        Me.pnlPrintArea.Size = New System.Drawing.Size(929, 625)
        Me.pnlPrintArea.TabIndex = 32
        '
        'lblUnclipped
        '
        Me.lblUnclipped.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnclipped.ForeColor = System.Drawing.Color.Red
        Me.lblUnclipped.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblUnclipped.Location = New System.Drawing.Point(130, 39)
        Me.lblUnclipped.Name = "lblUnclipped"
        Me.lblUnclipped.Size = New System.Drawing.Size(782, 21)
        Me.lblUnclipped.TabIndex = 33
        Me.lblUnclipped.Text = "***WARNING: Curves not clipped for invalid operating ranges!***"
        Me.lblUnclipped.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblUnclipped.Visible = False
        '
        'lblUserMsg
        '
        Me.lblUserMsg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserMsg.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblUserMsg.Location = New System.Drawing.Point(651, 5)
        Me.lblUserMsg.Name = "lblUserMsg"
        Me.lblUserMsg.Size = New System.Drawing.Size(273, 16)
        Me.lblUserMsg.TabIndex = 32
        Me.lblUserMsg.Text = "User Message Here User Message Here User Message Here User Message Here"
        Me.lblUserMsg.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(159, 603)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 14)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Software"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(92, 603)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 14)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "RCM Viewer™"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(84, 603)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 14)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "e"
        '
        'pbCurves
        '
        Me.pbCurves.BackColor = System.Drawing.Color.White
        Me.pbCurves.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbCurves.Location = New System.Drawing.Point(130, 63)
        Me.pbCurves.Name = "pbCurves"
        Me.pbCurves.Size = New System.Drawing.Size(782, 488)
        Me.pbCurves.TabIndex = 0
        Me.pbCurves.TabStop = False
        '
        'lblXAxis4
        '
        Me.lblXAxis4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXAxis4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblXAxis4.Location = New System.Drawing.Point(723, 554)
        Me.lblXAxis4.Name = "lblXAxis4"
        Me.lblXAxis4.Size = New System.Drawing.Size(70, 16)
        Me.lblXAxis4.TabIndex = 29
        Me.lblXAxis4.Text = "-"
        Me.lblXAxis4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.DarkRed
        Me.lblTitle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitle.Location = New System.Drawing.Point(242, 14)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(401, 23)
        Me.lblTitle.TabIndex = 10
        Me.lblTitle.Text = "TitleTitleTitleTitleTitleTitle"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblYAxis2
        '
        Me.lblYAxis2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYAxis2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblYAxis2.Location = New System.Drawing.Point(58, 253)
        Me.lblYAxis2.Name = "lblYAxis2"
        Me.lblYAxis2.Size = New System.Drawing.Size(70, 16)
        Me.lblYAxis2.TabIndex = 28
        Me.lblYAxis2.Text = "-"
        Me.lblYAxis2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblOptCond
        '
        Me.lblOptCond.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptCond.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOptCond.Location = New System.Drawing.Point(683, 24)
        Me.lblOptCond.Name = "lblOptCond"
        Me.lblOptCond.Size = New System.Drawing.Size(241, 16)
        Me.lblOptCond.TabIndex = 11
        Me.lblOptCond.Text = "Pd=XXX psiG, Ts=XXX F, XXXX RPM"
        Me.lblOptCond.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDate
        '
        Me.lblDate.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDate.Location = New System.Drawing.Point(810, 603)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(113, 14)
        Me.lblDate.TabIndex = 27
        Me.lblDate.Text = "DD-MMM-YYYY"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(570, -18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(342, 16)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "This is some user comments here."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUnitName
        '
        Me.lblUnitName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblUnitName.Location = New System.Drawing.Point(362, 596)
        Me.lblUnitName.Name = "lblUnitName"
        Me.lblUnitName.Size = New System.Drawing.Size(339, 21)
        Me.lblUnitName.TabIndex = 26
        Me.lblUnitName.Text = "Name of Unit"
        Me.lblUnitName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblUnitName.UseMnemonic = False
        '
        'lblYAxisTitle
        '
        Me.lblYAxisTitle.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYAxisTitle.ForeColor = System.Drawing.Color.Blue
        Me.lblYAxisTitle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblYAxisTitle.Location = New System.Drawing.Point(57, 16)
        Me.lblYAxisTitle.Name = "lblYAxisTitle"
        Me.lblYAxisTitle.Size = New System.Drawing.Size(179, 23)
        Me.lblYAxisTitle.TabIndex = 13
        Me.lblYAxisTitle.Text = "Y Axis (Unit)"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(3, 603)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(85, 14)
        Me.Label15.TabIndex = 25
        Me.Label15.Text = "NORLETEC Services"
        '
        'lblYAxis0
        '
        Me.lblYAxis0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYAxis0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblYAxis0.Location = New System.Drawing.Point(58, 63)
        Me.lblYAxis0.Name = "lblYAxis0"
        Me.lblYAxis0.Size = New System.Drawing.Size(70, 16)
        Me.lblYAxis0.TabIndex = 14
        Me.lblYAxis0.Text = "-"
        Me.lblYAxis0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblXAxisTitle
        '
        Me.lblXAxisTitle.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXAxisTitle.ForeColor = System.Drawing.Color.Blue
        Me.lblXAxisTitle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblXAxisTitle.Location = New System.Drawing.Point(406, 573)
        Me.lblXAxisTitle.Name = "lblXAxisTitle"
        Me.lblXAxisTitle.Size = New System.Drawing.Size(265, 23)
        Me.lblXAxisTitle.TabIndex = 24
        Me.lblXAxisTitle.Text = "X Axis (Unit)"
        Me.lblXAxisTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblYAxis1
        '
        Me.lblYAxis1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYAxis1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblYAxis1.Location = New System.Drawing.Point(58, 156)
        Me.lblYAxis1.Name = "lblYAxis1"
        Me.lblYAxis1.Size = New System.Drawing.Size(70, 16)
        Me.lblYAxis1.TabIndex = 15
        Me.lblYAxis1.Text = "-"
        Me.lblYAxis1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblXAxis1
        '
        Me.lblXAxis1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXAxis1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblXAxis1.Location = New System.Drawing.Point(260, 554)
        Me.lblXAxis1.Name = "lblXAxis1"
        Me.lblXAxis1.Size = New System.Drawing.Size(70, 16)
        Me.lblXAxis1.TabIndex = 23
        Me.lblXAxis1.Text = "-"
        Me.lblXAxis1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblYAxis3
        '
        Me.lblYAxis3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYAxis3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblYAxis3.Location = New System.Drawing.Point(58, 348)
        Me.lblYAxis3.Name = "lblYAxis3"
        Me.lblYAxis3.Size = New System.Drawing.Size(70, 16)
        Me.lblYAxis3.TabIndex = 16
        Me.lblYAxis3.Text = "-"
        Me.lblYAxis3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblXAxis3
        '
        Me.lblXAxis3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXAxis3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblXAxis3.Location = New System.Drawing.Point(565, 554)
        Me.lblXAxis3.Name = "lblXAxis3"
        Me.lblXAxis3.Size = New System.Drawing.Size(70, 16)
        Me.lblXAxis3.TabIndex = 22
        Me.lblXAxis3.Text = "-"
        Me.lblXAxis3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblYAxis5
        '
        Me.lblYAxis5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYAxis5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblYAxis5.Location = New System.Drawing.Point(58, 533)
        Me.lblYAxis5.Name = "lblYAxis5"
        Me.lblYAxis5.Size = New System.Drawing.Size(70, 16)
        Me.lblYAxis5.TabIndex = 17
        Me.lblYAxis5.Text = "-"
        Me.lblYAxis5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblXAxis2
        '
        Me.lblXAxis2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXAxis2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblXAxis2.Location = New System.Drawing.Point(411, 554)
        Me.lblXAxis2.Name = "lblXAxis2"
        Me.lblXAxis2.Size = New System.Drawing.Size(70, 16)
        Me.lblXAxis2.TabIndex = 21
        Me.lblXAxis2.Text = "-"
        Me.lblXAxis2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblYAxis4
        '
        Me.lblYAxis4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYAxis4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblYAxis4.Location = New System.Drawing.Point(58, 442)
        Me.lblYAxis4.Name = "lblYAxis4"
        Me.lblYAxis4.Size = New System.Drawing.Size(70, 16)
        Me.lblYAxis4.TabIndex = 18
        Me.lblYAxis4.Text = "-"
        Me.lblYAxis4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblXAxis5
        '
        Me.lblXAxis5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXAxis5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblXAxis5.Location = New System.Drawing.Point(847, 554)
        Me.lblXAxis5.Name = "lblXAxis5"
        Me.lblXAxis5.Size = New System.Drawing.Size(70, 16)
        Me.lblXAxis5.TabIndex = 20
        Me.lblXAxis5.Text = "-"
        Me.lblXAxis5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblXAxis0
        '
        Me.lblXAxis0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXAxis0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblXAxis0.Location = New System.Drawing.Point(127, 554)
        Me.lblXAxis0.Name = "lblXAxis0"
        Me.lblXAxis0.Size = New System.Drawing.Size(70, 16)
        Me.lblXAxis0.TabIndex = 19
        Me.lblXAxis0.Text = "-"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDocument1
        '
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Text Files (*.txt) | *.txt"
        '
        'frmPrintPreview2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(933, 656)
        Me.Controls.Add(Me.pnlPrintArea)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(668, 540)
        Me.Name = "frmPrintPreview2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Print Preview"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.pnlPrintArea.ResumeLayout(False)
        CType(Me.pbCurves, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRawData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuMultiCurves As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
End Class
