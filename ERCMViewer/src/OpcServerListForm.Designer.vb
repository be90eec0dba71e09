<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OpcServerListForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OpcServerListForm))
        Me.lblRelHumid = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdContinue = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lstOPCServers = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'lblRelHumid
        '
        Me.lblRelHumid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRelHumid.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRelHumid.Location = New System.Drawing.Point(7, 9)
        Me.lblRelHumid.Name = "lblRelHumid"
        Me.lblRelHumid.Size = New System.Drawing.Size(567, 16)
        Me.lblRelHumid.TabIndex = 17
        Me.lblRelHumid.Text = "Double click the OPC Server you wish to use, or highlight the desired server and " & _
    "click Continue."
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(7, 181)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(536, 32)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Useful OPC Server/Client software, including free demo/limited-time use software c" & _
    "an be found at: www.Kepware.com and www.BeijerElectronics.com and others."
        '
        'cmdContinue
        '
        Me.cmdContinue.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdContinue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdContinue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdContinue.Location = New System.Drawing.Point(10, 219)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.Size = New System.Drawing.Size(114, 43)
        Me.cmdContinue.TabIndex = 153
        Me.cmdContinue.Text = "Continue"
        Me.cmdContinue.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCancel.Location = New System.Drawing.Point(429, 219)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(114, 43)
        Me.cmdCancel.TabIndex = 154
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'lstOPCServers
        '
        Me.lstOPCServers.BackColor = System.Drawing.Color.Lavender
        Me.lstOPCServers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstOPCServers.FormattingEnabled = True
        Me.lstOPCServers.Location = New System.Drawing.Point(10, 28)
        Me.lstOPCServers.Name = "lstOPCServers"
        Me.lstOPCServers.Size = New System.Drawing.Size(533, 147)
        Me.lstOPCServers.TabIndex = 155
        '
        'frmOPCServers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(548, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.lstOPCServers)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdContinue)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblRelHumid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOPCServers"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "List of OPC Servers Found:"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblRelHumid As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdContinue As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lstOPCServers As System.Windows.Forms.ListBox
End Class
