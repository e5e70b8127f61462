' Shows and edits one tank's stored description and, while the form is open, turns readings held
' in Sensordb into level, volume and mass for that tank. The description is a text file named
' after the tank, with at least seven entries: the T_NAME, T_ID, T_MATERIAL, T_U, T_H, T_D and
' T_DENSITY texts, in that order. Load and Button1 read the file into the text boxes, and Button2
' writes the boxes back and refreshes shared globals. Timer1 is started in Load and stopped on
' closing; each tick matches T_ID against Sensordb rows, calibrates two raw values and pushes the
' results into the matching CUSTOM_TANKS entry. Buttons 5 and 6 hide the form and pass control to
' CUSTOM_TANKS label handlers chosen by lselect.
Imports System.IO

Public Class TANK_7
    ''' <summary>
    ''' Contents last computed by Timer1_Tick, in cubic feet when SIUNITS is 0 and in cubic meters
    ''' otherwise, kept from one tick to the next.
    ''' </summary>
    Public volume As Single
    ''' <summary>
    ''' Scratch value. Button2 uses it to turn file text into Single before copying to globals, and
    ''' Timer1_Tick uses it for the whole-feet part of a distance.
    ''' </summary>
    Public feet As Single
    ''' <summary>
    ''' Scratch value in Timer1_Tick: the inch remainder when SIUNITS is 0, otherwise centimeters.
    ''' </summary>
    Public inch As Single
    Public flag As Integer
    Public PI As Single
    Public SR As System.IO.StreamReader

    ''' <summary>
    ''' Opened in Button2_Click only to append one line to TNK_IDX.txt, and closed right after the
    ''' write.
    ''' </summary>
    Public SW As System.IO.StreamWriter
    ''' <summary>
    ''' Reads TNAME1's file here only to take entry 0 as the window title. In CUSTOM mode 7 the
    ''' result controls appear, Buttons 2 and 3 are hidden, and GroupBox1 is shown but disabled, so
    ''' its boxes can't be edited. ReadAllLines throws if the file is missing, which happens before
    ''' the timer starts.
    ''' </summary>
    Private Sub TANK_7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DESCRIPTION As Object

        DESCRIPTION = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        Dim tankLines() As Object = IO.File.ReadAllLines(DESCRIPTION)
        If CUSTOM = 7 Then

            Me.Text = tankLines(0)
            TANK_VOLUME.Visible = True
            VMETER.Visible = True
            MASS.Visible = True
            QMASS.Visible = True
            Label10.Visible = True
            Label11.Visible = True
            FT_CALIB.Visible = True
            ET_CALIB.Visible = True

            Button1.Text = "UPDATE TANK DATA"
            Button3.Visible = False
            Button2.Visible = False
            GroupBox1.Visible = True
            GroupBox1.Enabled = False
        End If


        ' A WinForms timer ticks through the message loop, so the first tick can only run after
        ' Load returns, by which point the Button1_Click call below has filled the text boxes the
        ' tick reads.
        Timer1.Enabled = True
        ' Stays 1 while the form is open; FormClosing sets it back to 0.
        TANK7_FL = 1
        ' Reuses Button1's handler to copy entries 0–6 into the text boxes; the handler never
        ' reads its sender.
        Button1_Click(1, e)
    End Sub

    ''' <summary>
    ''' Saves the text boxes as the tank's description, but only when CheckTank_name returns 1 for
    ''' T_NAME. With CUSTOM other than 7 it creates a new tank: it starts from the TANK_7.txt
    ''' template, so any entries past 6 come from the template. It then writes a file named after
    ''' T_NAME and appends an index line. With CUSTOM 7 it rewrites the existing file of that name.
    ''' Both paths then close the form.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If CheckTank_name(T_NAME.Text) = 1 Then


            Dim DESCRIPTION As Object

            If CUSTOM <> 7 Then

                ' The template must have at least seven entries, or the assignments below throw
                ' IndexOutOfRangeException.
                DESCRIPTION = locpath & "\um_PROBE\GatewayPC_NET\TANK_7.txt"
                Dim tankLines() As String = IO.File.ReadAllLines(DESCRIPTION)
                tankLines(0) = T_NAME.Text
                tankLines(1) = T_ID.Text
                tankLines(2) = T_MATERIAL.Text
                tankLines(3) = T_U.Text
                tankLines(4) = T_H.Text
                tankLines(5) = T_D.Text
                tankLines(6) = T_DENSITY.Text

                DESCRIPTION = locpath & "\um_PROBE\GatewayPC_NET\" & T_NAME.Text & ".txt"
                IO.File.WriteAllLines(DESCRIPTION, tankLines)
                tankid = tankLines(1)

                DESCRIPTION = locpath & "\um_PROBE\GatewayPC_NET\TNK_IDX.txt"
                SW = File.AppendText(DESCRIPTION)
                ' Appends an index line such as "T1  ID=12". The text after "=" is T_ID as typed.
                SW.WriteLine(T_NAME.Text & "  ID=" & tankid)
                SW.Close()

                ' The tank's own unit flag overwrites the global SIUNITS, which Timer1_Tick also
                ' reads as the display system. Both branches copy entries 4, 5 and 6 into
                ' wysokosc_7, srednica_7 and QM_7 the same way. A flag other than 0 or 1 leaves
                ' those globals unchanged. Converting a non-numeric entry to Single throws.
                SIUNITS = tankLines(3)
                If SIUNITS = 0 Then
                    feet = tankLines(4)
                    wysokosc_7 = feet
                    feet = tankLines(5)
                    srednica_7 = feet
                    QM_7 = tankLines(6)
                ElseIf SIUNITS = 1 Then
                    feet = tankLines(4)
                    wysokosc_7 = feet
                    feet = tankLines(5)
                    srednica_7 = feet
                    QM_7 = tankLines(6)
                End If
                MsgBox("Tank data added to custom data base")
            ElseIf CUSTOM = 7 Then
                ' The file must already exist under the name now in T_NAME; ReadAllLines throws
                ' otherwise.
                DESCRIPTION = locpath & "\um_PROBE\GatewayPC_NET\" & T_NAME.Text & ".txt"
                Dim tankLines() As String = IO.File.ReadAllLines(DESCRIPTION)
                tankLines(0) = T_NAME.Text
                tankLines(1) = T_ID.Text
                tankLines(2) = T_MATERIAL.Text
                tankLines(3) = T_U.Text
                tankLines(4) = T_H.Text
                tankLines(5) = T_D.Text
                tankLines(6) = T_DENSITY.Text


                ' Written back in place; this mode appends no index line.
                IO.File.WriteAllLines(DESCRIPTION, tankLines)
                tankid = tankLines(1)
                SIUNITS = tankLines(3)
                If SIUNITS = 0 Then
                    feet = tankLines(4)
                    wysokosc_7 = feet
                    feet = tankLines(5)
                    srednica_7 = feet
                    QM_7 = tankLines(6)
                ElseIf SIUNITS = 1 Then
                    feet = tankLines(4)
                    wysokosc_7 = feet
                    feet = tankLines(5)
                    srednica_7 = feet
                    QM_7 = tankLines(6)
                End If
            End If

            ' Closing raises FormClosing, which stops Timer1 before any further tick.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Only hides the group; Button1 shows it again.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        GroupBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Fills the seven text boxes from entries 0–6 of TNAME1's file and shows GroupBox1.
    ''' Timer1_Tick later reads these boxes for the ID, unit flag, T_H, T_D and density, so the file
    ''' must hold at least seven entries.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        GroupBox1.Visible = True

        Dim DESCRIPTION As Object

        DESCRIPTION = locpath & "\um_PROBE\GatewayPC_NET\" & TNAME1 & ".txt"
        Dim tankLines() As Object = IO.File.ReadAllLines(DESCRIPTION)
        T_NAME.Text = tankLines(0)
        T_ID.Text = tankLines(1)
        T_MATERIAL.Text = tankLines(2)
        T_U.Text = tankLines(3)
        T_H.Text = tankLines(4)
        T_D.Text = tankLines(5)
        T_DENSITY.Text = tankLines(6)
    End Sub

    ''' <summary>
    ''' On each tick, for the tank whose ID is in T_ID, turns two raw values from a Sensordb row
    ''' into distances. It takes the larger one, less an offset, as the level, and computes a
    ''' horizontal-cylinder volume and mass from T_H, T_D and T_DENSITY. It then writes volume, mass
    ''' and level texts into CUSTOM_TANKS. Locals start at zero on every tick but keep their values
    ''' from one C6 pass to the next.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim DENSITY_Q As Single
        Dim p, wl, gl, pf, gf As Single
        Dim rl, rf As Single
        Dim U As Single
        Dim validt, validt2 As Single
        Dim pfeet As Double
        Dim LLL, LL As Single
        Dim LCD, TID As Single
        PI = 3.14
        Dim SAM, validate, validate1, LLB, LLE As Single
        Dim Q1 As Object
        Dim Q2 As Object
        Dim TMASS As String
        ' Reset once per tick, not once per tank. A later C6 pass that computes no volume
        ' therefore reuses the earlier pass's texts.
        TMASS = ""
        Dim LXE As Single
        Dim LXF As Single
        Dim TTANK_VOLUME As String
        Dim Q3 As Object
        TTANK_VOLUME = ""
        Dim WYS As String
        Dim DIAMETER As Single
        Dim vol1 As Single
        Dim validate2 As Single
        Dim Line As String
        Dim B0 As Single
        Dim Q4 As Single
        Dim FLAGz As Single
        Dim WYSF As Single
        Dim h As Single
        Dim LLBF, LLEF, LLBM, LLEM, METERS As Single
        Dim LBITEM As Object


        ' Does nothing unless MODINI is 1. Each of the 20 CUSTOM_TANKS items whose Controls(4)
        ' text contains '=' followed by a number is checked; the two characters after '=' are its
        ' tank ID, which is matched against T_ID.
        If MODINI = 1 Then
            For C6 = 1 To 20
                Q3 = InStr(1, CUSTOM_TANKS.items(C6).Controls(4).Text, "=")
                If Q3 <> 0 AndAlso IsNumeric(Mid(CUSTOM_TANKS.items(C6).Controls(4).Text, Q3 + 1, 2)) Then
                    TID = CSng(Mid(CUSTOM_TANKS.items(C6).Controls(4).Text, Q3 + 1, 2))
                    If T_ID.Text <> "" Then
                        ' T_ID's text is compared with a Single, so the text is converted to a
                        ' number first; "7" and "07" both match ID 7.
                        If T_ID.Text <> "" AndAlso IsNumeric(T_ID.Text) AndAlso T_ID.Text = TID Then
                            Q1 = -1
                            ' Scans rows 0–20 and keeps the last row whose column 0 equals the ID
                            ' and whose columns 22 and 23 are both nonzero; -1 means no usable
                            ' row.
                            For t1 = 0 To 20
                                If Sensordb(t1, 0) = TID And ((Sensordb(t1, 23) <> 0)) And Sensordb(t1, 22) <> 0 Then
                                    Q1 = t1
                                End If
                            Next t1

                            ' Without a row the cutaway drops to 0 and no text is updated for this
                            ' tank.
                            If Q1 = -1 Then
                                CutawayControl1.Level = 0
                            End If
                            If Q1 <> -1 Then
                                ' Column 24 drives the cutaway level directly, before any
                                ' calibration.
                                CutawayControl1.Level = Sensordb(Q1, 24)
                                Try
                                    ' Defaults used by every type except 0: p and gl are columns 2
                                    ' and 4 divided by 100. wl and rl are columns 3 and 5 divided
                                    ' by 10, and each is negated when flag column 19 or 20 is
                                    ' nonzero. Column 1 selects the formula below.
                                    p = Sensordb(Q1, 2) / 100
                                    If Sensordb(Q1, 19) = 0 Then
                                        wl = Sensordb(Q1, 3) / 10
                                    Else
                                        wl = -Sensordb(Q1, 3) / 10
                                    End If

                                    gl = Sensordb(Q1, 4) / 100
                                    If Sensordb(Q1, 20) = 0 Then
                                        rl = Sensordb(Q1, 5) / 10
                                    Else
                                        rl = -Sensordb(Q1, 5) / 10
                                    End If
                                    ' Type 0 reloads all six values from columns 2–7 without sign
                                    ' flags and uses three segments. When the raw value (column 8
                                    ' for LLB, 9 for LLE) is above threshold column 17, the result
                                    ' is (raw − gf)/p. Between columns 18 and 17 it is (raw −
                                    ' wl)/rl, and at or below column 18 it is (raw − rf)/gl.
                                    ' Example: gf 10, p 2, raw 50 above the threshold gives LLB =
                                    ' 20.
                                    If Sensordb(Q1, 1) = 0 Then
                                        p = Sensordb(Q1, 2) / 100
                                        gf = Sensordb(Q1, 3) / 100
                                        gl = Sensordb(Q1, 4) / 100
                                        rf = Sensordb(Q1, 5) / 10
                                        rl = Sensordb(Q1, 6) / 100
                                        wl = Sensordb(Q1, 7) / 10
                                        If Sensordb(Q1, 8) > Sensordb(Q1, 17) Then
                                            LLB = (Sensordb(Q1, 8) - gf) / (p)
                                        ElseIf Sensordb(Q1, 8) > Sensordb(Q1, 18) And Sensordb(Q1, 8) <= Sensordb(Q1, 17) Then
                                            LLB = (Sensordb(Q1, 8) - wl) / (rl)
                                        Else
                                            LLB = (Sensordb(Q1, 8) - rf) / (gl)
                                        End If
                                        If Sensordb(Q1, 9) > Sensordb(Q1, 17) Then
                                            LLE = (Sensordb(Q1, 9) - gf) / (p)
                                        ElseIf Sensordb(Q1, 9) > Sensordb(Q1, 18) And Sensordb(Q1, 9) <= Sensordb(Q1, 17) Then
                                            LLE = (Sensordb(Q1, 9) - wl) / (rl)
                                        Else
                                            LLE = (Sensordb(Q1, 9) - rf) / (gl)
                                        End If
                                    ElseIf Sensordb(Q1, 1) = 64 Then
                                        If Sensordb(Q1, 8) > Sensordb(Q1, 17) Then
                                            LLB = (Sensordb(Q1, 8) - wl) / (p)
                                        Else
                                            LLB = (Sensordb(Q1, 8) - rl) / (gl)
                                        End If

                                        If Sensordb(Q1, 9) > Sensordb(Q1, 17) Then
                                            LLE = (Sensordb(Q1, 9) - wl) / (p)
                                        Else
                                            If Sensordb(Q1, 9) > 0 Then
                                                LLE = (Sensordb(Q1, 9) - rl) / (gl)
                                            Else
                                                LLE = 0
                                            End If
                                        End If

                                    ElseIf Sensordb(Q1, 1) = 69 Then
                                        If Sensordb(Q1, 8) > Sensordb(Q1, 17) Then
                                            LLB = (Sensordb(Q1, 8) - wl) / (p)
                                        Else
                                            LLB = (Sensordb(Q1, 8) - rl) / (gl)
                                        End If

                                        If Sensordb(Q1, 9) > Sensordb(Q1, 17) Then
                                            LLE = (Sensordb(Q1, 9) - wl) / (p)
                                        Else
                                            If Sensordb(Q1, 9) > 0 Then
                                                LLE = (Sensordb(Q1, 9) - rl) / (gl)
                                            Else
                                                LLE = 0
                                            End If
                                        End If

                                    ElseIf Sensordb(Q1, 1) = 80 Then
                                        If Sensordb(Q1, 8) > Sensordb(Q1, 17) Then
                                            LLB = (Sensordb(Q1, 8) - wl) / (p)
                                        Else
                                            LLB = (Sensordb(Q1, 8) - rl) / (gl)
                                        End If

                                        If Sensordb(Q1, 9) > Sensordb(Q1, 17) Then
                                            LLE = (Sensordb(Q1, 9) - wl) / (p)
                                        Else
                                            If Sensordb(Q1, 9) > 0 Then
                                                LLE = (Sensordb(Q1, 9) - rl) / (gl)
                                            Else
                                                LLE = 0
                                            End If
                                        End If

                                    ElseIf Sensordb(Q1, 1) = 148 Then
                                        If Sensordb(Q1, 8) > Sensordb(Q1, 17) Then
                                            LLB = (Sensordb(Q1, 8) - wl) / (p)
                                        Else
                                            LLB = (Sensordb(Q1, 8) - rl) / (gl)
                                        End If

                                        If Sensordb(Q1, 9) > Sensordb(Q1, 17) Then
                                            LLE = (Sensordb(Q1, 9) - wl) / (p)
                                        Else
                                            If Sensordb(Q1, 9) > 0 Then
                                                LLE = (Sensordb(Q1, 9) - rl) / (gl)
                                            Else
                                                LLE = 0
                                            End If
                                        End If
                                    ElseIf Sensordb(Q1, 1) = 51 Then
                                        If Sensordb(Q1, 8) > Sensordb(Q1, 17) Then
                                            LLB = (Sensordb(Q1, 8) - wl) / (p)
                                        Else
                                            LLB = (Sensordb(Q1, 8) - rl) / (gl)
                                        End If

                                        If Sensordb(Q1, 9) > Sensordb(Q1, 17) Then
                                            LLE = (Sensordb(Q1, 9) - wl) / (p)
                                        Else
                                            If Sensordb(Q1, 9) > 0 Then
                                                LLE = (Sensordb(Q1, 9) - rl) / (gl)
                                            Else
                                                LLE = 0
                                            End If
                                        End If
                                    ElseIf Sensordb(Q1, 1) = 45 Then
                                        If Sensordb(Q1, 8) > Sensordb(Q1, 17) Then
                                            LLB = (Sensordb(Q1, 8) - wl) / (p)
                                        Else
                                            LLB = (Sensordb(Q1, 8) - rl) / (gl)
                                        End If

                                        If Sensordb(Q1, 9) > Sensordb(Q1, 17) Then
                                            LLE = (Sensordb(Q1, 9) - wl) / (p)
                                        Else
                                            If Sensordb(Q1, 9) > 0 Then
                                                LLE = (Sensordb(Q1, 9) - rl) / (gl)
                                            Else
                                                LLE = 0
                                            End If
                                        End If
                                    ElseIf Sensordb(Q1, 1) = 25 Then
                                        If Sensordb(Q1, 8) > Sensordb(Q1, 17) Then
                                            LLB = (Sensordb(Q1, 8) - wl) / (p)
                                        Else
                                            LLB = (Sensordb(Q1, 8) - rl) / (gl)
                                        End If

                                        If Sensordb(Q1, 9) > Sensordb(Q1, 17) Then
                                            LLE = (Sensordb(Q1, 9) - wl) / (p)
                                        Else
                                            If Sensordb(Q1, 9) > 0 Then
                                                LLE = (Sensordb(Q1, 9) - rl) / (gl)
                                            Else
                                                LLE = 0
                                            End If
                                        End If
                                    ElseIf Sensordb(Q1, 1) = 15 Then
                                        If Sensordb(Q1, 8) > Sensordb(Q1, 17) Then
                                            LLB = (Sensordb(Q1, 8) - wl) / (p)
                                        Else
                                            LLB = (Sensordb(Q1, 8) - rl) / (gl)
                                        End If

                                        If Sensordb(Q1, 9) > Sensordb(Q1, 17) Then
                                            LLE = (Sensordb(Q1, 9) - wl) / (p)
                                        Else
                                            If Sensordb(Q1, 9) > 0 Then
                                                LLE = (Sensordb(Q1, 9) - rl) / (gl)
                                            Else
                                                LLE = 0
                                            End If
                                        End If

                                    ElseIf Sensordb(Q1, 1) = 17 Then
                                        If Sensordb(Q1, 8) > Sensordb(Q1, 17) Then
                                            LLB = (Sensordb(Q1, 8) - wl) / (p)
                                        Else
                                            LLB = (Sensordb(Q1, 8) - rl) / (gl)
                                        End If

                                        If Sensordb(Q1, 9) > Sensordb(Q1, 17) Then
                                            LLE = (Sensordb(Q1, 9) - wl) / (p)
                                        Else
                                            If Sensordb(Q1, 9) > 0 Then
                                                LLE = (Sensordb(Q1, 9) - rl) / (gl)
                                            Else
                                                LLE = 0
                                            End If
                                        End If
                                    ElseIf Sensordb(Q1, 1) = 16 Then
                                        If Sensordb(Q1, 8) > Sensordb(Q1, 17) Then
                                            LLB = (Sensordb(Q1, 8) - wl) / (p)
                                        Else
                                            LLB = (Sensordb(Q1, 8) - rl) / (gl)
                                        End If

                                        If Sensordb(Q1, 9) > Sensordb(Q1, 17) Then
                                            LLE = (Sensordb(Q1, 9) - wl) / (p)
                                        Else
                                            If Sensordb(Q1, 9) > 0 Then
                                                LLE = (Sensordb(Q1, 9) - rl) / (gl)
                                            Else
                                                LLE = 0
                                            End If
                                        End If
                                    End If

                                    ' With SIUNITS 0 the results are treated as inches and split
                                    ' into feet and inches. For example, LLB 30.5 gives Int 30 \
                                    ' 12 = 2 feet and 30.5 − 24 = 6.5 inches; non-positive values
                                    ' show 0. ET_CALIB shows LLB and FT_CALIB shows LLE. LLBF and
                                    ' LLEF keep the unsplit value in feet for the level choice
                                    ' below.
                                    If SIUNITS = 0 Then
                                        If LLB > 0 Then
                                            inch = LLB - (Int(LLB) \ 12) * 12
                                            feet = Int(LLB) \ 12
                                        Else
                                            inch = 0
                                            feet = 0
                                        End If
                                        ET_CALIB.Text = Format(feet, "0") & " feet " & Format(inch, "0.00") & " inches "
                                        LLBF = LLB / 12
                                        If LLE > 0 Then
                                            inch = LLE - (Int(LLE) \ 12) * 12
                                            feet = Int(LLE) \ 12
                                        Else
                                            inch = 0
                                            feet = 0
                                        End If
                                        FT_CALIB.Text = Format(feet, "0") & " feet " & Format(inch, "0.00") & " inches "
                                        LLEF = LLE / 12
                                    Else
                                        ' Otherwise inches become centimeters by 2.54001 and then
                                        ' meters; for example, LLB 100 gives 254.001 cm and "2.540
                                        ' m". From here on LLB and LLE hold centimeters, and LLBM
                                        ' and LLEM hold meters rounded to 3 decimals.
                                        LLB = LLB * 2.54001
                                        inch = LLB
                                        METERS = inch / 100
                                        ET_CALIB.Text = Format(METERS, "0.000") & " m "
                                        LLBM = Math.Round(METERS, 3)
                                        LLE = LLE * 2.54001
                                        inch = LLE
                                        METERS = inch / 100
                                        FT_CALIB.Text = Format(METERS, "0.000") & " m "
                                        LLEM = Math.Round(METERS, 3)
                                    End If

                                Catch ex As Exception
                                    ' Any error in calibration or display is logged with code 3.
                                    ' The tick then carries on with whatever values were set
                                    ' before the failure.
                                    ErrNum = 3
                                    ErrLog(ErrNum, ex.Message)
                                End Try
                                ' SIUNITS is the display system and T_U is the system the tank
                                ' data was entered in; both use 1 for SI and 0 otherwise. Feet
                                ' become meters by 0.3048 and lb/ft³ become kg/m³ by 16.01846; the
                                ' reverse factors are 3.28084 and 0.062427. These conversions sit
                                ' outside the Try and are skipped unless T_U, T_H, T_D and
                                ' T_DENSITY hold numbers.
                                If Not (IsNumeric(T_U.Text) And IsNumeric(T_H.Text) And IsNumeric(T_D.Text) And IsNumeric(T_DENSITY.Text)) Then
                                ElseIf (SIUNITS = 1) And (Convert.ToSingle(T_U.Text) = 0) Then
                                    WYSF = Convert.ToSingle(T_H.Text) * 0.3048
                                    DIAMETER = Convert.ToSingle(T_D.Text) * 0.3048
                                    DENSITY_Q = Convert.ToSingle(T_DENSITY.Text) * 16.01846
                                ElseIf (SIUNITS = 0) And (Convert.ToSingle(T_U.Text) = 1) Then
                                    WYSF = 3.28084 * (Convert.ToSingle(T_H.Text))
                                    DIAMETER = 3.28084 * (Convert.ToSingle(T_D.Text))
                                    DENSITY_Q = Convert.ToSingle(T_DENSITY.Text) * 0.062427
                                ElseIf SIUNITS = Convert.ToSingle(T_U.Text) Then
                                    ' Same system on both sides, so values are used as entered. If
                                    ' no branch applies, DIAMETER keeps its earlier value (0 on
                                    ' the first pass) and the volume step may be skipped.
                                    WYSF = Convert.ToSingle(T_H.Text)
                                    DIAMETER = Convert.ToSingle(T_D.Text)
                                    DENSITY_Q = Convert.ToSingle(T_DENSITY.Text)
                                End If

                                ' The level text stays empty when the chosen distance minus the
                                ' offset is negative. B0 then keeps its previous value, which is 0
                                ' on the first pass.
                                Line = ""
                                If SIUNITS = 0 Then
                                    ' Imperial: column 22 is taken as inches. Divided by 12, it is
                                    ' subtracted from the larger of LLBF and LLEF to give B0 in
                                    ' feet, and it is subtracted directly from LLB or LLE for the
                                    ' text. Example: LLB 40, LLE smaller, column 22 = 4 gives B0 =
                                    ' 3.333 − 0.333 = 3 ft, and the text "3Ft 0.0inch".
                                    If LLBF >= LLEF And (LLBF - Sensordb(Q1, 22) / 12 >= 0) Then
                                        B0 = LLBF - Sensordb(Q1, 22) / 12
                                        Q4 = LLB - Sensordb(Q1, 22)
                                        If Q4 > 0 Then
                                            inch = Q4 - (Int(Q4) \ 12) * 12
                                            feet = Int(Q4) \ 12
                                        Else
                                            inch = 0
                                            feet = 0
                                        End If
                                        Line = Format(feet, "0") & "Ft " & Format(inch, "0.0") & "inch"
                                    ElseIf LLBF < LLEF And (LLEF - Sensordb(Q1, 22) / 12 >= 0) Then
                                        B0 = LLEF - Sensordb(Q1, 22) / 12
                                        Q4 = LLE - Sensordb(Q1, 22)
                                        If Q4 > 0 Then
                                            inch = Q4 - (Int(Q4) \ 12) * 12
                                            feet = Int(Q4) \ 12
                                        Else
                                            inch = 0
                                            feet = 0
                                        End If
                                        Line = Format(feet, "0") & "Ft " & Format(inch, "0.0") & "inch"
                                    End If
                                Else
                                    ' Metric: column 23 is taken directly as meters off the larger
                                    ' of LLBM and LLEM. Example: LLBM 2.540 and column 23 = 0.5
                                    ' give B0 = 2.04 and "2.040 meter".
                                    If LLBM >= LLEM And (LLBM - Sensordb(Q1, 23) >= 0) Then
                                        B0 = LLBM - Sensordb(Q1, 23)
                                        Line = Format(LLBM - Sensordb(Q1, 23), "0.000") & " meter"
                                    ElseIf (LLBM < LLEM) And (LLEM - Sensordb(Q1, 23) >= 0) Then
                                        B0 = LLEM - Sensordb(Q1, 23)
                                        Line = Format(LLEM - Sensordb(Q1, 23), "0.000") & " meter"
                                    End If
                                End If
                                ' The circular-segment area for a fill depth B0 in a circle of
                                ' diameter DIAMETER, times WYSF, gives a horizontal cylinder's
                                ' contents; Acos and Sqrt are defined here only when B0 lies
                                ' between 0 and DIAMETER. Example: DIAMETER 2, B0 1 gives Acos(0)
                                ' = π/2, so the area is 1.5708. With WYSF 10 the volume is 15.708,
                                ' or 117.50 US gal. A zero diameter skips this step and leaves
                                ' VMETER and QMASS unchanged.
                                If DIAMETER <> 0 Then
                                    validate = (DIAMETER ^ 2 / 4) * Math.Acos(1 - 2 * B0 / DIAMETER) - (DIAMETER / 2 - B0) * Math.Sqrt(DIAMETER * B0 - B0 ^ 2)
                                    volume = validate * WYSF
                                    If SIUNITS = 0 Then
                                        ' Cubic feet become US gallons by 7.48052, and mass uses
                                        ' the per-cubic-foot density. The other branch turns cubic
                                        ' meters into liters by 1000 and uses a per-cubic-meter
                                        ' density.
                                        VMETER.Text = Format((volume * 7.48052), "0.00") & " US gal"
                                        TTANK_VOLUME = VMETER.Text
                                        QMASS.Text = Format(((volume) * DENSITY_Q), "0.00") & " pound"
                                        TMASS = QMASS.Text

                                    Else
                                        VMETER.Text = Format((volume * 1000), "0.00") & " liter"
                                        TTANK_VOLUME = VMETER.Text
                                        QMASS.Text = Format((volume * DENSITY_Q), "0.00") & " kg"
                                        TMASS = QMASS.Text
                                    End If
                                End If

                                ' ListBox1 item CNT corresponds to CUSTOM_TANKS.items(CNT + 1),
                                ' the same one-based items the C6 loop reads. The two characters
                                ' after "=" in each item are compared with the row's ID, and every
                                ' matching item gets the three texts.
                                For CNT = 0 To CUSTOM_TANKS.ListBox1.Items.Count - 1
                                    LBITEM = CUSTOM_TANKS.ListBox1.Items(CNT)

                                    LXE = InStr(1, LBITEM, "=")
                                    LXF = Mid(LBITEM, LXE + 1, 2)
                                    ' VMETER.Text can still hold an earlier tick's result, so
                                    ' TTANK_VOLUME and TMASS may be empty here when DIAMETER was 0
                                    ' on this pass.
                                    If (LXF = Sensordb(Q1, 0)) And (VMETER.Text <> "") And (Sensordb(Q1, 23) <> 0) And (Sensordb(Q1, 22) <> 0) Then
                                        CUSTOM_TANKS.items(CNT + 1).Controls(1).Text = "Volume " & TTANK_VOLUME
                                        CUSTOM_TANKS.items(CNT + 1).Controls(0).Text = "Mass " & TMASS
                                        CUSTOM_TANKS.items(CNT + 1).Controls(3).Text = "Level " & Line
                                    End If

                                Next CNT

                            End If

                        End If

                    End If

                End If
            Next C6
        End If

    End Sub

    ''' <summary>
    ''' Stops ticks from touching the controls once the form closes, and sets TANK7_FL back to 0,
    ''' undoing Load.
    ''' </summary>
    Private Sub TANK_7_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Timer1.Enabled = False
        TANK7_FL = 0


    End Sub

    Private Sub TANK_7_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown


    End Sub

    ''' <summary>
    ''' Hiding does not raise FormClosing, so Timer1 keeps ticking and TANK7_FL stays 1.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Acts only when lselect is below tankcnt: it hides the form and calls
    ''' CUSTOM_TANKS.Label(4·lselect + 4)_Click. Example: lselect 3 gives case 2 and Label16_Click.
    ''' Cases 18 and 19 both call Label80_Click, and an lselect outside 1–20 matches no case.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If lselect < tankcnt Then
            Select Case lselect - 1
                Case 0
                    Me.Visible = False
                    CUSTOM_TANKS.Label8_Click(1, e)
                Case 1
                    Me.Visible = False
                    CUSTOM_TANKS.Label12_Click(1, e)
                Case 2
                    Me.Visible = False
                    CUSTOM_TANKS.Label16_Click(1, e)
                Case 3
                    Me.Visible = False
                    CUSTOM_TANKS.Label20_Click(1, e)
                Case 4
                    Me.Visible = False
                    CUSTOM_TANKS.Label24_Click(1, e)
                Case 5
                    Me.Visible = False
                    CUSTOM_TANKS.Label28_Click(1, e)
                Case 6
                    Me.Visible = False
                    CUSTOM_TANKS.Label32_Click(1, e)
                Case 7
                    Me.Visible = False
                    CUSTOM_TANKS.Label36_Click(1, e)
                Case 8
                    Me.Visible = False
                    CUSTOM_TANKS.Label40_Click(1, e)
                Case 9
                    Me.Visible = False
                    CUSTOM_TANKS.Label44_Click(1, e)
                Case 10
                    Me.Visible = False
                    CUSTOM_TANKS.Label48_Click(1, e)
                Case 11
                    Me.Visible = False
                    CUSTOM_TANKS.Label52_Click(1, e)
                Case 12
                    Me.Visible = False
                    CUSTOM_TANKS.Label56_Click(1, e)
                Case 13
                    Me.Visible = False
                    CUSTOM_TANKS.Label60_Click(1, e)
                Case 14
                    Me.Visible = False
                    CUSTOM_TANKS.Label64_Click(1, e)
                Case 15
                    Me.Visible = False
                    CUSTOM_TANKS.Label68_Click(1, e)
                Case 16
                    Me.Visible = False
                    CUSTOM_TANKS.Label72_Click(1, e)
                Case 17
                    Me.Visible = False
                    CUSTOM_TANKS.Label76_Click(1, e)
                Case 18
                    Me.Visible = False
                    CUSTOM_TANKS.Label80_Click(1, e)
                Case 19
                    Me.Visible = False
                    CUSTOM_TANKS.Label80_Click(1, e)

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Has no tankcnt check. For lselect 3–20 it calls Label(4·lselect − 4)_Click; for example,
    ''' lselect 4 gives case 3 and Label12_Click. lselect 1 and 2 both go to Label1_Click. For
    ''' lselect 3–19 this target and Button5's sit one step either side of Label(4·lselect) in the
    ''' Label8, Label12, … sequence.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Select Case lselect - 1
            Case 0
                Me.Visible = False
                CUSTOM_TANKS.Label1_Click(1, e)
            Case 1
                Me.Visible = False
                CUSTOM_TANKS.Label1_Click(1, e)
            Case 2
                Me.Visible = False
                CUSTOM_TANKS.Label8_Click(1, e)
            Case 3
                Me.Visible = False
                CUSTOM_TANKS.Label12_Click(1, e)
            Case 4
                Me.Visible = False
                CUSTOM_TANKS.Label16_Click(1, e)
            Case 5
                Me.Visible = False
                CUSTOM_TANKS.Label20_Click(1, e)
            Case 6
                Me.Visible = False
                CUSTOM_TANKS.Label24_Click(1, e)
            Case 7
                Me.Visible = False
                CUSTOM_TANKS.Label28_Click(1, e)
            Case 8
                Me.Visible = False
                CUSTOM_TANKS.Label32_Click(1, e)
            Case 9
                Me.Visible = False
                CUSTOM_TANKS.Label36_Click(1, e)
            Case 10
                Me.Visible = False
                CUSTOM_TANKS.Label40_Click(1, e)
            Case 11
                Me.Visible = False
                CUSTOM_TANKS.Label44_Click(1, e)
            Case 12
                Me.Visible = False
                CUSTOM_TANKS.Label48_Click(1, e)
            Case 13
                Me.Visible = False
                CUSTOM_TANKS.Label52_Click(1, e)
            Case 14
                Me.Visible = False
                CUSTOM_TANKS.Label56_Click(1, e)
            Case 15
                Me.Visible = False
                CUSTOM_TANKS.Label60_Click(1, e)
            Case 16
                Me.Visible = False
                CUSTOM_TANKS.Label64_Click(1, e)
            Case 17
                Me.Visible = False
                CUSTOM_TANKS.Label68_Click(1, e)
            Case 18
                Me.Visible = False
                CUSTOM_TANKS.Label72_Click(1, e)
            Case 19
                Me.Visible = False
                CUSTOM_TANKS.Label76_Click(1, e)

        End Select

    End Sub
End Class
