' ProbeStandIn: a stand-in for the tank-level probes (a device) that PROBE_GATEWAY talks to over TCP/IP, so the
' program can be run and tested here. It is not the probe firmware: it only plays the frame contract written in
' README.md, section "Probe link frames", answering from a small register table per probe.
'
'   mono stubs/ProbeStandIn/bin/Debug/net48/ProbeStandIn.exe PORT ID [ID ...] [--status BITS]      e.g. ... 10001 4 5 6
'
' Listens on 127.0.0.1:PORT; serves any number of clients, each on its own thread, for as long as they stay
' connected. Requests are 9 bytes, CRC-16/Modbus low byte first (over bytes 0..5 for 03/06, 0..6 for 10); a frame
' whose CRC is wrong is ignored (one line is logged, then the stand-in re-syncs a byte at a time). Replies are
' ID FN 02 HI LO CRClo CRChi, padded with zeros to 68 bytes. A request for an ID no probe has gets no reply; ID 0
' is answered by the first probe (with its own ID in the reply). One line per request goes to stdout.
'
' Start values of every probe (all probes alike except reg 11 = its ID), and what the program makes of them
' (UpdateScreen in Module1.UpdateScreen.vb, B2I in Module1.Conversions.vb, cal420 in Module1.UploadDownload.vb):
'   reg  0 = 12*256+45 = 3117  SoftRev 12 (high byte), SenFrq 45 (low byte): 45 > 10 so ultrasonic,
'                              conversion case 45, coefficients f45a..f45d
'   reg  1 = 1000   ra  = 10.00 counts per inch           reg  2 = 200  rb  = 20.0 counts (offset), znak1 = 0
'   reg  3 = 1000   r0a = 10.00 (near segment)            reg  4 = 200  r0b = 20.0,                 znak2 = 0
'   reg  5 = 1000   r1a = 10.00 (radar only)              reg  6 = 200  r1b = 20.0 (radar only)
'   reg  7 = 2420   empty / 4 mA count ETCdist:  (2420 - 20) / 10 = 240 in = 20 ft 0 in = 6.096 m
'   reg  8 = 140    full / 20 mA count FTCdist:  (140 - 20) / 10  =  12 in =  1 ft 0 in = 0.305 m
'   reg  9 = 4000   DAC 20 mA (hitlim)                    reg 10 = 800  DAC 4 mA (lolim)
'   reg 11 = ID     reg 12 = 3200 span (= reg 9 - reg 10; read into spanL/spanH, not used in the formulas)
'   reg 13 = 0      CTdisp*100 (replaced by the first live reading)
'   reg 14 = 600    switch point przeg: counts above 600 (58 in) use ra/rb, the rest r0a/r0b; both segments
'                   are the same line, so inches = (count - 20) / 10 everywhere
'   reg 15 = 0      radar switch point (read only for radar)  reg 16 = 0 signs (znak1 low, znak2 high)
'   reg 21 = live distance count, drifting between reg 8 and reg 7 by DriftStep (7 counts = 0.7 in) per read,
'            bouncing at the ends; probe k of n starts at fraction (2k+1)/(2n) of the way, even k moving away.
' Data registers (read between live distances; Module1.vb StoreData): 22 temperature in tenths of a degree F,
'   drifting by 3 per read between 600 and 800; 23 status flags = BITS of --status (default 0; 128 = noise);
'   24..33 peak widths 1..10, one per tenth of the empty count (reg 7): 30 in the tenth holding reg 21, else 0;
'   34 highest temperature read so far; 35 burst (low, start 20) / filter width (high, start 3); 36 protocol 2
'   (Modbus RTU, low) / radar frequency code (high, start 5 for a radar, else 0); 37 day (high) / month (low),
'   38 year, 39 number of the serial number (function 10; 0 until set).
' Current: pomiarMA = 800 + (2420 - d) * 3200 / 2280, cal420(3200, 800, pomiarMA) = 4 + 16 * (2420 - d) / 2280:
'   d = 2420 -> 4.00 mA (0 %), d = 1280 (114 in = 9 ft 6 in) -> 12.00 mA (50 %), d = 140 -> 20.00 mA (100 %).
'
' Commands (function 06: ID 06 V C P2 P1; P = P2*256 + P1), each acknowledged with the value stored:
'   07 reg 7 = P; 08 reg 8 = P; 0B ID and reg 11 = P1 (reply comes from the new ID); 56 reg 8 = reg 21;
'   57 reg 7 = reg 21; 4C, 5C calibration registers back to their start values (ID kept; reply echoes P);
'   43 highest temperature (reg 34) = the present one (reg 22; reply = it); 5D DAC 20 mA (reg 9), 5E DAC 4 mA (reg 10) = P, span (reg 12) following;
'   54 reg 0 low byte = V (reply = reg 0); 39 burst, 34 filter width, 3C..3E radar frequency code = P1 into
'   reg 35/36 (reply = P); 60 with V=2 stores Ntemp = P (start 512), any 60 replies Ntemp; anything else:
'   Settings(C) = V*65536 + P (reply = P). An ID given as R6 makes probe 6 a radar (reg 0 low byte 5).
' Function 10 (ID 10 P1 P2 P3 P4hi P4lo) stores the serial number; the reply (function 10) echoes P4hi P4lo.
' Function 04 (ID 04 00 S 00 01) asks for echo profile segment S: the reply is ID S and 65 samples, then 00 (68 bytes),
' with an echo at the live distance. Command 62 puts the probe in boot mode: it then takes Intel-HEX lines, each
' acknowledged with ID "." (2 bytes), up to the line at address 3E00, which ends boot mode and gets no answer.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module ProbeStandIn
    Const FrameLen As Integer = 9
    Const ReplyLen As Integer = 7
    Const TcpReplyLen As Integer = 68

    ' One lock guards the probe tables and stdout; it is held while a request is answered.
    ReadOnly Gate As New Object()
    ReadOnly Probes As New List(Of Probe)()

    Sub Main(ByVal args() As String)
        Dim port As Integer
        Dim opt As Integer = Array.IndexOf(args, "--status")
        If opt > 0 AndAlso opt < args.Length - 1 AndAlso Integer.TryParse(args(opt + 1), Probe.Status) Then
            Dim rest As New List(Of String)(args)
            rest.RemoveRange(opt, 2)
            args = rest.ToArray()
        End If
        If args.Length < 2 OrElse Not Integer.TryParse(args(0), port) OrElse port < 1 OrElse port > 65535 Then
            Console.Error.WriteLine("usage: ProbeStandIn.exe PORT ID [ID ...]   (IDs 1..255; R before an ID makes that probe a radar)")
            Environment.Exit(2)
        End If
        For i As Integer = 1 To args.Length - 1
            Dim id As Integer
            If Not Integer.TryParse(args(i).TrimStart("R"c), id) OrElse id < 1 OrElse id > 255 Then
                Console.Error.WriteLine("bad probe ID: " & args(i) & " (IDs are 1..255)")
                Environment.Exit(2)
            End If
            Probes.Add(New Probe(id, i - 1, args.Length - 1, args(i).StartsWith("R")))
        Next

        Dim listener As New TcpListener(IPAddress.Loopback, port)
        Try
            listener.Start()
        Catch ex As SocketException
            Console.Error.WriteLine("cannot listen on 127.0.0.1:" & port & ": " & ex.Message)
            Environment.Exit(1)
        End Try
        Dim ids As New List(Of String)
        For Each p As Probe In Probes : ids.Add(p.Id.ToString()) : Next
        Log("ProbeStandIn listening on 127.0.0.1:" & port & ", probes " & String.Join(" ", ids.ToArray()))

        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim t As New Thread(Sub() Serve(client))
            t.IsBackground = True
            t.Start()
        Loop
    End Sub

    Sub Log(ByVal line As String)
        SyncLock Gate
            Console.Out.WriteLine(line)
            Console.Out.Flush()
        End SyncLock
    End Sub

    ' Reads 9-byte requests from one client until it disconnects and writes back padded replies.
    Sub Serve(ByVal client As TcpClient)
        Dim who As String = client.Client.RemoteEndPoint.ToString()
        Log("client " & who & " connected")
        Try
            Using client
                Dim stream As NetworkStream = client.GetStream()
                Dim buf As New List(Of Byte)()
                Dim chunk(1023) As Byte
                Dim resyncing As Boolean = False
                Dim boot As Probe = Nothing   ' the probe in boot mode (after C 62), which takes hex lines
                Do
                    Dim n As Integer = stream.Read(chunk, 0, chunk.Length)
                    If n <= 0 Then Exit Do
                    For i As Integer = 0 To n - 1 : buf.Add(chunk(i)) : Next
                    While boot IsNot Nothing AndAlso BootLine(buf, boot, stream)
                    End While
                    While boot Is Nothing AndAlso buf.Count >= FrameLen
                        Dim req() As Byte = buf.GetRange(0, FrameLen).ToArray()
                        If Not CrcOk(req) Then
                            If Not resyncing Then Log("bad CRC or function, frame ignored: " & HexBytes(req))
                            resyncing = True
                            buf.RemoveAt(0)
                            Continue While
                        End If
                        resyncing = False
                        buf.RemoveRange(0, FrameLen)
                        Dim reply() As Byte
                        SyncLock Gate
                            reply = Answer(req)
                            If reply IsNot Nothing AndAlso req(1) = &H6 AndAlso req(3) = &H62 Then boot = FindProbe(reply(0))
                        End SyncLock
                        If reply IsNot Nothing Then
                            Dim padded(TcpReplyLen - 1) As Byte
                            Array.Copy(reply, padded, reply.Length)
                            stream.Write(padded, 0, TcpReplyLen)
                        End If
                    End While
                Loop
            End Using
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        End Try
        Log("client " & who & " disconnected")
    End Sub

    ' CRC-16/Modbus: polynomial A001h (reflected), start FFFFh.
    Function Crc16(ByVal data() As Byte, ByVal count As Integer) As Integer
        Dim crc As Integer = &HFFFF
        For i As Integer = 0 To count - 1
            crc = crc Xor data(i)
            For b As Integer = 1 To 8
                If (crc And 1) <> 0 Then crc = (crc >> 1) Xor &HA001 Else crc = crc >> 1
            Next
        Next
        Return crc
    End Function

    ' Reads and commands carry the CRC in bytes 6..7 (byte 8 is 00); the serial number frame in bytes 7..8.
    Function CrcOk(ByVal req() As Byte) As Boolean
        Dim covered As Integer
        Select Case req(1)
            Case &H3, &H6 : covered = 6
            Case &H4 : covered = 6
            Case &H10 : covered = 7
            Case Else : Return False
        End Select
        Return Crc16(req, covered) = (req(covered) Or (CInt(req(covered + 1)) << 8))
    End Function

    Function MakeReply(ByVal id As Integer, ByVal fn As Integer, ByVal value As Integer) As Byte()
        Dim r(ReplyLen - 1) As Byte
        value = value And &HFFFF
        r(0) = CByte(id And &HFF) : r(1) = CByte(fn) : r(2) = 2
        r(3) = CByte(value >> 8) : r(4) = CByte(value And &HFF)
        Dim crc As Integer = Crc16(r, 5)
        r(5) = CByte(crc And &HFF) : r(6) = CByte(crc >> 8)
        Return r
    End Function

    Function FindProbe(ByVal id As Integer) As Probe
        If id = 0 Then
            If Probes.Count > 0 Then Return Probes(0) Else Return Nothing
        End If
        For Each p As Probe In Probes
            If p.Id = id Then Return p
        Next
        Return Nothing
    End Function

    ' Applies one request (CRC already checked) and returns the 7-byte reply, or Nothing for no reply.
    Function Answer(ByVal req() As Byte) As Byte()
        Dim id As Integer = req(0)
        Dim fn As Integer = req(1)
        Dim p As Probe = FindProbe(id)
        Dim who As String = "ID " & id
        If p Is Nothing Then
            Log(who & " fn " & fn.ToString("X2") & ": no probe with this ID, no reply")
            Return Nothing
        End If
        If id = 0 Then who = "ID 0 (probe " & p.Id & ")"
        Select Case fn
            Case &H3
                Dim reg As Integer = CInt(req(2)) * 256 + req(3)
                Dim known As Boolean
                Dim v As Integer = p.ReadRegister(reg, known)
                Log(who & " read " & reg & " -> " & v & If(known, "", " (no such register)"))
                Return MakeReply(p.Id, fn, v)
            Case &H6
                Dim v As Integer = req(2), c As Integer = req(3), p2 As Integer = req(4), p1 As Integer = req(5)
                Dim note As String = ""
                Dim stored As Integer = p.Command(c, v, p2, p1, note)
                Log(who & " cmd " & c.ToString("X2") & " V=" & v & " P=" & (p2 * 256 + p1) & " -> " & stored & note)
                Return MakeReply(p.Id, fn, stored)
            Case &H4
                Log(who & " profile segment " & req(3))
                Return p.ProfileSegment(req(3))
            Case Else ' &H10, serial number
                p.Serial = New Byte() {req(2), req(3), req(4), req(5), req(6)}
                Dim p4 As Integer = CInt(req(5)) * 256 + req(6)
                Log(who & " serial P1=" & req(2) & " P2=" & req(3) & " P3=" & req(4) & " P4=" & p4)
                Return MakeReply(p.Id, fn, p4)
        End Select
    End Function

    ' Boot mode: takes one whole Intel-HEX line (":LLAAAATT" + LL data bytes + checksum, in hex digits, no CR/LF)
    ' from buf and answers it with ID "." (2 bytes); the line whose address (characters 4-7) is 3E00 ends boot mode
    ' and gets no answer. False while no whole line is in buf.
    Function BootLine(ByVal buf As List(Of Byte), ByRef boot As Probe, ByVal stream As NetworkStream) As Boolean
        Dim ll As Integer
        While buf.Count > 0 AndAlso buf(0) <> AscW(":")
            buf.RemoveAt(0)
        End While
        If buf.Count < 11 Then Return False
        If Not Integer.TryParse(Text.Encoding.ASCII.GetString(buf.ToArray(), 1, 2), Globalization.NumberStyles.HexNumber, Nothing, ll) Then
            buf.RemoveAt(0)
            Return True
        End If
        If buf.Count < 11 + 2 * ll Then Return False
        Dim line As String = Text.Encoding.ASCII.GetString(buf.ToArray(), 0, 11 + 2 * ll)
        buf.RemoveRange(0, 11 + 2 * ll)
        boot.BootLines += 1
        If Mid(line, 4, 4) = "3E00" Then
            Log("ID " & boot.Id & " boot line " & boot.BootLines & " " & line & " -> last line, boot mode left")
            boot.BootLines = 0
            boot = Nothing
        Else
            Log("ID " & boot.Id & " boot line " & boot.BootLines & " " & line & " -> .")
            stream.Write(New Byte() {CByte(boot.Id), &H2E}, 0, 2)
        End If
        Return True
    End Function

    Function HexBytes(ByVal b() As Byte) As String
        Return BitConverter.ToString(b).Replace("-", " ")
    End Function
