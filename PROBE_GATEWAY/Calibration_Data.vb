' Shows a probe's stored calibration and configuration values in a form and appends them to a CSV
' file as label = value lines. The Load handler fills the labels from shared values only when no
' data link is running and the selected sensor matches SensorID. It also enables or disables
' fields according to Radar, mini_flg, miniprobe, SoftRev and oilapplication. The save handler
' reads those same label texts back, so the file holds whatever Load displayed. Clicking either
' distance label flips SIUNITS, which sets the units used the next time the form loads.
Imports LarcomAndYoung.Windows.Forms.ReSize
Imports LarcomAndYoung.Windows.Forms

Public Class Calibration_Data
    Private Sub SaveToFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToFileToolStripMenuItem.Click
        SaveFileDialog1.Filter = "CSV Files (*.csv*)|*.csv"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim filename As String = SaveFileDialog1.FileName
            Dim wrfile As System.IO.StreamWriter
            ' AppendText adds to an existing file rather than replacing it, so saving twice to the
            ' same name stacks two blocks of values; a new file is created if none exists.
            wrfile = System.IO.File.AppendText(filename)
            Dim totlen As Long = FileLen(filename)
            wrfile.WriteLine("Serial Number = " & probenb.Text)
            wrfile.WriteLine("Sensor ID = " & SID1.Text)
            wrfile.WriteLine("Probe Software Rev. = " & Srev1.Text)
            wrfile.WriteLine("4 mA Calibration = " & ETD1.Text)
            wrfile.WriteLine("20 mA Calibration = " & FTD1.Text)
            wrfile.WriteLine("Window Out = " & Wind.Text)
            wrfile.WriteLine("Damping = " & TR1.Text)
            wrfile.WriteLine("Data Link Protocol = " & sPROT.Text)
            ' The fields written follow the Load layout: Radar = 0 writes burst, filter,
            ' temperature, blanking and echo fields, and any nonzero value writes the radar set.
            If Radar = 0 Then
                wrfile.WriteLine("Sensor FRQ = " & FQR1.Text)
                wrfile.WriteLine("Power Burst = " & PWburst.Text)
                wrfile.WriteLine("Filter Width = " & FILTERsz.Text)
                wrfile.WriteLine("Max Temperature = " & MaxTM.Text)
                wrfile.WriteLine("20 mA Blanking = " & ftbla.Text)
                wrfile.WriteLine("Loss Off Echo Time = " & lsecho.Text)
                wrfile.WriteLine("Loss Off Echo = " & LOSSMA2.Text)
                wrfile.WriteLine("Solid/Liquid Materials = " & cleansh.Text)
                ' The label's own text supplies the name, so the saved key is whatever hpwrn
                ' shows.
                wrfile.WriteLine(hpwrn.Text & "= " & hpwr.Text)
            Else
                wrfile.WriteLine("Solids/Liquid Material/Radar = " & FILTERsz.Text)
                wrfile.WriteLine("RADAR FRQ = " & FQR1.Text)
                wrfile.WriteLine("NTEMP = " & NTMP.Text)
                ' This is the same SoftRev threshold Load uses to enable the loss-of-echo fields,
                ' so older revisions omit these two lines.
                If SoftRev >= 10 Then
                    wrfile.WriteLine(lecho.Text & "= " & lsecho.Text)
                    wrfile.WriteLine(lossoflab.Text & "= " & LOSSMA2.Text)
                End If
            End If
            wrfile.Close()
        Else
            ' This is reached when the dialog is cancelled, and nothing is written.
            MsgBox("Enter File Name")
        End If
    End Sub
  
    Private Sub Calibration_Data_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim ETDist As Single
        ' When the link is running or a different sensor is selected, every label keeps its
        ' designer text and no distances are computed.
        If StartDataLink = 0 And SelSID0 = SensorID Then
            ' Values above 10 are shown as kHz. Otherwise RFRQ picks one of three GHz texts, and
            ' any other RFRQ leaves FQR1 unchanged.
            If Senfrq > 10 Then
                FQR1.Text = Senfrq & " kHz"
            Else
                If RFRQ = 5 Then
                    FQR1.Text = 5.8 & "GHz"
                End If
                If RFRQ = 6 Then
                    FQR1.Text = 6.3 & "GHz"
                End If
                If RFRQ = 7 Then
                    FQR1.Text = 26 & "GHz"
                End If
            End If
            SID1.Text = SensorID
            ' A PROTflag other than 1 or 2 leaves sPROT with its existing text.
            If PROTflag = 1 Then
                sPROT.Text = "RS-485/232" & " protocol"
            Else
                If PROTflag = 2 Then
                    sPROT.Text = "Modbus" & " RTU protocol"
                End If
            End If
            Srev1.Text = SoftRev
            TR1.Text = REFtemp & " " & "F deg"

            If mini_flg = 0 Then
                Lwind.Enabled = True
                Wind.Enabled = True
            Else
                Lwind.Enabled = False
                Wind.Enabled = False
            End If
            ' The serial number is the four parts joined with no separator.
            probenb.Text = p_day & p_month & p_year & p_srnb
            If Radar = 0 Then
                ' A nonzero miniprobe skips this whole block, leaving every control in its
                ' designer state.
                If miniprobe = 0 Then
                    If mini_flg = 0 Then
                        hpwrn.Enabled = True
                        hpwr.Enabled = True
                        PWburst.Enabled = True
                        FILTERsz.Enabled = True
                        PWburstN.Enabled = True
                        FILTERszN.Enabled = True
                        PWburst.Text = BURSTsav
                        FILTERsz.Text = FILTERsav
                        cleansho.Enabled = True
                        cleansh.Enabled = True
                    Else
                        hpwrn.Enabled = False
                        hpwr.Enabled = False
                        PWburst.Enabled = False
                        FILTERsz.Enabled = False
                        PWburstN.Enabled = False
                        FILTERszN.Enabled = False
                        cleansho.Enabled = False
                        cleansh.Enabled = False
                        Ntem.Enabled = False
                        NTMP.Enabled = False
                    End If
                    ' The maximum temperature value is filled in but kept disabled in both the
                    ' mini and standard cases.
                    MaxTmp.Enabled = False
                    MaxTM.Enabled = False
                    MaxTM.Text = MaxT
                    FTBLANKI.Enabled = True
                    ftbla.Enabled = True
                    lecho.Enabled = True
                    lsecho.Enabled = True
                    lossoflab.Enabled = True
                    LOSSMA2.Enabled = True
                    pwmTR.Enabled = False
                    pwmTRv.Enabled = False
                    ODLY.Enabled = False
                    odelay.Enabled = False
                    pc_refl.Enabled = False
                    reflec_pc.Enabled = False
                End If

            Else

                ' Radar values other than 0 and 1 change no control states.
                If Radar = 1 Then
                    hpwrn.Enabled = False
                    hpwr.Enabled = False
                    PWburst.Enabled = False
                    FILTERsz.Enabled = False
                    FILTERsz.Text = FILTERsav
                    PWburstN.Enabled = False
                    FILTERszN.Text = "Solid/Liquid Material/Radar"
                    FILTERszN.Enabled = False
                    ftbla.Enabled = True
                    FTBLANKI.Enabled = True
                    pc_refl.Enabled = True
                    reflec_pc.Enabled = True
                    pwmTR.Enabled = False
                    pwmTRv.Enabled = False
                    ' The checks stack: below 12 disables the blanking, filter and reflection
                    ' controls, and below 10 also disables loss of echo.
                    If SoftRev < 12 Then
                        ftbla.Enabled = False
                        FTBLANKI.Enabled = False
                        FILTERsz.Enabled = False
                        FILTERszN.Enabled = False
                        pc_refl.Enabled = False
                        reflec_pc.Enabled = False
                    End If
                    If SoftRev < 10 Then
                        lecho.Enabled = False
                        lsecho.Enabled = False
                        lossoflab.Enabled = False
                        LOSSMA2.Enabled = False
                    Else
                        lecho.Enabled = True
                        lsecho.Enabled = True
                        lossoflab.Enabled = True
                        LOSSMA2.Enabled = True
                    End If
                    MaxTmp.Enabled = False
                    MaxTM.Enabled = False
                    TR.Enabled = True
                    TR1.Enabled = True
                    cleansho.Enabled = False
                    cleansh.Enabled = False
                    If oilapplication = 1 Then
                        ODLY.Enabled = True
                        odelay.Enabled = True
                    End If

                End If

            End If
            ' Any SIUNITS value other than 0 or 1 leaves both distance labels unchanged.
            If SIUNITS = 0 Then

                ' This converts the count to inches; for example, an ETCdist of 12432 gives 13072
                ' / 130.72 = 100 inches.
                ETDist = (ETCdist + 640) / 130.72
                ' Int drops the fraction before \ divides, so the remainder is the inch part.
                ' Example: 100.0 inches gives 8 feet and 4.0 inches.
                INCH = ETDist - (Int(ETDist) \ 12) * 12
                feet = Int(ETDist) \ 12
                ETD1.Text = String.Format("{0:0}", feet) & " feet " & String.Format("{0:0.0}", INCH) & " inches "
                ' This is a linear conversion with its own offset and divisor: an FTCdist of 753
                ' gives 1294 / 129.4 = 10.0 inches.
                FTD1.Text = String.Format("{0:0.0}", (FTCdist + 541) / 129.4) & " inches"
            ElseIf SIUNITS = 1 Then
                ETDist = (ETCdist + 640) / 130.72
                ETDist = ETDist * 2.54
                ' After multiplying by 2.54 the value is in centimetres, split into whole metres
                ' and leftover cm. For example, 100 inches becomes 254 cm, shown as 2 m 54.0 cm.
                INCH = ETDist - (Int(ETDist) \ 100) * 100
                feet = Int(ETDist) \ 100
                ETD1.Text = String.Format("{0:0}", feet) & " m " & String.Format("{0:0.0}", INCH) & " cm "
                ' The same FTCdist of 753 gives 10.0 inches, which is 25.4 cm.
                FTD1.Text = String.Format("{0:0.0}", (((FTCdist + 541) / 129.4) * 2.54)) & " cm"
            End If


        End If
    End Sub

    Private Sub FTD1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTD1.Click
        ' This only flips the flag and does not redraw the labels, so the new units appear the
        ' next time Load runs. Any value other than 1 becomes 1.
        If SIUNITS = 1 Then
            SIUNITS = 0
        Else
            SIUNITS = 1
        End If
    End Sub

    Private Sub ETD1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ETD1.Click
        ' This is the same toggle as FTD1_Click, so clicking either distance label switches units.
        If SIUNITS = 1 Then
            SIUNITS = 0
        Else
            SIUNITS = 1
        End If
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles reflec_pc.Click

    End Sub

    Private Sub pc_refl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pc_refl.Click

    End Sub
End Class
