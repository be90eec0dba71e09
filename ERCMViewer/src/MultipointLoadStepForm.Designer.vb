<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MultipointLoadStepForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MultipointLoadStepForm))
        Me.lblSpecial2StgText = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdViewRpt = New System.Windows.Forms.Button()
        Me.cmdMakeRpt = New System.Windows.Forms.Button()
        Me.cmdBrowse = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label01 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.chkOutputAdditional = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'lblSpecial2StgText
        '
        Me.lblSpecial2StgText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpecial2StgText.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSpecial2StgText.Location = New System.Drawing.Point(74, 296)
        Me.lblSpecial2StgText.Name = "lblSpecial2StgText"
        Me.lblSpecial2StgText.Size = New System.Drawing.Size(318, 16)
        Me.lblSpecial2StgText.TabIndex = 113
        Me.lblSpecial2StgText.Text = "<Special 2 stage mode text>"
        Me.lblSpecial2StgText.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSpecial2StgText.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStatus.Location = New System.Drawing.Point(64, 315)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(415, 16)
        Me.lblStatus.TabIndex = 112
        Me.lblStatus.Text = "Please input a semi-colon text file, then click Make Report."
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(14, 315)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 16)
        Me.Label4.TabIndex = 111
        Me.Label4.Text = "Status:"
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdClose.Location = New System.Drawing.Point(389, 252)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(89, 40)
        Me.cmdClose.TabIndex = 105
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'cmdViewRpt
        '
        Me.cmdViewRpt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdViewRpt.Enabled = False
        Me.cmdViewRpt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdViewRpt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdViewRpt.Location = New System.Drawing.Point(292, 252)
        Me.cmdViewRpt.Name = "cmdViewRpt"
        Me.cmdViewRpt.Size = New System.Drawing.Size(89, 40)
        Me.cmdViewRpt.TabIndex = 104
        Me.cmdViewRpt.Text = "View Report"
        Me.cmdViewRpt.UseVisualStyleBackColor = False
        '
        'cmdMakeRpt
        '
        Me.cmdMakeRpt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdMakeRpt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdMakeRpt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdMakeRpt.Location = New System.Drawing.Point(15, 252)
        Me.cmdMakeRpt.Name = "cmdMakeRpt"
        Me.cmdMakeRpt.Size = New System.Drawing.Size(89, 40)
        Me.cmdMakeRpt.TabIndex = 103
        Me.cmdMakeRpt.Text = "Make Report"
        Me.cmdMakeRpt.UseVisualStyleBackColor = False
        '
        'cmdBrowse
        '
        Me.cmdBrowse.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdBrowse.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowse.Location = New System.Drawing.Point(373, 187)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(106, 35)
        Me.cmdBrowse.TabIndex = 101
        Me.cmdBrowse.Text = "Browse"
        Me.cmdBrowse.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(15, 225)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(463, 21)
        Me.TextBox1.TabIndex = 102
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(12, 206)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(248, 16)
        Me.Label47.TabIndex = 109
        Me.Label47.Text = "Semi-colon Delimited Text File Location:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.GhostWhite
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(12, 123)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(466, 61)
        Me.Label2.TabIndex = 108
        Me.Label2.Text = "Example of semi-colon delimited file:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ACI_LS;Ps;Pd;Speed;Torque;Ts1;Ts2" &
    Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1;50;100;1200;100;60;70"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(12, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(466, 48)
        Me.Label1.TabIndex = 107
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Label01
        '
        Me.Label01.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label01.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label01.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label01.Location = New System.Drawing.Point(12, 6)
        Me.Label01.Name = "Label01"
        Me.Label01.Size = New System.Drawing.Size(466, 48)
        Me.Label01.TabIndex = 106
        Me.Label01.Text = resources.GetString("Label01.Text")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Text Files|*.txt; *.dat"
        '
        'chkOutputAdditional
        '
        Me.chkOutputAdditional.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOutputAdditional.Location = New System.Drawing.Point(110, 252)
        Me.chkOutputAdditional.Name = "chkOutputAdditional"
        Me.chkOutputAdditional.Size = New System.Drawing.Size(176, 40)
        Me.chkOutputAdditional.TabIndex = 114
        Me.chkOutputAdditional.Text = "Output Torque, Ideal LS, Ideal Torque, and Torque Utilization"
        Me.chkOutputAdditional.UseVisualStyleBackColor = True
        '
        'frmMultiPointDefLS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(488, 342)
        Me.Controls.Add(Me.chkOutputAdditional)
        Me.Controls.Add(Me.lblSpecial2StgText)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdViewRpt)
        Me.Controls.Add(Me.cmdMakeRpt)
        Me.Controls.Add(Me.cmdBrowse)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label01)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMultiPointDefLS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Generate Multipoint Report at Defined Load Steps"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSpecial2StgText As Label
    Friend WithEvents lblStatus As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cmdClose As Button
    Friend WithEvents cmdViewRpt As Button
    Friend WithEvents cmdMakeRpt As Button
    Friend WithEvents cmdBrowse As Button
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label47 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label01 As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents chkOutputAdditional As CheckBox
End Class
