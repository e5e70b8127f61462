<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diagnostic_form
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(diagnostic_form))
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.ER6 = New System.Windows.Forms.Label
        Me.ER7 = New System.Windows.Forms.Label
        Me.ER4 = New System.Windows.Forms.Label
        Me.ER5 = New System.Windows.Forms.Label
        Me.ER3 = New System.Windows.Forms.Label
        Me.ER2 = New System.Windows.Forms.Label
        Me.ER1 = New System.Windows.Forms.Label
        Me.ER0 = New System.Windows.Forms.Label
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.Frame1.Controls.Add(Me.ER6)
        Me.Frame1.Controls.Add(Me.ER7)
        Me.Frame1.Controls.Add(Me.ER4)
        Me.Frame1.Controls.Add(Me.ER5)
        Me.Frame1.Controls.Add(Me.ER3)
        Me.Frame1.Controls.Add(Me.ER2)
        Me.Frame1.Controls.Add(Me.ER1)
        Me.Frame1.Controls.Add(Me.ER0)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.Location = New System.Drawing.Point(30, 13)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Frame1.Size = New System.Drawing.Size(266, 274)
        Me.Frame1.TabIndex = 30
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "ERROR STATUS"
        '
        'ER6
        '
        Me.ER6.AutoSize = True
        Me.ER6.BackColor = System.Drawing.SystemColors.Info
        Me.ER6.Location = New System.Drawing.Point(20, 185)
        Me.ER6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ER6.Name = "ER6"
        Me.ER6.Size = New System.Drawing.Size(64, 15)
        Me.ER6.TabIndex = 7
        Me.ER6.Text = "  SCI error"
        '
        'ER7
        '
        Me.ER7.AutoSize = True
        Me.ER7.BackColor = System.Drawing.SystemColors.Info
        Me.ER7.Location = New System.Drawing.Point(20, 156)
        Me.ER7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ER7.Name = "ER7"
        Me.ER7.Size = New System.Drawing.Size(50, 15)
        Me.ER7.TabIndex = 6
        Me.ER7.Text = "  noise  "
        '
        'ER4
        '
        Me.ER4.AutoSize = True
        Me.ER4.BackColor = System.Drawing.SystemColors.Info
        Me.ER4.Location = New System.Drawing.Point(20, 123)
        Me.ER4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ER4.Name = "ER4"
        Me.ER4.Size = New System.Drawing.Size(155, 15)
        Me.ER4.TabIndex = 5
        Me.ER4.Text = "  blanking pulse too short  "
        '
        'ER5
        '
        Me.ER5.AutoSize = True
        Me.ER5.BackColor = System.Drawing.SystemColors.Info
        Me.ER5.Location = New System.Drawing.Point(20, 92)
        Me.ER5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ER5.Name = "ER5"
        Me.ER5.Size = New System.Drawing.Size(114, 15)
        Me.ER5.TabIndex = 4
        Me.ER5.Text = "  temp. sensor fail  "
        '
        'ER3
        '
        Me.ER3.AutoSize = True
        Me.ER3.BackColor = System.Drawing.SystemColors.Info
        Me.ER3.Location = New System.Drawing.Point(20, 61)
        Me.ER3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ER3.Name = "ER3"
        Me.ER3.Size = New System.Drawing.Size(87, 15)
        Me.ER3.TabIndex = 3
        Me.ER3.Text = "  echo timeout"
        '
        'ER2
        '
        Me.ER2.AutoSize = True
        Me.ER2.BackColor = System.Drawing.Color.Green
        Me.ER2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ER2.Location = New System.Drawing.Point(20, 31)
        Me.ER2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ER2.Name = "ER2"
        Me.ER2.Size = New System.Drawing.Size(85, 15)
        Me.ER2.TabIndex = 2
        Me.ER2.Text = "  loss of echo "
        '
        'ER1
        '
        Me.ER1.AutoSize = True
        Me.ER1.BackColor = System.Drawing.SystemColors.Info
        Me.ER1.Location = New System.Drawing.Point(20, 244)
        Me.ER1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ER1.Name = "ER1"
        Me.ER1.Size = New System.Drawing.Size(13, 15)
        Me.ER1.TabIndex = 1
        Me.ER1.Text = "  "
        Me.ER1.Visible = False
        '
        'ER0
        '
        Me.ER0.AutoSize = True
        Me.ER0.BackColor = System.Drawing.SystemColors.Info
        Me.ER0.Location = New System.Drawing.Point(20, 218)
        Me.ER0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ER0.Name = "ER0"
        Me.ER0.Size = New System.Drawing.Size(13, 15)
        Me.ER0.TabIndex = 0
        Me.ER0.Text = "  "
        Me.ER0.Visible = False
        '
        'ReSize1
        '
        Me.ReSize1.About = Nothing
        Me.ReSize1.AutoCenterFormOnLoad = False
        Me.ReSize1.Enabled = True
        Me.ReSize1.HostContainer = Me
        Me.ReSize1.InitialHostContainerHeight = 323.0R
        Me.ReSize1.InitialHostContainerWidth = 323.0R
        Me.ReSize1.Tag = Nothing
        '
        'diagnostic_form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(323, 323)
        Me.ControlBox = False
        Me.Controls.Add(Me.Frame1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "diagnostic_form"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "error diagnostic"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents ER6 As System.Windows.Forms.Label
    Friend WithEvents ER7 As System.Windows.Forms.Label
    Friend WithEvents ER4 As System.Windows.Forms.Label
    Friend WithEvents ER5 As System.Windows.Forms.Label
    Friend WithEvents ER3 As System.Windows.Forms.Label
    Friend WithEvents ER2 As System.Windows.Forms.Label
    Friend WithEvents ER1 As System.Windows.Forms.Label
    Friend WithEvents ER0 As System.Windows.Forms.Label
    Friend WithEvents ReSize1 As LarcomAndYoung.Windows.Forms.ReSize
End Class
