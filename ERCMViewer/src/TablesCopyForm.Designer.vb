<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TablesCopyForm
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
        Me.cmdTableAsIs = New System.Windows.Forms.Button
        Me.pbTableAsIs = New System.Windows.Forms.PictureBox
        Me.pbTransposed = New System.Windows.Forms.PictureBox
        Me.cmdTransposed = New System.Windows.Forms.Button
        Me.pbCols = New System.Windows.Forms.PictureBox
        Me.cmdCols = New System.Windows.Forms.Button
        Me.pbImg = New System.Windows.Forms.PictureBox
        Me.cmdImg = New System.Windows.Forms.Button
        Me.pbCancel = New System.Windows.Forms.PictureBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.lblSafetyCushion0 = New System.Windows.Forms.Label
        CType(Me.pbTableAsIs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTransposed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCols, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbImg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdTableAsIs
        '
        Me.cmdTableAsIs.BackColor = System.Drawing.Color.LightGray
        Me.cmdTableAsIs.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTableAsIs.Location = New System.Drawing.Point(98, 24)
        Me.cmdTableAsIs.Name = "cmdTableAsIs"
        Me.cmdTableAsIs.Size = New System.Drawing.Size(182, 33)
        Me.cmdTableAsIs.TabIndex = 0
        Me.cmdTableAsIs.Text = "Table Data As-is"
        Me.cmdTableAsIs.UseVisualStyleBackColor = False
        '
        'pbTableAsIs
        '
        Me.pbTableAsIs.BackgroundImage = CType(Global.ERCMViewer.ImageResources.Table1, System.Drawing.Image)
        Me.pbTableAsIs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pbTableAsIs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbTableAsIs.Location = New System.Drawing.Point(12, 5)
        Me.pbTableAsIs.Name = "pbTableAsIs"
        Me.pbTableAsIs.Size = New System.Drawing.Size(81, 66)
        Me.pbTableAsIs.TabIndex = 1
        Me.pbTableAsIs.TabStop = False
        '
        'pbTransposed
        '
        Me.pbTransposed.BackgroundImage = CType(Global.ERCMViewer.ImageResources.Table2, System.Drawing.Image)
        Me.pbTransposed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pbTransposed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbTransposed.Location = New System.Drawing.Point(12, 90)
        Me.pbTransposed.Name = "pbTransposed"
        Me.pbTransposed.Size = New System.Drawing.Size(81, 66)
        Me.pbTransposed.TabIndex = 3
        Me.pbTransposed.TabStop = False
        '
        'cmdTransposed
        '
        Me.cmdTransposed.BackColor = System.Drawing.Color.LightGray
        Me.cmdTransposed.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTransposed.Location = New System.Drawing.Point(98, 109)
        Me.cmdTransposed.Name = "cmdTransposed"
        Me.cmdTransposed.Size = New System.Drawing.Size(182, 33)
        Me.cmdTransposed.TabIndex = 2
        Me.cmdTransposed.Text = "Transposed Table Data"
        Me.cmdTransposed.UseVisualStyleBackColor = False
        '
        'pbCols
        '
        Me.pbCols.BackgroundImage = CType(Global.ERCMViewer.ImageResources.Table3, System.Drawing.Image)
        Me.pbCols.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pbCols.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbCols.Location = New System.Drawing.Point(12, 175)
        Me.pbCols.Name = "pbCols"
        Me.pbCols.Size = New System.Drawing.Size(81, 66)
        Me.pbCols.TabIndex = 5
        Me.pbCols.TabStop = False
        '
        'cmdCols
        '
        Me.cmdCols.BackColor = System.Drawing.Color.LightGray
        Me.cmdCols.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCols.Location = New System.Drawing.Point(98, 194)
        Me.cmdCols.Name = "cmdCols"
        Me.cmdCols.Size = New System.Drawing.Size(182, 33)
        Me.cmdCols.TabIndex = 4
        Me.cmdCols.Text = "Columnized Data"
        Me.cmdCols.UseVisualStyleBackColor = False
        '
        'pbImg
        '
        Me.pbImg.BackgroundImage = CType(Global.ERCMViewer.ImageResources.Table4, System.Drawing.Image)
        Me.pbImg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pbImg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbImg.Location = New System.Drawing.Point(12, 260)
        Me.pbImg.Name = "pbImg"
        Me.pbImg.Size = New System.Drawing.Size(81, 66)
        Me.pbImg.TabIndex = 7
        Me.pbImg.TabStop = False
        '
        'cmdImg
        '
        Me.cmdImg.BackColor = System.Drawing.Color.LightGray
        Me.cmdImg.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImg.Location = New System.Drawing.Point(98, 279)
        Me.cmdImg.Name = "cmdImg"
        Me.cmdImg.Size = New System.Drawing.Size(182, 33)
        Me.cmdImg.TabIndex = 6
        Me.cmdImg.Text = "Table as Image"
        Me.cmdImg.UseVisualStyleBackColor = False
        '
        'pbCancel
        '
        Me.pbCancel.BackgroundImage = CType(Global.ERCMViewer.ImageResources.Table5, System.Drawing.Image)
        Me.pbCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pbCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbCancel.Location = New System.Drawing.Point(12, 345)
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Size = New System.Drawing.Size(81, 66)
        Me.pbCancel.TabIndex = 9
        Me.pbCancel.TabStop = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.LightGray
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(98, 364)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(182, 33)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'lblSafetyCushion0
        '
        Me.lblSafetyCushion0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblSafetyCushion0.ForeColor = System.Drawing.Color.Black
        Me.lblSafetyCushion0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSafetyCushion0.Location = New System.Drawing.Point(9, 422)
        Me.lblSafetyCushion0.Name = "lblSafetyCushion0"
        Me.lblSafetyCushion0.Size = New System.Drawing.Size(271, 25)
        Me.lblSafetyCushion0.TabIndex = 17
        Me.lblSafetyCushion0.Text = "Values of -1 indicate unsafe areas."
        Me.lblSafetyCushion0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmTablesCopyData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(291, 456)
        Me.Controls.Add(Me.lblSafetyCushion0)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.pbImg)
        Me.Controls.Add(Me.cmdImg)
        Me.Controls.Add(Me.pbCols)
        Me.Controls.Add(Me.cmdCols)
        Me.Controls.Add(Me.pbTransposed)
        Me.Controls.Add(Me.cmdTransposed)
        Me.Controls.Add(Me.pbTableAsIs)
        Me.Controls.Add(Me.cmdTableAsIs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTablesCopyData"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Copying Information to Windows Clipboard"
        CType(Me.pbTableAsIs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTransposed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCols, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbImg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdTableAsIs As System.Windows.Forms.Button
    Friend WithEvents pbTableAsIs As System.Windows.Forms.PictureBox
    Friend WithEvents pbTransposed As System.Windows.Forms.PictureBox
    Friend WithEvents cmdTransposed As System.Windows.Forms.Button
    Friend WithEvents pbCols As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCols As System.Windows.Forms.Button
    Friend WithEvents pbImg As System.Windows.Forms.PictureBox
    Friend WithEvents cmdImg As System.Windows.Forms.Button
    Friend WithEvents pbCancel As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lblSafetyCushion0 As System.Windows.Forms.Label
End Class
