<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class temp_form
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
        Me.MSChart3 = New AxMSChart20Lib.AxMSChart
        CType(Me.MSChart3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MSChart3
        '
        Me.MSChart3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MSChart3.Location = New System.Drawing.Point(0, 0)
        Me.MSChart3.Name = "MSChart3"
        Me.MSChart3.Size = New System.Drawing.Size(560, 360)
        Me.MSChart3.TabIndex = 0
        '
        'temp_form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 360)
        Me.Controls.Add(Me.MSChart3)
        Me.Name = "temp_form"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TEMPERATURE"
        CType(Me.MSChart3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MSChart3 As AxMSChart20Lib.AxMSChart
End Class
