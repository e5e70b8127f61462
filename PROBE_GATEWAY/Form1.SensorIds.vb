' Menu and button handlers for the gateway form that switch probe options, pick the protocol, and
' manage the list of sensor IDs. Most handlers only act when the shared flags StartDataLink,
' autoscanF, AllSensorsStatus and logprof are all zero, and they mostly set request flags or
' PICbuf bytes rather than talking to the probe themselves. ADDSENSOR, REMOVEID and FIXID open the
' shared frame5 panel in a chosen mode, the numbered buttons build the ID in Text3, and command13
' applies it according to addsensorF and removeIDF. The ID list is kept in three places at once:
' List1, SensTab with SensorStatusForm.SENS_ID, and the file SelSID.txt, all indexed 0 to
' SensorNB.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Never assigned in this file, so Button3 passes it as the sender while it is still Nothing.
    ''' </summary>
    Private butt As Object
    Private Sub sel203_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sel203.Click
        Dim ChangeVal As Object
        ' The same four-flag guard recurs in most handlers below: any nonzero flag shows the
        ' message instead.
        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            ' DiamFlag is cleared before the prompt, so it stays 0 even if the user cancels or
            ' types something invalid.
            DiamFlag = 0
            ChangeVal = InputBox("", "22 for 22mA or 2 for 2mA Loss of Echo")
            ' Cancel or an empty entry returns "", which falls into this empty branch and does
            ' nothing. Both valid answers clear PICbuf(2) and set SelectLossOfE; only PICbuf(1)
            ' differs (1 for "2", 0 for "22").
            If ChangeVal = "" Then
            ElseIf ChangeVal = "2" Then
                PICbuf(1) = 1 : PICbuf(2) = 0 : SelectLossOfE = 1
            ElseIf ChangeVal = "22" Then
                PICbuf(1) = 0 : PICbuf(2) = 0 : SelectLossOfE = 1
            Else
                MsgBox("Wrong data")
            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging ")
        End If
    End Sub
    Private Sub DistanceCalib20ma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DistanceCalib20ma.Click
        ' TankDist is set before the guard, so it becomes 2 even when the request is refused.
        TankDist = 2
        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 _
           And UploadFlag = 0 Then
            Dim MsgInform, MsgDecision
            MsgInform = "20 mA distance calib. ?"
            MsgDecision = MsgBox(MsgInform, MsgBoxStyle.OkCancel)
            If MsgDecision = vbOK Then
                ' The entry boxes are prefilled from the saved feet/inch values while the working
                ' feet and INCH are reset, so the panel starts from the stored calibration.
                Text1.Text = CStr(SAVEfeetF) : Text2.Text = CStr(SAVEinchF)
                feet = 0 : INCH = 0
                Frame4.Text = "20 mA Distance"
                ' The unit checkbox follows SIUNITS: 0 leaves it unchecked, any other value checks
                ' it.
                If SIUNITS = 0 Then Check1.CheckState = 0 Else Check1.CheckState = 1
                Frame4.Visible = True
                Frame4.BringToFront()

            Else
            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging, wait for uploading calibration data ")
        End If
    End Sub
    Public Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If form3fl = 0 And logprof = 0 Then
            ' Exit sequence: ToolStripButton5's handler runs first, Timer1 stops, and the loop
            ' then waits for OutFlag to leave 1.
            ToolStripButton5_Click(butt, Nothing)
            Timer1.Enabled = False
            System.Windows.Forms.Application.DoEvents()
            Dim T1 As Date = Date.Now
            ' Gives a 2 second deadline; for example, with T1 = 10:00:00 the loop stops at the
            ' first pass after 10:00:02 unless OutFlag has already changed.
            Dim T2 As Date = T1.AddSeconds(2)
            While OutFlag = 1
                System.Windows.Forms.Application.DoEvents()
                ' Each pass pumps messages so other handlers can clear OutFlag, keeps
                ' ToolStripButton5 checked and beeps.
                ToolStripButton5.Checked = True
                Beep()
                Dim Tnow As Date = Date.Now
                If T2 < Tnow Then
                    ' Forcing OutFlag to 2 is what ends the wait on timeout.
                    OutFlag = 2
                End If
            End While
            System.Windows.Forms.Application.DoEvents()
            Me.Close()
            Try
                System.Windows.Forms.Application.DoEvents()
                System.Windows.Forms.Application.ExitThread()
                ' Mono's DoEvents above takes the quit that closing the main form posts, and later quits go to its
                ' closed window, so End makes sure the program ends.
                End
            Catch ex As Exception
                ' If closing or exiting throws, the profile flags are restored and the form stays
                ' open.
                EchoProfile = 1 : form3fl = 0
                MsgBox(ex.Message)
                Exit Sub
            End Try
        Else
            MsgBox("Stop profile logging and profile display")
        End If

    End Sub
    Private Sub rsenid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same check and effect as rsenid_Click_1; the line continuation keeps the Else inside the
        ' single-line If.
        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then RDsenID = 1 _
 Else MsgBox("start data link, turn off auto-scan and profile logging")
    End Sub

    Private Sub rsenid_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rsenid.Click
        ' Sets only the RDsenID request flag; nothing else changes here.
        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then RDsenID = 1 Else MsgBox("start data link, turn off auto-scan and profile logging")
    End Sub

    Private Sub ADDSENSOR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ADDSENSOR.Click
        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            Dim MsgInform As Object
            Dim MsgDecision As Object
            Dim Msgbuf As Byte
            Msgbuf = Asc("\")
            MsgInform = "Do you want to add a new ID ? "
            MsgDecision = MsgBox(MsgInform, MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.OkCancel)
            If MsgDecision = MsgBoxResult.Ok Then
                ' addsensorF selects the add branch when command13 is pressed; command14 clears it
                ' on cancel.
                addsensorF = 1
                frame5.Text = "Add new Sensor ID"
                Label13.Text = "New ID"
                Text3.Text = ""
                frame5.Visible = True
                frame5.BringToFront()

            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging")
        End If

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Each keypad button appends its own caption to Text3, so the entered ID is the
        ' concatenation of the captions pressed.
        Text3.Text = Text3.Text & Button5.Text
    End Sub


    Private Sub command14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command14.Click
        ' Cancel for frame5: clearing both mode flags means the next panel opening starts in fix
        ' mode unless ADDSENSOR or REMOVEID sets a flag again.
        frame5.Visible = False
        addsensorF = 0
        removeIDF = 0
    End Sub

    Private Sub command12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command12.Click
        Text3.Text = ""
    End Sub


    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Text3.Text = Text3.Text & Button4.Text
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Text3.Text = Text3.Text & Button6.Text
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Text3.Text = Text3.Text & Button7.Text
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Text3.Text = Text3.Text & Button8.Text
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Text3.Text = Text3.Text & Button9.Text
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Text3.Text = Text3.Text & Button10.Text
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Text3.Text = Text3.Text & Button11.Text
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Text3.Text = Text3.Text & Button12.Text
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Text3.Text = Text3.Text & Button13.Text
    End Sub


    Private Sub command13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command13.Click
        ' Applies the panel entry in one of three modes: add if addsensorF = 1, else remove if
        ' removeIDF = 1, else fix.
        Dim fname, Ftxt, fname1 As String
        Dim pos1 As Integer
        Dim pos2 As Byte
        If IsNumeric(Text3.Text) Then
            ' IDs below 2 and the ID 3 are refused here, and the panel simply closes without a
            ' message. Empty or non-numeric text gets "Select ID ?" below.
            If (CInt(Text3.Text) >= 2) And (CInt(Text3.Text) <> 3) Then
                If addsensorF = 1 Then
                    Dim pos3 As Integer = 0
                    ' Duplicate check over indices 0 to SensorNB, which assumes List1 holds
                    ' SensorNB + 1 items. The comparison is on text, so "05" does not match "5".
                    For pos1 = pos3 To SensorNB
                        If Text3.Text = List1.Items(pos1) Then
                            MsgBox("Selected ID already in use, select different ID")
                            Text3.Text = ""
                            Exit Sub
                        End If
                    Next
                    ' The new ID is appended to the file, the list, SensTab and the status label
                    ' at the same next index before SensorNB is raised. For example, with SensorNB
                    ' = 2 (IDs at 0..2), adding 7 fills index 3 and SensorNB becomes 3.
                    SW = System.IO.File.AppendText(locpath & "\um_PROBE\GatewayPC_NET\SelSID.txt")
                    SW.WriteLine(Text3.Text)
                    SW.Close()
                    List1.Items.Add(Text3.Text)
                    SensTab(SensorNB + 1) = CInt(Text3.Text)
                    SensorStatusForm.SENS_ID(SensorNB + 1).Text = Text3.Text
                    SensorNB = SensorNB + 1
                    addsensorF = 0
                    frame5.Visible = False
                Else
                    If removeIDF = 1 Then
                        Try
                            ' The file is deleted before the search, so it is rewritten below
                            ' whether or not a match is found.
                            Kill(locpath & "\um_PROBE\GatewayPC_NET\SelSID.txt")
                            pos1 = 0
                            ' Linear search ends by setting pos1 to -1 on the first match. If
                            ' there is no match, the index runs past the end; the exception is
                            ' caught and shown, and the list is left unchanged.
                            Do While pos1 >= 0
                                If List1.Items(pos1) = Text3.Text Then
                                    List1.Items.RemoveAt(pos1)
                                    pos1 = -1
                                Else : pos1 = pos1 + 1
                                End If
                            Loop
                        Catch ex As System.Exception
                            MsgBox(ex.ToString)
                        End Try
                        ' SensorNB is set to the last remaining index before the rewrite, so writing
                        ' 0 To SensorNB covers exactly the remaining items.
                        SensorNB = List1.Items.Count - 1
                        Try
                            SW = System.IO.File.CreateText(locpath & "\um_PROBE\GatewayPC_NET/SelSID.txt")
                            For pos1 = 0 To SensorNB
                                SW.WriteLine(List1.Items(pos1))
                            Next pos1
                            SW.Close()
                        Catch ex As System.Exception
                            MsgBox(ex.ToString)
                        End Try
                        ' The file is read back to rebuild SensTab and the status labels from
                        ' index 0. For example, removing 4 from 2,4,5 gives SensTab(0)=2,
                        ' SensTab(1)=5, clears SENS_ID(2) and sets SensorNB to 1.
                        SR = New System.IO.StreamReader(locpath & "\um_PROBE\GatewayPC_NET/SelSID.txt")
                        pos1 = 0
                        Do
                            fname = SR.ReadLine()
                            ' Comparing a string with Nothing here treats "" as equal, so blank
                            ' lines are skipped, while the loop itself ends only when ReadLine
                            ' returns Nothing at end of file.
                            If fname <> Nothing Then
                                SensTab(pos1) = CInt(fname)
                                SensorStatusForm.SENS_ID(pos1).Text = fname
                                pos1 = pos1 + 1
                            End If
                        Loop Until (fname Is Nothing)
                        SensorStatusForm.SENS_ID(pos1).Text = ""
                        SensorNB = pos1 - 1
                        SR.Close()
                        ' If the removed ID was the selected sensor, selection moves to the first
                        ' remaining ID and the title is updated.
                        If CDbl(Text3.Text) = SelSID0 Then
                            SelSID0 = SensTab(0)
                            Me.Text = "Sensor ID=" & SelSID0
                        End If
                        frame5.Visible = False
                        removeIDF = 0
                    Else
                        frame5.Visible = False
                        ' Fix mode: the entered ID goes to SIDbuf and the current SelSID0 to
                        ' PICbuf(1), then FIXsenID is raised. CByte throws for values above 255.
                        SIDbuf = CByte(Text3.Text)
                        PICbuf(1) = SelSID0
                        PICbuf(2) = 0
                        FIXsenID = 1
                    End If
                End If
            Else
                frame5.Visible = False
            End If
        Else : MsgBox(" Select ID ?")
        End If
    End Sub

    Private Sub REMOVEID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles REMOVEID.Click
        ' Unlike the other panel handlers, this guard does not test StartDataLink.
        If autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            Dim MsgInform As Object
            Dim MsgDecision As Object
            Dim Msgbuf As Byte
            Msgbuf = Asc("\")
            MsgInform = "Do you want to remove Sensor ID ? "
            MsgDecision = MsgBox(MsgInform, MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.OkCancel)
            If MsgDecision = MsgBoxResult.Ok Then
                removeIDF = 1
                frame5.Text = "Remove Sensor ID"
                Label13.Text = "Remove ID"
                Text3.Text = ""
                frame5.Visible = True
                frame5.BringToFront()

            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging")
        End If

    End Sub


    Private Sub FIXID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FIXID.Click
        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            Dim MsgInform As Object
            Dim MsgDecision As Object
            Dim Msgbuf As Byte
            Msgbuf = Asc("\")
            MsgInform = "Do you want to set selected new Sensor ID ? "
            MsgDecision = MsgBox(MsgInform, MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.OkCancel)
            ' No mode flag is set, so command13 takes the fix branch as long as addsensorF and
            ' removeIDF are still 0.
            If MsgDecision = MsgBoxResult.Ok Then
                frame5.Text = "Fix new Sensor ID"
                Label13.Text = "OLD ID"
                Text3.Text = ""
                frame5.Visible = True
                frame5.BringToFront()
            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging ")
        End If
    End Sub


    Private Sub RESETp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RESETp.Click
        ' Also requires Radar = 0 in addition to the usual four flags.
        If StartDataLink = 0 And Radar = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            Dim MsgInform, MsgDecision As Object
            MsgInform = "Reset max Temperature ?"
            MsgDecision = MsgBox(MsgInform, MsgBoxStyle.OkCancel)
            If MsgDecision = vbOK Then
                ResetProbe = 1
            Else
            End If
        Else
            MsgBox("start data link to ultrasonic probe or turn off auto-scan and profile logging")
        End If

    End Sub
    Private Sub RSprot_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RSprot.Click
        ' No confirmation and no StartDataLink check. This choice also stops Timer2 and clears
        ' tcp_flag, which MDprot does not touch.
        If autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            RSprot.Checked = True : MDprot.Checked = False
            TCPIPToolStripMenuItem.Checked = False
            ModRTU = 2 : Timer2.Enabled = False : tcp_flag = 0
        Else
            MsgBox("start data link and turn off auto-scan")
        End If
    End Sub

    Private Sub MDprot_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MDprot.Click
        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            Dim MsgInform, MsgDecision As Object
            MsgInform = "Select MODBUS protocol ?"
            MsgDecision = MsgBox(MsgInform, MsgBoxStyle.OkCancel)
            If MsgDecision = vbOK Then
                RSprot.Checked = False : MDprot.Checked = True : TCPIPToolStripMenuItem.Checked = False
                ' ModRTU 1 here versus 2 in RSprot selects between the two menu protocols; the
                ' menu checks are kept mutually exclusive by hand.
                ModRTU = 1
            Else
            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging")
        End If
    End Sub

    Private Sub radarfilt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radarfilt.Click
        ' Requires Radar = 1 and PWRadjst = 0. The menu's current Checked state decides the
        ' direction: unchecked requests ON (radarFilter = 1), checked requests OFF (radarFilter =
        ' 2). Checked itself is not changed here.
        If Radar = 1 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 And PWRadjst = 0 Then
            If radarfilt.Checked = False Then
                Dim MsgInform As Object
                Dim MsgDecision As Object
                MsgInform = "Turn ON Low Dielectric Material Filter"
                MsgDecision = MsgBox(MsgInform, MsgBoxStyle.OkCancel)
                If MsgDecision = vbOK Then
                    radarFilter = 1
                Else
                End If
            ElseIf radarfilt.Checked Then
                Dim MsgInform As Object
                Dim MsgDecision As Object
                MsgInform = "Turn OFF Low Dielectric Material Filter"
                MsgDecision = MsgBox(MsgInform, MsgBoxStyle.OkCancel)
                If MsgDecision = vbOK Then
                    radarFilter = 2
                Else
                End If
            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging ")
        End If
    End Sub

    Private Sub rPIPE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rPIPE.Click
        If Radar = 1 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            ' The notice is shown on every accepted click before the choice, whichever way the
            ' toggle goes.
            MsgBox("Window Out has to be OFF")
            ' As with radarfilt, the current Checked state picks the request: pipeFlag 1 to
            ' select, 2 to turn off.
            If rPIPE.Checked = False Then
                Dim MsgInform As Object
                Dim MsgDecision As Object
                MsgInform = "SELECT PIPE environment"
                MsgDecision = MsgBox(MsgInform, MsgBoxStyle.OkCancel)
                If MsgDecision = vbOK Then
                    pipeFlag = 1
                Else
                End If
            ElseIf rPIPE.Checked Then
                Dim MsgInform As Object
                Dim MsgDecision As Object
                MsgInform = "Turn OFF PIPE environment"
                MsgDecision = MsgBox(MsgInform, MsgBoxStyle.OkCancel)
                If MsgDecision = vbOK Then
                    pipeFlag = 2
                Else
                End If
            End If

        Else
            MsgBox("start data link, turn off auto-scan & profile logging")
        End If


    End Sub

    Private Sub ftblank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ftblank.Click
        'FTblankF
        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            ' FTblankF is set when Radar is 0, or when Radar is 1 and refl_data is not 40. Any
            ' other combination does nothing, with no message.
            If Radar = 1 And refl_data <> 40 Then
                FTblankF = 1
            ElseIf Radar = 0 Then
                FTblankF = 1
            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging")
        End If
    End Sub

    Private Sub windowout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles windowout.Click
        If StartDataLink = 0 And autoscanF = 0 And AllSensorsStatus = 0 And logprof = 0 Then
            ' WindOutF is raised only when WindowOutFlagM is 0; any other value shows the
            ' calibration message instead.
            If WindowOutFlagM = 0 Then
                WindOutF = 1
            Else
                MsgBox("No Window Min and Window Max calibration!")
            End If
        Else
            MsgBox("start data link, turn off auto-scan and profile logging ")
        End If
    End Sub
End Class
