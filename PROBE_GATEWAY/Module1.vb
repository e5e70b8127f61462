Imports System.Text
Imports System.Threading
Imports System.Net.Sockets
Imports System.Data
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Data.OleDb
Imports System.Math
Partial Module Module1
    '---------------------------------------
    Public tcp_flag As Integer
    Public bycnt, Timeout As Int32
    Public InBuffer, OutBuffer1 As String
    Public BootFlag As Integer
    Public OutFlag As Integer
    Public DataReceived As Integer
    Public numberOfBytesRead As Integer
    '---------------------------------- 
    Public bytes(67) As Byte
    Public OutBuffer(8) As Byte
    '---------------------------------- link, polling and scan
    Public StartDataLink As Integer
    Public ModRTU, ModRTUready As Integer
    Public modbFP, scanDB As Integer
    Public ret_val, retscn, tmsgid As Integer
    Public HPORT As Integer
    Public Hspeed, Nspeed As Integer
    Public spd_tun, ini_speed, SPDflag_T As Integer
    Public UploadFlg0, firstpass, DownloadF As Integer
    Public AllSensorsStatus, CalibInProgress As Integer
    Public MODINI, dzwonek As Integer
    Public autoscanF, autoscanCNT, autoscanTM As Integer
    Public SelSID0, SIDbuf, SensorNB, SaveSoffset As Integer
    Public SensTabM(20) As Integer
    Public PICbuf(4) As Integer
    '---------------------------------- request flags (PICbuf holds the payload)
    Public RDsenID, FIXsenID, FIXSID, ResetProbe, ResetDefaults As Integer
    Public SPDflag, SPDflagF, PWRadjst, reflection_flag As Integer
    Public Selectfilter, Selectburst, SelectLossOfE, LossEchoFlag As Integer
    Public DAC_flag, AverageFlag, FACflag, CleanShotF As Integer
    Public highPWR, FTblankF, WindOutF, WindowOutFlag, WindowOutFlagM As Integer
    Public pipeFlag, radarFilter, radarRange, DiamFlag As Integer
    Public ANTENA_6, ANTENA_8, SELEALR, butflag, setpointFlag As Integer
    Public rfreq5, rfreq6, rfreq7 As Integer
    Public Pfreq25, Pfreq45, Pfreq51, Pfreq64, Pfreq69, Pfreq80, Pfreq148 As Integer
    Public oil_calib, oilflag, oil_tuning, serialnb, mod_units As Integer
    Public NtempFlag, NtempDisp, TTcalibration, FTcalibration, ETcalibration As Integer
    Public racalibF, R2Calib, SbCalib, LaCalib As Integer
    Public clearEE, clearEEcnt, DAC20calib, DAC4calib As Integer
    Public ETdistF, FTdistF, FTdistT As Integer
    '---------------------------------- sensor data base and readings
    Public Sensordb(20, 24) As Single
    Public CTdist As Long
    Public CTdisp As Single
    Public ETCdist, FTCdist As Long
    Public przeg, przeg1 As Long
    Public znak1, znak2 As Integer
    Public cal20H, cal20L, cal4H, cal4L As Integer
    Public spanH, spanL As Integer
    Public pomiarMA As Single
    Public arrpomiar(2) As Single
    Public WindowOutTimer, WindowOutTimerM As Long
    '---------------------------------- distance calibration (Frame4)
    Public TankDist As Integer
    Public ETdist, ETdistSave As Single
    Public FTdist, FTdistSave As Single
    Public SAVEfeetE, SAVEfeetF, SAVEfeetT As Single
    Public SAVEinchE, SAVEinchF, SAVEinchT As Single
    '---------------------------------- probe settings
    Public RFRQ, PROTflag As Integer
    Public REFtemp, MaxT As Single
    Public BURSTsav, FILTERsav As Integer
    Public p_day, p_month, p_year, p_srnb As String
    Public TNtempV As Integer
    Public FAClow, FAChigh As Integer
    Public OIL_VAL As Single
    Public oil_pic As Integer
    Public oilapplication, oildata, OILCOUNTER As Integer
    Public refl_data As Integer
    Public factory_set, production, ModifyMemory As Integer
    '---------------------------------- temperature
    Public TEMPF, TGoffset As Integer
    Public TempTab(59) As Single
    Public TempGraph(10) As Single
    '---------------------------------- alarms: index = sensor ID, ID + 100 = units flag
    Public HHalarm(270), Halarm(270), Lalarm(270), LLalarm(270) As Single
    Public alarm_s(270), silence_s(270) As Integer
    Public dzwo(270) As Integer
    Public hh_dz, h_dz, l_dz, ll_dz As Integer
    Public ALARMF, silencef, a_units As Integer
    '---------------------------------- tanks
    Public SIUNITS As Integer
    Public lselect, tankcnt, tankflg As Integer
    Public custom_tanks_l, cust_ref As Integer
    Public TANK1_FL, TANK6_FL, TANK7_FL, TANK8_FL As Integer
    Public TNAME1 As String
    Public tanks_lst(20) As String
    Public SR As System.IO.StreamReader
    Public wysokosc_1, srednica_1, QM_1 As Single
    Public wysokosc_6, srednica_6, QM_6 As Single
    Public wysokosc_7, srednica_7, QM_7 As Single
    Public wysokosc_8, wysokosc1_8, LENGTH_8, szerokosc_8, QM_8 As Single
    '---------------------------------- reports, mail and logging
    Public RPFLAG, reportf, SendMail, DataLogg As Integer
    Public rateTD, rateTDc As Integer
    Public rptim, startrp As String
    Public mail_from, mail_to, mail_user, mail_pasw As String
    Public SMTP_ADR, SMTP_PORT, smtp_encr, emailadres As String
    Public dataPATH, LOGGPATH, selfile As String
    Public lastdat(32) As String
    '---------------------------------- sensor list and diagnostics
    Public addsensorF, removeIDF, form2Flg As Integer
    Public errors(7) As System.Windows.Forms.Label
    '*********************************************************
    Function SendToSensor() As Integer
        SendToSensor = 0
        If OutFlag = 0 Then '-- Previous Send handled
            OutFlag = 1
            DataReceived = 0
            If BootFlag = 2 Then '-- configuration mode
                ' Configuration replies get a longer Timeout than command frames, which use 3.
                Timeout = 40
                Form1.SerialPort1.RtsEnable = True
                Form1.SerialPort1.RtsEnable = True
                InBuffer = "" '-- clear inputbuffer
                bycnt = 0
                numberOfBytesRead = 0
                ' tcp_flag 0 selects the serial port; any other value selects the network stream.
                If tcp_flag = 0 Then
                    If Form1.SerialPort1.IsOpen Then
                        Form1.SerialPort1.Write(OutBuffer1)
                    End If
                Else
                    If Form1.networkStream.CanWrite Then
                        bytes = System.Text.Encoding.UTF8.GetBytes(OutBuffer1)
                        Form1.networkStream.Write(bytes, 0, Len(OutBuffer1))
                    Else
                        MsgBox("Sorry.  You cannot write to this NetworkStream.")
                    End If
                End If
            Else
                Timeout = 3
                Form1.SerialPort1.RtsEnable = True
                Form1.SerialPort1.RtsEnable = True
                bycnt = 0
                numberOfBytesRead = 0
                For i As Object = 0 To 6
                    InBuffer = InBuffer + ChrW(bytes(i))
                Next i
                InBuffer = ""
                If tcp_flag = 0 Then
                    If Form1.SerialPort1.IsOpen Then
                        Try
                            ' Always writes exactly 9 bytes, so OutBuffer must hold at least 9.
                            ' Write errors are ignored and the frame is dropped.
                            Form1.SerialPort1.Write(OutBuffer, 0, 9)
                        Catch ex As Exception
                        End Try
                    End If
                Else
                    If Form1.networkStream.CanWrite Then
                        Try
                            ' A failed network write triggers one reconnect attempt. The frame is
                            ' not resent, and the status bar and menu change only if reconnecting
                            ' fails.
                            Form1.networkStream.Write(OutBuffer, 0, 9)
                        Catch ex As Exception
                            Try
                                Form1.tcpClient.Connect(My.Settings.ProbeHost, My.Settings.ProbePort)
                                Form1.networkStream = Form1.tcpClient.GetStream()
                            Catch ex2 As Exception
                                Form1.StatusBar1.Items(0).Text = "TCP/IP Not Connected"
                                Form1.TCPIPToolStripMenuItem.Checked = False
                            End Try
                        End Try
                    Else
                        ' An unwritable stream counts as a lost link, so this frame is not sent
                        ' and a reconnect is tried instead.
                        Try
                            Form1.tcpClient.Connect(My.Settings.ProbeHost, My.Settings.ProbePort)
                            Form1.networkStream = Form1.tcpClient.GetStream()
                        Catch ex As Exception
                            Form1.StatusBar1.Items(0).Text = "TCP/IP Not Connected"
                            Form1.TCPIPToolStripMenuItem.Checked = False
                        End Try
                    End If
                End If
            End If
        End If
    End Function
    '*************************************************************   
    ' The request in flight (function 03 read / 06 command / 10 serial number, its register or command code), the
    ' command whose acknowledgement came back, and the calibration register to read again after a calibration.
    Public ReqFunc, ReqReg, CmdAck, Reread As Integer
    Public PWMflag As Integer
    Private ReqSub As Integer
    ' The profile segment to ask for next (0 .. psize - 1).
    Public ProfSeg As Integer

    ''' <summary>
    ''' Builds the next request for SelSID0 in OutBuffer and sends it (frames: README, "Probe link frames"): a
    ''' raised command flag is sent with its PICbuf payload and cleared; otherwise register modbFP is read.
    ''' </summary>
    Public Sub SendNextReq()
        Dim id, p1, p2, n As Integer
        Try
            ' States only the link moves: an acknowledged calibration write ends the WAIT and is read back.
            Select Case CmdAck
                Case 7, 8, &H56, &H57
                    Form1.Label11.Visible = False
                    Reread = 7
                Case &H4A
                    Form1.rPIPE.Checked = (ReqSub = 1)
                Case &H4B
                    Form1.radarfilt.Checked = (ReqSub = 1)
                Case &H60
                    TNtempV = B2I(AscW(Mid(WorkBuff, 4, 1)), AscW(Mid(WorkBuff, 5, 1)))
                    factory.Label16.Text = " Ntemp= " & TNtempV
                    factory.Label17.Text = "Ready"
            End Select
            CmdAck = 0
            ' An uploaded sensor's last step (modbFP = 17) has nothing to read: Timer1 moves the scan on.
            If scanDB = 1 And modbFP = 17 Then Exit Sub
            If scanDB = 1 Then UploadFlag = 1 Else ini_speed = 0
            If scanDB = 0 And modbFP = 21 And SensorID = SelSID0 Then firstpass = 1
            ' Form3 closed (EchoProfile = 1, WAIT shown): no more segments are asked for, and Echo Profile may open again.
            If EchoProfile = 1 Then EchoProfile = 0 : profFlag = 0 : Form1.Label11.Visible = False
            ' Ultrasonic probes have no second switch point (register 15).
            If scanDB = 0 And modbFP = 15 And Radar = 0 Then modbFP = 16
            id = SelSID0
            p1 = PICbuf(1)
            p2 = PICbuf(2)
            ReqFunc = 6
            If FIXsenID = 1 Then
                id = SIDbuf : FIXsenID = 0 : ReqSub = 1 : ReqReg = 11
            ElseIf FIXSID = 1 Then
                p1 = SIDbuf : p2 = 0 : FIXSID = 0 : ReqSub = 1 : ReqReg = 11
            ElseIf WindowOutFlag <> 0 Then
                p1 = WindowOutTimer Mod 256 : p2 = WindowOutTimer \ 256 : ReqSub = WindowOutFlag : ReqReg = &H48 : WindowOutFlag = 0
            ElseIf WindowOutFlagM <> 0 Then
                p1 = WindowOutTimerM Mod 256 : p2 = WindowOutTimerM \ 256 : ReqSub = WindowOutFlagM : ReqReg = &H49 : WindowOutFlagM = 0
            ElseIf serialnb <> 0 Then
                ReqFunc = &H10 : ReqReg = 0 : serialnb = 0
            ElseIf Pending(ETdistF, 7) OrElse Pending(FTdistF, 8) OrElse Pending(FTdistT, 8) OrElse Pending(SPDflag, &H30) _
                OrElse Pending(SPDflagF, &H31) OrElse Pending(PWRadjst, &H32) OrElse Pending(reflection_flag, &H33) _
                OrElse Pending(Selectfilter, &H34) OrElse Pending(DAC_flag, &H35) OrElse Pending(AverageFlag, &H36) _
                OrElse Pending(FACflag, &H37) OrElse Pending(LossEchoFlag, &H38) OrElse Pending(Selectburst, &H39) _
                OrElse Pending(SelectLossOfE, &H3A) OrElse Pending(radarRange, &H3B) OrElse Pending(rfreq5, &H3C) _
                OrElse Pending(rfreq6, &H3D) OrElse Pending(rfreq7, &H3E) OrElse Pending(oil_calib, &H3F) _
                OrElse Pending(oilflag, &H40) OrElse Pending(oil_tuning, &H41) OrElse Pending(setpointFlag, &H42) _
                OrElse Pending(ResetProbe, &H43) OrElse Pending(CleanShotF, &H44) OrElse Pending(highPWR, &H45) _
                OrElse Pending(FTblankF, &H46) OrElse Pending(WindOutF, &H47) OrElse Pending(pipeFlag, &H4A) _
                OrElse Pending(radarFilter, &H4B) OrElse Pending(ResetDefaults, &H4C) OrElse Pending(DiamFlag, &H4D) _
                OrElse Pending(ANTENA_6, &H4E) OrElse Pending(ANTENA_8, &H4F) OrElse Pending(SELEALR, &H50) _
                OrElse Pending(butflag, &H51) OrElse Pending(NtempFlag, &H52) OrElse Pending(NtempDisp, &H60) OrElse Pending(mod_units, &H53) _
                OrElse Pending(Pfreq25, &H54, 25) OrElse Pending(Pfreq45, &H54, 45) OrElse Pending(Pfreq51, &H54, 51) _
                OrElse Pending(Pfreq64, &H54, 64) OrElse Pending(Pfreq69, &H54, 69) OrElse Pending(Pfreq80, &H54, 80) _
                OrElse Pending(Pfreq148, &H54, 148) OrElse Pending(TTcalibration, &H55) OrElse Pending(FTcalibration, &H56) _
                OrElse Pending(ETcalibration, &H57) OrElse Pending(racalibF, &H58) OrElse Pending(R2Calib, &H59) _
                OrElse Pending(SbCalib, &H5A) OrElse Pending(LaCalib, &H5B) OrElse Pending(clearEE, &H5C) _
                OrElse Pending(DAC20calib, &H5D) OrElse Pending(DAC4calib, &H5E) OrElse Pending(PWMflag, &H61) Then
            ElseIf DownloadF = 1 Then
                ' Start Download (Form4): C 62 puts the probe in boot mode; sent again until acknowledged.
                ReqSub = 1 : ReqReg = &H62
            ElseIf EchoProfile = 2 And form3fl = 1 And tcp_flag <> 0 Then
                ' Echo Profile (Form3): the next profile segment; its reply is a long frame, so on TCP/IP only.
                ReqFunc = 4 : ReqSub = 0 : ReqReg = ProfSeg : p2 = 0 : p1 = 1 : profFlag = 1
            Else
                ReqFunc = 3 : ReqSub = 0 : p2 = 0 : p1 = 1
                If RDsenID = 1 Then
                    id = 0 : ReqReg = 11 : RDsenID = 0
                ElseIf Reread <> 0 Then
                    ReqReg = Reread
                ElseIf AllSensorsStatus = 1 And scanDB = 0 And modbFP = 21 Then
                    ' Update All (SensorStatusForm): each listed sensor in turn is asked for its ID; one that leaves
                    ' three requests unanswered (retscn, counted by Timer1's timeout) is DOWN and the next is asked.
                    If retscn >= 3 Then SensorStatusForm.SENS_ST(Soffset).Text = "DOWN" : Soffset = Soffset + 1 : retscn = 0
                    If Soffset > SensorNB Then Soffset = 0
                    id = SensTab(Soffset)
                    ReqReg = 11
                ElseIf scanDB = 0 And modbFP = 21 And ReqReg = 21 Then
                    ' After each live distance one data register of the probe (README; StoreData): in turn those of
                    ' the data windows open (22 Temp. Sensor, 23 Diagnostic, 24..33 Echo Chart), else 22 to 39.
                    Dim t As Boolean = temp_form.Visible, d As Boolean = diagnostic_form.Visible, e As Boolean = echo_form.Visible
                    Do
                        If DataReg < 22 Or DataReg >= 39 Then DataReg = 22 Else DataReg = DataReg + 1
                    Loop Until Not (t Or d Or e) Or (t And DataReg = 22) Or (d And DataReg = 23) Or (e And DataReg >= 24 And DataReg <= 33)
                    ReqReg = DataReg
                Else
                    ReqReg = modbFP
                End If
            End If
            OutBuffer(0) = id
            OutBuffer(1) = ReqFunc
            If ReqFunc = &H10 Then
                OutBuffer(2) = PICbuf(1) : OutBuffer(3) = PICbuf(2) : OutBuffer(4) = PICbuf(3)
                OutBuffer(5) = PICbuf(4) \ 256 : OutBuffer(6) = PICbuf(4) Mod 256 : n = 7
            Else
                OutBuffer(2) = ReqSub : OutBuffer(3) = ReqReg : OutBuffer(4) = p2 : OutBuffer(5) = p1 : OutBuffer(8) = 0 : n = 6
            End If
            p1 = CRC16(OutBuffer, n)
            OutBuffer(n) = p1 Mod 256
            OutBuffer(n + 1) = p1 \ 256
            SendToSensor()
        Catch ex As Exception
            ErrLog(10, ex.Message)
        End Try
    End Sub

    ' A raised request flag becomes the command to send (the flag's value, or the given one, goes in byte 2) and is cleared.
    Private Function Pending(ByRef flag As Integer, ByVal code As Integer, Optional ByVal value As Integer = 0) As Boolean
        If flag = 0 Then Return False
        If value = 0 Then ReqSub = flag Else ReqSub = value
        ReqReg = code : flag = 0
        Return True
    End Function

    Public Function CRC16(ByVal buf() As Byte, ByVal count As Integer) As Integer
        Dim crc As Integer = &HFFFF
        For i As Integer = 0 To count - 1
            crc = crc Xor buf(i)
            For b As Integer = 1 To 8
                If (crc And 1) <> 0 Then crc = (crc >> 1) Xor &HA001 Else crc = crc >> 1
            Next
        Next
        Return crc
    End Function

    ''' <summary>
    ''' Takes a complete reply in InBuffer (7 bytes serial, 68 TCP/IP). A read of the calibration or live
    ''' distance goes on to UpdateScreen through Timer1 (DataReceived = 1); any other reply is handled here and
    ''' the next request is sent at once (DataReceived = 2).
    ''' </summary>
    Public Sub UpdateSensorFile()
        Dim row, value As Integer
        Try
            If Len(InBuffer) < 7 OrElse ((ReqFunc = 3 Or ReqFunc = 6) And AscW(Mid(InBuffer, 2, 1)) <> ReqFunc) OrElse (OutBuffer(0) <> 0 And AscW(Mid(InBuffer, 1, 1)) <> OutBuffer(0) And ReqFunc = 3) Then
                ' A reply that is not the answer to the read or command in flight (late, after a timeout) is dropped and the
                ' request sent again.
            ElseIf ReqFunc = 4 Then
                ' A profile segment (ID, segment, 65 samples) for Form3; the echo marker (Pecho1, Pecho0) is the live distance.
                WorkBuff = Space(Pecho1 - 1) & ChrW(CTdist \ 256) & ChrW(CTdist Mod 256)
                If form3fl = 1 Then DispProf()
                If ProfSeg >= psize - 1 Then ProfSeg = 0 Else ProfSeg += 1
            ElseIf ReqFunc = 6 And ReqReg = &H62 Then
                ' Boot mode: Form4's timer sends the hex file a line per ack (DownloadPIC, which starts the polling
                ' again at its end); this ack stays in InBuffer for DownloadPIC's first call.
                BootFlag = 2
                Form1.Timer1.Enabled = False
                Form4.Timer1.Enabled = True
                Exit Sub
            ElseIf ReqFunc <> 3 Then
                CmdAck = ReqReg
                WorkBuff = InBuffer
            Else
                value = B2I(AscW(Mid(InBuffer, 4, 1)), AscW(Mid(InBuffer, 5, 1)))
                If Reread <> 0 Then
                    ' A calibration count read back after a calibration: into the sensor's row and the working values.
                    For row = 0 To 20
                        If Sensordb(row, 0) = SelSID0 Then Sensordb(row, Reread + 1) = value
                    Next
                    If Reread = 7 Then ETCdist = value Else FTCdist = value
                    If Reread = 7 Then Reread = 8 Else Reread = 0
                ElseIf OutBuffer(0) = 0 Then
                    Form1.StatusBar1.Items(0).Text = "Sensor ID " & value
                ElseIf ReqReg >= 22 And ReqReg <= 39 Then
                    StoreData(ReqReg, value)
                ElseIf ReqReg = 11 And scanDB = 0 And modbFP = 21 Then
                    ' A sensor asked by Update All answered (a reply after EXIT or after Update All started again is dropped).
                    If AllSensorsStatus = 1 And SensTab(Soffset) = OutBuffer(0) Then SensorStatusForm.SENS_ST(Soffset).Text = "UP" : Soffset = Soffset + 1 : retscn = 0
                Else
                    ' Register 0 also carries the software revision in its high byte.
                    If ReqReg = 0 Then SoftRev = AscW(Mid(InBuffer, 4, 1))
                    DataReceived = 1
                    Exit Sub
                End If
            End If
            InBuffer = ""
            DataReceived = 2
        Catch ex As Exception
            ErrLog(5, ex.Message)
        End Try
    End Sub
    ' The data register read last.
    Private DataReg As Integer

    ''' <summary>
    ''' Keeps what a data register of the polled probe (SelSID0) holds (README, registers 22 to 39) and redraws the
    ''' data window it belongs to while that window is open.
    ''' </summary>
    Private Sub StoreData(ByVal reg As Integer, ByVal value As Integer)
        If value > 32767 And (reg = 22 Or reg = 34) Then value = value - 65536
        Select Case reg
            Case 22
                storeTempdata(value)
            Case 23
                errorFlags = ByteToBit(value Mod 256)
                If diagnostic_form.Visible Then checkErrors()
            Case 24 To 33
                PeakTab(reg - 23) = value
                If echo_form.Visible Then PeakWidth()
            Case 34
                MaxT = value / 10
            Case 35
                BURSTsav = value Mod 256 : FILTERsav = value \ 256
            Case 36
                PROTflag = value Mod 256 : RFRQ = value \ 256
            Case 37
                p_day = Format(value \ 256, "00") : p_month = Format(value Mod 256, "00")
            Case 38
                p_year = Format(value, "00")
            Case 39
                p_srnb = Format(value, "000")
        End Select
    End Sub

    ''' <summary>
    ''' One temperature reading (tenths of a degree F): REFtemp, and TempTab(TGoffset) in the scale TEMPF picks. A full
    ''' table (60 readings) moves on by six.
    ''' </summary>
    Private Sub storeTempdata(ByVal value As Integer)
        Dim i As Integer
        Try
            REFtemp = value / 10
            If TGoffset > 59 Then
                For i = 0 To 53
                    TempTab(i) = TempTab(i + 6)
                Next
                TGoffset = 54
            End If
            If TEMPF = 0 Then TempTab(TGoffset) = (REFtemp - 32) * 5 / 9 Else TempTab(TGoffset) = REFtemp
            TGoffset = TGoffset + 1
            If temp_form.Visible Then tempSensor()
        Catch ex As Exception
            ErrLog(6, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Colours diagnostic_form's errors(0..7): error n is bit n of the probe's status flags (errorFlags, bit 7
    ''' first), red while the probe reports it, green otherwise.
    ''' </summary>
    Public Sub checkErrors()
        For i As Integer = 0 To 7
            If Mid(errorFlags, 8 - i, 1) = "1" Then
                errors(i).BackColor = System.Drawing.Color.Red
            Else
                errors(i).BackColor = System.Drawing.Color.Green
            End If
        Next
    End Sub

    ''' <summary>
    ''' Redraws temp_form.MSChart3: the readings in TempTab(0 .. TGoffset - 1), oldest first, as ten points of six
    ''' readings each, TempGraph(1..10) their means; a point without readings stays blank.
    ''' </summary>
    Public Sub tempSensor()
        Dim k, j, n As Integer
        With temp_form.MSChart3
            .RowCount = 10
            .Column = 1
            For k = 1 To 10
                TempGraph(k) = 0
                n = 0
                For j = (k - 1) * 6 To Math.Min(k * 6, TGoffset) - 1
                    TempGraph(k) = TempGraph(k) + TempTab(j)
                    n = n + 1
                Next
                .Row = k
                If n > 0 Then
                    TempGraph(k) = TempGraph(k) / n
                    .Data = Math.Round(TempGraph(k), 1)
                Else
                    .Data = ""
                End If
            Next
        End With
    End Sub
    Public Function OctToBin(ByVal c As String) As String
        '-------------------------------------------------------------------------------
        'convert one octal digit into 3 bit symbols, the inverse of binoctal
        '-------------------------------------------------------------------------------
        ' Anything other than one digit 0 to 7 returns "".
        Dim Result As String = ""
        Select Case c
            Case "0" : Result = "000"
            Case "1" : Result = "001"
            Case "2" : Result = "010"
            Case "3" : Result = "011"
            Case "4" : Result = "100"
            Case "5" : Result = "101"
            Case "6" : Result = "110"
            Case "7" : Result = "111"
        End Select
        Return Result
    End Function
    '-------------------------------------------------------------------------------
    ' Two-point calibrations. Each pair gives the slope a (counts per inch) and the
    ' offset b (counts) of the line count = a * inches + b through the AD value aa at
    ' the first distance and bb at the second, so that inches = (count - b) / a.
    '   CalA, CalB   : aa at ClR1 (17.5 in), bb at CalD1 (126.75 in, the switch point)
    '   CalR1, CalR2 : aa at ClR1, bb at ClR2 (30 in for radar, 126.75 in otherwise)
    '   CalR3, CalR4 : aa at ClR2, bb at CalD1 (used only while ClR2 = 30)
    '-------------------------------------------------------------------------------
    Public Function CalSlope(ByVal aa As Long, ByVal bb As Long, ByVal da As Double, ByVal db As Double) As Single
        Return CSng((bb - aa) / (db - da))
    End Function
    Public Function CalA(ByVal aa As Long, ByVal bb As Long) As Single
        Return CalSlope(aa, bb, ClR1, CalD1)
    End Function
    Public Function CalB(ByVal aa As Long, ByVal bb As Long) As Single
        Return CSng(aa - CalSlope(aa, bb, ClR1, CalD1) * ClR1)
    End Function
    Public Function CalR1(ByVal aa As Long, ByVal bb As Long) As Single
        Return CalSlope(aa, bb, ClR1, ClR2)
    End Function
    Public Function CalR2(ByVal aa As Long, ByVal bb As Long) As Single
        Return CSng(aa - CalSlope(aa, bb, ClR1, ClR2) * ClR1)
    End Function
    Public Function CalR3(ByVal aa As Long, ByVal bb As Long) As Single
        Return CalSlope(aa, bb, ClR2, CalD1)
    End Function
    Public Function CalR4(ByVal aa As Long, ByVal bb As Long) As Single
        Return CSng(aa - CalSlope(aa, bb, ClR2, CalD1) * ClR2)
    End Function
    ''' <summary>
    ''' Returns 1 when name may be given to a new tank. Returns 0 after a message when it is
    ''' empty, holds a space, or is already used in TNK_IDX.txt (the text before the first space
    ''' of each line), compared without regard to case.
    ''' </summary>
    Public Function CheckTank_name(ByVal name As String) As Integer
        Dim path As String = locpath & "\um_PROBE\GatewayPC_NET/TNK_IDX.txt"
        Dim used As String
        Dim sp As Integer
        If Trim(name) = "" Or InStr(name, " ") > 0 Then
            MsgBox("Enter tank name")
            Return 0
        End If
        If System.IO.File.Exists(path) Then
            For Each line As String In System.IO.File.ReadAllLines(path)
                sp = InStr(1, line, " ")
                If sp > 0 Then used = Left(line, sp - 1) Else used = Trim(line)
                If used <> "" And UCase(used) = UCase(name) Then
                    MsgBox("Tank name already in use, enter different name")
                    Return 0
                End If
            Next
        End If
        Return 1
    End Function
End Module
