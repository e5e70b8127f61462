<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class factory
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
        Me.Frame20mA = New System.Windows.Forms.GroupBox
        Me.Frame4mA = New System.Windows.Forms.GroupBox
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.Frame7 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.Frame20mA.SuspendLayout()
        Me.Frame4mA.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame20mA
        '
        Me.Frame20mA.Controls.Add(Me.Button2)
        Me.Frame20mA.Controls.Add(Me.Button1)
        Me.Frame20mA.Controls.Add(Me.TextBox1)
        Me.Frame20mA.Controls.Add(Me.Label1)
        Me.Frame20mA.Location = New System.Drawing.Point(12, 12)
        Me.Frame20mA.Name = "Frame20mA"
        Me.Frame20mA.Size = New System.Drawing.Size(260, 128)
        Me.Frame20mA.TabIndex = 0
        Me.Frame20mA.TabStop = False
        Me.Frame20mA.Text = "DAC 20 mA calibration"
        Me.Frame20mA.Visible = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "DAC count"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(110, 25)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(135, 21)
        Me.TextBox1.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(10, 82)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "SEND"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(145, 82)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 30)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "EXIT"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Frame4mA
        '
        Me.Frame4mA.Controls.Add(Me.Button4)
        Me.Frame4mA.Controls.Add(Me.Button3)
        Me.Frame4mA.Controls.Add(Me.TextBox2)
        Me.Frame4mA.Controls.Add(Me.Label2)
        Me.Frame4mA.Location = New System.Drawing.Point(286, 12)
        Me.Frame4mA.Name = "Frame4mA"
        Me.Frame4mA.Size = New System.Drawing.Size(260, 128)
        Me.Frame4mA.TabIndex = 1
        Me.Frame4mA.TabStop = False
        Me.Frame4mA.Text = "DAC 4 mA calibration"
        Me.Frame4mA.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "DAC count"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(110, 25)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(135, 21)
        Me.TextBox2.TabIndex = 1
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(10, 82)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 30)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "SEND"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(145, 82)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(100, 30)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "EXIT"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Frame5
        '
        Me.Frame5.Controls.Add(Me.Button6)
        Me.Frame5.Controls.Add(Me.Button5)
        Me.Frame5.Controls.Add(Me.Label3)
        Me.Frame5.Location = New System.Drawing.Point(12, 152)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(260, 128)
        Me.Frame5.TabIndex = 2
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Ntemp Radar calibration"
        Me.Frame5.Visible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(235, 40)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Send the Ntemp calibration request to the radar."
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(10, 82)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(100, 30)
        Me.Button5.TabIndex = 1
        Me.Button5.Text = "SEND"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(145, 82)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(100, 30)
        Me.Button6.TabIndex = 2
        Me.Button6.Text = "EXIT"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Frame7
        '
        Me.Frame7.Controls.Add(Me.Button8)
        Me.Frame7.Controls.Add(Me.Button7)
        Me.Frame7.Controls.Add(Me.TextBox3)
        Me.Frame7.Controls.Add(Me.Label4)
        Me.Frame7.Controls.Add(Me.Label17)
        Me.Frame7.Location = New System.Drawing.Point(286, 152)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(260, 128)
        Me.Frame7.TabIndex = 3
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Ntemp Transducer calibration"
        Me.Frame7.Visible = False
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(10, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(235, 20)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Ready"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 20)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Ntemp value"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(110, 49)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(135, 21)
        Me.TextBox3.TabIndex = 2
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(10, 82)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(100, 30)
        Me.Button7.TabIndex = 3
        Me.Button7.Text = "SEND"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(145, 82)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(100, 30)
        Me.Button8.TabIndex = 4
        Me.Button8.Text = "EXIT"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(12, 292)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(534, 22)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = ""
        '
        'factory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(558, 326)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame4mA)
        Me.Controls.Add(Me.Frame20mA)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "factory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Factory Settings"
        Me.Frame20mA.ResumeLayout(False)
        Me.Frame20mA.PerformLayout()
        Me.Frame4mA.ResumeLayout(False)
        Me.Frame4mA.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Frame20mA As System.Windows.Forms.GroupBox
    Friend WithEvents Frame4mA As System.Windows.Forms.GroupBox
    Friend WithEvents Frame5 As System.Windows.Forms.GroupBox
    Friend WithEvents Frame7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
