<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RawDataOptionsForm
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
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.chkIncHeader = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.radio10Deg = New System.Windows.Forms.RadioButton()
        Me.radio5Deg = New System.Windows.Forms.RadioButton()
        Me.radio1Deg = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCancel.Location = New System.Drawing.Point(303, 112)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(74, 34)
        Me.cmdCancel.TabIndex = 134
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdOK.Location = New System.Drawing.Point(303, 74)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(74, 34)
        Me.cmdOK.TabIndex = 133
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'chkIncHeader
        '
        Me.chkIncHeader.Checked = True
        Me.chkIncHeader.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncHeader.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.chkIncHeader.ForeColor = System.Drawing.Color.Black
        Me.chkIncHeader.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkIncHeader.Location = New System.Drawing.Point(9, 119)
        Me.chkIncHeader.Name = "chkIncHeader"
        Me.chkIncHeader.Size = New System.Drawing.Size(171, 17)
        Me.chkIncHeader.TabIndex = 132
        Me.chkIncHeader.Text = "Include Header Information"
        Me.chkIncHeader.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radio10Deg)
        Me.GroupBox1.Controls.Add(Me.radio5Deg)
        Me.GroupBox1.Controls.Add(Me.radio1Deg)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 55)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(235, 49)
        Me.GroupBox1.TabIndex = 131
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
        Me.radio1Deg.Location = New System.Drawing.Point(16, 20)
        Me.radio1Deg.Name = "radio1Deg"
        Me.radio1Deg.Size = New System.Drawing.Size(50, 17)
        Me.radio1Deg.TabIndex = 0
        Me.radio1Deg.TabStop = True
        Me.radio1Deg.Text = "1 °"
        Me.radio1Deg.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(6, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(371, 47)
        Me.Label3.TabIndex = 130
        Me.Label3.Text = "Select output options and then click OK. Plot data will be copied to the Windows " & _
    "Clipboard in a format compatible with spreadsheet programs."
        '
        'frmPVCardsRawData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(385, 152)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.chkIncHeader)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPVCardsRawData"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Raw Data Options"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents chkIncHeader As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radio10Deg As System.Windows.Forms.RadioButton
    Friend WithEvents radio5Deg As System.Windows.Forms.RadioButton
    Friend WithEvents radio1Deg As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
