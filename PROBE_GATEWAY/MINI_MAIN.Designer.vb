<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MINI_MAIN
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MINI_MAIN))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.TOOLS = New System.Windows.Forms.ToolStripMenuItem()
        Me.zonesetpoint = New System.Windows.Forms.ToolStripMenuItem()
        Me.SELALR = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ALSETPN = New System.Windows.Forms.Label()
        Me.ALSETP = New System.Windows.Forms.Label()
        Me.PWburstN = New System.Windows.Forms.Label()
        Me.PWburst = New System.Windows.Forms.Label()
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AllowMerge = False
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TOOLS})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(628, 41)
        Me.MenuStrip1.TabIndex = 4
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'TOOLS
        '
        Me.TOOLS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.zonesetpoint, Me.SELALR})
        Me.TOOLS.Name = "TOOLS"
        Me.TOOLS.Size = New System.Drawing.Size(112, 37)
        Me.TOOLS.Text = "mini_probe_tools"
        '
        'zonesetpoint
        '
        Me.zonesetpoint.Name = "zonesetpoint"
        Me.zonesetpoint.Size = New System.Drawing.Size(252, 22)
        Me.zonesetpoint.Text = "Relay On  Setpoint"
        '
        'SELALR
        '
        Me.SELALR.Name = "SELALR"
        Me.SELALR.Size = New System.Drawing.Size(252, 22)
        Me.SELALR.Text = "Select ALARM (20mA or 4mA)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(280, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 14)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Label1"
        '
        'ALSETPN
        '
        Me.ALSETPN.AutoSize = True
        Me.ALSETPN.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ALSETPN.Location = New System.Drawing.Point(235, 130)
        Me.ALSETPN.Name = "ALSETPN"
        Me.ALSETPN.Size = New System.Drawing.Size(127, 16)
        Me.ALSETPN.TabIndex = 43
        Me.ALSETPN.Text = "Relay On Setpoint "
        '
        'ALSETP
        '
        Me.ALSETP.AutoSize = True
        Me.ALSETP.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ALSETP.Location = New System.Drawing.Point(400, 130)
        Me.ALSETP.Name = "ALSETP"
        Me.ALSETP.Size = New System.Drawing.Size(16, 16)
        Me.ALSETP.TabIndex = 44
        Me.ALSETP.Text = "?"
        '
        'PWburstN
        '
        Me.PWburstN.AutoSize = True
        Me.PWburstN.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWburstN.Location = New System.Drawing.Point(235, 157)
        Me.PWburstN.Name = "PWburstN"
        Me.PWburstN.Size = New System.Drawing.Size(89, 16)
        Me.PWburstN.TabIndex = 45
        Me.PWburstN.Text = "ALARM FOR "
        '
        'PWburst
        '
        Me.PWburst.AutoSize = True
        Me.PWburst.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWburst.Location = New System.Drawing.Point(400, 157)
        Me.PWburst.Name = "PWburst"
        Me.PWburst.Size = New System.Drawing.Size(16, 16)
        Me.PWburst.TabIndex = 46
        Me.PWburst.Text = "?"
        '
        'ReSize1
        '
        Me.ReSize1.About = Nothing
        Me.ReSize1.AutoCenterFormOnLoad = False
        Me.ReSize1.Enabled = True
        Me.ReSize1.HostContainer = Me
        Me.ReSize1.InitialHostContainerHeight = 425.0R
        Me.ReSize1.InitialHostContainerWidth = 628.0R
        Me.ReSize1.Tag = Nothing
        '
        'MINI_MAIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(628, 425)
        Me.Controls.Add(Me.PWburst)
        Me.Controls.Add(Me.PWburstN)
        Me.Controls.Add(Me.ALSETP)
        Me.Controls.Add(Me.ALSETPN)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MINI_MAIN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "MINI_PROBE_DATA"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents TOOLS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zonesetpoint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SELALR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ALSETPN As System.Windows.Forms.Label
    Friend WithEvents ALSETP As System.Windows.Forms.Label
    Friend WithEvents PWburstN As System.Windows.Forms.Label
    Friend WithEvents PWburst As System.Windows.Forms.Label
    Friend WithEvents ReSize1 As LarcomAndYoung.Windows.Forms.ReSize
End Class
