' Turns each received serial reply into sensor state, advancing a step counter, modbFP, by one
' step for each reply. The caller must therefore request registers in the fixed order 0 to 16,
' because a reply is interpreted only by its position in that sequence. All state lives in
' module-level variables shared with the forms: working coefficients, per-frequency coefficient
' sets and the Sensordb table. In Sensordb, column 0 holds the sensor ID, columns 1 to 20 hold the
' raw calibration registers, and columns 21 to 24 hold raw distance, inches, metres and percent.
' The scan path fills a row, and the measurement path later reloads that row and converts against
' it.
#Region "Imports"

#End Region 'Imports

Module Module1

#Region "update screen"
    ''' <summary>
    ''' Handles one reply from the serial bus per call, by one of three paths. While modbFP is not
    ''' 21, the selected sensor's calibration registers are read, one per reply, into working
    ''' variables. Once modbFP is 21, each reply is a live distance that is converted to level and
    ''' current. With scanDB = 1, registers are copied raw into the Sensordb row at Soffset.
    ''' </summary>
    Public Function UpdateScreen() As Integer
        ' Index of the Sensordb row whose column 0 matches the reply's sensor ID, or -1 when no
        ' row matches.
        Dim myrecord As Object
        Dim i As Object
        Dim tint As Object
        ' Hold the 20 mA and 4 mA calibration counts rebuilt from their byte pairs, which are the
        ' two ends of the current interpolation.
        Dim hitlim, lolim As Object
        ' Moving the reply out and clearing InBuffer means a later call cannot handle the same
        ' reply a second time.
        WorkBuff = InBuffer
        InBuffer = ""
        '///////////////////////////////////back
        If (WorkBuff <> "") And (ModRTUready = 2) And (modbFP <> 21) And (scanDB = 0) Then
            ' The button text follows the dzwo flag of the selected sensor. A value other than 0
            ' or 1 leaves the text as it was.
            If dzwo(SelSID0) = 0 Then
                Form1.Button15.Text = "Enable Alarm"
            ElseIf dzwo(SelSID0) = 1 Then
                Form1.Button15.Text = "Disable Alarm"
            End If
            ' modbFP names the register this reply answers. Each case stores one value and moves
            ' to the next, so a missing or extra reply shifts every later value into the wrong
            ' variable. Characters 4 and 5 are passed to B2I with character 4 first.
            Select Case modbFP
                Case 0
                    SenFrq = AscW(Mid(WorkBuff, 5, 1))
                    ' In a single-line If the Else covers both statements. A frequency at or below
                    ' 10 marks the sensor as radar and forces SenFrq to 0, which selects the
                    ' three-segment conversion.
                    If SenFrq > 10 Then Radar = 0 Else SenFrq = 0 : Radar = 1
                    modbFP = 1
                Case 1
                    ' Registers are scaled by a fixed divisor, so a register value of 1234 gives
                    ' ra = 12.34.
                    ra = (B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1)))) / 100.0
                    modbFP = 2
                Case 2
                    If Radar = 0 Then
                        ' The divisor depends on the Radar flag set in step 0. A register value of
                        ' 250 gives rb = 25.0 for other sensors and 2.50 for radar.
                        rb = (B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1)))) / 10.0
                    Else
                        rb = (B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1)))) / 100.0
                    End If
                    modbFP = 3
                Case 3
                    r0a = (B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1)))) / 100.0
                    modbFP = 4
                Case 4
                    r0b = (B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1)))) / 10.0
                    modbFP = 5
                Case 5
                    r1a = (B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1)))) / 100.0
                    modbFP = 6
                Case 6
                    r1b = (B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1)))) / 10.0
                    modbFP = 7
                Case 7
                    ' The two distances stay unscaled because they are the end points of the
                    ' current interpolation in the measurement path.
                    ETCdist = B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1)))
                    modbFP = 8
                Case 8
                    FTCdist = B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1)))
                    modbFP = 9
                Case 9
                    ' The 20 mA and 4 mA counts are kept as separate bytes, with character 4 in
                    ' the H variable and character 5 in the L variable. B2I recombines them later
                    ' in that same order.
                    cal20L = AscW(Mid(WorkBuff, 5, 1))
                    cal20H = AscW(Mid(WorkBuff, 4, 1))
                    modbFP = 10
                Case 10
                    cal4L = AscW(Mid(WorkBuff, 5, 1))
                    cal4H = AscW(Mid(WorkBuff, 4, 1))
                    modbFP = 11
                Case 11
                    ' Only the low character is taken, so the ID is limited to one byte.
                    SensorID = AscW(Mid(WorkBuff, 5, 1))
                    modbFP = 12
                Case 12
                    spanL = AscW(Mid(WorkBuff, 5, 1))
                    spanH = AscW(Mid(WorkBuff, 4, 1))
                    modbFP = 13
                Case 13
                    CTdisp = (B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1)))) / 100.0
                    modbFP = 14
                Case 14
                    ' przeg becomes switchP for every listed frequency. For radar it becomes the
                    ' lower switch point, switchP0.
                    przeg = (B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1))))
                    modbFP = 15
                Case 15
                    If Radar = 1 Then 'radar
                        ' For sensors that are not radar, przeg1 keeps whatever value it held
                        ' before.
                        przeg1 = (B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1))))
                    End If
                    modbFP = 16
                Case 16
                    ' A nonzero znak1 negates the b coefficient when it is copied into a set, and
                    ' a nonzero znak2 negates the d coefficient. The read values themselves are
                    ' not signed.
                    znak1 = AscW(Mid(WorkBuff, 5, 1))
                    znak2 = AscW(Mid(WorkBuff, 4, 1))
                    ' Copies the coefficients into the set used for this frequency. 148 and 15
                    ' both write the f140 set, and 45 and 17 both write the f45 set.
                    Select Case SenFrq
                        ' Radar writes no coefficient set. Its conversion uses ra, rb, r1a, r1b,
                        ' r0a and r0b directly with two switch points. A frequency that is not
                        ' listed leaves switchP and every set as they were for an earlier sensor.
                        Case 0
                            switchP = przeg1 'Fisher switching point
                            switchP0 = przeg
                        Case 64
                            switchP = przeg
                            f64a = ra
                            If znak1 = 0 Then f64b = rb Else f64b = -rb
                            f64c = r0a
                            If znak2 = 0 Then f64d = r0b Else f64d = -r0b
                        Case 69
                            switchP = przeg
                            f69a = ra
                            If znak1 = 0 Then f69b = rb Else f69b = -rb
                            f69c = r0a
                            If znak2 = 0 Then f69d = r0b Else f69d = -r0b
                        Case 80
                            switchP = przeg
                            f80a = ra
                            If znak1 = 0 Then f80b = rb Else f80b = -rb
                            f80c = r0a
                            If znak2 = 0 Then f80d = r0b Else f80d = -r0b
                        Case 148
                            switchP = przeg
                            f140a = ra
                            If znak1 = 0 Then f140b = rb Else f140b = -rb
                            f140c = r0a
                            If znak2 = 0 Then f140d = r0b Else f140d = -r0b
                        Case 51
                            switchP = przeg
                            f52a = ra
                            If znak1 = 0 Then f52b = rb Else f52b = -rb
                            f52c = r0a
                            If znak2 = 0 Then f52d = r0b Else f52d = -r0b
                        Case 45
                            switchP = przeg
                            f45a = ra
                            If znak1 = 0 Then f45b = rb Else f45b = -rb
                            f45c = r0a
                            If znak2 = 0 Then f45d = r0b Else f45d = -r0b
                        Case 25
                            switchP = przeg
                            f25a = ra
                            If znak1 = 0 Then f25b = rb Else f25b = -rb
                            f25c = r0a
                            If znak2 = 0 Then f25d = r0b Else f25d = -r0b
                        Case 15
                            switchP = przeg
                            f140a = ra
                            If znak1 = 0 Then f140b = rb Else f140b = -rb
                            f140c = r0a
                            If znak2 = 0 Then f140d = r0b Else f140d = -r0b
                        Case 17
                            switchP = przeg
                            f45a = ra
                            If znak1 = 0 Then f45b = rb Else f45b = -rb
                            f45c = r0a
                            If znak2 = 0 Then f45d = r0b Else f45d = -r0b
                        Case 16 'custom for TANK #6
                            switchP = przeg
                            f80a = ra
                            If znak1 = 0 Then f80b = rb Else f80b = -rb
                            f80c = r0a
                            If znak2 = 0 Then f80d = r0b Else f80d = -r0b
                    End Select
                    ' The tank views start refreshing only after all calibration registers are in.
                    ' Setting modbFP to 21 then sends later replies down the measurement path.
                    CUSTOM_TANKS.Timer1.Enabled = True
                    TANK_1.Timer1.Enabled = True
                    TANK_2.Timer1.Enabled = True
                    TANK_3.Timer1.Enabled = True
                    TANK_4.Timer1.Enabled = True
                    TANK_5.Timer1.Enabled = True
                    TANK_6.Timer1.Enabled = True
                    TANK_7.Timer1.Enabled = True
                    TANK_8.Timer1.Enabled = True
                    modbFP = 21
            End Select
            '///////////////////////////////////front
        ElseIf (WorkBuff <> "") And (modbFP = 21) And (ModRTUready = 2) And (scanDB = 0) Then
            modbFP = 21
            ' The first character of a live reply identifies the sending sensor.
            SensorID = AscW(Mid(WorkBuff, 1, 1))
            myrecord = -1
            ' The loop does not stop at the first match. If two rows share an ID, the last one is
            ' used.
            For i = 0 To 20
                If Sensordb(i, 0) = SensorID Then
                    myrecord = i
                End If
            Next
            ' The message is shown, and the If that follows then skips all processing for this
            ' reply.
            If myrecord = -1 Then MsgBox("tank data error, restart application")
            ' Replies from any sensor other than the selected one, SelSID0, are dropped without
            ' storing a distance.
            If SelSID0 = SensorID AndAlso myrecord <> -1 Then 'newFHB
                'UPLOADING CALIBRATIONS DATA
                'LOADING NEW VALUES TO DATABASE
                SenFrq = Sensordb(myrecord, 1)
                ' Radar rows were stored with 0 in column 1, so this rule classifies them as radar
                ' again.
                If SenFrq > 10 Then Radar = 0 Else SenFrq = 0 : Radar = 1
                ra = Sensordb(myrecord, 2) / 100.0F
                If Radar = 0 Then
                    rb = Sensordb(myrecord, 3) / 10.0F
                Else
                    rb = Sensordb(myrecord, 3) / 100.0F
                End If
                r0a = Sensordb(myrecord, 4) / 100.0F
                r0b = Sensordb(myrecord, 5) / 10.0F
                r1a = Sensordb(myrecord, 6) / 100.0F
                r1b = Sensordb(myrecord, 7) / 10.0F
                ETCdist = Sensordb(myrecord, 8)
                FTCdist = Sensordb(myrecord, 9)
                cal20L = Sensordb(myrecord, 10)
                cal20H = Sensordb(myrecord, 11)
                cal4L = Sensordb(myrecord, 12)
                cal4H = Sensordb(myrecord, 13)
                spanL = Sensordb(myrecord, 14)
                spanH = Sensordb(myrecord, 15)
                CTdisp = Sensordb(myrecord, 16) / 100.0F
                przeg = Sensordb(myrecord, 17)
                ' Only radar rows reload przeg1. Other rows leave the value from the previous
                ' sensor.
                If Radar = 1 Then przeg1 = Sensordb(myrecord, 18)
                znak1 = Sensordb(myrecord, 19)
                znak2 = Sensordb(myrecord, 20)
                '///////////////////////////////////////////////////////////////////////////
                CTdist = (B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1))))
                ' The raw distance is saved in column 21 of the row before conversion.
                Sensordb(myrecord, 21) = CTdist
                dzwonek = 1
                ' The four labels show the alarm limits of the selected sensor, indexed by
                ' SelSID0.
                Form1.Label16.Text = HHalarm(SelSID0)
                Form1.Label17.Text = Halarm(SelSID0)
                Form1.Label18.Text = Lalarm(SelSID0)
                Form1.Label19.Text = LLalarm(SelSID0)
                ' The units flag is read at SelSID0 + 100, from the LL array when its limit is
                ' set, otherwise from the HH array. When both limits are 0, a_units keeps its
                ' earlier value.
                If (LLalarm(SelSID0) <> 0) Then
                    a_units = Convert.ToUInt16(LLalarm(SelSID0 + 100))
                ElseIf (HHalarm(SelSID0) <> 0) Then
                    a_units = Convert.ToUInt16(HHalarm(SelSID0 + 100))
                End If
                If a_units = 1 Then
                    Form1.Check2.Checked = True
                Else
                    Form1.Check2.Checked = False
                End If
                ' alarm_s sets the button text and the working dzwo flag together, so the two stay
                ' in step.
                If (alarm_s(SelSID0) = 0) Then
                    Form1.Button15.Text = "Enable Alarm"
                    dzwo(SelSID0) = 0
                Else
                    Form1.Button15.Text = "Disable Alarm"
                    dzwo(SelSID0) = 1
                End If
                ' A silence_s value of 1 sets silencef to 1, and the button then offers "Silence
                ' OFF".
                If (silence_s(SelSID0) = 1) Then
                    Form1.silen.Text = "Silence OFF"
                    silencef = 1
                Else
                    Form1.silen.Text = "Silence ON"
                    silencef = 0
                End If
                UploadFlag = 0
                ' This repeats the copy from the read path, so the coefficient sets always match
                ' the row just reloaded.
                Select Case SenFrq
                    Case 0
                        switchP = przeg1 'Fisher switching point
                        switchP0 = przeg
                    Case 64
                        switchP = przeg
                        f64a = ra
                        If znak1 = 0 Then f64b = rb Else f64b = -rb
                        f64c = r0a
                        If znak2 = 0 Then f64d = r0b Else f64d = -r0b
                    Case 69
                        switchP = przeg
                        f69a = ra
                        If znak1 = 0 Then f69b = rb Else f69b = -rb
                        f69c = r0a
                        If znak2 = 0 Then f69d = r0b Else f69d = -r0b
                    Case 80
                        switchP = przeg
                        f80a = ra
                        If znak1 = 0 Then f80b = rb Else f80b = -rb
                        f80c = r0a
                        If znak2 = 0 Then f80d = r0b Else f80d = -r0b
                    Case 148
                        switchP = przeg
                        f140a = ra
                        If znak1 = 0 Then f140b = rb Else f140b = -rb
                        f140c = r0a
                        If znak2 = 0 Then f140d = r0b Else f140d = -r0b
                    Case 51
                        switchP = przeg
                        f52a = ra
                        If znak1 = 0 Then f52b = rb Else f52b = -rb
                        f52c = r0a
                        If znak2 = 0 Then f52d = r0b Else f52d = -r0b
                    Case 45
                        switchP = przeg
                        f45a = ra
                        If znak1 = 0 Then f45b = rb Else f45b = -rb
                        f45c = r0a
                        If znak2 = 0 Then f45d = r0b Else f45d = -r0b
                    Case 25
                        switchP = przeg
                        f25a = ra
                        If znak1 = 0 Then f25b = rb Else f25b = -rb
                        f25c = r0a
                        If znak2 = 0 Then f25d = r0b Else f25d = -r0b
                    Case 15
                        switchP = przeg
                        f140a = ra
                        If znak1 = 0 Then f140b = rb Else f140b = -rb
                        f140c = r0a
                        If znak2 = 0 Then f140d = r0b Else f140d = -r0b
                    Case 17
                        switchP = przeg
                        f45a = ra
                        If znak1 = 0 Then f45b = rb Else f45b = -rb
                        f45c = r0a
                        If znak2 = 0 Then f45d = r0b Else f45d = -r0b
                    Case 16 'custom for TANK #6
                        switchP = przeg
                        f80a = ra
                        If znak1 = 0 Then f80b = rb Else f80b = -rb
                        f80c = r0a
                        If znak2 = 0 Then f80d = r0b Else f80d = -r0b
                End Select
                ' The level is (distance − offset) / slope, using the upper pair above switchP and
                ' the lower pair at or below it. For example, with f64a = 2, f64b = 10, switchP =
                ' 100 and CTdist = 150, the level is (150 − 10) / 2 = 70. A frequency that is not
                ' listed keeps the CTdisp value reloaded from column 16.
                Select Case SenFrq
                    Case 0
                        If CTdist > switchP Then
                            ' Radar uses three segments. Above switchP it uses ra and rb. Between
                            ' switchP0 and switchP it uses r1a and r1b. At or below switchP0 it
                            ' uses r0a and r0b.
                            CTdisp = (CTdist - rb) / ra
                        ElseIf CTdist > switchP0 And CTdist <= switchP Then
                            CTdisp = (CTdist - r1b) / r1a
                        Else
                            CTdisp = (CTdist - r0b) / r0a
                        End If
                    Case 64
                        If CTdist > switchP Then CTdisp = (CTdist - f64b) / f64a Else CTdisp = (CTdist - f64d) / f64c
                    Case 69
                        If CTdist > switchP Then CTdisp = (CTdist - f69b) / f69a Else CTdisp = (CTdist - f69d) / f69c
                    Case 80
                        If CTdist > switchP Then CTdisp = (CTdist - f80b) / f80a Else CTdisp = (CTdist - f80d) / f80c
                    Case 148
                        If CTdist > switchP Then CTdisp = (CTdist - f140b) / f140a Else CTdisp = (CTdist - f140d) / f140c
                    Case 51
                        If CTdist > switchP Then CTdisp = (CTdist - f52b) / f52a Else CTdisp = (CTdist - f52d) / f52c
                    Case 45
                        If CTdist > switchP Then CTdisp = (CTdist - f45b) / f45a Else CTdisp = (CTdist - f45d) / f45c
                    Case 25
                        If CTdist > switchP Then CTdisp = (CTdist - f25b) / f25a Else CTdisp = (CTdist - f25d) / f25c
                    Case 15
                        If CTdist > switchP Then CTdisp = (CTdist - f140b) / f140a Else CTdisp = (CTdist - f140d) / f140c
                    Case 17
                        If CTdist > switchP Then CTdisp = (CTdist - f45b) / f45a Else CTdisp = (CTdist - f45d) / f45c
                    Case 16
                        If CTdist > switchP Then CTdisp = (CTdist - f80b) / f80a Else CTdisp = (CTdist - f80d) / f80c
                End Select

                ' CTdisp is treated as inches. For example, 70.5 gives feet = 70 \ 12 = 5 and INCH
                ' = 70.5 − 60 = 10.5.
                INCH = CTdisp - (Int(CTdisp) \ 12) * 12
                feet = Int(CTdisp) \ 12
                ' Inches are converted to metres: 70.5 × 2.54 / 100 = 1.7907, which is stored as
                ' 1.791.
                savmetr = CTdisp * 2.54 / 100
                ' A level of zero or below leaves columns 22 and 23 holding their previous values.
                If CTdisp > 0 Then
                    Sensordb(myrecord, 22) = Math.Round(CTdisp, 2, MidpointRounding.AwayFromZero) ' Dec 16, 2009
                    Sensordb(myrecord, 23) = Math.Round(savmetr, 3, MidpointRounding.AwayFromZero)
                End If

                ' Both calibration counts are rebuilt with the high byte first, matching the way
                ' the distance is built from characters 4 and 5.
                hitlim = B2I(cal20H, cal20L)
                lolim = B2I(cal4H, cal4L)
                ' Linear interpolation maps ETCdist to the 4 mA count and FTCdist to the 20 mA
                ' count. For example, with lolim 800, hitlim 4000, ETCdist 1000, FTCdist 200 and
                ' CTdist 600, the result is 800 + 400 × 3200 / 800 = 2400.
                pomiarMA = (B2I(cal4H, cal4L)) + ((ETCdist - CTdist) * (hitlim - lolim)) / (ETCdist - FTCdist)
                ' cal420 receives the span between the two counts, the 4 mA count and the
                ' interpolated value.
                pomiarMA = cal420(Math.Abs(hitlim - lolim), B2I(cal4H, cal4L), pomiarMA)
                ' tint is limited to the range 4 to 20 before the percent step, but pomiarMA keeps
                ' the value returned by cal420.
                tint = pomiarMA
                If (pomiarMA < 4) Then tint = 4
                If (pomiarMA > 20) Then tint = 20
                ' The range 4 to 20 maps to 0 to 100 percent: 4 gives 0, 12 gives 50 and 20 gives
                ' 100.
                arrpomiar(2) = 100 * (tint / 16) - 25
                Sensordb(myrecord, 24) = arrpomiar(2)
                MODINI = 1
                ' Only TANK_1's timer is checked, and all nine timers are then switched on
                ' together.
                If (TANK_1.Timer1.Enabled = False) Then
                    TANK_1.Timer1.Enabled = True
                    TANK_2.Timer1.Enabled = True
                    TANK_3.Timer1.Enabled = True
                    TANK_4.Timer1.Enabled = True
                    TANK_5.Timer1.Enabled = True
                    TANK_6.Timer1.Enabled = True
                    TANK_7.Timer1.Enabled = True
                    TANK_8.Timer1.Enabled = True
                    CUSTOM_TANKS.Timer1.Enabled = True
                End If
                Form1.Text = "Sensor ID=" & SelSID0
            End If
        ElseIf (scanDB = 1) And (WorkBuff <> "") Then
            ' The scan path stores raw register integers in row Soffset without scaling, and the
            ' measurement path applies the divisors on reload. Apart from SenFrq and Radar, this
            ' path leaves the working coefficients untouched.
            Select Case modbFP
                Case 0
                    SenFrq = AscW(Mid(WorkBuff, 5, 1))
                    If SenFrq > 10 Then Radar = 0 Else SenFrq = 0 : Radar = 1
                    ' SenFrq is stored after the radar rule is applied, so radar rows hold 0 in
                    ' column 1.
                    Sensordb(Soffset, 1) = SenFrq
                    modbFP = 1
                Case 1
                    Sensordb(Soffset, 2) = (B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1))))
                    modbFP = 2
                Case 2
                    ' Both branches store the same raw value. The radar-dependent divisor is
                    ' applied only when the row is reloaded.
                    If Radar = 0 Then
                        Sensordb(Soffset, 3) = (B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1))))
                    Else
                        Sensordb(Soffset, 3) = (B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1))))
                    End If
                    modbFP = 3
                Case 3
                    Sensordb(Soffset, 4) = (B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1))))
                    modbFP = 4
                Case 4
                    Sensordb(Soffset, 5) = (B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1))))
                    modbFP = 5
                Case 5
                    Sensordb(Soffset, 6) = (B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1))))
                    modbFP = 6
                Case 6
                    Sensordb(Soffset, 7) = (B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1))))
                    modbFP = 7
                Case 7
                    Sensordb(Soffset, 8) = B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1)))
                    modbFP = 8
                Case 8
                    Sensordb(Soffset, 9) = B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1)))
                    modbFP = 9
                Case 9
                    ' Column 10 takes character 5 and column 11 takes character 4. The reload
                    ' reads them back into cal20L and cal20H in that order.
                    Sensordb(Soffset, 10) = (AscW(Mid(WorkBuff, 5, 1)))
                    Sensordb(Soffset, 11) = (AscW(Mid(WorkBuff, 4, 1)))
                    modbFP = 10
                Case 10
                    Sensordb(Soffset, 12) = (AscW(Mid(WorkBuff, 5, 1)))
                    Sensordb(Soffset, 13) = (AscW(Mid(WorkBuff, 4, 1)))
                    modbFP = 11
                Case 11
                    ' The ID in column 0 is what the measurement path searches for, so a row stays
                    ' unreachable until this step has run.
                    Sensordb(Soffset, 0) = AscW(Mid(WorkBuff, 5, 1))
                    modbFP = 12
                Case 12
                    Sensordb(Soffset, 14) = (AscW(Mid(WorkBuff, 5, 1)))
                    Sensordb(Soffset, 15) = (AscW(Mid(WorkBuff, 4, 1)))
                    modbFP = 13
                Case 13
                    Sensordb(Soffset, 16) = (B2I(AscW(Mid(WorkBuff, 4, 1)), (AscW(Mid(WorkBuff, 5, 1)))))
                    modbFP = 14
                Case 14
                    Sensordb(Soffset, 17) = (B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1))))
                    modbFP = 15
                Case 15 'przeg1 for radar
                    If Radar = 1 Then
                        ' Column 18 is written only for radar. Other rows keep whatever was there
                        ' before.
                        Sensordb(Soffset, 18) = (B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1))))
                    End If
                    modbFP = 16
                Case 16 'znak1, znak2
                    Sensordb(Soffset, 19) = AscW(Mid(WorkBuff, 5, 1))
                    Sensordb(Soffset, 20) = AscW(Mid(WorkBuff, 4, 1))
                    ' No case handles 17, so while modbFP stays at 17, later scan replies are
                    ' cleared from the buffer and ignored.
                    modbFP = 17
            End Select
        End If
    End Function 'Update Screen
#End Region 'update screen

End Module
