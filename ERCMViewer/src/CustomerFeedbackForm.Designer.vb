<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomerFeedbackForm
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustomerFeedbackForm))
    Me.lblMinLoadFlowInc = New System.Windows.Forms.Label()
    Me.lblProduct = New System.Windows.Forms.Label()
    Me.lblProductVersion = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.lblDate = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.optBug = New System.Windows.Forms.RadioButton()
    Me.optFeature = New System.Windows.Forms.RadioButton()
    Me.optHelp = New System.Windows.Forms.RadioButton()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.optOther = New System.Windows.Forms.RadioButton()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.txtMessage = New System.Windows.Forms.TextBox()
    Me.cmdSubmit = New System.Windows.Forms.Button()
    Me.cmdCancel = New System.Windows.Forms.Button()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.pbACI = New System.Windows.Forms.PictureBox()
    Me.GroupBox1.SuspendLayout()
    CType(Me.pbACI, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'lblMinLoadFlowInc
    '
    Me.lblMinLoadFlowInc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.lblMinLoadFlowInc.ForeColor = System.Drawing.Color.Black
    Me.lblMinLoadFlowInc.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.lblMinLoadFlowInc.Location = New System.Drawing.Point(12, 9)
    Me.lblMinLoadFlowInc.Name = "lblMinLoadFlowInc"
    Me.lblMinLoadFlowInc.Size = New System.Drawing.Size(70, 16)
    Me.lblMinLoadFlowInc.TabIndex = 112
    Me.lblMinLoadFlowInc.Text = "Product:"
    Me.lblMinLoadFlowInc.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'lblProduct
    '
    Me.lblProduct.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblProduct.ForeColor = System.Drawing.Color.Black
    Me.lblProduct.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.lblProduct.Location = New System.Drawing.Point(84, 9)
    Me.lblProduct.Name = "lblProduct"
    Me.lblProduct.Size = New System.Drawing.Size(117, 16)
    Me.lblProduct.TabIndex = 113
    Me.lblProduct.Text = "eRCM Viewer"
    '
    'lblProductVersion
    '
    Me.lblProductVersion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblProductVersion.ForeColor = System.Drawing.Color.Black
    Me.lblProductVersion.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.lblProductVersion.Location = New System.Drawing.Point(84, 35)
    Me.lblProductVersion.Name = "lblProductVersion"
    Me.lblProductVersion.Size = New System.Drawing.Size(117, 16)
    Me.lblProductVersion.TabIndex = 115
    Me.lblProductVersion.Text = "5.12.0"
    '
    'Label3
    '
    Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.Label3.ForeColor = System.Drawing.Color.Black
    Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label3.Location = New System.Drawing.Point(12, 35)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(70, 16)
    Me.Label3.TabIndex = 114
    Me.Label3.Text = "Version:"
    Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'lblDate
    '
    Me.lblDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblDate.ForeColor = System.Drawing.Color.Black
    Me.lblDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.lblDate.Location = New System.Drawing.Point(84, 63)
    Me.lblDate.Name = "lblDate"
    Me.lblDate.Size = New System.Drawing.Size(117, 16)
    Me.lblDate.TabIndex = 117
    Me.lblDate.Text = "October 1, 2019"
    '
    'Label5
    '
    Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.Label5.ForeColor = System.Drawing.Color.Black
    Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label5.Location = New System.Drawing.Point(12, 63)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(70, 16)
    Me.Label5.TabIndex = 116
    Me.Label5.Text = "Date:"
    Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'optBug
    '
    Me.optBug.AutoSize = True
    Me.optBug.Checked = True
    Me.optBug.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optBug.Location = New System.Drawing.Point(6, 19)
    Me.optBug.Name = "optBug"
    Me.optBug.Size = New System.Drawing.Size(92, 17)
    Me.optBug.TabIndex = 118
    Me.optBug.TabStop = True
    Me.optBug.Text = "Bug or Error"
    Me.optBug.UseVisualStyleBackColor = True
    '
    'optFeature
    '
    Me.optFeature.AutoSize = True
    Me.optFeature.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optFeature.Location = New System.Drawing.Point(6, 75)
    Me.optFeature.Name = "optFeature"
    Me.optFeature.Size = New System.Drawing.Size(69, 17)
    Me.optFeature.TabIndex = 119
    Me.optFeature.Text = "Feature"
    Me.optFeature.UseVisualStyleBackColor = True
    '
    'optHelp
    '
    Me.optHelp.AutoSize = True
    Me.optHelp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optHelp.Location = New System.Drawing.Point(6, 132)
    Me.optHelp.Name = "optHelp"
    Me.optHelp.Size = New System.Drawing.Size(119, 17)
    Me.optHelp.TabIndex = 120
    Me.optHelp.Text = "Request for Help"
    Me.optHelp.UseVisualStyleBackColor = True
    '
    'Label6
    '
    Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.ForeColor = System.Drawing.Color.Black
    Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label6.Location = New System.Drawing.Point(6, 39)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(436, 34)
    Me.Label6.TabIndex = 121
    Me.Label6.Text = "Please provide a description of the bug or error encountered as well as any steps" &
        " needed to reproduce the issue."
    '
    'Label7
    '
    Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.ForeColor = System.Drawing.Color.Black
    Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label7.Location = New System.Drawing.Point(6, 95)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(436, 34)
    Me.Label7.TabIndex = 122
    Me.Label7.Text = "Existing feature needs expanded upon or propose a new feature. Please include reas" &
        "on(s) for your suggestions."
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.optOther)
    Me.GroupBox1.Controls.Add(Me.Label8)
    Me.GroupBox1.Controls.Add(Me.Label6)
    Me.GroupBox1.Controls.Add(Me.Label7)
    Me.GroupBox1.Controls.Add(Me.optHelp)
    Me.GroupBox1.Controls.Add(Me.optBug)
    Me.GroupBox1.Controls.Add(Me.optFeature)
    Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox1.Location = New System.Drawing.Point(4, 95)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(451, 200)
    Me.GroupBox1.TabIndex = 123
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Select a Feedback Category:"
    '
    'optOther
    '
    Me.optOther.AutoSize = True
    Me.optOther.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optOther.Location = New System.Drawing.Point(6, 177)
    Me.optOther.Name = "optOther"
    Me.optOther.Size = New System.Drawing.Size(57, 17)
    Me.optOther.TabIndex = 124
    Me.optOther.Text = "Other"
    Me.optOther.UseVisualStyleBackColor = True
    '
    'Label8
    '
    Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.ForeColor = System.Drawing.Color.Black
    Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label8.Location = New System.Drawing.Point(6, 152)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(436, 19)
    Me.Label8.TabIndex = 123
    Me.Label8.Text = "More information or training on specific features/processes in this product."
    '
    'Label9
    '
    Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.Label9.ForeColor = System.Drawing.Color.Black
    Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label9.Location = New System.Drawing.Point(9, 307)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(437, 16)
    Me.Label9.TabIndex = 124
    Me.Label9.Text = "Please enter your feedback below and click Submit when finished."
    Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'txtMessage
    '
    Me.txtMessage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtMessage.Location = New System.Drawing.Point(2, 326)
    Me.txtMessage.Multiline = True
    Me.txtMessage.Name = "txtMessage"
    Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Both
    Me.txtMessage.Size = New System.Drawing.Size(453, 132)
    Me.txtMessage.TabIndex = 125
    '
    'cmdSubmit
    '
    Me.cmdSubmit.BackColor = System.Drawing.Color.WhiteSmoke
    Me.cmdSubmit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.cmdSubmit.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.cmdSubmit.Location = New System.Drawing.Point(364, 464)
    Me.cmdSubmit.Name = "cmdSubmit"
    Me.cmdSubmit.Size = New System.Drawing.Size(91, 29)
    Me.cmdSubmit.TabIndex = 126
    Me.cmdSubmit.Text = "Submit"
    Me.cmdSubmit.UseVisualStyleBackColor = False
    '
    'cmdCancel
    '
    Me.cmdCancel.BackColor = System.Drawing.Color.WhiteSmoke
    Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.cmdCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.cmdCancel.Location = New System.Drawing.Point(2, 464)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.Size = New System.Drawing.Size(91, 29)
    Me.cmdCancel.TabIndex = 127
    Me.cmdCancel.Text = "Cancel"
    Me.cmdCancel.UseVisualStyleBackColor = False
    '
    'Label10
    '
    Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.Label10.ForeColor = System.Drawing.Color.Black
    Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.Label10.Location = New System.Drawing.Point(151, 470)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(140, 16)
    Me.Label10.TabIndex = 128
    Me.Label10.Text = "Thank you!"
    Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'pbACI
    '
    Me.pbACI.BackColor = System.Drawing.Color.Transparent
    Me.pbACI.BackgroundImage = CType(resources.GetObject("pbACI.BackgroundImage"), System.Drawing.Image)
    Me.pbACI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
    Me.pbACI.Cursor = System.Windows.Forms.Cursors.Hand
    Me.pbACI.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.pbACI.Location = New System.Drawing.Point(344, 5)
    Me.pbACI.Name = "pbACI"
    Me.pbACI.Size = New System.Drawing.Size(109, 36)
    Me.pbACI.TabIndex = 129
    Me.pbACI.TabStop = False
    '
    'frmCustomerFeedback
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.AutoSize = True
    Me.BackColor = System.Drawing.Color.Silver
    Me.ClientSize = New System.Drawing.Size(458, 498)
    Me.Controls.Add(Me.pbACI)
    Me.Controls.Add(Me.Label10)
    Me.Controls.Add(Me.cmdCancel)
    Me.Controls.Add(Me.cmdSubmit)
    Me.Controls.Add(Me.txtMessage)
    Me.Controls.Add(Me.Label9)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.lblDate)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.lblProductVersion)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.lblProduct)
    Me.Controls.Add(Me.lblMinLoadFlowInc)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmCustomerFeedback"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Customer Feedback"
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    CType(Me.pbACI, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents lblMinLoadFlowInc As System.Windows.Forms.Label
  Friend WithEvents lblProduct As System.Windows.Forms.Label
  Friend WithEvents lblProductVersion As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents lblDate As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents optBug As System.Windows.Forms.RadioButton
  Friend WithEvents optFeature As System.Windows.Forms.RadioButton
  Friend WithEvents optHelp As System.Windows.Forms.RadioButton
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents txtMessage As System.Windows.Forms.TextBox
  Friend WithEvents cmdSubmit As System.Windows.Forms.Button
  Friend WithEvents cmdCancel As System.Windows.Forms.Button
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents pbACI As System.Windows.Forms.PictureBox
  Friend WithEvents optOther As System.Windows.Forms.RadioButton
End Class
