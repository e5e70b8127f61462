' Decodes a received sensor frame held in WorkBuff and streams a firmware text file to the sensor,
' keeping all results in public module fields that other code reads. UPLOAD takes pairs of
' characters at fixed positions, joins each pair with B2I into one value, turns value pairs into
' coefficients with CalA/CalB/CalR1 to CalR4, and writes a title to Form1. It needs WorkBuff,
' errorFlags, Radar, ClR2 and SenFrq set beforehand, and it clears UploadFlag on return.
' DownloadPIC is called once per sensor reply and sends one line per call until a marker line ends
' the transfer. PeakWidth and cal420/cal421 are small display and scaling helpers.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module Module1

    ''' <summary>
    ''' When a pipe frame gives a ratio of 0.99 or more, a nonzero value here replaces the default
    ''' diameter of 3 in the window title.
    ''' </summary>
    Public selDia As Single

    Public Const Pecho1 As Integer = 46

    ' Radar values:
    Public Const ch0 As Integer = 13
    ''' <summary>
    ''' These are 1-based character positions in WorkBuff for use with Mid. Each reading passes the
    ''' character at a ch position first and the one at the matching cl position second to B2I.
    ''' </summary>
    Public Const cl1 As Integer = 14
    Public Const cl2 As Integer = 16
    Public Const ch2 As Integer = 17
    Public Const cl3 As Integer = 18
    Public Const ch3 As Integer = 19
    Public Const cl4 As Integer = 20
    Public Const ch4 As Integer = 21
    Public Const cl5 As Integer = 22
    Public Const ch5 As Integer = 23
    Public Const cl6 As Integer = 24
    Public Const ch6 As Integer = 25

    ''' <summary>
    ''' Divisor for a_com. For example, a timer value of 350 gives 350 / 17.5 = 20.
    ''' </summary>
    Public Const ClR1 As Double = 17.5
    ''' <summary>
    ''' Compared against ClR2 to choose the second switchpoint branch. UPLOAD stores this value into
    ''' ClR2 whenever Radar = 0.
    ''' </summary>
    Public Const CalD1 As Double = 126.75

    ''' <summary>
    ''' Holds the last value passed as the first argument to CalR1 or CalR3. In the pipe branch with
    ''' ClR2 = 30, the second write replaces the first.
    ''' </summary>
    Public r0bTimer As Long

    ' Save AD values and switchpoints
    Public Savetp0 As Long
    Public Savetp1 As Long
    Public Savetp2 As Long
    Public Savetp3 As Long
    Public Radar As Integer
    ''' <summary>
    ''' Band code set by the range tables in UPLOAD: 6, 5, 1, 2, 3, 4 or 7 from the shortest band to
    ''' the longest. It keeps its old value when no band matches.
    ''' </summary>
    Public radarRflag As Integer
    ''' <summary>
    ''' Set to 0.9 when the pipe ratio is below 0.99, and to 1.0 otherwise.
    ''' </summary>
    Public DiamFac As Single
    ''' <summary>
    ''' Always a timer-like value divided by ClR1.
    ''' </summary>
    Public a_com As Single
    Public SenFrq As Integer
    Public WorkBuff As String
    Public SensorID As Byte
    Public aHeader As String
    ''' <summary>
    ''' UPLOAD resets this to 0 as its last step.
    ''' </summary>
    Public UploadFlag As Integer
    ''' <summary>
    ''' Mirrors the fifth character of errorFlags: 0 for a "0" and 1 for a "1".
    ''' </summary>
    Public PIPEflg As Integer

    ''' <summary>
    ''' switchP and switchP0 keep the second argument passed to the switchpoint calibrations, so
    ''' they can be displayed or reused later.
    ''' </summary>
    Public switchP As Long
    Public switchP0 As Long

    ''' <summary>
    ''' DownloadPIC divides this by 43 to estimate how many lines it will send for the progress bar.
    ''' </summary>
    Public flength As Long
    ''' <summary>
    ''' Counts lines sent in the current download. When it is 0, the next reply always reads a new
    ''' line.
    ''' </summary>
    Public LineCount As Integer
    ''' <summary>
    ''' Selects the switchpoint branch in UPLOAD: 30 or CalD1. Any other value updates no
    ''' switchpoint fields, so they keep their values from earlier frames.
    ''' </summary>
    Public ClR2 As Single

    ''' <summary>
    ''' Slope and offset that turn the raw range reading into aa = (raw - rb) / ra. A ra of 0 skips
    ''' that conversion.
    ''' </summary>
    Public ra As Single
    Public rb As Single

    Public r0a As Single
    Public r0b As Single
    Public r1a As Single
    Public r1b As Single

    ' Calibration coefficients for different sensor frqs:
    Public f25a As Single
    ''' <summary>
    ''' Each letter group is filled only when Radar = 0 and SenFrq matches: a/b come from CalA/CalB,
    ''' and c/d come from CalR1/CalR2. SenFrq 148 fills the f140 group and SenFrq 51 fills the f52
    ''' group.
    ''' </summary>
    Public f25b As Single
    Public f25c As Single
    Public f25d As Single
    Public f45a As Single
    Public f45b As Single
    Public f45c As Single
    Public f45d As Single
    Public f52a As Single
    Public f52b As Single
    Public f52c As Single
    Public f52d As Single
    Public f64a As Single
    Public f64b As Single
    Public f64c As Single
    Public f64d As Single
    Public f69a As Single
    Public f69b As Single
    Public f69c As Single
    Public f69d As Single
    Public f80a As Single
    Public f80b As Single
    Public f80c As Single
    Public f80d As Single
    Public f140a As Single
    Public f140b As Single
    Public f140c As Single
    Public f140d As Single

    ''' <summary>
    ''' PeakWidth reads only indices 1 to 10.
    ''' </summary>
    Public PeakTab(10) As Integer

    ''' <summary>
    ''' Character 5 is converted with CDbl, so it must be a digit. A shorter or non-numeric string
    ''' raises a conversion exception that UPLOAD does not catch.
    ''' </summary>
    Public errorFlags As String
    ''' <summary>
    ''' Branches first on Radar and then, for radar frames, on the pipe digit in errorFlags. Each
    ''' path stores raw values, derives calibration coefficients, then converts the range reading
    ''' into a display band. Radar values other than 0 and 1 only clear UploadFlag.
    ''' </summary>
    Public Function UPLOAD() As Integer

        Dim aa As Long
        Dim bb As Long
        Dim feet As Single
        '  data only from a Gateway, where three 12 bit data for AD is avavilable
        ' along with the status word.

        If Radar = 1 Then
            ' Pipe off: the first pair gives Savetp2 and the second gives Savetp1, and together
            ' they produce the range slope and offset ra/rb.
            If CDbl(Mid(errorFlags, 5, 1)) = 0 Then
                PIPEflg = 0
                Form1.rPIPE.Checked = False
                Form1.rPIPE.Text = "PIPE OFF"
                aa = B2I(CByte(AscW((Mid(WorkBuff, ch0, 1)))), CByte(AscW(Mid(WorkBuff, cl0, 1))))
                Savetp2 = aa
                bb = B2I(CByte(AscW(Mid(WorkBuff, ch1, 1))), CByte(AscW(Mid(WorkBuff, cl1, 1))))
                Savetp1 = bb
                ' calibration coefficients:
                ra = CalA(aa, bb)
                rb = CalB(aa, bb)
                ' Find the switchpoints  Unit.r0 and Unit.r1 for this receiver
                ' switchp are the AD values at which the receiver switches

                If ClR2 = 30 Then
                    aa = B2I(CByte(AscW(Mid(WorkBuff, 36 - 1, 1))), CByte(AscW(Mid(WorkBuff, 35 - 1, 1))))
                    Savetp3 = aa
                    bb = B2I(CByte(AscW(Mid(WorkBuff, ch1, 1))), CByte(AscW(Mid(WorkBuff, cl1, 1))))
                    switchP = bb
                    r1a = CalR3(aa, bb)
                    r1b = CalR4(aa, bb)
                    aa = B2I(CByte(AscW(Mid(WorkBuff, ch2, 1))), CByte(AscW(Mid(WorkBuff, cl2, 1))))
                    Savetp0 = aa
                    ' a_com uses Savetp0, which is the same value later passed to CalR1/CalR2 as
                    ' aa.
                    a_com = CSng(Savetp0 / ClR1)
                    ' Find the switchpoints  Unit.r0 and Unit.r1 for this receiver
                    bb = B2I(CByte(AscW(Mid(WorkBuff, 36 - 1, 1))), CByte(AscW(Mid(WorkBuff, 35 - 1, 1))))
                    switchP0 = bb
                    r0bTimer = aa
                    ' Unit.r0: local differences to port 1:
                    r0a = CalR1(aa, bb)
                    r0b = CalR2(aa, bb)
                Else
                    ' Exact equality between the Single ClR2 and the Double 126.75 holds when ClR2
                    ' was assigned from CalD1, because 126.75 is exactly representable in Single.
                    If ClR2 = CalD1 Then   ' cal3
                        aa = B2I(CByte(AscW(Mid(WorkBuff, ch2, 1))), CByte(AscW(Mid(WorkBuff, cl2, 1))))
                        ' Savetp0 is ms of the commanding cal4 step,
                        ' aa is the actual ms of this step
                        Savetp0 = aa
                        ' cal3 done with different gain..(these may never report back..)
                        a_com = CSng(Savetp0 / ClR1)
                        bb = B2I(CByte(AscW(Mid(WorkBuff, ch1, 1))), CByte(AscW(Mid(WorkBuff, cl1, 1))))
                        switchP = bb
                        ' Find the switchpoints  Unit.r0 and Unit.r1 for this receiver
                        r0bTimer = aa
                        r0a = CalR1(aa, bb)
                        r0b = CalR2(aa, bb)

                    End If
                End If
                ' Worked example: raw 1300 with rb 100 and ra 2 gives CLng(600) = 600; 600 \ 12 =
                ' 50 falls in the "<= 51" case, so aa becomes 50 and radarRflag becomes 1.
                ' Negative results fall into the first case.
                aa = B2I(CByte(AscW(Mid(WorkBuff, ch3, 1))), CByte(AscW(Mid(WorkBuff, cl3, 1))))
                If ra <> 0 Then
                    aa = CLng((aa - rb) / ra)
                End If
                ' Integer division by 12. Values above 341 match no Case, so aa keeps the computed
                ' number and radarRflag keeps its value from the previous frame.
                aa = aa \ 12
                Select Case aa
                    Case Is <= 18
                        aa = 17
                        radarRflag = 6
                    Case Is <= 34
                        aa = 33
                        radarRflag = 5
                    Case Is <= 51
                        aa = 50
                        radarRflag = 1
                    Case Is <= 101
                        aa = 100
                        radarRflag = 2
                    Case Is <= 141
                        aa = 140
                        radarRflag = 3
                    Case Is <= 241
                        aa = 240
                        radarRflag = 4
                    Case Is <= 341
                        aa = 340
                        radarRflag = 7
                End Select
                ' Kept in aHeader so the title text is available after Form1.Text changes.
                Form1.Text = "RADAR ID " & SensorID & ",  range " & aa & " feet"
                aHeader = Form1.Text
            Else
                ' Only a "1" is handled here. Any other digit leaves every field and the title
                ' unchanged for this frame.
                If CDbl(Mid(errorFlags, 5, 1)) = 1 Then ' pipe?
                    PIPEflg = 1
                    Form1.rPIPE.Checked = True
                    Form1.rPIPE.Text = "PIPE ON"

                    ' Positions 35 and 34 give Savetp3. The next three lines store the ch0, ch1
                    ' and ch2 pairs in that order.
                    Savetp3 = B2I(CByte(AscW(Mid(WorkBuff, 36 - 1, 1))), CByte(AscW(Mid(WorkBuff, 35 - 1, 1))))
                    Savetp2 = B2I(CByte(AscW(Mid(WorkBuff, ch0, 1))), CByte(AscW(Mid(WorkBuff, cl0, 1))))
                    Savetp1 = B2I(CByte(AscW(Mid(WorkBuff, ch1, 1))), CByte(AscW(Mid(WorkBuff, cl1, 1))))
                    Savetp0 = B2I(CByte(AscW(Mid(WorkBuff, ch2, 1))), CByte(AscW(Mid(WorkBuff, cl2, 1))))
                    a_com = CSng(Savetp0 / ClR1)

                    ' The ratio feet is Savetp2 over the amplitude value. If aa is 0, the /
                    ' operator returns Infinity or NaN instead of throwing, and neither is below
                    ' 0.99, so the diameter falls back to selDia or 3.
                    aa = B2I(CByte(AscW(Mid(WorkBuff, ch4, 1))), CByte(AscW(Mid(WorkBuff, cl4, 1))))  ' amplitude cal
                    feet = CSng((Savetp2) / aa)
                    bb = B2I(CByte(AscW(Mid(WorkBuff, ch5, 1))), CByte(AscW(Mid(WorkBuff, cl5, 1))))  ' time cal 4
                    ' In pipe mode the range slope and offset come from the ch4 and ch5 pairs
                    ' instead of ch0 and ch1.
                    ra = CalA(aa, bb)
                    rb = CalB(aa, bb)
                    ' Find the switchpoints  Unit.r0 and Unit.r1 for this receiver
                    If ClR2 = 30 Then
                        ' Positions 37 and 36. The same pair is read again below to give switchP0.
                        aa = B2I(CByte(AscW(Mid(WorkBuff, 38 - 1, 1))), CByte(AscW(Mid(WorkBuff, 37 - 1, 1)))) ' cal4
                        bb = B2I(CByte(AscW(Mid(WorkBuff, ch5, 1))), CByte(AscW(Mid(WorkBuff, cl5, 1)))) ' cal3
                        switchP = bb
                        r0bTimer = aa
                        ' Unit.r0: local differences to port 1:
                        r1a = CalR3(aa, bb)
                        r1b = CalR4(aa, bb)
                        ' cal5
                        aa = B2I(CByte(AscW(Mid(WorkBuff, ch6, 1))), CByte(AscW(Mid(WorkBuff, cl6, 1))))
                        bb = B2I(CByte(AscW(Mid(WorkBuff, 38 - 1, 1))), CByte(AscW(Mid(WorkBuff, 37 - 1, 1))))
                        switchP0 = bb
                        r0bTimer = aa
                        ' AD value of cal5...prob 0.95/2 maybe , aa is about 120
                        '  need time from cal5 to cal4 to calculate frenquecy:
                        a_com = CSng(aa / ClR1)
                        ' Find the switchpoints  Unit.r0 and Unit.r1 for this receiver
                        ' switchp0 is the AD 3rd value (of 0.95 measured in v) vs switchP
                        r0a = CalR1(aa, bb)
                        r0b = CalR2(aa, bb)
                    Else
                        ' Find the switchpoints  Unit.r0 and Unit.r1 for this receiver
                        If ClR2 = CalD1 Then   ' cal3
                            aa = B2I(CByte(AscW(Mid(WorkBuff, ch6, 1))), CByte(AscW(Mid(WorkBuff, cl6, 1))))
                            bb = B2I(CByte(AscW(Mid(WorkBuff, ch5, 1))), CByte(AscW(Mid(WorkBuff, cl5, 1))))
                            switchP = bb
                            r0bTimer = aa
                            a_com = CSng(aa / ClR1)
                            ' switchp0 is the AD 3rd value (of 0.95) vs switchP
                            r0a = CalR1(aa, bb)
                            r0b = CalR2(aa, bb)
                        End If
                    End If
                    aa = B2I(CByte(AscW(Mid(WorkBuff, ch3, 1))), CByte(AscW(Mid(WorkBuff, cl3, 1))))
                    If ra <> 0 Then
                        aa = CLng((aa - rb) / ra)
                    End If
                    ' This table has no 33 band, so quotients from 19 to 34 land in the 50 band
                    ' with radarRflag 1. Values above 341 keep the computed number and leave
                    ' radarRflag unchanged.
                    aa = aa \ 12
                    Select Case aa
                        Case Is <= 18
                            aa = 17
                            radarRflag = 6
                        Case Is <= 51
                            aa = 50
                            radarRflag = 1
                        Case Is <= 101
                            aa = 100
                            radarRflag = 2
                        Case Is <= 141
                            aa = 140
                            radarRflag = 3
                        Case Is <= 241
                            aa = 240
                            radarRflag = 4
                        Case Is <= 341
                            aa = 340
                            radarRflag = 7
                    End Select
                    ' A ratio below 0.99 shows a diameter of 2 and sets DiamFac to 0.9. Otherwise
                    ' selDia, or 3 when selDia is 0, is shown with DiamFac 1.0.
                    If (feet < 0.99F) Then
                        feet = 2
                        DiamFac = 0.9
                    Else
                        If selDia <> 0 Then
                            feet = selDia
                        Else
                            feet = 3
                        End If
                        DiamFac = 1.0
                    End If
                    Form1.Text = "RADAR ID " & SensorID & ",  range " & aa & " feet,  Pipe diameter= " & feet
                    aHeader = Form1.Text
                End If
            End If
        Else
            If Radar = 0 Then  ' gcu
                ' Because this is set here, a later radar frame takes the CalD1 branch unless
                ' other code changes ClR2 first.
                ClR2 = CalD1  ' 3

                ' SenFrq 0, and any value not listed, stores no coefficients but still sets the
                ' title.
                Select Case SenFrq
                    Case 0
                    Case 64
                        ' Every case follows the same steps: the ch0/ch1 pair gives the a/b
                        ' coefficients, then the ch2 value with the ch1 value gives switchP,
                        ' r0bTimer, a_com and the c/d coefficients.
                        aa = B2I(CByte(AscW(Mid(WorkBuff, ch0, 1))), CByte(AscW(Mid(WorkBuff, cl0, 1))))
                        bb = B2I(CByte(AscW(Mid(WorkBuff, ch1, 1))), CByte(AscW(Mid(WorkBuff, cl1, 1))))
                        f64a = CalA(aa, bb)
                        f64b = CalB(aa, bb)
                        aa = B2I(CByte(AscW(Mid(WorkBuff, ch2, 1))), CByte(AscW(Mid(WorkBuff, cl2, 1))))
                        bb = B2I(CByte(AscW(Mid(WorkBuff, ch1, 1))), CByte(AscW(Mid(WorkBuff, cl1, 1))))
                        switchP = bb
                        r0bTimer = aa
                        a_com = CSng(aa / ClR1)
                        f64c = CalR1(aa, bb)
                        f64d = CalR2(aa, bb)
                    Case 69
                        aa = B2I(CByte(AscW(Mid(WorkBuff, ch0, 1))), CByte(AscW(Mid(WorkBuff, cl0, 1))))
                        bb = B2I(CByte(AscW(Mid(WorkBuff, ch1, 1))), CByte(AscW(Mid(WorkBuff, cl1, 1))))
                        f69a = CalA(aa, bb)
                        f69b = CalB(aa, bb)
                        aa = B2I(CByte(AscW(Mid(WorkBuff, ch2, 1))), CByte(AscW(Mid(WorkBuff, cl2, 1))))
                        bb = B2I(CByte(AscW(Mid(WorkBuff, ch1, 1))), CByte(AscW(Mid(WorkBuff, cl1, 1))))
                        switchP = bb
                        r0bTimer = aa

                        a_com = CSng(aa / ClR1)
                        f69c = CalR1(aa, bb)
                        f69d = CalR2(aa, bb)

                    Case 80
                        aa = B2I(CByte(AscW(Mid(WorkBuff, ch0, 1))), CByte(AscW(Mid(WorkBuff, cl0, 1))))
                        bb = B2I(CByte(AscW(Mid(WorkBuff, ch1, 1))), CByte(AscW(Mid(WorkBuff, cl1, 1))))
                        f80a = CalA(aa, bb)
                        f80b = CalB(aa, bb)
                        aa = B2I(CByte(AscW(Mid(WorkBuff, ch2, 1))), CByte(AscW(Mid(WorkBuff, cl2, 1))))
                        bb = B2I(CByte(AscW(Mid(WorkBuff, ch1, 1))), CByte(AscW(Mid(WorkBuff, cl1, 1))))
                        switchP = bb
                        r0bTimer = aa

                        a_com = CSng(aa / ClR1)
                        f80c = CalR1(aa, bb)
                        f80d = CalR2(aa, bb)
                    ' SenFrq 148 stores into the f140 fields.
                    Case 148
                        aa = B2I(CByte(AscW(Mid(WorkBuff, ch0, 1))), CByte(AscW(Mid(WorkBuff, cl0, 1))))
                        bb = B2I(CByte(AscW(Mid(WorkBuff, ch1, 1))), CByte(AscW(Mid(WorkBuff, cl1, 1))))
                        f140a = CalA(aa, bb)
                        f140b = CalB(aa, bb)
                        aa = B2I(CByte(AscW(Mid(WorkBuff, ch2, 1))), CByte(AscW(Mid(WorkBuff, cl2, 1))))
                        bb = B2I(CByte(AscW(Mid(WorkBuff, ch1, 1))), CByte(AscW(Mid(WorkBuff, cl1, 1))))
                        switchP = bb
                        r0bTimer = aa

                        a_com = CSng(aa / ClR1)
                        f140c = CalR1(aa, bb)
                        f140d = CalR2(aa, bb)

                    ' SenFrq 51 stores into the f52 fields.
                    Case 51
                        aa = B2I(CByte(AscW(Mid(WorkBuff, ch0, 1))), CByte(AscW(Mid(WorkBuff, cl0, 1))))
                        bb = B2I(CByte(AscW(Mid(WorkBuff, ch1, 1))), CByte(AscW(Mid(WorkBuff, cl1, 1))))
                        f52a = CalA(aa, bb)
                        f52b = CalB(aa, bb)
                        aa = B2I(CByte(AscW(Mid(WorkBuff, ch2, 1))), CByte(AscW(Mid(WorkBuff, cl2, 1))))
                        bb = B2I(CByte(AscW(Mid(WorkBuff, ch1, 1))), CByte(AscW(Mid(WorkBuff, cl1, 1))))
                        switchP = bb
                        r0bTimer = aa

                        a_com = CSng(aa / ClR1)
                        f52c = CalR1(aa, bb)
                        f52d = CalR2(aa, bb)
                    Case 45
                        aa = B2I(CByte(AscW(Mid(WorkBuff, ch0, 1))), CByte(AscW(Mid(WorkBuff, cl0, 1))))
                        bb = B2I(CByte(AscW(Mid(WorkBuff, ch1, 1))), CByte(AscW(Mid(WorkBuff, cl1, 1))))
                        f45a = CalA(aa, bb)
                        f45b = CalB(aa, bb)
                        aa = B2I(CByte(AscW(Mid(WorkBuff, ch2, 1))), CByte(AscW(Mid(WorkBuff, cl2, 1))))
                        bb = B2I(CByte(AscW(Mid(WorkBuff, ch1, 1))), CByte(AscW(Mid(WorkBuff, cl1, 1))))
                        switchP = bb
                        r0bTimer = aa

                        a_com = CSng(aa / ClR1)
                        f45c = CalR1(aa, bb)
                        f45d = CalR2(aa, bb)
                    Case 25
                        aa = B2I(CByte(AscW(Mid(WorkBuff, ch0, 1))), CByte(AscW(Mid(WorkBuff, cl0, 1))))
                        bb = B2I(CByte(AscW(Mid(WorkBuff, ch1, 1))), CByte(AscW(Mid(WorkBuff, cl1, 1))))
                        f25a = CalA(aa, bb)
                        f25b = CalB(aa, bb)
                        aa = B2I(CByte(AscW(Mid(WorkBuff, ch2, 1))), CByte(AscW(Mid(WorkBuff, cl2, 1))))
                        bb = B2I(CByte(AscW(Mid(WorkBuff, ch1, 1))), CByte(AscW(Mid(WorkBuff, cl1, 1))))
                        switchP = bb
                        r0bTimer = aa

                        a_com = CSng(aa / ClR1)
                        f25c = CalR1(aa, bb)
                        f25d = CalR2(aa, bb)
                End Select
                Form1.Text = "Ultrasonic Sensor ID " & SensorID
                ' The byte at position 44 is expanded to a bit string and its fifth character is
                ' tested. Neither outcome changes any state, but CDbl still throws if that
                ' character is not numeric.
                Dim bitstr As String = ByteToBit(CByte(AscW(Mid(WorkBuff, 44, 1))))
                If CDbl(Mid(bitstr, 5, 1)) = 1 Then
                    ' pipe?
                Else
                    If CDbl(Mid(bitstr, 5, 1)) = 0 Then
                        ' grid mode
                    End If
                End If
            End If
        End If
        ' Reached on every path that does not throw, so callers can poll UploadFlag to see that
        ' decoding finished.
        UploadFlag = 0

    End Function
    ''' <summary>
    ''' Called once per sensor reply in InBuffer, whose second character is the reply code. It
    ''' returns the default 0.
    ''' </summary>
    Public Function DownloadPIC() As Integer

        Dim echar As Byte
        echar = CByte(AscW(Mid(InBuffer, 2, 1)))
        ' A reply other than "." after at least one line resends the same OutBuffer1 without
        ' reading a new line. With LineCount = 0, any reply reads the first line.
        If echar <> AscW(".") And LineCount > 0 Then
            SendToSensor()
            Form4.Label3.Text = ChrW(echar) & " " & LineCount & _
            "  " & OutBuffer1
        Else
            ' The first pass happens with LineCount = 0, whatever the reply character is.
            OutBuffer1 = Form4.sr.ReadLine
            ' A line with "3E00" at characters 4 to 7 is the last one: it is sent, and then the
            ' transfer is finished below.
            If Mid(OutBuffer1, 4, 4) = "3E00" Then
                SendToSensor()
                LineCount = LineCount + 1
                ' The last-line estimate subtracts 1040 from flength. For example, flength 44,040
                ' gives 1000 lines, so each line adds 0.1 to the bar.
                Form4.ProgressBar1.Value = (100 / ((flength - 1040) / 43)) * LineCount
                Form4.Label3.Text = ChrW(echar) & "  " & LineCount & _
                    "  " & OutBuffer1
            Else
                SendToSensor()
                LineCount = LineCount + 1
                ' The timer starts only with the first line sent, so it covers the whole transfer.
                If LineCount = 1 Then
                    Form4.Timer1.Enabled = True
                End If
                ' Example: flength 43,000 gives 1000 expected lines, so after 500 lines the bar
                ' shows 50.
                Form4.ProgressBar1.Value = (100 / (flength / 43)) * LineCount
                Form4.Label3.Text = ChrW(echar) & " " & LineCount & _
                    "  " & OutBuffer1
                ' Leaving here skips the teardown below, which runs only after the marker line.
                Exit Function
            End If
            ' Teardown clears the download flags, re-enables Form1's timer and closes the reader.
            ' Resetting LineCount lets the next download begin with any reply.
            BootFlag = 0
            Form4.Timer1.Enabled = False
            Form4.Label1.Text = "Progress: done"
            Form4.ProgressBar1.Value = 100
            LineCount = 0
            DownloadF = 0
            Timeout = -1
            DataReceived = 2
            OutFlag = 0
            Form1.Timer1.Enabled = True
            Form4.sr.Close()
        End If
    End Function
    ''' <summary>
    ''' This copies PeakTab(1) through PeakTab(10) into chart rows 1 to 10, column 1. PeakTab
    ''' needs an upper bound of at least 10, and index 0 is not used.
    ''' </summary>
    Public Function PeakWidth() As Integer

        Dim lindex As Integer
        ' Rows 1 to 10 of column 1 receive PeakTab(1) to PeakTab(10). The function returns the
        ' default 0.
        For lindex = 1 To 10
            With echo_form.MSChart4
                .Row = lindex
                .Column = 1
                .Data = PeakTab(lindex)
            End With
        Next lindex
    End Function
    ''' <summary>
    ''' Maps cvalue linearly so that cal4 gives 4 and cal4 + span gives 20. For example, span 1000
    ''' and cal4 200 turn 700 into 4 + 0.016 × 500 = 12, and 100 into 4 - 0.016 × 100 = 2.4.
    ''' </summary>
    Public Function cal420(ByVal span As Long, ByVal cal4 As Long, ByVal cvalue As Single) As Single
        Try
            ' With span 0, nothing is assigned and the result is the default 0.
            If span <> 0 Then
                ' Both branches compute the same value, 4 + (16 / span) × (cvalue - cal4), for
                ' either sign.
                If (cvalue - cal4) >= 0 Then
                    cal420 = 4 + ((16 / span) * (cvalue - cal4))
                Else
                    cal420 = 4 - ((16 / span) * (-cvalue + cal4))
                End If
            End If
        Catch ex As Exception
            ' On an exception, the error is logged with number 2 and the function returns whatever
            ' was assigned so far, or 0.
            ErrNum = 2
            ErrLog(ErrNum, ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Performs the same computation as cal420, including the span-0 result of 0 and the same error
    ''' logging.
    ''' </summary>
    Public Function cal421(ByVal span As Long, ByVal cal4 As Long, ByVal cvalue As Single) As Single
        Try
            If span <> 0 Then
                If (cvalue - cal4) >= 0 Then
                    cal421 = 4 + ((16 / span) * (cvalue - cal4))
                Else
                    cal421 = 4 - ((16 / span) * (-cvalue + cal4))
                End If
            End If
        Catch ex As Exception
            ErrNum = 2
            ErrLog(ErrNum, ex.Message)
        End Try
    End Function
End Module
