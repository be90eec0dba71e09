<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MultiPointReportForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MultiPointReportForm))
        Me.Label01 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.cmdMakeRpt = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdViewRpt = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblSpecial2StgText = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label01
        '
        Me.Label01.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label01.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label01.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label01.Location = New System.Drawing.Point(2, 9)
        Me.Label01.Name = "Label01"
        Me.Label01.Size = New System.Drawing.Size(466, 48)
        Me.Label01.TabIndex = 20
        Me.Label01.Text = resources.GetString("Label01.Text")
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(2, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(466, 48)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.GhostWhite
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(2, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(466, 61)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Example of semi-colon delimited file:" & Microsoft.VisualBasic.ChrW(13) & Microsoft.VisualBasic.ChrW(10) & Microsoft.VisualBasic.ChrW(13) & Microsoft.VisualBasic.ChrW(10) & "P" & _
            "s;Pd;Speed;Torque;Ts1;Ts2" & Microsoft.VisualBasic.ChrW(13) & Microsoft.VisualBasic.ChrW(10) & "50;100;1200;100;60;70"
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(2, 209)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(248, 16)
        Me.Label47.TabIndex = 23
        Me.Label47.Text = "Semi-colon Delimited Text File Location:"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(5, 228)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(463, 21)
        Me.TextBox1.TabIndex = 1
        '
        'cmdBrowse
        '
        Me.cmdBrowse.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdBrowse.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowse.Location = New System.Drawing.Point(363, 190)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(106, 35)
        Me.cmdBrowse.TabIndex = 0
        Me.cmdBrowse.Text = "Browse"
        Me.cmdBrowse.UseVisualStyleBackColor = False
        '
        'cmdMakeRpt
        '
        Me.cmdMakeRpt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdMakeRpt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdMakeRpt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdMakeRpt.Location = New System.Drawing.Point(5, 255)
        Me.cmdMakeRpt.Name = "cmdMakeRpt"
        Me.cmdMakeRpt.Size = New System.Drawing.Size(89, 40)
        Me.cmdMakeRpt.TabIndex = 2
        Me.cmdMakeRpt.Text = "Make Report"
        Me.cmdMakeRpt.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(100, 260)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(165, 30)
        Me.Label3.TabIndex = 82
        Me.Label3.Text = "Report file name saved with same file name as above +""X"""
        Me.Label3.Visible = False
        '
        'cmdViewRpt
        '
        Me.cmdViewRpt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdViewRpt.Enabled = False
        Me.cmdViewRpt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdViewRpt.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdViewRpt.Location = New System.Drawing.Point(271, 255)
        Me.cmdViewRpt.Name = "cmdViewRpt"
        Me.cmdViewRpt.Size = New System.Drawing.Size(89, 40)
        Me.cmdViewRpt.TabIndex = 3
        Me.cmdViewRpt.Text = "View Report"
        Me.cmdViewRpt.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdClose.Location = New System.Drawing.Point(379, 255)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(89, 40)
        Me.cmdClose.TabIndex = 4
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Text Files|*.txt; *.dat"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(4, 318)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 16)
        Me.Label4.TabIndex = 85
        Me.Label4.Text = "Status:"
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStatus.Location = New System.Drawing.Point(54, 318)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(415, 16)
        Me.lblStatus.TabIndex = 86
        Me.lblStatus.Text = "Please input a semi-colon text file, then click Make Report."
        '
        'lblSpecial2StgText
        '
        Me.lblSpecial2StgText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpecial2StgText.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSpecial2StgText.Location = New System.Drawing.Point(64, 299)
        Me.lblSpecial2StgText.Name = "lblSpecial2StgText"
        Me.lblSpecial2StgText.Size = New System.Drawing.Size(318, 16)
        Me.lblSpecial2StgText.TabIndex = 100
        Me.lblSpecial2StgText.Text = "<Special 2 stage mode text>"
        Me.lblSpecial2StgText.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSpecial2StgText.Visible = False
        '
        'frmMultiPoint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(476, 339)
        Me.Controls.Add(Me.lblSpecial2StgText)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdViewRpt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdMakeRpt)
        Me.Controls.Add(Me.cmdBrowse)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label01)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMultiPoint"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Generate Multipoint Report"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label01 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents cmdMakeRpt As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdViewRpt As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblSpecial2StgText As System.Windows.Forms.Label
End Class
