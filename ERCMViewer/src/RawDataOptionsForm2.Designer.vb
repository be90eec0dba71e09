<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class RawDataOptionsForm2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.radioAll = New System.Windows.Forms.RadioButton()
        Me.radioInertiaForces = New System.Windows.Forms.RadioButton()
        Me.radioGasForces = New System.Windows.Forms.RadioButton()
        Me.radioCombined = New System.Windows.Forms.RadioButton()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.radio10Deg = New System.Windows.Forms.RadioButton()
        Me.radio5Deg = New System.Windows.Forms.RadioButton()
        Me.radio1Deg = New System.Windows.Forms.RadioButton()
        Me.chkIncHeader = New System.Windows.Forms.CheckBox()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.radioAll)
        Me.GroupBox2.Controls.Add(Me.radioInertiaForces)
        Me.GroupBox2.Controls.Add(Me.radioGasForces)
        Me.GroupBox2.Controls.Add(Me.radioCombined)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 53)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(423, 49)
        Me.GroupBox2.TabIndex = 132
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Curve Data to Use:"
        '
        'radioAll
        '
        Me.radioAll.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.radioAll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.radioAll.Location = New System.Drawing.Point(368, 21)
        Me.radioAll.Name = "radioAll"
        Me.radioAll.Size = New System.Drawing.Size(48, 17)
        Me.radioAll.TabIndex = 121
        Me.radioAll.Text = "All"
        Me.radioAll.UseVisualStyleBackColor = True
        '
        'radioInertiaForces
        '
        Me.radioInertiaForces.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.radioInertiaForces.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.radioInertiaForces.Location = New System.Drawing.Point(244, 21)
        Me.radioInertiaForces.Name = "radioInertiaForces"
        Me.radioInertiaForces.Size = New System.Drawing.Size(116, 17)
        Me.radioInertiaForces.TabIndex = 2
        Me.radioInertiaForces.Text = "Just Inertia Forces"
        Me.radioInertiaForces.UseVisualStyleBackColor = True
        '
        'radioGasForces
        '
        Me.radioGasForces.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.radioGasForces.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.radioGasForces.Location = New System.Drawing.Point(124, 21)
        Me.radioGasForces.Name = "radioGasForces"
        Me.radioGasForces.Size = New System.Drawing.Size(110, 17)
        Me.radioGasForces.TabIndex = 1
        Me.radioGasForces.Text = "Just Gas Forces"
        Me.radioGasForces.UseVisualStyleBackColor = True
        '
        'radioCombined
        '
        Me.radioCombined.Checked = True
        Me.radioCombined.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.radioCombined.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.radioCombined.Location = New System.Drawing.Point(6, 21)
        Me.radioCombined.Name = "radioCombined"
        Me.radioCombined.Size = New System.Drawing.Size(110, 17)
        Me.radioCombined.TabIndex = 0
        Me.radioCombined.TabStop = True
        Me.radioCombined.Text = "Combined Forces"
        Me.radioCombined.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCancel.Location = New System.Drawing.Point(354, 176)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(74, 34)
        Me.cmdCancel.TabIndex = 131
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(1, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(426, 47)
        Me.Label10.TabIndex = 127
        Me.Label10.Text = "Select output options and then click OK. Plot data will be copied to the Windows " &
    "Clipboard in a format compatible with spreadsheet programs."
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdOK.Location = New System.Drawing.Point(354, 138)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(74, 34)
        Me.cmdOK.TabIndex = 130
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radio10Deg)
        Me.GroupBox1.Controls.Add(Me.radio5Deg)
        Me.GroupBox1.Controls.Add(Me.radio1Deg)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 124)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(235, 49)
        Me.GroupBox1.TabIndex = 128
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Crank Angle Increments:"
        '
        'radio10Deg
        '
        Me.radio10Deg.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.radio10Deg.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.radio10Deg.Location = New System.Drawing.Point(180, 20)
        Me.radio10Deg.Name = "radio10Deg"
        Me.radio10Deg.Size = New System.Drawing.Size(50, 17)
        Me.radio10Deg.TabIndex = 2
        Me.radio10Deg.Text = "10 °"
        Me.radio10Deg.UseVisualStyleBackColor = True
        '
        'radio5Deg
        '
        Me.radio5Deg.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.radio5Deg.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.radio5Deg.Location = New System.Drawing.Point(98, 20)
        Me.radio5Deg.Name = "radio5Deg"
        Me.radio5Deg.Size = New System.Drawing.Size(50, 17)
        Me.radio5Deg.TabIndex = 1
        Me.radio5Deg.Text = "5 °"
        Me.radio5Deg.UseVisualStyleBackColor = True
        '
        'radio1Deg
        '
        Me.radio1Deg.Checked = True
        Me.radio1Deg.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.radio1Deg.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.radio1Deg.Location = New System.Drawing.Point(6, 20)
        Me.radio1Deg.Name = "radio1Deg"
        Me.radio1Deg.Size = New System.Drawing.Size(50, 17)
        Me.radio1Deg.TabIndex = 0
        Me.radio1Deg.TabStop = True
        Me.radio1Deg.Text = "1 °"
        Me.radio1Deg.UseVisualStyleBackColor = True
        '
        'chkIncHeader
        '
        Me.chkIncHeader.Checked = True
        Me.chkIncHeader.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncHeader.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.chkIncHeader.ForeColor = System.Drawing.Color.Black
        Me.chkIncHeader.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkIncHeader.Location = New System.Drawing.Point(4, 188)
        Me.chkIncHeader.Name = "chkIncHeader"
        Me.chkIncHeader.Size = New System.Drawing.Size(171, 17)
        Me.chkIncHeader.TabIndex = 129
        Me.chkIncHeader.Text = "Include Header Information"
        Me.chkIncHeader.UseVisualStyleBackColor = True
        '
        'frmRodLoadsRawData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(433, 218)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkIncHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRodLoadsRawData"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Raw Data Options"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents radioAll As RadioButton
    Friend WithEvents radioInertiaForces As RadioButton
    Friend WithEvents radioGasForces As RadioButton
    Friend WithEvents radioCombined As RadioButton
    Friend WithEvents cmdCancel As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents cmdOK As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents radio10Deg As RadioButton
    Friend WithEvents radio5Deg As RadioButton
    Friend WithEvents radio1Deg As RadioButton
    Friend WithEvents chkIncHeader As CheckBox
End Class
