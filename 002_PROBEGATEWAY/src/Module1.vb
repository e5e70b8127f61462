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
    Public bytes() As Byte
    Public OutBuffer() As Byte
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
                                Form1.tcpClient.Connect("169.254.240.117", 10001)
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
                            Form1.tcpClient.Connect("169.254.240.117", 10001)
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
End Module
