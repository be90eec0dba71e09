<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoadStepForm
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LoadStepForm))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblMinRPM = New System.Windows.Forms.Label
        Me.MaxRpmLabel = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblMaxPs = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblMinPs = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblMaxPd = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblMinPd = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblLSvsSpeedAction = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkDisableStartUpErrors = New System.Windows.Forms.CheckBox
        Me.ucFieldPs = New UnitConversion.UnitConvert
        Me.lblFieldPs = New System.Windows.Forms.Label
        Me.chkShowOfflinePressureRanges = New System.Windows.Forms.CheckBox
        Me.cmdProcessLiveIntPress = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.ucLSvsRPMBlockSize = New UnitConversion.UnitConvert
        Me.Label50 = New System.Windows.Forms.Label
        Me.cmbLSvsRPMMode = New System.Windows.Forms.ComboBox
        Me.ucAutoDriverMaxLoad = New UnitConversion.UnitConvert
        Me.Label46 = New System.Windows.Forms.Label
        Me.lblAutoMaxDriverLoad = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblMinLoadFlowInc = New System.Windows.Forms.Label
        Me.cmbNxtLSBasedOn = New System.Windows.Forms.ComboBox
        Me.cmbIncrements = New System.Windows.Forms.ComboBox
        Me.lblNextLSBasis = New System.Windows.Forms.Label
        Me.lblMaxLoadChng = New System.Windows.Forms.Label
        Me.cmbMaxLoadChng = New System.Windows.Forms.ComboBox
        Me.cmbShutDownAvoidOpt = New System.Windows.Forms.ComboBox
        Me.lblShutDownAvoidOpt = New System.Windows.Forms.Label
        Me.lblIdealLS = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblShutdownAvoidAction = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblShutDownAvoidValue = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmbNextStepSafeNeighborhood = New System.Windows.Forms.ComboBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label29 = New System.Windows.Forms.Label
        Me.lblNSDPercChange = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.lblNSUPercChange = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblNSD = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.lblCurrLS = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblNSU = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ucMaxPd2 = New UnitConversion.UnitConvert
        Me.ucMinPd2 = New UnitConversion.UnitConvert
        Me.ucMaxPs2 = New UnitConversion.UnitConvert
        Me.ucMinPs2 = New UnitConversion.UnitConvert
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ucMaxPd1 = New UnitConversion.UnitConvert
        Me.ucMinPd1 = New UnitConversion.UnitConvert
        Me.ucMaxPs1 = New UnitConversion.UnitConvert
        Me.ucMinPs1 = New UnitConversion.UnitConvert
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label31 = New System.Windows.Forms.Label
        Me.lblLoadStep = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.lblLivePressUsed = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.lblStgPd6 = New System.Windows.Forms.Label
        Me.ucStgPd6 = New UnitConversion.UnitConvert
        Me.lblStgPd5 = New System.Windows.Forms.Label
        Me.ucStgPd5 = New UnitConversion.UnitConvert
        Me.lblStgPd4 = New System.Windows.Forms.Label
        Me.ucStgPd4 = New UnitConversion.UnitConvert
        Me.ucStgPd2 = New UnitConversion.UnitConvert
        Me.lblStgPd3 = New System.Windows.Forms.Label
        Me.ucStgPd3 = New UnitConversion.UnitConvert
        Me.lblStgPd2 = New System.Windows.Forms.Label
        Me.lblStgPd1 = New System.Windows.Forms.Label
        Me.ucStgPd1 = New UnitConversion.UnitConvert
        Me.Label22 = New System.Windows.Forms.Label
        Me.StageSuctionPressure1 = New UnitConversion.UnitConvert
        Me.chkUseViewerUnits = New System.Windows.Forms.CheckBox
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column5, Me.Column1, Me.Column2, Me.Column3, Me.Column6, Me.Column4})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(6, 190)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Height = 20
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(803, 237)
        Me.DataGridView1.TabIndex = 5
        '
        'Column5
        '
        Me.Column5.HeaderText = ""
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column1
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column1.HeaderText = "[LS]:LS"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column2
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column2.HeaderText = "Load (HP)"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column3
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column3.HeaderText = "Flow (MMscfd)"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column6
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column6.HeaderText = "Overload"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column4
        '
        Me.Column4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column4.HeaderText = "Issues"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopy, Me.ToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(134, 48)
        '
        'mnuCopy
        '
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.Size = New System.Drawing.Size(133, 22)
        Me.mnuCopy.Text = "Copy Table"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripMenuItem1.Text = "Cancel"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(5, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(219, 16)
        Me.Label12.TabIndex = 232
        Me.Label12.Text = "Min Speed @ Current Load Step:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMinRPM
        '
        Me.lblMinRPM.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinRPM.ForeColor = System.Drawing.Color.Black
        Me.lblMinRPM.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMinRPM.Location = New System.Drawing.Point(224, 5)
        Me.lblMinRPM.Name = "lblMinRPM"
        Me.lblMinRPM.Size = New System.Drawing.Size(105, 16)
        Me.lblMinRPM.TabIndex = 233
        Me.lblMinRPM.Text = "0 RPM"
        '
        'MaxRpmLabel
        '
        Me.MaxRpmLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxRpmLabel.ForeColor = System.Drawing.Color.Black
        Me.MaxRpmLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MaxRpmLabel.Location = New System.Drawing.Point(685, 5)
        Me.MaxRpmLabel.Name = "lblMaxRPM"
        Me.MaxRpmLabel.Size = New System.Drawing.Size(105, 16)
        Me.MaxRpmLabel.TabIndex = 235
        Me.MaxRpmLabel.Text = "0 RPM"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(466, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(219, 16)
        Me.Label3.TabIndex = 234
        Me.Label3.Text = "Max Speed @ Current Load Step:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMaxPs
        '
        Me.lblMaxPs.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxPs.ForeColor = System.Drawing.Color.Black
        Me.lblMaxPs.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMaxPs.Location = New System.Drawing.Point(685, 25)
        Me.lblMaxPs.Name = "lblMaxPs"
        Me.lblMaxPs.Size = New System.Drawing.Size(105, 16)
        Me.lblMaxPs.TabIndex = 239
        Me.lblMaxPs.Text = "0 RPM"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(490, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(195, 16)
        Me.Label5.TabIndex = 238
        Me.Label5.Text = "Max Ps @ Current LS/Speed:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMinPs
        '
        Me.lblMinPs.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinPs.ForeColor = System.Drawing.Color.Black
        Me.lblMinPs.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMinPs.Location = New System.Drawing.Point(224, 25)
        Me.lblMinPs.Name = "lblMinPs"
        Me.lblMinPs.Size = New System.Drawing.Size(105, 16)
        Me.lblMinPs.TabIndex = 237
        Me.lblMinPs.Text = "000.000 RPM"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(32, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(192, 16)
        Me.Label7.TabIndex = 236
        Me.Label7.Text = "Min Ps @ Current LS/Speed:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMaxPd
        '
        Me.lblMaxPd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxPd.ForeColor = System.Drawing.Color.Black
        Me.lblMaxPd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMaxPd.Location = New System.Drawing.Point(685, 46)
        Me.lblMaxPd.Name = "lblMaxPd"
        Me.lblMaxPd.Size = New System.Drawing.Size(105, 16)
        Me.lblMaxPd.TabIndex = 243
        Me.lblMaxPd.Text = "0 RPM"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(490, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(195, 16)
        Me.Label2.TabIndex = 242
        Me.Label2.Text = "Max Pd @ Current LS/Speed:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMinPd
        '
        Me.lblMinPd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinPd.ForeColor = System.Drawing.Color.Black
        Me.lblMinPd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMinPd.Location = New System.Drawing.Point(224, 46)
        Me.lblMinPd.Name = "lblMinPd"
        Me.lblMinPd.Size = New System.Drawing.Size(105, 16)
        Me.lblMinPd.TabIndex = 241
        Me.lblMinPd.Text = "000.000 RPM"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(32, 46)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(192, 16)
        Me.Label6.TabIndex = 240
        Me.Label6.Text = "Min Pd @ Current LS/Speed:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(467, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(224, 16)
        Me.Label1.TabIndex = 244
        Me.Label1.Text = "Load Step vs Speed Suggestion:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLSvsSpeedAction
        '
        Me.lblLSvsSpeedAction.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLSvsSpeedAction.ForeColor = System.Drawing.Color.Black
        Me.lblLSvsSpeedAction.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLSvsSpeedAction.Location = New System.Drawing.Point(691, 77)
        Me.lblLSvsSpeedAction.Name = "lblLSvsSpeedAction"
        Me.lblLSvsSpeedAction.Size = New System.Drawing.Size(115, 16)
        Me.lblLSvsSpeedAction.TabIndex = 245
        Me.lblLSvsSpeedAction.Text = "4: Decrease RPM"
        '
        'chkDisableStartUpErrors
        '
        Me.chkDisableStartUpErrors.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDisableStartUpErrors.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisableStartUpErrors.Location = New System.Drawing.Point(624, 77)
        Me.chkDisableStartUpErrors.Name = "chkDisableStartUpErrors"
        Me.chkDisableStartUpErrors.Size = New System.Drawing.Size(160, 21)
        Me.chkDisableStartUpErrors.TabIndex = 258
        Me.chkDisableStartUpErrors.Text = "Ignore Non-Critical Errors"
        Me.chkDisableStartUpErrors.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip1.SetToolTip(Me.chkDisableStartUpErrors, "Typicaly used for startup and shutdown." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ignores non-critical errors (Low VE, Throttling, etc.) when determin" & _
                "ing Next Load Step Up/Down, Speed ranges, etc.")
        Me.chkDisableStartUpErrors.UseVisualStyleBackColor = True
        '
        'ucFieldPs
        '
        Me.ucFieldPs.ActualText = "0.0"
        Me.ucFieldPs.AtmPressure = 14.696!
        Me.ucFieldPs.AutoAdjustMinMax = False
        Me.ucFieldPs.BackColor = System.Drawing.Color.Transparent
        Me.ucFieldPs.BasePressurePSIA = 14.696!
        Me.ucFieldPs.BaseTemperatureR = 519.67!
        Me.ucFieldPs.BaseZ = 0.9971!
        Me.ucFieldPs.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucFieldPs.Density_g_cm3 = 1.0!
        Me.ucFieldPs.DisplayUnit = "psiG"
        Me.ucFieldPs.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.ucFieldPs.DisplayValue = 0!
        Me.ucFieldPs.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucFieldPs.FormatNumber = "######0.0"
        Me.ucFieldPs.HideRightSide = False
        Me.ucFieldPs.HideSlider = True
        Me.ucFieldPs.HideTooltipOnTextbox = False
        Me.ucFieldPs.Location = New System.Drawing.Point(668, 13)
        Me.ucFieldPs.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucFieldPs.LockText = False
        Me.ucFieldPs.LockUnits = False
        Me.ucFieldPs.Margin = New System.Windows.Forms.Padding(0)
        Me.ucFieldPs.Max = 99999.0!
        Me.ucFieldPs.Min = -99999.0!
        Me.ucFieldPs.MoleWeight = 16.94745!
        Me.ucFieldPs.Name = "ucFieldPs"
        Me.ucFieldPs.Redraw = True
        Me.ucFieldPs.ReturnUnit = "psiG"
        Me.ucFieldPs.ReturnValue = 0!
        Me.ucFieldPs.ScrollBarLargeChange = 100
        Me.ucFieldPs.ScrollBarMax = 10099
        Me.ucFieldPs.ScrollBarMin = 0
        Me.ucFieldPs.ScrollBarSmallChange = 10
        Me.ucFieldPs.ShowOnlyUnits = False
        Me.ucFieldPs.Size = New System.Drawing.Size(128, 21)
        Me.ucFieldPs.SpecificGravity = 0.585!
        Me.ucFieldPs.SuppressMsgs = True
        Me.ucFieldPs.TabIndex = 262
        Me.ucFieldPs.TextBackColor = System.Drawing.Color.White
        Me.ucFieldPs.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucFieldPs.TextBoxWidth = 63
        Me.ucFieldPs.TextForeColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.ucFieldPs, "Use a value of 0 to indicate not to use")
        Me.ucFieldPs.TurnsPerInch = 8.0!
        Me.ucFieldPs.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucFieldPs.UnitsForeColor = System.Drawing.Color.Black
        '
        'lblFieldPs
        '
        Me.lblFieldPs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFieldPs.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFieldPs.Location = New System.Drawing.Point(574, 16)
        Me.lblFieldPs.Name = "lblFieldPs"
        Me.lblFieldPs.Size = New System.Drawing.Size(88, 16)
        Me.lblFieldPs.TabIndex = 261
        Me.lblFieldPs.Text = "Field Ps"
        Me.lblFieldPs.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblFieldPs, "Use a value of 0 to indicate not to use")
        '
        'chkShowOfflinePressureRanges
        '
        Me.chkShowOfflinePressureRanges.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkShowOfflinePressureRanges.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowOfflinePressureRanges.Location = New System.Drawing.Point(6, 6)
        Me.chkShowOfflinePressureRanges.Name = "chkShowOfflinePressureRanges"
        Me.chkShowOfflinePressureRanges.Size = New System.Drawing.Size(242, 21)
        Me.chkShowOfflinePressureRanges.TabIndex = 276
        Me.chkShowOfflinePressureRanges.Text = "Show Offline Safety Pressure Ranges"
        Me.chkShowOfflinePressureRanges.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip1.SetToolTip(Me.chkShowOfflinePressureRanges, "Typicaly used for startup and shutdown." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ignores non-critical errors (Low VE, Throttling, etc.) when determin" & _
                "ing Next Load Step Up/Down, Speed ranges, etc.")
        Me.chkShowOfflinePressureRanges.UseVisualStyleBackColor = True
        '
        'cmdProcessLiveIntPress
        '
        Me.cmdProcessLiveIntPress.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdProcessLiveIntPress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdProcessLiveIntPress.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdProcessLiveIntPress.Location = New System.Drawing.Point(457, 110)
        Me.cmdProcessLiveIntPress.Name = "cmdProcessLiveIntPress"
        Me.cmdProcessLiveIntPress.Size = New System.Drawing.Size(190, 29)
        Me.cmdProcessLiveIntPress.TabIndex = 297
        Me.cmdProcessLiveIntPress.Text = "Use Live Interstage Pressures"
        Me.ToolTip1.SetToolTip(Me.cmdProcessLiveIntPress, "Current point performance recalculated")
        Me.cmdProcessLiveIntPress.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(3, 35)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(196, 16)
        Me.Label28.TabIndex = 260
        Me.Label28.Text = "Next Step Safe Neighborhood"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.Label28, resources.GetString("Label28.ToolTip"))
        '
        'ucLSvsRPMBlockSize
        '
        Me.ucLSvsRPMBlockSize.ActualText = "0"
        Me.ucLSvsRPMBlockSize.AtmPressure = 14.696!
        Me.ucLSvsRPMBlockSize.AutoAdjustMinMax = False
        Me.ucLSvsRPMBlockSize.BackColor = System.Drawing.Color.Transparent
        Me.ucLSvsRPMBlockSize.BasePressurePSIA = 14.696!
        Me.ucLSvsRPMBlockSize.BaseTemperatureR = 519.67!
        Me.ucLSvsRPMBlockSize.BaseZ = 0.9971!
        Me.ucLSvsRPMBlockSize.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucLSvsRPMBlockSize.Density_g_cm3 = 1.0!
        Me.ucLSvsRPMBlockSize.DisplayUnit = "rpm"
        Me.ucLSvsRPMBlockSize.DisplayUnitType = UnitConversion.UnitTypeEnum.TypeSpeed
        Me.ucLSvsRPMBlockSize.DisplayValue = 0!
        Me.ucLSvsRPMBlockSize.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucLSvsRPMBlockSize.FormatNumber = "######0"
        Me.ucLSvsRPMBlockSize.HideRightSide = False
        Me.ucLSvsRPMBlockSize.HideSlider = True
        Me.ucLSvsRPMBlockSize.HideTooltipOnTextbox = False
        Me.ucLSvsRPMBlockSize.Location = New System.Drawing.Point(668, 3)
        Me.ucLSvsRPMBlockSize.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucLSvsRPMBlockSize.LockText = False
        Me.ucLSvsRPMBlockSize.LockUnits = False
        Me.ucLSvsRPMBlockSize.Margin = New System.Windows.Forms.Padding(0)
        Me.ucLSvsRPMBlockSize.Max = 500.0!
        Me.ucLSvsRPMBlockSize.Min = 0.0!
        Me.ucLSvsRPMBlockSize.MoleWeight = 16.94745!
        Me.ucLSvsRPMBlockSize.Name = "ucLSvsRPMBlockSize"
        Me.ucLSvsRPMBlockSize.Redraw = True
        Me.ucLSvsRPMBlockSize.ReturnUnit = "rpm"
        Me.ucLSvsRPMBlockSize.ReturnValue = 0!
        Me.ucLSvsRPMBlockSize.ScrollBarLargeChange = 100
        Me.ucLSvsRPMBlockSize.ScrollBarMax = 10099
        Me.ucLSvsRPMBlockSize.ScrollBarMin = 0
        Me.ucLSvsRPMBlockSize.ScrollBarSmallChange = 10
        Me.ucLSvsRPMBlockSize.ShowOnlyUnits = False
        Me.ucLSvsRPMBlockSize.Size = New System.Drawing.Size(128, 21)
        Me.ucLSvsRPMBlockSize.SpecificGravity = 0.585!
        Me.ucLSvsRPMBlockSize.SuppressMsgs = True
        Me.ucLSvsRPMBlockSize.TabIndex = 260
        Me.ucLSvsRPMBlockSize.TextBackColor = System.Drawing.Color.White
        Me.ucLSvsRPMBlockSize.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucLSvsRPMBlockSize.TextBoxWidth = 65
        Me.ucLSvsRPMBlockSize.TextForeColor = System.Drawing.Color.Black
        Me.ucLSvsRPMBlockSize.TurnsPerInch = 8.0!
        Me.ucLSvsRPMBlockSize.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucLSvsRPMBlockSize.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label50.Location = New System.Drawing.Point(481, 6)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(182, 16)
        Me.Label50.TabIndex = 256
        Me.Label50.Text = "RPM Block Size for LS vs RPM"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbLSvsRPMMode
        '
        Me.cmbLSvsRPMMode.AutoCompleteCustomSource.AddRange(New String() {"2% *", "3%", "4%", "5%"})
        Me.cmbLSvsRPMMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLSvsRPMMode.DropDownWidth = 310
        Me.cmbLSvsRPMMode.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmbLSvsRPMMode.FormattingEnabled = True
        Me.cmbLSvsRPMMode.Items.AddRange(New Object() {"0 = Do not calculate", "1 = Increasing Power", "2 = Decreasing Power", "3 = Increasing Flow", "4 = Decreasing Flow"})
        Me.cmbLSvsRPMMode.Location = New System.Drawing.Point(127, 3)
        Me.cmbLSvsRPMMode.Name = "cmbLSvsRPMMode"
        Me.cmbLSvsRPMMode.Size = New System.Drawing.Size(286, 21)
        Me.cmbLSvsRPMMode.TabIndex = 259
        '
        'ucAutoDriverMaxLoad
        '
        Me.ucAutoDriverMaxLoad.ActualText = "0.0"
        Me.ucAutoDriverMaxLoad.AtmPressure = 14.696!
        Me.ucAutoDriverMaxLoad.AutoAdjustMinMax = False
        Me.ucAutoDriverMaxLoad.BackColor = System.Drawing.Color.Transparent
        Me.ucAutoDriverMaxLoad.BasePressurePSIA = 14.696!
        Me.ucAutoDriverMaxLoad.BaseTemperatureR = 519.67!
        Me.ucAutoDriverMaxLoad.BaseZ = 0.9971!
        Me.ucAutoDriverMaxLoad.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucAutoDriverMaxLoad.Density_g_cm3 = 1.0!
        Me.ucAutoDriverMaxLoad.DisplayUnit = "HP"
        Me.ucAutoDriverMaxLoad.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePower
        Me.ucAutoDriverMaxLoad.DisplayValue = 0!
        Me.ucAutoDriverMaxLoad.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucAutoDriverMaxLoad.FormatNumber = "######0.0"
        Me.ucAutoDriverMaxLoad.HideRightSide = False
        Me.ucAutoDriverMaxLoad.HideSlider = True
        Me.ucAutoDriverMaxLoad.HideTooltipOnTextbox = False
        Me.ucAutoDriverMaxLoad.Location = New System.Drawing.Point(130, 74)
        Me.ucAutoDriverMaxLoad.LockedUnitBackColor = System.Drawing.Color.PeachPuff
        Me.ucAutoDriverMaxLoad.LockText = False
        Me.ucAutoDriverMaxLoad.LockUnits = False
        Me.ucAutoDriverMaxLoad.Margin = New System.Windows.Forms.Padding(0)
        Me.ucAutoDriverMaxLoad.Max = 99999.0!
        Me.ucAutoDriverMaxLoad.Min = -99999.0!
        Me.ucAutoDriverMaxLoad.MoleWeight = 16.94745!
        Me.ucAutoDriverMaxLoad.Name = "ucAutoDriverMaxLoad"
        Me.ucAutoDriverMaxLoad.Redraw = True
        Me.ucAutoDriverMaxLoad.ReturnUnit = "HP"
        Me.ucAutoDriverMaxLoad.ReturnValue = 0!
        Me.ucAutoDriverMaxLoad.ScrollBarLargeChange = 100
        Me.ucAutoDriverMaxLoad.ScrollBarMax = 10099
        Me.ucAutoDriverMaxLoad.ScrollBarMin = 0
        Me.ucAutoDriverMaxLoad.ScrollBarSmallChange = 10
        Me.ucAutoDriverMaxLoad.ShowOnlyUnits = False
        Me.ucAutoDriverMaxLoad.Size = New System.Drawing.Size(128, 21)
        Me.ucAutoDriverMaxLoad.SpecificGravity = 0.585!
        Me.ucAutoDriverMaxLoad.SuppressMsgs = True
        Me.ucAutoDriverMaxLoad.TabIndex = 257
        Me.ucAutoDriverMaxLoad.TextBackColor = System.Drawing.Color.White
        Me.ucAutoDriverMaxLoad.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucAutoDriverMaxLoad.TextBoxWidth = 64
        Me.ucAutoDriverMaxLoad.TextForeColor = System.Drawing.Color.Black
        Me.ucAutoDriverMaxLoad.TurnsPerInch = 8.0!
        Me.ucAutoDriverMaxLoad.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucAutoDriverMaxLoad.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label46.Location = New System.Drawing.Point(3, 6)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(120, 16)
        Me.Label46.TabIndex = 254
        Me.Label46.Text = "Mode for LS vs RPM"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAutoMaxDriverLoad
        '
        Me.lblAutoMaxDriverLoad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblAutoMaxDriverLoad.ForeColor = System.Drawing.Color.Black
        Me.lblAutoMaxDriverLoad.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAutoMaxDriverLoad.Location = New System.Drawing.Point(6, 76)
        Me.lblAutoMaxDriverLoad.Name = "lblAutoMaxDriverLoad"
        Me.lblAutoMaxDriverLoad.Size = New System.Drawing.Size(120, 16)
        Me.lblAutoMaxDriverLoad.TabIndex = 255
        Me.lblAutoMaxDriverLoad.Text = "Max Driver Load"
        Me.lblAutoMaxDriverLoad.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(762, 33)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(34, 16)
        Me.Label16.TabIndex = 253
        Me.Label16.Text = "%"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(761, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 16)
        Me.Label11.TabIndex = 252
        Me.Label11.Text = "%"
        '
        'lblMinLoadFlowInc
        '
        Me.lblMinLoadFlowInc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblMinLoadFlowInc.ForeColor = System.Drawing.Color.Black
        Me.lblMinLoadFlowInc.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMinLoadFlowInc.Location = New System.Drawing.Point(483, 6)
        Me.lblMinLoadFlowInc.Name = "lblMinLoadFlowInc"
        Me.lblMinLoadFlowInc.Size = New System.Drawing.Size(196, 16)
        Me.lblMinLoadFlowInc.TabIndex = 246
        Me.lblMinLoadFlowInc.Text = "Minimum Load/Flow Increments"
        Me.lblMinLoadFlowInc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbNxtLSBasedOn
        '
        Me.cmbNxtLSBasedOn.AutoCompleteCustomSource.AddRange(New String() {"2% *", "3%", "4%", "5%"})
        Me.cmbNxtLSBasedOn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNxtLSBasedOn.DropDownWidth = 280
        Me.cmbNxtLSBasedOn.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmbNxtLSBasedOn.FormattingEnabled = True
        Me.cmbNxtLSBasedOn.Items.AddRange(New Object() {"Flow w/ Optimizations", "Flow w/o Optimizations", "Flow via Sequence", "Load w/ Optimizations", "Load w/o Optimizations", "Load via Sequence", "Sequence Only", "Special VVCP - All", "Special VVCP - 1", "Special 2 Stg - Fixed Interstage - Balanced Flow/Torque", "Special " & _
                    "2 Stg - Fixed Interstage - Favor Torque"})
        Me.cmbNxtLSBasedOn.Location = New System.Drawing.Point(203, 3)
        Me.cmbNxtLSBasedOn.Name = "cmbNxtLSBasedOn"
        Me.cmbNxtLSBasedOn.Size = New System.Drawing.Size(210, 21)
        Me.cmbNxtLSBasedOn.TabIndex = 251
        '
        'cmbIncrements
        '
        Me.cmbIncrements.AutoCompleteCustomSource.AddRange(New String() {"2% *", "3%", "4%", "5%"})
        Me.cmbIncrements.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmbIncrements.FormattingEnabled = True
        Me.cmbIncrements.Items.AddRange(New Object() {"2", "3", "4", "5"})
        Me.cmbIncrements.Location = New System.Drawing.Point(683, 4)
        Me.cmbIncrements.Name = "cmbIncrements"
        Me.cmbIncrements.Size = New System.Drawing.Size(77, 21)
        Me.cmbIncrements.TabIndex = 247
        '
        'lblNextLSBasis
        '
        Me.lblNextLSBasis.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNextLSBasis.ForeColor = System.Drawing.Color.Black
        Me.lblNextLSBasis.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNextLSBasis.Location = New System.Drawing.Point(3, 4)
        Me.lblNextLSBasis.Name = "lblNextLSBasis"
        Me.lblNextLSBasis.Size = New System.Drawing.Size(196, 16)
        Me.lblNextLSBasis.TabIndex = 250
        Me.lblNextLSBasis.Text = "Next Load Step Based On"
        Me.lblNextLSBasis.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMaxLoadChng
        '
        Me.lblMaxLoadChng.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblMaxLoadChng.ForeColor = System.Drawing.Color.Black
        Me.lblMaxLoadChng.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMaxLoadChng.Location = New System.Drawing.Point(524, 33)
        Me.lblMaxLoadChng.Name = "lblMaxLoadChng"
        Me.lblMaxLoadChng.Size = New System.Drawing.Size(153, 16)
        Me.lblMaxLoadChng.TabIndex = 248
        Me.lblMaxLoadChng.Text = "Maximum Load Change"
        Me.lblMaxLoadChng.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbMaxLoadChng
        '
        Me.cmbMaxLoadChng.AutoCompleteCustomSource.AddRange(New String() {"2% *", "3%", "4%", "5%"})
        Me.cmbMaxLoadChng.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmbMaxLoadChng.FormattingEnabled = True
        Me.cmbMaxLoadChng.Items.AddRange(New Object() {"5", "10", "15", "20", "25", "50", "100"})
        Me.cmbMaxLoadChng.Location = New System.Drawing.Point(683, 31)
        Me.cmbMaxLoadChng.Name = "cmbMaxLoadChng"
        Me.cmbMaxLoadChng.Size = New System.Drawing.Size(77, 21)
        Me.cmbMaxLoadChng.TabIndex = 249
        '
        'cmbShutDownAvoidOpt
        '
        Me.cmbShutDownAvoidOpt.AutoCompleteCustomSource.AddRange(New String() {"2% *", "3%", "4%", "5%"})
        Me.cmbShutDownAvoidOpt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShutDownAvoidOpt.DropDownWidth = 310
        Me.cmbShutDownAvoidOpt.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmbShutDownAvoidOpt.FormattingEnabled = True
        Me.cmbShutDownAvoidOpt.Items.AddRange(New Object() {"0 (Do not determine any options)", "1 (Consider Changes to Load Step)", "2 (Consider Changes to Speed)", "3 (Load Step and Speed)", "4 (Consider Changes to Suction Pressure)", "5 (Only Consider Changes to Load Step and Suction Pressure)", "6 (Only Consider Ch" & _
                    "anges to Speed and Suction Pressure)", "7 (Load Step, Speed, Suction Pressure)"})
        Me.cmbShutDownAvoidOpt.Location = New System.Drawing.Point(127, 13)
        Me.cmbShutDownAvoidOpt.Name = "cmbShutDownAvoidOpt"
        Me.cmbShutDownAvoidOpt.Size = New System.Drawing.Size(286, 21)
        Me.cmbShutDownAvoidOpt.TabIndex = 264
        '
        'lblShutDownAvoidOpt
        '
        Me.lblShutDownAvoidOpt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShutDownAvoidOpt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblShutDownAvoidOpt.Location = New System.Drawing.Point(11, 7)
        Me.lblShutDownAvoidOpt.Name = "lblShutDownAvoidOpt"
        Me.lblShutDownAvoidOpt.Size = New System.Drawing.Size(112, 29)
        Me.lblShutDownAvoidOpt.TabIndex = 263
        Me.lblShutDownAvoidOpt.Text = "Shut Down Avoidance Option"
        Me.lblShutDownAvoidOpt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIdealLS
        '
        Me.lblIdealLS.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdealLS.ForeColor = System.Drawing.Color.Black
        Me.lblIdealLS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblIdealLS.Location = New System.Drawing.Point(230, 77)
        Me.lblIdealLS.Name = "lblIdealLS"
        Me.lblIdealLS.Size = New System.Drawing.Size(117, 16)
        Me.lblIdealLS.TabIndex = 266
        Me.lblIdealLS.Text = "-"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(11, 77)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(219, 16)
        Me.Label8.TabIndex = 265
        Me.Label8.Text = "Ideal Load Step Index:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblShutdownAvoidAction
        '
        Me.lblShutdownAvoidAction.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShutdownAvoidAction.ForeColor = System.Drawing.Color.Black
        Me.lblShutdownAvoidAction.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblShutdownAvoidAction.Location = New System.Drawing.Point(227, 4)
        Me.lblShutdownAvoidAction.Name = "lblShutdownAvoidAction"
        Me.lblShutdownAvoidAction.Size = New System.Drawing.Size(186, 16)
        Me.lblShutdownAvoidAction.TabIndex = 268
        Me.lblShutdownAvoidAction.Text = "-"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(8, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(219, 16)
        Me.Label9.TabIndex = 267
        Me.Label9.Text = "Shutdown Avoidance-Action:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblShutDownAvoidValue
        '
        Me.lblShutDownAvoidValue.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShutDownAvoidValue.ForeColor = System.Drawing.Color.Black
        Me.lblShutDownAvoidValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblShutDownAvoidValue.Location = New System.Drawing.Point(685, 4)
        Me.lblShutDownAvoidValue.Name = "lblShutDownAvoidValue"
        Me.lblShutDownAvoidValue.Size = New System.Drawing.Size(75, 16)
        Me.lblShutDownAvoidValue.TabIndex = 270
        Me.lblShutDownAvoidValue.Text = "-"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(466, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(219, 16)
        Me.Label13.TabIndex = 269
        Me.Label13.Text = "Shutdown Avoidance-Value:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.cmbNextStepSafeNeighborhood)
        Me.Panel1.Controls.Add(Me.cmbNxtLSBasedOn)
        Me.Panel1.Controls.Add(Me.lblNextLSBasis)
        Me.Panel1.Controls.Add(Me.cmbIncrements)
        Me.Panel1.Controls.Add(Me.lblMinLoadFlowInc)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.cmbMaxLoadChng)
        Me.Panel1.Controls.Add(Me.lblMaxLoadChng)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(803, 61)
        Me.Panel1.TabIndex = 271
        '
        'cmbNextStepSafeNeighborhood
        '
        Me.cmbNextStepSafeNeighborhood.AutoCompleteCustomSource.AddRange(New String() {"2% *", "3%", "4%", "5%"})
        Me.cmbNextStepSafeNeighborhood.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNextStepSafeNeighborhood.DropDownWidth = 280
        Me.cmbNextStepSafeNeighborhood.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmbNextStepSafeNeighborhood.FormattingEnabled = True
        Me.cmbNextStepSafeNeighborhood.Items.AddRange(New Object() {"0: Not enabled", "1: Check Slight Variations of Ps and Pd", "2: Check Slight Variations of Ps, Pd, RPM, and Ts1"})
        Me.cmbNextStepSafeNeighborhood.Location = New System.Drawing.Point(203, 33)
        Me.cmbNextStepSafeNeighborhood.Name = "cmbNextStepSafeNeighborhood"
        Me.cmbNextStepSafeNeighborhood.Size = New System.Drawing.Size(210, 21)
        Me.cmbNextStepSafeNeighborhood.TabIndex = 259
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DarkGray
        Me.Panel2.Controls.Add(Me.cmbShutDownAvoidOpt)
        Me.Panel2.Controls.Add(Me.lblShutDownAvoidOpt)
        Me.Panel2.Controls.Add(Me.ucFieldPs)
        Me.Panel2.Controls.Add(Me.lblFieldPs)
        Me.Panel2.Location = New System.Drawing.Point(6, 104)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(803, 44)
        Me.Panel2.TabIndex = 272
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkGray
        Me.Panel3.Controls.Add(Me.cmbLSvsRPMMode)
        Me.Panel3.Controls.Add(Me.Label46)
        Me.Panel3.Controls.Add(Me.ucLSvsRPMBlockSize)
        Me.Panel3.Controls.Add(Me.Label50)
        Me.Panel3.Location = New System.Drawing.Point(6, 159)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(803, 31)
        Me.Panel3.TabIndex = 273
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.lblMinRPM)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.MaxRpmLabel)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.lblMinPs)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.lblMaxPs)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.lblMinPd)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.lblMaxPd)
        Me.Panel4.Location = New System.Drawing.Point(6, 6)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(803, 65)
        Me.Panel4.TabIndex = 274
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.lblShutdownAvoidAction)
        Me.Panel5.Controls.Add(Me.Label13)
        Me.Panel5.Controls.Add(Me.lblShutDownAvoidValue)
        Me.Panel5.Location = New System.Drawing.Point(6, 98)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(803, 25)
        Me.Panel5.TabIndex = 275
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(125, 21)
        Me.TabControl1.Location = New System.Drawing.Point(4, 5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(827, 462)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 278
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Silver
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.lblNSDPercChange)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.lblNSUPercChange)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.lblNSD)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.lblCurrLS)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.lblNSU)
        Me.TabPage1.Controls.Add(Me.Panel4)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.DataGridView1)
        Me.TabPage1.Controls.Add(Me.Panel5)
        Me.TabPage1.Controls.Add(Me.lblLSvsSpeedAction)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.lblIdealLS)
        Me.TabPage1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(819, 433)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Outputs"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(467, 171)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(224, 16)
        Me.Label29.TabIndex = 284
        Me.Label29.Text = "Next Step Down % Load Change:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNSDPercChange
        '
        Me.lblNSDPercChange.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNSDPercChange.ForeColor = System.Drawing.Color.Black
        Me.lblNSDPercChange.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNSDPercChange.Location = New System.Drawing.Point(691, 171)
        Me.lblNSDPercChange.Name = "lblNSDPercChange"
        Me.lblNSDPercChange.Size = New System.Drawing.Size(65, 16)
        Me.lblNSDPercChange.TabIndex = 285
        Me.lblNSDPercChange.Text = "-"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(467, 127)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(224, 16)
        Me.Label27.TabIndex = 282
        Me.Label27.Text = "Next Step Up % Load Change:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNSUPercChange
        '
        Me.lblNSUPercChange.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNSUPercChange.ForeColor = System.Drawing.Color.Black
        Me.lblNSUPercChange.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNSUPercChange.Location = New System.Drawing.Point(691, 127)
        Me.lblNSUPercChange.Name = "lblNSUPercChange"
        Me.lblNSUPercChange.Size = New System.Drawing.Size(75, 16)
        Me.lblNSUPercChange.TabIndex = 283
        Me.lblNSUPercChange.Text = "-"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(14, 171)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(219, 16)
        Me.Label25.TabIndex = 280
        Me.Label25.Text = "Next Step Down Index:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNSD
        '
        Me.lblNSD.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNSD.ForeColor = System.Drawing.Color.Black
        Me.lblNSD.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNSD.Location = New System.Drawing.Point(232, 171)
        Me.lblNSD.Name = "lblNSD"
        Me.lblNSD.Size = New System.Drawing.Size(229, 16)
        Me.lblNSD.TabIndex = 281
        Me.lblNSD.Text = "-"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(14, 149)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(219, 16)
        Me.Label23.TabIndex = 278
        Me.Label23.Text = "Current Load Step Index:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCurrLS
        '
        Me.lblCurrLS.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrLS.ForeColor = System.Drawing.Color.Black
        Me.lblCurrLS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCurrLS.Location = New System.Drawing.Point(233, 149)
        Me.lblCurrLS.Name = "lblCurrLS"
        Me.lblCurrLS.Size = New System.Drawing.Size(229, 16)
        Me.lblCurrLS.TabIndex = 279
        Me.lblCurrLS.Text = "-"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(14, 127)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(219, 16)
        Me.Label21.TabIndex = 276
        Me.Label21.Text = "Next Step Up Index:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNSU
        '
        Me.lblNSU.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNSU.ForeColor = System.Drawing.Color.Black
        Me.lblNSU.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNSU.Location = New System.Drawing.Point(233, 127)
        Me.lblNSU.Name = "lblNSU"
        Me.lblNSU.Size = New System.Drawing.Size(229, 16)
        Me.lblNSU.TabIndex = 277
        Me.lblNSU.Text = "-"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Silver
        Me.TabPage2.Controls.Add(Me.TabControl2)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Controls.Add(Me.ucAutoDriverMaxLoad)
        Me.TabPage2.Controls.Add(Me.lblAutoMaxDriverLoad)
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Controls.Add(Me.chkDisableStartUpErrors)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(819, 433)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Settings"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.ItemSize = New System.Drawing.Size(250, 21)
        Me.TabControl2.Location = New System.Drawing.Point(6, 196)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(803, 234)
        Me.TabControl2.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl2.TabIndex = 279
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.DarkGray
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.chkShowOfflinePressureRanges)
        Me.TabPage3.Controls.Add(Me.Label47)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(795, 205)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Offline Safety Pressure Ranges"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ucMaxPd2)
        Me.GroupBox2.Controls.Add(Me.ucMinPd2)
        Me.GroupBox2.Controls.Add(Me.ucMaxPs2)
        Me.GroupBox2.Controls.Add(Me.ucMinPs2)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(398, 68)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(392, 133)
        Me.GroupBox2.TabIndex = 280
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
        Me.ucMaxPd2.DisplayValue = 0!
        Me.ucMaxPd2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMaxPd2.FormatNumber = "######0.0"
        Me.ucMaxPd2.HideRightSide = False
        Me.ucMaxPd2.HideSlider = True
        Me.ucMaxPd2.HideTooltipOnTextbox = False
        Me.ucMaxPd2.Location = New System.Drawing.Point(228, 108)
        Me.ucMaxPd2.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucMaxPd2.LockText = True
        Me.ucMaxPd2.LockUnits = False
        Me.ucMaxPd2.Margin = New System.Windows.Forms.Padding(0)
        Me.ucMaxPd2.Max = 99999.0!
        Me.ucMaxPd2.Min = -99999.0!
        Me.ucMaxPd2.MoleWeight = 16.94745!
        Me.ucMaxPd2.Name = "ucMaxPd2"
        Me.ucMaxPd2.Redraw = True
        Me.ucMaxPd2.ReturnUnit = "psiG"
        Me.ucMaxPd2.ReturnValue = 0!
        Me.ucMaxPd2.ScrollBarLargeChange = 100
        Me.ucMaxPd2.ScrollBarMax = 10099
        Me.ucMaxPd2.ScrollBarMin = 0
        Me.ucMaxPd2.ScrollBarSmallChange = 10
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
        Me.ucMinPd2.DisplayValue = 0!
        Me.ucMinPd2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMinPd2.FormatNumber = "######0.0"
        Me.ucMinPd2.HideRightSide = False
        Me.ucMinPd2.HideSlider = True
        Me.ucMinPd2.HideTooltipOnTextbox = False
        Me.ucMinPd2.Location = New System.Drawing.Point(228, 78)
        Me.ucMinPd2.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucMinPd2.LockText = True
        Me.ucMinPd2.LockUnits = False
        Me.ucMinPd2.Margin = New System.Windows.Forms.Padding(0)
        Me.ucMinPd2.Max = 99999.0!
        Me.ucMinPd2.Min = -99999.0!
        Me.ucMinPd2.MoleWeight = 16.94745!
        Me.ucMinPd2.Name = "ucMinPd2"
        Me.ucMinPd2.Redraw = True
        Me.ucMinPd2.ReturnUnit = "psiG"
        Me.ucMinPd2.ReturnValue = 0!
        Me.ucMinPd2.ScrollBarLargeChange = 100
        Me.ucMinPd2.ScrollBarMax = 10099
        Me.ucMinPd2.ScrollBarMin = 0
        Me.ucMinPd2.ScrollBarSmallChange = 10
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
        Me.ucMaxPs2.DisplayValue = 0!
        Me.ucMaxPs2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMaxPs2.FormatNumber = "######0.0"
        Me.ucMaxPs2.HideRightSide = False
        Me.ucMaxPs2.HideSlider = True
        Me.ucMaxPs2.HideTooltipOnTextbox = False
        Me.ucMaxPs2.Location = New System.Drawing.Point(228, 48)
        Me.ucMaxPs2.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucMaxPs2.LockText = True
        Me.ucMaxPs2.LockUnits = False
        Me.ucMaxPs2.Margin = New System.Windows.Forms.Padding(0)
        Me.ucMaxPs2.Max = 99999.0!
        Me.ucMaxPs2.Min = -99999.0!
        Me.ucMaxPs2.MoleWeight = 16.94745!
        Me.ucMaxPs2.Name = "ucMaxPs2"
        Me.ucMaxPs2.Redraw = True
        Me.ucMaxPs2.ReturnUnit = "psiG"
        Me.ucMaxPs2.ReturnValue = 0!
        Me.ucMaxPs2.ScrollBarLargeChange = 100
        Me.ucMaxPs2.ScrollBarMax = 10099
        Me.ucMaxPs2.ScrollBarMin = 0
        Me.ucMaxPs2.ScrollBarSmallChange = 10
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
        Me.ucMinPs2.DisplayValue = 0!
        Me.ucMinPs2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMinPs2.FormatNumber = "######0.0"
        Me.ucMinPs2.HideRightSide = False
        Me.ucMinPs2.HideSlider = True
        Me.ucMinPs2.HideTooltipOnTextbox = False
        Me.ucMinPs2.Location = New System.Drawing.Point(228, 18)
        Me.ucMinPs2.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucMinPs2.LockText = True
        Me.ucMinPs2.LockUnits = False
        Me.ucMinPs2.Margin = New System.Windows.Forms.Padding(0)
        Me.ucMinPs2.Max = 99999.0!
        Me.ucMinPs2.Min = -99999.0!
        Me.ucMinPs2.MoleWeight = 16.94745!
        Me.ucMinPs2.Name = "ucMinPs2"
        Me.ucMinPs2.Redraw = True
        Me.ucMinPs2.ReturnUnit = "psiG"
        Me.ucMinPs2.ReturnValue = 0!
        Me.ucMinPs2.ScrollBarLargeChange = 100
        Me.ucMinPs2.ScrollBarMax = 10099
        Me.ucMinPs2.ScrollBarMin = 0
        Me.ucMinPs2.ScrollBarSmallChange = 10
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
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(18, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(207, 21)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = "Minimum Suction Pressure:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(18, 108)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(207, 21)
        Me.Label10.TabIndex = 68
        Me.Label10.Text = "Maximum Discharge Pressure:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(18, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(207, 21)
        Me.Label14.TabIndex = 66
        Me.Label14.Text = "Maximum Suction Pressure:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(18, 78)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(207, 21)
        Me.Label15.TabIndex = 67
        Me.Label15.Text = "Minimum Discharge Pressure:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(7, 30)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(782, 33)
        Me.Label47.TabIndex = 278
        Me.Label47.Text = "At current speed and load step, if suction and discharge pressures remain in one " & _
            "or both ranges, then the current operating point is considered safe even when di" & _
            "sconnected from eRCM Express." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ucMaxPd1)
        Me.GroupBox1.Controls.Add(Me.ucMinPd1)
        Me.GroupBox1.Controls.Add(Me.ucMaxPs1)
        Me.GroupBox1.Controls.Add(Me.ucMinPs1)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 68)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 133)
        Me.GroupBox1.TabIndex = 279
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
        Me.ucMaxPd1.DisplayValue = 0!
        Me.ucMaxPd1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMaxPd1.FormatNumber = "######0.0"
        Me.ucMaxPd1.HideRightSide = False
        Me.ucMaxPd1.HideSlider = True
        Me.ucMaxPd1.HideTooltipOnTextbox = False
        Me.ucMaxPd1.Location = New System.Drawing.Point(228, 108)
        Me.ucMaxPd1.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucMaxPd1.LockText = True
        Me.ucMaxPd1.LockUnits = False
        Me.ucMaxPd1.Margin = New System.Windows.Forms.Padding(0)
        Me.ucMaxPd1.Max = 99999.0!
        Me.ucMaxPd1.Min = -99999.0!
        Me.ucMaxPd1.MoleWeight = 16.94745!
        Me.ucMaxPd1.Name = "ucMaxPd1"
        Me.ucMaxPd1.Redraw = True
        Me.ucMaxPd1.ReturnUnit = "psiG"
        Me.ucMaxPd1.ReturnValue = 0!
        Me.ucMaxPd1.ScrollBarLargeChange = 100
        Me.ucMaxPd1.ScrollBarMax = 10099
        Me.ucMaxPd1.ScrollBarMin = 0
        Me.ucMaxPd1.ScrollBarSmallChange = 10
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
        Me.ucMinPd1.DisplayValue = 0!
        Me.ucMinPd1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMinPd1.FormatNumber = "######0.0"
        Me.ucMinPd1.HideRightSide = False
        Me.ucMinPd1.HideSlider = True
        Me.ucMinPd1.HideTooltipOnTextbox = False
        Me.ucMinPd1.Location = New System.Drawing.Point(228, 78)
        Me.ucMinPd1.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucMinPd1.LockText = True
        Me.ucMinPd1.LockUnits = False
        Me.ucMinPd1.Margin = New System.Windows.Forms.Padding(0)
        Me.ucMinPd1.Max = 99999.0!
        Me.ucMinPd1.Min = -99999.0!
        Me.ucMinPd1.MoleWeight = 16.94745!
        Me.ucMinPd1.Name = "ucMinPd1"
        Me.ucMinPd1.Redraw = True
        Me.ucMinPd1.ReturnUnit = "psiG"
        Me.ucMinPd1.ReturnValue = 0!
        Me.ucMinPd1.ScrollBarLargeChange = 100
        Me.ucMinPd1.ScrollBarMax = 10099
        Me.ucMinPd1.ScrollBarMin = 0
        Me.ucMinPd1.ScrollBarSmallChange = 10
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
        Me.ucMaxPs1.DisplayValue = 0!
        Me.ucMaxPs1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMaxPs1.FormatNumber = "######0.0"
        Me.ucMaxPs1.HideRightSide = False
        Me.ucMaxPs1.HideSlider = True
        Me.ucMaxPs1.HideTooltipOnTextbox = False
        Me.ucMaxPs1.Location = New System.Drawing.Point(228, 48)
        Me.ucMaxPs1.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucMaxPs1.LockText = True
        Me.ucMaxPs1.LockUnits = False
        Me.ucMaxPs1.Margin = New System.Windows.Forms.Padding(0)
        Me.ucMaxPs1.Max = 99999.0!
        Me.ucMaxPs1.Min = -99999.0!
        Me.ucMaxPs1.MoleWeight = 16.94745!
        Me.ucMaxPs1.Name = "ucMaxPs1"
        Me.ucMaxPs1.Redraw = True
        Me.ucMaxPs1.ReturnUnit = "psiG"
        Me.ucMaxPs1.ReturnValue = 0!
        Me.ucMaxPs1.ScrollBarLargeChange = 100
        Me.ucMaxPs1.ScrollBarMax = 10099
        Me.ucMaxPs1.ScrollBarMin = 0
        Me.ucMaxPs1.ScrollBarSmallChange = 10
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
        Me.ucMinPs1.DisplayValue = 0!
        Me.ucMinPs1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucMinPs1.FormatNumber = "######0.0"
        Me.ucMinPs1.HideRightSide = False
        Me.ucMinPs1.HideSlider = True
        Me.ucMinPs1.HideTooltipOnTextbox = False
        Me.ucMinPs1.Location = New System.Drawing.Point(228, 18)
        Me.ucMinPs1.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucMinPs1.LockText = True
        Me.ucMinPs1.LockUnits = False
        Me.ucMinPs1.Margin = New System.Windows.Forms.Padding(0)
        Me.ucMinPs1.Max = 99999.0!
        Me.ucMinPs1.Min = -99999.0!
        Me.ucMinPs1.MoleWeight = 16.94745!
        Me.ucMinPs1.Name = "ucMinPs1"
        Me.ucMinPs1.Redraw = True
        Me.ucMinPs1.ReturnUnit = "psiG"
        Me.ucMinPs1.ReturnValue = 0!
        Me.ucMinPs1.ScrollBarLargeChange = 100
        Me.ucMinPs1.ScrollBarMax = 10099
        Me.ucMinPs1.ScrollBarMin = 0
        Me.ucMinPs1.ScrollBarSmallChange = 10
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
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(18, 18)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(207, 21)
        Me.Label17.TabIndex = 65
        Me.Label17.Text = "Minimum Suction Pressure:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(18, 108)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(207, 21)
        Me.Label18.TabIndex = 68
        Me.Label18.Text = "Maximum Discharge Pressure:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(18, 48)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(207, 21)
        Me.Label19.TabIndex = 66
        Me.Label19.Text = "Maximum Suction Pressure:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(18, 78)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(207, 21)
        Me.Label20.TabIndex = 67
        Me.Label20.Text = "Minimum Discharge Pressure:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.DarkGray
        Me.TabPage4.Controls.Add(Me.cmdProcessLiveIntPress)
        Me.TabPage4.Controls.Add(Me.Label31)
        Me.TabPage4.Controls.Add(Me.lblLoadStep)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Controls.Add(Me.lblLivePressUsed)
        Me.TabPage4.Controls.Add(Me.Label26)
        Me.TabPage4.Controls.Add(Me.lblStgPd6)
        Me.TabPage4.Controls.Add(Me.ucStgPd6)
        Me.TabPage4.Controls.Add(Me.lblStgPd5)
        Me.TabPage4.Controls.Add(Me.ucStgPd5)
        Me.TabPage4.Controls.Add(Me.lblStgPd4)
        Me.TabPage4.Controls.Add(Me.ucStgPd4)
        Me.TabPage4.Controls.Add(Me.ucStgPd2)
        Me.TabPage4.Controls.Add(Me.lblStgPd3)
        Me.TabPage4.Controls.Add(Me.ucStgPd3)
        Me.TabPage4.Controls.Add(Me.lblStgPd2)
        Me.TabPage4.Controls.Add(Me.lblStgPd1)
        Me.TabPage4.Controls.Add(Me.ucStgPd1)
        Me.TabPage4.Controls.Add(Me.Label22)
        Me.TabPage4.Controls.Add(Me.StageSuctionPressure1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(795, 205)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Live Pressures"
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label31.Location = New System.Drawing.Point(97, 8)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(623, 16)
        Me.Label31.TabIndex = 296
        Me.Label31.Text = "Generally used to override interstage pressures for better performance and safety" & _
            " at current operating point."
        '
        'lblLoadStep
        '
        Me.lblLoadStep.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoadStep.ForeColor = System.Drawing.Color.Black
        Me.lblLoadStep.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLoadStep.Location = New System.Drawing.Point(540, 173)
        Me.lblLoadStep.Name = "lblLoadStep"
        Me.lblLoadStep.Size = New System.Drawing.Size(95, 16)
        Me.lblLoadStep.TabIndex = 295
        Me.lblLoadStep.Text = "-"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(343, 173)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(190, 16)
        Me.Label24.TabIndex = 294
        Me.Label24.Text = "Apparent Load Step:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLivePressUsed
        '
        Me.lblLivePressUsed.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLivePressUsed.ForeColor = System.Drawing.Color.Black
        Me.lblLivePressUsed.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLivePressUsed.Location = New System.Drawing.Point(540, 145)
        Me.lblLivePressUsed.Name = "lblLivePressUsed"
        Me.lblLivePressUsed.Size = New System.Drawing.Size(95, 16)
        Me.lblLivePressUsed.TabIndex = 293
        Me.lblLivePressUsed.Text = "-"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(343, 145)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(190, 16)
        Me.Label26.TabIndex = 292
        Me.Label26.Text = "Live Pressures being Used:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblStgPd6
        '
        Me.lblStgPd6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStgPd6.ForeColor = System.Drawing.Color.Black
        Me.lblStgPd6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStgPd6.Location = New System.Drawing.Point(343, 79)
        Me.lblStgPd6.Name = "lblStgPd6"
        Me.lblStgPd6.Size = New System.Drawing.Size(190, 16)
        Me.lblStgPd6.TabIndex = 291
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
        Me.ucStgPd6.DisplayValue = 0!
        Me.ucStgPd6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucStgPd6.FormatNumber = "######0.000"
        Me.ucStgPd6.HideRightSide = False
        Me.ucStgPd6.HideSlider = True
        Me.ucStgPd6.HideTooltipOnTextbox = False
        Me.ucStgPd6.Location = New System.Drawing.Point(540, 77)
        Me.ucStgPd6.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucStgPd6.LockText = False
        Me.ucStgPd6.LockUnits = False
        Me.ucStgPd6.Margin = New System.Windows.Forms.Padding(0)
        Me.ucStgPd6.Max = 99999.0!
        Me.ucStgPd6.Min = -99999.0!
        Me.ucStgPd6.MoleWeight = 16.94745!
        Me.ucStgPd6.Name = "ucStgPd6"
        Me.ucStgPd6.Redraw = True
        Me.ucStgPd6.ReturnUnit = "psiG"
        Me.ucStgPd6.ReturnValue = 0!
        Me.ucStgPd6.ScrollBarLargeChange = 100
        Me.ucStgPd6.ScrollBarMax = 10099
        Me.ucStgPd6.ScrollBarMin = 0
        Me.ucStgPd6.ScrollBarSmallChange = 10
        Me.ucStgPd6.ShowOnlyUnits = False
        Me.ucStgPd6.Size = New System.Drawing.Size(152, 22)
        Me.ucStgPd6.SpecificGravity = 0.585!
        Me.ucStgPd6.SuppressMsgs = True
        Me.ucStgPd6.TabIndex = 288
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
        Me.lblStgPd5.Location = New System.Drawing.Point(343, 45)
        Me.lblStgPd5.Name = "lblStgPd5"
        Me.lblStgPd5.Size = New System.Drawing.Size(190, 16)
        Me.lblStgPd5.TabIndex = 290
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
        Me.ucStgPd5.DisplayValue = 0!
        Me.ucStgPd5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucStgPd5.FormatNumber = "######0.000"
        Me.ucStgPd5.HideRightSide = False
        Me.ucStgPd5.HideSlider = True
        Me.ucStgPd5.HideTooltipOnTextbox = False
        Me.ucStgPd5.Location = New System.Drawing.Point(540, 44)
        Me.ucStgPd5.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucStgPd5.LockText = False
        Me.ucStgPd5.LockUnits = False
        Me.ucStgPd5.Margin = New System.Windows.Forms.Padding(0)
        Me.ucStgPd5.Max = 99999.0!
        Me.ucStgPd5.Min = -99999.0!
        Me.ucStgPd5.MoleWeight = 16.94745!
        Me.ucStgPd5.Name = "ucStgPd5"
        Me.ucStgPd5.Redraw = True
        Me.ucStgPd5.ReturnUnit = "psiG"
        Me.ucStgPd5.ReturnValue = 0!
        Me.ucStgPd5.ScrollBarLargeChange = 100
        Me.ucStgPd5.ScrollBarMax = 10099
        Me.ucStgPd5.ScrollBarMin = 0
        Me.ucStgPd5.ScrollBarSmallChange = 10
        Me.ucStgPd5.ShowOnlyUnits = False
        Me.ucStgPd5.Size = New System.Drawing.Size(152, 22)
        Me.ucStgPd5.SpecificGravity = 0.585!
        Me.ucStgPd5.SuppressMsgs = True
        Me.ucStgPd5.TabIndex = 287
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
        Me.lblStgPd4.Location = New System.Drawing.Point(9, 171)
        Me.lblStgPd4.Name = "lblStgPd4"
        Me.lblStgPd4.Size = New System.Drawing.Size(190, 16)
        Me.lblStgPd4.TabIndex = 289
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
        Me.ucStgPd4.DisplayValue = 0!
        Me.ucStgPd4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucStgPd4.FormatNumber = "######0.000"
        Me.ucStgPd4.HideRightSide = False
        Me.ucStgPd4.HideSlider = True
        Me.ucStgPd4.HideTooltipOnTextbox = False
        Me.ucStgPd4.Location = New System.Drawing.Point(206, 170)
        Me.ucStgPd4.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucStgPd4.LockText = False
        Me.ucStgPd4.LockUnits = False
        Me.ucStgPd4.Margin = New System.Windows.Forms.Padding(0)
        Me.ucStgPd4.Max = 99999.0!
        Me.ucStgPd4.Min = -99999.0!
        Me.ucStgPd4.MoleWeight = 16.94745!
        Me.ucStgPd4.Name = "ucStgPd4"
        Me.ucStgPd4.Redraw = True
        Me.ucStgPd4.ReturnUnit = "psiG"
        Me.ucStgPd4.ReturnValue = 0!
        Me.ucStgPd4.ScrollBarLargeChange = 100
        Me.ucStgPd4.ScrollBarMax = 10099
        Me.ucStgPd4.ScrollBarMin = 0
        Me.ucStgPd4.ScrollBarSmallChange = 10
        Me.ucStgPd4.ShowOnlyUnits = False
        Me.ucStgPd4.Size = New System.Drawing.Size(152, 22)
        Me.ucStgPd4.SpecificGravity = 0.585!
        Me.ucStgPd4.SuppressMsgs = True
        Me.ucStgPd4.TabIndex = 286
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
        Me.ucStgPd2.DisplayValue = 0!
        Me.ucStgPd2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucStgPd2.FormatNumber = "######0.000"
        Me.ucStgPd2.HideRightSide = False
        Me.ucStgPd2.HideSlider = True
        Me.ucStgPd2.HideTooltipOnTextbox = False
        Me.ucStgPd2.Location = New System.Drawing.Point(206, 105)
        Me.ucStgPd2.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucStgPd2.LockText = False
        Me.ucStgPd2.LockUnits = False
        Me.ucStgPd2.Margin = New System.Windows.Forms.Padding(0)
        Me.ucStgPd2.Max = 99999.0!
        Me.ucStgPd2.Min = -99999.0!
        Me.ucStgPd2.MoleWeight = 16.94745!
        Me.ucStgPd2.Name = "ucStgPd2"
        Me.ucStgPd2.Redraw = True
        Me.ucStgPd2.ReturnUnit = "psiG"
        Me.ucStgPd2.ReturnValue = 0!
        Me.ucStgPd2.ScrollBarLargeChange = 100
        Me.ucStgPd2.ScrollBarMax = 10099
        Me.ucStgPd2.ScrollBarMin = 0
        Me.ucStgPd2.ScrollBarSmallChange = 10
        Me.ucStgPd2.ShowOnlyUnits = False
        Me.ucStgPd2.Size = New System.Drawing.Size(152, 22)
        Me.ucStgPd2.SpecificGravity = 0.585!
        Me.ucStgPd2.SuppressMsgs = True
        Me.ucStgPd2.TabIndex = 280
        Me.ucStgPd2.TextBackColor = System.Drawing.Color.White
        Me.ucStgPd2.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucStgPd2.TextBoxWidth = 76
        Me.ucStgPd2.TextForeColor = System.Drawing.Color.Black
        Me.ucStgPd2.TurnsPerInch = 8.0!
        Me.ucStgPd2.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucStgPd2.UnitsForeColor = System.Drawing.Color.Black
        '
        'lblStgPd3
        '
        Me.lblStgPd3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStgPd3.ForeColor = System.Drawing.Color.Black
        Me.lblStgPd3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStgPd3.Location = New System.Drawing.Point(9, 139)
        Me.lblStgPd3.Name = "lblStgPd3"
        Me.lblStgPd3.Size = New System.Drawing.Size(190, 16)
        Me.lblStgPd3.TabIndex = 285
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
        Me.ucStgPd3.DisplayValue = 0!
        Me.ucStgPd3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucStgPd3.FormatNumber = "######0.000"
        Me.ucStgPd3.HideRightSide = False
        Me.ucStgPd3.HideSlider = True
        Me.ucStgPd3.HideTooltipOnTextbox = False
        Me.ucStgPd3.Location = New System.Drawing.Point(206, 138)
        Me.ucStgPd3.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucStgPd3.LockText = False
        Me.ucStgPd3.LockUnits = False
        Me.ucStgPd3.Margin = New System.Windows.Forms.Padding(0)
        Me.ucStgPd3.Max = 99999.0!
        Me.ucStgPd3.Min = -99999.0!
        Me.ucStgPd3.MoleWeight = 16.94745!
        Me.ucStgPd3.Name = "ucStgPd3"
        Me.ucStgPd3.Redraw = True
        Me.ucStgPd3.ReturnUnit = "psiG"
        Me.ucStgPd3.ReturnValue = 0!
        Me.ucStgPd3.ScrollBarLargeChange = 100
        Me.ucStgPd3.ScrollBarMax = 10099
        Me.ucStgPd3.ScrollBarMin = 0
        Me.ucStgPd3.ScrollBarSmallChange = 10
        Me.ucStgPd3.ShowOnlyUnits = False
        Me.ucStgPd3.Size = New System.Drawing.Size(152, 22)
        Me.ucStgPd3.SpecificGravity = 0.585!
        Me.ucStgPd3.SuppressMsgs = True
        Me.ucStgPd3.TabIndex = 281
        Me.ucStgPd3.TextBackColor = System.Drawing.Color.White
        Me.ucStgPd3.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucStgPd3.TextBoxWidth = 76
        Me.ucStgPd3.TextForeColor = System.Drawing.Color.Black
        Me.ucStgPd3.TurnsPerInch = 8.0!
        Me.ucStgPd3.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucStgPd3.UnitsForeColor = System.Drawing.Color.Black
        '
        'lblStgPd2
        '
        Me.lblStgPd2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStgPd2.ForeColor = System.Drawing.Color.Black
        Me.lblStgPd2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStgPd2.Location = New System.Drawing.Point(9, 106)
        Me.lblStgPd2.Name = "lblStgPd2"
        Me.lblStgPd2.Size = New System.Drawing.Size(190, 16)
        Me.lblStgPd2.TabIndex = 284
        Me.lblStgPd2.Text = "Stage-2 Discharge Pressure:"
        Me.lblStgPd2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblStgPd1
        '
        Me.lblStgPd1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStgPd1.ForeColor = System.Drawing.Color.Black
        Me.lblStgPd1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStgPd1.Location = New System.Drawing.Point(9, 75)
        Me.lblStgPd1.Name = "lblStgPd1"
        Me.lblStgPd1.Size = New System.Drawing.Size(190, 16)
        Me.lblStgPd1.TabIndex = 283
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
        Me.ucStgPd1.DisplayValue = 0!
        Me.ucStgPd1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucStgPd1.FormatNumber = "######0.000"
        Me.ucStgPd1.HideRightSide = False
        Me.ucStgPd1.HideSlider = True
        Me.ucStgPd1.HideTooltipOnTextbox = False
        Me.ucStgPd1.Location = New System.Drawing.Point(206, 73)
        Me.ucStgPd1.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.ucStgPd1.LockText = False
        Me.ucStgPd1.LockUnits = False
        Me.ucStgPd1.Margin = New System.Windows.Forms.Padding(0)
        Me.ucStgPd1.Max = 99999.0!
        Me.ucStgPd1.Min = -99999.0!
        Me.ucStgPd1.MoleWeight = 16.94745!
        Me.ucStgPd1.Name = "ucStgPd1"
        Me.ucStgPd1.Redraw = True
        Me.ucStgPd1.ReturnUnit = "psiG"
        Me.ucStgPd1.ReturnValue = 0!
        Me.ucStgPd1.ScrollBarLargeChange = 100
        Me.ucStgPd1.ScrollBarMax = 10099
        Me.ucStgPd1.ScrollBarMin = 0
        Me.ucStgPd1.ScrollBarSmallChange = 10
        Me.ucStgPd1.ShowOnlyUnits = False
        Me.ucStgPd1.Size = New System.Drawing.Size(152, 22)
        Me.ucStgPd1.SpecificGravity = 0.585!
        Me.ucStgPd1.SuppressMsgs = True
        Me.ucStgPd1.TabIndex = 279
        Me.ucStgPd1.TextBackColor = System.Drawing.Color.White
        Me.ucStgPd1.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucStgPd1.TextBoxWidth = 76
        Me.ucStgPd1.TextForeColor = System.Drawing.Color.Black
        Me.ucStgPd1.TurnsPerInch = 8.0!
        Me.ucStgPd1.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucStgPd1.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(9, 44)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(190, 16)
        Me.Label22.TabIndex = 282
        Me.Label22.Text = "Stage-1 Suction Pressure:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'StageSuctionPressure1
        '
        Me.StageSuctionPressure1.ActualText = "0.000"
        Me.StageSuctionPressure1.AtmPressure = 14.696!
        Me.StageSuctionPressure1.AutoAdjustMinMax = False
        Me.StageSuctionPressure1.BackColor = System.Drawing.Color.Transparent
        Me.StageSuctionPressure1.BasePressurePSIA = 14.696!
        Me.StageSuctionPressure1.BaseTemperatureR = 519.67!
        Me.StageSuctionPressure1.BaseZ = 0.9971!
        Me.StageSuctionPressure1.ControlFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StageSuctionPressure1.Density_g_cm3 = 1.0!
        Me.StageSuctionPressure1.DisplayUnit = "psiG"
        Me.StageSuctionPressure1.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePressure
        Me.StageSuctionPressure1.DisplayValue = 0!
        Me.StageSuctionPressure1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StageSuctionPressure1.FormatNumber = "######0.000"
        Me.StageSuctionPressure1.HideRightSide = False
        Me.StageSuctionPressure1.HideSlider = True
        Me.StageSuctionPressure1.HideTooltipOnTextbox = False
        Me.StageSuctionPressure1.Location = New System.Drawing.Point(206, 43)
        Me.StageSuctionPressure1.LockedUnitBackColor = System.Drawing.Color.Empty
        Me.StageSuctionPressure1.LockText = True
        Me.StageSuctionPressure1.LockUnits = False
        Me.StageSuctionPressure1.Margin = New System.Windows.Forms.Padding(0)
        Me.StageSuctionPressure1.Max = 99999.0!
        Me.StageSuctionPressure1.Min = -99999.0!
        Me.StageSuctionPressure1.MoleWeight = 16.94745!
        Me.StageSuctionPressure1.Name = "ucStgPs1"
        Me.StageSuctionPressure1.Redraw = True
        Me.StageSuctionPressure1.ReturnUnit = "psiG"
        Me.StageSuctionPressure1.ReturnValue = 0!
        Me.StageSuctionPressure1.ScrollBarLargeChange = 100
        Me.StageSuctionPressure1.ScrollBarMax = 10099
        Me.StageSuctionPressure1.ScrollBarMin = 0
        Me.StageSuctionPressure1.ScrollBarSmallChange = 10
        Me.StageSuctionPressure1.ShowOnlyUnits = False
        Me.StageSuctionPressure1.Size = New System.Drawing.Size(152, 22)
        Me.StageSuctionPressure1.SpecificGravity = 0.585!
        Me.StageSuctionPressure1.SuppressMsgs = True
        Me.StageSuctionPressure1.TabIndex = 278
        Me.StageSuctionPressure1.TextBackColor = System.Drawing.Color.Silver
        Me.StageSuctionPressure1.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StageSuctionPressure1.TextBoxWidth = 76
        Me.StageSuctionPressure1.TextForeColor = System.Drawing.Color.Black
        Me.StageSuctionPressure1.TurnsPerInch = 8.0!
        Me.StageSuctionPressure1.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.StageSuctionPressure1.UnitsForeColor = System.Drawing.Color.Black
        '
        'chkUseViewerUnits
        '
        Me.chkUseViewerUnits.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkUseViewerUnits.Checked = True
        Me.chkUseViewerUnits.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseViewerUnits.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseViewerUnits.Location = New System.Drawing.Point(328, 6)
        Me.chkUseViewerUnits.Name = "chkUseViewerUnits"
        Me.chkUseViewerUnits.Size = New System.Drawing.Size(213, 21)
        Me.chkUseViewerUnits.TabIndex = 286
        Me.chkUseViewerUnits.Text = "Show eRCM Viewer Units of Measure"
        Me.chkUseViewerUnits.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip1.SetToolTip(Me.chkUseViewerUnits, "When checked, items will use current eRCM Viewer units of measure." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "When unchecked, items will use Imperial units as you would see them" & _
                " in eRCM Express outputs.")
        Me.chkUseViewerUnits.UseVisualStyleBackColor = True
        '
        'LoadStepForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(842, 475)
        Me.Controls.Add(Me.chkUseViewerUnits)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmNextLSSequence"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "eRCM Express Mode and Load Step Matrix Data "
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
