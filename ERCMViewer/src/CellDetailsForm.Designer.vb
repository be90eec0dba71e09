<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CellDetailsForm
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gridTable = New System.Windows.Forms.DataGridView()
        Me.lblTsMode = New System.Windows.Forms.Label()
        Me.lblPs = New System.Windows.Forms.Label()
        Me.lblPd = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.gridTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridTable
        '
        Me.gridTable.AllowUserToAddRows = False
        Me.gridTable.AllowUserToDeleteRows = False
        Me.gridTable.AllowUserToResizeRows = False
        Me.gridTable.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridTable.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridTable.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridTable.EnableHeadersVisualStyles = False
        Me.gridTable.Location = New System.Drawing.Point(40, 106)
        Me.gridTable.Name = "gridTable"
        Me.gridTable.ReadOnly = True
        Me.gridTable.RowHeadersVisible = False
        Me.gridTable.Size = New System.Drawing.Size(626, 313)
        Me.gridTable.TabIndex = 0
        '
        'lblTsMode
        '
        Me.lblTsMode.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblTsMode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTsMode.Location = New System.Drawing.Point(12, 9)
        Me.lblTsMode.Name = "lblTsMode"
        Me.lblTsMode.Size = New System.Drawing.Size(212, 16)
        Me.lblTsMode.TabIndex = 64
        Me.lblTsMode.Text = "Multiple Suct. Temp. combinations used"
        '
        'lblPs
        '
        Me.lblPs.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblPs.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPs.Location = New System.Drawing.Point(12, 27)
        Me.lblPs.Name = "lblPs"
        Me.lblPs.Size = New System.Drawing.Size(212, 16)
        Me.lblPs.TabIndex = 65
        Me.lblPs.Text = "Ps"
        '
        'lblPd
        '
        Me.lblPd.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblPd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPd.Location = New System.Drawing.Point(12, 47)
        Me.lblPd.Name = "lblPd"
        Me.lblPd.Size = New System.Drawing.Size(212, 16)
        Me.lblPd.TabIndex = 66
        Me.lblPd.Text = "Pd"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(40, 87)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(626, 16)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "RPM"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(4, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 316)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "LS"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmLSSafetyMap_CellDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(674, 431)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblPd)
        Me.Controls.Add(Me.lblPs)
        Me.Controls.Add(Me.lblTsMode)
        Me.Controls.Add(Me.gridTable)
        Me.MinimizeBox = False
        Me.Name = "frmLSSafetyMap_CellDetails"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Load Step Safety Map - Details"
        CType(Me.gridTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridTable As System.Windows.Forms.DataGridView
    Friend WithEvents lblTsMode As System.Windows.Forms.Label
    Friend WithEvents lblPs As System.Windows.Forms.Label
    Friend WithEvents lblPd As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
