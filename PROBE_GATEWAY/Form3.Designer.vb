<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.command1 = New System.Windows.Forms.Button()
        Me.command3 = New System.Windows.Forms.Button()
        Me.command5 = New System.Windows.Forms.Button()
        Me.command2 = New System.Windows.Forms.Button()
        Me.command4 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.MSChart1 = New AxMSChart20Lib.AxMSChart()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MSChart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'command1
        '
        Me.command1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.command1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.command1.Location = New System.Drawing.Point(33, 555)
        Me.command1.Name = "command1"
        Me.command1.Size = New System.Drawing.Size(233, 44)
        Me.command1.TabIndex = 1
        Me.command1.Text = "Freeze/Update WindowOut"
        Me.command1.UseVisualStyleBackColor = False
        '
        'command3
        '
        Me.command3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.command3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.command3.Location = New System.Drawing.Point(33, 621)
        Me.command3.Name = "command3"
        Me.command3.Size = New System.Drawing.Size(133, 44)
        Me.command3.TabIndex = 2
        Me.command3.Text = "WindowOutMin"
        Me.command3.UseVisualStyleBackColor = False
        '
        'command5
        '
        Me.command5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.command5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.command5.Location = New System.Drawing.Point(173, 621)
        Me.command5.Name = "command5"
        Me.command5.Size = New System.Drawing.Size(147, 44)
        Me.command5.TabIndex = 3
        Me.command5.Text = "WindowOutMax"
        Me.command5.UseVisualStyleBackColor = False
        '
        'command2
        '
        Me.command2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.command2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.command2.Location = New System.Drawing.Point(285, 555)
        Me.command2.Name = "command2"
        Me.command2.Size = New System.Drawing.Size(178, 44)
        Me.command2.TabIndex = 4
        Me.command2.Text = "Save profile to file "
        Me.command2.UseVisualStyleBackColor = False
        '
        'command4
        '
        Me.command4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.command4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.command4.Location = New System.Drawing.Point(343, 621)
        Me.command4.Name = "command4"
        Me.command4.Size = New System.Drawing.Size(169, 44)
        Me.command4.TabIndex = 5
        Me.command4.Text = "Clear WindowOut"
        Me.command4.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Info
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(664, 570)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(478, 29)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "distance to selected point  = "
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Info
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(664, 599)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(478, 26)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "WindowOutMin: "
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Info
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(664, 625)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(478, 30)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "WindowOutMax:   "
        '
        'Picture1
        '
        Me.Picture1.Location = New System.Drawing.Point(772, 671)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(117, 58)
        Me.Picture1.TabIndex = 10
        Me.Picture1.TabStop = False
        Me.Picture1.Visible = False
        '
        'ReSize1
        '
        Me.ReSize1.About = Nothing
        Me.ReSize1.AutoCenterFormOnLoad = False
        Me.ReSize1.Enabled = True
        Me.ReSize1.HostContainer = Me
        Me.ReSize1.InitialHostContainerHeight = 756.0R
        Me.ReSize1.InitialHostContainerWidth = 1199.0R
        Me.ReSize1.Tag = Nothing
        '
        'MSChart1
        '
        Me.MSChart1.DataSource = Nothing
        Me.MSChart1.Location = New System.Drawing.Point(5, 12)
        Me.MSChart1.Name = "MSChart1"
        Me.MSChart1.OcxState = CType(resources.GetObject("MSChart1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MSChart1.Size = New System.Drawing.Size(1011, 463)
        Me.MSChart1.TabIndex = 0
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1199, 756)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.command4)
        Me.Controls.Add(Me.command2)
        Me.Controls.Add(Me.command5)
        Me.Controls.Add(Me.command3)
        Me.Controls.Add(Me.command1)
        Me.Controls.Add(Me.MSChart1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Profile Display"
        Me.TopMost = True
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MSChart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MSChart1 As AxMSChart20Lib.AxMSChart
    Friend WithEvents command1 As System.Windows.Forms.Button
    Friend WithEvents command3 As System.Windows.Forms.Button
    Friend WithEvents command5 As System.Windows.Forms.Button
    Friend WithEvents command2 As System.Windows.Forms.Button
    Friend WithEvents command4 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents ReSize1 As LarcomAndYoung.Windows.Forms.ReSize
End Class