End Module

' One probe: its ID, its register table, the settings commands stored and its serial number.
Class Probe
    Public Const RegLive As Integer = 21      ' live distance count
    Public Const DriftStep As Integer = 7     ' counts moved per read of reg 21 (0.7 in)

    Public Id As Integer
    Public ReadOnly Regs As New Dictionary(Of Integer, Integer)()
    Public ReadOnly Settings As New Dictionary(Of Integer, Integer)()   ' command code C -> V*65536 + P
    Public Serial() As Byte
    Public Shared Status As Integer              ' status flags (reg 23), from --status
    Private temperature As Integer = 680, maxTemp As Integer = 680, tempStep As Integer = 3
    Public BootLines As Integer   ' hex lines taken in boot mode
    Private direction As Integer

    ' Start values of the calibration registers (see the table at the top of the file). More registers
    ' (temperature, status flags, peak widths...) go here, or, when computed on each read, in ReadRegister.
    Shared Function StartValues() As Dictionary(Of Integer, Integer)
        Dim d As New Dictionary(Of Integer, Integer)()
        d(0) = 12 * 256 + 45   ' SoftRev 12, SenFrq 45 kHz (ultrasonic, case 45)
        d(1) = 1000            ' ra * 100
        d(2) = 200             ' rb * 10
        d(3) = 1000            ' r0a * 100
        d(4) = 200             ' r0b * 10
        d(5) = 1000            ' r1a * 100
        d(6) = 200             ' r1b * 10
        d(7) = 2420            ' empty / 4 mA count (240 in)
        d(8) = 140             ' full / 20 mA count (12 in)
        d(9) = 4000            ' DAC 20 mA
        d(10) = 800            ' DAC 4 mA
        d(12) = 3200           ' span
        d(13) = 0              ' CTdisp * 100
        d(14) = 600            ' switch point
        d(15) = 0              ' radar switch point
        d(16) = 0              ' signs: znak1 low, znak2 high
        Return d
    End Function

    ' A radar probe answers register 0 with a radar frequency code (5, 10 or less) instead of the transducer's 45 kHz.
    ReadOnly Radar As Boolean

    Sub New(ByVal id As Integer, ByVal index As Integer, ByVal count As Integer, ByVal radar As Boolean)
        Me.Id = id
        Me.Radar = radar
        ResetCalibration()
        Regs(11) = id
        Regs(35) = 3 * 256 + 20
        Regs(36) = If(radar, 5 * 256, 0) + 2
        Dim full As Integer = Regs(8), empty As Integer = Regs(7)
        Regs(RegLive) = full + CInt(Math.Round((empty - full) * (2 * index + 1) / (2.0 * count)))
        direction = If(index Mod 2 = 0, 1, -1)
    End Sub

    ' Puts the calibration registers back to their start values; the ID (reg 11) and reg 21 stay.
    Sub ResetCalibration()
        For Each kv As KeyValuePair(Of Integer, Integer) In StartValues()
            Regs(kv.Key) = kv.Value
        Next
        If Radar Then Regs(0) = 12 * 256 + 5
    End Sub

    Function ReadRegister(ByVal reg As Integer, ByRef known As Boolean) As Integer
        known = True
        Select Case reg
            Case RegLive
                StepDistance()
                Return Regs(RegLive)
            Case 22
                If temperature + tempStep > 800 Or temperature + tempStep < 600 Then tempStep = -tempStep
                temperature += tempStep
                maxTemp = Math.Max(maxTemp, temperature)
                Return temperature
            Case 23 : Return Status
            Case 24 To 33 : Return If(reg - 23 = Math.Min(10, 1 + Regs(RegLive) * 10 \ Math.Max(1, Regs(7))), 30, 0)
            Case 34 : Return maxTemp
            Case 37 To 39
                If Serial Is Nothing Then Return 0
                If reg = 37 Then Return Serial(0) * 256 + Serial(1)
                If reg = 38 Then Return Serial(2)
                Return Serial(3) * 256 + Serial(4)
            Case Else
                If Regs.ContainsKey(reg) Then Return Regs(reg)
                known = False
                Return 0
        End Select
    End Function

    ' Profile segment seg (68 bytes: ID, seg, 65 samples, 00): samples of rows seg*65+1 .. seg*65+65, a low floor
    ' with an echo at row (live distance count) \ 70 (radar \ 54), where the echo profile's marker puts it (DispProf).
    Function ProfileSegment(ByVal seg As Integer) As Byte()
        Dim r(67) As Byte
        Dim echoRow As Integer = Regs(RegLive) \ If(Radar, 54, 70)
        r(0) = CByte(Id) : r(1) = CByte(seg)
        For i As Integer = 1 To 65
            r(i + 1) = CByte(Math.Max(20, 200 - 50 * Math.Abs(seg * 65 + i - echoRow)))
        Next
        Return r
    End Function

    ' Moves the live distance one step between the full (reg 8) and empty (reg 7) counts, bouncing at the ends.
    Private Sub StepDistance()
        Dim lo As Integer = Math.Min(Regs(7), Regs(8)), hi As Integer = Math.Max(Regs(7), Regs(8))
        Dim d As Integer = Regs(RegLive) + direction * DriftStep
        If d >= hi Then d = hi : direction = -1
        If d <= lo Then d = lo : direction = 1
        Regs(RegLive) = d
    End Sub

    ' Applies command C and returns the value stored, which the reply echoes.
    Function Command(ByVal c As Integer, ByVal v As Integer, ByVal p2 As Integer, ByVal p1 As Integer,
                     ByRef note As String) As Integer
        Dim p As Integer = p2 * 256 + p1
        Select Case c
            Case &H7 : Regs(7) = p : note = " (empty count)" : Return p
            Case &H8 : Regs(8) = p : note = " (full count)" : Return p
            Case &HB
                Id = p1 : Regs(11) = p1 : note = " (new ID)"
                Return p1
            Case &H56 : Regs(8) = Regs(RegLive) : note = " (full count = live distance)" : Return Regs(8)
            Case &H57 : Regs(7) = Regs(RegLive) : note = " (empty count = live distance)" : Return Regs(7)
            Case &H4C, &H5C : ResetCalibration() : note = " (calibration reset)" : Return p
            Case &H62 : note = " (boot mode)" : Return p
            Case &H43 : maxTemp = temperature : note = " (max. temperature reset)" : Return maxTemp
            Case &H5D : Regs(9) = p : Regs(12) = Regs(9) - Regs(10) : note = " (DAC 20 mA)" : Return p
            Case &H5E : Regs(10) = p : Regs(12) = Regs(9) - Regs(10) : note = " (DAC 4 mA)" : Return p
            Case &H60
                If v = 2 Then Settings(c) = p
                note = " (Ntemp)" : Return If(Settings.ContainsKey(c), Settings(c), 512)
            Case &H39 : Regs(35) = (Regs(35) And &HFF00) Or p1 : note = " (burst)" : Return p
            Case &H34 : Regs(35) = (Regs(35) And &HFF) Or (p1 << 8) : note = " (filter width)" : Return p
            Case &H3C To &H3E : Regs(36) = (Regs(36) And &HFF) Or (p1 << 8) : note = " (radar frequency)" : Return p
            Case &H54
                Regs(0) = (Regs(0) And &HFF00) Or (v And &HFF) : note = " (frequency code)"
                Return Regs(0)
            Case Else
                Settings(c) = v * 65536 + p : note = " (setting)"
                Return p
        End Select
    End Function
End Class
