<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class PrintPreviewOptionsForm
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label01 = New System.Windows.Forms.Label
        Me.txtUserTitle = New System.Windows.Forms.TextBox
        Me.cmdOk = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.txtUserMsg = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdLoad = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbThickness = New System.Windows.Forms.ComboBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.lblYUnits3 = New System.Windows.Forms.Label
        Me.lblYUnits2 = New System.Windows.Forms.Label
        Me.lblYUnits1 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmdSuggestScale = New System.Windows.Forms.Button
        Me.lblY5 = New System.Windows.Forms.Label
        Me.lblY4 = New System.Windows.Forms.Label
        Me.lblY3 = New System.Windows.Forms.Label
        Me.lblY2 = New System.Windows.Forms.Label
        Me.lblY1 = New System.Windows.Forms.Label
        Me.lblY0 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.cmbLSLblFont = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtUserMaxVal = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtUserYMin = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtUserYMax = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtHighlightLS = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkShowLSLbls = New System.Windows.Forms.CheckBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lblPressUnits = New System.Windows.Forms.Label
        Me.Grid1 = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.chkDrawTriangle = New System.Windows.Forms.CheckBox
        Me.chkUseRatedLoad = New System.Windows.Forms.CheckBox
        Me.cmdPrintIDTAble = New System.Windows.Forms.Button
        Me.chkUseShortIDs = New System.Windows.Forms.CheckBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmdFlowCurvesColor = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmbFlowInc = New System.Windows.Forms.ComboBox
        Me.chkShowFlowCurves = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label01
        '
        Me.Label01.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label01.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label01.Location = New System.Drawing.Point(6, 9)
        Me.Label01.Name = "Label01"
        Me.Label01.Size = New System.Drawing.Size(99, 0)
        Me.Label01.TabIndex = 33
        Me.Label01.Text = "Main Title Text:"
        '
        'txtUserTitle
        '
        Me.txtUserTitle.Location = New System.Drawing.Point(5, 28)
        Me.txtUserTitle.MaxLength = 37
        Me.txtUserTitle.Name = "txtUserTitle"
        Me.txtUserTitle.Size = New System.Drawing.Size(396, 20)
        Me.txtUserTitle.TabIndex = 34
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdOk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdOk.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdOk.Location = New System.Drawing.Point(423, 5)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(76, 49)
        Me.cmdOk.TabIndex = 35
        Me.cmdOk.Text = "Ok"
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCancel.Location = New System.Drawing.Point(505, 5)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(76, 49)
        Me.cmdCancel.TabIndex = 36
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'txtUserMsg
        '
        Me.txtUserMsg.Location = New System.Drawing.Point(5, 75)
        Me.txtUserMsg.MaxLength = 53
        Me.txtUserMsg.Name = "txtUserMsg"
        Me.txtUserMsg.Size = New System.Drawing.Size(396, 20)
        Me.txtUserMsg.TabIndex = 38
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(6, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(170, 0)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Extra Message Text:"
        '
        'cmdLoad
        '
        Me.cmdLoad.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdLoad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdLoad.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdLoad.Location = New System.Drawing.Point(423, 60)
        Me.cmdLoad.Name = "cmdLoad"
        Me.cmdLoad.Size = New System.Drawing.Size(76, 49)
        Me.cmdLoad.TabIndex = 39
        Me.cmdLoad.Text = "Load Settings"
        Me.cmdLoad.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdSave.Location = New System.Drawing.Point(505, 60)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(76, 49)
        Me.cmdSave.TabIndex = 40
        Me.cmdSave.Text = "Save Settings"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(6, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 0)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Curve/Line Thickness:"
        '
        'cmbThickness
        '
        Me.cmbThickness.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbThickness.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbThickness.FormattingEnabled = True
        Me.cmbThickness.Items.AddRange(New Object() {"Normal", "Thick", "Very Thick", "Thin"})
        Me.cmbThickness.Location = New System.Drawing.Point(139, 108)
        Me.cmbThickness.Name = "cmbThickness"
        Me.cmbThickness.Size = New System.Drawing.Size(121, 21)
        Me.cmbThickness.TabIndex = 42
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(5, 142)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(581, 322)
        Me.TabControl1.TabIndex = 43
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Gainsboro
        Me.TabPage1.Controls.Add(Me.lblYUnits3)
        Me.TabPage1.Controls.Add(Me.lblYUnits2)
        Me.TabPage1.Controls.Add(Me.lblYUnits1)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.cmdSuggestScale)
        Me.TabPage1.Controls.Add(Me.lblY5)
        Me.TabPage1.Controls.Add(Me.lblY4)
        Me.TabPage1.Controls.Add(Me.lblY3)
        Me.TabPage1.Controls.Add(Me.lblY2)
        Me.TabPage1.Controls.Add(Me.lblY1)
        Me.TabPage1.Controls.Add(Me.lblY0)
        Me.TabPage1.Controls.Add(Me.Label35)
        Me.TabPage1.Controls.Add(Me.cmbLSLblFont)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.txtUserMaxVal)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.txtUserYMin)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.txtUserYMax)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txtHighlightLS)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.chkShowLSLbls)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(573, 296)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General Curves"
        '
        'lblYUnits3
        '
        Me.lblYUnits3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblYUnits3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblYUnits3.Location = New System.Drawing.Point(276, 191)
        Me.lblYUnits3.Name = "lblYUnits3"
        Me.lblYUnits3.Size = New System.Drawing.Size(58, 16)
        Me.lblYUnits3.TabIndex = 63
        Me.lblYUnits3.Text = "--"
        '
        'lblYUnits2
        '
        Me.lblYUnits2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblYUnits2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblYUnits2.Location = New System.Drawing.Point(276, 164)
        Me.lblYUnits2.Name = "lblYUnits2"
        Me.lblYUnits2.Size = New System.Drawing.Size(58, 16)
        Me.lblYUnits2.TabIndex = 62
        Me.lblYUnits2.Text = "--"
        '
        'lblYUnits1
        '
        Me.lblYUnits1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblYUnits1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblYUnits1.Location = New System.Drawing.Point(276, 139)
        Me.lblYUnits1.Name = "lblYUnits1"
        Me.lblYUnits1.Size = New System.Drawing.Size(58, 16)
        Me.lblYUnits1.TabIndex = 61
        Me.lblYUnits1.Text = "--"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(358, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(114, 16)
        Me.Label14.TabIndex = 60
        Me.Label14.Text = "Y-Axis Scale Sample:"
        '
        'cmdSuggestScale
        '
        Me.cmdSuggestScale.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdSuggestScale.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdSuggestScale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdSuggestScale.Location = New System.Drawing.Point(491, 15)
        Me.cmdSuggestScale.Name = "cmdSuggestScale"
        Me.cmdSuggestScale.Size = New System.Drawing.Size(76, 49)
        Me.cmdSuggestScale.TabIndex = 59
        Me.cmdSuggestScale.Text = "Suggest Scale"
        Me.cmdSuggestScale.UseVisualStyleBackColor = False
        '
        'lblY5
        '
        Me.lblY5.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblY5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblY5.Location = New System.Drawing.Point(363, 225)
        Me.lblY5.Name = "lblY5"
        Me.lblY5.Size = New System.Drawing.Size(58, 16)
        Me.lblY5.TabIndex = 58
        Me.lblY5.Text = "--"
        '
        'lblY4
        '
        Me.lblY4.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblY4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblY4.Location = New System.Drawing.Point(363, 194)
        Me.lblY4.Name = "lblY4"
        Me.lblY4.Size = New System.Drawing.Size(58, 16)
        Me.lblY4.TabIndex = 57
        Me.lblY4.Text = "--"
        '
        'lblY3
        '
        Me.lblY3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblY3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblY3.Location = New System.Drawing.Point(363, 163)
        Me.lblY3.Name = "lblY3"
        Me.lblY3.Size = New System.Drawing.Size(58, 16)
        Me.lblY3.TabIndex = 56
        Me.lblY3.Text = "--"
        '
        'lblY2
        '
        Me.lblY2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblY2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblY2.Location = New System.Drawing.Point(363, 132)
        Me.lblY2.Name = "lblY2"
        Me.lblY2.Size = New System.Drawing.Size(58, 16)
        Me.lblY2.TabIndex = 55
        Me.lblY2.Text = "--"
        '
        'lblY1
        '
        Me.lblY1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblY1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblY1.Location = New System.Drawing.Point(363, 101)
        Me.lblY1.Name = "lblY1"
        Me.lblY1.Size = New System.Drawing.Size(58, 16)
        Me.lblY1.TabIndex = 54
        Me.lblY1.Text = "--"
        '
        'lblY0
        '
        Me.lblY0.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblY0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblY0.Location = New System.Drawing.Point(363, 70)
        Me.lblY0.Name = "lblY0"
        Me.lblY0.Size = New System.Drawing.Size(58, 16)
        Me.lblY0.TabIndex = 52
        Me.lblY0.Text = "--"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Black
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(358, 70)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(2, 171)
        Me.Label35.TabIndex = 53
        '
        'cmbLSLblFont
        '
        Me.cmbLSLblFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLSLblFont.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLSLblFont.FormattingEnabled = True
        Me.cmbLSLblFont.Items.AddRange(New Object() {"6", "8", "10", "12"})
        Me.cmbLSLblFont.Location = New System.Drawing.Point(199, 79)
        Me.cmbLSLblFont.Name = "cmbLSLblFont"
        Me.cmbLSLblFont.Size = New System.Drawing.Size(76, 21)
        Me.cmbLSLblFont.TabIndex = 51
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(37, 82)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(161, 16)
        Me.Label10.TabIndex = 50
        Me.Label10.Text = "Load Step Label Font Size:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtUserMaxVal
        '
        Me.txtUserMaxVal.Location = New System.Drawing.Point(199, 188)
        Me.txtUserMaxVal.Name = "txtUserMaxVal"
        Me.txtUserMaxVal.Size = New System.Drawing.Size(76, 21)
        Me.txtUserMaxVal.TabIndex = 45
        Me.ToolTip1.SetToolTip(Me.txtUserMaxVal, "Enter highest Load/Flow to plot. Leave blank for no limit.")
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(13, 190)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(185, 16)
        Me.Label7.TabIndex = 44
        Me.Label7.Text = "Maximum Value to Plot:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.Label7, "Enter highest Load/Flow to plot.")
        '
        'txtUserYMin
        '
        Me.txtUserYMin.Location = New System.Drawing.Point(199, 161)
        Me.txtUserYMin.Name = "txtUserYMin"
        Me.txtUserYMin.Size = New System.Drawing.Size(76, 21)
        Me.txtUserYMin.TabIndex = 43
        Me.ToolTip1.SetToolTip(Me.txtUserYMin, "May be used to force scale of graph to user desired scale. Leave blank for no lim" & _
                "its.")
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(13, 163)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(185, 16)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Minimum Y-Axis Value:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.Label6, "May be used to force scale of graph to user desired scale. Leave blank for no lim" & _
                "its.")
        '
        'txtUserYMax
        '
        Me.txtUserYMax.Location = New System.Drawing.Point(199, 134)
        Me.txtUserYMax.Name = "txtUserYMax"
        Me.txtUserYMax.Size = New System.Drawing.Size(76, 21)
        Me.txtUserYMax.TabIndex = 41
        Me.ToolTip1.SetToolTip(Me.txtUserYMax, "May be used to force scale of graph to user desired scale. Leave blank for no lim" & _
                "its.")
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(13, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(185, 16)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Maximum Y-Axis Value:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.Label5, "May be used to force scale of graph to user desired scale. Leave blank for no lim" & _
                "its.")
        '
        'txtHighlightLS
        '
        Me.txtHighlightLS.Location = New System.Drawing.Point(199, 107)
        Me.txtHighlightLS.Name = "txtHighlightLS"
        Me.txtHighlightLS.Size = New System.Drawing.Size(76, 21)
        Me.txtHighlightLS.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.txtHighlightLS, "Enter Load Step number of curve to highlight.")
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(3, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(195, 16)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Show Load Step numbers on curves:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(13, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(185, 16)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "Highlight Particular Curve:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.Label3, "Enter Load Step number of curve to highlight")
        '
        'chkShowLSLbls
        '
        Me.chkShowLSLbls.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkShowLSLbls.Checked = True
        Me.chkShowLSLbls.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowLSLbls.Location = New System.Drawing.Point(199, 56)
        Me.chkShowLSLbls.Name = "chkShowLSLbls"
        Me.chkShowLSLbls.Size = New System.Drawing.Size(23, 17)
        Me.chkShowLSLbls.TabIndex = 0
        Me.chkShowLSLbls.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkShowLSLbls.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Gainsboro
        Me.TabPage2.Controls.Add(Me.lblPressUnits)
        Me.TabPage2.Controls.Add(Me.Grid1)
        Me.TabPage2.Controls.Add(Me.chkDrawTriangle)
        Me.TabPage2.Controls.Add(Me.chkUseRatedLoad)
        Me.TabPage2.Controls.Add(Me.cmdPrintIDTAble)
        Me.TabPage2.Controls.Add(Me.chkUseShortIDs)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.cmdFlowCurvesColor)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.cmbFlowInc)
        Me.TabPage2.Controls.Add(Me.chkShowFlowCurves)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(573, 296)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Thumbnail Curves"
        '
        'lblPressUnits
        '
        Me.lblPressUnits.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblPressUnits.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPressUnits.Location = New System.Drawing.Point(504, 17)
        Me.lblPressUnits.Name = "lblPressUnits"
        Me.lblPressUnits.Size = New System.Drawing.Size(58, 16)
        Me.lblPressUnits.TabIndex = 64
        Me.lblPressUnits.Text = "--"
        Me.lblPressUnits.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Grid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid1.DefaultCellStyle = DataGridViewCellStyle2
        Me.Grid1.EnableHeadersVisualStyles = False
        Me.Grid1.Location = New System.Drawing.Point(322, 38)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.ShowCellToolTips = False
        Me.Grid1.Size = New System.Drawing.Size(241, 248)
        Me.Grid1.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.Grid1, "When activated, the Enclosing Polygon feature will draw a polygon from vertex to " & _
                "vertex in the order shown: Point #1 to end.")
        '
        'Column1
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Silver
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column1.HeaderText = "Point #"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column2
        '
        Me.Column2.HeaderText = "Suction"
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column3
        '
        Me.Column3.HeaderText = "Discharge"
        Me.Column3.Name = "Column3"
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'chkDrawTriangle
        '
        Me.chkDrawTriangle.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkDrawTriangle.Location = New System.Drawing.Point(322, 15)
        Me.chkDrawTriangle.Name = "chkDrawTriangle"
        Me.chkDrawTriangle.Size = New System.Drawing.Size(149, 17)
        Me.chkDrawTriangle.TabIndex = 62
        Me.chkDrawTriangle.Text = "Draw Enclosing Polygon:"
        Me.chkDrawTriangle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip1.SetToolTip(Me.chkDrawTriangle, "When activated, the Enclosing Polygon feature will draw a polygon from vertex to " & _
                "vertex in the order shown: Point #1 to end.")
        Me.chkDrawTriangle.UseVisualStyleBackColor = True
        '
        'chkUseRatedLoad
        '
        Me.chkUseRatedLoad.Location = New System.Drawing.Point(6, 184)
        Me.chkUseRatedLoad.Name = "chkUseRatedLoad"
        Me.chkUseRatedLoad.Size = New System.Drawing.Size(261, 34)
        Me.chkUseRatedLoad.TabIndex = 61
        Me.chkUseRatedLoad.Text = "Base percent changes of curves on Rated Load instead of Maximum Allowed Load (def" & _
            "ault)."
        Me.chkUseRatedLoad.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkUseRatedLoad.UseVisualStyleBackColor = True
        '
        'cmdPrintIDTAble
        '
        Me.cmdPrintIDTAble.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdPrintIDTAble.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdPrintIDTAble.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdPrintIDTAble.Location = New System.Drawing.Point(30, 134)
        Me.cmdPrintIDTAble.Name = "cmdPrintIDTAble"
        Me.cmdPrintIDTAble.Size = New System.Drawing.Size(152, 31)
        Me.cmdPrintIDTAble.TabIndex = 60
        Me.cmdPrintIDTAble.Text = "Print ID Table to PDF"
        Me.cmdPrintIDTAble.UseVisualStyleBackColor = False
        '
        'chkUseShortIDs
        '
        Me.chkUseShortIDs.Location = New System.Drawing.Point(6, 101)
        Me.chkUseShortIDs.Name = "chkUseShortIDs"
        Me.chkUseShortIDs.Size = New System.Drawing.Size(245, 33)
        Me.chkUseShortIDs.TabIndex = 53
        Me.chkUseShortIDs.Text = "Use short identifiers such as A, B, C, ..., Z for each Load Curve to identify it."
        Me.chkUseShortIDs.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkUseShortIDs.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(90, 62)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(195, 16)
        Me.Label16.TabIndex = 52
        Me.Label16.Text = "Set color for Flow Curves (avoid red)"
        '
        'cmdFlowCurvesColor
        '
        Me.cmdFlowCurvesColor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdFlowCurvesColor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdFlowCurvesColor.Location = New System.Drawing.Point(40, 51)
        Me.cmdFlowCurvesColor.Name = "cmdFlowCurvesColor"
        Me.cmdFlowCurvesColor.Size = New System.Drawing.Size(43, 35)
        Me.cmdFlowCurvesColor.TabIndex = 51
        Me.cmdFlowCurvesColor.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(242, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(25, 16)
        Me.Label15.TabIndex = 50
        Me.Label15.Text = "%"
        '
        'cmbFlowInc
        '
        Me.cmbFlowInc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFlowInc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFlowInc.FormattingEnabled = True
        Me.cmbFlowInc.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "15", "20", "25"})
        Me.cmbFlowInc.Location = New System.Drawing.Point(180, 15)
        Me.cmbFlowInc.Name = "cmbFlowInc"
        Me.cmbFlowInc.Size = New System.Drawing.Size(58, 21)
        Me.cmbFlowInc.TabIndex = 43
        Me.ToolTip1.SetToolTip(Me.cmbFlowInc, " eRCM default is 10% ")
        '
        'chkShowFlowCurves
        '
        Me.chkShowFlowCurves.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkShowFlowCurves.Location = New System.Drawing.Point(6, 17)
        Me.chkShowFlowCurves.Name = "chkShowFlowCurves"
        Me.chkShowFlowCurves.Size = New System.Drawing.Size(176, 17)
        Me.chkShowFlowCurves.TabIndex = 1
        Me.chkShowFlowCurves.Text = "Show Flow Curves in steps of:"
        Me.chkShowFlowCurves.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkShowFlowCurves.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(6, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(185, 16)
        Me.Label11.TabIndex = 47
        Me.Label11.Text = "Main Title Text:"
        Me.ToolTip1.SetToolTip(Me.Label11, "May be used to force scale of graph to user desired scale.")
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(6, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(185, 16)
        Me.Label12.TabIndex = 48
        Me.Label12.Text = "Extra Message Text:"
        Me.ToolTip1.SetToolTip(Me.Label12, "May be used to force scale of graph to user desired scale.")
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(6, 109)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(128, 16)
        Me.Label13.TabIndex = 49
        Me.Label13.Text = "Curve/Line Thickness:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.Label13, "May be used to force scale of graph to user desired scale.")
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Print Preview Settings (*.pps) |*.pps"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Print Preview Settings (*.pps) |*.pps"
        '
        'frmPrintPreviewOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(590, 466)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmbThickness)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdLoad)
        Me.Controls.Add(Me.txtUserMsg)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.txtUserTitle)
        Me.Controls.Add(Me.Label01)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintPreviewOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Print Preview Options"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label01 As System.Windows.Forms.Label
    Friend WithEvents txtUserTitle As System.Windows.Forms.TextBox
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents txtUserMsg As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdLoad As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbThickness As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents chkShowLSLbls As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtHighlightLS As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtUserMaxVal As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtUserYMin As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtUserYMax As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbLSLblFont As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblY5 As System.Windows.Forms.Label
    Friend WithEvents lblY4 As System.Windows.Forms.Label
    Friend WithEvents lblY3 As System.Windows.Forms.Label
    Friend WithEvents lblY2 As System.Windows.Forms.Label
    Friend WithEvents lblY1 As System.Windows.Forms.Label
    Friend WithEvents lblY0 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents cmdSuggestScale As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chkShowFlowCurves As System.Windows.Forms.CheckBox
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents chkDrawTriangle As System.Windows.Forms.CheckBox
    Friend WithEvents chkUseRatedLoad As System.Windows.Forms.CheckBox
    Friend WithEvents cmdPrintIDTAble As System.Windows.Forms.Button
    Friend WithEvents chkUseShortIDs As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmdFlowCurvesColor As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbFlowInc As System.Windows.Forms.ComboBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblYUnits2 As System.Windows.Forms.Label
    Friend WithEvents lblYUnits1 As System.Windows.Forms.Label
    Friend WithEvents lblYUnits3 As System.Windows.Forms.Label
    Friend WithEvents lblPressUnits As System.Windows.Forms.Label
End Class
