<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SensorStatusForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SensorStatusForm))
        Me.SensorStatus = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.ST_53 = New System.Windows.Forms.Label
        Me.SID_53 = New System.Windows.Forms.Label
        Me.ST_52 = New System.Windows.Forms.Label
        Me.ST_51 = New System.Windows.Forms.Label
        Me.ST_50 = New System.Windows.Forms.Label
        Me.ST_49 = New System.Windows.Forms.Label
        Me.SID_52 = New System.Windows.Forms.Label
        Me.SID_51 = New System.Windows.Forms.Label
        Me.SID_50 = New System.Windows.Forms.Label
        Me.SID_49 = New System.Windows.Forms.Label
        Me.SID_48 = New System.Windows.Forms.Label
        Me.ST_48 = New System.Windows.Forms.Label
        Me.ST_47 = New System.Windows.Forms.Label
        Me.ST_46 = New System.Windows.Forms.Label
        Me.ST_45 = New System.Windows.Forms.Label
        Me.ST_44 = New System.Windows.Forms.Label
        Me.ST_43 = New System.Windows.Forms.Label
        Me.ST_42 = New System.Windows.Forms.Label
        Me.ST_41 = New System.Windows.Forms.Label
        Me.ST_40 = New System.Windows.Forms.Label
        Me.ST_39 = New System.Windows.Forms.Label
        Me.ST_38 = New System.Windows.Forms.Label
        Me.ST_37 = New System.Windows.Forms.Label
        Me.ST_36 = New System.Windows.Forms.Label
        Me.SID_47 = New System.Windows.Forms.Label
        Me.SID_46 = New System.Windows.Forms.Label
        Me.SID_45 = New System.Windows.Forms.Label
        Me.SID_44 = New System.Windows.Forms.Label
        Me.SID_43 = New System.Windows.Forms.Label
        Me.SID_42 = New System.Windows.Forms.Label
        Me.SID_41 = New System.Windows.Forms.Label
        Me.SID_40 = New System.Windows.Forms.Label
        Me.SID_39 = New System.Windows.Forms.Label
        Me.SID_38 = New System.Windows.Forms.Label
        Me.SID_37 = New System.Windows.Forms.Label
        Me.SID_36 = New System.Windows.Forms.Label
        Me.SID_35 = New System.Windows.Forms.Label
        Me.ST_35 = New System.Windows.Forms.Label
        Me.ST_34 = New System.Windows.Forms.Label
        Me.ST_33 = New System.Windows.Forms.Label
        Me.ST_32 = New System.Windows.Forms.Label
        Me.ST_31 = New System.Windows.Forms.Label
        Me.SID_34 = New System.Windows.Forms.Label
        Me.SID_33 = New System.Windows.Forms.Label
        Me.SID_32 = New System.Windows.Forms.Label
        Me.SID_31 = New System.Windows.Forms.Label
        Me.SID_30 = New System.Windows.Forms.Label
        Me.ST_30 = New System.Windows.Forms.Label
        Me.Button14 = New System.Windows.Forms.Button
        Me.ST_29 = New System.Windows.Forms.Label
        Me.ST_28 = New System.Windows.Forms.Label
        Me.ST_27 = New System.Windows.Forms.Label
        Me.ST_26 = New System.Windows.Forms.Label
        Me.ST_25 = New System.Windows.Forms.Label
        Me.ST_24 = New System.Windows.Forms.Label
        Me.ST_23 = New System.Windows.Forms.Label
        Me.ST_22 = New System.Windows.Forms.Label
        Me.ST_21 = New System.Windows.Forms.Label
        Me.ST_20 = New System.Windows.Forms.Label
        Me.ST_19 = New System.Windows.Forms.Label
        Me.ST_18 = New System.Windows.Forms.Label
        Me.ST_17 = New System.Windows.Forms.Label
        Me.ST_16 = New System.Windows.Forms.Label
        Me.ST_15 = New System.Windows.Forms.Label
        Me.ST_14 = New System.Windows.Forms.Label
        Me.ST_13 = New System.Windows.Forms.Label
        Me.ST_12 = New System.Windows.Forms.Label
        Me.ST_11 = New System.Windows.Forms.Label
        Me.ST_10 = New System.Windows.Forms.Label
        Me.ST_9 = New System.Windows.Forms.Label
        Me.ST_8 = New System.Windows.Forms.Label
        Me.ST_7 = New System.Windows.Forms.Label
        Me.ST_6 = New System.Windows.Forms.Label
        Me.ST_5 = New System.Windows.Forms.Label
        Me.ST_4 = New System.Windows.Forms.Label
        Me.ST_3 = New System.Windows.Forms.Label
        Me.ST_2 = New System.Windows.Forms.Label
        Me.ST_1 = New System.Windows.Forms.Label
        Me.ST_0 = New System.Windows.Forms.Label
        Me.SID_29 = New System.Windows.Forms.Label
        Me.SID_28 = New System.Windows.Forms.Label
        Me.SID_27 = New System.Windows.Forms.Label
        Me.SID_26 = New System.Windows.Forms.Label
        Me.SID_25 = New System.Windows.Forms.Label
        Me.SID_24 = New System.Windows.Forms.Label
        Me.SID_23 = New System.Windows.Forms.Label
        Me.SID_22 = New System.Windows.Forms.Label
        Me.SID_21 = New System.Windows.Forms.Label
        Me.SID_20 = New System.Windows.Forms.Label
        Me.SID_19 = New System.Windows.Forms.Label
        Me.SID_18 = New System.Windows.Forms.Label
        Me.SID_17 = New System.Windows.Forms.Label
        Me.SID_16 = New System.Windows.Forms.Label
        Me.SID_15 = New System.Windows.Forms.Label
        Me.SID_14 = New System.Windows.Forms.Label
        Me.SID_13 = New System.Windows.Forms.Label
        Me.SID_12 = New System.Windows.Forms.Label
        Me.SID_11 = New System.Windows.Forms.Label
        Me.SID_10 = New System.Windows.Forms.Label
        Me.SID_9 = New System.Windows.Forms.Label
        Me.SID_8 = New System.Windows.Forms.Label
        Me.SID_7 = New System.Windows.Forms.Label
        Me.SID_6 = New System.Windows.Forms.Label
        Me.SID_5 = New System.Windows.Forms.Label
        Me.SID_4 = New System.Windows.Forms.Label
        Me.SID_3 = New System.Windows.Forms.Label
        Me.SID_2 = New System.Windows.Forms.Label
        Me.SID_1 = New System.Windows.Forms.Label
        Me.SID_0 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ReSize1 = New LarcomAndYoung.Windows.Forms.ReSize(Me.components)
        Me.SensorStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'SensorStatus
        '
        Me.SensorStatus.BackColor = System.Drawing.Color.PaleTurquoise
        Me.SensorStatus.Controls.Add(Me.Button1)
        Me.SensorStatus.Controls.Add(Me.ST_53)
        Me.SensorStatus.Controls.Add(Me.SID_53)
        Me.SensorStatus.Controls.Add(Me.ST_52)
        Me.SensorStatus.Controls.Add(Me.ST_51)
        Me.SensorStatus.Controls.Add(Me.ST_50)
        Me.SensorStatus.Controls.Add(Me.ST_49)
        Me.SensorStatus.Controls.Add(Me.SID_52)
        Me.SensorStatus.Controls.Add(Me.SID_51)
        Me.SensorStatus.Controls.Add(Me.SID_50)
        Me.SensorStatus.Controls.Add(Me.SID_49)
        Me.SensorStatus.Controls.Add(Me.SID_48)
        Me.SensorStatus.Controls.Add(Me.ST_48)
        Me.SensorStatus.Controls.Add(Me.ST_47)
        Me.SensorStatus.Controls.Add(Me.ST_46)
        Me.SensorStatus.Controls.Add(Me.ST_45)
        Me.SensorStatus.Controls.Add(Me.ST_44)
        Me.SensorStatus.Controls.Add(Me.ST_43)
        Me.SensorStatus.Controls.Add(Me.ST_42)
        Me.SensorStatus.Controls.Add(Me.ST_41)
        Me.SensorStatus.Controls.Add(Me.ST_40)
        Me.SensorStatus.Controls.Add(Me.ST_39)
        Me.SensorStatus.Controls.Add(Me.ST_38)
        Me.SensorStatus.Controls.Add(Me.ST_37)
        Me.SensorStatus.Controls.Add(Me.ST_36)
        Me.SensorStatus.Controls.Add(Me.SID_47)
        Me.SensorStatus.Controls.Add(Me.SID_46)
        Me.SensorStatus.Controls.Add(Me.SID_45)
        Me.SensorStatus.Controls.Add(Me.SID_44)
        Me.SensorStatus.Controls.Add(Me.SID_43)
        Me.SensorStatus.Controls.Add(Me.SID_42)
        Me.SensorStatus.Controls.Add(Me.SID_41)
        Me.SensorStatus.Controls.Add(Me.SID_40)
        Me.SensorStatus.Controls.Add(Me.SID_39)
        Me.SensorStatus.Controls.Add(Me.SID_38)
        Me.SensorStatus.Controls.Add(Me.SID_37)
        Me.SensorStatus.Controls.Add(Me.SID_36)
        Me.SensorStatus.Controls.Add(Me.SID_35)
        Me.SensorStatus.Controls.Add(Me.ST_35)
        Me.SensorStatus.Controls.Add(Me.ST_34)
        Me.SensorStatus.Controls.Add(Me.ST_33)
        Me.SensorStatus.Controls.Add(Me.ST_32)
        Me.SensorStatus.Controls.Add(Me.ST_31)
        Me.SensorStatus.Controls.Add(Me.SID_34)
        Me.SensorStatus.Controls.Add(Me.SID_33)
        Me.SensorStatus.Controls.Add(Me.SID_32)
        Me.SensorStatus.Controls.Add(Me.SID_31)
        Me.SensorStatus.Controls.Add(Me.SID_30)
        Me.SensorStatus.Controls.Add(Me.ST_30)
        Me.SensorStatus.Controls.Add(Me.Button14)
        Me.SensorStatus.Controls.Add(Me.ST_29)
        Me.SensorStatus.Controls.Add(Me.ST_28)
        Me.SensorStatus.Controls.Add(Me.ST_27)
        Me.SensorStatus.Controls.Add(Me.ST_26)
        Me.SensorStatus.Controls.Add(Me.ST_25)
        Me.SensorStatus.Controls.Add(Me.ST_24)
        Me.SensorStatus.Controls.Add(Me.ST_23)
        Me.SensorStatus.Controls.Add(Me.ST_22)
        Me.SensorStatus.Controls.Add(Me.ST_21)
        Me.SensorStatus.Controls.Add(Me.ST_20)
        Me.SensorStatus.Controls.Add(Me.ST_19)
        Me.SensorStatus.Controls.Add(Me.ST_18)
        Me.SensorStatus.Controls.Add(Me.ST_17)
        Me.SensorStatus.Controls.Add(Me.ST_16)
        Me.SensorStatus.Controls.Add(Me.ST_15)
        Me.SensorStatus.Controls.Add(Me.ST_14)
        Me.SensorStatus.Controls.Add(Me.ST_13)
        Me.SensorStatus.Controls.Add(Me.ST_12)
        Me.SensorStatus.Controls.Add(Me.ST_11)
        Me.SensorStatus.Controls.Add(Me.ST_10)
        Me.SensorStatus.Controls.Add(Me.ST_9)
        Me.SensorStatus.Controls.Add(Me.ST_8)
        Me.SensorStatus.Controls.Add(Me.ST_7)
        Me.SensorStatus.Controls.Add(Me.ST_6)
        Me.SensorStatus.Controls.Add(Me.ST_5)
        Me.SensorStatus.Controls.Add(Me.ST_4)
        Me.SensorStatus.Controls.Add(Me.ST_3)
        Me.SensorStatus.Controls.Add(Me.ST_2)
        Me.SensorStatus.Controls.Add(Me.ST_1)
        Me.SensorStatus.Controls.Add(Me.ST_0)
        Me.SensorStatus.Controls.Add(Me.SID_29)
        Me.SensorStatus.Controls.Add(Me.SID_28)
        Me.SensorStatus.Controls.Add(Me.SID_27)
        Me.SensorStatus.Controls.Add(Me.SID_26)
        Me.SensorStatus.Controls.Add(Me.SID_25)
        Me.SensorStatus.Controls.Add(Me.SID_24)
        Me.SensorStatus.Controls.Add(Me.SID_23)
        Me.SensorStatus.Controls.Add(Me.SID_22)
        Me.SensorStatus.Controls.Add(Me.SID_21)
        Me.SensorStatus.Controls.Add(Me.SID_20)
        Me.SensorStatus.Controls.Add(Me.SID_19)
        Me.SensorStatus.Controls.Add(Me.SID_18)
        Me.SensorStatus.Controls.Add(Me.SID_17)
        Me.SensorStatus.Controls.Add(Me.SID_16)
        Me.SensorStatus.Controls.Add(Me.SID_15)
        Me.SensorStatus.Controls.Add(Me.SID_14)
        Me.SensorStatus.Controls.Add(Me.SID_13)
        Me.SensorStatus.Controls.Add(Me.SID_12)
        Me.SensorStatus.Controls.Add(Me.SID_11)
        Me.SensorStatus.Controls.Add(Me.SID_10)
        Me.SensorStatus.Controls.Add(Me.SID_9)
        Me.SensorStatus.Controls.Add(Me.SID_8)
        Me.SensorStatus.Controls.Add(Me.SID_7)
        Me.SensorStatus.Controls.Add(Me.SID_6)
        Me.SensorStatus.Controls.Add(Me.SID_5)
        Me.SensorStatus.Controls.Add(Me.SID_4)
        Me.SensorStatus.Controls.Add(Me.SID_3)
        Me.SensorStatus.Controls.Add(Me.SID_2)
        Me.SensorStatus.Controls.Add(Me.SID_1)
        Me.SensorStatus.Controls.Add(Me.SID_0)
        Me.SensorStatus.Controls.Add(Me.Label1)
        Me.SensorStatus.Controls.Add(Me.Label7)
        Me.SensorStatus.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SensorStatus.Location = New System.Drawing.Point(32, 23)
        Me.SensorStatus.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SensorStatus.Name = "SensorStatus"
        Me.SensorStatus.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.SensorStatus.Size = New System.Drawing.Size(608, 611)
        Me.SensorStatus.TabIndex = 31
        Me.SensorStatus.TabStop = False
        Me.SensorStatus.Text = "Communication to Sensors"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(482, 532)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 38)
        Me.Button1.TabIndex = 112
        Me.Button1.Text = "EXIT"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ST_53
        '
        Me.ST_53.AutoSize = True
        Me.ST_53.BackColor = System.Drawing.SystemColors.Info
        Me.ST_53.Location = New System.Drawing.Point(325, 576)
        Me.ST_53.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_53.Name = "ST_53"
        Me.ST_53.Size = New System.Drawing.Size(49, 16)
        Me.ST_53.TabIndex = 111
        Me.ST_53.Text = "DOWN"
        '
        'SID_53
        '
        Me.SID_53.AutoSize = True
        Me.SID_53.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_53.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_53.Location = New System.Drawing.Point(292, 576)
        Me.SID_53.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_53.Name = "SID_53"
        Me.SID_53.Size = New System.Drawing.Size(16, 16)
        Me.SID_53.TabIndex = 110
        Me.SID_53.Text = "  "
        '
        'ST_52
        '
        Me.ST_52.AutoSize = True
        Me.ST_52.BackColor = System.Drawing.SystemColors.Info
        Me.ST_52.Location = New System.Drawing.Point(325, 545)
        Me.ST_52.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_52.Name = "ST_52"
        Me.ST_52.Size = New System.Drawing.Size(49, 16)
        Me.ST_52.TabIndex = 109
        Me.ST_52.Text = "DOWN"
        '
        'ST_51
        '
        Me.ST_51.AutoSize = True
        Me.ST_51.BackColor = System.Drawing.SystemColors.Info
        Me.ST_51.Location = New System.Drawing.Point(325, 514)
        Me.ST_51.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_51.Name = "ST_51"
        Me.ST_51.Size = New System.Drawing.Size(49, 16)
        Me.ST_51.TabIndex = 108
        Me.ST_51.Text = "DOWN"
        '
        'ST_50
        '
        Me.ST_50.AutoSize = True
        Me.ST_50.BackColor = System.Drawing.SystemColors.Info
        Me.ST_50.Location = New System.Drawing.Point(325, 482)
        Me.ST_50.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_50.Name = "ST_50"
        Me.ST_50.Size = New System.Drawing.Size(49, 16)
        Me.ST_50.TabIndex = 107
        Me.ST_50.Text = "DOWN"
        '
        'ST_49
        '
        Me.ST_49.AutoSize = True
        Me.ST_49.BackColor = System.Drawing.SystemColors.Info
        Me.ST_49.Location = New System.Drawing.Point(325, 454)
        Me.ST_49.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_49.Name = "ST_49"
        Me.ST_49.Size = New System.Drawing.Size(49, 16)
        Me.ST_49.TabIndex = 106
        Me.ST_49.Text = "DOWN"
        '
        'SID_52
        '
        Me.SID_52.AutoSize = True
        Me.SID_52.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_52.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_52.Location = New System.Drawing.Point(292, 545)
        Me.SID_52.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_52.Name = "SID_52"
        Me.SID_52.Size = New System.Drawing.Size(16, 16)
        Me.SID_52.TabIndex = 105
        Me.SID_52.Text = "  "
        '
        'SID_51
        '
        Me.SID_51.AutoSize = True
        Me.SID_51.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_51.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_51.Location = New System.Drawing.Point(292, 514)
        Me.SID_51.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_51.Name = "SID_51"
        Me.SID_51.Size = New System.Drawing.Size(16, 16)
        Me.SID_51.TabIndex = 104
        Me.SID_51.Text = "  "
        '
        'SID_50
        '
        Me.SID_50.AutoSize = True
        Me.SID_50.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_50.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_50.Location = New System.Drawing.Point(292, 482)
        Me.SID_50.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_50.Name = "SID_50"
        Me.SID_50.Size = New System.Drawing.Size(16, 16)
        Me.SID_50.TabIndex = 103
        Me.SID_50.Text = "  "
        '
        'SID_49
        '
        Me.SID_49.AutoSize = True
        Me.SID_49.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_49.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_49.Location = New System.Drawing.Point(292, 454)
        Me.SID_49.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_49.Name = "SID_49"
        Me.SID_49.Size = New System.Drawing.Size(16, 16)
        Me.SID_49.TabIndex = 102
        Me.SID_49.Text = "  "
        '
        'SID_48
        '
        Me.SID_48.AutoSize = True
        Me.SID_48.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_48.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_48.Location = New System.Drawing.Point(292, 424)
        Me.SID_48.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_48.Name = "SID_48"
        Me.SID_48.Size = New System.Drawing.Size(16, 16)
        Me.SID_48.TabIndex = 101
        Me.SID_48.Text = "  "
        '
        'ST_48
        '
        Me.ST_48.AutoSize = True
        Me.ST_48.BackColor = System.Drawing.SystemColors.Info
        Me.ST_48.Location = New System.Drawing.Point(325, 424)
        Me.ST_48.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_48.Name = "ST_48"
        Me.ST_48.Size = New System.Drawing.Size(49, 16)
        Me.ST_48.TabIndex = 100
        Me.ST_48.Text = "DOWN"
        '
        'ST_47
        '
        Me.ST_47.AutoSize = True
        Me.ST_47.BackColor = System.Drawing.SystemColors.Info
        Me.ST_47.Location = New System.Drawing.Point(325, 393)
        Me.ST_47.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_47.Name = "ST_47"
        Me.ST_47.Size = New System.Drawing.Size(49, 16)
        Me.ST_47.TabIndex = 99
        Me.ST_47.Text = "DOWN"
        '
        'ST_46
        '
        Me.ST_46.AutoSize = True
        Me.ST_46.BackColor = System.Drawing.SystemColors.Info
        Me.ST_46.Location = New System.Drawing.Point(325, 362)
        Me.ST_46.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_46.Name = "ST_46"
        Me.ST_46.Size = New System.Drawing.Size(49, 16)
        Me.ST_46.TabIndex = 98
        Me.ST_46.Text = "DOWN"
        '
        'ST_45
        '
        Me.ST_45.AutoSize = True
        Me.ST_45.BackColor = System.Drawing.SystemColors.Info
        Me.ST_45.Location = New System.Drawing.Point(325, 331)
        Me.ST_45.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_45.Name = "ST_45"
        Me.ST_45.Size = New System.Drawing.Size(49, 16)
        Me.ST_45.TabIndex = 97
        Me.ST_45.Text = "DOWN"
        '
        'ST_44
        '
        Me.ST_44.AutoSize = True
        Me.ST_44.BackColor = System.Drawing.SystemColors.Info
        Me.ST_44.Location = New System.Drawing.Point(325, 303)
        Me.ST_44.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_44.Name = "ST_44"
        Me.ST_44.Size = New System.Drawing.Size(49, 16)
        Me.ST_44.TabIndex = 96
        Me.ST_44.Text = "DOWN"
        '
        'ST_43
        '
        Me.ST_43.AutoSize = True
        Me.ST_43.BackColor = System.Drawing.SystemColors.Info
        Me.ST_43.Location = New System.Drawing.Point(325, 276)
        Me.ST_43.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_43.Name = "ST_43"
        Me.ST_43.Size = New System.Drawing.Size(49, 16)
        Me.ST_43.TabIndex = 95
        Me.ST_43.Text = "DOWN"
        '
        'ST_42
        '
        Me.ST_42.AutoSize = True
        Me.ST_42.BackColor = System.Drawing.SystemColors.Info
        Me.ST_42.Location = New System.Drawing.Point(325, 253)
        Me.ST_42.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_42.Name = "ST_42"
        Me.ST_42.Size = New System.Drawing.Size(49, 16)
        Me.ST_42.TabIndex = 94
        Me.ST_42.Text = "DOWN"
        '
        'ST_41
        '
        Me.ST_41.AutoSize = True
        Me.ST_41.BackColor = System.Drawing.SystemColors.Info
        Me.ST_41.Location = New System.Drawing.Point(325, 224)
        Me.ST_41.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_41.Name = "ST_41"
        Me.ST_41.Size = New System.Drawing.Size(49, 16)
        Me.ST_41.TabIndex = 93
        Me.ST_41.Text = "DOWN"
        '
        'ST_40
        '
        Me.ST_40.AutoSize = True
        Me.ST_40.BackColor = System.Drawing.SystemColors.Info
        Me.ST_40.Location = New System.Drawing.Point(325, 193)
        Me.ST_40.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_40.Name = "ST_40"
        Me.ST_40.Size = New System.Drawing.Size(49, 16)
        Me.ST_40.TabIndex = 92
        Me.ST_40.Text = "DOWN"
        '
        'ST_39
        '
        Me.ST_39.AutoSize = True
        Me.ST_39.BackColor = System.Drawing.SystemColors.Info
        Me.ST_39.Location = New System.Drawing.Point(325, 165)
        Me.ST_39.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_39.Name = "ST_39"
        Me.ST_39.Size = New System.Drawing.Size(49, 16)
        Me.ST_39.TabIndex = 91
        Me.ST_39.Text = "DOWN"
        '
        'ST_38
        '
        Me.ST_38.AutoSize = True
        Me.ST_38.BackColor = System.Drawing.SystemColors.Info
        Me.ST_38.Location = New System.Drawing.Point(325, 134)
        Me.ST_38.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_38.Name = "ST_38"
        Me.ST_38.Size = New System.Drawing.Size(49, 16)
        Me.ST_38.TabIndex = 90
        Me.ST_38.Text = "DOWN"
        '
        'ST_37
        '
        Me.ST_37.AutoSize = True
        Me.ST_37.BackColor = System.Drawing.SystemColors.Info
        Me.ST_37.Location = New System.Drawing.Point(325, 103)
        Me.ST_37.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_37.Name = "ST_37"
        Me.ST_37.Size = New System.Drawing.Size(49, 16)
        Me.ST_37.TabIndex = 89
        Me.ST_37.Text = "DOWN"
        '
        'ST_36
        '
        Me.ST_36.AutoSize = True
        Me.ST_36.BackColor = System.Drawing.SystemColors.Info
        Me.ST_36.Location = New System.Drawing.Point(325, 70)
        Me.ST_36.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_36.Name = "ST_36"
        Me.ST_36.Size = New System.Drawing.Size(49, 16)
        Me.ST_36.TabIndex = 88
        Me.ST_36.Text = "DOWN"
        '
        'SID_47
        '
        Me.SID_47.AutoSize = True
        Me.SID_47.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_47.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_47.Location = New System.Drawing.Point(292, 393)
        Me.SID_47.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_47.Name = "SID_47"
        Me.SID_47.Size = New System.Drawing.Size(16, 16)
        Me.SID_47.TabIndex = 87
        Me.SID_47.Text = "  "
        '
        'SID_46
        '
        Me.SID_46.AutoSize = True
        Me.SID_46.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_46.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_46.Location = New System.Drawing.Point(292, 362)
        Me.SID_46.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_46.Name = "SID_46"
        Me.SID_46.Size = New System.Drawing.Size(16, 16)
        Me.SID_46.TabIndex = 86
        Me.SID_46.Text = "  "
        '
        'SID_45
        '
        Me.SID_45.AutoSize = True
        Me.SID_45.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_45.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_45.Location = New System.Drawing.Point(292, 331)
        Me.SID_45.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_45.Name = "SID_45"
        Me.SID_45.Size = New System.Drawing.Size(16, 16)
        Me.SID_45.TabIndex = 85
        Me.SID_45.Text = "  "
        '
        'SID_44
        '
        Me.SID_44.AutoSize = True
        Me.SID_44.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_44.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_44.Location = New System.Drawing.Point(292, 303)
        Me.SID_44.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_44.Name = "SID_44"
        Me.SID_44.Size = New System.Drawing.Size(16, 16)
        Me.SID_44.TabIndex = 84
        Me.SID_44.Text = "  "
        '
        'SID_43
        '
        Me.SID_43.AutoSize = True
        Me.SID_43.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_43.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_43.Location = New System.Drawing.Point(292, 276)
        Me.SID_43.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_43.Name = "SID_43"
        Me.SID_43.Size = New System.Drawing.Size(16, 16)
        Me.SID_43.TabIndex = 83
        Me.SID_43.Text = "  "
        '
        'SID_42
        '
        Me.SID_42.AutoSize = True
        Me.SID_42.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_42.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_42.Location = New System.Drawing.Point(292, 253)
        Me.SID_42.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_42.Name = "SID_42"
        Me.SID_42.Size = New System.Drawing.Size(16, 16)
        Me.SID_42.TabIndex = 82
        Me.SID_42.Text = "  "
        '
        'SID_41
        '
        Me.SID_41.AutoSize = True
        Me.SID_41.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_41.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_41.Location = New System.Drawing.Point(292, 224)
        Me.SID_41.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_41.Name = "SID_41"
        Me.SID_41.Size = New System.Drawing.Size(16, 16)
        Me.SID_41.TabIndex = 81
        Me.SID_41.Text = "  "
        '
        'SID_40
        '
        Me.SID_40.AutoSize = True
        Me.SID_40.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_40.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_40.Location = New System.Drawing.Point(292, 193)
        Me.SID_40.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_40.Name = "SID_40"
        Me.SID_40.Size = New System.Drawing.Size(16, 16)
        Me.SID_40.TabIndex = 80
        Me.SID_40.Text = "  "
        '
        'SID_39
        '
        Me.SID_39.AutoSize = True
        Me.SID_39.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_39.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_39.Location = New System.Drawing.Point(292, 165)
        Me.SID_39.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_39.Name = "SID_39"
        Me.SID_39.Size = New System.Drawing.Size(16, 16)
        Me.SID_39.TabIndex = 79
        Me.SID_39.Text = "  "
        '
        'SID_38
        '
        Me.SID_38.AutoSize = True
        Me.SID_38.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_38.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_38.Location = New System.Drawing.Point(292, 134)
        Me.SID_38.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_38.Name = "SID_38"
        Me.SID_38.Size = New System.Drawing.Size(16, 16)
        Me.SID_38.TabIndex = 78
        Me.SID_38.Text = "  "
        '
        'SID_37
        '
        Me.SID_37.AutoSize = True
        Me.SID_37.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_37.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_37.Location = New System.Drawing.Point(292, 103)
        Me.SID_37.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_37.Name = "SID_37"
        Me.SID_37.Size = New System.Drawing.Size(16, 16)
        Me.SID_37.TabIndex = 77
        Me.SID_37.Text = "  "
        '
        'SID_36
        '
        Me.SID_36.AutoSize = True
        Me.SID_36.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_36.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_36.Location = New System.Drawing.Point(292, 70)
        Me.SID_36.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_36.Name = "SID_36"
        Me.SID_36.Size = New System.Drawing.Size(16, 16)
        Me.SID_36.TabIndex = 76
        Me.SID_36.Text = "  "
        '
        'SID_35
        '
        Me.SID_35.AutoSize = True
        Me.SID_35.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_35.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_35.Location = New System.Drawing.Point(157, 576)
        Me.SID_35.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_35.Name = "SID_35"
        Me.SID_35.Size = New System.Drawing.Size(16, 16)
        Me.SID_35.TabIndex = 75
        Me.SID_35.Text = "  "
        '
        'ST_35
        '
        Me.ST_35.AutoSize = True
        Me.ST_35.BackColor = System.Drawing.SystemColors.Info
        Me.ST_35.Location = New System.Drawing.Point(190, 576)
        Me.ST_35.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_35.Name = "ST_35"
        Me.ST_35.Size = New System.Drawing.Size(49, 16)
        Me.ST_35.TabIndex = 74
        Me.ST_35.Text = "DOWN"
        '
        'ST_34
        '
        Me.ST_34.AutoSize = True
        Me.ST_34.BackColor = System.Drawing.SystemColors.Info
        Me.ST_34.Location = New System.Drawing.Point(190, 545)
        Me.ST_34.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_34.Name = "ST_34"
        Me.ST_34.Size = New System.Drawing.Size(49, 16)
        Me.ST_34.TabIndex = 73
        Me.ST_34.Text = "DOWN"
        '
        'ST_33
        '
        Me.ST_33.AutoSize = True
        Me.ST_33.BackColor = System.Drawing.SystemColors.Info
        Me.ST_33.Location = New System.Drawing.Point(190, 514)
        Me.ST_33.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_33.Name = "ST_33"
        Me.ST_33.Size = New System.Drawing.Size(49, 16)
        Me.ST_33.TabIndex = 72
        Me.ST_33.Text = "DOWN"
        '
        'ST_32
        '
        Me.ST_32.AutoSize = True
        Me.ST_32.BackColor = System.Drawing.SystemColors.Info
        Me.ST_32.Location = New System.Drawing.Point(190, 482)
        Me.ST_32.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_32.Name = "ST_32"
        Me.ST_32.Size = New System.Drawing.Size(49, 16)
        Me.ST_32.TabIndex = 71
        Me.ST_32.Text = "DOWN"
        '
        'ST_31
        '
        Me.ST_31.AutoSize = True
        Me.ST_31.BackColor = System.Drawing.SystemColors.Info
        Me.ST_31.Location = New System.Drawing.Point(190, 454)
        Me.ST_31.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_31.Name = "ST_31"
        Me.ST_31.Size = New System.Drawing.Size(49, 16)
        Me.ST_31.TabIndex = 70
        Me.ST_31.Text = "DOWN"
        '
        'SID_34
        '
        Me.SID_34.AutoSize = True
        Me.SID_34.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_34.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_34.Location = New System.Drawing.Point(157, 545)
        Me.SID_34.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_34.Name = "SID_34"
        Me.SID_34.Size = New System.Drawing.Size(16, 16)
        Me.SID_34.TabIndex = 69
        Me.SID_34.Text = "  "
        '
        'SID_33
        '
        Me.SID_33.AutoSize = True
        Me.SID_33.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_33.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_33.Location = New System.Drawing.Point(157, 514)
        Me.SID_33.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_33.Name = "SID_33"
        Me.SID_33.Size = New System.Drawing.Size(16, 16)
        Me.SID_33.TabIndex = 68
        Me.SID_33.Text = "  "
        '
        'SID_32
        '
        Me.SID_32.AutoSize = True
        Me.SID_32.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_32.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_32.Location = New System.Drawing.Point(157, 482)
        Me.SID_32.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_32.Name = "SID_32"
        Me.SID_32.Size = New System.Drawing.Size(16, 16)
        Me.SID_32.TabIndex = 67
        Me.SID_32.Text = "  "
        '
        'SID_31
        '
        Me.SID_31.AutoSize = True
        Me.SID_31.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_31.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_31.Location = New System.Drawing.Point(157, 454)
        Me.SID_31.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_31.Name = "SID_31"
        Me.SID_31.Size = New System.Drawing.Size(16, 16)
        Me.SID_31.TabIndex = 66
        Me.SID_31.Text = "  "
        '
        'SID_30
        '
        Me.SID_30.AutoSize = True
        Me.SID_30.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_30.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_30.Location = New System.Drawing.Point(157, 424)
        Me.SID_30.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_30.Name = "SID_30"
        Me.SID_30.Size = New System.Drawing.Size(16, 16)
        Me.SID_30.TabIndex = 65
        Me.SID_30.Text = "  "
        '
        'ST_30
        '
        Me.ST_30.AutoSize = True
        Me.ST_30.BackColor = System.Drawing.SystemColors.Info
        Me.ST_30.Location = New System.Drawing.Point(190, 424)
        Me.ST_30.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_30.Name = "ST_30"
        Me.ST_30.Size = New System.Drawing.Size(49, 16)
        Me.ST_30.TabIndex = 64
        Me.ST_30.Text = "DOWN"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(466, 454)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(110, 55)
        Me.Button14.TabIndex = 62
        Me.Button14.Text = "Update All"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'ST_29
        '
        Me.ST_29.AutoSize = True
        Me.ST_29.BackColor = System.Drawing.SystemColors.Info
        Me.ST_29.Location = New System.Drawing.Point(190, 393)
        Me.ST_29.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_29.Name = "ST_29"
        Me.ST_29.Size = New System.Drawing.Size(49, 16)
        Me.ST_29.TabIndex = 61
        Me.ST_29.Text = "DOWN"
        '
        'ST_28
        '
        Me.ST_28.AutoSize = True
        Me.ST_28.BackColor = System.Drawing.SystemColors.Info
        Me.ST_28.Location = New System.Drawing.Point(190, 362)
        Me.ST_28.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_28.Name = "ST_28"
        Me.ST_28.Size = New System.Drawing.Size(49, 16)
        Me.ST_28.TabIndex = 60
        Me.ST_28.Text = "DOWN"
        '
        'ST_27
        '
        Me.ST_27.AutoSize = True
        Me.ST_27.BackColor = System.Drawing.SystemColors.Info
        Me.ST_27.Location = New System.Drawing.Point(190, 331)
        Me.ST_27.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_27.Name = "ST_27"
        Me.ST_27.Size = New System.Drawing.Size(49, 16)
        Me.ST_27.TabIndex = 59
        Me.ST_27.Text = "DOWN"
        '
        'ST_26
        '
        Me.ST_26.AutoSize = True
        Me.ST_26.BackColor = System.Drawing.SystemColors.Info
        Me.ST_26.Location = New System.Drawing.Point(190, 303)
        Me.ST_26.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_26.Name = "ST_26"
        Me.ST_26.Size = New System.Drawing.Size(49, 16)
        Me.ST_26.TabIndex = 58
        Me.ST_26.Text = "DOWN"
        '
        'ST_25
        '
        Me.ST_25.AutoSize = True
        Me.ST_25.BackColor = System.Drawing.SystemColors.Info
        Me.ST_25.Location = New System.Drawing.Point(190, 276)
        Me.ST_25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_25.Name = "ST_25"
        Me.ST_25.Size = New System.Drawing.Size(49, 16)
        Me.ST_25.TabIndex = 57
        Me.ST_25.Text = "DOWN"
        '
        'ST_24
        '
        Me.ST_24.AutoSize = True
        Me.ST_24.BackColor = System.Drawing.SystemColors.Info
        Me.ST_24.Location = New System.Drawing.Point(190, 253)
        Me.ST_24.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_24.Name = "ST_24"
        Me.ST_24.Size = New System.Drawing.Size(49, 16)
        Me.ST_24.TabIndex = 56
        Me.ST_24.Text = "DOWN"
        '
        'ST_23
        '
        Me.ST_23.AutoSize = True
        Me.ST_23.BackColor = System.Drawing.SystemColors.Info
        Me.ST_23.Location = New System.Drawing.Point(190, 224)
        Me.ST_23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_23.Name = "ST_23"
        Me.ST_23.Size = New System.Drawing.Size(49, 16)
        Me.ST_23.TabIndex = 55
        Me.ST_23.Text = "DOWN"
        '
        'ST_22
        '
        Me.ST_22.AutoSize = True
        Me.ST_22.BackColor = System.Drawing.SystemColors.Info
        Me.ST_22.Location = New System.Drawing.Point(190, 193)
        Me.ST_22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_22.Name = "ST_22"
        Me.ST_22.Size = New System.Drawing.Size(49, 16)
        Me.ST_22.TabIndex = 54
        Me.ST_22.Text = "DOWN"
        '
        'ST_21
        '
        Me.ST_21.AutoSize = True
        Me.ST_21.BackColor = System.Drawing.SystemColors.Info
        Me.ST_21.Location = New System.Drawing.Point(190, 165)
        Me.ST_21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_21.Name = "ST_21"
        Me.ST_21.Size = New System.Drawing.Size(49, 16)
        Me.ST_21.TabIndex = 53
        Me.ST_21.Text = "DOWN"
        '
        'ST_20
        '
        Me.ST_20.AutoSize = True
        Me.ST_20.BackColor = System.Drawing.SystemColors.Info
        Me.ST_20.Location = New System.Drawing.Point(190, 134)
        Me.ST_20.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_20.Name = "ST_20"
        Me.ST_20.Size = New System.Drawing.Size(49, 16)
        Me.ST_20.TabIndex = 52
        Me.ST_20.Text = "DOWN"
        '
        'ST_19
        '
        Me.ST_19.AutoSize = True
        Me.ST_19.BackColor = System.Drawing.SystemColors.Info
        Me.ST_19.Location = New System.Drawing.Point(190, 103)
        Me.ST_19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_19.Name = "ST_19"
        Me.ST_19.Size = New System.Drawing.Size(49, 16)
        Me.ST_19.TabIndex = 51
        Me.ST_19.Text = "DOWN"
        '
        'ST_18
        '
        Me.ST_18.AutoSize = True
        Me.ST_18.BackColor = System.Drawing.SystemColors.Info
        Me.ST_18.Location = New System.Drawing.Point(190, 70)
        Me.ST_18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_18.Name = "ST_18"
        Me.ST_18.Size = New System.Drawing.Size(49, 16)
        Me.ST_18.TabIndex = 50
        Me.ST_18.Text = "DOWN"
        '
        'ST_17
        '
        Me.ST_17.AutoSize = True
        Me.ST_17.BackColor = System.Drawing.SystemColors.Info
        Me.ST_17.Location = New System.Drawing.Point(59, 576)
        Me.ST_17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_17.Name = "ST_17"
        Me.ST_17.Size = New System.Drawing.Size(49, 16)
        Me.ST_17.TabIndex = 49
        Me.ST_17.Text = "DOWN"
        '
        'ST_16
        '
        Me.ST_16.AutoSize = True
        Me.ST_16.BackColor = System.Drawing.SystemColors.Info
        Me.ST_16.Location = New System.Drawing.Point(59, 543)
        Me.ST_16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_16.Name = "ST_16"
        Me.ST_16.Size = New System.Drawing.Size(49, 16)
        Me.ST_16.TabIndex = 48
        Me.ST_16.Text = "DOWN"
        '
        'ST_15
        '
        Me.ST_15.AutoSize = True
        Me.ST_15.BackColor = System.Drawing.SystemColors.Info
        Me.ST_15.Location = New System.Drawing.Point(59, 514)
        Me.ST_15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_15.Name = "ST_15"
        Me.ST_15.Size = New System.Drawing.Size(49, 16)
        Me.ST_15.TabIndex = 47
        Me.ST_15.Text = "DOWN"
        '
        'ST_14
        '
        Me.ST_14.AutoSize = True
        Me.ST_14.BackColor = System.Drawing.SystemColors.Info
        Me.ST_14.Location = New System.Drawing.Point(59, 484)
        Me.ST_14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_14.Name = "ST_14"
        Me.ST_14.Size = New System.Drawing.Size(49, 16)
        Me.ST_14.TabIndex = 46
        Me.ST_14.Text = "DOWN"
        '
        'ST_13
        '
        Me.ST_13.AutoSize = True
        Me.ST_13.BackColor = System.Drawing.SystemColors.Info
        Me.ST_13.Location = New System.Drawing.Point(59, 454)
        Me.ST_13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_13.Name = "ST_13"
        Me.ST_13.Size = New System.Drawing.Size(49, 16)
        Me.ST_13.TabIndex = 45
        Me.ST_13.Text = "DOWN"
        '
        'ST_12
        '
        Me.ST_12.AutoSize = True
        Me.ST_12.BackColor = System.Drawing.SystemColors.Info
        Me.ST_12.Location = New System.Drawing.Point(59, 422)
        Me.ST_12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_12.Name = "ST_12"
        Me.ST_12.Size = New System.Drawing.Size(49, 16)
        Me.ST_12.TabIndex = 44
        Me.ST_12.Text = "DOWN"
        '
        'ST_11
        '
        Me.ST_11.AutoSize = True
        Me.ST_11.BackColor = System.Drawing.SystemColors.Info
        Me.ST_11.Location = New System.Drawing.Point(59, 393)
        Me.ST_11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_11.Name = "ST_11"
        Me.ST_11.Size = New System.Drawing.Size(49, 16)
        Me.ST_11.TabIndex = 43
        Me.ST_11.Text = "DOWN"
        '
        'ST_10
        '
        Me.ST_10.AutoSize = True
        Me.ST_10.BackColor = System.Drawing.SystemColors.Info
        Me.ST_10.Location = New System.Drawing.Point(59, 362)
        Me.ST_10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_10.Name = "ST_10"
        Me.ST_10.Size = New System.Drawing.Size(49, 16)
        Me.ST_10.TabIndex = 42
        Me.ST_10.Text = "DOWN"
        '
        'ST_9
        '
        Me.ST_9.AutoSize = True
        Me.ST_9.BackColor = System.Drawing.SystemColors.Info
        Me.ST_9.Location = New System.Drawing.Point(59, 331)
        Me.ST_9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_9.Name = "ST_9"
        Me.ST_9.Size = New System.Drawing.Size(49, 16)
        Me.ST_9.TabIndex = 41
        Me.ST_9.Text = "DOWN"
        '
        'ST_8
        '
        Me.ST_8.AutoSize = True
        Me.ST_8.BackColor = System.Drawing.SystemColors.Info
        Me.ST_8.Location = New System.Drawing.Point(59, 303)
        Me.ST_8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_8.Name = "ST_8"
        Me.ST_8.Size = New System.Drawing.Size(49, 16)
        Me.ST_8.TabIndex = 40
        Me.ST_8.Text = "DOWN"
        '
        'ST_7
        '
        Me.ST_7.AutoSize = True
        Me.ST_7.BackColor = System.Drawing.SystemColors.Info
        Me.ST_7.Location = New System.Drawing.Point(59, 276)
        Me.ST_7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_7.Name = "ST_7"
        Me.ST_7.Size = New System.Drawing.Size(49, 16)
        Me.ST_7.TabIndex = 39
        Me.ST_7.Text = "DOWN"
        '
        'ST_6
        '
        Me.ST_6.AutoSize = True
        Me.ST_6.BackColor = System.Drawing.SystemColors.Info
        Me.ST_6.Location = New System.Drawing.Point(59, 253)
        Me.ST_6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_6.Name = "ST_6"
        Me.ST_6.Size = New System.Drawing.Size(49, 16)
        Me.ST_6.TabIndex = 38
        Me.ST_6.Text = "DOWN"
        '
        'ST_5
        '
        Me.ST_5.AutoSize = True
        Me.ST_5.BackColor = System.Drawing.SystemColors.Info
        Me.ST_5.Location = New System.Drawing.Point(59, 224)
        Me.ST_5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_5.Name = "ST_5"
        Me.ST_5.Size = New System.Drawing.Size(49, 16)
        Me.ST_5.TabIndex = 37
        Me.ST_5.Text = "DOWN"
        '
        'ST_4
        '
        Me.ST_4.AutoSize = True
        Me.ST_4.BackColor = System.Drawing.SystemColors.Info
        Me.ST_4.Location = New System.Drawing.Point(59, 193)
        Me.ST_4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_4.Name = "ST_4"
        Me.ST_4.Size = New System.Drawing.Size(49, 16)
        Me.ST_4.TabIndex = 36
        Me.ST_4.Text = "DOWN"
        '
        'ST_3
        '
        Me.ST_3.AutoSize = True
        Me.ST_3.BackColor = System.Drawing.SystemColors.Info
        Me.ST_3.Location = New System.Drawing.Point(59, 165)
        Me.ST_3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_3.Name = "ST_3"
        Me.ST_3.Size = New System.Drawing.Size(49, 16)
        Me.ST_3.TabIndex = 35
        Me.ST_3.Text = "DOWN"
        '
        'ST_2
        '
        Me.ST_2.AutoSize = True
        Me.ST_2.BackColor = System.Drawing.SystemColors.Info
        Me.ST_2.Location = New System.Drawing.Point(59, 134)
        Me.ST_2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_2.Name = "ST_2"
        Me.ST_2.Size = New System.Drawing.Size(49, 16)
        Me.ST_2.TabIndex = 34
        Me.ST_2.Text = "DOWN"
        '
        'ST_1
        '
        Me.ST_1.AutoSize = True
        Me.ST_1.BackColor = System.Drawing.SystemColors.Info
        Me.ST_1.Location = New System.Drawing.Point(59, 103)
        Me.ST_1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_1.Name = "ST_1"
        Me.ST_1.Size = New System.Drawing.Size(49, 16)
        Me.ST_1.TabIndex = 33
        Me.ST_1.Text = "DOWN"
        '
        'ST_0
        '
        Me.ST_0.AutoSize = True
        Me.ST_0.BackColor = System.Drawing.SystemColors.Info
        Me.ST_0.Location = New System.Drawing.Point(59, 70)
        Me.ST_0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ST_0.Name = "ST_0"
        Me.ST_0.Size = New System.Drawing.Size(49, 16)
        Me.ST_0.TabIndex = 32
        Me.ST_0.Text = "DOWN"
        '
        'SID_29
        '
        Me.SID_29.AutoSize = True
        Me.SID_29.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_29.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_29.Location = New System.Drawing.Point(157, 393)
        Me.SID_29.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_29.Name = "SID_29"
        Me.SID_29.Size = New System.Drawing.Size(16, 16)
        Me.SID_29.TabIndex = 31
        Me.SID_29.Text = "  "
        '
        'SID_28
        '
        Me.SID_28.AutoSize = True
        Me.SID_28.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_28.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_28.Location = New System.Drawing.Point(157, 362)
        Me.SID_28.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_28.Name = "SID_28"
        Me.SID_28.Size = New System.Drawing.Size(16, 16)
        Me.SID_28.TabIndex = 30
        Me.SID_28.Text = "  "
        '
        'SID_27
        '
        Me.SID_27.AutoSize = True
        Me.SID_27.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_27.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_27.Location = New System.Drawing.Point(157, 331)
        Me.SID_27.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_27.Name = "SID_27"
        Me.SID_27.Size = New System.Drawing.Size(16, 16)
        Me.SID_27.TabIndex = 29
        Me.SID_27.Text = "  "
        '
        'SID_26
        '
        Me.SID_26.AutoSize = True
        Me.SID_26.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_26.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_26.Location = New System.Drawing.Point(157, 303)
        Me.SID_26.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_26.Name = "SID_26"
        Me.SID_26.Size = New System.Drawing.Size(16, 16)
        Me.SID_26.TabIndex = 28
        Me.SID_26.Text = "  "
        '
        'SID_25
        '
        Me.SID_25.AutoSize = True
        Me.SID_25.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_25.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_25.Location = New System.Drawing.Point(157, 276)
        Me.SID_25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_25.Name = "SID_25"
        Me.SID_25.Size = New System.Drawing.Size(16, 16)
        Me.SID_25.TabIndex = 27
        Me.SID_25.Text = "  "
        '
        'SID_24
        '
        Me.SID_24.AutoSize = True
        Me.SID_24.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_24.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_24.Location = New System.Drawing.Point(157, 253)
        Me.SID_24.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_24.Name = "SID_24"
        Me.SID_24.Size = New System.Drawing.Size(16, 16)
        Me.SID_24.TabIndex = 26
        Me.SID_24.Text = "  "
        '
        'SID_23
        '
        Me.SID_23.AutoSize = True
        Me.SID_23.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_23.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_23.Location = New System.Drawing.Point(157, 224)
        Me.SID_23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_23.Name = "SID_23"
        Me.SID_23.Size = New System.Drawing.Size(16, 16)
        Me.SID_23.TabIndex = 25
        Me.SID_23.Text = "  "
        '
        'SID_22
        '
        Me.SID_22.AutoSize = True
        Me.SID_22.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_22.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_22.Location = New System.Drawing.Point(157, 193)
        Me.SID_22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_22.Name = "SID_22"
        Me.SID_22.Size = New System.Drawing.Size(16, 16)
        Me.SID_22.TabIndex = 24
        Me.SID_22.Text = "  "
        '
        'SID_21
        '
        Me.SID_21.AutoSize = True
        Me.SID_21.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_21.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_21.Location = New System.Drawing.Point(157, 165)
        Me.SID_21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_21.Name = "SID_21"
        Me.SID_21.Size = New System.Drawing.Size(16, 16)
        Me.SID_21.TabIndex = 23
        Me.SID_21.Text = "  "
        '
        'SID_20
        '
        Me.SID_20.AutoSize = True
        Me.SID_20.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_20.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_20.Location = New System.Drawing.Point(157, 134)
        Me.SID_20.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_20.Name = "SID_20"
        Me.SID_20.Size = New System.Drawing.Size(16, 16)
        Me.SID_20.TabIndex = 22
        Me.SID_20.Text = "  "
        '
        'SID_19
        '
        Me.SID_19.AutoSize = True
        Me.SID_19.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_19.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_19.Location = New System.Drawing.Point(157, 103)
        Me.SID_19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_19.Name = "SID_19"
        Me.SID_19.Size = New System.Drawing.Size(16, 16)
        Me.SID_19.TabIndex = 21
        Me.SID_19.Text = "  "
        '
        'SID_18
        '
        Me.SID_18.AutoSize = True
        Me.SID_18.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_18.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_18.Location = New System.Drawing.Point(157, 70)
        Me.SID_18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_18.Name = "SID_18"
        Me.SID_18.Size = New System.Drawing.Size(16, 16)
        Me.SID_18.TabIndex = 20
        Me.SID_18.Text = "  "
        '
        'SID_17
        '
        Me.SID_17.AutoSize = True
        Me.SID_17.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_17.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_17.Location = New System.Drawing.Point(16, 577)
        Me.SID_17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_17.Name = "SID_17"
        Me.SID_17.Size = New System.Drawing.Size(16, 16)
        Me.SID_17.TabIndex = 19
        Me.SID_17.Text = "  "
        '
        'SID_16
        '
        Me.SID_16.AutoSize = True
        Me.SID_16.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_16.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_16.Location = New System.Drawing.Point(16, 543)
        Me.SID_16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_16.Name = "SID_16"
        Me.SID_16.Size = New System.Drawing.Size(16, 16)
        Me.SID_16.TabIndex = 18
        Me.SID_16.Text = "  "
        '
        'SID_15
        '
        Me.SID_15.AutoSize = True
        Me.SID_15.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_15.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_15.Location = New System.Drawing.Point(16, 514)
        Me.SID_15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_15.Name = "SID_15"
        Me.SID_15.Size = New System.Drawing.Size(16, 16)
        Me.SID_15.TabIndex = 17
        Me.SID_15.Text = "  "
        '
        'SID_14
        '
        Me.SID_14.AutoSize = True
        Me.SID_14.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_14.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_14.Location = New System.Drawing.Point(16, 484)
        Me.SID_14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_14.Name = "SID_14"
        Me.SID_14.Size = New System.Drawing.Size(16, 16)
        Me.SID_14.TabIndex = 16
        Me.SID_14.Text = "  "
        '
        'SID_13
        '
        Me.SID_13.AutoSize = True
        Me.SID_13.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_13.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_13.Location = New System.Drawing.Point(16, 454)
        Me.SID_13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_13.Name = "SID_13"
        Me.SID_13.Size = New System.Drawing.Size(16, 16)
        Me.SID_13.TabIndex = 15
        Me.SID_13.Text = "  "
        '
        'SID_12
        '
        Me.SID_12.AutoSize = True
        Me.SID_12.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_12.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_12.Location = New System.Drawing.Point(16, 422)
        Me.SID_12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_12.Name = "SID_12"
        Me.SID_12.Size = New System.Drawing.Size(16, 16)
        Me.SID_12.TabIndex = 14
        Me.SID_12.Text = "  "
        '
        'SID_11
        '
        Me.SID_11.AutoSize = True
        Me.SID_11.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_11.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_11.Location = New System.Drawing.Point(16, 393)
        Me.SID_11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_11.Name = "SID_11"
        Me.SID_11.Size = New System.Drawing.Size(16, 16)
        Me.SID_11.TabIndex = 13
        Me.SID_11.Text = "  "
        '
        'SID_10
        '
        Me.SID_10.AutoSize = True
        Me.SID_10.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_10.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_10.Location = New System.Drawing.Point(16, 362)
        Me.SID_10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_10.Name = "SID_10"
        Me.SID_10.Size = New System.Drawing.Size(16, 16)
        Me.SID_10.TabIndex = 12
        Me.SID_10.Text = "  "
        '
        'SID_9
        '
        Me.SID_9.AutoSize = True
        Me.SID_9.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_9.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_9.Location = New System.Drawing.Point(16, 331)
        Me.SID_9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_9.Name = "SID_9"
        Me.SID_9.Size = New System.Drawing.Size(16, 16)
        Me.SID_9.TabIndex = 11
        Me.SID_9.Text = "  "
        '
        'SID_8
        '
        Me.SID_8.AutoSize = True
        Me.SID_8.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_8.Location = New System.Drawing.Point(16, 303)
        Me.SID_8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_8.Name = "SID_8"
        Me.SID_8.Size = New System.Drawing.Size(16, 16)
        Me.SID_8.TabIndex = 10
        Me.SID_8.Text = "  "
        '
        'SID_7
        '
        Me.SID_7.AutoSize = True
        Me.SID_7.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_7.Location = New System.Drawing.Point(16, 276)
        Me.SID_7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_7.Name = "SID_7"
        Me.SID_7.Size = New System.Drawing.Size(16, 16)
        Me.SID_7.TabIndex = 9
        Me.SID_7.Text = "  "
        '
        'SID_6
        '
        Me.SID_6.AutoSize = True
        Me.SID_6.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_6.Location = New System.Drawing.Point(16, 253)
        Me.SID_6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_6.Name = "SID_6"
        Me.SID_6.Size = New System.Drawing.Size(16, 16)
        Me.SID_6.TabIndex = 8
        Me.SID_6.Text = "  "
        '
        'SID_5
        '
        Me.SID_5.AutoSize = True
        Me.SID_5.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_5.Location = New System.Drawing.Point(16, 224)
        Me.SID_5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_5.Name = "SID_5"
        Me.SID_5.Size = New System.Drawing.Size(16, 16)
        Me.SID_5.TabIndex = 7
        Me.SID_5.Text = "  "
        '
        'SID_4
        '
        Me.SID_4.AutoSize = True
        Me.SID_4.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_4.Location = New System.Drawing.Point(16, 193)
        Me.SID_4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_4.Name = "SID_4"
        Me.SID_4.Size = New System.Drawing.Size(16, 16)
        Me.SID_4.TabIndex = 6
        Me.SID_4.Text = "  "
        '
        'SID_3
        '
        Me.SID_3.AutoSize = True
        Me.SID_3.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_3.Location = New System.Drawing.Point(16, 165)
        Me.SID_3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_3.Name = "SID_3"
        Me.SID_3.Size = New System.Drawing.Size(16, 16)
        Me.SID_3.TabIndex = 5
        Me.SID_3.Text = "  "
        '
        'SID_2
        '
        Me.SID_2.AutoSize = True
        Me.SID_2.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_2.Location = New System.Drawing.Point(16, 134)
        Me.SID_2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_2.Name = "SID_2"
        Me.SID_2.Size = New System.Drawing.Size(16, 16)
        Me.SID_2.TabIndex = 4
        Me.SID_2.Text = "  "
        '
        'SID_1
        '
        Me.SID_1.AutoSize = True
        Me.SID_1.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_1.Location = New System.Drawing.Point(16, 103)
        Me.SID_1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_1.Name = "SID_1"
        Me.SID_1.Size = New System.Drawing.Size(16, 16)
        Me.SID_1.TabIndex = 3
        Me.SID_1.Text = "  "
        '
        'SID_0
        '
        Me.SID_0.AutoSize = True
        Me.SID_0.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.SID_0.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SID_0.Location = New System.Drawing.Point(16, 70)
        Me.SID_0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SID_0.Name = "SID_0"
        Me.SID_0.Size = New System.Drawing.Size(16, 16)
        Me.SID_0.TabIndex = 2
        Me.SID_0.Text = "  "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Info
        Me.Label1.Location = New System.Drawing.Point(59, 33)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "STATUS"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Info
        Me.Label7.Location = New System.Drawing.Point(16, 33)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "ID"
        '
        'ReSize1
        '
        Me.ReSize1.About = Nothing
        Me.ReSize1.AutoCenterFormOnLoad = False
        Me.ReSize1.Enabled = True
        Me.ReSize1.HostContainer = Me
        Me.ReSize1.InitialHostContainerHeight = 697.0R
        Me.ReSize1.InitialHostContainerWidth = 762.0R
        Me.ReSize1.Tag = Nothing
        '
        'SensorStatusForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 697)
        Me.ControlBox = False
        Me.Controls.Add(Me.SensorStatus)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SensorStatusForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "SensorStatus"
        Me.SensorStatus.ResumeLayout(False)
        Me.SensorStatus.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SensorStatus As System.Windows.Forms.GroupBox
    Friend WithEvents ST_53 As System.Windows.Forms.Label
    Friend WithEvents SID_53 As System.Windows.Forms.Label
    Friend WithEvents ST_52 As System.Windows.Forms.Label
    Friend WithEvents ST_51 As System.Windows.Forms.Label
    Friend WithEvents ST_50 As System.Windows.Forms.Label
    Friend WithEvents ST_49 As System.Windows.Forms.Label
    Friend WithEvents SID_52 As System.Windows.Forms.Label
    Friend WithEvents SID_51 As System.Windows.Forms.Label
    Friend WithEvents SID_50 As System.Windows.Forms.Label
    Friend WithEvents SID_49 As System.Windows.Forms.Label
    Friend WithEvents SID_48 As System.Windows.Forms.Label
    Friend WithEvents ST_48 As System.Windows.Forms.Label
    Friend WithEvents ST_47 As System.Windows.Forms.Label
    Friend WithEvents ST_46 As System.Windows.Forms.Label
    Friend WithEvents ST_45 As System.Windows.Forms.Label
    Friend WithEvents ST_44 As System.Windows.Forms.Label
    Friend WithEvents ST_43 As System.Windows.Forms.Label
    Friend WithEvents ST_42 As System.Windows.Forms.Label
    Friend WithEvents ST_41 As System.Windows.Forms.Label
    Friend WithEvents ST_40 As System.Windows.Forms.Label
    Friend WithEvents ST_39 As System.Windows.Forms.Label
    Friend WithEvents ST_38 As System.Windows.Forms.Label
    Friend WithEvents ST_37 As System.Windows.Forms.Label
    Friend WithEvents ST_36 As System.Windows.Forms.Label
    Friend WithEvents SID_47 As System.Windows.Forms.Label
    Friend WithEvents SID_46 As System.Windows.Forms.Label
    Friend WithEvents SID_45 As System.Windows.Forms.Label
    Friend WithEvents SID_44 As System.Windows.Forms.Label
    Friend WithEvents SID_43 As System.Windows.Forms.Label
    Friend WithEvents SID_42 As System.Windows.Forms.Label
    Friend WithEvents SID_41 As System.Windows.Forms.Label
    Friend WithEvents SID_40 As System.Windows.Forms.Label
    Friend WithEvents SID_39 As System.Windows.Forms.Label
    Friend WithEvents SID_38 As System.Windows.Forms.Label
    Friend WithEvents SID_37 As System.Windows.Forms.Label
    Friend WithEvents SID_36 As System.Windows.Forms.Label
    Friend WithEvents SID_35 As System.Windows.Forms.Label
    Friend WithEvents ST_35 As System.Windows.Forms.Label
    Friend WithEvents ST_34 As System.Windows.Forms.Label
    Friend WithEvents ST_33 As System.Windows.Forms.Label
    Friend WithEvents ST_32 As System.Windows.Forms.Label
    Friend WithEvents ST_31 As System.Windows.Forms.Label
    Friend WithEvents SID_34 As System.Windows.Forms.Label
    Friend WithEvents SID_33 As System.Windows.Forms.Label
    Friend WithEvents SID_32 As System.Windows.Forms.Label
    Friend WithEvents SID_31 As System.Windows.Forms.Label
    Friend WithEvents SID_30 As System.Windows.Forms.Label
    Friend WithEvents ST_30 As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents ST_29 As System.Windows.Forms.Label
    Friend WithEvents ST_28 As System.Windows.Forms.Label
    Friend WithEvents ST_27 As System.Windows.Forms.Label
    Friend WithEvents ST_26 As System.Windows.Forms.Label
    Friend WithEvents ST_25 As System.Windows.Forms.Label
    Friend WithEvents ST_24 As System.Windows.Forms.Label
    Friend WithEvents ST_23 As System.Windows.Forms.Label
    Friend WithEvents ST_22 As System.Windows.Forms.Label
    Friend WithEvents ST_21 As System.Windows.Forms.Label
    Friend WithEvents ST_20 As System.Windows.Forms.Label
    Friend WithEvents ST_19 As System.Windows.Forms.Label
    Friend WithEvents ST_18 As System.Windows.Forms.Label
    Friend WithEvents ST_17 As System.Windows.Forms.Label
    Friend WithEvents ST_16 As System.Windows.Forms.Label
    Friend WithEvents ST_15 As System.Windows.Forms.Label
    Friend WithEvents ST_14 As System.Windows.Forms.Label
    Friend WithEvents ST_13 As System.Windows.Forms.Label
    Friend WithEvents ST_12 As System.Windows.Forms.Label
    Friend WithEvents ST_11 As System.Windows.Forms.Label
    Friend WithEvents ST_10 As System.Windows.Forms.Label
    Friend WithEvents ST_9 As System.Windows.Forms.Label
    Friend WithEvents ST_8 As System.Windows.Forms.Label
    Friend WithEvents ST_7 As System.Windows.Forms.Label
    Friend WithEvents ST_6 As System.Windows.Forms.Label
    Friend WithEvents ST_5 As System.Windows.Forms.Label
    Friend WithEvents ST_4 As System.Windows.Forms.Label
    Friend WithEvents ST_3 As System.Windows.Forms.Label
    Friend WithEvents ST_2 As System.Windows.Forms.Label
    Friend WithEvents ST_1 As System.Windows.Forms.Label
    Friend WithEvents ST_0 As System.Windows.Forms.Label
    Friend WithEvents SID_29 As System.Windows.Forms.Label
    Friend WithEvents SID_28 As System.Windows.Forms.Label
    Friend WithEvents SID_27 As System.Windows.Forms.Label
    Friend WithEvents SID_26 As System.Windows.Forms.Label
    Friend WithEvents SID_25 As System.Windows.Forms.Label
    Friend WithEvents SID_24 As System.Windows.Forms.Label
    Friend WithEvents SID_23 As System.Windows.Forms.Label
    Friend WithEvents SID_22 As System.Windows.Forms.Label
    Friend WithEvents SID_21 As System.Windows.Forms.Label
    Friend WithEvents SID_20 As System.Windows.Forms.Label
    Friend WithEvents SID_19 As System.Windows.Forms.Label
    Friend WithEvents SID_18 As System.Windows.Forms.Label
    Friend WithEvents SID_17 As System.Windows.Forms.Label
    Friend WithEvents SID_16 As System.Windows.Forms.Label
    Friend WithEvents SID_15 As System.Windows.Forms.Label
    Friend WithEvents SID_14 As System.Windows.Forms.Label
    Friend WithEvents SID_13 As System.Windows.Forms.Label
    Friend WithEvents SID_12 As System.Windows.Forms.Label
    Friend WithEvents SID_11 As System.Windows.Forms.Label
    Friend WithEvents SID_10 As System.Windows.Forms.Label
    Friend WithEvents SID_9 As System.Windows.Forms.Label
    Friend WithEvents SID_8 As System.Windows.Forms.Label
    Friend WithEvents SID_7 As System.Windows.Forms.Label
    Friend WithEvents SID_6 As System.Windows.Forms.Label
    Friend WithEvents SID_5 As System.Windows.Forms.Label
    Friend WithEvents SID_4 As System.Windows.Forms.Label
    Friend WithEvents SID_3 As System.Windows.Forms.Label
    Friend WithEvents SID_2 As System.Windows.Forms.Label
    Friend WithEvents SID_1 As System.Windows.Forms.Label
    Friend WithEvents SID_0 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ReSize1 As LarcomAndYoung.Windows.Forms.ReSize

End Class
