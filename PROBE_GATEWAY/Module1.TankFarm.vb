' Keeps a tank-monitoring gateway's shared state and writes its files: tank snapshots, alarm flags
' and a mailed report. ShowTank uses TNAME to pick which tank form to create and stores the new
' form in tankcp at index tankcpo. hcollect reads each tank listed in CUSTOM_TANKS twice: once to
' append it to a history file and once to rewrite a latest-snapshot file. Callers set locpath,
' TDformat, TNAME and tankcpo before calling these routines, because every path and choice depends
' on them.
Imports EASendMail20


Imports System.Net.Sockets
Imports System.Net.Mail


Imports System.Data.OleDb


Module Module1
    Public locpath As String
    ''' <summary>
    ''' A value of 0 selects .txt files and any other value selects .csv files; a value of exactly 1
    ''' also puts an apostrophe before each timestamp line.
    ''' </summary>
    Public TDformat As Int32
    Public TNAME As String
    ''' <summary>
    ''' ShowTank sets this to 1 to 8 when TNAME matches a form; when nothing matches, it keeps its
    ''' previous value.
    ''' </summary>
    Public CUSTOM As Int32
    Public sefi As String
    ''' <summary>
    ''' Holds at most 21 forms, indices 0 to 20, addressed by tankcpo; a tankcpo outside that range
    ''' makes ShowTank throw when it stores a form.
    ''' </summary>
    Public tankcp(20) As System.Windows.Forms.Form
  



    Public tankcpo As Int32


    ''' <summary>
    ''' Has 271 entries, but alarmsav writes only the first 21.
    ''' </summary>
    Public ALARMFt(270) As Int32
    ''' <summary>
    ''' Tests TANK_1 to TANK_8 in order against TNAME, and the first match wins. Calling Show and
    ''' then setting Visible to 0 (False) loads the form and leaves it hidden. When no name matches,
    ''' nothing is created or stored, and 1 is still returned.
    ''' </summary>
    Public Function ShowTank()
        If TANK_1.Name = TNAME Then
            CUSTOM = 1
            Dim tankWindow As New TANK_1()
            tankcp(tankcpo) = tankWindow
            tankWindow.Show()
            tankWindow.Visible = 0
        ElseIf TANK_2.Name = TNAME Then
            CUSTOM = 2
            Dim tankWindow As New TANK_2()
            tankcp(tankcpo) = tankWindow
            tankWindow.Show()
            tankWindow.Visible = 0

        ElseIf TANK_3.Name = TNAME Then
            CUSTOM = 3
            Dim tankWindow As New TANK_3()
            tankcp(tankcpo) = tankWindow
            tankWindow.Show()
            tankWindow.Visible = 0
        ElseIf TANK_4.Name = TNAME Then
            CUSTOM = 4
            Dim tankWindow As New TANK_4()
            tankcp(tankcpo) = tankWindow
            tankWindow.Show()
            tankWindow.Visible = 0
        ElseIf TANK_5.Name = TNAME Then
            CUSTOM = 5
            Dim tankWindow As New TANK_5()
            tankcp(tankcpo) = tankWindow
            tankWindow.Show()
            tankWindow.Visible = 0
        ElseIf TANK_6.Name = TNAME Then
            CUSTOM = 6
            Dim tankWindow As New TANK_6()
            tankcp(tankcpo) = tankWindow
            tankWindow.Show()
            tankWindow.Visible = 0
        ElseIf TANK_7.Name = TNAME Then
            CUSTOM = 7
            Dim tankWindow As New TANK_7()
            tankcp(tankcpo) = tankWindow
            tankWindow.Show()
            tankWindow.Visible = 0
        ElseIf TANK_8.Name = TNAME Then
            CUSTOM = 8
            Dim tankWindow As New TANK_8()
            tankcp(tankcpo) = tankWindow
            tankWindow.Show()
            tankWindow.Visible = 0
        End If
        Return 1
    End Function
    Public Function hcollect() As Integer
        Dim lec, ora, NUME, LED
        
        Dim lineitem, pla, platar, ina As Object
        Dim objStreamWriter As IO.StreamWriter
        If TDformat = 0 Then
            objStreamWriter = IO.File.AppendText(locpath + "\um_PROBE\GatewayPC_NET\log/Tanks_H.txt")
        Else
            objStreamWriter = IO.File.AppendText(locpath + "\um_PROBE\GatewayPC_NET\log/Tanks_H.csv")
        End If


        ' The time and date are read once, so every record in this history pass has the same
        ' timestamp, for example "14:05  03/07/24".
        ora = Format(TimeOfDay, "HH:mm")
        lec = Format(Today(), "MM/dd/yy")
        ' Each listbox entry must contain a space, because the tank name is the text before the
        ' first space, so "T1 Diesel" gives "T1". With no space, InStr returns 0 and Left(pla, -1)
        ' throws.
        For lineitem = 0 To CUSTOM_TANKS.ListBox1.Items.Count - 1
            pla = CUSTOM_TANKS.ListBox1.Items.Item(lineitem)
            platar = InStr(1, pla, " ", CompareMethod.Binary)
            ina = Left(pla, platar - 1)
            If TDformat = 1 Then
                objStreamWriter.WriteLine("'" & ora & "  " & lec)
            Else
                objStreamWriter.WriteLine(ora & "  " & lec)
            End If
            objStreamWriter.WriteLine("Tank Name = " & ina)

            ' The listbox entry at index i pairs with CUSTOM_TANKS.items(i + 1). The texts of that
            ' item's child controls are written from index 3 down to 0, which is four lines per
            ' tank.
            objStreamWriter.WriteLine(CUSTOM_TANKS.items(lineitem + 1).Controls(3).Text)
            objStreamWriter.WriteLine(CUSTOM_TANKS.items(lineitem + 1).Controls(2).Text)
            objStreamWriter.WriteLine(CUSTOM_TANKS.items(lineitem + 1).Controls(1).Text)
            objStreamWriter.WriteLine(CUSTOM_TANKS.items(lineitem + 1).Controls(0).Text)
            ' A line of spaces ends each tank record.
            objStreamWriter.WriteLine("                                                   ")
        Next lineitem
        ' The history file is closed, and so flushed, before the snapshot file is opened.
        objStreamWriter.Close()
        ' Errors from deleting the old snapshot, such as the file not existing, are ignored so
        ' that the snapshot can still be written.
        Try
            If TDformat = 0 Then
                Kill(locpath + "\um_PROBE\GatewayPC_NET\log/Tanks_Last.txt")
            Else
                Kill(locpath + "\um_PROBE\GatewayPC_NET\log/Tanks_Last.txt")
            End If
        Catch exp As Exception

        End Try
      

        If TDformat = 0 Then
            sefi = locpath + "\um_PROBE\GatewayPC_NET\log/Tanks_Last.txt"
        Else
            sefi = locpath + "\um_PROBE\GatewayPC_NET\log/Tanks_Last.csv"
        End If
        Dim objStreamWr As IO.StreamWriter
        ' Passing False overwrites the file, so it holds only the latest pass. The path stays in
        ' sefi, where other code can read it.
        objStreamWr = New IO.StreamWriter(sefi, False)


            ' The time is read again here, so it can differ from the history timestamps if the
            ' minute changed between the two passes.
            ora = Format(TimeOfDay, "HH:mm")
            lec = Format(Today(), "MM/dd/yy")
            For lineitem = 0 To CUSTOM_TANKS.ListBox1.Items.Count - 1
                NUME = CUSTOM_TANKS.ListBox1.Items.Item(lineitem)
                LED = InStr(1, NUME, " ", CompareMethod.Binary)
                pla = Left(NUME, LED - 1)
                If TDformat = 1 Then
                    objStreamWr.WriteLine("'" & ora & "  " & lec)
                Else
                    objStreamWr.WriteLine(ora & "  " & lec)
                End If

                objStreamWr.WriteLine("Tank Name = " & pla)

                objStreamWr.WriteLine(CUSTOM_TANKS.items(lineitem + 1).Controls(3).Text)
                objStreamWr.WriteLine(CUSTOM_TANKS.items(lineitem + 1).Controls(2).Text)
                objStreamWr.WriteLine(CUSTOM_TANKS.items(lineitem + 1).Controls(1).Text)
                objStreamWr.WriteLine(CUSTOM_TANKS.items(lineitem + 1).Controls(0).Text)
                objStreamWr.WriteLine("                                                   ")


            Next lineitem
       
        objStreamWr.Close()

    End Function

    ''' <summary>
    ''' Each call appends ALARMFt(0) to ALARMFt(20), one value per line, so every call adds 21 lines
    ''' and the file keeps growing.
    ''' </summary>
    Public Function alarmsav() As Integer
        Dim objStreamWr As IO.StreamWriter
        Dim nonro As Object
        objStreamWr = IO.File.AppendText(locpath + "\um_PROBE\GatewayPC_NET\AlarmSAV.txt")
        For nonro = 0 To 20
            objStreamWr.WriteLine(ALARMFt(nonro))
        Next nonro
        objStreamWr.Close()
    End Function

    ''' <summary>
    ''' Once SendMail is set, mails the report file (log\rtmp.txt, or rtmp.csv when TDformat is not
    ''' 0) with the settings in EMAIL.txt: from, to, user, password, SMTP server, port, SSL 1/0, CC
    ''' (may be empty). A failure is written to the error log instead of stopping the program.
    ''' </summary>
    Public Sub LOGRPRT()
        Dim lines() As String
        Dim msg As MailMessage = Nothing
        If SendMail <> 1 Then Exit Sub
        ' The flag is cleared before the send is attempted, so a failed send is not tried again
        ' until SendMail is set to 1 again.
        SendMail = 0
        Try
            lines = IO.File.ReadAllLines(locpath + "\um_PROBE\GatewayPC_NET\EMAIL.txt")
            mail_from = lines(0)
            mail_to = lines(1)
            mail_user = lines(2)
            mail_pasw = lines(3)
            SMTP_ADR = lines(4)
            SMTP_PORT = lines(5)
            smtp_encr = lines(6)
            msg = New MailMessage(mail_from, mail_to, "Tank report", "Tank report " & Now)
            ' An EMAIL.txt with fewer than eight lines makes this index, or an earlier one, throw;
            ' the Catch below logs the error.
            If lines(7) <> "" Then msg.CC.Add(lines(7))
            If TDformat = 0 Then
                msg.Attachments.Add(New Attachment(LOGGPATH + "rtmp.txt"))
            Else
                msg.Attachments.Add(New Attachment(LOGGPATH + "rtmp.csv"))
            End If
            Dim smtp As New SmtpClient(SMTP_ADR, SMTP_PORT)
            ' SSL is turned on only when the seventh line is exactly "1".
            smtp.EnableSsl = (smtp_encr = "1")
            smtp.Credentials = New System.Net.NetworkCredential(mail_user, mail_pasw)
            smtp.Send(msg)
        Catch ex As Exception
            ' No ErrTab entry names mail, so index 0 (empty) is used and the message tells.
            ErrLog(0, ex.Message)
        End Try
        ' Disposing closes the attached file, so the next report can replace it.
        If msg IsNot Nothing Then msg.Dispose()
    End Sub

End Module
