<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdDetailsForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdDetailsForm))
        Me.pbAds = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.pbAds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbAds
        '
        Me.pbAds.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbAds.BackgroundImage = Global.ERCMViewer.ImageResources.ACI_Ad0
        Me.pbAds.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbAds.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbAds.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pbAds.Location = New System.Drawing.Point(3, 3)
        Me.pbAds.Name = "pbAds"
        Me.pbAds.Size = New System.Drawing.Size(406, 836)
        Me.pbAds.TabIndex = 3
        Me.pbAds.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbAds, "Click to open advertiser's link in your browser...")
        '
        'frmAdsDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(413, 841)
        Me.Controls.Add(Me.pbAds)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(100, 300)
        Me.Name = "frmAdsDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "More Info..."
        CType(Me.pbAds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbAds As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
