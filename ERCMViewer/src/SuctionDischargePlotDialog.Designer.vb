<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SuctionDischargePlotDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SuctionDischargePlotDialog))
        Me.radio0 = New System.Windows.Forms.RadioButton()
        Me.lblOffline = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.radio1 = New System.Windows.Forms.RadioButton()
        Me.ucDesiredLoad = New UnitConversion.UnitConvert()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblLSNum = New System.Windows.Forms.Label()
        Me.cmdContinue = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'radio0
        '
        Me.radio0.Checked = True
        Me.radio0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radio0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.radio0.Location = New System.Drawing.Point(4, 12)
        Me.radio0.Name = "radio0"
        Me.radio0.Size = New System.Drawing.Size(380, 17)
        Me.radio0.TabIndex = 0
        Me.radio0.TabStop = True
        Me.radio0.Text = "Show Load Curves for Selected Load Step (Default)."
        Me.radio0.UseVisualStyleBackColor = True
        '
        'lblOffline
        '
        Me.lblOffline.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblOffline.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblOffline.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOffline.Location = New System.Drawing.Point(4, 32)
        Me.lblOffline.Name = "lblOffline"
        Me.lblOffline.Size = New System.Drawing.Size(557, 33)
        Me.lblOffline.TabIndex = 20
        Me.lblOffline.Text = "Plot curves of constant Load starting with maximum of Rated Load and Max Allowed " & _
    "Load, and stepping down to no load in 5% decrements."
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(4, 123)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(557, 20)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Plots one curve where the predicted load from the current selected load step is t" & _
    "he above Desired Load."
        '
        'radio1
        '
        Me.radio1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radio1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.radio1.Location = New System.Drawing.Point(4, 99)
        Me.radio1.Name = "radio1"
        Me.radio1.Size = New System.Drawing.Size(260, 17)
        Me.radio1.TabIndex = 1
        Me.radio1.Text = "Show Load Step Curve for Desired Load ="
        Me.radio1.UseVisualStyleBackColor = True
        '
        'ucDesiredLoad
        '
        Me.ucDesiredLoad.ActualText = "0.000"
        Me.ucDesiredLoad.AtmPressure = 14.696!
        Me.ucDesiredLoad.AutoAdjustMinMax = False
        Me.ucDesiredLoad.BackColor = System.Drawing.Color.Transparent
        Me.ucDesiredLoad.BasePressurePSIA = 14.696!
        Me.ucDesiredLoad.BaseTemperatureR = 519.67!
        Me.ucDesiredLoad.BaseZ = 0.9971!
        Me.ucDesiredLoad.ControlFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucDesiredLoad.Density_g_cm3 = 1.0!
        Me.ucDesiredLoad.DisplayUnit = "HP"
        Me.ucDesiredLoad.DisplayUnitType = UnitConversion.UnitTypeEnum.TypePower
        Me.ucDesiredLoad.DisplayValue = 0!
        Me.ucDesiredLoad.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ucDesiredLoad.FormatNumber = "######0.000"
        Me.ucDesiredLoad.HideRightSide = False
        Me.ucDesiredLoad.HideSlider = False
        Me.ucDesiredLoad.HideTooltipOnTextbox = False
        Me.ucDesiredLoad.Location = New System.Drawing.Point(267, 97)
        Me.ucDesiredLoad.LockedUnitBackColor = System.Drawing.Color.Red
        Me.ucDesiredLoad.LockText = False
        Me.ucDesiredLoad.LockUnits = False
        Me.ucDesiredLoad.Margin = New System.Windows.Forms.Padding(0)
        Me.ucDesiredLoad.Max = 99999.0!
        Me.ucDesiredLoad.Min = -99999.0!
        Me.ucDesiredLoad.MoleWeight = 16.94745!
        Me.ucDesiredLoad.Name = "ucDesiredLoad"
        Me.ucDesiredLoad.Redraw = True
        Me.ucDesiredLoad.ReturnUnit = "HP"
        Me.ucDesiredLoad.ReturnValue = 0!
        Me.ucDesiredLoad.ScrollBarLargeChange = 100
        Me.ucDesiredLoad.ScrollBarMax = 10099
        Me.ucDesiredLoad.ScrollBarMin = 0
        Me.ucDesiredLoad.ScrollBarSmallChange = 10
        Me.ucDesiredLoad.ShowOnlyUnits = False
        Me.ucDesiredLoad.Size = New System.Drawing.Size(130, 21)
        Me.ucDesiredLoad.SpecificGravity = 0.585!
        Me.ucDesiredLoad.SuppressMsgs = True
        Me.ucDesiredLoad.TabIndex = 2
        Me.ucDesiredLoad.TextBackColor = System.Drawing.Color.White
        Me.ucDesiredLoad.TextBoxBorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ucDesiredLoad.TextBoxWidth = CType(65, Long)
        Me.ucDesiredLoad.TextForeColor = System.Drawing.Color.Black
        Me.ucDesiredLoad.TurnsPerInch = 8.0!
        Me.ucDesiredLoad.UnitsBackColor = System.Drawing.Color.PeachPuff
        Me.ucDesiredLoad.UnitsForeColor = System.Drawing.Color.Black
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(400, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 19)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "for load step number:"
        '
        'lblLSNum
        '
        Me.lblLSNum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLSNum.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblLSNum.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLSNum.Location = New System.Drawing.Point(533, 101)
        Me.lblLSNum.Name = "lblLSNum"
        Me.lblLSNum.Size = New System.Drawing.Size(34, 19)
        Me.lblLSNum.TabIndex = 25
        Me.lblLSNum.Text = "LS #"
        '
        'cmdContinue
        '
        Me.cmdContinue.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdContinue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdContinue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdContinue.Location = New System.Drawing.Point(4, 168)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.Size = New System.Drawing.Size(106, 42)
        Me.cmdContinue.TabIndex = 3
        Me.cmdContinue.Text = "Continue"
        Me.cmdContinue.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCancel.Location = New System.Drawing.Point(455, 168)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(106, 42)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(134, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(296, 42)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Return to this dialog by double clicking the thumbnail graph."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SuctionDischargePlotDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(569, 216)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdContinue)
        Me.Controls.Add(Me.lblLSNum)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ucDesiredLoad)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.radio1)
        Me.Controls.Add(Me.lblOffline)
        Me.Controls.Add(Me.radio0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPsVsPd"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Type of Suction vs Discharge Plot"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents radio0 As System.Windows.Forms.RadioButton
    Friend WithEvents lblOffline As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents radio1 As System.Windows.Forms.RadioButton
    Friend WithEvents ucDesiredLoad As UnitConversion.UnitConvert
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblLSNum As System.Windows.Forms.Label
    Friend WithEvents cmdContinue As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
